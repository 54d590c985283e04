' Plain stand-in for Excel (a COM server this machine lacks), made by CreateObject("Excel.Application"):
' it keeps the cells it is given (values and Interior.Color) and SaveAs writes the first worksheet's
' values to the named file as tab-separated text (UTF-8), one line per row, a leading "'" dropped as
' Excel drops it. Only the members VALLERIA's export calls: Workbooks.Add, Worksheets(n),
' Cells(r, c), Range(cell1, cell2) = values, Interior.Color, SaveAs, Close, Quit, DisplayAlerts.
Imports System.Collections.Generic
Imports System.IO
Imports System.Runtime.InteropServices
Imports System.Text

Namespace Excel
    <ProgId("Excel.Application")>
    Public Class Application
        Public Property DisplayAlerts As Boolean = True
        Public ReadOnly Property Workbooks As New Workbooks()

        ''' <summary>
        ''' Quit has an empty body here, while Excel's Quit closes the application.
        ''' </summary>
        Public Sub Quit()
        End Sub
    End Class

    Public Class Workbooks
        Public Function Add() As Workbook
            Return New Workbook()
        End Function
    End Class

    Public Class Workbook
        Public ReadOnly Property Worksheets As New Sheets()

        ''' <summary>
        ''' SaveAs writes only the first worksheet's values as tab-separated text and never prompts,
        ''' whatever DisplayAlerts holds, while Excel saves the whole workbook in its own format
        ''' and, with alerts on, asks before overwriting.
        ''' </summary>
        Public Sub SaveAs(ByVal Filename As Object)
            Worksheets(1).Save(CStr(Filename))
        End Sub

        Public Sub Close()
        End Sub
    End Class

    ''' <summary>The worksheets of a workbook, numbered from 1; a new workbook has one.</summary>
    Public Class Sheets
        Private ReadOnly _sheets As New List(Of Worksheet) From {New Worksheet()}

        Default Public ReadOnly Property Item(ByVal index As Object) As Worksheet
            Get
                ' Only a number works as the index here, while Excel also accepts a sheet name.
                Return _sheets(CInt(index) - 1)
            End Get
        End Property
    End Class

    Public Class Worksheet
        Friend ReadOnly Values As New Dictionary(Of Long, Object)
        Friend ReadOnly Colors As New Dictionary(Of Long, Object)
        Friend LastRow As Integer, LastColumn As Integer

        Public ReadOnly Property Cells(ByVal row As Object, ByVal column As Object) As Range
            Get
                Return New Range(Me, CInt(row), CInt(column), CInt(row), CInt(column))
            End Get
        End Property

        ''' <summary>The block between two cells; setting it sets the block's values.</summary>
        Public Property Range(ByVal cell1 As Object, ByVal cell2 As Object) As Object
            Get
                Dim a As Range = CType(cell1, Range), b As Range = CType(cell2, Range)
                Return New Range(Me, Math.Min(a.Row1, b.Row1), Math.Min(a.Column1, b.Column1), Math.Max(a.Row2, b.Row2), Math.Max(a.Column2, b.Column2))
            End Get
            Set(ByVal value As Object)
                CType(Range(cell1, cell2), Range).SetValue(value)
            End Set
        End Property

        Friend Shared Function Key(ByVal row As Integer, ByVal column As Integer) As Long
            Return CLng(row) * 100000L + column
        End Function

        Friend Sub SetValue(ByVal row As Integer, ByVal column As Integer, ByVal value As Object)
            Values(Key(row, column)) = value
            LastRow = Math.Max(LastRow, row)
            LastColumn = Math.Max(LastColumn, column)
        End Sub

        Friend Sub Save(ByVal fileName As String)
            Dim text As New StringBuilder()
            For r As Integer = 1 To LastRow
                Dim line As New List(Of String)
                For c As Integer = 1 To LastColumn
                    Dim v As Object = Nothing
                    Values.TryGetValue(Key(r, c), v)
                    line.Add(CellText(v))
                Next
                text.Append(String.Join(vbTab, line)).Append(vbCrLf)
            Next
            File.WriteAllText(fileName, text.ToString(), New UTF8Encoding(True))
        End Sub

        Private Shared Function CellText(ByVal v As Object) As String
            If v Is Nothing OrElse TypeOf v Is DBNull Then Return ""
            Dim s As String
            If TypeOf v Is Date Then
                Dim d As Date = CDate(v)
                s = If(d.TimeOfDay = TimeSpan.Zero, d.ToString("yyyy-MM-dd"), d.ToString("yyyy-MM-dd HH:mm:ss"))
            Else
                s = Convert.ToString(v)
                If s.StartsWith("'") Then s = s.Substring(1)
            End If
            Return s.Replace(vbCr, " ").Replace(vbLf, " ").Replace(vbTab, " ")
        End Function
    End Class

    Public Class Range
        Private ReadOnly _sheet As Worksheet
        Friend ReadOnly Row1, Column1, Row2, Column2 As Integer

        Friend Sub New(ByVal sheet As Worksheet, ByVal row1 As Integer, ByVal column1 As Integer, ByVal row2 As Integer, ByVal column2 As Integer)
            _sheet = sheet
            Me.Row1 = row1 : Me.Column1 = column1 : Me.Row2 = row2 : Me.Column2 = column2
        End Sub

        Public ReadOnly Property Interior As Interior
            Get
                Return New Interior(_sheet, Me)
            End Get
        End Property

        ''' <summary>A 1-D array fills the block's rows from its first column on, a 2-D array cell by cell, anything else every cell.</summary>
        Friend Sub SetValue(ByVal value As Object)
            Dim arr As Array = TryCast(value, Array)
            For r As Integer = Row1 To Row2
                For c As Integer = Column1 To Column2
                    Dim v As Object = value
                    If arr IsNot Nothing AndAlso arr.Rank = 1 Then
                        Dim i As Integer = c - Column1 + arr.GetLowerBound(0)
                        ' A cell past the array's end stays empty here, where Excel writes #N/A.
                        v = If(i <= arr.GetUpperBound(0), arr.GetValue(i), Nothing)
                    ElseIf arr IsNot Nothing AndAlso arr.Rank = 2 Then
                        Dim i As Integer = r - Row1 + arr.GetLowerBound(0), j As Integer = c - Column1 + arr.GetLowerBound(1)
                        v = If(i <= arr.GetUpperBound(0) AndAlso j <= arr.GetUpperBound(1), arr.GetValue(i, j), Nothing)
                    End If
                    _sheet.SetValue(r, c, v)
                Next
            Next
        End Sub
    End Class

    Public Class Interior
        Private ReadOnly _sheet As Worksheet
        Private ReadOnly _range As Range

        Friend Sub New(ByVal sheet As Worksheet, ByVal range As Range)
            _sheet = sheet
            _range = range
        End Sub

        ''' <summary>The fill colour (a Win32 BGR number) of the range's cells.</summary>
        Public Property Color As Object
            Get
                ' A cell never coloured gives Nothing here, whereas Excel reports white (16777215)
                ' for a cell with no fill.
                Dim v As Object = Nothing
                _sheet.Colors.TryGetValue(Worksheet.Key(_range.Row1, _range.Column1), v)
                Return v
            End Get
            Set(ByVal value As Object)
                For r As Integer = _range.Row1 To _range.Row2
                    For c As Integer = _range.Column1 To _range.Column2
                        _sheet.Colors(Worksheet.Key(r, c)) = value
                    Next
                Next
            End Set
        End Property
    End Class
End Namespace
