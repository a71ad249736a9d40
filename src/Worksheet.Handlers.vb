Imports Janus.Windows.GridEX
Partial Public Class Worksheet
    Inherits System.Windows.Forms.Form

    Private Sub cmdEFiling_Click(sender As Object, e As EventArgs) Handles cmdEFiling.Click
        UiContextMenuPaperForm_Popup(sender, e)

        ShowEFilingReport()
    End Sub

    Private Function CalcWorksheet() As Double
        FormViewPDFPeriod = Period

        ' Every "V" is removed before testing, so a code such as "VA" counts as starting with A;
        ' IndexOf returning 0 means the code begins with that letter.
        If oClient.TAX_FORM.Replace("V", "").IndexOf("A") = 0 _
        Or oClient.TAX_FORM.Replace("V", "").IndexOf("B") = 0 _
        Or oClient.TAX_FORM.Replace("V", "").IndexOf("M") = 0 Then
            sMainForm = "BOE-401-A"

        ElseIf oClient.TAX_FORM.Replace("V", "").IndexOf("E") = 0 Then
            sMainForm = "BOE-401-EZ"

        ElseIf oClient.TAX_FORM.Replace("V", "").IndexOf("G") = 0 Then
            sMainForm = "BOE-401-GS"

        Else
            ' An unrecognised form code returns the default Double, 0, and builds no form or
            ' calculator objects.
            Exit Function
        End If

        ''BOE-401-6A; Line 17; LINE_17
        sPath = MGeneral.GetSavedFormPath()
        oMainForm = New CMainForm(MainForm.oDBTools.Connection, sPath, MainForm.oClients.CurrentClientID, sMainForm, FormViewPDFPeriod, Type531Form)
        sFileName = oMainForm.GroupPages()

        oHeaderFooter = New CPdfHeaderFooter(oMainForm)

        oCalculator = New Calculator(oMainForm.GetFormulaFilePath())

        ' Both steps run only after oCalculator is assigned, and the next line hands that same
        ' instance to the worksheet transfer before f17 is read.
        ProcessSupplementForm()
        oMainWorkSheet.MainWorkSheet2Calculator(oCalculator)

        Return oCalculator("f17")
    End Function

    Private Sub chkEnterOnSalesTaxCalc_Click(sender As Object, e As EventArgs) Handles chkEnterOnSalesTaxCalc.Click
        ' Multiple districts, a visible fourth tab or a fiscal-year period disable the button
        ' without writing the preference to PREPARER.
        If bMoreDistrict Or TabWorkSheet.TabPages(3).TabVisible Or Period = "FiscalYear" Then
            btn_salesTaxCalc.Enabled = False
        ElseIf chkEnterOnSalesTaxCalc.Checked Then
            btn_salesTaxCalc.Enabled = True
            oDBTools.InsertSQL("Update PREPARER set ENTER_ON_CALCULATOR=true")
        Else
            btn_salesTaxCalc.Enabled = False
            oDBTools.InsertSQL("Update PREPARER set ENTER_ON_CALCULATOR=false")
        End If
        ' The Shown handler is re-run after every click, whichever branch was taken.
        Worksheet_Shown(sender, e)
    End Sub

    Private Sub cmdHelpEnterData_Click(sender As Object, e As EventArgs) Handles cmdHelpEnterData.Click
        fraHelpEnterData.Visible = True
    End Sub

    Private Sub cmdHelpEnterDataClose_Click(sender As Object, e As EventArgs) Handles cmdHelpEnterDataClose.Click
        fraHelpEnterData.Visible = False
    End Sub

    Private Sub txt_LINE_72_TextChanged(sender As Object, e As EventArgs) Handles txt_LINE_72.TextChanged
        If Val(txt_LINE_72.Text) <> 0 Then
            txt_LINE_73.Text = txt_LINE_72.Value * Val(txt_Factor_72.Text)
        Else
            txt_LINE_73.Text = 0
        End If
        ' The copy to WorkSheetSalesTax2 happens on every change, including the zero case.
        WorkSheetSalesTax2.txt_SALETAX_LINE_72.Text = txt_LINE_72.Text
    End Sub

    Private Sub txtTaxAreaSearch_TextChanged(sender As Object, e As EventArgs) Handles txtTaxAreaSearch.TextChanged
        Dim strSearchTextAreaTax As String = ""
        Dim col As GridEXColumn
        Dim oDistrictFilter As GridEXFilterCondition

        strSearchTextAreaTax = Me.txtTaxAreaSearch.Text.Trim()

        col = GEXDistrictTax.RootTable.Columns("DISTRICT_TAX_NAME")
        oDistrictFilter = New GridEXFilterCondition(col, ConditionOperator.Contains, strSearchTextAreaTax)
        ' The filter is replaced on each keystroke with a Contains match on DISTRICT_TAX_NAME,
        ' using the trimmed search text.
        GEXDistrictTax.RootTable.FilterCondition = oDistrictFilter
    End Sub

End Class
