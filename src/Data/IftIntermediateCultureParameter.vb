' Holds the cost of one IFT unit for a program type, with -1 as the default cost.
Namespace Data
<Serializable()> Public Class IftIntermediateCultureParameter
    Inherits Parameter

    Public programType As String = ""

    Public cost As parameterValue = New parameterValue("coût de l'unité d'IFT", -1, "€/ha/unité d'IFT", False)


    Public Sub New()

    End Sub

    Public Sub New(programType As String, costValue As Double)
        Me.programType = programType
        Me.cost.value = costValue
    End Sub


End Class
End Namespace
