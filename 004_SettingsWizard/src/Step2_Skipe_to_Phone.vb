''' <summary>
''' Second wizard page, which holds the phone number that takes forwarded calls. Load calls
''' PlaceForm and fills the labels. Every activation sets the shared myStep to 2, keeps Back visible
''' and Skip hidden, and reloads the box from setups.RedirectNumber.
''' </summary>
Public Class Step2_Skipe_to_Phone

    Private Sub InitForm()
        'some initializations
        PlaceForm()
    End Sub

    Private Sub Step2_Skipe_to_Phone_Activated(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Activated
        myStep = 2
        btnBack.Visible = True
        btnSkip.Visible = False
        txtRedirectNumber.Text = setups.RedirectNumber
    End Sub

    Private Sub Step2_Skipe_to_Phone_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        InitForm()
        lblTitle.Text = "Skype To Phone Settings:"
        lblInfo.Text = "Please, enter the phone number that will receive the IxveNorr calls when a Skype call is received!"

    End Sub
End Class
