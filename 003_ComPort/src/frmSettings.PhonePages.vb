' Backs the settings form's phone-related pages. Three pending lists hold receive phones that were
' added, edited and deleted; the list box and the add/edit dialog fill them. The Apply methods
' later write those changes into receiveListsXml and save it to XMLs\receiveListsXML.xml under the
' current directory, and until then only the list box shows the change. The code also creates or
' removes a Startup-folder shortcut and checks the five PBX name/phone rows. Any edit on these
' pages enables the Apply button, while audio device and codec choices go straight to SipLib and
' MainForm.
Imports System.Xml
Imports System.Text
Imports Microsoft.Win32

Partial Public Class frmSettings
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The Apply methods expect a Root element holding ReceiveLists elements, each with a
    ''' ReceiveList child whose text is the phone, and they query and save the document in that
    ''' shape.
    ''' </summary>
    Public receiveListsXml As New XmlDocument
    ''' <summary>
    ''' Pending changes since the last apply: phones to add, UpdatePhone pairs to rewrite, and
    ''' phones to remove. Add and delete cancel each other, so the same text never sits in both
    ''' ReceiveList and DeletedReceiveList at once, although ReceiveList can hold repeats.
    ''' </summary>
    Dim ReceiveList As New ArrayList, EditedReceiveList As New ArrayList, DeletedReceiveList As New ArrayList
    Dim setups As ProgramInits
    Dim setupsXml As New XmlDocument

#Region "Util Functions"
    'Starting from startup
    Public Function StartFromStartUp() As Boolean

        Dim iCount, DirSlash As Integer
        Dim sPath As String
        Dim slashPositions(127) As Integer

        sPath = My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData

        ' Records the 1-based position of each backslash in order, matching the length that Left
        ' takes; only slashPositions(2), the third backslash, is used below.
        DirSlash = 0
        For iCount = 1 To Len(sPath)
            If Mid$(sPath, iCount, 1) = "\" Then
                slashPositions(DirSlash) = iCount
                DirSlash = DirSlash + 1
            End If
        Next

        ' Keeps everything up to the third backslash, e.g. "C:\Users\x\AppData\Roaming" has
        ' backslashes at 3, 9 and 11, giving "C:\Users\x\" plus the Startup folder. With fewer
        ' than three backslashes slashPositions(2) stays 0 and only the relative folder is left.
        sPath = Microsoft.VisualBasic.Left(sPath, slashPositions(2)) & "Start Menu\Programs\Startup\"

        Try
            'add shortcut
            Dim myShell As New IWshRuntimeLibrary.WshShell
            Dim myShortcut As IWshRuntimeLibrary.IWshShortcut
            ' CreateShortcut only builds the shortcut object; the .lnk file itself is written by
            ' Save below.
            myShortcut = myShell.CreateShortcut(sPath & Application.ProductName & ".lnk")

            With myShortcut
                .TargetPath = System.Reflection.Assembly.GetExecutingAssembly.Location
                ' In WSH, 1 means the program opens in a normal window.
                .WindowStyle = 1
                .Description = Application.ProductName & " " & Application.ProductVersion
                .WorkingDirectory = Application.StartupPath
                ' The ", 0" suffix selects the first icon embedded in the executable.
                .IconLocation = System.Reflection.Assembly.GetExecutingAssembly.Location & ", 0"
                .Save()
            End With

            Return True
        Catch ex As Exception
            Return False
        End Try

    End Function

    'Removing from startup
    Public Function RemoveFromStartUp() As Boolean

        Dim iCount, DirSlash As Integer
        Dim sPath As String
        Dim slashPositions(127) As Integer

        sPath = My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData

        DirSlash = 0
        For iCount = 1 To Len(sPath)
            If Mid$(sPath, iCount, 1) = "\" Then
                slashPositions(DirSlash) = iCount
                DirSlash = DirSlash + 1
            End If
        Next

        sPath = Microsoft.VisualBasic.Left(sPath, slashPositions(2)) & "Start Menu\Programs\Startup\"

        'remove shortcut
        Try
            If My.Computer.FileSystem.FileExists(sPath & Application.ProductName & ".lnk") = True Then
                My.Computer.FileSystem.DeleteFile(sPath & Application.ProductName & ".lnk")
            End If
        Catch ex As Exception
            Return False
        End Try

        Return True

    End Function

#End Region

