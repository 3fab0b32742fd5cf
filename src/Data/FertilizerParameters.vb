' Holds one fertilizer's name, its energy cost and its costs in three price contexts, each value
' defaulting to -1 until it is given.
Namespace Data
<Serializable()> Public Class FertilizerParameters
    Inherits Parameter

    Public name As String = ""
    Public NRJCost As parameterValue = New parameterValue("Coûts NRJ", -1, "GJ/Kg", False)

    Public costLowPriceContext As parameterValue = New parameterValue("Coût : contexte prix bas", -1, "€/kgN", False)
    Public costMiddlePriceContext As parameterValue = New parameterValue("Coût : contexte prix moyen", -1, "€/kgN", False)
    Public costHighPriceContext As parameterValue = New parameterValue("Coût : contexte prix haut", -1, "€/kgN", False)

    Public Sub New()

    End Sub

    ''' <summary>
    ''' Sets the same values as setParametersValues; the labels, units and flags of each
    ''' parameterValue keep their field defaults.
    ''' </summary>
    Public Sub New(name As String, NRJCostValue As Double, costLowPriceContextValue As Double, costMiddlePriceContextValue As Double, costHighPriceContextValue As Double)
        Me.name = name
        Me.NRJCost.value = NRJCostValue
        Me.costLowPriceContext.value = costLowPriceContextValue
        Me.costMiddlePriceContext.value = costMiddlePriceContextValue
        Me.costHighPriceContext.value = costHighPriceContextValue
    End Sub

    Public Sub setParametersValues(name As String, NRJCostValue As Double, costLowPriceContextValue As Double, costMiddlePriceContextValue As Double, costHighPriceContextValue As Double)
        Me.name = name
        Me.NRJCost.value = NRJCostValue
        Me.costLowPriceContext.value = costLowPriceContextValue
        Me.costMiddlePriceContext.value = costMiddlePriceContextValue
        Me.costHighPriceContext.value = costHighPriceContextValue
    End Sub

    ''' <summary>
    ''' Returns the energy cost, but the -1 default yields 0 after a message box naming the
    ''' fertilizer. The stored value is not changed, so the box appears again on every call while it
    ''' stays -1.
    ''' </summary>
    Public Function getNRJcostValue() As Double
        If Me.NRJCost.value = -1 Then
            MsgBox("l'engrais : " & Me.name & ", a un cout énergétique non initialisé, il sera donc mis à 0")
            Return 0
        End If
        Return Me.NRJCost.value
    End Function



End Class
End Namespace
