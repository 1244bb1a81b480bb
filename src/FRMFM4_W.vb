Imports System.Security.Cryptography
Imports System.Text
Imports System.IO.Ports
Imports Microsoft.VisualBasic


Public Class FRMFM4_W

    ''' <summary>
    ''' Delegate matching Anzeigen. SerialPort1_DataReceived runs off the UI thread, so it hands the
    ''' received text to the RichTextBox through Invoke with this delegate.
    ''' </summary>
    Delegate Sub AnzDlg(ByVal s As String)
    ''' <summary>
    ''' Re-enables the four command buttons on FRMFM4, closes the serial port if it is open, and
    ''' then closes this form.
    ''' </summary>
    Private Sub CMDZurück_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMDZurück.Click


        FRMFM4.CMDD.Enabled = True
        FRMFM4.CMDDA.Enabled = True
        FRMFM4.CMDA.Enabled = True
        FRMFM4.CMDAA.Enabled = True

        If SerialPort1.IsOpen Then
            ' The handler is detached while the port closes and attached again afterwards, so it
            ' is not raised during Close but is still wired for the next Open.
            RemoveHandler SerialPort1.DataReceived, AddressOf SerialPort1_DataReceived
            Call Pause(0.1)
            SerialPort1.Close()
            AddHandler SerialPort1.DataReceived, AddressOf SerialPort1_DataReceived
        End If

        Me.Close()

    End Sub
    ''' <summary>
    ''' Places the form to the right of FRMFM4 at the top of the screen and takes its captions from
    ''' spFM4 and spBUTT.
    ''' </summary>
    Private Sub FRMFM4_W_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        MDIForm1.ParentForms()

        Me.Width = 505
        Me.Height = 434


        Me.Left = FRMFM4.Left + FRMFM4.Width
        Me.Top = 0

        Me.Text = spFM4(18)

        If FRMFM4.CMBMesstyp.SelectedIndex = 0 Then
            test = True
        End If

        CMDTest.Text = spBUTT(6)
        CMDGerätemanager.Text = spBUTT(38)

        CMDZurück.Text = spBUTT(11)

        ' Set before SNGültig fills serial, which TMRWerte_Tick later searches for in the received
        ' text.
        wechsel_FM4 = 1
        moduswechsel_FM4 = True
        SNGültig()

    End Sub
    ''' <summary>
    ''' Index 0 of CMBMesstyp means no port is chosen, so two messages are shown and nothing is
    ''' sent.
    ''' </summary>
    Private Sub CMDTest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMDTest.Click

        If FRMFM4.CMBMesstyp.SelectedIndex = 0 Then
            LBLMessage.Text = spFM4(19)
            LBLMessage2.Text = spFM4(20)

            Exit Sub

        End If

On Error GoTo ERR_CMDTest_Click
        RichTextBox1.Text = ""
        LBLMessage2.Text = ""

        ' Resetting these means the line count and tick count in TMRWerte_Tick start from zero for
        ' each test.
        nz_FM4 = 0
        ncount = 0

        TMRWerte.Enabled = True

On Error GoTo ERR_CMDTest_Click

        If SerialPort1.IsOpen Then
            RemoveHandler SerialPort1.DataReceived, AddressOf SerialPort1_DataReceived
            Call Pause(0.1)
            System.Windows.Forms.Application.DoEvents()

            SerialPort1.Close()
            AddHandler SerialPort1.DataReceived, AddressOf SerialPort1_DataReceived
        End If

        ' For any index above 0, the selected item text is used as the port name.
        If FRMFM4.CMBMesstyp.SelectedIndex > 0 Then

            Dim strText As String


            If SerialPort1.IsOpen = False Then
                With SerialPort1
                    .PortName = FRMFM4.CMBMesstyp.SelectedItem
                    .BaudRate = 9600
                    .Parity = Parity.None
                    .StopBits = StopBits.One
                    .ReadBufferSize = 512
                    .WriteBufferSize = 512
                    .Encoding = System.Text.Encoding.ASCII
                    .Open()
                End With

             End If

            ' WriteLine adds SerialPort.NewLine after this carriage return, so the command goes
            ' out as "N", CR and then the newline.
            strText = "N" & vbCr

            SerialPort1.WriteLine(strText)
            System.Windows.Forms.Application.DoEvents()


            'Ausgabe der gesendeten Befehle auf dem Bildschirm
            RichTextBox1.SelectionColor = Color.Green
            RichTextBox1.AppendText(strText & Environment.NewLine)
            ' Auto-Scroll
            RichTextBox1.ScrollToCaret()

            TMRWerte.Enabled = True



        End If

Exit Sub


' Any error while opening or writing stops the timer and shows the error text instead of a result.
ERR_CMDTest_Click:
        TMRWerte.Enabled = False
        LBLMessage.Text = Err.Description

    End Sub
    Private Sub SerialPort1_DataReceived(ByVal sender As System.Object, ByVal e As System.IO.Ports.SerialDataReceivedEventArgs) Handles SerialPort1.DataReceived

On Error GoTo ERR_SerialPort1_DataReceived
        ' ReadLine waits for a NewLine. Any error jumps to the empty handler, so that line is
        ' never shown.
        Dim strValue As String = SerialPort1.ReadLine()

        ' ASCII decoding turns non-ASCII bytes into '?', so the unit strings arrive garbled and
        ' are rewritten here before display.
        strValue = Replace(strValue, "?W/m?", "µW/m²")
        strValue = Replace(strValue, "?mV/m?", "mV/m")

        RichTextBox1.Invoke(New AnzDlg(AddressOf Anzeigen), New Object() {strValue})


        Exit Sub

