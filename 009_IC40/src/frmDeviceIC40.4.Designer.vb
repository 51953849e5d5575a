Partial Class frmDeviceIC40
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart4()
        GrpBxPassword.Controls.Add(LblPIN)
        GrpBxPassword.Controls.Add(TxtBxNewPIN2)
        GrpBxPassword.Controls.Add(TxtBxNewPIN)
        GrpBxPassword.Controls.Add(TxtBxPIN)
        GrpBxPassword.Controls.Add(BtnChangePIN)
        GrpBxPassword.Location = New System.Drawing.Point(609, 9)
        GrpBxPassword.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        GrpBxPassword.Name = "GrpBxPassword"
        GrpBxPassword.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        GrpBxPassword.Size = New System.Drawing.Size(555, 180)
        GrpBxPassword.TabIndex = 8
        GrpBxPassword.TabStop = False
        GrpBxPassword.Text = "PIN ändern"
        GrpBxPassword.Visible = False
        '
        'LblNewPIN2
        '
        LblNewPIN2.AutoSize = True
        LblNewPIN2.Location = New System.Drawing.Point(218, 74)
        LblNewPIN2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        LblNewPIN2.Name = "LblNewPIN2"
        LblNewPIN2.Size = New System.Drawing.Size(138, 20)
        LblNewPIN2.TabIndex = 6
        LblNewPIN2.Text = "PIN-Wiederholung"
        '
        'LblNewPIN
        '
        LblNewPIN.AutoSize = True
        LblNewPIN.Location = New System.Drawing.Point(218, 34)
        LblNewPIN.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        LblNewPIN.Name = "LblNewPIN"
        LblNewPIN.Size = New System.Drawing.Size(77, 20)
        LblNewPIN.TabIndex = 5
        LblNewPIN.Text = "Neue PIN"
        '
        'LblPIN
        '
        LblPIN.AutoSize = True
        LblPIN.Location = New System.Drawing.Point(432, 129)
        LblPIN.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        LblPIN.Name = "LblPIN"
        LblPIN.Size = New System.Drawing.Size(35, 20)
        LblPIN.TabIndex = 4
        LblPIN.Text = "PIN"
        LblPIN.Visible = False
        '
        'TxtBxNewPIN2
        '
        TxtBxNewPIN2.Location = New System.Drawing.Point(22, 69)
        TxtBxNewPIN2.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        TxtBxNewPIN2.MaxLength = 4
        TxtBxNewPIN2.Name = "TxtBxNewPIN2"
        TxtBxNewPIN2.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        TxtBxNewPIN2.Size = New System.Drawing.Size(148, 26)
        TxtBxNewPIN2.TabIndex = 1
        TxtBxNewPIN2.UseSystemPasswordChar = True
        '
        'TxtBxNewPIN
        '
        TxtBxNewPIN.Location = New System.Drawing.Point(22, 29)
        TxtBxNewPIN.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        TxtBxNewPIN.MaxLength = 4
        TxtBxNewPIN.Name = "TxtBxNewPIN"
        TxtBxNewPIN.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        TxtBxNewPIN.RightToLeft = System.Windows.Forms.RightToLeft.No
        TxtBxNewPIN.Size = New System.Drawing.Size(148, 26)
        TxtBxNewPIN.TabIndex = 0
        TxtBxNewPIN.UseSystemPasswordChar = True
        '
        'TxtBxPIN
        '
        TxtBxPIN.Location = New System.Drawing.Point(237, 125)
        TxtBxPIN.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        TxtBxPIN.MaxLength = 4
        TxtBxPIN.Name = "TxtBxPIN"
        TxtBxPIN.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        TxtBxPIN.Size = New System.Drawing.Size(148, 26)
        TxtBxPIN.TabIndex = 1
        TxtBxPIN.UseSystemPasswordChar = True
        TxtBxPIN.Visible = False
        '
        'BtnChangePIN
        '
        BtnChangePIN.Location = New System.Drawing.Point(22, 125)
        BtnChangePIN.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        BtnChangePIN.Name = "BtnChangePIN"
        BtnChangePIN.Size = New System.Drawing.Size(150, 35)
        BtnChangePIN.TabIndex = 2
        BtnChangePIN.Text = "OK"
        BtnChangePIN.UseVisualStyleBackColor = True
        '
        'TbPgStat
        '
        TbPgStat.AutoScroll = True
        TbPgStat.Controls.Add(TCStat)
        TbPgStat.Location = New System.Drawing.Point(4, 29)
        TbPgStat.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        TbPgStat.Name = "TbPgStat"
        TbPgStat.Size = New System.Drawing.Size(1290, 845)
        TbPgStat.TabIndex = 8
        TbPgStat.Text = "Statistik"
        TbPgStat.UseVisualStyleBackColor = True
        '
        'TCStat
        '
        TCStat.Controls.Add(TbPgUserStat_)
        TCStat.Controls.Add(TbPgStat_ges)
        TCStat.Controls.Add(TbPgStat_Hist)
        TCStat.Dock = System.Windows.Forms.DockStyle.Fill
        TCStat.Location = New System.Drawing.Point(0, 0)
        TCStat.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        TCStat.Name = "TCStat"
        TCStat.SelectedIndex = 0
        TCStat.Size = New System.Drawing.Size(1290, 845)
        TCStat.TabIndex = 0
        '
        'TbPgUserStat_
        '
        TbPgUserStat_.Controls.Add(lblUserStatRes)
        TbPgUserStat_.Controls.Add(grpBxUserStatStatus)
        TbPgUserStat_.Controls.Add(GrpBxUserTimeCnt)
        TbPgUserStat_.Controls.Add(GrpBxUserMaxValue)
        TbPgUserStat_.Controls.Add(GrpBxUserCounter1)
        TbPgUserStat_.Controls.Add(ProgressBarUserStat)
        TbPgUserStat_.Controls.Add(txtBxResUserStat)
        TbPgUserStat_.Controls.Add(GrpBxUserErrors1)
        TbPgUserStat_.Controls.Add(BtnResetUserStat)
        TbPgUserStat_.Controls.Add(BtnReadUserStat)
        TbPgUserStat_.Location = New System.Drawing.Point(4, 29)
        TbPgUserStat_.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        TbPgUserStat_.Name = "TbPgUserStat_"
        TbPgUserStat_.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        TbPgUserStat_.Size = New System.Drawing.Size(1282, 812)
        TbPgUserStat_.TabIndex = 0
        TbPgUserStat_.Text = "Betreiber"
        TbPgUserStat_.UseVisualStyleBackColor = True
        '
        'lblUserStatRes
        '
        lblUserStatRes.AutoSize = True
        lblUserStatRes.Location = New System.Drawing.Point(932, 692)
        lblUserStatRes.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        lblUserStatRes.Name = "lblUserStatRes"
        lblUserStatRes.Size = New System.Drawing.Size(261, 20)
        lblUserStatRes.TabIndex = 8
        lblUserStatRes.Text = "Rücksetzdatum der Kundenstatistik"
        '
        'grpBxUserStatStatus
        '
        grpBxUserStatStatus.Controls.Add(txtBxWarn23Cnt)
        grpBxUserStatStatus.Controls.Add(txtBxWarn22Cnt)
        grpBxUserStatStatus.Controls.Add(txtBxWarn21Cnt)
        grpBxUserStatStatus.Controls.Add(btnMaintReset)
        grpBxUserStatStatus.Controls.Add(lblWarn23)
        grpBxUserStatStatus.Controls.Add(lblWarn22)
        grpBxUserStatStatus.Controls.Add(lblWarn21)
        grpBxUserStatStatus.Controls.Add(lblResetWarn)
        grpBxUserStatStatus.Controls.Add(txtBxWarn23)
        grpBxUserStatStatus.Controls.Add(txtBxWarn22)
        grpBxUserStatStatus.Controls.Add(txtBxWarn21)
        grpBxUserStatStatus.Location = New System.Drawing.Point(762, 9)
        grpBxUserStatStatus.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        grpBxUserStatStatus.Name = "grpBxUserStatStatus"
        grpBxUserStatStatus.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        grpBxUserStatStatus.Size = New System.Drawing.Size(489, 337)
        grpBxUserStatStatus.TabIndex = 16
        grpBxUserStatStatus.TabStop = False
        grpBxUserStatStatus.Text = "Status"
        '
        'txtBxWarn23Cnt
        '
        txtBxWarn23Cnt.Enabled = False
        txtBxWarn23Cnt.Location = New System.Drawing.Point(104, 135)
        txtBxWarn23Cnt.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        txtBxWarn23Cnt.Name = "txtBxWarn23Cnt"
        txtBxWarn23Cnt.Size = New System.Drawing.Size(92, 26)
        txtBxWarn23Cnt.TabIndex = 11
        '
        'txtBxWarn22Cnt
        '
        txtBxWarn22Cnt.Enabled = False
        txtBxWarn22Cnt.Location = New System.Drawing.Point(104, 95)
        txtBxWarn22Cnt.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        txtBxWarn22Cnt.Name = "txtBxWarn22Cnt"
        txtBxWarn22Cnt.Size = New System.Drawing.Size(92, 26)
        txtBxWarn22Cnt.TabIndex = 10
        '
        'txtBxWarn21Cnt
        '
        txtBxWarn21Cnt.Enabled = False
        txtBxWarn21Cnt.Location = New System.Drawing.Point(104, 55)
        txtBxWarn21Cnt.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        txtBxWarn21Cnt.Name = "txtBxWarn21Cnt"
        txtBxWarn21Cnt.Size = New System.Drawing.Size(92, 26)
        txtBxWarn21Cnt.TabIndex = 9
        '
        'btnMaintReset
        '
        btnMaintReset.Location = New System.Drawing.Point(15, 177)
        btnMaintReset.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        btnMaintReset.Name = "btnMaintReset"
        btnMaintReset.Size = New System.Drawing.Size(224, 35)
        btnMaintReset.TabIndex = 8
        btnMaintReset.Text = "Wartung zurücksetzen"
        btnMaintReset.UseVisualStyleBackColor = True
        '
        'lblWarn23
        '
        lblWarn23.AutoSize = True
        lblWarn23.Location = New System.Drawing.Point(207, 140)
        lblWarn23.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        lblWarn23.Name = "lblWarn23"
        lblWarn23.Size = New System.Drawing.Size(243, 20)
        lblWarn23.TabIndex = 7
        lblWarn23.Text = "23: Anzahl Relaisschalthäufigkeit"
        '
        'lblWarn22
        '
        lblWarn22.AutoSize = True
        lblWarn22.Location = New System.Drawing.Point(207, 100)
        lblWarn22.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        lblWarn22.Name = "lblWarn22"
        lblWarn22.Size = New System.Drawing.Size(217, 20)
        lblWarn22.TabIndex = 6
        lblWarn22.Text = "22: Anzahl Richtungswechsel"
        '
        'lblWarn21
        '
        lblWarn21.AutoSize = True
        lblWarn21.Location = New System.Drawing.Point(207, 60)
        lblWarn21.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        lblWarn21.Name = "lblWarn21"
        lblWarn21.Size = New System.Drawing.Size(188, 20)
        lblWarn21.TabIndex = 5
        lblWarn21.Text = "21: Anzahl Auf-Zu-Zyklen"
        '
        'lblResetWarn
        '
        lblResetWarn.AutoSize = True
        lblResetWarn.Location = New System.Drawing.Point(10, 31)
        lblResetWarn.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        lblResetWarn.Name = "lblResetWarn"
        lblResetWarn.Size = New System.Drawing.Size(282, 20)
        lblResetWarn.TabIndex = 4
        lblResetWarn.Text = "Rücksetzdatum der Wartungshinweise"
        '
        'txtBxWarn23
        '
        txtBxWarn23.Enabled = False
        txtBxWarn23.Location = New System.Drawing.Point(15, 135)
        txtBxWarn23.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        txtBxWarn23.Name = "txtBxWarn23"
        txtBxWarn23.Size = New System.Drawing.Size(78, 26)
        txtBxWarn23.TabIndex = 2
        '
        'txtBxWarn22
        '
        txtBxWarn22.Enabled = False
        txtBxWarn22.Location = New System.Drawing.Point(15, 95)
        txtBxWarn22.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        txtBxWarn22.Name = "txtBxWarn22"
        txtBxWarn22.Size = New System.Drawing.Size(78, 26)
        txtBxWarn22.TabIndex = 1
        '
        'txtBxWarn21
        '
        txtBxWarn21.Enabled = False
        txtBxWarn21.Location = New System.Drawing.Point(15, 55)
        txtBxWarn21.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        txtBxWarn21.Name = "txtBxWarn21"
        txtBxWarn21.Size = New System.Drawing.Size(78, 26)
        txtBxWarn21.TabIndex = 0
        '
        'GrpBxUserTimeCnt
        '
        GrpBxUserTimeCnt.Controls.Add(CbBxUserTimeCnt)
        GrpBxUserTimeCnt.Location = New System.Drawing.Point(801, 374)
        GrpBxUserTimeCnt.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        GrpBxUserTimeCnt.Name = "GrpBxUserTimeCnt"
        GrpBxUserTimeCnt.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        GrpBxUserTimeCnt.Size = New System.Drawing.Size(430, 178)
        GrpBxUserTimeCnt.TabIndex = 15
        GrpBxUserTimeCnt.TabStop = False
        GrpBxUserTimeCnt.Text = "Zeiten"
        '
        'CbBxUserTimeCnt
        '
        CbBxUserTimeCnt.FormattingEnabled = True
        CbBxUserTimeCnt.Items.AddRange(New Object() {"3758;[h] Betriebstunden Power On", "3759;", "3458;[h] Betriebstunden Power On", "3459;"})
        CbBxUserTimeCnt.Location = New System.Drawing.Point(21, 51)
        CbBxUserTimeCnt.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        CbBxUserTimeCnt.Name = "CbBxUserTimeCnt"
        CbBxUserTimeCnt.Size = New System.Drawing.Size(319, 28)
        CbBxUserTimeCnt.TabIndex = 2
        CbBxUserTimeCnt.UseWaitCursor = True
        CbBxUserTimeCnt.Visible = False
        '
        'GrpBxUserMaxValue
        '
        GrpBxUserMaxValue.Controls.Add(CbBxUserMaxValue)
        GrpBxUserMaxValue.Location = New System.Drawing.Point(6, 178)
        GrpBxUserMaxValue.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        GrpBxUserMaxValue.Name = "GrpBxUserMaxValue"
        GrpBxUserMaxValue.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        GrpBxUserMaxValue.Size = New System.Drawing.Size(394, 223)
        GrpBxUserMaxValue.TabIndex = 13
        GrpBxUserMaxValue.TabStop = False
        GrpBxUserMaxValue.Text = "Extremwerte"
        '
        'CbBxUserMaxValue
        '
        CbBxUserMaxValue.FormattingEnabled = True
        CbBxUserMaxValue.Items.AddRange(New Object() {"4390;] Minimale Temperatur", "4391;] Maximale Temperatur", "4393;] Minimale Temperatur", "4394;] Maximale Temperatur"})
        CbBxUserMaxValue.Location = New System.Drawing.Point(4, 29)
        CbBxUserMaxValue.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        CbBxUserMaxValue.Name = "CbBxUserMaxValue"
        CbBxUserMaxValue.Size = New System.Drawing.Size(319, 28)
        CbBxUserMaxValue.TabIndex = 4
        CbBxUserMaxValue.UseWaitCursor = True
        CbBxUserMaxValue.Visible = False
        '
        'GrpBxUserCounter1
        '
        GrpBxUserCounter1.Controls.Add(CbBxCounterTexts)
        GrpBxUserCounter1.Location = New System.Drawing.Point(4, 5)
        GrpBxUserCounter1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        GrpBxUserCounter1.Name = "GrpBxUserCounter1"
        GrpBxUserCounter1.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        GrpBxUserCounter1.Size = New System.Drawing.Size(489, 165)
        GrpBxUserCounter1.TabIndex = 7
        GrpBxUserCounter1.TabStop = False
        GrpBxUserCounter1.Text = "Zähler"
        '
        'CbBxCounterTexts
        '
        CbBxCounterTexts.Items.AddRange(New Object() {"3458;[h] Netzspannung", "3459", "3456;[n] Netzspannung", "3457", "4523;[n] Relais RO1", "4524", "4525;[n] Relais RO2", "4526", "4527;[n] Richtungsänderung AUF/ZU", "4528", "4529;[n] Vollzyklen 0°-90°-0°", "4530", "3758;[h] Netzspannung", "3759", "3756;[n] Netzspannung", "3757", "4533;[n] Relais RO1", "4534", "4535;[n] Relais RO2", "4536", "4537;[n] Richtungsänderung AUF/ZU", "4538", "4539;[n] Vollzyklen 0°-90°-0°", "4540"})
        CbBxCounterTexts.Location = New System.Drawing.Point(21, 60)
        CbBxCounterTexts.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        CbBxCounterTexts.Name = "CbBxCounterTexts"
        CbBxCounterTexts.Size = New System.Drawing.Size(319, 28)
        CbBxCounterTexts.TabIndex = 1
        CbBxCounterTexts.UseWaitCursor = True
        CbBxCounterTexts.Visible = False
        '
        'ProgressBarUserStat
        '
        ProgressBarUserStat.Location = New System.Drawing.Point(452, 645)
        ProgressBarUserStat.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        ProgressBarUserStat.Name = "ProgressBarUserStat"
        ProgressBarUserStat.Size = New System.Drawing.Size(819, 34)
        ProgressBarUserStat.TabIndex = 12
        ProgressBarUserStat.Visible = False
        '
        'txtBxResUserStat
        '
        txtBxResUserStat.Enabled = False
        txtBxResUserStat.Location = New System.Drawing.Point(762, 688)
        txtBxResUserStat.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        txtBxResUserStat.Name = "txtBxResUserStat"
        txtBxResUserStat.Size = New System.Drawing.Size(148, 26)
        txtBxResUserStat.TabIndex = 3
        '
        'GrpBxUserErrors1
        '
        GrpBxUserErrors1.Controls.Add(PanelUserErrors1)
        GrpBxUserErrors1.Location = New System.Drawing.Point(6, 425)
        GrpBxUserErrors1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        GrpBxUserErrors1.Name = "GrpBxUserErrors1"
        GrpBxUserErrors1.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        GrpBxUserErrors1.Size = New System.Drawing.Size(506, 211)
        GrpBxUserErrors1.TabIndex = 6
        GrpBxUserErrors1.TabStop = False
        GrpBxUserErrors1.Text = "Fehler/Warnungen"
        '
        'PanelUserErrors1
        '
        PanelUserErrors1.AutoScroll = True
        PanelUserErrors1.Controls.Add(CbBxFcodesTexts)
        PanelUserErrors1.Dock = System.Windows.Forms.DockStyle.Fill
        PanelUserErrors1.Location = New System.Drawing.Point(4, 24)
        PanelUserErrors1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        PanelUserErrors1.Name = "PanelUserErrors1"
        PanelUserErrors1.Size = New System.Drawing.Size(498, 182)
        PanelUserErrors1.TabIndex = 0
        '
        'CbBxFcodesTexts
        '
        CbBxFcodesTexts.FormattingEnabled = True
        CbBxFcodesTexts.Items.AddRange(New Object() {"1;01;Fremdlicht", "2;02;Keine Flamme Sicherheitszeit 1", "3;03;Flammenausfall Flammenstabilisierungszeit 1", "4;04;Keine Flamme Sicherheitszeit 1", "5;05;Flammenausfall Flammenstabilisierungszeit 1", "6;06;Flammenausfall Sicherheitszeit 2", "7;07;Flammenausfall Flammenstabilisierungszeit 2", "8;08;Flammenausfall im Betrieb", "10;10;Zu häufig fernentriegelt", "11;11;Zu viele Wiederanläufe", "12;12;Zu viele Wiederanläufe Brenner 2", "20;20;Ausgang Reglerfreigabe (Kl. 56)", "21;21;Gleichzeitige Ansteuerung (Kl. 51, 52)", "22;22;Verdrahtung Stellantrieb (Kl. 52-55)", "23;23;Rückmeldung Stellantrieb (Kl. 52)", "24;24;Busregelung Max/Min gleichzeitig", "30;30;NFS-Parameter inkonsistent", "31;31;FS-Parameter inkonsistent", "32;32;Netzspannung", "33;33;Fehlerhafte Parametrierung", "34;34;Ansteuerung Luftventil defekt", "35;35;Busmodul inkompatibel", "36;36;Leistungsmodul defekt", "37;37;Funktionskontrolle Schütze (Kl. 68)", "38;38;Gebläse nicht betriebsbereit ", "39;39;Sicherung defekt", "40;40;Leckage Eingangsventil(e)", "41;41;Leckage Ausgangsventil(e)", "42;42;Leckage Brennerventil(e)", "44;44;Verdrahtung Druckwächter/Gasventile", "45;45;Verdrahtung Gasventile", "50;50;Freigabe/Not-Halt", "51;51;Sicherung defekt", "52;52;Permanente Fernentriegelung", "53;53;Taktzyklus zu kurz", "54;54;Wartet auf Zündstellung (LDS)", "56;56;Verdrahtung Mehrflammenüberwachung", "57;57;Menox ohne HT-Signal", "60;60;Übertemperatur STB", "62;62;Leitungsbruch Thermoelement 1", "63;63;Leitungsbruch Thermoelement 2", "64;64;Kurzschluss Thermoelement 1", "65;65;Kurzschluss Thermoelement 2", "66;66;Grenzwert Temperaturdifferenz", "67;67;Ofentemp. außerhalb Messbereich", "70;70;Betriebsmeldung Brennersteuerungen ", "72;72;Brennersteuerungen nicht bereit", "80;80;Interner Fehler", "81;81;Interner Fehler", "82;82;Interner Fehler", "83;83;Interner Fehler", "84;84;Interner Fehler", "85;85;Interner Fehler", "86;86;Interner Fehler", "87;87;Interner Fehler", "88;88;Interner Fehler", "89;89;Interner Fehler", "90;90;Interner Fehler", "91;91;Interner Fehler", "92;92;Interner Fehler", "93;93;Interner Fehler", "94;94;Interner Fehler", "95;95;Interner Fehler", "96;96;Interner Fehler", "97;97;Interner Fehler", "98;98;Interner Fehler", "99;99;Interner Fehler", "100;100;Interner Fehler", "101;101;Interner Fehler", "102;Ac;Min. Leistung wird nicht erreicht", "103;Ao;Max. Leistung wird nicht erreicht", "104;Ai;Zündleistung wird nicht erreicht", "105;Ao;Mittlere Leistung wird nicht erreicht", "106;04;Flammenausfall im Betrieb Brenner 1", "107;01;Fremdlicht Brenner 1", "110;08;Flammenausfall im Betrieb Brenner 2", "111;05;Fremdlicht Brenner 2", "113;c1;POC-Ventil offen", "118;c8;POC-Ventil geschlossen", "120;d0;Ruhestellung Luftüberwachung", "121;d1;Luftmangel", "122;d2;Luftmangel", "123;d3;Luftmangel", "124;d4;Luftmangel", "125;d5;Luftmangel", "126;d6;Luftmangel", "127;d7;Luftmangel", "128;d8;Luftmangel", "129;d9;Luftmangel", "130;o0;Gasüberdruck", "131;o1;Gasüberdruck", "132;o2;Gasüberdruck", "133;o3;Gasüberdruck", "134;o4;Gasüberdruck", "135;o5;Gasüberdruck", "136;o6;Gasüberdruck", "137;o7;Gasüberdruck", "138;o8;Gasüberdruck", "139;o9;Gasüberdruck", "140;u0;Gasmangel", "141;u1;Gasmangel", "142;u2;Gasmangel", "143;u3;Gasmangel", "144;u4;Gasmangel", "145;u5;Gasmangel", "146;u6;Gasmangel", "147;u7;Gasmangel", "148;u8;Gasmangel", "149;u9;Gasmangel", "150;n0;Wartet auf Verbindung", "151;n1;Ungültige Adresse", "152;n2;Ungültige Konfiguration", "153;n3;Ungültiger Netzwerkname", "154;n4;Controller in STOP", "155;n5;Neustart Busmodul", "171;F1;Fremdlicht Brenner 1 (MFC)", "172;F2;Keine Flamme Sicherheitszeit 1 (MFC)", "173;F3;Flammenausfall Flammenstabilisierungszeit 1 (MFC)", "174;F4;Flammenausfall Betrieb Brenner 1 (MFC)", "181;A1;Fremdlicht Brenner 1", "182;A2;Keine Flamme Sicherheitszeit 1", "183;A3;Flammenausfall Flammenstabilisierungszeit 1", "184;A4;Flammenausfall im Betrieb Brenner 1", "185;A5;Fremdlicht Brenner 2", "186;A6;Flammenausfall Sicherheitszeit 2", "187;A7;Flammenausfall Flammenstabilisierungszeit 2", "188;A8;Flammenausfall Betrieb Brenner 2", "200;H0;Fehler Kontaktrücklesen UA SK", "201;H1;Fehler Kontaktrücklesen UA Ventile", "202;H2;Fehler Kontaktrücklesen Ausgang SK", "210;51;Sicherheitskette unterbrochen", "211;11;Zu viele Wiederanläufe Brenner 1", "212;__;Zu häufige Startanforderung", "214;__;Fehler bei AMR Auswertung", "215;__;Fehler Verstärkertest ", "216;OT;Übertemperatur", "217;UV;UV-Sensor defekt", "218;1;Innentemperatur größer 90°C", "219;4;Drift größer 5°" & ChrW(&HA0), "220;5;Interne Störung", "221;7;Drift größer 10°", "222;8;Referenzschalter öffnet nicht", "223;9;Referenzschalter schließt nicht", "224;10;Analogeingang IN < 4 mA", "225;11;Nullabgleich: Referenzschalter schließt nicht", "226;12;Nullabgleich: Referenzschalter öffnet nicht", "227;13;Nullabgleich: Referenzschalter öffnet zu früh (BVHS)", "228;14;Nullabgleich: Referenzschalter Schalter öffnet zu spät (BVHS)", "229;15;Fehler interne Spannung", "230;bc;Parameter-Chip-Card (PCC)", "231;bE;Kommunikation mit Busmodul ", "232;dP;Luftströmung Vorspülung", "233;FF;Flamme-Flox", "234;PB;Busfehler", "235;tc;Dichtheitskontrolle", "236;__;Kontakttest fehlerhaft", "237;21;Anzahl Zyklen AUF/ZU größer Limit", "238;22;Anzahl Richtungsänderung größer Limit", "239;23;Anzahl Schaltungen Relaisausgang RO1 oder RO2 größer Limit", "240;__;Leckage Ventil V1, V2 ungeprueft", "241;__;Leckage Ventil V2, V1 ungeprueft", "242;__;Leckage Ventil V1, V2 dicht", "243;__;Leckage Ventil V2, V1 dicht", "244;32;Speicherfehler: Benutzer-Kalibration", "245;31;Speicherfehler: Werksparameter", "246;30;Speicherfehler bei einstellbaren Parametern"})
        CbBxFcodesTexts.Location = New System.Drawing.Point(140, 43)
        CbBxFcodesTexts.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        CbBxFcodesTexts.Name = "CbBxFcodesTexts"
        CbBxFcodesTexts.Size = New System.Drawing.Size(322, 28)
        CbBxFcodesTexts.TabIndex = 1
        CbBxFcodesTexts.Visible = False
        '
        'BtnResetUserStat
        '
        BtnResetUserStat.Location = New System.Drawing.Point(226, 645)
        BtnResetUserStat.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        BtnResetUserStat.Name = "BtnResetUserStat"
        BtnResetUserStat.Size = New System.Drawing.Size(180, 35)
        BtnResetUserStat.TabIndex = 5
        BtnResetUserStat.Text = "Rücksetzen"
        BtnResetUserStat.UseVisualStyleBackColor = True
        '
        'BtnReadUserStat
        '
        BtnReadUserStat.Location = New System.Drawing.Point(15, 645)
        BtnReadUserStat.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        BtnReadUserStat.Name = "BtnReadUserStat"
        BtnReadUserStat.Size = New System.Drawing.Size(180, 35)
        BtnReadUserStat.TabIndex = 4
        BtnReadUserStat.Text = "Auslesen"
        BtnReadUserStat.UseVisualStyleBackColor = True
        '
        'TbPgStat_ges
        '
        TbPgStat_ges.Controls.Add(GrpBxTimeCnt)
        TbPgStat_ges.Controls.Add(btnResetStat)
        TbPgStat_ges.Controls.Add(GrpBxMaxValue)
        TbPgStat_ges.Controls.Add(ProgressBarStat)
        TbPgStat_ges.Controls.Add(BtnSaveStat)
        TbPgStat_ges.Controls.Add(GrpBxErrors1)
        TbPgStat_ges.Controls.Add(BtnReadStat)
        TbPgStat_ges.Controls.Add(GrpBxCounter1)
        TbPgStat_ges.Location = New System.Drawing.Point(4, 29)
        TbPgStat_ges.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        TbPgStat_ges.Name = "TbPgStat_ges"
        TbPgStat_ges.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        TbPgStat_ges.Size = New System.Drawing.Size(1278, 805)
        TbPgStat_ges.TabIndex = 1
        TbPgStat_ges.Text = "Gesamt"
        TbPgStat_ges.UseVisualStyleBackColor = True
        '
        'GrpBxTimeCnt
        '
        GrpBxTimeCnt.Location = New System.Drawing.Point(422, 309)
        GrpBxTimeCnt.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        GrpBxTimeCnt.Name = "GrpBxTimeCnt"
        GrpBxTimeCnt.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        GrpBxTimeCnt.Size = New System.Drawing.Size(430, 178)
        GrpBxTimeCnt.TabIndex = 19
        GrpBxTimeCnt.TabStop = False
        GrpBxTimeCnt.Text = "Zeiten"
        '
        'btnResetStat
        '
        btnResetStat.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        btnResetStat.Location = New System.Drawing.Point(418, 669)
        btnResetStat.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        btnResetStat.Name = "btnResetStat"
        btnResetStat.Size = New System.Drawing.Size(180, 35)
        btnResetStat.TabIndex = 18
        btnResetStat.Text = "Rücksetzen"
        btnResetStat.UseVisualStyleBackColor = True
        btnResetStat.Visible = False
        '
        'GrpBxMaxValue
        '
        GrpBxMaxValue.Location = New System.Drawing.Point(4, 125)
        GrpBxMaxValue.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        GrpBxMaxValue.Name = "GrpBxMaxValue"
        GrpBxMaxValue.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        GrpBxMaxValue.Size = New System.Drawing.Size(292, 185)
        GrpBxMaxValue.TabIndex = 17
        GrpBxMaxValue.TabStop = False
        GrpBxMaxValue.Text = "Extremwerte"
        '
        'ProgressBarStat
        '
        ProgressBarStat.Location = New System.Drawing.Point(658, 669)
        ProgressBarStat.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        ProgressBarStat.Name = "ProgressBarStat"
        ProgressBarStat.Size = New System.Drawing.Size(596, 34)
        ProgressBarStat.TabIndex = 15
        ProgressBarStat.Visible = False
        '
        'BtnSaveStat
        '
        BtnSaveStat.Location = New System.Drawing.Point(213, 669)
        BtnSaveStat.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        BtnSaveStat.Name = "BtnSaveStat"
        BtnSaveStat.Size = New System.Drawing.Size(180, 35)
        BtnSaveStat.TabIndex = 14
        BtnSaveStat.Text = "Speichern"
        ToolTipFCU.SetToolTip(BtnSaveStat, "Speichert alle Statistikdaten")
        BtnSaveStat.UseVisualStyleBackColor = True
        '
        'GrpBxErrors1
        '
        GrpBxErrors1.Controls.Add(PanelErrors1)
        GrpBxErrors1.Location = New System.Drawing.Point(12, 497)
        GrpBxErrors1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        GrpBxErrors1.Name = "GrpBxErrors1"
        GrpBxErrors1.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        GrpBxErrors1.Size = New System.Drawing.Size(426, 163)
        GrpBxErrors1.TabIndex = 8
        GrpBxErrors1.TabStop = False
        GrpBxErrors1.Text = "Fehler/Warnungen"
        '
        'PanelErrors1
        '
        PanelErrors1.Dock = System.Windows.Forms.DockStyle.Fill
        PanelErrors1.Location = New System.Drawing.Point(4, 24)
        PanelErrors1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        PanelErrors1.Name = "PanelErrors1"
        PanelErrors1.Size = New System.Drawing.Size(418, 134)
        PanelErrors1.TabIndex = 1
        '
        'BtnReadStat
        '
        BtnReadStat.Location = New System.Drawing.Point(9, 669)
        BtnReadStat.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        BtnReadStat.Name = "BtnReadStat"
        BtnReadStat.Size = New System.Drawing.Size(180, 35)
        BtnReadStat.TabIndex = 4
        BtnReadStat.Text = "Auslesen"
        BtnReadStat.UseVisualStyleBackColor = True
        '
        'GrpBxCounter1
        '
        GrpBxCounter1.Location = New System.Drawing.Point(4, 5)
        GrpBxCounter1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        GrpBxCounter1.Name = "GrpBxCounter1"
        GrpBxCounter1.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        GrpBxCounter1.Size = New System.Drawing.Size(1266, 111)
        GrpBxCounter1.TabIndex = 9
        GrpBxCounter1.TabStop = False
        GrpBxCounter1.Text = "Zähler"
        '
        'TbPgStat_Hist
        '
        TbPgStat_Hist.Controls.Add(lblResErrorHist)
        TbPgStat_Hist.Controls.Add(txtBxResErrorHist)
        TbPgStat_Hist.Controls.Add(BtnResetHistorie)
        TbPgStat_Hist.Controls.Add(BtnReadHistorie)
        TbPgStat_Hist.Controls.Add(GrpBxHistorie)
        TbPgStat_Hist.Location = New System.Drawing.Point(4, 29)
        TbPgStat_Hist.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        TbPgStat_Hist.Name = "TbPgStat_Hist"
        TbPgStat_Hist.Size = New System.Drawing.Size(1278, 805)
        TbPgStat_Hist.TabIndex = 2
        TbPgStat_Hist.Text = "Fehlerhistorie"
        TbPgStat_Hist.UseVisualStyleBackColor = True
        '
        'lblResErrorHist
        '
        lblResErrorHist.AutoSize = True
        lblResErrorHist.Location = New System.Drawing.Point(970, 549)
        lblResErrorHist.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        lblResErrorHist.Name = "lblResErrorHist"
        lblResErrorHist.Size = New System.Drawing.Size(248, 20)
        lblResErrorHist.TabIndex = 10
        lblResErrorHist.Text = "Rücksetzdatum der Fehlerhistorie"
        '
        'txtBxResErrorHist
        '
        txtBxResErrorHist.Enabled = False
        txtBxResErrorHist.Location = New System.Drawing.Point(801, 545)
        txtBxResErrorHist.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        txtBxResErrorHist.Name = "txtBxResErrorHist"
        txtBxResErrorHist.Size = New System.Drawing.Size(148, 26)
        txtBxResErrorHist.TabIndex = 9
        '
        'BtnResetHistorie
        '
        BtnResetHistorie.Location = New System.Drawing.Point(195, 540)
        BtnResetHistorie.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        BtnResetHistorie.Name = "BtnResetHistorie"
        BtnResetHistorie.Size = New System.Drawing.Size(180, 35)
        BtnResetHistorie.TabIndex = 7
        BtnResetHistorie.Text = "Rücksetzen"
        BtnResetHistorie.UseVisualStyleBackColor = True
        '
        'BtnReadHistorie
        '
        BtnReadHistorie.Location = New System.Drawing.Point(6, 540)
        BtnReadHistorie.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        BtnReadHistorie.Name = "BtnReadHistorie"
        BtnReadHistorie.Size = New System.Drawing.Size(180, 35)
        BtnReadHistorie.TabIndex = 6
        BtnReadHistorie.Text = "Auslesen"
        BtnReadHistorie.UseVisualStyleBackColor = True
        '
        'GrpBxHistorie
        '
        GrpBxHistorie.Controls.Add(BtnDiag10)
        GrpBxHistorie.Controls.Add(BtnDiag9)
        GrpBxHistorie.Controls.Add(BtnDiag8)
        GrpBxHistorie.Controls.Add(BtnDiag7)
        GrpBxHistorie.Controls.Add(BtnDiag6)
        GrpBxHistorie.Controls.Add(BtnDiag5)
        GrpBxHistorie.Controls.Add(BtnDiag4)
        GrpBxHistorie.Controls.Add(BtnDiag3)
        GrpBxHistorie.Controls.Add(BtnDiag2)
        GrpBxHistorie.Controls.Add(BtnDiag1)
        GrpBxHistorie.Controls.Add(GrpBxDiagHist)
        GrpBxHistorie.Controls.Add(LblAktuell)
        GrpBxHistorie.Controls.Add(TxtBxHistAktBetriebstd)
        GrpBxHistorie.Controls.Add(TxtBxErrorHour2)
        GrpBxHistorie.Controls.Add(TxtBxErrorHour3)
        GrpBxHistorie.Controls.Add(TxtBxErrorHour4)
        GrpBxHistorie.Controls.Add(TxtBxErrorHour5)
        GrpBxHistorie.Controls.Add(TxtBxErrorHour6)
        GrpBxHistorie.Controls.Add(TxtBxErrorHour7)
        GrpBxHistorie.Controls.Add(TxtBxErrorHour8)
        GrpBxHistorie.Controls.Add(TxtBxErrorHour9)
        GrpBxHistorie.Controls.Add(TxtBxErrorHour10)
        GrpBxHistorie.Controls.Add(TxtBxErrorHour1)
        GrpBxHistorie.Controls.Add(LblBetriebsstd)
        GrpBxHistorie.Controls.Add(TxtBxError10)
        GrpBxHistorie.Controls.Add(TxtBxError9)
        GrpBxHistorie.Controls.Add(LblError10)
        GrpBxHistorie.Controls.Add(LblError9)
        GrpBxHistorie.Controls.Add(TxtBxError8)
        GrpBxHistorie.Controls.Add(TxtBxError7)
        GrpBxHistorie.Controls.Add(LblError8)
        GrpBxHistorie.Controls.Add(LblError7)
        GrpBxHistorie.Controls.Add(TxtBxError6)
        GrpBxHistorie.Controls.Add(TxtBxError5)
        GrpBxHistorie.Controls.Add(LblError6)
        GrpBxHistorie.Controls.Add(LblError5)
        GrpBxHistorie.Controls.Add(TxtBxError4)
        GrpBxHistorie.Controls.Add(TxtBxError3)
        GrpBxHistorie.Controls.Add(LblError4)
        GrpBxHistorie.Controls.Add(LblError3)
        GrpBxHistorie.Controls.Add(TxtBxError2)
        GrpBxHistorie.Controls.Add(TxtBxError1)
        GrpBxHistorie.Controls.Add(LblError2)
        GrpBxHistorie.Controls.Add(LblError1)
        GrpBxHistorie.Controls.Add(LblErrorMessage)
        GrpBxHistorie.Location = New System.Drawing.Point(4, 5)
        GrpBxHistorie.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        GrpBxHistorie.Name = "GrpBxHistorie"
        GrpBxHistorie.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        GrpBxHistorie.Size = New System.Drawing.Size(1254, 526)
        GrpBxHistorie.TabIndex = 1
        GrpBxHistorie.TabStop = False
        '
        'BtnDiag10
        '
        BtnDiag10.Location = New System.Drawing.Point(796, 463)
        BtnDiag10.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        BtnDiag10.Name = "BtnDiag10"
        BtnDiag10.Size = New System.Drawing.Size(51, 31)
        BtnDiag10.TabIndex = 63
        BtnDiag10.Text = "Info"
        BtnDiag10.UseVisualStyleBackColor = True
        '
        'BtnDiag9
        '
        BtnDiag9.Location = New System.Drawing.Point(796, 428)
        BtnDiag9.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        BtnDiag9.Name = "BtnDiag9"
        BtnDiag9.Size = New System.Drawing.Size(51, 31)
        BtnDiag9.TabIndex = 62
        BtnDiag9.Text = "Info"
        BtnDiag9.UseVisualStyleBackColor = True
        '
        'BtnDiag8
        '
        BtnDiag8.Location = New System.Drawing.Point(796, 391)
        BtnDiag8.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        BtnDiag8.Name = "BtnDiag8"
        BtnDiag8.Size = New System.Drawing.Size(51, 31)
        BtnDiag8.TabIndex = 61
        BtnDiag8.Text = "Info"
        BtnDiag8.UseVisualStyleBackColor = True
        '
        'BtnDiag7
        '
        BtnDiag7.Location = New System.Drawing.Point(796, 354)
        BtnDiag7.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        BtnDiag7.Name = "BtnDiag7"
        BtnDiag7.Size = New System.Drawing.Size(51, 31)
        BtnDiag7.TabIndex = 60
        BtnDiag7.Text = "Info"
        BtnDiag7.UseVisualStyleBackColor = True
        '
        'BtnDiag6
        '
        BtnDiag6.Location = New System.Drawing.Point(796, 318)
        BtnDiag6.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        BtnDiag6.Name = "BtnDiag6"
        BtnDiag6.Size = New System.Drawing.Size(51, 31)
        BtnDiag6.TabIndex = 59
        BtnDiag6.Text = "Info"
        BtnDiag6.UseVisualStyleBackColor = True
        '
        'BtnDiag5
        '
        BtnDiag5.Location = New System.Drawing.Point(796, 282)
        BtnDiag5.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        BtnDiag5.Name = "BtnDiag5"
        BtnDiag5.Size = New System.Drawing.Size(51, 31)
        BtnDiag5.TabIndex = 58
        BtnDiag5.Text = "Info"
        BtnDiag5.UseVisualStyleBackColor = True
        '
        'BtnDiag4
        '
        BtnDiag4.Location = New System.Drawing.Point(796, 245)
        BtnDiag4.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        BtnDiag4.Name = "BtnDiag4"
        BtnDiag4.Size = New System.Drawing.Size(51, 31)
        BtnDiag4.TabIndex = 57
        BtnDiag4.Text = "Info"
        BtnDiag4.UseVisualStyleBackColor = True
        '
        'BtnDiag3
        '
        BtnDiag3.Location = New System.Drawing.Point(796, 208)
        BtnDiag3.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        BtnDiag3.Name = "BtnDiag3"
        BtnDiag3.Size = New System.Drawing.Size(51, 31)
        BtnDiag3.TabIndex = 56
        BtnDiag3.Text = "Info"
        BtnDiag3.UseVisualStyleBackColor = True
        '
        'BtnDiag2
        '
        BtnDiag2.Location = New System.Drawing.Point(796, 171)
        BtnDiag2.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        BtnDiag2.Name = "BtnDiag2"
        BtnDiag2.Size = New System.Drawing.Size(51, 31)
        BtnDiag2.TabIndex = 55
        BtnDiag2.Text = "Info"
        BtnDiag2.UseVisualStyleBackColor = True
        '
        'BtnDiag1
        '
        BtnDiag1.Location = New System.Drawing.Point(796, 134)
        BtnDiag1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        BtnDiag1.Name = "BtnDiag1"
        BtnDiag1.Size = New System.Drawing.Size(51, 31)
        BtnDiag1.TabIndex = 54
        BtnDiag1.Text = "Info"
        BtnDiag1.UseVisualStyleBackColor = True
        '
        'GrpBxDiagHist
        '
        GrpBxDiagHist.Controls.Add(LstBxErrorInputs2)
        GrpBxDiagHist.Controls.Add(LstBxErrorInputs1)
        GrpBxDiagHist.Controls.Add(CbBxInputCaptions)
        GrpBxDiagHist.Controls.Add(Label55)
        GrpBxDiagHist.Controls.Add(CbBxErrorInputs2)
        GrpBxDiagHist.Controls.Add(Label54)
        GrpBxDiagHist.Controls.Add(CbBxErrorInputs1)
        GrpBxDiagHist.Controls.Add(TxtBxDiagErrorcode2)
        GrpBxDiagHist.Controls.Add(Label53)
        GrpBxDiagHist.Controls.Add(TxtBxDiagErrorcode1)
        GrpBxDiagHist.Controls.Add(Label52)
        GrpBxDiagHist.Controls.Add(TxtBxDiagStep)
        GrpBxDiagHist.Controls.Add(Label51)
        GrpBxDiagHist.Location = New System.Drawing.Point(870, 125)
        GrpBxDiagHist.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        GrpBxDiagHist.Name = "GrpBxDiagHist"
        GrpBxDiagHist.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        GrpBxDiagHist.Size = New System.Drawing.Size(358, 369)
        GrpBxDiagHist.TabIndex = 43
        GrpBxDiagHist.TabStop = False
        GrpBxDiagHist.Text = "Diagnose"
        '
        'LstBxErrorInputs2
        '
        LstBxErrorInputs2.BackColor = System.Drawing.SystemColors.ControlLight
        LstBxErrorInputs2.FormattingEnabled = True
        LstBxErrorInputs2.ItemHeight = 20
        LstBxErrorInputs2.Location = New System.Drawing.Point(28, 285)
        LstBxErrorInputs2.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        LstBxErrorInputs2.Name = "LstBxErrorInputs2"
        LstBxErrorInputs2.Size = New System.Drawing.Size(306, 64)
        LstBxErrorInputs2.TabIndex = 51
        '
        'LstBxErrorInputs1
        '
        LstBxErrorInputs1.BackColor = System.Drawing.SystemColors.Control
        LstBxErrorInputs1.FormattingEnabled = True
        LstBxErrorInputs1.ItemHeight = 20
        LstBxErrorInputs1.Location = New System.Drawing.Point(28, 183)
        LstBxErrorInputs1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        LstBxErrorInputs1.Name = "LstBxErrorInputs1"
        LstBxErrorInputs1.Size = New System.Drawing.Size(306, 64)
        LstBxErrorInputs1.TabIndex = 50
        '
        'CbBxInputCaptions
        '
        CbBxInputCaptions.FormattingEnabled = True
        CbBxInputCaptions.Items.AddRange(New Object() {"(1) Ofenstart", "(2) Gebläse", "(3) Fernentriegelung", "(4) Betrieb-Brenner", "(44) RM Gebläse", "(45) TC_POC", "(46) Sicherheitskette", "(47) DW-Luft", "(48) DW-Purge", "(49) DW-Gas Min", "(50) DW-Gas Max", "(51) Option", "(52) Rückmeldung Klappe", "(65) Option", "(66) Option", "(67) Option", "(68) Option", "Bit 2.1", "Bit 2.2", "Bit 2.3", "Bit 2.4", "Bit 2.5", "Bit 2.6", "Bit 2.7", "Bit 3.0", "Bit 3.1", "Bit 3.2", "Bit 3.3", "Bit 3.4", "Bit 3.5", "Bit 3.6", "Bit 3.7"})
        CbBxInputCaptions.Location = New System.Drawing.Point(250, 117)
        CbBxInputCaptions.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        CbBxInputCaptions.Name = "CbBxInputCaptions"
        CbBxInputCaptions.Size = New System.Drawing.Size(306, 28)
        CbBxInputCaptions.TabIndex = 49
        CbBxInputCaptions.Visible = False
        '
        'Label55
        '
        Label55.AutoSize = True
        Label55.Location = New System.Drawing.Point(24, 258)
        Label55.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Label55.Name = "Label55"
        Label55.Size = New System.Drawing.Size(217, 20)
        Label55.TabIndex = 48
        Label55.Text = "Weitere fehlerhafte Eingänge"
        '
        'CbBxErrorInputs2
        '
        CbBxErrorInputs2.FormattingEnabled = True
        CbBxErrorInputs2.Location = New System.Drawing.Point(250, 75)
        CbBxErrorInputs2.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        CbBxErrorInputs2.Name = "CbBxErrorInputs2"
        CbBxErrorInputs2.Size = New System.Drawing.Size(306, 28)
        CbBxErrorInputs2.TabIndex = 47
        CbBxErrorInputs2.Visible = False
        '
        'Label54
        '
        Label54.AutoSize = True
        Label54.Location = New System.Drawing.Point(24, 152)
        Label54.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Label54.Name = "Label54"
        Label54.Size = New System.Drawing.Size(163, 20)
        Label54.TabIndex = 46
        Label54.Text = "Fehlerhafte Eingänge"
        '
        'CbBxErrorInputs1
        '
        CbBxErrorInputs1.FormattingEnabled = True
        CbBxErrorInputs1.Location = New System.Drawing.Point(228, 31)
        CbBxErrorInputs1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        CbBxErrorInputs1.Name = "CbBxErrorInputs1"
        CbBxErrorInputs1.Size = New System.Drawing.Size(306, 28)
        CbBxErrorInputs1.TabIndex = 45
        CbBxErrorInputs1.Visible = False
        '
        'TxtBxDiagErrorcode2
        '
        TxtBxDiagErrorcode2.BackColor = System.Drawing.SystemColors.Control
        TxtBxDiagErrorcode2.Location = New System.Drawing.Point(28, 106)
        TxtBxDiagErrorcode2.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        TxtBxDiagErrorcode2.Name = "TxtBxDiagErrorcode2"
        TxtBxDiagErrorcode2.Size = New System.Drawing.Size(109, 26)
        TxtBxDiagErrorcode2.TabIndex = 44
        '
        'Label53
        '
        Label53.AutoSize = True
        Label53.Location = New System.Drawing.Point(148, 111)
        Label53.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Label53.Name = "Label53"
        Label53.Size = New System.Drawing.Size(92, 20)
        Label53.TabIndex = 43
        Label53.Text = "Errorcode 2"
        '
        'TxtBxDiagErrorcode1
        '
        TxtBxDiagErrorcode1.BackColor = System.Drawing.SystemColors.Control
        TxtBxDiagErrorcode1.Location = New System.Drawing.Point(28, 69)
        TxtBxDiagErrorcode1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        TxtBxDiagErrorcode1.Name = "TxtBxDiagErrorcode1"
        TxtBxDiagErrorcode1.Size = New System.Drawing.Size(109, 26)
        TxtBxDiagErrorcode1.TabIndex = 42
        '
        'Label52
        '
        Label52.AutoSize = True
        Label52.Location = New System.Drawing.Point(148, 74)
        Label52.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Label52.Name = "Label52"
        Label52.Size = New System.Drawing.Size(92, 20)
        Label52.TabIndex = 41
        Label52.Text = "Errorcode 1"
        '
        'TxtBxDiagStep
        '
        TxtBxDiagStep.BackColor = System.Drawing.SystemColors.Control
        TxtBxDiagStep.Location = New System.Drawing.Point(28, 31)
        TxtBxDiagStep.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        TxtBxDiagStep.Name = "TxtBxDiagStep"
        TxtBxDiagStep.Size = New System.Drawing.Size(109, 26)
        TxtBxDiagStep.TabIndex = 40
        '
        'Label51
        '
        Label51.AutoSize = True
        Label51.Location = New System.Drawing.Point(148, 35)
        Label51.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Label51.Name = "Label51"
        Label51.Size = New System.Drawing.Size(43, 20)
        Label51.TabIndex = 0
        Label51.Text = "Step"
        '
        'LblAktuell
        '
        LblAktuell.AutoSize = True
        LblAktuell.Location = New System.Drawing.Point(30, 97)
        LblAktuell.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        LblAktuell.Name = "LblAktuell"
        LblAktuell.Size = New System.Drawing.Size(61, 20)
        LblAktuell.TabIndex = 40
        LblAktuell.Text = "Aktuell:"
        '
        'TxtBxHistAktBetriebstd
        '
        TxtBxHistAktBetriebstd.BackColor = System.Drawing.SystemColors.Control
        TxtBxHistAktBetriebstd.Location = New System.Drawing.Point(676, 92)
        TxtBxHistAktBetriebstd.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        TxtBxHistAktBetriebstd.Name = "TxtBxHistAktBetriebstd"
        TxtBxHistAktBetriebstd.Size = New System.Drawing.Size(109, 26)
        TxtBxHistAktBetriebstd.TabIndex = 39
        TxtBxHistAktBetriebstd.TabStop = False
        '
        'TxtBxErrorHour2
        '
        TxtBxErrorHour2.BackColor = System.Drawing.SystemColors.Control
        TxtBxErrorHour2.Location = New System.Drawing.Point(676, 171)
        TxtBxErrorHour2.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        TxtBxErrorHour2.Name = "TxtBxErrorHour2"
        TxtBxErrorHour2.Size = New System.Drawing.Size(109, 26)
        TxtBxErrorHour2.TabIndex = 38
        TxtBxErrorHour2.TabStop = False
        '
        'TxtBxErrorHour3
        '
        TxtBxErrorHour3.BackColor = System.Drawing.SystemColors.Control
        TxtBxErrorHour3.Location = New System.Drawing.Point(676, 208)
        TxtBxErrorHour3.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        TxtBxErrorHour3.Name = "TxtBxErrorHour3"
        TxtBxErrorHour3.Size = New System.Drawing.Size(109, 26)
        TxtBxErrorHour3.TabIndex = 37
        TxtBxErrorHour3.TabStop = False
        '
        'TxtBxErrorHour4
        '
        TxtBxErrorHour4.BackColor = System.Drawing.SystemColors.Control
        TxtBxErrorHour4.Location = New System.Drawing.Point(676, 245)
        TxtBxErrorHour4.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        TxtBxErrorHour4.Name = "TxtBxErrorHour4"
        TxtBxErrorHour4.Size = New System.Drawing.Size(109, 26)
        TxtBxErrorHour4.TabIndex = 36
        TxtBxErrorHour4.TabStop = False
        '
        'TxtBxErrorHour5
        '
        TxtBxErrorHour5.BackColor = System.Drawing.SystemColors.Control
        TxtBxErrorHour5.Location = New System.Drawing.Point(676, 280)
        TxtBxErrorHour5.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        TxtBxErrorHour5.Name = "TxtBxErrorHour5"
        TxtBxErrorHour5.Size = New System.Drawing.Size(109, 26)
        TxtBxErrorHour5.TabIndex = 35
        TxtBxErrorHour5.TabStop = False
        '
        'TxtBxErrorHour6
        '
        TxtBxErrorHour6.BackColor = System.Drawing.SystemColors.Control
        TxtBxErrorHour6.Location = New System.Drawing.Point(676, 317)
        TxtBxErrorHour6.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        TxtBxErrorHour6.Name = "TxtBxErrorHour6"
        TxtBxErrorHour6.Size = New System.Drawing.Size(109, 26)
        TxtBxErrorHour6.TabIndex = 34
        TxtBxErrorHour6.TabStop = False
        '
        'TxtBxErrorHour7
        '
        TxtBxErrorHour7.BackColor = System.Drawing.SystemColors.Control
        TxtBxErrorHour7.Location = New System.Drawing.Point(676, 354)
        TxtBxErrorHour7.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        TxtBxErrorHour7.Name = "TxtBxErrorHour7"
        TxtBxErrorHour7.Size = New System.Drawing.Size(109, 26)
        TxtBxErrorHour7.TabIndex = 33
        TxtBxErrorHour7.TabStop = False
        '
        'TxtBxErrorHour8
        '
        TxtBxErrorHour8.BackColor = System.Drawing.SystemColors.Control
        TxtBxErrorHour8.Location = New System.Drawing.Point(676, 391)
        TxtBxErrorHour8.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        TxtBxErrorHour8.Name = "TxtBxErrorHour8"
        TxtBxErrorHour8.Size = New System.Drawing.Size(109, 26)
        TxtBxErrorHour8.TabIndex = 32
        TxtBxErrorHour8.TabStop = False
        '
        'TxtBxErrorHour9
        '
        TxtBxErrorHour9.BackColor = System.Drawing.SystemColors.Control
        TxtBxErrorHour9.Location = New System.Drawing.Point(676, 426)
        TxtBxErrorHour9.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        TxtBxErrorHour9.Name = "TxtBxErrorHour9"
        TxtBxErrorHour9.Size = New System.Drawing.Size(109, 26)
        TxtBxErrorHour9.TabIndex = 31
        TxtBxErrorHour9.TabStop = False
        '
        'TxtBxErrorHour10
        '
        TxtBxErrorHour10.BackColor = System.Drawing.SystemColors.Control
        TxtBxErrorHour10.Location = New System.Drawing.Point(676, 463)
        TxtBxErrorHour10.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        TxtBxErrorHour10.Name = "TxtBxErrorHour10"
        TxtBxErrorHour10.Size = New System.Drawing.Size(109, 26)
        TxtBxErrorHour10.TabIndex = 30
        TxtBxErrorHour10.TabStop = False
        '
        'TxtBxErrorHour1
        '
        TxtBxErrorHour1.BackColor = System.Drawing.SystemColors.Control
        TxtBxErrorHour1.Location = New System.Drawing.Point(676, 134)
        TxtBxErrorHour1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        TxtBxErrorHour1.Name = "TxtBxErrorHour1"
        TxtBxErrorHour1.Size = New System.Drawing.Size(109, 26)
        TxtBxErrorHour1.TabIndex = 29
        TxtBxErrorHour1.TabStop = False
        '
        'LblBetriebsstd
        '
        LblBetriebsstd.AutoSize = True
        LblBetriebsstd.Location = New System.Drawing.Point(672, 68)
        LblBetriebsstd.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        LblBetriebsstd.Name = "LblBetriebsstd"
        LblBetriebsstd.Size = New System.Drawing.Size(117, 20)
        LblBetriebsstd.TabIndex = 28
        LblBetriebsstd.Text = "Betriebsstunde"
        '
        'TxtBxError10
        '
        TxtBxError10.BackColor = System.Drawing.SystemColors.Control
        TxtBxError10.Location = New System.Drawing.Point(123, 463)
        TxtBxError10.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        TxtBxError10.Name = "TxtBxError10"
        TxtBxError10.Size = New System.Drawing.Size(530, 26)
        TxtBxError10.TabIndex = 27
        TxtBxError10.TabStop = False
        '
        'TxtBxError9
        '
        TxtBxError9.BackColor = System.Drawing.SystemColors.Control
        TxtBxError9.Location = New System.Drawing.Point(123, 426)
        TxtBxError9.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        TxtBxError9.Name = "TxtBxError9"
        TxtBxError9.Size = New System.Drawing.Size(530, 26)
        TxtBxError9.TabIndex = 26
        TxtBxError9.TabStop = False
        '
        'LblError10
        '
        LblError10.AutoSize = True
        LblError10.Location = New System.Drawing.Point(30, 468)
        LblError10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        LblError10.Name = "LblError10"
        LblError10.Size = New System.Drawing.Size(31, 20)
        LblError10.TabIndex = 25
        LblError10.Text = "10:"
        '
        'LblError9
        '
        LblError9.AutoSize = True
        LblError9.Location = New System.Drawing.Point(30, 431)
        LblError9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        LblError9.Name = "LblError9"
        LblError9.Size = New System.Drawing.Size(22, 20)
        LblError9.TabIndex = 24
        LblError9.Text = "9:"
        '
        'TxtBxError8
        '
        TxtBxError8.BackColor = System.Drawing.SystemColors.Control
        TxtBxError8.Location = New System.Drawing.Point(123, 391)
        TxtBxError8.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        TxtBxError8.Name = "TxtBxError8"
        TxtBxError8.Size = New System.Drawing.Size(530, 26)
        TxtBxError8.TabIndex = 23
        TxtBxError8.TabStop = False
        '
        'TxtBxError7
        '
        TxtBxError7.BackColor = System.Drawing.SystemColors.Control
        TxtBxError7.Location = New System.Drawing.Point(123, 354)
        TxtBxError7.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        TxtBxError7.Name = "TxtBxError7"
        TxtBxError7.Size = New System.Drawing.Size(530, 26)
        TxtBxError7.TabIndex = 22
        TxtBxError7.TabStop = False
        '
        'LblError8
        '
        LblError8.AutoSize = True
        LblError8.Location = New System.Drawing.Point(30, 395)
        LblError8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        LblError8.Name = "LblError8"
        LblError8.Size = New System.Drawing.Size(22, 20)
        LblError8.TabIndex = 21
        LblError8.Text = "8:"
        '
        'LblError7
        '
        LblError7.AutoSize = True
        LblError7.Location = New System.Drawing.Point(30, 358)
        LblError7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        LblError7.Name = "LblError7"
        LblError7.Size = New System.Drawing.Size(22, 20)
        LblError7.TabIndex = 20
        LblError7.Text = "7:"
        '
        'TxtBxError6
        '
        TxtBxError6.BackColor = System.Drawing.SystemColors.Control
        TxtBxError6.Location = New System.Drawing.Point(123, 317)
        TxtBxError6.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        TxtBxError6.Name = "TxtBxError6"
        TxtBxError6.Size = New System.Drawing.Size(530, 26)
        TxtBxError6.TabIndex = 19
        TxtBxError6.TabStop = False
        '
        'TxtBxError5
        '
        TxtBxError5.BackColor = System.Drawing.SystemColors.Control
        TxtBxError5.Location = New System.Drawing.Point(123, 280)
        TxtBxError5.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        TxtBxError5.Name = "TxtBxError5"
        TxtBxError5.Size = New System.Drawing.Size(530, 26)
        TxtBxError5.TabIndex = 18
        TxtBxError5.TabStop = False
        '
        'LblError6
        '
        LblError6.AutoSize = True
        LblError6.Location = New System.Drawing.Point(30, 322)
        LblError6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        LblError6.Name = "LblError6"
        LblError6.Size = New System.Drawing.Size(22, 20)
        LblError6.TabIndex = 17
        LblError6.Text = "6:"
        '
        'LblError5
        '
        LblError5.AutoSize = True
        LblError5.Location = New System.Drawing.Point(30, 285)
    End Sub

End Class
