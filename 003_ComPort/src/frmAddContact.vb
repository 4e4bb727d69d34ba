Imports System.Text.RegularExpressions


Public Class frmAddContact

#Region " Members "

    Private MyPath As String = Environment.CurrentDirectory

    ' Contact user.
    Private sUser As SIPManager.SipUser

    ' Form title for mode "Add"
    Public frmAddTitle As String = ""

    ' Form title for mode "Edit"
    Public frmEditTitle As String = ""

    ' Form type
    Private fType As FormType = FormType.Add

    ' Editable Id. Address
    Private editableContactIdAddr As String

#End Region

#Region " Properties "

    ' Contact user
    Public Property ContactUser() As SIPManager.SipUser
        Get
            Return sUser
        End Get
        Set(ByVal Value As SIPManager.SipUser)
            sUser = Value
        End Set
    End Property

    ' Editable id. address
    Public Property EditIdAddr() As String
        Get
            Return editableContactIdAddr
        End Get
        Set(ByVal Value As String)
            editableContactIdAddr = Value
        End Set
    End Property

    ' Form type
    Public Property frmType() As FormType
        Get
            Return fType
        End Get
        Set(ByVal Value As FormType)
            fType = Value
        End Set
    End Property


#End Region

#Region " Methods and Functions "

    Private Function AddContact() As Boolean

        Dim flag As Boolean

        ' Errors from an earlier attempt are cleared so only the current problem is marked.
        Me.ClearAllErrors()

        ' Checking account params ------------------------
        flag = IsIdAddressValid(Me.txtIdAddress.Text)
        ' The address is checked before the speed dial, so only one error icon shows at a time.
        If (flag = False) Then
            ' Error setting
            Me.epIdAddress.SetError(Me.txtIdAddress, "Please specify Identity address!")
            ' Return
            Return False
        End If

        ' Checking account params ------------------------
        flag = IsSpeedDialValid(Me.txtSpeedDial.Text)
        If (flag = False) Then
            ' Error setting
            Me.epSpeedDial.SetError(Me.txtSpeedDial, "Please specify Speed Dial number!")
            ' Return
            Return False
        End If

        ' Checking contact data ------------------------
        Dim comUser As SIPManager.SipUser
        ' The speed dial and address are compared with exact text. The first clash found ends the
        ' check, and only one message is shown.
        For Each comUser In SIPManager.sipGetContacts
            If (comUser.SpeedDial = Me.txtSpeedDial.Text) Then
                MessageBox.Show("There's already a contact with such speeddial.", _
                                "Contact Error", _
                                MessageBoxButtons.OK, _
                                MessageBoxIcon.Exclamation)

                ' Return
                Return False
            End If
            If (comUser.IdAddress = Me.txtIdAddress.Text) Then
                MessageBox.Show("There's already a contact with such address.", _
                                "Contact Error", _
                                MessageBoxButtons.OK, _
                                MessageBoxIcon.Exclamation)
                ' Return
                Return False
            End If
        Next comUser

        ' Getting contact from form.
        Dim newUser As New SIPManager.SipUser()
        ' Full name init.
        newUser.FullName = ""

        ' The full name is first and last joined by one space. If only one is given, it is used
        ' alone, and if both are empty the full name stays "".
        If (Me.txtFirstName.Text <> String.Empty) Then newUser.FullName = Me.txtFirstName.Text
        If (Me.txtLastName.Text <> String.Empty) Then
            If (newUser.FullName <> String.Empty) Then
                newUser.FullName += " " + Me.txtLastName.Text
            Else
                newUser.FullName += Me.txtLastName.Text
            End If
        End If

        newUser.DisplayName = Me.txtDisplayName.Text
        newUser.IdAddress = Me.txtIdAddress.Text
        newUser.SpeedDial = Me.txtSpeedDial.Text

        ' The ContactUser value is replaced only after the save succeeds. On failure it keeps its
        ' earlier value.
        If MainForm.sipManager.AddContactToXml(newUser) = False Then
            Return False
        End If

        ' Property Set
        Me.sUser = newUser

        Return True
    End Function

    Private Function EditContact() As Boolean
        Dim flag As Boolean

        Me.ClearAllErrors()

        ' Checking account params ------------------------
        flag = IsIdAddressValid(Me.txtIdAddress.Text)
        If (flag = False) Then
            ' Error setting
            Me.epIdAddress.SetError(Me.txtIdAddress, "Please specify Identity address!")
            ' Return
            Return False
        End If

        ' Checking account params ------------------------
        flag = IsSpeedDialValid(Me.txtSpeedDial.Text)
        If (flag = False) Then
            ' Error setting
            Me.epSpeedDial.SetError(Me.txtSpeedDial, "Please specify Speed Dial number!")
            ' Return
            Return False
        End If

        ' Checking contact data ------------------------
        ' if there is object with user speeddial as our new speed dial, it replaces
        ' and we have 2 replaces: when checking speed dial and idaddress but
        ' only if they are changed
        Dim addrCounter As Byte = 0
        Dim speedDialCounter As Byte = 0
        Dim addrLimit As Byte = 2
        Dim speedDialLimit As Byte = 2

        ' Edit mode needs ContactUser set beforehand, since its stored values are compared with
        ' the form. A limit of 2 means the field is unchanged. The contact's own entry then
        ' matches once, and only a second match is a duplicate. A limit of 1 means the field
        ' changed, so the first match is already another contact.
        If (Me.ContactUser.SpeedDial <> Me.txtSpeedDial.Text) Then speedDialLimit = 1
        If (Me.ContactUser.IdAddress <> Me.txtIdAddress.Text) Then addrLimit = 1

        ' Checking contact data.
        Dim comUser As SIPManager.SipUser
        For Each comUser In SIPManager.sipGetContacts
            If (comUser.SpeedDial = Me.txtSpeedDial.Text) Then
                speedDialCounter += 1
                ' Example: the speed dial stays "5", so the own entry counts as 1 and another "5"
                ' reaches 2 and is rejected. If it changes to "7", any entry with "7" reaches 1
                ' and is rejected. The loop returns when a counter equals its limit, so neither
                ' counter goes past 2.
                If (speedDialCounter = speedDialLimit) Then
                    MessageBox.Show("There's already a contact with such speeddial.", _
                                    "Contact Error", _
                                    MessageBoxButtons.OK, _
                                    MessageBoxIcon.Exclamation)

                    ' Return
                    Return False
                End If
            End If
            If (comUser.IdAddress = Me.txtIdAddress.Text) Then
                addrCounter += 1
                If (addrCounter = addrLimit) Then
                    MessageBox.Show("There's already a contact with such address.", _
                                    "Contact Error", _
                                    MessageBoxButtons.OK, _
                                    MessageBoxIcon.Exclamation)

                    ' Return
                    Return False
                End If
            End If
        Next comUser

        ' Getting contact from form.
        Dim newUser As New SIPManager.SipUser()
        ' Full name init.
        newUser.FullName = ""

        If (Me.txtFirstName.Text <> String.Empty) Then newUser.FullName = Me.txtFirstName.Text
        If (Me.txtLastName.Text <> String.Empty) Then
            If (newUser.FullName <> String.Empty) Then
                newUser.FullName += " " + Me.txtLastName.Text
            Else
                newUser.FullName += Me.txtLastName.Text
            End If
        End If

        newUser.DisplayName = Me.txtDisplayName.Text
        newUser.IdAddress = Me.txtIdAddress.Text
        ' The new address may differ from editableContactIdAddr, which is passed along with the
        ' new contact when saving.
        newUser.SpeedDial = Me.txtSpeedDial.Text

        ' READING CONTACTS
        If MainForm.sipManager.EditContactFromXml(newUser, editableContactIdAddr) = False Then
            Return False
        End If

        ' Property Set
        Me.sUser = newUser

        Return True
    End Function

    Private Function IsIdAddressValid(ByVal idAddress As String) As Boolean
        If (idAddress.Trim() = String.Empty) Then
            ' Return
            Return False
        End If

        Dim rexOr As Regex = New Regex("(^(\+|0){0,1}[0-9]+$)|([\w.%-]+@\w(\w|-)*(\.(\w+|-)+)+)")
        Return rexOr.IsMatch(idAddress)
    End Function

    Private Function IsSpeedDialValid(ByVal speedDial As String) As Boolean
        If (speedDial.Trim() = String.Empty) Then
            ' Return
            Return False
        End If

        ' Accepts only a positive whole number without a leading zero. For example, "7" and "12"
        ' pass, while "0" and "05" fail.
        Dim rexOr As Regex = New Regex("^[1-9]{1}[0-9]{0,}$")
        Return rexOr.IsMatch(speedDial)
    End Function

    Private Sub ClearAllErrors()
        ' Clearing all errors.
        Me.epIdAddress.Clear()
        Me.epSpeedDial.Clear()
    End Sub

