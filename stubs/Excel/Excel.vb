' Stand-in for Excel (Microsoft.Office.Interop.Excel): there is no COM or Excel here. It holds only
' the members that Form6's export calls, keeps the cells in memory and writes a real .xlsx with
' DocumentFormat.OpenXml.
Imports System.Globalization
Imports DocumentFormat.OpenXml
Imports DocumentFormat.OpenXml.Packaging
Imports DocumentFormat.OpenXml.Spreadsheet

Public Class Application
    Public ReadOnly Property Workbooks As New Workbooks

    Public Sub Quit()
    End Sub
End Class

Public Class Workbooks
    ''' <summary>
    ''' A new workbook starts with one sheet.
    ''' </summary>
    Public Function Add() As Workbook
        Dim book As New Workbook
        book.Sheets.Add()
        Return book
    End Function
End Class

Public Class Workbook
    Public ReadOnly Property Sheets As New Sheets

    ''' <summary>
    ''' Writes every sheet, in order, with its name and cell values: numbers as numbers, the rest as
    ''' text.
    ''' </summary>
    Public Sub SaveAs(Filename As String)
        Using document = SpreadsheetDocument.Create(Filename, SpreadsheetDocumentType.Workbook)
            Dim bookPart = document.AddWorkbookPart()
            bookPart.Workbook = New DocumentFormat.OpenXml.Spreadsheet.Workbook(New DocumentFormat.OpenXml.Spreadsheet.Sheets())
            Dim id As UInteger = 0
            For Each sheet As Worksheet In Sheets.List
                Dim data As New SheetData
                For Each row In sheet.Cells.Rows
                    Dim xmlRow As New Row With {.RowIndex = CUInt(row.Key)}
                    For Each cell In row.Value
                        xmlRow.Append(MakeCell(ColumnName(cell.Key) & row.Key, cell.Value))
                    Next
                    data.Append(xmlRow)
                Next
                Dim sheetPart = bookPart.AddNewPart(Of WorksheetPart)()
                sheetPart.Worksheet = New DocumentFormat.OpenXml.Spreadsheet.Worksheet(data)
                id += 1UI
                bookPart.Workbook.Sheets.Append(New Sheet With {.Id = bookPart.GetIdOfPart(sheetPart), .SheetId = id, .Name = sheet.Name})
            Next
        End Using
    End Sub

    Public Sub Close()
    End Sub

    Private Shared Function MakeCell(reference As String, value As Object) As Cell
        If TypeOf value Is IConvertible AndAlso Not TypeOf value Is String AndAlso IsNumeric(value) Then
            Return New Cell(New CellValue(Convert.ToString(value, CultureInfo.InvariantCulture))) With {.CellReference = reference, .DataType = CellValues.Number}
        End If
        Return New Cell(New InlineString(New Text(Convert.ToString(value, CultureInfo.InvariantCulture)))) With {.CellReference = reference, .DataType = CellValues.InlineString}
    End Function

    ''' <summary>
    ''' Column 1 is A, 26 is Z, 27 is AA.
    ''' </summary>
    Private Shared Function ColumnName(column As Integer) As String
        Dim name As String = ""
        Do While column > 0
            name = ChrW(AscW("A"c) + (column - 1) Mod 26) & name
            column = (column - 1) \ 26
        Loop
        Return name
    End Function
End Class

Public Class Sheets
    Friend ReadOnly List As New List(Of Worksheet)
    Private active As Worksheet

    ''' <summary>
    ''' Inserts a new sheet before the active one, and the new sheet becomes active.
    ''' </summary>
    Public Function Add() As Object
        Dim sheet As New Worksheet With {.Name = "Sheet" & (List.Count + 1)}
        List.Insert(If(active Is Nothing, 0, List.IndexOf(active)), sheet)
        active = sheet
        Return sheet
    End Function

    ''' <summary>
    ''' The sheet at a 1-based index.
    ''' </summary>
    Default Public ReadOnly Property Item(Index As Object) As Object
        Get
            Return List(CInt(Index) - 1)
        End Get
    End Property
End Class

Public Class Worksheet
    Public Property Name As String
    Public ReadOnly Property Cells As New Range
End Class

Public Class Range
    ''' <summary>
    ''' Values by row, then by column, both 1-based and kept in order.
    ''' </summary>
    Friend ReadOnly Rows As New SortedDictionary(Of Integer, SortedDictionary(Of Integer, Object))

    Default Public Property Item(RowIndex As Object, ColumnIndex As Object) As Object
        Get
            Dim row As SortedDictionary(Of Integer, Object) = Nothing
            Dim value As Object = Nothing
            If Rows.TryGetValue(CInt(RowIndex), row) Then row.TryGetValue(CInt(ColumnIndex), value)
            Return value
        End Get
        Set(value As Object)
            If Not Rows.ContainsKey(CInt(RowIndex)) Then Rows(CInt(RowIndex)) = New SortedDictionary(Of Integer, Object)
            Rows(CInt(RowIndex))(CInt(ColumnIndex)) = value
        End Set
    End Property
End Class
