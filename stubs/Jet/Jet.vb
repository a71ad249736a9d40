' Stand-in for the Microsoft Jet OLE DB provider (an Access .mdb opened through OleDb), which
' can't be had here. It runs the program's Access SQL on a SQLite file through Mono.Data.Sqlite:
' each statement is rewritten into SQLite's dialect ([T]![C], top N, delete *, #date#, T.* of
' joined tables named T.COL); the Access functions mid, instr, len and cDate are registered, and
' iif is SQLite's own.
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

Namespace Jet

    Public Class JetConnection
        Public ReadOnly Sqlite As SqliteConnection

        Shared Sub New()
            SqliteFunction.RegisterFunction(GetType(MidFunction))
            SqliteFunction.RegisterFunction(GetType(InstrFunction))
            SqliteFunction.RegisterFunction(GetType(LenFunction))
            SqliteFunction.RegisterFunction(GetType(CDateFunction))
        End Sub

        Public Sub New(ByVal dataFile As String)
            Sqlite = New SqliteConnection("Data Source=" & dataFile)
            Sqlite.Open()
        End Sub

        Public Sub Close()
            Sqlite.Close()
        End Sub

        ''' <summary>Rewrites one Access statement into SQLite's dialect.</summary>
        Public Function Translate(ByVal sql As String) As String
            sql = Regex.Replace(sql, "\[(\w+)\]!\[(\w+)\]", "[$1].[$2]")
            sql = Regex.Replace(sql, "\bdelete\s+\*\s+from\b", "delete from", RegexOptions.IgnoreCase)
            sql = Regex.Replace(sql, "#(\d[^#']*)#", Function(m) "'" & JetDate(m.Groups(1).Value) & "'")
            Dim mTop As Match = Regex.Match(sql, "\bselect\s+(distinct\s+)?top\s+(\d+)\s+", RegexOptions.IgnoreCase)
            If mTop.Success Then
                sql = sql.Substring(0, mTop.Index) & "select " & mTop.Groups(1).Value & sql.Substring(mTop.Index + mTop.Length) & " limit " & mTop.Groups(2).Value
            End If
            Return ExpandStars(sql)
        End Function

        ''' <summary>Access names a column of "T.*" as T.COL when another joined table has the same name.</summary>
        Private Function ExpandStars(ByVal sql As String) As String
            Dim m As Match = Regex.Match(sql, "^\s*select\s+(.*?)\s+from\s", RegexOptions.IgnoreCase Or RegexOptions.Singleline)
            If Not m.Success OrElse Regex.Matches(m.Groups(1).Value, "\b\w+\.\*").Count < 2 Then Return sql
            Dim items As New List(Of KeyValuePair(Of String, String))
            For Each sItem As String In m.Groups(1).Value.Split(","c)
                Dim mStar As Match = Regex.Match(sItem.Trim, "^\[?(\w+)\]?\.\*$")
                Dim aColumns As New List(Of String)
                If mStar.Success Then
                    Using cmd As New SqliteCommand("pragma table_info([" & mStar.Groups(1).Value & "])", Sqlite)
                        Using dr As SqliteDataReader = cmd.ExecuteReader()
                            While dr.Read()
                                aColumns.Add(dr("name").ToString())
                            End While
                        End Using
                    End Using
                End If
                If aColumns.Count = 0 Then
                    items.Add(New KeyValuePair(Of String, String)("", sItem))
                Else
                    For Each sColumn As String In aColumns
                        items.Add(New KeyValuePair(Of String, String)(mStar.Groups(1).Value, sColumn))
                    Next
                End If
            Next
            Dim aList As New List(Of String)
            For Each item In items
                If item.Key = "" Then
                    aList.Add(item.Value)
                ElseIf items.FindAll(Function(x) x.Key <> "" AndAlso String.Compare(x.Value, item.Value, True) = 0).Count > 1 Then
                    aList.Add(item.Key & "." & item.Value & " as [" & item.Key & "." & item.Value & "]")
                Else
                    aList.Add(item.Key & "." & item.Value)
                End If
            Next
            Return sql.Substring(0, m.Groups(1).Index) & String.Join(", ", aList) & sql.Substring(m.Groups(1).Index + m.Groups(1).Length)
        End Function

        Friend Shared Function JetDate(ByVal value As Object) As Object
            Dim d As Date
            If value Is Nothing OrElse IsDBNull(value) Then Return DBNull.Value
            If Not Date.TryParse(value.ToString(), Globalization.CultureInfo.GetCultureInfo("en-US"), Globalization.DateTimeStyles.None, d) Then Return DBNull.Value
            Return d.ToString("yyyy-MM-dd HH:mm:ss")
        End Function
    End Class

    Public Class JetCommand
        Private ReadOnly oCommand As SqliteCommand

        Public Sub New(ByVal sql As String, ByVal connection As JetConnection)
            oCommand = New SqliteCommand(connection.Translate(sql), connection.Sqlite)
        End Sub

        Public ReadOnly Property Parameters As SqliteParameterCollection
            Get
                Return oCommand.Parameters
            End Get
        End Property

        Public Function ExecuteNonQuery() As Integer
            Return oCommand.ExecuteNonQuery()
        End Function

        Public Function ExecuteScalar() As Object
            Return oCommand.ExecuteScalar()
        End Function

        Friend ReadOnly Property Command As SqliteCommand
            Get
                Return oCommand
            End Get
        End Property
    End Class

    Public Class JetDataAdapter
        Private ReadOnly oCommand As JetCommand

        Public Sub New(ByVal sql As String, ByVal connection As JetConnection)
            oCommand = New JetCommand(sql, connection)
        End Sub

        Public Sub New(ByVal command As JetCommand)
            oCommand = command
        End Sub

        Public ReadOnly Property SelectCommand As JetCommand
            Get
                Return oCommand
            End Get
        End Property

        ''' <summary>
        ''' Unlike DbDataAdapter.Fill, this stub adds every column as Object instead of typing it
        ''' from the data. A name the table already has gets "1" appended until it is unique, where
        ''' Fill would match it to the existing column. The count returned covers all rows now in
        ''' the table, not only the rows just added.
        ''' </summary>
        Public Function Fill(ByVal table As DataTable) As Integer
            Using dr As SqliteDataReader = oCommand.Command.ExecuteReader()
                For i As Integer = 0 To dr.FieldCount - 1
                    Dim sName As String = dr.GetName(i)
                    While table.Columns.Contains(sName)
                        sName &= "1"
                    End While
                    table.Columns.Add(sName, GetType(Object))
                Next
                While dr.Read()
                    Dim aValues(dr.FieldCount - 1) As Object
                    dr.GetValues(aValues)
                    table.Rows.Add(aValues)
                End While
            End Using
            Return table.Rows.Count
        End Function

        Public Function Fill(ByVal ds As DataSet) As Integer
            ' This stub always adds a new table named Table. DbDataAdapter.Fill reuses the
            ' DataSet's existing Table, whereas here a second call fails because DataSet.Tables
            ' takes no second table of the same name.
            Dim table As New DataTable("Table")
            ds.Tables.Add(table)
            Return Fill(table)
        End Function
    End Class

#Region "Access functions"
    <SqliteFunction(Name:="mid", Arguments:=-1, FuncType:=FunctionType.Scalar)>
    Public Class MidFunction
        Inherits SqliteFunction
        Public Overrides Function Invoke(ByVal args() As Object) As Object
            If IsDBNull(args(0)) Then Return DBNull.Value
            If args.Length > 2 Then Return Mid(args(0).ToString(), CInt(args(1)), CInt(args(2)))
            Return Mid(args(0).ToString(), CInt(args(1)))
        End Function
    End Class

    <SqliteFunction(Name:="instr", Arguments:=3, FuncType:=FunctionType.Scalar)>
    Public Class InstrFunction
        Inherits SqliteFunction
        Public Overrides Function Invoke(ByVal args() As Object) As Object
            If IsDBNull(args(1)) OrElse IsDBNull(args(2)) Then Return DBNull.Value
            Return InStr(CInt(args(0)), args(1).ToString(), args(2).ToString(), CompareMethod.Text)
        End Function
    End Class

    <SqliteFunction(Name:="len", Arguments:=1, FuncType:=FunctionType.Scalar)>
    Public Class LenFunction
        Inherits SqliteFunction
        Public Overrides Function Invoke(ByVal args() As Object) As Object
            If IsDBNull(args(0)) Then Return DBNull.Value
            Return Len(args(0).ToString())
        End Function
    End Class

    <SqliteFunction(Name:="cdate", Arguments:=1, FuncType:=FunctionType.Scalar)>
    Public Class CDateFunction
        Inherits SqliteFunction
        Public Overrides Function Invoke(ByVal args() As Object) As Object
            Return JetConnection.JetDate(args(0))
        End Function
    End Class
#End Region

End Namespace
