' Stores a SIM PIN in the Setups table through the main form's shared connection. The update runs
' inside a transaction, and any failure rolls it back.
Imports System.Data.OleDb
Module MPINManager

    Public Sub UpdateSIMPIN(ByVal pin As String)

        Dim SqlCmd As New OleDbCommand
        SqlCmd.Connection = MainForm.dbCon

        Dim SqlTran As OleDbTransaction
        SqlTran = MainForm.dbCon.BeginTransaction
        SqlCmd.Transaction = SqlTran

        ' OleDb binds parameters by position to each ?, so the "@SIMPIN" name below is ignored and
        ' only order matters.
        Dim Sql As String = "UPDATE Setups SET SIMPIN = ?"

        Try
            SqlCmd.CommandText = Sql
            SqlCmd.Parameters.AddWithValue("@SIMPIN", pin)
            SqlCmd.ExecuteNonQuery()
            SqlTran.Commit()
        Catch
            SqlTran.Rollback()
        End Try
    End Sub

End Module
