Imports CalreBex.clsDLLMLSupport
Imports CalreBex.My.Resources

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmParameters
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

    Friend WithEvents GrpBxCompare As GroupBox
    Friend WithEvents lblNewValues As Label
    Friend WithEvents lblOldValues As Label
    Friend WithEvents btnReject As Button
    Friend WithEvents btnAccept As Button

    Friend WithEvents TimerK5 As Timer
    Friend WithEvents TimerServices As Timer
    Friend WithEvents OnlineTimer As Timer
    Friend WithEvents k5paraold4 As Label
    Friend WithEvents k5paraold3 As Label
    Friend WithEvents k5paraold2 As Label
    Friend WithEvents k5paraold1 As Label
    Friend WithEvents k5paranew4 As Label
    Friend WithEvents k5paranew3 As Label
    Friend WithEvents k5paranew2 As Label
    Friend WithEvents k5paranew1 As Label
    Friend WithEvents CbBxParamName As ComboBox
    Friend WithEvents lblStatus As Label
    Friend WithEvents CbBxFlameControl As ComboBox
    Friend WithEvents CbBxFFDTValues As ComboBox

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.GrpBxCompare = New System.Windows.Forms.GroupBox()
        Me.k5paranew4 = New System.Windows.Forms.Label()
        Me.k5paranew3 = New System.Windows.Forms.Label()
        Me.k5paranew2 = New System.Windows.Forms.Label()
        Me.k5paranew1 = New System.Windows.Forms.Label()
        Me.k5paraold4 = New System.Windows.Forms.Label()
        Me.k5paraold3 = New System.Windows.Forms.Label()
        Me.k5paraold2 = New System.Windows.Forms.Label()
        Me.k5paraold1 = New System.Windows.Forms.Label()
        Me.btnReject = New System.Windows.Forms.Button()
        Me.btnAccept = New System.Windows.Forms.Button()
        Me.lblNewValues = New System.Windows.Forms.Label()
        Me.lblOldValues = New System.Windows.Forms.Label()
        Me.TimerK5 = New System.Windows.Forms.Timer(Me.components)
        Me.TimerServices = New System.Windows.Forms.Timer(Me.components)
        Me.OnlineTimer = New System.Windows.Forms.Timer(Me.components)
        Me.CbBxParamName = New System.Windows.Forms.ComboBox()
        Me.lblStatus = New System.Windows.Forms.Label()
        Me.CbBxFlameControl = New System.Windows.Forms.ComboBox()
        Me.CbBxFFDTValues = New System.Windows.Forms.ComboBox()
        Me.GrpBxCompare.SuspendLayout()
        Me.SuspendLayout()
        '
        'GrpBxCompare
        '
        Me.GrpBxCompare.Controls.Add(Me.k5paranew4)
        Me.GrpBxCompare.Controls.Add(Me.k5paranew3)
        Me.GrpBxCompare.Controls.Add(Me.k5paranew2)
        Me.GrpBxCompare.Controls.Add(Me.k5paranew1)
        Me.GrpBxCompare.Controls.Add(Me.k5paraold4)
        Me.GrpBxCompare.Controls.Add(Me.k5paraold3)
        Me.GrpBxCompare.Controls.Add(Me.k5paraold2)
        Me.GrpBxCompare.Controls.Add(Me.k5paraold1)
        Me.GrpBxCompare.Controls.Add(Me.btnReject)
        Me.GrpBxCompare.Controls.Add(Me.btnAccept)
        Me.GrpBxCompare.Controls.Add(Me.lblNewValues)
        Me.GrpBxCompare.Controls.Add(Me.lblOldValues)
        Me.GrpBxCompare.Location = New System.Drawing.Point(12, 12)
        Me.GrpBxCompare.Name = "GrpBxCompare"
        Me.GrpBxCompare.Size = New System.Drawing.Size(538, 388)
        Me.GrpBxCompare.TabIndex = 1
        Me.GrpBxCompare.TabStop = False
        Me.GrpBxCompare.Text = "Parameter Verification"
        '
        'k5paranew4
        '
        Me.k5paranew4.AutoSize = True
        Me.k5paranew4.Location = New System.Drawing.Point(427, 209)
        Me.k5paranew4.Name = "k5paranew4"
        Me.k5paranew4.Size = New System.Drawing.Size(9, 40)
        Me.k5paranew4.TabIndex = 12
        Me.k5paranew4.Text = vbCrLf + vbCrLf
        '
        'k5paranew3
        '
        Me.k5paranew3.AutoSize = True
        Me.k5paranew3.Location = New System.Drawing.Point(427, 171)
        Me.k5paranew3.Name = "k5paranew3"
        Me.k5paranew3.Size = New System.Drawing.Size(9, 40)
        Me.k5paranew3.TabIndex = 11
        Me.k5paranew3.Text = vbCrLf + vbCrLf
        '
        'k5paranew2
        '
        Me.k5paranew2.AutoSize = True
        Me.k5paranew2.Location = New System.Drawing.Point(427, 132)
        Me.k5paranew2.Name = "k5paranew2"
        Me.k5paranew2.Size = New System.Drawing.Size(9, 40)
        Me.k5paranew2.TabIndex = 10
        Me.k5paranew2.Text = vbCrLf + vbCrLf
        '
        'k5paranew1
        '
        Me.k5paranew1.AutoSize = True
        Me.k5paranew1.Location = New System.Drawing.Point(427, 92)
        Me.k5paranew1.Name = "k5paranew1"
        Me.k5paranew1.Size = New System.Drawing.Size(9, 40)
        Me.k5paranew1.TabIndex = 9
        Me.k5paranew1.Text = vbCrLf + vbCrLf
        '
        'k5paraold4
        '
        Me.k5paraold4.AutoSize = True
        Me.k5paraold4.Location = New System.Drawing.Point(290, 209)
        Me.k5paraold4.Name = "k5paraold4"
        Me.k5paraold4.Size = New System.Drawing.Size(9, 40)
        Me.k5paraold4.TabIndex = 7
        Me.k5paraold4.Text = vbCrLf + vbCrLf
        '
        'k5paraold3
        '
        Me.k5paraold3.AutoSize = True
        Me.k5paraold3.Location = New System.Drawing.Point(290, 171)
        Me.k5paraold3.Name = "k5paraold3"
        Me.k5paraold3.Size = New System.Drawing.Size(9, 40)
        Me.k5paraold3.TabIndex = 6
        Me.k5paraold3.Text = vbCrLf + vbCrLf
        '
        'k5paraold2
        '
        Me.k5paraold2.AutoSize = True
        Me.k5paraold2.Location = New System.Drawing.Point(290, 132)
        Me.k5paraold2.Name = "k5paraold2"
        Me.k5paraold2.Size = New System.Drawing.Size(9, 40)
        Me.k5paraold2.TabIndex = 5
        Me.k5paraold2.Text = vbCrLf + vbCrLf
        '
        'k5paraold1
        '
        Me.k5paraold1.AutoSize = True
        Me.k5paraold1.Location = New System.Drawing.Point(290, 92)
        Me.k5paraold1.Name = "k5paraold1"
        Me.k5paraold1.Size = New System.Drawing.Size(9, 40)
        Me.k5paraold1.TabIndex = 4
        Me.k5paraold1.Text = vbCrLf + vbCrLf
        '
        'btnReject
        '
        Me.btnReject.Enabled = False
        Me.btnReject.Location = New System.Drawing.Point(311, 321)
        Me.btnReject.Name = "btnReject"
        Me.btnReject.Size = New System.Drawing.Size(125, 35)
        Me.btnReject.TabIndex = 3
        Me.btnReject.Text = "Reject"
        Me.btnReject.UseVisualStyleBackColor = True
        '
        'btnAccept
        '
        Me.btnAccept.Enabled = False
        Me.btnAccept.Location = New System.Drawing.Point(151, 321)
        Me.btnAccept.Name = "btnAccept"
        Me.btnAccept.Size = New System.Drawing.Size(125, 35)
        Me.btnAccept.TabIndex = 2
        Me.btnAccept.Text = "Accept"
        Me.btnAccept.UseVisualStyleBackColor = True
        '
        'lblNewValues
        '
        Me.lblNewValues.AutoSize = True
        Me.lblNewValues.Location = New System.Drawing.Point(427, 46)
        Me.lblNewValues.Name = "lblNewValues"
        Me.lblNewValues.Size = New System.Drawing.Size(93, 20)
        Me.lblNewValues.TabIndex = 1
        Me.lblNewValues.Text = "New Values"
        '
        'lblOldValues
        '
        Me.lblOldValues.AutoSize = True
        Me.lblOldValues.BackColor = System.Drawing.SystemColors.Control
        Me.lblOldValues.Location = New System.Drawing.Point(275, 46)
        Me.lblOldValues.Name = "lblOldValues"
        Me.lblOldValues.Size = New System.Drawing.Size(86, 20)
        Me.lblOldValues.TabIndex = 0
        Me.lblOldValues.Text = "Old Values"
        '
        'TimerK5
        '
        Me.TimerK5.Interval = 200
        '
        'TimerServices
        '
        Me.TimerServices.Interval = 2000
        '
        'CbBxParamName
        '
        Me.CbBxParamName.FormattingEnabled = True
        Me.CbBxParamName.Items.AddRange(New Object() {"3110;Burner application [A078]", "5143;[uA]Switch-offThreshold[A002]", "4246;FlameSimulationCheck[A003]", "5144;High temparature[A006]"})
        Me.CbBxParamName.Location = New System.Drawing.Point(354, 429)
        Me.CbBxParamName.Name = "CbBxParamName"
        Me.CbBxParamName.Size = New System.Drawing.Size(196, 28)
        Me.CbBxParamName.TabIndex = 2
        Me.CbBxParamName.Visible = False
        '
        'lblStatus
        '
        Me.lblStatus.AutoSize = True
        Me.lblStatus.Location = New System.Drawing.Point(12, 414)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(0, 20)
        Me.lblStatus.TabIndex = 3
        '
        'CbBxFlameControl
        '
        Me.CbBxFlameControl.FormattingEnabled = True
        Me.CbBxFlameControl.Items.AddRange(New Object() {"(0) Ionisation", "(1) UVS", "(2) UVC ", "(9) C7xxx"})
        Me.CbBxFlameControl.Location = New System.Drawing.Point(12, 414)
        Me.CbBxFlameControl.Name = "CbBxFlameControl"
        Me.CbBxFlameControl.Size = New System.Drawing.Size(122, 28)
        Me.CbBxFlameControl.TabIndex = 4
        Me.CbBxFlameControl.Visible = False
        '
        'CbBxFFDTValues
        '
        Me.CbBxFFDTValues.FormattingEnabled = True
        Me.CbBxFFDTValues.Items.AddRange(New Object() {"(1) 0.7", "(2) 1.7", "(3) 2.7", "(4) 3.7"})
        Me.CbBxFFDTValues.Location = New System.Drawing.Point(268, 413)
        Me.CbBxFFDTValues.Name = "CbBxFFDTValues"
        Me.CbBxFFDTValues.Size = New System.Drawing.Size(121, 28)
        Me.CbBxFFDTValues.TabIndex = 6
        Me.CbBxFFDTValues.Visible = False
        '
        'frmParameters
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(573, 469)
        Me.Controls.Add(Me.CbBxFFDTValues)
        Me.Controls.Add(Me.CbBxFlameControl)
        Me.Controls.Add(Me.lblStatus)
        Me.Controls.Add(Me.CbBxParamName)
        Me.Controls.Add(Me.GrpBxCompare)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmParameters"
        Me.Text = "Parameters"
        Me.GrpBxCompare.ResumeLayout(False)
        Me.GrpBxCompare.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
