' Declares the controls of the MainConsole form as public WithEvents fields, so the rest of this
' partial class can bind their events with Handles clauses and other code in the assembly can
' reach them directly. Besides Windows Forms labels, buttons, group boxes, picture boxes, panels,
' a text box and a timer, the form holds ActiveX wrappers for MAPI mail, MSChart charts and MSComm
' serial communication.
#Region " Imports "

Imports System.Math
Imports Microsoft.VisualBasic.DateAndTime

#End Region

Partial Friend Class MainConsole
    Inherits System.Windows.Forms.Form


#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' Because each field is WithEvents, assigning a new control to it unhooks every Handles-bound
    ''' handler from the old object and hooks it to the new one, while setting a field to Nothing
    ''' leaves that control's events unhandled.
    ''' </summary>
    Public WithEvents AlertFrame As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' The MAPI message control usually works only after the session control has signed on and its
    ''' SessionID has been copied across, so these two fields are meant to be used as a pair.
    ''' </summary>
    Public WithEvents mpmMessage As AxMSMAPI.AxMAPIMessages
    Public WithEvents mpssession As AxMSMAPI.AxMAPISession
    Public WithEvents KPHPicture As System.Windows.Forms.PictureBox
    Public WithEvents MPHPicture As System.Windows.Forms.PictureBox
    Public WithEvents ChangeSensorView As System.Windows.Forms.Button
    Public WithEvents Refresh2 As System.Windows.Forms.Button
    Public WithEvents Refresh1 As System.Windows.Forms.Button
    Public WithEvents SwitchView2 As System.Windows.Forms.Button
    Public WithEvents SwitchView1 As System.Windows.Forms.Button
    ''' <summary>
    ''' The three MSChart fields are separate ActiveX chart instances, each configured and filled
    ''' with data independently of the others.
    ''' </summary>
    Public WithEvents MSChart3 As AxMSChart20Lib.AxMSChart
    Public WithEvents SeaLevelPressure As System.Windows.Forms.Label
    Public WithEvents Label9 As System.Windows.Forms.Label
    Public WithEvents Label8 As System.Windows.Forms.Label
    Public WithEvents BaroPressure As System.Windows.Forms.Label
    Public WithEvents Frame8 As System.Windows.Forms.GroupBox
    Public WithEvents MSChart1 As AxMSChart20Lib.AxMSChart
    Public WithEvents Label23 As System.Windows.Forms.Label
    Public WithEvents Label20 As System.Windows.Forms.Label
    Public WithEvents Frame7 As System.Windows.Forms.GroupBox
    Public WithEvents MSChart2 As AxMSChart20Lib.AxMSChart
    Public WithEvents Label18 As System.Windows.Forms.Label
    Public WithEvents Label19 As System.Windows.Forms.Label
    Public WithEvents Frame6 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' A Windows Forms timer raises Tick on the UI thread, so its handler can update these labels
    ''' without Invoke, and it stays idle until Enabled is set or Start is called.
    ''' </summary>
    Public WithEvents Timer1 As System.Windows.Forms.Timer
    Public WithEvents TotalSince As System.Windows.Forms.Label
    Public WithEvents Label12 As System.Windows.Forms.Label
    Public WithEvents Label10 As System.Windows.Forms.Label
    Public WithEvents RainYesterday As System.Windows.Forms.Label
    Public WithEvents RainTotal As System.Windows.Forms.Label
    Public WithEvents RainRate As System.Windows.Forms.Label
    Public WithEvents RainFrame As System.Windows.Forms.GroupBox
    Public WithEvents Image6 As System.Windows.Forms.PictureBox
    Public WithEvents Frame4 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' Picture1 and Picture2 are Panels despite their names, so they have no Image property of
    ''' their own and serve as containers for child controls.
    ''' </summary>
    Public WithEvents Picture1 As System.Windows.Forms.Panel
    Public WithEvents CompassDirection As System.Windows.Forms.Label
    Public WithEvents Line1 As System.Windows.Forms.Label
    Public WithEvents Image1 As System.Windows.Forms.PictureBox
    Public WithEvents Picture2 As System.Windows.Forms.Panel
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents GustDirection As System.Windows.Forms.Label
    Public WithEvents BeaufortLabel As System.Windows.Forms.Label
    Public WithEvents GustLabel As System.Windows.Forms.Label
    Public WithEvents GustSpeed As System.Windows.Forms.Label
    Public WithEvents WindMaxGustTimeDateLabel As System.Windows.Forms.Label
    Public WithEvents WindChill As System.Windows.Forms.Label
    Public WithEvents Label7 As System.Windows.Forms.Label
    Public WithEvents MaxGust As System.Windows.Forms.Label
    Public WithEvents Label11 As System.Windows.Forms.Label
    Public WithEvents AverageSpeed As System.Windows.Forms.Label
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents Frame3 As System.Windows.Forms.GroupBox
    Public WithEvents ChangeInsideLowHigh As System.Windows.Forms.Button
    Public WithEvents InsideHighLow As System.Windows.Forms.Label
    Public WithEvents LabelInsideHighLow As System.Windows.Forms.Label
    Public WithEvents InsideHumidity As System.Windows.Forms.Label
    Public WithEvents InsideDew As System.Windows.Forms.Label
    Public WithEvents InsideTemp As System.Windows.Forms.Label
    Public WithEvents Label16 As System.Windows.Forms.Label
    Public WithEvents Label15 As System.Windows.Forms.Label
    Public WithEvents Label14 As System.Windows.Forms.Label
    Public WithEvents Frame2 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' MSComm1 is the ActiveX serial-port control, and its OnComm event reaches a handler only
    ''' through this WithEvents binding.
    ''' </summary>
    Public WithEvents MSComm1 As AxMSCommLib.AxMSComm
    Public WithEvents DebugWindow As System.Windows.Forms.TextBox
    Public WithEvents Sens1HighLowButton As System.Windows.Forms.Button
    Public WithEvents Label27 As System.Windows.Forms.Label
    Public WithEvents Label26 As System.Windows.Forms.Label
    Public WithEvents Sens1Temp As System.Windows.Forms.Label
    Public WithEvents Sens1Dew As System.Windows.Forms.Label
    Public WithEvents Sens1Hum As System.Windows.Forms.Label
    Public WithEvents Sens1HighLowLabel As System.Windows.Forms.Label
    Public WithEvents Sens1HighLow As System.Windows.Forms.Label
    Public WithEvents Label25 As System.Windows.Forms.Label
    Public WithEvents Sens1Frame As System.Windows.Forms.GroupBox
    Public WithEvents Image5 As System.Windows.Forms.PictureBox
    Public WithEvents Image4 As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' Image2, Image4 and Image5 are plain PictureBoxes, so whatever they show comes from their
    ''' Image or BackgroundImage property.
    ''' </summary>
    Public WithEvents Image2 As System.Windows.Forms.PictureBox
#End Region

End Class
