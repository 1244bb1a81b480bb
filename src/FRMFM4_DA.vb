' Opens a saved recording (*FDW.DSP or *FDV.DSP) chosen by the user, shows its lines in this
' form's labels and copies its filter settings back to FRMFM4. The load handler then colours four
' indicator labels on a 0 to 5000 scale, and the two scale pictures paint their tick labels.
' Loading must come before the colouring, because the colours are computed from the label text the
' file fills in. Copy and print both go through CopyPicture, and the print handler takes its image
' from the clipboard.
Imports System.Drawing.Printing

Public Class FRMFM4_DA
    Dim nz_FM4 As Integer
    Private Sub FRMFM4_DA_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Docks the window against the right edge of FRMFM4.
        Me.Left = FRMFM4.Left + FRMFM4.Width
        Me.Top = 0
        Me.Width = 942
        Me.Height = 644

        Me.Text = spFM4(65)

        flgSpeichern = False
        LBLMessort.Text = spFM4(54)

        LBLFilename.Text = ""
        TXTMessort.Text = ""

        RichTextBox1.Text = ""
        ' test is only ever set True here, never reset to False, so an earlier True value
        ' survives.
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

        CMDWechsel.Enabled = False

        x_meßwert = 0
        y_meßwert = 0
        z_meßwert = 0
        xyz_meßwert = 0

        ' Fills LBLW, LBLWm and the max labels that are parsed below; if the dialog is cancelled
        ' they keep whatever text they had.
        Call AufzeichnungÖffnen()

        Dim wert_max, wert_min, balken_min, balken_max, skala_max, wert As Single
        Dim bereich As Integer

        wert_min = 0
        wert_max = 5000
        bereich = 9

        balken_min = 0
        balken_max = 380
        skala_max = 380

        balken_max = skala_max
        ' Pixels per unit: 380 / 5000 = 0.076, so a value of 2500 maps to 190.
        wert = ((balken_max - balken_min) / (wert_max - wert_min))

        Dim txt As String
        ' Unit text is stripped first, so "S = 123.4 µW/m²" becomes " 123.4 " and Val yields
        ' 123.4; a text with neither prefix leaves wertW at 0.
        txt = LBLW.Text
        txt = Replace(txt, "µW/m²", "")
        txt = Replace(txt, "mV/m", "")
        txt = Replace(txt, spFM4(10), "")

        Dim wertW As Double
        If InStr(txt, "S =") Then wertW = Val(Replace(txt, "S =", ""))
        If InStr(txt, "E =") Then wertW = Val(Replace(txt, "E =", ""))

        txt = LBLWm.Text
        txt = Replace(txt, "µW/m²", "")
        txt = Replace(txt, "mV/m", "")
        txt = Replace(txt, spFM4(10), "")

        Dim wertWm As Double
        If InStr(txt, "Em =") Then wertWm = Val(Replace(txt, "Em =", ""))
        If InStr(txt, "Sm =") Then wertWm = Val(Replace(txt, "Sm =", ""))

        Call SetColorScaleF_0bis5000()

        ' FindACol gets range 9 and the scaled pixel position of each value.
        LBLWertCol.BackColor = FindACol(bereich, wertW * wert)
        LBLACol.BackColor = FindACol(bereich, Val(LBLWMaxA.Text) * wert)
        LBLWertmCol.BackColor = FindACol(bereich, wertWm * wert)
        LBLAmCol.BackColor = FindACol(bereich, Val(LBLWmMaxA.Text) * wert)

    End Sub

    Private Sub CMDZurück_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMDZurück.Click
        MDIForm1.ParentForms()
        Me.Close()
    End Sub
    Private Sub CMDKopieren_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMDKopieren.Click
        ' Lets pending repaints finish so the copied picture is current.
        Application.DoEvents()
        Call CopyPicture(PicPrinter)
    End Sub

    Private Sub CMDDrucken_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMDDrucken.Click
        Call CopyPicture(PicPrinter)

        ' Print raises Printer_PrintPage, which reads the clipboard image CopyPicture has just
        ' placed there.
        Printer.DefaultPageSettings.Landscape = True
        Printer.Print()
    End Sub
    Private Sub Printer_PrintPage(ByVal sender As Object, ByVal e As PrintPageEventArgs) Handles Printer.PrintPage
        ' Prints the picture that CopyPicture has just put on the clipboard, at its own size.
        If Not Clipboard.ContainsImage Then Exit Sub
        Dim imagePrinter As Image = Clipboard.GetImage
        e.Graphics.DrawImage(imagePrinter, New Rectangle(e.MarginBounds.Left, e.MarginBounds.Top, imagePrinter.Width, imagePrinter.Height))
    End Sub

    Private Sub PicSkalaR_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PicSkalaR.Paint

        Dim wert As String
        Dim ypos As Integer
        Dim fFont As Font
        fFont = New System.Drawing.Font("MS Sans Serif", 7.5!, FontStyle.Regular)

        Call SetColorScaleFM4_0bis200(PicSkalaR)

        Dim i As Integer

        ' ypos runs 0, 38, ..., 380 and nothing is drawn at 0, so labels 180 down to 0 are drawn
        ' 38 pixels apart (38 px per 20 units); the top value 200 gets no label.
        i = -1
        ypos = 0
        Do
            i = i + 1
            wert = Str$(200 - i * 20)
            If ypos > 0 Then e.Graphics.DrawString(wert, fFont, Brushes.Black, 16, ypos - fFont.Height / 2)
            ypos = ypos + 38
        Loop Until ypos > 380
        fFont.Dispose()

    End Sub

    Private Sub PicSkalaL_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PicSkalaL.Paint

        Dim wert As String
        Dim ypos As Integer
        Dim fFont As Font
        fFont = New System.Drawing.Font("MS Sans Serif", 7.5!, FontStyle.Regular)

        Call SetColorScaleFM4_0bis5000(PicSkalaL)

        Dim i As Integer

        i = -1
        ypos = 0
        Do
            i = i + 1
            wert = Str$(5000 - i * 500)
            ' Subtracting the measured width right-aligns each label at x = 34.
            If ypos > 0 Then e.Graphics.DrawString(wert, fFont, Brushes.Black, 34 - e.Graphics.MeasureString(wert, fFont).Width, ypos - fFont.Height / 2)
            ypos = ypos + 38
        Loop Until ypos > 380
        fFont.Dispose()

    End Sub
    Sub AufzeichnungÖffnen()
        ' Any error, including CInt on a non-numeric filter line, jumps to the handler, so labels
        ' filled before the failing line keep their new text.
        On Error GoTo FM4Fehler1

        Dim zeile As String
        Dim dateiname As String

        dateiname = ""
        With OpenFileDialog1
            .FileName = ""
            .Title = spFM4(1)
            .CheckFileExists = True
            .InitialDirectory = App7Path & "\Aufzeichnung"
            .Filter = spFM4(1) & " (*FDW.DSP;*FDV.DSP)|*FDW.DSP;*FDV.DSP"
            .ShowDialog()
        End With
        dateiname = OpenFileDialog1.FileName

        ' Text5 is set before the cancel check, so an empty file name gives "_FDW.DSP".
        If InStr(1, dateiname, "FDV") Then
            Text5.Text = "_FDV.DSP"
        Else
            Text5.Text = "_FDW.DSP"
        End If


        If dateiname = "" Then Exit Sub

        ' Lines are read in this order: W, Wm, max A, m max A, start, end, location, one skipped
        ' line, the measurement-type line, the filter index and the measurement filter index.
        FileOpen(31, dateiname, OpenMode.Input)
        LBLFilename.Text = dateiname
        zeile = LineInput(31)
        LBLW.Text = zeile

        zeile = LineInput(31)
        LBLWm.Text = zeile

        zeile = LineInput(31)
        LBLWMaxA.Text = zeile
        zeile = LineInput(31)
        LBLWmMaxA.Text = zeile

        zeile = LineInput(31)
        LBLBeginn.Text = zeile
        zeile = LineInput(31)
        LBLEnde.Text = zeile

        zeile = LineInput(31)
        TXTMessort.Text = zeile

        zeile = LineInput(31)

        zeile = LineInput(31)
        ' The line just read is ignored; the measurement type is always set to index 0.
        FRMFM4.CMBMesstyp.SelectedIndex = 0 'Messgröße

        zeile = LineInput(31)
        FRMFM4.CMBFilter.SelectedIndex = CInt(zeile) 'Filter
        zeile = LineInput(31)
        FRMFM4.CMBMessFilter.SelectedIndex = CInt(zeile) 'Filter

        FileClose(31)
        Exit Sub

' Closes channel 31 so a failed read does not leave the file open.
FM4Fehler1:
        FileClose(31)
    End Sub

End Class
