''' <summary>
''' The running program, for bodies run by ProgramRun.InProgram: a fresh start of the main
''' window as Sales.exe starts it, message boxes answered and recorded, events pumped.
''' </summary>
Public Module Program
    ''' <summary>The texts of the message boxes shown so far.</summary>
    Public ReadOnly Messages As New List(Of String)
    ''' <summary>The button the next message boxes are answered with (OK when a box has no such button).</summary>
    Public Answer As DialogResult = DialogResult.Yes
    Private ReadOnly Watcher As New Timer With {.Interval = 50}
    Private ReadOnly DialogActions As New Dictionary(Of Type, Action(Of Form))

    ''' <summary>Starts the program with no Config.ini and no Database folder, as on a new PC.</summary>
    Public Function StartFresh() As Sales.MainForm
        IO.File.Delete(IO.Path.Combine(Application.StartupPath, "Config.ini"))
        If IO.Directory.Exists(IO.Path.Combine(Application.StartupPath, "Database")) Then
            IO.Directory.Delete(IO.Path.Combine(Application.StartupPath, "Database"), True)
        End If
        Return Start()
    End Function

    ''' <summary>Starts the program's main window (the default instance Sales.exe starts).</summary>
    Public Function Start() As Sales.MainForm
        AddHandler Watcher.Tick, AddressOf AnswerDialogs
        Watcher.Start()
        Dim main As Sales.MainForm = Sales.My.MyProject.Forms.MainForm
        main.Show()
        Pump()
        Return main
    End Function

    ''' <summary>When a modal form of type T shows, runs action on it (e.g. fill it in and close it).</summary>
    Public Sub WhenShown(Of T As Form)(ByVal action As Action(Of T))
        DialogActions(GetType(T)) = Sub(f) action(CType(f, T))
    End Sub

    ''' <summary>Lets the program handle its pending events.</summary>
    Public Sub Pump(Optional ByVal times As Integer = 20)
        For i As Integer = 1 To times
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Next
    End Sub

    ''' <summary>The text (pdftotext) of a PDF the virtual printer wrote after since that holds marker; "" when none comes in 20 s.</summary>
    Public Function PrintedText(ByVal since As Date, ByVal marker As String) As String
        For attempt As Integer = 1 To 100
            Dim folder As String = IO.Path.Combine(Environment.GetEnvironmentVariable("HOME"), "PDF")
            For Each pdf As String In If(IO.Directory.Exists(folder), IO.Directory.GetFiles(folder, "*.pdf"), {}).Where(Function(f) IO.File.GetLastWriteTime(f) >= since)
                Dim info As New ProcessStartInfo("pdftotext", """" & pdf & """ -") With {.UseShellExecute = False, .RedirectStandardOutput = True}
                Dim text As String = Process.Start(info).StandardOutput.ReadToEnd()
                If text.Contains(marker) Then Return text
            Next
            Threading.Thread.Sleep(200)
        Next
        Return ""
    End Function

    Private Sub AnswerDialogs(ByVal sender As Object, ByVal e As EventArgs)
        For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
            If f.GetType().Name = "MessageBoxForm" Then
                Dim flags As Reflection.BindingFlags = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance
                Messages.Add(CStr(f.GetType().GetField("msgbox_text", flags).GetValue(f)))
                ' Mono's buttons do not carry their answers (No is Cancel), so the box is given its answer.
                Dim kind As MessageBoxButtons = CType(f.GetType().GetField("msgbox_buttons", flags).GetValue(f), MessageBoxButtons)
                f.DialogResult = If(kind.ToString().Contains(Answer.ToString()), Answer, DialogResult.OK)
            ElseIf DialogActions.ContainsKey(f.GetType()) AndAlso f.Modal Then
                Dim action As Action(Of Form) = DialogActions(f.GetType())
                DialogActions.Remove(f.GetType())
                action(f)
            End If
        Next
    End Sub
End Module
