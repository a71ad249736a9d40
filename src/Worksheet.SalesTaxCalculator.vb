Partial Public Class Worksheet
    Inherits System.Windows.Forms.Form

    Private Sub txt_LINE_70_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_LINE_70.TextChanged

        ' Column C is the sum of column A and the plain line. Both text handlers recompute it so
        ' an edit to either keeps it current.
        txt_LINE_70_C.Value = txt_LINE_70_A.Value + txt_LINE_70.Value

        ' Val reads the leading number of the text, and a nonzero result counts as True, so blank,
        ' zero or non-numeric text takes the Else branch.
        If Val(txt_LINE_70.Text) Then
            txt_LINE_71.Text = CDbl(txt_LINE_70.Text) * CDbl(txt_Factor_70.Text)

        Else
            txt_LINE_71.Text = 0
        End If

        txt_LINE_71_C.Value = txt_LINE_71_A.Value + txt_LINE_71.Value

        ' Copies the entered figure onto the shared return form.
        WorkSheetSalesTax2.txt_SALETAX_LINE_70.Text = txt_LINE_70.Text

    End Sub

    Private Sub txt_LINE_70_A_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_LINE_70_A.TextChanged

        txt_LINE_70_C.Value = txt_LINE_70_A.Value + txt_LINE_70.Value

        If Val(txt_LINE_70_A.Text) Then
            txt_LINE_71_A.Text = CDbl(txt_LINE_70_A.Text) * CDbl(txt_Factor_70_A.Text)

        Else
            txt_LINE_71_A.Text = 0
        End If

        txt_LINE_71_C.Value = txt_LINE_71_A.Value + txt_LINE_71.Value

        WorkSheetSalesTax2.txt_SALETAX_LINE_70_A.Text = txt_LINE_70_A.Text

    End Sub

    Private Sub txt_LINE_15_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_LINE_15.TextChanged
        If Val(txt_LINE_15.Text) Then
            txt_Diesel.Text = CDbl(txt_LINE_15.Text) * dieselRate
        Else
            txt_Diesel.Text = 0
        End If

        WorkSheetSalesTax2.txt_SALETAX_LINE_15.Text = txt_LINE_15.Text


    End Sub


    ''' <summary>
    ''' Opens the sales tax calculator as a dialog and, when it is accepted, pushes its amounts into
    ''' the return form and the fuel lines here, then saves if anything differs from what was
    ''' loaded. Worksheet_Shown also calls it directly.
    ''' </summary>
    Private Sub btn_salesTaxCalc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_salesTaxCalc.Click

        ' sLocalCode is refreshed for the current location and period each time the calculator is
        ' opened.
        sLocalCode = GetLocalCode(strLOCATION_ID, Period)

        ' Fuel sales are checked in the calculator only when tab 5 is visible.
        If TabWorkSheet.TabPages(5).TabVisible Then
            frmSalesTaxCalculator.chkFuelSales.Checked = True

        Else
            ' Setting True first makes the next assignment a real change even when the box was
            ' already unchecked, so anything tied to a change of Checked runs for the False state.
            frmSalesTaxCalculator.chkFuelSales.Checked = True
            frmSalesTaxCalculator.chkFuelSales.Checked = False
        End If

        ' ShowDialog blocks until the calculator closes; an OK result or the form's DialogResult
        ' of Yes both count as accepting. Any other outcome takes the Else branch below.
        If frmSalesTaxCalculator.ShowDialog() = DialogResult.OK Or frmSalesTaxCalculator.DialogResult = DialogResult.Yes Then
            Try
                ' Nothing is copied unless the calculator set btnOKStatus, even when the dialog
                ' itself returned OK.
                If frmSalesTaxCalculator.btnOKStatus Then
                    If frmSalesTaxCalculator.chkExcluded.Checked Then
                        ' The calculator returns amounts as strings; "$" is stripped before CDbl,
                        ' which reads a negative in parentheses. A failure jumps to the Catch, which
                        ' tells the user that the transfer stopped.
                        WorkSheetSalesTax2.txt_SALETAX_LINE_1.Value = CDbl(frmSalesTaxCalculator.totalSales.Replace("$", "")) - CDbl(frmSalesTaxCalculator.taxInclude.Replace("$", ""))
                        WorkSheetSalesTax2.txt_SALETAX_LINE_55.Value = 0
                    Else
                        WorkSheetSalesTax2.txt_SALETAX_LINE_1.Value = CDbl(frmSalesTaxCalculator.totalSales.Replace("$", ""))
                        WorkSheetSalesTax2.txt_SALETAX_LINE_55.Value = CDbl(frmSalesTaxCalculator.taxInclude.Replace("$", ""))
                    End If


                    WorkSheetSalesTax2.txt_SALETAX_LINE_2.Value = CDbl(frmSalesTaxCalculator.totalPurchase.Replace("$", ""))
                    WorkSheetSalesTax2.txt_SALETAX_LINE_90.Value = CDbl(frmSalesTaxCalculator.nonTaxOther.Replace("$", ""))
                    WorkSheetSalesTax2.txt_SALETAX_LINE_50.Value = CDbl(frmSalesTaxCalculator.nonTaxLine_50.Replace("$", ""))
                    WorkSheetSalesTax2.txt_SALETAX_LINE_51.Value = CDbl(frmSalesTaxCalculator.nonTaxLine_51.Replace("$", ""))
                    WorkSheetSalesTax2.txt_SALETAX_LINE_52.Value = CDbl(frmSalesTaxCalculator.nonTaxLine_52.Replace("$", ""))
                    WorkSheetSalesTax2.txt_SALETAX_LINE_53.Value = CDbl(frmSalesTaxCalculator.nonTaxLine_53.Replace("$", ""))
                    WorkSheetSalesTax2.txt_SALETAX_LINE_54.Value = CDbl(frmSalesTaxCalculator.nonTaxLine_54.Replace("$", ""))

                    ' The Other text is copied as entered, without parsing.
                    WorkSheetSalesTax2.txt_TAXRETURN_OTHER.Text = frmSalesTaxCalculator.txt_Other.Text



                    ' Fuel and diesel sales are copied only while tab 5 is visible.
                    If TabWorkSheet.TabPages(5).TabVisible Then
                        txt_LINE_70.Value = CDbl(frmSalesTaxCalculator.fuelSales.Replace("$", ""))
                        txt_LINE_15.Value = CDbl(frmSalesTaxCalculator.dieselSales.Replace("$", ""))

                        isSectionD_Edit = False
                    End If

                    txt_LINE_72.Value = CDbl(frmSalesTaxCalculator.PartialExemption_72.Replace("$", ""))


                    ' Saving comes after every line is filled, so any parse failure skips the
                    ' save.
                    If HasChanged() Then SaveWorkSheet()


                End If
            Catch ex As Exception
                MsgBox("The Sales Tax Calculator figures could not be transferred: " & ex.Message, MsgBoxStyle.Exclamation, "California Sales and Use Tax System 2015")
            End Try
            ' This runs whether or not the fill succeeded.
            If frmSalesTaxCalculator.fuelPurchased Then
                ' When the calculator reports fuel purchased, tab 1 is brought forward after the
                ' transfer.
                TabWorkSheet.TabPages(1).Selected = True
            End If
        Else
            isSectionD_Edit = True
        End If
        ' This flag is Shared, so it applies to every Worksheet instance.
        isCalcLoad = True

    End Sub


    Private Sub grSectionD2_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles grSectionD2.Enter

        If isSectionD_Edit Then
            txt_LINE_70.ReadOnly = False
            txt_LINE_15.ReadOnly = False
        Else
            txt_LINE_70.ReadOnly = True
            txt_LINE_15.ReadOnly = True
        End If
    End Sub

    ''' <summary>
    ''' The help frame is shown here and hidden again by cmdHelpClose_Click; no other state changes.
    ''' </summary>
    Private Sub cmdHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdHelp.Click
        fraHelp.Visible = True
    End Sub

    Private Sub cmdHelpClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdHelpClose.Click
        fraHelp.Visible = False
    End Sub

    ''' <summary>
    ''' Saving before reloading keeps unsaved edits from being lost.
    ''' </summary>
    Private Sub cmbLocation_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbLocation.DropDown

        ' When nothing has changed, opening the list does no database work.
        If HasChanged() Then
            SaveWorkSheet()
            LoadWorkSheet()
        End If
    End Sub

    Private Sub Worksheet_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Shown
        If btn_salesTaxCalc.Enabled Then
            WorkSheetSalesTax2.txt_SALETAX_LINE_1.ReadOnly = True
            WorkSheetSalesTax2.txt_SALETAX_LINE_2.ReadOnly = True
            WorkSheetSalesTax2.txt_SALETAX_LINE_50.ReadOnly = True
            WorkSheetSalesTax2.txt_SALETAX_LINE_51.ReadOnly = True
            WorkSheetSalesTax2.txt_SALETAX_LINE_52.ReadOnly = True
            WorkSheetSalesTax2.txt_SALETAX_LINE_53.ReadOnly = True
            WorkSheetSalesTax2.txt_SALETAX_LINE_54.ReadOnly = True
            WorkSheetSalesTax2.txt_SALETAX_LINE_55.ReadOnly = True
            WorkSheetSalesTax2.txt_SALETAX_LINE_90.ReadOnly = True
            WorkSheetSalesTax2.txt_TAXRETURN_OTHER.ReadOnly = True
            WorkSheetSalesTax2.txtTotalTaxable_Line12.ReadOnly = True
            WorkSheetSalesTax2.txtTotalNonTax_line11.ReadOnly = True
            txt_LINE_15.ReadOnly = True
            txt_LINE_70.ReadOnly = True
            ' Reuses the click handler so the calculator dialog appears as soon as the form is
            ' shown.
            btn_salesTaxCalc_Click(sender, e)

        Else

            WorkSheetSalesTax2.txt_SALETAX_LINE_1.ReadOnly = False
            WorkSheetSalesTax2.txt_SALETAX_LINE_2.ReadOnly = False
            WorkSheetSalesTax2.txt_SALETAX_LINE_50.ReadOnly = False
            WorkSheetSalesTax2.txt_SALETAX_LINE_51.ReadOnly = False
            WorkSheetSalesTax2.txt_SALETAX_LINE_52.ReadOnly = False
            WorkSheetSalesTax2.txt_SALETAX_LINE_53.ReadOnly = False
            WorkSheetSalesTax2.txt_SALETAX_LINE_54.ReadOnly = False
            WorkSheetSalesTax2.txt_SALETAX_LINE_55.ReadOnly = False
            WorkSheetSalesTax2.txt_SALETAX_LINE_90.ReadOnly = False
            WorkSheetSalesTax2.txt_TAXRETURN_OTHER.ReadOnly = True
            WorkSheetSalesTax2.txtTotalTaxable_Line12.ReadOnly = False
            WorkSheetSalesTax2.txtTotalNonTax_line11.ReadOnly = True
            txt_LINE_15.ReadOnly = False
            txt_LINE_70.ReadOnly = False

        End If
    End Sub

    ''' <summary>
    ''' Of the tab indexes tested here, only 3 does work: it saves first, then totals schedule B and
    ''' fills the B2 label.
    ''' </summary>
    Private Sub TabWorkSheet_SelectedTabChanged(ByVal sender As System.Object, ByVal e As Janus.Windows.UI.Tab.TabEventArgs) Handles TabWorkSheet.SelectedTabChanged
        If TabWorkSheet.SelectedIndex = 5 Then
            If isCalcLoad Then

            End If
        ElseIf TabWorkSheet.SelectedIndex = 3 Then

            ' Saved before the schedule totals are worked out.
            If HasChanged() Then SaveWorkSheet()

            TotalSCHB1()

            UiContextMenuPaperForm_Popup(sender, e)

            ' The B2 total is the worksheet total minus the B1 label, so TotalSCHB1 must run first
            ' to set that label. For example, 500 - 200 gives 300.
            lblTotalSCHB2.Text = CalcWorksheet() - Double.Parse(lblTotalSCHB1.Text)
            ' Tab 3 is set again after the popup handler has run so it stays the selected tab.
            TabWorkSheet.SelectedIndex = 3
        End If
    End Sub

End Class
