' Drives the windows as the program joins them, against the database that src/schema.sql makes.
' They share Var1 and the open windows: xunit runs the tests of one class one at a time.
Public Class XenBankTests
    Implements IDisposable

    ''' <summary>
    ''' Captured at construction so a test can break Var1.Password and Dispose can put it back.
    ''' </summary>
    Private ReadOnly password As String = Var1.Password

    Public Sub Dispose() Implements IDisposable.Dispose
        Var1.Password = password
        ' ToList snapshots the windows first, because closing one removes it from OpenForms during
        ' the loop.
        For Each form As Form In Application.OpenForms.Cast(Of Form).ToList()
            form.Close()
        Next
    End Sub

    Private Function Query(sql As String, ParamArray values() As Object) As String
        ' Uses the saved password, not Var1.Password, so setup and checks still reach the database
        ' while a test has set it wrong.
        Using connection As New MySqlConnection(String.Format("server={0}; user id={1}; password={2}; database={3};", Var1.Server, Var1.User, password, Var1.Database)),
              command As New MySqlCommand(sql, connection)
            ' Values bind by position to @p0, @p1 and so on.
            For i = 0 To values.Length - 1
                command.Parameters.AddWithValue("@p" & i, values(i))
            Next
            connection.Open()
            Return command.ExecuteScalar().ToString()
        End Using
    End Function

    ' Adds an account with PIN 1 1234 and balance 12.50, and returns its number.
    Private Function AddAccount(admin As Integer) As String
        ' LAST_INSERT_ID on the same connection returns the accno just made, and UUID() gives each
        ' account its own owner.
        Return Query("INSERT INTO users (owner, balance, pin1, pin2, admin) VALUES (UUID(), 12.5, '1234', '5678', @p0); SELECT LAST_INSERT_ID()", admin)
    End Function

    ' Runs action and returns the text of the MsgBox that it opened, if any, closing that box.
    Private Function MessageOf(action As Action) As String
        ' Stays Nothing when no box opens, which the tests read as success.
        Dim text As String = Nothing
        ' Started before action because a MsgBox blocks action until closed, and the tick closes
        ' it.
        Dim timer As New Timer With {.Interval = 200}
        AddHandler timer.Tick, Sub()
                                   For Each box As Form In Application.OpenForms
                                       If box.GetType().Name = "MessageBoxForm" Then
                                           text = box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(box)
                                           box.Close()
                                           Exit For
                                       End If
                                   Next
                               End Sub
        timer.Start()
        action()
        timer.Dispose()
        Return text
    End Function

    Private Function LogIn(button As Func(Of Form1, Button), accNo As String, pin As String) As String
        Dim form As New Form1
        form.Show()
        form.TextBox1.Text = accNo
        form.TextBox2.Text = pin
        ' The caller picks the button: the tests use Button1 for user login and Button3 for
        ' administrator login.
        Return MessageOf(AddressOf button(form).PerformClick)
    End Function

    <Fact>
    Public Sub StartOpensForm1AndEndsWithTheLastWindow()
        Dim titles As New List(Of String)
        Dim timer As New Timer With {.Interval = 200}
        AddHandler timer.Tick, Sub()
                                   Dim form = Application.OpenForms(0)
                                   titles.Add(form.Text)
                                   ' Form1 clicks Button2 to reach the new-account window, and
                                   ' every other window is closed, so Run returns once none
                                   ' remain.
                                   If TypeOf form Is Form1 Then DirectCast(form, Form1).Button2.PerformClick() Else form.Close()
                               End Sub
        timer.Start()
        ' Run shows the startup form and blocks until its message loop ends.
        Call New Global.XenBank.My.MyApplication().Run(New String() {})
        timer.Dispose()
        Assert.Equal({"XenBank Login", "XenBank New Account"}, titles)
    End Sub

    <Fact>
    Public Sub LogInOpensForm2WithTheAccount()
        Dim accNo = AddAccount(0)
        Dim owner = Query("SELECT owner FROM users WHERE accno = @p0", accNo)

        Assert.Null(LogIn(Function(f) f.Button1, accNo, "1234"))
        Assert.Equal(accNo, Var1.AccNo)
        Assert.Equal(owner, Var1.Owner)
        Assert.Empty(Application.OpenForms.OfType(Of Form1))
        Dim shown = Application.OpenForms.OfType(Of Form2).Single().Label1.Text
        Assert.Contains(owner, shown)
        ' AddAccount stored 12.5, and the label shows it as 12.50.
        Assert.Contains("12.50", shown)

        Assert.Equal("Incorrect login details!", LogIn(Function(f) f.Button1, accNo, "4321"))
        Var1.Password = "wrong"
        Assert.Equal("Error in connection to database.", LogIn(Function(f) f.Button1, accNo, "1234"))
        ' Failed logins add no second Form2.
        Assert.Single(Application.OpenForms.OfType(Of Form2))
    End Sub

    <Fact>
    Public Sub NewAccountAddsAnAccountThatLogsIn()
        Dim owner = Guid.NewGuid().ToString()
        Dim start As New Form1
        start.Show()
        start.Button2.PerformClick()
        Dim form = Application.OpenForms.OfType(Of FormNewAcc).Single()
        form.TextBox2.Text = "2468"
        form.TextBox3.Text = "1357"

        Dim count = Query("SELECT COUNT(*) FROM users")
        ' With the owner still empty the click must only warn, and the unchanged count shows
        ' nothing was inserted.
        Assert.NotNull(MessageOf(AddressOf form.Button1.PerformClick))
        Assert.Equal(count, Query("SELECT COUNT(*) FROM users"))
        form.TextBox1.Text = owner
        Var1.Password = "wrong"
        Assert.Equal("Error in connection to database.", MessageOf(AddressOf form.Button1.PerformClick))
        Var1.Password = password

        ' With the password restored the insert succeeds, and the number told must match the row
        ' found by owner and PINs.
        Dim told = MessageOf(AddressOf form.Button1.PerformClick)
        Dim accNo = Query("SELECT accno FROM users WHERE owner = @p0 AND pin1 = '2468' AND pin2 = '1357' AND admin = 0", owner)
        Assert.Equal("Your account number is: " & accNo, told)
        ' Success closes FormNewAcc and reopens Form1, which is closed so LogIn can open its own.
        Assert.True(form.IsDisposed)
        Application.OpenForms.OfType(Of Form1).Single().Close()
        Assert.Null(LogIn(Function(f) f.Button1, accNo, "2468"))
    End Sub

    <Fact>
    Public Sub AdministratorOpensForm6ListingTheAccounts()
        Dim accNo = AddAccount(1)
        Dim other = AddAccount(0)

        ' Button3 refuses a non-admin account even with its correct PIN.
        Assert.Equal("Incorrect login details!", LogIn(Function(f) f.Button3, other, "1234"))
        Assert.Empty(Application.OpenForms.OfType(Of Form6))
        Assert.Null(LogIn(Function(f) f.Button3, accNo, "1234"))
        Dim grid = Application.OpenForms.OfType(Of Form6).Single().DataGridView1
        Assert.Contains(other, grid.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells(0).Value.ToString()))

        Var1.Password = "wrong"
        ' Form6 connects in Load, so merely showing one with a bad password raises the message.
        Assert.Equal("Error in connection to database.", MessageOf(Sub() Call New Form6().Show()))
    End Sub
End Class
