Imports Janus.Windows.GridEX.EditControls
Imports Janus.Windows.EditControls

''' <summary>
''' The sales sheet of the worksheet's Total Sales tab: the lines of the BOE-401 return, named for
''' the SALETAX and TAXRETURN columns they hold. Column A (before April 1) and column C (A + B) show
''' only for the periods split on April 1 (ShowColumnA); the rounding box then is this sheet's.
''' Lines 11 and 12 and column C are worked out here as the amounts change.
''' </summary>
Public Class WorkSheetSalesTax2
    ' Lines 1, 2, 4 to 9, 10 (90) and B1 to B5, as the columns A, B and C hold them.
    Private aColA(), aColB(), aColC() As NumericEditBox
    Private bBusy, bShowColumnA As Boolean

    Public Sub New()
        InitializeComponent()
        aColA = New NumericEditBox() {txt_SALETAX_LINE_1_A, txt_SALETAX_LINE_2_A, txt_SALETAX_LINE_50_A, txt_SALETAX_LINE_51_A, txt_SALETAX_LINE_52_A, txt_SALETAX_LINE_53_A, txt_SALETAX_LINE_54_A, txt_SALETAX_LINE_55_A, txt_SALETAX_LINE_90_A, txt_SALETAX_LINE_56_A, txt_SALETAX_LINE_62_A, txt_SALETAX_LINE_57_A, txt_SALETAX_LINE_58_A, txt_SALETAX_LINE_59_A}
        aColB = New NumericEditBox() {txt_SALETAX_LINE_1, txt_SALETAX_LINE_2, txt_SALETAX_LINE_50, txt_SALETAX_LINE_51, txt_SALETAX_LINE_52, txt_SALETAX_LINE_53, txt_SALETAX_LINE_54, txt_SALETAX_LINE_55, txt_SALETAX_LINE_90, txt_SALETAX_LINE_56, txt_SALETAX_LINE_62, txt_SALETAX_LINE_57, txt_SALETAX_LINE_58, txt_SALETAX_LINE_59}
        aColC = New NumericEditBox() {txtC_LINE_1, txtC_LINE_2, txtC_LINE_50, txtC_LINE_51, txtC_LINE_52, txtC_LINE_53, txtC_LINE_54, txtC_LINE_55, txtC_LINE_90, txt_SALETAX_LINE_56_C, txt_SALETAX_LINE_62_C, txt_SALETAX_LINE_57_C, txt_SALETAX_LINE_58_C, txt_SALETAX_LINE_59_C}
        ShowColumnA = False
    End Sub

    ''' <summary>Shows columns A and C, the "Other" box of column A and the rounding box.</summary>
    Public Property ShowColumnA() As Boolean
        Get
            Return bShowColumnA
        End Get
        Set(ByVal value As Boolean)
            bShowColumnA = value
            For Each oControl As Control In Controls
                If oControl.Tag = "A" Then oControl.Visible = value
            Next
        End Set
    End Property

    Public Sub ShowLastPeriod(ByVal bShow As Boolean)
        UIGBLastPeriodSaleTax3.Visible = bShow
        UIGBLastPeriodSaleTax4.Visible = bShow
    End Sub

    ''' <summary>Line 11: lines 4 to 10 and Section B of one column.</summary>
    Private Function NonTaxable(ByVal aCol() As NumericEditBox) As Decimal
        Dim dTotal As Decimal = 0
        For i As Integer = 2 To aCol.Length - 1
            dTotal += aCol(i).Value
        Next
        Return dTotal
    End Function

    ''' <summary>
    ''' Line 12 = line 1 + line 2 - line 11, or, with chkCalcFrom12_2_1 checked and line 12 typed,
    ''' line 1 = line 12 - line 2 + line 11 (column B); C = A + B.
    ''' </summary>
    Private Sub Amount_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txt_SALETAX_LINE_1.TextChanged, txt_SALETAX_LINE_2.TextChanged, txt_SALETAX_LINE_50.TextChanged, txt_SALETAX_LINE_51.TextChanged, txt_SALETAX_LINE_52.TextChanged, txt_SALETAX_LINE_53.TextChanged, txt_SALETAX_LINE_54.TextChanged, txt_SALETAX_LINE_55.TextChanged, txt_SALETAX_LINE_90.TextChanged, txt_SALETAX_LINE_56.TextChanged, txt_SALETAX_LINE_62.TextChanged, txt_SALETAX_LINE_57.TextChanged, txt_SALETAX_LINE_58.TextChanged, txt_SALETAX_LINE_59.TextChanged, txtTotalTaxable_Line12.TextChanged, _
            txt_SALETAX_LINE_1_A.TextChanged, txt_SALETAX_LINE_2_A.TextChanged, txt_SALETAX_LINE_50_A.TextChanged, txt_SALETAX_LINE_51_A.TextChanged, txt_SALETAX_LINE_52_A.TextChanged, txt_SALETAX_LINE_53_A.TextChanged, txt_SALETAX_LINE_54_A.TextChanged, txt_SALETAX_LINE_55_A.TextChanged, txt_SALETAX_LINE_90_A.TextChanged, txt_SALETAX_LINE_56_A.TextChanged, txt_SALETAX_LINE_62_A.TextChanged, txt_SALETAX_LINE_57_A.TextChanged, txt_SALETAX_LINE_58_A.TextChanged, txt_SALETAX_LINE_59_A.TextChanged
        If bBusy Or aColC Is Nothing Then Exit Sub
        bBusy = True
        txtTotalNonTax_line11.Value = NonTaxable(aColB)
        If sender Is txtTotalTaxable_Line12 Then
            If chkCalcFrom12_2_1.Checked Then txt_SALETAX_LINE_1.Value = txtTotalTaxable_Line12.Value - txt_SALETAX_LINE_2.Value + txtTotalNonTax_line11.Value
        Else
            txtTotalTaxable_Line12.Value = txt_SALETAX_LINE_1.Value + txt_SALETAX_LINE_2.Value - txtTotalNonTax_line11.Value
        End If
        txtNonTax11_A.Value = NonTaxable(aColA)
        txtTaxable12_A.Value = txt_SALETAX_LINE_1_A.Value + txt_SALETAX_LINE_2_A.Value - txtNonTax11_A.Value
        For i As Integer = 0 To aColC.Length - 1
            aColC(i).Value = aColA(i).Value + aColB(i).Value
        Next
        txtNonTax11_C.Value = txtNonTax11_A.Value + txtTotalNonTax_line11.Value
        txtTaxable12_C.Value = txtTaxable12_A.Value + txtTotalTaxable_Line12.Value
        bBusy = False
    End Sub

