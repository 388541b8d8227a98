' Stand-in for Microsoft.Office.Interop.Excel (Excel driven through COM). Excel is a host program
' that can't be had here: the workbook keeps the cells written through Range(address).Value, and
' when the application is made visible each workbook's sheet is written as its grid of cells
' (rows x columns) to a CSV file in the temp folder. Fonts, wrapping and column widths are only held.
Imports System.Text

Namespace Microsoft.Office.Interop.Excel

    Public Class Application
        Public ReadOnly Property Workbooks As New Workbooks
        Private wb_Visible As Boolean

        Public Property Visible As Boolean
            Get
                Return wb_Visible
            End Get
            Set(ByVal value As Boolean)
                wb_Visible = value
                If value Then
                    For Each lo_Book As Workbook In Workbooks.wl_Books
                        lo_Book.wp_WriteCsv()
                    Next
                End If
            End Set
        End Property
    End Class

    Public Class ApplicationClass
        Inherits Application
    End Class

    Public Class Workbooks
        Friend ReadOnly wl_Books As New List(Of Workbook)

        Public Function Add() As Workbook
            Dim lo_Book As New Workbook
            wl_Books.Add(lo_Book)
            Return lo_Book
        End Function
    End Class

    Public Class Workbook
        Public ReadOnly Property Worksheets As New Sheets

        Friend Sub wp_WriteCsv()
            Dim lo_Sheet As Worksheet = Worksheets(1)
            Dim lo_Csv As New StringBuilder
            For li_Row As Integer = 1 To lo_Sheet.wi_MaxRow
                Dim ls_Fields As New List(Of String)
                For li_Col As Integer = 1 To lo_Sheet.wi_MaxCol
                    ls_Fields.Add(wf_CsvField(lo_Sheet.wf_Cell(li_Row, li_Col)))
                Next
                lo_Csv.Append(String.Join(",", ls_Fields)).Append(vbCrLf)
            Next
            Dim ls_File As String = Path.Combine(Path.GetTempPath(), "Excel-" & DateTime.Now.ToString("yyyyMMdd-HHmmss-fff") & ".csv")
            File.WriteAllText(ls_File, lo_Csv.ToString(), Encoding.UTF8)
        End Sub

        ''' <summary>Shows a cell as Excel does: dates without a time of day as dates only.</summary>
        Private Shared Function wf_CsvField(ByVal value As Object) As String
            Dim ls_Text As String
            If TypeOf value Is DateTime AndAlso CDate(value).TimeOfDay = TimeSpan.Zero Then
                ls_Text = CDate(value).ToShortDateString()
            Else
                ls_Text = Convert.ToString(value)
            End If
            If ls_Text.IndexOfAny(New Char() {","c, """"c, vbCr(0), vbLf(0)}) >= 0 Then
                ls_Text = """" & ls_Text.Replace("""", """""") & """"
            End If
            Return ls_Text
        End Function
    End Class

    ''' <summary>A new workbook's sheets: one sheet, numbered from 1.</summary>
    Public Class Sheets
        Private ReadOnly wo_Sheet As New Worksheet

        Default Public ReadOnly Property Item(ByVal index As Object) As Worksheet
            Get
                If CInt(index) <> 1 Then Throw New ArgumentOutOfRangeException("index")
                Return wo_Sheet
            End Get
        End Property
    End Class

    Public Class Worksheet
        Private ReadOnly wo_Cells As New Dictionary(Of Point, Object)
        Friend wi_MaxRow As Integer
        Friend wi_MaxCol As Integer

        ''' <summary>All columns of the sheet.</summary>
        Public ReadOnly Property Columns As Range
            Get
                ' Row and column 0 stand for all columns here. A Value written through it lands in
                ' a cell 0,0 that the CSV never shows, since the CSV starts at row and column 1.
                ' Excel would instead fill every column.
                Return New Range(Me, 0, 0)
            End Get
        End Property

        ''' <summary>One cell by its A1 address, such as "B12".</summary>
        Public ReadOnly Property Range(ByVal address As Object) As Range
            Get
                ' Only a single-cell address is taken. The letters give the column (AB gives
                ' 1*26+2 = 28), and the rest must be a row of 1 or more. A range such as A1:B2,
                ' which Excel accepts, throws ArgumentException here.
                Dim ls_Address As String = CStr(address).Trim().ToUpperInvariant()
                Dim li_Col As Integer = 0
                Dim li_Pos As Integer = 0
                While li_Pos < ls_Address.Length AndAlso ls_Address(li_Pos) >= "A"c AndAlso ls_Address(li_Pos) <= "Z"c
                    li_Col = li_Col * 26 + (AscW(ls_Address(li_Pos)) - AscW("A"c) + 1)
                    li_Pos += 1
                End While
                Dim li_Row As Integer
                If li_Col = 0 OrElse Not Integer.TryParse(ls_Address.Substring(li_Pos), li_Row) OrElse li_Row < 1 Then
                    Throw New ArgumentException("Not a cell address: " & CStr(address))
                End If
                Return New Range(Me, li_Row, li_Col)
            End Get
        End Property

        Friend Function wf_Cell(ByVal row As Integer, ByVal col As Integer) As Object
            Dim lo_Value As Object = Nothing
            wo_Cells.TryGetValue(New Point(col, row), lo_Value)
            Return lo_Value
        End Function

        Friend Sub wp_SetCell(ByVal row As Integer, ByVal col As Integer, ByVal value As Object)
            wo_Cells(New Point(col, row)) = value
            wi_MaxRow = Math.Max(wi_MaxRow, row)
            wi_MaxCol = Math.Max(wi_MaxCol, col)
        End Sub
    End Class

    ''' <summary>A cell of a sheet, or (row and column 0) all its columns.</summary>
    Public Class Range
        Private ReadOnly wo_Sheet As Worksheet
        Private ReadOnly wi_Row As Integer
        Private ReadOnly wi_Col As Integer

        Public ReadOnly Property Font As New Font
        Public Property WrapText As Object
        Public Property ColumnWidth As Object

        Friend Sub New(ByVal sheet As Worksheet, ByVal row As Integer, ByVal col As Integer)
            wo_Sheet = sheet
            wi_Row = row
            wi_Col = col
        End Sub

        Public Property Value As Object
            Get
                Return wo_Sheet.wf_Cell(wi_Row, wi_Col)
            End Get
            Set(ByVal value As Object)
                wo_Sheet.wp_SetCell(wi_Row, wi_Col, value)
            End Set
        End Property

        ''' <summary>
        ''' Does nothing and returns Nothing, where Excel sizes the columns to their contents.
        ''' </summary>
        Public Function AutoFit() As Object
            Return Nothing
        End Function
    End Class

    Public Class Font
        Public Property Bold As Object
    End Class

End Namespace
