Partial Class frmDeviceBCU460
    Inherits System.Windows.Forms.Form
    Implements PrideToInterfaces.iSetLanguage

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.txtBxPrMainVoltage.BackColor = System.Drawing.SystemColors.Window
        Me.txtBxPrMainVoltage.Location = New System.Drawing.Point(6, 19)
        Me.txtBxPrMainVoltage.Name = "txtBxPrMainVoltage"
        Me.txtBxPrMainVoltage.ReadOnly = True
        Me.txtBxPrMainVoltage.Size = New System.Drawing.Size(86, HMIProcAirR1in)
        Me.txtBxPrMainVoltage.TabIndex = 70
        Me.txtBxPrMainVoltage.TabStop = False
        '
        'lblPrMainVoltage
        '
        Me.lblPrMainVoltage.AutoSize = True
        Me.lblPrMainVoltage.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblPrMainVoltage.Location = New System.Drawing.Point(101, 22)
        Me.lblPrMainVoltage.Name = "lblPrMainVoltage"
        Me.lblPrMainVoltage.Size = New System.Drawing.Size(92, 13)
        Me.lblPrMainVoltage.TabIndex = 71
        Me.lblPrMainVoltage.Text = "[V] Netzspannung"
        '
        'TxtBxRestlaufzeit
        '
        Me.TxtBxRestlaufzeit.BackColor = System.Drawing.SystemColors.Window
        Me.TxtBxRestlaufzeit.Location = New System.Drawing.Point(6, 71)
        Me.TxtBxRestlaufzeit.Name = "TxtBxRestlaufzeit"
        Me.TxtBxRestlaufzeit.ReadOnly = True
        Me.TxtBxRestlaufzeit.Size = New System.Drawing.Size(86, HMIProcAirR1in)
        Me.TxtBxRestlaufzeit.TabIndex = 68
        Me.TxtBxRestlaufzeit.TabStop = False
        '
        'LblRestlaufzeit
        '
        Me.LblRestlaufzeit.AutoSize = True
        Me.LblRestlaufzeit.ForeColor = System.Drawing.Color.Black
        Me.LblRestlaufzeit.Location = New System.Drawing.Point(101, 74)
        Me.LblRestlaufzeit.Name = "LblRestlaufzeit"
        Me.LblRestlaufzeit.Size = New System.Drawing.Size(76, 13)
        Me.LblRestlaufzeit.TabIndex = 69
        Me.LblRestlaufzeit.Text = "[s] Restlaufzeit"
        '
        'TxtBxFlammenstrom2
        '
        Me.TxtBxFlammenstrom2.BackColor = System.Drawing.SystemColors.Window
        Me.TxtBxFlammenstrom2.Location = New System.Drawing.Point(6, 123)
        Me.TxtBxFlammenstrom2.Name = "TxtBxFlammenstrom2"
        Me.TxtBxFlammenstrom2.ReadOnly = True
        Me.TxtBxFlammenstrom2.Size = New System.Drawing.Size(86, HMIProcAirR1in)
        Me.TxtBxFlammenstrom2.TabIndex = 62
        Me.TxtBxFlammenstrom2.TabStop = False
        '
        'TxtBxFlammenstrom
        '
        Me.TxtBxFlammenstrom.BackColor = System.Drawing.SystemColors.Window
        Me.TxtBxFlammenstrom.Location = New System.Drawing.Point(6, 97)
        Me.TxtBxFlammenstrom.Name = "TxtBxFlammenstrom"
        Me.TxtBxFlammenstrom.ReadOnly = True
        Me.TxtBxFlammenstrom.Size = New System.Drawing.Size(86, HMIProcAirR1in)
        Me.TxtBxFlammenstrom.TabIndex = 61
        Me.TxtBxFlammenstrom.TabStop = False
        '
        'grpBxPrStatus
        '
        Me.grpBxPrStatus.BackColor = System.Drawing.Color.White
        Me.grpBxPrStatus.BorderColor = System.Drawing.SystemColors.Control
        Me.grpBxPrStatus.Controls.Add(Me.TxtBxGeraeteStatus)
        Me.grpBxPrStatus.Controls.Add(Me.TxtBxWCode)
        Me.grpBxPrStatus.Controls.Add(Me.TxtBxFCode)
        Me.grpBxPrStatus.Controls.Add(Me.TxtBxBetriebsStatus)
        Me.grpBxPrStatus.Controls.Add(Me.RTBxAnzeige)
        Me.grpBxPrStatus.Controls.Add(Me.cbBxBetriebsStatus)
        Me.grpBxPrStatus.Controls.Add(Me.CbbxGeraeteStatus)
        Me.grpBxPrStatus.ForeColor = System.Drawing.SystemColors.Control
        Me.grpBxPrStatus.Location = New System.Drawing.Point(247, HMIProcAirR1in)
        Me.grpBxPrStatus.Name = "grpBxPrStatus"
        Me.grpBxPrStatus.Size = New System.Drawing.Size(493, 120)
        Me.grpBxPrStatus.TabIndex = 75
        Me.grpBxPrStatus.TabStop = False
        Me.grpBxPrStatus.Text = "BCU-Name"
        '
        'TxtBxGeraeteStatus
        '
        Me.TxtBxGeraeteStatus.BackColor = System.Drawing.SystemColors.Window
        Me.TxtBxGeraeteStatus.Location = New System.Drawing.Point(6, 13)
        Me.TxtBxGeraeteStatus.Name = "TxtBxGeraeteStatus"
        Me.TxtBxGeraeteStatus.ReadOnly = True
        Me.TxtBxGeraeteStatus.Size = New System.Drawing.Size(220, HMIProcAirR1in)
        Me.TxtBxGeraeteStatus.TabIndex = HMIProcAirR1in
        Me.TxtBxGeraeteStatus.TabStop = False
        '
        'TxtBxWCode
        '
        Me.TxtBxWCode.BackColor = System.Drawing.SystemColors.Window
        Me.TxtBxWCode.Location = New System.Drawing.Point(6, 95)
        Me.TxtBxWCode.Name = "TxtBxWCode"
        Me.TxtBxWCode.ReadOnly = True
        Me.TxtBxWCode.Size = New System.Drawing.Size(299, HMIProcAirR1in)
        Me.TxtBxWCode.TabIndex = 5
        '
        'TxtBxFCode
        '
        Me.TxtBxFCode.BackColor = System.Drawing.SystemColors.Window
        Me.TxtBxFCode.Location = New System.Drawing.Point(6, 68)
        Me.TxtBxFCode.Name = "TxtBxFCode"
        Me.TxtBxFCode.ReadOnly = True
        Me.TxtBxFCode.Size = New System.Drawing.Size(299, HMIProcAirR1in)
        Me.TxtBxFCode.TabIndex = 3
        '
        'TxtBxBetriebsStatus
        '
        Me.TxtBxBetriebsStatus.BackColor = System.Drawing.SystemColors.Window
        Me.TxtBxBetriebsStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtBxBetriebsStatus.Location = New System.Drawing.Point(6, 39)
        Me.TxtBxBetriebsStatus.Name = "TxtBxBetriebsStatus"
        Me.TxtBxBetriebsStatus.ReadOnly = True
        Me.TxtBxBetriebsStatus.Size = New System.Drawing.Size(220, 22)
        Me.TxtBxBetriebsStatus.TabIndex = HMIProcAirR2in
        Me.TxtBxBetriebsStatus.TabStop = False
        '
        'RTBxAnzeige
        '
        Me.RTBxAnzeige.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.RTBxAnzeige.BackColor = System.Drawing.SystemColors.Window
        Me.RTBxAnzeige.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.RTBxAnzeige.Cursor = System.Windows.Forms.Cursors.Default
        Me.RTBxAnzeige.Font = New System.Drawing.Font("Arial", 25.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.RTBxAnzeige.ForeColor = System.Drawing.Color.Black
        Me.RTBxAnzeige.Location = New System.Drawing.Point(232, 15)
        Me.RTBxAnzeige.Multiline = False
        Me.RTBxAnzeige.Name = "RTBxAnzeige"
        Me.RTBxAnzeige.ReadOnly = True
        Me.RTBxAnzeige.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RTBxAnzeige.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.RTBxAnzeige.Size = New System.Drawing.Size(130, 10)
        Me.RTBxAnzeige.TabIndex = 63
        Me.RTBxAnzeige.TabStop = False
        Me.RTBxAnzeige.Text = ""
        '
        'cbBxBetriebsStatus
        '
        Me.cbBxBetriebsStatus.FormattingEnabled = True
        Me.cbBxBetriebsStatus.Items.AddRange(New Object() {"Anlaufstellung/Standby", "Ruhestellungskontrolle Luftmangelsicherung", "Einschaltverzögerung/min. Pausenzeit", "Gebläsevorlaufzeit tGV", "Warten auf Spuelsignal der Ofen-FCU", "Maximale Leistung anfahren", "Abfrage Luftmangelsicherung", "Vorspülen", "Warten auf Startfreigabe", "Einschaltverzögerung Regelfreigabe", "Warten auf Brenner-Betriebsmeldung", "Betrieb/Regelfreigabe", "Zündleistung anfahren", "Luftüberwachung vor der Nachspülzeit", "Nachspülen", "Minimale Leistung anfahren", "Ruhekontrolle Gebläse", "Ventilieren", "Störverriegelung", "Sicherheitsabschaltung", "Justieren der Klappe", "Ventilüberwachung", "Gerät ist aus", "Vorzündzeit", "Sicherheitszeit 1", "Flammenstabilisierungszeit 1", "Sicherheitszeit 2", "Flammenstabilisierungszeit 2", "Verzögerte Regelfreigabe", "", "Kühlung", "Vorspülen", "", "Warten, dass Ruhekontrolle beendet/min. Pausenzeit ", "Sicherheitszeit 1", "Sicherheitszeit 1 mit Luft", "Flammenstabilisierungszeit 1", "Flammenstabilisierungszeit 1 mit Luft", "", "Betrieb Brenner 1", "Betrieb Brenner 1 mit Luft", "Luftvorlaufzeit1", "Warten aufgrund Ruhekontrolle", "", "Warten, dass Ruhekontrolle Brenner2 beendet", "Sicherheitszeit 2", "Sicherheitszeit 2 mit Luft", "Flammenstabilisierungszeit 2", "Flammenstabilisierungszeit 2 mit Luft", "", "Betrieb Brenner 2", "Betrieb Brenner 2 mit Luft", "", "", "", "", "Luftnachlauf Brenner1", "Luftnachlauf Brenner2", "Kleinlastnachlauf 1", "Kleinlastnachlauf 2", "Externes Vorspuelen bei Stoerung mit HT", "Luftueberwachung zum Vorspuelen", "Luftueberwachung zum Vorspuelen mit HT", "Keine Flamme", "Flamme detektiert", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "Anlaufstellung/Standby mit HT", "Reserve: Application", "Reserve: Einschaltverzögerung/min. Pausenzeit  mit HT", "Reserve: Application", "Warten aufgrund Ruhekontrolle mit Luft ", "Maximale Leistung anfahren  mit HT", "Reserve: Application", "Vorspülzeit mit HT", "Warten auf Startfreigabe mit HT", "Reserve: Application", "Alarmmeldung", "Initialisierung", "Programmiermodus", "Prüfstandsmodus", "FSoE Verifizierung aktiv", "Reserve: Application", "Reserve: Application", "Vorzündzeit", "Warten aufgrund Ruhekontrolle im Menox", "Warten aufgrund Ruhekontrolle mit Luft im Menox", "Reserve: Application", "Ventilüberwachung  mit HT", "Reserve: Application", "Vorzündzeit mit HT", "Reserve: Application", "Reserve: Application", "Reserve: Application", "Reserve: Application", "Kühlung 2.Stufe", "Kühlung 2.Stufe mit HT", "Kühlung mit HT", "Vorspülen mit HT", "Vorzündzeit", "Warten, dass Ruhekontrolle beendet/min. Pausenzeit mit HT", "Sicherheitszeit 1 mit HT", "Sicherheitszeit 1 mit Luft mit HT", "Flammenstabilisierungszeit 1 mit HT", "Flammenstabilisierungszeit 1 mit Luft mit HT", "Reserve: Application", "Betrieb Brenner 1 mit HT", "Betrieb Brenner 1 mit Luft mit HT", "Luftvorlaufzeit1 mit HT", "Warten aufgrund Ruhekontrolle mit HT", "Warten aufgrund Ruhekontrolle mit Luft und HT", "Sicherheitszeit 1 NOX", "Sicherheitszeit 1 mit Luft NOX", "Flammenstabilisierungszeit 1 NOX", "Flammenstabilisierungszeit 1 mit Luft NOX", "Reserve", "Betrieb Brenner 1 NOX", "Betrieb Brenner 1 mit Luft NOX", "Luftvorlaufzeit1 NOX", "Reserve: Application", "Reserve: Application", "Warten, dass Ruhekontrolle Brenner2 beendet", "Sicherheitszeit 2  mit HT", "Sicherheitszeit 2 mit Luft mit HT", "Flammenstabilisierungszeit 2 mit HT", "Flammenstabilisierungszeit 2 mit Luft mit HT", "Reserve: Application", "Betrieb Brenner 2 mit HT", "Betrieb Brenner 2 mit Luft mit HT", "Reserve: Application", "Reserve: Application", "Reserve: Application", "Luftnachlauf Brenner1  mit HT", "Luftnachlauf NOX", "Luftnachlauf Brenner2 mit HT", "Reserve: Application", "Reserve: Application", "Reserve: Application", "Reserve: Application", "Reserve: Application", "Reserve: Application", "Betrieb Brenner 1 mit Luft", "Betrieb Brenner 1 und Zusatzgas", "Betrieb Brenner 1 mit Luft und Zusatzgas", "MenoxBetriebszustand1 + Zusatz-Gas", "MenoxBetriebszustand1 mit Luft+ Zusatz-Gas", "Betrieb Brenner 1 und Zusatzgas mit HT", "Betrieb Brenner 1 mit Luft und Zusatzgas mit HT", "Anlaufversuch 1 ", "Anlaufversuch 2 ", "Wiederanlauf 1 ", "Wiederanlauf 2 ", "Standby Brenner1 (AUS)", "Standby Brenner2 (AUS)"})
        Me.cbBxBetriebsStatus.Location = New System.Drawing.Point(300, 42)
        Me.cbBxBetriebsStatus.Name = "cbBxBetriebsStatus"
        Me.cbBxBetriebsStatus.Size = New System.Drawing.Size(129, HMIProcAirR2in)
        Me.cbBxBetriebsStatus.TabIndex = 19
        Me.cbBxBetriebsStatus.Visible = False
        '
        'CbbxGeraeteStatus
        '
        Me.CbbxGeraeteStatus.FormattingEnabled = True
        Me.CbbxGeraeteStatus.Items.AddRange(New Object() {"Initialisierung", "Normaler Betrieb", "Handbetriebsmodus", "Blockadezustand", "Ausgeschaltet", "Geraetefehler", "Programiermodus", "Prüfstandsmodus", "Prüfstandsmodus/Programiermodus", "Sicherheitsabschaltung", "Stoerverriegelung", "(0xF0)   Zustandsmeldung des Geraets in SO2", "Sicherheitsvalidierung"})
        Me.CbbxGeraeteStatus.Location = New System.Drawing.Point(300, 15)
        Me.CbbxGeraeteStatus.Name = "CbbxGeraeteStatus"
        Me.CbbxGeraeteStatus.Size = New System.Drawing.Size(129, HMIProcAirR2in)
        Me.CbbxGeraeteStatus.TabIndex = 18
        Me.CbbxGeraeteStatus.Visible = False
        '
        'grpBxPrIOOverview
        '
        Me.grpBxPrIOOverview.AutoSize = True
        Me.grpBxPrIOOverview.BorderColor = System.Drawing.SystemColors.Control
        Me.grpBxPrIOOverview.CausesValidation = False
        Me.grpBxPrIOOverview.Controls.Add(Me.dgvProccessValue)
        Me.grpBxPrIOOverview.Enabled = False
        Me.grpBxPrIOOverview.ForeColor = System.Drawing.SystemColors.Control
        Me.grpBxPrIOOverview.Location = New System.Drawing.Point(521, 171)
        Me.grpBxPrIOOverview.Name = "grpBxPrIOOverview"
        Me.grpBxPrIOOverview.Size = New System.Drawing.Size(180, 240)
        Me.grpBxPrIOOverview.TabIndex = 74
        Me.grpBxPrIOOverview.TabStop = False
        Me.grpBxPrIOOverview.Text = "I/O Übersicht"
        Me.grpBxPrIOOverview.Visible = False
        '
        'dgvProccessValue
        '
        Me.dgvProccessValue.AllowUserToAddRows = False
        Me.dgvProccessValue.AllowUserToDeleteRows = False
        Me.dgvProccessValue.AllowUserToResizeColumns = False
        Me.dgvProccessValue.AllowUserToResizeRows = False
        Me.dgvProccessValue.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.dgvProccessValue.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.dgvProccessValue.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgvProccessValue.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvProccessValue.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvProccessValue.ColumnHeadersHeight = 29
        Me.dgvProccessValue.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvProccessValue.DefaultCellStyle = DataGridViewCellStyle2
        Me.dgvProccessValue.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvProccessValue.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.dgvProccessValue.EnableHeadersVisualStyles = False
        Me.dgvProccessValue.Location = New System.Drawing.Point(3, 16)
        Me.dgvProccessValue.MultiSelect = False
        Me.dgvProccessValue.Name = "dgvProccessValue"
        Me.dgvProccessValue.ReadOnly = True
        Me.dgvProccessValue.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvProccessValue.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.dgvProccessValue.RowHeadersWidth = 51
        Me.dgvProccessValue.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.dgvProccessValue.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.dgvProccessValue.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dgvProccessValue.ShowCellErrors = False
        Me.dgvProccessValue.ShowEditingIcon = False
        Me.dgvProccessValue.ShowRowErrors = False
        Me.dgvProccessValue.Size = New System.Drawing.Size(174, 221)
        Me.dgvProccessValue.TabIndex = 0
        Me.dgvProccessValue.Visible = False
        '
        'GrpBxHB
        '
        Me.GrpBxHB.BorderColor = System.Drawing.SystemColors.Control
        Me.GrpBxHB.Controls.Add(Me.CbBxKlappeJust)
        Me.GrpBxHB.Controls.Add(Me.ChkBxDownDown)
        Me.GrpBxHB.Controls.Add(Me.ChkBxUpDown)
        Me.GrpBxHB.Controls.Add(Me.GrpBxHBModeSoll)
        Me.GrpBxHB.Controls.Add(Me.BtnHBReset)
        Me.GrpBxHB.Controls.Add(Me.BtnHBDown)
        Me.GrpBxHB.Controls.Add(Me.BtnHBUp)
        Me.GrpBxHB.Controls.Add(Me.BtnHBBack)
        Me.GrpBxHB.Controls.Add(Me.BtnHBOK)
        Me.GrpBxHB.Controls.Add(Me.BtnDeactivateHB)
        Me.GrpBxHB.Controls.Add(Me.BtnActivateHB)
        Me.GrpBxHB.ForeColor = System.Drawing.SystemColors.Control
        Me.GrpBxHB.Location = New System.Drawing.Point(467, 438)
        Me.GrpBxHB.Name = "GrpBxHB"
        Me.GrpBxHB.Size = New System.Drawing.Size(406, 89)
        Me.GrpBxHB.TabIndex = 2
        Me.GrpBxHB.TabStop = False
        Me.GrpBxHB.Text = "Handbetrieb"
        '
        'CbBxKlappeJust
        '
        Me.CbBxKlappeJust.FormattingEnabled = True
        Me.CbBxKlappeJust.Items.AddRange(New Object() {"Maximale Leistung finden", "Zündleistung finden", "Minimale Leistung finden", "Stellantrieb verfahren"})
        Me.CbBxKlappeJust.Location = New System.Drawing.Point(417, 62)
        Me.CbBxKlappeJust.Name = "CbBxKlappeJust"
        Me.CbBxKlappeJust.Size = New System.Drawing.Size(246, HMIProcAirR2in)
        Me.CbBxKlappeJust.TabIndex = 10
        Me.CbBxKlappeJust.Visible = False
        '
        'ChkBxDownDown
        '
        Me.ChkBxDownDown.AutoSize = True
        Me.ChkBxDownDown.Enabled = False
        Me.ChkBxDownDown.Location = New System.Drawing.Point(642, 57)
        Me.ChkBxDownDown.Name = "ChkBxDownDown"
        Me.ChkBxDownDown.Size = New System.Drawing.Size(54, 17)
        Me.ChkBxDownDown.TabIndex = 9
        Me.ChkBxDownDown.Text = "Down"
        Me.ChkBxDownDown.UseVisualStyleBackColor = True
        Me.ChkBxDownDown.Visible = False
        '
        'ChkBxUpDown
        '
        Me.ChkBxUpDown.AutoSize = True
        Me.ChkBxUpDown.Enabled = False
        Me.ChkBxUpDown.Location = New System.Drawing.Point(642, 19)
        Me.ChkBxUpDown.Name = "ChkBxUpDown"
        Me.ChkBxUpDown.Size = New System.Drawing.Size(54, 17)
        Me.ChkBxUpDown.TabIndex = 8
        Me.ChkBxUpDown.Text = "Down"
        Me.ChkBxUpDown.UseVisualStyleBackColor = True
        Me.ChkBxUpDown.Visible = False
        '
        'GrpBxHBModeSoll
        '
        Me.GrpBxHBModeSoll.Controls.Add(Me.RBtnEingaengeSimulieren)
        Me.GrpBxHBModeSoll.Controls.Add(Me.RBtnKlappeJustieren)
        Me.GrpBxHBModeSoll.Controls.Add(Me.RBtnAnlaufAnsteuern)
        Me.GrpBxHBModeSoll.ForeColor = System.Drawing.Color.Black
        Me.GrpBxHBModeSoll.Location = New System.Drawing.Point(278, 50)
        Me.GrpBxHBModeSoll.Name = "GrpBxHBModeSoll"
        Me.GrpBxHBModeSoll.Size = New System.Drawing.Size(134, 64)
        Me.GrpBxHBModeSoll.TabIndex = 2
        Me.GrpBxHBModeSoll.TabStop = False
        Me.GrpBxHBModeSoll.Visible = False
        '
        'RBtnEingaengeSimulieren
        '
        Me.RBtnEingaengeSimulieren.AutoSize = True
        Me.RBtnEingaengeSimulieren.Location = New System.Drawing.Point(7, 39)
        Me.RBtnEingaengeSimulieren.Name = "RBtnEingaengeSimulieren"
        Me.RBtnEingaengeSimulieren.Size = New System.Drawing.Size(119, 17)
        Me.RBtnEingaengeSimulieren.TabIndex = 2
        Me.RBtnEingaengeSimulieren.TabStop = True
        Me.RBtnEingaengeSimulieren.Text = "Eingänge simulieren"
        Me.RBtnEingaengeSimulieren.UseVisualStyleBackColor = True
        '
        'RBtnKlappeJustieren
        '
        Me.RBtnKlappeJustieren.AutoSize = True
        Me.RBtnKlappeJustieren.ForeColor = System.Drawing.Color.Black
        Me.RBtnKlappeJustieren.Location = New System.Drawing.Point(7, 22)
        Me.RBtnKlappeJustieren.Name = "RBtnKlappeJustieren"
        Me.RBtnKlappeJustieren.Size = New System.Drawing.Size(119, 17)
        Me.RBtnKlappeJustieren.TabIndex = 1
        Me.RBtnKlappeJustieren.TabStop = True
        Me.RBtnKlappeJustieren.Text = "Stellantrieb justieren"
        Me.RBtnKlappeJustieren.UseVisualStyleBackColor = True
        '
        'RBtnAnlaufAnsteuern
        '
        Me.RBtnAnlaufAnsteuern.AutoSize = True
        Me.RBtnAnlaufAnsteuern.ForeColor = System.Drawing.Color.Black
        Me.RBtnAnlaufAnsteuern.Location = New System.Drawing.Point(7, 7)
        Me.RBtnAnlaufAnsteuern.Name = "RBtnAnlaufAnsteuern"
        Me.RBtnAnlaufAnsteuern.Size = New System.Drawing.Size(90, 17)
        Me.RBtnAnlaufAnsteuern.TabIndex = 0
        Me.RBtnAnlaufAnsteuern.TabStop = True
        Me.RBtnAnlaufAnsteuern.Text = "Anlauf starten"
        Me.RBtnAnlaufAnsteuern.UseVisualStyleBackColor = True
        '
        'BtnHBReset
        '
        Me.BtnHBReset.ForeColor = System.Drawing.Color.Black
        Me.BtnHBReset.Location = New System.Drawing.Point(285, 22)
        Me.BtnHBReset.Name = "BtnHBReset"
        Me.BtnHBReset.Size = New System.Drawing.Size(118, 22)
        Me.BtnHBReset.TabIndex = HMIProcAirR1in
        Me.BtnHBReset.Text = "Reset"
        Me.BtnHBReset.UseVisualStyleBackColor = True
        Me.BtnHBReset.Visible = False
        '
        'BtnHBDown
        '
        Me.BtnHBDown.Location = New System.Drawing.Point(536, 57)
        Me.BtnHBDown.Name = "BtnHBDown"
        Me.BtnHBDown.Size = New System.Drawing.Size(86, 22)
        Me.BtnHBDown.TabIndex = 4
        Me.BtnHBDown.Text = "Down"
        Me.BtnHBDown.UseVisualStyleBackColor = True
        Me.BtnHBDown.Visible = False
        '
        'BtnHBUp
        '
        Me.BtnHBUp.Location = New System.Drawing.Point(536, 22)
        Me.BtnHBUp.Name = "BtnHBUp"
        Me.BtnHBUp.Size = New System.Drawing.Size(86, 22)
        Me.BtnHBUp.TabIndex = 3
        Me.BtnHBUp.Text = "Up"
        Me.BtnHBUp.UseVisualStyleBackColor = True
        Me.BtnHBUp.Visible = False
        '
        'BtnHBBack
        '
        Me.BtnHBBack.Enabled = False
        Me.BtnHBBack.ForeColor = System.Drawing.Color.Black
        Me.BtnHBBack.Location = New System.Drawing.Point(161, 47)
        Me.BtnHBBack.Name = "BtnHBBack"
        Me.BtnHBBack.Size = New System.Drawing.Size(118, 22)
        Me.BtnHBBack.TabIndex = 6
        Me.BtnHBBack.Text = "Back"
        Me.BtnHBBack.UseVisualStyleBackColor = True
        Me.BtnHBBack.Visible = False
        '
        'BtnHBOK
        '
        Me.BtnHBOK.ForeColor = System.Drawing.Color.Black
        Me.BtnHBOK.Location = New System.Drawing.Point(161, 22)
        Me.BtnHBOK.Name = "BtnHBOK"
        Me.BtnHBOK.Size = New System.Drawing.Size(118, 22)
        Me.BtnHBOK.TabIndex = 5
        Me.BtnHBOK.Text = "OK"
        Me.BtnHBOK.UseVisualStyleBackColor = True
        Me.BtnHBOK.Visible = False
        '
        'BtnDeactivateHB
        '
        Me.BtnDeactivateHB.ForeColor = System.Drawing.Color.Black
        Me.BtnDeactivateHB.Location = New System.Drawing.Point(12, 47)
        Me.BtnDeactivateHB.Name = "BtnDeactivateHB"
        Me.BtnDeactivateHB.Size = New System.Drawing.Size(100, 22)
        Me.BtnDeactivateHB.TabIndex = 1
        Me.BtnDeactivateHB.Text = "Deaktivieren"
        Me.BtnDeactivateHB.UseVisualStyleBackColor = True
        Me.BtnDeactivateHB.Visible = False
        '
        'BtnActivateHB
        '
        Me.BtnActivateHB.Enabled = False
        Me.BtnActivateHB.ForeColor = System.Drawing.Color.Black
        Me.BtnActivateHB.Location = New System.Drawing.Point(13, 22)
        Me.BtnActivateHB.Name = "BtnActivateHB"
        Me.BtnActivateHB.Size = New System.Drawing.Size(100, 22)
        Me.BtnActivateHB.TabIndex = 0
        Me.BtnActivateHB.Text = "Aktivieren"
        Me.BtnActivateHB.UseVisualStyleBackColor = True
        '
        'GroupBox14
        '
        Me.GroupBox14.BackColor = System.Drawing.Color.White
        Me.GroupBox14.BorderColor = System.Drawing.SystemColors.Control
        Me.GroupBox14.Controls.Add(Me.CbbxA094)
        Me.GroupBox14.Controls.Add(Me.cbbxA096)
        Me.GroupBox14.Controls.Add(Me.lblA093)
        Me.GroupBox14.Controls.Add(Me.lblA093b)
        Me.GroupBox14.Controls.Add(Me.txtBxA093)
        Me.GroupBox14.Controls.Add(Me.txtBxA094)
        Me.GroupBox14.Controls.Add(Me.LblA008)
        Me.GroupBox14.Controls.Add(Me.CbBxA008)
        Me.GroupBox14.Controls.Add(Me.lblA008b)
        Me.GroupBox14.Controls.Add(Me.LblA097)
        Me.GroupBox14.Controls.Add(Me.LblA096)
        Me.GroupBox14.Controls.Add(Me.LblA095)
        Me.GroupBox14.Controls.Add(Me.LblA094)
        Me.GroupBox14.Controls.Add(Me.LblA007)
        Me.GroupBox14.Controls.Add(Me.CbbxA007)
        Me.GroupBox14.Controls.Add(Me.lblA007b)
        Me.GroupBox14.Controls.Add(Me.LblA094b)
        Me.GroupBox14.Controls.Add(Me.txtBxA097)
        Me.GroupBox14.Controls.Add(Me.LblA095b)
        Me.GroupBox14.Controls.Add(Me.LblA097b)
        Me.GroupBox14.Controls.Add(Me.TxtBxP96)
        Me.GroupBox14.Controls.Add(Me.TxtBxA095)
        Me.GroupBox14.Controls.Add(Me.lblA096b)
        Me.GroupBox14.ForeColor = System.Drawing.SystemColors.Control
        Me.GroupBox14.Location = New System.Drawing.Point(3, 201)
        Me.GroupBox14.Name = "GroupBox14"
        Me.GroupBox14.Size = New System.Drawing.Size(870, 126)
        Me.GroupBox14.TabIndex = 2
        Me.GroupBox14.TabStop = False
        Me.GroupBox14.Text = "Verhalten im Anlauf"
        '
        'CbbxA094
        '
        Me.CbbxA094.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbbxA094.FormattingEnabled = True
        Me.CbbxA094.Items.AddRange(New Object() {"2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15"})
        Me.CbbxA094.Location = New System.Drawing.Point(58, 44)
        Me.CbbxA094.Name = "CbbxA094"
        Me.CbbxA094.Size = New System.Drawing.Size(107, HMIProcAirR2in)
        Me.CbbxA094.TabIndex = 99
        '
        'cbbxA096
        '
        Me.cbbxA096.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbbxA096.FormattingEnabled = True
        Me.cbbxA096.Items.AddRange(New Object() {"2", "3", "4", "5", "6", "7", "8", "9", "10"})
        Me.cbbxA096.Location = New System.Drawing.Point(522, 39)
        Me.cbbxA096.Name = "cbbxA096"
        Me.cbbxA096.Size = New System.Drawing.Size(136, HMIProcAirR2in)
        Me.cbbxA096.TabIndex = 98
        '
        'lblA093
        '
        Me.lblA093.AutoSize = True
        Me.lblA093.BackColor = System.Drawing.Color.White
        Me.lblA093.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblA093.Location = New System.Drawing.Point(7, 100)
        Me.lblA093.Name = "lblA093"
        Me.lblA093.Size = New System.Drawing.Size(32, 13)
        Me.lblA093.TabIndex = 97
        Me.lblA093.Text = "A093"
        '
        'lblA093b
        '
        Me.lblA093b.AutoSize = True
        Me.lblA093b.BackColor = System.Drawing.Color.White
        Me.lblA093b.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblA093b.Location = New System.Drawing.Point(172, 100)
        Me.lblA093b.Name = "lblA093b"
        Me.lblA093b.Size = New System.Drawing.Size(70, 13)
        Me.lblA093b.TabIndex = 96
        Me.lblA093b.Text = "s Vorzündzeit"
        '
        'txtBxA093
        '
        Me.txtBxA093.Location = New System.Drawing.Point(58, 97)
        Me.txtBxA093.Name = "txtBxA093"
        Me.txtBxA093.Size = New System.Drawing.Size(106, HMIProcAirR1in)
        Me.txtBxA093.TabIndex = 95
        '
        'txtBxA094
        '
        Me.txtBxA094.Location = New System.Drawing.Point(418, 44)
        Me.txtBxA094.Name = "txtBxA094"
        Me.txtBxA094.Size = New System.Drawing.Size(46, HMIProcAirR1in)
        Me.txtBxA094.TabIndex = 93
        Me.txtBxA094.Visible = False
        '
        'LblA008
        '
        Me.LblA008.AutoSize = True
        Me.LblA008.BackColor = System.Drawing.Color.White
        Me.LblA008.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblA008.Location = New System.Drawing.Point(484, HMIProcAirR2in)
        Me.LblA008.Name = "LblA008"
        Me.LblA008.Size = New System.Drawing.Size(32, 13)
        Me.LblA008.TabIndex = 88
        Me.LblA008.Text = "A008"
        '
        'CbBxA008
        '
        Me.CbBxA008.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbBxA008.FormattingEnabled = True
        Me.CbBxA008.Items.AddRange(New Object() {"(1) 1 Anlaufversuch", "(2) 2 Anlaufversuche", "(3) 3 Anlaufversuche"})
        Me.CbBxA008.Location = New System.Drawing.Point(522, 15)
        Me.CbBxA008.Name = "CbBxA008"
        Me.CbBxA008.Size = New System.Drawing.Size(136, HMIProcAirR2in)
        Me.CbBxA008.TabIndex = 3
        '
        'lblA008b
        '
        Me.lblA008b.AutoSize = True
        Me.lblA008b.BackColor = System.Drawing.Color.White
        Me.lblA008b.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblA008b.Location = New System.Drawing.Point(664, 18)
        Me.lblA008b.Name = "lblA008b"
        Me.lblA008b.Size = New System.Drawing.Size(130, 13)
        Me.lblA008b.TabIndex = 87
        Me.lblA008b.Text = "Anlaufversuche Brenner 2"
        '
        'LblA097
        '
        Me.LblA097.AutoSize = True
        Me.LblA097.BackColor = System.Drawing.Color.White
        Me.LblA097.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblA097.Location = New System.Drawing.Point(484, 70)
        Me.LblA097.Name = "LblA097"
        Me.LblA097.Size = New System.Drawing.Size(32, 13)
        Me.LblA097.TabIndex = 85
        Me.LblA097.Text = "A097"
        '
        'LblA096
        '
        Me.LblA096.AutoSize = True
        Me.LblA096.BackColor = System.Drawing.Color.White
        Me.LblA096.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblA096.Location = New System.Drawing.Point(484, 44)
        Me.LblA096.Name = "LblA096"
        Me.LblA096.Size = New System.Drawing.Size(32, 13)
        Me.LblA096.TabIndex = 84
        Me.LblA096.Text = "A096"
        '
        'LblA095
        '
        Me.LblA095.AutoSize = True
        Me.LblA095.BackColor = System.Drawing.Color.White
        Me.LblA095.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblA095.Location = New System.Drawing.Point(7, 74)
        Me.LblA095.Name = "LblA095"
        Me.LblA095.Size = New System.Drawing.Size(32, 13)
        Me.LblA095.TabIndex = 83
        Me.LblA095.Text = "A095"
        '
        'LblA094
        '
        Me.LblA094.AutoSize = True
        Me.LblA094.BackColor = System.Drawing.Color.White
        Me.LblA094.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblA094.Location = New System.Drawing.Point(7, 47)
        Me.LblA094.Name = "LblA094"
        Me.LblA094.Size = New System.Drawing.Size(32, 13)
        Me.LblA094.TabIndex = 82
        Me.LblA094.Text = "A094"
        '
        'LblA007
        '
        Me.LblA007.AutoSize = True
        Me.LblA007.BackColor = System.Drawing.Color.White
        Me.LblA007.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblA007.Location = New System.Drawing.Point(7, HMIProcAirR2in)
        Me.LblA007.Name = "LblA007"
        Me.LblA007.Size = New System.Drawing.Size(32, 13)
        Me.LblA007.TabIndex = 80
        Me.LblA007.Text = "A007"
        '
        'CbbxA007
        '
        Me.CbbxA007.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbbxA007.FormattingEnabled = True
        Me.CbbxA007.Items.AddRange(New Object() {"(1) 1 Anlaufversuch", "(2) 2 Anlaufversuche", "(3) 3 Anlaufversuche"})
        Me.CbbxA007.Location = New System.Drawing.Point(58, 18)
        Me.CbbxA007.Name = "CbbxA007"
        Me.CbbxA007.Size = New System.Drawing.Size(107, HMIProcAirR2in)
        Me.CbbxA007.TabIndex = 0
        '
        'lblA007b
        '
        Me.lblA007b.AutoSize = True
        Me.lblA007b.BackColor = System.Drawing.Color.White
        Me.lblA007b.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblA007b.Location = New System.Drawing.Point(171, HMIProcAirR2in)
        Me.lblA007b.Name = "lblA007b"
        Me.lblA007b.Size = New System.Drawing.Size(130, 13)
        Me.lblA007b.TabIndex = 13
        Me.lblA007b.Text = "Anlaufversuche Brenner 1"
        '
        'LblA094b
        '
        Me.LblA094b.AutoSize = True
        Me.LblA094b.BackColor = System.Drawing.Color.White
        Me.LblA094b.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblA094b.Location = New System.Drawing.Point(171, 47)
        Me.LblA094b.Name = "LblA094b"
        Me.LblA094b.Size = New System.Drawing.Size(84, 13)
        Me.LblA094b.TabIndex = 15
        Me.LblA094b.Text = "Sicherheitszeit 1"
        '
        'txtBxA097
        '
        Me.txtBxA097.Location = New System.Drawing.Point(522, 67)
        Me.txtBxA097.Name = "txtBxA097"
        Me.txtBxA097.Size = New System.Drawing.Size(136, HMIProcAirR1in)
        Me.txtBxA097.TabIndex = 5
        '
        'LblA095b
        '
        Me.LblA095b.AutoSize = True
        Me.LblA095b.BackColor = System.Drawing.Color.White
        Me.LblA095b.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblA095b.Location = New System.Drawing.Point(171, 73)
        Me.LblA095b.Name = "LblA095b"
        Me.LblA095b.Size = New System.Drawing.Size(126, 13)
        Me.LblA095b.TabIndex = 17
        Me.LblA095b.Text = "s Flammenstabilisierung 1"
        '
        'LblA097b
        '
        Me.LblA097b.AutoSize = True
        Me.LblA097b.BackColor = System.Drawing.Color.White
        Me.LblA097b.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblA097b.Location = New System.Drawing.Point(664, 70)
        Me.LblA097b.Name = "LblA097b"
        Me.LblA097b.Size = New System.Drawing.Size(126, 13)
        Me.LblA097b.TabIndex = 25
        Me.LblA097b.Text = "s Flammenstabilisierung 2"
        '
        'TxtBxP96
        '
        Me.TxtBxP96.Location = New System.Drawing.Point(748, 47)
        Me.TxtBxP96.Name = "TxtBxP96"
        Me.TxtBxP96.Size = New System.Drawing.Size(106, HMIProcAirR1in)
        Me.TxtBxP96.TabIndex = 7
        Me.TxtBxP96.Visible = False
        '
        'TxtBxA095
        '
        Me.TxtBxA095.Location = New System.Drawing.Point(58, 71)
        Me.TxtBxA095.Name = "TxtBxA095"
        Me.TxtBxA095.Size = New System.Drawing.Size(107, HMIProcAirR1in)
        Me.TxtBxA095.TabIndex = 2
        '
        'lblA096b
        '
        Me.lblA096b.AutoSize = True
        Me.lblA096b.BackColor = System.Drawing.Color.White
        Me.lblA096b.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblA096b.Location = New System.Drawing.Point(664, 44)
        Me.lblA096b.Name = "lblA096b"
        Me.lblA096b.Size = New System.Drawing.Size(84, 13)
        Me.lblA096b.TabIndex = HMIProcAirR2in
        Me.lblA096b.Text = "Sicherheitszeit 2"
        '
        'GroupBox13
        '
        Me.GroupBox13.BackColor = System.Drawing.Color.White
        Me.GroupBox13.BorderColor = System.Drawing.SystemColors.Control
        Me.GroupBox13.Controls.Add(Me.cbbxA009)
        Me.GroupBox13.Controls.Add(Me.CbbxA006)
        Me.GroupBox13.Controls.Add(Me.CbbxA006_dyn)
        Me.GroupBox13.Controls.Add(Me.LblA006)
        Me.GroupBox13.Controls.Add(Me.lblA006b)
        Me.GroupBox13.Controls.Add(Me.TxtBxA009)
        Me.GroupBox13.Controls.Add(Me.lblA019)
        Me.GroupBox13.Controls.Add(Me.lblA009)
        Me.GroupBox13.Controls.Add(Me.cbbxA009_dyn)
        Me.GroupBox13.Controls.Add(Me.lblA009b)
        Me.GroupBox13.Controls.Add(Me.CbbxA019)
        Me.GroupBox13.Controls.Add(Me.lblA019b)
        Me.GroupBox13.ForeColor = System.Drawing.SystemColors.Control
        Me.GroupBox13.Location = New System.Drawing.Point(3, 333)
        Me.GroupBox13.Name = "GroupBox13"
        Me.GroupBox13.Size = New System.Drawing.Size(870, 101)
        Me.GroupBox13.TabIndex = 3
        Me.GroupBox13.TabStop = False
        Me.GroupBox13.Text = "Verhalten im Betrieb"
        '
        'cbbxA009
        '
        Me.cbbxA009.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbbxA009.FormattingEnabled = True
        Me.cbbxA009.Items.AddRange(New Object() {"(0) Aus", "(1) Brenner 1", "(2) Brenner 2", "(3) Brenner 1 & 2", "(4) Brenner 1 max. 5 in 15 Min. ", "(5) Brenner 2 max. 5 in 15 Min. ", "(6) Brenner 1 & 2 max. 5 in 15 Min. "})
        Me.cbbxA009.Location = New System.Drawing.Point(793, 45)
        Me.cbbxA009.Name = "cbbxA009"
        Me.cbbxA009.Size = New System.Drawing.Size(18, HMIProcAirR2in)
        Me.cbbxA009.TabIndex = 97
        Me.cbbxA009.Visible = False
        '
        'CbbxA006
        '
        Me.CbbxA006.FormattingEnabled = True
        Me.CbbxA006.Items.AddRange(New Object() {"(0) Aus", "(1) ", "(2) Brenner 1 UVS Brenner 2 UVS ", "(3) Dauerbetrieb ", "(4)", "(5)", "(6) Br. 1 UVS  Br.2 Ionisation"})
        Me.CbbxA006.Location = New System.Drawing.Point(459, HMIProcAirR2in)
        Me.CbbxA006.Name = "CbbxA006"
        Me.CbbxA006.Size = New System.Drawing.Size(23, HMIProcAirR2in)
        Me.CbbxA006.TabIndex = 96
        Me.CbbxA006.Visible = False
        '
        'CbbxA006_dyn
        '
        Me.CbbxA006_dyn.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbbxA006_dyn.FormattingEnabled = True
        Me.CbbxA006_dyn.Location = New System.Drawing.Point(58, 17)
        Me.CbbxA006_dyn.Name = "CbbxA006_dyn"
        Me.CbbxA006_dyn.Size = New System.Drawing.Size(264, HMIProcAirR2in)
        Me.CbbxA006_dyn.TabIndex = 0
        Me.CbbxA006_dyn.Visible = False
        '
        'LblA006
        '
        Me.LblA006.AutoSize = True
        Me.LblA006.BackColor = System.Drawing.Color.White
        Me.LblA006.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblA006.Location = New System.Drawing.Point(7, HMIProcAirR1in)
        Me.LblA006.Name = "LblA006"
        Me.LblA006.Size = New System.Drawing.Size(32, 13)
        Me.LblA006.TabIndex = 94
        Me.LblA006.Text = "A006"
        Me.LblA006.Visible = False
        '
        'lblA006b
        '
        Me.lblA006b.AutoSize = True
        Me.lblA006b.BackColor = System.Drawing.Color.Transparent
        Me.lblA006b.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblA006b.Location = New System.Drawing.Point(334, HMIProcAirR1in)
        Me.lblA006b.Name = "lblA006b"
        Me.lblA006b.Size = New System.Drawing.Size(115, 13)
        Me.lblA006b.TabIndex = 93
        Me.lblA006b.Text = "Hochtemperaturbetrieb"
        Me.lblA006b.Visible = False
        '
        'TxtBxA009
        '
        Me.TxtBxA009.Location = New System.Drawing.Point(459, 75)
        Me.TxtBxA009.Name = "TxtBxA009"
        Me.TxtBxA009.Size = New System.Drawing.Size(106, HMIProcAirR1in)
        Me.TxtBxA009.TabIndex = 82
        Me.TxtBxA009.Visible = False
        '
        'lblA019
        '
        Me.lblA019.AutoSize = True
        Me.lblA019.BackColor = System.Drawing.Color.White
        Me.lblA019.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblA019.Location = New System.Drawing.Point(7, 71)
        Me.lblA019.Name = "lblA019"
        Me.lblA019.Size = New System.Drawing.Size(32, 13)
        Me.lblA019.TabIndex = 81
        Me.lblA019.Text = "A019"
        '
        'lblA009
        '
        Me.lblA009.AutoSize = True
        Me.lblA009.BackColor = System.Drawing.Color.White
        Me.lblA009.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblA009.Location = New System.Drawing.Point(7, 45)
        Me.lblA009.Name = "lblA009"
        Me.lblA009.Size = New System.Drawing.Size(32, 13)
        Me.lblA009.TabIndex = 80
        Me.lblA009.Text = "A009"
        '
        'cbbxA009_dyn
        '
        Me.cbbxA009_dyn.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbbxA009_dyn.FormattingEnabled = True
        Me.cbbxA009_dyn.Location = New System.Drawing.Point(58, 42)
        Me.cbbxA009_dyn.Name = "cbbxA009_dyn"
        Me.cbbxA009_dyn.Size = New System.Drawing.Size(264, HMIProcAirR2in)
        Me.cbbxA009_dyn.TabIndex = 1
        '
        'lblA009b
        '
        Me.lblA009b.AutoSize = True
        Me.lblA009b.BackColor = System.Drawing.Color.Transparent
        Me.lblA009b.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblA009b.Location = New System.Drawing.Point(334, 45)
        Me.lblA009b.Name = "lblA009b"
        Me.lblA009b.Size = New System.Drawing.Size(70, 13)
        Me.lblA009b.TabIndex = 23
        Me.lblA009b.Text = "Wiederanlauf"
        '
        'CbbxA019
        '
        Me.CbbxA019.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbbxA019.FormattingEnabled = True
        Me.CbbxA019.Items.AddRange(New Object() {"(1) 1", "(2) 2", "(3) 3", "(4) 4"})
        Me.CbbxA019.Location = New System.Drawing.Point(58, 68)
        Me.CbbxA019.Name = "CbbxA019"
        Me.CbbxA019.Size = New System.Drawing.Size(264, HMIProcAirR2in)
        Me.CbbxA019.TabIndex = 2
        '
        'lblA019b
        '
        Me.lblA019b.AutoSize = True
        Me.lblA019b.BackColor = System.Drawing.Color.Transparent
        Me.lblA019b.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblA019b.Location = New System.Drawing.Point(334, 72)
        Me.lblA019b.Name = "lblA019b"
        Me.lblA019b.Size = New System.Drawing.Size(119, 13)
        Me.lblA019b.TabIndex = 28
        Me.lblA019b.Text = "s Sicherheitszeit Betrieb"
        '
        'GroupBox12
        '
        Me.GroupBox12.BackColor = System.Drawing.Color.White
        Me.GroupBox12.BorderColor = System.Drawing.SystemColors.Control
        Me.GroupBox12.Controls.Add(Me.lblA074b)
        Me.GroupBox12.Controls.Add(Me.cbbxA074)
        Me.GroupBox12.Controls.Add(Me.cbbxA074_dyn)
        Me.GroupBox12.Controls.Add(Me.lblA074)
        Me.GroupBox12.Controls.Add(Me.CbBxA003)
        Me.GroupBox12.Controls.Add(Me.LblA003)
        Me.GroupBox12.Controls.Add(Me.LblA002)
        Me.GroupBox12.Controls.Add(Me.lblA003b)
        Me.GroupBox12.Controls.Add(Me.txtBxA002)
        Me.GroupBox12.Controls.Add(Me.lblA002b)
        Me.GroupBox12.Controls.Add(Me.LblA001)
        Me.GroupBox12.Controls.Add(Me.txtBxA001)
        Me.GroupBox12.Controls.Add(Me.lblA001b)
        Me.GroupBox12.ForeColor = System.Drawing.SystemColors.Control
        Me.GroupBox12.Location = New System.Drawing.Point(3, 115)
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.Size = New System.Drawing.Size(870, 80)
        Me.GroupBox12.TabIndex = 1
        Me.GroupBox12.TabStop = False
        Me.GroupBox12.Text = "Flammenüberwachung"
        '
        'lblA074b
        '
        Me.lblA074b.AutoSize = True
        Me.lblA074b.BackColor = System.Drawing.Color.White
        Me.lblA074b.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblA074b.Location = New System.Drawing.Point(328, 46)
        Me.lblA074b.Name = "lblA074b"
        Me.lblA074b.Size = New System.Drawing.Size(121, 13)
        Me.lblA074b.TabIndex = 96
        Me.lblA074b.Text = "Betriebsart Verbrennung"
        Me.lblA074b.Visible = False
        '
        'cbbxA074
        '
        Me.cbbxA074.FormattingEnabled = True
        Me.cbbxA074.Items.AddRange(New Object() {"(0) Flammenbetrieb", "(1) Menox", "(2) HT ohne zünden", "(3) HT ohne Brenner 1 starten", "(4) FLOX"})
        Me.cbbxA074.Location = New System.Drawing.Point(331, 44)
        Me.cbbxA074.Name = "cbbxA074"
        Me.cbbxA074.Size = New System.Drawing.Size(39, HMIProcAirR2in)
        Me.cbbxA074.TabIndex = 95
        Me.cbbxA074.Visible = False
        '
        'cbbxA074_dyn
        '
        Me.cbbxA074_dyn.FormattingEnabled = True
        Me.cbbxA074_dyn.Location = New System.Drawing.Point(58, 44)
        Me.cbbxA074_dyn.Name = "cbbxA074_dyn"
        Me.cbbxA074_dyn.Size = New System.Drawing.Size(264, HMIProcAirR2in)
        Me.cbbxA074_dyn.TabIndex = 94
        Me.cbbxA074_dyn.Visible = False
        '
        'lblA074
        '
        Me.lblA074.AutoSize = True
        Me.lblA074.BackColor = System.Drawing.Color.White
        Me.lblA074.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblA074.Location = New System.Drawing.Point(7, 46)
        Me.lblA074.Name = "lblA074"
        Me.lblA074.Size = New System.Drawing.Size(32, 13)
        Me.lblA074.TabIndex = 93
        Me.lblA074.Text = "A074"
        Me.lblA074.Visible = False
        '
        'CbBxA003
        '
        Me.CbBxA003.FormattingEnabled = True
        Me.CbBxA003.Items.AddRange(New Object() {"(0) im Standby", "(1) im Anlauf"})
        Me.CbBxA003.Location = New System.Drawing.Point(58, 19)
        Me.CbBxA003.Name = "CbBxA003"
        Me.CbBxA003.Size = New System.Drawing.Size(264, HMIProcAirR2in)
        Me.CbBxA003.TabIndex = 92
        '
        'LblA003
        '
        Me.LblA003.AutoSize = True
        Me.LblA003.BackColor = System.Drawing.Color.White
        Me.LblA003.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblA003.Location = New System.Drawing.Point(7, 22)
        Me.LblA003.Name = "LblA003"
        Me.LblA003.Size = New System.Drawing.Size(32, 13)
        Me.LblA003.TabIndex = 91
        Me.LblA003.Text = "A003"
        '
        'LblA002
        '
        Me.LblA002.AutoSize = True
        Me.LblA002.BackColor = System.Drawing.Color.White
        Me.LblA002.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblA002.Location = New System.Drawing.Point(484, 49)
        Me.LblA002.Name = "LblA002"
        Me.LblA002.Size = New System.Drawing.Size(32, 13)
        Me.LblA002.TabIndex = 85
        Me.LblA002.Text = "A002"
        '
        'lblA003b
        '
        Me.lblA003b.AutoSize = True
        Me.lblA003b.BackColor = System.Drawing.Color.White
        Me.lblA003b.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblA003b.Location = New System.Drawing.Point(328, 22)
        Me.lblA003b.Name = "lblA003b"
        Me.lblA003b.Size = New System.Drawing.Size(91, 13)
        Me.lblA003b.TabIndex = 90
        Me.lblA003b.Text = "Fremdlichtprüfung"
        '
        'txtBxA002
        '
        Me.txtBxA002.Location = New System.Drawing.Point(522, 46)
        Me.txtBxA002.Name = "txtBxA002"
        Me.txtBxA002.Size = New System.Drawing.Size(136, HMIProcAirR1in)
        Me.txtBxA002.TabIndex = 2
        '
        'lblA002b
        '
        Me.lblA002b.AutoSize = True
        Me.lblA002b.BackColor = System.Drawing.Color.White
        Me.lblA002b.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblA002b.Location = New System.Drawing.Point(664, 49)
        Me.lblA002b.Name = "lblA002b"
        Me.lblA002b.Size = New System.Drawing.Size(114, 13)
        Me.lblA002b.TabIndex = 84
        Me.lblA002b.Text = "µA Abschaltschwelle 2"
        '
        'LblA001
        '
        Me.LblA001.AutoSize = True
        Me.LblA001.BackColor = System.Drawing.Color.White
        Me.LblA001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblA001.Location = New System.Drawing.Point(484, 23)
        Me.LblA001.Name = "LblA001"
        Me.LblA001.Size = New System.Drawing.Size(32, 13)
        Me.LblA001.TabIndex = 81
        Me.LblA001.Text = "A001"
        '
        'txtBxA001
        '
        Me.txtBxA001.Location = New System.Drawing.Point(522, HMIProcAirR1in)
        Me.txtBxA001.Name = "txtBxA001"
        Me.txtBxA001.Size = New System.Drawing.Size(136, HMIProcAirR1in)
        Me.txtBxA001.TabIndex = 1
        '
        'lblA001b
        '
        Me.lblA001b.AutoSize = True
        Me.lblA001b.BackColor = System.Drawing.Color.White
        Me.lblA001b.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblA001b.Location = New System.Drawing.Point(664, 23)
        Me.lblA001b.Name = "lblA001b"
        Me.lblA001b.Size = New System.Drawing.Size(114, 13)
        Me.lblA001b.TabIndex = 27
        Me.lblA001b.Text = "µA Abschaltschwelle 1"
        '
        'GroupBox11
        '
        Me.GroupBox11.BackColor = System.Drawing.Color.White
        Me.GroupBox11.BorderColor = System.Drawing.SystemColors.Control
        Me.GroupBox11.Controls.Add(Me.lblA066b)
        Me.GroupBox11.Controls.Add(Me.txtBxA066)
        Me.GroupBox11.Controls.Add(Me.lblA066)
        Me.GroupBox11.Controls.Add(Me.cbbxA076)
        Me.GroupBox11.Controls.Add(Me.CbBxA076_dyn)
        Me.GroupBox11.Controls.Add(Me.lblA076)
        Me.GroupBox11.Controls.Add(Me.CbBxA077)
        Me.GroupBox11.Controls.Add(Me.lblA076b)
        Me.GroupBox11.Controls.Add(Me.lblA077)
        Me.GroupBox11.Controls.Add(Me.cbBxA064)
        Me.GroupBox11.Controls.Add(Me.lblA077b)
        Me.GroupBox11.Controls.Add(Me.lblA064)
        Me.GroupBox11.Controls.Add(Me.lblA064b)
        Me.GroupBox11.Controls.Add(Me.cbbxA078)
        Me.GroupBox11.Controls.Add(Me.lblA079)
        Me.GroupBox11.Controls.Add(Me.LblA078)
        Me.GroupBox11.Controls.Add(Me.cbbxA078_dyn)
        Me.GroupBox11.Controls.Add(Me.lblA079b)
        Me.GroupBox11.Controls.Add(Me.LblA078b)
        Me.GroupBox11.Controls.Add(Me.CbBxA079)
        Me.GroupBox11.ForeColor = System.Drawing.SystemColors.Control
        Me.GroupBox11.Location = New System.Drawing.Point(3, 6)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Size = New System.Drawing.Size(870, 103)
        Me.GroupBox11.TabIndex = 0
        Me.GroupBox11.TabStop = False
        Me.GroupBox11.Text = "Applikation"
        '
        'lblA066b
        '
        Me.lblA066b.AutoSize = True
        Me.lblA066b.BackColor = System.Drawing.Color.White
        Me.lblA066b.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblA066b.Location = New System.Drawing.Point(664, HMIProcAirR2in)
        Me.lblA066b.Name = "lblA066b"
        Me.lblA066b.Size = New System.Drawing.Size(134, 13)
        Me.lblA066b.TabIndex = 113
        Me.lblA066b.Text = "s Flammenbetrieb n Kühlen"
        '
        'txtBxA066
        '
        Me.txtBxA066.Location = New System.Drawing.Point(522, 18)
        Me.txtBxA066.Name = "txtBxA066"
        Me.txtBxA066.Size = New System.Drawing.Size(136, HMIProcAirR1in)
        Me.txtBxA066.TabIndex = 112
        '
        'lblA066
        '
        Me.lblA066.AutoSize = True
        Me.lblA066.BackColor = System.Drawing.Color.White
        Me.lblA066.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblA066.Location = New System.Drawing.Point(484, HMIProcAirR2in)
        Me.lblA066.Name = "lblA066"
        Me.lblA066.Size = New System.Drawing.Size(32, 13)
        Me.lblA066.TabIndex = 111
        Me.lblA066.Text = "A066"
        '
        'cbbxA076
        '
        Me.cbbxA076.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbbxA076.FormattingEnabled = True
        Me.cbbxA076.Items.AddRange(New Object() {"(0) Aus", "(1) Flammenbetrieb", "(2) Flammenloser Betrieb", "(3) Betrieb", "(4) Anlauf an, Flammenb. inv. V4"})
        Me.cbbxA076.Location = New System.Drawing.Point(705, 46)
        Me.cbbxA076.Name = "cbbxA076"
        Me.cbbxA076.Size = New System.Drawing.Size(HMIProcAirR1in, HMIProcAirR2in)
        Me.cbbxA076.TabIndex = 104
        Me.cbbxA076.Visible = False
        '
        'CbBxA076_dyn
        '
        Me.CbBxA076_dyn.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbBxA076_dyn.FormattingEnabled = True
        Me.CbBxA076_dyn.Location = New System.Drawing.Point(522, 46)
        Me.CbBxA076_dyn.Name = "CbBxA076_dyn"
        Me.CbBxA076_dyn.Size = New System.Drawing.Size(136, HMIProcAirR2in)
        Me.CbBxA076_dyn.TabIndex = 98
        Me.CbBxA076_dyn.Visible = False
        '
        'lblA076
        '
        Me.lblA076.AutoSize = True
        Me.lblA076.BackColor = System.Drawing.Color.White
        Me.lblA076.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblA076.Location = New System.Drawing.Point(484, 49)
        Me.lblA076.Name = "lblA076"
        Me.lblA076.Size = New System.Drawing.Size(32, 13)
        Me.lblA076.TabIndex = 100
        Me.lblA076.Text = "A076"
        Me.lblA076.Visible = False
        '
        'CbBxA077
        '
        Me.CbBxA077.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbBxA077.FormattingEnabled = True
        Me.CbBxA077.Items.AddRange(New Object() {"(0) Aus", "(1) Flammenbetrieb", "(2) Flammenloser Betrieb", "(3) Betrieb"})
        Me.CbBxA077.Location = New System.Drawing.Point(522, 73)
        Me.CbBxA077.Name = "CbBxA077"
        Me.CbBxA077.Size = New System.Drawing.Size(136, HMIProcAirR2in)
        Me.CbBxA077.TabIndex = 101
        Me.CbBxA077.Visible = False
        '
        'lblA076b
        '
        Me.lblA076b.AutoSize = True
        Me.lblA076b.BackColor = System.Drawing.Color.White
        Me.lblA076b.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblA076b.Location = New System.Drawing.Point(664, 49)
        Me.lblA076b.Name = "lblA076b"
        Me.lblA076b.Size = New System.Drawing.Size(64, 13)
        Me.lblA076b.TabIndex = 99
        Me.lblA076b.Text = "Funktion V5"
        Me.lblA076b.Visible = False
        '
        'lblA077
        '
        Me.lblA077.AutoSize = True
        Me.lblA077.BackColor = System.Drawing.Color.White
        Me.lblA077.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblA077.Location = New System.Drawing.Point(484, 76)
        Me.lblA077.Name = "lblA077"
        Me.lblA077.Size = New System.Drawing.Size(32, 13)
        Me.lblA077.TabIndex = 103
        Me.lblA077.Text = "A077"
        Me.lblA077.Visible = False
        '
        'cbBxA064
        '
        Me.cbBxA064.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbBxA064.FormattingEnabled = True
        Me.cbBxA064.Items.AddRange(New Object() {"(0) Beim nächsten Brennerstart", "(1) Sofortiger Brennerstart", "(2) Sofortige Umschaltung"})
        Me.cbBxA064.Location = New System.Drawing.Point(58, 73)
        Me.cbBxA064.Name = "cbBxA064"
        Me.cbBxA064.Size = New System.Drawing.Size(264, HMIProcAirR2in)
        Me.cbBxA064.TabIndex = 98
        Me.cbBxA064.Visible = False
        '
        'lblA077b
        '
        Me.lblA077b.AutoSize = True
        Me.lblA077b.BackColor = System.Drawing.Color.White
        Me.lblA077b.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblA077b.Location = New System.Drawing.Point(667, 76)
        Me.lblA077b.Name = "lblA077b"
        Me.lblA077b.Size = New System.Drawing.Size(56, 13)
        Me.lblA077b.TabIndex = 102
        Me.lblA077b.Text = "Zusatzgas"
        Me.lblA077b.Visible = False
        '
        'lblA064
        '
        Me.lblA064.AutoSize = True
        Me.lblA064.BackColor = System.Drawing.Color.White
        Me.lblA064.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblA064.Location = New System.Drawing.Point(7, 76)
        Me.lblA064.Name = "lblA064"
        Me.lblA064.Size = New System.Drawing.Size(32, 13)
        Me.lblA064.TabIndex = 100
        Me.lblA064.Text = "A064"
        Me.lblA064.Visible = False
        '
        'lblA064b
        '
        Me.lblA064b.AutoSize = True
        Me.lblA064b.BackColor = System.Drawing.Color.White
        Me.lblA064b.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblA064b.Location = New System.Drawing.Point(328, 76)
        Me.lblA064b.Name = "lblA064b"
        Me.lblA064b.Size = New System.Drawing.Size(122, 13)
        Me.lblA064b.TabIndex = 99
        Me.lblA064b.Text = "Umschaltung auf Menox"
        Me.lblA064b.Visible = False
        '
        'cbbxA078
        '
        Me.cbbxA078.FormattingEnabled = True
        Me.cbbxA078.Items.AddRange(New Object() {"(0) Brenner 1", "(1) Brenner 1 mit Zündgas", "(2) Brenner 1 & Brenner 2", "(3) Brenner 1 & Brenner 2 mit Zündgas", "(4) Zweistufiger Brenner 1", "(5) Brenner 1 & zweistufiger Brenner 2", "(6) frei", "(7) frei", "(8) frei", "(9) frei", "(10) frei", "(11) Menox 1/0 und Brenner 1/0", "(12) Menox 1/0 und Brenner L/H/O", "(13) Menox 1/0 mit 2 Gaswegen", "(14) Menox  L/H/O mit 2 Gaswegen", "(15) frei", "(16) frei", "(17) frei", "(18) frei", "(19) frei", "(20) Menox 1/0 und Brenner 1/0", "(21) CBFF-Flamme", "(22) CBFF-FlammeFlox"})
        Me.cbbxA078.Location = New System.Drawing.Point(429, 18)
        Me.cbbxA078.Name = "cbbxA078"
        Me.cbbxA078.Size = New System.Drawing.Size(35, HMIProcAirR2in)
        Me.cbbxA078.TabIndex = 80
        Me.cbbxA078.Visible = False
        '
        'lblA079
        '
        Me.lblA079.AutoSize = True
        Me.lblA079.BackColor = System.Drawing.Color.White
        Me.lblA079.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblA079.Location = New System.Drawing.Point(7, 49)
        Me.lblA079.Name = "lblA079"
        Me.lblA079.Size = New System.Drawing.Size(32, 13)
        Me.lblA079.TabIndex = 79
        Me.lblA079.Text = "A079"
        '
        'LblA078
        '
        Me.LblA078.AutoSize = True
        Me.LblA078.BackColor = System.Drawing.Color.White
        Me.LblA078.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblA078.Location = New System.Drawing.Point(7, HMIProcAirR2in)
        Me.LblA078.Name = "LblA078"
        Me.LblA078.Size = New System.Drawing.Size(32, 13)
        Me.LblA078.TabIndex = 78
        Me.LblA078.Text = "A078"
        '
        'cbbxA078_dyn
        '
        Me.cbbxA078_dyn.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbbxA078_dyn.FormattingEnabled = True
        Me.cbbxA078_dyn.Location = New System.Drawing.Point(58, 18)
        Me.cbbxA078_dyn.Name = "cbbxA078_dyn"
        Me.cbbxA078_dyn.Size = New System.Drawing.Size(264, HMIProcAirR2in)
        Me.cbbxA078_dyn.TabIndex = 0
        '
        'lblA079b
        '
        Me.lblA079b.AutoSize = True
        Me.lblA079b.BackColor = System.Drawing.Color.White
        Me.lblA079b.ForeColor = System.Drawing.SystemColors.ControlText

    End Sub

End Class
