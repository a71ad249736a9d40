Partial Class Worksheet
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Worksheet))
        '
        'lbDate
        '
        Me.lbDate.Location = New System.Drawing.Point(13, 27)
        Me.lbDate.Name = "lbDate"
        Me.lbDate.Size = New System.Drawing.Size(37, 13)
        Me.lbDate.TabIndex = 30
        Me.lbDate.Text = "DATE:"
        '
        'txt_CLIENT_TELEPHONE
        '
        Me.txt_CLIENT_TELEPHONE.BackColor = System.Drawing.Color.FromArgb(CType(CType(196, Byte), Integer), CType(CType(218, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.txt_CLIENT_TELEPHONE.BorderStyle = Janus.Windows.GridEX.BorderStyle.None
        Me.txt_CLIENT_TELEPHONE.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_CLIENT_TELEPHONE.Location = New System.Drawing.Point(107, 88)
        Me.txt_CLIENT_TELEPHONE.Name = "txt_CLIENT_TELEPHONE"
        Me.txt_CLIENT_TELEPHONE.ReadOnly = True
        Me.txt_CLIENT_TELEPHONE.Size = New System.Drawing.Size(100, 19)
        Me.txt_CLIENT_TELEPHONE.TabIndex = 1
        Me.txt_CLIENT_TELEPHONE.TabStop = False
        Me.txt_CLIENT_TELEPHONE.Text = "CLIENT_TELEPHONE"
        '
        'txt_CLIENT_BUSINESS_NAME
        '
        Me.txt_CLIENT_BUSINESS_NAME.BackColor = System.Drawing.Color.FromArgb(CType(CType(196, Byte), Integer), CType(CType(218, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.txt_CLIENT_BUSINESS_NAME.BorderStyle = Janus.Windows.GridEX.BorderStyle.None
        Me.txt_CLIENT_BUSINESS_NAME.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_CLIENT_BUSINESS_NAME.Location = New System.Drawing.Point(107, 61)
        Me.txt_CLIENT_BUSINESS_NAME.MaxLength = 255
        Me.txt_CLIENT_BUSINESS_NAME.Name = "txt_CLIENT_BUSINESS_NAME"
        Me.txt_CLIENT_BUSINESS_NAME.ReadOnly = True
        Me.txt_CLIENT_BUSINESS_NAME.Size = New System.Drawing.Size(603, 28)
        Me.txt_CLIENT_BUSINESS_NAME.TabIndex = 0
        Me.txt_CLIENT_BUSINESS_NAME.TabStop = False
        Me.txt_CLIENT_BUSINESS_NAME.Text = "CLIENT_BUSINESS_NAME"
        '
        'lbTelephone
        '
        Me.lbTelephone.AutoSize = True
        Me.lbTelephone.BackColor = System.Drawing.Color.Transparent
        Me.lbTelephone.Location = New System.Drawing.Point(46, 90)
        Me.lbTelephone.Name = "lbTelephone"
        Me.lbTelephone.Size = New System.Drawing.Size(61, 13)
        Me.lbTelephone.TabIndex = 19
        Me.lbTelephone.Text = "Telephone:"
        '
        'lbBusinessName
        '
        Me.lbBusinessName.AutoSize = True
        Me.lbBusinessName.BackColor = System.Drawing.Color.Transparent
        Me.lbBusinessName.Location = New System.Drawing.Point(25, 71)
        Me.lbBusinessName.Name = "lbBusinessName"
        Me.lbBusinessName.Size = New System.Drawing.Size(82, 13)
        Me.lbBusinessName.TabIndex = 17
        Me.lbBusinessName.Text = "Business Name:"
        '
        'txtConditionName
        '
        Me.txtConditionName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtConditionName.ControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.txtConditionName.Location = New System.Drawing.Point(104, 4)
        Me.txtConditionName.Name = "txtConditionName"
        Me.txtConditionName.Size = New System.Drawing.Size(170, 20)
        Me.txtConditionName.TabIndex = 0
        Me.txtConditionName.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtConditionName.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'UiTab1
        '
        Me.UiTab1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UiTab1.FocusOnClick = False
        Me.UiTab1.Location = New System.Drawing.Point(0, 0)
        Me.UiTab1.Name = "UiTab1"
        Me.UiTab1.Size = New System.Drawing.Size(280, 127)
        Me.UiTab1.TabIndex = 0
        Me.UiTab1.TabsStateStyles.SelectedFormatStyle.FontBold = Janus.Windows.UI.TriState.[True]
        Me.UiTab1.TabStripFormatStyle.BackgroundGradientMode = Janus.Windows.UI.BackgroundGradientMode.Horizontal
        Me.UiTab1.VisualStyle = Janus.Windows.UI.Tab.TabVisualStyle.Office2007
        '
        'fontPage
        '
        Me.fontPage.ImageIndex = 0
        Me.fontPage.Location = New System.Drawing.Point(1, 21)
        Me.fontPage.Name = "fontPage"
        Me.fontPage.Size = New System.Drawing.Size(278, 105)
        Me.fontPage.TabStop = True
        '
        'UiGroupBox3
        '
        Me.UiGroupBox3.BackColor = System.Drawing.Color.Transparent
        Me.UiGroupBox3.Location = New System.Drawing.Point(8, 8)
        Me.UiGroupBox3.Name = "UiGroupBox3"
        Me.UiGroupBox3.Size = New System.Drawing.Size(248, 40)
        Me.UiGroupBox3.TabIndex = 0
        Me.UiGroupBox3.VisualStyle = Janus.Windows.UI.Dock.PanelVisualStyle.Office2003
        '
        'chkStrikeout
        '
        Me.chkStrikeout.BackColor = System.Drawing.Color.Transparent
        Me.chkStrikeout.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Strikeout, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkStrikeout.Location = New System.Drawing.Point(176, 16)
        Me.chkStrikeout.Name = "chkStrikeout"
        Me.chkStrikeout.Size = New System.Drawing.Size(64, 16)
        Me.chkStrikeout.TabIndex = 7
        Me.chkStrikeout.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'chkUnderline
        '
        Me.chkUnderline.BackColor = System.Drawing.Color.Transparent
        Me.chkUnderline.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkUnderline.Location = New System.Drawing.Point(104, 16)
        Me.chkUnderline.Name = "chkUnderline"
        Me.chkUnderline.Size = New System.Drawing.Size(72, 16)
        Me.chkUnderline.TabIndex = 6
        Me.chkUnderline.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'chkItalic
        '
        Me.chkItalic.BackColor = System.Drawing.Color.Transparent
        Me.chkItalic.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkItalic.Location = New System.Drawing.Point(56, 16)
        Me.chkItalic.Name = "chkItalic"
        Me.chkItalic.Size = New System.Drawing.Size(48, 16)
        Me.chkItalic.TabIndex = 5
        Me.chkItalic.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'chkBold
        '
        Me.chkBold.BackColor = System.Drawing.Color.Transparent
        Me.chkBold.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkBold.Location = New System.Drawing.Point(8, 16)
        Me.chkBold.Name = "chkBold"
        Me.chkBold.Size = New System.Drawing.Size(48, 16)
        Me.chkBold.TabIndex = 4
        Me.chkBold.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'colorsPage
        '
        Me.colorsPage.ImageIndex = 3
        Me.colorsPage.Location = New System.Drawing.Point(1, 23)
        Me.colorsPage.Name = "colorsPage"
        Me.colorsPage.Size = New System.Drawing.Size(280, 127)
        Me.colorsPage.TabStop = True
        '
        'lblBackColor
        '
        Me.lblBackColor.AutoSize = True
        Me.lblBackColor.Location = New System.Drawing.Point(8, 44)
        Me.lblBackColor.Name = "lblBackColor"
        Me.lblBackColor.Size = New System.Drawing.Size(0, 13)
        Me.lblBackColor.TabIndex = 1
        '
        'btnBackColor
        '
        Me.btnBackColor.ColorPicker.AutomaticButtonText = "None"
        Me.btnBackColor.ColorPicker.AutomaticColor = System.Drawing.Color.Empty
        Me.btnBackColor.ColorPicker.BackColor = System.Drawing.Color.FromArgb(CType(CType(253, Byte), Integer), CType(CType(253, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.btnBackColor.ColorPicker.BorderStyle = Janus.Windows.UI.BorderStyle.None
        Me.btnBackColor.ColorPicker.Location = New System.Drawing.Point(0, 0)
        Me.btnBackColor.ColorPicker.Name = ""
        Me.btnBackColor.ColorPicker.Size = New System.Drawing.Size(100, 100)
        Me.btnBackColor.ColorPicker.TabIndex = 0
        Me.btnBackColor.ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Far
        Me.btnBackColor.ImageSize = New System.Drawing.Size(25, 15)
        Me.btnBackColor.Location = New System.Drawing.Point(88, 40)
        Me.btnBackColor.Name = "btnBackColor"
        Me.btnBackColor.Size = New System.Drawing.Size(128, 23)
        Me.btnBackColor.TabIndex = 0
        Me.btnBackColor.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        Me.btnBackColor.WordWrap = False
        '
        'lblForeColor
        '
        Me.lblForeColor.AutoSize = True
        Me.lblForeColor.Location = New System.Drawing.Point(8, 12)
        Me.lblForeColor.Name = "lblForeColor"
        Me.lblForeColor.Size = New System.Drawing.Size(0, 13)
        Me.lblForeColor.TabIndex = 1
        '
        'btnForeColor
        '
        Me.btnForeColor.ColorPicker.AutomaticButtonText = "None"
        Me.btnForeColor.ColorPicker.AutomaticColor = System.Drawing.Color.Empty
        Me.btnForeColor.ColorPicker.BackColor = System.Drawing.Color.FromArgb(CType(CType(253, Byte), Integer), CType(CType(253, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.btnForeColor.ColorPicker.BorderStyle = Janus.Windows.UI.BorderStyle.None
        Me.btnForeColor.ColorPicker.Location = New System.Drawing.Point(0, 0)
        Me.btnForeColor.ColorPicker.Name = ""
        Me.btnForeColor.ColorPicker.Size = New System.Drawing.Size(100, 100)
        Me.btnForeColor.ColorPicker.TabIndex = 0
        Me.btnForeColor.ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Far
        Me.btnForeColor.ImageSize = New System.Drawing.Size(25, 15)
        Me.btnForeColor.Location = New System.Drawing.Point(88, 8)
        Me.btnForeColor.Name = "btnForeColor"
        Me.btnForeColor.Size = New System.Drawing.Size(128, 23)
        Me.btnForeColor.TabIndex = 0
        Me.btnForeColor.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        Me.btnForeColor.WordWrap = False
        '
        'ToolTipWorkSheet
        '
        Me.ToolTipWorkSheet.IsBalloon = True
        Me.ToolTipWorkSheet.OwnerDraw = True
        Me.ToolTipWorkSheet.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.ToolTipWorkSheet.ToolTipTitle = "Total gross sales"
        '
        'Worksheet
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1008, 700)
        Me.Controls.Add(Me.UiGroupBox1)
        Me.Controls.Add(Me.TopRebar1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(1024, 738)
        Me.MinimumSize = New System.Drawing.Size(1024, 738)
        Me.Name = "Worksheet"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Main Worksheet"
        Me.ExplorerBarContainerControl5.ResumeLayout(False)
        Me.ExplorerBarContainerControl5.PerformLayout()
        CType(Me.UiContextMenu2ndPrepayment, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BottomRebar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiContextMenu1stPrepayment, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiContextMenuEfile, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiContextMenuPaperForm, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LeftRebar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RightRebar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TopRebar1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ExplorerBarContainerControl3.ResumeLayout(False)
        Me.ExplorerBarContainerControl3.PerformLayout()
        Me.ExplorerBarContainerControl4.ResumeLayout(False)
        Me.ExplorerBarContainerControl4.PerformLayout()
        Me.excDistrictCode.ResumeLayout(False)
        Me.excDistrictCode.PerformLayout()
        CType(Me.cmbLocalCode, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ExplorerBarContainerControl2.ResumeLayout(False)
        Me.ExplorerBarContainerControl2.PerformLayout()
        Me.ExplorerBarContainerControl1.ResumeLayout(False)
        CType(Me.GEXSchT2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.excSchT1.ResumeLayout(False)
        CType(Me.GEXSchT1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiGroupBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UiGroupBox1.ResumeLayout(False)
        Me.UiGroupBox1.PerformLayout()
        CType(Me.fraHelpEFilingReport, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraHelpEFilingReport.ResumeLayout(False)
        Me.fraHelpEFilingReport.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fraHelp, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraHelp.ResumeLayout(False)
        Me.fraHelp.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.TabWorkSheet, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabWorkSheet.ResumeLayout(False)
        Me.UITPSalesTax.ResumeLayout(False)
        Me.UITPSalesTax.PerformLayout()
        CType(Me.fraHelpEnterData, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraHelpEnterData.ResumeLayout(False)
        Me.fraHelpEnterData.PerformLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EB1150, System.ComponentModel.ISupportInitialize).EndInit()
        Me.EB1150.ResumeLayout(False)
        CType(Me.EB401_501, System.ComponentModel.ISupportInitialize).EndInit()
        Me.EB401_501.ResumeLayout(False)
        Me.UiTabPage2.ResumeLayout(False)
        CType(Me.GEXFuelSeller, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UiTabPage3.ResumeLayout(False)
        Me.UiTabPage3.PerformLayout()
        CType(Me.ExplorerBar3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ExplorerBar3.ResumeLayout(False)
        CType(Me.fraNote1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraNote1.ResumeLayout(False)
        Me.fraNote1.PerformLayout()
        CType(Me.fraNote2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraNote2.ResumeLayout(False)
        Me.fraNote2.PerformLayout()
        CType(Me.GEXDistrictTax, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UiTabPage4.ResumeLayout(False)
        Me.UiTabPage4.PerformLayout()
        CType(Me.UiGroupBox6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UiGroupBox6.ResumeLayout(False)
        Me.UiGroupBox6.PerformLayout()
        CType(Me.GEXSchB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiGroupBox4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UiGroupBox4.ResumeLayout(False)
        Me.UiGroupBox4.PerformLayout()
        CType(Me.cmbCode, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UiTabPage5.ResumeLayout(False)
        CType(Me.ExplorerBar2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ExplorerBar2.ResumeLayout(False)
        CType(Me.ExplorerBar1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ExplorerBar1.ResumeLayout(False)
        Me.UiTabPage6.ResumeLayout(False)
        CType(Me.grSectionD2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grSectionD2.ResumeLayout(False)
        Me.grSectionD2.PerformLayout()
        CType(Me.grColA, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grColA.ResumeLayout(False)
        Me.grColA.PerformLayout()
        Me.UISECTIOND401A.ResumeLayout(False)
        Me.UISECTIOND401A.PerformLayout()
        Me.UiTabPage7.ResumeLayout(False)
        CType(Me.UiGroupBox5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UiGroupBox5.ResumeLayout(False)
        CType(Me.UGB501, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UGB501.ResumeLayout(False)
        Me.UGB501.PerformLayout()
        CType(Me.UGB11502nd, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UGB11502nd.ResumeLayout(False)
        Me.UGB11502nd.PerformLayout()
        CType(Me.UGB11501st, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UGB11501st.ResumeLayout(False)
        Me.UGB11501st.PerformLayout()
        CType(Me.UGB401, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UGB401.ResumeLayout(False)
        Me.UGB401.PerformLayout()
        CType(Me.UiGroupBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UiGroupBox2.ResumeLayout(False)
        Me.UiGroupBox2.PerformLayout()
        CType(Me.UiTab1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiGroupBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
