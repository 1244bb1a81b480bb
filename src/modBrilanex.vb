' Shared state and helpers for a measuring application, used by its forms: flags, file paths,
' measurement arrays, colour-ramp tables and print layout values, all held as module fields. A
' colour ramp is built by filling fcolr, fcolg and fcolb at each stop index with HEXCOL2RGB and
' setting the stop positions in xcolL. FindCol or FindACol then interpolate every channel through
' Table. Serial ports are read from WMI into a combo box behind a fixed "Demo" entry. The
' remaining helpers convert strings and times, copy images to the clipboard, restack form controls
' and wait while still pumping window messages.
Imports System.Threading
Imports System.Management
Imports System.IO.Ports
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.Runtime.InteropServices
Imports System.Object

Module modBrilanex

    Public serial As String
    Public SysDot As Integer
    Public Sensor As String
    Public flgSpeichern As Boolean
    Public flgRLaden As Boolean
    Public Sonde As String
    Public flgProjektassistent As Boolean

    ''' <summary>
    ''' Red, green and blue values of ramp stops 0 to 20, filled by HEXCOL2RGB; xcolL gives each
    ''' stop's position and must rise from stop to stop for Table to interpolate.
    ''' </summary>
    Public fcolr(20) As Single
    Public fcolg(20) As Single
    Public fcolb(20) As Single
    Public MyColor(9) As Long
    Public xcolL(20) As Single      ' define colors for colorramp
    Public ColSc(380) As Long       ' color scales 0 to 380 to ColorRamp
    Public ColScC(380) As Color

    Declare Function GetDC Lib "user32" (ByVal HWnd As Integer) As Integer
    Declare Function CreateCompatibleDC Lib "gdi32" (ByVal hDC As Integer) As Integer
    Declare Function CreateCompatibleBitmap Lib "gdi32" (ByVal hDC As Integer, ByVal nWidth As Integer, ByVal nHeight As Integer) As Integer
    Declare Function SelectObject Lib "gdi32" (ByVal hDC As Integer, ByVal hObject As Integer) As Integer
    Declare Function ReleaseDC Lib "user32" (ByVal HWnd As Integer, ByVal hDC As Integer) As Integer
    Declare Function DeleteDC Lib "gdi32" (ByVal hDC As Integer) As Integer
    Declare Function OpenClipboard Lib "user32" (ByVal HWnd As Integer) As Integer
    Declare Function CloseClipboard Lib "user32" () As Integer
    Declare Function EmptyClipboard Lib "user32" () As Integer
    Declare Function SetClipboardData Lib "user32" (ByVal wFormat As Integer, ByVal hMem As Integer) As Integer
    Declare Function BitBlt Lib "gdi32" (ByVal hDestDC As Integer, ByVal x As Integer, ByVal y As Integer, ByVal nWidth As Integer, ByVal nHeight As Integer, ByVal hSrcDC As Integer, ByVal xSrc As Integer, ByVal ySrc As Integer, ByVal dwRop As Integer) As Integer
    Declare Function DeleteObject Lib "gdi32" (ByVal hObject As Integer) As Integer
    Declare Function GetProfileString Lib "kernel32" Alias "GetProfileStringA" (ByVal lpAppName As String, ByVal lpKeyName As String, ByVal lpDefault As String, ByVal lpReturnedString As String, ByVal nSize As Integer) As Integer
    Declare Sub CreateCaret Lib "user" Alias "createcaret" (ByVal W As Integer, ByVal X As Integer, ByVal y As Integer, ByVal z As Integer)
    Declare Function ShowCaret Lib "user" Alias "showcaret" (ByVal X As Integer) As Integer
    Declare Function SendMessage Lib "user" (ByVal HWnd As Integer, ByVal wMsg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer
    Declare Sub Sleep Lib "kernel" (ByVal dwMilliseconds As Integer)

    ''' <summary>
    ''' Values of Word's automation enumerations (wdStory, wdLine, wdCharacter, wdExtend) and
    ''' Office's msoTriState, for driving Word through late binding.
    ''' </summary>
    Public Const wdStory = 6
    Public Const wdLine = 5
    Public Const wdCharacter = 1
    Public Const wdExtend = 1

    Public Const msoFalse = 0
    Public Const msoTrue = -1

    ''' <summary>
    ''' CF_Bitmap is the clipboard's bitmap format; the SRC constants are raster-operation codes
    ''' passed as BitBlt's dwRop.
    ''' </summary>
    Public Const CF_Bitmap = 2
    Public Const SRCCopy = &HCC0020
    Public Const SRCAND = &H8800C6
    Public Const SRCERASE = &H440328
    Public Const SRCINVERT = &H660046
    Public Const SRCPAINT = &HEE0086

    ' Konstanten und Variablen für Umrechnung
    Public GeräteName As String
    Public DatumVor As String
    Public DatumNach As String
    Public DatumNorm As String
    Public SerienNummer As String
    Public KalibDatum As String

    Public RFMessRef As Boolean

    Public scy As Boolean
    Public test As Boolean
    Public port As Integer


    ''' <summary>
    ''' "Demo" is added before the ports, so index 0 exists even when no port is found; BeginUpdate
    ''' and EndUpdate hold back redrawing while the list is rebuilt.
    ''' </summary>
    Public Sub GetExistingCOMS(ByVal c As System.Windows.Forms.ComboBox)
        c.BeginUpdate()
        c.Items.Clear()
        c.Items.Add("Demo")
        COMS(c)
        c.EndUpdate()
        c.SelectedIndex = 0
    End Sub
    Public Sub COMS(ByVal c As System.Windows.Forms.ComboBox)
        ' Wird beim Laden aufgerufen um alle COM-Ports anzuzeigen
        Dim PortName As String
        Dim COM As String
        Dim pFrom As Integer
        Dim pTo As Integer

        ' Lists every Plug and Play device; only those whose caption holds "(COM" are kept below.
        Dim searcher As New ManagementObjectSearcher("SELECT * From Win32_PnPEntity")

        For Each device As ManagementObject In searcher.Get()
            PortName = device.Item("Caption")
            PortName = Replace(PortName, "(R)", "")       ' löscht das Sonderzeichen, dass in früher notierten COM-Ports angeben wurde
            COM = device.Item("DeviceID")

            If InStr(PortName, "(COM") <> 0 Then            '   nur wenn der Begriff COM im Namen enthalten ist, geht es weiter
                pFrom = InStr(PortName, "(COM")
                ' The search starts at the marker, so it finds the parenthesis closing the port
                ' name and not one earlier in the caption.
                pTo = InStr(pFrom, PortName, ")")

                ' For "USB Serial Port (COM3)": pFrom = 17, pTo = 22, so Mid takes 4 characters
                ' from position 18, giving "COM3".
                COM = Mid(PortName, pFrom + 1, pTo - pFrom - 1)
                c.Items.Add(COM)

            End If
        Next
    End Sub
    Public Sub MakeGridViewDoubleBuffered(ByVal dgv As DataGridView)
        ' DoubleBuffered is protected on DataGridView, so it is set through reflection; this cuts
        ' flicker when the grid repaints.
        dgv.GetType().GetProperty("DoubleBuffered", System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.NonPublic).SetValue(dgv, True, Nothing)
    End Sub
    Public Function Geradezahl(ByVal Wert As Double) As Boolean
        ' Mod on a Double keeps fractions, so 4 gives True, 3 and 4.5 give False, and -2 gives
        ' True.
        Geradezahl = (Wert Mod 2 = 0) And (Int(Wert) = Wert)
    End Function
    Public flgGEOMR As Boolean
    Public flg3DFMR As Boolean
    Public flgHFA3R As Boolean
    Public flgFM4R As Boolean

    Public check As Boolean
    Public flg As Boolean

    Public sampleSize As Long
    Public dataSeries1() As Double
    Public dataSeries2() As Double
    Public dataSeries3() As Double
    Public dataSeries4() As Double
    Public dataSeries5() As Double
    Public dataSeries6() As Double
    Public timeStamps() As Date
    Public delta
    Public nextDateTime As Double
    Public startDateTime As Double
    Public LastIndex As Integer

    Public dauer As Long
    Public mode As String
    Public xMesswert As Single
    Public yMesswert As Single
    Public zMesswert As Single
    Public Ersatzfeldstärke As Single
    Public col As Long
    Public im As Long


    ''' <summary>
    ''' Reads characters 5–6, 7–8 and 9–10 as hex pairs and skips the first four, so
    ''' "&amp;H00FF8000" gives r = 255, g = 128, b = 0.
    ''' </summary>
    Public Sub HEXCOL2RGB(ByVal i As Integer, ByVal hexcolor As String)
        '   Color aus Hexa-Format nach Float-Array
        fcolr(i) = Val("&H" & Mid(hexcolor, 5, 2))
        fcolg(i) = Val("&H" & Mid(hexcolor, 7, 2))
        fcolb(i) = Val("&H" & Mid(hexcolor, 9, 2))
    End Sub
    ''' <summary>
    ''' Each channel is padded to two hex digits, so (255, 8, 0) gives "&amp;HFF0800&amp;".
    ''' </summary>
    Public Function RGB2HTMLColor(ByVal R As Long, ByVal G As Long, ByVal b As Long) As String
        On Error GoTo Fehler
        Dim hr
        Dim hg
        Dim hb
        hr = Hex(R)
        If Len(hr) < 2 Then hr = "0" & hr
        hg = Hex(G)
        If Len(hg) < 2 Then hg = "0" & hg
        hb = Hex(b)
        If Len(hb) < 2 Then hb = "0" & hb
        RGB2HTMLColor = "&H" & hr & hg & hb & "&"

' Reached on error or after a normal finish; after an error the result was never assigned and the
' function returns Nothing.
Fehler:

    End Function
    ''' <summary>
    ''' Stops 0 to n are used; the truncated channels are packed with RGB, red in the low byte. With
    ''' xcolL = {0, 10}, fcolr = {0, 200} and S1 = 5, red is 100.
    ''' </summary>
    Public Function FindCol(ByVal n As Integer, ByVal S1 As Single) As Long
        Dim r As Long
        Dim g As Long
        Dim b As Long
        ' findet im Farben-Array zu definiertem S1 den passenden Color-Wert
        r = Int(Table(n, S1, xcolL, fcolr))
        g = Int(Table(n, S1, xcolL, fcolg))
        b = Int(Table(n, S1, xcolL, fcolb))
        FindCol = RGB(r, g, b)
    End Function
    ''' <summary>
    ''' Same interpolation as FindCol, but the result is returned as an opaque Color.
    ''' </summary>
    Public Function FindACol(ByVal n As Integer, ByVal S1 As Single) As Drawing.Color
        Dim r As Integer
        Dim g As Integer
        Dim b As Integer
        ' findet im Farben-Array zu definiertem S1 den passenden Draw-Color-Wert Farbe
        r = Int(Table(n, S1, xcolL, fcolr))
        g = Int(Table(n, S1, xcolL, fcolg))
        b = Int(Table(n, S1, xcolL, fcolb))
        FindACol = Drawing.Color.FromArgb(255, r, g, b)
    End Function
    ''' <summary>
    ''' Piecewise linear interpolation over the points xi(0..nx), yi(0..nx); nx must be at least 1
    ''' and xi must rise strictly, or an interval has zero width. Example: xi = {0, 10, 20}, yi =
    ''' {0, 100, 50}, x = 15 gives TX = 2, Start = 0.5 and a result of 100 + 0.5 × (50 − 100) = 75.
    ''' </summary>
    Public Function Table(ByVal nx As Integer, ByVal x As Single, ByVal xi() As Single, ByVal yi() As Single) As Single
        Dim TX As Integer
        Dim Start As Single
        Dim Kons As Single

        ' Values outside the table are clamped, so they return the first or the last yi.
        If x < xi(0) Then x = xi(0)
        If x > xi(nx) Then x = xi(nx)
        For TX = 1 To nx
            If x <= xi(TX) Then GoTo Gefunden
        Next
        ' Fallback to the last interval; after clamping, the loop only runs through when x fails
        ' every comparison, as NaN does.
        TX = nx
Gefunden:
        ' Kons is the width of the interval; Start is x's fraction of the way across it, from 0 to
        ' 1.
        Kons = xi(TX) - xi(TX - 1)
        Start = (x - xi(TX - 1)) / Kons
        '   */  Einzelne Interpolationsstützstelle berechnen:              */

        Table = yi(TX - 1) + Start * (yi(TX) - yi(TX - 1))
    End Function

    ''' <summary>
    ''' One stored sample: a value E, three components x, y and z, a time, and an index kept in
    ''' ipmax.
    ''' </summary>
    Public Structure MessPkt_t
        Public ipmax As Long             ' sampleindex in engineering array sounde (a)
        Public E As Single
        Public x As Single
        Public y As Single
        Public z As Single
        Public t As DateTime
    End Structure

    ''' <summary>
    ''' Preallocated for indexes 0 to 260000.
    ''' </summary>
    Public MessPkt(260000) As MessPkt_t
    Public DhDC As Long
    Public DhWnd As Long
    ''' <summary>
    ''' Only the first comma is replaced: "1,5" gives "1.5", while "1,234,5" gives "1.234,5". Mid
    ''' assigns into the ByVal copy, so the caller's string stays unchanged.
    ''' </summary>
    Public Function CVComma2Dot(ByVal tx As String) As String
        Dim p As Integer

        p = InStr(1, tx, ",")
        If p = 0 Then
            CVComma2Dot = tx
            Exit Function
        End If
        Mid(tx, p, 1) = "."
        CVComma2Dot = tx
    End Function
    ''' <summary>
    ''' The reverse of CVComma2Dot, and likewise it changes only the first dot.
    ''' </summary>
    Public Function CVDot2Comma(ByVal tx As String) As String
        Dim p As Integer

        p = InStr(1, tx, ".")
        If p = 0 Then
            CVDot2Comma = tx
            Exit Function
        End If
        Mid(tx, p, 1) = ","
        CVDot2Comma = tx
    End Function


    ''' <summary>
    ''' Expects fixed positions "hh:mm:ss"; "01:02:03" gives 3723, and non-numeric parts count as 0.
    ''' </summary>
    Public Function CVTimeToSeconds(ByVal t As String) As Long
        CVTimeToSeconds = Val(Mid(t, 1, 2)) * 3600 + _
            Val(Mid(t, 4, 2)) * 60 + Val(Mid(t, 7, 2))
    End Function
    ''' <summary>
    ''' Hours do not wrap at 24: 3723 gives "01:02:03", while 90000 gives "25:00:00". Trim strips
    ''' the leading space that Str puts before non-negative numbers.
    ''' </summary>
    Public Function CVSecondsToTime(ByVal s As Long) As String
        Dim st As String
        Dim mt As String
        Dim ss As String
        Dim sh As Long
        Dim Min As Long
        Dim Sek As Long
        sh = Int(s / 3600)
        Min = Int((s - sh * 3600) / 60)
        Sek = Int(s - sh * 3600 - Min * 60)
        If sh < 10 Then
            st = "0" & Trim(Str(sh))
        Else
            st = Trim(Str(sh))
        End If
        If Min < 10 Then
            mt = "0" & Trim(Str(Min))
        Else
            mt = Trim(Str(Min))
        End If
        If Sek < 10 Then
            ss = "0" & Trim(Str(Sek))
        Else
            ss = Trim(Str(Sek))
        End If
        CVSecondsToTime = st & ":" & mt & ":" & ss
    End Function

    Public Sub CopyPicture(ByVal pic As System.Windows.Forms.PictureBox)
        Dim w As Integer
        Dim h As Integer
        w = pic.Width
        h = pic.Height
        ' Takes the box's area as it stands on the screen, with every control drawn over it.
        Dim tmpBmp As New Bitmap(w, h)
        Using g As Graphics = Graphics.FromImage(tmpBmp)
            g.CopyFromScreen(pic.PointToScreen(Point.Empty), Point.Empty, New Size(w, h))
        End Using
        ' Replaces whatever the clipboard held.
        Clipboard.SetImage(tmpBmp)
    End Sub
    ''' <summary>
    ''' Stacks the form's controls in the order of its Controls list, first on top, as the designer
    ''' means them. Mono leaves a hidden or empty control on top when the window is made and stacks the
    ''' ones after it above the earlier ones, so a backmost picture can hide the labels over it.
    ''' </summary>
    Public Sub RestackControls(ByVal f As Form)
        ' Each pass moves the current last control to the front. For [A, B, C] with A on top, the
        ' passes give [C, A, B], then [B, C, A], then [A, B, C]. The list order is unchanged, but
        ' every control's stacking is applied again.
        For i As Integer = f.Controls.Count - 1 To 0 Step -1
            f.Controls(f.Controls.Count - 1).BringToFront()
        Next
    End Sub
    Public Function LeftS(ByVal sText As String, ByVal nLen As Integer) As String
        ' A length beyond the string is cut down, so a short string comes back whole; a negative
        ' length still throws in Substring.
        If (nLen > sText.Length) Then nLen = sText.Length
        Return sText.Substring(0, nLen)
    End Function

    Public Function RightS(ByVal sText As String, ByVal nLen As Integer) As String
        If (nLen > sText.Length) Then nLen = sText.Length
        Return sText.Substring(sText.Length - nLen)
    End Function

    ''' <summary>
    ''' Waits pau seconds, using the seconds-since-midnight Timer. DoEvents lets the user interface,
    ''' including other event handlers, run during the wait.
    ''' </summary>
    Public Sub Pause(ByVal pau As Single)
        Dim ptime As Single

        ptime = Microsoft.VisualBasic.DateAndTime.Timer + pau
        While Microsoft.VisualBasic.DateAndTime.Timer() < ptime
            System.Windows.Forms.Application.DoEvents()
            ' Timer restarts at 0 at midnight, half a day or more below a target set before it; the
            ' target then moves back by a day.
            If Microsoft.VisualBasic.DateAndTime.Timer() < ptime - 43200 Then ptime = ptime - 86400
        End While
    End Sub

    ''' <summary>
    ''' Waits zeit milliseconds by Environment.TickCount, pumping messages the same way as Pause.
    ''' </summary>
    Public Sub Delay(ByVal zeit As Integer)
        Dim startzeit As Integer
        startzeit = System.Environment.TickCount
        While System.Environment.TickCount - startzeit < zeit
            System.Windows.Forms.Application.DoEvents()
        End While
    End Sub
    Public Function GetColor(ByVal pic As System.Windows.Forms.PictureBox, ByVal x As Integer, ByVal y As Integer) As Color
        ' Reads the box's Image, not the screen, so x and y are image pixels and Image must be a
        ' Bitmap; these differ from box coordinates when the image is scaled.
        GetColor = CType(pic.Image, Bitmap).GetPixel(x, y)
    End Function
    Public gw(10) As Single
    Public xw(10) As Single
    Public yw(10) As Single
    Public zw(10) As Single

    Public StartZeit As Date
    Public AktZeit As Date
    Public BereichE As Integer
    Public dataZ() As Double

    Public Const PRlr = 13
    Public Const PRrr = 190
    Public Const PRtabrd = 30
    Public Const PRor = 20
    Public Const PRtab1 = 68
    Public Const PRtab2 = 98
    Public Const PRtab3 = 113
    Public Const PRtab4 = 125
    Public Const PRtab5 = 137
    Public Const PRtab6 = 149
    Public Const PRtab7 = 161
    Public Const PRtab8 = 173
    Public Const PRtab9 = 185
    Public Const PRzab = 4
    Public Const PRzsep = 1.8
    Public PRur As Single
    Public PRtxh12 As Single
    Public PRtxh10 As Single
    Public PRtxh8 As Single
    Public PRcury As Single
    Public PRcurPg As Integer

    Public fc As Form

    Public PfadMessungen As String
    Public PfadRaster As String
    Public PfadAufz As String
    Public PfadBilder As String
    Public PfadTemp As String


    ''' <summary>
    ''' The edit-control message numbers are offsets from WM_USER: &amp;H419 is WM_USER + &amp;H19.
    ''' </summary>
    Public Const WM_USER = &H400
    Public Const EM_LINEFROMCHAR = &H419
    Public Const EM_GETLINECOUNT = &H40A
End Module
