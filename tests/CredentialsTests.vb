''' <summary>
''' Drives Credentials.GetLogin on the shared UI thread against accounts written with SaveAccount,
''' and reads the registry key that CredentialsDialog uses to check what was saved. The modal dialog
''' is started with PostToUi and filled through its named controls, because Invoke would block until
''' the dialog closed.
''' </summary>
Public Class CredentialsTests
    ''' <summary>
    ''' This is CredentialsDialog's key with the Target that SaveAccount sets appended.
    ''' </summary>
    Private Const STORE_KEY As String = "HKEY_CURRENT_USER\Software\SecureCredentialsLibrary\mail.google.com"

    Private Function LoginWithoutWindow() As Creds
        Dim Login As Creds = Nothing
        PostToUi(Sub() Login = Credentials.GetLogin())
        ' If a window opened instead, Login stays Nothing and this times out after 5 seconds.
        WaitFor(Function() Login IsNot Nothing, 5000)
        Return Login
    End Function

    <Fact>
    Public Sub SavedAccountIsReturnedWithoutWindowAndPasswordIsNotStoredPlain()
        SaveAccount("kari@example.com", "hemmelig")
        Dim Login As Creds = LoginWithoutWindow()
        Assert.Equal("kari@example.com", Login.Username)
        Assert.Equal("hemmelig", Login.Password)
        Dim Stored As String = CStr(My.Computer.Registry.GetValue(STORE_KEY, "Password", ""))
        Assert.NotEmpty(Stored)
        Assert.DoesNotContain("hemmelig", Stored)
        ' Neither the plain password nor its plain Base64 form may appear, so the stored text must
        ' be encrypted.
        Assert.DoesNotContain(Convert.ToBase64String(Text.Encoding.UTF8.GetBytes("hemmelig")), Stored)
    End Sub

    Private ShownName As String

    ''' <summary>
    ''' Runs "Change account..."'s GetLogin(True), fills the dialog and presses a button. ShownName keeps the name the dialog showed.
    ''' </summary>
    Private Function LoginThroughDialog(ByVal Name As String, ByVal Password As String, ByVal Remember As Boolean, ByVal Button As String) As Creds
        Dim Login As Creds = Nothing
        PostToUi(Sub() Login = Credentials.GetLogin(True))
        Dim Dialog As Form = Nothing
        WaitFor(Function()
                    ' The dialog is found by its title, which CredentialsDialog takes from
                    ' Caption.
                    Dialog = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.Text = "Log in to your Gmail account")
                    Return Dialog IsNot Nothing
                End Function)
        OnUi(Sub()
                 ShownName = Dialog.Controls("txtName").Text
                 Dialog.Controls("txtName").Text = Name
                 Dialog.Controls("txtPassword").Text = Password
                 CType(Dialog.Controls("chkSave"), CheckBox).Checked = Remember
                 CType(Dialog.Controls(Button), Button).PerformClick()
             End Sub)
        ' Either button closes the dialog, after which GetLogin returns and Login is set.
        WaitFor(Function() Login IsNot Nothing)
        Return Login
    End Function

    <Fact>
    Public Sub DialogOkReturnsWhatWasTypedAndSavesItWhenRemembered()
        SaveAccount("old@example.com", "old")
        Dim Login As Creds = LoginThroughDialog("new@example.com", "nytt", True, "btnOk")
        ' The saved name fills the box even though GetLogin(True) forced the window.
        Assert.Equal("old@example.com", ShownName)
        Assert.Equal("new@example.com", Login.Username)
        Assert.Equal("nytt", Login.Password)
        Assert.Equal("new@example.com", My.Computer.Registry.GetValue(STORE_KEY, "Name", ""))
        Assert.Equal("nytt", LoginWithoutWindow().Password)
    End Sub

    <Fact>
    Public Sub CancelOrOkWithoutRememberSavesNothing()
        SaveAccount("old@example.com", "old")
        ' Cancel still returns the typed name, but it must not replace the saved account.
        Dim Login As Creds = LoginThroughDialog("new@example.com", "nytt", True, "btnCancel")
        Assert.Equal("new@example.com", Login.Username)
        LoginThroughDialog("other@example.com", "annet", False, "btnOk")
        Dim Saved As Creds = LoginWithoutWindow()
        Assert.Equal("old@example.com", Saved.Username)
        Assert.Equal("old", Saved.Password)
    End Sub

End Class
