Namespace Organizer
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmNonStock_DC
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.uegbNSDCSearch = New Infragistics.Win.Misc.UltraExpandableGroupBox
        Me.uegbpNSDCSearch = New Infragistics.Win.Misc.UltraExpandableGroupBoxPanel
        Me.dtpSDCDate = New System.Windows.Forms.DateTimePicker
        Me.lblSDCDate = New System.Windows.Forms.Label
        Me.btnShowAll = New System.Windows.Forms.Button
        Me.btnSearch = New System.Windows.Forms.Button
        Me.lblSDeliveryName = New System.Windows.Forms.Label
        Me.txtSDeliveryName = New System.Windows.Forms.TextBox
        Me.lblCancelRemarks = New System.Windows.Forms.Label
        Me.lblCancelTitle = New System.Windows.Forms.Label
        Me.dtpNSDCDate = New System.Windows.Forms.DateTimePicker
        Me.lblFrom = New System.Windows.Forms.Label
        Me.btnCancelNSDC = New System.Windows.Forms.Button
        Me.lblDCDate = New System.Windows.Forms.Label
        Me.lblDocThrough = New System.Windows.Forms.Label
        Me.lblThrough = New System.Windows.Forms.Label
        Me.lblDispatch = New System.Windows.Forms.Label
        Me.txtFrom = New System.Windows.Forms.TextBox
        Me.txtDocThrough = New System.Windows.Forms.TextBox
        Me.txtThrough = New System.Windows.Forms.TextBox
        Me.txtDispathTo = New System.Windows.Forms.TextBox
        Me.lblDCSeries = New System.Windows.Forms.Label
        Me.txtDCSeries = New System.Windows.Forms.TextBox
        Me.lblBillingAddress = New System.Windows.Forms.Label
        Me.lblDeliveryName = New System.Windows.Forms.Label
        Me.lblPONumber = New System.Windows.Forms.Label
        Me.lblDCNo = New System.Windows.Forms.Label
        Me.txtDeliveryAddress = New System.Windows.Forms.TextBox
        Me.txtDeliveryName = New System.Windows.Forms.TextBox
        Me.cboPONumber = New System.Windows.Forms.ComboBox
        Me.txtNSDCNo = New System.Windows.Forms.TextBox
        Me.grdNSDCHeader = New System.Windows.Forms.DataGridView
        Me.epNSDC = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.tsNSDC = New System.Windows.Forms.ToolStrip
        Me.tsbNew = New System.Windows.Forms.ToolStripButton
        Me.tssNew = New System.Windows.Forms.ToolStripSeparator
        Me.tsbSave = New System.Windows.Forms.ToolStripButton
        Me.tssSave = New System.Windows.Forms.ToolStripSeparator
        Me.tsbPrint = New System.Windows.Forms.ToolStripButton
        Me.tssDelete = New System.Windows.Forms.ToolStripSeparator
        Me.tsbSavePrint = New System.Windows.Forms.ToolStripButton
        Me.tssSavePrint = New System.Windows.Forms.ToolStripSeparator
        Me.tsbDelete = New System.Windows.Forms.ToolStripButton
        Me.tssClose = New System.Windows.Forms.ToolStripSeparator
        Me.tsbClose = New System.Windows.Forms.ToolStripButton
        Me.tsbnoncanceldc = New System.Windows.Forms.ToolStripButton
        Me.lblDCDetails = New System.Windows.Forms.Label
        Me.grdNSDCdetails = New System.Windows.Forms.DataGridView
        Me.lblTrialCount = New System.Windows.Forms.Label
        Me.ugbDetails = New Infragistics.Win.Misc.UltraGroupBox
        Me.lblDisplay = New System.Windows.Forms.Label
        Me.lblProDet = New System.Windows.Forms.Label
        Me.lblEmo = New System.Windows.Forms.Label
        Me.ttnonstockdc = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.uegbNSDCSearch, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uegbNSDCSearch.SuspendLayout()
        Me.uegbpNSDCSearch.SuspendLayout()
        CType(Me.grdNSDCHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.epNSDC, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tsNSDC.SuspendLayout()
        CType(Me.grdNSDCdetails, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ugbDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ugbDetails.SuspendLayout()
        Me.SuspendLayout()
        '
        'uegbNSDCSearch
        '
        Appearance1.BackColor = System.Drawing.Color.White
        Appearance1.BackColor2 = System.Drawing.Color.White
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance1.BorderColor = System.Drawing.Color.Silver
        Me.uegbNSDCSearch.Appearance = Appearance1
        Appearance2.BackColor = System.Drawing.Color.White
        Appearance2.BackColor2 = System.Drawing.Color.White
        Appearance2.BorderColor = System.Drawing.Color.Silver
        Me.uegbNSDCSearch.ContentAreaAppearance = Appearance2
        Me.uegbNSDCSearch.Controls.Add(Me.uegbpNSDCSearch)
        Me.uegbNSDCSearch.Expanded = False
        Me.uegbNSDCSearch.ExpandedSize = New System.Drawing.Size(277, 163)
        Me.uegbNSDCSearch.ExpansionIndicatorCollapsed = My.Resources.Resources.search
        Me.uegbNSDCSearch.ExpansionIndicatorExpanded = My.Resources.Resources.search
        Appearance3.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance3.BorderColor = System.Drawing.Color.DarkGray
        Appearance3.ForeColor = System.Drawing.Color.Black
        Me.uegbNSDCSearch.HeaderAppearance = Appearance3
        Me.uegbNSDCSearch.HeaderBorderStyle = CType(15, Infragistics.Win.UIElementBorderStyle)
        Me.uegbNSDCSearch.HeaderClickAction = CType(2, Infragistics.Win.Misc.GroupBoxHeaderClickAction)
        Appearance4.BackColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer))
        Appearance4.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer))
        Appearance4.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance4.BorderColor = System.Drawing.Color.DarkGray
        Appearance4.FontData.BoldAsString = "False"
        Appearance4.ForeColor = System.Drawing.Color.White
        Me.uegbNSDCSearch.HeaderCollapsedAppearance = Appearance4
        Appearance5.BackColor = System.Drawing.Color.FromArgb(CType(CType(145, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Appearance5.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(117, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Appearance5.BackGradientStyle = CType(13, Infragistics.Win.GradientStyle)
        Appearance5.BorderColor = System.Drawing.Color.DarkGray
        Appearance5.FontData.BoldAsString = "False"
        Appearance5.ForeColor = System.Drawing.Color.White
        Me.uegbNSDCSearch.HeaderExpandedAppearance = Appearance5
        Appearance6.ForeColor = System.Drawing.Color.Gainsboro
        Me.uegbNSDCSearch.HeaderHotTrackingAppearance = Appearance6
        Me.uegbNSDCSearch.Location = New System.Drawing.Point(739, 120)
        Me.uegbNSDCSearch.Name = "uegbNSDCSearch"
        Me.uegbNSDCSearch.Size = New System.Drawing.Size(277, 28)
        Me.uegbNSDCSearch.TabIndex = 173
        Me.uegbNSDCSearch.Text = "Search"
        Me.uegbNSDCSearch.ViewStyle = CType(3, Infragistics.Win.Misc.GroupBoxViewStyle)
        '
        'uegbpNSDCSearch
        '
        Me.uegbpNSDCSearch.Controls.Add(Me.dtpSDCDate)
        Me.uegbpNSDCSearch.Controls.Add(Me.lblSDCDate)
        Me.uegbpNSDCSearch.Controls.Add(Me.btnShowAll)
        Me.uegbpNSDCSearch.Controls.Add(Me.btnSearch)
        Me.uegbpNSDCSearch.Controls.Add(Me.lblSDeliveryName)
        Me.uegbpNSDCSearch.Controls.Add(Me.txtSDeliveryName)
        Me.uegbpNSDCSearch.Location = New System.Drawing.Point(-10000, -10000)
        Me.uegbpNSDCSearch.Name = "uegbpNSDCSearch"
        Me.uegbpNSDCSearch.Size = New System.Drawing.Size(248, 158)
        Me.uegbpNSDCSearch.TabIndex = 0
        Me.uegbpNSDCSearch.Visible = False
        '
        'dtpSDCDate
        '
        Me.dtpSDCDate.Checked = False
        Me.dtpSDCDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpSDCDate.Location = New System.Drawing.Point(87, 16)
        Me.dtpSDCDate.Name = "dtpSDCDate"
        Me.dtpSDCDate.ShowCheckBox = True
        Me.dtpSDCDate.Size = New System.Drawing.Size(98, 21)
        Me.dtpSDCDate.TabIndex = 12
        '
        'lblSDCDate
        '
        Me.lblSDCDate.AutoSize = True
        Me.lblSDCDate.BackColor = System.Drawing.Color.Transparent
        Me.lblSDCDate.Location = New System.Drawing.Point(3, 20)
        Me.lblSDCDate.Name = "lblSDCDate"
        Me.lblSDCDate.Size = New System.Drawing.Size(47, 13)
        Me.lblSDCDate.TabIndex = 27
        Me.lblSDCDate.Text = "DC Date"
        '
        'btnShowAll
        '
        Me.btnShowAll.Location = New System.Drawing.Point(172, 93)
        Me.btnShowAll.Name = "btnShowAll"
        Me.btnShowAll.Size = New System.Drawing.Size(75, 23)
        Me.btnShowAll.TabIndex = 15
        Me.btnShowAll.Text = "Show All"
        Me.btnShowAll.UseVisualStyleBackColor = True
        '
        'btnSearch
        '
        Me.btnSearch.Location = New System.Drawing.Point(87, 93)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(75, 23)
        Me.btnSearch.TabIndex = 14
        Me.btnSearch.Text = "Search"
        Me.btnSearch.UseVisualStyleBackColor = True
        '
        'lblSDeliveryName
        '
        Me.lblSDeliveryName.AutoSize = True
        Me.lblSDeliveryName.BackColor = System.Drawing.Color.Transparent
        Me.lblSDeliveryName.Location = New System.Drawing.Point(3, 54)
        Me.lblSDeliveryName.Name = "lblSDeliveryName"
        Me.lblSDeliveryName.Size = New System.Drawing.Size(76, 13)
        Me.lblSDeliveryName.TabIndex = 22
        Me.lblSDeliveryName.Text = "Delivery Name"
        '
        'txtSDeliveryName
        '
        Me.txtSDeliveryName.ForeColor = System.Drawing.Color.Black
        Me.txtSDeliveryName.Location = New System.Drawing.Point(87, 51)
        Me.txtSDeliveryName.MaxLength = 50
        Me.txtSDeliveryName.Name = "txtSDeliveryName"
        Me.txtSDeliveryName.Size = New System.Drawing.Size(160, 21)
        Me.txtSDeliveryName.TabIndex = 13
        '
        'lblCancelRemarks
        '
        Me.lblCancelRemarks.BackColor = System.Drawing.Color.Transparent
        Me.lblCancelRemarks.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCancelRemarks.ForeColor = System.Drawing.Color.Maroon
        Me.lblCancelRemarks.Location = New System.Drawing.Point(470, 145)
        Me.lblCancelRemarks.Name = "lblCancelRemarks"
        Me.lblCancelRemarks.Size = New System.Drawing.Size(220, 71)
        Me.lblCancelRemarks.TabIndex = 188
        Me.lblCancelRemarks.Text = "Cancel Remarks"
        Me.lblCancelRemarks.Visible = False
        '
        'lblCancelTitle
        '
        Me.lblCancelTitle.BackColor = System.Drawing.Color.Transparent
        Me.lblCancelTitle.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCancelTitle.ForeColor = System.Drawing.Color.Maroon
        Me.lblCancelTitle.Location = New System.Drawing.Point(470, 120)
        Me.lblCancelTitle.Name = "lblCancelTitle"
        Me.lblCancelTitle.Size = New System.Drawing.Size(210, 25)
        Me.lblCancelTitle.TabIndex = 187
        Me.lblCancelTitle.Text = "DC is Cancelled"
        Me.lblCancelTitle.Visible = False
        '
        'dtpNSDCDate
        '
        Me.dtpNSDCDate.Checked = False
        Me.dtpNSDCDate.CustomFormat = ""
        Me.dtpNSDCDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpNSDCDate.Location = New System.Drawing.Point(317, 276)
        Me.dtpNSDCDate.Name = "dtpNSDCDate"
        Me.dtpNSDCDate.Size = New System.Drawing.Size(101, 21)
        Me.dtpNSDCDate.TabIndex = 2
        '
        'lblFrom
        '
        Me.lblFrom.AutoSize = True
        Me.lblFrom.BackColor = System.Drawing.Color.Transparent
        Me.lblFrom.Location = New System.Drawing.Point(362, 435)
        Me.lblFrom.Name = "lblFrom"
        Me.lblFrom.Size = New System.Drawing.Size(31, 13)
        Me.lblFrom.TabIndex = 184
        Me.lblFrom.Text = "From"
        '
        'btnCancelNSDC
        '
        Me.btnCancelNSDC.BackColor = System.Drawing.Color.Transparent
        Me.btnCancelNSDC.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancelNSDC.Location = New System.Drawing.Point(496, 7)
        Me.btnCancelNSDC.Name = "btnCancelNSDC"
        Me.btnCancelNSDC.Size = New System.Drawing.Size(91, 23)
        Me.btnCancelNSDC.TabIndex = 186
        Me.btnCancelNSDC.Text = "Cancel DC"
        Me.btnCancelNSDC.UseVisualStyleBackColor = False
        Me.btnCancelNSDC.Visible = False
        '
        'lblDCDate
        '
        Me.lblDCDate.AutoSize = True
        Me.lblDCDate.BackColor = System.Drawing.Color.Transparent
        Me.lblDCDate.Location = New System.Drawing.Point(201, 280)
        Me.lblDCDate.Name = "lblDCDate"
        Me.lblDCDate.Size = New System.Drawing.Size(110, 13)
        Me.lblDCDate.TabIndex = 185
        Me.lblDCDate.Text = "Delivery Challan Date"
        '
        'lblDocThrough
        '
        Me.lblDocThrough.AutoSize = True
        Me.lblDocThrough.BackColor = System.Drawing.Color.Transparent
        Me.lblDocThrough.Location = New System.Drawing.Point(362, 403)
        Me.lblDocThrough.Name = "lblDocThrough"
        Me.lblDocThrough.Size = New System.Drawing.Size(103, 13)
        Me.lblDocThrough.TabIndex = 183
        Me.lblDocThrough.Text = "Documents Through"
        '
        'lblThrough
        '
        Me.lblThrough.AutoSize = True
        Me.lblThrough.BackColor = System.Drawing.Color.Transparent
        Me.lblThrough.Location = New System.Drawing.Point(362, 369)
        Me.lblThrough.Name = "lblThrough"
        Me.lblThrough.Size = New System.Drawing.Size(105, 13)
        Me.lblThrough.TabIndex = 182
        Me.lblThrough.Text = "Through (Executive)"
        '
        'lblDispatch
        '
        Me.lblDispatch.AutoSize = True
        Me.lblDispatch.BackColor = System.Drawing.Color.Transparent
        Me.lblDispatch.Location = New System.Drawing.Point(362, 340)
        Me.lblDispatch.Name = "lblDispatch"
        Me.lblDispatch.Size = New System.Drawing.Size(63, 13)
        Me.lblDispatch.TabIndex = 181
        Me.lblDispatch.Text = "Dispatch To"
        '
        'txtFrom
        '
        Me.txtFrom.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFrom.ForeColor = System.Drawing.Color.Black
        Me.txtFrom.Location = New System.Drawing.Point(502, 432)
        Me.txtFrom.MaxLength = 50
        Me.txtFrom.Name = "txtFrom"
        Me.txtFrom.Size = New System.Drawing.Size(196, 21)
        Me.txtFrom.TabIndex = 9
        Me.ttnonstockdc.SetToolTip(Me.txtFrom, "Enter form")
        '
        'txtDocThrough
        '
        Me.txtDocThrough.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDocThrough.ForeColor = System.Drawing.Color.Black
        Me.txtDocThrough.Location = New System.Drawing.Point(502, 400)
        Me.txtDocThrough.MaxLength = 50
        Me.txtDocThrough.Name = "txtDocThrough"
        Me.txtDocThrough.Size = New System.Drawing.Size(196, 21)
        Me.txtDocThrough.TabIndex = 8
        Me.ttnonstockdc.SetToolTip(Me.txtDocThrough, "Enter Documents through")
        '
        'txtThrough
        '
        Me.txtThrough.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtThrough.ForeColor = System.Drawing.Color.Black
        Me.txtThrough.Location = New System.Drawing.Point(502, 369)
        Me.txtThrough.MaxLength = 50
        Me.txtThrough.Name = "txtThrough"
        Me.txtThrough.Size = New System.Drawing.Size(196, 21)
        Me.txtThrough.TabIndex = 7
        Me.ttnonstockdc.SetToolTip(Me.txtThrough, "Enter Through(exceutive)")
        '
        'txtDispathTo
        '
        Me.txtDispathTo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDispathTo.ForeColor = System.Drawing.Color.Black
        Me.txtDispathTo.Location = New System.Drawing.Point(502, 337)
        Me.txtDispathTo.MaxLength = 50
        Me.txtDispathTo.Name = "txtDispathTo"
        Me.txtDispathTo.Size = New System.Drawing.Size(196, 21)
        Me.txtDispathTo.TabIndex = 6
        Me.ttnonstockdc.SetToolTip(Me.txtDispathTo, "Enter Dispatch to")
        '
        'lblDCSeries
        '
        Me.lblDCSeries.AutoSize = True
        Me.lblDCSeries.BackColor = System.Drawing.Color.Transparent
        Me.lblDCSeries.Location = New System.Drawing.Point(362, 307)
        Me.lblDCSeries.Name = "lblDCSeries"
        Me.lblDCSeries.Size = New System.Drawing.Size(73, 13)
        Me.lblDCSeries.TabIndex = 180
        Me.lblDCSeries.Text = "# DC Series *"
        '
        'txtDCSeries
        '
        Me.txtDCSeries.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDCSeries.ForeColor = System.Drawing.Color.Black
        Me.txtDCSeries.Location = New System.Drawing.Point(502, 304)
        Me.txtDCSeries.MaxLength = 50
        Me.txtDCSeries.Name = "txtDCSeries"
        Me.txtDCSeries.Size = New System.Drawing.Size(196, 21)
        Me.txtDCSeries.TabIndex = 168
        '
        'lblBillingAddress
        '
        Me.lblBillingAddress.AutoSize = True
        Me.lblBillingAddress.BackColor = System.Drawing.Color.Transparent
        Me.lblBillingAddress.Location = New System.Drawing.Point(12, 372)
        Me.lblBillingAddress.Name = "lblBillingAddress"
        Me.lblBillingAddress.Size = New System.Drawing.Size(97, 13)
        Me.lblBillingAddress.TabIndex = 179
        Me.lblBillingAddress.Text = "Delivery Address *"
        '
        'lblDeliveryName
        '
        Me.lblDeliveryName.AutoSize = True
        Me.lblDeliveryName.BackColor = System.Drawing.Color.Transparent
        Me.lblDeliveryName.Location = New System.Drawing.Point(12, 340)
        Me.lblDeliveryName.Name = "lblDeliveryName"
        Me.lblDeliveryName.Size = New System.Drawing.Size(85, 13)
        Me.lblDeliveryName.TabIndex = 178
        Me.lblDeliveryName.Text = "Delivery Name *"
        '
        'lblPONumber
        '
        Me.lblPONumber.AutoSize = True
        Me.lblPONumber.BackColor = System.Drawing.Color.Transparent
        Me.lblPONumber.Location = New System.Drawing.Point(12, 307)
        Me.lblPONumber.Name = "lblPONumber"
        Me.lblPONumber.Size = New System.Drawing.Size(107, 13)
        Me.lblPONumber.TabIndex = 177
        Me.lblPONumber.Text = "Purchase Order No *"
        '
        'lblDCNo
        '
        Me.lblDCNo.AutoSize = True
        Me.lblDCNo.BackColor = System.Drawing.Color.Transparent
        Me.lblDCNo.Location = New System.Drawing.Point(12, 279)
        Me.lblDCNo.Name = "lblDCNo"
        Me.lblDCNo.Size = New System.Drawing.Size(104, 13)
        Me.lblDCNo.TabIndex = 176
        Me.lblDCNo.Text = "Delivery Challan No."
        '
        'txtDeliveryAddress
        '
        Me.txtDeliveryAddress.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDeliveryAddress.ForeColor = System.Drawing.Color.Black
        Me.txtDeliveryAddress.Location = New System.Drawing.Point(122, 369)
        Me.txtDeliveryAddress.MaxLength = 255
        Me.txtDeliveryAddress.Multiline = True
        Me.txtDeliveryAddress.Name = "txtDeliveryAddress"
        Me.txtDeliveryAddress.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtDeliveryAddress.Size = New System.Drawing.Size(224, 87)
        Me.txtDeliveryAddress.TabIndex = 5
        Me.ttnonstockdc.SetToolTip(Me.txtDeliveryAddress, "Enter Delivery Address")
        '
        'txtDeliveryName
        '
        Me.txtDeliveryName.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDeliveryName.ForeColor = System.Drawing.Color.Black
        Me.txtDeliveryName.Location = New System.Drawing.Point(122, 337)
        Me.txtDeliveryName.MaxLength = 50
        Me.txtDeliveryName.Name = "txtDeliveryName"
        Me.txtDeliveryName.Size = New System.Drawing.Size(224, 21)
        Me.txtDeliveryName.TabIndex = 4
        Me.ttnonstockdc.SetToolTip(Me.txtDeliveryName, "Enter delivery name")
        '
        'cboPONumber
        '
        Me.cboPONumber.ForeColor = System.Drawing.Color.Black
        Me.cboPONumber.FormattingEnabled = True
        Me.cboPONumber.Location = New System.Drawing.Point(122, 304)
        Me.cboPONumber.Name = "cboPONumber"
        Me.cboPONumber.Size = New System.Drawing.Size(224, 21)
        Me.cboPONumber.TabIndex = 3
        Me.ttnonstockdc.SetToolTip(Me.cboPONumber, "Select Purchase Order")
        '
        'txtNSDCNo
        '
        Me.txtNSDCNo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNSDCNo.ForeColor = System.Drawing.Color.Black
        Me.txtNSDCNo.Location = New System.Drawing.Point(122, 276)
        Me.txtNSDCNo.MaxLength = 15
        Me.txtNSDCNo.Name = "txtNSDCNo"
        Me.txtNSDCNo.Size = New System.Drawing.Size(72, 21)
        Me.txtNSDCNo.TabIndex = 1
        Me.txtNSDCNo.Text = "<<NEW>>"
        '
        'grdNSDCHeader
        '
        Me.grdNSDCHeader.AllowUserToAddRows = False
        Me.grdNSDCHeader.AllowUserToDeleteRows = False
        Me.grdNSDCHeader.AllowUserToOrderColumns = True
        Me.grdNSDCHeader.AllowUserToResizeRows = False
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.Black
        Me.grdNSDCHeader.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.grdNSDCHeader.BackgroundColor = System.Drawing.Color.White
        Me.grdNSDCHeader.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.grdNSDCHeader.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Raised
        Me.grdNSDCHeader.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer))
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdNSDCHeader.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.grdNSDCHeader.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdNSDCHeader.EnableHeadersVisualStyles = False
        Me.grdNSDCHeader.GridColor = System.Drawing.Color.DarkGray
        Me.grdNSDCHeader.Location = New System.Drawing.Point(12, 120)
        Me.grdNSDCHeader.MultiSelect = False
        Me.grdNSDCHeader.Name = "grdNSDCHeader"
        Me.grdNSDCHeader.ReadOnly = True
        Me.grdNSDCHeader.RowHeadersVisible = False
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.Black
        Me.grdNSDCHeader.RowsDefaultCellStyle = DataGridViewCellStyle3
        Me.grdNSDCHeader.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdNSDCHeader.Size = New System.Drawing.Size(452, 132)
        Me.grdNSDCHeader.StandardTab = True
        Me.grdNSDCHeader.TabIndex = 162
        Me.grdNSDCHeader.TabStop = False
        '
        'epNSDC
        '
        Me.epNSDC.ContainerControl = Me
        '
        'tsNSDC
        '
        Me.tsNSDC.BackColor = System.Drawing.Color.White
        Me.tsNSDC.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tsNSDC.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbNew, Me.tssNew, Me.tsbSave, Me.tssSave, Me.tsbPrint, Me.tssDelete, Me.tsbSavePrint, Me.tssSavePrint, Me.tsbDelete, Me.tssClose, Me.tsbClose, Me.tsbnoncanceldc})
        Me.tsNSDC.Location = New System.Drawing.Point(0, 0)
        Me.tsNSDC.Name = "tsNSDC"
        Me.tsNSDC.Size = New System.Drawing.Size(1028, 36)
        Me.tsNSDC.TabIndex = 189
        Me.tsNSDC.Text = "Parameter"
        '
        'tsbNew
        '
        Me.tsbNew.Image = My.Resources.Resources._New
        Me.tsbNew.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbNew.Name = "tsbNew"
        Me.tsbNew.Size = New System.Drawing.Size(32, 33)
        Me.tsbNew.Text = "New"
        Me.tsbNew.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'tssNew
        '
        Me.tssNew.Name = "tssNew"
        Me.tssNew.Size = New System.Drawing.Size(6, 36)
        '
        'tsbSave
        '
        Me.tsbSave.Image = My.Resources.Resources.Save
        Me.tsbSave.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbSave.Name = "tsbSave"
        Me.tsbSave.Size = New System.Drawing.Size(35, 33)
        Me.tsbSave.Text = "Save"
        Me.tsbSave.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'tssSave
        '
        Me.tssSave.Name = "tssSave"
        Me.tssSave.Size = New System.Drawing.Size(6, 36)
        '
        'tsbPrint
        '
        Me.tsbPrint.Image = My.Resources.Resources.printer
        Me.tsbPrint.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbPrint.Name = "tsbPrint"
        Me.tsbPrint.Size = New System.Drawing.Size(33, 33)
        Me.tsbPrint.Text = "Print"
        Me.tsbPrint.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.tsbPrint.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'tssDelete
        '
        Me.tssDelete.Name = "tssDelete"
        Me.tssDelete.Size = New System.Drawing.Size(6, 36)
        '
        'tsbSavePrint
        '
        Me.tsbSavePrint.Image = My.Resources.Resources.save_print
        Me.tsbSavePrint.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbSavePrint.Name = "tsbSavePrint"
        Me.tsbSavePrint.Size = New System.Drawing.Size(65, 33)
        Me.tsbSavePrint.Text = "Save+Print"
        Me.tsbSavePrint.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.tsbSavePrint.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'tssSavePrint
        '
        Me.tssSavePrint.Name = "tssSavePrint"
        Me.tssSavePrint.Size = New System.Drawing.Size(6, 36)
        '
        'tsbDelete
        '
        Me.tsbDelete.Image = My.Resources.Resources.Delete
        Me.tsbDelete.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbDelete.Name = "tsbDelete"
        Me.tsbDelete.Size = New System.Drawing.Size(42, 33)
        Me.tsbDelete.Text = "Delete"
        Me.tsbDelete.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'tssClose
        '
        Me.tssClose.Name = "tssClose"
        Me.tssClose.Size = New System.Drawing.Size(6, 36)
        '
        'tsbClose
        '
        Me.tsbClose.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.tsbClose.Image = My.Resources.Resources.Close
        Me.tsbClose.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbClose.Name = "tsbClose"
        Me.tsbClose.Size = New System.Drawing.Size(37, 33)
        Me.tsbClose.Text = "Close"
        Me.tsbClose.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'tsbnoncanceldc
        '
        Me.tsbnoncanceldc.Image = My.Resources.Resources.cancel
        Me.tsbnoncanceldc.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbnoncanceldc.Name = "tsbnoncanceldc"
        Me.tsbnoncanceldc.Size = New System.Drawing.Size(60, 33)
        Me.tsbnoncanceldc.Text = "Cancel DC"
        Me.tsbnoncanceldc.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'lblDCDetails
        '
        Me.lblDCDetails.BackColor = System.Drawing.Color.Transparent
        Me.lblDCDetails.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDCDetails.Location = New System.Drawing.Point(12, 461)
        Me.lblDCDetails.Name = "lblDCDetails"
        Me.lblDCDetails.Size = New System.Drawing.Size(449, 18)
        Me.lblDCDetails.TabIndex = 191
        Me.lblDCDetails.Text = "Select Items for Delivery"
        '
        'grdNSDCdetails
        '
        Me.grdNSDCdetails.AllowUserToAddRows = False
        Me.grdNSDCdetails.AllowUserToDeleteRows = False
        Me.grdNSDCdetails.AllowUserToOrderColumns = True
        Me.grdNSDCdetails.AllowUserToResizeRows = False
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.Color.Black
        Me.grdNSDCdetails.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle4
        Me.grdNSDCdetails.BackgroundColor = System.Drawing.Color.White
        Me.grdNSDCdetails.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.grdNSDCdetails.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Raised
        Me.grdNSDCdetails.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.FromArgb(CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer))
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdNSDCdetails.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.grdNSDCdetails.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdNSDCdetails.EnableHeadersVisualStyles = False
        Me.grdNSDCdetails.GridColor = System.Drawing.Color.DarkGray
        Me.grdNSDCdetails.Location = New System.Drawing.Point(12, 482)
        Me.grdNSDCdetails.MultiSelect = False
        Me.grdNSDCdetails.Name = "grdNSDCdetails"
        Me.grdNSDCdetails.ReadOnly = True
        Me.grdNSDCdetails.RowHeadersVisible = False
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle6.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.Color.Black
        Me.grdNSDCdetails.RowsDefaultCellStyle = DataGridViewCellStyle6
        Me.grdNSDCdetails.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdNSDCdetails.Size = New System.Drawing.Size(449, 132)
        Me.grdNSDCdetails.TabIndex = 190
        Me.grdNSDCdetails.TabStop = False
        '
        'lblTrialCount
        '
        Me.lblTrialCount.AutoSize = True
        Me.lblTrialCount.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTrialCount.ForeColor = System.Drawing.Color.Red
        Me.lblTrialCount.Location = New System.Drawing.Point(319, 253)
        Me.lblTrialCount.Name = "lblTrialCount"
        Me.lblTrialCount.Size = New System.Drawing.Size(145, 13)
        Me.lblTrialCount.TabIndex = 607
        Me.lblTrialCount.Text = "Trial Version Total : 0/10"
        Me.lblTrialCount.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblTrialCount.Visible = False
        '
        'ugbDetails
        '
        Appearance7.BackColor = System.Drawing.Color.FromArgb(CType(CType(228, Byte), Integer), CType(CType(177, Byte), Integer), CType(CType(177, Byte), Integer))
        Appearance7.BackColor2 = System.Drawing.Color.White
        Appearance7.BackGradientStyle = CType(14, Infragistics.Win.GradientStyle)
        Me.ugbDetails.Appearance = Appearance7
        Me.ugbDetails.BorderStyle = CType(4, Infragistics.Win.Misc.GroupBoxBorderStyle)
        Me.ugbDetails.Controls.Add(Me.lblDisplay)
        Me.ugbDetails.Controls.Add(Me.lblProDet)
        Me.ugbDetails.Controls.Add(Me.lblEmo)
        Me.ugbDetails.Dock = System.Windows.Forms.DockStyle.Top
        Appearance8.BackColor = System.Drawing.Color.FromArgb(CType(CType(130, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ugbDetails.HeaderAppearance = Appearance8
        Me.ugbDetails.HeaderBorderStyle = CType(10, Infragistics.Win.UIElementBorderStyle)
        Me.ugbDetails.HeaderPosition = CType(9, Infragistics.Win.Misc.GroupBoxHeaderPosition)
        Me.ugbDetails.Location = New System.Drawing.Point(0, 36)
        Me.ugbDetails.Name = "ugbDetails"
        Me.ugbDetails.Size = New System.Drawing.Size(1028, 58)
        Me.ugbDetails.TabIndex = 1014
        '
        'lblDisplay
        '
        Me.lblDisplay.AutoEllipsis = True
        Me.lblDisplay.BackColor = System.Drawing.Color.Transparent
        Me.lblDisplay.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDisplay.ForeColor = System.Drawing.Color.Black
        Me.lblDisplay.Location = New System.Drawing.Point(667, 23)
        Me.lblDisplay.Name = "lblDisplay"
        Me.lblDisplay.Size = New System.Drawing.Size(334, 18)
        Me.lblDisplay.TabIndex = 672
        Me.lblDisplay.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblProDet
        '
        Me.lblProDet.AutoSize = True
        Me.lblProDet.BackColor = System.Drawing.Color.Transparent
        Me.lblProDet.Font = New System.Drawing.Font("Verdana", 20.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProDet.ForeColor = System.Drawing.Color.FromArgb(CType(CType(145, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblProDet.Location = New System.Drawing.Point(134, 11)
        Me.lblProDet.Name = "lblProDet"
        Me.lblProDet.Size = New System.Drawing.Size(114, 32)
        Me.lblProDet.TabIndex = 670
        Me.lblProDet.Text = "Challan"
        '
        'lblEmo
        '
        Me.lblEmo.AutoSize = True
        Me.lblEmo.BackColor = System.Drawing.Color.Transparent
        Me.lblEmo.Font = New System.Drawing.Font("Verdana", 20.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEmo.ForeColor = System.Drawing.Color.Black
        Me.lblEmo.Location = New System.Drawing.Point(9, 11)
        Me.lblEmo.Name = "lblEmo"
        Me.lblEmo.Size = New System.Drawing.Size(126, 32)
        Me.lblEmo.TabIndex = 664
        Me.lblEmo.Text = "Delivery"
        '
        'frmNonStock_DC
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1028, 746)
        Me.Controls.Add(Me.btnCancelNSDC)
        Me.Controls.Add(Me.ugbDetails)
        Me.Controls.Add(Me.lblTrialCount)
        Me.Controls.Add(Me.lblDCDetails)
        Me.Controls.Add(Me.grdNSDCdetails)
        Me.Controls.Add(Me.tsNSDC)
        Me.Controls.Add(Me.uegbNSDCSearch)
        Me.Controls.Add(Me.lblCancelRemarks)
        Me.Controls.Add(Me.lblCancelTitle)
        Me.Controls.Add(Me.dtpNSDCDate)
        Me.Controls.Add(Me.lblFrom)
        Me.Controls.Add(Me.lblDCDate)
        Me.Controls.Add(Me.lblDocThrough)
        Me.Controls.Add(Me.lblThrough)
        Me.Controls.Add(Me.lblDispatch)
        Me.Controls.Add(Me.txtFrom)
        Me.Controls.Add(Me.txtDocThrough)
        Me.Controls.Add(Me.txtThrough)
        Me.Controls.Add(Me.txtDispathTo)
        Me.Controls.Add(Me.lblDCSeries)
        Me.Controls.Add(Me.txtDCSeries)
        Me.Controls.Add(Me.lblBillingAddress)
        Me.Controls.Add(Me.lblDeliveryName)
        Me.Controls.Add(Me.lblPONumber)
        Me.Controls.Add(Me.lblDCNo)
        Me.Controls.Add(Me.txtDeliveryAddress)
        Me.Controls.Add(Me.txtDeliveryName)
        Me.Controls.Add(Me.cboPONumber)
        Me.Controls.Add(Me.txtNSDCNo)
        Me.Controls.Add(Me.grdNSDCHeader)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.Name = "frmNonStock_DC"
        Me.ShowInTaskbar = False
        Me.Text = "Non Stock - Delivery Challan"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.uegbNSDCSearch, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uegbNSDCSearch.ResumeLayout(False)
        Me.uegbpNSDCSearch.ResumeLayout(False)
        Me.uegbpNSDCSearch.PerformLayout()
        CType(Me.grdNSDCHeader, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.epNSDC, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tsNSDC.ResumeLayout(False)
        Me.tsNSDC.PerformLayout()
        CType(Me.grdNSDCdetails, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ugbDetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ugbDetails.ResumeLayout(False)
        Me.ugbDetails.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents uegbNSDCSearch As Infragistics.Win.Misc.UltraExpandableGroupBox
    Friend WithEvents uegbpNSDCSearch As Infragistics.Win.Misc.UltraExpandableGroupBoxPanel
    Friend WithEvents dtpSDCDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblSDCDate As System.Windows.Forms.Label
    Friend WithEvents btnShowAll As System.Windows.Forms.Button
    Friend WithEvents btnSearch As System.Windows.Forms.Button
    Friend WithEvents lblSDeliveryName As System.Windows.Forms.Label
    Friend WithEvents txtSDeliveryName As System.Windows.Forms.TextBox
    Friend WithEvents lblCancelRemarks As System.Windows.Forms.Label
    Friend WithEvents lblCancelTitle As System.Windows.Forms.Label
    Friend WithEvents dtpNSDCDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblFrom As System.Windows.Forms.Label
    Friend WithEvents btnCancelNSDC As System.Windows.Forms.Button
    Friend WithEvents lblDCDate As System.Windows.Forms.Label
    Friend WithEvents lblDocThrough As System.Windows.Forms.Label
    Friend WithEvents lblThrough As System.Windows.Forms.Label
    Friend WithEvents lblDispatch As System.Windows.Forms.Label
    Friend WithEvents txtFrom As System.Windows.Forms.TextBox
    Friend WithEvents txtDocThrough As System.Windows.Forms.TextBox
    Friend WithEvents txtThrough As System.Windows.Forms.TextBox
    Friend WithEvents txtDispathTo As System.Windows.Forms.TextBox
    Friend WithEvents lblDCSeries As System.Windows.Forms.Label
    Friend WithEvents txtDCSeries As System.Windows.Forms.TextBox
    Friend WithEvents lblBillingAddress As System.Windows.Forms.Label
    Friend WithEvents lblDeliveryName As System.Windows.Forms.Label
    Friend WithEvents lblPONumber As System.Windows.Forms.Label
    Friend WithEvents lblDCNo As System.Windows.Forms.Label
    Friend WithEvents txtDeliveryAddress As System.Windows.Forms.TextBox
    Friend WithEvents txtDeliveryName As System.Windows.Forms.TextBox
    Friend WithEvents cboPONumber As System.Windows.Forms.ComboBox
    Friend WithEvents txtNSDCNo As System.Windows.Forms.TextBox
    Friend WithEvents grdNSDCHeader As System.Windows.Forms.DataGridView
    Friend WithEvents epNSDC As System.Windows.Forms.ErrorProvider
    Friend WithEvents tsNSDC As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbNew As System.Windows.Forms.ToolStripButton
    Friend WithEvents tssNew As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents tssSave As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbPrint As System.Windows.Forms.ToolStripButton
    Friend WithEvents tssDelete As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbSavePrint As System.Windows.Forms.ToolStripButton
    Friend WithEvents tssSavePrint As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbDelete As System.Windows.Forms.ToolStripButton
    Friend WithEvents tssClose As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents lblDCDetails As System.Windows.Forms.Label
    Friend WithEvents grdNSDCdetails As System.Windows.Forms.DataGridView
    Friend WithEvents lblTrialCount As System.Windows.Forms.Label
    Friend WithEvents ugbDetails As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents lblDisplay As System.Windows.Forms.Label
    Friend WithEvents lblProDet As System.Windows.Forms.Label
    Friend WithEvents lblEmo As System.Windows.Forms.Label
    Friend WithEvents tsbnoncanceldc As System.Windows.Forms.ToolStripButton
    Friend WithEvents ttnonstockdc As System.Windows.Forms.ToolTip
End Class
End Namespace
