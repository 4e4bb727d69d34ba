Imports System.Collections
Imports System.Reflection
Imports System.Xml

Public Class SettingsTests
    Inherits ProgramTest

    Public Overrides Sub Dispose()
        Global.ComPort.My.MyProject.Forms.frmSettings = Nothing
        MyBase.Dispose()
    End Sub

    ' The texts of the nodes path selects in the data file, joined by commas.
    Private Shared Function Saved(ByVal file As String, ByVal path As String) As String
        Dim doc As New XmlDocument
        doc.Load(IO.Path.Combine("XMLs", file))
        Return String.Join(",", doc.SelectNodes(path).Cast(Of XmlNode).Select(Function(node) node.InnerText))
    End Function

    ' The receive list as saved.
    Private Shared Function Numbers() As String
        Return Saved("receiveListsXML.xml", "Root/ReceiveLists/ReceiveList")
    End Function

    ' Opens the settings from the main window's menu; answer works in the dialog and closes it.
    Private Shared Sub Settings(ByVal main As MainForm, ByVal answer As Action(Of frmSettings))
        Assert.Equal(1, Answering(Of frmSettings)(answer, Sub() main.MenuSettings.PerformClick()))
    End Sub

    ' The settings dialog of the started program, shown without waiting.
    Private Shared Function Opened() As frmSettings
        Started()
        Global.ComPort.My.MyProject.Forms.frmSettings.Show()
        Return Global.ComPort.My.MyProject.Forms.frmSettings
    End Function

    ' Presses Add or Edit and enters the number in the phone dialog, after the refused number if
    ' one is given; returns the mark the refused number got.
    Private Shared Function Phone(ByVal button As Button, ByVal number As String, Optional ByVal refused As String = Nothing) As String
        Dim mark As String = Nothing
        Answering(Of frmSettingsPhoneAdd)(
            Sub(form)
                If refused IsNot Nothing Then
                    form.txtboxPhone.Text = refused
                    form.btnOK.PerformClick()
                    mark = form.epPhone.GetError(form.txtboxPhone)
                End If
                form.txtboxPhone.Text = number
                form.btnOK.PerformClick()
            End Sub, Sub() button.PerformClick())
        Return mark
    End Function

    Private mark As String, titles As New List(Of String), shown As String

    ' Changes each tab and the receive list (one number refused), applies, opens the message
    ' dialogs (their buttons belong to modes this edition hides), then changes two values and OKs.
    Private Sub ChangeAndApply(ByVal form As frmSettings)
        form.txtSIMPIN.Text = "1234"
        form.cbAutoStart.Checked = True
        form.tabSettings.SelectedTab = form.pPhoneToSkype
        mark = Phone(form.btnAdd, "+359899111222", "12 ab")
        form.lstReceivePhonesList.SelectedIndex = 0
        Phone(form.btnEdit, "+359888000111")
        form.lstReceivePhonesList.SelectedIndex = 1
        form.btnDelete.PerformClick()
        form.btnApply.PerformClick()
        Dim click As MethodInfo = GetType(Button).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance)
        Answering(Of frmPlusMessage)(
            Sub(box)
                titles.Add(box.Text)
                box.btnOK.PerformClick()
            End Sub,
            Sub()
                click.Invoke(form.btnPlusMessage, {EventArgs.Empty})
                click.Invoke(form.btnProMessage, {EventArgs.Empty})
            End Sub)
        form.txtForewardPhone.Text = "+359888999000"
        form.txtDisplayName.Text = "Ivan"
        form.btnOK.PerformClick()
    End Sub

    ' Notes what the dialog shows, adds a number, changes the SIP name and cancels.
    Private Sub ReadAndCancel(ByVal form As frmSettings)
        shown = String.Join(",", form.txtSIMPIN.Text, form.cbAutoStart.Checked, form.txtForewardPhone.Text, form.txtDisplayName.Text,
                            String.Join(" ", form.lstReceivePhonesList.Items.Cast(Of String)))
        form.tabSettings.SelectedTab = form.pPhoneToSkype
        Phone(form.btnAdd, "+359877000777")
        form.txtDisplayName.Text = "Petar"
        form.btnCancel.PerformClick()
    End Sub

    <Fact>
    Public Sub SettingsAreSavedByApplyAndOkShownAgainAndDroppedByCancel()
        Dim main As MainForm = Started()
        ' The startup folder computed from a path without backslashes is relative. (Its removal
        ' is not seen under Mono: File.Exists does not map the backslashes of that path.)
        Dim startup As String = Directory.CreateDirectory("Start Menu/Programs/Startup").FullName
        ' The remote password has no box in the dialog: Apply keeps the saved one.
        File.WriteAllText("XMLs/setupsXML.xml", File.ReadAllText("XMLs/setupsXML.xml").Replace("<RemotePassword>1234", "<RemotePassword>5678"))

        Settings(main, AddressOf ChangeAndApply)

        Assert.Equal(lngInformation.InvalidPhone, mark)
        Assert.Equal({"Plus", "PBX"}, titles)
        Assert.Equal("1234,True,+359888999000,5678", Saved("setupsXML.xml", "Root/Setups/SIMPIN|Root/Setups/AutoStart|Root/Setups/RedirectNumber|Root/Setups/RemotePassword"))
        Assert.Equal("+359888000111,+359899111222", Numbers())
        Assert.Equal("Ivan", Saved("registerXML.xml", "Root/DisplayName"))
        Assert.Contains("VelvaVanSIP.exe", File.ReadAllText(Directory.GetFiles(startup).Single()))

        Settings(main, AddressOf ReadAndCancel)
        Assert.Equal("1234,True,+359888999000,Ivan,+359888000111 +359899111222", shown)
        ' What Cancel dropped is not written by the next OK.
        Settings(main, Sub(form)
                           shown = form.txtDisplayName.Text
                           form.chHibernate.Checked = True
                           form.btnOK.PerformClick()
                       End Sub)
        Assert.Equal("Ivan", shown)
        Assert.Equal("Ivan", Saved("registerXML.xml", "Root/DisplayName"))
        Assert.Equal("+359888000111,+359899111222", Numbers())
    End Sub

    <Fact>
    Public Sub ChosenAudioDevicesAndCodecReachTheSipLibraryAndTheMainWindow()
        Dim main As MainForm = Started()
        SipLib.SetParam("Audio", "Microphone", "Device", "")
        SipLib.SetParam("Audio", "Speaker", "Device", "")
        Settings(main, Sub(form)
                           form.cmbAudioInput.SelectedItem = "Primary Sound Driver"
                           form.cmbAudioOutput.SelectedItem = "Primary Sound Driver"
                           form.cmbAudioCodec.SelectedItem = "G.729a"
                           form.btnOK.PerformClick()
                       End Sub)
        Dim chosen As String = String.Join(",", main.Mic, main.Spk, main.ACodec)
        Assert.Equal("Primary Sound Driver,Primary Sound Driver,G.729a", chosen)
        Assert.Equal(chosen, String.Join(",", SipLib.GetParam("Audio", "Microphone", "Device"), SipLib.GetParam("Audio", "Speaker", "Device"), SipLib.GetParam("Audio", "Codec", "Default")))
    End Sub

    ' Seconds PlaySound takes for the wave on the device.
    Private Shared Function Played(ByVal wave As String, ByVal device As String) As Double
        Dim watch As Stopwatch = Stopwatch.StartNew()
        Call New audio().PlaySound(New AudioParams With {.FileName = wave, .AudioDevice = device})
        Return watch.Elapsed.TotalSeconds
    End Function

    <Fact>
    Public Sub PlaySoundReturnsAfterTheWaveOnAListedDeviceAndAtOnceOnAnother()
        ' Half a second of 8 kHz, 8 bit mono silence.
        Dim wave As String = Path.Combine(Folder, "ring.wav")
        Using writer As New BinaryWriter(File.Create(wave))
            For Each part As Object In {"RIFF", 36 + 4000, "WAVEfmt ", 16, 1S, 1S, 8000, 8000, 1S, 8S, "data", 4000, New Byte(3999) {}}
                If TypeOf part Is String Then writer.Write(CStr(part).ToCharArray()) Else writer.Write(part)
            Next
        End Using
        Assert.InRange(Played(wave, "Primary Sound Driver"), 0.5, 1.5)
        Assert.InRange(Played(wave, "USB Headset"), 0, 0.2)
    End Sub

    ' Applies these values; gives the marks on the PIN and the PBX row, and the saved PIN.
    Private Shared Function Applied(ByVal form As frmSettings, ByVal pin As String, ByVal name As String, ByVal phone As String) As String
        form.txtSIMPIN.Text = pin
        form.tbPBXName3.Text = name
        form.tbPBXPhone3.Text = phone
        form.btnApply.PerformClick()
        Return String.Join("|", form.epPIN.GetError(form.txtSIMPIN), form.epPhone.GetError(form.tbPBXName3),
                           form.epPhone.GetError(form.tbPBXPhone3), Saved("setupsXML.xml", "Root/Setups/SIMPIN"))
    End Function

    <Fact>
    Public Sub ApplyStopsWithAMarkOnABadPinOrAnIncompletePbxRowInPbxMode()
        File.WriteAllText("XMLs/setupsXML.xml", File.ReadAllText("XMLs/setupsXML.xml").Replace("<PBXMode>False", "<PBXMode>True"))
        Dim form As frmSettings = Opened()
        Assert.Equal(lngInformation.InvalidPIN & "|||", Applied(form, "123", "", ""))
        Assert.Equal(lngInformation.InvalidPIN & "|||", Applied(form, "123456789", "", ""))
        ' OK stops where Apply stops, and the dialog stays open.
        form.btnOK.PerformClick()
        Assert.False(form.IsDisposed)
        Assert.Equal("", Saved("setupsXML.xml", "Root/Setups/SIMPIN"))
        Assert.Equal("||Please specify Phone!|", Applied(form, "1234", "Office", ""))
        Assert.Equal("|Please specify Name!||", Applied(form, "1234", "", "+3592"))
        Assert.Equal("||Invalid Phone!|", Applied(form, "1234", "Office", "3592 1"))
        Assert.Equal("|||12345678", Applied(form, "12345678", "Office", "+3592"))
        ' In personal mode the rows are not checked; an empty PIN passes.
        form.rbPersonalMode.Checked = True
        Assert.Equal("|||", Applied(form, "", "Office", ""))
        ' A settings file that can't be read stops Apply with the error box, and Apply stays on.
        form.txtSIMPIN.Text = "1234"
        File.WriteAllText("XMLs/setupsXML.xml", "")
        Assert.Equal(1, Pressing("OK", Sub() form.btnApply.PerformClick()))
        Assert.True(form.btnApply.Enabled)
    End Sub

    <Fact>
    Public Sub ReceiveListChangesWaitForApplyAndCancelEachOther()
        Dim form As frmSettings = Opened()
        form.tabSettings.SelectedTab = form.pPhoneToSkype
        ' A pending add is dropped by a delete, a pending delete by an add.
        Phone(form.btnAdd, "+111")
        form.lstReceivePhonesList.SelectedItem = "+111"
        form.btnDelete.PerformClick()
        form.lstReceivePhonesList.SelectedItem = "+359877654321"
        form.btnDelete.PerformClick()
        Phone(form.btnAdd, "+359877654321")
        Dim pending = Function(list As String) CType(GetType(frmSettings).GetField(list, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(form), ICollection).Count
        Assert.Equal(0, pending("ReceiveList") + pending("DeletedReceiveList"))
        ' Edits are replayed in order.
        form.lstReceivePhonesList.SelectedItem = "+359888123456"
        Phone(form.btnEdit, "+222")
        Phone(form.btnEdit, "+333")
        Assert.Equal("+359888123456,+359877654321", Numbers())

        form.btnApply.PerformClick()

        Assert.Equal("+333,+359877654321", Numbers())
        Assert.Equal("+333 +359877654321", String.Join(" ", form.lstReceivePhonesList.Items.Cast(Of String)))
    End Sub

    <Fact>
    Public Sub APhoneIsAddedToTheListFileWithItsXmlCharactersEscaped()
        Dim form As frmSettings = Opened()
        form.AddToReceiveList("<a & 'b'> ""c""")
        form.txtSIMPIN.Text = "1234"
        Assert.Equal(0, Pressing("OK", Sub() form.btnApply.PerformClick()))
        Assert.Equal("+359888123456,+359877654321,<a & 'b'> ""c""", Numbers())
    End Sub

    <Fact>
    Public Sub RingsAreShownAndSavedByTheirListIndex()
        Dim form As frmSettings = Opened()
        ' The first entry forwards at once and is saved as 1; entry k is k + 1 rings.
        Assert.Equal("3 rings", form.cbNumberOfRings.Text)
        form.cbNumberOfRings.SelectedIndex = 0
        form.btnApply.PerformClick()
        Assert.Equal("1", Saved("setupsXML.xml", "Root/Setups/RingsBeforeRedirect"))
        form.cbNumberOfRings.SelectedIndex = 6
        form.btnApply.PerformClick()
        Assert.Equal("7", Saved("setupsXML.xml", "Root/Setups/RingsBeforeRedirect"))
    End Sub

    <Fact>
    Public Sub SipWrappersHandBackExactValuesEachParameterNameAndEvents()
        SipLib.SetParam("Test", "Line", "Proxy", "sip.example.org")
        SipLib.SetParam("Test", "Line", "Port", "")
        Assert.Equal("sip.example.org", SipLib.GetParam("Test", "Line", "Proxy"))
        Assert.Equal("", SipLib.GetParam("Test", "Line", "Unknown"))
        ' Each call goes on from the name passed; at the end it gives False and an empty name.
        Dim name As String = "", names As New List(Of String)
        Do While SipLib.Enumerate("Test", "Line", name)
            names.Add(name)
        Loop
        Assert.Equal({"Proxy", "Port"}, names)
        Assert.Equal("", name)

        Dim events As New List(Of String)
        Dim handler As New SipLib.SipEvent(Sub(evt, obj, param) events.Add(evt & " " & obj & " " & param))
        SipLib.Initialize(handler)
        SipLib.Invoke("Call", "Line1", "+359888123456")
        SipLib.Finalize()
        SipLib.Invoke("Hangup", "Line1")
        GC.KeepAlive(handler)
        Assert.Equal({"Call Line1 +359888123456"}, events)
    End Sub

End Class
