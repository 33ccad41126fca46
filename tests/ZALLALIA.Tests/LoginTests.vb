Imports Xunit
Imports ZALLALIA

''' <summary>The login window (FrmStart) against the seed users of db/seed.sql, in Local mode.</summary>
<Collection("ui")>
Public Class LoginTests
    ''' <summary>
    ''' Shows FrmStart in Local mode with the fields filled but does not log in; each test then
    ''' calls Login1 inside Dialogs.Run, which collects the messages it shows.
    ''' </summary>
    Private Shared Function LocalLogin(login As String, password As String) As FrmStart
        Dim f As New FrmStart()
        f.Show()
        f.RadioButton2.Checked = True ' Local: the settings' database (App.config: 127.0.0.1)
        f.txtLogin.Text = login
        f.txtPassword.Text = password
        Return f
    End Function

    <Fact>
    Public Sub WrongPasswordSaysErrorAtLogin()
        Dim f = LocalLogin("demo", "wrong")
        Dim d = Dialogs.Run(AddressOf f.Login1)
        Assert.Equal({"Error at login"}, d.Messages)
    End Sub

    <Fact>
    Public Sub EmptyFieldSaysMustEnterAllFields()
        Dim f = LocalLogin("demo", "")
        Dim d = Dialogs.Run(AddressOf f.Login1)
        Assert.Equal({"Must enter all fields"}, d.Messages)
    End Sub

    <Fact>
    Public Sub SixthAttemptClosesTheWindow()
        Dim f = LocalLogin("demo", "wrong")
        ' Six wrong attempts in one run: five of them say "Error at login", the last message is
        ' the attempt limit, and the window is disposed.
        Dim d = Dialogs.Run(Sub()
                                For i = 1 To 6
                                    f.Login1()
                                Next
                            End Sub)
        Assert.Equal("You have exceded the amounts of valid attempts...", d.Messages.Last)
        ' The sorted order makes the check independent of the order the product list comes in.
        Assert.Equal(5, d.Messages.Where(Function(m) m = "Error at login").Count())
        Assert.True(f.IsDisposed)
    End Sub

    <Fact>
    Public Sub SeveralModelsLeadToTheModelStep()
        Dim f = LocalLogin("multi", "multi")
        ' A user with several models gets no message from Login1; the model combo is shown instead
        ' of a window opening.
        Dim d = Dialogs.Run(AddressOf f.Login1)
        Assert.Empty(d.Messages)
        Assert.True(f.cboModels.Visible)
        Assert.Equal({"Analyzer", "Planner"}, f.cboProducts.Items.Cast(Of DataRowView).Select(Function(r) CStr(r("Display"))).OrderBy(Function(s) s))
        ' Choosing a product fills cboModels with that product's models.
        f.cboProducts.SelectedIndex = 0 ' Analyzer: both seed models
        Assert.Equal(2, f.cboModels.Items.Count)
    End Sub

    ''' <summary>Typing a longer login through "user" (which switches to Local) gives back the Web mode once it reads "user1".</summary>
    <Fact>
    Public Sub ALoginLongerThanUserKeepsTheChosenMode()
        Dim f As New FrmStart()
        f.Show()
        f.txtLogin.Text = "user"
        Assert.True(f.RadioButton2.Checked)
        f.txtLogin.Text = "user1"
        Assert.True(f.RadioButton1.Checked)
        Assert.False(Utilities.Is_Offline_mode)
        ' Nothing here closes the window, so the test disposes it itself.
        f.Dispose()
    End Sub
End Class