ERR_SerialPort1_DataReceived:

    End Sub
    Private Sub Anzeigen(ByVal data As String)

        RichTextBox1.SelectedText = ""
        RichTextBox1.SelectionColor = Color.Blue
        RichTextBox1.AppendText(data)
        RichTextBox1.ScrollToCaret()
        ' Once more than 20 lines are counted, the current selection is also cleared after
        ' appending.
        If nz_FM4 > 20 Then RichTextBox1.SelectedText = ""

    End Sub
    ''' <summary>
    ''' Once more than 12 lines exist, finding serial means success: the port closes and the timer
    ''' stops. Otherwise spFM4(102) is shown and polling goes on.
    ''' </summary>
    Private Sub TMRWerte_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TMRWerte.Tick


        nz_FM4 = RichTextBox1.Lines.Count

        If nz_FM4 > 12 Then

            If InStr(RichTextBox1.Text, serial) > 0 Then

                LBLMessage.Text = spFM4(23)

                If SerialPort1.IsOpen Then
                    RemoveHandler SerialPort1.DataReceived, AddressOf SerialPort1_DataReceived

                    Call Pause(0.1)
                    SerialPort1.Close()
                    AddHandler SerialPort1.DataReceived, AddressOf SerialPort1_DataReceived

                End If
                TMRWerte.Enabled = False
            Else

                LBLMessage.Text = spFM4(102)

            End If

        End If

        ncount = ncount + 1

        ' This is checked only on the fifth tick. If only one line is present by then, spFM4(103)
        ' is shown and the test stops. ncount keeps rising, so later ticks never match.
        If ncount = 5 And nz_FM4 = 1 Then

            LBLMessage.Text = spFM4(103)

            If SerialPort1.IsOpen Then
                RemoveHandler SerialPort1.DataReceived, AddressOf SerialPort1_DataReceived

                Call Pause(0.1)
                SerialPort1.Close()
                AddHandler SerialPort1.DataReceived, AddressOf SerialPort1_DataReceived

            End If
            TMRWerte.Enabled = False

        End If

    End Sub
    Private Sub CMDGerätemanager_Click(sender As Object, e As EventArgs) Handles CMDGerätemanager.Click
        Shell("cmd /c devmgmt.msc")
    End Sub
    ''' <summary>
    ''' Sets serial from the license file if it exists, or to "DEMO" if it does not. On any error
    ''' the empty handler leaves serial as it was.
    ''' </summary>
    Private Sub SNGültig()
        Dim strKey As String
        Dim buProtectkey(15) As String

        'Check ob Protectkey Datei vorhanden

On Error GoTo MeinVorhanden_Error
        If My.Computer.FileSystem.FileExists(App7Path & "\fm4.lic") = True Then
            'Datei vorhanden
            FileOpen(11, App7Path & "\fm4.lic", OpenMode.Input)
            Dim zZeile As Integer
            ' The loop runs once, so only the first line of the file is read.
            For zZeile = 0 To 0
                buProtectkey(zZeile) = Replace(LineInput(11), """", "")
                strKey = Entschlüsseln(buProtectkey(zZeile))
                Dim pos As Integer
                pos = InStr(1, strKey, "F")
                ' For example, a decoded key "ABC123F9" gives pos 7, so serial becomes "ABC123".
                serial = Mid(strKey, 1, pos - 1)
            Next
            FileClose(11)

        Else
            serial = "DEMO"

        End If


        Exit Sub

MeinVorhanden_Error:


    End Sub
    ''' <summary>
    ''' XORs each character code with the character at the same position in Xor_Text. The output is
    ''' as long as the input.
    ''' </summary>
    Private Function Verschlüsseln(ByVal zeichen As String) As String
        Dim Xor_Text As String = "µµµßßßßßßßßßßßß**********#########(((())))))))" 'Text,der zur Verschlüsselung vewendet werden soll
        Dim crypt As Integer, s_Char As Integer 'Hilfsvariablen
        Dim VT As String = "" 'Verschlüsselter Text

        For i As Integer = 1 To Len(zeichen) Step 1
            crypt = Asc(Mid(Xor_Text, i, 1))
            s_Char = Asc(Mid(zeichen, i, 1))
            VT = VT & Chr(crypt Xor s_Char)

        Next i

        Return VT

    End Function
    ''' <summary>
    ''' Applies the same position-wise XOR as Verschlüsseln. Because (a Xor k) Xor k = a, it
    ''' restores text encrypted there.
    ''' </summary>
    Private Function Entschlüsseln(ByVal zeichen As String) As String
        Dim crypt As String
        Dim Xor_Text As String = "µµµßßßßßßßßßßßß**********#########(((())))))))"
        Dim ET As String = "" 'String der Entschlüsselte Zeichen enthält

        For i As Integer = 1 To Len(zeichen) Step 1
            crypt = Asc(Mid(Xor_Text, i, 1))
            ' crypt holds the Asc result as a string, so CLng turns it back into a number before
            ' the Xor.
            ET = ET & Chr(CLng(crypt) Xor Asc(Mid(zeichen, i, 1)))


        Next i

        Return ET


    End Function


End Class
