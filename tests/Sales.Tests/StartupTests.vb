''' <summary>The program's start on a new PC and the window position it keeps.</summary>
Public Class StartupTests
    <Fact>
    Public Sub StartUp_FreshFolderMakesDataFileRegistersThisPcAndShowsTheMenuWindow()
        InProgram(AddressOf StartUpBody)
    End Sub

    Public Shared Sub StartUpBody()
        Dim main = StartFresh()
        ' The data file is expected in the Database folder under the startup path, with the first
        ' numbered name, and Config.ini must then name that same file.
        Dim dataFile = IO.Path.Combine(Application.StartupPath, "Database", "Data0001.mdb")
        Assert.True(IO.File.Exists(dataFile))
        Assert.Contains("Data0001.mdb", IO.File.ReadAllText(IO.Path.Combine(Application.StartupPath, "Config.ini")))
        Assert.True(Utilities.DataHelpers.IsConnectPcRegistered(main.DbConnection))
        ' A fresh folder has no company name yet, so a message about that is expected among those
        ' recorded, while startup still goes on to open the menu window.
        Assert.Contains(Messages, Function(m) m.Contains("自社名が登録されていません"))
        ' Single fails both when the menu window is missing and when it was opened more than once.
        Dim menu = main.MdiChildren.OfType(Of Sales.MainMenuForm)().Single()
        Assert.Contains("(0001)", menu.CompanyNameLabel.Text)
        Assert.True(main.ViewMenu_Denpyo.Enabled)
    End Sub

    <Fact>
    Public Sub StartUp_MissingListedFilesAreNamedAndTheProgramEnds()
        ' The two report files are renamed with an ".away" suffix so that startup finds them
        ' missing, and the Finally renames them back even when the body throws.
        Dim reports = {"Report_N11.rpr", "Report_SUM_03.rpr"}.Select(Function(f) IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Report", f)).ToList()
        Dim shown = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "messages.txt")
        ' Removing an earlier run's output keeps stale messages from satisfying the checks below.
        IO.File.Delete(shown)
        reports.ForEach(Sub(f) IO.File.Move(f, f & ".away"))
        Try
            InProgram(AddressOf MissingFilesBody)
        Finally
            reports.ForEach(Sub(f) IO.File.Move(f & ".away", f))
        End Try
        ' The file is written by the ProcessExit handler. The regex needs both report paths in one
        ' message, and the absent "went on" shows that the body stopped before its last line.
        Dim text = IO.File.ReadAllText(shown)
        Assert.Matches("Report.Report_N11\.rpr'\s+'.*Report.Report_SUM_03\.rpr'\s+が見つかりません。", text)
        Assert.DoesNotContain("went on", text)
    End Sub

    ''' <summary>The message boxes shown are written out as the program ends (its own End).</summary>
    Public Shared Sub MissingFilesBody()
        ' The messages are saved at process exit, because the program's own End stops the body and
        ' nothing after StartFresh runs.
        AddHandler AppDomain.CurrentDomain.ProcessExit, Sub() IO.File.WriteAllLines(IO.Path.Combine(Application.StartupPath, "messages.txt"), Messages)
        StartFresh()
        ' Reaching this line would add the "went on" text that the test rejects.
        Messages.Add("the program went on")
    End Sub

    <Fact>
    Public Sub WindowPosition_WrittenToConfigOnClosingAndReadAtNextStart()
        InProgram(AddressOf WindowPositionBody)
    End Sub

    Public Shared Sub WindowPositionBody()
        Dim main = StartFresh()
        ' The window is set to Normal first so that the bounds set next are the ones it has when
        ' it closes.
        main.WindowState = FormWindowState.Normal
        main.Bounds = New Rectangle(40, 30, 900, 700)
        main.Close() : Pump()
        Dim config = IO.File.ReadAllText(IO.Path.Combine(Application.StartupPath, "Config.ini"))
        ' Carriage returns are stripped so the check holds whatever line ending is written.
        ' Rectangle(40, 30, 900, 700) must appear as Top=30, Left=40, Width=900, Height=700 in
        ' that order under [frm_MDI].
        Assert.Contains("[frm_MDI]" & vbLf & "Top=30" & vbLf & "Left=40" & vbLf & "Width=900" & vbLf & "Height=700", config.Replace(vbCr, ""))
        Dim again = Start()
        ' A second start must make a new main window, and that window takes its bounds from the
        ' saved section.
        Assert.NotSame(main, again)
        Assert.Equal(New Rectangle(40, 30, 900, 700), again.Bounds)
    End Sub
End Class
