Partial Public Class frmDeviceBCU460
    Inherits System.Windows.Forms.Form
    Implements PrideToInterfaces.iSetLanguage

#Region "Vom Designer generierter Code"

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        '
        'btnResetStat
        '
        Me.btnResetStat.Name = "btnResetStat"
        Me.btnResetStat.Size = New System.Drawing.Size(128, 22)
        Me.btnResetStat.TabIndex = 26
        Me.btnResetStat.Text = "Rücksetzen"
        Me.btnResetStat.UseVisualStyleBackColor = True
        Me.btnResetStat.Visible = False
        '
        'ProgressBarStat
        '
        Me.ProgressBarStat.Location = New System.Drawing.Point(436, 507)
        Me.ProgressBarStat.Name = "ProgressBarStat"
        Me.ProgressBarStat.Size = New System.Drawing.Size(397, 22)
        Me.ProgressBarStat.TabIndex = 24
        Me.ProgressBarStat.Visible = False
        '
        'BtnSaveStat
        '
        Me.BtnSaveStat.Location = New System.Drawing.Point(139, 507)
        Me.BtnSaveStat.Name = "BtnSaveStat"
        Me.BtnSaveStat.Size = New System.Drawing.Size(128, 22)
        Me.BtnSaveStat.TabIndex = 23
        Me.BtnSaveStat.Text = "Speichern"
        Me.ToolTipFCU.SetToolTip(Me.BtnSaveStat, "Speichert alle Statistikdaten")
        Me.BtnSaveStat.UseVisualStyleBackColor = True
        '
        'BtnReadStat
        '
        Me.BtnReadStat.Location = New System.Drawing.Point(3, 507)
        Me.BtnReadStat.Name = "BtnReadStat"
        Me.BtnReadStat.Size = New System.Drawing.Size(128, 22)
        Me.BtnReadStat.TabIndex = HMIProcAirR1in
        Me.BtnReadStat.Text = "Auslesen"
        Me.BtnReadStat.UseVisualStyleBackColor = True
        '
        'TbPgStat_Hist
        '
        Me.TbPgStat_Hist.Controls.Add(Me.GrpBxHistorie)
        Me.TbPgStat_Hist.Location = New System.Drawing.Point(4, 22)
        Me.TbPgStat_Hist.Name = "TbPgStat_Hist"
        Me.TbPgStat_Hist.Size = New System.Drawing.Size(892, 546)
        Me.TbPgStat_Hist.TabIndex = 2
        Me.TbPgStat_Hist.Text = "Ereignishistorie"
        Me.TbPgStat_Hist.UseVisualStyleBackColor = True
        '
        'GrpBxHistorie
        '
        Me.GrpBxHistorie.BackColor = System.Drawing.Color.White
        Me.GrpBxHistorie.Controls.Add(Me.BtnResetHistorie)
        Me.GrpBxHistorie.Controls.Add(Me.GroupBox7)
        Me.GrpBxHistorie.Controls.Add(Me.BtnReadHistorie)
        Me.GrpBxHistorie.Controls.Add(Me.BtnDiag10)
        Me.GrpBxHistorie.Controls.Add(Me.BtnDiag9)
        Me.GrpBxHistorie.Controls.Add(Me.BtnDiag8)
        Me.GrpBxHistorie.Controls.Add(Me.BtnDiag7)
        Me.GrpBxHistorie.Controls.Add(Me.BtnDiag6)
        Me.GrpBxHistorie.Controls.Add(Me.BtnDiag5)
        Me.GrpBxHistorie.Controls.Add(Me.BtnDiag4)
        Me.GrpBxHistorie.Controls.Add(Me.BtnDiag3)
        Me.GrpBxHistorie.Controls.Add(Me.BtnDiag2)
        Me.GrpBxHistorie.Controls.Add(Me.BtnDiag1)
        Me.GrpBxHistorie.Controls.Add(Me.GrpBxDiagHist)
        Me.GrpBxHistorie.Controls.Add(Me.LblAktuell)
        Me.GrpBxHistorie.Controls.Add(Me.TxtBxHistAktBetriebstd)
        Me.GrpBxHistorie.Controls.Add(Me.TxtBxErrorHour2)
        Me.GrpBxHistorie.Controls.Add(Me.TxtBxErrorHour3)
        Me.GrpBxHistorie.Controls.Add(Me.TxtBxErrorHour4)
        Me.GrpBxHistorie.Controls.Add(Me.TxtBxErrorHour5)
        Me.GrpBxHistorie.Controls.Add(Me.TxtBxErrorHour6)
        Me.GrpBxHistorie.Controls.Add(Me.TxtBxErrorHour7)
        Me.GrpBxHistorie.Controls.Add(Me.TxtBxErrorHour8)
        Me.GrpBxHistorie.Controls.Add(Me.TxtBxErrorHour9)
        Me.GrpBxHistorie.Controls.Add(Me.TxtBxErrorHour10)
        Me.GrpBxHistorie.Controls.Add(Me.TxtBxErrorHour1)
        Me.GrpBxHistorie.Controls.Add(Me.LblBetriebsstd)
        Me.GrpBxHistorie.Controls.Add(Me.TxtBxError10)
        Me.GrpBxHistorie.Controls.Add(Me.TxtBxError9)
        Me.GrpBxHistorie.Controls.Add(Me.LblError10)
        Me.GrpBxHistorie.Controls.Add(Me.LblError9)
        Me.GrpBxHistorie.Controls.Add(Me.TxtBxError8)
        Me.GrpBxHistorie.Controls.Add(Me.TxtBxError7)
        Me.GrpBxHistorie.Controls.Add(Me.LblError8)
        Me.GrpBxHistorie.Controls.Add(Me.LblError7)
        Me.GrpBxHistorie.Controls.Add(Me.TxtBxError6)
        Me.GrpBxHistorie.Controls.Add(Me.TxtBxError5)
        Me.GrpBxHistorie.Controls.Add(Me.LblError6)
        Me.GrpBxHistorie.Controls.Add(Me.LblError5)
        Me.GrpBxHistorie.Controls.Add(Me.TxtBxError4)
        Me.GrpBxHistorie.Controls.Add(Me.TxtBxError3)
        Me.GrpBxHistorie.Controls.Add(Me.LblError4)
        Me.GrpBxHistorie.Controls.Add(Me.LblError3)
        Me.GrpBxHistorie.Controls.Add(Me.TxtBxError2)
        Me.GrpBxHistorie.Controls.Add(Me.TxtBxError1)
        Me.GrpBxHistorie.Controls.Add(Me.LblError2)
        Me.GrpBxHistorie.Controls.Add(Me.LblError1)
        Me.GrpBxHistorie.Controls.Add(Me.LblErrorMessage)
        Me.GrpBxHistorie.Dock = System.Windows.Forms.DockStyle.Top
        Me.GrpBxHistorie.ForeColor = System.Drawing.SystemColors.Control
        Me.GrpBxHistorie.Location = New System.Drawing.Point(0, 0)
        Me.GrpBxHistorie.Name = "GrpBxHistorie"
        Me.GrpBxHistorie.Size = New System.Drawing.Size(892, 573)
        Me.GrpBxHistorie.TabIndex = 1
        Me.GrpBxHistorie.TabStop = False
        '
        'BtnResetHistorie
        '
        Me.BtnResetHistorie.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BtnResetHistorie.Location = New System.Drawing.Point(140, 503)
        Me.BtnResetHistorie.Name = "BtnResetHistorie"
        Me.BtnResetHistorie.Size = New System.Drawing.Size(128, 22)
        Me.BtnResetHistorie.TabIndex = 7
        Me.BtnResetHistorie.Text = "Rücksetzen"
        Me.BtnResetHistorie.UseVisualStyleBackColor = True
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.LstBxErrorInputs2)
        Me.GroupBox7.Controls.Add(Me.Label54)
        Me.GroupBox7.Controls.Add(Me.LstBxErrorInputs1)
        Me.GroupBox7.Controls.Add(Me.Label55)
        Me.GroupBox7.Location = New System.Drawing.Point(605, 343)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(262, 155)
        Me.GroupBox7.TabIndex = 75
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "GroupBox7"
        Me.GroupBox7.Visible = False
        '
        'LstBxErrorInputs2
        '
        Me.LstBxErrorInputs2.BackColor = System.Drawing.SystemColors.ControlLight
        Me.LstBxErrorInputs2.FormattingEnabled = True
        Me.LstBxErrorInputs2.Location = New System.Drawing.Point(9, 100)
        Me.LstBxErrorInputs2.Name = "LstBxErrorInputs2"
        Me.LstBxErrorInputs2.Size = New System.Drawing.Size(218, 4)
        Me.LstBxErrorInputs2.TabIndex = 51
        Me.LstBxErrorInputs2.Visible = False
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Location = New System.Drawing.Point(6, 16)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(108, 13)
        Me.Label54.TabIndex = 46
        Me.Label54.Text = "Fehlerhafte Eingänge"
        Me.Label54.Visible = False
        '
        'LstBxErrorInputs1
        '
        Me.LstBxErrorInputs1.BackColor = System.Drawing.SystemColors.Control
        Me.LstBxErrorInputs1.FormattingEnabled = True
        Me.LstBxErrorInputs1.Location = New System.Drawing.Point(9, 35)
        Me.LstBxErrorInputs1.Name = "LstBxErrorInputs1"
        Me.LstBxErrorInputs1.Size = New System.Drawing.Size(218, 4)
        Me.LstBxErrorInputs1.TabIndex = 50
        Me.LstBxErrorInputs1.Visible = False
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Location = New System.Drawing.Point(6, 84)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(145, 13)
        Me.Label55.TabIndex = 48
        Me.Label55.Text = "Weitere fehlerhafte Eingänge"
        Me.Label55.Visible = False
        '
        'BtnReadHistorie
        '
        Me.BtnReadHistorie.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BtnReadHistorie.Location = New System.Drawing.Point(6, 503)
        Me.BtnReadHistorie.Name = "BtnReadHistorie"
        Me.BtnReadHistorie.Size = New System.Drawing.Size(128, 22)
        Me.BtnReadHistorie.TabIndex = 6
        Me.BtnReadHistorie.Text = "Auslesen"
        Me.BtnReadHistorie.UseVisualStyleBackColor = True
        '
        'BtnDiag10
        '
        Me.BtnDiag10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BtnDiag10.Location = New System.Drawing.Point(550, 296)
        Me.BtnDiag10.Name = "BtnDiag10"
        Me.BtnDiag10.Size = New System.Drawing.Size(36, HMIProcAirR1in)
        Me.BtnDiag10.TabIndex = 74
        Me.BtnDiag10.Text = "Info"
        Me.BtnDiag10.UseVisualStyleBackColor = True
        '
        'BtnDiag9
        '
        Me.BtnDiag9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BtnDiag9.Location = New System.Drawing.Point(550, 274)
        Me.BtnDiag9.Name = "BtnDiag9"
        Me.BtnDiag9.Size = New System.Drawing.Size(36, HMIProcAirR1in)
        Me.BtnDiag9.TabIndex = 73
        Me.BtnDiag9.Text = "Info"
        Me.BtnDiag9.UseVisualStyleBackColor = True
        '
        'BtnDiag8
        '
        Me.BtnDiag8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BtnDiag8.Location = New System.Drawing.Point(550, 250)
        Me.BtnDiag8.Name = "BtnDiag8"
        Me.BtnDiag8.Size = New System.Drawing.Size(36, HMIProcAirR1in)
        Me.BtnDiag8.TabIndex = 72
        Me.BtnDiag8.Text = "Info"
        Me.BtnDiag8.UseVisualStyleBackColor = True
        '
        'BtnDiag7
        '
        Me.BtnDiag7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BtnDiag7.Location = New System.Drawing.Point(550, 226)
        Me.BtnDiag7.Name = "BtnDiag7"
        Me.BtnDiag7.Size = New System.Drawing.Size(36, HMIProcAirR1in)
        Me.BtnDiag7.TabIndex = 71
        Me.BtnDiag7.Text = "Info"
        Me.BtnDiag7.UseVisualStyleBackColor = True
        '
        'BtnDiag6
        '
        Me.BtnDiag6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BtnDiag6.Location = New System.Drawing.Point(550, 204)
        Me.BtnDiag6.Name = "BtnDiag6"
        Me.BtnDiag6.Size = New System.Drawing.Size(36, HMIProcAirR1in)
        Me.BtnDiag6.TabIndex = 70
        Me.BtnDiag6.Text = "Info"
        Me.BtnDiag6.UseVisualStyleBackColor = True
        '
        'BtnDiag5
        '
        Me.BtnDiag5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BtnDiag5.Location = New System.Drawing.Point(550, 180)
        Me.BtnDiag5.Name = "BtnDiag5"
        Me.BtnDiag5.Size = New System.Drawing.Size(36, HMIProcAirR1in)
        Me.BtnDiag5.TabIndex = 69
        Me.BtnDiag5.Text = "Info"
        Me.BtnDiag5.UseVisualStyleBackColor = True
        '
        'BtnDiag4
        '
        Me.BtnDiag4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BtnDiag4.Location = New System.Drawing.Point(550, 157)
        Me.BtnDiag4.Name = "BtnDiag4"
        Me.BtnDiag4.Size = New System.Drawing.Size(36, HMIProcAirR1in)
        Me.BtnDiag4.TabIndex = 68
        Me.BtnDiag4.Text = "Info"
        Me.BtnDiag4.UseVisualStyleBackColor = True
        '
        'BtnDiag3
        '
        Me.BtnDiag3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BtnDiag3.Location = New System.Drawing.Point(550, 133)
        Me.BtnDiag3.Name = "BtnDiag3"
        Me.BtnDiag3.Size = New System.Drawing.Size(36, HMIProcAirR1in)
        Me.BtnDiag3.TabIndex = 67
        Me.BtnDiag3.Text = "Info"
        Me.BtnDiag3.UseVisualStyleBackColor = True
        '
        'BtnDiag2
        '
        Me.BtnDiag2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BtnDiag2.Location = New System.Drawing.Point(550, 110)
        Me.BtnDiag2.Name = "BtnDiag2"
        Me.BtnDiag2.Size = New System.Drawing.Size(36, HMIProcAirR1in)
        Me.BtnDiag2.TabIndex = 66
        Me.BtnDiag2.Text = "Info"
        Me.BtnDiag2.UseVisualStyleBackColor = True
        '
        'BtnDiag1
        '
        Me.BtnDiag1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BtnDiag1.Location = New System.Drawing.Point(550, 86)
        Me.BtnDiag1.Name = "BtnDiag1"
        Me.BtnDiag1.Size = New System.Drawing.Size(36, HMIProcAirR1in)
        Me.BtnDiag1.TabIndex = 65
        Me.BtnDiag1.Text = "Info"
        Me.BtnDiag1.UseVisualStyleBackColor = True
        '
        'LblAktuell
        '
        Me.LblAktuell.AutoSize = True
        Me.LblAktuell.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblAktuell.Location = New System.Drawing.Point(407, 66)
        Me.LblAktuell.Name = "LblAktuell"
        Me.LblAktuell.Size = New System.Drawing.Size(42, 13)
        Me.LblAktuell.TabIndex = 40
        Me.LblAktuell.Text = "Aktuell:"
        '
        'TxtBxHistAktBetriebstd
        '
        Me.TxtBxHistAktBetriebstd.BackColor = System.Drawing.SystemColors.Control
        Me.TxtBxHistAktBetriebstd.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TxtBxHistAktBetriebstd.Location = New System.Drawing.Point(464, 59)
        Me.TxtBxHistAktBetriebstd.Name = "TxtBxHistAktBetriebstd"
        Me.TxtBxHistAktBetriebstd.ReadOnly = True
        Me.TxtBxHistAktBetriebstd.Size = New System.Drawing.Size(78, HMIProcAirR1in)
        Me.TxtBxHistAktBetriebstd.TabIndex = 39
        Me.TxtBxHistAktBetriebstd.TabStop = False
        '
        'TxtBxErrorHour2
        '
        Me.TxtBxErrorHour2.BackColor = System.Drawing.SystemColors.Control
        Me.TxtBxErrorHour2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TxtBxErrorHour2.Location = New System.Drawing.Point(464, 110)
        Me.TxtBxErrorHour2.Name = "TxtBxErrorHour2"
        Me.TxtBxErrorHour2.ReadOnly = True
        Me.TxtBxErrorHour2.Size = New System.Drawing.Size(78, HMIProcAirR1in)
        Me.TxtBxErrorHour2.TabIndex = 38
        Me.TxtBxErrorHour2.TabStop = False
        '
        'TxtBxErrorHour3
        '
        Me.TxtBxErrorHour3.BackColor = System.Drawing.SystemColors.Control
        Me.TxtBxErrorHour3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TxtBxErrorHour3.Location = New System.Drawing.Point(464, 133)
        Me.TxtBxErrorHour3.Name = "TxtBxErrorHour3"
        Me.TxtBxErrorHour3.ReadOnly = True
        Me.TxtBxErrorHour3.Size = New System.Drawing.Size(78, HMIProcAirR1in)
        Me.TxtBxErrorHour3.TabIndex = 37
        Me.TxtBxErrorHour3.TabStop = False
        '
        'TxtBxErrorHour4
        '
        Me.TxtBxErrorHour4.BackColor = System.Drawing.SystemColors.Control
        Me.TxtBxErrorHour4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TxtBxErrorHour4.Location = New System.Drawing.Point(464, 157)
        Me.TxtBxErrorHour4.Name = "TxtBxErrorHour4"
        Me.TxtBxErrorHour4.ReadOnly = True
        Me.TxtBxErrorHour4.Size = New System.Drawing.Size(78, HMIProcAirR1in)
        Me.TxtBxErrorHour4.TabIndex = 36
        Me.TxtBxErrorHour4.TabStop = False
        '
        'TxtBxErrorHour5
        '
        Me.TxtBxErrorHour5.BackColor = System.Drawing.SystemColors.Control
        Me.TxtBxErrorHour5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TxtBxErrorHour5.Location = New System.Drawing.Point(464, 179)
        Me.TxtBxErrorHour5.Name = "TxtBxErrorHour5"
        Me.TxtBxErrorHour5.ReadOnly = True
        Me.TxtBxErrorHour5.Size = New System.Drawing.Size(78, HMIProcAirR1in)
        Me.TxtBxErrorHour5.TabIndex = 35
        Me.TxtBxErrorHour5.TabStop = False
        '
        'TxtBxErrorHour6
        '
        Me.TxtBxErrorHour6.BackColor = System.Drawing.SystemColors.Control
        Me.TxtBxErrorHour6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TxtBxErrorHour6.Location = New System.Drawing.Point(464, 203)
        Me.TxtBxErrorHour6.Name = "TxtBxErrorHour6"
        Me.TxtBxErrorHour6.ReadOnly = True
        Me.TxtBxErrorHour6.Size = New System.Drawing.Size(78, HMIProcAirR1in)
        Me.TxtBxErrorHour6.TabIndex = 34
        Me.TxtBxErrorHour6.TabStop = False
        '
        'TxtBxErrorHour7
        '
        Me.TxtBxErrorHour7.BackColor = System.Drawing.SystemColors.Control
        Me.TxtBxErrorHour7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TxtBxErrorHour7.Location = New System.Drawing.Point(464, 226)
        Me.TxtBxErrorHour7.Name = "TxtBxErrorHour7"
        Me.TxtBxErrorHour7.ReadOnly = True
        Me.TxtBxErrorHour7.Size = New System.Drawing.Size(78, HMIProcAirR1in)
        Me.TxtBxErrorHour7.TabIndex = 33
        Me.TxtBxErrorHour7.TabStop = False
        '
        'TxtBxErrorHour8
        '
        Me.TxtBxErrorHour8.BackColor = System.Drawing.SystemColors.Control
        Me.TxtBxErrorHour8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TxtBxErrorHour8.Location = New System.Drawing.Point(464, 250)
        Me.TxtBxErrorHour8.Name = "TxtBxErrorHour8"
        Me.TxtBxErrorHour8.ReadOnly = True
        Me.TxtBxErrorHour8.Size = New System.Drawing.Size(78, HMIProcAirR1in)
        Me.TxtBxErrorHour8.TabIndex = 32
        Me.TxtBxErrorHour8.TabStop = False
        '
        'TxtBxErrorHour9
        '
        Me.TxtBxErrorHour9.BackColor = System.Drawing.SystemColors.Control
        Me.TxtBxErrorHour9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TxtBxErrorHour9.Location = New System.Drawing.Point(464, 273)
        Me.TxtBxErrorHour9.Name = "TxtBxErrorHour9"
        Me.TxtBxErrorHour9.ReadOnly = True
        Me.TxtBxErrorHour9.Size = New System.Drawing.Size(78, HMIProcAirR1in)
        Me.TxtBxErrorHour9.TabIndex = 31
        Me.TxtBxErrorHour9.TabStop = False
        '
        'TxtBxErrorHour10
        '
        Me.TxtBxErrorHour10.BackColor = System.Drawing.SystemColors.Control
        Me.TxtBxErrorHour10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TxtBxErrorHour10.Location = New System.Drawing.Point(464, 296)
        Me.TxtBxErrorHour10.Name = "TxtBxErrorHour10"
        Me.TxtBxErrorHour10.ReadOnly = True
        Me.TxtBxErrorHour10.Size = New System.Drawing.Size(78, HMIProcAirR1in)
        Me.TxtBxErrorHour10.TabIndex = 30
        Me.TxtBxErrorHour10.TabStop = False
        '
        'TxtBxErrorHour1
        '
        Me.TxtBxErrorHour1.BackColor = System.Drawing.SystemColors.Control
        Me.TxtBxErrorHour1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TxtBxErrorHour1.Location = New System.Drawing.Point(464, 86)
        Me.TxtBxErrorHour1.Name = "TxtBxErrorHour1"
        Me.TxtBxErrorHour1.ReadOnly = True
        Me.TxtBxErrorHour1.Size = New System.Drawing.Size(78, HMIProcAirR1in)
        Me.TxtBxErrorHour1.TabIndex = 29
        Me.TxtBxErrorHour1.TabStop = False
        '
        'LblBetriebsstd
        '
        Me.LblBetriebsstd.AutoSize = True
        Me.LblBetriebsstd.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblBetriebsstd.Location = New System.Drawing.Point(461, 43)
        Me.LblBetriebsstd.Name = "LblBetriebsstd"
        Me.LblBetriebsstd.Size = New System.Drawing.Size(77, 13)
        Me.LblBetriebsstd.TabIndex = 28
        Me.LblBetriebsstd.Text = "Betriebsstunde"
        '
        'TxtBxError10
        '
        Me.TxtBxError10.BackColor = System.Drawing.SystemColors.Control
        Me.TxtBxError10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TxtBxError10.Location = New System.Drawing.Point(71, 296)
        Me.TxtBxError10.Name = "TxtBxError10"
        Me.TxtBxError10.ReadOnly = True
        Me.TxtBxError10.Size = New System.Drawing.Size(378, HMIProcAirR1in)
        Me.TxtBxError10.TabIndex = 27
        Me.TxtBxError10.TabStop = False
        '
        'TxtBxError9
        '
        Me.TxtBxError9.BackColor = System.Drawing.SystemColors.Control
        Me.TxtBxError9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TxtBxError9.Location = New System.Drawing.Point(71, 273)
        Me.TxtBxError9.Name = "TxtBxError9"
        Me.TxtBxError9.ReadOnly = True
        Me.TxtBxError9.Size = New System.Drawing.Size(378, HMIProcAirR1in)
        Me.TxtBxError9.TabIndex = 26
        Me.TxtBxError9.TabStop = False
        '
        'LblError10
        '
        Me.LblError10.AutoSize = True
        Me.LblError10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblError10.Location = New System.Drawing.Point(10, 299)
        Me.LblError10.Name = "LblError10"
        Me.LblError10.Size = New System.Drawing.Size(22, 13)
        Me.LblError10.TabIndex = 25
        Me.LblError10.Text = "10:"
        '
        'LblError9
        '
        Me.LblError9.AutoSize = True
        Me.LblError9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblError9.Location = New System.Drawing.Point(10, 276)
        Me.LblError9.Name = "LblError9"
        Me.LblError9.Size = New System.Drawing.Size(16, 13)
        Me.LblError9.TabIndex = 24
        Me.LblError9.Text = "9:"
        '
        'TxtBxError8
        '
        Me.TxtBxError8.BackColor = System.Drawing.SystemColors.Control
        Me.TxtBxError8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TxtBxError8.Location = New System.Drawing.Point(71, 250)
        Me.TxtBxError8.Name = "TxtBxError8"
        Me.TxtBxError8.ReadOnly = True
        Me.TxtBxError8.Size = New System.Drawing.Size(378, HMIProcAirR1in)
        Me.TxtBxError8.TabIndex = 23
        Me.TxtBxError8.TabStop = False
        '
        'TxtBxError7
        '
        Me.TxtBxError7.BackColor = System.Drawing.SystemColors.Control
        Me.TxtBxError7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TxtBxError7.Location = New System.Drawing.Point(71, 226)
        Me.TxtBxError7.Name = "TxtBxError7"
        Me.TxtBxError7.ReadOnly = True
        Me.TxtBxError7.Size = New System.Drawing.Size(378, HMIProcAirR1in)
        Me.TxtBxError7.TabIndex = 22
        Me.TxtBxError7.TabStop = False
        '
        'LblError8
        '
        Me.LblError8.AutoSize = True
        Me.LblError8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblError8.Location = New System.Drawing.Point(10, 253)
        Me.LblError8.Name = "LblError8"
        Me.LblError8.Size = New System.Drawing.Size(16, 13)
        Me.LblError8.TabIndex = HMIProcAirR2in
        Me.LblError8.Text = "8:"
        '
        'LblError7
        '
        Me.LblError7.AutoSize = True
        Me.LblError7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblError7.Location = New System.Drawing.Point(10, 230)
        Me.LblError7.Name = "LblError7"
        Me.LblError7.Size = New System.Drawing.Size(16, 13)
        Me.LblError7.TabIndex = HMIProcAirR1in
        Me.LblError7.Text = "7:"
        '
        'TxtBxError6
        '
        Me.TxtBxError6.BackColor = System.Drawing.SystemColors.Control
        Me.TxtBxError6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TxtBxError6.Location = New System.Drawing.Point(71, 203)
        Me.TxtBxError6.Name = "TxtBxError6"
        Me.TxtBxError6.ReadOnly = True
        Me.TxtBxError6.Size = New System.Drawing.Size(378, HMIProcAirR1in)
        Me.TxtBxError6.TabIndex = 19
        Me.TxtBxError6.TabStop = False
        '
        'TxtBxError5
        '
        Me.TxtBxError5.BackColor = System.Drawing.SystemColors.Control
        Me.TxtBxError5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TxtBxError5.Location = New System.Drawing.Point(71, 179)
        Me.TxtBxError5.Name = "TxtBxError5"
        Me.TxtBxError5.ReadOnly = True
        Me.TxtBxError5.Size = New System.Drawing.Size(378, HMIProcAirR1in)
        Me.TxtBxError5.TabIndex = 18
        Me.TxtBxError5.TabStop = False
        '
        'LblError6
        '
        Me.LblError6.AutoSize = True
        Me.LblError6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblError6.Location = New System.Drawing.Point(10, 206)
        Me.LblError6.Name = "LblError6"
        Me.LblError6.Size = New System.Drawing.Size(16, 13)
        Me.LblError6.TabIndex = 17
        Me.LblError6.Text = "6:"
        '
        'LblError5
        '
        Me.LblError5.AutoSize = True
        Me.LblError5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblError5.Location = New System.Drawing.Point(10, 182)
        Me.LblError5.Name = "LblError5"
        Me.LblError5.Size = New System.Drawing.Size(16, 13)
        Me.LblError5.TabIndex = 16
        Me.LblError5.Text = "5:"
        '
        'TxtBxError4
        '
        Me.TxtBxError4.BackColor = System.Drawing.SystemColors.Control
        Me.TxtBxError4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TxtBxError4.Location = New System.Drawing.Point(71, 157)
        Me.TxtBxError4.Name = "TxtBxError4"
        Me.TxtBxError4.ReadOnly = True
        Me.TxtBxError4.Size = New System.Drawing.Size(378, HMIProcAirR1in)
        Me.TxtBxError4.TabIndex = 15
        Me.TxtBxError4.TabStop = False
        '
        'TxtBxError3
        '
        Me.TxtBxError3.BackColor = System.Drawing.SystemColors.Control
        Me.TxtBxError3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TxtBxError3.Location = New System.Drawing.Point(71, 133)
        Me.TxtBxError3.Name = "TxtBxError3"
        Me.TxtBxError3.ReadOnly = True
        Me.TxtBxError3.Size = New System.Drawing.Size(378, HMIProcAirR1in)
        Me.TxtBxError3.TabIndex = 14
        Me.TxtBxError3.TabStop = False
        '
        'LblError4
        '
        Me.LblError4.AutoSize = True
        Me.LblError4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblError4.Location = New System.Drawing.Point(10, 159)
        Me.LblError4.Name = "LblError4"
        Me.LblError4.Size = New System.Drawing.Size(16, 13)
        Me.LblError4.TabIndex = 13
        Me.LblError4.Text = "4:"
        '
        'LblError3
        '
        Me.LblError3.AutoSize = True
        Me.LblError3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblError3.Location = New System.Drawing.Point(10, 136)
        Me.LblError3.Name = "LblError3"
        Me.LblError3.Size = New System.Drawing.Size(16, 13)
        Me.LblError3.TabIndex = 12
        Me.LblError3.Text = "3:"
        '
        'TxtBxError2
        '
        Me.TxtBxError2.BackColor = System.Drawing.SystemColors.Control
        Me.TxtBxError2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TxtBxError2.Location = New System.Drawing.Point(71, 110)
        Me.TxtBxError2.Name = "TxtBxError2"
        Me.TxtBxError2.ReadOnly = True
        Me.TxtBxError2.Size = New System.Drawing.Size(378, HMIProcAirR1in)
        Me.TxtBxError2.TabIndex = 11
        Me.TxtBxError2.TabStop = False
        '
        'TxtBxError1
        '
        Me.TxtBxError1.BackColor = System.Drawing.SystemColors.Control
        Me.TxtBxError1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TxtBxError1.Location = New System.Drawing.Point(71, 86)
        Me.TxtBxError1.Name = "TxtBxError1"
        Me.TxtBxError1.ReadOnly = True
        Me.TxtBxError1.Size = New System.Drawing.Size(378, HMIProcAirR1in)
        Me.TxtBxError1.TabIndex = 10
        Me.TxtBxError1.TabStop = False
        '
        'LblError2
        '
        Me.LblError2.AutoSize = True
        Me.LblError2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblError2.Location = New System.Drawing.Point(10, 112)
        Me.LblError2.Name = "LblError2"
        Me.LblError2.Size = New System.Drawing.Size(16, 13)
        Me.LblError2.TabIndex = 2
        Me.LblError2.Text = "2:"
        '
        'LblError1
        '
        Me.LblError1.AutoSize = True
        Me.LblError1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblError1.Location = New System.Drawing.Point(10, 89)
        Me.LblError1.Name = "LblError1"
        Me.LblError1.Size = New System.Drawing.Size(39, 13)
        Me.LblError1.TabIndex = 1
        Me.LblError1.Text = "Letzte:"
        '
        'LblErrorMessage
        '
        Me.LblErrorMessage.AutoSize = True
        Me.LblErrorMessage.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblErrorMessage.Location = New System.Drawing.Point(68, 43)
        Me.LblErrorMessage.Name = "LblErrorMessage"
        Me.LblErrorMessage.Size = New System.Drawing.Size(44, 13)
        Me.LblErrorMessage.TabIndex = 0
        Me.LblErrorMessage.Text = "Ereignis"
        '
        'TbPgPowerModul
        '
        Me.TbPgPowerModul.Controls.Add(Me.GrpBxPowerModul)
        Me.TbPgPowerModul.Controls.Add(Me.BtnReadPowerStat)
        Me.TbPgPowerModul.Location = New System.Drawing.Point(4, 22)
        Me.TbPgPowerModul.Name = "TbPgPowerModul"
        Me.TbPgPowerModul.Size = New System.Drawing.Size(892, 546)
        Me.TbPgPowerModul.TabIndex = 3
        Me.TbPgPowerModul.Text = "Powermodul"
        Me.TbPgPowerModul.UseVisualStyleBackColor = True
        '
        'BtnReadPowerStat
        '
        Me.BtnReadPowerStat.Location = New System.Drawing.Point(4, 489)
        Me.BtnReadPowerStat.Name = "BtnReadPowerStat"
        Me.BtnReadPowerStat.Size = New System.Drawing.Size(128, 22)
        Me.BtnReadPowerStat.TabIndex = 5
        Me.BtnReadPowerStat.Text = "Auslesen"
        Me.BtnReadPowerStat.UseVisualStyleBackColor = True
        '
        'Parameters
        '
        Me.Parameters.Controls.Add(Me.TC_Parameter)
        Me.Parameters.Controls.Add(Me.ProgBarParas)
        Me.Parameters.Controls.Add(Me.GrpBxParasFile)
        Me.Parameters.Controls.Add(Me.GrpBxParaTool)
        Me.Parameters.Controls.Add(Me.GrpBxParasDev)
        Me.Parameters.Location = New System.Drawing.Point(4, 22)
        Me.Parameters.Name = "Parameters"
        Me.Parameters.Padding = New System.Windows.Forms.Padding(3)
        Me.Parameters.Size = New System.Drawing.Size(900, 572)
        Me.Parameters.TabIndex = 1
        Me.Parameters.Text = "Parameter"
        Me.Parameters.UseVisualStyleBackColor = True
        '
        'TC_Parameter
        '
        Me.TC_Parameter.Controls.Add(Me.TbPgPara_Application)
        Me.TC_Parameter.Controls.Add(Me.TbPgPara_interface)
        Me.TC_Parameter.Controls.Add(Me.TbPgPara_Comm)
        Me.TC_Parameter.Controls.Add(Me.TbPgPara_Feature)
        Me.TC_Parameter.Controls.Add(Me.TbPgPara_outputmodule)
        Me.TC_Parameter.Controls.Add(Me.TbPgExtras2)
        Me.TC_Parameter.Dock = System.Windows.Forms.DockStyle.Top
        Me.TC_Parameter.Location = New System.Drawing.Point(3, 3)
        Me.TC_Parameter.Name = "TC_Parameter"
        Me.TC_Parameter.SelectedIndex = 0
        Me.TC_Parameter.Size = New System.Drawing.Size(894, 503)
        Me.TC_Parameter.TabIndex = 17
        '
        'TbPgPara_Application
        '
        Me.TbPgPara_Application.Controls.Add(Me.TCParameter)
        Me.TbPgPara_Application.Location = New System.Drawing.Point(4, 22)
        Me.TbPgPara_Application.Name = "TbPgPara_Application"
        Me.TbPgPara_Application.Padding = New System.Windows.Forms.Padding(3)
        Me.TbPgPara_Application.Size = New System.Drawing.Size(886, 477)
        Me.TbPgPara_Application.TabIndex = 0
        Me.TbPgPara_Application.Text = "Applikations Parameter"
        Me.TbPgPara_Application.UseVisualStyleBackColor = True
        '
        'TCParameter
        '
        Me.TCParameter.Controls.Add(Me.TbPgBrenner)
        Me.TCParameter.Controls.Add(Me.TbPgAir)
        Me.TCParameter.Controls.Add(Me.TbPgTC)
        Me.TCParameter.Controls.Add(Me.TbPgCommon)
        Me.TCParameter.Controls.Add(Me.TbPgBusmodul)
        Me.TCParameter.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TCParameter.ItemSize = New System.Drawing.Size(75, 18)
        Me.TCParameter.Location = New System.Drawing.Point(3, 3)
        Me.TCParameter.Name = "TCParameter"
        Me.TCParameter.SelectedIndex = 0
        Me.TCParameter.Size = New System.Drawing.Size(880, 471)
        Me.TCParameter.TabIndex = 1
        '
        'TbPgBrenner
        '
        Me.TbPgBrenner.Controls.Add(Me.GroupBox14)
        Me.TbPgBrenner.Controls.Add(Me.GroupBox13)
        Me.TbPgBrenner.Controls.Add(Me.GroupBox12)
        Me.TbPgBrenner.Controls.Add(Me.GroupBox11)
        Me.TbPgBrenner.Location = New System.Drawing.Point(4, 22)
        Me.TbPgBrenner.Name = "TbPgBrenner"
        Me.TbPgBrenner.Padding = New System.Windows.Forms.Padding(3)
        Me.TbPgBrenner.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TbPgBrenner.Size = New System.Drawing.Size(872, 445)
        Me.TbPgBrenner.TabIndex = 1
        Me.TbPgBrenner.Text = "Brenner"
        Me.TbPgBrenner.UseVisualStyleBackColor = True
        '
        'TbPgAir
        '
        Me.TbPgAir.Controls.Add(Me.grpBxCooling)
        Me.TbPgAir.Controls.Add(Me.grpBxLuftnachlauf)
        Me.TbPgAir.Controls.Add(Me.GrpBxP3x)
        Me.TbPgAir.Controls.Add(Me.GrpBxP4x)
        Me.TbPgAir.Controls.Add(Me.GrpBxLuftVorlauf)
        Me.TbPgAir.Location = New System.Drawing.Point(4, 22)
        Me.TbPgAir.Name = "TbPgAir"
        Me.TbPgAir.Padding = New System.Windows.Forms.Padding(3)
        Me.TbPgAir.Size = New System.Drawing.Size(872, 445)
        Me.TbPgAir.TabIndex = 2
        Me.TbPgAir.Text = "Luft"
        Me.TbPgAir.UseVisualStyleBackColor = True
        '
        'TbPgTC
        '
        Me.TbPgTC.Controls.Add(Me.grpBxPOC)
        Me.TbPgTC.Controls.Add(Me.GroupBox5)
        Me.TbPgTC.Location = New System.Drawing.Point(4, 22)
        Me.TbPgTC.Name = "TbPgTC"
        Me.TbPgTC.Padding = New System.Windows.Forms.Padding(3)
        Me.TbPgTC.Size = New System.Drawing.Size(872, 445)
        Me.TbPgTC.TabIndex = 3
        Me.TbPgTC.Text = "TC"
        Me.TbPgTC.UseVisualStyleBackColor = True
        '
        'TbPgCommon
        '
        Me.TbPgCommon.Controls.Add(Me.grpBxSensor)
        Me.TbPgCommon.Controls.Add(Me.grpBxSignals)
        Me.TbPgCommon.Controls.Add(Me.grpBxManMode)
        Me.TbPgCommon.Controls.Add(Me.grpBxOpBehave)
        Me.TbPgCommon.Location = New System.Drawing.Point(4, 22)
        Me.TbPgCommon.Name = "TbPgCommon"
        Me.TbPgCommon.Padding = New System.Windows.Forms.Padding(3)
        Me.TbPgCommon.Size = New System.Drawing.Size(872, 445)
        Me.TbPgCommon.TabIndex = 4
        Me.TbPgCommon.Text = "Allgemein"
        Me.TbPgCommon.UseVisualStyleBackColor = True
        '
        'TbPgBusmodul
        '
        Me.TbPgBusmodul.Location = New System.Drawing.Point(4, 22)
        Me.TbPgBusmodul.Name = "TbPgBusmodul"
        Me.TbPgBusmodul.Padding = New System.Windows.Forms.Padding(3)
        Me.TbPgBusmodul.Size = New System.Drawing.Size(872, 445)
        Me.TbPgBusmodul.TabIndex = 7
        Me.TbPgBusmodul.Text = "Busmodul"
        Me.TbPgBusmodul.UseVisualStyleBackColor = True
        '
        'TbPgPara_interface
        '
        Me.TbPgPara_interface.Controls.Add(Me.GrpBxParaIODiv)
        Me.TbPgPara_interface.Controls.Add(Me.GrpBxParaIOContact)
        Me.TbPgPara_interface.Controls.Add(Me.GrpBxParaIOInput)
        Me.TbPgPara_interface.Location = New System.Drawing.Point(4, 22)
        Me.TbPgPara_interface.Name = "TbPgPara_interface"
        Me.TbPgPara_interface.Padding = New System.Windows.Forms.Padding(3)
        Me.TbPgPara_interface.Size = New System.Drawing.Size(886, 477)
        Me.TbPgPara_interface.TabIndex = 1
        Me.TbPgPara_interface.Text = "Schnittstellen Parameter"
        Me.TbPgPara_interface.UseVisualStyleBackColor = True
        '
        'TbPgPara_Comm
        '
        Me.TbPgPara_Comm.Controls.Add(Me.grpBxCommunication)
        Me.TbPgPara_Comm.Controls.Add(Me.btnWritePassphrase)
        Me.TbPgPara_Comm.Controls.Add(Me.lblWritePassphrase)
        Me.TbPgPara_Comm.Controls.Add(Me.txtBxPassphrase)
        Me.TbPgPara_Comm.Controls.Add(Me.txtBxParaComGA)
        Me.TbPgPara_Comm.Controls.Add(Me.Label11)
        Me.TbPgPara_Comm.Controls.Add(Me.txtBxParaComNM)
        Me.TbPgPara_Comm.Controls.Add(Me.Label15)
        Me.TbPgPara_Comm.Controls.Add(Me.txtBxParaComIP)
        Me.TbPgPara_Comm.Controls.Add(Me.Label18)
        Me.TbPgPara_Comm.Controls.Add(Me.TBNetzwerkname)
        Me.TbPgPara_Comm.Controls.Add(Me.Label19)
        Me.TbPgPara_Comm.Controls.Add(Me.Label49)
        Me.TbPgPara_Comm.Controls.Add(Me.TxtBxCodierschalter)
        Me.TbPgPara_Comm.Controls.Add(Me.Label16)
        Me.TbPgPara_Comm.Controls.Add(Me.TxtBxNetworkname)
        Me.TbPgPara_Comm.Location = New System.Drawing.Point(4, 22)
        Me.TbPgPara_Comm.Name = "TbPgPara_Comm"
        Me.TbPgPara_Comm.Padding = New System.Windows.Forms.Padding(3)
        Me.TbPgPara_Comm.Size = New System.Drawing.Size(886, 477)
        Me.TbPgPara_Comm.TabIndex = 2
        Me.TbPgPara_Comm.Text = "Kommunikationsparameter"
        Me.TbPgPara_Comm.UseVisualStyleBackColor = True
        '
        'btnWritePassphrase
        '
        Me.btnWritePassphrase.Enabled = False
        Me.btnWritePassphrase.Location = New System.Drawing.Point(584, 367)
        Me.btnWritePassphrase.Name = "btnWritePassphrase"
        Me.btnWritePassphrase.Size = New System.Drawing.Size(114, 25)
        Me.btnWritePassphrase.TabIndex = 11
        Me.btnWritePassphrase.Text = "Eintragen"
        Me.btnWritePassphrase.UseVisualStyleBackColor = True
        Me.btnWritePassphrase.Visible = False
        '
        'lblWritePassphrase
        '
        Me.lblWritePassphrase.AutoSize = True
        Me.lblWritePassphrase.Location = New System.Drawing.Point(53, 354)
        Me.lblWritePassphrase.Name = "lblWritePassphrase"
        Me.lblWritePassphrase.Size = New System.Drawing.Size(62, 13)
        Me.lblWritePassphrase.TabIndex = 114
        Me.lblWritePassphrase.Text = "Passphrase"
        Me.lblWritePassphrase.Visible = False
        '
        'txtBxPassphrase
        '
        Me.txtBxPassphrase.Location = New System.Drawing.Point(56, 370)
        Me.txtBxPassphrase.MaxLength = HMIProcAirR1in
        Me.txtBxPassphrase.Name = "txtBxPassphrase"
        Me.txtBxPassphrase.Size = New System.Drawing.Size(522, HMIProcAirR1in)
        Me.txtBxPassphrase.TabIndex = 113
        Me.txtBxPassphrase.Visible = False
        '
        'txtBxParaComGA
        '
        Me.txtBxParaComGA.Location = New System.Drawing.Point(113, 195)
        Me.txtBxParaComGA.Name = "txtBxParaComGA"
        Me.txtBxParaComGA.Size = New System.Drawing.Size(190, HMIProcAirR1in)
        Me.txtBxParaComGA.TabIndex = 110
        Me.txtBxParaComGA.Text = "0.0.0.0"
        Me.txtBxParaComGA.Visible = False
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(5, 198)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(90, 13)
        Me.Label11.TabIndex = 112
        Me.Label11.Text = "Gateway Address"
        Me.Label11.Visible = False
        '
        'txtBxParaComNM
        '
        Me.txtBxParaComNM.Location = New System.Drawing.Point(113, 169)
        Me.txtBxParaComNM.Name = "txtBxParaComNM"
        Me.txtBxParaComNM.Size = New System.Drawing.Size(190, HMIProcAirR1in)
        Me.txtBxParaComNM.TabIndex = 109
        Me.txtBxParaComNM.Text = "0.0.0.0"
        Me.txtBxParaComNM.Visible = False
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(5, 172)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(75, 13)
        Me.Label15.TabIndex = 111
        Me.Label15.Text = "Network mask"
        Me.Label15.Visible = False
        '
        'txtBxParaComIP
        '
        Me.txtBxParaComIP.Location = New System.Drawing.Point(113, 143)
        Me.txtBxParaComIP.Name = "txtBxParaComIP"
        Me.txtBxParaComIP.Size = New System.Drawing.Size(190, HMIProcAirR1in)
        Me.txtBxParaComIP.TabIndex = 108
        Me.txtBxParaComIP.Text = "0.0.0.0"
        Me.txtBxParaComIP.Visible = False
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(5, 146)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(58, 13)
        Me.Label18.TabIndex = 106
        Me.Label18.Text = "IP Adresse"
        Me.Label18.Visible = False
        '
        'TBNetzwerkname
        '
        Me.TBNetzwerkname.Location = New System.Drawing.Point(113, 116)
        Me.TBNetzwerkname.Name = "TBNetzwerkname"
        Me.TBNetzwerkname.Size = New System.Drawing.Size(190, HMIProcAirR1in)
        Me.TBNetzwerkname.TabIndex = 107
        Me.TBNetzwerkname.Visible = False
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(5, 119)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(78, 13)
        Me.Label19.TabIndex = 105
        Me.Label19.Text = "Netzwerkname"
        Me.Label19.Visible = False
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Location = New System.Drawing.Point(157, 295)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(74, 13)
        Me.Label49.TabIndex = 9
        Me.Label49.Text = "Codierschalter"
        Me.Label49.Visible = False
        '
        'TxtBxCodierschalter
        '
        Me.TxtBxCodierschalter.Location = New System.Drawing.Point(160, 319)
        Me.TxtBxCodierschalter.MaxLength = HMIProcAirR1in
        Me.TxtBxCodierschalter.Name = "TxtBxCodierschalter"
        Me.TxtBxCodierschalter.ReadOnly = True
        Me.TxtBxCodierschalter.Size = New System.Drawing.Size(106, HMIProcAirR1in)
        Me.TxtBxCodierschalter.TabIndex = 10
        Me.TxtBxCodierschalter.Visible = False
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(157, 238)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(78, 13)
        Me.Label16.TabIndex = 7
        Me.Label16.Text = "Netzwerkname"
        Me.Label16.Visible = False
        '
        'TxtBxNetworkname
        '
        Me.TxtBxNetworkname.Location = New System.Drawing.Point(160, 263)
        Me.TxtBxNetworkname.MaxLength = HMIProcAirR1in
        Me.TxtBxNetworkname.Name = "TxtBxNetworkname"
        Me.TxtBxNetworkname.ReadOnly = True
        Me.TxtBxNetworkname.Size = New System.Drawing.Size(522, HMIProcAirR1in)
        Me.TxtBxNetworkname.TabIndex = 8
        Me.TxtBxNetworkname.Visible = False
        '
        'TbPgPara_Feature
        '
        Me.TbPgPara_Feature.Controls.Add(Me.grpBxFeature)
        Me.TbPgPara_Feature.Location = New System.Drawing.Point(4, 22)
        Me.TbPgPara_Feature.Name = "TbPgPara_Feature"
        Me.TbPgPara_Feature.Padding = New System.Windows.Forms.Padding(3)
        Me.TbPgPara_Feature.Size = New System.Drawing.Size(886, 477)
        Me.TbPgPara_Feature.TabIndex = 3
        Me.TbPgPara_Feature.Text = "Feature Parameter"
        Me.TbPgPara_Feature.UseVisualStyleBackColor = True
        '
        'TbPgPara_outputmodule
        '
        Me.TbPgPara_outputmodule.Controls.Add(Me.grpBxOutputModule)
        Me.TbPgPara_outputmodule.Location = New System.Drawing.Point(4, 22)
        Me.TbPgPara_outputmodule.Name = "TbPgPara_outputmodule"
        Me.TbPgPara_outputmodule.Padding = New System.Windows.Forms.Padding(3)
        Me.TbPgPara_outputmodule.Size = New System.Drawing.Size(886, 477)
        Me.TbPgPara_outputmodule.TabIndex = 4
        Me.TbPgPara_outputmodule.Text = "Ausgangsmodul"
        Me.TbPgPara_outputmodule.UseVisualStyleBackColor = True
        '
        'TbPgExtras2
        '
        Me.TbPgExtras2.Controls.Add(Me.grpBxDongle)
        Me.TbPgExtras2.Controls.Add(Me.GrpBxWSLogin)
        Me.TbPgExtras2.Controls.Add(Me.GrpBxDevicename)
        Me.TbPgExtras2.Controls.Add(Me.GrpBxHWParas)
        Me.TbPgExtras2.Controls.Add(Me.GrpBxPassword)
        Me.TbPgExtras2.Location = New System.Drawing.Point(4, 22)
        Me.TbPgExtras2.Name = "TbPgExtras2"
        Me.TbPgExtras2.Padding = New System.Windows.Forms.Padding(3)
        Me.TbPgExtras2.Size = New System.Drawing.Size(886, 477)
        Me.TbPgExtras2.TabIndex = 5
        Me.TbPgExtras2.Text = "Extras"
        Me.TbPgExtras2.UseVisualStyleBackColor = True
        '
        'GrpBxDevicename
        '
        Me.GrpBxDevicename.Controls.Add(Me.LblKundenName)
        Me.GrpBxDevicename.Controls.Add(Me.TxtBxKundenName)
        Me.GrpBxDevicename.Controls.Add(Me.BtnWriteKdName)
        Me.GrpBxDevicename.Controls.Add(Me.BtnReadKdName)
        Me.GrpBxDevicename.Location = New System.Drawing.Point(460, 349)
        Me.GrpBxDevicename.Name = "GrpBxDevicename"
        Me.GrpBxDevicename.Size = New System.Drawing.Size(387, 147)
        Me.GrpBxDevicename.TabIndex = 10
        Me.GrpBxDevicename.TabStop = False
        Me.GrpBxDevicename.Text = "DeviceName"
        Me.GrpBxDevicename.Visible = False
        '
        'LblKundenName
        '
        Me.LblKundenName.AutoSize = True
        Me.LblKundenName.Location = New System.Drawing.Point(9, 24)
        Me.LblKundenName.Name = "LblKundenName"
        Me.LblKundenName.Size = New System.Drawing.Size(188, 13)
        Me.LblKundenName.TabIndex = 4
        Me.LblKundenName.Text = "Gerätebezeichnung (max. 20 Zeichen)"
        '
        'TxtBxKundenName
        '
        Me.TxtBxKundenName.Location = New System.Drawing.Point(12, 49)
        Me.TxtBxKundenName.MaxLength = HMIProcAirR1in
        Me.TxtBxKundenName.Name = "TxtBxKundenName"
        Me.TxtBxKundenName.Size = New System.Drawing.Size(238, HMIProcAirR1in)
        Me.TxtBxKundenName.TabIndex = 5
        '
        'BtnWriteKdName
        '
        Me.BtnWriteKdName.Location = New System.Drawing.Point(153, 113)
        Me.BtnWriteKdName.Name = "BtnWriteKdName"
        Me.BtnWriteKdName.Size = New System.Drawing.Size(128, 22)
        Me.BtnWriteKdName.TabIndex = 3
        Me.BtnWriteKdName.Text = "Eintragen"
        Me.BtnWriteKdName.UseVisualStyleBackColor = True
        '
        'BtnReadKdName
        '
        Me.BtnReadKdName.Location = New System.Drawing.Point(8, 113)
        Me.BtnReadKdName.Name = "BtnReadKdName"
        Me.BtnReadKdName.Size = New System.Drawing.Size(128, 22)
        Me.BtnReadKdName.TabIndex = 2
        Me.BtnReadKdName.Text = "Auslesen"
        Me.BtnReadKdName.UseVisualStyleBackColor = True
        '
        'ProgBarParas
        '
        Me.ProgBarParas.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.ProgBarParas.Location = New System.Drawing.Point(3, 559)
        Me.ProgBarParas.Name = "ProgBarParas"
        Me.ProgBarParas.Size = New System.Drawing.Size(894, 10)
        Me.ProgBarParas.TabIndex = 10
        Me.ProgBarParas.Visible = False
        '
        'TC
        '
        Me.TC.Controls.Add(Me.ProcessValues)
        Me.TC.Controls.Add(Me.Parameters)
        Me.TC.Controls.Add(Me.Statistics)
        Me.TC.Controls.Add(Me.Debug)
        Me.TC.Dock = System.Windows.Forms.DockStyle.Top
        Me.TC.Location = New System.Drawing.Point(0, 0)
        Me.TC.Multiline = True
        Me.TC.Name = "TC"
        Me.TC.SelectedIndex = 0
        Me.TC.Size = New System.Drawing.Size(908, 598)
        Me.TC.TabIndex = 5
        '
        'ProcessValues
        '
        Me.ProcessValues.BackColor = System.Drawing.Color.White
        Me.ProcessValues.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.ProcessValues.Controls.Add(Me.CbBxHBStep)
        Me.ProcessValues.Controls.Add(Me.grpBxPrStatus2)
        Me.ProcessValues.Controls.Add(Me.grpBxPrStatus)
        Me.ProcessValues.Controls.Add(Me.grpBxPrIOOverview)
        Me.ProcessValues.Controls.Add(Me.btnIO_Full)
        Me.ProcessValues.Controls.Add(Me.btnIO_VISO)
        Me.ProcessValues.Controls.Add(Me.PictureBox2)
        Me.ProcessValues.Controls.Add(Me.GrpBxHB)
        Me.ProcessValues.Controls.Add(Me.GrpBxProcess)
        Me.ProcessValues.Controls.Add(Me.CbBxHBModus)
        Me.ProcessValues.Location = New System.Drawing.Point(4, 22)
        Me.ProcessValues.Name = "ProcessValues"
        Me.ProcessValues.Padding = New System.Windows.Forms.Padding(3)
        Me.ProcessValues.Size = New System.Drawing.Size(900, 572)
        Me.ProcessValues.TabIndex = 0
        Me.ProcessValues.Text = "Prozesswerte"
        '
        'CbBxHBStep
        '
        Me.CbBxHBStep.FormattingEnabled = True
        Me.CbBxHBStep.Items.AddRange(New Object() {"0 Automat in Standby fahren", "1 Automat in Betriebsstellung fahren", "2 Automat in maximale Leistung fahren", "3 Automat in minimale Leistung fahren", "4 Automateneingänge werden simuliert", "5 Automat in Gebläsevorlauf fahren", "6 Automat in 1. Flammenstabilisierung fahren", "7", "8", "9 Handbetrieb im Justiermodus Gebläse Ein", "10 Handbetrieb im Justiermodus für IC 20", "11 Maximale Leistung suchen, Messung durchführen", "12 Minimale Leistung suchen, Messung durchführen", "13 Zündleistung suchen, Messung durchführen", "14 Max. Leistung suchen, Prüfen ob Auf Position ansteht", "15 Min. Leistung suchen, Pruefen ob Zu Position ansteht", "16 Zündleistung suchen, Pruefen ob Zuend Position ansteht", "17 Maximale Leistung wird angefahren", "18 Minimale Leistung wird angefahren", "19 Zündleistung wird angefahren", "20 Maximale Leistung erreicht", "21 Minimale Leistung ist erreicht", "22 Zündleistung ist erreicht", "23 ZU und AUF Position liegen sehr nah beieinander", "24 Vorspuelen", "25 Brenner 1 BCU56x in Betrieb ohne Luftaktor", "26 Brenner 1 BCU56x in Betrieb stufig", "27 Brenner 1 BCU56x in Betrieb modulierend", "28 Brenner 1 BCU480 in Betrieb", "29 Automat in 2. Flammenstabilisierung fahren", "30 Brenner 2 in Betrieb ohne Luftaktor", "31 Brenner 2 in Betrieb stufig", "32 Brenner 2 in Betrieb modulierend", "33 Automat im Betriebsstellung Brenner 1 Klappe auf fahren", "34 Automat im Betriebsstellung Brenner 1 Großlast", "35 Automat im Betriebsstellung Brenner 1 Klappe zu fahren", "36 Automat im Betriebsstellung Brenner 2 Klappe auf fahren", "37 Automat im Betriebsstellung Brenner 2 Großlast", "38 Automat im Betriebsstellung Brenner 2 Klappe zu fahren", "255 Handbetrieb ist ausgeschaltet"})
        Me.CbBxHBStep.Location = New System.Drawing.Point(134, 513)
        Me.CbBxHBStep.Name = "CbBxHBStep"
        Me.CbBxHBStep.Size = New System.Drawing.Size(123, HMIProcAirR2in)
        Me.CbBxHBStep.TabIndex = 31
        Me.CbBxHBStep.Visible = False
        '
        'btnIO_Full
        '
        Me.btnIO_Full.Enabled = False
        Me.btnIO_Full.Location = New System.Drawing.Point(740, 593)
        Me.btnIO_Full.Name = "btnIO_Full"
        Me.btnIO_Full.Size = New System.Drawing.Size(75, 23)
        Me.btnIO_Full.TabIndex = 72
        Me.btnIO_Full.Text = "IO_Full"
        Me.btnIO_Full.UseVisualStyleBackColor = True
        Me.btnIO_Full.Visible = False
        '
        'btnIO_VISO
        '
        Me.btnIO_VISO.Location = New System.Drawing.Point(740, 549)
        Me.btnIO_VISO.Name = "btnIO_VISO"
        Me.btnIO_VISO.Size = New System.Drawing.Size(75, 23)
        Me.btnIO_VISO.TabIndex = 71
        Me.btnIO_VISO.Text = "IO_VISO"
        Me.btnIO_VISO.UseVisualStyleBackColor = True
        Me.btnIO_VISO.Visible = False
        '
        'PictureBox2
        '
        Me.PictureBox2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox2.Location = New System.Drawing.Point(6, 498)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(107, 50)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 0
        Me.PictureBox2.TabStop = False
        Me.PictureBox2.Visible = False
        '
        'GrpBxProcess
        '
        Me.GrpBxProcess.Controls.Add(Me.TxtBxCOMAccess)
        Me.GrpBxProcess.Controls.Add(Me.LblHBStep)
        Me.GrpBxProcess.Controls.Add(Me.LblHBModus)
        Me.GrpBxProcess.Controls.Add(Me.TxtBxHBModus)
        Me.GrpBxProcess.Controls.Add(Me.TxtBxHBStep)
        Me.GrpBxProcess.Controls.Add(Me.GrpBxValues)
        Me.GrpBxProcess.Controls.Add(Me.LblGeraeteStatus)
        Me.GrpBxProcess.Controls.Add(Me.LblBetriebsStatus)
        Me.GrpBxProcess.Controls.Add(Me.LblWCode)
        Me.GrpBxProcess.Controls.Add(Me.LblError)
        Me.GrpBxProcess.Controls.Add(Me.CbBxCOMAccess)
        Me.GrpBxProcess.Controls.Add(Me.GrpBxInputs)
        Me.GrpBxProcess.Controls.Add(Me.GrpBxOutputs)
        Me.GrpBxProcess.Location = New System.Drawing.Point(186, 302)
        Me.GrpBxProcess.Name = "GrpBxProcess"
        Me.GrpBxProcess.Size = New System.Drawing.Size(231, 156)
        Me.GrpBxProcess.TabIndex = 1
        Me.GrpBxProcess.TabStop = False
        Me.GrpBxProcess.Visible = False
        '
        'TxtBxCOMAccess
        '
        Me.TxtBxCOMAccess.BackColor = System.Drawing.SystemColors.Control
        Me.TxtBxCOMAccess.Location = New System.Drawing.Point(593, 466)
        Me.TxtBxCOMAccess.Name = "TxtBxCOMAccess"
        Me.TxtBxCOMAccess.ReadOnly = True
        Me.TxtBxCOMAccess.Size = New System.Drawing.Size(244, HMIProcAirR1in)
        Me.TxtBxCOMAccess.TabIndex = 34
        Me.TxtBxCOMAccess.TabStop = False
        Me.TxtBxCOMAccess.Visible = False
        '
        'LblHBStep
        '
        Me.LblHBStep.AutoSize = True
        Me.LblHBStep.Location = New System.Drawing.Point(476, 441)
        Me.LblHBStep.Name = "LblHBStep"
        Me.LblHBStep.Size = New System.Drawing.Size(101, 13)
        Me.LblHBStep.TabIndex = 30
        Me.LblHBStep.Text = "Handbetriebsschritt:"
        '
        'LblHBModus
        '
        Me.LblHBModus.AutoSize = True
        Me.LblHBModus.Location = New System.Drawing.Point(476, 414)
        Me.LblHBModus.Name = "LblHBModus"
        Me.LblHBModus.Size = New System.Drawing.Size(104, 13)
        Me.LblHBModus.TabIndex = 29
        Me.LblHBModus.Text = "Handbetriebsmodus:"
        '
        'TxtBxHBModus
        '
        Me.TxtBxHBModus.BackColor = System.Drawing.SystemColors.Control
        Me.TxtBxHBModus.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtBxHBModus.Location = New System.Drawing.Point(593, 406)
        Me.TxtBxHBModus.Name = "TxtBxHBModus"
        Me.TxtBxHBModus.ReadOnly = True
        Me.TxtBxHBModus.Size = New System.Drawing.Size(244, HMIProcAirR1in)
        Me.TxtBxHBModus.TabIndex = 28
        Me.TxtBxHBModus.TabStop = False
        '
        'TxtBxHBStep
        '
        Me.TxtBxHBStep.BackColor = System.Drawing.SystemColors.Control
        Me.TxtBxHBStep.Location = New System.Drawing.Point(593, 434)
        Me.TxtBxHBStep.Name = "TxtBxHBStep"
        Me.TxtBxHBStep.ReadOnly = True
        Me.TxtBxHBStep.Size = New System.Drawing.Size(244, HMIProcAirR1in)
        Me.TxtBxHBStep.TabIndex = 27
        Me.TxtBxHBStep.TabStop = False
        '
        'GrpBxValues
        '
        Me.GrpBxValues.Controls.Add(Me.grbBxIO_Viso)
        Me.GrpBxValues.Location = New System.Drawing.Point(6, 192)
        Me.GrpBxValues.Name = "GrpBxValues"
        Me.GrpBxValues.Size = New System.Drawing.Size(870, 208)
        Me.GrpBxValues.TabIndex = 26
        Me.GrpBxValues.TabStop = False
        '
        'grbBxIO_Viso
        '
        Me.grbBxIO_Viso.Location = New System.Drawing.Point(258, 104)
        Me.grbBxIO_Viso.Name = "grbBxIO_Viso"
        Me.grbBxIO_Viso.Size = New System.Drawing.Size(566, 477)
        Me.grbBxIO_Viso.TabIndex = 70
        Me.grbBxIO_Viso.TabStop = False
        Me.grbBxIO_Viso.Text = "GroupBox17"
        '
        'LblGeraeteStatus
        '
        Me.LblGeraeteStatus.AutoSize = True
        Me.LblGeraeteStatus.Location = New System.Drawing.Point(16, 441)
        Me.LblGeraeteStatus.Name = "LblGeraeteStatus"
        Me.LblGeraeteStatus.Size = New System.Drawing.Size(78, 13)
        Me.LblGeraeteStatus.TabIndex = 23
        Me.LblGeraeteStatus.Text = "GeraeteStatus:"
        '
        'LblBetriebsStatus
        '
        Me.LblBetriebsStatus.AutoSize = True
        Me.LblBetriebsStatus.Location = New System.Drawing.Point(16, 414)
        Me.LblBetriebsStatus.Name = "LblBetriebsStatus"
        Me.LblBetriebsStatus.Size = New System.Drawing.Size(78, 13)
        Me.LblBetriebsStatus.TabIndex = 22
        Me.LblBetriebsStatus.Text = "BetriebsStatus:"
        '
        'LblWCode
        '
        Me.LblWCode.AutoSize = True
        Me.LblWCode.Location = New System.Drawing.Point(15, 494)
        Me.LblWCode.Name = "LblWCode"
        Me.LblWCode.Size = New System.Drawing.Size(76, 13)
        Me.LblWCode.TabIndex = 4
        Me.LblWCode.Text = "Warnmeldung:"
        '
        'LblError
        '
        Me.LblError.AutoSize = True
        Me.LblError.Location = New System.Drawing.Point(15, 469)
        Me.LblError.Name = "LblError"
        Me.LblError.Size = New System.Drawing.Size(79, 13)
        Me.LblError.TabIndex = 2
        Me.LblError.Text = "Fehlermeldung:"
        '
        'CbBxCOMAccess
        '
        Me.CbBxCOMAccess.FormattingEnabled = True
        Me.CbBxCOMAccess.Items.AddRange(New Object() {"Aus", "am Gerät", "ABE", "PC-Opto", "PC-Web"})
        Me.CbBxCOMAccess.Location = New System.Drawing.Point(781, 150)
        Me.CbBxCOMAccess.Name = "CbBxCOMAccess"
        Me.CbBxCOMAccess.Size = New System.Drawing.Size(129, HMIProcAirR2in)
        Me.CbBxCOMAccess.TabIndex = 35
        Me.CbBxCOMAccess.Visible = False
        '
        'GrpBxInputs
        '
        Me.GrpBxInputs.Controls.Add(Me.ChckBxPurgeHB)
        Me.GrpBxInputs.Controls.Add(Me.ChckBxMenoxHB)
        Me.GrpBxInputs.Controls.Add(Me.ChckBxStart2HB)
        Me.GrpBxInputs.Controls.Add(Me.ChkBxMenox)
        Me.GrpBxInputs.Controls.Add(Me.ChkBxStart2)
        Me.GrpBxInputs.Controls.Add(Me.ChckBxFremdlicht2)
        Me.GrpBxInputs.Controls.Add(Me.ChckBxFlamme2)
        Me.GrpBxInputs.Controls.Add(Me.ChckBxResetHB)
        Me.GrpBxInputs.Controls.Add(Me.ChckBxVentilationHB)
        Me.GrpBxInputs.Controls.Add(Me.ChckBxStartHB)
        Me.GrpBxInputs.Controls.Add(Me.ChckBxFlamme)
        Me.GrpBxInputs.Controls.Add(Me.ChckBxFS_R_V4)
        Me.GrpBxInputs.Controls.Add(Me.ChckBxFS_R_V3)
        Me.GrpBxInputs.Controls.Add(Me.ChckBxNFS_R_Regfrei)
        Me.GrpBxInputs.Controls.Add(Me.ChckBxNFS_R_UA)
    End Sub

#End Region

End Class
