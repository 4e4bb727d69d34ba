Option strict Off
Option Explicit On

Imports System.Runtime.InteropServices

''' <summary>
''' Controls the Windows waveform-audio mixer through winmm.dll. It first finds a mixer, among ids 0
''' to 10, whose line target name contains a fixed substring, then opens that mixer and looks up one
''' control on a line. Finally it writes a single unsigned value to that control. Each public setter
''' runs the same sequence of detect, open, get control, set control and close, and none of them
''' reports failure to its caller.
''' </summary>
Public Class Sound
    Public Enum MIXER_GETCONTROLDETAILSFLAG
        VALUE = &H0
        LISTTEXT = &H1
        QUERYMASK = &HF
    End Enum

    Public Enum MIXER_OBJECTFLAG
        [HANDLE] = &H80000000
        MIXER = &H0
        HMIXER = (HANDLE Or MIXER)
        WAVEOUT = &H10000000
        HWAVEOUT = (HANDLE Or WAVEOUT)
        WAVEIN = &H20000000
        HWAVEIN = (HANDLE Or WAVEIN)
        MIDIOUT = &H30000000
        HMIDIOUT = (HANDLE Or MIDIOUT)
        MIDIIN = &H40000000
        HMIDIIN = (HANDLE Or MIDIIN)
        AUX = &H50000000
    End Enum
#Region "WinApi Structures"

    ''' <summary>
    ''' Mixer calls return 0 on success; every result check below compares against this value.
    ''' </summary>
    Const MMSYSERR_NOERROR = 0
    Const MAXPNAMELEN = 32
    Const MIXER_LONG_NAME_CHARS = 64
    Const MIXER_SHORT_NAME_CHARS = 16
    Const MIXERCONTROL_CT_CLASS_FADER = &H50000000
    Const MIXERCONTROL_CT_UNITS_UNSIGNED = &H30000
    Const MIXERCONTROL_CT_UNITS_BOOLEAN = &H10000
    Const MIXERCONTROL_CT_CLASS_SWITCH = &H20000000


    ''' <summary>
    ''' Destination types count up from 0 and source types from &amp;H1000, so DST_WAVEIN is 7 and
    ''' SRC_MICROPHONE is &amp;H1003.
    ''' </summary>
    Const MIXERLINE_COMPONENTTYPE_DST_FIRST = &H0
    Const MIXERLINE_COMPONENTTYPE_SRC_FIRST = &H1000
    Const MIXERLINE_COMPONENTTYPE_DST_DIGITAL = MIXERLINE_COMPONENTTYPE_DST_FIRST + 1
    Const MIXERLINE_COMPONENTTYPE_DST_LINE = MIXERLINE_COMPONENTTYPE_DST_FIRST + 2
    Const MIXERLINE_COMPONENTTYPE_DST_MONITOR = MIXERLINE_COMPONENTTYPE_DST_FIRST + 3
    Const MIXERLINE_COMPONENTTYPE_DST_SPEAKERS = MIXERLINE_COMPONENTTYPE_DST_FIRST + 4
    Const MIXERLINE_COMPONENTTYPE_DST_HEADPHONES = MIXERLINE_COMPONENTTYPE_DST_FIRST + 5
    Const MIXERLINE_COMPONENTTYPE_DST_TELEPHONE = MIXERLINE_COMPONENTTYPE_DST_FIRST + 6
    Const MIXERLINE_COMPONENTTYPE_DST_WAVEIN = MIXERLINE_COMPONENTTYPE_DST_FIRST + 7
    Const MIXERLINE_COMPONENTTYPE_DST_VOICEIN = MIXERLINE_COMPONENTTYPE_DST_FIRST + 8
    Const MIXERLINE_COMPONENTTYPE_DST_LAST = MIXERLINE_COMPONENTTYPE_DST_FIRST + 8
    Const MIXERLINE_COMPONENTTYPE_SRC_DIGITAL = MIXERLINE_COMPONENTTYPE_SRC_FIRST + 1
    Const MIXERLINE_COMPONENTTYPE_SRC_LINE = MIXERLINE_COMPONENTTYPE_SRC_FIRST + 2
    Const MIXERLINE_COMPONENTTYPE_SRC_MICROPHONE = MIXERLINE_COMPONENTTYPE_SRC_FIRST + 3
    Const MIXERLINE_COMPONENTTYPE_SRC_SYNTHESIZER = MIXERLINE_COMPONENTTYPE_SRC_FIRST + 4
    Const MIXERLINE_COMPONENTTYPE_SRC_COMPACTDISC = MIXERLINE_COMPONENTTYPE_SRC_FIRST + 5
    Const MIXERLINE_COMPONENTTYPE_SRC_TELEPHONE = MIXERLINE_COMPONENTTYPE_SRC_FIRST + 6
    Const MIXERLINE_COMPONENTTYPE_SRC_PCSPEAKER = MIXERLINE_COMPONENTTYPE_SRC_FIRST + 7
    Const MIXERLINE_COMPONENTTYPE_SRC_WAVEOUT = MIXERLINE_COMPONENTTYPE_SRC_FIRST + 8
    Const MIXERLINE_COMPONENTTYPE_SRC_AUXILIARY = MIXERLINE_COMPONENTTYPE_SRC_FIRST + 9
    Const MIXERLINE_COMPONENTTYPE_SRC_ANALOG = MIXERLINE_COMPONENTTYPE_SRC_FIRST + 10
    Const MIXERLINE_COMPONENTTYPE_SRC_LAST = MIXERLINE_COMPONENTTYPE_SRC_FIRST + 10

    ''' <summary>
    ''' Control types combine a class and a units field with Or and then add an offset: FADER is
    ''' &amp;H50000000 Or &amp;H30000 = &amp;H50030000, so VOLUME is &amp;H50030001.
    ''' </summary>
    Const MIXERCONTROL_CONTROLTYPE_FADER = MIXERCONTROL_CT_CLASS_FADER Or MIXERCONTROL_CT_UNITS_UNSIGNED
    Const MIXERCONTROL_CONTROLTYPE_VOLUME = MIXERCONTROL_CONTROLTYPE_FADER + 1
    ''' <summary>
    ''' COMPONENTTYPE finds a line by dwComponentType, SOURCE finds one by the dwDestination and
    ''' dwSource indexes, and ONEBYTYPE fetches one control by its type.
    ''' </summary>
    Const MIXER_GETLINEINFOF_COMPONENTTYPE As Integer = &H3
    Const MIXER_GETLINEINFOF_SOURCE As Integer = &H1
    Const MIXER_GETLINECONTROLSF_ONEBYTYPE As Integer = &H2

    Const MIXERCONTROL_CONTROLTYPE_BASS As Integer = MIXERCONTROL_CONTROLTYPE_FADER + 2
    Const MIXERCONTROL_CONTROLTYPE_TREBLE As Integer = MIXERCONTROL_CONTROLTYPE_FADER + 3
    Const MIXERCONTROL_CONTROLTYPE_EQUALIZER As Integer = MIXERCONTROL_CONTROLTYPE_FADER + 4


    ''' <summary>
    ''' BOOLEAN is &amp;H20000000 Or &amp;H10000 = &amp;H20010000, which makes MUTE &amp;H20010002.
    ''' </summary>
    Const MIXERCONTROL_CONTROLTYPE_BOOLEAN As Integer = MIXERCONTROL_CT_CLASS_SWITCH Or MIXERCONTROL_CT_UNITS_BOOLEAN
    Const MIXERCONTROL_CONTROLTYPE_MUTE As Integer = MIXERCONTROL_CONTROLTYPE_BOOLEAN + 2

    <StructLayout(LayoutKind.Sequential)> Public Structure WaveFormatEx
        Dim wFormatTag As Short
        Dim nChannels As Short
        Dim nSamplesPerSec As Integer
        Dim nAvgBytesPerSec As Integer
        Dim nBlockAlign As Short
        Dim wBitsPerSample As Short
        Dim cbSize As Short
    End Structure

    ''' <summary>
    ''' The offsets follow from 4-byte integers and fixed ANSI buffers: the 16-character short name
    ''' at 20 ends at 36, and the 64-character name at 36 ends at 100, where lMinimum starts.
    ''' ByValTStr with CharSet.Ansi marshals each name as an inline single-byte buffer, not as a
    ''' pointer.
    ''' </summary>
    <StructLayout(LayoutKind.Explicit, CharSet:=CharSet.Ansi)> Private Structure MIXERCONTROL
        <FieldOffset(0)> Dim cbStruct As Integer               ' /* size in Byte of MIXERCONTROL */
        <FieldOffset(4)> Dim dwControlID As Integer            '           /* control id to get/set details on */
        <FieldOffset(8)> Dim dwControlType As Integer          '          /* MIXERCONTROL_CONTROLTYPE_xxx */
        <FieldOffset(12)> Dim fdwControl As Integer            '  /* MIXERCONTROL_CONTROLF_xxx */
        <FieldOffset(16)> Dim cMultipleItems As Integer        '           /* if MIXERCONTROL_CONTROLF_MULTIPLE set */
        <FieldOffset(20), MarshalAs(UnmanagedType.ByValTStr, SizeConst:=MIXER_SHORT_NAME_CHARS)> Dim szShortName As String    ' /* short name of control */
        <FieldOffset(36), MarshalAs(UnmanagedType.ByValTStr, SizeConst:=MIXER_LONG_NAME_CHARS)> Dim szName As String        ' /* long name of control */
        <FieldOffset(100)> Dim lMinimum As Integer             ' /* Minimum value */
        <FieldOffset(104)> Dim lMaximum As Integer             '/* Maximum value */
        <FieldOffset(108), MarshalAs(UnmanagedType.ByValArray, ArraySubType:=UnmanagedType.AsAny, SizeConst:=11)> Dim reserved() As Integer      '/* Reserved values */
    End Structure

    ''' <summary>
    ''' paDetails must point at unmanaged memory holding cChannels entries of cbDetails bytes each,
    ''' which SetVolumeControl allocates.
    ''' </summary>
    <StructLayout(LayoutKind.Explicit)> Private Structure MIXERCONTROLDETAILS
        <FieldOffset(0)> Dim cbStruct As Integer       '/* size in bytes of MIXERCONTROLDETAILS */
        <FieldOffset(4)> Dim dwControlID As Integer    '/* control id to get/set details on */
        <FieldOffset(8)> Dim cChannels As Integer      '/* number of channels in paDetails array */
        <FieldOffset(12)> Dim item As Integer          '/* hwndOwner or cMultipleItems */
        <FieldOffset(16)> Dim cbDetails As Integer     '/* size of _one_ details_XX struct */
        <FieldOffset(20)> Dim paDetails As IntPtr      '/* pointer to array of details_XX structs */
    End Structure

    ''' <summary>
    ''' Holds one 32-bit value per channel; the same layout carries both fader levels and mute
    ''' flags, where 1 means on and 0 means off.
    ''' </summary>
    <StructLayout(LayoutKind.Explicit)> Private Structure MIXERCONTROLDETAILS_UNSIGNED
        <FieldOffset(0)> Dim dwValue As Integer        '/* value of the control */
    End Structure

    <StructLayout(LayoutKind.Explicit, CharSet:=CharSet.Ansi)> Private Structure MIXERLINETARGET
        <FieldOffset(0)> Dim dwType As UInteger          '/* MIXERLINE_TARGETTYPE_xxxx */
        <FieldOffset(4)> Dim dwDeviceID As UInteger      '/* target device ID of device type */
        <FieldOffset(8)> Dim wMid As UShort           '/* target device manufacturer identifier */
        <FieldOffset(10)> Dim wPid As UShort          '/* target device product identifier */
        <FieldOffset(12)> Dim vDriverVersion As UInteger    '/* target device driver version */
        <FieldOffset(16), MarshalAs(UnmanagedType.ByValTStr, SizeConst:=MAXPNAMELEN)> Dim szPname As String '/* target device name */
    End Structure

    ''' <summary>
    ''' The names occupy 40 to 56 and 56 to 120, so Target begins at 120; Marshal.SizeOf of this
    ''' structure supplies cbStruct before each line query.
    ''' </summary>
    <StructLayout(LayoutKind.Explicit, CharSet:=CharSet.Ansi)> Private Structure MIXERLINE
        <FieldOffset(0)> Dim cbStruct As Integer         '/* size of MIXERLINE structure */
        <FieldOffset(4)> Dim dwDestination As Integer    '/* zero based destination index */
        <FieldOffset(8)> Dim dwSource As Integer         '/* zero based source index (if source) */
        <FieldOffset(12)> Dim dwLineID As Integer        '/* unique line id for mixer device */
        <FieldOffset(16)> Dim fdwLine As Integer         '/* state/information about line */
        <FieldOffset(20)> Dim dwUser As Integer          '/* driver specific information */
        <FieldOffset(24)> Dim dwComponentType As Integer '/* component type line connects to */
        <FieldOffset(28)> Dim cChannels As Integer       '/* number of channels line supports */
        <FieldOffset(32)> Dim cConnections As Integer    '/* number of connections (possible) */
        <FieldOffset(36)> Dim cControls As Integer       '/* number of controls at this line */
        <FieldOffset(40), MarshalAs(UnmanagedType.ByValTStr, SizeConst:=MIXER_SHORT_NAME_CHARS)> Dim szShortName As String     '/* Short name of the destination */
        <FieldOffset(56), MarshalAs(UnmanagedType.ByValTStr, SizeConst:=MIXER_LONG_NAME_CHARS)> Dim szName As String         '/* Full name of the destination */
        <FieldOffset(120)> Dim Target As MIXERLINETARGET
    End Structure

    ''' <summary>
    ''' Describes a request for controls on one line; pamxctrl must point at cControls buffers of
    ''' cbmxctrl bytes each, which the mixer fills in.
    ''' </summary>
    <StructLayout(LayoutKind.Explicit)> Private Structure MIXERLINECONTROLS
        <FieldOffset(0)> Dim cbStruct As Integer          '/* size in bytes of MIXERLINECONTROLS */
        <FieldOffset(4)> Dim dwLineID As Integer          '/* line id (from MIXERLINE.dwLineID) */
        <FieldOffset(8)> Dim dwControl As Integer         '/* MIXER_GETLINECONTROLSF_ONEBYID or */
        '/* MIXER_GETLINECONTROLSF_ONEBYTYPE */
        <FieldOffset(12)> Dim cControls As Integer        '/* count of controls pmxctrl points to */
        <FieldOffset(16)> Dim cbmxctrl As Integer         '/* size in bytes of _one_ MIXERCONTROL */
        <FieldOffset(20)> Dim pamxctrl As IntPtr     '/* pointer to first MIXERCONTROL array */
    End Structure

    ''' <summary>
    ''' The handle comes back through the ByRef phmx; the setters check the return value against
    ''' MMSYSERR_NOERROR before using it.
    ''' </summary>
    Private Declare Function mixerOpen Lib "winmm.dll" (ByRef phmx As Integer, <MarshalAs(UnmanagedType.U4)> ByVal uMxId As Integer, ByVal dwCallback As Integer, ByVal dwInstance As Integer, ByVal fdwOpen As Integer) As Integer
    Private Declare Function mixerClose Lib "winmm.dll" (ByVal hmx As Integer) As Integer

    Declare Function waveInOpen Lib "winmm.dll" (ByRef lphWaveIn As IntPtr, ByVal uDeviceID As IntPtr, ByRef lpFormat As WaveFormatEx, ByVal dwCallback As IntPtr, ByVal dwInstance As IntPtr, ByVal dwFlags As Integer) As Integer

    ''' <summary>
    ''' The A aliases select the ANSI entry points, matching the CharSet.Ansi string fields in
    ''' MIXERLINE and MIXERCONTROL.
    ''' </summary>
    Private Declare Function mixerGetLineInfo Lib "winmm.dll" Alias "mixerGetLineInfoA" (ByVal hmxobj As Integer, ByRef pmxl As MIXERLINE, ByVal fdwInfo As Integer) As Integer
    Private Declare Function mixerGetLineControls Lib "winmm.dll" Alias "mixerGetLineControlsA" (ByVal hmxobj As Integer, ByRef pmxlc As MIXERLINECONTROLS, ByVal fdwControls As Integer) As Integer
    Private Declare Function mixerSetControlDetails Lib "winmm.dll" (ByVal hmxobj As Integer, ByRef pmxcd As MIXERCONTROLDETAILS, ByVal fdwDetails As Integer) As Integer
    Private Declare Function mixerGetID Lib "winmm.dll" (ByVal hmxobj As Integer, ByVal pumxID As Integer, ByVal fdwId As Integer) As Integer
    Private Declare Function mixerGetControlDetailsA Lib "winmm.dll" (ByVal hmxobj As Integer, ByRef pmxcd As MIXERCONTROLDETAILS, ByVal fdwDetails As Integer) As Integer

#End Region

    ''' <summary>
    ''' Sets the recording level. The mixer is chosen by its speakers destination, but the control
    ''' is the volume of the microphone source under the wave-in destination, which GetVolumeControl
    ''' walks to. If no mixer matched, mxId is -1 and is passed to mixerOpen unchanged.
    ''' </summary>
    Public Sub SetMicVolume(ByVal Level As Integer)
        Dim mh As Integer, mxId As Integer
        Dim mr As Integer
        Dim mxc As MIXERCONTROL
        Dim value As Integer
        DetectUSBAudio(Sound.MIXERLINE_COMPONENTTYPE_DST_SPEAKERS, mxId) ': should detect them first
        mr = mixerOpen(mh, mxId, 0, 0, 0)
        If mr = MMSYSERR_NOERROR Then
            If GetVolumeControl(mh, MIXERLINE_COMPONENTTYPE_DST_WAVEIN, MIXERCONTROL_CONTROLTYPE_VOLUME, mxc) Then
                ' Level is a percentage of lMaximum and is not clamped. With lMaximum 65535 and
                ' Level 50, 65535 * 0.5 = 32767.5, which CInt rounds to the even 32768.
                value = CInt(mxc.lMaximum * (Level / 100))
                SetVolumeControl(mh, mxc, value)
            End If
            ' The mixer is closed whether or not the control was found, so each call leaves no
            ' handle open.
            mixerClose(mh)
        End If
    End Sub

    ''' <summary>
    ''' Follows the same sequence as SetMicVolume, but takes the volume control from the speakers
    ''' destination line itself.
    ''' </summary>
    Public Sub SetVolume(ByVal Level As Integer)
        Dim mh As Integer, mxId As Integer
        Dim mr As Integer
        Dim mxc As MIXERCONTROL
        Dim value As Integer
        DetectUSBAudio(Sound.MIXERLINE_COMPONENTTYPE_DST_SPEAKERS, mxId) ': should detect them first
        mr = mixerOpen(mh, mxId, 0, 0, 0)
        If mr = MMSYSERR_NOERROR Then
            If GetVolumeControl(mh, MIXERLINE_COMPONENTTYPE_DST_SPEAKERS, MIXERCONTROL_CONTROLTYPE_VOLUME, mxc) Then
                value = CInt(mxc.lMaximum * (Level / 100))
                SetVolumeControl(mh, mxc, value)
            End If
            mixerClose(mh)
        End If
    End Sub


    ''' <summary>
    ''' True writes 1 and False writes 0 to the mute control of the microphone source line. The
    ''' mixer is found by its microphone source rather than by its speakers.
    ''' </summary>
    Public Sub SetSound(ByVal boolMute As Boolean)
        Dim mh As Integer, mxId As Integer
        Dim mr As Integer
        Dim mxc As MIXERCONTROL
        Dim value As Integer
        DetectUSBAudio(Sound.MIXERLINE_COMPONENTTYPE_SRC_MICROPHONE, mxId) ': should detect them first
        mr = mixerOpen(mh, mxId, 0, 0, 0)
        If mr = MMSYSERR_NOERROR Then
            ' A source component type goes straight to the ONEBYTYPE query, because
            ' GetVolumeControl walks sources only for DST_WAVEIN.
            If GetVolumeControl(mh, MIXERLINE_COMPONENTTYPE_SRC_MICROPHONE, MIXERCONTROL_CONTROLTYPE_MUTE, mxc) Then
                If boolMute Then
                    ' 0th bit
                    value = 1
                Else
                    value = 0
                End If
                SetVolumeControl(mh, mxc, value)
            End If
            mixerClose(mh)
        End If
    End Sub

    ''' <summary>
    ''' Scans mixer ids 0 through 10, asks each one for the line of componentType, and stops at the
    ''' first whose target name contains the substring. On a hit it returns the id in USBSoundID and
    ''' records the target's name and device id. Otherwise USBSoundID is -1 and the fields keep what
    ''' they held.
    ''' </summary>
    Private Sub DetectUSBAudio(ByVal componentType As Integer, ByRef USBSoundID As Integer)
        Dim mh As Integer
        Dim mr As Integer
        Dim mxl As MIXERLINE

        For i As Integer = 0 To 10
            mr = mixerOpen(mh, i, 0, 0, 0)
            ' mxl is declared once outside the loop, so only cbStruct and dwComponentType are
            ' reset on each pass; its other fields carry over from the previous query.
            With mxl
                ' must be set to structure size
                .cbStruct = Marshal.SizeOf(mxl)
                .dwComponentType = componentType
            End With
            mr = mixerGetLineInfo(mh, mxl, MIXER_GETLINEINFOF_COMPONENTTYPE)
            ' The mixer is closed right after the query; the Set methods reopen the chosen id
            ' themselves.
            mixerClose(mh)

            ' CompareMethod.Text makes the match case-insensitive; InStr returns 0 only when the
            ' substring is absent.
            If InStr(mxl.Target.szPname, "C-Media", CompareMethod.Text) <> 0 Then ' it's  USB Audio, USAudio20 is the newly released one.
                USBAudioName = mxl.Target.szPname

                USBSoundID = i
                ' dwDeviceID is unsigned in the target structure, so CInt throws OverflowException
                ' for ids above Integer.MaxValue.
                USBAudioID = CInt(mxl.Target.dwDeviceID)
                Exit Sub
            End If
        Next

        USBSoundID = -1
    End Sub

    ''' <summary>
    ''' These are set only by a matching DetectUSBAudio and read by GetUSBAudioName and
    ''' GetUSBAudioID. Until a detection on this instance has matched, those getters return Nothing
    ''' and 0.
    ''' </summary>
    Private USBAudioName As String
    Private USBAudioID As Integer

    ''' <summary>
    ''' Fills mxc with the control of type ctrlType on the line of componentType and returns True on
    ''' success. For DST_WAVEIN it first moves from the destination line to its microphone source,
    ''' so the control comes from that source. Reaching End Function without a Return yields False,
    ''' which covers a failed control query.
    ''' </summary>
    Private Function GetVolumeControl(ByVal hmixer As Integer, ByVal componentType As Integer, _
                 ByVal ctrlType As Integer, ByRef mxc As MIXERCONTROL) As Boolean
        'get the volume control for the specified component (i.e. Line)
        Dim mxlc As MIXERLINECONTROLS
        Dim mxl As MIXERLINE
        Dim mr As Integer
        Dim pMxc As IntPtr
        Dim i As Integer
        With mxl
            ' must be set to structure size
            .cbStruct = Marshal.SizeOf(mxl)
            .dwComponentType = componentType
        End With
        mr = mixerGetLineInfo(hmixer, mxl, MIXER_GETLINEINFOF_COMPONENTTYPE)
        If MMSYSERR_NOERROR = mr Then
            If componentType = MIXERLINE_COMPONENTTYPE_DST_WAVEIN Then
                ' for the wave-in destination, look for
                ' its microphone source line
                Dim connectionCount As Integer = mxl.cConnections
                ' The destination index is restored before each query because every SOURCE call
                ' overwrites the whole of mxl, including dwDestination.
                Dim destinationIndex As Integer = mxl.dwDestination
                For i = 0 To connectionCount - 1
                    mxl.dwDestination = destinationIndex
                    mxl.dwSource = i
                    mr = mixerGetLineInfo(hmixer, mxl, MIXER_GETLINEINFOF_SOURCE)

                    ' When no source is a microphone, mxl is left at the last source queried; when
                    ' there are no connections, it stays the wave-in destination line.
                    If mxl.dwComponentType = MIXERLINE_COMPONENTTYPE_SRC_MICROPHONE Then
                        Exit For
                    End If
                Next
            End If

            With mxlc
                ' must be set to structure size
                .cbStruct = Marshal.SizeOf(mxlc)
                .dwLineID = mxl.dwLineID
                .dwControl = ctrlType
                ' Asks for exactly one control; the mixer writes it into the unmanaged buffer, not
                ' into mxc.
                .cControls = 1
                .cbmxctrl = Marshal.SizeOf(mxc)
                ' only allocate one
                pMxc = Marshal.AllocHGlobal(Marshal.SizeOf(mxc))
                .pamxctrl = pMxc
            End With
            With mxc
                .cbStruct = Marshal.SizeOf(mxc)
            End With

            mr = mixerGetLineControls(hmixer, mxlc, MIXER_GETLINECONTROLSF_ONEBYTYPE)
            If MMSYSERR_NOERROR = mr Then
                'copy the allocated structure back to mxc and delete from
                'memory
                mxc = Marshal.PtrToStructure(mxlc.pamxctrl, GetType(MIXERCONTROL))

                ' The buffer is freed on both result paths, after the copy on success.
                Marshal.FreeHGlobal(pMxc)
                Return True
            Else
                'error occurred
                Marshal.FreeHGlobal(pMxc)
            End If
        Else
            Return False ' failed to get
        End If

    End Function

    ''' <summary>
    ''' Writes one value to the control identified by mxc.dwControlID, the only field read from mxc.
    ''' Returns True when the mixer accepts the value; the callers above ignore the result.
    ''' </summary>
    Private Function SetVolumeControl(ByVal hmixer As Integer, ByVal mxc As MIXERCONTROL, ByVal volume As Integer) As Boolean
        Dim mxcd As MIXERCONTROLDETAILS
        Dim vol As MIXERCONTROLDETAILS_UNSIGNED
        Dim mr As Integer
        Dim pData As IntPtr
        'the mixer API requires us to pass
        'the volume control as an array even though
        ' we only have one control. Marshal to no-managed memory
        With mxcd
            ' 0 marks a control without multiple items, so paDetails holds cChannels values.
            .item = 0
            .dwControlID = mxc.dwControlID
            .cbStruct = Marshal.SizeOf(mxcd)
            .cbDetails = Marshal.SizeOf(vol)
            ' Unmanaged memory is needed because paDetails is a raw pointer; it only has to live
            ' until mixerSetControlDetails returns.
            pData = Marshal.AllocHGlobal(Marshal.SizeOf(vol))
            .paDetails = pData
            .cChannels = 1 'all channels
            vol.dwValue = volume
            ' copy the MIXERCONTROLDETAILS to unmanaged memory
            Marshal.StructureToPtr(vol, pData, False)
        End With

        ' Flag 0 writes the control's value, the same 0 as MIXER_GETCONTROLDETAILSFLAG.VALUE.
        mr = mixerSetControlDetails(hmixer, mxcd, 0)
        Marshal.FreeHGlobal(pData)
        If MMSYSERR_NOERROR = mr Then
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Runs detection with the microphone source type and reports whether any mixer id from 0 to 10
    ''' matched. As a side effect it refreshes the fields the two getters read.
    ''' </summary>
    Public Function HasUSBAudion() As Boolean
        Dim mxId As Integer
        DetectUSBAudio(Sound.MIXERLINE_COMPONENTTYPE_SRC_MICROPHONE, mxId) ': should detect them first
        If mxId <> -1 Then
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Both getters return through ByRef parameters and reflect only the last matching detection.
    ''' </summary>
    Public Sub GetUSBAudioName(ByRef name As String)
        name = Me.USBAudioName
    End Sub
    Public Sub GetUSBAudioID(ByRef ID As Integer)
        ID = Me.USBAudioID
    End Sub
End Class
