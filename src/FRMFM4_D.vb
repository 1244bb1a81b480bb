' Shows live field-strength readings, either received from a serial instrument or, when the first
' entry of the measurement-type list on FRMFM4 is chosen, generated at random. Start opens the
' port named in that list and sends a command. Incoming lines are appended to RichTextBox1 from
' the port's thread, and every 500 ms the timer reads the last lines of that log, parses the
' current and averaged values, keeps their maxima and colours the bars. Text5 holds the unit set
' ("_FDW.DSP" for S/Sm in µW/m², "_FDV.DSP" for E/Em in mV/m), which decides what the generator
' writes and the suffix of saved files. Saving and printing both take the picture from the
' clipboard after CopyPicture.
Imports System.Drawing.Printing
Imports System.IO.Ports
Imports System.Text

Public Class FRMFM4_D
    ''' <summary>
    ''' Line count of the log at the last tick; it decides whether there is enough to parse and when
    ''' the log is cleared.
    ''' </summary>
    Private nz_FM4 As Integer
    Private icheck As Boolean = True

    Private Sub FRMFM4_D_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Docks beside FRMFM4, so that form must already be loaded and placed; its list selections
        ' are read here and throughout this form.
        Left = FRMFM4.Left + FRMFM4.Width
        Top = 0
        Width = 942
        Height = 644
        Me.Text = spFM4(65)
        flgSpeichern = False
        MDIForm1.ParentForms()
        LBLFilename.Text = ""
        TXTMessort.Text = ""
        RichTextBox1.Text = ""
        ' Index 0 of CMBMesstyp is the mode without a port, in which the timer writes random
        ' values instead of reading the instrument.
        If FRMFM4.CMBMesstyp.SelectedIndex = 0 Then test = True
        CMDSpeichern.Text = spBUTT(4)
        CMDKopieren.Text = spBUTT(12)
        CMDDrucken.Text = spBUTT(13)
        CMDZurück.Text = spBUTT(10)
        CMDStart.Text = spBUTT(14)
        CMDStop.Text = spBUTT(15)
        CMDWechsel.Text = spBUTT(35)
        LBLTitelMaxA.Text = spFM4(75)
        LBLTitelmMaxA.Text = spFM4(76)
        LBLTitelW.Text = spFM4(66)
        LBLTitelWm.Text = spFM4(67)
        LBLMessort.Text = spFM4(54)
        ' The timer and the unit-switch button stay off until Start is clicked.
        TMRWerte.Enabled = False
        CMDWechsel.Enabled = False
        x_meßwert = 0
        y_meßwert = 0
        z_meßwert = 0
        xyz_meßwert = 0
    End Sub

    Private Sub TMRWerte_Tick(sender As Object, e As EventArgs) Handles TMRWerte.Tick
        Dim Ri As Integer
        Dim Scan, Lastbefehl, Wert As String
        Dim E_d As String
        Dim S_d As String
        Dim Sm_d As String
        Dim S As Single
        Dim Sm As Single
        Dim Ew As Single
        Dim Em As Single

        ' With no port selected, each tick appends two random lines: the current value, then the
        ' averaged one, in the unit set given by Text5. The decimal comma is replaced with a dot
        ' so that Val can read the text back below.
        If FRMFM4.CMBMesstyp.SelectedIndex = 0 Then
            Application.DoEvents()
            If Text5.Text = "_FDV.DSP" Then
                ' Example: with Rnd() = 0.5, 30 * Round(3.5 + 1.0, 1) = 135, written as "135.00".
                E_d = Replace(Format(CSng(30 * Math.Round(3.5 + Rnd() * 2, 1)), "0.00"), ",", ".")
                If Ri = 3 Then E_d = Replace(Format(CSng(10 * Math.Round(300.8 + Rnd() * 200.0, 1)), "0.00"), ",", ".")
                RichTextBox1.Text = RichTextBox1.Text & vbLf & "E =   " & E_d & " mV/m"
                Sm_d = Replace(Format(CSng(Math.Round(0.3 + Rnd() * 0.1, 1)), "0.00"), ",", ".")
                If Ri = 3 Then Sm_d = Replace(Format(CSng(Math.Round(3000.8 + Rnd() * 2000.0, 1)), "0.00"), ",", ".")
                RichTextBox1.Text = RichTextBox1.Text & vbLf & "Em =   " & Sm_d & " mV/m"
            Else
                S_d = Replace(Format(CSng(Math.Round(30.5 + Rnd() * 0.2, 1)), "0.00"), ",", ".")
                If Ri = 3 Then S_d = Replace(Format(CSng(Math.Round(300.8 + Rnd() * 200.0, 1)), "0.00"), ",", ".")
                RichTextBox1.Text = RichTextBox1.Text & vbLf & "S =   " & S_d & " µW/m²"
                Sm_d = Replace(Format(CSng(Math.Round(3 + Rnd() * 0.1, 1)), "0.00"), ",", ".")
                If Ri = 3 Then Sm_d = Replace(Format(CSng(Math.Round(3000.8 + Rnd() * 2000.0, 1)), "0.00"), ",", ".")
                RichTextBox1.Text = RichTextBox1.Text & vbLf & "Sm =   " & Sm_d & " µW/m²"
            End If
        End If
        Dim fmax As Single
        fmax = 5000
        Ri = 9
        Dim f As Single

        ' Maps a reading onto the 380-pixel scale whose top is 5000, so f = 0.076. For example, S
        ' = 30.6 gives 2.3256 and 4500 gives 342, the height of the 4500 tick on PicSkalaL.
        f = 380 / fmax
        nz_FM4 = RichTextBox1.Lines.Count
        ' Any parse or index error jumps to Fehler, so the log is still trimmed.
        On Error GoTo Fehler
        ' At least two log lines are needed to read a value pair.
        If nz_FM4 >= 2 Then
            If FRMFM4.CMBMesstyp.SelectedIndex = 0 Then
                ' In generator mode the pair just written is the last two lines.
                Lastbefehl = RichTextBox1.Lines(RichTextBox1.Lines.Length - 2)
                Scan = RichTextBox1.Lines(RichTextBox1.Lines.Length - 1)
            Else
                ' From the port, the pair ending one line earlier is used, so the last line is
                ' left out.
                Lastbefehl = RichTextBox1.Lines(RichTextBox1.Lines.Length - 3)
                Scan = RichTextBox1.Lines(RichTextBox1.Lines.Length - 2)
            End If
            ' The label inside the line chooses the block. A parsed S or E line also sets Text5,
            ' so the file suffix follows what the log actually contains.
            If InStr(Lastbefehl, "S =") <> 0 Then
                Text5.Text = "_FDW.DSP"
                Wert = Lastbefehl
                LBLW.Text = Wert
                Wert = Replace(Wert, "µW/m²", "")
                ' After the unit and label are removed, Val reads the leading number and skips the
                ' spaces, so "S =   30.60 " gives 30.6.
                S = Val(Replace(Wert, "S =", ""))
                ' Running maximum. It is written back with a dot decimal so the next Val
                ' comparison reads the same number.
                If S >= Val(LBLWMaxA.Text) Then
                    LBLWMaxA.Text = Replace(Format(S, "0.00"), ",", ".")
                End If
                ' FindACol gets the fixed range 9 and the pixel-scaled value for the current
                ' reading and for the maximum.
                LBLWertCol.BackColor = FindACol(Ri, S * f)
                LBLACol.BackColor = FindACol(Ri, Val(LBLWMaxA.Text) * f)
            End If
            If InStr(Scan, "Sm =") <> 0 Then
                Text5.Text = "_FDW.DSP"
                Wert = Scan
                LBLWm.Text = Wert
                Wert = Replace(Wert, "µW/m²", "")
                Sm = Val(Replace(Wert, "Sm =", ""))
                If Sm >= Val(LBLWmMaxA.Text) Then
                    LBLWmMaxA.Text = Replace(Format(Sm, "0.00"), ",", ".")
                End If
                LBLWertmCol.BackColor = FindACol(Ri, Sm * f)
                LBLAmCol.BackColor = FindACol(Ri, Val(LBLWmMaxA.Text) * f)
            End If
            ' The E blocks share their labels and maxima with the S blocks. Only Start or the unit
            ' switch reset the maxima to "0.00".
            If InStr(Lastbefehl, "E =") <> 0 Then
                Text5.Text = "_FDV.DSP"
                Wert = Lastbefehl
                LBLW.Text = Wert
                Wert = Replace(Wert, "mV/m", "")
                Ew = Val(Replace(Wert, "E =", ""))
                If Ew >= Val(LBLWMaxA.Text) Then
                    LBLWMaxA.Text = Replace(Format(Ew, "0.00"), ",", ".")
                End If
                LBLWertCol.BackColor = FindACol(Ri, Ew * f)
                LBLACol.BackColor = FindACol(Ri, Val(LBLWMaxA.Text) * f)
            End If
            If InStr(Scan, "Em =") <> 0 Then
                Text5.Text = "_FDV.DSP"
                Wert = Scan
                LBLWm.Text = Wert
                Wert = Replace(Wert, "mV/m", "")
                Em = Val(Replace(Wert, "Em =", ""))
                If Em >= Val(LBLWmMaxA.Text) Then
                    LBLWmMaxA.Text = Replace(Format(Em, "0.00"), ",", ".")
                End If
                LBLWertmCol.BackColor = FindACol(Ri, Em * f)
                LBLAmCol.BackColor = FindACol(Ri, Val(LBLWmMaxA.Text) * f)
            End If
        End If
