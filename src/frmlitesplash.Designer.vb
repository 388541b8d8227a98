Namespace Organizer
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmlitesplash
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmlitesplash))
        Me.lblwarning = New System.Windows.Forms.Label()
        Me.lblTrial = New System.Windows.Forms.Label()
        Me.Btniagree = New System.Windows.Forms.Button()
        Me.picOrganizer = New System.Windows.Forms.PictureBox()
        Me.picspinso = New System.Windows.Forms.PictureBox()
        Me.picExit = New System.Windows.Forms.PictureBox()
        Me.piciagree = New System.Windows.Forms.PictureBox()
        Me.btnvideo = New System.Windows.Forms.Button()
        CType(Me.picOrganizer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picspinso, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picExit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.piciagree, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblwarning
        '
        Me.lblwarning.BackColor = System.Drawing.Color.Transparent
        Me.lblwarning.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblwarning.ForeColor = System.Drawing.Color.Black
        Me.lblwarning.Location = New System.Drawing.Point(14, 71)
        Me.lblwarning.Name = "lblwarning"
        Me.lblwarning.Size = New System.Drawing.Size(479, 145)
        Me.lblwarning.TabIndex = 35
        Me.lblwarning.Text = resources.GetString("lblwarning.Text")
        '
        'lblTrial
        '
        Me.lblTrial.BackColor = System.Drawing.Color.Transparent
        Me.lblTrial.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTrial.ForeColor = System.Drawing.Color.Maroon
        Me.lblTrial.Location = New System.Drawing.Point(24, 53)
        Me.lblTrial.Name = "lblTrial"
        Me.lblTrial.Size = New System.Drawing.Size(353, 18)
        Me.lblTrial.TabIndex = 34
        Me.lblTrial.Text = "Organizer 2012 Lite Edition – Free Sarvice CRM"
        Me.lblTrial.Visible = False
        '
        'Btniagree
        '
        Me.Btniagree.Location = New System.Drawing.Point(532, 266)
        Me.Btniagree.Name = "Btniagree"
        Me.Btniagree.Size = New System.Drawing.Size(75, 23)
        Me.Btniagree.TabIndex = 36
        Me.Btniagree.Text = "I Agree"
        Me.Btniagree.UseVisualStyleBackColor = True
        '
        'picOrganizer
        '
        Me.picOrganizer.BackColor = System.Drawing.Color.Transparent
        Me.picOrganizer.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picOrganizer.Location = New System.Drawing.Point(15, 12)
        Me.picOrganizer.Name = "picOrganizer"
        Me.picOrganizer.Size = New System.Drawing.Size(210, 32)
        Me.picOrganizer.TabIndex = 40
        Me.picOrganizer.TabStop = False
        '
        'picspinso
        '
        Me.picspinso.BackColor = System.Drawing.Color.Transparent
        Me.picspinso.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picspinso.Location = New System.Drawing.Point(401, 12)
        Me.picspinso.Name = "picspinso"
        Me.picspinso.Size = New System.Drawing.Size(80, 24)
        Me.picspinso.TabIndex = 39
        Me.picspinso.TabStop = False
        '
        'picExit
        '
        Me.picExit.BackColor = System.Drawing.Color.Transparent
        Me.picExit.Location = New System.Drawing.Point(485, 13)
        Me.picExit.Name = "picExit"
        Me.picExit.Size = New System.Drawing.Size(21, 23)
        Me.picExit.TabIndex = 38
        Me.picExit.TabStop = False
        '
        'piciagree
        '
        Me.piciagree.BackColor = System.Drawing.Color.Transparent
        Me.piciagree.Location = New System.Drawing.Point(412, 233)
        Me.piciagree.Name = "piciagree"
        Me.piciagree.Size = New System.Drawing.Size(78, 29)
        Me.piciagree.TabIndex = 37
        Me.piciagree.TabStop = False
        '
        'btnvideo
        '
        Me.btnvideo.BackColor = System.Drawing.Color.DodgerBlue
        Me.btnvideo.FlatAppearance.BorderColor = System.Drawing.Color.DodgerBlue
        Me.btnvideo.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnvideo.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnvideo.ForeColor = System.Drawing.Color.White
        Me.btnvideo.Location = New System.Drawing.Point(17, 234)
        Me.btnvideo.Name = "btnvideo"
        Me.btnvideo.Size = New System.Drawing.Size(107, 28)
        Me.btnvideo.TabIndex = 42
        Me.btnvideo.Text = "Watch video"
        Me.btnvideo.UseVisualStyleBackColor = False
        '
        'frmlitesplash
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.BackgroundImage = My.Resources.Resources.iagree
        Me.ClientSize = New System.Drawing.Size(514, 288)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnvideo)
        Me.Controls.Add(Me.picOrganizer)
        Me.Controls.Add(Me.picspinso)
        Me.Controls.Add(Me.picExit)
        Me.Controls.Add(Me.piciagree)
        Me.Controls.Add(Me.Btniagree)
        Me.Controls.Add(Me.lblwarning)
        Me.Controls.Add(Me.lblTrial)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmlitesplash"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Organizer Lite"
        CType(Me.picOrganizer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picspinso, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picExit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.piciagree, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblwarning As System.Windows.Forms.Label
    Friend WithEvents lblTrial As System.Windows.Forms.Label
    Friend WithEvents Btniagree As System.Windows.Forms.Button
    Friend WithEvents picOrganizer As System.Windows.Forms.PictureBox
    Friend WithEvents picspinso As System.Windows.Forms.PictureBox
    Friend WithEvents picExit As System.Windows.Forms.PictureBox
    Friend WithEvents piciagree As System.Windows.Forms.PictureBox
    Friend WithEvents btnvideo As System.Windows.Forms.Button
End Class
End Namespace
