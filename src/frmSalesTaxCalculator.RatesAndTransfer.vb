' Lets the user build an amount from a column of plus and minus lines in grdAmount, then writes
' the net total into the current cell of the sales tax grid or the gross sales grid and
' recalculates the block of rows that cell belongs to. It also looks up tax rates from the
' LOCALCODE, ZIPCODE and EFFECT tables, choosing the rate column and the effective date from
' oPeriod. The OK button copies fixed grid cells into shared fields and hides the form, and
' Purchases_Update recomputes use tax from the purchases grid. isAmountPlus and isAmountPlus2
' decide whether losing focus commits the amount grid, and gDBTools is reloaded from
' MainForm.oDBTools before each rate query.
Imports Janus.Windows
Imports System.Math

Partial Public Class frmSalesTaxCalculator
    Inherits System.Windows.Forms.Form

#Region "1.	Variables Declaration"

    ''' <summary>
    ''' Read by grdAmount_LostFocus while tab index 1 is selected; LoadAmountOnGrid clears it so a
    ''' total is committed only once per entry.
    ''' </summary>
    Private isAmountPlus As Boolean
    ''' <summary>
    ''' Rebuilt from zero on each LoadAmountOnGrid call, so it never carries a total over from an
    ''' earlier entry.
    ''' </summary>
    Private TotalAmountEnter As Double
    ''' <summary>
    ''' Holds the last row added to grdAmount, by either LoadAmountOnGrid or the plus and minus
    ''' keys.
    ''' </summary>
    Private NewRow As Janus.Windows.GridEX.GridEXRow
    ''' <summary>
    ''' Same role as isAmountPlus for every tab other than index 1, which commits into
    ''' grdGrossSales.
    ''' </summary>
    Private isAmountPlus2 As Boolean
    ''' <summary>
    ''' Reassigned from MainForm.oDBTools at the start of each rate lookup.
    ''' </summary>
    Private gDBTools As CDBTools
    ''' <summary>
    ''' oDataRow, oRow and oData are scratch rows for the rate queries; as fields they keep the last
    ''' query result between calls.
    ''' </summary>
    Private oDataRow As DataRow
    Private oRow As DataRow
    Private oData As DataRow
    ''' <summary>
    ''' oPeriod selects the rate column and the effective date in both rate lookups, and any value
    ''' not named there falls to the fourth column. GetRateZipcode's parameter hides the Zipcode
    ''' field inside that function.
    ''' </summary>
    Private Zipcode, oPeriod As String
    ''' <summary>
    ''' Selects the slot of arrStringOther that btnOK_Click extends.
    ''' </summary>
    Private index As Integer
    ''' <summary>
    ''' chkFuelSales_Click does nothing unless this is True.
    ''' </summary>
    Public isMainForm As Boolean
    ''' <summary>
    ''' Sent line by line into txt_Other when OK is pressed.
    ''' </summary>
    Dim arrStringOther() As String
#End Region

#Region "2. Define Constant and Global Shared Variables "
    ' BEGIN: Declaration of Constants and Global Shared Variables'
    Public Shared totalPurchase, totalSales, nonTaxOther, taxInclude As String, fuelSales, dieselSales As String
    ''' <summary>
    ''' Filled by btnOK_Click from fixed grid cells; being Shared, they can be read through the
    ''' class after the form is hidden.
    ''' </summary>
    Public Shared nonTaxLine_50, nonTaxLine_51, nonTaxLine_52, nonTaxLine_53, nonTaxLine_54, PartialExemption_72 As String
    ''' <summary>
    ''' Parsed from the vending grids on OK; a cell that is Nothing leaves the field at its earlier
    ''' value.
    ''' </summary>
    Public Vending1Line1_1, Vending1Line1_2, Vending1Line2_1, Vending1Line2_2, Vending1Line4_1, Vending1Line4_2, Vending2Line1, Vending2Line2, Vending3Line1 As Double

    ' END: Declaration of Constants and Global Shared Variables'
#End Region

    ''' <summary>
    ''' Adds a "+" row worth 0, so the total is unchanged, then sums every row: "+" adds, "-"
    ''' subtracts, and a row whose amount is not numeric or whose operator is neither is skipped.
    ''' Rows +100, -30 and +5 give 75, written as currency into grd's current column before the
    ''' matching block is recalculated.
    ''' </summary>
    Private Sub LoadAmountOnGrid(ByVal grd As Janus.Windows.GridEX.GridEX)

        TotalAmountEnter = 0
        NewRow = grdAmount.AddItem
        NewRow.BeginEdit()
        NewRow.Cells("Operator").Value = "+"
        NewRow.Cells("Amount").Value = 0
        grdAmount.MoveLast()

        For I As Integer = 0 To grdAmount.RowCount - 1

            If IsNumeric(grdAmount.GetRow(I).Cells("Amount").Value) Then
                If grdAmount.GetRow(I).Cells("Operator").Value = "+" Then
                    TotalAmountEnter = TotalAmountEnter + CDbl(grdAmount.GetRow(I).Cells("Amount").Value)
                ElseIf grdAmount.GetRow(I).Cells("Operator").Value = "-" Then
                    TotalAmountEnter = TotalAmountEnter - CDbl(grdAmount.GetRow(I).Cells("Amount").Value)
                End If
            End If
        Next
        isAmountPlus = False
        isAmountPlus2 = False
        ' The total goes into whichever column is current in grd, so that column must already be
        ' on the cell being filled.
        grd.SetValue(grd.CurrentColumn.Key.ToString, Format(TotalAmountEnter, "currency"))
        If grd Is grdSalesTaxCalculator Then
            ' Rows come in blocks of five whose first position is the block head passed as the
            ' second argument: row 12 calls Calculate(12, 10). Positions 0, 5, 10, 15, 20 and
            ' those above 24 skip recalculation.
            Select Case grdSalesTaxCalculator.GetRow.Position
                Case 1, 2, 3, 4
                    Calculate(grdSalesTaxCalculator.GetRow.Position, 0)

                Case 6, 7, 8, 9
                    Calculate(grdSalesTaxCalculator.GetRow.Position, 5)

                Case 11, 12, 13, 14
                    Calculate(grdSalesTaxCalculator.GetRow.Position, 10)

                Case 16, 17, 18, 19
                    Calculate(grdSalesTaxCalculator.GetRow.Position, 15)

                Case 21, 22, 23, 24
                    Calculate(grdSalesTaxCalculator.GetRow.Position, 20)

            End Select
            grdAmount.Visible = False
            grdSalesTaxCalculator.Focus()
        Else
            ' Select Case takes the first matching branch. Row 22 matches "19 To 22" and uses base
            ' 18. Row 33 is in "31 To 33", so it uses base 22, while rows 34 to 37 use 33.
            Select Case grdGrossSales.GetRow.Position
                Case 3 To 6, 8 To 14, 16
                    CalculateGrossSales(grdGrossSales.GetRow.Position, 2)
                Case 34 To 37
                    CalculateGrossSales(grdGrossSales.GetRow.Position, 33)
                Case 19 To 22
                    CalculateGrossSales(grdGrossSales.GetRow.Position, 18)
                Case 25, 31 To 33
                    CalculateGrossSales(grdGrossSales.GetRow.Position, 22)
            End Select
            ' Hides the amount grid and returns focus to the grid that received the total.
            grdAmount.Visible = False
            grdGrossSales.Focus()
        End If


    End Sub

    ''' <summary>
    ''' Tab index 1 commits into grdSalesTaxCalculator and any other tab into grdGrossSales, each
    ''' only when its own flag is set.
    ''' </summary>
    Private Sub grdAmount_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdAmount.LostFocus
        If tabCalculator.SelectedTab.Index = 1 Then
            If isAmountPlus Then
                LoadAmountOnGrid(grdSalesTaxCalculator)
            End If
        Else
            If isAmountPlus2 Then
                LoadAmountOnGrid(grdGrossSales)
            End If
        End If
    End Sub

    ''' <summary>
    ''' With chkDecimal checked, a "." typed in column 1 is dropped. A "+" or "-" key adds a zero
    ''' row with that operator, grows the grid by 10 pixels so the row shows, and puts the cursor on
    ''' its Amount cell.
    ''' </summary>
    Private Sub grdAmount_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles grdAmount.KeyPress
        If chkDecimal.Checked = True And grdAmount.Col = 1 Then
            If e.KeyChar = CChar(".") Then
                e.KeyChar = Nothing
                Exit Sub
            End If

        End If
        If CStr(e.KeyChar) = "+" Or CStr(e.KeyChar) = "-" Then
            grdAmount.Size = New System.Drawing.Size(grdAmount.Width, grdAmount.Height + 10)
            NewRow = grdAmount.AddItem
            NewRow.BeginEdit()
            If CStr(e.KeyChar) = "+" Then
                NewRow.Cells("Operator").Value = "+"

            Else
                NewRow.Cells("Operator").Value = "-"
            End If
            NewRow.Cells("Amount").Value = 0
            grdAmount.MoveLast()
            grdAmount.CurrentColumn = grdAmount.RootTable.Columns("Amount")
        End If
    End Sub

    ''' <summary>
    ''' Returns "0.0000" for an empty code. Otherwise it reads the period's LOCALCODE column, and a
    ''' value containing "x" counts as no local rate. The EFFECT rate for Type, active on the
    ''' period's date, is added to the local rate times 100: local "0.0025" with effect 7.25 gives
    ''' 0.25 + 7.25 = "7.5". With no local rate, the effect rate alone is returned.
    ''' </summary>
    Private Function GetRate(ByVal LocalCode As String, ByVal Type As String) As String
        Dim Rate As String = ""
        Dim tax_rate As String = "TAX_RATE_1"
        Dim dRegularRate As Double = 0
        Dim effectDate As Date
        Dim DistrictName As String = ""
        If (LocalCode Is Nothing) Or (LocalCode = "") Then
            Return "0.0000"
        End If

        ' Each period name maps to one LOCALCODE column and one date used to pick the active
        ' EFFECT row.
        Select Case oPeriod
            Case "January", "February", "March", "Jan-Mar"
                tax_rate = "TAX_RATE_1"
                effectDate = CDate("02/02/2015")
            Case "April", "May", "June", "Apr-Jun", "FiscalYear"
                tax_rate = "TAX_RATE_2"
                effectDate = CDate("04/04/2015")
            Case "July", "August", "September", "Jul-Sep"
                tax_rate = "TAX_RATE_3"
                effectDate = CDate("07/07/2015")
            Case Else
                tax_rate = "TAX_RATE_4"
                effectDate = CDate("12/12/2015")
        End Select
        gDBTools = MainForm.oDBTools
        ' Apostrophes are doubled so the code stays one literal inside the filter expression.
        oRow = gDBTools.LoadToDataRow("LOCALCODE", tax_rate, "LOCAL_CODE_ID='" & LocalCode.Replace("'", "''") & "'")
        If Not oRow Is Nothing Then
            ' An "x" anywhere in the stored value leaves Rate empty, so the branches below treat
            ' the code as having no local rate.
            If oRow(0).ToString.IndexOf("x") = -1 Then

                Rate = oRow(0).ToString
            End If
        End If


        Select Case Type
            Case "FUEL"
                ' Matches the FUEL row whose BeginDate to EndDate range contains the period's
                ' date. If none matches, Rate keeps the local value unscaled.
                oData = gDBTools.LoadToDataRow("EFFECT", "Rate", "Name='FUEL' and cDate(BeginDate) <=#" & effectDate & "# and cDate(EndDate)>=#" & effectDate & "#")
                If Not oData Is Nothing Then
                    If Rate = "" Then
                        Rate = CStr(Double.Parse(oData("Rate").ToString))
                    Else
                        Rate = CStr(Double.Parse(Rate) * 100 + Double.Parse(oData("Rate").ToString))
                    End If
                End If
            Case "DIESEL"
                oData = gDBTools.LoadToDataRow("EFFECT", "Rate", "Name='DIESEL' and cDate(BeginDate) <=#" & effectDate & "# and cDate(EndDate)>=#" & effectDate & "#")
                If Not oData Is Nothing Then
                    If Rate = "" Then
                        Rate = CStr(Double.Parse(oData("Rate").ToString))
                    Else
                        Rate = CStr(Double.Parse(Rate) * 100 + Double.Parse(oData("Rate").ToString))
                    End If
                End If
            Case "REGULAR"
                oData = gDBTools.LoadToDataRow("EFFECT", "Rate", "Name='REGULAR' and cDate(BeginDate) <=#" & effectDate & "# and cDate(EndDate)>=#" & effectDate & "#")
                If Not oData Is Nothing Then
                    If Rate = "" Then
                        Rate = CStr(Double.Parse(oData("Rate").ToString))
                    Else
                        Rate = CStr(Double.Parse(Rate) * 100 + Double.Parse(oData("Rate").ToString))
                    End If
                End If
            ' Starts from the REGULAR rate and subtracts the EXEMPTION rate. Regular 7.25 and
            ' exemption 5 give 2.25, plus the local rate times 100 when present; a missing REGULAR
            ' row counts as 0.
            Case "EXEMPTION"
                oData = gDBTools.LoadToDataRow("EFFECT", "Rate", "Name='REGULAR' and cDate(BeginDate) <=#" & effectDate & "# and cDate(EndDate)>=#" & effectDate & "#")
                If Not oData Is Nothing Then
                    dRegularRate = Double.Parse(oData("Rate").ToString)
                End If
                oData = gDBTools.LoadToDataRow("EFFECT", "Rate", "Name='EXEMPTION' and cDate(BeginDate) <=#" & effectDate & "# and cDate(EndDate)>=#" & effectDate & "#")
                If Not oData Is Nothing Then
                    If Rate = "" Then
                        Rate = CStr(dRegularRate - Double.Parse(oData("Rate").ToString))
                    Else
                        Rate = CStr(Double.Parse(Rate) * 100 + dRegularRate - Double.Parse(oData("Rate").ToString))
                    End If
                End If
            ' Replaces any local rate with the raw EXCISE rate, with no scaling or addition.
            Case "EXCISE"
                oData = gDBTools.LoadToDataRow("EFFECT", "Rate", "Name='EXCISE' and cDate(BeginDate) <=#" & effectDate & "# and cDate(EndDate)>=#" & effectDate & "#")
                If Not oData Is Nothing Then
                    Rate = oData("Rate").ToString
                End If

        End Select
        ' A Type not named above returns the local column value unscaled, or "" when there was
        ' none.
        Return Rate
    End Function

    ''' <summary>
    ''' Returns "0.0000" for an empty value. A value that is not exactly 5 characters, or that
    ''' contains ".", is returned unchanged as if already a rate. A 5-character code is resolved
    ''' through its ZIPCODE row to a city district, falling back to the county.
    ''' </summary>
    Private Function GetRateZipcode(ByVal Zipcode As String, ByVal Type As String) As String
        Dim Rate As String = ""
        Dim tax_rate As String = "TAX_RATE_1"
        Dim DistrictName As String = ""
        Dim effectDate As Date
        If (Zipcode Is Nothing) Or (Zipcode = "") Then
            Zipcode = ""
            Return "0.0000"
        End If
        If Zipcode.Length <> 5 Or Zipcode.IndexOf(".") <> -1 Then
            Return Zipcode
        Else
            Select Case oPeriod
                Case "January", "February", "March", "Jan-Mar"
                    tax_rate = "TAX_RATE_1"
                    effectDate = CDate("02/02/2015")
                Case "April", "May", "June", "Apr-Jun", "FiscalYear"
                    tax_rate = "TAX_RATE_2"
                    effectDate = CDate("04/04/2015")
                Case "July", "August", "September", "Jul-Sep"
                    tax_rate = "TAX_RATE_3"
                    effectDate = CDate("07/07/2015")
                Case Else
                    tax_rate = "TAX_RATE_4"
                    effectDate = CDate("12/12/2015")
            End Select
            gDBTools = MainForm.oDBTools
            ' With no ZIPCODE row, Rate stays empty and only the EFFECT rate below can supply a
            ' value.
            oRow = gDBTools.LoadToDataRow("ZIPCODE", "City,CountyName", "ZIPCODE='" & Zipcode.Replace("'", "''") & "'")
            If Not oRow Is Nothing Then
                DistrictName = CStr(oRow("CountyName"))
                ' Looks first for a district named "city of" plus the city. A missing row or a
                ' value containing "x" falls back to the first district whose name starts with the
                ' county name.
                oDataRow = gDBTools.LoadToDataRow("LOCALCODE", tax_rate, "DISTRICT_TAX_NAME LIKE 'city of " & oRow("City").ToString.Replace("'", "''") & "%'")
                If Not oDataRow Is Nothing Then
                    If (oDataRow(tax_rate)).ToString.IndexOf("x") = -1 Then
                        Rate = (oDataRow(tax_rate)).ToString
                    Else
                        oData = gDBTools.LoadToDataRow("LOCALCODE", tax_rate, "DISTRICT_TAX_NAME LIKE '" & DistrictName.Replace("'", "''") & "%'")
                        If Not oData Is Nothing Then
                            If oData(tax_rate).ToString.IndexOf("x") = -1 Then
                                Rate = oData(tax_rate).ToString
                            End If
                        End If
                    End If
                Else
                    oData = gDBTools.LoadToDataRow("LOCALCODE", tax_rate, "DISTRICT_TAX_NAME LIKE '" & DistrictName.Replace("'", "''") & "%'")
                    If Not oData Is Nothing Then
                        If oData(tax_rate).ToString.IndexOf("x") = -1 Then
                            Rate = oData(tax_rate).ToString
                        End If
                    End If
                End If
            End If

            ' Only FUEL, DIESEL and REGULAR are combined here, using the same times-100 rule as
            ' GetRate. Any other Type returns the local value unscaled.
            Select Case Type
                Case "FUEL"
                    oData = gDBTools.LoadToDataRow("EFFECT", "Rate", "Name='FUEL' and cDate(BeginDate) <=#" & effectDate & "# and cDate(EndDate)>=#" & effectDate & "#")
                    If Not oData Is Nothing Then
                        If Rate = "" Then
                            Rate = CStr(Double.Parse(oData("Rate").ToString))
                        Else
                            Rate = CStr(Double.Parse(Rate) * 100 + Double.Parse(oData("Rate").ToString))
                        End If
                    End If
                Case "DIESEL"
                    oData = gDBTools.LoadToDataRow("EFFECT", "Rate", "Name='DIESEL' and cDate(BeginDate) <=#" & effectDate & "# and cDate(EndDate)>=#" & effectDate & "#")
                    If Not oData Is Nothing Then
                        If Rate = "" Then
                            Rate = CStr(Double.Parse(oData("Rate").ToString))
                        Else
                            Rate = CStr(Double.Parse(Rate) * 100 + Double.Parse(oData("Rate").ToString))
                        End If
                    End If
                Case "REGULAR"
                    oData = gDBTools.LoadToDataRow("EFFECT", "Rate", "Name='REGULAR' and cDate(BeginDate) <=#" & effectDate & "# and cDate(EndDate)>=#" & effectDate & "#")
                    If Not oData Is Nothing Then
                        If Rate = "" Then
                            Rate = CStr(Double.Parse(oData("Rate").ToString))
                        Else
                            Rate = CStr(Double.Parse(Rate) * 100 + Double.Parse(oData("Rate").ToString))
                        End If
                    End If

            End Select
            Return Rate
        End If
    End Function


    ''' <summary>
    ''' Shows the help panel; cmdHelpClose_Click hides it again.
    ''' </summary>
    Private Sub cmdHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdHelp.Click
        fraHelp.Visible = True

    End Sub

    Private Sub cmdHelpClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdHelpClose.Click
        fraHelp.Visible = False
    End Sub


    ''' <summary>
    ''' Checking calls addFuel. Unchecking deletes from the last row down to index 17, working
    ''' bottom-up so each deletion leaves the lower indexes unchanged. Either way, selecting row 3,
    ''' column 2 and calling Cell_update recomputes the totals.
    ''' </summary>
    Private Sub chkFuelSales_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkFuelSales.CheckedChanged
        If Me.isMainForm Then
            If chkFuelSales.Checked Then
                addFuel()

            Else
                For iRow As Integer = grdGrossSales.RowCount - 1 To 17 Step -1
                    grdGrossSales.GetRow(iRow).Delete()
                Next
            End If
            grdGrossSales.Focus()
            grdGrossSales.Row = 3
            grdGrossSales.Col = 2
            Cell_update(grdGrossSales.Col, grdGrossSales.GetRow.Position)
            grdGrossSales.Refresh()
        End If
    End Sub
    ''' <summary>
    ''' Set only to True here, on OK.
    ''' </summary>
    Public Shared btnOKStatus As Boolean
    ''' <summary>
    ''' Copies fixed rows of the grids into the shared fields, so these indexes must stay in step
    ''' with the grid layouts.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        btnOKStatus = True
        totalSales = grdTotalGrossSales.GetRow(6).Cells("Amount").Value
        totalPurchase = grdTotalPurchases.GetRow(1).Cells("Amount").Value
        ' Row 29 exists only when the grid has more than 30 rows, so its amount is added to
        ' nonTaxOther and recorded only then.
        If grdGrossSales.RowCount > 30 Then
            ' The "$" is removed before CDbl, which reads a negative in parentheses.
            nonTaxOther = Format(CDbl(grdGrossSales.GetRow(13).Cells("Amount").Value.ToString.Replace("$", "")) + CDbl(grdGrossSales.GetRow(29).Cells("Amount").Value.ToString.Replace("$", "")), "currency")

            If CDbl(grdGrossSales.GetRow(29).Cells("Amount").Value.ToString.Replace("$", "")) <> 0 Then
                ' Appends "#27\Stateexcisetax\" and the amount, then trims "#" from both ends, so
                ' an empty slot yields "27\Stateexcisetax\$12.00" with no leading separator.
                arrStringOther(index) = arrStringOther(index) & "#27\Stateexcisetax\" & grdGrossSales.GetRow(29).Cells("Amount").Value
                arrStringOther(index) = arrStringOther(index).Trim("#"c)

            End If
        Else
            nonTaxOther = Format(CDbl(grdGrossSales.GetRow(13).Cells("Amount").Value.ToString.Replace("$", "")), "currency")
        End If

        txt_Other.Lines = arrStringOther
        taxInclude = grdTotalGrossSales.GetRow(5).Cells("Amount").Value
        nonTaxLine_50 = grdGrossSales.GetRow(8).Cells("Amount").Value
        ' The three amounts are added as numbers, and the Double result is stored as a String.
        nonTaxLine_51 = CDbl(grdGrossSales.GetRow(9).Cells("Amount").Value.ToString.Replace("$", "")) + CDbl(grdVending1.GetRow(6).Cells("Amount3").Value.ToString.Replace("$", "")) + CDbl(grdVending3.GetRow(2).Cells("Amount").Value.ToString.Replace("$", ""))
        nonTaxLine_52 = grdGrossSales.GetRow(10).Cells("Amount").Value
        nonTaxLine_53 = grdGrossSales.GetRow(11).Cells("Amount").Value
        nonTaxLine_54 = grdGrossSales.GetRow(12).Cells("Amount").Value

        ' Fuel and diesel totals are copied only while tab 5 of the worksheet is visible;
        ' otherwise they keep their earlier values.
        If Worksheet.TabWorkSheet.TabPages(5).TabVisible = True Then
            fuelSales = CStr(grdGrossSales.GetRow(22).Cells("Amount").Value)

            dieselSales = CStr(grdGrossSales.GetRow(33).Cells("Amount").Value)
        End If
        PartialExemption_72 = Format(Amount(grdGrossSales, 37), "currency")
        ' Unlike the lines below, these two cells are parsed without a check for Nothing.
        Vending1Line1_1 = Double.Parse(grdVending1.GetRow(1).Cells("Amount1").Value.ToString.Replace("$", ""))
        Vending1Line1_2 = Double.Parse(grdVending1.GetRow(1).Cells("Amount2").Value.ToString.Replace("$", ""))
        If Not grdVending1.GetRow(2).Cells("Amount1").Value Is Nothing Then Vending1Line2_1 = Double.Parse(grdVending1.GetRow(2).Cells("Amount1").Value.ToString.Replace("%", ""))
        If Not grdVending1.GetRow(2).Cells("Amount2").Value Is Nothing Then Vending1Line2_2 = Double.Parse(grdVending1.GetRow(2).Cells("Amount2").Value.ToString.Replace("%", ""))
        If Not grdVending1.GetRow(4).Cells("Amount1").Value Is Nothing Then Vending1Line4_1 = Double.Parse(grdVending1.GetRow(4).Cells("Amount1").Value.ToString.Replace("%", ""))
        If Not grdVending1.GetRow(4).Cells("Amount2").Value Is Nothing Then Vending1Line4_2 = Double.Parse(grdVending1.GetRow(4).Cells("Amount2").Value.ToString.Replace("%", ""))
        If Not grdVending2.GetRow(1).Cells("Amount").Value Is Nothing Then Vending2Line1 = Double.Parse(grdVending2.GetRow(1).Cells("Amount").Value.ToString.Replace("$", ""))
        If Not grdVending2.GetRow(2).Cells("Amount").Value Is Nothing Then Vending2Line2 = Double.Parse(grdVending2.GetRow(2).Cells("Amount").Value.ToString.Replace("%", ""))
        If Not grdVending3.GetRow(1).Cells("Amount").Value Is Nothing Then Vending3Line1 = Double.Parse(grdVending3.GetRow(1).Cells("Amount").Value.ToString.Replace("$", ""))

        ' Hides rather than closes, so the instance keeps its grid values and can be shown again.
        Me.Hide()
    End Sub

    ''' <summary>
    ''' Reads purchases from row 1 and the rate from row 2, then writes the use tax to row 3 and
    ''' their sum to row 4. $1,000.00 at 8.250% gives $82.50 tax and a $1,082.50 total. Rows 1 and 2
    ''' are rewritten in normalised form, and CalcTotalGrossSales carries the change on.
    ''' </summary>
    Public Sub Purchases_Update()
        Dim dRate, dUseTax, dPurchases As Double
        ' The "%" is stripped so "8.250%" parses as 8.25, which is then divided by 100.
        dRate = Double.Parse(grdTotalPurchases.GetRow(2).Cells("Amount").Value.ToString.Replace("%", ""))
        ' CDbl reads an amount shown as "($50.00)" as -50.
        dPurchases = CDbl(grdTotalPurchases.GetRow(1).Cells("Amount").Value.ToString.Replace("$", ""))
        dUseTax = dPurchases * dRate / 100
        grdTotalPurchases.GetRow(1).BeginEdit()
        grdTotalPurchases.GetRow(1).Cells("Amount").Value = Format(dPurchases, "currency")
        grdTotalPurchases.GetRow(2).BeginEdit()
        ' Rewrites the rate with three decimals and a "%", the form this method parses on its next
        ' run.
        grdTotalPurchases.GetRow(2).Cells("Amount").Value = Format(dRate, "##0.000") & "%"
        grdTotalPurchases.GetRow(3).BeginEdit()
        grdTotalPurchases.GetRow(3).Cells("Amount").Value = Format(dUseTax, "currency")
        grdTotalPurchases.GetRow(4).BeginEdit()
        grdTotalPurchases.GetRow(4).Cells("Amount").Value = Format(dUseTax + dPurchases, "currency")
        CalcTotalGrossSales()
        grdTotalPurchases.Refresh()
    End Sub

    ''' <summary>
    ''' Only edits in column 2 of rows 1 or 2, the inputs, trigger a recompute; the result rows 3
    ''' and 4 do not.
    ''' </summary>
    Private Sub grdTotalPurchases_CellUpdated(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.ColumnActionEventArgs) Handles grdTotalPurchases.CellUpdated
        If grdTotalPurchases.Col <> 2 Then Exit Sub
        If grdTotalPurchases.GetRow.Position = 1 Or grdTotalPurchases.GetRow.Position = 2 Then
            Purchases_Update()
        End If
    End Sub

End Class
