<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FRMFM4_AA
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FRMFM4_AA))
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.Printer = New System.Drawing.Printing.PrintDocument()
        Me.VScrollBar1 = New System.Windows.Forms.VScrollBar()
        Me.HScrollBar1 = New System.Windows.Forms.HScrollBar()
        Me.CMDXYZoom = New System.Windows.Forms.Button()
        Me.CMDXZoom = New System.Windows.Forms.Button()
        Me.CMDZoomOut = New System.Windows.Forms.Button()
        Me.CMDZoomIn = New System.Windows.Forms.Button()
        Me.CMDZeiger = New System.Windows.Forms.Button()
        Me.LBLTitel = New System.Windows.Forms.Label()
        Me.LBLSec = New System.Windows.Forms.Label()
        Me.LBLRS = New System.Windows.Forms.Label()
        Me.TXTSamplePeriod = New System.Windows.Forms.TextBox()
        Me.LBLZeit2 = New System.Windows.Forms.Label()
        Me.LBLZeit1 = New System.Windows.Forms.Label()
        Me.LBLDauer = New System.Windows.Forms.Label()
        Me.LBLZoom = New System.Windows.Forms.Label()
        Me.LBLMaxAnzeige = New System.Windows.Forms.Label()
        Me.LBLAnzeige = New System.Windows.Forms.Label()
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
        Me.LBLBearbeiter = New System.Windows.Forms.Label()
        Me.LBLKommentar = New System.Windows.Forms.Label()
        Me.TXTKommentar = New System.Windows.Forms.TextBox()
        Me.TXTBearbeiter = New System.Windows.Forms.TextBox()
        Me.LBLMessort = New System.Windows.Forms.Label()
        Me.TXTMessort = New System.Windows.Forms.TextBox()
        Me.CHKLog = New System.Windows.Forms.CheckBox()
        CType(Me.ChartViewer1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicPrinter, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'Printer
        '
        '
        'VScrollBar1
        '
        Me.VScrollBar1.Location = New System.Drawing.Point(1037, 40)
        Me.VScrollBar1.Maximum = 1000000000
        Me.VScrollBar1.Name = "VScrollBar1"
        Me.VScrollBar1.Size = New System.Drawing.Size(12, 335)
        Me.VScrollBar1.TabIndex = 328
        '
        'HScrollBar1
        '
        Me.HScrollBar1.BackColor = System.Drawing.Color.White
        Me.HScrollBar1.Cursor = System.Windows.Forms.Cursors.Default
        Me.HScrollBar1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HScrollBar1.Location = New System.Drawing.Point(185, 405)
        Me.HScrollBar1.Maximum = 1000000000
        Me.HScrollBar1.Name = "HScrollBar1"
        Me.HScrollBar1.Size = New System.Drawing.Size(845, 12)
        Me.HScrollBar1.TabIndex = 327
        '
        'CMDXYZoom
        '
        Me.CMDXYZoom.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.CMDXYZoom.ForeColor = System.Drawing.Color.MidnightBlue
        Me.CMDXYZoom.Image = CType(resources.GetObject("CMDXYZoom.Image"), System.Drawing.Image)
        Me.CMDXYZoom.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CMDXYZoom.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CMDXYZoom.Location = New System.Drawing.Point(6, 161)
        Me.CMDXYZoom.Name = "CMDXYZoom"
        Me.CMDXYZoom.Size = New System.Drawing.Size(127, 28)
        Me.CMDXYZoom.TabIndex = 326
        Me.CMDXYZoom.Text = "XY Zoom"
        Me.CMDXYZoom.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CMDXYZoom.UseVisualStyleBackColor = True
        '
        'CMDXZoom
        '
        Me.CMDXZoom.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.CMDXZoom.ForeColor = System.Drawing.Color.MidnightBlue
        Me.CMDXZoom.Image = CType(resources.GetObject("CMDXZoom.Image"), System.Drawing.Image)
        Me.CMDXZoom.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CMDXZoom.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CMDXZoom.Location = New System.Drawing.Point(6, 132)
        Me.CMDXZoom.Name = "CMDXZoom"
        Me.CMDXZoom.Size = New System.Drawing.Size(127, 28)
        Me.CMDXZoom.TabIndex = 325
        Me.CMDXZoom.Text = "X Zoom"
        Me.CMDXZoom.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CMDXZoom.UseVisualStyleBackColor = True
        '
        'CMDZoomOut
        '
        Me.CMDZoomOut.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.CMDZoomOut.ForeColor = System.Drawing.Color.MidnightBlue
        Me.CMDZoomOut.Image = CType(resources.GetObject("CMDZoomOut.Image"), System.Drawing.Image)
        Me.CMDZoomOut.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CMDZoomOut.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CMDZoomOut.Location = New System.Drawing.Point(6, 81)
        Me.CMDZoomOut.Name = "CMDZoomOut"
        Me.CMDZoomOut.Size = New System.Drawing.Size(127, 28)
        Me.CMDZoomOut.TabIndex = 324
        Me.CMDZoomOut.Text = "Zoom aus"
        Me.CMDZoomOut.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CMDZoomOut.UseVisualStyleBackColor = True
        '
        'CMDZoomIn
        '
        Me.CMDZoomIn.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.CMDZoomIn.ForeColor = System.Drawing.Color.MidnightBlue
        Me.CMDZoomIn.Image = CType(resources.GetObject("CMDZoomIn.Image"), System.Drawing.Image)
        Me.CMDZoomIn.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CMDZoomIn.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CMDZoomIn.Location = New System.Drawing.Point(6, 52)
        Me.CMDZoomIn.Name = "CMDZoomIn"
        Me.CMDZoomIn.Size = New System.Drawing.Size(127, 28)
        Me.CMDZoomIn.TabIndex = 323
        Me.CMDZoomIn.Text = "Zoom ein"
        Me.CMDZoomIn.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CMDZoomIn.UseVisualStyleBackColor = True
        '
        'CMDZeiger
        '
        Me.CMDZeiger.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.CMDZeiger.ForeColor = System.Drawing.Color.MidnightBlue
        Me.CMDZeiger.Image = CType(resources.GetObject("CMDZeiger.Image"), System.Drawing.Image)
        Me.CMDZeiger.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CMDZeiger.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CMDZeiger.Location = New System.Drawing.Point(6, 23)
        Me.CMDZeiger.Name = "CMDZeiger"
        Me.CMDZeiger.Size = New System.Drawing.Size(127, 28)
        Me.CMDZeiger.TabIndex = 322
        Me.CMDZeiger.Text = "Zeiger"
        Me.CMDZeiger.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CMDZeiger.UseVisualStyleBackColor = True
        '
        'LBLTitel
        '
        Me.LBLTitel.BackColor = System.Drawing.Color.White
        Me.LBLTitel.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBLTitel.Location = New System.Drawing.Point(141, 6)
        Me.LBLTitel.Name = "LBLTitel"
        Me.LBLTitel.Size = New System.Drawing.Size(912, 31)
        Me.LBLTitel.TabIndex = 321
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
        Me.LBLSec.TabIndex = 320
        Me.LBLSec.Text = "[Sek.]"
        '
        'LBLRS
        '
        Me.LBLRS.BackColor = System.Drawing.Color.White
        Me.LBLRS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBLRS.Location = New System.Drawing.Point(212, 460)
        Me.LBLRS.Name = "LBLRS"
        Me.LBLRS.Size = New System.Drawing.Size(223, 18)
        Me.LBLRS.TabIndex = 319
        '
        'TXTSamplePeriod
        '
        Me.TXTSamplePeriod.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TXTSamplePeriod.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TXTSamplePeriod.Location = New System.Drawing.Point(8, 258)
        Me.TXTSamplePeriod.Name = "TXTSamplePeriod"
        Me.TXTSamplePeriod.Size = New System.Drawing.Size(125, 15)
        Me.TXTSamplePeriod.TabIndex = 318
        Me.TXTSamplePeriod.Text = "1000"
        Me.TXTSamplePeriod.Visible = False
        '
        'LBLZeit2
        '
        Me.LBLZeit2.BackColor = System.Drawing.Color.White
        Me.LBLZeit2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBLZeit2.Location = New System.Drawing.Point(212, 496)
        Me.LBLZeit2.Name = "LBLZeit2"
        Me.LBLZeit2.Size = New System.Drawing.Size(55, 18)
        Me.LBLZeit2.TabIndex = 317
        '
        'LBLZeit1
        '
        Me.LBLZeit1.BackColor = System.Drawing.Color.White
        Me.LBLZeit1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBLZeit1.Location = New System.Drawing.Point(212, 478)
        Me.LBLZeit1.Name = "LBLZeit1"
        Me.LBLZeit1.Size = New System.Drawing.Size(110, 18)
        Me.LBLZeit1.TabIndex = 316
        '
        'LBLDauer
        '
        Me.LBLDauer.BackColor = System.Drawing.Color.White
        Me.LBLDauer.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBLDauer.Location = New System.Drawing.Point(148, 496)
        Me.LBLDauer.Name = "LBLDauer"
        Me.LBLDauer.Size = New System.Drawing.Size(55, 18)
        Me.LBLDauer.TabIndex = 315
        Me.LBLDauer.Text = "Dauer:"
        '
        'LBLZoom
        '
        Me.LBLZoom.ForeColor = System.Drawing.Color.MidnightBlue
        Me.LBLZoom.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LBLZoom.Location = New System.Drawing.Point(3, 117)
        Me.LBLZoom.Name = "LBLZoom"
        Me.LBLZoom.Size = New System.Drawing.Size(130, 13)
        Me.LBLZoom.TabIndex = 312
        Me.LBLZoom.Text = "Zoom Modus"
        Me.LBLZoom.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LBLMaxAnzeige
        '
        Me.LBLMaxAnzeige.ForeColor = System.Drawing.Color.MidnightBlue
        Me.LBLMaxAnzeige.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LBLMaxAnzeige.Location = New System.Drawing.Point(5, 197)
        Me.LBLMaxAnzeige.Name = "LBLMaxAnzeige"
        Me.LBLMaxAnzeige.Size = New System.Drawing.Size(130, 16)
        Me.LBLMaxAnzeige.TabIndex = 313
        Me.LBLMaxAnzeige.Text = "Max in [Min]"
        Me.LBLMaxAnzeige.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LBLAnzeige
        '
        Me.LBLAnzeige.ForeColor = System.Drawing.Color.MidnightBlue
        Me.LBLAnzeige.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LBLAnzeige.Location = New System.Drawing.Point(6, 6)
        Me.LBLAnzeige.Name = "LBLAnzeige"
        Me.LBLAnzeige.Size = New System.Drawing.Size(128, 14)
        Me.LBLAnzeige.TabIndex = 314
        Me.LBLAnzeige.Text = "Anzeige"
        Me.LBLAnzeige.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CMBAnzeige
        '
        Me.CMBAnzeige.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.CMBAnzeige.ForeColor = System.Drawing.Color.Black
        Me.CMBAnzeige.FormattingEnabled = True
        Me.CMBAnzeige.Location = New System.Drawing.Point(6, 216)
        Me.CMBAnzeige.Name = "CMBAnzeige"
        Me.CMBAnzeige.Size = New System.Drawing.Size(127, 24)
        Me.CMBAnzeige.TabIndex = 311
        '
        'ChartViewer1
        '
        Me.ChartViewer1.Location = New System.Drawing.Point(139, 12)
        Me.ChartViewer1.Margin = New System.Windows.Forms.Padding(2)
        Me.ChartViewer1.Name = "ChartViewer1"
        Me.ChartViewer1.Size = New System.Drawing.Size(914, 438)
        Me.ChartViewer1.TabIndex = 290
        Me.ChartViewer1.TabStop = False
        '
        'LBLBeginn
        '
        Me.LBLBeginn.BackColor = System.Drawing.Color.White
        Me.LBLBeginn.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBLBeginn.Location = New System.Drawing.Point(148, 478)
        Me.LBLBeginn.Name = "LBLBeginn"
        Me.LBLBeginn.Size = New System.Drawing.Size(58, 18)
        Me.LBLBeginn.TabIndex = 310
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
        Me.LBLStatus2.TabIndex = 309
        '
        'Text5
        '
        Me.Text5.BackColor = System.Drawing.SystemColors.Info
        Me.Text5.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Text5.Enabled = False
        Me.Text5.Location = New System.Drawing.Point(732, 547)
        Me.Text5.Name = "Text5"
        Me.Text5.Size = New System.Drawing.Size(53, 13)
        Me.Text5.TabIndex = 304
        Me.Text5.Text = "_FAW.DAT"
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
        Me.CMDStop.Location = New System.Drawing.Point(948, 547)
        Me.CMDStop.Name = "CMDStop"
        Me.CMDStop.Size = New System.Drawing.Size(106, 28)
        Me.CMDStop.TabIndex = 299
        Me.CMDStop.Text = "Stop"
        Me.CMDStop.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CMDStop.UseVisualStyleBackColor = True
        Me.CMDStop.Visible = False
        '
        'CMDStart
        '
        Me.CMDStart.Enabled = False
        Me.CMDStart.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.CMDStart.ForeColor = System.Drawing.Color.MidnightBlue
        Me.CMDStart.Image = CType(resources.GetObject("CMDStart.Image"), System.Drawing.Image)
        Me.CMDStart.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CMDStart.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CMDStart.Location = New System.Drawing.Point(840, 547)
        Me.CMDStart.Name = "CMDStart"
        Me.CMDStart.Size = New System.Drawing.Size(106, 28)
        Me.CMDStart.TabIndex = 298
        Me.CMDStart.Text = "Start"
        Me.CMDStart.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CMDStart.UseVisualStyleBackColor = True
        Me.CMDStart.Visible = False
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
        Me.CMDKopieren.TabIndex = 297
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
        Me.CMDSpeichern.Location = New System.Drawing.Point(624, 576)
        Me.CMDSpeichern.Name = "CMDSpeichern"
        Me.CMDSpeichern.Size = New System.Drawing.Size(106, 28)
        Me.CMDSpeichern.TabIndex = 296
        Me.CMDSpeichern.Text = "Speichern"
        Me.CMDSpeichern.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CMDSpeichern.UseVisualStyleBackColor = True
        Me.CMDSpeichern.Visible = False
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
        Me.CMDZurück.TabIndex = 295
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
        Me.CMDDrucken.TabIndex = 294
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
        Me.LBLFilename.TabIndex = 293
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
        Me.LBLStatus.TabIndex = 292
        Me.LBLStatus.Text = "Status:"
        '
        'PicPrinter
        '
        Me.PicPrinter.BackColor = System.Drawing.Color.White
        Me.PicPrinter.Location = New System.Drawing.Point(139, 5)
        Me.PicPrinter.Margin = New System.Windows.Forms.Padding(2)
        Me.PicPrinter.Name = "PicPrinter"
        Me.PicPrinter.Size = New System.Drawing.Size(914, 530)
        Me.PicPrinter.TabIndex = 291
        Me.PicPrinter.TabStop = False
        '
        'LBLBearbeiter
        '
        Me.LBLBearbeiter.ForeColor = System.Drawing.Color.MidnightBlue
        Me.LBLBearbeiter.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LBLBearbeiter.Location = New System.Drawing.Point(6, 562)
        Me.LBLBearbeiter.Name = "LBLBearbeiter"
        Me.LBLBearbeiter.Size = New System.Drawing.Size(130, 13)
        Me.LBLBearbeiter.TabIndex = 376
        Me.LBLBearbeiter.Text = "Berater"
        Me.LBLBearbeiter.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LBLKommentar
        '
        Me.LBLKommentar.ForeColor = System.Drawing.Color.MidnightBlue
        Me.LBLKommentar.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LBLKommentar.Location = New System.Drawing.Point(5, 540)
        Me.LBLKommentar.Name = "LBLKommentar"
        Me.LBLKommentar.Size = New System.Drawing.Size(130, 13)
        Me.LBLKommentar.TabIndex = 377
        Me.LBLKommentar.Text = "KommentR"
        Me.LBLKommentar.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TXTKommentar
        '
        Me.TXTKommentar.Enabled = False
        Me.TXTKommentar.Location = New System.Drawing.Point(139, 538)
        Me.TXTKommentar.Name = "TXTKommentar"
        Me.TXTKommentar.Size = New System.Drawing.Size(479, 20)
        Me.TXTKommentar.TabIndex = 375
        '
        'TXTBearbeiter
        '
        Me.TXTBearbeiter.Enabled = False
        Me.TXTBearbeiter.Location = New System.Drawing.Point(139, 560)
        Me.TXTBearbeiter.Name = "TXTBearbeiter"
        Me.TXTBearbeiter.Size = New System.Drawing.Size(479, 20)
        Me.TXTBearbeiter.TabIndex = 374
        '
        'LBLMessort
        '
        Me.LBLMessort.ForeColor = System.Drawing.Color.MidnightBlue
        Me.LBLMessort.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LBLMessort.Location = New System.Drawing.Point(6, 584)
        Me.LBLMessort.Name = "LBLMessort"
        Me.LBLMessort.Size = New System.Drawing.Size(130, 13)
        Me.LBLMessort.TabIndex = 373
        Me.LBLMessort.Text = "Messort"
        Me.LBLMessort.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TXTMessort
        '
        Me.TXTMessort.Enabled = False
        Me.TXTMessort.Location = New System.Drawing.Point(139, 582)
        Me.TXTMessort.Name = "TXTMessort"
        Me.TXTMessort.Size = New System.Drawing.Size(479, 20)
        Me.TXTMessort.TabIndex = 372
        '
        'CHKLog
        '
        Me.CHKLog.AutoSize = True
        Me.CHKLog.Checked = True
        Me.CHKLog.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CHKLog.Location = New System.Drawing.Point(626, 538)
        Me.CHKLog.Name = "CHKLog"
        Me.CHKLog.Size = New System.Drawing.Size(44, 17)
        Me.CHKLog.TabIndex = 378
        Me.CHKLog.Text = "Log"
        Me.CHKLog.UseVisualStyleBackColor = True
        '
        'FRMFM4_AA
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ControlLight
        Me.ClientSize = New System.Drawing.Size(1060, 605)
        Me.ControlBox = False
        Me.Controls.Add(Me.CHKLog)
        Me.Controls.Add(Me.LBLBearbeiter)
        Me.Controls.Add(Me.LBLKommentar)
        Me.Controls.Add(Me.TXTKommentar)
        Me.Controls.Add(Me.TXTBearbeiter)
        Me.Controls.Add(Me.LBLMessort)
        Me.Controls.Add(Me.TXTMessort)
        Me.Controls.Add(Me.VScrollBar1)
        Me.Controls.Add(Me.HScrollBar1)
        Me.Controls.Add(Me.CMDXYZoom)
        Me.Controls.Add(Me.CMDXZoom)
        Me.Controls.Add(Me.CMDZoomOut)
        Me.Controls.Add(Me.CMDZoomIn)
        Me.Controls.Add(Me.CMDZeiger)
        Me.Controls.Add(Me.LBLTitel)
        Me.Controls.Add(Me.LBLSec)
        Me.Controls.Add(Me.LBLRS)
        Me.Controls.Add(Me.TXTSamplePeriod)
        Me.Controls.Add(Me.LBLZeit2)
        Me.Controls.Add(Me.LBLZeit1)
        Me.Controls.Add(Me.LBLDauer)
        Me.Controls.Add(Me.LBLZoom)
        Me.Controls.Add(Me.LBLMaxAnzeige)
        Me.Controls.Add(Me.LBLAnzeige)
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
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FRMFM4_AA"
        Me.Text = "FRMFM4_AA"
        CType(Me.ChartViewer1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicPrinter, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents Printer As System.Drawing.Printing.PrintDocument
    Friend WithEvents VScrollBar1 As System.Windows.Forms.VScrollBar
    Friend WithEvents HScrollBar1 As System.Windows.Forms.HScrollBar
    Friend WithEvents CMDXYZoom As System.Windows.Forms.Button
    Friend WithEvents CMDXZoom As System.Windows.Forms.Button
    Friend WithEvents CMDZoomOut As System.Windows.Forms.Button
    Friend WithEvents CMDZoomIn As System.Windows.Forms.Button
    Friend WithEvents CMDZeiger As System.Windows.Forms.Button
    Friend WithEvents LBLTitel As System.Windows.Forms.Label
    Friend WithEvents LBLSec As System.Windows.Forms.Label
    Friend WithEvents LBLRS As System.Windows.Forms.Label
    Friend WithEvents TXTSamplePeriod As System.Windows.Forms.TextBox
    Friend WithEvents LBLZeit2 As System.Windows.Forms.Label
    Friend WithEvents LBLZeit1 As System.Windows.Forms.Label
    Friend WithEvents LBLDauer As System.Windows.Forms.Label
    Friend WithEvents LBLZoom As System.Windows.Forms.Label
    Friend WithEvents LBLMaxAnzeige As System.Windows.Forms.Label
    Friend WithEvents LBLAnzeige As System.Windows.Forms.Label
    Friend WithEvents CMBAnzeige As System.Windows.Forms.ComboBox
    Friend WithEvents ChartViewer1 As ChartDirector.WinChartViewer
    Friend WithEvents LBLBeginn As System.Windows.Forms.Label
    Friend WithEvents LBLStatus2 As System.Windows.Forms.Label
    Friend WithEvents Text5 As System.Windows.Forms.TextBox
    Friend WithEvents CMDStop As System.Windows.Forms.Button
    Friend WithEvents CMDStart As System.Windows.Forms.Button
    Friend WithEvents CMDKopieren As System.Windows.Forms.Button
    Friend WithEvents CMDSpeichern As System.Windows.Forms.Button
    Friend WithEvents CMDZurück As System.Windows.Forms.Button
    Friend WithEvents CMDDrucken As System.Windows.Forms.Button
    Friend WithEvents LBLFilename As System.Windows.Forms.Label
    Friend WithEvents LBLStatus As System.Windows.Forms.Label
    Friend WithEvents PicPrinter As System.Windows.Forms.PictureBox
    Friend WithEvents LBLBearbeiter As System.Windows.Forms.Label
    Friend WithEvents LBLKommentar As System.Windows.Forms.Label
    Friend WithEvents TXTKommentar As System.Windows.Forms.TextBox
    Friend WithEvents TXTBearbeiter As System.Windows.Forms.TextBox
    Friend WithEvents LBLMessort As System.Windows.Forms.Label
    Friend WithEvents TXTMessort As System.Windows.Forms.TextBox
    Friend WithEvents CHKLog As System.Windows.Forms.CheckBox
End Class
