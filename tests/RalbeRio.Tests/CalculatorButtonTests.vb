''' <summary>
''' The worksheet's Calculator button starts the desktop calculator, or raises the open one.
''' </summary>
Public Class CalculatorButtonTests

    <Fact>
    Public Sub TheButtonLeavesAWindowTitledCalculator()
        Dim oWorksheet As RalbeRio.Worksheet = OpenWorksheet("1", "Jan-Mar")
        Try
            oWorksheet.cmdCalculator.PerformClick()
            Dim iWindow As Integer = User32.FindWindow(Nothing, "Calculator")
            Assert.NotEqual(0, iWindow)
            oWorksheet.cmdCalculator.PerformClick()
            Assert.Equal(iWindow, User32.FindWindow(Nothing, "Calculator"))
        Finally
            CloseWorksheet()
            Process.Start("pkill", "-x xcalc").WaitForExit()
        End Try
    End Sub

End Class
