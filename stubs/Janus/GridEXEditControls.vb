' Stand-in for the Janus GridEX edit controls (a commercial library that can't be had): text, number
' and mask boxes on System.Windows.Forms, and a drop-down list whose list is a GridEX.
Imports System.Globalization
Imports Janus.Windows.GridEX

Namespace Janus.Windows.GridEX.EditControls

    ''' <summary>
    ''' Each control wraps a System.Windows.Forms control and maps the library-style settings onto
    ''' it, and EditBox's shared AlignOf/AlignmentOf pair also serves MultiColumnCombo's inner text
    ''' box. NumericEditBox keeps no number of its own and parses Text again on every read of Value.
    ''' MultiColumnCombo joins a TextBox, a Button and a GridEX that is placed in a
    ''' ToolStripDropDown built on the first button click. Every path that changes the choice ends
    ''' in SetVal, which stores the value and raises ValueChanged only when the value differs. The
    ''' settingText flag stops the text box's own TextChanged from looking the row up a second time
    ''' while Value writes the text.
    ''' </summary>
    Public Enum EditButtonStyle
        NoButton
        Custom
        DropDown
    End Enum

    Public Class EditControlStyle
        Public Property ButtonAppearance As ButtonAppearance
    End Class

    ''' <summary>A text box.</summary>
    Public Class EditBox
        Inherits TextBox

        Private border As Global.Janus.Windows.GridEX.BorderStyle
        Public Shadows Property BorderStyle As Global.Janus.Windows.GridEX.BorderStyle
            Get
                Return border
            End Get
            Set(ByVal value As Global.Janus.Windows.GridEX.BorderStyle)
                border = value
                MyBase.BorderStyle = If(value = Global.Janus.Windows.GridEX.BorderStyle.None, System.Windows.Forms.BorderStyle.None, System.Windows.Forms.BorderStyle.Fixed3D)
            End Set
        End Property

        Public Property TextAlignment As TextAlignment
            Get
                Return AlignmentOf(TextAlign)
            End Get
            Set(ByVal value As TextAlignment)
                TextAlign = AlignOf(value)
            End Set
        End Property

        Public Property ButtonImage As Image
        Public Property ButtonStyle As EditButtonStyle
        Public ReadOnly Property ControlStyle As New EditControlStyle
        Public Property VisualStyle As VisualStyle

        Friend Shared Function AlignOf(ByVal a As TextAlignment) As HorizontalAlignment
            Return If(a = TextAlignment.Far, HorizontalAlignment.Right, If(a = TextAlignment.Center, HorizontalAlignment.Center, HorizontalAlignment.Left))
        End Function

        Friend Shared Function AlignmentOf(ByVal a As HorizontalAlignment) As TextAlignment
            Return If(a = HorizontalAlignment.Right, TextAlignment.Far, If(a = HorizontalAlignment.Center, TextAlignment.Center, TextAlignment.Near))
        End Function
    End Class

    ''' <summary>A box for a number: Value is the number in Text (0 when empty); "$", thousands
    ''' separators and parentheses for a negative are read. Keys other than those of a number are
    ''' refused.</summary>
    Public Class NumericEditBox
        Inherits TextBox

        ''' <summary>A new box holds 0, as a value that was never set.</summary>
        Public Sub New()
            TextAlign = HorizontalAlignment.Right
            Text = "0"
        End Sub

        Public Property Value As Object
            Get
                Dim d As Decimal
                If Decimal.TryParse(Text.Replace("$", ""), NumberStyles.Any, CultureInfo.CurrentCulture, d) Then Return d
                Return 0D
            End Get
            Set(ByVal value As Object)
                If value Is Nothing OrElse IsDBNull(value) Then
                    Text = ""
                ElseIf IsNumeric(value) AndAlso DecimalDigits >= 0 Then
                    Text = CDec(value).ToString("F" & DecimalDigits, CultureInfo.CurrentCulture)
                Else
                    Text = CStr(value)
                End If
            End Set
        End Property

        ''' <summary>Digits shown after the point when Value is set; -1 shows the number as it is.</summary>
        Public Property DecimalDigits As Integer = -1
        Public Property EditMode As NumericEditMode
        Public Property ValueType As NumericEditValueType
        Public Property AllowParentheses As TriState
        Public Property VisualStyle As VisualStyle

        Protected Overrides Sub OnKeyPress(ByVal e As KeyPressEventArgs)
            If Not Char.IsControl(e.KeyChar) AndAlso Not Char.IsDigit(e.KeyChar) AndAlso "-.,$()".IndexOf(e.KeyChar) < 0 Then e.Handled = True
            MyBase.OnKeyPress(e)
        End Sub
    End Class

    ''' <summary>A box with an input mask (MaskedTextBox syntax, e.g. 00/00/0000). Text is "" while
    ''' nothing has been typed, and leaves out the mask's literals when IncludeLiterals is False.</summary>
    Public Class MaskedEditBox
        Inherits MaskedTextBox

        Public Overrides Property Text As String
            Get
                If MaskedTextProvider IsNot Nothing AndAlso MaskedTextProvider.AssignedEditPositionCount = 0 Then Return ""
                Return MyBase.Text
            End Get
            Set(ByVal value As String)
                MyBase.Text = value
            End Set
        End Property

        Public Property IncludeLiterals As Boolean
            Get
                Return TextMaskFormat = MaskFormat.IncludeLiterals
            End Get
            Set(ByVal value As Boolean)
                TextMaskFormat = If(value, MaskFormat.IncludeLiterals, MaskFormat.ExcludePromptAndLiterals)
            End Set
        End Property

        Public Property VisualStyle As VisualStyle
    End Class

    ''' <summary>
    ''' A box with a drop-down list of rows: DropDownList is the GridEX that holds them (the code
    ''' binds it). Choosing a row sets Value to its ValueMember cell and Text to its DisplayMember
    ''' cell; typing a DisplayMember text selects that row.
    ''' </summary>
    <System.ComponentModel.DesignerCategory("Code")>
    Public Class MultiColumnCombo
        Inherits Control
        Implements ISupportInitialize

        Private WithEvents box As New TextBox
        Private WithEvents btn As New Button
        Private WithEvents grid As New GridEX
        Private drop As ToolStripDropDown
        Private host As ToolStripControlHost
        Private currentValue As Object
        Private settingText As Boolean

        Public Event ValueChanged As EventHandler

        Public Sub New()
            btn.Dock = DockStyle.Right
            btn.Width = 18
            btn.TabStop = False
            box.Dock = DockStyle.Fill
            Controls.Add(btn)
            Controls.Add(box)
            box.BringToFront()
            Size = New Size(120, 21)
            grid.AllowEdit = InheritableBoolean.False
        End Sub

        Public ReadOnly Property DropDownList As GridEX
            Get
                Return grid
            End Get
        End Property

        Public Property DesignTimeLayout As GridEXLayout
            Get
                Return grid.DesignTimeLayout
            End Get
            Set(ByVal value As GridEXLayout)
                grid.DesignTimeLayout = value
            End Set
        End Property

        Public Property ValueMember As String = ""
        Public Property DisplayMember As String = ""
        Public Property VisualStyle As VisualStyle

        Public Property TextAlignment As TextAlignment
            Get
                Return EditBox.AlignmentOf(box.TextAlign)
            End Get
            Set(ByVal value As TextAlignment)
                box.TextAlign = EditBox.AlignOf(value)
            End Set
        End Property

        Public Overrides Property Text As String
            Get
                Return box.Text
            End Get
            Set(ByVal value As String)
                box.Text = value
            End Set
        End Property

        ''' <summary>The value of the chosen row; setting it shows that row's DisplayMember.</summary>
        Public Property Value As Object
            Get
                Return currentValue
            End Get
            Set(ByVal value As Object)
                Dim r As GridEXRow = FindRow(ValueMember, value)
                settingText = True
                box.Text = If(r Is Nothing, Convert.ToString(value), Convert.ToString(r.Cells(DisplayMember).Value))
                settingText = False
                SetVal(value)
            End Set
        End Property

        Public Property SelectedIndex As Integer
            Get
                Dim r As GridEXRow = FindRow(ValueMember, currentValue)
                Return If(r Is Nothing, -1, r.Position)
            End Get
            Set(ByVal value As Integer)
                Me.Value = If(value < 0, Nothing, grid.GetRow(value).Cells(ValueMember).Value)
            End Set
        End Property

        ''' <summary>The data row of the chosen row (a DataRow), or Nothing.</summary>
        Public Property SelectedItem As Object
            Get
                Dim r As GridEXRow = FindRow(ValueMember, currentValue)
                Return If(r Is Nothing, Nothing, r.DataRow)
            End Get
            Set(ByVal value As Object)
                Me.Value = If(value Is Nothing, Nothing, CType(value, DataRow)(ValueMember))
            End Set
        End Property

        Private Function FindRow(ByVal member As String, ByVal v As Object) As GridEXRow
            If v Is Nothing OrElse member = "" Then Return Nothing
            For Each r As GridEXRow In grid.GetRows()
                If Convert.ToString(r.Cells(member).Value) = Convert.ToString(v) Then Return r
            Next
            Return Nothing
        End Function

        Private Sub SetVal(ByVal v As Object)
            If Object.Equals(v, currentValue) Then Exit Sub
            currentValue = v
            RaiseEvent ValueChanged(Me, EventArgs.Empty)
        End Sub

        Private Sub box_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles box.TextChanged
            OnTextChanged(e)
            If settingText Then Exit Sub
            Dim r As GridEXRow = FindRow(DisplayMember, box.Text)
            SetVal(If(r Is Nothing, Nothing, r.Cells(ValueMember).Value))
        End Sub

        Private Sub btn_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btn.Click
            If drop Is Nothing Then
                host = New ToolStripControlHost(grid) With {.AutoSize = False, .Margin = Padding.Empty, .Padding = Padding.Empty}
                drop = New ToolStripDropDown With {.Padding = Padding.Empty}
                drop.Items.Add(host)
            End If
            host.Size = New Size(Math.Max(Width, 250), 200)
            drop.Show(Me, New Point(0, Height))
        End Sub

        Private Sub btn_Paint(ByVal sender As Object, ByVal e As PaintEventArgs) Handles btn.Paint
            ControlPaint.DrawComboButton(e.Graphics, btn.ClientRectangle, ButtonState.Normal)
        End Sub

        Private Sub grid_Click(ByVal sender As Object, ByVal e As EventArgs) Handles grid.Click
            If grid.Row < 0 Then Exit Sub
            Value = grid.GetRow().Cells(ValueMember).Value
            drop.Close()
            box.Focus()
        End Sub

        Public Shadows Function Focus() As Boolean
            Return box.Focus()
        End Function

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace
