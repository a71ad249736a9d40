<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class AddFuelSeller
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then components.Dispose()
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    'The boxes are named for the FUELSELLER columns they hold.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.txt_FUELSELLER_FUELSALE_NAME = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txt_FUELSELLER_ACCOUNT = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txt_FUELSELLER_FUEL_PUR = WorkSheetSalesTax2.NewAmount("txt_FUELSELLER_FUEL_PUR", 130, 84)
        Me.txt_FUELSELLER_DIESEL_PUR = WorkSheetSalesTax2.NewAmount("txt_FUELSELLER_DIESEL_PUR", 130, 108)
        Me.txt_FUELSELLER_AIRCRAFTJET_PUR = WorkSheetSalesTax2.NewAmount("txt_FUELSELLER_AIRCRAFTJET_PUR", 130, 132)
        Me.txt_FUELSELLER_FUEL_PAID = WorkSheetSalesTax2.NewAmount("txt_FUELSELLER_FUEL_PAID", 230, 84)
        Me.txt_FUELSELLER_DIESEL_PAID = WorkSheetSalesTax2.NewAmount("txt_FUELSELLER_DIESEL_PAID", 230, 108)
        Me.txt_FUELSELLER_AIRCRAFTJET_PAID = WorkSheetSalesTax2.NewAmount("txt_FUELSELLER_AIRCRAFTJET_PAID", 230, 132)
        Me.cmdOK = New Janus.Windows.EditControls.UIButton
        Me.cmdCancel = New Janus.Windows.EditControls.UIButton
        Me.SuspendLayout()
        '
        'txt_FUELSELLER_FUELSALE_NAME
        '
        Me.txt_FUELSELLER_FUELSALE_NAME.Location = New System.Drawing.Point(130, 12)
        Me.txt_FUELSELLER_FUELSALE_NAME.Name = "txt_FUELSELLER_FUELSALE_NAME"
        Me.txt_FUELSELLER_FUELSALE_NAME.Size = New System.Drawing.Size(185, 20)
        '
        'txt_FUELSELLER_ACCOUNT
        '
        Me.txt_FUELSELLER_ACCOUNT.Location = New System.Drawing.Point(130, 36)
        Me.txt_FUELSELLER_ACCOUNT.Name = "txt_FUELSELLER_ACCOUNT"
        Me.txt_FUELSELLER_ACCOUNT.Size = New System.Drawing.Size(185, 20)
        '
        'cmdOK
        '
        Me.cmdOK.Location = New System.Drawing.Point(150, 166)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Size = New System.Drawing.Size(80, 24)
        Me.cmdOK.Text = "OK"
        Me.cmdOK.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
        '
        'cmdCancel
        '
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Location = New System.Drawing.Point(235, 166)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(80, 24)
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
        '
        'AddFuelSeller
        '
        Me.AcceptButton = Me.cmdOK
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(330, 202)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.txt_FUELSELLER_FUELSALE_NAME, Me.txt_FUELSELLER_ACCOUNT, _
            Me.txt_FUELSELLER_FUEL_PUR, Me.txt_FUELSELLER_FUEL_PAID, Me.txt_FUELSELLER_DIESEL_PUR, Me.txt_FUELSELLER_DIESEL_PAID, Me.txt_FUELSELLER_AIRCRAFTJET_PUR, Me.txt_FUELSELLER_AIRCRAFTJET_PAID, Me.cmdOK, Me.cmdCancel, _
            WorkSheetSalesTax2.NewLabel("Supplier name", 12, 12, 115), WorkSheetSalesTax2.NewLabel("Account number", 12, 36, 115), _
            WorkSheetSalesTax2.NewLabel("Gallons", 130, 64, 98), WorkSheetSalesTax2.NewLabel("Tax paid", 230, 64, 85), _
            WorkSheetSalesTax2.NewLabel("Gasoline", 12, 84, 115), WorkSheetSalesTax2.NewLabel("Diesel fuel", 12, 108, 115), _
            WorkSheetSalesTax2.NewLabel("Aircraft jet fuel", 12, 132, 115)})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "AddFuelSeller"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Fuel Supplier"
        Me.ResumeLayout(False)
    End Sub

    Friend WithEvents txt_FUELSELLER_FUELSALE_NAME As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txt_FUELSELLER_ACCOUNT As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txt_FUELSELLER_FUEL_PUR As Janus.Windows.GridEX.EditControls.NumericEditBox
    Friend WithEvents txt_FUELSELLER_DIESEL_PUR As Janus.Windows.GridEX.EditControls.NumericEditBox
    Friend WithEvents txt_FUELSELLER_AIRCRAFTJET_PUR As Janus.Windows.GridEX.EditControls.NumericEditBox
    Friend WithEvents txt_FUELSELLER_FUEL_PAID As Janus.Windows.GridEX.EditControls.NumericEditBox
    Friend WithEvents txt_FUELSELLER_DIESEL_PAID As Janus.Windows.GridEX.EditControls.NumericEditBox
    Friend WithEvents txt_FUELSELLER_AIRCRAFTJET_PAID As Janus.Windows.GridEX.EditControls.NumericEditBox
    Friend WithEvents cmdOK As Janus.Windows.EditControls.UIButton
    Friend WithEvents cmdCancel As Janus.Windows.EditControls.UIButton
End Class
