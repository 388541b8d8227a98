Namespace Organizer
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSwitchCompany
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
        Me.tsSwitchCompany = New System.Windows.Forms.ToolStrip
        Me.tsbSave = New System.Windows.Forms.ToolStripButton
        Me.tssSave = New System.Windows.Forms.ToolStripSeparator
        Me.tsbClose = New System.Windows.Forms.ToolStripButton
        Me.epSwitchCompany = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.cboSwitchCompany = New System.Windows.Forms.ComboBox
        Me.lblSelectCompany = New System.Windows.Forms.Label
        Me.ttswitchcompany = New System.Windows.Forms.ToolTip(Me.components)
        Me.tsSwitchCompany.SuspendLayout()
        CType(Me.epSwitchCompany, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tsSwitchCompany
        '
        Me.tsSwitchCompany.BackColor = System.Drawing.Color.White
        Me.tsSwitchCompany.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tsSwitchCompany.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbSave, Me.tssSave, Me.tsbClose})
        Me.tsSwitchCompany.Location = New System.Drawing.Point(0, 0)
        Me.tsSwitchCompany.Name = "tsSwitchCompany"
        Me.tsSwitchCompany.Size = New System.Drawing.Size(330, 36)
        Me.tsSwitchCompany.TabIndex = 9
        Me.tsSwitchCompany.Text = "Parameter"
        '
        'tsbSave
        '
        Me.tsbSave.Image = My.Resources.Save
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
        Me.tssSave.Visible = False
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
        'epSwitchCompany
        '
        Me.epSwitchCompany.ContainerControl = Me
        '
        'cboSwitchCompany
        '
        Me.cboSwitchCompany.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSwitchCompany.ForeColor = System.Drawing.Color.Black
        Me.cboSwitchCompany.FormattingEnabled = True
        Me.cboSwitchCompany.Location = New System.Drawing.Point(116, 62)
        Me.cboSwitchCompany.Name = "cboSwitchCompany"
        Me.cboSwitchCompany.Size = New System.Drawing.Size(192, 21)
        Me.cboSwitchCompany.TabIndex = 1
        Me.ttswitchcompany.SetToolTip(Me.cboSwitchCompany, "Select company")
        '
        'lblSelectCompany
        '
        Me.lblSelectCompany.AutoSize = True
        Me.lblSelectCompany.BackColor = System.Drawing.Color.Transparent
        Me.lblSelectCompany.Location = New System.Drawing.Point(12, 65)
        Me.lblSelectCompany.Name = "lblSelectCompany"
        Me.lblSelectCompany.Size = New System.Drawing.Size(84, 13)
        Me.lblSelectCompany.TabIndex = 11
        Me.lblSelectCompany.Text = "Select Company"
        '
        'frmSwitchCompany
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(330, 110)
        Me.Controls.Add(Me.lblSelectCompany)
        Me.Controls.Add(Me.cboSwitchCompany)
        Me.Controls.Add(Me.tsSwitchCompany)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSwitchCompany"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Switch Company"
        Me.tsSwitchCompany.ResumeLayout(False)
        Me.tsSwitchCompany.PerformLayout()
        CType(Me.epSwitchCompany, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents tsSwitchCompany As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents tssSave As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents epSwitchCompany As System.Windows.Forms.ErrorProvider
    Friend WithEvents cboSwitchCompany As System.Windows.Forms.ComboBox
    Friend WithEvents lblSelectCompany As System.Windows.Forms.Label
    Friend WithEvents ttswitchcompany As System.Windows.Forms.ToolTip
End Class
End Namespace
