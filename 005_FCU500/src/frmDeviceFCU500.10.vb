' Code-behind for a device form with four jobs: keeping parameter controls consistent with each
' other, sending HB commands to the device, showing stored diagnostic history entries, and loading
' or saving the parameter set as a .dev file in the project folder. Parameter checks run from
' combo SelectedIndexChanged handlers and can cascade: resetting ParamCombo75 from Check_P75 or
' P80_changed raises that combo's own handler again. Every HB button calls IncHBCnt before each
' ServiceK8EnhancedRequest, so consecutive requests carry different HBCounter values. The HB
' handlers share state through CurrentHBCmd, the BtnHBUp_down and BtnHBDown_down toggles, the Tag
' of BtnHBBack, BtnHBUp and BtnHBDown, and whether GrpBxHBModeSoll is enabled.
Imports PrideToInterfaces.Types

Partial Public Class frmDeviceFCU500
    Inherits Form
    Implements PrideToInterfaces.iSetLanguage

#Region "Events"
    ''' <summary>
    ''' Passes each of the combos for P69 to P73, with its parameter label, to check_P13, in that
    ''' order, whenever P13 changes.
    ''' </summary>
    Private Sub P13_changed()
        check_P13(ParamCombo69, "P69")
        check_P13(ParamCombo70, "P70")
        check_P13(ParamCombo71, "P71")
        check_P13(ParamCombo72, "P72")
        check_P13(ParamCombo73, "P73")
    End Sub
    Private Sub CbbxP13_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ParamCombo13.SelectedIndexChanged
        P13_changed()
    End Sub
    ''' <summary>
    ''' Chooses which parameter controls are shown from codes found in the form caption.
    ''' </summary>
    Private Sub VisibleParas(bVisible As Boolean)
        Dim S$()
        ' Split with a limit of 2 puts everything after the first "(" into S(1), so a caption "Dev
        ' (C0F1)" gives S(1) = "C0F1)". The code reads S(1), so the caption must contain "(".
        S = Split(Me.Text, "(", 2)
        ' The TC tab page is removed whatever bVisible is, and nothing here adds it back when
        ' bVisible is True.
        If S(1).IndexOf("C0") > -1 Then
            TCParameter.TabPages.Remove(TbPgTC)
        End If
        ' The F0 and F1 checks are independent. A caption holding both applies bVisible to P40,
        ' P41, P42 and P44, with P41 and P42 set twice to the same value.
        If S(1).IndexOf("F0") > -1 Then
            CbbxP40.Visible = bVisible
            LblP40.Visible = bVisible
            CbbxP41.Visible = bVisible
            LblP41.Visible = bVisible
            TxtBxP42.Visible = bVisible
            LblP42.Visible = bVisible
            TxtBxP44.Visible = bVisible
            LblP44.Visible = bVisible
        End If
        If S(1).IndexOf("F1") > -1 Then
            CbbxP41.Visible = bVisible
            LblP41.Visible = bVisible
            TxtBxP42.Visible = bVisible
            LblP42.Visible = bVisible
        End If
        ' P60 visibility depends only on FirmwareVersion, not on bVisible or the caption.
        Lbl60.Visible = FirmwareVersion >= 3
        TxtBxP60.Visible = FirmwareVersion >= 3
        LblP60.Visible = FirmwareVersion >= 3

    End Sub

    Private Sub BtnValidateParas_Click(sender As Object, e As EventArgs) Handles BtnValidateParas.Click
        Dim bPresent As Boolean = True
        ' validate_Paras runs first. check_Paras runs only when it passes, so the content message
        ' appears only for values that are present.
        bPresent = validate_Paras()
        If Not bPresent Then
            MessageBox.Show(msg("msgValidate"))
        Else
            If check_Paras() And bPresent Then
                MessageBox.Show("Parameter OK!")
            Else
                MessageBox.Show(msg("msgParaCont"))
            End If
        End If
    End Sub


    ''' <summary>
    ''' Enables the fields that depend on P20. Index 0 disables all six. Index 1 enables P22 and
    ''' P24. Index 2 enables P22 and P25. Index 3 enables P22, P24 and P25. P23 and P26 also need
    ''' FirmwareVersion &gt;= 2. With no selection (-1) only P22 and its label are enabled.
    ''' </summary>
    Private Sub P20_changed()
        CbbxP22.Enabled = CbbxP20.SelectedIndex <> 0
        LblP22.Enabled = CbbxP20.SelectedIndex <> 0
        TxtBxP23.Enabled = CbbxP20.SelectedIndex > 0 And FirmwareVersion >= 2
        TxtBxP24.Enabled = CbbxP20.SelectedIndex = 1 Or CbbxP20.SelectedIndex = 3
        TxtBxP25.Enabled = CbbxP20.SelectedIndex >= 2
        TxtBxP26.Enabled = CbbxP20.SelectedIndex > 0 And FirmwareVersion >= 2
    End Sub
    Private Sub CbbxP20_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CbbxP20.SelectedIndexChanged
        P20_changed()
    End Sub

    ''' <summary>
    ''' Sets the upper temperature limits and range hints from the thermocouple type chosen in P22.
    ''' </summary>
    Private Sub P22_changed()
        Dim T_max As Double
        Dim T_max_abs As Double
        Select Case CbbxP22.SelectedIndex
            Case 0
                T_max = cMaxTemp_Thermo_TypK
                T_max_abs = cMaxTemp_Thermo_TypK
            Case 1
                T_max = cMaxTemp_Thermo_TypN
                T_max_abs = cMaxTemp_Thermo_TypN
            Case 2
                T_max = cMaxTemp_Thermo_TypS
                ' Only index 2 gives the absolute bound (1473) a value different from T_max. For
                ' the other types both bounds are equal.
                T_max_abs = 1473
            ' With no selection (-1) or any other index, the limits and tooltips stay as they
            ' were.
            Case Else
                Exit Sub
        End Select
        Dim my_temp_max As UShort
        If T_max > 0 Then
            ' The limit is handed over in tenths, split into high and low byte for clc_temp. T_max
            ' = 1473 gives 14730, passed as 57 (14730 \ 256) and 138 (14730 Mod 256). Limits above
            ' 6553.5 do not fit the UShort.
            my_temp_max = CUInt(T_max * 10)
            LblP22Limits.Text = "[0..." & _
                myDevice.clc_temp((my_temp_max \ 256), (my_temp_max Mod 256), False).ToString & _
                " " & myDevice.TempAnz.UnitText.ToString & "]"
        End If
        ' SetLimits is called even when T_max is 0 and the label was left unchanged. The tooltips
        ' below reuse the same upper bounds: T_max_abs for TxtBxP24 and T_max for TxtBxP25.
        myDevice.K5Paras.SetLimits(4098, 923, T_max_abs)
        myDevice.K5Paras.SetLimits(4097, 473, T_max)

        Dim min, max As UShort
        Dim sll, slh As String
        ' The fixed lower raw value 9232 is passed as bytes 36 and 16 (36 * 256 + 16).
        min = 9232
        max = CUInt(T_max_abs * 10)
        sll = myDevice.clc_temp((min \ 256), (min Mod 256), False).ToString
        slh = myDevice.clc_temp((max \ 256), (max Mod 256), False).ToString
        sll = sll & "..." & slh
        ToolTipFCU.SetToolTip(TxtBxP24, sll)

        ' The fixed lower raw value 4732 is passed as bytes 18 and 124 (18 * 256 + 124).
        min = 4732
        max = CUInt(T_max * 10)
        sll = myDevice.clc_temp((min \ 256), (min Mod 256), False).ToString
        slh = myDevice.clc_temp((max \ 256), (max Mod 256), False).ToString
        sll = sll & "..." & slh
        ToolTipFCU.SetToolTip(TxtBxP25, sll)
    End Sub
    Private Sub CbbxP22_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CbbxP22.SelectedIndexChanged
        P22_changed()
    End Sub
    Private Sub BtnActivateHB_Click(sender As Object, e As EventArgs) Handles BtnActivateHB.Click
        IncHBCnt()
        ' RequestMode must go out before the first HB command. Command value 2 then uses the
        ' counter just incremented.
        myDevice.myDataInterface.RequestMode(myDevice, 5, 0, &HAA55)
        myDevice.myDataInterface.ServiceK8EnhancedRequest(myDevice, 10, &H8002, 3, 1, HBMasterAdr, HBCounter, 2, 0, 0, 0, 0, 0, 0)
        CurrentHBCmd = 0
        ' Enabling the mode group with the first option checked makes BtnHBOK take its
        ' enabled-group path on the next click.
        GrpBxHBModeSoll.Enabled = True
        RBtnAnlaufAnsteuern.Checked = True

        ' A single-entry list asks for info number 3810. Its Content is preset to &H8000 and its
        ' Result to SUCCESS before the read.
        Dim iList(0) As clsInfoNumberContent
        Dim i As UInteger
        i = 3810    'Betriebszustände Slave 1
        iList(0) = New clsInfoNumberContent
        iList(0).Content = &H8000
        iList(0).Result = e_ErrorType.SUCCESS
        iList(0).InfoNumber = i
        myDevice.myDataInterface.ReadInfoNumbers_ID(myDevice, 50, iList)
    End Sub

    ''' <summary>
    ''' Rolls HBCounter through 0 to 255, wrapping from 255 back to 0, so each request differs from
    ''' the one before it.
    ''' </summary>
    Private Sub IncHBCnt()
        If HBCounter < 255 Then
            HBCounter += 1
        Else
            HBCounter = 0
        End If

    End Sub

    Private Sub BtnDeactivateHB_Click(sender As Object, e As EventArgs) Handles BtnDeactivateHB.Click
        'Jede Aktivierung des Handbetriebes erhöht eine Nummer, welche beim Beenden des Handbetriebes als Zähler stoppt
        'beendet den Handbetrieb: Reset und Leistungsschalter wird deaktiviert, Klappe stoppt
        IncHBCnt()
        ' Value 3 is sent first and value 1 second, each with its own counter. RequestMode 0 comes
        ' last, after both commands are out.
        myDevice.myDataInterface.ServiceK8EnhancedRequest(myDevice, 10, &H8002, 3, 1, HBMasterAdr, HBCounter, 3, 0, 0, 0, 0, 0, 0)
        IncHBCnt()
        myDevice.myDataInterface.ServiceK8EnhancedRequest(myDevice, 10, &H8002, 3, 1, HBMasterAdr, HBCounter, 1, 0, 0, 0, 0, 0, 0)
        CurrentHBCmd = 0
        myDevice.myDataInterface.RequestMode(myDevice, 0, 0, 0)

        GrpBxHBModeSoll.Enabled = False
        ' Clearing the tags and check boxes means the next activation starts with no adjustment
        ' chosen and neither arrow marked.
        BtnHBBack.Tag = 0
        BtnHBDown.Tag = 0
        BtnHBUp.Tag = 0
        ChkBxHBStart.Checked = False
        ChkBxHBVentilation.Checked = False
        ChkBxHBReset.Checked = False
        ChkBxBusOpen.Checked = False
        ChkBxBusClose.Checked = False
        ChkBxBusSPS.Checked = False
    End Sub

    ''' <summary>
    ''' Sends the command for the chosen mode and, for Klappe justieren, a second command for the
    ''' chosen adjustment.
    ''' </summary>
    Private Sub BtnHBOK_Click(sender As Object, e As EventArgs) Handles BtnHBOK.Click
        IncHBCnt()
        CurrentHBCmd = 0
        ' With the mode group enabled, the radio buttons pick the value: 4, 9 or 13. Only 13 is
        ' recorded in CurrentHBCmd. The back button is enabled afterwards.
        If (GrpBxHBModeSoll.Enabled) Then
            BtnHBBack.Tag = 0 'Bei Klappe 'stellen' muss das ZurückDrücken enabled werden
            If RBtnAnlaufAnsteuern.Checked Then
                myDevice.myDataInterface.ServiceK8EnhancedRequest(myDevice, 10, &H8002, 3, 1, HBMasterAdr, HBCounter, 4, 0, 0, 0, 0, 0, 0)
            ElseIf RBtnKlappeJustieren.Checked Then
                myDevice.myDataInterface.ServiceK8EnhancedRequest(myDevice, 10, &H8002, 3, 1, HBMasterAdr, HBCounter, 9, 0, 0, 0, 0, 0, 0)
            Else
                myDevice.myDataInterface.ServiceK8EnhancedRequest(myDevice, 10, &H8002, 3, 1, HBMasterAdr, HBCounter, 13, 0, 0, 0, 0, 0, 0)
                CurrentHBCmd = 13
            End If
            BtnHBBack.Enabled = True
        Else
            ' With the group disabled, only the first option resends 4. The other options send
            ' nothing in this block.
            If RBtnAnlaufAnsteuern.Checked Then
                myDevice.myDataInterface.ServiceK8EnhancedRequest(myDevice, 10, &H8002, 3, 1, HBMasterAdr, HBCounter, 4, 0, 0, 0, 0, 0, 0)
            End If
        End If
        ' This second stage runs only while CbBxKlappeJust is still unlocked. It locks the combo
        ' and marks BtnHBBack.Tag = 1, so the next back click unlocks it again.
        If RBtnKlappeJustieren.Checked And CbBxKlappeJust.Enabled Then
            ' The counter is advanced only if a request already went out above. Otherwise the
            ' adjustment request uses the counter from the top of the handler.
            If GrpBxHBModeSoll.Enabled Then IncHBCnt()
            BtnHBBack.Tag = 1
            CbBxKlappeJust.Enabled = False
            BtnHBDown.Tag = 0
            BtnHBUp.Tag = 0
            ' With no adjustment selected, index 0 is forced, so value 10 is sent.
            If CbBxKlappeJust.SelectedIndex < 0 Then CbBxKlappeJust.SelectedIndex = 0
            Select Case CbBxKlappeJust.SelectedIndex
                Case 0
                    myDevice.myDataInterface.ServiceK8EnhancedRequest(myDevice, 10, &H8002, 3, 1, HBMasterAdr, HBCounter, 10, 0, 0, 0, 0, 0, 0)
                Case 1
                    myDevice.myDataInterface.ServiceK8EnhancedRequest(myDevice, 10, &H8002, 3, 1, HBMasterAdr, HBCounter, 12, 0, 0, 0, 0, 0, 0)
                Case 2
                    myDevice.myDataInterface.ServiceK8EnhancedRequest(myDevice, 10, &H8002, 3, 1, HBMasterAdr, HBCounter, 11, 0, 0, 0, 0, 0, 0)
                Case 3
                    ' Only index 3 marks the up and down tags. The other choices send a single
                    ' value: 10, 12 or 11.
                    BtnHBDown.Tag = 1
                    BtnHBUp.Tag = 1
                    myDevice.myDataInterface.ServiceK8EnhancedRequest(myDevice, 10, &H8002, 3, 1, HBMasterAdr, HBCounter, 9, 0, 0, 0, 0, 0, 0)
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Undoes one step. It either unlocks the adjustment choice or returns to mode selection.
    ''' </summary>
    Private Sub BtnHBBack_Click(sender As Object, e As EventArgs) Handles BtnHBBack.Click
        IncHBCnt()
        ' Value 8 is sent only for Klappe justieren with BtnHBBack.Tag = 1 and the mode group
        ' disabled. Every other case sends 3.
        If (RBtnKlappeJustieren.Checked And (BtnHBBack.Tag = 1) And Not GrpBxHBModeSoll.Enabled) Then
            myDevice.myDataInterface.ServiceK8EnhancedRequest(myDevice, 10, &H8002, 3, 1, HBMasterAdr, HBCounter, 8, 0, 0, 0, 0, 0, 0)
        Else
            myDevice.myDataInterface.ServiceK8EnhancedRequest(myDevice, 10, &H8002, 3, 1, HBMasterAdr, HBCounter, 3, 0, 0, 0, 0, 0, 0)
        End If
        CurrentHBCmd = 0
        ' Tag 1 means an adjustment was committed, so only the combo is unlocked. Otherwise the
        ' mode group is re-enabled and the back button disabled.
        If (BtnHBBack.Tag = 1) Then
            BtnHBBack.Tag = 0
            CbBxKlappeJust.Enabled = True
        Else
            GrpBxHBModeSoll.Enabled = True
            BtnHBBack.Enabled = False
        End If
        ' Both arrow toggles and tags are cleared and the arrows disabled, so the next arrow click
        ' counts as a first press.
        BtnHBUp.Tag = 0
        BtnHBDown.Tag = 0
        BtnHBDown_down = False
        BtnHBUp_down = False
        BtnHBDown.Enabled = False
        BtnHBUp.Enabled = False
    End Sub

    ''' <summary>
    ''' The up arrow works as a toggle. The first click starts movement with 5, the next sends 8 and
    ''' resets CurrentHBCmd.
    ''' </summary>
    Private Sub BtnHBUp_Click(sender As Object, e As EventArgs) Handles BtnHBUp.Click
        IncHBCnt()
        ' In input simulation the counter is still advanced, but no request is sent and the toggle
        ' keeps its state.
        If RBtnEingaengeSimulieren.Checked Then Exit Sub
        If RBtnAnlaufAnsteuern.Checked Then
            ' For the first option, both bRegfreigabeButtons and myDevice.P40_Klappe must be True,
            ' or the click sends nothing.
            If bRegfreigabeButtons And myDevice.P40_Klappe Then
                If BtnHBUp_down Then
                    myDevice.myDataInterface.ServiceK8EnhancedRequest(myDevice, 10, &H8002, 3, 1, HBMasterAdr, HBCounter, 8, 0, 0, 0, 0, 0, 0)
                    CurrentHBCmd = 0
                Else
                    myDevice.myDataInterface.ServiceK8EnhancedRequest(myDevice, 10, &H8002, 3, 1, HBMasterAdr, HBCounter, 5, 0, 0, 0, 0, 0, 0)
                    CurrentHBCmd = 5
                End If
            End If
        End If


        If RBtnKlappeJustieren.Checked Then
            If (CbBxKlappeJust.SelectedIndex = 3) Then 'Klappe fahren
                If BtnHBUp_down Then
                    myDevice.myDataInterface.ServiceK8EnhancedRequest(myDevice, 10, &H8002, 3, 1, HBMasterAdr, HBCounter, 8, 0, 0, 0, 0, 0, 0)
                    CurrentHBCmd = 0
                Else
                    myDevice.myDataInterface.ServiceK8EnhancedRequest(myDevice, 10, &H8002, 3, 1, HBMasterAdr, HBCounter, 5, 0, 0, 0, 0, 0, 0)
                    CurrentHBCmd = 5
                End If
            End If
            If (CbBxKlappeJust.SelectedIndex = 0) Then 'Justieren Hoch
                ' With adjustment index 0 and step 20, only the second click acts: it sends 8,
                ' then 10 under a fresh counter.
                If CbBxHBStep.SelectedIndex = 20 Then
                    If BtnHBUp_down Then
                        myDevice.myDataInterface.ServiceK8EnhancedRequest(myDevice, 10, &H8002, 3, 1, HBMasterAdr, HBCounter, 8, 0, 0, 0, 0, 0, 0)
                        CurrentHBCmd = 0
                        IncHBCnt()
                        myDevice.myDataInterface.ServiceK8EnhancedRequest(myDevice, 10, &H8002, 3, 1, HBMasterAdr, HBCounter, 10, 0, 0, 0, 0, 0, 0)
                        CurrentHBCmd = 0
                    End If
                End If
            End If
        End If
        ' The toggle flips whenever the handler gets this far, even if no request was sent, so
        ' ChkBxUpDown shows the press state rather than what was sent.
        BtnHBUp_down = Not BtnHBUp_down
        ChkBxUpDown.Checked = BtnHBUp_down
    End Sub
    ''' <summary>
    ''' Mirrors BtnHBUp_Click with value 6 for movement. Adjustment index 2 at step 21 or 22 sends
    ''' 8, then 11, on the second click.
    ''' </summary>
    Private Sub BtnHBDown_Click(sender As Object, e As EventArgs) Handles BtnHBDown.Click
        IncHBCnt()
        If RBtnEingaengeSimulieren.Checked Then Exit Sub
        If RBtnAnlaufAnsteuern.Checked Then
            If bRegfreigabeButtons And myDevice.P40_Klappe Then
                If BtnHBDown_down Then
                    myDevice.myDataInterface.ServiceK8EnhancedRequest(myDevice, 10, &H8002, 3, 1, HBMasterAdr, HBCounter, 8, 0, 0, 0, 0, 0, 0)
                    CurrentHBCmd = 0
                Else
                    myDevice.myDataInterface.ServiceK8EnhancedRequest(myDevice, 10, &H8002, 3, 1, HBMasterAdr, HBCounter, 6, 0, 0, 0, 0, 0, 0)
                    CurrentHBCmd = 6
                End If
            End If
        End If
        If RBtnKlappeJustieren.Checked Then
            If (CbBxKlappeJust.SelectedIndex = 3) Then 'Klappe fahren
                If BtnHBDown_down Then
                    myDevice.myDataInterface.ServiceK8EnhancedRequest(myDevice, 10, &H8002, 3, 1, HBMasterAdr, HBCounter, 8, 0, 0, 0, 0, 0, 0)
                    CurrentHBCmd = 0
                Else
                    myDevice.myDataInterface.ServiceK8EnhancedRequest(myDevice, 10, &H8002, 3, 1, HBMasterAdr, HBCounter, 6, 0, 0, 0, 0, 0, 0)
                    CurrentHBCmd = 6
                End If
            End If
            If (CbBxKlappeJust.SelectedIndex = 2) Then 'Justieren Einfahren
                If (CbBxHBStep.SelectedIndex = 21) Or (CbBxHBStep.SelectedIndex = 22) Then
                    If BtnHBDown_down Then
                        myDevice.myDataInterface.ServiceK8EnhancedRequest(myDevice, 10, &H8002, 3, 1, HBMasterAdr, HBCounter, 8, 0, 0, 0, 0, 0, 0)
                        CurrentHBCmd = 0
                        IncHBCnt()
                        myDevice.myDataInterface.ServiceK8EnhancedRequest(myDevice, 10, &H8002, 3, 1, HBMasterAdr, HBCounter, 11, 0, 0, 0, 0, 0, 0)
                        CurrentHBCmd = 0
                    End If
                End If
            End If
        End If
        BtnHBDown_down = Not BtnHBDown_down
        ChkBxDownDown.Checked = BtnHBDown_down
    End Sub


    Private Sub BtnHBReset_Click(sender As Object, e As EventArgs) Handles BtnHBReset.Click
        'Zur Bestätigung oder um LS wieder zu aktivieren
        IncHBCnt()
        ' Value 14 is sent with a fresh counter. CurrentHBCmd is cleared, which ends any recorded
        ' up or down movement.
        myDevice.myDataInterface.ServiceK8EnhancedRequest(myDevice, 10, _
                                                            &H8002, _
                                                            3, _
                                                          1, _
                                                              HBMasterAdr, _
                                                              HBCounter, _
                                                              14, _
                                                              0, 0, 0, 0, 0, 0)
        CurrentHBCmd = 0
    End Sub
    ''' <summary>
    ''' Forces P75 back to 0 when P40 or P80 do not allow it, then updates whether P75 can be
    ''' edited.
    ''' </summary>
    Private Sub Check_P75()
        Dim bPresent As Boolean = True
        Dim s$

        If ParamCombo75.SelectedIndex < 0 Then
            Exit Sub
        Else
            If ParamCombo75.SelectedIndex > 0 Then 'P75 an 
                ' And binds tighter than Or, so this reads P40 = 1 Or (P40 = 3 And P75 < 2). P40 =
                ' 1 accepts any P75. P40 = 3 with P75 = 2 shows the message and resets P75.
                If CbbxP40.SelectedIndex = 1 Or CbbxP40.SelectedIndex = 3 And ParamCombo75.SelectedIndex < 2 Then 'Sollwert Kalibrieren aktiv
                    'Alles eingestellt
                Else
                    'Sicher ist sicher..
                    s = "P40 = " & CbbxP40.Text & vbNewLine & _
                        "Error: P75 = " & ParamCombo75.Text & "!" & vbNewLine & _
                        "75 will be modified to 0."
                    MessageBox.Show(s)
                    ' Setting the index raises ParamCombo75's own SelectedIndexChanged handler, so
                    ' Check_P75 runs again with 0. That nested run passes the checks and
                    ' recomputes Enabled.
                    ParamCombo75.SelectedIndex = 0
                End If
            End If
        End If
        ' P75 is editable only when P40 is 1 or 3 and P80 is above 0.
        ParamCombo75.Enabled = (CbbxP40.SelectedIndex = 1 Or CbbxP40.SelectedIndex = 3) And (CbbxP80.SelectedIndex > 0)
        ParamCaption75.Enabled = ParamCombo75.Enabled
        If ParamCombo75.SelectedIndex > 0 Then 'P75 an 
            ' With P80 unselected (-1), a nonzero P75 is left as it is.
            If CbbxP80.SelectedIndex > -1 Then
                If CbbxP80.SelectedIndex > 0 Then
                    'Alles in Ordnung
                    bPresent = True
                Else
                    'Checke, ob P75 auch auf 0?
                    s = "P80 = " & CbbxP80.Text & vbNewLine & _
                        "Error: P75 = " & ParamCombo75.Text & "!" & vbNewLine & _
                        "75 will be modified to 0."
                    MessageBox.Show(s)
                    ParamCombo75.SelectedIndex = 0
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Reacts only when P80 becomes 0. Choosing any other P80 value leaves P75 untouched here.
    ''' </summary>
    Private Sub P80_changed()
        'Wenn P80 auf aus geschaltet wird, soll P75 zurückgesetzt werden    
        If (CbbxP80.SelectedIndex = 0) Then
            If ParamCombo75.SelectedIndex = 0 Then
                Exit Sub
            Else
                Dim s$
                s = "P80 = " & CbbxP80.Text & vbNewLine & _
                    "Error: P75 = " & ParamCombo75.Text & "!" & vbNewLine & _
                    "75 will be modified to 0."
                MessageBox.Show(s)
                ' This again raises ParamCombo75's handler, so Check_P75 runs and disables P75,
                ' because P80 is now 0.
                ParamCombo75.SelectedIndex = 0
                Exit Sub
            End If
        End If
    End Sub
    Private Sub CbbxP80_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CbbxP80.SelectedIndexChanged
        P80_changed()
    End Sub

    Private Sub CbbxP75_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ParamCombo75.SelectedIndexChanged
        Check_P75()
    End Sub

    ''' <summary>
    ''' Rewrites the unit prefix of the P23 to P26 labels. P24 and P25 get the display unit. P23 and
    ''' P26 get "K", or "°F" when the display unit is Fahrenheit.
    ''' </summary>
    Private Sub Set_Temperature_Unit()
        Dim unit$ = myDevice.TempAnz.UnitText
        Dim unit_for_Thermo$ = "K"
        If myDevice.TempAnz.Unit = PrideToInterfaces.Types.e_Temp_Unit.Fahrenheit Then
            unit_for_Thermo = "°F"
        End If

        Dim buffer$ = LblP24.Text
        If Not buffer.StartsWith(unit$) Then
            ' Removes one character, and a second if no space follows, so a one- or two-character
            ' prefix is replaced. With unit "°F", "°C Temp" becomes "C Temp", then " Temp", then
            ' "°F Temp".
            buffer = buffer.Remove(0, 1)
            If Not buffer.StartsWith(" ") Then
                buffer = buffer.Remove(0, 1)
            End If
            LblP24.Text = unit$ & buffer
        End If

        buffer = LblP25.Text
        If Not buffer.StartsWith(unit$) Then
            buffer = buffer.Remove(0, 1)
            If Not buffer.StartsWith(" ") Then
                buffer = buffer.Remove(0, 1)
            End If
            LblP25.Text = unit$ & buffer
        End If

        ' P23 and P26 are compared with the display unit but rewritten with the thermo unit. With
        ' °C shown, "K ..." never starts with "°C", so it is rebuilt to the same "K ..." on every
        ' call.
        buffer = LblP23.Text
        If Not buffer.StartsWith(unit$) Then
            buffer = buffer.Remove(0, 1)
            If Not buffer.StartsWith(" ") Then
                buffer = buffer.Remove(0, 1)
            End If
            LblP23.Text = unit_for_Thermo & buffer
        End If

        buffer = LblP26.Text
        If Not buffer.StartsWith(unit$) Then
            buffer = buffer.Remove(0, 1)
            If Not buffer.StartsWith(" ") Then
                buffer = buffer.Remove(0, 1)
            End If
            LblP26.Text = unit_for_Thermo & buffer
        End If
    End Sub

#End Region
#Region "lstInputs"
    ''' <summary>
    ''' Fills the diagnostic panel from history entry ndx. With checked False the panel is only
    ''' hidden and its old contents remain.
    ''' </summary>
    Private Sub ShowDiag(ndx As UShort, checked As Boolean)
        GrpBxDiagHist.Visible = checked
        If Not checked Then Exit Sub
        LstBxErrorInputs1.Items.Clear()
        LstBxErrorInputs2.Items.Clear()
        TxtBxDiagErrorcode1.Text = ""
        TxtBxDiagErrorcode2.Text = ""
        TxtBxDiagStep.Text = ""
        LstBxErrorInputs1.ScrollAlwaysVisible = False
        LstBxErrorInputs2.ScrollAlwaysVisible = False
        ' An entry that is not valid leaves the panel visible but cleared.
        If myDevice.K9_Hist_Stream(ndx).valid Then
            TxtBxDiagErrorcode1.Text = myDevice.K9_Hist_Stream(ndx).ECode_s.ToString
            Dim ecode_L As UShort
            ecode_L = myDevice.K9_Hist_Stream(ndx).ECode_L
            ' The high byte is shown after "M:" and the low byte after "FC:". ECode_L = &H0312
            ' gives "M: 3 FC: 18".
            TxtBxDiagErrorcode2.Text = "M: " & _
               (ecode_L \ &H100).ToString & _
               " FC: " & _
               (ecode_L Mod 256).ToString
            TxtBxDiagStep.Text = myDevice.K9_Hist_Stream(ndx).uStep.ToString
            Dim index As UShort
            Dim item As String
            ' Each set bit of uError adds the caption at the same index in CbBxInputCaptions, with
            ' ON or OFF from Input. The Diag bit picks the list. If bit 3 is set in uError and
            ' Diag but clear in Input, list 1 gets "<caption 3> OFF".
            For index = 0 To 31
                    If (myDevice.K9_Hist_Stream(ndx).uError And (1 << index)) > 0 Then
                        item = Me.CbBxInputCaptions.Items(index).ToString
                        If (myDevice.K9_Hist_Stream(ndx).Input And (1 << index)) > 0 Then
                            item &= " ON"
                        Else
                            item &= " OFF"
                        End If
                        If (myDevice.K9_Hist_Stream(ndx).Diag And (1 << index)) > 0 Then
                            LstBxErrorInputs1.Items.Add(item)
                        Else
                            LstBxErrorInputs2.Items.Add(item)
                        End If
                    End If
            Next
            ' Scroll bars are forced only when a list holds more than two entries.
            If LstBxErrorInputs2.Items.Count > 2 Then LstBxErrorInputs2.ScrollAlwaysVisible = True
            If LstBxErrorInputs1.Items.Count > 2 Then LstBxErrorInputs1.ScrollAlwaysVisible = True
        End If
    End Sub

    ''' <summary>
    ''' Buttons 1 to 10 show history entries 0 to 9 and move focus to the matching error text box.
    ''' </summary>
    Private Sub BtnDiag1_Click(sender As Object, e As EventArgs) Handles BtnDiag1.Click
        ShowDiag(0, True)
        Me.TxtBxError1.Select()
    End Sub

    Private Sub BtnDiag2_Click(sender As Object, e As EventArgs) Handles BtnDiag2.Click
        ShowDiag(1, True)
        Me.TxtBxError2.Select()
    End Sub

    Private Sub BtnDiag3_Click(sender As Object, e As EventArgs) Handles BtnDiag3.Click
        ShowDiag(2, True)
        Me.TxtBxError3.Select()
    End Sub

    Private Sub BtnDiag4_Click(sender As Object, e As EventArgs) Handles BtnDiag4.Click
        ShowDiag(3, True)
        Me.TxtBxError4.Select()
    End Sub

    Private Sub BtnDiag5_Click(sender As Object, e As EventArgs) Handles BtnDiag5.Click
        ShowDiag(4, True)
        Me.TxtBxError5.Select()
    End Sub

    Private Sub BtnDiag6_Click(sender As Object, e As EventArgs) Handles BtnDiag6.Click
        ShowDiag(5, True)
        Me.TxtBxError6.Select()
    End Sub

    Private Sub BtnDiag7_Click(sender As Object, e As EventArgs) Handles BtnDiag7.Click
        ShowDiag(6, True)
        Me.TxtBxError7.Select()
    End Sub

    Private Sub BtnDiag8_Click(sender As Object, e As EventArgs) Handles BtnDiag8.Click
        ShowDiag(7, True)
        Me.TxtBxError8.Select()
    End Sub

    Private Sub BtnDiag9_Click(sender As Object, e As EventArgs) Handles BtnDiag9.Click
        ShowDiag(8, True)
        Me.TxtBxError9.Select()
    End Sub

    Private Sub BtnDiag10_Click(sender As Object, e As EventArgs) Handles BtnDiag10.Click
        ShowDiag(9, True)
        Me.TxtBxError10.Select()
    End Sub

