Imports System.Data.OleDb

''' <summary>
''' The main window: contacts, direct dial, history, the modem log and the COM ports, with the tray
''' icon and its menu. Load reads the settings, texts and contacts and opens the database; Shown
''' scans the ports and searches the modem.
''' </summary>
Public Class MainForm

    Public CommPort As New Rs232
    Public IMEI As String = ""
    Public ModemPort As Integer
    Public IsModemFound As Boolean = False
    Public MyInits As New ProgramInits
    Public Mic As String = ""
    Public Spk As String = ""
    Public ACodec As String = ""
    Public sipManager As New SIPManager
    Public dbCon As New OleDbConnection(My.Settings.dmmConnectionString)
    Public TrayIcon As TrayNotifier

    Private log As RichTextLog
    Private WithEvents popup As PopupForm

    Public Sub New()
        InitializeComponent()
        ' Item i is COM(i + 1): the port code addresses COM1 to COM128 by list index.
        For i As Integer = 1 To 128
            PortsList.Items.Add("COM" & i.ToString)
        Next
        log = New RichTextLog(rtbLog)
        TrayIcon = New TrayNotifier(NotifyIcon1)
        lvContacts.ListViewItemSorter = New AscSorterByImage
    End Sub

    Private Sub MainForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        MyInits.setupsRead()
        frmSettings.LoadRegister()
        Languages.InitLanguages()
        sipManager.ReadContactList()
        ShowContacts()
        dbCon.Open()
        TrayIcon.Visible = True
        Application.AddMessageFilter(New DeviceFilter.DeviceMonitor)
    End Sub

    ' The tray icon goes with the window; left to the finalizer, it can crash or hang the exit.
    Private Sub MainForm_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles Me.FormClosed
        TrayIcon.Dispose()
    End Sub

    Private Sub MainForm_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Application.DoEvents()
        PortManager.CheckForPorts()
        ReconnectModem()
    End Sub

    Public Sub WriteMessage(ByVal message As String)
        log.AppendText(message)
    End Sub

    Public Sub SetTrayText()
        If IsModemFound Then
            TrayIcon.Text = lngTrayMessages.TextConnected
            TrayIcon.StaticIcon = My.Resources.Online
        Else
            TrayIcon.Text = lngTrayMessages.TextNoModem
            TrayIcon.StaticIcon = My.Resources.Offline
        End If
    End Sub

    ''' <summary>
    ''' Forgets the modem, searches the checked ports again and starts the modem that answers. The
    ''' read timer then stays on, so replies and rings that come unasked are read too.
    ''' </summary>
    Public Sub ReconnectModem()
        IsModemFound = False
        If CommPort.IsOpen Then CommPort.Close()
        ModemManager.CheckModems()
        If IsModemFound Then ModemManager.initModem()
        tmrReadCommPort.Enabled = IsModemFound
        SetTrayText()
        If IsModemFound Then
            TrayIcon.ShowBalloonTip(5000, lngTrayMessages.BalloonTitleInfo, lngTrayMessages.BalloonTextConnected, ToolTipIcon.Info)
        Else
            TrayIcon.ShowBalloonTip(5000, lngTrayMessages.BalloonTitleWarning, lngTrayMessages.BalloonTextNoModem, ToolTipIcon.Warning)
        End If
    End Sub

    ''' <summary>
    ''' Writes each reply line of the modem to the log, hands a SIM state to PINManager and shows the
    ''' call popup for a ring with the caller's number.
    ''' </summary>
    Private Sub tmrReadCommPort_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmrReadCommPort.Tick
        If Not CommPort.IsOpen OrElse CommPort.Read(1024) = 0 Then Exit Sub
        For Each reply As String In CommPort.InputStreamString.Split(New Char() {ControlChars.Cr, ControlChars.Lf}, StringSplitOptions.RemoveEmptyEntries)
            WriteMessage(reply)
            If reply.StartsWith("+CPIN: ") Then PINManager.PINRequestHandler(reply.Substring(7))
            If reply.StartsWith("+CLIP: ") Then
                popup = PopupForm
                popup.Label1.Text = reply.Split(""""c)(1)
                popup.Show()
            End If
        Next
    End Sub

    ' The sends switch the read timer off when they end; it stays on to hear the next ring.
    Private Sub popup_StartCallClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles popup.StartCallClick
        ModemManager.SendCommand("ATA")
        tmrReadCommPort.Enabled = True
    End Sub

    Private Sub popup_EndCallClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles popup.EndCallClick
        ModemManager.SendCommand("ATH")
        tmrReadCommPort.Enabled = True
    End Sub

    Private Sub ShowContacts()
        lvContacts.Items.Clear()
        For Each contact As SIPManager.SipUser In SIPManager.sipGetContacts
            With lvContacts.Items.Add(contact.IdAddress, contact.DisplayName, -1)
                .SubItems.Add(contact.IdAddress)
                .SubItems.Add(contact.SpeedDial)
            End With
        Next
        lvContacts.Sort()
    End Sub

#Region "Menus"

    Private Sub Settings_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SettingsToolStripMenuItem1.Click, MenuSettings.Click
        frmSettings.ShowDialog()
    End Sub

    Private Sub About_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click, MenuAbout.Click
        frmAbout.Show()
    End Sub

    Private Sub Wizard_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles WizardToolStripMenuItem.Click
        Dim wizard As New ProcessStartInfo(IO.Path.Combine(Application.StartupPath, "SettingsWizard.exe"))
        wizard.WorkingDirectory = Application.StartupPath
        Process.Start(wizard)
    End Sub

    Private Sub Open_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuOpen.Click, NotifyIcon1.DoubleClick
        Me.Show()
        Me.WindowState = FormWindowState.Normal
        Me.Activate()
    End Sub

    Private Sub Exit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click, MenuExit.Click
        Me.Close()
    End Sub

    Private Sub AddContact_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles AddContactToolStripMenuItem.Click, ContactsAddMenuItem.Click
        frmAddContact.frmType = frmAddContact.FormType.Add
        If frmAddContact.ShowDialog() = DialogResult.OK Then ShowContacts()
    End Sub

    Private Sub EditContact_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ContactsEditMenuItem.Click
        If lvContacts.SelectedItems.Count = 0 Then Exit Sub
        Dim contact As SIPManager.SipUser
        sipManager.SipUser2IdAddress(contact, lvContacts.SelectedItems(0).Name)
        frmAddContact.frmType = frmAddContact.FormType.Edit
        frmAddContact.EditIdAddr = contact.IdAddress
        frmAddContact.ContactUser = contact
        If frmAddContact.ShowDialog() = DialogResult.OK Then ShowContacts()
    End Sub

    Private Sub RemoveContact_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ContactsRemoveMenuItem.Click
        If lvContacts.SelectedItems.Count = 0 Then Exit Sub
        If MessageBox.Show(lngInformation.ConfirmDeleteContact, lngInformation.ConfimDeleteConatctTitle, _
                           MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
            sipManager.RemoveConactFromXml(lvContacts.SelectedItems(0).Name)
            ShowContacts()
        End If
    End Sub

#End Region

End Class
