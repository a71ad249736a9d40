''' <summary>
''' A fuel supplier of the return: the row FUEL_SELLER_ID when it is set, else a new row of
''' LOCATION_ID and TAX_RETURN_ID (its name and account may be filled in by the caller).
''' </summary>
Public Class AddFuelSeller
    Public FUEL_SELLER_ID As String = ""
    Public LOCATION_ID As String = ""
    Public TAX_RETURN_ID As String = ""

    Private Sub AddFuelSeller_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If FUEL_SELLER_ID <> "" Then MainForm.oDBTools.SelectData(Me, "FUELSELLER", "FUEL_SELLER_ID=@p0", FUEL_SELLER_ID)
    End Sub

    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        If FUEL_SELLER_ID <> "" Then
            ' UpdateData's own parameters hold the values, so the ID goes in as a number.
            MainForm.oDBTools.UpdateData(Me, "FUELSELLER", "FUEL_SELLER_ID=" & CLng(FUEL_SELLER_ID))
        Else
            MainForm.oDBTools.Tables(Me, "FUELSELLER")("LOCATION_ID").FieldValue = LOCATION_ID
            MainForm.oDBTools.Tables(Me, "FUELSELLER")("TAX_RETURN_ID").FieldValue = TAX_RETURN_ID
            MainForm.oDBTools.InsertData(Me, "FUELSELLER")
        End If
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

End Class
