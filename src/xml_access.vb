Imports System.IO
Imports System.Xml.Serialization

''' <summary>
''' Reads and writes objects as XML files. Every failure is thrown to the caller.
''' </summary>
Module xml_access

    Public Sub XMLSerializeObject(ByVal FileName As String, ByVal Obj As Object, ByVal ObjType As Type)
        Dim Serializer As New XmlSerializer(ObjType)
        Using Writer As New StreamWriter(FileName)
            Serializer.Serialize(Writer, Obj)
        End Using
    End Sub

    Public Function XMLDeserializeObject(ByVal FileName As String, ByVal ObjType As Type) As Object
        Dim Serializer As New XmlSerializer(ObjType)
        Using Reader As New StreamReader(FileName)
            Return Serializer.Deserialize(Reader)
        End Using
    End Function

End Module
