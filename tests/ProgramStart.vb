Imports System.IO
Imports System.Reflection

''' <summary>
''' Runs the program's own start-up (My.MyApplication's Startup handler, MyApplication.vb) once in the test process,
''' so that the jobs find the settings, tools, post-processor and licence state as the program sets them up.
''' </summary>
Public Module ProgramStart
    Private Started As Boolean

    Public Sub Ensure()
        If Started Then Return
        Started = True
        Dim App As Assembly = GetType(Calleza.DxfDocument).Assembly
        Dim T As Type = App.GetType("My.MyApplication")
        T.GetMethod("MyApplication_Startup", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Activator.CreateInstance(T, True), {Nothing, Nothing})
    End Sub

    ''' <summary>A new empty folder for one test's files.</summary>
    Public Function Temp_Dir() As String
        Dim D As String = Path.Combine(Path.GetTempPath(), "calleza-test-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(D)
        Return D
    End Function
End Module
