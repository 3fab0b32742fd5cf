Imports System.Reflection
Imports CalculateurAlsaren.Data
Imports Excel = Microsoft.Office.Interop.Excel

Namespace DataImport
''' <summary>
''' Reads the parameters back from an Excel workbook laid out as AlsarenParameters.ExportExcel
''' writes it.
''' </summary>
Public Class DataImportExcel

    ''' <summary>
    ''' Adds every row of every parameter sheet to the given parameters and returns them. A workbook
    ''' that lacks a sheet, or whose header row differs, throws before its sheet is read.
    ''' </summary>
    Public Shared Function importAlsarenInitialParameters(ByVal fileName As String, ByVal parameters As AlsarenParameters) As AlsarenParameters
        Dim oXL As New Excel.Application
        Dim oWb As Excel.Workbook = oXL.Workbooks.Open(fileName)
        For i As Integer = 0 To AlsarenParameters.excelSheets.GetLength(0) - 1
            Dim oSheet As Excel.Worksheet = Nothing
            For Each sheet As Excel.Worksheet In oWb.Worksheets
                If sheet.Name = AlsarenParameters.excelSheets(i, 0) Then oSheet = sheet
            Next
            Dim field As FieldInfo = GetType(AlsarenParameters).GetField(AlsarenParameters.excelSheets(i, 1))
            Dim columns As List(Of FieldInfo) = AlsarenParameters.getExcelColumns(field)
            For column As Integer = 0 To columns.Count - 1
                If oSheet Is Nothing OrElse CStr(oSheet.Cells(1, column + 1).Value) <> AlsarenParameters.getExcelHeader(columns(column)) Then
                    Throw New FormatException("Le fichier : " & fileName & ", n'a pas la feuille de paramètres attendue : " & AlsarenParameters.excelSheets(i, 0))
                End If
            Next

            Dim row As Integer = 2
            While CStr(oSheet.Cells(row, 1).Value) <> ""
                Dim parameter As Parameter = Activator.CreateInstance(columns(0).ReflectedType)
                For column As Integer = 0 To columns.Count - 1
                    AlsarenParameters.setExcelValue(parameter, columns(column), oSheet.Cells(row, column + 1).Value)
                Next
                If TypeOf field.GetValue(parameters) Is IList Then
                    CType(field.GetValue(parameters), IList).Add(parameter)
                Else
                    field.SetValue(parameters, parameter)
                End If
                row += 1
            End While
        Next
        Return parameters
    End Function

End Class
End Namespace
