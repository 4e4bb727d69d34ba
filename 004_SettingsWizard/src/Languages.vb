Imports System.Data.OleDb
Module Languages
    Dim CurrentLanguageID As Integer
    Public AddTitle As String
    Public EditTitle As String
    Public AddLabel As String
    Public EditLabel As String
    Public AddOK As String
    Public EditOK As String
    Public AddCancel As String
    Public EditCancel As String
    Public lngRings As String
    Public lngDirectForwarding As String

    Public Sub LoadLanguage()
        Dim myCmd As OleDbCommand = New OleDbCommand
        ' Settings.dbCon must already be open. Otherwise ExecuteReader throws, the Catch shows
        ' it, and the text fields keep their previous values.
        myCmd.Connection = Settings.dbCon
        ' The language stored in the settings, which ChangeCurrentLanguage sets.
        Dim myStr As String = "Select * FROM Languages WHERE [id] = (SELECT [Language] FROM Setups WHERE UserID = 1)"
        Dim reader As OleDbDataReader
        Try
            myCmd.CommandText = myStr
            reader = myCmd.ExecuteReader
            Using (reader)
                ' If no row matches, or a column is DBNull, reading the columns throws and is
                ' shown.
                reader.Read()
                ChangeComponentsNames(reader)
            End Using

        Catch ex As Exception
            MessageBox.Show("Error Loading Language: " + ex.Message, "Error!", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub ChangeComponentsNames(ByRef reader As OleDbDataReader)
        lngRings = CStr(reader("SRing"))
        lngDirectForwarding = CStr(reader("SDirectForward"))
    End Sub

    Public Sub ChangeCurrentLanguage(ByVal LanguageID As Integer)
        Dim myCmd As OleDbCommand = New OleDbCommand
        myCmd.Connection = Settings.dbCon
        ' There is no WHERE clause, so every row in Setups takes the new language.
        Dim myStr As String = "Update Setups SET [Language] = @languageID"
        Try
            myCmd.CommandText = myStr
            ' OleDb binds parameters by position, not by name, so add them in the order they
            ' appear in the SQL.
            myCmd.Parameters.Add("@languageID", OleDbType.Integer).Value = LanguageID
            myCmd.ExecuteNonQuery()
        Catch ex As Exception
            MessageBox.Show("Error Saving Language: " + ex.Message, "Error!", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
End Module
