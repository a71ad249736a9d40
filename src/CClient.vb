''' <summary>
''' One client, as its CLIENT row holds it.
''' </summary>
Public Class CClient
    Public CLIENT_ID As String
    Public TAX_FORM As String
    Public IS_SINGLE As String
    Public FILING_TYPE As String

    Public Sub New(ByVal oRow As DataRow)
        CLIENT_ID = oRow("CLIENT_ID") & ""
        TAX_FORM = oRow("TAX_FORM") & ""
        IS_SINGLE = oRow("IS_SINGLE") & ""
        FILING_TYPE = oRow("FILING_TYPE") & ""
    End Sub
End Class

''' <summary>
''' The clients of the data file. Taking a client by its id makes it the current one.
''' </summary>
Public Class CClients
    Private ReadOnly oDBTools As CDBTools
    Public CurrentClientID As String

    Public Sub New(ByVal DBTools As CDBTools)
        oDBTools = DBTools
    End Sub

    Default Public ReadOnly Property Item(ByVal ClientID As Object) As CClient
        Get
            Dim oRow As DataRow = oDBTools.LoadToDataRow("CLIENT", "*", "CLIENT_ID=@p0", ClientID)
            If oRow Is Nothing Then Return Nothing
            CurrentClientID = oRow("CLIENT_ID") & ""
            Return New CClient(oRow)
        End Get
    End Property
End Class
