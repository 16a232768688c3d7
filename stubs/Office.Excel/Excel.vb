' Stand-in for Microsoft.Office.Interop.Excel: Excel is a Windows host program that can't be had
' here. A workbook keeps the values written to its cells, and SaveAs writes the active sheet to the
' given file as comma-separated text. Formatting (alignment, fonts, colours, borders, widths,
' merging) is accepted and kept on the range it was set on, but a CSV file has no place for it.
' Only the members the program calls are here.
Imports System.Runtime.InteropServices
Imports System.Text

<ProgId("Excel.Application")>
Public Class Application
    Private ReadOnly objWorkbooks As New Workbooks()

    Public ReadOnly Property Workbooks As Workbooks
        Get
            Return objWorkbooks
        End Get
    End Property

    ''' <summary>The sheets of the active (last added) workbook.</summary>
    Public ReadOnly Property Sheets As Sheets
        Get
            Return objWorkbooks.Active.Sheets
        End Get
    End Property

    ''' <summary>The cells of the active workbook's active sheet.</summary>
    Public ReadOnly Property Cells As Range
        Get
            Return objWorkbooks.Active.ActiveSheet.Cells
        End Get
    End Property
End Class

Public Class Workbooks
    Private ReadOnly lstBooks As New List(Of Workbook)

    ''' <summary>A new workbook of three empty sheets, as Excel makes one; it becomes the active one.</summary>
    Public Function Add(Optional ByVal Template As Object = Nothing) As Workbook
        Dim objBook As New Workbook(Me)
        lstBooks.Add(objBook)
        Return objBook
    End Function

    Friend ReadOnly Property Active As Workbook
        Get
            If lstBooks.Count = 0 Then Throw New InvalidOperationException("No workbook is open.")
            Return lstBooks(lstBooks.Count - 1)
        End Get
    End Property

    Friend Sub Remove(ByVal objBook As Workbook)
        lstBooks.Remove(objBook)
    End Sub
End Class

Public Class Workbook
    Private ReadOnly objBooks As Workbooks
    Friend ReadOnly lstSheets As New List(Of Worksheet)
    Friend objActive As Worksheet

    Friend Sub New(ByVal books As Workbooks)
        objBooks = books
        For i As Integer = 1 To 3
            lstSheets.Add(New Worksheet(Me, "Sheet" & i))
        Next
        objActive = lstSheets(0)
    End Sub

    Public ReadOnly Property Sheets As Sheets
        Get
            Return New Sheets(Me)
        End Get
    End Property

    Public ReadOnly Property ActiveSheet As Object
        Get
            Return objActive
        End Get
    End Property

    ''' <summary>Writes the active sheet's cells, row by row, as comma-separated text.</summary>
    Public Sub SaveAs(Optional ByVal Filename As Object = Nothing, Optional ByVal FileFormat As Object = Nothing, Optional ByVal Password As Object = Nothing, Optional ByVal WriteResPassword As Object = Nothing, Optional ByVal ReadOnlyRecommended As Object = Nothing, Optional ByVal CreateBackup As Object = Nothing, Optional ByVal AccessMode As XlSaveAsAccessMode = XlSaveAsAccessMode.xlNoChange)
        Dim sb As New StringBuilder
        Dim dicCells As Dictionary(Of Long, Object) = objActive.dicCells
        Dim intRows As Integer = 0, intCols As Integer = 0
        For Each lngKey In dicCells.Keys
            intRows = Math.Max(intRows, CInt(lngKey \ Worksheet.MaxColumns))
            intCols = Math.Max(intCols, CInt(lngKey Mod Worksheet.MaxColumns))
        Next
        For r As Integer = 1 To intRows
            For c As Integer = 1 To intCols
                If c > 1 Then sb.Append(","c)
                Dim objValue As Object = Nothing
                If dicCells.TryGetValue(Worksheet.Key(r, c), objValue) Then
                    Dim strValue As String = Convert.ToString(objValue)
                    If strValue.IndexOfAny(New Char() {","c, """"c, ControlChars.Cr, ControlChars.Lf}) >= 0 Then strValue = """" & strValue.Replace("""", """""") & """"
                    sb.Append(strValue)
                End If
            Next
            sb.Append(ControlChars.CrLf)
        Next
        File.WriteAllText(CStr(Filename), sb.ToString(), Encoding.UTF8)
    End Sub

    Public Sub Close(Optional ByVal SaveChanges As Object = Nothing, Optional ByVal Filename As Object = Nothing, Optional ByVal RouteWorkbook As Object = Nothing)
        objBooks.Remove(Me)
    End Sub
End Class

Public Class Sheets
    Private ReadOnly objBook As Workbook

    Friend Sub New(ByVal book As Workbook)
        objBook = book
    End Sub

    ''' <summary>A sheet by position (from 1) or by name.</summary>
    Default Public ReadOnly Property Item(ByVal Index As Object) As Object
        Get
            If TypeOf Index Is String Then Return objBook.lstSheets.Find(Function(s) s.Name = CStr(Index))
            Return objBook.lstSheets(CInt(Index) - 1)
        End Get
    End Property
End Class

Public Class Worksheet
    Friend Const MaxColumns As Long = 16384
    Private ReadOnly objBook As Workbook
    Friend ReadOnly dicCells As New Dictionary(Of Long, Object)
    Friend ReadOnly Name As String

    Friend Sub New(ByVal book As Workbook, ByVal strName As String)
        objBook = book
        Name = strName
    End Sub

    Friend Shared Function Key(ByVal intRow As Integer, ByVal intCol As Integer) As Long
        Return intRow * MaxColumns + intCol
    End Function

    Public ReadOnly Property Cells As Range
        Get
            Return New Range(Me, 1, 1, 1048576, CInt(MaxColumns))
        End Get
    End Property

    Public ReadOnly Property Columns As Range
        Get
            Return Cells
        End Get
    End Property

    ''' <summary>The block from Cell1's top left to Cell2's bottom right.</summary>
    Public ReadOnly Property Range(ByVal Cell1 As Object, Optional ByVal Cell2 As Object = Nothing) As Range
        Get
            Dim rng1 As Range = DirectCast(Cell1, Range)
            Dim rng2 As Range = If(Cell2 Is Nothing, rng1, DirectCast(Cell2, Range))
            Return New Range(Me, rng1.intRow1, rng1.intCol1, rng2.intRow2, rng2.intCol2)
        End Get
    End Property

    Public Sub Delete()
        objBook.lstSheets.Remove(Me)
        If objBook.objActive Is Me Then objBook.objActive = objBook.lstSheets(0)
    End Sub
End Class

Public Class Range
    Private ReadOnly objSheet As Worksheet
    Friend ReadOnly intRow1, intCol1, intRow2, intCol2 As Integer

    Friend Sub New(ByVal sheet As Worksheet, ByVal r1 As Integer, ByVal c1 As Integer, ByVal r2 As Integer, ByVal c2 As Integer)
        objSheet = sheet
        intRow1 = r1 : intCol1 = c1 : intRow2 = r2 : intCol2 = c2
    End Sub

    ''' <summary>
    ''' The cell at RowIndex, ColumnIndex (from 1) within this range; setting it writes the cell's
    ''' value.
    ''' </summary>
    Default Public Property Item(ByVal RowIndex As Object, Optional ByVal ColumnIndex As Object = Nothing) As Object
        Get
            Dim r As Integer = intRow1 + CInt(RowIndex) - 1, c As Integer = intCol1 + If(ColumnIndex Is Nothing, 1, CInt(ColumnIndex)) - 1
            Return New Range(objSheet, r, c, r, c)
        End Get
        Set(ByVal value As Object)
            Dim lngKey As Long = Worksheet.Key(intRow1 + CInt(RowIndex) - 1, intCol1 + If(ColumnIndex Is Nothing, 1, CInt(ColumnIndex)) - 1)
            If value Is Nothing OrElse IsDBNull(value) Then
                objSheet.dicCells.Remove(lngKey)
            Else
                objSheet.dicCells(lngKey) = value
            End If
        End Set
    End Property

    Public ReadOnly Property EntireRow As Range
        Get
            Return New Range(objSheet, intRow1, 1, intRow2, CInt(Worksheet.MaxColumns))
        End Get
    End Property

    Public ReadOnly Property EntireColumn As Range
        Get
            Return New Range(objSheet, 1, intCol1, 1048576, intCol2)
        End Get
    End Property

    ' Formatting: kept on this range object only (see the top of the file).
    Public Property HorizontalAlignment As Object
    Public Property VerticalAlignment As Object
    Public Property WrapText As Object
    Public Property ColumnWidth As Object
    Public ReadOnly Property Font As New Font
    Public ReadOnly Property Interior As New Interior

    Public Function Merge(Optional ByVal Across As Object = Nothing) As Object
        Return Nothing
    End Function

    Public Function BorderAround(Optional ByVal LineStyle As Object = Nothing, Optional ByVal Weight As XlBorderWeight = XlBorderWeight.xlThin, Optional ByVal ColorIndex As XlColorIndex = XlColorIndex.xlColorIndexAutomatic) As Object
        Return Nothing
    End Function

    Public Function AutoFit() As Object
        Return Nothing
    End Function
End Class

Public Class Font
    Public Property Bold As Object
    Public Property ColorIndex As Object
End Class

Public Class Interior
    Public Property ColorIndex As Object
End Class

Public Enum XlHAlign
    xlHAlignCenter
End Enum

Public Enum XlVAlign
    xlVAlignBottom
End Enum

Public Enum XlLineStyle
    xlContinuous
End Enum

Public Enum XlBorderWeight
    xlThin
End Enum

Public Enum XlColorIndex
    xlColorIndexAutomatic
End Enum

Public Enum XlSaveAsAccessMode
    xlNoChange
End Enum
