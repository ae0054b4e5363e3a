Imports System.Reflection

''' <summary>
''' Runs a test body inside a program process. The program reads and writes its files beside its
''' executable (Application.StartupPath), so the body runs in this test assembly started by mono
''' from the build folder, where Sales.exe and its files lie. The body starts the program's own
''' main window (Program.Start) and drives it; answers to message boxes are given here.
''' </summary>
Public Module ProgramRun
    ''' <summary>Child side: runs the Shared Sub named by "Type|Method"; exit code 1 on a failure.</summary>
    Public Function Main(ByVal args As String()) As Integer
        Dim parts As String() = args(0).Split("|"c)
        Try
            Type.GetType(parts(0)).GetMethod(parts(1)).Invoke(Nothing, Nothing)
            ' The windows are disposed while the display is open: Mono finalizes the controls left
            ' alive after closing it, and a paint buffer finalized then crashes the exit.
            For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
                f.Dispose()
            Next
            Return 0
        Catch ex As TargetInvocationException
            Console.Error.WriteLine(ex.InnerException.ToString())
            Return 1
        End Try
    End Function

    ''' <summary>Test side: runs body (a Shared Sub) in a program process and reports its failure.</summary>
    Public Sub InProgram(ByVal body As Action)
        Dim info As New ProcessStartInfo("mono", "--debug """ & IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Sales.Tests.exe") & """ """ & body.Method.DeclaringType.AssemblyQualifiedName & "|" & body.Method.Name & """")
        info.UseShellExecute = False
        info.RedirectStandardError = True
        info.RedirectStandardOutput = True
        info.WorkingDirectory = AppDomain.CurrentDomain.BaseDirectory
        info.EnvironmentVariables("MONO_IOMAP") = "all"
        Using child As Process = Process.Start(info)
            Dim output As Threading.Tasks.Task(Of String) = child.StandardOutput.ReadToEndAsync()
            Dim errors As String = child.StandardError.ReadToEnd()
            Dim ended As Boolean = child.WaitForExit(180000)
            If Not ended Then child.Kill()
            Assert.True(ended AndAlso child.ExitCode = 0, "program run failed: " & errors & output.Result)
        End Using
    End Sub
End Module
