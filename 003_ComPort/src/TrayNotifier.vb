#Region "Import Directives"

Imports System.Drawing
Imports System.Runtime.InteropServices
Imports System.Windows.Forms

#End Region

''' <summary>
''' Wraps a NotifyIcon. A Forms timer cycles its icon through the Icons list to make it blink, and a
''' second timer hides a balloon tip after a set time. The icon's click and mouse events are raised
''' again with this object as the sender.
''' </summary>
Public Class TrayNotifier
    Implements IDisposable

#Region "Events"

#Region " Event Declarations "

    Public Event Click(ByVal Sender As Object, ByVal e As EventArgs)
    Public Event DoubleClick(ByVal Sender As Object, ByVal e As EventArgs)
    Public Event MouseClick(ByVal Sender As Object, ByVal e As MouseEventArgs)
    Public Event MouseUp(ByVal Sender As Object, ByVal e As MouseEventArgs)

#End Region

#Region " *** Declarations WithEvents "

    ''' <summary>
    ''' Declared WithEvents so the Handles clauses below bind the Tick and click handlers.
    ''' </summary>
    Private WithEvents tmrTimeOut As Timer
    Private WithEvents tmrFlick As Timer
    Private WithEvents TrayIcon As NotifyIcon

#End Region

#Region " *** Events "

#End Region

#End Region

#Region " Fields "

    ''' <summary>
    ''' Holds the frames for blinking, added with IconAdd. At least one is needed before blinking
    ''' starts, because a tick on an empty list reads Icons(0) and throws.
    ''' </summary>
    Private Icons As List(Of Icon) = New List(Of Icon)
    Private currentIndex As Integer = 0
    Private mStaticIcon As Icon

#End Region

