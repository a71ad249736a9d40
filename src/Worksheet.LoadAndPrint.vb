Partial Public Class Worksheet
    Inherits System.Windows.Forms.Form

#Region "Load Worksheet"

    Private Sub Worksheet_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        oDBTools = MainForm.oDBTools
        oPDF = New iSED.QuickPDF2
        ' The E-file button (hidden by the designer) drops the E-file menu, whose commands file
        ' through the BOE e-file service.
        cmdEfile.Visible = True
        ' So is the last period's box (both sales sheets hold last-period groups).
        chkLastPeriodSaleTax.Visible = True
        ' The sales sheets are shared, so each new worksheet makes its own.
        WorkSheetSalesTax1 = New WorkSheetSalesTax1
        WorkSheetSalesTax2 = New WorkSheetSalesTax2
        ' The first sheet stands in front of the right-hand part of the second.
        WorkSheetSalesTax2.Location = New Point(0, 36)
        WorkSheetSalesTax1.Location = New Point(706, 36)
        AddHandler WorkSheetSalesTax1.txt_TAXRETURN_ROUNDING.Leave, AddressOf txt_TAXRETURN_ROUNDING_Leave
        AddHandler WorkSheetSalesTax2.txt_TAXRETURN_ROUNDING.Leave, AddressOf txt_TAXRETURN_ROUNDING_Leave
        For Each oRow As DataRow In oDBTools.LoadToDataset("CLIENT", "CLIENT_ID, BUSINESS_NAME", "1=1 order by BUSINESS_NAME").Tables(0).Rows
            cmbNextClient.Items.Add(New Janus.Windows.EditControls.UIComboBoxItem With {.Text = oRow("BUSINESS_NAME") & "", .Value = oRow("CLIENT_ID") & ""})
        Next
        LoadComboCode()
        Dim dsLocalCode As DataSet = oDBTools.LoadToDataset("LOCALCODE", "LOCAL_CODE_ID, DISTRICT_TAX_NAME", "1=1 order by LOCAL_CODE_ID")
        CType(cmbLocalCode.DropDownList(), Janus.Windows.GridEX.GridEX).SetDataBinding(dsLocalCode, "LOCALCODE")
        LoadWorkSheet()
    End Sub

    ''' <summary>
    ''' Shows the return of oClient for Period: a saved one, or a new one when there is none. The
    ''' form letter picks the tabs (a B anywhere adds Schedule B, an M several districts), the
    ''' filing type the 1150 groups, and a fiscal year (which holds April 1) the A and C columns.
    ''' </summary>
    Private Sub LoadWorkSheet()
        bLoaded = False
        Dim sForm As String = oClient.TAX_FORM.Replace("V", "")
        Dim b401A As Boolean = sForm.IndexOf("A") = 0 Or sForm.IndexOf("B") = 0 Or sForm.IndexOf("M") = 0
        oMainWorkSheet = New MainWorkSheet
        bMoreDistrict = sForm.Contains("M")
        isApril01Period = (Period = "FiscalYear")
        TabWorkSheet.TabPages(1).TabVisible = sForm.IndexOf("G") = 0
        TabWorkSheet.TabPages(2).TabVisible = b401A
        TabWorkSheet.TabPages(3).TabVisible = sForm.Contains("B")
        TabWorkSheet.TabPages(4).TabVisible = b401A
        TabWorkSheet.TabPages(5).TabVisible = sForm.IndexOf("G") = 0
        TabWorkSheet.TabPages(6).TabVisible = b401A
        TabWorkSheet.SelectedIndex = 0
        EB1150.Visible = HasPrepayments()
        lbSingleOrMulti.Text = IIf(oClient.IS_SINGLE = "NO", "SALES TAX PREPARATION FOR MULTIPLE LOCATIONS", "SALES TAX PREPARATION FOR SINGLE LOCATION")
        grColA.Visible = isApril01Period

        ' The sales sheets: the first one (rounding, last period) only outside April 1 periods.
        UITPSalesTax.Controls.Remove(WorkSheetSalesTax1)
        UITPSalesTax.Controls.Remove(WorkSheetSalesTax2)
        If Not isApril01Period Then UITPSalesTax.Controls.Add(WorkSheetSalesTax1)
        UITPSalesTax.Controls.Add(WorkSheetSalesTax2)
        WorkSheetSalesTax2.ShowColumnA = isApril01Period
        chkLastPeriodSaleTax.Checked = False
        WorkSheetSalesTax1.ShowLastPeriod(False)
        WorkSheetSalesTax2.ShowLastPeriod(False)

        ' The header and the return
        oDBTools.SelectData(UiGroupBox1, "CLIENT", "CLIENT_ID=@p0", oClient.CLIENT_ID)
        cmbNextClient.SelectedValue = oClient.CLIENT_ID
        Dim oRow As DataRow = oDBTools.LoadToDataRow("TAXRETURN", "TAX_RETURN_ID", "CLIENT_ID=@p0 and PERIOD_ID=@p1", oClient.CLIENT_ID, Period)
        strTAX_RETURN_ID = If(oRow Is Nothing, "", oRow(0) & "")
        oDBTools.SelectData(UiGroupBox1, "TAXRETURN", "TAX_RETURN_ID=@p0", Val(strTAX_RETURN_ID))
        txt_TAXRETURN_PERIOD_ID.Text = Period
        ' Every TAXRETURN box of the worksheet (header, tabs, cover letter) is in UiGroupBox1.
        oTableTAXRETURN = oDBTools.Tables(UiGroupBox1, "TAXRETURN")
        oTableTAXRETURN("PERIOD_ID").FieldValue = Period
        If strTAX_RETURN_ID = "" Then
            oTableTAXRETURN("PAYMENT_OPTION_1ST").FieldValue = "1"
            oTableTAXRETURN("PAYMENT_OPTION_2ND").FieldValue = "1"
        End If
        UGB_PAYMENT_OPTION_1ST_1.Checked = oTableTAXRETURN("PAYMENT_OPTION_1ST").FieldValue <> "2"
        UGB_PAYMENT_OPTION_1ST_2.Checked = oTableTAXRETURN("PAYMENT_OPTION_1ST").FieldValue = "2"
        UGB_PAYMENT_OPTION_2ND_1.Checked = oTableTAXRETURN("PAYMENT_OPTION_2ND").FieldValue <> "2"
        UGB_PAYMENT_OPTION_2ND_2.Checked = oTableTAXRETURN("PAYMENT_OPTION_2ND").FieldValue = "2"
        ShowSignerDate()

        LoadSectionD()
        LoadComboLocation()
        LoadSaleTax()
        LoadSchA()
        LoadSchB(Val(strTAX_RETURN_ID))
        LoadSchT(Val(strTAX_RETURN_ID))
        LoadGridFuelSeller()
        LoadCoverLetter(Val(strTAX_RETURN_ID))
        strDEAR = DEAR.Text
        strNGAY = NGAY.Text
        bGridDataChanged = False

        oRow = oDBTools.LoadToDataRow("PREPARER", "ENTER_ON_CALCULATOR", "1=1")
        chkEnterOnSalesTaxCalc.Checked = oRow IsNot Nothing AndAlso Val(oRow(0) & "") <> 0
        btn_salesTaxCalc.Enabled = chkEnterOnSalesTaxCalc.Checked And Not (bMoreDistrict Or TabWorkSheet.TabPages(3).TabVisible Or Period = "FiscalYear")
        bLoaded = True
    End Sub

    ''' <summary>
    ''' The client's locations whose MASTER is IS_SINGLE: the main one of a single-location client,
    ''' the sub-outlets of a multi-location one. The chosen location stays chosen.
    ''' </summary>
    Private Sub LoadComboLocation()
        Dim bWasLoaded As Boolean = bLoaded
        bLoaded = False
        Dim sLocationID As String = strLOCATION_ID
        cmbLocation.Items.Clear()
        For Each oRow As DataRow In oDBTools.LoadToDataset("LOCATION", "LOCATION_ID, SUB_OUTLET_NUMBER, ADDRESS, CITY", "CLIENT_ID=@p0 and MASTER=@p1 order by SUB_OUTLET_NUMBER", oClient.CLIENT_ID, oClient.IS_SINGLE).Tables(0).Rows
            cmbLocation.Items.Add(New Janus.Windows.EditControls.UIComboBoxItem With {.Text = Trim(oRow("SUB_OUTLET_NUMBER") & " " & oRow("ADDRESS") & ", " & oRow("CITY")), .Value = oRow("LOCATION_ID") & ""})
            If oRow("LOCATION_ID") & "" = sLocationID Then cmbLocation.SelectedIndex = cmbLocation.Items.Count - 1
        Next
        If cmbLocation.SelectedIndex < 0 And cmbLocation.Items.Count > 0 Then cmbLocation.SelectedIndex = 0
        bLoaded = bWasLoaded
    End Sub

    ''' <summary>
    ''' The sales lines of the chosen location, and the Section D boxes that copy them.
    ''' </summary>
    Private Sub LoadSaleTax()
        strLOCATION_ID = cmbLocation.SelectedValue & ""
        oDBTools.SelectData(UITPSalesTax, "SALETAX", "TAX_RETURN_ID=@p0 and LOCATION_ID=@p1", Val(strTAX_RETURN_ID), Val(strLOCATION_ID))
        oTableSALETAX = oDBTools.Tables(UITPSalesTax, "SALETAX")
        txt_LINE_70.Text = WorkSheetSalesTax2.txt_SALETAX_LINE_70.Text
        txt_LINE_70_A.Text = WorkSheetSalesTax2.txt_SALETAX_LINE_70_A.Text
        txt_LINE_15.Text = WorkSheetSalesTax2.txt_SALETAX_LINE_15.Text
        txt_LINE_72.Text = WorkSheetSalesTax2.txt_SALETAX_LINE_72.Text
        If chkLastPeriodSaleTax.Checked Then LoadLastPeriodSaleTax()
    End Sub

    ''' <summary>
    ''' Every local code, the ones on this return's Schedule A selected and first, with their
    ''' amounts.
    ''' </summary>
    Private Sub LoadSchA()
        If Not TabWorkSheet.TabPages(2).TabVisible Then Exit Sub
        cmbLocalCode.Text = ""
        Dim dsLocalCode As DataSet = oDBTools.LoadToDataset("LOCALCODE", "LOCAL_CODE_ID, DISTRICT_TAX_NAME", "1=1 order by LOCAL_CODE_ID")
        Dim dt As DataTable = dsLocalCode.Tables(0)
        dt.Columns.Add("SELECT", GetType(Boolean)).DefaultValue = False
        dt.Columns.Add("A2_A3_A5", GetType(Double)).DefaultValue = 0
        dt.Columns.Add("A6_A7", GetType(Double)).DefaultValue = 0
        For Each oRow As DataRow In dt.Rows
            oRow("SELECT") = False
            oRow("A2_A3_A5") = 0
            oRow("A6_A7") = 0
        Next
        Dim db1, db2 As Double
        For Each oSchA As DataRow In oDBTools.LoadToDataset("SCHA", "LOCAL_CODE_ID, COL_A5, COL_A6A7", "TAX_RETURN_ID=@p0", Val(strTAX_RETURN_ID)).Tables(0).Rows
            For Each oRow As DataRow In dt.Select("LOCAL_CODE_ID='" & Replace(oSchA("LOCAL_CODE_ID") & "", "'", "''") & "'")
                oRow("SELECT") = True
                oRow("A2_A3_A5") = Val(oSchA("COL_A5") & "")
                oRow("A6_A7") = Val(oSchA("COL_A6A7") & "")
                db1 += oRow("A2_A3_A5")
                db2 += oRow("A6_A7")
            Next
        Next
        GEXDistrictTax.SetDataBinding(dsLocalCode, "LOCALCODE")
        GEXDistrictTax.RootTable.SortKeys.Clear()
        GEXDistrictTax.RootTable.SortKeys.Add(GEXDistrictTax.RootTable.Columns("SELECT"), Janus.Windows.GridEX.SortOrder.Descending)
        lblTotalSCHA1.Text = Format(db1, "###,##0.00")
        lblTotalSCHA2.Text = Format(db2, "###,##0.00")
        cmdEFiling.Enabled = (db2 = 0)
    End Sub

    ''' <summary>
    ''' The fuel suppliers of this return's main location.
    ''' </summary>
    Private Sub LoadGridFuelSeller()
        Dim dsFuelSeller As DataSet = oDBTools.LoadToDataset("FUELSELLER", "*", "TAX_RETURN_ID=@p0 and LOCATION_ID=@p1 order by FUEL_SELLER_ID", Val(strTAX_RETURN_ID), Val(GetMasterLOCATION_ID()))
        GEXFuelSeller.SetDataBinding(dsFuelSeller, "FUELSELLER")
    End Sub

    ''' <summary>
    ''' The rates of Section D from EFFECT: gasoline (line 71), diesel above the regular rate and
    ''' the partial exemption (line 73), in percent there.
    ''' </summary>
    Private Sub LoadSectionD()
        txt_Factor_70.Text = GetEffectRate("FUEL")
        txt_Factor_70_A.Text = txt_Factor_70.Text
        ' Diesel bears the part of its rate above the regular one (line 15, 1.75%).
        dieselRate = Math.Round(GetEffectRate("DIESEL") - GetEffectRate("REGULAR"), 6)
        txt_Factor_72.Text = GetEffectRate("EXEMPTION")
        isSectionD_Edit = True
    End Sub

    Private Function GetEffectRate(ByVal sName As String) As Double
        Dim oRow As DataRow = oDBTools.LoadToDataRow("EFFECT", "Rate", "Name=@p0 order by cDate(BeginDate)", sName)
        Return If(oRow Is Nothing, 0, Val(oRow(0) & "") / 100)
    End Function

    ''' <summary>
    ''' The local code of a location in the quarter of a period: LOCAL_CODE holds either one code
    ''' or one code per quarter, each followed by "-" and its QUARTER_ID ("" when the quarter has none).
    ''' </summary>
    Private Function GetLocalCode(ByVal LocationID As String, ByVal sPeriod As String) As String
        Dim oRow As DataRow = oDBTools.LoadToDataRow("LOCATION", "LOCAL_CODE", "LOCATION_ID=@p0", Val(LocationID))
        If oRow Is Nothing Then Return ""
        Dim sCode As String = oRow(0) & ""
        If Len(sCode) <= 3 Then Return sCode
        Dim iSearch As Integer = InStr(1, sCode, "-" & RalbeRio.MainForm.GetQUARTER_ID(sPeriod))
        Return If(iSearch > 3, Mid(sCode, iSearch - 3, 3), "")
    End Function

    ''' <summary>The 1150 prepayments: quarterly filers with prepayment and yearly filers.</summary>
    Private Function HasPrepayments() As Boolean
        Return oClient.FILING_TYPE = "Quarterly With Prepayment" Or oClient.FILING_TYPE = "Fiscal Year Ended June 30" Or oClient.FILING_TYPE = "Calendar Year"
    End Function

    Private Function GetMasterLOCATION_ID() As String
        Dim oRow As DataRow = oDBTools.LoadToDataRow("LOCATION", "LOCATION_ID", "CLIENT_ID=@p0 and MASTER='YES'", oClient.CLIENT_ID)
        Return If(oRow Is Nothing, "", oRow(0) & "")
    End Function

    ''' <summary>"City of Oakland" gives "Oakland": the city as ZIPCODE and the county names hold it.</summary>
    Private Function DistrictNameHandle(ByVal sDistrictName As String) As String
        sDistrictName = Trim(sDistrictName)
        If sDistrictName.ToUpper.StartsWith("CITY OF ") Then sDistrictName = Trim(Mid(sDistrictName, 9))
        Return sDistrictName
    End Function

#End Region

    ''' <summary>An edit in a schedule's grid is a change of the worksheet, saved with it.</summary>
    Private Sub GEXSchedule_CellUpdated(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.ColumnActionEventArgs) Handles GEXSchT1.CellUpdated, GEXSchT2.CellUpdated, GEXSchB.CellUpdated, GEXDistrictTax.CellUpdated
        bGridDataChanged = True
    End Sub

