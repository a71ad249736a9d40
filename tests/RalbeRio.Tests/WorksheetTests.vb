''' <summary>
''' The worksheet's core jobs, through the Worksheet as the main window opens it.
''' </summary>
Public Class WorksheetTests
    Implements IDisposable

    ''' <summary>
    ''' Database helper from the main form, used to read TAXRETURN and SALETAX rows directly so each
    ''' test checks what the worksheet actually stored, not just what it displays.
    ''' </summary>
    Private ReadOnly oDBTools As RalbeRio.CDBTools = StartMainForm().oDBTools

    ''' <summary>
    ''' xUnit makes a new instance for each test and disposes it afterwards, so this closes any
    ''' worksheet a test leaves open and the next test starts with a fresh one.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        CloseWorksheet()
    End Sub

    Private Function Line1() As Janus.Windows.GridEX.EditControls.NumericEditBox
        Return RalbeRio.Worksheet.WorkSheetSalesTax2.txt_SALETAX_LINE_1
    End Function

    <Fact>
    Public Sub OpensTheSavedReturnOrANewOne()
        Dim oWorksheet As RalbeRio.Worksheet = OpenWorksheet("1", "Jan-Mar")
        Assert.Equal("Golden Poppy Cafe", oWorksheet.txt_CLIENT_BUSINESS_NAME.Text)
        Assert.Equal(120000D, CDec(Line1.Value))
        Assert.Equal("1", oWorksheet.strTAX_RETURN_ID)
        ' Closed before reopening because Line1 and the worksheet fields would otherwise still
        ' show the first period.
        CloseWorksheet()
        oWorksheet = OpenWorksheet("1", "July")
        Assert.Equal("", oWorksheet.strTAX_RETURN_ID)
        Assert.Equal(0D, CDec(Line1.Value))
    End Sub

    ''' <summary>
    ''' Each row lists the expected visibility of tab pages 0 to 7; for client 2 in January, only
    ''' pages 0, 1, 5 and 7 are shown.
    ''' </summary>
    <Theory>
    <InlineData("1", "Jan-Mar", "True,False,True,False,True,False,True,True")>
    <InlineData("2", "January", "True,True,False,False,False,True,False,True")>
    <InlineData("3", "Jan-Mar", "True,False,True,True,True,False,True,True")>
    <InlineData("5", "CalendarYear", "True,False,False,False,False,False,False,True")>
    Public Sub TheFormLetterPicksTheTabs(ByVal sClientID As String, ByVal sPeriod As String, ByVal sTabs As String)
        Dim oWorksheet As RalbeRio.Worksheet = OpenWorksheet(sClientID, sPeriod)
        ' Boolean.ToString gives "True" or "False", so the joined text compares directly with the
        ' InlineData string.
        Assert.Equal(sTabs, String.Join(",", Enumerable.Range(0, 8).Select(Function(i) oWorksheet.TabWorkSheet.TabPages(i).TabVisible)))
    End Sub

    <Fact>
    Public Sub SaveInsertsANewReturnOnceThenUpdatesIt()
        Dim oWorksheet As RalbeRio.Worksheet = OpenWorksheet("9", "Jan-Mar")
        Line1.Text = "5000"
        oWorksheet.UGB_PAYMENT_OPTION_1ST_2.Checked = True
        oWorksheet.cmdSave.PerformClick()
        ' Checking the second option button is expected to be stored as the code "2".
        Assert.Equal("2", oDBTools.LoadToDataRow("TAXRETURN", "PAYMENT_OPTION_1ST", "CLIENT_ID=9 and PERIOD_ID='Jan-Mar'")(0))
        Line1.Text = "6000"
        oWorksheet.cmdSave.PerformClick()
        ' The join on TAX_RETURN_ID finds every SALETAX row for the return, so a count of one
        ' shows the second save updated the row instead of inserting another.
        Dim dt As DataTable = oDBTools.LoadToDataset("TAXRETURN, SALETAX", "SALETAX.LINE_1", "TAXRETURN.TAX_RETURN_ID=SALETAX.TAX_RETURN_ID and CLIENT_ID=9 and PERIOD_ID='Jan-Mar'").Tables(0)
        Assert.Equal(1, dt.Rows.Count)
        Assert.Equal(6000.0, CDbl(dt.Rows(0)(0)))
        CloseWorksheet()
        ' Reopening shows that the saved 6000 is read back from the database.
        OpenWorksheet("9", "Jan-Mar")
        Assert.Equal(6000D, CDec(Line1.Value))
    End Sub

    <Fact>
    Public Sub HeaderAndSignedDatesAreSavedByTheTitleBarSave()
        Dim oWorksheet As RalbeRio.Worksheet = OpenWorksheet("1", "Oct-Dec")
        oWorksheet.msk_TAXRETURN_PERIOD_FOR_FROM.Text = "10/01/2015"
        oWorksheet.msk_TAXRETURN_PERIOD_FOR_TO.Text = "12/31/2015"
        oWorksheet.txt_TAXRETURN_SUB_ZIPCODE.Text = "9876"
        oWorksheet.msk_TAXRETURN_SIGNER_DATE_401.Text = "01/15/2016"
        ' UiButton3 is the title-bar save, which must also store the period dates, ZIP code and
        ' signer date as text.
        oWorksheet.UiButton3.PerformClick()
        Assert.Equal({"10/01/2015", "12/31/2015", "9876", "01/15/2016"}, oDBTools.LoadToDataRow("TAXRETURN", "PERIOD_FOR_FROM, PERIOD_FOR_TO, SUB_ZIPCODE, SIGNER_DATE_401", "CLIENT_ID=1 and PERIOD_ID='Oct-Dec'").ItemArray)
        CloseWorksheet()
        oWorksheet = OpenWorksheet("1", "Oct-Dec")
        Assert.Equal("01/15/2016", oWorksheet.msk_TAXRETURN_SIGNER_DATE_401.Text)
        ' The edit marks the worksheet as changed, so closing prompts; answering No closes without
        ' saving 9877.
        oWorksheet.txt_TAXRETURN_SUB_ZIPCODE.Text = "9877"
        LastMessage = ""
        AnswerMessageBox("No")
        oWorksheet.cmdClose.PerformClick()
        Assert.Equal("California Sales and Use Tax System 2015", LastMessage)
    End Sub

    <Fact>
    Public Sub ClearDeletesTheReturnOnlyWhenConfirmed()
        Dim oWorksheet As RalbeRio.Worksheet = OpenWorksheet("4", "February")
        Line1.Text = "700"
        oWorksheet.cmdSave.PerformClick()
        ' With No, Clear must keep the saved return in the database.
        AnswerMessageBox("No")
        oWorksheet.cmdClear.PerformClick()
        Assert.NotNull(oDBTools.LoadToDataRow("TAXRETURN", "*", "CLIENT_ID=4 and PERIOD_ID='February'"))
        AnswerMessageBox("Yes")
        oWorksheet.UiButton2.PerformClick()
        Assert.Null(oDBTools.LoadToDataRow("TAXRETURN", "*", "CLIENT_ID=4 and PERIOD_ID='February'"))
        Assert.Equal(0D, CDec(Line1.Value))
    End Sub

    <Fact>
    Public Sub CloseAsksToSaveOnlyAChangedWorksheet()
        Dim oWorksheet As RalbeRio.Worksheet = OpenWorksheet("4", "March")
        ' LastMessage is emptied first, so if it is still empty after closing, no save prompt
        ' appeared for the unchanged worksheet.
        LastMessage = ""
        oWorksheet.cmdClose.PerformClick()
        ' Or evaluates both sides and accepts a form that is either disposed or only hidden.
        Assert.True(oWorksheet.IsDisposed Or Not oWorksheet.Visible)
        Assert.Equal("", LastMessage)
        oWorksheet = OpenWorksheet("4", "March")
        Line1.Text = "900"
        ' Answering Yes to the prompt saves the 900 before closing.
        AnswerMessageBox("Yes")
        oWorksheet.cmdClose.PerformClick()
        Assert.Equal("California Sales and Use Tax System 2015", LastMessage)
        Assert.Equal(900.0, CDbl(oDBTools.LoadToDataRow("TAXRETURN, SALETAX", "LINE_1", "TAXRETURN.TAX_RETURN_ID=SALETAX.TAX_RETURN_ID and CLIENT_ID=4 and PERIOD_ID='March'")(0)))
    End Sub

    <Fact>
    Public Sub LocationsAndNextClientLoadTheirOwnSales()
        ' Client 3 has two locations; the first shows 80000 and the second, location 5, shows
        ' 40000.
        Dim oWorksheet As RalbeRio.Worksheet = OpenWorksheet("3", "Jan-Mar")
        Assert.Equal(2, oWorksheet.cmbLocation.Items.Count)
        Assert.Equal(80000D, CDec(Line1.Value))
        oWorksheet.cmbLocation.SelectedIndex = 1
        Assert.Equal("5", oWorksheet.strLOCATION_ID)
        Assert.Equal(40000D, CDec(Line1.Value))
        ' Picking the next client reloads the worksheet for client 1 and also moves the main
        ' form's current client.
        oWorksheet.cmbNextClient.SelectedValue = "1"
        Assert.Equal("Golden Poppy Cafe", oWorksheet.txt_CLIENT_BUSINESS_NAME.Text)
        Assert.Equal(120000D, CDec(Line1.Value))
        Assert.Equal("1", StartMainForm().oClients.CurrentClientID)
    End Sub

    <Fact>
    Public Sub LastPeriodShowsTheLatestEarlierReturn()
        Dim oWorksheet As RalbeRio.Worksheet = OpenWorksheet("1", "Apr-Jun")
        Assert.True(oWorksheet.chkLastPeriodSaleTax.Visible)
        oWorksheet.chkLastPeriodSaleTax.Checked = True
        Dim oGroup As Control = RalbeRio.Worksheet.WorkSheetSalesTax1.UIGBLastPeriodSaleTax1
        Assert.True(oGroup.Visible)
        ' The group has its own control named txt_SALETAX_LINE_1, so it is looked up by name in
        ' the group's Controls.
        Assert.Equal(120000D, CDec(CType(oGroup.Controls("txt_SALETAX_LINE_1"), Janus.Windows.GridEX.EditControls.NumericEditBox).Value))
        Assert.Equal(0D, CDec(Line1.Value))
    End Sub

    <Fact>
    Public Sub HelpPanelsOpenAndClose()
        Dim oWorksheet As RalbeRio.Worksheet = OpenWorksheet("1", "Jan-Mar")
        oWorksheet.cmdHelpEFilingReport.PerformClick()
        Assert.True(oWorksheet.fraHelpEFilingReport.Visible)
        oWorksheet.cmdCloseHelpEFilingReport.PerformClick()
        Assert.False(oWorksheet.fraHelpEFilingReport.Visible)
        oWorksheet.cmdHelpEnterData.PerformClick()
        Assert.True(oWorksheet.fraHelpEnterData.Visible)
        oWorksheet.cmdHelpEnterDataClose.PerformClick()
        Assert.False(oWorksheet.fraHelpEnterData.Visible)
    End Sub

    <Fact>
    Public Sub SalesOfEverySubOutletAreSummedForTheForms()
        Dim oWorksheet As RalbeRio.Worksheet = OpenWorksheet("3", "Jan-Mar")
        oWorksheet.cmdViewTax.PerformClick()
        ' LINE01 is the sum over both locations: 80000 + 40000 = 120000.
        Assert.Equal(120000.0, CDbl(oWorksheet.oMainWorkSheet.SaleTax("LINE01")))
        Assert.Equal(5000.0, CDbl(oWorksheet.oMainWorkSheet.SaleTax("LINE50")))
    End Sub

End Class
