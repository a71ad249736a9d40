<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' The program as its start makes it: the default MainForm over a data file made anew from
''' src/Data once for the run.
''' </summary>
Public Module TestData
    Private bStarted As Boolean

    Public Function StartMainForm() As RalbeRio.MainForm
        If Not bStarted Then
            File.Delete(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, Configuration.ConfigurationManager.AppSettings("DataFile")))
            bStarted = True
        End If
        Return RalbeRio.My.MyProject.Forms.MainForm
    End Function

    ''' <summary>Changes the data file for a test: sSQL with the values of its parameters @p0, @p1, ...</summary>
    Public Sub SetData(ByVal sSQL As String, ByVal ParamArray aValues() As Object)
        Dim oCommand As New Jet.JetCommand(sSQL, StartMainForm().oDBTools.Connection)
        For i As Integer = 0 To aValues.Length - 1
            oCommand.Parameters.AddWithValue("@p" & i, aValues(i))
        Next
        oCommand.ExecuteNonQuery()
    End Sub
End Module

Public Module PdfFields
    ''' <summary>The AcroForm fields of a saved PDF, by name.</summary>
    Public Function ReadPdfFields(ByVal sFileName As String) As Dictionary(Of String, String)
        Dim oFields As New Dictionary(Of String, String)
        Dim doc As PdfSharp.Pdf.PdfDocument = PdfSharp.Pdf.IO.PdfReader.Open(sFileName.Replace("\", "/"), PdfSharp.Pdf.IO.PdfDocumentOpenMode.Import)
        Dim aFields As PdfSharp.Pdf.PdfArray = doc.Internals.Catalog.Elements.GetDictionary("/AcroForm").Elements.GetArray("/Fields")
        For i As Integer = 0 To aFields.Elements.Count - 1
            Dim oField As PdfSharp.Pdf.PdfDictionary = aFields.Elements.GetDictionary(i)
            oFields(oField.Elements.GetString("/T")) = oField.Elements.GetString("/V")
        Next
        oFields("PageCount") = doc.PageCount
        Return oFields
    End Function
End Module

Public Module Dialogs
    ''' <summary>
    ''' Answers the next message box that opens by pressing its button sButton ("Yes", "No",
    ''' "Cancel", "OK"); the title of the box is kept in LastMessage, its message in
    ''' LastMessageText (a private field of Mono's message box).
    ''' </summary>
    Public LastMessage, LastMessageText As String

    Public Sub AnswerMessageBox(ByVal sButton As String)
        Dim oTimer As New Timer With {.Interval = 100}
        AddHandler oTimer.Tick, Sub()
                                    For Each oForm As Form In Application.OpenForms
                                        If oForm.GetType().Name = "MessageBoxForm" Then
                                            For Each oButton As Button In oForm.Controls.OfType(Of Button)()
                                                If oButton.Text.Replace("&", "") = sButton Then
                                                    oTimer.Stop()
                                                    LastMessage = oForm.Text
                                                    LastMessageText = oForm.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(oForm)
                                                    oButton.PerformClick()
                                                    Exit Sub
                                                End If
                                            Next
                                        End If
                                    Next
                                End Sub
        oTimer.Start()
    End Sub
End Module

Public Module Worksheets
    ''' <summary>Opens the worksheet of a client and period as the main window does.</summary>
    Public Function OpenWorksheet(ByVal sClientID As String, ByVal sPeriod As String) As RalbeRio.Worksheet
        Dim oMain As RalbeRio.MainForm = StartMainForm()
        Dim oWorksheet As RalbeRio.Worksheet = RalbeRio.My.MyProject.Forms.Worksheet
        oWorksheet.oClient = oMain.oClients(sClientID)
        oWorksheet.Period = sPeriod
        oWorksheet.Show()
        Application.DoEvents()
        Return oWorksheet
    End Function

    Public Sub CloseWorksheet()
        RalbeRio.My.MyProject.Forms.Worksheet.Dispose()
        RalbeRio.My.MyProject.Forms.frmSalesTaxCalculator = Nothing
        RalbeRio.Worksheet.isCalcLoad = False
    End Sub
End Module

Public Module Grids
    ''' <summary>
    ''' Clicks a cell of a grid and types a value into it as a user does, and leaves the cell; the
    ''' grid's own Click handler decides whether the cell can be edited.
    ''' </summary>
    Public Sub EditCell(ByVal oGrid As Janus.Windows.GridEX.GridEX, ByVal iRow As Integer, ByVal iCol As Integer, ByVal sValue As String)
        Dim oView As DataGridView = oGrid.Controls.OfType(Of DataGridView)().First()
        oGrid.Row = iRow
        oGrid.Col = iCol
        Raise(oGrid, "OnClick")
        oView.CurrentCell = oView(iCol, iRow)
        oView.BeginEdit(True)
        oView.EditingControl.Text = sValue
        oView.EndEdit()
    End Sub
End Module

Public Module Viewer
    ''' <summary>The PDF the next viewer showed, and its title; the viewer is closed at once.</summary>
    Public ShownPdf, ShownTitle As String

    Public Sub CloseNextPdfViewer()
        ShownPdf = ""
        Dim oTimer As New Timer With {.Interval = 100}
        AddHandler oTimer.Tick, Sub()
                                    Dim oViewer As RalbeRio.FormViewPdf = Application.OpenForms.OfType(Of RalbeRio.FormViewPdf)().FirstOrDefault(Function(f) f.Visible)
                                    If oViewer Is Nothing Then Exit Sub
                                    oTimer.Stop()
                                    ShownPdf = oViewer.PDFFileName
                                    ShownTitle = oViewer.PDFFormTitle
                                    oViewer.Close()
                                End Sub
        oTimer.Start()
    End Sub

    ''' <summary>Chooses a command of the worksheet's menus, as a click on its menu item does.</summary>
    Public Sub ChooseCommand(ByVal oWorksheet As RalbeRio.Worksheet, ByVal sKey As String)
        Dim oManager As Janus.Windows.UI.CommandBars.UICommandManager = oWorksheet.UiCommandManager
        oManager.GetType().GetMethod("OnCommandClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(oManager, {oManager.Commands(sKey)})
    End Sub
End Module

Public Module Forms
    ''' <summary>
    ''' Runs oAction on the next form of type T that is shown, from inside its dialog; the form is
    ''' closed if the action leaves it open, and a failure is kept in LastMessage.
    ''' </summary>
    Public Sub WhenShown(Of T As Form)(ByVal oAction As Action(Of T))
        Dim oTimer As New Timer With {.Interval = 200}
        AddHandler oTimer.Tick, Sub()
                                    Dim oForm As T = Application.OpenForms.OfType(Of T)().FirstOrDefault(Function(f) f.Visible)
                                    If oForm Is Nothing Then Exit Sub
                                    oTimer.Stop()
                                    Try
                                        oAction(oForm)
                                    Catch ex As Exception
                                        LastMessage = ex.ToString
                                    Finally
                                        If oForm.Visible Then oForm.Close()
                                    End Try
                                End Sub
        oTimer.Start()
    End Sub

    ''' <summary>Raises a control's event as the user's action does (OnLeave, OnClick, OnKeyPress...).</summary>
    Public Sub Raise(ByVal oControl As Control, ByVal sMethod As String, Optional ByVal e As EventArgs = Nothing)
        Dim oMethod As Reflection.MethodInfo = GetType(Control).GetMethod(sMethod, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        oMethod.Invoke(oControl, {If(e, EventArgs.Empty)})
    End Sub
End Module
