' Computes the direct margin as gross product minus operational charges minus machinery and labour
' charges. setEntries takes the three component results from the shared IndicatorsResult; until it
' is called, the fields hold the empty results created at declaration. CalculateIndicator then
' reads each component's value, stores the difference and builds the matching formula text, while
' GetEntriesTab lists the three component values as table rows.
Namespace Data
<System.Serializable()>
Public Class IndicatorDirectMargin
    Inherits CalculateurAlsaren.Data.IndicatorResult

    Public productGross As IndicatorResult = New IndicatorResult
    Public chargeOperational As IndicatorResult = New IndicatorResult
    Public chargeMecanicalAndLabor As IndicatorResult = New IndicatorResult

    Public Sub New()

    End Sub

    Public Sub New(ByVal resultname As String, ByVal resultUnit As String, ByVal frenchDescription As String)
        Me.New()
        Me.resultValue.name = resultname
        Me.resultValue.unit = resultUnit
        Me.frenchDescription = frenchDescription
    End Sub

    Public Sub setEntries(ByRef indicatorsResult As IndicatorsResult, ByRef culturalSystem As CultureSystem, ByRef itk As CalculateurAlsaren.Data.Itk, ByRef currentAlsarenCalcul As AlsarenCalcul)

        With indicatorsResult
            Me.productGross = .productGross
            Me.chargeOperational = .chargeOperational
            Me.chargeMecanicalAndLabor = .chargeMecanicalAndLabor
        End With

    End Sub

    Public Overrides Function GetEntriesTab() As String(,)
        Dim tab(2, 2) As String
        AddInfoparameterValueEntriesToTable(0, tab, Me.productGross.resultValue)
        AddInfoparameterValueEntriesToTable(1, tab, Me.chargeOperational.resultValue)
        AddInfoparameterValueEntriesToTable(2, tab, Me.chargeMecanicalAndLabor.resultValue)
        Return tab
    End Function

    Public Overrides Function CalculateIndicator(ByRef indicatorsResult As IndicatorsResult, ByRef currentAlsarenCulturalSystem As CultureSystem, ByRef itk As CalculateurAlsaren.Data.Itk, ByRef currentAlsarenCalcul As AlsarenCalcul) As Boolean

        Dim resultOk As Boolean = True
        Try
            ' Each component is read with indicatorsResult.marginDirect passed in; for example,
            ' 1200 product, 450 operational and 300 machinery and labour give 450.
            Me.setResultValue(Me.productGross.getResultValue(indicatorsResult.marginDirect) - Me.chargeOperational.getResultValue(indicatorsResult.marginDirect) - Me.chargeMecanicalAndLabor.getResultValue(indicatorsResult.marginDirect))
            Me.formulaGeneral = Me.productGross.frenchDescription & " - " & Me.chargeOperational.frenchDescription & " - " & Me.chargeMecanicalAndLabor.frenchDescription
        Catch ex As Exception
            resultOk = False
        End Try

        Return resultOk
    End Function
End Class
End Namespace
