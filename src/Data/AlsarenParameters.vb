Imports System.IO
Imports System.Reflection
Imports System.Xml.Serialization
Imports Excel = Microsoft.Office.Interop.Excel

Namespace Data
''' <summary>
''' Every parameter a user calculates with: crops, intermediate crops and their herbicide IFT cost,
''' works and materials, irrigation and fertilizers. It is saved as XML with the user, and on its
''' own as a .sp file that an administrator publishes.
''' </summary>
''' <remarks>
''' The lists start empty: XmlSerializer adds to a list that is already filled.
''' </remarks>
<Serializable()>
Public Class AlsarenParameters

    Public version As String = ""
    Public lastVersionDate As Date
    Public lastUserExportationFistName As String = ""
    Public lastUserExportationLastName As String = ""
    Public isUserExportParameters As Boolean = False

    Public culturesParameters As New List(Of CultureParameters)
    Public intermediateCulturesParameters As New List(Of IntermediateCultureParameters)
    Public intermediateCultureIftCosts As New List(Of IftIntermediateCultureParameter)
    Public worksMaterialsParameters_SoilWork As New List(Of WorkMaterialParameters)
    Public worksMaterialsParameters_seedling As New List(Of WorkMaterialParameters)
    Public worksMaterialsParameters_MecanicalWorks As New List(Of WorkMaterialParameters)
    Public worksMaterialsParameters_Spreaders As New List(Of WorkMaterialParameters)
    Public worksMaterialsParameters_Spray As New List(Of WorkMaterialParameters)
    Public worksMaterialsParameters_Harvest As New List(Of WorkMaterialParameters)
    Public worksMaterialsParameters_Grinding As New List(Of WorkMaterialParameters)
    ''' <summary>
    ''' A single entry, not a list. Its name is also looked up as a work, "Irrigation".
    ''' </summary>
    Public irrigation As New WorkMaterialParameters("Irrigation", "", -1, -1, -1)
    Public fertilizerParameters As New List(Of FertilizerParameters)

    ''' <summary>
    ''' The parameters that ship with the calculator, read once from the exe's folder.
    ''' </summary>
    Private Shared initialParameters As AlsarenParameters

    ''' <summary>
    ''' Each list of the Excel workbook: the sheet's name and the field that it holds.
    ''' </summary>
    Friend Shared ReadOnly excelSheets As String(,) = {{"Cultures", "culturesParameters"}, {"Cultures intermédiaires", "intermediateCulturesParameters"},
        {"IFT interculture", "intermediateCultureIftCosts"}, {"Travaux du sol", "worksMaterialsParameters_SoilWork"}, {"Semis", "worksMaterialsParameters_seedling"},
        {"Travaux mécaniques", "worksMaterialsParameters_MecanicalWorks"}, {"Epandage", "worksMaterialsParameters_Spreaders"}, {"Pulvérisation", "worksMaterialsParameters_Spray"},
        {"Récolte", "worksMaterialsParameters_Harvest"}, {"Broyage", "worksMaterialsParameters_Grinding"}, {"Irrigation", "irrigation"}, {"Engrais", "fertilizerParameters"}}

#Region "recherche par nom"
    ''' <summary>
    ''' Exact, case-sensitive match on the name; the last match wins and Nothing means absent, as
    ''' for the other lookups of the calculator. The stored entry itself is returned.
    ''' </summary>
    Private Shared Function getByName(Of T)(ByVal parameters As IEnumerable(Of T), ByVal name As String, ByVal getName As Func(Of T, String)) As T
        Return parameters.LastOrDefault(Function(p) getName(p) = name)
    End Function

    Public Function getCultureParameters(ByVal name As String) As CultureParameters
        Return getByName(culturesParameters, name, Function(p) p.name)
    End Function

    Public Function getIntermediateCultureParameters(ByVal name As String) As IntermediateCultureParameters
        Return getByName(intermediateCulturesParameters, name, Function(p) p.name)
    End Function

    Public Function getIntermediateCultureIftCost(ByVal programType As String) As IftIntermediateCultureParameter
        Return getByName(intermediateCultureIftCosts, programType, Function(p) p.programType)
    End Function

    Public Function getFertilizerParameters(ByVal name As String) As FertilizerParameters
        Return getByName(fertilizerParameters, name, Function(p) p.name)
    End Function

    ''' <summary>
    ''' Looks the work up in every work list and in irrigation.
    ''' </summary>
    Public Function getMaterialWorkParameters(ByVal workName As String) As WorkMaterialParameters
        Return getByName(getAllWorks(), workName, Function(p) p.workName)
    End Function

    Public Function getSoilWorkParameters(ByVal workName As String) As WorkMaterialParameters
        Return getByName(worksMaterialsParameters_SoilWork, workName, Function(p) p.workName)
    End Function

    Public Function getSemisParameters(ByVal workName As String) As WorkMaterialParameters
        Return getByName(worksMaterialsParameters_seedling, workName, Function(p) p.workName)
    End Function

    Public Function getMecanicalWorkParameters(ByVal workName As String) As WorkMaterialParameters
        Return getByName(worksMaterialsParameters_MecanicalWorks, workName, Function(p) p.workName)
    End Function

    Public Function getSpreaderWorkParameters(ByVal workName As String) As WorkMaterialParameters
        Return getByName(worksMaterialsParameters_Spreaders, workName, Function(p) p.workName)
    End Function

    Public Function getSprayWorkParameters(ByVal workName As String) As WorkMaterialParameters
        Return getByName(worksMaterialsParameters_Spray, workName, Function(p) p.workName)
    End Function

    Public Function getHarvestParameters(ByVal workName As String) As WorkMaterialParameters
        Return getByName(worksMaterialsParameters_Harvest, workName, Function(p) p.workName)
    End Function

    Public Function getGrindingWorkParameters(ByVal workName As String) As WorkMaterialParameters
        Return getByName(worksMaterialsParameters_Grinding, workName, Function(p) p.workName)
    End Function

    Public Function getIrrigation() As WorkMaterialParameters
        Return irrigation
    End Function

    Private Function getAllWorks() As List(Of WorkMaterialParameters)
        Dim works As New List(Of WorkMaterialParameters)
        works.AddRange(worksMaterialsParameters_SoilWork)
        works.AddRange(worksMaterialsParameters_seedling)
        works.AddRange(worksMaterialsParameters_MecanicalWorks)
        works.AddRange(worksMaterialsParameters_Spreaders)
        works.AddRange(worksMaterialsParameters_Spray)
        works.AddRange(worksMaterialsParameters_Harvest)
        works.AddRange(worksMaterialsParameters_Grinding)
        works.Add(irrigation)
        Return works
    End Function

    Private Function getAllParameters() As List(Of Parameter)
        Dim parameters As New List(Of Parameter)
        parameters.AddRange(culturesParameters)
        parameters.AddRange(intermediateCulturesParameters)
        parameters.AddRange(intermediateCultureIftCosts)
        parameters.AddRange(getAllWorks())
        parameters.AddRange(fertilizerParameters)
        Return parameters
    End Function
