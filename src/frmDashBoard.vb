' Shows a dashboard form with two charts, each filtered by its own pair of date pickers. A column
' chart compares service and complaint counts, and a 3D pie chart shows machine installations per
' product. On load, both date ranges are set to the current calendar month, the fixed chart
' styling is applied once through wp_InitChart, and then both loaders run. After that, each Get
' button reloads only its own chart from the current picker values. Each loader builds SQL with
' ClsConditionBuilder, fills a DataTable through clsDataStore.Access.FillStatement and binds the
' result. The IMaster members have empty bodies.
Imports System.ComponentModel
Imports Infragistics.Win.UltraWinChart
Imports Infragistics.UltraChart.Shared.Styles
Imports Infragistics.UltraChart.Resources.Appearance

Namespace Organizer
Public Class frmDashBoard
    Implements IMaster
#Region "Class Level Variables"
    ''' <summary>
    ''' Shared by every query in wp_LoadServiceChart, which replaces it with a new instance before
    ''' each query so that no condition from one query is carried into the next.
    ''' </summary>
    Dim wo_DashBoard As New ClsConditionBuilder
#End Region

#Region "Form Events"
    ''' <summary>
    ''' Sets both ranges to the first and last day of the current month. For a 30-day month,
    ''' dateStart is day 1 and dtEnd is day 30; Date.DaysInMonth also gives the right length for
    ''' February in leap years. Styling is applied before the first data binding, and the reload
    ''' buttons do not repeat it.
    ''' </summary>
    Private Sub frmDashBoard_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        Try
            Me.Icon = My.Resources.GalbetiaLogo
            Dim dtStart As Object
            Dim dtEnd As Object
            Dim dateStart As Object
            Dim dateEnd As Object

            Dim stMonth, stYear As Object

            stMonth = Date.Now.Month
            stYear = Date.Now.Year

            dtStart = 1
            dateEnd = Date.DaysInMonth(stYear, stMonth)

            ' The Object variables are converted with CInt because the Date constructor needs
            ' Integer arguments.
            dateStart = New Date(CInt(stYear), CInt(stMonth), 1)
            dtEnd = New Date(CInt(stYear), CInt(stMonth), CInt(dateEnd))

            dtpSerFrom.Value = dateStart
            dtpSerTo.Value = dtEnd
            dtpSalesFromDate.Value = dateStart
            dtpSalesToDate.Value = dtEnd

            dtStart = Nothing
            dateEnd = Nothing
            stMonth = Nothing
            stYear = Nothing
            dateStart = Nothing
            dtEnd = Nothing

            Call wp_InitChart()
            Call wp_LoadServiceChart()
            Call wp_LoadSalesChart()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    ''' <summary>
    ''' wp_LoadSalesChart binds the pie with BreakAllSlices set to False, so the caption is reset to
    ''' "Break" to match the joined slices.
    ''' </summary>
    Private Sub btnGetSalesChart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGetSalesChart.Click
        Me.Cursor = Cursors.WaitCursor

        Try
            Call wp_LoadSalesChart()
            btnBreakChart.Text = "Break"
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' The button caption is the only record of whether the slices are broken; a caption other than
    ''' "Break" or "Join" leaves the chart unchanged.
    ''' </summary>
    Private Sub btnBreakChart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBreakChart.Click
        Try
            If btnBreakChart.Text = "Break" Then
                ucSalesChart.PieChart3D.BreakAllSlices = True
                btnBreakChart.Text = "Join"
            ElseIf btnBreakChart.Text = "Join" Then
                ucSalesChart.PieChart3D.BreakAllSlices = False
                btnBreakChart.Text = "Break"
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    ''' <summary>
    ''' Reloads only the column chart, using the current From and To service pickers.
    ''' </summary>
    Private Sub dtpGetSerChart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpGetSerChart.Click
        Me.Cursor = Cursors.WaitCursor

        Try
            Call wp_LoadServiceChart()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Clears the reference held in ObjectForm.objfrmDashboard so that it no longer points at the
    ''' closing instance.
    ''' </summary>
    Private Sub frmDashBoard_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Try
            ObjectForm.objfrmDashboard = Nothing

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

#End Region

#Region "Processing Routines"
    ''' <summary>
    ''' Called only from Load, so each effect is added to the service chart once. Calling it again
    ''' would add further copies to the Effects collection.
    ''' </summary>
    Private Sub wp_InitChart()

        Try

            'Chart
            ucSalesChart.PieChart3D.Labels.FormatString = "<ITEM_LABEL>: <DATA_VALUE:#> (<PERCENT_VALUE:#>%)"

            ucSalesChart.PieChart3D.Labels.Font = New Font("Arial", 8)
            ucSalesChart.Tooltips.Format = TooltipStyle.Custom
            ucSalesChart.Tooltips.FormatString = "<DATA_VALUE:#> (<PERCENT_VALUE:#>%)"

            ucChartService.ColumnChart.SeriesSpacing = 2
            ucChartService.ColumnChart.ColumnSpacing = 0

            Dim gradient1 As GradientEffect = New GradientEffect()
            Dim shadow1 As ShadowEffect = New ShadowEffect()
            gradient1.Coloring = GradientColoringStyle.Darken
            gradient1.Style = GradientStyle.Horizontal
            shadow1.Angle = 10
            shadow1.Color = Color.DimGray
            ucChartService.Effects.Add(gradient1)

            ucChartService.Effects.Add(shadow1)
            gradient1 = Nothing
            shadow1 = Nothing

            ' Only the axis type and extent are set here; RangeMin and RangeMax are set on each
            ' reload in wp_LoadServiceChart.
            ucChartService.Axis.Y.TimeAxisStyle.TimeAxisStyle = RulerGenre.Discrete
            ucChartService.Axis.Y.NumericAxisType = NumericAxisType.Linear
            ucChartService.Axis.Y.Extent = 20


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    ''' <summary>
    ''' Runs six single-count queries as one UNION ALL statement and reads the results by position.
    ''' Rows 0 to 2 are service pending, assigned and solved, and rows 3 to 5 are the same for
    ''' complaints. These are pivoted into a two-row table (Service, Complaint) with Pending,
    ''' Assigned and Solved columns, giving two groups of three columns.
    ''' </summary>
    Private Sub wp_LoadServiceChart()
        Dim dtChartData As New DataTable
        Dim strSQLQuery, strPendingQuery, strAssignedQuery, strSolveQuery As String
        Dim strSerPendingQuery, strSerAssignedQuery, strSerSolveQuery As String
        Dim dbl_Pending, dbl_Assigned, dbl_Solve As Double
        Dim dbl_SerPending, dbl_SerAssigned, dbl_SerSolve As Double
        Dim dtTable As DataTable
        Dim dtcolType, dtcolPending, dtcolassigned, dtcolSolved As DataColumn
        Dim drRow, drSerRow As DataRow
        Dim lngMax, SerMax, serTopMargin As Long


        Try
            wo_DashBoard = New ClsConditionBuilder
            ' Services are the rows with compId 0. Pending uses only an upper bound, counting
            ' reminders on or before the To date, so it is cumulative rather than limited to the
            ' period. Reminders without a matching serial number have a null cancelled date after
            ' the LEFT JOIN and are still counted.
            strPendingQuery = "SELECT 'Services Pending' AS ServiceType, Count(ServiceReminder.svrID) AS NoOfSevices " & _
                "FROM ServiceReminder LEFT JOIN SerialNo ON ServiceReminder.srnID = SerialNo.srnID WHERE ServiceReminder.compId=0 AND SerialNo.srnCancelledDate Is Null "
            wo_DashBoard.BaseQuery = strPendingQuery
            wo_DashBoard.Add("svrDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, ClsConditionBuilder.DataType.DateType, dtpSerTo.Value, Nothing, True)
            strPendingQuery = wo_DashBoard.GetQuery

            strAssignedQuery = "SELECT 'Services Assigned' as ServiceType, Count(ServiceHistory.svhID) as NoOfServices " & _
                            "FROM ServiceHistory WHERE compID = 0 AND svhAssignedDate iS NOT NULL and svhCompletedDate is NULL "
            wo_DashBoard = New ClsConditionBuilder
            wo_DashBoard.BaseQuery = strAssignedQuery
            wo_DashBoard.Add("svhAssignedDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, dtpSerFrom.Value, dtpSerTo.Value, True)
            strAssignedQuery = wo_DashBoard.GetQuery

            wo_DashBoard = New ClsConditionBuilder
            strSolveQuery = "SELECT 'Services Solved' as ServiceType, Count(ServiceHistory.svhId) as NoOfSevices " & _
                         "FROM ServiceHistory WHERE compID = 0 and svhCompletedDate is Not Null "
            wo_DashBoard.BaseQuery = strSolveQuery
            wo_DashBoard.Add("svhCompletedDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, dtpSerFrom.Value, dtpSerTo.Value, True)
            strSolveQuery = wo_DashBoard.GetQuery

            wo_DashBoard = New ClsConditionBuilder
            ' Complaints are the rows with compID other than zero. Unlike the service pending
            ' query, this one does not filter on the serial number's cancelled date.
            strSerPendingQuery = "SELECT 'Comaplints Pending' as ServiceType, Count(ServiceReminder.svrID) as NoOfSevices FROM ServiceReminder " & _
                            "LEFT JOIN SerialNo ON ServiceReminder.srnID = SerialNo.srnID WHERE compID <> 0 "
            wo_DashBoard.BaseQuery = strSerPendingQuery
            wo_DashBoard.Add("svrDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, ClsConditionBuilder.DataType.DateType, dtpSerTo.Value, Nothing, True)
            strSerPendingQuery = wo_DashBoard.GetQuery

            ' The assigned date is limited to the chosen period, as for assigned services.
            strSerAssignedQuery = "SELECT 'Complaints Assigned' as ServiceType, Count(ServiceHistory.svhID) as NoOfServices FROM ServiceHistory " & _
                        "WHERE compID <> 0 AND svhAssignedDate IS NOT NULL and svhCompletedDate is NULL "
            wo_DashBoard = New ClsConditionBuilder
            wo_DashBoard.BaseQuery = strSerAssignedQuery
            wo_DashBoard.Add("svhAssignedDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, dtpSerFrom.Value, dtpSerTo.Value, True)
            strSerAssignedQuery = wo_DashBoard.GetQuery

            wo_DashBoard = New ClsConditionBuilder
            strSerSolveQuery = "SELECT 'Complaints Solved' as ServiceType, Count(ServiceHistory.svhId) as NoOfSevices FROM ServiceHistory " & _
                        "WHERE compID <> 0 AND svhCompletedDate is Not Null "
            wo_DashBoard.BaseQuery = strSerSolveQuery
            wo_DashBoard.Add("svhCompletedDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, dtpSerFrom.Value, dtpSerTo.Value, True)
            strSerSolveQuery = wo_DashBoard.GetQuery

            ' UNION ALL keeps every row even when two counts are equal, so all six rows remain.
            ' The combined result takes its column names from the first SELECT, which is why every
            ' row is read as "NoOfSevices" even though some queries alias it differently.
            strSQLQuery = strPendingQuery & " UNION ALL " & strAssignedQuery & " UNION ALL " & strSolveQuery & " UNION ALL " & strSerPendingQuery & " UNION ALL " & _
                            strSerAssignedQuery & " UNION ALL " & strSerSolveQuery

            Call clsDataStore.Access.FillStatement(strSQLQuery, dtChartData)

            dtTable = New DataTable

            dtcolPending = New DataColumn("Pending", System.Type.GetType("System.Double"))
            dtcolassigned = New DataColumn("Assigned", System.Type.GetType("System.Double"))
            dtcolSolved = New DataColumn("Solved", System.Type.GetType("System.Double"))
            dtcolType = New DataColumn("Type", System.Type.GetType("System.String"))

            dtTable.Columns.Add(dtcolType)
            dtTable.Columns.Add(dtcolPending)
            dtTable.Columns.Add(dtcolassigned)
            dtTable.Columns.Add(dtcolSolved)

            ' Column order matches the table built above: 0 is Type, then Pending, Assigned and
            ' Solved.
            drRow = dtTable.NewRow
            drRow(0) = "Service"
            drRow(1) = dtChartData.Rows(0)("NoOfSevices")
            drRow(2) = dtChartData.Rows(1)("NoOfSevices")
            drRow(3) = dtChartData.Rows(2)("NoOfSevices")
            dtTable.Rows.Add(drRow)
            drRow = Nothing

            drSerRow = dtTable.NewRow
            drSerRow(0) = "Complaint"
            drSerRow(1) = dtChartData.Rows(3)("NoOfSevices")
            drSerRow(2) = dtChartData.Rows(4)("NoOfSevices")
            drSerRow(3) = dtChartData.Rows(5)("NoOfSevices")
            dtTable.Rows.Add(drSerRow)
            drSerRow = Nothing

            dbl_Pending = dtChartData.Rows(0)("NoOfSevices")
            dbl_Assigned = dtChartData.Rows(1)("NoOfSevices")
            dbl_Solve = dtChartData.Rows(2)("NoOfSevices")
            dbl_SerPending = dtChartData.Rows(3)("NoOfSevices")
            dbl_SerAssigned = dtChartData.Rows(4)("NoOfSevices")
            dbl_SerSolve = dtChartData.Rows(5)("NoOfSevices")

            ' Takes the largest of the three service counts, with ties going to the earlier one.
            ' For example, with pending 5, assigned 8 and solved 3, the first test fails, 8 >= 3
            ' holds, and lngMax is 8.
            If dbl_Pending >= dbl_Assigned And dbl_Pending >= dbl_Solve Then
                lngMax = dbl_Pending
            ElseIf dbl_Assigned >= dbl_Solve Then
                lngMax = dbl_Assigned
            Else
                lngMax = dbl_Solve
            End If

            If dbl_SerPending >= dbl_SerAssigned And dbl_SerPending >= dbl_SerSolve Then
                SerMax = dbl_SerPending
            ElseIf dbl_SerAssigned >= dbl_SerSolve Then
                SerMax = dbl_SerAssigned
            Else
                SerMax = dbl_SerSolve
            End If
            dbl_Pending = 0
            dbl_Assigned = 0
            dbl_Solve = 0

            dbl_SerPending = 0
            dbl_SerAssigned = 0
            dbl_SerSolve = 0

            ' The larger of the two group maxima becomes the Y-axis maximum, so both groups share
            ' one scale and the tallest column reaches the top. For example, a service max of 8
            ' and a complaint max of 12 give 12.
            If lngMax > SerMax Then
                serTopMargin = lngMax
            Else
                serTopMargin = SerMax
            End If
            lngMax = 0
            SerMax = 0

            ' The data is bound before the axis range is set.
            ucChartService.Data.DataSource = dtTable
            ucChartService.DataBind()
            ucChartService.Axis.Y.RangeMax = serTopMargin
            ucChartService.Axis.Y.RangeMin = 0
            ucChartService.TitleTop.Text = "Service Chart for the period of " & dtpSerFrom.Value.Date & " to " & dtpSerTo.Value.Date
            serTopMargin = 0

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try

    End Sub

    ''' <summary>
    ''' Counts installed, non-cancelled serial numbers per product name whose installed date falls
    ''' within the sales pickers' range. When there are no rows, the chart is hidden instead of
    ''' being drawn empty. The inner Catch reports errors, and the outer Finally releases the locals
    ''' whether or not the query fails.
    ''' </summary>
    Private Sub wp_LoadSalesChart()
        Dim strSalesQuery As String
        Dim dtChartData As New DataTable
        Dim objClsCndBuilder As New ClsConditionBuilder
        Try
            Try
                strSalesQuery = "SELECT Count(SerialNo.proID) AS NoofProducts, Product.proName " & _
                                 " FROM SerialNo LEFT JOIN Product ON SerialNo.proID = Product.proID " & _
                                " WHERE SerialNo.proID <> 0 AND SerialNo.srnInstalledDate Is Not Null " & _
                                " AND SerialNo.srnCancelledDate Is Null "

                objClsCndBuilder.BaseQuery = strSalesQuery
                objClsCndBuilder.Add("SerialNo.srnInstalledDate", ClsConditionBuilder.ComparisionOperator.Between,
                                     ClsConditionBuilder.DataType.DateType, dtpSalesFromDate.Value, dtpSalesToDate.Value, True)

                strSalesQuery = objClsCndBuilder.GetQuery
                ' GROUP BY is appended only after GetQuery returns, so that it follows the WHERE
                ' conditions added by the builder.
                strSalesQuery = strSalesQuery & " GROUP BY Product.proName"
                Call clsDataStore.Access.FillStatement(strSalesQuery, dtChartData)

                If dtChartData.Rows.Count > 0 Then
                    ucSalesChart.Visible = True
                    ucSalesChart.DataSource = dtChartData
                    ucSalesChart.Data.DataBind()
                    ' Every reload starts with joined slices, which btnGetSalesChart_Click mirrors
                    ' by resetting its caption.
                    ucSalesChart.PieChart3D.BreakAllSlices = False

                    ucSalesChart.PieChart3D.PieThickness = 8
                    ucSalesChart.TitleTop.Text = "Machines Installation Chart for the period of " & dtpSalesFromDate.Value.Date & " to " & dtpSalesToDate.Value.Date
                Else
                    ucSalesChart.Visible = False
                End If

            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
            End Try
        Finally
            strSalesQuery = Nothing
            dtChartData = Nothing
        End Try
    End Sub
#End Region

    ''' <summary>
    ''' The IMaster members have no body on this form; calling any of them does nothing.
    ''' </summary>
    Private Sub wp_Add() Implements IMaster.wp_Add

    End Sub

    Private Sub wp_Clear() Implements IMaster.wp_Clear

    End Sub

    Private Sub wp_Delete() Implements IMaster.wp_Delete

    End Sub

    Private Sub wp_Edit() Implements IMaster.wp_Edit

    End Sub

    Private Sub wp_Fill() Implements IMaster.wp_Fill

    End Sub

    Private Sub wp_Retrieve() Implements IMaster.wp_Retrieve

    End Sub

    ''' <summary>
    ''' With no Return statement, this function returns the default Boolean value, False.
    ''' </summary>
    Private Function wf_Isvalid() As Boolean Implements IMaster.wf_Isvalid

    End Function
   
End Class
End Namespace
