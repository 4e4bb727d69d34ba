' Holds a string and, in DoSomeWork, waits five seconds before appending a fixed suffix. It then
' reports the new value through DataChanged, with the value carried in a WorkerArgs.
Imports System
Imports System.Threading

Public Class Worker
    Private Data As String

    Public Event DataChanged(ByVal sender As Object, ByVal Args As WorkerArgs)

    Public Sub New(ByVal SomeData As String)
        Data = SomeData
    End Sub

    ''' <summary>
    ''' The sleep blocks whichever thread calls this, and DataChanged handlers run on that same
    ''' thread.
    ''' </summary>
    Public Sub DoSomeWork()
        ' Wait a few seconds and set the data.
        Thread.Sleep(5000)

        ' Each call appends the suffix again, so two calls leave it in the text twice.
        Data = Data & " with changes made!!"
        RaiseEvent DataChanged(Me, New WorkerArgs(Data))
    End Sub

    ''' <summary>
    ''' Exposes the string passed to the event through a read-only property.
    ''' </summary>
    Public Class WorkerArgs
        Private TheData As String

        Public Sub New(ByVal Data As String)
            TheData = Data
        End Sub

        ReadOnly Property Data() As String
            Get
                Return TheData
            End Get
        End Property
    End Class
End Class
