Namespace Organizer
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmNSTermsandConditions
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.tsNSTermsDetails = New System.Windows.Forms.ToolStrip
        Me.tsbNew = New System.Windows.Forms.ToolStripButton
        Me.tssNew = New System.Windows.Forms.ToolStripSeparator
        Me.tsbSave = New System.Windows.Forms.ToolStripButton
        Me.tssSave = New System.Windows.Forms.ToolStripSeparator
        Me.tsbDelete = New System.Windows.Forms.ToolStripButton
        Me.tssClose = New System.Windows.Forms.ToolStripSeparator
        Me.tsbClose = New System.Windows.Forms.ToolStripButton
        Me.epNSTermsAndConditions = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.txtTermsandConditions = New System.Windows.Forms.TextBox
        Me.lblNSTermsandCondtions = New System.Windows.Forms.Label
        Me.grdNSTermsandConditions = New System.Windows.Forms.DataGridView
        Me.ttnstAndCon = New System.Windows.Forms.ToolTip(Me.components)
        Me.tsNSTermsDetails.SuspendLayout()
        CType(Me.epNSTermsAndConditions, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdNSTermsandConditions, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tsNSTermsDetails
        '
        Me.tsNSTermsDetails.BackColor = System.Drawing.Color.White
        Me.tsNSTermsDetails.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tsNSTermsDetails.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbNew, Me.tssNew, Me.tsbSave, Me.tssSave, Me.tsbDelete, Me.tssClose, Me.tsbClose})
        Me.tsNSTermsDetails.Location = New System.Drawing.Point(0, 0)
        Me.tsNSTermsDetails.Name = "tsNSTermsDetails"
        Me.tsNSTermsDetails.Size = New System.Drawing.Size(429, 36)
        Me.tsNSTermsDetails.TabIndex = 172
        Me.tsNSTermsDetails.Text = "Parameter"
        '
        'tsbNew
        '
        Me.tsbNew.Image = My.Resources._New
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
        Me.tsbSave.Image = My.Resources.Save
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
        'tsbDelete
        '
        Me.tsbDelete.Image = My.Resources.Delete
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
        Me.tsbClose.Image = My.Resources.Close
        Me.tsbClose.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbClose.Name = "tsbClose"
        Me.tsbClose.Size = New System.Drawing.Size(37, 33)
        Me.tsbClose.Text = "Close"
        Me.tsbClose.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'epNSTermsAndConditions
        '
        Me.epNSTermsAndConditions.ContainerControl = Me
        '
        'txtTermsandConditions
        '
        Me.txtTermsandConditions.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTermsandConditions.ForeColor = System.Drawing.Color.Black
        Me.txtTermsandConditions.Location = New System.Drawing.Point(8, 208)
        Me.txtTermsandConditions.MaxLength = 255
        Me.txtTermsandConditions.Multiline = True
        Me.txtTermsandConditions.Name = "txtTermsandConditions"
        Me.txtTermsandConditions.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtTermsandConditions.Size = New System.Drawing.Size(398, 66)
        Me.txtTermsandConditions.TabIndex = 1
        Me.ttnstAndCon.SetToolTip(Me.txtTermsandConditions, "Enter Terms And Condtitons")
        '
        'lblNSTermsandCondtions
        '
        Me.lblNSTermsandCondtions.BackColor = System.Drawing.Color.Transparent
        Me.lblNSTermsandCondtions.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNSTermsandCondtions.Location = New System.Drawing.Point(8, 47)
        Me.lblNSTermsandCondtions.Name = "lblNSTermsandCondtions"
        Me.lblNSTermsandCondtions.Size = New System.Drawing.Size(413, 18)
        Me.lblNSTermsandCondtions.TabIndex = 180
        Me.lblNSTermsandCondtions.Text = "Terms and Conditions"
        '
        'grdNSTermsandConditions
        '
        Me.grdNSTermsandConditions.AllowUserToAddRows = False
        Me.grdNSTermsandConditions.AllowUserToDeleteRows = False
        Me.grdNSTermsandConditions.AllowUserToOrderColumns = True
        Me.grdNSTermsandConditions.AllowUserToResizeRows = False
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.Black
        Me.grdNSTermsandConditions.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.grdNSTermsandConditions.BackgroundColor = System.Drawing.Color.White
        Me.grdNSTermsandConditions.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.grdNSTermsandConditions.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Raised
        Me.grdNSTermsandConditions.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.Single
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer))
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdNSTermsandConditions.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.grdNSTermsandConditions.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdNSTermsandConditions.EnableHeadersVisualStyles = False
        Me.grdNSTermsandConditions.GridColor = System.Drawing.Color.Gray
        Me.grdNSTermsandConditions.Location = New System.Drawing.Point(8, 68)
        Me.grdNSTermsandConditions.MultiSelect = False
        Me.grdNSTermsandConditions.Name = "grdNSTermsandConditions"
        Me.grdNSTermsandConditions.ReadOnly = True
        Me.grdNSTermsandConditions.RowHeadersVisible = False
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.Black
        Me.grdNSTermsandConditions.RowsDefaultCellStyle = DataGridViewCellStyle3
        Me.grdNSTermsandConditions.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdNSTermsandConditions.Size = New System.Drawing.Size(398, 134)
        Me.grdNSTermsandConditions.TabIndex = 179
        Me.grdNSTermsandConditions.TabStop = False
        '
        'frmNSTermsandConditions
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(429, 295)
        Me.ControlBox = False
        Me.Controls.Add(Me.txtTermsandConditions)
        Me.Controls.Add(Me.lblNSTermsandCondtions)
        Me.Controls.Add(Me.grdNSTermsandConditions)
        Me.Controls.Add(Me.tsNSTermsDetails)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmNSTermsandConditions"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Terms And Conditions"
        Me.tsNSTermsDetails.ResumeLayout(False)
        Me.tsNSTermsDetails.PerformLayout()
        CType(Me.epNSTermsAndConditions, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdNSTermsandConditions, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tsNSTermsDetails As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbNew As System.Windows.Forms.ToolStripButton
    Friend WithEvents tssNew As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents tssSave As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbDelete As System.Windows.Forms.ToolStripButton
    Friend WithEvents tssClose As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents epNSTermsAndConditions As System.Windows.Forms.ErrorProvider
    Friend WithEvents txtTermsandConditions As System.Windows.Forms.TextBox
    Friend WithEvents lblNSTermsandCondtions As System.Windows.Forms.Label
    Friend WithEvents grdNSTermsandConditions As System.Windows.Forms.DataGridView
    Friend WithEvents ttnstAndCon As System.Windows.Forms.ToolTip

End Class
End Namespace
