''' <summary>
''' Fourth wizard page, which sets how incoming phone calls are handled. Load calls PlaceForm and
''' sets the labels. Each activation sets myStep to 4 and mirrors setups.recieveCallsFromAny into
''' the two radio buttons: rdRecieveAny is checked when it is true, and rdReceiveOnly is checked
''' when it is false.
''' </summary>
Public Class Step4_Phone_to_Skype

    Private Sub InitForm()
        'some initializations
        PlaceForm()
    End Sub

    Private Sub Step4_Phone_to_Skype_Activated(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Activated
        myStep = 4
        btnBack.Visible = True
        btnSkip.Visible = False
        rdRecieveAny.Checked = setups.recieveCallsFromAny
        rdReceiveOnly.Checked = Not setups.recieveCallsFromAny
    End Sub

    Private Sub Step4_Phone_to_Skype_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        InitForm()
        lblTitle.Text = "Phone To Skype:"
        lblInfo.Text = "Please, specify the way that IxveNorr handles incoming mobile calls!"

    End Sub

End Class
