Option Strict Off
Option Explicit On

Partial Public Class frmSalesTaxCalculator
	Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs when the form loads. It chooses the standalone or return layout from isMainForm and
    ''' finds the state excise amount in the selected line of the return's Other text. It then adds
    ''' rows to every grid in a fixed order and fills in the first computed amounts. Later steps
    ''' read rows by fixed index (grdGrossSales 4, 6, 14, 22, 29, 33 and 37, grdTotalPurchases 1 to
    ''' 4, grdTotalGrossSales 3), so rows must keep this order and nothing may be inserted before
    ''' those indices.
    ''' </summary>
    Private Sub frmSalesTaxCalculator_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Load
        'Set based on period selection 
        Dim arrMonths As String() = {"", "January", "February", "March", "April", "May", "June", "July", "August", "September", "October", "November", "December"}

        ' The standalone worksheet starts on the current month and lets the user pick the period.
        ' A form opened from the return takes its period from Worksheet and locks the period box.
        If isMainForm Then
            ' In the standalone layout, OK is hidden, the period box and fuel check box are
            ' enabled, and the city and zip fields are shown. The vending button, help-transfer
            ' frame and button, and the excluded check box are hidden. The Else branch sets each
            ' of these controls the opposite way.
            btnOK.Visible = False
            ' Slot 0 of arrMonths is blank, so Now.Month (1 to 12) indexes the month name
            ' directly. For example, month 3 gives "March".
            oPeriod = arrMonths(Now.Month)

            cbPeriod.Enabled = True
            cbPeriod.Text = oPeriod
            chkFuelSales.Enabled = True
            ' Each help guide path is GetPDFPath() followed by "Reports&Labels/quickguideN.rtf".
            ' Guide 2 is loaded only in the standalone layout. Guides 3 and 1 are loaded from the
            ' return with and without the fuel tab.
            txtHelp.LoadFile(GetPDFPath() & "Reports&Labels" & "/quickguide2.rtf")
            Me.Text = "Quick Sales Tax Calculator Worksheet"
            cmdVending.Visible = False
            lblCity.Visible = True
            txtCity.Visible = True
            mskZipcode.Visible = True
            fraHelpTranfer.Visible = False
            chkExcluded.Visible = False
            cmdHelpTranfer.Visible = False
        Else
            ' Tab page 5 being visible selects the fuel layout. The same test decides which help
            ' guide loads here and whether fuel rows are built below.
            If Worksheet.TabWorkSheet.TabPages.Item(5).TabVisible Then
                txtHelp.LoadFile(GetPDFPath() & "Reports&Labels" & "/quickguide3.rtf")
            Else
                txtHelp.LoadFile(GetPDFPath() & "Reports&Labels" & "/quickguide1.rtf")
            End If
            btnOK.Visible = True

            ' From the return, the period comes from Worksheet.Period and the box is disabled, so
            ' the user cannot change it here.
            oPeriod = Worksheet.Period
            cbPeriod.Enabled = False
            cbPeriod.Text = oPeriod

            chkFuelSales.Enabled = False
            cmdVending.Visible = True
            lblCity.Visible = False
            txtCity.Visible = False
            mskZipcode.Visible = False
            fraHelpTranfer.Visible = True
            chkExcluded.Visible = True
            cmdHelpTranfer.Visible = True
        End If
        ' Both layouts copy the return's Other text. The index chosen below selects which of its
        ' lines is parsed.
        txt_Other.Text = Worksheet.WorkSheetSalesTax2.txt_TAXRETURN_OTHER.Text

        If isMainForm Then
            index = 0
        Else
            ' Only the exact text "YES" takes the single-location path. Any other value uses
            ' OtherIndex.
            If Worksheet.oClient.IS_SINGLE = "YES" Then
                index = 0
            Else
                index = Worksheet.OtherIndex
                Me.Text = "Sales Tax Calculator - " & Worksheet.cmbLocation.Text
            End If

        End If

        ' stateexcisetax is a form-level field, reset to "$0.00" on each load before the Other
        ' line is parsed.
        stateexcisetax = "$0.00"
        If Not txt_Other.Text = "" Then
            ' The selected line is a '#'-separated list of entries, each with '\'-separated
            ' fields. Field 1 is the name and field 2 is the value. Every entry needs at least
            ' three fields, or the index below fails. If no entry is named Stateexcisetax, the
            ' value stays "$0.00".
            If txt_Other.Lines(index).IndexOf("\") <> -1 Then
                Dim s As String = ""
                Dim arrString() As String = txt_Other.Lines(index).Split(CChar("#"))
                For Each sEntry As String In arrString
                    Dim aFields() As String = sEntry.Split(CChar("\"))
                    ' For example, the entry "a\Stateexcisetax\$12.50" splits into {"a",
                    ' "Stateexcisetax", "$12.50"}, so stateexcisetax becomes "$12.50". If several
                    ' entries have that name, the last one wins.
                    If aFields(1) = "Stateexcisetax" Then
                        stateexcisetax = aFields(2)
                    End If

                Next
            Else
                stateexcisetax = "$0.00"
            End If

        Else
            stateexcisetax = "$0.00"
        End If

        If Not txt_Other.Text = "" Then
            ' This fills one arrStringOther slot per CR-separated line. arrStringOther must have
            ' at least that many slots, and index must be among them for the step below.
            For j As Integer = 0 To txt_Other.Text.Split(CChar(vbCr)).Length - 1
                arrStringOther(j) = txt_Other.Lines(j)

            Next

        End If
        ' This rebuilds the selected stored line without its Stateexcisetax entry, keeping only
        ' the first three fields of each other entry in their order. For example,
        ' "a\X\1#b\Stateexcisetax\$5.00#c\Y\2" becomes "a\X\1#c\Y\2". txt_Other itself is left
        ' unchanged.
        If arrStringOther(index).IndexOf("\") <> -1 Then
            Dim s As String = ""
            Dim arrString() As String = arrStringOther(index).Split(CChar("#"))
            For Each sEntry As String In arrString
                Dim aFields() As String = sEntry.Split(CChar("\"))
                If Not aFields(1) = "Stateexcisetax" Then
                    s += aFields(0) & "\" & aFields(1) & "\" & aFields(2) & "#"
                End If
            Next
            ' Trim removes the "#" left after the last kept entry. If the only entry was the
            ' excise entry, the slot becomes an empty string.
            arrStringOther(index) = s.Trim("#"c)
        End If

        ' A form opened from the return while a calculation load is in progress stops here, before
        ' any grid rows are added. The parsing above still runs.
        If Not isMainForm And Worksheet.isCalcLoad Then Return
        ' Adds five blocks of five rows each, 25 rows in all. Block j holds its header, gross,
        ' rate, tax and net rows in that order.
        For j As Integer = 0 To 4

            NewRow = grdSalesTaxCalculator.AddItem
            NewRow.BeginEdit()
            NewRow.Cells.Item("Description").Value = "Sales"
            ' Each block of five rows starts with a header whose Amount holds the block number as
            ' "01" to "05". SortField keeps a block's rows together.
            NewRow.Cells.Item("Amount").Value = "0" & (j + 1)
            NewRow.Cells.Item("SortField").Value = j + 1
            NewRow = grdSalesTaxCalculator.AddItem

            NewRow.BeginEdit()
            NewRow.Cells.Item("Description").Value = "Gross Sales (Tax Included)"
            NewRow.Cells.Item("Amount").Value = "$0.00"
            NewRow.Cells.Item("SortField").Value = j + 1

            NewRow = grdSalesTaxCalculator.AddItem
            NewRow.BeginEdit()
            NewRow.Cells.Item("Description").Value = "Sales Tax Rate"
            ' Rates in this grid are plain numbers such as "0.00", with no "%" suffix, unlike the
            ' rate cells in grdGrossSales.
            NewRow.Cells.Item("Amount").Value = "0.00"
            NewRow.Cells.Item("SortField").Value = j + 1

            NewRow = grdSalesTaxCalculator.AddItem
            NewRow.BeginEdit()
            NewRow.Cells.Item("Description").Value = "Sales Tax"
            NewRow.Cells.Item("Amount").Value = "$0.00"
            NewRow.Cells.Item("SortField").Value = j + 1

            NewRow = grdSalesTaxCalculator.AddItem
            NewRow.BeginEdit()
            NewRow.Cells.Item("Description").Value = "Net Sales (Tax Excluded)"
            NewRow.Cells.Item("Amount").Value = "$0.00"
            NewRow.Cells.Item("SortField").Value = j + 1


        Next
        ' grdTotal mirrors one calculator block: a header row with no Amount, then gross, rate,
        ' tax and net.
        NewRow = grdTotal.AddItem
        NewRow.BeginEdit()
        NewRow.Cells.Item("Description").Value = "Total Sales"

        NewRow = grdTotal.AddItem
        NewRow.BeginEdit()
        NewRow.Cells.Item("Description").Value = "Gross Sales (Tax Included)"
        NewRow.Cells.Item("Amount").Value = "$0.00"

        NewRow = grdTotal.AddItem
        NewRow.BeginEdit()
        NewRow.Cells.Item("Description").Value = "Sales Tax Rate"
        ' "XX" marks a rate cell that holds no single rate in the totals grid.
        NewRow.Cells.Item("Amount").Value = "XX"

        NewRow = grdTotal.AddItem
        NewRow.BeginEdit()
        NewRow.Cells.Item("Description").Value = "Sales Tax"
        NewRow.Cells.Item("Amount").Value = "$0.00"

        NewRow = grdTotal.AddItem
        NewRow.BeginEdit()
        NewRow.Cells.Item("Description").Value = "Net Sales (Tax Excluded)"
        NewRow.Cells.Item("Amount").Value = "$0.00"

        NewRow = grdGrossSales.AddItem
        NewRow.BeginEdit()
        NewRow.Cells.Item("Description").Value = "RETAIL"
        NewRow.Cells.Item("SortField").Value = 1

        NewRow = grdGrossSales.AddItem
        NewRow.BeginEdit()
        NewRow.Cells.Item("Description").Value = "Taxable Sales & Nontaxable Sales"
        ' The Amount cell of each section header holds a letter rather than an amount: R here, F
        ' and D in the fuel rows. These match the letters in the total labels.
        NewRow.Cells.Item("Amount").Value = "R"
        NewRow.Cells.Item("SortField").Value = 1

        NewRow = grdGrossSales.AddItem
        NewRow.BeginEdit()
        NewRow.Cells.Item("Description").Value = "  Taxable Sales :"
        NewRow.Cells.Item("SortField").Value = 1

        NewRow = grdGrossSales.AddItem
        NewRow.BeginEdit()
        NewRow.Cells.Item("Description").Value = "    Retail Sales including Sales Tax (R1)"
        NewRow.Cells.Item("Amount").Value = "$0.00"
        NewRow.Cells.Item("SortField").Value = 1

        NewRow = grdGrossSales.AddItem
        NewRow.BeginEdit()
        NewRow.Cells.Item("Description").Value = "        Sales Tax Rate   "
        ' GetRate returns the rate as text and "%" is appended. Code that reads it back strips the
        ' "%" before parsing.
        NewRow.Cells.Item("Amount").Value = GetRate(Worksheet.sLocalCode, "REGULAR") & "%"
        NewRow.Cells.Item("SortField").Value = 1

        NewRow = grdGrossSales.AddItem
        NewRow.BeginEdit()
        NewRow.Cells.Item("Description").Value = "    (9). Sales Tax Due"
        NewRow.Cells.Item("Amount").Value = "$0.00"
        NewRow.Cells.Item("SortField").Value = 1

        NewRow = grdGrossSales.AddItem
        NewRow.BeginEdit()
        NewRow.Cells.Item("Description").Value = "    (12). Taxable Sales"
        NewRow.Cells.Item("Amount").Value = "$0.00"
        NewRow.Cells.Item("SortField").Value = 1

        NewRow = grdGrossSales.AddItem
        NewRow.BeginEdit()
        NewRow.Cells.Item("Description").Value = "  Nontaxable Sales :"
        NewRow.Cells.Item("SortField").Value = 1

        NewRow = grdGrossSales.AddItem
        NewRow.BeginEdit()
        NewRow.Cells.Item("Description").Value = "    (4) Sales to other Retailers"
        NewRow.Cells.Item("Amount").Value = Format(Worksheet.WorkSheetSalesTax2.txt_SALETAX_LINE_50.Value, "currency")
        NewRow.Cells.Item("SortField").Value = 1

        NewRow = grdGrossSales.AddItem
        NewRow.BeginEdit()
        NewRow.Cells.Item("Description").Value = "    (5) Nontaxable Sales of Food Products"
        NewRow.Cells.Item("Amount").Value = Format(Worksheet.WorkSheetSalesTax2.txt_SALETAX_LINE_51.Value, "currency")
        NewRow.Cells.Item("SortField").Value = 1

        NewRow = grdGrossSales.AddItem
        NewRow.BeginEdit()
        NewRow.Cells.Item("Description").Value = "    (6) Nontaxable Labor"
        NewRow.Cells.Item("Amount").Value = Format(Worksheet.WorkSheetSalesTax2.txt_SALETAX_LINE_52.Value, "currency")
        NewRow.Cells.Item("SortField").Value = 1

        NewRow = grdGrossSales.AddItem
        NewRow.BeginEdit()
        NewRow.Cells.Item("Description").Value = "    (7) Sales to the US Government"
        NewRow.Cells.Item("Amount").Value = Format(Worksheet.WorkSheetSalesTax2.txt_SALETAX_LINE_53.Value, "currency")
        NewRow.Cells.Item("SortField").Value = 1

        NewRow = grdGrossSales.AddItem
        NewRow.BeginEdit()
        NewRow.Cells.Item("Description").Value = "    (8) Sales in interstate or Foreign Commerce"
        NewRow.Cells.Item("Amount").Value = Format(Worksheet.WorkSheetSalesTax2.txt_SALETAX_LINE_54.Value, "currency")
        NewRow.Cells.Item("SortField").Value = 1

        NewRow = grdGrossSales.AddItem
        NewRow.BeginEdit()
        'change to other
        If Worksheet.cmbLocation.Visible Then
            If Not txt_Other.Text = "" Then
                ' With locations shown, the label uses the raw txt_Other line for the current
                ' location, not the stripped arrStringOther copy.
                NewRow.Cells.Item("Description").Value = "    (10) Other (" & Other2PDF(txt_Other.Lines(Worksheet.OtherIndex)) & ")"
            Else
                NewRow.Cells.Item("Description").Value = "    (10) Other"
            End If
        Else
            ' Without the location box, the whole Other text, every line included, is passed to
            ' Other2PDF.
            NewRow.Cells.Item("Description").Value = "    (10) Other (" & Other2PDF(txt_Other.Text) & ")"
        End If
        ' This guards the Double.Parse below against an unset excise value.
        If stateexcisetax Is Nothing Then
            stateexcisetax = "$0.00"
        End If
        NewRow.Cells.Item("Amount").Value = Format(Math.Round((Worksheet.WorkSheetSalesTax2.txt_SALETAX_LINE_90.Value - Double.Parse(stateexcisetax.Replace("$", "")))), "currency")

        NewRow.Cells.Item("SortField").Value = 1

        NewRow = grdGrossSales.AddItem
        NewRow.BeginEdit()
        NewRow.Cells.Item("Description").Value = "  Total Non Taxable Sales & Others"
        NewRow.Cells.Item("Amount").Value = "$0.00"
        NewRow.Cells.Item("SortField").Value = 1

        ' This blank row keeps the total row at index 16.
        NewRow = grdGrossSales.AddItem

        NewRow = grdGrossSales.AddItem
        NewRow.BeginEdit()
        NewRow.Cells.Item("Description").Value = "(1). Total (gross) Sales (R)"
        NewRow.Cells.Item("Amount").Value = "$0.00"
        NewRow.Cells.Item("SortField").Value = 1
        'MV
        If Worksheet.TabWorkSheet.TabPages.Item(5).TabVisible And Not isMainForm Then

            ' The fuel layout needs the return form and the fuel tab. In the standalone worksheet
            ' the fuel box stays enabled but starts unchecked.
            Me.chkFuelSales.Checked = True
            Me.btnGallons.Visible = True
            ' Fuel rows: 17 to 22 are MV fuel (18 the F marker, 20 the rate, 22 the net taxable).
            ' Rows 23 to 33 are diesel (24 the D marker, 27 gallons, 28 the excise rate, 29 the
            ' excise tax, 31 the rate, 33 the net taxable).
            NewRow = grdGrossSales.AddItem
            NewRow.BeginEdit()
            NewRow.Cells.Item("Description").Value = "MV FUEL"

            NewRow = grdGrossSales.AddItem
            NewRow.BeginEdit()
            NewRow.Cells.Item("Description").Value = "Motor Vehicle Fuel (MVF) Sales"
            NewRow.Cells.Item("Amount").Value = "F"

            NewRow = grdGrossSales.AddItem
            NewRow.BeginEdit()
            NewRow.Cells.Item("Description").Value = "Gross MV Fuel Sales including Sales Tax (F)"
            NewRow.Cells.Item("Amount").Value = "$0.00"


            NewRow = grdGrossSales.AddItem
            NewRow.BeginEdit()
            NewRow.Cells.Item("Description").Value = "      Sales Tax Rate"
            NewRow.Cells.Item("Amount").Value = GetRate(Worksheet.sLocalCode, "FUEL") & "%"

            NewRow = grdGrossSales.AddItem
            NewRow.BeginEdit()
            NewRow.Cells.Item("Description").Value = "  (9). Sales Tax Due"
            NewRow.Cells.Item("Amount").Value = "$0.00"

            NewRow = grdGrossSales.AddItem
            NewRow.BeginEdit()
            NewRow.Cells.Item("Description").Value = "  (12). Net MV Fuel Taxable Sales"
            NewRow.Cells.Item("Amount").Value = Format(Math.Round(Worksheet.txt_LINE_70.Value), "currency")

            NewRow = grdGrossSales.AddItem
            NewRow.BeginEdit()
            NewRow.Cells.Item("Description").Value = "DIESEL FUEL"

            NewRow = grdGrossSales.AddItem
            NewRow.BeginEdit()
            NewRow.Cells.Item("Description").Value = "Diesel Fuel Sales"
            NewRow.Cells.Item("Amount").Value = "D"


            NewRow = grdGrossSales.AddItem
            NewRow.BeginEdit()
            NewRow.Cells.Item("Description").Value = "Gross Diesel Fuel Sales including Sales Tax (D)"
            NewRow.Cells.Item("Amount").Value = "$0.00"

            NewRow = grdGrossSales.AddItem
            NewRow.BeginEdit()
            NewRow.Cells.Item("Description").Value = "Less State Excise Tax excluding from Sales Tax:"

            NewRow = grdGrossSales.AddItem
            NewRow.BeginEdit()
            NewRow.Cells.Item("Description").Value = "    Total Gallons of Diesel Fuel Sold: "
            NewRow.Cells.Item("Amount").Value = "0"


            NewRow = grdGrossSales.AddItem
            NewRow.BeginEdit()
            NewRow.Cells.Item("Description").Value = "    State Excise Tax Rate %: "
            NewRow.Cells.Item("Amount").Value = GetRate(Worksheet.sLocalCode, "EXCISE") & "%"


            NewRow = grdGrossSales.AddItem
            NewRow.BeginEdit()
            NewRow.Cells.Item("Description").Value = "    State Excise Tax (10-s): "
            ' The excise amount is parsed after removing "$" and rounded. For example, "$12.60"
            ' becomes 12.6, rounds to 13 and shows as "$13.00".
            NewRow.Cells.Item("Amount").Value = Format(Math.Round(Double.Parse(stateexcisetax.Replace("$", ""))), "currency")

            NewRow = grdGrossSales.AddItem
            NewRow.BeginEdit()
            NewRow.Cells.Item("Description").Value = "Adjusted Diesel Fuel Sales including Sales Tax (D1)"
            NewRow.Cells.Item("Amount").Value = "$0.00"

            NewRow = grdGrossSales.AddItem
            NewRow.BeginEdit()
            NewRow.Cells.Item("Description").Value = "      Sales Tax Rate"
            NewRow.Cells.Item("Amount").Value = GetRate(Worksheet.sLocalCode, "DIESEL") & "%"

            NewRow = grdGrossSales.AddItem
            NewRow.BeginEdit()
            NewRow.Cells.Item("Description").Value = "  (9). Sales Tax Due"
            NewRow.Cells.Item("Amount").Value = "$0.00"

            NewRow = grdGrossSales.AddItem
            NewRow.BeginEdit()
            NewRow.Cells.Item("Description").Value = "  (12). Net Diesel Fuel Taxable Sales"
            NewRow.Cells.Item("Amount").Value = Format(Math.Round(Worksheet.txt_LINE_15.Value), "currency")
            ' line 12 exempted
            NewRow = grdGrossSales.AddItem
            NewRow.BeginEdit()
            NewRow.Cells.Item("Description").Value = "(E) Manufacturing and Research & Development Equipment Exemption"
            NewRow.Cells.Item("Amount").Value = "$0.00"
        Else
            Me.chkFuelSales.Checked = False
            Me.btnGallons.Visible = False
            ' These 17 placeholder rows fill rows 17 to 33, the same count the fuel branch adds.
            ' The exemption row stays at index 34 and rows 35 to 37 keep their indices in both
            ' layouts, because later code reads those rows by fixed number.
            For j As Integer = 17 To 33
                NewRow = grdGrossSales.AddItem
                NewRow.BeginEdit()
                ' Placeholder rows have an empty Description and an Amount of "0". Any code that
                ' reads these rows as numbers gets zero.
                NewRow.Cells.Item("Amount").Value = "0"

            Next
            ' line 12 exempted
            NewRow = grdGrossSales.AddItem
            NewRow.BeginEdit()
            ' In this layout the exemption is labelled (D). In the fuel layout, D names diesel, so
            ' the same row is labelled (E).
            NewRow.Cells.Item("Description").Value = "(D) Manufacturing and Research & Development Equipment Exemption"
            NewRow.Cells.Item("Amount").Value = "$0.00"
        End If

        NewRow = grdGrossSales.AddItem
        NewRow.BeginEdit()
        NewRow.Cells.Item("Description").Value = "      Sales Tax Rate"
        NewRow.Cells.Item("Amount").Value = GetRate(Worksheet.sLocalCode, "EXEMPTION") & "%"

        NewRow = grdGrossSales.AddItem
        NewRow.BeginEdit()
        NewRow.Cells.Item("Description").Value = "  (9). Sales Tax Due"
        NewRow.Cells.Item("Amount").Value = "$0.00"

        NewRow = grdGrossSales.AddItem
        NewRow.BeginEdit()
        NewRow.Cells.Item("Description").Value = "  (12). Net Partial Exemption Taxable Sales"
        NewRow.Cells.Item("Amount").Value = Format(Math.Round(Worksheet.txt_LINE_72.Value), "currency")


        ' grdTotalPurchases rows are 0 header, 1 purchases, 2 use tax rate, 3 use tax and 4 total.
        ' The code at the end of this method reads and writes them by these indices.
        NewRow = grdTotalPurchases.AddItem
        NewRow.BeginEdit()
        NewRow.Cells.Item("Description").Value = "Total Purchases"
        NewRow.Cells.Item("Amount").Value = "PURCHASES"


        NewRow = grdTotalPurchases.AddItem
        NewRow.BeginEdit()
        NewRow.Cells.Item("Description").Value = "Purchases Subject to Use Tax"
        NewRow.Cells.Item("Amount").Value = Format(Worksheet.WorkSheetSalesTax2.txt_SALETAX_LINE_2.Value, "currency")


        NewRow = grdTotalPurchases.AddItem
        NewRow.BeginEdit()
        NewRow.Cells.Item("Description").Value = "Use Tax Rate"
        ' This copies the REGULAR rate text from grdGrossSales row 4, so use tax is charged at the
        ' retail rate. grdGrossSales must be filled before this line runs.
        NewRow.Cells.Item("Amount").Value = grdGrossSales.GetRow(4).Cells("Amount").Value


        NewRow = grdTotalPurchases.AddItem
        NewRow.BeginEdit()
        NewRow.Cells.Item("Description").Value = "Use Tax"
        NewRow.Cells.Item("Amount").Value = "$0.00"


        NewRow = grdTotalPurchases.AddItem
        NewRow.BeginEdit()
        NewRow.Cells.Item("Description").Value = "Total Purchases & Use Tax"
        NewRow.Cells.Item("Amount").Value = "$0.00"

        NewRow = grdTotalGrossSales.AddItem
        NewRow.BeginEdit()
        NewRow.Cells.Item("Description").Value = "TOTAL SALES"

        NewRow = grdTotalGrossSales.AddItem
        NewRow.BeginEdit()
        NewRow.Cells.Item("Description").Value = "12. Taxable Sales subject to Sales Tax"
        NewRow.Cells.Item("Amount").Value = "$0.00"

        NewRow = grdTotalGrossSales.AddItem
        NewRow.BeginEdit()
        NewRow.Cells.Item("Description").Value = "11. Nontaxable Sales & Other Deductions"
        NewRow.Cells.Item("Amount").Value = "$0.00"
        ' The total labels name the parts that exist in each layout: R+F+D+E with fuel, R+D
        ' without. Both layouts have four rows here, so the row indices match.
        If Worksheet.TabWorkSheet.TabPages.Item(5).TabVisible And Not isMainForm Then

            NewRow = grdTotalGrossSales.AddItem
            NewRow.BeginEdit()
            NewRow.Cells.Item("Description").Value = "1. Total Gross Sales (Tax excluded) (R+F+D+E)- (9)"
            NewRow.Cells.Item("Amount").Value = "$0.00"

            NewRow = grdTotalGrossSales.AddItem
            NewRow.BeginEdit()
            NewRow.Cells.Item("Description").Value = "   Sales Tax Rate"
            NewRow.Cells.Item("Amount").Value = "XX"

            NewRow = grdTotalGrossSales.AddItem
            NewRow.BeginEdit()
            NewRow.Cells.Item("Description").Value = "9. Sales Tax Due"
            NewRow.Cells.Item("Amount").Value = "$0.00"

            NewRow = grdTotalGrossSales.AddItem
            NewRow.BeginEdit()
            NewRow.Cells.Item("Description").Value = "(1). TOTAL (gross) SALES: (R+F+D+E)"
            NewRow.Cells.Item("Amount").Value = "$0.00"
        Else
            NewRow = grdTotalGrossSales.AddItem
            NewRow.BeginEdit()
            NewRow.Cells.Item("Description").Value = "1. Total Gross Sales (Tax excluded) (R+D)- (9)"
            NewRow.Cells.Item("Amount").Value = "$0.00"

            NewRow = grdTotalGrossSales.AddItem
            NewRow.BeginEdit()
            NewRow.Cells.Item("Description").Value = "   Sales Tax Rate"
            NewRow.Cells.Item("Amount").Value = "XX"
        
            NewRow = grdTotalGrossSales.AddItem
            NewRow.BeginEdit()
            NewRow.Cells.Item("Description").Value = "9. Sales Tax Due"
            NewRow.Cells.Item("Amount").Value = "$0.00"


            NewRow = grdTotalGrossSales.AddItem
            NewRow.BeginEdit()
            NewRow.Cells.Item("Description").Value = "(1). TOTAL (gross) SALES: (R+D)"
            NewRow.Cells.Item("Amount").Value = "$0.00"

        End If

        ' grdTotalSalesandUse has nine rows. The first and last share the label "Total Sales & Use
        ' Tax Due", but only the last has an Amount.
        NewRow = grdTotalSalesandUse.AddItem
        NewRow.BeginEdit()
        NewRow.Cells.Item("Description").Value = "Total Sales & Use Tax Due"
        NewRow = grdTotalSalesandUse.AddItem
        NewRow.BeginEdit()
        NewRow.Cells.Item("Description").Value = "MV Fuel Sale Tax"
        NewRow.Cells.Item("Amount").Value = "$0.00"

        NewRow = grdTotalSalesandUse.AddItem
        NewRow.BeginEdit()
        NewRow.Cells.Item("Description").Value = "Diesel Sales Tax"
        NewRow.Cells.Item("Amount").Value = "$0.00"

        NewRow = grdTotalSalesandUse.AddItem
        NewRow.BeginEdit()
        NewRow.Cells.Item("Description").Value = "Retail Taxable Sales Tax"
        NewRow.Cells.Item("Amount").Value = "$0.00"

        NewRow = grdTotalSalesandUse.AddItem
        NewRow.BeginEdit()
        NewRow.Cells.Item("Description").Value = "Partial Exemption Sales Tax"
        NewRow.Cells.Item("Amount").Value = "$0.00"
        NewRow = grdTotalSalesandUse.AddItem
        NewRow.BeginEdit()
        NewRow.Cells.Item("Description").Value = "Vending Machine - Sales Tax"
        NewRow.Cells.Item("Amount").Value = "$0.00"
        NewRow = grdTotalSalesandUse.AddItem
        NewRow.BeginEdit()
        NewRow.Cells.Item("Description").Value = "Sub Total"
        NewRow.Cells.Item("Amount").Value = "$0.00"
        NewRow = grdTotalSalesandUse.AddItem
        NewRow.BeginEdit()
        NewRow.Cells.Item("Description").Value = "Purchases Use Tax"
        NewRow.Cells.Item("Amount").Value = "$0.00"
        NewRow = grdTotalSalesandUse.AddItem
        NewRow.BeginEdit()
        NewRow.Cells.Item("Description").Value = "Total Sales & Use Tax Due"
        NewRow.Cells.Item("Amount").Value = "$0.00"
        If Not isMainForm Then


            ' The vending button is shown only when the client's tax form code contains "V". The
            ' standalone worksheet hides it earlier.
            If Worksheet.oClient.TAX_FORM.IndexOf("V") > -1 Then
                cmdVending.Visible = True
            Else
                cmdVending.Visible = False
            End If

        End If


        ' grdVending
        NewRow = grdVending1.AddItem
        NewRow.BeginEdit()
        NewRow.Cells.Item("Description").Value = "Vending Machine Food Sales"
        NewRow.Cells.Item("Amount1").Value = "100% Taxable Sales"
        NewRow.Cells.Item("Amount2").Value = "30% Taxable Sales"
        NewRow.Cells.Item("Amount3").Value = "Total"
        NewRow = grdVending1.AddItem
        NewRow.BeginEdit()
        NewRow.Cells.Item("Description").Value = "1. Gross Sales including sales tax (line 1)"
        NewRow.Cells.Item("Amount1").Value = "$0.00"
        NewRow.Cells.Item("Amount2").Value = "$0.00"
        NewRow.Cells.Item("Amount3").Value = "$0.00"

        ' VendingRate keeps the rate text exactly as GetRate returns it. The same text is quoted
        ' into the VENDINGRATE filter and parsed for the rate row below.
        VendingRate = GetRate(Worksheet.sLocalCode, "REGULAR")
        ' When no VENDINGRATE row matches the regular rate, the factor cells below stay empty.
        oRow = MainForm.oDBTools.LoadToDataRow("VENDINGRATE", "*", "TaxRate='" & VendingRate & "'")

        NewRow = grdVending1.AddItem
        NewRow.BeginEdit()
        NewRow.Cells.Item("Description").Value = "Taxable sales factor  (based on location tax rate line 4)"
        If Not oRow Is Nothing Then
            ' Both factors are shown with four decimals and a "%". For example, a stored 12.5
            ' shows as "12.5000%".
            NewRow.Cells.Item("Amount1").Value = Format(Double.Parse(oRow("100Taxable").ToString), "##,##0.0000") & "%"
            NewRow.Cells.Item("Amount2").Value = Format(Double.Parse(oRow("33Taxable").ToString), "##,##0.0000") & "%"
        End If

        NewRow.Cells.Item("Amount3").Value = ""

        NewRow = grdVending1.AddItem
        NewRow.BeginEdit()
        NewRow.Cells.Item("Description").Value = "Taxable receipts without tax (line 12)"
        NewRow.Cells.Item("Amount1").Value = "$0.00"
        NewRow.Cells.Item("Amount2").Value = "$0.00"
        NewRow.Cells.Item("Amount3").Value = "$0.00"

        NewRow = grdVending1.AddItem
        NewRow.BeginEdit()
        NewRow.Cells.Item("Description").Value = "Tax Rate %"
        ' The rate is shown with three decimals. For example, "7.25" becomes "7.250%".
        NewRow.Cells.Item("Amount1").Value = Format(Double.Parse(VendingRate), "##,##0.000") & "%"
        ' Both vending columns show the same regular rate.
        NewRow.Cells.Item("Amount2").Value = NewRow.Cells.Item("Amount1").Value
        NewRow.Cells.Item("Amount3").Value = ""


        NewRow = grdVending1.AddItem
        NewRow.BeginEdit()
        NewRow.Cells.Item("Description").Value = "Tax included in sales (line 9)"
        NewRow.Cells.Item("Amount1").Value = "$0.00"
        NewRow.Cells.Item("Amount2").Value = "$0.00"
        NewRow.Cells.Item("Amount3").Value = "$0.00"

        NewRow = grdVending1.AddItem
        NewRow.BeginEdit()
        NewRow.Cells.Item("Description").Value = "Tax exempt food sales (line 5 Section A Form 401)"
        ' The 100% taxable column has no exempt food amount, so it shows "N/A". Only the 30%
        ' column and the total start at "$0.00".
        NewRow.Cells.Item("Amount1").Value = "N/A"
        NewRow.Cells.Item("Amount2").Value = "$0.00"
        NewRow.Cells.Item("Amount3").Value = "$0.00"

        NewRow = grdVending2.AddItem
        NewRow.BeginEdit()
        NewRow.Cells.Item("Description").Value = "Vending Machine Sales of Tangible Personal Property"
        NewRow.Cells.Item("Amount").Value = "Amount"


        NewRow = grdVending2.AddItem
        NewRow.BeginEdit()
        NewRow.Cells.Item("Description").Value = "1. Gross Sales including sales tax (line1)"
        NewRow.Cells.Item("Amount").Value = "$0.00"

        NewRow = grdVending2.AddItem
        NewRow.BeginEdit()
        NewRow.Cells.Item("Description").Value = "Tax Rate %"
        ' The rate is read again from GetRate rather than from VendingRate, with the same
        ' three-decimal format as grdVending1.
        NewRow.Cells.Item("Amount").Value = Format(Double.Parse(GetRate(Worksheet.sLocalCode, "REGULAR")), "##,##0.000") & "%"


        NewRow = grdVending2.AddItem
        NewRow.BeginEdit()
        NewRow.Cells.Item("Description").Value = "Tax included in sales (line 9)"
        NewRow.Cells.Item("Amount").Value = "$0.00"


        NewRow = grdVending2.AddItem
        NewRow.BeginEdit()
        NewRow.Cells.Item("Description").Value = "Taxable receipts without tax (line 12)"
        NewRow.Cells.Item("Amount").Value = "$0.00"


        NewRow = grdVending3.AddItem
        NewRow.BeginEdit()
        NewRow.Cells.Item("Description").Value = "Vending Machine Sales of purified drinking water (?)"
        NewRow.Cells.Item("Amount").Value = "Amount"


        NewRow = grdVending3.AddItem
        NewRow.BeginEdit()
        NewRow.Cells.Item("Description").Value = "1. Gross Sales of Water (line 1)"
        NewRow.Cells.Item("Amount").Value = "$0.00"


        NewRow = grdVending3.AddItem
        NewRow.BeginEdit()
        NewRow.Cells.Item("Description").Value = "Exempt - Water (line 5)"
        NewRow.Cells.Item("Amount").Value = "$0.00"
        ' Row numbers passed here follow the grdGrossSales layout built above: 0 to 16 retail, 17
        ' to 33 fuel or placeholders, 34 to 37 partial exemption.
        CalculateGrossSales(8, 2)
        ' Row 37 is the net partial exemption taxable sales. Row 33 is net diesel in the fuel
        ' layout and a "0" placeholder otherwise.
        CalculateGrossSales(37, 33)
        ' The fuel rows at 18, 20, 24 and 29 exist with real content only in this layout.
        If Worksheet.TabWorkSheet.TabPages.Item(5).TabVisible And Not isMainForm Then

            ' Row 20 is the MV fuel rate and row 18 the F marker. In the next call, row 33 is net
            ' diesel and row 24 the D marker.
            CalculateGrossSales(20, 18)
            CalculateGrossSales(33, 24)
            'line 16
            grdGrossSales.GetRow(29).BeginEdit()
            ' Row 29 is the "State Excise Tax (10-s)" row. It is set from the value parsed out of
            ' the Other text before it is used in the calculation.
            grdGrossSales.GetRow(29).Cells.Item("Amount").Value = Format(stateexcisetax, "currency")
            ' After row 29 is rewritten, it is passed with the D marker row 24.
            CalculateGrossSales(29, 24)


        End If

        Dim dTotalTaxRate As Object
        ' Row 2 holds text such as "7.25%", copied from grdGrossSales row 4. Removing "%" leaves
        ' 7.25.
        dTotalTaxRate = Double.Parse(grdTotalPurchases.GetRow(2).Cells.Item("Amount").Value.ToString.Replace("%", ""))

        Dim dPurchases, dtotalUsetax As Object
        ' Only "$" is stripped before CDbl, which accepts thousands separators and parentheses, so
        ' "$1,234.50" reads as 1234.5 and an amount shown as "($12.00)" as -12.
        dPurchases = CDbl(grdTotalPurchases.GetRow(1).Cells.Item("Amount").Value.ToString.Replace("$", ""))
        ' The rate is a percent, so it is divided by 100. For example, 1,000.00 at 7.25 gives
        ' 72.50 use tax and 1,072.50 in total.
        dtotalUsetax = dPurchases * dTotalTaxRate / 100
        grdTotalPurchases.GetRow(1).BeginEdit()
        ' Writing the parsed value back gives the cell a consistent currency format. For example,
        ' "1000" becomes "$1,000.00".
        grdTotalPurchases.GetRow(1).Cells.Item("Amount").Value = Format(dPurchases, "currency")

        grdTotalPurchases.GetRow(3).BeginEdit()
        grdTotalPurchases.GetRow(3).Cells.Item("Amount").Value = Format(dtotalUsetax, "currency")

        grdTotalPurchases.GetRow(4).BeginEdit()
        ' The total is purchases plus use tax, formatted as currency.
        grdTotalPurchases.GetRow(4).Cells.Item("Amount").Value = Format(dtotalUsetax + dPurchases, "currency")
        Dim dMainTaxDue As Object, dMVTaxDue As Double
        ' Row 3 of grdTotalGrossSales is the "1. Total Gross Sales" line in both layouts.
        dMainTaxDue = Math.Round(CDbl(grdTotalGrossSales.GetRow(3).Cells.Item("Amount").Value.ToString.Replace("$", "")))
        ' Row 14 is the nontaxable total and row 29 the diesel excise tax in the layout above.
        If grdGrossSales.RowCount > 25 Then
            dMVTaxDue = Math.Round(CDbl(grdGrossSales.GetRow(14).Cells.Item("Amount").Value.ToString.Replace("$", "")) + CDbl(grdGrossSales.GetRow(29).Cells.Item("Amount").Value.ToString.Replace("$", "")))
        Else
            dMVTaxDue = Math.Round(CDbl(grdGrossSales.GetRow(14).Cells.Item("Amount").Value.ToString.Replace("$", "")))
        End If
        If Worksheet.TabWorkSheet.TabPages.Item(5).TabVisible And Not isMainForm Then
            grdGrossSales.GetRow(6).BeginEdit()

            grdGrossSales.GetRow(6).Cells.Item("Amount").Value = Format(Math.Round(Worksheet.WorkSheetSalesTax2.txtTotalTaxable_Line12.Value - CDbl(grdGrossSales.GetRow(22).Cells.Item("Amount").Value.ToString.Replace("$", "")) - CDbl(grdGrossSales.GetRow(33).Cells.Item("Amount").Value.ToString.Replace("$", "")) - CDbl(grdGrossSales.GetRow(37).Cells.Item("Amount").Value.ToString.Replace("$", ""))), "currency")
            CalculateGrossSales(4, 2)
        Else
            grdGrossSales.GetRow(6).BeginEdit()
            grdGrossSales.GetRow(6).Cells.Item("Amount").Value = Format(Math.Round(Worksheet.WorkSheetSalesTax2.txtTotalTaxable_Line12.Value, 0) - CDbl(grdGrossSales.GetRow(37).Cells.Item("Amount").Value.ToString.Replace("$", "")), "currency")
            CalculateGrossSales(4, 2)
        End If

        ' This runs last, after every grid has its rows.
        If isMainForm Then
            cmdClear_Click(eventSender, eventArgs)
        End If

    End Sub

End Class
