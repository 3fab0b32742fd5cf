' Computes the phosphorus and potassium removed by a multi-year forage harvest as yield ×
' frequency/100 × export coefficient, with each factor clamped at zero.
Namespace Data
<Serializable()>
Public Class ItkPluriAnnualRecolte
    Public harvestMultiAnnual_Culture As New CultureParameters

    Public harvestMultiAnnual_CultureFrequency As New parameterValue("Récolte Culture fourragère : Fréquence de récolte", "%", 100, True)
    Public harvestMultiAnnual_Productivity As New parameterValue("Récolte Culture fourragère : Rendement", "T MS/ha", -1, True)

    ''' <summary>
    ''' Example: yield 8, frequency 50 % and coefficient 0.4 give 8 × 0.5 × 0.4 = 1.6. The default
    ''' yield of -1 clamps to 0.
    ''' </summary>
    Public Function getPhosphateInputs()
        Return Me.harvestMultiAnnual_Productivity.getMaxValueAndZero() * (Me.harvestMultiAnnual_CultureFrequency.getMaxValueAndZero() / 100.0) * Me.harvestMultiAnnual_Culture.exportCoefficientP.getMaxValueAndZero()
    End Function

    Public Function getPotasseInputs()
        Return Me.harvestMultiAnnual_Productivity.getMaxValueAndZero() * (Me.harvestMultiAnnual_CultureFrequency.getMaxValueAndZero() / 100.0) * Me.harvestMultiAnnual_Culture.exportCoefficientK.getMaxValueAndZero()
    End Function
End Class
End Namespace
