Imports System.Text.RegularExpressions
Public Class Step5_Add_Numbers_To_recieve_calls
    Private Sub InitForm()
        PlaceForm()
    End Sub
    Private Sub Step5_Add_Numbers_To_recieve_calls_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        myStep = 5
        btnBack.Visible = True
        btnSkip.Visible = False
        ' Clearing first stops entries from doubling when the form is activated again, for example
        ' after going back and then forward.
        lstReceivePhonesList.Items.Clear()
        Dim i As Integer = 0
        For i = 0 To setups.receiveList.Count - 1
            lstReceivePhonesList.Items.Add(setups.receiveList(i))
        Next
    End Sub
    Private Sub Step5_Add_Numbers_To_recieve_calls_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        InitForm()
        lblTitle.Text = "Receive Call List:"
        lblInfo.Text = "Please, enter phone numbers, you want your IxveNorr to receive calls from!"
    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        If txtAddNumber.Text = "" Then Exit Sub
        ' Accepts optional leading plus signs followed by digits only: "+4412345" passes, while
        ' "0044 123" fails on the space.
        Dim RegPhone As Regex = New Regex("^[+]*[0-9]+$")
        If RegPhone.IsMatch(txtAddNumber.Text) = False Then
            lblErrorMsg.Text = "Phone number is not valid!"
            lblErrorMsg.Visible = True
            Exit Sub
        Else
            lblErrorMsg.Text = ""
            lblErrorMsg.Visible = False
        End If
        ' A first entry reading "yourphone" in any letter case counts as a placeholder. It is
        ' taken out of both lists before the first real number goes in.
        If setups.receiveList.Count > 0 Then
            If setups.receiveList(0).ToLower = "yourphone" Then
                setups.receiveList.Remove("yourphone")
                lstReceivePhonesList.Items.Remove(lstReceivePhonesList.Items(0))
            End If
        End If
        lstReceivePhonesList.Items.Add(txtAddNumber.Text)
        setups.receiveList.Add(txtAddNumber.Text)
        txtAddNumber.Text = ""
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        If lstReceivePhonesList.SelectedItem = Nothing Then Exit Sub
        setups.receiveList.Remove(lstReceivePhonesList.SelectedItem.ToString)
        lstReceivePhonesList.Items.Remove(lstReceivePhonesList.SelectedItem)
    End Sub
    ' btnEdit
    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If lstReceivePhonesList.SelectedItem = Nothing Then Exit Sub
        txtAddNumber.Text = lstReceivePhonesList.SelectedItem.ToString
        lstReceivePhonesList.Items.Remove(lstReceivePhonesList.SelectedItem)
    End Sub
End Class
