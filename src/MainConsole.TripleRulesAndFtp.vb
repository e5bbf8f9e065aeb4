' Evaluates three-condition weather alert rules, throttles alerts through a registry timestamp,
' and moves a saved-data file to and from an FTP server through two Internet Transfer controls.
' Each transfer starts an asynchronous Execute, then pumps DoEvents until the control is idle so
' its StateChanged handler can update the status labels. A finished download is loaded through
' LoadLastSession. Transfer failures are written to DebugStr and appended to problems.log by
' LogProblem. The remaining handlers repaint the wind graphics, restore or close the window from
' the tray, and start diary playback.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.Drawing.Drawing2D
Imports System.IO
Imports AxSHDocVw
Imports Microsoft.Win32
Imports System.ComponentModel
Imports InetCtlsObjects

Partial Friend Class MainConsole
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Three-way AND rule. Each event name selects the matching live reading. Compare is then
    ''' applied to each pair of reading, threshold and operator (TmpVal1/TmpOp1, TmpVal2/TmpOp2,
    ''' TmpVal5/TmpOp3). The function has no As clause, so it returns Object: True when all three
    ''' conditions hold, otherwise Nothing.
    ''' </summary>
    Function TripleAndAlert(ByRef Recipient As [String], ByRef EventStr1 As [String], ByRef TmpVal1 As [String], ByRef TmpOp1 As [String], ByRef EventStr2 As [String], ByRef TmpVal2 As [String], _
    ByRef TmpOp2 As [String], ByRef EventStr3 As [String], ByRef TmpVal5 As [String], ByRef TmpOp3 As [String])

        Dim Fired As Boolean
        Dim Var1Val As Object
        Dim Var2Val As Object
        Dim Var3Val As Object
        ' Names must match a Case label exactly as written. Both "Wind Bearing" and "Wind
        ' Direction" read WindBearingVal, and "Wind Speed" reads WindGustVal. An unmatched name
        ' leaves Var1Val as Nothing.
        Select Case EventStr1
            Case "Inside Temperature"
                Var1Val = InsideTempVal
            Case "Inside Dew"
                Var1Val = InsideDewVal
            Case "Inside Humidity"
                Var1Val = InsideHumVal
            Case "Outside Temperature"
                Var1Val = OutsideTempVal
            Case "Outside Dew"
                Var1Val = OutsideDewVal
            Case "Outside Humidity"
                Var1Val = OutsideHumidVal
            Case "Sensor1Temperature"
                Var1Val = OutsideTemp1Val
            Case "Sensor1 Dew"
                Var1Val = OutsideDew1Val
            Case "Sensor1 Humidity"
                Var1Val = OutsideHumid1Val
            Case "Sensor2 Temperature"
                Var1Val = OutsideTemp2Val
            Case "Sensor2 Dew"
                Var1Val = OutsideDew2Val
            Case "Sensor2 Humidity"
                Var1Val = OutsideHumid2Val
            Case "Sensor3 Temperature"
                Var1Val = OutsideTemp3Val
            Case "Sensor3 Dew"
                Var1Val = OutsideDew3Val
            Case "Sensor3 Humidity"
                Var1Val = OutsideHumid3Val
            Case "Barometric Pressure"
                Var1Val = BaroCurrentVal
            Case "Sea level Pressure"
                Var1Val = BaroSeaVal
            Case "Wind Bearing"
                Var1Val = WindBearingVal
            Case "Wind Direction"
                Var1Val = WindBearingVal
            Case "Wind Speed"
                Var1Val = WindGustVal
            Case "Wind Chill"
                Var1Val = OutsideWindChillVal
            Case "Average Wind Speed"
                Var1Val = WindAveVal
            Case "Current Rain Rate"
                Var1Val = RainCurrentVal
            Case "Total Rain"
                Var1Val = RainTotalVal
        End Select
        ' Same name-to-reading table as above, applied to the second condition.
        Select Case EventStr2
            Case "Inside Temperature"
                Var2Val = InsideTempVal
            Case "Inside Dew"
                Var2Val = InsideDewVal
            Case "Inside Humidity"
                Var2Val = InsideHumVal
            Case "Outside Temperature"
                Var2Val = OutsideTempVal
            Case "Outside Dew"
                Var2Val = OutsideDewVal
            Case "Outside Humidity"
                Var2Val = OutsideHumidVal
            Case "Sensor1Temperature"
                Var2Val = OutsideTemp1Val
            Case "Sensor1 Dew"
                Var2Val = OutsideDew1Val
            Case "Sensor1 Humidity"
                Var2Val = OutsideHumid1Val
            Case "Sensor2 Temperature"
                Var2Val = OutsideTemp2Val
            Case "Sensor2 Dew"
                Var2Val = OutsideDew2Val
            Case "Sensor2 Humidity"
                Var2Val = OutsideHumid2Val
            Case "Sensor3 Temperature"
                Var2Val = OutsideTemp3Val
            Case "Sensor3 Dew"
                Var2Val = OutsideDew3Val
            Case "Sensor3 Humidity"
                Var2Val = OutsideHumid3Val
            Case "Barometric Pressure"
                Var2Val = BaroCurrentVal
            Case "Sea level Pressure"
                Var2Val = BaroSeaVal
            Case "Wind Bearing"
                Var2Val = WindBearingVal
            Case "Wind Direction"
                Var2Val = WindBearingVal
            Case "Wind Speed"
                Var2Val = WindGustVal
            Case "Wind Chill"
                Var2Val = OutsideWindChillVal
            Case "Average Wind Speed"
                Var2Val = WindAveVal
            Case "Current Rain Rate"
                Var2Val = RainCurrentVal
            Case "Total Rain"
                Var2Val = RainTotalVal
        End Select
        ' Same name-to-reading table again, for the third condition.
        Select Case EventStr3
            Case "Inside Temperature"
                Var3Val = InsideTempVal
            Case "Inside Dew"
                Var3Val = InsideDewVal
            Case "Inside Humidity"
                Var3Val = InsideHumVal
            Case "Outside Temperature"
                Var3Val = OutsideTempVal
            Case "Outside Dew"
                Var3Val = OutsideDewVal
            Case "Outside Humidity"
                Var3Val = OutsideHumidVal
            Case "Sensor1Temperature"
                Var3Val = OutsideTemp1Val
            Case "Sensor1 Dew"
                Var3Val = OutsideDew1Val
            Case "Sensor1 Humidity"
                Var3Val = OutsideHumid1Val
            Case "Sensor2 Temperature"
                Var3Val = OutsideTemp2Val
            Case "Sensor2 Dew"
                Var3Val = OutsideDew2Val
            Case "Sensor2 Humidity"
                Var3Val = OutsideHumid2Val
            Case "Sensor3 Temperature"
                Var3Val = OutsideTemp3Val
            Case "Sensor3 Dew"
                Var3Val = OutsideDew3Val
            Case "Sensor3 Humidity"
                Var3Val = OutsideHumid3Val
            Case "Barometric Pressure"
                Var3Val = BaroCurrentVal
            Case "Sea level Pressure"
                Var3Val = BaroSeaVal
            Case "Wind Bearing"
                Var3Val = WindBearingVal
            Case "Wind Direction"
                Var3Val = WindBearingVal
            Case "Wind Speed"
                Var3Val = WindGustVal
            Case "Wind Chill"
                Var3Val = OutsideWindChillVal
            Case "Average Wind Speed"
                Var3Val = WindAveVal
            Case "Current Rain Rate"
                Var3Val = RainCurrentVal
            Case "Total Rain"
                Var3Val = RainTotalVal
        End Select
        ' If any of the three names matched no Case, the function stops here and returns Nothing
        ' without comparing or sending anything.
        If IsNothing(Var1Val) = True Or IsNothing(Var2Val) = True Or IsNothing(Var3Val) = True Then Exit Function
        ' VB's And does not short-circuit, so all three Compare calls run even when an earlier one
        ' is False.
        If Compare(CStr(Var1Val), TmpVal1, TmpOp1) And Compare(CStr(Var2Val), TmpVal2, TmpOp2) And Compare(CStr(Var3Val), TmpVal5, TmpOp3) Then
            ' The result of TripleAndEMail is kept in Fired but does not affect the return value.
            ' The function reports True whenever the conditions match.
            Fired = TripleAndEMail(Recipient, EventStr1, CStr(Var1Val), TmpVal1, TmpOp1, EventStr2, CStr(Var2Val), TmpVal2, TmpOp2, EventStr3, CStr(Var3Val), TmpVal5, TmpOp3)
            TripleAndAlert = True
        End If

    End Function
    ''' <summary>
    ''' Rate limit for one alert, keyed by its registry section name. It returns True when no
    ''' LastFired value is stored, or when more than five whole minutes have passed since it.
    ''' </summary>
    Function Been5Mins(ByRef EMailAlert As String) As Boolean

        ' A missing setting returns here, before CDate is reached. CDate would raise an error on
        ' an empty string, and also on any stored text that is not a date.
        If GetSetting("WeatherMachine", EMailAlert, "LastFired", "") = "" Then
            Return True
        End If
        ' DateDiff counts minute boundaries crossed. For example, LastFired 10:00 checked at 10:05
        ' gives 5, which is not above 5, so the result is False. At 10:06 it gives 6, so the
        ' result is True.
        If DateDiff(Microsoft.VisualBasic.DateInterval.Minute, CDate(GetSetting("WeatherMachine", EMailAlert, "LastFired", "")), Now) > 5 Or GetSetting("WeatherMachine", EMailAlert, "LastFired", "") = "" Then
            Been5Mins = True
        Else
            Been5Mins = False
        End If
    End Function
    ''' <summary>
    ''' Downloads the remote ftpsave.txt into the working folder. Parsing is done by
    ''' InetGet_StateChanged when the control reports icResponseCompleted, not by this routine.
    ''' </summary>
    Sub GetDataFromFTPSite()
        On Error GoTo GetDataFromFTPSiteERR
        Dim fso As New Scripting.FileSystemObject
        Dim fsoF As Scripting.File
        ' Any existing local ftpsave.txt is deleted first, so a failed download cannot leave an
        ' older copy in place to be read as if it were new.
        If Dir("ftpsave.txt", FileAttribute.Normal) = "" Then
            GoTo getftpfile
        Else
            fsoF = fso.GetFile("ftpsave.txt")
            fsoF.Delete()
        End If

