''' <summary>
''' E-mail alerts: the rules that EMailAlerts applies to each frame, sent through the mail
''' stand-in to a mail server on this machine.
''' </summary>
Public Class MailTests
    Inherits ConsoleTest

    ''' <summary>
    ''' The sink's address is given to the console through WEATHERMACHINE_SMTP. Messages holds each
    ''' mail received, with its envelope lines such as RCPT TO.
    ''' </summary>
    Private ReadOnly Sink As New SmtpSink

    Public Sub New()
        Environment.SetEnvironmentVariable("WEATHERMACHINE_SMTP", Sink.Address)
    End Sub

    ''' <summary>
    ''' Writes one alert rule in section EMailAlert plus its number, switched on and sent to rule
    ''' plus number at localhost. AndOr defaults to Or, which leaves the rule unjoined to the next
    ''' one.
    ''' </summary>
    Private Shared Sub Rule(ByVal Number As Integer, ByVal EventName As String, ByVal Comparison As String, ByVal Value As String, ByVal Once As Boolean, Optional ByVal AndOr As String = "Or")
        Dim Section As String = "EMailAlert" & Number
        SaveSetting("WeatherMachine", Section, "Event", EventName)
        SaveSetting("WeatherMachine", Section, "GLE", Comparison)
        SaveSetting("WeatherMachine", Section, "Value", Value)
        SaveSetting("WeatherMachine", Section, "SendTo", "rule" & Number & "@localhost")
        SaveSetting("WeatherMachine", Section, "Once", CStr(Once))
        SaveSetting("WeatherMachine", Section, "Status", "On")
        SaveSetting("WeatherMachine", Section, "AndOr", AndOr)
    End Sub

    <Fact>
    Public Sub OnceOnlyRuleMailsOnceAndTurnsItselfOff()
        Rule(1, "Outside Temperature", ">", "20", True)
        Dim Console As MainConsole = StartConsole()
        Assert.Equal("On", Console.AlertStatus.Text)
        ' Both frames meet the rule, yet only one mail goes out, because the once-only rule sets
        ' its Status to Off after firing. The console shows the same LastFired time that was
        ' stored.
        Console.ProcessByteString(Frame(Outside) & Frame(Outside))
        Assert.Single(Sink.Messages)
        Assert.Contains("RCPT TO:<rule1@localhost>", Sink.Messages.Single())
        Assert.Contains("Outside Temperature of 70.7 > 20", Sink.Messages.Single())
        Assert.Equal("Off", GetSetting("WeatherMachine", "EMailAlert1", "Status"))
        Assert.Equal("Off", Console.AlertStatus.Text)
        Assert.Equal(CDate(GetSetting("WeatherMachine", "EMailAlert1", "LastFired")), CDate(Console.AlertLastSent.Text))
    End Sub

    <Fact>
    Public Sub AndRulesOfTwoAndThreeConditionsMailOnceWhenAllHold()
        Rule(1, "Outside Temperature", ">", "20", True, "And")
        Rule(2, "Inside Humidity", ">", "30", True)
        Dim Console As MainConsole = StartConsole()
        ' The outside frame meets only rule 1, so nothing is sent. Once the inside frames also
        ' meet rule 2, one mail goes to rule 1's address naming both conditions.
        Console.ProcessByteString(Frame(Outside))
        Assert.Empty(Sink.Messages)
        Console.ProcessByteString(Frame(Inside918) & Frame(Inside918))
        Assert.Single(Sink.Messages)
        Assert.Contains("RCPT TO:<rule1@localhost>", Sink.Messages.Single())
        Assert.Contains("Outside Temperature of 21.5 > 20 and Inside Humidity of 40 > 30", Sink.Messages.Single())
        Assert.Equal("Off", GetSetting("WeatherMachine", "EMailAlert2", "Status"))
        ' Joining rule 2 to a new rule 3 makes the chain longer. The sensor 3 frames then bring a
        ' second mail, addressed to rule 3, which turns itself off.
        SaveSetting("WeatherMachine", "EMailAlert2", "AndOr", "And")
        Rule(3, "Sensor3 Dew", "=", "2", True)
        Console.ProcessByteString(Frame("02 04 90 00 40 02 00") & Frame("02 04 90 00 40 02 00"))
        Assert.Equal(2, Sink.Messages.Count)
        Assert.Contains("RCPT TO:<rule3@localhost>", Sink.Messages.Last())
        Assert.Equal("Off", GetSetting("WeatherMachine", "EMailAlert3", "Status"))
    End Sub

    <Fact>
    Public Sub EveryFiveMinutesRuleMailsAgainOnlyAfterFiveMinutes()
        ' Once False makes the rule repeat. Two matching frames at once still give a single mail.
        ' A third frame gives another only after LastFired is moved six minutes back, past the
        ' five-minute wait.
        Rule(1, "Sensor3 Dew", "<", "40", False)
        Dim Console As MainConsole = StartConsole()
        Console.ProcessByteString(Frame("02 04 90 00 40 02 00") & Frame("02 04 90 00 40 02 00"))
        Assert.Single(Sink.Messages)
        Assert.Contains("Sensor3 Dew of 35.6 < 40", Sink.Messages.Single())
        SaveSetting("WeatherMachine", "EMailAlert1", "LastFired", CStr(Now.AddMinutes(-6)))
        Console.ProcessByteString(Frame("02 04 90 00 40 02 00"))
        Assert.Equal(2, Sink.Messages.Count)
    End Sub

    <Fact>
    Public Sub UnreachableMailServerLeavesItsMessageAndTheConsoleGoesOn()
        Rule(1, "Outside Temperature", ">", "20", True, "And")
        Rule(2, "Inside Humidity", ">", "30", True)
        ' With the sink disposed, nothing listens at the address and the send fails. The failure
        ' text goes to DebugWindow, and the next wind frame still updates the gust.
        Sink.Dispose()
        Dim Console As MainConsole = StartConsole()
        Console.ProcessByteString(Frame(Inside918) & Frame(Outside))
        Assert.Equal("Unable to send the e-mail alert.", Console.DebugWindow.Text)
        Console.ProcessByteString(Frame(Wind))
        Assert.Equal("11.9mph", Console.GustSpeed.Text)
    End Sub

    Public Overrides Sub Dispose()
        ' The unreachable-server test has already disposed the sink, so there Dispose is called a
        ' second time.
        Sink.Dispose()
        MyBase.Dispose()
    End Sub

End Class
