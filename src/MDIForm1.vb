''' <summary>
''' Main MDI container window: on load it stretches the title strip to its width, keeps the logo
''' strip 20 pixels from the right edge, sets the caption and SysDot, and opens FRMFM4 as a child.
''' Resizing repeats that layout, a timer writes the current date and time into the status bar, and
''' showing the window or activating a child passes that form to RestackControls. Closing the window
''' ends the whole program.
''' </summary>
Public Class MDIForm1
    Private Sub MDIForm1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        PicTitel.Width = Me.Width
        PicLogos.Left = Me.Width - 20 - (PicLogos.Width)

        Me.Text = "FM4 [" & spFM4(101) & "]"

        Dim i As Single
        ' Val reads only a period as a decimal point and stops at the comma, so "0,9" yields 0 and
        ' SysDot is set to 0.
        i = Val("0,9")
        If i = 0 Then
            SysDot = 0
        End If
        If i > 0 Then
            SysDot = 1
        End If
        FRMFM4.MdiParent = Me
        FRMFM4.Show()
        LBLVersion.Text = "Version " & System.Windows.Forms.Application.ProductVersion
    End Sub

    Private Sub MDIForm1_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        End
    End Sub

    Sub ParentForms()
        ' A form opens inside this window only if its MdiParent is set before it is shown.
        FRMFM4_A.MdiParent = Me
        FRMFM4_AA.MdiParent = Me
        FRMFM4_D.MdiParent = Me
        FRMFM4_DA.MdiParent = Me
        FRMFM4.MdiParent = Me
        FRMFM4_W.MdiParent = Me
    End Sub

    Private Sub MDIForm1_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        PicTitel.Width = Me.Width
        PicLogos.Left = Me.Width - 20 - (PicLogos.Width)
    End Sub

    Private Sub MDIForm1_Closing(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        End
    End Sub

    Private Sub TMRUhrzeit_Tick(sender As Object, e As EventArgs) Handles TMRUhrzeit.Tick
        ToolStripStatusLabel1.Text = Trim(Date.Now)
    End Sub

    Private Sub MDIForm1_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        RestackControls(Me)
    End Sub

    Private Sub MDIForm1_MdiChildActivate(sender As Object, e As EventArgs) Handles Me.MdiChildActivate
        If ActiveMdiChild IsNot Nothing Then RestackControls(ActiveMdiChild)
    End Sub

    Private Sub ToolStripStatusLabel1_Click(sender As Object, e As EventArgs) Handles ToolStripStatusLabel1.Click

    End Sub

End Class