getftpfile:

        ' The server, user and remote folder come from the FTPSession registry section. The
        ' password comes from GetFTPPassword.
        InetGet.Protocol = ProtocolConstants.icFTP
        InetGet.URL = GetSetting("WeatherMachine", "FTPSession", "GetDataFTPLocation", "")
        InetGet.UserName = GetSetting("WeatherMachine", "FTPSession", "GetDataUser", "")
        InetGet.Password = GetFTPPassword("GetDataPassword")
        ' The folder setting is joined directly to the file name, so it needs a trailing
        ' separator. For example, "/wx/" gives "Get /wx/ftpsave.txt ftpsave.txt".
        Dim FTPString As String = "Get " & GetSetting("WeatherMachine", "FTPSession", "GetDataFTPDIRLocation", "") & "ftpsave.txt ftpsave.txt"
        ' RequestTimeout on the Internet Transfer control is in seconds.
        InetGet.RequestTimeout = 60

        InetGet.Execute("", FTPString, "", "")

        ' Execute returns at once. This loop keeps the form responsive and lets StateChanged
        ' events run until the transfer ends.
        While InetGet.StillExecuting
            Application.DoEvents()
        End While

        ' Closes the FTP session only after the Get has finished. Sending Close while
        ' StillExecuting is True would raise a control error.
        InetGet.Execute("", "Close", "", "")

        Exit Sub
