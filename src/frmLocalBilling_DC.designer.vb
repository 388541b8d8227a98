Namespace Organizer
Partial Class frmLocalBilling_DC
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim dataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim dataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim dataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim dataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim dataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim dataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim uegbLBDCSearch_Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim uegbLBDCSearch_ContentAreaAppearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim uegbLBDCSearch_HeaderAppearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim uegbLBDCSearch_HeaderCollapsedAppearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim uegbLBDCSearch_HeaderExpandedAppearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGroupBoxAppearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraExpandableGroupBoxHeaderAppearance187 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.tsLBDC = New System.Windows.Forms.ToolStrip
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
        Me.tsbcanceldc = New System.Windows.Forms.ToolStripButton
        Me.epLBDC = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.grdLBDCHeader = New System.Windows.Forms.DataGridView
        Me.grdLBDCdetails = New System.Windows.Forms.DataGridView
        Me.lblDCDetails = New System.Windows.Forms.Label
        Me.lblBillingAddress = New System.Windows.Forms.Label
        Me.lblDeliveryName = New System.Windows.Forms.Label
        Me.lblPONumber = New System.Windows.Forms.Label
        Me.lblDCNo = New System.Windows.Forms.Label
        Me.txtDeliveryAddress = New System.Windows.Forms.TextBox
        Me.txtDeliveryName = New System.Windows.Forms.TextBox
        Me.cboPONumber = New System.Windows.Forms.ComboBox
        Me.txtLBDCNo = New System.Windows.Forms.TextBox
        Me.lblDCSeries = New System.Windows.Forms.Label
        Me.txtDCSeries = New System.Windows.Forms.TextBox
        Me.txtDispathTo = New System.Windows.Forms.TextBox
        Me.txtThrough = New System.Windows.Forms.TextBox
        Me.txtDocThrough = New System.Windows.Forms.TextBox
        Me.txtFrom = New System.Windows.Forms.TextBox
        Me.lblDispatch = New System.Windows.Forms.Label
        Me.lblThrough = New System.Windows.Forms.Label
        Me.lblDocThrough = New System.Windows.Forms.Label
        Me.lblFrom = New System.Windows.Forms.Label
        Me.lblDCDate = New System.Windows.Forms.Label
        Me.dtpLBDCDate = New System.Windows.Forms.DateTimePicker
        Me.lblCancelRemarks = New System.Windows.Forms.Label
        Me.lblCancelTitle = New System.Windows.Forms.Label
        Me.btnCancelLBDC = New System.Windows.Forms.Button
        Me.uegbLBDCSearch = New Infragistics.Win.Misc.UltraExpandableGroupBox
        Me.uegbpLBDCSearch = New Infragistics.Win.Misc.UltraExpandableGroupBoxPanel
        Me.dtpSDCDate = New System.Windows.Forms.DateTimePicker
        Me.lblSDCDate = New System.Windows.Forms.Label
        Me.btnShowAll = New System.Windows.Forms.Button
        Me.btnSearch = New System.Windows.Forms.Button
        Me.lblSDeliveryName = New System.Windows.Forms.Label
        Me.txtSDeliveryName = New System.Windows.Forms.TextBox
        Me.lblTrialCount = New System.Windows.Forms.Label
        Me.ugbDetails = New Infragistics.Win.Misc.UltraGroupBox
        Me.lblDisplay = New System.Windows.Forms.Label
        Me.lblProDet = New System.Windows.Forms.Label
        Me.lblEmo = New System.Windows.Forms.Label
        Me.ttlbdc = New System.Windows.Forms.ToolTip(Me.components)
        Me.tsLBDC.SuspendLayout()
        CType(Me.epLBDC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdLBDCHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdLBDCdetails, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uegbLBDCSearch, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uegbLBDCSearch.SuspendLayout()
        Me.uegbpLBDCSearch.SuspendLayout()
        CType(Me.ugbDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ugbDetails.SuspendLayout()
        Me.SuspendLayout()
        '
        'tsLBDC
        '
        Me.tsLBDC.BackColor = System.Drawing.Color.White
        Me.tsLBDC.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tsLBDC.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbNew, Me.tssNew, Me.tsbSave, Me.tssSave, Me.tsbPrint, Me.tssDelete, Me.tsbSavePrint, Me.tssSavePrint, Me.tsbDelete, Me.tssClose, Me.tsbClose, Me.tsbcanceldc})
        Me.tsLBDC.Location = New System.Drawing.Point(0, 0)
        Me.tsLBDC.Name = "tsLBDC"
        Me.tsLBDC.Size = New System.Drawing.Size(1028, 36)
        Me.tsLBDC.TabIndex = 9
        Me.tsLBDC.Text = "Parameter"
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
        'tsbcanceldc
        '
        Me.tsbcanceldc.Image = My.Resources.Resources.cancel
        Me.tsbcanceldc.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbcanceldc.Name = "tsbcanceldc"
        Me.tsbcanceldc.Size = New System.Drawing.Size(60, 33)
        Me.tsbcanceldc.Text = "Cancel DC"
        Me.tsbcanceldc.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'epLBDC
        '
        Me.epLBDC.ContainerControl = Me
        '
        'grdLBDCHeader
        '
        Me.grdLBDCHeader.AllowUserToAddRows = False
        Me.grdLBDCHeader.AllowUserToDeleteRows = False
        Me.grdLBDCHeader.AllowUserToOrderColumns = True
        Me.grdLBDCHeader.AllowUserToResizeRows = False
        dataGridViewCellStyle13.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        dataGridViewCellStyle13.SelectionForeColor = System.Drawing.Color.Black
        Me.grdLBDCHeader.AlternatingRowsDefaultCellStyle = dataGridViewCellStyle13
        Me.grdLBDCHeader.BackgroundColor = System.Drawing.Color.White
        Me.grdLBDCHeader.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.grdLBDCHeader.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Raised
        Me.grdLBDCHeader.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        dataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        dataGridViewCellStyle14.BackColor = System.Drawing.Color.FromArgb(CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer))
        dataGridViewCellStyle14.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        dataGridViewCellStyle14.ForeColor = System.Drawing.Color.White
        dataGridViewCellStyle14.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        dataGridViewCellStyle14.SelectionForeColor = System.Drawing.Color.Black
        dataGridViewCellStyle14.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdLBDCHeader.ColumnHeadersDefaultCellStyle = dataGridViewCellStyle14
        Me.grdLBDCHeader.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdLBDCHeader.EnableHeadersVisualStyles = False
        Me.grdLBDCHeader.GridColor = System.Drawing.Color.Gray
        Me.grdLBDCHeader.Location = New System.Drawing.Point(12, 120)
        Me.grdLBDCHeader.MultiSelect = False
        Me.grdLBDCHeader.Name = "grdLBDCHeader"
        Me.grdLBDCHeader.ReadOnly = True
        Me.grdLBDCHeader.RowHeadersVisible = False
        dataGridViewCellStyle15.BackColor = System.Drawing.Color.White
        dataGridViewCellStyle15.ForeColor = System.Drawing.Color.Black
        dataGridViewCellStyle15.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        dataGridViewCellStyle15.SelectionForeColor = System.Drawing.Color.Black
        Me.grdLBDCHeader.RowsDefaultCellStyle = dataGridViewCellStyle15
        Me.grdLBDCHeader.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdLBDCHeader.Size = New System.Drawing.Size(452, 132)
        Me.grdLBDCHeader.StandardTab = True
        Me.grdLBDCHeader.TabIndex = 0
        Me.grdLBDCHeader.TabStop = False
        '
        'grdLBDCdetails
        '
        Me.grdLBDCdetails.AllowUserToAddRows = False
        Me.grdLBDCdetails.AllowUserToDeleteRows = False
        Me.grdLBDCdetails.AllowUserToOrderColumns = True
        Me.grdLBDCdetails.AllowUserToResizeRows = False
        dataGridViewCellStyle16.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        dataGridViewCellStyle16.SelectionForeColor = System.Drawing.Color.Black
        Me.grdLBDCdetails.AlternatingRowsDefaultCellStyle = dataGridViewCellStyle16
        Me.grdLBDCdetails.BackgroundColor = System.Drawing.Color.White
        Me.grdLBDCdetails.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.grdLBDCdetails.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Raised
        Me.grdLBDCdetails.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        dataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        dataGridViewCellStyle17.BackColor = System.Drawing.Color.FromArgb(CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer))
        dataGridViewCellStyle17.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        dataGridViewCellStyle17.ForeColor = System.Drawing.Color.White
        dataGridViewCellStyle17.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        dataGridViewCellStyle17.SelectionForeColor = System.Drawing.Color.Black
        dataGridViewCellStyle17.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdLBDCdetails.ColumnHeadersDefaultCellStyle = dataGridViewCellStyle17
        Me.grdLBDCdetails.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdLBDCdetails.EnableHeadersVisualStyles = False
        Me.grdLBDCdetails.GridColor = System.Drawing.Color.Gray
        Me.grdLBDCdetails.Location = New System.Drawing.Point(12, 482)
        Me.grdLBDCdetails.MultiSelect = False
        Me.grdLBDCdetails.Name = "grdLBDCdetails"
        Me.grdLBDCdetails.ReadOnly = True
        Me.grdLBDCdetails.RowHeadersVisible = False
        dataGridViewCellStyle18.BackColor = System.Drawing.Color.White
        dataGridViewCellStyle18.ForeColor = System.Drawing.Color.Black
        dataGridViewCellStyle18.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        dataGridViewCellStyle18.SelectionForeColor = System.Drawing.Color.Black
        Me.grdLBDCdetails.RowsDefaultCellStyle = dataGridViewCellStyle18
        Me.grdLBDCdetails.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdLBDCdetails.Size = New System.Drawing.Size(449, 146)
        Me.grdLBDCdetails.TabIndex = 108
        Me.grdLBDCdetails.TabStop = False
        '
        'lblDCDetails
        '
        Me.lblDCDetails.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDCDetails.Location = New System.Drawing.Point(12, 461)
        Me.lblDCDetails.Name = "lblDCDetails"
        Me.lblDCDetails.Size = New System.Drawing.Size(449, 18)
        Me.lblDCDetails.TabIndex = 110
        Me.lblDCDetails.Text = "Select Items for Delivery"
        '
        'lblBillingAddress
        '
        Me.lblBillingAddress.AutoSize = True
        Me.lblBillingAddress.BackColor = System.Drawing.Color.Transparent
        Me.lblBillingAddress.Location = New System.Drawing.Point(12, 368)
        Me.lblBillingAddress.Name = "lblBillingAddress"
        Me.lblBillingAddress.Size = New System.Drawing.Size(97, 13)
        Me.lblBillingAddress.TabIndex = 118
        Me.lblBillingAddress.Text = "Delivery Address *"
        '
        'lblDeliveryName
        '
        Me.lblDeliveryName.AutoSize = True
        Me.lblDeliveryName.BackColor = System.Drawing.Color.Transparent
        Me.lblDeliveryName.Location = New System.Drawing.Point(12, 336)
        Me.lblDeliveryName.Name = "lblDeliveryName"
        Me.lblDeliveryName.Size = New System.Drawing.Size(85, 13)
        Me.lblDeliveryName.TabIndex = 117
        Me.lblDeliveryName.Text = "Delivery Name *"
        '
        'lblPONumber
        '
        Me.lblPONumber.AutoSize = True
        Me.lblPONumber.BackColor = System.Drawing.Color.Transparent
        Me.lblPONumber.Location = New System.Drawing.Point(12, 303)
        Me.lblPONumber.Name = "lblPONumber"
        Me.lblPONumber.Size = New System.Drawing.Size(107, 13)
        Me.lblPONumber.TabIndex = 116
        Me.lblPONumber.Text = "Purchase Order No *"
        '
        'lblDCNo
        '
        Me.lblDCNo.AutoSize = True
        Me.lblDCNo.BackColor = System.Drawing.Color.Transparent
        Me.lblDCNo.Location = New System.Drawing.Point(12, 275)
        Me.lblDCNo.Name = "lblDCNo"
        Me.lblDCNo.Size = New System.Drawing.Size(104, 13)
        Me.lblDCNo.TabIndex = 115
        Me.lblDCNo.Text = "Delivery Challan No."
        '
        'txtDeliveryAddress
        '
        Me.txtDeliveryAddress.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDeliveryAddress.ForeColor = System.Drawing.Color.Black
        Me.txtDeliveryAddress.Location = New System.Drawing.Point(122, 365)
        Me.txtDeliveryAddress.MaxLength = 255
        Me.txtDeliveryAddress.Multiline = True
        Me.txtDeliveryAddress.Name = "txtDeliveryAddress"
        Me.txtDeliveryAddress.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtDeliveryAddress.Size = New System.Drawing.Size(224, 87)
        Me.txtDeliveryAddress.TabIndex = 5
        Me.ttlbdc.SetToolTip(Me.txtDeliveryAddress, "Delivery address")
        '
        'txtDeliveryName
        '
        Me.txtDeliveryName.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDeliveryName.ForeColor = System.Drawing.Color.Black
        Me.txtDeliveryName.Location = New System.Drawing.Point(122, 333)
        Me.txtDeliveryName.MaxLength = 50
        Me.txtDeliveryName.Name = "txtDeliveryName"
        Me.txtDeliveryName.Size = New System.Drawing.Size(224, 21)
        Me.txtDeliveryName.TabIndex = 4
        Me.ttlbdc.SetToolTip(Me.txtDeliveryName, "Delivery Name")
        '
        'cboPONumber
        '
        Me.cboPONumber.ForeColor = System.Drawing.Color.Black
        Me.cboPONumber.FormattingEnabled = True
        Me.cboPONumber.Location = New System.Drawing.Point(122, 300)
        Me.cboPONumber.Name = "cboPONumber"
        Me.cboPONumber.Size = New System.Drawing.Size(224, 21)
        Me.cboPONumber.TabIndex = 3
        Me.ttlbdc.SetToolTip(Me.cboPONumber, "Select Purchase order")
        '
        'txtLBDCNo
        '
        Me.txtLBDCNo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLBDCNo.ForeColor = System.Drawing.Color.Black
        Me.txtLBDCNo.Location = New System.Drawing.Point(122, 272)
        Me.txtLBDCNo.MaxLength = 15
        Me.txtLBDCNo.Name = "txtLBDCNo"
        Me.txtLBDCNo.Size = New System.Drawing.Size(72, 21)
        Me.txtLBDCNo.TabIndex = 1
        Me.txtLBDCNo.Text = "<<NEW>>"
        '
        'lblDCSeries
        '
        Me.lblDCSeries.AutoSize = True
        Me.lblDCSeries.BackColor = System.Drawing.Color.Transparent
        Me.lblDCSeries.Location = New System.Drawing.Point(362, 303)
        Me.lblDCSeries.Name = "lblDCSeries"
        Me.lblDCSeries.Size = New System.Drawing.Size(73, 13)
        Me.lblDCSeries.TabIndex = 120
        Me.lblDCSeries.Text = "# DC Series *"
        '
        'txtDCSeries
        '
        Me.txtDCSeries.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDCSeries.ForeColor = System.Drawing.Color.Black
        Me.txtDCSeries.Location = New System.Drawing.Point(473, 300)
        Me.txtDCSeries.MaxLength = 50
        Me.txtDCSeries.Name = "txtDCSeries"
        Me.txtDCSeries.Size = New System.Drawing.Size(196, 21)
        Me.txtDCSeries.TabIndex = 6
        Me.ttlbdc.SetToolTip(Me.txtDCSeries, "Enter DC Series")
        '
        'txtDispathTo
        '
        Me.txtDispathTo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDispathTo.ForeColor = System.Drawing.Color.Black
        Me.txtDispathTo.Location = New System.Drawing.Point(473, 333)
        Me.txtDispathTo.MaxLength = 50
        Me.txtDispathTo.Name = "txtDispathTo"
        Me.txtDispathTo.Size = New System.Drawing.Size(196, 21)
        Me.txtDispathTo.TabIndex = 6
        Me.ttlbdc.SetToolTip(Me.txtDispathTo, "Enter Dispatch to")
        '
        'txtThrough
        '
        Me.txtThrough.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtThrough.ForeColor = System.Drawing.Color.Black
        Me.txtThrough.Location = New System.Drawing.Point(473, 365)
        Me.txtThrough.MaxLength = 50
        Me.txtThrough.Name = "txtThrough"
        Me.txtThrough.Size = New System.Drawing.Size(196, 21)
        Me.txtThrough.TabIndex = 7
        Me.ttlbdc.SetToolTip(Me.txtThrough, "Enter through(executive)")
        '
        'txtDocThrough
        '
        Me.txtDocThrough.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDocThrough.ForeColor = System.Drawing.Color.Black
        Me.txtDocThrough.Location = New System.Drawing.Point(473, 399)
        Me.txtDocThrough.MaxLength = 50
        Me.txtDocThrough.Name = "txtDocThrough"
        Me.txtDocThrough.Size = New System.Drawing.Size(196, 21)
        Me.txtDocThrough.TabIndex = 8
        Me.ttlbdc.SetToolTip(Me.txtDocThrough, "Enter Documents Through")
        '
        'txtFrom
        '
        Me.txtFrom.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFrom.ForeColor = System.Drawing.Color.Black
        Me.txtFrom.Location = New System.Drawing.Point(473, 431)
        Me.txtFrom.MaxLength = 50
        Me.txtFrom.Name = "txtFrom"
        Me.txtFrom.Size = New System.Drawing.Size(196, 21)
        Me.txtFrom.TabIndex = 9
        Me.ttlbdc.SetToolTip(Me.txtFrom, "Enter From")
        '
        'lblDispatch
        '
        Me.lblDispatch.AutoSize = True
        Me.lblDispatch.BackColor = System.Drawing.Color.Transparent
        Me.lblDispatch.Location = New System.Drawing.Point(362, 336)
        Me.lblDispatch.Name = "lblDispatch"
        Me.lblDispatch.Size = New System.Drawing.Size(63, 13)
        Me.lblDispatch.TabIndex = 125
        Me.lblDispatch.Text = "Dispatch To"
        '
        'lblThrough
        '
        Me.lblThrough.AutoSize = True
        Me.lblThrough.BackColor = System.Drawing.Color.Transparent
        Me.lblThrough.Location = New System.Drawing.Point(362, 368)
        Me.lblThrough.Name = "lblThrough"
        Me.lblThrough.Size = New System.Drawing.Size(105, 13)
        Me.lblThrough.TabIndex = 126
        Me.lblThrough.Text = "Through (Executive)"
        '
        'lblDocThrough
        '
        Me.lblDocThrough.AutoSize = True
        Me.lblDocThrough.BackColor = System.Drawing.Color.Transparent
        Me.lblDocThrough.Location = New System.Drawing.Point(362, 402)
        Me.lblDocThrough.Name = "lblDocThrough"
        Me.lblDocThrough.Size = New System.Drawing.Size(103, 13)
        Me.lblDocThrough.TabIndex = 127
        Me.lblDocThrough.Text = "Documents Through"
        '
        'lblFrom
        '
        Me.lblFrom.AutoSize = True
        Me.lblFrom.BackColor = System.Drawing.Color.Transparent
        Me.lblFrom.Location = New System.Drawing.Point(362, 434)
        Me.lblFrom.Name = "lblFrom"
        Me.lblFrom.Size = New System.Drawing.Size(31, 13)
        Me.lblFrom.TabIndex = 128
        Me.lblFrom.Text = "From"
        '
        'lblDCDate
        '
        Me.lblDCDate.AutoSize = True
        Me.lblDCDate.BackColor = System.Drawing.Color.Transparent
        Me.lblDCDate.Location = New System.Drawing.Point(199, 275)
        Me.lblDCDate.Name = "lblDCDate"
        Me.lblDCDate.Size = New System.Drawing.Size(110, 13)
        Me.lblDCDate.TabIndex = 130
        Me.lblDCDate.Text = "Delivery Challan Date"
        '
        'dtpLBDCDate
        '
        Me.dtpLBDCDate.Checked = False
        Me.dtpLBDCDate.CustomFormat = ""
        Me.dtpLBDCDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpLBDCDate.Location = New System.Drawing.Point(315, 271)
        Me.dtpLBDCDate.Name = "dtpLBDCDate"
        Me.dtpLBDCDate.Size = New System.Drawing.Size(101, 21)
        Me.dtpLBDCDate.TabIndex = 2
        '
        'lblCancelRemarks
        '
        Me.lblCancelRemarks.BackColor = System.Drawing.Color.Transparent
        Me.lblCancelRemarks.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCancelRemarks.ForeColor = System.Drawing.Color.Maroon
        Me.lblCancelRemarks.Location = New System.Drawing.Point(470, 145)
        Me.lblCancelRemarks.Name = "lblCancelRemarks"
        Me.lblCancelRemarks.Size = New System.Drawing.Size(220, 71)
        Me.lblCancelRemarks.TabIndex = 133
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
        Me.lblCancelTitle.TabIndex = 132
        Me.lblCancelTitle.Text = "DC is Cancelled"
        Me.lblCancelTitle.Visible = False
        '
        'btnCancelLBDC
        '
        Me.btnCancelLBDC.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancelLBDC.Location = New System.Drawing.Point(499, 7)
        Me.btnCancelLBDC.Name = "btnCancelLBDC"
        Me.btnCancelLBDC.Size = New System.Drawing.Size(91, 23)
        Me.btnCancelLBDC.TabIndex = 131
        Me.btnCancelLBDC.Text = "Cancel DC"
        Me.btnCancelLBDC.UseVisualStyleBackColor = True
        Me.btnCancelLBDC.Visible = False
        '
        'uegbLBDCSearch
        '
        uegbLBDCSearch_Appearance9.BackColor = System.Drawing.Color.White
        uegbLBDCSearch_Appearance9.BackColor2 = System.Drawing.Color.White
        uegbLBDCSearch_Appearance9.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        uegbLBDCSearch_Appearance9.BorderColor = System.Drawing.Color.Silver
        Me.uegbLBDCSearch.Appearance = uegbLBDCSearch_Appearance9
        uegbLBDCSearch_ContentAreaAppearance9.BackColor = System.Drawing.Color.White
        uegbLBDCSearch_ContentAreaAppearance9.BackColor2 = System.Drawing.Color.White
        uegbLBDCSearch_ContentAreaAppearance9.BorderColor = System.Drawing.Color.Silver
        Me.uegbLBDCSearch.ContentAreaAppearance = uegbLBDCSearch_ContentAreaAppearance9
        Me.uegbLBDCSearch.Controls.Add(Me.uegbpLBDCSearch)
        Me.uegbLBDCSearch.Expanded = False
        Me.uegbLBDCSearch.ExpandedSize = New System.Drawing.Size(277, 149)
        Me.uegbLBDCSearch.ExpansionIndicatorCollapsed = My.Resources.Resources.search
        Me.uegbLBDCSearch.ExpansionIndicatorExpanded = My.Resources.Resources.search
        uegbLBDCSearch_HeaderAppearance9.BackGradientStyle = CType(8, Infragistics.Win.GradientStyle)
        uegbLBDCSearch_HeaderAppearance9.BorderColor = System.Drawing.Color.DarkGray
        uegbLBDCSearch_HeaderAppearance9.ForeColor = System.Drawing.Color.Black
        Me.uegbLBDCSearch.HeaderAppearance = uegbLBDCSearch_HeaderAppearance9
        Me.uegbLBDCSearch.HeaderBorderStyle = CType(15, Infragistics.Win.UIElementBorderStyle)
        Me.uegbLBDCSearch.HeaderClickAction = Infragistics.Win.Misc.GroupBoxHeaderClickAction.ToggleExpansion
        uegbLBDCSearch_HeaderCollapsedAppearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer))
        uegbLBDCSearch_HeaderCollapsedAppearance.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer))
        uegbLBDCSearch_HeaderCollapsedAppearance.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        uegbLBDCSearch_HeaderCollapsedAppearance.BorderColor = System.Drawing.Color.DarkGray
        uegbLBDCSearch_HeaderCollapsedAppearance.FontData.BoldAsString = "False"
        uegbLBDCSearch_HeaderCollapsedAppearance.ForeColor = System.Drawing.Color.White
        Me.uegbLBDCSearch.HeaderCollapsedAppearance = uegbLBDCSearch_HeaderCollapsedAppearance
        uegbLBDCSearch_HeaderExpandedAppearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(145, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        uegbLBDCSearch_HeaderExpandedAppearance.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(117, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        uegbLBDCSearch_HeaderExpandedAppearance.BackGradientStyle = CType(13, Infragistics.Win.GradientStyle)
        uegbLBDCSearch_HeaderExpandedAppearance.BorderColor = System.Drawing.Color.DarkGray
        uegbLBDCSearch_HeaderExpandedAppearance.FontData.BoldAsString = "False"
        uegbLBDCSearch_HeaderExpandedAppearance.ForeColor = System.Drawing.Color.White
        Me.uegbLBDCSearch.HeaderExpandedAppearance = uegbLBDCSearch_HeaderExpandedAppearance
        Appearance4.ForeColor = System.Drawing.Color.Gainsboro
        Me.uegbLBDCSearch.HeaderHotTrackingAppearance = Appearance4
        Me.uegbLBDCSearch.Location = New System.Drawing.Point(739, 120)
        Me.uegbLBDCSearch.Name = "uegbLBDCSearch"
        Me.uegbLBDCSearch.Size = New System.Drawing.Size(277, 28)
        Me.uegbLBDCSearch.TabIndex = 11
        Me.uegbLBDCSearch.Text = "Search"
        Me.uegbLBDCSearch.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'uegbpLBDCSearch
        '
        Me.uegbpLBDCSearch.Controls.Add(Me.dtpSDCDate)
        Me.uegbpLBDCSearch.Controls.Add(Me.lblSDCDate)
        Me.uegbpLBDCSearch.Controls.Add(Me.btnShowAll)
        Me.uegbpLBDCSearch.Controls.Add(Me.btnSearch)
        Me.uegbpLBDCSearch.Controls.Add(Me.lblSDeliveryName)
        Me.uegbpLBDCSearch.Controls.Add(Me.txtSDeliveryName)
        Me.uegbpLBDCSearch.Location = New System.Drawing.Point(-10000, -10000)
        Me.uegbpLBDCSearch.Name = "uegbpLBDCSearch"
        Me.uegbpLBDCSearch.Size = New System.Drawing.Size(248, 158)
        Me.uegbpLBDCSearch.TabIndex = 0
        Me.uegbpLBDCSearch.Visible = False
        '
        'dtpSDCDate
        '
        Me.dtpSDCDate.Checked = False
        Me.dtpSDCDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpSDCDate.Location = New System.Drawing.Point(87, 17)
        Me.dtpSDCDate.Name = "dtpSDCDate"
        Me.dtpSDCDate.ShowCheckBox = True
        Me.dtpSDCDate.Size = New System.Drawing.Size(98, 21)
        Me.dtpSDCDate.TabIndex = 12
        '
        'lblSDCDate
        '
        Me.lblSDCDate.AutoSize = True
        Me.lblSDCDate.BackColor = System.Drawing.Color.Transparent
        Me.lblSDCDate.Location = New System.Drawing.Point(3, 21)
        Me.lblSDCDate.Name = "lblSDCDate"
        Me.lblSDCDate.Size = New System.Drawing.Size(47, 13)
        Me.lblSDCDate.TabIndex = 27
        Me.lblSDCDate.Text = "DC Date"
        '
        'btnShowAll
        '
        Me.btnShowAll.Location = New System.Drawing.Point(172, 82)
        Me.btnShowAll.Name = "btnShowAll"
        Me.btnShowAll.Size = New System.Drawing.Size(75, 23)
        Me.btnShowAll.TabIndex = 15
        Me.btnShowAll.Text = "Show All"
        Me.btnShowAll.UseVisualStyleBackColor = True
        '
        'btnSearch
        '
        Me.btnSearch.Location = New System.Drawing.Point(87, 82)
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
        Me.lblSDeliveryName.Location = New System.Drawing.Point(3, 47)
        Me.lblSDeliveryName.Name = "lblSDeliveryName"
        Me.lblSDeliveryName.Size = New System.Drawing.Size(76, 13)
        Me.lblSDeliveryName.TabIndex = 22
        Me.lblSDeliveryName.Text = "Delivery Name"
        '
        'txtSDeliveryName
        '
        Me.txtSDeliveryName.ForeColor = System.Drawing.Color.Black
        Me.txtSDeliveryName.Location = New System.Drawing.Point(87, 44)
        Me.txtSDeliveryName.MaxLength = 50
        Me.txtSDeliveryName.Name = "txtSDeliveryName"
        Me.txtSDeliveryName.Size = New System.Drawing.Size(160, 21)
        Me.txtSDeliveryName.TabIndex = 13
        '
        'lblTrialCount
        '
        Me.lblTrialCount.AutoSize = True
        Me.lblTrialCount.BackColor = System.Drawing.Color.Transparent
        Me.lblTrialCount.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTrialCount.ForeColor = System.Drawing.Color.Red
        Me.lblTrialCount.Location = New System.Drawing.Point(319, 253)
        Me.lblTrialCount.Name = "lblTrialCount"
        Me.lblTrialCount.Size = New System.Drawing.Size(145, 13)
        Me.lblTrialCount.TabIndex = 606
        Me.lblTrialCount.Text = "Trial Version Total : 0/10"
        Me.lblTrialCount.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblTrialCount.Visible = False
        '
        'ugbDetails
        '
        UltraGroupBoxAppearance12.BackColor = System.Drawing.Color.FromArgb(CType(CType(228, Byte), Integer), CType(CType(177, Byte), Integer), CType(CType(177, Byte), Integer))
        UltraGroupBoxAppearance12.BackColor2 = System.Drawing.Color.White
        UltraGroupBoxAppearance12.BackGradientStyle = CType(14, Infragistics.Win.GradientStyle)
        Me.ugbDetails.Appearance = UltraGroupBoxAppearance12
        Me.ugbDetails.BorderStyle = CType(4, Infragistics.Win.Misc.GroupBoxBorderStyle)
        Me.ugbDetails.Controls.Add(Me.lblDisplay)
        Me.ugbDetails.Controls.Add(Me.lblProDet)
        Me.ugbDetails.Controls.Add(Me.lblEmo)
        Me.ugbDetails.Dock = System.Windows.Forms.DockStyle.Top
        UltraExpandableGroupBoxHeaderAppearance187.BackColor = System.Drawing.Color.FromArgb(CType(CType(130, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ugbDetails.HeaderAppearance = UltraExpandableGroupBoxHeaderAppearance187
        Me.ugbDetails.HeaderBorderStyle = CType(10, Infragistics.Win.UIElementBorderStyle)
        Me.ugbDetails.HeaderPosition = CType(9, Infragistics.Win.Misc.GroupBoxHeaderPosition)
        Me.ugbDetails.Location = New System.Drawing.Point(0, 36)
        Me.ugbDetails.Name = "ugbDetails"
        Me.ugbDetails.Size = New System.Drawing.Size(1028, 58)
        Me.ugbDetails.TabIndex = 1012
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
        Me.lblProDet.Location = New System.Drawing.Point(130, 11)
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
        'frmLocalBilling_DC
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1028, 746)
        Me.Controls.Add(Me.ugbDetails)
        Me.Controls.Add(Me.lblTrialCount)
        Me.Controls.Add(Me.uegbLBDCSearch)
        Me.Controls.Add(Me.lblCancelRemarks)
        Me.Controls.Add(Me.lblCancelTitle)
        Me.Controls.Add(Me.btnCancelLBDC)
        Me.Controls.Add(Me.lblDCDate)
        Me.Controls.Add(Me.dtpLBDCDate)
        Me.Controls.Add(Me.lblFrom)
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
        Me.Controls.Add(Me.txtLBDCNo)
        Me.Controls.Add(Me.lblDCDetails)
        Me.Controls.Add(Me.grdLBDCdetails)
        Me.Controls.Add(Me.grdLBDCHeader)
        Me.Controls.Add(Me.tsLBDC)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.Name = "frmLocalBilling_DC"
        Me.ShowInTaskbar = False
        Me.Text = "Local Billing - Delivery Challan"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.tsLBDC.ResumeLayout(False)
        Me.tsLBDC.PerformLayout()
        CType(Me.epLBDC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdLBDCHeader, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdLBDCdetails, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uegbLBDCSearch, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uegbLBDCSearch.ResumeLayout(False)
        Me.uegbpLBDCSearch.ResumeLayout(False)
        Me.uegbpLBDCSearch.PerformLayout()
        CType(Me.ugbDetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ugbDetails.ResumeLayout(False)
        Me.ugbDetails.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
End Namespace
