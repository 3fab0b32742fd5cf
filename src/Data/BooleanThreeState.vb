Namespace Data
''' <summary>
''' A yes/no answer that also knows whether it was given: isCompleted stays False until the user
''' answers, so an unanswered question is not read as "no".
''' </summary>
<Serializable()>
Public Class BooleanThreeState

    Public Property booleanValue As Boolean = False
    Public isCompleted As Boolean = False

    ''' <summary>
    ''' Required by XmlSerializer. The answer is not given yet.
    ''' </summary>
    Public Sub New()

    End Sub

    Public Sub New(ByVal booleanValue As Boolean, ByVal isCompleted As Boolean)
        Me.booleanValue = booleanValue
        Me.isCompleted = isCompleted
    End Sub

    ''' <summary>
    ''' "Oui" or "Non" once answered, "nothing" before, as the display shows it.
    ''' </summary>
    Public Function getBooleanValue() As String
        If Not isCompleted Then
            Return "nothing"
        ElseIf booleanValue Then
            Return "Oui"
        End If
        Return "Non"
    End Function

End Class
End Namespace
