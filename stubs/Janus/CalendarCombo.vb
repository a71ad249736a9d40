' Stand-in for the Janus CalendarCombo (a commercial control that can't be had): a date picker
' showing the short date; Text reads and takes a date as text.
Namespace Janus.Windows.CalendarCombo

    Public Enum VisualStyle
        Standard
        Office2007
    End Enum

    ''' <summary>Settings of the drop-down calendar (style only).</summary>
    Public Class DropDownCalendar
        Public Property FirstMonth As Date
        Public Property Name As String = ""
        Public Property VisualStyle As VisualStyle
    End Class

    Public Class CalendarCombo
        Inherits DateTimePicker

        Public Sub New()
            Format = DateTimePickerFormat.Short
        End Sub

        ''' <summary>The date as short date text; set, it reads a date from text.</summary>
        Public Overrides Property Text As String
            Get
                Return Value.ToShortDateString()
            End Get
            Set(ByVal value As String)
                Me.Value = CDate(value)
            End Set
        End Property

        Public ReadOnly Property DropDownCalendar As New DropDownCalendar
        Public Property VisualStyle As VisualStyle
    End Class

End Namespace
