' Opens the wizard at step zero. While hidden, it opens the database connection, loads the
' settings and language, and creates every step form's controls, then shows itself. A failed
' connection reports the error and ends the application.
Imports System.Data.OleDb
Public Class WelcomeForm
    Private Sub InitForm()
        PlaceForm()
        myStep = 0
        btnBack.Visible = False
        btnSkip.Visible = False
    End Sub
    Private Sub WelcomeForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Hide()
        InitForm()
        lblTitle.Text = "Welcome!"
        lblInfo.Text = "The current Wizard aims to help you make basic configuration of your Ixvenorr device."

        ConnectToDMM()
        LoadSetups()
        LoadLanguage()
        Step1_PIN_Code.CreateControl()
        Step2_Skipe_to_Phone.CreateControl()
        Step3_Foreward_after.CreateControl()
        Step4_Phone_to_Skype.CreateControl()
        Step5_Add_Numbers_To_recieve_calls.CreateControl()
        Step6_Phone_Divert.CreateControl()
        Me.Show()
    End Sub
    Private Sub ConnectToDMM()
        Try
            ' Data Source is a bare file name, so the Jet provider looks for dmm.mdb in the
            ' current working directory.
            dbCon = _
                New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=dmm.mdb;Persist Security Info=False")
            dbCon.Open()

        Catch ex As Exception
            MessageBox.Show("Error Connecting to DB" + ex.Message, "Error!", _
                MessageBoxButtons.OK, MessageBoxIcon.Error)
            dbCon.Close()
            Application.Exit()
            ' Application.Exit lets this Load go on; End stops it before the settings are read.
            End
        End Try
    End Sub
End Class
