<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.mainMenu1 = New System.Windows.Forms.MainMenu
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.btnLock = New System.Windows.Forms.Button
        Me.btnConfirm = New System.Windows.Forms.Button
        Me.timLock = New System.Windows.Forms.Timer
        Me.timTrial = New System.Windows.Forms.Timer
        Me.btnRegister = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(240, 320)
        '
        'btnLock
        '
        Me.btnLock.BackColor = System.Drawing.Color.White
        Me.btnLock.Location = New System.Drawing.Point(3, 290)
        Me.btnLock.Name = "btnLock"
        Me.btnLock.Size = New System.Drawing.Size(95, 27)
        Me.btnLock.TabIndex = 1
        Me.btnLock.Text = "UNLOCK"
        '
        'btnConfirm
        '
        Me.btnConfirm.BackColor = System.Drawing.Color.White
        Me.btnConfirm.Location = New System.Drawing.Point(142, 290)
        Me.btnConfirm.Name = "btnConfirm"
        Me.btnConfirm.Size = New System.Drawing.Size(95, 27)
        Me.btnConfirm.TabIndex = 1
        Me.btnConfirm.Text = "CONFIRM"
        Me.btnConfirm.Visible = False
        '
        'timLock
        '
        Me.timLock.Interval = 3000
        '
        'timTrial
        '
        Me.timTrial.Interval = 3000
        '
        'btnRegister
        '
        Me.btnRegister.Location = New System.Drawing.Point(3, 207)
        Me.btnRegister.Name = "btnRegister"
        Me.btnRegister.Size = New System.Drawing.Size(234, 53)
        Me.btnRegister.TabIndex = 3
        Me.btnRegister.Text = "BUY FULL VERSION TO SKIP THIS"
        Me.btnRegister.Visible = False
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(240, 320)
        Me.Controls.Add(Me.btnRegister)
        Me.Controls.Add(Me.btnConfirm)
        Me.Controls.Add(Me.btnLock)
        Me.Controls.Add(Me.PictureBox1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(0, 0)
        Me.Name = "frmMain"
        Me.Text = "Easy Locker"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.ResumeLayout(False)

    End Sub
    Private mainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents btnLock As System.Windows.Forms.Button
    Friend WithEvents btnConfirm As System.Windows.Forms.Button
    Friend WithEvents timLock As System.Windows.Forms.Timer
    Friend WithEvents timTrial As System.Windows.Forms.Timer
    Friend WithEvents btnRegister As System.Windows.Forms.Button

End Class
