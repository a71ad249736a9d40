Imports System.Windows.Forms
Imports Janus.Windows.GridEX
Imports RalbeRio.MGeneral
Imports System.Data.SqlClient
Imports System.Runtime.InteropServices
Imports System.IO

Partial Public Class Worksheet
    Inherits System.Windows.Forms.Form

#Region "E-Filing Report "

    Private Sub cmdEFilingReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEFilingReport.Click
        Dim dblRate As Double
        Dim strLocalCode As String = ""
        Dim strTaxArea As String = ""
        Dim dblLocalTax As Double = 0
        Dim dblLine1 As Double = 0
        Dim dblTaxDueSchC As Double = 0
        Dim intIDReturnClient As Integer = 0
        Dim reportName, reportTitle, sFileName As String
        Dim dblLine19 As Double
        Dim dsReturn As DataSet
        Dim dbPartialStateTax As Double
        Dim intDem As Integer
        Dim dblNetTaxAmount As Double
        Dim dblRemainingTaxDue As Double
        Dim oRow As DataRow
        Dim strAddr As String
        Dim sLine As String
        Dim OPeriod As String
        'Gasoline
        Dim dblTotalGasGallons As Double
        Dim dblTotalDieGallons As Double
        Dim dblTotalJetGallons As Double

        Dim dblLine2 As Double
        Dim dblLine50 As Double  'subtract
        Dim dblLine51 As Double  'subtract
        Dim dblLine52 As Double  'subtract
        Dim dblLine53 As Double  'subtract
        Dim dblLine54 As Double  'subtract
        Dim dblLine55 As Double  'subtract
        ' dblOther1 to dblOther6 pair with strOther1 to strOther6 and hold one summed amount for
        ' each distinct OTHER label, with at most six labels.
        Dim dblOther1 As Double = 0
        Dim dblOther2 As Double = 0
        Dim dblOther3 As Double = 0
        Dim dblOther4 As Double = 0
        Dim dblOther5 As Double = 0
        Dim dblOther6 As Double = 0

        Dim strOther1 As String = ""
        Dim strOther2 As String = ""
        Dim strOther3 As String = ""
        Dim strOther4 As String = ""
        Dim strOther5 As String = ""
        Dim strOther6 As String = ""
        Dim dblLine9 As Double
        Dim dblLine10 As Double
        Dim dblTotalDeductions As Double = 0
        Dim dblTotalTaxable As Double = 0

        ' Unsaved edits are saved and reloaded first, because the figures below are read back from
        ' the database.
        If Me.HasChanged Then
            Call SaveWorkSheet()
            Call LoadWorkSheet()   '1-02-09
        End If

        reportTitle = "Efile Filing Report "
        ' The PDF object is unlocked before any template is loaded or any field is set on it.
        oPDF.UnlockKey("YOUR_QUICKPDF_UNLOCK_KEY")
        ' The order matters. A single-return "A" form uses the 401A template and a multiple one
        ' uses Schedule C, while "B" is tested before the non-single "A" case. A form starting
        ' with any other letter produces no report.
        If (oClient.TAX_FORM.IndexOf("A") = 0 And oClient.IS_SINGLE = "YES") Or oClient.TAX_FORM.IndexOf("E") = 0 Or oClient.TAX_FORM.IndexOf("M") = 0 Then '1/13/09
            reportName = "ReportEFiling401A.pdf"
            ' Every template is read from the "Reports&Labels/" folder under GetPDFPath().
            ' reportName is reused at the end as the file name of the saved copy.
            oPDF.LoadFromFile(GetPDFPath() & "Reports&Labels/" & reportName)

        ElseIf oClient.TAX_FORM.IndexOf("B") = 0 Then
            reportName = "ReportEFiling401A_SCHB.pdf" '2/23/10
            oPDF.LoadFromFile(GetPDFPath() & "Reports&Labels/" & reportName)

        ElseIf (oClient.TAX_FORM.IndexOf("A") = 0 And oClient.IS_SINGLE = "NO") Then  '05-11-2011
            reportName = "ReportEFiling401A_SCHC.pdf"
            oPDF.LoadFromFile(GetPDFPath() & "Reports&Labels/" & reportName)
        ElseIf oClient.TAX_FORM.IndexOf("G") = 0 Then
            reportName = "ReportEFiling401GS.pdf"
            oPDF.LoadFromFile(GetPDFPath() & "Reports&Labels/" & reportName)
        Else
            Exit Sub
        End If

        ' oHeaderFooter is replaced by a parameterless instance here. Its ClientID drives every
        ' TAXRETURN query below, so it must be created before them.
        oHeaderFooter = New CPdfHeaderFooter
        oPDF.SetFormFieldValueByTitle("CompanyName", oHeaderFooter.BusinessName)
        oPDF.SetFormFieldValueByTitle("CompanyAddress", oHeaderFooter.ClientAddr & ", " & oHeaderFooter.CityStateZipCode & " * Tel. " & oHeaderFooter.ClientPhone)
        oPDF.SetFormFieldValueByTitle("AccountNo", oHeaderFooter.AccountNO_LoginCode)

        ' Rows(0) requires the period to exist in PERIODMAINFORM; an empty result raises an
        ' exception.
        dsReturn = oDBTools.LoadToDataset("PERIODMAINFORM", "STR_FOR", "PERIOD_ID='" & Me.Period & "'")
        ' Item(0) is the STR_FOR column, the only column requested, so the field reads "For Period
        ' " followed by that text.
        OPeriod = "For Period " & dsReturn.Tables(0).Rows(0).Item(0)
        oPDF.SetFormFieldValueByTitle("Period", OPeriod)


        ' These totals are reset because the loop below adds into them with +=.
        dblLine1 = 0
        dblLine2 = 0
        dblLine50 = 0
        dblLine51 = 0
        dblLine52 = 0
        dblLine53 = 0
        dblLine54 = 0
        dblLine55 = 0

        ' Each result row is one return that has SALETAX rows, carrying that return's line sums
        ' over all its SALETAX rows. A return with no SALETAX rows is absent, so the totals stay 0
        ' and intIDReturnClient stays 0.
        dsReturn = oDBTools.LoadToDataset("TAXRETURN INNER JOIN SALETAX ON TAXRETURN.TAX_RETURN_ID = SALETAX.TAX_RETURN_ID GROUP BY TAXRETURN.CLIENT_ID,TAXRETURN.PERIOD_ID,SALETAX.TAX_RETURN_ID " & _
                                                    "HAVING (TAXRETURN.CLIENT_ID =" & oHeaderFooter.ClientID & " AND TAXRETURN.PERIOD_ID='" & Me.Period & "')", _
                                                    "Sum(LINE_1)as Line1,Sum(LINE_2)as Line2,Sum(LINE_50)as Line50,Sum(LINE_51)as Line51,Sum(LINE_52)as Line52,Sum(LINE_53)as Line53,Sum(LINE_54)as Line54,Sum(LINE_55)as Line55,SALETAX.TAX_RETURN_ID", "")
        ' Amounts are summed over all grouped rows, but intIDReturnClient keeps only the last
        ' row's TAX_RETURN_ID. The SALETAX queries below read that one return.
        For Each oRow In dsReturn.Tables(0).Rows
            dblLine1 += oRow.Item("LINE1")
            dblLine2 += oRow.Item("LINE2")
            dblLine50 += oRow.Item("LINE50")
            dblLine51 += oRow.Item("LINE51")
            dblLine52 += oRow.Item("LINE52")
            dblLine53 += oRow.Item("LINE53")
            dblLine54 += oRow.Item("LINE54")
            dblLine55 += oRow.Item("LINE55")
            intIDReturnClient = oRow.Item("TAX_RETURN_ID")  '2-09-09
        Next


        oPDF.SetFormFieldValueByTitle("1TotalGrossSales", Format(dblLine1, "currency"))
        oPDF.SetFormFieldValueByTitle("2Purchases", Format(dblLine2, "currency"))
        ' Field 3 is gross sales plus purchases. Example: 10,000 + 500 gives 10,500.
        oPDF.SetFormFieldValueByTitle("3Total", Format(dblLine1 + dblLine2, "currency"))
        oPDF.SetFormFieldValueByTitle("4SalesToOther", Format(dblLine50, "currency")) '"4-1Reason"
        oPDF.SetFormFieldValueByTitle("5NonTaxableSales", Format(dblLine51, "currency")) '"5-1Reason"
        oPDF.SetFormFieldValueByTitle("6NonTaxableLabor", Format(dblLine52, "currency"))
        oPDF.SetFormFieldValueByTitle("7SalesGovernment", Format(dblLine53, "currency"))
        oPDF.SetFormFieldValueByTitle("8SalesInterstate", Format(dblLine54, "currency"))
        ' The rounding text box is read as text, and empty text counts as 0. Non-numeric text
        ' makes Double.Parse throw.
        oPDF.SetFormFieldValueByTitle("9SalesTax", Format(dblLine55 + Double.Parse(IIf(WorkSheetSalesTax2.txt_TAXRETURN_ROUNDING.Text = "", "0", WorkSheetSalesTax2.txt_TAXRETURN_ROUNDING.Text)), "currency"))

        'other list
        strOther1 = ""
        strOther2 = ""
        strOther3 = ""
        strOther4 = ""
        strOther5 = ""
        strOther6 = ""
        ' This query reads TAXRETURN alone with no join, so it covers every return of the client
        ' and period, including any that had no SALETAX rows above.
        dsReturn = oDBTools.LoadToDataset("TAXRETURN", "OTHER,LINE_19", "TAXRETURN.CLIENT_ID =" & oHeaderFooter.ClientID & " AND TAXRETURN.PERIOD_ID='" & Me.Period & "'")
        For Each oRow In dsReturn.Tables(0).Rows
            '"$NO#ROU\8824.00#ALBA\4000.00#MOU\4000.00#LOS\6000.00#HOLL\5000.00#$NO#ROU\8824.00#ALBA\4000.00#$NO#ROU\8824.00$NO#ROU\8824.00"
            If oRow.Item("OTHER").ToString.Trim.Length > 1 Then
                ' The OTHER text has every "$" removed and is split into lines on carriage return.
                ' Each line is split on "#" into entries and each entry on "\". Element 1 is the
                ' label, element 2 the amount, and element 0 is not read.
                For Each sLine In oRow.Item("OTHER").ToString.Replace("$", "").Split(Chr(13))
                    ' Lines that are blank or one character long after trimming are skipped.
                    If sLine.Trim.Length > 1 Then
                        ' Each "#" entry must have at least three "\" parts, because arr(1) and
                        ' arr(2) are read without a length check.
                        For Each str As String In sLine.Trim.Split("#")
                            Dim arr() As String = str.Split("\")
                            ' A label goes into the first slot that is empty or already holds that
                            ' label, so repeated labels add up. Example: X 10, Y 20, X 5 gives
                            ' slot 1 X 15 and slot 2 Y 20. A seventh distinct label matches no
                            ' slot and is dropped.
                            If strOther1 = "" Or strOther1 = arr(1) Then
                                strOther1 = arr(1)
                                dblOther1 += Double.Parse(arr(2))
                            ElseIf strOther2 = "" Or strOther2 = arr(1) Then
                                strOther2 = arr(1)
                                dblOther2 += Double.Parse(arr(2))
                            ElseIf strOther3 = "" Or strOther3 = arr(1) Then
                                strOther3 = arr(1)
                                dblOther3 += Double.Parse(arr(2))
                            ElseIf strOther4 = "" Or strOther4 = arr(1) Then
                                strOther4 = arr(1)
                                dblOther4 += Double.Parse(arr(2))
                            ElseIf strOther5 = "" Or strOther5 = arr(1) Then
                                strOther5 = arr(1)
                                dblOther5 += Double.Parse(arr(2))
                            ElseIf strOther6 = "" Or strOther6 = arr(1) Then
                                strOther6 = arr(1)
                                dblOther6 += Double.Parse(arr(2))
                            End If
                        Next
                    End If
                Next
            End If
            ' A LINE_19 that does not parse means the return has not been computed yet, so the
            ' report stops before anything is saved or shown. With several rows, dblLine19 keeps
            ' the last row's value.
            Try
                dblLine19 = Double.Parse(oRow.Item("LINE_19").ToString)
            Catch ex As Exception
                MsgBox("Please 'View / Print Tax Return' Before View EFiling Report.", MsgBoxStyle.Information, "Notice")
                Exit Sub
            End Try
        Next
        ' Each OTHER slot fills two fields: the "_1" field gets the label and the plain field gets
        ' the summed amount.
        oPDF.SetFormFieldValueByTitle("10_1_1Other", strOther1)
        oPDF.SetFormFieldValueByTitle("10_1Other", Format(dblOther1, "currency"))
        oPDF.SetFormFieldValueByTitle("10_2_1Other", strOther2)
        oPDF.SetFormFieldValueByTitle("10_2Other", Format(dblOther2, "currency"))
        oPDF.SetFormFieldValueByTitle("10_3_1Other", strOther3)
        oPDF.SetFormFieldValueByTitle("10_3Other", Format(dblOther3, "currency"))
        oPDF.SetFormFieldValueByTitle("10_4_1Other", strOther4)
        oPDF.SetFormFieldValueByTitle("10_4Other", Format(dblOther4, "currency"))
        oPDF.SetFormFieldValueByTitle("10_5_1Other", strOther5)
        oPDF.SetFormFieldValueByTitle("10_5Other", Format(dblOther5, "currency"))
        oPDF.SetFormFieldValueByTitle("10_6_1Other", strOther6)
        oPDF.SetFormFieldValueByTitle("10_6Other", Format(dblOther6, "currency"))

        dblLine10 = dblLine50 + dblLine51 + dblLine52 + dblLine53 + dblLine54 + dblLine55 + dblOther1 + dblOther2 + dblOther3 + dblOther4 + dblOther5 + dblOther6
        dblTotalDeductions = dblLine10
        oPDF.SetFormFieldValueByTitle("11TotalDeductions", Format(dblTotalDeductions, "currency"))
        ' Example: 10,000 + 500 - 800 gives a taxable total of 9,700. This value feeds 17LocalTax
        ' and the "G" district tax.
        dblTotalTaxable = dblLine1 + dblLine2 - dblTotalDeductions
        oPDF.SetFormFieldValueByTitle("12TotalTaxable", Format(dblTotalTaxable, "currency"))


        ' Prepayments come straight from the worksheet controls, not from the database.
        oPDF.SetFormFieldValueByTitle("1stPrepayment", Format(txt_TAXRETURN_1STPREPAYMENT.Value, "currency"))
        oPDF.SetFormFieldValueByTitle("2ndPrepayment", Format(txt_TAXRETURN_2NDPREPAYMENT.Value, "currency"))
        oPDF.SetFormFieldValueByTitle("22LessTaxPrepayment", Format(txt_TAXRETURN_1STPREPAYMENT.Value + txt_TAXRETURN_2NDPREPAYMENT.Value, "currency"))
        oPDF.SetFormFieldValueByTitle("19TotalTaxDue", Format(dblLine19, "currency"))

        'local tax
        dblTaxDueSchC = 0
        ' Every form starting with "A" takes this branch, single or not. Forms starting with "G"
        ' go to the ElseIf below.
        If oClient.TAX_FORM.IndexOf("A") = 0 Or oClient.TAX_FORM.IndexOf("E") = 0 Or oClient.TAX_FORM.IndexOf("B") = 0 Or oClient.TAX_FORM.IndexOf("M") = 0 Then '1/13/09

            dblNetTaxAmount = dblLine19 - txt_TAXRETURN_1STPREPAYMENT.Value - txt_TAXRETURN_2NDPREPAYMENT.Value
            oPDF.SetFormFieldValueByTitle("23RemainingTax", Format(dblNetTaxAmount, "currency"))

            If txt_TAXRETURN_MONTH_LATE.Value > 0 Then
                ' The penalty is a flat 10% of the net amount, and interest is 0.5% per month
                ' late. Both are rounded to whole dollars.
                oPDF.SetFormFieldValueByTitle("24Penalty", Format(Math.Round(dblNetTaxAmount * 0.1, 0), "currency"))
                oPDF.SetFormFieldValueByTitle("25Interest", Format(Math.Round(dblNetTaxAmount * 0.005 * txt_TAXRETURN_MONTH_LATE.Value, 0), "currency")) ' 2-22-10 from 1.5% to 0.5%
                ' The total is rounded once from the unrounded parts, so it can differ by a dollar
                ' from adding the rounded penalty and interest fields. Example: net 1,000 and 3
                ' months late gives 100 + 15 = 1,115.
                oPDF.SetFormFieldValueByTitle("26TotalAmountDue", Format(Math.Round(dblNetTaxAmount + dblNetTaxAmount * 0.1 + dblNetTaxAmount * 0.005 * txt_TAXRETURN_MONTH_LATE.Value, 0), "currency"))
                oPDF.SetFormFieldValueByTitle("25Numberofmonthlate", ". Number of months overdue: " & txt_TAXRETURN_MONTH_LATE.Value)
            Else
                ' With no late months, the total due is the net amount without rounding, and no
                ' penalty or interest fields are set.
                oPDF.SetFormFieldValueByTitle("26TotalAmountDue", Format(dblNetTaxAmount, "currency"))
            End If


            ' When the district tab is shown, "M" forms take each selected row's A2_A3_A5 amount.
            ' Other forms sum SALETAX rows by local code instead.
            If TabWorkSheet.TabPages(2).TabVisible Then
                If oClient.TAX_FORM.IndexOf("M") = 0 Then
                    ' intDem numbers the SCHA1 fields from 1.
                    intDem = 1
                    For i As Integer = 0 To GEXDistrictTax.RowCount - 1
                        ' intDem counts only selected rows, so PDF fields fill without gaps.
                        If GEXDistrictTax.GetRow(i).Cells("SELECT").Value = True Then
                            strTaxArea = GEXDistrictTax.GetRow(i).Cells("DISTRICT_TAX_NAME").Value
                            strLocalCode = GEXDistrictTax.GetRow(i).Cells("LOCAL_CODE_ID").Value
                            ' The one-argument GetRate looks up the rate by local code. The rate
                            ' is written to the PDF unformatted.
                            dblRate = GetRate(strLocalCode)
                            oPDF.SetFormFieldValueByTitle("SCHA1_TaxArea" & intDem, strTaxArea & " - " & strLocalCode)
                            oPDF.SetFormFieldValueByTitle("SCHA1_TaxRate" & intDem, dblRate)
                            ' On the "M" path the taxable amount comes from the grid's A2_A3_A5
                            ' cell, not from SALETAX.
                            dblLocalTax = GEXDistrictTax.GetRow(i).Cells("A2_A3_A5").Value
                            ' The schedule total adds unrounded per-row tax while each row shows a
                            ' rounded amount, so the printed rows may not sum exactly to
                            ' SCHA1_TaxDue11. On this "M" path the total is not rounded either.
                            dblTaxDueSchC += dblLocalTax * dblRate
                            oPDF.SetFormFieldValueByTitle("SCHA1_LocalTax" & intDem, Format(dblLocalTax, "currency"))
                            oPDF.SetFormFieldValueByTitle("SCHA1_TaxDue" & intDem, Format(Math.Round(dblLocalTax * dblRate, 0), "currency"))
                            intDem += 1
                        End If
                    Next
                    oPDF.SetFormFieldValueByTitle("SCHA1_TaxDue11", Format(dblTaxDueSchC, "currency"))
                Else
                    intDem = 1
                    For i As Integer = 0 To GEXDistrictTax.RowCount - 1
                        If GEXDistrictTax.GetRow(i).Cells("SELECT").Value = True Then
                            strTaxArea = GEXDistrictTax.GetRow(i).Cells("DISTRICT_TAX_NAME").Value
                            strLocalCode = GEXDistrictTax.GetRow(i).Cells("LOCAL_CODE_ID").Value
                            dblRate = GetRate(strLocalCode)
                            oPDF.SetFormFieldValueByTitle("SCHA1_TaxArea" & intDem, strTaxArea & " - " & strLocalCode)
                            oPDF.SetFormFieldValueByTitle("SCHA1_TaxRate" & intDem, dblRate)
                            ' SALETAX is reloaded for every selected district.
                            dsReturn = oDBTools.LoadToDataset("SALETAX", "*", "TAX_RETURN_ID =" & intIDReturnClient)
                            ' Each district's taxable amount starts at 0 and is built only from
                            ' the SALETAX rows of intIDReturnClient.
                            dblLocalTax = 0
                            For Each oRow In dsReturn.Tables(0).Rows
                                ' A row counts toward this district only when GetLocalCode for its
                                ' location and the period equals the district's local code.
                                If strLocalCode = GetLocalCode(oRow.Item("LOCATION_ID"), Me.Period) Then  'check LOCAL_CODE
                                    dblLocalTax += oRow.Item("LINE_1") + oRow.Item("LINE_2") - oRow.Item("LINE_50") - oRow.Item("LINE_51") - oRow.Item("LINE_52") - oRow.Item("LINE_53") - _
                                                                oRow.Item("LINE_54") - oRow.Item("LINE_55") - oRow.Item("LINE_90")
                                End If
                            Next
                            dblTaxDueSchC += dblLocalTax * dblRate
                            oPDF.SetFormFieldValueByTitle("SCHA1_LocalTax" & intDem, Format(dblLocalTax, "currency"))
                            oPDF.SetFormFieldValueByTitle("SCHA1_TaxDue" & intDem, Format(Math.Round(dblLocalTax * dblRate, 0), "currency"))
                            intDem += 1

                        End If
                    Next
                    oPDF.SetFormFieldValueByTitle("SCHA1_TaxDue11", Format(Math.Round(dblTaxDueSchC, 0), "currency")) '2-07-11
                End If
            Else
                'count sale record
                'Schedule C
                If oClient.TAX_FORM.IndexOf("E") = 0 Then
                    ' Only "E" forms fill a Schedule A line without the district tab. "A", "B" and
                    ' "M" forms get none, so dblTaxDueSchC stays 0 and 18TotalDistrictTax prints
                    ' 0.
                    intDem = 1
                    dsReturn = oDBTools.LoadToDataset("SALETAX", "*", "TAX_RETURN_ID =" & intIDReturnClient)
                    ' With no SALETAX rows the line shows 0 taxable, and strLocalCode stays empty
                    ' when it reaches GetRate.
                    dblLocalTax = 0
                    For Each oRow In dsReturn.Tables(0).Rows
                        ' All rows go into one schedule line. strLocalCode ends as the local code
                        ' of the last row read, and that code sets the rate.
                        strLocalCode = GetLocalCode(oRow.Item("LOCATION_ID"), Me.Period)
                        dblLocalTax += oRow.Item("LINE_1") + oRow.Item("LINE_2") - oRow.Item("LINE_50") - oRow.Item("LINE_51") - oRow.Item("LINE_52") - oRow.Item("LINE_53") - _
                                                    oRow.Item("LINE_54") - oRow.Item("LINE_55") - oRow.Item("LINE_90")
                    Next


                    ' The two-argument GetRate overload gets strTaxArea as well as the local code.
                    ' This branch sets strTaxArea nowhere else before it is printed in the
                    ' tax-area field.
                    dblRate = GetRate(strLocalCode, strTaxArea)
                    dblTaxDueSchC += dblLocalTax * dblRate
                    oPDF.SetFormFieldValueByTitle("SCHA1_TaxArea" & intDem, strTaxArea & " - " & strLocalCode)
                    oPDF.SetFormFieldValueByTitle("SCHA1_TaxRate" & intDem, dblRate)
                    oPDF.SetFormFieldValueByTitle("SCHA1_LocalTax" & intDem, Format(dblLocalTax, "currency"))
                    oPDF.SetFormFieldValueByTitle("SCHA1_TaxDue" & intDem, Format(Math.Round(dblLocalTax * dblRate, 0), "currency"))
                    intDem += 1
                    oPDF.SetFormFieldValueByTitle("SCHA1_TaxDue11", Format(Math.Round(dblTaxDueSchC, 0), "currency")) '2-07-11
                End If
            End If
            oPDF.SetFormFieldValueByTitle("17LocalTax", Format(Math.Round(dblTotalTaxable * 0.01, 0), "currency")) '1% of percent 
            ' dblTaxDueSchC still holds the Schedule A total here. It is read before the Schedule
            ' B reset below.
            oPDF.SetFormFieldValueByTitle("18TotalDistrictTax", Format(Math.Round(dblTaxDueSchC, 0), "currency")) 'sum of Tax due on Sch ("SCHA1_TaxDue11")

            ' Schedule B lists only the selected rows of GEXSchB, numbered from 1 without gaps.
            If TabWorkSheet.TabPages(3).TabVisible Then
                'Schedule B
                dblTaxDueSchC = 0
                intDem = 1
                For i As Integer = 0 To GEXSchB.RowCount - 1
                    If GEXSchB.GetRow(i).Cells("SELECT").Value = True Then
                        oPDF.SetFormFieldValueByTitle("SCHB_County" & intDem, GEXSchB.GetRow(i).Cells("COUNTY_NAME").Value)
                        oPDF.SetFormFieldValueByTitle("SCHB_Code" & intDem, GEXSchB.GetRow(i).Cells("COUNTY_CODE").Value)
                        oPDF.SetFormFieldValueByTitle("SCHB_Amount" & intDem, Format(GEXSchB.GetRow(i).Cells("Amount").Value, "currency"))
                        ' The Schedule B rows add unrounded, and only the SCHB_Amount21 total is
                        ' rounded.
                        dblTaxDueSchC += GEXSchB.GetRow(i).Cells("Amount").Value
                        intDem += 1
                    End If
                Next
                oPDF.SetFormFieldValueByTitle("SCHB_Amount21", Format(Math.Round(dblTaxDueSchC, 0), "currency"))
            End If

            ' Reset again so Schedule C does not carry the Schedule B amounts.
            dblTaxDueSchC = 0
            '2-15-11 Print schedule C on PDF more than 1 page
            Dim octr As Integer = 0
            ' Only locations with MASTER='NO' are listed. Fields are numbered from 1 in row order,
            ' and SCHC_Amount16 holds the total.
            dsReturn = oDBTools.LoadToDataset("LOCATION INNER JOIN SALETAX ON LOCATION.LOCATION_ID = SALETAX.LOCATION_ID", "LOCATION.LOCATION_ID as LOCATION_ID,LINE_1,LINE_2,LINE_50,LINE_51,LINE_52,LINE_53,LINE_54,LINE_55,LINE_90,Address,SUB_OUTLET_NUMBER,CITY_CODE,DISTRICT_CODE,City,Zip_code", "MASTER='NO' and TAX_RETURN_ID =" & intIDReturnClient)
            ' octr + 1 gives the field suffix. With no matching rows no outlet fields are set, and
            ' the total is 0.
            For octr = 0 To dsReturn.Tables(0).Rows.Count - 1
                With dsReturn.Tables(0).Rows(octr)
                    ' dblLine1 is reused as this outlet's taxable amount. The gross-sales value
                    ' was already written to the PDF and used in dblTotalTaxable, so nothing later
                    ' needs it.
                    dblLine1 = .Item("LINE_1") + .Item("LINE_2") - .Item("LINE_50") - .Item("LINE_51") - .Item("LINE_52") - _
                                           .Item("LINE_53") - .Item("LINE_54") - .Item("LINE_55") - .Item("LINE_90")

                    ' The state is printed as CA for every outlet.
                    oPDF.SetFormFieldValueByTitle("SCHC_BusinessAddress" & (octr + 1), .Item("Address").ToString & Environment.NewLine & .Item("City").ToString & ", CA " & .Item("Zip_Code").ToString)
                    oPDF.SetFormFieldValueByTitle("SCHC_SuboutltNo" & (octr + 1), .Item("SUB_OUTLET_NUMBER").ToString)
                    ' The tax area code joins the city code, the location's local code for the
                    ' period and the district code, separated by spaces.
                    oPDF.SetFormFieldValueByTitle("SCHC_TaxAreaCode" & (octr + 1), .Item("CITY_CODE") & " " & GetLocalCode(.Item("LOCATION_ID"), Me.Period) & " " & .Item("DISTRICT_CODE"))
                    ' Each outlet gets 1% of its taxable amount. Example: taxable 8,500 gives 85.
                    oPDF.SetFormFieldValueByTitle("SCHC_Amount" & (octr + 1), Format(Math.Round(dblLine1 * 0.01, 0), "currency"))
                    dblTaxDueSchC += dblLine1 * 0.01
                End With
            Next
            ' The total adds unrounded outlet amounts and is rounded once. Example: 84.6 + 10.4
            ' prints as 85 + 10 = 95 on the rows, and the total is 95.
            oPDF.SetFormFieldValueByTitle("SCHC_Amount16", Format(Math.Round(dblTaxDueSchC, 0), "currency"))
        ElseIf (oClient.TAX_FORM.IndexOf("G") = 0) Then
            ' The "G" form takes the partial state tax and the net transactions from the
            ' WorkSheetSalesTax2 controls. The additional percent is the text of lblDieselRate2
            ' formatted as currency.
            oPDF.SetFormFieldValueByTitle("PartialStateTax", Format(WorkSheetSalesTax2.txt_SALETAX_LINE_70.Value, "currency"))
            oPDF.SetFormFieldValueByTitle("15AdditionalPercent", Format(lblDieselRate2.Text, "currency"))
            oPDF.SetFormFieldValueByTitle("15NetTransactions", Format(WorkSheetSalesTax2.txt_SALETAX_LINE_15.Value, "currency"))  '2-24-10

            ' Uses the first grid row whether or not it is selected.
            If GEXDistrictTax.RowCount > 0 Then
                strTaxArea = GEXDistrictTax.GetRow(0).Cells("DISTRICT_TAX_NAME").Value
                strLocalCode = GEXDistrictTax.GetRow(0).Cells("LOCAL_CODE_ID").Value
            End If
            ' When the district grid is empty, strLocalCode is still "" and that is what GetRate
            ' receives.
            dblRate = GetRate(strLocalCode)
            ' Example: taxable 9,700 at a rate of 0.0025 gives 24.25, which rounds to 24.
            dblTaxDueSchC = Math.Round(dblTotalTaxable * dblRate, 0)

            oPDF.SetFormFieldValueByTitle("18CityOf", strTaxArea & " - " & strLocalCode)
            oPDF.SetFormFieldValueByTitle("18TotalDistrictTax", Format(dblTaxDueSchC, "currency"))

            'Schedule G
            ' GEXFuelSeller
            Dim dblTotalFuel As Double = 0
            Dim dblTotalDiesel As Double = 0 '2-22-10
            Dim dblTotalAircraft As Double = 0
            Dim dblTotalGallons As Double = 0


            ' Every fuel seller row is read. Unlike the district grids there is no SELECT check,
            ' and field suffixes are i + 1.
            For i As Integer = 0 To GEXFuelSeller.RowCount - 1
                dblTotalFuel += GEXFuelSeller.GetRow(i).Cells("FUEL_PAID").Value
                dblTotalDiesel += GEXFuelSeller.GetRow(i).Cells("DIESEL_PAID").Value
                dblTotalAircraft += GEXFuelSeller.GetRow(i).Cells("AIRCRAFTJET_PAID").Value
                ' Motor fuel and diesel gallons; aircraft jet gallons are not included.
                dblTotalGallons += GEXFuelSeller.GetRow(i).Cells("FUEL_PUR").Value + GEXFuelSeller.GetRow(i).Cells("DIESEL_PUR").Value 'Sum gasoline
                ' strTaxArea only holds field names here. Its district value was already written
                ' to 18CityOf.
                strTaxArea = "SCHG_Suppliers_Name" & (i + 1)
                oPDF.SetFormFieldValueByTitle(strTaxArea, GEXFuelSeller.GetRow(i).Cells("FUELSALE_NAME").Value)
                strTaxArea = "SCHG_Suppliers_Account" & (i + 1)
                oPDF.SetFormFieldValueByTitle(strTaxArea, GEXFuelSeller.GetRow(i).Cells("ACCOUNT").Value)
                strTaxArea = "SCHG_MotorFuel_Gallons" & (i + 1)
                ' Gallons are formatted as whole numbers with thousands separators, while tax paid
                ' is formatted as currency.
                oPDF.SetFormFieldValueByTitle(strTaxArea, Format(GEXFuelSeller.GetRow(i).Cells("FUEL_PUR").Value, "###,##0"))
                strTaxArea = "SCHG_MotorFuel_SalesTax" & (i + 1)
                oPDF.SetFormFieldValueByTitle(strTaxArea, Format(GEXFuelSeller.GetRow(i).Cells("FUEL_PAID").Value, "currency"))
                strTaxArea = "SCHG_DieselFuel_Gallons" & (i + 1)
                oPDF.SetFormFieldValueByTitle(strTaxArea, Format(GEXFuelSeller.GetRow(i).Cells("DIESEL_PUR").Value, "###,##0"))
                strTaxArea = "SCHG_DieselFuel_SalesTax" & (i + 1)
                oPDF.SetFormFieldValueByTitle(strTaxArea, Format(GEXFuelSeller.GetRow(i).Cells("DIESEL_PAID").Value, "currency"))
            Next

            ' Prepaid sales tax is the sum of the fuel, diesel and aircraft jet tax paid over all
            ' rows.
            oPDF.SetFormFieldValueByTitle("20SelsTaxPrepaid", Format(dblTotalFuel + dblTotalDiesel + dblTotalAircraft, "currency"))
            oPDF.SetFormFieldValueByTitle("21NetTotalTaxDue", Format(dblLine19 - (dblTotalFuel + dblTotalDiesel + dblTotalAircraft), "currency"))

            ' The quarterly prepayments are taken off after the fuel prepaid. Example: 2,000 - 600
            ' - (200 + 200) gives 1,000.
            dblNetTaxAmount = dblLine19 - (dblTotalFuel + dblTotalDiesel + dblTotalAircraft) - (txt_TAXRETURN_1STPREPAYMENT.Value + txt_TAXRETURN_2NDPREPAYMENT.Value)
            oPDF.SetFormFieldValueByTitle("23RemainingTax", Format(dblNetTaxAmount, "currency"))

            ' The same penalty, interest and total rules as the "A" path apply here. Example:
            ' 1,000 net and 2 months late gives 100 + 10 = 1,110.
            If txt_TAXRETURN_MONTH_LATE.Value > 0 Then
                oPDF.SetFormFieldValueByTitle("24Penalty", Format(Math.Round(dblNetTaxAmount * 0.1, 0), "currency"))
                oPDF.SetFormFieldValueByTitle("25Interest", Format(Math.Round(dblNetTaxAmount * 0.005 * txt_TAXRETURN_MONTH_LATE.Value, 0), "currency")) ' 2-22-10 from 1.5% to 0.5%
                oPDF.SetFormFieldValueByTitle("26TotalAmountDue", Format(Math.Round(dblNetTaxAmount + dblNetTaxAmount * 0.1 + dblNetTaxAmount * 0.005 * txt_TAXRETURN_MONTH_LATE.Value, 0), "currency"))
                oPDF.SetFormFieldValueByTitle("25Numberofmonthlate", ". Number of months overdue: " & txt_TAXRETURN_MONTH_LATE.Value)

            Else
                oPDF.SetFormFieldValueByTitle("26TotalAmountDue", Format(dblNetTaxAmount, "currency"))
            End If

            ' This un-numbered SCHA1_TaxRate field gets the single rate from the first district
            ' row.
            oPDF.SetFormFieldValueByTitle("SCHA1_TaxRate", dblRate)
            oPDF.SetFormFieldValueByTitle("SCHG_Total_Gallons", Format(dblTotalGallons, "###,##0"))
            ' The fee is 2% of the gallon total. Example: 10,000 gallons gives 200.
            oPDF.SetFormFieldValueByTitle("Form501TK_TotalFeeDue", Format(Math.Round(dblTotalGallons * 0.02, 0), "currency"))  '2-22-10
            ' The 501TK account number comes from oHeaderFooter, so it reflects the parameterless
            ' instance created above.
            oPDF.SetFormFieldValueByTitle("Form501TK_AccountNo", oHeaderFooter.Account1234_501TK)
        Else
            Exit Sub
        End If

        '3-04-09 check line 9 vs line 19
        Dim dblRounding As Double = Double.Parse(IIf(WorkSheetSalesTax2.txt_TAXRETURN_ROUNDING.Text = "", "0", WorkSheetSalesTax2.txt_TAXRETURN_ROUNDING.Text))
        If dblLine55 <> 0 And dblLine55 + dblRounding <> dblLine19 Then
            If MsgBox("The amount on line 9 should be equal to the amount on the line 19. The difference is $" & (dblLine19 - dblLine55 - dblRounding) & " should be reviewed." & Chr(13) & _
                      "Please go the back to the worksheet or 'View / Print Tax Return' to make corrections" & Chr(13) & _
                      "Click 'OK' to continue OR 'Cancel' to return", MsgBoxStyle.Exclamation + MsgBoxStyle.OkCancel, "Notice") = MsgBoxResult.Cancel Then
                ' Cancel returns without saving or showing the PDF.
                Exit Sub
            End If
        End If

        ' Saved to the temp folder under the template name, which overwrites the previous run's
        ' file.
        oPDF.SaveToFile(Path.GetTempPath() & reportName)
        ' FormViewPdf is given the saved path and the title before ShowDialog, which blocks until
        ' the viewer closes.
        FormViewPdf.PDFFileName = Path.GetTempPath() & reportName
        FormViewPdf.PDFFormTitle = reportTitle
        FormViewPdf.ShowDialog()

    End Sub

#End Region

End Class
