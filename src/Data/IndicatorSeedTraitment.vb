' Computes the seed-treatment indicator. It sums, over every main-crop sowing of the itk whose
' seed-treatment flag is true, the sowing frequency as a percentage times the treatment frequency.
' setEntries copies each sowing's treatment flag and frequency into seedTraitmentParameters for
' the report, while CalculateIndicator reads the itk sowings directly and stores the total on this
' object through setResultValue. An exception during the sum makes CalculateIndicator return
' False.
Imports System.Collections.Generic
Namespace Data
<Serializable()> _
Public Class IndicatorSeedTraitment
    Inherits IndicatorResult

    ''' <summary>
    ''' One entry per sowing in itk order, and each setEntries call appends. The sowing frequency
    ''' used by the calculation is not copied here.
    ''' </summary>
    Public seedTraitmentParameters As New List(Of IndicatorSeedTraitmentParameter)

    <Serializable()> _
Public Structure IndicatorSeedTraitmentParameter
        Public principalCultureSemis_seedsTreatment As parameterBool 'Semis et méthode de traitement des semences
        Public principalCultureSemis_seedsTreatmentFrequency As parameterValue  'Semis > semences traitées > fréquence de traitement
    End Structure

    Sub New()
        MyBase.new()
    End Sub

    Sub New(ByVal resultname As String, ByVal resultUnit As String, ByVal frenchDescription As String)
        MyBase.new(resultname, resultUnit, frenchDescription)
    End Sub

#Region "parametersEntriesStory"
    Sub setEntries(ByRef indicatorsResult As IndicatorsResult, ByRef culturalSystem As CultureSystem, ByRef itk As Itk, ByRef currentAlsarenCalcul As AlsarenCalcul)

        For Each itkSemisparameters As ItkSemisParameters In itk.principalCultureSemis_itksSemisParameters
            Dim itkSemisFertilisationParameters As New IndicatorSeedTraitmentParameter
            itkSemisFertilisationParameters.principalCultureSemis_seedsTreatment = itkSemisparameters.principalCultureSemis_seedsTreatment
            itkSemisFertilisationParameters.principalCultureSemis_seedsTreatmentFrequency = itkSemisparameters.principalCultureSemis_seedsTreatmentFrequency

            seedTraitmentParameters.Add(itkSemisFertilisationParameters)
        Next

    End Sub


    Overrides Function GetEntriesTab() As String(,)
        ' A 2×3 table in which no cell is written, so every entry is Nothing.
        Dim entriesTab(1, 2) As String

        Return entriesTab
    End Function

#End Region

#Region "Treatment"
    ''' <param name="indicatorsResult"></param>
    ''' <param name="currentAlsarenCulturalSystem"></param>
    ''' <param name="itk"></param>
    ''' <returns>Retourn une indication disant si le resultat doit etre concervé ou non</returns>
    Overrides Function CalculateIndicator(ByRef indicatorsResult As IndicatorsResult, ByRef currentAlsarenCulturalSystem As CultureSystem, ByRef itk As Itk, ByRef alsarenCalcul As AlsarenCalcul) As Boolean
        Dim run As Boolean = True

        Try
            ' Resetting first keeps repeated calls from accumulating formula text. The appended
            ' text begins with " + ".
            Me.formulaGeneral = ""

            Dim seedTraitment As Double = 0

            Me.formulaGeneral += " + (Fréquence de semis * fréquence de traitement des semences), pour chaque semis"

            For Each itkSemis As ItkSemisParameters In itk.principalCultureSemis_itksSemisParameters
                ' Sowings with untreated seed add nothing. For example, a treated sowing at 50 %
                ' frequency with a treatment frequency of 2 adds 0.5 × 2 = 1.
                If itkSemis.principalCultureSemis_seedsTreatment.value.booleanValue Then
                    seedTraitment += (itkSemis.principalCultureSemis_CultureFrequency.getMaxValueAndZero(indicatorsResult.seedTreatment) / 100) * itkSemis.principalCultureSemis_seedsTreatmentFrequency.getMaxValueAndZero(indicatorsResult.seedTreatment)
                Else
                    seedTraitment += 0
                End If
            Next

            ' Stored on Me, unlike IndicatorProductGross, which writes its total to the matching
            ' member of indicatorsResult.
            Me.setResultValue(seedTraitment)

        Catch ex As Exception
            run = False
        End Try

        Return run

    End Function

#End Region


End Class
End Namespace
