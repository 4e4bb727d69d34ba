' Drives a serial modem through state shared on the main form. CheckModems and PowerUpModems scan
' the checked ports and store a responsive modem in ModemPort and IsModemFound. initModem then
' sends an AT setup sequence through SendCommand. SendCommand opens the port on demand and writes
' each command with a carriage return. It briefly enables the form's read timer so replies can be
' handled during DoEvents. A failed write clears IsModemFound and asks the form to reconnect.
Imports System.Threading
Imports System.Text
Imports Microsoft.Win32


Module ModemManager

    ''' <summary>
    ''' Does nothing unless a modem has been found. A 200 ms timer interval lets a pending tick be
    ''' processed by DoEvents after the 200 ms sleep.
    ''' </summary>
    Public Sub SendCommand(ByVal Command As String)
        DebugLogger.Tracer()
        MainForm.tmrReadCommPort.Interval = 200
        If MainForm.IsModemFound Then
            Try
                MainForm.tmrReadCommPort.Enabled = True
                If Not MainForm.CommPort.IsOpen Then
                    ' Opens at 115200 baud with 8 data bits, no parity and one stop bit.
                    MainForm.CommPort.Open(MainForm.ModemPort, 115200, 8, Rs232.DataParity.Parity_None, Rs232.DataStopBit.StopBit_1, 4096)
                End If
                MainForm.CommPort.Write(System.Text.Encoding.ASCII.GetBytes(Command & Chr(13)))
                Thread.Sleep(200)
                Application.DoEvents()
            Catch ex As Exception
                MainForm.tmrReadCommPort.Enabled = False
                MainForm.IsModemFound = False
                MainForm.ReconnectModem()
            Finally
                MainForm.tmrReadCommPort.Enabled = False
            End Try
        End If
    End Sub

    Public Sub CheckModems()
        DebugLogger.Tracer()
        ' List index n maps to port n+1, and the scan stops at the first port that answers as a
        ' modem.
        For Port As Integer = 0 To 127
            If MainForm.PortsList.GetItemChecked(Port) = True AndAlso PortManager.IsPortAvailable(Port + 1) = True Then
                If PortManager.IsPortAModem(Port + 1) = True Then
                    MainForm.IsModemFound = True
                    MainForm.ModemPort = Port + 1
                    MainForm.WriteMessage("Port " & (Port + 1).ToString & " is a responsive modem.")
                    Exit For
                Else
                    MainForm.WriteMessage("Port " & (Port + 1).ToString & " is not a responsive modem.")
                End If
            End If
        Next
    End Sub

    Public Sub initModem()
        DebugLogger.Tracer()
        SendCommand("AT")
        ' The stored SIM PIN is sent only when one is configured. After that, PINManager handles
        ' any remaining PIN request.
        If MainForm.MyInits.Setups.SIMPIN <> "" Then SendCommand("AT+CPIN=" & MainForm.MyInits.Setups.SIMPIN)
        Application.DoEvents()
        Thread.Sleep(200)
        PINManager.PINRequest()
        Application.DoEvents()
        Thread.Sleep(200)
        SendCommand("AT+COPS?")
        Application.DoEvents()
        Thread.Sleep(200)
        ' ATE0 turns off command echo and AT+CLIP=1 enables caller identification. The remaining
        ' commands set audio and identification options.
        SendCommand("ATE0")
        SendCommand("AT+CLIP=1")
        SendCommand("AT+CHFA=0")
        SendCommand("AT+CMIC=0,8")
        SendCommand("AT+CLVL=90")
        SendCommand("AT+ECHO=0,20,4,0")
        SendCommand("AT+SIDET=128")
        SendCommand("AT+GOI")
        SendCommand("AT+GMR")
    End Sub

    Public Sub PowerUpModems()
        DebugLogger.Tracer()

        ' Only list entries 0 to 3 (ports 1 to 4) are checked. The loop never exits early, so the
        ' last responsive port found is the one kept.
        For I As Integer = 0 To 3
            If MainForm.PortsList.GetItemChecked(I) = True AndAlso PortManager.IsPortAvailable(I + 1) = True Then
                If PortManager.IsPortAModem(I + 1) = True Then
                    MainForm.IsModemFound = True
                    MainForm.ModemPort = I + 1
                End If
            End If
        Next

        Thread.Sleep(3000)
    End Sub
End Module