#End Region

    ''' <summary>
    ''' Reads folder\deviceKey.dev into the device, copies the stored values into both parameter
    ''' lists, then shows them.
    ''' </summary>
    Private Sub BtnLoad_Click(sender As Object, e As EventArgs) Handles BtnLoad.Click

        Dim path$
        path = myDevice.Identification.sProjectFolder
        If My.Computer.FileSystem.DirectoryExists(path) Then
            ClearParameter()
            path &= "\" & myDevice.Identification.sDeviceKey & ".dev"
            ' The flag is cleared before LoadContent. If the folder is missing nothing is reset,
            ' and the check below depends on the flag left by an earlier load or save.
            myDevice.K5Paras.ProjectdataLoaded = False
            myDevice.LoadContent(path)
            Try
                ' Hardware parameters are prepared before K5Paras. An exception shows a message
                ' and ends the load.
                Me.prepareDatafromFile(myDevice.K5HWParas)
                Me.prepareDatafromFile(myDevice.K5Paras)
            Catch ex As Exception
                MessageBox.Show(msg("msgcorParaFile"))
                Exit Sub
            End Try
        End If

        ' Loaded data is shown only when ProjectdataLoaded is True after LoadContent. Otherwise
        ' the no-data message appears.
        If myDevice.K5Paras.ProjectdataLoaded Then
            myDevice.ConvertLoadedData(myDevice.K5Paras)
            ' ParamCombo71.Tag is 1 only while ShowParas runs.
            ParamCombo71.Tag = 1
            ShowParas(myDevice.K5Paras, True)
            ParamCombo71.Tag = 0
            ProgBarParas.Visible = False
        Else
            MessageBox.Show(msg("msgNoDataLoaded"))
        End If

    End Sub
    ''' <summary>
    ''' Copies each item's ProjectData into Busdata, recomputes Userdata and marks the item valid.
    ''' Items whose bus value changes are flagged.
    ''' </summary>
    Public Sub prepareDatafromFile(ByRef dataContainer As clsDeviceFCU500.clsListInfonumbers)
        Dim ii As Integer
        Dim in_l As Integer = 0
        Dim userdata%
        ' The snapshot has getanz entries. Items beyond getanz in ViewItemInfonumber find no match
        ' and are left untouched.
        Dim iList(dataContainer.getanz - 1) As clsInfoNumberContent

        With dataContainer
            For ii = 0 To iList.Length - 1
                iList(ii) = New clsInfoNumberContent
            Next
            For ii = 0 To dataContainer.getanz - 1
                iList(ii).InfoNumber = dataContainer.ViewItemInfonumber(ii).InfoNumber
                iList(ii).Content = dataContainer.ViewItemInfonumber(ii).ProjectData
            Next

            ' Each item is matched by info number. Exit For takes the first match, so with
            ' duplicate numbers every duplicate gets the first one's ProjectData.
            For ii = 0 To .ViewItemInfonumber.Length - 1
                For in_l = 0 To iList.Length - 1
                    If .ViewItemInfonumber(ii).InfoNumber = iList(in_l).InfoNumber Then
                        ' LoadProjectContent is only ever set here, never cleared. Items whose
                        ' Busdata is &H8000 are not flagged even when the value differs.
                        If Not .ViewItemInfonumber(ii).Busdata = &H8000 Then
                            If Not .ViewItemInfonumber(ii).Busdata = iList(in_l).Content Then
                                .ViewItemInfonumber(ii).LoadProjectContent = True
                            End If
                        End If
                        .ViewItemInfonumber(ii).Busdata = iList(in_l).Content
                        With .ViewItemInfonumber(ii)
                            userdata = dataContainer.ConvertDataType(.Busdata, .DataType)
                            ' userdata is an Integer. Busdata 120 with Gain 0.1 and Offset 0 gives
                            ' Userdata 12 if ConvertDataType returns 120.
                            .Userdata = userdata * .Gain + .Offset
                            .DataValid = True
                        End With
                        Exit For
                    End If
                Next
            Next

        End With

    End Sub

    ''' <summary>
    ''' Validates, reads the dialog values, writes them to folder\deviceKey.dev, then keeps them as
    ''' the project data.
    ''' </summary>
    Private Sub BtnSave_Click(sender As Object, e As EventArgs) Handles BtnSave.Click
        Dim bValid As Boolean
        bValid = validate_Paras()
        If Not bValid Then
            MessageBox.Show(msg("msgValidate"))
            Exit Sub
        End If

        If check_Paras() Then
            Dim path$
            ' Paras_from_dlg runs before the folder check, so it runs even when the save is
            ' refused.
            Paras_from_dlg()
            path = myDevice.Identification.sProjectFolder
            If My.Computer.FileSystem.DirectoryExists(path) Then
                path &= "\" & myDevice.Identification.sDeviceKey & ".dev"
                Dim i%
                ' While SaveContent runs, Busdata holds the Writedata values and ProjectData
                ' temporarily holds the old bus values. With Busdata 5 and Writedata 7, the save
                ' sees Busdata 7.
                For i = 0 To myDevice.K5Paras.ViewItemInfonumber.Length - 1
                    myDevice.K5Paras.ViewItemInfonumber(i).ProjectData = myDevice.K5Paras.ViewItemInfonumber(i).Busdata
                    myDevice.K5Paras.ViewItemInfonumber(i).Busdata = myDevice.K5Paras.ViewItemInfonumber(i).Writedata
                Next
                myDevice.SaveContent(path)
                ' Busdata must be restored first, because ProjectData holds the only copy of the
                ' old bus value. Afterwards, Busdata 5 and Writedata 7 leave Busdata 5 and
                ' ProjectData 7.
                For i = 0 To myDevice.K5Paras.ViewItemInfonumber.Length - 1
                    myDevice.K5Paras.ViewItemInfonumber(i).Busdata = myDevice.K5Paras.ViewItemInfonumber(i).ProjectData
                    myDevice.K5Paras.ViewItemInfonumber(i).ProjectData = myDevice.K5Paras.ViewItemInfonumber(i).Writedata
                Next
                SetParaContent()
                ' The flag is set after saving, as after a successful load, before the buttons are
                ' re-evaluated.
                myDevice.K5Paras.ProjectdataLoaded = True
                Disable_enable_buttons()
                MessageBox.Show(msg("msgFileSaved2Pro"))
            Else
                MessageBox.Show(msg("msgSavProFirst"))
            End If
        Else
            MessageBox.Show(msg("msgParaCont"))
        End If
    End Sub

End Class
