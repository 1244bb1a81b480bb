<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FRMFM4_DA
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FRMFM4_DA))
        Me.CMDWechsel = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.LBLEnde = New System.Windows.Forms.Label()
        Me.LBLBeginn = New System.Windows.Forms.Label()
        Me.LBLAmCol = New System.Windows.Forms.Label()
        Me.PicSkalaL = New System.Windows.Forms.PictureBox()
        Me.PicSkalaR = New System.Windows.Forms.PictureBox()
        Me.LBLTitelmMaxA = New System.Windows.Forms.Label()
        Me.LBLWertmCol = New System.Windows.Forms.Label()
        Me.LBLWmMaxA = New System.Windows.Forms.Label()
        Me.LBLWm = New System.Windows.Forms.Label()
        Me.RichTextBox1 = New System.Windows.Forms.RichTextBox()
        Me.LBLStatus2 = New System.Windows.Forms.Label()
        Me.Text5 = New System.Windows.Forms.TextBox()
        Me.CMDStop = New System.Windows.Forms.Button()
        Me.CMDStart = New System.Windows.Forms.Button()
        Me.CMDKopieren = New System.Windows.Forms.Button()
        Me.CMDSpeichern = New System.Windows.Forms.Button()
        Me.CMDZurück = New System.Windows.Forms.Button()
        Me.CMDDrucken = New System.Windows.Forms.Button()
        Me.LBLTitelMaxA = New System.Windows.Forms.Label()
        Me.LBLFilename = New System.Windows.Forms.Label()
        Me.LBLStatus1 = New System.Windows.Forms.Label()
        Me.LBLTitelWm = New System.Windows.Forms.Label()
        Me.LBLTitelW = New System.Windows.Forms.Label()
        Me.LBLACol = New System.Windows.Forms.Label()
        Me.LBLWertCol = New System.Windows.Forms.Label()
        Me.LBLWMaxA = New System.Windows.Forms.Label()
        Me.LBLW = New System.Windows.Forms.Label()
        Me.PicPrinter = New System.Windows.Forms.PictureBox()
        Me.Printer = New System.Drawing.Printing.PrintDocument()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.LBLMessort = New System.Windows.Forms.Label()
        Me.TXTMessort = New System.Windows.Forms.TextBox()
        CType(Me.PicSkalaL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSkalaR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicPrinter, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'CMDWechsel
        '
        Me.CMDWechsel.Enabled = False
        Me.CMDWechsel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMDWechsel.ForeColor = System.Drawing.Color.MidnightBlue
        Me.CMDWechsel.Image = CType(resources.GetObject("CMDWechsel.Image"), System.Drawing.Image)
        Me.CMDWechsel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CMDWechsel.Location = New System.Drawing.Point(597, 547)
        Me.CMDWechsel.Margin = New System.Windows.Forms.Padding(2)
        Me.CMDWechsel.Name = "CMDWechsel"
        Me.CMDWechsel.Size = New System.Drawing.Size(106, 28)
        Me.CMDWechsel.TabIndex = 3
        Me.CMDWechsel.Text = "Wechsel"
        Me.CMDWechsel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CMDWechsel.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.White
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(714, 498)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(196, 16)
        Me.Label1.TabIndex = 364
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.White
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(518, 498)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(192, 16)
        Me.Label2.TabIndex = 363
        '
        'LBLEnde
        '
        Me.LBLEnde.BackColor = System.Drawing.Color.White
        Me.LBLEnde.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBLEnde.Location = New System.Drawing.Point(711, 514)
        Me.LBLEnde.Name = "LBLEnde"
        Me.LBLEnde.Size = New System.Drawing.Size(196, 18)
        Me.LBLEnde.TabIndex = 362
        '
        'LBLBeginn
        '
        Me.LBLBeginn.BackColor = System.Drawing.Color.White
        Me.LBLBeginn.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBLBeginn.Location = New System.Drawing.Point(518, 514)
        Me.LBLBeginn.Name = "LBLBeginn"
        Me.LBLBeginn.Size = New System.Drawing.Size(192, 18)
        Me.LBLBeginn.TabIndex = 361
        '
        'LBLAmCol
        '
        Me.LBLAmCol.BackColor = System.Drawing.Color.White
        Me.LBLAmCol.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LBLAmCol.Location = New System.Drawing.Point(613, 239)
        Me.LBLAmCol.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LBLAmCol.Name = "LBLAmCol"
        Me.LBLAmCol.Size = New System.Drawing.Size(193, 14)
        Me.LBLAmCol.TabIndex = 360
        '
        'PicSkalaL
        '
        Me.PicSkalaL.BackColor = System.Drawing.Color.White
        Me.PicSkalaL.Location = New System.Drawing.Point(412, 112)
        Me.PicSkalaL.Name = "PicSkalaL"
        Me.PicSkalaL.Size = New System.Drawing.Size(50, 390)
        Me.PicSkalaL.TabIndex = 359
        Me.PicSkalaL.TabStop = False
        '
        'PicSkalaR
        '
        Me.PicSkalaR.BackColor = System.Drawing.Color.White
        Me.PicSkalaR.Location = New System.Drawing.Point(462, 112)
        Me.PicSkalaR.Name = "PicSkalaR"
        Me.PicSkalaR.Size = New System.Drawing.Size(50, 390)
        Me.PicSkalaR.TabIndex = 358
        Me.PicSkalaR.TabStop = False
        '
        'LBLTitelmMaxA
        '
        Me.LBLTitelmMaxA.BackColor = System.Drawing.Color.White
        Me.LBLTitelmMaxA.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LBLTitelmMaxA.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBLTitelmMaxA.Location = New System.Drawing.Point(613, 140)
        Me.LBLTitelmMaxA.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LBLTitelmMaxA.Name = "LBLTitelmMaxA"
        Me.LBLTitelmMaxA.Size = New System.Drawing.Size(193, 35)
        Me.LBLTitelmMaxA.TabIndex = 339
        Me.LBLTitelmMaxA.Text = "max. Allpass"
        Me.LBLTitelmMaxA.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LBLWertmCol
        '
        Me.LBLWertmCol.BackColor = System.Drawing.Color.White
        Me.LBLWertmCol.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LBLWertmCol.Location = New System.Drawing.Point(517, 117)
        Me.LBLWertmCol.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LBLWertmCol.Name = "LBLWertmCol"
        Me.LBLWertmCol.Size = New System.Drawing.Size(391, 14)
        Me.LBLWertmCol.TabIndex = 333
        '
        'LBLWmMaxA
        '
        Me.LBLWmMaxA.BackColor = System.Drawing.Color.Black
        Me.LBLWmMaxA.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBLWmMaxA.ForeColor = System.Drawing.Color.White
        Me.LBLWmMaxA.Location = New System.Drawing.Point(613, 175)
        Me.LBLWmMaxA.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LBLWmMaxA.Name = "LBLWmMaxA"
        Me.LBLWmMaxA.Size = New System.Drawing.Size(193, 64)
        Me.LBLWmMaxA.TabIndex = 330
        Me.LBLWmMaxA.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LBLWm
        '
        Me.LBLWm.BackColor = System.Drawing.Color.Black
        Me.LBLWm.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LBLWm.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBLWm.ForeColor = System.Drawing.Color.White
        Me.LBLWm.Location = New System.Drawing.Point(517, 55)
        Me.LBLWm.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LBLWm.Name = "LBLWm"
        Me.LBLWm.Size = New System.Drawing.Size(391, 64)
        Me.LBLWm.TabIndex = 329
        Me.LBLWm.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'RichTextBox1
        '
        Me.RichTextBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.RichTextBox1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.RichTextBox1.Location = New System.Drawing.Point(933, 191)
        Me.RichTextBox1.Name = "RichTextBox1"
        Me.RichTextBox1.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.RichTextBox1.Size = New System.Drawing.Size(391, 350)
        Me.RichTextBox1.TabIndex = 357
        Me.RichTextBox1.Text = ""
        Me.RichTextBox1.Visible = False
        '
        'LBLStatus2
        '
        Me.LBLStatus2.AutoSize = True
        Me.LBLStatus2.BackColor = System.Drawing.Color.White
        Me.LBLStatus2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBLStatus2.Location = New System.Drawing.Point(67, 498)
        Me.LBLStatus2.Name = "LBLStatus2"
        Me.LBLStatus2.Size = New System.Drawing.Size(0, 16)
        Me.LBLStatus2.TabIndex = 356
        '
        'Text5
        '
        Me.Text5.BackColor = System.Drawing.SystemColors.Info
        Me.Text5.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Text5.Enabled = False
        Me.Text5.Location = New System.Drawing.Point(489, 555)
        Me.Text5.Name = "Text5"
        Me.Text5.Size = New System.Drawing.Size(56, 13)
        Me.Text5.TabIndex = 351
        Me.Text5.Text = "_FDW.DSP"
        Me.Text5.Visible = False
        '
        'CMDStop
        '
        Me.CMDStop.Enabled = False
        Me.CMDStop.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.CMDStop.ForeColor = System.Drawing.Color.MidnightBlue
        Me.CMDStop.Image = CType(resources.GetObject("CMDStop.Image"), System.Drawing.Image)
        Me.CMDStop.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CMDStop.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CMDStop.Location = New System.Drawing.Point(813, 547)
        Me.CMDStop.Name = "CMDStop"
        Me.CMDStop.Size = New System.Drawing.Size(106, 28)
        Me.CMDStop.TabIndex = 5
        Me.CMDStop.Text = "Stop"
        Me.CMDStop.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CMDStop.UseVisualStyleBackColor = True
        '
        'CMDStart
        '
        Me.CMDStart.Enabled = False
        Me.CMDStart.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.CMDStart.ForeColor = System.Drawing.Color.MidnightBlue
        Me.CMDStart.Image = CType(resources.GetObject("CMDStart.Image"), System.Drawing.Image)
        Me.CMDStart.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CMDStart.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CMDStart.Location = New System.Drawing.Point(705, 547)
        Me.CMDStart.Name = "CMDStart"
        Me.CMDStart.Size = New System.Drawing.Size(106, 28)
        Me.CMDStart.TabIndex = 4
        Me.CMDStart.Text = "Start"
        Me.CMDStart.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CMDStart.UseVisualStyleBackColor = True
        '
        'CMDKopieren
        '
        Me.CMDKopieren.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.CMDKopieren.ForeColor = System.Drawing.Color.MidnightBlue
        Me.CMDKopieren.Image = CType(resources.GetObject("CMDKopieren.Image"), System.Drawing.Image)
        Me.CMDKopieren.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CMDKopieren.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CMDKopieren.Location = New System.Drawing.Point(597, 576)
        Me.CMDKopieren.Name = "CMDKopieren"
        Me.CMDKopieren.Size = New System.Drawing.Size(106, 28)
        Me.CMDKopieren.TabIndex = 7
        Me.CMDKopieren.Text = "Kopieren"
        Me.CMDKopieren.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CMDKopieren.UseVisualStyleBackColor = True
        '
        'CMDSpeichern
        '
        Me.CMDSpeichern.Enabled = False
        Me.CMDSpeichern.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.CMDSpeichern.ForeColor = System.Drawing.Color.MidnightBlue
        Me.CMDSpeichern.Image = CType(resources.GetObject("CMDSpeichern.Image"), System.Drawing.Image)
        Me.CMDSpeichern.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CMDSpeichern.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CMDSpeichern.Location = New System.Drawing.Point(489, 576)
        Me.CMDSpeichern.Name = "CMDSpeichern"
        Me.CMDSpeichern.Size = New System.Drawing.Size(106, 28)
        Me.CMDSpeichern.TabIndex = 6
        Me.CMDSpeichern.Text = "Speichern"
        Me.CMDSpeichern.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CMDSpeichern.UseVisualStyleBackColor = True
        '
        'CMDZurück
        '
        Me.CMDZurück.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.CMDZurück.ForeColor = System.Drawing.Color.MidnightBlue
        Me.CMDZurück.Image = CType(resources.GetObject("CMDZurück.Image"), System.Drawing.Image)
        Me.CMDZurück.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CMDZurück.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CMDZurück.Location = New System.Drawing.Point(813, 576)
        Me.CMDZurück.Name = "CMDZurück"
        Me.CMDZurück.Size = New System.Drawing.Size(106, 28)
        Me.CMDZurück.TabIndex = 9
        Me.CMDZurück.Text = "Zurück"
        Me.CMDZurück.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CMDZurück.UseVisualStyleBackColor = True
        '
        'CMDDrucken
        '
        Me.CMDDrucken.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.CMDDrucken.ForeColor = System.Drawing.Color.MidnightBlue
        Me.CMDDrucken.Image = CType(resources.GetObject("CMDDrucken.Image"), System.Drawing.Image)
        Me.CMDDrucken.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CMDDrucken.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CMDDrucken.Location = New System.Drawing.Point(705, 576)
        Me.CMDDrucken.Name = "CMDDrucken"
        Me.CMDDrucken.Size = New System.Drawing.Size(106, 28)
        Me.CMDDrucken.TabIndex = 8
        Me.CMDDrucken.Text = "Drucken"
        Me.CMDDrucken.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CMDDrucken.UseVisualStyleBackColor = True
        '
        'LBLTitelMaxA
        '
        Me.LBLTitelMaxA.BackColor = System.Drawing.Color.White
        Me.LBLTitelMaxA.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LBLTitelMaxA.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBLTitelMaxA.Location = New System.Drawing.Point(111, 140)
        Me.LBLTitelMaxA.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LBLTitelMaxA.Name = "LBLTitelMaxA"
        Me.LBLTitelMaxA.Size = New System.Drawing.Size(193, 35)
        Me.LBLTitelMaxA.TabIndex = 340
        Me.LBLTitelMaxA.Text = "max. Allpass"
        Me.LBLTitelMaxA.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LBLFilename
        '
        Me.LBLFilename.BackColor = System.Drawing.Color.White
        Me.LBLFilename.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBLFilename.Location = New System.Drawing.Point(13, 516)
        Me.LBLFilename.Name = "LBLFilename"
        Me.LBLFilename.Size = New System.Drawing.Size(894, 16)
        Me.LBLFilename.TabIndex = 338
        Me.LBLFilename.Text = "Dateiname"
        '
        'LBLStatus1
        '
        Me.LBLStatus1.AutoSize = True
        Me.LBLStatus1.BackColor = System.Drawing.Color.White
        Me.LBLStatus1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBLStatus1.Location = New System.Drawing.Point(13, 498)
        Me.LBLStatus1.Name = "LBLStatus1"
        Me.LBLStatus1.Size = New System.Drawing.Size(47, 13)
        Me.LBLStatus1.TabIndex = 337
        Me.LBLStatus1.Text = "Status:"
        Me.LBLStatus1.Visible = False
        '
        'LBLTitelWm
        '
        Me.LBLTitelWm.BackColor = System.Drawing.Color.White
        Me.LBLTitelWm.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LBLTitelWm.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBLTitelWm.Location = New System.Drawing.Point(517, 9)
        Me.LBLTitelWm.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LBLTitelWm.Name = "LBLTitelWm"
        Me.LBLTitelWm.Size = New System.Drawing.Size(391, 46)
        Me.LBLTitelWm.TabIndex = 335
        Me.LBLTitelWm.Text = "El.-mag. Wellen (HF) gepulst"
        Me.LBLTitelWm.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LBLTitelW
        '
        Me.LBLTitelW.BackColor = System.Drawing.Color.White
        Me.LBLTitelW.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LBLTitelW.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBLTitelW.Location = New System.Drawing.Point(15, 9)
        Me.LBLTitelW.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LBLTitelW.Name = "LBLTitelW"
        Me.LBLTitelW.Size = New System.Drawing.Size(391, 46)
        Me.LBLTitelW.TabIndex = 336
        Me.LBLTitelW.Text = "El.-mag. Wellen (HF) gepulst"
        Me.LBLTitelW.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LBLACol
        '
        Me.LBLACol.BackColor = System.Drawing.Color.White
        Me.LBLACol.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LBLACol.Location = New System.Drawing.Point(111, 239)
        Me.LBLACol.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LBLACol.Name = "LBLACol"
        Me.LBLACol.Size = New System.Drawing.Size(193, 14)
        Me.LBLACol.TabIndex = 334
        '
        'LBLWertCol
        '
        Me.LBLWertCol.BackColor = System.Drawing.Color.White
        Me.LBLWertCol.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LBLWertCol.Location = New System.Drawing.Point(15, 117)
        Me.LBLWertCol.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LBLWertCol.Name = "LBLWertCol"
        Me.LBLWertCol.Size = New System.Drawing.Size(391, 14)
        Me.LBLWertCol.TabIndex = 332
        '
        'LBLWMaxA
        '
        Me.LBLWMaxA.BackColor = System.Drawing.Color.Black
        Me.LBLWMaxA.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBLWMaxA.ForeColor = System.Drawing.Color.White
        Me.LBLWMaxA.Location = New System.Drawing.Point(111, 175)
        Me.LBLWMaxA.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LBLWMaxA.Name = "LBLWMaxA"
        Me.LBLWMaxA.Size = New System.Drawing.Size(193, 64)
        Me.LBLWMaxA.TabIndex = 331
        Me.LBLWMaxA.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LBLW
        '
        Me.LBLW.BackColor = System.Drawing.Color.Black
        Me.LBLW.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LBLW.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBLW.ForeColor = System.Drawing.Color.White
        Me.LBLW.Location = New System.Drawing.Point(15, 55)
        Me.LBLW.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LBLW.Name = "LBLW"
        Me.LBLW.Size = New System.Drawing.Size(391, 64)
        Me.LBLW.TabIndex = 328
        Me.LBLW.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PicPrinter
        '
        Me.PicPrinter.BackColor = System.Drawing.Color.White
        Me.PicPrinter.Location = New System.Drawing.Point(4, 5)
        Me.PicPrinter.Margin = New System.Windows.Forms.Padding(2)
        Me.PicPrinter.Name = "PicPrinter"
        Me.PicPrinter.Size = New System.Drawing.Size(914, 530)
        Me.PicPrinter.TabIndex = 327
        Me.PicPrinter.TabStop = False
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'LBLMessort
        '
        Me.LBLMessort.ForeColor = System.Drawing.Color.MidnightBlue
        Me.LBLMessort.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LBLMessort.Location = New System.Drawing.Point(3, 566)
        Me.LBLMessort.Name = "LBLMessort"
        Me.LBLMessort.Size = New System.Drawing.Size(130, 13)
        Me.LBLMessort.TabIndex = 366
        Me.LBLMessort.Text = "Verbindung"
        Me.LBLMessort.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TXTMessort
        '
        Me.TXTMessort.Location = New System.Drawing.Point(4, 582)
        Me.TXTMessort.Name = "TXTMessort"
        Me.TXTMessort.Size = New System.Drawing.Size(471, 20)
        Me.TXTMessort.TabIndex = 365
        '
        'FRMFM4_DA
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ControlLight
        Me.ClientSize = New System.Drawing.Size(930, 605)
        Me.ControlBox = False
        Me.Controls.Add(Me.LBLMessort)
        Me.Controls.Add(Me.TXTMessort)
        Me.Controls.Add(Me.CMDWechsel)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.LBLEnde)
        Me.Controls.Add(Me.LBLBeginn)
        Me.Controls.Add(Me.LBLAmCol)
        Me.Controls.Add(Me.PicSkalaL)
        Me.Controls.Add(Me.PicSkalaR)
        Me.Controls.Add(Me.LBLTitelmMaxA)
        Me.Controls.Add(Me.LBLWertmCol)
        Me.Controls.Add(Me.LBLWmMaxA)
        Me.Controls.Add(Me.LBLWm)
        Me.Controls.Add(Me.RichTextBox1)
        Me.Controls.Add(Me.LBLStatus2)
        Me.Controls.Add(Me.Text5)
        Me.Controls.Add(Me.CMDStop)
        Me.Controls.Add(Me.CMDStart)
        Me.Controls.Add(Me.CMDKopieren)
        Me.Controls.Add(Me.CMDSpeichern)
        Me.Controls.Add(Me.CMDZurück)
        Me.Controls.Add(Me.CMDDrucken)
        Me.Controls.Add(Me.LBLTitelMaxA)
        Me.Controls.Add(Me.LBLFilename)
        Me.Controls.Add(Me.LBLStatus1)
        Me.Controls.Add(Me.LBLTitelWm)
        Me.Controls.Add(Me.LBLTitelW)
        Me.Controls.Add(Me.LBLACol)
        Me.Controls.Add(Me.LBLWertCol)
        Me.Controls.Add(Me.LBLWMaxA)
        Me.Controls.Add(Me.LBLW)
        Me.Controls.Add(Me.PicPrinter)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FRMFM4_DA"
        Me.Text = "FRMFM4_DA"
        CType(Me.PicSkalaL, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicSkalaR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicPrinter, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents CMDWechsel As Button
    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents LBLEnde As Label
    Friend WithEvents LBLBeginn As Label
    Friend WithEvents LBLAmCol As Label
    Friend WithEvents PicSkalaL As PictureBox
    Friend WithEvents PicSkalaR As PictureBox
    Friend WithEvents LBLTitelmMaxA As Label
    Friend WithEvents LBLWertmCol As Label
    Friend WithEvents LBLWmMaxA As Label
    Friend WithEvents LBLWm As Label
    Friend WithEvents RichTextBox1 As RichTextBox
    Friend WithEvents LBLStatus2 As Label
    Friend WithEvents Text5 As TextBox
    Friend WithEvents CMDStop As Button
    Friend WithEvents CMDStart As Button
    Friend WithEvents CMDKopieren As Button
    Friend WithEvents CMDSpeichern As Button
    Friend WithEvents CMDZurück As Button
    Friend WithEvents CMDDrucken As Button
    Friend WithEvents LBLTitelMaxA As Label
    Friend WithEvents LBLFilename As Label
    Friend WithEvents LBLStatus1 As Label
    Friend WithEvents LBLTitelWm As Label
    Friend WithEvents LBLTitelW As Label
    Friend WithEvents LBLACol As Label
    Friend WithEvents LBLWertCol As Label
    Friend WithEvents LBLWMaxA As Label
    Friend WithEvents LBLW As Label
    Friend WithEvents PicPrinter As PictureBox
    Friend WithEvents Printer As Printing.PrintDocument
    Friend WithEvents OpenFileDialog1 As OpenFileDialog
    Friend WithEvents LBLMessort As Label
    Friend WithEvents TXTMessort As TextBox
End Class
