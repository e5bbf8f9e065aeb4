' Stand-in for Microsoft.VisualBasic.Compatibility.VB6 (the VB6 compatibility library), which is not
' to be had on this machine. Only the members that the program calls. Strings and pictures are read
' from the calling program's own resource file (<assembly name>.Resources), keyed by their ids.
Imports System.Reflection
Imports System.Resources
Imports System.Runtime.CompilerServices

Namespace Microsoft.VisualBasic.Compatibility.VB6

    Public Enum LoadResConstants
        ResBitmap = 0
    End Enum

    Public Module Support

        Private ReadOnly Managers As New Collections.Generic.Dictionary(Of Assembly, ResourceManager)

        Private Function Resources(ByVal Caller As Assembly) As ResourceManager
            If Not Managers.ContainsKey(Caller) Then Managers(Caller) = New ResourceManager(Caller.GetName().Name & ".Resources", Caller)
            Return Managers(Caller)
        End Function

        <MethodImpl(MethodImplOptions.NoInlining)>
        Public Function LoadResString(ByVal ID As Integer) As String
            Return Resources(Assembly.GetCallingAssembly()).GetString(CStr(ID))
        End Function

        <MethodImpl(MethodImplOptions.NoInlining)>
        Public Function LoadResPicture(ByVal ID As Integer, ByVal resType As LoadResConstants) As Image
            Return CType(Resources(Assembly.GetCallingAssembly()).GetObject(CStr(ID)), Image)
        End Function

        Public Function CopyArray(ByVal Source As Array) As Array
            Return CType(Source.Clone(), Array)
        End Function

        ' As Visual Basic's Format, with the VB6 token AMPM: the culture's AM or PM designator.
        Public Function Format(ByVal Expression As Object, Optional ByVal Style As String = "") As String
            If Style.ToUpperInvariant() = "AMPM" Then
                If CDate(Expression).Hour < 12 Then
                    Return Globalization.CultureInfo.CurrentCulture.DateTimeFormat.AMDesignator
                End If
                Return Globalization.CultureInfo.CurrentCulture.DateTimeFormat.PMDesignator
            End If
            Return Strings.Format(Expression, Style)
        End Function

        Public Function TwipsToPixelsX(ByVal X As Double) As Double
            Using g As Graphics = Graphics.FromHwnd(IntPtr.Zero)
                Return X * g.DpiX / 1440
            End Using
        End Function

        Public Sub SetItemString(ByVal Combo As ComboBox, ByVal Index As Integer, ByVal Item As String)
            Do While Combo.Items.Count <= Index
                Combo.Items.Add("")
            Loop
            Combo.Items(Index) = Item
        End Sub

    End Module

End Namespace
