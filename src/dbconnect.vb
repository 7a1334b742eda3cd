' Opens one SQL Server connection per instance and runs parameterized commands and queries on it,
' using a server name read from a local config file. execqry and selectdata both attach the shared
' transaction dbt, so calls made between transbegin and transcommit run inside the same
' transaction. transbegin and transcommit keep a nesting count, so only the outermost pair
' actually begins and commits. A failure in execqry rolls the whole transaction back and clears
' that count.
Imports System.Data.SqlClient

Public Class dbconnect
    Dim sqlcon As New SqlConnection
    Dim conbak As New SqlConnection
    Public dbt As SqlTransaction
    Dim dbb As SqlTransaction
    ''' <summary>
    ''' Nesting depth of transbegin calls; 0 means no transaction is open and dbt is Nothing.
    ''' </summary>
    Dim trcount As Integer = 0

    Sub New()
        ' The connection is opened as soon as the object is built; if opening fails, sqlcon is
        ' left as Nothing.
        sqlcon = get_dbconnect()
    End Sub

    Function get_dbconnect() As SqlConnection

        Dim filpath As String = "C:\\Pririvo Infotech\config.txt"
        Dim serv As String = ""
        ' If the file is missing, serv stays empty and a connection string with an empty server is
        ' still built and tried.
        If My.Computer.FileSystem.FileExists(filpath) Then
            serv = My.Computer.FileSystem.ReadAllText(filpath)

        Else
            MessageBox.Show("File not found: " & filpath)
        End If
        Dim constring As String = ""
        constring = GetLocalHostServer(serv)
        sqlcon = New SqlConnection(constring)
        Try
            sqlcon.Open()
            Return sqlcon
        Catch ex As Exception
            Console.WriteLine(ex.ToString)
            Return Nothing
        End Try

    End Function
    Function execqry(ByVal qry As Object, ByVal ParamArray values() As Object) As Integer
        ' Placeholders in qry must be named @p0, @p1, ... to match the order of values.
        Dim execsqlcom = New SqlCommand(qry, sqlcon)
        AddParams(execsqlcom, values)
        Try
            execsqlcom.Transaction = dbt
            Dim count As Integer = execsqlcom.ExecuteNonQuery
            Return count
        Catch ex As Exception
            msg = ex.ToString : MsgBox(msg)
            ' The rollback discards every nested level at once, and -1 is returned in place of a
            ' row count to signal the failure.
            Call transrollback()
            Return -1
        End Try
    End Function

    Function selectdata(ByVal qry As Object, ByVal ParamArray values() As Object) As DataTable
        Dim dt As New DataTable
        Dim execsqlcom = New SqlCommand(qry, sqlcon)
        AddParams(execsqlcom, values)
        execsqlcom.Transaction = dbt
        Dim sqlad As New SqlDataAdapter(execsqlcom)
        Dim cnt As Integer = execsqlcom.ExecuteNonQuery
        sqlad.Fill(dt)
        Return dt
    End Function
    Function transbegin()

        ' Only the first call opens a real transaction. For example, begin, begin, commit, commit
        ' moves the count 1, 2, 1, 0, and only the last commit calls Commit.
        If trcount = 0 Then
            dbt = sqlcon.BeginTransaction()
            trcount = 1
        Else
            trcount = trcount + 1
        End If
        Return True
    End Function
    Function transcommit()
        trcount = trcount - 1
        If trcount = 0 Then
            dbt.Commit()
            dbt = Nothing
        End If
        Return True

    End Function
    Function transrollback()
        If trcount > 0 Then
            dbt.Rollback()
            trcount = 0
            dbt = Nothing
        End If
        Return True
    End Function
    ''' <summary>New SQL takes its values as @p0, @p1, ... in the order given.</summary>
    Private Sub AddParams(ByVal cmd As SqlCommand, ByVal values() As Object)
        For i = 0 To values.Length - 1
            ' A Nothing value becomes DBNull, so ("a", Nothing) binds @p0 = 'a' and @p1 = NULL.
            cmd.Parameters.AddWithValue("@p" & i, If(values(i), DBNull.Value))
        Next
    End Sub
    Private Function GetLocalHostServer(fileContents) As String
        Dim psswrd As String = ""
        Dim DB As String = ""

        ' The comparison is exact, so a trailing newline or space in the config file selects the
        ' Else branch.
        If fileContents = "SOLVINO\SQLEXPRESS" Then
            psswrd = "<db-password-local>"
            DB = "valrotro"
        Else
            psswrd = "<db-password>"
            DB = "velderix"
        End If

        Return "server=" & fileContents & ";uid=sa;pwd=" & psswrd & ";database=" & DB & ";"
    End Function

End Class