#Region "Layout helpers (the sheets and AddFuelSeller)"
    Friend Shared Function NewAmount(ByVal sName As String, ByVal x As Integer, ByVal y As Integer, Optional ByVal bReadOnly As Boolean = False) As NumericEditBox
        Return New NumericEditBox With {.Name = sName, .Location = New Point(x, y), .Size = New Size(85, 20), .DecimalDigits = 2, .ReadOnly = bReadOnly, .TabStop = Not bReadOnly}
    End Function

    Friend Shared Function NewLabel(ByVal sText As String, ByVal x As Integer, ByVal y As Integer, ByVal iWidth As Integer, Optional ByVal sTag As String = Nothing) As Label
        Return New Label With {.Text = sText, .Location = New Point(x, y + 3), .Size = New Size(iWidth, 15), .Tag = sTag}
    End Function

    Private Shared Sub ColumnA(ByVal ParamArray aControls() As Control)
        For Each oControl As Control In aControls
            oControl.Tag = "A"
        Next
    End Sub

    ''' <summary>
    ''' Read-only boxes of the last period, one a row, each given as "caption|SALETAX column".
    ''' </summary>
    Friend Shared Sub FillLastPeriodGroup(ByVal oGroup As UIGroupBox, ByVal ParamArray aLines() As String)
        For i As Integer = 0 To aLines.Length - 1
            Dim aParts() As String = aLines(i).Split("|"c)
            oGroup.Controls.Add(NewLabel(aParts(0), 6, 18 + i * 21, 32))
            Dim oBox As NumericEditBox = NewAmount("txt_SALETAX_" & aParts(1), 40, 18 + i * 21, True)
            oBox.Width = 97
            oGroup.Controls.Add(oBox)
        Next
    End Sub
#End Region

End Class