' Errors are logged to problems.log, as on the upload path.
GetDataFromFTPSiteERR:
        ' Any error, including one from the delete or from Execute, lands here. It is logged once
        ' and the routine returns.
        DebugStr = "GetDataFTP Problem, ErrorString = " + Err.Description + "."
        LogProblem()
        Exit Sub
    End Sub
    ''' <summary>
    ''' Progress states are only printed to the debug output. Only icError and icResponseCompleted
    ''' change the form's FTPStatus and FTPLastSent labels for the upload.
    ''' </summary>
    Private Sub InetSend_StateChanged(ByVal eventSender As System.Object, ByVal eventArgs As AxInetCtlsObjects.DInetEvents_StateChangedEvent) Handles InetSend.StateChanged
        Select Case eventArgs.state

            ' Nothing happened yet
            Case StateConstants.icNone
                Debug.Print("InetSend Nothing to report.")

                ' Looking up URL IP address.
            Case StateConstants.icResolvingHost
                Debug.Print("InetSend Looking up IP address.")

                ' Found URL IP address.
            Case StateConstants.icHostResolved
                Debug.Print("InetSend Successfully found IP address.")

                ' Connecting to host.
            Case StateConstants.icConnecting
                Debug.Print("InetSend Connecting to host.")

                ' Connected to host.
            Case StateConstants.icConnected
                Debug.Print("InetSend Connected to host.")

                ' Sending request to host.
            Case StateConstants.icRequesting
                Debug.Print("InetSend Sending request to host.")

                ' Successfully sent request.
            Case StateConstants.icRequestSent
                Debug.Print("InetSend Successfully sent request to host.")

                ' Receiving response.
            Case StateConstants.icReceivingResponse
                Debug.Print("InetSend Receiving response from host.")

                ' Successfully received response.
            Case StateConstants.icResponseReceived
                Debug.Print("InetSend Successfully received response from host.")

                ' Disconnecting from host.
            Case StateConstants.icDisconnecting
                Debug.Print("InetSend Disconnecting from host.")

                ' Disconnected from host.
            Case StateConstants.icDisconnected
                Debug.Print("InetSend Disconnected from host.")

                ' An error occurred while trying
                ' to communicate with the host.
            Case StateConstants.icError
                Debug.Print("InetSend  An error occurred in communicating with the host computer.")
                ' A ResponseCode of 0 is shown as a name-resolution failure, and 12003 as a
                ' permission failure. Any other code shows the server's ResponseInfo text.
                If InetSend.ResponseCode = 0 Then
                    FTPStatus.Text = "Name not resolved"
                ElseIf InetSend.ResponseCode = 12003 Then
                    FTPStatus.Text = "Permission denied"
                Else
                    FTPStatus.Text = InetSend.ResponseInfo
                End If
                ' The time and the date go on two lines of the label, joined by a line feed.
                FTPLastSent.Text = TimeOfDay & VB.vbLf & Today

                ' Request completed.
            Case StateConstants.icResponseCompleted
                FTPStatus.Text = "Upload Complete"
                FTPLastSent.Text = TimeOfDay & VB.vbLf & Today

        End Select

    End Sub

    ''' <summary>
    ''' Uploads the local save.txt to the configured server under the remote name ftpsave.txt. That
    ''' is the same file name GetDataFromFTPSite fetches, although each direction has its own
    ''' server, user, password and folder settings.
    ''' </summary>
    Private Sub SendDataToFTPSite()
        On Error GoTo SendDataToFTPSiteERR
        ' SaveData is called before the Put is issued.
        SaveData()
        InetSend.Protocol = ProtocolConstants.icFTP
        InetSend.URL = GetSetting("WeatherMachine", "FTPSession", "SaveDataFTPLocation", "")
        InetSend.UserName = GetSetting("WeatherMachine", "FTPSession", "SaveDataUser", "")
        InetSend.Password = GetFTPPassword("SaveDataPassword")
        InetSend.RequestTimeout = 60
        ' As with the download, the folder setting is concatenated directly, so it must end with a
        ' separator.
        Dim FTPString As String = "Put save.txt " & GetSetting("WeatherMachine", "FTPSession", "SaveDataFTPDIRLocation", "") & "ftpsave.txt"
        InetSend.Execute("", FTPString, "", "")

        ' Same DoEvents wait as the download path. Completion is shown by InetSend_StateChanged.
        While InetSend.StillExecuting
            Application.DoEvents()
        End While

        InetSend.Execute("", "Close", "", "")

        Exit Sub
SendDataToFTPSiteERR:
        ' The message goes through the shared DebugStr field, which LogProblem reads.
        DebugStr = "SendDataFTP Problem, state = 1, ErrorString = " + Err.Description + "."
        LogProblem()
        Exit Sub
    End Sub

    ''' <summary>
    ''' Shared between both error handlers and LogProblem. It must be assigned immediately before
    ''' each LogProblem call, or the previous message is logged again.
    ''' </summary>
    Private DebugStr As String

    ''' <summary>
    ''' Appends DebugStr, stamped with the time, to problems.log in the working folder.
    ''' </summary>
    Private Sub LogProblem()
        ' AppendAllText creates problems.log if it is missing. The relative path depends on the
        ' current working folder.
        System.IO.File.AppendAllText("problems.log", Now & "  " & DebugStr & vbNewLine)
    End Sub
    ''' <summary>
    ''' Mirrors InetSend_StateChanged for downloads. Here ResponseCode 12003 is reported as a
    ''' missing file rather than a permission failure.
    ''' </summary>
    Sub InetGet_StateChanged(ByVal eventSender As System.Object, ByVal eventArgs As AxInetCtlsObjects.DInetEvents_StateChangedEvent) Handles InetGet.StateChanged
        Select Case eventArgs.state

            ' Nothing happened yet
            Case StateConstants.icNone
                Debug.Print("InetGet Nothing to report.")

                ' Looking up URL IP address.
            Case StateConstants.icResolvingHost
                Debug.Print("InetGet Looking up IP address.")

                ' Found URL IP address.
            Case StateConstants.icHostResolved
                Debug.Print("InetGet Successfully found IP address.")

                ' Connecting to host.
            Case StateConstants.icConnecting
                Debug.Print("InetGet Connecting to host.")

                ' Connected to host.
            Case StateConstants.icConnected
                Debug.Print("InetGet Connected to host.")

                ' Sending request to host.
            Case StateConstants.icRequesting
                Debug.Print("InetGet Sending request to host.")

                ' Successfully sent request.
            Case StateConstants.icRequestSent
                Debug.Print("InetGet Successfully sent request to host.")

                ' Receiving response.
            Case StateConstants.icReceivingResponse
                Debug.Print("InetGet Receiving response from host.")

                ' Successfully received response.
            Case StateConstants.icResponseReceived
                Debug.Print("InetGet Successfully received response from host.")

                ' Disconnecting from host.
            Case StateConstants.icDisconnecting
                Debug.Print("InetGet Disconnecting from host.")

                ' Disconnected from host.
            Case StateConstants.icDisconnected
                Debug.Print("InetGet Disconnected from host.")

                ' An error occurred while trying
                ' to communicate with the host.
            Case StateConstants.icError
                Debug.Print("InetGet An error occurred in communicating with the host computer.")
                If InetGet.ResponseCode = 12003 Then
                    FTPStatus.Text = "No such file or directory"
                Else
                    FTPStatus.Text = InetGet.ResponseInfo
                End If
                FTPLastSent.Text = TimeOfDay & VB.vbLf & Today

                ' Request completed.
            Case StateConstants.icResponseCompleted
                ' On completion the label is updated first, and then the downloaded file is
                ' loaded.
                FTPStatus.Text = "Download Complete"
                FTPLastSent.Text = TimeOfDay & VB.vbLf & Today
                ' This is the local file name that GetDataFromFTPSite deleted and then requested.
                Dim tmpStr As String = "ftpsave.txt"
                LoadLastSession(tmpStr)

        End Select

    End Sub
    ''' <summary>
    ''' Drawing uses the Graphics object from the paint event, so the wind-speed line is redrawn
    ''' whenever Picture1 is invalidated.
    ''' </summary>
    Private Sub Picture1_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Picture1.Paint

        Dim g As Graphics
        g = e.Graphics
        DrawWindSpeedLine(g)

    End Sub

    ''' <summary>
    ''' Same pattern as above, for the wind direction drawn on Image1.
    ''' </summary>
    Private Sub Image1_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Image1.Paint

        Dim g As Graphics
        g = e.Graphics
        DrawDirection(g)

    End Sub

    ''' <summary>
    ''' Restores a window hidden to the tray. ShowInTaskbar is set back to True alongside the window
    ''' state.
    ''' </summary>
    Private Sub ContextRestoreMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ContextRestoreMenu.Click
        Me.WindowState = FormWindowState.Normal
        Me.ShowInTaskbar = True
    End Sub

    ''' <summary>
    ''' Closing the form goes through the normal FormClosing path.
    ''' </summary>
    Private Sub ContextExitMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ContextExitMenu.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Starts playback only when the timer is idle, so repeated clicks during playback do nothing.
    ''' </summary>
    Sub Image7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Image7.Click
        If PlayBackTimer.Enabled = False Then
            ' Playback restarts from position 0 and reads diary.txt as file number 3 in binary
            ' mode. File number 3 must be closed before the next start, because FileOpen raises an
            ' error on a number that is already open.
            PlayBackPosition = 0
            FileOpen(3, "diary.txt", OpenMode.Binary)
            PlayBackTimer.Enabled = True
            ' An interval of 1 millisecond asks for ticks as fast as the Windows Forms timer can
            ' deliver them.
            PlayBackTimer.Interval = 1
        End If
    End Sub

    ''' <summary>
    ''' Double-clicking the tray icon does the same as the Restore menu item.
    ''' </summary>
    Private Sub notifyIcon1_DoubleClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles NotifyIcon1.DoubleClick
        Me.WindowState = FormWindowState.Normal
        Me.ShowInTaskbar = True
    End Sub


End Class
