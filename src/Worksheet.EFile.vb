Imports System.Globalization
Imports RalbeRio.gov.ca.boe.testefile

Partial Public Class Worksheet
    Inherits System.Windows.Forms.Form

#Region "E-file"

    ''' <summary>
    ''' Files the form sForm through the BOE e-file service: built and checked as the paper form
    ''' is (a prepayment's data is readied by the caller), sent, and answered with the
    ''' confirmation ID or with the errors and messages of the service.
    ''' </summary>
    Private Sub EFileTaxReturn(ByVal sForm As String)
        ' For every form but the 1150, the paper-form popup handler runs first, so the worksheet
        ' is readied the same way it is before printing.
        If sForm <> "BOE-1150" Then UiContextMenuPaperForm_Popup(Me, EventArgs.Empty)
        BuildTaxReturn(sForm)
        ' When ShowMessage returns False, the filing stops here, before any request is built or
        ' sent.
        If Not ShowMessage() Then Exit Sub
        If sMainForm.StartsWith("BOE-401") Then SaveLine19()

        Dim oService As New SUTEFileService
        Dim oResponse As SUTEFilingResponse
        ' The request is built before the header because the header's TransmissionID reuses the
        ' request's FilingTransactionID, a local timestamp to the second such as "20150331142530".
        Dim oRequest As SUTEFilingRequest = EFilingRequest()
        ' The "s" pattern gives a sortable local time with no zone, for example
        ' "2015-03-31T14:25:30"; the transmitter is the firm name, typed as an ERO.
        oService.BOETransactionRequestHeaderValue = New BOETransactionRequestHeader With {.version = "1.0", .RequestTimestamp = Now.ToString("s"), _
            .TransmitterID = New TransmitterIDType With {.type = TypeOfTransmitter.ERO, .Value = oHeaderFooter.FirmName}, _
            .TransmissionID = oRequest.FilingHeader.FilingTransactionID}
        ' Only WebException is caught; any other exception from the call goes up to the caller.
        Try
            oResponse = oService.fileReturn(oRequest)
        Catch ex As System.Net.WebException
            ' The message names the service URL and the form, and nothing is retried.
            MsgBox("The BOE e-file service (" & oService.Url & ") could not be reached: " & ex.Message & vbCr & "The " & sMainForm & " was not filed. Please try again later.", vbCritical, "California Sales and Use Tax System 2015")
            Exit Sub
        End Try

        ' sText collects the service's messages, joined by carriage returns, then one "Error code:
        ' message" line for each error group.
        Dim sText As String = ""
        If oResponse.Message IsNot Nothing Then sText = String.Join(vbCr, oResponse.Message)
        If oResponse.Error IsNot Nothing Then
            For Each oError As ErrorGroupType In oResponse.Error
                sText &= vbCr & "Error " & oError.ErrorCode & ": " & oError.ErrorMessage
            Next
        End If
        ' Appending "" turns a Nothing ConfirmationID into an empty string, so a missing ID and an
        ' empty ID both take the failure branch and show SystemErrorMessage.
        If oResponse.ConfirmationID & "" <> "" Then
            MsgBox(sText & vbCr & "Confirmation ID: " & oResponse.ConfirmationID, vbInformation, "California Sales and Use Tax System 2015")
        Else
            MsgBox(sText & vbCr & oResponse.SystemErrorMessage, vbCritical, "California Sales and Use Tax System 2015")
        End If
    End Sub

    ''' <summary>
    ''' The filing of the form built: the client's account (the 501-TK one for that form), the
    ''' period the paper form prints, the preparer and signer, and the form's lines.
    ''' </summary>
    Private Function EFilingRequest() As SUTEFilingRequest
        ' The worksheet's own period wins over the header's when it is not empty; text such as
        ' "1/1/2015 TO 3/31/2015" splits into the begin and end dates, so it must contain " TO "
        ' for aPeriod(1) to exist.
        Dim aPeriod() As String = Split(IIf(oMainWorkSheet.TAXRETURN_PERIOD_FOR <> "", oMainWorkSheet.TAXRETURN_PERIOD_FOR, oHeaderFooter.PeriodFor), " TO ")
        Dim oRequest As New SUTEFilingRequest With {.version = "1.0"}
        oRequest.FilingHeader = New BOEReturnHeaderType With { _
            .BOEAccountNumber = IIf(sMainForm = "BOE-501-TK", oHeaderFooter.Account1234_501TK, oHeaderFooter.Account1234), _
            .FilingTransactionID = Now.ToString("yyyyMMddHHmmss"), .Timestamp = Now.ToString("s"), _
            .TaxPeriodBeginDate = EFileDate(aPeriod(0)), .TaxPeriodEndDate = EFileDate(aPeriod(1)), .TaxPeriodDueDate = EFileDate(oHeaderFooter.PeriodDue), _
            .PreparerInformation = New PreparerInformationType With {.type = TypeOfPreparer.PaidPreparer, .Name = oHeaderFooter.PreparerName, _
                .FirmName = oHeaderFooter.FirmName, .PhoneNumber = oHeaderFooter.PreparerPhone}, _
            .Contact = New ContactType() {New ContactType With {.type = TypeOfContact.General, .Name = oHeaderFooter.YourSign, .PhoneNumber = oHeaderFooter.ClientPhone}}, _
            .BusinessAddress = New CAAddressType() {New CAAddressType With {.AddressLine1 = oHeaderFooter.ClientAddr, .City = oHeaderFooter.ClientCity, _
                .State = StateType.CA, .StateSpecified = True, .ZIPCode = oHeaderFooter.ClientZipcode}}}
        ' The form picks the body: a prepayment for the 1150, storage-tank lines for the 501-TK,
        ' and for every other form a sales tax return with whichever schedules have rows.
        Select Case sMainForm
            Case "BOE-1150"
                ' Amount is sent as invariant-culture text while Penalty is a Decimal;
                ' PenaltySpecified is False when the rounded penalty is 0, so a zero penalty is
                ' left out of the XML.
                oRequest.SUTPrepayment = New SUTPrepaymentType With {.PrepayRequirementNumber = oMainWorkSheet.i1150, _
                    .Amount = EFileAmount("f1").ToString(CultureInfo.InvariantCulture), .Penalty = EFileAmount("f2"), .PenaltySpecified = EFileAmount("f2") <> 0}
            Case "BOE-501-TK"
                oRequest.SalesTaxReturn = New SalesTaxReturnType With {.StorageTankGallons = EFileAmount("f1"), .StorageTankFee = EFileAmount("f2"), _
                    .Penalty = EFileAmount("f3"), .Interest = EFileAmount("f4"), .TotalAmountDue = EFileAmount("f5")}
            Case Else
                oRequest.SalesTaxReturn = EFileSalesTaxReturn()
                If oMainWorkSheet.SchA.Count > 0 Then
                    Dim aDistricts() As SUTScheduleADistrictType = oMainWorkSheet.SchA.Select(Function(o) EFileDistrict(o)).ToArray
                    oRequest.SUTScheduleA = New SUTScheduleAType With {.District = aDistricts, _
                        .TotalTaxableAmount = aDistricts.Sum(Function(o) o.TaxableAmount), .TotalDistrictTax = EFileAmount("f18")}
                End If
                If oMainWorkSheet.SchB.Count > 0 Then
                    ' Val(o.Amount & "") gives 0 for a Nothing or non-numeric amount and reads
                    ' only a leading number; unlike the totals, county amounts are not rounded to
                    ' cents.
                    oRequest.SUTScheduleB = New SUTScheduleBType With {.TotalCountyAmount = EFileAmount("fB1"), .UnallocatedAmount = EFileAmount("fB2"), .TotalAmount = EFileAmount("f17"), _
                        .County = oMainWorkSheet.SchB.Select(Function(o) New SUTScheduleBCountyType With {.CountyCode = o.CODE, .Amount = Val(o.Amount & "")}).ToArray}
                End If
                If oMainWorkSheet.SchC.Count > 0 Then
                    oRequest.SUTScheduleC = New SUTScheduleCType With {.TotalAmount = EFileAmount("fC1"), _
                        .SubLocation = oMainWorkSheet.SchC.Select(Function(o) New SUTScheduleCSubLocationType With {.SubOutletNumber = o.SubOutlet, _
                            .Address = New CAAddressType With {.AddressLine1 = o.LocationAddress}, .Amount = Val(o.Amount & ""), _
                            .TaxAreaCode = New TaxAreaCodeType With {.CityCode = o.CityCode, .LocalCode = o.LocalCode, .DistrictCode = o.DistrictCode}}).ToArray}
                End If
        End Select
        Return oRequest
    End Function

    ''' <summary>
    ''' The lines of a 401-A, 401-EZ or 401-GS: lines 1 to 12 alike; the EZ form's total tax is its
    ''' line 13 and its total due line 18, the others' lines 19 and 26.
    ''' </summary>
    Private Function EFileSalesTaxReturn() As SalesTaxReturnType
        ' Each deduction's name is its position in the array, 0 to 9; the "s" lines also add their
        ' "A" companion, so s56 sends s56 + s56A.
        Dim oReturn As New SalesTaxReturnType With {.TotalSales = EFileAmount("f1"), .PurchasesSubjectToUseTax = EFileAmount("f2"), _
            .TotalSalesAndPurchases = EFileAmount("f3"), .TotalDeductions = EFileAmount("f11"), .TransactionsSubjectToStateTax = EFileAmount("f12"), _
            .Deduction = {"f4", "f5", "f6", "f7", "f8", "f9", "s56", "s62", "s57", "s58"}.Select(Function(s, i) New DeductionType With {.name = i, _
                .Value = EFileAmount(s) + IIf(s.StartsWith("s"), EFileAmount(s & "A"), 0)}).ToArray}
        oReturn.OtherDeduction = OtherDeductions(EFileAmount("f10") - oReturn.Deduction.Skip(6).Sum(Function(o) o.Value))
        With oReturn
            ' The EZ form sets no local, district, fuel-prepaid, partial-exemption or diesel
            ' fields, so they keep their defaults.
            If sMainForm = "BOE-401-EZ" Then
                .TotalTax = EFileAmount("f13") : .NetTax = EFileAmount("f13") : .Prepayments = EFileAmount("f14") : .RemainingTax = EFileAmount("f15")
                .Penalty = EFileAmount("f16") : .Interest = EFileAmount("f17") : .TotalAmountDue = EFileAmount("f18")
            Else
                ' The 401-GS takes its partial exemption from f70C and its diesel transactions
                ' from s15; the others use f73 and send 0 diesel.
                .PartialStateTaxExemption = EFileAmount(IIf(sMainForm = "BOE-401-GS", "f70C", "f73"))
                .DieselTransactions = IIf(sMainForm = "BOE-401-GS", EFileAmount("s15"), 0)
                .LocalTax = EFileAmount("f17") : .DistrictTax = EFileAmount("f18") : .TotalTax = EFileAmount("f19") : .FuelTaxPrepaid = EFileAmount("f20")
                .NetTax = EFileAmount("f21") : .Prepayments = EFileAmount("f22") : .RemainingTax = EFileAmount("f23")
                .Penalty = EFileAmount("f24") : .Interest = EFileAmount("f25") : .TotalAmountDue = EFileAmount("f26")
            End If
        End With
        Return oReturn
    End Function

    ''' <summary>
    ''' The rest of line 10 (its other deductions and B5): the worksheet's Other entries
    ''' ("index\name\amount", index in StandardOtherDeductionNames), and what they leave unexplained
    ''' as a service deduction.
    ''' </summary>
    Private Function OtherDeductions(ByVal dRest As Decimal) As OtherDeductionType()
        ' Entries whose index or amount is not numeric are dropped; the numeric index becomes the
        ' deduction name.
        Dim lstOther As List(Of OtherDeductionType) = MainWorkSheet.OtherEntries(oMainWorkSheet.Other).Where(Function(a) IsNumeric(a(0)) AndAlso IsNumeric(a(2))) _
            .Select(Function(a) New OtherDeductionType With {.name = CInt(a(0)), .Value = CDec(a(2))}).ToList
        ' Whatever the entries leave over goes to Service: with 200 to explain and entries of 150,
        ' a Service deduction of 50 is added; a negative remainder is added too, and an exact
        ' match adds none.
        dRest -= lstOther.Sum(Function(o) o.Value)
        If dRest <> 0 Then lstOther.Add(New OtherDeductionType With {.name = StandardOtherDeductionNames.Service, .Value = dRest})
        Return lstOther.ToArray
    End Function

    ''' <summary>A Schedule A row: its district, rate, amount (columns A5 and A6/A7) and tax.</summary>
    Private Function EFileDistrict(ByVal oSchA As SchAStruct) As SUTScheduleADistrictType
        Dim sName As String = ""
        ' sName starts empty and is passed to GetRate; whatever it holds after the call is sent as
        ' DistrictName.
        Dim dRate As Decimal = Val(GetRate(oSchA.LocalCode, sName))
        Dim dAmount As Decimal = Val(oSchA.Col5 & "") + Val(oSchA.ColA6A7 & "")
        ' DistrictTax is amount × rate rounded to cents with Decimal's default midpoint-to-even
        ' rounding, for example 1000.00 × 0.0125 = 12.50.
        Return New SUTScheduleADistrictType With {.DistrictName = sName, .TaxAreaCode = New TaxAreaCodeType With {.LocalCode = oSchA.LocalCode}, _
            .TaxRate = dRate, .TaxableAmount = dAmount, .DistrictTax = Math.Round(dAmount * dRate, 2)}
    End Function

    ''' <summary>
    ''' Reads a line's value from oCalculator, converts it with CDec and rounds it to cents with
    ''' midpoint-to-even rounding, so 10.125 becomes 10.12 and 10.135 becomes 10.14; a value CDec
    ''' cannot convert throws.
    ''' </summary>
    Private Function EFileAmount(ByVal sLine As String) As Decimal
        Return Math.Round(CDec(oCalculator(sLine)), 2)
    End Function

    ''' <summary>A date of the data file (M/D/YYYY) as the service takes it: "2015-03-31".</summary>
    Private Function EFileDate(ByVal sDate As String) As String
        ' The invariant culture reads the month first, so "3/31/2015" becomes "2015-03-31"; text
        ' that does not parse throws FormatException.
        Return Date.Parse(Trim(sDate), CultureInfo.InvariantCulture).ToString("yyyy-MM-dd")
    End Function

#End Region

End Class
