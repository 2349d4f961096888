''' <summary>
''' Shows the logged-in account held in Var1 as four lines of Label1.
''' </summary>
Public Class Form2

    Private Sub Form2_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Label1.Text = "Account No.: " & Var1.AccNo & vbCrLf & "Owner: " & Var1.Owner & vbCrLf &
            "Balance: " & Var1.Balance & vbCrLf & "Status: " & Var1.Status
    End Sub
End Class
