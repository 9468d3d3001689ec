' Stand-in for the maker's data-access library sys_ConData, which can't be had: it runs the callers' T-SQL
' on MariaDB (MySqlConnector), turning the few SQL Server-only constructs they send into MariaDB's.
Imports System.Configuration
Imports System.Text.RegularExpressions
Imports MySqlConnector

Namespace sys_ConData
    Public Class sys_ConData
        Public Enum cmdType
            Text = 0
            StoredProcedure = 1
        End Enum

        Private Const Lit As String = "N?'(?:[^']|'')*'"
        Private cn As MySqlConnection
        Private tr As MySqlTransaction
        Private cmd As MySqlCommand

        Public Sub New()
            ' Backslashes are plain characters both in the client's quoting of values and on the server.
            Dim b As New MySqlConnectionStringBuilder(ConfigurationManager.ConnectionStrings("S00DanhMuc").ConnectionString)
            b.NoBackslashEscapes = True
            cn = New MySqlConnection(b.ConnectionString)
        End Sub

        Public Function ExecQuery_ReturnTable(ByVal sql As String) As DataTable
            Return ExecCommand_ReturnTable(New MySqlCommand(sql))
        End Function

        Public Sub Add_NewCommand(ByVal text As String, Optional ByVal type As cmdType = cmdType.Text)
            cmd = New MySqlCommand(text)
            If type = cmdType.StoredProcedure Then cmd.CommandType = CommandType.StoredProcedure
        End Sub

        ' The value goes as it is; MariaDB converts it as SQL Server did for the declared type.
        Public Sub Add_MyParametersCommand(ByVal name As String, ByVal type As SqlDbType, ByVal value As Object)
            cmd.Parameters.AddWithValue(name, value)
        End Sub

        Public Function Get_NewCommand() As MySqlCommand
            Return cmd
        End Function

        Public Function ExecCommand_ReturnTable(ByVal c As MySqlCommand) As DataTable
            Try
                Prepare(c)
                Dim dt As New DataTable
                Using da As New MySqlDataAdapter(c)
                    da.Fill(dt)
                End Using
                Return dt
            Finally
                CloseConn()
            End Try
        End Function

        Public Sub ExecCommand_NoReturn(ByVal c As MySqlCommand)
            Try
                Prepare(c)
                c.ExecuteNonQuery()
            Finally
                CloseConn()
            End Try
        End Sub

        Public Function ExecCommand_Scalar(ByVal c As MySqlCommand) As Object
            Try
                Prepare(c)
                Return c.ExecuteScalar()
            Finally
                CloseConn()
            End Try
        End Function

        ' Writes the changed rows into the table of c's "SELECT * FROM <table>": rows found by primary key
        ' alone, DataTable columns the table lacks left out, auto-increment columns not inserted.
        Public Sub UpdateTable(ByVal c As MySqlCommand, ByVal dt As DataTable)
            Try
                Prepare(c)
                Using da As New MySqlDataAdapter(c), cb As New MySqlCommandBuilder(da)
                    cb.ConflictOption = ConflictOption.OverwriteChanges
                    da.Update(dt)
                End Using
            Finally
                CloseConn()
            End Try
        End Sub

        Public Sub BeginTransaction()
            OpenConn()
            tr = cn.BeginTransaction()
        End Sub

        Public Sub CommitTransaction()
            Try
                tr.Commit()
            Finally
                tr = Nothing
                CloseConn()
            End Try
        End Sub

        Public Sub RollBackTransaction()
            If tr Is Nothing Then Return
            Try
                tr.Rollback()
            Finally
                tr = Nothing
                CloseConn()
            End Try
        End Sub

        Private Sub OpenConn()
            If cn.State = ConnectionState.Open Then Return
            cn.Close()
            cn.Open()
            ' A doubled quote is the only escape, as in SQL Server.
            Using c As New MySqlCommand("SET SESSION sql_mode = CONCAT(@@sql_mode, ',NO_BACKSLASH_ESCAPES')", cn)
                c.ExecuteNonQuery()
            End Using
        End Sub

        ' The connection stays open only while a transaction is.
        Private Sub CloseConn()
            If tr Is Nothing Then cn.Close()
        End Sub

        Private Sub Prepare(ByVal c As MySqlCommand)
            OpenConn()
            c.Connection = cn
            c.Transaction = tr
            If c.CommandType = CommandType.Text Then c.CommandText = ToMariaDB(c.CommandText)
        End Sub

        ' T-SQL -> MariaDB, for the shapes the callers send (the rewrites leave translated text as it is).
        Private Function ToMariaDB(ByVal sql As String) As String
            ' "[exec] [dbo.]proc 'a',N'b'" -> "CALL proc('a',N'b', NULL...)", omitted trailing arguments NULL.
            Dim m As Match = Regex.Match(sql, "^\s*(?:exec\s+)?((?:dbo\.)?(\w+))\s*(" & Lit & "(?:\s*,\s*" & Lit & ")*)?\s*$", RegexOptions.IgnoreCase)
            If m.Success Then
                Dim args As New List(Of String)
                For Each a As Match In Regex.Matches(m.Groups(3).Value, Lit)
                    args.Add(a.Value)
                Next
                Using c As New MySqlCommand("SELECT COUNT(*) FROM information_schema.PARAMETERS WHERE SPECIFIC_SCHEMA = DATABASE() AND SPECIFIC_NAME = @name AND ORDINAL_POSITION > 0", cn, tr)
                    c.Parameters.AddWithValue("@name", m.Groups(2).Value)
                    Dim n As Integer = CInt(c.ExecuteScalar())
                    Do While args.Count < n
                        args.Add("NULL")
                    Loop
                End Using
                Return "CALL " & m.Groups(1).Value & "(" & String.Join(", ", args) & ")"
            End If
            ' select top N ... -> select ... LIMIT N
            sql = Regex.Replace(sql, "^(\s*select\s+)top\s+(\d+)\s+(.*)$", "$1$3 LIMIT $2", RegexOptions.IgnoreCase Or RegexOptions.Singleline)
            ' alias = expression in the select list -> expression AS alias
            m = Regex.Match(sql, "^(\s*select\s+)(.*?)(\s+from\s.*)$", RegexOptions.IgnoreCase Or RegexOptions.Singleline)
            If m.Success Then
                Dim items() As String = m.Groups(2).Value.Split(","c)
                For i As Integer = 0 To items.Length - 1
                    items(i) = Regex.Replace(items(i), "^\s*(\w+)\s*=\s*(.*?)\s*$", "$2 AS $1", RegexOptions.Singleline)
                Next
                sql = m.Groups(1).Value & String.Join(",", items) & m.Groups(3).Value
            End If
            sql = Regex.Replace(sql, "^\s*delete\s+(?!from\s)", "delete from ", RegexOptions.IgnoreCase)
            Return Regex.Replace(sql, "convert\s*\(\s*varchar\s*\(\s*8\s*\)\s*,\s*([^,()]+?)\s*,\s*112\s*\)", "date_format($1, '%Y%m%d')", RegexOptions.IgnoreCase)
        End Function
    End Class
End Namespace
