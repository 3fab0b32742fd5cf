' Describes the machinery and labour charge indicator, a charges indicator whose entry table has
' one row per field operation. The three-argument constructor first runs the empty one, then names
' the result value, sets its unit and stores the French description. GetEntriesTab fills a string
' table by passing each of the nineteen CMMO_ values, with its row index, to
' AddInfoparameterValueEntriesToTable, so the table's row order is the order of those calls.
Namespace Data
<System.Serializable()>
Public Class IndicatorCMMO
    Inherits CalculateurAlsaren.Data.IndicatorCharges

#Region "charges machinisme et part main d'oeuvre CMMO"
    Public Sub New()

    End Sub

    Public Sub New(ByVal resultname As String, ByVal resultUnit As String, ByVal frenchDescription As String)
        Me.New()
        Me.resultValue.name = resultname
        Me.resultValue.unit = resultUnit
        Me.frenchDescription = frenchDescription
    End Sub

    Public Overrides Function GetEntriesTab() As String(,)
        ' VB array bounds are upper indices, so this table has 19 rows (0 to 18) and 3 columns;
        ' adding an operation means raising 18 as well as passing the next row index.
        Dim tab(18, 2) As String
        AddInfoparameterValueEntriesToTable(0, tab, Me.CMMO_Labour)
        AddInfoparameterValueEntriesToTable(1, tab, Me.CMMO_TravauxSuperficiels)
        AddInfoparameterValueEntriesToTable(2, tab, Me.CMMO_Décompactage)
        AddInfoparameterValueEntriesToTable(3, tab, Me.CMMO_Rouleau)
        AddInfoparameterValueEntriesToTable(4, tab, Me.CMMO_SemisCultureIntermediaire)
        AddInfoparameterValueEntriesToTable(5, tab, Me.CMMO_SemisCulturePrincipale)
        AddInfoparameterValueEntriesToTable(6, tab, Me.CMMO_Pulverisation)
        AddInfoparameterValueEntriesToTable(7, tab, Me.CMMO_Bineuse)
        AddInfoparameterValueEntriesToTable(8, tab, Me.CMMO_HerseEtrille)
        AddInfoparameterValueEntriesToTable(9, tab, Me.CMMO_HoueRotative)
        AddInfoparameterValueEntriesToTable(10, tab, Me.CMMO_FertilisationMinerale)
        AddInfoparameterValueEntriesToTable(11, tab, Me.CMMO_FertilisationFumier)
        AddInfoparameterValueEntriesToTable(12, tab, Me.CMMO_FertilisationLisier)
        AddInfoparameterValueEntriesToTable(13, tab, Me.CMMO_RecolteCulture)
        AddInfoparameterValueEntriesToTable(14, tab, Me.CMMO_BroyagePaillesChaumes)
        AddInfoparameterValueEntriesToTable(15, tab, Me.CMMO_RecolteFoin)
        AddInfoparameterValueEntriesToTable(16, tab, Me.CMMO_RecolteEnsilage)
        AddInfoparameterValueEntriesToTable(17, tab, Me.CMMO_FaucheEntretien)
        AddInfoparameterValueEntriesToTable(18, tab, Me.CMMO_Irrigation)
        Return tab
    End Function

#End Region

End Class
End Namespace