#Region "Help"

    Private Sub cmdHelpEFilingReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdHelpEFilingReport.Click
        fraHelpEFilingReport.Visible = True
    End Sub

    Private Sub cmdCloseHelpEFilingReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCloseHelpEFilingReport.Click
        fraHelpEFilingReport.Visible = False
    End Sub

#End Region

#Region "Print Tax Return"

    ''' <summary>
    ''' Readies the worksheet's data for the forms: saved first when changed, then read into
    ''' oMainWorkSheet, with the Schedule A form (short or long) it needs.
    ''' </summary>
    Private Sub UiContextMenuPaperForm_Popup(ByVal sender As Object, ByVal e As EventArgs) Handles UiContextMenuPaperForm.Popup
        If HasChanged() Then SaveWorkSheet()
        FormWorkSheet2MainWorkSheet()
        getType531Form()
    End Sub

    ''' <summary>
    ''' What the form's lines need beyond the worksheet: the district tax rate (for several
    ''' districts, the tax of each Schedule A row at its own rate) and the period's interest.
    ''' </summary>
    Private Sub ProcessSupplementForm()
        oCalculator("DistrictRate") = oHeaderFooter.TaxRate
        oCalculator("MonthlyInterest") = Val(oHeaderFooter.Interest & "")
        hasSupplementForm = oMainWorkSheet.SchA.Count + oMainWorkSheet.SchB.Count + oMainWorkSheet.SchC.Count > 0
        If bMoreDistrict Then
            Dim dDistrictTax As Double
            For Each SchA As SchAStruct In oMainWorkSheet.SchA
                dDistrictTax += Val(SchA.Col5 & "") * Val(GetRate(SchA.LocalCode))
            Next
            oCalculator("f18") = Math.Round(dDistrictTax, 2)
        End If
    End Sub

    Private Sub UiCommandManager_CommandClick(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles UiCommandManager.CommandClick
        Select Case e.Command.Key
            Case "mnuForm401PaperForm"
                ViewTaxReturn("BOE-401-A")
            Case "mnuForm401-EZPaperForm"
                ViewTaxReturn("BOE-401-EZ")
            Case "mnuForm401-GSPaperForm"
                ViewTaxReturn("BOE-401-GS")
            Case "mnuForm501-TKPaperForm", "mnuForm501-TK_1PaperForm", "mnuForm501-TK_2PaperForm"
                ViewTaxReturn("BOE-501-TK")
            Case "mnu1stPrepaymentPaperForm", "mnu2ndPrepaymentPaperForm"
                UiContextMenuPaperForm_Popup(sender, e)
                oMainWorkSheet.i1150 = IIf(e.Command.Key = "mnu1stPrepaymentPaperForm", 1, 2)
                ViewTaxReturn("BOE-1150")
            Case "mnuForm401"
                EFileTaxReturn("BOE-401-A")
            Case "mnuForm401-EZ"
                EFileTaxReturn("BOE-401-EZ")
            Case "mnuForm401-GS"
                EFileTaxReturn("BOE-401-GS")
            Case "mnuForm501-TK", "mnuForm501-TK_1", "mnuForm501-TK_2"
                EFileTaxReturn("BOE-501-TK")
            Case "mnu1stPrepaymentEfile", "mnu2ndPrepaymentEfile"
                UiContextMenuPaperForm_Popup(sender, e)
                oMainWorkSheet.i1150 = IIf(e.Command.Key = "mnu1stPrepaymentEfile", 1, 2)
                EFileTaxReturn("BOE-1150")
        End Select
    End Sub

    ''' <summary>View / Print for the client's own form.</summary>
    Private Sub UiButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UiButton4.Click
        UiContextMenuPaperForm_Popup(sender, e)
        CalcWorksheet()
        ShowTaxReturn()
    End Sub

    Private Sub ViewTaxReturn(ByVal sForm As String)
        BuildTaxReturn(sForm)
        ShowTaxReturn()
    End Sub

    ''' <summary>
    ''' Builds the form sForm of the worksheet: its pages, its header values and its lines worked
    ''' out by the calculator.
    ''' </summary>
    Private Sub BuildTaxReturn(ByVal sForm As String)
        sMainForm = sForm
        FormViewPDFPeriod = Period
        oMainForm = New CMainForm(MainForm.oDBTools.Connection, GetSavedFormPath(), MainForm.oClients.CurrentClientID, sMainForm, FormViewPDFPeriod, Type531Form)
        sFileName = oMainForm.GroupPages()
        oHeaderFooter = New CPdfHeaderFooter(oMainForm)
        oCalculator = New Calculator(oMainForm.GetFormulaFilePath())
        ProcessSupplementForm()
        oMainWorkSheet.MainWorkSheet2Calculator(oCalculator)
    End Sub

    ''' <summary>
    ''' Checks the figures, fills the form built for sMainForm, keeps line 19 of a return and shows
    ''' the form.
    ''' </summary>
    Private Sub ShowTaxReturn()
        If Not ShowMessage() Then Exit Sub
        SetDefaultValues()
        If sMainForm.StartsWith("BOE-401") Then SaveLine19()
        FormViewPdf.PDFFileName = sFileName
        FormViewPdf.PDFFormTitle = "View / Print Tax Return"
        FormViewPdf.ShowDialog()
    End Sub

#End Region

End Class
