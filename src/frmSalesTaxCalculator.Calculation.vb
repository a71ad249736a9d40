Imports Janus.Windows.GridEX

Partial Public Class frmSalesTaxCalculator
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The State excise tax entry of the Other text ("$0.00" when there is none).
    ''' </summary>
    Private stateexcisetax As String
    ''' <summary>
    ''' The regular rate of the location, as the TaxRate of the VENDINGRATE rows names it.
    ''' </summary>
    Private VendingRate As String

    Public Sub New()
        InitializeComponent()
        ' One line of the Other text per location of the client (Worksheet.OtherIndex).
        arrStringOther = Enumerable.Repeat("", Math.Max(Worksheet.cmbLocation.Items.Count, 1)).ToArray()
    End Sub

    ''' <summary>
    ''' True when the calculator was left by the gallons button: the worksheet goes on to its Fuel
    ''' Purchased tab.
    ''' </summary>
    Public ReadOnly Property fuelPurchased As Boolean
        Get
            Return DialogResult = DialogResult.Yes
        End Get
    End Property

#Region "Amounts"
    ''' <summary>
    ''' The figure of a cell: "$", "%" and thousands separators left out, parentheses for a negative;
    ''' a label ("R", "XX", "N/A") or a row the layout does not have reads 0.
    ''' </summary>
    Private Function Amount(ByVal grd As GridEX, ByVal iRow As Integer, Optional ByVal sColumn As String = "Amount") As Double
        If iRow >= grd.RowCount Then Return 0
        Dim s As String = (grd.GetRow(iRow).Cells(sColumn).Value & "").Replace("$", "").Replace("%", "").Replace(",", "")
        If s.StartsWith("(") Then s = "-" & s.Trim("("c, ")"c)
        Return Val(s)
    End Function

    ''' <summary>
    ''' Writes a figure as its row shows it: a rate with "%", gallons as a count, else currency.
    ''' </summary>
    Private Sub SetAmount(ByVal grd As GridEX, ByVal iRow As Integer, ByVal dAmount As Double, Optional ByVal sColumn As String = "Amount")
        Dim sDescription As String = grd.GetRow(iRow).Cells("Description").Value & ""
        If sDescription.Contains("Rate") Then
            grd.GetRow(iRow).Cells(sColumn).Value = Format(dAmount, "##0.000") & "%"
        ElseIf sDescription.Contains("Gallons") Then
            grd.GetRow(iRow).Cells(sColumn).Value = Format(dAmount, "#,##0")
        Else
            grd.GetRow(iRow).Cells(sColumn).Value = Format(Math.Round(dAmount, 2), "currency")
        End If
    End Sub

    ''' <summary>
    ''' A tax-included group of four rows: gross (tax included), rate, tax, taxable (tax excluded).
    ''' Taxable = gross / (1 + rate). The gross leads when it was entered, or when the rate changed
    ''' under a gross; otherwise (taxable or tax entered, or the worksheet's taxable loaded while the
    ''' gross is still 0) the taxable amount leads and the gross is worked out from it.
    ''' </summary>
    Private Sub TaxIncluded(ByVal grd As GridEX, ByVal iGross As Integer, ByVal iRow As Integer)
        Dim dRate As Double = Amount(grd, iGross + 1)
        Dim dGross As Double = Amount(grd, iGross)
        Dim dTaxable As Double = Amount(grd, iGross + 3)
        If iRow = iGross Or (iRow = iGross + 1 And dGross <> 0) Then
            dTaxable = Math.Round(dGross / (1 + dRate / 100), 2)
        Else
            dGross = Math.Round(dTaxable * (1 + dRate / 100), 2)
        End If
        SetAmount(grd, iGross, dGross)
        SetAmount(grd, iGross + 1, dRate)
        SetAmount(grd, iGross + 2, dGross - dTaxable)
        SetAmount(grd, iGross + 3, dTaxable)
    End Sub
#End Region

#Region "Sales Tax Calculator tab"
    ''' <summary>
    ''' One of the five blocks of grdSalesTaxCalculator (header at iFirstRow, then gross, rate, tax,
    ''' net), and the sums of the blocks in grdTotal (same rows).
    ''' </summary>
    Private Sub Calculate(ByVal iRow As Integer, ByVal iFirstRow As Integer)
        TaxIncluded(grdSalesTaxCalculator, iFirstRow + 1, iRow)
        For Each i As Integer In New Integer() {1, 3, 4}
            Dim dTotal As Double = 0
            For j As Integer = 0 To 4
                dTotal += Amount(grdSalesTaxCalculator, j * 5 + i)
            Next
            SetAmount(grdTotal, i, dTotal)
        Next
    End Sub

    Private Sub grdSalesTaxCalculator_CellUpdated(ByVal sender As Object, ByVal e As ColumnActionEventArgs) Handles grdSalesTaxCalculator.CellUpdated
        Dim iRow As Integer = grdSalesTaxCalculator.Row
        If e.Column.Key = "Amount" And iRow Mod 5 <> 0 Then Calculate(iRow, iRow - iRow Mod 5)
    End Sub

    Private Sub grdSalesTaxCalculator_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles grdSalesTaxCalculator.KeyPress
        If (e.KeyChar = "+"c Or e.KeyChar = "-"c) And grdSalesTaxCalculator.CurrentColumn.Key = "Amount" Then
            isAmountPlus = True
            OpenAmountGrid(grdSalesTaxCalculator, e.KeyChar)
            e.KeyChar = Nothing
        End If
    End Sub

    Private Sub cmdClearAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClearAll.Click
        ClearAmounts(grdSalesTaxCalculator, "Amount")
        ClearAmounts(grdTotal, "Amount")
    End Sub
#End Region

#Region "Gross Sales Calculator tab"
    ''' <summary>
    ''' Works out the group of grdGrossSales that iFirstRow names (the rows of _Load): 2 retail,
    ''' 18 motor vehicle fuel, 22 or 24 diesel, 33 partial exemption; iRow is the row entered.
    ''' </summary>
    Private Sub CalculateGrossSales(ByVal iRow As Integer, ByVal iFirstRow As Integer)
        If IsNumeric(grdGrossSales.GetRow(iRow).Cells("Amount").Value) Then SetAmount(grdGrossSales, iRow, Amount(grdGrossSales, iRow))
        Select Case iFirstRow
            Case 2
                ' A total R entered leaves R1 = R less the nontaxable sales.
                If iRow = 16 Then SetAmount(grdGrossSales, 3, Amount(grdGrossSales, 16) - Amount(grdGrossSales, 14))
                If (iRow >= 3 And iRow <= 6) Or iRow = 16 Then TaxIncluded(grdGrossSales, 3, IIf(iRow = 16, 3, iRow))
                Dim dNonTaxable As Double = 0
                For i As Integer = 8 To 13
                    dNonTaxable += Amount(grdGrossSales, i)
                Next
                SetAmount(grdGrossSales, 14, dNonTaxable)
                SetAmount(grdGrossSales, 16, Amount(grdGrossSales, 3) + dNonTaxable)
            Case 18
                TaxIncluded(grdGrossSales, 19, iRow)
            Case 22, 24
                ' The State excise tax (gallons times its rate) is not subject to sales tax: it comes
                ' off the gross D before the tax, and goes to the worksheet as an Other deduction.
                If iRow = 27 Or iRow = 28 Then SetAmount(grdGrossSales, 29, Amount(grdGrossSales, 27) * Amount(grdGrossSales, 28))
                If iRow < 30 Then SetAmount(grdGrossSales, 30, Amount(grdGrossSales, 25) - Amount(grdGrossSales, 29))
                TaxIncluded(grdGrossSales, 30, Math.Max(iRow, 30))
                SetAmount(grdGrossSales, 25, Amount(grdGrossSales, 30) + Amount(grdGrossSales, 29))
            Case 33
                TaxIncluded(grdGrossSales, 34, iRow)
        End Select
        CalcTotalGrossSales()
    End Sub

    ''' <summary>
    ''' The vending panel: food sold 100% or 33% taxable (the taxable part from the VENDINGRATE
    ''' factor of the rate, the rest of the 33% column exempt food), other goods at the rate, water
    ''' exempt.
    ''' </summary>
    Private Sub CalculateVending()
        Dim dRate As Double = Amount(grdVending1, 4, "Amount1")
        For Each sColumn As String In New String() {"Amount1", "Amount2"}
            Dim dGross As Double = Amount(grdVending1, 1, sColumn)
            Dim dTaxable As Double = Math.Round(dGross * Amount(grdVending1, 2, sColumn) / 100, 2)
            Dim dTax As Double = IIf(sColumn = "Amount1", dGross - dTaxable, Math.Round(dTaxable * dRate / 100, 2))
            grdVending1.GetRow(2).Cells(sColumn).Value = Format(Amount(grdVending1, 2, sColumn), "##,##0.0000") & "%"
            SetAmount(grdVending1, 1, dGross, sColumn)
            SetAmount(grdVending1, 3, dTaxable, sColumn)
            SetAmount(grdVending1, 5, dTax, sColumn)
            If sColumn = "Amount2" Then SetAmount(grdVending1, 6, dGross - dTaxable - dTax, sColumn)
        Next
        For Each i As Integer In New Integer() {1, 3, 5, 6}
            SetAmount(grdVending1, i, Amount(grdVending1, i, "Amount1") + Amount(grdVending1, i, "Amount2"), "Amount3")
        Next
        SetAmount(grdVending2, 4, Math.Round(Amount(grdVending2, 1) / (1 + Amount(grdVending2, 2) / 100), 2))
        SetAmount(grdVending2, 3, Amount(grdVending2, 1) - Amount(grdVending2, 4))
        SetAmount(grdVending2, 1, Amount(grdVending2, 1))
        SetAmount(grdVending3, 1, Amount(grdVending3, 1))
        SetAmount(grdVending3, 2, Amount(grdVending3, 1))
    End Sub

    ''' <summary>
    ''' The totals: gross sales R+F+D+E and vending, their tax and taxable parts, and the sales and
    ''' use tax due. 12 taxable + 11 nontaxable and other = 1 gross less the tax included (9).
    ''' </summary>
    Private Sub CalcTotalGrossSales()
        CalculateVending()
        Dim dVendingTax As Double = Amount(grdVending1, 5, "Amount3") + Amount(grdVending2, 3)
        Dim dGross As Double = Amount(grdGrossSales, 16) + Amount(grdGrossSales, 19) + Amount(grdGrossSales, 25) + Amount(grdGrossSales, 34) + Amount(grdVending1, 1, "Amount3") + Amount(grdVending2, 1) + Amount(grdVending3, 1)
        Dim dTax As Double = Amount(grdGrossSales, 5) + Amount(grdGrossSales, 21) + Amount(grdGrossSales, 32) + Amount(grdGrossSales, 36) + dVendingTax
        Dim dTaxable As Double = Amount(grdGrossSales, 6) + Amount(grdGrossSales, 22) + Amount(grdGrossSales, 33) + Amount(grdGrossSales, 37) + Amount(grdVending1, 3, "Amount3") + Amount(grdVending2, 4)
        SetAmount(grdTotalGrossSales, 1, dTaxable)
        SetAmount(grdTotalGrossSales, 2, dGross - dTax - dTaxable)
        SetAmount(grdTotalGrossSales, 3, dGross - dTax)
        SetAmount(grdTotalGrossSales, 5, dTax)
        SetAmount(grdTotalGrossSales, 6, dGross)

        SetAmount(grdTotalSalesandUse, 1, Amount(grdGrossSales, 21))
        SetAmount(grdTotalSalesandUse, 2, Amount(grdGrossSales, 32))
        SetAmount(grdTotalSalesandUse, 3, Amount(grdGrossSales, 5))
        SetAmount(grdTotalSalesandUse, 4, Amount(grdGrossSales, 36))
        SetAmount(grdTotalSalesandUse, 5, dVendingTax)
        SetAmount(grdTotalSalesandUse, 6, dTax)
        SetAmount(grdTotalSalesandUse, 7, Amount(grdTotalPurchases, 3))
        SetAmount(grdTotalSalesandUse, 8, dTax + Amount(grdTotalPurchases, 3))
    End Sub

    ''' <summary>
    ''' An amount entered in grdGrossSales (column 2, Amount). The rows 17 to 33 hold fuel only in
    ''' the fuel layout.
    ''' </summary>
    Private Sub Cell_update(ByVal iCol As Integer, ByVal iRow As Integer)
        If iCol <> 2 Or (iRow > 16 And iRow < 34 And Not chkFuelSales.Checked) Then Exit Sub
        Select Case iRow
            Case 3 To 6, 8 To 14, 16
                CalculateGrossSales(iRow, 2)
            Case 19 To 22
                CalculateGrossSales(iRow, 18)
            Case 25, 27 To 33
                CalculateGrossSales(iRow, 24)
            Case 34 To 37
                CalculateGrossSales(iRow, 33)
        End Select
    End Sub

    ''' <summary>
    ''' The fuel rows 17 to 33 of the standalone calculator and the partial exemption after them
    ''' (E), as _Load builds them; the rates are those of the typed zip code.
    ''' </summary>
    Private Sub addFuel()
        For i As Integer = grdGrossSales.RowCount - 1 To 17 Step -1
            grdGrossSales.GetRow(i).Delete()
        Next
        Dim aRows(,) As String = {{"MV FUEL", ""}, {"Motor Vehicle Fuel (MVF) Sales", "F"}, {"Gross MV Fuel Sales including Sales Tax (F)", "$0.00"},
            {"      Sales Tax Rate", GetRateZipcode(Zipcode, "FUEL") & "%"}, {"  (9). Sales Tax Due", "$0.00"}, {"  (12). Net MV Fuel Taxable Sales", "$0.00"},
            {"DIESEL FUEL", ""}, {"Diesel Fuel Sales", "D"}, {"Gross Diesel Fuel Sales including Sales Tax (D)", "$0.00"},
            {"Less State Excise Tax excluding from Sales Tax:", ""}, {"    Total Gallons of Diesel Fuel Sold: ", "0"},
            {"    State Excise Tax Rate %: ", GetRate(Worksheet.sLocalCode, "EXCISE") & "%"}, {"    State Excise Tax (10-s): ", "$0.00"},
            {"Adjusted Diesel Fuel Sales including Sales Tax (D1)", "$0.00"}, {"      Sales Tax Rate", GetRateZipcode(Zipcode, "DIESEL") & "%"},
            {"  (9). Sales Tax Due", "$0.00"}, {"  (12). Net Diesel Fuel Taxable Sales", "$0.00"},
            {"(E) Manufacturing and Research & Development Equipment Exemption", "$0.00"}, {"      Sales Tax Rate", GetRate(Worksheet.sLocalCode, "EXEMPTION") & "%"},
            {"  (9). Sales Tax Due", "$0.00"}, {"  (12). Net Partial Exemption Taxable Sales", "$0.00"}}
        For i As Integer = 0 To aRows.GetUpperBound(0)
            NewRow = grdGrossSales.AddItem
            NewRow.Cells("Description").Value = aRows(i, 0)
            If aRows(i, 1) <> "" Then NewRow.Cells("Amount").Value = aRows(i, 1)
        Next
    End Sub

    ''' <summary>
    ''' The standalone calculator's rates for the chosen period: those of the typed zip code, through
    ''' its city or county, or a rate typed in its place. The gross amounts stay; their tax follows.
    ''' </summary>
    Private Sub LoadZipRates()
        grdGrossSales.GetRow(4).Cells("Amount").Value = GetRateZipcode(Zipcode, "REGULAR") & "%"
        grdTotalPurchases.GetRow(2).Cells("Amount").Value = grdGrossSales.GetRow(4).Cells("Amount").Value
        CalculateGrossSales(3, 2)
        If chkFuelSales.Checked Then
            grdGrossSales.GetRow(20).Cells("Amount").Value = GetRateZipcode(Zipcode, "FUEL") & "%"
            grdGrossSales.GetRow(31).Cells("Amount").Value = GetRateZipcode(Zipcode, "DIESEL") & "%"
            CalculateGrossSales(19, 18)
            CalculateGrossSales(25, 24)
        End If
        Purchases_Update()
    End Sub

    Private Sub grdGrossSales_CellUpdated(ByVal sender As Object, ByVal e As ColumnActionEventArgs) Handles grdGrossSales.CellUpdated
        Cell_update(grdGrossSales.Col, grdGrossSales.Row)
    End Sub

    Private Sub grdGrossSales_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles grdGrossSales.KeyPress
        If (e.KeyChar = "+"c Or e.KeyChar = "-"c) And grdGrossSales.Col = 2 Then
            isAmountPlus2 = True
            OpenAmountGrid(grdGrossSales, e.KeyChar)
            e.KeyChar = Nothing
        End If
    End Sub

    Private Sub grdVending_CellUpdated(ByVal sender As Object, ByVal e As ColumnActionEventArgs) Handles grdVending1.CellUpdated, grdVending2.CellUpdated, grdVending3.CellUpdated
        CalcTotalGrossSales()
    End Sub

    Private Sub cbPeriod_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbPeriod.SelectedIndexChanged
        oPeriod = cbPeriod.Text
        ' _Load picks the period before it builds the rows; in the standalone calculator the rates
        ' follow a later choice (the worksheet's period is fixed).
        If isMainForm And grdGrossSales.RowCount > 0 Then LoadZipRates()
    End Sub

    Private Sub mskZipcode_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles mskZipcode.Leave
        Zipcode = mskZipcode.Text.Trim
        oRow = MainForm.oDBTools.LoadToDataRow("ZIPCODE", "CITY", "ZIPCODE=@p0", Zipcode)
        txtCity.Text = If(oRow Is Nothing, "", oRow("CITY").ToString)
        LoadZipRates()
    End Sub

    Private Sub txtCity_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCity.Leave
        oRow = MainForm.oDBTools.LoadToDataRow("ZIPCODE", "ZIPCODE", "CITY=@p0", txtCity.Text.Trim)
        If Not oRow Is Nothing Then
            mskZipcode.Text = oRow("ZIPCODE").ToString
            mskZipcode_Leave(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' Clears the amounts entered (the rates stay). Worksheet calls it when its return is cleared.
    ''' </summary>
    Public Sub cmdClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClear.Click
        ClearAmounts(grdGrossSales, "Amount")
        If chkFuelSales.Checked Then grdGrossSales.GetRow(27).Cells("Amount").Value = "0"
        ClearAmounts(grdTotalPurchases, "Amount")
        ClearAmounts(grdVending1, "Amount1", "Amount2", "Amount3")
        ClearAmounts(grdVending2, "Amount")
        ClearAmounts(grdVending3, "Amount")
        Purchases_Update()
    End Sub

    Private Sub ClearAmounts(ByVal grd As GridEX, ByVal ParamArray aColumns() As String)
        For i As Integer = 0 To grd.RowCount - 1
            For Each sColumn As String In aColumns
                If (grd.GetRow(i).Cells(sColumn).Value & "").Contains("$") Then grd.GetRow(i).Cells(sColumn).Value = "$0.00"
            Next
        Next
    End Sub

    ''' <summary>
    ''' The label of the Other entries ("name value, ..."), as the forms print it.
    ''' </summary>
    Private Function Other2PDF(ByVal sOther As String) As String
        Return MainWorkSheet.Other2PDF(sOther)
    End Function
#End Region

#Region "Amount grid"
    ''' <summary>
    ''' "+" or "-" typed on an amount opens grdAmount: the amount of the cell, then a row of that
    ''' operator for the next one. LoadAmountOnGrid adds them up into the cell when the entry ends.
    ''' </summary>
    Private Sub OpenAmountGrid(ByVal grd As GridEX, ByVal sOperator As String)
        grdAmount.Parent = grd.Parent
        grdAmount.Size = New Size(grdAmount.Width, 53)
        grdAmount.Visible = True
        grdAmount.BringToFront()
        grdAmount.Focus()
        For i As Integer = grdAmount.RowCount - 1 To 0 Step -1
            grdAmount.GetRow(i).Delete()
        Next
        NewRow = grdAmount.AddItem
        NewRow.Cells("Operator").Value = "+"
        NewRow.Cells("Amount").Value = Amount(grd, grd.Row)
        NewRow = grdAmount.AddItem
        NewRow.Cells("Operator").Value = sOperator
        NewRow.Cells("Amount").Value = 0
        grdAmount.MoveLast()
        grdAmount.CurrentColumn = grdAmount.RootTable.Columns("Amount")
    End Sub

    Private Sub grdAmount_CellUpdated(ByVal sender As Object, ByVal e As ColumnActionEventArgs) Handles grdAmount.CellUpdated
        ' Enter on an amount ends the entry. "+" or "-" after an amount first opens a new row, whose
        ' amount is still 0, so the entry goes on.
        If Val(grdAmount.GetValue("Amount") & "") <> 0 Then grdAmount_LostFocus(sender, e)
    End Sub
#End Region

#Region "Buttons and panels"
    Private Sub tabCalculator_SelectedTabChanged(ByVal sender As Object, ByVal e As Janus.Windows.UI.Tab.TabEventArgs) Handles tabCalculator.SelectedTabChanged
        isAmountPlus = False
        isAmountPlus2 = False
        grdAmount.Visible = False
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        ' Closing transfers nothing to the worksheet. The dialog answers Cancel, also when an earlier
        ' transfer left it OK (Mono keeps the last answer of a form shown again).
        btnOKStatus = False
        Me.DialogResult = DialogResult.Cancel
    End Sub

    Private Sub btnGallons_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGallons.Click
        ' The figures go to the worksheet as with OK; its Fuel Purchased tab comes next (fuelPurchased).
        btnOK_Click(sender, e)
    End Sub

    Private Sub cmdVending_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdVending.Click
        fraVending.Visible = True
        fraVending.BringToFront()
    End Sub

    Private Sub cmdVendingClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdVendingClose.Click
        fraVending.Visible = False
    End Sub

    Private Sub cmdHelpTranfer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdHelpTranfer.Click
        fraHelpTranfer.Visible = True
    End Sub

    Private Sub cmdCloseHelpTranfer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCloseHelpTranfer.Click
        fraHelpTranfer.Visible = False
    End Sub

    ''' <summary>
    ''' Print: a preview of the calculator's figures, from the hidden print grids (grdPrint the gross
    ''' sales, grdPrint_new the totals), drawn on a letter page (1/100 inch). Mono's PrintPreviewDialog
    ''' refuses to preview without an installed printer, so the page is shown as an image.
    ''' </summary>
    Private Sub UiButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UiButton1.Click
        FillPrintGrid(grdPrint, grdGrossSales)
        FillPrintGrid(grdPrint_new, grdTotalGrossSales, grdTotalPurchases, grdTotalSalesandUse)
        Dim oPage As New Bitmap(850, 1100)
        Dim g As Graphics = Graphics.FromImage(oPage)
        g.Clear(Color.White)
        PrintPage(g, New Rectangle(75, 75, 700, 950))
        Dim oPreview As New Form With {.Text = "Print Preview", .ClientSize = New Size(880, 660), .AutoScroll = True, .StartPosition = FormStartPosition.CenterParent}
        oPreview.Controls.Add(New PictureBox With {.Image = oPage, .SizeMode = PictureBoxSizeMode.AutoSize, .Top = 25})
        oPreview.CancelButton = New Button With {.Text = "&Close", .DialogResult = DialogResult.Cancel}
        oPreview.Controls.Add(oPreview.CancelButton)
        oPreview.ShowDialog(Me)
    End Sub

    Private Sub FillPrintGrid(ByVal grdPrintTo As GridEX, ByVal ParamArray aGrids() As GridEX)
        For i As Integer = grdPrintTo.RowCount - 1 To 0 Step -1
            grdPrintTo.GetRow(i).Delete()
        Next
        For Each grd As GridEX In aGrids
            For i As Integer = 0 To grd.RowCount - 1
                If grd.GetRow(i).Cells("Description").Value & "" <> "" Then
                    NewRow = grdPrintTo.AddItem
                    NewRow.Cells("Description").Value = grd.GetRow(i).Cells("Description").Value
                    NewRow.Cells("Amount").Value = grd.GetRow(i).Cells("Amount").Value
                End If
            Next
        Next
    End Sub

    Private Sub PrintPage(ByVal g As Graphics, ByVal oBounds As Rectangle)
        Dim oFont As New Font("Microsoft Sans Serif", 8)
        Dim oRight As New StringFormat With {.Alignment = StringAlignment.Far}
        Dim dLine As Single = oFont.GetHeight(g)
        Dim y As Single = oBounds.Top
        g.DrawString(Me.Text & "  -  " & cbPeriod.Text & IIf(txtCity.Visible, "  " & txtCity.Text & " " & mskZipcode.Text, ""), New Font(oFont, FontStyle.Bold), Brushes.Black, oBounds.Left, y)
        y += dLine * 2
        For Each grd As GridEX In New GridEX() {grdPrint, grdPrint_new}
            For i As Integer = 0 To grd.RowCount - 1
                g.DrawString(grd.GetRow(i).Cells("Description").Value & "", oFont, Brushes.Black, oBounds.Left, y)
                g.DrawString(grd.GetRow(i).Cells("Amount").Value & "", oFont, Brushes.Black, New RectangleF(oBounds.Left, y, oBounds.Width, dLine), oRight)
                y += dLine
            Next
            y += dLine
        Next
    End Sub
#End Region

End Class
