Imports ChartDirector

Public Class FRMFM4_A

    ''' <summary>
    ''' dataY1 and dataY2 keep their values between ticks; the row written to the temp file depends
    ''' on this.
    ''' </summary>
    Dim dataY1, dataY2 As Object
    Dim icheck As Boolean = True
    ''' <summary>
    ''' Start sets it to the current time; the chart tick then advances it.
    ''' </summary>
    Dim nextDataTime As DateTime = DateTime.Now

    Private Sub FRMFM4_A_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Left = FRMFM4.Left + FRMFM4.Width
        Me.Top = 0
        Me.Width = 1072
        Me.Height = 644
        Text = spFM4(65)            'Externe Messsonde A
        flgSpeichern = False
        LBLFilename.Text = ""
        LBLMessort.Text = spFM4(42)
        LBLKommentar.Text = spFM4(44)
        LBLBearbeiter.Text = spFM4(43)
        If (FRMFM4.CMBMesstyp.SelectedIndex = 0) Then
            test = True 'Messaparatur deaktivieren und Pseudomesswerte einsetzen 
        End If

        LBLAnzeigeBreite.Text = spFM4(32)       'Beschriftung Anzeige des servomex 
        LBLAnzeigeDAuer.Text = spFM4(33)        'Beschriftung Samplesize des servomex 
        LBLAnzeigeGrenzwert.Text = spFM4(34)    'Beschriftung Grenzwert des servomex 
        LBLTitel.Text = spFM4(39)
        LBLStatus.Text = spFM4(36)
        LBLBeginn.Text = spFM4(40)
        LBLDauer.Text = spFM4(41)

        TXTAlarmThreshold.Text = "10"           'Grenzwert für Verfärbung der Funktionsbeschriftung
        TXTSamplePeriod.Text = 1000             'zu xäquivalenten Messrate einer Sonde; 1s*Anzahl in Dauer = #Messwerte je Tag 

        CMBAnzeige.Items.Clear()
        CMBAnzeige.Items.Add("1")
        CMBAnzeige.Items.Add("2")
        CMBAnzeige.Items.Add("5")
        CMBAnzeige.Items.Add("10")
        CMBAnzeige.Items.Add("30")
        CMBAnzeige.Items.Add("60")
        CMBAnzeige.SelectedIndex = 0

        CMBADauer.Items.Clear()
        CMBADauer.Items.Add("1")
        CMBADauer.Items.Add("2")
        CMBADauer.Items.Add("5")
        CMBADauer.Items.Add("10")
        CMBADauer.Items.Add("30")
        CMBADauer.Items.Add("60")
        CMBADauer.Items.Add("720")  '=12h
        CMBADauer.Items.Add("1440")  'Bereich 1 Tag =24h
        CMBADauer.Items.Add("2880")  'Bereich 2 Tage =48h 
        CMBADauer.Items.Add("4320")  'Bereich 3 Tage =72h 
        CMBADauer.SelectedIndex = 0

        CMDSpeichern.Text = spBUTT(4)
        CMDKopieren.Text = spBUTT(12)
        CMDDrucken.Text = spBUTT(13)
        CMDZurück.Text = spBUTT(10)
        CMDStart.Text = spBUTT(14)
        CMDStop.Text = spBUTT(15)

        TMRChartUpdate.Enabled = False
        TMRDataRate.Enabled = False

        CreateChart()

    End Sub

    Sub CreateChart()
        ' Create a XYChart object 
        Chart.setLicenseCode("CHARTDIRECTOR-LICENSE-CODE")
        Dim c As XYChart = New XYChart(904, 440)
        c.setPlotArea(50, 30, 845, 330, &HFFFFFF, -1, -1, &HCCCCCC, &HCCCCCC)

        ' Any pixel drawn outside the plot area needs to be clipped. The leftmost pixel may only be
        ' partialled covered when this option is enabled.
        c.setClipping()

        ' Add a legend box
        Dim b As LegendBox = c.addLegend2(30, 400, 6, "Arial Bold", 10)
        b.setBackground(&HFF000000, &HFF000000)
        b.setWidth(700)

        c.xAxis().setTickDensity(75, 15)
        c.xAxis().setWidth(2)
        c.yAxis().setWidth(2)

        If CHKLog.Checked = True Then
            c.yAxis().setLogScale3()            ' Logarithmische Achse 
        End If

        ' Series are drawn only while sampling runs. Any redraw after the timers stop produces an
        ' empty frame.
        If TMRDataRate.Enabled Then

            'Nur den Bereich der letzten n Minuten anzeigen
            Dim lastDateTime As Date = timeStamps(UBound(timeStamps))
            ' Start fills timeStamps with Nothing, so nothing is plotted until the first sample
            ' has reached the end of the array.
            If Not lastDateTime = Nothing Then
                ' The window spans Interval × sample count ms before the newest stamp. For
                ' example, 1 min of display gives 60 samples × 1000 ms = 60 s.
                c.xAxis().setDateScale(lastDateTime.AddSeconds(-TMRDataRate.Interval * timeStamps.Length / 1000), lastDateTime)
                c.xAxis().setLabelFormat("{value|hh:nn:ss}")

                Dim layer As LineLayer = c.addLineLayer2()
                layer.setXData(timeStamps)

                ' Add a red (FF0000) data set
                If Text5.Text = "_FAW.DAT" Then
                    layer.addDataSet(dataSeries1, &HFF0000, c.formatValue(dataSeries1(UBound(dataSeries1)), "S: <*bgColor=FFFFFF*> {value|2} "))
                    layer.addDataSet(dataSeries2, &HFFA500, c.formatValue(dataSeries2(UBound(dataSeries2)), "Sm: <*bgColor=FFFFFF*> {value|2} "))

                Else
                    layer.addDataSet(dataSeries1, &HFF0000, c.formatValue(dataSeries1(UBound(dataSeries1)), "E: <*bgColor=FFFFFF*> {value|2} "))
                    layer.addDataSet(dataSeries2, &HFFA500, c.formatValue(dataSeries2(UBound(dataSeries2)), "Em: <*bgColor=FFFFFF*> {value|2} "))

                End If

                Dim fvWarnung As Double = Val(TXTAlarmThreshold.Text)

                Dim m As Mark
                If Text5.Text = "_FAW.DAT" Then
                    m = c.yAxis().addMark(fvWarnung, &HFF0000, spFM4(34) + "= " + CStr(fvWarnung))      'spFM4(34) = Grenzwert: Standardeinstellung = zum Ein- und Ausschalten Funktionsbeschriftung 
                End If
                If Text5.Text = "_FAV.DAT" Then
                    m = c.yAxis().addMark(fvWarnung, &HFF0000, spFM4(98) + "= " + CStr(fvWarnung))      'spFM4(98) = Grenzwert: Standardeinstellung = zum Ein- und Ausschalten Funktionsbeschriftung 
                End If

                m.setAlignment(Chart.Left)
                m.setBackground(&HFFCCCC)

                ' The alarm banner tests only the current value (S or E), never the mean series.
                If dataSeries1(UBound(dataSeries1)) > fvWarnung Then
                    c.addText(575, 30, spFM4(92), "arialbi.ttf", 10, &HFFFFFF, Chart.TopRight).setBackground(&HDD0000)    'spFM4(92) = "!! ALARM !!" 
                End If
                ' ChartDirector treats &HFF000000 as transparent. The band between a data line and
                ' the threshold is therefore filled in translucent red only where the data lies
                ' above the threshold.
                c.addInterLineLayer(layer.getLine(0), m.getLine(), &H80FF8888, &HFF000000)
                c.addInterLineLayer(layer.getLine(1), m.getLine(), &H80FF8888, &HFF000000)

            End If
        End If

        ChartViewer1.Image = c.makeImage()

    End Sub

    Private Sub CMDStart_Click(sender As Object, e As EventArgs) Handles CMDStart.Click
        LBLFilename.Text = ""       'Dateiname im Anzeigefenster löschen 
        RichTextBox1.Text = ""      'Anzeigefenster löschen
        im = 0
        CMDStop.Select()

        ' Index 0 is test mode without a device; every other item is used directly as the port
        ' name. A port that cannot be opened is reported, and the recording does not start.
        On Error GoTo Fehler
        If FRMFM4.CMBMesstyp.SelectedIndex > 0 Then                 'Sonden ab Index 1 = "COM1" 

            If SerialPort1.IsOpen = True Then
                RemoveHandler SerialPort1.DataReceived, AddressOf SerialPort1_DataReceived
                Pause _
                    (0.1!) ' .01 geht gerde noch beim Start, Pause vermeidet einen großteil der Fehler beim Reconnect des FM4G io-Boards
                System.Windows.Forms.Application.DoEvents()
                SerialPort1.Close()
                AddHandler SerialPort1.DataReceived, AddressOf SerialPort1_DataReceived
            End If

            If SerialPort1.IsOpen = False Then
                ' COM1 Kommunikationsparameter festlegen
                With SerialPort1
                    .PortName = FRMFM4.CMBMesstyp.SelectedItem  '= "COM1"
                    ' Overrides the 2400 baud set in the designer.
                    .BaudRate = 9600
                    .Parity = IO.Ports.Parity.None      'keine Prüfbits senden
                    .StopBits = IO.Ports.StopBits.One   '1 Stopbit senden
                    .ReadBufferSize = 64
                    .WriteBufferSize = 64
                    ' The event fires for each byte; ReadLine in the handler then waits for a
                    ' complete line.
                    .ReceivedBytesThreshold = 1
                    .Encoding = System.Text.Encoding.ASCII
                    .Open()                             ' C O M 1   Port  öffnen und initialisieren
                    System.Windows.Forms.Application.DoEvents()
                    Dim Befehl As String = "A"
                    SerialPort1.WriteLine(Befehl)
                    RichTextBox1.SelectionColor = Color.Green
                    RichTextBox1.AppendText(Befehl & System.Environment.NewLine)
                    RichTextBox1.ScrollToCaret()
                    System.Windows.Forms.Application.DoEvents()
                    FRMFM4.CMBFilter.SelectedIndex = 1                  'Langzeitmittelung
                    FRMFM4.CMBMessFilter.SelectedIndex = 0              'Messbereich einstellen 
                End With
            End If
        End If

        WechselFM4 = -1 'nicht gedrückt
        LBLW.Text = "0.00"
        LBLWMaxA.Text = "0.00"
        LBLWm.Text = "0.00"
        LBLWmMaxA.Text = "0.00"
        MesswertE = 0.0!
        MesswertEm = 0.0!
        MesswertS = 0.0!
        MesswertSm = 0.0!

        ' One sample per second. For example, 10 min of display gives 600 points, and a duration
        ' of 1440 min gives 86400 s.
        sampleSize = Val(CMBAnzeige.SelectedItem) * 60       ' Anzahl der sichtbaren Werte
        dauer = Val(CMBADauer.SelectedItem) * 60              ' Anzahl der aufzunehmenden Sekunden
        startDateTime = nextDateTime            ' Datum und Zeit des Messbeginns
        StartZeit = Now                         ' Datum und Zeit des Messbeginns 
        nextDataTime = DateTime.Now
        LBLZeit1.Text = StartZeit               'Startzeit merken 
        LBLZeit2.Text = 0                       'je Sekunde +1
        InitAufzeichnung()
        CMBAnzeige.Enabled = False
        CMBADauer.Enabled = False
        CMDWechsel.Enabled = True

        ' ReDim discards the previous recording, and the length sets the visible window.
        ReDim dataSeries1(sampleSize - 1)
        ReDim dataSeries2(sampleSize - 1)

        ReDim timeStamps(sampleSize - 1)        'Ändern der Länge des timestamp Arrays

        ' Set the data to 0
        For i As Integer = 0 To UBound(timeStamps)
            timeStamps(i) = Nothing
        Next


        TMRDataRate.Enabled = True              'Timer_Messrate ein 
        TMRChartUpdate.Enabled = True           'Timer_Messfrequenz ein 
        Exit Sub
Fehler:
        MsgBox(Err.Description)
    End Sub

    Private Sub CMDStop_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CMDStop.Click
        im = 0
        On Error GoTo Fehler
        CMBAnzeige.Enabled = True
        CMBADauer.Enabled = True
        TMRDataRate.Enabled = False                         'Timer_Messrate aus 
        TMRChartUpdate.Enabled = False                      'Timer_Messfrequenz aus 
        CMDWechsel.Enabled = False

        If SerialPort1.IsOpen Then
            RemoveHandler SerialPort1.DataReceived, AddressOf SerialPort1_DataReceived
            Pause _
                (0.1!) ' .01 geht gerde noch beim Start, Pause vermeidet einen großteil der Fehler beim Reconnect des FM4G io-Boards
            System.Windows.Forms.Application.DoEvents()
            SerialPort1.Close()
            AddHandler SerialPort1.DataReceived, AddressOf SerialPort1_DataReceived
        End If

' The label is reached on both paths, so file 30 is closed whether or not an error occurred.
Fehler:
        FileClose(30)  ' Messwertdatei*.DAT schließen
    End Sub

    Private Sub InitAufzeichnung()
        TMRDataRate.Enabled = False       'Timer_Messrate aus 
        TMRChartUpdate.Enabled = False    'Timer_Messfrequenz aus
        FileClose(30)  ' Messwertdatei*.DAT schließen
        FileClose(31)  ' Messwertdatei*.DAT schließen
        ' Rows are appended to the temp files, so they are deleted first so that each recording
        ' starts empty.
        If My.Computer.FileSystem.FileExists(App7Path & "\~HF0000.TMP") Then Kill(App7Path & "\~HF0000.TMP")    'L09-FM File löschen 
        If My.Computer.FileSystem.FileExists(App7Path & "\~AF0000.TMP") Then Kill(App7Path & "\~AF0000.TMP")    'L09-FM File löschen 
        FileOpen(31, App7Path & "\~HF0000.TMP", OpenMode.Output)
        ' The layout written here is fixed at 15 lines: 6 header lines, 5 separator and label
        ' lines, 1 partial-duration line, and 3 closing lines including the S/Sm or E/Em heading.
        ' AufzeichnungSpeichern counts on exactly this order.
        Print(31, spFM4(50) & vbTab & LBLTitel.Text & vbCrLf)              'Meßwerte von ... reinschreiben:
        Print(31, spFM4(51) & vbTab & LBLZeit1.Text & vbCrLf)           'Start Anzeige ohne s 
        Print(31, spFM4(52) & vbTab & LBLZeit2.Text & vbCrLf)           'Dauer Anzeige ohne s 
        Print(31, spFM4(53) & vbTab & TXTBearbeiter.Text & vbCrLf)
        Print(31, spFM4(54) & vbTab & TXTMessort.Text & vbCrLf)
        Print(31, Replace(spFM4(55), " ", "") & vbTab & "-" & vbCrLf)
        Print(31, "-------------" & vbCrLf)
        Print(31, spFM4(56) & vbTab & vbCrLf)
        Print(31, spFM4(57) & vbTab & vbCrLf)
        Print(31, "-------------" & vbCrLf)
        Print(31, "                  " & vbCrLf)
        Print(31, spFM4(58), LBLZeit2.Text & vbCrLf)                    ' ohne s 
        Print(31, spFM4(59), "-" & vbCrLf)                              ' ohne s 
        Print(31, "                  " & vbCrLf)
        If InStr(Text5.Text, "_FAW") Then Print(31, "        " & vbTab & "S" & vbTab & "Sm" & vbCrLf)                ' = Messwerte
        If InStr(Text5.Text, "_FAV") Then Print(31, "        " & vbTab & "E" & vbTab & "Em" & vbCrLf)                ' = Messwerte
        Dim TempDat As String                                           'FM4 Zwischenspeicher der Daten
        If InStr(Text5.Text, "_FAW") Then TempDat = "        " & vbTab & "S" & vbTab & "Sm" & vbCrLf                 ' = Messwerte
        If InStr(Text5.Text, "_FAV") Then TempDat = "        " & vbTab & "E" & vbTab & "Em" & vbCrLf                 ' = Messwerte
        My.Computer.FileSystem.WriteAllText(App7Path & "\~AF0000.TMP", TempDat, True)   '= Messwerte
        FileClose(31)  ' Messwertdatei*.DAT schließen
    End Sub

    Private Sub CMDZurück_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CMDZurück.Click
        CMDStop.PerformClick()
        Close()
    End Sub

    Private Sub CMDSpeichern_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CMDSpeichern.Click
        On Error GoTo Fehler
        TMRChartUpdate.Enabled = False    'Timer_Messfrequenz aus
        TMRDataRate.Enabled = False       'Timer_Messrate aus
        With SaveFileDialog1
            .FileName = ""
            .Title = spFM4(61)                      'Datenspeicherung
            .InitialDirectory = App7ProjPath
            .Filter = "*.DAT|*.DAT"
        End With
        If SaveFileDialog1.ShowDialog() = DialogResult.OK Then
            Dim DateiGewählt As String
            DateiGewählt = SaveFileDialog1.FileName ' "_FAW / _FAV 
            ' The quantity suffix and extension are stripped from the chosen name, and the suffix
            ' of the current quantity is added back. "Messung_FAV.DAT" recorded as S becomes
            ' "Messung_FAW.DAT" and "Messung_FAW.JPG". Replace compares case-sensitively, so
            ' ".dat" in lower case stays in the name.
            Dim DateiStamm As String = Replace(Replace(Replace(DateiGewählt, "_FAW", ""), "_FAV", ""), ".DAT", "")
            Dim DateiPic As String = DateiStamm & Strings.Left(Text5.Text, 4) & ".JPG"
            Dim DateiDAT As String = DateiStamm & Strings.Left(Text5.Text, 4) & ".DAT"
            System.Windows.Forms.Application.DoEvents()
            LBLFilename.Text = DateiDAT
            CopyPicture(PicPrinter)
            ' The JPG is written only if CopyPicture left an image on the clipboard.
            If Clipboard.ContainsImage Then
                Clipboard.GetImage().Save(DateiPic.Replace("\", IO.Path.DirectorySeparatorChar), System.Drawing.Imaging.ImageFormat.Jpeg)
            End If
            AufzeichnungSpeichern(DateiStamm & Strings.Left(Text5.Text, 4))
        End If
        Exit Sub
Fehler:
        LBLFilename.Text = ""
        MsgBox(Err.Description)
    End Sub

    Sub AufzeichnungSpeichern(DateiOhneExt As String)
        FileClose(32) ' Zwischenspeicher schließen
        FileClose(31) ' Kopfdaten schließen
        FileClose(30) ' Messwertdatei*.DAT schließen
        On Error GoTo Fehler
        Dim LineString As String
        Dim nz As Integer
        Dim Dateiname As String = DateiOhneExt & ".DAT"
        If Dateiname <> "" Then
            FileOpen(30, Dateiname, OpenMode.Output)
            FileOpen(31, App7Path & "\~AF0000.TMP", OpenMode.Input)
            FileOpen(32, App7Path & "\~HF0000.TMP", OpenMode.Input)
            LineString = LineInput(32)
            Print(30, LineString & vbCrLf)
            LineString = LineInput(32)
            Print(30, LineString & vbCrLf)
            LineString = LineInput(32)
            Print(30, spFM4(52) & vbTab & LBLZeit2.Text & vbCrLf)        'H Dauer 
            LineString = LineInput(32)
            Print(30, spFM4(53) & vbTab & TXTBearbeiter.Text & vbCrLf)   'I Bearbeiter 
            LineString = LineInput(32)
            Print(30, spFM4(54) & vbTab & TXTMessort.Text & vbCrLf)      'J Messort 
            LineString = LineInput(32)
            Print(30, spFM4(55) & vbTab & TXTKommentar.Text & vbCrLf)    'K Kommentar
            For nz = 7 To 11                                            'Kommentar = 5 Zeilen (7 bis 11)
                LineString = LineInput(32)
                Print(30, LineString & vbCrLf)
            Next nz
            LineString = LineInput(32)
            Print(30, spFM4(58), LBLZeit2.Text & vbCrLf)                 'Teildauer
            For nz = 13 To 15                                           ' Alarmwerte
                LineString = LineInput(32)
                Print(30, LineString & vbCrLf)
            Next nz
            ' Messwerte laden
            LineString = LineInput(31)
            ' The header temp file already holds the column heading as its last line, so the first
            ' line of ~AF0000.TMP was read and dropped just above. Only the sample rows are copied
            ' here.
            While Not EOF(31)
                LineString = LineInput(31)
                Print(30, LineString & vbCrLf)
            End While
            FileClose(32) ' Zwischenspeicher schließen
            FileClose(31) ' Kopfdaten schließen
            FileClose(30) ' Messwertdatei*.DAT schließen
        End If
        Exit Sub
Fehler:
        FileClose(32) ' Zwischenspeicher schließen
        FileClose(31) ' Kopfdaten schließen
        FileClose(30) ' Messwertdatei*.DAT schließen
        LBLFilename.Text = ""
        MsgBox(Err.Description)
    End Sub

    Private Sub CMDKopieren_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CMDKopieren.Click
        TMRChartUpdate.Enabled = False    'Timer_Messfrequenz aus
        TMRDataRate.Enabled = False       'Timer_Messrate aus
        System.Windows.Forms.Application.DoEvents()
        CopyPicture(PicPrinter)
    End Sub

    Private Sub CMDDrucken_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CMDDrucken.Click
        TMRChartUpdate.Enabled = False    'Timer_Messfrequenz aus
        TMRDataRate.Enabled = False       'Timer_Messrate aus
        CopyPicture(PicPrinter)
        Printer.DefaultPageSettings.Landscape = True
        Printer.Print()
    End Sub

    ''' <summary>
    ''' Arrays are references, so the caller's array is shifted in place. The oldest entry is
    ''' dropped and the newest ends up at the last index. Each call costs one pass over the array,
    ''' for example 3600 moves for a 60-minute window.
    ''' </summary>
    Sub ShiftData(data As Object, newValue As Object)
        ' Shift data backwards by one unit 
        Dim i As Integer
        For i = 1 To UBound(data)
            data(i - 1) = data(i)
        Next
        ' Add the new value to the end 
        data(UBound(data)) = newValue
    End Sub

    Private Sub TMRDataRate_Tick(sender As Object, e As EventArgs) Handles TMRDataRate.Tick
        Dim RNW As Integer
        On Error GoTo Fehler
        If (FRMFM4.CMBMesstyp.SelectedIndex = 0) Then                     'Zum Testen ( Messgerät an RS-232 nicht verbunden )
            System.Windows.Forms.Application.DoEvents()
            'Messgerät deaktivieren und Pseudomesswerte einsetzen:
            Dim LineStringW, LineStringAV As String
            If Text5.Text = "_FAV.DAT" Then                             'FAV = E-Feldstärke
                ' The value is formatted with "0.00" and then any decimal comma is turned into a
                ' point, because Val reads only "." as the decimal separator.
                LineStringW = Replace(Format(CSng(30! * Math.Round(3.5 + Rnd() * 3, 1)), "0.00"), ",", ".") ' E in Volt/m 
                If RNW = 3 Then LineStringW = Replace(Format(CSng(10! * Math.Round(300.8 + Rnd() * 200.0, 1)), "0.00"), ",", ".") ' E in Volt/m  10 µW/m²
                RichTextBox1.Text = RichTextBox1.Text & vbLf & "E =   " & LineStringW & " mV/m"
                LineStringAV = Replace(Format(CSng(Math.Round(0.7 + Rnd() * 0.5, 1)), "0.00"), ",", ".")
                If RNW = 3 Then LineStringAV = Replace(Format(CSng(Math.Round(3000.8 + Rnd() * 2000.0, 1)), "0.00"), ",", ".") ' E in Volt/m 
                RichTextBox1.Text = RichTextBox1.Text & vbLf & "Em =   " & LineStringAV & " mV/m"
            Else
                'Pseudomesswerte einsetzen  (Integrale Leistungsflussdichte =  S  in Watt/QuadratMeter=2,65259E-03 W/m²
                LineStringW = Replace(Format(CSng(Math.Round(30.5 + Rnd() * 2, 1)), "0.00"), ",", ".") 'integrale Leistungsfluss
                If RNW = 3 Then LineStringW = Replace(Format(CSng(Math.Round(300.8 + Rnd() * 200.0, 1)), "0.00"), ",", ".") ' S in W/QuadratMeter 
                RichTextBox1.Text = RichTextBox1.Text & vbLf & "S =   " & LineStringW & " µW/m²"
                LineStringAV = Replace(Format(CSng(Math.Round(7.0! + Rnd() * 5, 1)), "0.00"), ",", ".")  'Pseudomesswerte einsetzen
                If RNW = 3 Then LineStringAV = Replace(Format(CSng(Math.Round(3000.8 + Rnd() * 2000.0, 1)), "0.00"), ",", ".") ' S in W/QuadratMeter 
                RichTextBox1.Text = RichTextBox1.Text & vbLf & "Sm =   " & LineStringAV & " µW/m²"
            End If

        End If

        nz_FM4 = RichTextBox1.Lines.Count '26-06-2012
        If nz_FM4 >= 2 Then
            Dim LineString, LineString2, Messzeile As String
            If (FRMFM4.CMBMesstyp.SelectedIndex = 0) Then
                ' In test mode the generator has just appended the S or E line and then the Sm or
                ' Em line. The next-to-last line therefore carries the current value and the last
                ' line the mean.
                LineString2 = RichTextBox1.Lines(RichTextBox1.Lines.Length - 2)   'vorletzte Zeile  Pre 
                LineString = RichTextBox1.Lines(RichTextBox1.Lines.Length - 1)     'letzte Zeile lesen Post
            Else
                If RichTextBox1.Lines.Length > 2 Then
                    ' With the device attached, the last line of the box is skipped and the two
                    ' before it are used. At least three lines must exist; otherwise both strings
                    ' stay Nothing and InStr finds no match.
                    LineString2 = RichTextBox1.Lines(RichTextBox1.Lines.Length - 3)   'vorletzte Zeile 
                    LineString = RichTextBox1.Lines(RichTextBox1.Lines.Length - 2)     'letzte Zeile lesen 
                End If
            End If
            ' "S =" does not match "Sm =", because the m sits between S and "=". Each line
            ' therefore updates only its own value. Seeing a line also switches Text5 to the
            ' quantity the device is actually sending.
            If InStr(LineString2, "S =") Then                   ' = Leistungsflussdichte
                Text5.Text = "_FAW.DAT"
                Messzeile = LineString2
                LBLW.Text = Messzeile
                Messzeile = Replace(Messzeile, "µW/m²", "")
                MesswertS = Val(Replace(Messzeile, "S =", ""))
                ' Val("") is 0, so after CMDWechsel blanks the peak label, the first value
                ' received becomes the new peak.
                If MesswertS >= Val(LBLWMaxA.Text) Then
                    LBLWMaxA.Text = Replace(Format(MesswertS, "0.00"), ",", ".")
                End If
            End If
            If InStr(LineString, "Sm =") Then
                Text5.Text = "_FAW.DAT"
                Messzeile = LineString
                LBLWm.Text = Messzeile
                Messzeile = Replace(Messzeile, "µW/m²", "")
                MesswertSm = Val(Replace(Messzeile, "Sm =", ""))
                If MesswertSm >= Val(LBLWmMaxA.Text) Then
                    LBLWmMaxA.Text = Replace(Format(MesswertSm, "0.00"), ",", ".")
                End If
            End If
            If InStr(LineString2, "E =") Then                     '  = E-Feldstärke V/m
                Text5.Text = "_FAV.DAT"
                Messzeile = LineString2
                LBLW.Text = Messzeile
                Messzeile = Replace(Messzeile, "mV/m", "")
                MesswertE = Val(Replace(Messzeile, "E =", ""))
                If MesswertE >= Val(LBLWMaxA.Text) Then
                    LBLWMaxA.Text = Replace(Format(MesswertE, "0.00"), ",", ".")
                End If
            End If
            If InStr(LineString, "Em =") Then
                Text5.Text = "_FAV.DAT"
                Messzeile = LineString
                LBLWm.Text = Messzeile
                Messzeile = Replace(Messzeile, "mV/m", "")
                MesswertEm = Val(Replace(Messzeile, "Em =", ""))
                If MesswertEm >= Val(LBLWmMaxA.Text) Then
                    LBLWmMaxA.Text = Replace(Format(MesswertEm, "0.00"), ",", ".")
                End If
            End If
        End If

        ' The box is emptied after 20 lines to keep Lines short. A reading pair split by the clear
        ' is lost for one tick.
        If nz_FM4 <= 20 Then
        Else
            RichTextBox1.Text = ""
        End If
        Exit Sub
