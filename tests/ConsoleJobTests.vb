''' <summary>
''' The jobs that run on the console's own code: its toggles, menus, replay and tray.
''' </summary>
Public Class ConsoleJobTests
    Inherits ConsoleTest

    <Fact>
    Public Sub HighLowButtonsToggleBetweenHighestAndLowest()
        Dim Console As MainConsole = StartConsole()
        ' Two outside frames in a row. The first gives 70.7°F. The second gives a lower reading,
        ' so the stored high and low differ and the toggle has two distinct values to show.
        Console.ProcessByteString(Frame("03 00 15 02 65 14 00"))
        Console.ProcessByteString(Frame("03 00 05 81 65 14 00"))
        Assert.Equal("High", Console.LabelOutsideHighLow.Text)
        Assert.Equal("70.7°F", Console.OutsideHighLow.Text)
        ' Each click flips both the label and the value. A second click brings back High, so the
        ' toggle moves between just two states.
        Console.ChangeOutsideLowHigh.PerformClick()
        Assert.Equal("Low", Console.LabelOutsideHighLow.Text)
        Assert.Equal("13.1°F", Console.OutsideHighLow.Text)
        Console.ChangeOutsideLowHigh.PerformClick()
        Assert.Equal("High", Console.LabelOutsideHighLow.Text)
    End Sub

    <Fact>
    Public Sub HighLowButtonWaitsForAReading()
        Dim Console As MainConsole = StartConsole()
        ' No frame has been processed yet, so clicking the inside and sensor 2 toggles leaves both
        ' labels on High. The switch waits until there is a reading to show.
        Console.ChangeInsideLowHigh.PerformClick()
        Console.Sens2HighLowButton.PerformClick()
        Assert.Equal("High", Console.LabelInsideHighLow.Text)
        Assert.Equal("High", Console.Sens2HighLowLabel.Text)
    End Sub

    <Fact>
    Public Sub SensorViewCyclesThroughOutsideAndTheThreeSensors()
        Dim Console As MainConsole = StartConsole()
        ' OutsideFrame is listed again at the end, but Take(4) checks only the first four. Shown
        ' Mod 4 = 0 makes the outside frame the visible one at steps 0 and 4, so five clicks go
        ' outside, sensor 1, 2, 3 and back to outside.
        Dim Frames() As GroupBox = {Console.OutsideFrame, Console.Sens1Frame, Console.Sens2Frame, Console.Sens3Frame, Console.OutsideFrame}
        For Shown As Integer = 0 To 4
            ' At each step exactly one of the four frames is expected to be visible.
            Assert.Equal({Shown Mod 4 = 0, Shown = 1, Shown = 2, Shown = 3}, Frames.Take(4).Select(Function(f) f.Visible).ToArray())
            Console.ChangeSensorView.PerformClick()
        Next
    End Sub

    <Fact>
    Public Sub ByteDataAndSaveSessionTogglesAreKept()
        Dim Console As MainConsole = StartConsole()
        Assert.False(Console.DebugWindow.Visible)
        Console.ShowData.PerformClick()
        Assert.True(Console.DebugWindow.Visible)
        Assert.Equal("on", GetSetting("WeatherMachine", "Startup", "DebugWindow"))
        Console.SaveSessionMenu.PerformClick()
        Assert.False(Console.SaveSession)
        Assert.Equal("off", GetSetting("WeatherMachine", "Startup", "SaveSession"))
        ' StartConsole clears DefInstance and builds a fresh form. That form must read the "on"
        ' and "off" values stored under Startup, so the checked menus show that the toggles
        ' survive a restart.
        Console.Dispose()
        Console = StartConsole()
        Assert.True(Console.ShowData.Checked)
        Assert.False(Console.SaveSessionMenu.Checked)
    End Sub

    <Fact>
    Public Sub PlaybackPictureReplaysTheDiary()
        ' The diary holds an outside frame and an inside frame, each with its 255 framing bytes,
        ' written one byte per character.
        IO.File.WriteAllBytes("diary.txt", Bytes(Frame("03 00 15 02 65 14 00") & Frame("05 00 35 02 40 09 DA C0 00 80 00")))
        Dim Console As MainConsole = StartConsole()
        ' Image7 has no PerformClick, so Click raises its OnClick through reflection. The replay
        ' runs on PlayBackTimer, and PumpUntil keeps the message loop going until that timer turns
        ' itself off, for ten seconds at most.
        Click(Console.Image7)
        PumpUntil(Function() Not Console.PlayBackTimer.Enabled)
        Assert.Equal("70.7°F", Console.OutsideTemp.Text)
        Assert.Equal("74.3°F", Console.InsideTemp.Text)
        Assert.Equal("1013mb", Console.BaroPressure.Text)
    End Sub

    <Fact>
    Public Sub PlaybackFileReplaysItsLastShortBlock()
        ' Mid from position 3 drops the two leading 255 bytes, and the frame given is one byte
        ' short of the full sensor frame. Test.txt therefore holds only a short block.
        IO.File.WriteAllBytes("Test.txt", Bytes(Mid(Frame("02 01 82 01 55 08"), 3)))
        Dim Console As MainConsole = StartConsole()
        ' MessageOf returns Nothing when no message box opened, so the call must finish without
        ' one. The sensor 1 label then has a reading in °F.
        Assert.Null(MessageOf(Sub() RecordPlayFile.ReadPlayBackFile("")))
        Assert.EndsWith("°F", Console.Sens1Temp.Text)
    End Sub

    <Fact>
    Public Sub MinimizedConsoleLeavesTheTaskbarAndTheTrayRestoresIt()
        Dim Console As MainConsole = StartConsole()
        Console.WindowState = FormWindowState.Minimized
        ' The console leaves the taskbar through the message loop after the minimize, so the test
        ' pumps until ShowInTaskbar turns false rather than checking at once.
        PumpUntil(Function() Not Console.ShowInTaskbar)
        Assert.False(Console.ShowInTaskbar)
        Console.ContextRestoreMenu.PerformClick()
        Assert.Equal(FormWindowState.Normal, Console.WindowState)
        Assert.True(Console.ShowInTaskbar)
        ' Exit from the tray menu disposes the form and leaves NotifyIcon1 with no icon. MenuExit
        ' on a new console disposes it as well.
        Console.ContextExitMenu.PerformClick()
        Assert.True(Console.IsDisposed)
        Assert.Null(Console.NotifyIcon1.Icon)
        Console = StartConsole()
        Console.MenuExit.PerformClick()
        Assert.True(Console.IsDisposed)
    End Sub

    <Fact>
    Public Sub MinOnTheCommandLineStartsMinimizedAndOffTheTaskbar()
        Dim State As String = ""
        ' Runs the built program in its own process under mono with the argument min. The path is
        ' quoted in case the base folder holds spaces.
        Using Program As Process = Process.Start(New ProcessStartInfo("mono", """" & IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "WeatherMachine.exe") & """ min") With {.UseShellExecute = False})
            Try
                Dim Watch As Stopwatch = Stopwatch.StartNew()
                ' Polls every half second, for up to 15 seconds, until the window manager reports
                ' Iconic. It then waits two seconds and reads once more, so both flags are taken
                ' from a settled window.
                Do Until State.Contains("Iconic") OrElse Watch.Elapsed.TotalSeconds > 15
                    Threading.Thread.Sleep(500)
                    State = WindowState()
                Loop
                Threading.Thread.Sleep(2000)
                State = WindowState()
            Finally
                ' The program is killed in Finally, so it never outlives the test, even when
                ' polling throws.
                Program.Kill()
            End Try
        End Using
        Assert.Contains("window state: Iconic", State)
        Assert.Contains("_NET_WM_STATE_SKIP_TASKBAR", State)
    End Sub

    ''' <summary>
    ''' The window manager's state of the console's window, as xprop prints it.
    ''' </summary>
    Private Shared Function WindowState() As String
        ' xprop finds the window by its title and prints the two properties. If no window has that
        ' title yet, the text lacks "Iconic" and the caller keeps polling. Only standard output is
        ' returned.
        Using Xprop As Process = Process.Start(New ProcessStartInfo("xprop", "-name ""WMR-918/968 Weather Machine"" WM_STATE _NET_WM_STATE") With {.UseShellExecute = False, .RedirectStandardOutput = True, .RedirectStandardError = True})
            WindowState = Xprop.StandardOutput.ReadToEnd()
            ' ReadToEnd returns once xprop closes its output. WaitForExit then lets the process
            ' end before it is disposed.
            Xprop.WaitForExit()
        End Using
    End Function

End Class
