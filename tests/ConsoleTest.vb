<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Each test starts in an empty working folder, with the settings of an earlier run (so that no
''' first-run message waits for a click) and with COM port 1 on an empty file.
''' </summary>
Public MustInherit Class ConsoleTest
    Implements IDisposable

    ' Frames of each kind, as the station stand-in sends them (see stubs/station.frames).
    Friend Const Wind As String = "00 00 45 32 05 27 00 08 00"
    Friend Const Rain As String = "01 00 12 00 34 01 56 00 30 07 15 12 26 00"
    Friend Const Outside As String = "03 00 15 02 65 14 00"
    Friend Const Inside918 As String = "05 00 35 02 40 09 DA C0 00 80 00"

    Friend ReadOnly Folder As String = IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())
    Private Started As New List(Of Form)

    Protected Sub New()
        IO.Directory.CreateDirectory(Folder)
        IO.Directory.SetCurrentDirectory(Folder)
        Try
            DeleteSetting("WeatherMachine")
        Catch ex As ArgumentException
        End Try
        SaveSetting("WeatherMachine", "Startup", "CommPort", "1")
        IO.File.WriteAllBytes("com1", New Byte() {})
        Environment.SetEnvironmentVariable("WEATHERMACHINE_COM1", IO.Path.Combine(Folder, "com1"))
    End Sub

    ''' <summary>
    ''' The console as Main creates it, shown.
    ''' </summary>
    Friend Function StartConsole() As MainConsole
        MainConsole.DefInstance = Nothing
        Dim Console As MainConsole = Global.WeatherMachine.My.MyProject.Forms.MainConsole
        Started.Add(Console)
        Console.Show()
        Application.DoEvents()
        Return Console
    End Function

    ''' <summary>
    ''' The station's bytes for one frame given in hex, between the 255 bytes that frame it.
    ''' </summary>
    Friend Shared Function Frame(ByVal Hex As String) As String
        Frame = Chr(255) & Chr(255)
        For Each Pair As String In Hex.Split(" "c)
            Frame &= Chr(CInt("&H" & Pair))
        Next
        Frame &= Chr(255)
    End Function

    ''' <summary>
    ''' The bytes on the wire for the characters of frames, one byte a character.
    ''' </summary>
    Friend Shared Function Bytes(ByVal Frames As String) As Byte()
        Return Frames.Select(Function(Character) CByte(Asc(Character))).ToArray()
    End Function

    ''' <summary>
    ''' Clicks a control that has no PerformClick, such as a picture.
    ''' </summary>
    Friend Shared Sub Click(ByVal Target As Control)
        GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Target, New Object() {EventArgs.Empty})
    End Sub

    ''' <summary>
    ''' One tick of a timer, as its interval's end gives it.
    ''' </summary>
    Friend Shared Sub Tick(ByVal Target As Timer)
        GetType(Timer).GetMethod("OnTick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Target, New Object() {EventArgs.Empty})
    End Sub

    ''' <summary>
    ''' Runs Action and gives back the text of the message box that it shows, which is closed; the
    ''' texts of several boxes, one a line.
    ''' </summary>
    Friend Shared Function MessageOf(ByVal Action As Action) As String
        Dim Text As String = Nothing
        Using Watch As New Timer With {.Interval = 50, .Enabled = True}
            AddHandler Watch.Tick, Sub()
                                       For Each Box As Form In Application.OpenForms.Cast(Of Form)().Where(Function(Open) Open.GetType().Name = "MessageBoxForm").ToList()
                                           Text = If(Text Is Nothing, "", Text & vbLf) & CStr(Box.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(Box))
                                           Box.Close()
                                       Next
                                   End Sub
            Action()
        End Using
        Return Text
    End Function

    ''' <summary>
    ''' Runs the message loop until Done holds, for ten seconds at most.
    ''' </summary>
    Friend Shared Sub PumpUntil(ByVal Done As Func(Of Boolean))
        Dim Watch As Diagnostics.Stopwatch = Diagnostics.Stopwatch.StartNew()
        Do Until Done() OrElse Watch.Elapsed.TotalSeconds > 10
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
    End Sub

    Public Overridable Sub Dispose() Implements IDisposable.Dispose
        For Each Open As Form In Application.OpenForms.Cast(Of Form)().Concat(Started).ToList()
            Open.Dispose()
        Next
        ' Sends the X server what the disposed windows left to do, so that none stays on screen.
        Application.DoEvents()
        IO.Directory.SetCurrentDirectory(IO.Path.GetTempPath())
    End Sub

End Class
