''' <summary>
''' Shows and hides the tray icon's balloon tip through the NotifyIcon's own balloon.
''' </summary>
Public Class Balloon

    ' Valued as ToolTipIcon.
    Public Enum BalloonMessageTypes
        Info = 1
        Warning = 2
        [Error] = 3
    End Enum

    Private Const BalloonTimeOut As Integer = 5000

    Public Shared Sub DisplayBalloon(ByVal Icon As NotifyIcon, ByVal Title As String, ByVal Text As String, ByVal MessageType As BalloonMessageTypes)
        Icon.ShowBalloonTip(BalloonTimeOut, Title, Text, CType(MessageType, ToolTipIcon))
    End Sub

    ' NotifyIcon has no call to hide its balloon; showing the icon anew takes the balloon away.
    Public Shared Sub HideBalloon(ByVal Icon As NotifyIcon)
        If Icon.Visible Then
            Icon.Visible = False
            Icon.Visible = True
        End If
    End Sub

End Class
