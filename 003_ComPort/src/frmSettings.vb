' Shows the program's settings in a dialog and writes the user's edits back to XML files. On load,
' the general, forwarding and receive-list controls come from a ProgramInits reader, and the SIP,
' network and audio controls come from registerXML.xml through LoadRegister, which also sets
' MainForm's Mic, Spk and ACodec. Apply writes registerXML.xml first, then checks the PIN and the
' PBX phones, then ApplyChanges writes setupsXML.xml and runs the receive-list and startup steps.
' The Enabled state of the Apply button is the form's unsaved-changes flag: handlers turn it on,
' Load and a successful apply turn it off, and OK and Cancel read it.
Imports System.Text.RegularExpressions
Imports System.Xml

Partial Public Class frmSettings
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' These controls are declared WithEvents so that Handles clauses in this class can bind to
    ''' their events.
    ''' </summary>
    Friend WithEvents lblSTUN As System.Windows.Forms.Label
    Friend WithEvents txtSTUN As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents chbUPnP As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents lblAudioOutput As System.Windows.Forms.Label
    Friend WithEvents lblAudioInput As System.Windows.Forms.Label
    Friend WithEvents cmbAudioOutput As System.Windows.Forms.ComboBox
    Friend WithEvents cmbAudioInput As System.Windows.Forms.ComboBox
    Friend WithEvents gbAdvancedSIPSettings As System.Windows.Forms.GroupBox
    Friend WithEvents lblRegInterval As System.Windows.Forms.Label
    Friend WithEvents txtRegInterval As System.Windows.Forms.TextBox
    Friend WithEvents lblProxy As System.Windows.Forms.Label
    Friend WithEvents txtProxy As System.Windows.Forms.TextBox
    Friend WithEvents lblMaxPort As System.Windows.Forms.Label
    Friend WithEvents txtMaxPort As System.Windows.Forms.TextBox
    Friend WithEvents lblMinPort As System.Windows.Forms.Label
    Friend WithEvents txtMinPort As System.Windows.Forms.TextBox
    Friend WithEvents lblSIPPort As System.Windows.Forms.Label
    Friend WithEvents txtSIPPort As System.Windows.Forms.TextBox
    Friend WithEvents lblAddress As System.Windows.Forms.Label
    Friend WithEvents txtAddress As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents chbDefaultCodecOnly As System.Windows.Forms.CheckBox
    Friend WithEvents lblAudioCodec As System.Windows.Forms.Label
    Friend WithEvents cmbAudioCodec As System.Windows.Forms.ComboBox
    Friend WithEvents cmbTerminateLineInterval As System.Windows.Forms.ComboBox
    Friend WithEvents lblTerminateLineInterval As System.Windows.Forms.Label
    Friend WithEvents chbAuthomaticLineTermination As System.Windows.Forms.CheckBox
    Friend WithEvents cbForceRegister As System.Windows.Forms.CheckBox

    ' ==================== Localization Procedure === frmSettings ======================
    '                      The procedure initializes localization
    ' ==================================================================================
    Private Sub InitLanguage()
        ' -----------------GENERAL-------------------
        Me.Text = lngSettings.Title
        ' Every caption is read from the lng* objects, so the form shows whatever language they
        ' hold when Load calls this.
        btnOK.Text = lngButtons.ButtonOK
        btnCancel.Text = lngButtons.ButtonCancel
        btnApply.Text = lngButtons.ButtonApply

        ' ---------------GENERAL PAGE---------------
        pGSMSettings.Text = lngSettings.GeneralTitle
        lblSIMCardPIN.Text = lngSettings.GeneralSIMPIN
        bgAppSettings.Text = lngSettings.GeneralAppSettingsTitle
        cbAutoStart.Text = lngSettings.GeneralAutoStart
        cbUpdates.Text = lngSettings.GeneralAutoUpdate
        chHibernate.Text = lngSettings.GeneralHibernate
        gbGSMSettings.Text = lngSettings.GeneralPhoneSettingsTitle
        lblSIMCardPIN.Text = lngSettings.GeneralSIMPIN

        ' ------------SKYPE TO PHONE----------------
        pSkypeToPhone.Text = lngSettings.SkypeToPhoneTitle
        lblForwardTo.Text = lngSettings.SkypeToPhoneForwardTo
        lblGSMNumberToForward.Text = lngSettings.SkypeToPhoneNumberToForward
        chbForewardDisable.Text = lngBoxes.Disable
        lblNumberOfRings.Text = lngSettings.SkypeToPhoneNumberOfRings
        lblTerminateLineInterval.Text = lngSettings.BusySignalTerminationInterval
        chbAuthomaticLineTermination.Text = lngSettings.BusySignalTerminationEnabled
        chbMyPhoneIsSmart.Text = lngSettings.SkypeToPhoneSmartPhone

        rbPersonalMode.Text = lngSettings.PersonalMode
        rbPBXMode.Text = lngSettings.PBXMode
        ' Both message buttons share one caption.
        btnPlusMessage.Text = lngSettings.SetMessage
        btnProMessage.Text = lngSettings.SetMessage
        lblPBXName.Text = lngSettings.Name
        lblPBXPhone.Text = lngSettings.Phone

        ' ---------PHONE TO SKYPE-------------------
        pPhoneToSkype.Text = lngSettings.PhoneToSkypeTitle
        rdRecieveAny.Text = lngSettings.PhoneToSkypeReceiveFromAny
        rdReceiveOnly.Text = lngSettings.PhoneToSkypeReceiveOnlyFrom

        btnAdd.Text = lngButtons.ButtonAdd
        btnEdit.Text = lngButtons.ButtonEdit
        btnDelete.Text = lngButtons.ButtonDelete

        'general
        lblMore.Text = lngSettings.PhoneToSkypeGetAvailable
        lblMoreAdd.Text = lngSettings.PhoneToSkypeGetAvailable

        chbRedirectOnlyTo.Text = lngSettings.PhoneToSkypeRedirectOnlyTo
        lblSkypeRedirect.Text = lngSettings.PhoneToSkypeNameToRedirect

    End Sub

    ' ==================== Function ====================================================
    '                      The procedure checks if SIM card PIN contains valid characters
    '                      PIN could be 4 8 digits length or empty
    ' ==================================================================================
    '# 
    '#    PARAMETERS: PIN
    '#
    '#    RETURNS:    Boolean        
    '#
    '# @describe:    Check if SIM card PIN contains a valid value
    '# @context:     private
    '# @lang:        VB.NET 2005
    '# @param:       PIN
    '# @return:      Boolean
    '# 
    '#
    Private Function IsPINVAlid(ByVal PIN As String) As Boolean

        ' An empty PIN is accepted. Otherwise the anchored pattern must match the whole text:
        ' "1234" and "12345678" pass, while "123", "12a4" and "123456789" fail.
        If PIN = "" Then
            Return True
        Else
            Dim regExp As New Regex("^[0-9]{4,8}$")
            Return regExp.IsMatch(PIN)
        End If

    End Function


    ''' <summary>
    ''' Each check or uncheck flips the text box's Enabled state instead of copying Checked. The two
    ''' stay in step only if they start in matching states.
    ''' </summary>
    Private Sub chbRedirectOnlyTo_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chbRedirectOnlyTo.CheckedChanged
        txtRedirectSipName.Enabled = Not txtRedirectSipName.Enabled
        ' Any change marks the form as having unsaved edits.
        btnApply.Enabled = True
    End Sub

    Private Sub rdRecieveAny_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdRecieveAny.Click

    End Sub

    ''' <summary>
    ''' CheckedChanged fires both when this radio button is checked and when it is unchecked. Each
    ''' switch between the two receive options therefore flips the phone-list panel once.
    ''' </summary>
    Private Sub rdRecieveAny_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdRecieveAny.CheckedChanged
        panReceivePhoneList.Enabled = Not panReceivePhoneList.Enabled
        btnApply.Enabled = True
    End Sub

    ''' <summary>
    ''' Builds seven entries. Index 0 is the direct-forward text, and indices 1 to 6 read "2 ..."
    ''' through "7 ..." followed by the rings word.
    ''' </summary>
    Private Sub InitNumberOfRings()
        cbNumberOfRings.Items.Clear()
        cbNumberOfRings.Items.Add(lngSettings.SkypeToPhoneDirectForward)
        For i As Integer = 2 To 7
            cbNumberOfRings.Items.Add(i.ToString & " " & lngSettings.SkypeToPhoneRings)
        Next
    End Sub

    Private Sub SetNumberOfRings(ByVal n As Integer)
        ' A count n selects index n - 1. For example, 1 selects direct forward and 3 selects the
        ' "3" entry at index 2. ApplyChanges writes SelectedIndex + 1 back, so the two stay
        ' inverse. The list must already be filled, and n must lie between 1 and 7.
        cbNumberOfRings.SelectedIndex = n - 1

    End Sub

    ' ==================== Event Procedure ============================================
    '                      The procedure loads the current settings into the form
    ' ==================================================================================

    Private Sub frmSettings_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Index into receiveList for the fill loop further down.
        Dim i As Integer = 0
        ' Initialize language    
        Call InitLanguage()

        'Initialize for reading setups XML
        setups = New ProgramInits

        'Read setups file    
        setups.setupsRead()
        ' The SIP, network and audio boxes show registerXML.xml, so a cancelled edit is gone.
        LoadRegister()

        ' General page 
        txtSIMPIN.Text = setups.Setups.SIMPIN
        cbAutoStart.Checked = setups.Setups.AutoStart
        chHibernate.Checked = setups.Setups.Hibernate
        cbUpdates.Checked = setups.Setups.AutoUpdate

        ' SkypeToPhone 
        rbPersonalMode.Checked = setups.Setups.PersonalMode
        rbPBXMode.Checked = setups.Setups.PBXMode
        
        ' The items must exist before SetNumberOfRings selects one by index.
        InitNumberOfRings()

        SetNumberOfRings(setups.Setups.RingsBeforeRedirect)
       
        txtForewardPhone.Text = setups.Setups.RedirectNumber
        chbForewardDisable.Checked = setups.Setups.SipToPhoneDisable
        chbMyPhoneIsSmart.Checked = setups.Setups.MyPhoneIsSmartPhone

        ' LoadRegister, run just above, has set these MainForm values and added each one to its
        ' combo's items if it was missing.
        cmbAudioInput.Text = MainForm.Mic
        cmbAudioOutput.Text = MainForm.Spk
        cmbAudioCodec.Text = MainForm.ACodec

        ' PhoneToSkype 
        rdRecieveAny.Checked = setups.Setups.recieveCallsFromAny
        ' The two radio buttons get opposite values, so exactly one starts checked.
        rdReceiveOnly.Checked = Not setups.Setups.recieveCallsFromAny

        lblMoreAdd.Visible = False

        ' Fill in the receive list
        lstReceivePhonesList.Items.Clear()

        ' Walks receiveList until the first entry equal to Nothing, and entries after that one are
        ' not listed. In VB an empty string also compares equal to Nothing, so an empty entry ends
        ' the walk too.
        Do While setups.Setups.receiveList(i) <> Nothing
            lstReceivePhonesList.Items.Add(setups.Setups.receiveList(i))
            i = i + 1
        Loop

        ' Clears the error marks left by an earlier validation before the PBX fields are refilled.
        ClearAllPBXErrors()

        ' Initialize PBX fields
        InitPBXFields()

        ' Setting Checked here can raise CheckedChanged, which toggles the text box and enables
        ' Apply. The next lines run after it so the loaded state has nothing pending.
        chbRedirectOnlyTo.Checked = setups.Setups.RedirectonlytoSip
        txtRedirectSipName.Text = setups.Setups.redirectSipName
        ' A freshly loaded form has no unsaved edits, even though the assignments above may have
        ' fired change handlers.
        btnApply.Enabled = False
    End Sub

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Only when edits are pending, the three receive-list collections are emptied so that this
        ' session's list edits are dropped.
        If btnApply.Enabled Then
            ReceiveList.Clear()
            DeletedReceiveList.Clear()
            EditedReceiveList.Clear()
        End If
        Me.Close()
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' OK applies the unapplied edits as Apply does, and stays open while Apply's PIN or PBX
        ' check, or a failed save, keeps Apply enabled.
        If btnApply.Enabled Then
            ' Calls the Apply handler directly, so OK follows exactly the same validation and save
            ' path.
            btnApply_Click(sender, e)
            If btnApply.Enabled Then Exit Sub
        End If
        Me.Close()
    End Sub

    Private Sub btnApply_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnApply.Click

        ' The SIP, network and audio values are saved before the PIN and PBX checks further down,
        ' so they reach registerXML.xml even when those checks stop the rest of the apply.
        SaveRegister()
        'updating values after saving;)
        LoadRegister()


        ' ------------------- APPLY CHANGES -------------------------
        If Not IsPINVAlid(txtSIMPIN.Text) Then
            ' The error provider marks the PIN box. Exiting here leaves Apply enabled, which keeps
            ' OK from closing the form.
            epPIN.SetError(txtSIMPIN, lngInformation.InvalidPIN)
            Exit Sub
        Else
            ' An empty message removes the error mark.
            epPIN.SetError(txtSIMPIN, "")
        End If


        ' PBX phones are checked only while the PBX panel is enabled. Otherwise they are ignored.
        If (panelPBXMode.Enabled) AndAlso (Not ValidatePBXPhones()) Then
            btnApply.Enabled = True
            Exit Sub
        End If
        ' The settings are saved in XML file located in XMLs\setupsXML.xml
        
        ClearAllPBXErrors()
        ' Set before the save, whose failure turns Apply on again.
        btnApply.Enabled = False
        ' ApplyChanges turns Apply back on if the setups file cannot be loaded or saved.
        ApplyChanges()
    End Sub

    ''' <summary>
    ''' Writes the SIP, network and audio values of the dialog to registerXML.xml.
    ''' </summary>
    Private Sub SaveRegister()
        ' Any failure is caught and shown, such as a missing file, an absent node
        ' (SelectSingleNode then returns Nothing) or a write error. Because Save comes last,
        ' nothing is written unless every node was found.
        Try
            Dim doc As XmlDocument = New XmlDocument()
            ' The path is built from the process's current directory, so the file is found only
            ' when the program runs with that directory set to the folder holding XMLs.
            doc.Load(Environment.CurrentDirectory & "\XMLs\registerXML.xml")
            'setting name values for particular proffile
            doc.SelectSingleNode("Root/DisplayName").InnerText = txtDisplayName.Text
            doc.SelectSingleNode("Root/UserID").InnerText = txtUserID.Text
            doc.SelectSingleNode("Root/RegDomain").InnerText = txtRegDomain.Text
            doc.SelectSingleNode("Root/RegAuthID").InnerText = txtRegAuthID.Text
            doc.SelectSingleNode("Root/RegPassword").InnerText = txtRegPassword.Text
            doc.SelectSingleNode("Root/RegInterval").InnerText = txtRegInterval.Text
            doc.SelectSingleNode("Root/Proxy").InnerText = txtProxy.Text
            doc.SelectSingleNode("Root/Address").InnerText = txtAddress.Text
            doc.SelectSingleNode("Root/SipPort").InnerText = txtSIPPort.Text
            doc.SelectSingleNode("Root/MinPort").InnerText = txtMinPort.Text
            doc.SelectSingleNode("Root/MaxPort").InnerText = txtMaxPort.Text
            ' Assigning a Boolean to InnerText converts it to "True" or "False", which
            ' LoadRegister turns back with CBool.
            doc.SelectSingleNode("Root/NatKeepAlive").InnerText = chbNATKeepAlive.Checked
            doc.SelectSingleNode("Root/UPnP").InnerText = chbUPnP.Checked
            doc.SelectSingleNode("Root/STUN").InnerText = txtSTUN.Text
            doc.SelectSingleNode("Root/AudioIn").InnerText = cmbAudioInput.Text
            doc.SelectSingleNode("Root/AudioOut").InnerText = cmbAudioOutput.Text
            doc.SelectSingleNode("Root/ACodec").InnerText = cmbAudioCodec.Text
            doc.SelectSingleNode("Root/BusySignalTerminationInterval").InnerText = cmbTerminateLineInterval.Text
            doc.SelectSingleNode("Root/BusySignalTerminationEnabled").InnerText = chbAuthomaticLineTermination.Checked
            doc.SelectSingleNode("Root/AutoRegister").InnerText = cbAutoRegister.Checked
            doc.SelectSingleNode("Root/ForceRegister").InnerText = cbForceRegister.Checked
            doc.SelectSingleNode("Root/DefaultCodecOnly").InnerText = chbDefaultCodecOnly.Checked


            'save file in XML folder
            doc.Save(Environment.CurrentDirectory & "\XMLs\registerXML.xml")

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Reads registerXML.xml into MainForm's audio choices and this form's SIP boxes. It runs at the
    ''' program's start, each time the dialog opens and after each save.
    ''' </summary>
    Public Sub LoadRegister()
        ' A failure part-way leaves the fields assigned before it in place and shows the exception
        ' message.
        Try
            ' The saved file is re-read so that MainForm and the form show what is actually on
            ' disk. If a save failed, this shows the earlier contents.
            Dim doc As XmlDocument = New XmlDocument()
            doc.Load(Environment.CurrentDirectory & "\XMLs\registerXML.xml")
            MainForm.Spk = doc.SelectSingleNode("Root/AudioOut").InnerText
            MainForm.Mic = doc.SelectSingleNode("Root/AudioIn").InnerText
            MainForm.ACodec = doc.SelectSingleNode("Root/ACodec").InnerText
            ' An empty stored codec falls back to "G.711a", which LoadRegister then adds to the
            ' codec list like any other value.
            If MainForm.ACodec = "" Then MainForm.ACodec = "G.711a"

                With Me
                    .txtDisplayName.Text = doc.SelectSingleNode("Root/DisplayName").InnerText
                    .txtUserID.Text = doc.SelectSingleNode("Root/UserID").InnerText
                    .txtRegDomain.Text = doc.SelectSingleNode("Root/RegDomain").InnerText
                    .txtRegAuthID.Text = doc.SelectSingleNode("Root/RegAuthID").InnerText
                    .txtRegPassword.Text = doc.SelectSingleNode("Root/RegPassword").InnerText
                    .txtRegInterval.Text = doc.SelectSingleNode("Root/RegInterval").InnerText
                    .txtProxy.Text = doc.SelectSingleNode("Root/Proxy").InnerText
                    .txtAddress.Text = doc.SelectSingleNode("Root/Address").InnerText
                    .txtSIPPort.Text = doc.SelectSingleNode("Root/SipPort").InnerText
                    .txtMinPort.Text = doc.SelectSingleNode("Root/MinPort").InnerText
                    .txtMaxPort.Text = doc.SelectSingleNode("Root/MaxPort").InnerText
                    ' CBool accepts "True" or "False". Empty or other text throws, which skips all
                    ' the remaining fields through the Catch.
                    .chbNATKeepAlive.Checked = CBool(doc.SelectSingleNode("Root/NatKeepAlive").InnerText)
                    .chbUPnP.Checked = CBool(doc.SelectSingleNode("Root/UPnP").InnerText)
                    .chbDefaultCodecOnly.Checked = CBool(doc.SelectSingleNode("Root/DefaultCodecOnly").InnerText)
                    .txtSTUN.Text = doc.SelectSingleNode("Root/STUN").InnerText
                    ' Adding a stored value that is not yet in the list lets the combo show it as
                    ' a selectable entry. The Contains check stops repeated loads from adding
                    ' duplicates.
                    If Not .cmbAudioInput.Items.Contains(MainForm.Mic) Then .cmbAudioInput.Items.Add(MainForm.Mic)
                    If Not .cmbAudioOutput.Items.Contains(MainForm.Spk) Then .cmbAudioOutput.Items.Add(MainForm.Spk)
                    If Not .cmbAudioCodec.Items.Contains(MainForm.ACodec) Then .cmbAudioCodec.Items.Add(MainForm.ACodec)
                    .cbAutoRegister.Checked = CBool(doc.SelectSingleNode("Root/AutoRegister").InnerText)
                    .cbForceRegister.Checked = CBool(doc.SelectSingleNode("Root/ForceRegister").InnerText)

                End With

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ' ==================== Event Procedure ============================================
    '                      The procedure saves /updates all settings 
    ' ==================================================================================

    Private Sub ApplyChanges()
        ' Loop variable for the Setups nodes matched by the XPath query below.
        Dim node As XmlNode
        Try
            ' A missing or malformed file ends at the NoDatabase message below.
            setupsXml.Load(Environment.CurrentDirectory & "\XMLs\setupsXML.xml")
            receiveListsXml.Load(Environment.CurrentDirectory & "\XMLs\receiveListsXML.xml")

            ' Selects every Setups element whose UserID child is '1', and each one gets the same
            ' values. If none match, the file is still saved unchanged.
            For Each node In setupsXml.SelectNodes("Root/Setups[UserID='1']")

                'update setups table
                node.SelectSingleNode("SIMPIN").InnerText = txtSIMPIN.Text
                node.SelectSingleNode("RedirectNumber").InnerText = txtForewardPhone.Text
                node.SelectSingleNode("RedirectSipName").InnerText = txtRedirectSipName.Text
                ' RemotePassword is copied from the loaded setups rather than from a control, so
                ' it keeps its stored value.
                node.SelectSingleNode("RemotePassword").InnerText = setups.Setups.RemotePassword
                ' The inverse of SetNumberOfRings: index 2 stores 3 rings. No selection (index -1)
                ' stores 0.
                node.SelectSingleNode("RingsBeforeRedirect").InnerText = cbNumberOfRings.SelectedIndex + 1
                ' Boolean.ToString writes "True" or "False".
                node.SelectSingleNode("ReceiveCallsFromAny").InnerText = rdRecieveAny.Checked.ToString
                node.SelectSingleNode("PersonalMode").InnerText = rbPersonalMode.Checked.ToString
                node.SelectSingleNode("AutoStart").InnerText = cbAutoStart.Checked.ToString
                node.SelectSingleNode("AutoUpdate").InnerText = cbUpdates.Checked.ToString
                node.SelectSingleNode("Hibernate").InnerText = chHibernate.Checked.ToString
                node.SelectSingleNode("RedirectOnlyToSip").InnerText = chbRedirectOnlyTo.Checked.ToString
                node.SelectSingleNode("MyPhoneIsSmart").InnerText = chbMyPhoneIsSmart.Checked.ToString
                node.SelectSingleNode("SipToPhoneDisable").InnerText = chbForewardDisable.Checked.ToString

            Next

            setupsXml.Save(Environment.CurrentDirectory & "\XMLs\setupsXML.xml")

        Catch ex As Exception

            ' Apply is re-enabled so that OK stays open and the user can try again.
            MessageBox.Show(lngErrors.NoDatabase, lngErrors.ErrorTitle, MessageBoxButtons.OK, MessageBoxIcon.Error)
            btnApply.Enabled = True

        End Try

        '------EDIT RecieveList-------
        ApplyReceiveList()

        ' The receive-list steps and the startup step run whether or not the setups file was
        ' saved.
        ApplyEditedReceiveList()

        ApplyDeletedReceiveList()

        ' Each apply sets the startup entry to match the auto-start box, adding it or removing it.
        ApplyStartWithWindows()

    End Sub

    Public Sub ApplyStartWithWindows()
        ' Checked adds the program to startup, unchecked removes it.
        If cbAutoStart.Checked = True Then
            StartFromStartUp()
        Else
            RemoveFromStartUp()
        End If
    End Sub

    ''' <summary>
    ''' Escapes the five XML special characters for use inside markup text.
    ''' </summary>
    Private Function ReplaceEscapeSymbols(ByVal str As String) As String
        ' The ampersand must be replaced first. Otherwise the entities added below would be
        ' escaped again, and "a<b" would become "a&amp;lt;b" instead of "a&lt;b".
        str = str.Replace("&", "&amp;")
        str = str.Replace("<", "&lt;")
        str = str.Replace(">", "&gt;")
        ' The double-quote character becomes &quot; and the single quote below becomes &apos;.
        str = str.Replace(ControlChars.Quote, "&quot;")
        str = str.Replace("'", "&apos;")
        Return str
    End Function

End Class
