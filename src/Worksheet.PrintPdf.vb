Imports System.Runtime.InteropServices
Imports System.IO.StringReader
Imports RalbeRio.Calculator


Partial Public Class Worksheet
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Closing goes through a save prompt only when HasChanged reports edits. Yes saves before
    ''' closing, No closes without saving, and Cancel leaves the form open with isCalcLoad
    ''' untouched; every path that closes also clears isCalcLoad.
    ''' </summary>
    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        If HasChanged() Then
            Select Case MessageBox.Show("Do you want to save changes?", "California Sales and Use Tax System 2015", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
                Case Windows.Forms.DialogResult.Yes
                    SaveWorkSheet()
                    Me.Close()
                    isCalcLoad = False
                Case Windows.Forms.DialogResult.No
                    isCalcLoad = False
                    Me.Close()
                Case Windows.Forms.DialogResult.Cancel
            End Select
        Else
            isCalcLoad = False
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Acts only after bLoaded is set, so selection changes made before then leave the worksheet
    ''' alone. The 12_2_1 checkbox is cleared before LoadSaleTax reloads tax data for the new
    ''' location.
    ''' </summary>
    Private Sub cmbLocation_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbLocation.SelectedIndexChanged
        If bLoaded Then
            WorkSheetSalesTax2.chkCalcFrom12_2_1.Checked = False
            LoadSaleTax()
            ' Any open calculator dialog is closed with btnOKStatus cleared first. Exceptions from
            ' this close are swallowed, so the location change still finishes.
            Try
                frmSalesTaxCalculator.btnOKStatus = False
                frmSalesTaxCalculator.Close()
            Catch ex As Exception

            End Try
            isCalcLoad = False
            ' A client flagged IS_SINGLE "YES" always uses index 0; otherwise OtherIndex follows
            ' the selected combo entry.
            If Me.oClient.IS_SINGLE = "YES" Then
                OtherIndex = 0
            Else
                OtherIndex = Me.cmbLocation.SelectedIndex
            End If
        End If
    End Sub

    ''' <summary>
    ''' Picks the rounding box on the first or second worksheet page by isApril01Period. Anything
    ''' IsNumeric rejects, including empty text, becomes "0", so later numeric reads of the field
    ''' see a number.
    ''' </summary>
    Private Sub txt_TAXRETURN_ROUNDING_Leave(ByVal sender As Object, ByVal e As System.EventArgs)
        If isApril01Period = False Then
            If Not IsNumeric(WorkSheetSalesTax1.txt_TAXRETURN_ROUNDING.Text) Then
                WorkSheetSalesTax1.txt_TAXRETURN_ROUNDING.Text = "0"
            End If
        Else
            If Not IsNumeric(WorkSheetSalesTax2.txt_TAXRETURN_ROUNDING.Text) Then
                WorkSheetSalesTax2.txt_TAXRETURN_ROUNDING.Text = "0"
            End If
        End If
    End Sub

    Private Sub cmdCalculator_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCalculator.Click
        Dim tWnd As Integer

        ' Looks for an existing top-level window titled "Calculator" and reuses it; calc is
        ' started only when none is found.
        tWnd = FindWindow(vbNullString, "Calculator")
        If (tWnd <> 0) Then
            SetWindowPos(tWnd, -1, 0, 0, 0, 0, 3)
        Else
            Process.Start("calc")
            tWnd = FindWindow(vbNullString, "Calculator")
            ' Polls FindWindow with no delay or timeout until the new window appears, so this
            ' handler does not return before a window with that title exists.
            Do While (tWnd = 0)
                tWnd = FindWindow(vbNullString, "Calculator")
            Loop
            SetWindowPos(tWnd, -1, 0, 0, 0, 0, 3)
        End If
    End Sub

    Private Sub lbDistricTaxHelp_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbDistricTaxHelp.MouseHover
        Dim cText As Control = CType(sender, Control)
        Dim cName As String = cText.Name
    End Sub

    ''' <summary>
    ''' Writes the form's total line into TAXRETURN.LINE_19 for the current client and Period: EZ
    ''' forms take calculator field f13, and all other forms take f19. Single quotes in Period are
    ''' doubled so it can sit inside the SQL literal.
    ''' </summary>
    Private Sub SaveLine19()
        Dim iLine19 As Integer
        If sMainForm = "BOE-401-EZ" Then
            iLine19 = oCalculator.Item("f13")
        Else
            iLine19 = oCalculator.Item("f19")
        End If
        MainForm.oDBTools.UpdateSQL("update TAXRETURN set LINE_19='" & iLine19 & "' where CLIENT_ID=" & MainForm.oClients.CurrentClientID & " and PERIOD_ID='" & Replace(Period, "'", "''") & "'")
    End Sub

    ''' <summary>
    ''' Maps the form code by substring, checking "E" before "G": "EZ" gives BOE-401-EZ, "GS" gives
    ''' BOE-401-GS, and anything containing neither gives BOE-401-A. It then returns SUB_ZIPCODE
    ''' from the first PERIODMAINFORM row for that period and form, so a matching row must exist.
    ''' </summary>
    Private Function Get4LastDigitCode(ByVal Period As String, ByVal FormType As String) As String
        Dim dsDistrictCode As DataSet

        If InStr(FormType, "E") <> 0 Then
            FormType = "BOE-401-EZ"
        ElseIf InStr(FormType, "G") <> 0 Then
            FormType = "BOE-401-GS"
        Else
            FormType = "BOE-401-A"
        End If

        dsDistrictCode = oDBTools.LoadToDataset("PERIODMAINFORM", "SUB_ZIPCODE", "PERIOD_ID='" & Replace(Period, "'", "''") & "' and ID_MAIN_FORM='" & FormType & "'")
        Get4LastDigitCode = dsDistrictCode.Tables(0).Rows(0).Item(0)
    End Function

    ''' <summary>
    ''' Same lookup as Get4LastDigitCode but fixed to the BOE-1150 form; the first matching row must
    ''' exist.
    ''' </summary>
    Private Function Get4LastDigitCode1150(ByVal Period As String) As String
        Dim dsDistrictCode As DataSet
        dsDistrictCode = oDBTools.LoadToDataset("PERIODMAINFORM", "SUB_ZIPCODE", "PERIOD_ID='" & Replace(Period, "'", "''") & "' and ID_MAIN_FORM='" & "BOE-1150" & "'")
        Get4LastDigitCode1150 = dsDistrictCode.Tables(0).Rows(0).Item(0)
    End Function

    ''' <summary>
    ''' Returns the LOCATION_ID of the current client's location marked MASTER='YES'. The first row
    ''' is taken, so the client needs at least one master location.
    ''' </summary>
    Private Function GetLocationID() As Long
        Dim dsCodes As New DataSet
        dsCodes = MainForm.oDBTools.LoadToDataset("LOCATION", "LOCATION_ID", "CLIENT_ID=" & MainForm.oClients.CurrentClientID & " and MASTER='YES'")
        GetLocationID = dsCodes.Tables(0).Rows(0).Item("LOCATION_ID")
    End Function

    ''' <summary>
    ''' Chooses the quarterly rate column from Period: "May" or "Apr-Jun" reads TAX_RATE_2, while
    ''' "CalendarYear" and an empty period read TAX_RATE_4. DistrictName is handed back ByRef
    ''' alongside the rate.
    ''' </summary>
    Private Function GetRate(ByVal LocalCode As String, Optional ByRef DistrictName As String = "") As String
        Dim dsRate As New DataSet
        Dim sReturnField As String

        Select Case Me.Period
            Case "January", "February", "March", "Jan-Mar"
                sReturnField = "TAX_RATE_1,DISTRICT_TAX_NAME"
            Case "April", "May", "June", "Apr-Jun", "FiscalYear"
                sReturnField = "TAX_RATE_2,DISTRICT_TAX_NAME"
            Case "July", "August", "September", "Jul-Sep"
                sReturnField = "TAX_RATE_3,DISTRICT_TAX_NAME"
            Case "October", "November", "December", "Oct-Dec", "CalendarYear", ""
                sReturnField = "TAX_RATE_4,DISTRICT_TAX_NAME"
        End Select

        dsRate = MainForm.oDBTools.LoadToDataset("LOCALCODE", sReturnField, "LOCAL_CODE_ID='" & Replace(LocalCode, "'", "''") & "'")
        ' With no row for the code, the rate is 0 and DistrictName is cleared. Rate text
        ' containing "x" also yields 0, but DistrictName is still filled from the row.
        If dsRate.Tables(0).Rows.Count > 0 Then
            DistrictName = dsRate.Tables(0).Rows(0).Item(1)
            If dsRate.Tables(0).Rows(0).Item(0).ToString.IndexOf("x") = -1 Then
                Return dsRate.Tables(0).Rows(0).Item(0)
            Else
                Return 0
            End If
        Else
            DistrictName = ""
            Return 0
        End If

    End Function

    Private Function GetRateForMultiLocation() As Integer

    End Function

