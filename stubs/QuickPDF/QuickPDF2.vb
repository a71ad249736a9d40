' Stand-in for iSED.QuickPDF2, the commercial Quick PDF library: the members the program calls
' (load a PDF, fill its AcroForm text fields by name, join files, save), written over PDFsharp.
Imports PdfSharp.Pdf
Imports PdfSharp.Pdf.IO

Namespace iSED
    Public Class QuickPDF2
        Private oDocument As PdfDocument
        Private oFileLists As New Dictionary(Of String, List(Of String))

        ''' <summary>
        ''' No key is made or checked here: nothing is locked, so nothing is unlocked.
        ''' </summary>
        Public Sub UnlockKey(ByVal LicenseKey As String)
        End Sub

        Public Sub LoadFromFile(ByVal FileName As String)
            oDocument = PdfReader.Open(FileName, PdfDocumentOpenMode.Modify)
        End Sub

        ''' <summary>
        ''' 1 asks the viewer to draw the fields from their values; 0 clears the flag.
        ''' </summary>
        Public Sub SetNeedAppearances(ByVal NewValue As Integer)
            oDocument.Internals.Catalog.Elements.GetDictionary("/AcroForm").Elements.SetBoolean("/NeedAppearances", NewValue <> 0)
        End Sub

        ''' <summary>
        ''' Sets every text field named Title (a joined file can hold a name on several pages); a
        ''' title the file lacks changes nothing. The old appearance goes, so the viewer draws the
        ''' new value.
        ''' </summary>
        Public Sub SetFormFieldValueByTitle(ByVal Title As String, ByVal NewValue As String)
            Dim oForm As PdfDictionary = oDocument.Internals.Catalog.Elements.GetDictionary("/AcroForm")
            If oForm Is Nothing Then Exit Sub
            Dim oFields As PdfArray = oForm.Elements.GetArray("/Fields")
            For i As Integer = 0 To oFields.Elements.Count - 1
                Dim oField As PdfDictionary = oFields.Elements.GetDictionary(i)
                If oField.Elements.GetString("/T") = Title Then
                    oField.Elements.SetString("/V", NewValue & "")
                    oField.Elements.Remove("/AP")
                End If
            Next
        End Sub

        Public Sub SaveToFile(ByVal FileName As String)
            oDocument.Save(FileName)
        End Sub

        Public Sub AddToFileList(ByVal ListName As String, ByVal FileName As String)
            If Not oFileLists.ContainsKey(ListName) Then oFileLists(ListName) = New List(Of String)
            oFileLists(ListName).Add(FileName)
        End Sub

        ''' <summary>
        ''' Joins the pages of the listed files, in list order, into OutputFileName. The text fields
        ''' of every page go into one form, whose values show in Helvetica.
        ''' </summary>
        Public Sub MergeFileList(ByVal ListName As String, ByVal OutputFileName As String)
            Dim oOutput As New PdfDocument
            Dim oFields As New PdfArray(oOutput)
            For Each sFile As String In oFileLists(ListName)
                Dim oInput As PdfDocument = PdfReader.Open(sFile, PdfDocumentOpenMode.Import)
                For Each oPage As PdfPage In oInput.Pages
                    Dim oNewPage As PdfPage = oOutput.AddPage(oPage)
                    Dim oAnnots As PdfArray = oNewPage.Elements.GetArray("/Annots")
                    If oAnnots IsNot Nothing Then
                        For i As Integer = 0 To oAnnots.Elements.Count - 1
                            If oAnnots.Elements.GetDictionary(i).Elements.ContainsKey("/FT") Then
                                oFields.Elements.Add(oAnnots.Elements(i))
                            End If
                        Next
                    End If
                Next
            Next
            Dim oForm As New PdfDictionary(oOutput)
            oForm.Elements("/Fields") = oFields
            oForm.Elements.SetString("/DA", "/Helv 0 Tf 0 g")
            Dim oFont As New PdfDictionary(oOutput)
            oFont.Elements.SetName("/Type", "/Font")
            oFont.Elements.SetName("/Subtype", "/Type1")
            oFont.Elements.SetName("/BaseFont", "/Helvetica")
            Dim oFonts As New PdfDictionary(oOutput)
            oFonts.Elements("/Helv") = oFont
            Dim oResources As New PdfDictionary(oOutput)
            oResources.Elements("/Font") = oFonts
            oForm.Elements("/DR") = oResources
            oOutput.Internals.AddObject(oForm)
            oOutput.Internals.Catalog.Elements("/AcroForm") = oForm.Reference
            oOutput.Save(OutputFileName)
        End Sub
    End Class
End Namespace
