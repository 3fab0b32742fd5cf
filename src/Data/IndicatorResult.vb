' Holds one indicator's result value with its name and unit, plus three flagged lists of report
' sentences: uncertified user parameters, Alsaren reference problems and unfilled itk parameters.
' Subclasses override CalculateIndicator to fill the value and GetEntriesTab to build a
' name/value/unit table, using the AddInfoparameterValueEntriesToTable overloads to write one row
' each. The parameter helpers read work-material costs from an AlsarenCalcul and turn a missing
' entry or the -1 unfilled marker into 0 plus a problem sentence. getResultValue with a result
' argument lets a composed indicator take another indicator's value while inheriting its
' sentences, and ExcelConstruction writes the value into a worksheet cell.
Imports System.Collections.Generic
Namespace Data
''' <summary>
''' type = result for initialize Indicators Concstrucro
''' </summary>
<Serializable()> _
Public Class IndicatorResult

    ''' <summary>
    ''' Defaults to a single space, not an empty string, until the three-argument constructor sets
    ''' it.
    ''' </summary>
    Public frenchDescription As String = " "
    ''' <summary>
    ''' Raised together with the sentences added to mobilizingUserParametersList. None of the
    ''' methods here set it back to False.
    ''' </summary>
    Public mobilizingUserParameters As Boolean = False
    Public mobilizingUserParametersList As New List(Of String)
    Public formulaGeneral As String = ""
    ''' <summary>
    ''' Name and unit come from the constructor. The value is written by setResultValue and read by
    ''' both getResultValue overloads.
    ''' </summary>
    Public resultValue As New parameterValue
    ''' <summary>
    ''' Defaults to True, and only setIndicatorDevelop changes it in this class.
    ''' </summary>
    Public indicatorDevelop As Boolean = True

    ''' <summary>
    ''' Problems with Alsaren reference parameters: not found, or left at -1. Sentences are kept
    ''' unique by exact text.
    ''' </summary>
    Public indicatorAlsarenParameterPb As Boolean = False
    Public indicatorAlsarenParameterPbList As New List(Of String)

    ''' <summary>
    ''' Flag and list for itk parameters left unfilled. addIndicatorItkNotInitializeParameter fills
    ''' them with the same exact-text de-duplication as the Alsaren list.
    ''' </summary>
    Public indicatorNotInitializeItksParameters As Boolean = False
    Public indicatorNotInitializeItksParametersList As New List(Of String)

    ''' <summary>
    ''' Leaves resultValue with the defaults of a new parameterValue.
    ''' </summary>
    Sub New()

    End Sub

    Sub New(ByVal resultname As String, ByVal resultUnit As String, ByVal frenchDescription As String)
        Me.resultValue.name = resultname
        Me.resultValue.unit = resultUnit
        Me.frenchDescription = frenchDescription
    End Sub


    Function getName() As String
        Return Me.resultValue.name
    End Function

#Region "parametersEntriesStory"

    ''' <summary>
    ''' Each overload writes one row: column 0 is the name, column 1 the value and column 2 the
    ''' unit. indexLine must lie within the table's first dimension, or IndexOutOfRangeException is
    ''' thrown.
    ''' </summary>
    Public Sub AddInfoparameterValueEntriesToTable(ByVal indexLine As Integer, ByRef entriesTab As String(,), ByRef parameterValue As parameterValue)
        entriesTab(indexLine, 0) = parameterValue.name
        entriesTab(indexLine, 1) = parameterValue.value
        entriesTab(indexLine, 2) = parameterValue.unit
    End Sub

    Public Sub AddInfoparameterValueEntriesToTable(ByVal indexLine As Integer, ByRef entriesTab As String(,), ByRef parameterString As ParameterString)
        entriesTab(indexLine, 0) = parameterString.name
        entriesTab(indexLine, 1) = parameterString.value
        entriesTab(indexLine, 2) = parameterString.unit
    End Sub

    Public Sub AddInfoparameterValueEntriesToTable(ByVal indexLine As Integer, ByRef entriesTab As String(,), ByRef parameterBool As parameterBool)
        entriesTab(indexLine, 0) = parameterBool.name
        ' The value column is filled through getValue() instead of a value field.
        entriesTab(indexLine, 1) = parameterBool.getValue()
        entriesTab(indexLine, 2) = parameterBool.unit
    End Sub

    Public Sub AddInfoparameterValueEntriesToTable(ByVal indexLine As Integer, ByRef entriesTab As String(,), ByRef intermediateCulture As IntermediateCultureParameters)
        ' The name column joins the cost name and the intermediate crop name, so cost X on crop Y
        ' gives "X : Y". Value and unit come from the cost.
        entriesTab(indexLine, 0) = intermediateCulture.cost.name & " : " & intermediateCulture.name
        entriesTab(indexLine, 1) = intermediateCulture.cost.value
        entriesTab(indexLine, 2) = intermediateCulture.cost.unit
    End Sub

    ''' <summary>
    ''' With no body, the base version returns Nothing. Subclasses override it with their own table.
    ''' </summary>
    Overridable Function GetEntriesTab() As String(,)

    End Function

#End Region

#Region "Treatment"

    ''' <summary>
    ''' With no body, the base version returns False, the same value subclasses return when a
    ''' calculation fails.
    ''' </summary>
    Overridable Function CalculateIndicator(ByRef indicatorsResult As IndicatorsResult, ByRef currentAlsarenCulturalSystem As CultureSystem, ByRef itk As Itk, ByRef alsarenCalcul As AlsarenCalcul) As Boolean

    End Function

#End Region

#Region "XlsConstruction"

    ''' <summary>
    ''' Writes only the result value, one row below initialLine, and returns that row so the caller
    ''' can continue from it.
    ''' </summary>
    Function ExcelConstruction(ByRef newCultureSystemSheet As Microsoft.Office.Interop.Excel.Worksheet, ByVal initialLine As Integer, ByVal initialColumn As Integer, ByVal firstItk As Boolean) As Integer

        Dim line As Integer = initialLine

        ' Maps a 0-based column index to its Excel letters: 0 is A, 25 is Z and 26 is AA. The 234
        ' entries end at HZ, and any higher index throws IndexOutOfRangeException.
        Dim alpha() As String = {"A", "B", "C", "D", "E", "F", "G", "H", "I", "J", "K", "L", "M", "N", "O", "P", "Q", "R", "S", "T", "U", "V", "W", "X", "Y", "Z", "AA", "AB", "AC", "AD", "AE", "AF", "AG", "AH", "AI", "AJ", "AK", "AL", "AM", "AN", "AO", "AP", "AQ", "AR", "AS", "AT", "AU", "AV", "AW", "AX", "AY", "AZ", "BA", "BB", "BC", "BD", "BE", "BF", "BG", "BH", "BI", "BJ", "BK", "BL", "BM", "BN", "BO", "BP", "BQ", "BR", "BS", "BT", "BU", "BV", "BW", "BX", "BY", "BZ", "CA", "CB", "CC", "CD", "CE", "CF", "CG", "CH", "CI", "CJ", "CK", "CL", "CM", "CN", "CO", "CP", "CQ", "CR", "CS", "CT", "CU", "CV", "CW", "CX", "CY", "CZ", "DA", "DB", "DC", "DD", "DE", "DF", "DG", "DH", "DI", "DJ", "DK", "DL", "DM", "DN", "DO", "DP", "DQ", "DR", "DS", "DT", "DU", "DV", "DW", "DX", "DY", "DZ", "EA", "EB", "EC", "ED", "EE", "EF", "EG", "EH", "EI", "EJ", "EK", "EL", "EM", "EN", "EO", "EP", "EQ", "ER", "ES", "ET", "EU", "EV", "EW", "EX", "EY", "EZ", "FA", "FB", "FC", "FD", "FE", "FF", "FG", "FH", "FI", "FJ", "FK", "FL", "FM", "FN", "FO", "FP", "FQ", "FR", "FS", "FT", "FU", "FV", "FW", "FX", "FY", "FZ", "GA", "GB", "GC", "GD", "GE", "GF", "GG", "GH", "GI", "GJ", "GK", "GL", "GM", "GN", "GO", "GP", "GQ", "GR", "GS", "GT", "GU", "GV", "GW", "GX", "GY", "GZ", "HA", "HB", "HC", "HD", "HE", "HF", "HG", "HH", "HI", "HJ", "HK", "HL", "HM", "HN", "HO", "HP", "HQ", "HR", "HS", "HT", "HU", "HV", "HW", "HX", "HY", "HZ"}

        'impossibilité pour l'instant dans la création des lignes 
        line += 1
        ' For initialLine 4 and initialColumn 2, the value lands in C5 and 5 is returned. The
        ' plain getResultValue is used, so no sentences are passed on.
        newCultureSystemSheet.Range(alpha(initialColumn) & line).Value = getResultValue()

        Return line
    End Function

#End Region


#Region "parameters"

    ''' <summary>
    ''' Looks up a work material by name and returns its energy cost. A missing entry or a value of
    ''' -1 returns 0 and records a Alsaren parameter problem on the given result, so the caller's sum
    ''' goes on without that term. A user-modified entry is still used but marked as not certified.
    ''' </summary>
    Function getParamterNRJValue(ByRef currentAlsarenCalcul As AlsarenCalcul, ByVal parameterName As String, ByRef itkResultNrjMobilizingUserParameters As IndicatorResult) As Double
        Dim value As Double = 0
        ' A missing entry leaves value at 0, so the -1 check below stays silent and only the
        ' not-found sentence is recorded.
        If currentAlsarenCalcul.getAlsarenParameters.getMaterialWorkParameters(parameterName) Is Nothing Then
            itkResultNrjMobilizingUserParameters.addIndicatorAlsarenParameterPb("Le paramètre : " & parameterName & ", n'a pas été trouvé dans les paramètres de Alsaren")
        Else
            Dim workParameters As WorkMaterialParameters = currentAlsarenCalcul.getAlsarenParameters.getMaterialWorkParameters(parameterName)
            ' A user-modified entry is still used. It only adds the uncertified sentence, which is
            ' de-duplicated by text.
            If workParameters.userModification Then
                itkResultNrjMobilizingUserParameters.addMobilisingUserSentence("Le paramètre usager : " & parameterName & ", n'est pas certifié")
            End If
            value = workParameters.NRJcost.value
        End If

        ' Runs after both branches, but only a found entry whose NRJ cost is exactly -1 can reach
        ' this point.
        If value = -1 Then
            itkResultNrjMobilizingUserParameters.addIndicatorAlsarenParameterPb("Paramètre : " & parameterName & " non renseigné")
            value = 0
        End If

        Return value
    End Function

    ''' <summary>
    ''' Same lookup and fallbacks as getParamterNRJValue, reading CMMO instead. Its unfilled
    ''' sentence has no colon after "Paramètre", so it differs from the NRJ and time sentences for
    ''' the same name and is listed separately.
    ''' </summary>
    Function getParamterCMMOValue(ByRef currentAlsarenCalcul As AlsarenCalcul, ByVal parameterName As String, ByRef itkResultCMMOMobilizingUserParameters As IndicatorResult) As Double
        Dim value As Double = 0
        If currentAlsarenCalcul.getAlsarenParameters.getMaterialWorkParameters(parameterName) Is Nothing Then
            itkResultCMMOMobilizingUserParameters.addIndicatorAlsarenParameterPb("Le paramètre : " & parameterName & ", n'a pas été trouvé dans les paramètres de Alsaren")
        Else
            Dim workParameters As WorkMaterialParameters = currentAlsarenCalcul.getAlsarenParameters.getMaterialWorkParameters(parameterName)
            If workParameters.userModification Then
                itkResultCMMOMobilizingUserParameters.addMobilisingUserSentence("Le paramètre usager : " & parameterName & ", n'est pas certifié")
            End If
            value = workParameters.CMMO.value
        End If

        If value = -1 Then
            itkResultCMMOMobilizingUserParameters.addIndicatorAlsarenParameterPb("Paramètre " & parameterName & " non renseigné")
            value = 0
        End If

        Return value
    End Function

    ''' <summary>
    ''' Same as getParamterNRJValue but returns workingTime. Its sentences match the NRJ wording
    ''' exactly, so for one name they merge in the de-duplicated lists.
    ''' </summary>
    Function getParamterTimeValue(ByRef currentAlsarenCalcul As AlsarenCalcul, ByVal parameterName As String, ByRef itkResultTimeMobilizingUserParameters As IndicatorResult) As Double
        Dim value As Double = 0
        If currentAlsarenCalcul.getAlsarenParameters.getMaterialWorkParameters(parameterName) Is Nothing Then
            itkResultTimeMobilizingUserParameters.addIndicatorAlsarenParameterPb("Le paramètre : " & parameterName & ", n'a pas été trouvé dans les paramètres de Alsaren")
        Else
            Dim workParameters As WorkMaterialParameters = currentAlsarenCalcul.getAlsarenParameters.getMaterialWorkParameters(parameterName)
            If workParameters.userModification Then
                itkResultTimeMobilizingUserParameters.addMobilisingUserSentence("Le paramètre usager : " & parameterName & ", n'est pas certifié")
            End If
            value = workParameters.workingTime.value
        End If

        If value = -1 Then
            itkResultTimeMobilizingUserParameters.addIndicatorAlsarenParameterPb("Paramètre : " & parameterName & " non renseigné")
            value = 0
        End If

        Return value
    End Function

#Region "checkValue"

    ''' <summary>
    ''' -1 is the unfilled marker. The message goes to the itk list or the Alsaren list depending on
    ''' isItkParameter, so the two kinds stay apart in the report.
    ''' </summary>
    Public Sub checkValueAndAddIndicatorPb(ByRef indicatorResult As IndicatorResult, ByRef parameter As parameterValue)
        If parameter.value = -1 Then
            Dim pbMessage As String = ("Le Paramètre ")
            If parameter.isItkParameter Then
                pbMessage += " de l'itk"
            Else
                pbMessage += " de Alsaren"
            End If

            pbMessage += (" : " & parameter.name)
            ' Units of one character or fewer are left out of the message. For example, an itk
            ' parameter Dose with unit kg ends with " : Dose (kg) n'est pas renseigné".
            If parameter.unit.Length > 1 Then pbMessage += (" (" & parameter.unit & ")")
            pbMessage += " n'est pas renseigné"

            If parameter.isItkParameter Then
                indicatorResult.addIndicatorItkNotInitializeParameter(pbMessage)
            Else
                indicatorResult.addIndicatorAlsarenParameterPb(pbMessage)
            End If

        End If
    End Sub

    ''' <summary>
    ''' Copies only the Alsaren problem sentences of a sub-result. Its user-parameter and itk
    ''' sentences are not carried over here.
    ''' </summary>
    Public Sub checkValueAndAddIndicatorPb(ByRef indicatorResult As IndicatorResult, ByRef indicatorResultParameter As IndicatorResult)
        ' An empty source list adds nothing and leaves the target's flag as it was. Each copied
        ' sentence raises the flag through addIndicatorAlsarenParameterPb and is de-duplicated
        ' there.
        If indicatorResultParameter.indicatorAlsarenParameterPbList.Count > 0 Then
            For Each sentence As String In indicatorResultParameter.indicatorAlsarenParameterPbList
                indicatorResult.addIndicatorAlsarenParameterPb(sentence)
            Next
        End If
    End Sub

    ''' <summary>
    ''' Same as the parameterValue overload, with the material's workName added after the parameter
    ''' name.
    ''' </summary>
    Public Sub checkValueAndAddIndicatorPb(ByRef indicatorResult As IndicatorResult, ByRef parameter As parameterValue, ByRef workMaterial As WorkMaterialParameters)
        If parameter.value = -1 Then
            Dim pbMessage As String = ("Le Paramètre ")
            If parameter.isItkParameter Then
                pbMessage += " de l'itk"
            Else
                pbMessage += " de Alsaren"
            End If

            pbMessage += (" : " & parameter.name & ", du matériel : " & workMaterial.workName)
            If parameter.unit.Length > 1 Then pbMessage += (" (" & parameter.unit & ")")
            pbMessage += " n'est pas renseigné"

            If parameter.isItkParameter Then
                indicatorResult.addIndicatorItkNotInitializeParameter(pbMessage)
            Else
                indicatorResult.addIndicatorAlsarenParameterPb(pbMessage)
            End If

        End If
    End Sub

    Public Sub checkValueAndAddIndicatorPb(ByRef indicatorResult As IndicatorResult, ByRef parameterString As ParameterString)
        ' For strings, the unfilled marker is the literal text "nothing", so an empty string or
        ' Nothing does not trigger the message.
        If parameterString.value = "nothing" Then
            Dim pbMessage As String = ("Le Paramètre ")
            If parameterString.isItkParameter Then
                pbMessage += " de l'itk"
            Else
                pbMessage += " de Alsaren"
            End If

            pbMessage += (" : " & parameterString.name)
            If parameterString.unit.Length > 1 Then pbMessage += (" (" & parameterString.unit & ")")
            pbMessage += " n'est pas renseigné"

            If parameterString.isItkParameter Then
                indicatorResult.addIndicatorItkNotInitializeParameter(pbMessage)
            Else
                indicatorResult.addIndicatorAlsarenParameterPb(pbMessage)
            End If

        End If
    End Sub

#End Region

    ''' <summary>
    ''' Flags indicatorResult when the crop parameters were changed by the user. The sentence is
    ''' added to indicatorResult's list without a duplicate check, so a repeated crop gives a repeated
    ''' sentence.
    ''' </summary>
    Public Sub CheckMobilisingUserParameters(ByRef indicatorResult As IndicatorResult, ByRef cultureParameters As CultureParameters)
        If cultureParameters.userModification Then
            indicatorResult.mobilizingUserParameters = True
            indicatorResult.mobilizingUserParametersList.Add("La culture : " & cultureParameters.name & ", n'est pas certifiée")
        End If
    End Sub

    ''' <summary>
    ''' Same pattern as the crop overload, here for intermediate crops, work materials and
    ''' intermediate-crop IFT entries: the flag is set and a sentence is appended without a
    ''' duplicate check.
    ''' </summary>
    Public Sub CheckMobilisingUserParameters(ByRef indicatorResult As IndicatorResult, ByRef intermediateCultureParameters As IntermediateCultureParameters)
        If intermediateCultureParameters.userModification Then
            indicatorResult.mobilizingUserParameters = True
            indicatorResult.mobilizingUserParametersList.Add("L'interculture : " & intermediateCultureParameters.name & ", n'est pas certifiée")
        End If
    End Sub

    Public Sub CheckMobilisingUserParameters(ByRef indicatorResult As IndicatorResult, ByRef workParameters As WorkMaterialParameters)
        If workParameters.userModification Then
            indicatorResult.mobilizingUserParameters = True
            indicatorResult.mobilizingUserParametersList.Add("Le travail : " & workParameters.workName & ", n'est pas certifié")
        End If
    End Sub

    Public Sub CheckMobilisingUserParameters(ByRef indicatorResult As IndicatorResult, ByRef iftIntermedaiteCultureParameters As IftIntermediateCultureParameter)
        If iftIntermedaiteCultureParameters.userModification Then
            indicatorResult.mobilizingUserParameters = True
            indicatorResult.mobilizingUserParametersList.Add("L'Ift en interculture : " & iftIntermedaiteCultureParameters.programType & ", n'est pas certifié")
        End If
    End Sub

    ''' <summary>
    ''' Adds one sentence naming the sub-result instead of copying its list.
    ''' getResultValue(indicatorResult), by contrast, carries over the sub-result's own sentences.
    ''' </summary>
    Public Sub CheckMobilisingUserParameters(ByRef indicatorResult As IndicatorResult, ByRef indicatorResultParameter As IndicatorResult)
        If indicatorResultParameter.mobilizingUserParameters Then
            indicatorResult.mobilizingUserParameters = True
            indicatorResult.mobilizingUserParametersList.Add("Le résultat de l'indicateur : " & indicatorResultParameter.resultValue.name & ", n'est pas certifié")
        End If
    End Sub

#End Region

#Region "setGet"

    ''' <summary>
    ''' Only the value changes, so name and unit stay as the constructor set them.
    ''' </summary>
    Sub setResultValue(ByVal value As Double)
        Me.resultValue.value = value
    End Sub

    Sub setIndicatorDevelop(ByVal value As Boolean)
        Me.indicatorDevelop = value
    End Sub

    ''' <summary>
    ''' Also passes this result's uncertified and Alsaren-problem sentences up to indicatorResult, so
    ''' a composed indicator reports the problems of the ones it uses. Itk unfilled sentences are
    ''' not passed on.
    ''' </summary>
    Public Function getResultValue(ByRef indicatorResult As IndicatorResult) As Double
        ' The target's flag is raised, and only sentences it does not already hold are added,
        ' because the batch adds de-duplicate by text.
        If mobilizingUserParameters = True Then
            indicatorResult.mobilizingUserParameters = True
            indicatorResult.addMobilisingUserSentences(mobilizingUserParametersList)
        End If

        If indicatorAlsarenParameterPb = True Then
            indicatorResult.indicatorAlsarenParameterPb = True
            indicatorResult.addIndicatorAlsarenParameterSentencesPb(indicatorAlsarenParameterPbList)
        End If

        Return resultValue.value
    End Function

    ''' <summary>
    ''' A plain read that passes no sentences to any other result.
    ''' </summary>
    Public Function getResultValue() As Double
        Return resultValue.value
    End Function

