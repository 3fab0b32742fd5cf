' Records who last changed a value and when, and whether that change was a user override.
Namespace Data
<Serializable()>
Public Class Parameter

    Public userModification As Boolean = False
    ''' <summary>
    ''' Zero ticks, which is DateTime.MinValue, until one of the setters runs.
    ''' </summary>
    Public modificationDate As New DateTime(0)
    Public lastUserName As String = ""

    Public Sub New()

    End Sub

    Public Sub New(ByVal userModification As Boolean)
        Me.userModification = userModification
    End Sub

    Public Sub setModificationInformations(ByVal userModification As Boolean, ByVal modificationDate As DateTime, ByVal userName As String)
        Me.userModification = userModification
        Me.modificationDate = modificationDate
        Me.lastUserName = userName
    End Sub

    ''' <summary>
    ''' Clears the override flag and stamps the current local time.
    ''' </summary>
    Public Sub setModificationToNormal(ByVal userName As String)
        Me.userModification = False
        Me.modificationDate = DateTime.Now
        Me.lastUserName = userName
    End Sub

End Class
End Namespace
