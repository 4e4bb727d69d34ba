''' <summary>
''' Drives SIM unlocking over the modem. PINRequest sends AT+CPIN?, and the status text passed to
''' PINRequestHandler decides the next step: on READY any pending PIN is saved, while SIM PIN or SIM
''' PUK opens the matching dialog. Each dialog handler sends the entered code with AT+CPIN and
''' re-queries the status in its Finally, so the cycle repeats until READY arrives. The Waiting
''' flags stop a repeated status from opening a second dialog while one is already shown. PINToSave
''' is shared with the dialogs, which fill it in.
''' </summary>
Module PINManager

    Private PINCode As String = ""
    Private PUKCode As String = ""
    Private WaitingForPUK As Boolean = False
    Private WaitingForPIN As Boolean = False
    
    ''' <summary>
    ''' Filled by frmPIN or frmPINNew on a valid OK, and written to the database when READY is
    ''' handled.
    ''' </summary>
    Public PINToSave As String = ""

    Sub PINRequest()

        ModemManager.SendCommand("AT+CPIN?")

    End Sub

    Sub PINRequestHandler(ByVal code As String)

        Select Case code

            Case "READY"
                If PINToSave <> "" Then
                    UpdateSIMPIN(PINToSave)
                End If

            Case "SIM PIN"
                If Not WaitingForPIN Then
                    PINCodeHandler()
                End If
            Case "SIM PUK"
                If Not WaitingForPUK Then
                    PUKCodeHandler()
                End If

        End Select

    End Sub

    Private Sub PINCodeHandler()

        Try
            WaitingForPIN = True

            Dim frmPIN As New frmPIN
            With frmPIN
                .Text = "SIM Card Warning!"
                .lblMessage.Text = "SIM Card PIN code:"
                If .ShowDialog() = DialogResult.OK Then
                    ModemManager.SendCommand("AT+CPIN=" + .tbPIN.Text)
                End If
            End With

        Catch
        Finally
            WaitingForPIN = False
            PINRequest()
        End Try

    End Sub

    Private Sub PUKCodeHandler()

        Try
            WaitingForPUK = True

            Dim frmPIN As New frmPIN
            frmPIN.IsPINRequest = False

            With frmPIN
                .lblMessage.ForeColor = System.Drawing.Color.Red
                .tbPIN.PasswordChar = ""

                If .ShowDialog() = DialogResult.OK Then
                    PUKCode = .tbPIN.Text
                    Dim frmNewPIN As frmPINNew
                    Do
                        frmNewPIN = New frmPINNew
                        If frmNewPIN.ShowDialog() = DialogResult.Cancel Then
                            ' Exit Sub still runs the Finally block, so cancelling clears the flag
                            ' and re-queries the status without sending the PUK.
                            Exit Sub
                        Else
                            PINCode = frmNewPIN.tbPin.Text
                        End If
                    Loop While frmNewPIN.PIN = ""

                    ModemManager.SendCommand("AT+CPIN=" + PUKCode + "," + PINCode)

                End If

            End With

        Catch
        Finally
            WaitingForPUK = False
            PINRequest()
        End Try

    End Sub

End Module
