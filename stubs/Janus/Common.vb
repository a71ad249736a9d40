' Stand-in for the Janus Windows Forms controls (a commercial library that can't be had):
' pieces shared by the other files. Format styles only hold the settings that style.
Namespace Janus.Windows.Common

    ''' <summary>Colours and fonts of a part of a control (style only).</summary>
    Public Class FormatStyle
        Public Property Alpha As Integer
        Public Property BackColor As Color
        Public Property ForeColor As Color
        Public Property Blend As Single
        Public Property FontBold As Global.Janus.Windows.UI.TriState
        Public Property FontSize As Single
        Public Property BackgroundGradientMode As Global.Janus.Windows.UI.BackgroundGradientMode
        Public Property BackgroundThemeStyle As Global.Janus.Windows.ExplorerBar.BackgroundThemeStyle
    End Class

    ''' <summary>Format styles of the states of tabs or groups (style only).</summary>
    Public Class StateStyles
        Public ReadOnly Property FormatStyle As New FormatStyle
        Public ReadOnly Property SelectedFormatStyle As New FormatStyle
        Public ReadOnly Property PressedFormatStyle As New FormatStyle
    End Class

    ''' <summary>A list that the designers fill with AddRange.</summary>
    Public Class ItemCollection(Of T)
        Inherits System.Collections.ObjectModel.Collection(Of T)

        Public Sub AddRange(ByVal items() As T)
            For Each it As T In items
                Add(it)
            Next
        End Sub
    End Class

End Namespace
