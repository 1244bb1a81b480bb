<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FRMFM4_A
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FRMFM4_A))
        Me.RichTextBox1 = New System.Windows.Forms.RichTextBox()
        Me.LBLTitel = New System.Windows.Forms.Label()
        Me.LBLSec = New System.Windows.Forms.Label()
        Me.LBLRS = New System.Windows.Forms.Label()
        Me.TXTSamplePeriod = New System.Windows.Forms.TextBox()
        Me.TXTAlarmThreshold = New System.Windows.Forms.TextBox()
        Me.LBLZeit2 = New System.Windows.Forms.Label()
        Me.LBLZeit1 = New System.Windows.Forms.Label()
        Me.LBLDauer = New System.Windows.Forms.Label()
        Me.CMBADauer = New System.Windows.Forms.ComboBox()
        Me.LBLAnzeigeDAuer = New System.Windows.Forms.Label()
        Me.LBLAnzeigeGrenzwert = New System.Windows.Forms.Label()
        Me.LBLAnzeigeBreite = New System.Windows.Forms.Label()
        Me.CMBAnzeige = New System.Windows.Forms.ComboBox()
        Me.ChartViewer1 = New ChartDirector.WinChartViewer()
        Me.LBLBeginn = New System.Windows.Forms.Label()
        Me.LBLStatus2 = New System.Windows.Forms.Label()
        Me.Text5 = New System.Windows.Forms.TextBox()
        Me.CMDStop = New System.Windows.Forms.Button()
        Me.CMDStart = New System.Windows.Forms.Button()
        Me.CMDKopieren = New System.Windows.Forms.Button()
        Me.CMDSpeichern = New System.Windows.Forms.Button()
        Me.CMDZurück = New System.Windows.Forms.Button()
        Me.CMDDrucken = New System.Windows.Forms.Button()
        Me.LBLFilename = New System.Windows.Forms.Label()
        Me.LBLStatus = New System.Windows.Forms.Label()
        Me.PicPrinter = New System.Windows.Forms.PictureBox()
        Me.Printer = New System.Drawing.Printing.PrintDocument()
        Me.TMRDataRate = New System.Windows.Forms.Timer(Me.components)
        Me.TMRChartUpdate = New System.Windows.Forms.Timer(Me.components)
        Me.SerialPort1 = New System.IO.Ports.SerialPort(Me.components)
        Me.LBLWm = New System.Windows.Forms.Label()
        Me.LBLW = New System.Windows.Forms.Label()
        Me.LBLWmMaxA = New System.Windows.Forms.Label()
        Me.LBLWMaxA = New System.Windows.Forms.Label()
        Me.CMDWechsel = New System.Windows.Forms.Button()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.LBLMessort = New System.Windows.Forms.Label()
        Me.TXTMessort = New System.Windows.Forms.TextBox()
        Me.TXTBearbeiter = New System.Windows.Forms.TextBox()
        Me.TXTKommentar = New System.Windows.Forms.TextBox()
        Me.LBLKommentar = New System.Windows.Forms.Label()
        Me.LBLBearbeiter = New System.Windows.Forms.Label()
        Me.CHKLog = New System.Windows.Forms.CheckBox()
        CType(Me.ChartViewer1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicPrinter, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'RichTextBox1
        '
        Me.RichTextBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.RichTextBox1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.RichTextBox1.Location = New System.Drawing.Point(141, 39)
        Me.RichTextBox1.Name = "RichTextBox1"
        Me.RichTextBox1.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.RichTextBox1.Size = New System.Drawing.Size(391, 356)
        Me.RichTextBox1.TabIndex = 319
        Me.RichTextBox1.Text = ""
        Me.RichTextBox1.Visible = False
        '
        'LBLTitel
        '
        Me.LBLTitel.BackColor = System.Drawing.Color.White
        Me.LBLTitel.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBLTitel.Location = New System.Drawing.Point(141, 6)
        Me.LBLTitel.Name = "LBLTitel"
        Me.LBLTitel.Size = New System.Drawing.Size(912, 31)
        Me.LBLTitel.TabIndex = 318
        Me.LBLTitel.Text = "Aufzeichnung des elektrischen Wechselfeldes (NF) in V/m"
        Me.LBLTitel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LBLSec
        '
        Me.LBLSec.BackColor = System.Drawing.Color.White
        Me.LBLSec.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBLSec.Location = New System.Drawing.Point(267, 496)
        Me.LBLSec.Name = "LBLSec"
        Me.LBLSec.Size = New System.Drawing.Size(55, 18)
        Me.LBLSec.TabIndex = 317
        Me.LBLSec.Text = "[Sek.]"
        '
        'LBLRS
        '
        Me.LBLRS.BackColor = System.Drawing.Color.White
        Me.LBLRS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBLRS.Location = New System.Drawing.Point(212, 460)
        Me.LBLRS.Name = "LBLRS"
        Me.LBLRS.Size = New System.Drawing.Size(223, 18)
        Me.LBLRS.TabIndex = 316
        '
        'TXTSamplePeriod
        '
        Me.TXTSamplePeriod.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TXTSamplePeriod.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TXTSamplePeriod.Location = New System.Drawing.Point(5, 228)
        Me.TXTSamplePeriod.Name = "TXTSamplePeriod"
        Me.TXTSamplePeriod.Size = New System.Drawing.Size(125, 15)
        Me.TXTSamplePeriod.TabIndex = 315
        Me.TXTSamplePeriod.Text = "1000"
        Me.TXTSamplePeriod.Visible = False
        '
        'TXTAlarmThreshold
        '
        Me.TXTAlarmThreshold.AcceptsReturn = True
        Me.TXTAlarmThreshold.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TXTAlarmThreshold.ForeColor = System.Drawing.Color.Black
        Me.TXTAlarmThreshold.Location = New System.Drawing.Point(7, 138)
        Me.TXTAlarmThreshold.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.TXTAlarmThreshold.Name = "TXTAlarmThreshold"
        Me.TXTAlarmThreshold.Size = New System.Drawing.Size(125, 22)
        Me.TXTAlarmThreshold.TabIndex = 2
        '
        'LBLZeit2
        '
        Me.LBLZeit2.BackColor = System.Drawing.Color.White
        Me.LBLZeit2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBLZeit2.Location = New System.Drawing.Point(212, 496)
        Me.LBLZeit2.Name = "LBLZeit2"
        Me.LBLZeit2.Size = New System.Drawing.Size(55, 18)
        Me.LBLZeit2.TabIndex = 313
        '
        'LBLZeit1
        '
        Me.LBLZeit1.BackColor = System.Drawing.Color.White
        Me.LBLZeit1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBLZeit1.Location = New System.Drawing.Point(212, 478)
        Me.LBLZeit1.Name = "LBLZeit1"
        Me.LBLZeit1.Size = New System.Drawing.Size(110, 18)
        Me.LBLZeit1.TabIndex = 312
        '
        'LBLDauer
        '
        Me.LBLDauer.BackColor = System.Drawing.Color.White
        Me.LBLDauer.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBLDauer.Location = New System.Drawing.Point(148, 496)
        Me.LBLDauer.Name = "LBLDauer"
        Me.LBLDauer.Size = New System.Drawing.Size(55, 18)
        Me.LBLDauer.TabIndex = 311
        Me.LBLDauer.Text = "Dauer:"
        '
        'CMBADauer
        '
        Me.CMBADauer.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.CMBADauer.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.CMBADauer.ForeColor = System.Drawing.Color.Black
        Me.CMBADauer.FormattingEnabled = True
        Me.CMBADauer.Location = New System.Drawing.Point(6, 81)
        Me.CMBADauer.Name = "CMBADauer"
        Me.CMBADauer.Size = New System.Drawing.Size(125, 24)
        Me.CMBADauer.TabIndex = 1
        '
        'LBLAnzeigeDAuer
        '
        Me.LBLAnzeigeDAuer.ForeColor = System.Drawing.Color.MidnightBlue
        Me.LBLAnzeigeDAuer.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LBLAnzeigeDAuer.Location = New System.Drawing.Point(2, 64)
        Me.LBLAnzeigeDAuer.Name = "LBLAnzeigeDAuer"
        Me.LBLAnzeigeDAuer.Size = New System.Drawing.Size(130, 13)
        Me.LBLAnzeigeDAuer.TabIndex = 307
        Me.LBLAnzeigeDAuer.Text = "Dauer in [Min]"
        Me.LBLAnzeigeDAuer.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LBLAnzeigeGrenzwert
        '
        Me.LBLAnzeigeGrenzwert.ForeColor = System.Drawing.Color.MidnightBlue
        Me.LBLAnzeigeGrenzwert.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LBLAnzeigeGrenzwert.Location = New System.Drawing.Point(2, 117)
        Me.LBLAnzeigeGrenzwert.Name = "LBLAnzeigeGrenzwert"
        Me.LBLAnzeigeGrenzwert.Size = New System.Drawing.Size(130, 16)
        Me.LBLAnzeigeGrenzwert.TabIndex = 308
        Me.LBLAnzeigeGrenzwert.Text = "Grenzwert (Alarm)"
        Me.LBLAnzeigeGrenzwert.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LBLAnzeigeBreite
        '
        Me.LBLAnzeigeBreite.ForeColor = System.Drawing.Color.MidnightBlue
        Me.LBLAnzeigeBreite.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LBLAnzeigeBreite.Location = New System.Drawing.Point(6, 6)
        Me.LBLAnzeigeBreite.Name = "LBLAnzeigeBreite"
        Me.LBLAnzeigeBreite.Size = New System.Drawing.Size(128, 14)
        Me.LBLAnzeigeBreite.TabIndex = 309
        Me.LBLAnzeigeBreite.Text = "Breite in [Min]"
        Me.LBLAnzeigeBreite.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CMBAnzeige
        '
        Me.CMBAnzeige.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.CMBAnzeige.ForeColor = System.Drawing.Color.Black
        Me.CMBAnzeige.FormattingEnabled = True
        Me.CMBAnzeige.Location = New System.Drawing.Point(6, 25)
        Me.CMBAnzeige.Name = "CMBAnzeige"
        Me.CMBAnzeige.Size = New System.Drawing.Size(125, 24)
        Me.CMBAnzeige.TabIndex = 0
        '
        'ChartViewer1
        '
        Me.ChartViewer1.Location = New System.Drawing.Point(139, 12)
        Me.ChartViewer1.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.ChartViewer1.Name = "ChartViewer1"
        Me.ChartViewer1.Size = New System.Drawing.Size(914, 438)
        Me.ChartViewer1.TabIndex = 285
        Me.ChartViewer1.TabStop = False
        '
        'LBLBeginn
        '
        Me.LBLBeginn.BackColor = System.Drawing.Color.White
        Me.LBLBeginn.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBLBeginn.Location = New System.Drawing.Point(148, 478)
        Me.LBLBeginn.Name = "LBLBeginn"
        Me.LBLBeginn.Size = New System.Drawing.Size(58, 18)
        Me.LBLBeginn.TabIndex = 305
        Me.LBLBeginn.Text = "Beginn:"
        '
        'LBLStatus2
        '
        Me.LBLStatus2.AutoSize = True
        Me.LBLStatus2.BackColor = System.Drawing.Color.White
        Me.LBLStatus2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBLStatus2.Location = New System.Drawing.Point(202, 498)
        Me.LBLStatus2.Name = "LBLStatus2"
        Me.LBLStatus2.Size = New System.Drawing.Size(0, 16)
        Me.LBLStatus2.TabIndex = 304
        Me.LBLStatus2.Visible = False
        '
        'Text5
        '
        Me.Text5.BackColor = System.Drawing.SystemColors.Info
        Me.Text5.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Text5.Enabled = False
        Me.Text5.Location = New System.Drawing.Point(647, 555)
        Me.Text5.Name = "Text5"
        Me.Text5.Size = New System.Drawing.Size(55, 13)
        Me.Text5.TabIndex = 299
        Me.Text5.Text = "_FAW.DAT"
        Me.Text5.Visible = False
        '
        'CMDStop
        '
        Me.CMDStop.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.CMDStop.ForeColor = System.Drawing.Color.MidnightBlue
        Me.CMDStop.Image = CType(resources.GetObject("CMDStop.Image"), System.Drawing.Image)
        Me.CMDStop.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CMDStop.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CMDStop.Location = New System.Drawing.Point(948, 547)
        Me.CMDStop.Name = "CMDStop"
        Me.CMDStop.Size = New System.Drawing.Size(106, 28)
        Me.CMDStop.TabIndex = 8
        Me.CMDStop.Text = "Stop"
        Me.CMDStop.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CMDStop.UseVisualStyleBackColor = True
        '
        'CMDStart
        '
        Me.CMDStart.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.CMDStart.ForeColor = System.Drawing.Color.MidnightBlue
        Me.CMDStart.Image = CType(resources.GetObject("CMDStart.Image"), System.Drawing.Image)
        Me.CMDStart.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CMDStart.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CMDStart.Location = New System.Drawing.Point(840, 547)
        Me.CMDStart.Name = "CMDStart"
        Me.CMDStart.Size = New System.Drawing.Size(106, 28)
        Me.CMDStart.TabIndex = 7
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
        Me.CMDKopieren.Location = New System.Drawing.Point(732, 576)
        Me.CMDKopieren.Name = "CMDKopieren"
        Me.CMDKopieren.Size = New System.Drawing.Size(106, 28)
        Me.CMDKopieren.TabIndex = 10
        Me.CMDKopieren.Text = "Kopieren"
        Me.CMDKopieren.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CMDKopieren.UseVisualStyleBackColor = True
        '
        'CMDSpeichern
        '
        Me.CMDSpeichern.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.CMDSpeichern.ForeColor = System.Drawing.Color.MidnightBlue
        Me.CMDSpeichern.Image = CType(resources.GetObject("CMDSpeichern.Image"), System.Drawing.Image)
        Me.CMDSpeichern.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CMDSpeichern.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CMDSpeichern.Location = New System.Drawing.Point(624, 576)
        Me.CMDSpeichern.Name = "CMDSpeichern"
        Me.CMDSpeichern.Size = New System.Drawing.Size(106, 28)
        Me.CMDSpeichern.TabIndex = 9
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
        Me.CMDZurück.Location = New System.Drawing.Point(948, 576)
        Me.CMDZurück.Name = "CMDZurück"
        Me.CMDZurück.Size = New System.Drawing.Size(106, 28)
        Me.CMDZurück.TabIndex = 12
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
        Me.CMDDrucken.Location = New System.Drawing.Point(840, 576)
        Me.CMDDrucken.Name = "CMDDrucken"
        Me.CMDDrucken.Size = New System.Drawing.Size(106, 28)
        Me.CMDDrucken.TabIndex = 11
        Me.CMDDrucken.Text = "Drucken"
        Me.CMDDrucken.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CMDDrucken.UseVisualStyleBackColor = True
        '
        'LBLFilename
        '
        Me.LBLFilename.BackColor = System.Drawing.Color.White
        Me.LBLFilename.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBLFilename.Location = New System.Drawing.Point(148, 516)
        Me.LBLFilename.Name = "LBLFilename"
        Me.LBLFilename.Size = New System.Drawing.Size(794, 18)
        Me.LBLFilename.TabIndex = 288
        Me.LBLFilename.Text = "Dateiname"
        '
        'LBLStatus
        '
        Me.LBLStatus.AutoSize = True
        Me.LBLStatus.BackColor = System.Drawing.Color.White
        Me.LBLStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBLStatus.Location = New System.Drawing.Point(148, 460)
        Me.LBLStatus.Name = "LBLStatus"
        Me.LBLStatus.Size = New System.Drawing.Size(47, 13)
        Me.LBLStatus.TabIndex = 287
        Me.LBLStatus.Text = "Status:"
        '
        'PicPrinter
        '
        Me.PicPrinter.BackColor = System.Drawing.Color.White
        Me.PicPrinter.Location = New System.Drawing.Point(139, 5)
        Me.PicPrinter.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.PicPrinter.Name = "PicPrinter"
        Me.PicPrinter.Size = New System.Drawing.Size(914, 530)
        Me.PicPrinter.TabIndex = 286
        Me.PicPrinter.TabStop = False
        '
        'Printer
        '
        '
        'TMRDataRate
        '
        Me.TMRDataRate.Interval = 1000
        '
        'TMRChartUpdate
        '
        Me.TMRChartUpdate.Interval = 1000
        '
        'SerialPort1
        '
        Me.SerialPort1.BaudRate = 2400
        '
        'LBLWm
        '
        Me.LBLWm.BackColor = System.Drawing.Color.Black
        Me.LBLWm.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LBLWm.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBLWm.ForeColor = System.Drawing.Color.White
        Me.LBLWm.Location = New System.Drawing.Point(1071, 81)
        Me.LBLWm.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LBLWm.Name = "LBLWm"
        Me.LBLWm.Size = New System.Drawing.Size(391, 64)
        Me.LBLWm.TabIndex = 321
        Me.LBLWm.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LBLW
        '
        Me.LBLW.BackColor = System.Drawing.Color.Black
        Me.LBLW.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LBLW.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBLW.ForeColor = System.Drawing.Color.White
        Me.LBLW.Location = New System.Drawing.Point(1071, 11)
        Me.LBLW.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LBLW.Name = "LBLW"
        Me.LBLW.Size = New System.Drawing.Size(391, 64)
        Me.LBLW.TabIndex = 320
        Me.LBLW.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LBLWmMaxA
        '
        Me.LBLWmMaxA.BackColor = System.Drawing.Color.Black
        Me.LBLWmMaxA.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBLWmMaxA.ForeColor = System.Drawing.Color.White
        Me.LBLWmMaxA.Location = New System.Drawing.Point(1269, 179)
        Me.LBLWmMaxA.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LBLWmMaxA.Name = "LBLWmMaxA"
        Me.LBLWmMaxA.Size = New System.Drawing.Size(193, 64)
        Me.LBLWmMaxA.TabIndex = 322
        Me.LBLWmMaxA.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LBLWMaxA
        '
        Me.LBLWMaxA.BackColor = System.Drawing.Color.Black
        Me.LBLWMaxA.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBLWMaxA.ForeColor = System.Drawing.Color.White
        Me.LBLWMaxA.Location = New System.Drawing.Point(1072, 179)
        Me.LBLWMaxA.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LBLWMaxA.Name = "LBLWMaxA"
        Me.LBLWMaxA.Size = New System.Drawing.Size(193, 64)
        Me.LBLWMaxA.TabIndex = 323
        Me.LBLWMaxA.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CMDWechsel
        '
        Me.CMDWechsel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMDWechsel.ForeColor = System.Drawing.Color.MidnightBlue
        Me.CMDWechsel.Image = CType(resources.GetObject("CMDWechsel.Image"), System.Drawing.Image)
        Me.CMDWechsel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CMDWechsel.Location = New System.Drawing.Point(732, 547)
        Me.CMDWechsel.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.CMDWechsel.Name = "CMDWechsel"
        Me.CMDWechsel.Size = New System.Drawing.Size(106, 28)
        Me.CMDWechsel.TabIndex = 6
        Me.CMDWechsel.Text = "Wechsel"
        Me.CMDWechsel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CMDWechsel.UseVisualStyleBackColor = True
        '
        'SaveFileDialog1
        '
        '
        'LBLMessort
        '
        Me.LBLMessort.ForeColor = System.Drawing.Color.MidnightBlue
        Me.LBLMessort.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LBLMessort.Location = New System.Drawing.Point(6, 585)
        Me.LBLMessort.Name = "LBLMessort"
        Me.LBLMessort.Size = New System.Drawing.Size(130, 13)
        Me.LBLMessort.TabIndex = 368
        Me.LBLMessort.Text = "Messort"
        Me.LBLMessort.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TXTMessort
        '
        Me.TXTMessort.Location = New System.Drawing.Point(139, 583)
        Me.TXTMessort.Name = "TXTMessort"
        Me.TXTMessort.Size = New System.Drawing.Size(479, 20)
        Me.TXTMessort.TabIndex = 5
        '
        'TXTBearbeiter
        '
        Me.TXTBearbeiter.Location = New System.Drawing.Point(139, 561)
        Me.TXTBearbeiter.Name = "TXTBearbeiter"
        Me.TXTBearbeiter.Size = New System.Drawing.Size(479, 20)
        Me.TXTBearbeiter.TabIndex = 4
        '
        'TXTKommentar
        '
        Me.TXTKommentar.Location = New System.Drawing.Point(139, 539)
        Me.TXTKommentar.Name = "TXTKommentar"
        Me.TXTKommentar.Size = New System.Drawing.Size(479, 20)
        Me.TXTKommentar.TabIndex = 3
        '
        'LBLKommentar
        '
        Me.LBLKommentar.ForeColor = System.Drawing.Color.MidnightBlue
        Me.LBLKommentar.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LBLKommentar.Location = New System.Drawing.Point(5, 541)
        Me.LBLKommentar.Name = "LBLKommentar"
        Me.LBLKommentar.Size = New System.Drawing.Size(130, 13)
        Me.LBLKommentar.TabIndex = 371
        Me.LBLKommentar.Text = "KommentR"
        Me.LBLKommentar.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LBLBearbeiter
        '
        Me.LBLBearbeiter.ForeColor = System.Drawing.Color.MidnightBlue
        Me.LBLBearbeiter.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LBLBearbeiter.Location = New System.Drawing.Point(6, 563)
        Me.LBLBearbeiter.Name = "LBLBearbeiter"
        Me.LBLBearbeiter.Size = New System.Drawing.Size(130, 13)
        Me.LBLBearbeiter.TabIndex = 371
        Me.LBLBearbeiter.Text = "Berater"
        Me.LBLBearbeiter.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CHKLog
        '
        Me.CHKLog.AutoSize = True
        Me.CHKLog.Checked = True
        Me.CHKLog.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CHKLog.Location = New System.Drawing.Point(626, 539)
        Me.CHKLog.Name = "CHKLog"
        Me.CHKLog.Size = New System.Drawing.Size(44, 17)
        Me.CHKLog.TabIndex = 372
        Me.CHKLog.Text = "Log"
        Me.CHKLog.UseVisualStyleBackColor = True
        '
        'FRMFM4_A
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ControlLight
        Me.ClientSize = New System.Drawing.Size(1058, 605)
        Me.ControlBox = False
        Me.Controls.Add(Me.CHKLog)
        Me.Controls.Add(Me.LBLBearbeiter)
        Me.Controls.Add(Me.LBLKommentar)
        Me.Controls.Add(Me.TXTKommentar)
        Me.Controls.Add(Me.TXTBearbeiter)
        Me.Controls.Add(Me.LBLMessort)
        Me.Controls.Add(Me.TXTMessort)
        Me.Controls.Add(Me.CMDWechsel)
        Me.Controls.Add(Me.LBLWMaxA)
        Me.Controls.Add(Me.LBLWmMaxA)
        Me.Controls.Add(Me.LBLWm)
        Me.Controls.Add(Me.LBLW)
        Me.Controls.Add(Me.RichTextBox1)
        Me.Controls.Add(Me.LBLTitel)
        Me.Controls.Add(Me.LBLSec)
        Me.Controls.Add(Me.LBLRS)
        Me.Controls.Add(Me.TXTSamplePeriod)
        Me.Controls.Add(Me.TXTAlarmThreshold)
        Me.Controls.Add(Me.LBLZeit2)
        Me.Controls.Add(Me.LBLZeit1)
        Me.Controls.Add(Me.LBLDauer)
        Me.Controls.Add(Me.CMBADauer)
        Me.Controls.Add(Me.LBLAnzeigeDAuer)
        Me.Controls.Add(Me.LBLAnzeigeGrenzwert)
        Me.Controls.Add(Me.LBLAnzeigeBreite)
        Me.Controls.Add(Me.CMBAnzeige)
        Me.Controls.Add(Me.ChartViewer1)
        Me.Controls.Add(Me.LBLBeginn)
        Me.Controls.Add(Me.LBLStatus2)
        Me.Controls.Add(Me.Text5)
        Me.Controls.Add(Me.CMDStop)
        Me.Controls.Add(Me.CMDStart)
        Me.Controls.Add(Me.CMDKopieren)
        Me.Controls.Add(Me.CMDSpeichern)
        Me.Controls.Add(Me.CMDZurück)
        Me.Controls.Add(Me.CMDDrucken)
        Me.Controls.Add(Me.LBLFilename)
        Me.Controls.Add(Me.LBLStatus)
        Me.Controls.Add(Me.PicPrinter)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "FRMFM4_A"
        Me.Text = "FRMFM4_A"
        CType(Me.ChartViewer1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicPrinter, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents RichTextBox1 As RichTextBox
    Friend WithEvents LBLTitel As Label
    Friend WithEvents LBLSec As Label
    Friend WithEvents LBLRS As Label
    Friend WithEvents TXTSamplePeriod As TextBox
    Friend WithEvents TXTAlarmThreshold As TextBox
    Friend WithEvents LBLZeit2 As Label
    Friend WithEvents LBLZeit1 As Label
    Friend WithEvents LBLDauer As Label
    Friend WithEvents CMBADauer As ComboBox
    Friend WithEvents LBLAnzeigeDAuer As Label
    Friend WithEvents LBLAnzeigeGrenzwert As Label
    Friend WithEvents LBLAnzeigeBreite As Label
    Friend WithEvents CMBAnzeige As ComboBox
    Friend WithEvents ChartViewer1 As ChartDirector.WinChartViewer
    Friend WithEvents LBLBeginn As Label
    Friend WithEvents LBLStatus2 As Label
    Friend WithEvents Text5 As TextBox
    Friend WithEvents CMDStop As Button
    Friend WithEvents CMDStart As Button
    Friend WithEvents CMDKopieren As Button
    Friend WithEvents CMDSpeichern As Button
    Friend WithEvents CMDZurück As Button
    Friend WithEvents CMDDrucken As Button
    Friend WithEvents LBLFilename As Label
    Friend WithEvents LBLStatus As Label
    Friend WithEvents PicPrinter As PictureBox
    Friend WithEvents Printer As System.Drawing.Printing.PrintDocument
    Friend WithEvents TMRDataRate As Timer
    Friend WithEvents TMRChartUpdate As Timer
    Friend WithEvents SerialPort1 As System.IO.Ports.SerialPort
    Friend WithEvents LBLWm As Label
    Friend WithEvents LBLW As Label
    Friend WithEvents LBLWmMaxA As Label
    Friend WithEvents LBLWMaxA As Label
    Friend WithEvents CMDWechsel As Button
    Friend WithEvents SaveFileDialog1 As SaveFileDialog
    Friend WithEvents LBLMessort As Label
    Friend WithEvents TXTMessort As TextBox
    Friend WithEvents TXTBearbeiter As TextBox
    Friend WithEvents TXTKommentar As TextBox
    Friend WithEvents LBLKommentar As Label
    Friend WithEvents LBLBearbeiter As Label
    Friend WithEvents CHKLog As CheckBox
End Class
