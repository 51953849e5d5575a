' Builds the process-value view of the device form. GetTopPos supplies the vertical pixel position
' of each input and output indicator, and ResetProcessvalues uses it to paint blank circles over a
' copy of the plant image. Fault codes pass through FCodeToerror, which on firmware below 3 first
' remaps them, and then through ECodeToerror, which reads the text. TC_SelectedIndexChanged starts
' K1 polling on the first tab and stops it on the others. VisuHBStatus sets the manual-mode
' buttons from the mode and step combo boxes, and getSimuInputs packs the manual check boxes into
' one bit byte.
Imports Microsoft.Win32
Imports PrideToInterfaces

Partial Public Class frmDeviceFCU500
    Inherits Form
    Implements iSetLanguage

#Region "Eventhandler"
#Region "Device Infodata"

    ''' <summary>
    ''' Maps an indicator key to its Y coordinate on the image in PictureBox1; for example
    ''' "K1Data.EingangReset" gives 104.0. Any key not listed falls through to 0.0, so a misspelled
    ''' key draws at the top edge instead of failing. EingangSTB and EingangSTW both return 65.0 and
    ''' share a row.
    ''' </summary>
    Private Function GetTopPos(aName As String) As Single
        Select Case aName
            Case "K1Data.EingangStart"
                Return 60.8F
            Case "K1Data.EingangVentilieren"
                Return 82.2F
            Case "K1Data.EingangReset"
                Return 104.0F
            Case "K1Data.EingangRMFlammensignal"
                Return 187.0F
            Case "K1Data.EingangRMGeblaese"
                Return 222.0F
            Case "K1Data.EingangTC"
                Return 253.0F
            Case "K1Data.EingangNothalt"
                Return 296.0F
            Case "K1Data.EingangLuftMin"
                Return 331.5F
            Case "K1Data.EingangPurge"
                Return 353.5F
            Case "K1Data.EingangGasMin"
                Return 374.5F
            Case "K1Data.EingangGasMax"
                Return 396.0F
            Case "K1Data.EingangRMKlappe"
                Return 430.5F
            Case "K1Data.EingangKlemme51"
                Return 460.5F
            Case "K1Data.EingangKlemme65"
                Return 481.0F
            Case "K1Data.EingangKlemme66"
                Return 503.0F
            Case "K1Data.EingangBetriebsbereit"
                Return 525.0F
            Case "K1Data.EingangKlemme68"
                Return 547.0F
            Case "K1Data.EingangSTB"
                Return 65.0F
            Case "K1Data.EingangSTW"
                Return 65.0F
            Case "K1Data.AusgangBetrieb"
                Return 61.0F
            Case "K1Data.AusgangStoerung"
                Return 82.8F
            Case "K1Data.AusgangSicherheitskette"
                Return 211.5F
            Case "K1Data.AusgangHTBetrieb"
                Return 233.0F
            Case "K1Data.AusgangPurge"
                Return 255.0F
            Case "K1Data.AusgangLDS"
                Return 276.0F
            Case "K1Data.AusgangV3"
                Return 322.0F
            Case "K1Data.AusgangV2"
                Return 359.0F
            Case "K1Data.AusgangV1"
                Return 398.0F
            Case "K1Data.AusgangGeblaese"
                Return 438.5F
            Case "K1Data.AusgangReglerfreigabe"
                Return 469.0F
            Case "K1Data.AusgangKlappeZuend"
                Return 490.5F
            Case "K1Data.AusgangKlappeZu"
                Return 513.0F
            Case "K1Data.AusgangKlappeAuf"
                Return 534.0F
        End Select
        ' Fallback for unknown keys; callers get no error and draw at Y = 0.
        Return 0.0F
    End Function

    ''' <summary>
    ''' On firmware below 3 the device reports its own code numbers, and the table remaps them to
    ''' the code set ECodeToerror understands. On firmware 3 and later the code goes to ECodeToerror
    ''' unchanged. Example on firmware 2: 2822 and 2823 both become ECodeToerror(44), and 3236
    ''' becomes ECodeToerror(20).
    ''' </summary>
    Private Function FCodeToerror(FCode As UShort) As String
        ' Only the older firmware needs the remap; everything else skips straight to the last
        ' line.
        If FirmwareVersion < 3 Then
            Select Case FCode
                Case 2819
                    Return ECodeToerror(40)
                Case 2820
                    Return ECodeToerror(41)
                Case 2821
                    Return ECodeToerror(42)
                Case 2822, 2823
                    Return ECodeToerror(44)
                Case 2583
                    Return ECodeToerror(23)
                Case 2593
                    Return ECodeToerror(32)
                Case 2596
                    Return ECodeToerror(36)
                Case 2597, 2697
                    Return ECodeToerror(37)
                Case 2598
                    Return ECodeToerror(38)
                Case 2610
                    Return ECodeToerror(50)
                Case 2632
                    Return ECodeToerror(72)
                Case 2630, 2730
                    Return ECodeToerror(70)
                Case 2661
                    Return ECodeToerror(11)
                Case 2668
                    Return ECodeToerror(118)
                Case 2670
                    Return ECodeToerror(120)
                Case 2671
                    Return ECodeToerror(121)
                Case 2672
                    Return ECodeToerror(122)
                Case 2673
                    Return ECodeToerror(127)
                Case 2674
                    Return ECodeToerror(128)
                Case 2675
                    Return ECodeToerror(129)
                Case 2680
                    Return ECodeToerror(232)
                Case 2690
                    Return ECodeToerror(130)
                Case 2691
                    Return ECodeToerror(131)
                Case 2692
                    Return ECodeToerror(132)
                Case 2693
                    Return ECodeToerror(137)
                Case 2694
                    Return ECodeToerror(138)
                Case 2695
                    Return ECodeToerror(139)
                Case 2700
                    Return ECodeToerror(140)
                Case 2701
                    Return ECodeToerror(141)
                Case 2702
                    Return ECodeToerror(142)
                Case 2703
                    Return ECodeToerror(147)
                Case 2704
                    Return ECodeToerror(148)
                Case 2705
                    Return ECodeToerror(149)
                Case 3200
                    Return ECodeToerror(24)
                Case 3201
                    Return ECodeToerror(21)
                Case 3232
                    Return ECodeToerror(100)
                Case 3233
                    Return ECodeToerror(101)
                Case 3234
                    Return ECodeToerror(102)
                Case 3235
                    Return ECodeToerror(22)
                Case 3236
                    Return ECodeToerror(20)
                Case 2335, 2336, 2337
                    Return ECodeToerror(32)
                Case 96, 97
                    Return ECodeToerror(10)
                Case 2356
                    Return ECodeToerror(52)
                ' Several raw codes share one target, so the table is many-to-one and a display
                ' text cannot be turned back into one raw code.
                Case 99, 257, 1123, 1379, 1664, 2659, 2915, 3264, 3427
                    Return ECodeToerror(99)
                Case 2355
                    Return ECodeToerror(51)
                Case 1296, 1312, 1328, 1344, 1360, 1376
                    Return ECodeToerror(36)
                Case 2049, 2050, 2051, 2052, 2064, 2080, 2112, 2176
                    Return ECodeToerror(96)
                Case 87
                    Return ECodeToerror(98)
                Case 863
                    Return ECodeToerror(95)
                Case 606, 2398, 2405, 2406, 2407, 2408, 2409, 2410, 2411, 2412, 2413, 2414, 2415, 2416, 2417, 2418, 2419, 2420, 2498
                    Return ECodeToerror(94)
                Case 2341
                    Return ECodeToerror(230)
                Case 2340
                    Return ECodeToerror(36)
                Case 3329, 3589
                    Return ECodeToerror(33)
                Case 3332
                    Return ECodeToerror(33)
                Case 1114, 1122, 1189
                    Return ECodeToerror(98)
                Case 1121
                    Return ECodeToerror(97)
                Case 601, 857, 1369, 2393, 2493, 2649, 2905, 3265, 3929
                    Return ECodeToerror(89)
                Case 3331
                    Return ECodeToerror(30)
                Case 3330
                    Return ECodeToerror(31)
                Case 333, 334, 589, 590
                    Return ECodeToerror(33)
                Case 9
                    Return ECodeToerror(89)
                Case 55
                    Return ECodeToerror(99)
                ' Zero is shown as "--" on older firmware. ResetProcessvalues depends on this to
                ' put a placeholder in the code boxes.
                Case 0
                    Return "--"
                ' An old-firmware code missing from the table is shown as its bare number, for
                ' example 5 shows "5", and is not looked up.
                Case Else
                    Return FCode.ToString()
            End Select
        End If
        ' Reached only when FirmwareVersion is 3 or higher, because every old-firmware branch
        ' returns.
        Return ECodeToerror(FCode)
    End Function

    ''' <summary>
    ''' Reads the code text from GetFcodeText and tidies it for display. Every ";" becomes ": ", so
    ''' "a;b" shows as "a: b". The text "unknown 0" is blanked, so a zero code on new firmware
    ''' leaves an empty box.
    ''' </summary>
    Private Function ECodeToerror(FCode As UShort) As String
        Dim sText As String = GetFcodeText(FCode)
        If sText.Contains(";") Then sText = sText.Replace(";", ": ")
        If sText = "unknown 0" Then sText = ""
        Return sText
    End Function

    ''' <summary>
    ''' Clears every process-value text box and paints all indicator circles white, so nothing stale
    ''' stays visible until new K1 data arrives. TC_SelectedIndexChanged calls it before each new
    ''' process-data request.
    ''' </summary>
    Private Sub ResetProcessvalues()
        RTBxAnzeige.Text = ""
        RTBxTemp.Text = ""
        ' FCodeToerror(0) gives "--" on firmware below 3 and usually "" on newer firmware, through
        ' the "unknown 0" rule.
        TxtBxWCode.Text = FCodeToerror(0)
        TxtBxFCode.Text = FCodeToerror(0)
        TxtBxGeraeteStatus.Text = ""
        TxtBxBetriebsStatus.Text = ""
        TxtBxRestlaufzeit.Text = ""

        ' Size of the second-column circles drawn at an offset of +28.
        Dim iRadius As Integer = 16
        Dim iHeight As Integer = 16

        ' The bitmap is only rebuilt while the form is not minimized. Otherwise PictureBox2 keeps
        ' its last image.
        If Not (Me.WindowState = FormWindowState.Minimized) Then
            Dim f As GraphicsUnit
            Dim trans_rect As Rectangle
            trans_rect = Rectangle.Ceiling(PictureBox1.Image.GetBounds(f))
            ' The copy takes PictureBox1's control size, not the image size, so indicator
            ' coordinates are in control pixels.
            Dim Originalimage As New Bitmap(PictureBox1.Width, PictureBox1.Height)

            ' Renders PictureBox1 into the new bitmap, so the blank circles are painted onto a
            ' copy and the source image is left untouched.
            PictureBox1.DrawToBitmap(Originalimage, trans_rect)
            Dim g As Graphics = Graphics.FromImage(Originalimage)

            g.FillEllipse(Brushes.White, GetLeftPos("K1Data.EingangStart"), GetTopPos("K1Data.EingangStart"), 16, 16)
            g.FillEllipse(Brushes.White, GetLeftPos("K1Data.EingangVentilieren"), GetTopPos("K1Data.EingangVentilieren"), 16, 16)


            ' Second column of circles, 28 pixels to the right of the first, on the Start,
            ' Ventilieren and Reset rows.
            g.FillEllipse(Brushes.White, GetLeftPos("K1Data.EingangStart") + 28, GetTopPos("K1Data.EingangStart"), iRadius, iHeight)
            g.FillEllipse(Brushes.White, GetLeftPos("K1Data.EingangVentilieren") + 28, GetTopPos("K1Data.EingangVentilieren"), iRadius, iHeight)
            g.FillEllipse(Brushes.White, GetLeftPos("K1Data.EingangReset") + 28, GetTopPos("K1Data.EingangReset"), iRadius, iHeight)
            ' Firmware 3 adds three more second-column circles. Two sit below Reset at 104 + 22 =
            ' 126 and 104 + 43 = 147, and the third is on the flame-signal row at 187.
            If FirmwareVersion >= 3 Then
                g.FillEllipse(Brushes.White, GetLeftPos("K1Data.EingangStart") + 28, GetTopPos("K1Data.EingangReset") + 22, iRadius, iHeight)
                g.FillEllipse(Brushes.White, GetLeftPos("K1Data.EingangStart") + 28, GetTopPos("K1Data.EingangReset") + 43, iRadius, iHeight)
                g.FillEllipse(Brushes.White, GetLeftPos("K1Data.EingangStart") + 28, GetTopPos("K1Data.EingangRMFlammensignal"), iRadius, iHeight)
            End If

            g.FillEllipse(Brushes.White, GetLeftPos("K1Data.EingangReset"), GetTopPos("K1Data.EingangReset"), 16, 16)

            g.FillEllipse(Brushes.White, GetLeftPos("K1Data.EingangNothalt"), GetTopPos("K1Data.EingangNothalt"), 16, 16)
            g.FillEllipse(Brushes.White, GetLeftPos("K1Data.EingangGasMin"), GetTopPos("K1Data.EingangGasMin"), 16, 16)
            g.FillEllipse(Brushes.White, GetLeftPos("K1Data.EingangGasMax"), GetTopPos("K1Data.EingangGasMax"), 16, 16)
            g.FillEllipse(Brushes.White, GetLeftPos("K1Data.EingangLuftMin"), GetTopPos("K1Data.EingangLuftMin"), 16, 16)
            g.FillEllipse(Brushes.White, GetLeftPos("K1Data.EingangPurge"), GetTopPos("K1Data.EingangPurge"), 16, 16)
            g.FillEllipse(Brushes.White, GetLeftPos("K1Data.EingangRMFlammensignal"), GetTopPos("K1Data.EingangRMFlammensignal"), 16, 16)
            g.FillEllipse(Brushes.White, GetLeftPos("K1Data.EingangBetriebsbereit"), GetTopPos("K1Data.EingangBetriebsbereit"), 16, 16)
            g.FillEllipse(Brushes.White, GetLeftPos("K1Data.EingangRMGeblaese"), GetTopPos("K1Data.EingangRMGeblaese"), 16, 16)
            g.FillEllipse(Brushes.White, GetLeftPos("K1Data.EingangRMKlappe"), GetTopPos("K1Data.EingangRMKlappe"), 16, 16)
            g.FillEllipse(Brushes.White, GetLeftPos("K1Data.EingangTC"), GetTopPos("K1Data.EingangTC"), 16, 16)
            g.FillEllipse(Brushes.White, GetLeftPos("K1Data.EingangKlemme51"), GetTopPos("K1Data.EingangKlemme51"), 16, 16)
            g.FillEllipse(Brushes.White, GetLeftPos("K1Data.EingangKlemme65"), GetTopPos("K1Data.EingangKlemme65"), 16, 16)
            g.FillEllipse(Brushes.White, GetLeftPos("K1Data.EingangKlemme66"), GetTopPos("K1Data.EingangKlemme66"), 16, 16)
            g.FillEllipse(Brushes.White, GetLeftPos("K1Data.EingangKlemme68"), GetTopPos("K1Data.EingangKlemme68"), 16, 16)
            g.FillEllipse(Brushes.White, GetLeftPos("K1Data.EingangSTB"), GetTopPos("K1Data.EingangSTB"), 16, 16)
            g.FillEllipse(Brushes.White, GetLeftPos("K1Data.EingangSTW"), GetTopPos("K1Data.EingangSTW"), 16, 16)



            g.FillEllipse(Brushes.White, GetLeftPos("K1Data.AusgangBetrieb"), GetTopPos("K1Data.AusgangBetrieb"), 16, 16)
            ' The Stoerung output circle is drawn at 14.5 by 14.5 pixels, smaller than the usual
            ' 16 by 16.
            g.FillEllipse(Brushes.White, GetLeftPos("K1Data.AusgangStoerung"), GetTopPos("K1Data.AusgangStoerung"), 14.5F, 14.5F)
            g.FillEllipse(Brushes.White, GetLeftPos("K1Data.AusgangPurge"), GetTopPos("K1Data.AusgangPurge"), 16, 16)
            g.FillEllipse(Brushes.White, GetLeftPos("K1Data.AusgangSicherheitskette"), GetTopPos("K1Data.AusgangSicherheitskette"), 16, 16)
            g.FillEllipse(Brushes.White, GetLeftPos("K1Data.AusgangHTBetrieb"), GetTopPos("K1Data.AusgangHTBetrieb"), 16, 16)
            g.FillEllipse(Brushes.White, GetLeftPos("K1Data.AusgangLDS"), GetTopPos("K1Data.AusgangLDS"), 16, 16)
            g.FillEllipse(Brushes.White, GetLeftPos("K1Data.AusgangV1"), GetTopPos("K1Data.AusgangV1"), 16, 16)
            g.FillEllipse(Brushes.White, GetLeftPos("K1Data.AusgangV2"), GetTopPos("K1Data.AusgangV2"), 16, 16)
            g.FillEllipse(Brushes.White, GetLeftPos("K1Data.AusgangV3"), GetTopPos("K1Data.AusgangV3"), 16, 16)
            g.FillEllipse(Brushes.White, GetLeftPos("K1Data.AusgangReglerfreigabe"), GetTopPos("K1Data.AusgangReglerfreigabe"), 16, 16)
            g.FillEllipse(Brushes.White, GetLeftPos("K1Data.AusgangKlappeAuf"), GetTopPos("K1Data.AusgangKlappeAuf"), 16, 16)
            g.FillEllipse(Brushes.White, GetLeftPos("K1Data.AusgangKlappeZu"), GetTopPos("K1Data.AusgangKlappeZu"), 16, 16)
            g.FillEllipse(Brushes.White, GetLeftPos("K1Data.AusgangKlappeZuend"), GetTopPos("K1Data.AusgangKlappeZuend"), 16, 16)
            g.FillEllipse(Brushes.White, GetLeftPos("K1Data.AusgangGeblaese"), GetTopPos("K1Data.AusgangGeblaese"), 16, 16)

            ' The Graphics object is released before the bitmap is handed to PictureBox2, so all
            ' drawing is finished first.
            g.Dispose()
            Dim oldImage As Image = PictureBox2.Image
            PictureBox2.Image = Originalimage
            ' The previous image is disposed only when it is not the same object as
            ' PictureBox1.Image. If PictureBox2 still shared that image, disposing it would break
            ' PictureBox1.
            If oldImage IsNot Nothing AndAlso oldImage IsNot PictureBox1.Image Then oldImage.Dispose()
        End If

    End Sub