#End Region


#Region "averagePriceReference"
    ''' <summary>
    ''' The flag is set even when the sentence is already listed. The list keeps first-insertion
    ''' order and compares sentences by exact text.
    ''' </summary>
    Public Sub addIndicatorAlsarenParameterPb(ByVal sentence As String)
        indicatorAlsarenParameterPb = True
        If Not indicatorAlsarenParameterPbList.Contains(sentence) Then
            indicatorAlsarenParameterPbList.Add(sentence)
        End If

    End Sub

    ''' <summary>
    ''' Sends each sentence through the single add, so duplicates within the input or against the
    ''' current list are dropped.
    ''' </summary>
    Public Sub addIndicatorAlsarenParameterSentencesPb(ByVal sentences As List(Of String))
        For Each sentence As String In sentences
            Me.addIndicatorAlsarenParameterPb(sentence)
        Next

    End Sub

    Public Sub addIndicatorItkNotInitializeParameter(ByVal sentence As String)
        indicatorNotInitializeItksParameters = True
        If Not indicatorNotInitializeItksParametersList.Contains(sentence) Then
            indicatorNotInitializeItksParametersList.Add(sentence)
        End If

    End Sub

    ''' <summary>
    ''' Batch form of the itk add, with the same flag-then-de-duplicate rule per sentence.
    ''' </summary>
    Public Sub addIndicatorItkNotInitializeParameters(ByVal sentences As List(Of String))
        For Each sentence As String In sentences
            Me.addIndicatorItkNotInitializeParameter(sentence)
        Next

    End Sub

    ''' <summary>
    ''' Follows the same flag-then-de-duplicate rule, but CheckMobilisingUserParameters writes to
    ''' this list directly and skips the check.
    ''' </summary>
    Public Sub addMobilisingUserSentence(ByVal sentence As String)
        mobilizingUserParameters = True
        If Not mobilizingUserParametersList.Contains(sentence) Then
            mobilizingUserParametersList.Add(sentence)
        End If

    End Sub

    Public Sub addMobilisingUserSentences(ByVal sentences As List(Of String))
        For Each sentence As String In sentences
            Me.addMobilisingUserSentence(sentence)
        Next

    End Sub


#End Region


End Class
End Namespace
