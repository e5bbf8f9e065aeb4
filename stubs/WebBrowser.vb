' Stand-in for Internet Explorer's WebBrowser ActiveX control (AxSHDocVw.AxWebBrowser), a renderer
' that is not on this machine: a plain pane that shows, fitted to its size, the picture at the
' address it is sent to (http or file), and reports that address as LocationName.
Imports System.IO
Imports System.Net

Namespace AxSHDocVw

    Public Class AxWebBrowser
        Inherits AxControl

        ' Before any navigation the pane reports an empty http address, as the console expects.
        Private Address As String = "http:///"
        Private Picture As Image

        Public ReadOnly Property LocationName As String
            Get
                Return Address
            End Get
        End Property

        Public Sub Navigate(ByVal URL As String)
            Address = URL
            Refresh()
        End Sub

        Public Overrides Sub Refresh()
            Picture = Nothing
            Try
                Using Client As New WebClient, Data As New MemoryStream(Client.DownloadData(Address))
                    Picture = New Bitmap(Image.FromStream(Data))
                End Using
            Catch ex As Exception
                ' Nothing to show at that address.
            End Try
            MyBase.Refresh()
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            e.Graphics.Clear(Color.White)
            If Picture IsNot Nothing Then e.Graphics.DrawImage(Picture, ClientRectangle)
        End Sub

    End Class

End Namespace
