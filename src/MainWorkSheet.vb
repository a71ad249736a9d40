''' <summary>
''' The worksheet's figures as the tax forms take them. The Worksheet fills the fields;
''' MainWorkSheet2Calculator hands them to the form's calculator and MainWorkSheet2PDF writes them
''' into the form's PDF fields.
''' </summary>
Public Class MainWorkSheet
    ''' <summary>
    ''' The summed SALETAX lines by name: LINE01, LINE02, LINE15, LINE50 to LINE59, LINE62 to
    ''' LINE68, LINE70, LINE72, LINE90, and with a trailing A the column A lines of a period split
    ''' by a rate change. A value is a number, or "" when the return has no sales lines.
    ''' </summary>
    Public SaleTax As New Hashtable
    Public SchA As New List(Of SchAStruct)
    Public SchB As New List(Of SchBStruct)
    Public SchC As New List(Of SchCStruct)
    Public FuelSeller As New List(Of FuelSellerStruct)
    ''' <summary>
    ''' Schedule T: columns A, B and C of 23 rows.
    ''' </summary>
    Public SchT(2, 22) As Object
    Public CoverLetter As CoverLetterStruct
    Public Rounding As String
    Public Prepayment1st As String
    Public Prepayment2nd As String
    Public bAddPenalty1st As Boolean
    Public bAddPenalty2nd As Boolean
    ''' <summary>
    ''' Months late of the return ("" when not late) and of the 501-TK.
    ''' </summary>
    Public LateFilling As String
    Public LateFilling501TK As String
    ''' <summary>
    ''' Other deductions: a line per location of "#"-separated entries "id\name\amount".
    ''' </summary>
    Public Other As String
    Public TAXRETURN_PERIOD_FOR As String
    Public TAXRETURN_SUB_ZIPCODE As String
    Public TAXRETURN_SIGNER_DATE_401 As String
    Public TAXRETURN_SIGNER_DATE_501 As String
    Public TAXRETURN_SIGNER_DATE_1150_1ST As String
    Public TAXRETURN_SIGNER_DATE_1150_2ND As String
    Public TAXRETURN_PAYMENT_OPTION_1ST As String
    Public TAXRETURN_PAYMENT_OPTION_2ND As String
    ''' <summary>
    ''' Gallons bought in the quarter, and for a monthly filer in the month, for the 501-TK fee.
    ''' </summary>
    Public Value501TK As String
    Public Value501TKm As String
    ''' <summary>
    ''' Which prepayment a BOE-1150 is for: 1 or 2.
    ''' </summary>
    Public i1150 As Integer

    ''' <summary>
    ''' Sets the worksheet's figures as the calculator's inputs: sNN for each sales line LINENN
    ''' (s01A for LINE01A), and the totals of the schedules, prepayments, penalties and late months
    ''' that the formula files name.
    ''' </summary>
    Public Sub MainWorkSheet2Calculator(ByVal oCalculator As Calculator)
        Dim dSchA000, dSchAAdjust, dSchBTotal, dSchCTotal, dFuelPrepaid, dFuelGallons As Double
        For Each sLine As String In SaleTax.Keys
            oCalculator("s" & Mid(sLine, 5)) = Val(SaleTax(sLine) & "")
        Next
        For Each oSchA As SchAStruct In SchA
            If oSchA.LocalCode = "000" Then
                dSchA000 += Val(oSchA.Col5 & "")
            Else
                dSchAAdjust += Val(oSchA.ColA6A7 & "")
            End If
        Next
        For Each oSchB As SchBStruct In SchB
            dSchBTotal += Val(oSchB.Amount & "")
        Next
        For Each oSchC As SchCStruct In SchC
            dSchCTotal += Val(oSchC.Amount & "")
        Next
        For Each oFuel As FuelSellerStruct In FuelSeller
            dFuelPrepaid += Val(oFuel.S_Fuel & "") + Val(oFuel.S_Diesel & "") + Val(oFuel.S_Aircraft & "")
            dFuelGallons += Val(oFuel.P_Fuel & "") + Val(oFuel.P_Diesel & "") + Val(oFuel.P_Aircraft & "")
        Next
        oCalculator("SchA000") = dSchA000
        oCalculator("SchAAdjust") = dSchAAdjust
        oCalculator("SchBTotal") = dSchBTotal
        oCalculator("SchCTotal") = dSchCTotal
        oCalculator("FuelPrepaid") = dFuelPrepaid
        oCalculator("FuelGallons") = dFuelGallons
        oCalculator("Prepay1") = Val(Prepayment1st & "")
        oCalculator("Prepay2") = Val(Prepayment2nd & "")
        oCalculator("Penalty1st") = IIf(bAddPenalty1st, 1, 0)
        oCalculator("Penalty2nd") = IIf(bAddPenalty2nd, 1, 0)
        oCalculator("MonthsLate") = Val(LateFilling & "")
        oCalculator("MonthsLate501TK") = Val(LateFilling501TK & "")
        oCalculator("Gallons") = Val(Value501TK & "")
        oCalculator("GallonsMonth") = Val(Value501TKm & "")
        oCalculator("i1150") = i1150
    End Sub

    ''' <summary>
    ''' Writes the worksheet's own figures into the form: the sales lines under their names, the
    ''' other deductions, the schedules' rows numbered from 1 with their totals, the cover letter,
    ''' the prepayments, the late months and the signing dates.
    ''' </summary>
    Public Sub MainWorkSheet2PDF(ByVal oPDF As iSED.QuickPDF2)
        Dim i As Integer
        For Each sLine As String In SaleTax.Keys
            oPDF.SetFormFieldValueByTitle(sLine, Amount(SaleTax(sLine)))
        Next
        oPDF.SetFormFieldValueByTitle("Other", Other2PDF(Other))

        i = 0
        For Each oSchA As SchAStruct In SchA
            i += 1
            oPDF.SetFormFieldValueByTitle("SchA_Code" & i, oSchA.LocalCode)
            oPDF.SetFormFieldValueByTitle("SchA_A5_" & i, Amount(oSchA.Col5))
            oPDF.SetFormFieldValueByTitle("SchA_A6A7_" & i, Amount(oSchA.ColA6A7))
            oPDF.SetFormFieldValueByTitle("SchA_A8_" & i, Amount(Val(oSchA.Col5 & "") + Val(oSchA.ColA6A7 & "")))
        Next
        i = 0
        For Each oSchB As SchBStruct In SchB
            i += 1
            oPDF.SetFormFieldValueByTitle("SchB_Code" & i, oSchB.CODE)
            oPDF.SetFormFieldValueByTitle("SchB_Amount" & i, Amount(oSchB.Amount))
        Next
        i = 0
        For Each oSchC As SchCStruct In SchC
            i += 1
            oPDF.SetFormFieldValueByTitle("SchC_Outlet" & i, oSchC.SubOutlet)
            oPDF.SetFormFieldValueByTitle("SchC_Address" & i, oSchC.LocationAddress)
            oPDF.SetFormFieldValueByTitle("SchC_TaxArea" & i, oSchC.CityCode & " " & oSchC.LocalCode & " " & oSchC.DistrictCode)
            oPDF.SetFormFieldValueByTitle("SchC_Amount" & i, Amount(oSchC.Amount))
        Next
        For i = 0 To 22
            oPDF.SetFormFieldValueByTitle("SchT_A" & (i + 1), Amount(SchT(0, i)))
            oPDF.SetFormFieldValueByTitle("SchT_B" & (i + 1), Amount(SchT(1, i)))
            oPDF.SetFormFieldValueByTitle("SchT_C" & (i + 1), Amount(SchT(2, i)))
        Next
        i = 0
        For Each oFuel As FuelSellerStruct In FuelSeller
            i += 1
            oPDF.SetFormFieldValueByTitle("SchG_Name" & i, oFuel.NameSeller)
            oPDF.SetFormFieldValueByTitle("SchG_Account" & i, oFuel.Account)
            oPDF.SetFormFieldValueByTitle("SchG_PFuel" & i, oFuel.P_Fuel)
            oPDF.SetFormFieldValueByTitle("SchG_PDiesel" & i, oFuel.P_Diesel)
            oPDF.SetFormFieldValueByTitle("SchG_PAircraft" & i, oFuel.P_Aircraft)
            oPDF.SetFormFieldValueByTitle("SchG_SFuel" & i, Amount(oFuel.S_Fuel))
            oPDF.SetFormFieldValueByTitle("SchG_SDiesel" & i, Amount(oFuel.S_Diesel))
            oPDF.SetFormFieldValueByTitle("SchG_SAircraft" & i, Amount(oFuel.S_Aircraft))
        Next

        oPDF.SetFormFieldValueByTitle("CoverDate", CoverLetter.vDate)
        oPDF.SetFormFieldValueByTitle("CoverDear", CoverLetter.Dear)
        oPDF.SetFormFieldValueByTitle("Prepayment1st", Amount(Prepayment1st))
        oPDF.SetFormFieldValueByTitle("Prepayment2nd", Amount(Prepayment2nd))
        oPDF.SetFormFieldValueByTitle("MonthLate", LateFilling)
        oPDF.SetFormFieldValueByTitle("MonthLate501TK", LateFilling501TK)
        oPDF.SetFormFieldValueByTitle("SignerDate401", TAXRETURN_SIGNER_DATE_401)
        oPDF.SetFormFieldValueByTitle("SignerDate501", TAXRETURN_SIGNER_DATE_501)
        oPDF.SetFormFieldValueByTitle("SignerDate1150", IIf(i1150 = 2, TAXRETURN_SIGNER_DATE_1150_2ND, TAXRETURN_SIGNER_DATE_1150_1ST))
        oPDF.SetFormFieldValueByTitle("PaymentOption1150", IIf(i1150 = 2, TAXRETURN_PAYMENT_OPTION_2ND, TAXRETURN_PAYMENT_OPTION_1ST))
    End Sub

    ''' <summary>
    ''' Writes each line the formula file works out into the field of its name.
    ''' </summary>
    Public Sub Calculator2PDF(ByVal oCalculator As Calculator, ByVal oPDF As iSED.QuickPDF2)
        For Each sName As String In oCalculator.FormulaNames
            oPDF.SetFormFieldValueByTitle(sName, Format(oCalculator(sName), "#,##0.00"))
        Next
    End Sub

    ''' <summary>
    ''' The other deductions as text: "name amount" for each entry, joined by ", ". For example
    ''' "1\Bad debts\120.00#1\Returns\$30" gives "Bad debts 120.00, Returns 30".
    ''' </summary>
    Public Shared Function Other2PDF(ByVal sOther As String) As String
        Return String.Join(", ", OtherEntries(sOther).Select(Function(a) Trim(a(1)) & " " & Trim(a(2))))
    End Function

    ''' <summary>
    ''' The entries of the other deductions ("index\name\amount", joined by "#" or line breaks),
    ''' each as its fields, without "$".
    ''' </summary>
    Public Shared Function OtherEntries(ByVal sOther As String) As IEnumerable(Of String())
        Return (sOther & "").Replace("$", "").Split(New Char() {"#"c, ChrW(13), ChrW(10)}, StringSplitOptions.RemoveEmptyEntries).Select(Function(s) s.Split("\"c)).Where(Function(a) a.Length > 2)
    End Function

    ''' <summary>
    ''' A figure as the forms show it ("1,234.00"); text that is not a number is kept as it is.
    ''' </summary>
    Private Function Amount(ByVal oValue As Object) As String
        If IsNumeric(oValue) Then Return Format(CDbl(oValue), "#,##0.00")
        Return oValue & ""
    End Function

End Class
