<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FRMFM4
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FRMFM4))
        Me.TMRCom = New System.Windows.Forms.Timer(Me.components)
        Me.CMDDA = New System.Windows.Forms.Button()
        Me.CMDKalib = New System.Windows.Forms.Button()
        Me.CMBMessFilter = New System.Windows.Forms.ComboBox()
        Me.CMBFilter = New System.Windows.Forms.ComboBox()
        Me.LBLVerbindung = New System.Windows.Forms.Label()
        Me.LBLMessung = New System.Windows.Forms.Label()
        Me.LBLEinstellungen = New System.Windows.Forms.Label()
        Me.CMDD = New System.Windows.Forms.Button()
        Me.CMDAA = New System.Windows.Forms.Button()
        Me.CMDA = New System.Windows.Forms.Button()
        Me.CMDTest = New System.Windows.Forms.Button()
        Me.CMDSpeichern = New System.Windows.Forms.Button()
        Me.CMBMesstyp = New System.Windows.Forms.ComboBox()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.CMDBeenden = New System.Windows.Forms.Button()
        Me.CMDHandbuch = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'TMRCom
        '
        Me.TMRCom.Interval = 2000
        '
        'CMDDA
        '
        Me.CMDDA.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.CMDDA.ForeColor = System.Drawing.Color.MidnightBlue
        Me.CMDDA.Image = CType(resources.GetObject("CMDDA.Image"), System.Drawing.Image)
        Me.CMDDA.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CMDDA.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CMDDA.Location = New System.Drawing.Point(4, 319)
        Me.CMDDA.Name = "CMDDA"
        Me.CMDDA.Size = New System.Drawing.Size(127, 55)
        Me.CMDDA.TabIndex = 7
        Me.CMDDA.Text = "Display"
        Me.CMDDA.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CMDDA.UseVisualStyleBackColor = True
        '
        'CMDKalib
        '
        Me.CMDKalib.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.CMDKalib.ForeColor = System.Drawing.Color.MidnightBlue
        Me.CMDKalib.Image = CType(resources.GetObject("CMDKalib.Image"), System.Drawing.Image)
        Me.CMDKalib.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CMDKalib.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CMDKalib.Location = New System.Drawing.Point(226, 96)
        Me.CMDKalib.Name = "CMDKalib"
        Me.CMDKalib.Size = New System.Drawing.Size(127, 28)
        Me.CMDKalib.TabIndex = 4
        Me.CMDKalib.Text = "KalibF."
        Me.CMDKalib.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CMDKalib.UseVisualStyleBackColor = True
        Me.CMDKalib.Visible = False
        '
        'CMBMessFilter
        '
        Me.CMBMessFilter.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CMBMessFilter.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.CMBMessFilter.ForeColor = System.Drawing.Color.DarkBlue
        Me.CMBMessFilter.FormattingEnabled = True
        Me.CMBMessFilter.Location = New System.Drawing.Point(5, 80)
        Me.CMBMessFilter.Name = "CMBMessFilter"
        Me.CMBMessFilter.Size = New System.Drawing.Size(125, 24)
        Me.CMBMessFilter.TabIndex = 2
        '
        'CMBFilter
        '
        Me.CMBFilter.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CMBFilter.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.CMBFilter.ForeColor = System.Drawing.Color.DarkBlue
        Me.CMBFilter.FormattingEnabled = True
        Me.CMBFilter.Location = New System.Drawing.Point(5, 52)
        Me.CMBFilter.Name = "CMBFilter"
        Me.CMBFilter.Size = New System.Drawing.Size(125, 24)
        Me.CMBFilter.TabIndex = 1
        '
        'LBLVerbindung
        '
        Me.LBLVerbindung.ForeColor = System.Drawing.Color.MidnightBlue
        Me.LBLVerbindung.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LBLVerbindung.Location = New System.Drawing.Point(1, 187)
        Me.LBLVerbindung.Name = "LBLVerbindung"
        Me.LBLVerbindung.Size = New System.Drawing.Size(130, 13)
        Me.LBLVerbindung.TabIndex = 56
        Me.LBLVerbindung.Text = "Verbindung"
        Me.LBLVerbindung.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LBLMessung
        '
        Me.LBLMessung.ForeColor = System.Drawing.Color.MidnightBlue
        Me.LBLMessung.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LBLMessung.Location = New System.Drawing.Point(1, 243)
        Me.LBLMessung.Name = "LBLMessung"
        Me.LBLMessung.Size = New System.Drawing.Size(130, 16)
        Me.LBLMessung.TabIndex = 57
        Me.LBLMessung.Text = "Messung"
        Me.LBLMessung.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LBLEinstellungen
        '
        Me.LBLEinstellungen.ForeColor = System.Drawing.Color.MidnightBlue
        Me.LBLEinstellungen.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LBLEinstellungen.Location = New System.Drawing.Point(5, 5)
        Me.LBLEinstellungen.Name = "LBLEinstellungen"
        Me.LBLEinstellungen.Size = New System.Drawing.Size(128, 14)
        Me.LBLEinstellungen.TabIndex = 58
        Me.LBLEinstellungen.Text = "Einstellungen"
        Me.LBLEinstellungen.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CMDD
        '
        Me.CMDD.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.CMDD.ForeColor = System.Drawing.Color.MidnightBlue
        Me.CMDD.Image = CType(resources.GetObject("CMDD.Image"), System.Drawing.Image)
        Me.CMDD.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CMDD.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CMDD.Location = New System.Drawing.Point(4, 261)
        Me.CMDD.Name = "CMDD"
        Me.CMDD.Size = New System.Drawing.Size(127, 55)
        Me.CMDD.TabIndex = 6
        Me.CMDD.Text = "Display"
        Me.CMDD.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CMDD.UseVisualStyleBackColor = True
        '
        'CMDAA
        '
        Me.CMDAA.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.CMDAA.ForeColor = System.Drawing.Color.MidnightBlue
        Me.CMDAA.Image = CType(resources.GetObject("CMDAA.Image"), System.Drawing.Image)
        Me.CMDAA.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CMDAA.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CMDAA.Location = New System.Drawing.Point(4, 434)
        Me.CMDAA.Name = "CMDAA"
        Me.CMDAA.Size = New System.Drawing.Size(127, 55)
        Me.CMDAA.TabIndex = 9
        Me.CMDAA.Text = "Laden"
        Me.CMDAA.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CMDAA.UseVisualStyleBackColor = True
        '
        'CMDA
        '
        Me.CMDA.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.CMDA.ForeColor = System.Drawing.Color.MidnightBlue
        Me.CMDA.Image = CType(resources.GetObject("CMDA.Image"), System.Drawing.Image)
        Me.CMDA.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CMDA.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CMDA.Location = New System.Drawing.Point(4, 377)
        Me.CMDA.Name = "CMDA"
        Me.CMDA.Size = New System.Drawing.Size(127, 55)
        Me.CMDA.TabIndex = 8
        Me.CMDA.Text = "Aufzeichnung"
        Me.CMDA.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CMDA.UseVisualStyleBackColor = True
        '
        'CMDTest
        '
        Me.CMDTest.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.CMDTest.ForeColor = System.Drawing.Color.MidnightBlue
        Me.CMDTest.Image = CType(resources.GetObject("CMDTest.Image"), System.Drawing.Image)
        Me.CMDTest.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CMDTest.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CMDTest.Location = New System.Drawing.Point(4, 201)
        Me.CMDTest.Name = "CMDTest"
        Me.CMDTest.Size = New System.Drawing.Size(127, 28)
        Me.CMDTest.TabIndex = 5
        Me.CMDTest.Text = "Testen"
        Me.CMDTest.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CMDTest.UseVisualStyleBackColor = True
        '
        'CMDSpeichern
        '
        Me.CMDSpeichern.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.CMDSpeichern.ForeColor = System.Drawing.Color.MidnightBlue
        Me.CMDSpeichern.Image = CType(resources.GetObject("CMDSpeichern.Image"), System.Drawing.Image)
        Me.CMDSpeichern.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CMDSpeichern.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CMDSpeichern.Location = New System.Drawing.Point(5, 114)
        Me.CMDSpeichern.Name = "CMDSpeichern"
        Me.CMDSpeichern.Size = New System.Drawing.Size(127, 28)
        Me.CMDSpeichern.TabIndex = 3
        Me.CMDSpeichern.Text = "Speichern"
        Me.CMDSpeichern.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CMDSpeichern.UseVisualStyleBackColor = True
        '
        'CMBMesstyp
        '
        Me.CMBMesstyp.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CMBMesstyp.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.CMBMesstyp.ForeColor = System.Drawing.Color.DarkBlue
        Me.CMBMesstyp.FormattingEnabled = True
        Me.CMBMesstyp.IntegralHeight = False
        Me.CMBMesstyp.Location = New System.Drawing.Point(5, 24)
        Me.CMBMesstyp.Name = "CMBMesstyp"
        Me.CMBMesstyp.Size = New System.Drawing.Size(125, 24)
        Me.CMBMesstyp.TabIndex = 0
        '
        'ComboBox1
        '
        Me.ComboBox1.BackColor = System.Drawing.SystemColors.ControlLight
        Me.ComboBox1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ComboBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.ComboBox1.ForeColor = System.Drawing.Color.DarkBlue
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Location = New System.Drawing.Point(226, 130)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(125, 24)
        Me.ComboBox1.TabIndex = 64
        Me.ComboBox1.Visible = False
        '
        'CMDBeenden
        '
        Me.CMDBeenden.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.CMDBeenden.ForeColor = System.Drawing.Color.MidnightBlue
        Me.CMDBeenden.Image = CType(resources.GetObject("CMDBeenden.Image"), System.Drawing.Image)
        Me.CMDBeenden.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CMDBeenden.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CMDBeenden.Location = New System.Drawing.Point(4, 575)
        Me.CMDBeenden.Name = "CMDBeenden"
        Me.CMDBeenden.Size = New System.Drawing.Size(128, 28)
        Me.CMDBeenden.TabIndex = 67
        Me.CMDBeenden.Text = "Beenden"
        Me.CMDBeenden.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CMDBeenden.UseVisualStyleBackColor = True
        '
        'CMDHandbuch
        '
        Me.CMDHandbuch.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.CMDHandbuch.ForeColor = System.Drawing.Color.MidnightBlue
        Me.CMDHandbuch.Image = CType(resources.GetObject("CMDHandbuch.Image"), System.Drawing.Image)
        Me.CMDHandbuch.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CMDHandbuch.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CMDHandbuch.Location = New System.Drawing.Point(227, 166)
        Me.CMDHandbuch.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.CMDHandbuch.Name = "CMDHandbuch"
        Me.CMDHandbuch.Size = New System.Drawing.Size(126, 28)
        Me.CMDHandbuch.TabIndex = 66
        Me.CMDHandbuch.Text = "Handbuch"
        Me.CMDHandbuch.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CMDHandbuch.UseCompatibleTextRendering = True
        Me.CMDHandbuch.UseVisualStyleBackColor = True
        Me.CMDHandbuch.Visible = False
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Button1.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button1.Location = New System.Drawing.Point(151, 342)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(127, 55)
        Me.Button1.TabIndex = 68
        Me.Button1.Text = "Raster"
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Button2.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Button2.Image = CType(resources.GetObject("Button2.Image"), System.Drawing.Image)
        Me.Button2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button2.Location = New System.Drawing.Point(151, 400)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(127, 55)
        Me.Button2.TabIndex = 69
        Me.Button2.Text = "Laden"
        Me.Button2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button2.UseVisualStyleBackColor = True
        '
        'FRMFM4
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ControlLight
        Me.ClientSize = New System.Drawing.Size(134, 605)
        Me.ControlBox = False
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.CMDBeenden)
        Me.Controls.Add(Me.CMDHandbuch)
        Me.Controls.Add(Me.ComboBox1)
        Me.Controls.Add(Me.CMDDA)
        Me.Controls.Add(Me.CMDKalib)
        Me.Controls.Add(Me.CMBMessFilter)
        Me.Controls.Add(Me.CMBFilter)
        Me.Controls.Add(Me.LBLVerbindung)
        Me.Controls.Add(Me.LBLMessung)
        Me.Controls.Add(Me.LBLEinstellungen)
        Me.Controls.Add(Me.CMDD)
        Me.Controls.Add(Me.CMDAA)
        Me.Controls.Add(Me.CMDA)
        Me.Controls.Add(Me.CMDTest)
        Me.Controls.Add(Me.CMDSpeichern)
        Me.Controls.Add(Me.CMBMesstyp)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "FRMFM4"
        Me.Text = "Aufgaben"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TMRCom As System.Windows.Forms.Timer
    Friend WithEvents CMDDA As System.Windows.Forms.Button
    Friend WithEvents CMDKalib As System.Windows.Forms.Button
    Friend WithEvents CMBMessFilter As System.Windows.Forms.ComboBox
    Friend WithEvents CMBFilter As System.Windows.Forms.ComboBox
    Friend WithEvents LBLVerbindung As System.Windows.Forms.Label
    Friend WithEvents LBLMessung As System.Windows.Forms.Label
    Friend WithEvents LBLEinstellungen As System.Windows.Forms.Label
    Friend WithEvents CMDD As System.Windows.Forms.Button
    Friend WithEvents CMDAA As System.Windows.Forms.Button
    Friend WithEvents CMDA As System.Windows.Forms.Button
    Friend WithEvents CMDTest As System.Windows.Forms.Button
    Friend WithEvents CMDSpeichern As System.Windows.Forms.Button
    Friend WithEvents CMBMesstyp As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents CMDBeenden As System.Windows.Forms.Button
    Friend WithEvents CMDHandbuch As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
End Class
