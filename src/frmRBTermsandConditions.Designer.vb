Namespace Organizer
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRBTermsandConditions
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmRBTermsandConditions))
        Dim DataGridViewCellStyle27 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle28 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle29 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.epRBTaxDetails = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.tsRBTaxDetails = New System.Windows.Forms.ToolStrip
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
        Me.tsbimport = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.tsbexport = New System.Windows.Forms.ToolStripButton
        Me.btnSaveasTemplate = New System.Windows.Forms.Button
        Me.btnUpload = New System.Windows.Forms.Button
        Me.txtTermsandConditions = New System.Windows.Forms.TextBox
        Me.lblLBTermsandCondtions = New System.Windows.Forms.Label
        Me.grdLBTermsandConditions = New System.Windows.Forms.DataGridView
        CType(Me.epRBTaxDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tsRBTaxDetails.SuspendLayout()
        CType(Me.grdLBTermsandConditions, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'epRBTaxDetails
        '
        Me.epRBTaxDetails.ContainerControl = Me
        '
        'tsRBTaxDetails
        '
        Me.tsRBTaxDetails.BackColor = System.Drawing.Color.White
        Me.tsRBTaxDetails.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tsRBTaxDetails.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbNew, Me.tssNew, Me.tsbSave, Me.tssSave, Me.tsbPrint, Me.tssDelete, Me.tsbSavePrint, Me.tssSavePrint, Me.tsbDelete, Me.tssClose, Me.tsbClose, Me.tsbimport, Me.ToolStripSeparator1, Me.tsbexport})
        Me.tsRBTaxDetails.Location = New System.Drawing.Point(0, 0)
        Me.tsRBTaxDetails.Name = "tsRBTaxDetails"
        Me.tsRBTaxDetails.Size = New System.Drawing.Size(429, 36)
        Me.tsRBTaxDetails.TabIndex = 171
        Me.tsRBTaxDetails.Text = "Parameter"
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
        Me.tsbSave.Size = New System.Drawing.Size(25, 33)
        Me.tsbSave.Text = "OK"
        Me.tsbSave.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'tssSave
        '
        Me.tssSave.Name = "tssSave"
        Me.tssSave.Size = New System.Drawing.Size(6, 36)
        '
        'tsbPrint
        '
        Me.tsbPrint.Image = CType(resources.GetObject("tsbPrint.Image"), System.Drawing.Image)
        Me.tsbPrint.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbPrint.Name = "tsbPrint"
        Me.tsbPrint.Size = New System.Drawing.Size(33, 33)
        Me.tsbPrint.Text = "Print"
        Me.tsbPrint.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.tsbPrint.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.tsbPrint.Visible = False
        '
        'tssDelete
        '
        Me.tssDelete.Name = "tssDelete"
        Me.tssDelete.Size = New System.Drawing.Size(6, 36)
        Me.tssDelete.Visible = False
        '
        'tsbSavePrint
        '
        Me.tsbSavePrint.Image = CType(resources.GetObject("tsbSavePrint.Image"), System.Drawing.Image)
        Me.tsbSavePrint.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbSavePrint.Name = "tsbSavePrint"
        Me.tsbSavePrint.Size = New System.Drawing.Size(65, 33)
        Me.tsbSavePrint.Text = "Save+Print"
        Me.tsbSavePrint.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.tsbSavePrint.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.tsbSavePrint.Visible = False
        '
        'tssSavePrint
        '
        Me.tssSavePrint.Name = "tssSavePrint"
        Me.tssSavePrint.Size = New System.Drawing.Size(6, 36)
        Me.tssSavePrint.Visible = False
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
        'tsbimport
        '
        Me.tsbimport.Image = My.Resources.Resources.Fileimport
        Me.tsbimport.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbimport.Name = "tsbimport"
        Me.tsbimport.Size = New System.Drawing.Size(43, 33)
        Me.tsbimport.Text = "Import"
        Me.tsbimport.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 36)
        '
        'tsbexport
        '
        Me.tsbexport.Image = My.Resources.Resources.Fileexport
        Me.tsbexport.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbexport.Name = "tsbexport"
        Me.tsbexport.Size = New System.Drawing.Size(43, 33)
        Me.tsbexport.Text = "Export"
        Me.tsbexport.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'btnSaveasTemplate
        '
        Me.btnSaveasTemplate.BackColor = System.Drawing.Color.Transparent
        Me.btnSaveasTemplate.Location = New System.Drawing.Point(247, 257)
        Me.btnSaveasTemplate.Name = "btnSaveasTemplate"
        Me.btnSaveasTemplate.Size = New System.Drawing.Size(108, 23)
        Me.btnSaveasTemplate.TabIndex = 178
        Me.btnSaveasTemplate.Text = "Save As Template"
        Me.btnSaveasTemplate.UseVisualStyleBackColor = False
        Me.btnSaveasTemplate.Visible = False
        '
        'btnUpload
        '
        Me.btnUpload.BackColor = System.Drawing.Color.Transparent
        Me.btnUpload.Location = New System.Drawing.Point(34, 258)
        Me.btnUpload.Name = "btnUpload"
        Me.btnUpload.Size = New System.Drawing.Size(75, 23)
        Me.btnUpload.TabIndex = 177
        Me.btnUpload.Text = "Upload"
        Me.btnUpload.UseVisualStyleBackColor = False
        Me.btnUpload.Visible = False
        '
        'txtTermsandConditions
        '
        Me.txtTermsandConditions.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTermsandConditions.Location = New System.Drawing.Point(8, 208)
        Me.txtTermsandConditions.MaxLength = 255
        Me.txtTermsandConditions.Multiline = True
        Me.txtTermsandConditions.Name = "txtTermsandConditions"
        Me.txtTermsandConditions.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtTermsandConditions.Size = New System.Drawing.Size(398, 66)
        Me.txtTermsandConditions.TabIndex = 1
        '
        'lblLBTermsandCondtions
        '
        Me.lblLBTermsandCondtions.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLBTermsandCondtions.ForeColor = System.Drawing.Color.Black
        Me.lblLBTermsandCondtions.Location = New System.Drawing.Point(8, 47)
        Me.lblLBTermsandCondtions.Name = "lblLBTermsandCondtions"
        Me.lblLBTermsandCondtions.Size = New System.Drawing.Size(413, 18)
        Me.lblLBTermsandCondtions.TabIndex = 175
        Me.lblLBTermsandCondtions.Text = "Terms and Conditions"
        '
        'grdLBTermsandConditions
        '
        Me.grdLBTermsandConditions.AllowUserToAddRows = False
        Me.grdLBTermsandConditions.AllowUserToDeleteRows = False
        Me.grdLBTermsandConditions.AllowUserToOrderColumns = True
        Me.grdLBTermsandConditions.AllowUserToResizeRows = False
        DataGridViewCellStyle27.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        DataGridViewCellStyle27.SelectionForeColor = System.Drawing.Color.Black
        Me.grdLBTermsandConditions.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle27
        Me.grdLBTermsandConditions.BackgroundColor = System.Drawing.Color.White
        Me.grdLBTermsandConditions.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.grdLBTermsandConditions.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Raised
        Me.grdLBTermsandConditions.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle28.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle28.BackColor = System.Drawing.Color.FromArgb(CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer))
        DataGridViewCellStyle28.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle28.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle28.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        DataGridViewCellStyle28.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle28.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdLBTermsandConditions.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle28
        Me.grdLBTermsandConditions.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdLBTermsandConditions.EnableHeadersVisualStyles = False
        Me.grdLBTermsandConditions.GridColor = System.Drawing.Color.Gray
        Me.grdLBTermsandConditions.Location = New System.Drawing.Point(8, 68)
        Me.grdLBTermsandConditions.MultiSelect = False
        Me.grdLBTermsandConditions.Name = "grdLBTermsandConditions"
        Me.grdLBTermsandConditions.ReadOnly = True
        Me.grdLBTermsandConditions.RowHeadersVisible = False
        DataGridViewCellStyle29.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle29.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle29.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        DataGridViewCellStyle29.SelectionForeColor = System.Drawing.Color.Black
        Me.grdLBTermsandConditions.RowsDefaultCellStyle = DataGridViewCellStyle29
        Me.grdLBTermsandConditions.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdLBTermsandConditions.Size = New System.Drawing.Size(398, 134)
        Me.grdLBTermsandConditions.TabIndex = 174
        Me.grdLBTermsandConditions.TabStop = False
        '
        'frmRBTermsandConditions
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(429, 295)
        Me.ControlBox = False
        Me.Controls.Add(Me.txtTermsandConditions)
        Me.Controls.Add(Me.lblLBTermsandCondtions)
        Me.Controls.Add(Me.grdLBTermsandConditions)
        Me.Controls.Add(Me.tsRBTaxDetails)
        Me.Controls.Add(Me.btnSaveasTemplate)
        Me.Controls.Add(Me.btnUpload)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmRBTermsandConditions"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Terms And Conditions"
        CType(Me.epRBTaxDetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tsRBTaxDetails.ResumeLayout(False)
        Me.tsRBTaxDetails.PerformLayout()
        CType(Me.grdLBTermsandConditions, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents epRBTaxDetails As System.Windows.Forms.ErrorProvider
    Friend WithEvents tsRBTaxDetails As System.Windows.Forms.ToolStrip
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
    Friend WithEvents btnSaveasTemplate As System.Windows.Forms.Button
    Friend WithEvents btnUpload As System.Windows.Forms.Button
    Friend WithEvents txtTermsandConditions As System.Windows.Forms.TextBox
    Friend WithEvents lblLBTermsandCondtions As System.Windows.Forms.Label
    Friend WithEvents grdLBTermsandConditions As System.Windows.Forms.DataGridView
    Friend WithEvents tsbimport As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbexport As System.Windows.Forms.ToolStripButton
End Class
End Namespace