Fehler:
        ' Runs after normal parsing and after an error. Past 20 lines the log is emptied, so the
        ' next ticks skip parsing until two new lines exist.
        If nz_FM4 > 20 Then RichTextBox1.Text = ""
    End Sub

    Private Sub CMDStart_Click(sender As Object, e As EventArgs) Handles CMDStart.Click
        Dim Scan As String
        LBLFilename.Text = ""
        RichTextBox1.Text = ""
        im = 0
        nz = 0
        ' The timer is running before the port is opened. If opening fails, the handler jumps to
        ' Fehler, which stops it again and shows the error.
        TMRWerte.Enabled = True
        CMDWechsel.Enabled = True
        CMDStop.Select()
        On Error GoTo Fehler
        ' An open port is closed with its DataReceived handler detached, so no read runs during
        ' Close. The handler is reattached for the next Open.
        If SerialPort1.IsOpen = True Then
            RemoveHandler SerialPort1.DataReceived, AddressOf SerialPort1_DataReceived
            Pause(0.1)
            Application.DoEvents()
            SerialPort1.Close()
            AddHandler SerialPort1.DataReceived, AddressOf SerialPort1_DataReceived
        End If
        If FRMFM4.CMBMesstyp.SelectedIndex > 0 Then
            If SerialPort1.IsOpen = False Then
                With SerialPort1
                    ' The selected item itself is used as the port name, so every entry after the
                    ' first must be a port name.
                    .PortName = FRMFM4.CMBMesstyp.SelectedItem
                    .BaudRate = 9600
                    .Parity = Parity.None
                    .StopBits = StopBits.One
                    .ReadBufferSize = 2024
                    .WriteBufferSize = 512
                    .Encoding = Encoding.ASCII
                    .Open()
                End With
            End If
            Scan = "A" & vbCr
            ' WriteLine adds the port's NewLine after the CR. The command is echoed to the log in
            ' green to set it apart from received data.
            SerialPort1.WriteLine(Scan)
            RichTextBox1.SelectionColor = Color.Green
            RichTextBox1.AppendText(Scan & Environment.NewLine)
            RichTextBox1.ScrollToCaret()
            Application.DoEvents()
            FRMFM4.CMBFilter.SelectedIndex = 1
            FRMFM4.CMBMessFilter.SelectedIndex = 0
        End If

        ' -1 is True in VB; the unit-switch button toggles this flag.
        WechselFM4 = -1
        LBLW.Text = "0.00"
        LBLWMaxA.Text = "0.00"
        LBLWm.Text = "0.00"
        LBLWmMaxA.Text = "0.00"
        CMDWechsel.Enabled = True

        toggle = True
        If FRMFM4.CMBMesstyp.SelectedIndex = 0 Then
            TMRWerte.Interval = 500
        Else
            TMRWerte.Interval = 500
        End If


        SetColorScaleF_0bis5000()
        LBLBeginn.Text = spFM4(88) & " " & Trim(Date.Now)


        Exit Sub
        Resume Next
