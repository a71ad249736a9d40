' Copies the data for one tax return from the database and from this form's controls into the
' shared oMainWorkSheet object, one section per method: sales tax line totals, fuel sellers,
' 501-TK gallons, Schedules A, B, C and T, and the cover letter. Most loaders clear or overwrite
' their part of oMainWorkSheet before filling it, so a second call replaces earlier values instead
' of adding to them. Order matters: SaleTax2MainWorkSheet sets Rounding, which SchA2MainWorkSheet
' subtracts from its first row, and getType531Form reads the SchA list that SchA2MainWorkSheet
' builds. Queries are keyed on oClient.CLIENT_ID and strTAX_RETURN_ID, and Schedules A, B and T
' load only when their tab is visible. ShowSignerDate enables the signer-date group boxes from the
' client's tax form and filing type.
Imports System.Data.SqlClient
Imports RalbeRio.Messages
Imports RalbeRio.FunctionDatabase
Imports RalbeRio.TaxVariable
Imports RalbeRio.Constants
Imports RalbeRio.MainWorkSheet
Imports RalbeRio.WorksheetVariable

Partial Public Class Worksheet
    Inherits System.Windows.Forms.Form

#Region "Show Sales Tax"

    ''' <summary>
    ''' Fills the sales tax part of oMainWorkSheet: the rounding amount, summed line totals across
    ''' locations, prepayments, late-filing months, the "other" text, the period range, and signer
    ''' dates and payment options.
    ''' </summary>
    Private Sub SaleTax2MainWorkSheet()
        'Main worksheet of TAX
        If UITPSalesTax.Controls.Contains(WorkSheetSalesTax1) Then
            ' Rounding comes from whichever sales tax worksheet control is hosted on UITPSalesTax,
            ' and a blank box counts as "0".
            oMainWorkSheet.Rounding = IIf(WorkSheetSalesTax1.txt_TAXRETURN_ROUNDING.Text = "", "0", WorkSheetSalesTax1.txt_TAXRETURN_ROUNDING.Text)
        Else
            oMainWorkSheet.Rounding = IIf(WorkSheetSalesTax2.txt_TAXRETURN_ROUNDING.Text = "", "0", WorkSheetSalesTax2.txt_TAXRETURN_ROUNDING.Text)
        End If

        ' Sums each line over every location whose MASTER flag equals oClient.IS_SINGLE for this
        ' client and tax return. An aggregate without GROUP BY returns one row even when nothing
        ' matches, with NULL sums that the loop below turns into 0.
        Dim rowSale As DataRow = oDBTools.LoadToDataRow("LOCATION, SALETAX", _
             "SUM( SALETAX.LINE_1) as LINE01  , " & _
             "SUM( SALETAX.LINE_2) as LINE02 , " & _
             "SUM( SALETAX.LINE_15) as LINE15 , " & _
             "SUM( SALETAX.LINE_50) as LINE50 , " & _
             "SUM( SALETAX.LINE_51) as LINE51 , " & _
             "SUM( SALETAX.LINE_52) as LINE52 , " & _
             "SUM( SALETAX.LINE_53) as LINE53 , " & _
             "SUM( SALETAX.LINE_54) as LINE54 , " & _
             "SUM( SALETAX.LINE_55) as LINE55 , " & _
             "SUM( SALETAX.LINE_56) as LINE56 , " & _
             "SUM( SALETAX.LINE_57) as LINE57 , " & _
             "SUM( SALETAX.LINE_58) as LINE58 , " & _
             "SUM( SALETAX.LINE_59) as LINE59 , " & _
             "SUM(SALETAX.LINE_62) as LINE62 , " & _
             "SUM( SALETAX.LINE_63) as LINE63 , " & _
             "SUM( SALETAX.LINE_64) as LINE64 , " & _
             "SUM(SALETAX.LINE_65) as LINE65 , " & _
             "SUM(SALETAX.LINE_66) as LINE66 , " & _
             "SUM(SALETAX.LINE_67) as LINE67 , " & _
             "SUM(SALETAX.LINE_68) as LINE68 , " & _
             "SUM(SALETAX.LINE_70) as LINE70 , " & _
             "SUM(SALETAX.LINE_72) as LINE72 , " & _
             "SUM(SaleTax.LINE_90) as LINE90 , " & _
             "SUM( SALETAX.LINE_1_A) as LINE01A  , " & _
             "SUM( SALETAX.LINE_2_A) as LINE02A , " & _
             "SUM( SALETAX.LINE_50_A) as LINE50A , " & _
             "SUM( SALETAX.LINE_51_A) as LINE51A , " & _
             "SUM( SALETAX.LINE_52_A) as LINE52A , " & _
             "SUM( SALETAX.LINE_53_A) as LINE53A , " & _
             "SUM( SALETAX.LINE_54_A) as LINE54A , " & _
             "SUM( SALETAX.LINE_55_A) as LINE55A , " & _
             "SUM( SALETAX.LINE_56_A) as LINE56A , " & _
             "SUM( SALETAX.LINE_57_A) as LINE57A , " & _
             "SUM( SALETAX.LINE_58_A) as LINE58A , " & _
             "SUM( SALETAX.LINE_59_A) as LINE59A , " & _
             "SUM(SALETAX.LINE_62_A) as LINE62A , " & _
             "SUM( SALETAX.LINE_64_A) as LINE64A , " & _
             "SUM(SALETAX.LINE_65_A) as LINE65A , " & _
             "SUM(SALETAX.LINE_66_A) as LINE66A , " & _
             "SUM(SALETAX.LINE_67_A) as LINE67A , " & _
             "SUM(SALETAX.LINE_68_A) as LINE68A , " & _
             "SUM(SALETAX.LINE_70_A) as LINE70A , " & _
             "SUM(SaleTax.LINE_90_A) As LINE90A ", _
             "LOCATION.LOCATION_ID = SALETAX.LOCATION_ID" & _
             " and LOCATION.MASTER='" & oClient.IS_SINGLE & _
             "' and CLIENT_ID = " & oClient.CLIENT_ID & _
             " and SALETAX.TAX_RETURN_ID = " & strTAX_RETURN_ID)


        ' Each name must match an alias in the query above, or the lookup in the loop fails.
        ' LINE63 has no _A counterpart here, and LINE72 comes last.
        Dim strListSaleTax As String() = {"LINE01", "LINE02", "LINE15", "LINE50", "LINE51", _
                                      "LINE52", "LINE53", "LINE54", "LINE55", "LINE56", _
                                      "LINE57", "LINE58", "LINE59", "LINE62", "LINE63", _
                                      "LINE64", "LINE65", "LINE66", "LINE67", "LINE68", _
                                      "LINE70", "LINE90", "LINE01A", "LINE02A", "LINE50A", _
                                      "LINE51A", "LINE52A", "LINE53A", "LINE54A", "LINE55A", _
                                      "LINE56A", "LINE57A", "LINE58A", "LINE59A", "LINE62A", _
                                      "LINE64A", "LINE65A", "LINE66A", "LINE67A", "LINE68A", _
                                      "LINE70A", "LINE90A", "LINE72"}

        ' A Byte index is enough because the list has 43 entries.
        Dim i As Byte = 0
        If rowSale IsNot Nothing Then
            For i = 0 To strListSaleTax.Length - 1
                ' A NULL sum is stored as 0 so later arithmetic on the worksheet values does not
                ' meet DBNull.
                oMainWorkSheet.SaleTax(strListSaleTax(i)) = _
                                IIf(IsDBNull(rowSale(strListSaleTax(i))), 0, rowSale(strListSaleTax(i)))
            Next

            ' Rounding is added to LINE55 only after the raw sums are copied, so each call applies
            ' it exactly once.
            oMainWorkSheet.SaleTax("LINE55") += oMainWorkSheet.Rounding
        Else
            ' With no row at all, every line is set to an empty string rather than 0.
            For i = 0 To strListSaleTax.Length - 1
                oMainWorkSheet.SaleTax(strListSaleTax(i)) = ""
            Next
        End If

        If HasPrepayments() Then
            ' Both prepayment boxes hold whole numbers; an emptied box counts as 0.
            oMainWorkSheet.Prepayment1st = CInt(IIf(txt_TAXRETURN_1STPREPAYMENT.Text.Trim = "", 0, txt_TAXRETURN_1STPREPAYMENT.Text))
            oMainWorkSheet.Prepayment2nd = CInt(IIf(txt_TAXRETURN_2NDPREPAYMENT.Text.Trim = "", 0, txt_TAXRETURN_2NDPREPAYMENT.Text))
            oMainWorkSheet.bAddPenalty1st = chk_TAXRETURN_CHK_1ST.Checked
            oMainWorkSheet.bAddPenalty2nd = chk_TAXRETURN_CHK_2ND.Checked
        Else
            ' Without prepayments, both amounts become "0", but the two penalty flags keep
            ' whatever values they had before.
            oMainWorkSheet.Prepayment1st = "0"
            oMainWorkSheet.Prepayment2nd = "0"
        End If

        oMainWorkSheet.LateFilling = txt_TAXRETURN_MONTH_LATE.Text
        ' A blank 501-TK late-months box becomes "0", while LateFilling above copies its box
        ' exactly as typed.
        oMainWorkSheet.LateFilling501TK = IIf(txt_TAXRETURN_MONTH_LATE_501TK.Text = "", "0", txt_TAXRETURN_MONTH_LATE_501TK.Text)

        If Not isApril01Period Then
            oMainWorkSheet.Other = WorkSheetSalesTax2.txt_TAXRETURN_OTHER.Text
        Else
            ' For April 01 periods, the two boxes are joined with "#", and the trim removes a
            ' separator left at either end when one box is empty. For example, "" and "12" give
            ' "#12", which becomes "12".
            oMainWorkSheet.Other = WorkSheetSalesTax2.txt_TAXRETURN_OTHER_A.Text & "#" & WorkSheetSalesTax2.txt_TAXRETURN_OTHER.Text
            oMainWorkSheet.Other = oMainWorkSheet.Other.Trim("#"c)
        End If

        ' The period reads "FROM TO TO" only when both masked boxes have text, and it is empty
        ' otherwise.
        oMainWorkSheet.TAXRETURN_PERIOD_FOR = IIf((msk_TAXRETURN_PERIOD_FOR_FROM.Text <> "") And (msk_TAXRETURN_PERIOD_FOR_TO.Text <> ""), _
                                                   msk_TAXRETURN_PERIOD_FOR_FROM.Text & " TO " & msk_TAXRETURN_PERIOD_FOR_TO.Text, "")
        oMainWorkSheet.TAXRETURN_SUB_ZIPCODE = txt_TAXRETURN_SUB_ZIPCODE.Text

        ' Signer dates and payment options come from the loaded TAXRETURN record, not from
        ' controls on this form.
        oMainWorkSheet.TAXRETURN_SIGNER_DATE_401 = oTableTAXRETURN("SIGNER_DATE_401").FieldValue
        oMainWorkSheet.TAXRETURN_SIGNER_DATE_1150_1ST = oTableTAXRETURN("SIGNER_DATE_1150_1ST").FieldValue
        oMainWorkSheet.TAXRETURN_SIGNER_DATE_1150_2ND = oTableTAXRETURN("SIGNER_DATE_1150_2ND").FieldValue
        oMainWorkSheet.TAXRETURN_SIGNER_DATE_501 = oTableTAXRETURN("SIGNER_DATE_501").FieldValue
        oMainWorkSheet.TAXRETURN_PAYMENT_OPTION_1ST = oTableTAXRETURN("PAYMENT_OPTION_1ST").FieldValue
        oMainWorkSheet.TAXRETURN_PAYMENT_OPTION_2ND = oTableTAXRETURN("PAYMENT_OPTION_2ND").FieldValue

    End Sub

#End Region




#Region "Show Fuel Seller"

    ''' <summary>
    ''' Loads one fuel seller entry per FUELSELLER row of a master location for this client and tax
    ''' return, in FUEL_SELLER_ID order.
    ''' </summary>
    Private Sub FuelSeller2MainWorkSheet()
        'Lay du lieu tu CSDL khai bao bang MainWorkSheet
        'Fuel Seller

        Dim dsrFuelSeller As DataSet = _
        oDBTools.LoadToDataset("FUELSELLER, LOCATION", "*", "FUELSELLER.LOCATION_ID = LOCATION.LOCATION_ID " & _
                               " and LOCATION.MASTER = 'YES' and LOCATION.CLIENT_ID =  " & oClient.CLIENT_ID & _
                               " and TAX_RETURN_ID = " & strTAX_RETURN_ID & " order by FUEL_SELLER_ID")


        Dim rowFuelSeller As DataRow
        Dim FuelSeller As FuelSellerStruct
        ' The list is cleared first so that reloading replaces the entries instead of appending
        ' duplicates.
        oMainWorkSheet.FuelSeller.Clear()
        For Each rowFuelSeller In dsrFuelSeller.Tables(0).Rows
            ' Every field is assigned on each pass, so no value from the previous row carries into
            ' the next entry.
            FuelSeller.Account = rowFuelSeller("ACCOUNT")
            FuelSeller.NameSeller = rowFuelSeller("FUELSALE_NAME")
            FuelSeller.P_Fuel = rowFuelSeller("FUEL_PUR")
            FuelSeller.P_Diesel = rowFuelSeller("DIESEL_PUR")
            FuelSeller.P_Aircraft = rowFuelSeller("AIRCRAFTJET_PUR")

            FuelSeller.S_Fuel = rowFuelSeller("FUEL_PAID")
            FuelSeller.S_Diesel = rowFuelSeller("DIESEL_PAID")
            FuelSeller.S_Aircraft = rowFuelSeller("AIRCRAFTJET_PAID")

            oMainWorkSheet.FuelSeller.Add(FuelSeller)
        Next


    End Sub

#End Region

#Region "501-TK Gallons"

    ''' <summary>
    ''' Stores 501-TK gallons as the sum of fuel, diesel and aircraft jet purchases at master
    ''' locations. Quarterly filers get the total for every tax return whose period falls in the
    ''' same quarter as Period. Monthly filers get that quarter total in Value501TK and the total
    ''' for Period alone in Value501TKm. Any other filing type leaves both values unchanged.
    ''' </summary>
    Private Sub Values501TK2MainWorkSheet()

        Dim dataTmp As DataRow

        Select Case oClient.FILING_TYPE
            Case "Quarterly Without Prepayment", "Quarterly With Prepayment"
                dataTmp = oDBTools.LoadToDataRow("FUELSELLER, LOCATION, TAXRETURN, PERIOD", _
                                                 "sum(FUEL_PUR + DIESEL_PUR + AIRCRAFTJET_PUR) as VALUE_501", _
                                                 "LOCATION.LOCATION_ID = FUELSELLER.LOCATION_ID" & _
                                                 " and LOCATION.MASTER='YES' " & _
                                                 " and LOCATION.CLIENT_ID =" & oClient.CLIENT_ID & _
                                                 " and TAXRETURN.TAX_RETURN_ID = FUELSELLER.TAX_RETURN_ID " & _
                                                 " and TAXRETURN.PERIOD_ID = PERIOD.PERIOD_ID " & _
                                                 " and PERIOD.QUARTER_ID = '" & RalbeRio.MainForm.GetQUARTER_ID(Period) & "'")
                ' A missing row or a NULL sum, meaning no matching fuel rows, is stored as "0".
                If dataTmp IsNot Nothing AndAlso Not IsDBNull(dataTmp("VALUE_501")) Then
                    oMainWorkSheet.Value501TK = dataTmp("VALUE_501")
                Else
                    oMainWorkSheet.Value501TK = "0"
                End If
            Case "Monthly"
                'Value of Quarter in Quarterly worksheet
                dataTmp = oDBTools.LoadToDataRow("FUELSELLER, LOCATION, TAXRETURN, PERIOD", _
                                                 "sum(FUEL_PUR + DIESEL_PUR + AIRCRAFTJET_PUR) as VALUE_501", _
                                                 "LOCATION.LOCATION_ID = FUELSELLER.LOCATION_ID" & _
                                                 " and LOCATION.MASTER='YES' " & _
                                                 " and LOCATION.CLIENT_ID =" & oClient.CLIENT_ID & _
                                                 " and TAXRETURN.TAX_RETURN_ID = FUELSELLER.TAX_RETURN_ID " & _
                                                 " and TAXRETURN.PERIOD_ID = PERIOD.PERIOD_ID " & _
                                                 " and PERIOD.QUARTER_ID = '" & RalbeRio.MainForm.GetQUARTER_ID(Period) & "'")
                If dataTmp IsNot Nothing AndAlso Not IsDBNull(dataTmp("VALUE_501")) Then
                    oMainWorkSheet.Value501TK = dataTmp("VALUE_501")
                Else
                    oMainWorkSheet.Value501TK = "0"
                End If

                'Value of Month in Monthly worksheet
                dataTmp = oDBTools.LoadToDataRow("FUELSELLER, LOCATION, TAXRETURN", _
                                                 "sum(FUEL_PUR + DIESEL_PUR + AIRCRAFTJET_PUR) as VALUE_501", _
                                                 "LOCATION.LOCATION_ID = FUELSELLER.LOCATION_ID" & _
                                                 " and LOCATION.MASTER='YES' " & _
                                                 " and LOCATION.CLIENT_ID =" & oClient.CLIENT_ID & _
                                                 " and TAXRETURN.TAX_RETURN_ID = FUELSELLER.TAX_RETURN_ID " & _
                                                 " and TAXRETURN.PERIOD_ID = '" & Period & "'")
                If dataTmp IsNot Nothing AndAlso Not IsDBNull(dataTmp("VALUE_501")) Then
                    oMainWorkSheet.Value501TKm = dataTmp("VALUE_501")
                Else
                    oMainWorkSheet.Value501TKm = "0"
                End If
        End Select

    End Sub

#End Region


#Region "Schedule A"

    ''' <summary>
    ''' Builds the Schedule A rows, each with a local code, a Col5 amount and a COL_A6A7 value. It
    ''' does nothing when the Schedule A tab is hidden, and then the earlier list is kept.
    ''' </summary>
    Private Sub SchA2MainWorkSheet()
        'Schedule A
        'Lay du lieu tu CSDL khai bao bang MainWorkSheet
        If Not TabWorkSheet.TabPages(2).TabVisible Then Exit Sub
        Dim iRowCount As Byte
        Dim dsrSchA As DataSet

        ' With bMoreDistrict set, the stored SCHA rows are used as they are. Otherwise Col5 is
        ' recomputed from the SALETAX lines and grouped by local code.
        If bMoreDistrict Then
            dsrSchA = oDBTools.LoadToDataset("SCHA", "*", "TAX_RETURN_ID=" & strTAX_RETURN_ID)
        Else

            Dim Col5 As String
            Dim hq As String
            Dim sSQL As String

            If Not isApril01Period Then
                ' Col5 adds LINE_1 and LINE_2 and subtracts the other listed lines. The April 01
                ' variant also applies the same signs to the matching _A columns.
                Col5 = " (LINE_1 + LINE_2 - LINE_50 - LINE_51 - LINE_52 - LINE_53 - LINE_54 " & _
                            "- LINE_55 - LINE_56 - LINE_57 - LINE_58 - LINE_59 - LINE_62 - LINE_90)"
            Else
                Col5 = " (LINE_1 + LINE_2 - LINE_50 - LINE_51 - LINE_52 - LINE_53 - LINE_54 " & _
                            "- LINE_55 - LINE_56 - LINE_57 - LINE_58 - LINE_59 - LINE_62 - LINE_90 " & _
                            "+ LINE_1_A + LINE_2_A - LINE_50_A - LINE_51_A - LINE_52_A - LINE_53_A - LINE_54_A " & _
                            "- LINE_55_A - LINE_90_A - LINE_56_A - LINE_62_A  - LINE_57_A - LINE_58_A - LINE_59_A)"
            End If

            ' A code of three characters or fewer is used as is. Otherwise the three characters
            ' just before "-" plus the quarter id are used. For a code "abcde-" followed by the
            ' quarter id, the match starts at 6, so three characters from position 3 give "cde". A
            ' code with no entry for the quarter gives "".
            hq = "iif(len(LOCATION.LOCAL_CODE)<=3,LOCATION.LOCAL_CODE,iif(instr(1,LOCATION.LOCAL_CODE,'-" & RalbeRio.MainForm.GetQUARTER_ID(Period) & "')>3,mid(LOCATION.LOCAL_CODE,instr(1,LOCATION.LOCAL_CODE,'-" & RalbeRio.MainForm.GetQUARTER_ID(Period) & "')-3,3),''))"
            ' The inner query computes Col5 for each location together with its derived code. The
            ' outer query adds these up per code, so locations that share a code give one row.
            sSQL = "select sum(sCOL_A5) as COL_A5, LOCAL_CODE_ID from (  select " & hq & " as LOCAL_CODE_ID, " & Col5 & " as sCOL_A5  from LOCATION, SALETAX " & _
                             " where LOCATION.CLIENT_ID = " & oClient.CLIENT_ID & _
                             " and LOCATION.MASTER='" & oClient.IS_SINGLE & "' and SALETAX.TAX_RETURN_ID = " & strTAX_RETURN_ID & " and LOCATION.LOCATION_ID = SALETAX.LOCATION_ID ) as tmpQS group by tmpQS.LOCAL_CODE_ID"

            ' This inner join attaches the stored COL_A6A7 value, so a code without a SCHA row for
            ' this return does not appear.
            dsrSchA = oDBTools.LoadToDataset("(" & sSQL & ") as tmpQ, SCHA", "tmpQ.*, SCHA.COL_A6A7", "SCHA.TAX_RETURN_ID = " & strTAX_RETURN_ID & " and  tmpQ.LOCAL_CODE_ID = SCHA.LOCAL_CODE_ID")

            ' When the join finds nothing, SaveSchA is called and the same query runs once more.
            ' If it still finds nothing, the list stays empty.
            If dsrSchA.Tables(0).Rows.Count = 0 Then
                SaveSchA()
                dsrSchA = oDBTools.LoadToDataset("(" & sSQL & ") as tmpQ, SCHA", "tmpQ.*, SCHA.COL_A6A7", "SCHA.TAX_RETURN_ID = " & strTAX_RETURN_ID & " and  tmpQ.LOCAL_CODE_ID = SCHA.LOCAL_CODE_ID")
            End If

        End If

        Dim rowSchA As DataRow
        Dim SchA As SchAStruct
        iRowCount = 0
        oMainWorkSheet.SchA.Clear()
        For Each rowSchA In dsrSchA.Tables(0).Rows
            iRowCount += 1
            SchA.LocalCode = rowSchA("LOCAL_CODE_ID")
            ' Rounding is subtracted from the first row only. For example, COL_A5 of 1000 with
            ' Rounding 2 gives 998 for row one, and later rows keep their sums.
            SchA.Col5 = CLng(rowSchA("COL_A5")) - CLng(IIf(iRowCount = 1, oMainWorkSheet.Rounding, 0))
            SchA.ColA6A7 = rowSchA("COL_A6A7")
            oMainWorkSheet.SchA.Add(SchA)
        Next


    End Sub

#End Region

#Region "Schedule C & Schedule C-1"

    ''' <summary>
    ''' Lists the non-master locations for this tax return in SUB_OUTLET_NUMBER order, with address,
    ''' codes and an amount per location.
    ''' </summary>
    Private Sub SchC2MainWorkSheet()
        'Schedule C
        'Lay du lieu tu CSDL khai bao bang MainWorkSheet

        Dim Col4 As String
        If Not isApril01Period Then
            Col4 = " (LINE_1 + LINE_2 - LINE_50 - LINE_51 - LINE_52 - LINE_53 - LINE_54 " & _
                        "- LINE_55 - LINE_56 - LINE_57 - LINE_58 - LINE_59 - LINE_62 - LINE_90)*0.01"
        Else
            ' The amount is the same net line total used for Schedule A, times 0.01. For example,
            ' a net total of 5000 gives 50.
            Col4 = " (LINE_1 + LINE_2 - LINE_50 - LINE_51 - LINE_52 - LINE_53 - LINE_54 " & _
                        "- LINE_55 - LINE_56 - LINE_57 - LINE_58 - LINE_59 - LINE_62 - LINE_90 " & _
                        "+ LINE_1_A + LINE_2_A - LINE_50_A - LINE_51_A - LINE_52_A - LINE_53_A - LINE_54_A " & _
                        "- LINE_55_A - LINE_90_A - LINE_56_A - LINE_62_A  - LINE_57_A - LINE_58_A - LINE_59_A)*0.01"
        End If

        ' The local code is derived with the same expression as in Schedule A, so both schedules
        ' group the same locations under the same codes.
        Dim sTmp As String = "iif(len(LOCATION.LOCAL_CODE)<=3,LOCATION.LOCAL_CODE,iif(instr(1,LOCATION.LOCAL_CODE,'-" & RalbeRio.MainForm.GetQUARTER_ID(Period) & "')>3,mid(LOCATION.LOCAL_CODE,instr(1,LOCATION.LOCAL_CODE,'-" & RalbeRio.MainForm.GetQUARTER_ID(Period) & "')-3,3),''))"

        Dim dsrSchC As DataSet = _
         oDBTools.LoadToDataset("LOCATION, SALETAX", sTmp & " as LOCAL_CODE, SUB_OUTLET_NUMBER, ADDRESS, CITY,[STATE],ZIP_CODE, CITY_CODE, DISTRICT_CODE, " & Col4 & " as AMOUNT ", _
         "LOCATION.CLIENT_ID = " & oClient.CLIENT_ID & _
         " and LOCATION.MASTER='NO' " & _
         " and SALETAX.TAX_RETURN_ID = " & strTAX_RETURN_ID & _
         " and LOCATION.LOCATION_ID = SALETAX.LOCATION_ID " & _
         " order by LOCATION.SUB_OUTLET_NUMBER")

        Dim SchC As SchCStruct
        Dim rowSchC As DataRow

        oMainWorkSheet.SchC.Clear()
        For Each rowSchC In dsrSchC.Tables(0).Rows
            ' Builds the address as "ADDRESS, CITY, STATE ZIP".
            SchC.LocationAddress = rowSchC("ADDRESS") & ", " & rowSchC("CITY") & ", " & rowSchC("STATE") & " " & rowSchC("ZIP_CODE")
            SchC.SubOutlet = rowSchC("SUB_OUTLET_NUMBER")
            SchC.CityCode = rowSchC("CITY_CODE")
            SchC.LocalCode = rowSchC("LOCAL_CODE")
            SchC.DistrictCode = rowSchC("DISTRICT_CODE")
            SchC.Amount = rowSchC("AMOUNT")
            oMainWorkSheet.SchC.Add(SchC)
        Next

    End Sub

#End Region

#Region "Schedule B"
    ''' <summary>
    ''' Copies the stored SCHB code and amount pairs for this tax return. It does nothing when the
    ''' Schedule B tab is hidden.
    ''' </summary>
    Private Sub SchB2MainWorkSheet()
        'Schedule B
        'Lay du lieu tu CSDL khai bao bang MainWorkSheet
        If Not TabWorkSheet.TabPages(3).TabVisible Then Exit Sub
        Dim dsrSchB As DataSet
        dsrSchB = oDBTools.LoadToDataset("SCHB", "*", "TAX_RETURN_ID=" & strTAX_RETURN_ID)
        Dim SchB As SchBStruct
        Dim rowSchB As DataRow

        oMainWorkSheet.SchB.Clear()
        For Each rowSchB In dsrSchB.Tables(0).Rows
            SchB.CODE = rowSchB("CODE")
            SchB.Amount = rowSchB("AMOUNT")
            oMainWorkSheet.SchB.Add(SchB)
        Next

    End Sub

#End Region

#Region "Schedule T"

    ''' <summary>
    ''' Fills the SchT grid from SCHT rows in ORDERID order. The first index selects COLUMNA,
    ''' COLUMNB or COLUMNC, and the second index is the row's position. Clearing the array first
    ''' means that fewer rows than on a previous call leave no stale cells.
    ''' </summary>
    Private Sub SchT2MainWorkSheet()
        'Schedule T

        If Not TabWorkSheet.TabPages(4).TabVisible Then Exit Sub
        'Lay du lieu tu CSDL khai bao bang MainWorkSheet

        Array.Clear(oMainWorkSheet.SchT, 0, oMainWorkSheet.SchT.Length)

        Dim dsrSchT As DataSet
        dsrSchT = oDBTools.LoadToDataset("SCHT", "*", "TAX_RETURN_ID=" & strTAX_RETURN_ID & " order by ORDERID")
        Dim rowSchT As DataRow

        Dim i As Byte = 0
        For Each rowSchT In dsrSchT.Tables(0).Rows
            oMainWorkSheet.SchT(0, i) = rowSchT("COLUMNA")
            oMainWorkSheet.SchT(1, i) = rowSchT("COLUMNB")
            oMainWorkSheet.SchT(2, i) = rowSchT("COLUMNC")
            i += 1
        Next

    End Sub

