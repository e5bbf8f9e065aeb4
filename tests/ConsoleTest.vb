<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Each test starts in an empty working folder, with the settings of an earlier run (so that no
''' first-run message waits for a click) and with COM port 1 on an empty file.
''' </summary>
Public MustInherit Class ConsoleTest
    Implements IDisposable

    Friend ReadOnly Folder As String = IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())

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
        Console.Show()
        Application.DoEvents()
        Return Console
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each Open As Form In Application.OpenForms.Cast(Of Form)().ToList()
            Open.Dispose()
        Next
        IO.Directory.SetCurrentDirectory(IO.Path.GetTempPath())
    End Sub

End Class