Fehler:
        ' Reached when the port cannot be opened or written: polling stops and the error text is
        ' shown.
        TMRWerte.Enabled = False
        CMDWechsel.Enabled = False
        MsgBox(Err.Description)
    End Sub
    Private Sub CMDStop_Click(sender As Object, e As EventArgs) Handles CMDStop.Click
        ' The end time is kept in LBLEnde so that a later save records it.
        LBLEnde.Text = spFM4(89) & " " & Trim(Date.Now)
        TMRWerte.Enabled = False
        CMDWechsel.Enabled = False
        Application.DoEvents()
        If SerialPort1.IsOpen = True Then
            RemoveHandler SerialPort1.DataReceived, AddressOf SerialPort1_DataReceived
            Pause(0.1)
            SerialPort1.Close()
            AddHandler SerialPort1.DataReceived, AddressOf SerialPort1_DataReceived
        End If

    End Sub

    Private Sub CMDZurück_Click(sender As Object, e As EventArgs) Handles CMDZurück.Click
        ' Stopping first closes the port before the form goes away.
        CMDStop.PerformClick()
        MDIForm1.ParentForms()
        Me.Close()
    End Sub
    Private Sub CMDSpeichern_Click(sender As Object, e As EventArgs) Handles CMDSpeichern.Click
        Dim d1 As String
        Dim Datei As String
        Dim Auf As String
        Dim Dat As String
        On Error GoTo Fehler

        With SaveFileDialog1
            .FileName = ""
            .Title = spFM4(61)
            .InitialDirectory = App7Path + "\Aufzeichnung"
            .Filter = "*.DSP|*.DSP"
        End With
        If SaveFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            Dat = SaveFileDialog1.FileName
            ' Example: picking "Messung_FDW.DSP" while Text5 is "_FDV.DSP" gives base
            ' "Messung_FDV", saved as Messung_FDV.JPG and Messung_FDV.DSP.
            Auf = Replace(Replace(Replace(Dat, "_FDW", ""), "_FDV", ""), ".DSP", "") & Strings.Left(Text5.Text, 4)
            d1 = Auf & ".JPG"
            Datei = Auf & ".DSP"
            Application.DoEvents()
            LBLFilename.Text = Datei
            CopyPicture(PicPrinter)
            ' The record is written only if CopyPicture left an image on the clipboard; otherwise
            ' nothing is saved and no message appears.
            If Clipboard.ContainsImage Then
                Clipboard.GetImage.Save(d1.Replace("\", IO.Path.DirectorySeparatorChar), Imaging.ImageFormat.Jpeg)
                AufzeichnungSpeichern(Auf)
            End If
        End If
        Exit Sub
Fehler:
        LBLFilename.Text = ""
        MsgBox(Err.Description)
    End Sub

    Sub AufzeichnungSpeichern(DateiOhneExt As String)
        Dim Datei As String
        Dim d As String
        On Error GoTo Fehler
        Datei = DateiOhneExt & ".DSP"
        If Datei = "" Then Exit Sub
        ' Writes one value per line in a fixed order: current values, maxima, start, end, location
        ' (written twice), then three list indices. Any reader must keep this order.
        FileOpen(30, Datei, OpenMode.Output)
        d = LBLW.Text : Print(30, d & vbCrLf)           'Messwert
        d = LBLWm.Text : Print(30, d & vbCrLf)           'Messwert

        d = LBLWMaxA.Text : Print(30, d & vbCrLf)           'MaxAllpass
        d = LBLWmMaxA.Text : Print(30, d & vbCrLf)           'MaxAllpass
        d = LBLBeginn.Text : Print(30, d & vbCrLf)           'Start Messung
        d = LBLEnde.Text : Print(30, d & vbCrLf)           'Ende Messung
        d = TXTMessort.Text : Print(30, d & vbCrLf)           'Messort
        Print(30, d & vbCrLf)
        ' The Integer indices are converted to text implicitly, so the file holds the selected
        ' mode and filter positions as numbers.
        d = FRMFM4.CMBMesstyp.SelectedIndex : Print(30, d & vbCrLf)
        d = FRMFM4.CMBFilter.SelectedIndex : Print(30, d & vbCrLf)
        d = FRMFM4.CMBMessFilter.SelectedIndex : Print(30, d & vbCrLf)
        FileClose(30)
        Exit Sub
Fehler:
        ' Closes the file on any write error and reports it; the partly written file stays on disk.
        FileClose(30)
        LBLFilename.Text = ""
        MsgBox(Err.Description)
    End Sub

    Private Sub CMDKopieren_Click(sender As Object, e As EventArgs) Handles CMDKopieren.Click
        ' Copying freezes the display by stopping the timer, and nothing here starts it again.
        TMRWerte.Enabled = False
        Application.DoEvents()
        CopyPicture(PicPrinter)
    End Sub

    Private Sub CMDDrucken_Click(sender As Object, e As EventArgs) Handles CMDDrucken.Click
        CopyPicture(PicPrinter)
        Printer.DefaultPageSettings.Landscape = True
        ' Print raises Printer_PrintPage, which draws whatever image is then on the clipboard.
        Printer.Print()
    End Sub
    Private Sub Printer_PrintPage(sender As Object, e As PrintPageEventArgs) Handles Printer.PrintPage
        Dim formGraphics As Graphics = e.Graphics
        Dim imagePrinter As Image
        ' If the clipboard holds no image, the page is left blank.
        If Clipboard.ContainsImage = True Then imagePrinter = Clipboard.GetImage
        If imagePrinter Is Nothing Then Exit Sub
        Dim pointPrinter As New Point(e.MarginBounds.Left, e.MarginBounds.Top)
        ' The image is drawn at its own pixel size from the top-left margin, without scaling to
        ' the page.
        Dim rectPrinter As New Rectangle(pointPrinter.X, pointPrinter.Y, imagePrinter.Width, imagePrinter.Height)
        formGraphics.DrawImage(imagePrinter, rectPrinter)
    End Sub
    ''' <summary>
    ''' Runs on a port worker thread, not the UI thread.
    ''' </summary>
    Private Sub SerialPort1_DataReceived(sender As Object, e As SerialDataReceivedEventArgs) Handles SerialPort1.DataReceived
        Dim data As String
        On Error GoTo Fehler
        ' ReadLine waits for the port's NewLine. Any read error ends the handler without output.
        data = SerialPort1.ReadLine
        ' With ASCII encoding, µ and ² arrive as "?", so the unit texts are restored before the
        ' timer parses them.
        data = Replace(data, "?W/m?", "µW/m²")
        data = Replace(data, "?mV/m?", "mV/m")
        ' Invoke passes the line to the UI thread, because the RichTextBox may only be changed
        ' there.
        RichTextBox1.Invoke(New AnzDlg(AddressOf Anzeigen), New Object() {data})
Fehler:
    End Sub

    Private Delegate Sub AnzDlg(s As String)

    Private Sub Anzeigen(data As String)
        ' Removes any text the user selected, then appends the received data in blue.
        RichTextBox1.SelectedText = String.Empty
        RichTextBox1.SelectionColor = Color.Blue
        RichTextBox1.AppendText(data)
        RichTextBox1.ScrollToCaret()

    End Sub

    Private Sub LBLTitelE_Click(sender As Object, e As EventArgs) Handles LBLTitelW.Click
        ' Clicking the value title shows or hides the raw log.
        RichTextBox1.Visible = Not RichTextBox1.Visible
    End Sub

    Private Sub CMDWechsel_Click(sender As Object, e As EventArgs)
        WechselFM4 = Not WechselFM4
    End Sub

    Private Sub PicSkalaR_Paint(sender As Object, e As PaintEventArgs) Handles PicSkalaR.Paint
        Dim TextLine As String
        Dim i As Integer
        Dim Pos As Integer
        Dim drawFont As New Drawing.Font("MS Sans Serif", 7.5, FontStyle.Regular)
        SetColorScaleFM4_0bis200(PicSkalaR)
        i = -1
        Pos = 0
        Do
            i = i + 1
            TextLine = Str(200 - i * 20)
            ' Pos steps by 38 to 380. The label at Pos 0 is skipped, so ten labels from 180 down
            ' to 0 are drawn, each centred on its tick.
            If Pos > 0 Then e.Graphics.DrawString(TextLine, drawFont, Drawing.Brushes.Black, 16, Pos - drawFont.Height / 2)
            Pos = Pos + 38
        Loop Until Pos > 380
        drawFont.Dispose()
    End Sub

    Private Sub PicSkalaL_Paint(sender As Object, e As PaintEventArgs) Handles PicSkalaL.Paint
        Dim TextLine As String
        Dim i As Integer
        Dim Pos As Integer

        Dim drawFont As New Drawing.Font("MS Sans Serif", 7.5, FontStyle.Regular)
        SetColorScaleFM4_0bis5000(PicSkalaL)
        i = -1
        Pos = 0
        Do
            i = i + 1
            TextLine = Str(5000 - i * 500)
            ' Labels 4500 down to 0 are right-aligned against x = 34 by subtracting their measured
            ' width.
            If Pos > 0 Then e.Graphics.DrawString(TextLine, drawFont, Drawing.Brushes.Black, 34 - e.Graphics.MeasureString(TextLine, drawFont).Width, Pos - drawFont.Height / 2)
            Pos = Pos + 38
        Loop Until Pos > 380
        drawFont.Dispose()
    End Sub

    Private Sub CMDWechsel_Click_1(sender As Object, e As EventArgs) Handles CMDWechsel.Click
        WechselFM4 = Not WechselFM4
        LBLW.Text = "0.00"
        LBLWMaxA.Text = "0.00"
        LBLWm.Text = "0.00"
        LBLWmMaxA.Text = "0.00"
        ' Swaps the unit set used for file suffixes and for the generator's output.
        If Text5.Text = "_FDW.DSP" Then
            Text5.Text = "_FDV.DSP"
        ElseIf Text5.Text = "_FDV.DSP" Then
            Text5.Text = "_FDW.DSP"
        End If

        If SerialPort1.IsOpen = True Then
            Dim Scan As String
            Scan = "M" & vbCr
            ' Write sends only "M" and CR, with no NewLine, unlike the command at Start.
            SerialPort1.Write(Scan)

            RichTextBox1.SelectionColor = Color.Green
            RichTextBox1.AppendText(Scan & Environment.NewLine)
            RichTextBox1.ScrollToCaret()
            ' The log is emptied so lines in the old unit are not parsed after the switch.
            RichTextBox1.Text = ""
        End If

        ' Restarting closes and reopens the port, resends the start command and records a new
        ' start time.
        CMDStop.PerformClick()
        CMDStart.PerformClick()
    End Sub

End Class