#End Region

#Region "Regelung"
    ''' <summary>
    ''' Runs when the P72 selection changes. It re-checks P10, P12, P13, P15 and P35 against
    ''' ParamCombo72 and passes "P72" as the name of the triggering parameter.
    ''' </summary>
    Private Sub P72_changed()
        check_P10(ParamCombo72, "P72")
        check_P12(ParamCombo72, "P72")
        check_P13(ParamCombo72, "P72")
        check_P15(ParamCombo72, "P72")
        check_P35(ParamCombo72, "P72")
    End Sub
#Region "Events"
    Private Sub CbbxP72_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ParamCombo72.SelectedIndexChanged
        P72_changed()
    End Sub
#End Region
#End Region

#Region "Fenstersteuerung"
#Region "Events"
    ''' <summary>
    ''' Reacts to a main tab change only while the device is online; offline, a tab change does
    ''' nothing here.
    ''' </summary>
    Private Sub TC_SelectedIndexChanged(sender As Object, e As EventArgs) Handles TC.SelectedIndexChanged
        Dim aData(1) As Byte

        If myDevice.Identification.BeOnline Then

            Select Case TC.SelectedIndex
                Case 0
                    ResetProcessvalues()
                    Disable_enable_buttons()
                    ' Request payload: 3 followed by the K1 subindex from the device, sent as
                    ' exchange type 1.
                    aData = {3, myDevice.GetK1RequestSubIndex()}
                    ' Marks the current K1 data invalid before the request is sent. Data from
                    ' before the reset is then not treated as current until a new answer arrives.
                    myDevice.K1Data.DataValid = False
                    myDevice.myDataInterface.DataExchangeRequest(myDevice, 1, aData)
                    TimerProzesswerte.Enabled = True
                    ' Polling restarts with a zero timeout count, so earlier missed answers do not
                    ' count against the new session.
                    iCountTimeout = 0
                Case Else
                    ' Leaving the process tab stops the cyclic process-value timer and clears its
                    ' timeout counter.
                    TimerProzesswerte.Enabled = False
                    iCountTimeout = 0
                    Disable_enable_buttons()
                    If TC.SelectedIndex = 1 Then
                        ' The parameter tab reuses its own sub-tab handler to load or refresh the
                        ' selected parameter page.
                        TCParameter_SelectedIndexChanged(Me, e)
                    End If
                    If TC.SelectedIndex = 2 Then
                        ' On the statistics tab, a stream read with counter 13 starts only if
                        ' neither block 3 nor block 8 has been read yet. DataRW(9) is set and
                        ' TCStat is locked until that read is handled.
                        If Not (aDataRead(3)) And Not (aDataRead(8)) Then
                            myDevice.StartStreamCounter(13)
                            DataRW(9) = True
                            TCStat.Enabled = False
                        End If
                        ' If block 3 or block 4 is still unread, TimerK5 is enabled instead of
                        ' refreshing the statistics sub-tab at once. Only when both are read is
                        ' the sub-tab handler called directly.
                        If Not (aDataRead(3)) Or Not (aDataRead(4)) Then
                            TimerK5.Enabled = True
                        Else
                            TCStat_SelectedIndexChanged(Me, e)
                        End If
                    End If
            End Select
        End If
    End Sub
