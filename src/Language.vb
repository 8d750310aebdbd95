''' <summary>
''' Loads the language chosen in the registry into the shared LanguageStrings. The Language value is
''' a file name inside the Language folder beside the executable; a blank value, a missing file or a
''' registry error leaves the path empty, so the English defaults are used.
''' </summary>
Module Language
    Public LanguageStrings As DorneNiaLanguage
    Public Sub LoadCurrentLanguage()
        '   Read currently selected lang from registry
        Dim LanguageFile As String = String.Empty
        Try
            LanguageFile = CStr(My.Computer.Registry.GetValue(APP_REGISTRY_KEY, "Language", String.Empty))
            If LanguageFile <> String.Empty Then
                LanguageFile = My.Application.Info.DirectoryPath & "\Language\" & LanguageFile
                If Not System.IO.File.Exists(LanguageFile) Then LanguageFile = String.Empty
            End If
        Catch ex As Exception
        End Try
        '   Load language
        LanguageStrings = DorneNiaLanguage.Load(LanguageFile)
    End Sub

End Module
