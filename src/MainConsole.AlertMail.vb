' Builds and sends MAPI e-mail alerts for up to three stored weather rules, and uses registry
' settings to decide which rules are checked alone and which are joined by And. EMailAlerts reads
' sections EMailAlert1 to EMailAlert3 under WeatherMachine. It gates each rule or chain by its
' Once, Status and Been5Mins state, passes the stored values to the alert checkers, and records
' Status and LastFired when a check returns True. DoubleAndEMail and TripleAndEMail share the
' form's mpssession and mpmMessage objects, so within one call each must sign on, compose, send
' and sign off in that order. Compare converts two text values to Single and tests them with a
' one-character operator.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Imports System.Math
Partial Friend Class MainConsole
	Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Sends one e-mail describing two rules joined by And. Any MAPI error jumps to the handler,
    ''' which puts a resource message in DebugWindow, signs a signed-on session off and returns, so
    ''' the caller sees no exception.
    ''' </summary>
    Function DoubleAndEMail(ByRef Recipient As String, ByRef EventStr1 As String, ByRef CurrentVal1 As String, ByRef MeasureVal1 As String, ByRef Operand1 As String, ByRef EventStr2 As String, ByRef CurrentVal2 As String, ByRef MeasureVal2 As String, ByRef Operand2 As String)
        On Error GoTo Err_Handler
        mpssession.SignOn()
        ' The message takes its session ID only after SignOn, and the error handler treats a zero
        ' SessionID as a session that was never opened.
        mpmMessage.SessionID = mpssession.SessionID
        mpmMessage.Compose()
        mpmMessage.RecipAddress = Recipient
        ' With AddressResolveUI False, ResolveName resolves the recipient without showing a
        ' dialog. An address it cannot resolve raises an error, which jumps to the handler before
        ' anything is sent.
        mpmMessage.AddressResolveUI = False
        mpmMessage.ResolveName()
        ' Resource strings are looked up at LangID plus a fixed offset, so the value of LangID
        ' selects the block of string IDs for one language.
        mpmMessage.MsgSubject = VB6.LoadResString(LangID + constWeatherMachineEMailAlert)
        ' The body is the condition heading, the current date and time, and a line feed. Each rule
        ' then follows as its event text, the of text, and the current value, operator and
        ' measured value, with the and text between the two rules. For example, Temp, 30, > and 25
        ' read as Temp, the of text, then 30 > 25.
        mpmMessage.MsgNoteText = VB6.LoadResString(LangID + constTheFollowingCondition) & Today & " " & TimeOfDay & ": " & vbLf & EventStr1 & VB6.LoadResString(LangID + constof) & CurrentVal1 & " " & Operand1 & " " & MeasureVal1 & VB6.LoadResString(LangID + constand) & EventStr2 & VB6.LoadResString(LangID + constof) & CurrentVal2 & " " & Operand2 & " " & MeasureVal2
        ' Passing False to Send sends the message without showing the compose dialog.
        mpmMessage.Send((False))
        mpssession.SignOff()
        Exit Function
Err_Handler:
        DebugWindow.Text = VB6.LoadResString(LangID + constUnableSendMail)
        ' SignOff is called only for a nonzero SessionID, because the error may come from SignOn
        ' itself, before any session exists.
        If mpssession.SessionID <> 0 Then mpssession.SignOff()
        Exit Function
    End Function
    ''' <summary>
    ''' Follows the same sign-on, compose, send and sign-off sequence as DoubleAndEMail, with a
    ''' third rule appended after a second and text. Errors are handled the same way, leaving the
    ''' unable-to-send message in DebugWindow without raising an exception.
    ''' </summary>
    Function TripleAndEMail(ByRef Recipient As String, ByRef EventStr1 As String, ByRef CurrentVal1 As String, ByRef MeasureVal1 As String, ByRef Operand1 As String, ByRef EventStr2 As String, ByRef CurrentVal2 As String, ByRef MeasureVal2 As String, ByRef Operand2 As String, ByRef EventStr3 As String, ByRef CurrentVal3 As String, ByRef MeasureVal3 As String, ByRef Operand3 As String)
        On Error GoTo Err_Handler
        mpssession.SignOn()
        mpmMessage.SessionID = mpssession.SessionID
        mpmMessage.Compose()
        mpmMessage.RecipAddress = Recipient
        mpmMessage.AddressResolveUI = False
        mpmMessage.ResolveName()
        mpmMessage.MsgSubject = VB6.LoadResString(LangID + constWeatherMachineEMailAlert)
        mpmMessage.MsgNoteText = VB6.LoadResString(LangID + constTheFollowingCondition) & Today & " " & TimeOfDay & ": " & vbLf & EventStr1 & VB6.LoadResString(LangID + constof) & CurrentVal1 & " " & Operand1 & " " & MeasureVal1 & VB6.LoadResString(LangID + constand) & EventStr2 & " " & VB6.LoadResString(LangID + constof) & CurrentVal2 & " " & Operand2 & " " & MeasureVal2 & VB6.LoadResString(LangID + constand) & EventStr3 & VB6.LoadResString(LangID + constof) & CurrentVal3 & " " & Operand3 & " " & MeasureVal3
        mpmMessage.Send((False))
        mpssession.SignOff()
        Exit Function