#End Region

#Region " Form Handlers "

    Private Sub frmAddContact_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        ' In Edit mode, EditIdAddr must be set before the form loads, because the fields are
        ' filled from the entry read by that address.
        Select Case frmType
            Case FormType.Add
                Me.Text = frmAddTitle
            Case FormType.Edit
                Me.Text = frmEditTitle
                Dim sipMan As SIPManager = New SIPManager()
                Dim editUser As New SIPManager.SipUser()

                ' Reading the contact's data by its id. address.
                sipMan.SipUser2IdAddress(editUser, editableContactIdAddr)
                ' Filling form with user data
                Me.txtDisplayName.Text = editUser.DisplayName
                Me.txtIdAddress.Text = editUser.IdAddress
                Me.txtSpeedDial.Text = editUser.SpeedDial

                ' FirstName, LastName
                Dim components As String() = New String(2) {}
                If (editUser.FullName <> String.Empty) Then

                    ' Seperating first and last name of the contact.
                    ' If the full name has only one word, there is no last name to read,
                    ' so the whole name goes to the first name.
                    Try
                        ' Split at the first space: the rest, spaces and all, is the last name. A
                        ' name with no space gives one part, so reading the second part throws and
                        ' the catch puts the whole name in the first field.
                        components = editUser.FullName.Split(New Char() {" "c}, 2)
                        Me.txtFirstName.Text = components(0)
                        Me.txtLastName.Text = components(1)
                    Catch
                        ' If entered full name has only one word don't try to find last name.
                        Me.txtFirstName.Text = editUser.FullName
                        Me.txtLastName.Text = ""
                    End Try

                End If
        End Select
    End Sub

    ' FORM CLOSING METHOD
    Private Sub frmAddContact_FormClosing(ByVal sender As Object, _
                    ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Close Event manualy.
        If Me.DialogResult = DialogResult.Cancel Then
            ' Cancel closes without any checks. The fields are emptied so a reused instance opens
            ' blank.
            e.Cancel = False

            ' Empty Fields.
            EmptyFields()
            ' Clearing state.
            Me.epIdAddress.Clear()
            Me.epSpeedDial.Clear()
        ElseIf fType = FormType.Add Then
            ' A failed check sets e.Cancel, which keeps the dialog open for correction instead of
            ' closing it.
            If AddContact() Then
                ' ADD USER TO XML 
                e.Cancel = False

                ' Empty Fields.
                EmptyFields()
                ' Clearing state.
                Me.epIdAddress.Clear()
                Me.epSpeedDial.Clear()
            Else
                e.Cancel = True
            End If
        ElseIf fType = FormType.Edit Then
            ' The dialed number is taken from txtIdAddress before EmptyFields clears that box.
            If EditContact() Then
                ' EDIT USER IN XML 
                e.Cancel = False
                ' Automatically selects edited user in contact list on main form
                ' then this user can be called fastly by Call button
                MainForm.cmbDialedNumber.Text = Me.txtIdAddress.Text

                ' Empty Fields.
                EmptyFields()
                ' Clearing state.
                Me.epIdAddress.Clear()
                Me.epSpeedDial.Clear()
            Else
                e.Cancel = True
            End If
        Else
            ' Any other FormType value keeps the dialog open.
            e.Cancel = True
        End If
    End Sub

    Private Sub EmptyFields()
        Me.txtFirstName.Text = ""
        Me.txtLastName.Text = ""
        Me.txtDisplayName.Text = ""
        Me.txtIdAddress.Text = ""
        Me.txtSpeedDial.Text = ""
    End Sub

#End Region


    Public Enum FormType
        Add = 0
        Edit = 1
    End Enum

End Class
