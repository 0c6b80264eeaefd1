' Stand-in for Microsoft Word, a host program that these machines lack. CreateObject("Word.Application")
' finds Application by its ProgId. It holds only the mail-merge members that the Reports program
' drives late-bound, and keeps a data source as tab-delimited text, one line per table row, a form
' that Word also takes as a data source.

<System.Runtime.InteropServices.ProgId("Word.Application")>
Public Class Application
    Public ReadOnly Property Documents() As New Documents

    Public Sub Quit(Optional ByVal SaveChanges As Object = Nothing)
    End Sub
End Class

Public Class Documents
    Public Function Add() As Document
        Return New Document(Nothing, New List(Of List(Of String)))
    End Function

    Public Function Open(ByVal FileName As String) As Document
        Dim rows As List(Of List(Of String)) = IO.File.ReadAllLines(FileName).Select(Function(line) line.Split(ControlChars.Tab).ToList()).ToList()
        Return New Document(FileName, rows)
    End Function
End Class

Public Class Document
    Private ReadOnly path As String
    Private ReadOnly table As Table

    Friend Sub New(ByVal path As String, ByVal rows As List(Of List(Of String)))
        Me.path = path
        table = New Table(rows)
    End Sub

    Public Property Saved() As Boolean

    Public ReadOnly Property MailMerge() As New MailMerge

    Public ReadOnly Property Tables() As Tables
        Get
            Return New Tables(table)
        End Get
    End Property

    Public Sub Save()
        IO.File.WriteAllLines(path, table.Lines.Select(Function(row) String.Join(ControlChars.Tab, row)))
        Saved = True
    End Sub

    Public Sub Close(Optional ByVal SaveChanges As Object = Nothing)
    End Sub
End Class

Public Class MailMerge
    ''' <summary>
    ''' Writes a data source at Name: a header row of HeaderRecord's comma-separated names and one
    ''' empty row under it.
    ''' </summary>
    Public Sub CreateDataSource(ByVal Name As String, ByVal HeaderRecord As String)
        Dim header() As String = HeaderRecord.Split(","c).Select(Function(field) field.Trim()).ToArray()
        IO.File.WriteAllLines(Name, {String.Join(ControlChars.Tab, header), New String(ControlChars.Tab, header.Length - 1)})
    End Sub
End Class

Public Class Tables
    Private ReadOnly table As Table

    Friend Sub New(ByVal table As Table)
        Me.table = table
    End Sub

    ' A document holds one table, number 1.
    Public Function Item(ByVal Index As Integer) As Table
        If Index <> 1 Then Throw New ArgumentOutOfRangeException(NameOf(Index))
        Return table
    End Function
End Class

Public Class Table
    Friend ReadOnly Lines As List(Of List(Of String))

    Friend Sub New(ByVal lines As List(Of List(Of String)))
        Me.Lines = lines
    End Sub

    Public ReadOnly Property Rows() As Rows
        Get
            Return New Rows(Lines)
        End Get
    End Property

    ' Row and Column count from 1.
    Public Function Cell(ByVal Row As Integer, ByVal Column As Integer) As Cell
        Return New Cell(Lines(Row - 1), Column - 1)
    End Function
End Class

Public Class Rows
    Private ReadOnly lines As List(Of List(Of String))

    Friend Sub New(ByVal lines As List(Of List(Of String)))
        Me.lines = lines
    End Sub

    Public Sub Add()
        lines.Add(Enumerable.Repeat(String.Empty, lines(0).Count).ToList())
    End Sub
End Class

Public Class Cell
    Public ReadOnly Property Range() As Range

    Friend Sub New(ByVal line As List(Of String), ByVal index As Integer)
        Range = New Range(line, index)
    End Sub
End Class

Public Class Range
    Private ReadOnly line As List(Of String)
    Private ReadOnly index As Integer

    Friend Sub New(ByVal line As List(Of String), ByVal index As Integer)
        Me.line = line
        Me.index = index
    End Sub

    Public Sub InsertAfter(ByVal Text As String)
        line(index) &= Text
    End Sub
End Class
