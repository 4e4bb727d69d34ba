' Raises MinutesTick every Interval minutes by counting down once per tick of a one-minute Windows
' Forms timer. Set Interval before calling StartTimer, which loads it into the countdown.
Imports System

Public Class MinTimer
    Dim MinutesLeft As Long
    Dim TimerTickInterval As UInt16
    WithEvents secTimer As New System.Windows.Forms.Timer
    Public Interval As Long

    Public Event MinutesTick()

    Public Sub New()
        secTimer.Interval = 60000
        MinutesLeft = 0
    End Sub

    ''' <summary>
    ''' Each tick lowers the countdown by one, and at zero or below it reloads from Interval and
    ''' fires the event. With Interval 3, the event fires on ticks 3, 6, 9 and so on. With Interval
    ''' 0 or less, it fires on every tick.
    ''' </summary>
    Private Sub MinuteTick(ByVal sender As Object, ByVal e As System.EventArgs) Handles secTimer.Tick

        MinutesLeft = MinutesLeft - 1
        If MinutesLeft <= 0 Then
            MinutesLeft = Interval
            RaiseEvent MinutesTick()
        End If

    End Sub

    Public Sub StartTimer()
        MinutesLeft = Interval
        secTimer.Enabled = True
    End Sub

    Public Sub StopTimer()
        secTimer.Enabled = False
    End Sub

End Class
