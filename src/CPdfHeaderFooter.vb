''' <summary>
''' Gathers client, firm, preparer and filing-period data from the database and flattens it into
''' public string fields that callers read as header and footer text. Each Get…Information method
''' loads one table, and the matching Get…DefaultValues method formats fields from its first row, so
''' the two must run in that order. The constructor that takes a form also loads period data and tax
''' rates, which depend on that form's client, period and form IDs. The parameterless constructor
''' fills only the client, firm and preparer fields, leaving period, tax and local-code fields as
''' Nothing.
''' </summary>
Public Class CPdfHeaderFooter
    ''' <summary>
    ''' Shared scratch set: each load overwrites it, so each table is taken out of Tables(0)
    ''' straight after its own load.
    ''' </summary>
    Dim oDataSet As New DataSet
    Dim ClientTable As New DataTable
    Dim FirmTable As New DataTable
    Dim PreparerTable As New DataTable
    Dim PeriodTable As New DataTable
    Dim oMainForm As CMainForm

    ''' <summary>
    ''' Loads run before formatting because each default method reads the table its loader filled.
    ''' FormName drops the first four characters of the form ID, so "ABCD123" gives "123". With a
    ''' tax rate of 0.01, lblTaxRateA is "8.25%", lblTaxRateB is "8.50%" and lblTaxRate is the
    ''' unformatted "8.5%]", closing bracket included.
    ''' </summary>
    Public Sub New(ByVal oForm As CMainForm)
        oMainForm = oForm
        GetClientInformation()
        GetClientDefaultValues()
        GetFirmInformation()
        GetFirmDefaultValues()
        GetPreparerInformation()
        GetPreparerDefaultValues()
        GetPeriodInformation()
        GetPeriodDefaultValues()
        FormName = Right(oForm.MainFormID, Len(oForm.MainFormID) - 4)
        TaxRate = GetTaxRate(GetLocalCode)
        lblTaxRateA = Format(GetTaxRate(GetLocalCode) * 100 + 7.25, "##0.00") & "%"
        lblTaxRateB = Format(GetTaxRate(GetLocalCode) * 100 + 7.5, "##0.00") & "%"
        lblTaxRate = ((GetTaxRate(GetLocalCode) * 100) + 7.5) & "%]"
    End Sub
    ''' <summary>
    ''' Leaves oMainForm as Nothing, so client defaults skip TaxCode and LocalCode, and no period or
    ''' tax work is done.
    ''' </summary>
    Public Sub New()
        GetClientInformation()
        GetClientDefaultValues()
        GetFirmInformation()
        GetFirmDefaultValues()
        GetPreparerInformation()
        GetPreparerDefaultValues()
    End Sub
    ''' <summary>
    ''' Picks the client whose ID is the globally current client, joined to its LOCATION row marked
    ''' MASTER = 'YES'. It reads the global form rather than oMainForm, so it also works from the
    ''' parameterless constructor.
    ''' </summary>
    Private Sub GetClientInformation()
        oDataSet = MainForm.oDBTools.LoadToDataset _
            ("CLIENT INNER JOIN LOCATION ON CLIENT.CLIENT_ID = LOCATION.CLIENT_ID", _
             "CLIENT.*, LOCATION.*", _
             "((([CLIENT]![CLIENT_ID])=[LOCATION]![CLIENT_ID]) AND ([LOCATION]![MASTER]='YES') AND ([CLIENT]![CLIENT_ID])=" & MainForm.oClients.CurrentClientID & ")")
        ClientTable = oDataSet.Tables(0)
    End Sub
    ''' <summary>
    ''' The "1=1" filter returns every firm row, and only the first is used later.
    ''' </summary>
    Private Sub GetFirmInformation()
        oDataSet = MainForm.oDBTools.LoadToDataset _
                ("FIRM", _
                 "*", _
                 "1=1")
        FirmTable = oDataSet.Tables(0)
    End Sub
    Private Sub GetPreparerInformation()
        oDataSet = MainForm.oDBTools.LoadToDataset _
            ("FIRM", _
             "*", _
             "")
        PreparerTable = oDataSet.Tables(0)
    End Sub
    ''' <summary>
    ''' With no client row, every client field stays Nothing and the sub returns quietly.
    ''' </summary>
    Private Sub GetClientDefaultValues()
        Dim Row As DataRow
        Try
            Row = ClientTable.Rows(0)
        Catch ex As Exception

            Exit Sub
        End Try
        Account123 = Row("AN_1") & " " & Row("AN_2") & " " & Row("AN_3")
        Account1234 = Row("AN_1") & " " & Row("AN_2") & " " & Row("AN_3") & " " & Row("AN_4")
        Account4 = Row("AN_4")
        ' UCase runs after the parts are joined, so the whole line ends up in capitals.
        CityStateZipCode = UCase(Row("CITY") & ",  " & Row("STATE") & "  " & Row("ZIP_CODE"))
        ClientFullAddress = UCase(Row("ADDRESS") & IIf(Row("CITY") <> "", ",  " & Row("CITY"), "") & ",  " & Row("STATE") & Space(4) & Row("ZIP_CODE") & "")
        ' Yields up to five lines: an optional business-address line, the business name, an
        ' optional owner line, then street and city/state/zip. Empty owner or business address
        ' drops that line entirely.
        ClientAddress = IIf(Row("BUSINESS_ADDRESS") <> "", UCase(Row("BUSINESS_ADDRESS")) & ", " & UCase(Row("BA_CITY")) & ", " & Row("STATE") & vbCrLf, "") & UCase(Row("BUSINESS_NAME") & vbCrLf & IIf(Row("OWNER_NAME") <> "", Row("OWNER_NAME") & vbCrLf, "") & Row("ADDRESS") & vbCrLf & Row("CITY") & "," & Space(2) & Row("STATE") & Space(4) & Row("ZIP_CODE") & "")
        BusinessName = Row("BUSINESS_NAME")
        ' Prefers the business address and its BA_CITY; if it is empty, the client's own address
        ' and city are used.
        BusinessAddress = UCase(Row("BUSINESS_NAME")) & vbCrLf & IIf(Row("BUSINESS_ADDRESS") <> "", UCase(Row("BUSINESS_ADDRESS")) & ", " & vbCrLf & UCase(Row("BA_CITY")) & ", " & Space(2) & Row("STATE") & Space(4) & Row("ZIP_CODE"), UCase(Row("ADDRESS")) & "," & vbCrLf & UCase(Row("CITY")) & "," & Space(2) & Row("STATE") & Space(4) & Row("ZIP_CODE") & "")
        If Not oMainForm Is Nothing Then
            ' Needs oMainForm, since GetLocalCode reads its ClientID and period. Substring(2)
            ' drops the first two characters of BIZ_CODE, so that value must be at least two
            ' characters long.
            TaxCode = Row("CITY_CODE") & "-" & GetLocalCode() & "-" & Row("DISTRICT_CODE") & vbCrLf & CStr(Row("BIZ_CODE")).Substring(2) & vbCrLf & Row("STARTED_DATE")
            LocalCode = GetLocalCode()
        End If
        ClientFirstFax = GetFirstPhone(Row("FAX"))
        ClientLastFax = GetLastPhone(Row("FAX"))
        ClientFirstPhone = GetFirstPhone(Row("TELEPHONE"))
        ClientLastPhone = GetLastPhone(Row("TELEPHONE"))
        ClientCity = Row("CITY")
        ' The state is fixed here rather than read from the row, unlike ClientCity and
        ' ClientZipcode.
        ClientState = "CA"
        ClientZipcode = Row("ZIP_CODE")
        ClientOwnerName = Row("OWNER_NAME")
        ClientAddr = Row("ADDRESS")
        BatchType1 = Row("BATCH_TYPE_1") & Space(3) & Row("BATCH_TYPE_2")
        BatchType2 = Row("BATCH_TYPE_1")
        BatchType3 = Row("BATCH_TYPE_2")
        ' Appending "" turns a null SIGNER_PHONE into an empty string before comparing; if it is
        ' empty, the main telephone is used.
        ClientPhone = IIf(Row("SIGNER_PHONE") & "" <> "", Row("SIGNER_PHONE"), Row("TELEPHONE"))
        ' When the fourth 501 TK part is empty, both 501 TK fields fall back to the regular
        ' account parts.
        AccountFirst501TK = IIf(Row("ACC_501_TK_4") <> "", Row("ACC_501_TK_1") & " " & Row("ACC_501_TK_2") & " " & Row("ACC_501_TK_3"), Account123)
        AccountLast501TK = IIf(Row("ACC_501_TK_4") <> "", Row("ACC_501_TK_4"), Account4)
        Account1234_501TK = AccountFirst501TK & " " & AccountLast501TK
        YourSign = Row("SIGNER_NAME") & ""
        PrintName = Row("SIGNER_NAME") & ""
        ' The join returns CLIENT_ID from both tables, so the client's is read by its qualified
        ' column name.
        ClientID = Row("CLIENT.CLIENT_ID")
        AccountNO_LoginCode = "Account #: " & Row("ACCOUNT_NO") & " * Login Code: " & Row("LOGIN_CODE")
    End Sub
    ''' <summary>
    ''' Expects at least one firm row; Rows(0) is read with no guard.
    ''' </summary>
    Private Sub GetFirmDefaultValues()
        Dim Row As DataRow
        Row = FirmTable.Rows(0)
        ' A six-character zip code has its hyphen removed, so "12345-" becomes "12345"; any other
        ' length is used as stored.
        FirmFullAddress = Row("ADDRESS") & "," & Space(4) & Row("CITY") & ", " & Row("STATE") & "  " & IIf(Row("ZIP_CODE").ToString.Length = 6, Row("ZIP_CODE").ToString.Replace("-", ""), Row("ZIP_CODE"))
        FirmName = Row("FIRM_NAME")
        FirmAddress = Row("ADDRESS")
        FirmCityStateZipcode = Row("CITY") & ", " & Row("STATE") & "  " & IIf(Row("ZIP_CODE").ToString.Length = 6, Row("ZIP_CODE").ToString.Replace("-", ""), Row("ZIP_CODE"))
        FirmFirstFax = GetFirstPhone(Row("FAX"))
        FirmLastFax = GetLastPhone(Row("FAX"))
        ' Each part is added only when non-empty, so a firm with only a fax gives " * Fax "
        ' followed by the number.
        FirmPhoneFax = IIf(Row("TELEPHONE").ToString <> "", "Tel. " & Row("TELEPHONE"), "") & IIf(Row("FAX").ToString <> "", " * Fax " & Row("FAX"), "") & IIf(Row("EMAIL").ToString <> "", " * Email " & Row("EMAIL"), "")
        FirmCity = Row("CITY")
        FirmState = Row("STATE")
        FirmZipcode = IIf(Row("ZIP_CODE").ToString.Length = 6, Row("ZIP_CODE").ToString.Replace("-", ""), Row("ZIP_CODE"))
    End Sub
    Private Sub GetPeriodInformation()
        Dim oDs As New DataSet
        ' Joins period rows to the current form's ID and period ID, doubling single quotes so the
        ' IDs stay inside their SQL literals.
        oDs = MainForm.oDBTools.LoadToDataset("PERIODMAINFORM, PERIOD", "NUM_MONTH,STR_DUE,STR_FOR, SUB_ZIPCODE, INTEREST", "PERIODMAINFORM.PERIOD_ID=PERIOD.PERIOD_ID and ID_MAIN_FORM = '" & Replace(oMainForm.MainFormID, "'", "''") & "' and PERIOD.PERIOD_ID='" & Replace(oMainForm.PeriodID, "'", "''") & "'")
        PeriodTable = oDs.Tables(0)
    End Sub
    ''' <summary>
    ''' Skipped entirely when the period is "FormApplication", so those forms get no period or
    ''' interest fields.
    ''' </summary>
    Private Sub GetPeriodDefaultValues()
        Dim Row As DataRow
        Dim i As Byte
        Dim bInterestPercent As Byte = 7
        Dim dFrom, dTo, dDayAfterDue As Date
        If oMainForm.PeriodID <> "FormApplication" Then
            Row = PeriodTable.Rows(0)
            PeriodDue = Row("STR_DUE")
            PeriodFor = Row("STR_FOR")
            PeriodNumMonth = Row("NUM_MONTH")
            PeriodSubZipcode = Row("SUB_ZIPCODE")
            ' The row's INTEREST replaces the default 7; a value above 255 overflows the Byte.
            bInterestPercent = Row("INTEREST")
            ' aInterest is read as rows of from date, to date and percent, so Length / 3 is the
            ' row count. Each row whose range holds the day after the due date overrides the
            ' percent, and a later match wins.
            For i = 0 To aInterest.Length / 3 - 1
                dFrom = aInterest(i, 0)
                dTo = aInterest(i, 1)
                dDayAfterDue = Row("STR_DUE")
                dDayAfterDue = dDayAfterDue.AddDays(1)
                If dDayAfterDue >= dFrom And dDayAfterDue <= dTo Then
                    bInterestPercent = aInterest(i, 2)
                End If
            Next
            ' bInterestPercent is a Byte, so the percent is a whole number from 0 to 255; 7 gives
            ' "0.00583 (7% DIVIDED BY 12)".
            PeriodInterest = Math.Round((bInterestPercent / 12) * 0.01, 5) & " (" & bInterestPercent & "% DIVIDED BY 12)"
            Interest = Math.Round((bInterestPercent / 12) * 0.01, 5)
            FormT = oMainForm.FormT
            FormMultiDistrict = oMainForm.FormMultiDistrict
        End If

    End Sub
    ''' <summary>
    ''' Returns the three area-code digits of a "(123) 456-7890" style number, here "123". Empty or
    ''' the blank mask gives "".
    ''' </summary>
    Private Function GetFirstPhone(ByVal sTelephone As String) As String
        If sTelephone <> "" And sTelephone <> "(___) ___-____" Then
            GetFirstPhone = Mid(sTelephone, 2, 3)
        Else
            GetFirstPhone = ""
        End If
    End Function
    ''' <summary>
    ''' Takes eight characters from position 7, so "(123) 456-7890" gives "456-7890".
    ''' </summary>
    Private Function GetLastPhone(ByVal sTelephone As String) As String
        If sTelephone <> "" And sTelephone <> "(___) ___-____" Then
            GetLastPhone = Mid(sTelephone, 7, 8)
        Else
            GetLastPhone = ""
        End If
    End Function
    Private Sub GetPreparerDefaultValues()
        ' Preparer details come from the first FIRM row, which must exist.
        Dim Row As DataRow = PreparerTable.Rows(0)
        PreparerName = Row("PREPARER_NAME")
        PreparerTitle = Row("PREPARER_NAME") & " " & Row("TITLE")
        PreparerPhone = Row("TELEPHONE")
        PreparerFirstPhone = GetFirstPhone(Row("TELEPHONE"))
        PreparerLastPhone = GetLastPhone(Row("TELEPHONE"))
        PreparerFirstFax = GetFirstPhone(Row("FAX"))
        PreparerLastFax = GetLastPhone(Row("FAX"))
    End Sub
    ''' <summary>
    ''' Returns "" when the client has no master location; otherwise the stored code is narrowed to
    ''' the current quarter by GetLocalCodeEx.
    ''' </summary>
    Private Function GetLocalCode() As String
        Dim sLocalcode As String = ""
        Dim oDataSet As New DataSet
        oDataSet = MainForm.oDBTools.LoadToDataset _
            ("LOCATION", _
             "LOCAL_CODE", _
             "CLIENT_ID = " & oMainForm.ClientID & " and MASTER = 'YES'")
        If oDataSet.Tables(0).Rows.Count <> 0 Then
            sLocalcode = oDataSet.Tables(0).Rows(0).Item("LOCAL_CODE")
            sLocalcode = GetLocalCodeEx(sLocalcode)
        End If
        Return sLocalcode
    End Function
    Private Function GetLocalCodeEx(ByVal strLocalCodeX As String) As String
        Dim iSearch As Integer
        Dim strLocalCode As String = ""
        ' Longer codes hold several entries; this takes the 3 characters before "-" plus the
        ' quarter ID, so "ABC-1,DEF-2" with quarter "2" gives "DEF", and with quarter "3" gives "".
        If Len(strLocalCodeX) > 3 Then
            iSearch = InStr(1, strLocalCodeX, "-" & GetQuarterID)
            ' A match at position 3 or less leaves no three characters before it, so "" is
            ' returned.
            If iSearch > 3 Then strLocalCode = Mid(strLocalCodeX, iSearch - 3, 3)
        Else
            strLocalCode = strLocalCodeX
        End If
        Return strLocalCode
    End Function
    Private Function GetQuarterID() As String
        Dim sQuarterID As String = ""
        Dim oDataSet As New DataSet
        oDataSet = MainForm.oDBTools.LoadToDataset _
            ("PERIOD", _
             "QUARTER_ID", _
             "PERIOD_ID = '" & Replace(oMainForm.PeriodID, "'", "''") & "'")
        If oDataSet.Tables(0).Rows.Count <> 0 Then
            sQuarterID = oDataSet.Tables(0).Rows(0).Item("QUARTER_ID")
        End If
        Return sQuarterID
    End Function
    ''' <summary>
    ''' The column read is chosen by quarter, so quarter "2" reads TAX_RATE_2. A missing code, "x"
    ''' or "z" gives "0". A value such as "AB-CD" is split on "-", each part is looked up again
    ''' through this function, and the rates are summed with Val. Each nested lookup re-queries the
    ''' quarter.
    ''' </summary>
    Private Function GetTaxRate(ByVal sLocalcode As String) As String
        Dim oDataSet As New DataSet
        Dim sTaxRate As String
        Dim strY As String = GetQuarterID()
        oDataSet = MainForm.oDBTools.LoadToDataset _
            ("LOCALCODE", _
             "TAX_RATE_" & strY, _
             "LOCAL_CODE_ID = '" & Replace(sLocalcode, "'", "''") & "'")
        If oDataSet.Tables(0).Rows.Count <> 0 Then
            sTaxRate = oDataSet.Tables(0).Rows(0).Item("TAX_RATE_" & strY)
            sTaxRate = IIf(sTaxRate = "x" Or sTaxRate = "z", "0", sTaxRate)
        Else
            sTaxRate = "0"
        End If
        If InStr(1, sTaxRate, "-") > 0 Then
            Dim LocalCodes() As String = Split(sTaxRate, "-", , vbTextCompare)
            Dim i As Integer
            sTaxRate = 0
            For i = 0 To UBound(LocalCodes)
                sTaxRate = Val(sTaxRate) + Val(GetTaxRate(LocalCodes(i)))
            Next
        End If
        Return sTaxRate
    End Function
