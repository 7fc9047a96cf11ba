Imports MySqlConnector

Namespace Cylaza.Mediware.CAS.Domain

    ''' <summary>
    ''' Opens connections to the store database named by the "StoreIssue" connection string and
    ''' runs parameterised SQL. Values are bound in order as @p0, @p1, ...
    ''' </summary>
    Friend NotInheritable Class Db

        ''' <summary>
        ''' Returns a connection that is already open. The caller owns it and must dispose it, as
        ''' the callers here do with Using. The connection string is read from configuration on
        ''' every call.
        ''' </summary>
        Friend Shared Function Open() As MySqlConnection
            Dim con As New MySqlConnection(ConfigurationManager.ConnectionStrings("StoreIssue").ConnectionString)
            con.Open()
            Return con
        End Function

        Friend Shared Function Command(ByVal con As MySqlConnection, ByVal tx As MySqlTransaction, ByVal sql As String, ByVal ParamArray values() As Object) As MySqlCommand
            Dim cmd As New MySqlCommand(sql, con, tx)
            For i As Integer = 0 To values.Length - 1
                cmd.Parameters.AddWithValue("@p" & i, If(values(i), DBNull.Value))
            Next
            Return cmd
        End Function

        Friend Shared Function Fill(ByVal cmd As MySqlCommand) As DataTable
            Dim dt As New DataTable
            Using da As New MySqlDataAdapter(cmd)
                da.Fill(dt)
            End Using
            Return dt
        End Function

        ''' <summary>
        ''' Opens its own connection with no transaction and closes it on return, so each call is a
        ''' separate statement on a fresh connection.
        ''' </summary>
        Friend Shared Function Query(ByVal sql As String, ByVal ParamArray values() As Object) As DataTable
            Using con As MySqlConnection = Open()
                Return Fill(Command(con, Nothing, sql, values))
            End Using
        End Function

    End Class

End Namespace