#Region " Constructors "

    ''' <summary>
    ''' Creates its own NotifyIcon and blinks every 800 milliseconds; the timeout timer gets its
    ''' interval only when a tip is shown.
    ''' </summary>
    Public Sub New()
        tmrTimeOut = New Timer
        tmrFlick = New Timer
        tmrFlick.Interval = 800
        TrayIcon = New NotifyIcon
    End Sub

    ''' <summary>
    ''' Stores the caller's NotifyIcon, so Dispose here also disposes it.
    ''' </summary>
    Public Sub New(ByRef Icon As NotifyIcon)
        tmrTimeOut = New Timer
        tmrFlick = New Timer
        tmrFlick.Interval = 800
        TrayIcon = Icon
    End Sub

    Public Sub New(ByVal AnimationInterval As Integer, ByRef Icon As NotifyIcon)
        tmrTimeOut = New Timer
        tmrFlick = New Timer
        tmrFlick.Interval = AnimationInterval
        TrayIcon = Icon
    End Sub

#End Region

#Region " Methods "

#Region " *** Public "

#Region " Add Resource "

    Public Sub IconAdd(ByVal resource As Icon)
        Icons.Add(resource)
    End Sub


#End Region

#Region " Blink without Tip "

    Public Sub StartBlink()
        ' Set Icon Visiblity to True
        TrayIcon.Visible = True
        ' Enable the tmrFlick Timer to create Blink Effect
        tmrFlick.Enabled = True
    End Sub

#End Region

#Region " Blink with Tip "

    ''' <summary>
    ''' Starts blinking, shows the tip, and arms tmrTimeOut so the tip is hidden after msgTimeOut
    ''' milliseconds. Blinking itself continues until StopBlink is called.
    ''' </summary>
    Public Sub StartBlink(ByVal msgTimeOut As Integer, ByVal tipTitle As String, ByVal tipText As String, ByVal tipIcon As ToolTipIcon)

        Me.StartBlink()

        tmrTimeOut.Interval = msgTimeOut
        tmrTimeOut.Enabled = True

        Me.ShowBalloonTip(msgTimeOut, tipTitle, tipText, tipIcon)
    End Sub

#End Region

#Region " Stop Flick "

    ''' <summary>
    ''' Puts back StaticIcon, which is Nothing if it was never set, and stops the timer.
    ''' currentIndex is kept, so the next blink resumes from the same frame.
    ''' </summary>
    Public Sub StopBlink()
        TrayIcon.Icon = StaticIcon
        tmrFlick.Enabled = False

    End Sub

    Public Sub ShowBalloonTip(ByVal msgTimeOut As Integer, _
                        ByVal tipTitle As String, _
                        ByVal tipText As String, _
                        ByVal tipIcon As ToolTipIcon)

        ' Any balloon already shown is hidden first; the ToolTipIcon is converted to
        ' Balloon.BalloonMessageTypes by its numeric value.
        Balloon.HideBalloon(TrayIcon)

        Balloon.DisplayBalloon(TrayIcon, tipTitle, tipText, CType(tipIcon, Balloon.BalloonMessageTypes))
    End Sub

    Public Sub HideBalloonTip()
        Balloon.HideBalloon(TrayIcon)
    End Sub
#End Region

#End Region

#Region " *** Private "

#End Region

#End Region

#Region " Event Handlers "

    Private Sub tmrFlick_Handler(ByVal sender As Object, ByVal e As EventArgs) Handles tmrFlick.Tick

        ' Advances and wraps around. Starting from index 0, three icons show frames 1, 2, 0, 1,
        ' and a single icon stays on Icons(0).
        If currentIndex + 1 < Icons.Count Then
            currentIndex = currentIndex + 1
            TrayIcon.Icon = Icons(currentIndex)
        Else
            currentIndex = 0
            TrayIcon.Icon = Icons(currentIndex)
        End If
    End Sub

    Private Sub tmrTimeOutTick_Handler(ByVal sender As Object, ByVal e As EventArgs) Handles tmrTimeOut.Tick
        ' Disabled on its first tick, so it acts as a one-shot timer for each tip.
        tmrTimeOut.Enabled = False
        Me.HideBalloonTip()
    End Sub

    ''' <summary>
    ''' Only the disposing path releases anything; there is no finalizer, so a call with False does
    ''' nothing.
    ''' </summary>
    Protected Overridable Overloads Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            tmrFlick.Dispose()
            tmrTimeOut.Dispose()
            TrayIcon.Dispose()
        End If
    End Sub

    Public Overridable Overloads Sub Dispose() Implements IDisposable.Dispose
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub

    ''' <summary>
    ''' Each handler passes the original event args on but names this object as the sender.
    ''' </summary>
    Private Sub TrayIconOnClick_Handler(ByVal Sender As Object, ByVal e As EventArgs) Handles TrayIcon.Click
        RaiseEvent Click(Me, e)
    End Sub

    Private Sub TrayIconOnDoubleClick_Handler(ByVal Sender As Object, ByVal e As EventArgs) Handles TrayIcon.DoubleClick
        RaiseEvent DoubleClick(Me, e)
    End Sub

    Private Sub TrayIconMouseClick_Handler(ByVal Sender As Object, ByVal e As MouseEventArgs) Handles TrayIcon.MouseClick
        RaiseEvent MouseClick(Me, e)
    End Sub

    Private Sub TrayIconMouseUp_Handler(ByVal Sender As Object, ByVal e As MouseEventArgs) Handles TrayIcon.MouseUp
        RaiseEvent MouseUp(Me, e)
    End Sub

#End Region

#Region " Properties "

#Region " *** Animation Interval "

    ''' <summary>
    ''' Reads and writes the blink timer's interval in milliseconds.
    ''' </summary>
    Public Property AnimationInterval() As Integer
        Get
            Return tmrFlick.Interval
        End Get
        Set(ByVal value As Integer)
            tmrFlick.Interval = value
        End Set
    End Property

#End Region

#Region " *** ContextMenu "

    Public Property ContextMenu() As ContextMenu
        Get
            Return TrayIcon.ContextMenu
        End Get
        Set(ByVal value As ContextMenu)
            TrayIcon.ContextMenu = value
        End Set
    End Property

#End Region

#Region " *** Visibility "

    Public Property Visible() As Boolean
        Get
            Return TrayIcon.Visible
        End Get
        Set(ByVal value As Boolean)
            TrayIcon.Visible = value
        End Set
    End Property

#End Region

#Region " *** Static Icon "

    Public Property StaticIcon() As Icon
        Get
            Return Me.mStaticIcon
        End Get
        Set(ByVal value As Icon)
            ' The icon is shown at once and stays until the next blink tick replaces it.
            Me.mStaticIcon = value
            TrayIcon.Icon = Me.mStaticIcon
        End Set
    End Property

#End Region

#Region " *** ToolTip Text "

    Public Property Text() As String
        Get
            Return TrayIcon.Text
        End Get
        Set(ByVal value As String)
            TrayIcon.Text = value
        End Set
    End Property

#End Region

#End Region

End Class
