Imports System.Configuration

''' <summary>
''' The folders of the settings in App.config. A relative folder is taken from the program's
''' folder, and each ends in "\" because the code appends file names to it.
''' </summary>
Public Module MGeneral

    ''' <summary>
    ''' The folder for filled forms ("SavedFormPath").
    ''' </summary>
    Public Function GetSavedFormPath() As String
        Return GetFolderSetting("SavedFormPath")
    End Function

    ''' <summary>
    ''' The folder of the PDF templates, formula files and help files ("PDFPath").
    ''' </summary>
    Public Function GetPDFPath() As String
        Return GetFolderSetting("PDFPath")
    End Function

    Private Function GetFolderSetting(ByVal sKey As String) As String
        Dim sFolder As String = ConfigurationManager.AppSettings(sKey)
        If Not Path.IsPathRooted(sFolder) Then sFolder = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, sFolder)
        If Not sFolder.EndsWith("\") Then sFolder &= "\"
        Return sFolder
    End Function

End Module
