''' <summary>
''' Walks the controls of a container: a control named txt_TABLE_COLUMN, msk_TABLE_COLUMN or
''' chk_TABLE_COLUMN holds TABLE.COLUMN. A check box holds "1" or "0", a number box its number,
''' any other control its text.
''' </summary>
Public Class CControlFunctions

    ''' <summary>
    ''' Breadth first, so where two controls name one column, the one nearer the container holds it.
    ''' </summary>
    Public Shared Function GetBoundControls(ByVal oContainer As Control, ByVal sTable As String) As Dictionary(Of String, Control)
        Dim oControls As New Dictionary(Of String, Control)
        Dim oQueue As New Queue(Of Control)(oContainer.Controls.Cast(Of Control))
        While oQueue.Count > 0
            Dim oControl As Control = oQueue.Dequeue()
            For Each sPrefix As String In New String() {"TXT_", "MSK_", "CHK_"}
                Dim sName As String = oControl.Name.ToUpper
                If sName.StartsWith(sPrefix & sTable.ToUpper & "_") Then
                    sName = sName.Substring(sPrefix.Length + sTable.Length + 1)
                    If Not oControls.ContainsKey(sName) Then oControls.Add(sName, oControl)
                End If
            Next
            For Each oChild As Control In oControl.Controls
                oQueue.Enqueue(oChild)
            Next
        End While
        Return oControls
    End Function

    Public Shared Function GetValue(ByVal oControl As Control) As String
        If oControl.GetType().GetProperty("Checked") IsNot Nothing Then Return IIf(CallByName(oControl, "Checked", CallType.Get), "1", "0")
        If oControl.GetType().GetProperty("DecimalDigits") IsNot Nothing Then
            Dim oValue As Object = CallByName(oControl, "Value", CallType.Get)
            If IsNumeric(oValue) Then Return CDbl(oValue).ToString(Globalization.CultureInfo.InvariantCulture)
            Return ""
        End If
        Return oControl.Text
    End Function

    Public Shared Sub SetValue(ByVal oControl As Control, ByVal sValue As String)
        If oControl.GetType().GetProperty("Checked") IsNot Nothing Then
            CallByName(oControl, "Checked", CallType.Let, sValue = "1" Or sValue = "-1" Or sValue.ToUpper = "TRUE")
        ElseIf oControl.GetType().GetProperty("DecimalDigits") IsNot Nothing Then
            CallByName(oControl, "Value", CallType.Let, IIf(IsNumeric(sValue), Val(sValue), Nothing))
        Else
            oControl.Text = sValue
        End If
    End Sub

    ''' <summary>Numbers are compared as numbers, an empty box counting as 0.</summary>
    Public Shared Function SameValue(ByVal sValue1 As String, ByVal sValue2 As String) As Boolean
        If (IsNumeric(sValue1) Or sValue1 = "") And (IsNumeric(sValue2) Or sValue2 = "") Then Return Val(sValue1) = Val(sValue2)
        Return sValue1 = sValue2
    End Function

End Class