#Region "ReceiveLists functions"
    'Phones to activate queries
    Sub AddToReceiveList(ByVal aPhone As String)
        For Each item As String In DeletedReceiveList
            If item = aPhone Then
                ' Leaving right after Remove keeps the For Each from going on over a list it has
                ' just changed.
                DeletedReceiveList.Remove(item)
                Exit Sub
            End If
        Next
        ReceiveList.Add(aPhone)
        Exit Sub
    End Sub

    'Editing
    Sub AddToEditReceiveList(ByVal aPhone As UpdatePhone)
        EditedReceiveList.Add(aPhone)
    End Sub

    'Phones to deletion
    Sub AddToDeletedReceiveList(ByVal aPhone As String)
        For Each item As String In ReceiveList
            If item = aPhone Then
                ReceiveList.Remove(item)
                Exit Sub
            End If
        Next
        DeletedReceiveList.Add(aPhone)
        Exit Sub
    End Sub

    'Phone add to list
    Private Sub ApplyReceiveList()

        If ReceiveList.Count = 0 Then
            Exit Sub
        End If

        Try
            Dim isNewPhone As Boolean = True

            For Each LoopPhone As String In ReceiveList
                isNewPhone = True

                ' A Nothing entry ends the loop, so any phones queued after it are not written.
                If LoopPhone Is Nothing Then Exit For
                ' Scans every stored entry rather than stopping at the first match; the flag only
                ' records whether any entry matched.
                For Each nodeRL As XmlNode In receiveListsXml.SelectNodes("Root/ReceiveLists")
                    If nodeRL.SelectSingleNode("ReceiveList").InnerText = LoopPhone Then
                        isNewPhone = False
                    End If
                Next

                If isNewPhone = True Then
                    ' Reassigning InnerXml reparses the root's whole content with the new element
                    ' appended at the end; UserID is written as 1 for each phone added here.
                    receiveListsXml.DocumentElement.InnerXml += "<ReceiveLists>" + _
                              "<UserID>" & 1 & "</UserID>" + _
                              "<ReceiveList>" & ReplaceEscapeSymbols(LoopPhone) & "</ReceiveList>" + _
                              "</ReceiveLists>"
                End If
            Next
            ' The path is relative to the process's current directory, not the executable's
            ' folder.
            receiveListsXml.Save(Environment.CurrentDirectory & "\XMLs\receiveListsXML.xml")
        Catch ex As Exception
            MessageBox.Show(Languages.lngErrors.PhoneAddError, Languages.lngErrors.ErrorTitle, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    'Phone apply to list
    Private Sub ApplyEditedReceiveList()

        If EditedReceiveList.Count = 0 Then
            Exit Sub
        End If

        Dim editPhone As UpdatePhone

        Try
            For Each node As XmlNode In receiveListsXml.SelectNodes("Root/ReceiveLists")
                ' Edits run in queue order against the node's current text, so chained edits
                ' compose. With 111→222 and then 222→333 queued, a node holding 111 becomes 222
                ' and then 333 in the same pass.
                For Each editPhone In EditedReceiveList
                    If editPhone.PrevPhone.Equals(node.SelectSingleNode("ReceiveList").InnerText) Then
                        node.SelectSingleNode("ReceiveList").InnerText = editPhone.NewPhone
                    End If
                Next
            Next
            receiveListsXml.Save(Environment.CurrentDirectory & "\XMLs\receiveListsXML.xml")
        Catch ex As Exception
            MessageBox.Show(Languages.lngErrors.PhoneEditError, Languages.lngErrors.ErrorTitle, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        ' This sits outside the Try, so edits that failed are dropped rather than tried again on
        ' the next apply.
        EditedReceiveList.Clear()

    End Sub

    'Delete phones from list
    Private Sub ApplyDeletedReceiveList()

        If DeletedReceiveList.Count = 0 Then
            Exit Sub
        End If

        Try
            ' A copy of the list, so removing a node does not end its enumeration.
            For Each node As XmlNode In receiveListsXml.SelectNodes("Root/ReceiveLists").Cast(Of XmlNode)().ToList()
                For Each DelPhone As String In DeletedReceiveList
                    If DelPhone.Equals(node.SelectSingleNode("ReceiveList").InnerText) Then
                        receiveListsXml.DocumentElement.RemoveChild(node)
                    End If
                Next
            Next
            receiveListsXml.Save(Environment.CurrentDirectory & "\XMLs\receiveListsXML.xml")
        Catch ex As Exception
            MessageBox.Show(Languages.lngErrors.PhoneDeleteError, Languages.lngErrors.ErrorTitle, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        DeletedReceiveList.Clear()

    End Sub

    'Add receive phone
    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        frmSettingsPhoneAdd.IsAddFrom = True
        frmSettingsPhoneAdd.ShowDialog()
        frmSettingsPhoneAdd.Dispose()
    End Sub

    'Edit receive phone
    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        ' The edit dialog reads SelectedItem both when it loads and on OK, so it is only opened
        ' with a selection.
        If lstReceivePhonesList.SelectedItem Is Nothing Then
            MessageBox.Show(Languages.lngInformation.NoPhoneSelected, Languages.lngInformation.InformationTitle, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        frmSettingsPhoneAdd.IsAddFrom = False
        frmSettingsPhoneAdd.ShowDialog()
        frmSettingsPhoneAdd.Dispose()
    End Sub

    'Delete receive phone
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        If lstReceivePhonesList.SelectedItem Is Nothing Then
            MessageBox.Show(Languages.lngInformation.NoPhoneSelected, Languages.lngInformation.InformationTitle, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        ' Queued before RemoveAt, because removing the item clears the selection that SelectedItem
        ' reads.
        AddToDeletedReceiveList(lstReceivePhonesList.SelectedItem.ToString)
        lstReceivePhonesList.Items.RemoveAt(lstReceivePhonesList.SelectedIndex)
        btnApply.Enabled = True
        lblMoreAdd.Visible = False
    End Sub

    Private Sub txtRemotepassword_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        btnApply.Enabled = True
    End Sub

    Private Sub rdReceiveOnly_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdReceiveOnly.CheckedChanged
        btnApply.Enabled = True
    End Sub

    Private Sub chbForewardDisable_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chbForewardDisable.CheckedChanged
        ' The forward number box can be edited only while forwarding is not disabled.
        txtForewardPhone.Enabled = Not chbForewardDisable.Checked
        btnApply.Enabled = True
    End Sub

    Private Sub txtForewardPhone_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtForewardPhone.TextChanged
        btnApply.Enabled = True
    End Sub

    Private Sub txtSIMPIN_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSIMPIN.TextChanged
        btnApply.Enabled = True
    End Sub

    Private Sub chbMyPhoneIsSmart_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chbMyPhoneIsSmart.CheckedChanged
        btnApply.Enabled = True
    End Sub

    Private Sub lblMore_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblMore.LinkClicked
        System.Diagnostics.Process.Start("www.product-vendor.example")
    End Sub

    Private Sub lblMoreAdd_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblMoreAdd.LinkClicked
        System.Diagnostics.Process.Start("www.product-vendor.example")
    End Sub

    Private Sub cbNumberOfRings_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbNumberOfRings.SelectedIndexChanged
        btnApply.Enabled = True
    End Sub

    Private Sub cbAutoStart_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbAutoStart.CheckedChanged
        btnApply.Enabled = True
    End Sub

    Private Sub txtWEBUserName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        btnApply.Enabled = True
    End Sub

    Private Sub txtWEBPassword_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        btnApply.Enabled = True
    End Sub

    Private Sub chHibernate_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chHibernate.CheckedChanged
        btnApply.Enabled = True
    End Sub

    'Personal mode
    Private Sub rbPersonalMode_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbPersonalMode.CheckedChanged
        btnApply.Enabled = True
        panelPersonalMode.Enabled = True
        panelPBXMode.Enabled = False

        ' The PBX panel is disabled in personal mode, so error marks left by a failed validation
        ' are cleared rather than left showing.
        ClearAllPBXErrors()
    End Sub

    'PBX mode
    Private Sub rbPBXMode_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbPBXMode.CheckedChanged
        btnApply.Enabled = True
        panelPersonalMode.Enabled = False
        panelPBXMode.Enabled = True
    End Sub

    'Checks if there is any changes in "PBX Settings" page
    Private Sub tb_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        btnApply.Enabled = True
    End Sub

    'PBX specified phone validation
    Private Function IsPhoneValid(ByVal aPhone As String) As Boolean
        Dim oRegEx As New System.Text.RegularExpressions.Regex("^[+]*[0-9]+$")
        Return oRegEx.IsMatch(aPhone)
    End Function

    'Clear all PBX errors
    Private Sub ClearAllPBXErrors()
        For i As Integer = 1 To 5
            ' The rows are found by name, tbPBXPhone1 to 5 and tbPBXName1 to 5, among
            ' panelPBXMode's own controls; an empty message removes the error icon.
            Dim tbPBXPhone As TextBox = panelPBXMode.Controls("tbPBXPhone" & i.ToString)
            Dim tbPBXName As TextBox = panelPBXMode.Controls("tbPBXName" & i.ToString)

            epPhone.SetError(tbPBXName, "")
            epPhone.SetError(tbPBXPhone, "")

            tbPBXPhone = Nothing
            tbPBXName = Nothing
        Next
    End Sub

    'Validating PBX phones
    Private Function ValidatePBXPhones() As Boolean
        ClearAllPBXErrors()

        For i As Integer = 1 To 5
            Dim tbPBXPhone As TextBox = panelPBXMode.Controls("tbPBXPhone" & i.ToString)
            Dim tbPBXName As TextBox = panelPBXMode.Controls("tbPBXName" & i.ToString)

            If tbPBXName.Text.Trim = String.Empty AndAlso tbPBXPhone.Text.Trim = String.Empty Then
                'do nothing
            ElseIf tbPBXName.Text.Trim = String.Empty Then
                epPhone.SetError(tbPBXName, "Please specify Name!")
                Return False
            ElseIf tbPBXPhone.Text.Trim = String.Empty Then
                epPhone.SetError(tbPBXPhone, "Please specify Phone!")
                Return False
            ElseIf Not IsPhoneValid(tbPBXPhone.Text) Then
                epPhone.SetError(tbPBXPhone, "Invalid Phone!")
                Return False
            End If
        Next

        Return True
    End Function

    'Init Name & Phone Fields
    Private Sub InitPBXFields()
        For i As Integer = 1 To 5
            Dim tbPBXName As TextBox = panelPBXMode.Controls("tbPBXName" & i.ToString)
            AddHandler tbPBXName.TextChanged, AddressOf tb_TextChanged

            Dim tbPBXPhone As TextBox = panelPBXMode.Controls("tbPBXPhone" & i.ToString)
            AddHandler tbPBXPhone.TextChanged, AddressOf tb_TextChanged
        Next
    End Sub

    Private Sub ApplyForwardList()

    End Sub
#End Region

#Region "Additional SMS"
    'set Plus message
    Private Sub btnPlusMessage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPlusMessage.Click
        frmPlusMessage.ShowDialog()
    End Sub

    'set PBX message
    Private Sub btnProMessage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnProMessage.Click
        frmPBXMessage.ShowDialog()
    End Sub

#End Region

#Region "Login Information"
    Private Sub cbAutoRegister_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbAutoRegister.CheckedChanged
        btnApply.Enabled = True
    End Sub

    ''' <summary>
    ''' Shared by the login group box and its four text boxes; any text change there only enables
    ''' Apply.
    ''' </summary>
    Private Sub txtUsername_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gbLoginInfo.TextChanged, txtUserID.TextChanged, txtDisplayName.TextChanged, txtRegPassword.TextChanged, txtRegDomain.TextChanged
        btnApply.Enabled = True
    End Sub
#End Region

#Region "SIP driver with media tab change events handlers"
    ''' <summary>
    ''' Takes effect at once: the device name goes to SipLib and MainForm without waiting for Apply
    ''' and without enabling it.
    ''' </summary>
    Private Sub cmbAudioInput_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbAudioInput.SelectedIndexChanged
        SipLib.SetParam("Audio", "Microphone", "Device", cmbAudioInput.Text)
        MainForm.Mic = cmbAudioInput.Text
    End Sub

    Private Sub cmbAudioOutput_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbAudioOutput.SelectedIndexChanged
        SipLib.SetParam("Audio", "Speaker", "Device", cmbAudioOutput.Text)
        MainForm.Spk = cmbAudioOutput.Text
    End Sub

    Private Sub cmbAudioCodec_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbAudioCodec.SelectedIndexChanged
        SipLib.SetParam("Audio", "Codec", "Default", cmbAudioCodec.Text)
        MainForm.ACodec = cmbAudioCodec.Text
    End Sub

    Private Sub cbForceRegister_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbForceRegister.CheckedChanged
        btnApply.Enabled = True
    End Sub

#End Region

End Class

''' <summary>
''' One queued edit: PrevPhone is the text looked for among the stored ReceiveList values, and
''' NewPhone is the text that replaces it.
''' </summary>
Public Class UpdatePhone
    Public PrevPhone As String
    Public NewPhone As String
End Class
