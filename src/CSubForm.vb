''' <summary>
''' Plain holder of three public strings, each Nothing until assigned.
''' </summary>
Public Class CSubForm

    Public FileName As String
    Public SubFormID As String
    Public SubFormName As String

End Class
