Partial Class frmDeviceFDU500
    Inherits System.Windows.Forms.Form
    Implements PrideToInterfaces.iSetLanguage

    'Hinweis: Die folgende Prozedur ist für den Designer erforderlich.
    'Das Bearbeiten ist mit dem Dessiner möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart4()

        pctBxPrResetout.TabStop = False
        PictureBox49.Location = New System.Drawing.Point(0, 0)
        PictureBox49.Name = "PictureBox49"
        PictureBox49.Size = New System.Drawing.Size(100, 50)
        PictureBox49.TabIndex = 0
        PictureBox49.TabStop = False
        pctBxPrFaultin.Location = New System.Drawing.Point(0, 0)
        pctBxPrFaultin.Name = "pctBxPrFaultin"
        pctBxPrFaultin.Size = New System.Drawing.Size(100, 50)
        pctBxPrFaultin.TabIndex = 0
        pctBxPrFaultin.TabStop = False
        grpBxPrAirR2.Location = New System.Drawing.Point(0, 0)
        grpBxPrAirR2.Name = "grpBxPrAirR2"
        grpBxPrAirR2.Size = New System.Drawing.Size(200, 100)
        grpBxPrAirR2.TabIndex = 0
        grpBxPrAirR2.TabStop = False
        pctBxPrAirR2out.Location = New System.Drawing.Point(0, 0)
        pctBxPrAirR2out.Name = "pctBxPrAirR2out"
        pctBxPrAirR2out.Size = New System.Drawing.Size(100, 50)
        pctBxPrAirR2out.TabIndex = 0
        pctBxPrAirR2out.TabStop = False
        PictureBox46.Location = New System.Drawing.Point(0, 0)
        PictureBox46.Name = "PictureBox46"
        PictureBox46.Size = New System.Drawing.Size(100, 50)
        PictureBox46.TabIndex = 0
        PictureBox46.TabStop = False
        pctBxPrAirR2in.Location = New System.Drawing.Point(0, 0)
        pctBxPrAirR2in.Name = "pctBxPrAirR2in"
        pctBxPrAirR2in.Size = New System.Drawing.Size(100, 50)
        pctBxPrAirR2in.TabIndex = 0
        pctBxPrAirR2in.TabStop = False
        grpBxPrAirR1.Location = New System.Drawing.Point(0, 0)
        grpBxPrAirR1.Name = "grpBxPrAirR1"
        grpBxPrAirR1.Size = New System.Drawing.Size(200, 100)
        grpBxPrAirR1.TabIndex = 0
        grpBxPrAirR1.TabStop = False
        pctBxPrAirR1out.Location = New System.Drawing.Point(0, 0)
        pctBxPrAirR1out.Name = "pctBxPrAirR1out"
        pctBxPrAirR1out.Size = New System.Drawing.Size(100, 50)
        pctBxPrAirR1out.TabIndex = 0
        pctBxPrAirR1out.TabStop = False
        PictureBox40.Location = New System.Drawing.Point(0, 0)
        PictureBox40.Name = "PictureBox40"
        PictureBox40.Size = New System.Drawing.Size(100, 50)
        PictureBox40.TabIndex = 0
        PictureBox40.TabStop = False
        pctBxPrAirR1in.Location = New System.Drawing.Point(0, 0)
        pctBxPrAirR1in.Name = "pctBxPrAirR1in"
        pctBxPrAirR1in.Size = New System.Drawing.Size(100, 50)
        pctBxPrAirR1in.TabIndex = 0
        pctBxPrAirR1in.TabStop = False
        grpBxPrStart2.Location = New System.Drawing.Point(0, 0)
        grpBxPrStart2.Name = "grpBxPrStart2"
        grpBxPrStart2.Size = New System.Drawing.Size(200, 100)
        grpBxPrStart2.TabIndex = 0
        grpBxPrStart2.TabStop = False
        pctBxPrStart2out.Location = New System.Drawing.Point(0, 0)
        pctBxPrStart2out.Name = "pctBxPrStart2out"
        pctBxPrStart2out.Size = New System.Drawing.Size(100, 50)
        pctBxPrStart2out.TabIndex = 0
        pctBxPrStart2out.TabStop = False
        PictureBox34.Location = New System.Drawing.Point(0, 0)
        PictureBox34.Name = "PictureBox34"
        PictureBox34.Size = New System.Drawing.Size(100, 50)
        PictureBox34.TabIndex = 0
        PictureBox34.TabStop = False
        pctBxPrStart2in.Location = New System.Drawing.Point(0, 0)
        pctBxPrStart2in.Name = "pctBxPrStart2in"
        pctBxPrStart2in.Size = New System.Drawing.Size(100, 50)
        pctBxPrStart2in.TabIndex = 0
        pctBxPrStart2in.TabStop = False
        grpBxPrCoolAir.Location = New System.Drawing.Point(0, 0)
        grpBxPrCoolAir.Name = "grpBxPrCoolAir"
        grpBxPrCoolAir.Size = New System.Drawing.Size(200, 100)
        grpBxPrCoolAir.TabIndex = 0
        grpBxPrCoolAir.TabStop = False
        pctBxPrCoolAirout.Location = New System.Drawing.Point(0, 0)
        pctBxPrCoolAirout.Name = "pctBxPrCoolAirout"
        pctBxPrCoolAirout.Size = New System.Drawing.Size(100, 50)
        pctBxPrCoolAirout.TabIndex = 0
        pctBxPrCoolAirout.TabStop = False
        PictureBox43.Location = New System.Drawing.Point(0, 0)
        PictureBox43.Name = "PictureBox43"
        PictureBox43.Size = New System.Drawing.Size(100, 50)
        PictureBox43.TabIndex = 0
        PictureBox43.TabStop = False
        pctBxPrCoolAirin.Location = New System.Drawing.Point(0, 0)
        pctBxPrCoolAirin.Name = "pctBxPrCoolAirin"
        pctBxPrCoolAirin.Size = New System.Drawing.Size(100, 50)
        pctBxPrCoolAirin.TabIndex = 0
        pctBxPrCoolAirin.TabStop = False
        grpBxPrStart1.Location = New System.Drawing.Point(0, 0)
        grpBxPrStart1.Name = "grpBxPrStart1"
        grpBxPrStart1.Size = New System.Drawing.Size(200, 100)
        grpBxPrStart1.TabIndex = 0
        grpBxPrStart1.TabStop = False
        pctBxPrStart1out.Location = New System.Drawing.Point(0, 0)
        pctBxPrStart1out.Name = "pctBxPrStart1out"
        pctBxPrStart1out.Size = New System.Drawing.Size(100, 50)
        pctBxPrStart1out.TabIndex = 0
        pctBxPrStart1out.TabStop = False
        PictureBox37.Location = New System.Drawing.Point(0, 0)
        PictureBox37.Name = "PictureBox37"
        PictureBox37.Size = New System.Drawing.Size(100, 50)
        PictureBox37.TabIndex = 0
        PictureBox37.TabStop = False
        pctBxPrStart1in.Location = New System.Drawing.Point(0, 0)
        pctBxPrStart1in.Name = "pctBxPrStart1in"
        pctBxPrStart1in.Size = New System.Drawing.Size(100, 50)
        pctBxPrStart1in.TabIndex = 0
        pctBxPrStart1in.TabStop = False
        grpBxPrXGas.Location = New System.Drawing.Point(0, 0)
        grpBxPrXGas.Name = "grpBxPrXGas"
        grpBxPrXGas.Size = New System.Drawing.Size(200, 100)
        grpBxPrXGas.TabIndex = 0
        grpBxPrXGas.TabStop = False
        pctBxPrXGasout.Location = New System.Drawing.Point(0, 0)
        pctBxPrXGasout.Name = "pctBxPrXGasout"
        pctBxPrXGasout.Size = New System.Drawing.Size(100, 50)
        pctBxPrXGasout.TabIndex = 0
        pctBxPrXGasout.TabStop = False
        PictureBox16.Location = New System.Drawing.Point(0, 0)
        PictureBox16.Name = "PictureBox16"
        PictureBox16.Size = New System.Drawing.Size(100, 50)
        PictureBox16.TabIndex = 0
        PictureBox16.TabStop = False
        pctBxPrXGasin.Location = New System.Drawing.Point(0, 0)
        pctBxPrXGasin.Name = "pctBxPrXGasin"
        pctBxPrXGasin.Size = New System.Drawing.Size(100, 50)
        pctBxPrXGasin.TabIndex = 0
        pctBxPrXGasin.TabStop = False
        grpBxPrVent.Location = New System.Drawing.Point(0, 0)
        grpBxPrVent.Name = "grpBxPrVent"
        grpBxPrVent.Size = New System.Drawing.Size(200, 100)
        grpBxPrVent.TabIndex = 0
        grpBxPrVent.TabStop = False
        pctBxPrAirout.Location = New System.Drawing.Point(0, 0)
        pctBxPrAirout.Name = "pctBxPrAirout"
        pctBxPrAirout.Size = New System.Drawing.Size(100, 50)
        pctBxPrAirout.TabIndex = 0
        pctBxPrAirout.TabStop = False
        PictureBox13.Location = New System.Drawing.Point(0, 0)
        PictureBox13.Name = "PictureBox13"
        PictureBox13.Size = New System.Drawing.Size(100, 50)
        PictureBox13.TabIndex = 0
        PictureBox13.TabStop = False
        pctBxPrAirin.Location = New System.Drawing.Point(0, 0)
        pctBxPrAirin.Name = "pctBxPrAirin"
        pctBxPrAirin.Size = New System.Drawing.Size(100, 50)
        pctBxPrAirin.TabIndex = 0
        pctBxPrAirin.TabStop = False
        grpBxPrMenox.Location = New System.Drawing.Point(0, 0)
        grpBxPrMenox.Name = "grpBxPrMenox"
        grpBxPrMenox.Size = New System.Drawing.Size(200, 100)
        grpBxPrMenox.TabIndex = 0
        grpBxPrMenox.TabStop = False
        pctBxPrMenoxout.Location = New System.Drawing.Point(0, 0)
        pctBxPrMenoxout.Name = "pctBxPrMenoxout"
        pctBxPrMenoxout.Size = New System.Drawing.Size(100, 50)
        pctBxPrMenoxout.TabIndex = 0
        pctBxPrMenoxout.TabStop = False
        PictureBox19.Location = New System.Drawing.Point(0, 0)
        PictureBox19.Name = "PictureBox19"
        PictureBox19.Size = New System.Drawing.Size(100, 50)
        PictureBox19.TabIndex = 0
        PictureBox19.TabStop = False
        pctBxPrMenoxin.Location = New System.Drawing.Point(0, 0)
        pctBxPrMenoxin.Name = "pctBxPrMenoxin"
        pctBxPrMenoxin.Size = New System.Drawing.Size(100, 50)
        pctBxPrMenoxin.TabIndex = 0
        pctBxPrMenoxin.TabStop = False
        grpBxPrPurge.Location = New System.Drawing.Point(0, 0)
        grpBxPrPurge.Name = "grpBxPrPurge"
        grpBxPrPurge.Size = New System.Drawing.Size(200, 100)
        grpBxPrPurge.TabIndex = 0
        grpBxPrPurge.TabStop = False
        pctBxPrPurgeout.Location = New System.Drawing.Point(0, 0)
        pctBxPrPurgeout.Name = "pctBxPrPurgeout"
        pctBxPrPurgeout.Size = New System.Drawing.Size(100, 50)
        pctBxPrPurgeout.TabIndex = 0
        pctBxPrPurgeout.TabStop = False
        PictureBox10.Location = New System.Drawing.Point(0, 0)
        PictureBox10.Name = "PictureBox10"
        PictureBox10.Size = New System.Drawing.Size(100, 50)
        PictureBox10.TabIndex = 0
        PictureBox10.TabStop = False
        pctBxPrPurgein.Location = New System.Drawing.Point(0, 0)
        pctBxPrPurgein.Name = "pctBxPrPurgein"
        pctBxPrPurgein.Size = New System.Drawing.Size(100, 50)
        pctBxPrPurgein.TabIndex = 0
        pctBxPrPurgein.TabStop = False
        grpBxPrLDS.Location = New System.Drawing.Point(0, 0)
        grpBxPrLDS.Name = "grpBxPrLDS"
        grpBxPrLDS.Size = New System.Drawing.Size(200, 100)
        grpBxPrLDS.TabIndex = 0
        grpBxPrLDS.TabStop = False
        pctBxPrLDSout.Location = New System.Drawing.Point(0, 0)
        pctBxPrLDSout.Name = "pctBxPrLDSout"
        pctBxPrLDSout.Size = New System.Drawing.Size(100, 50)
        pctBxPrLDSout.TabIndex = 0
        pctBxPrLDSout.TabStop = False
        PictureBox7.Location = New System.Drawing.Point(0, 0)
        PictureBox7.Name = "PictureBox7"
        PictureBox7.Size = New System.Drawing.Size(100, 50)
        PictureBox7.TabIndex = 0
        PictureBox7.TabStop = False
        pctBxPrLDSin.Location = New System.Drawing.Point(0, 0)
        pctBxPrLDSin.Name = "pctBxPrLDSin"
        pctBxPrLDSin.Size = New System.Drawing.Size(100, 50)
        pctBxPrLDSin.TabIndex = 0
        pctBxPrLDSin.TabStop = False
        grpBxPrTC.Location = New System.Drawing.Point(0, 0)
        grpBxPrTC.Name = "grpBxPrTC"
        grpBxPrTC.Size = New System.Drawing.Size(200, 100)
        grpBxPrTC.TabIndex = 0
        grpBxPrTC.TabStop = False
        pctBxPrTCout.Location = New System.Drawing.Point(0, 0)
        pctBxPrTCout.Name = "pctBxPrTCout"
        pctBxPrTCout.Size = New System.Drawing.Size(100, 50)
        pctBxPrTCout.TabIndex = 0
        pctBxPrTCout.TabStop = False
        PictureBox25.Location = New System.Drawing.Point(0, 0)
        PictureBox25.Name = "PictureBox25"
        PictureBox25.Size = New System.Drawing.Size(100, 50)
        PictureBox25.TabIndex = 0
        PictureBox25.TabStop = False
        pctBxPrTCin.Location = New System.Drawing.Point(0, 0)
        pctBxPrTCin.Name = "pctBxPrTCin"
        pctBxPrTCin.Size = New System.Drawing.Size(100, 50)
        pctBxPrTCin.TabIndex = 0
        pctBxPrTCin.TabStop = False
        grpBxPrSK.Location = New System.Drawing.Point(0, 0)
        grpBxPrSK.Name = "grpBxPrSK"
        grpBxPrSK.Size = New System.Drawing.Size(200, 100)
        grpBxPrSK.TabIndex = 0
        grpBxPrSK.TabStop = False
        pctBxPrSKout.Location = New System.Drawing.Point(0, 0)
        pctBxPrSKout.Name = "pctBxPrSKout"
        pctBxPrSKout.Size = New System.Drawing.Size(100, 50)
        pctBxPrSKout.TabIndex = 0
        pctBxPrSKout.TabStop = False
        PictureBox4.Location = New System.Drawing.Point(0, 0)
        PictureBox4.Name = "PictureBox4"
        PictureBox4.Size = New System.Drawing.Size(100, 50)
        PictureBox4.TabIndex = 0
        PictureBox4.TabStop = False
        pctBxPrSKin.Location = New System.Drawing.Point(0, 0)
        pctBxPrSKin.Name = "pctBxPrSKin"
        pctBxPrSKin.Size = New System.Drawing.Size(100, 50)
        pctBxPrSKin.TabIndex = 0
        pctBxPrSKin.TabStop = False
        '
        'TimerProzesswerte
        '
        TimerProzesswerte.Interval = 200
        '
        'TimerK5
        '
        TimerK5.Interval = 200
        '
        'TimerServices
        '
        TimerServices.Interval = 2000
        '
        'PanelOnline
        '
        PanelOnline.Dock = System.Windows.Forms.DockStyle.Top
        PanelOnline.Location = New System.Drawing.Point(0, 429)
        PanelOnline.Margin = New System.Windows.Forms.Padding(0)
        PanelOnline.Name = "PanelOnline"
        PanelOnline.Size = New System.Drawing.Size(709, 29)
        PanelOnline.TabIndex = 6
        '
        'lblUserStatRes
        '
        lblUserStatRes.AutoSize = True
        lblUserStatRes.Location = New System.Drawing.Point(621, 450)
        lblUserStatRes.Name = "lblUserStatRes"
        lblUserStatRes.Size = New System.Drawing.Size(174, 13)
        lblUserStatRes.TabIndex = 8
        lblUserStatRes.Text = "Rücksetzdatum der Kundenstatistik"
        '
        'txtBxWarn23Cnt
        '
        txtBxWarn23Cnt.Enabled = False
        txtBxWarn23Cnt.Location = New System.Drawing.Point(69, 88)
        txtBxWarn23Cnt.Name = "txtBxWarn23Cnt"
        txtBxWarn23Cnt.Size = New System.Drawing.Size(63, 20)
        txtBxWarn23Cnt.TabIndex = 11
        '
        'txtBxWarn22Cnt
        '
        txtBxWarn22Cnt.Enabled = False
        txtBxWarn22Cnt.Location = New System.Drawing.Point(69, 62)
        txtBxWarn22Cnt.Name = "txtBxWarn22Cnt"
        txtBxWarn22Cnt.Size = New System.Drawing.Size(63, 20)
        txtBxWarn22Cnt.TabIndex = 10
        '
        'txtBxWarn21Cnt
        '
        txtBxWarn21Cnt.Enabled = False
        txtBxWarn21Cnt.Location = New System.Drawing.Point(69, 36)
        txtBxWarn21Cnt.Name = "txtBxWarn21Cnt"
        txtBxWarn21Cnt.Size = New System.Drawing.Size(63, 20)
        txtBxWarn21Cnt.TabIndex = 9
        '
        'btnMaintReset
        '
        btnMaintReset.Location = New System.Drawing.Point(10, 115)
        btnMaintReset.Name = "btnMaintReset"
        btnMaintReset.Size = New System.Drawing.Size(149, RWFeatureParas)
        btnMaintReset.TabIndex = 8
        btnMaintReset.Text = "Wartung zurücksetzen"
        btnMaintReset.UseVisualStyleBackColor = True
        '
        'lblWarn23
        '
        lblWarn23.AutoSize = True
        lblWarn23.Location = New System.Drawing.Point(138, 91)
        lblWarn23.Name = "lblWarn23"
        lblWarn23.Size = New System.Drawing.Size(163, 13)
        lblWarn23.TabIndex = 7
        lblWarn23.Text = "23: Anzahl Relaisschalthäufigkeit"
        '
        'lblWarn22
        '
        lblWarn22.AutoSize = True
        lblWarn22.Location = New System.Drawing.Point(138, 65)
        lblWarn22.Name = "lblWarn22"
        lblWarn22.Size = New System.Drawing.Size(147, 13)
        lblWarn22.TabIndex = 6
        lblWarn22.Text = "22: Anzahl Richtungswechsel"
        '
        'lblWarn21
        '
        lblWarn21.AutoSize = True
        lblWarn21.Location = New System.Drawing.Point(138, 39)
        lblWarn21.Name = "lblWarn21"
        lblWarn21.Size = New System.Drawing.Size(127, 13)
        lblWarn21.TabIndex = 5
        lblWarn21.Text = "21: Anzahl Auf-Zu-Zyklen"
        '
        'lblResetWarn
        '
        lblResetWarn.AutoSize = True
        lblResetWarn.Location = New System.Drawing.Point(7, 20)
        lblResetWarn.Name = "lblResetWarn"
        lblResetWarn.Size = New System.Drawing.Size(189, 13)
        lblResetWarn.TabIndex = 4
        lblResetWarn.Text = "Rücksetzdatum der Wartungshinweise"
        '
        'txtBxWarn23
        '
        txtBxWarn23.Enabled = False
        txtBxWarn23.Location = New System.Drawing.Point(10, 88)
        txtBxWarn23.Name = "txtBxWarn23"
        txtBxWarn23.Size = New System.Drawing.Size(53, 20)
        txtBxWarn23.TabIndex = 2
        '
        'txtBxWarn22
        '
        txtBxWarn22.Enabled = False
        txtBxWarn22.Location = New System.Drawing.Point(10, 62)
        txtBxWarn22.Name = "txtBxWarn22"
        txtBxWarn22.Size = New System.Drawing.Size(53, 20)
        txtBxWarn22.TabIndex = 1
        '
        'txtBxWarn21
        '
        txtBxWarn21.Enabled = False
        txtBxWarn21.Location = New System.Drawing.Point(10, 36)
        txtBxWarn21.Name = "txtBxWarn21"
        txtBxWarn21.Size = New System.Drawing.Size(53, 20)
        txtBxWarn21.TabIndex = 0
        '
        'ProgressBar1
        '
        ProgressBar1.Location = New System.Drawing.Point(301, 419)
        ProgressBar1.Name = "ProgressBar1"
        ProgressBar1.Size = New System.Drawing.Size(546, RWNfsParas)
        ProgressBar1.TabIndex = 12
        ProgressBar1.Visible = False
        '
        'txtBxResUserStat
        '
        txtBxResUserStat.Enabled = False
        txtBxResUserStat.Location = New System.Drawing.Point(508, 447)
        txtBxResUserStat.Name = "txtBxResUserStat"
        txtBxResUserStat.Size = New System.Drawing.Size(100, 20)
        txtBxResUserStat.TabIndex = 3
        '
        'GroupBox6
        '
        GroupBox6.Controls.Add(Panel1)
        GroupBox6.Location = New System.Drawing.Point(4, 276)
        GroupBox6.Name = "GroupBox6"
        GroupBox6.Size = New System.Drawing.Size(337, 137)
        GroupBox6.TabIndex = 6
        GroupBox6.TabStop = False
        GroupBox6.Text = "Fehler/Warnungen"
        '
        'Panel1
        '
        Panel1.AutoScroll = True
        Panel1.Controls.Add(ComboBox1)
        Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Panel1.Location = New System.Drawing.Point(3, 16)
        Panel1.Name = "Panel1"
        Panel1.Size = New System.Drawing.Size(331, 118)
        Panel1.TabIndex = 0
        '
        'ComboBox1
        '
        ComboBox1.FormattingEnabled = True
        ComboBox1.Items.AddRange(New Object() {"1;01;Fremdlicht",
            "2;02;Keine Flamme Sicherheitszeit 1",
            "3;03;Flammenausfall Flammenstabilisierungszeit 1",
            "4;04;Keine Flamme Sicherheitszeit 1",
            "5;05;Flammenausfall Flammenstabilisierungszeit 1",
            "6;06;Flammenausfall Sicherheitszeit 2",
            "7;07;Flammenausfall Flammenstabilisierungszeit 2",
            "8;08;Flammenausfall im Betrieb",
            "10;10;Zu häufig fernentriegelt",
            "11;11;Zu viele Wiederanläufe",
            "12;12;Zu viele Wiederanläufe Brenner 2",
            "20;20;Ausgang Reglerfreigabe (Kl. 56)",
            "21;21;Gleichzeitige Ansteuerung (Kl. 51, 52)",
            "22;22;Verdrahtung Stellantrieb (Kl. 52-55)",
            "23;23;Rückmeldung Stellantrieb (Kl. 52)",
            "24;24;Busregelung Max/Min gleichzeitig",
            "30;30;NFS-Parameter inkonsistent",
            "31;31;FS-Parameter inkonsistent",
            "32;32;Netzspannung",
            "33;33;Fehlerhafte Parametrierung",
            "34;34;Ansteuerung Luftventil defekt",
            "35;35;Busmodul inkompatibel",
            "36;36;Leistungsmodul defekt",
            "37;37;Funktionskontrolle Schütze (Kl. 68)",
            "38;38;Gebläse nicht betriebsbereit ",
            "39;39;Sicherung defekt",
            "40;40;Leckage Eingangsventil(e)",
            "41;41;Leckage Ausgangsventil(e)",
            "42;42;Leckage Brennerventil(e)",
            "44;44;Verdrahtung Druckwächter/Gasventile",
            "45;45;Verdrahtung Gasventile",
            "50;50;Freigabe/Not-Halt",
            "51;51;Sicherung defekt",
            "52;52;Permanente Fernentriegelung",
            "53;53;Taktzyklus zu kurz",
            "54;54;Wartet auf Zündstellung (LDS)",
            "56;56;Verdrahtung Mehrflammenüberwachung",
            "57;57;Menox ohne HT-Signal",
            "60;60;Übertemperatur STB",
            "62;62;Leitungsbruch Thermoelement 1",
            "63;63;Leitungsbruch Thermoelement 2",
            "64;64;Kurzschluss Thermoelement 1",
            "65;65;Kurzschluss Thermoelement 2",
            "66;66;Grenzwert Temperaturdifferenz",
            "67;67;Ofentemp. außerhalb Messbereich",
            "70;70;Betriebsmeldung Brennersteuerungen ",
            "72;72;Brennersteuerungen nicht bereit",
            "80;80;Interner Fehler",
            "81;81;Interner Fehler",
            "82;82;Interner Fehler",
            "83;83;Interner Fehler",
            "84;84;Interner Fehler",
            "85;85;Interner Fehler",
            "86;86;Interner Fehler",
            "87;87;Interner Fehler",
            "88;88;Interner Fehler",
            "89;89;Interner Fehler",
            "90;90;Interner Fehler",
            "91;91;Interner Fehler",
            "92;92;Interner Fehler",
            "93;93;Interner Fehler",
            "94;94;Interner Fehler",
            "95;95;Interner Fehler",
            "96;96;Interner Fehler",
            "97;97;Interner Fehler",
            "98;98;Interner Fehler",
            "99;99;Interner Fehler",
            "100;100;Interner Fehler",
            "101;101;Interner Fehler",
            "102;Ac;Min. Leistung wird nicht erreicht",
            "103;Ao;Max. Leistung wird nicht erreicht",
            "104;Ai;Zündleistung wird nicht erreicht",
            "105;Ao;Mittlere Leistung wird nicht erreicht",
            "106;04;Flammenausfall im Betrieb Brenner 1",
            "107;01;Fremdlicht Brenner 1",
            "110;08;Flammenausfall im Betrieb Brenner 2",
            "111;05;Fremdlicht Brenner 2",
            "113;c1;POC-Ventil offen",
            "118;c8;POC-Ventil geschlossen",
            "120;d0;Ruhestellung Luftüberwachung",
            "121;d1;Luftmangel",
            "122;d2;Luftmangel",
            "123;d3;Luftmangel",
            "124;d4;Luftmangel",
            "125;d5;Luftmangel",
            "126;d6;Luftmangel",
            "127;d7;Luftmangel",
            "128;d8;Luftmangel",
            "129;d9;Luftmangel",
            "130;o0;Gasüberdruck",
            "131;o1;Gasüberdruck",
            "132;o2;Gasüberdruck",
            "133;o3;Gasüberdruck",
            "134;o4;Gasüberdruck",
            "135;o5;Gasüberdruck",
            "136;o6;Gasüberdruck",
            "137;o7;Gasüberdruck",
            "138;o8;Gasüberdruck",
            "139;o9;Gasüberdruck",
            "140;u0;Gasmangel",
            "141;u1;Gasmangel",
            "142;u2;Gasmangel",
            "143;u3;Gasmangel",
            "144;u4;Gasmangel",
            "145;u5;Gasmangel",
            "146;u6;Gasmangel",
            "147;u7;Gasmangel",
            "148;u8;Gasmangel",
            "149;u9;Gasmangel",
            "150;n0;Wartet auf Verbindung",
            "151;n1;Ungültige Adresse",
            "152;n2;Ungültige Konfiguration",
            "153;n3;Ungültiger Netzwerkname",
            "154;n4;Controller in STOP",
            "155;n5;Neustart Busmodul",
            "171;F1;Fremdlicht Brenner 1 (MFC)",
            "172;F2;Keine Flamme Sicherheitszeit 1 (MFC)",
            "173;F3;Flammenausfall Flammenstabilisierungszeit 1 (MFC)",
            "174;F4;Flammenausfall Betrieb Brenner 1 (MFC)",
            "181;A1;Fremdlicht Brenner 1",
            "182;A2;Keine Flamme Sicherheitszeit 1",
            "183;A3;Flammenausfall Flammenstabilisierungszeit 1",
            "184;A4;Flammenausfall im Betrieb Brenner 1",
            "185;A5;Fremdlicht Brenner 2",
            "186;A6;Flammenausfall Sicherheitszeit 2",
            "187;A7;Flammenausfall Flammenstabilisierungszeit 2",
            "188;A8;Flammenausfall Betrieb Brenner 2",
            "200;H0;Fehler Kontaktrücklesen UA SK",
            "201;H1;Fehler Kontaktrücklesen UA Ventile",
            "202;H2;Fehler Kontaktrücklesen Ausgang SK",
            "210;51;Sicherheitskette unterbrochen",
            "211;11;Zu viele Wiederanläufe Brenner 1",
            "212;__;Zu häufige Startanforderung",
            "214;__;Fehler bei AMR Auswertung",
            "215;__;Fehler Verstärkertest ",
            "216;OT;Übertemperatur",
            "217;UV;UV-Sensor defekt",
            "218;1;Innentemperatur größer 90°C",
            "219;4;Drift größer 5° ",
            "220;5;Interne Störung",
            "221;7;Drift größer 10°",
            "222;8;Referenzschalter öffnet nicht",
            "223;9;Referenzschalter schließt nicht",
            "224;10;Analogeingang IN < 4 mA",
            "225;11;Nullabgleich: Referenzschalter schließt nicht",
            "226;12;Nullabgleich: Referenzschalter öffnet nicht",
            "227;13;Nullabgleich: Referenzschalter öffnet zu früh (BVHS)",
            "228;14;Nullabgleich: Referenzschalter Schalter öffnet zu spät (BVHS)",
            "229;15;Fehler interne Spannung",
            "230;bc;Parameter-Chip-Card (PCC)",
            "231;bE;Kommunikation mit Busmodul ",
            "232;dP;Luftströmung Vorspülung",
            "233;FF;Flamme-FLOX",
            "234;PB;Busfehler",
            "235;tc;Dichtheitskontrolle",
            "236;__;Kontakttest fehlerhaft",
            "237;21;Anzahl Zyklen AUF/ZU größer Limit",
            "238;22;Anzahl Richtungsänderung größer Limit",
            "239;23;Anzahl Schaltungen Relaisausgang RO1 oder RO2 größer Limit",
            "240;__;Leckage Ventil V1, V2 ungeprueft",
            "241;__;Leckage Ventil V2, V1 ungeprueft",
            "242;__;Leckage Ventil V1, V2 dicht",
            "243;__;Leckage Ventil V2, V1 dicht",
            "244;32;Speicherfehler: Benutzer-Kalibration",
            "245;31;Speicherfehler: Werksparameter",
            "246;30;Speicherfehler bei einstellbaren Parametern"})
        ComboBox1.Location = New System.Drawing.Point(93, 28)
        ComboBox1.Name = "ComboBox1"
        ComboBox1.Size = New System.Drawing.Size(216, 21)
        ComboBox1.TabIndex = 1
        ComboBox1.Visible = False
        '
        'Button1
        '
        Button1.Location = New System.Drawing.Point(151, 419)
        Button1.Name = "Button1"
        Button1.Size = New System.Drawing.Size(120, RWFeatureParas)
        Button1.TabIndex = 5
        Button1.Text = "Rücksetzen"
        Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Button2.Location = New System.Drawing.Point(10, 419)
        Button2.Name = "Button2"
        Button2.Size = New System.Drawing.Size(120, RWFeatureParas)
        Button2.TabIndex = 4
        Button2.Text = "Auslesen"
        Button2.UseVisualStyleBackColor = True
        '
        'Klemmen
        '
        Klemmen.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Klemmen.HeaderText = "Klemmen"
        Klemmen.MinimumWidth = 6
        Klemmen.Name = "Klemmen"
        Klemmen.ReadOnly = True
        '
        'SafetyLink
        '
        SafetyLink.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        SafetyLink.HeaderText = "SafetyLink"
        SafetyLink.MinimumWidth = 6
        SafetyLink.Name = "SafetyLink"
        SafetyLink.ReadOnly = True
        '
        'NFSBus
        '
        NFSBus.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        NFSBus.HeaderText = "NFS-Bus"
        NFSBus.MinimumWidth = 6
        NFSBus.Name = "NFSBus"
        NFSBus.ReadOnly = True
        '
        'Funktion
        '
        Funktion.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Funktion.HeaderText = "Funktion"
        Funktion.MinimumWidth = 6
        Funktion.Name = "Funktion"
        Funktion.ReadOnly = True
        '
        'NFSBusOut
        '
        NFSBusOut.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        NFSBusOut.HeaderText = "NFS-Bus"
        NFSBusOut.MinimumWidth = 6
        NFSBusOut.Name = "NFSBusOut"
        NFSBusOut.ReadOnly = True
        '
        'SafetyLinkOut
        '
        SafetyLinkOut.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        SafetyLinkOut.HeaderText = "SafetyLink"
        SafetyLinkOut.MinimumWidth = 6
        SafetyLinkOut.Name = "SafetyLinkOut"
        SafetyLinkOut.ReadOnly = True
        '
        'KlemmenOut
        '
        KlemmenOut.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        KlemmenOut.HeaderText = "Klemmen"
        KlemmenOut.MinimumWidth = 6
        KlemmenOut.Name = "KlemmenOut"
        KlemmenOut.ReadOnly = True
        '
        'OpenFileDialog1
        '
        OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'OpenFileDialog5
        '
        OpenFileDialog5.FileName = "OpenFileDialog5"
        '
        'OpenFileDialog6
        '
        OpenFileDialog6.FileName = "OpenFileDialog6"
        '
        'TimerBlink
        '
        TimerBlink.Interval = 300
        '
        'TimerK3
        '
        TimerK3.Interval = 5000
        '
        'frmDeviceFDU500
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(709, 423)
        Me.Controls.Add(Me.PanelOnline)
        Me.Controls.Add(Me.TC)
        Me.ForeColor = System.Drawing.SystemColors.ControlText
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(729, 462)
        Me.Name = "frmDeviceFDU500"
        Me.Text = "FDU 500"
        Me.Statistics.ResumeLayout(False)
        Me.TCStat.ResumeLayout(False)
        Me.TbPgUserStat_.ResumeLayout(False)
        Me.TbPgUserStat_.PerformLayout()
        Me.GrpBxUserTimeCnt.ResumeLayout(False)
        Me.pnlUserTimeCnt.ResumeLayout(False)
        Me.GrpBxUserMaxValue.ResumeLayout(False)
        Me.pnlUserMaxValue.ResumeLayout(False)
        Me.GrpBxUserCounter1.ResumeLayout(False)
        Me.pnlUserCounter.ResumeLayout(False)
        Me.GrpBxUserErrors1.ResumeLayout(False)
        Me.PanelUserErrors1.ResumeLayout(False)
        Me.GrpBxUserOutputCounter.ResumeLayout(False)
        Me.pnlUserOutputCounter.ResumeLayout(False)
        Me.TbPgStat_ges.ResumeLayout(False)
        Me.GrpBxTimeCnt.ResumeLayout(False)
        Me.GrpBxMaxValue.ResumeLayout(False)
        Me.GrpBxErrors1.ResumeLayout(False)
        Me.GrpBxCounter1.ResumeLayout(False)
        Me.GrpBxOutputCounter.ResumeLayout(False)
        Me.TbPgStat_Hist.ResumeLayout(False)
        Me.GrpBxHistorie.ResumeLayout(False)
        Me.GrpBxHistorie.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.GrpBxDiagHist.ResumeLayout(False)
        Me.GrpBxDiagHist.PerformLayout()
        Me.Parameters.ResumeLayout(False)
        Me.TC_Parameter.ResumeLayout(False)
        Me.TbPgPara_Application.ResumeLayout(False)
        Me.GroupBox12.ResumeLayout(False)
        Me.GroupBox12.PerformLayout()
        Me.TbPgPara_interface.ResumeLayout(False)
        Me.GrpBxParaIODiv.ResumeLayout(False)
        Me.GrpBxParaIODiv.PerformLayout()
        Me.TbPgPara_Comm.ResumeLayout(False)
        Me.TbPgPara_Comm.PerformLayout()
        Me.grpBxCommunication.ResumeLayout(False)
        Me.grpBxCommunication.PerformLayout()
        Me.TbPgPara_Feature.ResumeLayout(False)
        Me.GrpBxFeature.ResumeLayout(False)
        Me.GrpBxFeature.PerformLayout()
        Me.TbPgExtras2.ResumeLayout(False)
        Me.GrpBxUpdateFirmware.ResumeLayout(False)
        Me.GrpBxUpdateFirmware.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.grpBxDongle.ResumeLayout(False)
        Me.grpBxDongle.PerformLayout()
        Me.GrpBxHWParas.ResumeLayout(False)
        Me.GrpBxHWParas.PerformLayout()
        Me.GrpBxPassword.ResumeLayout(False)
        Me.GrpBxPassword.PerformLayout()
        Me.GrpBxDevicename.ResumeLayout(False)
        Me.GrpBxDevicename.PerformLayout()
        Me.GrpBxParasFile.ResumeLayout(False)
        Me.GrpBxParaTool.ResumeLayout(False)
        Me.GrpBxParasDev.ResumeLayout(False)
        Me.TbPgDev.ResumeLayout(False)
        Me.GrpBxDevConfiguration.ResumeLayout(False)
        Me.GrpBxDevConfiguration.PerformLayout()
        Me.TC.ResumeLayout(False)
        Me.ProcessValues.ResumeLayout(False)
        Me.grpBxPrStatus3.ResumeLayout(False)
        Me.grpBxPrStatus3.PerformLayout()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicBxBetrieb1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicBxFlame1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpBxPrStatus2.ResumeLayout(False)
        Me.grpBxPrStatus2.PerformLayout()
        Me.grpBxPrStatus.ResumeLayout(False)
        CType(Me.PicBxFlame2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicBxBetrieb2, System.ComponentModel.ISupportInitialize).EndInit()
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
        Me.ResumeLayout(False)

    End Sub
End Class
