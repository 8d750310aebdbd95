Imports System.Security.Cryptography
Imports System.Text

Namespace SecureCredentialsLibrary
''' <summary>
''' Asks for a user name and password, and keeps them per Target under
''' HKEY_CURRENT_USER\Software\SecureCredentialsLibrary, the password protected for the current
''' user.
''' </summary>
Public Class CredentialsDialog

    ''' <summary>
    ''' The trailing backslash makes Target the name of a subkey, one per target.
    ''' </summary>
    Private Const STORE_KEY As String = "HKEY_CURRENT_USER\Software\SecureCredentialsLibrary\"

    Public Property AlwaysDisplay As Boolean
    Public Property Caption As String = String.Empty
    Public Property Target As String = String.Empty
    ''' <summary>
    ''' Sets the check box's starting state and afterwards holds the user's choice. Show never
    ''' writes to the registry; only Confirm does.
    ''' </summary>
    Public Property SaveChecked As Boolean
    Public Property Name As String = String.Empty
    Public Property Password As String = String.Empty

    Private _Message As String

    Public Sub New(ByVal Message As String)
        _Message = Message
    End Sub

    ''' <summary>
    ''' Without AlwaysDisplay, a credential saved for Target is taken without a window. Otherwise
    ''' the modal dialog's button decides the result, and Name, Password and SaveChecked keep
    ''' what the user left in it.
    ''' </summary>
    Public Function Show() As DialogResult
        ' GetValue gives Nothing when either the key or the value is absent, and without
        ' AlwaysDisplay that is the only case that opens the window.
        Dim SavedName As String = CStr(My.Computer.Registry.GetValue(STORE_KEY & Target, "Name", Nothing))
        If Not AlwaysDisplay AndAlso SavedName IsNot Nothing Then
            Name = SavedName
            Dim Stored As String = CStr(My.Computer.Registry.GetValue(STORE_KEY & Target, "Password", String.Empty))
            ' Reverses Confirm's steps in the opposite order, Base64 first and then the
            ' current-user protection, so only the same Windows user can get the text back.
            Password = Encoding.UTF8.GetString(ProtectedData.Unprotect(Convert.FromBase64String(Stored), Nothing, DataProtectionScope.CurrentUser))
            Return DialogResult.OK
        End If

        Using dlg As New Form, lblMessage As New Label, lblName As New Label, txtName As New TextBox, _
              lblPassword As New Label, txtPassword As New TextBox, chkSave As New CheckBox, _
              btnOk As New Button, btnCancel As New Button
            lblMessage.SetBounds(12, 12, 260, 20)
            lblMessage.Text = _Message
            lblName.SetBounds(12, 41, 80, 20)
            lblName.Text = "User name:"
            txtName.SetBounds(92, 38, 180, 20)
            ' These Name values let callers find the controls through Controls("txtName") and so
            ' on.
            txtName.Name = "txtName"
            ' A saved name is shown even when AlwaysDisplay forced the window, but the password
            ' box always starts empty.
            txtName.Text = If(SavedName, String.Empty)
            lblPassword.SetBounds(12, 67, 80, 20)
            lblPassword.Text = "Password:"
            txtPassword.SetBounds(92, 64, 180, 20)
            txtPassword.Name = "txtPassword"
            txtPassword.UseSystemPasswordChar = True
            chkSave.SetBounds(12, 90, 260, 20)
            chkSave.Name = "chkSave"
            chkSave.Text = "Remember my password"
            chkSave.Checked = SaveChecked
            ' The buttons end at x = 272 (197 + 75), which leaves the same 12-pixel margin as the
            ' left edge within the 284-wide client area.
            btnOk.SetBounds(116, 120, 75, 23)
            btnOk.Name = "btnOk"
            btnOk.Text = "OK"
            ' A button with a DialogResult closes the modal dialog and makes ShowDialog return
            ' that value, and closing the window any other way returns Cancel.
            btnOk.DialogResult = DialogResult.OK
            btnCancel.SetBounds(197, 120, 75, 23)
            btnCancel.Name = "btnCancel"
            btnCancel.Text = "Cancel"
            btnCancel.DialogResult = DialogResult.Cancel
            With dlg
                .Text = Caption
                .FormBorderStyle = FormBorderStyle.FixedDialog
                .MaximizeBox = False
                .MinimizeBox = False
                .StartPosition = FormStartPosition.CenterScreen
                .ClientSize = New Size(284, 155)
                .Controls.AddRange(New Control() {lblMessage, lblName, txtName, lblPassword, txtPassword, chkSave, btnOk, btnCancel})
                ' Enter presses OK and Escape presses Cancel.
                .AcceptButton = btnOk
                .CancelButton = btnCancel
            End With
            Dim Result As DialogResult = dlg.ShowDialog()
            ' Values are read after the dialog closes but before Using disposes the controls, and
            ' they are copied on Cancel too.
            Name = txtName.Text
            Password = txtPassword.Text
            SaveChecked = chkSave.Checked
            Return Result
        End Using
    End Function

    ''' <summary>
    ''' True saves Name and Password for Target; False saves nothing.
    ''' </summary>
    Public Sub Confirm(ByVal Value As Boolean)
        If Not Value Then Exit Sub
        ' The password is encrypted for the current user and Base64-encoded because the registry
        ' value is a string, while the name is kept as plain text.
        Dim Cipher As Byte() = ProtectedData.Protect(Encoding.UTF8.GetBytes(Password), Nothing, DataProtectionScope.CurrentUser)
        My.Computer.Registry.SetValue(STORE_KEY & Target, "Name", Name)
        My.Computer.Registry.SetValue(STORE_KEY & Target, "Password", Convert.ToBase64String(Cipher))
    End Sub

End Class
End Namespace
