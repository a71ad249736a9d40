Partial Class frmSalesTaxCalculator
    Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code "
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSalesTaxCalculator))
        Dim grdVending3_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim grdVending2_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim grdVending1_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim grdPrint_new_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim UiComboBoxItem1 As Janus.Windows.EditControls.UIComboBoxItem = New Janus.Windows.EditControls.UIComboBoxItem
        Dim UiComboBoxItem3 As Janus.Windows.EditControls.UIComboBoxItem
        Dim UiComboBoxItem4 As Janus.Windows.EditControls.UIComboBoxItem
        Dim UiComboBoxItem5 As Janus.Windows.EditControls.UIComboBoxItem
        Dim UiComboBoxItem6 As Janus.Windows.EditControls.UIComboBoxItem
        Dim UiComboBoxItem7 As Janus.Windows.EditControls.UIComboBoxItem
        Dim UiComboBoxItem21 As Janus.Windows.EditControls.UIComboBoxItem
        Dim UiComboBoxItem20 As Janus.Windows.EditControls.UIComboBoxItem
        Dim UiComboBoxItem8 As Janus.Windows.EditControls.UIComboBoxItem = New Janus.Windows.EditControls.UIComboBoxItem
        Dim UiComboBoxItem9 As Janus.Windows.EditControls.UIComboBoxItem = New Janus.Windows.EditControls.UIComboBoxItem
        Dim UiComboBoxItem10 As Janus.Windows.EditControls.UIComboBoxItem = New Janus.Windows.EditControls.UIComboBoxItem
        Dim UiComboBoxItem11 As Janus.Windows.EditControls.UIComboBoxItem = New Janus.Windows.EditControls.UIComboBoxItem
        Dim UiComboBoxItem12 As Janus.Windows.EditControls.UIComboBoxItem = New Janus.Windows.EditControls.UIComboBoxItem
        Dim UiComboBoxItem13 As Janus.Windows.EditControls.UIComboBoxItem = New Janus.Windows.EditControls.UIComboBoxItem
        Dim UiComboBoxItem14 As Janus.Windows.EditControls.UIComboBoxItem = New Janus.Windows.EditControls.UIComboBoxItem
        Dim UiComboBoxItem2 As Janus.Windows.EditControls.UIComboBoxItem = New Janus.Windows.EditControls.UIComboBoxItem
        UiComboBoxItem3 = New Janus.Windows.EditControls.UIComboBoxItem
        UiComboBoxItem4 = New Janus.Windows.EditControls.UIComboBoxItem
        UiComboBoxItem5 = New Janus.Windows.EditControls.UIComboBoxItem
        UiComboBoxItem6 = New Janus.Windows.EditControls.UIComboBoxItem
        UiComboBoxItem7 = New Janus.Windows.EditControls.UIComboBoxItem
        UiComboBoxItem21 = New Janus.Windows.EditControls.UIComboBoxItem
        UiComboBoxItem20 = New Janus.Windows.EditControls.UIComboBoxItem
        Dim grdTotalPurchases_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim grdPrint_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim grdTotalSalesandUse_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim grdAmount_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim grdTotalGrossSales_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim grdGrossSales_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim grdSalesTaxCalculator_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim grdTotal_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.UiGroupBox1 = New Janus.Windows.EditControls.UIGroupBox
        Me.cmdHelpTranfer = New Janus.Windows.EditControls.UIButton
        Me.fraHelpTranfer = New Janus.Windows.EditControls.UIGroupBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.cmdCloseHelpTranfer = New Janus.Windows.EditControls.UIButton
        Me.Label15 = New System.Windows.Forms.Label
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.chkExcluded = New Janus.Windows.EditControls.UICheckBox
        Me.UiButton1 = New Janus.Windows.EditControls.UIButton
        Me.btnOK = New Janus.Windows.EditControls.UIButton
        Me.chkFuelSales = New Janus.Windows.EditControls.UICheckBox
        Me.cmdHelp = New Janus.Windows.EditControls.UIButton
        Me.chkDecimal = New Janus.Windows.EditControls.UICheckBox
        Me.cmdClear = New Janus.Windows.EditControls.UIButton
        Me.cmdClose = New Janus.Windows.EditControls.UIButton
        Me.tabCalculator = New Janus.Windows.UI.Tab.UITab
        Me.UiTabPage2 = New Janus.Windows.UI.Tab.UITabPage
        Me.mskZipcode = New Janus.Windows.GridEX.EditControls.MaskedEditBox
        Me.lblCity = New System.Windows.Forms.Label
        Me.txtCity = New Janus.Windows.GridEX.EditControls.EditBox
        Me.cmdVending = New Janus.Windows.EditControls.UIButton
        Me.fraVending = New Janus.Windows.EditControls.UIGroupBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.grdVending3 = New Janus.Windows.GridEX.GridEX
        Me.grdVending2 = New Janus.Windows.GridEX.GridEX
        Me.grdVending1 = New Janus.Windows.GridEX.GridEX
        Me.cmdVendingClose = New Janus.Windows.EditControls.UIButton
        Me.Label2 = New System.Windows.Forms.Label
        Me.btnGallons = New Janus.Windows.EditControls.UIButton
        Me.grdPrint_new = New Janus.Windows.GridEX.GridEX
        Me.cbPeriod = New Janus.Windows.EditControls.UIComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.fraHelp = New Janus.Windows.EditControls.UIGroupBox
        Me.txtHelp = New System.Windows.Forms.RichTextBox
        Me.cmdHelpClose = New Janus.Windows.EditControls.UIButton
        Me.Label31 = New System.Windows.Forms.Label
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.txt_Other = New Janus.Windows.GridEX.EditControls.EditBox
        Me.grdTotalPurchases = New Janus.Windows.GridEX.GridEX
        Me.grdPrint = New Janus.Windows.GridEX.GridEX
        Me.grdTotalSalesandUse = New Janus.Windows.GridEX.GridEX
        Me.grdAmount = New Janus.Windows.GridEX.GridEX
        Me.grdTotalGrossSales = New Janus.Windows.GridEX.GridEX
        Me.grdGrossSales = New Janus.Windows.GridEX.GridEX
        Me.UiTabPage1 = New Janus.Windows.UI.Tab.UITabPage
        Me.cmdClear1 = New Janus.Windows.EditControls.UIButton
        Me.cmdClear5 = New Janus.Windows.EditControls.UIButton
        Me.grdSalesTaxCalculator = New Janus.Windows.GridEX.GridEX
        Me.cmdClear4 = New Janus.Windows.EditControls.UIButton
        Me.grdTotal = New Janus.Windows.GridEX.GridEX
        Me.cmdClear3 = New Janus.Windows.EditControls.UIButton
        Me.cmdClearAll = New Janus.Windows.EditControls.UIButton
        Me.cmdClear2 = New Janus.Windows.EditControls.UIButton
        CType(Me.UiGroupBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UiGroupBox1.SuspendLayout()
        CType(Me.fraHelpTranfer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraHelpTranfer.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tabCalculator, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabCalculator.SuspendLayout()
        Me.UiTabPage2.SuspendLayout()
        CType(Me.fraVending, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraVending.SuspendLayout()
        CType(Me.grdVending3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdVending2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdVending1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdPrint_new, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fraHelp, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraHelp.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdTotalPurchases, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdPrint, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdTotalSalesandUse, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdTotalGrossSales, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdGrossSales, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UiTabPage1.SuspendLayout()
        CType(Me.grdSalesTaxCalculator, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'UiGroupBox1
        '
        Me.UiGroupBox1.BackgroundStyle = Janus.Windows.EditControls.BackgroundStyle.Panel
        Me.UiGroupBox1.Controls.Add(Me.cmdHelpTranfer)
        Me.UiGroupBox1.Controls.Add(Me.fraHelpTranfer)
        Me.UiGroupBox1.Controls.Add(Me.chkExcluded)
        Me.UiGroupBox1.Controls.Add(Me.UiButton1)
        Me.UiGroupBox1.Controls.Add(Me.btnOK)
        Me.UiGroupBox1.Controls.Add(Me.chkFuelSales)
        Me.UiGroupBox1.Controls.Add(Me.cmdHelp)
        Me.UiGroupBox1.Controls.Add(Me.chkDecimal)
        Me.UiGroupBox1.Controls.Add(Me.cmdClear)
        Me.UiGroupBox1.Controls.Add(Me.cmdClose)
        Me.UiGroupBox1.Controls.Add(Me.tabCalculator)
        Me.UiGroupBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UiGroupBox1.FrameStyle = Janus.Windows.EditControls.FrameStyle.None
        Me.UiGroupBox1.Location = New System.Drawing.Point(0, 0)
        Me.UiGroupBox1.Name = "UiGroupBox1"
        Me.UiGroupBox1.Size = New System.Drawing.Size(905, 700)
        Me.UiGroupBox1.TabIndex = 105
        Me.UiGroupBox1.VisualStyle = Janus.Windows.UI.Dock.PanelVisualStyle.Office2003
        '
        'cmdHelpTranfer
        '
        Me.cmdHelpTranfer.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdHelpTranfer.Icon = CType(resources.GetObject("cmdHelpTranfer.Icon"), System.Drawing.Icon)
        Me.cmdHelpTranfer.ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Near
        Me.cmdHelpTranfer.Location = New System.Drawing.Point(808, 676)
        Me.cmdHelpTranfer.Name = "cmdHelpTranfer"
        Me.cmdHelpTranfer.Size = New System.Drawing.Size(19, 16)
        Me.cmdHelpTranfer.TabIndex = 128
        Me.cmdHelpTranfer.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'fraHelpTranfer
        '
        Me.fraHelpTranfer.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.fraHelpTranfer.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.fraHelpTranfer.BorderColor = System.Drawing.Color.Blue
        Me.fraHelpTranfer.Controls.Add(Me.Label13)
        Me.fraHelpTranfer.Controls.Add(Me.cmdCloseHelpTranfer)
        Me.fraHelpTranfer.Controls.Add(Me.Label15)
        Me.fraHelpTranfer.Controls.Add(Me.PictureBox2)
        Me.fraHelpTranfer.Location = New System.Drawing.Point(489, 600)
        Me.fraHelpTranfer.Name = "fraHelpTranfer"
        Me.fraHelpTranfer.Size = New System.Drawing.Size(413, 71)
        Me.fraHelpTranfer.TabIndex = 129
        Me.fraHelpTranfer.VisualStyle = Janus.Windows.UI.Dock.PanelVisualStyle.Office2003
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(26, 12)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(365, 56)
        Me.Label13.TabIndex = 7
        Me.Label13.Text = "Mark box ""Transfer data to worksheet without sales tax"" on Sales Tax Calculator W" & _
            "orksheet:"
        '
        'cmdCloseHelpTranfer
        '
        Me.cmdCloseHelpTranfer.Appearance = Janus.Windows.UI.Appearance.FlatBorderless
        Me.cmdCloseHelpTranfer.FlatBorderColor = System.Drawing.SystemColors.ControlDarkDark
        Me.cmdCloseHelpTranfer.Image = CType(resources.GetObject("cmdCloseHelpTranfer.Image"), System.Drawing.Image)
        Me.cmdCloseHelpTranfer.Location = New System.Drawing.Point(391, 8)
        Me.cmdCloseHelpTranfer.Name = "cmdCloseHelpTranfer"
        Me.cmdCloseHelpTranfer.Size = New System.Drawing.Size(20, 19)
        Me.cmdCloseHelpTranfer.TabIndex = 4
        Me.cmdCloseHelpTranfer.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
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
        'chkExcluded
        '
        Me.chkExcluded.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chkExcluded.AutoSize = True
        Me.chkExcluded.BackColor = System.Drawing.Color.Transparent
        Me.chkExcluded.Location = New System.Drawing.Point(573, 676)
        Me.chkExcluded.Name = "chkExcluded"
        Me.chkExcluded.Size = New System.Drawing.Size(224, 17)
        Me.chkExcluded.TabIndex = 4
        Me.chkExcluded.Text = "Tranfer data to worksheet without sales tax"
        Me.chkExcluded.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'UiButton1
        '
        Me.UiButton1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.UiButton1.Location = New System.Drawing.Point(393, 671)
        Me.UiButton1.Name = "UiButton1"
        Me.UiButton1.Size = New System.Drawing.Size(53, 25)
        Me.UiButton1.TabIndex = 1
        Me.UiButton1.Text = "&Print"
        Me.UiButton1.ToolTipText = "Print a Total  Gross Sales  and Sales Tax Due Report."
        Me.UiButton1.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnOK.Location = New System.Drawing.Point(232, 671)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(155, 25)
        Me.btnOK.TabIndex = 0
        Me.btnOK.Text = "&Tranfer To Main Worksheet"
        Me.btnOK.ToolTipText = "To transfer all sales data on sales tax calculator worksheet  to main worksheet  t" & _
            "o view/print  tax return."
        Me.btnOK.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'chkFuelSales
        '
        Me.chkFuelSales.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chkFuelSales.BackColor = System.Drawing.Color.Transparent
        Me.chkFuelSales.Location = New System.Drawing.Point(111, 677)
        Me.chkFuelSales.Name = "chkFuelSales"
        Me.chkFuelSales.Size = New System.Drawing.Size(69, 15)
        Me.chkFuelSales.TabIndex = 123
        Me.chkFuelSales.Text = "Fuel Sales"
        Me.chkFuelSales.Visible = False
        Me.chkFuelSales.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'cmdHelp
        '
        Me.cmdHelp.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdHelp.Icon = CType(resources.GetObject("cmdHelp.Icon"), System.Drawing.Icon)
        Me.cmdHelp.ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Near
        Me.cmdHelp.Location = New System.Drawing.Point(205, 676)
        Me.cmdHelp.Name = "cmdHelp"
        Me.cmdHelp.Size = New System.Drawing.Size(19, 16)
        Me.cmdHelp.TabIndex = 122
        Me.cmdHelp.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'chkDecimal
        '
        Me.chkDecimal.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chkDecimal.BackColor = System.Drawing.Color.Transparent
        Me.chkDecimal.Location = New System.Drawing.Point(7, 677)
        Me.chkDecimal.Name = "chkDecimal"
        Me.chkDecimal.Size = New System.Drawing.Size(97, 15)
        Me.chkDecimal.TabIndex = 9
        Me.chkDecimal.Text = "Without decimal"
        Me.chkDecimal.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'cmdClear
        '
        Me.cmdClear.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdClear.Location = New System.Drawing.Point(452, 671)
        Me.cmdClear.Name = "cmdClear"
        Me.cmdClear.Size = New System.Drawing.Size(53, 25)
        Me.cmdClear.TabIndex = 2
        Me.cmdClear.Text = "&Clear"
        Me.cmdClear.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'cmdClose
        '
        Me.cmdClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdClose.Location = New System.Drawing.Point(511, 671)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(49, 25)
        Me.cmdClose.TabIndex = 3
        Me.cmdClose.Text = "&Close"
        Me.cmdClose.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'tabCalculator
        '
        Me.tabCalculator.Location = New System.Drawing.Point(3, 3)
        Me.tabCalculator.Name = "tabCalculator"
        Me.tabCalculator.Size = New System.Drawing.Size(898, 670)
        Me.tabCalculator.TabIndex = 33
        Me.tabCalculator.TabPages.AddRange(New Janus.Windows.UI.Tab.UITabPage() {Me.UiTabPage2, Me.UiTabPage1})
        Me.tabCalculator.TabsStateStyles.PressedFormatStyle.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.tabCalculator.TabsStateStyles.SelectedFormatStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.tabCalculator.TabStripAlignment = Janus.Windows.UI.Tab.TabStripAlignment.Bottom
        Me.tabCalculator.VisualStyle = Janus.Windows.UI.Tab.TabVisualStyle.Office2003
        '
        'UiTabPage2
        '
        Me.UiTabPage2.Controls.Add(Me.mskZipcode)
        Me.UiTabPage2.Controls.Add(Me.lblCity)
        Me.UiTabPage2.Controls.Add(Me.txtCity)
        Me.UiTabPage2.Controls.Add(Me.cmdVending)
        Me.UiTabPage2.Controls.Add(Me.fraVending)
        Me.UiTabPage2.Controls.Add(Me.btnGallons)
        Me.UiTabPage2.Controls.Add(Me.grdPrint_new)
        Me.UiTabPage2.Controls.Add(Me.cbPeriod)
        Me.UiTabPage2.Controls.Add(Me.Label1)
        Me.UiTabPage2.Controls.Add(Me.fraHelp)
        Me.UiTabPage2.Controls.Add(Me.txt_Other)
        Me.UiTabPage2.Controls.Add(Me.grdTotalPurchases)
        Me.UiTabPage2.Controls.Add(Me.grdPrint)
        Me.UiTabPage2.Controls.Add(Me.grdTotalSalesandUse)
        Me.UiTabPage2.Controls.Add(Me.grdAmount)
        Me.UiTabPage2.Controls.Add(Me.grdTotalGrossSales)
        Me.UiTabPage2.Controls.Add(Me.grdGrossSales)
        Me.UiTabPage2.Location = New System.Drawing.Point(1, 1)
        Me.UiTabPage2.Name = "UiTabPage2"
        Me.UiTabPage2.Size = New System.Drawing.Size(896, 648)
        Me.UiTabPage2.TabStop = True
        Me.UiTabPage2.Text = "Gross Sales Calculator"
        '
        'mskZipcode
        '
        Me.mskZipcode.IncludeLiterals = False
        Me.mskZipcode.Location = New System.Drawing.Point(317, 76)
        Me.mskZipcode.MaxLength = 5
        Me.mskZipcode.Name = "mskZipcode"
        Me.mskZipcode.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.mskZipcode.Size = New System.Drawing.Size(42, 20)
        Me.mskZipcode.TabIndex = 138
        Me.mskZipcode.Tag = ""
        Me.mskZipcode.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'lblCity
        '
        Me.lblCity.AutoSize = True
        Me.lblCity.Location = New System.Drawing.Point(114, 80)
        Me.lblCity.Name = "lblCity"
        Me.lblCity.Size = New System.Drawing.Size(69, 13)
        Me.lblCity.TabIndex = 137
        Me.lblCity.Text = "City, Zipcode"
        Me.lblCity.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtCity
        '
        Me.txtCity.Location = New System.Drawing.Point(184, 76)
        Me.txtCity.MaxLength = 255
        Me.txtCity.Name = "txtCity"
        Me.txtCity.Size = New System.Drawing.Size(132, 20)
        Me.txtCity.TabIndex = 136
        Me.txtCity.Tag = ""
        Me.txtCity.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'cmdVending
        '
        Me.cmdVending.ActiveFormatStyle.BackColor = System.Drawing.Color.Blue
        Me.cmdVending.FlatBorderColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmdVending.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdVending.Location = New System.Drawing.Point(646, -1)
        Me.cmdVending.Name = "cmdVending"
        Me.cmdVending.Office2007ColorScheme = Janus.Windows.UI.Office2007ColorScheme.Custom
        Me.cmdVending.Office2007CustomColor = System.Drawing.Color.Tomato
        Me.cmdVending.Size = New System.Drawing.Size(142, 25)
        Me.cmdVending.TabIndex = 135
        Me.cmdVending.Text = "Vending"
        Me.cmdVending.VisualStyle = Janus.Windows.UI.VisualStyle.Office2010
        '
        'fraVending
        '
        Me.fraVending.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.fraVending.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.fraVending.BorderColor = System.Drawing.Color.Blue
        Me.fraVending.Controls.Add(Me.Label3)
        Me.fraVending.Controls.Add(Me.grdVending3)
        Me.fraVending.Controls.Add(Me.grdVending2)
        Me.fraVending.Controls.Add(Me.grdVending1)
        Me.fraVending.Controls.Add(Me.cmdVendingClose)
        Me.fraVending.Controls.Add(Me.Label2)
        Me.fraVending.Location = New System.Drawing.Point(3, 304)
        Me.fraVending.Name = "fraVending"
        Me.fraVending.Size = New System.Drawing.Size(660, 338)
        Me.fraVending.TabIndex = 134
        Me.fraVending.Visible = False
        Me.fraVending.VisualStyle = Janus.Windows.UI.Dock.PanelVisualStyle.Office2003
        '
        'Label3
        '
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(463, 179)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(188, 152)
        Me.Label3.TabIndex = 130
        Me.Label3.Text = resources.GetString("Label3.Text")
        '
        'grdVending3
        '
        Me.grdVending3.AllowChildTableGroups = True
        Me.grdVending3.AllowColumnDrag = False
        Me.grdVending3.AllowDrop = True
        Me.grdVending3.AlternatingRowFormatStyle.Blend = 0.1!
        Me.grdVending3.BoundMode = Janus.Windows.GridEX.BoundMode.Bound
        Me.grdVending3.ColumnAutoResize = True
        grdVending3_DesignTimeLayout.LayoutString = resources.GetString("grdVending3_DesignTimeLayout.LayoutString")
        Me.grdVending3.DesignTimeLayout = grdVending3_DesignTimeLayout
        Me.grdVending3.EmptyRows = True
        Me.grdVending3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.grdVending3.GroupByBoxVisible = False
        Me.grdVending3.Location = New System.Drawing.Point(5, 270)
        Me.grdVending3.Name = "grdVending3"
        Me.grdVending3.NewRowEnterKeyBehavior = Janus.Windows.GridEX.NewRowEnterKeyBehavior.CurrentCellDown
        Me.grdVending3.NewRowPosition = Janus.Windows.GridEX.NewRowPosition.BottomRow
        Me.grdVending3.ScrollBars = Janus.Windows.GridEX.ScrollBars.None
        Me.grdVending3.SelectionMode = Janus.Windows.GridEX.SelectionMode.MultipleSelection
        Me.grdVending3.SettingsKey = "grdCheckRegister"
        Me.grdVending3.Size = New System.Drawing.Size(447, 62)
        Me.grdVending3.TabIndex = 129
        Me.grdVending3.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'grdVending2
        '
        Me.grdVending2.AllowChildTableGroups = True
        Me.grdVending2.AllowColumnDrag = False
        Me.grdVending2.AllowDrop = True
        Me.grdVending2.AlternatingRowFormatStyle.Blend = 0.1!
        Me.grdVending2.BoundMode = Janus.Windows.GridEX.BoundMode.Bound
        Me.grdVending2.ColumnAutoResize = True
        grdVending2_DesignTimeLayout.LayoutString = resources.GetString("grdVending2_DesignTimeLayout.LayoutString")
        Me.grdVending2.DesignTimeLayout = grdVending2_DesignTimeLayout
        Me.grdVending2.EmptyRows = True
        Me.grdVending2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.grdVending2.GroupByBoxVisible = False
        Me.grdVending2.Location = New System.Drawing.Point(5, 169)
        Me.grdVending2.Name = "grdVending2"
        Me.grdVending2.NewRowEnterKeyBehavior = Janus.Windows.GridEX.NewRowEnterKeyBehavior.CurrentCellDown
        Me.grdVending2.NewRowPosition = Janus.Windows.GridEX.NewRowPosition.BottomRow
        Me.grdVending2.ScrollBars = Janus.Windows.GridEX.ScrollBars.None
        Me.grdVending2.SelectionMode = Janus.Windows.GridEX.SelectionMode.MultipleSelection
        Me.grdVending2.SettingsKey = "grdCheckRegister"
        Me.grdVending2.Size = New System.Drawing.Size(447, 96)
        Me.grdVending2.TabIndex = 128
        Me.grdVending2.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'grdVending1
        '
        Me.grdVending1.AllowChildTableGroups = True
        Me.grdVending1.AllowColumnDrag = False
        Me.grdVending1.AllowDrop = True
        Me.grdVending1.AlternatingRowFormatStyle.Blend = 0.1!
        Me.grdVending1.BoundMode = Janus.Windows.GridEX.BoundMode.Bound
        Me.grdVending1.ColumnAutoResize = True
        grdVending1_DesignTimeLayout.LayoutString = resources.GetString("grdVending1_DesignTimeLayout.LayoutString")
        Me.grdVending1.DesignTimeLayout = grdVending1_DesignTimeLayout
        Me.grdVending1.EmptyRows = True
        Me.grdVending1.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.grdVending1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.grdVending1.GroupByBoxVisible = False
        Me.grdVending1.Location = New System.Drawing.Point(5, 28)
        Me.grdVending1.Name = "grdVending1"
        Me.grdVending1.NewRowEnterKeyBehavior = Janus.Windows.GridEX.NewRowEnterKeyBehavior.CurrentCellDown
        Me.grdVending1.NewRowPosition = Janus.Windows.GridEX.NewRowPosition.BottomRow
        Me.grdVending1.ScrollBars = Janus.Windows.GridEX.ScrollBars.None
        Me.grdVending1.SelectionMode = Janus.Windows.GridEX.SelectionMode.MultipleSelection
        Me.grdVending1.SettingsKey = "grdCheckRegister"
        Me.grdVending1.Size = New System.Drawing.Size(649, 137)
        Me.grdVending1.TabIndex = 127
        Me.grdVending1.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'cmdVendingClose
        '
        Me.cmdVendingClose.Appearance = Janus.Windows.UI.Appearance.FlatBorderless
        Me.cmdVendingClose.FlatBorderColor = System.Drawing.SystemColors.ControlDarkDark
        Me.cmdVendingClose.Image = CType(resources.GetObject("cmdVendingClose.Image"), System.Drawing.Image)
        Me.cmdVendingClose.Location = New System.Drawing.Point(634, 8)
        Me.cmdVendingClose.Name = "cmdVendingClose"
        Me.cmdVendingClose.Size = New System.Drawing.Size(20, 19)
        Me.cmdVendingClose.TabIndex = 4
        Me.cmdVendingClose.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(6, 10)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(53, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Vending"
        '
        'btnGallons
        '
        Me.btnGallons.ActiveFormatStyle.BackColor = System.Drawing.Color.Blue
        Me.btnGallons.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnGallons.DialogResult = System.Windows.Forms.DialogResult.Yes
        Me.btnGallons.FlatBorderColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnGallons.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnGallons.Location = New System.Drawing.Point(460, 455)
        Me.btnGallons.Name = "btnGallons"
        Me.btnGallons.Office2007ColorScheme = Janus.Windows.UI.Office2007ColorScheme.Custom
        Me.btnGallons.Office2007CustomColor = System.Drawing.Color.Tomato
        Me.btnGallons.Size = New System.Drawing.Size(429, 25)
        Me.btnGallons.TabIndex = 133
        Me.btnGallons.Text = "Gallons Purchased/Sales Tax Prepaid to Fuel Suppliers "
        Me.btnGallons.VisualStyle = Janus.Windows.UI.VisualStyle.Office2010
        '
        'grdPrint_new
        '
        Me.grdPrint_new.AllowChildTableGroups = True
        Me.grdPrint_new.AllowColumnDrag = False
        Me.grdPrint_new.AllowDrop = True
        Me.grdPrint_new.AlternatingRowFormatStyle.Blend = 0.1!
        Me.grdPrint_new.BoundMode = Janus.Windows.GridEX.BoundMode.Bound
        Me.grdPrint_new.ColumnAutoResize = True
        grdPrint_new_DesignTimeLayout.LayoutString = resources.GetString("grdPrint_new_DesignTimeLayout.LayoutString")
        Me.grdPrint_new.DesignTimeLayout = grdPrint_new_DesignTimeLayout
        Me.grdPrint_new.EmptyRows = True
        Me.grdPrint_new.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grdPrint_new.GroupByBoxVisible = False
        Me.grdPrint_new.Location = New System.Drawing.Point(8, 471)
        Me.grdPrint_new.Name = "grdPrint_new"
        Me.grdPrint_new.NewRowEnterKeyBehavior = Janus.Windows.GridEX.NewRowEnterKeyBehavior.CurrentCellDown
        Me.grdPrint_new.NewRowPosition = Janus.Windows.GridEX.NewRowPosition.BottomRow
        Me.grdPrint_new.ScrollBars = Janus.Windows.GridEX.ScrollBars.None
        Me.grdPrint_new.SelectionMode = Janus.Windows.GridEX.SelectionMode.MultipleSelection
        Me.grdPrint_new.SettingsKey = "grdCheckRegister"
        Me.grdPrint_new.Size = New System.Drawing.Size(361, 97)
        Me.grdPrint_new.TabIndex = 132
        Me.grdPrint_new.Visible = False
        Me.grdPrint_new.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'cbPeriod
        '
        UiComboBoxItem1.FormatStyle.Alpha = 0
        UiComboBoxItem1.IsSeparator = False
        UiComboBoxItem1.Text = "January"
        UiComboBoxItem8.FormatStyle.Alpha = 0
        UiComboBoxItem8.IsSeparator = False
        UiComboBoxItem8.Text = "February"
        UiComboBoxItem9.FormatStyle.Alpha = 0
        UiComboBoxItem9.IsSeparator = False
        UiComboBoxItem9.Text = "March"
        UiComboBoxItem10.FormatStyle.Alpha = 0
        UiComboBoxItem10.IsSeparator = False
        UiComboBoxItem10.Text = "Jan-Mar"
        UiComboBoxItem11.FormatStyle.Alpha = 0
        UiComboBoxItem11.IsSeparator = False
        UiComboBoxItem11.Text = "April"
        UiComboBoxItem12.FormatStyle.Alpha = 0
        UiComboBoxItem12.IsSeparator = False
        UiComboBoxItem12.Text = "May"
        UiComboBoxItem13.FormatStyle.Alpha = 0
        UiComboBoxItem13.IsSeparator = False
        UiComboBoxItem13.Text = "June"
        UiComboBoxItem14.FormatStyle.Alpha = 0
        UiComboBoxItem14.IsSeparator = False
        UiComboBoxItem14.Text = "Apr-Jun"
        UiComboBoxItem2.FormatStyle.Alpha = 0
        UiComboBoxItem2.IsSeparator = False
        UiComboBoxItem2.Text = "July"
        UiComboBoxItem3.FormatStyle.Alpha = 0
        UiComboBoxItem3.IsSeparator = False
        UiComboBoxItem3.Text = "August"
        UiComboBoxItem4.FormatStyle.Alpha = 0
        UiComboBoxItem4.IsSeparator = False
        UiComboBoxItem4.Text = "September"
        UiComboBoxItem5.FormatStyle.Alpha = 0
        UiComboBoxItem5.IsSeparator = False
        UiComboBoxItem5.Text = "Jul-Sep"
        UiComboBoxItem6.FormatStyle.Alpha = 0
        UiComboBoxItem6.IsSeparator = False
        UiComboBoxItem6.Text = "October"
        UiComboBoxItem7.FormatStyle.Alpha = 0
        UiComboBoxItem7.IsSeparator = False
        UiComboBoxItem7.Text = "November"
        UiComboBoxItem21.FormatStyle.Alpha = 0
        UiComboBoxItem21.IsSeparator = False
        UiComboBoxItem21.Text = "December"
        UiComboBoxItem20.FormatStyle.Alpha = 0
        UiComboBoxItem20.IsSeparator = False
        UiComboBoxItem20.Text = "Oct-Dec"
        Me.cbPeriod.Items.AddRange(New Janus.Windows.EditControls.UIComboBoxItem() {UiComboBoxItem1, UiComboBoxItem8, UiComboBoxItem9, UiComboBoxItem10, UiComboBoxItem11, UiComboBoxItem12, UiComboBoxItem13, UiComboBoxItem14, UiComboBoxItem2, UiComboBoxItem3, UiComboBoxItem4, UiComboBoxItem5, UiComboBoxItem6, UiComboBoxItem7, UiComboBoxItem21, UiComboBoxItem20})
        Me.cbPeriod.Location = New System.Drawing.Point(501, 3)
        Me.cbPeriod.Name = "cbPeriod"
        Me.cbPeriod.Size = New System.Drawing.Size(139, 20)
        Me.cbPeriod.TabIndex = 131
        Me.cbPeriod.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(458, 7)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(37, 13)
        Me.Label1.TabIndex = 130
        Me.Label1.Text = "Period"
        '
        'fraHelp
        '
        Me.fraHelp.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.fraHelp.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.fraHelp.BorderColor = System.Drawing.Color.Blue
        Me.fraHelp.Controls.Add(Me.txtHelp)
        Me.fraHelp.Controls.Add(Me.cmdHelpClose)
        Me.fraHelp.Controls.Add(Me.Label31)
        Me.fraHelp.Controls.Add(Me.PictureBox1)
        Me.fraHelp.Location = New System.Drawing.Point(461, 483)
        Me.fraHelp.Name = "fraHelp"
        Me.fraHelp.Size = New System.Drawing.Size(428, 159)
        Me.fraHelp.TabIndex = 123
        Me.fraHelp.VisualStyle = Janus.Windows.UI.Dock.PanelVisualStyle.Office2003
        '
        'txtHelp
        '
        Me.txtHelp.ForeColor = System.Drawing.Color.Blue
        Me.txtHelp.Location = New System.Drawing.Point(4, 28)
        Me.txtHelp.Name = "txtHelp"
        Me.txtHelp.ReadOnly = True
        Me.txtHelp.Size = New System.Drawing.Size(418, 149)
        Me.txtHelp.TabIndex = 5
        Me.txtHelp.Text = ""
        '
        'cmdHelpClose
        '
        Me.cmdHelpClose.Appearance = Janus.Windows.UI.Appearance.FlatBorderless
        Me.cmdHelpClose.FlatBorderColor = System.Drawing.SystemColors.ControlDarkDark
        Me.cmdHelpClose.Image = CType(resources.GetObject("cmdHelpClose.Image"), System.Drawing.Image)
        Me.cmdHelpClose.Location = New System.Drawing.Point(404, 9)
        Me.cmdHelpClose.Name = "cmdHelpClose"
        Me.cmdHelpClose.Size = New System.Drawing.Size(20, 19)
        Me.cmdHelpClose.TabIndex = 4
        Me.cmdHelpClose.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.Location = New System.Drawing.Point(23, 12)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(67, 13)
        Me.Label31.TabIndex = 2
        Me.Label31.Text = "How Do I?"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(2, 9)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(19, 19)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 1
        Me.PictureBox1.TabStop = False
        '
        'txt_Other
        '
        Me.txt_Other.Location = New System.Drawing.Point(482, 548)
        Me.txt_Other.Multiline = True
        Me.txt_Other.Name = "txt_Other"
        Me.txt_Other.Size = New System.Drawing.Size(128, 20)
        Me.txt_Other.TabIndex = 129
        Me.txt_Other.Visible = False
        '
        'grdTotalPurchases
        '
        Me.grdTotalPurchases.AllowChildTableGroups = True
        Me.grdTotalPurchases.AllowColumnDrag = False
        Me.grdTotalPurchases.AllowDrop = True
        Me.grdTotalPurchases.AlternatingRowFormatStyle.Blend = 0.1!
        Me.grdTotalPurchases.BoundMode = Janus.Windows.GridEX.BoundMode.Bound
        Me.grdTotalPurchases.ColumnAutoResize = True
        grdTotalPurchases_DesignTimeLayout.LayoutString = resources.GetString("grdTotalPurchases_DesignTimeLayout.LayoutString")
        Me.grdTotalPurchases.DesignTimeLayout = grdTotalPurchases_DesignTimeLayout
        Me.grdTotalPurchases.EmptyRows = True
        Me.grdTotalPurchases.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.grdTotalPurchases.GroupByBoxVisible = False
        Me.grdTotalPurchases.Location = New System.Drawing.Point(460, 166)
        Me.grdTotalPurchases.Name = "grdTotalPurchases"
        Me.grdTotalPurchases.NewRowEnterKeyBehavior = Janus.Windows.GridEX.NewRowEnterKeyBehavior.CurrentCellDown
        Me.grdTotalPurchases.NewRowPosition = Janus.Windows.GridEX.NewRowPosition.BottomRow
        Me.grdTotalPurchases.ScrollBars = Janus.Windows.GridEX.ScrollBars.None
        Me.grdTotalPurchases.SelectionMode = Janus.Windows.GridEX.SelectionMode.MultipleSelection
        Me.grdTotalPurchases.SettingsKey = "grdCheckRegister"
        Me.grdTotalPurchases.Size = New System.Drawing.Size(429, 108)
        Me.grdTotalPurchases.TabIndex = 127
        Me.grdTotalPurchases.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'grdPrint
        '
        Me.grdPrint.AllowChildTableGroups = True
        Me.grdPrint.AllowColumnDrag = False
        Me.grdPrint.AllowDrop = True
        Me.grdPrint.AlternatingRowFormatStyle.Blend = 0.1!
        Me.grdPrint.BoundMode = Janus.Windows.GridEX.BoundMode.Bound
        Me.grdPrint.ColumnAutoResize = True
        grdPrint_DesignTimeLayout.LayoutString = resources.GetString("grdPrint_DesignTimeLayout.LayoutString")
        Me.grdPrint.DesignTimeLayout = grdPrint_DesignTimeLayout
        Me.grdPrint.EmptyRows = True
        Me.grdPrint.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.grdPrint.GroupByBoxVisible = False
        Me.grdPrint.Location = New System.Drawing.Point(8, 383)
        Me.grdPrint.Name = "grdPrint"
        Me.grdPrint.NewRowEnterKeyBehavior = Janus.Windows.GridEX.NewRowEnterKeyBehavior.CurrentCellDown
        Me.grdPrint.NewRowPosition = Janus.Windows.GridEX.NewRowPosition.BottomRow
        Me.grdPrint.ScrollBars = Janus.Windows.GridEX.ScrollBars.None
        Me.grdPrint.SelectionMode = Janus.Windows.GridEX.SelectionMode.MultipleSelection
        Me.grdPrint.SettingsKey = "grdCheckRegister"
        Me.grdPrint.Size = New System.Drawing.Size(361, 82)
        Me.grdPrint.TabIndex = 128
        Me.grdPrint.Visible = False
        Me.grdPrint.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'grdTotalSalesandUse
        '
        Me.grdTotalSalesandUse.AllowChildTableGroups = True
        Me.grdTotalSalesandUse.AllowColumnDrag = False
        Me.grdTotalSalesandUse.AllowDrop = True
        Me.grdTotalSalesandUse.AlternatingRowFormatStyle.Blend = 0.1!
        Me.grdTotalSalesandUse.BoundMode = Janus.Windows.GridEX.BoundMode.Bound
        Me.grdTotalSalesandUse.ColumnAutoResize = True
        grdTotalSalesandUse_DesignTimeLayout.LayoutString = resources.GetString("grdTotalSalesandUse_DesignTimeLayout.LayoutString")
        Me.grdTotalSalesandUse.DesignTimeLayout = grdTotalSalesandUse_DesignTimeLayout
        Me.grdTotalSalesandUse.EmptyRows = True
        Me.grdTotalSalesandUse.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.grdTotalSalesandUse.GroupByBoxVisible = False
        Me.grdTotalSalesandUse.Location = New System.Drawing.Point(460, 278)
        Me.grdTotalSalesandUse.Name = "grdTotalSalesandUse"
        Me.grdTotalSalesandUse.NewRowEnterKeyBehavior = Janus.Windows.GridEX.NewRowEnterKeyBehavior.CurrentCellDown
        Me.grdTotalSalesandUse.NewRowPosition = Janus.Windows.GridEX.NewRowPosition.BottomRow
        Me.grdTotalSalesandUse.ScrollBars = Janus.Windows.GridEX.ScrollBars.None
        Me.grdTotalSalesandUse.SelectionMode = Janus.Windows.GridEX.SelectionMode.MultipleSelection
        Me.grdTotalSalesandUse.SettingsKey = "grdCheckRegister"
        Me.grdTotalSalesandUse.Size = New System.Drawing.Size(429, 174)
        Me.grdTotalSalesandUse.TabIndex = 126
        Me.grdTotalSalesandUse.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'grdAmount
        '
        Me.grdAmount.BoundMode = Janus.Windows.GridEX.BoundMode.Bound
        Me.grdAmount.ColumnHeaders = Janus.Windows.GridEX.InheritableBoolean.[False]
        grdAmount_DesignTimeLayout.LayoutString = resources.GetString("grdAmount_DesignTimeLayout.LayoutString")
        Me.grdAmount.DesignTimeLayout = grdAmount_DesignTimeLayout
        Me.grdAmount.EmptyRows = True
        Me.grdAmount.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.grdAmount.FocusStyle = Janus.Windows.GridEX.FocusStyle.None
        Me.grdAmount.GridLines = Janus.Windows.GridEX.GridLines.Vertical
        Me.grdAmount.GroupByBoxVisible = False
        Me.grdAmount.Location = New System.Drawing.Point(535, 56)
        Me.grdAmount.Name = "grdAmount"
        Me.grdAmount.ScrollBars = Janus.Windows.GridEX.ScrollBars.None
        Me.grdAmount.Size = New System.Drawing.Size(136, 53)
        Me.grdAmount.TabIndex = 107
        Me.grdAmount.Visible = False
        '
        'grdTotalGrossSales
        '
        Me.grdTotalGrossSales.AllowChildTableGroups = True
        Me.grdTotalGrossSales.AllowColumnDrag = False
        Me.grdTotalGrossSales.AllowDrop = True
        Me.grdTotalGrossSales.AlternatingRowFormatStyle.Blend = 0.1!
        Me.grdTotalGrossSales.BoundMode = Janus.Windows.GridEX.BoundMode.Bound
        Me.grdTotalGrossSales.ColumnAutoResize = True
        grdTotalGrossSales_DesignTimeLayout.LayoutString = resources.GetString("grdTotalGrossSales_DesignTimeLayout.LayoutString")
        Me.grdTotalGrossSales.DesignTimeLayout = grdTotalGrossSales_DesignTimeLayout
        Me.grdTotalGrossSales.EmptyRows = True
        Me.grdTotalGrossSales.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.grdTotalGrossSales.GroupByBoxVisible = False
        Me.grdTotalGrossSales.Location = New System.Drawing.Point(460, 24)
        Me.grdTotalGrossSales.Name = "grdTotalGrossSales"
        Me.grdTotalGrossSales.NewRowEnterKeyBehavior = Janus.Windows.GridEX.NewRowEnterKeyBehavior.CurrentCellDown
        Me.grdTotalGrossSales.NewRowPosition = Janus.Windows.GridEX.NewRowPosition.BottomRow
        Me.grdTotalGrossSales.ScrollBars = Janus.Windows.GridEX.ScrollBars.None
        Me.grdTotalGrossSales.SelectionMode = Janus.Windows.GridEX.SelectionMode.MultipleSelection
        Me.grdTotalGrossSales.SettingsKey = "grdCheckRegister"
        Me.grdTotalGrossSales.Size = New System.Drawing.Size(429, 139)
        Me.grdTotalGrossSales.TabIndex = 9
        Me.grdTotalGrossSales.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'grdGrossSales
        '
        Me.grdGrossSales.AllowChildTableGroups = True
        Me.grdGrossSales.AllowColumnDrag = False
        Me.grdGrossSales.AllowDrop = True
        Me.grdGrossSales.AlternatingRowFormatStyle.Blend = 0.1!
        Me.grdGrossSales.BoundMode = Janus.Windows.GridEX.BoundMode.Bound
        Me.grdGrossSales.ColumnAutoResize = True
        grdGrossSales_DesignTimeLayout.LayoutString = resources.GetString("grdGrossSales_DesignTimeLayout.LayoutString")
        Me.grdGrossSales.DesignTimeLayout = grdGrossSales_DesignTimeLayout
        Me.grdGrossSales.EmptyRows = True
        Me.grdGrossSales.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.grdGrossSales.GroupByBoxVisible = False
        Me.grdGrossSales.Location = New System.Drawing.Point(1, 1)
        Me.grdGrossSales.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.grdGrossSales.Name = "grdGrossSales"
        Me.grdGrossSales.NewRowEnterKeyBehavior = Janus.Windows.GridEX.NewRowEnterKeyBehavior.CurrentCellDown
        Me.grdGrossSales.NewRowPosition = Janus.Windows.GridEX.NewRowPosition.BottomRow
        Me.grdGrossSales.ScrollBars = Janus.Windows.GridEX.ScrollBars.Vertical
        Me.grdGrossSales.SelectionMode = Janus.Windows.GridEX.SelectionMode.MultipleSelection
        Me.grdGrossSales.SettingsKey = "grdCheckRegister"
        Me.grdGrossSales.Size = New System.Drawing.Size(454, 646)
        Me.grdGrossSales.TabIndex = 8
        Me.grdGrossSales.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'UiTabPage1
        '
        Me.UiTabPage1.Controls.Add(Me.cmdClear1)
        Me.UiTabPage1.Controls.Add(Me.cmdClear5)
        Me.UiTabPage1.Controls.Add(Me.grdSalesTaxCalculator)
        Me.UiTabPage1.Controls.Add(Me.cmdClear4)
        Me.UiTabPage1.Controls.Add(Me.grdTotal)
        Me.UiTabPage1.Controls.Add(Me.cmdClear3)
        Me.UiTabPage1.Controls.Add(Me.cmdClearAll)
        Me.UiTabPage1.Controls.Add(Me.cmdClear2)
        Me.UiTabPage1.Location = New System.Drawing.Point(1, 1)
        Me.UiTabPage1.Name = "UiTabPage1"
        Me.UiTabPage1.Size = New System.Drawing.Size(395, 622)
        Me.UiTabPage1.TabStop = True
        Me.UiTabPage1.TabVisible = False
        Me.UiTabPage1.Text = "Sales Tax Calculator"
        '
        'cmdClear1
        '
        Me.cmdClear1.Location = New System.Drawing.Point(366, 25)
        Me.cmdClear1.Name = "cmdClear1"
        Me.cmdClear1.Size = New System.Drawing.Size(25, 21)
        Me.cmdClear1.TabIndex = 2
        Me.cmdClear1.Text = "C1"
        Me.cmdClear1.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'cmdClear5
        '
        Me.cmdClear5.Location = New System.Drawing.Point(366, 352)
        Me.cmdClear5.Name = "cmdClear5"
        Me.cmdClear5.Size = New System.Drawing.Size(25, 21)
        Me.cmdClear5.TabIndex = 6
        Me.cmdClear5.Text = "C5"
        Me.cmdClear5.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'grdSalesTaxCalculator
        '
        Me.grdSalesTaxCalculator.AllowChildTableGroups = True
        Me.grdSalesTaxCalculator.AllowColumnDrag = False
        Me.grdSalesTaxCalculator.AllowDrop = True
        Me.grdSalesTaxCalculator.AlternatingRowFormatStyle.Blend = 0.1!
        Me.grdSalesTaxCalculator.BoundMode = Janus.Windows.GridEX.BoundMode.Bound
        Me.grdSalesTaxCalculator.ColumnAutoResize = True
        grdSalesTaxCalculator_DesignTimeLayout.LayoutString = resources.GetString("grdSalesTaxCalculator_DesignTimeLayout.LayoutString")
        Me.grdSalesTaxCalculator.DesignTimeLayout = grdSalesTaxCalculator_DesignTimeLayout
        Me.grdSalesTaxCalculator.EmptyRows = True
        Me.grdSalesTaxCalculator.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.grdSalesTaxCalculator.GroupByBoxVisible = False
        Me.grdSalesTaxCalculator.Location = New System.Drawing.Point(5, 5)
        Me.grdSalesTaxCalculator.Name = "grdSalesTaxCalculator"
        Me.grdSalesTaxCalculator.NewRowEnterKeyBehavior = Janus.Windows.GridEX.NewRowEnterKeyBehavior.CurrentCellDown
        Me.grdSalesTaxCalculator.NewRowPosition = Janus.Windows.GridEX.NewRowPosition.BottomRow
        Me.grdSalesTaxCalculator.ScrollBars = Janus.Windows.GridEX.ScrollBars.None
        Me.grdSalesTaxCalculator.SelectionMode = Janus.Windows.GridEX.SelectionMode.MultipleSelection
        Me.grdSalesTaxCalculator.SettingsKey = "grdCheckRegister"
        Me.grdSalesTaxCalculator.Size = New System.Drawing.Size(360, 413)
        Me.grdSalesTaxCalculator.TabIndex = 0
        Me.grdSalesTaxCalculator.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'cmdClear4
        '
        Me.cmdClear4.Location = New System.Drawing.Point(366, 272)
        Me.cmdClear4.Name = "cmdClear4"
        Me.cmdClear4.Size = New System.Drawing.Size(25, 21)
        Me.cmdClear4.TabIndex = 5
        Me.cmdClear4.Text = "C4"
        Me.cmdClear4.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'grdTotal
        '
        Me.grdTotal.AllowChildTableGroups = True
        Me.grdTotal.AllowColumnDrag = False
        Me.grdTotal.AllowDrop = True
        Me.grdTotal.AlternatingRowFormatStyle.Blend = 0.1!
        Me.grdTotal.BoundMode = Janus.Windows.GridEX.BoundMode.Bound
        Me.grdTotal.ColumnAutoResize = True
        grdTotal_DesignTimeLayout.LayoutString = resources.GetString("grdTotal_DesignTimeLayout.LayoutString")
        Me.grdTotal.DesignTimeLayout = grdTotal_DesignTimeLayout
        Me.grdTotal.EmptyRows = True
        Me.grdTotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.grdTotal.GroupByBoxVisible = False
        Me.grdTotal.Location = New System.Drawing.Point(5, 419)
        Me.grdTotal.Name = "grdTotal"
        Me.grdTotal.NewRowEnterKeyBehavior = Janus.Windows.GridEX.NewRowEnterKeyBehavior.CurrentCellDown
        Me.grdTotal.NewRowPosition = Janus.Windows.GridEX.NewRowPosition.BottomRow
        Me.grdTotal.SelectionMode = Janus.Windows.GridEX.SelectionMode.MultipleSelection
        Me.grdTotal.SettingsKey = "grdCheckRegister"
        Me.grdTotal.Size = New System.Drawing.Size(360, 82)
        Me.grdTotal.TabIndex = 1
        Me.grdTotal.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'cmdClear3
        '
        Me.cmdClear3.Location = New System.Drawing.Point(366, 190)
        Me.cmdClear3.Name = "cmdClear3"
        Me.cmdClear3.Size = New System.Drawing.Size(25, 21)
        Me.cmdClear3.TabIndex = 4
        Me.cmdClear3.Text = "C3"
        Me.cmdClear3.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'cmdClearAll
        '
        Me.cmdClearAll.Location = New System.Drawing.Point(366, 419)
        Me.cmdClearAll.Name = "cmdClearAll"
        Me.cmdClearAll.Size = New System.Drawing.Size(25, 21)
        Me.cmdClearAll.TabIndex = 7
        Me.cmdClearAll.Text = "CA"
        Me.cmdClearAll.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'cmdClear2
        '
        Me.cmdClear2.Location = New System.Drawing.Point(366, 105)
        Me.cmdClear2.Name = "cmdClear2"
        Me.cmdClear2.Size = New System.Drawing.Size(25, 21)
        Me.cmdClear2.TabIndex = 3
        Me.cmdClear2.Text = "C2"
        Me.cmdClear2.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'frmSalesTaxCalculator
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(905, 700)
        Me.ControlBox = False
        Me.Controls.Add(Me.UiGroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(400, 80)
        Me.MaximizeBox = False
        Me.Name = "frmSalesTaxCalculator"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Sales Tax Calculator Worksheet"
        CType(Me.UiGroupBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UiGroupBox1.ResumeLayout(False)
        CType(Me.fraHelpTranfer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraHelpTranfer.ResumeLayout(False)
        Me.fraHelpTranfer.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabCalculator, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabCalculator.ResumeLayout(False)
        Me.UiTabPage2.ResumeLayout(False)
        Me.UiTabPage2.PerformLayout()
        CType(Me.fraVending, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraVending.ResumeLayout(False)
        Me.fraVending.PerformLayout()
        CType(Me.grdVending3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdVending2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdVending1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdPrint_new, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fraHelp, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraHelp.ResumeLayout(False)
        Me.fraHelp.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdTotalPurchases, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdPrint, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdTotalSalesandUse, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdTotalGrossSales, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdGrossSales, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UiTabPage1.ResumeLayout(False)
        CType(Me.grdSalesTaxCalculator, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdTotal, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
#End Region
End Class
