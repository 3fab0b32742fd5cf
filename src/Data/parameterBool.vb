' Wraps a three-state boolean with a label, unit and flag, in the same shape as the numeric and
' text parameters.
Namespace Data
<Serializable()>
Public Class parameterBool

    Public value As New BooleanThreeState()

    Public name As String = ""
    Public unit As String = ""
    Public isItkParameter As Boolean = True

    Public Sub New()

    End Sub

    Public Sub New(ByVal name As String, ByVal unit As String, ByVal value As Object, ByVal isItkParameter As Boolean)
        MyBase.New()
        Me.name = name
        Me.unit = unit
        ' The Object argument is converted to BooleanThreeState at run time.
        Me.value = value
        Me.isItkParameter = isItkParameter
    End Sub

    Public Function getValueIsDouble() As Boolean
        Return False
    End Function

    Public Function getValue() As String
        Return Me.value.getBooleanValue()
    End Function

End Class
End Namespace
