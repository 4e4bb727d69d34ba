''' <summary>
''' Dialog that collects a SIM PIN, or a PUK when IsPINRequest is False, with its texts taken from
''' the language tables. tbPIN_TextChanged enables OK. The click closes the form only if
''' IsPINPUKVAlid accepts the value; otherwise an error icon is shown. Cancel ends the whole
''' application.
''' </summary>
Public Class frmPIN

    ''' <summary>
    ''' Set this before ShowDialog, because Load picks the texts from it and validation reads it.
    ''' </summary>
    Public IsPINRequest As Boolean = True

    Private Sub InitLanguagePIN()

        Me.Text = lngPinEnter.Title
        Me.lblMessage.Text = lngPinEnter.Message
        Me.btnOK.Text = lngButtons.ButtonOK
        Me.btnCancel.Text = lngButtons.ButtonCancel

    End Sub

    Private Sub InitLanguagePUK()

        Me.Text = lngPUKEnter.Title
        Me.lblMessage.Text = lngPUKEnter.Message
        Me.btnOK.Text = lngButtons.ButtonOK
        Me.btnCancel.Text = lngButtons.ButtonCancel

    End Sub

    Private Function IsPINPUKVAlid(ByVal PIN As String) As Boolean

        If IsPINRequest Then
            ' A PIN must be 4 to 8 digits: 1234 passes, while 123 and 12a4 fail. A PUK must be
            ' exactly 8 digits.
            Dim Reg As New System.Text.RegularExpressions.Regex("^[0-9]{4,8}$")
            Return Reg.IsMatch(PIN)
        Else
            Dim Reg As New System.Text.RegularExpressions.Regex("^[0-9]{8}$")
            Return Reg.IsMatch(PIN)
        End If

    End Function

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

        If IsPINPUKVAlid(Me.tbPIN.Text) = False Then
            If IsPINRequest Then
                Me.epPIN.SetError(Me.tbPIN, lngInformation.InvalidPIN)
            Else
                Me.epPIN.SetError(Me.tbPIN, lngInformation.InvalidPUK)
            End If
        Else
            Me.epPIN.SetError(Me.tbPIN, "")
            If IsPINRequest Then
                ' Only a PIN goes into PINToSave. After a PUK, the new PIN comes from frmPINNew.
                PINToSave = Me.tbPIN.Text
            End If
            Me.DialogResult = DialogResult.OK
            Me.Close()
        End If

    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click

        Me.DialogResult = DialogResult.Cancel
        Me.Close()

        If MainForm.TrayIcon IsNot Nothing Then
            MainForm.TrayIcon.Dispose()
        End If

        MainForm.Close()
        ' Terminates the process, so the caller never acts on the Cancel result.
        Environment.Exit(0)

    End Sub

    Private Sub frmPIN_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.btnOK.Enabled = False

        If IsPINRequest Then
            InitLanguagePIN()
        Else
            InitLanguagePUK()
        End If

        Me.Activate()
        Me.Focus()

    End Sub

    Private Sub tbPIN_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbPIN.TextChanged

        ' For a PUK, OK is enabled only at exactly 8 characters. For a PIN, any non-empty text
        ' enables it, and the length check is left to IsPINPUKVAlid.
        If Not Me.IsPINRequest And Me.tbPIN.Text.Length = 8 Then
            Me.btnOK.Enabled = True
        ElseIf Me.IsPINRequest And Me.tbPIN.Text <> "" Then
            Me.btnOK.Enabled = True
        Else
            Me.btnOK.Enabled = False
        End If

    End Sub
End Class
