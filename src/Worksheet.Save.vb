Imports System.Data.SqlClient
Imports Janus.Windows.GridEX
Imports System.Windows.Forms.Control
Imports RalbeRio.ClassTabInfo
Partial Public Class Worksheet
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shared references to the two return form pages, so every Worksheet instance and the handlers
    ''' in both partial classes write into the same two forms.
    ''' </summary>
    Public Shared WorkSheetSalesTax1 As WorkSheetSalesTax1
    Public Shared WorkSheetSalesTax2 As WorkSheetSalesTax2

    ''' <summary>
    ''' Grid cells become editable only on a click in column 2 or later, or in column 1 of row 6;
    ''' GEXSchT2_CurrentCellChanged locks the grid again whenever the current cell moves, so each
    ''' edit needs a fresh click in an allowed cell.
    ''' </summary>
    Private Sub GEXSchT2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GEXSchT2.Click
        Dim currRow = GEXSchT1.CurrentRow

        If GEXSchT2.Col >= 2 Or (GEXSchT2.Col = 1 And GEXSchT2.Row = 6) Then
            GEXSchT2.AllowEdit = InheritableBoolean.True
        End If
    End Sub

    Private Sub GEXSchT2_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GEXSchT2.CurrentCellChanged
        GEXSchT2.AllowEdit = InheritableBoolean.False
    End Sub

    ''' <summary>
    ''' Both clear buttons ask first; on Yes the saved TAXRETURN row is deleted only if an id
    ''' exists, the form reloads, OtherIndex goes back to 0 and the calculator is cleared as well.
    ''' </summary>
    Private Sub cmdClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClear.Click, UiButton2.Click
        If MsgBox("Are you sure you want to clear tax return of " & Period & " and its all contents ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "California Sales and Use Tax System 2015") = MsgBoxResult.Yes Then
            If strTAX_RETURN_ID <> "" Then oDBTools.UpdateSQL("delete from TAXRETURN where TAX_RETURN_ID=" & strTAX_RETURN_ID)
            LoadWorkSheet()
            OtherIndex = 0
            Try
                ' Any error from the calculator's clear is caught and ignored, so the worksheet
                ' clear still completes.
                frmSalesTaxCalculator.cmdClear_Click(sender, e)
            Catch ex As Exception
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Ignored until bLoaded is set; after that, a client change switches oClient from
    ''' MainForm.oClients by the selected value and reloads the worksheet.
    ''' </summary>
    Private Sub cmbNextClient_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbNextClient.TextChanged
        If bLoaded Then
            oClient = MainForm.oClients(cmbNextClient.SelectedValue)
            LoadWorkSheet()
        End If
    End Sub

    ''' <summary>
    ''' Fills the last-period sales tax boxes: it empties them, finds this period's NUM_MONTH, takes
    ''' the client's tax return with the highest NUM_MONTH below it, and loads that return's SALETAX
    ''' row for the current location. isApril01Period picks the pair on WorkSheetSalesTax1 or the
    ''' pair on WorkSheetSalesTax2.
    ''' </summary>
    Private Sub LoadLastPeriodSaleTax()

        If isApril01Period = False Then
            oDBTools.Tables(WorkSheetSalesTax1.UIGBLastPeriodSaleTax1, "SALETAX").ResetValueOfControl("")
            oDBTools.Tables(WorkSheetSalesTax1.UIGBLastPeriodSaleTax2, "SALETAX").ResetValueOfControl("")
        Else
            oDBTools.Tables(WorkSheetSalesTax2.UIGBLastPeriodSaleTax3, "SALETAX").ResetValueOfControl("")
            oDBTools.Tables(WorkSheetSalesTax2.UIGBLastPeriodSaleTax4, "SALETAX").ResetValueOfControl("")
        End If
        ' Single quotes in Period are doubled so it stays one SQL string literal; if the period is
        ' not found, the boxes stay empty.
        Dim row As DataRow = oDBTools.LoadToDataRow("PERIOD", "NUM_MONTH", "PERIOD_ID='" & Replace(Period & "", "'", "''") & "'")
        ' Stays "-1" when no earlier return is found, and the selects below still run with that
        ' id.
        Dim strTaxReturnID As String = "-1"
        If row IsNot Nothing Then
            Dim currentNumMonth As String = row(0)
            ' Ordering by NUM_MONTH descending with top 1 yields the latest earlier return for
            ' this client.
            row = oDBTools.LoadToDataRow("TAXRETURN, PERIOD", "top 1 TAX_RETURN_ID, PERIOD.PERIOD_ID", "PERIOD.PERIOD_ID=TAXRETURN.PERIOD_ID and PERIOD.NUM_MONTH<'" & Replace(currentNumMonth & "", "'", "''") & "' and TAXRETURN.CLIENT_ID=" & oClient.CLIENT_ID & " order by PERIOD.NUM_MONTH desc")
            If row IsNot Nothing Then
                strTaxReturnID = row(0)
            End If
            If Not isApril01Period Then
                oDBTools.SelectData(WorkSheetSalesTax1.UIGBLastPeriodSaleTax1, "SALETAX", "TAX_RETURN_ID=" & strTaxReturnID & " and LOCATION_ID=" & strLOCATION_ID)
                oDBTools.SelectData(WorkSheetSalesTax1.UIGBLastPeriodSaleTax2, "SALETAX", "TAX_RETURN_ID=" & strTaxReturnID & " and LOCATION_ID=" & strLOCATION_ID)
            Else
                oDBTools.SelectData(WorkSheetSalesTax2.UIGBLastPeriodSaleTax3, "SALETAX", "TAX_RETURN_ID=" & strTaxReturnID & " and LOCATION_ID=" & strLOCATION_ID)
                oDBTools.SelectData(WorkSheetSalesTax2.UIGBLastPeriodSaleTax4, "SALETAX", "TAX_RETURN_ID=" & strTaxReturnID & " and LOCATION_ID=" & strLOCATION_ID)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Each check reloads the last-period figures before showing them, so they follow the current
    ''' period and location; unchecking only hides the boxes.
    ''' </summary>
    Private Sub chkLastPeriodSaleTax_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkLastPeriodSaleTax.CheckedChanged

        If chkLastPeriodSaleTax.Checked Then
            LoadLastPeriodSaleTax()
            If Not isApril01Period Then
                WorkSheetSalesTax1.UIGBLastPeriodSaleTax1.Visible = True
                WorkSheetSalesTax1.UIGBLastPeriodSaleTax2.Visible = True
            Else
                WorkSheetSalesTax2.UIGBLastPeriodSaleTax3.Visible = True
                WorkSheetSalesTax2.UIGBLastPeriodSaleTax4.Visible = True
            End If

        Else
            If Not isApril01Period Then
                WorkSheetSalesTax1.UIGBLastPeriodSaleTax1.Visible = False
                WorkSheetSalesTax1.UIGBLastPeriodSaleTax2.Visible = False
            Else
                WorkSheetSalesTax2.UIGBLastPeriodSaleTax3.Visible = False
                WorkSheetSalesTax2.UIGBLastPeriodSaleTax4.Visible = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Ors together every source of unsaved edits: bound TAXRETURN fields, the SALETAX tab page,
    ''' the grid flag, the cover letter texts against strDEAR and strNGAY, both payment options and
    ''' bAddNewFS. A True from any one makes the result True.
    ''' </summary>
    Private Function HasChanged() As Boolean
        Dim sPaymentOption1st As String
        Dim sPaymentOption2nd As String
        ' Check control data
        HasChanged = oDBTools.HasChange(UiGroupBox1, "TAXRETURN")
        HasChanged = HasChanged Or oDBTools.HasChange(UITPSalesTax, "SALETAX")
        HasChanged = HasChanged Or bGridDataChanged
        HasChanged = HasChanged Or strDEAR <> DEAR.Text Or strNGAY <> NGAY.Text
        ' Radio buttons are turned into "1" or "2" the same way SaveTaxReturn writes them, so an
        ' unchanged choice compares equal to the stored field.
        sPaymentOption1st = IIf(UGB_PAYMENT_OPTION_1ST_1.Checked, "1", "2")
        sPaymentOption2nd = IIf(UGB_PAYMENT_OPTION_2ND_1.Checked, "1", "2")
        HasChanged = HasChanged Or oTableTAXRETURN("PAYMENT_OPTION_1ST").FieldValue <> sPaymentOption1st
        HasChanged = HasChanged Or oTableTAXRETURN("PAYMENT_OPTION_2ND").FieldValue <> sPaymentOption2nd
        HasChanged = HasChanged Or bAddNewFS


    End Function

    ''' <summary>
    ''' Both save buttons uncheck chkCalcFrom12_2_1 first, then save and reload only when HasChanged
    ''' reports edits.
    ''' </summary>
    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click, UiButton3.Click
        WorkSheetSalesTax2.chkCalcFrom12_2_1.Checked = False

        If HasChanged() Then
            SaveWorkSheet()
            LoadWorkSheet()
        End If
    End Sub

    ''' <summary>
    ''' SaveTaxReturn must run first: for a new return it sets strTAX_RETURN_ID, and each later step
    ''' checks that id before writing. The code combos are cleared before saving, and the location
    ''' list is reloaded when the client's IS_SINGLE contains "NO".
    ''' </summary>
    Private Sub SaveWorkSheet()
        cmbCode.Text = ""
        cmbLocalCode.Text = ""
        ' Execute saving
        SaveTaxReturn()
        SaveSaleTaxLocation()
        SaveSchA()
        SaveSchB()
        SaveSchT()
        SaveCoverLetter()
        If oClient.IS_SINGLE.Contains("NO") Then
            LoadComboLocation()
        End If
        ' isNewData is set True after every save.
        isNewData = True
    End Sub

    ''' <summary>
    ''' Stores each payment option as "1" when its first button is checked, else "2". A new return
    ''' is inserted with the client id and its id read back as the table's highest TAX_RETURN_ID; an
    ''' existing one is updated by id.
    ''' </summary>
    Private Sub SaveTaxReturn()
        oTableTAXRETURN("PAYMENT_OPTION_1ST").FieldValue = IIf(UGB_PAYMENT_OPTION_1ST_1.Checked = True, "1", "2")
        oTableTAXRETURN("PAYMENT_OPTION_2ND").FieldValue = IIf(UGB_PAYMENT_OPTION_2ND_1.Checked = True, "1", "2")
        If strTAX_RETURN_ID = "" Then
            oTableTAXRETURN("CLIENT_ID").FieldValue = oClient.CLIENT_ID
            oDBTools.InsertData(UiGroupBox1, "TAXRETURN")
            strTAX_RETURN_ID = oDBTools.GetMaxID("TAXRETURN", "TAX_RETURN_ID")
        Else
            oDBTools.UpdateData(UiGroupBox1, "TAXRETURN", "TAX_RETURN_ID=" & strTAX_RETURN_ID)
        End If
    End Sub

    ''' <summary>
    ''' Writes the SALETAX row for this return and location, only when both ids are set. An empty
    ''' TAX_RETURN_ID field marks a row not yet saved, so it is inserted; otherwise it is updated by
    ''' both ids.
    ''' </summary>
    Private Sub SaveSaleTaxLocation()
        If strTAX_RETURN_ID <> "" And strLOCATION_ID <> "" Then
            If oTableSALETAX("TAX_RETURN_ID").FieldValue = "" Then
                oTableSALETAX("LOCATION_ID").FieldValue = strLOCATION_ID
                oTableSALETAX("TAX_RETURN_ID").FieldValue = strTAX_RETURN_ID
                oDBTools.InsertData(UITPSalesTax, "SALETAX")
                'Save Vending
                If btn_salesTaxCalc.Enabled And frmSalesTaxCalculator.btnOKStatus Then
                    oDBTools.InsertSQL(
                        "Insert into VENDING (TAX_RETURN_ID,LOCATION_ID,VENDING1_LINE1_1,VENDING1_LINE1_2,VENDING1_LINE2_1,VENDING1_LINE2_2," _
                        & "    VENDING1_LINE4_1,VENDING1_LINE4_2,VENDING2_LINE1,VENDING2_LINE2,VENDING3_LINE1)" _
                        & " Values(" & strTAX_RETURN_ID & "," & strLOCATION_ID & "," & frmSalesTaxCalculator.Vending1Line1_1 & "," & frmSalesTaxCalculator.Vending1Line1_2 & "," _
                        & frmSalesTaxCalculator.Vending1Line2_1 & "," & frmSalesTaxCalculator.Vending1Line2_2 & "," & frmSalesTaxCalculator.Vending1Line4_1 & "," _
                        & frmSalesTaxCalculator.Vending1Line4_2 & "," & frmSalesTaxCalculator.Vending2Line1 & "," & frmSalesTaxCalculator.Vending2Line2 & "," _
                        & frmSalesTaxCalculator.Vending3Line1 & ")"
                    )
                End If
            Else
                oDBTools.UpdateData(UITPSalesTax, "SALETAX", "LOCATION_ID=" & strLOCATION_ID & " and TAX_RETURN_ID=" & strTAX_RETURN_ID)
                'Save Vending
                If btn_salesTaxCalc.Enabled And frmSalesTaxCalculator.btnOKStatus Then
                    oDBTools.InsertSQL(
                        "Update VENDING Set VENDING1_LINE1_1=" & frmSalesTaxCalculator.Vending1Line1_1 & ",VENDING1_LINE1_2=" & frmSalesTaxCalculator.Vending1Line1_2 & "," _
                        & "VENDING1_LINE2_1=" & frmSalesTaxCalculator.Vending1Line2_1 & ",VENDING1_LINE2_2=" & frmSalesTaxCalculator.Vending1Line2_2 & "," _
                        & "VENDING1_LINE4_1=" & frmSalesTaxCalculator.Vending1Line4_1 & ",VENDING1_LINE4_2=" & frmSalesTaxCalculator.Vending1Line4_2 & "," _
                        & "VENDING2_LINE1=" & frmSalesTaxCalculator.Vending2Line1 & ",VENDING2_LINE2=" & frmSalesTaxCalculator.Vending2Line2 & "," _
                        & "VENDING3_LINE1=" & frmSalesTaxCalculator.Vending3Line1 & " Where LOCATION_ID=" & strLOCATION_ID & " and TAX_RETURN_ID=" & strTAX_RETURN_ID
                    )
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Skips when tab 2 is hidden. Otherwise every SCHA row of the return is deleted and one row is
    ''' inserted per selected district grid row, so unselected rows disappear from the table.
    ''' </summary>
    Private Sub SaveSchA()
        If Not TabWorkSheet.TabPages(2).TabVisible Then Exit Sub
        Dim currRow As Janus.Windows.GridEX.GridEXRow
        Dim sColA5 As String
        Dim sColA6A7 As String
        If strTAX_RETURN_ID <> "" Then
            oDBTools.UpdateSQL("delete * from SCHA where TAX_RETURN_ID = " & strTAX_RETURN_ID)
            Dim rowList As Janus.Windows.GridEX.GridEXRow()


            rowList = GEXDistrictTax.GetRows
            For Each currRow In rowList
                If currRow.Cells("SELECT").Value Then
                    ' A null amount becomes "0"; CInt then rounds to a whole number with ties to
                    ' even, so 12.5 gives 12 and 13.5 gives 14.
                    sColA5 = IIf(IsDBNull(currRow.Cells("A2_A3_A5").Value), "0", currRow.Cells("A2_A3_A5").Value)
                    sColA5 = CInt(sColA5)

                    sColA6A7 = IIf(IsDBNull(currRow.Cells("A6_A7").Value), "0", currRow.Cells("A6_A7").Value)
                    sColA6A7 = CInt(sColA6A7)

                    ' The local code has its single quotes doubled; both amounts go in as the
                    ' integers just converted.
                    oDBTools.InsertSQL("insert into SCHA(TAX_RETURN_ID,LOCAL_CODE_ID,COL_A5,COL_A6A7) " & "values(" & strTAX_RETURN_ID & ",'" & Replace(currRow.Cells("LOCAL_CODE_ID").Value & "", "'", "''") & "'," & sColA5 & "," & sColA6A7 & ")")
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Column 0 becomes editable on any click; columns 3 and 4 only on rows whose SELECT cell is
    ''' set. A click outside column 0 also loads that row's local code and A5 amount into
    ''' cmbLocalCode and txtA5.
    ''' </summary>
    Private Sub GEXDistrictTax_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GEXDistrictTax.Click
        If (GEXDistrictTax.Col = 0) Then
            GEXDistrictTax.AllowEdit = InheritableBoolean.True
        Else
            If (GEXDistrictTax.CurrentRow.Cells("SELECT").Value And (GEXDistrictTax.Col = 3 Or GEXDistrictTax.Col = 4)) Then
                GEXDistrictTax.AllowEdit = InheritableBoolean.True
            End If
            cmbLocalCode.Value = GEXDistrictTax.GetRow.Cells("LOCAL_CODE_ID").Value
            txtA5.Value = GEXDistrictTax.GetRow.Cells("A2_A3_A5").Value ' For Amount below Vending
        End If
    End Sub

    ''' <summary>
    ''' Edit rights last only until the current cell moves.
    ''' </summary>
    Private Sub GEXDistrictTax_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GEXDistrictTax.CurrentCellChanged
        GEXDistrictTax.AllowEdit = InheritableBoolean.False
    End Sub

    ''' <summary>
    ''' Same delete-and-reinsert as schedule A, for tab 3: selected rows only, null amounts as 0,
    ''' whole numbers by CInt, with COUNTY_CODE stored as CODE.
    ''' </summary>
    Private Sub SaveSchB()
        If Not TabWorkSheet.TabPages(3).TabVisible Then Exit Sub
        Dim currRow As Janus.Windows.GridEX.GridEXRow
        Dim strAMOUNT As String
        If strTAX_RETURN_ID <> "" Then
            oDBTools.UpdateSQL("delete * from SCHB where TAX_RETURN_ID = " & strTAX_RETURN_ID)
            Dim rowList As Janus.Windows.GridEX.GridEXRow()
            rowList = GEXSchB.GetRows
            For Each currRow In rowList
                If currRow.Cells("SELECT").Value Then
                    strAMOUNT = IIf(IsDBNull(currRow.Cells("AMOUNT").Value), "0", currRow.Cells("AMOUNT").Value)
                    strAMOUNT = CInt(strAMOUNT)
                    oDBTools.InsertSQL("insert into SCHB (TAX_RETURN_ID,CODE,AMOUNT) " & "values(" & strTAX_RETURN_ID & ",'" & Replace(currRow.Cells("COUNTY_CODE").Value & "", "'", "''") & "'," & strAMOUNT & ")")
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Skips when tab 4 is hidden. Otherwise all SCHT rows for the return are deleted and every row
    ''' of both grids is inserted, selected or not, with nulls as 0 and values converted by CDec.
    ''' </summary>
    Private Sub SaveSchT()
        If Not TabWorkSheet.TabPages(4).TabVisible Then Exit Sub
        Dim currRow As Janus.Windows.GridEX.GridEXRow
        Dim rowList As Janus.Windows.GridEX.GridEXRow()
        If strTAX_RETURN_ID <> "" Then
            oDBTools.UpdateSQL("delete * from SCHT where TAX_RETURN_ID = " & strTAX_RETURN_ID)
            Dim I As Integer
            Dim strColA, strColB, strColC As String
            rowList = GEXSchT1.GetRows
            ' ORDERID counts on from 100, so the first grid's rows get 101, 102 and so on in grid
            ' order.
            I = 100
            For Each currRow In rowList
                I = I + 1
                strColA = IIf(IsDBNull(currRow.Cells("COLUMN_A").Value), "0", currRow.Cells("COLUMN_A").Value)
                strColB = IIf(IsDBNull(currRow.Cells("COLUMN_B").Value), "0", currRow.Cells("COLUMN_B").Value)
                strColC = IIf(IsDBNull(currRow.Cells("COLUMN_C").Value), "0", currRow.Cells("COLUMN_C").Value)
                strColA = CDec(strColA)
                strColB = CDec(strColB)
                strColC = CDec(strColC)
                oDBTools.InsertSQL("insert into SCHT (TAX_RETURN_ID,COLUMNA,COLUMNB,COLUMNC,ORDERID) " _
                & "values(" & strTAX_RETURN_ID & "," & strColA & "," & strColB & "," _
                & strColC & "," & I & ")")
            Next

            rowList = GEXSchT2.GetRows
            ' The second grid starts at 200, so its third row gets 203 and its rows sort after the
            ' first grid's.
            I = 200
            For Each currRow In rowList
                I = I + 1
                strColA = IIf(IsDBNull(currRow.Cells("COLUMN_A").Value), "0", currRow.Cells("COLUMN_A").Value)
                strColB = IIf(IsDBNull(currRow.Cells("COLUMN_B").Value), "0", currRow.Cells("COLUMN_B").Value)
                strColC = IIf(IsDBNull(currRow.Cells("COLUMN_C").Value), "0", currRow.Cells("COLUMN_C").Value)
                strColA = CDec(strColA)
                strColB = CDec(strColB)
                strColC = CDec(strColC)
                oDBTools.InsertSQL("insert into SCHT (TAX_RETURN_ID,COLUMNA,COLUMNB,COLUMNC,ORDERID) " _
                & "values(" & strTAX_RETURN_ID & "," & strColA & "," & strColB & "," _
                & strColC & "," & I & ")")
            Next
        End If
    End Sub

    ''' <summary>
    ''' Replaces the cover letter row for the return by deleting and inserting, doubling single
    ''' quotes in both texts.
    ''' </summary>
    Private Sub SaveCoverLetter()
        Dim sDear As String
        If strTAX_RETURN_ID <> "" Then
            oDBTools.UpdateSQL("delete * from COVERLETTER where TAX_RETURN_ID = " & strTAX_RETURN_ID)
            sDear = Replace(Trim(DEAR.Text), "'", "''")
            ' An empty DEAR is stored as a single space.
            oDBTools.InsertSQL("insert into COVERLETTER (TAX_RETURN_ID,NGAY,DEAR) " _
            & "values (" & strTAX_RETURN_ID & ",'" & Replace(NGAY.Text, "'", "''") & "','" _
            & IIf(sDear = "", " ", sDear) & "')")
        End If
    End Sub

    ''' <summary>
    ''' Location changes reload sales tax only after bLoaded is set.
    ''' </summary>
    Private Sub cmbLocation_SelectedItemChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbLocation.SelectedItemChanged
        If bLoaded Then LoadSaleTax()
    End Sub

    ''' <summary>
    ''' Does nothing without a tax return id; otherwise runs the eight ...2MainWorkSheet steps in
    ''' the order listed.
    ''' </summary>
    Private Sub FormWorkSheet2MainWorkSheet()
        If strTAX_RETURN_ID <> "" Then
            SaleTax2MainWorkSheet()
            FuelSeller2MainWorkSheet()
            Values501TK2MainWorkSheet()
            SchA2MainWorkSheet()
            SchC2MainWorkSheet()
            SchB2MainWorkSheet()
            SchT2MainWorkSheet()
            CoverLetter2MainWorkSheet()
        End If
    End Sub
End Class
