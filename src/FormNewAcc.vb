Imports MySql.Data.MySqlClient

Public Class FormNewAcc

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' TextBox2 and TextBox3 are masked, so MaskCompleted rejects a partly typed PIN, and an
        ' empty owner stops before any database work.
        If TextBox1.Text = "" Or Not TextBox2.MaskCompleted Or Not TextBox3.MaskCompleted Then
            MsgBox("Please fill in all fields!")
            Exit Sub
        End If

        Dim connectionString As String = String.Format("server={0}; user id={1}; password={2}; database={3};", Var1.Server, Var1.User, Var1.Password, Var1.Database)
        Using connection As New MySqlConnection(connectionString)
            Try
                connection.Open()
            Catch ex As Exception
                MsgBox("Error in connection to database.")
                Exit Sub
            End Try

            ' Balance and admin are fixed at 0 and accno is left out, so the database assigns it.
            Using command As New MySqlCommand("INSERT INTO users (owner, balance, pin1, pin2, admin) VALUES (@Owner, 0, @Pin1, @Pin2, 0)", connection)
                command.Parameters.AddWithValue("@Owner", TextBox1.Text)
                command.Parameters.AddWithValue("@Pin1", TextBox2.Text)
                command.Parameters.AddWithValue("@Pin2", TextBox3.Text)
                command.ExecuteNonQuery()
                ' LastInsertedId reads that assigned accno from the same command.
                MsgBox("Your account number is: " & command.LastInsertedId)
            End Using
        End Using

        ' Reached only after a successful insert, since both message paths exit first; closing
        ' this window returns to login.
        Dim form As Form1 = New Form1
        form.Show()
        Me.Close()
    End Sub
End Class
