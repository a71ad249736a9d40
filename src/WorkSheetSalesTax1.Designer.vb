<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class WorkSheetSalesTax1
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then components.Dispose()
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    'The rounding box sits directly on the control so that the tab page binds it; the last-period
    'boxes sit inside their groups.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.txt_TAXRETURN_ROUNDING = WorkSheetSalesTax2.NewAmount("txt_TAXRETURN_ROUNDING", 150, 2)
        Me.UIGBLastPeriodSaleTax1 = New Janus.Windows.EditControls.UIGroupBox
        Me.UIGBLastPeriodSaleTax2 = New Janus.Windows.EditControls.UIGroupBox
        Me.SuspendLayout()
        '
        'UIGBLastPeriodSaleTax1
        '
        Me.UIGBLastPeriodSaleTax1.Location = New System.Drawing.Point(0, 30)
        Me.UIGBLastPeriodSaleTax1.Name = "UIGBLastPeriodSaleTax1"
        Me.UIGBLastPeriodSaleTax1.Size = New System.Drawing.Size(143, 192)
        Me.UIGBLastPeriodSaleTax1.Text = "Last period"
        Me.UIGBLastPeriodSaleTax1.Visible = False
        WorkSheetSalesTax2.FillLastPeriodGroup(Me.UIGBLastPeriodSaleTax1, "1|LINE_1", "2|LINE_2", "4|LINE_50", "5|LINE_51", "6|LINE_52", "7|LINE_53", "8|LINE_54", "9|LINE_55")
        '
        'UIGBLastPeriodSaleTax2
        '
        Me.UIGBLastPeriodSaleTax2.Location = New System.Drawing.Point(147, 30)
        Me.UIGBLastPeriodSaleTax2.Name = "UIGBLastPeriodSaleTax2"
        Me.UIGBLastPeriodSaleTax2.Size = New System.Drawing.Size(143, 213)
        Me.UIGBLastPeriodSaleTax2.Text = "Last period"
        Me.UIGBLastPeriodSaleTax2.Visible = False
        WorkSheetSalesTax2.FillLastPeriodGroup(Me.UIGBLastPeriodSaleTax2, "10|LINE_90", "B1|LINE_56", "B2|LINE_62", "B3|LINE_57", "B4|LINE_58", "B5|LINE_59", "15|LINE_15", "70|LINE_70", "72|LINE_72")
        '
        'WorkSheetSalesTax1
        '
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.txt_TAXRETURN_ROUNDING, Me.UIGBLastPeriodSaleTax1, Me.UIGBLastPeriodSaleTax2, _
            WorkSheetSalesTax2.NewLabel("Rounding (line 9)", 4, 2, 140)})
        Me.Name = "WorkSheetSalesTax1"
        Me.Size = New System.Drawing.Size(294, 360)
        Me.ResumeLayout(False)
    End Sub

    Friend WithEvents txt_TAXRETURN_ROUNDING As Janus.Windows.GridEX.EditControls.NumericEditBox
    Friend WithEvents UIGBLastPeriodSaleTax1 As Janus.Windows.EditControls.UIGroupBox
    Friend WithEvents UIGBLastPeriodSaleTax2 As Janus.Windows.EditControls.UIGroupBox
End Class
