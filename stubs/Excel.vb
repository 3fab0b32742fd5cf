' Stand-in for Microsoft Excel, reached through its interop assembly (Microsoft.Office.Interop.Excel).
' Excel can't be had on this machine. Only what the program calls is here: cells keep the values
' the program writes, formatting is accepted and ignored, SaveAs writes a real .xls file with every
' sheet's name and values and Open reads one back, both through NPOI. Opening any other file (the
' results page) gives a workbook with one empty sheet named after that file, as Excel does. Where
' Excel would show its window (Visible = True), the stand-in prints every open workbook's sheets,
' their names and non-empty cells, to standard output once the program's current work is done.
Imports System.IO
Imports System.Runtime.InteropServices
Imports NPOI.HSSF.UserModel
Imports NPOI.SS.UserModel

Namespace Microsoft.Office.Interop.Excel

    Public Enum XlBordersIndex
        xlDiagonalDown = 5
        xlDiagonalUp = 6
    End Enum

    Public Enum XlHAlign
        xlHAlignCenter = -4108
        xlHAlignGeneral = 1
    End Enum

    Public Enum Constants
        xlCenter = -4108
        xlLeft = -4131
    End Enum

    <ProgId("Excel.Application")>
    Public Class Application
        Private isVisible As Boolean
        Public ReadOnly Property Workbooks As Workbooks
        Friend ActiveWorkbook As Workbook

        Public Sub New()
            Workbooks = New Workbooks(Me)
        End Sub

        Public ReadOnly Property Worksheets As Sheets
            Get
                Return ActiveWorkbook.Worksheets
            End Get
        End Property

        Public ReadOnly Property ActiveSheet As Object
            Get
                Return ActiveWorkbook.ActiveSheet
            End Get
        End Property

        Public ReadOnly Property Cells As Range
            Get
                Return ActiveWorkbook.ActiveSheet.Cells
            End Get
        End Property

        ''' <summary>
        ''' Excel draws its window when the program's current event is over, so the cells written
        ''' after Visible is set are shown too.
        ''' </summary>
        Public Property Visible As Boolean
            Get
                Return isVisible
            End Get
            Set(ByVal value As Boolean)
                If value AndAlso Not isVisible Then AddHandler Global.System.Windows.Forms.Application.Idle, AddressOf show
                isVisible = value
            End Set
        End Property

        Public Sub Quit()
            Workbooks.openBooks.Clear()
        End Sub

        Private Sub show(ByVal sender As Object, ByVal e As EventArgs)
            RemoveHandler Global.System.Windows.Forms.Application.Idle, AddressOf show
            For Each book As Workbook In Workbooks.openBooks
                Console.WriteLine("Excel (stand-in) : classeur " & book.fullName)
                For Each sheet As Worksheet In book.Worksheets
                    Console.WriteLine("  feuille " & sheet.Name)
                    For Each cellValue In sheet.cellValues.Where(Function(c) c.Value IsNot Nothing AndAlso c.Value.ToString() <> "")
                        Console.WriteLine("    L" & cellValue.Key.Item1 & "C" & cellValue.Key.Item2 & " : " & cellValue.Value.ToString())
                    Next
                Next
            Next
        End Sub
    End Class

    Public Class Workbooks
        Public ReadOnly Property Application As Application
        Friend ReadOnly openBooks As New List(Of Workbook)

        Friend Sub New(ByVal application As Application)
            Me.Application = application
        End Sub

        ''' <summary>
        ''' Template is ignored in this stub, so the new workbook always starts with one empty
        ''' sheet, unlike Excel, which builds the workbook from a given template.
        ''' </summary>
        Public Function Add(Optional ByVal Template As Object = Nothing) As Workbook
            Dim book As New Workbook(Application) With {.fullName = "Classeur" & (openBooks.Count + 1)}
            book.Worksheets.Add()
            openBooks.Add(book)
            Application.ActiveWorkbook = book
            Return book
        End Function

        ''' <summary>
        ''' A file that is open already gives its workbook, as in Excel.
        ''' </summary>
        Public Function Open(ByVal Filename As String) As Workbook
            Dim book As Workbook = openBooks.Find(Function(b) b.fullName = Filename)
            If book IsNot Nothing Then
                Application.ActiveWorkbook = book
                Return book
            End If
            book = New Workbook(Application) With {.fullName = Filename}
            If Path.GetExtension(Filename).ToLower = ".xls" Then
                Using stream As New FileStream(Filename, FileMode.Open, FileAccess.Read)
                    Dim xls As New HSSFWorkbook(stream)
                    For i As Integer = 0 To xls.NumberOfSheets - 1
                        Dim sheet As Worksheet = book.Worksheets.Append(xls.GetSheetName(i))
                        For Each xlsRow As IRow In xls.GetSheetAt(i)
                            For Each xlsCell As ICell In xlsRow.Cells
                                If xlsCell.CellType = CellType.Numeric Then
                                    sheet.setValue(xlsRow.RowNum + 1, xlsCell.ColumnIndex + 1, xlsCell.NumericCellValue)
                                ElseIf xlsCell.CellType = CellType.Boolean Then
                                    sheet.setValue(xlsRow.RowNum + 1, xlsCell.ColumnIndex + 1, xlsCell.BooleanCellValue)
                                Else
                                    sheet.setValue(xlsRow.RowNum + 1, xlsCell.ColumnIndex + 1, xlsCell.ToString())
                                End If
                            Next
                        Next
                    Next
                End Using
            ElseIf File.Exists(Filename) Then
                Dim sheetName As String = Path.GetFileNameWithoutExtension(Filename)
                book.Worksheets.Append(sheetName.Substring(0, Math.Min(31, sheetName.Length)))
            Else
                Throw New COMException("Excel ne trouve pas le fichier : " & Filename)
            End If
            openBooks.Add(book)
            Application.ActiveWorkbook = book
            Return book
        End Function
    End Class

    Public Class Workbook
        Public ReadOnly Property Application As Application
        Public ReadOnly Property Worksheets As Sheets
        Public ReadOnly Property Styles As New Styles
        Friend fullName As String

        Friend Sub New(ByVal application As Application)
            Me.Application = application
            Worksheets = New Sheets(Me)
        End Sub

        Public ReadOnly Property ActiveSheet As Object
            Get
                Return Worksheets.activeSheet
            End Get
        End Property

        Public Sub SaveAs(ByVal Filename As Object)
            fullName = CStr(Filename)
            Dim xls As New HSSFWorkbook()
            For Each sheet As Worksheet In Worksheets
                Dim xlsSheet As ISheet = xls.CreateSheet(sheet.Name)
                For Each cellValue In sheet.cellValues
                    Dim xlsRow As IRow = If(xlsSheet.GetRow(cellValue.Key.Item1 - 1), xlsSheet.CreateRow(cellValue.Key.Item1 - 1))
                    Dim xlsCell As ICell = xlsRow.CreateCell(cellValue.Key.Item2 - 1)
                    If TypeOf cellValue.Value Is Boolean Then
                        xlsCell.SetCellValue(CBool(cellValue.Value))
                    ElseIf TypeOf cellValue.Value IsNot String AndAlso IsNumeric(cellValue.Value) Then
                        xlsCell.SetCellValue(CDbl(cellValue.Value))
                    ElseIf cellValue.Value IsNot Nothing Then
                        xlsCell.SetCellValue(cellValue.Value.ToString())
                    End If
                Next
            Next
            Using stream As New FileStream(CStr(Filename), FileMode.Create)
                xls.Write(stream)
            End Using
        End Sub

        Public Sub Close(Optional ByVal SaveChanges As Object = Nothing)
            ' SaveChanges is ignored in this stub and nothing is written, unlike Excel, which
            ' saves the workbook first when it is True.
            Application.Workbooks.openBooks.Remove(Me)
        End Sub
    End Class

    Public Class Sheets
        Implements IEnumerable

        Private ReadOnly book As Workbook
        Private ReadOnly list As New List(Of Worksheet)
        Friend activeSheet As Worksheet

        Friend Sub New(ByVal book As Workbook)
            Me.book = book
        End Sub

        ''' <summary>
        ''' The new sheet goes before the active one and becomes the active sheet.
        ''' </summary>
        Public Function Add(Optional ByVal Before As Object = Nothing, Optional ByVal After As Object = Nothing,
                            Optional ByVal Count As Object = Nothing, Optional ByVal Type As Object = Nothing) As Worksheet
            ' Before, After, Count and Type are ignored in this stub, which always adds one sheet
            ' ahead of the active one, unlike Excel, which places the sheet by Before or After and
            ' adds Count sheets.
            Dim number As Integer = list.Count + 1
            While list.Exists(Function(s) s.Name = "Feuil" & number)
                number += 1
            End While
            Dim sheet As New Worksheet(book, "Feuil" & number)
            list.Insert(If(activeSheet Is Nothing, 0, list.IndexOf(activeSheet)), sheet)
            activeSheet = sheet
            Return sheet
        End Function

        Friend Function Append(ByVal name As String) As Worksheet
            Dim sheet As New Worksheet(book, name)
            list.Add(sheet)
            activeSheet = list(0)
            Return sheet
        End Function

        Friend Function nameIsTaken(ByVal name As String, ByVal sheet As Worksheet) As Boolean
            Return list.Exists(Function(s) s IsNot sheet AndAlso s.Name.ToLower = name.ToLower)
        End Function

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return list.ToArray().GetEnumerator()
        End Function
    End Class

    Public Class Worksheet
        Friend ReadOnly cellValues As New SortedDictionary(Of Tuple(Of Integer, Integer), Object)
        Private ReadOnly book As Workbook
        Private sheetName As String

        Friend Sub New(ByVal book As Workbook, ByVal name As String)
            Me.book = book
            sheetName = name
        End Sub

        ''' <summary>
        ''' Excel refuses a name longer than 31 characters, holding : \ / ? * [ ], or already used.
        ''' </summary>
        Public Property Name As String
            Get
                Return sheetName
            End Get
            Set(ByVal value As String)
                If value = "" OrElse value.Length > 31 OrElse value.IndexOfAny(":\/?*[]".ToCharArray()) >= 0 OrElse book.Worksheets.nameIsTaken(value, Me) Then
                    Throw New COMException("Excel refuse le nom de feuille : " & value)
                End If
                sheetName = value
            End Set
        End Property

        Public ReadOnly Property Application As Application
            Get
                Return book.Application
            End Get
        End Property

        Public ReadOnly Property Cells As Range
            Get
                Return New Range(Me, 1, 1, 65536, 256, False)
            End Get
        End Property

        Public ReadOnly Property Columns As Range
            Get
                Return New Range(Me, 1, 1, 65536, 256, True)
            End Get
        End Property

        Public ReadOnly Property Rows As Range
            Get
                Return New Range(Me, 1, 1, 65536, 256, False)
            End Get
        End Property

        ''' <summary>
        ''' Addresses such as "B12"; with two, the block from the first to the second.
        ''' </summary>
        Public ReadOnly Property Range(ByVal Cell1 As Object, Optional ByVal Cell2 As Object = Nothing) As Range
            Get
                Dim first As Tuple(Of Integer, Integer) = getAddress(CStr(Cell1))
                Dim last As Tuple(Of Integer, Integer) = getAddress(CStr(If(Cell2, Cell1)))
                Return New Range(Me, first.Item1, first.Item2, last.Item1 - first.Item1 + 1, last.Item2 - first.Item2 + 1, False)
            End Get
        End Property

        Public ReadOnly Property Pictures As New Pictures

        Public Sub [Select]()
            book.Worksheets.activeSheet = Me
        End Sub

        ''' <summary>
        ''' An address with dollar signs such as "$B$12" fails to parse in this stub, unlike Excel,
        ''' which accepts absolute references.
        ''' </summary>
        Private Shared Function getAddress(ByVal address As String) As Tuple(Of Integer, Integer)
            Dim column As Integer = 0
            Dim i As Integer = 0
            While Char.IsLetter(address(i))
                column = column * 26 + AscW(Char.ToUpper(address(i))) - AscW("A"c) + 1
                i += 1
            End While
            Return Tuple.Create(CInt(address.Substring(i)), column)
        End Function

        Friend Function getValue(ByVal row As Integer, ByVal column As Integer) As Object
            Dim value As Object = Nothing
            cellValues.TryGetValue(Tuple.Create(row, column), value)
            Return value
        End Function

        Friend Sub setValue(ByVal row As Integer, ByVal column As Integer, ByVal value As Object)
            cellValues(Tuple.Create(row, column)) = value
        End Sub
    End Class

    Public Class Range
        Private ReadOnly sheet As Worksheet
        Private ReadOnly top, left, rowCount, columnCount As Integer
        Private ReadOnly itemIsColumn As Boolean

        Public Property Style As Object = New Style
        Public ReadOnly Property Font As New Font
        Public ReadOnly Property Interior As New Interior
        Public Property ColumnWidth As Object
        Public Property RowHeight As Object
        Public Property HorizontalAlignment As Object

        Friend Sub New(ByVal sheet As Worksheet, ByVal top As Integer, ByVal left As Integer, ByVal rowCount As Integer, ByVal columnCount As Integer, ByVal itemIsColumn As Boolean)
            Me.sheet = sheet
            Me.top = top
            Me.left = left
            Me.rowCount = rowCount
            Me.columnCount = columnCount
            Me.itemIsColumn = itemIsColumn
        End Sub

        ''' <summary>
        ''' (row, column) is one cell of the range; a single index is a column of Columns or a row
        ''' of Rows. Assigning to it sets the cell's value.
        ''' </summary>
        Default Public Property Item(ByVal RowIndex As Object, Optional ByVal ColumnIndex As Object = Nothing) As Object
            Get
                ' A single index on Cells gives a whole row in this stub, unlike Excel, which
                ' counts cells one by one across the rows of the range.
                If ColumnIndex IsNot Nothing Then
                    Return New Range(sheet, top + CInt(RowIndex) - 1, left + CInt(ColumnIndex) - 1, 1, 1, False)
                ElseIf itemIsColumn Then
                    Return New Range(sheet, top, left + CInt(RowIndex) - 1, rowCount, 1, False)
                End If
                Return New Range(sheet, top + CInt(RowIndex) - 1, left, 1, columnCount, False)
            End Get
            Set(ByVal value As Object)
                CType(Me.Item(RowIndex, ColumnIndex), Range).Value = value
            End Set
        End Property

        ''' <summary>
        ''' Reading gives the first cell's value; writing sets every cell of the range.
        ''' </summary>
        Public Property Value As Object
            Get
                ' For a range of several cells Excel returns a two-dimensional array of values,
                ' while this stub gives only the top-left cell's value.
                Return sheet.getValue(top, left)
            End Get
            Set(ByVal value As Object)
                For row As Integer = top To top + rowCount - 1
                    For column As Integer = left To left + columnCount - 1
                        sheet.setValue(row, column, value)
                    Next
                Next
            End Set
        End Property

        ''' <summary>
        ''' Merge does nothing in this stub, unlike Excel, which merges the range's cells into one.
        ''' </summary>
        Public Sub Merge()
        End Sub

        Public Sub [Select]()
        End Sub
    End Class

    Public Class Styles
        Public Function Add(ByVal Name As String, Optional ByVal BasedOn As Object = Nothing) As Style
            ' Name and BasedOn are ignored in this stub and the workbook keeps no style, unlike
            ' Excel, which adds a named style to its Styles collection.
            Return New Style
        End Function
    End Class

    Public Class Style
        Public ReadOnly Property Interior As New Interior
        Public ReadOnly Property Font As New Font
        Public ReadOnly Property Borders As New Borders
        Public Property VerticalAlignment As Object
        Public Property HorizontalAlignment As Object
        Public Property WrapText As Object
    End Class

    Public Class Font
        Public Property Bold As Object
        Public Property Italic As Object
        Public Property Underline As Object
    End Class

    Public Class Interior
        Public Property Color As Object
    End Class

    Public Class Borders
        Public Property LineStyle As Object

        Default Public ReadOnly Property Item(ByVal Index As XlBordersIndex) As Border
            Get
                ' Each access gives a fresh Border in this stub, so a LineStyle set on it is lost,
                ' unlike Excel, where the range's border keeps it.
                Return New Border
            End Get
        End Property
    End Class

    Public Class Border
        Public Property LineStyle As Object
    End Class

    Public Class Pictures
        ''' <summary>
        ''' The file is neither read nor placed on the sheet in this stub, unlike Excel, which
        ''' inserts the picture.
        ''' </summary>
        Public Function Insert(ByVal Filename As String) As Picture
            Return New Picture
        End Function
    End Class

    Public Class Picture
        Public Sub [Select]()
        End Sub
    End Class

End Namespace
