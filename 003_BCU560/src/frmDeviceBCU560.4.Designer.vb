Partial Class frmDeviceBCU560
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDeviceBCU560))
        Me.CbBxHBStep.Name = "CbBxHBStep"
        Me.CbBxHBStep.Size = New System.Drawing.Size(129, 21)
        Me.CbBxHBStep.TabIndex = 31
        Me.CbBxHBStep.Visible = False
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
        Me.TxtBxHBModus.Size = New System.Drawing.Size(244, 20)
        Me.TxtBxHBModus.TabIndex = 28
        Me.TxtBxHBModus.TabStop = False
        '
        'TxtBxHBStep
        '
        Me.TxtBxHBStep.BackColor = System.Drawing.SystemColors.Control
        Me.TxtBxHBStep.Location = New System.Drawing.Point(593, 434)
        Me.TxtBxHBStep.Name = "TxtBxHBStep"
        Me.TxtBxHBStep.ReadOnly = True
        Me.TxtBxHBStep.Size = New System.Drawing.Size(244, 20)
        Me.TxtBxHBStep.TabIndex = 27
        Me.TxtBxHBStep.TabStop = False
        '
        'GrpBxValues
        '
        Me.GrpBxValues.Location = New System.Drawing.Point(6, 192)
        Me.GrpBxValues.Name = "GrpBxValues"
        Me.GrpBxValues.Size = New System.Drawing.Size(870, 209)
        Me.GrpBxValues.TabIndex = 26
        Me.GrpBxValues.TabStop = False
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
        'cbBxBetriebsStatus
        '
        Me.cbBxBetriebsStatus.FormattingEnabled = True
        Me.cbBxBetriebsStatus.Items.AddRange(New Object() {"Anlaufstellung/ Standby", "Ruhestellungskontrolle", "Einschaltverzögerung", "Gebläsevorlaufzeit", "Warten auf Spülsignal", "Maximale Leistung anfahren", "Abfrage Luftmangelsicherung", "Vorspülen", "Warten auf Startfreigabe", "Verzögerung Regelfreigabe", "Warten auf Brennerbetrieb", "Betrieb/ Regelfreigabe", "Zündleistung anfahren", "Luftüberwachung Nachspülzeit", "Nachspülen", "Minimale Leistung anfahren", "Gebläse AUS-Kontrolle", "Ventilieren", "Störverriegelung", "Sicherheitsabschaltung", "Justierung der Klappe", "Ventilüberwachung", "Gerät aus", "Vorzündzeit", "Sicherheitszeit 1", "Flammenstabilisierungszeit 1", "Sicherheitszeit 2", "Flammenstabilisierungszeit 2", "Verzögerung Regelfreigabe", "Justierung der Klappe", "Kühlen", "Vorspülen", "Warten auf Anlaufstellung (Minimale Pausenzeit)", "Warten auf Brenner 1 (Fremdlicht)", "Sicherheitszeit 1", "Sicherheitszeit 1", "Flammenstabilisierungszeit 1", "Flammenstabilisierungszeit 1", "Verzögerung Regelfreigabe", "Betrieb Brenner 1", "Betrieb Brenner 1", "Luftvorlauf", "Warten auf Luftvorlauf (Sicherheitszeit 1)", "Warten auf Anlaufstellung Brenner 2", "Warten auf Brenner 2", "Sicherheitszeit 2", "Sicherheitszeit 2", "Flammenstabilisierungszeit 2", "Flammenstabilisierungszeit 2", "Verzögerung Regelfreigabe", "Betrieb Brenner 2", "Betrieb Brenner 2", "Extern Vorspuelen bei Stoerung", "Extern Vorspuelen bei Abschaltung", "Extern Luft bei Stoerung", "Extern Luft bei Abschaltung", "Luftnachlauf", ""})
        Me.cbBxBetriebsStatus.Location = New System.Drawing.Point(780, 44)
        Me.cbBxBetriebsStatus.Name = "cbBxBetriebsStatus"
        Me.cbBxBetriebsStatus.Size = New System.Drawing.Size(129, 21)
        Me.cbBxBetriebsStatus.TabIndex = 19
        Me.cbBxBetriebsStatus.Visible = False
        '
        'CbbxGeraeteStatus
        '
        Me.CbbxGeraeteStatus.FormattingEnabled = True
        Me.CbbxGeraeteStatus.Items.AddRange(New Object() {"Initialisierung", "Normaler Betrieb", "Handbetriebsmodus", "Blockadezustand", "Ausgeschaltet", "Geraetefehler", "Programiermodus", "Prüfstandsmodus", "Prüfstandsmodus/Programiermodus", "Sicherheitsabschaltung", "Stoerverriegelung", "(0xF0)   Zustandsmeldung des Geraets in SO2"})
        Me.CbbxGeraeteStatus.Location = New System.Drawing.Point(781, 71)
        Me.CbbxGeraeteStatus.Name = "CbbxGeraeteStatus"
        Me.CbbxGeraeteStatus.Size = New System.Drawing.Size(129, 21)
        Me.CbbxGeraeteStatus.TabIndex = 18
        Me.CbbxGeraeteStatus.Visible = False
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
        'CbBxFCode
        '
        Me.CbBxFCode.FormattingEnabled = True
        Me.CbBxFCode.Items.AddRange(New Object() {"", "35 Busmodul inkompatibel", "40 Leckage Eingangsventil(e)", "41 Leckage Ausgangsventil(e)", "42 Leckage Brennerventil(e)", "44 Verdrahtung Druckwächter/Gasventile", "01 Fremdlicht", "04 Flammenausfall im Betrieb", "05 Flammenausfall 1. Stabilisierungszeit", "06 Keine Flamme 2. Sicherheitszeit", "07 Flammenausfall 2. Stabilisierungszeit", "08 Flammenausfall im Betrieb", "09 Flammenausfall im Nachlauf", "23 Rückmeldung Stellantrieb (Kl. 52)", "36 Leistungsmodul defekt", "50 Freigabe/Not-Halt", "c1 POC-Ventil offen", "c8 POC-Ventil geschlossen", "d0 Ruhestellung Luftüberwachung", "d1 Luftmangel im Programmschritt 1", "d2 Luftmangel im Programmschritt 2", "d3 Luftmangel im Programmschritt 3", "d4 Luftmangel im Programmschritt 4", "d5 Luftmangel im Programmschritt 5", "d6 Luftmangel im Programmschritt 6", "d7 Luftmangel im Programmschritt 7", "d8 Luftmangel im Programmschritt 8", "d9 Luftmangel im Programmschritt 9", "dP Luftmangel in der Vorspülung ", "o0 Gasüberdruck im Programmschritt 0", "o1 Gasüberdruck im Programmschritt 1", "o2 Gasüberdruck im Programmschritt 2", "o3 Gasüberdruck im Programmschritt 3", "o4 Gasüberdruck im Programmschritt 4", "o5 Gasüberdruck im Programmschritt 5", "o6 Gasüberdruck im Programmschritt 6", "o7 Gasüberdruck im Programmschritt 7", "o8 Gasüberdruck im Programmschritt 8", "o9 Gasüberdruck im Programmschritt 9", "u0 Gasmangel  im Programmschritt 0", "u1 Gasmangel  im Programmschritt 1", "u2 Gasmangel  im Programmschritt 2", "u3 Gasmangel  im Programmschritt 3", "u4 Gasmangel  im Programmschritt 4", "u5 Gasmangel  im Programmschritt 5", "u6 Gasmangel  im Programmschritt 6", "u7 Gasmangel  im Programmschritt 7", "u8 Gasmangel  im Programmschritt 8", "u9 Gasmangel  im Programmschritt 9", "24 Busregelung Max/Min gleichzeitig", "21 Gleichzeitige Ansteuerung (Kl. 51 und 52)", "Ac Minimale Leistung wird nicht erreicht", "Ao Maximale Leistung wird nicht erreicht", "Ai Zündleistung wird nicht erreicht", "22 Verdrahtung Stellantrieb (Kl. 52 - 55)", "20 Ausgang Regelfreigabe (Kl. 56)", "11 Zu viele Wiederanläufe", "53 Taktzyklus zu kurz", "32 Netzspannung", "10 Zu häufig fernentriegelt", "52 Permanente Fernentriegelung", "n0 Wartet auf Verbindung", "n1 Ungültige Adresse", "n2 Ungültige Konfiguration", "n3 Ungültiger Netzwerkname", "n4 Steuerung in STOP", "99 Interner Fehler", "n5 Neustart Busmodul", "bE Kommunikation mit Busmodul", "99 Interner Fehler", "80 Interner Fehler", "99 Klappenansteuerung fehlerhaft", "51 Sicherung defekt", "36 Leistungsmodul defekt", "96 Fehler SFR Test", "98 Fehler EEP schreiben", "95 Fehler digitale Ausgänge", "94 Fehler digitale Eingänge", "33 Fehlerhafte Parametrierung", "bc Parameter-Chip-Card (PCC)", "30 NFS-Parameter inkonsistent", "31 FS-Parameter inkonsistent", "bc Fehler der BCC ID", "36 Fehler der ID Leistungsmodul", "97 Fehler EEP lesen", "89 CRC Fehler"})
        Me.CbBxFCode.Location = New System.Drawing.Point(670, 18)
        Me.CbBxFCode.Name = "CbBxFCode"
        Me.CbBxFCode.Size = New System.Drawing.Size(240, 21)
        Me.CbBxFCode.TabIndex = 1
        Me.CbBxFCode.Visible = False
        '
        'CbBxCOMAccess
        '
        Me.CbBxCOMAccess.FormattingEnabled = True
        Me.CbBxCOMAccess.Items.AddRange(New Object() {"Aus", "am Gerät", "ABE", "PC-Opto", "PC-Web"})
        Me.CbBxCOMAccess.Location = New System.Drawing.Point(781, 150)
        Me.CbBxCOMAccess.Name = "CbBxCOMAccess"
        Me.CbBxCOMAccess.Size = New System.Drawing.Size(129, 21)
        Me.CbBxCOMAccess.TabIndex = 35
        Me.CbBxCOMAccess.Visible = False
        '
        'CbBxHBModus
        '
        Me.CbBxHBModus.FormattingEnabled = True
        Me.CbBxHBModus.Items.AddRange(New Object() {"Aus", "Handbetrieb via Steuerung", "Handbetrieb via OCU", "Fernsteuerung via Opto", "Fernsteuerung via LAN"})
        Me.CbBxHBModus.Location = New System.Drawing.Point(780, 124)
        Me.CbBxHBModus.Name = "CbBxHBModus"
        Me.CbBxHBModus.Size = New System.Drawing.Size(129, 21)
        Me.CbBxHBModus.TabIndex = 32
        Me.CbBxHBModus.Visible = False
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
        Me.GrpBxInputs.Controls.Add(Me.ChckBxTA_Info)
        Me.GrpBxInputs.Controls.Add(Me.ChckBxTA_ON_OFF)
        Me.GrpBxInputs.Controls.Add(Me.ChckBxNetz)
        Me.GrpBxInputs.Controls.Add(Me.ChckBxFremdlicht)
        Me.GrpBxInputs.Controls.Add(Me.ChckBxOpt4)
        Me.GrpBxInputs.Controls.Add(Me.ChckBxOpt3)
        Me.GrpBxInputs.Controls.Add(Me.ChckBxOpt2)
        Me.GrpBxInputs.Controls.Add(Me.ChckBxOpt1)
        Me.GrpBxInputs.Controls.Add(Me.chckbxRMKlappe)
        Me.GrpBxInputs.Controls.Add(Me.chckBxOpt5)
        Me.GrpBxInputs.Controls.Add(Me.ChckBxPurge)
        Me.GrpBxInputs.Controls.Add(Me.ChckBxDI_HT)
        Me.GrpBxInputs.Controls.Add(Me.ChckBxDWPurge)
        Me.GrpBxInputs.Controls.Add(Me.ChckBxDWLuft)
        Me.GrpBxInputs.Controls.Add(Me.ChckBxSK)
        Me.GrpBxInputs.Controls.Add(Me.ChckBxTC_POC)
        Me.GrpBxInputs.Controls.Add(Me.ChckBxReset)
        Me.GrpBxInputs.Controls.Add(Me.ChckBxVentilation)
        Me.GrpBxInputs.Controls.Add(Me.ChckBxStart)
        Me.GrpBxInputs.Location = New System.Drawing.Point(6, 18)
        Me.GrpBxInputs.Name = "GrpBxInputs"
        Me.GrpBxInputs.Size = New System.Drawing.Size(444, 167)
        Me.GrpBxInputs.TabIndex = 24
        Me.GrpBxInputs.TabStop = False
        Me.GrpBxInputs.Text = "Eingänge"
        '
        'ChckBxPurgeHB
        '
        Me.ChckBxPurgeHB.AutoSize = True
        Me.ChckBxPurgeHB.Location = New System.Drawing.Point(226, 40)
        Me.ChckBxPurgeHB.Name = "ChckBxPurgeHB"
        Me.ChckBxPurgeHB.Size = New System.Drawing.Size(32, 17)
        Me.ChckBxPurgeHB.TabIndex = 59
        Me.ChckBxPurgeHB.Text = "_"
        Me.ChckBxPurgeHB.UseVisualStyleBackColor = True
        Me.ChckBxPurgeHB.Visible = False
        '
        'ChckBxMenoxHB
        '
        Me.ChckBxMenoxHB.AutoSize = True
        Me.ChckBxMenoxHB.Location = New System.Drawing.Point(93, 70)
        Me.ChckBxMenoxHB.Name = "ChckBxMenoxHB"
        Me.ChckBxMenoxHB.Size = New System.Drawing.Size(32, 17)
        Me.ChckBxMenoxHB.TabIndex = 58
        Me.ChckBxMenoxHB.Text = "_"
        Me.ChckBxMenoxHB.UseVisualStyleBackColor = True
        Me.ChckBxMenoxHB.Visible = False
        '
        'ChckBxStart2HB
        '
        Me.ChckBxStart2HB.AutoSize = True
        Me.ChckBxStart2HB.Location = New System.Drawing.Point(93, 56)
        Me.ChckBxStart2HB.Name = "ChckBxStart2HB"
        Me.ChckBxStart2HB.Size = New System.Drawing.Size(32, 17)
        Me.ChckBxStart2HB.TabIndex = 57
        Me.ChckBxStart2HB.Text = "_"
        Me.ChckBxStart2HB.UseVisualStyleBackColor = True
        Me.ChckBxStart2HB.Visible = False
        '
        'ChkBxMenox
        '
        Me.ChkBxMenox.AutoCheck = False
        Me.ChkBxMenox.AutoSize = True
        Me.ChkBxMenox.Location = New System.Drawing.Point(6, 73)
        Me.ChkBxMenox.Name = "ChkBxMenox"
        Me.ChkBxMenox.Size = New System.Drawing.Size(58, 17)
        Me.ChkBxMenox.TabIndex = 56
        Me.ChkBxMenox.Text = "Menox"
        Me.ChkBxMenox.UseVisualStyleBackColor = True
        '
        'ChkBxStart2
        '
        Me.ChkBxStart2.AutoCheck = False
        Me.ChkBxStart2.AutoSize = True
        Me.ChkBxStart2.Location = New System.Drawing.Point(6, 59)
        Me.ChkBxStart2.Name = "ChkBxStart2"
        Me.ChkBxStart2.Size = New System.Drawing.Size(57, 17)
        Me.ChkBxStart2.TabIndex = 55
        Me.ChkBxStart2.Text = "Start 2"
        Me.ChkBxStart2.UseVisualStyleBackColor = True
        '
        'ChckBxFremdlicht2
        '
        Me.ChckBxFremdlicht2.AutoCheck = False
        Me.ChckBxFremdlicht2.AutoSize = True
        Me.ChckBxFremdlicht2.Location = New System.Drawing.Point(258, 40)
        Me.ChckBxFremdlicht2.Name = "ChckBxFremdlicht2"
        Me.ChckBxFremdlicht2.Size = New System.Drawing.Size(83, 17)
        Me.ChckBxFremdlicht2.TabIndex = 54
        Me.ChckBxFremdlicht2.Text = "Fremdlicht 2"
        Me.ChckBxFremdlicht2.UseVisualStyleBackColor = True
        '
        'ChckBxFlamme2
        '
        Me.ChckBxFlamme2.AutoCheck = False
        Me.ChckBxFlamme2.AutoSize = True
        Me.ChckBxFlamme2.Location = New System.Drawing.Point(361, 54)
        Me.ChckBxFlamme2.Name = "ChckBxFlamme2"
        Me.ChckBxFlamme2.Size = New System.Drawing.Size(71, 17)
        Me.ChckBxFlamme2.TabIndex = 53
        Me.ChckBxFlamme2.Text = "Flamme 2"
        Me.ChckBxFlamme2.UseVisualStyleBackColor = True
        '
        'ChckBxResetHB
        '
        Me.ChckBxResetHB.AutoSize = True
        Me.ChckBxResetHB.Location = New System.Drawing.Point(93, 42)
        Me.ChckBxResetHB.Name = "ChckBxResetHB"
        Me.ChckBxResetHB.Size = New System.Drawing.Size(32, 17)
        Me.ChckBxResetHB.TabIndex = 50
        Me.ChckBxResetHB.Text = "_"
        Me.ChckBxResetHB.UseVisualStyleBackColor = True
        Me.ChckBxResetHB.Visible = False
        '
        'ChckBxVentilationHB
        '
        Me.ChckBxVentilationHB.AutoSize = True
        Me.ChckBxVentilationHB.Location = New System.Drawing.Point(93, 29)
        Me.ChckBxVentilationHB.Name = "ChckBxVentilationHB"
        Me.ChckBxVentilationHB.Size = New System.Drawing.Size(32, 17)
        Me.ChckBxVentilationHB.TabIndex = 49
        Me.ChckBxVentilationHB.Text = "_"
        Me.ChckBxVentilationHB.UseVisualStyleBackColor = True
        Me.ChckBxVentilationHB.Visible = False
        '
        'ChckBxStartHB
        '
        Me.ChckBxStartHB.AutoSize = True
        Me.ChckBxStartHB.Location = New System.Drawing.Point(93, 14)
        Me.ChckBxStartHB.Name = "ChckBxStartHB"
        Me.ChckBxStartHB.Size = New System.Drawing.Size(32, 17)
        Me.ChckBxStartHB.TabIndex = 48
        Me.ChckBxStartHB.Text = "_"
        Me.ChckBxStartHB.UseVisualStyleBackColor = True
        Me.ChckBxStartHB.Visible = False
        '
        'ChckBxFlamme
        '
        Me.ChckBxFlamme.AutoCheck = False
        Me.ChckBxFlamme.AutoSize = True
        Me.ChckBxFlamme.Location = New System.Drawing.Point(361, 40)
        Me.ChckBxFlamme.Name = "ChckBxFlamme"
        Me.ChckBxFlamme.Size = New System.Drawing.Size(62, 17)
        Me.ChckBxFlamme.TabIndex = 47
        Me.ChckBxFlamme.Text = "Flamme"
        Me.ChckBxFlamme.UseVisualStyleBackColor = True
        '
        'ChckBxFS_R_V4
        '
        Me.ChckBxFS_R_V4.AutoCheck = False
        Me.ChckBxFS_R_V4.AutoSize = True
        Me.ChckBxFS_R_V4.Location = New System.Drawing.Point(361, 26)
        Me.ChckBxFS_R_V4.Name = "ChckBxFS_R_V4"
        Me.ChckBxFS_R_V4.Size = New System.Drawing.Size(72, 17)
        Me.ChckBxFS_R_V4.TabIndex = 46
        Me.ChckBxFS_R_V4.Text = "FS_R_V4"
        Me.ChckBxFS_R_V4.UseVisualStyleBackColor = True
        '
        'ChckBxFS_R_V3
        '
        Me.ChckBxFS_R_V3.AutoCheck = False
        Me.ChckBxFS_R_V3.AutoSize = True
        Me.ChckBxFS_R_V3.Location = New System.Drawing.Point(361, 11)
        Me.ChckBxFS_R_V3.Name = "ChckBxFS_R_V3"
        Me.ChckBxFS_R_V3.Size = New System.Drawing.Size(72, 17)
        Me.ChckBxFS_R_V3.TabIndex = 45
        Me.ChckBxFS_R_V3.Text = "FS_R_V3"
        Me.ChckBxFS_R_V3.UseVisualStyleBackColor = True
        '
        'ChckBxNFS_R_Regfrei
        '
        Me.ChckBxNFS_R_Regfrei.AutoCheck = False
        Me.ChckBxNFS_R_Regfrei.AutoSize = True
        Me.ChckBxNFS_R_Regfrei.Location = New System.Drawing.Point(258, 114)
        Me.ChckBxNFS_R_Regfrei.Name = "ChckBxNFS_R_Regfrei"
        Me.ChckBxNFS_R_Regfrei.Size = New System.Drawing.Size(101, 17)
        Me.ChckBxNFS_R_Regfrei.TabIndex = 44
        Me.ChckBxNFS_R_Regfrei.Text = "NFS_R_Regfrei"
        Me.ChckBxNFS_R_Regfrei.UseVisualStyleBackColor = True
        '
        'ChckBxNFS_R_UA
        '
        Me.ChckBxNFS_R_UA.AutoCheck = False
        Me.ChckBxNFS_R_UA.AutoSize = True
        Me.ChckBxNFS_R_UA.Location = New System.Drawing.Point(258, 98)
        Me.ChckBxNFS_R_UA.Name = "ChckBxNFS_R_UA"
        Me.ChckBxNFS_R_UA.Size = New System.Drawing.Size(82, 17)
        Me.ChckBxNFS_R_UA.TabIndex = 43
        Me.ChckBxNFS_R_UA.Text = "NFS_R_UA"
        Me.ChckBxNFS_R_UA.UseVisualStyleBackColor = True
        '
        'ChckBxTA_Info
        '
        Me.ChckBxTA_Info.AutoCheck = False
        Me.ChckBxTA_Info.AutoSize = True
        Me.ChckBxTA_Info.Location = New System.Drawing.Point(258, 85)
        Me.ChckBxTA_Info.Name = "ChckBxTA_Info"
        Me.ChckBxTA_Info.Size = New System.Drawing.Size(61, 17)
        Me.ChckBxTA_Info.TabIndex = 42
        Me.ChckBxTA_Info.Text = "TA Info"
        Me.ChckBxTA_Info.UseVisualStyleBackColor = True
        '
        'ChckBxTA_ON_OFF
        '
        Me.ChckBxTA_ON_OFF.AutoCheck = False
        Me.ChckBxTA_ON_OFF.AutoSize = True
        Me.ChckBxTA_ON_OFF.Location = New System.Drawing.Point(258, 70)
        Me.ChckBxTA_ON_OFF.Name = "ChckBxTA_ON_OFF"
        Me.ChckBxTA_ON_OFF.Size = New System.Drawing.Size(84, 17)
        Me.ChckBxTA_ON_OFF.TabIndex = 41
        Me.ChckBxTA_ON_OFF.Text = "TA ON/OFF"
        Me.ChckBxTA_ON_OFF.UseVisualStyleBackColor = True
        '
        'ChckBxNetz
        '
        Me.ChckBxNetz.AutoCheck = False
        Me.ChckBxNetz.AutoSize = True
        Me.ChckBxNetz.Location = New System.Drawing.Point(258, 56)
        Me.ChckBxNetz.Name = "ChckBxNetz"
        Me.ChckBxNetz.Size = New System.Drawing.Size(65, 17)
        Me.ChckBxNetz.TabIndex = 40
        Me.ChckBxNetz.Text = "Netz-AC"
        Me.ChckBxNetz.UseVisualStyleBackColor = True
        '
        'ChckBxFremdlicht
        '
        Me.ChckBxFremdlicht.AutoCheck = False
        Me.ChckBxFremdlicht.AutoSize = True
        Me.ChckBxFremdlicht.Location = New System.Drawing.Point(258, 26)
        Me.ChckBxFremdlicht.Name = "ChckBxFremdlicht"
        Me.ChckBxFremdlicht.Size = New System.Drawing.Size(74, 17)
        Me.ChckBxFremdlicht.TabIndex = 39
        Me.ChckBxFremdlicht.Text = "Fremdlicht"
        Me.ChckBxFremdlicht.UseVisualStyleBackColor = True
        '
        'ChckBxOpt4
        '
        Me.ChckBxOpt4.AutoCheck = False
        Me.ChckBxOpt4.AutoSize = True
        Me.ChckBxOpt4.Location = New System.Drawing.Point(258, 11)
        Me.ChckBxOpt4.Name = "ChckBxOpt4"
        Me.ChckBxOpt4.Size = New System.Drawing.Size(49, 17)
        Me.ChckBxOpt4.TabIndex = 38
        Me.ChckBxOpt4.Text = "Opt4"
        Me.ChckBxOpt4.UseVisualStyleBackColor = True
        '
        'ChckBxOpt3
        '
        Me.ChckBxOpt3.AutoCheck = False
        Me.ChckBxOpt3.AutoSize = True
        Me.ChckBxOpt3.Location = New System.Drawing.Point(167, 110)
        Me.ChckBxOpt3.Name = "ChckBxOpt3"
        Me.ChckBxOpt3.Size = New System.Drawing.Size(49, 17)
        Me.ChckBxOpt3.TabIndex = 37
        Me.ChckBxOpt3.Text = "Opt3"
        Me.ChckBxOpt3.UseVisualStyleBackColor = True
        '
        'ChckBxOpt2
        '
        Me.ChckBxOpt2.AutoCheck = False
        Me.ChckBxOpt2.AutoSize = True
        Me.ChckBxOpt2.Location = New System.Drawing.Point(167, 97)
        Me.ChckBxOpt2.Name = "ChckBxOpt2"
        Me.ChckBxOpt2.Size = New System.Drawing.Size(49, 17)
        Me.ChckBxOpt2.TabIndex = 36
        Me.ChckBxOpt2.Text = "Opt2"
        Me.ChckBxOpt2.UseVisualStyleBackColor = True
        '
        'ChckBxOpt1
        '
        Me.ChckBxOpt1.AutoCheck = False
        Me.ChckBxOpt1.AutoSize = True
        Me.ChckBxOpt1.Location = New System.Drawing.Point(167, 82)
        Me.ChckBxOpt1.Name = "ChckBxOpt1"
        Me.ChckBxOpt1.Size = New System.Drawing.Size(49, 17)
        Me.ChckBxOpt1.TabIndex = 35
        Me.ChckBxOpt1.Text = "Opt1"
        Me.ChckBxOpt1.UseVisualStyleBackColor = True
        '
        'chckbxRMKlappe
        '
        Me.chckbxRMKlappe.AutoCheck = False
        Me.chckbxRMKlappe.AutoSize = True
        Me.chckbxRMKlappe.Location = New System.Drawing.Point(167, 69)
        Me.chckbxRMKlappe.Name = "chckbxRMKlappe"
        Me.chckbxRMKlappe.Size = New System.Drawing.Size(79, 17)
        Me.chckbxRMKlappe.TabIndex = 34
        Me.chckbxRMKlappe.Text = "RM Klappe"
        Me.chckbxRMKlappe.UseVisualStyleBackColor = True
        '
        'chckBxOpt5
        '
        Me.chckBxOpt5.AutoCheck = False
        Me.chckBxOpt5.AutoSize = True
        Me.chckBxOpt5.Location = New System.Drawing.Point(167, 55)
        Me.chckBxOpt5.Name = "chckBxOpt5"
        Me.chckBxOpt5.Size = New System.Drawing.Size(49, 17)
        Me.chckBxOpt5.TabIndex = 33
        Me.chckBxOpt5.Text = "Opt5"
        Me.chckBxOpt5.UseVisualStyleBackColor = True
        '
        'ChckBxPurge
        '
        Me.ChckBxPurge.AutoCheck = False
        Me.ChckBxPurge.AutoSize = True
        Me.ChckBxPurge.Location = New System.Drawing.Point(167, 40)
        Me.ChckBxPurge.Name = "ChckBxPurge"
        Me.ChckBxPurge.Size = New System.Drawing.Size(54, 17)
        Me.ChckBxPurge.TabIndex = 32
        Me.ChckBxPurge.Text = "Purge"
        Me.ChckBxPurge.UseVisualStyleBackColor = True
        '
        'ChckBxDI_HT
        '
        Me.ChckBxDI_HT.AutoCheck = False
        Me.ChckBxDI_HT.AutoSize = True
        Me.ChckBxDI_HT.Location = New System.Drawing.Point(167, 26)
        Me.ChckBxDI_HT.Name = "ChckBxDI_HT"
        Me.ChckBxDI_HT.Size = New System.Drawing.Size(57, 17)
        Me.ChckBxDI_HT.TabIndex = 31
        Me.ChckBxDI_HT.Text = "DI/HT"
        Me.ChckBxDI_HT.UseVisualStyleBackColor = True
        '
        'ChckBxDWPurge
        '
        Me.ChckBxDWPurge.AutoCheck = False
        Me.ChckBxDWPurge.AutoSize = True
        Me.ChckBxDWPurge.Location = New System.Drawing.Point(167, 13)
        Me.ChckBxDWPurge.Name = "ChckBxDWPurge"
        Me.ChckBxDWPurge.Size = New System.Drawing.Size(76, 17)
        Me.ChckBxDWPurge.TabIndex = 30
        Me.ChckBxDWPurge.Text = "DW Purge"
        Me.ChckBxDWPurge.UseVisualStyleBackColor = True
        '
        'ChckBxDWLuft
        '
        Me.ChckBxDWLuft.AutoCheck = False
        Me.ChckBxDWLuft.AutoSize = True
        Me.ChckBxDWLuft.Location = New System.Drawing.Point(6, 116)
        Me.ChckBxDWLuft.Name = "ChckBxDWLuft"
        Me.ChckBxDWLuft.Size = New System.Drawing.Size(66, 17)
        Me.ChckBxDWLuft.TabIndex = 29
        Me.ChckBxDWLuft.Text = "DW Luft"
        Me.ChckBxDWLuft.UseVisualStyleBackColor = True
        '
        'ChckBxSK
        '
        Me.ChckBxSK.AutoCheck = False
        Me.ChckBxSK.AutoSize = True
        Me.ChckBxSK.Location = New System.Drawing.Point(6, 102)
        Me.ChckBxSK.Name = "ChckBxSK"
        Me.ChckBxSK.Size = New System.Drawing.Size(40, 17)
        Me.ChckBxSK.TabIndex = 28
        Me.ChckBxSK.Text = "SK"
        Me.ChckBxSK.UseVisualStyleBackColor = True
        '
        'ChckBxTC_POC
        '
        Me.ChckBxTC_POC.AutoCheck = False
        Me.ChckBxTC_POC.AutoSize = True
        Me.ChckBxTC_POC.Location = New System.Drawing.Point(6, 89)
        Me.ChckBxTC_POC.Name = "ChckBxTC_POC"
        Me.ChckBxTC_POC.Size = New System.Drawing.Size(83, 17)
        Me.ChckBxTC_POC.TabIndex = 27
        Me.ChckBxTC_POC.Text = "TC Pe/POC"
        Me.ChckBxTC_POC.UseVisualStyleBackColor = True
        '
        'ChckBxReset
        '
        Me.ChckBxReset.AutoCheck = False
        Me.ChckBxReset.AutoSize = True
        Me.ChckBxReset.Location = New System.Drawing.Point(6, 44)
        Me.ChckBxReset.Name = "ChckBxReset"
        Me.ChckBxReset.Size = New System.Drawing.Size(54, 17)
        Me.ChckBxReset.TabIndex = 26
        Me.ChckBxReset.Text = "Reset"
        Me.ChckBxReset.UseVisualStyleBackColor = True
        '
        'ChckBxVentilation
        '
        Me.ChckBxVentilation.AutoCheck = False
        Me.ChckBxVentilation.AutoSize = True
        Me.ChckBxVentilation.Location = New System.Drawing.Point(6, 30)
        Me.ChckBxVentilation.Name = "ChckBxVentilation"
        Me.ChckBxVentilation.Size = New System.Drawing.Size(75, 17)
        Me.ChckBxVentilation.TabIndex = 25
        Me.ChckBxVentilation.Text = "Ventilation"
        Me.ChckBxVentilation.UseVisualStyleBackColor = True
        '
        'ChckBxStart
        '
        Me.ChckBxStart.AutoCheck = False
        Me.ChckBxStart.AutoSize = True
        Me.ChckBxStart.Location = New System.Drawing.Point(6, 16)
        Me.ChckBxStart.Name = "ChckBxStart"
        Me.ChckBxStart.Size = New System.Drawing.Size(48, 17)
        Me.ChckBxStart.TabIndex = 24
        Me.ChckBxStart.Text = "Start"
        Me.ChckBxStart.UseVisualStyleBackColor = True
        '
        'GrpBxOutputs
        '
        Me.GrpBxOutputs.Controls.Add(Me.ChkBxBetr_Stoer)
        Me.GrpBxOutputs.Controls.Add(Me.ChkBxLuftHL)
        Me.GrpBxOutputs.Controls.Add(Me.ChkBxBetrieb2)
        Me.GrpBxOutputs.Controls.Add(Me.ChkBxBetrieb1)
        Me.GrpBxOutputs.Controls.Add(Me.ChckBxBusCloseHB)
        Me.GrpBxOutputs.Controls.Add(Me.ChckBxNFS_Check)
        Me.GrpBxOutputs.Controls.Add(Me.ChckBxBusOpenHB)
        Me.GrpBxOutputs.Controls.Add(Me.ChckBxFS_ZuendRelais)
        Me.GrpBxOutputs.Controls.Add(Me.ChckBxFS_UA_Relais)
        Me.GrpBxOutputs.Controls.Add(Me.ChckBxV4)
        Me.GrpBxOutputs.Controls.Add(Me.ChckBxReglerfreigabe)
        Me.GrpBxOutputs.Controls.Add(Me.ChckBxKlappeZUEND)
        Me.GrpBxOutputs.Controls.Add(Me.ChckBxKlappeZU)
        Me.GrpBxOutputs.Controls.Add(Me.ChckBxKlappeAUF)
        Me.GrpBxOutputs.Controls.Add(Me.ChckBxStoermeldung)
        Me.GrpBxOutputs.Controls.Add(Me.ChckBxBetriebsmeldung)
        Me.GrpBxOutputs.Controls.Add(Me.ChckBxV3)
        Me.GrpBxOutputs.Controls.Add(Me.chckbxv2)
        Me.GrpBxOutputs.Controls.Add(Me.ChckBxV1)
        Me.GrpBxOutputs.Controls.Add(Me.ChckBxZuendung)
        Me.GrpBxOutputs.Location = New System.Drawing.Point(479, 18)
        Me.GrpBxOutputs.Name = "GrpBxOutputs"
        Me.GrpBxOutputs.Size = New System.Drawing.Size(396, 167)
        Me.GrpBxOutputs.TabIndex = 25
        Me.GrpBxOutputs.TabStop = False
        Me.GrpBxOutputs.Text = "Ausgänge"
        '
        'ChkBxBetr_Stoer
        '
        Me.ChkBxBetr_Stoer.AutoCheck = False
        Me.ChkBxBetr_Stoer.AutoSize = True
        Me.ChkBxBetr_Stoer.Location = New System.Drawing.Point(6, 108)
        Me.ChkBxBetr_Stoer.Name = "ChkBxBetr_Stoer"
        Me.ChkBxBetr_Stoer.Size = New System.Drawing.Size(101, 17)
        Me.ChkBxBetr_Stoer.TabIndex = 66
        Me.ChkBxBetr_Stoer.Text = "Betrieb/Störung"
        Me.ChkBxBetr_Stoer.UseVisualStyleBackColor = True
        '
        'ChkBxLuftHL
        '
        Me.ChkBxLuftHL.AutoCheck = False
        Me.ChkBxLuftHL.AutoSize = True
        Me.ChkBxLuftHL.Location = New System.Drawing.Point(6, 35)
        Me.ChkBxLuftHL.Name = "ChkBxLuftHL"
        Me.ChkBxLuftHL.Size = New System.Drawing.Size(71, 17)
        Me.ChkBxLuftHL.TabIndex = 65
        Me.ChkBxLuftHL.Text = "Luft Kl.10"
        Me.ChkBxLuftHL.UseVisualStyleBackColor = True
        '
        'ChkBxBetrieb2
        '
        Me.ChkBxBetrieb2.AutoCheck = False
        Me.ChkBxBetrieb2.AutoSize = True
        Me.ChkBxBetrieb2.Location = New System.Drawing.Point(143, 34)
        Me.ChkBxBetrieb2.Name = "ChkBxBetrieb2"
        Me.ChkBxBetrieb2.Size = New System.Drawing.Size(68, 17)
        Me.ChkBxBetrieb2.TabIndex = 64
        Me.ChkBxBetrieb2.Text = "Betrieb 2"
        Me.ChkBxBetrieb2.UseVisualStyleBackColor = True
        '
        'ChkBxBetrieb1
        '
        Me.ChkBxBetrieb1.AutoCheck = False
        Me.ChkBxBetrieb1.AutoSize = True
        Me.ChkBxBetrieb1.Location = New System.Drawing.Point(143, 18)
        Me.ChkBxBetrieb1.Name = "ChkBxBetrieb1"
        Me.ChkBxBetrieb1.Size = New System.Drawing.Size(65, 17)
        Me.ChkBxBetrieb1.TabIndex = 63
        Me.ChkBxBetrieb1.Text = "Betrieb1"
        Me.ChkBxBetrieb1.UseVisualStyleBackColor = True
        '
        'ChckBxBusCloseHB
        '
        Me.ChckBxBusCloseHB.AutoSize = True
        Me.ChckBxBusCloseHB.Location = New System.Drawing.Point(244, 64)
        Me.ChckBxBusCloseHB.Name = "ChckBxBusCloseHB"
        Me.ChckBxBusCloseHB.Size = New System.Drawing.Size(32, 17)
        Me.ChckBxBusCloseHB.TabIndex = 52
        Me.ChckBxBusCloseHB.Text = "_"
        Me.ChckBxBusCloseHB.UseVisualStyleBackColor = True
        Me.ChckBxBusCloseHB.Visible = False
        '
        'ChckBxNFS_Check
        '
        Me.ChckBxNFS_Check.AutoCheck = False
        Me.ChckBxNFS_Check.AutoSize = True
        Me.ChckBxNFS_Check.Location = New System.Drawing.Point(275, 29)
        Me.ChckBxNFS_Check.Name = "ChckBxNFS_Check"
        Me.ChckBxNFS_Check.Size = New System.Drawing.Size(84, 17)
        Me.ChckBxNFS_Check.TabIndex = 62
        Me.ChckBxNFS_Check.Text = "NFS_Check"
        Me.ChckBxNFS_Check.UseVisualStyleBackColor = True
        '
        'ChckBxBusOpenHB
        '
        Me.ChckBxBusOpenHB.AutoSize = True
        Me.ChckBxBusOpenHB.Location = New System.Drawing.Point(244, 50)
        Me.ChckBxBusOpenHB.Name = "ChckBxBusOpenHB"
        Me.ChckBxBusOpenHB.Size = New System.Drawing.Size(32, 17)
        Me.ChckBxBusOpenHB.TabIndex = 51
        Me.ChckBxBusOpenHB.Text = "_"
        Me.ChckBxBusOpenHB.UseVisualStyleBackColor = True
        Me.ChckBxBusOpenHB.Visible = False
        '
        'ChckBxFS_ZuendRelais
        '
        Me.ChckBxFS_ZuendRelais.AutoCheck = False
        Me.ChckBxFS_ZuendRelais.AutoSize = True
        Me.ChckBxFS_ZuendRelais.Location = New System.Drawing.Point(275, 14)
        Me.ChckBxFS_ZuendRelais.Name = "ChckBxFS_ZuendRelais"
        Me.ChckBxFS_ZuendRelais.Size = New System.Drawing.Size(94, 17)
        Me.ChckBxFS_ZuendRelais.TabIndex = 61
        Me.ChckBxFS_ZuendRelais.Text = "FS_Zündrelais"
        Me.ChckBxFS_ZuendRelais.UseVisualStyleBackColor = True
        '
        'ChckBxFS_UA_Relais
        '
        Me.ChckBxFS_UA_Relais.AutoCheck = False
        Me.ChckBxFS_UA_Relais.AutoSize = True
        Me.ChckBxFS_UA_Relais.Location = New System.Drawing.Point(143, 118)
        Me.ChckBxFS_UA_Relais.Name = "ChckBxFS_UA_Relais"
        Me.ChckBxFS_UA_Relais.Size = New System.Drawing.Size(95, 17)
        Me.ChckBxFS_UA_Relais.TabIndex = 60
        Me.ChckBxFS_UA_Relais.Text = "FS_UA_Relais"
        Me.ChckBxFS_UA_Relais.UseVisualStyleBackColor = True
        '
        'ChckBxV4
        '
        Me.ChckBxV4.AutoCheck = False
        Me.ChckBxV4.AutoSize = True
        Me.ChckBxV4.Location = New System.Drawing.Point(143, 104)
        Me.ChckBxV4.Name = "ChckBxV4"
        Me.ChckBxV4.Size = New System.Drawing.Size(39, 17)
        Me.ChckBxV4.TabIndex = 58
        Me.ChckBxV4.Text = "V4"
        Me.ChckBxV4.UseVisualStyleBackColor = True
        '
        'ChckBxReglerfreigabe
        '
        Me.ChckBxReglerfreigabe.AutoCheck = False
        Me.ChckBxReglerfreigabe.AutoSize = True
        Me.ChckBxReglerfreigabe.Location = New System.Drawing.Point(143, 90)
        Me.ChckBxReglerfreigabe.Name = "ChckBxReglerfreigabe"
        Me.ChckBxReglerfreigabe.Size = New System.Drawing.Size(95, 17)
        Me.ChckBxReglerfreigabe.TabIndex = 57
        Me.ChckBxReglerfreigabe.Text = "Reglerfreigabe"
        Me.ChckBxReglerfreigabe.UseVisualStyleBackColor = True
        '
        'ChckBxKlappeZUEND
        '
        Me.ChckBxKlappeZUEND.AutoCheck = False
        Me.ChckBxKlappeZUEND.AutoSize = True
        Me.ChckBxKlappeZUEND.Location = New System.Drawing.Point(143, 77)
        Me.ChckBxKlappeZUEND.Name = "ChckBxKlappeZUEND"
        Me.ChckBxKlappeZUEND.Size = New System.Drawing.Size(105, 17)
        Me.ChckBxKlappeZUEND.TabIndex = 56
        Me.ChckBxKlappeZUEND.Text = "Klappe Zündung"
        Me.ChckBxKlappeZUEND.UseVisualStyleBackColor = True
        '
        'ChckBxKlappeZU
        '
        Me.ChckBxKlappeZU.AutoCheck = False
        Me.ChckBxKlappeZU.AutoSize = True
        Me.ChckBxKlappeZU.Location = New System.Drawing.Point(143, 64)
        Me.ChckBxKlappeZU.Name = "ChckBxKlappeZU"
        Me.ChckBxKlappeZU.Size = New System.Drawing.Size(77, 17)
        Me.ChckBxKlappeZU.TabIndex = 55
        Me.ChckBxKlappeZU.Text = "Klappe ZU"
        Me.ChckBxKlappeZU.UseVisualStyleBackColor = True
        '
        'ChckBxKlappeAUF
        '
        Me.ChckBxKlappeAUF.AutoCheck = False
        Me.ChckBxKlappeAUF.AutoSize = True
        Me.ChckBxKlappeAUF.Location = New System.Drawing.Point(143, 50)
        Me.ChckBxKlappeAUF.Name = "ChckBxKlappeAUF"
        Me.ChckBxKlappeAUF.Size = New System.Drawing.Size(89, 17)
        Me.ChckBxKlappeAUF.TabIndex = 54
        Me.ChckBxKlappeAUF.Text = "Klapppe AUF"
        Me.ChckBxKlappeAUF.UseVisualStyleBackColor = True
        '
        'ChckBxStoermeldung
        '
        Me.ChckBxStoermeldung.AutoCheck = False
        Me.ChckBxStoermeldung.AutoSize = True
        Me.ChckBxStoermeldung.Location = New System.Drawing.Point(6, 125)
        Me.ChckBxStoermeldung.Name = "ChckBxStoermeldung"
        Me.ChckBxStoermeldung.Size = New System.Drawing.Size(85, 17)
        Me.ChckBxStoermeldung.TabIndex = 53
        Me.ChckBxStoermeldung.Text = "Störmeldung"
        Me.ChckBxStoermeldung.UseVisualStyleBackColor = True
        '
        'ChckBxBetriebsmeldung
        '
        Me.ChckBxBetriebsmeldung.AutoCheck = False
        Me.ChckBxBetriebsmeldung.AutoSize = True
        Me.ChckBxBetriebsmeldung.Location = New System.Drawing.Point(6, 94)
        Me.ChckBxBetriebsmeldung.Name = "ChckBxBetriebsmeldung"
        Me.ChckBxBetriebsmeldung.Size = New System.Drawing.Size(104, 17)
        Me.ChckBxBetriebsmeldung.TabIndex = 52
        Me.ChckBxBetriebsmeldung.Text = "Betriebsmeldung"
        Me.ChckBxBetriebsmeldung.UseVisualStyleBackColor = True
        '
        'ChckBxV3
        '
        Me.ChckBxV3.AutoCheck = False
        Me.ChckBxV3.AutoSize = True
        Me.ChckBxV3.Location = New System.Drawing.Point(6, 80)
        Me.ChckBxV3.Name = "ChckBxV3"
        Me.ChckBxV3.Size = New System.Drawing.Size(39, 17)
        Me.ChckBxV3.TabIndex = 51
        Me.ChckBxV3.Text = "V3"
        Me.ChckBxV3.UseVisualStyleBackColor = True
        '
        'chckbxv2
        '
        Me.chckbxv2.AutoCheck = False
        Me.chckbxv2.AutoSize = True
        Me.chckbxv2.Location = New System.Drawing.Point(6, 66)
        Me.chckbxv2.Name = "chckbxv2"
        Me.chckbxv2.Size = New System.Drawing.Size(39, 17)
        Me.chckbxv2.TabIndex = 50
        Me.chckbxv2.Text = "V2"
        Me.chckbxv2.UseVisualStyleBackColor = True
        '
        'ChckBxV1
        '
        Me.ChckBxV1.AutoCheck = False
        Me.ChckBxV1.AutoSize = True
        Me.ChckBxV1.Location = New System.Drawing.Point(6, 51)
        Me.ChckBxV1.Name = "ChckBxV1"
        Me.ChckBxV1.Size = New System.Drawing.Size(39, 17)
        Me.ChckBxV1.TabIndex = 49
        Me.ChckBxV1.Text = "V1"
        Me.ChckBxV1.UseVisualStyleBackColor = True
        '
        'ChckBxZuendung
        '
        Me.ChckBxZuendung.AutoCheck = False
        Me.ChckBxZuendung.AutoSize = True
        Me.ChckBxZuendung.Location = New System.Drawing.Point(6, 18)
        Me.ChckBxZuendung.Name = "ChckBxZuendung"
        Me.ChckBxZuendung.Size = New System.Drawing.Size(69, 17)
        Me.ChckBxZuendung.TabIndex = 48
        Me.ChckBxZuendung.Text = "Zündung"
        Me.ChckBxZuendung.UseVisualStyleBackColor = True
        '
        'TxtBxBetriebsStatus
        '
        Me.TxtBxBetriebsStatus.BackColor = System.Drawing.SystemColors.Window
        Me.TxtBxBetriebsStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtBxBetriebsStatus.Location = New System.Drawing.Point(275, 226)
        Me.TxtBxBetriebsStatus.Name = "TxtBxBetriebsStatus"
        Me.TxtBxBetriebsStatus.ReadOnly = True
        Me.TxtBxBetriebsStatus.Size = New System.Drawing.Size(220, 20)
        Me.TxtBxBetriebsStatus.TabIndex = 21
        Me.TxtBxBetriebsStatus.TabStop = False
        '
        'TxtBxFCode
        '
        Me.TxtBxFCode.BackColor = System.Drawing.SystemColors.Window
        Me.TxtBxFCode.Location = New System.Drawing.Point(275, 255)
        Me.TxtBxFCode.Name = "TxtBxFCode"
        Me.TxtBxFCode.ReadOnly = True
        Me.TxtBxFCode.Size = New System.Drawing.Size(299, 20)
        Me.TxtBxFCode.TabIndex = 3
        '
        'TxtBxWCode
        '
        Me.TxtBxWCode.BackColor = System.Drawing.SystemColors.Window
        Me.TxtBxWCode.Location = New System.Drawing.Point(275, 282)
        Me.TxtBxWCode.Name = "TxtBxWCode"
        Me.TxtBxWCode.ReadOnly = True
        Me.TxtBxWCode.Size = New System.Drawing.Size(299, 20)
        Me.TxtBxWCode.TabIndex = 5
        '
        'TxtBxGeraeteStatus
        '
        Me.TxtBxGeraeteStatus.BackColor = System.Drawing.SystemColors.Window
        Me.TxtBxGeraeteStatus.Location = New System.Drawing.Point(275, 200)
        Me.TxtBxGeraeteStatus.Name = "TxtBxGeraeteStatus"
        Me.TxtBxGeraeteStatus.ReadOnly = True
        Me.TxtBxGeraeteStatus.Size = New System.Drawing.Size(220, 20)
        Me.TxtBxGeraeteStatus.TabIndex = 20
        Me.TxtBxGeraeteStatus.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.Enabled = False
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(850, 550)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 3
        Me.PictureBox1.TabStop = False
        '
        'TC
        '
        Me.TC.Controls.Add(Me.ProcessValues)
        Me.TC.Controls.Add(Me.Parameters)
        Me.TC.Controls.Add(Me.Statistics)
        Me.TC.Controls.Add(Me.Debug)
        Me.TC.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.TC.Location = New System.Drawing.Point(0, 4)
        Me.TC.Name = "TC"
        Me.TC.SelectedIndex = 0
        Me.TC.Size = New System.Drawing.Size(860, 657)
        Me.TC.TabIndex = 5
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
        Me.PanelOnline.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelOnline.Location = New System.Drawing.Point(0, 0)
        Me.PanelOnline.Name = "PanelOnline"
        Me.PanelOnline.Size = New System.Drawing.Size(860, 5)
        Me.PanelOnline.TabIndex = 6
        '
        'frmDeviceBCU560
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(860, 661)
        Me.Controls.Add(Me.PanelOnline)
        Me.Controls.Add(Me.TC)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(931, 700)
        Me.Name = "frmDeviceBCU560"
        Me.Text = "BCU 560"
        Me.Debug.ResumeLayout(False)
        Me.Debug.PerformLayout()
        Me.Statistics.ResumeLayout(False)
        Me.TCStat.ResumeLayout(False)
        Me.TbPgUserStat_.ResumeLayout(False)
        Me.GrpBxUserCounter1.ResumeLayout(False)
        Me.GrpBxUserErrors1.ResumeLayout(False)
        Me.PanelUserErrors1.ResumeLayout(False)
        Me.TbPgStat_ges.ResumeLayout(False)
        Me.GrpBxErrors1.ResumeLayout(False)
        Me.TbPgStat_Hist.ResumeLayout(False)
        Me.GrpBxHistorie.ResumeLayout(False)
        Me.GrpBxHistorie.PerformLayout()
        Me.GrpBxDiagHist.ResumeLayout(False)
        Me.GrpBxDiagHist.PerformLayout()
        Me.TbPgPowerModul.ResumeLayout(False)
        Me.Parameters.ResumeLayout(False)
        Me.GrpBxParasFile.ResumeLayout(False)
        Me.GrpBxParaTool.ResumeLayout(False)
        Me.GrpBxParasDev.ResumeLayout(False)
        Me.TCParameter.ResumeLayout(False)
        Me.TbPgBrenner.ResumeLayout(False)
        Me.GroupBox14.ResumeLayout(False)
        Me.GroupBox14.PerformLayout()
        Me.GroupBox13.ResumeLayout(False)
        Me.GroupBox13.PerformLayout()
        Me.GroupBox12.ResumeLayout(False)
        Me.GroupBox12.PerformLayout()
        Me.GroupBox11.ResumeLayout(False)
        Me.GroupBox11.PerformLayout()
        Me.TbPgLimits.ResumeLayout(False)
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox10.PerformLayout()
        Me.TbPgAir.ResumeLayout(False)
        Me.GrpBxP3x.ResumeLayout(False)
        Me.GrpBxP3x.PerformLayout()
        Me.GrpBxP4x.ResumeLayout(False)
        Me.GrpBxP4x.PerformLayout()
        Me.GrpBxP28.ResumeLayout(False)
        Me.GrpBxP28.PerformLayout()
        Me.TbPgTC.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.TbPgCommon.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.TbPgExtras.ResumeLayout(False)
        Me.GrpBxDevicename.ResumeLayout(False)
        Me.GrpBxDevicename.PerformLayout()
        Me.GrpBxHWParas.ResumeLayout(False)
        Me.GrpBxHWParas.PerformLayout()
        Me.GrpBxPassword.ResumeLayout(False)
        Me.GrpBxPassword.PerformLayout()
        Me.TbPgBusmodul.ResumeLayout(False)
        Me.TbPgBusmodul.PerformLayout()
        Me.ProcessValues.ResumeLayout(False)
        Me.ProcessValues.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrpBxHB.ResumeLayout(False)
        Me.GrpBxHB.PerformLayout()
        Me.GrpBxHBModeSoll.ResumeLayout(False)
        Me.GrpBxHBModeSoll.PerformLayout()
        Me.GrpBxProcess.ResumeLayout(False)
        Me.GrpBxProcess.PerformLayout()
        Me.GrpBxInputs.ResumeLayout(False)
        Me.GrpBxInputs.PerformLayout()
        Me.GrpBxOutputs.ResumeLayout(False)
        Me.GrpBxOutputs.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TC.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
