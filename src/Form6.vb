Imports MySql.Data.MySqlClient

Public Class Form6

    Private Sub Form6_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Settings come from Var1 on each load, so setting Var1.Password wrong makes Open fail
        ' here.
        Dim connectionString As String = String.Format("server={0}; user id={1}; password={2}; database={3};", Var1.Server, Var1.User, Var1.Password, Var1.Database)
        Using connection As New MySqlConnection(connectionString)
            Try
                connection.Open()
            Catch ex As Exception
                ' On failure the user only gets a message and the grid is left unbound.
                MsgBox("Error in connection to database.")
                Exit Sub
            End Try

            Dim table As New DataTable
            ' Lists every account with accno first, so column 0 of the grid holds account numbers.
            Using adapter As New MySqlDataAdapter("SELECT accno, owner, balance, status, admin FROM users", connection)
                adapter.Fill(table)
            End Using
            DataGridView1.DataSource = table
        End Using
    End Sub
End Class