#End Region

#Region "tables des listes déroulantes"
    Public Function getCultureNameTable() As String()
        Return culturesParameters.Select(Function(p) p.name).ToArray()
    End Function

    Public Function getIntermediateCultureNameTable() As String()
        Return intermediateCulturesParameters.Select(Function(p) p.name).ToArray()
    End Function

    Public Function getWorkMaterialSemisTable() As String()
        Return worksMaterialsParameters_seedling.Select(Function(p) p.workName).ToArray()
    End Function

    Public Function getWorkMaterialHarvestWorkTable() As String()
        Return worksMaterialsParameters_Harvest.Select(Function(p) p.workName).ToArray()
    End Function
#End Region

#Region "certification et fusion"
    ''' <summary>
    ''' Administrator's certification: every entry becomes certified by the current user, now.
    ''' </summary>
    Public Sub SetParametersUserModificationToNormal()
        Dim userName As String = main.users.getCurrentUser.getCompleteNameAndAdmin
        For Each parameter As Parameter In getAllParameters()
            parameter.setModificationToNormal(userName)
        Next
        lastVersionDate = Date.Now
    End Sub

    ''' <summary>
    ''' Keeps only the user's own entries, for a user's export; a certified irrigation is left out.
    ''' </summary>
    Public Sub DeleteAdminAlsarenParameters()
        If Not irrigation.userModification Then irrigation = Nothing
        culturesParameters.RemoveAll(Function(p) Not p.userModification)
        intermediateCulturesParameters.RemoveAll(Function(p) Not p.userModification)
        intermediateCultureIftCosts.RemoveAll(Function(p) Not p.userModification)
        worksMaterialsParameters_SoilWork.RemoveAll(Function(p) Not p.userModification)
        worksMaterialsParameters_seedling.RemoveAll(Function(p) Not p.userModification)
        worksMaterialsParameters_MecanicalWorks.RemoveAll(Function(p) Not p.userModification)
        worksMaterialsParameters_Spreaders.RemoveAll(Function(p) Not p.userModification)
        worksMaterialsParameters_Spray.RemoveAll(Function(p) Not p.userModification)
        worksMaterialsParameters_Harvest.RemoveAll(Function(p) Not p.userModification)
        worksMaterialsParameters_Grinding.RemoveAll(Function(p) Not p.userModification)
        fertilizerParameters.RemoveAll(Function(p) Not p.userModification)
    End Sub

    ''' <summary>
    ''' Merges a parameter file into these parameters: its certified entries replace the entries of
    ''' the same name, its other entries are added where the name is free, and the entries that the
    ''' file doesn't name are kept. An administrator's file also brings its version. Returns True
    ''' when the file holds the version already in use.
    ''' </summary>
    Public Function AddNewAlsarenParameters(ByVal newParameters As AlsarenParameters) As Boolean
        Dim isUpToDate As Boolean = (newParameters.version = version)
        mergeParameters(culturesParameters, newParameters.culturesParameters, Function(p) p.name)
        mergeParameters(intermediateCulturesParameters, newParameters.intermediateCulturesParameters, Function(p) p.name)
        mergeParameters(intermediateCultureIftCosts, newParameters.intermediateCultureIftCosts, Function(p) p.programType)
        mergeParameters(worksMaterialsParameters_SoilWork, newParameters.worksMaterialsParameters_SoilWork, Function(p) p.workName)
        mergeParameters(worksMaterialsParameters_seedling, newParameters.worksMaterialsParameters_seedling, Function(p) p.workName)
        mergeParameters(worksMaterialsParameters_MecanicalWorks, newParameters.worksMaterialsParameters_MecanicalWorks, Function(p) p.workName)
        mergeParameters(worksMaterialsParameters_Spreaders, newParameters.worksMaterialsParameters_Spreaders, Function(p) p.workName)
        mergeParameters(worksMaterialsParameters_Spray, newParameters.worksMaterialsParameters_Spray, Function(p) p.workName)
        mergeParameters(worksMaterialsParameters_Harvest, newParameters.worksMaterialsParameters_Harvest, Function(p) p.workName)
        mergeParameters(worksMaterialsParameters_Grinding, newParameters.worksMaterialsParameters_Grinding, Function(p) p.workName)
        mergeParameters(fertilizerParameters, newParameters.fertilizerParameters, Function(p) p.name)
        If Not newParameters.isUserExportParameters AndAlso Not newParameters.irrigation.userModification Then
            irrigation = newParameters.irrigation
        End If

        If Not newParameters.isUserExportParameters Then
            version = newParameters.version
            lastVersionDate = newParameters.lastVersionDate
            lastUserExportationFistName = newParameters.lastUserExportationFistName
            lastUserExportationLastName = newParameters.lastUserExportationLastName
        End If
        Return isUpToDate
    End Function

    Private Shared Sub mergeParameters(Of T As Parameter)(ByVal parameters As List(Of T), ByVal newParameters As List(Of T), ByVal getName As Func(Of T, String))
        For Each newParameter As T In newParameters
            Dim parameter As T = getByName(parameters, getName(newParameter), getName)
            If parameter Is Nothing Then
                parameters.Add(newParameter)
            ElseIf Not newParameter.userModification Then
                parameters(parameters.IndexOf(parameter)) = newParameter
            End If
        Next
    End Sub

    ''' <summary>
    ''' Gives every list, and irrigation, back its starting value before the formal Excel file fills
    ''' them again.
    ''' </summary>
    Public Sub InitializeAllParameters()
        Dim initialValues As New AlsarenParameters
        For i As Integer = 0 To excelSheets.GetLength(0) - 1
            Dim field As FieldInfo = GetType(AlsarenParameters).GetField(excelSheets(i, 1))
            field.SetValue(Me, field.GetValue(initialValues))
        Next
    End Sub
