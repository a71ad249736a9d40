''' <summary>
''' The program's data access: runs Access SQL through the Jet stand-in, and reads and writes the
''' controls named txt_TABLE_COLUMN, msk_TABLE_COLUMN and chk_TABLE_COLUMN of a container.
''' </summary>
Public Class CDBTools
    Public ReadOnly Connection As Jet.JetConnection
    Private ReadOnly oTables As New Dictionary(Of String, CTable)

    ''' <summary>
    ''' A missing data file is created from the SQL scripts of the Data folder, in name order.
    ''' </summary>
    Public Sub New(ByVal DataFile As String)
        Dim bNew As Boolean = Not File.Exists(DataFile)
        Connection = New Jet.JetConnection(DataFile)
        If bNew Then
            Dim aScripts() As String = Directory.GetFiles(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Data"), "*.sql")
            Array.Sort(aScripts)
            For Each sScript As String In aScripts
                Dim oCommand As New Mono.Data.Sqlite.SqliteCommand(File.ReadAllText(sScript), Connection.Sqlite)
                oCommand.ExecuteNonQuery()
            Next
        End If
    End Sub

#Region "SQL"
    ''' <summary>aValues are the values of the parameters @p0, @p1, ... that sWhere names.</summary>
    Public Function LoadToDataset(ByVal sFrom As String, ByVal sFields As String, ByVal sWhere As String, ByVal ParamArray aValues() As Object) As DataSet
        Dim ds As New DataSet
        Dim sSQL As String = "select " & IIf(sFields.Trim = "", "*", sFields) & " from " & sFrom
        If sWhere.Trim <> "" Then sSQL &= " where " & sWhere
        Dim oCommand As New Jet.JetCommand(sSQL, Connection)
        For i As Integer = 0 To aValues.Length - 1
            oCommand.Parameters.AddWithValue("@p" & i, aValues(i))
        Next
        ' The table is named for what it is taken from, so a grid can bind to ds by "COUNTY".
        Call New Jet.JetDataAdapter(oCommand).Fill(ds.Tables.Add(sFrom))
        Return ds
    End Function

    Public Function LoadToDataRow(ByVal sFrom As String, ByVal sFields As String, ByVal sWhere As String, ByVal ParamArray aValues() As Object) As DataRow
        Dim dt As DataTable = LoadToDataset(sFrom, sFields, sWhere, aValues).Tables(0)
        If dt.Rows.Count = 0 Then Return Nothing
        Return dt.Rows(0)
    End Function

    Public Sub UpdateSQL(ByVal sSQL As String)
        Call New Jet.JetCommand(sSQL, Connection).ExecuteNonQuery()
    End Sub

    Public Sub InsertSQL(ByVal sSQL As String)
        UpdateSQL(sSQL)
    End Sub

    Public Function GetMaxID(ByVal sTable As String, ByVal sColumn As String) As String
        Return New Jet.JetCommand("select max(" & sColumn & ") from " & sTable, Connection).ExecuteScalar() & ""
    End Function
#End Region

#Region "Binding by name"
    ''' <summary>
    ''' One CTable for each container and table, made on first use and kept while the container
    ''' holds the same controls, so the values read by SelectData stay for HasChange, InsertData
    ''' and UpdateData.
    ''' </summary>
    Public Function Tables(ByVal oContainer As Control, ByVal sTable As String) As CTable
        Dim sKey As String = oContainer.GetHashCode() & "|" & sTable.ToUpper
        If Not oTables.ContainsKey(sKey) OrElse Not oTables(sKey).HasControls(CControlFunctions.GetBoundControls(oContainer, sTable)) Then
            Dim aColumns As New List(Of String)
            For Each oRow As DataRow In LoadToDataset("pragma_table_info('" & sTable & "')", "name", "").Tables(0).Rows
                aColumns.Add(oRow("name").ToString)
            Next
            oTables(sKey) = New CTable(oContainer, sTable, aColumns)
        End If
        Return oTables(sKey)
    End Function

    ''' <summary>
    ''' Reads the first row that sWhere selects into the table's fields and controls; with no row,
    ''' both are emptied.
    ''' </summary>
    Public Sub SelectData(ByVal oContainer As Control, ByVal sTable As String, ByVal sWhere As String, ByVal ParamArray aValues() As Object)
        Dim oTable As CTable = Tables(oContainer, sTable)
        Dim oRow As DataRow = LoadToDataRow(sTable, "*", sWhere, aValues)
        For Each oField As CTable.CField In oTable.Fields
            oField.Load(If(oRow Is Nothing, "", oRow(oField.Name) & ""))
        Next
    End Sub

    Public Sub InsertData(ByVal oContainer As Control, ByVal sTable As String)
        Dim aFields As New List(Of CTable.CField)
        For Each oField As CTable.CField In Tables(oContainer, sTable).Fields
            oField.ReadControl()
            If oField.FieldValue <> "" Then aFields.Add(oField)
        Next
        RunWithValues("insert into " & sTable & " (" & String.Join(",", aFields.Select(Function(f) "[" & f.Name & "]")) & ") values (" & String.Join(",", aFields.Select(Function(f, i) "@p" & i)) & ")", aFields)
    End Sub

    Private Sub RunWithValues(ByVal sSQL As String, ByVal aFields As List(Of CTable.CField))
        Dim oCommand As New Jet.JetCommand(sSQL, Connection)
        For i As Integer = 0 To aFields.Count - 1
            oCommand.Parameters.AddWithValue("@p" & i, IIf(aFields(i).FieldValue = "", DBNull.Value, aFields(i).FieldValue))
        Next
        oCommand.ExecuteNonQuery()
    End Sub

    ''' <summary>
    ''' Writes the fields that have a control, and those the code has set, to the rows of sWhere.
    ''' </summary>
    Public Sub UpdateData(ByVal oContainer As Control, ByVal sTable As String, ByVal sWhere As String)
        Dim aFields As List(Of CTable.CField) = Tables(oContainer, sTable).Fields.FindAll(Function(f) f.ReadControl())
        If aFields.Count = 0 Then Exit Sub
        RunWithValues("update " & sTable & " set " & String.Join(",", aFields.Select(Function(f, i) "[" & f.Name & "]=@p" & i)) & " where " & sWhere, aFields)
    End Sub

    ''' <summary>True when a control shows another value than the one last read or written.</summary>
    Public Function HasChange(ByVal oContainer As Control, ByVal sTable As String) As Boolean
        For Each oField As CTable.CField In Tables(oContainer, sTable).Fields
            If oField.Control IsNot Nothing AndAlso Not CControlFunctions.SameValue(oField.FieldValue, CControlFunctions.GetValue(oField.Control)) Then Return True
        Next
        Return False
    End Function
#End Region

End Class
