''' <summary>
''' The web picture panes, through the browser stand-in.
''' </summary>
Public Class WebImageTests
    Inherits ConsoleTest

    <Fact>
    Public Sub AddressSetInTheDialogIsShownWhenThePaneIsSwitchedToIt()
        ' The picture is a solid red 8 by 8 PNG in the test folder, so the pane's centre pixel can
        ' be checked.
        Dim Picture As String = IO.Path.Combine(Folder, "left.png")
        Using Red As New Drawing.Bitmap(8, 8)
            Drawing.Graphics.FromImage(Red).Clear(Drawing.Color.Red)
            Red.Save(Picture, Drawing.Imaging.ImageFormat.Png)
        End Using
        Dim Console As MainConsole = StartConsole()
        Console.SetWebImage.PerformClick()
        ' Text1 gives the first pane a file URI, and Text2 is left empty for the second.
        WebDialog.DefInstance.Text1.Text = New Uri(Picture).AbsoluteUri
        WebDialog.DefInstance.Text2.Text = ""
        WebDialog.DefInstance.OKButton.PerformClick()
        ' OK stores both addresses under WeatherMachine/Startup, the empty one included.
        Assert.Equal({New Uri(Picture).AbsoluteUri, ""}, {GetSetting("WeatherMachine", "Startup", "WebBrowser1"), GetSetting("WeatherMachine", "Startup", "WebBrowser2")})
        ' Switching view 1 hides Frame6 and shows the browser with its refresh button.
        Console.SwitchView1.PerformClick()
        Assert.True(Console.AxWebBrowser1.Visible AndAlso Console.Refresh1.Visible)
        Assert.False(Console.Frame6.Visible)
        Assert.Equal(New Uri(Picture).AbsoluteUri, Console.AxWebBrowser1.LocationName)
        ' Drawing the browser to a bitmap checks that the picture was loaded, not just that the
        ' address was set.
        Using Shown As New Drawing.Bitmap(Console.AxWebBrowser1.Width, Console.AxWebBrowser1.Height)
            Console.AxWebBrowser1.DrawToBitmap(Shown, New Drawing.Rectangle(Drawing.Point.Empty, Shown.Size))
            Assert.Equal(Drawing.Color.Red.ToArgb(), Shown.GetPixel(Shown.Width \ 2, Shown.Height \ 2).ToArgb())
        End Using
        Console.SwitchView2.PerformClick()
        Assert.Equal("http:///", Console.AxWebBrowser2.LocationName)
        ' A second click switches back, and the button again offers the image.
        Console.SwitchView1.PerformClick()
        Assert.True(Console.Frame6.Visible)
        Assert.False(Console.AxWebBrowser1.Visible)
        Assert.Equal("Change to image", Console.SwitchView1.Text)
    End Sub

End Class
