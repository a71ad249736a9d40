' Stand-in for the Janus ExplorerBar (a commercial control that can't be had): a panel whose groups
' keep their container controls where the designer put them and draw their captions above them.
Imports Janus.Windows.Common

Namespace Janus.Windows.ExplorerBar

    Public Enum BackgroundThemeStyle
        [Default]
        Blue
        List
    End Enum

    Public Enum BorderStyle
        [Default]
        None
        Flat
    End Enum

    Public Enum Effect
        None
        Shadow
    End Enum

    Public Enum VisualStyle
        Standard
        Office2007
    End Enum

    ''' <summary>The panel that holds a group's controls.</summary>
    Public Class ExplorerBarContainerControl
        Inherits Panel
    End Class

    Public Class ExplorerBarGroup
        Public Property Container As Boolean
        Public Property ContainerControl As ExplorerBarContainerControl
        Public Property ContainerHeight As Integer
        Public Property Expandable As Boolean
        Public Property ImageIndex As Integer = -1
        Public Property Key As String = ""
        Public Property Text As String = ""
    End Class

    ''' <summary>A panel of groups; each group's Text is drawn as a caption bar above its container.</summary>
    <System.ComponentModel.DesignerCategory("Code")>
    Public Class ExplorerBar
        Inherits Panel
        Implements ISupportInitialize

        Public ReadOnly Property Groups As New ItemCollection(Of ExplorerBarGroup)

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            For Each g As ExplorerBarGroup In Groups
                If g.ContainerControl Is Nothing OrElse Not g.ContainerControl.Visible Then Continue For
                Dim c As Control = g.ContainerControl
                Dim r As New Rectangle(c.Left, c.Top - 24, c.Width, 22)
                e.Graphics.FillRectangle(SystemBrushes.ActiveCaption, r)
                Using f As New Font(Font, FontStyle.Bold)
                    TextRenderer.DrawText(e.Graphics, g.Text, f, r, SystemColors.ActiveCaptionText, TextFormatFlags.VerticalCenter Or TextFormatFlags.Left)
                End Using
            Next
        End Sub

        ' Settings that only style.
        Public ReadOnly Property BackgroundFormatStyle As New FormatStyle
        Public Property BackgroundThemeStyle As BackgroundThemeStyle
        Public Shadows Property BorderStyle As BorderStyle
        Public Property ColumnSeparation As Integer
        Public Property Effect As Effect
        Public Property GroupSeparation As Integer
        Public ReadOnly Property GroupsStateStyles As New StateStyles
        Public Property Selectable As Boolean
        Public Property VisualStyle As VisualStyle

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace
