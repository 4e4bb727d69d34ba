<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MainForm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.RegisterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DisconnectToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ContactsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AddContactToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SettingsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SettingsToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.WizardToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.LanguagesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.tabContacts = New System.Windows.Forms.TabPage
        Me.lvContacts = New System.Windows.Forms.ListView
        Me.ContextMenuContacts = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ContactsStartCallMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ContactsEndCallMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ContactsSeparator = New System.Windows.Forms.ToolStripSeparator
        Me.ContactsRemoveMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ContactsEditMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ContactsAddMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.tabDirectDial = New System.Windows.Forms.TabPage
        Me.lblDirectDial = New System.Windows.Forms.Label
        Me.cmbDialedNumber = New System.Windows.Forms.ComboBox
        Me.tabLog = New System.Windows.Forms.TabPage
        Me.lvCalls = New System.Windows.Forms.ListView
        Me.ContextMenuCalls = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.CallsStartCallMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CallsEndCallMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CallsSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.CallsAddContactMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CallsSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.CallsClearHistoryMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.btnLoadLog = New System.Windows.Forms.Button
        Me.btnSaveLog = New System.Windows.Forms.Button
        Me.btnAutoSaveLog = New System.Windows.Forms.Button
        Me.btnClear = New System.Windows.Forms.Button
        Me.tabPageCall = New System.Windows.Forms.TabPage
        Me.rtbLog = New System.Windows.Forms.RichTextBox
        Me.PortsList = New System.Windows.Forms.CheckedListBox
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip
        Me.lblSipStatus = New System.Windows.Forms.ToolStripDropDownButton
        Me.OnlineToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.OfflineToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.lblRedirStatus = New System.Windows.Forms.ToolStripDropDownButton
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem6 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem7 = New System.Windows.Forms.ToolStripMenuItem
        Me.NotifyIcon1 = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.ContextMenuTray = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.MenuOpen = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuSettings = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuAbout = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuHelp = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuExit = New System.Windows.Forms.ToolStripMenuItem
        Me.tmrReadCommPort = New System.Windows.Forms.Timer(Me.components)
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.ContactsToolStripMenuItem, Me.SettingsToolStripMenuItem, Me.LanguagesToolStripMenuItem, Me.HelpToolStripMenuItem})
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RegisterToolStripMenuItem, Me.DisconnectToolStripMenuItem, Me.ExitToolStripMenuItem})
        Me.ContactsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AddContactToolStripMenuItem})
        Me.SettingsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SettingsToolStripMenuItem1, Me.WizardToolStripMenuItem})
        Me.HelpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AboutToolStripMenuItem})
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.tabContacts)
        Me.TabControl1.Controls.Add(Me.tabDirectDial)
        Me.TabControl1.Controls.Add(Me.tabLog)
        Me.TabControl1.Controls.Add(Me.tabPageCall)
        Me.TabControl1.Location = New System.Drawing.Point(0, 27)
        Me.TabControl1.Size = New System.Drawing.Size(420, 300)
        Me.TabControl1.Anchor = CType(System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        '
        'lvContacts
        '
        Me.lvContacts.Columns.Add("", 140)
        Me.lvContacts.Columns.Add("", 200)
        Me.lvContacts.Columns.Add("", 50)
        Me.lvContacts.ContextMenuStrip = Me.ContextMenuContacts
        Me.lvContacts.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lvContacts.FullRowSelect = True
        Me.lvContacts.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.lvContacts.MultiSelect = False
        Me.lvContacts.Name = "lvContacts"
        Me.lvContacts.View = System.Windows.Forms.View.Details
        Me.tabContacts.Controls.Add(Me.lvContacts)
        '
        'ContextMenuContacts
        '
        Me.ContextMenuContacts.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ContactsStartCallMenuItem, Me.ContactsEndCallMenuItem, Me.ContactsSeparator, Me.ContactsRemoveMenuItem, Me.ContactsEditMenuItem, Me.ContactsAddMenuItem})
        '
        'tabDirectDial
        '
        Me.lblDirectDial.Location = New System.Drawing.Point(8, 12)
        Me.lblDirectDial.Size = New System.Drawing.Size(390, 16)
        Me.cmbDialedNumber.Location = New System.Drawing.Point(8, 32)
        Me.cmbDialedNumber.Size = New System.Drawing.Size(390, 21)
        Me.tabDirectDial.Controls.Add(Me.lblDirectDial)
        Me.tabDirectDial.Controls.Add(Me.cmbDialedNumber)
        '
        'tabLog
        '
        Me.lvCalls.ContextMenuStrip = Me.ContextMenuCalls
        Me.lvCalls.Location = New System.Drawing.Point(4, 4)
        Me.lvCalls.Size = New System.Drawing.Size(404, 230)
        Me.lvCalls.View = System.Windows.Forms.View.Details
        Me.btnLoadLog.SetBounds(4, 240, 72, 24)
        Me.btnSaveLog.SetBounds(80, 240, 72, 24)
        Me.btnAutoSaveLog.SetBounds(156, 240, 72, 24)
        Me.btnClear.SetBounds(232, 240, 72, 24)
        Me.tabLog.Controls.Add(Me.lvCalls)
        Me.tabLog.Controls.Add(Me.btnLoadLog)
        Me.tabLog.Controls.Add(Me.btnSaveLog)
        Me.tabLog.Controls.Add(Me.btnAutoSaveLog)
        Me.tabLog.Controls.Add(Me.btnClear)
        Me.ContextMenuCalls.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CallsStartCallMenuItem, Me.CallsEndCallMenuItem, Me.CallsSeparator1, Me.CallsAddContactMenuItem, Me.CallsSeparator2, Me.CallsClearHistoryMenuItem})
        '
        'rtbLog
        '
        Me.rtbLog.Anchor = CType(System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.rtbLog.Location = New System.Drawing.Point(0, 330)
        Me.rtbLog.Name = "rtbLog"
        Me.rtbLog.ReadOnly = True
        Me.rtbLog.Size = New System.Drawing.Size(320, 140)
        '
        'PortsList
        '
        Me.PortsList.Anchor = CType(System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.PortsList.Location = New System.Drawing.Point(322, 330)
        Me.PortsList.Name = "PortsList"
        Me.PortsList.Size = New System.Drawing.Size(98, 140)
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblSipStatus, Me.lblRedirStatus})
        Me.lblSipStatus.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OnlineToolStripMenuItem, Me.OfflineToolStripMenuItem})
        Me.lblSipStatus.Image = My.Resources.Resources.SIP_Off
        Me.lblRedirStatus.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1, Me.ToolStripMenuItem2, Me.ToolStripMenuItem3, Me.ToolStripMenuItem4, Me.ToolStripMenuItem5, Me.ToolStripMenuItem6, Me.ToolStripMenuItem7})
        Me.lblRedirStatus.Image = My.Resources.Resources.Redirect16x16
        '
        'NotifyIcon1
        '
        Me.NotifyIcon1.ContextMenuStrip = Me.ContextMenuTray
        Me.ContextMenuTray.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuOpen, Me.MenuSettings, Me.MenuAbout, Me.MenuHelp, Me.MenuExit})
        '
        'MainForm
        '
        Me.ClientSize = New System.Drawing.Size(420, 492)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.rtbLog)
        Me.Controls.Add(Me.PortsList)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Icon = My.Resources.Resources.velvavan
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "MainForm"
        Me.Text = "VelvaVanSIP"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RegisterToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DisconnectToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContactsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AddContactToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SettingsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SettingsToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents WizardToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LanguagesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents tabContacts As System.Windows.Forms.TabPage
    Friend WithEvents lvContacts As System.Windows.Forms.ListView
    Friend WithEvents ContextMenuContacts As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ContactsStartCallMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContactsEndCallMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContactsSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ContactsRemoveMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContactsEditMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContactsAddMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tabDirectDial As System.Windows.Forms.TabPage
    Friend WithEvents lblDirectDial As System.Windows.Forms.Label
    Friend WithEvents cmbDialedNumber As System.Windows.Forms.ComboBox
    Friend WithEvents tabLog As System.Windows.Forms.TabPage
    Friend WithEvents lvCalls As System.Windows.Forms.ListView
    Friend WithEvents ContextMenuCalls As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents CallsStartCallMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CallsEndCallMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CallsSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CallsAddContactMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CallsSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CallsClearHistoryMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnLoadLog As System.Windows.Forms.Button
    Friend WithEvents btnSaveLog As System.Windows.Forms.Button
    Friend WithEvents btnAutoSaveLog As System.Windows.Forms.Button
    Friend WithEvents btnClear As System.Windows.Forms.Button
    Friend WithEvents tabPageCall As System.Windows.Forms.TabPage
    Friend WithEvents rtbLog As System.Windows.Forms.RichTextBox
    Friend WithEvents PortsList As System.Windows.Forms.CheckedListBox
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents lblSipStatus As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents OnlineToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OfflineToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblRedirStatus As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem6 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem7 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NotifyIcon1 As System.Windows.Forms.NotifyIcon
    Friend WithEvents ContextMenuTray As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents MenuOpen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuSettings As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuAbout As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuHelp As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuExit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tmrReadCommPort As System.Windows.Forms.Timer
End Class
