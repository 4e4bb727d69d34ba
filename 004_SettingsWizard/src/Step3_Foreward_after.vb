''' <summary>
''' Third wizard page, which chooses how many rings pass before a call is forwarded. Load calls
''' PlaceForm and sets the labels. Each activation sets myStep to 3, clears and rebuilds the ring
''' list, then selects index RingsBeforeRedirect minus one. The list holds direct forwarding at
''' index 0 and 2 to 7 rings at indexes 1 to 6. So a stored 1 selects direct forwarding and 4
''' selects "4 rings", and the stored value must lie in 1 to 7.
''' </summary>
Public Class Step3_Foreward_after

    Private Sub InitForm()
        'some initializations
        PlaceForm()
    End Sub


    Private Sub InitNumberOfRings()
        Dim i As Integer
        cbNumberOfRings.Items.Clear()
        cbNumberOfRings.Items.Add(Languages.lngDirectForwarding)
        i = 2
        While i <= 7
            cbNumberOfRings.Items.Add(i.ToString + " " + Languages.lngRings)
            i += 1
        End While
    End Sub

    Private Sub SetNumberOfRings(ByVal n As Integer)
        cbNumberOfRings.SelectedIndex = n - 1
    End Sub

    Private Sub Step3_Foreward_after_Activated(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Activated
        myStep = 3
        btnBack.Visible = True
        btnSkip.Visible = False
        InitNumberOfRings()
        SetNumberOfRings(setups.RingsBeforeRedirect)
    End Sub

    Private Sub Step3_Foreward_after_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        InitForm()
        lblTitle.Text = "Forward After:"
        lblInfo.Text = "Please, enter number of Skype rings, after which the IxveNorr will forward the call to your mobile phone!"
    End Sub
End Class
