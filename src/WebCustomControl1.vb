' A web server control that holds one string in the Text property and writes it into the page
' output.
Imports System.ComponentModel
Imports System.Web.UI

<DefaultProperty("Text"), ToolboxData("<{0}:WebCustomControl1 runat=server></{0}:WebCustomControl1>")> _
Public Class WebCustomControl1
	Inherits System.Web.UI.WebControls.WebControl

	Dim _text As String

	<Bindable(True), Category("Appearance"), DefaultValue("")> _
	Public Property Text() As String
		Get
			Return _text
		End Get
		Set(ByVal Value As String)
			_text = Value
		End Set
	End Property

	Protected Overrides Sub Render(ByVal output As System.Web.UI.HtmlTextWriter)
		' Overriding Render skips the base begin and end tags, so Text is written verbatim with no
		' wrapping element or style attributes.
		output.Write(Text)
	End Sub

End Class
