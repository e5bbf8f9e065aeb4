''' <summary>
''' Checks that starting the program shows the console with its expected caption, and that the web
''' control writes its Text into the HTML exactly as given, with no encoding.
''' </summary>
Public Class StartTests
    Inherits ConsoleTest

    <Fact>
    Public Sub MainShowsTheConsoleWithItsCaption()
        Assert.Equal("WMR-918/968 Weather Machine", StartConsole().Text)
    End Sub

    <Fact>
    Public Sub WebCustomControlRendersItsTextUnencoded()
        Dim Control As New WebCustomControl1 With {.Text = "<b>Outside 21.5 &deg;C</b>"}
        Using Writer As New IO.StringWriter, Html As New System.Web.UI.HtmlTextWriter(Writer)
            Control.RenderControl(Html)
            Assert.Equal("<b>Outside 21.5 &deg;C</b>", Writer.ToString())
        End Using
    End Sub

End Class
