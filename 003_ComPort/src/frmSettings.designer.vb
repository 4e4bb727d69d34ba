<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSettings
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSettings))
        Me.btnApply = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.epPIN = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.epPhone = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.pPhoneToSkype = New System.Windows.Forms.TabPage
        Me.lblMoreAdd = New System.Windows.Forms.LinkLabel
        Me.lblMore = New System.Windows.Forms.LinkLabel
        Me.lblSkypeRedirect = New System.Windows.Forms.Label
        Me.txtRedirectSipName = New System.Windows.Forms.TextBox
        Me.chbRedirectOnlyTo = New System.Windows.Forms.CheckBox
        Me.panReceivePhoneList = New System.Windows.Forms.Panel
        Me.btnDelete = New System.Windows.Forms.Button
        Me.btnEdit = New System.Windows.Forms.Button
        Me.btnAdd = New System.Windows.Forms.Button
        Me.lstReceivePhonesList = New System.Windows.Forms.ListBox
        Me.rdReceiveOnly = New System.Windows.Forms.RadioButton
        Me.rdRecieveAny = New System.Windows.Forms.RadioButton
        Me.lblPhoneToSkypeForwarding = New System.Windows.Forms.Label
        Me.pSkypeToPhone = New System.Windows.Forms.TabPage
        Me.Label1 = New System.Windows.Forms.Label
        Me.panelPersonalMode = New System.Windows.Forms.Panel
        Me.cmbTerminateLineInterval = New System.Windows.Forms.ComboBox
        Me.lblTerminateLineInterval = New System.Windows.Forms.Label
        Me.chbAuthomaticLineTermination = New System.Windows.Forms.CheckBox
        Me.btnPlusMessage = New System.Windows.Forms.Button
        Me.cbNumberOfRings = New System.Windows.Forms.ComboBox
        Me.lblNumberOfRings = New System.Windows.Forms.Label
        Me.lblGSMNumberToForward = New System.Windows.Forms.Label
        Me.chbForewardDisable = New System.Windows.Forms.CheckBox
        Me.txtForewardPhone = New System.Windows.Forms.TextBox
        Me.lblForwardTo = New System.Windows.Forms.Label
        Me.panelPBXMode = New System.Windows.Forms.Panel
        Me.btnProMessage = New System.Windows.Forms.Button
        Me.lblPBXPhone = New System.Windows.Forms.Label
        Me.lblPBXName = New System.Windows.Forms.Label
        Me.lblPBX5 = New System.Windows.Forms.Label
        Me.tbPBXPhone5 = New System.Windows.Forms.TextBox
        Me.tbPBXName5 = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.tbPBXPhone4 = New System.Windows.Forms.TextBox
        Me.tbPBXName4 = New System.Windows.Forms.TextBox
        Me.lblPBX3 = New System.Windows.Forms.Label
        Me.tbPBXPhone3 = New System.Windows.Forms.TextBox
        Me.tbPBXName3 = New System.Windows.Forms.TextBox
        Me.lblPBX2 = New System.Windows.Forms.Label
        Me.tbPBXPhone2 = New System.Windows.Forms.TextBox
        Me.tbPBXName2 = New System.Windows.Forms.TextBox
        Me.lblPBX1 = New System.Windows.Forms.Label
        Me.tbPBXPhone1 = New System.Windows.Forms.TextBox
        Me.tbPBXName1 = New System.Windows.Forms.TextBox
        Me.rbPBXMode = New System.Windows.Forms.RadioButton
        Me.rbPersonalMode = New System.Windows.Forms.RadioButton
        Me.chbMyPhoneIsSmart = New System.Windows.Forms.CheckBox
        Me.pGSMSettings = New System.Windows.Forms.TabPage
        Me.gbGSMSettings = New System.Windows.Forms.GroupBox
        Me.lblSIMCardPIN = New System.Windows.Forms.Label
        Me.txtSIMPIN = New System.Windows.Forms.TextBox
        Me.bgAppSettings = New System.Windows.Forms.GroupBox
        Me.chHibernate = New System.Windows.Forms.CheckBox
        Me.cbUpdates = New System.Windows.Forms.CheckBox
        Me.cbAutoStart = New System.Windows.Forms.CheckBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.tabSettings = New System.Windows.Forms.TabControl
        Me.tabRegSip = New System.Windows.Forms.TabPage
        Me.gbLoginInfo = New System.Windows.Forms.GroupBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.txtRegAuthID = New System.Windows.Forms.TextBox
        Me.lblRegAuthID = New System.Windows.Forms.Label
        Me.cbAutoRegister = New System.Windows.Forms.CheckBox
        Me.txtUserID = New System.Windows.Forms.TextBox
        Me.txtDisplayName = New System.Windows.Forms.TextBox
        Me.lblRegDomain = New System.Windows.Forms.Label
        Me.lblRegUserID = New System.Windows.Forms.Label
        Me.lblDisplayName = New System.Windows.Forms.Label
        Me.txtRegPassword = New System.Windows.Forms.TextBox
        Me.lblRegPassword = New System.Windows.Forms.Label
        Me.txtRegDomain = New System.Windows.Forms.TextBox
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.chbDefaultCodecOnly = New System.Windows.Forms.CheckBox
        Me.lblAudioCodec = New System.Windows.Forms.Label
        Me.cmbAudioCodec = New System.Windows.Forms.ComboBox
        Me.lblAudioOutput = New System.Windows.Forms.Label
        Me.lblAudioInput = New System.Windows.Forms.Label
        Me.cmbAudioOutput = New System.Windows.Forms.ComboBox
        Me.cmbAudioInput = New System.Windows.Forms.ComboBox
        Me.gbAdvancedSIPSettings = New System.Windows.Forms.GroupBox
        Me.lblRegInterval = New System.Windows.Forms.Label
        Me.txtRegInterval = New System.Windows.Forms.TextBox
        Me.lblProxy = New System.Windows.Forms.Label
        Me.txtProxy = New System.Windows.Forms.TextBox
        Me.lblMaxPort = New System.Windows.Forms.Label
        Me.txtMaxPort = New System.Windows.Forms.TextBox
        Me.lblMinPort = New System.Windows.Forms.Label
        Me.txtMinPort = New System.Windows.Forms.TextBox
        Me.lblSIPPort = New System.Windows.Forms.Label
        Me.txtSIPPort = New System.Windows.Forms.TextBox
        Me.lblAddress = New System.Windows.Forms.Label
        Me.txtAddress = New System.Windows.Forms.TextBox
        Me.gbNAT = New System.Windows.Forms.GroupBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.chbUPnP = New System.Windows.Forms.CheckBox
        Me.chbNATKeepAlive = New System.Windows.Forms.CheckBox
        Me.lblSTUN = New System.Windows.Forms.Label
        Me.txtSTUN = New System.Windows.Forms.TextBox
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.CheckBox1 = New System.Windows.Forms.CheckBox
        Me.CheckBox2 = New System.Windows.Forms.CheckBox
        Me.CheckBox3 = New System.Windows.Forms.CheckBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Button1 = New System.Windows.Forms.Button
        Me.ComboBox1 = New System.Windows.Forms.ComboBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.CheckBox4 = New System.Windows.Forms.CheckBox
        Me.TextBox2 = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.Button2 = New System.Windows.Forms.Button
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.TextBox3 = New System.Windows.Forms.TextBox
        Me.TextBox4 = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.TextBox5 = New System.Windows.Forms.TextBox
        Me.TextBox6 = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.TextBox7 = New System.Windows.Forms.TextBox
        Me.TextBox8 = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.TextBox9 = New System.Windows.Forms.TextBox
        Me.TextBox10 = New System.Windows.Forms.TextBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.TextBox11 = New System.Windows.Forms.TextBox
        Me.TextBox12 = New System.Windows.Forms.TextBox
        Me.RadioButton1 = New System.Windows.Forms.RadioButton
        Me.RadioButton2 = New System.Windows.Forms.RadioButton
        Me.CheckBox5 = New System.Windows.Forms.CheckBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.TabPage4 = New System.Windows.Forms.TabPage
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel
        Me.LinkLabel2 = New System.Windows.Forms.LinkLabel
        Me.Label17 = New System.Windows.Forms.Label
        Me.TextBox13 = New System.Windows.Forms.TextBox
        Me.CheckBox6 = New System.Windows.Forms.CheckBox
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.Button3 = New System.Windows.Forms.Button
        Me.Button4 = New System.Windows.Forms.Button
        Me.Button5 = New System.Windows.Forms.Button
        Me.ListBox1 = New System.Windows.Forms.ListBox
        Me.RadioButton3 = New System.Windows.Forms.RadioButton
        Me.RadioButton4 = New System.Windows.Forms.RadioButton
        Me.Label18 = New System.Windows.Forms.Label
        Me.pWeb = New System.Windows.Forms.TabPage
        Me.Label19 = New System.Windows.Forms.Label
        Me.cbForceRegister = New System.Windows.Forms.CheckBox
        CType(Me.epPIN, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.epPhone, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pPhoneToSkype.SuspendLayout()
        Me.panReceivePhoneList.SuspendLayout()
        Me.pSkypeToPhone.SuspendLayout()
        Me.panelPersonalMode.SuspendLayout()
        Me.panelPBXMode.SuspendLayout()
        Me.pGSMSettings.SuspendLayout()
        Me.gbGSMSettings.SuspendLayout()
        Me.bgAppSettings.SuspendLayout()
        Me.tabSettings.SuspendLayout()
        Me.tabRegSip.SuspendLayout()
        Me.gbLoginInfo.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.gbAdvancedSIPSettings.SuspendLayout()
        Me.gbNAT.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.pWeb.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnApply
        '
        Me.btnApply.Location = New System.Drawing.Point(428, 410)
        Me.btnApply.Name = "btnApply"
        Me.btnApply.Size = New System.Drawing.Size(75, 30)
        Me.btnApply.TabIndex = 38
        Me.btnApply.Text = "Apply"
        Me.btnApply.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(347, 410)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 30)
        Me.btnCancel.TabIndex = 39
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(266, 410)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 30)
        Me.btnOK.TabIndex = 40
        Me.btnOK.Text = "Ok"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'epPIN
        '
        Me.epPIN.ContainerControl = Me
        '
        'epPhone
        '
        Me.epPhone.ContainerControl = Me
        '
        'pPhoneToSkype
        '
        Me.pPhoneToSkype.Controls.Add(Me.lblMoreAdd)
        Me.pPhoneToSkype.Controls.Add(Me.lblMore)
        Me.pPhoneToSkype.Controls.Add(Me.lblSkypeRedirect)
        Me.pPhoneToSkype.Controls.Add(Me.txtRedirectSipName)
        Me.pPhoneToSkype.Controls.Add(Me.chbRedirectOnlyTo)
        Me.pPhoneToSkype.Controls.Add(Me.panReceivePhoneList)
        Me.pPhoneToSkype.Controls.Add(Me.rdReceiveOnly)
        Me.pPhoneToSkype.Controls.Add(Me.rdRecieveAny)
        Me.pPhoneToSkype.Controls.Add(Me.lblPhoneToSkypeForwarding)
        Me.pPhoneToSkype.Location = New System.Drawing.Point(4, 22)
        Me.pPhoneToSkype.Name = "pPhoneToSkype"
        Me.pPhoneToSkype.Size = New System.Drawing.Size(486, 361)
        Me.pPhoneToSkype.TabIndex = 2
        Me.pPhoneToSkype.Text = "Phone To SIP"
        Me.pPhoneToSkype.UseVisualStyleBackColor = True
        '
        'lblMoreAdd
        '
        Me.lblMoreAdd.AutoSize = True
        Me.lblMoreAdd.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.lblMoreAdd.Location = New System.Drawing.Point(322, 161)
        Me.lblMoreAdd.Name = "lblMoreAdd"
        Me.lblMoreAdd.Size = New System.Drawing.Size(73, 13)
        Me.lblMoreAdd.TabIndex = 14
        Me.lblMoreAdd.TabStop = True
        Me.lblMoreAdd.Text = "Get Avaliable!"
        '
        'lblMore
        '
        Me.lblMore.AutoSize = True
        Me.lblMore.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.lblMore.Location = New System.Drawing.Point(194, 94)
        Me.lblMore.Name = "lblMore"
        Me.lblMore.Size = New System.Drawing.Size(73, 13)
        Me.lblMore.TabIndex = 13
        Me.lblMore.TabStop = True
        Me.lblMore.Text = "Get Avaliable!"
        Me.lblMore.Visible = False
        '
        'lblSkypeRedirect
        '
        Me.lblSkypeRedirect.AutoSize = True
        Me.lblSkypeRedirect.Enabled = False
        Me.lblSkypeRedirect.Location = New System.Drawing.Point(298, 296)
        Me.lblSkypeRedirect.MaximumSize = New System.Drawing.Size(181, 40)
        Me.lblSkypeRedirect.Name = "lblSkypeRedirect"
        Me.lblSkypeRedirect.Size = New System.Drawing.Size(181, 13)
        Me.lblSkypeRedirect.TabIndex = 12
        Me.lblSkypeRedirect.Text = "(SIP Account or Phone to redirect to)"
        '
        'txtRedirectSipName
        '
        Me.txtRedirectSipName.Enabled = False
        Me.txtRedirectSipName.Location = New System.Drawing.Point(325, 273)
        Me.txtRedirectSipName.Name = "txtRedirectSipName"
        Me.txtRedirectSipName.Size = New System.Drawing.Size(131, 20)
        Me.txtRedirectSipName.TabIndex = 11
        '
        'chbRedirectOnlyTo
        '
        Me.chbRedirectOnlyTo.AutoSize = True
        Me.chbRedirectOnlyTo.Location = New System.Drawing.Point(325, 250)
        Me.chbRedirectOnlyTo.Name = "chbRedirectOnlyTo"
        Me.chbRedirectOnlyTo.Size = New System.Drawing.Size(103, 17)
        Me.chbRedirectOnlyTo.TabIndex = 10
        Me.chbRedirectOnlyTo.Text = "Redirect only to:"
        Me.chbRedirectOnlyTo.UseVisualStyleBackColor = True
        '
        'panReceivePhoneList
        '
        Me.panReceivePhoneList.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panReceivePhoneList.Controls.Add(Me.btnDelete)
        Me.panReceivePhoneList.Controls.Add(Me.btnEdit)
        Me.panReceivePhoneList.Controls.Add(Me.btnAdd)
        Me.panReceivePhoneList.Controls.Add(Me.lstReceivePhonesList)
        Me.panReceivePhoneList.Location = New System.Drawing.Point(13, 138)
        Me.panReceivePhoneList.Name = "panReceivePhoneList"
        Me.panReceivePhoneList.Size = New System.Drawing.Size(277, 171)
        Me.panReceivePhoneList.TabIndex = 9
        '
        'btnDelete
        '
        Me.btnDelete.Location = New System.Drawing.Point(204, 72)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(62, 21)
        Me.btnDelete.TabIndex = 3
        Me.btnDelete.Text = "Delete"
        Me.btnDelete.UseVisualStyleBackColor = True
        '
        'btnEdit
        '
        Me.btnEdit.Location = New System.Drawing.Point(204, 39)
        Me.btnEdit.Name = "btnEdit"
        Me.btnEdit.Size = New System.Drawing.Size(62, 21)
        Me.btnEdit.TabIndex = 2
        Me.btnEdit.Text = "Edit"
        Me.btnEdit.UseVisualStyleBackColor = True
        '
        'btnAdd
        '
        Me.btnAdd.Location = New System.Drawing.Point(204, 7)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(62, 21)
        Me.btnAdd.TabIndex = 1
        Me.btnAdd.Text = "Add"
        Me.btnAdd.UseVisualStyleBackColor = True
        '
        'lstReceivePhonesList
        '
        Me.lstReceivePhonesList.FormattingEnabled = True
        Me.lstReceivePhonesList.Location = New System.Drawing.Point(3, 3)
        Me.lstReceivePhonesList.Name = "lstReceivePhonesList"
        Me.lstReceivePhonesList.Size = New System.Drawing.Size(189, 160)
        Me.lstReceivePhonesList.TabIndex = 0
        '
        'rdReceiveOnly
        '
        Me.rdReceiveOnly.AutoSize = True
        Me.rdReceiveOnly.Checked = True
        Me.rdReceiveOnly.Location = New System.Drawing.Point(13, 115)
        Me.rdReceiveOnly.Name = "rdReceiveOnly"
        Me.rdReceiveOnly.Size = New System.Drawing.Size(137, 17)
        Me.rdReceiveOnly.TabIndex = 8
        Me.rdReceiveOnly.TabStop = True
        Me.rdReceiveOnly.Text = "Receive calls only from:"
        Me.rdReceiveOnly.UseVisualStyleBackColor = True
        '
        'rdRecieveAny
        '
        Me.rdRecieveAny.AutoSize = True
        Me.rdRecieveAny.Location = New System.Drawing.Point(13, 92)
        Me.rdRecieveAny.Name = "rdRecieveAny"
        Me.rdRecieveAny.Size = New System.Drawing.Size(165, 17)
        Me.rdRecieveAny.TabIndex = 7
        Me.rdRecieveAny.Text = "Receive calls from any phone"
        Me.rdRecieveAny.UseVisualStyleBackColor = True
        '
        'lblPhoneToSkypeForwarding
        '
        Me.lblPhoneToSkypeForwarding.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, CType((System.Drawing.FontStyle.Italic Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lblPhoneToSkypeForwarding.Image = CType(resources.GetObject("lblPhoneToSkypeForwarding.Image"), System.Drawing.Image)
        Me.lblPhoneToSkypeForwarding.Location = New System.Drawing.Point(266, 9)
        Me.lblPhoneToSkypeForwarding.Name = "lblPhoneToSkypeForwarding"
        Me.lblPhoneToSkypeForwarding.Size = New System.Drawing.Size(213, 146)
        Me.lblPhoneToSkypeForwarding.TabIndex = 6
        '
        'pSkypeToPhone
        '
        Me.pSkypeToPhone.Controls.Add(Me.Label1)
        Me.pSkypeToPhone.Controls.Add(Me.panelPersonalMode)
        Me.pSkypeToPhone.Controls.Add(Me.panelPBXMode)
        Me.pSkypeToPhone.Controls.Add(Me.rbPBXMode)
        Me.pSkypeToPhone.Controls.Add(Me.rbPersonalMode)
        Me.pSkypeToPhone.Controls.Add(Me.chbMyPhoneIsSmart)
        Me.pSkypeToPhone.Location = New System.Drawing.Point(4, 22)
        Me.pSkypeToPhone.Name = "pSkypeToPhone"
        Me.pSkypeToPhone.Padding = New System.Windows.Forms.Padding(3)
        Me.pSkypeToPhone.Size = New System.Drawing.Size(486, 361)
        Me.pSkypeToPhone.TabIndex = 1
        Me.pSkypeToPhone.Text = "SIP To Phone"
        Me.pSkypeToPhone.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, CType((System.Drawing.FontStyle.Italic Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label1.Image = CType(resources.GetObject("Label1.Image"), System.Drawing.Image)
        Me.Label1.Location = New System.Drawing.Point(266, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(213, 146)
        Me.Label1.TabIndex = 17
        '
        'panelPersonalMode
        '
        Me.panelPersonalMode.Controls.Add(Me.cmbTerminateLineInterval)
        Me.panelPersonalMode.Controls.Add(Me.lblTerminateLineInterval)
        Me.panelPersonalMode.Controls.Add(Me.chbAuthomaticLineTermination)
        Me.panelPersonalMode.Controls.Add(Me.btnPlusMessage)
        Me.panelPersonalMode.Controls.Add(Me.cbNumberOfRings)
        Me.panelPersonalMode.Controls.Add(Me.lblNumberOfRings)
        Me.panelPersonalMode.Controls.Add(Me.lblGSMNumberToForward)
        Me.panelPersonalMode.Controls.Add(Me.chbForewardDisable)
        Me.panelPersonalMode.Controls.Add(Me.txtForewardPhone)
        Me.panelPersonalMode.Controls.Add(Me.lblForwardTo)
        Me.panelPersonalMode.Location = New System.Drawing.Point(10, 61)
        Me.panelPersonalMode.Name = "panelPersonalMode"
        Me.panelPersonalMode.Size = New System.Drawing.Size(470, 270)
        Me.panelPersonalMode.TabIndex = 37
        '
        'cmbTerminateLineInterval
        '
        Me.cmbTerminateLineInterval.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTerminateLineInterval.FormattingEnabled = True
        Me.cmbTerminateLineInterval.Items.AddRange(New Object() {"10 sec.", "20 sec.", "30 sec.", "40 sec.", "50 sec.", "60 sec."})
        Me.cmbTerminateLineInterval.Location = New System.Drawing.Point(333, 179)
        Me.cmbTerminateLineInterval.Name = "cmbTerminateLineInterval"
        Me.cmbTerminateLineInterval.Size = New System.Drawing.Size(90, 21)
        Me.cmbTerminateLineInterval.TabIndex = 28
        '
        'lblTerminateLineInterval
        '
        Me.lblTerminateLineInterval.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lblTerminateLineInterval.Location = New System.Drawing.Point(34, 182)
        Me.lblTerminateLineInterval.Name = "lblTerminateLineInterval"
        Me.lblTerminateLineInterval.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblTerminateLineInterval.Size = New System.Drawing.Size(293, 21)
        Me.lblTerminateLineInterval.TabIndex = 27
        Me.lblTerminateLineInterval.Text = "Terminate Line If Busy  After:"
        '
        'chbAuthomaticLineTermination
        '
        Me.chbAuthomaticLineTermination.AutoSize = True
        Me.chbAuthomaticLineTermination.Location = New System.Drawing.Point(309, 206)
        Me.chbAuthomaticLineTermination.Name = "chbAuthomaticLineTermination"
        Me.chbAuthomaticLineTermination.Size = New System.Drawing.Size(61, 17)
        Me.chbAuthomaticLineTermination.TabIndex = 26
        Me.chbAuthomaticLineTermination.Text = "Disable"
        Me.chbAuthomaticLineTermination.UseVisualStyleBackColor = True
        '
        'btnPlusMessage
        '
        Me.btnPlusMessage.Enabled = False
        Me.btnPlusMessage.Location = New System.Drawing.Point(222, 97)
        Me.btnPlusMessage.Name = "btnPlusMessage"
        Me.btnPlusMessage.Size = New System.Drawing.Size(79, 33)
        Me.btnPlusMessage.TabIndex = 25
        Me.btnPlusMessage.Text = "Set Message"
        Me.btnPlusMessage.UseVisualStyleBackColor = True
        Me.btnPlusMessage.Visible = False
        '
        'cbNumberOfRings
        '
        Me.cbNumberOfRings.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbNumberOfRings.FormattingEnabled = True
        Me.cbNumberOfRings.Location = New System.Drawing.Point(40, 104)
        Me.cbNumberOfRings.Name = "cbNumberOfRings"
        Me.cbNumberOfRings.Size = New System.Drawing.Size(172, 21)
        Me.cbNumberOfRings.TabIndex = 24
        '
        'lblNumberOfRings
        '
        Me.lblNumberOfRings.AutoSize = True
        Me.lblNumberOfRings.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lblNumberOfRings.Location = New System.Drawing.Point(37, 85)
        Me.lblNumberOfRings.Name = "lblNumberOfRings"
        Me.lblNumberOfRings.Size = New System.Drawing.Size(90, 16)
        Me.lblNumberOfRings.TabIndex = 23
        Me.lblNumberOfRings.Text = "Forward After:"
        '
        'lblGSMNumberToForward
        '
        Me.lblGSMNumberToForward.AutoSize = True
        Me.lblGSMNumberToForward.Location = New System.Drawing.Point(41, 55)
        Me.lblGSMNumberToForward.Name = "lblGSMNumberToForward"
        Me.lblGSMNumberToForward.Size = New System.Drawing.Size(163, 13)
        Me.lblGSMNumberToForward.TabIndex = 22
        Me.lblGSMNumberToForward.Text = "(GSM Number to forward calls to)"
        '
        'chbForewardDisable
        '
        Me.chbForewardDisable.AutoSize = True
        Me.chbForewardDisable.Location = New System.Drawing.Point(309, 136)
        Me.chbForewardDisable.Name = "chbForewardDisable"
        Me.chbForewardDisable.Size = New System.Drawing.Size(61, 17)
        Me.chbForewardDisable.TabIndex = 21
        Me.chbForewardDisable.Text = "Disable"
        Me.chbForewardDisable.UseVisualStyleBackColor = True
        '
        'txtForewardPhone
        '
        Me.txtForewardPhone.Location = New System.Drawing.Point(40, 31)
        Me.txtForewardPhone.Name = "txtForewardPhone"
        Me.txtForewardPhone.Size = New System.Drawing.Size(153, 20)
        Me.txtForewardPhone.TabIndex = 20
        Me.txtForewardPhone.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblForwardTo
        '
        Me.lblForwardTo.AutoSize = True
        Me.lblForwardTo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lblForwardTo.Location = New System.Drawing.Point(37, 11)
        Me.lblForwardTo.Name = "lblForwardTo"
        Me.lblForwardTo.Size = New System.Drawing.Size(74, 16)
        Me.lblForwardTo.TabIndex = 19
        Me.lblForwardTo.Text = "Forward to:"
        '
        'panelPBXMode
        '
        Me.panelPBXMode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panelPBXMode.Controls.Add(Me.btnProMessage)
        Me.panelPBXMode.Controls.Add(Me.lblPBXPhone)
        Me.panelPBXMode.Controls.Add(Me.lblPBXName)
        Me.panelPBXMode.Controls.Add(Me.lblPBX5)
        Me.panelPBXMode.Controls.Add(Me.tbPBXPhone5)
        Me.panelPBXMode.Controls.Add(Me.tbPBXName5)
        Me.panelPBXMode.Controls.Add(Me.Label2)
        Me.panelPBXMode.Controls.Add(Me.tbPBXPhone4)
        Me.panelPBXMode.Controls.Add(Me.tbPBXName4)
        Me.panelPBXMode.Controls.Add(Me.lblPBX3)
        Me.panelPBXMode.Controls.Add(Me.tbPBXPhone3)
        Me.panelPBXMode.Controls.Add(Me.tbPBXName3)
        Me.panelPBXMode.Controls.Add(Me.lblPBX2)
        Me.panelPBXMode.Controls.Add(Me.tbPBXPhone2)
        Me.panelPBXMode.Controls.Add(Me.tbPBXName2)
        Me.panelPBXMode.Controls.Add(Me.lblPBX1)
        Me.panelPBXMode.Controls.Add(Me.tbPBXPhone1)
        Me.panelPBXMode.Controls.Add(Me.tbPBXName1)
        Me.panelPBXMode.Enabled = False
        Me.panelPBXMode.Location = New System.Drawing.Point(19, 178)
        Me.panelPBXMode.Name = "panelPBXMode"
        Me.panelPBXMode.Size = New System.Drawing.Size(460, 153)
        Me.panelPBXMode.TabIndex = 36
        Me.panelPBXMode.Visible = False
        '
        'btnProMessage
        '
        Me.btnProMessage.Location = New System.Drawing.Point(373, 114)
        Me.btnProMessage.Name = "btnProMessage"
        Me.btnProMessage.Size = New System.Drawing.Size(82, 31)
        Me.btnProMessage.TabIndex = 53
        Me.btnProMessage.Text = "Set Message"
        Me.btnProMessage.UseVisualStyleBackColor = True
        '
        'lblPBXPhone
        '
        Me.lblPBXPhone.AutoSize = True
        Me.lblPBXPhone.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lblPBXPhone.Location = New System.Drawing.Point(219, 6)
        Me.lblPBXPhone.Name = "lblPBXPhone"
        Me.lblPBXPhone.Size = New System.Drawing.Size(50, 16)
        Me.lblPBXPhone.TabIndex = 52
        Me.lblPBXPhone.Text = "Phone:"
        '
        'lblPBXName
        '
        Me.lblPBXName.AutoSize = True
        Me.lblPBXName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lblPBXName.Location = New System.Drawing.Point(28, 6)
        Me.lblPBXName.Name = "lblPBXName"
        Me.lblPBXName.Size = New System.Drawing.Size(48, 16)
        Me.lblPBXName.TabIndex = 51
        Me.lblPBXName.Text = "Name:"
        '
        'lblPBX5
        '
        Me.lblPBX5.AutoSize = True
        Me.lblPBX5.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lblPBX5.Location = New System.Drawing.Point(8, 125)
        Me.lblPBX5.Name = "lblPBX5"
        Me.lblPBX5.Size = New System.Drawing.Size(19, 16)
        Me.lblPBX5.TabIndex = 50
        Me.lblPBX5.Text = "5."
        Me.lblPBX5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tbPBXPhone5
        '
        Me.tbPBXPhone5.Location = New System.Drawing.Point(222, 125)
        Me.tbPBXPhone5.Name = "tbPBXPhone5"
        Me.tbPBXPhone5.Size = New System.Drawing.Size(145, 20)
        Me.tbPBXPhone5.TabIndex = 49
        '
        'tbPBXName5
        '
        Me.tbPBXName5.Location = New System.Drawing.Point(31, 125)
        Me.tbPBXName5.Name = "tbPBXName5"
        Me.tbPBXName5.Size = New System.Drawing.Size(185, 20)
        Me.tbPBXName5.TabIndex = 48
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label2.Location = New System.Drawing.Point(8, 100)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(19, 16)
        Me.Label2.TabIndex = 47
        Me.Label2.Text = "4."
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tbPBXPhone4
        '
        Me.tbPBXPhone4.Location = New System.Drawing.Point(222, 100)
        Me.tbPBXPhone4.Name = "tbPBXPhone4"
        Me.tbPBXPhone4.Size = New System.Drawing.Size(145, 20)
        Me.tbPBXPhone4.TabIndex = 46
        '
        'tbPBXName4
        '
        Me.tbPBXName4.Location = New System.Drawing.Point(31, 100)
        Me.tbPBXName4.Name = "tbPBXName4"
        Me.tbPBXName4.Size = New System.Drawing.Size(185, 20)
        Me.tbPBXName4.TabIndex = 45
        '
        'lblPBX3
        '
        Me.lblPBX3.AutoSize = True
        Me.lblPBX3.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lblPBX3.Location = New System.Drawing.Point(8, 75)
        Me.lblPBX3.Name = "lblPBX3"
        Me.lblPBX3.Size = New System.Drawing.Size(19, 16)
        Me.lblPBX3.TabIndex = 44
        Me.lblPBX3.Text = "3."
        Me.lblPBX3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tbPBXPhone3
        '
        Me.tbPBXPhone3.Location = New System.Drawing.Point(222, 75)
        Me.tbPBXPhone3.Name = "tbPBXPhone3"
        Me.tbPBXPhone3.Size = New System.Drawing.Size(145, 20)
        Me.tbPBXPhone3.TabIndex = 43
        '
        'tbPBXName3
        '
        Me.tbPBXName3.Location = New System.Drawing.Point(31, 75)
        Me.tbPBXName3.Name = "tbPBXName3"
        Me.tbPBXName3.Size = New System.Drawing.Size(185, 20)
        Me.tbPBXName3.TabIndex = 42
        '
        'lblPBX2
        '
        Me.lblPBX2.AutoSize = True
        Me.lblPBX2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lblPBX2.Location = New System.Drawing.Point(8, 50)
        Me.lblPBX2.Name = "lblPBX2"
        Me.lblPBX2.Size = New System.Drawing.Size(19, 16)
        Me.lblPBX2.TabIndex = 41
        Me.lblPBX2.Text = "2."
        Me.lblPBX2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tbPBXPhone2
        '
        Me.tbPBXPhone2.Location = New System.Drawing.Point(222, 50)
        Me.tbPBXPhone2.Name = "tbPBXPhone2"
        Me.tbPBXPhone2.Size = New System.Drawing.Size(145, 20)
        Me.tbPBXPhone2.TabIndex = 40
        '
        'tbPBXName2
        '
        Me.tbPBXName2.Location = New System.Drawing.Point(31, 50)
        Me.tbPBXName2.Name = "tbPBXName2"
        Me.tbPBXName2.Size = New System.Drawing.Size(185, 20)
        Me.tbPBXName2.TabIndex = 39
        '
        'lblPBX1
        '
        Me.lblPBX1.AutoSize = True
        Me.lblPBX1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lblPBX1.Location = New System.Drawing.Point(8, 26)
        Me.lblPBX1.Name = "lblPBX1"
        Me.lblPBX1.Size = New System.Drawing.Size(19, 16)
        Me.lblPBX1.TabIndex = 38
        Me.lblPBX1.Text = "1."
        Me.lblPBX1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tbPBXPhone1
        '
        Me.tbPBXPhone1.Location = New System.Drawing.Point(222, 25)
        Me.tbPBXPhone1.Name = "tbPBXPhone1"
        Me.tbPBXPhone1.Size = New System.Drawing.Size(145, 20)
        Me.tbPBXPhone1.TabIndex = 37
        '
        'tbPBXName1
        '
        Me.tbPBXName1.Location = New System.Drawing.Point(31, 25)
        Me.tbPBXName1.Name = "tbPBXName1"
        Me.tbPBXName1.Size = New System.Drawing.Size(185, 20)
        Me.tbPBXName1.TabIndex = 36
        '
        'rbPBXMode
        '
        Me.rbPBXMode.AutoSize = True
        Me.rbPBXMode.Enabled = False
        Me.rbPBXMode.Location = New System.Drawing.Point(22, 155)
        Me.rbPBXMode.Name = "rbPBXMode"
        Me.rbPBXMode.Size = New System.Drawing.Size(76, 17)
        Me.rbPBXMode.TabIndex = 20
        Me.rbPBXMode.TabStop = True
        Me.rbPBXMode.Text = "PBX Mode"
        Me.rbPBXMode.UseVisualStyleBackColor = True
        Me.rbPBXMode.Visible = False
        '
        'rbPersonalMode
        '
        Me.rbPersonalMode.AutoSize = True
        Me.rbPersonalMode.Enabled = False
        Me.rbPersonalMode.Location = New System.Drawing.Point(19, 7)
        Me.rbPersonalMode.Name = "rbPersonalMode"
        Me.rbPersonalMode.Size = New System.Drawing.Size(96, 17)
        Me.rbPersonalMode.TabIndex = 19
        Me.rbPersonalMode.TabStop = True
        Me.rbPersonalMode.Text = "Personal Mode"
        Me.rbPersonalMode.UseVisualStyleBackColor = True
        Me.rbPersonalMode.Visible = False
        '
        'chbMyPhoneIsSmart
        '
        Me.chbMyPhoneIsSmart.AutoSize = True
        Me.chbMyPhoneIsSmart.Checked = True
        Me.chbMyPhoneIsSmart.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chbMyPhoneIsSmart.Location = New System.Drawing.Point(255, 337)
        Me.chbMyPhoneIsSmart.Name = "chbMyPhoneIsSmart"
        Me.chbMyPhoneIsSmart.Size = New System.Drawing.Size(194, 17)
        Me.chbMyPhoneIsSmart.TabIndex = 16
        Me.chbMyPhoneIsSmart.Text = "I Use Symbian Based  Smart Phone"
        Me.chbMyPhoneIsSmart.UseVisualStyleBackColor = True
        '
        'pGSMSettings
        '
        Me.pGSMSettings.Controls.Add(Me.gbGSMSettings)
        Me.pGSMSettings.Controls.Add(Me.bgAppSettings)
        Me.pGSMSettings.Controls.Add(Me.Label3)
        Me.pGSMSettings.Location = New System.Drawing.Point(4, 22)
        Me.pGSMSettings.Name = "pGSMSettings"
        Me.pGSMSettings.Padding = New System.Windows.Forms.Padding(3)
        Me.pGSMSettings.Size = New System.Drawing.Size(486, 361)
        Me.pGSMSettings.TabIndex = 0
        Me.pGSMSettings.Text = "General"
        Me.pGSMSettings.UseVisualStyleBackColor = True
        '
        'gbGSMSettings
        '
        Me.gbGSMSettings.Controls.Add(Me.lblSIMCardPIN)
        Me.gbGSMSettings.Controls.Add(Me.txtSIMPIN)
        Me.gbGSMSettings.Location = New System.Drawing.Point(9, 188)
        Me.gbGSMSettings.Name = "gbGSMSettings"
        Me.gbGSMSettings.Size = New System.Drawing.Size(470, 109)
        Me.gbGSMSettings.TabIndex = 22
        Me.gbGSMSettings.TabStop = False
        Me.gbGSMSettings.Text = "Phone Settings"
        '
        'lblSIMCardPIN
        '
        Me.lblSIMCardPIN.AutoSize = True
        Me.lblSIMCardPIN.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lblSIMCardPIN.Location = New System.Drawing.Point(123, 49)
        Me.lblSIMCardPIN.Name = "lblSIMCardPIN"
        Me.lblSIMCardPIN.Size = New System.Drawing.Size(125, 16)
        Me.lblSIMCardPIN.TabIndex = 2
        Me.lblSIMCardPIN.Text = "SIM Card PIN code:"
        '
        'txtSIMPIN
        '
        Me.txtSIMPIN.Location = New System.Drawing.Point(271, 48)
        Me.txtSIMPIN.MaxLength = 8
        Me.txtSIMPIN.Name = "txtSIMPIN"
        Me.txtSIMPIN.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtSIMPIN.Size = New System.Drawing.Size(67, 20)
        Me.txtSIMPIN.TabIndex = 5
        '
        'bgAppSettings
        '
        Me.bgAppSettings.Controls.Add(Me.chHibernate)
        Me.bgAppSettings.Controls.Add(Me.cbUpdates)
        Me.bgAppSettings.Controls.Add(Me.cbAutoStart)
        Me.bgAppSettings.Location = New System.Drawing.Point(9, 28)
        Me.bgAppSettings.Name = "bgAppSettings"
        Me.bgAppSettings.Size = New System.Drawing.Size(250, 117)
        Me.bgAppSettings.TabIndex = 21
        Me.bgAppSettings.TabStop = False
        Me.bgAppSettings.Text = "Application Settings"
        '
        'chHibernate
        '
        Me.chHibernate.AutoSize = True
        Me.chHibernate.Location = New System.Drawing.Point(15, 89)
        Me.chHibernate.Name = "chHibernate"
        Me.chHibernate.Size = New System.Drawing.Size(103, 17)
        Me.chHibernate.TabIndex = 23
        Me.chHibernate.Text = "Allow Hibernate!"
        Me.chHibernate.UseVisualStyleBackColor = True
        '
        'cbUpdates
        '
        Me.cbUpdates.AutoSize = True
        Me.cbUpdates.Enabled = False
        Me.cbUpdates.Location = New System.Drawing.Point(15, 59)
        Me.cbUpdates.Name = "cbUpdates"
        Me.cbUpdates.Size = New System.Drawing.Size(136, 17)
        Me.cbUpdates.TabIndex = 22
        Me.cbUpdates.Text = "Turn Auto Updates On!"
        Me.cbUpdates.UseVisualStyleBackColor = True
        '
        'cbAutoStart
        '
        Me.cbAutoStart.AutoSize = True
        Me.cbAutoStart.Location = New System.Drawing.Point(15, 29)
        Me.cbAutoStart.Name = "cbAutoStart"
        Me.cbAutoStart.Size = New System.Drawing.Size(160, 17)
        Me.cbAutoStart.TabIndex = 20
        Me.cbAutoStart.Text = "Start When Windows Starts!"
        Me.cbAutoStart.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, CType((System.Drawing.FontStyle.Italic Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label3.Image = CType(resources.GetObject("Label3.Image"), System.Drawing.Image)
        Me.Label3.Location = New System.Drawing.Point(266, 9)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(213, 146)
        Me.Label3.TabIndex = 19
        '
        'tabSettings
        '
        Me.tabSettings.Controls.Add(Me.pGSMSettings)
        Me.tabSettings.Controls.Add(Me.pSkypeToPhone)
        Me.tabSettings.Controls.Add(Me.pPhoneToSkype)
        Me.tabSettings.Controls.Add(Me.tabRegSip)
        Me.tabSettings.Controls.Add(Me.TabPage1)
        Me.tabSettings.Location = New System.Drawing.Point(7, 12)
        Me.tabSettings.Multiline = True
        Me.tabSettings.Name = "tabSettings"
        Me.tabSettings.SelectedIndex = 0
        Me.tabSettings.Size = New System.Drawing.Size(494, 387)
        Me.tabSettings.TabIndex = 37
        '
        'tabRegSip
        '
        Me.tabRegSip.Controls.Add(Me.gbLoginInfo)
        Me.tabRegSip.Location = New System.Drawing.Point(4, 22)
        Me.tabRegSip.Name = "tabRegSip"
        Me.tabRegSip.Size = New System.Drawing.Size(486, 361)
        Me.tabRegSip.TabIndex = 3
        Me.tabRegSip.Text = "SIP Settings"
        Me.tabRegSip.UseVisualStyleBackColor = True
        '
        'gbLoginInfo
        '
        Me.gbLoginInfo.Controls.Add(Me.Label21)
        Me.gbLoginInfo.Controls.Add(Me.txtRegAuthID)
        Me.gbLoginInfo.Controls.Add(Me.lblRegAuthID)
        Me.gbLoginInfo.Controls.Add(Me.cbAutoRegister)
        Me.gbLoginInfo.Controls.Add(Me.txtUserID)
        Me.gbLoginInfo.Controls.Add(Me.txtDisplayName)
        Me.gbLoginInfo.Controls.Add(Me.lblRegDomain)
        Me.gbLoginInfo.Controls.Add(Me.lblRegUserID)
        Me.gbLoginInfo.Controls.Add(Me.lblDisplayName)
        Me.gbLoginInfo.Controls.Add(Me.txtRegPassword)
        Me.gbLoginInfo.Controls.Add(Me.lblRegPassword)
        Me.gbLoginInfo.Controls.Add(Me.txtRegDomain)
        Me.gbLoginInfo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gbLoginInfo.Location = New System.Drawing.Point(0, 0)
        Me.gbLoginInfo.Name = "gbLoginInfo"
        Me.gbLoginInfo.Size = New System.Drawing.Size(486, 361)
        Me.gbLoginInfo.TabIndex = 109
        Me.gbLoginInfo.TabStop = False
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label21.Location = New System.Drawing.Point(252, 217)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(77, 13)
        Me.Label21.TabIndex = 148
        Me.Label21.Text = "(domain[:port] )"
        '
        'txtRegAuthID
        '
        Me.txtRegAuthID.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtRegAuthID.Location = New System.Drawing.Point(149, 142)
        Me.txtRegAuthID.Name = "txtRegAuthID"
        Me.txtRegAuthID.Size = New System.Drawing.Size(300, 20)
        Me.txtRegAuthID.TabIndex = 133
        '
        'lblRegAuthID
        '
        Me.lblRegAuthID.Location = New System.Drawing.Point(49, 142)
        Me.lblRegAuthID.Name = "lblRegAuthID"
        Me.lblRegAuthID.Size = New System.Drawing.Size(100, 20)
        Me.lblRegAuthID.TabIndex = 138
        Me.lblRegAuthID.Text = "AuthID:"
        Me.lblRegAuthID.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cbAutoRegister
        '
        Me.cbAutoRegister.AutoSize = True
        Me.cbAutoRegister.Location = New System.Drawing.Point(380, 328)
        Me.cbAutoRegister.Name = "cbAutoRegister"
        Me.cbAutoRegister.Size = New System.Drawing.Size(90, 17)
        Me.cbAutoRegister.TabIndex = 136
        Me.cbAutoRegister.Text = "Auto Register"
        Me.cbAutoRegister.UseVisualStyleBackColor = True
        '
        'txtUserID
        '
        Me.txtUserID.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtUserID.Location = New System.Drawing.Point(149, 116)
        Me.txtUserID.Name = "txtUserID"
        Me.txtUserID.Size = New System.Drawing.Size(300, 20)
        Me.txtUserID.TabIndex = 132
        '
        'txtDisplayName
        '
        Me.txtDisplayName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDisplayName.Location = New System.Drawing.Point(149, 91)
        Me.txtDisplayName.Name = "txtDisplayName"
        Me.txtDisplayName.Size = New System.Drawing.Size(300, 20)
        Me.txtDisplayName.TabIndex = 131
        '
        'lblRegDomain
        '
        Me.lblRegDomain.Location = New System.Drawing.Point(49, 194)
        Me.lblRegDomain.Name = "lblRegDomain"
        Me.lblRegDomain.Size = New System.Drawing.Size(100, 20)
        Me.lblRegDomain.TabIndex = 127
        Me.lblRegDomain.Text = "RegDomain"
        Me.lblRegDomain.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblRegUserID
        '
        Me.lblRegUserID.Location = New System.Drawing.Point(49, 116)
        Me.lblRegUserID.Name = "lblRegUserID"
        Me.lblRegUserID.Size = New System.Drawing.Size(100, 20)
        Me.lblRegUserID.TabIndex = 123
        Me.lblRegUserID.Text = "UserID:"
        Me.lblRegUserID.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblDisplayName
        '
        Me.lblDisplayName.Location = New System.Drawing.Point(49, 91)
        Me.lblDisplayName.Name = "lblDisplayName"
        Me.lblDisplayName.Size = New System.Drawing.Size(100, 20)
        Me.lblDisplayName.TabIndex = 126
        Me.lblDisplayName.Text = "Display name:"
        Me.lblDisplayName.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtRegPassword
        '
        Me.txtRegPassword.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtRegPassword.Location = New System.Drawing.Point(149, 168)
        Me.txtRegPassword.Name = "txtRegPassword"
        Me.txtRegPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtRegPassword.Size = New System.Drawing.Size(300, 20)
        Me.txtRegPassword.TabIndex = 134
        '
        'lblRegPassword
        '
        Me.lblRegPassword.Location = New System.Drawing.Point(49, 168)
        Me.lblRegPassword.Name = "lblRegPassword"
        Me.lblRegPassword.Size = New System.Drawing.Size(100, 20)
        Me.lblRegPassword.TabIndex = 124
        Me.lblRegPassword.Text = "Password:"
        Me.lblRegPassword.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtRegDomain
        '
        Me.txtRegDomain.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtRegDomain.Location = New System.Drawing.Point(149, 194)
        Me.txtRegDomain.Name = "txtRegDomain"
        Me.txtRegDomain.Size = New System.Drawing.Size(300, 20)
        Me.txtRegDomain.TabIndex = 135
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.GroupBox5)
        Me.TabPage1.Controls.Add(Me.gbAdvancedSIPSettings)
        Me.TabPage1.Controls.Add(Me.gbNAT)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(486, 361)
        Me.TabPage1.TabIndex = 4
        Me.TabPage1.Text = "Advanced"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.chbDefaultCodecOnly)
        Me.GroupBox5.Controls.Add(Me.lblAudioCodec)
        Me.GroupBox5.Controls.Add(Me.cmbAudioCodec)
        Me.GroupBox5.Controls.Add(Me.lblAudioOutput)
        Me.GroupBox5.Controls.Add(Me.lblAudioInput)
        Me.GroupBox5.Controls.Add(Me.cmbAudioOutput)
        Me.GroupBox5.Controls.Add(Me.cmbAudioInput)
        Me.GroupBox5.Location = New System.Drawing.Point(11, 227)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(469, 120)
        Me.GroupBox5.TabIndex = 151
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Sound Devices:"
        '
        'chbDefaultCodecOnly
        '
        Me.chbDefaultCodecOnly.AutoSize = True
        Me.chbDefaultCodecOnly.Location = New System.Drawing.Point(334, 76)
        Me.chbDefaultCodecOnly.Name = "chbDefaultCodecOnly"
        Me.chbDefaultCodecOnly.Size = New System.Drawing.Size(106, 17)
        Me.chbDefaultCodecOnly.TabIndex = 168
        Me.chbDefaultCodecOnly.Text = "Use Default Only"
        Me.chbDefaultCodecOnly.UseVisualStyleBackColor = True
        '
        'lblAudioCodec
        '
        Me.lblAudioCodec.AutoSize = True
        Me.lblAudioCodec.Location = New System.Drawing.Point(17, 76)
        Me.lblAudioCodec.Name = "lblAudioCodec"
        Me.lblAudioCodec.Size = New System.Drawing.Size(108, 13)
        Me.lblAudioCodec.TabIndex = 166
        Me.lblAudioCodec.Text = "Default Audio Codec:"
        '
        'cmbAudioCodec
        '
        Me.cmbAudioCodec.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAudioCodec.FormattingEnabled = True
        Me.cmbAudioCodec.Items.AddRange(New Object() {"G.711a", "G.711u", "G.723", "G.729a", "Microsoft GSM 6.10"})
        Me.cmbAudioCodec.Location = New System.Drawing.Point(131, 73)
        Me.cmbAudioCodec.Name = "cmbAudioCodec"
        Me.cmbAudioCodec.Size = New System.Drawing.Size(126, 21)
        Me.cmbAudioCodec.TabIndex = 167
        '
        'lblAudioOutput
        '
        Me.lblAudioOutput.AutoSize = True
        Me.lblAudioOutput.Location = New System.Drawing.Point(56, 48)
        Me.lblAudioOutput.Name = "lblAudioOutput"
        Me.lblAudioOutput.Size = New System.Drawing.Size(72, 13)
        Me.lblAudioOutput.TabIndex = 144
        Me.lblAudioOutput.Text = "Audio Output:"
        '
        'lblAudioInput
        '
        Me.lblAudioInput.AutoSize = True
        Me.lblAudioInput.Location = New System.Drawing.Point(56, 23)
        Me.lblAudioInput.Name = "lblAudioInput"
        Me.lblAudioInput.Size = New System.Drawing.Size(64, 13)
        Me.lblAudioInput.TabIndex = 143
        Me.lblAudioInput.Text = "Audio Input:"
        '
        'cmbAudioOutput
        '
        Me.cmbAudioOutput.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAudioOutput.FormattingEnabled = True
        Me.cmbAudioOutput.Location = New System.Drawing.Point(131, 46)
        Me.cmbAudioOutput.Name = "cmbAudioOutput"
        Me.cmbAudioOutput.Size = New System.Drawing.Size(312, 21)
        Me.cmbAudioOutput.TabIndex = 165
        '
        'cmbAudioInput
        '
        Me.cmbAudioInput.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAudioInput.FormattingEnabled = True
        Me.cmbAudioInput.Location = New System.Drawing.Point(131, 19)
        Me.cmbAudioInput.Name = "cmbAudioInput"
        Me.cmbAudioInput.Size = New System.Drawing.Size(312, 21)
        Me.cmbAudioInput.TabIndex = 164
        '
        'gbAdvancedSIPSettings
        '
        Me.gbAdvancedSIPSettings.Controls.Add(Me.cbForceRegister)
        Me.gbAdvancedSIPSettings.Controls.Add(Me.lblRegInterval)
        Me.gbAdvancedSIPSettings.Controls.Add(Me.txtRegInterval)
        Me.gbAdvancedSIPSettings.Controls.Add(Me.lblProxy)
        Me.gbAdvancedSIPSettings.Controls.Add(Me.txtProxy)
        Me.gbAdvancedSIPSettings.Controls.Add(Me.lblMaxPort)
        Me.gbAdvancedSIPSettings.Controls.Add(Me.txtMaxPort)
        Me.gbAdvancedSIPSettings.Controls.Add(Me.lblMinPort)
        Me.gbAdvancedSIPSettings.Controls.Add(Me.txtMinPort)
        Me.gbAdvancedSIPSettings.Controls.Add(Me.lblSIPPort)
        Me.gbAdvancedSIPSettings.Controls.Add(Me.txtSIPPort)
        Me.gbAdvancedSIPSettings.Controls.Add(Me.lblAddress)
        Me.gbAdvancedSIPSettings.Controls.Add(Me.txtAddress)
        Me.gbAdvancedSIPSettings.Location = New System.Drawing.Point(11, 14)
        Me.gbAdvancedSIPSettings.Name = "gbAdvancedSIPSettings"
        Me.gbAdvancedSIPSettings.Size = New System.Drawing.Size(469, 135)
        Me.gbAdvancedSIPSettings.TabIndex = 150
        Me.gbAdvancedSIPSettings.TabStop = False
        Me.gbAdvancedSIPSettings.Text = "Advanced SIP Settings"
        '
        'lblRegInterval
        '
        Me.lblRegInterval.Location = New System.Drawing.Point(227, 71)
        Me.lblRegInterval.Name = "lblRegInterval"
        Me.lblRegInterval.Size = New System.Drawing.Size(127, 20)
        Me.lblRegInterval.TabIndex = 164
        Me.lblRegInterval.Text = "Registration Interval:"
        Me.lblRegInterval.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtRegInterval
        '
        Me.txtRegInterval.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtRegInterval.Location = New System.Drawing.Point(354, 71)
        Me.txtRegInterval.Name = "txtRegInterval"
        Me.txtRegInterval.Size = New System.Drawing.Size(90, 20)
        Me.txtRegInterval.TabIndex = 158
        Me.txtRegInterval.Text = "180"
        '
        'lblProxy
        '
        Me.lblProxy.Location = New System.Drawing.Point(31, 46)
        Me.lblProxy.Name = "lblProxy"
        Me.lblProxy.Size = New System.Drawing.Size(100, 20)
        Me.lblProxy.TabIndex = 162
        Me.lblProxy.Text = "Outbound Proxy:"
        Me.lblProxy.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtProxy
        '
        Me.txtProxy.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtProxy.Location = New System.Drawing.Point(131, 46)
        Me.txtProxy.Name = "txtProxy"
        Me.txtProxy.Size = New System.Drawing.Size(314, 20)
        Me.txtProxy.TabIndex = 156
        '
        'lblMaxPort
        '
        Me.lblMaxPort.Location = New System.Drawing.Point(227, 94)
        Me.lblMaxPort.Name = "lblMaxPort"
        Me.lblMaxPort.Size = New System.Drawing.Size(127, 20)
        Me.lblMaxPort.TabIndex = 160
        Me.lblMaxPort.Text = "RTP/RTCP MaxPort:"
        Me.lblMaxPort.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtMaxPort
        '
        Me.txtMaxPort.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtMaxPort.Location = New System.Drawing.Point(354, 94)
        Me.txtMaxPort.Name = "txtMaxPort"
        Me.txtMaxPort.Size = New System.Drawing.Size(89, 20)
        Me.txtMaxPort.TabIndex = 160
        Me.txtMaxPort.Text = "65535"
        '
        'lblMinPort
        '
        Me.lblMinPort.Location = New System.Drawing.Point(23, 94)
        Me.lblMinPort.Name = "lblMinPort"
        Me.lblMinPort.Size = New System.Drawing.Size(108, 20)
        Me.lblMinPort.TabIndex = 158
        Me.lblMinPort.Text = "RTP/RTCP MinPort:"
        Me.lblMinPort.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtMinPort
        '
        Me.txtMinPort.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtMinPort.Location = New System.Drawing.Point(131, 94)
        Me.txtMinPort.Name = "txtMinPort"
        Me.txtMinPort.Size = New System.Drawing.Size(90, 20)
        Me.txtMinPort.TabIndex = 159
        Me.txtMinPort.Text = "1024"
        '
        'lblSIPPort
        '
        Me.lblSIPPort.Location = New System.Drawing.Point(31, 70)
        Me.lblSIPPort.Name = "lblSIPPort"
        Me.lblSIPPort.Size = New System.Drawing.Size(100, 20)
        Me.lblSIPPort.TabIndex = 156
        Me.lblSIPPort.Text = "SIP Port:"
        Me.lblSIPPort.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtSIPPort
        '
        Me.txtSIPPort.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtSIPPort.Location = New System.Drawing.Point(131, 70)
        Me.txtSIPPort.Name = "txtSIPPort"
        Me.txtSIPPort.Size = New System.Drawing.Size(69, 20)
        Me.txtSIPPort.TabIndex = 157
        Me.txtSIPPort.Text = "5060"
        '
        'lblAddress
        '
        Me.lblAddress.Location = New System.Drawing.Point(31, 20)
        Me.lblAddress.Name = "lblAddress"
        Me.lblAddress.Size = New System.Drawing.Size(100, 20)
        Me.lblAddress.TabIndex = 154
        Me.lblAddress.Text = "Address:"
        Me.lblAddress.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtAddress
        '
        Me.txtAddress.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtAddress.Location = New System.Drawing.Point(131, 20)
        Me.txtAddress.Name = "txtAddress"
        Me.txtAddress.Size = New System.Drawing.Size(314, 20)
        Me.txtAddress.TabIndex = 155
        '
        'gbNAT
        '
        Me.gbNAT.Controls.Add(Me.Label20)
        Me.gbNAT.Controls.Add(Me.chbUPnP)
        Me.gbNAT.Controls.Add(Me.chbNATKeepAlive)
        Me.gbNAT.Controls.Add(Me.lblSTUN)
        Me.gbNAT.Controls.Add(Me.txtSTUN)
        Me.gbNAT.Location = New System.Drawing.Point(11, 153)
        Me.gbNAT.Name = "gbNAT"
        Me.gbNAT.Size = New System.Drawing.Size(469, 69)
        Me.gbNAT.TabIndex = 149
        Me.gbNAT.TabStop = False
        Me.gbNAT.Text = "Network Address Translation:"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label20.Location = New System.Drawing.Point(167, 43)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(77, 13)
        Me.Label20.TabIndex = 147
        Me.Label20.Text = "(domain[:port] )"
        '
        'chbUPnP
        '
        Me.chbUPnP.AutoSize = True
        Me.chbUPnP.Location = New System.Drawing.Point(360, 39)
        Me.chbUPnP.Name = "chbUPnP"
        Me.chbUPnP.Size = New System.Drawing.Size(54, 17)
        Me.chbUPnP.TabIndex = 163
        Me.chbUPnP.Text = "UPnP"
        Me.chbUPnP.UseVisualStyleBackColor = True
        '
        'chbNATKeepAlive
        '
        Me.chbNATKeepAlive.AutoSize = True
        Me.chbNATKeepAlive.Location = New System.Drawing.Point(361, 19)
        Me.chbNATKeepAlive.Name = "chbNATKeepAlive"
        Me.chbNATKeepAlive.Size = New System.Drawing.Size(102, 17)
        Me.chbNATKeepAlive.TabIndex = 162
        Me.chbNATKeepAlive.Text = "NAT Keep Alive"
        Me.chbNATKeepAlive.UseVisualStyleBackColor = True
        '
        'lblSTUN
        '
        Me.lblSTUN.Location = New System.Drawing.Point(13, 20)
        Me.lblSTUN.Name = "lblSTUN"
        Me.lblSTUN.Size = New System.Drawing.Size(42, 20)
        Me.lblSTUN.TabIndex = 143
        Me.lblSTUN.Text = "STUN:"
        Me.lblSTUN.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtSTUN
        '
        Me.txtSTUN.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtSTUN.Location = New System.Drawing.Point(55, 20)
        Me.txtSTUN.Name = "txtSTUN"
        Me.txtSTUN.Size = New System.Drawing.Size(299, 20)
        Me.txtSTUN.TabIndex = 161
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.GroupBox1)
        Me.TabPage2.Controls.Add(Me.GroupBox2)
        Me.TabPage2.Controls.Add(Me.Label5)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(486, 361)
        Me.TabPage2.TabIndex = 0
        Me.TabPage2.Text = "General"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.TextBox1)
        Me.GroupBox1.Location = New System.Drawing.Point(9, 188)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(470, 109)
        Me.GroupBox1.TabIndex = 22
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Phone Settings"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label4.Location = New System.Drawing.Point(123, 49)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(125, 16)
        Me.Label4.TabIndex = 2
        Me.Label4.Text = "SIM Card PIN code:"
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(271, 48)
        Me.TextBox1.MaxLength = 8
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.TextBox1.Size = New System.Drawing.Size(67, 20)
        Me.TextBox1.TabIndex = 5
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.CheckBox1)
        Me.GroupBox2.Controls.Add(Me.CheckBox2)
        Me.GroupBox2.Controls.Add(Me.CheckBox3)
        Me.GroupBox2.Location = New System.Drawing.Point(9, 28)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(250, 117)
        Me.GroupBox2.TabIndex = 21
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Application Settings"
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(15, 89)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(103, 17)
        Me.CheckBox1.TabIndex = 23
        Me.CheckBox1.Text = "Allow Hibernate!"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.Enabled = False
        Me.CheckBox2.Location = New System.Drawing.Point(15, 59)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(136, 17)
        Me.CheckBox2.TabIndex = 22
        Me.CheckBox2.Text = "Turn Auto Updates On!"
        Me.CheckBox2.UseVisualStyleBackColor = True
        '
        'CheckBox3
        '
        Me.CheckBox3.AutoSize = True
        Me.CheckBox3.Location = New System.Drawing.Point(15, 29)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Size = New System.Drawing.Size(160, 17)
        Me.CheckBox3.TabIndex = 20
        Me.CheckBox3.Text = "Start When Windows Starts!"
        Me.CheckBox3.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, CType((System.Drawing.FontStyle.Italic Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label5.Image = CType(resources.GetObject("Label5.Image"), System.Drawing.Image)
        Me.Label5.Location = New System.Drawing.Point(266, 9)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(213, 146)
        Me.Label5.TabIndex = 19
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.Panel1)
        Me.TabPage3.Controls.Add(Me.Panel2)
        Me.TabPage3.Controls.Add(Me.RadioButton1)
        Me.TabPage3.Controls.Add(Me.RadioButton2)
        Me.TabPage3.Controls.Add(Me.CheckBox5)
        Me.TabPage3.Controls.Add(Me.Label16)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(486, 361)
        Me.TabPage3.TabIndex = 1
        Me.TabPage3.Text = "Skype To Phone"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.Button1)
        Me.Panel1.Controls.Add(Me.ComboBox1)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.CheckBox4)
        Me.Panel1.Controls.Add(Me.TextBox2)
        Me.Panel1.Controls.Add(Me.Label8)
        Me.Panel1.Location = New System.Drawing.Point(19, 27)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(270, 125)
        Me.Panel1.TabIndex = 37
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(186, 87)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(79, 33)
        Me.Button1.TabIndex = 25
        Me.Button1.Text = "Set Message"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'ComboBox1
        '
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Location = New System.Drawing.Point(8, 96)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(172, 21)
        Me.ComboBox1.TabIndex = 24
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label6.Location = New System.Drawing.Point(5, 77)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(90, 16)
        Me.Label6.TabIndex = 23
        Me.Label6.Text = "Forward After:"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(29, 46)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(163, 13)
        Me.Label7.TabIndex = 22
        Me.Label7.Text = "(GSM Number to forward calls to)"
        '
        'CheckBox4
        '
        Me.CheckBox4.AutoSize = True
        Me.CheckBox4.Location = New System.Drawing.Point(8, 60)
        Me.CheckBox4.Name = "CheckBox4"
        Me.CheckBox4.Size = New System.Drawing.Size(61, 17)
        Me.CheckBox4.TabIndex = 21
        Me.CheckBox4.Text = "Disable"
        Me.CheckBox4.UseVisualStyleBackColor = True
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(8, 23)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(153, 20)
        Me.TextBox2.TabIndex = 20
        Me.TextBox2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label8.Location = New System.Drawing.Point(5, 3)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(74, 16)
        Me.Label8.TabIndex = 19
        Me.Label8.Text = "Forward to:"
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.Button2)
        Me.Panel2.Controls.Add(Me.Label9)
        Me.Panel2.Controls.Add(Me.Label10)
        Me.Panel2.Controls.Add(Me.Label11)
        Me.Panel2.Controls.Add(Me.TextBox3)
        Me.Panel2.Controls.Add(Me.TextBox4)
        Me.Panel2.Controls.Add(Me.Label12)
        Me.Panel2.Controls.Add(Me.TextBox5)
        Me.Panel2.Controls.Add(Me.TextBox6)
        Me.Panel2.Controls.Add(Me.Label13)
        Me.Panel2.Controls.Add(Me.TextBox7)
        Me.Panel2.Controls.Add(Me.TextBox8)
        Me.Panel2.Controls.Add(Me.Label14)
        Me.Panel2.Controls.Add(Me.TextBox9)
        Me.Panel2.Controls.Add(Me.TextBox10)
        Me.Panel2.Controls.Add(Me.Label15)
        Me.Panel2.Controls.Add(Me.TextBox11)
        Me.Panel2.Controls.Add(Me.TextBox12)
        Me.Panel2.Location = New System.Drawing.Point(19, 178)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(460, 153)
        Me.Panel2.TabIndex = 36
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(373, 114)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(82, 31)
        Me.Button2.TabIndex = 53
        Me.Button2.Text = "Set Message"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label9.Location = New System.Drawing.Point(219, 6)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(50, 16)
        Me.Label9.TabIndex = 52
        Me.Label9.Text = "Phone:"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label10.Location = New System.Drawing.Point(28, 6)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(48, 16)
        Me.Label10.TabIndex = 51
        Me.Label10.Text = "Name:"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label11.Location = New System.Drawing.Point(8, 125)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(19, 16)
        Me.Label11.TabIndex = 50
        Me.Label11.Text = "5."
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox3
        '
        Me.TextBox3.Location = New System.Drawing.Point(222, 125)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(145, 20)
        Me.TextBox3.TabIndex = 49
        '
        'TextBox4
        '
        Me.TextBox4.Location = New System.Drawing.Point(31, 125)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(185, 20)
        Me.TextBox4.TabIndex = 48
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label12.Location = New System.Drawing.Point(8, 100)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(19, 16)
        Me.Label12.TabIndex = 47
        Me.Label12.Text = "4."
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox5
        '
        Me.TextBox5.Location = New System.Drawing.Point(222, 100)
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.Size(145, 20)
        Me.TextBox5.TabIndex = 46
        '
        'TextBox6
        '
        Me.TextBox6.Location = New System.Drawing.Point(31, 100)
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Size = New System.Drawing.Size(185, 20)
        Me.TextBox6.TabIndex = 45
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label13.Location = New System.Drawing.Point(8, 75)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(19, 16)
        Me.Label13.TabIndex = 44
        Me.Label13.Text = "3."
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox7
        '
        Me.TextBox7.Location = New System.Drawing.Point(222, 75)
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.Size = New System.Drawing.Size(145, 20)
        Me.TextBox7.TabIndex = 43
        '
        'TextBox8
        '
        Me.TextBox8.Location = New System.Drawing.Point(31, 75)
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.Size = New System.Drawing.Size(185, 20)
        Me.TextBox8.TabIndex = 42
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label14.Location = New System.Drawing.Point(8, 50)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(19, 16)
        Me.Label14.TabIndex = 41
        Me.Label14.Text = "2."
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox9
        '
        Me.TextBox9.Location = New System.Drawing.Point(222, 50)
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.Size = New System.Drawing.Size(145, 20)
        Me.TextBox9.TabIndex = 40
        '
        'TextBox10
        '
        Me.TextBox10.Location = New System.Drawing.Point(31, 50)
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.Size = New System.Drawing.Size(185, 20)
        Me.TextBox10.TabIndex = 39
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label15.Location = New System.Drawing.Point(8, 26)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(19, 16)
        Me.Label15.TabIndex = 38
        Me.Label15.Text = "1."
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox11
        '
        Me.TextBox11.Location = New System.Drawing.Point(222, 25)
        Me.TextBox11.Name = "TextBox11"
        Me.TextBox11.Size = New System.Drawing.Size(145, 20)
        Me.TextBox11.TabIndex = 37
        '
        'TextBox12
        '
        Me.TextBox12.Location = New System.Drawing.Point(31, 25)
        Me.TextBox12.Name = "TextBox12"
        Me.TextBox12.Size = New System.Drawing.Size(185, 20)
        Me.TextBox12.TabIndex = 36
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.Location = New System.Drawing.Point(22, 155)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(76, 17)
        Me.RadioButton1.TabIndex = 20
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.Text = "PBX Mode"
        Me.RadioButton1.UseVisualStyleBackColor = True
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.Location = New System.Drawing.Point(19, 7)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(96, 17)
        Me.RadioButton2.TabIndex = 19
        Me.RadioButton2.TabStop = True
        Me.RadioButton2.Text = "Personal Mode"
        Me.RadioButton2.UseVisualStyleBackColor = True
        '
        'CheckBox5
        '
        Me.CheckBox5.AutoSize = True
        Me.CheckBox5.Checked = True
        Me.CheckBox5.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox5.Location = New System.Drawing.Point(287, 337)
        Me.CheckBox5.Name = "CheckBox5"
        Me.CheckBox5.Size = New System.Drawing.Size(194, 17)
        Me.CheckBox5.TabIndex = 16
        Me.CheckBox5.Text = "I Use Symbian Based  Smart Phone"
        Me.CheckBox5.UseVisualStyleBackColor = True
        '
        'Label16
        '
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, CType((System.Drawing.FontStyle.Italic Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label16.Image = CType(resources.GetObject("Label16.Image"), System.Drawing.Image)
        Me.Label16.Location = New System.Drawing.Point(266, 9)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(213, 146)
        Me.Label16.TabIndex = 17
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.LinkLabel1)
        Me.TabPage4.Controls.Add(Me.LinkLabel2)
        Me.TabPage4.Controls.Add(Me.Label17)
        Me.TabPage4.Controls.Add(Me.TextBox13)
        Me.TabPage4.Controls.Add(Me.CheckBox6)
        Me.TabPage4.Controls.Add(Me.Panel3)
        Me.TabPage4.Controls.Add(Me.RadioButton3)
        Me.TabPage4.Controls.Add(Me.RadioButton4)
        Me.TabPage4.Controls.Add(Me.Label18)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(486, 361)
        Me.TabPage4.TabIndex = 2
        Me.TabPage4.Text = "Phone To Skype"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.LinkLabel1.Location = New System.Drawing.Point(322, 161)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(73, 13)
        Me.LinkLabel1.TabIndex = 14
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "Get Avaliable!"
        '
        'LinkLabel2
        '
        Me.LinkLabel2.AutoSize = True
        Me.LinkLabel2.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.LinkLabel2.Location = New System.Drawing.Point(194, 94)
        Me.LinkLabel2.Name = "LinkLabel2"
        Me.LinkLabel2.Size = New System.Drawing.Size(73, 13)
        Me.LinkLabel2.TabIndex = 13
        Me.LinkLabel2.TabStop = True
        Me.LinkLabel2.Text = "Get Avaliable!"
        Me.LinkLabel2.Visible = False
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Enabled = False
        Me.Label17.Location = New System.Drawing.Point(322, 296)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(134, 13)
        Me.Label17.TabIndex = 12
        Me.Label17.Text = "(Skype name to redirect to)"
        '
        'TextBox13
        '
        Me.TextBox13.Enabled = False
        Me.TextBox13.Location = New System.Drawing.Point(343, 273)
        Me.TextBox13.Name = "TextBox13"
        Me.TextBox13.Size = New System.Drawing.Size(131, 20)
        Me.TextBox13.TabIndex = 11
        '
        'CheckBox6
        '
        Me.CheckBox6.AutoSize = True
        Me.CheckBox6.Location = New System.Drawing.Point(325, 250)
        Me.CheckBox6.Name = "CheckBox6"
        Me.CheckBox6.Size = New System.Drawing.Size(103, 17)
        Me.CheckBox6.TabIndex = 10
        Me.CheckBox6.Text = "Redirect only to:"
        Me.CheckBox6.UseVisualStyleBackColor = True
        '
        'Panel3
        '
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.Button3)
        Me.Panel3.Controls.Add(Me.Button4)
        Me.Panel3.Controls.Add(Me.Button5)
        Me.Panel3.Controls.Add(Me.ListBox1)
        Me.Panel3.Location = New System.Drawing.Point(13, 138)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(277, 171)
        Me.Panel3.TabIndex = 9
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(204, 72)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(62, 21)
        Me.Button3.TabIndex = 3
        Me.Button3.Text = "Delete"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(204, 39)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(62, 21)
        Me.Button4.TabIndex = 2
        Me.Button4.Text = "Edit"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(204, 7)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(62, 21)
        Me.Button5.TabIndex = 1
        Me.Button5.Text = "Add"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'ListBox1
        '
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.Location = New System.Drawing.Point(3, 3)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(189, 160)
        Me.ListBox1.TabIndex = 0
        '
        'RadioButton3
        '
        Me.RadioButton3.AutoSize = True
        Me.RadioButton3.Checked = True
        Me.RadioButton3.Location = New System.Drawing.Point(13, 115)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Size = New System.Drawing.Size(137, 17)
        Me.RadioButton3.TabIndex = 8
        Me.RadioButton3.TabStop = True
        Me.RadioButton3.Text = "Receive calls only from:"
        Me.RadioButton3.UseVisualStyleBackColor = True
        '
        'RadioButton4
        '
        Me.RadioButton4.AutoSize = True
        Me.RadioButton4.Location = New System.Drawing.Point(13, 92)
        Me.RadioButton4.Name = "RadioButton4"
        Me.RadioButton4.Size = New System.Drawing.Size(165, 17)
        Me.RadioButton4.TabIndex = 7
        Me.RadioButton4.Text = "Receive calls from any phone"
        Me.RadioButton4.UseVisualStyleBackColor = True
        '
        'Label18
        '
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, CType((System.Drawing.FontStyle.Italic Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label18.Image = CType(resources.GetObject("Label18.Image"), System.Drawing.Image)
        Me.Label18.Location = New System.Drawing.Point(266, 9)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(213, 146)
        Me.Label18.TabIndex = 6
        '
        'pWeb
        '
        Me.pWeb.Controls.Add(Me.Label19)
        Me.pWeb.Location = New System.Drawing.Point(4, 22)
        Me.pWeb.Name = "pWeb"
        Me.pWeb.Padding = New System.Windows.Forms.Padding(3)
        Me.pWeb.Size = New System.Drawing.Size(486, 361)
        Me.pWeb.TabIndex = 4
        Me.pWeb.Text = "WEB Settings"
        Me.pWeb.UseVisualStyleBackColor = True
        '
        'Label19
        '
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, CType((System.Drawing.FontStyle.Italic Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label19.Image = CType(resources.GetObject("Label19.Image"), System.Drawing.Image)
        Me.Label19.Location = New System.Drawing.Point(267, 18)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(213, 146)
        Me.Label19.TabIndex = 19
        '
        'cbForceRegister
        '
        Me.cbForceRegister.AutoSize = True
        Me.cbForceRegister.Location = New System.Drawing.Point(354, 115)
        Me.cbForceRegister.Name = "cbForceRegister"
        Me.cbForceRegister.Size = New System.Drawing.Size(95, 17)
        Me.cbForceRegister.TabIndex = 165
        Me.cbForceRegister.Text = "Force Register"
        Me.cbForceRegister.UseVisualStyleBackColor = True
        '
        'frmSettings
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(510, 447)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnApply)
        Me.Controls.Add(Me.tabSettings)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmSettings"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Settings"
        CType(Me.epPIN, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.epPhone, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pPhoneToSkype.ResumeLayout(False)
        Me.pPhoneToSkype.PerformLayout()
        Me.panReceivePhoneList.ResumeLayout(False)
        Me.pSkypeToPhone.ResumeLayout(False)
        Me.pSkypeToPhone.PerformLayout()
        Me.panelPersonalMode.ResumeLayout(False)
        Me.panelPersonalMode.PerformLayout()
        Me.panelPBXMode.ResumeLayout(False)
        Me.panelPBXMode.PerformLayout()
        Me.pGSMSettings.ResumeLayout(False)
        Me.gbGSMSettings.ResumeLayout(False)
        Me.gbGSMSettings.PerformLayout()
        Me.bgAppSettings.ResumeLayout(False)
        Me.bgAppSettings.PerformLayout()
        Me.tabSettings.ResumeLayout(False)
        Me.tabRegSip.ResumeLayout(False)
        Me.gbLoginInfo.ResumeLayout(False)
        Me.gbLoginInfo.PerformLayout()
        Me.TabPage1.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.gbAdvancedSIPSettings.ResumeLayout(False)
        Me.gbAdvancedSIPSettings.PerformLayout()
        Me.gbNAT.ResumeLayout(False)
        Me.gbNAT.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.pWeb.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Private components As System.ComponentModel.IContainer
    Friend WithEvents lblPhoneToSkypeForwarding As System.Windows.Forms.Label
    Friend WithEvents tabRegSip As System.Windows.Forms.TabPage
    Friend WithEvents gbLoginInfo As System.Windows.Forms.GroupBox
    Friend WithEvents txtRegAuthID As System.Windows.Forms.TextBox
    Friend WithEvents lblRegAuthID As System.Windows.Forms.Label
    Friend WithEvents cbAutoRegister As System.Windows.Forms.CheckBox
    Friend WithEvents txtUserID As System.Windows.Forms.TextBox
    Friend WithEvents txtDisplayName As System.Windows.Forms.TextBox
    Friend WithEvents lblRegDomain As System.Windows.Forms.Label
    Friend WithEvents lblRegUserID As System.Windows.Forms.Label
    Friend WithEvents lblDisplayName As System.Windows.Forms.Label
    Friend WithEvents txtRegPassword As System.Windows.Forms.TextBox
    Friend WithEvents lblRegPassword As System.Windows.Forms.Label
    Friend WithEvents txtRegDomain As System.Windows.Forms.TextBox
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents gbNAT As System.Windows.Forms.GroupBox
    Friend WithEvents chbNATKeepAlive As System.Windows.Forms.CheckBox
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents CheckBox4 As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents TextBox9 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox10 As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents TextBox11 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox12 As System.Windows.Forms.TextBox
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents CheckBox5 As System.Windows.Forms.CheckBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel2 As System.Windows.Forms.LinkLabel
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents TextBox13 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox6 As System.Windows.Forms.CheckBox
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton4 As System.Windows.Forms.RadioButton
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents pWeb As System.Windows.Forms.TabPage
    Friend WithEvents Label19 As System.Windows.Forms.Label
End Class
