' Stand-in for the Janus edit controls (a commercial library that can't be had): buttons, check
' boxes, radio buttons, combo boxes, group boxes and colour buttons on System.Windows.Forms.
Imports Janus.Windows.UI
Imports Janus.Windows.UI.CommandBars

Namespace Janus.Windows.EditControls

    Public Enum BackgroundStyle
        [Default]
        Panel
        ControlFill
    End Enum

    Public Enum ButtonStyle
        Button
        DropDown
    End Enum

    Public Enum ComboStyle
        Combo
        DropDownList
    End Enum

    Public Enum FrameStyle
        Frame
        None
        Top
    End Enum

    Public Enum ImageHorizontalAlignment
        Near
        Center
        Far
    End Enum

    ''' <summary>A button; one with a DropDownContextMenu drops that menu below itself when pressed,
    ''' after raising Click.</summary>
    Public Class UIButton
        Inherits Button

        Private Shared ReadOnly tips As New ToolTip
        Private look As Global.Janus.Windows.UI.Appearance
        Private icn As Icon
        Private imageAlignment As ImageHorizontalAlignment
        Private tip As String

        Public Property DropDownContextMenu As UIContextMenu

        Protected Overrides Sub OnClick(ByVal e As EventArgs)
            MyBase.OnClick(e)
            If DropDownContextMenu IsNot Nothing Then DropDownContextMenu.Show(Me, New Point(0, Height))
        End Sub

        Public Property Appearance As Global.Janus.Windows.UI.Appearance
            Get
                Return look
            End Get
            Set(ByVal value As Global.Janus.Windows.UI.Appearance)
                look = value
                FlatStyle = If(value = Global.Janus.Windows.UI.Appearance.Normal, FlatStyle.Standard, FlatStyle.Flat)
                If value = Global.Janus.Windows.UI.Appearance.FlatBorderless Then FlatAppearance.BorderSize = 0
            End Set
        End Property

        Public Property FlatBorderColor As Color
            Get
                Return FlatAppearance.BorderColor
            End Get
            Set(ByVal value As Color)
                FlatAppearance.BorderColor = value
            End Set
        End Property

        ''' <summary>Shown as the button's image.</summary>
        Public Property Icon As Icon
            Get
                Return icn
            End Get
            Set(ByVal value As Icon)
                icn = value
                Image = If(value Is Nothing, Nothing, value.ToBitmap())
            End Set
        End Property

        Public Property ImageHorizontalAlignment As ImageHorizontalAlignment
            Get
                Return imageAlignment
            End Get
            Set(ByVal value As ImageHorizontalAlignment)
                imageAlignment = value
                ImageAlign = If(value = ImageHorizontalAlignment.Near, ContentAlignment.MiddleLeft, If(value = ImageHorizontalAlignment.Far, ContentAlignment.MiddleRight, ContentAlignment.MiddleCenter))
            End Set
        End Property

        Public Property ToolTipText As String
            Get
                Return tip
            End Get
            Set(ByVal value As String)
                tip = value
                tips.SetToolTip(Me, value)
            End Set
        End Property

        ' Settings that only style.
        Public ReadOnly Property ActiveFormatStyle As New Global.Janus.Windows.Common.FormatStyle
        Public Property ButtonStyle As ButtonStyle
        Public Property HighlightActiveButton As Boolean
        Public Property Office2007ColorScheme As Office2007ColorScheme
        Public Property Office2007CustomColor As Color
        Public Property ShowFocusRectangle As Boolean
        Public Property VisualStyle As VisualStyle
    End Class

    Public Class UICheckBox
        Inherits CheckBox

        Public Property ShowFocusRectangle As Boolean
        Public Property VisualStyle As VisualStyle
    End Class

    Public Class UIRadioButton
        Inherits RadioButton

        ''' <summary>The value this button stands for when checked.</summary>
        Public Property CheckedValue As Object
        Public Property ShowFocusRectangle As Boolean
    End Class

    Public Class UIComboBoxItem
        Public Property Text As String = ""
        Public Property Value As Object
        Public Property IsSeparator As Boolean
        Public ReadOnly Property FormatStyle As New Global.Janus.Windows.Common.FormatStyle

        Public Overrides Function ToString() As String
            Return Text
        End Function
    End Class

    ''' <summary>A combo box of UIComboBoxItem; SelectedValue is the Value of the selected item.
    ''' SelectedItemChanged follows SelectedIndexChanged.</summary>
    Public Class UIComboBox
        Inherits ComboBox

        Public Event SelectedItemChanged As EventHandler

        Public Property ComboStyle As ComboStyle
            Get
                Return If(DropDownStyle = ComboBoxStyle.DropDownList, ComboStyle.DropDownList, ComboStyle.Combo)
            End Get
            Set(ByVal value As ComboStyle)
                DropDownStyle = If(value = ComboStyle.DropDownList, ComboBoxStyle.DropDownList, ComboBoxStyle.DropDown)
            End Set
        End Property

        Public Shadows Property SelectedValue As Object
            Get
                Dim it As UIComboBoxItem = TryCast(SelectedItem, UIComboBoxItem)
                Return If(it Is Nothing, Nothing, it.Value)
            End Get
            Set(ByVal value As Object)
                For i As Integer = 0 To Items.Count - 1
                    Dim it As UIComboBoxItem = TryCast(Items(i), UIComboBoxItem)
                    If it IsNot Nothing AndAlso Object.Equals(it.Value, value) Then SelectedIndex = i : Exit Property
                Next
                SelectedIndex = -1
            End Set
        End Property

        Public Property VisualStyle As VisualStyle

        ''' <summary>A pick in a drop-down list changes the text, as TextChanged tells.</summary>
        Protected Overrides Sub OnSelectedIndexChanged(ByVal e As EventArgs)
            MyBase.OnSelectedIndexChanged(e)
            RaiseEvent SelectedItemChanged(Me, e)
            If DropDownStyle = ComboBoxStyle.DropDownList Then OnTextChanged(e)
        End Sub
    End Class

    ''' <summary>A panel that draws its frame (FrameStyle) and its Text.</summary>
    Public Class UIGroupBox
        Inherits Panel
        Implements ISupportInitialize

        Private frame As FrameStyle
        Private edge As Color

        Public Sub New()
            SetStyle(ControlStyles.ResizeRedraw, True)
        End Sub

        Public Property FrameStyle As FrameStyle
            Get
                Return frame
            End Get
            Set(ByVal value As FrameStyle)
                frame = value
                Invalidate()
            End Set
        End Property

        Public Property BorderColor As Color
            Get
                Return edge
            End Get
            Set(ByVal value As Color)
                edge = value
                Invalidate()
            End Set
        End Property

        Public Property BackgroundStyle As BackgroundStyle
        Public Property VisualStyle As Global.Janus.Windows.UI.Dock.PanelVisualStyle

        Protected Overrides Sub OnTextChanged(ByVal e As EventArgs)
            MyBase.OnTextChanged(e)
            Invalidate()
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            If frame = FrameStyle.None Then Exit Sub
            Dim y As Integer = If(Text = "", 0, Font.Height \ 2)
            Using p As New Pen(If(edge.IsEmpty, SystemColors.ControlDark, edge))
                If frame = FrameStyle.Top Then
                    e.Graphics.DrawLine(p, 0, y, Width - 1, y)
                Else
                    e.Graphics.DrawRectangle(p, 0, y, Width - 1, Height - y - 1)
                End If
            End Using
            If Text <> "" Then TextRenderer.DrawText(e.Graphics, " " & Text & " ", Font, New Point(6, 0), ForeColor, BackColor)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ''' <summary>The colour choice of a UIColorButton (style settings only).</summary>
    Public Class UIColorPicker
        Inherits Control

        Public Property AutomaticButtonText As String
        Public Property AutomaticColor As Color
        Public Property BorderStyle As Global.Janus.Windows.UI.BorderStyle
    End Class

    ''' <summary>A button that asks for a colour (SelectedColor) when pressed.</summary>
    Public Class UIColorButton
        Inherits Button

        Public ReadOnly Property ColorPicker As New UIColorPicker
        Public Property SelectedColor As Color
        Public Property ImageHorizontalAlignment As ImageHorizontalAlignment
        Public Property ImageSize As Size
        Public Property VisualStyle As VisualStyle
        Public Property WordWrap As Boolean

        Protected Overrides Sub OnClick(ByVal e As EventArgs)
            MyBase.OnClick(e)
            ' This stub asks for the colour with the standard Windows Forms ColorDialog, so the
            ' settings held in ColorPicker (AutomaticButtonText, AutomaticColor, BorderStyle) take
            ' no part, unlike Janus, whose colour button drops down its own colour picker.
            ' SelectedColor changes only when the dialog closes with OK.
            Using d As New ColorDialog With {.Color = SelectedColor}
                If d.ShowDialog(Me) = DialogResult.OK Then SelectedColor = d.Color
            End Using
        End Sub
    End Class

End Namespace
