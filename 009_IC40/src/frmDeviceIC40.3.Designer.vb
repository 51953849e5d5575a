Partial Class frmDeviceIC40
    Inherits System.Windows.Forms.Form

    'Entwurfsunterstützung erforderlich.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart3()
        lbl_t5.Text = "[s]   t5"
        txtBx_t5.Location = New System.Drawing.Point(684, 228)
        txtBx_t5.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        txtBx_t5.Name = "txtBx_t5"
        txtBx_t5.Size = New System.Drawing.Size(52, 26)
        txtBx_t5.TabIndex = 22
        txtBx_t5.Tag = "0"
        ToolTipFCU.SetToolTip(txtBx_t5, "Wertebereich 0 - 25,5s")
        lbl_t6.AutoSize = True
        lbl_t6.Location = New System.Drawing.Point(747, 266)
        lbl_t6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        lbl_t6.Name = "lbl_t6"
        lbl_t6.Size = New System.Drawing.Size(51, 20)
        lbl_t6.TabIndex = 21
        lbl_t6.Text = "[s]   t6"
        txtBx_t6.Location = New System.Drawing.Point(684, 262)
        txtBx_t6.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        txtBx_t6.Name = "txtBx_t6"
        txtBx_t6.Size = New System.Drawing.Size(52, 26)
        txtBx_t6.TabIndex = 20
        txtBx_t6.Tag = "0"
        ToolTipFCU.SetToolTip(txtBx_t6, "Wertebereich 0 - 25,5s")
        lbl_t1.AutoSize = True
        lbl_t1.Location = New System.Drawing.Point(747, 95)
        lbl_t1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        lbl_t1.Name = "lbl_t1"
        lbl_t1.Size = New System.Drawing.Size(51, 20)
        lbl_t1.TabIndex = 19
        lbl_t1.Text = "[s]   t1"
        txtBx_t1.Location = New System.Drawing.Point(684, 91)
        txtBx_t1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        txtBx_t1.Name = "txtBx_t1"
        txtBx_t1.Size = New System.Drawing.Size(52, 26)
        txtBx_t1.TabIndex = 18
        txtBx_t1.Tag = "0"
        ToolTipFCU.SetToolTip(txtBx_t1, "Wertebereich 0-25,5s")
        lblMidPos.AutoSize = True
        lblMidPos.Location = New System.Drawing.Point(88, 458)
        lblMidPos.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        lblMidPos.Name = "lblMidPos"
        lblMidPos.Size = New System.Drawing.Size(223, 20)
        lblMidPos.TabIndex = 17
        lblMidPos.Text = "[%] Zwischen-Position (middle)"
        txtBxMid.Location = New System.Drawing.Point(10, 454)
        txtBxMid.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        txtBxMid.Name = "txtBxMid"
        txtBxMid.Size = New System.Drawing.Size(67, 26)
        txtBxMid.TabIndex = 16
        ToolTipFCU.SetToolTip(txtBxMid, "Wertebereich 0-100%")
        lblLowPos.AutoSize = True
        lblLowPos.Location = New System.Drawing.Point(88, 492)
        lblLowPos.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        lblLowPos.Name = "lblLowPos"
        lblLowPos.Size = New System.Drawing.Size(192, 20)
        lblLowPos.TabIndex = 15
        lblLowPos.Text = "[%] Kleinlast-Position (low)"
        txtBxLow.Location = New System.Drawing.Point(10, 488)
        txtBxLow.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        txtBxLow.Name = "txtBxLow"
        txtBxLow.Size = New System.Drawing.Size(67, 26)
        txtBxLow.TabIndex = 14
        ToolTipFCU.SetToolTip(txtBxLow, "Wertebereich 0-100%")
        lblHighPos.AutoSize = True
        lblHighPos.Location = New System.Drawing.Point(88, 423)
        lblHighPos.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        lblHighPos.Name = "lblHighPos"
        lblHighPos.Size = New System.Drawing.Size(165, 20)
        lblHighPos.TabIndex = 13
        lblHighPos.Text = "[%] Auf-Position (high)"
        txtBxHigh.Location = New System.Drawing.Point(10, 418)
        txtBxHigh.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        txtBxHigh.Name = "txtBxHigh"
        txtBxHigh.Size = New System.Drawing.Size(67, 26)
        txtBxHigh.TabIndex = 12
        ToolTipFCU.SetToolTip(txtBxHigh, "Wertebereich 10-100%")
        grpBxCurve2.Controls.Add(btnCurve2)
        grpBxCurve2.Controls.Add(lblCurve2_20mA)
        grpBxCurve2.Controls.Add(txtBxCurve2_20mA)
        grpBxCurve2.Controls.Add(lblCurve2_16mA)
        grpBxCurve2.Controls.Add(txtBxCurve2_16mA)
        grpBxCurve2.Controls.Add(lblCurve2_12mA)
        grpBxCurve2.Controls.Add(txtBxCurve2_12mA)
        grpBxCurve2.Controls.Add(lblCurve2_8mA)
        grpBxCurve2.Controls.Add(txtBxCurve2_8mA)
        grpBxCurve2.Controls.Add(lblCurve2_4mA)
        grpBxCurve2.Controls.Add(txtBxCurve2_4mA)
        grpBxCurve2.Location = New System.Drawing.Point(656, 392)
        grpBxCurve2.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        grpBxCurve2.Name = "grpBxCurve2"
        grpBxCurve2.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        grpBxCurve2.Size = New System.Drawing.Size(300, 254)
        grpBxCurve2.TabIndex = 11
        grpBxCurve2.TabStop = False
        grpBxCurve2.Text = "Kennlinie 2"
        grpBxCurve2.Visible = False
        btnCurve2.Location = New System.Drawing.Point(10, 205)
        btnCurve2.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        btnCurve2.Name = "btnCurve2"
        btnCurve2.Size = New System.Drawing.Size(208, 35)
        btnCurve2.TabIndex = 10
        btnCurve2.Text = "Linearisieren"
        btnCurve2.UseVisualStyleBackColor = True
        lblCurve2_20mA.AutoSize = True
        lblCurve2_20mA.Location = New System.Drawing.Point(69, 171)
        lblCurve2_20mA.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        lblCurve2_20mA.Name = "lblCurve2_20mA"
        lblCurve2_20mA.Size = New System.Drawing.Size(166, 20)
        lblCurve2_20mA.TabIndex = 9
        lblCurve2_20mA.Text = "[%] Position bei 20 mA"
        txtBxCurve2_20mA.Location = New System.Drawing.Point(10, 166)
        txtBxCurve2_20mA.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        txtBxCurve2_20mA.Name = "txtBxCurve2_20mA"
        txtBxCurve2_20mA.Size = New System.Drawing.Size(50, 26)
        txtBxCurve2_20mA.TabIndex = 8
        lblCurve2_16mA.AutoSize = True
        lblCurve2_16mA.Location = New System.Drawing.Point(69, 137)
        lblCurve2_16mA.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        lblCurve2_16mA.Name = "lblCurve2_16mA"
        lblCurve2_16mA.Size = New System.Drawing.Size(166, 20)
        lblCurve2_16mA.TabIndex = 7
        lblCurve2_16mA.Text = "[%] Position bei 16 mA"
        txtBxCurve2_16mA.Location = New System.Drawing.Point(10, 132)
        txtBxCurve2_16mA.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        txtBxCurve2_16mA.Name = "txtBxCurve2_16mA"
        txtBxCurve2_16mA.Size = New System.Drawing.Size(50, 26)
        txtBxCurve2_16mA.TabIndex = 6
        lblCurve2_12mA.AutoSize = True
        lblCurve2_12mA.Location = New System.Drawing.Point(69, 103)
        lblCurve2_12mA.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        lblCurve2_12mA.Name = "lblCurve2_12mA"
        lblCurve2_12mA.Size = New System.Drawing.Size(166, 20)
        lblCurve2_12mA.TabIndex = 5
        lblCurve2_12mA.Text = "[%] Position bei 12 mA"
        txtBxCurve2_12mA.Location = New System.Drawing.Point(10, 98)
        txtBxCurve2_12mA.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        txtBxCurve2_12mA.Name = "txtBxCurve2_12mA"
        txtBxCurve2_12mA.Size = New System.Drawing.Size(50, 26)
        txtBxCurve2_12mA.TabIndex = 4
        lblCurve2_8mA.AutoSize = True
        lblCurve2_8mA.Location = New System.Drawing.Point(69, 69)
        lblCurve2_8mA.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        lblCurve2_8mA.Name = "lblCurve2_8mA"
        lblCurve2_8mA.Size = New System.Drawing.Size(157, 20)
        lblCurve2_8mA.TabIndex = 3
        lblCurve2_8mA.Text = "[%] Position bei 8 mA"
        txtBxCurve2_8mA.Location = New System.Drawing.Point(10, 65)
        txtBxCurve2_8mA.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        txtBxCurve2_8mA.Name = "txtBxCurve2_8mA"
        txtBxCurve2_8mA.Size = New System.Drawing.Size(50, 26)
        txtBxCurve2_8mA.TabIndex = 2
        lblCurve2_4mA.AutoSize = True
        lblCurve2_4mA.Location = New System.Drawing.Point(69, 35)
        lblCurve2_4mA.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        lblCurve2_4mA.Name = "lblCurve2_4mA"
        lblCurve2_4mA.Size = New System.Drawing.Size(157, 20)
        lblCurve2_4mA.TabIndex = 1
        lblCurve2_4mA.Text = "[%] Position bei 4 mA"
        txtBxCurve2_4mA.Location = New System.Drawing.Point(10, 31)
        txtBxCurve2_4mA.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        txtBxCurve2_4mA.Name = "txtBxCurve2_4mA"
        txtBxCurve2_4mA.Size = New System.Drawing.Size(50, 26)
        txtBxCurve2_4mA.TabIndex = 0
        ckBxShowCurve.AutoSize = True
        ckBxShowCurve.Location = New System.Drawing.Point(684, 349)
        ckBxShowCurve.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        ckBxShowCurve.Name = "ckBxShowCurve"
        ckBxShowCurve.Size = New System.Drawing.Size(168, 24)
        ckBxShowCurve.TabIndex = 5
        ckBxShowCurve.Text = "Kennlinie anzeigen"
        ckBxShowCurve.UseVisualStyleBackColor = True
        grpBxCurve1.Controls.Add(btnCurve1)
        grpBxCurve1.Controls.Add(lblCurve1_20mA)
        grpBxCurve1.Controls.Add(txtBxCurve1_20mA)
        grpBxCurve1.Controls.Add(lblCurve1_16mA)
        grpBxCurve1.Controls.Add(txtBxCurve1_16mA)
        grpBxCurve1.Controls.Add(lblCurve1_12mA)
        grpBxCurve1.Controls.Add(txtBxCurve1_12mA)
        grpBxCurve1.Controls.Add(lblCurve1_8mA)
        grpBxCurve1.Controls.Add(txtBxCurve1_8mA)
        grpBxCurve1.Controls.Add(lblCurve1_4mA)
        grpBxCurve1.Controls.Add(txtBxCurve1_4mA)
        grpBxCurve1.ForeColor = System.Drawing.Color.Black
        grpBxCurve1.Location = New System.Drawing.Point(951, 328)
        grpBxCurve1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        grpBxCurve1.Name = "grpBxCurve1"
        grpBxCurve1.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        grpBxCurve1.Size = New System.Drawing.Size(300, 254)
        grpBxCurve1.TabIndex = 4
        grpBxCurve1.TabStop = False
        grpBxCurve1.Text = "Kennlinie 1"
        grpBxCurve1.Visible = False
        btnCurve1.Location = New System.Drawing.Point(10, 205)
        btnCurve1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        btnCurve1.Name = "btnCurve1"
        btnCurve1.Size = New System.Drawing.Size(208, 35)
        btnCurve1.TabIndex = 10
        btnCurve1.Text = "Linearisieren"
        btnCurve1.UseVisualStyleBackColor = True
        lblCurve1_20mA.AutoSize = True
        lblCurve1_20mA.Location = New System.Drawing.Point(66, 171)
        lblCurve1_20mA.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        lblCurve1_20mA.Name = "lblCurve1_20mA"
        lblCurve1_20mA.Size = New System.Drawing.Size(166, 20)
        lblCurve1_20mA.TabIndex = 9
        lblCurve1_20mA.Text = "[%] Position bei 20 mA"
        txtBxCurve1_20mA.Location = New System.Drawing.Point(10, 166)
        txtBxCurve1_20mA.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        txtBxCurve1_20mA.Name = "txtBxCurve1_20mA"
        txtBxCurve1_20mA.Size = New System.Drawing.Size(50, 26)
        txtBxCurve1_20mA.TabIndex = 8
        lblCurve1_16mA.AutoSize = True
        lblCurve1_16mA.Location = New System.Drawing.Point(66, 137)
        lblCurve1_16mA.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        lblCurve1_16mA.Name = "lblCurve1_16mA"
        lblCurve1_16mA.Size = New System.Drawing.Size(166, 20)
        lblCurve1_16mA.TabIndex = 7
        lblCurve1_16mA.Text = "[%] Position bei 16 mA"
        txtBxCurve1_16mA.Location = New System.Drawing.Point(10, 132)
        txtBxCurve1_16mA.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        txtBxCurve1_16mA.Name = "txtBxCurve1_16mA"
        txtBxCurve1_16mA.Size = New System.Drawing.Size(50, 26)
        txtBxCurve1_16mA.TabIndex = 6
        lblCurve1_12mA.AutoSize = True
        lblCurve1_12mA.Location = New System.Drawing.Point(66, 103)
        lblCurve1_12mA.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        lblCurve1_12mA.Name = "lblCurve1_12mA"
        lblCurve1_12mA.Size = New System.Drawing.Size(166, 20)
        lblCurve1_12mA.TabIndex = 5
        lblCurve1_12mA.Text = "[%] Position bei 12 mA"
        txtBxCurve1_12mA.Location = New System.Drawing.Point(10, 98)
        txtBxCurve1_12mA.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        txtBxCurve1_12mA.Name = "txtBxCurve1_12mA"
        txtBxCurve1_12mA.Size = New System.Drawing.Size(50, 26)
        txtBxCurve1_12mA.TabIndex = 4
        lblCurve1_8mA.AutoSize = True
        lblCurve1_8mA.Location = New System.Drawing.Point(66, 69)
        lblCurve1_8mA.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        lblCurve1_8mA.Name = "lblCurve1_8mA"
        lblCurve1_8mA.Size = New System.Drawing.Size(157, 20)
        lblCurve1_8mA.TabIndex = 3
        lblCurve1_8mA.Text = "[%] Position bei 8 mA"
        txtBxCurve1_8mA.Location = New System.Drawing.Point(10, 65)
        txtBxCurve1_8mA.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        txtBxCurve1_8mA.Name = "txtBxCurve1_8mA"
        txtBxCurve1_8mA.Size = New System.Drawing.Size(50, 26)
        txtBxCurve1_8mA.TabIndex = 2
        lblCurve1_4mA.AutoSize = True
        lblCurve1_4mA.Location = New System.Drawing.Point(66, 35)
        lblCurve1_4mA.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        lblCurve1_4mA.Name = "lblCurve1_4mA"
        lblCurve1_4mA.Size = New System.Drawing.Size(157, 20)
        lblCurve1_4mA.TabIndex = 1
        lblCurve1_4mA.Text = "[%] Position bei 4 mA"
        txtBxCurve1_4mA.Location = New System.Drawing.Point(10, 31)
        txtBxCurve1_4mA.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        txtBxCurve1_4mA.Name = "txtBxCurve1_4mA"
        txtBxCurve1_4mA.Size = New System.Drawing.Size(50, 26)
        txtBxCurve1_4mA.TabIndex = 0
        grpBxRuntime.Controls.Add(lblClose)
        grpBxRuntime.Controls.Add(txtBxClose)
        grpBxRuntime.Controls.Add(lblOpen)
        grpBxRuntime.Controls.Add(txtBxOpen)
        grpBxRuntime.Location = New System.Drawing.Point(951, 182)
        grpBxRuntime.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        grpBxRuntime.Name = "grpBxRuntime"
        grpBxRuntime.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        grpBxRuntime.Size = New System.Drawing.Size(300, 103)
        grpBxRuntime.TabIndex = 3
        grpBxRuntime.TabStop = False
        grpBxRuntime.Text = "Laufzeit"
        lblClose.AutoSize = True
        lblClose.Location = New System.Drawing.Point(66, 69)
        lblClose.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        lblClose.Name = "lblClose"
        lblClose.Size = New System.Drawing.Size(178, 20)
        lblClose.TabIndex = 3
        lblClose.Text = "[s]   Schließen (20-4mA)"
        txtBxClose.Location = New System.Drawing.Point(10, 65)
        txtBxClose.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        txtBxClose.Name = "txtBxClose"
        txtBxClose.Size = New System.Drawing.Size(50, 26)
        txtBxClose.TabIndex = 2
        lblOpen.AutoSize = True
        lblOpen.Location = New System.Drawing.Point(66, 35)
        lblOpen.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        lblOpen.Name = "lblOpen"
        lblOpen.Size = New System.Drawing.Size(156, 20)
        lblOpen.TabIndex = 1
        lblOpen.Text = "[s]   Öffnen (4-20mA)"
        txtBxOpen.Location = New System.Drawing.Point(10, 31)
        txtBxOpen.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        txtBxOpen.Name = "txtBxOpen"
        txtBxOpen.Size = New System.Drawing.Size(50, 26)
        txtBxOpen.TabIndex = 0
        grpBxPriority.Controls.Add(rbAnaIn)
        grpBxPriority.Controls.Add(rbDigIN)
        grpBxPriority.Location = New System.Drawing.Point(951, 65)
        grpBxPriority.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        grpBxPriority.Name = "grpBxPriority"
        grpBxPriority.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        grpBxPriority.Size = New System.Drawing.Size(300, 108)
        grpBxPriority.TabIndex = 2
        grpBxPriority.TabStop = False
        grpBxPriority.Text = "Priorität"
        rbAnaIn.AutoSize = True
        rbAnaIn.Location = New System.Drawing.Point(34, 68)
        rbAnaIn.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        rbAnaIn.Name = "rbAnaIn"
        rbAnaIn.Size = New System.Drawing.Size(205, 24)
        rbAnaIn.TabIndex = 1
        rbAnaIn.TabStop = True
        rbAnaIn.Text = "Analogeingang 4-20 mA"
        rbAnaIn.UseVisualStyleBackColor = True
        rbDigIN.AutoSize = True
        rbDigIN.Location = New System.Drawing.Point(34, 31)
        rbDigIN.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        rbDigIN.Name = "rbDigIN"
        rbDigIN.Size = New System.Drawing.Size(144, 24)
        rbDigIN.TabIndex = 0
        rbDigIN.TabStop = True
        rbDigIN.Text = "Digitaleingänge"
        rbDigIN.UseVisualStyleBackColor = True
        lblOperation.AutoSize = True
        lblOperation.Location = New System.Drawing.Point(214, 15)
        lblOperation.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        lblOperation.Name = "lblOperation"
        lblOperation.Size = New System.Drawing.Size(133, 20)
        lblOperation.TabIndex = 1
        lblOperation.Text = "Betriebsverhalten"
        cbBxOpBehave.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        cbBxOpBehave.FormattingEnabled = True
        cbBxOpBehave.Items.AddRange(New Object() {"", "Betriebsart 1", "Betriebsart 2", "Betriebsart 3", "Betriebsart 4", "Betriebsart 5", "Betriebsart 6", "Betriebsart 7", "Betriebsart 8", "Betriebsart 9", "Betriebsart 10", "Betriebsart 11", "Betriebsart 12", "Betriebsart 21", "Betriebsart 22", "Betriebsart 23", "Betriebsart 24", "Betriebsart 25", "Betriebsart 26", "Betriebsart 27"})
        cbBxOpBehave.Location = New System.Drawing.Point(10, 11)
        cbBxOpBehave.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        cbBxOpBehave.Name = "cbBxOpBehave"
        cbBxOpBehave.Size = New System.Drawing.Size(180, 28)
        cbBxOpBehave.TabIndex = 0
        TbPgIO.Controls.Add(grpBxIOLimits)
        TbPgIO.Controls.Add(grpBxIOAIn)
        TbPgIO.Controls.Add(grpBxIOWarnings)
        TbPgIO.Controls.Add(grpBxIORelRO1)
        TbPgIO.Controls.Add(grpBxIODigIn)
        TbPgIO.Controls.Add(grpBxIORelRO2)
        TbPgIO.Location = New System.Drawing.Point(4, 22)
        TbPgIO.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        TbPgIO.Name = "TbPgIO"
        TbPgIO.Size = New System.Drawing.Size(1268, 700)
        TbPgIO.TabIndex = 6
        TbPgIO.Text = "Ein-/Ausgänge"
        TbPgIO.UseVisualStyleBackColor = True
        grpBxIOLimits.Controls.Add(lblLimitFullCycle)
        grpBxIOLimits.Controls.Add(lblLimitDirection)
        grpBxIOLimits.Controls.Add(lblLimitRelay)
        grpBxIOLimits.Controls.Add(txtBxLimitDirection)
        grpBxIOLimits.Controls.Add(txtBxLimitFullCycle)
        grpBxIOLimits.Controls.Add(txtBxLimitRelay)
        grpBxIOLimits.Location = New System.Drawing.Point(618, 485)
        grpBxIOLimits.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        grpBxIOLimits.Name = "grpBxIOLimits"
        grpBxIOLimits.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        grpBxIOLimits.Size = New System.Drawing.Size(642, 208)
        grpBxIOLimits.TabIndex = 3
        grpBxIOLimits.TabStop = False
        grpBxIOLimits.Text = "Limit Wartungshinweis"
        lblLimitFullCycle.AutoSize = True
        lblLimitFullCycle.Location = New System.Drawing.Point(188, 115)
        lblLimitFullCycle.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        lblLimitFullCycle.Name = "lblLimitFullCycle"
        lblLimitFullCycle.Size = New System.Drawing.Size(132, 20)
        lblLimitFullCycle.TabIndex = 5
        lblLimitFullCycle.Text = "Anzahl Vollzyklen"
        lblLimitRelay.AutoSize = True
        lblLimitRelay.Location = New System.Drawing.Point(188, 35)
        lblLimitRelay.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        lblLimitRelay.Name = "lblLimitRelay"
        lblLimitRelay.Size = New System.Drawing.Size(193, 20)
        lblLimitRelay.TabIndex = 3
        lblLimitRelay.Text = "Anzahl Relaisschaltungen"
        txtBxLimitDirection.Location = New System.Drawing.Point(28, 71)
        txtBxLimitDirection.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        txtBxLimitDirection.Name = "txtBxLimitDirection"
        txtBxLimitDirection.Size = New System.Drawing.Size(148, 26)
        txtBxLimitDirection.TabIndex = 2
        txtBxLimitDirection.Text = "5000000"
        txtBxLimitFullCycle.Location = New System.Drawing.Point(28, 111)
        txtBxLimitFullCycle.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        txtBxLimitFullCycle.Name = "txtBxLimitFullCycle"
        txtBxLimitFullCycle.Size = New System.Drawing.Size(148, 26)
        txtBxLimitFullCycle.TabIndex = 1
        txtBxLimitFullCycle.Text = "3000000"
        txtBxLimitRelay.Location = New System.Drawing.Point(28, 31)
        txtBxLimitRelay.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        txtBxLimitRelay.Name = "txtBxLimitRelay"
        txtBxLimitRelay.Size = New System.Drawing.Size(148, 26)
        txtBxLimitRelay.TabIndex = 0
        txtBxLimitRelay.Text = "3000000"
        grpBxIOAIn.Controls.Add(btnIOHystereseUp)
        grpBxIOAIn.Controls.Add(btnIOHystereseDown)
        grpBxIOAIn.Controls.Add(txtBxIOHysterese)
        grpBxIOAIn.Controls.Add(btnIOFilterUp)
        grpBxIOAIn.Controls.Add(btnIOFilterDown)
        grpBxIOAIn.Controls.Add(txtBxIOFilter)
        grpBxIOAIn.Controls.Add(lblIOHysterese)
        grpBxIOAIn.Controls.Add(lblIOFilter)
        grpBxIOAIn.Location = New System.Drawing.Point(855, 5)
        grpBxIOAIn.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        grpBxIOAIn.Name = "grpBxIOAIn"
        grpBxIOAIn.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        grpBxIOAIn.Size = New System.Drawing.Size(642, 229)
        grpBxIOAIn.TabIndex = 0
        grpBxIOAIn.TabStop = False
        grpBxIOAIn.Text = "Analogeingang AI (4-20mA)"
        btnIOHystereseUp.Location = New System.Drawing.Point(178, 89)
        btnIOHystereseUp.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        btnIOHystereseUp.Name = "btnIOHystereseUp"
        btnIOHystereseUp.Size = New System.Drawing.Size(48, 35)
        btnIOHystereseUp.TabIndex = 113
        btnIOHystereseUp.Text = ">"
        btnIOHystereseUp.TextAlign = System.Drawing.ContentAlignment.TopCenter
        btnIOHystereseUp.UseVisualStyleBackColor = True
        btnIOHystereseDown.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        btnIOHystereseDown.Location = New System.Drawing.Point(22, 89)
        btnIOHystereseDown.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        btnIOHystereseDown.Name = "btnIOHystereseDown"
        btnIOHystereseDown.Size = New System.Drawing.Size(48, 35)
        btnIOHystereseDown.TabIndex = 112
        btnIOHystereseDown.Text = "<"
        btnIOHystereseDown.UseVisualStyleBackColor = True
        txtBxIOHysterese.BackColor = System.Drawing.Color.White
        txtBxIOHysterese.Location = New System.Drawing.Point(80, 92)
        txtBxIOHysterese.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        txtBxIOHysterese.Name = "txtBxIOHysterese"
        txtBxIOHysterese.Size = New System.Drawing.Size(88, 26)
        txtBxIOHysterese.TabIndex = 111
        txtBxIOHysterese.Text = "0,02"
        txtBxIOHysterese.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        btnIOFilterUp.Location = New System.Drawing.Point(178, 48)
        btnIOFilterUp.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        btnIOFilterUp.Name = "btnIOFilterUp"
        btnIOFilterUp.Size = New System.Drawing.Size(48, 35)
        btnIOFilterUp.TabIndex = 110
        btnIOFilterUp.Text = ">"
        btnIOFilterUp.TextAlign = System.Drawing.ContentAlignment.TopCenter
        btnIOFilterUp.UseVisualStyleBackColor = True
        btnIOFilterDown.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        btnIOFilterDown.Location = New System.Drawing.Point(22, 48)
        btnIOFilterDown.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        btnIOFilterDown.Name = "btnIOFilterDown"
        btnIOFilterDown.Size = New System.Drawing.Size(48, 35)
        btnIOFilterDown.TabIndex = 109
        btnIOFilterDown.Text = "<"
        btnIOFilterDown.UseVisualStyleBackColor = True
        txtBxIOFilter.BackColor = System.Drawing.Color.White
        txtBxIOFilter.Location = New System.Drawing.Point(80, 51)
        txtBxIOFilter.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        txtBxIOFilter.Name = "txtBxIOFilter"
        txtBxIOFilter.ReadOnly = True
        txtBxIOFilter.Size = New System.Drawing.Size(88, 26)
        txtBxIOFilter.TabIndex = 108
        txtBxIOFilter.Text = "0,1"
        txtBxIOFilter.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        lblIOHysterese.AutoSize = True
        lblIOHysterese.Location = New System.Drawing.Point(236, 94)
        lblIOHysterese.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        lblIOHysterese.Name = "lblIOHysterese"
        lblIOHysterese.Size = New System.Drawing.Size(111, 20)
        lblIOHysterese.TabIndex = 6
        lblIOHysterese.Text = "[%]  Hysterese"
        lblIOFilter.AutoSize = True
        lblIOFilter.Location = New System.Drawing.Point(236, 57)
        lblIOFilter.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        lblIOFilter.Name = "lblIOFilter"
        lblIOFilter.Size = New System.Drawing.Size(99, 20)
        lblIOFilter.TabIndex = 3
        lblIOFilter.Text = "[s]   Filterung"
        grpBxIOWarnings.Controls.Add(ckBxIOAI)
        grpBxIOWarnings.Controls.Add(ckBxIOmaintenance)
        grpBxIOWarnings.Controls.Add(ckBxIOPosTempErr)
        grpBxIOWarnings.Controls.Add(ckBxIOPosErr)
        grpBxIOWarnings.Location = New System.Drawing.Point(6, 482)
        grpBxIOWarnings.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        grpBxIOWarnings.Name = "grpBxIOWarnings"
        grpBxIOWarnings.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        grpBxIOWarnings.Size = New System.Drawing.Size(614, 229)
        grpBxIOWarnings.TabIndex = 2
        grpBxIOWarnings.TabStop = False
        grpBxIOWarnings.Text = "Anzeige Warnungen"
        ckBxIOAI.AutoSize = True
        ckBxIOAI.Location = New System.Drawing.Point(10, 137)
        ckBxIOAI.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        ckBxIOAI.Name = "ckBxIOAI"
        ckBxIOAI.Size = New System.Drawing.Size(212, 24)
        ckBxIOAI.TabIndex = 3
        ckBxIOAI.Text = "Analogeingang AI < 3mA"
        ckBxIOAI.UseVisualStyleBackColor = True
        ckBxIOmaintenance.AutoSize = True
        ckBxIOmaintenance.Location = New System.Drawing.Point(10, 102)
        ckBxIOmaintenance.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        ckBxIOmaintenance.Name = "ckBxIOmaintenance"
        ckBxIOmaintenance.Size = New System.Drawing.Size(156, 24)
        ckBxIOmaintenance.TabIndex = 2
        ckBxIOmaintenance.Text = "Wartungshinweis"
        ckBxIOmaintenance.UseVisualStyleBackColor = True
        ckBxIOPosTempErr.AutoSize = True
        ckBxIOPosTempErr.Location = New System.Drawing.Point(10, 66)
        ckBxIOPosTempErr.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        ckBxIOPosTempErr.Name = "ckBxIOPosTempErr"
        ckBxIOPosTempErr.Size = New System.Drawing.Size(232, 24)
        ckBxIOPosTempErr.TabIndex = 1
        ckBxIOPosTempErr.Text = "Interne Temperatur zu hoch"
        ckBxIOPosTempErr.UseVisualStyleBackColor = True
        ckBxIOPosErr.AutoSize = True
        ckBxIOPosErr.Location = New System.Drawing.Point(10, 31)
        ckBxIOPosErr.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        ckBxIOPosErr.Name = "ckBxIOPosErr"
        ckBxIOPosErr.Size = New System.Drawing.Size(148, 24)
        ckBxIOPosErr.TabIndex = 0
        ckBxIOPosErr.Text = "Positionierfehler"
        ckBxIOPosErr.UseVisualStyleBackColor = True
        grpBxIORelRO1.Controls.Add(lblIORO1Max)
        grpBxIORelRO1.Controls.Add(lblIORO1Min)
        grpBxIORelRO1.Controls.Add(txtBxIORO1Max)
        grpBxIORelRO1.Controls.Add(txtBxIORO1Min)
        grpBxIORelRO1.Controls.Add(cbBxIORO1Comp)
        grpBxIORelRO1.Controls.Add(lblIORO1Comp)
        grpBxIORelRO1.Controls.Add(cbBxIORO1SwitchingPoint)
        grpBxIORelRO1.Controls.Add(lblIORO1schwitchPoint)
        grpBxIORelRO1.Location = New System.Drawing.Point(6, 245)
        grpBxIORelRO1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        grpBxIORelRO1.Name = "grpBxIORelRO1"
        grpBxIORelRO1.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        grpBxIORelRO1.Size = New System.Drawing.Size(522, 229)
        grpBxIORelRO1.TabIndex = 2
        grpBxIORelRO1.TabStop = False
        grpBxIORelRO1.Text = "Ausgangssignal Relais RO1"
        lblIORO1Max.AutoSize = True
        lblIORO1Max.Location = New System.Drawing.Point(144, 163)
        lblIORO1Max.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        lblIORO1Max.Name = "lblIORO1Max"
        lblIORO1Max.Size = New System.Drawing.Size(102, 20)
        lblIORO1Max.TabIndex = 16
        lblIORO1Max.Text = "[%] Maximum"
        lblIORO1Min.AutoSize = True
        lblIORO1Min.Location = New System.Drawing.Point(144, 123)
        lblIORO1Min.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        lblIORO1Min.Name = "lblIORO1Min"
        lblIORO1Min.Size = New System.Drawing.Size(98, 20)
        lblIORO1Min.TabIndex = 15
        lblIORO1Min.Text = "[%] Minimum"
        txtBxIORO1Max.Location = New System.Drawing.Point(16, 158)
        txtBxIORO1Max.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        txtBxIORO1Max.Name = "txtBxIORO1Max"
        txtBxIORO1Max.Size = New System.Drawing.Size(115, 26)
        txtBxIORO1Max.TabIndex = 14
        txtBxIORO1Min.Location = New System.Drawing.Point(16, 118)
        txtBxIORO1Min.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        txtBxIORO1Min.Name = "txtBxIORO1Min"
        txtBxIORO1Min.Size = New System.Drawing.Size(115, 26)
        txtBxIORO1Min.TabIndex = 6
        cbBxIORO1Comp.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        cbBxIORO1Comp.FormattingEnabled = True
        cbBxIORO1Comp.Items.AddRange(New Object() {"gleich", "größer/gleich", "kleiner/gleich"})
        cbBxIORO1Comp.Location = New System.Drawing.Point(16, 77)
        cbBxIORO1Comp.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        cbBxIORO1Comp.Name = "cbBxIORO1Comp"
        cbBxIORO1Comp.Size = New System.Drawing.Size(259, 28)
        cbBxIORO1Comp.TabIndex = 13
        lblIORO1Comp.AutoSize = True
        lblIORO1Comp.Location = New System.Drawing.Point(286, 82)
        lblIORO1Comp.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        lblIORO1Comp.Name = "lblIORO1Comp"
        lblIORO1Comp.Size = New System.Drawing.Size(143, 20)
        lblIORO1Comp.TabIndex = 12
        lblIORO1Comp.Text = "Vergleichsoperator"
        cbBxIORO1SwitchingPoint.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        cbBxIORO1SwitchingPoint.FormattingEnabled = True
        cbBxIORO1SwitchingPoint.Items.AddRange(New Object() {"keine Funktion", "ZU-Position (closed)", "Kleinlast-Position (low)", "Zwischen-Position (middle)", "Auf-Position (High)", "Freie Schaltposition", "Störung und Warnungen", "Störmeldung", "Handbetrieb", "Betriebsbereit"})
        cbBxIORO1SwitchingPoint.Location = New System.Drawing.Point(16, 35)
        cbBxIORO1SwitchingPoint.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        cbBxIORO1SwitchingPoint.Name = "cbBxIORO1SwitchingPoint"
        cbBxIORO1SwitchingPoint.Size = New System.Drawing.Size(259, 28)
        cbBxIORO1SwitchingPoint.TabIndex = 11
        lblIORO1schwitchPoint.AutoSize = True
        lblIORO1schwitchPoint.Location = New System.Drawing.Point(286, 40)
        lblIORO1schwitchPoint.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        lblIORO1schwitchPoint.Name = "lblIORO1schwitchPoint"
        lblIORO1schwitchPoint.Size = New System.Drawing.Size(94, 20)
        lblIORO1schwitchPoint.TabIndex = 10
        lblIORO1schwitchPoint.Text = "Schaltpunkt"
        grpBxIODigIn.Controls.Add(ckBxDI2inv)
        grpBxIODigIn.Controls.Add(ckBxDI1inv)
        grpBxIODigIn.Location = New System.Drawing.Point(6, 6)
        grpBxIODigIn.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        grpBxIODigIn.Name = "grpBxIODigIn"
        grpBxIODigIn.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        grpBxIODigIn.Size = New System.Drawing.Size(452, 229)
        grpBxIODigIn.TabIndex = 1
        grpBxIODigIn.TabStop = False
        grpBxIODigIn.Text = "Digitale Eingangssignale"
        ckBxDI2inv.AutoSize = True
        ckBxDI2inv.Location = New System.Drawing.Point(16, 91)
        ckBxDI2inv.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        ckBxDI2inv.Name = "ckBxDI2inv"
        ckBxDI2inv.Size = New System.Drawing.Size(230, 24)
        ckBxDI2inv.TabIndex = 1
        ckBxDI2inv.Text = "Digitaleingang DI2 invertiert"
        ckBxDI2inv.UseVisualStyleBackColor = True
        ckBxDI1inv.AutoSize = True
        ckBxDI1inv.Location = New System.Drawing.Point(16, 54)
        ckBxDI1inv.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        ckBxDI1inv.Name = "ckBxDI1inv"
        ckBxDI1inv.Size = New System.Drawing.Size(230, 24)
        ckBxDI1inv.TabIndex = 0
        ckBxDI1inv.Text = "Digitaleingang DI1 invertiert"
        ckBxDI1inv.UseVisualStyleBackColor = True
        grpBxIORelRO2.Controls.Add(lblIORO2Max)
        grpBxIORelRO2.Controls.Add(cbBxIORO2Comp)
        grpBxIORelRO2.Controls.Add(lblIORO2Min)
        grpBxIORelRO2.Controls.Add(lblIORO2Comp)
        grpBxIORelRO2.Controls.Add(txtBxIORO2Max)
        grpBxIORelRO2.Controls.Add(cbBxIORO2SwitchingPoint)
        grpBxIORelRO2.Controls.Add(txtBxIORO2Min)
        grpBxIORelRO2.Controls.Add(lblIORO2schwitchPoint)
        grpBxIORelRO2.Location = New System.Drawing.Point(777, 246)
        grpBxIORelRO2.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        grpBxIORelRO2.Name = "grpBxIORelRO2"
        grpBxIORelRO2.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        grpBxIORelRO2.Size = New System.Drawing.Size(642, 229)
        grpBxIORelRO2.TabIndex = 0
        grpBxIORelRO2.TabStop = False
        grpBxIORelRO2.Text = "Relais RO2"
        lblIORO2Max.AutoSize = True
        lblIORO2Max.Location = New System.Drawing.Point(156, 163)
        lblIORO2Max.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        lblIORO2Max.Name = "lblIORO2Max"
        lblIORO2Max.Size = New System.Drawing.Size(102, 20)
        lblIORO2Max.TabIndex = 20
        lblIORO2Max.Text = "[%] Maximum"
        cbBxIORO2Comp.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        cbBxIORO2Comp.FormattingEnabled = True
        cbBxIORO2Comp.Items.AddRange(New Object() {"gleich", "größer/gleich", "kleiner/gleich"})
        cbBxIORO2Comp.Location = New System.Drawing.Point(28, 77)
        cbBxIORO2Comp.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        cbBxIORO2Comp.Name = "cbBxIORO2Comp"
        cbBxIORO2Comp.Size = New System.Drawing.Size(259, 28)
        cbBxIORO2Comp.TabIndex = 9
        lblIORO2Min.AutoSize = True
        lblIORO2Min.Location = New System.Drawing.Point(156, 123)
        lblIORO2Min.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        lblIORO2Min.Name = "lblIORO2Min"
        lblIORO2Min.Size = New System.Drawing.Size(98, 20)
        lblIORO2Min.TabIndex = 19
        lblIORO2Min.Text = "[%] Minimum"
        lblIORO2Comp.AutoSize = True
        lblIORO2Comp.Location = New System.Drawing.Point(298, 82)
        lblIORO2Comp.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        lblIORO2Comp.Name = "lblIORO2Comp"
        lblIORO2Comp.Size = New System.Drawing.Size(143, 20)
        lblIORO2Comp.TabIndex = 8
        lblIORO2Comp.Text = "Vergleichsoperator"
        txtBxIORO2Max.Location = New System.Drawing.Point(28, 158)
        txtBxIORO2Max.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        txtBxIORO2Max.Name = "txtBxIORO2Max"
        txtBxIORO2Max.Size = New System.Drawing.Size(115, 26)
        txtBxIORO2Max.TabIndex = 18
        cbBxIORO2SwitchingPoint.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        cbBxIORO2SwitchingPoint.FormattingEnabled = True
        cbBxIORO2SwitchingPoint.Items.AddRange(New Object() {"keine Funktion", "ZU-Position (closed)", "Kleinlast-Position (low)", "Zwischen-Position (middle)", "Auf-Position (High)", "Freie Schaltposition", "Störung und Warnungen", "Störmeldung", "Handbetrieb", "Betriebsbereit"})
        cbBxIORO2SwitchingPoint.Location = New System.Drawing.Point(28, 35)
        cbBxIORO2SwitchingPoint.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        cbBxIORO2SwitchingPoint.Name = "cbBxIORO2SwitchingPoint"
        cbBxIORO2SwitchingPoint.Size = New System.Drawing.Size(259, 28)
        cbBxIORO2SwitchingPoint.TabIndex = 7
        txtBxIORO2Min.Location = New System.Drawing.Point(28, 118)
        txtBxIORO2Min.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        txtBxIORO2Min.Name = "txtBxIORO2Min"
        txtBxIORO2Min.Size = New System.Drawing.Size(115, 26)
        txtBxIORO2Min.TabIndex = 17
        lblIORO2schwitchPoint.AutoSize = True
        lblIORO2schwitchPoint.Location = New System.Drawing.Point(298, 40)
        lblIORO2schwitchPoint.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        lblIORO2schwitchPoint.Name = "lblIORO2schwitchPoint"
        lblIORO2schwitchPoint.Size = New System.Drawing.Size(94, 20)
        lblIORO2schwitchPoint.TabIndex = 3
        lblIORO2schwitchPoint.Text = "Schaltpunkt"
        TbPgExtras.Controls.Add(GrpBxHWParas)
        TbPgExtras.Controls.Add(GrpBxPassword)
        TbPgExtras.Location = New System.Drawing.Point(4, 22)
        TbPgExtras.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        TbPgExtras.Name = "TbPgExtras"
        TbPgExtras.Size = New System.Drawing.Size(1274, 700)
        TbPgExtras.TabIndex = 5
        TbPgExtras.Text = "allgemein"
        TbPgExtras.UseVisualStyleBackColor = True
        GrpBxHWParas.Controls.Add(BtnWriteHWParas)
        GrpBxHWParas.Controls.Add(BtnHWConfig)
        GrpBxHWParas.Controls.Add(LblHWPara9)
        GrpBxHWParas.Controls.Add(CbBxHWPara9)
        GrpBxHWParas.Controls.Add(LblHWPara8)
        GrpBxHWParas.Controls.Add(CbBxHWPara8)
        GrpBxHWParas.Controls.Add(LblHWPara7)
        GrpBxHWParas.Controls.Add(CbBxHWPara7)
        GrpBxHWParas.Controls.Add(LblHWParasStr)
        GrpBxHWParas.Controls.Add(BtnReadHWParas)
        GrpBxHWParas.Controls.Add(ChkBxHWPara1)
        GrpBxHWParas.Controls.Add(LblHWPara6)
        GrpBxHWParas.Controls.Add(CbBxHWPara6)
        GrpBxHWParas.Controls.Add(LblHWPara5)
        GrpBxHWParas.Controls.Add(CbBxHWPara5)
        GrpBxHWParas.Controls.Add(LblHWPara4)
        GrpBxHWParas.Controls.Add(CbBxHWPara4)
        GrpBxHWParas.Controls.Add(LblHWPara3)
        GrpBxHWParas.Controls.Add(CbBxHWPara3)
        GrpBxHWParas.Controls.Add(LblHWPara2)
        GrpBxHWParas.Controls.Add(CbBxHWPara2)
        GrpBxHWParas.Controls.Add(LblHWPara1)
        GrpBxHWParas.Controls.Add(TxtBxHWPara1)
        GrpBxHWParas.Location = New System.Drawing.Point(4, 9)
        GrpBxHWParas.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        GrpBxHWParas.Name = "GrpBxHWParas"
        GrpBxHWParas.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        GrpBxHWParas.Size = New System.Drawing.Size(555, 578)
        GrpBxHWParas.TabIndex = 0
        GrpBxHWParas.TabStop = False
        GrpBxHWParas.Text = "Hardware"
        BtnWriteHWParas.Location = New System.Drawing.Point(300, 482)
        BtnWriteHWParas.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        BtnWriteHWParas.Name = "BtnWriteHWParas"
        BtnWriteHWParas.Size = New System.Drawing.Size(171, 38)
        BtnWriteHWParas.TabIndex = 27
        BtnWriteHWParas.Text = "Eintragen"
        BtnWriteHWParas.UseVisualStyleBackColor = True
        BtnHWConfig.Location = New System.Drawing.Point(300, 531)
        BtnHWConfig.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        BtnHWConfig.Name = "BtnHWConfig"
        BtnHWConfig.Size = New System.Drawing.Size(171, 38)
        BtnHWConfig.TabIndex = 26
        BtnHWConfig.Text = "Übernehmen"
        BtnHWConfig.UseVisualStyleBackColor = True
        BtnHWConfig.Visible = False
        LblHWPara9.AutoSize = True
        LblHWPara9.Location = New System.Drawing.Point(296, 388)
        LblHWPara9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        LblHWPara9.Name = "LblHWPara9"
        LblHWPara9.Size = New System.Drawing.Size(113, 20)
        LblHWPara9.TabIndex = 21
        LblHWPara9.Text = "Parametersatz"
        CbBxHWPara9.AutoCompleteCustomSource.AddRange(New String() {"leer:  -", "P001:  P68001", "P002:  P68002"})
        CbBxHWPara9.DropDownStyle = System.Windows.Forms.ComboBoxStyle.Simple
        CbBxHWPara9.Enabled = False
        CbBxHWPara9.FormattingEnabled = True
        CbBxHWPara9.Items.AddRange(New Object() {"leer:  ohne Parametersatz", "P001:  P68001", "P002:  P68002", "P003:  P68003", "P004:  P68004", "P005:  P68005", "P006:  P68006", "P007:  P68007", "P008:  P68008", "P009:  P68009", "P010:  P68010", "P011:  P68011", "P012:  P68012", "P013:  P68013", "P014:  P68014", "P015:  P68015", "P016:  P68016", "P017:  P68017", "P018:  P68018", "P019:  P68019", "P020:  P68020", "P021:  P68021", "P022:  P68022", "P023:  P68023", "P024:  P68024", "P025:  P68025", "P026:  P68026", "P027:  P68027", "P028:  P68028", "P029:  P68029", "P030:  P68030", "P031:  P68031"})
        CbBxHWPara9.Location = New System.Drawing.Point(22, 383)
        CbBxHWPara9.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        CbBxHWPara9.Name = "CbBxHWPara9"
        CbBxHWPara9.Size = New System.Drawing.Size(250, 30)
        CbBxHWPara9.TabIndex = 20
        LblHWPara8.AutoSize = True
        LblHWPara8.Location = New System.Drawing.Point(296, 346)
        LblHWPara8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        LblHWPara8.Name = "LblHWPara8"
        LblHWPara8.Size = New System.Drawing.Size(107, 20)
        LblHWPara8.TabIndex = 19
        LblHWPara8.Text = "Rückmeldung"
        CbBxHWPara8.AutoCompleteCustomSource.AddRange(New String() {"leer:  Standard", "R10:   Rückmelde-Poti 1000Ohm"})
        CbBxHWPara8.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        CbBxHWPara8.Enabled = False
        CbBxHWPara8.FormattingEnabled = True
        CbBxHWPara8.Items.AddRange(New Object() {"leer: Standard", "R10: Rückmelde-Poti 1000Ohm"})
        CbBxHWPara8.Location = New System.Drawing.Point(22, 342)
        CbBxHWPara8.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        CbBxHWPara8.Name = "CbBxHWPara8"
        CbBxHWPara8.Size = New System.Drawing.Size(250, 28)
        CbBxHWPara8.TabIndex = 18
        LblHWPara7.AutoSize = True
        LblHWPara7.Location = New System.Drawing.Point(296, 305)
        LblHWPara7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        LblHWPara7.Name = "LblHWPara7"
        LblHWPara7.Size = New System.Drawing.Size(101, 20)
        LblHWPara7.TabIndex = 17
        LblHWPara7.Text = "Ansteuerung"
        CbBxHWPara7.AutoCompleteCustomSource.AddRange(New String() {"T:  DPS", "E:  Stetige Ansteuerung", "D:  Digitaleingänge", "A:  4-20mA und Digitaleingänge"})
        CbBxHWPara7.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        CbBxHWPara7.Enabled = False
        CbBxHWPara7.FormattingEnabled = True
        CbBxHWPara7.Items.AddRange(New Object() {"T: Drei-Punkt-Schritt-Ansteuerung", "E: Stetige Ansteuerung", "D: Digitaleingänge", "A: 4-20mA und Digitaleingänge"})
        CbBxHWPara7.Location = New System.Drawing.Point(22, 300)
        CbBxHWPara7.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        CbBxHWPara7.Name = "CbBxHWPara7"
        CbBxHWPara7.Size = New System.Drawing.Size(250, 28)
        CbBxHWPara7.TabIndex = 16
        LblHWParasStr.AutoSize = True
        LblHWParasStr.Location = New System.Drawing.Point(22, 22)
        LblHWParasStr.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        LblHWParasStr.Name = "LblHWParasStr"
        LblHWParasStr.Size = New System.Drawing.Size(119, 20)
        LblHWParasStr.TabIndex = 15
        LblHWParasStr.Text = "LblHWParasStr"
        BtnReadHWParas.Location = New System.Drawing.Point(22, 531)
        BtnReadHWParas.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        BtnReadHWParas.Name = "BtnReadHWParas"
        BtnReadHWParas.Size = New System.Drawing.Size(150, 35)
        BtnReadHWParas.TabIndex = 0
        BtnReadHWParas.Text = "Auslesen"
        BtnReadHWParas.UseVisualStyleBackColor = True
        ChkBxHWPara1.AutoSize = True
        ChkBxHWPara1.Enabled = False
        ChkBxHWPara1.Location = New System.Drawing.Point(22, 449)
        ChkBxHWPara1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        ChkBxHWPara1.Name = "ChkBxHWPara1"
        ChkBxHWPara1.Size = New System.Drawing.Size(233, 24)
        ChkBxHWPara1.TabIndex = 13
        ChkBxHWPara1.Text = "Kundenspezifische Variante"
        ChkBxHWPara1.UseVisualStyleBackColor = True
        LblHWPara6.AutoSize = True
        LblHWPara6.Location = New System.Drawing.Point(296, 263)
        LblHWPara6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        LblHWPara6.Name = "LblHWPara6"
        LblHWPara6.Size = New System.Drawing.Size(66, 20)
        LblHWPara6.TabIndex = 11
        LblHWPara6.Text = "Laufzeit"
        CbBxHWPara6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        CbBxHWPara6.Enabled = False
        CbBxHWPara6.FormattingEnabled = True
        CbBxHWPara6.Items.AddRange(New Object() {"leer: 4,5 bis 75s/90°"})
        CbBxHWPara6.Location = New System.Drawing.Point(22, 258)
        CbBxHWPara6.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        CbBxHWPara6.Name = "CbBxHWPara6"
        CbBxHWPara6.Size = New System.Drawing.Size(250, 28)
        CbBxHWPara6.TabIndex = 10
        LblHWPara5.AutoSize = True
        LblHWPara5.Location = New System.Drawing.Point(296, 222)
        LblHWPara5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        LblHWPara5.Name = "LblHWPara5"
        LblHWPara5.Size = New System.Drawing.Size(125, 20)
        LblHWPara5.TabIndex = 9
        LblHWPara5.Text = "Schliessfunktion"
        CbBxHWPara5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        CbBxHWPara5.Enabled = False
        CbBxHWPara5.FormattingEnabled = True
        CbBxHWPara5.Items.AddRange(New Object() {"leer: Standard", "S: Mit Sicherheitsfunktion", ""})
        CbBxHWPara5.Location = New System.Drawing.Point(22, 217)
        CbBxHWPara5.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        CbBxHWPara5.Name = "CbBxHWPara5"
        CbBxHWPara5.Size = New System.Drawing.Size(250, 28)
        CbBxHWPara5.TabIndex = 8
        LblHWPara4.AutoSize = True
        LblHWPara4.Location = New System.Drawing.Point(296, 180)
        LblHWPara4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        LblHWPara4.Name = "LblHWPara4"
        LblHWPara4.Size = New System.Drawing.Size(102, 20)
        LblHWPara4.TabIndex = 7
        LblHWPara4.Text = "Drehmoment"
        CbBxHWPara4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        CbBxHWPara4.Enabled = False
        CbBxHWPara4.FormattingEnabled = True
        CbBxHWPara4.Items.AddRange(New Object() {"0: 0 Nm", "1: 1 Nm", "2: 2 Nm", "3: 3 Nm"})
        CbBxHWPara4.Location = New System.Drawing.Point(22, 175)
        CbBxHWPara4.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        CbBxHWPara4.Name = "CbBxHWPara4"
        CbBxHWPara4.Size = New System.Drawing.Size(250, 28)
        CbBxHWPara4.TabIndex = 6
        LblHWPara3.AutoSize = True
        LblHWPara3.Location = New System.Drawing.Point(296, 138)
        LblHWPara3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        LblHWPara3.Name = "LblHWPara3"
        LblHWPara3.Size = New System.Drawing.Size(113, 20)
        LblHWPara3.TabIndex = 5
        LblHWPara3.Text = "Netzspannung"
        CbBxHWPara3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        CbBxHWPara3.Enabled = False
        CbBxHWPara3.FormattingEnabled = True
        CbBxHWPara3.Items.AddRange(New Object() {"P: 100VAC/50/60Hz", "Q: 120VAC/50/60Hz", "Y: 200VAC/50/60Hz", "W: 230VAC/50/60Hz", "A: 100-230VAC/50/60/Hz"})
        CbBxHWPara3.Location = New System.Drawing.Point(22, 134)
        CbBxHWPara3.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        CbBxHWPara3.Name = "CbBxHWPara3"
        CbBxHWPara3.Size = New System.Drawing.Size(250, 28)
        CbBxHWPara3.TabIndex = 4
        LblHWPara2.AutoSize = True
        LblHWPara2.Location = New System.Drawing.Point(296, 97)
        LblHWPara2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        LblHWPara2.Name = "LblHWPara2"
        LblHWPara2.Size = New System.Drawing.Size(49, 20)
        LblHWPara2.TabIndex = 3
        LblHWPara2.Text = "Markt"
        CbBxHWPara2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        CbBxHWPara2.Enabled = False
        CbBxHWPara2.FormattingEnabled = True
        CbBxHWPara2.Items.AddRange(New Object() {"ohne", "E0: EU", "T0: EU,FM", "T1: EU,CSA,FM", "T2: EU,UL,FM,CSA"})
        CbBxHWPara2.Location = New System.Drawing.Point(22, 92)
        CbBxHWPara2.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        CbBxHWPara2.Name = "CbBxHWPara2"
        CbBxHWPara2.Size = New System.Drawing.Size(250, 28)
        CbBxHWPara2.TabIndex = 2
        LblHWPara1.AutoSize = True
        LblHWPara1.Location = New System.Drawing.Point(296, 60)
        LblHWPara1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        LblHWPara1.Name = "LblHWPara1"
        LblHWPara1.Size = New System.Drawing.Size(140, 20)
        LblHWPara1.TabIndex = 1
        LblHWPara1.Text = "Geräteausführung"
        TxtBxHWPara1.Enabled = False
        TxtBxHWPara1.Location = New System.Drawing.Point(22, 51)
        TxtBxHWPara1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        TxtBxHWPara1.Name = "TxtBxHWPara1"
        TxtBxHWPara1.Size = New System.Drawing.Size(250, 26)
        TxtBxHWPara1.TabIndex = 0
        GrpBxPassword.Controls.Add(LblNewPIN2)
        GrpBxPassword.Controls.Add(LblNewPIN)
    End Sub

End Class
