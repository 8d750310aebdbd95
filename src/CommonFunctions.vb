''' <summary>
''' Reports whether a request to a fixed public web page gets a response; any exception, from name
''' lookup, timeout or an HTTP error status, makes IsConnectionAvailable return False.
''' </summary>
Module CommonFunctions
    Public Function IsConnectionAvailable() As Boolean
        Dim objUri As New System.Uri("http://www.google.com/")
        Dim objWebReq As System.Net.WebRequest
        objWebReq = System.Net.WebRequest.Create(objUri)
        Dim objResp As System.Net.WebResponse
        objResp = Nothing
        Try
            objResp = objWebReq.GetResponse
            objResp.Close()
            objWebReq = Nothing
            Return True
        Catch ex As Exception
            objWebReq = Nothing
            Return False
        End Try

    End Function

End Module
