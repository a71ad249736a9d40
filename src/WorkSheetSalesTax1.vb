''' <summary>
''' The part of the Total Sales tab for the periods not split on April 1: the rounding box and the
''' last period's sales lines (groups 1 and 2, filled by the worksheet through SALETAX).
''' </summary>
Public Class WorkSheetSalesTax1

    Public Sub ShowLastPeriod(ByVal bShow As Boolean)
        UIGBLastPeriodSaleTax1.Visible = bShow
        UIGBLastPeriodSaleTax2.Visible = bShow
    End Sub

End Class
