Partial Class Worksheet
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        Dim GEXSchT2_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim GEXSchT1_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim cmbLocalCode_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Worksheet))

        'Label62
        '
        Me.Label62.Size = New System.Drawing.Size(249, 13)
        Me.Label62.TabIndex = 0
        Me.Label62.Text = "How Many Months Late Filing Payment ( 501-TK ) :"
        '
        'excDistrictCode
        '
        Me.excDistrictCode.Controls.Add(Me.lbDistrictTaxArea)
        Me.excDistrictCode.Controls.Add(Me.cmbLocalCode)
        Me.excDistrictCode.Controls.Add(Me.Label9)
        Me.excDistrictCode.Controls.Add(Me.lblDistrictCode)
        Me.excDistrictCode.Location = New System.Drawing.Point(8, 27)
        Me.excDistrictCode.Name = "excDistrictCode"
        Me.excDistrictCode.Size = New System.Drawing.Size(270, 60)
        Me.excDistrictCode.TabIndex = 1
        '
        'lbDistrictTaxArea
        '
        Me.lbDistrictTaxArea.BackColor = System.Drawing.Color.Transparent
        Me.lbDistrictTaxArea.Location = New System.Drawing.Point(51, 44)
        Me.lbDistrictTaxArea.Name = "lbDistrictTaxArea"
        Me.lbDistrictTaxArea.Size = New System.Drawing.Size(211, 13)
        Me.lbDistrictTaxArea.TabIndex = 39
        Me.lbDistrictTaxArea.Text = "lbDistrictTaxArea"
        Me.lbDistrictTaxArea.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cmbLocalCode
        '
        cmbLocalCode_DesignTimeLayout.LayoutString = resources.GetString("cmbLocalCode_DesignTimeLayout.LayoutString")
        Me.cmbLocalCode.DesignTimeLayout = cmbLocalCode_DesignTimeLayout
        Me.cmbLocalCode.DisplayMember = "LOCAL_CODE_ID"
        Me.cmbLocalCode.Location = New System.Drawing.Point(10, 21)
        Me.cmbLocalCode.Name = "cmbLocalCode"
        Me.cmbLocalCode.SelectedIndex = -1
        Me.cmbLocalCode.SelectedItem = Nothing
        Me.cmbLocalCode.Size = New System.Drawing.Size(252, 21)
        Me.cmbLocalCode.TabIndex = 0
        Me.cmbLocalCode.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.cmbLocalCode.ValueMember = "LOCAL_CODE_ID"
        Me.cmbLocalCode.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Location = New System.Drawing.Point(8, 44)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(37, 13)
        Me.Label9.TabIndex = 37
        Me.Label9.Text = "Area :"
        '
        'lblDistrictCode
        '
        Me.lblDistrictCode.AutoSize = True
        Me.lblDistrictCode.BackColor = System.Drawing.Color.Transparent
        Me.lblDistrictCode.Location = New System.Drawing.Point(8, 3)
        Me.lblDistrictCode.Name = "lblDistrictCode"
        Me.lblDistrictCode.Size = New System.Drawing.Size(122, 13)
        Me.lblDistrictCode.TabIndex = 4
        Me.lblDistrictCode.Text = "Enter District Tax Code:"
        '
        'ExplorerBarContainerControl2
        '
        Me.ExplorerBarContainerControl2.Controls.Add(Me.txtA6A7)
        Me.ExplorerBarContainerControl2.Controls.Add(Me.txtA5)
        Me.ExplorerBarContainerControl2.Controls.Add(Me.lblA5)
        Me.ExplorerBarContainerControl2.Controls.Add(Me.lblA6A7)
        Me.ExplorerBarContainerControl2.Location = New System.Drawing.Point(8, 114)
        Me.ExplorerBarContainerControl2.Name = "ExplorerBarContainerControl2"
        Me.ExplorerBarContainerControl2.Size = New System.Drawing.Size(270, 74)
        Me.ExplorerBarContainerControl2.TabIndex = 2
        '
        'txtA6A7
        '
        Me.txtA6A7.AllowParentheses = Janus.Windows.GridEX.TriState.False
        Me.txtA6A7.EditMode = Janus.Windows.GridEX.NumericEditMode.TwoColumnsFormat
        Me.txtA6A7.Location = New System.Drawing.Point(103, 41)
        Me.txtA6A7.MaxLength = 10
        Me.txtA6A7.Name = "txtA6A7"
        Me.txtA6A7.Size = New System.Drawing.Size(159, 21)
        Me.txtA6A7.TabIndex = 1
        Me.txtA6A7.Tag = ""
        Me.txtA6A7.Text = "0"
        Me.txtA6A7.Value = CType(0, Long)
        Me.txtA6A7.ValueType = Janus.Windows.GridEX.NumericEditValueType.Int64
        Me.txtA6A7.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'txtA5
        '
        Me.txtA5.AllowParentheses = Janus.Windows.GridEX.TriState.False
        Me.txtA5.EditMode = Janus.Windows.GridEX.NumericEditMode.TwoColumnsFormat
        Me.txtA5.Location = New System.Drawing.Point(103, 11)
        Me.txtA5.MaxLength = 10
        Me.txtA5.Name = "txtA5"
        Me.txtA5.Size = New System.Drawing.Size(159, 21)
        Me.txtA5.TabIndex = 0
        Me.txtA5.Tag = ""
        Me.txtA5.Text = "0"
        Me.txtA5.Value = CType(0, UInteger)
        Me.txtA5.ValueType = Janus.Windows.GridEX.NumericEditValueType.UInt32
        Me.txtA5.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'lblA5
        '
        Me.lblA5.BackColor = System.Drawing.Color.Transparent
        Me.lblA5.Location = New System.Drawing.Point(8, 9)
        Me.lblA5.Name = "lblA5"
        Me.lblA5.Size = New System.Drawing.Size(103, 26)
        Me.lblA5.TabIndex = 4
        Me.lblA5.Text = "Allocate sales to correct district(s)"
        '
        'lblA6A7
        '
        Me.lblA6A7.BackColor = System.Drawing.Color.Transparent
        Me.lblA6A7.Location = New System.Drawing.Point(8, 40)
        Me.lblA6A7.Name = "lblA6A7"
        Me.lblA6A7.Size = New System.Drawing.Size(89, 31)
        Me.lblA6A7.TabIndex = 4
        Me.lblA6A7.Text = "Column A6/A7 :   (Adjustments)"
        '
        'ExplorerBarContainerControl1
        '
        Me.ExplorerBarContainerControl1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.ExplorerBarContainerControl1.Controls.Add(Me.GEXSchT2)
        Me.ExplorerBarContainerControl1.Location = New System.Drawing.Point(8, 27)
        Me.ExplorerBarContainerControl1.Name = "ExplorerBarContainerControl1"
        Me.ExplorerBarContainerControl1.Size = New System.Drawing.Size(504, 445)
        Me.ExplorerBarContainerControl1.TabIndex = 2
        '
        'GEXSchT2
        '
        Me.GEXSchT2.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GEXSchT2.BorderStyle = Janus.Windows.GridEX.BorderStyle.FixedSingle
        Me.GEXSchT2.ColumnAutoResize = True
        GEXSchT2_DesignTimeLayout.LayoutString = resources.GetString("GEXSchT2_DesignTimeLayout.LayoutString")
        Me.GEXSchT2.DesignTimeLayout = GEXSchT2_DesignTimeLayout
        Me.GEXSchT2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GEXSchT2.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.GEXSchT2.GroupByBoxVisible = False
        Me.GEXSchT2.HideSelection = Janus.Windows.GridEX.HideSelection.Highlight
        Me.GEXSchT2.Location = New System.Drawing.Point(0, 0)
        Me.GEXSchT2.Name = "GEXSchT2"
        Me.GEXSchT2.ScrollBars = Janus.Windows.GridEX.ScrollBars.None
        Me.GEXSchT2.Size = New System.Drawing.Size(504, 445)
        Me.GEXSchT2.TabIndex = 22
        Me.GEXSchT2.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'excSchT1
        '
        Me.excSchT1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.excSchT1.Controls.Add(Me.GEXSchT1)
        Me.excSchT1.Location = New System.Drawing.Point(8, 27)
        Me.excSchT1.Name = "excSchT1"
        Me.excSchT1.Size = New System.Drawing.Size(464, 445)
        Me.excSchT1.TabIndex = 2
        '
        'GEXSchT1
        '
        Me.GEXSchT1.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GEXSchT1.BorderStyle = Janus.Windows.GridEX.BorderStyle.FixedSingle
        Me.GEXSchT1.ColumnAutoResize = True
        GEXSchT1_DesignTimeLayout.LayoutString = resources.GetString("GEXSchT1_DesignTimeLayout.LayoutString")
        Me.GEXSchT1.DesignTimeLayout = GEXSchT1_DesignTimeLayout
        Me.GEXSchT1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GEXSchT1.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.GEXSchT1.GroupByBoxVisible = False
        Me.GEXSchT1.HideSelection = Janus.Windows.GridEX.HideSelection.Highlight
        Me.GEXSchT1.Location = New System.Drawing.Point(0, 0)
        Me.GEXSchT1.Name = "GEXSchT1"
        Me.GEXSchT1.ScrollBars = Janus.Windows.GridEX.ScrollBars.None
        Me.GEXSchT1.Size = New System.Drawing.Size(464, 445)
        Me.GEXSchT1.TabIndex = 22
        Me.GEXSchT1.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'UiGroupBox1
        '
        Me.UiGroupBox1.BackgroundStyle = Janus.Windows.EditControls.BackgroundStyle.ControlFill
        Me.UiGroupBox1.Controls.Add(Me.fraHelpEFilingReport)
        Me.UiGroupBox1.Controls.Add(Me.cmdEFiling)
        Me.UiGroupBox1.Controls.Add(Me.cmdHelpEFilingReport)
        Me.UiGroupBox1.Controls.Add(Me.cmdEFilingReport)
        Me.UiGroupBox1.Controls.Add(Me.fraHelp)
        Me.UiGroupBox1.Controls.Add(Me.Panel1)
        Me.UiGroupBox1.Controls.Add(Me.cmdEfile)
        Me.UiGroupBox1.Controls.Add(Me.msk_TAXRETURN_PERIOD_FOR_TO)
        Me.UiGroupBox1.Controls.Add(Me.msk_TAXRETURN_PERIOD_FOR_FROM)
        Me.UiGroupBox1.Controls.Add(Me.txt_TAXRETURN_SUB_ZIPCODE)
        Me.UiGroupBox1.Controls.Add(Me.Label26)
        Me.UiGroupBox1.Controls.Add(Me.Label19)
        Me.UiGroupBox1.Controls.Add(Me.Label1)
        Me.UiGroupBox1.Controls.Add(Me.cmbNextClient)
        Me.UiGroupBox1.Controls.Add(Me.lbNextClient)
        Me.UiGroupBox1.Controls.Add(Me.txt_TAXRETURN_PERIOD_ID)
        Me.UiGroupBox1.Controls.Add(Me.lbPeriod)
        Me.UiGroupBox1.Controls.Add(Me.cmdClose)
        Me.UiGroupBox1.Controls.Add(Me.cmdClear)
        Me.UiGroupBox1.Controls.Add(Me.cmdSave)
        Me.UiGroupBox1.Controls.Add(Me.cmdViewTax)
        Me.UiGroupBox1.Controls.Add(Me.TabWorkSheet)
        Me.UiGroupBox1.Controls.Add(Me.txt_CLIENT_TELEPHONE)
        Me.UiGroupBox1.Controls.Add(Me.txt_CLIENT_BUSINESS_NAME)
        Me.UiGroupBox1.Controls.Add(Me.lbTelephone)
        Me.UiGroupBox1.Controls.Add(Me.lbBusinessName)
        Me.UiGroupBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UiGroupBox1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UiGroupBox1.FrameStyle = Janus.Windows.EditControls.FrameStyle.None
        Me.UiGroupBox1.Location = New System.Drawing.Point(0, 0)
        Me.UiGroupBox1.Name = "UiGroupBox1"
        Me.UiGroupBox1.Size = New System.Drawing.Size(1008, 700)
        Me.UiGroupBox1.TabIndex = 0
        Me.UiGroupBox1.VisualStyle = Janus.Windows.UI.Dock.PanelVisualStyle.Office2007
        '
        'fraHelpEFilingReport
        '
        Me.fraHelpEFilingReport.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.fraHelpEFilingReport.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.fraHelpEFilingReport.BorderColor = System.Drawing.Color.Blue
        Me.fraHelpEFilingReport.Controls.Add(Me.Label13)
        Me.fraHelpEFilingReport.Controls.Add(Me.cmdCloseHelpEFilingReport)
        Me.fraHelpEFilingReport.Controls.Add(Me.Label15)
        Me.fraHelpEFilingReport.Controls.Add(Me.PictureBox2)
        Me.fraHelpEFilingReport.Location = New System.Drawing.Point(-2, 632)
        Me.fraHelpEFilingReport.Name = "fraHelpEFilingReport"
        Me.fraHelpEFilingReport.Size = New System.Drawing.Size(413, 71)
        Me.fraHelpEFilingReport.TabIndex = 127
        Me.fraHelpEFilingReport.Visible = False
        Me.fraHelpEFilingReport.VisualStyle = Janus.Windows.UI.Dock.PanelVisualStyle.Office2007
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(26, 12)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(365, 56)
        Me.Label13.TabIndex = 7
        Me.Label13.Text = resources.GetString("Label13.Text")
        '
        'cmdCloseHelpEFilingReport
        '
        Me.cmdCloseHelpEFilingReport.Appearance = Janus.Windows.UI.Appearance.FlatBorderless
        Me.cmdCloseHelpEFilingReport.FlatBorderColor = System.Drawing.SystemColors.ControlDarkDark
        Me.cmdCloseHelpEFilingReport.Image = CType(resources.GetObject("cmdCloseHelpEFilingReport.Image"), System.Drawing.Image)
        Me.cmdCloseHelpEFilingReport.Location = New System.Drawing.Point(391, 7)
        Me.cmdCloseHelpEFilingReport.Name = "cmdCloseHelpEFilingReport"
        Me.cmdCloseHelpEFilingReport.Size = New System.Drawing.Size(20, 19)
        Me.cmdCloseHelpEFilingReport.TabIndex = 4
        Me.cmdCloseHelpEFilingReport.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(31, 10)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(0, 13)
        Me.Label15.TabIndex = 2
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(4, 7)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(21, 21)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox2.TabIndex = 1
        Me.PictureBox2.TabStop = False
        '
        'cmdEFiling
        '
        Me.cmdEFiling.HighlightActiveButton = False
        Me.cmdEFiling.Location = New System.Drawing.Point(436, 675)
        Me.cmdEFiling.Name = "cmdEFiling"
        Me.cmdEFiling.ShowFocusRectangle = False
        Me.cmdEFiling.Size = New System.Drawing.Size(86, 23)
        Me.cmdEFiling.TabIndex = 8
        Me.cmdEFiling.Text = "&EFiling Report"
        Me.cmdEFiling.ToolTipText = "View/Print Tax Form to file if you have any data on Section B or Section C. Do n" & _
            "ot use Efiling Report for filing."
        Me.cmdEFiling.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
        '
        'cmdHelpEFilingReport
        '
        Me.cmdHelpEFilingReport.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdHelpEFilingReport.Icon = CType(resources.GetObject("cmdHelpEFilingReport.Icon"), System.Drawing.Icon)
        Me.cmdHelpEFilingReport.ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Near
        Me.cmdHelpEFilingReport.Location = New System.Drawing.Point(411, 678)
        Me.cmdHelpEFilingReport.Name = "cmdHelpEFilingReport"
        Me.cmdHelpEFilingReport.Size = New System.Drawing.Size(19, 16)
        Me.cmdHelpEFilingReport.TabIndex = 126
        Me.cmdHelpEFilingReport.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
        '
        'cmdEFilingReport
        '
        Me.cmdEFilingReport.HighlightActiveButton = False
        Me.cmdEFilingReport.Location = New System.Drawing.Point(84, 675)
        Me.cmdEFilingReport.Name = "cmdEFilingReport"
        Me.cmdEFilingReport.ShowFocusRectangle = False
        Me.cmdEFilingReport.Size = New System.Drawing.Size(86, 23)
        Me.cmdEFilingReport.TabIndex = 125
        Me.cmdEFilingReport.Text = "&EFiling Report"
        Me.cmdEFilingReport.ToolTipText = "View/Print Tax Form to file if you have any data on Section B or Section C. Do n" & _
            "ot use Efiling Report for filing."
        Me.cmdEFilingReport.Visible = False
        Me.cmdEFilingReport.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
        '
        'fraHelp
        '
        Me.fraHelp.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.fraHelp.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.fraHelp.BorderColor = System.Drawing.Color.Blue
        Me.fraHelp.Controls.Add(Me.Label22)
        Me.fraHelp.Controls.Add(Me.cmdHelpClose)
        Me.fraHelp.Controls.Add(Me.Label23)
        Me.fraHelp.Controls.Add(Me.PictureBox1)
        Me.fraHelp.Location = New System.Drawing.Point(635, 60)
        Me.fraHelp.Name = "fraHelp"
        Me.fraHelp.Size = New System.Drawing.Size(366, 173)
        Me.fraHelp.TabIndex = 124
        Me.fraHelp.Visible = False
        Me.fraHelp.VisualStyle = Janus.Windows.UI.Dock.PanelVisualStyle.Office2007
        '
        'Label22
        '
        Me.Label22.Location = New System.Drawing.Point(10, 30)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(350, 139)
        Me.Label22.TabIndex = 7
        Me.Label22.Text = resources.GetString("Label22.Text")
        '
        'cmdHelpClose
        '
        Me.cmdHelpClose.Appearance = Janus.Windows.UI.Appearance.FlatBorderless
        Me.cmdHelpClose.FlatBorderColor = System.Drawing.SystemColors.ControlDarkDark
        Me.cmdHelpClose.Image = CType(resources.GetObject("cmdHelpClose.Image"), System.Drawing.Image)
        Me.cmdHelpClose.Location = New System.Drawing.Point(341, 9)
        Me.cmdHelpClose.Name = "cmdHelpClose"
        Me.cmdHelpClose.Size = New System.Drawing.Size(20, 19)
        Me.cmdHelpClose.TabIndex = 4
        Me.cmdHelpClose.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(31, 10)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(0, 13)
        Me.Label23.TabIndex = 2
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(4, 6)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(21, 21)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 1
        Me.PictureBox1.TabStop = False
        '
        'Panel1
        '
        Me.Panel1.AccessibleName = "Need"
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(89, Byte), Integer), CType(CType(135, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.Panel1.Controls.Add(Me.cmdHelp)
        Me.Panel1.Controls.Add(Me.btn_salesTaxCalc)
        Me.Panel1.Controls.Add(Me.UiButton1)
        Me.Panel1.Controls.Add(Me.UiButton2)
        Me.Panel1.Controls.Add(Me.UiButton3)
        Me.Panel1.Controls.Add(Me.UiButton4)
        Me.Panel1.Controls.Add(Me.Panel4)
        Me.Panel1.Controls.Add(Me.Panel3)
        Me.Panel1.Controls.Add(Me.lbSingleOrMulti)
        Me.Panel1.Controls.Add(Me.cmdCalculator)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(45, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1008, 60)
        Me.Panel1.TabIndex = 53
        '
        'cmdHelp
        '
        Me.cmdHelp.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdHelp.Icon = CType(resources.GetObject("cmdHelp.Icon"), System.Drawing.Icon)
        Me.cmdHelp.ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Near
        Me.cmdHelp.Location = New System.Drawing.Point(986, 40)
        Me.cmdHelp.Name = "cmdHelp"
        Me.cmdHelp.Size = New System.Drawing.Size(19, 16)
        Me.cmdHelp.TabIndex = 123
        Me.cmdHelp.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
        '
        'btn_salesTaxCalc
        '
        Me.btn_salesTaxCalc.HighlightActiveButton = False
        Me.btn_salesTaxCalc.Location = New System.Drawing.Point(854, 36)
        Me.btn_salesTaxCalc.Name = "btn_salesTaxCalc"
        Me.btn_salesTaxCalc.ShowFocusRectangle = False
        Me.btn_salesTaxCalc.Size = New System.Drawing.Size(126, 23)
        Me.btn_salesTaxCalc.TabIndex = 57
        Me.btn_salesTaxCalc.Text = "Sales Tax Calculator"
        Me.btn_salesTaxCalc.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
        '
        'UiButton1
        '
        Me.UiButton1.ButtonStyle = Janus.Windows.EditControls.ButtonStyle.Button
        Me.UiButton1.DropDownContextMenu = Me.UiContextMenuEfile
        Me.UiButton1.HighlightActiveButton = False
        Me.UiButton1.Location = New System.Drawing.Point(530, 12)
        Me.UiButton1.Name = "UiButton1"
        Me.UiButton1.ShowFocusRectangle = False
        Me.UiButton1.Size = New System.Drawing.Size(68, 23)
        Me.UiButton1.TabIndex = 56
        Me.UiButton1.Text = "E-file"
        Me.UiButton1.Visible = False
        Me.UiButton1.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
        '
        'UiButton2
        '
        Me.UiButton2.HighlightActiveButton = False
        Me.UiButton2.Location = New System.Drawing.Point(854, 12)
        Me.UiButton2.Name = "UiButton2"
        Me.UiButton2.ShowFocusRectangle = False
        Me.UiButton2.Size = New System.Drawing.Size(68, 23)
        Me.UiButton2.TabIndex = 55
        Me.UiButton2.Text = "&Clear"
        Me.UiButton2.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
        '
        'UiButton3
        '
        Me.UiButton3.HighlightActiveButton = False
        Me.UiButton3.Location = New System.Drawing.Point(780, 12)
        Me.UiButton3.Name = "UiButton3"
        Me.UiButton3.ShowFocusRectangle = False
        Me.UiButton3.Size = New System.Drawing.Size(68, 23)
        Me.UiButton3.TabIndex = 53
        Me.UiButton3.Text = "&Save"
        Me.UiButton3.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
        '
        'UiButton4
        '
        Me.UiButton4.ButtonStyle = Janus.Windows.EditControls.ButtonStyle.Button
        Me.UiButton4.DropDownContextMenu = Me.UiContextMenuPaperForm
        Me.UiButton4.HighlightActiveButton = False
        Me.UiButton4.Location = New System.Drawing.Point(604, 12)
        Me.UiButton4.Name = "UiButton4"
        Me.UiButton4.ShowFocusRectangle = False
        Me.UiButton4.Size = New System.Drawing.Size(170, 23)
        Me.UiButton4.TabIndex = 54
        Me.UiButton4.Text = "View / Print Tax Return"
        Me.UiButton4.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.Cyan
        Me.Panel4.Location = New System.Drawing.Point(21, 42)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(500, 1)
        Me.Panel4.TabIndex = 2
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.Cyan
        Me.Panel3.Location = New System.Drawing.Point(12, 39)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(500, 1)
        Me.Panel3.TabIndex = 1
        '
        'lbSingleOrMulti
        '
        Me.lbSingleOrMulti.AutoSize = True
        Me.lbSingleOrMulti.Font = New System.Drawing.Font("Tahoma", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbSingleOrMulti.ForeColor = System.Drawing.Color.White
        Me.lbSingleOrMulti.Location = New System.Drawing.Point(8, 11)
        Me.lbSingleOrMulti.Name = "lbSingleOrMulti"
        Me.lbSingleOrMulti.Size = New System.Drawing.Size(514, 24)
        Me.lbSingleOrMulti.TabIndex = 0
        Me.lbSingleOrMulti.Text = "SALES TAX PREPARATION FOR SINGLE LOCATION"
        '
        'cmdCalculator
        '
        Me.cmdCalculator.Appearance = Janus.Windows.UI.Appearance.FlatBorderless
        Me.cmdCalculator.HighlightActiveButton = False
        Me.cmdCalculator.Icon = CType(resources.GetObject("cmdCalculator.Icon"), System.Drawing.Icon)
        Me.cmdCalculator.Location = New System.Drawing.Point(926, 12)
        Me.cmdCalculator.Name = "cmdCalculator"
        Me.cmdCalculator.ShowFocusRectangle = False
        Me.cmdCalculator.Size = New System.Drawing.Size(78, 23)
        Me.cmdCalculator.TabIndex = 0
        Me.cmdCalculator.Text = "Calculator"
        Me.cmdCalculator.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
        '
        'cmdEfile
        '
        Me.cmdEfile.ButtonStyle = Janus.Windows.EditControls.ButtonStyle.Button
        Me.cmdEfile.DropDownContextMenu = Me.UiContextMenuEfile
        Me.cmdEfile.HighlightActiveButton = False
        Me.cmdEfile.Location = New System.Drawing.Point(297, 675)
        Me.cmdEfile.Name = "cmdEfile"
        Me.cmdEfile.ShowFocusRectangle = False
        Me.cmdEfile.Size = New System.Drawing.Size(68, 23)
        Me.cmdEfile.TabIndex = 52
        Me.cmdEfile.Text = "E-file"
        Me.cmdEfile.Visible = False
        Me.cmdEfile.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
        '
        'msk_TAXRETURN_PERIOD_FOR_TO
        '
        Me.msk_TAXRETURN_PERIOD_FOR_TO.Location = New System.Drawing.Point(939, 87)
        Me.msk_TAXRETURN_PERIOD_FOR_TO.Mask = "00/00/0000"
        Me.msk_TAXRETURN_PERIOD_FOR_TO.Name = "msk_TAXRETURN_PERIOD_FOR_TO"
        Me.msk_TAXRETURN_PERIOD_FOR_TO.Size = New System.Drawing.Size(62, 21)
        Me.msk_TAXRETURN_PERIOD_FOR_TO.TabIndex = 5
        Me.msk_TAXRETURN_PERIOD_FOR_TO.Tag = "TAXRETURN_PERIOD_FOR_TO"
        Me.msk_TAXRETURN_PERIOD_FOR_TO.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'msk_TAXRETURN_PERIOD_FOR_FROM
        '
        Me.msk_TAXRETURN_PERIOD_FOR_FROM.Location = New System.Drawing.Point(855, 86)
        Me.msk_TAXRETURN_PERIOD_FOR_FROM.Mask = "00/00/0000"
        Me.msk_TAXRETURN_PERIOD_FOR_FROM.Name = "msk_TAXRETURN_PERIOD_FOR_FROM"
        Me.msk_TAXRETURN_PERIOD_FOR_FROM.Size = New System.Drawing.Size(62, 21)
        Me.msk_TAXRETURN_PERIOD_FOR_FROM.TabIndex = 4
        Me.msk_TAXRETURN_PERIOD_FOR_FROM.Tag = "TAXRETURN_PERIOD_FOR_FROM"
        Me.msk_TAXRETURN_PERIOD_FOR_FROM.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'txt_TAXRETURN_SUB_ZIPCODE
        '
        Me.txt_TAXRETURN_SUB_ZIPCODE.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_TAXRETURN_SUB_ZIPCODE.Location = New System.Drawing.Point(855, 108)
        Me.txt_TAXRETURN_SUB_ZIPCODE.MaxLength = 4
        Me.txt_TAXRETURN_SUB_ZIPCODE.Name = "txt_TAXRETURN_SUB_ZIPCODE"
        Me.txt_TAXRETURN_SUB_ZIPCODE.Size = New System.Drawing.Size(61, 21)
        Me.txt_TAXRETURN_SUB_ZIPCODE.TabIndex = 6
        Me.txt_TAXRETURN_SUB_ZIPCODE.Tag = ""
        Me.txt_TAXRETURN_SUB_ZIPCODE.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
        Me.txt_TAXRETURN_SUB_ZIPCODE.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.BackColor = System.Drawing.Color.Transparent
        Me.Label26.Location = New System.Drawing.Point(751, 112)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(105, 13)
        Me.Label26.TabIndex = 51
        Me.Label26.Text = "Last 4 digit zip code:"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Location = New System.Drawing.Point(923, 95)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(23, 13)
        Me.Label19.TabIndex = 49
        Me.Label19.Text = "To:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(769, 92)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(87, 13)
        Me.Label1.TabIndex = 47
        Me.Label1.Text = "For Period From:"
        '
        'cmbNextClient
        '
        Me.cmbNextClient.ComboStyle = Janus.Windows.EditControls.ComboStyle.DropDownList
        Me.cmbNextClient.Location = New System.Drawing.Point(273, 102)
        Me.cmbNextClient.Name = "cmbNextClient"
        Me.cmbNextClient.Size = New System.Drawing.Size(322, 21)
        Me.cmbNextClient.TabIndex = 2
        Me.cmbNextClient.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
        '
        'lbNextClient
        '
        Me.lbNextClient.AutoSize = True
        Me.lbNextClient.BackColor = System.Drawing.Color.Transparent
        Me.lbNextClient.Location = New System.Drawing.Point(209, 107)
        Me.lbNextClient.Name = "lbNextClient"
        Me.lbNextClient.Size = New System.Drawing.Size(64, 13)
        Me.lbNextClient.TabIndex = 29
        Me.lbNextClient.Text = "Next Client:"
        '
        'txt_TAXRETURN_PERIOD_ID
        '
        Me.txt_TAXRETURN_PERIOD_ID.BackColor = System.Drawing.Color.FromArgb(CType(CType(196, Byte), Integer), CType(CType(218, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.txt_TAXRETURN_PERIOD_ID.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_TAXRETURN_PERIOD_ID.Location = New System.Drawing.Point(855, 64)
        Me.txt_TAXRETURN_PERIOD_ID.Name = "txt_TAXRETURN_PERIOD_ID"
        Me.txt_TAXRETURN_PERIOD_ID.ReadOnly = True
        Me.txt_TAXRETURN_PERIOD_ID.Size = New System.Drawing.Size(146, 21)
        Me.txt_TAXRETURN_PERIOD_ID.TabIndex = 3
        Me.txt_TAXRETURN_PERIOD_ID.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
        Me.txt_TAXRETURN_PERIOD_ID.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'lbPeriod
        '
        Me.lbPeriod.AutoSize = True
        Me.lbPeriod.BackColor = System.Drawing.Color.Transparent
        Me.lbPeriod.Location = New System.Drawing.Point(814, 68)
        Me.lbPeriod.Name = "lbPeriod"
        Me.lbPeriod.Size = New System.Drawing.Size(41, 13)
        Me.lbPeriod.TabIndex = 27
        Me.lbPeriod.Text = "Period:"
        '
        'cmdClose
        '
        Me.cmdClose.HighlightActiveButton = False
        Me.cmdClose.Location = New System.Drawing.Point(936, 675)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.ShowFocusRectangle = False
        Me.cmdClose.Size = New System.Drawing.Size(68, 23)
        Me.cmdClose.TabIndex = 12
        Me.cmdClose.Text = "&Close"
        Me.cmdClose.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
        '
        'cmdClear
        '
        Me.cmdClear.HighlightActiveButton = False
        Me.cmdClear.Location = New System.Drawing.Point(777, 675)
        Me.cmdClear.Name = "cmdClear"
        Me.cmdClear.ShowFocusRectangle = False
        Me.cmdClear.Size = New System.Drawing.Size(68, 23)
        Me.cmdClear.TabIndex = 11
        Me.cmdClear.Text = "&Clear"
        Me.cmdClear.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
        '
        'cmdSave
        '
        Me.cmdSave.HighlightActiveButton = False
        Me.cmdSave.Location = New System.Drawing.Point(703, 675)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.ShowFocusRectangle = False
        Me.cmdSave.Size = New System.Drawing.Size(68, 23)
        Me.cmdSave.TabIndex = 10
        Me.cmdSave.Text = "&Save"
        Me.cmdSave.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
        '
        'cmdViewTax
        '
        Me.cmdViewTax.ButtonStyle = Janus.Windows.EditControls.ButtonStyle.Button
        Me.cmdViewTax.DropDownContextMenu = Me.UiContextMenuPaperForm
        Me.cmdViewTax.HighlightActiveButton = False
        Me.cmdViewTax.Location = New System.Drawing.Point(527, 675)
        Me.cmdViewTax.Name = "cmdViewTax"
        Me.cmdViewTax.ShowFocusRectangle = False
        Me.cmdViewTax.Size = New System.Drawing.Size(170, 23)
        Me.cmdViewTax.TabIndex = 9
        Me.cmdViewTax.Text = "View / Print Tax Return"
        Me.cmdViewTax.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
        '
        'TabWorkSheet
        '
        Me.TabWorkSheet.FocusOnClick = False
        Me.TabWorkSheet.Location = New System.Drawing.Point(3, 130)
        Me.TabWorkSheet.Name = "TabWorkSheet"
        Me.TabWorkSheet.Size = New System.Drawing.Size(1010, 543)
        Me.TabWorkSheet.TabIndex = 7
        Me.TabWorkSheet.TabPages.AddRange(New Janus.Windows.UI.Tab.UITabPage() {Me.UITPSalesTax, Me.UiTabPage2, Me.UiTabPage3, Me.UiTabPage4, Me.UiTabPage5, Me.UiTabPage6, Me.UISECTIOND401A, Me.UiTabPage7})
        Me.TabWorkSheet.VisualStyle = Janus.Windows.UI.Tab.TabVisualStyle.Office2003
        '
        'UITPSalesTax
        '
        Me.UITPSalesTax.Controls.Add(Me.cmdHelpEnterData)
        Me.UITPSalesTax.Controls.Add(Me.fraHelpEnterData)
        Me.UITPSalesTax.Controls.Add(Me.chkEnterOnSalesTaxCalc)
        Me.UITPSalesTax.Controls.Add(Me.Panel5)
        Me.UITPSalesTax.Controls.Add(Me.cmbLocation)
        Me.UITPSalesTax.Controls.Add(Me.chkLastPeriodSaleTax)
        Me.UITPSalesTax.Controls.Add(Me.EB1150)
        Me.UITPSalesTax.Controls.Add(Me.EB401_501)
        Me.UITPSalesTax.Controls.Add(Me.Panel2)
        Me.UITPSalesTax.Controls.Add(Me.lbLocation)
        Me.UITPSalesTax.Location = New System.Drawing.Point(1, 21)
        Me.UITPSalesTax.Name = "UITPSalesTax"
        Me.UITPSalesTax.Size = New System.Drawing.Size(1008, 521)
        Me.UITPSalesTax.TabStop = True
        Me.UITPSalesTax.Text = " Total Sales"
        '
        'cmdHelpEnterData
        '
        Me.cmdHelpEnterData.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdHelpEnterData.Icon = CType(resources.GetObject("cmdHelpEnterData.Icon"), System.Drawing.Icon)
        Me.cmdHelpEnterData.ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Near
        Me.cmdHelpEnterData.Location = New System.Drawing.Point(699, 11)
        Me.cmdHelpEnterData.Name = "cmdHelpEnterData"
        Me.cmdHelpEnterData.Size = New System.Drawing.Size(19, 16)
        Me.cmdHelpEnterData.TabIndex = 124
        Me.cmdHelpEnterData.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
        '
        'fraHelpEnterData
        '
        Me.fraHelpEnterData.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.fraHelpEnterData.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.fraHelpEnterData.BorderColor = System.Drawing.Color.Blue
        Me.fraHelpEnterData.Controls.Add(Me.lblEnterData)
        Me.fraHelpEnterData.Controls.Add(Me.cmdHelpEnterDataClose)
        Me.fraHelpEnterData.Controls.Add(Me.Label25)
        Me.fraHelpEnterData.Controls.Add(Me.PictureBox3)
        Me.fraHelpEnterData.Location = New System.Drawing.Point(642, 30)
        Me.fraHelpEnterData.Name = "fraHelpEnterData"
        Me.fraHelpEnterData.Size = New System.Drawing.Size(357, 70)
        Me.fraHelpEnterData.TabIndex = 128
        Me.fraHelpEnterData.Visible = False
        Me.fraHelpEnterData.VisualStyle = Janus.Windows.UI.Dock.PanelVisualStyle.Office2007
        '
        'lblEnterData
        '
        Me.lblEnterData.Location = New System.Drawing.Point(26, 11)
        Me.lblEnterData.Name = "lblEnterData"
        Me.lblEnterData.Size = New System.Drawing.Size(306, 57)
        Me.lblEnterData.TabIndex = 7
        Me.lblEnterData.Text = "Option 2: Enter sales data on Sales Tax Calculator worksheet."
        '
        'cmdHelpEnterDataClose
        '
        Me.cmdHelpEnterDataClose.Appearance = Janus.Windows.UI.Appearance.FlatBorderless
        Me.cmdHelpEnterDataClose.FlatBorderColor = System.Drawing.SystemColors.ControlDarkDark
        Me.cmdHelpEnterDataClose.Image = CType(resources.GetObject("cmdHelpEnterDataClose.Image"), System.Drawing.Image)
        Me.cmdHelpEnterDataClose.Location = New System.Drawing.Point(335, 7)
        Me.cmdHelpEnterDataClose.Name = "cmdHelpEnterDataClose"
        Me.cmdHelpEnterDataClose.Size = New System.Drawing.Size(20, 19)
        Me.cmdHelpEnterDataClose.TabIndex = 4
        Me.cmdHelpEnterDataClose.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(31, 10)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(0, 13)
        Me.Label25.TabIndex = 2
        '
        'PictureBox3
        '
        Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        Me.PictureBox3.Location = New System.Drawing.Point(4, 7)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(21, 21)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox3.TabIndex = 1
        Me.PictureBox3.TabStop = False
        '
        'chkEnterOnSalesTaxCalc
        '
        Me.chkEnterOnSalesTaxCalc.AutoSize = True
        Me.chkEnterOnSalesTaxCalc.BackColor = System.Drawing.Color.Transparent
        Me.chkEnterOnSalesTaxCalc.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkEnterOnSalesTaxCalc.Location = New System.Drawing.Point(721, 10)
        Me.chkEnterOnSalesTaxCalc.Name = "chkEnterOnSalesTaxCalc"
        Me.chkEnterOnSalesTaxCalc.ShowFocusRectangle = False
        Me.chkEnterOnSalesTaxCalc.Size = New System.Drawing.Size(279, 18)
        Me.chkEnterOnSalesTaxCalc.TabIndex = 122
        Me.chkEnterOnSalesTaxCalc.Text = "Enter data on Sales Tax Calculator Worksheet"
        Me.chkEnterOnSalesTaxCalc.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.Panel5.Location = New System.Drawing.Point(9, 33)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(990, 1)
        Me.Panel5.TabIndex = 121
        '
        'cmbLocation
        '
        Me.cmbLocation.ComboStyle = Janus.Windows.EditControls.ComboStyle.DropDownList
        Me.cmbLocation.Location = New System.Drawing.Point(96, 7)
        Me.cmbLocation.Name = "cmbLocation"
        Me.cmbLocation.Size = New System.Drawing.Size(389, 21)
        Me.cmbLocation.TabIndex = 120
        Me.cmbLocation.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
        '
        'chkLastPeriodSaleTax
        '
        Me.chkLastPeriodSaleTax.AutoSize = True
        Me.chkLastPeriodSaleTax.BackColor = System.Drawing.Color.Transparent
        Me.chkLastPeriodSaleTax.Location = New System.Drawing.Point(539, 10)
        Me.chkLastPeriodSaleTax.Name = "chkLastPeriodSaleTax"
        Me.chkLastPeriodSaleTax.ShowFocusRectangle = False
        Me.chkLastPeriodSaleTax.Size = New System.Drawing.Size(152, 18)
        Me.chkLastPeriodSaleTax.TabIndex = 114
        Me.chkLastPeriodSaleTax.Text = "Show Last Sales Tax Period"
        Me.chkLastPeriodSaleTax.Visible = False
        Me.chkLastPeriodSaleTax.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
        '
        'EB1150
        '
        Me.EB1150.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EB1150.BackgroundFormatStyle.BackgroundThemeStyle = Janus.Windows.ExplorerBar.BackgroundThemeStyle.Blue
        Me.EB1150.BackgroundThemeStyle = Janus.Windows.ExplorerBar.BackgroundThemeStyle.Blue
        Me.EB1150.BorderStyle = Janus.Windows.ExplorerBar.BorderStyle.None
        Me.EB1150.Controls.Add(Me.ExplorerBarContainerControl5)
    End Sub

End Class
