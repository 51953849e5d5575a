<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPasswordDlg
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPasswordDlg))
        Me.cmdExit = New System.Windows.Forms.Button()
        Me.cmdLogin = New System.Windows.Forms.Button()
        Me.tbPassword = New System.Windows.Forms.TextBox()
        Me.lblUserLogin = New System.Windows.Forms.Label()
        Me.pcBxrotary = New System.Windows.Forms.PictureBox()
        CType(Me.pcBxrotary, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmdExit
        '
        Me.cmdExit.Location = New System.Drawing.Point(12, 64)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.Size = New System.Drawing.Size(108, 26)
        Me.cmdExit.TabIndex = 2
        Me.cmdExit.Text = "Abbrechen"
        Me.cmdExit.UseVisualStyleBackColor = True
        '
        'cmdLogin
        '
        Me.cmdLogin.Location = New System.Drawing.Point(158, 63)
        Me.cmdLogin.Name = "cmdLogin"
        Me.cmdLogin.Size = New System.Drawing.Size(109, 27)
        Me.cmdLogin.TabIndex = 1
        Me.cmdLogin.Text = "OK"
        Me.cmdLogin.UseVisualStyleBackColor = True
        '
        'tbPassword
        '
        Me.tbPassword.Location = New System.Drawing.Point(128, 6)
        Me.tbPassword.MaxLength = 4
        Me.tbPassword.Name = "tbPassword"
        Me.tbPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.tbPassword.Size = New System.Drawing.Size(101, 20)
        Me.tbPassword.TabIndex = 0
        Me.tbPassword.UseSystemPasswordChar = True
        '
        'lblUserLogin
        '
        Me.lblUserLogin.AutoSize = True
        Me.lblUserLogin.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUserLogin.Location = New System.Drawing.Point(12, 9)
        Me.lblUserLogin.Name = "lblUserLogin"
        Me.lblUserLogin.Size = New System.Drawing.Size(110, 17)
        Me.lblUserLogin.TabIndex = 0
        Me.lblUserLogin.Text = "PIN eingeben:"
        '
        'pcBxrotary
        '
        Me.pcBxrotary.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pcBxrotary.Image = CType(resources.GetObject("pcBxrotary.Image"), System.Drawing.Image)
        Me.pcBxrotary.Location = New System.Drawing.Point(80, 48)
        Me.pcBxrotary.Name = "pcBxrotary"
        Me.pcBxrotary.Size = New System.Drawing.Size(120, 84)
        Me.pcBxrotary.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pcBxrotary.TabIndex = 5
        Me.pcBxrotary.TabStop = False
        Me.pcBxrotary.Visible = False
        '
        'frmPasswordDlg
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(279, 109)
        Me.ControlBox = False
        Me.Controls.Add(Me.pcBxrotary)
        Me.Controls.Add(Me.lblUserLogin)
        Me.Controls.Add(Me.cmdLogin)
        Me.Controls.Add(Me.cmdExit)
        Me.Controls.Add(Me.tbPassword)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmPasswordDlg"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "PrideTo500"
        CType(Me.pcBxrotary, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cmdExit As System.Windows.Forms.Button
    Friend WithEvents cmdLogin As System.Windows.Forms.Button
    Friend WithEvents tbPassword As System.Windows.Forms.TextBox
    Friend WithEvents lblUserLogin As System.Windows.Forms.Label
    Friend WithEvents pcBxrotary As System.Windows.Forms.PictureBox
End Class
