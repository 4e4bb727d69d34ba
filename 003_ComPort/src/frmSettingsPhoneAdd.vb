''' <summary>
''' Modal dialog that either adds a receive phone or edits the one selected in frmSettings' list,
''' depending on IsAddFrom, which is set before the dialog is shown. On OK it checks the number,
''' queues the change on frmSettings' default instance, and updates that form's list box and Apply
''' button at once. The XML file is written only later, by the settings form's apply methods.
''' </summary>
Public Class frmSettingsPhoneAdd

    ''' <summary>
    ''' Read in Load to pick the titles and whether to prefill, and again on OK to choose between
    ''' add and edit.
    ''' </summary>
    Public IsAddFrom As Boolean
    ''' <summary>
    ''' The edit queue keeps this object itself, not a copy; frmSettings disposes the dialog after
    ''' each showing, so each dialog queues its own object.
    ''' </summary>
    Private PhoneToUpdate As New UpdatePhone

    'Initializing language
    Private Sub InitLanguage()
        If IsAddFrom Then
            Me.Text = Languages.lngPhoneAdd.Title
            lblPhone.Text = Languages.lngPhoneAdd.Message
        Else
            Me.Text = Languages.lngPhoneEdit.Title
            lblPhone.Text = Languages.lngPhoneEdit.Message
        End If

        btnOK.Text = Languages.lngButtons.ButtonOK
        btnCancel.Text = Languages.lngButtons.ButtonCancel
    End Sub

    'Check if phone is valid
    Private Function IsPhoneValid(ByVal aPhone As String) As Boolean
        Dim oRegEx As New System.Text.RegularExpressions.Regex("^[+]*[0-9]+$")
        Return oRegEx.IsMatch(aPhone)
    End Function

    'OK button click event handler
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' Same rule as the PBX check: optional leading '+' signs, then digits only.
        If Not IsPhoneValid(txtboxPhone.Text) Then 'if phone is invalid
            epPhone.SetError(txtboxPhone, Languages.lngInformation.InvalidPhone)
            Exit Sub
        Else
            epPhone.SetError(txtboxPhone, "")
        End If

        'add/edit phone
        If IsAddFrom Then
            frmSettings.AddToReceiveList(txtboxPhone.Text)
            frmSettings.lstReceivePhonesList.Items.Add(txtboxPhone.Text)
        Else
            PhoneToUpdate.PrevPhone = frmSettings.lstReceivePhonesList.SelectedItem.ToString
            PhoneToUpdate.NewPhone = txtboxPhone.Text
            frmSettings.AddToEditReceiveList(PhoneToUpdate)
            ' Replacing the item in place keeps the phone at its position in the list.
            frmSettings.lstReceivePhonesList.Items(frmSettings.lstReceivePhonesList.SelectedIndex) = txtboxPhone.Text
        End If
        frmSettings.btnApply.Enabled = True
        Me.Close()

    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

#Region "Load Form Event Handlers"
    Private Sub frmSettingsPhoneAdd_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        InitLanguage()

        'get selected phone for editing
        If Not IsAddFrom Then
            ' Edit mode starts from the selected phone's text; frmSettings opens this mode only
            ' when a phone is selected.
            txtboxPhone.Text = frmSettings.lstReceivePhonesList.SelectedItem.ToString
        End If
    End Sub

#End Region

End Class
