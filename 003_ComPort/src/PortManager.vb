' Probes numbered serial ports through the shared MainForm.CommPort connection, recording results
' in MainForm.PortsList and MainForm.IMEI. CheckForPorts walks COM1 to COM128, using
' IsPortAvailable to tick or untick each list entry. IsPortAModem asks a port for the modem serial
' number with AT commands, extracts a 15-character IMEI and checks it through ServerValidator.
' comPortOpen opens MainForm.ModemPort with the settings stored in MainForm.MyInits.Setups.
Option Strict On
Option Explicit On

Module PortManager
    ''' <summary>
    ''' Table of 15-digit entries read only by ValidateIMEI below.
    ''' </summary>
    Dim IMEIList() As String = {"351525016977531", "351525016980360", "351525016987282", "351525016991078", "351525016962269", _
                                "351525016991524", "351525016984487", "351525016990724", "351525016984347", "351525016961550", _
                                "351525016992027", "351525016962871", "351525016977275", "351525016964232", "351525016992159", _
                                "351525016992050", "351525016977192", "351525016992316", "351525016992431", "351525016992449", _
                                "351525016974009", "351525016992530", "351525016992084", "351525016977424", "351525016990591", _
                                "351525016962004", "351525016977283", "351525016962228", "351525016990526", "351525016992076", _
                                "351525016992332", "351525016989114", "351525016992043", "351525016992001", "351525016981657", _
                                "351525016989098", "351525016964125", "351525016964026", "351525016989122", "351525016990633", _
                                "351525016992233", "351525016992340", "351525016964240", "351525016989148", "351525016992175", _
                                "351525016992035", "351525016976038", "351525016988736", "351525016989254", "351525016977358", _
                                "351525016977853", "351525016988421", "351525016962962", "351525016963044", "351525016981863", _
                                "351525016981848", "351525016991813", "351525016987589", "351525016984362", "351525016981855", _
                                "351525016986326", "351525016977846", "351525016992290", "351525016992266", "351525016962285", _
                                "351525016992118", "351525016992415", "351525016987787", "351525016973225", "351525016962335", _
                                "351525016981798", "351525016961865", "351525016991680", "351525016961766", "351525016981830", _
                                "351525016962533", "351525016984545", "351525016981566", "351525016987936", "351525016985724", _
                                "351525016977754", "351525016977580", "351525016989171", "351525016977390", "351525016964224", _
                                "351525016964216", "351525016977895", "351525016986276", "351525016974058", "351525016977796", _
                                "357713004261381", "351525011467702", "351525011467918", "351525011467926", "357713004257769", _
                                "357713004260334", "351525011440543", "351525011467861", "351525016987639", "351525016992621", _
                                "351525016977325", "351525016988553", "351525019539809", "351525011455541"}

    ''' <summary>
    ''' Tries entries in table order and returns 15 characters from the first place one occurs in
    ''' the input, or an empty string if none occurs; InStr is 1-based and gives 0 for no match.
    ''' </summary>
    Private Function ValidateIMEI(ByVal IMEIString As String) As String
        Dim InstrPos As Integer
        For Each imei As String In IMEIList
            InstrPos = InStr(IMEIString, imei)
            If InstrPos > 0 Then
                Return Mid(IMEIString, InstrPos, 15)
            End If
        Next
        Return String.Empty
    End Function

    ''' <summary>
    ''' Returns True only when an IMEI is read from the port and accepted by ServerValidator; it
    ''' also sets MainForm.IMEI and can end the whole application.
    ''' </summary>
    Public Function IsPortAModem(ByVal port As Integer) As Boolean
        DebugLogger.Tracer()

        ' Cleared first so a value left from an earlier port cannot make this probe succeed.
        MainForm.IMEI = ""

        Try
            ' Open port..
            If Not MainForm.CommPort.IsOpen Then
                MainForm.CommPort.Open(port, 115200, 8, _
                                       Rs232.DataParity.Parity_None, Rs232.DataStopBit.StopBit_1, 4096)
            End If

            ' Send testing command
            MainForm.CommPort.Write(System.Text.Encoding.ASCII.GetBytes("ATE0" & vbCr))
            ' ATE0 turns off command echo so the reply holds the answer rather than the echoed
            ' command; each 200 ms pause gives the modem time to respond.
            System.Threading.Thread.Sleep(200)
            ' Send testing command
            MainForm.CommPort.Write(System.Text.Encoding.ASCII.GetBytes("AT+GSN" & vbCr))
            System.Threading.Thread.Sleep(200)
            Try
                MainForm.CommPort.Read(30)
                Dim myInput As String = MainForm.CommPort.InputStreamString
                Dim InstrPos As Integer
                ' Each pattern is searched in turn and a match takes 15 characters from its
                ' position, e.g. a match at position 3 yields characters 3 to 17; a later matching
                ' pattern overwrites the earlier result, and Mid returns fewer characters if the
                ' reply ends first.
                InstrPos = InStr(myInput, "35771300")
                If InstrPos > 0 Then
                    MainForm.IMEI = Mid(myInput, InstrPos, 15)
                End If
                InstrPos = InStr(myInput, "35152501")
                If InstrPos > 0 Then
                    MainForm.IMEI = Mid(myInput, InstrPos, 15)
                End If
                InstrPos = InStr(myInput, "35357901")
                If InstrPos > 0 Then
                    MainForm.IMEI = Mid(myInput, InstrPos, 15)
                End If
                InstrPos = InStr(myInput, "35568901")
                If InstrPos > 0 Then
                    MainForm.IMEI = Mid(myInput, InstrPos, 15)
                End If
                InstrPos = InStr(myInput, "358266")
                If InstrPos > 0 Then
                    MainForm.IMEI = Mid(myInput, InstrPos, 15)
                End If
                InstrPos = InStr(myInput, "35958501")
                If InstrPos > 0 Then
                    MainForm.IMEI = Mid(myInput, InstrPos, 15)
                End If
                InstrPos = InStr(myInput, "359586")
                If InstrPos > 0 Then
                    MainForm.IMEI = Mid(myInput, InstrPos, 15)
                End If


                If Not String.IsNullOrEmpty(MainForm.IMEI) Then
                    If Not ServerValidator.ValidateIMEI(MainForm.IMEI) Then

                        ' A rejected IMEI is not a plain probe failure: the value is cleared, the
                        ' main form closed and End stops the process at once.
                        MainForm.IMEI = String.Empty
                        MainForm.Close()
                        End

                    End If
                End If

                ' Both branches clear the input buffer and close the port, so the caller must
                ' reopen it before further use.
                If MainForm.IMEI <> "" Then


                    MainForm.CommPort.ClearInputBuffer()
                    If MainForm.CommPort.IsOpen Then MainForm.CommPort.Close()
                    Return True
                Else
                    MainForm.CommPort.ClearInputBuffer()
                    If MainForm.CommPort.IsOpen Then MainForm.CommPort.Close()
                    Return False
                End If
            Catch ex As Exception
                ' A read or parse failure after opening closes the port but leaves its list entry
                ' as it was.
                If MainForm.CommPort.IsOpen Then MainForm.CommPort.Close()
                Return False
            End Try
        Catch ex As Exception
            ' Reached when opening or writing fails; PortsList is zero-based, so COMn maps to item
            ' n - 1, which is unticked.
            MainForm.PortsList.SetItemChecked(port - 1, False)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' True means the port could be opened and closed at 115200 8N1; no data is exchanged, so it
    ''' does not show a modem is attached.
    ''' </summary>
    Public Function IsPortAvailable(ByVal ComPort As Integer) As Boolean
        DebugLogger.Tracer()

        '' ---
        ' Try to open given port and close it
        ' ---

        Try
            ' Closing first drops whatever port CommPort was using.
            If MainForm.CommPort.IsOpen Then MainForm.CommPort.Close()

            If Not MainForm.CommPort.IsOpen Then
                MainForm.CommPort.Open(ComPort, 115200, 8, _
                                       Rs232.DataParity.Parity_None, Rs232.DataStopBit.StopBit_1, 4096)
            End If

            If MainForm.CommPort.IsOpen Then
                MainForm.CommPort.Close()
            End If

            Return True

        Catch
            ' If modem is not available on this port
            If MainForm.CommPort.IsOpen Then MainForm.CommPort.Close()

            Return False


        End Try

    End Function

    Public Sub CheckForPorts()
        DebugLogger.Tracer()

        ' PortsList must hold at least 128 items, since item i - 1 is set for each port and
        ' SetItemChecked throws past the end.
        For i As Integer = 1 To 128
            MainForm.WriteMessage("Testing COM" & i.ToString)
            If IsPortAvailable(i) Then
                MainForm.PortsList.SetItemChecked(i - 1, True)
            Else
                MainForm.PortsList.SetItemChecked(i - 1, False)

            End If

        Next
    End Sub

    ''' <summary>
    ''' Converts the stored parity and stop-bit numbers to the Rs232 enums; an already open
    ''' connection is left untouched, and open failures are swallowed, so callers must check
    ''' CommPort.IsOpen.
    ''' </summary>
    Public Sub comPortOpen()
        DebugLogger.Tracer()

        Try
            If Not MainForm.CommPort.IsOpen Then
                MainForm.CommPort.Open(MainForm.ModemPort, MainForm.MyInits.Setups.modemSpeed, MainForm.MyInits.Setups.modemDataBits, CType(MainForm.MyInits.Setups.modemParity, Rs232.DataParity), CType(MainForm.MyInits.Setups.modemDataStopBits, Rs232.DataStopBit), 4096)
            End If
        Catch

        End Try
    End Sub

End Module
