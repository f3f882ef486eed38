Imports MySqlConnector

Namespace Cylaza.Sysatro.CAS.Core

    ''' <summary>The EMR database (MariaDB), named by the "EMR" connection string of web.config.</summary>
    Friend Module Database

        Public Function Open() As MySqlConnection
            Dim conn As New MySqlConnection(System.Configuration.ConfigurationManager.ConnectionStrings("EMR").ConnectionString)
            conn.Open()
            Return conn
        End Function

        ''' <summary>A command whose values are the parameters @p0, @p1, … in order.</summary>
        Private Function Command(ByVal conn As MySqlConnection, ByVal tx As MySqlTransaction, ByVal sql As String, ByVal values() As Object) As MySqlCommand
            Dim cmd As New MySqlCommand(sql, conn, tx)
            For i As Integer = 0 To values.Length - 1
                cmd.Parameters.AddWithValue("@p" & i, If(values(i), DBNull.Value))
            Next
            Return cmd
        End Function

        Public Function GetTable(ByVal sql As String, ByVal ParamArray values() As Object) As DataTable
            Dim dt As New DataTable
            Using conn = Open(), reader = Command(conn, Nothing, sql, values).ExecuteReader()
                dt.Load(reader)
            End Using
            Return dt
        End Function

        ''' <summary>Runs the command in the transaction.</summary>
        Public Sub Execute(ByVal tx As MySqlTransaction, ByVal sql As String, ByVal ParamArray values() As Object)
            Command(tx.Connection, tx, sql, values).ExecuteNonQuery()
        End Sub

        ''' <summary>Runs work in one transaction: committed when it returns, rolled back when it throws.</summary>
        Public Sub InTransaction(ByVal work As Action(Of MySqlTransaction))
            Using conn = Open(), tx = conn.BeginTransaction()
                work(tx)
                tx.Commit()
            End Using
        End Sub

    End Module

End Namespace
