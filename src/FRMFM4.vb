' Sets up an MDI child panel that stays in the parent's top-left corner, labels its controls from
' spFM4 and spBUTT entries, and fills CMBMesstyp through GetExistingCOMS. The selection in
' CMBMesstyp sets the shared test flag, and it is saved to and restored from FM4.cfg in App7Path.
' A timer refills that list when the number of entries changes. Each action button closes the
' sibling FRMFM4_* windows, calls MDIForm1.ParentForms and then shows one sibling, so only one of
' them is open at a time.
Imports System.Timers
Imports System.Math
Imports System.IO.Ports
Imports Microsoft.VisualBasic.DateAndTime
Imports Microsoft.VisualBasic.FileIO
Imports System.Guid
Imports System.DateTime
Imports System.Management
Imports ChartDirector

Public Class FRMFM4

    Private Sub FRMFM4_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '    TRENNUNG DES PROGRAMMES UND USER FORM
        Me.MdiParent = MDIForm1
        ' The size is fixed at 150 by 644 at the origin, and the LocationChanged handler snaps the
        ' form back to the origin whenever it moves.
        Me.Left = 0
        Me.Top = 0
        Me.Height = 644
        Me.Width = 150
        Me.Text = spFM4(17)
        '    MENU STARTEN UND VERBINDUNG
        TMRCom.Enabled = True
        ' Sensor is shared state that identifies which device type is active.
        Sensor = "FM4"


        CMDSpeichern.Text = spBUTT(4)
        CMDTest.Text = spBUTT(6)
        CMDD.Text = spBUTT(7)
        CMDDA.Text = spBUTT(9)                   ' Ladne
        CMDA.Text = spBUTT(8)                    ' Aufzeichnung
        CMDAA.Text = spBUTT(9)                  ' Laden
        CMDBeenden.Text = spBUTT(3)
        CMDHandbuch.Text = spBUTT(33)

        LBLEinstellungen.Text = spFM4(5)
        LBLVerbindung.Text = spFM4(6)
        LBLMessung.Text = spFM4(7)


        GetExistingCOMS(CMBMesstyp)

  


        CMBFilter.Items.Clear()
        CMBFilter.Items.Add(spFM4(8))
        CMBFilter.Items.Add(spFM4(9))
        CMBFilter.SelectedIndex = 0

        CMBMessFilter.Items.Clear()
        CMBMessFilter.Items.Add(spFM4(10))
        CMBMessFilter.Items.Add(spFM4(11))
        CMBMessFilter.Items.Add(spFM4(12))
        CMBMessFilter.Items.Add(spFM4(13))
        CMBMessFilter.Items.Add(spFM4(14))
        CMBMessFilter.Items.Add(spFM4(15))
        CMBMessFilter.SelectedIndex = 0

        ' This runs after the list is filled. Setting SelectedIndex raises SelectedIndexChanged,
        ' so the restored choice also sets test.
        SetComboBoxes()

        ' The filter lists and the CMDD and CMDA buttons start disabled.
        CMBFilter.Enabled = False               ' es muss Filter gewählt werden
        CMBMessFilter.Enabled = False           ' es muss letzter messwert gewählt werden
        CMDD.Enabled = False
        CMDA.Enabled = False


        SetComboBoxes()

    End Sub

    Private Sub FRMFM4_LocationChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.LocationChanged
        '    TRENNUNG DES PROGRAMMES UND USER FORM
        Me.Left = 0
        Me.Top = 0
    End Sub


    Private Sub CMBMesstyp_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CMBMesstyp.SelectedIndexChanged
        '    READ COM PARAMETERS
        If CMBMesstyp.SelectedIndex = 0 Then
            ' Entry 0 selects test mode. Any other entry clears test.
            test = True
        Else
            test = False
        End If
    End Sub

    Private Sub CMDA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMDA.Click
        ' Aufzeichnung
        FRMFM4_AA.Close()
        FRMFM4_D.Close()
        FRMFM4_DA.Close()
        FRMFM4_W.Close()
        MDIForm1.ParentForms()
        FRMFM4_A.Show()
    End Sub

    Private Sub CMDAA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMDAA.Click
        ' Laden
        FRMFM4_A.Close()
        FRMFM4_D.Close()
        FRMFM4_DA.Close()
        FRMFM4_W.Close()
        MDIForm1.ParentForms()
        FRMFM4_AA.Show()
    End Sub

    Private Sub CMDZurück_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Beenden
        TMRCom.Enabled = False
        FRMFM4_A.Close()
        FRMFM4_AA.Close()
        FRMFM4_D.Close()
        FRMFM4_W.Close()
        FRMFM4_DA.Close()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Reads one integer with file number 10 and uses it as the CMBMesstyp index. If the file is
    ''' missing, or the index does not fit the list, an exception jumps to the handler, which falls
    ''' back to entry 0.
    ''' </summary>
    Private Sub SetComboBoxes()

        Dim savedComboBoxSelection As Integer
        '    User Data laden
        On Error GoTo Error_handler
        FileOpen(10, App7Path & "\" & "FM4" & ".cfg", OpenMode.Input)
        Input(10, savedComboBoxSelection)
        FileClose(10)

        ' A saved index of 1 with only one entry in the list would be out of range, so entry 0 is
        ' used instead.
        If (savedComboBoxSelection = 1 And CMBMesstyp.Items.Count = 1) Then
            CMBMesstyp.SelectedIndex = 0
        Else
            CMBMesstyp.SelectedIndex = savedComboBoxSelection
        End If
        Exit Sub

Error_handler:
        CMBMesstyp.SelectedIndex = 0
        ' File number 10 is closed here as well, so a failed read does not leave the number in use
        ' for the next FileOpen.
        FileClose(10)

    End Sub


    ''' <summary>
    ''' Writes the current CMBMesstyp index as a single value to FM4.cfg, replacing the old
    ''' contents. SetComboBoxes reads that file back. On any error the file is closed and nothing is
    ''' reported.
    ''' </summary>
    Private Sub SaveComboBoxes()

        '    Daten Dim
        Dim savedComboBoxSelection As Integer


        '    Daten Msgbox abholen
        On Error GoTo Error_handler
        savedComboBoxSelection = CMBMesstyp.SelectedIndex

        '    Daten Speichern

        FileOpen(10, App7Path & "\" & "FM4" & ".cfg", OpenMode.Output)
        Write(10, savedComboBoxSelection)
        FileClose(10)
        Exit Sub

Error_handler:
        FileClose(10)
    End Sub
    Private Sub TMRCom_Tick(sender As Object, e As EventArgs) Handles TMRCom.Tick
        ' ComboBox1 serves as a scratch list for a fresh scan. Only a change in the count triggers
        ' a refill of CMBMesstyp, so the visible list is not rebuilt on every tick.
        GetExistingCOMS(ComboBox1)
        If ComboBox1.Items.Count <> CMBMesstyp.Items.Count Then
            GetExistingCOMS(CMBMesstyp)
        End If
    End Sub

    Private Sub CMDTest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMDTest.Click
        ' Test
        If FRMFM4_A.Visible = True Then
            FRMFM4_A.Close()
        End If
        If FRMFM4_AA.Visible = True Then
            FRMFM4_AA.Close()
        End If
        If FRMFM4_D.Visible = True Then
            FRMFM4_D.Close()
        End If
        If FRMFM4_DA.Visible = True Then
            FRMFM4_DA.Close()
        End If
        MDIForm1.ParentForms()
        FRMFM4_W.Show()
    End Sub

    Private Sub CMDSpeichern_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMDSpeichern.Click
        SaveComboBoxes()
    End Sub

    Private Sub CMDD_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMDD.Click
        ' Aufzeichung und Laden

        If FRMFM4_A.Visible = True Then
            FRMFM4_A.Close()
        End If
        If FRMFM4_AA.Visible = True Then
            FRMFM4_AA.Close()
        End If
        If FRMFM4_DA.Visible = True Then
            FRMFM4_DA.Close()
        End If
        If FRMFM4_W.Visible = True Then
            FRMFM4_W.Close()
        End If
        ' DoEvents lets the pending closes finish before ParentForms runs and the new window is
        ' shown.
        Application.DoEvents()
        MDIForm1.ParentForms()
        FRMFM4_D.Show()
    End Sub

    Private Sub CMDDA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMDDA.Click
        '    Display und Laden
        If FRMFM4_A.Visible = True Then
            FRMFM4_A.Close()
        End If
        If FRMFM4_AA.Visible = True Then
            FRMFM4_AA.Close()
        End If
        If FRMFM4_D.Visible = True Then
            FRMFM4_D.Close()
        End If
        If FRMFM4_W.Visible = True Then
            FRMFM4_W.Close()
        End If
        Application.DoEvents()

        MDIForm1.ParentForms()
        FRMFM4_DA.Show()
    End Sub

    Private Sub CMDBeenden_Click(sender As Object, e As EventArgs) Handles CMDBeenden.Click
        '    Programm beenden
        End
    End Sub

    Private Sub CMDHandbuch_Click(sender As Object, e As EventArgs) Handles CMDHandbuch.Click
        ' Handbuch
    End Sub

End Class
