Namespace Organizer
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSwitchYear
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
        Me.epSwitchYear = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.tsSwitchYear = New System.Windows.Forms.ToolStrip
        Me.tsbSave = New System.Windows.Forms.ToolStripButton
        Me.tssSave = New System.Windows.Forms.ToolStripSeparator
        Me.tsbClose = New System.Windows.Forms.ToolStripButton
        Me.lblSelectYear = New System.Windows.Forms.Label
        Me.cboSwitchYear = New System.Windows.Forms.ComboBox
        Me.ttswitchyear = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.epSwitchYear, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tsSwitchYear.SuspendLayout()
        Me.SuspendLayout()
        '
        'epSwitchYear
        '
        Me.epSwitchYear.ContainerControl = Me
        '
        'tsSwitchYear
        '
        Me.tsSwitchYear.BackColor = System.Drawing.Color.White
        Me.tsSwitchYear.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tsSwitchYear.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbSave, Me.tssSave, Me.tsbClose})
        Me.tsSwitchYear.Location = New System.Drawing.Point(0, 0)
        Me.tsSwitchYear.Name = "tsSwitchYear"
        Me.tsSwitchYear.Size = New System.Drawing.Size(330, 36)
        Me.tsSwitchYear.TabIndex = 10
        Me.tsSwitchYear.Text = "Parameter"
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
        Me.tssSave.Visible = False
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
        'lblSelectYear
        '
        Me.lblSelectYear.AutoSize = True
        Me.lblSelectYear.BackColor = System.Drawing.Color.Transparent
        Me.lblSelectYear.Location = New System.Drawing.Point(12, 65)
        Me.lblSelectYear.Name = "lblSelectYear"
        Me.lblSelectYear.Size = New System.Drawing.Size(61, 13)
        Me.lblSelectYear.TabIndex = 13
        Me.lblSelectYear.Text = "Select Year"
        '
        'cboSwitchYear
        '
        Me.cboSwitchYear.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSwitchYear.ForeColor = System.Drawing.Color.Black
        Me.cboSwitchYear.FormattingEnabled = True
        Me.cboSwitchYear.Location = New System.Drawing.Point(116, 62)
        Me.cboSwitchYear.Name = "cboSwitchYear"
        Me.cboSwitchYear.Size = New System.Drawing.Size(192, 21)
        Me.cboSwitchYear.TabIndex = 1
        Me.ttswitchyear.SetToolTip(Me.cboSwitchYear, "select year")
        '
        'frmSwitchYear
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(330, 110)
        Me.Controls.Add(Me.lblSelectYear)
        Me.Controls.Add(Me.cboSwitchYear)
        Me.Controls.Add(Me.tsSwitchYear)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSwitchYear"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Switch Year"
        CType(Me.epSwitchYear, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tsSwitchYear.ResumeLayout(False)
        Me.tsSwitchYear.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents epSwitchYear As System.Windows.Forms.ErrorProvider
    Friend WithEvents tsSwitchYear As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents tssSave As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents lblSelectYear As System.Windows.Forms.Label
    Friend WithEvents cboSwitchYear As System.Windows.Forms.ComboBox
    Friend WithEvents ttswitchyear As System.Windows.Forms.ToolTip
End Class
End Namespace
