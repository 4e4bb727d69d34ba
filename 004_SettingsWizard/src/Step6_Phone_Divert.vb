''' <summary>
''' Wizard step six loads the divert settings into the form each time it is activated: whether calls
''' are redirected only to Skype, and the Skype name to redirect them to.
''' </summary>
Public Class Step6_Phone_Divert
    Private Sub InitForm()
        PlaceForm()
    End Sub
    Private Sub Step6_Phone_Divert_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        btnBack.Visible = True
        btnNext.Visible = True
        btnSkip.Visible = False
        myStep = 6
        chbRedirectOnlyTo.Checked = setups.RedirectonlytoSkype
        txtRedirectSkypeName.Text = setups.redirectSkypeName
    End Sub

    Private Sub Step6_Phone_Divert_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        InitForm()
        lblTitle.Text = "Phone Divert:"
        lblInfo.Text = "Please, enter Skype account or SkypeOut number that you want your Ixvenorr to divert the call to! (appropriate when the user is travelling abroad)"
        lblErrorMsg.Visible = False
    End Sub

    Private Sub chbRedirectOnlyTo_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chbRedirectOnlyTo.CheckedChanged
        ' Flips the text box's current Enabled state instead of reading Checked, so the two match
        ' only if they start out matching.
        txtRedirectSkypeName.Enabled = Not txtRedirectSkypeName.Enabled
    End Sub
End Class
