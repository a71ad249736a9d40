' Stand-in for the Janus GridEX grid (a commercial control that can't be had), built on a
' DataGridView that it hosts. The rows are those of a DataView: of the DataSet table given to
' SetDataBinding, or of a table of its own (one Object column per layout column) for the rows
' added with AddItem. Row numbers (GetRow(i), Row, Position, RowCount) count the rows as shown,
' after sorting (RootTable.SortKeys) and filtering (RootTable.FilterCondition).
'
' LAYOUT STRING (GridEXLayout.LayoutString, kept in the forms' .resx files): one column per line,
' in the order of the grid's columns (Col and the column numbers of the code count in this order,
' hidden columns included); fields separated by "|":
'     Key|DataMember|Caption|Width|Editable|Format
'   Key         the name the code gives the column (Cells(key), RootTable.Columns(key)); any case.
'   DataMember  the column of the bound table; empty = Key.
'   Caption     the header text; may be empty.
'   Width       in pixels (a weight when ColumnAutoResize is on); 0 hides the column.
'   Editable    True or False: whether the user may edit its cells (while AllowEdit is not False).
'   Format      optional .NET format string for showing the values, e.g. c or N0 (right-aligned).
' Empty lines are skipped; missing trailing fields take their defaults (Width 100, Editable False).
' Example:  SELECT||Select|40|True
'           COUNTY_NAME||County|200|False
'           AMOUNT||Amount|100|False|N0
' A column whose bound data is Boolean shows a check box. Without a layout, SetDataBinding shows
' every column of the table.
Imports System.Globalization

Namespace Janus.Windows.GridEX

    Public Enum InheritableBoolean
        [Default]
        [True]
        [False]
    End Enum

    Public Enum TriState
        Empty
        [True]
        [False]
    End Enum

    Public Enum SortOrder
        Ascending
        Descending
    End Enum

    Public Enum ConditionOperator
        Equal
        Contains
        BeginsWith
    End Enum

    Public Enum BorderStyle
        [Default]
        None
        Flat
        FixedSingle
        Sunken
    End Enum

    Public Enum ScrollBars
        Automatic
        None
        Horizontal
        Vertical
        Both
    End Enum

    Public Enum TextAlignment
        Near
        Center
        Far
    End Enum

    Public Enum VisualStyle
        Standard
        Office2003
        Office2007
    End Enum

    Public Enum BoundMode
        Bound
        Unbound
    End Enum

    Public Enum ButtonAppearance
        Regular
        Flat
    End Enum

    Public Enum EnterKeyBehavior
        None
        NextCell
    End Enum

    Public Enum FocusStyle
        Solid
        None
    End Enum

    Public Enum GridLines
        [Default]
        None
        Horizontal
        Vertical
        Both
    End Enum

    Public Enum HideSelection
        Highlight
        HideUnfocusedRows
    End Enum

    Public Enum NewRowEnterKeyBehavior
        AddRowAndMoveToNextRow
        CurrentCellDown
    End Enum

    Public Enum NewRowPosition
        TopRow
        BottomRow
    End Enum

    Public Enum SelectionMode
        SingleSelection
        MultipleSelection
    End Enum

    Public Enum NumericEditMode
        Numeric
        [Integer]
        LeaveEmpty
        TwoColumnsFormat
    End Enum

    Public Enum NumericEditValueType
        [Decimal]
        [Double]
        [SByte]
        Int16
        Int32
        Int64
        UInt32
    End Enum

    ''' <summary>A grid's columns, as text (format at the top of this file).</summary>
    Public Class GridEXLayout
        Public Property LayoutString As String = ""
    End Class

    Public Class GridEXColumn
        Public Property Key As String = ""
        Public Property DataMember As String = ""
        Public Property Caption As String = ""
        Public Property Width As Integer = 100
        Public Property Editable As Boolean
        Public Property FormatString As String = ""
        Friend Table As GridEXTable

        Public ReadOnly Property Index As Integer
            Get
                Return Table.Columns.IndexOf(Me)
            End Get
        End Property
    End Class

    Public Class GridEXColumnCollection
        Inherits Global.Janus.Windows.Common.ItemCollection(Of GridEXColumn)

        ''' <summary>The column of this key (any case), or Nothing.</summary>
        Default Public Overloads ReadOnly Property Item(ByVal key As String) As GridEXColumn
            Get
                For Each c As GridEXColumn In Me
                    If String.Equals(c.Key, key, StringComparison.OrdinalIgnoreCase) Then Return c
                Next
                Return Nothing
            End Get
        End Property
    End Class

    Public Class GridEXSortKey
        Public Property Column As GridEXColumn
        Public Property SortOrder As SortOrder
    End Class

    ''' <summary>The sort of the rows; every change sorts them again.</summary>
    Public Class GridEXSortKeyCollection
        Inherits System.Collections.ObjectModel.Collection(Of GridEXSortKey)
        Private ReadOnly table As GridEXTable

        Friend Sub New(ByVal table As GridEXTable)
            Me.table = table
        End Sub

        Public Overloads Sub Add(ByVal column As GridEXColumn, ByVal order As SortOrder)
            Add(New GridEXSortKey With {.Column = column, .SortOrder = order})
        End Sub

        Public Overloads Sub Add(ByVal key As String)
            Add(table.Columns(key), SortOrder.Ascending)
        End Sub

        Protected Overrides Sub InsertItem(ByVal index As Integer, ByVal item As GridEXSortKey)
            MyBase.InsertItem(index, item)
            table.Grid.ApplyView()
        End Sub

        Protected Overrides Sub ClearItems()
            MyBase.ClearItems()
            table.Grid.ApplyView()
        End Sub
    End Class

    ''' <summary>Shows only the rows whose column value meets the condition.</summary>
    Public Class GridEXFilterCondition
        Public Property Column As GridEXColumn
        Public Property ConditionOperator As ConditionOperator
        Public Property Value1 As Object

        Public Sub New(ByVal column As GridEXColumn, ByVal conditionOperator As ConditionOperator, ByVal value1 As Object)
            Me.Column = column
            Me.ConditionOperator = conditionOperator
            Me.Value1 = value1
        End Sub

        ''' <summary>The DataView row filter of this condition.</summary>
        Friend Function RowFilter() As String
            Dim s As String = Convert.ToString(Value1).Replace("'", "''")
            Dim pattern As String = ""
            For Each ch As Char In s
                pattern &= If("*%[]".IndexOf(ch) >= 0, "[" & ch & "]", CStr(ch))
            Next
            Dim col As String = "Convert([" & Column.DataMember & "], 'System.String')"
            Select Case ConditionOperator
                Case ConditionOperator.Contains
                    Return col & " LIKE '%" & pattern & "%'"
                Case ConditionOperator.BeginsWith
                    Return col & " LIKE '" & pattern & "%'"
                Case Else
                    Return col & " = '" & s & "'"
            End Select
        End Function
    End Class

    Public Class GridEXTable
        Friend ReadOnly Grid As GridEX
        Private filter As GridEXFilterCondition

        Friend Sub New(ByVal grid As GridEX)
            Me.Grid = grid
            SortKeys = New GridEXSortKeyCollection(Me)
        End Sub

        Public ReadOnly Property Columns As New GridEXColumnCollection
        Public ReadOnly Property SortKeys As GridEXSortKeyCollection

        Public Property FilterCondition As GridEXFilterCondition
            Get
                Return filter
            End Get
            Set(ByVal value As GridEXFilterCondition)
                filter = value
                Grid.ApplyView()
            End Set
        End Property
    End Class

    Public Class GridEXCell
        Private ReadOnly row As GridEXRow

        Friend Sub New(ByVal row As GridEXRow, ByVal column As GridEXColumn, ByVal dataMember As String)
            Me.row = row
            Me.Column = column
            Me.DataMember = dataMember
        End Sub

        Public ReadOnly Property Column As GridEXColumn
        Friend ReadOnly Property DataMember As String

        Public Property Value As Object
            Get
                Return row.DataRow(DataMember)
            End Get
            Set(ByVal value As Object)
                row.DataRow(DataMember) = If(value Is Nothing, DBNull.Value, value)
            End Set
        End Property
    End Class

    Public Class GridEXCellCollection
        Private ReadOnly row As GridEXRow

        Friend Sub New(ByVal row As GridEXRow)
            Me.row = row
        End Sub

        ''' <summary>The cell of the column of this key (any case); a key that is no layout column
        ''' names a column of the bound table.</summary>
        Default Public ReadOnly Property Item(ByVal key As String) As GridEXCell
            Get
                Dim c As GridEXColumn = row.Grid.RootTable.Columns(key)
                Return New GridEXCell(row, c, If(c Is Nothing, key, c.DataMember))
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As GridEXCell
            Get
                Dim c As GridEXColumn = row.Grid.RootTable.Columns(index)
                Return New GridEXCell(row, c, c.DataMember)
            End Get
        End Property

        Public ReadOnly Property Count As Integer
            Get
                Return row.Grid.RootTable.Columns.Count
            End Get
        End Property
    End Class

    ''' <summary>A row of the grid; its cells read and write the data row at once.</summary>
    Public Class GridEXRow
        Friend ReadOnly Grid As GridEX
        Friend ReadOnly DataRow As DataRow

        Friend Sub New(ByVal grid As GridEX, ByVal dataRow As DataRow)
            Me.Grid = grid
            Me.DataRow = dataRow
            Cells = New GridEXCellCollection(Me)
        End Sub

        Public ReadOnly Property Cells As GridEXCellCollection

        ''' <summary>The number of the row as shown, -1 once deleted or filtered out.</summary>
        Public ReadOnly Property Position As Integer
            Get
                Return Grid.IndexOf(DataRow)
            End Get
        End Property

        ''' <summary>Cells are written at once, so an edit needs no opening.</summary>
        Public Sub BeginEdit()
        End Sub

        ''' <summary>Ends an edit the user left open in this row, so sorting sees it.</summary>
        Public Sub EndEdit()
            If DataRow.HasVersion(DataRowVersion.Proposed) Then DataRow.EndEdit()
        End Sub

        Public Sub Delete()
            DataRow.Delete()
        End Sub
    End Class

    Public Class ColumnActionEventArgs
        Inherits EventArgs

        Public Sub New(ByVal column As GridEXColumn)
            Me.Column = column
        End Sub

        Public ReadOnly Property Column As GridEXColumn
    End Class

    Public Delegate Sub ColumnActionEventHandler(ByVal sender As Object, ByVal e As ColumnActionEventArgs)

    ''' <summary>
    ''' The grid. Click, DoubleClick, KeyPress and LostFocus come from the hosted DataGridView
    ''' (KeyPress also while a cell is being edited; LostFocus when focus leaves the grid).
    ''' </summary>
    <System.ComponentModel.DesignerCategory("Code")>
    Public Class GridEX
        Inherits Control
        Implements ISupportInitialize

        Private WithEvents dgv As New DataGridView
        Private view As DataView
        Private curRow As Integer
        Private curCol As Integer
        Private allow As InheritableBoolean
        Private editValue As Object
        Private editBox As Control

        Public Event CurrentCellChanged As EventHandler
        Public Event CellUpdated As ColumnActionEventHandler

        Public Sub New()
            RootTable = New GridEXTable(Me)
            SetStyle(ControlStyles.Selectable, False)
            dgv.Dock = DockStyle.Fill
            dgv.BindingContext = New BindingContext()
            dgv.AutoGenerateColumns = False
            dgv.AllowUserToAddRows = False
            dgv.AllowUserToDeleteRows = False
            dgv.AllowUserToResizeRows = False
            dgv.RowHeadersVisible = False
            dgv.MultiSelect = False
            dgv.SelectionMode = DataGridViewSelectionMode.CellSelect
            dgv.BackgroundColor = SystemColors.Window
            dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing
            FitRows()
            Controls.Add(dgv)
        End Sub

        Public ReadOnly Property RootTable As GridEXTable

#Region " Settings "
        Private gridLayout As GridEXLayout

        ''' <summary>The columns (see the top of this file); a grid with a layout holds unbound rows
        ''' until SetDataBinding.</summary>
        Public Property DesignTimeLayout As GridEXLayout
            Get
                Return gridLayout
            End Get
            Set(ByVal value As GridEXLayout)
                gridLayout = value
                RootTable.Columns.Clear()
                Dim own As New DataTable("Rows")
                For Each line As String In (value.LayoutString & "").Split(New String() {vbCr, vbLf}, StringSplitOptions.RemoveEmptyEntries)
                    If line.Trim() = "" Then Continue For
                    Dim f() As String = (line & "|||||").Split("|"c)
                    Dim c As New GridEXColumn With {.Key = f(0).Trim(), .Table = RootTable}
                    c.DataMember = If(f(1).Trim() = "", c.Key, f(1).Trim())
                    c.Caption = f(2)
                    If f(3).Trim() <> "" Then c.Width = CInt(f(3))
                    c.Editable = f(4).Trim() <> "" AndAlso CBool(f(4).Trim())
                    c.FormatString = f(5).Trim()
                    RootTable.Columns.Add(c)
                    If Not own.Columns.Contains(c.DataMember) Then own.Columns.Add(c.DataMember, GetType(Object))
                Next
                Bind(own)
            End Set
        End Property

        ''' <summary>Whether cells can be edited: False locks every column; True or Default let the
        ''' user edit the columns that the layout marks editable.</summary>
        Public Property AllowEdit As InheritableBoolean
            Get
                Return allow
            End Get
            Set(ByVal value As InheritableBoolean)
                allow = value
                For i As Integer = 0 To dgv.Columns.Count - 1
                    dgv.Columns(i).ReadOnly = Not CanEdit(i) OrElse TypeOf dgv.Columns(i) Is DataGridViewCheckBoxColumn
                Next
            End Set
        End Property

        Private colHeaders As InheritableBoolean
        Public Property ColumnHeaders As InheritableBoolean
            Get
                Return colHeaders
            End Get
            Set(ByVal value As InheritableBoolean)
                colHeaders = value
                dgv.ColumnHeadersVisible = value <> InheritableBoolean.False
            End Set
        End Property

        Private bars As ScrollBars
        Public Property ScrollBars As ScrollBars
            Get
                Return bars
            End Get
            Set(ByVal value As ScrollBars)
                bars = value
                Dim map() As System.Windows.Forms.ScrollBars = {System.Windows.Forms.ScrollBars.Both, System.Windows.Forms.ScrollBars.None, System.Windows.Forms.ScrollBars.Horizontal, System.Windows.Forms.ScrollBars.Vertical, System.Windows.Forms.ScrollBars.Both}
                dgv.ScrollBars = map(value)
            End Set
        End Property

        Private autoResize As Boolean
        ''' <summary>Columns share the width of the grid, in proportion to their layout widths.</summary>
        Public Property ColumnAutoResize As Boolean
            Get
                Return autoResize
            End Get
            Set(ByVal value As Boolean)
                autoResize = value
                dgv.AutoSizeColumnsMode = If(value, DataGridViewAutoSizeColumnsMode.Fill, DataGridViewAutoSizeColumnsMode.None)
            End Set
        End Property

        Private border As BorderStyle
        Public Property BorderStyle As BorderStyle
            Get
                Return border
            End Get
            Set(ByVal value As BorderStyle)
                border = value
                dgv.BorderStyle = If(value = BorderStyle.None, System.Windows.Forms.BorderStyle.None, System.Windows.Forms.BorderStyle.FixedSingle)
            End Set
        End Property

        ' Settings that only style or that this grid does not offer.
        Public Property AllowChildTableGroups As Boolean
        Public Property AllowColumnDrag As Boolean
        Public ReadOnly Property AlternatingRowFormatStyle As New Global.Janus.Windows.Common.FormatStyle
        Public Property BoundMode As BoundMode
        Public Property EmptyRows As Boolean
        Public Property EnterKeyBehavior As EnterKeyBehavior
        Public Property FocusStyle As FocusStyle
        Public Property GridLines As GridLines
        Public Property GroupByBoxVisible As Boolean
        Public Property HideSelection As HideSelection
        Public Property NewRowEnterKeyBehavior As NewRowEnterKeyBehavior
        Public Property NewRowPosition As NewRowPosition
        Public Property SelectionMode As SelectionMode
        Public Property SettingsKey As String
        Public Property VisualStyle As VisualStyle

        ''' <summary>Rows and column headers as compact as the real grid's: the font's line and 4 pixels,
        ''' so a grid sized for its rows (ScrollBars None) shows them all.</summary>
        Private Sub FitRows()
            Dim h As Integer = Font.Height + 4
            dgv.RowTemplate.Height = h
            dgv.ColumnHeadersHeight = h
            For Each r As DataGridViewRow In dgv.Rows
                r.Height = h
            Next
        End Sub

        Protected Overrides Sub OnFontChanged(ByVal e As EventArgs)
            MyBase.OnFontChanged(e)
            FitRows()
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
#End Region

#Region " Data "
        ''' <summary>Shows the rows of dataSource (a DataSet, with dataMember naming its table, or a
        ''' DataTable).</summary>
        Public Sub SetDataBinding(ByVal dataSource As Object, ByVal dataMember As String)
            If TypeOf dataSource Is DataSet Then
                Bind(CType(dataSource, DataSet).Tables(dataMember))
            Else
                Bind(CType(dataSource, DataTable))
            End If
        End Sub

        Private Sub Bind(ByVal table As DataTable)
            If RootTable.Columns.Count = 0 Then
                For Each dc As DataColumn In table.Columns
                    RootTable.Columns.Add(New GridEXColumn With {.Key = dc.ColumnName, .DataMember = dc.ColumnName, .Caption = dc.ColumnName, .Editable = True, .Table = RootTable})
                Next
            End If
            view = New DataView(table)
            ApplyView()
            dgv.DataSource = Nothing
            dgv.Columns.Clear()
            For Each c As GridEXColumn In RootTable.Columns
                Dim dc As DataColumn = table.Columns(c.DataMember)
                Dim gc As DataGridViewColumn
                If dc IsNot Nothing AndAlso dc.DataType Is GetType(Boolean) Then
                    gc = New DataGridViewCheckBoxColumn()
                Else
                    gc = New DataGridViewTextBoxColumn()
                End If
                gc.Name = c.Key
                gc.DataPropertyName = c.DataMember
                gc.HeaderText = c.Caption
                gc.SortMode = DataGridViewColumnSortMode.NotSortable
                gc.Visible = c.Width > 0
                gc.Width = Math.Max(c.Width, 5)
                gc.FillWeight = Math.Max(c.Width, 1)
                If c.FormatString <> "" Then
                    gc.DefaultCellStyle.Format = c.FormatString
                    gc.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                End If
                dgv.Columns.Add(gc)
            Next
            dgv.DataSource = view
            AllowEdit = allow
            curRow = 0
        End Sub

        ''' <summary>Sorts and filters the rows as RootTable says.</summary>
        Friend Sub ApplyView()
            If view Is Nothing Then Exit Sub
            Dim sort As String = ""
            For Each k As GridEXSortKey In RootTable.SortKeys
                sort &= If(sort = "", "", ", ") & "[" & k.Column.DataMember & "]" & If(k.SortOrder = SortOrder.Descending, " DESC", "")
            Next
            view.Sort = sort
            view.RowFilter = If(RootTable.FilterCondition Is Nothing, "", RootTable.FilterCondition.RowFilter())
        End Sub

        Friend Function IndexOf(ByVal row As DataRow) As Integer
            For i As Integer = 0 To view.Count - 1
                If view(i).Row Is row Then Return i
            Next
            Return -1
        End Function

        Private Function CanEdit(ByVal col As Integer) As Boolean
            Return allow <> InheritableBoolean.False AndAlso RootTable.Columns(col).Editable
        End Function

        ''' <summary>Adds an empty row at the end and returns it.</summary>
        Public Function AddItem() As GridEXRow
            Dim r As DataRow = view.Table.NewRow()
            view.Table.Rows.Add(r)
            Return New GridEXRow(Me, r)
        End Function

        Public ReadOnly Property RowCount As Integer
            Get
                Return If(view Is Nothing, 0, view.Count)
            End Get
        End Property

        Public Function GetRow(ByVal index As Integer) As GridEXRow
            Return New GridEXRow(Me, view(index).Row)
        End Function

        ''' <summary>The current row, or Nothing when the grid has no rows.</summary>
        Public Function GetRow() As GridEXRow
            Return CurrentRow
        End Function

        Public Function GetRows() As GridEXRow()
            Dim rows(RowCount - 1) As GridEXRow
            For i As Integer = 0 To rows.Length - 1
                rows(i) = GetRow(i)
            Next
            Return rows
        End Function

        Public ReadOnly Property CurrentRow As GridEXRow
            Get
                Return If(Row < 0, Nothing, GetRow(Row))
            End Get
        End Property

        Public Function GetValue(ByVal columnKey As String) As Object
            Return CurrentRow.Cells(columnKey).Value
        End Function

        Public Sub SetValue(ByVal columnKey As String, ByVal value As Object)
            CurrentRow.Cells(columnKey).Value = value
            dgv.Invalidate()
        End Sub
#End Region

#Region " Current cell "
        ''' <summary>The number of the current row as shown; -1 when there are no rows.</summary>
        Public Property Row As Integer
            Get
                If RowCount = 0 Then Return -1
                Return Math.Min(Math.Max(curRow, 0), RowCount - 1)
            End Get
            Set(ByVal value As Integer)
                curRow = value
                ShowCurrent()
            End Set
        End Property

        ''' <summary>The number of the current column, in layout order.</summary>
        Public Property Col As Integer
            Get
                Return curCol
            End Get
            Set(ByVal value As Integer)
                curCol = value
                ShowCurrent()
            End Set
        End Property

        Public Property CurrentColumn As GridEXColumn
            Get
                Return If(curCol < RootTable.Columns.Count, RootTable.Columns(curCol), Nothing)
            End Get
            Set(ByVal value As GridEXColumn)
                Col = value.Index
            End Set
        End Property

        Public Sub MoveTo(ByVal row As GridEXRow)
            Me.Row = row.Position
        End Sub

        Public Sub MoveLast()
            Row = RowCount - 1
        End Sub

        ''' <summary>Moves the DataGridView's current cell to Row and Col when it shows them.</summary>
        Private Sub ShowCurrent()
            If curRow >= 0 AndAlso curRow < dgv.Rows.Count AndAlso curCol < dgv.Columns.Count AndAlso dgv.Columns(curCol).Visible Then
                dgv.CurrentCell = dgv(curCol, curRow)
            End If
        End Sub

        Public Shadows Function Focus() As Boolean
            Return dgv.Focus()
        End Function

        Public Overrides Sub Refresh()
            dgv.Invalidate()
            MyBase.Refresh()
        End Sub
