' Loads, edits and totals the schedule parts of the worksheet form: Schedule B county amounts, the
' two Schedule T grids, the cover letter fields, district tax entries and fuel sellers. The Load
' routines read rows for one TAX_RETURN_ID through oDBTools and bind them to GridEX grids, adding
' in-memory columns such as SELECT, AMOUNT or a text label. Button handlers write entry-box values
' into matching grid rows, set bGridDataChanged or call SaveWorkSheet, refresh the total labels
' and sort by SELECT so checked rows come first. District tax entries feed Schedule B: checked
' district amounts are grouped by county and written into Schedule B rows. On the Schedule B and
' Schedule T grids, Click handlers turn editing on for chosen cells and CurrentCellChanged turns
' it off again when the cell moves.
Imports Janus.Windows.GridEX

Partial Public Class Worksheet
    Inherits System.Windows.Forms.Form

#Region "Schedule B"
    ''' <summary>
    ''' Builds the Schedule B grid so that every county appears once. Counties with a saved amount
    ''' on this return are checked, given that amount and moved to the top. Returns without touching
    ''' the grid when the Schedule B tab is hidden.
    ''' </summary>
    Private Sub LoadSchB(ByVal sTAX_RETURN_ID As String)

        If Not TabWorkSheet.TabPages(3).TabVisible Then Exit Sub
        txtAmount.Text = ""
        cmbCode.Text = ""
        ' The " 1=1 order by COUNTY_CODE" filter returns all counties in code order, and the merge
        ' walk below depends on that order.
        Dim dsCOUNTY As DataSet = oDBTools.LoadToDataset("COUNTY", "COUNTY_CODE,COUNTY_NAME", " 1=1 order by COUNTY_CODE")
        Dim dcSelect As New DataColumn
        Dim dcAmount As New DataColumn

        ' SELECT and AMOUNT exist only in memory and give every county a checkbox and an editable
        ' amount. The "0" default lets TotalSCHB1 parse rows nobody has filled in.
        dcSelect.DataType = Type.GetType("System.Boolean")
        dcSelect.DefaultValue = False
        dcSelect.ColumnName = "SELECT"

        dsCOUNTY.Tables(0).Columns.Add(dcSelect)

        dcAmount.DataType = Type.GetType("System.String")
        dcAmount.DefaultValue = "0"
        dcAmount.ColumnName = "AMOUNT"

        dsCOUNTY.Tables(0).Columns.Add(dcAmount)

        ' Saved amounts are also read in CODE order, so both lists are sorted on the same key.
        Dim dsSCHB As DataSet = oDBTools.LoadToDataset("SCHB", "CODE,AMOUNT", "TAX_RETURN_ID=" & sTAX_RETURN_ID & " order by CODE")

        If dsSCHB.Tables(0).Rows.Count > 0 Then
            ' intIndex points at the next saved row still waiting for its county and moves forward
            ' only after a match. For example, saved codes 03 and 07 against counties 01 to 10
            ' match at 03 and 07, and the loop leaves right after 07 because no saved rows remain.
            Dim intIndex As Byte = 0

            Dim drCOUNTY_CODE As DataRow
            Dim drCounty As DataRow
            For Each drCOUNTY_CODE In dsCOUNTY.Tables(0).Rows
                If (drCOUNTY_CODE("COUNTY_CODE") = dsSCHB.Tables(0).Rows(intIndex)("CODE")) Then
                    drCOUNTY_CODE("SELECT") = True
                    drCOUNTY_CODE("AMOUNT") = dsSCHB.Tables(0).Rows(intIndex)("AMOUNT")
                    intIndex += 1
                    ' Leaving here keeps the index from reading past the last saved row.
                    If intIndex > dsSCHB.Tables(0).Rows.Count - 1 Then Exit For
                End If
            Next

            ' Select returns a separate array, so rows can be removed from the table and inserted
            ' into it while this array is walked. Enumerating Rows itself during those changes
            ' would fail.
            Dim drSorts() As DataRow = dsCOUNTY.Tables(0).Select("", "", DataViewRowState.CurrentRows)
            Dim drNewCOUNTY_CODE As DataRow
            For Each drCounty In drSorts
                ' Each checked county is copied into a fresh row at position 0 and the original is
                ' removed. Because every insert goes to the top, checked counties from later in
                ' the array end up above earlier ones: 03, 07, 12 end as 12, 07, 03, followed by
                ' the unchecked counties.
                If CType(drCounty("SELECT"), Boolean) Then
                    drNewCOUNTY_CODE = dsCOUNTY.Tables(0).NewRow()
                    drNewCOUNTY_CODE("SELECT") = drCounty("SELECT")
                    drNewCOUNTY_CODE("COUNTY_CODE") = drCounty("COUNTY_CODE")
                    drNewCOUNTY_CODE("COUNTY_NAME") = drCounty("COUNTY_NAME")
                    drNewCOUNTY_CODE("AMOUNT") = drCounty("AMOUNT")
                    dsCOUNTY.Tables(0).Rows.Remove(drCounty)
                    dsCOUNTY.Tables(0).Rows.InsertAt(drNewCOUNTY_CODE, 0)
                End If
            Next
        End If
        ' Binding also happens when the return has no saved rows, which gives the full unchecked
        ' county list.
        GEXSchB.SetDataBinding(dsCOUNTY, "COUNTY")
    End Sub
#End Region
#Region "Schedule T"
    ''' <summary>
    ''' Fills the two Schedule T grids. Lines with ORDERID below 200 go to the first grid and lines
    ''' above 200 to the second, and each table gets a text label column for display.
    ''' </summary>
    Private Sub LoadSchT(ByVal sTAX_RETURN_ID As String)
        If Not TabWorkSheet.TabPages(4).TabVisible Then Exit Sub
        Dim dsScht1 As DataSet = oDBTools.LoadToDataset("SCHT", "ORDERID,COLUMNA,COLUMNB,COLUMNC", "TAX_RETURN_ID=" & sTAX_RETURN_ID & " and ORDERID<200 order by ORDERID")
        ' When this return has no saved lines, a default set is built in memory, and ORDERID is
        ' left unset on these rows.
        If dsScht1.Tables(0).Rows.Count = 0 Then
            ' This query only supplies the table's column layout. Its rows are cleared at once,
            ' leaving an empty table of the right shape.
            dsScht1 = oDBTools.LoadToDataset("SCHT", "DISTINCT ORDERID,COLUMNA,COLUMNB,COLUMNC", "ORDERID<200 order by ORDERID")
            dsScht1.Tables(0).Rows.Clear()
            ' Fifteen zero rows plus the rate row give the sixteen rows that the labels below are
            ' written onto.
            For i As Byte = 1 To 15
                Dim drScht1 As DataRow = dsScht1.Tables(0).NewRow()
                drScht1("COLUMNA") = 0
                drScht1("COLUMNB") = 0
                drScht1("COLUMNC") = 0
                dsScht1.Tables(0).Rows.Add(drScht1)
            Next
            Dim drRateRow As DataRow = dsScht1.Tables(0).NewRow()
            drRateRow("COLUMNA") = "0.06"
            drRateRow("COLUMNB") = "0.06"
            drRateRow("COLUMNC") = "0.0575"
            dsScht1.Tables(0).Rows.Add(drRateRow)
        End If
        Dim dsScht2 As DataSet = oDBTools.LoadToDataset("SCHT", "ORDERID,COLUMNA,COLUMNB,COLUMNC", "TAX_RETURN_ID=" & sTAX_RETURN_ID & " and ORDERID>200 order by ORDERID")
        If dsScht2.Tables(0).Rows.Count = 0 Then
            ' Same pattern for the second grid: six zero rows plus the factor row make the seven
            ' rows labelled below.
            dsScht2 = oDBTools.LoadToDataset("SCHT", "DISTINCT ORDERID,COLUMNA,COLUMNB,COLUMNC", "ORDERID>200 order by ORDERID")
            dsScht2.Tables(0).Rows.Clear()
            For i As Byte = 1 To 6
                Dim drScht As DataRow = dsScht2.Tables(0).NewRow()
                drScht("COLUMNA") = 0
                drScht("COLUMNB") = 0
                drScht("COLUMNC") = 0
                dsScht2.Tables(0).Rows.Add(drScht)
            Next
            Dim drFactorRow As DataRow = dsScht2.Tables(0).NewRow()
            drFactorRow("COLUMNA") = "0.875"
            drFactorRow("COLUMNB") = "0.8333"
            drFactorRow("COLUMNC") = "0.8261"
            dsScht2.Tables(0).Rows.Add(drFactorRow)
        End If
        Dim dcLabel1 As New DataColumn
        Dim dcLabel2 As New DataColumn
        dcLabel1.DataType = Type.GetType("System.String")
        dcLabel1.ColumnName = "COLUMN0"
        dsScht1.Tables(0).Columns.Add(dcLabel1)
        ' Labels are set by position, so the table must hold at least 16 rows in ORDERID order.
        ' The default build above makes exactly 16: 15 zero rows plus the rate row.
        dsScht1.Tables(0).Rows(0).Item("COLUMN0") = "1. Total gross sales"
        dsScht1.Tables(0).Rows(1).Item("COLUMN0") = "2. Purchases subject to use tax"
        dsScht1.Tables(0).Rows(2).Item("COLUMN0") = "4. Sales to other retailers for purpose of resale"
        dsScht1.Tables(0).Rows(3).Item("COLUMN0") = "5. Nontaxable sales of food products"
        dsScht1.Tables(0).Rows(4).Item("COLUMN0") = "6. Nontaxable labor"
        dsScht1.Tables(0).Rows(5).Item("COLUMN0") = "7. Sales to the United States Government"
        dsScht1.Tables(0).Rows(6).Item("COLUMN0") = "8. Sales in interstate or foreign commerce"
        dsScht1.Tables(0).Rows(7).Item("COLUMN0") = "9. Sales tax ( if any ) included in line 1"
        dsScht1.Tables(0).Rows(8).Item("COLUMN0") = "10.(a)(1) Bad debt losses on taxable sales"
        dsScht1.Tables(0).Rows(9).Item("COLUMN0") = "    (a) (2) Bad debt lender losses"
        dsScht1.Tables(0).Rows(10).Item("COLUMN0") = "    (b) Cost of tax-paid purchases resold prior to use"
        dsScht1.Tables(0).Rows(11).Item("COLUMN0") = "    (c) Returned taxable merchandise"
        dsScht1.Tables(0).Rows(12).Item("COLUMN0") = "    (d) Cash discounts on taxable sales"
        dsScht1.Tables(0).Rows(13).Item("COLUMN0") = "    (e) Adjusted partial state tax exemption amount"
        dsScht1.Tables(0).Rows(14).Item("COLUMN0") = "    (f) Other (clearly explain)"
        dsScht1.Tables(0).Rows(15).Item("COLUMN0") = "STATE TAX RATE"

        dcLabel2.DataType = Type.GetType("System.String")
        dcLabel2.ColumnName = "COLUMN0"
        ' The labels for this table index rows 0 to 6, so the table must hold at least seven rows
        ' in ORDERID order.
        dsScht2.Tables(0).Columns.Add(dcLabel2)
        dsScht2.Tables(0).Rows(0).Item("COLUMN0") = "10.(e)(1) Manufacturing Equipment Exemption"
        dsScht2.Tables(0).Rows(1).Item("COLUMN0") = "         (2) Teleproduction Exemption"
        dsScht2.Tables(0).Rows(2).Item("COLUMN0") = "         (3) Farm Equipment Exemption"
        dsScht2.Tables(0).Rows(3).Item("COLUMN0") = "         (4) Diesel Fuel Exemption For Farming & Food Processing"
        dsScht2.Tables(0).Rows(4).Item("COLUMN0") = "         (5) Timber Harvesting Equipment & Machinery Exemption"
        dsScht2.Tables(0).Rows(5).Item("COLUMN0") = "         (6) Racehorse Breeding Stock Exemption"
        dsScht2.Tables(0).Rows(6).Item("COLUMN0") = "STATE TAX EXEMPTION FACTOR"

        ' Both grids bind to a table named SCHT, each in its own DataSet.
        GEXSchT1.SetDataBinding(dsScht1, "SCHT")
        GEXSchT2.SetDataBinding(dsScht2, "SCHT")
    End Sub
#End Region

#Region " Cover Letter "
    ''' <summary>
    ''' Fills the cover letter fields from this return's saved letter. Without one, it falls back to
    ''' the client's return in the latest earlier period.
    ''' </summary>
    Private Sub LoadCoverLetter(ByVal sTAX_RETURN_ID As String)
        Dim drCoverLetter As DataRow = oDBTools.LoadToDataRow("COVERLETTER", "NGAY, DEAR", "TAX_RETURN_ID=" & sTAX_RETURN_ID)
        If Not drCoverLetter Is Nothing Then
            NGAY.Text = drCoverLetter("NGAY")
            DEAR.Text = drCoverLetter("DEAR")
            Exit Sub
        Else
            ' NUM_MONTH of the current period is the key for finding earlier returns. With no
            ' period row, the month becomes an empty string.
            Dim drPeriod As DataRow = oDBTools.LoadToDataRow("PERIOD", "NUM_MONTH", "PERIOD_ID='" & Replace(Period, "'", "''") & "'")
            Dim Num_month As String = CStr(If(Not drPeriod Is Nothing, drPeriod(0), ""))
            ' Selects this client's returns whose period has a smaller NUM_MONTH, sorted
            ' descending, so top 1 is the latest earlier one. The bound is quoted, so the
            ' comparison is made against a string literal.
            drPeriod = oDBTools.LoadToDataRow("TAXRETURN, PERIOD", "top 1 TAX_RETURN_ID, PERIOD.PERIOD_ID", "PERIOD.PERIOD_ID=TAXRETURN.PERIOD_ID and PERIOD.NUM_MONTH<'" & Replace(Num_month, "'", "''") & "' and TAXRETURN.CLIENT_ID=" & oClient.CLIENT_ID & " order by PERIOD.NUM_MONTH desc")
            Dim strLastTaxReturnID As String = ""
            If Not drPeriod Is Nothing Then strLastTaxReturnID = drPeriod(0)
            If strLastTaxReturnID <> "" Then
                drCoverLetter = oDBTools.LoadToDataRow("COVERLETTER", "NGAY, DEAR", "TAX_RETURN_ID=" & strLastTaxReturnID)
                If Not drCoverLetter Is Nothing Then
                    NGAY.Text = drCoverLetter("NGAY")
                    DEAR.Text = drCoverLetter("DEAR")
                End If
            Else
                NGAY.Text = Date.Today()
            End If
            ' This runs after both inner branches, so on the fallback path NGAY ends up showing
            ' today's date and only DEAR is carried over from the earlier letter.
            NGAY.Text = Date.Today()
        End If
    End Sub
#End Region
    ''' <summary>
    ''' A click in column 0 makes that cell editable and recomputes the total. A click elsewhere
    ''' copies the row's code and amount into the entry fields that cmdCounty_Click reads.
    ''' </summary>
    Private Sub GEXSchB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GEXSchB.Click
        If (GEXSchB.Col = 0) Then
            GEXSchB.AllowEdit = InheritableBoolean.True
            TotalSCHB1()
        Else
            cmbCode.Value = GEXSchB.GetRow.Cells("COUNTY_CODE").Value
            txtAmount.Value = GEXSchB.GetRow.Cells("AMOUNT").Value
        End If
    End Sub
    ''' <summary>
    ''' Editing stays on only until the current cell moves, so each click in column 0 re-enables it
    ''' for that one cell.
    ''' </summary>
    Private Sub GEXSchB_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GEXSchB.CurrentCellChanged
        GEXSchB.AllowEdit = InheritableBoolean.False
    End Sub
    ''' <summary>
    ''' The county code drop-down gets its own copy of the county table, and cmbCode_TextChanged
    ''' searches its rows for names.
    ''' </summary>
    Private Sub LoadComboCode()
        Dim dsCOUNTY As DataSet = oDBTools.LoadToDataset("COUNTY", "", "")
        CType(cmbCode.DropDownList(), Janus.Windows.GridEX.GridEX).SetDataBinding(dsCOUNTY, "COUNTY")
    End Sub

    Private Sub cmdCounty_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCounty.Click
        ' Or evaluates both sides, and either field being empty cancels the update.
        If txtAmount.Text = "" Or cmbCode.Text = "" Then Exit Sub
        ''Update changed to GridView SCHB
        Dim rowsSCHB As Janus.Windows.GridEX.GridEXRow
        ' Only the first grid row with the matching code is changed. SELECT is set as well so that
        ' the county counts toward the total.
        For Each rowsSCHB In GEXSchB.GetRows
            If rowsSCHB.Cells("COUNTY_CODE").Value = cmbCode.Text Then
                rowsSCHB.BeginEdit()
                rowsSCHB.Cells("AMOUNT").Value = txtAmount.Text
                rowsSCHB.Cells("SELECT").Value = True
                GEXSchB.MoveTo(rowsSCHB)
                rowsSCHB.EndEdit()
                bGridDataChanged = True
                Exit For
            End If
        Next
        ' Saving happens before the totals are recomputed, so the saved data includes the edit
        ' just made.
        If HasChanged() Then SaveWorkSheet()

        ''Reload to DataGridSCHB1
        TotalSCHB1()
        GEXSchB.RootTable.SortKeys.Clear()
        ' Sorting SELECT descending keeps checked counties above unchecked ones after each change.
        GEXSchB.RootTable.SortKeys.Add(GEXSchB.RootTable.Columns("SELECT"), Janus.Windows.GridEX.SortOrder.Descending)
        ' The second total is the worksheet figure minus the checked Schedule B sum. For example,
        ' a CalcWorksheet result of 1000 and a sum of 250 give 750. It relies on lblTotalSCHB1
        ' having just been set by TotalSCHB1.
        lblTotalSCHB2.Text = CalcWorksheet() - Double.Parse(lblTotalSCHB1.Text)
        ' Returns the user to the Schedule B tab with focus on the code box, ready for the next
        ' entry.
        TabWorkSheet.SelectedIndex = 3
        cmbCode.Focus()
    End Sub


    ''' <summary>
    ''' Sums AMOUNT over checked rows only. AMOUNT is held as text, so each checked value must parse
    ''' as a number.
    ''' </summary>
    Private Sub TotalSCHB1()
        Dim db As Double = 0
        For i As Integer = 0 To GEXSchB.RowCount - 1
            If CType(GEXSchB.GetRow(i).Cells("SELECT").Value, Boolean) Then
                db += Double.Parse(CType(GEXSchB.GetRow(i).Cells("AMOUNT").Value, String))
            End If
        Next
        lblTotalSCHB1.Text = db
    End Sub
    ''' <summary>
    ''' Clearing the amount on every code change means a new code starts with an empty amount. The
    ''' county name is looked up in the drop-down's own rows.
    ''' </summary>
    Private Sub cmbCode_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCode.TextChanged
        txtCounty.Text = ""
        txtAmount.Text = ""
        If cmbCode.Text <> "" Then
            Dim rowsCOUNTY As Janus.Windows.GridEX.GridEXRow
            For Each rowsCOUNTY In CType(cmbCode.DropDownList, Janus.Windows.GridEX.GridEX).GetRows
                If rowsCOUNTY.Cells("COUNTY_CODE").Value = cmbCode.Text Then
                    txtCounty.Text = CType(rowsCOUNTY.Cells("COUNTY_NAME").Value, String)
                    Exit For
                End If
            Next
        End If
    End Sub
    ''' <summary>
    ''' Same pattern for the district drop-down. It clears the label and both amount boxes, then
    ''' shows the district name for the matching LOCAL_CODE_ID.
    ''' </summary>
    Private Sub cmbLocalCode_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbLocalCode.ValueChanged
        lbDistrictTaxArea.Text = ""
        txtA5.Text = ""
        txtA6A7.Text = ""
        If cmbLocalCode.Text <> "" Then
            Dim rLocal As Janus.Windows.GridEX.GridEXRow
            For Each rLocal In CType(cmbLocalCode.DropDownList, Janus.Windows.GridEX.GridEX).GetRows
                If rLocal.Cells("LOCAL_CODE_ID").Value = cmbLocalCode.Text Then
                    lbDistrictTaxArea.Text = rLocal.Cells("DISTRICT_TAX_NAME").Value
                    Exit For
                End If
            Next
        End If
    End Sub

    ' Sum count of district by city into list
    Private Sub cmdAddDistrictTax_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdAddDistrictTax.Click

        ' Ten slots, indexes 0 to 9, hold county names and their summed amounts. Any name past ten
        ' distinct ones finds no slot and is not counted.
        Dim aCountyName(9) As String, aCountyAmount(9) As Double
        Dim strDistrictName As String, strSenderLocalCodeID As String
        Dim drLocalCodeZipCode As DataRow, strDistName As String, drLocalCode As DataRow

        txtTaxAreaSearch.Text = ""
        ' With bMoreDistrict set, both amount boxes are required and both are written. Otherwise
        ' only the A6_A7 amount is.
        If bMoreDistrict Then
            If cmbLocalCode.Text = "" Or txtA5.Text = "" Or txtA6A7.Text = "" Then Exit Sub
            'Xử lý cập nhật
            For Each rowsDistrictTax As Janus.Windows.GridEX.GridEXRow In GEXDistrictTax.GetRows
                ' This loop has no Exit For, so every row with this local code is updated and the
                ' Schedule B recomputation below runs once per match.
                If rowsDistrictTax.Cells("LOCAL_CODE_ID").Value = cmbLocalCode.Text Then
                    rowsDistrictTax.BeginEdit()
                    rowsDistrictTax.Cells("A2_A3_A5").Value = txtA5.Text
                    rowsDistrictTax.Cells("A6_A7").Value = txtA6A7.Text
                    rowsDistrictTax.Cells("SELECT").Value = True
                    GEXDistrictTax.MoveTo(rowsDistrictTax)
                    rowsDistrictTax.EndEdit()
                    bGridDataChanged = True
                    'Tinh tien cho cac quan
                    If TabWorkSheet.TabPages(3).TabVisible Then
                        ' The location's own local code and district name are looked up so that
                        ' its own district can be left out of the county totals.
                        strSenderLocalCodeID = GetLocalCode(strLOCATION_ID, Period)
                        GetRate(strSenderLocalCodeID, strDistName)
                        strDistName = DistrictNameHandle(strDistName)
                        ' The arrays are reset on each pass, so the amounts are summed afresh from
                        ' the whole grid rather than added onto an earlier pass.
                        ReDim aCountyName(9), aCountyAmount(9)
                        For j As Integer = 0 To GEXDistrictTax.RowCount - 1
                            ' Only checked districts other than the location's own are summed.
                            If GEXDistrictTax.GetRow(j).Cells("SELECT").Value = True AndAlso strSenderLocalCodeID <> GEXDistrictTax.GetRow(j).Cells("LOCAL_CODE_ID").Value Then
                                strDistrictName = GEXDistrictTax.GetRow(j).Cells("DISTRICT_TAX_NAME").Value.ToString()
                                ' Names starting with "CITY OF", in any case, are mapped to a
                                ' county through the ZIPCODE table by city name. A city with no
                                ' ZIPCODE row adds nothing.
                                If strDistrictName.ToUpper.IndexOf("CITY OF") = 0 Then
                                    'TH cac quan nam trong thanh pho
                                    strDistrictName = DistrictNameHandle(strDistrictName)
                                    drLocalCodeZipCode = oDBTools.LoadToDataRow("ZIPCODE", "COUNTYNAME", "CITY='" & Replace(strDistrictName, "'", "''") & "'")
                                    If Not drLocalCodeZipCode Is Nothing Then
                                        For i As Integer = 0 To 9 Step 1
                                            ' Slots fill from index 0 upward, so the first empty
                                            ' slot always comes after every used one. A used slot
                                            ' matches when its upper-cased name contains the
                                            ' county name as stored.
                                            If aCountyName(i) = "" OrElse aCountyName(i).ToUpper.IndexOf(drLocalCodeZipCode("COUNTYNAME").ToString) >= 0 Then
                                                aCountyName(i) = drLocalCodeZipCode("COUNTYNAME").ToString
                                                aCountyAmount(i) += GEXDistrictTax.GetRow(j).Cells("A2_A3_A5").Value
                                                Exit For
                                            End If
                                        Next
                                    End If
                                Else
                                    'TH cac quan ko nam trong thanh pho
                                    For i As Integer = 0 To 9 Step 1
                                        ' Other names are grouped by exact text, so a slot matches
                                        ' here only when the name is identical.
                                        If aCountyName(i) = "" Or aCountyName(i) = strDistrictName Then
                                            aCountyName(i) = strDistrictName
                                            aCountyAmount(i) += GEXDistrictTax.GetRow(j).Cells("A2_A3_A5").Value
                                            Exit For
                                        End If
                                    Next
                                End If
                            End If
                        Next
                        'Cap nhat
                        For i As Integer = 0 To 9
                            For k As Integer = 0 To GEXSchB.RowCount - 1
                                ' A Schedule B row is filled when the slot's name contains that
                                ' row's COUNTY_NAME and the location's own district name does not
                                ' contain the slot's name.
                                If aCountyName(i) <> Nothing AndAlso (aCountyName(i).Contains(GEXSchB.GetRow(k).Cells("COUNTY_NAME").Value.ToString) And strDistName.Contains(aCountyName(i)) = False) Then
                                    GEXSchB.GetRow(k).BeginEdit()
                                    ' The stored amount is one hundredth of the slot total,
                                    ' rounded to a whole number: a slot total of 12,345 gives
                                    ' 123.45 and is stored as 123. Math.Round rounds halves to
                                    ' even by default.
                                    GEXSchB.GetRow(k).Cells("AMOUNT").Value = Math.Round(aCountyAmount(i) * 0.01, 0)
                                    GEXSchB.GetRow(k).Cells("SELECT").Value = True
                                End If
                            Next
                        Next
                        GEXSchB.Refresh()
                        ' The worksheet is saved directly, and the changed flag is cleared
                        ' afterwards because the save already holds the edits.
                        SaveWorkSheet()
                        bGridDataChanged = False
                        GEXSchB.RootTable.SortKeys.Clear()
                        GEXSchB.RootTable.SortKeys.Add(GEXSchB.RootTable.Columns("SELECT"), Janus.Windows.GridEX.SortOrder.Descending)
                    End If
                End If
            Next
        Else
            'xu ly update
            If cmbLocalCode.Text = "" Or txtA6A7.Text = "" Then Exit Sub
            ' In this branch, only the first matching row is changed.
            For Each rowsDistrictTax2 As Janus.Windows.GridEX.GridEXRow In GEXDistrictTax.GetRows
                If rowsDistrictTax2.Cells("LOCAL_CODE_ID").Value = cmbLocalCode.Text Then
                    rowsDistrictTax2.BeginEdit()
                    rowsDistrictTax2.Cells("A6_A7").Value = txtA6A7.Text
                    rowsDistrictTax2.Cells("SELECT").Value = True
                    GEXDistrictTax.MoveTo(rowsDistrictTax2)
                    rowsDistrictTax2.EndEdit()
                    bGridDataChanged = True
                    Exit For
                End If
            Next
        End If

        ' These totals cover every district row, checked or not.
        Dim db1 As Double, db2 As Double
        db1 = 0
        db2 = 0
        For i As Integer = 0 To GEXDistrictTax.RowCount - 1
            db1 += GEXDistrictTax.GetRow(i).Cells("A2_A3_A5").Value
            db2 += GEXDistrictTax.GetRow(i).Cells("A6_A7").Value
        Next
        lblTotalSCHA1.Text = Format(db1, "###,##0.00")
        lblTotalSCHA2.Text = Format(db2, "###,##0.00")
        ' E-filing is turned off whenever the A6_A7 total is not zero.
        If db2 <> 0 Then
            cmdEFiling.Enabled = False
        Else
            cmdEFiling.Enabled = True
        End If
        GEXDistrictTax.RootTable.SortKeys.Clear()
        GEXDistrictTax.RootTable.SortKeys.Add(GEXDistrictTax.RootTable.Columns("SELECT"), Janus.Windows.GridEX.SortOrder.Descending)
        cmbLocalCode.Focus()
    End Sub

    ''' <summary>
    ''' Handles both a double-click and the update button. It opens the seller dialog modally for
    ''' the current row, then reloads the grid so the changes show. A Row value below 0 means no row
    ''' is current.
    ''' </summary>
    Private Sub GEXFuelSeller_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GEXFuelSeller.DoubleClick, cmdUpdateFS.Click
        If GEXFuelSeller.Row >= 0 Then
            Dim AddFS As New AddFuelSeller
            AddFS.FUEL_SELLER_ID = GEXFuelSeller.GetValue("FUEL_SELLER_ID")
            AddFS.ShowDialog()
            LoadGridFuelSeller()
        End If
    End Sub

    ''' <summary>
    ''' Adds a fuel seller to the current return, prefilling the name and account from the selected
    ''' row when there is one.
    ''' </summary>
    Public Sub cmdAddFS_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdAddFS.Click
        ' A seller needs a saved return, so with strTAX_RETURN_ID empty the worksheet has to be
        ' saved first.
        If strTAX_RETURN_ID <> "" Then
            Dim AddFS As New AddFuelSeller
            AddFS.LOCATION_ID = GetMasterLOCATION_ID()
            AddFS.TAX_RETURN_ID = strTAX_RETURN_ID
            If GEXFuelSeller.Row >= 0 Then
                AddFS.txt_FUELSELLER_FUELSALE_NAME.Text = GEXFuelSeller.GetValue("FUELSALE_NAME")
                AddFS.txt_FUELSELLER_ACCOUNT.Text = GEXFuelSeller.GetValue("ACCOUNT")
            Else
                ' With no supplier selected, the fields are prefilled from a supplier on this
                ' location's return in the latest earlier period.
                Dim drPeriod As DataRow = oDBTools.LoadToDataRow("PERIOD", "NUM_MONTH", "PERIOD_ID='" & Replace(Period, "'", "''") & "'")
                If Not drPeriod Is Nothing Then
                    ' NUM_MONTH is compared as a quoted string against earlier periods. TOP 1 with
                    ' descending order picks the latest earlier period that has a seller for this
                    ' location.
                    drPeriod = oDBTools.LoadToDataRow("PERIOD, TAXRETURN, FUELSELLER", "TOP 1 FUELSALE_NAME, ACCOUNT", "PERIOD.PERIOD_ID = TAXRETURN.PERIOD_ID and PERIOD.NUM_MONTH < '" & Replace(drPeriod(0).ToString(), "'", "''") & "' " & _
                                "and TAXRETURN.TAX_RETURN_ID = FUELSELLER.TAX_RETURN_ID " & _
                                "and FUELSELLER.LOCATION_ID = " & strLOCATION_ID & " order by PERIOD.NUM_MONTH desc")
                    If Not drPeriod Is Nothing Then
                        AddFS.txt_FUELSELLER_FUELSALE_NAME.Text = drPeriod("FUELSALE_NAME")
                        AddFS.txt_FUELSELLER_ACCOUNT.Text = drPeriod("ACCOUNT")
                    End If
                End If
            End If

            AddFS.ShowDialog()
            LoadGridFuelSeller()
        Else
            ' On Yes, bAddNewFS is raised only for the duration of cmdSave_Click. If the save
            ' yields a return ID, the method calls itself once more and now takes the first
            ' branch, so the recursion stops there.
            If MessageBox.Show("Be sure to save data from the Sales Tax worksheet before adding a new fuel supplier." & vbCr & "Would you like to save it now?", "California Sales and Use Tax System 2015", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = DialogResult.Yes Then
                bAddNewFS = True
                cmdSave_Click(sender, e)
                bAddNewFS = False
                If strTAX_RETURN_ID <> "" Then cmdAddFS_Click(sender, e)
            End If
        End If
    End Sub

    ''' <summary>
    ''' After confirmation, deletes the selected seller from FUELSELLER by its ID, then reloads the
    ''' grid.
    ''' </summary>
    Private Sub cmdDeleteFS_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdDeleteFS.Click
        If GEXFuelSeller.Row >= 0 Then
            If MsgBox("Are you sure you want to remove the " & GEXFuelSeller.GetValue("FUELSALE_NAME") & "?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "California Sales and Use Tax System 2015") = MsgBoxResult.Yes Then
                oDBTools.UpdateSQL("delete from FUELSELLER where FUEL_SELLER_ID=" & GEXFuelSeller.GetValue("FUEL_SELLER_ID"))
                LoadGridFuelSeller()
            End If
        End If
    End Sub


    Private Sub GEXSchT1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GEXSchT1.Click
        Dim aRow As Janus.Windows.GridEX.GridEXRow = GEXSchT1.CurrentRow
        ' Editing is allowed in columns 2 and up on any row. In column 1 it is allowed only on row
        ' 15, the sixteenth row, which holds "STATE TAX RATE" while rows stay in load order.
        If GEXSchT1.Col >= 2 Or (GEXSchT1.Col = 1 And GEXSchT1.Row = 15) Then
            GEXSchT1.AllowEdit = InheritableBoolean.True
        End If
    End Sub

    ''' <summary>
    ''' Turns editing off on every cell move, so the next click decides again which cell may be
    ''' edited.
    ''' </summary>
    Private Sub GEXSchT1_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GEXSchT1.CurrentCellChanged
        GEXSchT1.AllowEdit = InheritableBoolean.False
    End Sub

End Class
