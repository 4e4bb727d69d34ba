''' <summary>
''' Watches Windows messages for device-change notifications and asks the main form to reconnect its
''' modem when a device event arrives and no modem is found. DeviceMonitor is a message filter that
''' checks each message before dispatch and lets every one pass on. The module also holds Win32
''' message and power-broadcast constants.
''' </summary>
Module DeviceFilter


    Public Class DeviceMonitor
        Implements IMessageFilter

        ' Win32 Const
        Private Const WM_DEVICECHANGE As Integer = &H219
        Private Const DRIVER_POWER_STATE_FAILURE As Integer = &H9F

        Public Function PreFilterMessage(ByRef m As Message) As Boolean Implements System.Windows.Forms.IMessageFilter.PreFilterMessage
            'Device Change:
            If m.Msg = WM_DEVICECHANGE Then
                Dim whatHappened As Integer = m.WParam.ToInt32()
                ' WParam values from DBT_DEVICEARRIVAL (&H8000) through &H8006 count as device
                ' events, so both arrival and DBT_DEVICEREMOVECOMPLETE (&H8004) start the
                ' reconnect check.
                If whatHappened >= DBT_DEVICEARRIVAL And whatHappened <= &H8006 Then
                    If Not MainForm.IsModemFound Then MainForm.ReconnectModem()
                End If
            End If
            ' Returning False passes the message on to its target window.
            Return False
        End Function


    End Class

    Public Const DBT_DEVICEARRIVAL As Integer = &H8000
    Public Const DBT_DEVICEREMOVECOMPLETE As Integer = &H8004

    Public Enum enPowerBroadcastType
        PBT_APMQUERYSUSPEND
        PBT_APMQUERYSTANDBY
        PBT_APMQUERYSUSPENDFAILED
        PBT_APMQUERYSTANDBYFAILED
        PBT_APMSUSPEND
        PBT_APMSTANDBY
        PBT_APMRESUMECRITICAL
        PBT_APMRESUMESUSPEND
        PBT_APMRESUMESTANDBY
    End Enum

    Public Const WM_POWER As Integer = &H48 '  // 72

    Public Const WM_POWERBROADCAST As Integer = &H218

    Public Const PWR_SUSPENDREQUEST As Integer = 1
    Public Const GWL_WNDPROC As Integer = (-4)

    Public Const PWR_FAIL As Integer = (-1)

    Public Const WM_QUERYENDSESSION As Integer = 17
    Public Const WM_CANCELMODE As Integer = 31

    Public Const BROADCAST_QUERY_DENY As Integer = &H424D5144

    'This API is called to send one window's message to another window
    Private Declare Function SendMessage Lib "user32" Alias "SendMessageA" (ByVal hwnd As Long, ByVal wMsg As Long, ByVal wParam As Long, ByVal lParam As Long) As Long

End Module
