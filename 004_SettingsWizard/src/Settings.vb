' Loads the user's call-forwarding settings into the shared setups value. LoadSetups reads the
' single Setups row for UserID 1, then every receiveLists row for that user. Both reads run on
' dbCon inside one transaction, which is committed on success and rolled back on any error. dbCon
' must already be open, and the Languages module uses the same connection.
Imports System.Data.OleDb
Module Settings

    Public myStep As Integer

    Structure mySetups
        Dim SIMPIN As String
        Dim RedirectNumber As String
        Dim RingsBeforeRedirect As Integer
        Dim recieveCallsFromAny As Boolean
        Dim RedirectonlytoSkype As Boolean
        Dim redirectSkypeName As String
        Dim receiveList As List(Of String)
    End Structure

    Public setups As mySetups
    Public dbCon As OleDbConnection

    Public Sub LoadSetups()
        ' Each call starts a fresh list, so repeated loads do not pile up entries.
        setups.receiveList = New List(Of String)
        Dim myCmd As OleDbCommand = New OleDbCommand
        myCmd.Connection = dbCon
        Dim reader As OleDbDataReader
        Dim myStr As String
        ' This is outside the Try, so a closed dbCon throws to the caller instead of showing a
        ' message.
        Dim myTran As OleDbTransaction = dbCon.BeginTransaction
        myCmd.Transaction = myTran
        myStr = "SELECT SIMPIN, RingsBeforeRedirect, RedirectNumber, recieveCallsFromAny, RedirectonlytoSkype, redirectSkypeName from Setups where UserID = 1"
        Try
            myCmd.CommandText = myStr
            reader = myCmd.ExecuteReader()
            ' If no row matches, reading the columns throws and is handled below.
            reader.Read()
            setups.SIMPIN = CStr(reader("SIMPIN"))
            setups.RedirectNumber = CStr(reader("RedirectNumber"))
            setups.RingsBeforeRedirect = CInt(reader("RingsBeforeRedirect"))
            setups.recieveCallsFromAny = CBool(reader("recieveCallsFromAny"))
            setups.RedirectonlytoSkype = CBool(reader("RedirectonlytoSkype"))
            setups.redirectSkypeName = CStr(reader("redirectSkypeName"))
            ' The first reader must be closed before the command runs its second query.
            reader.Close()
            myStr = "SELECT * from receiveLists where UserId=1"
            myCmd.CommandText = myStr
            reader = myCmd.ExecuteReader()
            ' If no rows match, the list stays empty.
            While reader.Read
                setups.receiveList.Add(CStr(reader("receiveList")))
            End While
            reader.Close()
            myTran.Commit()
        Catch ex As Exception
            ' Fields assigned before the error keep their new values, and the list may be partly
            ' filled; the error is shown.
            If reader IsNot Nothing Then reader.Close()
            myTran.Rollback()
            MessageBox.Show("Error Loading Settings: " + ex.Message, "Error!", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
End Module
