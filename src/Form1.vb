' Handles the login window: it checks an account number and PIN against the users table in MySQL
' and opens the next form on a match. Button1 is the customer login, Button3 is the admin login,
' and Button2 opens the new-account form. The connection settings are read from Var1, and a
' successful customer login writes that user's row back into Var1. Each successful path closes
' this form after showing the next one.
Imports MySql.Data.MySqlClient

Public Class Form1

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' The connection string is rebuilt from Var1 on every click, so a change to the server
        ' settings takes effect on the next attempt.
        Dim connectionString As String = String.Format("server={0}; user id={1}; password={2}; database={3};", Var1.Server, Var1.User, Var1.Password, Var1.Database)
        Using connection As New MySqlConnection(connectionString)
            Try
                connection.Open()
            Catch ex As Exception
                MsgBox("Error in connection to database.")
                ' Exit Sub inside the Using block still disposes the connection.
                Exit Sub
            End Try

            Try
                Using command As New MySqlCommand("SELECT * FROM users WHERE accno = @AccNo AND pin1 = @Pin1", connection)
                    command.Parameters.AddWithValue("@AccNo", TextBox1.Text)
                    command.Parameters.AddWithValue("@Pin1", TextBox2.Text)
                    Using reader As MySqlDataReader = command.ExecuteReader
                        ' The loop body exits on the first row, so only one matching row is ever
                        ' used. If no row matches, control drops through to the incorrect-login
                        ' message.
                        While reader.Read()
                            ' Var1 is filled with this user's fields before Form2 is created.
                            Var1.AccNo = reader.Item("accno")
                            Var1.Owner = reader.Item("owner")
                            Var1.Balance = reader.Item("balance")
                            Var1.Pin1 = reader.Item("pin1")
                            Var1.Pin2 = reader.Item("pin2")
                            Var1.Status = reader.Item("status")
                            Dim form As Form2 = New Form2
                            form.Show()
                            Me.Close()
                            Exit Sub
                        End While
                    End Using
                End Using
            Catch ex As Exception
                MsgBox("Exception in collecting data from database. Exception is :" & ex.Message)
                Exit Sub

            End Try
        End Using
        ' This is reached only when the query returned no rows and nothing threw.
        MsgBox("Incorrect login details!")
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ' No database check happens here. This form is simply swapped for FormNewAcc.
        Dim form As FormNewAcc = New FormNewAcc
        form.Show()
        Me.Close()
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Dim connectionString As String = String.Format("server={0}; user id={1}; password={2}; database={3};", Var1.Server, Var1.User, Var1.Password, Var1.Database)
        Using connection As New MySqlConnection(connectionString)
            Try
                connection.Open()
            Catch ex As Exception
                MsgBox("Error in connection to database.")
                Exit Sub
            End Try

            Try
                ' This repeats Button1's check with an extra admin = 1 condition. Unlike Button1,
                ' it does not copy the row into Var1 before opening Form6.
                Using command As New MySqlCommand("SELECT * FROM users WHERE accno = @AccNo AND pin1 = @Pin1 AND admin = 1", connection)
                    command.Parameters.AddWithValue("@AccNo", TextBox1.Text)
                    command.Parameters.AddWithValue("@Pin1", TextBox2.Text)
                    Using reader As MySqlDataReader = command.ExecuteReader
                        While reader.Read()
                            Dim form As Form6 = New Form6
                            form.Show()
                            Me.Close()
                            Exit Sub
                        End While
                    End Using
                End Using
            Catch ex As Exception
                MsgBox("Exception in collecting data from database. Exception is :" & ex.Message)
                Exit Sub

            End Try
        End Using
        MsgBox("Incorrect login details!")
    End Sub
End Class
