Imports VELVOVIO.My

''' <summary>
''' Puts this class in the same xUnit collection as StartTests, so xUnit runs the two classes one
''' after another rather than in parallel, as the shared forms and module fields require.
''' </summary>
<Collection("Program")>
Public Class RecordingTests
    Implements IDisposable

    ''' <summary>The name that a test types into the program's save dialogs; Dispose deletes what was saved under it.</summary>
    Private ReadOnly name As String = "Test" & Guid.NewGuid().ToString("N")

    <Fact>
    Public Sub Testen_InDemoShowsTheHintsAndZurueckEnablesTheMeasurements()
        ' OnUi queues the whole test on the one STA thread and blocks until it ends, so the
        ' Asserts inside throw there and OnUi rethrows them to xUnit.
        OnUi(Sub()
                 StartInGerman()
                 Dim panel As FRMFM4 = MyProject.Forms.FRMFM4
                 ' The measurement buttons start disabled and only the Zurück press at the end
                 ' enables them, which the last Assert checks.
                 Assert.False(panel.CMDD.Enabled)
                 panel.CMDTest.PerformClick()
                 Dim test As FRMFM4_W = MyProject.Forms.FRMFM4_W
                 ' The serial must read DEMO, so Test takes the demo path, whose two hints are the
                 ' language texts 19 and 20.
                 Assert.Equal("DEMO", serial)
                 test.CMDTest.PerformClick()
                 Assert.Equal(spFM4(19), test.LBLMessage.Text)
                 Assert.Equal(spFM4(20), test.LBLMessage2.Text)
                 test.CMDZurück.PerformClick()
                 Assert.True(panel.CMDD.Enabled And panel.CMDDA.Enabled And panel.CMDA.Enabled And panel.CMDAA.Enabled)
             End Sub)
    End Sub

    <Fact>
    Public Sub Testen_ReportsAPortThatCannotBeOpened()
        OnUi(Sub()
                 StartInGerman()
                 Dim panel As FRMFM4 = MyProject.Forms.FRMFM4
                 ' COM9 is added as a second entry and selected, a port this test expects not to
                 ' open; Testen must then show a message and leave the value timer off.
                 panel.CMBMesstyp.Items.Add("COM9")
                 panel.CMBMesstyp.SelectedIndex = 1
                 panel.CMDTest.PerformClick()
                 Dim test As FRMFM4_W = MyProject.Forms.FRMFM4_W
                 test.CMDTest.PerformClick()
                 Assert.NotEqual("", test.LBLMessage.Text)
                 Assert.False(test.TMRWerte.Enabled)
                 test.CMDZurück.PerformClick()
             End Sub)
    End Sub

    <Fact>
    Public Sub Display_ShowsValuesPeaksAndColoursSavesThemAndDisplayLadenShowsThemAgain()
        OnUi(Sub()
                 StartInGerman()
                 ' The button is enabled by hand, because this test skips Testen, which would
                 ' enable it.
                 MyProject.Forms.FRMFM4.CMDD.Enabled = True
                 MyProject.Forms.FRMFM4.CMDD.PerformClick()
                 Dim display As FRMFM4_D = MyProject.Forms.FRMFM4_D
                 display.CMDStart.PerformClick()
                 ' 1300 ms lets the display's timer tick at least once before the labels are read.
                 Wait(1300)
                 Assert.StartsWith("S =", display.LBLW.Text)
                 Assert.StartsWith("Sm =", display.LBLWm.Text)
                 ' Val reads the leading number once "S =" is removed, so the peak label can be
                 ' compared with it.
                 Dim s As Double = Val(Replace(display.LBLW.Text, "S =", ""))
                 Assert.True(Val(display.LBLWMaxA.Text) >= s)
                 ' The colour follows the peak scaled by 380/5000: a peak of 2500 is passed on as
                 ' 190.
                 Assert.Equal(FindACol(9, Val(display.LBLWMaxA.Text) * 380 / 5000), display.LBLACol.BackColor)
                 display.CMDWechsel.PerformClick()
                 Wait(1300)
                 ' After Wechsel the label reads E and Text5 holds _FDV.DSP, the suffix that
                 ' saving and loading use below.
                 Assert.StartsWith("E =", display.LBLW.Text)
                 Assert.Equal("_FDV.DSP", display.Text5.Text)
                 display.CMDStop.PerformClick()
                 Assert.StartsWith(spFM4(89), display.LBLEnde.Text)
                 display.TXTMessort.Text = "Halle 3"
                 ' A name with the other quantity's suffix is saved under the current one.
                 Answer(display.SaveFileDialog1, name & "_FDW.DSP")
                 ' Answer must run before this click, since the modal dialog blocks the UI thread
                 ' until Answer's timer fills in the name and presses OK.
                 display.CMDSpeichern.PerformClick()
                 ' The file is read under _FDV although _FDW was typed, which proves the suffix
                 ' was replaced.
                 Dim lines As String() = IO.File.ReadAllLines(App7ProjPath & "/" & name & "_FDV.DSP")
                 Assert.True(HasColour(Saved("_FDV.JPG"), Color.Black))
                 ' The saved file has eleven lines in this order: the six labels, the place twice
                 ' and three zeros.
                 Assert.Equal({display.LBLW.Text, display.LBLWm.Text, display.LBLWMaxA.Text, display.LBLWmMaxA.Text,
                               display.LBLBeginn.Text, display.LBLEnde.Text, "Halle 3", "Halle 3", "0", "0", "0"}, lines)
                 display.CMDZurück.PerformClick()

                 ' The form is fetched before the click, so Answer can reach its dialog while DA
                 ' opens it modally.
                 Dim loaded As FRMFM4_DA = MyProject.Forms.FRMFM4_DA
                 Answer(loaded.OpenFileDialog1, name & "_FDV.DSP")
                 MyProject.Forms.FRMFM4.CMDDA.PerformClick()
                 Assert.Equal(lines(0), loaded.LBLW.Text)
                 Assert.Equal(lines(3), loaded.LBLWmMaxA.Text)
                 Assert.Equal(lines(5), loaded.LBLEnde.Text)
                 Assert.Equal("Halle 3", loaded.TXTMessort.Text)
                 Assert.Equal("_FDV.DSP", loaded.Text5.Text)
                 Assert.Equal(FindACol(9, Val(lines(2)) * 380 / 5000), loaded.LBLACol.BackColor)
                 loaded.CMDZurück.PerformClick()
             End Sub)
    End Sub

    <Fact>
    Public Sub Aufzeichnung_ChartsSamplesSavesThemAndLadenChartsThemAgain()
        OnUi(Sub()
                 StartInGerman()
                 MyProject.Forms.FRMFM4.CMDA.Enabled = True
                 MyProject.Forms.FRMFM4.CMDA.PerformClick()
                 Dim recording As FRMFM4_A = MyProject.Forms.FRMFM4_A
                 recording.TXTMessort.Text = "Dach"
                 recording.CMDStart.PerformClick()
                 ' 3.5 s lets the timer take several samples, so the saved file has at least two
                 ' data rows.
                 Wait(3500)
                 ' dataSeries1 here is the module's live series, and its last sample must already
                 ' be positive.
                 Assert.True(dataSeries1(UBound(dataSeries1)) > 0)
                 Assert.True(HasColour(recording.ChartViewer1.Image, Color.FromArgb(255, 0, 0)))
                 ' Clearing the threshold redraws the chart, and an empty box reads as 0.
                 recording.TXTAlarmThreshold.Text = ""
                 recording.CMDStop.PerformClick()
                 ' A name without a suffix is saved as _FAW.DAT, and the chart is saved as
                 ' _FAW.JPG beside it.
                 Answer(recording.SaveFileDialog1, name)
                 recording.CMDSpeichern.PerformClick()
                 Dim lines As String() = IO.File.ReadAllLines(App7ProjPath & "/" & name & "_FAW.DAT")
                 Assert.True(HasColour(Saved("_FAW.JPG"), Color.FromArgb(255, 0, 0)))
                 Assert.StartsWith(spFM4(50) & vbTab & spFM4(39), lines(0))
                 Assert.Equal(spFM4(54) & vbTab & "Dach", lines(4))
                 Assert.Contains("S" & vbTab & "Sm", lines(14))
                 Assert.True(lines.Length >= 17)
                 Dim row As String() = lines(lines.Length - 1).Split(vbTab)
                 Assert.True(Val(row(1)) > 0 AndAlso Val(row(2)) > 0)
                 recording.CMDZurück.PerformClick()

                 Dim loaded As FRMFM4_AA = MyProject.Forms.FRMFM4_AA
                 Answer(loaded.OpenFileDialog1, name & "_FAW.DAT")
                 MyProject.Forms.FRMFM4.CMDAA.Enabled = True
                 MyProject.Forms.FRMFM4.CMDAA.PerformClick()
                 Assert.Equal("Dach", loaded.TXTMessort.Text)
                 ' This reads the loaded form's own private dataSeries1 rather than the module's
                 ' series.
                 Dim samples As Double() = GetType(FRMFM4_AA).GetField("dataSeries1", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(loaded)
                 ' Each line after the 15 header lines becomes one sample: 20 lines give 5.
                 Assert.Equal(lines.Length - 15, samples.Length)
                 Assert.True(HasColour(loaded.ChartViewer1.Image, Color.FromArgb(255, 0, 0)))
                 loaded.CMDZurück.PerformClick()
             End Sub)
    End Sub

    <Fact>
    Public Sub AlarmThreshold_TakesDigitsOnePointAndALeadingMinus()
        OnUi(Sub()
                 StartInGerman()
                 MyProject.Forms.FRMFM4.CMDA.Enabled = True
                 MyProject.Forms.FRMFM4.CMDA.PerformClick()
                 Dim box As TextBox = MyProject.Forms.FRMFM4_A.TXTAlarmThreshold
                 ' Typing "sets" the box's text, then calls the KeyPress handler directly; the key
                 ' counts as accepted when the handler leaves Handled False.
                 Dim typed = Function(text As String, key As Char) As Boolean
                                 box.Text = text
                                 Dim e As New KeyPressEventArgs(key)
                                 CallPrivate(MyProject.Forms.FRMFM4_A, "TXTAlarmThreshold_KeyPress", box, e)
                                 Return Not e.Handled
                             End Function
                 Assert.True(typed("12", "7"c))
                 Assert.True(typed("12", "."c))
                 Assert.False(typed("1.2", "."c))
                 ' A minus is accepted only into an empty box, and ChrW(8), backspace, always
                 ' passes.
                 Assert.True(typed("", "-"c))
                 Assert.False(typed("12", "-"c))
                 Assert.False(typed("-", "-"c))
                 Assert.False(typed("12", "a"c))
                 Assert.True(typed("12", ChrW(8)))
                 MyProject.Forms.FRMFM4_A.CMDZurück.PerformClick()
             End Sub)
    End Sub

    <Fact>
    Public Sub Laden_SkipsARowThatDoesNotParse()
        OnUi(Sub()
                 ' The tail vbCrLf makes the file end in an empty row, which the loader must skip
                 ' without losing a sample.
                 Dim loaded As FRMFM4_AA = LoadRecording(90, 1, vbCrLf)
                 Dim times As Date() = GetType(FRMFM4_AA).GetField("timeStamps", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(loaded)
                 Assert.Equal(90, times.Length)
                 ' The last of 90 samples lies 1 + 89 × 1 = 90 s after 14:00:00, so at 14:01:30.
                 Assert.Equal(New Date(2026, 12, 15, 14, 1, 30), times(89))
                 loaded.CMDZurück.PerformClick()
             End Sub)
    End Sub

    <Fact>
    Public Sub Laden_ChartsFromTheSampleBeforeTheViewToTheSampleAfterIt()
        OnUi(Sub()
                 Dim loaded As FRMFM4_AA = LoadRecording(200, 2, "")
                 ' The samples lie 2 s apart over 398 s; the view from 101 s to 221 s starts and ends between two of them.
                 loaded.ChartViewer1.ViewPortLeft = 101 / 398
                 loaded.ChartViewer1.ViewPortWidth = 120 / 398
                 ' Passing True redraws the chart for the new viewport, and the times tested below
                 ' are read from that redrawn chart.
                 loaded.ChartViewer1.updateViewPort(True, False)
                 ' XYChart keeps its layers in a private field; layer 0 is the line layer whose
                 ' XData are the times actually drawn.
                 Dim layers As IList = GetType(ChartDirector.XYChart).GetField("layers", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(loaded.ChartViewer1.Chart)
                 Dim shown As Date() = DirectCast(layers(0), ChartDirector.LineLayer).XData
                 Assert.Equal(New Date(2026, 12, 15, 14, 1, 41), shown.First())
                 Assert.Equal(New Date(2026, 12, 15, 14, 3, 43), shown.Last())
                 loaded.CMDZurück.PerformClick()
             End Sub)
    End Sub

    ''' <summary>
    ''' Writes a recording as Aufzeichnung saves it, with samples from 14:00:01 the given seconds apart and the given text
    ''' after the last row, and opens it with Laden.
    ''' </summary>
    Private Function LoadRecording(samples As Integer, seconds As Integer, tail As String) As FRMFM4_AA
        StartInGerman()
        Dim start As New Date(2026, 12, 15, 14, 0, 0)
        ' The 15 header lines match what Aufzeichnung writes; texts 51 and 52 are 13 characters,
        ' so after the tab the start and count begin in column 15, where the loader reads them.
        Dim lines As New List(Of String) From {
            spFM4(50) & vbTab & spFM4(39), spFM4(51) & vbTab & CStr(start), spFM4(52) & vbTab & samples,
            spFM4(53) & vbTab, spFM4(54) & vbTab, spFM4(55) & vbTab, "-------------", spFM4(56) & vbTab, spFM4(57) & vbTab,
            "-------------", "", spFM4(58) & vbTab & samples, spFM4(59) & vbTab & "-", "", vbTab & "S" & vbTab & "Sm"}
        For i As Integer = 0 To samples - 1
            ' Row i is at 1 + i × seconds with S cycling 30 to 34: for i = 7 and 2 s, 14:00:15,
            ' 32.00 and 3.00.
            lines.Add(Format(start.AddSeconds(1 + i * seconds), "HH:mm:ss") & vbTab & (30 + i Mod 5) & ".00" & vbTab & "3.00")
        Next
        ' The tail follows the last row's own line break, so any text in it forms an extra row.
        IO.File.WriteAllText(App7ProjPath & "/" & name & "_FAW.DAT", String.Join(vbCrLf, lines) & vbCrLf & tail)
        Dim loaded As FRMFM4_AA = MyProject.Forms.FRMFM4_AA
        Answer(loaded.OpenFileDialog1, name & "_FAW.DAT")
        MyProject.Forms.FRMFM4.CMDAA.Enabled = True
        MyProject.Forms.FRMFM4.CMDAA.PerformClick()
        Return loaded
    End Function

    ''' <summary>Reads a picture that the test saved in the program's Aufzeichnung folder.</summary>
    Private Function Saved(suffix As String) As Image
        ' The bytes are read first so the image does not keep the file open, which would block
        ' Dispose from deleting it.
        Return Image.FromStream(New IO.MemoryStream(IO.File.ReadAllBytes(App7ProjPath & "/" & name & suffix)))
    End Function

    ''' <summary>
    ''' xUnit builds a new instance for each test and disposes it after, so this deletes every file
    ''' saved under this test's name, whatever its suffix.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        For Each file In IO.Directory.GetFiles(App7ProjPath, name & "*")
            IO.File.Delete(file)
        Next
    End Sub

    ''' <summary>Whether a pixel lies within 40 of the colour, summed over red, green and blue, so that a JPEG's shades count.</summary>
    Private Shared Function HasColour(image As Image, colour As Color) As Boolean
        ' Copying into a Bitmap makes GetPixel available whatever kind of Image is passed in.
        Dim bmp As New Bitmap(image)
        For x As Integer = 0 To bmp.Width - 1
            For y As Integer = 0 To bmp.Height - 1
                Dim pixel As Color = bmp.GetPixel(x, y)
                ' CInt keeps the Byte subtraction from overflowing below zero; a JPEG pixel (250,
                ' 10, 5) is 5 + 10 + 5 = 20 from pure red, so it counts.
                If Math.Abs(pixel.R - CInt(colour.R)) + Math.Abs(pixel.G - CInt(colour.G)) + Math.Abs(pixel.B - CInt(colour.B)) <= 40 Then Return True
            Next
        Next
        Return False
    End Function
End Class
