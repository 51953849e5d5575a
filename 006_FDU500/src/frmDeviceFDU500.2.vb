Imports System.Drawing
Imports System.Drawing.SystemIcons
Imports System.Drawing.Color
Imports Microsoft.Win32
Imports System.Threading.Thread
Imports System.IO.File
Imports BCLowLevelDriver
Imports PrideToInterfaces


Partial Public Class frmDeviceFDU500
    Inherits System.Windows.Forms.Form
    Implements PrideToInterfaces.iSetLanguage

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart2()
        GrpBxHistorie.Controls.Add(Me.LblError10)
        GrpBxHistorie.Controls.Add(Me.LblError9)
        GrpBxHistorie.Controls.Add(Me.TxtBxError8)
        GrpBxHistorie.Controls.Add(Me.TxtBxError7)
        GrpBxHistorie.Controls.Add(Me.LblError8)
        GrpBxHistorie.Controls.Add(Me.LblError7)
        GrpBxHistorie.Controls.Add(Me.TxtBxError6)
        GrpBxHistorie.Controls.Add(Me.TxtBxError5)
        GrpBxHistorie.Controls.Add(Me.LblError6)
        GrpBxHistorie.Controls.Add(Me.LblError5)
        GrpBxHistorie.Controls.Add(Me.TxtBxError4)
        GrpBxHistorie.Controls.Add(Me.TxtBxError3)
        GrpBxHistorie.Controls.Add(Me.LblError4)
        GrpBxHistorie.Controls.Add(Me.LblError3)
        GrpBxHistorie.Controls.Add(Me.TxtBxError2)
        GrpBxHistorie.Controls.Add(Me.TxtBxError1)
        GrpBxHistorie.Controls.Add(Me.LblError2)
        GrpBxHistorie.Controls.Add(Me.LblError1)
        GrpBxHistorie.Controls.Add(Me.LblErrorMessage)
        GrpBxHistorie.Dock = System.Windows.Forms.DockStyle.Top
        GrpBxHistorie.ForeColor = System.Drawing.SystemColors.Control
        GrpBxHistorie.Location = New System.Drawing.Point(0, 0)
        GrpBxHistorie.Name = "GrpBxHistorie"
        GrpBxHistorie.Size = New System.Drawing.Size(693, 407)
        GrpBxHistorie.TabIndex = 1
        GrpBxHistorie.TabStop = False
        '
        'GroupBox7
        '
        GroupBox7.Controls.Add(Me.LstBxErrorInputs2)
        GroupBox7.Controls.Add(Me.Label54)
        GroupBox7.Controls.Add(Me.LstBxErrorInputs1)
        GroupBox7.Controls.Add(Me.Label55)
        GroupBox7.ForeColor = System.Drawing.SystemColors.ControlText
        GroupBox7.Location = New System.Drawing.Point(483, 217)
        GroupBox7.Name = "GroupBox7"
        GroupBox7.Size = New System.Drawing.Size(205, 105)
        GroupBox7.TabIndex = 122
        GroupBox7.TabStop = False
        GroupBox7.Text = "GroupBox7"
        GroupBox7.Visible = False
        '
        'LstBxErrorInputs2
        '
        Me.LstBxErrorInputs2.BackColor = System.Drawing.SystemColors.ControlLight
        Me.LstBxErrorInputs2.FormattingEnabled = True
        Me.LstBxErrorInputs2.Location = New System.Drawing.Point(9, 78)
        Me.LstBxErrorInputs2.Name = "LstBxErrorInputs2"
        Me.LstBxErrorInputs2.Size = New System.Drawing.Size(186, 17)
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
        Me.LstBxErrorInputs1.Size = New System.Drawing.Size(186, 17)
        Me.LstBxErrorInputs1.TabIndex = 50
        Me.LstBxErrorInputs1.Visible = False
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Location = New System.Drawing.Point(6, 62)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(145, 13)
        Me.Label55.TabIndex = 48
        Me.Label55.Text = "Weitere fehlerhafte Eingänge"
        Me.Label55.Visible = False
        '
        'BtnResetHistorie
        '
        Me.BtnResetHistorie.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BtnResetHistorie.Location = New System.Drawing.Point(147, 295)
        Me.BtnResetHistorie.Name = "BtnResetHistorie"
        Me.BtnResetHistorie.Size = New System.Drawing.Size(128, RWNfsParas)
        Me.BtnResetHistorie.TabIndex = 121
        Me.BtnResetHistorie.Text = "Rücksetzen"
        Me.BtnResetHistorie.UseVisualStyleBackColor = True
        '
        'BtnReadHistorie
        '
        Me.BtnReadHistorie.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BtnReadHistorie.Location = New System.Drawing.Point(14, 295)
        Me.BtnReadHistorie.Name = "BtnReadHistorie"
        Me.BtnReadHistorie.Size = New System.Drawing.Size(128, RWNfsParas)
        Me.BtnReadHistorie.TabIndex = 120
        Me.BtnReadHistorie.Text = "Auslesen"
        Me.BtnReadHistorie.UseVisualStyleBackColor = True
        '
        'BtnDiag10
        '
        Me.BtnDiag10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BtnDiag10.Location = New System.Drawing.Point(442, 262)
        Me.BtnDiag10.Name = "BtnDiag10"
        Me.BtnDiag10.Size = New System.Drawing.Size(36, 20)
        Me.BtnDiag10.TabIndex = 119
        Me.BtnDiag10.Text = "Info"
        Me.BtnDiag10.UseVisualStyleBackColor = True
        '
        'BtnDiag9
        '
        Me.BtnDiag9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BtnDiag9.Location = New System.Drawing.Point(442, 240)
        Me.BtnDiag9.Name = "BtnDiag9"
        Me.BtnDiag9.Size = New System.Drawing.Size(36, 20)
        Me.BtnDiag9.TabIndex = 118
        Me.BtnDiag9.Text = "Info"
        Me.BtnDiag9.UseVisualStyleBackColor = True
        '
        'BtnDiag8
        '
        Me.BtnDiag8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BtnDiag8.Location = New System.Drawing.Point(442, 216)
        Me.BtnDiag8.Name = "BtnDiag8"
        Me.BtnDiag8.Size = New System.Drawing.Size(36, 20)
        Me.BtnDiag8.TabIndex = 117
        Me.BtnDiag8.Text = "Info"
        Me.BtnDiag8.UseVisualStyleBackColor = True
        '
        'BtnDiag7
        '
        Me.BtnDiag7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BtnDiag7.Location = New System.Drawing.Point(442, 192)
        Me.BtnDiag7.Name = "BtnDiag7"
        Me.BtnDiag7.Size = New System.Drawing.Size(36, 20)
        Me.BtnDiag7.TabIndex = 116
        Me.BtnDiag7.Text = "Info"
        Me.BtnDiag7.UseVisualStyleBackColor = True
        '
        'BtnDiag6
        '
        Me.BtnDiag6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BtnDiag6.Location = New System.Drawing.Point(442, 170)
        Me.BtnDiag6.Name = "BtnDiag6"
        Me.BtnDiag6.Size = New System.Drawing.Size(36, 20)
        Me.BtnDiag6.TabIndex = 115
        Me.BtnDiag6.Text = "Info"
        Me.BtnDiag6.UseVisualStyleBackColor = True
        '
        'BtnDiag5
        '
        Me.BtnDiag5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BtnDiag5.Location = New System.Drawing.Point(442, 146)
        Me.BtnDiag5.Name = "BtnDiag5"
        Me.BtnDiag5.Size = New System.Drawing.Size(36, 20)
        Me.BtnDiag5.TabIndex = 114
        Me.BtnDiag5.Text = "Info"
        Me.BtnDiag5.UseVisualStyleBackColor = True
        '
        'BtnDiag4
        '
        Me.BtnDiag4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BtnDiag4.Location = New System.Drawing.Point(442, 123)
        Me.BtnDiag4.Name = "BtnDiag4"
        Me.BtnDiag4.Size = New System.Drawing.Size(36, 20)
        Me.BtnDiag4.TabIndex = 113
        Me.BtnDiag4.Text = "Info"
        Me.BtnDiag4.UseVisualStyleBackColor = True
        '
        'BtnDiag3
        '
        Me.BtnDiag3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BtnDiag3.Location = New System.Drawing.Point(442, 99)
        Me.BtnDiag3.Name = "BtnDiag3"
        Me.BtnDiag3.Size = New System.Drawing.Size(36, 20)
        Me.BtnDiag3.TabIndex = 112
        Me.BtnDiag3.Text = "Info"
        Me.BtnDiag3.UseVisualStyleBackColor = True
        '
        'BtnDiag2
        '
        Me.BtnDiag2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BtnDiag2.Location = New System.Drawing.Point(442, 76)
        Me.BtnDiag2.Name = "BtnDiag2"
        Me.BtnDiag2.Size = New System.Drawing.Size(36, 20)
        Me.BtnDiag2.TabIndex = 111
        Me.BtnDiag2.Text = "Info"
        Me.BtnDiag2.UseVisualStyleBackColor = True
        '
        'BtnDiag1
        '
        Me.BtnDiag1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BtnDiag1.Location = New System.Drawing.Point(442, 52)
        Me.BtnDiag1.Name = "BtnDiag1"
        Me.BtnDiag1.Size = New System.Drawing.Size(36, 20)
        Me.BtnDiag1.TabIndex = 110
        Me.BtnDiag1.Text = "Info"
        Me.BtnDiag1.UseVisualStyleBackColor = True
        '
        'GrpBxDiagHist
        '
        Me.GrpBxDiagHist.Controls.Add(Me.Label34)
        Me.GrpBxDiagHist.Controls.Add(Me.Label36)
        Me.GrpBxDiagHist.Controls.Add(Me.txtBxMainVolt)
        Me.GrpBxDiagHist.Controls.Add(Me.txtBxTemperatur)
        Me.GrpBxDiagHist.Controls.Add(Me.CbBxInputCaptions)
        Me.GrpBxDiagHist.Controls.Add(Me.CbBxErrorInputs2)
        Me.GrpBxDiagHist.Controls.Add(Me.CbBxErrorInputs1)
        Me.GrpBxDiagHist.Controls.Add(Me.TxtBxDiagErrorcode2)
        Me.GrpBxDiagHist.Controls.Add(Me.Label53)
        Me.GrpBxDiagHist.Controls.Add(Me.TxtBxDiagErrorcode1)
        Me.GrpBxDiagHist.Controls.Add(Me.Label52)
        Me.GrpBxDiagHist.Controls.Add(Me.TxtBxDiagStep)
        Me.GrpBxDiagHist.Controls.Add(Me.Label51)
        Me.GrpBxDiagHist.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GrpBxDiagHist.Location = New System.Drawing.Point(483, 52)
        Me.GrpBxDiagHist.Name = "GrpBxDiagHist"
        Me.GrpBxDiagHist.Size = New System.Drawing.Size(218, 160)
        Me.GrpBxDiagHist.TabIndex = 109
        Me.GrpBxDiagHist.TabStop = False
        Me.GrpBxDiagHist.Text = "Diagnose"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label34.Location = New System.Drawing.Point(96, 120)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(76, 13)
        Me.Label34.TabIndex = 59
        Me.Label34.Text = "Netzspannung"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label36.Location = New System.Drawing.Point(96, 99)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(61, 13)
        Me.Label36.TabIndex = 58
        Me.Label36.Text = "Temperatur"
        '
        'txtBxMainVolt
        '
        Me.txtBxMainVolt.BackColor = System.Drawing.SystemColors.Control
        Me.txtBxMainVolt.Location = New System.Drawing.Point(11, 120)
        Me.txtBxMainVolt.Name = "txtBxMainVolt"
        Me.txtBxMainVolt.Size = New System.Drawing.Size(78, 20)
        Me.txtBxMainVolt.TabIndex = 57
        '
        'txtBxTemperatur
        '
        Me.txtBxTemperatur.BackColor = System.Drawing.SystemColors.Control
        Me.txtBxTemperatur.Location = New System.Drawing.Point(11, 97)
        Me.txtBxTemperatur.Name = "txtBxTemperatur"
        Me.txtBxTemperatur.Size = New System.Drawing.Size(78, 20)
        Me.txtBxTemperatur.TabIndex = 56
        '
        'CbBxInputCaptions
        '
        Me.CbBxInputCaptions.FormattingEnabled = True
        Me.CbBxInputCaptions.Items.AddRange(New Object() {"(1) Ofenstart", "(2) Gebläse", "(3) Fernentriegelung", "(4) Betrieb-Brenner", "(44) Menox", "(45) TC_POC", "(46) Sicherheitskette", "(47) DW-Luft", "(48) DW-Purge", "(49) DW-Gas Min", "(50) DW-Gas Max", "(51) Option", "(52) Rückmeldung Klappe", "(65) Option", "(66) Option", "(67) Option", "(68) Option", "Bit 2.1", "Bit 2.2", "Bit 2.3", "Bit 2.4", "Bit 2.5", "Bit 2.6", "Bit 2.7", "Bit 3.0", "Bit 3.1", "Bit 3.2", "Bit 3.3", "Bit 3.4", "Bit 3.5", "Bit 3.6", "Bit 3.7"})
        Me.CbBxInputCaptions.Location = New System.Drawing.Point(157, 64)
        Me.CbBxInputCaptions.Name = "CbBxInputCaptions"
        Me.CbBxInputCaptions.Size = New System.Drawing.Size(72, 21)
        Me.CbBxInputCaptions.TabIndex = 49
        Me.CbBxInputCaptions.Visible = False
        '
        'CbBxErrorInputs2
        '
        Me.CbBxErrorInputs2.FormattingEnabled = True
        Me.CbBxErrorInputs2.Location = New System.Drawing.Point(157, 37)
        Me.CbBxErrorInputs2.Name = "CbBxErrorInputs2"
        Me.CbBxErrorInputs2.Size = New System.Drawing.Size(61, 21)
        Me.CbBxErrorInputs2.TabIndex = 47
        Me.CbBxErrorInputs2.Visible = False
        '
        'CbBxErrorInputs1
        '
        Me.CbBxErrorInputs1.FormattingEnabled = True
        Me.CbBxErrorInputs1.Location = New System.Drawing.Point(141, 20)
        Me.CbBxErrorInputs1.Name = "CbBxErrorInputs1"
        Me.CbBxErrorInputs1.Size = New System.Drawing.Size(77, 21)
        Me.CbBxErrorInputs1.TabIndex = 45
        Me.CbBxErrorInputs1.Visible = False
        '
        'TxtBxDiagErrorcode2
        '
        Me.TxtBxDiagErrorcode2.BackColor = System.Drawing.SystemColors.Control
        Me.TxtBxDiagErrorcode2.Location = New System.Drawing.Point(11, 57)
        Me.TxtBxDiagErrorcode2.Name = "TxtBxDiagErrorcode2"
        Me.TxtBxDiagErrorcode2.Size = New System.Drawing.Size(78, 20)
        Me.TxtBxDiagErrorcode2.TabIndex = 44
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Location = New System.Drawing.Point(96, 60)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(62, 13)
        Me.Label53.TabIndex = 43
        Me.Label53.Text = "Errorcode 2"
        '
        'TxtBxDiagErrorcode1
        '
        Me.TxtBxDiagErrorcode1.BackColor = System.Drawing.SystemColors.Control
        Me.TxtBxDiagErrorcode1.Location = New System.Drawing.Point(11, 33)
        Me.TxtBxDiagErrorcode1.Name = "TxtBxDiagErrorcode1"
        Me.TxtBxDiagErrorcode1.Size = New System.Drawing.Size(78, 20)
        Me.TxtBxDiagErrorcode1.TabIndex = 42
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Location = New System.Drawing.Point(96, 36)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(62, 13)
        Me.Label52.TabIndex = 41
        Me.Label52.Text = "Errorcode 1"
        '
        'TxtBxDiagStep
        '
        Me.TxtBxDiagStep.BackColor = System.Drawing.SystemColors.Control
        Me.TxtBxDiagStep.Location = New System.Drawing.Point(11, 20)
        Me.TxtBxDiagStep.Name = "TxtBxDiagStep"
        Me.TxtBxDiagStep.Size = New System.Drawing.Size(78, 20)
        Me.TxtBxDiagStep.TabIndex = 40
        Me.TxtBxDiagStep.Visible = False
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Location = New System.Drawing.Point(96, RWNfsParas)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(29, 13)
        Me.Label51.TabIndex = 0
        Me.Label51.Text = "Step"
        Me.Label51.Visible = False
        '
        'LblAktuell
        '
        Me.LblAktuell.AutoSize = True
        Me.LblAktuell.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblAktuell.Location = New System.Drawing.Point(301, 29)
        Me.LblAktuell.Name = "LblAktuell"
        Me.LblAktuell.Size = New System.Drawing.Size(42, 13)
        Me.LblAktuell.TabIndex = 108
        Me.LblAktuell.Text = "Aktuell:"
        '
        'TxtBxHistAktBetriebstd
        '
        Me.TxtBxHistAktBetriebstd.BackColor = System.Drawing.SystemColors.Control
        Me.TxtBxHistAktBetriebstd.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TxtBxHistAktBetriebstd.Location = New System.Drawing.Point(356, 25)
        Me.TxtBxHistAktBetriebstd.Name = "TxtBxHistAktBetriebstd"
        Me.TxtBxHistAktBetriebstd.ReadOnly = True
        Me.TxtBxHistAktBetriebstd.Size = New System.Drawing.Size(78, 20)
        Me.TxtBxHistAktBetriebstd.TabIndex = 107
        Me.TxtBxHistAktBetriebstd.TabStop = False
        '
        'TxtBxErrorHour2
        '
        Me.TxtBxErrorHour2.BackColor = System.Drawing.SystemColors.Control
        Me.TxtBxErrorHour2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TxtBxErrorHour2.Location = New System.Drawing.Point(356, 76)
        Me.TxtBxErrorHour2.Name = "TxtBxErrorHour2"
        Me.TxtBxErrorHour2.ReadOnly = True
        Me.TxtBxErrorHour2.Size = New System.Drawing.Size(78, 20)
        Me.TxtBxErrorHour2.TabIndex = 106
        Me.TxtBxErrorHour2.TabStop = False
        '
        'TxtBxErrorHour3
        '
        Me.TxtBxErrorHour3.BackColor = System.Drawing.SystemColors.Control
        Me.TxtBxErrorHour3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TxtBxErrorHour3.Location = New System.Drawing.Point(356, 99)
        Me.TxtBxErrorHour3.Name = "TxtBxErrorHour3"
        Me.TxtBxErrorHour3.ReadOnly = True
        Me.TxtBxErrorHour3.Size = New System.Drawing.Size(78, 20)
        Me.TxtBxErrorHour3.TabIndex = 105
        Me.TxtBxErrorHour3.TabStop = False
        '
        'TxtBxErrorHour4
        '
        Me.TxtBxErrorHour4.BackColor = System.Drawing.SystemColors.Control
        Me.TxtBxErrorHour4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TxtBxErrorHour4.Location = New System.Drawing.Point(356, 123)
        Me.TxtBxErrorHour4.Name = "TxtBxErrorHour4"
        Me.TxtBxErrorHour4.ReadOnly = True
        Me.TxtBxErrorHour4.Size = New System.Drawing.Size(78, 20)
        Me.TxtBxErrorHour4.TabIndex = 104
        Me.TxtBxErrorHour4.TabStop = False
        '
        'TxtBxErrorHour5
        '
        Me.TxtBxErrorHour5.BackColor = System.Drawing.SystemColors.Control
        Me.TxtBxErrorHour5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TxtBxErrorHour5.Location = New System.Drawing.Point(356, 145)
        Me.TxtBxErrorHour5.Name = "TxtBxErrorHour5"
        Me.TxtBxErrorHour5.ReadOnly = True
        Me.TxtBxErrorHour5.Size = New System.Drawing.Size(78, 20)
        Me.TxtBxErrorHour5.TabIndex = 103
        Me.TxtBxErrorHour5.TabStop = False
        '
        'TxtBxErrorHour6
        '
        Me.TxtBxErrorHour6.BackColor = System.Drawing.SystemColors.Control
        Me.TxtBxErrorHour6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TxtBxErrorHour6.Location = New System.Drawing.Point(356, 169)
        Me.TxtBxErrorHour6.Name = "TxtBxErrorHour6"
        Me.TxtBxErrorHour6.ReadOnly = True
        Me.TxtBxErrorHour6.Size = New System.Drawing.Size(78, 20)
        Me.TxtBxErrorHour6.TabIndex = 102
        Me.TxtBxErrorHour6.TabStop = False
        '
        'TxtBxErrorHour7
        '
        Me.TxtBxErrorHour7.BackColor = System.Drawing.SystemColors.Control
        Me.TxtBxErrorHour7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TxtBxErrorHour7.Location = New System.Drawing.Point(356, 192)
        Me.TxtBxErrorHour7.Name = "TxtBxErrorHour7"
        Me.TxtBxErrorHour7.ReadOnly = True
        Me.TxtBxErrorHour7.Size = New System.Drawing.Size(78, 20)
        Me.TxtBxErrorHour7.TabIndex = 101
        Me.TxtBxErrorHour7.TabStop = False
        '
        'TxtBxErrorHour8
        '
        Me.TxtBxErrorHour8.BackColor = System.Drawing.SystemColors.Control
        Me.TxtBxErrorHour8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TxtBxErrorHour8.Location = New System.Drawing.Point(356, 216)
        Me.TxtBxErrorHour8.Name = "TxtBxErrorHour8"
        Me.TxtBxErrorHour8.ReadOnly = True
        Me.TxtBxErrorHour8.Size = New System.Drawing.Size(78, 20)
        Me.TxtBxErrorHour8.TabIndex = 100
        Me.TxtBxErrorHour8.TabStop = False
        '
        'TxtBxErrorHour9
        '
        Me.TxtBxErrorHour9.BackColor = System.Drawing.SystemColors.Control
        Me.TxtBxErrorHour9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TxtBxErrorHour9.Location = New System.Drawing.Point(356, 239)
        Me.TxtBxErrorHour9.Name = "TxtBxErrorHour9"
        Me.TxtBxErrorHour9.ReadOnly = True
        Me.TxtBxErrorHour9.Size = New System.Drawing.Size(78, 20)
        Me.TxtBxErrorHour9.TabIndex = 99
        Me.TxtBxErrorHour9.TabStop = False
        '
        'TxtBxErrorHour10
        '
        Me.TxtBxErrorHour10.BackColor = System.Drawing.SystemColors.Control
        Me.TxtBxErrorHour10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TxtBxErrorHour10.Location = New System.Drawing.Point(356, 262)
        Me.TxtBxErrorHour10.Name = "TxtBxErrorHour10"
        Me.TxtBxErrorHour10.ReadOnly = True
        Me.TxtBxErrorHour10.Size = New System.Drawing.Size(78, 20)
        Me.TxtBxErrorHour10.TabIndex = 98
        Me.TxtBxErrorHour10.TabStop = False
        '
        'TxtBxErrorHour1
        '
        Me.TxtBxErrorHour1.BackColor = System.Drawing.SystemColors.Control
        Me.TxtBxErrorHour1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TxtBxErrorHour1.Location = New System.Drawing.Point(356, 52)
        Me.TxtBxErrorHour1.Name = "TxtBxErrorHour1"
        Me.TxtBxErrorHour1.ReadOnly = True
        Me.TxtBxErrorHour1.Size = New System.Drawing.Size(78, 20)
        Me.TxtBxErrorHour1.TabIndex = 97
        Me.TxtBxErrorHour1.TabStop = False
        '
        'LblBetriebsstd
        '
        Me.LblBetriebsstd.AutoSize = True
        Me.LblBetriebsstd.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblBetriebsstd.Location = New System.Drawing.Point(353, 9)
        Me.LblBetriebsstd.Name = "LblBetriebsstd"
        Me.LblBetriebsstd.Size = New System.Drawing.Size(77, 13)
        Me.LblBetriebsstd.TabIndex = 96
        Me.LblBetriebsstd.Text = "Betriebsstunde"
        '
        'TxtBxError10
        '
        Me.TxtBxError10.BackColor = System.Drawing.SystemColors.Control
        Me.TxtBxError10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TxtBxError10.Location = New System.Drawing.Point(14, 262)
        Me.TxtBxError10.Name = "TxtBxError10"
        Me.TxtBxError10.ReadOnly = True
        Me.TxtBxError10.Size = New System.Drawing.Size(329, 20)
        Me.TxtBxError10.TabIndex = 95
        Me.TxtBxError10.TabStop = False
        '
        'TxtBxError9
        '
        Me.TxtBxError9.BackColor = System.Drawing.SystemColors.Control
        Me.TxtBxError9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TxtBxError9.Location = New System.Drawing.Point(14, 239)
        Me.TxtBxError9.Name = "TxtBxError9"
        Me.TxtBxError9.ReadOnly = True
        Me.TxtBxError9.Size = New System.Drawing.Size(329, 20)
        Me.TxtBxError9.TabIndex = 94
        Me.TxtBxError9.TabStop = False
        '
        'LblError10
        '
        Me.LblError10.AutoSize = True
        Me.LblError10.Location = New System.Drawing.Point(-64, 299)
        Me.LblError10.Name = "LblError10"
        Me.LblError10.Size = New System.Drawing.Size(RWNfsParas, 13)
        Me.LblError10.TabIndex = 93
        Me.LblError10.Text = "10:"
        '
        'LblError9
        '
        Me.LblError9.AutoSize = True
        Me.LblError9.Location = New System.Drawing.Point(-64, 276)
        Me.LblError9.Name = "LblError9"
        Me.LblError9.Size = New System.Drawing.Size(16, 13)
        Me.LblError9.TabIndex = 92
        Me.LblError9.Text = "9:"
        '
        'TxtBxError8
        '
        Me.TxtBxError8.BackColor = System.Drawing.SystemColors.Control
        Me.TxtBxError8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TxtBxError8.Location = New System.Drawing.Point(14, 216)
        Me.TxtBxError8.Name = "TxtBxError8"
        Me.TxtBxError8.ReadOnly = True
        Me.TxtBxError8.Size = New System.Drawing.Size(329, 20)
        Me.TxtBxError8.TabIndex = 91
        Me.TxtBxError8.TabStop = False
        '
        'TxtBxError7
        '
        Me.TxtBxError7.BackColor = System.Drawing.SystemColors.Control
        Me.TxtBxError7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TxtBxError7.Location = New System.Drawing.Point(14, 192)
        Me.TxtBxError7.Name = "TxtBxError7"
        Me.TxtBxError7.ReadOnly = True
        Me.TxtBxError7.Size = New System.Drawing.Size(329, 20)
        Me.TxtBxError7.TabIndex = 90
        Me.TxtBxError7.TabStop = False
        '
        'LblError8
        '
        Me.LblError8.AutoSize = True
        Me.LblError8.Location = New System.Drawing.Point(-64, 253)
        Me.LblError8.Name = "LblError8"
        Me.LblError8.Size = New System.Drawing.Size(16, 13)
        Me.LblError8.TabIndex = 89
        Me.LblError8.Text = "8:"
        '
        'LblError7
        '
        Me.LblError7.AutoSize = True
        Me.LblError7.Location = New System.Drawing.Point(-64, 230)
        Me.LblError7.Name = "LblError7"
        Me.LblError7.Size = New System.Drawing.Size(16, 13)
        Me.LblError7.TabIndex = 88
        Me.LblError7.Text = "7:"
        '
        'TxtBxError6
        '
        Me.TxtBxError6.BackColor = System.Drawing.SystemColors.Control
        Me.TxtBxError6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TxtBxError6.Location = New System.Drawing.Point(14, 169)
        Me.TxtBxError6.Name = "TxtBxError6"
        Me.TxtBxError6.ReadOnly = True
        Me.TxtBxError6.Size = New System.Drawing.Size(329, 20)
        Me.TxtBxError6.TabIndex = 87
        Me.TxtBxError6.TabStop = False
        '
        'TxtBxError5
        '
        Me.TxtBxError5.BackColor = System.Drawing.SystemColors.Control
        Me.TxtBxError5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TxtBxError5.Location = New System.Drawing.Point(14, 145)
        Me.TxtBxError5.Name = "TxtBxError5"
        Me.TxtBxError5.ReadOnly = True
        Me.TxtBxError5.Size = New System.Drawing.Size(329, 20)
        Me.TxtBxError5.TabIndex = 86
        Me.TxtBxError5.TabStop = False
        '
        'LblError6
        '
        Me.LblError6.AutoSize = True
        Me.LblError6.Location = New System.Drawing.Point(-64, 206)
        Me.LblError6.Name = "LblError6"
        Me.LblError6.Size = New System.Drawing.Size(16, 13)
        Me.LblError6.TabIndex = 85
        Me.LblError6.Text = "6:"
        '
        'LblError5
        '
        Me.LblError5.AutoSize = True
        Me.LblError5.Location = New System.Drawing.Point(-64, 182)
        Me.LblError5.Name = "LblError5"
        Me.LblError5.Size = New System.Drawing.Size(16, 13)
        Me.LblError5.TabIndex = 84
        Me.LblError5.Text = "5:"
        '
        'TxtBxError4
        '
        Me.TxtBxError4.BackColor = System.Drawing.SystemColors.Control
        Me.TxtBxError4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TxtBxError4.Location = New System.Drawing.Point(14, 123)
        Me.TxtBxError4.Name = "TxtBxError4"
        Me.TxtBxError4.ReadOnly = True
        Me.TxtBxError4.Size = New System.Drawing.Size(329, 20)
        Me.TxtBxError4.TabIndex = 83
        Me.TxtBxError4.TabStop = False
        '
        'TxtBxError3
        '
        Me.TxtBxError3.BackColor = System.Drawing.SystemColors.Control
        Me.TxtBxError3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TxtBxError3.Location = New System.Drawing.Point(14, 99)
        Me.TxtBxError3.Name = "TxtBxError3"
        Me.TxtBxError3.ReadOnly = True
        Me.TxtBxError3.Size = New System.Drawing.Size(329, 20)
        Me.TxtBxError3.TabIndex = 82
        Me.TxtBxError3.TabStop = False
        '
        'LblError4
        '
        Me.LblError4.AutoSize = True
        Me.LblError4.Location = New System.Drawing.Point(-64, 159)
        Me.LblError4.Name = "LblError4"
        Me.LblError4.Size = New System.Drawing.Size(16, 13)
        Me.LblError4.TabIndex = 81
        Me.LblError4.Text = "4:"
        '
        'LblError3
        '
        Me.LblError3.AutoSize = True
        Me.LblError3.Location = New System.Drawing.Point(-64, 136)
        Me.LblError3.Name = "LblError3"
        Me.LblError3.Size = New System.Drawing.Size(16, 13)
        Me.LblError3.TabIndex = 80
        Me.LblError3.Text = "3:"
        '
        'TxtBxError2
        '
        Me.TxtBxError2.BackColor = System.Drawing.SystemColors.Control
        Me.TxtBxError2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TxtBxError2.Location = New System.Drawing.Point(14, 76)
        Me.TxtBxError2.Name = "TxtBxError2"
        Me.TxtBxError2.ReadOnly = True
        Me.TxtBxError2.Size = New System.Drawing.Size(329, 20)
        Me.TxtBxError2.TabIndex = 79
        Me.TxtBxError2.TabStop = False
        '
        'TxtBxError1
        '
        Me.TxtBxError1.BackColor = System.Drawing.SystemColors.Control
        Me.TxtBxError1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TxtBxError1.Location = New System.Drawing.Point(14, 52)
        Me.TxtBxError1.Name = "TxtBxError1"
        Me.TxtBxError1.ReadOnly = True
        Me.TxtBxError1.Size = New System.Drawing.Size(329, 20)
        Me.TxtBxError1.TabIndex = 78
        Me.TxtBxError1.TabStop = False
        '
        'LblError2
        '
        Me.LblError2.AutoSize = True
        Me.LblError2.Location = New System.Drawing.Point(-64, 112)
        Me.LblError2.Name = "LblError2"
        Me.LblError2.Size = New System.Drawing.Size(16, 13)
        Me.LblError2.TabIndex = 77
        Me.LblError2.Text = "2:"
        '
        'LblError1
        '
        Me.LblError1.AutoSize = True
        Me.LblError1.Location = New System.Drawing.Point(-64, 89)
        Me.LblError1.Name = "LblError1"
        Me.LblError1.Size = New System.Drawing.Size(39, 13)
        Me.LblError1.TabIndex = 76
        Me.LblError1.Text = "Letzte:"
        '
        'LblErrorMessage
        '
        Me.LblErrorMessage.AutoSize = True
        Me.LblErrorMessage.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblErrorMessage.Location = New System.Drawing.Point(11, 9)
        Me.LblErrorMessage.Name = "LblErrorMessage"
        Me.LblErrorMessage.Size = New System.Drawing.Size(66, 13)
        Me.LblErrorMessage.TabIndex = 75
        Me.LblErrorMessage.Text = "Störmeldung"
        '
        'Parameters
        '
        Me.Parameters.Controls.Add(Me.btnImport)
        Me.Parameters.Controls.Add(Me.ProgBarCheckSum)
        Me.Parameters.Controls.Add(Me.TC_Parameter)
        Me.Parameters.Controls.Add(Me.ProgBarParas)
        Me.Parameters.Controls.Add(Me.GrpBxParasFile)
        Me.Parameters.Controls.Add(Me.GrpBxParaTool)
        Me.Parameters.Controls.Add(Me.GrpBxParasDev)
        Me.Parameters.Location = New System.Drawing.Point(4, RWNfsParas)
        Me.Parameters.Name = "Parameters"
        Me.Parameters.Padding = New System.Windows.Forms.Padding(3)
        Me.Parameters.Size = New System.Drawing.Size(701, 403)
        Me.Parameters.TabIndex = 1
        Me.Parameters.Text = "Parameter"
        Me.Parameters.UseVisualStyleBackColor = True
        '
        'btnImport
        '
        Me.btnImport.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.btnImport.Location = New System.Drawing.Point(645, 287)
        Me.btnImport.Name = "btnImport"
        Me.btnImport.Size = New System.Drawing.Size(113, 25)
        Me.btnImport.TabIndex = 16
        Me.btnImport.Text = "Import"
        Me.btnImport.UseVisualStyleBackColor = True
        Me.btnImport.Visible = False
        '
        'ProgBarCheckSum
        '
        Me.ProgBarCheckSum.Location = New System.Drawing.Point(2, 347)
        Me.ProgBarCheckSum.Margin = New System.Windows.Forms.Padding(2)
        Me.ProgBarCheckSum.Name = "ProgBarCheckSum"
        Me.ProgBarCheckSum.Size = New System.Drawing.Size(696, 15)
        Me.ProgBarCheckSum.TabIndex = 18
        Me.ProgBarCheckSum.Visible = False
        '
        'TC_Parameter
        '
        Me.TC_Parameter.Controls.Add(Me.TbPgPara_Application)
        Me.TC_Parameter.Controls.Add(Me.TbPgPara_interface)
        Me.TC_Parameter.Controls.Add(Me.TbPgPara_Comm)
        Me.TC_Parameter.Controls.Add(Me.TbPgPara_Feature)
        Me.TC_Parameter.Controls.Add(Me.TbPgExtras2)
        Me.TC_Parameter.Dock = System.Windows.Forms.DockStyle.Top
        Me.TC_Parameter.Location = New System.Drawing.Point(3, 3)
        Me.TC_Parameter.Name = "TC_Parameter"
        Me.TC_Parameter.SelectedIndex = 0
        Me.TC_Parameter.Size = New System.Drawing.Size(695, 282)
        Me.TC_Parameter.TabIndex = 17
        '
        'TbPgPara_Application
        '
        Me.TbPgPara_Application.Controls.Add(Me.GroupBox12)
        Me.TbPgPara_Application.Location = New System.Drawing.Point(4, RWNfsParas)
        Me.TbPgPara_Application.Name = "TbPgPara_Application"
        Me.TbPgPara_Application.Padding = New System.Windows.Forms.Padding(3)
        Me.TbPgPara_Application.Size = New System.Drawing.Size(687, 256)
        Me.TbPgPara_Application.TabIndex = 0
        Me.TbPgPara_Application.Text = "Applikations Parameter"
        Me.TbPgPara_Application.UseVisualStyleBackColor = True
        '
        'GroupBox12
        '
        Me.GroupBox12.BackColor = System.Drawing.Color.White
        Me.GroupBox12.BorderColor = System.Drawing.SystemColors.Control
        Me.GroupBox12.Controls.Add(Me.CbBxA018)
        Me.GroupBox12.Controls.Add(Me.LblA018)
        Me.GroupBox12.Controls.Add(Me.lblA018b)
        Me.GroupBox12.Controls.Add(Me.LblA001)
        Me.GroupBox12.Controls.Add(Me.txtBxA001)
        Me.GroupBox12.Controls.Add(Me.lblA001b)
        Me.GroupBox12.ForeColor = System.Drawing.SystemColors.Control
        Me.GroupBox12.Location = New System.Drawing.Point(5, 25)
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.Size = New System.Drawing.Size(447, 100)
        Me.GroupBox12.TabIndex = 2
        Me.GroupBox12.TabStop = False
        Me.GroupBox12.Text = "Flammenüberwachung"
        '
        'CbBxA018
        '
        Me.CbBxA018.FormattingEnabled = True
        Me.CbBxA018.Items.AddRange(New Object() {"(1) 0.7", "(2) 1.7", "(3) 2.7", "(4) 3.7" + ChrW(9)})
        Me.CbBxA018.Location = New System.Drawing.Point(55, 17)
        Me.CbBxA018.Name = "CbBxA018"
        Me.CbBxA018.Size = New System.Drawing.Size(183, 21)
        Me.CbBxA018.TabIndex = 92
        '
        'LblA018
        '
        Me.LblA018.AutoSize = True
        Me.LblA018.BackColor = System.Drawing.Color.White
        Me.LblA018.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblA018.Location = New System.Drawing.Point(11, RWFeatureParas)
        Me.LblA018.Name = "LblA018"
        Me.LblA018.Size = New System.Drawing.Size(32, 13)
        Me.LblA018.TabIndex = 91
        Me.LblA018.Text = "A018"
        '
        'lblA018b
        '
        Me.lblA018b.AutoSize = True
        Me.lblA018b.BackColor = System.Drawing.Color.White
        Me.lblA018b.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblA018b.Location = New System.Drawing.Point(253, 20)
        Me.lblA018b.Name = "lblA018b"
        Me.lblA018b.Size = New System.Drawing.Size(48, 13)
        Me.lblA018b.TabIndex = 90
        Me.lblA018b.Text = "[s] FFDT"
        '
        'LblA001
        '
        Me.LblA001.AutoSize = True
        Me.LblA001.BackColor = System.Drawing.Color.White
        Me.LblA001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblA001.Location = New System.Drawing.Point(11, 53)
        Me.LblA001.Name = "LblA001"
        Me.LblA001.Size = New System.Drawing.Size(32, 13)
        Me.LblA001.TabIndex = 81
        Me.LblA001.Text = "A001"
        '
        'txtBxA001
        '
        Me.txtBxA001.Location = New System.Drawing.Point(55, 53)
        Me.txtBxA001.MaxLength = 2
        Me.txtBxA001.Name = "txtBxA001"
        Me.txtBxA001.Size = New System.Drawing.Size(183, 20)
        Me.txtBxA001.TabIndex = 1
        '
        'lblA001b
        '
        Me.lblA001b.AutoSize = True
        Me.lblA001b.BackColor = System.Drawing.Color.White
        Me.lblA001b.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblA001b.Location = New System.Drawing.Point(253, 53)
        Me.lblA001b.Name = "lblA001b"
        Me.lblA001b.Size = New System.Drawing.Size(105, 13)
        Me.lblA001b.TabIndex = 27
        Me.lblA001b.Text = "µA Abschaltschwelle"
        '
        'TbPgPara_interface
        '
        Me.TbPgPara_interface.Controls.Add(Me.GrpBxParaIODiv)
        Me.TbPgPara_interface.Location = New System.Drawing.Point(4, RWNfsParas)
        Me.TbPgPara_interface.Name = "TbPgPara_interface"
        Me.TbPgPara_interface.Padding = New System.Windows.Forms.Padding(3)
        Me.TbPgPara_interface.Size = New System.Drawing.Size(687, 256)
        Me.TbPgPara_interface.TabIndex = 1
        Me.TbPgPara_interface.Text = "Schnittstellen Parameter"
        Me.TbPgPara_interface.UseVisualStyleBackColor = True
        '
        'GrpBxParaIODiv
        '
        Me.GrpBxParaIODiv.BackColor = System.Drawing.Color.White
        Me.GrpBxParaIODiv.BorderColor = System.Drawing.SystemColors.Control
        Me.GrpBxParaIODiv.Controls.Add(Me.cbbxI058)
        Me.GrpBxParaIODiv.Controls.Add(Me.lblI090b)
        Me.GrpBxParaIODiv.Controls.Add(Me.LblI058)
        Me.GrpBxParaIODiv.Controls.Add(Me.lblI004)
        Me.GrpBxParaIODiv.Controls.Add(Me.lblI004b)
        Me.GrpBxParaIODiv.Controls.Add(Me.CbBxParaIOI004)
        Me.GrpBxParaIODiv.ForeColor = System.Drawing.SystemColors.Control
        Me.GrpBxParaIODiv.Location = New System.Drawing.Point(11, 24)
        Me.GrpBxParaIODiv.Name = "GrpBxParaIODiv"
        Me.GrpBxParaIODiv.Size = New System.Drawing.Size(436, 113)
        Me.GrpBxParaIODiv.TabIndex = 2
        Me.GrpBxParaIODiv.TabStop = False
        Me.GrpBxParaIODiv.Text = "Diverse"
        '
        'cbbxI058
        '
        Me.cbbxI058.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbbxI058.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cbbxI058.FormattingEnabled = True
        Me.cbbxI058.Items.AddRange(New Object() {"(9) N.O", "(10) N.C "})
        Me.cbbxI058.Location = New System.Drawing.Point(41, 47)
        Me.cbbxI058.Name = "cbbxI058"
        Me.cbbxI058.Size = New System.Drawing.Size(177, 21)
        Me.cbbxI058.TabIndex = 105
        '
        'lblI090b
        '
        Me.lblI090b.AutoSize = True
        Me.lblI090b.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblI090b.Location = New System.Drawing.Point(224, 47)
        Me.lblI090b.Name = "lblI090b"
        Me.lblI090b.Size = New System.Drawing.Size(118, 13)
        Me.lblI090b.TabIndex = 106
        Me.lblI090b.Text = "Kontakt Mode 2. Relais"
        '
        'LblI058
        '
        Me.LblI058.AutoSize = True
        Me.LblI058.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblI058.Location = New System.Drawing.Point(7, 51)
        Me.LblI058.Name = "LblI058"
        Me.LblI058.Size = New System.Drawing.Size(28, 13)
        Me.LblI058.TabIndex = 107
        Me.LblI058.Text = "I058"
        '
        'lblI004
        '
        Me.lblI004.AutoSize = True
        Me.lblI004.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblI004.Location = New System.Drawing.Point(7, 21)
        Me.lblI004.Name = "lblI004"
        Me.lblI004.Size = New System.Drawing.Size(28, 13)
        Me.lblI004.TabIndex = 75
        Me.lblI004.Text = "I004"
        '
        'lblI004b
        '
        Me.lblI004b.AutoSize = True
        Me.lblI004b.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblI004b.Location = New System.Drawing.Point(224, 21)
        Me.lblI004b.Name = "lblI004b"
        Me.lblI004b.Size = New System.Drawing.Size(114, 13)
        Me.lblI004b.TabIndex = 42
        Me.lblI004b.Text = "Flammenüberwachung"
        '
        'CbBxParaIOI004
        '
        Me.CbBxParaIOI004.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbBxParaIOI004.FormattingEnabled = True
        Me.CbBxParaIOI004.Items.AddRange(New Object() {"0:(0) Ionisation", "1:(1) UVS", "2:(3) UVC", "9:(2) C7xxx"})
        Me.CbBxParaIOI004.Location = New System.Drawing.Point(41, 19)
        Me.CbBxParaIOI004.Name = "CbBxParaIOI004"
        Me.CbBxParaIOI004.Size = New System.Drawing.Size(177, 21)
        Me.CbBxParaIOI004.TabIndex = 39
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
        Me.TbPgPara_Comm.Location = New System.Drawing.Point(4, RWNfsParas)
        Me.TbPgPara_Comm.Name = "TbPgPara_Comm"
        Me.TbPgPara_Comm.Padding = New System.Windows.Forms.Padding(3)
        Me.TbPgPara_Comm.Size = New System.Drawing.Size(687, 256)
        Me.TbPgPara_Comm.TabIndex = 2
        Me.TbPgPara_Comm.Text = "Kommunikationsparameter"
        Me.TbPgPara_Comm.UseVisualStyleBackColor = True
        '
        'grpBxCommunication
        '
        Me.grpBxCommunication.BackColor = System.Drawing.Color.White
        Me.grpBxCommunication.BorderColor = System.Drawing.SystemColors.Control
        Me.grpBxCommunication.Controls.Add(Me.cbbxA080)
        Me.grpBxCommunication.Controls.Add(Me.lblA080b)
        Me.grpBxCommunication.Controls.Add(Me.lblA075b)
        Me.grpBxCommunication.Controls.Add(Me.cbbxA075)
        Me.grpBxCommunication.Controls.Add(Me.LblA080)
        Me.grpBxCommunication.Controls.Add(Me.lblA075)
        Me.grpBxCommunication.ForeColor = System.Drawing.SystemColors.Control
        Me.grpBxCommunication.Location = New System.Drawing.Point(8, 5)
        Me.grpBxCommunication.Name = "grpBxCommunication"
        Me.grpBxCommunication.Size = New System.Drawing.Size(396, 104)
        Me.grpBxCommunication.TabIndex = 115
        Me.grpBxCommunication.TabStop = False
        Me.grpBxCommunication.Text = "Konfiguration"
        '
        'cbbxA080
        '
        Me.cbbxA080.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbbxA080.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cbbxA080.FormattingEnabled = True
        Me.cbbxA080.Items.AddRange(New Object() {"(0) Aus (BC-Soft möglich)", "(1) Mit Adressprüfung", "(2) Ohne Adressprüfung"})
        Me.cbbxA080.Location = New System.Drawing.Point(43, 21)
        Me.cbbxA080.Name = "cbbxA080"
        Me.cbbxA080.Size = New System.Drawing.Size(172, 21)
        Me.cbbxA080.TabIndex = 96
        '
        'lblA080b
        '
        Me.lblA080b.AutoSize = True
        Me.lblA080b.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblA080b.Location = New System.Drawing.Point(219, RWFeatureParas)
        Me.lblA080b.Name = "lblA080b"
        Me.lblA080b.Size = New System.Drawing.Size(115, 13)
        Me.lblA080b.TabIndex = 99
        Me.lblA080b.Text = "Feldbuskommunikation"
        '
        'lblA075b
        '
        Me.lblA075b.AutoSize = True
        Me.lblA075b.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblA075b.Location = New System.Drawing.Point(219, 76)
        Me.lblA075b.Name = "lblA075b"
        Me.lblA075b.Size = New System.Drawing.Size(126, 13)
        Me.lblA075b.TabIndex = 98
        Me.lblA075b.Text = "Leistungssteuerung (Bus)"
        Me.lblA075b.Visible = False
        '
        'cbbxA075
        '
        Me.cbbxA075.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbbxA075.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cbbxA075.FormattingEnabled = True
        Me.cbbxA075.Items.AddRange(New Object() {"(0) Aus", "(1) MAX bis MIN", "(2) MAX bis KLEINLAST", "(3) MAX bis ZÜND", "(4) MAX bis MIN, reduz. Vorspülmenge", "(5) MAX bis ZÜND, reduz. Vorspülmenge"})
        Me.cbbxA075.Location = New System.Drawing.Point(43, 76)
        Me.cbbxA075.Name = "cbbxA075"
        Me.cbbxA075.Size = New System.Drawing.Size(172, 21)
        Me.cbbxA075.TabIndex = 97
        Me.cbbxA075.Visible = False
        '
        'LblA080
        '
        Me.LblA080.AutoSize = True
        Me.LblA080.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblA080.Location = New System.Drawing.Point(5, 25)
        Me.LblA080.Name = "LblA080"
        Me.LblA080.Size = New System.Drawing.Size(32, 13)
        Me.LblA080.TabIndex = 100
        Me.LblA080.Text = "A080"
        '
        'lblA075
        '
        Me.lblA075.AutoSize = True
        Me.lblA075.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblA075.Location = New System.Drawing.Point(5, 77)
        Me.lblA075.Name = "lblA075"
        Me.lblA075.Size = New System.Drawing.Size(32, 13)
        Me.lblA075.TabIndex = 101
        Me.lblA075.Text = "A075"
        Me.lblA075.Visible = False
        '
        'btnWritePassphrase
        '
        Me.btnWritePassphrase.Enabled = False
        Me.btnWritePassphrase.Location = New System.Drawing.Point(584, 367)
        Me.btnWritePassphrase.Name = "btnWritePassphrase"
        Me.btnWritePassphrase.Size = New System.Drawing.Size(113, 25)
        Me.btnWritePassphrase.TabIndex = 11
        Me.btnWritePassphrase.Text = "Eintragen"
        Me.btnWritePassphrase.UseVisualStyleBackColor = True
        Me.btnWritePassphrase.Visible = False
        '
        'lblWritePassphrase
        '
        Me.lblWritePassphrase.AutoSize = True
        Me.lblWritePassphrase.Location = New System.Drawing.Point(53, 353)
        Me.lblWritePassphrase.Name = "lblWritePassphrase"
        Me.lblWritePassphrase.Size = New System.Drawing.Size(62, 13)
        Me.lblWritePassphrase.TabIndex = 114
        Me.lblWritePassphrase.Text = "Passphrase"
        Me.lblWritePassphrase.Visible = False
        '
        'txtBxPassphrase
        '
        Me.txtBxPassphrase.Location = New System.Drawing.Point(56, 369)
        Me.txtBxPassphrase.MaxLength = 20
        Me.txtBxPassphrase.Name = "txtBxPassphrase"
        Me.txtBxPassphrase.Size = New System.Drawing.Size(521, 20)
        Me.txtBxPassphrase.TabIndex = 113
        Me.txtBxPassphrase.Visible = False
        '
        'txtBxParaComGA
        '
        Me.txtBxParaComGA.Location = New System.Drawing.Point(113, 195)
        Me.txtBxParaComGA.Name = "txtBxParaComGA"
        Me.txtBxParaComGA.Size = New System.Drawing.Size(189, 20)
        Me.txtBxParaComGA.TabIndex = 110
        Me.txtBxParaComGA.Text = "0.0.0.0"
        Me.txtBxParaComGA.Visible = False
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(5, 197)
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
        Me.txtBxParaComNM.Size = New System.Drawing.Size(189, 20)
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
        Me.txtBxParaComIP.Size = New System.Drawing.Size(189, 20)
        Me.txtBxParaComIP.TabIndex = 108
        Me.txtBxParaComIP.Text = "0.0.0.0"
        Me.txtBxParaComIP.Visible = False
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(5, 145)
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
        Me.TBNetzwerkname.Size = New System.Drawing.Size(189, 20)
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
        Me.TxtBxCodierschalter.MaxLength = 20
        Me.TxtBxCodierschalter.Name = "TxtBxCodierschalter"
        Me.TxtBxCodierschalter.ReadOnly = True
        Me.TxtBxCodierschalter.Size = New System.Drawing.Size(105, 20)
        Me.TxtBxCodierschalter.TabIndex = 10
        Me.TxtBxCodierschalter.Visible = False
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(157, 237)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(78, 13)
        Me.Label16.TabIndex = 7
        Me.Label16.Text = "Netzwerkname"
        Me.Label16.Visible = False
        '
        'TxtBxNetworkname
        '
        Me.TxtBxNetworkname.Location = New System.Drawing.Point(160, 263)
        Me.TxtBxNetworkname.MaxLength = 20
        Me.TxtBxNetworkname.Name = "TxtBxNetworkname"
        Me.TxtBxNetworkname.ReadOnly = True
        Me.TxtBxNetworkname.Size = New System.Drawing.Size(521, 20)
        Me.TxtBxNetworkname.TabIndex = 8
        Me.TxtBxNetworkname.Visible = False
        '
        'TbPgPara_Feature
        '
        Me.TbPgPara_Feature.Controls.Add(Me.GrpBxFeature)
        Me.TbPgPara_Feature.Location = New System.Drawing.Point(4, RWNfsParas)
        Me.TbPgPara_Feature.Margin = New System.Windows.Forms.Padding(2)
        Me.TbPgPara_Feature.Name = "TbPgPara_Feature"
        Me.TbPgPara_Feature.Size = New System.Drawing.Size(687, 256)
        Me.TbPgPara_Feature.TabIndex = 7
        Me.TbPgPara_Feature.Text = "Feature Parameter"
        Me.TbPgPara_Feature.UseVisualStyleBackColor = True
        '
        'GrpBxFeature
        '
        Me.GrpBxFeature.Controls.Add(Me.cbBxF007)
        Me.GrpBxFeature.Controls.Add(Me.lblF007b)
        Me.GrpBxFeature.Controls.Add(Me.lblF07)
        Me.GrpBxFeature.Location = New System.Drawing.Point(2, 8)
        Me.GrpBxFeature.Margin = New System.Windows.Forms.Padding(2)
        Me.GrpBxFeature.Name = "GrpBxFeature"
        Me.GrpBxFeature.Padding = New System.Windows.Forms.Padding(2)
        Me.GrpBxFeature.Size = New System.Drawing.Size(689, 244)
        Me.GrpBxFeature.TabIndex = 0
        Me.GrpBxFeature.TabStop = False
        Me.GrpBxFeature.Text = "Feature"
        '
        'cbBxF007
        '
        Me.cbBxF007.FormattingEnabled = True
        Me.cbBxF007.Items.AddRange(New Object() {"0", "1"})
        Me.cbBxF007.Location = New System.Drawing.Point(63, 25)
        Me.cbBxF007.Margin = New System.Windows.Forms.Padding(2)
        Me.cbBxF007.Name = "cbBxF007"
        Me.cbBxF007.Size = New System.Drawing.Size(82, 21)
        Me.cbBxF007.TabIndex = 148
        '
        'lblF007b
        '
        Me.lblF007b.AutoSize = True
        Me.lblF007b.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblF007b.Location = New System.Drawing.Point(152, 27)
        Me.lblF007b.Name = "lblF007b"
        Me.lblF007b.Size = New System.Drawing.Size(145, 13)
        Me.lblF007b.TabIndex = 145
        Me.lblF007b.Text = "Active/Deactive of an output"
        '
        'lblF07
        '
        Me.lblF07.AutoSize = True
        Me.lblF07.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblF07.Location = New System.Drawing.Point(18, 27)
        Me.lblF07.Name = "lblF07"
        Me.lblF07.Size = New System.Drawing.Size(31, 13)
        Me.lblF07.TabIndex = 146
        Me.lblF07.Text = "F007"
        '
        'TbPgExtras2
        '
        Me.TbPgExtras2.Controls.Add(Me.GrpBxUpdateFirmware)
        Me.TbPgExtras2.Controls.Add(Me.grpBxDongle)
        Me.TbPgExtras2.Controls.Add(Me.GrpBxHWParas)
        Me.TbPgExtras2.Controls.Add(Me.GrpBxPassword)
        Me.TbPgExtras2.Location = New System.Drawing.Point(4, RWNfsParas)
        Me.TbPgExtras2.Name = "TbPgExtras2"
        Me.TbPgExtras2.Padding = New System.Windows.Forms.Padding(3)
        Me.TbPgExtras2.Size = New System.Drawing.Size(687, 256)
        Me.TbPgExtras2.TabIndex = 5
        Me.TbPgExtras2.Text = "Extras"
        Me.TbPgExtras2.UseVisualStyleBackColor = True
        '
        'GrpBxUpdateFirmware
        '
        Me.GrpBxUpdateFirmware.BackColor = System.Drawing.Color.White
        Me.GrpBxUpdateFirmware.BorderColor = System.Drawing.SystemColors.Control
        Me.GrpBxUpdateFirmware.Controls.Add(Me.PrgBarFw)
        Me.GrpBxUpdateFirmware.Controls.Add(Me.BtnSelectFileB)
        Me.GrpBxUpdateFirmware.Controls.Add(Me.TxtbxFileNameB)
        Me.GrpBxUpdateFirmware.Controls.Add(Me.btnFactoryUpgrade)
        Me.GrpBxUpdateFirmware.Controls.Add(Me.btnFactoryReset)
        Me.GrpBxUpdateFirmware.Controls.Add(Me.BtnSelectFileA)
        Me.GrpBxUpdateFirmware.Controls.Add(Me.TxtBxFileNameA)
        Me.GrpBxUpdateFirmware.Controls.Add(Me.GroupBox1)
        Me.GrpBxUpdateFirmware.Controls.Add(Me.BtnUpdate)
        Me.GrpBxUpdateFirmware.ForeColor = System.Drawing.SystemColors.Control
        Me.GrpBxUpdateFirmware.Location = New System.Drawing.Point(8, 174)
        Me.GrpBxUpdateFirmware.Name = "GrpBxUpdateFirmware"
        Me.GrpBxUpdateFirmware.Size = New System.Drawing.Size(635, 79)
        Me.GrpBxUpdateFirmware.TabIndex = 14
        Me.GrpBxUpdateFirmware.TabStop = False
        Me.GrpBxUpdateFirmware.Text = "Firmware aktualisieren"
        '
        'PrgBarFw
        '
        Me.PrgBarFw.Location = New System.Drawing.Point(294, 44)
        Me.PrgBarFw.Margin = New System.Windows.Forms.Padding(2)
        Me.PrgBarFw.Name = "PrgBarFw"
        Me.PrgBarFw.Size = New System.Drawing.Size(337, 19)
        Me.PrgBarFw.TabIndex = 19
        Me.PrgBarFw.Visible = False
        '
        'BtnSelectFileB
        '
        Me.BtnSelectFileB.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BtnSelectFileB.Location = New System.Drawing.Point(187, 42)
        Me.BtnSelectFileB.Name = "BtnSelectFileB"
        Me.BtnSelectFileB.Size = New System.Drawing.Size(105, 21)
        Me.BtnSelectFileB.TabIndex = 18
        Me.BtnSelectFileB.Text = "Datei aussuchen"
        Me.BtnSelectFileB.UseVisualStyleBackColor = True
        '
        'TxtbxFileNameB
        '
        Me.TxtbxFileNameB.Location = New System.Drawing.Point(7, 44)
        Me.TxtbxFileNameB.Margin = New System.Windows.Forms.Padding(1)
        Me.TxtbxFileNameB.Name = "TxtbxFileNameB"
        Me.TxtbxFileNameB.Size = New System.Drawing.Size(169, 20)
        Me.TxtbxFileNameB.TabIndex = 17
        '
        'btnFactoryUpgrade
        '
        Me.btnFactoryUpgrade.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnFactoryUpgrade.Location = New System.Drawing.Point(495, 15)
        Me.btnFactoryUpgrade.Margin = New System.Windows.Forms.Padding(2)
        Me.btnFactoryUpgrade.Name = "btnFactoryUpgrade"
        Me.btnFactoryUpgrade.Size = New System.Drawing.Size(135, 21)
        Me.btnFactoryUpgrade.TabIndex = 16
        Me.btnFactoryUpgrade.Text = "Factory Upgrade"
        Me.btnFactoryUpgrade.UseVisualStyleBackColor = True
        '
        'btnFactoryReset
        '
        Me.btnFactoryReset.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnFactoryReset.Location = New System.Drawing.Point(394, 15)
        Me.btnFactoryReset.Margin = New System.Windows.Forms.Padding(2)
        Me.btnFactoryReset.Name = "btnFactoryReset"
        Me.btnFactoryReset.Size = New System.Drawing.Size(96, 21)
        Me.btnFactoryReset.TabIndex = 15
        Me.btnFactoryReset.Text = "Factory Reset"
        Me.btnFactoryReset.UseVisualStyleBackColor = True
        '
        'BtnSelectFileA
        '
        Me.BtnSelectFileA.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BtnSelectFileA.Location = New System.Drawing.Point(187, 15)
        Me.BtnSelectFileA.Name = "BtnSelectFileA"
        Me.BtnSelectFileA.Size = New System.Drawing.Size(105, 21)
        Me.BtnSelectFileA.TabIndex = 12
        Me.BtnSelectFileA.Text = "Datei aussuchen"
        Me.BtnSelectFileA.UseVisualStyleBackColor = True
        '
        'TxtBxFileNameA
        '
        Me.TxtBxFileNameA.Location = New System.Drawing.Point(7, 17)
        Me.TxtBxFileNameA.Margin = New System.Windows.Forms.Padding(1)
        Me.TxtBxFileNameA.Name = "TxtBxFileNameA"
        Me.TxtBxFileNameA.Size = New System.Drawing.Size(169, 20)
        Me.TxtBxFileNameA.TabIndex = 11
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.TextBox1)
        Me.GroupBox1.Controls.Add(Me.Button4)
        Me.GroupBox1.Controls.Add(Me.Button5)
        Me.GroupBox1.Location = New System.Drawing.Point(15, 87)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(387, 147)
        Me.GroupBox1.TabIndex = 10
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "DeviceName"
        Me.GroupBox1.Visible = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(9, 24)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(188, 13)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Gerätebezeichnung (max. 20 Zeichen)"
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(12, 49)
        Me.TextBox1.MaxLength = 20
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(237, 20)
        Me.TextBox1.TabIndex = 5
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(153, 113)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(128, 21)
        Me.Button4.TabIndex = 3
        Me.Button4.Text = "Eintragen"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(8, 113)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(128, 21)
        Me.Button5.TabIndex = 2
        Me.Button5.Text = "Auslesen"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'BtnUpdate
        '
        Me.BtnUpdate.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BtnUpdate.Location = New System.Drawing.Point(294, 15)
        Me.BtnUpdate.Name = "BtnUpdate"
        Me.BtnUpdate.Size = New System.Drawing.Size(95, 21)
        Me.BtnUpdate.TabIndex = 2
        Me.BtnUpdate.Text = "Aktualisieren"
        Me.BtnUpdate.UseVisualStyleBackColor = True
        '
        'grpBxDongle
        '
        Me.grpBxDongle.BackColor = System.Drawing.Color.White
        Me.grpBxDongle.BorderColor = System.Drawing.SystemColors.Control
        Me.grpBxDongle.Controls.Add(Me.lblDongleNo)
        Me.grpBxDongle.Controls.Add(Me.txtBxDongle)
        Me.grpBxDongle.ForeColor = System.Drawing.SystemColors.Control
    End Sub

End Class