#End Region

#Region "serialisation et deserialisation"
    ''' <summary>
    ''' The parameters that ship with the calculator (StephyParameters.sp beside the exe), as a copy
    ''' that the caller may change. The file is read once; without it, empty parameters are given.
    ''' </summary>
    Public Shared Function deSerialiser() As AlsarenParameters
        If initialParameters Is Nothing Then
            Try
                initialParameters = deSerialiser(main.repertoireEXE & "\StephyParameters.sp")
            Catch ex As Exception
                Console.WriteLine("les paramètres initiaux n'ont pas pu être chargés : " & ex.Message)
                initialParameters = New AlsarenParameters
            End Try
        End If
        Return CType(Utilities.CloneObject.clone(initialParameters), AlsarenParameters)
    End Function

    ''' <summary>
    ''' Reads a .sp file written by serialiserFromPath. A missing or unreadable file throws.
    ''' </summary>
    Public Shared Function deSerialiser(ByVal fileName As String) As AlsarenParameters
        Dim serializer As New XmlSerializer(GetType(AlsarenParameters))
        Using sourceStream As New FileStream(fileName, FileMode.Open, FileAccess.Read)
            Return CType(serializer.Deserialize(sourceStream), AlsarenParameters)
        End Using
    End Function

    ''' <summary>
    ''' Writes these parameters as XML to the given path, overwriting the file.
    ''' </summary>
    Public Sub serialiserFromPath(ByVal path As String)
        Dim serializer As New XmlSerializer(GetType(AlsarenParameters))
        Try
            Dim sourceStream As TextWriter = New StreamWriter(path)
            serializer.Serialize(sourceStream, Me)
            sourceStream.Close()
        Catch
            Console.WriteLine("impossible de sérialiser les paramètres, erreur d'ecriture")
        End Try
    End Sub
