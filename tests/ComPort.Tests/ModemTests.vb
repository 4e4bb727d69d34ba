''' <summary>
''' The modem jobs against the modem stand-in on COM3. The version service's check always refuses a
''' device, so the jobs behind it start with the modem found as the accepted check would leave it.
''' </summary>
Public Class ModemTests
    Inherits ProgramTest

    ''' <summary>
    ''' A 15-digit identity that ValidateIMEI refuses, as the last test checks; every modem started
    ''' by WithModem reports it.
    ''' </summary>
    Private Const Unlisted As String = "490154203237518"
    Private modem As StandIn

    ''' <summary>
    ''' Starts the window, clears any PIN waiting to be saved, starts the modem script on port 3 and
    ''' sets the window as an accepted identity check would leave it, so each job starts from a
    ''' found modem.
    ''' </summary>
    Private Function WithModem(ByVal options As String) As MainForm
        Dim main As MainForm = Started()
        PINManager.PINToSave = ""
        modem = New StandIn("modem/modem.py", "--port 3 --imei " & Unlisted & " " & options, "ready COM3")
        main.ModemPort = 3
        main.IsModemFound = True
        Return main
    End Function

    ' Replies that come after a send are read by the timer, which the program keeps on.
    Private Shared Function Logged(ByVal main As MainForm, ByVal reply As String) As Boolean
        ' Switching the timer on here lets replies reach the log even when the job under test left
        ' it off.
        main.tmrReadCommPort.Enabled = True
        Return Within(Function() main.rtbLog.Text.Contains(reply))
    End Function

    ''' <summary>
    ''' The modem process is ended after the base clean-up, and only when a test started one.
    ''' </summary>
    Public Overrides Sub Dispose()
        MyBase.Dispose()
        If modem IsNot Nothing Then modem.Dispose()
    End Sub

    ' The identity is read from the first 30 bytes of the answers to ATE0 and AT+GSN; of the listed
    ' prefixes found there the last one wins, even with a short tail.
    <Fact>
    Public Sub AListedIdentityIsCheckedAndTheRefusedDeviceClosesTheProgram()
        Using services As New StandIn("webservices/webservices.py", "", "listening on 8731")
            ' From 35771300351525016977531 the version service must be asked with 351525016, as
            ' the assertion below checks.
            modem = New StandIn("modem/modem.py", "--port 3 --imei 35771300351525016977531", "ready COM3")
            ' The built program runs as its own process under mono with the test folder as working
            ' folder, so it reads that folder's database and files.
            Dim start As New ProcessStartInfo("mono", Path.Combine(Repo, "out", "VelvaVanSIP.exe"))
            start.UseShellExecute = False
            start.WorkingDirectory = Folder
            Dim program As Process = Process.Start(start)

            ' Exiting within a minute shows the refused device closes the program by itself; the
            ' test never closes it.
            Assert.True(program.WaitForExit(60000))
            Assert.True(services.Printed("GetVersion 351525016"))
        End Using
    End Sub

    <Fact>
    Public Sub AFailedSendSearchesTheModemAgain()
        Dim main As MainForm = WithModem("")
        ' Index 2 in PortsList is port 3; the send then goes to port 9, where nothing answers.
        main.PortsList.SetItemChecked(2, True)
        main.ModemPort = 9

        ModemManager.SendCommand("AT")

        ' After the failed send the search logs port 3 as not a responsive modem, marks the modem
        ' lost and puts the tray text back to No modem.
        Assert.Contains("Port 3 is not a responsive modem.", main.rtbLog.Text)
        Assert.False(main.IsModemFound)
        Assert.Equal("No modem", main.NotifyIcon1.Text)
    End Sub

    <Fact>
    Public Sub StartUpSendsTheSequenceAndLogsTheReplies()
        Dim main As MainForm = WithModem("")

        ModemManager.initModem()

        ' The start-up is expected to send these twelve commands; each missing one fails with its
        ' own text as the message.
        For Each command As String In {"AT", "AT+CPIN?", "AT+COPS?", "ATE0", "AT+CLIP=1", "AT+CHFA=0", "AT+CMIC=0,8", _
                                       "AT+CLVL=90", "AT+ECHO=0,20,4,0", "AT+SIDET=128", "AT+GOI", "AT+GMR"}
            Assert.True(modem.Printed(command), command)
        Next
        Assert.True(Logged(main, "+CPIN: READY"))
        Assert.True(Logged(main, "+COPS: 0,0,""Operator"""))
    End Sub

    <Fact>
    Public Sub ASIMAskingForThePINGetsItAndTheDatabaseKeepsItOnceReady()
        ' With --pin 1234 the SIM asks for its PIN during the start-up.
        Dim main As MainForm = WithModem("--pin 1234")
        Dim refused As String = Nothing

        ' "123" has three digits and is refused by the dialog itself; only the second entry is
        ' sent to the modem.
        Answering(Of frmPIN)(Sub(dialog)
                                 dialog.tbPIN.Text = "123"
                                 dialog.btnOK.PerformClick()
                                 refused = dialog.epPIN.GetError(dialog.tbPIN)
                                 dialog.tbPIN.Text = "1234"
                                 dialog.btnOK.PerformClick()
                             End Sub, AddressOf ModemManager.initModem)

        Assert.Equal("The PIN must have 4 to 8 digits.", refused)
        Assert.True(modem.Printed("AT+CPIN=1234"))
        Assert.True(Logged(main, "+CPIN: READY"))
        ' The PIN typed in the dialog is saved to Setups once the modem answers READY.
        Assert.Equal("1234", Scalar(main, "SELECT SIMPIN AS value FROM Setups"))
    End Sub

    <Fact>
    Public Sub ALockedSIMTakesThePUKAndTheNewPINTwice()
        Dim main As MainForm = WithModem("--pin 1234 --puk 12345678")
        ' Three wrong PINs lock the SIM; the first PUK is wrong and the second is the one the
        ' modem was started with.
        Dim refused As New Queue(Of String)({"1111", "2222", "3333"})
        Dim puks As New Queue(Of String)({"87654321", "12345678"})
        Dim unequal As String = Nothing, keptAfterRefusedPUK As Object = Nothing

        ' The answers are nested so both dialog kinds are handled within one initModem run; the
        ' new-PIN dialog first gets two unequal entries, then 4321 in both boxes.
        Answering(Of frmPINNew)(Sub(dialog)
                                    dialog.tbPin.Text = "4321"
                                    dialog.tbPinConfirm.Text = "4322"
                                    dialog.btnOK.PerformClick()
                                    unequal = dialog.epPIN.GetError(dialog.tbPinConfirm)
                                    dialog.tbPinConfirm.Text = "4321"
                                    dialog.btnOK.PerformClick()
                                End Sub, _
                                Sub() Answering(Of frmPIN)(Sub(dialog)
                                                               ' When one PUK is left in the queue the first was
                                                               ' refused, and SIMPIN is read then to see that 4321
                                                               ' has not been saved yet.
                                                               If Not dialog.IsPINRequest AndAlso puks.Count = 1 Then keptAfterRefusedPUK = Scalar(main, "SELECT SIMPIN AS value FROM Setups")
                                                               dialog.tbPIN.Text = If(dialog.IsPINRequest, refused.Dequeue(), puks.Dequeue())
                                                               dialog.btnOK.PerformClick()
                                                           End Sub, AddressOf ModemManager.initModem))

        Assert.Equal("The PINs do not match.", unequal)
        Assert.True(modem.Printed("AT+CPIN=3333"))
        ' The PUK and the new PIN go in one command, PUK first and the new PIN after the comma.
        Assert.True(modem.Printed("AT+CPIN=87654321,4321"))
        ' The new PIN waits for the modem to take the PUK.
        Assert.Equal("", keptAfterRefusedPUK)
        Assert.True(modem.Printed("AT+CPIN=12345678,4321"))
        Assert.True(Logged(main, "+CPIN: READY"))
        Assert.Equal("4321", Scalar(main, "SELECT SIMPIN AS value FROM Setups"))
    End Sub

    <Fact>
    Public Sub PINAndPUKDialogsTakeOnlyTheirPatterns()
        Started()
        Dim pin As New frmPIN
        pin.Show()
        pin.tbPIN.Text = "1"
        ' OK stays enabled for a one-digit PIN; the 4 to 8 digit rule is only applied when OK is
        ' pressed.
        Assert.True(pin.btnOK.Enabled)
        pin.tbPIN.Text = "123456789"
        pin.btnOK.PerformClick()
        Assert.Equal("The PIN must have 4 to 8 digits.", pin.epPIN.GetError(pin.tbPIN))
        pin.Dispose()

        Dim puk As New frmPIN With {.IsPINRequest = False}
        puk.Show()
        puk.tbPIN.Text = "1234567"
        ' Seven characters keep the PUK dialog's OK disabled; eight, even with a letter, enable
        ' it, and the digit rule is applied on OK.
        Assert.False(puk.btnOK.Enabled)
        puk.tbPIN.Text = "1234567a"
        Assert.True(puk.btnOK.Enabled)
        puk.btnOK.PerformClick()
        Assert.Equal("The PUK must have 8 digits.", puk.epPIN.GetError(puk.tbPIN))
        puk.Dispose()
    End Sub

    <Fact>
    Public Sub PINAndPUKDialogTextsEndBeforeTheirBoxesInBothLanguages()
        Dim main As MainForm = Started()
        ' Each language is chosen in turn and the dialogs are built after it, so the labels of
        ' both languages are measured.
        For Each language As ToolStripItem In main.LanguagesToolStripMenuItem.DropDownItems
            language.PerformClick()
            For Each request As Boolean In {True, False}
                Using dialog As New frmPIN With {.IsPINRequest = request}
                    dialog.Show()
                    ' A label's right edge must not pass its box's left edge; the label text is
                    ' the failure message, naming the text that overlaps.
                    Assert.True(dialog.lblMessage.Right <= dialog.tbPIN.Left, dialog.lblMessage.Text)
                End Using
            Next
            Using dialog As New frmPINNew
                dialog.Show()
                Assert.True(dialog.lblConfirmPIN.Right <= dialog.tbPinConfirm.Left, dialog.lblConfirmPIN.Text)
                Assert.True(dialog.lblNewPin.Right <= dialog.tbPin.Left, dialog.lblNewPin.Text)
            End Using
        Next
    End Sub

    <Fact>
    Public Sub ReadySavesOnlyAPINTypedInTheDialog()
        Dim main As MainForm = Started()
        ' Whatever SIMPIN held before is kept for comparison.
        Dim kept As Object = Scalar(main, "SELECT SIMPIN AS value FROM Setups")

        PINManager.PINToSave = ""
        ' With nothing typed, READY leaves SIMPIN as it was.
        PINManager.PINRequestHandler("READY")
        Assert.Equal(kept, Scalar(main, "SELECT SIMPIN AS value FROM Setups"))

        PINManager.PINToSave = "5555"
        PINManager.PINRequestHandler("READY")
        Assert.Equal("5555", Scalar(main, "SELECT SIMPIN AS value FROM Setups"))
    End Sub

    <Fact>
    Public Sub ARingShowsTheCallersNumberAndThePopupAnswersAndHangsUp()
        Dim main As MainForm = WithModem("")
        ModemManager.SendCommand("AT")
        ' One send is made and the read timer switched on before the ring, so the ring line from
        ' the modem script is read and handled.
        main.tmrReadCommPort.Enabled = True
        ' The form is fetched anew on each use, since My.Forms gives a new instance once the old
        ' one is disposed.
        Dim popup = Function() Global.ComPort.My.MyProject.Forms.PopupForm

        modem.Send("ring +359888123456")
        Assert.True(Within(Function() popup().Visible))
        Assert.Equal("+359888123456", popup().Label1.Text)
        popup().btnStartCAll2.PerformClick()
        ' Answering from the popup sends ATA; ending from the second popup sends ATH.
        Assert.True(Within(Function() modem.Printed("ATA")))

        modem.Send("ring +359877654321")
        Assert.True(Within(Function() popup().Visible AndAlso popup().Label1.Text = "+359877654321"))
        popup().btnEndCall2.PerformClick()
        Assert.True(Within(Function() modem.Printed("ATH")))
    End Sub

    <Fact>
    Public Sub DTMFSendsTheNumbersDigitsAsTones()
        WithModem("")

        ' SendInfo(123) sends the digits 1, 2 and 3 as comma-separated tones between an A at each
        ' end.
        Call New audio().SendInfo(123)

        Assert.True(Within(Function() modem.Printed("AT+VTS=""A,1,2,3,A""")))
    End Sub

    <Fact>
    Public Sub WebServiceClientsGetTheServicesAnswers()
        Using services As New StandIn("webservices/webservices.py", "", "listening on 8731")
            Dim contacts As New mserverContactsWS.Service
            Dim list As mserverContactsWS.ContactListItem() = {
                New mserverContactsWS.ContactListItem With {.CONTACTID = 1, .DISPLAYNAME = "Maria", .HANDLE = "+359888123456", .SPEEDDIAL = 2},
                New mserverContactsWS.ContactListItem With {.CONTACTID = 2, .DISPLAYNAME = "Office", .HANDLE = "office@sip.example.org", .SPEEDDIAL = 1}}
            ' Both contacts in the list are counted by the contacts service.
            Assert.Equal(2, contacts.UpdateContactsStatuses("ivan", "secret", list))
            Dim exported As String = Path.Combine(Folder, "contacts.txt")
            Assert.Equal(2, contacts.GenerateContactsFile("ivan", "secret", exported))
            ' The exported file is expected to hold one line for each of the two contacts'
            ' addresses.
            Assert.Equal(2, File.ReadAllLines(exported).Count(Function(line) line.Contains("+359888123456") Or line.Contains("office@")))

            ' Two statuses separated by a blank line count as two.
            Assert.Equal(2, New mserverStatusesWS.Service().UpdateContactsStatuses("ivan", "secret", "Maria online" & vbLf & vbLf & "Office away"))

            Dim version As mserverVersionWS.VersionResult = New mserverVersionWS.VersionWebService().GetVersion(Unlisted)
            Assert.Equal(mserverVersionWS.SettingsErrors.NO_ERROR, version.ErrorCode)
            ' GetVersion answers NO_ERROR for the identity, yet ValidateIMEI still refuses it.
            Assert.False(ServerValidator.ValidateIMEI(Unlisted))
        End Using
    End Sub

End Class
