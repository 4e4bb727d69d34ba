' Stand-in for DirectX 8's sound objects (the DxVBLibA type library), which are Windows only: it
' lists one sound device, makes a buffer from a wave file by reading the file's format and length,
' and reports DSBSTATUS_PLAYING after Play until that length has passed. No sound is put out.
Namespace DxVBLibA

    Public Enum CONST_DSSCLFLAGS
        DSSCL_PRIORITY = 2
    End Enum

    Public Enum CONST_DSBCAPSFLAGS
        DSBCAPS_GLOBALFOCUS = &H8000
    End Enum

    Public Enum CONST_DSBSTATUSFLAGS
        DSBSTATUS_PLAYING = 1
    End Enum

    Public Structure DSBUFFERDESC
        Public lFlags As CONST_DSBCAPSFLAGS
    End Structure

    Public Class DirectX8
        Public Function GetDSEnum() As DirectSoundEnum8
            Return New DirectSoundEnum8
        End Function

        Public Function DirectSoundCreate(ByVal guid As String) As DirectSound8
            Return New DirectSound8
        End Function
    End Class

    ' Devices are numbered from 1; the primary driver has an empty GUID.
    Public Class DirectSoundEnum8
        Public Function GetCount() As Integer
            Return 1
        End Function

        Public Function GetDescription(ByVal index As Integer) As String
            Return "Primary Sound Driver"
        End Function

        Public Function GetGuid(ByVal index As Integer) As String
            Return ""
        End Function
    End Class

    Public Class DirectSound8
        Public Sub SetCooperativeLevel(ByVal hwnd As Integer, ByVal level As CONST_DSSCLFLAGS)
        End Sub

        Public Function CreateSoundBufferFromFile(ByVal fileName As String, ByRef desc As DSBUFFERDESC) As DirectSoundSecondaryBuffer8
            Dim bytesPerSecond, dataBytes As Integer
            Using reader As New BinaryReader(File.OpenRead(fileName))
                reader.ReadBytes(12) ' RIFF, size, WAVE
                Do While dataBytes = 0
                    Dim chunk As String = New String(reader.ReadChars(4))
                    Dim size As Integer = reader.ReadInt32()
                    If chunk = "fmt " Then
                        reader.ReadBytes(8)
                        bytesPerSecond = reader.ReadInt32()
                        reader.ReadBytes(size - 12)
                    ElseIf chunk = "data" Then
                        dataBytes = size
                    Else
                        reader.ReadBytes(size)
                    End If
                Loop
            End Using
            Return New DirectSoundSecondaryBuffer8(TimeSpan.FromSeconds(dataBytes / bytesPerSecond))
        End Function
    End Class

    Public Class DirectSoundSecondaryBuffer8
        Private ReadOnly length As TimeSpan
        Private ReadOnly played As New Diagnostics.Stopwatch

        Public Sub New(ByVal length As TimeSpan)
            Me.length = length
        End Sub

        Public Sub Play(ByVal flags As Integer)
            played.Restart()
        End Sub

        Public Function GetStatus() As Integer
            If played.IsRunning AndAlso played.Elapsed < length Then Return CONST_DSBSTATUSFLAGS.DSBSTATUS_PLAYING
            Return 0
        End Function
    End Class

End Namespace