#End Region

#Region "Cover Letter"

    ''' <summary>
    ''' Sets the cover letter date from NGAY and the salutation from DEAR. Both become empty strings
    ''' when this return has no cover letter row.
    ''' </summary>
    Private Sub CoverLetter2MainWorkSheet()
        Dim rowDATE As DataRow = _
                oDBTools.LoadToDataRow("COVERLETTER", "NGAY,DEAR", "TAX_RETURN_ID=" & strTAX_RETURN_ID)

        If rowDATE IsNot Nothing Then
            oMainWorkSheet.CoverLetter.vDate = rowDATE("NGAY")
            oMainWorkSheet.CoverLetter.Dear = rowDATE("DEAR")
        Else
            oMainWorkSheet.CoverLetter.vDate = ""
            oMainWorkSheet.CoverLetter.Dear = ""
        End If

    End Sub

#End Region

    ''' <summary>
    ''' Sets Type531Form to "L" if any Schedule A row has a ColA6A7 value other than "" or "0", and
    ''' to "S" otherwise, including when the list is empty. It must run after SchA2MainWorkSheet,
    ''' whose list it reads.
    ''' </summary>
    Private Sub getType531Form()
        For Each SchA As SchAStruct In oMainWorkSheet.SchA
            If (SchA.ColA6A7 <> "") And (SchA.ColA6A7 <> "0") Then
                Type531Form = "L"
                Exit Sub
            End If
        Next
        Type531Form = "S"
    End Sub

    ''' <summary>
    ''' The 401 box is enabled when TAX_FORM contains "G", "E" or "A", and the 501 box only when it
    ''' contains "G". Both 1150 boxes are enabled for quarterly-with-prepayment, calendar-year and
    ''' June-30 fiscal-year filing types.
    ''' </summary>
    Private Sub ShowSignerDate()
        Dim sTmp As String = oClient.TAX_FORM
        UGB401.Enabled = sTmp.Contains("G") Or sTmp.Contains("E") Or sTmp.Contains("A")
        UGB501.Enabled = sTmp.Contains("G")
        UGB11501st.Enabled = (oClient.FILING_TYPE.Contains("Quarterly With Prepayment")) _
                                      Or (oClient.FILING_TYPE.Contains("Calendar Year")) _
                                      Or (oClient.FILING_TYPE.Contains("Fiscal Year Ended June 30"))
        UGB11502nd.Enabled = (oClient.FILING_TYPE.Contains("Quarterly With Prepayment")) _
                                      Or (oClient.FILING_TYPE.Contains("Calendar Year")) _
                                      Or (oClient.FILING_TYPE.Contains("Fiscal Year Ended June 30"))
    End Sub

End Class
