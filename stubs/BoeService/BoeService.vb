' Stand-in for the BOE e-file web service for sales and use tax (gov.ca.boe.testefile): a small
' SOAP 1.1 service on 127.0.0.1 that answers echo, fileReturn, getAccountEligibility,
' getFilingPeriod and getSubLocations from accounts.xml, and records each filing it accepts in
' filings.txt (with its request in filings\<confirmation ID>.xml) beside the program.
' Start: mono BoeService.exe [port]   (port 8731 when none is given; the path is /efile)
Imports System.Globalization
Imports System.IO
Imports System.Net
Imports System.Xml
Imports System.Xml.Serialization
Imports RalbeRio.gov.ca.boe.testefile

Module BoeService
    Const NS As String = "http://www.boe.ca.gov/ws/001"
    Const SOAP As String = "http://schemas.xmlsoap.org/soap/envelope/"
    Dim sFolder As String = AppDomain.CurrentDomain.BaseDirectory
    Dim oData As New XmlDocument

    Sub Main(ByVal args() As String)
        Dim sPort As String = If(args.Length > 0, args(0), "8731")
        oData.Load(Path.Combine(sFolder, "accounts.xml"))
        Dim oListener As New HttpListener
        oListener.Prefixes.Add("http://127.0.0.1:" & sPort & "/efile/")
        oListener.Start()
        Console.WriteLine("BOE e-file stand-in listening on http://127.0.0.1:" & sPort & "/efile")
        Do
            Dim oContext As HttpListenerContext = oListener.GetContext()
            Dim sAnswer As String
            Try
                sAnswer = Answer(oContext.Request.InputStream)
            Catch ex As Exception
                ' A request the service cannot read is answered with a SOAP fault.
                oContext.Response.StatusCode = 500
                sAnswer = "<soap:Fault><faultcode>soap:Client</faultcode><faultstring>" & _
                    System.Security.SecurityElement.Escape(ex.Message & If(ex.InnerException Is Nothing, "", " " & ex.InnerException.Message)) & "</faultstring></soap:Fault>"
            End Try
            Dim aBytes() As Byte = New Text.UTF8Encoding(False).GetBytes("<?xml version=""1.0"" encoding=""utf-8""?><soap:Envelope xmlns:soap=""" & SOAP & """><soap:Body>" & sAnswer & "</soap:Body></soap:Envelope>")
            oContext.Response.ContentType = "text/xml; charset=utf-8"
            oContext.Response.ContentLength64 = aBytes.Length
            oContext.Response.OutputStream.Write(aBytes, 0, aBytes.Length)
            oContext.Response.Close()
        Loop
    End Sub

    ''' <summary>
    ''' Reads the envelope, runs the operation its body element names and gives back the answer's
    ''' XML. The request classes have the names of their elements.
    ''' </summary>
    Private Function Answer(ByVal oStream As Stream) As String
        Dim oDoc As New XmlDocument
        oDoc.Load(oStream)
        Dim oBody As XmlElement = FirstElement(oDoc.GetElementsByTagName("Body", SOAP)(0))
        Dim oHeader As XmlElement = FirstElement(oDoc.GetElementsByTagName("Header", SOAP)(0))
        If oBody Is Nothing Then Throw New Exception("The request has no SOAP Body.")
        Dim oAnswer As Object
        Select Case oBody.LocalName
            Case "EchoRequest"
                Dim oEcho As EchoRequest = Read(oBody)
                oAnswer = New EchoResponse With {.version = oEcho.version, .Value = oEcho.Value}
            Case "SUTEFilingRequest"
                oAnswer = FileReturn(Read(oBody), oBody, If(oHeader Is Nothing, Nothing, Read(oHeader)))
            Case "AccountEligibilityRequest"
                oAnswer = Eligibility(Read(oBody))
            Case "FilingPeriodRequest"
                oAnswer = FilingPeriod(Read(oBody))
            Case "SubLocationsRequest"
                oAnswer = SubLocations(Read(oBody))
            Case Else
                Throw New Exception("The service has no operation for " & oBody.LocalName & ".")
        End Select
        Dim oText As New StringWriter
        Dim oWriter As XmlWriter = XmlWriter.Create(oText, New XmlWriterSettings With {.OmitXmlDeclaration = True})
        Dim oSerializer As New XmlSerializer(oAnswer.GetType, New XmlRootAttribute(oAnswer.GetType.Name) With {.Namespace = NS})
        oSerializer.Serialize(oWriter, oAnswer)
        oWriter.Close()
        Return oText.ToString
    End Function

    Private Function FirstElement(ByVal oNode As XmlNode) As XmlElement
        If oNode Is Nothing Then Return Nothing
        For Each oChild As XmlNode In oNode.ChildNodes
            If TypeOf oChild Is XmlElement Then Return oChild
        Next
        Return Nothing
    End Function

    Private Function Read(ByVal oElement As XmlElement) As Object
        Dim oType As Type = GetType(EchoRequest).Assembly.GetType(GetType(EchoRequest).Namespace & "." & oElement.LocalName, True)
        Dim oSerializer As New XmlSerializer(oType, New XmlRootAttribute(oElement.LocalName) With {.Namespace = NS})
        Return oSerializer.Deserialize(New XmlNodeReader(oElement))
    End Function

#Region "Operations"
    Private Function FileReturn(ByVal oRequest As SUTEFilingRequest, ByVal oBody As XmlElement, ByVal oHeader As BOERequestHeaderType) As SUTEFilingResponse
        Dim oResponse As New SUTEFilingResponse
        Dim lErrors As New List(Of ErrorGroupType)
        Dim oFiling As BOEReturnHeaderType = oRequest.FilingHeader
        If oHeader Is Nothing OrElse oHeader.TransmitterID Is Nothing Then
            AddError(lErrors, "1001", "The request has no transmitter ID in its BOETransactionRequestHeader.")
        End If
        If oFiling Is Nothing Then
            AddError(lErrors, "1002", "The filing has no FilingHeader.")
        Else
            oResponse.FilingTransactionID = oFiling.FilingTransactionID
            oResponse.AccountNumber = oFiling.BOEAccountNumber
            oResponse.TaxPeriodBeginDate = oFiling.TaxPeriodBeginDate
            oResponse.TaxPeriodEndDate = oFiling.TaxPeriodEndDate
            Dim oAccount As XmlElement = CheckAccount(oFiling.BOEAccountNumber, lErrors)
            If Not oAccount Is Nothing Then
                Dim sPrepay As String = If(oRequest.SUTPrepayment Is Nothing, "", oRequest.SUTPrepayment.PrepayRequirementNumber)
                Dim oPeriod As SUTEligibleFilingPeriodType = FindPeriod(oAccount, oFiling.TaxPeriodBeginDate, oFiling.TaxPeriodEndDate, sPrepay)
                If oPeriod Is Nothing Then
                    AddError(lErrors, "1004", "The period " & oFiling.TaxPeriodBeginDate & " to " & oFiling.TaxPeriodEndDate & IIf(sPrepay <> "", " (prepayment " & sPrepay & ")", "") & " is not open for filing for account " & oFiling.BOEAccountNumber & ".")
                Else
                    oResponse.FormID = oPeriod.PaperForm(0).FormID
                    oResponse.TaxProgram = Plain(oFiling.BOEAccountNumber).Substring(0, 2)
                    ' The amounts each form must carry, as paths under the request element.
                    Dim sRequired As String = "SalesTaxReturn/TotalSales SalesTaxReturn/TotalSalesAndPurchases SalesTaxReturn/TransactionsSubjectToStateTax SalesTaxReturn/TotalAmountDue"
                    If oResponse.FormID = "BOE-1150" Then sRequired = "SUTPrepayment/Amount"
                    If oResponse.FormID = "BOE-501-TK" Then sRequired = "SalesTaxReturn/StorageTankGallons SalesTaxReturn/StorageTankFee SalesTaxReturn/TotalAmountDue"
                    Dim oNames As New XmlNamespaceManager(oBody.OwnerDocument.NameTable)
                    oNames.AddNamespace("b", NS)
                    For Each sPath As String In sRequired.Split(" "c)
                        If oBody.SelectSingleNode("b:" & sPath.Replace("/", "/b:"), oNames) Is Nothing OrElse oBody.SelectSingleNode("b:" & sPath.Replace("/", "/b:"), oNames).InnerText.Trim = "" Then
                            AddError(lErrors, "1005", "The " & oResponse.FormID & " lacks the amount " & sPath & ".")
                        End If
                    Next
                    If lErrors.Count = 0 AndAlso Not oRequest.SalesTaxReturn Is Nothing AndAlso oResponse.FormID <> "BOE-501-TK" Then
                        With oRequest.SalesTaxReturn
                            If .TotalSalesAndPurchases <> .TotalSales + .PurchasesSubjectToUseTax Then
                                AddError(lErrors, "1006", "TotalSalesAndPurchases (" & .TotalSalesAndPurchases & ") is not TotalSales plus PurchasesSubjectToUseTax (" & (.TotalSales + .PurchasesSubjectToUseTax) & ").")
                            End If
                        End With
                    End If
                End If
            End If
        End If
        If lErrors.Count > 0 Then
            oResponse.Error = lErrors.ToArray
            oResponse.Message = New String() {"The filing was not accepted."}
            Return oResponse
        End If
        ' Accepted: a confirmation ID numbered after the filings recorded so far.
        Dim sRecord As String = Path.Combine(sFolder, "filings.txt")
        Dim iCount As Integer = If(File.Exists(sRecord), File.ReadAllLines(sRecord).Length, 0)
        oResponse.ConfirmationID = Now.ToString("yyMMdd") & Format(iCount + 1, "000000")
        Dim sAmount As String = If(oRequest.SUTPrepayment Is Nothing, oRequest.SalesTaxReturn.TotalAmountDue.ToString(CultureInfo.InvariantCulture), oRequest.SUTPrepayment.Amount)
        File.AppendAllText(sRecord, oResponse.ConfirmationID & vbTab & Now.ToString("s") & vbTab & oFiling.BOEAccountNumber & vbTab & oResponse.FormID & vbTab & _
                           oFiling.TaxPeriodBeginDate & vbTab & oFiling.TaxPeriodEndDate & vbTab & sAmount & vbLf)
        Directory.CreateDirectory(Path.Combine(sFolder, "filings"))
        File.WriteAllText(Path.Combine(sFolder, "filings", oResponse.ConfirmationID & ".xml"), oBody.OuterXml)
        oResponse.Message = New String() {"The " & oResponse.FormID & " for " & oFiling.TaxPeriodBeginDate & " to " & oFiling.TaxPeriodEndDate & " was accepted."}
        oResponse.BOEUse = New BOEUseType With {.ConfirmationID = oResponse.ConfirmationID, .RequestTimestamp = oHeader.RequestTimestamp, _
            .ResponseTimestamp = Now.ToString("s"), .TransmitterID = oHeader.TransmitterID}
        If TypeOf oHeader Is BOETransactionRequestHeaderType Then oResponse.BOEUse.TransmissionID = CType(oHeader, BOETransactionRequestHeaderType).TransmissionID
        Return oResponse
    End Function

    Private Function Eligibility(ByVal oRequest As AccountEligibilityRequest) As AccountEligibilityResponse
        Dim oResponse As New AccountEligibilityResponse
        Dim lErrors As New List(Of ErrorGroupType)
        oResponse.AccountNumber = oRequest.AccountNumber
        oResponse.BOEPhoneNumber = oData.DocumentElement.GetAttribute("phone")
        Dim oAccount As XmlElement = CheckAccount(oRequest.AccountNumber, lErrors)
        If Not oAccount Is Nothing Then
            oResponse.Taxpayer = Taxpayer(oAccount)
            oResponse.EligibleFilingPeriod = Periods(oAccount).ToArray
        End If
        If lErrors.Count > 0 Then oResponse.Error = lErrors.ToArray
        Return oResponse
    End Function

    Private Function FilingPeriod(ByVal oRequest As FilingPeriodRequest) As FilingPeriodResponse
        Dim oResponse As New FilingPeriodResponse
        Dim lErrors As New List(Of ErrorGroupType)
        oResponse.AccountNumber = oRequest.AccountNumber
        oResponse.BOEPhoneNumber = oData.DocumentElement.GetAttribute("phone")
        Dim oAccount As XmlElement = CheckAccount(oRequest.AccountNumber, lErrors)
        If Not oAccount Is Nothing Then
            oResponse.Taxpayer = Taxpayer(oAccount)
            oResponse.TaxProgram = Plain(oRequest.AccountNumber).Substring(0, 2)
            oResponse.DistrictOfficeCode = Plain(oRequest.AccountNumber).Substring(2, 2)
            oResponse.Basis = [Enum].Parse(GetType(SUTBasisValues), oAccount.GetAttribute("basis"))
            oResponse.BasisSpecified = True
            Dim oPeriod As SUTEligibleFilingPeriodType = FindPeriod(oAccount, oRequest.TaxPeriodBeginDate, oRequest.TaxPeriodEndDate, oRequest.PrepayRequirementNumber & "")
            If oPeriod Is Nothing Then
                AddError(lErrors, "1004", "The period " & oRequest.TaxPeriodBeginDate & " to " & oRequest.TaxPeriodEndDate & " is not open for filing for account " & oRequest.AccountNumber & ".")
            Else
                oResponse.RequestedPeriod = New SUTEFormType With {.FormID = oPeriod.PaperForm(0).FormID, .TaxPeriodBeginDate = oPeriod.TaxPeriodBeginDate, _
                    .TaxPeriodEndDate = oPeriod.TaxPeriodEndDate, .TaxPeriodDueDate = oPeriod.TaxPeriodDueDate, .FilingPeriodDueDate = oPeriod.FilingPeriodDueDate, _
                    .PrepayRequirementNumber = oPeriod.PrepayRequirementNumber, .NumberOfPrepayRequirements = IIf(oAccount.GetAttribute("basis") = "QP", "2", "0"), _
                    .TaxAreaCode = AreaCode(oAccount)}
            End If
        End If
        If lErrors.Count > 0 Then oResponse.Error = lErrors.ToArray
        Return oResponse
    End Function

    Private Function SubLocations(ByVal oRequest As SubLocationsRequest) As SubLocationResponse
        Dim oResponse As New SubLocationResponse
        Dim lErrors As New List(Of ErrorGroupType)
        oResponse.AccountNumber = oRequest.AccountNumber
        Dim oAccount As XmlElement = CheckAccount(oRequest.AccountNumber, lErrors)
        If Not oAccount Is Nothing Then
            Dim lLocations As New List(Of SubLocationType)
            For Each oLocation As XmlElement In oAccount.SelectNodes("SubLocation")
                lLocations.Add(New SubLocationType With {.SubOutletNumber = oLocation.GetAttribute("number"), .Address = Address(oLocation), .TaxAreaCode = AreaCode(oLocation)})
            Next
            oResponse.SubLocation = lLocations.ToArray
            If lLocations.Count = 0 Then oResponse.Message = New String() {"Account " & oRequest.AccountNumber & " has no sub-locations."}
        End If
        If lErrors.Count > 0 Then oResponse.Error = lErrors.ToArray
        Return oResponse
    End Function
#End Region

#Region "Accounts and periods"
    ''' <summary>
    ''' The account's element of accounts.xml, or Nothing with an error when the account is unknown
    ''' or may not e-file.
    ''' </summary>
    Private Function CheckAccount(ByVal sNumber As String, ByVal lErrors As List(Of ErrorGroupType)) As XmlElement
        For Each oAccount As XmlElement In oData.DocumentElement.SelectNodes("Account")
            If Plain(oAccount.GetAttribute("number")) = Plain(sNumber) Then
                If oAccount.GetAttribute("eligible") <> "no" Then Return oAccount
                AddError(lErrors, "1003", "Account " & sNumber & " is not eligible for e-filing. " & oAccount.GetAttribute("reason"))
                Return Nothing
            End If
        Next
        AddError(lErrors, "1003", "Account " & sNumber & " is not known.")
        Return Nothing
    End Function

    Private Function Plain(ByVal sNumber As String) As String
        Return UCase(sNumber & "").Replace(" ", "").Replace("-", "")
    End Function

    ''' <summary>
    ''' The account's filing periods: returns due the last day of the next month, and for basis QP
    ''' the 1st and 2nd prepayments of each quarter (its first and second months, due the 24th of
    ''' the month after).
    ''' </summary>
    Private Function Periods(ByVal oAccount As XmlElement) As List(Of SUTEligibleFilingPeriodType)
        Dim lPeriods As New List(Of SUTEligibleFilingPeriodType)
        Dim sBasis As String = oAccount.GetAttribute("basis")
        Dim iMonths As Integer = IIf(sBasis = "M", 1, IIf(sBasis.StartsWith("Q"), 3, 12))
        Dim dBegin As Date = Date.Parse(oAccount.GetAttribute("first"), CultureInfo.InvariantCulture)
        For i As Integer = 1 To CInt(oAccount.GetAttribute("count"))
            Dim dEnd As Date = dBegin.AddMonths(iMonths).AddDays(-1)
            lPeriods.Add(Period(dBegin, dEnd, dEnd.AddDays(1).AddMonths(1).AddDays(-1), oAccount.GetAttribute("form"), Nothing))
            If sBasis = "QP" Then
                lPeriods.Add(Period(dBegin, dBegin.AddMonths(1).AddDays(-1), dBegin.AddMonths(1).AddDays(23), "BOE-1150", "1"))
                lPeriods.Add(Period(dBegin.AddMonths(1), dBegin.AddMonths(2).AddDays(-1), dBegin.AddMonths(2).AddDays(23), "BOE-1150", "2"))
            End If
            dBegin = dEnd.AddDays(1)
        Next
        Return lPeriods
    End Function

    Private Function Period(ByVal dBegin As Date, ByVal dEnd As Date, ByVal dDue As Date, ByVal sForm As String, ByVal sPrepay As String) As SUTEligibleFilingPeriodType
        Return New SUTEligibleFilingPeriodType With {.TaxPeriodBeginDate = dBegin.ToString("yyyy-MM-dd"), .TaxPeriodEndDate = dEnd.ToString("yyyy-MM-dd"), _
            .TaxPeriodDueDate = dDue.ToString("yyyy-MM-dd"), .FilingPeriodDueDate = dDue.ToString("yyyy-MM-dd"), .PrepayRequirementNumber = sPrepay, _
            .PaperForm = New FormType() {New FormType With {.FormID = sForm}}}
    End Function

    ''' <summary>
    ''' The listed period of the dates given (any date form the invariant culture reads). A
    ''' prepayment matches when its month lies within the dates, so the quarter's dates also do.
    ''' </summary>
    Private Function FindPeriod(ByVal oAccount As XmlElement, ByVal sBegin As String, ByVal sEnd As String, ByVal sPrepay As String) As SUTEligibleFilingPeriodType
        Dim dBegin, dEnd As Date
        If Not Date.TryParse(sBegin, CultureInfo.InvariantCulture, DateTimeStyles.None, dBegin) Or Not Date.TryParse(sEnd, CultureInfo.InvariantCulture, DateTimeStyles.None, dEnd) Then Return Nothing
        For Each oPeriod As SUTEligibleFilingPeriodType In Periods(oAccount)
            Dim dPeriodBegin As Date = Date.Parse(oPeriod.TaxPeriodBeginDate, CultureInfo.InvariantCulture)
            Dim dPeriodEnd As Date = Date.Parse(oPeriod.TaxPeriodEndDate, CultureInfo.InvariantCulture)
            If oPeriod.PrepayRequirementNumber & "" = sPrepay & "" Then
                If (dPeriodBegin = dBegin.Date And dPeriodEnd = dEnd.Date) Or (sPrepay & "" <> "" And dBegin.Date <= dPeriodBegin And dPeriodEnd <= dEnd.Date) Then Return oPeriod
            End If
        Next
        Return Nothing
    End Function

    Private Function Taxpayer(ByVal oAccount As XmlElement) As TaxpayerType
        Return New TaxpayerType With {.Name = oAccount.GetAttribute("name"), .DBAName = oAccount.GetAttribute("dba"), .Address = Address(oAccount)}
    End Function

    Private Function Address(ByVal oElement As XmlElement) As CAAddressType
        Return New CAAddressType With {.AddressLine1 = oElement.GetAttribute("address"), .City = oElement.GetAttribute("city"), .State = StateType.CA, .StateSpecified = True, .ZIPCode = oElement.GetAttribute("zip")}
    End Function

    Private Function AreaCode(ByVal oElement As XmlElement) As TaxAreaCodeType
        Return New TaxAreaCodeType With {.CityCode = oElement.GetAttribute("cityCode"), .LocalCode = oElement.GetAttribute("localCode"), .DistrictCode = oElement.GetAttribute("districtCode")}
    End Function

    Private Sub AddError(ByVal lErrors As List(Of ErrorGroupType), ByVal sCode As String, ByVal sMessage As String)
        lErrors.Add(New ErrorGroupType With {.ErrorCode = sCode, .ErrorMessage = sMessage})
    End Sub
#End Region
End Module
