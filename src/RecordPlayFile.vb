' Replays recorded data from Test.txt through MainConsole.ProcessByteString, one record every half
' second. The file is read in blocks of up to 100 characters. A block not starting with character
' 255 is extended one character at a time until a 255 is read or the file ends, and that 255 stays
' on the end of the record. Any error closes file 1 and reports it in a message box.
Option Strict Off
Option Explicit On
Module RecordPlayFile
    Public Function ReadPlayBackFile(ByRef FileString As String)
        Dim SerDataString As String
        On Error GoTo ErrorHandler
        Dim TotalChar As Integer = 0
        FileOpen(1, "Test.txt", OpenMode.Binary)
        Dim LenActiveFile As Integer = CInt(LOF(1))
        While TotalChar <> CInt(LOF(1))
            SerDataString = InputString(1, Math.Min(100, CInt(LOF(1)) - TotalChar))
            TotalChar = CInt(Loc(1))
            ' A block of 100 characters, or of what is left, whose first character is 255 is
            ' skipped whole; any other block is extended to the next 255.
            If Asc(SerDataString) <> 255 Then
                Dim datavalue As String
                datavalue = SerDataString
                ' Only the character just read is tested, so a 255 inside the first block does not
                ' end the record.
                While Not (Asc(SerDataString) = 255 Or TotalChar = CInt(LOF(1)))
                    SerDataString = InputString(1, 1)
                    TotalChar = CInt(Loc(1))
                    datavalue = datavalue & SerDataString

                End While
                MainConsole.DefInstance.ProcessByteString(datavalue)
                System.Threading.Thread.Sleep(500)
            Else
            End If
        End While
        FileClose(1)

        Exit Function

ErrorHandler:

        FileClose(1)
        MsgBox("Unable to play back the file: " & Err.Description, MsgBoxStyle.Information)
        Exit Function

    End Function

End Module
