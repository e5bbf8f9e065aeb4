''' <summary>
''' Upload and download of readings through the FTP stand-in, against an FTP server on this machine
''' (Debian's python3-pyftpdlib).
''' </summary>
Public Class FtpTests
    Inherits ConsoleTest

    Private ReadOnly Server As Process
    Private ReadOnly Address As String

    Public Sub New()
        ' A listener on port 0 gets a free port from the system. The port is read and released so
        ' the FTP server can take it.
        Dim Listener As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        Listener.Start()
        Address = "127.0.0.1:" & CType(Listener.LocalEndpoint, Net.IPEndPoint).Port
        Listener.Stop()
        IO.Directory.CreateDirectory(IO.Path.Combine(Folder, "site", "data"))
        ' The server listens on loopback with user weather and password secret, with write access,
        ' and uses the site folder as its root. Its data folder is the one the settings name.
        Server = Process.Start(New ProcessStartInfo("/usr/bin/python3", "-m pyftpdlib -i 127.0.0.1 -p " & Address.Split(":"c)(1) & " -u weather -P secret -w -d " & IO.Path.Combine(Folder, "site")) With {.UseShellExecute = False, .RedirectStandardError = True})
        ' Tries to connect up to 100 times, 100 ms apart, until the server accepts. The probe
        ' connection is closed at once.
        For Attempt As Integer = 1 To 100
            Try
                Using Probe As New Net.Sockets.TcpClient("127.0.0.1", CInt(Address.Split(":"c)(1)))
                End Using
                Exit For
            Catch ex As Net.Sockets.SocketException
                Threading.Thread.Sleep(100)
            End Try
        Next
        ' The console reads from the station, not FTP, and uploads are off. Both directions share
        ' the address, folder, user and password.
        SaveSetting("WeatherMachine", "FTPSession", "GetDataFromWMR", "Yes")
        SaveSetting("WeatherMachine", "FTPSession", "SaveData", "No")
        For Each Direction As String In {"GetData", "SaveData"}
            SaveSetting("WeatherMachine", "FTPSession", Direction & "FTPLocation", Address)
            SaveSetting("WeatherMachine", "FTPSession", Direction & "FTPDIRLocation", "data/")
            SaveSetting("WeatherMachine", "FTPSession", Direction & "User", "weather")
            SaveFTPPassword(Direction & "Password", "secret")
        Next
    End Sub

    <Fact>
    Public Sub UploadThenDownloadBringsTheReadingsBack()
        Dim Console As MainConsole = StartConsole()
        Console.ProcessByteString(Frame(Outside) & Frame(Inside918))
        ' Button1 uploads the readings to ftpsave.txt in the data folder.
        Console.Button1.PerformClick()
        Assert.Equal("Upload Complete", Console.FTPStatus.Text)
        Assert.True(IO.File.Exists(IO.Path.Combine(Folder, "site", "data", "ftpsave.txt")))
        Console.Dispose()
        ' The next start downloads instead. save.txt is deleted, so any readings on the new
        ' console can only come from the download.
        SaveSetting("WeatherMachine", "FTPSession", "GetDataFromWMR", "No")
        IO.File.Delete("save.txt")
        Console = StartConsole()
        Assert.Equal("Download Complete", Console.FTPStatus.Text)
        Assert.Equal("70.7°F", Console.OutsideTemp.Text)
        Assert.Equal("74.3°F", Console.InsideTemp.Text)
    End Sub

    <Fact>
    Public Sub RefusedLoginAndMissingFileShowTheirErrors()
        ' Only the upload password is wrong, so the upload gets the server's refusal and logs to
        ' problems.log. The download still logs in but finds no file, since nothing was uploaded.
        SaveFTPPassword("SaveDataPassword", "wrong")
        Dim Console As MainConsole = StartConsole()
        Console.Button1.PerformClick()
        Assert.Equal("Permission denied", Console.FTPStatus.Text)
        Assert.Contains("SendDataFTP Problem", IO.File.ReadAllText("problems.log"))
        Console.GetDataFromFTPSite()
        Assert.Equal("No such file or directory", Console.FTPStatus.Text)
    End Sub

    Public Overrides Sub Dispose()
        ' The server process is killed before the base disposes the forms and leaves the folder.
        Server.Kill()
        MyBase.Dispose()
    End Sub

End Class