#End Region
#End Region

#Region "Hand Betrieb"
    ''' <summary>
    ''' Sets the manual-mode buttons from the selected mode and step. Index 0 or less (none
    ''' selected): only activation is possible. Indices 1 and 2: the whole group is disabled. Index
    ''' 3 and up: manual mode is active, with deactivation and the step buttons shown.
    ''' </summary>
    Private Sub VisuHBStatus()
        If CbBxHBModus.SelectedIndex <= 0 Then
            GrpBxHB.Enabled = True
            BtnDeactivateHB.Enabled = False
            ' Manual mode can only be started over the optical interface.
            BtnActivateHB.Enabled = (myDevice.InterfaceTyp = e_Interface_Typ.Optisch)
            BtnDeactivateHB.Visible = False
            BtnHBOK.Visible = False
            BtnHBBack.Visible = False
            BtnHBReset.Visible = False
            BtnHBUp.Visible = False
            BtnHBDown.Visible = False
            GrpBxHBModeSoll.Visible = False
        Else
            ' Indices 1 and 2 only change Enabled, so buttons made visible in an earlier mode stay
            ' visible here.
            If CbBxHBModus.SelectedIndex <= 2 Then
                GrpBxHB.Enabled = False
                BtnDeactivateHB.Enabled = False
                BtnActivateHB.Enabled = False
            Else
                GrpBxHB.Enabled = True
                BtnDeactivateHB.Enabled = True
                BtnActivateHB.Enabled = False
                GrpBxHBModeSoll.Visible = True
                BtnDeactivateHB.Visible = True
                BtnHBOK.Visible = True
                BtnHBBack.Visible = True
                BtnHBReset.Visible = True
                BtnHBUp.Visible = True
                BtnHBDown.Visible = True
            End If
        End If
        ' OK, Back and Reset are always enabled together with the deactivate button.
        BtnHBOK.Enabled = BtnDeactivateHB.Enabled
        BtnHBBack.Enabled = BtnDeactivateHB.Enabled
        BtnHBReset.Enabled = BtnDeactivateHB.Enabled

        If BtnDeactivateHB.Enabled Then
            ' Set-point choices can be changed only at step index 0 or below (none selected), and
            ' only while deactivation is possible.
            GrpBxHBModeSoll.Enabled = (CbBxHBStep.SelectedIndex <= 0)
        Else
            GrpBxHBModeSoll.Enabled = False
        End If

        If GrpBxHBModeSoll.Enabled Then
            ' The Klappe adjust option follows myDevice.P40_Klappe. If the option is disabled
            ' while checked, the selection moves to RBtnAnlaufAnsteuern so that no disabled option
            ' stays selected.
            GrpBxHBModeSoll.Controls("RBtnKlappeJustieren").Enabled = myDevice.P40_Klappe
            If Not (GrpBxHBModeSoll.Controls("RBtnKlappeJustieren").Enabled) Then
                If RBtnKlappeJustieren.Checked Then
                    RBtnAnlaufAnsteuern.Checked = True
                End If
            End If
        End If

        ' The Start, Ventilation and Reset simulation check boxes appear only in modes 3 or 4 at
        ' step 4. The bus check boxes follow the same rule on firmware 3 and later.
        ChkBxHBStart.Visible = (CbBxHBModus.SelectedIndex = 3 Or CbBxHBModus.SelectedIndex = 4) And CbBxHBStep.SelectedIndex = 4
        ChkBxHBVentilation.Visible = (CbBxHBModus.SelectedIndex = 3 Or CbBxHBModus.SelectedIndex = 4) And CbBxHBStep.SelectedIndex = 4
        ChkBxHBReset.Visible = (CbBxHBModus.SelectedIndex = 3 Or CbBxHBModus.SelectedIndex = 4) And CbBxHBStep.SelectedIndex = 4
        If FirmwareVersion >= 3 Then
            ChkBxBusOpen.Visible = (CbBxHBModus.SelectedIndex = 3 Or CbBxHBModus.SelectedIndex = 4) And CbBxHBStep.SelectedIndex = 4
            ChkBxBusClose.Visible = (CbBxHBModus.SelectedIndex = 3 Or CbBxHBModus.SelectedIndex = 4) And CbBxHBStep.SelectedIndex = 4
            ChkBxBusSPS.Visible = (CbBxHBModus.SelectedIndex = 3 Or CbBxHBModus.SelectedIndex = 4) And CbBxHBStep.SelectedIndex = 4
        End If

        ' The Klappe adjustment combo is shown for steps 10 to 23 in modes 3 or 4. It is editable
        ' only at step 10, while the set-point group is locked and BtnHBBack.Tag is 0.
        CbBxKlappeJust.Visible = CbBxHBStep.SelectedIndex >= 10 And CbBxHBStep.SelectedIndex <= 23 And (CbBxHBModus.SelectedIndex = 3 Or CbBxHBModus.SelectedIndex = 4)

        CbBxKlappeJust.Enabled = CbBxHBStep.SelectedIndex = 10 And Not (GrpBxHBModeSoll.Enabled) And BtnHBBack.Tag = 0

        ' Without bRegfreigabe, or without a Klappe, an up or down button stays enabled only while
        ' it is held. This lets a running press finish and focus stay on it.
        If Not (bRegfreigabe) Or Not (myDevice.P40_Klappe) Then
            BtnHBDown.Enabled = False
            BtnHBUp.Enabled = False
            BtnHBDown.Enabled = BtnHBDown_down
            BtnHBUp.Enabled = BtnHBUp_down
            If BtnHBDown.Enabled And BtnHBDown_down Then
                Me.ActiveControl = BtnHBDown
            End If
            If BtnHBUp.Enabled And BtnHBUp_down Then
                Me.ActiveControl = BtnHBUp
            End If
            ' With a Klappe, a Tag of 1 on either button enables both buttons again. Each one is
            ' locked only while the opposite button is held, so up and down cannot act at the same
            ' time.
            If myDevice.P40_Klappe And (BtnHBDown.Tag = 1 Or BtnHBUp.Tag = 1) Then
                BtnHBDown.Enabled = True
                BtnHBUp.Enabled = True
                BtnHBDown.Enabled = Not (BtnHBUp_down)
                BtnHBUp.Enabled = Not (BtnHBDown_down)
                If BtnHBDown.Enabled And BtnHBDown_down Then
                    Me.ActiveControl = BtnHBDown
                End If
                If BtnHBUp.Enabled And BtnHBUp_down Then
                    Me.ActiveControl = BtnHBUp
                End If
            End If
        Else
            ' Normal case: each direction is blocked only while the other is held, and focus
            ' follows the held button.
            BtnHBDown.Enabled = Not (BtnHBUp_down)
            BtnHBUp.Enabled = Not (BtnHBDown_down)
            If BtnHBDown.Enabled And BtnHBDown_down Then
                Me.ActiveControl = BtnHBDown
            End If
            If BtnHBUp.Enabled And BtnHBUp_down Then
                Me.ActiveControl = BtnHBUp
            End If
        End If
    End Sub
#End Region

#End Region

#Region "Public Functions"
    ''' <summary>
    ''' Packs the manual simulation check boxes into one byte. Start = 1, Ventilation = 2, Reset =
    ''' 4, and on firmware 3 and later SPS = 8, Open = 64 and Close = 128. Example: Start and Reset
    ''' checked give 5; with Close also checked on firmware 3 the byte is 133. Bits 16 and 32 are
    ''' never set.
    ''' </summary>
    Private Sub getSimuInputs(ByRef aByte As Byte)
        ' The byte is cleared first, because it is passed ByRef and would otherwise keep bits from
        ' the caller's earlier value.
        aByte = 0
        If ChkBxHBStart.Checked Then aByte = aByte Or 1
        If ChkBxHBVentilation.Checked Then aByte = aByte Or 2
        If ChkBxHBReset.Checked Then aByte = aByte Or 4
        ' Older firmware never receives the bus bits, even if those check boxes are still checked.
        If FirmwareVersion >= 3 Then
            If ChkBxBusSPS.Checked Then aByte = aByte Or 8
            If ChkBxBusOpen.Checked Then aByte = aByte Or 64
            If ChkBxBusClose.Checked Then aByte = aByte Or 128
        End If

    End Sub
#End Region

End Class
