Imports System.Management
''' <summary>
''' Shows the startup screen. On load it sets the path variables AppPath, ProgPath, AcroPath,
''' App7Path, App7ProjPath and SevenZPath, reads the licence file to show who the copy is licensed
''' for, lists the program and project folders, and enables a button for each language whose
''' language file exists. Licence text is stored XORed against a fixed key string, so Entschlüsseln
''' recovers what Verschlüsseln produces. Clicking a language button loads and applies that
''' language's texts, stores its index in spindex, hides this form and shows MDIForm1, so the paths
''' set here are in place before the main form runs.
''' </summary>
Public Class FRMSplash
    Private TestLic As Boolean

    '*****************************************************************************************
    'Ermittelt ob die Win-Version 64bit ist (TRUE) oder 32bit (FALSE)
    Private Function Is64BitWin() As Boolean
        ' Any WMI failure jumps to Fehler and leaves the default result False. InStr returns
        ' positions, so the Or of the two results is nonzero, and converts to True, when either
        ' text appears. For example, a SystemType of "x64-based PC" gives 0 Or 1 = 1.
        On Error GoTo Fehler
        Dim objWMIService As Object
        Dim objItems As Object
        Dim objItem As Object

        objWMIService = GetObject("winmgmts:\\.\root\CIMV2")
        objItems = objWMIService.ExecQuery("SELECT * FROM Win32_ComputerSystem")
        For Each objItem In objItems
            Is64BitWin = (InStr(1, objItem.SystemType, "64-bit", vbTextCompare) Or
                                        InStr(1, objItem.SystemType, "x64", vbTextCompare))
        Next
        On Error GoTo 0
Fehler:
        objItems = Nothing
    End Function

    '******************************************************************************
    Private Sub FrmSplash_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Is64BitWin()

        'Version anzeigen
        LBLVersion.Text = "Version " & My.Application.Info.Version.ToString()
        LBLCopyright.Text = My.Application.Info.Copyright

        AppPath = Application.StartupPath
        ProgPath = AppPath
        AcroPath = "C:\Program Files\Adobe\Acrobat Reader DC\Reader"
        ' App7Path must be assigned before SNGültig runs, because SNGültig looks for fm4.lic in
        ' this folder.
        App7Path = Environment.GetFolderPath(Environment.SpecialFolder.Personal) & "\selleVex\FM4"
        App7ProjPath = Environment.GetFolderPath(Environment.SpecialFolder.Personal) & "\selleVex\FM4\Aufzeichnung"
        SevenZPath = AppPath & "\7z.exe"

        SNGültig()
        LSTPfade.Items.Clear()
        LSTPfade.Items.Add("Programm:" & vbTab & ProgPath)
        LSTPfade.Items.Add("Projekte:" & vbTab & vbTab & App7ProjPath)
        LSTPfade.SelectedIndex = -1


        ' A language button is enabled only when its language file is found under Sprache below
        ' the program folder. Otherwise it keeps the state it was given in the designer.
        If My.Computer.FileSystem.FileExists(AppPath & "\Sprache\DE\FM4.DE") Then CMDSpracheDE.Enabled = True
        If My.Computer.FileSystem.FileExists(AppPath & "\Sprache\UK\FM4.UK") Then CMDSpracheUK.Enabled = True
        If My.Computer.FileSystem.FileExists(AppPath & "\Sprache\FR\FM4.FR") Then CMDSpracheFR.Enabled = True
        If My.Computer.FileSystem.FileExists(AppPath & "\Sprache\SP\FM4.SP") Then CMDSpracheSP.Enabled = True
        If My.Computer.FileSystem.FileExists(AppPath & "\Sprache\IT\FM4.IT") Then CMDSpracheIT.Enabled = True

    End Sub
    Private Sub FRMSplash_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        RestackControls(Me)
    End Sub
    '**********************************************************************
    Private Function GetVolumeSN(ByVal strDrive As String) As String
        Dim fso As Object
        Dim d As Object
        Dim s As String
        fso = CreateObject("Scripting.FileSystemObject")
        d = fso.GetDrive(strDrive)
        ' Hex writes the volume serial as uppercase hexadecimal without leading zeros. For
        ' example, a serial of 255 gives "FF".
        s = Hex(d.SerialNumber)
        GetVolumeSN = s
    End Function

    '**********************************************************************
    Private Sub SNGültig()
        Dim lac(15) As String
        Dim Laufwerk As String
        Dim Line As String


        ' Any error jumps to L0 and shows DEMO. This includes an empty licence file, or a decoded
        ' line with no characters, which makes the length nl - 1 negative.
        On Error GoTo L0
        Dim lic As Integer
        Dim nl As Integer
        Dim StrLicSN As String
        If My.Computer.FileSystem.FileExists(App7Path & "\fm4.lic") Then
            FileOpen(11, App7Path & "\fm4.lic", OpenMode.Input)
            ' Only the first line of the file is read and checked.
            For lic = 0 To 0
                Line = LineInput(11)
                lac(lic) = Replace(Line, """", "", 1)
                'Lizenznummer entschlüsseln und testen
                StrLicSN = Entschlüsseln(lac(lic))
                nl = Len(StrLicSN)
                ' The last decoded character is dropped before the check. For example, the decoded
                ' text "FM4Serial4ABC12X" becomes "FM4Serial4ABC12", and Laufwerk then becomes
                ' "ABC12".
                StrLicSN = Mid(StrLicSN, 1, nl - 1)

                ' A decoded line without the marker counts as no licence. Otherwise the marker is
                ' removed and whatever text remains is shown as the licensee.
                If InStr(StrLicSN, "FM4Serial4") > 0 Then
                    Laufwerk = Replace(StrLicSN, "FM4Serial4", "")
                Else
                    Laufwerk = "DEMO"
                End If

            Next
            FileClose(11)
        Else
            Laufwerk = "DEMO"
        End If

        LBLLizensiertFür.Text = Laufwerk
        Exit Sub
L0:
        LBLLizensiertFür.Text = "DEMO"

    End Sub

    '**************************************************************************************************
    Private Function Verschlüsseln(zeichen As String) As String
        'fremden EncodeString kann beliebige Zeichenklassen umfassen
        Const strVerschlüsseltesAuszuführendesProgramm As String = "µµµßßßßßßßßßßßß**********#########(((())))))))"
        Dim s As String
        s = ""
        Dim lVerschlüsselt As Integer
        Dim lZeichen As Integer
        Dim i As Integer

        ' Character i of the input is XORed with character i of the key. Because XOR undoes
        ' itself, passing the result through Entschlüsseln restores the original text.
        For i = 1 To Len(zeichen)
            lVerschlüsselt = Asc(Mid(strVerschlüsseltesAuszuführendesProgramm, i, 1))
            lZeichen = Asc(Mid(zeichen, i, 1))
            s = s & Chr(lVerschlüsselt Xor lZeichen)
        Next
        Verschlüsseln = s
    End Function
    '**************************************************************************************************
    Private Function Entschlüsseln(zeichen As String) As String
        'fremden EncodeString kann beliebige Zeichenklassen umfassen
        Const strVerschlüsseltesAuszuführendesProgramm As String = "µµµßßßßßßßßßßßß**********#########(((())))))))"
        Dim s As String = ""
        Dim a As String
        Dim i As Integer
        ' Uses the same key and the same position-by-position XOR as Verschlüsseln, so each
        ' function reverses the other.
        For i = 1 To Len(zeichen)
            a = Asc(Mid(strVerschlüsseltesAuszuführendesProgramm, i, 1))
            s = s & Chr(a Xor Asc(Mid(zeichen, i, 1)))
        Next
        Entschlüsseln = s
    End Function

    Private Sub CMDSpracheDE_Click(sender As Object, e As EventArgs) Handles CMDSpracheDE.Click
        ' The button texts are read and applied first, then the FM4 texts. spindex records the
        ' chosen language for later code as 0 DE, 1 UK, 2 FR, 3 SP and 4 IT.
        ReadGermanButtons()
        SetGermanButtons()

        ReadGermanFM4()
        SetGermanFM4()
        spindex = 0
        ' The splash form is hidden rather than closed before the main MDI form is shown.
        Me.Hide()
        MDIForm1.Show()
    End Sub

    Private Sub CMDSpracheUK_Click(sender As Object, e As EventArgs) Handles CMDSpracheUK.Click
        ReadEnglishButtons()
        SetEnglishButtons()

        ReadEnglishFM4()
        SetEnglishFM4()
        ' Follows the same steps as the German handler, using the English texts and index 1.
        spindex = 1
        Me.Hide()
        MDIForm1.Show()
    End Sub

    Private Sub CMDSpracheFR_Click(sender As Object, e As EventArgs) Handles CMDSpracheFR.Click
        ReadFrenchButtons()
        SetFrenchButtons()

        ReadFrenchFM4()
        SetFrenchFM4()
        spindex = 2
        Me.Hide()
        MDIForm1.Show()
    End Sub

    Private Sub CMDSpracheSP_Click(sender As Object, e As EventArgs) Handles CMDSpracheSP.Click
        ReadSpanishButtons()
        SetSpanishButtons()

        ReadSpanishFM4()
        SetSpanishFM4()
        spindex = 3
        Me.Hide()
        MDIForm1.Show()
    End Sub
    Private Sub CMDSpracheIT_Click(sender As Object, e As EventArgs) Handles CMDSpracheIT.Click
        ReadItalianButtons()
        SetItalianButtons()

        ReadItalianFM4()
        SetItalianFM4()
        ' Follows the same steps as the other handlers, using the Italian texts and index 4.
        spindex = 4
        Me.Hide()
        MDIForm1.Show()
    End Sub

End Class
