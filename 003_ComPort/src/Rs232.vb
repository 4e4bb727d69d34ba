Imports System.IO.Ports

''' <summary>
''' The modem's serial port. Port numbers open "COM" and the number; Read takes what the port has,
''' up to the count asked for, into InputStreamString.
''' </summary>
Public Class Rs232

    Public Enum DataParity
        Parity_None = 0
        Pariti_Odd = 1
        Parity_Even = 2
        Parity_Mark = 3
    End Enum

    Public Enum DataStopBit
        StopBit_1 = 1
        StopBit_2 = 2
    End Enum

    Private port As SerialPort
    Public InputStreamString As String = ""

    Public Sub Open(ByVal portNumber As Integer, ByVal baudRate As Integer, ByVal dataBits As Integer, _
                    ByVal parity As DataParity, ByVal stopBit As DataStopBit, ByVal bufferSize As Integer)
        port = New SerialPort("COM" & portNumber.ToString, baudRate, CType(parity, Parity), dataBits, CType(stopBit, StopBits))
        port.ReadBufferSize = bufferSize
        port.WriteBufferSize = bufferSize
        port.ReadTimeout = 100
        port.Open()
    End Sub

    Public ReadOnly Property IsOpen() As Boolean
        Get
            Return port IsNot Nothing AndAlso port.IsOpen
        End Get
    End Property

    Public Sub Write(ByVal data As Byte())
        port.Write(data, 0, data.Length)
    End Sub

    ''' <summary>
    ''' Waits up to the read timeout for the first byte, then takes what has arrived. Returns the
    ''' number of bytes read; 0 leaves InputStreamString empty.
    ''' </summary>
    Public Function Read(ByVal count As Integer) As Integer
        Dim buffer(count - 1) As Byte
        Dim got As Integer = 0
        InputStreamString = ""
        Try
            got = port.Read(buffer, 0, count)
        Catch ex As TimeoutException
        End Try
        InputStreamString = System.Text.Encoding.ASCII.GetString(buffer, 0, got)
        Return got
    End Function

    Public Sub ClearInputBuffer()
        If IsOpen Then port.DiscardInBuffer()
        InputStreamString = ""
    End Sub

    Public Sub Close()
        port.Close()
    End Sub

End Class
