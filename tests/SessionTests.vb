''' <summary>
''' The monthly log and the session file, written through the Scripting stand-in.
''' </summary>
Public Class SessionTests
    Inherits ConsoleTest

    <Fact>
    Public Sub MonthlyLogGetsItsHeaderOnceAndARowEveryTwoMinutes()
        ' The month tag is picked by Today.Month - 1, so month 7 gives "Jly", and the file name is
        ' that tag, the four-digit year and ".txt".
        Dim Log As String = {"Jan", "Feb", "Mar", "Apr", "May", "Jun", "Jly", "Aug", "Sep", "Oct", "Nov", "Dec"}(Today.Month - 1) & Today.Year & ".txt"
        Dim Console As MainConsole = StartConsole()
        Console.ProcessByteString(Frame(Outside))
        ' The first tick after a frame writes only the header, as the single-line check shows.
        Tick(Console.Timer1)
        Assert.Single(IO.File.ReadAllLines(Log))
        ' Moving the last-logged time two minutes back makes the next tick due to append a data
        ' row.
        InitializeVars.LastTimeLogged(0) = Now.AddMinutes(-2)
        Tick(Console.Timer1)
        ' Starting the console again must not add a second header, so the file still has two
        ' lines.
        StartConsole()
        Dim Lines() As String = IO.File.ReadAllLines(Log)
        Assert.Equal(2, Lines.Length)
        Assert.StartsWith("Date" & vbTab & vbTab & "Time" & vbTab & vbTab & "OutTmp", Lines(0))
        ' The row is split on tabs and its date and time fields are skipped, leaving the three
        ' values decoded from the Outside frame.
        Assert.Equal({"21.5", "14", "65"}, Lines(1).Split(vbTab(0)).Skip(2).Take(3))
    End Sub

    <Fact>
    Public Sub SessionSavedOnExitComesBackOnTheNextStart()
        Dim Console As MainConsole = StartConsole()
        ' All four frames go in one string, so every panel has data before exit.
        Console.ProcessByteString(Frame(Wind) & Frame(Outside) & Frame(Inside918) & Frame(Rain))
        ' Exiting through the menu writes save.txt, which holds a "[Wind]" section line.
        Console.MenuExit.PerformClick()
        Assert.Contains("[Wind]", IO.File.ReadAllLines("save.txt"))
        ' The new console reads save.txt at start, so the labels and charts below come from the
        ' file alone.
        Console = StartConsole()
        Assert.Equal("70.7°F", Console.OutsideTemp.Text)
        Assert.Equal("74.3°F", Console.InsideTemp.Text)
        Assert.Equal("1013mb", Console.BaroPressure.Text)
        Assert.Equal("0.47 in/hr", Console.RainRate.Text)
        Assert.Equal(11.9, CDbl(CType(Console.MSChart1.ChartData, Object(,))(199, 2)))
        Assert.Equal(1013, CDbl(CType(Console.MSChart3.ChartData, Object(,))(24, 1)))
        Assert.Equal("Off", Console.AlertStatus.Text)
    End Sub

    <Fact>
    Public Sub FtpDownloadDeletesAStaleCopyFirst()
        ' The leftover copy has other content, and the download must remove it.
        IO.File.WriteAllText("ftpsave.txt", "stale")
        StartConsole().GetDataFromFTPSite()
        Assert.False(IO.File.Exists("ftpsave.txt"))
    End Sub

End Class
