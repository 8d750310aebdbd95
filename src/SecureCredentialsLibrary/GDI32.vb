' Declares the GDI DeleteObject function so managed code can release GDI handles.
Namespace SecureCredentialsLibrary
Public NotInheritable Class GDI32

    <System.Runtime.InteropServices.DllImport("gdi32.dll")> _
    Public Shared Function DeleteObject(ByVal hObject As IntPtr) As Boolean
    End Function

    ''' <summary>
    ''' The private constructor prevents instances, so the class only exposes shared declarations.
    ''' </summary>
    Private Sub New()
    End Sub

End Class
End Namespace
