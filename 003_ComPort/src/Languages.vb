''' <summary>
''' Loads user-interface texts from an XML language catalogue and applies the language chosen in a
''' separate settings XML file. InitLanguages loads the catalogue, adds one Languages menu entry per
''' language with its ID string in Tag, and then calls LoadLanguage. LoadLanguage reads the current
''' ID from the settings file, marks the matching entry, and hands that language's node to
''' ChangeComponentsNames. ChangeComponentsNames writes captions into several forms and fills the
''' public lng* structures that other code reads for messages. A menu click goes through
''' LanguageClick, which saves the new ID with ChangeCurrentLanguage before reloading, so
''' InitLanguages must run before any of the other calls.
''' </summary>
Module Languages

    ''' <summary>
    ''' Loaded only in InitLanguages; LoadLanguage reuses this in-memory copy, so edits to the
    ''' catalogue file after start are not seen.
    ''' </summary>
    Private langXml As New Xml.XmlDocument
    ''' <summary>
    ''' Reloaded on every GetCurrentLanguage. ChangeCurrentLanguage edits and saves this copy, so it
    ''' depends on a load having happened first.
    ''' </summary>
    Private setupsXml As New Xml.XmlDocument
    ''' <summary>
    ''' Captured once, when the module is first used, from the process working directory; later
    ''' directory changes do not move the XML paths.
    ''' </summary>
    Private MyPath As String = System.Environment.CurrentDirectory
    ''' <summary>
    ''' Stays 0 until a successful read, and keeps its previous value when a later read fails. It is
    ''' compared with menu Tags that hold strings.
    ''' </summary>
    Private CurrentLanguageID As Integer

    ''' <summary>
    ''' These structures hold Nothing until ChangeComponentsNames reaches their assignments, and
    ''' they are replaced as a whole set on each successful language load.
    ''' </summary>
    Public lngButtons As ButtonsLanguages
    Public lngBoxes As BoxesLanguage
    Public lngSettings As SettingLanguage
    ''' <summary>
    ''' The add and edit dialogs share one structure type, filled from different elements.
    ''' </summary>
    Public lngPhoneAdd As PhoneAddEditLanguage
    Public lngPhoneEdit As PhoneAddEditLanguage
    Public lngAutoSave As AutoSaveLanguage
    ''' <summary>
    ''' The PIN and PUK prompts share one structure type, filled from different elements.
    ''' </summary>
    Public lngPinEnter As PINPUKEnterLanguage
    Public lngPUKEnter As PINPUKEnterLanguage
    Public lngPinChange As PINChangeLanguage
    Public lngTrayMessages As TrayMessagesLanguage
    Public lngErrors As ErrorsLanguage
    Public lngWarnings As WarningsLanguage
    Public lngInformation As InformationLanguage

    Public Structure ButtonsLanguages
        Public ButtonOK As String
        Public ButtonCancel As String
        Public ButtonApply As String
        Public ButtonAdd As String
        Public ButtonEdit As String
        Public ButtonDelete As String
    End Structure

    Public Structure BoxesLanguage
        Public Enable As String
        Public Disable As String
    End Structure

    ''' <summary>
    ''' SkypeToPhoneRings is also used as the suffix after a ring count in MainForm's redirect menu
    ''' and status label.
    ''' </summary>
    Public Structure SettingLanguage
        Public Title As String
        Public GeneralTitle As String
        Public GeneralAppSettingsTitle As String
        Public GeneralAutoStart As String
        Public GeneralAutoUpdate As String
        Public GeneralHibernate As String
        Public GeneralPhoneSettingsTitle As String
        Public GeneralSIMPIN As String
        Public SkypeToPhoneTitle As String
        Public SkypeToPhoneForwardTo As String
        Public SkypeToPhoneNumberToForward As String
        Public SkypeToPhoneNumberOfRings As String
        Public SkypeToPhoneRings As String
        Public BusySignalTerminationInterval As String
        Public BusySignalTerminationEnabled As String
        Public SkypeToPhoneDirectForward As String
        Public SkypeToPhoneSmartPhone As String
        Public PBXMode As String
        Public PersonalMode As String
        Public SetMessage As String
        Public Name As String
        Public Phone As String
        Public PhoneToSkypeTitle As String
        Public PhoneToSkypeReceiveFromAny As String
        Public PhoneToSkypeReceiveOnlyFrom As String
        Public PhoneToSkypeGetAvailable As String
        Public PhoneToSkypeRedirectOnlyTo As String
        Public PhoneToSkypeNameToRedirect As String
    End Structure

    Public Structure PhoneAddEditLanguage
        Public Title As String
        Public Message As String
    End Structure

    Public Structure AutoSaveLanguage
        Public Title As String
        Public GroupTitle As String
        Public Day As String
        Public Week As String
        Public Month As String
    End Structure

    Public Structure PINPUKEnterLanguage
        Public Title As String
        Public Message As String
    End Structure

    Public Structure PINChangeLanguage
        Public Title As String
        Public PINNewMessage As String
        Public PINConfirmMessage As String
    End Structure

    Public Structure TrayMessagesLanguage
        Public TextConnected As String
        Public TextNoModem As String
        Public TextNoNetwork As String
        Public TextNoSIM As String
        Public BalloonTitleInfo As String
        Public BalloonTitleWarning As String
        Public BalloonTextConnected As String
        Public BalloonTextNoModem As String
        Public BalloonTextNoNetwork As String
        Public BalloonTextNoSIM As String
    End Structure

    Public Structure WarningsLanguage
        Public WarningTitle As String
    End Structure

    Public Structure ErrorsLanguage
        Public ErrorTitle As String
        Public NoDatabase As String
        Public NoSkype As String
        Public SkypeNotLogged As String
        Public StartError As String
        Public SavingLogError As String
        Public LoadingLogError As String
        Public ExportingContactsError As String
        Public PhoneAddError As String
        Public PhoneEditError As String
        Public PhoneDeleteError As String
    End Structure

    Public Structure InformationLanguage
        Public InformationTitle As String
        Public NoPhoneSelected As String
        Public InvalidPhone As String
        Public InvalidPIN As String
        Public InvalidPUK As String
        Public PinsNotEqual As String
        Public ConfirmDeleteContact As String
        Public ConfimDeleteConatctTitle As String
        Public RegisterSuccess As String
        Public RegisterFail As String
        Public UnregisterSuccess As String
        Public UnregisterFail As String
        Public RegFailConProblem As String
        Public RegFailAuthorizProblem As String
        Public RegFailTimeoutProblem As String
        Public UnregFailConProblem As String
        Public UnregFailAuthorizProblem As String
        Public UnregFailTimeoutProblem As String
    End Structure

    ''' <summary>
    ''' A missing Language node makes SelectSingleNode return Nothing, and a non-numeric text makes
    ''' CInt throw; both are caught, so the shown message is the only sign and CurrentLanguageID
    ''' keeps its old value.
    ''' </summary>
    Private Sub GetCurrentLanguage()
        ' Loaded outside the Try, so a missing or malformed settings file throws to the caller.
        ' Read from MyPath, where ChangeCurrentLanguage saves it.
        setupsXml.Load(MyPath & "\XMLs\setupsXML.xml")
        Try
            ' CInt goes through a numeric conversion and rounds, so a stored "2.6" selects
            ' language 3; Integer.Parse in LanguageClick would reject that same text.
            CurrentLanguageID = CInt(setupsXml.SelectSingleNode("Root/Setups/Language").InnerText)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' The catalogue load sits outside the Try, so a missing or malformed file throws to the
    ''' caller. Calling this twice adds a second set of menu entries and handlers.
    ''' </summary>
    Public Sub InitLanguages()
        langXml.Load(MyPath & "\XMLs\languagesXML.xml")
        Try
            For Each langNode As System.Xml.XmlNode In langXml.SelectNodes("Root/Language")
                ' Add(String) returns the new item as a ToolStripItem; the cast is needed to reach
                ' CheckOnClick. A language without a LangName or ID element throws here, and the
                ' languages after it get no menu entry.
                With CType(MainForm.LanguagesToolStripMenuItem.DropDownItems.Add(langNode.SelectSingleNode("LangName").InnerText), ToolStripMenuItem)
                    ' The ID is kept as a string; LoadLanguage and LanguageClick convert it when
                    ' they compare or parse it.
                    .Tag = langNode.SelectSingleNode("ID").InnerText
                    AddHandler .Click, AddressOf LanguageClick
                    ' LanguageClick sets Checked itself, so the state toggled by CheckOnClick does
                    ' not decide the final mark.
                    .CheckOnClick = True
                End With
            Next
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        ' Runs even when building the menu failed, so the texts can still be applied with a
        ' partial or empty menu.
        LoadLanguage()
    End Sub

    ''' <summary>
    ''' This loop only sets a mark and never clears one. At startup no entry is marked yet, and on a
    ''' change LanguageClick clears the marks first.
    ''' </summary>
    Public Sub LoadLanguage()
        GetCurrentLanguage()
        For Each currentMenu As ToolStripMenuItem In MainForm.LanguagesToolStripMenuItem.DropDownItems
            ' Tag is an Object holding a string, so VB compares it with the integer numerically: a
            ' Tag of "02" matches ID 2. A non-numeric Tag throws here, outside the Try. The
            ' matching entry is disabled so the active language cannot be picked again.
            If currentMenu.Tag = CurrentLanguageID Then
                currentMenu.Checked = True
                currentMenu.Enabled = False
                Exit For
            End If
        Next

        Try
            ' One missing element in the chosen language stops ChangeComponentsNames at that point
            ' and shows the error. Captions set before it show the new language; later ones keep
            ' the previous texts. Every entry whose ID matches is applied, so with duplicate IDs
            ' the last one wins.
            For Each langNode As System.Xml.XmlNode In langXml.SelectNodes("Root/Language")
                ' A non-numeric ID throws and is caught below, so no language after that node is
                ' checked or applied.
                If CInt(langNode.SelectSingleNode("ID").InnerText) = CurrentLanguageID Then
                    ChangeComponentsNames(langNode)
                End If
            Next

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' The node is only read, never reassigned. Referencing frmSettings, PopupForm, frmAddContact
    ''' and frmCommercial through their default instances creates those forms if they do not exist
    ''' yet. The order counts: the lng structures are filled before SetTrayText and before the ring
    ''' menu section at the end, which both read them.
    ''' </summary>
    Private Sub ChangeComponentsNames(ByRef nodeLang As System.Xml.XmlNode)

        With MainForm
            ' Each lookup is a child name relative to this language node. A missing element
            ' returns Nothing and throws at InnerText.
            .tabContacts.Text = nodeLang.SelectSingleNode("Contacts").InnerText
            .tabDirectDial.Text = nodeLang.SelectSingleNode("DirectDial").InnerText
            .tabLog.Text = nodeLang.SelectSingleNode("History").InnerText
            .tabPageCall.Text = nodeLang.SelectSingleNode("ActiveCallTabTitle").InnerText
            .btnLoadLog.Text = nodeLang.SelectSingleNode("HLoad").InnerText
            .btnSaveLog.Text = nodeLang.SelectSingleNode("HSave").InnerText
            .btnAutoSaveLog.Text = nodeLang.SelectSingleNode("HAutoSave").InnerText
            .btnClear.Text = nodeLang.SelectSingleNode("HClear").InnerText

            .FileToolStripMenuItem.Text = nodeLang.SelectSingleNode("File").InnerText
            .ExitToolStripMenuItem.Text = nodeLang.SelectSingleNode("FExit").InnerText
            .RegisterToolStripMenuItem.Text = nodeLang.SelectSingleNode("FRegister").InnerText
            .DisconnectToolStripMenuItem.Text = nodeLang.SelectSingleNode("FDisconnect").InnerText

            .ContactsToolStripMenuItem.Text = nodeLang.SelectSingleNode("MenuContacts").InnerText
            .AddContactToolStripMenuItem.Text = nodeLang.SelectSingleNode("MenuContactsAdd").InnerText

            .lblDirectDial.Text = nodeLang.SelectSingleNode("LblDirectDial").InnerText

            ' The status label is set to the disconnected text on every language load, whatever
            ' the current registration state.
            .lblSipStatus.Text = nodeLang.SelectSingleNode("LblSipStatusDisconnected").InnerText
            .OnlineToolStripMenuItem.Text = nodeLang.SelectSingleNode("LblSipStatusRegister").InnerText
            ' The offline menu entry reuses the same element as the disconnected status label.
            .OfflineToolStripMenuItem.Text = nodeLang.SelectSingleNode("LblSipStatusDisconnected").InnerText

            .SettingsToolStripMenuItem.Text = nodeLang.SelectSingleNode("Settings").InnerText
            .SettingsToolStripMenuItem1.Text = nodeLang.SelectSingleNode("PopupSettings").InnerText
            .WizardToolStripMenuItem.Text = nodeLang.SelectSingleNode("SettingsWizard").InnerText
        End With

        With frmSettings

            .lblRegUserID.Text = nodeLang.SelectSingleNode("RUserName").InnerText
            .lblRegPassword.Text = nodeLang.SelectSingleNode("RPassword").InnerText
            .lblDisplayName.Text = nodeLang.SelectSingleNode("RIdentityDisplay").InnerText
            .lblRegDomain.Text = nodeLang.SelectSingleNode("RIdentityAddress").InnerText

            .lblAudioInput.Text = nodeLang.SelectSingleNode("RAudioInput").InnerText
            .lblAudioOutput.Text = nodeLang.SelectSingleNode("RAudioOutput").InnerText

            .cbAutoRegister.Text = nodeLang.SelectSingleNode("RAutoRegister").InnerText

        End With

        PopupForm.Text = nodeLang.SelectSingleNode("PopupFormTitle").InnerText

        With MainForm
            ' Context menu entries are reached by position. Index 2 here, and indexes 2 and 4 in
            ' ContextMenuCalls, are left alone, so inserting or reordering entries in the designer
            ' shifts which entry gets which text.
            .ContextMenuContacts.Items(0).Text = nodeLang.SelectSingleNode("ContextMenuStartCall").InnerText
            .ContextMenuContacts.Items(1).Text = nodeLang.SelectSingleNode("ContextMenuEndCall").InnerText
            .ContextMenuContacts.Items(3).Text = nodeLang.SelectSingleNode("ContextMenuRemoveContact").InnerText
            .ContextMenuContacts.Items(4).Text = nodeLang.SelectSingleNode("ContextMenuEditContact").InnerText
            ' The add-contact entry reuses the MenuContactsAdd element from the main Contacts
            ' menu.
            .ContextMenuContacts.Items(5).Text = nodeLang.SelectSingleNode("MenuContactsAdd").InnerText

            .ContextMenuCalls.Items(0).Text = nodeLang.SelectSingleNode("ContextMenuCallsStartCall").InnerText
            .ContextMenuCalls.Items(1).Text = nodeLang.SelectSingleNode("ContextMenuCallsEndCall").InnerText
            .ContextMenuCalls.Items(3).Text = nodeLang.SelectSingleNode("ContextMenuCallsAddContact").InnerText
            .ContextMenuCalls.Items(5).Text = nodeLang.SelectSingleNode("ContextMenuCallsClearHistory").InnerText
        End With

        ' These button and box captions are only stored here; other code applies them when it
        ' builds its controls.
        lngButtons.ButtonOK = nodeLang.SelectSingleNode("ButtonOK").InnerText
        lngButtons.ButtonApply = nodeLang.SelectSingleNode("ButtonApply").InnerText
        lngButtons.ButtonCancel = nodeLang.SelectSingleNode("ButtonCancel").InnerText
        lngButtons.ButtonAdd = nodeLang.SelectSingleNode("ButtonAdd").InnerText
        lngButtons.ButtonEdit = nodeLang.SelectSingleNode("ButtonEdit").InnerText
        lngButtons.ButtonDelete = nodeLang.SelectSingleNode("ButtonDelete").InnerText

        lngBoxes.Disable = nodeLang.SelectSingleNode("BoxDisable").InnerText
        lngBoxes.Enable = nodeLang.SelectSingleNode("BoxEnable").InnerText

        With frmAddContact
            ' Two titles are stored on the form as values rather than set as its caption, so one
            ' form can serve both adding and editing.
            .frmAddTitle = nodeLang.SelectSingleNode("ContactsAddTitle").InnerText
            .frmEditTitle = nodeLang.SelectSingleNode("ContactsEditTitle").InnerText

            .lblName.Text = nodeLang.SelectSingleNode("CLblName").InnerText
            .lblFirstName.Text = nodeLang.SelectSingleNode("CLblFirstName").InnerText
            .lblLastName.Text = nodeLang.SelectSingleNode("CLblLastName").InnerText
            .lblDispalyName.Text = nodeLang.SelectSingleNode("CLblDisplayName").InnerText
            .lblIdAddress.Text = nodeLang.SelectSingleNode("CLblIdentityAddress").InnerText
            .lblSpeedDial.Text = nodeLang.SelectSingleNode("CLblSpeedDial").InnerText

            .btnOk.Text = nodeLang.SelectSingleNode("CBtnOk").InnerText
            .btnCancel.Text = nodeLang.SelectSingleNode("CBtnCancel").InnerText

            .gbContactData.Text = nodeLang.SelectSingleNode("CGbContactData").InnerText
        End With

        ' The settings title reuses the PopupSettings element, the same text as the tray menu
        ' entry.
        lngSettings.Title = nodeLang.SelectSingleNode("PopupSettings").InnerText
        lngSettings.GeneralTitle = nodeLang.SelectSingleNode("SGeneral").InnerText
        lngSettings.GeneralAppSettingsTitle = nodeLang.SelectSingleNode("SGeneralAppSettings").InnerText
        lngSettings.GeneralAutoStart = nodeLang.SelectSingleNode("SGeneralAutoStart").InnerText
        lngSettings.GeneralAutoUpdate = nodeLang.SelectSingleNode("SGeneralAutoUpdates").InnerText
        lngSettings.GeneralHibernate = nodeLang.SelectSingleNode("SGeneralHibernate").InnerText
        lngSettings.GeneralPhoneSettingsTitle = nodeLang.SelectSingleNode("SGeneralPhoneSettings").InnerText
        lngSettings.GeneralSIMPIN = nodeLang.SelectSingleNode("SGeneralSIMPin").InnerText

        lngSettings.SkypeToPhoneTitle = nodeLang.SelectSingleNode("SSkypeToPhone").InnerText
        lngSettings.SkypeToPhoneForwardTo = nodeLang.SelectSingleNode("SS2PForwardTo").InnerText
        lngSettings.SkypeToPhoneNumberToForward = nodeLang.SelectSingleNode("SSkypeToPhoneForward").InnerText
        lngSettings.SkypeToPhoneNumberOfRings = nodeLang.SelectSingleNode("SNumberOfRings").InnerText
        lngSettings.SkypeToPhoneRings = nodeLang.SelectSingleNode("SRing").InnerText
        lngSettings.BusySignalTerminationEnabled = nodeLang.SelectSingleNode("BusySignalTerminationEnabled").InnerText
        lngSettings.BusySignalTerminationInterval = nodeLang.SelectSingleNode("BusySignalTerminationInterval").InnerText
        lngSettings.SkypeToPhoneSmartPhone = nodeLang.SelectSingleNode("SSmartPhone").InnerText
        lngSettings.SkypeToPhoneDirectForward = nodeLang.SelectSingleNode("SDirectForward").InnerText
        lngSettings.PBXMode = nodeLang.SelectSingleNode("SPBXMode").InnerText
        lngSettings.PersonalMode = nodeLang.SelectSingleNode("SPersonalMode").InnerText
        lngSettings.Name = nodeLang.SelectSingleNode("SName").InnerText
        lngSettings.Phone = nodeLang.SelectSingleNode("SPhone").InnerText
        lngSettings.SetMessage = nodeLang.SelectSingleNode("SSetMessage").InnerText

        lngSettings.PhoneToSkypeTitle = nodeLang.SelectSingleNode("SPhone2Skype").InnerText
        lngSettings.PhoneToSkypeReceiveFromAny = nodeLang.SelectSingleNode("SP2SReceiveFromAny").InnerText
        lngSettings.PhoneToSkypeReceiveOnlyFrom = nodeLang.SelectSingleNode("SP2SReceiveOnlyFrom").InnerText
        lngSettings.PhoneToSkypeGetAvailable = nodeLang.SelectSingleNode("SP2SGetAvailable").InnerText
        lngSettings.PhoneToSkypeRedirectOnlyTo = nodeLang.SelectSingleNode("SP2SRedirectOnlyTo").InnerText
        lngSettings.PhoneToSkypeNameToRedirect = nodeLang.SelectSingleNode("SP2SSkypeNameToRedirect").InnerText

        ' The settings phone dialogs get their texts from their own elements, not from the contact
        ' add and edit titles above.
        lngPhoneAdd.Title = nodeLang.SelectSingleNode("SettingsPhoneAddTitle").InnerText
        lngPhoneAdd.Message = nodeLang.SelectSingleNode("SettingsPhoneAddText").InnerText

        lngPhoneEdit.Title = nodeLang.SelectSingleNode("SettingsPhoneEditTitle").InnerText
        lngPhoneEdit.Message = nodeLang.SelectSingleNode("SettingsPhoneEditText").InnerText

        lngAutoSave.Title = nodeLang.SelectSingleNode("HAutoSaveTitle").InnerText
        lngAutoSave.GroupTitle = nodeLang.SelectSingleNode("HAutoSaveGroupTitle").InnerText
        lngAutoSave.Day = nodeLang.SelectSingleNode("HAutoSaveDay").InnerText
        lngAutoSave.Week = nodeLang.SelectSingleNode("HAutoSaveWeek").InnerText
        lngAutoSave.Month = nodeLang.SelectSingleNode("HAutoSaveMonth").InnerText

        lngPinEnter.Title = nodeLang.SelectSingleNode("EnterPINTitle").InnerText
        lngPinEnter.Message = nodeLang.SelectSingleNode("EnterPINMessage").InnerText

        lngPUKEnter.Title = nodeLang.SelectSingleNode("EnterPUKTitle").InnerText
        lngPUKEnter.Message = nodeLang.SelectSingleNode("EnterPUKMessage").InnerText

        lngPinChange.Title = nodeLang.SelectSingleNode("ChangePINTitle").InnerText
        lngPinChange.PINNewMessage = nodeLang.SelectSingleNode("ChangePINNew").InnerText
        lngPinChange.PINConfirmMessage = nodeLang.SelectSingleNode("ChangePINConfirm").InnerText

        lngTrayMessages.TextConnected = nodeLang.SelectSingleNode("TrayTextConnected").InnerText
        lngTrayMessages.TextNoModem = nodeLang.SelectSingleNode("TrayTextNoModem").InnerText
        lngTrayMessages.TextNoNetwork = nodeLang.SelectSingleNode("TrayTextNoNetwork").InnerText
        lngTrayMessages.TextNoSIM = nodeLang.SelectSingleNode("TrayTextNoSIM").InnerText
        lngTrayMessages.BalloonTitleInfo = nodeLang.SelectSingleNode("TrayBalloonTitleInfo").InnerText
        lngTrayMessages.BalloonTitleWarning = nodeLang.SelectSingleNode("TrayBalloonTitleWarning").InnerText
        lngTrayMessages.BalloonTextConnected = nodeLang.SelectSingleNode("TrayBalloonConnected").InnerText
        lngTrayMessages.BalloonTextNoModem = nodeLang.SelectSingleNode("TrayBalloonNoModem").InnerText
        lngTrayMessages.BalloonTextNoNetwork = nodeLang.SelectSingleNode("TrayBalloonNoNetwork").InnerText
        lngTrayMessages.BalloonTextNoSIM = nodeLang.SelectSingleNode("TrayBalloonNoSIM").InnerText

        lngErrors.ErrorTitle = nodeLang.SelectSingleNode("ErrorTitle").InnerText
        lngErrors.NoDatabase = nodeLang.SelectSingleNode("ErrorNoDatabase").InnerText
        lngErrors.NoSkype = nodeLang.SelectSingleNode("ErrorNoSkype").InnerText
        lngErrors.SkypeNotLogged = nodeLang.SelectSingleNode("ErrorSkypeNotLogged").InnerText
        lngErrors.StartError = nodeLang.SelectSingleNode("ErrorMobigaterStart").InnerText
        lngErrors.SavingLogError = nodeLang.SelectSingleNode("ErrorSavingLog").InnerText
        lngErrors.LoadingLogError = nodeLang.SelectSingleNode("ErrorLoadingLog").InnerText
        lngErrors.ExportingContactsError = nodeLang.SelectSingleNode("ErrorExportingContacts").InnerText
        lngErrors.PhoneAddError = nodeLang.SelectSingleNode("ErrorAddingPhone").InnerText
        lngErrors.PhoneEditError = nodeLang.SelectSingleNode("ErrorEditingPhone").InnerText
        lngErrors.PhoneDeleteError = nodeLang.SelectSingleNode("ErrorDeletingPhone").InnerText

        lngInformation.InformationTitle = nodeLang.SelectSingleNode("InfoTitle").InnerText
        lngInformation.NoPhoneSelected = nodeLang.SelectSingleNode("InfoNoPhoneSelected").InnerText
        lngInformation.InvalidPhone = nodeLang.SelectSingleNode("InfoInvalidPhone").InnerText
        lngInformation.PinsNotEqual = nodeLang.SelectSingleNode("InfoPINsNotMatch").InnerText
        lngInformation.InvalidPIN = nodeLang.SelectSingleNode("InfoInvalidPIN").InnerText
        lngInformation.InvalidPUK = nodeLang.SelectSingleNode("InfoInvalidPUK").InnerText
        lngInformation.ConfirmDeleteContact = nodeLang.SelectSingleNode("InfoConfirmDeleteContact").InnerText
        lngInformation.ConfimDeleteConatctTitle = nodeLang.SelectSingleNode("InfoConfimDeleteConatctTitle").InnerText
        lngInformation.RegisterSuccess = nodeLang.SelectSingleNode("InfoRegisterSuccess").InnerText
        lngInformation.RegisterFail = nodeLang.SelectSingleNode("InfoRegisterFail").InnerText
        lngInformation.UnregisterSuccess = nodeLang.SelectSingleNode("InfoUnregisterSuccess").InnerText
        lngInformation.UnregisterFail = nodeLang.SelectSingleNode("InfoUnregisterFail").InnerText
        lngInformation.RegFailConProblem = nodeLang.SelectSingleNode("InfoRegFailConProblem").InnerText
        lngInformation.RegFailAuthorizProblem = nodeLang.SelectSingleNode("InfoRegFailAuthorizProblem").InnerText
        lngInformation.RegFailTimeoutProblem = nodeLang.SelectSingleNode("InfoRegFailTimeoutProblem").InnerText
        lngInformation.UnregFailConProblem = nodeLang.SelectSingleNode("InfoUnregFailConProblem").InnerText
        lngInformation.UnregFailAuthorizProblem = nodeLang.SelectSingleNode("InfoUnregFailAuthorizProblem").InnerText
        lngInformation.UnregFailTimeoutProblem = nodeLang.SelectSingleNode("InfoUnregFailTimeoutProblem").InnerText

        ' Called only after lngTrayMessages is filled; moving it above that block would show the
        ' previous language's tray texts.
        MainForm.SetTrayText()

        With MainForm
            .LanguagesToolStripMenuItem.Text = nodeLang.SelectSingleNode("Languages").InnerText
            .HelpToolStripMenuItem.Text = nodeLang.SelectSingleNode("Help").InnerText
            .AboutToolStripMenuItem.Text = nodeLang.SelectSingleNode("About").InnerText
            .MenuOpen.Text = nodeLang.SelectSingleNode("PopupOpen").InnerText
            ' Uses the PopupSettings element again, so this entry always matches
            ' lngSettings.Title.
            .MenuSettings.Text = nodeLang.SelectSingleNode("PopupSettings").InnerText
            .MenuAbout.Text = nodeLang.SelectSingleNode("PopupAbout").InnerText
            .MenuHelp.Text = nodeLang.SelectSingleNode("PopupHelp").InnerText
            .MenuExit.Text = nodeLang.SelectSingleNode("PopupExit").InnerText
        End With

        With frmCommercial
            ' frmCommercial gets its caption, text and button label from three elements of the
            ' same language node.
            .Text = nodeLang.SelectSingleNode("CommercialTitle").InnerText
            .lblCommInfo.Text = nodeLang.SelectSingleNode("CommercialText").InnerText
            .btnOK.Text = nodeLang.SelectSingleNode("CommercialButton").InnerText
        End With

        ' Built from lngSettings, so this block must stay after those assignments. Entries 2 to 7
        ' read as the count, two spaces and the rings word, e.g. "3  " followed by the SRing text.
        With MainForm
            .ToolStripMenuItem1.Text = lngSettings.SkypeToPhoneDirectForward
            .ToolStripMenuItem2.Text = "2  " & lngSettings.SkypeToPhoneRings
            .ToolStripMenuItem3.Text = "3  " & lngSettings.SkypeToPhoneRings
            .ToolStripMenuItem4.Text = "4  " & lngSettings.SkypeToPhoneRings
            .ToolStripMenuItem5.Text = "5  " & lngSettings.SkypeToPhoneRings
            .ToolStripMenuItem6.Text = "6  " & lngSettings.SkypeToPhoneRings
            .ToolStripMenuItem7.Text = "7  " & lngSettings.SkypeToPhoneRings

            ' With RingsBeforeRedirect = 1 the label shows the direct forward text; with 4 it
            ' shows "4  " plus the rings word. Any other value, 0 or 8 included, takes Case Else
            ' and is shown as a count the same way.
            Select Case .MyInits.Setups.RingsBeforeRedirect
                Case 1
                    .lblRedirStatus.Text = lngSettings.SkypeToPhoneDirectForward
                Case Else
                    .lblRedirStatus.Text = .MyInits.Setups.RingsBeforeRedirect.ToString & "  " & lngSettings.SkypeToPhoneRings
            End Select

        End With
    End Sub

    ''' <summary>
    ''' Writes the ID into the setupsXml copy from the last GetCurrentLanguage and saves the whole
    ''' document, so anything else written to the file since that load is replaced. FirstChild is
    ''' the element's text node; an empty Language element has none and throws here, with no Try
    ''' around it.
    ''' </summary>
    Public Sub ChangeCurrentLanguage(ByVal LanguageID As Integer)
        setupsXml.SelectSingleNode("/Root/Setups/Language").FirstChild.Value = LanguageID.ToString
        setupsXml.Save(MyPath & "\XMLs\setupsXML.xml")
    End Sub

    ''' <summary>
    ''' Wired to every language entry by InitLanguages; sender is the clicked ToolStripMenuItem.
    ''' </summary>
    Public Sub LanguageClick(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim currMenu As ToolStripMenuItem = CType(sender, ToolStripMenuItem)

        ' The same numeric Tag comparison as in LoadLanguage; clicking the active language does
        ' nothing.
        If currMenu.Tag <> CurrentLanguageID Then
            ' Every entry is unmarked and re-enabled first, because LoadLanguage only marks the
            ' one match.
            For Each allMenu As ToolStripMenuItem In MainForm.LanguagesToolStripMenuItem.DropDownItems
                allMenu.Checked = False
                allMenu.Enabled = True
            Next

            currMenu.Checked = True
            currMenu.Enabled = False

            ' Integer.Parse is stricter than CInt, so a Tag such as "2.0" throws here. The ID must
            ' be saved before LoadLanguage, which rereads it from the file; in the reverse order
            ' the old language would be applied again.
            ChangeCurrentLanguage(Integer.Parse(currMenu.Tag.ToString))
            ' Reloads the settings file and applies the texts; the entry marked just above is
            ' found and marked again.
            LoadLanguage()
        End If
    End Sub

End Module