#End Region

#Region "Excel"
    ''' <summary>
    ''' Writes every list on a sheet of its own: a header row of the parameters' names and units,
    ''' then one row per entry, certified entries in green and the user's own in red, as the
    ''' parameter grids show them. The workbook is then opened in Excel.
    ''' </summary>
    Public Sub ExportExcel(ByVal fileName As String)
        Dim oXL As New Excel.Application
        Dim oWb As Excel.Workbook = oXL.Workbooks.Add
        For i As Integer = 0 To excelSheets.GetLength(0) - 1
            Dim oSheet As Excel.Worksheet = oWb.Application.Worksheets.Add(Missing.Value, Missing.Value, Missing.Value, Missing.Value)
            oSheet.Name = excelSheets(i, 0)
            Dim field As FieldInfo = GetType(AlsarenParameters).GetField(excelSheets(i, 1))
            Dim columns As List(Of FieldInfo) = getExcelColumns(field)
            For column As Integer = 0 To columns.Count - 1
                oSheet.Cells(1, column + 1).Value = getExcelHeader(columns(column))
            Next
            Dim row As Integer = 2
            For Each parameter As Parameter In If(TypeOf field.GetValue(Me) Is IList, field.GetValue(Me), {field.GetValue(Me)})
                For column As Integer = 0 To columns.Count - 1
                    oSheet.Cells(row, column + 1).Value = getExcelValue(parameter, columns(column))
                    oSheet.Cells(row, column + 1).Interior.Color = ColorTranslator.ToOle(If(parameter.userModification, Color.LightCoral, Color.PaleGreen))
                Next
                row += 1
            Next
        Next

        If File.Exists(fileName) Then
            File.Delete(fileName)
        End If
        oWb.SaveAs(fileName)
        oXL.Workbooks.Open(fileName)
        oXL.Visible = True
    End Sub

    ''' <summary>
    ''' The columns of a sheet: the entry's public fields that hold a text, a flag or a parameter.
    ''' </summary>
    Friend Shared Function getExcelColumns(ByVal listField As FieldInfo) As List(Of FieldInfo)
        Dim parameterType As Type = If(listField.FieldType.IsGenericType, listField.FieldType.GetGenericArguments()(0), listField.FieldType)
        Return parameterType.GetFields().Where(Function(f) f.FieldType Is GetType(String) OrElse f.FieldType Is GetType(Boolean) OrElse f.FieldType Is GetType(parameterValue)).ToList()
    End Function

    Friend Shared Function getExcelHeader(ByVal column As FieldInfo) As String
        If column.FieldType Is GetType(parameterValue) Then
            Dim defaultParameter As parameterValue = column.GetValue(Activator.CreateInstance(column.DeclaringType))
            Return defaultParameter.name & " (" & defaultParameter.unit & ")"
        End If
        Return column.Name
    End Function

    ''' <summary>
    ''' A parameter's cell holds its value, except the crops' seed cost unit, whose unit is what the
    ''' crop grid edits.
    ''' </summary>
    Friend Shared Function getExcelValue(ByVal parameter As Parameter, ByVal column As FieldInfo) As Object
        If column.Name = "seedCostUnit" Then
            Return CType(column.GetValue(parameter), parameterValue).unit
        ElseIf column.FieldType Is GetType(parameterValue) Then
            Return CType(column.GetValue(parameter), parameterValue).value
        End If
        Return column.GetValue(parameter)
    End Function

    Friend Shared Sub setExcelValue(ByVal parameter As Parameter, ByVal column As FieldInfo, ByVal value As Object)
        If column.Name = "seedCostUnit" Then
            CType(column.GetValue(parameter), parameterValue).unit = CStr(value)
        ElseIf column.FieldType Is GetType(parameterValue) Then
            CType(column.GetValue(parameter), parameterValue).value = CDbl(value)
        Else
            column.SetValue(parameter, If(column.FieldType Is GetType(Boolean), CBool(value), CStr(value)))
        End If
    End Sub
#End Region

End Class
End Namespace
