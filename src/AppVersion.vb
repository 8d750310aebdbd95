''' <summary>
''' Carries version details that are read from and written to XML through xml_access; Load and Save
''' turn every exception into a default instance or a False result rather than throwing.
''' </summary>
Public Class AppVersion
    Public CurrentVersion As String
    Public DownloadLink As String
    Public AppName As String
    Public ReleaseDate As Date

    Public Shared Function Load(ByVal FileName As String, Optional ByRef LoadError As Boolean = False) As AppVersion
        Try
            ' A path such as "C:\dir\" or ".xml" has no name part, so defaults come back and
            ' LoadError keeps whatever value the caller passed in.
            If System.IO.Path.GetFileNameWithoutExtension(FileName) = "" Then Return New AppVersion
            LoadError = False
            Return xml_access.XMLDeserializeObject(FileName, GetType(AppVersion))
        Catch ex As Exception
            LoadError = True
            Return New AppVersion
        End Try
    End Function

    Public Function Save(ByVal FileName As String) As Boolean
        Try
            xml_access.XMLSerializeObject(FileName, Me, GetType(AppVersion))
            Return True
        Catch
            Return False
        End Try
    End Function
End Class
