' Stand-in for the Scripting runtime's FileSystemObject (COM, not on this machine): the members that
' the program calls, on real files. CreateObject("Scripting.FileSystemObject") finds it by its name.
Imports System.IO

Namespace Scripting

    Public Enum IOMode
        ForReading = 1
        ForWriting = 2
        ForAppending = 8
    End Enum

    Public Class FileSystemObject

        Public Function CreateTextFile(ByVal FileName As String, Optional ByVal Overwrite As Boolean = True) As TextStream
            Return New TextStream(New StreamWriter(New FileStream(FileName, If(Overwrite, FileMode.Create, FileMode.CreateNew))))
        End Function

        Public Function GetFile(ByVal FilePath As String) As File
            If Not IO.File.Exists(FilePath) Then Throw New FileNotFoundException("File not found", FilePath)
            Return New File(FilePath)
        End Function

    End Class

    Public Class File

        Private ReadOnly Path As String

        Friend Sub New(ByVal FilePath As String)
            Path = FilePath
        End Sub

        Public Function OpenAsTextStream(Optional ByVal IOMode As IOMode = IOMode.ForReading) As TextStream
            ' Any mode but ForAppending empties the file and opens it for writing; the real
            ' FileSystemObject opens ForReading files read-only.
            Return New TextStream(New StreamWriter(Path, IOMode = IOMode.ForAppending))
        End Function

        Public Sub Delete()
            IO.File.Delete(Path)
        End Sub

    End Class

    Public Class TextStream

        Private ReadOnly Writer As StreamWriter

        Friend Sub New(ByVal Writer As StreamWriter)
            Me.Writer = Writer
        End Sub

        Public Sub WriteLine(Optional ByVal Text As String = "")
            Writer.WriteLine(Text)
        End Sub

        Public Sub Close()
            Writer.Close()
        End Sub

    End Class

End Namespace
