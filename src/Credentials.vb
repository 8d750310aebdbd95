''' <summary>
''' Shows a credentials dialog for the Gmail target and returns the name and password it holds
''' afterwards; when the user confirms with saving checked, Confirm(True) stores them and its errors
''' are ignored.
''' </summary>
Module Credentials
    Public Function GetLogin(Optional ByVal ForceShow As Boolean = False) As Creds
        Dim Credentials As Creds = New Creds
        Try
            Dim cred As New SecureCredentialsLibrary.CredentialsDialog(My.Application.Info.Title)
            cred.AlwaysDisplay = ForceShow
            cred.Caption = "Log in to your Gmail account"
            cred.Target = "mail.google.com"
            cred.SaveChecked = True

            If cred.Show() = DialogResult.OK Then
                If cred.SaveChecked Then
                    Try
                        cred.Confirm(True)
                    Catch ex As Exception

                    End Try
                End If
            End If
            ' These are copied whatever Show returned, so a cancelled dialog still yields its
            ' current fields; any exception returns the Creds built so far.
            Credentials.Username = cred.Name
            Credentials.Password = cred.Password
        Catch ex As Exception

        End Try
        Return Credentials
    End Function
End Module
