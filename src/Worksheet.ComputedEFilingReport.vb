' Fills a PDF e-filing report template with the figures of the computed sales tax return and opens
' it in a viewer dialog. The first character of TAX_FORM, after every "V" is removed, picks the
' main form. A CMainForm, a header/footer source and a Calculator are then built, and the
' worksheet is copied into the calculator. After ShowMessage agrees, a template is chosen from the
' form letter, IS_SINGLE and whether fBoxB1C is nonzero. Summary lines, Other entries, Schedule A,
' B and C rows and fuel supplier rows are written from the calculator, the worksheet, grids and a
' database query. Every oCalculator read depends on MainWorkSheet2Calculator having run first.
Imports System.IO

Partial Public Class Worksheet
    Inherits System.Windows.Forms.Form
#Region "E-Filing Report of the computed return"

    ''' <summary>
    ''' Builds the main form, hands the worksheet to the calculator and, only when ShowMessage
    ''' returns True, fills and shows the e-filing report. SaveLine19 and the isNewData reset run whether or not
    ''' the report is shown, but not after any Exit Sub.
    ''' </summary>
    Private Sub ShowEFilingReport()
        ' FormViewPDFPeriod is passed to the CMainForm constructor below, so it must be set before
        ' that object is built.
        FormViewPDFPeriod = Period
        Dim sReportFileName As String
        Dim sformTitle As String = "Efile Filing Report "
        ' The PDF object is unlocked before it loads any template or sets any field.
        oPDF.UnlockKey("YOUR_QUICKPDF_UNLOCK_KEY")
        ' IndexOf(...) = 0 tests the first character after all "V" characters are removed, not
        ' only a leading one. For example, "VB" becomes "B" and gets BOE-401-A. The letters A, B
        ' and M share BOE-401-A.
        If oClient.TAX_FORM.Replace("V", "").IndexOf("A") = 0 Or oClient.TAX_FORM.Replace("V", "").IndexOf("B") = 0 Or oClient.TAX_FORM.Replace("V", "").IndexOf("M") = 0 Then
            sMainForm = "BOE-401-A"
        ElseIf oClient.TAX_FORM.Replace("V", "").IndexOf("E") = 0 Then
            sMainForm = "BOE-401-EZ"
        ElseIf oClient.TAX_FORM.Replace("V", "").IndexOf("G") = 0 Then
            sMainForm = "BOE-401-GS"
        Else
            Exit Sub
        End If
        sPath = GetSavedFormPath()
        ' The main form is built for the current client, the chosen form name and the period set
        ' above. Its GroupPages result is kept in sFileName.
        oMainForm = New CMainForm(MainForm.oDBTools.Connection, sPath, MainForm.oClients.CurrentClientID, sMainForm, FormViewPDFPeriod, Type531Form)
        sFileName = oMainForm.GroupPages

        oHeaderFooter = New CPdfHeaderFooter(oMainForm)
        ' The calculator reads its formulas from the file that the main form points to. It must
        ' exist before ProcessSupplementForm and the worksheet copy run.
        oCalculator = New Calculator(oMainForm.GetFormulaFilePath)
        ProcessSupplementForm()
        ' Every oCalculator("...") lookup below reads values computed from this copy of the
        ' worksheet.
        oMainWorkSheet.MainWorkSheet2Calculator(oCalculator)
        ' When ShowMessage returns False, no template is loaded and control goes straight to
        ' SaveLine19.
        If ShowMessage() Then
            Dim sSupRow As String
            Dim dLocalTaxRate As Double
            Dim dTotalLocalAmount As Double
            Dim dTotalOther As Double
            Dim iReportRow As Integer
            Dim strLocalCode As String
            Dim dsLocations As DataSet
            Dim sCity As String
            Dim aOtherName() As String
            Dim dLocalTax As Double
            Dim dTotalDueSch1 As Double
            Dim aOtherAmount() As Double
            Dim iRow As Integer
            Dim dKeep As Double
            dKeep = 0
            sCity = ""
            strLocalCode = ""
            dLocalTaxRate = 0.0
            dTotalDueSch1 = 0.0
            dLocalTax = 0.0
            dTotalLocalAmount = 0.0
            ' Slots 0..20 are allocated here, but the Other parsing below resizes both arrays to
            ' the entry count of its lines, never dropping a filled slot.
            ReDim aOtherName(20)
            ReDim aOtherAmount(20)
            dsLocations = New DataSet()
            iReportRow = 0
            sformTitle = "Efile Filing Report "
            oPDF.UnlockKey("YOUR_QUICKPDF_UNLOCK_KEY")

            ' The checks run in order, so an A form with IS_SINGLE "YES" is caught here and one
            ' with "NO" at the later A branch. The _SB suffix is added whenever fBoxB1C is
            ' nonzero. Example: form "M" with fBoxB1C = 0 gives ReportEFiling401A.pdf.
            If (oClient.TAX_FORM.Replace("V", "").IndexOf("A") = 0 And oClient.IS_SINGLE = "YES") Or oClient.TAX_FORM.Replace("V", "").IndexOf("E") = 0 Or oClient.TAX_FORM.Replace("V", "").IndexOf("M") = 0 Then
                If oCalculator("fBoxB1C") <> 0 Then
                    sReportFileName = "ReportEFiling401A_SB.pdf"
                Else
                    sReportFileName = "ReportEFiling401A.pdf"
                End If
            ElseIf oClient.TAX_FORM.Replace("V", "").IndexOf("B") = 0 Then
                If oCalculator("fBoxB1C") <> 0 Then
                    ' This branch tests Contains("NO"), while the others compare with "=".
                    ' Example: B, IS_SINGLE "NO", fBoxB1C 500 gives
                    ' ReportEFiling401A_SCHB_SCHC_SB.pdf, and any value without "NO" gives the
                    ' SCHB-only files.
                    If oClient.IS_SINGLE.Contains("NO") Then
                        sReportFileName = "ReportEFiling401A_SCHB_SCHC_SB.pdf"
                    Else
                        sReportFileName = "ReportEFiling401A_SCHB_SB.pdf"
                    End If
                Else
                    If oClient.IS_SINGLE.Contains("NO") Then
                        sReportFileName = "ReportEFiling401A_SCHB_SCHC.pdf"
                    Else
                        sReportFileName = "ReportEFiling401A_SCHB.pdf"
                    End If
                End If
            ElseIf oClient.TAX_FORM.Replace("V", "").IndexOf("A") = 0 And oClient.IS_SINGLE = "NO" Then
                If oCalculator("fBoxB1C") <> 0 Then
                    sReportFileName = "ReportEFiling401A_SCHC_SB.pdf"
                Else
                    sReportFileName = "ReportEFiling401A_SCHC.pdf"
                End If
            ElseIf oClient.TAX_FORM.Replace("V", "").IndexOf("G") = 0 And oClient.IS_SINGLE = "YES" Then
                If oCalculator("fBoxB1C") <> 0 Then
                    sReportFileName = "ReportEFiling401GS_SB.pdf"
                Else
                    sReportFileName = "ReportEFiling401GS.pdf"
                End If
            ElseIf oClient.TAX_FORM.Replace("V", "").IndexOf("G") = 0 And oClient.IS_SINGLE = "NO" Then
                If oCalculator("fBoxB1C") <> 0 Then
                    sReportFileName = "ReportEFiling401GS_SCHC_SB.pdf"
                Else
                    sReportFileName = "ReportEFiling401GS_SCHC.pdf"
                End If

            Else
                ' An A or G form whose IS_SINGLE is neither "YES" nor "NO" ends here, so no
                ' template is loaded.
                Exit Sub
            End If

            ' All later writes address form fields by title inside this loaded template, so the
            ' field names must match the chosen file.
            oPDF.LoadFromFile(GetPDFPath() & "Reports&Labels/" & sReportFileName)
            oPDF.SetFormFieldValueByTitle("CompanyName", oHeaderFooter.BusinessName)
            oPDF.SetFormFieldValueByTitle("CompanyAddress", oHeaderFooter.ClientAddr & ", " & oHeaderFooter.CityStateZipCode & " * Tel. " & oHeaderFooter.ClientPhone)
            oPDF.SetFormFieldValueByTitle("AccountNo", oHeaderFooter.AccountNO_LoginCode)
            ' IIf evaluates both arguments, so both period properties are read. The worksheet's
            ' own period text wins whenever it is not empty.
            sSupRow = "For Period " & IIf(oMainWorkSheet.TAXRETURN_PERIOD_FOR <> "", oMainWorkSheet.TAXRETURN_PERIOD_FOR, oHeaderFooter.PeriodFor)
            oPDF.SetFormFieldValueByTitle("Period", sSupRow)
            ' Format with "currency" uses the current culture's currency format for every money
            ' field below.
            oPDF.SetFormFieldValueByTitle("1TotalGrossSales", Format(oCalculator("s01"), "currency"))
            oPDF.SetFormFieldValueByTitle("2Purchases", Format(oCalculator("s02"), "currency"))
            oPDF.SetFormFieldValueByTitle("3Total", Format(oCalculator("f3"), "currency"))
            oPDF.SetFormFieldValueByTitle("4SalesToOther", Format(oCalculator("s50"), "currency"))
            oPDF.SetFormFieldValueByTitle("5NonTaxableSales", Format(oCalculator("s51"), "currency"))
            oPDF.SetFormFieldValueByTitle("6NonTaxableLabor", Format(oCalculator("s52"), "currency"))
            oPDF.SetFormFieldValueByTitle("7SalesGovernment", Format(oCalculator("s53"), "currency"))
            oPDF.SetFormFieldValueByTitle("8SalesInterstate", Format(oCalculator("s54"), "currency"))
            oPDF.SetFormFieldValueByTitle("9SalesTax", Format(oCalculator("s55"), "currency"))
            oPDF.SetFormFieldValueByTitle("SectionDE", Format(oCalculator("s72"), "currency"))
            ' The name and amount slots are reset to "" and 0, because the parsing below adds into
            ' the amount slots with +=.
            For iRow = 0 To 20
                aOtherName(iRow) = ""
                aOtherAmount(iRow) = 0
            Next
            dTotalOther = 0.0
            ' Text of a single non-space character skips the parsing, but the check at the "See
            ' attached statement" step still passes for it. The total field is then written as
            ' zero.
            If oMainWorkSheet.Other.Trim.Length > 1 Then
                ' Split receives vbCrLf as a String, but the .NET Framework Split overloads
                ' take Chars, so only the first character (CR) is used as the separator. Each
                ' piece can therefore start with an LF, which the Trim calls below remove. Lines
                ' of one character or fewer after trimming are skipped.
                For Each sLine As String In oMainWorkSheet.Other.Replace("$", "").Split(vbCrLf)
                    If sLine.Trim.Length > 1 Then
                        ' Each line holds "#"-separated entries. Each entry is split on "\", with
                        ' the name at index 1 and the amount at index 2, and "$" is stripped
                        ' first. Example: "x\Rent\100#y\Fees\20" fills slot 0 with Rent 100 and
                        ' slot 1 with Fees 20. A following line "x\Fees\5" is dropped, because
                        ' slot 0 already holds Rent.
                        Dim aEntries() As String = sLine.Trim.Split("#")
                        ' The slot count follows the entry count of the current line, but never drops
                        ' a slot that an earlier line filled. Resize adds empty slots when the line
                        ' is longer.
                        Array.Resize(aOtherName, Math.Max(aEntries.Length, Array.FindLastIndex(aOtherName, Function(s) s <> "") + 1))
                        ' The amounts array follows the name array's length, so the two stay
                        ' paired by index. On the first parsed line, no slot is filled yet, so
                        ' FindLastIndex gives -1 and both arrays shrink from 21 slots to the entry
                        ' count.
                        Array.Resize(aOtherAmount, aOtherName.Length)
                        For iCol As Integer = 0 To aEntries.Length - 1
                            ' An entry with fewer than three "\" parts makes aEntry(1) or
                            ' aEntry(2) throw. A non-numeric amount makes Double.Parse throw. New
                            ' slots from Resize are Nothing, which VB compares as equal to "", so
                            ' they count as empty.
                            Dim aEntry() As String = aEntries(iCol).Split("\")
                            ' Slots are matched by column position, not by name. An entry is added
                            ' only when its slot is empty or already holds the same name.
                            ' Otherwise it is dropped from both the slot and dTotalOther, so
                            ' 10_0Other always equals the sum of the accepted entries.
                            If aOtherName(iCol) = "" Or aOtherName(iCol) = aEntry(1) Then
                                aOtherName(iCol) = aEntry(1)
                                aOtherAmount(iCol) += Double.Parse(aEntry(2))
                                dTotalOther += Double.Parse(aEntry(2))
                            End If
                        Next
                    End If
                Next
            End If
            '******** Add Sort part Gross receipt in CA *********************************************************************
            Array.Sort(aOtherName, aOtherAmount)
            If oMainWorkSheet.Other.Trim() <> "" Then
                oPDF.SetFormFieldValueByTitle("10_1_0Other", "See attached statement")
                oPDF.SetFormFieldValueByTitle("10_0Other", Format(dTotalOther, "currency"))
            End If

            ' A slot whose amount is 0 writes no fields but still uses its index. Field numbers
            ' can therefore skip, for example 10_2 then 10_4.
            For iRow = 0 To aOtherName.Length - 1
                If aOtherAmount(iRow) <> 0 Then
                    ' sCity is only a buffer for field titles here. Slot 0 writes "10_1_1Other"
                    ' for the name and "10_1Other" for the amount.
                    sCity = "10_" & (iRow + 1) & "_1Other"
                    oPDF.SetFormFieldValueByTitle(sCity, aOtherName(iRow))
                    sCity = "10_" & (iRow + 1) & "Other"
                    oPDF.SetFormFieldValueByTitle(sCity, Format(aOtherAmount(iRow), "currency"))
                End If
            Next
            oPDF.SetFormFieldValueByTitle("11TotalDeductions", Format(oCalculator("f401SectionA"), "currency"))
            oPDF.SetFormFieldValueByTitle("TaxRecoveryDeductions", Format(oCalculator("fBoxB1C"), "currency"))
            If WorkSheetSalesTax2.txt_SALETAX_LINE_56_A.Value <> 0 Then
                oPDF.SetFormFieldValueByTitle("SB_ColumnA1", Format(WorkSheetSalesTax2.txt_SALETAX_LINE_56_A.Value, "currency"))
            End If
            If WorkSheetSalesTax2.txt_SALETAX_LINE_56.Value <> 0 Then
                oPDF.SetFormFieldValueByTitle("SB_ColumnB1", Format(WorkSheetSalesTax2.txt_SALETAX_LINE_56.Value, "currency"))
            End If
            If WorkSheetSalesTax2.txt_SALETAX_LINE_56_C.Value <> 0 Then
                oPDF.SetFormFieldValueByTitle("SB_ColumnAB1", Format(WorkSheetSalesTax2.txt_SALETAX_LINE_56_C.Value, "currency"))
            End If
            If WorkSheetSalesTax2.txt_SALETAX_LINE_62_A.Value <> 0 Then
                oPDF.SetFormFieldValueByTitle("SB_ColumnA2", Format(WorkSheetSalesTax2.txt_SALETAX_LINE_62_A.Value, "currency"))
            End If
            If WorkSheetSalesTax2.txt_SALETAX_LINE_62.Value <> 0 Then
                oPDF.SetFormFieldValueByTitle("SB_ColumnB2", Format(WorkSheetSalesTax2.txt_SALETAX_LINE_62.Value, "currency"))
            End If
            If WorkSheetSalesTax2.txt_SALETAX_LINE_62_C.Value <> 0 Then
                oPDF.SetFormFieldValueByTitle("SB_ColumnAB2", Format(WorkSheetSalesTax2.txt_SALETAX_LINE_62_C.Value, "currency"))
            End If
            If WorkSheetSalesTax2.txt_SALETAX_LINE_57_A.Value <> 0 Then
                oPDF.SetFormFieldValueByTitle("SB_ColumnA3", Format(WorkSheetSalesTax2.txt_SALETAX_LINE_57_A.Value, "currency"))
            End If
            If WorkSheetSalesTax2.txt_SALETAX_LINE_57.Value <> 0 Then
                oPDF.SetFormFieldValueByTitle("SB_ColumnB3", Format(WorkSheetSalesTax2.txt_SALETAX_LINE_57.Value, "currency"))
            End If
            If WorkSheetSalesTax2.txt_SALETAX_LINE_57_C.Value <> 0 Then
                oPDF.SetFormFieldValueByTitle("SB_ColumnAB3", Format(WorkSheetSalesTax2.txt_SALETAX_LINE_57_C.Value, "currency"))
            End If
            If WorkSheetSalesTax2.txt_SALETAX_LINE_58_A.Value <> 0 Then
                oPDF.SetFormFieldValueByTitle("SB_ColumnA4", Format(WorkSheetSalesTax2.txt_SALETAX_LINE_58_A.Value, "currency"))
            End If
            If WorkSheetSalesTax2.txt_SALETAX_LINE_58.Value <> 0 Then
                oPDF.SetFormFieldValueByTitle("SB_ColumnB4", Format(WorkSheetSalesTax2.txt_SALETAX_LINE_58.Value, "currency"))
            End If
            If WorkSheetSalesTax2.txt_SALETAX_LINE_58_C.Value <> 0 Then
                oPDF.SetFormFieldValueByTitle("SB_ColumnAB4", Format(WorkSheetSalesTax2.txt_SALETAX_LINE_58_C.Value, "currency"))
            End If
            If WorkSheetSalesTax2.txt_SALETAX_LINE_59_A.Value <> 0 Then
                oPDF.SetFormFieldValueByTitle("SB_ColumnA5", Format(WorkSheetSalesTax2.txt_SALETAX_LINE_59_A.Value, "currency"))
            End If
            If WorkSheetSalesTax2.txt_SALETAX_LINE_59.Value <> 0 Then
                oPDF.SetFormFieldValueByTitle("SB_ColumnB5", Format(WorkSheetSalesTax2.txt_SALETAX_LINE_59.Value, "currency"))
            End If
            If WorkSheetSalesTax2.txt_SALETAX_LINE_59_C.Value <> 0 Then
                oPDF.SetFormFieldValueByTitle("SB_ColumnAB5", Format(WorkSheetSalesTax2.txt_SALETAX_LINE_59_C.Value, "currency"))
            End If

            ' Row 6 is always written from the calculator totals, even when they are zero.
            oPDF.SetFormFieldValueByTitle("SB_ColumnA6", Format(oCalculator("fBoxB1A"), "currency"))
            oPDF.SetFormFieldValueByTitle("SB_ColumnB6", Format(oCalculator("fBoxB1B"), "currency"))
            oPDF.SetFormFieldValueByTitle("SB_ColumnAB6", Format(oCalculator("fBoxB1C"), "currency"))
            oPDF.SetFormFieldValueByTitle("SB_ColumnA7", "0.250%")
            ' Math.Round with 0 digits rounds halves to the nearest even whole number. Example:
            ' fBoxB1A 12,345 × 0.0025 = 30.8625, shown as $31. The same value also goes to
            ' TaxRecoveryAdjustments.
            oPDF.SetFormFieldValueByTitle("SB_ColumnA8", Format(Math.Round(oCalculator("fBoxB1A") * 0.0025, 0), "currency"))
            oPDF.SetFormFieldValueByTitle("TaxRecoveryAdjustments", Format(Math.Round(oCalculator("fBoxB1A") * 0.0025, 0), "currency"))
            oPDF.SetFormFieldValueByTitle("12TotalTaxable", Format(oCalculator("f12"), "currency"))
            oPDF.SetFormFieldValueByTitle("1stPrepayment", Format(txt_TAXRETURN_1STPREPAYMENT.Value, "currency"))
            oPDF.SetFormFieldValueByTitle("2ndPrepayment", Format(txt_TAXRETURN_2NDPREPAYMENT.Value, "currency"))
            oPDF.SetFormFieldValueByTitle("22LessTaxPrepayment", Format(oCalculator("f22"), "currency"))
            oPDF.SetFormFieldValueByTitle("19TotalTaxDue", Format(oCalculator("f19"), "currency"))
            oPDF.SetFormFieldValueByTitle("21NetTotalTaxDue", Format(oCalculator("f21"), "currency"))
            oPDF.SetFormFieldValueByTitle("23RemainingTax", Format(oCalculator("f23"), "currency"))
            oPDF.SetFormFieldValueByTitle("24Penalty", Format(oCalculator("f24"), "currency"))
            ' Interest is computed here, not read from the calculator. Example: f23 = 1,000 and 3
            ' months late gives 1,000 × 0.005 × 3 = 15. EZ forms overwrite this field below.
            oPDF.SetFormFieldValueByTitle("25Interest", Format(Math.Round(oCalculator("f23") * 0.005 * txt_TAXRETURN_MONTH_LATE.Value, 0), "currency"))
            oPDF.SetFormFieldValueByTitle("26TotalAmountDue", Format(oCalculator("f26"), "currency"))
            oPDF.SetFormFieldValueByTitle("25Numberofmonthlate", ". Number of months overdue: " & txt_TAXRETURN_MONTH_LATE.Value)
            ' 18DistrictTax comes from f16 and 17LocalTax from f17. These fields and several above
            ' get different calculator lines for EZ forms in the next block.
            oPDF.SetFormFieldValueByTitle("18DistrictTax", Format(oCalculator("f16"), "currency"))
            oPDF.SetFormFieldValueByTitle("17LocalTax", Format(oCalculator("f17"), "currency"))


            ' This block covers the 401-A family (A, B, M) and EZ. G forms take the two ElseIf
            ' branches further down.
            If (oClient.TAX_FORM.Replace("V", "").IndexOf("A") = 0 Or oClient.TAX_FORM.Replace("V", "").IndexOf("E") = 0 Or oClient.TAX_FORM.Replace("V", "").IndexOf("B") = 0 Or oClient.TAX_FORM.Replace("V", "").IndexOf("M") = 0) Then
                ' For EZ, the calculator line numbers are shifted: both tax-due fields read f13,
                ' and 17LocalTax is f12 × 0.01 rounded. Example: f12 = 25,000 gives $250.
                If oClient.TAX_FORM.Replace("V", "").IndexOf("E") = 0 Then
                    oPDF.SetFormFieldValueByTitle("11TotalDeductions", Format(oCalculator("f11"), "currency"))
                    oPDF.SetFormFieldValueByTitle("12TotalTaxable", Format(oCalculator("f12"), "currency"))
                    oPDF.SetFormFieldValueByTitle("19TotalTaxDue", Format(oCalculator("f13"), "currency"))
                    oPDF.SetFormFieldValueByTitle("21NetTotalTaxDue", Format(oCalculator("f13"), "currency"))
                    oPDF.SetFormFieldValueByTitle("22LessTaxPrepayment", Format(oCalculator("f14"), "currency"))
                    oPDF.SetFormFieldValueByTitle("23RemainingTax", Format(oCalculator("f15"), "currency"))
                    oPDF.SetFormFieldValueByTitle("24Penalty", Format(oCalculator("f16"), "currency"))
                    oPDF.SetFormFieldValueByTitle("25Interest", Format(oCalculator("f17"), "currency"))
                    oPDF.SetFormFieldValueByTitle("26TotalAmountDue", Format(oCalculator("f18"), "currency"))
                    oPDF.SetFormFieldValueByTitle("18DistrictTax", Format(oCalculator("f12"), "currency"))
                    oPDF.SetFormFieldValueByTitle("17LocalTax", Format(Math.Round(Double.Parse(oCalculator("f12")) * 0.01, 0), "currency"))
                End If
                ' The Schedule A rows come from the district grid only while the third tab is
                ' visible. Otherwise EZ takes a single-location path, and other forms leave
                ' Schedule A empty with a total of 0.
                If TabWorkSheet.TabPages(2).TabVisible = True Then
                    If oClient.TAX_FORM.Replace("V", "").IndexOf("M") = 0 Then
                        iReportRow = 1
                        ' The DISTRICT_TAX_NAME sort is reapplied before the rows are read by
                        ' position.
                        GEXDistrictTax.RootTable.SortKeys.Clear()
                        GEXDistrictTax.RootTable.SortKeys.Add("DISTRICT_TAX_NAME")
                        For i = 0 To GEXDistrictTax.RowCount - 1
                            ' Only rows with SELECT checked are written, and iReportRow numbers
                            ' them from 1 with no gaps, whatever unchecked rows lie between.
                            If GEXDistrictTax.GetRow(i).Cells("SELECT").Value = True Then
                                sCity = GEXDistrictTax.GetRow(i).Cells("DISTRICT_TAX_NAME").Value
                                strLocalCode = GEXDistrictTax.GetRow(i).Cells("LOCAL_CODE_ID").Value
                                dLocalTaxRate = GetRate(strLocalCode)
                                oPDF.SetFormFieldValueByTitle("SCHA1_TaxArea" & iReportRow, sCity & " - " & strLocalCode)
                                ' The rate is written as the raw number returned by GetRate, not
                                ' formatted.
                                oPDF.SetFormFieldValueByTitle("SCHA1_TaxRate" & iReportRow, dLocalTaxRate)
                                dLocalTax = GEXDistrictTax.GetRow(i).Cells("A2_A3_A5").Value
                                dTotalLocalAmount += dLocalTax
                                ' The running due sums the unrounded products, while each row
                                ' shows its own rounded product. Example: two rows of 1,234 at
                                ' rate 0.01 show $12 each, but the sum is 24.68. The M branch
                                ' writes that total without rounding, and the branch below rounds
                                ' it to $25.
                                dTotalDueSch1 += dLocalTax * dLocalTaxRate
                                oPDF.SetFormFieldValueByTitle("SCHA1_LocalTax" & iReportRow, Format(dLocalTax, "currency"))
                                oPDF.SetFormFieldValueByTitle("SCHA1_TaxDue" & iReportRow, Format(Math.Round(dLocalTax * dLocalTaxRate, 0), "currency"))
                                iReportRow += 1
                            End If
                        Next
                        oPDF.SetFormFieldValueByTitle("SCHA1_LocalTax21", Format(dTotalLocalAmount, "currency"))
                        oPDF.SetFormFieldValueByTitle("SCHA1_TaxDue21", Format(dTotalDueSch1, "currency"))

                    Else

                        iReportRow = 1
                        GEXDistrictTax.RootTable.SortKeys.Clear()
                        GEXDistrictTax.RootTable.SortKeys.Add("DISTRICT_TAX_NAME")

                        For i = 0 To GEXDistrictTax.RowCount - 1
                            If GEXDistrictTax.GetRow(i).Cells("SELECT").Value = True Then
                                sCity = GEXDistrictTax.GetRow(i).Cells("DISTRICT_TAX_NAME").Value
                                strLocalCode = GEXDistrictTax.GetRow(i).Cells("LOCAL_CODE_ID").Value
                                dLocalTaxRate = GetRate(strLocalCode)
                                oPDF.SetFormFieldValueByTitle("SCHA1_TaxArea" & iReportRow, sCity & " - " & strLocalCode)
                                oPDF.SetFormFieldValueByTitle("SCHA1_TaxRate" & iReportRow, dLocalTaxRate)
                                dLocalTax = 0
                                ' The loop does not stop at a match, so the last SchA entry with
                                ' the same local code wins. With no match, the local tax stays 0.
                                For Each sch As SchAStruct In oMainWorkSheet.SchA
                                    If strLocalCode = sch.LocalCode Then
                                        dLocalTax = sch.Col5
                                    End If
                                Next

                                dTotalLocalAmount += dLocalTax
                                dTotalDueSch1 += dLocalTax * dLocalTaxRate
                                oPDF.SetFormFieldValueByTitle("SCHA1_LocalTax" & iReportRow, Format(dLocalTax, "currency"))
                                oPDF.SetFormFieldValueByTitle("SCHA1_TaxDue" & iReportRow, Format(Math.Round(dLocalTax * dLocalTaxRate, 0), "currency"))
                                iReportRow += 1
                            End If
                        Next

                        oPDF.SetFormFieldValueByTitle("SCHA1_LocalTax21", Format(dTotalLocalAmount, "currency"))
                        oPDF.SetFormFieldValueByTitle("SCHA1_TaxDue21", Format(Math.Round(dTotalDueSch1, 0), "currency"))
                    End If


                ElseIf oClient.TAX_FORM.Replace("V", "").IndexOf("E") = 0 Then
                    iReportRow = 1
                    dLocalTax = Double.Parse(oCalculator("f12"))
                    strLocalCode = GetLocalCode(strLOCATION_ID, Period)
                    ' GetRate receives sCity, which at this point still holds the last Other field
                    ' title built above ("" if none was built). The area label below uses sCity as
                    ' it stands after this call.
                    dLocalTaxRate = GetRate(strLocalCode, sCity)
                    dTotalDueSch1 += dLocalTax * dLocalTaxRate

                    oPDF.SetFormFieldValueByTitle("SCHA1_TaxArea" & iReportRow, sCity & " - " & strLocalCode)
                    oPDF.SetFormFieldValueByTitle("SCHA1_TaxRate" & iReportRow, dLocalTaxRate)
                    oPDF.SetFormFieldValueByTitle("SCHA1_LocalTax" & iReportRow, Format(dLocalTax, "currency"))
                    oPDF.SetFormFieldValueByTitle("SCHA1_TaxDue" & iReportRow, Format(Math.Round(dLocalTax * dLocalTaxRate, 0), "currency"))
                    iReportRow += 1
                    oPDF.SetFormFieldValueByTitle("SCHA1_TaxDue21", Format(Math.Round(dTotalDueSch1, 0), "currency"))
                End If
                ' The district total is the Schedule A due gathered by whichever path ran above,
                ' rounded. It is 0 when none ran.
                oPDF.SetFormFieldValueByTitle("18TotalDistrictTax", Format(Math.Round(dTotalDueSch1, 0), "currency"))


                ' Schedule B is filled only while the fourth tab is visible. dTotalDueSch1 is
                ' reused as the county total, so it is reset first.
                If TabWorkSheet.TabPages.Item(3).TabVisible = True Then
                    dTotalDueSch1 = 0.0
                    iReportRow = 1
                    GEXSchB.RootTable.SortKeys.Clear()
                    GEXSchB.RootTable.SortKeys.Add("COUNTY_NAME")
                    For i = 0 To GEXSchB.RowCount - 1
                        If GEXSchB.GetRow(i).Cells("SELECT").Value = True Then
                            oPDF.SetFormFieldValueByTitle("SCHB_County" & iReportRow, GEXSchB.GetRow(i).Cells("COUNTY_NAME").Value)
                            oPDF.SetFormFieldValueByTitle("SCHB_Code" & iReportRow, GEXSchB.GetRow(i).Cells("COUNTY_CODE").Value)
                            oPDF.SetFormFieldValueByTitle("SCHB_Amount" & iReportRow, Format(GEXSchB.GetRow(i).Cells("Amount").Value, "currency"))
                            dTotalDueSch1 += GEXSchB.GetRow(i).Cells("Amount").Value
                            iReportRow += 1
                        End If
                    Next
                    oPDF.SetFormFieldValueByTitle("SCHB_Amount21", Format(Math.Round(dTotalDueSch1, 0), "currency"))
                    oPDF.SetFormFieldValueByTitle("SCHB_AmountB1", Format(Math.Round(dTotalDueSch1, 0), "currency"))
                    ' B2 is the local tax f17 less the county total. Example: f17 = 5,000 and
                    ' counties 3,200 give B1 $3,200, B2 $1,800 and a total of $5,000.
                    oPDF.SetFormFieldValueByTitle("SCHB_AmountB2", Format(Math.Round(Double.Parse(oCalculator("f17")) - dTotalDueSch1, 0), "currency"))
                    oPDF.SetFormFieldValueByTitle("SCHB_AmountTotal", Format(oCalculator("f17"), "currency"))
                End If

                ' The accumulator is reset again before it is reused for the Schedule C total.
                dTotalDueSch1 = 0.0

                iReportRow = 1
                ' Every SchC entry is written; there is no selection filter. Each amount is parsed
                ' with Double.Parse, so a non-numeric amount throws. The rows show rounded
                ' amounts, and the total rounds the unrounded sum.
                For Each schC As SchCStruct In oMainWorkSheet.SchC
                    oPDF.SetFormFieldValueByTitle("SCHC_BusinessAddress" & iReportRow, schC.LocationAddress)
                    oPDF.SetFormFieldValueByTitle("SCHC_SuboutltNo" & iReportRow, schC.SubOutlet)
                    oPDF.SetFormFieldValueByTitle("SCHC_TaxAreaCode" & iReportRow, schC.CityCode & " " & schC.LocalCode & " " & schC.DistrictCode)
                    oPDF.SetFormFieldValueByTitle("SCHC_Amount" & iReportRow, Format(Math.Round(Double.Parse(schC.Amount), 0), "currency"))
                    iReportRow += 1
                    dTotalDueSch1 += Double.Parse(schC.Amount)
                Next
                oPDF.SetFormFieldValueByTitle("SCHC_Amount16", Format(Math.Round(dTotalDueSch1, 0), "currency"))


                ' The query returns the client's non-master locations with their LINE_1 value for
                ' this tax return, ordered by sub-outlet number. Val turns an empty return id into
                ' 0, and the row loop below then writes nothing for that case.
                dsLocations = oDBTools.LoadToDataset("(CLIENT INNER JOIN LOCATION ON CLIENT.CLIENT_ID = LOCATION.CLIENT_ID) INNER JOIN SALETAX ON LOCATION.LOCATION_ID = SALETAX.LOCATION_ID", "ADDRESS, CITY,ZIP_CODE,LINE_1", "MASTER='NO' and CLIENT.CLIENT_ID=" & oClient.CLIENT_ID & " and TAX_RETURN_ID=" & Val(strTAX_RETURN_ID) & " order by SUB_OUTLET_NUMBER")
                For i = 0 To dsLocations.Tables(0).Rows.Count - 1
                    If strTAX_RETURN_ID <> "" Then
                        sCity = "Loca" & (i + 1) & "_Text"
                        oPDF.SetFormFieldValueByTitle(sCity, dsLocations.Tables(0).Rows(i)("ADDRESS").ToString & ",  " & dsLocations.Tables(0).Rows(i)("CITY").ToString & ",  " & dsLocations.Tables(0).Rows(i)("ZIP_CODE").ToString)
                        sCity = "Loca" & (i + 1) & "_Amount"
                        ' The "Line_1" lookup finds the LINE_1 column, because DataRow column
                        ' names match without regard to case. Rows fill Loca1, Loca2 and so on in
                        ' query order.
                        oPDF.SetFormFieldValueByTitle(sCity, Format(Math.Round(dsLocations.Tables(0).Rows(i)("Line_1"), 0), "currency"))

                    End If

                Next

            ElseIf oClient.TAX_FORM.Replace("V", "").IndexOf("G") = 0 And oClient.IS_SINGLE = "YES" Then
                Dim dTotarFuelPaid As Double
                Dim dTotalDieselPaid As Double
                Dim dTotalJetFuelPaid As Double
                Dim dTotalGallon As Double

                ' Single-location G forms write the partial state tax and the net transactions
                ' from calculator lines f70C and s15.
                oPDF.SetFormFieldValueByTitle("PartialStateTax", Format(oCalculator("f70C"), "currency"))
                oPDF.SetFormFieldValueByTitle("15AdditionalPercent", Format(lblDieselRate2.Text, "currency"))
                oPDF.SetFormFieldValueByTitle("15NetTransactions", Format(oCalculator("s15"), "currency"))


                dLocalTax = 0.0
                If GEXDistrictTax.RowCount > 0 Then
                    ' Only the first grid row is used, whether or not it is selected. With an
                    ' empty grid, the code stays "", so the SchA lookup finds no match and the
                    ' local tax stays 0; sCity keeps what it last held.
                    sCity = GEXDistrictTax.GetRow(0).Cells("DISTRICT_TAX_NAME").Value
                    strLocalCode = GEXDistrictTax.GetRow(0).Cells("LOCAL_CODE_ID").Value
                End If

                ' The local tax comes from the last SchA entry whose code matches the first grid
                ' row's code.
                For Each sch As SchAStruct In oMainWorkSheet.SchA
                    If strLocalCode = sch.LocalCode Then
                        dLocalTax = CDbl(sch.Col5)
                    End If
                Next
                dLocalTaxRate = GetRate(strLocalCode)
                dTotalDueSch1 = Math.Round(dLocalTax * dLocalTaxRate, 0)

                oPDF.SetFormFieldValueByTitle("18CityOf", sCity & " - " & strLocalCode)
                ' The printed district total comes from calculator line f18, not from the local
                ' tax times rate computed just above.
                oPDF.SetFormFieldValueByTitle("18TotalDistrictTax", Format(oCalculator("f18"), "currency"))
                With GEXFuelSeller
                    dTotarFuelPaid = 0
                    dTotalDieselPaid = 0
                    dTotalJetFuelPaid = 0
                    dTotalGallon = 0
                    ' Every fuel supplier row is written, numbered from 1. The total gallons add
                    ' motor fuel and diesel purchases. The format "###,##0" shows whole gallons
                    ' with group separators, for example 12345.6 gives "12,346".
                    For i = 0 To .RowCount - 1
                        dTotarFuelPaid += .GetRow(i).Cells("FUEL_PAID").Value
                        dTotalDieselPaid += .GetRow(i).Cells("DIESEL_PAID").Value
                        dTotalJetFuelPaid += .GetRow(i).Cells("AIRCRAFTJET_PAID").Value
                        dTotalGallon += .GetRow(i).Cells("FUEL_PUR").Value + .GetRow(i).Cells("DIESEL_PUR").Value

                        sCity = "SCHG_Suppliers_Name" & (i + 1)
                        oPDF.SetFormFieldValueByTitle(sCity, .GetRow(i).Cells("FUELSALE_NAME").Value)

                        sCity = "SCHG_Suppliers_Account" & (i + 1)
                        oPDF.SetFormFieldValueByTitle(sCity, .GetRow(i).Cells("ACCOUNT").Value)

                        sCity = "SCHG_MotorFuel_Gallons" & (i + 1)
                        oPDF.SetFormFieldValueByTitle(sCity, Format(.GetRow(i).Cells("FUEL_PUR").Value, "###,##0"))

                        sCity = "SCHG_MotorFuel_SalesTax" & (i + 1)
                        oPDF.SetFormFieldValueByTitle(sCity, Format(.GetRow(i).Cells("FUEL_PAID").Value, "currency"))

                        sCity = "SCHG_DieselFuel_Gallons" & (i + 1)
                        oPDF.SetFormFieldValueByTitle(sCity, Format(.GetRow(i).Cells("DIESEL_PUR").Value, "###,##0"))

                        sCity = "SCHG_DieselFuel_SalesTax" & (i + 1)
                        oPDF.SetFormFieldValueByTitle(sCity, Format(.GetRow(i).Cells("DIESEL_PAID").Value, "currency"))

                    Next
                End With

                oPDF.SetFormFieldValueByTitle("20SelsTaxPrepaid", Format(oCalculator("f20"), "currency"))
                ' The title has no row number, so this is the single rate field for the report,
                ' not a Schedule A row.
                oPDF.SetFormFieldValueByTitle("SCHA1_TaxRate", dLocalTaxRate)
                oPDF.SetFormFieldValueByTitle("SCHG_Total_Gallons", Format(dTotalGallon, "###,##0"))
                ' The fee is total gallons × 0.02, rounded. Example: 12,345 gallons gives 246.9,
                ' shown as $247.
                oPDF.SetFormFieldValueByTitle("Form501TK_TotalFeeDue", Format(Math.Round(dTotalGallon * 0.02, 0), "currency"))
                oPDF.SetFormFieldValueByTitle("Form501TK_AccountNo", oHeaderFooter.Account1234_501TK)

            ElseIf oClient.TAX_FORM.Replace("V", "").IndexOf("G") = 0 And oClient.IS_SINGLE = "NO" Then
                Dim dTotarFuelPaid As Double
                Dim dTotalDieselPaid As Double
                Dim dTotalJetFuelPaid As Double
                Dim dTotalGallon As Double

                ' The multi-location G branch writes the same state figures as the single-location
                ' one, then lists every selected district.
                oPDF.SetFormFieldValueByTitle("PartialStateTax", Format(oCalculator("f70C"), "currency"))
                oPDF.SetFormFieldValueByTitle("15AdditionalPercent", Format(lblDieselRate2.Text, "currency"))
                oPDF.SetFormFieldValueByTitle("15NetTransactions", Format(oCalculator("s15"), "currency"))


                dLocalTax = 0.0
                iReportRow = 1
                ' No sort key is set in this branch, so rows follow the grid's current order.
                ' After the loop, sCity, strLocalCode and dLocalTax hold the last selected row,
                ' and that row is what 18CityOf shows.
                For i = 0 To GEXDistrictTax.RowCount - 1
                    If GEXDistrictTax.GetRow(i).Cells("SELECT").Value = True Then
                        sCity = GEXDistrictTax.GetRow(i).Cells("DISTRICT_TAX_NAME").Value
                        strLocalCode = GEXDistrictTax.GetRow(i).Cells("LOCAL_CODE_ID").Value
                        dLocalTaxRate = GetRate(strLocalCode)
                        oPDF.SetFormFieldValueByTitle("SCHA1_TaxArea" & iReportRow, sCity & " - " & strLocalCode)
                        oPDF.SetFormFieldValueByTitle("SCHA1_TaxRate" & iReportRow, dLocalTaxRate)
                        dLocalTax = 0
                        For Each sch As SchAStruct In oMainWorkSheet.SchA
                            If strLocalCode = sch.LocalCode Then
                                dLocalTax = sch.Col5
                            End If
                        Next

                        dTotalDueSch1 += dLocalTax * dLocalTaxRate
                        oPDF.SetFormFieldValueByTitle("SCHA1_LocalTax" & iReportRow, Format(dLocalTax, "currency"))
                        oPDF.SetFormFieldValueByTitle("SCHA1_TaxDue" & iReportRow, Format(Math.Round(dLocalTax * dLocalTaxRate, 0), "currency"))
                        iReportRow += 1
                    End If
                Next
                ' This template's Schedule A total field is number 11, not 21 as in the 401-A
                ' templates.
                oPDF.SetFormFieldValueByTitle("SCHA1_TaxDue11", Format(Math.Round(dTotalDueSch1, 0), "currency"))

                ' The rate and due are recomputed for the last selected district. With no row
                ' selected, strLocalCode is still "" and dLocalTax is 0.
                dLocalTaxRate = GetRate(strLocalCode)
                dTotalDueSch1 = Math.Round(dLocalTax * dLocalTaxRate, 0)

                oPDF.SetFormFieldValueByTitle("18CityOf", sCity & " - " & strLocalCode)
                oPDF.SetFormFieldValueByTitle("18TotalDistrictTax", Format(oCalculator("f18"), "currency"))
                With GEXFuelSeller
                    dTotarFuelPaid = 0
                    dTotalDieselPaid = 0
                    dTotalJetFuelPaid = 0
                    dTotalGallon = 0
                    For i = 0 To .RowCount - 1
                        dTotarFuelPaid += .GetRow(i).Cells("FUEL_PAID").Value
                        dTotalDieselPaid += .GetRow(i).Cells("DIESEL_PAID").Value
                        dTotalJetFuelPaid += .GetRow(i).Cells("AIRCRAFTJET_PAID").Value
                        dTotalGallon += .GetRow(i).Cells("FUEL_PUR").Value + .GetRow(i).Cells("DIESEL_PUR").Value

                        sCity = "SCHG_Suppliers_Name" & (i + 1)
                        oPDF.SetFormFieldValueByTitle(sCity, .GetRow(i).Cells("FUELSALE_NAME").Value)

                        sCity = "SCHG_Suppliers_Account" & (i + 1)
                        oPDF.SetFormFieldValueByTitle(sCity, .GetRow(i).Cells("ACCOUNT").Value)

                        sCity = "SCHG_MotorFuel_Gallons" & (i + 1)
                        oPDF.SetFormFieldValueByTitle(sCity, Format(.GetRow(i).Cells("FUEL_PUR").Value, "###,##0"))

                        sCity = "SCHG_MotorFuel_SalesTax" & (i + 1)
                        oPDF.SetFormFieldValueByTitle(sCity, Format(.GetRow(i).Cells("FUEL_PAID").Value, "currency"))

                        sCity = "SCHG_DieselFuel_Gallons" & (i + 1)
                        oPDF.SetFormFieldValueByTitle(sCity, Format(.GetRow(i).Cells("DIESEL_PUR").Value, "###,##0"))

                        sCity = "SCHG_DieselFuel_SalesTax" & (i + 1)
                        oPDF.SetFormFieldValueByTitle(sCity, Format(.GetRow(i).Cells("DIESEL_PAID").Value, "currency"))

                    Next
                End With

                oPDF.SetFormFieldValueByTitle("20SelsTaxPrepaid", Format(oCalculator("f20"), "currency"))
                oPDF.SetFormFieldValueByTitle("SCHA1_TaxRate", dLocalTaxRate)
                oPDF.SetFormFieldValueByTitle("SCHG_Total_Gallons", Format(dTotalGallon, "###,##0"))
                oPDF.SetFormFieldValueByTitle("Form501TK_TotalFeeDue", Format(Math.Round(dTotalGallon * 0.02, 0), "currency"))
                oPDF.SetFormFieldValueByTitle("Form501TK_AccountNo", oHeaderFooter.Account1234_501TK)
                ' The Schedule C total is rebuilt from zero. Unlike the 401-A branch, each row
                ' here formats the raw amount without rounding. The total still rounds the parsed
                ' sum.
                dTotalDueSch1 = 0.0
                iReportRow = 1
                For Each schC As SchCStruct In oMainWorkSheet.SchC
                    oPDF.SetFormFieldValueByTitle("SCHC_BusinessAddress" & iReportRow, schC.LocationAddress)
                    oPDF.SetFormFieldValueByTitle("SCHC_SuboutltNo" & iReportRow, schC.SubOutlet)
                    oPDF.SetFormFieldValueByTitle("SCHC_TaxAreaCode" & iReportRow, schC.CityCode & " " & schC.LocalCode & " " & schC.DistrictCode)
                    oPDF.SetFormFieldValueByTitle("SCHC_Amount" & iReportRow, Format(schC.Amount, "currency"))
                    iReportRow += 1
                    dTotalDueSch1 += Double.Parse(schC.Amount)
                Next
                oPDF.SetFormFieldValueByTitle("SCHC_Amount11", Format(Math.Round(dTotalDueSch1, 0), "currency"))
            Else
                Exit Sub
            End If
            ' The filled report is saved in the user's temp folder under the template's file name.
            ' The viewer below opens that same path.
            oPDF.SaveToFile(Path.GetTempPath & sReportFileName)

            FormViewPdf.PDFFileName = Path.GetTempPath & sReportFileName
            FormViewPdf.PDFFormTitle = sformTitle
            ' ShowDialog blocks until the viewer closes, so SaveLine19 and the isNewData reset run
            ' only after the user has dismissed the report.
            FormViewPdf.ShowDialog()
        End If
        SaveLine19()
        isNewData = False
    End Sub
#End Region
End Class
