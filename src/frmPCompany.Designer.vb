Namespace Organizer
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPCompany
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.tsPCompany = New System.Windows.Forms.ToolStrip
        Me.tsbNew = New System.Windows.Forms.ToolStripButton
        Me.tssNew = New System.Windows.Forms.ToolStripSeparator
        Me.tsbSave = New System.Windows.Forms.ToolStripButton
        Me.tssSave = New System.Windows.Forms.ToolStripSeparator
        Me.tsbDelete = New System.Windows.Forms.ToolStripButton
        Me.tssDelete = New System.Windows.Forms.ToolStripSeparator
        Me.tsbClose = New System.Windows.Forms.ToolStripButton
        Me.grdPCompany = New System.Windows.Forms.DataGridView
        Me.epPCompany = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.ttPCompany = New System.Windows.Forms.ToolTip(Me.components)
        Me.ugbDetails = New Infragistics.Win.Misc.UltraGroupBox
        Me.lblDisplay = New System.Windows.Forms.Label
        Me.lblProDet = New System.Windows.Forms.Label
        Me.lblHead = New System.Windows.Forms.Label
        Me.uegbPCompanySearch = New Infragistics.Win.Misc.UltraExpandableGroupBox
        Me.uegbpPCompany = New Infragistics.Win.Misc.UltraExpandableGroupBoxPanel
        Me.btnShowAll = New System.Windows.Forms.Button
        Me.btnSearch = New System.Windows.Forms.Button
        Me.txtSearchName = New System.Windows.Forms.TextBox
        Me.lblNameSearch = New System.Windows.Forms.Label
        Me.txtSearchTNo = New System.Windows.Forms.TextBox
        Me.lblSearchTNo = New System.Windows.Forms.Label
        Me.ugbGeneral = New Infragistics.Win.Misc.UltraGroupBox
        Me.txtName = New System.Windows.Forms.TextBox
        Me.lblPCName = New System.Windows.Forms.Label
        Me.txtAddress = New System.Windows.Forms.TextBox
        Me.lblAddress = New System.Windows.Forms.Label
        Me.txtContactPerson = New System.Windows.Forms.TextBox
        Me.lblContactPerson = New System.Windows.Forms.Label
        Me.chkIsActive = New System.Windows.Forms.CheckBox
        Me.txtTelephone = New System.Windows.Forms.TextBox
        Me.lblTelephone = New System.Windows.Forms.Label
        Me.txtFax = New System.Windows.Forms.TextBox
        Me.lblFax = New System.Windows.Forms.Label
        Me.txtEmail = New System.Windows.Forms.TextBox
        Me.lblEmail = New System.Windows.Forms.Label
        Me.txtNotes = New System.Windows.Forms.TextBox
        Me.lblNotes = New System.Windows.Forms.Label
        Me.tsPCompany.SuspendLayout()
        CType(Me.grdPCompany, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.epPCompany, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ugbDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ugbDetails.SuspendLayout()
        CType(Me.uegbPCompanySearch, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uegbPCompanySearch.SuspendLayout()
        Me.uegbpPCompany.SuspendLayout()
        CType(Me.ugbGeneral, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ugbGeneral.SuspendLayout()
        Me.SuspendLayout()
        '
        'tsPCompany
        '
        Me.tsPCompany.BackColor = System.Drawing.Color.White
        Me.tsPCompany.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tsPCompany.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbNew, Me.tssNew, Me.tsbSave, Me.tssSave, Me.tsbDelete, Me.tssDelete, Me.tsbClose})
        Me.tsPCompany.Location = New System.Drawing.Point(0, 0)
        Me.tsPCompany.Name = "tsPCompany"
        Me.tsPCompany.Size = New System.Drawing.Size(1028, 36)
        Me.tsPCompany.TabIndex = 0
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
        'tsbDelete
        '
        Me.tsbDelete.Image = My.Resources.Resources.Delete
        Me.tsbDelete.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbDelete.Name = "tsbDelete"
        Me.tsbDelete.Size = New System.Drawing.Size(42, 33)
        Me.tsbDelete.Text = "Delete"
        Me.tsbDelete.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'tssDelete
        '
        Me.tssDelete.Name = "tssDelete"
        Me.tssDelete.Size = New System.Drawing.Size(6, 36)
        Me.tssDelete.Visible = False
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
        'grdPCompany
        '
        Me.grdPCompany.AllowUserToAddRows = False
        Me.grdPCompany.AllowUserToDeleteRows = False
        Me.grdPCompany.AllowUserToOrderColumns = True
        Me.grdPCompany.AllowUserToResizeRows = False
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.Black
        Me.grdPCompany.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.grdPCompany.BackgroundColor = System.Drawing.Color.White
        Me.grdPCompany.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.grdPCompany.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Raised
        Me.grdPCompany.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer))
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdPCompany.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.grdPCompany.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdPCompany.EnableHeadersVisualStyles = False
        Me.grdPCompany.GridColor = System.Drawing.Color.Gray
        Me.grdPCompany.Location = New System.Drawing.Point(15, 120)
        Me.grdPCompany.MultiSelect = False
        Me.grdPCompany.Name = "grdPCompany"
        Me.grdPCompany.ReadOnly = True
        Me.grdPCompany.RowHeadersVisible = False
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.Black
        Me.grdPCompany.RowsDefaultCellStyle = DataGridViewCellStyle3
        Me.grdPCompany.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdPCompany.Size = New System.Drawing.Size(661, 275)
        Me.grdPCompany.StandardTab = True
        Me.grdPCompany.TabIndex = 1
        Me.grdPCompany.TabStop = False
        '
        'epPCompany
        '
        Me.epPCompany.ContainerControl = Me
        '
        'ugbDetails
        '
        Appearance1.BackColor = System.Drawing.Color.FromArgb(CType(CType(228, Byte), Integer), CType(CType(177, Byte), Integer), CType(CType(177, Byte), Integer))
        Appearance1.BackColor2 = System.Drawing.Color.White
        Appearance1.BackGradientStyle = CType(14, Infragistics.Win.GradientStyle)
        Me.ugbDetails.Appearance = Appearance1
        Me.ugbDetails.BorderStyle = CType(4, Infragistics.Win.Misc.GroupBoxBorderStyle)
        Me.ugbDetails.Controls.Add(Me.lblDisplay)
        Me.ugbDetails.Controls.Add(Me.lblProDet)
        Me.ugbDetails.Controls.Add(Me.lblHead)
        Me.ugbDetails.Dock = System.Windows.Forms.DockStyle.Top
        Appearance2.BackColor = System.Drawing.Color.FromArgb(CType(CType(130, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ugbDetails.HeaderAppearance = Appearance2
        Me.ugbDetails.HeaderBorderStyle = CType(10, Infragistics.Win.UIElementBorderStyle)
        Me.ugbDetails.HeaderPosition = CType(9, Infragistics.Win.Misc.GroupBoxHeaderPosition)
        Me.ugbDetails.Location = New System.Drawing.Point(0, 36)
        Me.ugbDetails.Name = "ugbDetails"
        Me.ugbDetails.Size = New System.Drawing.Size(1028, 58)
        Me.ugbDetails.TabIndex = 1003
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
        'lblHead
        '
        Me.lblHead.AutoSize = True
        Me.lblHead.BackColor = System.Drawing.Color.Transparent
        Me.lblHead.Font = New System.Drawing.Font("Verdana", 20.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHead.ForeColor = System.Drawing.Color.Black
        Me.lblHead.Location = New System.Drawing.Point(9, 11)
        Me.lblHead.Name = "lblHead"
        Me.lblHead.Size = New System.Drawing.Size(245, 32)
        Me.lblHead.TabIndex = 664
        Me.lblHead.Text = "Parent Company"
        '
        'lblProDet
        '
        Me.lblProDet.AutoSize = True
        Me.lblProDet.BackColor = System.Drawing.Color.Transparent
        Me.lblProDet.Font = New System.Drawing.Font("Verdana", 20.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProDet.ForeColor = System.Drawing.Color.FromArgb(CType(CType(145, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblProDet.Location = New System.Drawing.Point(248, 11)
        Me.lblProDet.Name = "lblProDet"
        Me.lblProDet.Size = New System.Drawing.Size(62, 32)
        Me.lblProDet.TabIndex = 670
        Me.lblProDet.Text = "List"
        '
        'uegbPCompanySearch
        '
        Appearance3.BackColor = System.Drawing.Color.White
        Appearance3.BorderColor = System.Drawing.Color.Silver
        Me.uegbPCompanySearch.ContentAreaAppearance = Appearance3
        Me.uegbPCompanySearch.Controls.Add(Me.uegbpPCompany)
        Me.uegbPCompanySearch.Expanded = False
        Me.uegbPCompanySearch.ExpandedSize = New System.Drawing.Size(285, 159)
        Me.uegbPCompanySearch.ExpansionIndicatorCollapsed = My.Resources.Resources.search
        Me.uegbPCompanySearch.ExpansionIndicatorExpanded = My.Resources.Resources.search
        Appearance4.BackColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer))
        Appearance4.ForeColor = System.Drawing.Color.White
        Me.uegbPCompanySearch.HeaderCollapsedAppearance = Appearance4
        Appearance5.BackColor = System.Drawing.Color.FromArgb(CType(CType(145, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Appearance5.ForeColor = System.Drawing.Color.White
        Me.uegbPCompanySearch.HeaderExpandedAppearance = Appearance5
        Me.uegbPCompanySearch.HeaderClickAction = Infragistics.Win.Misc.GroupBoxHeaderClickAction.ToggleExpansion
        Me.uegbPCompanySearch.Location = New System.Drawing.Point(684, 120)
        Me.uegbPCompanySearch.Name = "uegbPCompanySearch"
        Me.uegbPCompanySearch.Size = New System.Drawing.Size(285, 28)
        Me.uegbPCompanySearch.TabIndex = 19
        Me.uegbPCompanySearch.Text = "Search"
        Me.uegbPCompanySearch.ViewStyle = CType(3, Infragistics.Win.Misc.GroupBoxViewStyle)
        '
        'uegbpPCompany
        '
        Me.uegbpPCompany.Controls.Add(Me.btnShowAll)
        Me.uegbpPCompany.Controls.Add(Me.btnSearch)
        Me.uegbpPCompany.Controls.Add(Me.lblNameSearch)
        Me.uegbpPCompany.Controls.Add(Me.txtSearchName)
        Me.uegbpPCompany.Controls.Add(Me.lblSearchTNo)
        Me.uegbpPCompany.Controls.Add(Me.txtSearchTNo)
        Me.uegbpPCompany.Location = New System.Drawing.Point(-10000, -10000)
        Me.uegbpPCompany.Name = "uegbpPCompany"
        Me.uegbpPCompany.Size = New System.Drawing.Size(279, 134)
        Me.uegbpPCompany.TabIndex = 0
        Me.uegbpPCompany.Visible = False
        '
        'btnSearch
        '
        Me.btnSearch.Location = New System.Drawing.Point(83, 94)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(75, 23)
        Me.btnSearch.TabIndex = 25
        Me.btnSearch.Text = "Search"
        Me.btnSearch.UseVisualStyleBackColor = True
        '
        'btnShowAll
        '
        Me.btnShowAll.Location = New System.Drawing.Point(183, 94)
        Me.btnShowAll.Name = "btnShowAll"
        Me.btnShowAll.Size = New System.Drawing.Size(75, 23)
        Me.btnShowAll.TabIndex = 26
        Me.btnShowAll.Text = "Show All"
        Me.btnShowAll.UseVisualStyleBackColor = True
        '
        'lblNameSearch
        '
        Me.lblNameSearch.AutoSize = True
        Me.lblNameSearch.BackColor = System.Drawing.Color.Transparent
        Me.lblNameSearch.ForeColor = System.Drawing.Color.Black
        Me.lblNameSearch.Location = New System.Drawing.Point(5, 20)
        Me.lblNameSearch.Name = "lblNameSearch"
        Me.lblNameSearch.TabIndex = 20
        Me.lblNameSearch.Text = "Name"
        '
        'txtSearchName
        '
        Me.txtSearchName.ForeColor = System.Drawing.Color.Black
        Me.txtSearchName.MaxLength = 50
        Me.txtSearchName.Location = New System.Drawing.Point(83, 17)
        Me.txtSearchName.Name = "txtSearchName"
        Me.txtSearchName.Size = New System.Drawing.Size(175, 21)
        Me.txtSearchName.TabIndex = 20
        '
        'lblSearchTNo
        '
        Me.lblSearchTNo.AutoSize = True
        Me.lblSearchTNo.BackColor = System.Drawing.Color.Transparent
        Me.lblSearchTNo.ForeColor = System.Drawing.Color.Black
        Me.lblSearchTNo.Location = New System.Drawing.Point(5, 57)
        Me.lblSearchTNo.Name = "lblSearchTNo"
        Me.lblSearchTNo.TabIndex = 21
        Me.lblSearchTNo.Text = "Telephone No."
        '
        'txtSearchTNo
        '
        Me.txtSearchTNo.ForeColor = System.Drawing.Color.Black
        Me.txtSearchTNo.MaxLength = 50
        Me.txtSearchTNo.Location = New System.Drawing.Point(83, 54)
        Me.txtSearchTNo.Name = "txtSearchTNo"
        Me.txtSearchTNo.Size = New System.Drawing.Size(175, 21)
        Me.txtSearchTNo.TabIndex = 21
        '
        'ugbGeneral
        '
        Me.ugbGeneral.Controls.Add(Me.lblPCName)
        Me.ugbGeneral.Controls.Add(Me.txtName)
        Me.ugbGeneral.Controls.Add(Me.lblAddress)
        Me.ugbGeneral.Controls.Add(Me.txtAddress)
        Me.ugbGeneral.Controls.Add(Me.lblContactPerson)
        Me.ugbGeneral.Controls.Add(Me.txtContactPerson)
        Me.ugbGeneral.Controls.Add(Me.chkIsActive)
        Me.ugbGeneral.Controls.Add(Me.lblTelephone)
        Me.ugbGeneral.Controls.Add(Me.txtTelephone)
        Me.ugbGeneral.Controls.Add(Me.lblFax)
        Me.ugbGeneral.Controls.Add(Me.txtFax)
        Me.ugbGeneral.Controls.Add(Me.lblEmail)
        Me.ugbGeneral.Controls.Add(Me.txtEmail)
        Me.ugbGeneral.Controls.Add(Me.lblNotes)
        Me.ugbGeneral.Controls.Add(Me.txtNotes)
        Me.ugbGeneral.Location = New System.Drawing.Point(15, 405)
        Me.ugbGeneral.Name = "ugbGeneral"
        Me.ugbGeneral.Size = New System.Drawing.Size(803, 210)
        Me.ugbGeneral.TabIndex = 1004
        Me.ugbGeneral.Text = "General"
        '
        'lblPCName
        '
        Me.lblPCName.AutoSize = True
        Me.lblPCName.BackColor = System.Drawing.Color.Transparent
        Me.lblPCName.ForeColor = System.Drawing.Color.Black
        Me.lblPCName.Location = New System.Drawing.Point(18, 29)
        Me.lblPCName.Name = "lblPCName"
        Me.lblPCName.TabIndex = 40
        Me.lblPCName.Text = "Name *"
        '
        'txtName
        '
        Me.txtName.ForeColor = System.Drawing.Color.Black
        Me.txtName.MaxLength = 50
        Me.txtName.Location = New System.Drawing.Point(111, 26)
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(228, 21)
        Me.txtName.TabIndex = 1
        Me.ttPCompany.SetToolTip(Me.txtName, "Enter Parent Company name")
        '
        'lblAddress
        '
        Me.lblAddress.AutoSize = True
        Me.lblAddress.BackColor = System.Drawing.Color.Transparent
        Me.lblAddress.ForeColor = System.Drawing.Color.Black
        Me.lblAddress.Location = New System.Drawing.Point(18, 65)
        Me.lblAddress.Name = "lblAddress"
        Me.lblAddress.TabIndex = 41
        Me.lblAddress.Text = "Address"
        '
        'txtAddress
        '
        Me.txtAddress.ForeColor = System.Drawing.Color.Black
        Me.txtAddress.MaxLength = 250
        Me.txtAddress.Multiline = True
        Me.txtAddress.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtAddress.Location = New System.Drawing.Point(111, 62)
        Me.txtAddress.Name = "txtAddress"
        Me.txtAddress.Size = New System.Drawing.Size(228, 57)
        Me.txtAddress.TabIndex = 2
        Me.ttPCompany.SetToolTip(Me.txtAddress, "Enter address detail")
        '
        'lblContactPerson
        '
        Me.lblContactPerson.AutoSize = True
        Me.lblContactPerson.BackColor = System.Drawing.Color.Transparent
        Me.lblContactPerson.ForeColor = System.Drawing.Color.Black
        Me.lblContactPerson.Location = New System.Drawing.Point(18, 137)
        Me.lblContactPerson.Name = "lblContactPerson"
        Me.lblContactPerson.TabIndex = 42
        Me.lblContactPerson.Text = "Contact Person"
        '
        'txtContactPerson
        '
        Me.txtContactPerson.ForeColor = System.Drawing.Color.Black
        Me.txtContactPerson.MaxLength = 50
        Me.txtContactPerson.Location = New System.Drawing.Point(111, 134)
        Me.txtContactPerson.Name = "txtContactPerson"
        Me.txtContactPerson.Size = New System.Drawing.Size(228, 21)
        Me.txtContactPerson.TabIndex = 3
        '
        'chkIsActive
        '
        Me.chkIsActive.BackColor = System.Drawing.Color.Transparent
        Me.chkIsActive.Checked = True
        Me.chkIsActive.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkIsActive.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkIsActive.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkIsActive.Text = "Is Active"
        Me.chkIsActive.UseVisualStyleBackColor = False
        Me.chkIsActive.Location = New System.Drawing.Point(19, 170)
        Me.chkIsActive.Name = "chkIsActive"
        Me.chkIsActive.Size = New System.Drawing.Size(106, 16)
        Me.chkIsActive.TabIndex = 4
        '
        'lblTelephone
        '
        Me.lblTelephone.AutoSize = True
        Me.lblTelephone.BackColor = System.Drawing.Color.Transparent
        Me.lblTelephone.ForeColor = System.Drawing.Color.Black
        Me.lblTelephone.Location = New System.Drawing.Point(362, 29)
        Me.lblTelephone.Name = "lblTelephone"
        Me.lblTelephone.TabIndex = 44
        Me.lblTelephone.Text = "Telephone No."
        '
        'txtTelephone
        '
        Me.txtTelephone.ForeColor = System.Drawing.Color.Black
        Me.txtTelephone.MaxLength = 25
        Me.txtTelephone.Location = New System.Drawing.Point(455, 26)
        Me.txtTelephone.Name = "txtTelephone"
        Me.txtTelephone.Size = New System.Drawing.Size(228, 21)
        Me.txtTelephone.TabIndex = 5
        '
        'lblFax
        '
        Me.lblFax.AutoSize = True
        Me.lblFax.BackColor = System.Drawing.Color.Transparent
        Me.lblFax.ForeColor = System.Drawing.Color.Black
        Me.lblFax.Location = New System.Drawing.Point(362, 65)
        Me.lblFax.Name = "lblFax"
        Me.lblFax.TabIndex = 45
        Me.lblFax.Text = "Fax"
        '
        'txtFax
        '
        Me.txtFax.ForeColor = System.Drawing.Color.Black
        Me.txtFax.MaxLength = 25
        Me.txtFax.Location = New System.Drawing.Point(455, 62)
        Me.txtFax.Name = "txtFax"
        Me.txtFax.Size = New System.Drawing.Size(228, 21)
        Me.txtFax.TabIndex = 6
        '
        'lblEmail
        '
        Me.lblEmail.AutoSize = True
        Me.lblEmail.BackColor = System.Drawing.Color.Transparent
        Me.lblEmail.ForeColor = System.Drawing.Color.Black
        Me.lblEmail.Location = New System.Drawing.Point(362, 101)
        Me.lblEmail.Name = "lblEmail"
        Me.lblEmail.TabIndex = 46
        Me.lblEmail.Text = "Email ID"
        '
        'txtEmail
        '
        Me.txtEmail.ForeColor = System.Drawing.Color.Black
        Me.txtEmail.MaxLength = 255
        Me.txtEmail.Location = New System.Drawing.Point(455, 98)
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Size = New System.Drawing.Size(228, 21)
        Me.txtEmail.TabIndex = 7
        '
        'lblNotes
        '
        Me.lblNotes.AutoSize = True
        Me.lblNotes.BackColor = System.Drawing.Color.Transparent
        Me.lblNotes.ForeColor = System.Drawing.Color.Black
        Me.lblNotes.Location = New System.Drawing.Point(362, 137)
        Me.lblNotes.Name = "lblNotes"
        Me.lblNotes.TabIndex = 47
        Me.lblNotes.Text = "Notes"
        '
        'txtNotes
        '
        Me.txtNotes.ForeColor = System.Drawing.Color.Black
        Me.txtNotes.MaxLength = 250
        Me.txtNotes.Multiline = True
        Me.txtNotes.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtNotes.Location = New System.Drawing.Point(455, 134)
        Me.txtNotes.Name = "txtNotes"
        Me.txtNotes.Size = New System.Drawing.Size(228, 57)
        Me.txtNotes.TabIndex = 8
        '
        'frmPCompany
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1028, 746)
        Me.Controls.Add(Me.ugbGeneral)
        Me.Controls.Add(Me.ugbDetails)
        Me.Controls.Add(Me.uegbPCompanySearch)
        Me.Controls.Add(Me.grdPCompany)
        Me.Controls.Add(Me.tsPCompany)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.Name = "frmPCompany"
        Me.ShowInTaskbar = False
        Me.Text = "Parent Company"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.tsPCompany.ResumeLayout(False)
        Me.tsPCompany.PerformLayout()
        CType(Me.grdPCompany, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.epPCompany, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ugbDetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ugbDetails.ResumeLayout(False)
        Me.ugbDetails.PerformLayout()
        CType(Me.uegbPCompanySearch, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uegbPCompanySearch.ResumeLayout(False)
        Me.uegbpPCompany.ResumeLayout(False)
        Me.uegbpPCompany.PerformLayout()
        CType(Me.ugbGeneral, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ugbGeneral.ResumeLayout(False)
        Me.ugbGeneral.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tsPCompany As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbNew As System.Windows.Forms.ToolStripButton
    Friend WithEvents tssNew As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents tssSave As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbDelete As System.Windows.Forms.ToolStripButton
    Friend WithEvents tssDelete As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents grdPCompany As System.Windows.Forms.DataGridView
    Friend WithEvents epPCompany As System.Windows.Forms.ErrorProvider
    Friend WithEvents ttPCompany As System.Windows.Forms.ToolTip
    Friend WithEvents ugbDetails As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents lblDisplay As System.Windows.Forms.Label
    Friend WithEvents lblProDet As System.Windows.Forms.Label
    Friend WithEvents lblHead As System.Windows.Forms.Label
    Friend WithEvents uegbPCompanySearch As Infragistics.Win.Misc.UltraExpandableGroupBox
    Friend WithEvents uegbpPCompany As Infragistics.Win.Misc.UltraExpandableGroupBoxPanel
    Friend WithEvents btnShowAll As System.Windows.Forms.Button
    Friend WithEvents btnSearch As System.Windows.Forms.Button
    Friend WithEvents txtSearchName As System.Windows.Forms.TextBox
    Friend WithEvents lblNameSearch As System.Windows.Forms.Label
    Friend WithEvents txtSearchTNo As System.Windows.Forms.TextBox
    Friend WithEvents lblSearchTNo As System.Windows.Forms.Label
    Friend WithEvents ugbGeneral As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents lblPCName As System.Windows.Forms.Label
    Friend WithEvents txtAddress As System.Windows.Forms.TextBox
    Friend WithEvents lblAddress As System.Windows.Forms.Label
    Friend WithEvents txtContactPerson As System.Windows.Forms.TextBox
    Friend WithEvents lblContactPerson As System.Windows.Forms.Label
    Friend WithEvents chkIsActive As System.Windows.Forms.CheckBox
    Friend WithEvents txtTelephone As System.Windows.Forms.TextBox
    Friend WithEvents lblTelephone As System.Windows.Forms.Label
    Friend WithEvents txtFax As System.Windows.Forms.TextBox
    Friend WithEvents lblFax As System.Windows.Forms.Label
    Friend WithEvents txtEmail As System.Windows.Forms.TextBox
    Friend WithEvents lblEmail As System.Windows.Forms.Label
    Friend WithEvents txtNotes As System.Windows.Forms.TextBox
    Friend WithEvents lblNotes As System.Windows.Forms.Label

End Class
End Namespace
