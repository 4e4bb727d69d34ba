''' <summary>
''' Dialog that asks for a new PIN twice. OK is enabled only while both boxes have text. btnOK_Click
''' then checks that the two entries match and that each is 4 to 8 digits, stopping at the first
''' failure with an error icon. On success it sets PIN and PINToSave and returns OK. PINManager
''' shows the form again while PIN stays empty.
''' </summary>
Public Class frmPINNew

    ''' <summary>
    ''' Reset to empty on Load and set only after every check passes, so an empty value means no PIN
    ''' was accepted.
    ''' </summary>
    Public PIN As String

    Private Sub InitLanguage()

        Me.Text = lngPinChange.Title
        Me.lblNewPin.Text = lngPinChange.PINNewMessage
        Me.lblConfirmPIN.Text = lngPinChange.PINConfirmMessage
        Me.btnOK.Text = lngButtons.ButtonOK
        Me.btnCancel.Text = lngButtons.ButtonCancel

    End Sub

    Private Function ArePINsEqual(ByVal PIN1 As String, ByVal PIN2 As String) As Boolean

        Return PIN1 = PIN2

    End Function

    Private Function IsPINVAlid(ByVal PIN As String) As Boolean

        Dim Reg As New System.Text.RegularExpressions.Regex("^[0-9]{4,8}$")
        Return Reg.IsMatch(PIN)

    End Function

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
            
        ' Equality is checked first, so a mismatch such as 12 against 13 is reported before either
        ' value's format.
        If ArePINsEqual(Me.tbPin.Text, Me.tbPinConfirm.Text) = False Then
            Me.epPIN.SetError(Me.tbPinConfirm, lngInformation.PinsNotEqual)
            Exit Sub
        Else
            Me.epPIN.SetError(Me.tbPinConfirm, "")
        End If

        If IsPINVAlid(Me.tbPin.Text) = False Then
            Me.epPIN.SetError(Me.tbPin, lngInformation.InvalidPIN)
            Exit Sub
        Else
            Me.epPIN.SetError(Me.tbPin, "")
        End If

        If IsPINVAlid(Me.tbPinConfirm.Text) = False Then
            Me.epPIN.SetError(Me.tbPinConfirm, lngInformation.InvalidPIN)
            Exit Sub
        Else
            Me.epPIN.SetError(Me.tbPinConfirm, "")
        End If

        Me.PIN = Me.tbPin.Text
        ' The PIN is saved to the database once the modem, given the PUK, reports READY.
        PINToSave = Me.PIN

        ' Assigning DialogResult closes the modal form, so no explicit Close call is needed.
        Me.DialogResult = DialogResult.OK

    End Sub

    Private Sub frmPINNew_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.btnOK.Enabled = False
        Me.PIN = ""

        InitLanguage()

    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click

        Me.DialogResult = DialogResult.Cancel

    End Sub

    Private Sub tbPin_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbPin.TextChanged

        ' Both TextChanged handlers share this rule, so an edit in either box updates OK.
        If Me.tbPin.Text <> "" And Me.tbPinConfirm.Text <> "" Then
            Me.btnOK.Enabled = True
        Else
            Me.btnOK.Enabled = False
        End If

    End Sub

    Private Sub tbPinConfirm_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbPinConfirm.TextChanged

        If Me.tbPin.Text <> "" And Me.tbPinConfirm.Text <> "" Then
            Me.btnOK.Enabled = True
        Else
            Me.btnOK.Enabled = False
        End If

    End Sub
End Class
