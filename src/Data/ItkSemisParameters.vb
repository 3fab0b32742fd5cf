' Groups the main crop's sowing settings: a text date, the crop, machinery, counts, sizes and a
' seed-treatment choice. Each field carries its own label and unit.
Namespace Data
<Serializable()>
Public Class ItkSemisParameters

    'semis date
    Public principalCultureSemis_Date As New ParameterString("Date de semis de la Culture Principale", "", "", True)
    Public cultureParameters As New CultureParameters()
    Public principalCultureSemis_CultureFrequency As New parameterValue("Fréquence de la Culture Principale", "%", 100, True)
    Public principalCultureSemis_Material As New WorkMaterialParameters()
    Public principalCultureSemis_NumberDifferentSpeciesSown As New parameterValue("Semis de la culture principale : Nombre de variétés semées", "", 1, True)
    ''' <summary>
    ''' Density and row spacing start at -1, which getMaxValueAndZero reports as 0 until real values
    ''' are entered.
    ''' </summary>
    Public principalCultureSemis_SemisDensity As New parameterValue("Semis de la culture principale : Densité de semis", "", -1, True)
    Public principalCultureSemis_RowsSpacing As New parameterValue("Semis de la culture principale : Ecartement des rangs", "cm", -1, True)
    ''' <summary>
    ''' Seed treatment starts as a fresh BooleanThreeState, and its frequency defaults to 100 %.
    ''' </summary>
    Public principalCultureSemis_seedsTreatment As New parameterBool("Semis de la culture principale : Traitement des semences", "", New BooleanThreeState(), True)
    Public principalCultureSemis_seedsTreatmentFrequency As New parameterValue("Fréquence de traitement des semences", "%", 100, True)

End Class
End Namespace
