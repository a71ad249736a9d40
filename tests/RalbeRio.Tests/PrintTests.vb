''' <summary>
''' The tax return, prepayment forms and e-filing report, as the worksheet's buttons and menus
''' make and show them.
''' </summary>
Public Class PrintTests
    Implements IDisposable

    ''' <summary>
    ''' This shares the run's connection, so LINE_19 is read from the same data file the worksheet
    ''' uses.
    ''' </summary>
    Private ReadOnly oDBTools As RalbeRio.CDBTools = StartMainForm().oDBTools

    Public Sub Dispose() Implements IDisposable.Dispose
        CloseWorksheet()
    End Sub

    <Fact>
    Public Sub ViewPrintFillsTheClientsOwnFormAndKeepsLine19()
        Dim oWorksheet As RalbeRio.Worksheet = OpenWorksheet("1", "Jan-Mar")
        ' The watcher is armed before the click; its timer finds the viewer that the button opens,
        ' records its file in ShownPdf and closes it.
        CloseNextPdfViewer()
        oWorksheet.UiButton4.PerformClick()
        Dim oFields As Dictionary(Of String, String) = ReadPdfFields(ShownPdf)
        Assert.Equal("Golden Poppy Cafe", oFields("BusinessName"))
        Assert.Equal("121,500.00", oFields("f3"))
        Assert.Equal(oFields("f19").Replace(",", ""), oDBTools.LoadToDataRow("TAXRETURN", "LINE_19", "TAX_RETURN_ID=1")(0).ToString & ".00")
        ' Printing is no change of the worksheet: Close asks nothing.
        oWorksheet.cmdClose.PerformClick()
        ' Either outcome passes: the worksheet may be disposed or only hidden.
        Assert.True(oWorksheet.IsDisposed Or Not oWorksheet.Visible)
    End Sub

    <Fact>
    Public Sub PrepaymentsReachTheReturnFromAnyTabAndABlankBoxHoldsZero()
        Dim oWorksheet As RalbeRio.Worksheet = OpenWorksheet("3", "Jan-Mar")
        ' A tab other than the first is selected, so the prepayment must reach the printed return
        ' from there.
        oWorksheet.TabWorkSheet.SelectedIndex = 2
        CloseNextPdfViewer()
        oWorksheet.UiButton4.PerformClick()
        Assert.Equal("6,000.00", ReadPdfFields(ShownPdf)("f22"))
        CloseWorksheet()
        oWorksheet = OpenWorksheet("5", "CalendarYear")
        oWorksheet.txt_TAXRETURN_1STPREPAYMENT.Text = ""
        ' Raising OnLeave runs the box's leave handling, after which the blank entry prints as
        ' 0.00.
        Raise(oWorksheet.txt_TAXRETURN_1STPREPAYMENT, "OnLeave")
        CloseNextPdfViewer()
        oWorksheet.UiButton4.PerformClick()
        Assert.Equal("0.00", ReadPdfFields(ShownPdf)("f14"))
    End Sub

    <Theory>
    <InlineData("5", "CalendarYear", "mnuForm401-EZPaperForm", "BusinessName", "Redwood Books")>
    <InlineData("2", "January", "mnuForm401-GSPaperForm", "f70C", "3,600.00")>
    <InlineData("2", "January", "mnuForm501-TKPaperForm", "Account1234", "TK ET 44 012345")>
    <InlineData("4", "May", "mnuForm401PaperForm", "MultiDistrict", "M")>
    <InlineData("3", "Jan-Mar", "mnu1stPrepaymentPaperForm", "f1", "3,000.00")>
    Public Sub EachPaperFormOfTheMenusOpensFilled(ByVal sClientID As String, ByVal sPeriod As String, ByVal sKey As String, ByVal sField As String, ByVal sValue As String)
        Dim oWorksheet As RalbeRio.Worksheet = OpenWorksheet(sClientID, sPeriod)
        ' The tax view is opened first, and then the menu command shows the paper form; each row
        ' names one field and its expected value.
        oWorksheet.cmdViewTax.PerformClick()
        CloseNextPdfViewer()
        ChooseCommand(oWorksheet, sKey)
        Assert.Equal(sValue, ReadPdfFields(ShownPdf)(sField))
    End Sub

    <Fact>
    Public Sub Line9ThatDisagreesWithLine19AsksFirst()
        Dim oWorksheet As RalbeRio.Worksheet = OpenWorksheet("7", "January")
        RalbeRio.Worksheet.WorkSheetSalesTax2.txt_SALETAX_LINE_1.Text = "10000"
        RalbeRio.Worksheet.WorkSheetSalesTax2.txt_SALETAX_LINE_55.Text = "100"
        oWorksheet.cmdSave.PerformClick()
        CloseNextPdfViewer()
        ' Cancel on the Notice box stops the print, so no viewer opens and ShownPdf keeps the
        ' empty value that CloseNextPdfViewer set.
        AnswerMessageBox("Cancel")
        oWorksheet.UiButton4.PerformClick()
        Assert.Equal("Notice", LastMessage)
        Assert.Equal("", ShownPdf)
        ' The viewer watcher armed earlier is still running, so it catches the viewer that this OK
        ' lets open.
        AnswerMessageBox("OK")
        oWorksheet.UiButton4.PerformClick()
        Assert.EndsWith(".pdf", ShownPdf)
    End Sub

    <Fact>
    Public Sub AMasterLocalCodeWithNoEntryForTheQuarterPrintsWithNoDistrict()
        ' LOCATION 15 loses the later entries of its code list; Finally puts the full list back so
        ' that later tests see it.
        SetData("update LOCATION set LOCAL_CODE=@p0 where LOCATION_ID=15", "012-1,013-2")
        Try
            Dim oWorksheet As RalbeRio.Worksheet = OpenWorksheet("9", "Jul-Sep")
            CloseNextPdfViewer()
            oWorksheet.UiButton4.PerformClick()
            Assert.Equal("Bayview Garden Supply", ReadPdfFields(ShownPdf)("BusinessName"))
        Finally
            SetData("update LOCATION set LOCAL_CODE=@p0 where LOCATION_ID=15", "012-1,013-2,013-3,013-4")
        End Try
    End Sub

    <Fact>
    Public Sub EFilingReportOfAComputedReturn()
        ' One line of Other entries a location; the second location's line is the shorter.
        SetData("update TAXRETURN set OTHER=@p0 where TAX_RETURN_ID=3", "1\Freight\100#2\Labor\200" & vbCrLf & "1\Freight\50")
        Try
            Dim oWorksheet As RalbeRio.Worksheet = OpenWorksheet("3", "Jan-Mar")
            CloseNextPdfViewer()
            oWorksheet.cmdEFiling.PerformClick()
            ' The report's file name and title are checked exactly, the title including its
            ' trailing space.
            Assert.EndsWith("ReportEFiling401A_SCHB_SCHC.pdf", ShownPdf)
            Assert.Equal("Efile Filing Report ", ShownTitle)
            Dim oFields As Dictionary(Of String, String) = ReadPdfFields(ShownPdf)
            Assert.Equal("Coastal Hardware Co.", oFields("CompanyName"))
            Assert.Equal({"$350.00", "Freight", "$150.00", "Labor", "$200.00"}, {oFields("10_0Other"), oFields("10_1_1Other"), oFields("10_1Other"), oFields("10_2_1Other"), oFields("10_2Other")})
        Finally
            ' OTHER is cleared again so that other tests of return 3 are unaffected.
            SetData("update TAXRETURN set OTHER=@p0 where TAX_RETURN_ID=3", "")
        End Try
    End Sub

End Class
