''' <summary>
''' The program's main window: the clients and periods of the data file, and the way into the
''' worksheet and the Quick Sales Tax Calculator.
''' </summary>
Public Class MainForm
    Public oDBTools As CDBTools
    Public oClients As CClients

    Public Sub New()
        ' The figures are US dollars and dates, as the code writes and reads them.
        Globalization.CultureInfo.DefaultThreadCurrentCulture = Globalization.CultureInfo.GetCultureInfo("en-US")
        Threading.Thread.CurrentThread.CurrentCulture = Globalization.CultureInfo.DefaultThreadCurrentCulture
        InitializeComponent()
        Dim sDataFile As String = Configuration.ConfigurationManager.AppSettings("DataFile")
        oDBTools = New CDBTools(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, sDataFile))
        oClients = New CClients(oDBTools)
    End Sub

    ''' <summary>The QUARTER_ID that the PERIOD row of a period holds.</summary>
    Public Shared Function GetQUARTER_ID(ByVal Period As String) As String
        Dim oRow As DataRow = My.Forms.MainForm.oDBTools.LoadToDataRow("PERIOD", "QUARTER_ID", "PERIOD_ID=@p0", Period & "")
        Return If(oRow Is Nothing, "", oRow(0) & "")
    End Function

    Private Sub MainForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        lstClient.DisplayMember = "BUSINESS_NAME"
        lstClient.ValueMember = "CLIENT_ID"
        lstClient.DataSource = oDBTools.LoadToDataset("CLIENT", "CLIENT_ID, BUSINESS_NAME", "1=1 order by BUSINESS_NAME").Tables(0)
        lstPeriod.DisplayMember = "PERIOD_ID"
        lstPeriod.ValueMember = "PERIOD_ID"
        lstPeriod.DataSource = oDBTools.LoadToDataset("PERIOD", "PERIOD_ID", "1=1 order by NUM_MONTH").Tables(0)
    End Sub

    Private Sub cmdWorksheet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdWorksheet.Click
        If lstClient.SelectedValue Is Nothing Or lstPeriod.SelectedValue Is Nothing Then Exit Sub
        Worksheet.oClient = oClients(lstClient.SelectedValue)
        Worksheet.Period = lstPeriod.SelectedValue
        Worksheet.ShowDialog()
        Worksheet.Dispose()
        ' The worksheet's calculator goes with it, to be built anew for the next one.
        My.Forms.frmSalesTaxCalculator = Nothing
        Worksheet.isCalcLoad = False
    End Sub

    ''' <summary>The Quick Sales Tax Calculator, on its own; it reads the shared sales sheet.</summary>
    Private Sub cmdCalculator_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCalculator.Click
        If Worksheet.WorkSheetSalesTax2 Is Nothing Then Worksheet.WorkSheetSalesTax2 = New WorkSheetSalesTax2
        frmSalesTaxCalculator.isMainForm = True
        frmSalesTaxCalculator.ShowDialog()
        frmSalesTaxCalculator.Dispose()
    End Sub

    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.Click
        Me.Close()
    End Sub

End Class
