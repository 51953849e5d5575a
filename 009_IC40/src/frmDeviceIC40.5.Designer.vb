Partial Class frmDeviceIC40
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart5()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDeviceIC40))
        Me.LblError5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LblError5.Name = "LblError5"
        Me.LblError5.Size = New System.Drawing.Size(22, 20)
        Me.LblError5.TabIndex = 16
        Me.LblError5.Text = "5:"
        '
        'TxtBxError4
        '
        Me.TxtBxError4.BackColor = System.Drawing.SystemColors.Control
        Me.TxtBxError4.Location = New System.Drawing.Point(123, 245)
        Me.TxtBxError4.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TxtBxError4.Name = "TxtBxError4"
        Me.TxtBxError4.Size = New System.Drawing.Size(530, 26)
        Me.TxtBxError4.TabIndex = 15
        Me.TxtBxError4.TabStop = False
        '
        'TxtBxError3
        '
        Me.TxtBxError3.BackColor = System.Drawing.SystemColors.Control
        Me.TxtBxError3.Location = New System.Drawing.Point(123, 208)
        Me.TxtBxError3.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TxtBxError3.Name = "TxtBxError3"
        Me.TxtBxError3.Size = New System.Drawing.Size(530, 26)
        Me.TxtBxError3.TabIndex = 14
        Me.TxtBxError3.TabStop = False
        '
        'LblError4
        '
        Me.LblError4.AutoSize = True
        Me.LblError4.Location = New System.Drawing.Point(30, 249)
        Me.LblError4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LblError4.Name = "LblError4"
        Me.LblError4.Size = New System.Drawing.Size(22, 20)
        Me.LblError4.TabIndex = 13
        Me.LblError4.Text = "4:"
        '
        'LblError3
        '
        Me.LblError3.AutoSize = True
        Me.LblError3.Location = New System.Drawing.Point(30, 212)
        Me.LblError3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LblError3.Name = "LblError3"
        Me.LblError3.Size = New System.Drawing.Size(22, 20)
        Me.LblError3.TabIndex = 12
        Me.LblError3.Text = "3:"
        '
        'TxtBxError2
        '
        Me.TxtBxError2.BackColor = System.Drawing.SystemColors.Control
        Me.TxtBxError2.Location = New System.Drawing.Point(123, 171)
        Me.TxtBxError2.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TxtBxError2.Name = "TxtBxError2"
        Me.TxtBxError2.Size = New System.Drawing.Size(530, 26)
        Me.TxtBxError2.TabIndex = 11
        Me.TxtBxError2.TabStop = False
        '
        'TxtBxError1
        '
        Me.TxtBxError1.BackColor = System.Drawing.SystemColors.Control
        Me.TxtBxError1.Location = New System.Drawing.Point(123, 134)
        Me.TxtBxError1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TxtBxError1.Name = "TxtBxError1"
        Me.TxtBxError1.Size = New System.Drawing.Size(530, 26)
        Me.TxtBxError1.TabIndex = 10
        Me.TxtBxError1.TabStop = False
        '
        'LblError2
        '
        Me.LblError2.AutoSize = True
        Me.LblError2.Location = New System.Drawing.Point(30, 175)
        Me.LblError2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LblError2.Name = "LblError2"
        Me.LblError2.Size = New System.Drawing.Size(22, 20)
        Me.LblError2.TabIndex = 2
        Me.LblError2.Text = "2:"
        '
        'LblError1
        '
        Me.LblError1.AutoSize = True
        Me.LblError1.Location = New System.Drawing.Point(30, 138)
        Me.LblError1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LblError1.Name = "LblError1"
        Me.LblError1.Size = New System.Drawing.Size(58, 20)
        Me.LblError1.TabIndex = 1
        Me.LblError1.Text = "Letzte:"
        '
        'LblErrorMessage
        '
        Me.LblErrorMessage.AutoSize = True
        Me.LblErrorMessage.Location = New System.Drawing.Point(118, 68)
        Me.LblErrorMessage.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LblErrorMessage.Name = "LblErrorMessage"
        Me.LblErrorMessage.Size = New System.Drawing.Size(100, 20)
        Me.LblErrorMessage.TabIndex = 0
        Me.LblErrorMessage.Text = "Störmeldung"
        '
        'Debug
        '
        Me.Debug.Controls.Add(Me.Label2)
        Me.Debug.Controls.Add(Me.Label1)
        Me.Debug.Controls.Add(Me.Label5)
        Me.Debug.Controls.Add(Me.Label4)
        Me.Debug.Controls.Add(Me.Label3)
        Me.Debug.Location = New System.Drawing.Point(4, 29)
        Me.Debug.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Debug.Name = "Debug"
        Me.Debug.Size = New System.Drawing.Size(1290, 845)
        Me.Debug.TabIndex = 6
        Me.Debug.Text = "Debug"
        Me.Debug.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(28, 60)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(51, 20)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Breite"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(28, 20)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(72, 20)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Formular"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(117, 105)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(18, 20)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "0"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(117, 60)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(18, 20)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "0"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(28, 105)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(48, 20)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Höhe"
        '
        'btnCommissioning
        '
        Me.btnCommissioning.Location = New System.Drawing.Point(1098, 894)
        Me.btnCommissioning.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnCommissioning.Name = "btnCommissioning"
        Me.btnCommissioning.Size = New System.Drawing.Size(194, 35)
        Me.btnCommissioning.TabIndex = 0
        Me.btnCommissioning.Text = "1Inbetriebnahme"
        Me.btnCommissioning.UseVisualStyleBackColor = True
        '
        'btnReset
        '
        Me.btnReset.Location = New System.Drawing.Point(0, 894)
        Me.btnReset.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnReset.Name = "btnReset"
        Me.btnReset.Size = New System.Drawing.Size(212, 35)
        Me.btnReset.TabIndex = 97
        Me.btnReset.Text = "Reset Störmeldung"
        Me.btnReset.UseVisualStyleBackColor = True
        '
        'TbPgTemps
        '
        Me.TbPgTemps.Location = New System.Drawing.Point(4, 22)
        Me.TbPgTemps.Name = "TbPgTemps"
        Me.TbPgTemps.Padding = New System.Windows.Forms.Padding(3)
        Me.TbPgTemps.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TbPgTemps.Size = New System.Drawing.Size(838, 564)
        Me.TbPgTemps.TabIndex = 1
        Me.TbPgTemps.Text = "Temperaturüberwachung"
        Me.TbPgTemps.UseVisualStyleBackColor = True
        '
        'TbPgAir
        '
        Me.TbPgAir.Location = New System.Drawing.Point(4, 22)
        Me.TbPgAir.Name = "TbPgAir"
        Me.TbPgAir.Padding = New System.Windows.Forms.Padding(3)
        Me.TbPgAir.Size = New System.Drawing.Size(838, 564)
        Me.TbPgAir.TabIndex = 2
        Me.TbPgAir.Text = "Luft"
        Me.TbPgAir.UseVisualStyleBackColor = True
        '
        'TbPgTC
        '
        Me.TbPgTC.Location = New System.Drawing.Point(4, 22)
        Me.TbPgTC.Name = "TbPgTC"
        Me.TbPgTC.Padding = New System.Windows.Forms.Padding(3)
        Me.TbPgTC.Size = New System.Drawing.Size(838, 564)
        Me.TbPgTC.TabIndex = 3
        Me.TbPgTC.Text = "TC"
        Me.TbPgTC.UseVisualStyleBackColor = True
        '
        'TbPgCommon
        '
        Me.TbPgCommon.Location = New System.Drawing.Point(4, 22)
        Me.TbPgCommon.Name = "TbPgCommon"
        Me.TbPgCommon.Padding = New System.Windows.Forms.Padding(3)
        Me.TbPgCommon.Size = New System.Drawing.Size(838, 564)
        Me.TbPgCommon.TabIndex = 4
        Me.TbPgCommon.Text = "Allgemein"
        Me.TbPgCommon.UseVisualStyleBackColor = True
        '
        'TimerProzesswerte
        '
        Me.TimerProzesswerte.Interval = 300
        '
        'TimerK5
        '
        Me.TimerK5.Interval = 200
        '
        'TimerServices
        '
        Me.TimerServices.Interval = 2000
        '
        'PanelOnline
        '
        Me.PanelOnline.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.PanelOnline.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelOnline.Location = New System.Drawing.Point(0, 878)
        Me.PanelOnline.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.PanelOnline.Name = "PanelOnline"
        Me.PanelOnline.Size = New System.Drawing.Size(1298, 8)
        Me.PanelOnline.TabIndex = 3
        '
        'Panel1
        '
        Me.Panel1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.Label8)
        Me.Panel1.Controls.Add(Me.Label9)
        Me.Panel1.Controls.Add(Me.TextBox1)
        Me.Panel1.Controls.Add(Me.TextBox2)
        Me.Panel1.Controls.Add(Me.ComboBox1)
        Me.Panel1.Controls.Add(Me.ComboBox2)
        Me.Panel1.Location = New System.Drawing.Point(7, 6)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(840, 119)
        Me.Panel1.TabIndex = 53
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(23, 91)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(131, 20)
        Me.Label6.TabIndex = 87
        Me.Label6.Text = "Abschaltschwelle"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(23, 66)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(89, 20)
        Me.Label7.TabIndex = 86
        Me.Label7.Text = "Fehlercode"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(23, 40)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(112, 20)
        Me.Label8.TabIndex = 85
        Me.Label8.Text = "Betriebsstatus"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(23, 14)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(103, 20)
        Me.Label9.TabIndex = 84
        Me.Label9.Text = "Gerätestatus"
        '
        'TextBox1
        '
        Me.TextBox1.BackColor = System.Drawing.SystemColors.Control
        Me.TextBox1.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.TextBox1.Enabled = False
        Me.TextBox1.Location = New System.Drawing.Point(146, 88)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ReadOnly = True
        Me.TextBox1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBox1.Size = New System.Drawing.Size(159, 26)
        Me.TextBox1.TabIndex = 83
        Me.TextBox1.TabStop = False
        '
        'TextBox2
        '
        Me.TextBox2.BackColor = System.Drawing.SystemColors.Control
        Me.TextBox2.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.TextBox2.Enabled = False
        Me.TextBox2.Location = New System.Drawing.Point(146, 63)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.ReadOnly = True
        Me.TextBox2.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBox2.Size = New System.Drawing.Size(159, 26)
        Me.TextBox2.TabIndex = 6
        Me.TextBox2.TabStop = False
        '
        'ComboBox1
        '
        Me.ComboBox1.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.Simple
        Me.ComboBox1.Enabled = False
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11"})
        Me.ComboBox1.Location = New System.Drawing.Point(146, 11)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(159, 20)
        Me.ComboBox1.TabIndex = 16
        '
        'ComboBox2
        '
        Me.ComboBox2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.Simple
        Me.ComboBox2.Enabled = False
        Me.ComboBox2.FormattingEnabled = True
        Me.ComboBox2.Items.AddRange(New Object() {"Anlaufstellung/Standby 00", "Ruhestellungskontrolle d0", "Einschaltverzögerung H0", "Gebläsevorlaufzeit 01", "Warten auf Spülensignal H1", "Maximale Leistung anfahren Ao", "Abfrage Luftmangelsicherung d1", "Vorspülen P1", "Warten auf Startfreigabe H2", "Verzögerung Regelfreigabe H7", "Warten auf Brennerbetrieb H8", "Betrieb/Regelfreibgabe 08", "Zündleistung anfahren Ai", "Luftüberwachung Nachspülzeit d1", "Nachspülen P9", "Minimale Leistung anfahren Ac", "Gebläse AUS Kontrolle d0", "Ventilieren C1", "Störverriegelung", "Sicherheitsabschaltung", "Justierung der Klappe", "Ventilüberwachung ", "Gerät aus", "keine Flamme erkannt", "Flamme erkannt"})
        Me.ComboBox2.Location = New System.Drawing.Point(146, 37)
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.Size = New System.Drawing.Size(159, 20)
        Me.ComboBox2.TabIndex = 17
        '
        'ImageList1
        '
        Me.ImageList1.ColorDepth = System.Windows.Forms.ColorDepth.Depth8Bit
        Me.ImageList1.ImageSize = New System.Drawing.Size(16, 16)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        '
        'ilBV
        '
        Me.ilBV.ColorDepth = System.Windows.Forms.ColorDepth.Depth8Bit
        Me.ilBV.ImageSize = New System.Drawing.Size(16, 16)
        Me.ilBV.TransparentColor = System.Drawing.Color.Transparent
        '
        'K1_LogTimer1
        '
        Me.K1_LogTimer1.Enabled = True
        '
        'TimerStatMaintanence
        '
        Me.TimerStatMaintanence.Interval = 7000
        '
        'frmDeviceIC40
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1298, 934)
        Me.Controls.Add(Me.btnCommissioning)
        Me.Controls.Add(Me.btnReset)
        Me.Controls.Add(Me.PanelOnline)
        Me.Controls.Add(Me.TC)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.MaximizeBox = False
        Me.Name = "frmDeviceIC40"
        Me.Text = "IC40"
        Me.TC.ResumeLayout(False)
        Me.ProcessValues.ResumeLayout(False)
        Me.grpBxManPos.ResumeLayout(False)
        Me.grpBxManPos.PerformLayout()
        Me.grpBxManInSim.ResumeLayout(False)
        Me.grpBxManInSim.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpBxCommissioning.ResumeLayout(False)
        Me.grpBxCalBVA.ResumeLayout(False)
        Me.grpBxCalBVA.PerformLayout()
        Me.grpBxDevelIntRef.ResumeLayout(False)
        Me.GroupBox11.ResumeLayout(False)
        Me.GroupBox11.PerformLayout()
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox10.PerformLayout()
        Me.grpBxCalibAI.ResumeLayout(False)
        Me.grpBxCalibAI.PerformLayout()
        Me.grpBxCalibNull.ResumeLayout(False)
        Me.grpBxCalibNull.PerformLayout()
        Me.grpBxCalDrive.ResumeLayout(False)
        Me.grpBxCalDrive.PerformLayout()
        Me.grpBxPositon.ResumeLayout(False)
        Me.grpBxPositon.PerformLayout()
        Me.grpBxOut.ResumeLayout(False)
        Me.grpBxOut.PerformLayout()
        CType(Me.pctBxOut2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pctBxOut1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpBxIn.ResumeLayout(False)
        Me.grpBxIn.PerformLayout()
        CType(Me.pctBxDigIN2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pctBxDigIN1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpBxStatus.ResumeLayout(False)
        Me.grpBxStatus.PerformLayout()
        CType(Me.pctBxNull, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pctBxCalibration, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pctBxManualMode, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TbPgParameters.ResumeLayout(False)
        Me.GrpBxParasFile.ResumeLayout(False)
        Me.GrpBxParaTool.ResumeLayout(False)
        Me.GrpBxParasDev.ResumeLayout(False)
        Me.TCParameter.ResumeLayout(False)
        Me.TbPgLimits.ResumeLayout(False)
        Me.TbPgLimits.PerformLayout()
        CType(Me.BVCurve1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pcBxOpBehave, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpBxCurve2.ResumeLayout(False)
        Me.grpBxCurve2.PerformLayout()
        Me.grpBxCurve1.ResumeLayout(False)
        Me.grpBxCurve1.PerformLayout()
        Me.grpBxRuntime.ResumeLayout(False)
        Me.grpBxRuntime.PerformLayout()
        Me.grpBxPriority.ResumeLayout(False)
        Me.grpBxPriority.PerformLayout()
        Me.TbPgIO.ResumeLayout(False)
        Me.grpBxIOLimits.ResumeLayout(False)
        Me.grpBxIOLimits.PerformLayout()
        Me.grpBxIOAIn.ResumeLayout(False)
        Me.grpBxIOAIn.PerformLayout()
        Me.grpBxIOWarnings.ResumeLayout(False)
        Me.grpBxIOWarnings.PerformLayout()
        Me.grpBxIORelRO1.ResumeLayout(False)
        Me.grpBxIORelRO1.PerformLayout()
        Me.grpBxIODigIn.ResumeLayout(False)
        Me.grpBxIODigIn.PerformLayout()
        Me.grpBxIORelRO2.ResumeLayout(False)
        Me.grpBxIORelRO2.PerformLayout()
        Me.TbPgExtras.ResumeLayout(False)
        Me.GrpBxHWParas.ResumeLayout(False)
        Me.GrpBxHWParas.PerformLayout()
        Me.GrpBxPassword.ResumeLayout(False)
        Me.GrpBxPassword.PerformLayout()
        Me.TbPgStat.ResumeLayout(False)
        Me.TCStat.ResumeLayout(False)
        Me.TbPgUserStat_.ResumeLayout(False)
        Me.TbPgUserStat_.PerformLayout()
        Me.grpBxUserStatStatus.ResumeLayout(False)
        Me.grpBxUserStatStatus.PerformLayout()
        Me.GrpBxUserTimeCnt.ResumeLayout(False)
        Me.GrpBxUserMaxValue.ResumeLayout(False)
        Me.GrpBxUserCounter1.ResumeLayout(False)
        Me.GrpBxUserErrors1.ResumeLayout(False)
        Me.PanelUserErrors1.ResumeLayout(False)
        Me.TbPgStat_ges.ResumeLayout(False)
        Me.GrpBxErrors1.ResumeLayout(False)
        Me.TbPgStat_Hist.ResumeLayout(False)
        Me.TbPgStat_Hist.PerformLayout()
        Me.GrpBxHistorie.ResumeLayout(False)
        Me.GrpBxHistorie.PerformLayout()
        Me.GrpBxDiagHist.ResumeLayout(False)
        Me.GrpBxDiagHist.PerformLayout()
        Me.Debug.ResumeLayout(False)
        Me.Debug.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub


End Class
