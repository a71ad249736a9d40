Imports System.Text.RegularExpressions

''' <summary>
''' The stand-in BOE e-file service (stubs/BoeService) from its build folder, listening on port
''' 8732 (the tests' BOEServiceUrl) for the tests of a class, and stopped after them.
''' </summary>
Public Class BoeServiceFixture
    Implements IDisposable

    ''' <summary>
    ''' The path climbs from the test build folder to the service's build output; Filing reads the
    ''' filings folder below it.
    ''' </summary>
    Public ReadOnly Folder As String = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "../../../../../stubs/BoeService/bin/Debug/net48"))
    Private oProcess As Diagnostics.Process

    Public Sub New()
        Start()
    End Sub

    ''' <summary>Starts the service and waits for the line it writes once it listens.</summary>
    Public Sub Start()
        ' The service runs under mono with the port as its argument, and its standard output is
        ' redirected so the next line can wait on it.
        oProcess = Diagnostics.Process.Start(New Diagnostics.ProcessStartInfo("mono", """" & Path.Combine(Folder, "BoeService.exe") & """ 8732") With {.UseShellExecute = False, .RedirectStandardOutput = True})
        ' The call blocks until the service writes its first line, so no test calls the service
        ' before it listens.
        oProcess.StandardOutput.ReadLine()
    End Sub

    Public Sub [Stop]()
        ' WaitForExit after Kill ensures the old process is gone before Start is called again, as
        ' WithTheServiceNotRunningTheUserIsTold does.
        oProcess.Kill()
        oProcess.WaitForExit()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        [Stop]()
    End Sub
End Class

''' <summary>
''' E-file through the worksheet's E-file commands, against the stand-in service.
''' </summary>
Public Class EFileTests
    Implements IClassFixture(Of BoeServiceFixture), IDisposable

    ''' <summary>
    ''' One fixture serves every test of the class, so a test that stops the service must start it
    ''' again.
    ''' </summary>
    Private ReadOnly oService As BoeServiceFixture

    Public Sub New(ByVal Service As BoeServiceFixture)
        oService = Service
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Each test opens the shared Worksheet, so it is disposed after every test and the next
        ' OpenWorksheet starts afresh.
        CloseWorksheet()
    End Sub

    ''' <summary>Chooses an E-file command and presses OK on the box it shows; gives its text.</summary>
    Private Function EFile(ByVal oWorksheet As RalbeRio.Worksheet, ByVal sKey As String) As String
        ' The answer is armed before the command because the result box is modal. ChooseCommand
        ' returns only after the timer has pressed OK, and LastMessage and LastMessageText then
        ' hold that box's title and text.
        AnswerMessageBox("OK")
        ChooseCommand(oWorksheet, sKey)
        Assert.Equal("California Sales and Use Tax System 2015", LastMessage)
        Return LastMessageText
    End Function

    ''' <summary>The filing that the service recorded under a confirmation ID given in sText.</summary>
    Private Function Filing(ByVal sText As String) As Xml.XmlDocument
        Dim oDoc As New Xml.XmlDocument
        ' Each accepted filing is read from filings\<ID>.xml, where the ID is the run of digits
        ' after "Confirmation ID: " in the message.
        oDoc.Load(Path.Combine(oService.Folder, "filings", Regex.Match(sText, "Confirmation ID: (\d+)").Groups(1).Value & ".xml"))
        Return oDoc
    End Function

    Private Function Value(ByVal oDoc As Xml.XmlDocument, ByVal sElement As String) As Decimal
        ' Only the first element of that name in the filing namespace is read, and it is parsed
        ' with the invariant culture so that a decimal point reads alike on any machine.
        Return Decimal.Parse(oDoc.GetElementsByTagName(sElement, "http://www.boe.ca.gov/ws/001")(0).InnerText, Globalization.CultureInfo.InvariantCulture)
    End Function

    <Theory>
    <InlineData("1", "Jan-Mar", "mnuForm401", "BOE-401-A for 2015-01-01 to 2015-03-31")>
    <InlineData("3", "Jan-Mar", "mnuForm401", "BOE-401-A for 2015-01-01 to 2015-03-31")>
    <InlineData("5", "CalendarYear", "mnuForm401-EZ", "BOE-401-EZ for 2015-01-01 to 2015-12-31")>
    <InlineData("2", "January", "mnuForm401-GS", "BOE-401-GS for 2015-01-01 to 2015-01-31")>
    <InlineData("2", "January", "mnuForm501-TK", "BOE-501-TK for 2015-01-01 to 2015-01-31")>
    <InlineData("3", "Jan-Mar", "mnu1stPrepaymentEfile", "BOE-1150 for 2015-01-01 to 2015-03-31")>
    Public Sub EFilesAComputedReturnOrPrepayment(ByVal sClientID As String, ByVal sPeriod As String, ByVal sKey As String, ByVal sAccepted As String)
        ' Each row gives a client, a period, the command key, and the form and dates named in the
        ' acceptance message.
        Dim sText As String = EFile(OpenWorksheet(sClientID, sPeriod), sKey)
        Assert.Contains("The " & sAccepted & " was accepted.", sText)
        ' The confirmation ID must be twelve digits, the same ID that Filing then uses as a file
        ' name.
        Assert.Matches("Confirmation ID: \d{12}", sText)
        Assert.NotNull(Filing(sText).DocumentElement)
    End Sub

    <Fact>
    Public Sub APrepaymentOfAWorksheetNotYetSavedIsFiledWithItsAmount()
        Dim oWorksheet As RalbeRio.Worksheet = OpenWorksheet("9", "Apr-Jun")
        ' The amount is typed but never saved, so a filed amount of 2500 shows that the command
        ' takes the box's current value.
        oWorksheet.txt_TAXRETURN_1STPREPAYMENT.Text = "2500"
        Assert.Equal(2500D, Value(Filing(EFile(oWorksheet, "mnu1stPrepaymentEfile")), "Amount"))
    End Sub

    <Fact>
    Public Sub TheListedDeductionsAddUpToTheTotal()
        Dim oWorksheet As RalbeRio.Worksheet = OpenWorksheet("1", "Oct-Dec")
        Dim oSheet As RalbeRio.WorkSheetSalesTax2 = RalbeRio.Worksheet.WorkSheetSalesTax2
        oSheet.txt_SALETAX_LINE_1.Text = "20000"
        oSheet.txt_SALETAX_LINE_54.Text = "1000"
        oSheet.txt_SALETAX_LINE_90.Text = "3000"
        oSheet.txt_SALETAX_LINE_56.Text = "2000"
        Dim oFiling As Xml.XmlDocument = Filing(EFile(oWorksheet, "mnuForm401"))
        Dim dListed As Decimal = 0
        ' Every Deduction and OtherDeduction element is summed, not just the first one that Value
        ' reads.
        For Each sElement As String In {"Deduction", "OtherDeduction"}
            For Each oNode As Xml.XmlNode In oFiling.GetElementsByTagName(sElement, "http://www.boe.ca.gov/ws/001")
                dListed += Decimal.Parse(oNode.InnerText, Globalization.CultureInfo.InvariantCulture)
            Next
        Next
        Assert.Equal(6000D, Value(oFiling, "TotalDeductions"))
        Assert.Equal(6000D, dListed)
    End Sub

    <Fact>
    Public Sub AFilingTheServiceRefusesShowsItsErrors()
        ' This client and period give a filing that the service refuses, so the message carries
        ' the service's error and no confirmation.
        Dim sText As String = EFile(OpenWorksheet("1", "January"), "mnuForm401")
        Assert.Contains("The filing was not accepted.", sText)
        Assert.Contains("Error 1004: The period 2015-01-01 to 2015-01-31 is not open for filing for account SR AS 100 234567.", sText)
        Assert.DoesNotContain("Confirmation ID", sText)
    End Sub

    <Fact>
    Public Sub WithTheServiceNotRunningTheUserIsTold()
        ' The service is stopped for this test only; Finally starts it again so that later tests
        ' of the class find it listening.
        oService.Stop()
        Try
            Dim sText As String = EFile(OpenWorksheet("1", "Jan-Mar"), "mnuForm401")
            Assert.Contains("The BOE e-file service (http://127.0.0.1:8732/efile) could not be reached", sText)
        Finally
            oService.Start()
        End Try
    End Sub

    <Fact>
    Public Sub TheFilingCarriesThePaperFormsValues()
        Dim oWorksheet As RalbeRio.Worksheet = OpenWorksheet("1", "Jan-Mar")
        Dim oFiling As Xml.XmlDocument = Filing(EFile(oWorksheet, "mnuForm401"))
        ' The viewer watcher is armed before the click, because the print button opens the viewer
        ' and ShownPdf is set only when the timer finds it.
        CloseNextPdfViewer()
        oWorksheet.UiButton4.PerformClick()
        Dim oFields As Dictionary(Of String, String) = ReadPdfFields(ShownPdf)
        ' Each pair is a PDF field name and the filing element that must carry the same amount.
        For Each sPair As String In {"f1 TotalSales", "f3 TotalSalesAndPurchases", "f12 TransactionsSubjectToStateTax", "f19 TotalTax", "f26 TotalAmountDue"}
            Dim aPair() As String = sPair.Split(" "c)
            Assert.Equal(Decimal.Parse(oFields(aPair(0)), Globalization.CultureInfo.InvariantCulture), Value(oFiling, aPair(1)))
        Next
        ' A nonzero tax keeps the comparison from passing on a return of all zeros.
        Assert.NotEqual(0D, Value(oFiling, "TotalTax"))
    End Sub

    <Fact>
    Public Sub TheProxysAsyncCallsRaiseTheirCompletedEvents()
        Dim oProxy As New RalbeRio.gov.ca.boe.testefile.SUTEFileService
        Dim sEcho As String = Nothing, sForm As String = Nothing
        ' Each handler stores the value its completed event carries, and the loop below waits
        ' until both values are set.
        AddHandler oProxy.echoCompleted, Sub(s, e) sEcho = e.EchoResponse.Value
        AddHandler oProxy.getFilingPeriodCompleted, Sub(s, e) sForm = e.FilingPeriodResponse.RequestedPeriod.FormID
        ' Two calls outstanding at once: each has its own user state.
        oProxy.echoAsync(New RalbeRio.gov.ca.boe.testefile.EchoRequest With {.Value = "hello"}, "echo")
        oProxy.getFilingPeriodAsync(New RalbeRio.gov.ca.boe.testefile.FilingPeriodRequest With {.AccountNumber = "SR BY 104-678901", .TaxPeriodBeginDate = "2015-01-01", .TaxPeriodEndDate = "2015-12-31"}, "period")
        Dim dEnd As Date = Now.AddSeconds(20)
        ' Application.DoEvents pumps the message queue so that completed events posted to it can
        ' be raised on this thread. The loop gives up after 20 seconds, and the asserts then fail
        ' on Nothing.
        Do While (sEcho Is Nothing Or sForm Is Nothing) And Now < dEnd
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Loop
        Assert.Equal("hello", sEcho)
        Assert.Equal("BOE-401-EZ", sForm)
    End Sub

End Class
