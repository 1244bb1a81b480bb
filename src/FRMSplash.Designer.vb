<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FRMSplash
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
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

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FRMSplash))
        Me.CMDSpracheDE = New System.Windows.Forms.Button()
        Me.CMDSpracheUK = New System.Windows.Forms.Button()
        Me.CMDSpracheFR = New System.Windows.Forms.Button()
        Me.CMDSpracheSP = New System.Windows.Forms.Button()
        Me.LSTPfade = New System.Windows.Forms.ListBox()
        Me.LBLF = New System.Windows.Forms.Label()
        Me.LBLLizensiertFür = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.SerialPort1 = New System.IO.Ports.SerialPort(Me.components)
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.CMDSpracheIT = New System.Windows.Forms.Button()
        Me.LBLVolID = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.LBLVol = New System.Windows.Forms.Label()
        Me.LBLCopyright = New VELVOVIO.TransparentLabel()
        Me.LBLVersion = New VELVOVIO.TransparentLabel()
        Me.TransparentLabel1 = New VELVOVIO.TransparentLabel()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'CMDSpracheDE
        '
        Me.CMDSpracheDE.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CMDSpracheDE.Enabled = False
        Me.CMDSpracheDE.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.CMDSpracheDE.FlatAppearance.BorderSize = 0
        Me.CMDSpracheDE.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.CMDSpracheDE.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.CMDSpracheDE.ForeColor = System.Drawing.Color.MidnightBlue
        Me.CMDSpracheDE.Image = CType(resources.GetObject("CMDSpracheDE.Image"), System.Drawing.Image)
        Me.CMDSpracheDE.Location = New System.Drawing.Point(484, 7)
        Me.CMDSpracheDE.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.CMDSpracheDE.Name = "CMDSpracheDE"
        Me.CMDSpracheDE.Size = New System.Drawing.Size(104, 66)
        Me.CMDSpracheDE.TabIndex = 0
        Me.CMDSpracheDE.Text = ">>"
        Me.CMDSpracheDE.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CMDSpracheDE.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.CMDSpracheDE.UseVisualStyleBackColor = True
        '
        'CMDSpracheUK
        '
        Me.CMDSpracheUK.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CMDSpracheUK.Enabled = False
        Me.CMDSpracheUK.FlatAppearance.BorderColor = System.Drawing.Color.SkyBlue
        Me.CMDSpracheUK.ForeColor = System.Drawing.Color.MidnightBlue
        Me.CMDSpracheUK.Image = CType(resources.GetObject("CMDSpracheUK.Image"), System.Drawing.Image)
        Me.CMDSpracheUK.Location = New System.Drawing.Point(484, 76)
        Me.CMDSpracheUK.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.CMDSpracheUK.Name = "CMDSpracheUK"
        Me.CMDSpracheUK.Size = New System.Drawing.Size(104, 66)
        Me.CMDSpracheUK.TabIndex = 1
        Me.CMDSpracheUK.Text = ">>"
        Me.CMDSpracheUK.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CMDSpracheUK.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.CMDSpracheUK.UseVisualStyleBackColor = True
        '
        'CMDSpracheFR
        '
        Me.CMDSpracheFR.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CMDSpracheFR.Enabled = False
        Me.CMDSpracheFR.FlatAppearance.BorderColor = System.Drawing.Color.SkyBlue
        Me.CMDSpracheFR.ForeColor = System.Drawing.Color.MidnightBlue
        Me.CMDSpracheFR.Image = CType(resources.GetObject("CMDSpracheFR.Image"), System.Drawing.Image)
        Me.CMDSpracheFR.Location = New System.Drawing.Point(484, 145)
        Me.CMDSpracheFR.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.CMDSpracheFR.Name = "CMDSpracheFR"
        Me.CMDSpracheFR.Size = New System.Drawing.Size(104, 66)
        Me.CMDSpracheFR.TabIndex = 2
        Me.CMDSpracheFR.Text = ">>"
        Me.CMDSpracheFR.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CMDSpracheFR.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.CMDSpracheFR.UseVisualStyleBackColor = True
        '
        'CMDSpracheSP
        '
        Me.CMDSpracheSP.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CMDSpracheSP.Enabled = False
        Me.CMDSpracheSP.FlatAppearance.BorderColor = System.Drawing.Color.SkyBlue
        Me.CMDSpracheSP.ForeColor = System.Drawing.Color.MidnightBlue
        Me.CMDSpracheSP.Image = CType(resources.GetObject("CMDSpracheSP.Image"), System.Drawing.Image)
        Me.CMDSpracheSP.Location = New System.Drawing.Point(484, 214)
        Me.CMDSpracheSP.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.CMDSpracheSP.Name = "CMDSpracheSP"
        Me.CMDSpracheSP.Size = New System.Drawing.Size(104, 66)
        Me.CMDSpracheSP.TabIndex = 3
        Me.CMDSpracheSP.Text = ">>"
        Me.CMDSpracheSP.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CMDSpracheSP.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.CMDSpracheSP.UseVisualStyleBackColor = True
        '
        'LSTPfade
        '
        Me.LSTPfade.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LSTPfade.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LSTPfade.FormattingEnabled = True
        Me.LSTPfade.ItemHeight = 16
        Me.LSTPfade.Location = New System.Drawing.Point(12, 361)
        Me.LSTPfade.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.LSTPfade.Name = "LSTPfade"
        Me.LSTPfade.Size = New System.Drawing.Size(576, 48)
        Me.LSTPfade.TabIndex = 1
        '
        'LBLF
        '
        Me.LBLF.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBLF.ForeColor = System.Drawing.Color.MidnightBlue
        Me.LBLF.Location = New System.Drawing.Point(351, 303)
        Me.LBLF.Name = "LBLF"
        Me.LBLF.Size = New System.Drawing.Size(209, 22)
        Me.LBLF.TabIndex = 3
        Me.LBLF.Text = "Lizensiert für"
        '
        'LBLLizensiertFür
        '
        Me.LBLLizensiertFür.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBLLizensiertFür.ForeColor = System.Drawing.Color.MidnightBlue
        Me.LBLLizensiertFür.Location = New System.Drawing.Point(351, 327)
        Me.LBLLizensiertFür.Name = "LBLLizensiertFür"
        Me.LBLLizensiertFür.Size = New System.Drawing.Size(209, 27)
        Me.LBLLizensiertFür.TabIndex = 3
        Me.LBLLizensiertFür.Text = "######"
        '
        'Timer1
        '
        '
        'SerialPort1
        '
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(16, 134)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(132, 21)
        Me.Label1.TabIndex = 15
        Me.Label1.Text = "Windows 11 25H2"
        Me.Label1.UseCompatibleTextRendering = True
        '
        'CMDSpracheIT
        '
        Me.CMDSpracheIT.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CMDSpracheIT.Enabled = False
        Me.CMDSpracheIT.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.CMDSpracheIT.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.CMDSpracheIT.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.CMDSpracheIT.ForeColor = System.Drawing.Color.MidnightBlue
        Me.CMDSpracheIT.Image = CType(resources.GetObject("CMDSpracheIT.Image"), System.Drawing.Image)
        Me.CMDSpracheIT.Location = New System.Drawing.Point(484, 283)
        Me.CMDSpracheIT.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.CMDSpracheIT.Name = "CMDSpracheIT"
        Me.CMDSpracheIT.Size = New System.Drawing.Size(104, 66)
        Me.CMDSpracheIT.TabIndex = 4
        Me.CMDSpracheIT.Text = ">>"
        Me.CMDSpracheIT.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.CMDSpracheIT.UseVisualStyleBackColor = True
        '
        'LBLVolID
        '
        Me.LBLVolID.AutoSize = True
        Me.LBLVolID.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBLVolID.ForeColor = System.Drawing.Color.MidnightBlue
        Me.LBLVolID.Location = New System.Drawing.Point(71, 334)
        Me.LBLVolID.Name = "LBLVolID"
        Me.LBLVolID.Size = New System.Drawing.Size(0, 20)
        Me.LBLVolID.TabIndex = 20
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label2.Location = New System.Drawing.Point(271, 199)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(0, 20)
        Me.Label2.TabIndex = 21
        '
        'LBLVol
        '
        Me.LBLVol.AutoSize = True
        Me.LBLVol.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBLVol.ForeColor = System.Drawing.Color.MidnightBlue
        Me.LBLVol.Location = New System.Drawing.Point(148, 334)
        Me.LBLVol.Name = "LBLVol"
        Me.LBLVol.Size = New System.Drawing.Size(0, 20)
        Me.LBLVol.TabIndex = 22
        '
        'LBLCopyright
        '
        Me.LBLCopyright.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBLCopyright.ForeColor = System.Drawing.Color.MidnightBlue
        Me.LBLCopyright.Location = New System.Drawing.Point(13, 330)
        Me.LBLCopyright.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.LBLCopyright.Name = "LBLCopyright"
        Me.LBLCopyright.Size = New System.Drawing.Size(237, 28)
        Me.LBLCopyright.TabIndex = 18
        Me.LBLCopyright.Text = "Copyright"
        '
        'LBLVersion
        '
        Me.LBLVersion.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBLVersion.ForeColor = System.Drawing.Color.MidnightBlue
        Me.LBLVersion.Location = New System.Drawing.Point(17, 107)
        Me.LBLVersion.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.LBLVersion.Name = "LBLVersion"
        Me.LBLVersion.Size = New System.Drawing.Size(237, 25)
        Me.LBLVersion.TabIndex = 18
        Me.LBLVersion.Text = "V"
        '
        'TransparentLabel1
        '
        Me.TransparentLabel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TransparentLabel1.ForeColor = System.Drawing.Color.MidnightBlue
        Me.TransparentLabel1.Location = New System.Drawing.Point(152, 197)
        Me.TransparentLabel1.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.TransparentLabel1.Name = "TransparentLabel1"
        Me.TransparentLabel1.Size = New System.Drawing.Size(237, 25)
        Me.TransparentLabel1.TabIndex = 23
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(9, -9)
        Me.PictureBox2.Margin = New System.Windows.Forms.Padding(4)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(387, 358)
        Me.PictureBox2.TabIndex = 24
        Me.PictureBox2.TabStop = False
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(16, 155)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(95, 21)
        Me.Label3.TabIndex = 25
        Me.Label3.Text = ".net 4.7.2"
        Me.Label3.UseCompatibleTextRendering = True
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(371, 10)
        Me.PictureBox1.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(104, 106)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 26
        Me.PictureBox1.TabStop = False
        '
        'FRMSplash
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(595, 418)
        Me.ControlBox = False
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.LBLVersion)
        Me.Controls.Add(Me.TransparentLabel1)
        Me.Controls.Add(Me.LBLVol)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.LBLVolID)
        Me.Controls.Add(Me.LBLCopyright)
        Me.Controls.Add(Me.CMDSpracheIT)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.LBLLizensiertFür)
        Me.Controls.Add(Me.LBLF)
        Me.Controls.Add(Me.LSTPfade)
        Me.Controls.Add(Me.CMDSpracheSP)
        Me.Controls.Add(Me.CMDSpracheFR)
        Me.Controls.Add(Me.CMDSpracheUK)
        Me.Controls.Add(Me.CMDSpracheDE)
        Me.Controls.Add(Me.PictureBox2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Name = "FRMSplash"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents CMDSpracheDE As Button
    Friend WithEvents CMDSpracheUK As Button
    Friend WithEvents CMDSpracheFR As Button
    Friend WithEvents CMDSpracheSP As Button
    Friend WithEvents LSTPfade As ListBox
    Friend WithEvents LBLF As Label
    Friend WithEvents LBLLizensiertFür As Label
    Friend WithEvents Timer1 As Timer
    Friend WithEvents SerialPort1 As System.IO.Ports.SerialPort
    Friend WithEvents SaveFileDialog1 As SaveFileDialog
    Friend WithEvents Label1 As Label
    Friend WithEvents CMDSpracheIT As Button
    Friend WithEvents LBLVersion As TransparentLabel
    Friend WithEvents LBLCopyright As TransparentLabel
    Friend WithEvents LBLVolID As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents LBLVol As Label
    Friend WithEvents TransparentLabel1 As TransparentLabel
    Friend WithEvents PictureBox2 As PictureBox
    Friend WithEvents Label3 As Label
    Friend WithEvents PictureBox1 As PictureBox
End Class
