Imports System.Text.RegularExpressions

''' <summary>
''' Works out the lines of a tax form from its formula file. Each line of the file is
''' "name = expression" (a quote starts a comment); an expression has numbers, names, + - * /,
''' the comparisons = &lt;&gt; &lt; &gt; &lt;= &gt;= (1 or 0), parentheses, Round(x, digits) and
''' IIf(test, a, b). A value set through Item wins over the file's formula of that name, and a name
''' with neither is 0. Formulas are worked out each time they are read, from the values set then.
''' </summary>
Public Class Calculator
    Private oFormulas As New Dictionary(Of String, String())(StringComparer.OrdinalIgnoreCase)
    Private oValues As New Dictionary(Of String, Double)(StringComparer.OrdinalIgnoreCase)

    Public Sub New(ByVal FormulaFilePath As String)
        Dim sLine As String
        For Each sLine In File.ReadAllLines(FormulaFilePath)
            If InStr(sLine, "'") > 0 Then sLine = Left(sLine, InStr(sLine, "'") - 1)
            If InStr(sLine, "=") > 0 Then
                oFormulas(Trim(Left(sLine, InStr(sLine, "=") - 1))) = _
                    Regex.Matches(Mid(sLine, InStr(sLine, "=") + 1), "[0-9.]+|\w+|<>|<=|>=|\S").Cast(Of Match).Select(Function(m) m.Value).ToArray()
            End If
        Next
    End Sub

    Default Public Property Item(ByVal Name As String) As Double
        Get
            If oValues.ContainsKey(Name) Then Return oValues(Name)
            If Not oFormulas.ContainsKey(Name) Then Return 0
            Return Evaluate(oFormulas(Name), 0)
        End Get
        Set(ByVal value As Double)
            oValues(Name) = value
        End Set
    End Property

    ''' <summary>
    ''' The names the formula file works out, in file order.
    ''' </summary>
    Public ReadOnly Property FormulaNames() As String()
        Get
            Return oFormulas.Keys.ToArray()
        End Get
    End Property

#Region "Evaluator"
    Private Function Evaluate(ByVal aTokens() As String, ByRef iPos As Integer) As Double
        Dim dLeft As Double = Sum(aTokens, iPos)
        If iPos < aTokens.Length Then
            Select Case aTokens(iPos)
                Case "=", "<>", "<", ">", "<=", ">="
                    Dim sOperator As String = aTokens(iPos)
                    iPos += 1
                    Dim dRight As Double = Sum(aTokens, iPos)
                    Select Case sOperator
                        Case "=" : Return IIf(dLeft = dRight, 1, 0)
                        Case "<>" : Return IIf(dLeft <> dRight, 1, 0)
                        Case "<" : Return IIf(dLeft < dRight, 1, 0)
                        Case ">" : Return IIf(dLeft > dRight, 1, 0)
                        Case "<=" : Return IIf(dLeft <= dRight, 1, 0)
                        Case Else : Return IIf(dLeft >= dRight, 1, 0)
                    End Select
            End Select
        End If
        Return dLeft
    End Function

    Private Function Sum(ByVal aTokens() As String, ByRef iPos As Integer) As Double
        Dim dValue As Double = Product(aTokens, iPos)
        Do While iPos < aTokens.Length AndAlso (aTokens(iPos) = "+" Or aTokens(iPos) = "-")
            iPos += 1
            If aTokens(iPos - 1) = "+" Then
                dValue += Product(aTokens, iPos)
            Else
                dValue -= Product(aTokens, iPos)
            End If
        Loop
        Return dValue
    End Function

    Private Function Product(ByVal aTokens() As String, ByRef iPos As Integer) As Double
        Dim dValue As Double = Factor(aTokens, iPos)
        Do While iPos < aTokens.Length AndAlso (aTokens(iPos) = "*" Or aTokens(iPos) = "/")
            iPos += 1
            If aTokens(iPos - 1) = "*" Then
                dValue *= Factor(aTokens, iPos)
            Else
                dValue /= Factor(aTokens, iPos)
            End If
        Loop
        Return dValue
    End Function

    Private Function Factor(ByVal aTokens() As String, ByRef iPos As Integer) As Double
        Dim sToken As String = aTokens(iPos)
        Dim dValue As Double
        iPos += 1
        If sToken = "-" Then
            Return -Factor(aTokens, iPos)
        ElseIf sToken = "(" Then
            dValue = Evaluate(aTokens, iPos)
            iPos += 1
            Return dValue
        ElseIf IsNumeric(sToken) Then
            Return Val(sToken)
        ElseIf iPos < aTokens.Length AndAlso aTokens(iPos) = "(" Then
            ' A function: its arguments are worked out first, separated by commas.
            Dim aArguments As New List(Of Double)
            Do
                iPos += 1
                aArguments.Add(Evaluate(aTokens, iPos))
            Loop While aTokens(iPos) = ","
            iPos += 1
            Select Case UCase(sToken)
                Case "ROUND"
                    Return Math.Round(aArguments(0), CInt(IIf(aArguments.Count > 1, aArguments.Last, 0)), MidpointRounding.AwayFromZero)
                Case "IIF"
                    Return IIf(aArguments(0) <> 0, aArguments(1), aArguments(2))
                Case Else
                    Throw New ArgumentException("Unknown function " & sToken & " in the formula file.")
            End Select
        Else
            Return Item(sToken)
        End If
    End Function
#End Region

End Class
