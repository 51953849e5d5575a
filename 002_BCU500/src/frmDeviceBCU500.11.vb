Partial Public Class frmDeviceBCU500
    Inherits System.Windows.Forms.Form

#Region "Process values"

    ''' <summary>
    ''' Shows each answered live frame and asks for the next one; without an answer for 2 s the
    ''' display is cleared and the request repeated.
    ''' </summary>
    Private Sub TimerProzesswerte_Tick(sender As Object, e As EventArgs) Handles TimerProzesswerte.Tick
        Dim Request() As Byte = {4, 1}
        ' The order of this list matters. Entries 0 to 2 are the anchors for the three bus LEDs,
        ' and entries 0 and 2 also place the two flap LEDs. Each name is the key that GetColor,
        ' GetLeftPos and GetTopPos look up.
        Dim LEDs() As String = {"K1Data.EingangStart", "K1Data.EingangVentilieren", "K1Data.EingangReset", "K1Data.EingangTC_POC",
            "K1Data.EingangSK", "K1Data.EingangLuftMin", "K1Data.EingangPurge", "K1Data.EingangGasMin", "K1Data.EingangGasMax",
            "K1Data.EingangRMKlappe", "K1Data.EingangKlemme51", "K1Data.EingangKlemme65", "K1Data.EingangKlemme66",
            "K1Data.EingangKlemme67", "K1Data.EingangKlemme68", "K1Data.Flammenbit1", "K1Data.AusgangBetrieb",
            "K1Data.AusgangStoerung", "K1Data.AusgangZuendung", "K1Data.AusgangV1", "K1Data.AusgangV2", "K1Data.AusgangV3",
            "K1Data.AusgangV4", "K1Data.AusgangGeblaese", "K1Data.AusgangReglerfreigabe", "K1Data.AusgangKlappeAuf",
            "K1Data.AusgangKlappeZu", "K1Data.AusgangKlappeZuend"}
        ' Each entry pairs by index with the same index in LEDs and is drawn beside that input.
        ' Only the first three inputs have a bus partner.
        Dim BusLEDs() As String = {"K1Data.BusStart", "K1Data.BusVentilieren", "K1Data.BusReset"}

        ' iCountTimeout counts ticks since the last request went out, and it is zeroed whenever a
        ' request is sent. Both the timeout check at the end of this method and the reset of the
        ' display depend on it. For example, with a 250 ms interval and no answer, the ninth tick
        ' gives 9 × 250 = 2250 > 2000 and the timeout path runs.
        iCountTimeout += 1
        ' DataValid is cleared just before each request below. So True here means it was set again
        ' after the last request went out.
        If myDevice.K1Data.DataValid Then
            ' The first two values of Anzeige are shown as two characters, one per value.
            RTBxAnzeige.Text = ChrW(CInt(myDevice.K1Data.Anzeige(0))) & ChrW(CInt(myDevice.K1Data.Anzeige(1)))

            ' While the form is minimized only the picture is skipped. Text fields, latches and
            ' requests still update on every valid frame.
            If Not Me.WindowState = FormWindowState.Minimized Then
                ' The LEDs are painted onto a copy of the wiring picture, as in ResetProcessvalues.
                Dim myImage As New Bitmap(PictureBox1.Width, PictureBox1.Height)
                ' The wiring picture of PictureBox1 is rendered into the new bitmap, so every tick
                ' starts from the bare picture and no LED from an earlier frame remains.
                PictureBox1.DrawToBitmap(myImage, Rectangle.Ceiling(PictureBox1.Image.GetBounds(Nothing)))
                Dim newGraphics As Graphics = Graphics.FromImage(myImage)
                For Each aName As String In LEDs
                    ' Each LED is a 16 × 16 px circle. Its brush comes from GetColor and its top
                    ' left corner from GetLeftPos and GetTopPos.
                    newGraphics.FillEllipse(GetColor(aName), GetLeftPos(aName), GetTopPos(aName), 16, 16)
                Next
                ' The bus signals sit 27 px right of their input; the flap signals below reset.
                For i As Integer = 0 To BusLEDs.Length - 1
                    ' Bus LED i sits at the same height as input i, shifted 27 px to the right.
                    ' For example, the bus start LED is drawn at GetLeftPos of EingangStart + 27.
                    newGraphics.FillEllipse(GetColor(BusLEDs(i)), GetLeftPos(LEDs(i)) + 27.0F, GetTopPos(LEDs(i)), 16.0F, 16.0F)
                Next
                ' The flap-open LED shares the bus column (start input x + 27). It sits 76.8 px
                ' below the reset input, and the flap-close LED follows 21 px lower at 97.8.
                newGraphics.FillEllipse(GetColor("K1Data.BusKlappeAUF"), GetLeftPos(LEDs(0)) + 27.0F, GetTopPos(LEDs(2)) + 76.8F, 16.0F, 16.0F)
                newGraphics.FillEllipse(GetColor("K1Data.BusKlappeZU"), GetLeftPos(LEDs(0)) + 27.0F, GetTopPos(LEDs(2)) + 97.8F, 16.0F, 16.0F)
                ' The Graphics object is released before the bitmap is handed to PictureBox2, so
                ' nothing draws into it once it is on screen.
                newGraphics.Dispose()
                ' The previous bitmap is kept so it can be disposed after the swap, which stops
                ' each tick from leaving a bitmap behind. It is not disposed when it is the same
                ' object as PictureBox1's image, because that image is still shown there.
                Dim oldImage As Image = PictureBox2.Image
                PictureBox2.Image = myImage
                If oldImage IsNot Nothing AndAlso oldImage IsNot PictureBox1.Image Then oldImage.Dispose()
            End If

            ' Slots 1 to 8 of ProcessEdit receive these raw values in this fixed order, on every
            ' valid frame.
            myDevice.ProcessEdit.SetEdit(1, myDevice.K1Data.Netzspannung)
            myDevice.ProcessEdit.SetEdit(2, myDevice.K1Data.Restlaufzeit_TC)
            myDevice.ProcessEdit.SetEdit(3, myDevice.K1Data.Restlaufzeit)
            myDevice.ProcessEdit.SetEdit(4, myDevice.K1Data.StatusCom)
            myDevice.ProcessEdit.SetEdit(5, myDevice.K1Data.Flammenstrom)
            myDevice.ProcessEdit.SetEdit(6, myDevice.K1Data.Bus_Eingang_0)
            myDevice.ProcessEdit.SetEdit(7, myDevice.K1Data.Bus_Eingang_1)
            myDevice.ProcessEdit.SetEdit(8, myDevice.K1Data.Bus_Ausgang_0)
            ' GetCbbxText also selects the matching item. The latch logic below reads
            ' cbBxBetriebsStatus and CbBxHBStep, so these assignments must run before it.
            TxtBxHBStep.Text = GetCbbxText(CbBxHBStep, myDevice.K1Data.StepHB)
            TxtBxHBModus.Text = GetCbbxText(CbBxHBModus, myDevice.K1Data.ModusHB)
            TxtBxCOMAccess.Text = GetCbbxText(CbBxCOMAccess, myDevice.K1Data.StatusCom)
            TxtBxFlammenstrom.Text = myDevice.K1Data.Flammenstrom.ToString
            ' Warning and fault codes go through their own conversion functions before they are
            ' shown.
            TxtBxWCode.Text = ECodeToerror(myDevice.K1Data.WCode)
            TxtBxFCode.Text = FCodeToerror(myDevice.K1Data.FCode)
            TxtBxGeraeteStatus.Text = GetCbbxText(CbbxGeraeteStatus, myDevice.K1Data.StatusGeraet)
            TxtBxBetriebsStatus.Text = GetCbbxText(cbBxBetriebsStatus, myDevice.K1Data.StatusBrenner)

            ' The controller release latches while the burner stays in a regulating state.
            If bRegfreigabe Then
                ' Once set, the release stays on while the status index is 11, 5 or 15, or the
                ' step index is 17, 18, 20 or 21. It also stays on while flap adjustment index 3
                ' is chosen and BtnHBBack.Tag is 1. For example, status 5 keeps an existing
                ' release but cannot start one.
                bRegfreigabe = (cbBxBetriebsStatus.SelectedIndex = 11 Or cbBxBetriebsStatus.SelectedIndex = 5 Or cbBxBetriebsStatus.SelectedIndex = 15 Or CbBxHBStep.SelectedIndex = 17 Or CbBxHBStep.SelectedIndex = 18 Or CbBxHBStep.SelectedIndex = 20 Or CbBxHBStep.SelectedIndex = 21) Or ((CbBxKlappeJust.SelectedIndex = 3) And (BtnHBBack.Tag = 1))
            Else
                ' When the release is off, only status index 11 or the flap adjustment condition
                ' switches it on.
                bRegfreigabe = (cbBxBetriebsStatus.SelectedIndex = 11) Or ((CbBxKlappeJust.SelectedIndex = 3) And (BtnHBBack.Tag = 1))
            End If
            ' The button release is not latched: it follows the status index on every frame (11,
            ' 5, 15, 17 or 18).
            bRegfreigabeButtons = cbBxBetriebsStatus.SelectedIndex = 11 Or cbBxBetriebsStatus.SelectedIndex = 5 Or cbBxBetriebsStatus.SelectedIndex = 15 Or cbBxBetriebsStatus.SelectedIndex = 17 Or cbBxBetriebsStatus.SelectedIndex = 18
            ChkBxFreigabeButtons.Checked = bRegfreigabeButtons

            ' Restlaufzeit is in tenths of a second: 123 shows "12.3".
            TxtBxRestlaufzeit.Text = CStr(myDevice.K1Data.Restlaufzeit \ 10) & "." & CStr(myDevice.K1Data.Restlaufzeit Mod 10)

            ' These fields are refilled from the parameter combo boxes' current selection. An
            ' unselected box stays unselected and yields an empty text.
            TxtBxProcessP69.Text = GetCbbxText(CbbxP69, CbbxP69.SelectedIndex)
            TxtBxProcessP70.Text = GetCbbxText(CbbxP70, CbbxP70.SelectedIndex)
            TxtBxProcessP71.Text = GetCbbxText(CbbxP71, CbbxP71.SelectedIndex)
            TxtBxProcessP72.Text = GetCbbxText(CbbxP72, CbbxP72.SelectedIndex)
            TxtBxProcessP73.Text = GetCbbxText(CbbxP73, CbbxP73.SelectedIndex)

            ' DataValid is cleared before the next request goes out, so the next tick sees only a
            ' new answer. iCountTimeout restarts from this request.
            myDevice.K1Data.DataValid = False
            myDevice.myDataInterface.DataExchangeRequest(myDevice, 1, Request)
            iCountTimeout = 0
            VisuHBStatus()

            ' HBCounter is set back to 0 once it reaches 255, before IncHBCnt runs. The Mod 8 and
            ' Mod 16 checks below use the value left after IncHBCnt.
            If HBCounter = 255 Then HBCounter = 0
            IncHBCnt()

            ' In remote control (mode 3 or 4) every 8th frame repeats the current command; in step
            ' 4 every frame carries the simulated inputs.
            If ((HBCounter Mod 8 = 0) Or (CbBxHBStep.SelectedIndex = 4)) Then
                ' Only modes 3 and 4 send anything here. In any other mode the counter still
                ' advances, but no command is repeated.
                If ((CbBxHBModus.SelectedIndex = 3) Or (CbBxHBModus.SelectedIndex = 4)) Then
                    If (CbBxHBStep.SelectedIndex = 4) Then
                        Dim Value As Byte
                        ' getSimuInputs fills Value, which is sent as the byte after command 13.
                        getSimuInputs(Value)
                        myDevice.myDataInterface.ServiceK8EnhancedRequest(myDevice, 10, &H8002, 4, 1, HBMasterAdr, HBCounter, 13, Value, 0, 0, 0, 0, 0)
                    Else
                        ' Outside step 4 the last chosen command is repeated with the current
                        ' counter. After activation this is 0 until a command is chosen.
                        myDevice.myDataInterface.ServiceK8EnhancedRequest(myDevice, 10, &H8002, 4, 1, HBMasterAdr, HBCounter, CurrentHBCmd, 0, 0, 0, 0, 0, 0)
                    End If
                End If
            End If

            ' Every 16th frame reads P40 (3810) again, which tells whether a flap is driven.
            If (HBCounter Mod 16 = 0) Then
                ' The read item is built the same way as in BtnActivateHB_Click, so both reads of
                ' P40 go through ReadInfoNumbers_ID with ID_K5_P40.
                Dim infoNumbers(0) As Types.clsInfoNumberContent
                infoNumbers(0) = New Types.clsInfoNumberContent
                infoNumbers(0).Content = &H8000
                infoNumbers(0).InfoNumber = 3810
                myDevice.myDataInterface.ReadInfoNumbers_ID(myDevice, clsDeviceBCU500.ID_K5_P40, infoNumbers)
            End If
        End If

        ' This check runs on every tick. After a valid frame iCountTimeout was just zeroed, so it
        ' can only fire once answers have stopped for more than 2000 ms of ticks.
        If iCountTimeout * TimerProzesswerte.Interval > 2000 Then
            ' After clearing the display, the same request as in the normal path is sent again.
            ' Polling therefore restarts by itself after a lost answer.
            ResetProcessvalues()
            myDevice.K1Data.DataValid = False
            myDevice.myDataInterface.DataExchangeRequest(myDevice, 1, Request)
            iCountTimeout = 0
        End If
    End Sub

    Private Sub ProcessValues_Resize(sender As Object, e As EventArgs) Handles ProcessValues.Resize
        ' The wiring picture keeps the top left corner, the manual mode group spans the tab below it.
        PictureBox2.Location = New Point(3, 3)
        GrpBxHB.Location = New Point(3, PictureBox2.Bottom + 3)
        ' The width is held at 100 or more, so a very narrow tab cannot give the group a zero or
        ' negative width.
        GrpBxHB.Width = Math.Max(ProcessValues.ClientSize.Width - 6, 100)
    End Sub

    ''' <summary>
    ''' The counter is advanced before the request to enter the mode. The activation command 2 is
    ''' then sent with the new counter value.
    ''' </summary>
    Private Sub BtnActivateHB_Click(sender As Object, e As EventArgs) Handles BtnActivateHB.Click
        IncHBCnt()
        myDevice.myDataInterface.RequestMode(myDevice, 5, 0, &HAA55)
        myDevice.myDataInterface.ServiceK8EnhancedRequest(myDevice, 10, &H8002, 4, 1, HBMasterAdr, HBCounter, 2, 0, 0, 0, 0, 0, 0)
        ' With CurrentHBCmd at 0, the periodic repeat in the timer sends command 0 until the user
        ' picks a command.
        CurrentHBCmd = 0
        GrpBxHBModeSoll.Enabled = True
        RBtnAnlaufAnsteuern.Checked = True

        ' P40 is read once on activation. The timer reads it again every 16th frame.
        Dim iArray_HB(0) As Types.clsInfoNumberContent
        iArray_HB(0) = New Types.clsInfoNumberContent()
        iArray_HB(0).Content = &H8000
        iArray_HB(0).InfoNumber = 3810
        myDevice.myDataInterface.ReadInfoNumbers_ID(myDevice, clsDeviceBCU500.ID_K5_P40, iArray_HB)
    End Sub

    ''' <summary>
    ''' Each of the two commands (3, then 1) gets its own fresh counter value. Only after both are
    ''' sent is the mode request set back to 0.
    ''' </summary>
    Private Sub BtnDeactivateHB_Click(sender As Object, e As EventArgs) Handles BtnDeactivateHB.Click
        IncHBCnt()
        myDevice.myDataInterface.ServiceK8EnhancedRequest(myDevice, 10, &H8002, 4, 1, HBMasterAdr, HBCounter, 3, 0, 0, 0, 0, 0, 0)
        IncHBCnt()
        myDevice.myDataInterface.ServiceK8EnhancedRequest(myDevice, 10, &H8002, 4, 1, HBMasterAdr, HBCounter, 1, 0, 0, 0, 0, 0, 0)
        CurrentHBCmd = 0
        myDevice.myDataInterface.RequestMode(myDevice, 0, 0, 0)

        GrpBxHBModeSoll.Enabled = False
        ' Clearing the tags also removes the BtnHBBack condition from the controller release latch
        ' in the timer. Unchecking the boxes means the next activation starts with no command
        ' selected.
        BtnHBBack.Tag = 0
        BtnHBDown.Tag = 0
        BtnHBUp.Tag = 0
        ChckBxStartHB.Checked = False
        ChckBxVentilationHB.Checked = False
        ChckBxResetHB.Checked = False
        ChckBxBusOpenHB.Checked = False
        ChckBxBusCloseHB.Checked = False
    End Sub

    ''' <summary>
    ''' A value past the last item clears the selection. For example, with 3 items, a value of 5
    ''' gives -1. The index is only assigned when it differs from the current one, so an unchanged
    ''' value raises no SelectedIndexChanged.
    ''' </summary>
    Private Sub SetIndex(ByRef cbbx As ComboBox, ByVal value As UInt16)
        If value > cbbx.Items.Count - 1 Then
            cbbx.SelectedIndex = -1
        ElseIf Not cbbx.SelectedIndex = value Then
            cbbx.SelectedIndex = CInt(value)
        End If
    End Sub

    ''' <summary>
    ''' Selects the item as a side effect. A negative value gives "", a value past the last item its
    ''' number.
    ''' </summary>
    Private Function GetCbbxText(ByRef cbbx As ComboBox, ByVal value As Int16) As String
        ' For example, with 4 items: -1 returns "", 6 returns "6", and 2 selects item 2 and
        ' returns its text. In every case the box's selection is changed.
        If value < 0 Then
            cbbx.SelectedIndex = -1
            Return ""
        ElseIf value > cbbx.Items.Count - 1 Then
            cbbx.SelectedIndex = -1
            Return value.ToString
        End If
        cbbx.SelectedIndex = value
        Return cbbx.SelectedItem.ToString
    End Function

#End Region

#Region "Parameters"

    ''' <summary>
    ''' Puts every valid item of the list into its control, the inverse of Paras_from_dlg. With
    ''' withDynamic the dependent controls are rechecked once the last item has arrived.
    ''' </summary>
    Private Sub ShowParas(ByVal myList As clsDeviceBCU500.clsListInfonumbers, Optional ByVal withDynamic As Boolean = False)
        ' iInfoCnt counts the valid items and drives the progress bar after the loop.
        Dim iInfoCnt As Integer
        Dim val_act As Integer
        Try
            For i As Integer = 0 To myList.ViewItemInfonumber.Length - 1
                With myList.ViewItemInfonumber(i)
                    ' Items not yet valid are skipped. Repeated calls during a read therefore fill
                    ' the controls step by step as items arrive.
                    If Not .DataValid Then Continue For
                    ' inf collects each info number shown, once.
                    If Not inf.Contains(.InfoNumber) Then inf.Add(.InfoNumber)
                    iInfoCnt += 1
                    ' Negative values are held at 0 for the index lookups. The text boxes still
                    ' show the raw Userdata.
                    val_act = Math.Max(CInt(.Userdata), 0)
                    Select Case .InfoNumber
                        Case 4249
                            SetIndex(cbbxP78, val_act)
                            ' The VeriFlame list is set after the standard list and takes the
                            ' entry with the same "(value)" prefix.
                            SelectLike(cbbxP78_VeriFlame, cbbxP78)
                        Case 3122 : SetIndex(CbbxP79, val_act)
                        Case 4246 : SetIndex(CbbxP04, val_act)
                        Case 3110 : TxtBxP01.Text = .Userdata.ToString
                        Case 3116 : SetIndex(CbbxP07, val_act)
                        Case 3118
                            TxtBxP09.Text = .Userdata.ToString
                            ' P09 is mapped through clc_index_P09 and held to the last item of the
                            ' list.
                            cbbxP09.SelectedIndex = Math.Min(clc_index_P09(val_act), cbbxP09.Items.Count - 1)
                        Case 519 : TxtBxP93.Text = .Userdata.ToString
                        Case 3128
                            TxtBxP94.Text = .Userdata.ToString
                            ' The list entry is found by exact text match with the value. A value
                            ' that is not listed leaves the list unselected (-1).
                            CbbxP94.SelectedIndex = CbbxP94.FindStringExact(TxtBxP94.Text)
                        Case 3129 : TxtBxP95.Text = .Userdata.ToString
                        Case 3130
                            TxtBxP96.Text = .Userdata.ToString
                            cbbxP96.SelectedIndex = cbbxP96.FindStringExact(TxtBxP96.Text)
                        Case 3131 : TxtBxP97.Text = .Userdata.ToString
                        Case 3157 : SetIndex(CbBxP10, val_act)
                        Case 3798 : SetIndex(CbbxP12, val_act)
                        Case 3799 : SetIndex(CbbxP13, val_act)
                        Case 3800 : SetIndex(CbbxP15, val_act)
                        Case 3802 : SetIndex(CbbxP19, val_act)
                        Case 3143 : TxtBxP30.Text = .Userdata.ToString
                        Case 3806 : SetIndex(CbbxP32, val_act)
                        Case 4247 : SetIndex(CbbxP33, val_act)
                        Case 3807 : TxtBxP34.Text = .Userdata.ToString
                        Case 3808 : SetIndex(CbbxP35, val_act)
                        Case 518 : TxtBxP37.Text = .Userdata.ToString
                        Case 3809 : SetIndex(CbbxP38, val_act)
                        Case 3810 : SetIndex(CbbxP40, val_act)
                        Case 3811 : SetIndex(CbbxP41, val_act)
                        Case 3812 : TxtBxP42.Text = .Userdata.ToString
                        Case 3142 : SetIndex(CbbxP43, val_act)
                        Case 3813 : TxtBxP44.Text = .Userdata.ToString
                        Case 3816
                            SetIndex(CbbxP51, val_act)
                            SelectLike(CbbxP51_veriflame, CbbxP51)
                        Case 4248 : SetIndex(CbbxP52, val_act)
                        Case 3820 : TxtBxP56.Text = .Userdata.ToString
                        Case 3822 : TxtBxP59.Text = .Userdata.ToString
                        Case 3126 : TxtBxP61.Text = .Userdata.ToString
                        Case 3127 : TxtBxP62.Text = .Userdata.ToString
                        Case 3823 : TxtBxP63.Text = .Userdata.ToString
                        Case 3140 : SetIndex(CbbxP67, val_act)
                        Case 2660
                            ' The terminal parameters P69 to P73 are not used directly as indexes.
                            ' They are mapped through clc_index_ParaKlemmeXy.
                            CbbxP69.SelectedIndex = clc_index_ParaKlemmeXy(val_act)
                            SelectLike(CbBxP69_veriflame, CbbxP69)
                        Case 2661 : CbbxP70.SelectedIndex = clc_index_ParaKlemmeXy(val_act)
                        Case 2662 : CbbxP71.SelectedIndex = clc_index_ParaKlemmeXy(val_act)
                        Case 2663 : CbbxP72.SelectedIndex = clc_index_ParaKlemmeXy(val_act)
                        Case 2664 : CbbxP73.SelectedIndex = clc_index_ParaKlemmeXy(val_act)
                        Case 3825 : SetIndex(CbbxP75, val_act)
                        Case 4250 : SetIndex(CbbxP80, val_act)
                        Case Else
                            ' TimerK5 is stopped before the message box, since WinForms timer
                            ' ticks keep firing while a message box is open.
                            TimerK5.Enabled = False
                            MessageBox.Show("Unbehandelte Infonummer(ShowParas): " & .InfoNumber.ToString)
                    End Select
                End With
            Next

            ' For example, with Maximum 42: 41 valid items show 41, and 42 valid items hide the
            ' bar and set it back to 0.
            ProgBarParas.Visible = iInfoCnt < ProgBarParas.Maximum
            ProgBarParas.Value = If(iInfoCnt < ProgBarParas.Maximum, iInfoCnt, 0)

            ' A valid last item is taken as the sign that the whole list has arrived. The handlers
            ' then run in this order; P40_Changed itself calls P75_Changed and Klemmen_Changed,
            ' which run again afterwards.
            If withDynamic AndAlso myList.ViewItemInfonumber(myList.ViewItemInfonumber.Length - 1).DataValid Then
                P04_Changed(Me, EventArgs.Empty)
                P07_Changed(Me, EventArgs.Empty)
                P40_Changed(Me, EventArgs.Empty)
                P51_Changed(Me, EventArgs.Empty)
                P75_Changed(Me, EventArgs.Empty)
                Klemmen_Changed(Me, EventArgs.Empty)
            End If
        Catch ex As Exception
            MessageBox.Show("Error in Showparas " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Selects in aCbbx the entry whose "(value)" prefix is the one selected in aSource.
    ''' </summary>
    Private Sub SelectLike(ByRef aCbbx As ComboBox, ByVal aSource As ComboBox)
        ' An unselected source clears the target.
        If aSource.SelectedIndex < 0 Then aCbbx.SelectedIndex = -1 : Exit Sub
        ' The text before the first space of the source is used as a prefix. FindString matches it
        ' case-insensitively, and -1 results when no entry fits. For example, "(2) UVS" searches
        ' for "(2)".
        aCbbx.SelectedIndex = aCbbx.FindString(Split(aSource.Text, " ", 2)(0))
    End Sub

    Private Sub VeriFlame_Changed(sender As Object, e As EventArgs) Handles cbbxP78_VeriFlame.SelectedIndexChanged, CbBxP69_veriflame.SelectedIndexChanged, CbbxP51_veriflame.SelectedIndexChanged
        ' The VeriFlame lists offer a part of the standard lists, which hold the value written.
        If Not HWParasStr.Contains("Z9") Then Exit Sub
        If sender Is cbbxP78_VeriFlame Then SelectLike(cbbxP78, cbbxP78_VeriFlame)
        If sender Is CbBxP69_veriflame Then SelectLike(CbbxP69, CbBxP69_veriflame)
        If sender Is CbbxP51_veriflame Then SelectLike(CbbxP51, CbbxP51_veriflame)
    End Sub

    ''' <summary>
    ''' With VeriFlame only its own lists are offered in place of the standard ones.
    ''' </summary>
    Private Sub DisableVeriFlameParas()
        cbbxP78.Visible = False
        CbbxP69.Visible = False
        CbbxP51.Visible = False
        cbbxP78_VeriFlame.Visible = True
        CbBxP69_veriflame.Visible = True
        CbbxP51_veriflame.Visible = True
    End Sub

    ''' <summary>
    ''' The defaults of a VeriFlame unit: the standard set, with burner 1 and 2 for a modulating unit
    ''' and the maximum capacity feedback on terminal 51 for one with purge.
    ''' </summary>
    Private Sub SetVeriFlameDefaultParas()
        ' While set_default_Paras runs, HWParasStr holds Z_ in place of Z9. The Finally block puts
        ' Z9 back even if set_default_Paras throws.
        HWParasStr = HWParasStr.Replace("Z9", "Z_")
        Try
            set_default_Paras()
        Finally
            HWParasStr = HWParasStr.Replace("Z_", "Z9")
        End Try
        ' Z9 is back at this point, so each assignment raises VeriFlame_Changed. That handler
        ' copies the choice into the standard list that is written. For example, a modulating unit
        ' gets entry 1 in both P78 lists.
        cbbxP78_VeriFlame.SelectedIndex = If(VeriFlameModulating(), 1, 0)
        CbBxP69_veriflame.SelectedIndex = If(VeriFlameWithPurge(), 1, 0)
        CbbxP51_veriflame.SelectedIndex = 0
    End Sub

    Private Sub BtnSetDefaultParas_Click(sender As Object, e As EventArgs) Handles BtnSetDefaultParas.Click
        ' The defaults are set first, and SetParaContent runs after them.
        set_default_Paras()
        SetParaContent()
    End Sub

    ''' <summary>
    ''' Consistency of the parameter set: no placeholder entry, and no terminal function that needs
    ''' a monitoring function switched off or a capacity control that is not there. The first
    ''' breach is shown and False returned.
    ''' </summary>
    Private Function check_paras() As Boolean
        ' The placeholder check runs first, for all seven boxes. A "--" therefore wins over any
        ' terminal breach. Its page is found from the control's parents.
        For Each aCbbx As ComboBox In {CbbxP32, CbbxP33, CbbxP38, CbbxP40, CbbxP43, CbbxP69, CbbxP70}
            If aCbbx.Text = "--" Then
                ColorInvalidCbbx(aCbbx, TCParameter.TabPages.IndexOf(PageOf(aCbbx)))
                Return False
            End If
        Next
        ' Terminal breaches are always reported on the common page, whichever page is shown.
        For Each aCbbx As ComboBox In {CbbxP69, CbbxP70, CbbxP71, CbbxP72, CbbxP73}
            If Not KlemmeOK(aCbbx) Then
                ColorInvalidCbbx(aCbbx, TCParameter.TabPages.IndexOf(TbPgCommon))
                Return False
            End If
        Next
        Return True
    End Function

    ''' <summary>
    ''' The loop climbs the parents until it reaches a TabPage. A control with no TabPage above it
    ''' returns Nothing, and then IndexOf gives -1.
    ''' </summary>
    Private Function PageOf(ByVal aControl As Control) As TabPage
        Do Until aControl Is Nothing OrElse TypeOf aControl Is TabPage
            aControl = aControl.Parent
        Loop
        Return aControl
    End Function

    ''' <summary>
    ''' A terminal ANDed with a monitoring function (8 emergency stop P10, 9 air min. P15, 10 air
    ''' flow P35, 11 gas max. P12, 12 gas min. P13) needs that function on; 13 (maximum capacity
    ''' feedback) needs IC 40 or RBW in P40.
    ''' </summary>
    Private Function KlemmeOK(ByVal aCbbx As ComboBox) As Boolean
        ' The selected index is first mapped back to the terminal function value. Any function
        ' other than 8 to 13 is always accepted.
        Select Case CInt(get_value_ParaKlemmeXy_byIndex(aCbbx.SelectedIndex))
            Case 8 : Return CbBxP10.SelectedIndex <> 0
            Case 9 : Return CbbxP15.SelectedIndex <> 0
            Case 10 : Return CbbxP35.SelectedIndex <> 0
            Case 11 : Return CbbxP12.SelectedIndex <> 0
            Case 12 : Return CbbxP13.SelectedIndex <> 0
            ' For 13, P40 must be index 2 or 3.
            Case 13 : Return CbbxP40.SelectedIndex = 2 Or CbbxP40.SelectedIndex = 3
        End Select
        Return True
    End Function

    Private Sub Klemmen_Changed(sender As Object, e As EventArgs) Handles CbBxP10.SelectedIndexChanged, CbbxP12.SelectedIndexChanged, CbbxP13.SelectedIndexChanged, CbbxP15.SelectedIndexChanged, CbbxP32.SelectedIndexChanged, CbbxP35.SelectedIndexChanged, CbbxP38.SelectedIndexChanged, CbbxP69.SelectedIndexChanged, CbbxP70.SelectedIndexChanged, CbbxP71.SelectedIndexChanged, CbbxP72.SelectedIndexChanged, CbbxP73.SelectedIndexChanged
        ' A terminal whose function is not available is shown red until it is changed.
        For Each aCbbx As ComboBox In {CbbxP69, CbbxP70, CbbxP71, CbbxP72, CbbxP73}
            ' All five terminals are rechecked whenever any of the monitoring or terminal lists
            ' changes, because each terminal depends on those other parameters.
            aCbbx.ForeColor = If(KlemmeOK(aCbbx), Color.Black, Color.Red)
        Next
    End Sub

    ''' <summary>
    ''' Each control given is switched the same way. Labels are passed along so they grey out with
    ''' their field.
    ''' </summary>
    Private Sub EnablePara(ByVal bEnabled As Boolean, ParamArray Ctrls() As Control)
        For Each c As Control In Ctrls
            c.Enabled = bEnabled
        Next
    End Sub

    Private Sub P04_Changed(sender As Object, e As EventArgs) Handles CbbxP04.SelectedIndexChanged
        ' The switch-off threshold in µA applies to ionisation and UVS, not to UVD.
        EnablePara(CbbxP04.SelectedIndex <> 2, TxtBxP01, LblP01, Lbl01)
        ' A disabled P01 is set to 5, so the value written stays fixed while it does not apply.
        If Not TxtBxP01.Enabled Then TxtBxP01.Text = "5"
    End Sub

    Private Sub P07_Changed(sender As Object, e As EventArgs) Handles CbbxP07.SelectedIndexChanged, CbBxHWPara2.SelectedIndexChanged
        ' Above the EU norm (HW parameter 2) only one start attempt is allowed.
        EnablePara(CbBxHWPara2.SelectedIndex <= 1, CbbxP07, LblP07, Lbl07)
        ' When the box is disabled it is forced to index 0, so a value chosen earlier is not
        ' written.
        If Not CbbxP07.Enabled AndAlso CbbxP07.SelectedIndex > 0 Then CbbxP07.SelectedIndex = 0
    End Sub

    Private Sub P40_Changed(sender As Object, e As EventArgs) Handles CbbxP40.SelectedIndexChanged, CbbxP41.SelectedIndexChanged, CbbxP43.SelectedIndexChanged
        ' Running time selection and time belong to the RBW (3); low-fire run-on and the release
        ' delay need a capacity control.
        EnablePara(CbbxP40.SelectedIndex = 3, CbbxP41, LblP41, Lbl41)
        ' Setting CbbxP41 or CbbxP43 here raises P40_Changed again. On that second pass the boxes
        ' are already at 0 and nothing more changes.
        If Not CbbxP41.Enabled AndAlso CbbxP41.SelectedIndex > 0 Then CbbxP41.SelectedIndex = 0
        ' P42 needs RBW and a running time selection above 0. Otherwise it is disabled and set to
        ' 30.
        EnablePara(CbbxP40.SelectedIndex = 3 And CbbxP41.SelectedIndex > 0, TxtBxP42, LblP42, Lbl42)
        If Not TxtBxP42.Enabled Then TxtBxP42.Text = "30"
        EnablePara(CbbxP40.SelectedIndex > 0, CbbxP43, LblP43, Lbl43, TxtBxP44, LblP44, Lbl44)
        If Not CbbxP43.Enabled AndAlso CbbxP43.SelectedIndex > 0 Then CbbxP43.SelectedIndex = 0
        If Not TxtBxP44.Enabled Then TxtBxP44.Text = "0"
        ' RBW without running time selection reports its maximum capacity on terminal 51.
        If CbbxP40.SelectedIndex = 3 And CbbxP41.SelectedIndex = 0 Then CbbxP69.SelectedIndex = clc_index_ParaKlemmeXy(13%)
        ' P75 and the terminal colours depend on P40, so both are rechecked after every change
        ' here.
        P75_Changed(sender, e)
        Klemmen_Changed(sender, e)
    End Sub

    Private Sub P51_Changed(sender As Object, e As EventArgs) Handles CbbxP51.SelectedIndexChanged
        ' Measuring and opening times and the relief valve belong to the tightness control (1 to 3).
        Dim bVPS As Boolean = CbbxP51.SelectedIndex > 0 And CbbxP51.SelectedIndex < 4
        EnablePara(bVPS, TxtBxP56, LblP56, Lbl56, TxtBxP59, LblP59, Lbl59, CbbxP52, LblP52, Lbl52)
        If Not bVPS Then
            TxtBxP56.Text = "3600"
            TxtBxP59.Text = "2"
            If CbbxP52.SelectedIndex > 0 Then CbbxP52.SelectedIndex = 0
        End If
    End Sub

    Private Sub P75_Changed(sender As Object, e As EventArgs) Handles CbbxP75.SelectedIndexChanged, CbbxP80.SelectedIndexChanged
        ' The capacity control over the bus needs the fieldbus and IC 20 or RBW.
        EnablePara(((CbbxP40.SelectedIndex = 1) Or (CbbxP40.SelectedIndex = 3)) And (CbbxP80.SelectedIndex > 0), CbbxP75, LblP75)
        If Not CbbxP75.Enabled AndAlso CbbxP75.SelectedIndex > 0 Then CbbxP75.SelectedIndex = 0
    End Sub

    Private Sub BtnParasWrite_Click(sender As Object, e As EventArgs) Handles BtnParasWrite.Click
        ' DataRW(0) marks a parameter transfer in progress, so a second click does nothing until
        ' TimerK5 ends it.
        If DataRW(0) Then Exit Sub
        If Not validate_Paras() Then MessageBox.Show(msg("msgValidate")) : Exit Sub
        If Not check_paras() Then MessageBox.Show(msg("msgParaCont")) : Exit Sub
        ' Paras_from_dlg must fill Writedata before ParasChanged compares it with Busdata.
        Paras_from_dlg()
        If Not ParasChanged(myDevice.K5Paras) Then MessageBox.Show(msg("msgNoDataChanged")) : Exit Sub

        Dim PasswordDlg As New frmPasswordDlg
        PasswordDlg.ShowDialog()
        ' Nothing is written unless the password dialog reports a match. The PIN given there goes
        ' to the device with the write.
        If PasswordDlg.Match > 0 Then
            myDevice.DevicePin = CUShort(PasswordDlg.Password)
            DataRW(0) = True
            TimerK5.Enabled = True
            myDevice.StartWriteParas()
        End If
        PasswordDlg.Dispose()
    End Sub

    ''' <summary>
    ''' True when a value to write differs from the device's or comes from the project file; such
    ''' items are marked not valid, so that the write waits for their confirmation.
    ''' </summary>
    Private Function ParasChanged(ByRef aList As clsDeviceBCU500.clsListInfonumbers) As Boolean
        Dim bRet As Boolean = False
        ' Every item is checked, with no early exit, so each changed item is marked and not only
        ' the first.
        For Each item As clsViewItemInfonumber In aList.ViewItemInfonumber
            If item.Busdata <> item.Writedata Or item.LoadProjectContent Then
                item.DataValid = False
                bRet = True
            End If
        Next
        Return bRet
    End Function

    Private Sub TCParameter_SelectedIndexChanged(sender As Object, e As EventArgs) Handles TCParameter.SelectedIndexChanged
        ' Every page before the extras page shares one read, done on the first visit. The extras
        ' page reads the customer name once.
        If TCParameter.SelectedIndex < TCParameter.TabPages.IndexOf(TbPgExtras) Then
            If Not aDataRead(0) Then
                BtnParasRead_Click(Me, e)
                aDataRead(0) = True
            End If
        End If
        If TCParameter.SelectedTab Is TbPgExtras Then
            ' aDataRead(2) is also set by BtnReadHWParas_Click. A HW read done earlier therefore
            ' also stops this read from running.
            If Not aDataRead(2) Then
                BtnReadKdName_Click(Me, e)
                aDataRead(2) = True
            End If
        End If
        ' The file and tool buttons belong to the parameter pages only.
        Dim b As Boolean = False
        If Not IsNothing(TCParameter.SelectedTab) Then
            ' The file and tool groups are hidden on the extras and bus module pages, and whenever
            ' no page is selected.
            b = TCParameter.SelectedTab IsNot TbPgExtras And TCParameter.SelectedTab IsNot TbPgBusmodul
        End If
        GrpBxParasDev.Visible = b
        GrpBxParaTool.Visible = b
        GrpBxParasFile.Visible = b
    End Sub

    Private Sub BtnLoadBCS3_Click(sender As Object, e As EventArgs) Handles BtnLoadBCS3.Click
        Dim ofd As New OpenFileDialog
        ' Only one .epk file can be chosen. Cancelling leaves the parameters untouched.
        ofd.Filter = "PrideTo3x-Files|*.epk"
        ofd.Multiselect = False
        If ofd.ShowDialog() <> DialogResult.OK Then Exit Sub
        LoadBCS3(ofd.FileName)
    End Sub

    ''' <summary>
    ''' Takes the parameters of a PrideTo3x project file: a first line naming the device and
    ''' one line "Pnn = value ..." per parameter. A parameter the file does not hold keeps its value.
    ''' </summary>
    Private Sub LoadBCS3(ByVal FileName As String)
        Dim strList As New List(Of String)(IO.File.ReadAllLines(FileName))
        ' An empty file, or one whose first line lacks "BCU 5", is refused before anything is
        ' cleared.
        If strList.Count = 0 OrElse Not strList(0).Contains("BCU 5") Then
            MessageBox.Show("Different device!")
            Exit Sub
        End If
        ' The parameter number of each info number, as Paras_from_dlg reads it from its control.
        Dim ParaNr As New Dictionary(Of UShort, String) From {
            {3110, "P01"}, {4246, "P04"}, {3116, "P07"}, {3118, "P09"}, {3157, "P10"}, {3798, "P12"}, {3799, "P13"},
            {3800, "P15"}, {3802, "P19"}, {3143, "P30"}, {3806, "P32"}, {4247, "P33"}, {3807, "P34"}, {3808, "P35"},
            {518, "P37"}, {3809, "P38"}, {3810, "P40"}, {3811, "P41"}, {3812, "P42"}, {3142, "P43"}, {3813, "P44"},
            {3816, "P51"}, {4248, "P52"}, {3820, "P56"}, {3822, "P59"}, {3126, "P61"}, {3127, "P62"}, {3823, "P63"},
            {3140, "P67"}, {2660, "P69"}, {2661, "P70"}, {2662, "P71"}, {2663, "P72"}, {2664, "P73"}, {3825, "P75"},
            {4249, "P78"}, {3122, "P79"}, {4250, "P80"}, {519, "P93"}, {3128, "P94"}, {3129, "P95"}, {3130, "P96"}, {3131, "P97"}}
        ClearParameter()
        ' Items with no parameter number in the map are skipped.
        For Each item As clsViewItemInfonumber In myDevice.K5Paras.ViewItemInfonumber
            If Not ParaNr.ContainsKey(item.InfoNumber) Then Continue For
            For Each aLine As String In strList
                ' A line must start with the number followed by a space or "=". This way "P01"
                ' does not also match a line for "P010".
                If aLine.StartsWith(ParaNr(item.InfoNumber) & " ") Or aLine.StartsWith(ParaNr(item.InfoNumber) & "=") Then
                    ' The value is the text after the first "=", then its first word with any
                    ' brackets removed. For example, "P04 = (1) UVS" gives "(1)", then 1. Val
                    ' gives 0 for text that is not a number.
                    Dim Result As String = Split(aLine, "=", 2)(1).Trim
                    Result = Split(Result, " ", 2)(0).Trim("("c, ")"c)
                    item.Userdata = Val(Result)
                    item.DataValid = True
                    Exit For
                End If
            Next
        Next
        ' The list is shown with the dynamic rechecks, which only run if the last item was found
        ' in the file.
        ProgBarParas.Maximum = myDevice.K5Paras.ViewItemInfonumber.Length - 1
        ShowParas(myDevice.K5Paras, True)
    End Sub

#End Region

#Region "HW parameters"

    Private Sub ClearHWParameter()
        LblHWParasStr.Text = ""
        TxtBxHWPara1.Text = ""
        CbBxHWPara2.SelectedIndex = -1
        CbBxHWPara3.SelectedIndex = -1
        CbBxHWPara4.SelectedIndex = -1
        CbBxHWPara5.SelectedIndex = -1
        CbBxHWPara6.SelectedIndex = -1
        ChkBxHWPara7.Checked = False
    End Sub

    Private Sub BtnReadHWParas_Click(sender As Object, e As EventArgs) Handles BtnReadHWParas.Click
        If DataRW(7) Then Exit Sub
        ClearHWParameter()
        ' The busy flag, timer and progress bar are set only when the device accepted the start of
        ' the read.
        If myDevice.StartReadHWParas() Then
            aDataRead(2) = True
            DataRW(7) = True
            TimerK5.Enabled = True
            ProgBarParas.Visible = True
            ProgBarParas.Value = 0
            ProgBarParas.Maximum = myDevice.K5HWParas.ViewItemInfonumber.Length - 1
        End If
    End Sub

    Private Sub HWParas_from_dlg()
        ' Each HW item takes its value from its control. An index of -1 from an unselected box is
        ' passed on as it is.
        For Each item As clsViewItemInfonumber In myDevice.K5HWParas.ViewItemInfonumber
            Select Case item.InfoNumber
                Case 3167 : myDevice.K5HWParas.ConvertToWritedata(item.InfoNumber, Val(TxtBxHWPara1.Text))
                Case 3176 : myDevice.K5HWParas.ConvertToWritedata(item.InfoNumber, CbBxHWPara2.SelectedIndex)
                Case 3826 : myDevice.K5HWParas.ConvertToWritedata(item.InfoNumber, CbBxHWPara3.SelectedIndex)
                Case 3827 : myDevice.K5HWParas.ConvertToWritedata(item.InfoNumber, CbBxHWPara4.SelectedIndex)
                Case 3828 : myDevice.K5HWParas.ConvertToWritedata(item.InfoNumber, CbBxHWPara5.SelectedIndex)
                Case 4265 : myDevice.K5HWParas.ConvertToWritedata(item.InfoNumber, CbBxHWPara6.SelectedIndex)
                Case 3166 : myDevice.K5HWParas.ConvertToWritedata(item.InfoNumber, If(ChkBxHWPara7.Checked, 1, 0))
                Case Else
                    MessageBox.Show("Unbehandelte Infonummer(HWParas_from_dlg): " & item.InfoNumber.ToString)
            End Select
        Next
    End Sub

    Private Sub BtnWriteHWParas_Click(sender As Object, e As EventArgs) Handles BtnWriteHWParas.Click
        ' Unlike the parameter write, no password is asked here. ParasChanged marks the changed
        ' items not valid, and the write waits for their confirmation.
        If DataRW(7) Then Exit Sub
        HWParas_from_dlg()
        If Not ParasChanged(myDevice.K5HWParas) Then MessageBox.Show(msg("msgNoDataChanged")) : Exit Sub
        DataRW(7) = True
        TimerK5.Enabled = True
        myDevice.StartWriteHWParas()
    End Sub

    ''' <summary>
    ''' A new device offline is configured by hand: only the HW page stays until the configuration
    ''' is chosen.
    ''' </summary>
    Private Sub frmDeviceBCU500_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' IdentNr 0 with SerialNr 1 while offline marks a device being set up by hand.
        If myDevice.Identification.IdentNr = 0UL And myDevice.Identification.SerialNr = 1UL And Not myDevice.Identification.BeOnline Then
            EnablePara(True, CbBxHWPara2, CbBxHWPara3, CbBxHWPara4, CbBxHWPara5, CbBxHWPara6, ChkBxHWPara7, CbBxFW, LblFw, BtnHWConfig)
            CbBxFW.Visible = True
            LblFw.Visible = True
            BtnHWConfig.Visible = True
            If Not myDevice.K5HWParas.ProjectdataLoaded Then
                ' Without project data only the Parameters tab with its extras page is left. Until
                ' BtnHWConfig_Click adds them back, no other page can be opened.
                TC.TabPages.Clear()
                TC.TabPages.Add(Parameters)
                TCParameter.TabPages.Clear()
                TCParameter.TabPages.Add(TbPgExtras)
                ClearHWParameter()
                TxtBxHWPara1.Text = myDevice.Identification.HWVariante
                ' The last firmware entry is the default.
                CbBxFW.SelectedIndex = CbBxFW.Items.Count - 1
            End If
        End If
    End Sub

    Private Sub BtnHWConfig_Click(sender As Object, e As EventArgs) Handles BtnHWConfig.Click
        ' The first unselected box in the HW group gets the focus and stops the configuration, so
        ' every HW value is chosen before anything is stored.
        If CbBxFW.SelectedIndex < 0 Then CbBxFW.SelectedIndex = CbBxFW.Items.Count - 1
        For Each controlX As Control In GrpBxHWParas.Controls
            If TypeOf controlX Is ComboBox AndAlso CType(controlX, ComboBox).SelectedIndex = -1 Then
                controlX.Focus()
                Exit Sub
            End If
        Next
        HWParas_from_dlg()
        For Each item As clsViewItemInfonumber In myDevice.K5HWParas.ViewItemInfonumber
            ' The entered values become the project data of each HW item before ConvertLoadedData
            ' uses them.
            item.ProjectData = item.Writedata
        Next
        myDevice.ConvertLoadedData(myDevice.K5HWParas)

        ' The pages are put back at fixed positions in this order. Each position assumes the pages
        ' before it are already present.
        If TC.TabPages.IndexOf(ProcessValues) < 0 Then TC.TabPages.Insert(0, ProcessValues)
        If TC.TabPages.IndexOf(Statistics) < 0 Then TC.TabPages.Insert(2, Statistics)
        If TCParameter.TabPages.IndexOf(TbPgBrenner) < 0 Then TCParameter.TabPages.Insert(0, TbPgBrenner)
        If TCParameter.TabPages.IndexOf(TbPgLimits) < 0 Then TCParameter.TabPages.Insert(1, TbPgLimits)
        If TCParameter.TabPages.IndexOf(TbPgAir) < 0 Then TCParameter.TabPages.Insert(2, TbPgAir)
        If TCParameter.TabPages.IndexOf(TbPgTC) < 0 Then TCParameter.TabPages.Insert(3, TbPgTC)
        If TCParameter.TabPages.IndexOf(TbPgCommon) < 0 Then TCParameter.TabPages.Insert(4, TbPgCommon)

        ShowHWParas()
        ProgBarParas.Visible = False
        ProgBarParas.Value = 0

        Dim ProjectFolder As String = myDevice.Identification.sProjectFolder
        ' The content is saved to the project folder under the device key with the .devt
        ' extension. Without the folder nothing is saved, and a message asks to save the project
        ' first.
        If My.Computer.FileSystem.DirectoryExists(ProjectFolder) Then
            myDevice.SaveContent(ProjectFolder & "\" & myDevice.Identification.sDeviceKey & ".devt")
            myDevice.K5Paras.ProjectdataLoaded = True
            Disable_enable_buttons()
            MessageBox.Show(msg("msgFileSaved2Pro"))
        Else
            MessageBox.Show(msg("msgSavProFirst"))
        End If
    End Sub

    ''' <summary>
    ''' Shows only the pages the HW configuration in the title has: the TC page with C1, the air
    ''' page with F1 or F2.
    ''' </summary>
    Private Sub DynamicTabs()
        ' The debug and bus module pages are always removed here.
        If TC.TabPages.IndexOf(Debug) > -1 Then TC.TabPages.Remove(Debug)
        If TCParameter.TabPages.IndexOf(TbPgBusmodul) > -1 Then TCParameter.TabPages.Remove(TbPgBusmodul)
        ' The HW keys are read from the part of the title after the first "(". A title without "("
        ' changes nothing more.
        Dim Keys() As String = Split(Me.Text, "(", 2)
        If Keys.Length < 2 Then Exit Sub
        If Keys(1).IndexOf("C0") > 0 Then TCParameter.TabPages.Remove(TbPgTC)
        ' Math.Min keeps the insert position within the current page count. For example, with two
        ' pages left, the TC page goes to position 2.
        If Keys(1).IndexOf("C1") > 0 And TCParameter.TabPages.IndexOf(TbPgTC) < 0 Then TCParameter.TabPages.Insert(Math.Min(3, TCParameter.TabPages.Count), TbPgTC)
        If Keys(1).IndexOf("F0") > 0 Then TCParameter.TabPages.Remove(TbPgAir)
        If (Keys(1).IndexOf("F1") > 0 Or Keys(1).IndexOf("F2") > 0) And TCParameter.TabPages.IndexOf(TbPgAir) < 0 Then TCParameter.TabPages.Insert(Math.Min(2, TCParameter.TabPages.Count), TbPgAir)
        If HWParasStr.Contains("Z9") Then DisableVeriFlameParas()
    End Sub

#End Region

#Region "PIN and statistics"

    Private Sub BtnChangePIN_Click(sender As Object, e As EventArgs) Handles BtnChangePIN.Click
        If DataRW(6) Then Exit Sub
        ' Both entries must be numeric and equal. ValidateUserData then checks the new PIN against
        ' the limits of info number 3154.
        If Not IsNumeric(TxtBxNewPIN.Text) Or Not IsNumeric(TxtBxNewPIN2.Text) Then MessageBox.Show("New PIN is invalid") : Exit Sub
        If TxtBxNewPIN.Text <> TxtBxNewPIN2.Text Then MessageBox.Show(msg("msgPINdiffer")) : Exit Sub
        If Not myDevice.K5PIN.ValidateUserData(3154, CDbl(TxtBxNewPIN.Text)) Then Exit Sub

        Dim PasswordDlg As New frmPasswordDlg
        PasswordDlg.ShowDialog()
        If PasswordDlg.Match > 0 Then
            myDevice.DevicePin = CUShort(PasswordDlg.Password)
            DataRW(6) = True
            TimerK5.Enabled = True
            ' The old PIN from the dialog authorises the write, and the new PIN is passed to
            ' StartWritePIN.
            myDevice.StartWritePIN(CUShort(TxtBxNewPIN.Text))
        End If
        PasswordDlg.Dispose()
    End Sub

    Private Sub ClearEdits(ByVal sText As String, ParamArray owners() As Control)
        For Each owner As Control In owners
            ' Only text boxes that are direct children of each owner are filled. Text boxes inside
            ' nested containers keep their text.
            For Each o As Control In owner.Controls
                If TypeOf o Is TextBox Then o.Text = sText
            Next
        Next
    End Sub

    Private Sub ClearUserStat(Optional ByVal sText As String = "")
        ClearEdits(sText, PanelUserErrors1, GrpBxUserCounter1)
    End Sub

    Private Sub ClearStat()
        ClearEdits("", PanelErrors1, GrpBxCounter1)
    End Sub

    ''' <summary>
    ''' The history fields show "--" while empty, and the statistics fields show nothing.
    ''' </summary>
    Private Sub ClearHistory()
        ClearEdits("--", GrpBxHistorie)
    End Sub

    Private Sub BtnReadUserStat_Click(sender As Object, e As EventArgs) Handles BtnReadUserStat.Click
        If DataRW(2) Then Exit Sub
        ClearUserStat()
        ' The busy flag and timer are set only when the read was started. Each reading uses its
        ' own DataRW slot (2 to 5).
        If myDevice.StartReadUserStat() Then
            DataRW(2) = True
            TimerK5.Enabled = True
        End If
    End Sub

    Private Sub BtnReadStat_Click(sender As Object, e As EventArgs) Handles BtnReadStat.Click
        If DataRW(3) Then Exit Sub
        ClearStat()
        If myDevice.StartReadStat() Then
            DataRW(3) = True
            TimerK5.Enabled = True
        End If
    End Sub

    Private Sub BtnReadHistorie_Click(sender As Object, e As EventArgs) Handles BtnReadHistorie.Click
        If DataRW(4) Then Exit Sub
        ClearHistory()
        If myDevice.StartReadHistory() Then
            DataRW(4) = True
            TimerK5.Enabled = True
        End If
    End Sub

    Private Sub BtnReadPowerStat_Click(sender As Object, e As EventArgs) Handles BtnReadPowerStat.Click
        If DataRW(5) Then Exit Sub
        ClearEdits("", GrpBxPowerModul)
        If myDevice.StartReadPowermodulStat() Then
            DataRW(5) = True
            TimerK5.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' A reset asks first and then for the PIN; the device answers through StateUserStatRW or
    ''' StateHistRW, which TimerK5 follows.
    ''' </summary>
    Private Function ConfirmReset(ByVal sWhat As String) As Boolean
        If MessageBox.Show(sWhat & "?", sWhat, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then Return False
        Using PasswordDlg As New frmPasswordDlg
            PasswordDlg.ShowDialog()
            ' The Using block disposes the dialog on the early Return as well.
            If PasswordDlg.Match <= 0 Then Return False
            myDevice.DevicePin = CUShort(PasswordDlg.Password)
        End Using
        Return True
    End Function

    Private Sub BtnResetUserStat_Click(sender As Object, e As EventArgs) Handles BtnResetUserStat.Click
        If DataRW(2) Then Exit Sub
        If Not ConfirmReset(BtnResetUserStat.Text) Then Exit Sub
        ' Here the busy flag is set whatever StartResetUserStat returns.
        myDevice.StartResetUserStat()
        DataRW(2) = True
        TimerK5.Enabled = True
    End Sub

    Private Sub BtnResetHistorie_Click(sender As Object, e As EventArgs) Handles BtnResetHistorie.Click
        If DataRW(4) Then Exit Sub
        If Not ConfirmReset(BtnResetHistorie.Text) Then Exit Sub
        myDevice.StartResetHistory()
        DataRW(4) = True
        TimerK5.Enabled = True
    End Sub

    Private Sub TCStat_SelectedIndexChanged(sender As Object, e As EventArgs) Handles TCStat.SelectedIndexChanged
        If Not myDevice.Identification.BeOnline Then Exit Sub
        ' Each sub-page is read on its first visit: user statistics, statistics, history, power module.
        Dim Index As Integer = TCStat.SelectedIndex + 3
        If Index < 3 Or Index > 6 OrElse aDataRead(Index) Then Exit Sub
        ' The page is marked as read before the read starts. If the read is refused because a
        ' transfer is busy, it is not tried again automatically.
        aDataRead(Index) = True
        Select Case Index
            Case 3 : BtnReadUserStat_Click(Me, e)
            Case 4 : BtnReadStat_Click(Me, e)
            Case 5 : BtnReadHistorie_Click(Me, e)
            Case 6 : BtnReadPowerStat_Click(Me, e)
        End Select
    End Sub

#End Region

End Class
