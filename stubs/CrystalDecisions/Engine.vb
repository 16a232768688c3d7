' Stand-in for Crystal Reports' CrystalDecisions.CrystalReports.Engine: no report layouts can be
' rendered here, so a report is its title, its parameter values and the tables of data it was
' given. The viewer shows those tables as grids; Export writes them to the chosen file as plain
' text in the format asked for (tab-separated text for Excel, a text-only PDF, an RTF document for
' Word, comma-separated values). Only the members the program uses are here.
Imports System.ComponentModel
Imports System.Text
Imports CrystalDecisions.Shared

Namespace CrystalReports.Engine

    Public Class ReportDocument
        Inherits Component

        Private ReadOnly objDatabase As New Database
        Private ReadOnly objSubreports As New Subreports
        Private ReadOnly lstParameters As New List(Of KeyValuePair(Of String, Object))
        Private objExportOptions As ExportOptions
        Friend strName As String

        ''' <summary>The report's data: one table, or every table of a DataSet.</summary>
        Public Sub SetDataSource(ByVal dataTable As DataTable)
            objDatabase.Tables.Clear()
            objDatabase.Tables(If(dataTable.TableName = "", "Table1", dataTable.TableName)).SetDataSource(dataTable)
        End Sub

        Public Sub SetDataSource(ByVal dataSet As DataSet)
            objDatabase.Tables.Clear()
            For Each dt As DataTable In dataSet.Tables
                objDatabase.Tables(dt.TableName).SetDataSource(dt)
            Next
        End Sub

        ''' <summary>The parameter at this position (from 0) of the report.</summary>
        Public Sub SetParameterValue(ByVal index As Integer, ByVal val As Object)
            SetParameterValue("Parameter " & (index + 1).ToString(), val)
        End Sub

        Public Sub SetParameterValue(ByVal name As String, ByVal val As Object)
            lstParameters.RemoveAll(Function(p) p.Key = name)
            lstParameters.Add(New KeyValuePair(Of String, Object)(name, val))
        End Sub

        Public ReadOnly Property Database As Database
            Get
                Return objDatabase
            End Get
        End Property

        Public ReadOnly Property Subreports As Subreports
            Get
                Return objSubreports
            End Get
        End Property

        Public ReadOnly Property ExportOptions As ExportOptions
            Get
                If objExportOptions Is Nothing Then objExportOptions = New ExportOptions
                Return objExportOptions
            End Get
        End Property

        ''' <summary>Writes the report to the disk file and in the format ExportOptions name.</summary>
        Public Sub Export()
            Dim objDisk As DiskFileDestinationOptions = TryCast(ExportOptions.DestinationOptions, DiskFileDestinationOptions)
            If objDisk Is Nothing OrElse String.IsNullOrEmpty(objDisk.DiskFileName) Then Throw New InvalidOperationException("No disk file was given to export the report to.")
            Select Case ExportOptions.ExportFormatType
                Case ExportFormatType.Excel
                    File.WriteAllLines(objDisk.DiskFileName, TextLines(False), Encoding.UTF8)
                Case ExportFormatType.PortableDocFormat
                    File.WriteAllBytes(objDisk.DiskFileName, PlainPdf(TextLines(True)))
                Case ExportFormatType.WordForWindows
                    File.WriteAllText(objDisk.DiskFileName, PlainRtf(TextLines(True)), Encoding.ASCII)
                Case ExportFormatType.CharacterSeparatedValues
                    ' The tab-separated lines with each cell quoted and the cells separated by commas.
                    File.WriteAllLines(objDisk.DiskFileName, TextLines(False).Select(Function(l) String.Join(",", l.Split(ControlChars.Tab).Select(Function(c) """" & c.Replace("""", """""") & """").ToArray())), Encoding.UTF8)
                Case ExportFormatType.Text
                    File.WriteAllLines(objDisk.DiskFileName, TextLines(True), Encoding.UTF8)
            End Select
        End Sub

        ''' <summary>Releases the report's data and parameter values.</summary>
        Public Sub Close()
            objDatabase.Tables.Clear()
            lstParameters.Clear()
        End Sub

        ''' <summary>The report's name: its resource without ".rpt", or else its class name.</summary>
        Friend Overridable ReadOnly Property Title As String
            Get
                If strName IsNot Nothing Then Return strName
                Return Me.GetType().Name
            End Get
        End Property

        Friend ReadOnly Property ParameterValues As List(Of String)
            Get
                Return lstParameters.ConvertAll(Function(p) Convert.ToString(p.Value))
            End Get
        End Property

        ''' <summary>Every table to show: the report's own, then each subreport's, with a caption.</summary>
        Friend Function AllTables() As List(Of KeyValuePair(Of String, DataTable))
            Dim lst As New List(Of KeyValuePair(Of String, DataTable))
            For Each objTable In objDatabase.Tables.lstTables
                If objTable.dtData IsNot Nothing Then lst.Add(New KeyValuePair(Of String, DataTable)(objTable.strName, objTable.dtData))
            Next
            For Each objSub In objSubreports.lstReports
                For Each kv In objSub.AllTables()
                    lst.Add(New KeyValuePair(Of String, DataTable)(objSub.strName & ": " & kv.Key, kv.Value))
                Next
            Next
            Return lst
        End Function

        ''' <summary>
        ''' The report as text lines: title, parameter values, then each table with a header row.
        ''' Cells are separated by tabs, or padded to column width when blnPadded.
        ''' </summary>
        Friend Function TextLines(ByVal blnPadded As Boolean) As List(Of String)
            Dim lst As New List(Of String) From {Title}
            Dim lstValues As List(Of String) = ParameterValues.FindAll(Function(s) s <> "")
            If lstValues.Count > 0 Then lst.Add(String.Join("  |  ", lstValues))
            For Each kv In AllTables()
                Dim dt As DataTable = kv.Value
                Dim lstRows As New List(Of String())
                lstRows.Add(dt.Columns.Cast(Of DataColumn)().Select(Function(c) c.ColumnName).ToArray())
                For Each dr As DataRow In dt.Rows
                    lstRows.Add(dr.ItemArray.Select(Function(o) CellText(o)).ToArray())
                Next
                Dim arrWidths() As Integer = Enumerable.Range(0, dt.Columns.Count).Select(Function(i) Math.Min(40, lstRows.Max(Function(r) r(i).Length))).ToArray()
                lst.Add("")
                lst.Add(kv.Key)
                For Each arrCells In lstRows
                    If blnPadded Then
                        lst.Add(String.Join("  ", arrCells.Select(Function(s, i) s.PadRight(arrWidths(i))).ToArray()).TrimEnd())
                    Else
                        lst.Add(String.Join(ControlChars.Tab, arrCells))
                    End If
                Next
            Next
            Return lst
        End Function

        Friend Shared Function CellText(ByVal obj As Object) As String
            If obj Is Nothing OrElse IsDBNull(obj) Then Return ""
            If TypeOf obj Is Byte() Then Return "(image)"
            Return Convert.ToString(obj).Replace(ControlChars.Tab, " ").Replace(ControlChars.CrLf, " ").Replace(ControlChars.Lf, " ")
        End Function

        ''' <summary>A landscape A4 PDF of the lines in Courier, 58 lines a page.</summary>
        Private Shared Function PlainPdf(ByVal lstLines As List(Of String)) As Byte()
            Const intPerPage As Integer = 58
            Dim intPages As Integer = Math.Max(1, (lstLines.Count + intPerPage - 1) \ intPerPage)
            Dim lstObjects As New List(Of String)
            Dim strKids As String = String.Join(" ", Enumerable.Range(0, intPages).Select(Function(p) (4 + 2 * p).ToString() & " 0 R").ToArray())
            lstObjects.Add("<< /Type /Catalog /Pages 2 0 R >>")
            lstObjects.Add("<< /Type /Pages /Kids [" & strKids & "] /Count " & intPages & " >>")
            lstObjects.Add("<< /Type /Font /Subtype /Type1 /BaseFont /Courier /Encoding /WinAnsiEncoding >>")
            For p As Integer = 0 To intPages - 1
                Dim sb As New StringBuilder("BT /F1 7 Tf 9 TL 30 570 Td" & vbLf)
                For Each strLine In lstLines.Skip(p * intPerPage).Take(intPerPage)
                    sb.Append("(" & strLine.Replace("\", "\\").Replace("(", "\(").Replace(")", "\)") & ") '" & vbLf)
                Next
                sb.Append("ET")
                lstObjects.Add("<< /Type /Page /Parent 2 0 R /MediaBox [0 0 842 595] /Resources << /Font << /F1 3 0 R >> >> /Contents " & (5 + 2 * p) & " 0 R >>")
                lstObjects.Add("<< /Length " & sb.Length & " >>" & vbLf & "stream" & vbLf & sb.ToString() & vbLf & "endstream")
            Next
            ' Every character is written as one Latin-1 byte, so string lengths are byte offsets.
            Dim sbPdf As New StringBuilder("%PDF-1.4" & vbLf)
            Dim lstOffsets As New List(Of Integer)
            For i As Integer = 0 To lstObjects.Count - 1
                lstOffsets.Add(sbPdf.Length)
                sbPdf.Append((i + 1) & " 0 obj" & vbLf & lstObjects(i) & vbLf & "endobj" & vbLf)
            Next
            Dim intXref As Integer = sbPdf.Length
            sbPdf.Append("xref" & vbLf & "0 " & (lstObjects.Count + 1) & vbLf & "0000000000 65535 f " & vbLf)
            For Each intOffset In lstOffsets
                sbPdf.Append(intOffset.ToString("D10") & " 00000 n " & vbLf)
            Next
            sbPdf.Append("trailer" & vbLf & "<< /Size " & (lstObjects.Count + 1) & " /Root 1 0 R >>" & vbLf & "startxref" & vbLf & intXref & vbLf & "%%EOF" & vbLf)
            Dim arrChars() As Char = sbPdf.ToString().Select(Function(c) If(AscW(c) > 255, "?"c, c)).ToArray()
            Return Encoding.GetEncoding(28591).GetBytes(arrChars)
        End Function

        ''' <summary>A landscape RTF document of the lines in Courier New.</summary>
        Private Shared Function PlainRtf(ByVal lstLines As List(Of String)) As String
            Dim sb As New StringBuilder("{\rtf1\ansi\deff0{\fonttbl{\f0\fmodern Courier New;}}\landscape\paperw16838\paperh11906\margl720\margr720\f0\fs14" & vbCrLf)
            For Each strLine In lstLines
                For Each c As Char In strLine
                    Select Case c
                        Case "\"c, "{"c, "}"c : sb.Append("\" & c)
                        Case Else
                            If AscW(c) > 127 Then sb.Append("\u" & AscW(c).ToString() & "?") Else sb.Append(c)
                    End Select
                Next
                sb.Append("\par" & vbCrLf)
            Next
            Return sb.Append("}").ToString()
        End Function
    End Class

    ''' <summary>
    ''' The base of the report classes a report designer generates; ResourceName names the report
    ''' (e.g. "rpt_Memo.rpt") and gives the viewer its title.
    ''' </summary>
    Public Class ReportClass
        Inherits ReportDocument

        Public Overridable Property ResourceName As String

        Friend Overrides ReadOnly Property Title As String
            Get
                If String.IsNullOrEmpty(ResourceName) Then Return MyBase.Title
                Return Path.GetFileNameWithoutExtension(ResourceName)
            End Get
        End Property
    End Class

    Public Class Database
        Private ReadOnly objTables As New Tables

        Public ReadOnly Property Tables As Tables
            Get
                Return objTables
            End Get
        End Property
    End Class

    ''' <summary>The report's tables by name; a name not yet bound gets a new, empty table.</summary>
    Public Class Tables
        Friend ReadOnly lstTables As New List(Of Table)

        Default Public ReadOnly Property Item(ByVal tableName As String) As Table
            Get
                Dim objTable As Table = lstTables.Find(Function(t) String.Equals(t.strName, tableName, StringComparison.OrdinalIgnoreCase))
                If objTable Is Nothing Then
                    objTable = New Table(tableName)
                    lstTables.Add(objTable)
                End If
                Return objTable
            End Get
        End Property

        Friend Sub Clear()
            lstTables.Clear()
        End Sub
    End Class

    Public Class Table
        Friend ReadOnly strName As String
        Friend dtData As DataTable

        Friend Sub New(ByVal name As String)
            strName = name
        End Sub

        Public Sub SetDataSource(ByVal dataTable As DataTable)
            dtData = dataTable
        End Sub
    End Class

    ''' <summary>The subreports by name; a name not yet used gets a new, empty subreport.</summary>
    Public Class Subreports
        Friend ReadOnly lstReports As New List(Of ReportDocument)

        Default Public ReadOnly Property Item(ByVal subreportName As String) As ReportDocument
            Get
                Dim objSub As ReportDocument = lstReports.Find(Function(r) String.Equals(r.strName, subreportName, StringComparison.OrdinalIgnoreCase))
                If objSub Is Nothing Then
                    objSub = New ReportDocument With {.strName = subreportName}
                    lstReports.Add(objSub)
                End If
                Return objSub
            End Get
        End Property

        Public ReadOnly Property Count As Integer
            Get
                Return lstReports.Count
            End Get
        End Property
    End Class

End Namespace
