' Checks a two-condition rule against the form's current weather readings and, when both
' conditions hold, passes the rule and readings to DoubleAndEMail. Each event label is mapped to a
' stored reading field by exact string match. The reading is then converted to text, and Compare
' judges it against the rule's threshold text and operator. The readings are fields on the form
' that this function only reads, so they must already hold values when a rule is checked. The
' function declares no return type, so under Option Strict Off it returns Object.
Option Strict Off
Option Explicit On
Imports System.Net.Sockets
Imports System.Net.Mail
Imports System.BitConverter
Partial Friend Class MainConsole
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Sends one alert only when both readings meet their thresholds, and then returns True.
    ''' </summary>
    Public Function DoubleAndAlert(ByRef Recipient As String, ByRef EventStr1 As String,
                                       ByRef TmpVal1 As String,
                                       ByRef TmpOp1 As String,
                                       ByRef EventStr2 As String,
                                       ByRef TmpVal2 As String,
                                       ByRef TmpOp2 As String)
        ' Receives DoubleAndEMail's result; the value this function returns does not depend on it.
        Dim Sent As Boolean
        ' Stays Nothing when EventStr1 matches no label, and the check before comparing relies on
        ' that.
        Dim Val1 As Object
        Dim Val2 As Object
        ' Labels must match as written, including spacing; "Wind Bearing" and "Wind Direction"
        ' read the same field, and "Wind Speed" reads WindGustVal.
        Select Case EventStr1
            Case "Inside Temperature"
                Val1 = InsideTempVal
            Case "Inside Dew"
                Val1 = InsideDewVal
            Case "Inside Humidity"
                Val1 = InsideHumVal
            Case "Outside Temperature"
                Val1 = OutsideTempVal
            Case "Outside Dew"
                Val1 = OutsideDewVal
            Case "Outside Humidity"
                Val1 = OutsideHumidVal
            Case "Sensor1Temperature"
                Val1 = OutsideTemp1Val
            Case "Sensor1 Dew"
                Val1 = OutsideDew1Val
            Case "Sensor1 Humidity"
                Val1 = OutsideHumid1Val
            Case "Sensor2 Temperature"
                Val1 = OutsideTemp2Val
            Case "Sensor2 Dew"
                Val1 = OutsideDew2Val
            Case "Sensor2 Humidity"
                Val1 = OutsideHumid2Val
            Case "Sensor3 Temperature"
                Val1 = OutsideTemp3Val
            Case "Sensor3 Dew"
                Val1 = OutsideDew3Val
            Case "Sensor3 Humidity"
                Val1 = OutsideHumid3Val
            Case "Barometric Pressure"
                Val1 = BaroCurrentVal
            Case "Sea level Pressure"
                Val1 = BaroSeaVal
            Case "Wind Bearing"
                Val1 = WindBearingVal
            Case "Wind Direction"
                Val1 = WindBearingVal
            Case "Wind Speed"
                Val1 = WindGustVal
            Case "Wind Chill"
                Val1 = OutsideWindChillVal
            Case "Average Wind Speed"
                Val1 = WindAveVal
            Case "Current Rain Rate"
                Val1 = RainCurrentVal
            Case "Total Rain"
                Val1 = RainTotalVal

        End Select

        ' Applies the same label-to-field mapping to the second event.
        Select Case EventStr2
            Case "Inside Temperature"
                Val2 = InsideTempVal
            Case "Inside Dew"
                Val2 = InsideDewVal
            Case "Inside Humidity"
                Val2 = InsideHumVal
            Case "Outside Temperature"
                Val2 = OutsideTempVal
            Case "Outside Dew"
                Val2 = OutsideDewVal
            Case "Outside Humidity"
                Val2 = OutsideHumidVal
            Case "Sensor1Temperature"
                Val2 = OutsideTemp1Val
            Case "Sensor1 Dew"
                Val2 = OutsideDew1Val
            Case "Sensor1 Humidity"
                Val2 = OutsideHumid1Val
            Case "Sensor2 Temperature"
                Val2 = OutsideTemp2Val
            Case "Sensor2 Dew"
                Val2 = OutsideDew2Val
            Case "Sensor2 Humidity"
                Val2 = OutsideHumid2Val
            Case "Sensor3 Temperature"
                Val2 = OutsideTemp3Val
            Case "Sensor3 Dew"
                Val2 = OutsideDew3Val
            Case "Sensor3 Humidity"
                Val2 = OutsideHumid3Val
            Case "Barometric Pressure"
                Val2 = BaroCurrentVal
            Case "Sea level Pressure"
                Val2 = BaroSeaVal
            Case "Wind Bearing"
                Val2 = WindBearingVal
            Case "Wind Direction"
                Val2 = WindBearingVal
            Case "Wind Speed"
                Val2 = WindGustVal
            Case "Wind Chill"
                Val2 = OutsideWindChillVal
            Case "Average Wind Speed"
                Val2 = WindAveVal
            Case "Current Rain Rate"
                Val2 = RainCurrentVal
            Case "Total Rain"
                Val2 = RainTotalVal

        End Select
        ' An unknown label, or a stored reading that is itself Nothing, ends the rule here. For
        ' example, EventStr2 "Rain" matches no case, so Val2 stays Nothing and the caller gets
        ' Nothing rather than True, with no Compare or DoubleAndEMail call.
        If IsNothing(Val1) = True Or IsNothing(Val2) = True Then
            Exit Function
        End If

        ' And does not short-circuit, so both Compare calls run even when the first fails; each
        ' reading is passed as a string via CStr.
        If Compare(CStr(Val1), TmpVal1, TmpOp1) = True And Compare(CStr(Val2), TmpVal2, TmpOp2) Then
            ' Passes the same converted reading strings that Compare judged.
            Sent = DoubleAndEMail(Recipient, EventStr1, CStr(Val1), TmpVal1, TmpOp1, EventStr2, CStr(Val2), TmpVal2, TmpOp2)
            ' Set after the send attempt, whatever that attempt returned; if either condition
            ' fails, the result stays Nothing.
            DoubleAndAlert = True
        Else
        End If
    End Function
End Class
