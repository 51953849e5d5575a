Partial Class frmDeviceBCU460
    Inherits System.Windows.Forms.Form
    Implements PrideToInterfaces.iSetLanguage

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart8()
        Me.GrpBxDiagHist.Location = New System.Drawing.Point(594, 80)
        Me.GrpBxDiagHist.Name = "GrpBxDiagHist"
        Me.GrpBxDiagHist.Size = New System.Drawing.Size(243, 236)
        Me.GrpBxDiagHist.TabIndex = 64
        Me.GrpBxDiagHist.TabStop = False
        Me.GrpBxDiagHist.Text = "Details"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label34.Location = New System.Drawing.Point(96, 173)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(76, 13)
        Me.Label34.TabIndex = 55
        Me.Label34.Text = "Netzspannung"

        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label36.Location = New System.Drawing.Point(96, 149)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(61, 13)
        Me.Label36.TabIndex = 54
        Me.Label36.Text = "Temperatur"

        'txtBxMainVolt
        '
        Me.txtBxMainVolt.BackColor = System.Drawing.SystemColors.Control
        Me.txtBxMainVolt.Location = New System.Drawing.Point(11, 170)
        Me.txtBxMainVolt.Name = "txtBxMainVolt"
        Me.txtBxMainVolt.Size = New System.Drawing.Size(78, HMIProcAirR1in)
        Me.txtBxMainVolt.TabIndex = 52

        'txtBxTemperatur
        '
        Me.txtBxTemperatur.BackColor = System.Drawing.SystemColors.Control
        Me.txtBxTemperatur.Location = New System.Drawing.Point(11, 146)
        Me.txtBxTemperatur.Name = "txtBxTemperatur"
        Me.txtBxTemperatur.Size = New System.Drawing.Size(78, HMIProcAirR1in)
        Me.txtBxTemperatur.TabIndex = 51

        'CbBxInputCaptions
        '
        Me.CbBxInputCaptions.FormattingEnabled = True
        Me.CbBxInputCaptions.Items.AddRange(New Object() {"(1) Ofenstart", "(2) Gebläse", "(3) Fernentriegelung", "(4) Betrieb-Brenner", "(44) Menox", "(45) TC_POC", "(46) Sicherheitskette", "(47) DW-Luft", "(48) DW-Purge", "(49) DW-Gas Min", "(50) DW-Gas Max", "(51) Option", "(52) Rückmeldung Klappe", "(65) Option", "(66) Option", "(67) Option", "(68) Option", "Bit 2.1", "Bit 2.2", "Bit 2.3", "Bit 2.4", "Bit 2.5", "Bit 2.6", "Bit 2.7", "Bit 3.0", "Bit 3.1", "Bit 3.2", "Bit 3.3", "Bit 3.4", "Bit 3.5", "Bit 3.6", "Bit 3.7"})
        Me.CbBxInputCaptions.Location = New System.Drawing.Point(157, 75)
        Me.CbBxInputCaptions.Name = "CbBxInputCaptions"
        Me.CbBxInputCaptions.Size = New System.Drawing.Size(72, HMIProcAirR2in)
        Me.CbBxInputCaptions.TabIndex = 49
        Me.CbBxInputCaptions.Visible = False
        '
        'CbBxErrorInputs2
        '
        Me.CbBxErrorInputs2.FormattingEnabled = True
        Me.CbBxErrorInputs2.Location = New System.Drawing.Point(157, 48)
        Me.CbBxErrorInputs2.Name = "CbBxErrorInputs2"
        Me.CbBxErrorInputs2.Size = New System.Drawing.Size(61, HMIProcAirR2in)
        Me.CbBxErrorInputs2.TabIndex = 47
        Me.CbBxErrorInputs2.Visible = False
        '
        'CbBxErrorInputs1
        '
        Me.CbBxErrorInputs1.FormattingEnabled = True
        Me.CbBxErrorInputs1.Location = New System.Drawing.Point(141, HMIProcAirR1in)
        Me.CbBxErrorInputs1.Name = "CbBxErrorInputs1"
        Me.CbBxErrorInputs1.Size = New System.Drawing.Size(77, HMIProcAirR2in)
        Me.CbBxErrorInputs1.TabIndex = 45
        Me.CbBxErrorInputs1.Visible = False
        '
        'TxtBxDiagErrorcode2
        '
        Me.TxtBxDiagErrorcode2.BackColor = System.Drawing.SystemColors.Control
        Me.TxtBxDiagErrorcode2.Location = New System.Drawing.Point(11, 68)
        Me.TxtBxDiagErrorcode2.Name = "TxtBxDiagErrorcode2"
        Me.TxtBxDiagErrorcode2.Size = New System.Drawing.Size(78, HMIProcAirR1in)
        Me.TxtBxDiagErrorcode2.TabIndex = 44
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label53.Location = New System.Drawing.Point(96, 71)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(62, 13)
        Me.Label53.TabIndex = 43
        Me.Label53.Text = "Errorcode 2"
        '
        'TxtBxDiagErrorcode1
        '
        Me.TxtBxDiagErrorcode1.BackColor = System.Drawing.SystemColors.Control
        Me.TxtBxDiagErrorcode1.Location = New System.Drawing.Point(11, 44)
        Me.TxtBxDiagErrorcode1.Name = "TxtBxDiagErrorcode1"
        Me.TxtBxDiagErrorcode1.Size = New System.Drawing.Size(78, HMIProcAirR1in)
        Me.TxtBxDiagErrorcode1.TabIndex = 42
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label52.Location = New System.Drawing.Point(96, 47)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(62, 13)
        Me.Label52.TabIndex = 41
        Me.Label52.Text = "Errorcode 1"
        '
        'TxtBxDiagStep
        '
        Me.TxtBxDiagStep.BackColor = System.Drawing.SystemColors.Control
        Me.TxtBxDiagStep.Location = New System.Drawing.Point(11, HMIProcAirR1in)
        Me.TxtBxDiagStep.Name = "TxtBxDiagStep"
        Me.TxtBxDiagStep.Size = New System.Drawing.Size(78, HMIProcAirR1in)
        Me.TxtBxDiagStep.TabIndex = 40
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label51.Location = New System.Drawing.Point(96, 22)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(29, 13)
        Me.Label51.TabIndex = 0
        Me.Label51.Text = "Step"
        '
        'GrpBxPowerModul
        '
        Me.GrpBxPowerModul.BackColor = System.Drawing.Color.White
        Me.GrpBxPowerModul.BorderColor = System.Drawing.SystemColors.Control
        Me.GrpBxPowerModul.Dock = System.Windows.Forms.DockStyle.Top
        Me.GrpBxPowerModul.Location = New System.Drawing.Point(0, 0)
        Me.GrpBxPowerModul.Name = "GrpBxPowerModul"
        Me.GrpBxPowerModul.Size = New System.Drawing.Size(892, 176)
        Me.GrpBxPowerModul.TabIndex = 6
        Me.GrpBxPowerModul.TabStop = False
        Me.GrpBxPowerModul.Text = "Ausgangsmodul"

        '
        'frmDeviceBCU460
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(908, 596)
        Me.Controls.Add(Me.PanelOnline)
        Me.Controls.Add(Me.TC)
        Me.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(928, 692)
        Me.Name = "frmDeviceBCU460"
        Me.Text = "BCU 460"
        Me.Debug.ResumeLayout(False)
        Me.Debug.PerformLayout()
        Me.Statistics.ResumeLayout(False)
        Me.TCStat.ResumeLayout(False)
        Me.TbPgUserStat_.ResumeLayout(False)
        Me.TbPgUserStat_.PerformLayout()
        Me.TbPgStat_ges.ResumeLayout(False)
        Me.TbPgStat_Hist.ResumeLayout(False)
        Me.GrpBxHistorie.ResumeLayout(False)
        Me.GrpBxHistorie.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.TbPgPowerModul.ResumeLayout(False)
        Me.Parameters.ResumeLayout(False)
        Me.TC_Parameter.ResumeLayout(False)
        Me.TbPgPara_Application.ResumeLayout(False)
        Me.TCParameter.ResumeLayout(False)
        Me.TbPgBrenner.ResumeLayout(False)
        Me.TbPgAir.ResumeLayout(False)
        Me.TbPgTC.ResumeLayout(False)
        Me.TbPgCommon.ResumeLayout(False)
        Me.TbPgPara_interface.ResumeLayout(False)
        Me.TbPgPara_Comm.ResumeLayout(False)
        Me.TbPgPara_Comm.PerformLayout()
        Me.TbPgPara_Feature.ResumeLayout(False)
        Me.TbPgPara_outputmodule.ResumeLayout(False)
        Me.TbPgExtras2.ResumeLayout(False)
        Me.GrpBxDevicename.ResumeLayout(False)
        Me.GrpBxDevicename.PerformLayout()
        Me.TC.ResumeLayout(False)
        Me.ProcessValues.ResumeLayout(False)
        Me.ProcessValues.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrpBxProcess.ResumeLayout(False)
        Me.GrpBxProcess.PerformLayout()
        Me.GrpBxValues.ResumeLayout(False)
        Me.GrpBxInputs.ResumeLayout(False)
        Me.GrpBxInputs.PerformLayout()
        Me.GrpBxOutputs.ResumeLayout(False)
        Me.GrpBxOutputs.PerformLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox27, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pctBxPrHTin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pctBxPrResetout, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox49, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pctBxPrFaultin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pctBxPrAirR2out, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox46, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pctBxPrAirR2in, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pctBxPrAirR1out, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox40, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pctBxPrAirR1in, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pctBxPrStart2out, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox34, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pctBxPrStart2in, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pctBxPrCoolAirout, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox43, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pctBxPrCoolAirin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pctBxPrStart1out, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox37, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pctBxPrStart1in, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pctBxPrXGasout, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pctBxPrXGasin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pctBxPrAirout, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pctBxPrAirin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pctBxPrMenoxout, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox19, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pctBxPrMenoxin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pctBxPrPurgeout, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pctBxPrPurgein, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pctBxPrLDSout, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pctBxPrLDSin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pctBxPrTCout, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox25, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pctBxPrTCin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pctBxPrSKout, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pctBxPrSKin, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox6.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.grpBxPrStatus2.ResumeLayout(False)
        Me.grpBxPrStatus2.PerformLayout()
        CType(Me.pctBxMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpBxPrStatus.ResumeLayout(False)
        Me.grpBxPrStatus.PerformLayout()
        Me.grpBxPrIOOverview.ResumeLayout(False)
        CType(Me.dgvProccessValue, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrpBxHB.ResumeLayout(False)
        Me.GrpBxHB.PerformLayout()
        Me.GrpBxHBModeSoll.ResumeLayout(False)
        Me.GrpBxHBModeSoll.PerformLayout()
        Me.GroupBox14.ResumeLayout(False)
        Me.GroupBox14.PerformLayout()
        Me.GroupBox13.ResumeLayout(False)
        Me.GroupBox13.PerformLayout()
        Me.GroupBox12.ResumeLayout(False)
        Me.GroupBox12.PerformLayout()
        Me.GroupBox11.ResumeLayout(False)
        Me.GroupBox11.PerformLayout()
        Me.grpBxCooling.ResumeLayout(False)
        Me.grpBxCooling.PerformLayout()
        Me.grpBxLuftnachlauf.ResumeLayout(False)
        Me.grpBxLuftnachlauf.PerformLayout()
        Me.GrpBxP3x.ResumeLayout(False)
        Me.GrpBxP3x.PerformLayout()
        Me.GrpBxP4x.ResumeLayout(False)
        Me.GrpBxP4x.PerformLayout()
        Me.GrpBxLuftVorlauf.ResumeLayout(False)
        Me.GrpBxLuftVorlauf.PerformLayout()
        Me.grpBxPOC.ResumeLayout(False)
        Me.grpBxPOC.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.grpBxSensor.ResumeLayout(False)
        Me.grpBxSensor.PerformLayout()
        Me.grpBxSignals.ResumeLayout(False)
        Me.grpBxSignals.PerformLayout()
        Me.grpBxManMode.ResumeLayout(False)
        Me.grpBxManMode.PerformLayout()
        Me.grpBxOpBehave.ResumeLayout(False)
        Me.grpBxOpBehave.PerformLayout()
        Me.GrpBxParaIODiv.ResumeLayout(False)
        Me.GrpBxParaIODiv.PerformLayout()
        Me.GrpBxParaIOContact.ResumeLayout(False)
        Me.GrpBxParaIOContact.PerformLayout()
        Me.GrpBxParaIOInput.ResumeLayout(False)
        Me.GrpBxParaIOInput.PerformLayout()
        Me.grpBxCommunication.ResumeLayout(False)
        Me.grpBxCommunication.PerformLayout()
        Me.grpBxFeature.ResumeLayout(False)
        Me.grpBxFeature.PerformLayout()
        Me.grpBxOutputModule.ResumeLayout(False)
        Me.grpBxOutputModule.PerformLayout()
        Me.grpBxDongle.ResumeLayout(False)
        Me.grpBxDongle.PerformLayout()
        Me.GrpBxWSLogin.ResumeLayout(False)
        Me.GrpBxWSLogin.PerformLayout()
        Me.GrpBxHWParas.ResumeLayout(False)
        Me.GrpBxHWParas.PerformLayout()
        Me.GrpBxPassword.ResumeLayout(False)
        Me.GrpBxPassword.PerformLayout()
        Me.GrpBxParasFile.ResumeLayout(False)
        Me.GrpBxParaTool.ResumeLayout(False)
        Me.GrpBxParasDev.ResumeLayout(False)
        Me.GrpBxUserOutputCounter.ResumeLayout(False)
        Me.pnlUserOutputCounter.ResumeLayout(False)
        Me.GrpBxUserTimeCnt.ResumeLayout(False)
        Me.pnlUserTimeCnt.ResumeLayout(False)
        Me.GrpBxUserMaxValue.ResumeLayout(False)
        Me.pnlUserMaxValue.ResumeLayout(False)
        Me.GrpBxUserCounter1.ResumeLayout(False)
        Me.pnlUserCounter.ResumeLayout(False)
        Me.GrpBxUserErrors1.ResumeLayout(False)
        Me.PanelUserErrors1.ResumeLayout(False)
        Me.GrpBxOutputCounter.ResumeLayout(False)
        Me.GrpBxTimeCnt.ResumeLayout(False)
        Me.GrpBxMaxValue.ResumeLayout(False)
        Me.GrpBxErrors1.ResumeLayout(False)
        Me.GrpBxCounter1.ResumeLayout(False)
        Me.GrpBxDiagHist.ResumeLayout(False)
        Me.GrpBxDiagHist.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
