Namespace Organizer
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSplash
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSplash))
        Me.btnIagree = New System.Windows.Forms.Button()
        Me.lblwarning = New System.Windows.Forms.Label()
        Me.picExit = New System.Windows.Forms.PictureBox()
        Me.picIagree = New System.Windows.Forms.PictureBox()
        Me.picREgister = New System.Windows.Forms.PictureBox()
        Me.lblTrial = New System.Windows.Forms.Label()
        Me.llspinso = New System.Windows.Forms.LinkLabel()
        Me.lblsoftware = New System.Windows.Forms.Label()
        Me.picspinso = New System.Windows.Forms.PictureBox()
        Me.Picorganizer = New System.Windows.Forms.PictureBox()
        Me.ttsplash = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnvideo = New System.Windows.Forms.Button()
        Me.btnIAgreeNew = New System.Windows.Forms.Button()
        CType(Me.picExit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picIagree, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picREgister, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picspinso, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Picorganizer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnIagree
        '
        Me.btnIagree.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnIagree.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnIagree.ForeColor = System.Drawing.Color.Maroon
        Me.btnIagree.Location = New System.Drawing.Point(480, 296)
        Me.btnIagree.Name = "btnIagree"
        Me.btnIagree.Size = New System.Drawing.Size(75, 23)
        Me.btnIagree.TabIndex = 0
        Me.btnIagree.Text = "I Agree"
        Me.btnIagree.UseVisualStyleBackColor = True
        Me.btnIagree.Visible = False
        '
        'lblwarning
        '
        Me.lblwarning.BackColor = System.Drawing.Color.Transparent
        Me.lblwarning.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblwarning.ForeColor = System.Drawing.Color.Black
        Me.lblwarning.Location = New System.Drawing.Point(28, 86)
        Me.lblwarning.Name = "lblwarning"
        Me.lblwarning.Size = New System.Drawing.Size(459, 141)
        Me.lblwarning.TabIndex = 16
        Me.lblwarning.Text = resources.GetString("lblwarning.Text")
        '
        'picExit
        '
        Me.picExit.BackColor = System.Drawing.Color.Transparent
        Me.picExit.Location = New System.Drawing.Point(484, 14)
        Me.picExit.Name = "picExit"
        Me.picExit.Size = New System.Drawing.Size(23, 22)
        Me.picExit.TabIndex = 17
        Me.picExit.TabStop = False
        Me.ttsplash.SetToolTip(Me.picExit, "Close")
        '
        'picIagree
        '
        Me.picIagree.BackColor = System.Drawing.Color.White
        Me.picIagree.Location = New System.Drawing.Point(362, 140)
        Me.picIagree.Name = "picIagree"
        Me.picIagree.Size = New System.Drawing.Size(89, 28)
        Me.picIagree.TabIndex = 18
        Me.picIagree.TabStop = False
        Me.ttsplash.SetToolTip(Me.picIagree, "Click I agree")
        Me.picIagree.Visible = False
        '
        'picREgister
        '
        Me.picREgister.BackColor = System.Drawing.Color.Transparent
        Me.picREgister.Location = New System.Drawing.Point(245, 55)
        Me.picREgister.Name = "picREgister"
        Me.picREgister.Size = New System.Drawing.Size(124, 28)
        Me.picREgister.TabIndex = 21
        Me.picREgister.TabStop = False
        Me.picREgister.Visible = False
        '
        'lblTrial
        '
        Me.lblTrial.BackColor = System.Drawing.Color.Transparent
        Me.lblTrial.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTrial.ForeColor = System.Drawing.Color.Black
        Me.lblTrial.Location = New System.Drawing.Point(28, 60)
        Me.lblTrial.Name = "lblTrial"
        Me.lblTrial.Size = New System.Drawing.Size(195, 14)
        Me.lblTrial.TabIndex = 33
        Me.lblTrial.Text = "Trial Version"
        '
        'llspinso
        '
        Me.llspinso.AutoSize = True
        Me.llspinso.BackColor = System.Drawing.Color.Transparent
        Me.llspinso.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.llspinso.ForeColor = System.Drawing.Color.DarkRed
        Me.llspinso.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.llspinso.LinkColor = System.Drawing.Color.Maroon
        Me.llspinso.Location = New System.Drawing.Point(212, 15)
        Me.llspinso.Name = "llspinso"
        Me.llspinso.Size = New System.Drawing.Size(102, 13)
        Me.llspinso.TabIndex = 34
        Me.llspinso.TabStop = True
        Me.llspinso.Text = "www.galbetia.example"
        Me.llspinso.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.llspinso.Visible = False
        '
        'lblsoftware
        '
        Me.lblsoftware.BackColor = System.Drawing.Color.Transparent
        Me.lblsoftware.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblsoftware.ForeColor = System.Drawing.Color.Gray
        Me.lblsoftware.Location = New System.Drawing.Point(212, 28)
        Me.lblsoftware.Name = "lblsoftware"
        Me.lblsoftware.Size = New System.Drawing.Size(170, 15)
        Me.lblsoftware.TabIndex = 35
        Me.lblsoftware.Text = "a software product company"
        Me.lblsoftware.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblsoftware.Visible = False
        '
        'picspinso
        '
        Me.picspinso.BackColor = System.Drawing.Color.Transparent
        Me.picspinso.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picspinso.Location = New System.Drawing.Point(402, 15)
        Me.picspinso.Name = "picspinso"
        Me.picspinso.Size = New System.Drawing.Size(78, 23)
        Me.picspinso.TabIndex = 36
        Me.picspinso.TabStop = False
        Me.ttsplash.SetToolTip(Me.picspinso, "Visit Galbetia.example")
        '
        'Picorganizer
        '
        Me.Picorganizer.BackColor = System.Drawing.Color.Transparent
        Me.Picorganizer.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Picorganizer.Location = New System.Drawing.Point(12, 15)
        Me.Picorganizer.Name = "Picorganizer"
        Me.Picorganizer.Size = New System.Drawing.Size(180, 30)
        Me.Picorganizer.TabIndex = 43
        Me.Picorganizer.TabStop = False
        Me.ttsplash.SetToolTip(Me.Picorganizer, "Visit Organizer page")
        '
        'btnvideo
        '
        Me.btnvideo.BackColor = System.Drawing.Color.DodgerBlue
        Me.btnvideo.FlatAppearance.BorderColor = System.Drawing.Color.DodgerBlue
        Me.btnvideo.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnvideo.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnvideo.ForeColor = System.Drawing.Color.White
        Me.btnvideo.Location = New System.Drawing.Point(31, 234)
        Me.btnvideo.Name = "btnvideo"
        Me.btnvideo.Size = New System.Drawing.Size(107, 28)
        Me.btnvideo.TabIndex = 0
        Me.btnvideo.Text = "Watch video"
        Me.btnvideo.UseVisualStyleBackColor = False
        '
        'btnIAgreeNew
        '
        Me.btnIAgreeNew.BackColor = System.Drawing.Color.FromArgb(CType(CType(145, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnIAgreeNew.FlatAppearance.BorderColor = System.Drawing.Color.DodgerBlue
        Me.btnIAgreeNew.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnIAgreeNew.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnIAgreeNew.ForeColor = System.Drawing.Color.White
        Me.btnIAgreeNew.Location = New System.Drawing.Point(414, 234)
        Me.btnIAgreeNew.Name = "btnIAgreeNew"
        Me.btnIAgreeNew.Size = New System.Drawing.Size(75, 28)
        Me.btnIAgreeNew.TabIndex = 1
        Me.btnIAgreeNew.Text = "I Agree"
        Me.btnIAgreeNew.UseVisualStyleBackColor = False
        '
        'frmSplash
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.BackgroundImage = My.Resources.Resources.splash
        Me.ClientSize = New System.Drawing.Size(515, 286)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnIAgreeNew)
        Me.Controls.Add(Me.btnvideo)
        Me.Controls.Add(Me.Picorganizer)
        Me.Controls.Add(Me.picspinso)
        Me.Controls.Add(Me.llspinso)
        Me.Controls.Add(Me.lblsoftware)
        Me.Controls.Add(Me.lblTrial)
        Me.Controls.Add(Me.picREgister)
        Me.Controls.Add(Me.picIagree)
        Me.Controls.Add(Me.picExit)
        Me.Controls.Add(Me.btnIagree)
        Me.Controls.Add(Me.lblwarning)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmSplash"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        CType(Me.picExit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picIagree, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picREgister, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picspinso, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Picorganizer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnIagree As System.Windows.Forms.Button
    Friend WithEvents lblwarning As System.Windows.Forms.Label
    Friend WithEvents picExit As System.Windows.Forms.PictureBox
    Friend WithEvents picIagree As System.Windows.Forms.PictureBox
    Friend WithEvents picREgister As System.Windows.Forms.PictureBox
    Friend WithEvents lblTrial As System.Windows.Forms.Label
    Friend WithEvents llspinso As System.Windows.Forms.LinkLabel
    Friend WithEvents lblsoftware As System.Windows.Forms.Label
    Friend WithEvents picspinso As System.Windows.Forms.PictureBox
    Friend WithEvents Picorganizer As System.Windows.Forms.PictureBox
    Friend WithEvents ttsplash As System.Windows.Forms.ToolTip
    Friend WithEvents btnvideo As System.Windows.Forms.Button
    Friend WithEvents btnIAgreeNew As System.Windows.Forms.Button
End Class
End Namespace
