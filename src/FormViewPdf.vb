' Stand-in for the PDF viewer window: a PDF viewer control can't be had here, so the pages are
' rendered to pictures by Debian's pdftoppm (poppler-utils) and shown one under another.

''' <summary>
''' Shows the pages of the PDF file PDFFileName, with PDFFormTitle as the window title.
''' </summary>
Public Class FormViewPdf
    Inherits System.Windows.Forms.Form

    Public PDFFileName As String
    Public PDFFormTitle As String
    Private pnlPages As New FlowLayoutPanel

    Public Sub New()
        Me.Size = New Size(900, 700)
        Me.StartPosition = FormStartPosition.CenterScreen
        pnlPages.Dock = DockStyle.Fill
        pnlPages.AutoScroll = True
        pnlPages.FlowDirection = FlowDirection.TopDown
        pnlPages.WrapContents = False
        pnlPages.BackColor = Color.Gray
        Me.Controls.Add(pnlPages)
    End Sub

    ''' <summary>
    ''' Renders the file's pages anew, then shows the window until it is closed.
    ''' </summary>
    Public Shadows Function ShowDialog() As DialogResult
        Dim sPrefix As String = Path.Combine(Path.GetTempPath(), "FormViewPdf" & Process.GetCurrentProcess().Id)
        ' pdftoppm is not under MONO_IOMAP, so the path gets forward slashes.
        Dim oRender As New ProcessStartInfo("pdftoppm", "-r 96 -png """ & PDFFileName.Replace("\", "/") & """ """ & sPrefix & """")
        oRender.UseShellExecute = False
        Process.Start(oRender).WaitForExit()

        Me.Text = PDFFormTitle
        ' The pages shown last time are let go. pdftoppm numbers the pages with leading zeros, so
        ' name order is page order.
        Do While pnlPages.Controls.Count > 0
            CType(pnlPages.Controls(0), PictureBox).Image.Dispose()
            pnlPages.Controls(0).Dispose()
        Loop
        For Each sPage As String In Directory.GetFiles(Path.GetTempPath(), Path.GetFileName(sPrefix) & "-*.png").OrderBy(Function(s) s)
            Dim picPage As New PictureBox
            picPage.SizeMode = PictureBoxSizeMode.AutoSize
            Using imgPage As Image = Image.FromFile(sPage)
                picPage.Image = New Bitmap(imgPage)
            End Using
            pnlPages.Controls.Add(picPage)
            File.Delete(sPage)
        Next
        Return MyBase.ShowDialog()
    End Function

End Class
