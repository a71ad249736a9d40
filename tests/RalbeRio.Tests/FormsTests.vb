''' <summary>
''' The tax forms layer on its own over the seeded data: pages, header values, formulas, filling.
''' </summary>
Public Class FormsTests
    ''' <summary>
    ''' The shared MainForm supplies the connection and the client list, and its data file is made
    ''' once per run.
    ''' </summary>
    Private ReadOnly oMain As RalbeRio.MainForm = StartMainForm()

    ''' <summary>
    ''' The tax forms layer is built for a client, form name, period and 531 type directly over the
    ''' shared connection, without opening a worksheet.
    ''' </summary>
    Private Function NewMainForm(ByVal sClientID As String, ByVal sForm As String, ByVal sPeriod As String, ByVal sType531Form As String) As RalbeRio.CMainForm
        oMain.oClients(sClientID).ToString()
        Return New RalbeRio.CMainForm(oMain.oDBTools.Connection, RalbeRio.MGeneral.GetSavedFormPath(), sClientID, sForm, sPeriod, sType531Form)
    End Function

    <Fact>
    Public Sub A401AIsFilledWithHeaderWorksheetAndCalculatedValues()
        Dim oMainForm As RalbeRio.CMainForm = NewMainForm("1", "BOE-401-A", "Jan-Mar", "S")
        ' GroupPages writes the joined pages to a file and returns its path; the fields are filled
        ' into that file and saved back over it.
        Dim sFileName As String = oMainForm.GroupPages()
        Dim oHeaderFooter As New RalbeRio.CPdfHeaderFooter(oMainForm)
        Dim oCalculator As New RalbeRio.Calculator(oMainForm.GetFormulaFilePath())
        Dim oMainWorkSheet As New RalbeRio.MainWorkSheet
        oMainWorkSheet.SaleTax("LINE01") = 100000
        oMainWorkSheet.SaleTax("LINE02") = 2000
        ' Field f3 comes out as 100000 + 2000 = 102,000.00, and f12 as 102000 − 10000 = 92,000.00.
        oMainWorkSheet.SaleTax("LINE50") = 10000
        oMainWorkSheet.Prepayment1st = "0"
        oMainWorkSheet.Prepayment2nd = "0"
        ' The worksheet values must reach the calculator before Calculator2PDF, which writes the
        ' values that the formulas give.
        oMainWorkSheet.MainWorkSheet2Calculator(oCalculator)

        Dim oPDF As New iSED.QuickPDF2
        oPDF.LoadFromFile(sFileName)
        ' This asks PDF readers to rebuild the field appearances from the values set below.
        oPDF.SetNeedAppearances(1)
        oPDF.SetFormFieldValueByTitle("BusinessName", oHeaderFooter.BusinessName)
        oPDF.SetFormFieldValueByTitle("Account1234", oHeaderFooter.Account1234)
        oPDF.SetFormFieldValueByTitle("PeriodDue", oHeaderFooter.PeriodDue)
        ' A title that matches no field is ignored, and the saved file gains no such field.
        oPDF.SetFormFieldValueByTitle("NoSuchField", "x")
        oMainWorkSheet.MainWorkSheet2PDF(oPDF)
        oMainWorkSheet.Calculator2PDF(oCalculator, oPDF)
        oPDF.SaveToFile(sFileName)

        Dim oFields As Dictionary(Of String, String) = ReadPdfFields(sFileName)
        Assert.Equal("Golden Poppy Cafe", oFields("BusinessName"))
        Assert.Equal("SR AS 100 234567", oFields("Account1234"))
        Assert.Equal("4/30/2015", oFields("PeriodDue"))
        Assert.Equal("102,000.00", oFields("f3"))
        Assert.Equal("92,000.00", oFields("f12"))
        Assert.False(oFields.ContainsKey("NoSuchField"))
    End Sub

    <Fact>
    Public Sub FormulasGiveDeductionsTotalDueAndTheColumnsAB()
        Dim oCalculator As New RalbeRio.Calculator(RalbeRio.MGeneral.GetPDFPath() & "BOE-401-A.txt")
        oCalculator("s01") = 1000 : oCalculator("s01A") = 500
        oCalculator("s02") = 100
        oCalculator("s50") = 200 : oCalculator("s55") = 50 : oCalculator("s50A") = 100
        oCalculator("DistrictRate") = 0.005
        ' The formulas give f3 = 1000 + 500 + 100 = 1600, f11 = 200 + 50 + 100 = 350, f12 = 1600 −
        ' 350 = 1250 and f12A = 500 − 100 = 400.
        Assert.Equal(1600, oCalculator("f3"))
        Assert.Equal(350, oCalculator("f11"))
        Assert.Equal(1250, oCalculator("f12"))
        Assert.Equal(400, oCalculator("f12A"))
        ' state 6.25% of the B part and 6% of the A part, county 0.25%, local 1%, district 0.5%
        Assert.Equal(53.13 + 24 + 3.13 + 12.5 + 6.25, oCalculator("f19"), 2)
        ' Two months at 0.01 give 0.02, so f26 is f23 × 1.1 plus f23 × 0.02 rounded to cents.
        oCalculator("MonthsLate") = 2 : oCalculator("MonthlyInterest") = 0.01
        Assert.Equal(oCalculator("f23") * 1.1 + Math.Round(oCalculator("f23") * 0.02, 2), oCalculator("f26"), 2)
    End Sub

    <Fact>
    Public Sub HeaderValuesFollowTheBusinessAddressAndThe501TKAccount()
        Dim oPlain As New RalbeRio.CPdfHeaderFooter(NewMainForm("1", "BOE-401-A", "Jan-Mar", "S"))
        ' Client 1's address values begin with the business name, while client 3's ClientAddress
        ' begins with the location's street line.
        Assert.StartsWith("GOLDEN POPPY CAFE", oPlain.ClientAddress)
        Assert.Equal("GOLDEN POPPY CAFE" & vbCrLf & "418 W 5TH STREET," & vbCrLf & "LOS ANGELES,  CA    90012", oPlain.BusinessAddress)
        ' The 501-TK account is split into a first part and a last part.
        Assert.Equal("SR AS 100", oPlain.AccountFirst501TK)

        Dim oBusiness As New RalbeRio.CPdfHeaderFooter(NewMainForm("3", "BOE-401-A", "Jan-Mar", "S"))
        Assert.StartsWith("1200 BROADWAY, OAKLAND, CA" & vbCrLf & "COASTAL HARDWARE CO.", oBusiness.ClientAddress)

        Dim oTank As New RalbeRio.CPdfHeaderFooter(NewMainForm("2", "BOE-501-TK", "January", "S"))
        Assert.Equal("TK ET 44", oTank.AccountFirst501TK)
        Assert.Equal("012345", oTank.AccountLast501TK)
    End Sub

    <Fact>
    Public Sub GroupPagesJoinsTheSchedulesTheClientCarries()
        Dim nSingle As Integer = ReadPdfFields(NewMainForm("1", "BOE-401-A", "June", "S").GroupPages())("PageCount")
        Dim oMulti As RalbeRio.CMainForm = NewMainForm("3", "BOE-401-A", "June", "S")
        Dim oFields As Dictionary(Of String, String) = ReadPdfFields(oMulti.GroupPages())
        ' Client 3's grouped file has two pages more than client 1's, and it brings the SchB_Code1
        ' field.
        Assert.Equal(nSingle + 2, CInt(oFields("PageCount")))
        Assert.Contains("SchB_Code1", oFields.Keys)
    End Sub

End Class