#End Region

#Region " Events of the DataGridView "
        Private Sub dgv_CurrentCellChanged(ByVal sender As Object, ByVal e As EventArgs) Handles dgv.CurrentCellChanged
            If dgv.CurrentCell Is Nothing Then Exit Sub
            curRow = dgv.CurrentCell.RowIndex
            curCol = dgv.CurrentCell.ColumnIndex
            RaiseEvent CurrentCellChanged(Me, e)
        End Sub

        ''' <summary>A click raises Click; a click on an editable check box then turns it.</summary>
        Private Sub dgv_CellClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles dgv.CellClick
            OnClick(EventArgs.Empty)
            If e.RowIndex < 0 OrElse e.ColumnIndex < 0 OrElse e.RowIndex >= RowCount Then Exit Sub
            If TypeOf dgv.Columns(e.ColumnIndex) Is DataGridViewCheckBoxColumn AndAlso CanEdit(e.ColumnIndex) Then
                Dim cell As GridEXCell = GetRow(e.RowIndex).Cells(e.ColumnIndex)
                cell.Value = Not (TypeOf cell.Value Is Boolean AndAlso CBool(cell.Value))
                dgv.InvalidateCell(e.ColumnIndex, e.RowIndex)
                RaiseEvent CellUpdated(Me, New ColumnActionEventArgs(cell.Column))
            End If
        End Sub

        Private Sub dgv_CellDoubleClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles dgv.CellDoubleClick
            OnDoubleClick(EventArgs.Empty)
        End Sub

        Private Sub dgv_CellBeginEdit(ByVal sender As Object, ByVal e As DataGridViewCellCancelEventArgs) Handles dgv.CellBeginEdit
            editValue = dgv(e.ColumnIndex, e.RowIndex).Value
        End Sub

        ''' <summary>An edit that changed the value raises CellUpdated.</summary>
        Private Sub dgv_CellEndEdit(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles dgv.CellEndEdit
            If Not Object.Equals(editValue, dgv(e.ColumnIndex, e.RowIndex).Value) Then
                RaiseEvent CellUpdated(Me, New ColumnActionEventArgs(RootTable.Columns(e.ColumnIndex)))
            End If
        End Sub

        ''' <summary>Draws the text of a cell itself: the DataGridView leaves out the text of a row
        ''' as compact as these (see FitRows) for want of room.</summary>
        Private Sub dgv_CellPainting(ByVal sender As Object, ByVal e As DataGridViewCellPaintingEventArgs) Handles dgv.CellPainting
            If e.RowIndex < 0 OrElse e.ColumnIndex < 0 OrElse Not TypeOf dgv.Columns(e.ColumnIndex) Is DataGridViewTextBoxColumn Then Exit Sub
            If dgv.IsCurrentCellInEditMode AndAlso dgv.CurrentCellAddress = New Point(e.ColumnIndex, e.RowIndex) Then Exit Sub
            e.Paint(e.ClipBounds, e.PaintParts And Not DataGridViewPaintParts.ContentForeground)
            If (e.PaintParts And DataGridViewPaintParts.ContentForeground) <> 0 Then
                Dim flags As TextFormatFlags = TextFormatFlags.EndEllipsis Or TextFormatFlags.VerticalCenter Or TextFormatFlags.NoPrefix
                If e.CellStyle.Alignment = DataGridViewContentAlignment.MiddleRight Then flags = flags Or TextFormatFlags.Right
                Dim color As Color = If((e.State And DataGridViewElementStates.Selected) <> 0, e.CellStyle.SelectionForeColor, e.CellStyle.ForeColor)
                Dim r As New Rectangle(e.CellBounds.X, e.CellBounds.Y, e.CellBounds.Width - 3, e.CellBounds.Height - 1)
                TextRenderer.DrawText(e.Graphics, Convert.ToString(e.FormattedValue), e.CellStyle.Font, r, color, flags)
            End If
            e.Handled = True
        End Sub

        Private Sub dgv_DataError(ByVal sender As Object, ByVal e As DataGridViewDataErrorEventArgs) Handles dgv.DataError
            e.ThrowException = False
        End Sub

        Private Sub dgv_EditingControlShowing(ByVal sender As Object, ByVal e As DataGridViewEditingControlShowingEventArgs) Handles dgv.EditingControlShowing
            If editBox IsNot Nothing Then RemoveHandler editBox.KeyPress, AddressOf dgv_KeyPress
            editBox = e.Control
            AddHandler editBox.KeyPress, AddressOf dgv_KeyPress
        End Sub

        ''' <summary>Passes keys typed in the grid or in the cell being edited; a handler that sets
        ''' KeyChar to Nothing swallows the key. A key that starts the edit of a text cell is passed
        ''' once, by the cell editor that it goes on to.</summary>
        Private Sub dgv_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles dgv.KeyPress
            If sender Is dgv AndAlso Not Char.IsControl(e.KeyChar) AndAlso TypeOf dgv.CurrentCell Is DataGridViewTextBoxCell AndAlso Not dgv.CurrentCell.ReadOnly Then Exit Sub
            OnKeyPress(e)
            If e.KeyChar = ChrW(0) Then e.Handled = True
        End Sub

        ''' <summary>Focus leaving the grid (not moving into a cell editor) raises LostFocus.</summary>
        Protected Overrides Sub OnLeave(ByVal e As EventArgs)
            MyBase.OnLeave(e)
            OnLostFocus(e)
        End Sub
#End Region

    End Class

End Namespace
