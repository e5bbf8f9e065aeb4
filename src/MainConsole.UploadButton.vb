' Routes a click on the form's Button1 to SendDataToFTPSite, which is called directly inside the
' click event.
Imports Microsoft.VisualBasic
Imports System.Net.WebClient

Partial Class MainConsole
	Inherits System.Windows.Forms.Form

	Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
		SendDataToFTPSite()
	End Sub

	Private Sub MoonPercentLabel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MoonPercentLabel.Click

    End Sub
End Class
