' Holds grain-harvest settings and derives phosphorus and potassium exports as yield ×
' frequency/100 × the crop's coefficient. The straw-export and machinery fields are stored
' alongside but do not enter these products.
Namespace Data
<Serializable()>
Public Class ItkRecolteParameters

    Public harvest_Culture As New CultureParameters

    Public harvest_CultureFrequency As New parameterValue("Récolte Culture en grain : Fréquence de récolte", "%", 100, True)
    Public harvest_Material As New WorkMaterialParameters()
    Public harvest_exportStraw As New parameterBool("Récolte Culture en grain : Exportation des pailles/fanes", "", New BooleanThreeState(), True)
    Public harvest_exportStrawFrequency As New parameterValue("Récolte Culture en grain : Fréquence d'exportation des pailles/fanes", "%", 100, True)
    ''' <summary>
    ''' Defaults to -1, which getMaxValueAndZero turns into 0, so both exports stay 0 until a yield
    ''' is set.
    ''' </summary>
    Public harvest_Productivity As New parameterValue("Récolte Culture en grain : Rendement", "T/ha", -1, True)

    Public Function getPhosphateInputs()
        Return Me.harvest_Productivity.getMaxValueAndZero * Me.harvest_CultureFrequency.getMaxValueAndZero / 100.0 * Me.harvest_Culture.exportCoefficientP.getMaxValueAndZero()
    End Function

    Public Function getPotasseInputs()
        Return Me.harvest_Productivity.getMaxValueAndZero * Me.harvest_CultureFrequency.getMaxValueAndZero / 100.0 * Me.harvest_Culture.exportCoefficientK.getMaxValueAndZero()
    End Function

End Class
End Namespace
