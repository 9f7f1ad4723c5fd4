<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Main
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Main))
        Me.O = New System.Windows.Forms.OpenFileDialog()
        Me.I = New System.Windows.Forms.Label()
        Me.P = New System.Windows.Forms.Panel()
        Me.lllPub = New System.Windows.Forms.LinkLabel()
        Me.llPub = New System.Windows.Forms.Label()
        Me.pbPub = New System.Windows.Forms.PictureBox()
        Me.De = New System.Windows.Forms.Panel()
        Me.lllDev = New System.Windows.Forms.LinkLabel()
        Me.llDev = New System.Windows.Forms.Label()
        Me.pbDev = New System.Windows.Forms.PictureBox()
        Me.SCSB = New System.Windows.Forms.Label()
        Me.ROEB = New System.Windows.Forms.Label()
        Me.CO = New System.Windows.Forms.Label()
        Me.COP = New System.Windows.Forms.PictureBox()
        Me.P.SuspendLayout()
        CType(Me.pbPub, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.De.SuspendLayout()
        CType(Me.pbDev, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.COP, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'O
        '
        Me.O.DefaultExt = "bmp"
        Me.O.Filter = "Bitmap|*.bmp"
        Me.O.Title = "Open new start orb bitmap:"
        '
        'I
        '
        Me.I.Font = New System.Drawing.Font("Segoe UI", 7.0!)
        Me.I.Location = New System.Drawing.Point(69, 123)
        Me.I.Name = "I"
        Me.I.Size = New System.Drawing.Size(302, 65)
        Me.I.TabIndex = 3
        Me.I.Text = resources.GetString("I.Text")
        Me.I.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'P
        '
        Me.P.Controls.Add(Me.lllPub)
        Me.P.Controls.Add(Me.llPub)
        Me.P.Controls.Add(Me.pbPub)
        Me.P.Location = New System.Drawing.Point(196, 200)
        Me.P.Name = "P"
        Me.P.Size = New System.Drawing.Size(171, 50)
        Me.P.TabIndex = 5
        '
        'lllPub
        '
        Me.lllPub.AutoSize = True
        Me.lllPub.Font = New System.Drawing.Font("Segoe Print", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lllPub.Location = New System.Drawing.Point(50, 28)
        Me.lllPub.Name = "lllPub"
        Me.lllPub.Size = New System.Drawing.Size(123, 19)
        Me.lllPub.TabIndex = 2
        Me.lllPub.TabStop = True
        Me.lllPub.Text = "harborlane.example"
        '
        'llPub
        '
        Me.llPub.AutoSize = True
        Me.llPub.Font = New System.Drawing.Font("Segoe Print", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.llPub.Location = New System.Drawing.Point(51, 3)
        Me.llPub.Name = "llPub"
        Me.llPub.Size = New System.Drawing.Size(120, 21)
        Me.llPub.TabIndex = 1
        Me.llPub.Text = "Harbor Lane Media"
        '
        'pbPub
        '
        Me.pbPub.Image = Global.W7SBC.My.Resources.Resources.PublisherIcon
        Me.pbPub.Location = New System.Drawing.Point(0, 0)
        Me.pbPub.Name = "pbPub"
        Me.pbPub.Size = New System.Drawing.Size(50, 50)
        Me.pbPub.TabIndex = 0
        Me.pbPub.TabStop = False
        '
        'De
        '
        Me.De.Controls.Add(Me.lllDev)
        Me.De.Controls.Add(Me.llDev)
        Me.De.Controls.Add(Me.pbDev)
        Me.De.Location = New System.Drawing.Point(12, 200)
        Me.De.Name = "De"
        Me.De.Size = New System.Drawing.Size(171, 50)
        Me.De.TabIndex = 4
        '
        'lllDev
        '
        Me.lllDev.AutoSize = True
        Me.lllDev.Font = New System.Drawing.Font("Segoe Print", 8.5!, System.Drawing.FontStyle.Bold)
        Me.lllDev.Location = New System.Drawing.Point(47, 27)
        Me.lllDev.Name = "lllDev"
        Me.lllDev.Size = New System.Drawing.Size(128, 21)
        Me.lllDev.TabIndex = 2
        Me.lllDev.TabStop = True
        Me.lllDev.Text = "alexsample.example"
        '
        'llDev
        '
        Me.llDev.AutoSize = True
        Me.llDev.Font = New System.Drawing.Font("Segoe Print", 9.5!, System.Drawing.FontStyle.Bold)
        Me.llDev.Location = New System.Drawing.Point(54, 3)
        Me.llDev.Name = "llDev"
        Me.llDev.Size = New System.Drawing.Size(111, 23)
        Me.llDev.TabIndex = 1
        Me.llDev.Text = "Alex Sample"
        '
        'pbDev
        '
        Me.pbDev.Image = Global.W7SBC.My.Resources.Resources.DeveloperIcon
        Me.pbDev.Location = New System.Drawing.Point(0, 0)
        Me.pbDev.Name = "pbDev"
        Me.pbDev.Size = New System.Drawing.Size(50, 50)
        Me.pbDev.TabIndex = 0
        Me.pbDev.TabStop = False
        '
        'SCSB
        '
        Me.SCSB.Font = New System.Drawing.Font("Segoe UI Semibold", 14.0!)
        Me.SCSB.Image = Global.W7SBC.My.Resources.Resources.OrbIconDefault
        Me.SCSB.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.SCSB.Location = New System.Drawing.Point(65, 19)
        Me.SCSB.Name = "SCSB"
        Me.SCSB.Size = New System.Drawing.Size(315, 54)
        Me.SCSB.TabIndex = 1
        Me.SCSB.Text = "Select && Change Start Button"
        Me.SCSB.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ROEB
        '
        Me.ROEB.Font = New System.Drawing.Font("Segoe UI Semibold", 12.75!)
        Me.ROEB.Image = Global.W7SBC.My.Resources.Resources.ExplorerIconDefault
        Me.ROEB.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ROEB.Location = New System.Drawing.Point(67, 68)
        Me.ROEB.Name = "ROEB"
        Me.ROEB.Size = New System.Drawing.Size(305, 54)
        Me.ROEB.TabIndex = 2
        Me.ROEB.Text = "Restore Original Explorer Backup"
        Me.ROEB.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CO
        '
        Me.CO.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!)
        Me.CO.Image = Global.W7SBC.My.Resources.Resources.SmallOrbIcon
        Me.CO.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CO.Location = New System.Drawing.Point(3, 3)
        Me.CO.Name = "CO"
        Me.CO.Size = New System.Drawing.Size(67, 20)
        Me.CO.TabIndex = 0
        Me.CO.Text = "Current"
        Me.CO.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'COP
        '
        Me.COP.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.COP.ErrorImage = Global.W7SBC.My.Resources.Resources.DeveloperIcon
        Me.COP.Image = Global.W7SBC.My.Resources.Resources.DeveloperIcon
        Me.COP.InitialImage = Global.W7SBC.My.Resources.Resources.DeveloperIcon
        Me.COP.Location = New System.Drawing.Point(7, 26)
        Me.COP.Name = "COP"
        Me.COP.Size = New System.Drawing.Size(54, 162)
        Me.COP.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.COP.TabIndex = 19
        Me.COP.TabStop = False
        '
        'Main
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 17.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(379, 262)
        Me.Controls.Add(Me.SCSB)
        Me.Controls.Add(Me.P)
        Me.Controls.Add(Me.De)
        Me.Controls.Add(Me.I)
        Me.Controls.Add(Me.ROEB)
        Me.Controls.Add(Me.CO)
        Me.Controls.Add(Me.COP)
        Me.Font = New System.Drawing.Font("Segoe UI Semibold", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Main"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Windows 7 Start Button Changer v2.6"
        Me.TopMost = True
        Me.P.ResumeLayout(False)
        Me.P.PerformLayout()
        CType(Me.pbPub, System.ComponentModel.ISupportInitialize).EndInit()
        Me.De.ResumeLayout(False)
        Me.De.PerformLayout()
        CType(Me.pbDev, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.COP, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents O As System.Windows.Forms.OpenFileDialog
    Friend WithEvents COP As System.Windows.Forms.PictureBox
    Friend WithEvents CO As System.Windows.Forms.Label
    Friend WithEvents SCSB As System.Windows.Forms.Label
    Friend WithEvents ROEB As System.Windows.Forms.Label
    Friend WithEvents I As System.Windows.Forms.Label
    Friend WithEvents P As System.Windows.Forms.Panel
    Friend WithEvents lllPub As System.Windows.Forms.LinkLabel
    Friend WithEvents llPub As System.Windows.Forms.Label
    Friend WithEvents pbPub As System.Windows.Forms.PictureBox
    Friend WithEvents De As System.Windows.Forms.Panel
    Friend WithEvents lllDev As System.Windows.Forms.LinkLabel
    Friend WithEvents llDev As System.Windows.Forms.Label
    Friend WithEvents pbDev As System.Windows.Forms.PictureBox

End Class
