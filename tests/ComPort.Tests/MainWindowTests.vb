Imports System.Reflection

''' <summary>
''' Each test starts the main window, acts through its menus and dialogs, and checks both the
''' controls and the XML files the program writes.
''' </summary>
Public Class MainWindowTests
    Inherits ProgramTest

    Private Shared Function Contacts(ByVal main As MainForm) As String
        ' Each row becomes its text and third column joined by "=", as in "Maria=2"; the expected
        ' values show that column holds the speed dial.
        Return String.Join(",", main.lvContacts.Items.Cast(Of ListViewItem).Select(Function(item) item.Text & "=" & item.SubItems(2).Text))
    End Function

    <Fact>
    Public Sub StartShowsTheSettingsTextsAndContactsAndScansThePorts()
        Dim main As MainForm = Started()

        ' COM128 in the log and 128 entries in PortsList show the scan reached the last port
        ' number.
        Assert.Contains("Testing COM128", main.rtbLog.Text)
        Assert.Equal(128, main.PortsList.Items.Count)
        Assert.Equal("Contacts", main.tabContacts.Text)
        ' The two spaces in "3  rings" are part of the expected text.
        Assert.Equal("3  rings", main.lblRedirStatus.Text)
        ' Maria comes before Office although her speed dial is higher, so the list is not in
        ' speed-dial order.
        Assert.Equal("Maria=2,Office=1", Contacts(main))
        ' Mic holds the description of the one sound device the sound library lists.
        Assert.Equal("Primary Sound Driver", main.Mic)
        Assert.Equal("No modem", main.NotifyIcon1.Text)
        Assert.True(main.NotifyIcon1.Visible)

        ' Exit takes the tray icon with the window.
        Dim gone As Boolean = False
        AddHandler main.NotifyIcon1.Disposed, Sub() gone = True
        ' Waiting for Disposed shows that exit disposes the tray icon, not only hides it, so none
        ' is left in the tray.
        main.MenuExit.PerformClick()
        Assert.True(gone)
    End Sub

    <Fact>
    Public Sub ChoosingALanguageSavesItAndChangesEveryText()
        Dim main As MainForm = Started()
        Dim items = main.LanguagesToolStripMenuItem.DropDownItems.Cast(Of ToolStripMenuItem)().ToList()

        ' The working folder may change after the start; the program's own files are used.
        Environment.CurrentDirectory = Path.GetTempPath()
        ' The working folder is moved away before the click, so the settings file read below from
        ' Folder is only changed if the program writes to its own folder.
        items(1).PerformClick()
        ' Restoring the folder lets the relative paths in the assertions read the test's files.
        Environment.CurrentDirectory = Folder

        ' Choosing the second item stores 2, so a language is saved by its place in the menu,
        ' counted from 1.
        Assert.Contains("<Language>2</Language>", File.ReadAllText("XMLs/setupsXML.xml"))
        Assert.Equal("Контакти", main.tabContacts.Text)
        Assert.Equal("3  позвънявания", main.lblRedirStatus.Text)
        ' frmSettings and PopupForm have not been shown, yet their texts change too.
        Assert.Equal("Аудио вход:", Global.ComPort.My.MyProject.Forms.frmSettings.lblAudioInput.Text)
        Assert.Equal("Входящо повикване", Global.ComPort.My.MyProject.Forms.PopupForm.Text)
        Assert.Equal("Няма модем", main.NotifyIcon1.Text)
        ' Only the chosen language's item ends disabled and checked; the other is enabled and
        ' unchecked.
        Assert.Equal({True, False}, items.Select(Function(item) item.Enabled))
        Assert.Equal({False, True}, items.Select(Function(item) item.Checked))
    End Sub

    ''' <summary>
    ''' Fill types a whole contact and presses OK, so the dialog runs its own checks and saving.
    ''' </summary>
    Private Shared Sub Fill(ByVal form As frmAddContact, ByVal address As String, ByVal speedDial As String)
        form.txtFirstName.Text = "Ivan"
        form.txtLastName.Text = "van Petrov"
        form.txtDisplayName.Text = "Ivan"
        form.txtIdAddress.Text = address
        form.txtSpeedDial.Text = speedDial
        form.btnOk.PerformClick()
    End Sub

    <Fact>
    Public Sub ContactsAreAddedEditedAndRemovedFromTheWindow()
        Dim main As MainForm = Started()

        ' Answering fills the dialog the menu click opens; Ivan's speed dial 7 is unused, so the
        ' add succeeds.
        Answering(Of frmAddContact)(Sub(form) Fill(form, "ivan@sip.example.org", "7"), Sub() main.AddContactToolStripMenuItem.PerformClick())
        Assert.Equal("Ivan=7,Maria=2,Office=1", Contacts(main))

        ' Items are keyed by the contact's address, so after the edit the item is found under its
        ' new address.
        main.lvContacts.Items("ivan@sip.example.org").Selected = True
        Dim title As String = ""
        Answering(Of frmAddContact)(Sub(form)
                                        title = form.Text & "|" & form.txtLastName.Text
                                        Fill(form, "+359888000111", "8")
                                    End Sub, Sub() main.ContactsEditMenuItem.PerformClick())
        ' The dialog opened for editing is titled for it and already holds the contact's last
        ' name.
        Assert.Equal("Edit contact|van Petrov", title)
        Assert.Equal("Ivan=8,Maria=2,Office=1", Contacts(main))
        Assert.Contains("<IdAddress>+359888000111</IdAddress>", File.ReadAllText("XMLs/contactsXML.xml"))

        main.lvContacts.Items("+359888000111").Selected = True
        ' Yes is pressed on the confirmation box; the contact must leave both the list and the
        ' contacts file.
        Pressing("Yes", Sub() main.ContactsRemoveMenuItem.PerformClick())
        Assert.Equal("Maria=2,Office=1", Contacts(main))
        Assert.DoesNotContain("Ivan", File.ReadAllText("XMLs/contactsXML.xml"))
    End Sub

    ' What stops a contact in the dialog's check: the marked field, "duplicate" for the message
    ' box, or "saved".
    Private Shared Function Checked(ByVal form As frmAddContact, ByVal check As String, ByVal address As String, ByVal speedDial As String) As String
        ' The address and speed dial are the only fields changed between calls; the names stay as
        ' the caller set them.
        form.txtIdAddress.Text = address
        form.txtSpeedDial.Text = speedDial
        Dim saved As Boolean
        ' The check is called by name so AddContact and EditContact are run alike, and a message
        ' box answered with OK means a duplicate was found.
        If Pressing("OK", Sub() saved = CBool(GetType(frmAddContact).GetMethod(check, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(form, Nothing))) > 0 Then Return "duplicate"
        ' Without a message box, a text on an error provider tells which field was refused.
        If form.epIdAddress.GetError(form.txtIdAddress) <> "" Then Return "bad address"
        If form.epSpeedDial.GetError(form.txtSpeedDial) <> "" Then Return "bad speed dial"
        Return If(saved, "saved", "refused")
    End Function

    <Fact>
    Public Sub ContactChecksRefuseBadPatternsAndDuplicatesInAddAndInEdit()
        Started()
        Dim form As New frmAddContact
        ' "not an address" fails the address pattern while the speed dial 7 is free.
        Assert.Equal("bad address", Checked(form, "AddContact", "not an address", "7"))
        ' "05" is refused as a speed dial even though the address is acceptable.
        Assert.Equal("bad speed dial", Checked(form, "AddContact", "+359888000111", "05"))
        Assert.Equal("duplicate", Checked(form, "AddContact", "office@sip.example.org", "7"))
        Assert.Equal("duplicate", Checked(form, "AddContact", "+359888000111", "2"))

        ' Maria (+359888123456, speed dial 2) may keep her own values but not take Office's.
        Dim maria As SIPManager.SipUser
        ' The contact with speed dial 2 is taken as Maria.
        SIPManager.sipGetContacts.ToList().ForEach(Sub(contact) If contact.SpeedDial = "2" Then maria = contact)
        form.ContactUser = maria
        form.EditIdAddr = maria.IdAddress
        form.txtDisplayName.Text = maria.DisplayName
        form.txtFirstName.Text = "Maria"
        form.txtLastName.Text = "Petrova"
        ' Speed dial 1 belongs to Office, so Maria cannot take it.
        Assert.Equal("duplicate", Checked(form, "EditContact", maria.IdAddress, "1"))
        Assert.Equal("duplicate", Checked(form, "EditContact", "office@sip.example.org", "2"))
        ' Keeping her own address and speed dial is saved, so the edit check leaves out the
        ' contact being edited.
        Assert.Equal("saved", Checked(form, "EditContact", maria.IdAddress, "2"))
    End Sub

    <Fact>
    Public Sub AboutOpensFromTheMenuAndClosesOnAClickOrAKey()
        Dim main As MainForm = Started()
        ' raise calls a protected handler of Form by reflection, as a real click or key press
        ' would reach it.
        Dim raise = Sub(form As Form, name As String, args As EventArgs) GetType(Form).GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(form, {args})

        main.AboutToolStripMenuItem.PerformClick()
        Dim about As frmAbout = Application.OpenForms.OfType(Of frmAbout)().Single()
        ' The about window takes the size of its picture.
        Assert.Equal(Global.ComPort.My.Resources.about.Size, about.Size)
        raise(about, "OnClick", EventArgs.Empty)
        Assert.True(about.IsDisposed)

        main.MenuAbout.PerformClick()
        about = Application.OpenForms.OfType(Of frmAbout)().Single()
        ' Escape closes the window just as a click does.
        raise(about, "OnKeyUp", New KeyEventArgs(Keys.Escape))
        Assert.True(about.IsDisposed)
    End Sub

End Class
