<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FRMFM4_W
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FRMFM4_W))
        Me.RichTextBox1 = New System.Windows.Forms.RichTextBox()
        Me.CMDZurück = New System.Windows.Forms.Button()
        Me.CMDTest = New System.Windows.Forms.Button()
        Me.LBLMessage2 = New System.Windows.Forms.Label()
        Me.LBLMessage = New System.Windows.Forms.Label()
        Me.SerialPort1 = New System.IO.Ports.SerialPort(Me.components)
        Me.TMRWerte = New System.Windows.Forms.Timer(Me.components)
        Me.CMDGerätemanager = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'RichTextBox1
        '
        Me.RichTextBox1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.RichTextBox1.Location = New System.Drawing.Point(7, 127)
        Me.RichTextBox1.Name = "RichTextBox1"
        Me.RichTextBox1.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.RichTextBox1.Size = New System.Drawing.Size(474, 224)
        Me.RichTextBox1.TabIndex = 5
        Me.RichTextBox1.Text = ""
        '
        'CMDZurück
        '
        Me.CMDZurück.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.CMDZurück.ForeColor = System.Drawing.Color.MidnightBlue
        Me.CMDZurück.Image = CType(resources.GetObject("CMDZurück.Image"), System.Drawing.Image)
        Me.CMDZurück.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CMDZurück.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CMDZurück.Location = New System.Drawing.Point(375, 362)
        Me.CMDZurück.Name = "CMDZurück"
        Me.CMDZurück.Size = New System.Drawing.Size(106, 28)
        Me.CMDZurück.TabIndex = 2
        Me.CMDZurück.Text = "Zurück"
        Me.CMDZurück.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CMDZurück.UseVisualStyleBackColor = True
        '
        'CMDTest
        '
        Me.CMDTest.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.CMDTest.ForeColor = System.Drawing.Color.MidnightBlue
        Me.CMDTest.Image = CType(resources.GetObject("CMDTest.Image"), System.Drawing.Image)
        Me.CMDTest.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CMDTest.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CMDTest.Location = New System.Drawing.Point(267, 362)
        Me.CMDTest.Name = "CMDTest"
        Me.CMDTest.Size = New System.Drawing.Size(106, 28)
        Me.CMDTest.TabIndex = 1
        Me.CMDTest.Text = "Testen"
        Me.CMDTest.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CMDTest.UseVisualStyleBackColor = True
        '
        'LBLMessage2
        '
        Me.LBLMessage2.BackColor = System.Drawing.Color.LightYellow
        Me.LBLMessage2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBLMessage2.Location = New System.Drawing.Point(5, 83)
        Me.LBLMessage2.Name = "LBLMessage2"
        Me.LBLMessage2.Size = New System.Drawing.Size(476, 34)
        Me.LBLMessage2.TabIndex = 4
        '
        'LBLMessage
        '
        Me.LBLMessage.BackColor = System.Drawing.Color.LightYellow
        Me.LBLMessage.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBLMessage.Location = New System.Drawing.Point(5, 6)
        Me.LBLMessage.Name = "LBLMessage"
        Me.LBLMessage.Size = New System.Drawing.Size(476, 67)
        Me.LBLMessage.TabIndex = 3
        '
        'TMRWerte
        '
        Me.TMRWerte.Interval = 500
        '
        'CMDGerätemanager
        '
        Me.CMDGerätemanager.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.CMDGerätemanager.ForeColor = System.Drawing.Color.MidnightBlue
        Me.CMDGerätemanager.Image = CType(resources.GetObject("CMDGerätemanager.Image"), System.Drawing.Image)
        Me.CMDGerätemanager.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CMDGerätemanager.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CMDGerätemanager.Location = New System.Drawing.Point(159, 362)
        Me.CMDGerätemanager.Name = "CMDGerätemanager"
        Me.CMDGerätemanager.Size = New System.Drawing.Size(106, 28)
        Me.CMDGerätemanager.TabIndex = 0
        Me.CMDGerätemanager.Text = "Testen"
        Me.CMDGerätemanager.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CMDGerätemanager.UseVisualStyleBackColor = True
        '
        'FRMFM4_W
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ControlLight
        Me.ClientSize = New System.Drawing.Size(486, 394)
        Me.ControlBox = False
        Me.Controls.Add(Me.CMDGerätemanager)
        Me.Controls.Add(Me.RichTextBox1)
        Me.Controls.Add(Me.CMDZurück)
        Me.Controls.Add(Me.CMDTest)
        Me.Controls.Add(Me.LBLMessage2)
        Me.Controls.Add(Me.LBLMessage)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "FRMFM4_W"
        Me.Text = "FRMFM4_W"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents RichTextBox1 As System.Windows.Forms.RichTextBox
    Friend WithEvents CMDZurück As System.Windows.Forms.Button
    Friend WithEvents CMDTest As System.Windows.Forms.Button
    Friend WithEvents LBLMessage2 As System.Windows.Forms.Label
    Friend WithEvents LBLMessage As System.Windows.Forms.Label
    Friend WithEvents SerialPort1 As System.IO.Ports.SerialPort
    Friend WithEvents TMRWerte As System.Windows.Forms.Timer
    Friend WithEvents CMDGerätemanager As Button
End Class
