' Stand-in for the GemBox.Spreadsheet library, which no package registry serves. It holds only
' what the Reports program calls, and writes a real .xlsx file through DocumentFormat.OpenXml:
' numbers as numbers, everything else as text.

Public NotInheritable Class SpreadsheetInfo
    Private Shared key As String

    ' Keeps the key it is given; this stand-in checks nothing.
    Public Shared Sub SetLicense(ByVal licenseKey As String)
        key = licenseKey
    End Sub
End Class

Public Class ExcelFile
    Private ReadOnly sheets As New ExcelWorksheetCollection

    Public ReadOnly Property Worksheets() As ExcelWorksheetCollection
        Get
            Return sheets
        End Get
    End Property

    Public Sub SaveXlsx(ByVal fileName As String)
        Using document As SpreadsheetDocument = SpreadsheetDocument.Create(fileName, SpreadsheetDocumentType.Workbook)
            Dim bookPart As WorkbookPart = document.AddWorkbookPart()
            bookPart.Workbook = New Workbook()
            Dim sheetList As Sheets = bookPart.Workbook.AppendChild(New Sheets())
            Dim sheetId As UInteger = 1
            For Each sheet As ExcelWorksheet In sheets
                Dim sheetPart As WorksheetPart = bookPart.AddNewPart(Of WorksheetPart)()
                sheetPart.Worksheet = New Worksheet(sheet.Cells.ToSheetData())
                sheetList.Append(New Sheet() With {.Id = bookPart.GetIdOfPart(sheetPart), .SheetId = sheetId, .Name = sheet.Name})
                sheetId += 1UI
            Next
        End Using
    End Sub
End Class

Public Class ExcelWorksheetCollection
    Inherits System.Collections.ObjectModel.Collection(Of ExcelWorksheet)

    Public Overloads Function Add(ByVal name As String) As ExcelWorksheet
        Dim sheet As New ExcelWorksheet(name)
        MyBase.Add(sheet)
        Return sheet
    End Function
End Class

Public Class ExcelWorksheet
    Private ReadOnly sheetName As String
    Private ReadOnly range As New CellRange

    Friend Sub New(ByVal name As String)
        sheetName = name
    End Sub

    Public ReadOnly Property Name() As String
        Get
            Return sheetName
        End Get
    End Property

    Public ReadOnly Property Cells() As CellRange
        Get
            Return range
        End Get
    End Property
End Class

Public Class CellRange
    Private ReadOnly rows As New SortedDictionary(Of Integer, SortedDictionary(Of Integer, ExcelCell))

    ' Row and column are zero-based, as the caller counts them.
    Default Public ReadOnly Property Item(ByVal row As Integer, ByVal column As Integer) As ExcelCell
        Get
            If Not rows.ContainsKey(row) Then rows(row) = New SortedDictionary(Of Integer, ExcelCell)
            If Not rows(row).ContainsKey(column) Then rows(row)(column) = New ExcelCell
            Return rows(row)(column)
        End Get
    End Property

    Friend Function ToSheetData() As SheetData
        Dim data As New SheetData()
        For Each rowEntry As KeyValuePair(Of Integer, SortedDictionary(Of Integer, ExcelCell)) In rows
            Dim sheetRow As New Row() With {.RowIndex = CUInt(rowEntry.Key + 1)}
            For Each cellEntry As KeyValuePair(Of Integer, ExcelCell) In rowEntry.Value
                sheetRow.Append(cellEntry.Value.ToCell(ColumnName(cellEntry.Key) & (rowEntry.Key + 1).ToString()))
            Next
            data.Append(sheetRow)
        Next
        Return data
    End Function

    Private Shared Function ColumnName(ByVal column As Integer) As String
        Dim name As String = String.Empty
        column += 1
        While column > 0
            name = ChrW(AscW("A"c) + (column - 1) Mod 26) & name
            column = (column - 1) \ 26
        End While
        Return name
    End Function
End Class

Public Class ExcelCell
    Public Property Value() As Object

    Friend Function ToCell(ByVal reference As String) As Cell
        Select Case Type.GetTypeCode(If(Value Is Nothing, GetType(DBNull), Value.GetType()))
            Case TypeCode.Byte, TypeCode.SByte, TypeCode.Int16, TypeCode.UInt16, TypeCode.Int32, TypeCode.UInt32,
                 TypeCode.Int64, TypeCode.UInt64, TypeCode.Single, TypeCode.Double, TypeCode.Decimal
                Return New Cell(New CellValue(Convert.ToString(Value, Globalization.CultureInfo.InvariantCulture))) With {.CellReference = reference, .DataType = CellValues.Number}
            ' Dates and booleans reach this branch and are saved as text, whereas GemBox saves
            ' dates as date-formatted numbers and booleans as Excel booleans.
            Case Else
                Return New Cell(New InlineString(New Text(Convert.ToString(Value)))) With {.CellReference = reference, .DataType = CellValues.InlineString}
        End Select
    End Function
End Class
