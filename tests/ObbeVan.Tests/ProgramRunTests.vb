''' <summary>
''' Runs ObbeVan.exe as its own process, clicking it with xdotool, for what ends the program: End
''' and a missing or bad settings file.
''' </summary>
Public Class ProgramRunTests

    Private Shared Function Xdotool(arguments As String) As String
        Dim start As New ProcessStartInfo("timeout", "20 xdotool " & arguments) With {.UseShellExecute = False, .RedirectStandardOutput = True}
        Using tool = Process.Start(start)
            Dim output = tool.StandardOutput.ReadToEnd()
            tool.WaitForExit()
            Return output.Trim()
        End Using
    End Function

    ''' <summary>
    ''' Clicks the middle of a control of the other process's main window, which is maximised at 0,0:
    ''' the control's place on this process's own, unshown, frmMain.
    ''' </summary>
    Private Shared Sub Click(control As Control)
        Dim middle As New Point(control.Width \ 2, control.Height \ 2)
        Dim form = control.FindForm()
        While control IsNot form
            middle.Offset(control.Location)
            control = control.Parent
        End While
        form.Dispose()
        Xdotool("mousemove " & middle.X & " " & middle.Y & " click 1")
    End Sub

    ''' <summary>
    ''' Starts the program in its own working folder, whose settings file has the given lines, and
    ''' presses Start Service in its window.
    ''' </summary>
    Private Shared Function StartProgram(settingsLines As String()) As KeyValuePair(Of Process, String)
        Dim work = Path.Combine(Folder, "run-" & NewOrderID())
        Dim settings = Path.Combine(work, "C:", "ElrodexPOS", "DalviVia")
        Directory.CreateDirectory(settings)
        If settingsLines IsNot Nothing Then File.WriteAllLines(Path.Combine(settings, "DalviVia.txt"), settingsLines)
        Dim start As New ProcessStartInfo("mono", """" & GetType(frmMain).Assembly.Location & """") With {.WorkingDirectory = work, .UseShellExecute = False}
        start.EnvironmentVariables("MONO_IOMAP") = "all"
        Dim program = Process.Start(start)
        Xdotool("search --sync --name ""Dalvivia Integration Service""")
        Threading.Thread.Sleep(2000)
        Click(New frmMain().btnDoStart)
        Return New KeyValuePair(Of Process, String)(program, Path.Combine(settings, "logs.txt"))
    End Function

    <Fact>
    Public Sub EndStopsThePollingThreadAndTheProgram()
        WriteSettings("25001")
        Dim run = StartProgram(File.ReadAllLines(Path.Combine(Settings, "DalviVia.txt")))
        PumpUntil(Function() File.Exists(run.Value) AndAlso File.ReadAllText(run.Value).Contains("12- Finished Downloading new orders"), 30)
        Click(New frmMain().btnDoEnd)
        Assert.True(run.Key.WaitForExit(15000), "the program is still running")
    End Sub

    <Theory>
    <InlineData(False)>
    <InlineData(True)>
    Public Sub AMissingOrBadSettingsFileShowsTheErrorAndEndsTheProgram(badStoreID As Boolean)
        Dim run = StartProgram(If(badStoreID, {"store one", "FOH"}, Nothing))
        Dim message = Xdotool("search --sync --name ""Dalvivia by ELRODEX""").Split(CChar(vbLf)).First()
        Xdotool("windowactivate --sync " & message & " key Return")
        Assert.True(run.Key.WaitForExit(15000), "the program is still running")
        Assert.Contains("0.2- Error", File.ReadAllText(run.Value))
    End Sub
End Class