#Region "Print PDF"

    ''' <summary>
    ''' Fills the PDF template at sFileName, so oPDF, sFileName, oHeaderFooter, oMainWorkSheet and
    ''' oCalculator must be ready before calling. NeedAppearances is set so PDF viewers redraw the
    ''' filled fields.
    ''' </summary>
    Private Sub SetDefaultValues()
        'set pdf print object defualt values (not unique for any worksheet)
        oPDF.UnlockKey("YOUR_PDF_UNLOCK_KEY")
        oPDF.LoadFromFile(sFileName)
        oPDF.SetNeedAppearances(1)

        'Page header
        oPDF.SetFormFieldValueByTitle("BatchType1", oHeaderFooter.BatchType1)
        oPDF.SetFormFieldValueByTitle("BatchType2", oHeaderFooter.BatchType2)
        oPDF.SetFormFieldValueByTitle("BatchType3", oHeaderFooter.BatchType3)
        oPDF.SetFormFieldValueByTitle("Account4", oHeaderFooter.Account4)
        oPDF.SetFormFieldValueByTitle("Account123", oHeaderFooter.Account123)
        oPDF.SetFormFieldValueByTitle("Account1234", oHeaderFooter.Account1234)

        oPDF.SetFormFieldValueByTitle("BusinessName", oHeaderFooter.BusinessName)
        oPDF.SetFormFieldValueByTitle("ClientAddress", oHeaderFooter.ClientAddress)
        oPDF.SetFormFieldValueByTitle("CityStateZipCode", oHeaderFooter.CityStateZipCode)
        oPDF.SetFormFieldValueByTitle("ClientCity", oHeaderFooter.ClientCity)
        oPDF.SetFormFieldValueByTitle("ClientState", oHeaderFooter.ClientState)
        oPDF.SetFormFieldValueByTitle("ClientZipcode", oHeaderFooter.ClientZipcode)
        oPDF.SetFormFieldValueByTitle("ClientAddr", oHeaderFooter.ClientAddr)
        oPDF.SetFormFieldValueByTitle("ClientPhone", oHeaderFooter.ClientPhone)
        oPDF.SetFormFieldValueByTitle("ClientFirstPhone", oHeaderFooter.ClientFirstPhone)
        oPDF.SetFormFieldValueByTitle("ClientLastPhone", oHeaderFooter.ClientLastPhone)
        oPDF.SetFormFieldValueByTitle("ClientFirstFax", oHeaderFooter.ClientFirstFax)
        oPDF.SetFormFieldValueByTitle("ClientLastFax", oHeaderFooter.ClientLastFax)
        oPDF.SetFormFieldValueByTitle("YourSign", oHeaderFooter.YourSign)
        oPDF.SetFormFieldValueByTitle("PrintName", oHeaderFooter.PrintName)
        oPDF.SetFormFieldValueByTitle("ClientFullAddress", oHeaderFooter.ClientFullAddress)

        oPDF.SetFormFieldValueByTitle("AccountFirst501TK", oHeaderFooter.AccountFirst501TK)
        oPDF.SetFormFieldValueByTitle("AccountLast501TK", oHeaderFooter.AccountLast501TK)
        oPDF.SetFormFieldValueByTitle("TaxCode", oHeaderFooter.TaxCode)

        oPDF.SetFormFieldValueByTitle("FirmName", oHeaderFooter.FirmName)
        oPDF.SetFormFieldValueByTitle("FirmCity", oHeaderFooter.FirmCity)
        oPDF.SetFormFieldValueByTitle("FirmState", oHeaderFooter.FirmState)
        oPDF.SetFormFieldValueByTitle("FirmZipcode", oHeaderFooter.FirmZipcode)
        oPDF.SetFormFieldValueByTitle("FirmFullAddress", oHeaderFooter.FirmFullAddress)
        oPDF.SetFormFieldValueByTitle("FirmAddress", oHeaderFooter.FirmAddress)
        oPDF.SetFormFieldValueByTitle("FirmCityStateZipcode", oHeaderFooter.FirmCityStateZipcode)
        oPDF.SetFormFieldValueByTitle("FirmFirstFax", oHeaderFooter.FirmFirstFax)
        oPDF.SetFormFieldValueByTitle("FirmLastFax", oHeaderFooter.FirmLastFax)
        oPDF.SetFormFieldValueByTitle("FirmPhoneFax", oHeaderFooter.FirmPhoneFax)

        oPDF.SetFormFieldValueByTitle("PreparerName", oHeaderFooter.PreparerName)
        oPDF.SetFormFieldValueByTitle("PreparerTitle", oHeaderFooter.PreparerTitle)
        oPDF.SetFormFieldValueByTitle("PreparerPhone", oHeaderFooter.PreparerPhone)
        oPDF.SetFormFieldValueByTitle("PreparerFirstPhone", oHeaderFooter.PreparerFirstPhone)
        oPDF.SetFormFieldValueByTitle("PreparerLastPhone", oHeaderFooter.PreparerLastPhone)
        oPDF.SetFormFieldValueByTitle("PreparerFirstFax", oHeaderFooter.PreparerFirstFax)
        oPDF.SetFormFieldValueByTitle("PreparerLastFax", oHeaderFooter.PreparerLastFax)

        oPDF.SetFormFieldValueByTitle("PeriodInterest", oHeaderFooter.PeriodInterest)
        oPDF.SetFormFieldValueByTitle("PeriodNumMonth", oHeaderFooter.PeriodNumMonth)
        oPDF.SetFormFieldValueByTitle("FormName", oHeaderFooter.FormName)
        oPDF.SetFormFieldValueByTitle("lblTaxRate", oHeaderFooter.lblTaxRate)
        oPDF.SetFormFieldValueByTitle("lblTaxRateA", oHeaderFooter.lblTaxRateA)
        oPDF.SetFormFieldValueByTitle("lblTaxRateB", oHeaderFooter.lblTaxRateB)
        ' The rate is scaled by 1000 before writing, so 0.0125 prints as 12.5.
        oPDF.SetFormFieldValueByTitle("TaxRate", oHeaderFooter.TaxRate * 1000)
        oPDF.SetFormFieldValueByTitle("Interest", oHeaderFooter.Interest)
        oPDF.SetFormFieldValueByTitle("LocalCode", oHeaderFooter.LocalCode)
        oPDF.SetFormFieldValueByTitle("MultiDistrict", oHeaderFooter.FormMultiDistrict)

        ' This runs after the generic Account1234 write, so for BOE-501-TK the 501-TK account
        ' value replaces it; BOE-1150 adds nothing here.
        Select Case sMainForm
            Case "BOE-501-TK"
                oPDF.SetFormFieldValueByTitle("Account1234", oHeaderFooter.Account1234_501TK)
            Case "BOE-1150"
        End Select

        ' Worksheet values, then calculator values, are written after the header fields, so any
        ' field they share ends with their value.
        oMainWorkSheet.MainWorkSheet2PDF(oPDF)
        oMainWorkSheet.Calculator2PDF(oCalculator, oPDF)

        ' For PeriodFor, PeriodDueFor and PeriodSubZipcode, the value stored on the worksheet wins
        ' when it is non-empty; otherwise the header default is used. For example, an empty
        ' TAXRETURN_PERIOD_FOR with header PeriodFor "Q1" makes PeriodDueFor read PeriodDue
        ' followed by " for period Q1".
        oPDF.SetFormFieldValueByTitle("PeriodFor", IIf(oMainWorkSheet.TAXRETURN_PERIOD_FOR <> "", oMainWorkSheet.TAXRETURN_PERIOD_FOR, oHeaderFooter.PeriodFor))
        oPDF.SetFormFieldValueByTitle("PeriodDue", oHeaderFooter.PeriodDue)
        oPDF.SetFormFieldValueByTitle("PeriodDueFor", oHeaderFooter.PeriodDue & " for period " & IIf(oMainWorkSheet.TAXRETURN_PERIOD_FOR <> "", oMainWorkSheet.TAXRETURN_PERIOD_FOR, oHeaderFooter.PeriodFor))
        oPDF.SetFormFieldValueByTitle("PeriodSubZipcode", IIf(oMainWorkSheet.TAXRETURN_SUB_ZIPCODE <> "", oMainWorkSheet.TAXRETURN_SUB_ZIPCODE, oHeaderFooter.PeriodSubZipcode))
        ' For BOE-1150, i1150 picks which sub-zipcode textbox fills Zipcode1150; other values of
        ' i1150 leave that field unset.
        If sMainForm = "BOE-1150" And oMainWorkSheet.i1150 = 1 Then
            oPDF.SetFormFieldValueByTitle("Zipcode1150", txt_TAXRETURN_SUB_ZIPCODE_1ST.Text)
        End If
        If sMainForm = "BOE-1150" And oMainWorkSheet.i1150 = 2 Then
            oPDF.SetFormFieldValueByTitle("Zipcode1150", txt_TAXRETURN_SUB_ZIPCODE_2ND.Text)
        End If
        ' Saving overwrites the same file loaded at the start, so the template path ends up
        ' holding the filled form.
        oPDF.SaveToFile(sFileName)
    End Sub
#End Region

    Private Function ShowMessage() As Boolean
        Dim blnValid As Boolean = True
        Dim Line_9 As Integer
        Dim Line_19 As Integer
        Dim Line_2 As Integer
        Dim Line_45 As Integer
        Dim Line_13 As Integer
        Dim Tax As SchAStruct
        Dim Line_A4 As Integer
        Dim Line_NoneLDC_A5 As Integer
        Line_9 = System.Math.Round(Me.oMainWorkSheet.SaleTax.Item("LINE55") + Me.oMainWorkSheet.SaleTax.Item("LINE55A"), 0)
        Line_19 = Me.oCalculator.Item("f19")
        If isApril01Period Then
            Line_2 = System.Math.Round(Me.oCalculator.Item("s02A") * (Me.oHeaderFooter.TaxRate + 0.0625), MidpointRounding.AwayFromZero) + System.Math.Round(Me.oCalculator.Item("s02") * (Me.oHeaderFooter.TaxRate + 0.0725), MidpointRounding.AwayFromZero)
        Else
            Line_2 = System.Math.Round(Me.oCalculator.Item("s02") * (Me.oHeaderFooter.TaxRate + 0.0725), MidpointRounding.AwayFromZero)
        End If
        Select Case Me.sMainForm
            Case "BOE-401-A"
                If Line_2 <> 0 Then
                    ' The check is skipped when Line_9 is zero. Otherwise Line_9 must equal
                    ' Line_19 minus Line_2. Example: 500 - 83 needs 417.
                    If Not (Line_9 = 0) And Not (Line_9 = Line_19 - Line_2) Then
                        If MsgBox("The amount on line 9 of form 401-A should be equal to subtracting tax amount of line 2 from the amount on the line 19 ( box 55 ). The difference is $" & (Line_19 - Line_2 - Line_9) & " should be reviewed." & vbCr & "Please go the back to the worksheet to make corrections" & vbCr & "Click 'OK' to continue OR 'Cancel' to return", vbOKCancel + vbQuestion + vbCritical, "Notice") = MsgBoxResult.Cancel Then
                            blnValid = False
                        End If
                    End If
                Else
                    If Not (Line_9 = 0) And Not (Line_9 = Line_19) Then
                        If MsgBox("The amount on line 9 of form 401-A should be equal to the amount on the line 19 ( box 55 ). The difference is $" & (Line_19 - Line_9) & " should be reviewed." & vbCr & "Please go the back to the worksheet to make corrections" & vbCr & "Click 'OK' to continue OR 'Cancel' to return", vbOKCancel + vbQuestion + vbCritical, "Notice") = MsgBoxResult.Cancel Then
                            blnValid = False
                        End If
                    End If
                End If
            ' Same checks as 401-A, using f19 as the total line.
            Case "BOE-401-GS"
                If Line_2 <> 0 Then
                    If Not (Line_9 = 0) And Not (Line_9 = Line_19 - Line_2) Then
                        If MsgBox("The amount on line 9 of form 401-A should be equal to subtracting tax amount of line 2 from the amount on the line 19 ( box 55 ). The difference is $" & (Line_19 - Line_2 - Line_9) & " should be reviewed." & vbCr & "Please go the back to the worksheet to make corrections" & vbCr & "Click 'OK' to continue OR 'Cancel' to return", vbOKCancel + vbQuestion + vbCritical, "Notice") = MsgBoxResult.Cancel Then
                            blnValid = False
                        End If
                    End If
                Else
                    If Not (Line_9 = 0) And Not (Line_9 = Line_19) Then
                        If MsgBox("The amount on line 9 of form 401-GS should be equal to the amount on the line 19 ( box 55 ). The difference is $" & (Line_19 - Line_9) & " should be reviewed." & vbCr & "Please go the back to the worksheet to make corrections" & vbCr & "Click 'OK' to continue OR 'Cancel' to return", vbOKCancel + vbQuestion + vbCritical, "Notice") = MsgBoxResult.Cancel Then
                            blnValid = False
                        End If
                    End If
                End If
            Case "BOE-401-EZ"
                ' Line_13 holds the f13 calculator value and stands in for Line_19 in the EZ checks.
                Line_13 = Me.oCalculator("f13")
                If Line_2 <> 0 Then
                    If Not (Line_9 = 0) And Not (Line_9 = Line_13 - Line_2) Then
                        ' The difference shown subtracts both Line_9 and Line_2 from Line_13, the
                        ' same amount the 401-A notice reports.
                        If MsgBox("The amount on line 9 of form 401-EZ should be equal to subtracting tax amount of line 2 from the amount on the line 13. The difference is $" & (Line_13 - Line_9 - Line_2) & " should be reviewed." & vbCr & "Please go the back to the worksheet to make corrections" & vbCr & "Click 'OK' to continue OR 'Cancel' to return", vbOKCancel + vbQuestion + vbCritical, "Notice") = MsgBoxResult.Cancel Then
                            blnValid = False
                        End If
                    End If
                Else
                    If Not (Line_9 = 0) And Not (Line_9 = Line_13) Then
                        If MsgBox("The amount on line 9 of form 401-EZ should be equal to the amount on the line 13. The difference is $" & (Line_13 - Line_9) & " should be reviewed." & vbCr & "Please go the back to the worksheet to make corrections" & vbCr & "Click 'OK' to continue OR 'Cancel' to return", vbOKCancel + vbQuestion + vbCritical, "Notice") = MsgBoxResult.Cancel Then
                            blnValid = False
                        End If
                    End If
                End If
        End Select


        ' Only multi-district 401-A returns check Schedule A. Col5 of a row with LocalCode "000"
        ' is subtracted from A4 (f16); if there are several, the last one counts. All other rows
        ' must sum to what remains. Example: A4 of 1000 with a "000" row of 200 leaves 800, which
        ' rows of 300 and 500 match, so no notice appears.
        If Me.sMainForm = "BOE-401-A" AndAlso oHeaderFooter.FormMultiDistrict = "M" Then
            Line_A4 = Me.oCalculator.Item("f16")
            For Each Tax In Me.oMainWorkSheet.SchA
                If Not Tax.LocalCode = "000" Then
                    Line_NoneLDC_A5 = Line_NoneLDC_A5 + Tax.Col5
                Else
                    Line_45 = Tax.Col5
                End If
            Next
            If Line_A4 - Line_45 <> Line_NoneLDC_A5 Then
                If MsgBox("Schedule A - Report transaction by district. Total amount of column A5 of form 531-A  should be equal to the amount on line A4. The difference is $" & (Line_A4 - Line_45 - Line_NoneLDC_A5) & " should be reviewed. A5. Using the total from line A4, list your transactions by the correct districts." & vbCr & "Please go the back to the worksheet to make corrections" & vbCr & "Click 'OK' to continue OR 'Cancel' to return", vbOKCancel + vbQuestion + vbCritical, "Notice") = MsgBoxResult.Cancel Then
                    blnValid = False
                End If
            End If
        End If
        ' True unless the user chose Cancel on at least one notice above.
        Return blnValid
    End Function

End Class
