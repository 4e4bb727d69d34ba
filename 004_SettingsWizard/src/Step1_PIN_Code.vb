''' <summary>
''' Shows the SIM PIN page of the settings wizard. Load calls PlaceForm and sets the title and info
''' labels. Each activation sets the shared myStep to 1, shows Back, hides Skip and copies
''' setups.SIMPIN into both PIN boxes.
''' </summary>
Public Class Step1_PIN_Code

    Private Sub InitForm()
        'some initializations
        PlaceForm()
    End Sub

    Private Sub Step1_PIN_Code_Activated(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Activated
        myStep = 1
        btnBack.Visible = True
        btnSkip.Visible = False
        txtSIMPIN1.Text = setups.SIMPIN
        txtSIMPIN2.Text = setups.SIMPIN
    End Sub

    Private Sub Step1_PIN_Code_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        InitForm()
        lblTitle.Text = "SIM Card PIN code:"
        lblInfo.Text = "Please, enter the PIN of the SIM card that you have inserted in the IxveNorr!"

    End Sub
End Class