Err_Handler:
        DebugWindow.Text = VB6.LoadResString(LangID + constUnableSendMail)
        If mpssession.SessionID <> 0 Then mpssession.SignOff()
        Exit Function
    End Function
    ''' <summary>
    ''' Returns True only when the operator holds between Value1 and Value2 after both are converted
    ''' to Single. Any operator other than &lt;, &gt; or = leaves the default False. Text that CSng
    ''' cannot convert raises an exception to the caller, since no error handler is set here. For
    ''' example, "12.5", "10" and "&gt;" give True, while the same values with "&lt;" give False.
    ''' </summary>
    Function Compare(ByRef Value1 As String, ByRef Value2 As String, ByRef Operand As String) As Boolean
        Select Case Operand
            Case "<"
                If CSng(Value1) < CSng(Value2) Then
                    Compare = True
                Else
                    Compare = False
                End If
            Case ">"
                If CSng(Value1) > CSng(Value2) Then
                    Compare = True
                Else
                    Compare = False
                End If
            Case "="
                If CSng(Value1) = CSng(Value2) Then
                    Compare = True
                Else
                    Compare = False
                End If
        End Select
    End Function
    ''' <summary>
    ''' An AndOr setting of And on a section joins that rule with the next one. The last rule of a
    ''' joined chain usually supplies the gate checks and the SendTo address, and it is the section
    ''' whose Status and LastFired get written.
    ''' </summary>
    Sub EMailAlerts()
        ' When alert 1 is joined, either all three rules form one chain, or rules 1 and 2 form a
        ' pair and rule 3 stands alone.
        If GetSetting("WeatherMachine", "EMailAlert1", "AndOr") = "And" Then
            If GetSetting("WeatherMachine", "EMailAlert2", "AndOr") = "And" Then
                ' A rule or chain runs when it is a one-time alert still set On, or a repeating
                ' alert for which Been5Mins returns True. VB's And and Or evaluate both sides, so
                ' Been5Mins is called in every case. Once must hold text that CBool accepts, such
                ' as True or False.
                If (CBool(GetSetting("WeatherMachine", "EMailAlert3", "Once")) And GetSetting("WeatherMachine", "EMailAlert3", "Status") = "On") Or (Not CBool(GetSetting("WeatherMachine", "EMailAlert3", "Once")) And Been5Mins("EMailAlert3")) Then
                    If TripleAndAlert(GetSetting("WeatherMachine", "EMailAlert3", "SendTo"), GetSetting("WeatherMachine", "EMailAlert1", "Event"), GetSetting("WeatherMachine", "EMailAlert1", "Value"), GetSetting("WeatherMachine", "EMailAlert1", "GLE"), GetSetting("WeatherMachine", "EMailAlert2", "Event"), GetSetting("WeatherMachine", "EMailAlert2", "Value"), GetSetting("WeatherMachine", "EMailAlert2", "GLE"), GetSetting("WeatherMachine", "EMailAlert3", "Event"), GetSetting("WeatherMachine", "EMailAlert3", "Value"), GetSetting("WeatherMachine", "EMailAlert3", "GLE")) Then
                        ' A one-time alert sets itself Off after firing, so the Status test at the
                        ' gate blocks it afterwards. LastFired is stored for one-time and
                        ' repeating alerts alike.
                        If CBool(GetSetting("WeatherMachine", "EMailAlert3", "Once")) Then SaveSetting("WeatherMachine", "EMailAlert3", "Status", "Off")
                        SaveSetting("WeatherMachine", "EMailAlert3", "LastFired", Now)
                    End If
                End If
            Else
                If (CBool(GetSetting("WeatherMachine", "EMailAlert2", "Once")) And GetSetting("WeatherMachine", "EMailAlert2", "Status") = "On") Or (Not CBool(GetSetting("WeatherMachine", "EMailAlert2", "Once")) And Been5Mins("EMailAlert2")) Then
                    ' This joined pair is gated and recorded through alert 2, but it is sent to
                    ' the SendTo address of alert 1.
                    If DoubleAndAlert(GetSetting("WeatherMachine", "EMailAlert1", "SendTo"), GetSetting("WeatherMachine", "EMailAlert1", "Event"), GetSetting("WeatherMachine", "EMailAlert1", "Value"), GetSetting("WeatherMachine", "EMailAlert1", "GLE"), GetSetting("WeatherMachine", "EMailAlert2", "Event"), GetSetting("WeatherMachine", "EMailAlert2", "Value"), GetSetting("WeatherMachine", "EMailAlert2", "GLE")) Then
                        If CBool(GetSetting("WeatherMachine", "EMailAlert2", "Once")) Then SaveSetting("WeatherMachine", "EMailAlert2", "Status", "Off")
                        SaveSetting("WeatherMachine", "EMailAlert2", "LastFired", Now)
                    End If
                End If
                ' Alert 3 is not joined in this branch, so it is checked alone with its own
                ' address and gate.
                If (CBool(GetSetting("WeatherMachine", "EMailAlert3", "Once")) And GetSetting("WeatherMachine", "EMailAlert3", "Status") = "On") Or (Not CBool(GetSetting("WeatherMachine", "EMailAlert3", "Once")) And Been5Mins("EMailAlert3")) Then
                    If SingleORAlert(GetSetting("WeatherMachine", "EMailAlert3", "SendTo"), GetSetting("WeatherMachine", "EMailAlert3", "Event"), GetSetting("WeatherMachine", "EMailAlert3", "Value"), GetSetting("WeatherMachine", "EMailAlert3", "GLE")) Then
                        If CBool(GetSetting("WeatherMachine", "EMailAlert3", "Once")) Then SaveSetting("WeatherMachine", "EMailAlert3", "Status", "Off")
                        SaveSetting("WeatherMachine", "EMailAlert3", "LastFired", Now)
                    End If
                End If
            End If
        Else
            ' Alert 1 is not joined to alert 2, so it is checked alone first.
            If (CBool(GetSetting("WeatherMachine", "EMailAlert1", "Once")) And GetSetting("WeatherMachine", "EMailAlert1", "Status") = "On") Or (Not CBool(GetSetting("WeatherMachine", "EMailAlert1", "Once")) And Been5Mins("EMailAlert1")) Then
                If SingleORAlert(GetSetting("WeatherMachine", "EMailAlert1", "SendTo"), GetSetting("WeatherMachine", "EMailAlert1", "Event"), GetSetting("WeatherMachine", "EMailAlert1", "Value"), GetSetting("WeatherMachine", "EMailAlert1", "GLE")) Then
                    If CBool(GetSetting("WeatherMachine", "EMailAlert1", "Once")) Then SaveSetting("WeatherMachine", "EMailAlert1", "Status", "Off")
                    SaveSetting("WeatherMachine", "EMailAlert1", "LastFired", Now)
                End If
            End If
            ' An And on alert 2 joins rules 2 and 3, which are gated, addressed and recorded
            ' through alert 3.
            If GetSetting("WeatherMachine", "EMailAlert2", "AndOr") = "And" Then
                If (CBool(GetSetting("WeatherMachine", "EMailAlert3", "Once")) And GetSetting("WeatherMachine", "EMailAlert3", "Status") = "On") Or (Not CBool(GetSetting("WeatherMachine", "EMailAlert3", "Once")) And Been5Mins("EMailAlert3")) Then
                    If DoubleAndAlert(GetSetting("WeatherMachine", "EMailAlert3", "SendTo"), GetSetting("WeatherMachine", "EMailAlert2", "Event"), GetSetting("WeatherMachine", "EMailAlert2", "Value"), GetSetting("WeatherMachine", "EMailAlert2", "GLE"), GetSetting("WeatherMachine", "EMailAlert3", "Event"), GetSetting("WeatherMachine", "EMailAlert3", "Value"), GetSetting("WeatherMachine", "EMailAlert3", "GLE")) Then
                        If CBool(GetSetting("WeatherMachine", "EMailAlert3", "Once")) Then SaveSetting("WeatherMachine", "EMailAlert3", "Status", "Off")
                        SaveSetting("WeatherMachine", "EMailAlert3", "LastFired", Now)
                    End If
                End If
            Else
                ' Neither link is And here, so alerts 2 and 3 are each checked alone, each with
                ' its own gate and address.
                If (CBool(GetSetting("WeatherMachine", "EMailAlert2", "Once")) And GetSetting("WeatherMachine", "EMailAlert2", "Status") = "On") Or (Not CBool(GetSetting("WeatherMachine", "EMailAlert2", "Once")) And Been5Mins("EMailAlert2")) Then
                    If SingleORAlert(GetSetting("WeatherMachine", "EMailAlert2", "SendTo"), GetSetting("WeatherMachine", "EMailAlert2", "Event"), GetSetting("WeatherMachine", "EMailAlert2", "Value"), GetSetting("WeatherMachine", "EMailAlert2", "GLE")) Then
                        If CBool(GetSetting("WeatherMachine", "EMailAlert2", "Once")) Then SaveSetting("WeatherMachine", "EMailAlert2", "Status", "Off")
                        SaveSetting("WeatherMachine", "EMailAlert2", "LastFired", Now)
                    End If
                End If
                If (CBool(GetSetting("WeatherMachine", "EMailAlert3", "Once")) And GetSetting("WeatherMachine", "EMailAlert3", "Status") = "On") Or (Not CBool(GetSetting("WeatherMachine", "EMailAlert3", "Once")) And Been5Mins("EMailAlert3")) Then
                    If SingleORAlert(GetSetting("WeatherMachine", "EMailAlert3", "SendTo"), GetSetting("WeatherMachine", "EMailAlert3", "Event"), GetSetting("WeatherMachine", "EMailAlert3", "Value"), GetSetting("WeatherMachine", "EMailAlert3", "GLE")) Then
                        If CBool(GetSetting("WeatherMachine", "EMailAlert3", "Once")) Then SaveSetting("WeatherMachine", "EMailAlert3", "Status", "Off")
                        SaveSetting("WeatherMachine", "EMailAlert3", "LastFired", Now)
                    End If
                End If
            End If
        End If
    End Sub
End Class
