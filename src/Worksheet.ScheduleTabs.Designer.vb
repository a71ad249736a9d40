Partial Class Worksheet
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Worksheet))
        Dim ExplorerBarGroup1 As Janus.Windows.ExplorerBar.ExplorerBarGroup = New Janus.Windows.ExplorerBar.ExplorerBarGroup
        Dim ExplorerBarGroup2 As Janus.Windows.ExplorerBar.ExplorerBarGroup = New Janus.Windows.ExplorerBar.ExplorerBarGroup
        Dim ExplorerBarGroup3 As Janus.Windows.ExplorerBar.ExplorerBarGroup = New Janus.Windows.ExplorerBar.ExplorerBarGroup
        Dim GEXFuelSeller_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim ExplorerBarGroup4 As Janus.Windows.ExplorerBar.ExplorerBarGroup = New Janus.Windows.ExplorerBar.ExplorerBarGroup
        Dim ExplorerBarGroup5 As Janus.Windows.ExplorerBar.ExplorerBarGroup = New Janus.Windows.ExplorerBar.ExplorerBarGroup
        Dim GEXDistrictTax_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GEXSchB_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cmbCode_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim ExplorerBarGroup6 As Janus.Windows.ExplorerBar.ExplorerBarGroup = New Janus.Windows.ExplorerBar.ExplorerBarGroup
        Dim ExplorerBarGroup7 As Janus.Windows.ExplorerBar.ExplorerBarGroup = New Janus.Windows.ExplorerBar.ExplorerBarGroup
        '
        'EB1150
        '
        ExplorerBarGroup1.Container = True
        ExplorerBarGroup1.ContainerControl = Me.ExplorerBarContainerControl5
        ExplorerBarGroup1.ContainerHeight = 80
        ExplorerBarGroup1.Expandable = False
        ExplorerBarGroup1.Key = "Group1"
        ExplorerBarGroup1.Text = "1150 Prepayment Forms"
        Me.EB1150.Groups.AddRange(New Janus.Windows.ExplorerBar.ExplorerBarGroup() {ExplorerBarGroup1})
        Me.EB1150.GroupSeparation = 0
        Me.EB1150.GroupsStateStyles.FormatStyle.FontSize = 11.0!
        Me.EB1150.Location = New System.Drawing.Point(496, 400)
        Me.EB1150.Name = "EB1150"
        Me.EB1150.Size = New System.Drawing.Size(476, 116)
        Me.EB1150.TabIndex = 24
        Me.EB1150.Text = "ExplorerBar5"
        Me.EB1150.VisualStyle = Janus.Windows.ExplorerBar.VisualStyle.Office2007
        '
        'EB401_501
        '
        Me.EB401_501.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EB401_501.BackgroundFormatStyle.BackgroundThemeStyle = Janus.Windows.ExplorerBar.BackgroundThemeStyle.List
        Me.EB401_501.BackgroundThemeStyle = Janus.Windows.ExplorerBar.BackgroundThemeStyle.List
        Me.EB401_501.BorderStyle = Janus.Windows.ExplorerBar.BorderStyle.None
        Me.EB401_501.Controls.Add(Me.ExplorerBarContainerControl3)
        Me.EB401_501.Controls.Add(Me.ExplorerBarContainerControl4)
        Me.EB401_501.Effect = Janus.Windows.ExplorerBar.Effect.Shadow
        ExplorerBarGroup2.Container = True
        ExplorerBarGroup2.ContainerControl = Me.ExplorerBarContainerControl3
        ExplorerBarGroup2.ContainerHeight = 25
        ExplorerBarGroup2.Expandable = False
        ExplorerBarGroup2.Key = "Group1"
        ExplorerBarGroup2.Text = "401 Late Filing Calculation"
        ExplorerBarGroup3.Container = True
        ExplorerBarGroup3.ContainerControl = Me.ExplorerBarContainerControl4
        ExplorerBarGroup3.ContainerHeight = 30
        ExplorerBarGroup3.Expandable = False
        ExplorerBarGroup3.Key = "Group2"
        ExplorerBarGroup3.Text = "501 Late Filing Calculation"
        Me.EB401_501.Groups.AddRange(New Janus.Windows.ExplorerBar.ExplorerBarGroup() {ExplorerBarGroup2, ExplorerBarGroup3})
        Me.EB401_501.GroupSeparation = 0
        Me.EB401_501.GroupsStateStyles.FormatStyle.FontSize = 12.0!
        Me.EB401_501.Location = New System.Drawing.Point(57, 400)
        Me.EB401_501.Name = "EB401_501"
        Me.EB401_501.Selectable = False
        Me.EB401_501.Size = New System.Drawing.Size(385, 118)
        Me.EB401_501.TabIndex = 23
        Me.EB401_501.TabStop = False
        Me.EB401_501.Text = "ExplorerBar4"
        Me.EB401_501.VisualStyle = Janus.Windows.ExplorerBar.VisualStyle.Office2007
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.Panel2.Location = New System.Drawing.Point(9, 397)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(990, 1)
        Me.Panel2.TabIndex = 110
        '
        'lbLocation
        '
        Me.lbLocation.AutoSize = True
        Me.lbLocation.BackColor = System.Drawing.Color.Transparent
        Me.lbLocation.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbLocation.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.lbLocation.Location = New System.Drawing.Point(38, 15)
        Me.lbLocation.Name = "lbLocation"
        Me.lbLocation.Size = New System.Drawing.Size(55, 13)
        Me.lbLocation.TabIndex = 36
        Me.lbLocation.Text = "Location"
        '
        'UiTabPage2
        '
        Me.UiTabPage2.Controls.Add(Me.cmdAddFS)
        Me.UiTabPage2.Controls.Add(Me.cmdDeleteFS)
        Me.UiTabPage2.Controls.Add(Me.cmdUpdateFS)
        Me.UiTabPage2.Controls.Add(Me.GEXFuelSeller)
        Me.UiTabPage2.Location = New System.Drawing.Point(1, 21)
        Me.UiTabPage2.Name = "UiTabPage2"
        Me.UiTabPage2.Size = New System.Drawing.Size(1008, 521)
        Me.UiTabPage2.TabStop = True
        Me.UiTabPage2.Text = " Fuel Purchased"
        '
        'cmdAddFS
        '
        Me.cmdAddFS.Appearance = Janus.Windows.UI.Appearance.Flat
        Me.cmdAddFS.Location = New System.Drawing.Point(11, 13)
        Me.cmdAddFS.Name = "cmdAddFS"
        Me.cmdAddFS.Size = New System.Drawing.Size(68, 23)
        Me.cmdAddFS.TabIndex = 35
        Me.cmdAddFS.Text = "&Add"
        Me.cmdAddFS.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'cmdDeleteFS
        '
        Me.cmdDeleteFS.Appearance = Janus.Windows.UI.Appearance.Flat
        Me.cmdDeleteFS.Location = New System.Drawing.Point(159, 13)
        Me.cmdDeleteFS.Name = "cmdDeleteFS"
        Me.cmdDeleteFS.Size = New System.Drawing.Size(68, 23)
        Me.cmdDeleteFS.TabIndex = 34
        Me.cmdDeleteFS.Text = "&Detete"
        Me.cmdDeleteFS.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'cmdUpdateFS
        '
        Me.cmdUpdateFS.Appearance = Janus.Windows.UI.Appearance.Flat
        Me.cmdUpdateFS.Location = New System.Drawing.Point(85, 13)
        Me.cmdUpdateFS.Name = "cmdUpdateFS"
        Me.cmdUpdateFS.Size = New System.Drawing.Size(68, 23)
        Me.cmdUpdateFS.TabIndex = 33
        Me.cmdUpdateFS.Text = "&Update"
        Me.cmdUpdateFS.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'GEXFuelSeller
        '
        Me.GEXFuelSeller.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[True]
        Me.GEXFuelSeller.BorderStyle = Janus.Windows.GridEX.BorderStyle.Flat
        Me.GEXFuelSeller.ColumnAutoResize = True
        GEXFuelSeller_DesignTimeLayout.LayoutString = resources.GetString("GEXFuelSeller_DesignTimeLayout.LayoutString")
        Me.GEXFuelSeller.DesignTimeLayout = GEXFuelSeller_DesignTimeLayout
        Me.GEXFuelSeller.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.GEXFuelSeller.GroupByBoxVisible = False
        Me.GEXFuelSeller.HideSelection = Janus.Windows.GridEX.HideSelection.HideUnfocusedRows
        Me.GEXFuelSeller.Location = New System.Drawing.Point(3, 42)
        Me.GEXFuelSeller.Name = "GEXFuelSeller"
        Me.GEXFuelSeller.ScrollBars = Janus.Windows.GridEX.ScrollBars.None
        Me.GEXFuelSeller.Size = New System.Drawing.Size(1002, 454)
        Me.GEXFuelSeller.TabIndex = 26
        Me.GEXFuelSeller.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'UiTabPage3
        '
        Me.UiTabPage3.Controls.Add(Me.txtTaxAreaSearch)
        Me.UiTabPage3.Controls.Add(Me.Label21)
        Me.UiTabPage3.Controls.Add(Me.lblTotalSCHA2)
        Me.UiTabPage3.Controls.Add(Me.lblTotalSCHA1)
        Me.UiTabPage3.Controls.Add(Me.ExplorerBar3)
        Me.UiTabPage3.Controls.Add(Me.GEXDistrictTax)
        Me.UiTabPage3.Location = New System.Drawing.Point(1, 21)
        Me.UiTabPage3.Name = "UiTabPage3"
        Me.UiTabPage3.Size = New System.Drawing.Size(1008, 521)
        Me.UiTabPage3.TabStop = True
        Me.UiTabPage3.Text = " Schedule A"
        '
        'txtTaxAreaSearch
        '
        Me.txtTaxAreaSearch.ButtonImage = CType(resources.GetObject("txtTaxAreaSearch.ButtonImage"), System.Drawing.Image)
        Me.txtTaxAreaSearch.ButtonStyle = Janus.Windows.GridEX.EditControls.EditButtonStyle.Custom
        Me.txtTaxAreaSearch.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTaxAreaSearch.Location = New System.Drawing.Point(4, 497)
        Me.txtTaxAreaSearch.MaxLength = 255
        Me.txtTaxAreaSearch.Name = "txtTaxAreaSearch"
        Me.txtTaxAreaSearch.Size = New System.Drawing.Size(268, 22)
        Me.txtTaxAreaSearch.TabIndex = 43
        Me.txtTaxAreaSearch.Tag = ""
        Me.txtTaxAreaSearch.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(357, 501)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(39, 13)
        Me.Label21.TabIndex = 42
        Me.Label21.Text = "Total:"
        '
        'lblTotalSCHA2
        '
        Me.lblTotalSCHA2.BackColor = System.Drawing.Color.Transparent
        Me.lblTotalSCHA2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotalSCHA2.Location = New System.Drawing.Point(558, 501)
        Me.lblTotalSCHA2.Name = "lblTotalSCHA2"
        Me.lblTotalSCHA2.Size = New System.Drawing.Size(134, 13)
        Me.lblTotalSCHA2.TabIndex = 41
        Me.lblTotalSCHA2.Text = "0.00"
        Me.lblTotalSCHA2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblTotalSCHA1
        '
        Me.lblTotalSCHA1.BackColor = System.Drawing.Color.Transparent
        Me.lblTotalSCHA1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotalSCHA1.Location = New System.Drawing.Point(409, 501)
        Me.lblTotalSCHA1.Name = "lblTotalSCHA1"
        Me.lblTotalSCHA1.Size = New System.Drawing.Size(147, 13)
        Me.lblTotalSCHA1.TabIndex = 40
        Me.lblTotalSCHA1.Text = "0.00"
        Me.lblTotalSCHA1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'ExplorerBar3
        '
        Me.ExplorerBar3.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ExplorerBar3.BackgroundFormatStyle.BackgroundThemeStyle = Janus.Windows.ExplorerBar.BackgroundThemeStyle.List
        Me.ExplorerBar3.BackgroundThemeStyle = Janus.Windows.ExplorerBar.BackgroundThemeStyle.List
        Me.ExplorerBar3.Controls.Add(Me.cmdAddDistrictTax)
        Me.ExplorerBar3.Controls.Add(Me.excDistrictCode)
        Me.ExplorerBar3.Controls.Add(Me.ExplorerBarContainerControl2)
        Me.ExplorerBar3.Controls.Add(Me.fraNote1)
        Me.ExplorerBar3.Controls.Add(Me.fraNote2)
        ExplorerBarGroup4.Container = True
        ExplorerBarGroup4.ContainerControl = Me.excDistrictCode
        ExplorerBarGroup4.ContainerHeight = 61
        ExplorerBarGroup4.Expandable = False
        ExplorerBarGroup4.Key = "Group1"
        ExplorerBarGroup4.Text = "A6/A7: ADD/DEDUCT (-) ADJUSTMENTS"
        ExplorerBarGroup5.Container = True
        ExplorerBarGroup5.ContainerControl = Me.ExplorerBarContainerControl2
        ExplorerBarGroup5.ContainerHeight = 75
        ExplorerBarGroup5.Expandable = False
        ExplorerBarGroup5.ImageIndex = 2
        ExplorerBarGroup5.Key = "Group2"
        ExplorerBarGroup5.Text = "Column (A2/A3) && A5"
        Me.ExplorerBar3.Groups.AddRange(New Janus.Windows.ExplorerBar.ExplorerBarGroup() {ExplorerBarGroup4, ExplorerBarGroup5})
        Me.ExplorerBar3.GroupSeparation = 6
        Me.ExplorerBar3.Location = New System.Drawing.Point(718, 3)
        Me.ExplorerBar3.Name = "ExplorerBar3"
        Me.ExplorerBar3.Size = New System.Drawing.Size(286, 515)
        Me.ExplorerBar3.TabIndex = 1
        Me.ExplorerBar3.Text = "ExplorerBar3"
        Me.ExplorerBar3.VisualStyle = Janus.Windows.ExplorerBar.VisualStyle.Office2007
        '
        'cmdAddDistrictTax
        '
        Me.cmdAddDistrictTax.Appearance = Janus.Windows.UI.Appearance.Flat
        Me.cmdAddDistrictTax.Location = New System.Drawing.Point(209, 194)
        Me.cmdAddDistrictTax.Name = "cmdAddDistrictTax"
        Me.cmdAddDistrictTax.Size = New System.Drawing.Size(68, 23)
        Me.cmdAddDistrictTax.TabIndex = 45
        Me.cmdAddDistrictTax.Text = "&OK"
        Me.cmdAddDistrictTax.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'fraNote1
        '
        Me.fraNote1.BackColor = System.Drawing.Color.Transparent
        Me.fraNote1.Controls.Add(Me.Label27)
        Me.fraNote1.Controls.Add(Me.Label24)
        Me.fraNote1.Controls.Add(Me.lbDistricTaxHelp)
        Me.fraNote1.Controls.Add(Me.Label10)
        Me.fraNote1.Controls.Add(Me.Label67)
        Me.fraNote1.Controls.Add(Me.Label68)
        Me.fraNote1.Controls.Add(Me.Label69)
        Me.fraNote1.Controls.Add(Me.Label70)
        Me.fraNote1.Controls.Add(Me.Label71)
        Me.fraNote1.Controls.Add(Me.Label72)
        Me.fraNote1.Location = New System.Drawing.Point(6, 218)
        Me.fraNote1.Name = "fraNote1"
        Me.fraNote1.Size = New System.Drawing.Size(274, 294)
        Me.fraNote1.TabIndex = 68
        Me.fraNote1.Visible = False
        Me.fraNote1.VisualStyle = Janus.Windows.UI.Dock.PanelVisualStyle.Office2003
        '
        'Label27
        '
        Me.Label27.Location = New System.Drawing.Point(7, 250)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(253, 39)
        Me.Label27.TabIndex = 63
        Me.Label27.Text = "E-filing Report is not available if there is a value on A6/A7 Adjustment Column. " & _
            "Please print Paper Tax Return to report or file it with BOE."
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Tahoma", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(6, 235)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(113, 13)
        Me.Label24.TabIndex = 62
        Me.Label24.Text = "A6/A7 Adjustment"
        '
        'lbDistricTaxHelp
        '
        Me.lbDistricTaxHelp.AutoSize = True
        Me.lbDistricTaxHelp.BackColor = System.Drawing.Color.Transparent
        Me.lbDistricTaxHelp.Cursor = System.Windows.Forms.Cursors.Help
        Me.lbDistricTaxHelp.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbDistricTaxHelp.ForeColor = System.Drawing.Color.Red
        Me.lbDistricTaxHelp.Location = New System.Drawing.Point(87, 9)
        Me.lbDistricTaxHelp.Name = "lbDistricTaxHelp"
        Me.lbDistricTaxHelp.Size = New System.Drawing.Size(23, 13)
        Me.lbDistricTaxHelp.TabIndex = 61
        Me.lbDistricTaxHelp.Text = "(?)"
        Me.ToolTipWorkSheet.SetToolTip(Me.lbDistricTaxHelp, resources.GetString("lbDistricTaxHelp.ToolTip"))
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Location = New System.Drawing.Point(7, 178)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(254, 56)
        Me.Label10.TabIndex = 60
        Me.Label10.Text = resources.GetString("Label10.Text")
        '
        'Label67
        '
        Me.Label67.AutoSize = True
        Me.Label67.BackColor = System.Drawing.Color.Transparent
        Me.Label67.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label67.Location = New System.Drawing.Point(7, 165)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(19, 13)
        Me.Label67.TabIndex = 58
        Me.Label67.Text = "or"
        '
        'Label68
        '
        Me.Label68.BackColor = System.Drawing.Color.Transparent
        Me.Label68.Location = New System.Drawing.Point(6, 124)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(271, 41)
        Me.Label68.TabIndex = 57
        Me.Label68.Text = "For example, if sales subject to Orange Co. district tax, the district code numbe" & _
            "r is 036, then enter the amount subject to that district tax in box (A2/A3 && A5" & _
            ")"
        '
        'Label69
        '
        Me.Label69.BackColor = System.Drawing.Color.Transparent
        Me.Label69.Location = New System.Drawing.Point(6, 82)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(254, 44)
        Me.Label69.TabIndex = 56
        Me.Label69.Text = "Enter sales delivered to any location not in a district tax area (000) and/or the" & _
            " amount subject to district tax for each appropriate district"
        '
        'Label70
        '
        Me.Label70.AutoSize = True
        Me.Label70.BackColor = System.Drawing.Color.Transparent
        Me.Label70.Font = New System.Drawing.Font("Tahoma", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label70.Location = New System.Drawing.Point(6, 67)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(86, 13)
        Me.Label70.TabIndex = 55
        Me.Label70.Text = "(A2/A3) && A5:"
        '
        'Label71
        '
        Me.Label71.BackColor = System.Drawing.Color.Transparent
        Me.Label71.Location = New System.Drawing.Point(6, 25)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(254, 44)
        Me.Label71.TabIndex = 54
        Me.Label71.Text = "Use the box District Tax above to enter a district tax code to allocate sales to " & _
            "correct district(s) or sales not in a district tax area (000)."
        '
        'Label72
        '
        Me.Label72.AutoSize = True
        Me.Label72.BackColor = System.Drawing.Color.Transparent
        Me.Label72.Font = New System.Drawing.Font("Tahoma", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label72.Location = New System.Drawing.Point(6, 9)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(75, 13)
        Me.Label72.TabIndex = 53
        Me.Label72.Text = "District Tax:"
        '
        'fraNote2
        '
        Me.fraNote2.BackColor = System.Drawing.Color.Transparent
        Me.fraNote2.Controls.Add(Me.Label28)
        Me.fraNote2.Controls.Add(Me.Label29)
        Me.fraNote2.Controls.Add(Me.Label73)
        Me.fraNote2.Controls.Add(Me.Label74)
        Me.fraNote2.Controls.Add(Me.Label76)
        Me.fraNote2.Controls.Add(Me.Label77)
        Me.fraNote2.Controls.Add(Me.Label78)
        Me.fraNote2.Controls.Add(Me.Label79)
        Me.fraNote2.Location = New System.Drawing.Point(10, 221)
        Me.fraNote2.Name = "fraNote2"
        Me.fraNote2.Size = New System.Drawing.Size(267, 269)
        Me.fraNote2.TabIndex = 69
        Me.fraNote2.Visible = False
        Me.fraNote2.VisualStyle = Janus.Windows.UI.Dock.PanelVisualStyle.Office2003
        '
        'Label28
        '
        Me.Label28.Location = New System.Drawing.Point(13, 221)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(253, 39)
        Me.Label28.TabIndex = 74
        Me.Label28.Text = "E-filing Report is not available if there is a value on A6/A7 Adjustment Column. " & _
            "Please print Paper Tax Return to report or file it with BOE."
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Tahoma", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(12, 203)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(113, 13)
        Me.Label29.TabIndex = 73
        Me.Label29.Text = "A6/A7 Adjustment"
        '
        'Label73
        '
        Me.Label73.BackColor = System.Drawing.Color.Transparent
        Me.Label73.Location = New System.Drawing.Point(13, 156)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(254, 44)
        Me.Label73.TabIndex = 72
        Me.Label73.Text = "If a client has two or more district sales.  Please refer to Client Information " & _
            "and check the box Schedule A - Multi District Sales."
        '
        'Label74
        '
        Me.Label74.AutoSize = True
        Me.Label74.BackColor = System.Drawing.Color.Transparent
        Me.Label74.Font = New System.Drawing.Font("Tahoma", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label74.Location = New System.Drawing.Point(13, 138)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(36, 13)
        Me.Label74.TabIndex = 71
        Me.Label74.Text = "Note:"
        '
        'Label76
        '
        Me.Label76.BackColor = System.Drawing.Color.Transparent
        Me.Label76.Location = New System.Drawing.Point(13, 94)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(254, 44)
        Me.Label76.TabIndex = 70
        Me.Label76.Text = "Use table on the left to enter the adjustment amount to its appropriate district " & _
            "area. Click Save to save data."
        '
        'Label77
        '
        Me.Label77.AutoSize = True
        Me.Label77.BackColor = System.Drawing.Color.Transparent
        Me.Label77.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label77.Location = New System.Drawing.Point(13, 79)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(19, 13)
        Me.Label77.TabIndex = 69
        Me.Label77.Text = "or"
        '
        'Label78
        '
        Me.Label78.BackColor = System.Drawing.Color.Transparent
        Me.Label78.Location = New System.Drawing.Point(13, 36)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(254, 44)
        Me.Label78.TabIndex = 68
        Me.Label78.Text = "Use the box above to choose the district tax area, then enter the adjustment amou" & _
            "nt in column A6/A7.  Click OK to record and click Save to save data."
        '
        'Label79
        '
        Me.Label79.AutoSize = True
        Me.Label79.BackColor = System.Drawing.Color.Transparent
        Me.Label79.Font = New System.Drawing.Font("Tahoma", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label79.Location = New System.Drawing.Point(13, 13)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(23, 13)
        Me.Label79.TabIndex = 67
        Me.Label79.Text = "(?)"
        '
        'GEXDistrictTax
        '
        Me.GEXDistrictTax.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[True]
        Me.GEXDistrictTax.BorderStyle = Janus.Windows.GridEX.BorderStyle.Flat
        Me.GEXDistrictTax.ColumnAutoResize = True
        GEXDistrictTax_DesignTimeLayout.LayoutString = resources.GetString("GEXDistrictTax_DesignTimeLayout.LayoutString")
        Me.GEXDistrictTax.DesignTimeLayout = GEXDistrictTax_DesignTimeLayout
        Me.GEXDistrictTax.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.GEXDistrictTax.GridLines = Janus.Windows.GridEX.GridLines.Both
        Me.GEXDistrictTax.GroupByBoxVisible = False
        Me.GEXDistrictTax.HideSelection = Janus.Windows.GridEX.HideSelection.HideUnfocusedRows
        Me.GEXDistrictTax.Location = New System.Drawing.Point(3, 3)
        Me.GEXDistrictTax.Name = "GEXDistrictTax"
        Me.GEXDistrictTax.ScrollBars = Janus.Windows.GridEX.ScrollBars.Vertical
        Me.GEXDistrictTax.Size = New System.Drawing.Size(709, 493)
        Me.GEXDistrictTax.TabIndex = 0
        Me.GEXDistrictTax.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'UiTabPage4
        '
        Me.UiTabPage4.Controls.Add(Me.UiGroupBox6)
        Me.UiTabPage4.Controls.Add(Me.Label8)
        Me.UiTabPage4.Controls.Add(Me.Label7)
        Me.UiTabPage4.Controls.Add(Me.Label6)
        Me.UiTabPage4.Controls.Add(Me.GEXSchB)
        Me.UiTabPage4.Controls.Add(Me.UiGroupBox4)
        Me.UiTabPage4.Location = New System.Drawing.Point(1, 21)
        Me.UiTabPage4.Name = "UiTabPage4"
        Me.UiTabPage4.Size = New System.Drawing.Size(1008, 521)
        Me.UiTabPage4.TabStop = True
        Me.UiTabPage4.Text = "Schedule B"
        '
        'UiGroupBox6
        '
        Me.UiGroupBox6.BackColor = System.Drawing.Color.Transparent
        Me.UiGroupBox6.Controls.Add(Me.lblTotalSCHB2)
        Me.UiGroupBox6.Controls.Add(Me.lblTotalSCHB1)
        Me.UiGroupBox6.Controls.Add(Me.Label20)
        Me.UiGroupBox6.Controls.Add(Me.Label18)
        Me.UiGroupBox6.Location = New System.Drawing.Point(634, 334)
        Me.UiGroupBox6.Name = "UiGroupBox6"
        Me.UiGroupBox6.Size = New System.Drawing.Size(356, 111)
        Me.UiGroupBox6.TabIndex = 41
        Me.UiGroupBox6.Text = "Schedule B"
        Me.UiGroupBox6.VisualStyle = Janus.Windows.UI.Dock.PanelVisualStyle.Office2003
        '
        'lblTotalSCHB2
        '
        Me.lblTotalSCHB2.AutoSize = True
        Me.lblTotalSCHB2.BackColor = System.Drawing.Color.Transparent
        Me.lblTotalSCHB2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotalSCHB2.Location = New System.Drawing.Point(251, 66)
        Me.lblTotalSCHB2.Name = "lblTotalSCHB2"
        Me.lblTotalSCHB2.Size = New System.Drawing.Size(31, 13)
        Me.lblTotalSCHB2.TabIndex = 40
        Me.lblTotalSCHB2.Text = "0.00"
        '
        'lblTotalSCHB1
        '
        Me.lblTotalSCHB1.AutoSize = True
        Me.lblTotalSCHB1.BackColor = System.Drawing.Color.Transparent
        Me.lblTotalSCHB1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotalSCHB1.Location = New System.Drawing.Point(251, 31)
        Me.lblTotalSCHB1.Name = "lblTotalSCHB1"
        Me.lblTotalSCHB1.Size = New System.Drawing.Size(31, 13)
        Me.lblTotalSCHB1.TabIndex = 39
        Me.lblTotalSCHB1.Text = "0.00"
        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(13, 57)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(226, 31)
        Me.Label20.TabIndex = 38
        Me.Label20.Text = "B2: Total 1% combined state and local tax for county at permanent place."
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(13, 22)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(195, 26)
        Me.Label18.TabIndex = 37
        Me.Label18.Text = "B1: Total 1% combined state and local tax for other counties."
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Location = New System.Drawing.Point(656, 250)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(301, 50)
        Me.Label8.TabIndex = 36
        Me.Label8.Text = "Use the table on the left to enter the tax amount for each appropriate county."
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(656, 221)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(19, 13)
        Me.Label7.TabIndex = 35
        Me.Label7.Text = "or"
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Location = New System.Drawing.Point(656, 171)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(301, 50)
        Me.Label6.TabIndex = 34
        Me.Label6.Text = resources.GetString("Label6.Text")
        '
        'GEXSchB
        '
        Me.GEXSchB.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[True]
        Me.GEXSchB.BorderStyle = Janus.Windows.GridEX.BorderStyle.Flat
        Me.GEXSchB.ColumnAutoResize = True
        GEXSchB_DesignTimeLayout.LayoutString = resources.GetString("GEXSchB_DesignTimeLayout.LayoutString")
        Me.GEXSchB.DesignTimeLayout = GEXSchB_DesignTimeLayout
        Me.GEXSchB.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.GEXSchB.GridLines = Janus.Windows.GridEX.GridLines.Both
        Me.GEXSchB.GroupByBoxVisible = False
        Me.GEXSchB.HideSelection = Janus.Windows.GridEX.HideSelection.HideUnfocusedRows
        Me.GEXSchB.Location = New System.Drawing.Point(7, 15)
        Me.GEXSchB.Name = "GEXSchB"
        Me.GEXSchB.ScrollBars = Janus.Windows.GridEX.ScrollBars.Vertical
        Me.GEXSchB.Size = New System.Drawing.Size(610, 477)
        Me.GEXSchB.TabIndex = 0
        Me.GEXSchB.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'UiGroupBox4
        '
        Me.UiGroupBox4.BackColor = System.Drawing.Color.Transparent
        Me.UiGroupBox4.Controls.Add(Me.txtAmount)
        Me.UiGroupBox4.Controls.Add(Me.cmbCode)
        Me.UiGroupBox4.Controls.Add(Me.cmdCounty)
        Me.UiGroupBox4.Controls.Add(Me.Label5)
        Me.UiGroupBox4.Controls.Add(Me.txtCounty)
        Me.UiGroupBox4.Controls.Add(Me.Label3)
        Me.UiGroupBox4.Controls.Add(Me.Label4)
        Me.UiGroupBox4.Location = New System.Drawing.Point(644, 11)
        Me.UiGroupBox4.Name = "UiGroupBox4"
        Me.UiGroupBox4.Size = New System.Drawing.Size(327, 138)
        Me.UiGroupBox4.TabIndex = 1
        Me.UiGroupBox4.VisualStyle = Janus.Windows.UI.Dock.PanelVisualStyle.Office2003
        '
        'txtAmount
        '
        Me.txtAmount.Location = New System.Drawing.Point(153, 75)
        Me.txtAmount.MaxLength = 10
        Me.txtAmount.Name = "txtAmount"
        Me.txtAmount.Size = New System.Drawing.Size(150, 21)
        Me.txtAmount.TabIndex = 2
        Me.txtAmount.Text = "0"
        Me.txtAmount.Value = CType(0, Short)
        Me.txtAmount.ValueType = Janus.Windows.GridEX.NumericEditValueType.Int16
        Me.txtAmount.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'cmbCode
        '
        cmbCode_DesignTimeLayout.LayoutString = resources.GetString("cmbCode_DesignTimeLayout.LayoutString")
        Me.cmbCode.DesignTimeLayout = cmbCode_DesignTimeLayout
        Me.cmbCode.DisplayMember = "COUNTY_CODE"
        Me.cmbCode.Location = New System.Drawing.Point(235, 18)
        Me.cmbCode.Name = "cmbCode"
        Me.cmbCode.SelectedIndex = -1
        Me.cmbCode.SelectedItem = Nothing
        Me.cmbCode.Size = New System.Drawing.Size(68, 21)
        Me.cmbCode.TabIndex = 0
        Me.cmbCode.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.cmbCode.ValueMember = "COUNTY_CODE"
        Me.cmbCode.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'cmdCounty
        '
        Me.cmdCounty.Appearance = Janus.Windows.UI.Appearance.Flat
        Me.cmdCounty.Location = New System.Drawing.Point(235, 102)
        Me.cmdCounty.Name = "cmdCounty"
        Me.cmdCounty.Size = New System.Drawing.Size(68, 23)
        Me.cmdCounty.TabIndex = 3
        Me.cmdCounty.Text = "&Ok"
        Me.cmdCounty.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Location = New System.Drawing.Point(23, 80)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(124, 13)
        Me.Label5.TabIndex = 33
        Me.Label5.Text = "Amount of 1% local tax:"
        '
        'txtCounty
        '
        Me.txtCounty.Location = New System.Drawing.Point(72, 48)
        Me.txtCounty.Name = "txtCounty"
        Me.txtCounty.ReadOnly = True
        Me.txtCounty.Size = New System.Drawing.Size(231, 21)
        Me.txtCounty.TabIndex = 1
        Me.txtCounty.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtCounty.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(23, 53)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(46, 13)
        Me.Label3.TabIndex = 31
        Me.Label3.Text = "County:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Location = New System.Drawing.Point(23, 23)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(36, 13)
        Me.Label4.TabIndex = 30
        Me.Label4.Text = "Code:"
        '
        'UiTabPage5
        '
        Me.UiTabPage5.Controls.Add(Me.ExplorerBar2)
        Me.UiTabPage5.Controls.Add(Me.ExplorerBar1)
        Me.UiTabPage5.Location = New System.Drawing.Point(1, 21)
        Me.UiTabPage5.Name = "UiTabPage5"
        Me.UiTabPage5.Size = New System.Drawing.Size(1008, 521)
        Me.UiTabPage5.TabStop = True
        Me.UiTabPage5.Text = " Schedule T"
        '
        'ExplorerBar2
        '
        Me.ExplorerBar2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ExplorerBar2.BackgroundFormatStyle.BackgroundThemeStyle = Janus.Windows.ExplorerBar.BackgroundThemeStyle.List
        Me.ExplorerBar2.BackgroundThemeStyle = Janus.Windows.ExplorerBar.BackgroundThemeStyle.List
        Me.ExplorerBar2.Controls.Add(Me.ExplorerBarContainerControl1)
        ExplorerBarGroup6.Container = True
        ExplorerBarGroup6.ContainerControl = Me.ExplorerBarContainerControl1
        ExplorerBarGroup6.ContainerHeight = 446
        ExplorerBarGroup6.Expandable = False
        ExplorerBarGroup6.Key = "Group2"
        ExplorerBarGroup6.Text = "BOE-531-T(S3)"
        Me.ExplorerBar2.Groups.AddRange(New Janus.Windows.ExplorerBar.ExplorerBarGroup() {ExplorerBarGroup6})
        Me.ExplorerBar2.GroupSeparation = 6
        Me.ExplorerBar2.Location = New System.Drawing.Point(485, 12)
        Me.ExplorerBar2.Name = "ExplorerBar2"
        Me.ExplorerBar2.Size = New System.Drawing.Size(520, 483)
        Me.ExplorerBar2.TabIndex = 9
        Me.ExplorerBar2.Text = "ExplorerBar2"
        Me.ExplorerBar2.VisualStyle = Janus.Windows.ExplorerBar.VisualStyle.Office2007
        '
        'ExplorerBar1
        '
        Me.ExplorerBar1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ExplorerBar1.BackgroundFormatStyle.BackgroundThemeStyle = Janus.Windows.ExplorerBar.BackgroundThemeStyle.List
        Me.ExplorerBar1.BackgroundThemeStyle = Janus.Windows.ExplorerBar.BackgroundThemeStyle.List
        Me.ExplorerBar1.ColumnSeparation = 0
        Me.ExplorerBar1.Controls.Add(Me.excSchT1)
        ExplorerBarGroup7.Container = True
        ExplorerBarGroup7.ContainerControl = Me.excSchT1
        ExplorerBarGroup7.ContainerHeight = 446
        ExplorerBarGroup7.Expandable = False
        ExplorerBarGroup7.Key = "Group2"
        ExplorerBarGroup7.Text = "BOE-531-T(S1)"
        Me.ExplorerBar1.Groups.AddRange(New Janus.Windows.ExplorerBar.ExplorerBarGroup() {ExplorerBarGroup7})
        Me.ExplorerBar1.GroupSeparation = 1
        Me.ExplorerBar1.Location = New System.Drawing.Point(3, 12)
        Me.ExplorerBar1.Name = "ExplorerBar1"
        Me.ExplorerBar1.Size = New System.Drawing.Size(480, 483)
        Me.ExplorerBar1.TabIndex = 8
        Me.ExplorerBar1.Text = "ExplorerBar1"
        Me.ExplorerBar1.VisualStyle = Janus.Windows.ExplorerBar.VisualStyle.Office2007
        '
        'UiTabPage6
        '
        Me.UiTabPage6.Controls.Add(Me.grSectionD2)
        Me.UiTabPage6.Location = New System.Drawing.Point(1, 21)
        Me.UiTabPage6.Name = "UiTabPage6"
        Me.UiTabPage6.Size = New System.Drawing.Size(1008, 521)
        Me.UiTabPage6.TabStop = True
        Me.UiTabPage6.Text = "Section D"
        '
        'grSectionD2
        '
        Me.grSectionD2.BackgroundStyle = Janus.Windows.EditControls.BackgroundStyle.Panel
        Me.grSectionD2.Controls.Add(Me.lblDieselRate2)
        Me.grSectionD2.Controls.Add(Me.lblDieselEff)
        Me.grSectionD2.Controls.Add(Me.Label17)
        Me.grSectionD2.Controls.Add(Me.Label16)
        Me.grSectionD2.Controls.Add(Me.Label14)
        Me.grSectionD2.Controls.Add(Me.txt_Diesel)
        Me.grSectionD2.Controls.Add(Me.lblDieselRate)
        Me.grSectionD2.Controls.Add(Me.txt_LINE_15)
        Me.grSectionD2.Controls.Add(Me.Label12)
        Me.grSectionD2.Controls.Add(Me.Label11)
        Me.grSectionD2.Controls.Add(Me.Label50)
        Me.grSectionD2.Controls.Add(Me.Label49)
        Me.grSectionD2.Controls.Add(Me.txt_LINE_71)
        Me.grSectionD2.Controls.Add(Me.txt_LINE_70)
        Me.grSectionD2.Controls.Add(Me.lblDateColB)
        Me.grSectionD2.Controls.Add(Me.Label30)
        Me.grSectionD2.Controls.Add(Me.Label31)
        Me.grSectionD2.Controls.Add(Me.Label32)
        Me.grSectionD2.Controls.Add(Me.txt_Factor_70)
        Me.grSectionD2.Controls.Add(Me.Label33)
        Me.grSectionD2.Controls.Add(Me.Label35)
        Me.grSectionD2.Controls.Add(Me.Label37)
        Me.grSectionD2.Controls.Add(Me.Label39)
        Me.grSectionD2.Controls.Add(Me.lblColumnB)
        Me.grSectionD2.Controls.Add(Me.Label43)
        Me.grSectionD2.Controls.Add(Me.Label45)
        Me.grSectionD2.Controls.Add(Me.grColA)
        Me.grSectionD2.Controls.Add(Me.lblDieselEffFull)
        Me.grSectionD2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grSectionD2.FrameStyle = Janus.Windows.EditControls.FrameStyle.None
        Me.grSectionD2.Location = New System.Drawing.Point(0, 0)
        Me.grSectionD2.Name = "grSectionD2"
        Me.grSectionD2.Size = New System.Drawing.Size(1008, 521)
        Me.grSectionD2.TabIndex = 450
        Me.grSectionD2.VisualStyle = Janus.Windows.UI.Dock.PanelVisualStyle.Office2003
        '
        'lblDieselRate2
        '
        Me.lblDieselRate2.AutoSize = True
        Me.lblDieselRate2.BackColor = System.Drawing.Color.Transparent
        Me.lblDieselRate2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDieselRate2.Location = New System.Drawing.Point(53, 440)
        Me.lblDieselRate2.Name = "lblDieselRate2"
        Me.lblDieselRate2.Size = New System.Drawing.Size(44, 13)
        Me.lblDieselRate2.TabIndex = 470
        Me.lblDieselRate2.Text = "1.75%"
        Me.lblDieselRate2.Visible = False
        '
        'lblDieselEff
        '
        Me.lblDieselEff.AutoSize = True
        Me.lblDieselEff.BackColor = System.Drawing.Color.Transparent
        Me.lblDieselEff.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDieselEff.Location = New System.Drawing.Point(239, 440)
        Me.lblDieselEff.Name = "lblDieselEff"
        Me.lblDieselEff.Size = New System.Drawing.Size(75, 13)
        Me.lblDieselEff.TabIndex = 471
        Me.lblDieselEff.Text = "07/01/2015"
        Me.lblDieselEff.Visible = False
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Location = New System.Drawing.Point(726, 117)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(150, 13)
        Me.Label17.TabIndex = 469
        Me.Label17.Text = "(Net Motor Vehicle Fuel Sales)"
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Location = New System.Drawing.Point(42, 463)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(466, 36)
        Me.Label16.TabIndex = 468
        Me.Label16.Text = "Net Diesel Fuel Sales, rounded to the nearest dollar, are $9,122 ($10,000 / 1.096" & _
            "2 = 9,122). The tax included deduction is $878 (10,000 – 9,122 = 878)."
        Me.Label16.Visible = False
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label14.Location = New System.Drawing.Point(42, 399)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(359, 13)
        Me.Label14.TabIndex = 466
        Me.Label14.Text = "How do I calculate the net taxable transaction of diesel sales ?"
        Me.Label14.Visible = False
        '
        'txt_Diesel
        '
        Me.txt_Diesel.AllowParentheses = Janus.Windows.GridEX.TriState.[True]
        Me.txt_Diesel.DecimalDigits = 0
        Me.txt_Diesel.EditMode = Janus.Windows.GridEX.NumericEditMode.Numeric
        Me.txt_Diesel.Location = New System.Drawing.Point(606, 360)
        Me.txt_Diesel.MaxLength = 11
    End Sub

End Class
