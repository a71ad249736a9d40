<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' The program as its start makes it: the default MainForm over a data file made anew from
''' src/Data once for the run.
''' </summary>
Public Module TestData
    Private bStarted As Boolean

    Public Function StartMainForm() As RalbeRio.MainForm
        If Not bStarted Then
            File.Delete(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, Configuration.ConfigurationManager.AppSettings("DataFile")))
            bStarted = True
        End If
        Return RalbeRio.My.MyProject.Forms.MainForm
    End Function
End Module
