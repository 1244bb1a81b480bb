''' <summary>
''' Loads translated text tables from per-language files under AppPath and publishes one language at
''' a time into current-text arrays that the rest of the program reads. Each text group has five
''' source arrays, one per language folder (DE, UK, FR, SP, IT), and one current array. A Read
''' routine parses its group's file into the matching source array. A Set routine then copies slots
''' 1 to 200 of one source array into the group's current array. For a given language, the Read call
''' must come before the Set call, and all Read routines share file number 1, so they must run one
''' after another.
''' </summary>
Module modSplash
    ''' <summary>
    ''' These public fields are program-wide shared state. Of them, only AppPath is read by the
    ''' routines in this module.
    ''' </summary>
    Public ProgPath As String
    ''' <summary>
    ''' Each Read routine builds its path as AppPath followed by
    ''' \Sprache\&lt;code&gt;\&lt;group&gt;.&lt;code&gt;, for example AppPath &amp;
    ''' "\Sprache\DE\FM4.DE". The backslash after AppPath is added by the routines, so AppPath must
    ''' be assigned before the first Read call.
    ''' </summary>
    Public AppPath As String
    Public App7Path As String
    Public App7ProjPath As String
    Public App7WMMPath As String
    Public AcroPath As String
    Public SevenZPath As String
    Public ExpDate As String
    Public spindex As Integer
    Public BeraterNummer As String
    'Variablen f r Sprache FM4 sichtbar
    Public sp_gFM4(200) As String
    ''' <summary>
    ''' sp_eFM4, sp_fFM4, sp_sFM4 and sp_iFM4 are filled by the English, French, Spanish and Italian
    ''' FM4 Read routines. Each keeps its contents until its own routine runs again.
    ''' </summary>
    Public sp_eFM4(200) As String
    Public sp_fFM4(200) As String
    Public sp_sFM4(200) As String
    Public sp_iFM4(200) As String
    'aktuelle Sprachvariablen FM4
    Public spFM4(200) As String

    ''' <summary>
    ''' Parses the German FM4 file line by line, and only lines whose first character is a space
    ''' count as entries. Slots that no line names keep what they held before, so calling this again
    ''' overlays the array rather than clearing it.
    ''' </summary>
    Sub ReadGermanFM4()
        Dim zeile As String
        Dim textindex As String
        Dim leer As String
        Dim l As Integer
        Dim i As Integer
        ' The file is opened before the error handler is switched on, so a missing file, or file
        ' number 1 already in use, raises out of this routine to the caller.
        FileOpen(1, AppPath & "\Sprache\DE\FM4.DE", OpenMode.Input)
        ' From here on, any statement that raises is skipped and execution continues with the next
        ' one, so a malformed line does not stop the loop and FileClose still runs.
        On Error Resume Next
        Do While Not EOF(1)
            zeile = LineInput(1)
            ' Only the first character decides whether a line is an entry; an empty line gives an
            ' empty string here and is skipped.
            leer = Mid$(zeile, 1, 1)
            If leer = " " Then
                ' The first four columns hold the index, padded with spaces. Val ignores the
                ' spaces, so "  12" gives 12, while a blank or non-numeric field gives 0.
                textindex = Mid$(zeile, 1, 4)
                l = Len(zeile)
                i = Val(textindex)
                ' Text starts at column 7 and takes l - 7 characters, so columns 5 and 6 are never
                ' read and the last character of the line is dropped. For "  12: Save|" (l = 11)
                ' slot 12 gets Mid$(zeile, 7, 4) = "Save". An index outside 0 to 200 raises on
                ' this store and is skipped. A repeated index keeps the later line.
                sp_gFM4(i) = Mid$(zeile, 7, l - 7)
            End If
        Loop
        ' Releases file number 1 so the next Read routine, which opens the same number, can use
        ' it.
        FileClose(1)
    End Sub

    ''' <summary>
    ''' Uses the same line format as ReadGermanFM4, read from the UK folder into sp_eFM4. An index
    ''' missing from this file is not filled in from German.
    ''' </summary>
    Sub ReadEnglishFM4()
        Dim zeile As String
        Dim textindex As String
        Dim leer As String
        Dim l As Integer
        Dim i As Integer
        FileOpen(1, AppPath & "\Sprache\UK\FM4.UK", OpenMode.Input)
        On Error Resume Next
        Do While Not EOF(1)
            zeile = LineInput(1)
            leer = Mid$(zeile, 1, 1)
            If leer = " " Then
                textindex = Mid$(zeile, 1, 4)
                l = Len(zeile)
                i = Val(textindex)
                sp_eFM4(i) = Mid$(zeile, 7, l - 7)
            End If
        Loop
        FileClose(1)
    End Sub

    ''' <summary>
    ''' Reads the FR file into sp_fFM4. Reading never touches spFM4, so the visible FM4 texts stay
    ''' the same until a Set routine runs.
    ''' </summary>
    Sub ReadFrenchFM4()
        Dim zeile As String
        Dim textindex As String
        Dim leer As String
        Dim l As Integer
        Dim i As Integer
        FileOpen(1, AppPath & "\Sprache\FR\FM4.FR", OpenMode.Input)
        On Error Resume Next
        Do While Not EOF(1)
            zeile = LineInput(1)
            leer = Mid$(zeile, 1, 1)
            If leer = " " Then
                textindex = Mid$(zeile, 1, 4)
                l = Len(zeile)
                i = Val(textindex)
                sp_fFM4(i) = Mid$(zeile, 7, l - 7)
            End If
        Loop
        FileClose(1)
    End Sub

    ''' <summary>
    ''' Reads the SP file into sp_sFM4. If the file's lines start with a tab or any other non-space
    ''' character, it yields no entries at all.
    ''' </summary>
    Sub ReadSpanishFM4()
        Dim zeile As String
        Dim textindex As String
        Dim leer As String
        Dim l As Integer
        Dim i As Integer
        FileOpen(1, AppPath & "\Sprache\SP\FM4.SP", OpenMode.Input)
        On Error Resume Next
        Do While Not EOF(1)
            zeile = LineInput(1)
            leer = Mid$(zeile, 1, 1)
            If leer = " " Then
                textindex = Mid$(zeile, 1, 4)
                l = Len(zeile)
                i = Val(textindex)
                sp_sFM4(i) = Mid$(zeile, 7, l - 7)
            End If
        Loop
        FileClose(1)
    End Sub

    ''' <summary>
    ''' Reads the IT file into sp_iFM4. If this routine never runs, SetItalianFM4 copies Nothing
    ''' into every slot of spFM4.
    ''' </summary>
    Sub ReadItalianFM4()
        Dim zeile As String
        Dim textindex As String
        Dim leer As String
        Dim l As Integer
        Dim i As Integer
        FileOpen(1, AppPath & "\Sprache\IT\FM4.IT", OpenMode.Input)
        On Error Resume Next
        Do While Not EOF(1)
            zeile = LineInput(1)
            leer = Mid$(zeile, 1, 1)
            If leer = " " Then
                textindex = Mid$(zeile, 1, 4)
                l = Len(zeile)
                i = Val(textindex)
                sp_iFM4(i) = Mid$(zeile, 7, l - 7)
            End If
        Loop
        FileClose(1)
    End Sub

    ''' <summary>
    ''' Overwrites slots 1 to 200 of spFM4 with sp_gFM4, including slots the German file never
    ''' named, which then become Nothing. Slot 0 of either array is left alone.
    ''' </summary>
    Sub SetGermanFM4()
        Dim i As Integer
        ' The loop starts at 1, so an entry stored under index 0, such as a line with a blank or
        ' non-numeric prefix, never reaches the current table.
        For i = 1 To 200
            spFM4(i) = sp_gFM4(i)
        Next i
    End Sub

    ''' <summary>
    ''' Switching language takes one Set call per group; calling this after SetGermanFM4 replaces
    ''' every German text in slots 1 to 200.
    ''' </summary>
    Sub SetEnglishFM4()
        Dim i As Integer
        For i = 1 To 200
            spFM4(i) = sp_eFM4(i)
        Next i
    End Sub

    ''' <summary>
    ''' Must follow ReadFrenchFM4; before that, sp_fFM4 holds only Nothing and this copy blanks
    ''' spFM4.
    ''' </summary>
    Sub SetFrenchFM4()
        Dim i As Integer
        For i = 1 To 200
            spFM4(i) = sp_fFM4(i)
        Next i
    End Sub

    ''' <summary>
    ''' There is no fallback: a slot left empty in sp_sFM4 replaces whatever text spFM4 held from
    ''' the previous language.
    ''' </summary>
    Sub SetSpanishFM4()
        Dim i As Integer
        For i = 1 To 200
            spFM4(i) = sp_sFM4(i)
        Next i
    End Sub

    ''' <summary>
    ''' Changes only spFM4; code that switches every group to Italian must also call the Italian Set
    ''' routine of each other group.
    ''' </summary>
    Sub SetItalianFM4()
        Dim i As Integer
        For i = 1 To 200
            spFM4(i) = sp_iFM4(i)
        Next i
    End Sub
    '*************************************************
    'Variablen f r Sprache 3DFM
    Public sp_g3DFM(200) As String
    Public sp_e3DFM(200) As String
    Public sp_f3DFM(200) As String
    Public sp_s3DFM(200) As String
    Public sp_i3DFM(200) As String
    'aktuelle Sprachvariablen 3DFM
    Public sp3DFM(200) As String

    ''' <summary>
    ''' Parses 3DFM.DE as ReadGermanFM4 does. For example, "   7  Abc#" has l = 10, Val("   7") = 7,
    ''' and slot 7 gets Mid$(zeile, 7, 3) = "Abc".
    ''' </summary>
    Sub ReadGerman3DFM()
        Dim zeile As String
        Dim textindex As String
        Dim leer As String
        Dim l As Integer
        Dim i As Integer
        ' Opens fixed file number 1, so this must not be called while any other code holds that
        ' number open.
        FileOpen(1, AppPath & "\Sprache\DE\3DFM.DE", OpenMode.Input)
        On Error Resume Next
        Do While Not EOF(1)
            ' LineInput returns the line without its line break, so the character Len counts last,
            ' and that the text extraction drops, is the line's own final character.
            zeile = LineInput(1)
            leer = Mid$(zeile, 1, 1)
            If leer = " " Then
                textindex = Mid$(zeile, 1, 4)
                l = Len(zeile)
                i = Val(textindex)
                ' Because the first column must be a space, the index field holds at most three
                ' digits, so the array bound of 200 is the tighter limit on usable indexes.
                sp_g3DFM(i) = Mid$(zeile, 7, l - 7)
            End If
        Loop
        FileClose(1)
    End Sub

    ''' <summary>
    ''' Reads 3DFM.UK into sp_e3DFM; for English, both the folder and the file extension are UK.
    ''' </summary>
    Sub ReadEnglish3DFM()
        Dim zeile As String
        Dim textindex As String
        Dim leer As String
        Dim l As Integer
        Dim i As Integer
        FileOpen(1, AppPath & "\Sprache\UK\3DFM.UK", OpenMode.Input)
        On Error Resume Next
        Do While Not EOF(1)
            zeile = LineInput(1)
            leer = Mid$(zeile, 1, 1)
            If leer = " " Then
                textindex = Mid$(zeile, 1, 4)
                l = Len(zeile)
                i = Val(textindex)
                sp_e3DFM(i) = Mid$(zeile, 7, l - 7)
            End If
        Loop
        FileClose(1)
    End Sub

    ''' <summary>
    ''' Reads 3DFM.FR into sp_f3DFM. Running it twice re-reads the file and rewrites only the slots
    ''' the file names.
    ''' </summary>
    Sub ReadFrench3DFM()
        Dim zeile As String
        Dim textindex As String
        Dim leer As String
        Dim l As Integer
        Dim i As Integer
        FileOpen(1, AppPath & "\Sprache\FR\3DFM.FR", OpenMode.Input)
        On Error Resume Next
        Do While Not EOF(1)
            zeile = LineInput(1)
            leer = Mid$(zeile, 1, 1)
            If leer = " " Then
                textindex = Mid$(zeile, 1, 4)
                l = Len(zeile)
                i = Val(textindex)
                sp_f3DFM(i) = Mid$(zeile, 7, l - 7)
            End If
        Loop
        FileClose(1)
    End Sub

    ''' <summary>
    ''' Reads 3DFM.SP into sp_s3DFM. EOF is tested before each read, so an empty file leaves the
    ''' array untouched.
    ''' </summary>
    Sub ReadSpanish3DFM()
        Dim zeile As String
        Dim textindex As String
        Dim leer As String
        Dim l As Integer
        Dim i As Integer
        FileOpen(1, AppPath & "\Sprache\SP\3DFM.SP", OpenMode.Input)
        On Error Resume Next
        Do While Not EOF(1)
            zeile = LineInput(1)
            leer = Mid$(zeile, 1, 1)
            If leer = " " Then
                textindex = Mid$(zeile, 1, 4)
                l = Len(zeile)
                i = Val(textindex)
                sp_s3DFM(i) = Mid$(zeile, 7, l - 7)
            End If
        Loop
        FileClose(1)
    End Sub

    ''' <summary>
    ''' Reads 3DFM.IT into sp_i3DFM. The error handler set up inside lasts only until this routine
    ''' returns, so the caller's error handling is unaffected.
    ''' </summary>
    Sub ReadItalian3DFM()
        Dim zeile As String
        Dim textindex As String
        Dim leer As String
        Dim l As Integer
        Dim i As Integer
        FileOpen(1, AppPath & "\Sprache\IT\3DFM.IT", OpenMode.Input)
        On Error Resume Next
        Do While Not EOF(1)
            zeile = LineInput(1)
            leer = Mid$(zeile, 1, 1)
            If leer = " " Then
                textindex = Mid$(zeile, 1, 4)
                l = Len(zeile)
                i = Val(textindex)
                sp_i3DFM(i) = Mid$(zeile, 7, l - 7)
            End If
        Loop
        FileClose(1)
    End Sub

    ''' <summary>
    ''' Publishes the German 3DFM texts into slots 1 to 200 of sp3DFM; ReadGerman3DFM must have run
    ''' first.
    ''' </summary>
    Sub SetGerman3DFM()
        Dim i As Integer
        For i = 1 To 200
            sp3DFM(i) = sp_g3DFM(i)
        Next i
    End Sub

    ''' <summary>
    ''' Fully replaces slots 1 to 200 of sp3DFM with the English source, whichever language was set
    ''' before.
    ''' </summary>
    Sub SetEnglish3DFM()
        Dim i As Integer
        For i = 1 To 200
            sp3DFM(i) = sp_e3DFM(i)
        Next i
    End Sub

    Sub SetFrench3DFM()
        Dim i As Integer
        For i = 1 To 200
            sp3DFM(i) = sp_f3DFM(i)
        Next i
    End Sub

    Sub SetSpanish3DFM()
        Dim i As Integer
        For i = 1 To 200
            sp3DFM(i) = sp_s3DFM(i)
        Next i
    End Sub

    ''' <summary>
    ''' Only sp3DFM changes; spFM4 and the other current tables keep the language they had.
    ''' </summary>
    Sub SetItalian3DFM()
        Dim i As Integer
        For i = 1 To 200
            sp3DFM(i) = sp_i3DFM(i)
        Next i
    End Sub
    '*************************************************
    'Variablen f r Sprache MAG3
    Public sp_gMAG3(200) As String
    Public sp_eMAG3(200) As String
    Public sp_fMAG3(200) As String
    Public sp_sMAG3(200) As String
    Public sp_iMAG3(200) As String
    'aktuelle Sprachvariablen MAG3
    Public spMAG3(200) As String

    ''' <summary>
    ''' Parses MAG3.DE. A short entry such as " 45  " (l = 5) gives Mid$ a length of -2. Mid$ then
    ''' raises, so slot 45 keeps its earlier value.
    ''' </summary>
    Sub ReadGermanMAG3()
        Dim zeile As String
        Dim textindex As String
        Dim leer As String
        Dim l As Integer
        Dim i As Integer
        FileOpen(1, AppPath & "\Sprache\DE\MAG3.DE", OpenMode.Input)
        On Error Resume Next
        Do While Not EOF(1)
            zeile = LineInput(1)
            leer = Mid$(zeile, 1, 1)
            If leer = " " Then
                textindex = Mid$(zeile, 1, 4)
                l = Len(zeile)
                i = Val(textindex)
                ' A 7-character line such as " 45   A" passes length 0, which stores an empty
                ' string in slot 45 and overwrites any earlier text there.
                sp_gMAG3(i) = Mid$(zeile, 7, l - 7)
            End If
        Loop
        FileClose(1)
    End Sub

    ''' <summary>
    ''' Reads MAG3.UK into sp_eMAG3 using the same parsing.
    ''' </summary>
    Sub ReadEnglishMAG3()
        Dim zeile As String
        Dim textindex As String
        Dim leer As String
        Dim l As Integer
        Dim i As Integer
        FileOpen(1, AppPath & "\Sprache\UK\MAG3.UK", OpenMode.Input)
        On Error Resume Next
        Do While Not EOF(1)
            zeile = LineInput(1)
            leer = Mid$(zeile, 1, 1)
            If leer = " " Then
                textindex = Mid$(zeile, 1, 4)
                l = Len(zeile)
                i = Val(textindex)
                sp_eMAG3(i) = Mid$(zeile, 7, l - 7)
            End If
        Loop
        FileClose(1)
    End Sub

    ''' <summary>
    ''' Reads MAG3.FR into sp_fMAG3; if two lines carry the same index, the one further down the
    ''' file wins.
    ''' </summary>
    Sub ReadFrenchMAG3()
        Dim zeile As String
        Dim textindex As String
        Dim leer As String
        Dim l As Integer
        Dim i As Integer
        FileOpen(1, AppPath & "\Sprache\FR\MAG3.FR", OpenMode.Input)
        On Error Resume Next
        Do While Not EOF(1)
            zeile = LineInput(1)
            leer = Mid$(zeile, 1, 1)
            If leer = " " Then
                textindex = Mid$(zeile, 1, 4)
                l = Len(zeile)
                i = Val(textindex)
                sp_fMAG3(i) = Mid$(zeile, 7, l - 7)
            End If
        Loop
        FileClose(1)
    End Sub

    ''' <summary>
    ''' Reads MAG3.SP into sp_sMAG3; lines whose first character is not a space are skipped.
    ''' </summary>
    Sub ReadSpanishMAG3()
        Dim zeile As String
        Dim textindex As String
        Dim leer As String
        Dim l As Integer
        Dim i As Integer
        FileOpen(1, AppPath & "\Sprache\SP\MAG3.SP", OpenMode.Input)
        On Error Resume Next
        Do While Not EOF(1)
            zeile = LineInput(1)
            leer = Mid$(zeile, 1, 1)
            If leer = " " Then
                textindex = Mid$(zeile, 1, 4)
                l = Len(zeile)
                i = Val(textindex)
                sp_sMAG3(i) = Mid$(zeile, 7, l - 7)
            End If
        Loop
        FileClose(1)
    End Sub

    ''' <summary>
    ''' Reads MAG3.IT into sp_iMAG3; indexes above 200 raise on the store and are skipped.
    ''' </summary>
    Sub ReadItalianMAG3()
        Dim zeile As String
        Dim textindex As String
        Dim leer As String
        Dim l As Integer
        Dim i As Integer
        FileOpen(1, AppPath & "\Sprache\IT\MAG3.IT", OpenMode.Input)
        On Error Resume Next
        Do While Not EOF(1)
            zeile = LineInput(1)
            leer = Mid$(zeile, 1, 1)
            If leer = " " Then
                textindex = Mid$(zeile, 1, 4)
                l = Len(zeile)
                i = Val(textindex)
                sp_iMAG3(i) = Mid$(zeile, 7, l - 7)
            End If
        Loop
        FileClose(1)
    End Sub

    ''' <summary>
    ''' Copies sp_gMAG3 into spMAG3 for slots 1 to 200, which only makes sense after ReadGermanMAG3
    ''' has run.
    ''' </summary>
    Sub SetGermanMAG3()
        Dim i As Integer
        For i = 1 To 200
            spMAG3(i) = sp_gMAG3(i)
        Next i
    End Sub

    Sub SetEnglishMAG3()
        Dim i As Integer
        For i = 1 To 200
            spMAG3(i) = sp_eMAG3(i)
        Next i
    End Sub

    Sub SetFrenchMAG3()
        Dim i As Integer
        For i = 1 To 200
            spMAG3(i) = sp_fMAG3(i)
        Next i
    End Sub

    ''' <summary>
    ''' The copy has no fallback: a gap in the Spanish source replaces any MAG3 text already shown.
    ''' </summary>
    Sub SetSpanishMAG3()
        Dim i As Integer
        For i = 1 To 200
            spMAG3(i) = sp_sMAG3(i)
        Next i
    End Sub

    Sub SetItalianMAG3()
        Dim i As Integer
        For i = 1 To 200
            spMAG3(i) = sp_iMAG3(i)
        Next i
    End Sub
    '**********************************************
    'Variablen f r Sprache HFA3
    Public sp_gHFA3(200) As String
    ''' <summary>
    ''' HFA3 follows the same pattern, and its language arrays are filled only by the HFA3 Read
    ''' routines.
    ''' </summary>
    Public sp_eHFA3(200) As String
    Public sp_fHFA3(200) As String
    Public sp_sHFA3(200) As String
    Public sp_iHFA3(200) As String
    'aktuelle Sprachvariablen HFA3
    Public spHFA3(200) As String

    ''' <summary>
    ''' Parses HFA3.DE. Val("  -5") gives -5, and storing at a negative index raises, so that line
    ''' is skipped.
    ''' </summary>
    Sub ReadGermanHFA3()
        Dim zeile As String
        Dim textindex As String
        Dim leer As String
        Dim l As Integer
        Dim i As Integer
        FileOpen(1, AppPath & "\Sprache\DE\HFA3.DE", OpenMode.Input)
        On Error Resume Next
        Do While Not EOF(1)
            zeile = LineInput(1)
            leer = Mid$(zeile, 1, 1)
            If leer = " " Then
                textindex = Mid$(zeile, 1, 4)
                l = Len(zeile)
                i = Val(textindex)
                sp_gHFA3(i) = Mid$(zeile, 7, l - 7)
            End If
        Loop
        FileClose(1)
    End Sub

    ''' <summary>
    ''' Reads HFA3.UK into sp_eHFA3.
    ''' </summary>
    Sub ReadEnglishHFA3()
        Dim zeile As String
        Dim textindex As String
        Dim leer As String
        Dim l As Integer
        Dim i As Integer
        FileOpen(1, AppPath & "\Sprache\UK\HFA3.UK", OpenMode.Input)
        On Error Resume Next
        Do While Not EOF(1)
            zeile = LineInput(1)
            leer = Mid$(zeile, 1, 1)
            If leer = " " Then
                textindex = Mid$(zeile, 1, 4)
                l = Len(zeile)
                i = Val(textindex)
                sp_eHFA3(i) = Mid$(zeile, 7, l - 7)
            End If
        Loop
        FileClose(1)
    End Sub

    ''' <summary>
    ''' Reads HFA3.FR into sp_fHFA3; a failed open raises before anything in the array changes.
    ''' </summary>
    Sub ReadFrenchHFA3()
        Dim zeile As String
        Dim textindex As String
        Dim leer As String
        Dim l As Integer
        Dim i As Integer
        FileOpen(1, AppPath & "\Sprache\FR\HFA3.FR", OpenMode.Input)
        On Error Resume Next
        Do While Not EOF(1)
            zeile = LineInput(1)
            leer = Mid$(zeile, 1, 1)
            If leer = " " Then
                textindex = Mid$(zeile, 1, 4)
                l = Len(zeile)
                i = Val(textindex)
                sp_fHFA3(i) = Mid$(zeile, 7, l - 7)
            End If
        Loop
        FileClose(1)
    End Sub

    ''' <summary>
    ''' Reads HFA3.SP into sp_sHFA3.
    ''' </summary>
    Sub ReadSpanishHFA3()
        Dim zeile As String
        Dim textindex As String
        Dim leer As String
        Dim l As Integer
        Dim i As Integer
        FileOpen(1, AppPath & "\Sprache\SP\HFA3.SP", OpenMode.Input)
        On Error Resume Next
        Do While Not EOF(1)
            zeile = LineInput(1)
            leer = Mid$(zeile, 1, 1)
            If leer = " " Then
                textindex = Mid$(zeile, 1, 4)
                l = Len(zeile)
                i = Val(textindex)
                sp_sHFA3(i) = Mid$(zeile, 7, l - 7)
            End If
        Loop
        FileClose(1)
    End Sub

    ''' <summary>
    ''' Reads HFA3.IT into sp_iHFA3; the header lines of the file are ignored unless they begin with
    ''' a space.
    ''' </summary>
    Sub ReadItalianHFA3()
        Dim zeile As String
        Dim textindex As String
        Dim leer As String
        Dim l As Integer
        Dim i As Integer
        FileOpen(1, AppPath & "\Sprache\IT\HFA3.IT", OpenMode.Input)
        On Error Resume Next
        Do While Not EOF(1)
            zeile = LineInput(1)
            leer = Mid$(zeile, 1, 1)
            If leer = " " Then
                textindex = Mid$(zeile, 1, 4)
                l = Len(zeile)
                i = Val(textindex)
                sp_iHFA3(i) = Mid$(zeile, 7, l - 7)
            End If
        Loop
        FileClose(1)
    End Sub

    ''' <summary>
    ''' Publishes German HFA3 texts into spHFA3.
    ''' </summary>
    Sub SetGermanHFA3()
        Dim i As Integer
        For i = 1 To 200
            spHFA3(i) = sp_gHFA3(i)
        Next i
    End Sub

    Sub SetEnglishHFA3()
        Dim i As Integer
        For i = 1 To 200
            spHFA3(i) = sp_eHFA3(i)
        Next i
    End Sub

    Sub SetFrenchHFA3()
        Dim i As Integer
        For i = 1 To 200
            spHFA3(i) = sp_fHFA3(i)
        Next i
    End Sub

    Sub SetSpanishHFA3()
        Dim i As Integer
        For i = 1 To 200
            spHFA3(i) = sp_sHFA3(i)
        Next i
    End Sub

    ''' <summary>
    ''' Publishes Italian HFA3 texts; slot 0 of spHFA3 is left as it was.
    ''' </summary>
    Sub SetItalianHFA3()
        Dim i As Integer
        For i = 1 To 200
            spHFA3(i) = sp_iHFA3(i)
        Next i
    End Sub

    '*******************************************************************************************
    'Variablen f r Sprache GEOM
    Public sp_gGEOM(200) As String
    ''' <summary>
    ''' The GEOM source arrays are filled by the GEOM Read routines from the GEOM.&lt;code&gt;
    ''' files.
    ''' </summary>
    Public sp_eGEOM(200) As String
    Public sp_fGEOM(200) As String
    Public sp_sGEOM(200) As String
    Public sp_iGEOM(200) As String
    'aktuelle Sprachvariablen GEOM
    Public spGEOM(200) As String


    ''' <summary>
    ''' Parses GEOM.DE. The text starts at column 7 whatever columns 5 and 6 contain, so a separator
    ''' placed there never shows up in the text.
    ''' </summary>
    Sub ReadGermanGEOM()
        Dim zeile As String
        Dim textindex As String
        Dim leer As String
        Dim l As Integer
        Dim i As Integer
        FileOpen(1, AppPath & "\Sprache\DE\GEOM.DE", OpenMode.Input)
        On Error Resume Next
        Do While Not EOF(1)
            zeile = LineInput(1)
            leer = Mid$(zeile, 1, 1)
            If leer = " " Then
                textindex = Mid$(zeile, 1, 4)
                l = Len(zeile)
                i = Val(textindex)
                sp_gGEOM(i) = Mid$(zeile, 7, l - 7)
            End If
        Loop
        FileClose(1)
    End Sub

    ''' <summary>
    ''' Reads GEOM.UK into sp_eGEOM.
    ''' </summary>
    Sub ReadEnglishGEOM()
        Dim zeile As String
        Dim textindex As String
        Dim leer As String
        Dim l As Integer
        Dim i As Integer
        FileOpen(1, AppPath & "\Sprache\UK\GEOM.UK", OpenMode.Input)
        On Error Resume Next
        Do While Not EOF(1)
            zeile = LineInput(1)
            leer = Mid$(zeile, 1, 1)
            If leer = " " Then
                textindex = Mid$(zeile, 1, 4)
                l = Len(zeile)
                i = Val(textindex)
                sp_eGEOM(i) = Mid$(zeile, 7, l - 7)
            End If
        Loop
        FileClose(1)
    End Sub

    ''' <summary>
    ''' Reads GEOM.FR into sp_fGEOM.
    ''' </summary>
    Sub ReadFrenchGEOM()
        Dim zeile As String
        Dim textindex As String
        Dim leer As String
        Dim l As Integer
        Dim i As Integer
        FileOpen(1, AppPath & "\Sprache\FR\GEOM.FR", OpenMode.Input)
        On Error Resume Next
        Do While Not EOF(1)
            zeile = LineInput(1)
            leer = Mid$(zeile, 1, 1)
            If leer = " " Then
                textindex = Mid$(zeile, 1, 4)
                l = Len(zeile)
                i = Val(textindex)
                sp_fGEOM(i) = Mid$(zeile, 7, l - 7)
            End If
        Loop
        FileClose(1)
    End Sub

    ''' <summary>
    ''' Reads GEOM.SP into sp_sGEOM.
    ''' </summary>
    Sub ReadSpanishGEOM()
        Dim zeile As String
        Dim textindex As String
        Dim leer As String
        Dim l As Integer
        Dim i As Integer
        FileOpen(1, AppPath & "\Sprache\SP\GEOM.SP", OpenMode.Input)
        On Error Resume Next
        Do While Not EOF(1)
            zeile = LineInput(1)
            leer = Mid$(zeile, 1, 1)
            If leer = " " Then
                textindex = Mid$(zeile, 1, 4)
                l = Len(zeile)
                i = Val(textindex)
                sp_sGEOM(i) = Mid$(zeile, 7, l - 7)
            End If
        Loop
        FileClose(1)
    End Sub

    ''' <summary>
    ''' Reads GEOM.IT into sp_iGEOM; FileClose runs even when lines raised errors, because the
    ''' handler resumes past them.
    ''' </summary>
    Sub ReadItalianGEOM()
        Dim zeile As String
        Dim textindex As String
        Dim leer As String
        Dim l As Integer
        Dim i As Integer
        FileOpen(1, AppPath & "\Sprache\IT\GEOM.IT", OpenMode.Input)
        On Error Resume Next
        Do While Not EOF(1)
            zeile = LineInput(1)
            leer = Mid$(zeile, 1, 1)
            If leer = " " Then
                textindex = Mid$(zeile, 1, 4)
                l = Len(zeile)
                i = Val(textindex)
                sp_iGEOM(i) = Mid$(zeile, 7, l - 7)
            End If
        Loop
        FileClose(1)
    End Sub

    ''' <summary>
    ''' Copies German GEOM texts into spGEOM for slots 1 to 200.
    ''' </summary>
    Sub SetGermanGEOM()
        Dim i As Integer
        For i = 1 To 200
            spGEOM(i) = sp_gGEOM(i)
        Next i
    End Sub

    Sub SetEnglishGEOM()
        Dim i As Integer
        For i = 1 To 200
            spGEOM(i) = sp_eGEOM(i)
        Next i
    End Sub

    Sub SetFrenchGEOM()
        Dim i As Integer
        For i = 1 To 200
            spGEOM(i) = sp_fGEOM(i)
        Next i
    End Sub

    Sub SetSpanishGEOM()
        Dim i As Integer
        For i = 1 To 200
            spGEOM(i) = sp_sGEOM(i)
        Next i
    End Sub

    ''' <summary>
    ''' Copies Italian GEOM texts into spGEOM; slots the Italian file did not name become Nothing.
    ''' </summary>
    Sub SetItalianGEOM()
        Dim i As Integer
        For i = 1 To 200
            spGEOM(i) = sp_iGEOM(i)
        Next i
    End Sub

    '*******************************************************************************************
    'Variablen f r Sprache Buttons
    Public sp_gBUTT(200) As String
    ''' <summary>
    ''' The BUTT source arrays are filled by the Buttons Read routines from the BUTT.&lt;code&gt;
    ''' files.
    ''' </summary>
    Public sp_eBUTT(200) As String
    Public sp_fBUTT(200) As String
    Public sp_sBUTT(200) As String
    Public sp_iBUTT(200) As String
    'aktuelle Sprachvariablen Buttons
    Public spBUTT(200) As String

    ''' <summary>
    ''' Parses BUTT.DE into sp_gBUTT with the same column rules: index in columns 1 to 4, text from
    ''' column 7 up to but not including the last character.
    ''' </summary>
    Sub ReadGermanButtons()
        Dim zeile As String
        Dim textindex As String
        Dim leer As String
        Dim l As Integer
        Dim i As Integer
        FileOpen(1, AppPath & "\Sprache\DE\BUTT.DE", OpenMode.Input)
        On Error Resume Next
        Do While Not EOF(1)
            zeile = LineInput(1)
            leer = Mid$(zeile, 1, 1)
            If leer = " " Then
                textindex = Mid$(zeile, 1, 4)
                l = Len(zeile)
                i = Val(textindex)
                sp_gBUTT(i) = Mid$(zeile, 7, l - 7)
            End If
        Loop
        FileClose(1)
    End Sub

    ''' <summary>
    ''' Reads BUTT.UK into sp_eBUTT.
    ''' </summary>
    Sub ReadEnglishButtons()
        Dim zeile As String
        Dim textindex As String
        Dim leer As String
        Dim l As Integer
        Dim i As Integer
        FileOpen(1, AppPath & "\Sprache\UK\BUTT.UK", OpenMode.Input)
        On Error Resume Next
        Do While Not EOF(1)
            zeile = LineInput(1)
            leer = Mid$(zeile, 1, 1)
            If leer = " " Then
                textindex = Mid$(zeile, 1, 4)
                l = Len(zeile)
                i = Val(textindex)
                sp_eBUTT(i) = Mid$(zeile, 7, l - 7)
            End If
        Loop
        FileClose(1)
    End Sub

    ''' <summary>
    ''' Reads BUTT.SP into sp_sBUTT. The Read routines are independent of each other, so their order
    ''' in this module has no effect.
    ''' </summary>
    Sub ReadSpanishButtons()
        Dim zeile As String
        Dim textindex As String
        Dim leer As String
        Dim l As Integer
        Dim i As Integer
        FileOpen(1, AppPath & "\Sprache\SP\BUTT.SP", OpenMode.Input)
        On Error Resume Next
        Do While Not EOF(1)
            zeile = LineInput(1)
            leer = Mid$(zeile, 1, 1)
            If leer = " " Then
                textindex = Mid$(zeile, 1, 4)
                l = Len(zeile)
                i = Val(textindex)
                sp_sBUTT(i) = Mid$(zeile, 7, l - 7)
            End If
        Loop
        FileClose(1)
    End Sub

    ''' <summary>
    ''' Reads BUTT.FR into sp_fBUTT.
    ''' </summary>
    Sub ReadFrenchButtons()
        Dim zeile As String
        Dim textindex As String
        Dim leer As String
        Dim l As Integer
        Dim i As Integer
        FileOpen(1, AppPath & "\Sprache\FR\BUTT.FR", OpenMode.Input)
        On Error Resume Next
        Do While Not EOF(1)
            zeile = LineInput(1)
            leer = Mid$(zeile, 1, 1)
            If leer = " " Then
                textindex = Mid$(zeile, 1, 4)
                l = Len(zeile)
                i = Val(textindex)
                sp_fBUTT(i) = Mid$(zeile, 7, l - 7)
            End If
        Loop
        FileClose(1)
    End Sub

    ''' <summary>
    ''' Reads BUTT.IT into sp_iBUTT.
    ''' </summary>
    Sub ReadItalianButtons()
        Dim zeile As String
        Dim textindex As String
        Dim leer As String
        Dim l As Integer
        Dim i As Integer
        FileOpen(1, AppPath & "\Sprache\IT\BUTT.IT", OpenMode.Input)
        On Error Resume Next
        Do While Not EOF(1)
            zeile = LineInput(1)
            leer = Mid$(zeile, 1, 1)
            If leer = " " Then
                textindex = Mid$(zeile, 1, 4)
                l = Len(zeile)
                i = Val(textindex)
                sp_iBUTT(i) = Mid$(zeile, 7, l - 7)
            End If
        Loop
        FileClose(1)
    End Sub

    ''' <summary>
    ''' Copies German button texts into spBUTT.
    ''' </summary>
    Sub SetGermanButtons()
        Dim i As Integer
        For i = 1 To 200
            spBUTT(i) = sp_gBUTT(i)
        Next i
    End Sub

    Sub SetEnglishButtons()
        Dim i As Integer
        For i = 1 To 200
            spBUTT(i) = sp_eBUTT(i)
        Next i
    End Sub

    Sub SetFrenchButtons()
        Dim i As Integer
        For i = 1 To 200
            spBUTT(i) = sp_fBUTT(i)
        Next i
    End Sub

    ''' <summary>
    ''' Copies Spanish button texts into spBUTT, so ReadSpanishButtons must have run first.
    ''' </summary>
    Sub SetSpanishButtons()
        Dim i As Integer
        For i = 1 To 200
            spBUTT(i) = sp_sBUTT(i)
        Next i
    End Sub

    Sub SetItalianButtons()
        Dim i As Integer
        For i = 1 To 200
            spBUTT(i) = sp_iBUTT(i)
        Next i
    End Sub
    '*******************************************************************************************
    'Variablen f r Sprache PROJ
    Public sp_gPROJ(200) As String
    ''' <summary>
    ''' The PROJ source arrays are filled by the PROJ Read routines from the PROJ.&lt;code&gt;
    ''' files.
    ''' </summary>
    Public sp_ePROJ(200) As String
    Public sp_fPROJ(200) As String
    Public sp_sPROJ(200) As String
    Public sp_iPROJ(200) As String
    'aktuelle Sprachvariablen PROJ
    Public spPROJ(200) As String

    ''' <summary>
    ''' Parses PROJ.DE. As in every Read routine, a slot keeps its old text unless a line in this
    ''' file names it.
    ''' </summary>
    Sub ReadGermanPROJ()
        Dim zeile As String
        Dim textindex As String
        Dim leer As String
        Dim l As Integer
        Dim i As Integer
        FileOpen(1, AppPath & "\Sprache\DE\PROJ.DE", OpenMode.Input)
        On Error Resume Next
        Do While Not EOF(1)
            zeile = LineInput(1)
            leer = Mid$(zeile, 1, 1)
            If leer = " " Then
                textindex = Mid$(zeile, 1, 4)
                l = Len(zeile)
                i = Val(textindex)
                sp_gPROJ(i) = Mid$(zeile, 7, l - 7)
            End If
        Loop
        FileClose(1)
    End Sub

    ''' <summary>
    ''' Reads PROJ.UK into sp_ePROJ.
    ''' </summary>
    Sub ReadEnglishPROJ()
        Dim zeile As String
        Dim textindex As String
        Dim leer As String
        Dim l As Integer
        Dim i As Integer
        FileOpen(1, AppPath & "\Sprache\UK\PROJ.UK", OpenMode.Input)
        On Error Resume Next
        Do While Not EOF(1)
            zeile = LineInput(1)
            leer = Mid$(zeile, 1, 1)
            If leer = " " Then
                textindex = Mid$(zeile, 1, 4)
                l = Len(zeile)
                i = Val(textindex)
                sp_ePROJ(i) = Mid$(zeile, 7, l - 7)
            End If
        Loop
        FileClose(1)
    End Sub

    ''' <summary>
    ''' Reads PROJ.FR into sp_fPROJ.
    ''' </summary>
    Sub ReadFrenchPROJ()
        Dim zeile As String
        Dim textindex As String
        Dim leer As String
        Dim l As Integer
        Dim i As Integer
        FileOpen(1, AppPath & "\Sprache\FR\PROJ.FR", OpenMode.Input)
        On Error Resume Next
        Do While Not EOF(1)
            zeile = LineInput(1)
            leer = Mid$(zeile, 1, 1)
            If leer = " " Then
                textindex = Mid$(zeile, 1, 4)
                l = Len(zeile)
                i = Val(textindex)
                sp_fPROJ(i) = Mid$(zeile, 7, l - 7)
            End If
        Loop
        FileClose(1)
    End Sub

    ''' <summary>
    ''' Reads PROJ.SP into sp_sPROJ.
    ''' </summary>
    Sub ReadSpanishPROJ()
        Dim zeile As String
        Dim textindex As String
        Dim leer As String
        Dim l As Integer
        Dim i As Integer
        FileOpen(1, AppPath & "\Sprache\SP\PROJ.SP", OpenMode.Input)
        On Error Resume Next
        Do While Not EOF(1)
            zeile = LineInput(1)
            leer = Mid$(zeile, 1, 1)
            If leer = " " Then
                textindex = Mid$(zeile, 1, 4)
                l = Len(zeile)
                i = Val(textindex)
                sp_sPROJ(i) = Mid$(zeile, 7, l - 7)
            End If
        Loop
        FileClose(1)
    End Sub

    ''' <summary>
    ''' Reads PROJ.IT into sp_iPROJ; it uses file number 1, like all the other Read routines.
    ''' </summary>
    Sub ReadItalianPROJ()
        Dim zeile As String
        Dim textindex As String
        Dim leer As String
        Dim l As Integer
        Dim i As Integer
        FileOpen(1, AppPath & "\Sprache\IT\PROJ.IT", OpenMode.Input)
        On Error Resume Next
        Do While Not EOF(1)
            zeile = LineInput(1)
            leer = Mid$(zeile, 1, 1)
            If leer = " " Then
                textindex = Mid$(zeile, 1, 4)
                l = Len(zeile)
                i = Val(textindex)
                sp_iPROJ(i) = Mid$(zeile, 7, l - 7)
            End If
        Loop
        FileClose(1)
    End Sub

    ''' <summary>
    ''' Copies German PROJ texts into spPROJ for slots 1 to 200.
    ''' </summary>
    Sub SetGermanPROJ()
        Dim i As Integer
        For i = 1 To 200
            spPROJ(i) = sp_gPROJ(i)
        Next i
    End Sub

    Sub SetEnglishPROJ()
        Dim i As Integer
        For i = 1 To 200
            spPROJ(i) = sp_ePROJ(i)
        Next i
    End Sub

    Sub SetFrenchPROJ()
        Dim i As Integer
        For i = 1 To 200
            spPROJ(i) = sp_fPROJ(i)
        Next i
    End Sub

    Sub SetSpanishPROJ()
        Dim i As Integer
        For i = 1 To 200
            spPROJ(i) = sp_sPROJ(i)
        Next i
    End Sub

    ''' <summary>
    ''' Copies Italian PROJ texts into spPROJ. Slot 0, where lines with a non-numeric index end up,
    ''' is not copied.
    ''' </summary>
    Sub SetItalianPROJ()
        Dim i As Integer
        For i = 1 To 200
            spPROJ(i) = sp_iPROJ(i)
        Next i
    End Sub
End Module
