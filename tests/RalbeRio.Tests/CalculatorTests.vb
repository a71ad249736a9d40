''' <summary>
''' The Sales Tax Calculator: on its own from the main window, and from the worksheet.
''' </summary>
Public Class CalculatorTests
    Implements IDisposable

    ''' <summary>
    ''' xUnit builds a new instance for each test, so every test starts its own main form here, and
    ''' Dispose hides it and closes any worksheet the test opened.
    ''' </summary>
    Private ReadOnly oMain As RalbeRio.MainForm = StartMainForm()

    Public Sub Dispose() Implements IDisposable.Dispose
        oMain.Hide()
        CloseWorksheet()
    End Sub

    ''' <summary>
    ''' Reads the Amount cell of the grid row at index iRow as text; appending an empty string turns
    ''' a Nothing value into "".
    ''' </summary>
    Private Function Cell(ByVal oGrid As Janus.Windows.GridEX.GridEX, ByVal iRow As Integer) As String
        Return oGrid.GetRow(iRow).Cells("Amount").Value & ""
    End Function

    ''' <summary>
    ''' Runs oAction in the calculator that the worksheet's "enter data on the calculator" box
    ''' opens, then takes the preference back.
    ''' </summary>
    Private Sub OnTheCalculator(ByVal oWorksheet As RalbeRio.Worksheet, ByVal oAction As Action(Of RalbeRio.frmSalesTaxCalculator))
        ' The handler is registered before the checkbox click because that click is what brings up
        ' the calculator that runs oAction.
        WhenShown(Of RalbeRio.frmSalesTaxCalculator)(oAction)
        Raise(oWorksheet.chkEnterOnSalesTaxCalc, "OnClick")
        ' Resets the preference that the click stored, so it does not carry into other tests that
        ' use the same data file.
        oMain.oDBTools.InsertSQL("Update PREPARER set ENTER_ON_CALCULATOR=false")
    End Sub

    <Fact>
    Public Sub QuickCalculatorTakesTheTaxOutAtTheZipRateAndClears()
        Dim aSeen As New List(Of String)
        WhenShown(Of RalbeRio.frmSalesTaxCalculator)(Sub(f)
                                                         f.mskZipcode.Text = "94607"
                                                         Raise(f.mskZipcode, "OnLeave")
                                                         aSeen.Add(f.txtCity.Text)
                                                         ' The gross of 1095 includes tax at 9.5%, so 1095 /
                                                         ' 1.095 = 1000 is taxable and 95 is tax; rows 4 to 6
                                                         ' are expected to show 9.500%, $95.00 and $1,000.00.
                                                         EditCell(f.grdGrossSales, 3, 2, "1095")
                                                         aSeen.Add(Cell(f.grdGrossSales, 4) & " " & Cell(f.grdGrossSales, 5) & " " & Cell(f.grdGrossSales, 6))
                                                         ' Purchases of 1000 at the same rate give 1000 ×
                                                         ' 0.095 = $95.00 on row 3.
                                                         EditCell(f.grdTotalPurchases, 1, 2, "1000")
                                                         aSeen.Add(Cell(f.grdTotalPurchases, 3))
                                                         ' After Clear, row 3, where 1095 was typed, is
                                                         ' expected to read $0.00.
                                                         f.cmdClear.PerformClick()
                                                         aSeen.Add(Cell(f.grdGrossSales, 3))
                                                         f.cmdClose.PerformClick()
                                                     End Sub)
        oMain.Show()
        oMain.cmdCalculator.PerformClick()
        Assert.Equal({"Oakland", "9.500% $95.00 $1,000.00", "$95.00", "$0.00"}, aSeen)
    End Sub

    <Fact>
    Public Sub AmountsTypedWithPlusAreAddedUp()
        Dim sSeen As String = ""
        WhenShown(Of RalbeRio.frmSalesTaxCalculator)(Sub(f)
                                                         EditCell(f.grdGrossSales, 8, 2, "200")
                                                         f.grdGrossSales.Focus()
                                                         f.grdGrossSales.Row = 8
                                                         ' The + key on row 8 lets a further amount be typed
                                                         ' in grdAmount. The 50 typed there is added to the
                                                         ' 200 already on the row (200 + 50 = 250), and row
                                                         ' 14 is expected to show $250.00 as well.
                                                         Raise(f.grdGrossSales, "OnKeyPress", New KeyPressEventArgs("+"c))
                                                         EditCell(f.grdAmount, 1, 1, "50")
                                                         sSeen = Cell(f.grdGrossSales, 8) & " " & Cell(f.grdGrossSales, 14)
                                                         f.cmdClose.PerformClick()
                                                     End Sub)
        oMain.Show()
        oMain.cmdCalculator.PerformClick()
        Assert.Equal("$250.00 $250.00", sSeen)
    End Sub

    <Fact>
    Public Sub FromTheWorksheetTheTotalsGoToTheSalesSheetAndAreSaved()
        Dim oWorksheet As RalbeRio.Worksheet = OpenWorksheet("1", "Jul-Sep")
        WhenShown(Of RalbeRio.frmSalesTaxCalculator)(Sub(f)
                                                         EditCell(f.grdGrossSales, 3, 2, "10950")
                                                         EditCell(f.grdTotalPurchases, 1, 2, "500")
                                                         f.chkExcluded.Checked = False
                                                         f.btnOK.PerformClick()
                                                     End Sub)
        Raise(oWorksheet.chkEnterOnSalesTaxCalc, "OnClick")
        Dim oSheet As RalbeRio.WorkSheetSalesTax2 = RalbeRio.Worksheet.WorkSheetSalesTax2
        Assert.Equal(10950D, CDec(oSheet.txt_SALETAX_LINE_1.Value))
        Assert.Equal(904.13D, CDec(oSheet.txt_SALETAX_LINE_55.Value))
        Assert.Equal(500D, CDec(oSheet.txt_SALETAX_LINE_2.Value))
        ' The checkbox click stored the preference in PREPARER, which reads back as 1 from the
        ' data file.
        Assert.Equal("1", oMain.oDBTools.LoadToDataRow("PREPARER", "ENTER_ON_CALCULATOR", "1=1")(0).ToString)
        ' Joins TAXRETURN to SALETAX for client 1 and period Jul-Sep, to check that the 10950 was
        ' saved to the database and not only shown on the form.
        Assert.Equal(10950.0, CDbl(oMain.oDBTools.LoadToDataRow("TAXRETURN, SALETAX", "LINE_1", "TAXRETURN.TAX_RETURN_ID=SALETAX.TAX_RETURN_ID and CLIENT_ID=1 and PERIOD_ID='Jul-Sep'")(0)))
        oMain.oDBTools.InsertSQL("Update PREPARER set ENTER_ON_CALCULATOR=false")
    End Sub

    <Fact>
    Public Sub DieselExciseGoesToOtherAndGallonsOpenFuelPurchased()
        Dim oWorksheet As RalbeRio.Worksheet = OpenWorksheet("2", "March")
        WhenShown(Of RalbeRio.frmSalesTaxCalculator)(Sub(f)
                                                         EditCell(f.grdGrossSales, 25, 2, "11000")
                                                         EditCell(f.grdGrossSales, 27, 2, "1000")
                                                         f.btnGallons.PerformClick()
                                                     End Sub)
        ' Cleared here so that the check for an empty message sees only messages raised by the
        ' transfer.
        LastMessage = ""
        Raise(oWorksheet.chkEnterOnSalesTaxCalc, "OnClick")
        oMain.oDBTools.InsertSQL("Update PREPARER set ENTER_ON_CALCULATOR=false")
        Assert.Equal("", LastMessage)
        ' Amounts go on rows 25 and 27, and btnGallons is clicked. The test expects the row-27
        ' state excise of $100.00 in the Other text, the worksheet's second tab (index 1) selected
        ' and no message shown.
        Assert.Contains("27\Stateexcisetax\$100.00", RalbeRio.Worksheet.WorkSheetSalesTax2.txt_TAXRETURN_OTHER.Text)
        Assert.Equal(1, oWorksheet.TabWorkSheet.SelectedIndex)
    End Sub

    <Fact>
    Public Sub ANegativeAmountOfTheMinusRowsIsTransferred()
        Dim oWorksheet As RalbeRio.Worksheet = OpenWorksheet("1", "August")
        LastMessage = ""
        OnTheCalculator(oWorksheet, Sub(f)
                                        f.grdGrossSales.Focus()
                                        f.grdGrossSales.Row = 13
                                        f.grdGrossSales.Col = 2
                                        Raise(f.grdGrossSales, "OnKeyPress", New KeyPressEventArgs("-"c))
                                        EditCell(f.grdAmount, 1, 1, "500")
                                        f.btnOK.PerformClick()
                                    End Sub)
        Assert.Equal("", LastMessage)
        Assert.Equal(-500D, CDec(RalbeRio.Worksheet.WorkSheetSalesTax2.txt_SALETAX_LINE_90.Value))
    End Sub

    <Fact>
    Public Sub AnAmountTheWorksheetCannotReadStopsTheTransferAndSaysSo()
        Dim oWorksheet As RalbeRio.Worksheet = OpenWorksheet("1", "September")
        LastMessage = ""
        ' An OK answer is set up for the message box that the empty amount on row 8 brings up; the
        ' message text is checked after the transfer.
        AnswerMessageBox("OK")
        OnTheCalculator(oWorksheet, Sub(f)
                                        EditCell(f.grdGrossSales, 8, 2, "")
                                        f.btnOK.PerformClick()
                                    End Sub)
        Assert.Equal("California Sales and Use Tax System 2015", LastMessage)
    End Sub

    <Fact>
    Public Sub ClosingTheCalculatorLeavesSectionDOpenToTyping()
        Dim oWorksheet As RalbeRio.Worksheet = OpenWorksheet("2", "April")
        ' Transferring with OK leaves LINE_70 read-only when section D2 is entered. Closing the
        ' calculator opened from btn_salesTaxCalc leaves both LINE_70 and LINE_15 open to typing.
        OnTheCalculator(oWorksheet, Sub(f) f.btnOK.PerformClick())
        Raise(oWorksheet.grSectionD2, "OnEnter")
        Assert.True(oWorksheet.txt_LINE_70.ReadOnly)
        WhenShown(Of RalbeRio.frmSalesTaxCalculator)(Sub(f) f.cmdClose.PerformClick())
        oWorksheet.btn_salesTaxCalc.PerformClick()
        Raise(oWorksheet.grSectionD2, "OnEnter")
        Assert.False(oWorksheet.txt_LINE_70.ReadOnly Or oWorksheet.txt_LINE_15.ReadOnly)
    End Sub

End Class
