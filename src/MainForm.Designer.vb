<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class MainForm
    Inherits System.Windows.Forms.Form

    Friend WithEvents lbClient As System.Windows.Forms.Label
    Friend WithEvents lbPeriod As System.Windows.Forms.Label
    Friend WithEvents lstClient As System.Windows.Forms.ListBox
    Friend WithEvents lstPeriod As System.Windows.Forms.ListBox
    Friend WithEvents cmdWorksheet As System.Windows.Forms.Button
    Friend WithEvents cmdCalculator As System.Windows.Forms.Button
    Friend WithEvents cmdExit As System.Windows.Forms.Button

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.lbClient = New System.Windows.Forms.Label
        Me.lbPeriod = New System.Windows.Forms.Label
        Me.lstClient = New System.Windows.Forms.ListBox
        Me.lstPeriod = New System.Windows.Forms.ListBox
        Me.cmdWorksheet = New System.Windows.Forms.Button
        Me.cmdCalculator = New System.Windows.Forms.Button
        Me.cmdExit = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'lbClient
        '
        Me.lbClient.Location = New System.Drawing.Point(12, 9)
        Me.lbClient.Size = New System.Drawing.Size(300, 18)
        Me.lbClient.Text = "Client"
        '
        'lstClient
        '
        Me.lstClient.Location = New System.Drawing.Point(12, 30)
        Me.lstClient.Name = "lstClient"
        Me.lstClient.Size = New System.Drawing.Size(330, 290)
        '
        'lbPeriod
        '
        Me.lbPeriod.Location = New System.Drawing.Point(354, 9)
        Me.lbPeriod.Size = New System.Drawing.Size(200, 18)
        Me.lbPeriod.Text = "Period"
        '
        'lstPeriod
        '
        Me.lstPeriod.Location = New System.Drawing.Point(354, 30)
        Me.lstPeriod.Name = "lstPeriod"
        Me.lstPeriod.Size = New System.Drawing.Size(200, 290)
        '
        'cmdWorksheet
        '
        Me.cmdWorksheet.Location = New System.Drawing.Point(12, 332)
        Me.cmdWorksheet.Name = "cmdWorksheet"
        Me.cmdWorksheet.Size = New System.Drawing.Size(180, 28)
        Me.cmdWorksheet.Text = "Sales Tax Worksheet"
        '
        'cmdCalculator
        '
        Me.cmdCalculator.Location = New System.Drawing.Point(200, 332)
        Me.cmdCalculator.Name = "cmdCalculator"
        Me.cmdCalculator.Size = New System.Drawing.Size(220, 28)
        Me.cmdCalculator.Text = "Quick Sales Tax Calculator"
        '
        'cmdExit
        '
        Me.cmdExit.Location = New System.Drawing.Point(474, 332)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.Size = New System.Drawing.Size(80, 28)
        Me.cmdExit.Text = "Exit"
        '
        'MainForm
        '
        Me.ClientSize = New System.Drawing.Size(566, 372)
        Me.Controls.Add(Me.lbClient)
        Me.Controls.Add(Me.lstClient)
        Me.Controls.Add(Me.lbPeriod)
        Me.Controls.Add(Me.lstPeriod)
        Me.Controls.Add(Me.cmdWorksheet)
        Me.Controls.Add(Me.cmdCalculator)
        Me.Controls.Add(Me.cmdExit)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "MainForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "California Sales and Use Tax System 2015"
        Me.ResumeLayout(False)
    End Sub

End Class
