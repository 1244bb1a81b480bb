''' <summary>
''' Holds program-wide state as public module fields (measurement-point buffers and record layouts,
''' mode and connection flags, current axis readings, calibration factors and report details) and
''' builds colour scales for field values. The two SetColorScaleF_ routines fill the shared colour
''' tables and the 381-entry ColSc lookup for either a 0–200 or a 0–5000 range. The two
''' SetColorScaleFM4_ routines paint a matching gradient legend with tick marks onto a PictureBox
''' image. All four use the same colour order and the same 1-2-5 breakpoints, so a legend matches
''' the lookup only when both are built for the same range.
''' </summary>
Module modFM4
    '##############################################################################################
    'FM Strahlungsdetektor
    '##############################################################################################

    Public Const CF_Bitmap As Integer = 2
    ''' <summary>
    ''' Decimal form of the Win32 BitBlt source-copy raster operation; CF_Bitmap above is the Win32
    ''' clipboard format number for bitmaps.
    ''' </summary>
    Public Const SRCCopy As Integer = 13369376
    '
    Public Const pi As Double = 3.14159265358979

    ''' <summary>
    ''' Upper bound 49 gives 50 elements, indices 0 to 49.
    ''' </summary>
    Public dumk(49) As Double
    ''' <summary>
    ''' One recorded measurement point: three axis components, a value E, a timestamp and ipmax.
    ''' </summary>
    Public Structure MessPkt_t
        Public ipmax As Long
        Public E As Single
        Public x As Single '[V/m]
        Public y As Single '[V/m]
        Public z As Single  '[V/m]
        Public t As Date
    End Structure

    ''' <summary>
    ''' Upper bound 260000 gives 260001 structures, allocated once when the module loads.
    ''' </summary>
    Public MessPkt(260000) As MessPkt_t

    ''' <summary>
    ''' Same field layout as MessPktHFA3_t below, but the two are distinct types, so values cannot
    ''' be assigned from one to the other directly.
    ''' </summary>
    Public Structure MessPktFM4_t
        Public t As Date
        Public f As String
        Public y1 As Single
        Public y2 As Single
        Public y3 As Single
        Public y4 As Single
        Public y5 As Single
        Public y6 As Single
        Public ipmax As Long
    End Structure

    Public Structure MessPktHFA3_t
        Public t As Date
        Public f As String
        Public y1 As Single
        Public y2 As Single
        Public y3 As Single
        Public y4 As Single
        Public y5 As Single
        Public y6 As Single
        Public ipmax As Long
    End Structure
    '
    Public Const vbOrange As Long = &H80FF
    '
    '###############################################################################
    '
    '
    Public Echo As Boolean
    Public CancelSend As Integer
    Public WechselFM4 As Integer '0:Wechsel gesperrt, 1: Wechsel erlaubt
    Public flgStart As Boolean
    Public imf As String, i_form As Integer
    Public iauto As Integer
    Public PortOpen As Boolean
    Public numpoints As Long
    Public moduswechsel_FM4 As Boolean
    Public wechsel_FM4 As Integer '0: gesperrt, 1:erlaubt
    ''' <summary>
    ''' The As clause applies to the whole list, so both names are Integer.
    ''' </summary>
    Public nz_FM4, ncount As Integer
    Public izeit As Long
    Public imaxzeit As Long
    Public flgFM4_WV As String
    Public ModeFM4 As Integer
    Public WechselHFA3 As Boolean
    Public nz As Integer
    Public BefehlHFA3 As String
    Public MesswertS As Single
    Public MesswertSm As Single
    Public MesswertE As Single
    Public MesswertEm As Single
    Public toggle As Boolean
    Public flgHFA_WV As String
    Public License As String
    Public CheckSN As Boolean
    Public SN As String
    Public Set3DFM As String
    Public SensorNew As Boolean
    Public flgterm As Boolean
    Public UBatt As Integer
    Public strbuf As String
    Public testConn As Boolean
    Public testKalib As Boolean
    Public xMesswert As Single
    Public yMesswert As Single
    Public zMesswert As Single
    Public Ersatzfeldstärke As Single
    Public x_meßwert As Single
    Public y_meßwert As Single
    Public z_meßwert As Single
    Public xyz_meßwert As Single
    Public x_meßwert0 As Single
    Public y_meßwert0 As Single
    Public z_meßwert0 As Single
    Public xyz_meßwert0 As Single

    Public upleft As Boolean
    Public upright As Boolean
    Public MessB(2) As String
    Public MessF(4) As String
    Public pointx(1000) As Single
    Public pointy(1000) As Single
    '
    Public buf As String
    Public Data As String
    Public col As Long
    Public Wert As Single
    Public zähler As Long
    Public ip As Long
    Public maxS(5) As Single
    Public maxE(5) As Single
    Public Ret As Long
    '
    Public StartTime As Date
    ''' <summary>
    ''' One As clause covers the whole list, so all nine variables are Single.
    ''' </summary>
    Public x0, y0, x1, y1, fmin, fmax, dfoo, dbMax, dbMin As Single
    Public R As Single
    Public nz_3DFM As Long
    Public xkal, ykal, zkal As Single
    '
    Public Filter As Long
    Public MessBereich As Long
    Public Befehl As Long
    Public AltZeit As String
    Public i_of_task As Integer
    Public maxZeit As Long
    Public aSerial As String
    Public aCalibDate As String
    Public x_Kal_Faktor As Single
    Public y_Kal_Faktor As Single
    Public z_Kal_Faktor As Single
    '
    Public Meßbereich As Long
    Public MeßbereichNeu As Boolean
    ''' <summary>
    ''' With no As clause the 3-by-4 elements (indices 0..2, 0..3) are Object, as are Faktory and
    ''' Faktorz.
    ''' </summary>
    Public Faktorx(2, 3)
    Public Faktory(2, 3)
    Public Faktorz(2, 3)
    Public opt, version As String
    'Kalibrierung
    '___________________________________________________
    Public kalfakt(45), kalf_dum(45), KalF(45) As Single
    Public xL(18) As Single
    Public ValBereich As Long
    Public ValFilter As Long
    Public MessBereichsKalF(9) As Single
    Public MessFilterKalF(11) As Single
    Public KalBatt As Single
    Public KalFx As Single
    Public KalFy As Single
    Public KalFz As Single
    '
    Public SelIndex As Integer
    Public IndexMP As Integer
    Public IndexPicture As Integer
    Public MessOrt As String
    Public MessDatum As String
    Public MessKommentar As String
    Public MessBearbeiter As String
    Public Messwert As Long
    Public anindex As Integer
    '
    Public Sub SetColorScaleF_0bis5000()
        Dim i As Integer
        Dim c As Drawing2D.ColorBlend
        c = New Drawing2D.ColorBlend()
        c.Colors = {
        Color.FromArgb(255, 255, 255, 255),
        Color.FromArgb(255, 255, 255, 255),
        Color.FromArgb(255, 245, 245, 245),
        Color.FromArgb(255, 0, 255, 255),
        Color.FromArgb(255, 0, 255, 0),
        Color.FromArgb(255, 255, 255, 0),
        Color.FromArgb(255, 255, 128, 0),
        Color.FromArgb(255, 255, 0, 0),
        Color.FromArgb(255, 255, 0, 255),
        Color.FromArgb(255, 0, 0, 255)}
        ' Copies each colour's red, green and blue parts into fcolr, fcolg and fcolb at the same
        ' index, so index i in all three describes colour i.
        For i = 0 To 9
            fcolr(i) = c.Colors(i).R
            fcolg(i) = c.Colors(i).G
            fcolb(i) = c.Colors(i).B
        Next i

        Dim dumxmax As Single
        dumxmax = 5000
        ' 380 / 5000 = 0.076 pixels per unit, so breakpoint 200 lands at 15.2 and 5000 at 380; the
        ' whole 0–200 span fits in roughly the first 15 pixels.
        Dim dumx As Single = (381 - 1) / dumxmax


        xcolL(0) = 0 * dumx
        xcolL(1) = 1 * dumx
        xcolL(2) = 2 * dumx
        xcolL(3) = 5 * dumx
        xcolL(4) = 10 * dumx
        xcolL(5) = 20 * dumx
        xcolL(6) = 50 * dumx
        xcolL(7) = 100 * dumx
        xcolL(8) = 200 * dumx
        xcolL(9) = 5000 * dumx

        ' Covers all 381 positions 0..380, passing 9, the index of the last breakpoint, so FindCol
        ' is given all ten entries.
        For i = 0 To 380
            col = FindCol(9, i)
            ColSc(i) = col
        Next i
    End Sub

    ''' <summary>
    ''' Same as the 0–5000 version, but with nine colours and a top value of 200.
    ''' </summary>
    Public Sub SetColorScaleF_0bis200()
        Dim i As Integer
        Dim c As Drawing2D.ColorBlend
        c = New Drawing2D.ColorBlend()
        c.Colors = {
        Color.FromArgb(255, 255, 255, 255),
        Color.FromArgb(255, 255, 255, 255),
        Color.FromArgb(255, 245, 245, 245),
        Color.FromArgb(255, 0, 255, 255),
        Color.FromArgb(255, 0, 255, 0),
        Color.FromArgb(255, 255, 255, 0),
        Color.FromArgb(255, 255, 128, 0),
        Color.FromArgb(255, 255, 0, 0),
        Color.FromArgb(255, 255, 0, 255)}
        For i = 0 To 8
            fcolr(i) = c.Colors(i).R
            fcolg(i) = c.Colors(i).G
            fcolb(i) = c.Colors(i).B
        Next i

        Dim dumxmax As Single
        dumxmax = 200
        ' 380 / 200 = 1.9, giving breakpoints 0, 1.9, 3.8, 9.5, 19, 38, 95, 190 and 380.
        Dim dumx As Single = (381 - 1) / dumxmax


        xcolL(0) = 0 * dumx
        xcolL(1) = 1 * dumx
        xcolL(2) = 2 * dumx
        xcolL(3) = 5 * dumx
        xcolL(4) = 10 * dumx
        xcolL(5) = 20 * dumx
        xcolL(6) = 50 * dumx
        xcolL(7) = 100 * dumx
        xcolL(8) = 200 * dumx

        For i = 0 To 380
            ' Passes 8 because this scale has only nine entries (indices 0..8); passing 9 would
            ' reach a breakpoint this routine never sets.
            col = FindCol(8, i)
            ColSc(i) = col
        Next i
    End Sub

    ''' <summary>
    ''' Draws the 0–200 legend as a 15-pixel gradient strip at the left edge of pic's image, with a
    ''' tick line every 38 pixels.
    ''' </summary>
    Public Sub SetColorScaleFM4_0bis200(pic As PictureBox)
        Dim LGBrush1 As Drawing2D.LinearGradientBrush
        ' The 270-degree angle makes the gradient run vertically along the strip's height. The two
        ' start colours are replaced once InterpolationColors is set below.
        LGBrush1 = New Drawing2D.LinearGradientBrush(
                New RectangleF(0, 0, 10, pic.Height - 10),
                Color.Gray,
                Color.White,
                270.0F)


        Dim c As Drawing2D.ColorBlend
        c = New Drawing2D.ColorBlend()
        c.Colors = {
                    Color.FromArgb(255, 255, 255, 255),
                    Color.FromArgb(255, 255, 255, 255),
                    Color.FromArgb(255, 245, 245, 245),
                    Color.FromArgb(255, 0, 255, 255),
                    Color.FromArgb(255, 0, 255, 0),
                    Color.FromArgb(255, 255, 255, 0),
                    Color.FromArgb(255, 255, 128, 0),
                    Color.FromArgb(255, 255, 0, 0),
                    Color.FromArgb(255, 255, 0, 255)}

        Dim dumxmax As Single
        dumxmax = 200
        Dim dumx As Single = 1 / dumxmax

        ' GDI+ needs the positions to run from 0 to 1 and to match the colour count. Dividing by
        ' 200 gives 0, 0.005, 0.01, 0.025, 0.05, 0.1, 0.25, 0.5 and 1.
        c.Positions = {
            0 * dumx,
            1 * dumx,
            2 * dumx,
            5 * dumx,
            10 * dumx,
            20 * dumx,
            50 * dumx,
            100 * dumx,
            200 * dumx}

        ' A bitmap is created only when none exists, so later calls paint over whatever the image
        ' already shows.
        If pic.Image Is Nothing Then
            pic.Image = New Bitmap(pic.Width, pic.Height)
        End If

        LGBrush1.InterpolationColors = c
        Dim g As Graphics = Graphics.FromImage(pic.Image)
        ' The strip is 15 wide and pic.Height - 10 tall, matching the brush rectangle's height.
        g.FillRectangle(LGBrush1, New Rectangle(0, 0, 15, pic.Height - 10))

        Dim j, ibeschr As Integer
        Dim pen1 As Pen = New Pen(Color.Black)
        ibeschr = -1
        ' Draws 11 ticks at y = 0, 38, ..., 380, whatever the picture's height.
        For j = 0 To 380 Step 38 '10 Unterteilungen
            ibeschr = ibeschr + 1
            Dim sbeschr = Str(200 - ibeschr * 20)
            g.DrawLine(pen1, 0, j, 14, j)
        Next j
        ' The Graphics from FromImage, the pen and the brush are released here; the bitmap stays
        ' owned by pic.
        pen1.Dispose()
        g.Dispose()
        LGBrush1.Dispose()
    End Sub

    ''' <summary>
    ''' Same as the 0–200 legend, but with ten colours scaled to 5000, the strip at the right edge
    ''' and ticks drawn between x = 35 and 50.
    ''' </summary>
    Public Sub SetColorScaleFM4_0bis5000(pic As PictureBox)
        Dim LGBrush1 As Drawing2D.LinearGradientBrush
        LGBrush1 = New Drawing2D.LinearGradientBrush(
                New RectangleF(0, 0, 10, pic.Height - 10),
                Color.Gray,
                Color.White,
                270.0F)


        Dim c As Drawing2D.ColorBlend
        c = New Drawing2D.ColorBlend()
        c.Colors = {
                    Color.FromArgb(255, 255, 255, 255),
                    Color.FromArgb(255, 255, 255, 255),
                    Color.FromArgb(255, 245, 245, 245),
                    Color.FromArgb(255, 0, 255, 255),
                    Color.FromArgb(255, 0, 255, 0),
                    Color.FromArgb(255, 255, 255, 0),
                    Color.FromArgb(255, 255, 128, 0),
                    Color.FromArgb(255, 255, 0, 0),
                    Color.FromArgb(255, 255, 0, 255),
                    Color.FromArgb(255, 0, 0, 255)}

        Dim dumxmax As Single
        dumxmax = 5000
        Dim dumx As Single = 1 / dumxmax

        ' Dividing by 5000 gives 0, 0.0002, 0.0004, 0.001, 0.002, 0.004, 0.01, 0.02, 0.04 and 1,
        ' so the first nine colours crowd into the first 4 percent of the strip.
        c.Positions = {
            0 * dumx,
            1 * dumx,
            2 * dumx,
            5 * dumx,
            10 * dumx,
           20 * dumx,
            50 * dumx,
            100 * dumx,
            200 * dumx,
            5000 * dumx}

        If pic.Image Is Nothing Then
            pic.Image = New Bitmap(pic.Width, pic.Height)
        End If

        LGBrush1.InterpolationColors = c
        Dim g As Graphics = Graphics.FromImage(pic.Image)
        ' Starting at pic.Width - 15 keeps the strip flush with the right edge for any width.
        g.FillRectangle(LGBrush1, New Rectangle(pic.Width - 15, 0, 15, pic.Height - 10))

        Dim j, ibeschr As Integer
        Dim pen1 As Pen = New Pen(Color.Black)
        ibeschr = -1
        For j = 0 To 380 Step 38 '10 Unterteilungen
            ibeschr = ibeschr + 1
            Dim sbeschr = Str(5000 - ibeschr * 500)
            g.DrawLine(pen1, 35, j, 50, j)
        Next j
        pen1.Dispose()
        g.Dispose()
        LGBrush1.Dispose()
    End Sub
    '
End Module
