Partial Class MainConsole
	Inherits System.Windows.Forms.Form

    Public WithEvents Image3 As System.Windows.Forms.PictureBox
    Public WithEvents LastUpdateOn As System.Windows.Forms.Label
    Public WithEvents Image14 As System.Windows.Forms.PictureBox
    Public WithEvents Image13 As System.Windows.Forms.PictureBox
    Public WithEvents Image12 As System.Windows.Forms.PictureBox
    Public WithEvents Image11 As System.Windows.Forms.PictureBox
    Public WithEvents MenuFtpSession As System.Windows.Forms.MenuItem
    Public WithEvents MenuComPort As System.Windows.Forms.MenuItem
    Public WithEvents MenuReset As System.Windows.Forms.MenuItem
    Public WithEvents SetWebImage As System.Windows.Forms.MenuItem
    Public WithEvents MenuFarenheit As System.Windows.Forms.MenuItem
    Public WithEvents MenuSetLanguage As System.Windows.Forms.MenuItem
    Public WithEvents EMailAlertMenu As System.Windows.Forms.MenuItem
    Public WithEvents SaveSessionMenu As System.Windows.Forms.MenuItem
    Public WithEvents ShowData As System.Windows.Forms.MenuItem
    Public WithEvents MenuExit As System.Windows.Forms.MenuItem
    Public WithEvents MenuOptions As System.Windows.Forms.MenuItem
    Public WithEvents MenuAbout As System.Windows.Forms.MenuItem
    Public WithEvents MenuHelp As System.Windows.Forms.MenuItem
    Public WithEvents knotPicture As System.Windows.Forms.PictureBox
    Friend WithEvents AlertStatusLabel As System.Windows.Forms.Label
    Friend WithEvents AlertStatus As System.Windows.Forms.Label
    Friend WithEvents AlertLastSentLabel As System.Windows.Forms.Label
    Friend WithEvents AlertLastSent As System.Windows.Forms.Label
    Public WithEvents Sens3Frame As System.Windows.Forms.GroupBox
    Public WithEvents Sens3HighLowButton As System.Windows.Forms.Button
    Public WithEvents Label33 As System.Windows.Forms.Label
    Public WithEvents Label32 As System.Windows.Forms.Label
    Public WithEvents Label31 As System.Windows.Forms.Label
    Public WithEvents Sens3Temp As System.Windows.Forms.Label
    Public WithEvents Sens3Dew As System.Windows.Forms.Label
    Public WithEvents Sens3Hum As System.Windows.Forms.Label
    Public WithEvents Sens3HighLowLabel As System.Windows.Forms.Label
    Public WithEvents Sens3HighLow As System.Windows.Forms.Label
    Public WithEvents OutsideFrame As System.Windows.Forms.GroupBox
    Public WithEvents ChangeOutsideLowHigh As System.Windows.Forms.Button
    Public WithEvents OutsideHighLow As System.Windows.Forms.Label
    Public WithEvents LabelOutsideHighLow As System.Windows.Forms.Label
    Public WithEvents OutsideHumidity As System.Windows.Forms.Label
    Public WithEvents OutsideDew As System.Windows.Forms.Label
    Public WithEvents OutsideTemp As System.Windows.Forms.Label
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents Sens2Frame As System.Windows.Forms.GroupBox
    Public WithEvents Sens2HighLowButton As System.Windows.Forms.Button
    Public WithEvents Sens2HighLow As System.Windows.Forms.Label
    Public WithEvents Sens2HighLowLabel As System.Windows.Forms.Label
    Public WithEvents Sens2Hum As System.Windows.Forms.Label
    Public WithEvents Sens2Dew As System.Windows.Forms.Label
    Public WithEvents Sens2Temp As System.Windows.Forms.Label
    Public WithEvents Label21 As System.Windows.Forms.Label
    Public WithEvents Label17 As System.Windows.Forms.Label
    Public WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents NotifyIcon1 As System.Windows.Forms.NotifyIcon
    Friend WithEvents ContextMenu1 As System.Windows.Forms.ContextMenu
    Friend WithEvents ContextRestoreMenu As System.Windows.Forms.MenuItem
    Friend WithEvents ContextExitMenu As System.Windows.Forms.MenuItem
	Friend WithEvents RecordPlaybackFrame As System.Windows.Forms.GroupBox
    Public WithEvents Image7 As System.Windows.Forms.PictureBox
	Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents FTPLastSentLabel As System.Windows.Forms.Label
    Friend WithEvents FTPStatusLabel As System.Windows.Forms.Label
    Friend WithEvents FTPLastSent As System.Windows.Forms.Label
    ''' <summary>
    ''' Adds Control to Parent at the given bounds, with Text as its caption when one is given.
    ''' </summary>
    Private Shared Sub Place(ByVal Parent As Control, ByVal Control As Control, ByVal X As Integer, ByVal Y As Integer, ByVal Width As Integer, ByVal Height As Integer, Optional ByVal Text As String = Nothing)
        Control.SetBounds(X, Y, Width, Height)
        If Text IsNot Nothing Then Control.Text = Text
        Parent.Controls.Add(Control)
    End Sub

    ''' <summary>
    ''' Lays out a frame of readings: a caption and its value on each of four rows, then the high/low
    ''' button.
    ''' </summary>
    Private Shared Sub PlaceReadings(ByVal Frame As GroupBox, ByVal Captions() As Label, ByVal Values() As Label, ByVal Toggle As Button)
        For Row As Integer = 0 To 3
            Place(Frame, Captions(Row), 8, 20 + 22 * Row, 110, 18)
            Place(Frame, Values(Row), 120, 20 + 22 * Row, 112, 18)
        Next
        Place(Frame, Toggle, 8, 112, 224, 26, "High / Low")
    End Sub

    ''' <summary>
    ''' Creates the console's controls. Captions that LoadResourceStrings sets at Load are left empty.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As New System.Resources.ResourceManager(GetType(MainConsole))
        Me.components = New System.ComponentModel.Container()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.MoonTimer = New System.Windows.Forms.Timer(Me.components)
        Me.PlayBackTimer = New System.Windows.Forms.Timer(Me.components)
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.MSComm1 = New AxMSCommLib.AxMSComm
        Me.mpssession = New AxMSMAPI.AxMAPISession
        Me.mpmMessage = New AxMSMAPI.AxMAPIMessages
        Me.InetGet = New AxInetCtlsObjects.AxInet
        Me.InetSend = New AxInetCtlsObjects.AxInet
        Me.Controls.AddRange(New Control() {Me.MSComm1, Me.mpssession, Me.mpmMessage, Me.InetGet, Me.InetSend})

        'Menus and the tray icon
        Me.MenuComPort = New MenuItem("Change COM port")
        Me.MenuReset = New MenuItem("Reset data")
        Me.SetWebImage = New MenuItem("Set up web image")
        Me.MenuFarenheit = New MenuItem("Set temperature and speed")
        Me.MenuSetLanguage = New MenuItem("Set language")
        Me.EMailAlertMenu = New MenuItem("E-mail alert settings")
        Me.MenuFtpSession = New MenuItem("FTP settings")
        Me.SaveSessionMenu = New MenuItem("Save session data")
        Me.ShowData = New MenuItem("Show byte data")
        Me.MenuExit = New MenuItem("Exit")
        Me.MenuOptions = New MenuItem("Options", New MenuItem() {Me.MenuComPort, Me.MenuReset, Me.SetWebImage, Me.MenuFarenheit, Me.MenuSetLanguage, Me.EMailAlertMenu, Me.MenuFtpSession, Me.SaveSessionMenu, Me.ShowData, Me.MenuExit})
        Me.MenuAbout = New MenuItem("About")
        Me.MenuHelp = New MenuItem("Help", New MenuItem() {Me.MenuAbout})
        Me.MainMenu1 = New MainMenu(Me.components)
        Me.MainMenu1.MenuItems.AddRange(New MenuItem() {Me.MenuOptions, Me.MenuHelp})
        Me.Menu = Me.MainMenu1
        Me.ContextRestoreMenu = New MenuItem("Restore")
        Me.ContextExitMenu = New MenuItem("Exit")
        Me.ContextMenu1 = New ContextMenu(New MenuItem() {Me.ContextRestoreMenu, Me.ContextExitMenu})
        Me.NotifyIcon1 = New NotifyIcon(Me.components)
        ' Mono's NotifyIcon leaves the container it is given empty. Left out of components, the icon
        ' is not disposed with the console, and its finalizer hangs the program at exit.
        Me.components.Add(Me.NotifyIcon1)
        Me.NotifyIcon1.ContextMenu = Me.ContextMenu1
        Me.NotifyIcon1.Icon = CType(resources.GetObject("NotifyIcon1.Icon"), System.Drawing.Icon)
        Me.NotifyIcon1.Text = "WMR-918/968 Weather Machine"
        Me.NotifyIcon1.Visible = True

        'Inside readings
        Me.Frame2 = New GroupBox
        Me.Label14 = New Label
        Me.Label16 = New Label
        Me.Label15 = New Label
        Me.LabelInsideHighLow = New Label
        Me.InsideTemp = New Label
        Me.InsideDew = New Label
        Me.InsideHumidity = New Label
        Me.InsideHighLow = New Label
        Me.ChangeInsideLowHigh = New Button
        Place(Me, Me.Frame2, 5, 5, 240, 150)
        PlaceReadings(Me.Frame2, {Me.Label14, Me.Label16, Me.Label15, Me.LabelInsideHighLow}, {Me.InsideTemp, Me.InsideDew, Me.InsideHumidity, Me.InsideHighLow}, Me.ChangeInsideLowHigh)

        'Outside readings, and the three extra sensors at the same place
        Me.OutsideFrame = New GroupBox
        Me.Label4 = New Label
        Me.Label6 = New Label
        Me.Label5 = New Label
        Me.LabelOutsideHighLow = New Label
        Me.OutsideTemp = New Label
        Me.OutsideDew = New Label
        Me.OutsideHumidity = New Label
        Me.OutsideHighLow = New Label
        Me.ChangeOutsideLowHigh = New Button
        Place(Me, Me.OutsideFrame, 250, 5, 240, 150)
        PlaceReadings(Me.OutsideFrame, {Me.Label4, Me.Label6, Me.Label5, Me.LabelOutsideHighLow}, {Me.OutsideTemp, Me.OutsideDew, Me.OutsideHumidity, Me.OutsideHighLow}, Me.ChangeOutsideLowHigh)
        Me.Sens1Frame = New GroupBox
        Me.Label25 = New Label
        Me.Label27 = New Label
        Me.Label26 = New Label
        Me.Sens1HighLowLabel = New Label
        Me.Sens1Temp = New Label
        Me.Sens1Dew = New Label
        Me.Sens1Hum = New Label
        Me.Sens1HighLow = New Label
        Me.Sens1HighLowButton = New Button
        Place(Me, Me.Sens1Frame, 250, 5, 240, 150)
        PlaceReadings(Me.Sens1Frame, {Me.Label25, Me.Label27, Me.Label26, Me.Sens1HighLowLabel}, {Me.Sens1Temp, Me.Sens1Dew, Me.Sens1Hum, Me.Sens1HighLow}, Me.Sens1HighLowButton)
        Me.Sens1Frame.Visible = False
        Me.Sens2Frame = New GroupBox
        Me.Label21 = New Label
        Me.Label13 = New Label
        Me.Label17 = New Label
        Me.Sens2HighLowLabel = New Label
        Me.Sens2Temp = New Label
        Me.Sens2Dew = New Label
        Me.Sens2Hum = New Label
        Me.Sens2HighLow = New Label
        Me.Sens2HighLowButton = New Button
        Place(Me, Me.Sens2Frame, 250, 5, 240, 150)
        PlaceReadings(Me.Sens2Frame, {Me.Label21, Me.Label13, Me.Label17, Me.Sens2HighLowLabel}, {Me.Sens2Temp, Me.Sens2Dew, Me.Sens2Hum, Me.Sens2HighLow}, Me.Sens2HighLowButton)
        Me.Sens2Frame.Visible = False
        Me.Sens3Frame = New GroupBox
        Me.Label31 = New Label
        Me.Label33 = New Label
        Me.Label32 = New Label
        Me.Sens3HighLowLabel = New Label
        Me.Sens3Temp = New Label
        Me.Sens3Dew = New Label
        Me.Sens3Hum = New Label
        Me.Sens3HighLow = New Label
        Me.Sens3HighLowButton = New Button
        Place(Me, Me.Sens3Frame, 250, 5, 240, 150)
        PlaceReadings(Me.Sens3Frame, {Me.Label31, Me.Label33, Me.Label32, Me.Sens3HighLowLabel}, {Me.Sens3Temp, Me.Sens3Dew, Me.Sens3Hum, Me.Sens3HighLow}, Me.Sens3HighLowButton)
        Me.Sens3Frame.Visible = False
        Me.ChangeSensorView = New Button
        Place(Me, Me.ChangeSensorView, 250, 160, 240, 24, "Next sensor")

        'Humidex and the time of the last reading
        Me.HumidexFrame = New GroupBox
        Me.InsideHumidexLabel = New Label
        Me.OutsideHumidexLabel = New Label
        Me.HumidexInside = New Label
        Me.HumidexOutside = New Label
        Place(Me, Me.HumidexFrame, 5, 158, 240, 70, "Humidex")
        Place(Me.HumidexFrame, Me.InsideHumidexLabel, 8, 20, 70, 18, "Inside")
        Place(Me.HumidexFrame, Me.OutsideHumidexLabel, 8, 42, 70, 18, "Outside")
        Place(Me.HumidexFrame, Me.HumidexInside, 80, 20, 155, 18)
        Place(Me.HumidexFrame, Me.HumidexOutside, 80, 42, 155, 18)
        Me.LastUpdateOn = New Label
        Place(Me, Me.LastUpdateOn, 250, 190, 240, 38)

        'Wind: the speed dial (Picture1) and the compass (Image1)
        Me.Frame3 = New GroupBox
        Me.Picture1 = New Panel
        Me.Image1 = New PictureBox
        Me.CompassDirection = New Label
        Me.Picture2 = New Panel
        Me.BeaufortLabel = New Label
        Me.Line1 = New Label
        Me.Label1 = New Label
        Me.GustLabel = New Label
        Me.Label3 = New Label
        Me.Label7 = New Label
        Me.Label11 = New Label
        Me.GustDirection = New Label
        Me.GustSpeed = New Label
        Me.AverageSpeed = New Label
        Me.WindChill = New Label
        Me.MaxGust = New Label
        Me.WindMaxGustTimeDateLabel = New Label
        Place(Me, Me.Frame3, 495, 5, 270, 225)
        Place(Me.Frame3, Me.Picture1, 8, 18, 86, 90)
        Me.Picture1.BackgroundImageLayout = ImageLayout.Stretch
        Place(Me.Frame3, Me.Image1, 100, 22, 82, 80)
        Place(Me.Image1, Me.CompassDirection, 34, 33, 13, 15)
        Me.CompassDirection.BackColor = Color.Transparent
        Place(Me.Frame3, Me.Picture2, 176, 22, 80, 80)
        Me.Picture2.BorderStyle = BorderStyle.FixedSingle
        Place(Me.Picture2, Me.BeaufortLabel, 2, 2, 74, 74)
        Me.BeaufortLabel.TextAlign = ContentAlignment.MiddleCenter
        Place(Me.Frame3, Me.Line1, 8, 112, 254, 2)
        Me.Line1.BorderStyle = BorderStyle.FixedSingle
        Place(Me.Frame3, Me.Label1, 8, 118, 150, 17)
        Place(Me.Frame3, Me.GustLabel, 8, 136, 150, 17)
        Place(Me.Frame3, Me.Label3, 8, 154, 150, 17)
        Place(Me.Frame3, Me.Label7, 8, 172, 150, 17)
        Place(Me.Frame3, Me.Label11, 8, 190, 150, 17)
        Place(Me.Frame3, Me.GustDirection, 160, 118, 102, 17)
        Place(Me.Frame3, Me.GustSpeed, 160, 136, 102, 17)
        Place(Me.Frame3, Me.AverageSpeed, 160, 154, 102, 17)
        Place(Me.Frame3, Me.WindChill, 160, 172, 102, 17)
        Place(Me.Frame3, Me.MaxGust, 160, 190, 102, 17)
        Place(Me.Frame3, Me.WindMaxGustTimeDateLabel, 8, 206, 254, 16)

        'Rain and forecast
        Me.RainFrame = New GroupBox
        Me.Label10 = New Label
        Me.Label12 = New Label
        Me.TotalSince = New Label
        Me.RainRate = New Label
        Me.RainYesterday = New Label
        Me.RainTotal = New Label
        Place(Me, Me.RainFrame, 770, 5, 215, 110)
        Place(Me.RainFrame, Me.Label10, 8, 20, 100, 18)
        Place(Me.RainFrame, Me.Label12, 8, 42, 100, 18)
        Place(Me.RainFrame, Me.TotalSince, 8, 64, 100, 18)
        Place(Me.RainFrame, Me.RainRate, 110, 20, 100, 18)
        Place(Me.RainFrame, Me.RainYesterday, 110, 42, 100, 18)
        Place(Me.RainFrame, Me.RainTotal, 110, 64, 100, 18)
        Me.Frame4 = New GroupBox
        Me.Image6 = New PictureBox
        Place(Me, Me.Frame4, 770, 120, 215, 110)
        Place(Me.Frame4, Me.Image6, 8, 18, 199, 84)
        Me.Image6.SizeMode = PictureBoxSizeMode.Zoom

        'Temperature and wind charts, each with its web picture pane at the same place
        Me.Frame6 = New GroupBox
        Me.MSChart2 = New AxMSChart20Lib.AxMSChart
        Me.Label18 = New Label
        Me.Label19 = New Label
        Place(Me, Me.Frame6, 5, 235, 485, 245)
        Place(Me.Frame6, Me.MSChart2, 8, 18, 469, 200)
        Place(Me.Frame6, Me.Label18, 8, 222, 150, 17)
        Me.Label18.ForeColor = Color.Red
        Place(Me.Frame6, Me.Label19, 160, 222, 150, 17)
        Me.Label19.ForeColor = Color.Blue
        Me.AxWebBrowser1 = New AxSHDocVw.AxWebBrowser
        Place(Me, Me.AxWebBrowser1, 5, 235, 485, 245)
        Me.AxWebBrowser1.Visible = False
        Me.SwitchView1 = New Button
        Me.Refresh1 = New Button
        Place(Me, Me.SwitchView1, 5, 483, 240, 24)
        Place(Me, Me.Refresh1, 250, 483, 240, 24)
        Me.Refresh1.Visible = False
        Me.Frame7 = New GroupBox
        Me.MSChart1 = New AxMSChart20Lib.AxMSChart
        Me.Label23 = New Label
        Me.Label20 = New Label
        Place(Me, Me.Frame7, 495, 235, 490, 245)
        Place(Me.Frame7, Me.MSChart1, 8, 18, 474, 200)
        Place(Me.Frame7, Me.Label23, 8, 222, 150, 17)
        Me.Label23.ForeColor = Color.Red
        Place(Me.Frame7, Me.Label20, 160, 222, 150, 17)
        Me.Label20.ForeColor = Color.Blue
        Me.AxWebBrowser2 = New AxSHDocVw.AxWebBrowser
        Place(Me, Me.AxWebBrowser2, 495, 235, 490, 245)
        Me.AxWebBrowser2.Visible = False
        Me.SwitchView2 = New Button
        Me.Refresh2 = New Button
        Place(Me, Me.SwitchView2, 495, 483, 240, 24)
        Place(Me, Me.Refresh2, 740, 483, 245, 24)
        Me.Refresh2.Visible = False

        'Pressure and moon
        Me.Frame8 = New GroupBox
        Me.MSChart3 = New AxMSChart20Lib.AxMSChart
        Me.Label8 = New Label
        Me.Label9 = New Label
        Me.BaroPressure = New Label
        Me.SeaLevelPressure = New Label
        Place(Me, Me.Frame8, 5, 512, 330, 183)
        Place(Me.Frame8, Me.MSChart3, 8, 18, 314, 120)
        Place(Me.Frame8, Me.Label8, 8, 142, 120, 17)
        Place(Me.Frame8, Me.Label9, 8, 160, 120, 17)
        Place(Me.Frame8, Me.BaroPressure, 130, 142, 190, 17)
        Place(Me.Frame8, Me.SeaLevelPressure, 130, 160, 190, 17)
        Me.MoonFrame = New GroupBox
        Me.MoonPicture = New PictureBox
        Me.MoonPhaseLabel = New Label
        Me.MoonPercentLabel = New Label
        Place(Me, Me.MoonFrame, 340, 512, 150, 183, "Moon")
        Place(Me.MoonFrame, Me.MoonPicture, 35, 20, 80, 80)
        Me.MoonPicture.SizeMode = PictureBoxSizeMode.Zoom
        Place(Me.MoonFrame, Me.MoonPhaseLabel, 8, 108, 134, 18)
        Place(Me.MoonFrame, Me.MoonPercentLabel, 8, 130, 134, 18)
        Me.MoonPhaseLabel.TextAlign = ContentAlignment.MiddleCenter
        Me.MoonPercentLabel.TextAlign = ContentAlignment.MiddleCenter

        'E-mail alerts, FTP, playback and the byte data
        Me.AlertFrame = New GroupBox
        Me.AlertStatusLabel = New Label
        Me.AlertLastSentLabel = New Label
        Me.AlertStatus = New Label
        Me.AlertLastSent = New Label
        Place(Me, Me.AlertFrame, 495, 512, 200, 82, "E-mail alerts")
        Place(Me.AlertFrame, Me.AlertStatusLabel, 8, 20, 70, 17, "Status:")
        Place(Me.AlertFrame, Me.AlertLastSentLabel, 8, 40, 70, 17, "Last sent:")
        Place(Me.AlertFrame, Me.AlertStatus, 80, 20, 115, 17)
        Place(Me.AlertFrame, Me.AlertLastSent, 80, 40, 115, 36)
        Me.FTPFrame = New GroupBox
        Me.Button1 = New Button
        Me.FTPStatusLabel = New Label
        Me.FTPLastSentLabel = New Label
        Me.FTPStatus = New Label
        Me.FTPLastSent = New Label
        Place(Me, Me.FTPFrame, 495, 597, 200, 98, "FTP")
        Place(Me.FTPFrame, Me.Button1, 8, 18, 184, 22, "Send now")
        Place(Me.FTPFrame, Me.FTPStatusLabel, 8, 44, 70, 17, "Status:")
        Place(Me.FTPFrame, Me.FTPLastSentLabel, 8, 62, 70, 17, "Last sent:")
        Place(Me.FTPFrame, Me.FTPStatus, 80, 44, 115, 17)
        Place(Me.FTPFrame, Me.FTPLastSent, 80, 62, 115, 32)
        Me.RecordPlaybackFrame = New GroupBox
        Me.Image7 = New PictureBox
        Place(Me, Me.RecordPlaybackFrame, 700, 512, 110, 82, "Playback")
        Place(Me.RecordPlaybackFrame, Me.Image7, 8, 18, 94, 56)
        Me.Image7.BorderStyle = BorderStyle.Fixed3D
        Me.ToolTip1.SetToolTip(Me.Image7, "Replay diary.txt")
        Me.IlluminatedLabel = New Label
        Place(Me, Me.IlluminatedLabel, 815, 512, 170, 40)
        Me.Image2 = New PictureBox
        Me.Image3 = New PictureBox
        Me.Image4 = New PictureBox
        Me.Image5 = New PictureBox
        Place(Me, Me.Image2, 815, 556, 36, 36)
        Place(Me, Me.Image3, 859, 556, 36, 36)
        Place(Me, Me.Image4, 903, 556, 36, 36)
        Place(Me, Me.Image5, 947, 556, 36, 36)
        Me.DebugWindow = New TextBox
        Place(Me, Me.DebugWindow, 700, 597, 285, 98)
        Me.DebugWindow.Multiline = True
        Me.DebugWindow.ScrollBars = ScrollBars.Vertical

        'Hidden holders of the pictures that the code copies: forecast and dial faces
        Me.Image11 = New PictureBox With {.Image = CType(resources.GetObject("Image11.Image"), Image), .Visible = False}
        Me.Image12 = New PictureBox With {.Image = CType(resources.GetObject("Image12.Image"), Image), .Visible = False}
        Me.Image13 = New PictureBox With {.Image = CType(resources.GetObject("Image13.Image"), Image), .Visible = False}
        Me.Image14 = New PictureBox With {.Image = CType(resources.GetObject("Image14.Image"), Image), .Visible = False}
        Me.MPHPicture = New PictureBox With {.Image = CType(resources.GetObject("MPHPicture.Image"), Image), .Visible = False}
        Me.KPHPicture = New PictureBox With {.Image = CType(resources.GetObject("KPHPicture.Image"), Image), .Visible = False}
        Me.msPicture = New PictureBox With {.Image = CType(resources.GetObject("msPicture.Image"), Image), .Visible = False}
        Me.knotPicture = New PictureBox With {.Image = CType(resources.GetObject("knotPicture.Image"), Image), .Visible = False}
        Me.Controls.AddRange(New Control() {Me.Image11, Me.Image12, Me.Image13, Me.Image14, Me.MPHPicture, Me.KPHPicture, Me.msPicture, Me.knotPicture})

        Me.BackColor = Color.FromArgb(255, 255, 192)
        Me.ClientSize = New Size(990, 720)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "MainConsole"
    End Sub

End Class
