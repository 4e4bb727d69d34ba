' Drives call audio: SendInfo sends a number to the modem as tones through ModemManager, and
' PlaySound plays a sound file on a DirectSound device chosen by description, blocking until
' playback ends.
Imports DxVBLibA

Public Class audio

    Public Sub SendInfo(ByVal InfoNumber As UInt16)
        System.Threading.Thread.Sleep(200)
        Dim i As Integer
        Dim digits As String
        ' Joins all but the last digit with commas, and the loop leaves i on the last digit: 305
        ' becomes 3,0,5, sent as AT+VTS="A,3,0,5,A".
        For i = 1 To Len(InfoNumber.ToString) - 1
            digits += Mid(InfoNumber.ToString, i, 1) & ","
        Next
        digits += Mid(InfoNumber.ToString, i, 1)
        ModemManager.SendCommand("AT+VTS=""" & "A," & digits & ",A" & """")
    End Sub

    Public Sub SmartPhoneToneStop()

    End Sub

    Public Sub PlaySound(ByVal Params As AudioParams)
        Dim dx8 As New DirectX8
        Dim ds8 As DirectSound8
        Dim dsB8 As DirectSoundSecondaryBuffer8
        Dim bufDesc As New DSBUFFERDESC
        Dim i As Object

        ' Matching ignores case and outer spaces, and the last matching device wins.
        For i = 1 To dx8.GetDSEnum().GetCount
            If Trim(dx8.GetDSEnum.GetDescription(i).ToString).ToUpper = Trim(Params.AudioDevice).ToUpper Then
                ds8 = dx8.DirectSoundCreate(dx8.GetDSEnum.GetGuid(i))
            End If
        Next
        If ds8 Is Nothing Then
            Exit Sub
        End If
        ds8.SetCooperativeLevel(Params.Handler, CONST_DSSCLFLAGS.DSSCL_PRIORITY)
        bufDesc.lFlags = CONST_DSBCAPSFLAGS.DSBCAPS_GLOBALFOCUS
        dsB8 = ds8.CreateSoundBufferFromFile(Params.FileName, bufDesc)
        dsB8.Play(0)

        ' Blocks the caller, polling every 200 ms.
        Do While (dsB8.GetStatus = CONST_DSBSTATUSFLAGS.DSBSTATUS_PLAYING)
            System.Threading.Thread.Sleep(200)
        Loop
    End Sub

End Class
