Partial Public Class Worksheet
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
 <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Worksheet))
        '
        'txt_Diesel
        '
        Me.txt_Diesel.Name = "txt_Diesel"
        Me.txt_Diesel.ReadOnly = True
        Me.txt_Diesel.Size = New System.Drawing.Size(114, 21)
        Me.txt_Diesel.TabIndex = 465
        Me.txt_Diesel.Tag = ""
        Me.txt_Diesel.Text = "0"
        Me.txt_Diesel.Value = 0
        Me.txt_Diesel.ValueType = Janus.Windows.GridEX.NumericEditValueType.Int32
        Me.txt_Diesel.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'lblDieselRate
        '
        Me.lblDieselRate.AutoSize = True
        Me.lblDieselRate.BackColor = System.Drawing.Color.Transparent
        Me.lblDieselRate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDieselRate.Location = New System.Drawing.Point(531, 368)
        Me.lblDieselRate.Name = "lblDieselRate"
        Me.lblDieselRate.Size = New System.Drawing.Size(69, 13)
        Me.lblDieselRate.TabIndex = 464
        Me.lblDieselRate.Text = "x 1.75%  ="
        '
        'txt_LINE_15
        '
        Me.txt_LINE_15.AllowParentheses = Janus.Windows.GridEX.TriState.True
        Me.txt_LINE_15.DecimalDigits = 0
        Me.txt_LINE_15.EditMode = Janus.Windows.GridEX.NumericEditMode.Integer
        Me.txt_LINE_15.Location = New System.Drawing.Point(428, 363)
        Me.txt_LINE_15.MaxLength = 11
        Me.txt_LINE_15.Name = "txt_LINE_15"
        Me.txt_LINE_15.ReadOnly = True
        Me.txt_LINE_15.Size = New System.Drawing.Size(97, 21)
        Me.txt_LINE_15.TabIndex = 463
        Me.txt_LINE_15.Tag = ""
        Me.txt_LINE_15.Text = "0"
        Me.txt_LINE_15.Value = 0
        Me.txt_LINE_15.ValueType = Janus.Windows.GridEX.NumericEditValueType.Int32
        Me.txt_LINE_15.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(42, 368)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(380, 13)
        Me.Label12.TabIndex = 462
        Me.Label12.Text = "Diesel Sales (Net Taxable Diesel Sales excluding State Excise Tax):"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(14, 344)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(265, 13)
        Me.Label11.TabIndex = 461
        Me.Label11.Text = "15.  ADDITIONAL STATE TAX ON DIESEL SALES :"
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.BackColor = System.Drawing.Color.Transparent
        Me.Label50.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label50.Location = New System.Drawing.Point(46, 169)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(229, 13)
        Me.Label50.TabIndex = 459
        Me.Label50.Text = "TOTAL ADJUSTED PARTIAL EXEMPTIONS"
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.BackColor = System.Drawing.Color.Transparent
        Me.Label49.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label49.Location = New System.Drawing.Point(46, 142)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(180, 13)
        Me.Label49.TabIndex = 458
        Me.Label49.Text = "STATE TAX EXEMPTION FACTOR"
        '
        'txt_LINE_71
        '
        Me.txt_LINE_71.AllowParentheses = Janus.Windows.GridEX.TriState.True
        Me.txt_LINE_71.DecimalDigits = 0
        Me.txt_LINE_71.EditMode = Janus.Windows.GridEX.NumericEditMode.Integer
        Me.txt_LINE_71.Location = New System.Drawing.Point(484, 166)
        Me.txt_LINE_71.MaxLength = 11
        Me.txt_LINE_71.Name = "txt_LINE_71"
        Me.txt_LINE_71.ReadOnly = True
        Me.txt_LINE_71.Size = New System.Drawing.Size(114, 21)
        Me.txt_LINE_71.TabIndex = 456
        Me.txt_LINE_71.Tag = ""
        Me.txt_LINE_71.Text = "0"
        Me.txt_LINE_71.Value = 0
        Me.txt_LINE_71.ValueType = Janus.Windows.GridEX.NumericEditValueType.Int32
        Me.txt_LINE_71.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'txt_LINE_70
        '
        Me.txt_LINE_70.AllowParentheses = Janus.Windows.GridEX.TriState.True
        Me.txt_LINE_70.EditMode = Janus.Windows.GridEX.NumericEditMode.Integer
        Me.txt_LINE_70.Location = New System.Drawing.Point(483, 112)
        Me.txt_LINE_70.MaxLength = 11
        Me.txt_LINE_70.Name = "txt_LINE_70"
        Me.txt_LINE_70.ReadOnly = True
        Me.txt_LINE_70.Size = New System.Drawing.Size(114, 21)
        Me.txt_LINE_70.TabIndex = 429
        Me.txt_LINE_70.Tag = ""
        Me.txt_LINE_70.Text = "0"
        Me.txt_LINE_70.Value = CType(0, UInteger)
        Me.txt_LINE_70.ValueType = Janus.Windows.GridEX.NumericEditValueType.UInt32
        Me.txt_LINE_70.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'lblDateColB
        '
        Me.lblDateColB.AutoSize = True
        Me.lblDateColB.BackColor = System.Drawing.Color.Transparent
        Me.lblDateColB.Location = New System.Drawing.Point(521, 96)
        Me.lblDateColB.Name = "lblDateColB"
        Me.lblDateColB.Size = New System.Drawing.Size(39, 13)
        Me.lblDateColB.TabIndex = 449
        Me.lblDateColB.Text = "7-1-11"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.BackColor = System.Drawing.Color.Transparent
        Me.Label30.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label30.Location = New System.Drawing.Point(13, 18)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(388, 13)
        Me.Label30.TabIndex = 0
        Me.Label30.Text = "SECTION D. Partial State Tax Exemption on Motor Vehicle Fuel (MVF)"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.BackColor = System.Drawing.Color.Transparent
        Me.Label31.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.Location = New System.Drawing.Point(46, 103)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(252, 13)
        Me.Label31.TabIndex = 1
        Me.Label31.Text = "STATE TAX EXEMPTION for MVF transactions"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.BackColor = System.Drawing.Color.Transparent
        Me.Label32.Location = New System.Drawing.Point(46, 117)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(282, 13)
        Me.Label32.TabIndex = 447
        Me.Label32.Text = "(do not include Retail Sales of Diesel Fuel or Aircraft Fuel)"
        '
        'txt_Factor_70
        '
        Me.txt_Factor_70.Location = New System.Drawing.Point(521, 139)
        Me.txt_Factor_70.Name = "txt_Factor_70"
        Me.txt_Factor_70.ReadOnly = True
        Me.txt_Factor_70.Size = New System.Drawing.Size(76, 21)
        Me.txt_Factor_70.TabIndex = 442
        Me.txt_Factor_70.Text = ".8400"
        Me.txt_Factor_70.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txt_Factor_70.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'Label33
        '
        Me.Label33.BackColor = System.Drawing.Color.Transparent
        Me.Label33.Location = New System.Drawing.Point(46, 302)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(750, 30)
        Me.Label33.TabIndex = 446
        Me.Label33.Text = "No. The partial exemption only applies to retail sales of motor vehicle fuel and " & _
            "does not apply to retail sales of diesel fuel or aircraft jet fuel."
        Me.Label33.Visible = False
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.BackColor = System.Drawing.Color.Transparent
        Me.Label35.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label35.Location = New System.Drawing.Point(46, 280)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(466, 13)
        Me.Label35.TabIndex = 445
        Me.Label35.Text = "Does the partial exemption apply to sales of diesel fuel or aircraft jet fuel as " & _
            "well?"
        Me.Label35.Visible = False
        '
        'Label37
        '
        Me.Label37.BackColor = System.Drawing.Color.Transparent
        Me.Label37.Location = New System.Drawing.Point(46, 227)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(750, 49)
        Me.Label37.TabIndex = 444
        Me.Label37.Text = resources.GetString("Label37.Text")
        Me.Label37.Visible = False
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.BackColor = System.Drawing.Color.Transparent
        Me.Label39.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label39.Location = New System.Drawing.Point(46, 206)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(750, 13)
        Me.Label39.TabIndex = 443
        Me.Label39.Text = "How do I calculate the net taxable transactions (Net Motor Vehicle Fuel Sales) a" & _
            "nd sales tax included in my motor vehicle fuel sales?"
        Me.Label39.Visible = False
        '
        'lblColumnB
        '
        Me.lblColumnB.BackColor = System.Drawing.Color.Transparent
        Me.lblColumnB.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblColumnB.Location = New System.Drawing.Point(511, 55)
        Me.lblColumnB.Name = "lblColumnB"
        Me.lblColumnB.Size = New System.Drawing.Size(107, 14)
        Me.lblColumnB.TabIndex = 434
        Me.lblColumnB.Text = "COLUMN B"
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.BackColor = System.Drawing.Color.Transparent
        Me.Label43.Location = New System.Drawing.Point(493, 68)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(105, 13)
        Me.Label43.TabIndex = 435
        Me.Label43.Text = "ALL TRANSACTIONS"
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.BackColor = System.Drawing.Color.Transparent
        Me.Label45.Location = New System.Drawing.Point(504, 82)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(75, 13)
        Me.Label45.TabIndex = 436
        Me.Label45.Text = "ON OR AFTER"
        '
        'grColA
        '
        Me.grColA.BackColor = System.Drawing.Color.Transparent
        Me.grColA.BorderColor = System.Drawing.Color.Transparent
        Me.grColA.Controls.Add(Me.txt_LINE_71_A)
        Me.grColA.Controls.Add(Me.txt_Factor_70_A)
        Me.grColA.Controls.Add(Me.txt_LINE_70_A)
        Me.grColA.Controls.Add(Me.txt_LINE_70_C)
        Me.grColA.Controls.Add(Me.Label36)
        Me.grColA.Controls.Add(Me.Label38)
        Me.grColA.Controls.Add(Me.txt_LINE_71_C)
        Me.grColA.Controls.Add(Me.Label40)
        Me.grColA.Controls.Add(Me.Label34)
        Me.grColA.Controls.Add(Me.Label46)
        Me.grColA.Controls.Add(Me.Label44)
        Me.grColA.Controls.Add(Me.Label42)
        Me.grColA.FrameStyle = Janus.Windows.EditControls.FrameStyle.None
        Me.grColA.Location = New System.Drawing.Point(334, 34)
        Me.grColA.Name = "grColA"
        Me.grColA.Size = New System.Drawing.Size(392, 169)
        Me.grColA.TabIndex = 460
        Me.grColA.Visible = False
        Me.grColA.VisualStyle = Janus.Windows.UI.Dock.PanelVisualStyle.Office2003
        '
        'txt_LINE_71_A
        '
        Me.txt_LINE_71_A.AllowParentheses = Janus.Windows.GridEX.TriState.True
        Me.txt_LINE_71_A.DecimalDigits = 0
        Me.txt_LINE_71_A.EditMode = Janus.Windows.GridEX.NumericEditMode.Integer
        Me.txt_LINE_71_A.Location = New System.Drawing.Point(14, 132)
        Me.txt_LINE_71_A.MaxLength = 11
        Me.txt_LINE_71_A.Name = "txt_LINE_71_A"
        Me.txt_LINE_71_A.ReadOnly = True
        Me.txt_LINE_71_A.Size = New System.Drawing.Size(114, 21)
        Me.txt_LINE_71_A.TabIndex = 457
        Me.txt_LINE_71_A.Tag = ""
        Me.txt_LINE_71_A.Text = "0"
        Me.txt_LINE_71_A.Value = 0
        Me.txt_LINE_71_A.ValueType = Janus.Windows.GridEX.NumericEditValueType.Int32
        Me.txt_LINE_71_A.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'txt_Factor_70_A
        '
        Me.txt_Factor_70_A.Location = New System.Drawing.Point(52, 105)
        Me.txt_Factor_70_A.Name = "txt_Factor_70_A"
        Me.txt_Factor_70_A.ReadOnly = True
        Me.txt_Factor_70_A.Size = New System.Drawing.Size(76, 21)
        Me.txt_Factor_70_A.TabIndex = 450
        Me.txt_Factor_70_A.Text = "1.000"
        Me.txt_Factor_70_A.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txt_Factor_70_A.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'txt_LINE_70_A
        '
        Me.txt_LINE_70_A.AllowParentheses = Janus.Windows.GridEX.TriState.True
        Me.txt_LINE_70_A.EditMode = Janus.Windows.GridEX.NumericEditMode.Integer
        Me.txt_LINE_70_A.Location = New System.Drawing.Point(14, 78)
        Me.txt_LINE_70_A.MaxLength = 11
        Me.txt_LINE_70_A.Name = "txt_LINE_70_A"
        Me.txt_LINE_70_A.ReadOnly = True
        Me.txt_LINE_70_A.Size = New System.Drawing.Size(114, 21)
        Me.txt_LINE_70_A.TabIndex = 429
        Me.txt_LINE_70_A.Tag = ""
        Me.txt_LINE_70_A.Text = "0"
        Me.txt_LINE_70_A.Value = CType(0, UInteger)
        Me.txt_LINE_70_A.ValueType = Janus.Windows.GridEX.NumericEditValueType.UInt32
        Me.txt_LINE_70_A.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'txt_LINE_70_C
        '
        Me.txt_LINE_70_C.AllowParentheses = Janus.Windows.GridEX.TriState.True
        Me.txt_LINE_70_C.DecimalDigits = 0
        Me.txt_LINE_70_C.EditMode = Janus.Windows.GridEX.NumericEditMode.Integer
        Me.txt_LINE_70_C.Location = New System.Drawing.Point(267, 78)
        Me.txt_LINE_70_C.MaxLength = 11
        Me.txt_LINE_70_C.Name = "txt_LINE_70_C"
        Me.txt_LINE_70_C.ReadOnly = True
        Me.txt_LINE_70_C.Size = New System.Drawing.Size(114, 21)
        Me.txt_LINE_70_C.TabIndex = 448
        Me.txt_LINE_70_C.Tag = ""
        Me.txt_LINE_70_C.Text = "0"
        Me.txt_LINE_70_C.Value = 0
        Me.txt_LINE_70_C.ValueType = Janus.Windows.GridEX.NumericEditValueType.Int32
        Me.txt_LINE_70_C.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.BackColor = System.Drawing.Color.Transparent
        Me.Label36.Location = New System.Drawing.Point(25, 34)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(85, 13)
        Me.Label36.TabIndex = 431
        Me.Label36.Text = "TRANSACTIONS"
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.BackColor = System.Drawing.Color.Transparent
        Me.Label38.Location = New System.Drawing.Point(35, 48)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(71, 13)
        Me.Label38.TabIndex = 432
        Me.Label38.Text = "FROM 7-1-10"
        '
        'txt_LINE_71_C
        '
        Me.txt_LINE_71_C.AllowParentheses = Janus.Windows.GridEX.TriState.True
        Me.txt_LINE_71_C.DecimalDigits = 0
        Me.txt_LINE_71_C.EditMode = Janus.Windows.GridEX.NumericEditMode.Integer
        Me.txt_LINE_71_C.Location = New System.Drawing.Point(267, 132)
        Me.txt_LINE_71_C.MaxLength = 11
        Me.txt_LINE_71_C.Name = "txt_LINE_71_C"
        Me.txt_LINE_71_C.ReadOnly = True
        Me.txt_LINE_71_C.Size = New System.Drawing.Size(114, 21)
        Me.txt_LINE_71_C.TabIndex = 455
        Me.txt_LINE_71_C.Tag = ""
        Me.txt_LINE_71_C.Text = "0"
        Me.txt_LINE_71_C.Value = 0
        Me.txt_LINE_71_C.ValueType = Janus.Windows.GridEX.NumericEditValueType.Int32
        Me.txt_LINE_71_C.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.BackColor = System.Drawing.Color.Transparent
        Me.Label40.Location = New System.Drawing.Point(35, 62)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(75, 13)
        Me.Label40.TabIndex = 433
        Me.Label40.Text = "THRU 6-30-11"
        '
        'Label34
        '
        Me.Label34.BackColor = System.Drawing.Color.Transparent
        Me.Label34.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.Location = New System.Drawing.Point(35, 21)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(107, 14)
        Me.Label34.TabIndex = 430
        Me.Label34.Text = "COLUMN A "
        '
        'Label46
        '
        Me.Label46.BackColor = System.Drawing.Color.Transparent
        Me.Label46.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label46.Location = New System.Drawing.Point(287, 21)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(107, 14)
        Me.Label46.TabIndex = 439
        Me.Label46.Text = "COLUMN C"
        '
        'Label44
        '
        Me.Label44.BackColor = System.Drawing.Color.Transparent
        Me.Label44.Location = New System.Drawing.Point(278, 34)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(92, 15)
        Me.Label44.TabIndex = 440
        Me.Label44.Text = "PARTIAL STATE TAX"
        '
        'Label42
        '
        Me.Label42.BackColor = System.Drawing.Color.Transparent
        Me.Label42.Location = New System.Drawing.Point(264, 49)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(139, 12)
        Me.Label42.TabIndex = 441
        Me.Label42.Text = "EXEMPTION ON MVF"
        '
        'lblDieselEffFull
        '
        Me.lblDieselEffFull.BackColor = System.Drawing.Color.Transparent
        Me.lblDieselEffFull.Location = New System.Drawing.Point(42, 427)
        Me.lblDieselEffFull.Name = "lblDieselEffFull"
        Me.lblDieselEffFull.Size = New System.Drawing.Size(750, 36)
        Me.lblDieselEffFull.TabIndex = 467
        Me.lblDieselEffFull.Text = resources.GetString("lblDieselEffFull.Text")
        Me.lblDieselEffFull.Visible = False
        '
        'UISECTIOND401A
        '
        Me.UISECTIOND401A.Controls.Add(Me.Label54)
        Me.UISECTIOND401A.Controls.Add(Me.Label55)
        Me.UISECTIOND401A.Controls.Add(Me.Label56)
        Me.UISECTIOND401A.Controls.Add(Me.Label53)
        Me.UISECTIOND401A.Controls.Add(Me.txt_LINE_73)
        Me.UISECTIOND401A.Controls.Add(Me.txt_Factor_72)
        Me.UISECTIOND401A.Controls.Add(Me.txt_LINE_72)
        Me.UISECTIOND401A.Controls.Add(Me.Label51)
        Me.UISECTIOND401A.Controls.Add(Me.Label41)
        Me.UISECTIOND401A.Controls.Add(Me.Label47)
        Me.UISECTIOND401A.Location = New System.Drawing.Point(1, 21)
        Me.UISECTIOND401A.Name = "UISECTIOND401A"
        Me.UISECTIOND401A.Size = New System.Drawing.Size(1008, 521)
        Me.UISECTIOND401A.TabStop = True
        Me.UISECTIOND401A.Text = "Section D"
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.BackColor = System.Drawing.Color.Transparent
        Me.Label54.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label54.Location = New System.Drawing.Point(109, 218)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(229, 13)
        Me.Label54.TabIndex = 462
        Me.Label54.Text = "TOTAL ADJUSTED PARTIAL EXEMPTIONS"
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.BackColor = System.Drawing.Color.Transparent
        Me.Label55.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label55.Location = New System.Drawing.Point(109, 191)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(180, 13)
        Me.Label55.TabIndex = 461
        Me.Label55.Text = "STATE TAX EXEMPTION FACTOR"
        '
        'Label56
        '
        Me.Label56.BackColor = System.Drawing.Color.Transparent
        Me.Label56.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label56.Location = New System.Drawing.Point(109, 140)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(246, 48)
        Me.Label56.TabIndex = 460
        Me.Label56.Text = "SALES MADE SUBJECT TO THE MANUFACTURING AND RESEARCH AND DEVELOPMENT EQUIPMENT EX" & _
            "EMPTION"
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.BackColor = System.Drawing.Color.Transparent
        Me.Label53.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label53.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label53.Location = New System.Drawing.Point(42, 34)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(582, 13)
        Me.Label53.TabIndex = 458
        Me.Label53.Text = "SECTION D. Partial State Tax Exemption for Manufacturing and Research and Develop" & _
            "ment Equipment."
        '
        'txt_LINE_73
        '
        Me.txt_LINE_73.AllowParentheses = Janus.Windows.GridEX.TriState.True
        Me.txt_LINE_73.DecimalDigits = 0
        Me.txt_LINE_73.EditMode = Janus.Windows.GridEX.NumericEditMode.Integer
        Me.txt_LINE_73.Location = New System.Drawing.Point(361, 210)
        Me.txt_LINE_73.MaxLength = 11
        Me.txt_LINE_73.Name = "txt_LINE_73"
        Me.txt_LINE_73.ReadOnly = True
        Me.txt_LINE_73.Size = New System.Drawing.Size(114, 21)
        Me.txt_LINE_73.TabIndex = 457
        Me.txt_LINE_73.Tag = ""
        Me.txt_LINE_73.Text = "0"
        Me.txt_LINE_73.Value = 0
        Me.txt_LINE_73.ValueType = Janus.Windows.GridEX.NumericEditValueType.Int32
        Me.txt_LINE_73.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'txt_Factor_72
        '
        Me.txt_Factor_72.Location = New System.Drawing.Point(399, 183)
        Me.txt_Factor_72.Name = "txt_Factor_72"
        Me.txt_Factor_72.ReadOnly = True
        Me.txt_Factor_72.Size = New System.Drawing.Size(76, 21)
        Me.txt_Factor_72.TabIndex = 450
        Me.txt_Factor_72.Text = "0.6700"
        Me.txt_Factor_72.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txt_Factor_72.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'txt_LINE_72
        '
        Me.txt_LINE_72.AllowParentheses = Janus.Windows.GridEX.TriState.True
        Me.txt_LINE_72.EditMode = Janus.Windows.GridEX.NumericEditMode.Integer
        Me.txt_LINE_72.Location = New System.Drawing.Point(361, 156)
        Me.txt_LINE_72.MaxLength = 11
        Me.txt_LINE_72.Name = "txt_LINE_72"
        Me.txt_LINE_72.ReadOnly = True
        Me.txt_LINE_72.Size = New System.Drawing.Size(114, 21)
        Me.txt_LINE_72.TabIndex = 429
        Me.txt_LINE_72.Tag = ""
        Me.txt_LINE_72.Text = "0"
        Me.txt_LINE_72.Value = CType(0, UInteger)
        Me.txt_LINE_72.ValueType = Janus.Windows.GridEX.NumericEditValueType.UInt32
        Me.txt_LINE_72.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.BackColor = System.Drawing.Color.Transparent
        Me.Label51.Location = New System.Drawing.Point(399, 139)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(39, 13)
        Me.Label51.TabIndex = 433
        Me.Label51.Text = "7-1-14"
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.BackColor = System.Drawing.Color.Transparent
        Me.Label41.Location = New System.Drawing.Point(375, 112)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(85, 13)
        Me.Label41.TabIndex = 431
        Me.Label41.Text = "TRANSACTIONS"
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.BackColor = System.Drawing.Color.Transparent
        Me.Label47.Location = New System.Drawing.Point(385, 126)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(75, 13)
        Me.Label47.TabIndex = 432
        Me.Label47.Text = "ON OR AFTER"
        '
        'UiTabPage7
        '
        Me.UiTabPage7.Controls.Add(Me.UiGroupBox5)
        Me.UiTabPage7.Controls.Add(Me.UiGroupBox2)
        Me.UiTabPage7.Location = New System.Drawing.Point(1, 21)
        Me.UiTabPage7.Name = "UiTabPage7"
        Me.UiTabPage7.Size = New System.Drawing.Size(1008, 521)
        Me.UiTabPage7.TabStop = True
        Me.UiTabPage7.Text = "Cover Letter && Signed Date"
        '
        'UiGroupBox5
        '
        Me.UiGroupBox5.BackColor = System.Drawing.Color.Transparent
        Me.UiGroupBox5.Controls.Add(Me.UGB501)
        Me.UiGroupBox5.Controls.Add(Me.UGB11502nd)
        Me.UiGroupBox5.Controls.Add(Me.UGB11501st)
        Me.UiGroupBox5.Controls.Add(Me.UGB401)
        Me.UiGroupBox5.Location = New System.Drawing.Point(9, 117)
        Me.UiGroupBox5.Name = "UiGroupBox5"
        Me.UiGroupBox5.Size = New System.Drawing.Size(309, 269)
        Me.UiGroupBox5.TabIndex = 1
        Me.UiGroupBox5.Text = "Signed Date"
        Me.UiGroupBox5.VisualStyle = Janus.Windows.UI.Dock.PanelVisualStyle.Office2003
        '
        'UGB501
        '
        Me.UGB501.BackColor = System.Drawing.Color.Transparent
        Me.UGB501.Controls.Add(Me.msk_TAXRETURN_SIGNER_DATE_501)
        Me.UGB501.Controls.Add(Me.Label82)
        Me.UGB501.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UGB501.FrameStyle = Janus.Windows.EditControls.FrameStyle.Top
        Me.UGB501.Location = New System.Drawing.Point(7, 211)
        Me.UGB501.Name = "UGB501"
        Me.UGB501.Size = New System.Drawing.Size(229, 43)
        Me.UGB501.TabIndex = 3
        Me.UGB501.Text = "Form 501-TK"
        Me.UGB501.VisualStyle = Janus.Windows.UI.Dock.PanelVisualStyle.Office2003
        '
        'msk_TAXRETURN_SIGNER_DATE_501
        '
        Me.msk_TAXRETURN_SIGNER_DATE_501.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.msk_TAXRETURN_SIGNER_DATE_501.Location = New System.Drawing.Point(57, 19)
        Me.msk_TAXRETURN_SIGNER_DATE_501.Mask = "00/00/0000"
        Me.msk_TAXRETURN_SIGNER_DATE_501.Name = "msk_TAXRETURN_SIGNER_DATE_501"
        Me.msk_TAXRETURN_SIGNER_DATE_501.Size = New System.Drawing.Size(62, 21)
        Me.msk_TAXRETURN_SIGNER_DATE_501.TabIndex = 0
        Me.msk_TAXRETURN_SIGNER_DATE_501.Tag = "TAXRETURN_PERIOD_FOR_FROM"
        Me.msk_TAXRETURN_SIGNER_DATE_501.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'Label82
        '
        Me.Label82.AutoSize = True
        Me.Label82.BackColor = System.Drawing.Color.Transparent
        Me.Label82.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label82.Location = New System.Drawing.Point(21, 24)
        Me.Label82.Name = "Label82"
        Me.Label82.Size = New System.Drawing.Size(34, 13)
        Me.Label82.TabIndex = 45
        Me.Label82.Text = "Date:"
        '
        'UGB11502nd
        '
        Me.UGB11502nd.BackColor = System.Drawing.Color.Transparent
        Me.UGB11502nd.Controls.Add(Me.UGB_PAYMENT_OPTION_2ND_2)
        Me.UGB11502nd.Controls.Add(Me.UGB_PAYMENT_OPTION_2ND_1)
        Me.UGB11502nd.Controls.Add(Me.Label48)
        Me.UGB11502nd.Controls.Add(Me.msk_TAXRETURN_SIGNER_DATE_1150_2ND)
        Me.UGB11502nd.Controls.Add(Me.Label61)
        Me.UGB11502nd.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UGB11502nd.FrameStyle = Janus.Windows.EditControls.FrameStyle.Top
        Me.UGB11502nd.Location = New System.Drawing.Point(7, 141)
        Me.UGB11502nd.Name = "UGB11502nd"
        Me.UGB11502nd.Size = New System.Drawing.Size(229, 63)
        Me.UGB11502nd.TabIndex = 2
        Me.UGB11502nd.Text = "Form 1150 2nd prepayment"
        Me.UGB11502nd.VisualStyle = Janus.Windows.UI.Dock.PanelVisualStyle.Office2003
        '
        'UGB_PAYMENT_OPTION_2ND_2
        '
        Me.UGB_PAYMENT_OPTION_2ND_2.CheckedValue = "2"
        Me.UGB_PAYMENT_OPTION_2ND_2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UGB_PAYMENT_OPTION_2ND_2.Location = New System.Drawing.Point(150, 18)
        Me.UGB_PAYMENT_OPTION_2ND_2.Name = "UGB_PAYMENT_OPTION_2ND_2"
        Me.UGB_PAYMENT_OPTION_2ND_2.ShowFocusRectangle = False
        Me.UGB_PAYMENT_OPTION_2ND_2.Size = New System.Drawing.Size(40, 15)
        Me.UGB_PAYMENT_OPTION_2ND_2.TabIndex = 1
        Me.UGB_PAYMENT_OPTION_2ND_2.Text = "2"
        '
        'UGB_PAYMENT_OPTION_2ND_1
        '
        Me.UGB_PAYMENT_OPTION_2ND_1.CheckedValue = "1"
        Me.UGB_PAYMENT_OPTION_2ND_1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UGB_PAYMENT_OPTION_2ND_1.Location = New System.Drawing.Point(108, 18)
        Me.UGB_PAYMENT_OPTION_2ND_1.Name = "UGB_PAYMENT_OPTION_2ND_1"
        Me.UGB_PAYMENT_OPTION_2ND_1.ShowFocusRectangle = False
        Me.UGB_PAYMENT_OPTION_2ND_1.Size = New System.Drawing.Size(40, 15)
        Me.UGB_PAYMENT_OPTION_2ND_1.TabIndex = 0
        Me.UGB_PAYMENT_OPTION_2ND_1.Text = "1 or"
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.BackColor = System.Drawing.Color.Transparent
        Me.Label48.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label48.Location = New System.Drawing.Point(21, 20)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(88, 13)
        Me.Label48.TabIndex = 47
        Me.Label48.Text = "Payment Option:"
        '
        'msk_TAXRETURN_SIGNER_DATE_1150_2ND
        '
        Me.msk_TAXRETURN_SIGNER_DATE_1150_2ND.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.msk_TAXRETURN_SIGNER_DATE_1150_2ND.Location = New System.Drawing.Point(57, 37)
        Me.msk_TAXRETURN_SIGNER_DATE_1150_2ND.Mask = "00/00/0000"
        Me.msk_TAXRETURN_SIGNER_DATE_1150_2ND.Name = "msk_TAXRETURN_SIGNER_DATE_1150_2ND"
        Me.msk_TAXRETURN_SIGNER_DATE_1150_2ND.Size = New System.Drawing.Size(62, 21)
        Me.msk_TAXRETURN_SIGNER_DATE_1150_2ND.TabIndex = 2
        Me.msk_TAXRETURN_SIGNER_DATE_1150_2ND.Tag = ""
        Me.msk_TAXRETURN_SIGNER_DATE_1150_2ND.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'Label61
        '
        Me.Label61.AutoSize = True
        Me.Label61.BackColor = System.Drawing.Color.Transparent
        Me.Label61.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label61.Location = New System.Drawing.Point(21, 42)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(34, 13)
        Me.Label61.TabIndex = 45
        Me.Label61.Text = "Date:"
        '
        'UGB11501st
        '
        Me.UGB11501st.BackColor = System.Drawing.Color.Transparent
        Me.UGB11501st.Controls.Add(Me.UGB_PAYMENT_OPTION_1ST_2)
        Me.UGB11501st.Controls.Add(Me.UGB_PAYMENT_OPTION_1ST_1)
        Me.UGB11501st.Controls.Add(Me.Label99)
        Me.UGB11501st.Controls.Add(Me.msk_TAXRETURN_SIGNER_DATE_1150_1ST)
        Me.UGB11501st.Controls.Add(Me.Label100)
        Me.UGB11501st.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UGB11501st.FrameStyle = Janus.Windows.EditControls.FrameStyle.Top
        Me.UGB11501st.Location = New System.Drawing.Point(7, 72)
        Me.UGB11501st.Name = "UGB11501st"
        Me.UGB11501st.Size = New System.Drawing.Size(229, 63)
        Me.UGB11501st.TabIndex = 1
        Me.UGB11501st.Text = "Form 1150 1st prepayment"
        Me.UGB11501st.VisualStyle = Janus.Windows.UI.Dock.PanelVisualStyle.Office2003
        '
        'UGB_PAYMENT_OPTION_1ST_2
        '
        Me.UGB_PAYMENT_OPTION_1ST_2.CheckedValue = "2"
        Me.UGB_PAYMENT_OPTION_1ST_2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UGB_PAYMENT_OPTION_1ST_2.Location = New System.Drawing.Point(150, 18)
        Me.UGB_PAYMENT_OPTION_1ST_2.Name = "UGB_PAYMENT_OPTION_1ST_2"
        Me.UGB_PAYMENT_OPTION_1ST_2.ShowFocusRectangle = False
        Me.UGB_PAYMENT_OPTION_1ST_2.Size = New System.Drawing.Size(40, 15)
        Me.UGB_PAYMENT_OPTION_1ST_2.TabIndex = 1
        Me.UGB_PAYMENT_OPTION_1ST_2.Text = "2"
        '
        'UGB_PAYMENT_OPTION_1ST_1
        '
        Me.UGB_PAYMENT_OPTION_1ST_1.CheckedValue = "1"
        Me.UGB_PAYMENT_OPTION_1ST_1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UGB_PAYMENT_OPTION_1ST_1.Location = New System.Drawing.Point(108, 18)
        Me.UGB_PAYMENT_OPTION_1ST_1.Name = "UGB_PAYMENT_OPTION_1ST_1"
        Me.UGB_PAYMENT_OPTION_1ST_1.ShowFocusRectangle = False
        Me.UGB_PAYMENT_OPTION_1ST_1.Size = New System.Drawing.Size(40, 15)
        Me.UGB_PAYMENT_OPTION_1ST_1.TabIndex = 0
        Me.UGB_PAYMENT_OPTION_1ST_1.Text = "1 or"
        '
        'Label99
        '
        Me.Label99.AutoSize = True
        Me.Label99.BackColor = System.Drawing.Color.Transparent
        Me.Label99.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label99.Location = New System.Drawing.Point(21, 20)
        Me.Label99.Name = "Label99"
        Me.Label99.Size = New System.Drawing.Size(88, 13)
        Me.Label99.TabIndex = 0
        Me.Label99.Text = "Payment Option:"
        '
        'msk_TAXRETURN_SIGNER_DATE_1150_1ST
        '
        Me.msk_TAXRETURN_SIGNER_DATE_1150_1ST.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.msk_TAXRETURN_SIGNER_DATE_1150_1ST.Location = New System.Drawing.Point(57, 37)
        Me.msk_TAXRETURN_SIGNER_DATE_1150_1ST.Mask = "00/00/0000"
        Me.msk_TAXRETURN_SIGNER_DATE_1150_1ST.Name = "msk_TAXRETURN_SIGNER_DATE_1150_1ST"
        Me.msk_TAXRETURN_SIGNER_DATE_1150_1ST.Size = New System.Drawing.Size(62, 21)
        Me.msk_TAXRETURN_SIGNER_DATE_1150_1ST.TabIndex = 2
        Me.msk_TAXRETURN_SIGNER_DATE_1150_1ST.Tag = ""
        Me.msk_TAXRETURN_SIGNER_DATE_1150_1ST.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'Label100
        '
        Me.Label100.AutoSize = True
        Me.Label100.BackColor = System.Drawing.Color.Transparent
        Me.Label100.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label100.Location = New System.Drawing.Point(21, 42)
        Me.Label100.Name = "Label100"
        Me.Label100.Size = New System.Drawing.Size(34, 13)
        Me.Label100.TabIndex = 45
        Me.Label100.Text = "Date:"
        '
        'UGB401
        '
        Me.UGB401.BackColor = System.Drawing.Color.Transparent
        Me.UGB401.Controls.Add(Me.msk_TAXRETURN_SIGNER_DATE_401)
        Me.UGB401.Controls.Add(Me.Label102)
        Me.UGB401.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UGB401.FrameStyle = Janus.Windows.EditControls.FrameStyle.Top
        Me.UGB401.Location = New System.Drawing.Point(7, 20)
        Me.UGB401.Name = "UGB401"
        Me.UGB401.Size = New System.Drawing.Size(229, 43)
        Me.UGB401.TabIndex = 0
        Me.UGB401.Text = "Form 401-EZ, 401-A, 401-GS"
        Me.UGB401.VisualStyle = Janus.Windows.UI.Dock.PanelVisualStyle.Office2003
        '
        'msk_TAXRETURN_SIGNER_DATE_401
        '
        Me.msk_TAXRETURN_SIGNER_DATE_401.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.msk_TAXRETURN_SIGNER_DATE_401.Location = New System.Drawing.Point(57, 19)
        Me.msk_TAXRETURN_SIGNER_DATE_401.Mask = "00/00/0000"
        Me.msk_TAXRETURN_SIGNER_DATE_401.Name = "msk_TAXRETURN_SIGNER_DATE_401"
        Me.msk_TAXRETURN_SIGNER_DATE_401.Size = New System.Drawing.Size(62, 21)
        Me.msk_TAXRETURN_SIGNER_DATE_401.TabIndex = 0
        Me.msk_TAXRETURN_SIGNER_DATE_401.Tag = "TAXRETURN_SIGNER_DATE_401"
        Me.msk_TAXRETURN_SIGNER_DATE_401.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'Label102
        '
        Me.Label102.AutoSize = True
        Me.Label102.BackColor = System.Drawing.Color.Transparent
        Me.Label102.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label102.Location = New System.Drawing.Point(21, 24)
        Me.Label102.Name = "Label102"
        Me.Label102.Size = New System.Drawing.Size(34, 13)
        Me.Label102.TabIndex = 45
        Me.Label102.Text = "Date:"
        '
        'UiGroupBox2
        '
        Me.UiGroupBox2.BackColor = System.Drawing.Color.Transparent
        Me.UiGroupBox2.Controls.Add(Me.NGAY)
        Me.UiGroupBox2.Controls.Add(Me.DEAR)
        Me.UiGroupBox2.Controls.Add(Me.Label2)
        Me.UiGroupBox2.Controls.Add(Me.lbDate)
        Me.UiGroupBox2.Location = New System.Drawing.Point(8, 14)
        Me.UiGroupBox2.Name = "UiGroupBox2"
        Me.UiGroupBox2.Size = New System.Drawing.Size(309, 84)
        Me.UiGroupBox2.TabIndex = 0
        Me.UiGroupBox2.Text = "Cover Letter"
        Me.UiGroupBox2.VisualStyle = Janus.Windows.UI.Dock.PanelVisualStyle.Office2003
        '
        'NGAY
        '
        '
        '
        '
        Me.NGAY.DropDownCalendar.FirstMonth = New Date(2007, 10, 1, 0, 0, 0, 0)
        Me.NGAY.DropDownCalendar.Name = ""
        Me.NGAY.DropDownCalendar.VisualStyle = Janus.Windows.CalendarCombo.VisualStyle.Office2007
        Me.NGAY.Location = New System.Drawing.Point(57, 22)
        Me.NGAY.Name = "NGAY"
        Me.NGAY.Size = New System.Drawing.Size(83, 21)
        Me.NGAY.TabIndex = 0
        Me.NGAY.Value = New Date(2007, 11, 1, 0, 0, 0, 0)
        Me.NGAY.VisualStyle = Janus.Windows.CalendarCombo.VisualStyle.Office2007
        '
        'DEAR
        '
        Me.DEAR.Location = New System.Drawing.Point(57, 48)
        Me.DEAR.MaxLength = 255
        Me.DEAR.Name = "DEAR"
        Me.DEAR.Size = New System.Drawing.Size(235, 21)
        Me.DEAR.TabIndex = 1
        Me.DEAR.Tag = "A-1"
        Me.DEAR.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(13, 53)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(38, 13)
        Me.Label2.TabIndex = 31
        Me.Label2.Text = "DEAR:"
        '
        'lbDate
        '
        Me.lbDate.AutoSize = True
        Me.lbDate.BackColor = System.Drawing.Color.Transparent
    End Sub

End Class
