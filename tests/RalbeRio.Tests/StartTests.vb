''' <summary>
''' Shows the shared MainForm and checks that its client list has one item per CLIENT row, with at
''' least five, and that its period list offers both January and Jan-Mar.
''' </summary>
Public Class StartTests

    <Fact>
    Public Sub MainFormListsTheSeededClientsAndPeriods()
        Dim oMainForm As RalbeRio.MainForm = StartMainForm()
        oMainForm.Show()
        Application.DoEvents()
        Dim lstClient As ListBox = oMainForm.Controls("lstClient")
        Dim lstPeriod As ListBox = oMainForm.Controls("lstPeriod")
        Dim nClients As Integer = oMainForm.oDBTools.LoadToDataset("CLIENT", "count(*)", "").Tables(0).Rows(0)(0)
        Assert.True(nClients >= 5)
        Assert.Equal(nClients, lstClient.Items.Count)
        Assert.Contains("January", lstPeriod.Items.Cast(Of DataRowView).Select(Function(r) r("PERIOD_ID").ToString))
        Assert.Contains("Jan-Mar", lstPeriod.Items.Cast(Of DataRowView).Select(Function(r) r("PERIOD_ID").ToString))
        oMainForm.Hide()
    End Sub

End Class
