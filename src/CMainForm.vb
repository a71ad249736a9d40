''' <summary>
''' One BOE form of a client for a period. Its pages come from the SUBFORM table: the rows of the
''' form with no SCHEDULE always, and the schedules this client's return carries: Schedule A short
''' ("S") or long ("L") as Type531Form says, "B" for the B forms, "C" for clients with
''' sub-outlets (IS_SINGLE = "NO"), and "T" when the return has Schedule T entries.
''' </summary>
Public Class CMainForm
    Public MainFormID As String
    Public PeriodID As String
    Public ClientID As Integer
    ''' <summary>
    ''' "T" when the client's return for the period has Schedule T entries, else "".
    ''' </summary>
    Public FormT As String
    ''' <summary>
    ''' "M" for a multi-district client (form letter M), else "".
    ''' </summary>
    Public FormMultiDistrict As String
    Private oConnection As Jet.JetConnection
    Private sSavedFormPath As String
    Private sType531Form As String
    ''' <summary>
    ''' The client's TAX_FORM with every "V" removed; its first letter picks the form.
    ''' </summary>
    Private sTaxForm As String
    Private sIsSingle As String

    Public Sub New(ByVal Connection As Jet.JetConnection, ByVal SavedFormPath As String, ByVal ClientID As Integer, _
                   ByVal MainFormID As String, ByVal PeriodID As String, ByVal Type531Form As String)
        oConnection = Connection
        sSavedFormPath = SavedFormPath
        Me.ClientID = ClientID
        Me.MainFormID = MainFormID
        Me.PeriodID = PeriodID
        sType531Form = Type531Form

        Dim oClient As DataTable = Query("select TAX_FORM, IS_SINGLE from CLIENT where CLIENT_ID = @ClientID")
        sTaxForm = Replace(oClient.Rows(0)("TAX_FORM") & "", "V", "")
        sIsSingle = oClient.Rows(0)("IS_SINGLE") & ""
        FormMultiDistrict = IIf(sTaxForm.StartsWith("M"), "M", "")
        ' Schedule T goes with the form when it holds an amount; rows 116 and 207 hold its rates.
        FormT = IIf(Query("select SCHT.TAX_RETURN_ID from SCHT, TAXRETURN where SCHT.TAX_RETURN_ID = TAXRETURN.TAX_RETURN_ID" & _
                          " and TAXRETURN.CLIENT_ID = @ClientID and TAXRETURN.PERIOD_ID = @PeriodID" & _
                          " and ORDERID not in (116, 207) and (COLUMNA <> 0 or COLUMNB <> 0 or COLUMNC <> 0)").Rows.Count > 0, "T", "")
    End Sub

    ''' <summary>
    ''' Joins the form's page templates into one PDF in the saved-forms folder, named after the
    ''' form, client and period, and returns its path. The file is made anew on each call.
    ''' </summary>
    Public Function GroupPages() As String
        Dim oPDF As New iSED.QuickPDF2
        Dim sFileName As String = sSavedFormPath & MainFormID & "_" & ClientID & "_" & PeriodID & ".pdf"
        Directory.CreateDirectory(sSavedFormPath)
        For Each oSubForm As CSubForm In GetSubForms()
            oPDF.AddToFileList("Pages", GetPDFPath() & oSubForm.FileName)
        Next
        oPDF.MergeFileList("Pages", sFileName)
        Return sFileName
    End Function

    ''' <summary>
    ''' The form's line arithmetic: the file named after the form in the forms folder.
    ''' </summary>
    Public Function GetFormulaFilePath() As String
        Return GetPDFPath() & MainFormID & ".txt"
    End Function

    ''' <summary>
    ''' The pages of the form that this client's return carries, in page order.
    ''' </summary>
    Private Function GetSubForms() As List(Of CSubForm)
        Dim lstSubForms As New List(Of CSubForm)
        Dim oSubForm As CSubForm
        For Each oRow As DataRow In Query("select SUB_FORM_ID, SUB_FORM_NAME, FILE_NAME, SCHEDULE from SUBFORM" & _
                                          " where ID_MAIN_FORM = @MainFormID order by ORDERID").Rows
            Select Case oRow("SCHEDULE") & ""
                Case "S", "L"
                    If oRow("SCHEDULE") <> sType531Form Then Continue For
                Case "B"
                    If Not sTaxForm.StartsWith("B") Then Continue For
                Case "C"
                    If sIsSingle <> "NO" Then Continue For
                Case "T"
                    If FormT <> "T" Then Continue For
            End Select
            oSubForm = New CSubForm
            oSubForm.SubFormID = oRow("SUB_FORM_ID")
            oSubForm.SubFormName = oRow("SUB_FORM_NAME")
            oSubForm.FileName = oRow("FILE_NAME")
            lstSubForms.Add(oSubForm)
        Next
        Return lstSubForms
    End Function

    ''' <summary>
    ''' Runs a query whose values are the parameters @ClientID, @PeriodID and @MainFormID.
    ''' </summary>
    Private Function Query(ByVal sSQL As String) As DataTable
        Dim oCommand As New Jet.JetCommand(sSQL, oConnection)
        Dim oTable As New DataTable
        oCommand.Parameters.AddWithValue("@ClientID", ClientID)
        oCommand.Parameters.AddWithValue("@PeriodID", PeriodID)
        oCommand.Parameters.AddWithValue("@MainFormID", MainFormID)
        Dim oAdapter As New Jet.JetDataAdapter(oCommand)
        oAdapter.Fill(oTable)
        Return oTable
    End Function

End Class
