Partial Class frmDeviceIC40
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart2()
        Dim ChartArea1 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Series1 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Series2 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Me.grpBxDevelIntRef.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.grpBxDevelIntRef.Size = New System.Drawing.Size(352, 449)
        Me.grpBxDevelIntRef.TabIndex = 3
        Me.grpBxDevelIntRef.TabStop = False
        Me.grpBxDevelIntRef.Text = "Interner Referenzschalter"
        Me.grpBxDevelIntRef.Visible = False
        '
        'GroupBox11
        '
        Me.GroupBox11.Controls.Add(Me.Label14)
        Me.GroupBox11.Controls.Add(Me.Label15)
        Me.GroupBox11.Controls.Add(Me.TextBox6)
        Me.GroupBox11.Controls.Add(Me.TextBox7)
        Me.GroupBox11.Location = New System.Drawing.Point(10, 305)
        Me.GroupBox11.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.GroupBox11.Size = New System.Drawing.Size(334, 131)
        Me.GroupBox11.TabIndex = 4
        Me.GroupBox11.TabStop = False
        Me.GroupBox11.Text = "Aktueller Schaltpunkt"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(118, 85)
        Me.Label14.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(199, 20)
        Me.Label14.TabIndex = 3
        Me.Label14.Text = "Unterer Schaltpunkt (AUF)"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(118, 35)
        Me.Label15.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(188, 20)
        Me.Label15.TabIndex = 2
        Me.Label15.Text = "Unterer Schaltpunkt (ZU)"
        '
        'TextBox6
        '
        Me.TextBox6.Location = New System.Drawing.Point(10, 80)
        Me.TextBox6.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Size = New System.Drawing.Size(96, 26)
        Me.TextBox6.TabIndex = 1
        '
        'TextBox7
        '
        Me.TextBox7.Location = New System.Drawing.Point(10, 31)
        Me.TextBox7.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.Size = New System.Drawing.Size(96, 26)
        Me.TextBox7.TabIndex = 0
        '
        'GroupBox10
        '
        Me.GroupBox10.Controls.Add(Me.Label13)
        Me.GroupBox10.Controls.Add(Me.Label12)
        Me.GroupBox10.Controls.Add(Me.TextBox5)
        Me.GroupBox10.Controls.Add(Me.TextBox4)
        Me.GroupBox10.Location = New System.Drawing.Point(10, 165)
        Me.GroupBox10.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.GroupBox10.Size = New System.Drawing.Size(334, 131)
        Me.GroupBox10.TabIndex = 3
        Me.GroupBox10.TabStop = False
        Me.GroupBox10.Text = "Kalibrierter Schaltpunkt"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(118, 85)
        Me.Label13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(199, 20)
        Me.Label13.TabIndex = 3
        Me.Label13.Text = "Unterer Schaltpunkt (AUF)"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(118, 35)
        Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(188, 20)
        Me.Label12.TabIndex = 2
        Me.Label12.Text = "Unterer Schaltpunkt (ZU)"
        '
        'TextBox5
        '
        Me.TextBox5.Location = New System.Drawing.Point(10, 80)
        Me.TextBox5.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.Size(96, 26)
        Me.TextBox5.TabIndex = 1
        '
        'TextBox4
        '
        Me.TextBox4.Location = New System.Drawing.Point(10, 31)
        Me.TextBox4.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(96, 26)
        Me.TextBox4.TabIndex = 0
        '
        'Button9
        '
        Me.Button9.Location = New System.Drawing.Point(10, 120)
        Me.Button9.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(165, 35)
        Me.Button9.TabIndex = 2
        Me.Button9.Text = "Init-Sequenz"
        Me.Button9.UseVisualStyleBackColor = True
        '
        'Button8
        '
        Me.Button8.Location = New System.Drawing.Point(10, 75)
        Me.Button8.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(165, 35)
        Me.Button8.TabIndex = 1
        Me.Button8.Text = "Nullabgleich"
        Me.Button8.UseVisualStyleBackColor = True
        '
        'Button7
        '
        Me.Button7.Location = New System.Drawing.Point(10, 29)
        Me.Button7.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(165, 35)
        Me.Button7.TabIndex = 0
        Me.Button7.Text = "Auslesen"
        Me.Button7.UseVisualStyleBackColor = True
        '
        'grpBxCalibAI
        '
        Me.grpBxCalibAI.Controls.Add(Me.txtBxCalAnaIN)
        Me.grpBxCalibAI.Controls.Add(Me.btnCal20mA)
        Me.grpBxCalibAI.Controls.Add(Me.GroupBox8)
        Me.grpBxCalibAI.Controls.Add(Me.btnCal4mA)
        Me.grpBxCalibAI.Location = New System.Drawing.Point(9, 258)
        Me.grpBxCalibAI.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.grpBxCalibAI.Name = "grpBxCalibAI"
        Me.grpBxCalibAI.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.grpBxCalibAI.Size = New System.Drawing.Size(627, 83)
        Me.grpBxCalibAI.TabIndex = 2
        Me.grpBxCalibAI.TabStop = False
        Me.grpBxCalibAI.Text = "Kalibration Analogeingang AI"
        Me.grpBxCalibAI.Visible = False
        '
        'txtBxCalAnaIN
        '
        Me.txtBxCalAnaIN.Location = New System.Drawing.Point(358, 35)
        Me.txtBxCalAnaIN.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txtBxCalAnaIN.Name = "txtBxCalAnaIN"
        Me.txtBxCalAnaIN.Size = New System.Drawing.Size(68, 26)
        Me.txtBxCalAnaIN.TabIndex = 3
        '
        'btnCal20mA
        '
        Me.btnCal20mA.Location = New System.Drawing.Point(184, 32)
        Me.btnCal20mA.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnCal20mA.Name = "btnCal20mA"
        Me.btnCal20mA.Size = New System.Drawing.Size(165, 35)
        Me.btnCal20mA.TabIndex = 2
        Me.btnCal20mA.Text = "20mA Kalibration"
        Me.btnCal20mA.UseVisualStyleBackColor = True
        '
        'GroupBox8
        '
        Me.GroupBox8.Location = New System.Drawing.Point(0, 166)
        Me.GroupBox8.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.GroupBox8.Size = New System.Drawing.Size(300, 72)
        Me.GroupBox8.TabIndex = 1
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "GroupBox8"
        '
        'btnCal4mA
        '
        Me.btnCal4mA.Location = New System.Drawing.Point(10, 31)
        Me.btnCal4mA.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnCal4mA.Name = "btnCal4mA"
        Me.btnCal4mA.Size = New System.Drawing.Size(165, 35)
        Me.btnCal4mA.TabIndex = 0
        Me.btnCal4mA.Text = "4mA Kalibration"
        Me.btnCal4mA.UseVisualStyleBackColor = True
        '
        'grpBxCalibNull
        '
        Me.grpBxCalibNull.Controls.Add(Me.lblCalibStatus2)
        Me.grpBxCalibNull.Controls.Add(Me.cbBxCalibStatusTmp)
        Me.grpBxCalibNull.Controls.Add(Me.btnCalStop)
        Me.grpBxCalibNull.Controls.Add(Me.btnCalStart)
        Me.grpBxCalibNull.Controls.Add(Me.grpBxCalDrive)
        Me.grpBxCalibNull.Location = New System.Drawing.Point(10, 31)
        Me.grpBxCalibNull.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.grpBxCalibNull.Name = "grpBxCalibNull"
        Me.grpBxCalibNull.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.grpBxCalibNull.Size = New System.Drawing.Size(626, 218)
        Me.grpBxCalibNull.TabIndex = 0
        Me.grpBxCalibNull.TabStop = False
        Me.grpBxCalibNull.Text = "Kalibration der Nullposition (ZU)"
        '
        'lblCalibStatus2
        '
        Me.lblCalibStatus2.AutoSize = True
        Me.lblCalibStatus2.Location = New System.Drawing.Point(423, 177)
        Me.lblCalibStatus2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblCalibStatus2.Name = "lblCalibStatus2"
        Me.lblCalibStatus2.Size = New System.Drawing.Size(135, 20)
        Me.lblCalibStatus2.TabIndex = 99
        Me.lblCalibStatus2.Text = "Kalibrationsstatus"
        '
        'cbBxCalibStatusTmp
        '
        Me.cbBxCalibStatusTmp.DropDownStyle = System.Windows.Forms.ComboBoxStyle.Simple
        Me.cbBxCalibStatusTmp.FormattingEnabled = True
        Me.cbBxCalibStatusTmp.Items.AddRange(New Object() {"(00) Anlaufstellung/ Standby", "(d0) Ruhestellungskontrolle", "(H0) Verzögerung", "(01) Gebläsevorlaufzeit", "(H1) Verzögerung", "(Ao) Maximale Leistung anfahren", "(d1) Abfrage Luftmangelsicherung", "(P1) Vorspülen", "(H2) Verzögerung", "(H7) Verzögerung", "(H8) Verzögerung", "(08) Betrieb/ Regelfreigabe", "(Ai) Zündleistung anfahren", "(d9) Luftüberwachung Nachspülzeit", "(P9) Nachspülen", "(Ac) Minimale Leistung anfahren", "(d0) Gebläse AUS-Kontrolle", "(C1) Ventilieren", "Störverriegelung", "Sicherheitsabschaltung", "(0.0.) Justierung der Klappe", "(tc) Ventilüberwachung", "(--) Gerät aus", "(03) Vorzündzeit", "(04) Sicherheitszeit 1", "(05) Flammenstabilisierungszeit 1", "(06) Sicherheitszeit 2", "(07) Flammenstabilisierungszeit 2", "(H8) Verzögerung", "(0.0.) Justierung der Klappe", "(A0) Kühlung", "(P0) Vorspülen", "(H0) Verzögerung", "(H1) Verzögerung", "(02) Sicherheitszeit 1", "(A2) Sicherheitszeit 1", "(03) Flammenstabilisierungszeit 1", "(A3) Flammenstabilisierungszeit 1", "(H4) Verzögerung", "(04) Betrieb Brenner 1", "(A4) Betrieb Brenner 1", "(A1) Luftvorlauf", "(H2) Verzögerung", "(H4) Verzögerung", "(H5) Verzögerung", "(06) Sicherheitszeit 2", "(A6) Sicherheitszeit 2", "(07) Flammenstabilisierungszeit 2", "(A7) Flammenstabilisierungszeit 2", "(H8) Verzögerung", "(08) Betrieb Brenner 2", "(A8) Betrieb Brenner 2", "(- ) -", "- -", "-", "-", "(A0) Luftnachlauf", "-", "-", "-", "-", "-", "-", "Keine Flamme", "Flamme detektiert", "TC Anlaufstellung / Standby", "Ventilprüfung erfolgreich", "Dichtheitsprüfung V1 aktiv", "Dichtheitsprüfung V2 aktiv", "Dichtheitsprüfung V2 OK, V1 aktiv", "Dichtheitsprüfung V1 OK, V2 aktiv", "Ventilprüfung fehlgeschlagen", "ZU-Position", "Kleinlastposition", "Zwischenposition", "Aufposition", "Öffnen", "Schließen", "Stopposition/Stillstand (3-Pkt-Schritt (BA5/BA10))", "MOTOR Stop durch BC-Soft oder Interner Fehler", "Kalibration aktiv", "Nullabgleich aktiv"})
        Me.cbBxCalibStatusTmp.Location = New System.Drawing.Point(10, 172)
        Me.cbBxCalibStatusTmp.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.cbBxCalibStatusTmp.Name = "cbBxCalibStatusTmp"
        Me.cbBxCalibStatusTmp.Size = New System.Drawing.Size(355, 29)
        Me.cbBxCalibStatusTmp.TabIndex = 98
        '
        'btnCalStop
        '
        Me.btnCalStop.Enabled = False
        Me.btnCalStop.Location = New System.Drawing.Point(428, 109)
        Me.btnCalStop.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnCalStop.Name = "btnCalStop"
        Me.btnCalStop.Size = New System.Drawing.Size(178, 35)
        Me.btnCalStop.TabIndex = 2
        Me.btnCalStop.Tag = "0"
        Me.btnCalStop.Text = "Kalibration abbrechen"
        Me.btnCalStop.UseVisualStyleBackColor = True
        '
        'btnCalStart
        '
        Me.btnCalStart.Enabled = False
        Me.btnCalStart.Location = New System.Drawing.Point(428, 58)
        Me.btnCalStart.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnCalStart.Name = "btnCalStart"
        Me.btnCalStart.Size = New System.Drawing.Size(178, 35)
        Me.btnCalStart.TabIndex = 1
        Me.btnCalStart.Tag = "0"
        Me.btnCalStart.Text = "Kalibration starten"
        Me.btnCalStart.UseVisualStyleBackColor = True
        '
        'grpBxCalDrive
        '
        Me.grpBxCalDrive.Controls.Add(Me.rbBVA)
        Me.grpBxCalDrive.Controls.Add(Me.rbBVH)
        Me.grpBxCalDrive.Location = New System.Drawing.Point(10, 38)
        Me.grpBxCalDrive.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.grpBxCalDrive.Name = "grpBxCalDrive"
        Me.grpBxCalDrive.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.grpBxCalDrive.Size = New System.Drawing.Size(356, 118)
        Me.grpBxCalDrive.TabIndex = 0
        Me.grpBxCalDrive.TabStop = False
        Me.grpBxCalDrive.Text = "Antrieb montiert auf"
        '
        'rbBVA
        '
        Me.rbBVA.AutoSize = True
        Me.rbBVA.Location = New System.Drawing.Point(9, 60)
        Me.rbBVA.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.rbBVA.Name = "rbBVA"
        Me.rbBVA.Size = New System.Drawing.Size(298, 24)
        Me.rbBVA.TabIndex = 1
        Me.rbBVA.Tag = "0"
        Me.rbBVA.Text = "BVA/BVG/VFC/LFC/BVAF/BVGF/frei"
        Me.rbBVA.UseVisualStyleBackColor = True
        '
        'rbBVH
        '
        Me.rbBVH.AutoSize = True
        Me.rbBVH.Location = New System.Drawing.Point(9, 25)
        Me.rbBVH.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.rbBVH.Name = "rbBVH"
        Me.rbBVH.Size = New System.Drawing.Size(125, 24)
        Me.rbBVH.TabIndex = 0
        Me.rbBVH.Tag = "0"
        Me.rbBVH.Text = "BVH / BVHS"
        Me.rbBVH.UseVisualStyleBackColor = True
        '
        'grpBxPositon
        '
        Me.grpBxPositon.Controls.Add(Me.Label10)
        Me.grpBxPositon.Controls.Add(Me.lblProcPos)
        Me.grpBxPositon.Controls.Add(Me.lblProcISTValue)
        Me.grpBxPositon.Controls.Add(Me.lblProcSOLLValue)
        Me.grpBxPositon.Controls.Add(Me.btnManPos)
        Me.grpBxPositon.Controls.Add(Me.txtBxSollPosGrd)
        Me.grpBxPositon.Controls.Add(Me.txtBxIstPosGrd)
        Me.grpBxPositon.Controls.Add(Me.txtBxSollPosProz)
        Me.grpBxPositon.Controls.Add(Me.txtBxIstPosProz)
        Me.grpBxPositon.Location = New System.Drawing.Point(24, 598)
        Me.grpBxPositon.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.grpBxPositon.Name = "grpBxPositon"
        Me.grpBxPositon.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.grpBxPositon.Size = New System.Drawing.Size(636, 182)
        Me.grpBxPositon.TabIndex = 95
        Me.grpBxPositon.TabStop = False
        Me.grpBxPositon.Text = "Position"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(264, 115)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(22, 20)
        Me.Label10.TabIndex = 107
        Me.Label10.Text = "[°]"
        '
        'lblProcPos
        '
        Me.lblProcPos.AutoSize = True
        Me.lblProcPos.Location = New System.Drawing.Point(264, 75)
        Me.lblProcPos.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblProcPos.Name = "lblProcPos"
        Me.lblProcPos.Size = New System.Drawing.Size(31, 20)
        Me.lblProcPos.TabIndex = 106
        Me.lblProcPos.Text = "[%]"
        '
        'lblProcISTValue
        '
        Me.lblProcISTValue.AutoSize = True
        Me.lblProcISTValue.Location = New System.Drawing.Point(148, 37)
        Me.lblProcISTValue.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblProcISTValue.Name = "lblProcISTValue"
        Me.lblProcISTValue.Size = New System.Drawing.Size(72, 20)
        Me.lblProcISTValue.TabIndex = 105
        Me.lblProcISTValue.Text = "IST Wert"
        '
        'lblProcSOLLValue
        '
        Me.lblProcSOLLValue.AutoSize = True
        Me.lblProcSOLLValue.Location = New System.Drawing.Point(16, 37)
        Me.lblProcSOLLValue.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblProcSOLLValue.Name = "lblProcSOLLValue"
        Me.lblProcSOLLValue.Size = New System.Drawing.Size(73, 20)
        Me.lblProcSOLLValue.TabIndex = 104
        Me.lblProcSOLLValue.Text = "Soll Wert"
        '
        'btnManPos
        '
        Me.btnManPos.Location = New System.Drawing.Point(434, 106)
        Me.btnManPos.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnManPos.Name = "btnManPos"
        Me.btnManPos.Size = New System.Drawing.Size(194, 35)
        Me.btnManPos.TabIndex = 103
        Me.btnManPos.Tag = "0"
        Me.btnManPos.Text = "Handbetrieb"
        Me.btnManPos.UseVisualStyleBackColor = True
        '
        'txtBxSollPosGrd
        '
        Me.txtBxSollPosGrd.BackColor = System.Drawing.SystemColors.Control
        Me.txtBxSollPosGrd.Location = New System.Drawing.Point(21, 111)
        Me.txtBxSollPosGrd.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txtBxSollPosGrd.Name = "txtBxSollPosGrd"
        Me.txtBxSollPosGrd.ReadOnly = True
        Me.txtBxSollPosGrd.Size = New System.Drawing.Size(84, 26)
        Me.txtBxSollPosGrd.TabIndex = 6
        '
        'txtBxIstPosGrd
        '
        Me.txtBxIstPosGrd.BackColor = System.Drawing.SystemColors.Control
        Me.txtBxIstPosGrd.Location = New System.Drawing.Point(153, 111)
        Me.txtBxIstPosGrd.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txtBxIstPosGrd.Name = "txtBxIstPosGrd"
        Me.txtBxIstPosGrd.ReadOnly = True
        Me.txtBxIstPosGrd.Size = New System.Drawing.Size(85, 26)
        Me.txtBxIstPosGrd.TabIndex = 5
        '
        'txtBxSollPosProz
        '
        Me.txtBxSollPosProz.AcceptsReturn = True
        Me.txtBxSollPosProz.BackColor = System.Drawing.SystemColors.Control
        Me.txtBxSollPosProz.Location = New System.Drawing.Point(21, 71)
        Me.txtBxSollPosProz.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txtBxSollPosProz.Name = "txtBxSollPosProz"
        Me.txtBxSollPosProz.ReadOnly = True
        Me.txtBxSollPosProz.Size = New System.Drawing.Size(84, 26)
        Me.txtBxSollPosProz.TabIndex = 4
        '
        'txtBxIstPosProz
        '
        Me.txtBxIstPosProz.BackColor = System.Drawing.SystemColors.Control
        Me.txtBxIstPosProz.Location = New System.Drawing.Point(153, 71)
        Me.txtBxIstPosProz.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txtBxIstPosProz.Name = "txtBxIstPosProz"
        Me.txtBxIstPosProz.ReadOnly = True
        Me.txtBxIstPosProz.Size = New System.Drawing.Size(85, 26)
        Me.txtBxIstPosProz.TabIndex = 3
        '
        'grpBxOut
        '
        Me.grpBxOut.BackColor = System.Drawing.Color.Transparent
        Me.grpBxOut.Controls.Add(Me.pctBxOut2)
        Me.grpBxOut.Controls.Add(Me.pctBxOut1)
        Me.grpBxOut.Controls.Add(Me.lblRO2)
        Me.grpBxOut.Controls.Add(Me.lblRO1)
        Me.grpBxOut.Location = New System.Drawing.Point(693, 598)
        Me.grpBxOut.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.grpBxOut.Name = "grpBxOut"
        Me.grpBxOut.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.grpBxOut.Size = New System.Drawing.Size(636, 174)
        Me.grpBxOut.TabIndex = 94
        Me.grpBxOut.TabStop = False
        Me.grpBxOut.Text = "Ausgangssignal"
        '
        'pctBxOut2
        '
        Me.pctBxOut2.Image = My.Resources.Resources.LED_PrideTo_inaktiv_17
        Me.pctBxOut2.InitialImage = My.Resources.Resources.LED_PrideTo_inaktiv_17
        Me.pctBxOut2.Location = New System.Drawing.Point(48, 85)
        Me.pctBxOut2.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.pctBxOut2.Name = "pctBxOut2"
        Me.pctBxOut2.Size = New System.Drawing.Size(26, 26)
        Me.pctBxOut2.TabIndex = 103
        Me.pctBxOut2.TabStop = False
        '
        'pctBxOut1
        '
        Me.pctBxOut1.Image = My.Resources.Resources.LED_PrideTo_inaktiv_17
        Me.pctBxOut1.InitialImage = My.Resources.Resources.LED_PrideTo_inaktiv_17
        Me.pctBxOut1.Location = New System.Drawing.Point(48, 45)
        Me.pctBxOut1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.pctBxOut1.Name = "pctBxOut1"
        Me.pctBxOut1.Size = New System.Drawing.Size(26, 26)
        Me.pctBxOut1.TabIndex = 102
        Me.pctBxOut1.TabStop = False
        '
        'lblRO2
        '
        Me.lblRO2.AutoSize = True
        Me.lblRO2.Location = New System.Drawing.Point(82, 91)
        Me.lblRO2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblRO2.Name = "lblRO2"
        Me.lblRO2.Size = New System.Drawing.Size(90, 20)
        Me.lblRO2.TabIndex = 100
        Me.lblRO2.Text = "Relais RO2"
        '
        'lblRO1
        '
        Me.lblRO1.AutoSize = True
        Me.lblRO1.Location = New System.Drawing.Point(82, 51)
        Me.lblRO1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblRO1.Name = "lblRO1"
        Me.lblRO1.Size = New System.Drawing.Size(90, 20)
        Me.lblRO1.TabIndex = 101
        Me.lblRO1.Text = "Relais RO1"
        '
        'grpBxIn
        '
        Me.grpBxIn.Controls.Add(Me.lblProcPrio)
        Me.grpBxIn.Controls.Add(Me.btnManSimIN)
        Me.grpBxIn.Controls.Add(Me.lblNegDI2)
        Me.grpBxIn.Controls.Add(Me.lblNegDI1)
        Me.grpBxIn.Controls.Add(Me.lblAnaIN)
        Me.grpBxIn.Controls.Add(Me.txtBxAnaIN)
        Me.grpBxIn.Controls.Add(Me.pctBxDigIN2)
        Me.grpBxIn.Controls.Add(Me.pctBxDigIN1)
        Me.grpBxIn.Controls.Add(Me.lblDigIN1)
        Me.grpBxIn.Controls.Add(Me.lblDigIN2)
        Me.grpBxIn.Location = New System.Drawing.Point(33, 790)
        Me.grpBxIn.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.grpBxIn.Name = "grpBxIn"
        Me.grpBxIn.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.grpBxIn.Size = New System.Drawing.Size(638, 191)
        Me.grpBxIn.TabIndex = 92
        Me.grpBxIn.TabStop = False
        Me.grpBxIn.Text = "Eingangssignal"
        '
        'lblProcPrio
        '
        Me.lblProcPrio.Location = New System.Drawing.Point(435, 38)
        Me.lblProcPrio.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblProcPrio.Name = "lblProcPrio"
        Me.lblProcPrio.Size = New System.Drawing.Size(194, 31)
        Me.lblProcPrio.TabIndex = 103
        '
        'btnManSimIN
        '
        Me.btnManSimIN.Location = New System.Drawing.Point(435, 126)
        Me.btnManSimIN.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnManSimIN.Name = "btnManSimIN"
        Me.btnManSimIN.Size = New System.Drawing.Size(194, 35)
        Me.btnManSimIN.TabIndex = 102
        Me.btnManSimIN.Tag = "0"
        Me.btnManSimIN.Text = "Handbetrieb"
        Me.btnManSimIN.UseVisualStyleBackColor = True
        '
        'lblNegDI2
        '
        Me.lblNegDI2.AutoSize = True
        Me.lblNegDI2.ForeColor = System.Drawing.Color.Red
        Me.lblNegDI2.Location = New System.Drawing.Point(216, 91)
        Me.lblNegDI2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblNegDI2.Name = "lblNegDI2"
        Me.lblNegDI2.Size = New System.Drawing.Size(141, 20)
        Me.lblNegDI2.TabIndex = 101
        Me.lblNegDI2.Text = "negative Logik DI2"
        Me.lblNegDI2.Visible = False
        '
        'lblNegDI1
        '
        Me.lblNegDI1.AutoSize = True
        Me.lblNegDI1.ForeColor = System.Drawing.Color.Red
        Me.lblNegDI1.Location = New System.Drawing.Point(216, 51)
        Me.lblNegDI1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblNegDI1.Name = "lblNegDI1"
        Me.lblNegDI1.Size = New System.Drawing.Size(141, 20)
        Me.lblNegDI1.TabIndex = 100
        Me.lblNegDI1.Text = "negative Logik DI1"
        Me.lblNegDI1.Visible = False
        '
        'lblAnaIN
        '
        Me.lblAnaIN.AutoSize = True
        Me.lblAnaIN.Location = New System.Drawing.Point(189, 126)
        Me.lblAnaIN.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblAnaIN.Name = "lblAnaIN"
        Me.lblAnaIN.Size = New System.Drawing.Size(184, 20)
        Me.lblAnaIN.TabIndex = 99
        Me.lblAnaIN.Text = "Analogeingang [4-20mA]"
        '
        'txtBxAnaIN
        '
        Me.txtBxAnaIN.BackColor = System.Drawing.SystemColors.Control
        Me.txtBxAnaIN.Location = New System.Drawing.Point(30, 122)
        Me.txtBxAnaIN.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txtBxAnaIN.Name = "txtBxAnaIN"
        Me.txtBxAnaIN.ReadOnly = True
        Me.txtBxAnaIN.Size = New System.Drawing.Size(148, 26)
        Me.txtBxAnaIN.TabIndex = 98
        '
        'pctBxDigIN2
        '
        Me.pctBxDigIN2.Enabled = False
        Me.pctBxDigIN2.Image = My.Resources.Resources.LED_PrideTo_inaktiv_17
        Me.pctBxDigIN2.InitialImage = My.Resources.Resources.LED_PrideTo_inaktiv_17
        Me.pctBxDigIN2.Location = New System.Drawing.Point(30, 85)
        Me.pctBxDigIN2.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.pctBxDigIN2.Name = "pctBxDigIN2"
        Me.pctBxDigIN2.Size = New System.Drawing.Size(26, 26)
        Me.pctBxDigIN2.TabIndex = 97
        Me.pctBxDigIN2.TabStop = False
        '
        'pctBxDigIN1
        '
        Me.pctBxDigIN1.Enabled = False
        Me.pctBxDigIN1.Image = My.Resources.Resources.LED_PrideTo_inaktiv_17
        Me.pctBxDigIN1.InitialImage = My.Resources.Resources.LED_PrideTo_inaktiv_17
        Me.pctBxDigIN1.Location = New System.Drawing.Point(30, 45)
        Me.pctBxDigIN1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.pctBxDigIN1.Name = "pctBxDigIN1"
        Me.pctBxDigIN1.Size = New System.Drawing.Size(26, 26)
        Me.pctBxDigIN1.TabIndex = 96
        Me.pctBxDigIN1.TabStop = False
        '
        'lblDigIN1
        '
        Me.lblDigIN1.AutoSize = True
        Me.lblDigIN1.Location = New System.Drawing.Point(64, 51)
        Me.lblDigIN1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblDigIN1.Name = "lblDigIN1"
        Me.lblDigIN1.Size = New System.Drawing.Size(140, 20)
        Me.lblDigIN1.TabIndex = 95
        Me.lblDigIN1.Text = "Digitaleingäng DI1"
        '
        'lblDigIN2
        '
        Me.lblDigIN2.AutoSize = True
        Me.lblDigIN2.Location = New System.Drawing.Point(64, 91)
        Me.lblDigIN2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblDigIN2.Name = "lblDigIN2"
        Me.lblDigIN2.Size = New System.Drawing.Size(140, 20)
        Me.lblDigIN2.TabIndex = 94
        Me.lblDigIN2.Text = "Digitaleingang DI2"
        '
        'grpBxStatus
        '
        Me.grpBxStatus.Controls.Add(Me.lblActorPos)
        Me.grpBxStatus.Controls.Add(Me.cbBxCalibStatus)
        Me.grpBxStatus.Controls.Add(Me.txtBxWarning)
        Me.grpBxStatus.Controls.Add(Me.lblWarning)
        Me.grpBxStatus.Controls.Add(Me.pctBxNull)
        Me.grpBxStatus.Controls.Add(Me.pctBxCalibration)
        Me.grpBxStatus.Controls.Add(Me.prgBrPosition)
        Me.grpBxStatus.Controls.Add(Me.pctBxManualMode)
        Me.grpBxStatus.Controls.Add(Me.lblHandbetrieb)
        Me.grpBxStatus.Controls.Add(Me.lblDevicState)
        Me.grpBxStatus.Controls.Add(Me.lblKalibration)
        Me.grpBxStatus.Controls.Add(Me.cbBxBetriebsStatus)
        Me.grpBxStatus.Controls.Add(Me.lblNullabgleich)
        Me.grpBxStatus.Controls.Add(Me.CbbxGeraeteStatus)
        Me.grpBxStatus.Controls.Add(Me.lblTemperature)
        Me.grpBxStatus.Controls.Add(Me.TxtBxFCode)
        Me.grpBxStatus.Controls.Add(Me.lblFCode)
        Me.grpBxStatus.Controls.Add(Me.txtBxtemperature)
        Me.grpBxStatus.Controls.Add(Me.lblOpState)
        Me.grpBxStatus.Location = New System.Drawing.Point(3, 6)
        Me.grpBxStatus.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.grpBxStatus.Name = "grpBxStatus"
        Me.grpBxStatus.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.grpBxStatus.Size = New System.Drawing.Size(865, 312)
        Me.grpBxStatus.TabIndex = 91
        Me.grpBxStatus.TabStop = False
        Me.grpBxStatus.Text = "Status"
        '
        'lblActorPos
        '
        Me.lblActorPos.AutoSize = True
        Me.lblActorPos.Location = New System.Drawing.Point(26, 240)
        Me.lblActorPos.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblActorPos.Name = "lblActorPos"
        Me.lblActorPos.Size = New System.Drawing.Size(185, 20)
        Me.lblActorPos.TabIndex = 98
        Me.lblActorPos.Text = "Klappenposition 0-100 %"
        '
        'cbBxCalibStatus
        '
        Me.cbBxCalibStatus.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.cbBxCalibStatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.Simple
        Me.cbBxCalibStatus.FormattingEnabled = True
        Me.cbBxCalibStatus.Items.AddRange(New Object() {"(00) Anlaufstellung/ Standby", "(d0) Ruhestellungskontrolle", "(H0) Verzögerung", "(01) Gebläsevorlaufzeit", "(H1) Verzögerung", "(Ao) Maximale Leistung anfahren", "(d1) Abfrage Luftmangelsicherung", "(P1) Vorspülen", "(H2) Verzögerung", "(H7) Verzögerung", "(H8) Verzögerung", "(08) Betrieb/ Regelfreigabe", "(Ai) Zündleistung anfahren", "(d9) Luftüberwachung Nachspülzeit", "(P9) Nachspülen", "(Ac) Minimale Leistung anfahren", "(d0) Gebläse AUS-Kontrolle", "(C1) Ventilieren", "Störverriegelung", "Sicherheitsabschaltung", "(0.0.) Justierung der Klappe", "(tc) Ventilüberwachung", "(--) Gerät aus", "(03) Vorzündzeit", "(04) Sicherheitszeit 1", "(05) Flammenstabilisierungszeit 1", "(06) Sicherheitszeit 2", "(07) Flammenstabilisierungszeit 2", "(H8) Verzögerung", "(0.0.) Justierung der Klappe", "(A0) Kühlung", "(P0) Vorspülen", "(H0) Verzögerung", "(H1) Verzögerung", "(02) Sicherheitszeit 1", "(A2) Sicherheitszeit 1", "(03) Flammenstabilisierungszeit 1", "(A3) Flammenstabilisierungszeit 1", "(H4) Verzögerung", "(04) Betrieb Brenner 1", "(A4) Betrieb Brenner 1", "(A1) Luftvorlauf", "(H2) Verzögerung", "(H4) Verzögerung", "(H5) Verzögerung", "(06) Sicherheitszeit 2", "(A6) Sicherheitszeit 2", "(07) Flammenstabilisierungszeit 2", "(A7) Flammenstabilisierungszeit 2", "(H8) Verzögerung", "(08) Betrieb Brenner 2", "(A8) Betrieb Brenner 2", "(- ) -", "- -", "-", "-", "(A0) Luftnachlauf", "-", "-", "-", "-", "-", "-", "Keine Flamme", "Flamme detektiert", "TC Anlaufstellung / Standby", "Ventilprüfung erfolgreich", "Dichtheitsprüfung V1 aktiv", "Dichtheitsprüfung V2 aktiv", "Dichtheitsprüfung V2 OK, V1 aktiv", "Dichtheitsprüfung V1 OK, V2 aktiv", "Ventilprüfung fehlgeschlagen", "ZU-Position", "Kleinlastposition", "Zwischenposition", "Aufposition", "Öffnen", "Schließen", "Stopposition/Stillstand (3-Pkt-Schritt (BA5/BA10))", "MOTOR Stop durch BC-Soft oder Interner Fehler", "Kalibration aktiv", "Nullabgleich aktiv"})
        Me.cbBxCalibStatus.Location = New System.Drawing.Point(243, 117)
        Me.cbBxCalibStatus.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.cbBxCalibStatus.Name = "cbBxCalibStatus"
        Me.cbBxCalibStatus.Size = New System.Drawing.Size(355, 29)
        Me.cbBxCalibStatus.TabIndex = 97
        Me.cbBxCalibStatus.Visible = False
        '
        'txtBxWarning
        '
        Me.txtBxWarning.BackColor = System.Drawing.SystemColors.Control
        Me.txtBxWarning.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.txtBxWarning.Location = New System.Drawing.Point(243, 155)
        Me.txtBxWarning.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txtBxWarning.Name = "txtBxWarning"
        Me.txtBxWarning.ReadOnly = True
        Me.txtBxWarning.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtBxWarning.Size = New System.Drawing.Size(355, 26)
        Me.txtBxWarning.TabIndex = 96
        Me.txtBxWarning.TabStop = False
        '
        'lblWarning
        '
        Me.lblWarning.AutoSize = True
        Me.lblWarning.Location = New System.Drawing.Point(26, 160)
        Me.lblWarning.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblWarning.Name = "lblWarning"
        Me.lblWarning.Size = New System.Drawing.Size(74, 20)
        Me.lblWarning.TabIndex = 95
        Me.lblWarning.Text = "Warnung"
        '
        'pctBxNull
        '
        Me.pctBxNull.Image = My.Resources.Resources.LED_PrideTo_inaktiv_17
        Me.pctBxNull.InitialImage = My.Resources.Resources.LED_PrideTo_inaktiv_17
        Me.pctBxNull.Location = New System.Drawing.Point(636, 115)
        Me.pctBxNull.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.pctBxNull.Name = "pctBxNull"
        Me.pctBxNull.Size = New System.Drawing.Size(26, 26)
        Me.pctBxNull.TabIndex = 93
        Me.pctBxNull.TabStop = False
        '
        'pctBxCalibration
        '
        Me.pctBxCalibration.Image = My.Resources.Resources.LED_PrideTo_inaktiv_17
        Me.pctBxCalibration.InitialImage = My.Resources.Resources.LED_PrideTo_inaktiv_17
        Me.pctBxCalibration.Location = New System.Drawing.Point(636, 75)
        Me.pctBxCalibration.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.pctBxCalibration.Name = "pctBxCalibration"
        Me.pctBxCalibration.Size = New System.Drawing.Size(26, 26)
        Me.pctBxCalibration.TabIndex = 92
        Me.pctBxCalibration.TabStop = False
        '
        'prgBrPosition
        '
        Me.prgBrPosition.Location = New System.Drawing.Point(243, 231)
        Me.prgBrPosition.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.prgBrPosition.Name = "prgBrPosition"
        Me.prgBrPosition.Size = New System.Drawing.Size(357, 35)
        Me.prgBrPosition.TabIndex = 7
        '
        'pctBxManualMode
        '
        Me.pctBxManualMode.Image = My.Resources.Resources.LED_PrideTo_inaktiv_17
        Me.pctBxManualMode.InitialImage = My.Resources.Resources.LED_PrideTo_inaktiv_17
        Me.pctBxManualMode.Location = New System.Drawing.Point(636, 35)
        Me.pctBxManualMode.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.pctBxManualMode.Name = "pctBxManualMode"
        Me.pctBxManualMode.Size = New System.Drawing.Size(26, 26)
        Me.pctBxManualMode.TabIndex = 91
        Me.pctBxManualMode.TabStop = False
        '
        'lblHandbetrieb
        '
        Me.lblHandbetrieb.AutoSize = True
        Me.lblHandbetrieb.Location = New System.Drawing.Point(670, 42)
        Me.lblHandbetrieb.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblHandbetrieb.Name = "lblHandbetrieb"
        Me.lblHandbetrieb.Size = New System.Drawing.Size(97, 20)
        Me.lblHandbetrieb.TabIndex = 90
        Me.lblHandbetrieb.Text = "Handbetrieb"
        '
        'lblDevicState
        '
        Me.lblDevicState.AutoSize = True
        Me.lblDevicState.Location = New System.Drawing.Point(26, 42)
        Me.lblDevicState.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblDevicState.Name = "lblDevicState"
        Me.lblDevicState.Size = New System.Drawing.Size(103, 20)
        Me.lblDevicState.TabIndex = 84
        Me.lblDevicState.Text = "Gerätestatus"
        '
        'lblKalibration
        '
        Me.lblKalibration.AutoSize = True
        Me.lblKalibration.Location = New System.Drawing.Point(670, 82)
        Me.lblKalibration.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblKalibration.Name = "lblKalibration"
        Me.lblKalibration.Size = New System.Drawing.Size(83, 20)
        Me.lblKalibration.TabIndex = 89
        Me.lblKalibration.Text = "Kalibration"
        '
        'cbBxBetriebsStatus
        '
        Me.cbBxBetriebsStatus.BackColor = System.Drawing.SystemColors.Control
        Me.cbBxBetriebsStatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.Simple
        Me.cbBxBetriebsStatus.FormattingEnabled = True
        Me.cbBxBetriebsStatus.Items.AddRange(New Object() {"(00) Anlaufstellung/ Standby", "(d0) Ruhestellungskontrolle", "(H0) Verzögerung", "(01) Gebläsevorlaufzeit", "(H1) Verzögerung", "(Ao) Maximale Leistung anfahren", "(d1) Abfrage Luftmangelsicherung", "(P1) Vorspülen", "(H2) Verzögerung", "(H7) Verzögerung", "(H8) Verzögerung", "(08) Betrieb/ Regelfreigabe", "(Ai) Zündleistung anfahren", "(d9) Luftüberwachung Nachspülzeit", "(P9) Nachspülen", "(Ac) Minimale Leistung anfahren", "(d0) Gebläse AUS-Kontrolle", "(C1) Ventilieren", "Störverriegelung", "Sicherheitsabschaltung", "(0.0.) Justierung der Klappe", "(tc) Ventilüberwachung", "(--) Gerät aus", "(03) Vorzündzeit", "(04) Sicherheitszeit 1", "(05) Flammenstabilisierungszeit 1", "(06) Sicherheitszeit 2", "(07) Flammenstabilisierungszeit 2", "(H8) Verzögerung", "(0.0.) Justierung der Klappe", "(A0) Kühlung", "(P0) Vorspülen", "(H0) Verzögerung", "(H1) Verzögerung", "(02) Sicherheitszeit 1", "(A2) Sicherheitszeit 1", "(03) Flammenstabilisierungszeit 1", "(A3) Flammenstabilisierungszeit 1", "(H4) Verzögerung", "(04) Betrieb Brenner 1", "(A4) Betrieb Brenner 1", "(A1) Luftvorlauf", "(H2) Verzögerung", "(H4) Verzögerung", "(H5) Verzögerung", "(06) Sicherheitszeit 2", "(A6) Sicherheitszeit 2", "(07) Flammenstabilisierungszeit 2", "(A7) Flammenstabilisierungszeit 2", "(H8) Verzögerung", "(08) Betrieb Brenner 2", "(A8) Betrieb Brenner 2", "(- ) -", "- -", "-", "-", "(A0) Luftnachlauf", "-", "-", "-", "-", "-", "-", "Keine Flamme", "Flamme detektiert", "TC Anlaufstellung / Standby", "Ventilprüfung erfolgreich", "Dichtheitsprüfung V1 aktiv", "Dichtheitsprüfung V2 aktiv", "Dichtheitsprüfung V2 OK, V1 aktiv", "Dichtheitsprüfung V1 OK, V2 aktiv", "Ventilprüfung fehlgeschlagen", "ZU-Position", "Kleinlastposition", "Zwischenposition", "Aufposition", "Öffnen", "Schließen", "Stopposition/Stillstand (3-Pkt-Schritt (BA5/BA10))", "MOTOR Stop durch BC-Soft oder Interner Fehler", "Kalibration aktiv", "Nullabgleich aktiv"})
        Me.cbBxBetriebsStatus.Location = New System.Drawing.Point(243, 77)
        Me.cbBxBetriebsStatus.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.cbBxBetriebsStatus.Name = "cbBxBetriebsStatus"
        Me.cbBxBetriebsStatus.Size = New System.Drawing.Size(355, 29)
        Me.cbBxBetriebsStatus.TabIndex = 17
        '
        'lblNullabgleich
        '
        Me.lblNullabgleich.AutoSize = True
        Me.lblNullabgleich.Location = New System.Drawing.Point(670, 122)
        Me.lblNullabgleich.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblNullabgleich.Name = "lblNullabgleich"
        Me.lblNullabgleich.Size = New System.Drawing.Size(94, 20)
        Me.lblNullabgleich.TabIndex = 88
        Me.lblNullabgleich.Text = "Nullabgleich"
        '
        'CbbxGeraeteStatus
        '
        Me.CbbxGeraeteStatus.BackColor = System.Drawing.SystemColors.Control
        Me.CbbxGeraeteStatus.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.CbbxGeraeteStatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.Simple
        Me.CbbxGeraeteStatus.ForeColor = System.Drawing.Color.Black
        Me.CbbxGeraeteStatus.FormattingEnabled = True
        Me.CbbxGeraeteStatus.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "240"})
        Me.CbbxGeraeteStatus.Location = New System.Drawing.Point(243, 37)
        Me.CbbxGeraeteStatus.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.CbbxGeraeteStatus.Name = "CbbxGeraeteStatus"
        Me.CbbxGeraeteStatus.Size = New System.Drawing.Size(355, 29)
        Me.CbbxGeraeteStatus.TabIndex = 16
        '
        'lblTemperature
        '
        Me.lblTemperature.AutoSize = True
        Me.lblTemperature.Location = New System.Drawing.Point(26, 198)
        Me.lblTemperature.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblTemperature.Name = "lblTemperature"
        Me.lblTemperature.Size = New System.Drawing.Size(91, 20)
        Me.lblTemperature.TabIndex = 87
        Me.lblTemperature.Text = "Temperatur"
        '
        'TxtBxFCode
        '
        Me.TxtBxFCode.BackColor = System.Drawing.SystemColors.Control
        Me.TxtBxFCode.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.TxtBxFCode.Location = New System.Drawing.Point(243, 117)
        Me.TxtBxFCode.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TxtBxFCode.Name = "TxtBxFCode"
        Me.TxtBxFCode.ReadOnly = True
        Me.TxtBxFCode.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TxtBxFCode.Size = New System.Drawing.Size(355, 26)
        Me.TxtBxFCode.TabIndex = 6
        Me.TxtBxFCode.TabStop = False
        '
        'lblFCode
        '
        Me.lblFCode.AutoSize = True
        Me.lblFCode.Location = New System.Drawing.Point(26, 122)
        Me.lblFCode.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblFCode.Name = "lblFCode"
        Me.lblFCode.Size = New System.Drawing.Size(89, 20)
        Me.lblFCode.TabIndex = 86
        Me.lblFCode.Text = "Fehlercode"
        '
        'txtBxtemperature
        '
        Me.txtBxtemperature.BackColor = System.Drawing.SystemColors.Control
        Me.txtBxtemperature.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.txtBxtemperature.Location = New System.Drawing.Point(243, 194)
        Me.txtBxtemperature.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txtBxtemperature.Name = "txtBxtemperature"
        Me.txtBxtemperature.ReadOnly = True
        Me.txtBxtemperature.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtBxtemperature.Size = New System.Drawing.Size(355, 26)
        Me.txtBxtemperature.TabIndex = 83
        Me.txtBxtemperature.TabStop = False
        '
        'lblOpState
        '
        Me.lblOpState.AutoSize = True
        Me.lblOpState.Location = New System.Drawing.Point(26, 82)
        Me.lblOpState.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblOpState.Name = "lblOpState"
        Me.lblOpState.Size = New System.Drawing.Size(112, 20)
        Me.lblOpState.TabIndex = 85
        Me.lblOpState.Text = "Betriebsstatus"
        '
        'TbPgParameters
        '
        Me.TbPgParameters.Controls.Add(Me.GrpBxParasFile)
        Me.TbPgParameters.Controls.Add(Me.GrpBxParaTool)
        Me.TbPgParameters.Controls.Add(Me.GrpBxParasDev)
        Me.TbPgParameters.Controls.Add(Me.ProgBarParas)
        Me.TbPgParameters.Controls.Add(Me.TCParameter)
        Me.TbPgParameters.Location = New System.Drawing.Point(4, 29)
        Me.TbPgParameters.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TbPgParameters.Name = "TbPgParameters"
        Me.TbPgParameters.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TbPgParameters.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TbPgParameters.Size = New System.Drawing.Size(1290, 845)
        Me.TbPgParameters.TabIndex = 7
        Me.TbPgParameters.Text = "Parameter"
        Me.TbPgParameters.UseVisualStyleBackColor = True
        '
        'GrpBxParasFile
        '
        Me.GrpBxParasFile.Controls.Add(Me.btnImport)
        Me.GrpBxParasFile.Controls.Add(Me.BtnSave)
        Me.GrpBxParasFile.Controls.Add(Me.BtnLoad)
        Me.GrpBxParasFile.Location = New System.Drawing.Point(716, 740)
        Me.GrpBxParasFile.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.GrpBxParasFile.Name = "GrpBxParasFile"
        Me.GrpBxParasFile.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.GrpBxParasFile.Size = New System.Drawing.Size(550, 71)
        Me.GrpBxParasFile.TabIndex = 19
        Me.GrpBxParasFile.TabStop = False
        Me.GrpBxParasFile.Text = "Projektdaten"
        '
        'btnImport
        '
        Me.btnImport.Location = New System.Drawing.Point(369, 23)
        Me.btnImport.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnImport.Name = "btnImport"
        Me.btnImport.Size = New System.Drawing.Size(171, 38)
        Me.btnImport.TabIndex = 18
        Me.btnImport.Text = "Importieren"
        Me.btnImport.UseVisualStyleBackColor = True
        '
        'BtnSave
        '
        Me.BtnSave.Location = New System.Drawing.Point(189, 23)
        Me.BtnSave.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(171, 38)
        Me.BtnSave.TabIndex = 17
        Me.BtnSave.Text = "Save"
        Me.BtnSave.UseVisualStyleBackColor = True
        '
        'BtnLoad
        '
        Me.BtnLoad.Location = New System.Drawing.Point(9, 23)
        Me.BtnLoad.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.BtnLoad.Name = "BtnLoad"
        Me.BtnLoad.Size = New System.Drawing.Size(171, 38)
        Me.BtnLoad.TabIndex = 16
        Me.BtnLoad.Text = "Load"
        Me.BtnLoad.UseVisualStyleBackColor = True
        '
        'GrpBxParaTool
        '
        Me.GrpBxParaTool.Controls.Add(Me.BtnValidateParas)
        Me.GrpBxParaTool.Controls.Add(Me.BtnSetDefaultParas)
        Me.GrpBxParaTool.Location = New System.Drawing.Point(428, 740)
        Me.GrpBxParaTool.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.GrpBxParaTool.Name = "GrpBxParaTool"
        Me.GrpBxParaTool.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.GrpBxParaTool.Size = New System.Drawing.Size(400, 71)
        Me.GrpBxParaTool.TabIndex = 18
        Me.GrpBxParaTool.TabStop = False
        Me.GrpBxParaTool.Visible = False
        '
        'BtnValidateParas
        '
        Me.BtnValidateParas.Location = New System.Drawing.Point(220, 23)
        Me.BtnValidateParas.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.BtnValidateParas.Name = "BtnValidateParas"
        Me.BtnValidateParas.Size = New System.Drawing.Size(171, 38)
        Me.BtnValidateParas.TabIndex = 13
        Me.BtnValidateParas.Text = "ValidateParas"
        Me.BtnValidateParas.UseVisualStyleBackColor = True
        '
        'BtnSetDefaultParas
        '
        Me.BtnSetDefaultParas.Location = New System.Drawing.Point(8, 23)
        Me.BtnSetDefaultParas.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.BtnSetDefaultParas.Name = "BtnSetDefaultParas"
        Me.BtnSetDefaultParas.Size = New System.Drawing.Size(171, 38)
        Me.BtnSetDefaultParas.TabIndex = 12
        Me.BtnSetDefaultParas.Text = "SetDefaultParas"
        Me.BtnSetDefaultParas.UseVisualStyleBackColor = True
        '
        'GrpBxParasDev
        '
        Me.GrpBxParasDev.Controls.Add(Me.BtnParasWrite)
        Me.GrpBxParasDev.Controls.Add(Me.BtnParasRead)
        Me.GrpBxParasDev.Location = New System.Drawing.Point(4, 740)
        Me.GrpBxParasDev.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.GrpBxParasDev.Name = "GrpBxParasDev"
        Me.GrpBxParasDev.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.GrpBxParasDev.Size = New System.Drawing.Size(369, 71)
        Me.GrpBxParasDev.TabIndex = 17
        Me.GrpBxParasDev.TabStop = False
        Me.GrpBxParasDev.Text = "Gerät"
        '
        'BtnParasWrite
        '
        Me.BtnParasWrite.Location = New System.Drawing.Point(188, 23)
        Me.BtnParasWrite.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.BtnParasWrite.Name = "BtnParasWrite"
        Me.BtnParasWrite.Size = New System.Drawing.Size(171, 38)
        Me.BtnParasWrite.TabIndex = 7
        Me.BtnParasWrite.Text = "Eintragen"
        Me.BtnParasWrite.UseVisualStyleBackColor = True
        '
        'BtnParasRead
        '
        Me.BtnParasRead.Location = New System.Drawing.Point(8, 23)
        Me.BtnParasRead.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.BtnParasRead.Name = "BtnParasRead"
        Me.BtnParasRead.Size = New System.Drawing.Size(171, 38)
        Me.BtnParasRead.TabIndex = 6
        Me.BtnParasRead.Text = "Auslesen"
        Me.BtnParasRead.UseVisualStyleBackColor = True
        '
        'ProgBarParas
        '
        Me.ProgBarParas.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.ProgBarParas.Location = New System.Drawing.Point(4, 822)
        Me.ProgBarParas.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.ProgBarParas.Name = "ProgBarParas"
        Me.ProgBarParas.Size = New System.Drawing.Size(1282, 18)
        Me.ProgBarParas.TabIndex = 7
        Me.ProgBarParas.Visible = False
        '
        'TCParameter
        '
        Me.TCParameter.Controls.Add(Me.TbPgLimits)
        Me.TCParameter.Controls.Add(Me.TbPgIO)
        Me.TCParameter.Controls.Add(Me.TbPgExtras)
        Me.TCParameter.Dock = System.Windows.Forms.DockStyle.Top
        Me.TCParameter.ItemSize = New System.Drawing.Size(75, 18)
        Me.TCParameter.Location = New System.Drawing.Point(4, 5)
        Me.TCParameter.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TCParameter.Name = "TCParameter"
        Me.TCParameter.SelectedIndex = 0
        Me.TCParameter.Size = New System.Drawing.Size(1282, 726)
        Me.TCParameter.TabIndex = 0
        '
        'TbPgLimits
        '
        Me.TbPgLimits.AutoScroll = True
        Me.TbPgLimits.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.TbPgLimits.Controls.Add(Me.BVCurve1)
        Me.TbPgLimits.Controls.Add(Me.pcBxOpBehave)
        Me.TbPgLimits.Controls.Add(Me.lblParaSet)
        Me.TbPgLimits.Controls.Add(Me.lbl_t4)
        Me.TbPgLimits.Controls.Add(Me.txtBx_t4)
        Me.TbPgLimits.Controls.Add(Me.cbBxParaSet)
        Me.TbPgLimits.Controls.Add(Me.lbl_t2)
        Me.TbPgLimits.Controls.Add(Me.txtBx_t2)
        Me.TbPgLimits.Controls.Add(Me.lbl_t3)
        Me.TbPgLimits.Controls.Add(Me.txtBx_t3)
        Me.TbPgLimits.Controls.Add(Me.lbl_t5)
        Me.TbPgLimits.Controls.Add(Me.txtBx_t5)
        Me.TbPgLimits.Controls.Add(Me.lbl_t6)
        Me.TbPgLimits.Controls.Add(Me.txtBx_t6)
        Me.TbPgLimits.Controls.Add(Me.lbl_t1)
        Me.TbPgLimits.Controls.Add(Me.txtBx_t1)
        Me.TbPgLimits.Controls.Add(Me.lblMidPos)
        Me.TbPgLimits.Controls.Add(Me.txtBxMid)
        Me.TbPgLimits.Controls.Add(Me.lblLowPos)
        Me.TbPgLimits.Controls.Add(Me.txtBxLow)
        Me.TbPgLimits.Controls.Add(Me.lblHighPos)
        Me.TbPgLimits.Controls.Add(Me.txtBxHigh)
        Me.TbPgLimits.Controls.Add(Me.grpBxCurve2)
        Me.TbPgLimits.Controls.Add(Me.ckBxShowCurve)
        Me.TbPgLimits.Controls.Add(Me.grpBxCurve1)
        Me.TbPgLimits.Controls.Add(Me.grpBxRuntime)
        Me.TbPgLimits.Controls.Add(Me.grpBxPriority)
        Me.TbPgLimits.Controls.Add(Me.lblOperation)
        Me.TbPgLimits.Controls.Add(Me.cbBxOpBehave)
        Me.TbPgLimits.Location = New System.Drawing.Point(4, 22)
        Me.TbPgLimits.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TbPgLimits.Name = "TbPgLimits"
        Me.TbPgLimits.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TbPgLimits.Size = New System.Drawing.Size(1274, 700)
        Me.TbPgLimits.TabIndex = 0
        Me.TbPgLimits.Text = "Betriebsverhalten"
        Me.TbPgLimits.UseVisualStyleBackColor = True
        '
        'BVCurve1
        '
        ChartArea1.AxisX.Maximum = 20.0R
        ChartArea1.AxisX.Minimum = 4.0R
        ChartArea1.AxisX.Title = "[mA]"
        ChartArea1.AxisX.TitleAlignment = System.Drawing.StringAlignment.Far
        ChartArea1.AxisY.Maximum = 100.0R
        ChartArea1.AxisY.Minimum = 0.0R
        ChartArea1.AxisY.Title = "Position [%]"
        ChartArea1.AxisY.TitleAlignment = System.Drawing.StringAlignment.Far
        ChartArea1.CursorX.AutoScroll = False
        ChartArea1.Name = "ChartArea1"
        Me.BVCurve1.ChartAreas.Add(ChartArea1)
        Me.BVCurve1.Location = New System.Drawing.Point(74, 597)
        Me.BVCurve1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.BVCurve1.Name = "BVCurve1"
        Me.BVCurve1.PaletteCustomColors = New System.Drawing.Color() {System.Drawing.Color.Blue, System.Drawing.Color.Red}
        Series1.ChartArea = "ChartArea1"
        Series1.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Line
        Series1.Name = "Curve1"
        Series2.ChartArea = "ChartArea1"
        Series2.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Line
        Series2.Name = "Curve2"
        Me.BVCurve1.Series.Add(Series1)
        Me.BVCurve1.Series.Add(Series2)
        Me.BVCurve1.Size = New System.Drawing.Size(450, 462)
        Me.BVCurve1.TabIndex = 35
        Me.BVCurve1.Text = "Chart1"
        Me.BVCurve1.Visible = False
        '
        'pcBxOpBehave
        '
        Me.pcBxOpBehave.BackColor = System.Drawing.SystemColors.Control
        Me.pcBxOpBehave.Location = New System.Drawing.Point(10, 65)
        Me.pcBxOpBehave.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.pcBxOpBehave.Name = "pcBxOpBehave"
        Me.pcBxOpBehave.Size = New System.Drawing.Size(639, 311)
        Me.pcBxOpBehave.TabIndex = 34
        Me.pcBxOpBehave.TabStop = False
        '
        'lblParaSet
        '
        Me.lblParaSet.AutoSize = True
        Me.lblParaSet.Location = New System.Drawing.Point(306, 534)
        Me.lblParaSet.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblParaSet.Name = "lblParaSet"
        Me.lblParaSet.Size = New System.Drawing.Size(122, 20)
        Me.lblParaSet.TabIndex = 29
        Me.lblParaSet.Text = "Parametersätze"
        '
        'lbl_t4
        '
        Me.lbl_t4.AutoSize = True
        Me.lbl_t4.Location = New System.Drawing.Point(747, 198)
        Me.lbl_t4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_t4.Name = "lbl_t4"
        Me.lbl_t4.Size = New System.Drawing.Size(51, 20)
        Me.lbl_t4.TabIndex = 33
        Me.lbl_t4.Text = "[s]   t4"
        '
        'txtBx_t4
        '
        Me.txtBx_t4.Location = New System.Drawing.Point(684, 194)
        Me.txtBx_t4.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.txtBx_t4.Name = "txtBx_t4"
        Me.txtBx_t4.Size = New System.Drawing.Size(52, 26)
        Me.txtBx_t4.TabIndex = 32
        Me.txtBx_t4.Tag = "0"
        Me.ToolTipFCU.SetToolTip(Me.txtBx_t4, "Wertebereich 0 - 25,5s")
        '
        'cbBxParaSet
        '
        Me.cbBxParaSet.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbBxParaSet.FormattingEnabled = True
        Me.cbBxParaSet.Location = New System.Drawing.Point(10, 529)
        Me.cbBxParaSet.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.cbBxParaSet.Name = "cbBxParaSet"
        Me.cbBxParaSet.Size = New System.Drawing.Size(284, 28)
        Me.cbBxParaSet.TabIndex = 28
        Me.cbBxParaSet.Visible = False
        '
        'lbl_t2
        '
        Me.lbl_t2.AutoSize = True
        Me.lbl_t2.Location = New System.Drawing.Point(747, 131)
        Me.lbl_t2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_t2.Name = "lbl_t2"
        Me.lbl_t2.Size = New System.Drawing.Size(51, 20)
        Me.lbl_t2.TabIndex = 27
        Me.lbl_t2.Text = "[s]   t2"
        '
        'txtBx_t2
        '
        Me.txtBx_t2.Location = New System.Drawing.Point(684, 126)
        Me.txtBx_t2.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txtBx_t2.Name = "txtBx_t2"
        Me.txtBx_t2.Size = New System.Drawing.Size(52, 26)
        Me.txtBx_t2.TabIndex = 26
        Me.txtBx_t2.Tag = "0"
        Me.ToolTipFCU.SetToolTip(Me.txtBx_t2, "Wertebereich 0 - 25,5s")
        '
        'lbl_t3
        '
        Me.lbl_t3.AutoSize = True
        Me.lbl_t3.Location = New System.Drawing.Point(747, 165)
        Me.lbl_t3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_t3.Name = "lbl_t3"
        Me.lbl_t3.Size = New System.Drawing.Size(51, 20)
        Me.lbl_t3.TabIndex = 25
        Me.lbl_t3.Text = "[s]   t3"
        '
        'txtBx_t3
        '
        Me.txtBx_t3.Location = New System.Drawing.Point(684, 160)
        Me.txtBx_t3.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.txtBx_t3.Name = "txtBx_t3"
        Me.txtBx_t3.Size = New System.Drawing.Size(52, 26)
        Me.txtBx_t3.TabIndex = 24
        Me.txtBx_t3.Tag = "0"
        Me.ToolTipFCU.SetToolTip(Me.txtBx_t3, "Wertebereich 0 - 25,5s")
        '
        'lbl_t5
        '
        Me.lbl_t5.AutoSize = True
        Me.lbl_t5.Location = New System.Drawing.Point(747, 232)
        Me.lbl_t5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_t5.Name = "lbl_t5"
        Me.lbl_t5.Size = New System.Drawing.Size(51, 20)
        Me.lbl_t5.TabIndex = 23
    End Sub

End Class
