''' <summary>
''' The columns of one table as bound to the controls of one container: Item(column) gives the
''' field, whose FieldValue is the value last read, written or set.
''' </summary>
Public Class CTable
    ''' <summary>
    ''' One CTable is built by CDBTools.Tables from a table's column names and the container's bound
    ''' controls, with each column becoming a CField linked to its control when one is named for it.
    ''' SelectData calls Load to fill fields and controls and clear their set marks. Code sets
    ''' FieldValue to mark a field for writing. InsertData and UpdateData call ReadControl to take
    ''' the controls' values.
    ''' </summary>
    Public ReadOnly Fields As New List(Of CField)
    Private ReadOnly oControls As Dictionary(Of String, Control)

    Public Sub New(ByVal oContainer As Control, ByVal sTable As String, ByVal aColumns As List(Of String))
        oControls = CControlFunctions.GetBoundControls(oContainer, sTable)
        For Each sColumn As String In aColumns
            ' GetBoundControls keys are upper-cased, so the column is upper-cased to find its
            ' control.
            Fields.Add(New CField(sColumn, If(oControls.ContainsKey(sColumn.ToUpper), oControls(sColumn.ToUpper), Nothing)))
        Next
    End Sub

    Default Public ReadOnly Property Item(ByVal sColumn As String) As CField
        Get
            Return Fields.Find(Function(f) String.Compare(f.Name, sColumn, True) = 0)
        End Get
    End Property

    Public Function HasControls(ByVal oOthers As Dictionary(Of String, Control)) As Boolean
        ' Both the keys and the very control objects must match, so any added, removed or replaced
        ' control makes Tables build a new CTable.
        Return oOthers.Count = oControls.Count AndAlso oOthers.All(Function(c) oControls.ContainsKey(c.Key) AndAlso oControls(c.Key) Is c.Value)
    End Function

    Public Sub ResetValueOfControl(ByVal sValue As String)
        For Each oField As CField In Fields
            If oField.Control IsNot Nothing Then CControlFunctions.SetValue(oField.Control, sValue)
        Next
    End Sub

    Public Class CField
        Public ReadOnly Name As String
        Public ReadOnly Control As Control
        Private sValue As String = ""
        ''' <summary>
        ''' True once code sets FieldValue after the last Load.
        ''' </summary>
        Private bSet As Boolean

        Public Sub New(ByVal sName As String, ByVal oControl As Control)
            Name = sName
            Control = oControl
        End Sub

        Public Property FieldValue() As String
            Get
                Return sValue
            End Get
            Set(ByVal value As String)
                sValue = value & ""
                bSet = True
            End Set
        End Property

        Friend Sub Load(ByVal sNewValue As String)
            sValue = sNewValue
            bSet = False
            If Control IsNot Nothing Then CControlFunctions.SetValue(Control, sNewValue)
        End Sub

        ''' <summary>Takes the control's value; True when the field is to be written.</summary>
        Friend Function ReadControl() As Boolean
            If Control IsNot Nothing Then sValue = CControlFunctions.GetValue(Control)
            ' A field without a control is written only once set, as with LOCATION_ID in
            ' AddFuelSeller.
            Return Control IsNot Nothing Or bSet
        End Function
    End Class
End Class
