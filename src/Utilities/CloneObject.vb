' Deep-copies an object by BinaryFormatter-serializing it into a MemoryStream, rewinding to the
' start, and deserializing a new graph, so the object and everything it references must be
' serializable.
Imports System.IO
Imports System.Runtime.Serialization.Formatters.Binary
Namespace Utilities
    '<summary>
    '     Classe permettant de cloner un objet 
    '</summary>
    Public Class CloneObject

        Shared Function clone(ByVal objet As Object) As Object
            Dim monStream As MemoryStream = New MemoryStream
            Dim monFormateur As BinaryFormatter = New BinaryFormatter
            monFormateur.Serialize(monStream, objet)
            monStream.Seek(0, SeekOrigin.Begin)
            clone = monFormateur.Deserialize(monStream)
        End Function

    End Class
End Namespace
