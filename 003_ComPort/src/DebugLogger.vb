' Writes exception messages to a file named EX_LOG, one timestamped line per call, and creates the
' file with a header first if it is absent.
Imports System.IO

Module DebugLogger
    Friend Sub Tracer()
    End Sub

    Friend Sub ExeptionLogger(ByVal aMessage As String)
        Call Tracer()
        Dim sw As StreamWriter
        Try
            If Not File.Exists("EX_LOG") Then
                sw = File.CreateText("EX_LOG")
                Using sw
                    sw.Write("Exeption Log " & Format(Now) & vbCr & vbCr)
                    sw.Flush()
                End Using
            End If
            sw = File.AppendText("EX_LOG")
            Using sw
                sw.Write(DateTime.Now.ToString & " ")
                sw.Flush()
                sw.WriteLine(aMessage)
                sw.Flush()
            End Using
        Catch ex As Exception
            ' Failures while logging are shown in a message box instead of reaching the caller.
            MsgBox(ex.ToString)
        Finally
            If sw IsNot Nothing Then sw.Close()
        End Try
    End Sub

    Friend Sub SecurityLogger(ByVal Numbers() As Byte, ByVal ModemCRC As Integer, ByVal Message As String)
    End Sub

End Module
