Namespace Organizer
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAdmin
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
        Me.btnChangeDBPath = New System.Windows.Forms.Button
        Me.btnChangedepPath = New System.Windows.Forms.Button
        Me.btnChangeBkPath = New System.Windows.Forms.Button
        Me.btnVerifyDatabase = New System.Windows.Forms.Button
        Me.txtDBPath = New System.Windows.Forms.TextBox
        Me.txtDepPath = New System.Windows.Forms.TextBox
        Me.txtBkpPath = New System.Windows.Forms.TextBox
        Me.lblDBPath = New System.Windows.Forms.Label
        Me.lblDepPath = New System.Windows.Forms.Label
        Me.lblBkpPath = New System.Windows.Forms.Label
        Me.epAdmin = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.tsIniSettings = New System.Windows.Forms.ToolStrip
        Me.tsbNew = New System.Windows.Forms.ToolStripButton
        Me.tssNew = New System.Windows.Forms.ToolStripSeparator
        Me.tsbSave = New System.Windows.Forms.ToolStripButton
        Me.tssSave = New System.Windows.Forms.ToolStripSeparator
        Me.tsbDelete = New System.Windows.Forms.ToolStripButton
        Me.tssDelete = New System.Windows.Forms.ToolStripSeparator
        Me.tsbImport = New System.Windows.Forms.ToolStripButton
        Me.tssImport = New System.Windows.Forms.ToolStripSeparator
        Me.tsbExport = New System.Windows.Forms.ToolStripButton
        Me.tssExport = New System.Windows.Forms.ToolStripSeparator
        Me.tsbClose = New System.Windows.Forms.ToolStripButton
        Me.temistonlinesetting = New System.Windows.Forms.ToolStripSplitButton
        Me.tsmistonline = New System.Windows.Forms.ToolStripMenuItem
        Me.ttIniSettings = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnChangeLaptop_Local = New System.Windows.Forms.Button
        Me.btnChange_Dep_Local = New System.Windows.Forms.Button
        Me.lblOfflineDepPath = New System.Windows.Forms.Label
        Me.lblofflineDBPath = New System.Windows.Forms.Label
        Me.txtLaptop_Local = New System.Windows.Forms.TextBox
        Me.txtLaptop_Dep_Local = New System.Windows.Forms.TextBox
        Me.lblLaptop = New System.Windows.Forms.Label
        Me.chkLaptop = New System.Windows.Forms.CheckBox
        CType(Me.epAdmin, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tsIniSettings.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnChangeDBPath
        '
        Me.btnChangeDBPath.Location = New System.Drawing.Point(522, 81)
        Me.btnChangeDBPath.Name = "btnChangeDBPath"
        Me.btnChangeDBPath.Size = New System.Drawing.Size(34, 23)
        Me.btnChangeDBPath.TabIndex = 0
        Me.btnChangeDBPath.Text = "..."
        Me.ttIniSettings.SetToolTip(Me.btnChangeDBPath, "Browse Database Path")
        Me.btnChangeDBPath.UseVisualStyleBackColor = True
        '
        'btnChangedepPath
        '
        Me.btnChangedepPath.Location = New System.Drawing.Point(522, 110)
        Me.btnChangedepPath.Name = "btnChangedepPath"
        Me.btnChangedepPath.Size = New System.Drawing.Size(34, 23)
        Me.btnChangedepPath.TabIndex = 1
        Me.btnChangedepPath.Text = "..."
        Me.ttIniSettings.SetToolTip(Me.btnChangedepPath, "Browse Company Path")
        Me.btnChangedepPath.UseVisualStyleBackColor = True
        '
        'btnChangeBkPath
        '
        Me.btnChangeBkPath.Location = New System.Drawing.Point(522, 139)
        Me.btnChangeBkPath.Name = "btnChangeBkPath"
        Me.btnChangeBkPath.Size = New System.Drawing.Size(34, 23)
        Me.btnChangeBkPath.TabIndex = 2
        Me.btnChangeBkPath.Text = "..."
        Me.ttIniSettings.SetToolTip(Me.btnChangeBkPath, "Browse Backup Path")
        Me.btnChangeBkPath.UseVisualStyleBackColor = True
        Me.btnChangeBkPath.Visible = False
        '
        'btnVerifyDatabase
        '
        Me.btnVerifyDatabase.Location = New System.Drawing.Point(428, 38)
        Me.btnVerifyDatabase.Name = "btnVerifyDatabase"
        Me.btnVerifyDatabase.Size = New System.Drawing.Size(88, 27)
        Me.btnVerifyDatabase.TabIndex = 9
        Me.btnVerifyDatabase.Text = "Verify"
        Me.ttIniSettings.SetToolTip(Me.btnVerifyDatabase, "Verify All Paths")
        Me.btnVerifyDatabase.UseVisualStyleBackColor = True
        '
        'txtDBPath
        '
        Me.txtDBPath.BackColor = System.Drawing.Color.White
        Me.txtDBPath.ForeColor = System.Drawing.Color.Black
        Me.txtDBPath.Location = New System.Drawing.Point(143, 83)
        Me.txtDBPath.Name = "txtDBPath"
        Me.txtDBPath.Size = New System.Drawing.Size(361, 21)
        Me.txtDBPath.TabIndex = 8
        Me.txtDBPath.TabStop = False
        '
        'txtDepPath
        '
        Me.txtDepPath.BackColor = System.Drawing.Color.White
        Me.txtDepPath.ForeColor = System.Drawing.Color.Black
        Me.txtDepPath.Location = New System.Drawing.Point(143, 112)
        Me.txtDepPath.Name = "txtDepPath"
        Me.txtDepPath.Size = New System.Drawing.Size(361, 21)
        Me.txtDepPath.TabIndex = 9
        Me.txtDepPath.TabStop = False
        '
        'txtBkpPath
        '
        Me.txtBkpPath.BackColor = System.Drawing.Color.White
        Me.txtBkpPath.ForeColor = System.Drawing.Color.Black
        Me.txtBkpPath.Location = New System.Drawing.Point(143, 141)
        Me.txtBkpPath.Name = "txtBkpPath"
        Me.txtBkpPath.Size = New System.Drawing.Size(361, 21)
        Me.txtBkpPath.TabIndex = 10
        Me.txtBkpPath.TabStop = False
        Me.txtBkpPath.Visible = False
        '
        'lblDBPath
        '
        Me.lblDBPath.AutoSize = True
        Me.lblDBPath.BackColor = System.Drawing.Color.Transparent
        Me.lblDBPath.ForeColor = System.Drawing.Color.Black
        Me.lblDBPath.Location = New System.Drawing.Point(29, 86)
        Me.lblDBPath.Name = "lblDBPath"
        Me.lblDBPath.Size = New System.Drawing.Size(78, 13)
        Me.lblDBPath.TabIndex = 16
        Me.lblDBPath.Text = "Database Path"
        '
        'lblDepPath
        '
        Me.lblDepPath.AutoSize = True
        Me.lblDepPath.BackColor = System.Drawing.Color.Transparent
        Me.lblDepPath.ForeColor = System.Drawing.Color.Black
        Me.lblDepPath.Location = New System.Drawing.Point(29, 115)
        Me.lblDepPath.Name = "lblDepPath"
        Me.lblDepPath.Size = New System.Drawing.Size(77, 13)
        Me.lblDepPath.TabIndex = 17
        Me.lblDepPath.Text = "Company Path"
        '
        'lblBkpPath
        '
        Me.lblBkpPath.AutoSize = True
        Me.lblBkpPath.BackColor = System.Drawing.Color.Transparent
        Me.lblBkpPath.ForeColor = System.Drawing.Color.Black
        Me.lblBkpPath.Location = New System.Drawing.Point(29, 144)
        Me.lblBkpPath.Name = "lblBkpPath"
        Me.lblBkpPath.Size = New System.Drawing.Size(66, 13)
        Me.lblBkpPath.TabIndex = 18
        Me.lblBkpPath.Text = "Backup Path"
        Me.lblBkpPath.Visible = False
        '
        'epAdmin
        '
        Me.epAdmin.ContainerControl = Me
        '
        'tsIniSettings
        '
        Me.tsIniSettings.BackColor = System.Drawing.Color.White
        Me.tsIniSettings.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tsIniSettings.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbNew, Me.tssNew, Me.tsbSave, Me.tssSave, Me.tsbDelete, Me.tssDelete, Me.tsbImport, Me.tssImport, Me.tsbExport, Me.tssExport, Me.tsbClose, Me.temistonlinesetting})
        Me.tsIniSettings.Location = New System.Drawing.Point(0, 0)
        Me.tsIniSettings.Name = "tsIniSettings"
        Me.tsIniSettings.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.tsIniSettings.Size = New System.Drawing.Size(616, 36)
        Me.tsIniSettings.TabIndex = 23
        Me.tsIniSettings.Text = "Parameter"
        '
        'tsbNew
        '
        Me.tsbNew.Image = My.Resources.Resources._New
        Me.tsbNew.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbNew.Name = "tsbNew"
        Me.tsbNew.Size = New System.Drawing.Size(32, 33)
        Me.tsbNew.Text = "New"
        Me.tsbNew.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.tsbNew.Visible = False
        '
        'tssNew
        '
        Me.tssNew.Name = "tssNew"
        Me.tssNew.Size = New System.Drawing.Size(6, 36)
        Me.tssNew.Visible = False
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
        Me.tsbDelete.Visible = False
        '
        'tssDelete
        '
        Me.tssDelete.Name = "tssDelete"
        Me.tssDelete.Size = New System.Drawing.Size(6, 36)
        Me.tssDelete.Visible = False
        '
        'tsbImport
        '
        Me.tsbImport.Image = My.Resources.Resources.Fileimport
        Me.tsbImport.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbImport.Name = "tsbImport"
        Me.tsbImport.Size = New System.Drawing.Size(43, 33)
        Me.tsbImport.Text = "Import"
        Me.tsbImport.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'tssImport
        '
        Me.tssImport.Name = "tssImport"
        Me.tssImport.Size = New System.Drawing.Size(6, 36)
        '
        'tsbExport
        '
        Me.tsbExport.Image = My.Resources.Resources.Fileexport
        Me.tsbExport.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbExport.Name = "tsbExport"
        Me.tsbExport.Size = New System.Drawing.Size(43, 33)
        Me.tsbExport.Text = "Export"
        Me.tsbExport.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'tssExport
        '
        Me.tssExport.Name = "tssExport"
        Me.tssExport.Size = New System.Drawing.Size(6, 36)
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
        'temistonlinesetting
        '
        Me.temistonlinesetting.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmistonline})
        Me.temistonlinesetting.Image = My.Resources.Resources.gear
        Me.temistonlinesetting.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.temistonlinesetting.Name = "temistonlinesetting"
        Me.temistonlinesetting.Size = New System.Drawing.Size(60, 33)
        Me.temistonlinesetting.Text = "Options"
        Me.temistonlinesetting.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'tsmistonline
        '
        Me.tsmistonline.Name = "tsmistonline"
        Me.tsmistonline.Size = New System.Drawing.Size(196, 22)
        Me.tsmistonline.Text = "Switch to online setting"
        '
        'btnChangeLaptop_Local
        '
        Me.btnChangeLaptop_Local.Location = New System.Drawing.Point(522, 227)
        Me.btnChangeLaptop_Local.Name = "btnChangeLaptop_Local"
        Me.btnChangeLaptop_Local.Size = New System.Drawing.Size(34, 23)
        Me.btnChangeLaptop_Local.TabIndex = 24
        Me.btnChangeLaptop_Local.Text = "..."
        Me.ttIniSettings.SetToolTip(Me.btnChangeLaptop_Local, "Browse Offline Database Path")
        Me.btnChangeLaptop_Local.UseVisualStyleBackColor = True
        Me.btnChangeLaptop_Local.Visible = False
        '
        'btnChange_Dep_Local
        '
        Me.btnChange_Dep_Local.Location = New System.Drawing.Point(522, 256)
        Me.btnChange_Dep_Local.Name = "btnChange_Dep_Local"
        Me.btnChange_Dep_Local.Size = New System.Drawing.Size(34, 23)
        Me.btnChange_Dep_Local.TabIndex = 25
        Me.btnChange_Dep_Local.Text = "..."
        Me.ttIniSettings.SetToolTip(Me.btnChange_Dep_Local, "Browse Offline Company Path")
        Me.btnChange_Dep_Local.UseVisualStyleBackColor = True
        Me.btnChange_Dep_Local.Visible = False
        '
        'lblOfflineDepPath
        '
        Me.lblOfflineDepPath.AutoSize = True
        Me.lblOfflineDepPath.BackColor = System.Drawing.Color.Transparent
        Me.lblOfflineDepPath.Location = New System.Drawing.Point(28, 261)
        Me.lblOfflineDepPath.Name = "lblOfflineDepPath"
        Me.lblOfflineDepPath.Size = New System.Drawing.Size(112, 13)
        Me.lblOfflineDepPath.TabIndex = 29
        Me.lblOfflineDepPath.Text = "Offline Company Path"
        Me.lblOfflineDepPath.Visible = False
        '
        'lblofflineDBPath
        '
        Me.lblofflineDBPath.AutoSize = True
        Me.lblofflineDBPath.BackColor = System.Drawing.Color.Transparent
        Me.lblofflineDBPath.Location = New System.Drawing.Point(28, 232)
        Me.lblofflineDBPath.Name = "lblofflineDBPath"
        Me.lblofflineDBPath.Size = New System.Drawing.Size(113, 13)
        Me.lblofflineDBPath.TabIndex = 28
        Me.lblofflineDBPath.Text = "Offline Database Path"
        Me.lblofflineDBPath.Visible = False
        '
        'txtLaptop_Local
        '
        Me.txtLaptop_Local.BackColor = System.Drawing.Color.White
        Me.txtLaptop_Local.ForeColor = System.Drawing.Color.Black
        Me.txtLaptop_Local.Location = New System.Drawing.Point(145, 229)
        Me.txtLaptop_Local.Name = "txtLaptop_Local"
        Me.txtLaptop_Local.Size = New System.Drawing.Size(361, 21)
        Me.txtLaptop_Local.TabIndex = 26
        Me.txtLaptop_Local.TabStop = False
        Me.txtLaptop_Local.Visible = False
        '
        'txtLaptop_Dep_Local
        '
        Me.txtLaptop_Dep_Local.BackColor = System.Drawing.Color.White
        Me.txtLaptop_Dep_Local.ForeColor = System.Drawing.Color.Black
        Me.txtLaptop_Dep_Local.Location = New System.Drawing.Point(145, 258)
        Me.txtLaptop_Dep_Local.Name = "txtLaptop_Dep_Local"
        Me.txtLaptop_Dep_Local.Size = New System.Drawing.Size(361, 21)
        Me.txtLaptop_Dep_Local.TabIndex = 27
        Me.txtLaptop_Dep_Local.TabStop = False
        Me.txtLaptop_Dep_Local.Visible = False
        '
        'lblLaptop
        '
        Me.lblLaptop.AutoSize = True
        Me.lblLaptop.BackColor = System.Drawing.Color.Transparent
        Me.lblLaptop.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLaptop.Location = New System.Drawing.Point(28, 202)
        Me.lblLaptop.Name = "lblLaptop"
        Me.lblLaptop.Size = New System.Drawing.Size(135, 13)
        Me.lblLaptop.TabIndex = 30
        Me.lblLaptop.Text = "Laptop Offline Settings"
        Me.lblLaptop.Visible = False
        '
        'chkLaptop
        '
        Me.chkLaptop.BackColor = System.Drawing.Color.Transparent
        Me.chkLaptop.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkLaptop.ForeColor = System.Drawing.Color.Black
        Me.chkLaptop.Location = New System.Drawing.Point(29, 168)
        Me.chkLaptop.Name = "chkLaptop"
        Me.chkLaptop.Size = New System.Drawing.Size(128, 18)
        Me.chkLaptop.TabIndex = 31
        Me.chkLaptop.Text = "Work Offline"
        Me.chkLaptop.UseVisualStyleBackColor = False
        Me.chkLaptop.Visible = False
        '
        'frmAdmin
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(616, 296)
        Me.Controls.Add(Me.chkLaptop)
        Me.Controls.Add(Me.lblLaptop)
        Me.Controls.Add(Me.lblOfflineDepPath)
        Me.Controls.Add(Me.lblofflineDBPath)
        Me.Controls.Add(Me.txtLaptop_Local)
        Me.Controls.Add(Me.btnChangeLaptop_Local)
        Me.Controls.Add(Me.btnChange_Dep_Local)
        Me.Controls.Add(Me.txtLaptop_Dep_Local)
        Me.Controls.Add(Me.tsIniSettings)
        Me.Controls.Add(Me.lblBkpPath)
        Me.Controls.Add(Me.lblDepPath)
        Me.Controls.Add(Me.lblDBPath)
        Me.Controls.Add(Me.txtBkpPath)
        Me.Controls.Add(Me.txtDepPath)
        Me.Controls.Add(Me.txtDBPath)
        Me.Controls.Add(Me.btnVerifyDatabase)
        Me.Controls.Add(Me.btnChangeBkPath)
        Me.Controls.Add(Me.btnChangedepPath)
        Me.Controls.Add(Me.btnChangeDBPath)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAdmin"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "INI Settings"
        CType(Me.epAdmin, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tsIniSettings.ResumeLayout(False)
        Me.tsIniSettings.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnChangeDBPath As System.Windows.Forms.Button
    Friend WithEvents btnChangedepPath As System.Windows.Forms.Button
    Friend WithEvents btnChangeBkPath As System.Windows.Forms.Button
    Friend WithEvents btnVerifyDatabase As System.Windows.Forms.Button
    Friend WithEvents txtDBPath As System.Windows.Forms.TextBox
    Friend WithEvents txtDepPath As System.Windows.Forms.TextBox
    Friend WithEvents txtBkpPath As System.Windows.Forms.TextBox
    Friend WithEvents lblDBPath As System.Windows.Forms.Label
    Friend WithEvents lblDepPath As System.Windows.Forms.Label
    Friend WithEvents lblBkpPath As System.Windows.Forms.Label
    Friend WithEvents epAdmin As System.Windows.Forms.ErrorProvider
    Friend WithEvents tsIniSettings As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbNew As System.Windows.Forms.ToolStripButton
    Friend WithEvents tssNew As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents tssSave As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbDelete As System.Windows.Forms.ToolStripButton
    Friend WithEvents tssDelete As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbImport As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbExport As System.Windows.Forms.ToolStripButton
    Friend WithEvents tssImport As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tssExport As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ttIniSettings As System.Windows.Forms.ToolTip
    Friend WithEvents lblLaptop As System.Windows.Forms.Label
    Friend WithEvents lblOfflineDepPath As System.Windows.Forms.Label
    Friend WithEvents lblofflineDBPath As System.Windows.Forms.Label
    Friend WithEvents txtLaptop_Local As System.Windows.Forms.TextBox
    Friend WithEvents btnChangeLaptop_Local As System.Windows.Forms.Button
    Friend WithEvents btnChange_Dep_Local As System.Windows.Forms.Button
    Friend WithEvents txtLaptop_Dep_Local As System.Windows.Forms.TextBox
    Friend WithEvents chkLaptop As System.Windows.Forms.CheckBox
    Friend WithEvents temistonlinesetting As System.Windows.Forms.ToolStripSplitButton
    Friend WithEvents tsmistonline As System.Windows.Forms.ToolStripMenuItem
End Class
End Namespace
