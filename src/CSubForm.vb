''' <summary>
''' Plain record with public fields; each stays Nothing until assigned.
''' </summary>
Public Class CSubForm

    Public FileName As String
    Public SubFormID As String
    Public SubFormName As String

End Class