Fehler:
        CMDStop.PerformClick()
    End Sub

    ''' <summary>
    ''' A threshold change redraws the chart at once, through ViewPortChanged into CreateChart.
    ''' </summary>
    Private Sub TXTAlarmThreshold_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TXTAlarmThreshold.TextChanged
        ChartViewer1.updateViewPort(True, False)
    End Sub

    Private Sub CMDWechsel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CMDWechsel.Click
        flg = Not flg
        toggle = True
        LBLWMaxA.Text = ""            ' Max Spitzen Wert auf "" setzen;  Beginn neue Messung dann
        If Text5.Text = "_FAV.DAT" Then
            If InStr(1, LBLTitel.Text, "mV/m") Then LBLTitel.Text = Replace(LBLTitel.Text, "mV/m", "µW/m²")    'ändern in Power Density W/sqm
            Text5.Text = "_FAW.DAT"
            TXTAlarmThreshold.Text = "900"
            LBLAnzeigeGrenzwert.Text = spFM4(34)            'in W/sqm
        Else
            If InStr(1, LBLTitel.Text, "µW/m²") Then LBLTitel.Text = Replace(LBLTitel.Text, "µW/m²", "mV/m")      'ändern in E in V/m
            Text5.Text = "_FAV.DAT"
            ' Converts a power-density threshold in µW/m² to field strength in mV/m with E = √(S ×
            ' 377 Ω). For example, 900 gives √339300 ≈ 582.49, which is shown as "582". The
            ' opposite switch does not convert; it resets the threshold to 900.
            TXTAlarmThreshold.Text = Format(Math.Sqrt(Val(TXTAlarmThreshold.Text) * 377), "0")
            LBLAnzeigeGrenzwert.Text = spFM4(98)            ' in V/m 
        End If
        ' Sent only when a port is open. The following Stop and Start then restart the recording
        ' under the new quantity.
        Data = "M" & vbCr
        If SerialPort1.IsOpen Then
            SerialPort1.WriteLine(Data)
        End If
        ' Start resets peaks, buffers and temp files and reopens the port, so the switch always
        ' begins a fresh recording.
        CMDStop.PerformClick()                                  'Beginn neue Messung
        CMDStart.PerformClick()                                 'Beginn neue Messung
    End Sub

    Private Sub TXTAlarmThreshold_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TXTAlarmThreshold.KeyPress
        ' Only Backspace, digits, a single "." and a "-" typed while the box holds at most one
        ' character get through.
        Select Case Asc(e.KeyChar)
            Case 8                              ' Backspace
            Case 45                             ' isMinus
                If Len(TXTAlarmThreshold.Text) > 1 Then e.Handled = True     ' Minus nur am Anfang erlaubt
                If InStr(TXTAlarmThreshold.Text, "-") > 0 Then                  'mehr als 1 - sind nicht erlaubt
                    e.Handled = True
                End If
            Case 46                             ' isDecimal
                If InStr(TXTAlarmThreshold.Text, ".") > 0 Then                  'mehr als 1 Punkt sind nicht erlaubt
                    e.Handled = True
                End If
            Case 48 To 57
            Case Else
                e.Handled = True
        End Select
    End Sub

    Private Sub TMRChartUpdate_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TMRChartUpdate.Tick
        'Sampling periode (s) 1000 ms
        On Error GoTo Fehler

        ' Get the current time
        AktZeit = Now
        ' Whole seconds since Start. Recording ends once this reaches dauer, for example at 60 for
        ' 1 min.
        delta = DateDiff("s", StartZeit, AktZeit)
        LBLZeit1.Text = StartZeit  'Startzeit merken 
        LBLZeit2.Text = delta      'Verlaufszeit merken 
        If (delta >= dauer) Then
            CMBAnzeige.Enabled = True
            CMBADauer.Enabled = True
            TMRDataRate.Enabled = False                     'Timer_Messrate aus 
            TMRChartUpdate.Enabled = False                  'Timer_Messfrequenz aus 
            CMDWechsel.Enabled = False
            FileClose(30)  ' Messwertdatei*.DAT schließen
            System.Windows.Forms.Application.DoEvents()

            If SerialPort1.IsOpen Then
                RemoveHandler SerialPort1.DataReceived, AddressOf SerialPort1_DataReceived
                Pause _
                    (0.1!) ' .01 geht gerde noch beim Start, Pause vermeidet einen großteil der Fehler beim Reconnect des FM4G io-Boards
                System.Windows.Forms.Application.DoEvents()
                SerialPort1.Close()
                AddHandler SerialPort1.DataReceived, AddressOf SerialPort1_DataReceived
            End If
            System.Windows.Forms.Application.DoEvents()
            Exit Sub
        End If

        ' One sample is pushed per elapsed interval, all carrying the current values, so late
        ' ticks do not stretch the time axis. Start sets nextDataTime to the start time.
        While (nextDataTime < DateTime.Now)
            dataY1 = 0.0
            dataY2 = 0.0
            If Text5.Text = "_FAW.DAT" Then
                dataY1 = MesswertS
                dataY2 = MesswertSm
            Else
                dataY1 = MesswertE
                dataY2 = MesswertEm
            End If
            nextDataTime = nextDataTime.AddMilliseconds(TMRDataRate.Interval)
            ShiftData(dataSeries1, dataY1)
            ShiftData(dataSeries2, dataY2)
            ShiftData(timeStamps, nextDataTime)
        End While

        'Neue Werte in den Zwischenspeicher schreiben für Kopf-/Matrixdaten
        Dim value As String = TimeValue(CStr(AktZeit))
        Dim newValue As String = value & vbTab & Format(dataY1, "fixed") & vbTab & Format(dataY2, "fixed") & vbCrLf
        My.Computer.FileSystem.WriteAllText(App7Path & "\~AF0000.TMP", newValue, True)   '= Messwerte

        ' Triggers ViewPortChanged, which rebuilds the whole chart image.
        ChartViewer1.updateViewPort(True, False)
        Exit Sub
Fehler:
        CMBAnzeige.Enabled = True
        CMBADauer.Enabled = True
        TMRDataRate.Enabled = False                     'Timer_Messrate aus 
        TMRChartUpdate.Enabled = False                  'Timer_Messfrequenz aus 
        CMDWechsel.Enabled = False
        If SerialPort1.IsOpen Then
            RemoveHandler SerialPort1.DataReceived, AddressOf SerialPort1_DataReceived
            Pause _
                (0.1!) ' .01 geht gerde noch beim Start, Pause vermeidet einen großteil der Fehler beim Reconnect des FM4G io-Boards
            System.Windows.Forms.Application.DoEvents()
            SerialPort1.Close()
            AddHandler SerialPort1.DataReceived, AddressOf SerialPort1_DataReceived
        End If

    End Sub

    Private Sub ChartViewer1_ViewPortChanged(ByVal sender As Object, ByVal e As ChartDirector.WinViewPortEventArgs) _
        Handles ChartViewer1.ViewPortChanged
        CreateChart()
    End Sub

    Private Sub TXTSamplePeriod_TextChanged(sender As Object, e As EventArgs) Handles TXTSamplePeriod.TextChanged
        ' Sets the chart tick in ms; the text must convert to a positive whole number.
        TMRChartUpdate.Interval = TXTSamplePeriod.Text         ' Sampling periode in ms
    End Sub

    Private Sub Printer_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles Printer.PrintPage

        Dim graphic As System.Drawing.Graphics = e.Graphics
        Dim image As Image
        ' The page prints whatever image CopyPicture last placed on the clipboard; without one it stays empty.
        If Clipboard.ContainsImage Then
            image = Clipboard.GetImage()
        End If
        If image Is Nothing Then Exit Sub

        Dim point As Point = New Point(e.MarginBounds.Left, e.MarginBounds.Top)
        Dim rectangle As Rectangle =
                New Rectangle(point.X, point.Y, image.Width,
                              image.Height)

        graphic.DrawImage(image, rectangle)

    End Sub

    Private Sub LBLTitel_Click(sender As Object, e As EventArgs) Handles LBLTitel.Click
        RichTextBox1.Visible = Not RichTextBox1.Visible
    End Sub

    Private Sub CMBAnzeige_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CMBAnzeige.SelectedIndexChanged

    End Sub

    Private Sub SerialPort1_DataReceived(sender As Object, e As IO.Ports.SerialDataReceivedEventArgs) Handles SerialPort1.DataReceived
        On Error GoTo Fehler
        Dim data As String = SerialPort1.ReadLine

        ' ASCII decoding turns every byte above 127 into "?", so the unit strings are restored
        ' before the parser looks for "µW/m²" and "mV/m".
        data = Replace(data, "?W/m?", "µW/m²")
        data = Replace(data, "?mV/m?", "mV/m")
        ' DataReceived runs on a thread-pool thread, so the text box is updated through Invoke on
        ' the UI thread.
        RichTextBox1.Invoke(New AnzDlg(AddressOf Anzeigen), New Object() {data})
Fehler:
    End Sub

    Private Delegate Sub AnzDlg(s As String)

    Private Sub Anzeigen(ByVal data As String)
        RichTextBox1.SelectedText = String.Empty
        RichTextBox1.SelectionColor = Color.Blue
        ' No line break is added here. The tick parser splits on the box's own lines, so each
        ' reading must arrive as its own line.
        RichTextBox1.AppendText(data)
        RichTextBox1.ScrollToCaret()
    End Sub


End Class
