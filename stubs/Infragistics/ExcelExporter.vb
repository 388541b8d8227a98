' Stand-in for Infragistics.Win.UltraWinGrid.ExcelExport (UltraGridExcelExporter) of the Infragistics
' WinForms controls. It writes no Excel workbook: Export writes the grid's rows as tab-separated text
' (UTF-8) to the path given, whatever its extension: a header row of the column keys, then one line
' per bound row, with only the columns that are not hidden. Tabs and line breaks inside a value
' become spaces. Excel opens such a file.
Imports System.ComponentModel
Imports System.IO

Namespace Infragistics.Win.UltraWinGrid.ExcelExport

    Public Class UltraGridExcelExporter
        Inherits Component

        Public Sub New()
        End Sub

        Public Sub New(ByVal container As IContainer)
            container.Add(Me)
        End Sub

        Public Sub Export(ByVal grid As UltraGrid, ByVal fileName As String)
            Dim lo_Columns As List(Of UltraGridColumn) = grid.DisplayLayout.Bands(0).Columns.Where(Function(c) Not c.Hidden).ToList()
            Using lo_Writer As New StreamWriter(fileName, False, New Text.UTF8Encoding(False))
                lo_Writer.WriteLine(String.Join(vbTab, lo_Columns.Select(Function(c) CleanValue(c.Key))))
                If grid.BoundRows Is Nothing Then Return
                For Each lo_Row As DataRowView In grid.BoundRows
                    lo_Writer.WriteLine(String.Join(vbTab, lo_Columns.Select(Function(c) CleanValue(Convert.ToString(lo_Row(c.Key))))))
                Next
            End Using
        End Sub

        Private Shared Function CleanValue(ByVal as_Value As String) As String
            Return as_Value.Replace(vbTab, " ").Replace(vbCr, " ").Replace(vbLf, " ")
        End Function
    End Class

End Namespace