#Region "Property"
    ''' <summary>
    ''' Public fields filled by the constructors; any whose source step was skipped or found no row
    ''' stays Nothing.
    ''' </summary>
    Public ClientFullAddress As String
    Public ClientOwnerName As String
    Public BusinessAddress As String
    Public Account123 As String
    Public Account1234 As String
    Public Account1234_501TK As String
    Public CityStateZipCode As String
    Public ClientAddress As String
    Public TaxCode As String
    Public BusinessName As String
    Public FirmFullAddress As String
    Public FirmName As String
    Public FirmAddress As String
    Public FirmCityStateZipcode As String
    Public FirmFirstFax As String
    Public FirmLastFax As String
    Public FirmPhoneFax As String
    Public PreparerName As String
    Public PreparerTitle As String
    Public PreparerPhone As String
    Public PreparerFirstPhone As String
    Public PreparerLastPhone As String
    Public ClientFirstPhone As String
    Public ClientLastPhone As String
    Public FirmCity As String
    Public FirmState As String
    Public FirmZipcode As String
    Public ClientFirstFax As String
    Public ClientLastFax As String
    Public PreparerFirstFax As String
    Public PreparerLastFax As String
    Public ClientCity As String
    Public ClientState As String
    Public ClientZipcode As String
    Public ClientAddr As String
    Public PeriodDue As String
    Public PeriodFor As String
    Public PeriodNumMonth As String
    Public PeriodInterest As String
    Public PeriodSubZipcode As String
    Public Account4 As String
    Public BatchType1 As String
    Public BatchType2 As String
    Public BatchType3 As String
    Public ClientPhone As String
    Public FormName As String
    Public TaxRate As String
    Public lblTaxRate As String
    Public lblTaxRateA As String
    Public lblTaxRateB As String
    Public AccountFirst501TK As String
    Public AccountLast501TK As String
    Public FormT As String
    Public FormMultiDistrict As String
    Public Interest As String
    Public LocalCode As String
    Public YourSign As String
    Public PrintName As String
    ''' <summary>
    ''' Unlike the other fields this is an Integer, so it reads as 0 when no client row was found.
    ''' </summary>
    Public ClientID As Integer
    Public AccountNO_LoginCode As String
#End Region

End Class
