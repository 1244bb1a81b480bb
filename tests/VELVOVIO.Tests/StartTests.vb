Imports VELVOVIO.My

''' <summary>
''' Shares the xUnit collection with RecordingTests, so no test here runs while those drive the same
''' forms.
''' </summary>
<Collection("Program")>
Public Class StartTests

    <Fact>
    Public Sub Splash_ShowsVersionDemoLicenceAndPathsAndEnablesEachLanguage()
        OnUi(Sub()
                 ' Only the splash is shown, with no language pressed, so AppPath must still be
                 ' the test host's startup path that StartIn later replaces.
                 NewStart()
                 Dim splash As FRMSplash = MyProject.Forms.FRMSplash
                 splash.Show()
                 Assert.StartsWith("Version ", splash.LBLVersion.Text)
                 Assert.Contains("Muster Engineering", splash.LBLCopyright.Text)
                 Assert.Equal("DEMO", splash.LBLLizensiertFür.Text)
                 Assert.Equal(Windows.Forms.Application.StartupPath, AppPath)
                 Assert.Contains(AppPath, splash.LSTPfade.Items(0).ToString())
                 Assert.Contains(App7ProjPath, splash.LSTPfade.Items(1).ToString())
                 Dim buttons As Button() = {splash.CMDSpracheDE, splash.CMDSpracheUK, splash.CMDSpracheFR, splash.CMDSpracheSP, splash.CMDSpracheIT}
                 Dim languages As String() = {"DE", "UK", "FR", "SP", "IT"}
                 For language As Integer = 0 To 4
                     Dim file As String = AppPath & "/Sprache/" & languages(language) & "/FM4." & languages(language)
                     ' A language button is enabled exactly when its file exists: for DE,
                     ' Sprache/DE/FM4.DE.
                     Assert.Equal(IO.File.Exists(file), buttons(language).Enabled)
                 Next
             End Sub)
    End Sub

    <Fact>
    Public Sub LanguageButton_OpensMainWindowAndTaskPanelInThatLanguage()
        OnUi(Sub()
                 StartIn("UK")
                 Assert.False(MyProject.Forms.FRMSplash.Visible)
                 Assert.True(MyProject.Forms.MDIForm1.Visible)
                 Assert.Equal("FM4 [RF field meter]", MyProject.Forms.MDIForm1.Text)
                 Dim panel As FRMFM4 = MyProject.Forms.FRMFM4
                 Assert.True(panel.Visible)
                 Assert.Equal("Tasks", panel.Text)
                 Assert.Equal("Save", panel.CMDSpeichern.Text)
                 Assert.Equal("Exit", panel.CMDBeenden.Text)
                 ' A second start in German must replace the English captions, which NewStart
                 ' makes possible by discarding the old forms.
                 StartInGerman()
                 Assert.Equal("Speichern", MyProject.Forms.FRMFM4.CMDSpeichern.Text)
             End Sub)
    End Sub

    ''' <summary>Every shipped language holds each text the code reads, in the form the code needs.</summary>
    <Fact>
    Public Sub LanguageFiles_HoldEveryTextTheCodeReads()
        ' These are the FM4 indexes the code reads; each must be non-empty in every language.
        Dim fm4 As Integer() = {1, 5, 6, 7, 8, 9, 10, 11, 12, 13, 14, 15, 17, 18, 19, 20, 23, 32, 33, 34, 36, 39, 40, 41, 42, 43, 44,
                                50, 51, 52, 53, 54, 55, 56, 57, 58, 59, 61, 62, 63, 64, 65, 66, 67, 75, 76, 88, 89, 92, 98, 101, 102, 103}
        Dim butt As Integer() = {3, 4, 6, 7, 8, 9, 10, 11, 12, 13, 14, 15, 16, 17, 18, 19, 20, 33, 35, 38}
        ' All four arrays follow the same language order DE, UK, FR, SP, IT, so index language
        ' picks matching reader and setter.
        Dim readers As Action() = {AddressOf ReadGermanFM4, AddressOf ReadEnglishFM4, AddressOf ReadFrenchFM4, AddressOf ReadSpanishFM4, AddressOf ReadItalianFM4}
        Dim setters As Action() = {AddressOf SetGermanFM4, AddressOf SetEnglishFM4, AddressOf SetFrenchFM4, AddressOf SetSpanishFM4, AddressOf SetItalianFM4}
        Dim buttonReaders As Action() = {AddressOf ReadGermanButtons, AddressOf ReadEnglishButtons, AddressOf ReadFrenchButtons, AddressOf ReadSpanishButtons, AddressOf ReadItalianButtons}
        Dim buttonSetters As Action() = {AddressOf SetGermanButtons, AddressOf SetEnglishButtons, AddressOf SetFrenchButtons, AddressOf SetSpanishButtons, AddressOf SetItalianButtons}
        OnUi(Sub()
                 ' The readers look under AppPath/Sprache, so AppPath must point at the program's
                 ' own files.
                 AppPath = ProgramFolder()
                 For language As Integer = 0 To 4
                     readers(language)()
                     setters(language)()
                     buttonReaders(language)()
                     buttonSetters(language)()
                     For Each i In fm4
                         Assert.False(String.IsNullOrEmpty(spFM4(i)), "FM4 " & i)
                     Next
                     For Each i In butt
                         Assert.False(String.IsNullOrEmpty(spBUTT(i)), "BUTT " & i)
                     Next
                     ' FRMFM4_AA reads start and duration from column 15 of these header lines.
                     Assert.Equal(13, Len(spFM4(51)))
                     Assert.Equal(13, Len(spFM4(52)))
                     Assert.Contains("µW/m²", spFM4(39))
                     Assert.Contains("mV/m", spFM4(98))
                 Next
             End Sub)
    End Sub

    <Fact>
    Public Sub Reader_TakesIndexFromColumnsOneToFourAndTextUpToTheLastCharacter()
        OnUi(Sub()
                 Dim saved As String = AppPath
                 AppPath = NewFolder()
                 IO.Directory.CreateDirectory(AppPath & "/Sprache/DE")
                 IO.File.WriteAllLines(AppPath & "/Sprache/DE/FM4.DE", {
                     "FM4 heading", "   5  Datei;", " 012  Zwölf;", "  12  Zwölf neu;", "   7", " 300  too far;", "  20  ;"})
                 sp_gFM4(7) = "kept"
                 Try
                     ReadGermanFM4()
                     ' File number 1 is closed again, so the next reader can open it.
                     ReadGermanFM4()
                 Finally
                     AppPath = saved
                 End Try
                 Assert.Equal("Datei", sp_gFM4(5))
                 Assert.Equal("Zwölf neu", sp_gFM4(12))
                 ' The bare "   7" line must leave the value set before the read untouched.
                 Assert.Equal("kept", sp_gFM4(7))
                 Assert.Equal("", sp_gFM4(20))
                 ' Index 0 appears in no line, so it stays Nothing.
                 Assert.Null(sp_gFM4(0))
             End Sub)
    End Sub

    <Fact>
    Public Sub MainWindow_TitleVersionClockAndLogosFollowResizing()
        OnUi(Sub()
                 StartInGerman()
                 Dim main As MDIForm1 = MyProject.Forms.MDIForm1
                 Assert.Equal("FM4 [" & spFM4(101) & "]", main.Text)
                 Assert.Equal(MyProject.Forms.FRMSplash.LBLVersion.Text, main.LBLVersion.Text)
                 main.ToolStripStatusLabel1.Text = ""
                 ' Clearing the label first, then waiting 1.3 s, proves the clock timer wrote a
                 ' time that is at most 2 s old.
                 Wait(1300)
                 Assert.InRange(Date.Now - CDate(main.ToolStripStatusLabel1.Text), TimeSpan.Zero, TimeSpan.FromSeconds(2))
                 ' Only a window in Normal state takes the new width.
                 main.WindowState = FormWindowState.Normal
                 main.Width = 1000
                 Wait(100)
                 ' The logos stay 20 px inside the right edge: with a width of 200 they start at
                 ' 780.
                 Assert.Equal(1000 - 20 - main.PicLogos.Width, main.PicLogos.Left)
                 Assert.Equal(1000, main.PicTitel.Width)
             End Sub)
    End Sub

    <Fact>
    Public Sub Ports_ListDemoFirstAndSpeichernStoresTheChoiceForTheNextStart()
        OnUi(Sub()
                 StartInGerman()
                 Dim panel As FRMFM4 = MyProject.Forms.FRMFM4
                 Assert.Equal("Demo", panel.CMBMesstyp.Items(0))
                 ' This machine's serial ports carry no "(COMn)" caption, so Demo stays alone.
                 Assert.Equal(1, panel.CMBMesstyp.Items.Count)
                 panel.CMBMesstyp.Items.Add("COM3")
                 panel.CMBMesstyp.SelectedIndex = 1
                 panel.CMDSpeichern.PerformClick()
                 ' Speichern stores the selected index followed by a comma in FM4.cfg.
                 Assert.Equal("1,", Trim(IO.File.ReadAllText(App7Path & "/FM4.cfg")))
                 panel.CMBMesstyp.SelectedIndex = 0
                 ' SetComboBoxes reads FM4.cfg back and selects index 1 again, although the box
                 ' was set to 0.
                 CallPrivate(panel, "SetComboBoxes")
                 Assert.Equal(1, panel.CMBMesstyp.SelectedIndex)
                 ' With only Demo listed, a stored 1 and any index past the list fall back to Demo.
                 panel.CMBMesstyp.Items.RemoveAt(1)
                 CallPrivate(panel, "SetComboBoxes")
                 Assert.Equal(0, panel.CMBMesstyp.SelectedIndex)
                 IO.File.WriteAllText(App7Path & "/FM4.cfg", "5")
                 CallPrivate(panel, "SetComboBoxes")
                 Assert.Equal(0, panel.CMBMesstyp.SelectedIndex)
                 ' Saving with Demo selected overwrites the 5 above, so FM4.cfg is left holding an
                 ' index the list contains.
                 panel.CMDSpeichern.PerformClick()
             End Sub)
    End Sub
End Class
