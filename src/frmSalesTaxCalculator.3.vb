Partial Public Class frmSalesTaxCalculator
    Inherits System.Windows.Forms.Form

    Private stateexcisetax As String
    Private VendingRate As String
    Public fuelPuchased As Boolean

    Private Sub Calculate(ByVal iRow As Integer, ByVal iFirstRow As Integer)
        Throw New NotImplementedException("issue 7")
    End Sub

    Private Sub CalculateGrossSales(ByVal iRow As Integer, ByVal iFirstRow As Integer)
        Throw New NotImplementedException("issue 7")
    End Sub

    Private Sub CalcTotalGrossSales()
        Throw New NotImplementedException("issue 7")
    End Sub

    Private Sub Cell_update(ByVal iCol As Integer, ByVal iRow As Integer)
        Throw New NotImplementedException("issue 7")
    End Sub

    Private Sub addFuel()
        Throw New NotImplementedException("issue 7")
    End Sub

    Public Sub cmdClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Throw New NotImplementedException("issue 7")
    End Sub

    Private Function Other2PDF(ByVal sOther As String) As String
        Throw New NotImplementedException("issue 7")
    End Function

End Class
