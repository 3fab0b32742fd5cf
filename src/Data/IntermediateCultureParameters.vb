' Holds an intermediate culture's name and implantation cost, the cost defaulting to -1.
Namespace Data
<Serializable()> Public Class IntermediateCultureParameters
    Inherits Parameter

    Public name As String = ""
    Public cost As parameterValue = New parameterValue("coûts d'implantation", -1, "€/ha", False)

    Public Sub New()

    End Sub

    Public Sub New(name As String, costValue As Double)
        Me.name = name
        Me.cost.value = costValue
    End Sub

End Class
End Namespace
