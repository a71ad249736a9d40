<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class WorkSheetSalesTax2
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then components.Dispose()
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    'The lines of the BOE-401 return: column B (the boxes named for the SALETAX columns), column A
    'and column C (A + B) for the periods split on April 1. The amount boxes sit directly on the
    'control so that the tab page binds them; the last-period boxes sit inside their groups.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.txt_SALETAX_LINE_1 = NewAmount("txt_SALETAX_LINE_1", 296, 20)
        Me.txt_SALETAX_LINE_2 = NewAmount("txt_SALETAX_LINE_2", 296, 41)
        Me.txt_SALETAX_LINE_50 = NewAmount("txt_SALETAX_LINE_50", 296, 62)
        Me.txt_SALETAX_LINE_51 = NewAmount("txt_SALETAX_LINE_51", 296, 83)
        Me.txt_SALETAX_LINE_52 = NewAmount("txt_SALETAX_LINE_52", 296, 104)
        Me.txt_SALETAX_LINE_53 = NewAmount("txt_SALETAX_LINE_53", 296, 125)
        Me.txt_SALETAX_LINE_54 = NewAmount("txt_SALETAX_LINE_54", 296, 146)
        Me.txt_SALETAX_LINE_55 = NewAmount("txt_SALETAX_LINE_55", 296, 167)
        Me.txt_SALETAX_LINE_90 = NewAmount("txt_SALETAX_LINE_90", 296, 188)
        Me.txt_SALETAX_LINE_56 = NewAmount("txt_SALETAX_LINE_56", 296, 209)
        Me.txt_SALETAX_LINE_62 = NewAmount("txt_SALETAX_LINE_62", 296, 230)
        Me.txt_SALETAX_LINE_57 = NewAmount("txt_SALETAX_LINE_57", 296, 251)
        Me.txt_SALETAX_LINE_58 = NewAmount("txt_SALETAX_LINE_58", 296, 272)
        Me.txt_SALETAX_LINE_59 = NewAmount("txt_SALETAX_LINE_59", 296, 293)
        Me.txtTotalNonTax_line11 = NewAmount("txtTotalNonTax_line11", 296, 314, True)
        Me.txtTotalTaxable_Line12 = NewAmount("txtTotalTaxable_Line12", 296, 335)
        Me.txt_SALETAX_LINE_1_A = NewAmount("txt_SALETAX_LINE_1_A", 208, 20)
        Me.txt_SALETAX_LINE_2_A = NewAmount("txt_SALETAX_LINE_2_A", 208, 41)
        Me.txt_SALETAX_LINE_50_A = NewAmount("txt_SALETAX_LINE_50_A", 208, 62)
        Me.txt_SALETAX_LINE_51_A = NewAmount("txt_SALETAX_LINE_51_A", 208, 83)
        Me.txt_SALETAX_LINE_52_A = NewAmount("txt_SALETAX_LINE_52_A", 208, 104)
        Me.txt_SALETAX_LINE_53_A = NewAmount("txt_SALETAX_LINE_53_A", 208, 125)
        Me.txt_SALETAX_LINE_54_A = NewAmount("txt_SALETAX_LINE_54_A", 208, 146)
        Me.txt_SALETAX_LINE_55_A = NewAmount("txt_SALETAX_LINE_55_A", 208, 167)
        Me.txt_SALETAX_LINE_90_A = NewAmount("txt_SALETAX_LINE_90_A", 208, 188)
        Me.txt_SALETAX_LINE_56_A = NewAmount("txt_SALETAX_LINE_56_A", 208, 209)
        Me.txt_SALETAX_LINE_62_A = NewAmount("txt_SALETAX_LINE_62_A", 208, 230)
        Me.txt_SALETAX_LINE_57_A = NewAmount("txt_SALETAX_LINE_57_A", 208, 251)
        Me.txt_SALETAX_LINE_58_A = NewAmount("txt_SALETAX_LINE_58_A", 208, 272)
        Me.txt_SALETAX_LINE_59_A = NewAmount("txt_SALETAX_LINE_59_A", 208, 293)
        Me.txtNonTax11_A = NewAmount("txtNonTax11_A", 208, 314, True)
        Me.txtTaxable12_A = NewAmount("txtTaxable12_A", 208, 335, True)
        Me.txtC_LINE_1 = NewAmount("txtC_LINE_1", 384, 20, True)
        Me.txtC_LINE_2 = NewAmount("txtC_LINE_2", 384, 41, True)
        Me.txtC_LINE_50 = NewAmount("txtC_LINE_50", 384, 62, True)
        Me.txtC_LINE_51 = NewAmount("txtC_LINE_51", 384, 83, True)
        Me.txtC_LINE_52 = NewAmount("txtC_LINE_52", 384, 104, True)
        Me.txtC_LINE_53 = NewAmount("txtC_LINE_53", 384, 125, True)
        Me.txtC_LINE_54 = NewAmount("txtC_LINE_54", 384, 146, True)
        Me.txtC_LINE_55 = NewAmount("txtC_LINE_55", 384, 167, True)
        Me.txtC_LINE_90 = NewAmount("txtC_LINE_90", 384, 188, True)
        Me.txt_SALETAX_LINE_56_C = NewAmount("txt_SALETAX_LINE_56_C", 384, 209, True)
        Me.txt_SALETAX_LINE_62_C = NewAmount("txt_SALETAX_LINE_62_C", 384, 230, True)
        Me.txt_SALETAX_LINE_57_C = NewAmount("txt_SALETAX_LINE_57_C", 384, 251, True)
        Me.txt_SALETAX_LINE_58_C = NewAmount("txt_SALETAX_LINE_58_C", 384, 272, True)
        Me.txt_SALETAX_LINE_59_C = NewAmount("txt_SALETAX_LINE_59_C", 384, 293, True)
        Me.txtNonTax11_C = NewAmount("txtNonTax11_C", 384, 314, True)
        Me.txtTaxable12_C = NewAmount("txtTaxable12_C", 384, 335, True)
        Me.txt_TAXRETURN_OTHER = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txt_TAXRETURN_OTHER_A = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txt_SALETAX_LINE_15 = NewAmount("txt_SALETAX_LINE_15", 614, 166, True)
        Me.txt_SALETAX_LINE_70 = NewAmount("txt_SALETAX_LINE_70", 614, 187, True)
        Me.txt_SALETAX_LINE_70_A = NewAmount("txt_SALETAX_LINE_70_A", 614, 208, True)
        Me.txt_SALETAX_LINE_72 = NewAmount("txt_SALETAX_LINE_72", 614, 229, True)
        Me.txt_TAXRETURN_ROUNDING = NewAmount("txt_TAXRETURN_ROUNDING", 614, 256)
        Me.chkCalcFrom12_2_1 = New Janus.Windows.EditControls.UICheckBox
        Me.UIGBLastPeriodSaleTax3 = New Janus.Windows.EditControls.UIGroupBox
        Me.UIGBLastPeriodSaleTax4 = New Janus.Windows.EditControls.UIGroupBox
        Me.SuspendLayout()
        '
        'txt_TAXRETURN_OTHER
        '
        Me.txt_TAXRETURN_OTHER.Location = New System.Drawing.Point(478, 18)
        Me.txt_TAXRETURN_OTHER.Multiline = True
        Me.txt_TAXRETURN_OTHER.Name = "txt_TAXRETURN_OTHER"
        Me.txt_TAXRETURN_OTHER.ReadOnly = True
        Me.txt_TAXRETURN_OTHER.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txt_TAXRETURN_OTHER.Size = New System.Drawing.Size(221, 76)
        Me.txt_TAXRETURN_OTHER.WordWrap = False
        '
        'txt_TAXRETURN_OTHER_A
        '
        Me.txt_TAXRETURN_OTHER_A.Location = New System.Drawing.Point(478, 116)
        Me.txt_TAXRETURN_OTHER_A.Multiline = True
        Me.txt_TAXRETURN_OTHER_A.Name = "txt_TAXRETURN_OTHER_A"
        Me.txt_TAXRETURN_OTHER_A.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txt_TAXRETURN_OTHER_A.Size = New System.Drawing.Size(221, 44)
        Me.txt_TAXRETURN_OTHER_A.WordWrap = False
        '
        'chkCalcFrom12_2_1
        '
        Me.chkCalcFrom12_2_1.Location = New System.Drawing.Point(478, 284)
        Me.chkCalcFrom12_2_1.Name = "chkCalcFrom12_2_1"
        Me.chkCalcFrom12_2_1.ShowFocusRectangle = False
        Me.chkCalcFrom12_2_1.Size = New System.Drawing.Size(221, 34)
        Me.chkCalcFrom12_2_1.Text = "Calculate line 1 from line 12 and line 2 (line 1 = 12 - 2 + 11)"
        Me.chkCalcFrom12_2_1.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
        '
        'UIGBLastPeriodSaleTax3
        '
        Me.UIGBLastPeriodSaleTax3.Location = New System.Drawing.Point(706, 2)
        Me.UIGBLastPeriodSaleTax3.Name = "UIGBLastPeriodSaleTax3"
        Me.UIGBLastPeriodSaleTax3.Size = New System.Drawing.Size(143, 192)
        Me.UIGBLastPeriodSaleTax3.Text = "Last period"
        Me.UIGBLastPeriodSaleTax3.Visible = False
        FillLastPeriodGroup(Me.UIGBLastPeriodSaleTax3, "1|LINE_1", "2|LINE_2", "4|LINE_50", "5|LINE_51", "6|LINE_52", "7|LINE_53", "8|LINE_54", "9|LINE_55")
        '
        'UIGBLastPeriodSaleTax4
        '
        Me.UIGBLastPeriodSaleTax4.Location = New System.Drawing.Point(853, 2)
        Me.UIGBLastPeriodSaleTax4.Name = "UIGBLastPeriodSaleTax4"
        Me.UIGBLastPeriodSaleTax4.Size = New System.Drawing.Size(143, 213)
        Me.UIGBLastPeriodSaleTax4.Text = "Last period"
        Me.UIGBLastPeriodSaleTax4.Visible = False
        FillLastPeriodGroup(Me.UIGBLastPeriodSaleTax4, "10|LINE_90", "B1|LINE_56", "B2|LINE_62", "B3|LINE_57", "B4|LINE_58", "B5|LINE_59", "15|LINE_15", "70|LINE_70", "72|LINE_72")
        '
        'WorkSheetSalesTax2
        '
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.txt_SALETAX_LINE_1, Me.txt_SALETAX_LINE_2, Me.txt_SALETAX_LINE_50, Me.txt_SALETAX_LINE_51, Me.txt_SALETAX_LINE_52, Me.txt_SALETAX_LINE_53, Me.txt_SALETAX_LINE_54, Me.txt_SALETAX_LINE_55, Me.txt_SALETAX_LINE_90, Me.txt_SALETAX_LINE_56, Me.txt_SALETAX_LINE_62, Me.txt_SALETAX_LINE_57, Me.txt_SALETAX_LINE_58, Me.txt_SALETAX_LINE_59, Me.txtTotalNonTax_line11, Me.txtTotalTaxable_Line12, _
            Me.txt_SALETAX_LINE_1_A, Me.txt_SALETAX_LINE_2_A, Me.txt_SALETAX_LINE_50_A, Me.txt_SALETAX_LINE_51_A, Me.txt_SALETAX_LINE_52_A, Me.txt_SALETAX_LINE_53_A, Me.txt_SALETAX_LINE_54_A, Me.txt_SALETAX_LINE_55_A, Me.txt_SALETAX_LINE_90_A, Me.txt_SALETAX_LINE_56_A, Me.txt_SALETAX_LINE_62_A, Me.txt_SALETAX_LINE_57_A, Me.txt_SALETAX_LINE_58_A, Me.txt_SALETAX_LINE_59_A, Me.txtNonTax11_A, Me.txtTaxable12_A, _
            Me.txtC_LINE_1, Me.txtC_LINE_2, Me.txtC_LINE_50, Me.txtC_LINE_51, Me.txtC_LINE_52, Me.txtC_LINE_53, Me.txtC_LINE_54, Me.txtC_LINE_55, Me.txtC_LINE_90, Me.txt_SALETAX_LINE_56_C, Me.txt_SALETAX_LINE_62_C, Me.txt_SALETAX_LINE_57_C, Me.txt_SALETAX_LINE_58_C, Me.txt_SALETAX_LINE_59_C, Me.txtNonTax11_C, Me.txtTaxable12_C, _
            Me.txt_TAXRETURN_OTHER, Me.txt_TAXRETURN_OTHER_A, Me.txt_SALETAX_LINE_15, Me.txt_SALETAX_LINE_70, Me.txt_SALETAX_LINE_70_A, Me.txt_SALETAX_LINE_72, Me.txt_TAXRETURN_ROUNDING, Me.chkCalcFrom12_2_1, Me.UIGBLastPeriodSaleTax3, Me.UIGBLastPeriodSaleTax4, _
            NewLabel("(1) Total (gross) sales", 4, 20, 200), NewLabel("(2) Purchases subject to use tax", 4, 41, 200), _
            NewLabel("(4) Sales to other retailers", 4, 62, 200), NewLabel("(5) Nontaxable sales of food products", 4, 83, 200), _
            NewLabel("(6) Nontaxable labor", 4, 104, 200), NewLabel("(7) Sales to the U.S. Government", 4, 125, 200), _
            NewLabel("(8) Interstate and foreign commerce", 4, 146, 200), NewLabel("(9) Sales tax included in line 1", 4, 167, 200), _
            NewLabel("(10) Other deductions", 4, 188, 200), NewLabel("B1 Bad debt losses", 4, 209, 200), _
            NewLabel("B2 Tax-paid purchases resold", 4, 230, 200), NewLabel("B3 Returned taxable merchandise", 4, 251, 200), _
            NewLabel("B4 Cash discounts on taxable sales", 4, 272, 200), NewLabel("B5 Other tax recovery deductions", 4, 293, 200), _
            NewLabel("(11) Total nontaxable", 4, 314, 200), NewLabel("(12) Subject to state tax", 4, 335, 200), _
            NewLabel("Column A", 208, -1, 85, "A"), NewLabel("Column B", 296, -1, 85, "A"), NewLabel("Column C", 384, -1, 85, "A"), _
            NewLabel("(10) Other deductions, explained:", 478, -1, 221), NewLabel("Other deductions, column A:", 478, 96, 221, "A"), _
            NewLabel("(15) Diesel fuel sales", 478, 166, 134), NewLabel("(70) Gasoline sales", 478, 187, 134), _
            NewLabel("(70) Gasoline, column A", 478, 208, 134), NewLabel("(72) Qualified, Section D", 478, 229, 134), _
            NewLabel("Rounding (line 9)", 478, 256, 134, "A")})
        ColumnA(Me.txt_SALETAX_LINE_1_A, Me.txt_SALETAX_LINE_2_A, Me.txt_SALETAX_LINE_50_A, Me.txt_SALETAX_LINE_51_A, Me.txt_SALETAX_LINE_52_A, Me.txt_SALETAX_LINE_53_A, Me.txt_SALETAX_LINE_54_A, Me.txt_SALETAX_LINE_55_A, Me.txt_SALETAX_LINE_90_A, Me.txt_SALETAX_LINE_56_A, Me.txt_SALETAX_LINE_62_A, Me.txt_SALETAX_LINE_57_A, Me.txt_SALETAX_LINE_58_A, Me.txt_SALETAX_LINE_59_A, Me.txtNonTax11_A, Me.txtTaxable12_A, _
            Me.txtC_LINE_1, Me.txtC_LINE_2, Me.txtC_LINE_50, Me.txtC_LINE_51, Me.txtC_LINE_52, Me.txtC_LINE_53, Me.txtC_LINE_54, Me.txtC_LINE_55, Me.txtC_LINE_90, Me.txt_SALETAX_LINE_56_C, Me.txt_SALETAX_LINE_62_C, Me.txt_SALETAX_LINE_57_C, Me.txt_SALETAX_LINE_58_C, Me.txt_SALETAX_LINE_59_C, Me.txtNonTax11_C, Me.txtTaxable12_C, _
            Me.txt_TAXRETURN_OTHER_A, Me.txt_TAXRETURN_ROUNDING)
        Me.Name = "WorkSheetSalesTax2"
        Me.Size = New System.Drawing.Size(1000, 360)
        Me.ResumeLayout(False)
    End Sub

    Friend WithEvents txt_SALETAX_LINE_1 As Janus.Windows.GridEX.EditControls.NumericEditBox
    Friend WithEvents txt_SALETAX_LINE_2 As Janus.Windows.GridEX.EditControls.NumericEditBox
    Friend WithEvents txt_SALETAX_LINE_50 As Janus.Windows.GridEX.EditControls.NumericEditBox
    Friend WithEvents txt_SALETAX_LINE_51 As Janus.Windows.GridEX.EditControls.NumericEditBox
    Friend WithEvents txt_SALETAX_LINE_52 As Janus.Windows.GridEX.EditControls.NumericEditBox
    Friend WithEvents txt_SALETAX_LINE_53 As Janus.Windows.GridEX.EditControls.NumericEditBox
    Friend WithEvents txt_SALETAX_LINE_54 As Janus.Windows.GridEX.EditControls.NumericEditBox
    Friend WithEvents txt_SALETAX_LINE_55 As Janus.Windows.GridEX.EditControls.NumericEditBox
    Friend WithEvents txt_SALETAX_LINE_90 As Janus.Windows.GridEX.EditControls.NumericEditBox
    Friend WithEvents txt_SALETAX_LINE_56 As Janus.Windows.GridEX.EditControls.NumericEditBox
    Friend WithEvents txt_SALETAX_LINE_62 As Janus.Windows.GridEX.EditControls.NumericEditBox
    Friend WithEvents txt_SALETAX_LINE_57 As Janus.Windows.GridEX.EditControls.NumericEditBox
    Friend WithEvents txt_SALETAX_LINE_58 As Janus.Windows.GridEX.EditControls.NumericEditBox
    Friend WithEvents txt_SALETAX_LINE_59 As Janus.Windows.GridEX.EditControls.NumericEditBox
    Friend WithEvents txtTotalNonTax_line11 As Janus.Windows.GridEX.EditControls.NumericEditBox
    Friend WithEvents txtTotalTaxable_Line12 As Janus.Windows.GridEX.EditControls.NumericEditBox
    Friend WithEvents txt_SALETAX_LINE_1_A As Janus.Windows.GridEX.EditControls.NumericEditBox
    Friend WithEvents txt_SALETAX_LINE_2_A As Janus.Windows.GridEX.EditControls.NumericEditBox
    Friend WithEvents txt_SALETAX_LINE_50_A As Janus.Windows.GridEX.EditControls.NumericEditBox
    Friend WithEvents txt_SALETAX_LINE_51_A As Janus.Windows.GridEX.EditControls.NumericEditBox
    Friend WithEvents txt_SALETAX_LINE_52_A As Janus.Windows.GridEX.EditControls.NumericEditBox
    Friend WithEvents txt_SALETAX_LINE_53_A As Janus.Windows.GridEX.EditControls.NumericEditBox
    Friend WithEvents txt_SALETAX_LINE_54_A As Janus.Windows.GridEX.EditControls.NumericEditBox
    Friend WithEvents txt_SALETAX_LINE_55_A As Janus.Windows.GridEX.EditControls.NumericEditBox
    Friend WithEvents txt_SALETAX_LINE_90_A As Janus.Windows.GridEX.EditControls.NumericEditBox
    Friend WithEvents txt_SALETAX_LINE_56_A As Janus.Windows.GridEX.EditControls.NumericEditBox
    Friend WithEvents txt_SALETAX_LINE_62_A As Janus.Windows.GridEX.EditControls.NumericEditBox
    Friend WithEvents txt_SALETAX_LINE_57_A As Janus.Windows.GridEX.EditControls.NumericEditBox
    Friend WithEvents txt_SALETAX_LINE_58_A As Janus.Windows.GridEX.EditControls.NumericEditBox
    Friend WithEvents txt_SALETAX_LINE_59_A As Janus.Windows.GridEX.EditControls.NumericEditBox
    Friend WithEvents txtNonTax11_A As Janus.Windows.GridEX.EditControls.NumericEditBox
    Friend WithEvents txtTaxable12_A As Janus.Windows.GridEX.EditControls.NumericEditBox
    Friend WithEvents txtC_LINE_1 As Janus.Windows.GridEX.EditControls.NumericEditBox
    Friend WithEvents txtC_LINE_2 As Janus.Windows.GridEX.EditControls.NumericEditBox
    Friend WithEvents txtC_LINE_50 As Janus.Windows.GridEX.EditControls.NumericEditBox
    Friend WithEvents txtC_LINE_51 As Janus.Windows.GridEX.EditControls.NumericEditBox
    Friend WithEvents txtC_LINE_52 As Janus.Windows.GridEX.EditControls.NumericEditBox
    Friend WithEvents txtC_LINE_53 As Janus.Windows.GridEX.EditControls.NumericEditBox
    Friend WithEvents txtC_LINE_54 As Janus.Windows.GridEX.EditControls.NumericEditBox
    Friend WithEvents txtC_LINE_55 As Janus.Windows.GridEX.EditControls.NumericEditBox
    Friend WithEvents txtC_LINE_90 As Janus.Windows.GridEX.EditControls.NumericEditBox
    Friend WithEvents txt_SALETAX_LINE_56_C As Janus.Windows.GridEX.EditControls.NumericEditBox
    Friend WithEvents txt_SALETAX_LINE_62_C As Janus.Windows.GridEX.EditControls.NumericEditBox
    Friend WithEvents txt_SALETAX_LINE_57_C As Janus.Windows.GridEX.EditControls.NumericEditBox
    Friend WithEvents txt_SALETAX_LINE_58_C As Janus.Windows.GridEX.EditControls.NumericEditBox
    Friend WithEvents txt_SALETAX_LINE_59_C As Janus.Windows.GridEX.EditControls.NumericEditBox
    Friend WithEvents txtNonTax11_C As Janus.Windows.GridEX.EditControls.NumericEditBox
    Friend WithEvents txtTaxable12_C As Janus.Windows.GridEX.EditControls.NumericEditBox
    Friend WithEvents txt_TAXRETURN_OTHER As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txt_TAXRETURN_OTHER_A As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txt_SALETAX_LINE_15 As Janus.Windows.GridEX.EditControls.NumericEditBox
    Friend WithEvents txt_SALETAX_LINE_70 As Janus.Windows.GridEX.EditControls.NumericEditBox
    Friend WithEvents txt_SALETAX_LINE_70_A As Janus.Windows.GridEX.EditControls.NumericEditBox
    Friend WithEvents txt_SALETAX_LINE_72 As Janus.Windows.GridEX.EditControls.NumericEditBox
    Friend WithEvents txt_TAXRETURN_ROUNDING As Janus.Windows.GridEX.EditControls.NumericEditBox
    Friend WithEvents chkCalcFrom12_2_1 As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents UIGBLastPeriodSaleTax3 As Janus.Windows.EditControls.UIGroupBox
    Friend WithEvents UIGBLastPeriodSaleTax4 As Janus.Windows.EditControls.UIGroupBox
End Class
