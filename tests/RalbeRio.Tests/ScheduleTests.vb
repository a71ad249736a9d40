''' <summary>
''' The worksheet's schedule tabs, through the Worksheet as the program opens it.
''' </summary>
Public Class ScheduleTests
    Implements IDisposable

    Private ReadOnly oDBTools As RalbeRio.CDBTools = StartMainForm().oDBTools

    Public Sub Dispose() Implements IDisposable.Dispose
        CloseWorksheet()
    End Sub

    ''' <summary>
    ''' GetRows gives the grid's rows, and their cells are read by column key.
    ''' </summary>
    Private Function Rows(ByVal oGrid As Janus.Windows.GridEX.GridEX) As Janus.Windows.GridEX.GridEXRow()
        Return oGrid.GetRows()
    End Function

    <Fact>
    Public Sub ScheduleADistrictAmountsTotalsAndSearch()
        Dim oWorksheet As RalbeRio.Worksheet = OpenWorksheet("4", "January")
        ' Tab 2 shows Schedule A, whose first total starts at 53,000.00 for this return.
        oWorksheet.TabWorkSheet.SelectedIndex = 2
        Assert.Equal("53,000.00", oWorksheet.lblTotalSCHA1.Text)
        oWorksheet.cmbLocalCode.Value = "371"
        oWorksheet.txtA5.Text = "1000"
        oWorksheet.txtA6A7.Text = "50"
        oWorksheet.cmdAddDistrictTax.PerformClick()
        ' Adding 1000 under local code 371 raises the first total by exactly that amount, and the
        ' A6/A7 entry of 50 becomes the second total.
        Assert.Equal("54,000.00", oWorksheet.lblTotalSCHA1.Text)
        Assert.Equal("50.00", oWorksheet.lblTotalSCHA2.Text)
        Assert.False(oWorksheet.cmdEFiling.Enabled)
        Assert.True(CBool(Rows(oWorksheet.GEXDistrictTax)(0).Cells("SELECT").Value))
        ' An emptied A6/A7 adds no row.
        oWorksheet.cmbLocalCode.Value = "370"
        oWorksheet.txtA5.Text = "500"
        oWorksheet.txtA6A7.Focus()
        oWorksheet.txtA6A7.Text = ""
        ' OnLeave runs the box's leave handling on the emptied A6/A7 box, so the add that follows
        ' leaves the total at 54,000.00.
        Raise(oWorksheet.txtA6A7, "OnLeave")
        oWorksheet.cmdAddDistrictTax.PerformClick()
        Assert.Equal("54,000.00", oWorksheet.lblTotalSCHA1.Text)
        oWorksheet.cmdSave.PerformClick()
        Assert.Equal(4, oDBTools.LoadToDataset("SCHA", "*", "TAX_RETURN_ID=4").Tables(0).Rows.Count)
        oWorksheet.txtTaxAreaSearch.Text = "Diego"
        ' Typing in the search box filters the district grid; the codes are sorted before
        ' comparing, so grid order plays no part.
        Assert.Equal({"370", "371"}, Rows(oWorksheet.GEXDistrictTax).Select(Function(r) r.Cells("LOCAL_CODE_ID").Value.ToString).OrderBy(Function(s) s))
    End Sub

    <Fact>
    Public Sub ScheduleBCountiesTotalsAndTheRestNotPlaced()
        Dim oWorksheet As RalbeRio.Worksheet = OpenWorksheet("3", "Jan-Mar")
        ' Tab 3 shows Schedule B, and choosing county code 01 fills in its county name.
        oWorksheet.TabWorkSheet.SelectedIndex = 3
        oWorksheet.cmbCode.Value = "01"
        Assert.Equal("ALAMEDA", oWorksheet.txtCounty.Text)
        oWorksheet.txtAmount.Text = "400"
        oWorksheet.cmdCounty.PerformClick()
        Dim oFirst As Janus.Windows.GridEX.GridEXRow = Rows(oWorksheet.GEXSchB)(0)
        Assert.True(CBool(oFirst.Cells("SELECT").Value))
        Dim dPlaced As Double = Double.Parse(oWorksheet.lblTotalSCHB1.Text)
        ' At least the 400 entered is counted in the first total.
        Assert.True(dPlaced >= 400)
        ' The first and second totals together equal the calculator's f17 to two decimals.
        Assert.Equal(Double.Parse(oWorksheet.lblTotalSCHB2.Text) + dPlaced, oWorksheet.oCalculator("f17"), 2)
        Assert.Contains("01", oDBTools.LoadToDataset("SCHB", "CODE", "TAX_RETURN_ID=3").Tables(0).Rows.Cast(Of DataRow).Select(Function(r) r(0).ToString))
    End Sub

    <Fact>
    Public Sub CityDistrictsOfSeveralDistrictsSpreadToTheirCounty()
        Dim oWorksheet As RalbeRio.Worksheet = OpenWorksheet("3", "Jan-Mar")
        oWorksheet.TabWorkSheet.SelectedIndex = 2
        ' A district amount under local code 012 reaches county 01: 20000 gives 200 on that
        ' county's row, and SCHB holds 200 without a save.
        oWorksheet.cmbLocalCode.Value = "012"
        oWorksheet.txtA5.Text = "20000"
        oWorksheet.txtA6A7.Text = "0"
        oWorksheet.cmdAddDistrictTax.PerformClick()
        Dim oAlameda As Janus.Windows.GridEX.GridEXRow = Rows(oWorksheet.GEXSchB).First(Function(r) r.Cells("COUNTY_CODE").Value = "01")
        Assert.True(CBool(oAlameda.Cells("SELECT").Value))
        Assert.Equal(200.0, CDbl(oAlameda.Cells("AMOUNT").Value))
        Assert.Equal("200", oDBTools.LoadToDataRow("SCHB", "AMOUNT", "TAX_RETURN_ID=3 and CODE='01'")(0).ToString)
        ' Two cities of one county add up on its row.
        For Each sCodeAmount As String In {"192|5000", "193|3000"}
            oWorksheet.cmbLocalCode.Value = sCodeAmount.Split("|"c)(0)
            oWorksheet.txtA5.Text = sCodeAmount.Split("|"c)(1)
            oWorksheet.txtA6A7.Text = "0"
            oWorksheet.cmdAddDistrictTax.PerformClick()
        Next
        Assert.Equal(80.0, CDbl(Rows(oWorksheet.GEXSchB).First(Function(r) r.Cells("COUNTY_CODE").Value = "19").Cells("AMOUNT").Value))
        Assert.True(oWorksheet.cmdEFiling.Enabled)
    End Sub

    <Fact>
    Public Sub ScheduleTEntriesAreSavedInOrderAndReloaded()
        Dim oWorksheet As RalbeRio.Worksheet = OpenWorksheet("1", "Jan-Mar")
        oWorksheet.TabWorkSheet.SelectedIndex = 4
        ' EditCell takes the row and then the column; in the saved rows, column 2 lands in COLUMNB
        ' and column 1 in COLUMNA.
        EditCell(oWorksheet.GEXSchT1, 0, 2, "250")
        EditCell(oWorksheet.GEXSchT2, 1, 2, "75")
        EditCell(oWorksheet.GEXSchT2, 6, 1, "7")
        oWorksheet.cmdSave.PerformClick()
        ' ORDERID is 100 times the grid number plus the row index plus one, so T1 row 0 is 101 and
        ' T2 row 6 is 207.
        Dim dt As DataTable = oDBTools.LoadToDataset("SCHT", "ORDERID, COLUMNB", "TAX_RETURN_ID=1 order by ORDERID").Tables(0)
        ' Sixteen rows come from the first grid and seven from the second, so in ORDERID order row
        ' 16 is 201 and row 17 is 202.
        Assert.Equal(16 + 7, dt.Rows.Count)
        Assert.Equal("101", dt.Rows(0)("ORDERID").ToString)
        Assert.Equal(250.0, CDbl(dt.Rows(0)("COLUMNB")))
        Assert.Equal("202", dt.Rows(17)("ORDERID").ToString)
        Assert.Equal(7.0, CDbl(oDBTools.LoadToDataRow("SCHT", "COLUMNA", "TAX_RETURN_ID=1 and ORDERID=207")(0)))
        CloseWorksheet()
        oWorksheet = OpenWorksheet("1", "Jan-Mar")
        Assert.Equal(250.0, CDbl(Rows(oWorksheet.GEXSchT1)(0).Cells("COLUMN_B").Value))
        ' Reopening reloads the saved entry, and the first grid's row 15 keeps its fixed label.
        Assert.Equal("STATE TAX RATE", Rows(oWorksheet.GEXSchT1)(15).Cells("COLUMN0").Value)
    End Sub

    <Fact>
    Public Sub FuelSuppliersAreAddedAndDeleted()
        Dim oWorksheet As RalbeRio.Worksheet = OpenWorksheet("2", "January")
        oWorksheet.TabWorkSheet.SelectedIndex = 1
        Dim nBefore As Integer = oWorksheet.GEXFuelSeller.RowCount
        Assert.True(nBefore > 0)
        ' AddFuelSeller is modal, so cmdAddFS returns only after this timer finds the dialog,
        ' fills in the purchase and presses OK.
        Dim oTimer As New Timer With {.Interval = 200}
        AddHandler oTimer.Tick, Sub()
                                    Dim oDialog As RalbeRio.AddFuelSeller = Application.OpenForms.OfType(Of RalbeRio.AddFuelSeller)().FirstOrDefault()
                                    If oDialog Is Nothing Then Exit Sub
                                    oTimer.Stop()
                                    oDialog.txt_FUELSELLER_FUEL_PUR.Text = "1234"
                                    oDialog.cmdOK.PerformClick()
                                End Sub
        oTimer.Start()
        oWorksheet.cmdAddFS.PerformClick()
        Assert.Equal(nBefore + 1, oWorksheet.GEXFuelSeller.RowCount)
        oWorksheet.GEXFuelSeller.MoveLast()
        Assert.Equal(1234.0, CDbl(oWorksheet.GEXFuelSeller.GetValue("FUEL_PUR")))
        ' Deleting asks first, so the Yes answer is armed before the click for the same reason.
        AnswerMessageBox("Yes")
        oWorksheet.cmdDeleteFS.PerformClick()
        Assert.Equal(nBefore, oWorksheet.GEXFuelSeller.RowCount)
    End Sub

    <Fact>
    Public Sub SectionDLinesWorkOutAndCopyToTheSalesSheet()
        Dim oWorksheet As RalbeRio.Worksheet = OpenWorksheet("2", "February")
        oWorksheet.TabWorkSheet.SelectedIndex = 5
        Raise(oWorksheet.grSectionD2, "OnEnter")
        Assert.False(oWorksheet.txt_LINE_70.ReadOnly Or oWorksheet.txt_LINE_15.ReadOnly)
        oWorksheet.txt_LINE_70.Text = "10000"
        oWorksheet.txt_LINE_15.Text = "2000"
        Assert.Equal(225.0, CDbl(oWorksheet.txt_LINE_71.Text))
        Assert.Equal(35.0, CDbl(oWorksheet.txt_Diesel.Text))
        Assert.Equal("10000", RalbeRio.Worksheet.WorkSheetSalesTax2.txt_SALETAX_LINE_70.Text)
        CloseWorksheet()
        oWorksheet = OpenWorksheet("1", "Jan-Mar")
        oWorksheet.txt_LINE_72.Text = "4000"
        Assert.Equal(167.5, CDbl(oWorksheet.txt_LINE_73.Text))
        Assert.Equal("4000", RalbeRio.Worksheet.WorkSheetSalesTax2.txt_SALETAX_LINE_72.Text)
    End Sub

    <Fact>
    Public Sub CoverLetterIsSavedAndANewReturnTakesTheLastGreeting()
        Dim oWorksheet As RalbeRio.Worksheet = OpenWorksheet("6", "January")
        oWorksheet.DEAR.Text = "Dear Ms. Lee,"
        oWorksheet.cmdSave.PerformClick()
        CloseWorksheet()
        oWorksheet = OpenWorksheet("6", "February")
        ' The February return takes the greeting saved for January, and its date box holds today's
        ' date.
        Assert.Equal("Dear Ms. Lee,", oWorksheet.DEAR.Text)
        Assert.Equal(Date.Today.ToShortDateString, CDate(oWorksheet.NGAY.Text).ToShortDateString)
    End Sub

End Class
