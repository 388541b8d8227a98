' Stand-in for Infragistics.Win.UltraWinGrid (UltraGrid, its layout, band 0 and its columns, and the
' column chooser) of the Infragistics WinForms controls. The grid shows its DataSource (a DataTable
' or DataView) in a read-only WinForms DataGridView, one text column per data column; each new
' DataSource gives band 0 a fresh set of visible columns. Bands(0).Columns(key).Hidden hides or shows
' that column (an unknown key throws); Rows.Count is the number of rows bound. AllowUpdate and
' RowSelectors set to False make the view read-only and without row headers. AllowRowFiltering shows
' a filter row above the rows: a box per column, and the rows shown are those whose column holds the
' text typed in its box. The other layout settings (summaries, view style, appearances) are only kept. The column chooser lists
' the columns of its grid with check boxes that show or hide them.
Imports System.ComponentModel

Namespace Infragistics.Win.UltraWinGrid

    Public Class UltraGrid
        Inherits Control
        Implements ISupportInitialize

        Private ReadOnly wo_View As New DataGridView
        Private ReadOnly wo_FilterRow As New FlowLayoutPanel
        Private wo_DataSource As Object
        Private wo_Rows As DataView

        Public ReadOnly Property DisplayLayout As New UltraGridLayout
        Public ReadOnly Property Rows As RowsCollection

        Public Sub New()
            Rows = New RowsCollection(Me)
            wo_View.Dock = DockStyle.Fill
            wo_View.AutoGenerateColumns = False
            wo_View.AllowUserToAddRows = False
            wo_View.AllowUserToDeleteRows = False
            wo_FilterRow.Dock = DockStyle.Top
            wo_FilterRow.Height = 24
            wo_FilterRow.Visible = False
            Controls.Add(wo_View)
            Controls.Add(wo_FilterRow)
            AddHandler DisplayLayout.Override.FilteringChanged, AddressOf ShowFilterRow
        End Sub

        ''' <summary>
        ''' Shows (or hides and clears) the filter row: a box for each column, named after it.
        ''' </summary>
        Private Sub ShowFilterRow()
            wo_FilterRow.Controls.Clear()
            If wo_Rows IsNot Nothing Then wo_Rows.RowFilter = ""
            wo_FilterRow.Visible = (DisplayLayout.Override.AllowRowFiltering = DefaultableBoolean.True)
            If Not wo_FilterRow.Visible OrElse wo_Rows Is Nothing Then Return
            For Each lo_Column As DataGridViewColumn In wo_View.Columns
                Dim lo_Box As New TextBox With {.Name = lo_Column.Name, .Width = lo_Column.Width, .Visible = lo_Column.Visible}
                AddHandler lo_Box.TextChanged, AddressOf Filter
                wo_FilterRow.Controls.Add(lo_Box)
            Next
        End Sub

        Private Sub Filter(ByVal sender As Object, ByVal e As EventArgs)
            Dim lo_Conditions As New List(Of String)
            For Each lo_Box As TextBox In wo_FilterRow.Controls
                If lo_Box.Text <> "" Then
                    Dim ls_Text As String = System.Text.RegularExpressions.Regex.Replace(lo_Box.Text.Replace("'", "''"), "[\[\]*%]", "[$0]")
                    lo_Conditions.Add("Convert([" & lo_Box.Name & "], 'System.String') LIKE '%" & ls_Text & "%'")
                End If
            Next
            ' The filter is set on the bound DataView itself (a table's DefaultView when a
            ' DataTable is bound), so other users of that view and UltraGridExcelExporter also see
            ' only the matching rows. UltraGrid keeps its row filter within the grid and leaves
            ' the data source's view as it is.
            wo_Rows.RowFilter = String.Join(" AND ", lo_Conditions)
        End Sub

        Public Property DataSource As Object
            Get
                Return wo_DataSource
            End Get
            Set(ByVal value As Object)
                wo_DataSource = value
                If TypeOf value Is DataTable Then
                    wo_Rows = CType(value, DataTable).DefaultView
                Else
                    wo_Rows = TryCast(value, DataView)
                End If
                Bind()
            End Set
        End Property

        ''' <summary>The rows bound, in the order shown; Nothing when no table is bound.</summary>
        Friend ReadOnly Property BoundRows As DataView
            Get
                Return wo_Rows
            End Get
        End Property

        Private Sub Bind()
            Dim lo_Band As UltraGridBand = DisplayLayout.Bands(0)
            wo_View.DataSource = Nothing
            wo_View.Columns.Clear()
            lo_Band.Columns.Clear()
            ' AllowUpdate and RowSelectors are read only here, when a DataSource is bound, so
            ' setting them later changes nothing until the next bind. On UltraGrid they take
            ' effect when they are set.
            wo_View.ReadOnly = (DisplayLayout.Override.AllowUpdate = DefaultableBoolean.False)
            wo_View.RowHeadersVisible = (DisplayLayout.Override.RowSelectors <> DefaultableBoolean.False)
            If wo_Rows Is Nothing Then Return
            For Each lo_DataColumn As DataColumn In wo_Rows.Table.Columns
                Dim lo_ViewColumn As New DataGridViewTextBoxColumn
                lo_ViewColumn.Name = lo_DataColumn.ColumnName
                lo_ViewColumn.HeaderText = lo_DataColumn.ColumnName
                lo_ViewColumn.DataPropertyName = lo_DataColumn.ColumnName
                wo_View.Columns.Add(lo_ViewColumn)
                lo_Band.Columns.Add(New UltraGridColumn(lo_DataColumn.ColumnName, lo_ViewColumn))
            Next
            wo_View.DataSource = wo_Rows
            ShowFilterRow()
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class RowsCollection
        Private ReadOnly wo_Grid As UltraGrid

        Friend Sub New(ByVal ao_Grid As UltraGrid)
            wo_Grid = ao_Grid
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                ' Counts the rows the DataView passes, so rows hidden by the filter row are left
                ' out. UltraGrid's Rows.Count still counts filtered-out rows.
                Return If(wo_Grid.BoundRows Is Nothing, 0, wo_Grid.BoundRows.Count)
            End Get
        End Property
    End Class

    Public Class UltraGridLayout
        Public Property Appearance As Appearance
        Public ReadOnly Property Bands As New BandsCollection
        Public Property BorderStyle As UIElementBorderStyle
        Public Property CaptionAppearance As Appearance
        Public ReadOnly Property GroupByBox As New GroupByBox
        Public Property MaxColScrollRegions As Integer
        Public Property MaxRowScrollRegions As Integer
        Public ReadOnly Property Override As New UltraGridOverride
        Public Property ScrollBounds As ScrollBounds
        Public Property ScrollStyle As ScrollStyle
        Public Property ViewStyleBand As ViewStyleBand
    End Class

    Public Class GroupByBox
        Public Property Appearance As Appearance
        Public Property BandLabelAppearance As Appearance
        Public Property BorderStyle As UIElementBorderStyle
        Public Property PromptAppearance As Appearance
    End Class

    Public Class UltraGridOverride
        Public Property ActiveCellAppearance As Appearance
        Public Property ActiveRowAppearance As Appearance
        Private we_AllowRowFiltering As DefaultableBoolean
        Friend Event FilteringChanged()

        Public Property AllowRowFiltering As DefaultableBoolean
            Get
                Return we_AllowRowFiltering
            End Get
            Set(ByVal value As DefaultableBoolean)
                we_AllowRowFiltering = value
                RaiseEvent FilteringChanged()
            End Set
        End Property
        Public Property AllowRowSummaries As AllowRowSummaries
        Public Property AllowUpdate As DefaultableBoolean
        Public Property BorderStyleCell As UIElementBorderStyle
        Public Property BorderStyleRow As UIElementBorderStyle
        Public Property CardAreaAppearance As Appearance
        Public Property CellAppearance As Appearance
        Public Property CellClickAction As CellClickAction
        Public Property CellPadding As Integer
        Public Property FilterUIType As FilterUIType
        Public Property GroupByRowAppearance As Appearance
        Public Property HeaderAppearance As Appearance
        Public Property HeaderClickAction As HeaderClickAction
        Public Property HeaderStyle As HeaderStyle
        Public Property RowAppearance As Appearance
        Public Property RowSelectorAppearance As Appearance
        Public Property RowSelectors As DefaultableBoolean
        Public Property TemplateAddRowAppearance As Appearance
    End Class

    ''' <summary>The grid shows one band (band 0).</summary>
    Public Class BandsCollection
        ''' <summary>
        ''' Only band 0 exists here, and Bind shows only the bound table's own columns, so data
        ''' relations give no child bands and Bands(1) throws. UltraGrid shows each child relation
        ''' as a further band.
        ''' </summary>
        Private ReadOnly wo_Bands() As UltraGridBand = {New UltraGridBand}

        Default Public ReadOnly Property Item(ByVal index As Integer) As UltraGridBand
            Get
                Return wo_Bands(index)
            End Get
        End Property
    End Class

    Public Class UltraGridBand
        Public ReadOnly Property Columns As New ColumnsCollection
    End Class

    Public Class ColumnsCollection
        Implements IEnumerable(Of UltraGridColumn)

        Private ReadOnly wo_Columns As New List(Of UltraGridColumn)

        Default Public ReadOnly Property Item(ByVal key As String) As UltraGridColumn
            Get
                For Each lo_Column As UltraGridColumn In wo_Columns
                    If String.Equals(lo_Column.Key, key, StringComparison.OrdinalIgnoreCase) Then Return lo_Column
                Next
                Throw New ArgumentException("Key not found: '" & key & "'", "key")
            End Get
        End Property

        Friend Sub Add(ByVal ao_Column As UltraGridColumn)
            wo_Columns.Add(ao_Column)
        End Sub

        Friend Sub Clear()
            wo_Columns.Clear()
        End Sub

        Public Function GetEnumerator() As IEnumerator(Of UltraGridColumn) Implements IEnumerable(Of UltraGridColumn).GetEnumerator
            Return wo_Columns.GetEnumerator()
        End Function

        Private Function GetEnumerator1() As IEnumerator Implements IEnumerable.GetEnumerator
            Return wo_Columns.GetEnumerator()
        End Function
    End Class

    Public Class UltraGridColumn
        Private ReadOnly wo_ViewColumn As DataGridViewColumn

        Public ReadOnly Property Key As String

        Friend Sub New(ByVal as_Key As String, ByVal ao_ViewColumn As DataGridViewColumn)
            Key = as_Key
            wo_ViewColumn = ao_ViewColumn
        End Sub

        Public Property Hidden As Boolean
            Get
                Return Not wo_ViewColumn.Visible
            End Get
            Set(ByVal value As Boolean)
                wo_ViewColumn.Visible = Not value
            End Set
        End Property

        Public Overrides Function ToString() As String
            Return Key
        End Function
    End Class

    ''' <summary>A tool window holding a column chooser.</summary>
    Public Class ColumnChooserDialog
        Inherits Form

        Public ReadOnly Property ColumnChooserControl As New UltraGridColumnChooser

        Public Sub New()
            Text = "Column Chooser"
            FormBorderStyle = FormBorderStyle.SizableToolWindow
            ShowInTaskbar = False
            StartPosition = FormStartPosition.CenterParent
            Size = New Size(220, 320)
            ColumnChooserControl.Dock = DockStyle.Fill
            Controls.Add(ColumnChooserControl)
        End Sub
    End Class

    ''' <summary>Lists the columns of CurrentBand (or band 0 of SourceGrid); a checked column is shown.</summary>
    Public Class UltraGridColumnChooser
        Inherits Control

        Private ReadOnly wo_List As New CheckedListBox
        Private wo_SourceGrid As UltraGrid
        Private wo_CurrentBand As UltraGridBand

        Public Property Style As ColumnChooserStyle
        Public Property MultipleBandSupport As MultipleBandSupport

        Public Sub New()
            wo_List.Dock = DockStyle.Fill
            wo_List.CheckOnClick = True
            wo_List.IntegralHeight = False
            AddHandler wo_List.ItemCheck, AddressOf List_ItemCheck
            Controls.Add(wo_List)
        End Sub

        Public Property SourceGrid As UltraGrid
            Get
                Return wo_SourceGrid
            End Get
            Set(ByVal value As UltraGrid)
                wo_SourceGrid = value
                FillList()
            End Set
        End Property

        Public Property CurrentBand As UltraGridBand
            Get
                Return wo_CurrentBand
            End Get
            Set(ByVal value As UltraGridBand)
                wo_CurrentBand = value
                FillList()
            End Set
        End Property

        Private Sub FillList()
            Dim lo_Band As UltraGridBand = wo_CurrentBand
            If lo_Band Is Nothing AndAlso wo_SourceGrid IsNot Nothing Then lo_Band = wo_SourceGrid.DisplayLayout.Bands(0)
            wo_List.Items.Clear()
            If lo_Band Is Nothing Then Return
            For Each lo_Column As UltraGridColumn In lo_Band.Columns
                wo_List.Items.Add(lo_Column, Not lo_Column.Hidden)
            Next
        End Sub

        Private Sub List_ItemCheck(ByVal sender As Object, ByVal e As ItemCheckEventArgs)
            CType(wo_List.Items(e.Index), UltraGridColumn).Hidden = (e.NewValue <> CheckState.Checked)
        End Sub
    End Class

    Public Enum AllowRowSummaries
        [True] = 1
        [False] = 2
    End Enum

    Public Enum CellClickAction
        EditAndSelectText = 1
    End Enum

    Public Enum FilterUIType
        FilterRow = 1
    End Enum

    Public Enum HeaderClickAction
        SortMulti = 1
    End Enum

    Public Enum ScrollBounds
        ScrollToFill = 1
    End Enum

    Public Enum ScrollStyle
        Immediate = 1
    End Enum

    Public Enum ViewStyleBand
        Horizontal = 1
        OutlookGroupBy = 2
    End Enum

    Public Enum ColumnChooserStyle
        AllColumnsWithCheckBoxes = 1
    End Enum

    Public Enum MultipleBandSupport
        DisplayColumnsFromAllBands = 1
    End Enum

End Namespace
