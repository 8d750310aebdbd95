''' <summary>
''' Checks in the background whether a newer release exists: StartVersionCheck downloads the version
''' file to a temporary file, and the completion handler reads it, compares versions and deletes the
''' file. Every path through the handler sets VersionCheckDone, and NewVersionAvailable is True only
''' for a higher remote version.
''' </summary>
Module VersionCheck
    Private Const VERSION_INFO As String = "http://updates.example/version/versioncheck.php"
    Private WithEvents wc As New Net.WebClient
    Private FileName As String = String.Empty
    Public VersionCheckDone As Boolean = False
    Public NewVersionAvailable As Boolean = False
    Public UserMessageShown As Boolean = False

    Public Sub StartVersionCheck()
        Try
            FileName = My.Computer.FileSystem.GetTempFileName
            wc.DownloadFileAsync(New Uri(VERSION_INFO), FileName)
        Catch ex As Exception
            FileName = String.Empty
        End Try
    End Sub

    Private Sub wc_downloaded(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs) Handles wc.DownloadFileCompleted
        Try
            Dim Ver As AppVersion
            ' Starting at True makes a path with no file name, for which Load leaves the flag
            ' alone, count as a failure.
            Dim LoadError As Boolean = True
            Ver = AppVersion.Load(FileName, LoadError)
            If Not LoadError Then
                Dim RemoteVersion As Version = New Version(Ver.CurrentVersion)
                If RemoteVersion > My.Application.Info.Version Then
                    NewVersionAvailable = True
                    VersionCheckDone = True
                Else
                    NewVersionAvailable = False
                    VersionCheckDone = True
                End If
            Else
                NewVersionAvailable = False
                VersionCheckDone = True
            End If
        Catch ex As Exception
            NewVersionAvailable = False
            VersionCheckDone = True
        Finally
            ' The temp file has been read, or the download failed, so it goes.
            If FileName <> String.Empty Then IO.File.Delete(FileName)
        End Try
    End Sub
End Module
