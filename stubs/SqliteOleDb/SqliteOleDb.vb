' Stand-in for the OLE DB provider (System.Data.OleDb with the Jet engine), which Mono does not
' implement: only the connection, command, parameter, transaction and reader members the product
' calls. The work goes to SQLite through Mono.Data.Sqlite; the Jet connection string's Data Source
' names the SQLite database file. Parameters bind by position, as OLE DB binds them, and the Jet
' SQL that SQLite reads differently is turned into SQLite's form before it runs.
Namespace System.Data.OleDb

    Public Enum OleDbType
        [Integer] = 3
    End Enum

    Public Class OleDbConnection
        Friend ReadOnly db As SqliteConnection
        Friend pending As OleDbTransaction

        ' "Provider=...;Data Source=|DataDirectory|\dmm.mdb;..." names the file; |DataDirectory| is
        ' the program's folder and a relative path is read from the working folder.
        Public Sub New(ByVal connectionString As String)
            Dim m As Match = Regex.Match(connectionString, "Data Source\s*=\s*([^;]*)", RegexOptions.IgnoreCase)
            Dim path As String = m.Groups(1).Value.Trim().Replace("|DataDirectory|", AppDomain.CurrentDomain.BaseDirectory)
            path = path.Replace("\"c, IO.Path.DirectorySeparatorChar)
            db = New SqliteConnection("Data Source=" & path & ";FailIfMissing=True")
        End Sub

        Public Sub Open()
            db.Open()
        End Sub

        Public Sub Close()
            db.Close()
        End Sub

        Public Function BeginTransaction() As OleDbTransaction
            pending = New OleDbTransaction(Me, db.BeginTransaction())
            Return pending
        End Function
    End Class

    Public Class OleDbTransaction
        Private ReadOnly con As OleDbConnection
        Private ReadOnly tran As SqliteTransaction

        Friend Sub New(ByVal con As OleDbConnection, ByVal tran As SqliteTransaction)
            Me.con = con
            Me.tran = tran
        End Sub

        Public Sub Commit()
            tran.Commit()
            con.pending = Nothing
        End Sub

        Public Sub Rollback()
            tran.Rollback()
            con.pending = Nothing
        End Sub
    End Class

    Public Class OleDbParameter
        Public Property Value As Object
    End Class

    Public Class OleDbParameterCollection
        Friend ReadOnly items As New List(Of OleDbParameter)

        Public Function Add(ByVal name As String, ByVal type As OleDbType) As OleDbParameter
            Dim p As New OleDbParameter
            items.Add(p)
            Return p
        End Function

        Public Function AddWithValue(ByVal name As String, ByVal value As Object) As OleDbParameter
            Dim p As OleDbParameter = Add(name, OleDbType.Integer)
            p.Value = value
            Return p
        End Function

        Public Sub Clear()
            items.Clear()
        End Sub
    End Class

    Public Class OleDbCommand
        Public Property Connection As OleDbConnection
        Public Property Transaction As OleDbTransaction
        Public Property CommandText As String
        Public ReadOnly Property Parameters As New OleDbParameterCollection

        Public Function ExecuteNonQuery() As Integer
            Using cmd As SqliteCommand = Prepare()
                Return cmd.ExecuteNonQuery()
            End Using
        End Function

        Public Function ExecuteReader() As OleDbDataReader
            Dim cmd As SqliteCommand = Prepare()
            Return New OleDbDataReader(cmd, cmd.ExecuteReader())
        End Function

        ' Every ? and @name placeholder becomes @p1, @p2, ... in the order it stands, and takes the
        ' parameter added in that place. Quoted text and [names] are copied as they are.
        Private Function Prepare() As SqliteCommand
            If Connection.pending IsNot Transaction Then
                Throw New InvalidOperationException("The command's Transaction is not the pending transaction of its connection.")
            End If
            Dim sql As String = Regex.Replace(CommandText, "^\s*DELETE\s+\*\s+FROM\b", "DELETE FROM", RegexOptions.IgnoreCase)
            Dim cmd As SqliteCommand = Connection.db.CreateCommand()
            Dim text As New StringBuilder
            Dim close As Char = Nothing
            Dim n As Integer = 0
            Dim i As Integer = 0
            While i < sql.Length
                Dim c As Char = sql(i)
                If close <> Nothing Then
                    If c = close Then close = Nothing
                ElseIf c = "'"c Or c = """"c Then
                    close = c
                ElseIf c = "["c Then
                    close = "]"c
                ElseIf c = "?"c Or c = "@"c Then
                    If c = "@"c Then
                        While i + 1 < sql.Length AndAlso (Char.IsLetterOrDigit(sql(i + 1)) Or sql(i + 1) = "_"c)
                            i += 1
                        End While
                    End If
                    n += 1
                    text.Append("@p" & n)
                    cmd.Parameters.AddWithValue("@p" & n, Parameters.items(n - 1).Value)
                    i += 1
                    Continue While
                End If
                text.Append(c)
                i += 1
            End While
            cmd.CommandText = text.ToString()
            Return cmd
        End Function
    End Class

    Public Class OleDbDataReader
        Implements IDisposable
        Private ReadOnly cmd As SqliteCommand
        Private ReadOnly reader As SqliteDataReader

        Friend Sub New(ByVal cmd As SqliteCommand, ByVal reader As SqliteDataReader)
            Me.cmd = cmd
            Me.reader = reader
        End Sub

        Public Function Read() As Boolean
            Return reader.Read()
        End Function

        Default Public ReadOnly Property Item(ByVal name As String) As Object
            Get
                Return reader(name)
            End Get
        End Property

        ' Closing the reader also ends its statement, so the transaction can commit.
        Public Sub Close()
            reader.Close()
            cmd.Dispose()
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Close()
        End Sub
    End Class

End Namespace
