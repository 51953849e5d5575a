' Turns device data into what this form shows, and keeps the form's controls in step with the
' device state. GetTopPos supplies vertical pixel positions for the status circles that
' ResetProcessvalues paints. FCodeToerror and ECodeToerror turn numeric codes into text by
' selecting an entry of CbBxFCode, so they change that combo box's selection as a side effect.
' Switching to tab 0 resets the display before the first request goes out and the process-value
' timer starts. Switching to any other tab stops that timer. VisuHBStatus derives the enabled and
' visible state of the manual-mode controls, and getSimuInputs packs the simulation check boxes
' into one byte.
Imports System.Threading
Imports PrideToInterfaces

Partial Public Class frmDeviceBCU500
    Inherits System.Windows.Forms.Form
    Implements iSetLanguage

    ''' <summary>
    ''' Returns the vertical pixel offset of the status circle for a K1Data signal name;
    ''' ResetProcessvalues pairs it with GetLeftPos to place each 16x16 circle.
    ''' </summary>
    Private Function GetTopPos(ByVal aName As String) As Single
        Select Case aName
            Case "K1Data.EingangStart" : Return 25.5
            Case "K1Data.EingangVentilieren" : Return 46.8
            Case "K1Data.EingangReset" : Return 68.6
            Case "K1Data.EingangTC_POC" : Return 218
            Case "K1Data.EingangSK" : Return 262
            Case "K1Data.EingangLuftMin" : Return 297
            Case "K1Data.EingangPurge" : Return 318
            Case "K1Data.EingangGasMin" : Return 340
            Case "K1Data.EingangGasMax" : Return 361
            Case "K1Data.EingangRMKlappe" : Return 395
            Case "K1Data.EingangKlemme51" : Return 425
            Case "K1Data.EingangKlemme65" : Return 446.5
            Case "K1Data.EingangKlemme66" : Return 468.5
            Case "K1Data.EingangKlemme67" : Return 490
            Case "K1Data.EingangKlemme68" : Return 512.5

            Case "K1Data.Flammenbit1" : Return 30

            ' The output column restarts at 25.5 and 46.8, so the first two outputs share their
            ' rows with the first two inputs.
            Case "K1Data.AusgangBetrieb" : Return 25.5
            Case "K1Data.AusgangStoerung" : Return 46.8
            Case "K1Data.AusgangZuendung" : Return 194
            Case "K1Data.AusgangV4" : Return 250
            Case "K1Data.AusgangV3" : Return 287.5
            Case "K1Data.AusgangV2" : Return 325
            Case "K1Data.AusgangV1" : Return 363.5
            Case "K1Data.AusgangGeblaese" : Return 404
            Case "K1Data.AusgangReglerfreigabe" : Return 435
            Case "K1Data.AusgangKlappeZuend" : Return 456
            Case "K1Data.AusgangKlappeZu" : Return 478
            Case "K1Data.AusgangKlappeAuf" : Return 500

        End Select
        ' Any name not listed falls through to 0, which puts its circle at the top edge of the
        ' image instead of raising an error.
        Return 0
    End Function
    ''' <summary>
    ''' Maps a 16-bit code to an entry index of CbBxFCode and returns that entry's text. For example
    ''' &amp;HA05 gives index 8, and the result is the text of item 8.
    ''' </summary>
    Private Function FCodeToerror(ByVal FCode As UInt16) As String
        Dim Index As Integer

        Select Case FCode
            Case &HF23 : Index = 1
            Case &HB03 : Index = 2
            Case &HB04 : Index = 3
            Case &HB05 : Index = 4
            ' Several codes share one entry. The first matching Case wins, so a code listed twice
            ' only ever reaches its first index.
            Case &HB06, &HB07 : Index = 5
            Case &HA01 : Index = 6
            Case &HA04 : Index = 7
            Case &HA05 : Index = 8
            Case &HA06 : Index = 9
            Case &HA07 : Index = 10
            Case &HA08 : Index = 11
            Case &HA09 : Index = 12
            Case &HA17 : Index = 13
            Case &HA24 : Index = 14
            Case &HA32 : Index = 15
            Case &H1165 : Index = 16
            Case &H116C : Index = 17
            Case &HA6E : Index = 18
            Case &HA6F : Index = 19
            Case &HA70 : Index = 20
            Case &HA71 : Index = 21
            Case &HA72 : Index = 22
            Case &HA73 : Index = 23
            Case &HA74 : Index = 24
            Case &HA75 : Index = 25
            Case &HA76 : Index = 26
            Case &HA77 : Index = 27
            Case &HA78 : Index = 28
            Case &HA82 : Index = 29
            Case &HA83 : Index = 30
            Case &HA84 : Index = 31
            Case &HA85 : Index = 32
            Case &HA86 : Index = 33
            Case &HA87 : Index = 34
            Case &HA88 : Index = 35
            Case &HA89 : Index = 36
            Case &HA8A : Index = 37
            Case &HA8B : Index = 38
            Case &HA8C : Index = 39
            Case &HA8D : Index = 40
            Case &HA8E : Index = 41
            Case &HA8F : Index = 42
            Case &HA90 : Index = 43
            Case &HA91 : Index = 44
            Case &HA92 : Index = 45
            Case &HA93 : Index = 46
            Case &HA94 : Index = 47
            Case &HA95 : Index = 48
            Case &HC80 : Index = 49
            Case &HC81 : Index = 50
            Case &HCA0 : Index = 51
            Case &HCA1 : Index = 52
            Case &HCA2 : Index = 53
            Case &HCA3 : Index = 54
            Case &HCA4 : Index = 55
            Case &H90B : Index = 56
            Case &H935 : Index = 57
            Case &HF1F, &HF20, &HF21 : Index = 58
            Case &H60, &H61 : Index = 59
            Case &HF34 : Index = 60
            Case &H1233 : Index = 61
            Case &H1235, &H1236 : Index = 62
            Case &H1234 : Index = 63
            Case &H1237 : Index = 64
            Case &H1232 : Index = 65
            Case &H63 : Index = 66
            Case &H12D5 : Index = 67
            Case &H12C9 : Index = 68
            ' These codes join &H12C9 on entry 68. Entry 66 is reached from many separate lines
            ' further down (&H63, &H563, &H463, &HFF and others).
            Case &H12CA, &H12CB, &H12CC, &H12CD, &H12CE, &H12D2, &H12D3, &H12D4, &H12D6 : Index = 68
            Case &HF50 : Index = 69
            Case &HF51, &HF53, &HF54 : Index = 70
            Case &H563, &HA63, &HB63, &H1163 : Index = 66
            Case &HCC0 : Index = 71
            Case &H463, &H680, &HD63 : Index = 66
            Case &HF33 : Index = 72
            Case &H520 : Index = 73
            Case &H801, &H802, &H804, &H808, &H810, &H820, &H840 : Index = 74
            Case &H57 : Index = 75
            Case &H35F : Index = 76
            Case &HF5E, &HF65, &HF66, &HF67, &HF68, &HF69, &HF6A, &HF6B, &HF6C, &HF6D, &HF6E, &HF6F, &HF70, &HF71, &HF72, &HF73, &HF74, &HFC2 : Index = 77
            Case &HD04, &HE05, &HE06 : Index = 78
            Case &HE07 : Index = 79
            Case &HD03 : Index = 80
            Case &HD02, &HE02 : Index = 81
            Case &HF25 : Index = 82
            Case &HF24 : Index = 83
            Case &H661, &HD01, &HE01 : Index = 84
            Case &H45A, &H462, &H4A5 : Index = 75
            Case &H59, &H259, &H359, &H559, &H959, &HA59, &HB59, &HCC1, &HF59 : Index = 85
            Case &HFF : Index = 66
            ' Unlisted codes return their decimal value as text and leave the combo box untouched;
            ' &H1000 returns "4096" and 0 returns "0".
            Case Else : Return (FCode.ToString)
        End Select

        If (Index < 0) Then
            Return "--"
        End If

        ' Selecting the entry and then reading SelectedItem is how the text is fetched, so every
        ' known code also moves the visible selection of CbBxFCode.
        CbBxFCode.SelectedIndex = Index
        Return CbBxFCode.SelectedItem.ToString

    End Function

    ''' <summary>
    ''' Uses the same CbBxFCode entries as FCodeToerror, but for one-byte codes. Many results match
    ''' the low byte of an F code: &amp;H5 and &amp;HA05 both give entry 8, and &amp;H1 and
    ''' &amp;HA01 both give entry 6. Entries 69, 71, 73, 82 and 83 have no code here.
    ''' </summary>
    Private Function ECodeToerror(ByVal FCode As UInt16) As String
        Dim Index As Integer

        Select Case FCode
            Case &H23 : Index = 1
            Case &H28 : Index = 2
            Case &H29 : Index = 3
            Case &H2A : Index = 4
            Case &H2C : Index = 5
            Case &H1 : Index = 6
            Case &H4 : Index = 7
            Case &H5 : Index = 8
            Case &H6 : Index = 9
            Case &H7 : Index = 10
            Case &H8 : Index = 11
            Case &H9 : Index = 12
            Case &H17 : Index = 13
            Case &H24 : Index = 14
            Case &H32 : Index = 15
            Case &H6F : Index = 16
            Case &H76 : Index = 17
            Case &H78 : Index = 18
            Case &H79 : Index = 19
            Case &H7A : Index = 20
            Case &H7B : Index = 21
            Case &H7C : Index = 22
            Case &H7D : Index = 23
            Case &H7E : Index = 24
            Case &H7F : Index = 25
            Case &H80 : Index = 26
            Case &H81 : Index = 27
            Case &HE8 : Index = 28
            Case &H82 : Index = 29
            Case &H83 : Index = 30
            Case &H84 : Index = 31
            Case &H85 : Index = 32
            Case &H86 : Index = 33
            Case &H87 : Index = 34
            Case &H88 : Index = 35
            Case &H89 : Index = 36
            Case &H8A : Index = 37
            Case &H8B : Index = 38
            Case &H8C : Index = 39
            Case &H8D : Index = 40
            Case &H8E : Index = 41
            Case &H8F : Index = 42
            Case &H90 : Index = 43
            Case &H91 : Index = 44
            Case &H92 : Index = 45
            Case &H93 : Index = 46
            Case &H94 : Index = 47
            Case &H95 : Index = 48
            Case &H18 : Index = 49
            Case &H15 : Index = 50
            Case &H64 : Index = 51
            Case &H65 : Index = 52
            Case &H66 : Index = 53
            Case &H16 : Index = 54
            Case &H14 : Index = 55
            Case &HB : Index = 56
            Case &H35 : Index = 57
            Case &H20 : Index = 58
            Case &HA : Index = 59
            Case &H34 : Index = 60
            Case &H96 : Index = 61
            Case &H97 : Index = 62
            Case &H98 : Index = 63
            Case &H99 : Index = 64
            Case &H9A : Index = 65
            Case &H63 : Index = 66
            Case &H9B : Index = 67
            Case &HE7 : Index = 68
            Case &H50 : Index = 70
            Case &H33 : Index = 72
            Case &H60 : Index = 74
            Case &H62 : Index = 75
            Case &H5F : Index = 76
            Case &H5E : Index = 77
            Case &H21 : Index = 78
            Case &HE6 : Index = 79
            Case &H1E : Index = 80
            Case &H1F : Index = 81
            Case &H61 : Index = 84
            Case &H59 : Index = 85
            ' Unlisted codes return their decimal text, so the caller cannot tell an unknown code
            ' from a text that happens to be a number.
            Case Else : Return (FCode.ToString)
        End Select

        If (Index < 0) Then
            Return "--"
        End If

        CbBxFCode.SelectedIndex = Index
        Return CbBxFCode.SelectedItem.ToString

    End Function

    ''' <summary>
    ''' Blanks every process-value display before new data arrives and repaints all status circles
    ''' white on a copy of the base image.
    ''' </summary>
    Private Sub ResetProcessvalues()

        ' Process values
        RTBxAnzeige.Text = ""
        ' Code 0 has no Case in FCodeToerror, so both boxes show "0" and the combo selection is
        ' not changed.
        TxtBxWCode.Text = FCodeToerror(0)
        TxtBxFCode.Text = FCodeToerror(0)
        TxtBxGeraeteStatus.Text = ""
        TxtBxBetriebsStatus.Text = ""


        TxtBxRestlaufzeit.Text = ""
        TxtBxFlammenstrom.Text = ""

        ' No repaint happens while the form is minimized; PictureBox2 then keeps whatever image it
        ' had.
        If Not Me.WindowState = FormWindowState.Minimized Then
            Dim bmp As System.Drawing.Bitmap
            Dim bounds As System.Drawing.Rectangle

            ' The target rectangle comes from the source image's own bounds, rounded up, while the
            ' bitmap takes the control's size. A source image larger than the control is clipped;
            ' a smaller one leaves the remaining area blank.
            bounds = System.Drawing.Rectangle.Ceiling(PictureBox1.Image.GetBounds(Nothing))
            bmp = New System.Drawing.Bitmap(PictureBox1.Width, PictureBox1.Height)
            PictureBox1.DrawToBitmap(bmp, bounds)

            Dim objGraphics As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(bmp)

            ' Each listed signal gets a white 16x16 circle at its GetLeftPos/GetTopPos position,
            ' so no lit state from earlier data survives the reset.
            objGraphics.FillEllipse(System.Drawing.Brushes.White, GetLeftPos("K1Data.EingangStart"), GetTopPos("K1Data.EingangStart"), 16, 16)
            objGraphics.FillEllipse(System.Drawing.Brushes.White, GetLeftPos("K1Data.EingangVentilieren"), GetTopPos("K1Data.EingangVentilieren"), 16, 16)
            objGraphics.FillEllipse(System.Drawing.Brushes.White, GetLeftPos("K1Data.EingangReset"), GetTopPos("K1Data.EingangReset"), 16, 16)
            objGraphics.FillEllipse(System.Drawing.Brushes.White, GetLeftPos("K1Data.EingangTC_POC"), GetTopPos("K1Data.EingangTC_POC"), 16, 16)
            objGraphics.FillEllipse(System.Drawing.Brushes.White, GetLeftPos("K1Data.EingangSK"), GetTopPos("K1Data.EingangSK"), 16, 16)
            objGraphics.FillEllipse(System.Drawing.Brushes.White, GetLeftPos("K1Data.EingangLuftMin"), GetTopPos("K1Data.EingangLuftMin"), 16, 16)
            objGraphics.FillEllipse(System.Drawing.Brushes.White, GetLeftPos("K1Data.EingangPurge"), GetTopPos("K1Data.EingangPurge"), 16, 16)
            objGraphics.FillEllipse(System.Drawing.Brushes.White, GetLeftPos("K1Data.EingangGasMin"), GetTopPos("K1Data.EingangGasMin"), 16, 16)
            objGraphics.FillEllipse(System.Drawing.Brushes.White, GetLeftPos("K1Data.EingangGasMax"), GetTopPos("K1Data.EingangGasMax"), 16, 16)
            objGraphics.FillEllipse(System.Drawing.Brushes.White, GetLeftPos("K1Data.EingangRMKlappe"), GetTopPos("K1Data.EingangRMKlappe"), 16, 16)
            objGraphics.FillEllipse(System.Drawing.Brushes.White, GetLeftPos("K1Data.EingangKlemme51"), GetTopPos("K1Data.EingangKlemme51"), 16, 16)
            objGraphics.FillEllipse(System.Drawing.Brushes.White, GetLeftPos("K1Data.EingangKlemme65"), GetTopPos("K1Data.EingangKlemme65"), 16, 16)
            objGraphics.FillEllipse(System.Drawing.Brushes.White, GetLeftPos("K1Data.EingangKlemme66"), GetTopPos("K1Data.EingangKlemme66"), 16, 16)
            objGraphics.FillEllipse(System.Drawing.Brushes.White, GetLeftPos("K1Data.EingangKlemme67"), GetTopPos("K1Data.EingangKlemme67"), 16, 16)
            objGraphics.FillEllipse(System.Drawing.Brushes.White, GetLeftPos("K1Data.EingangKlemme68"), GetTopPos("K1Data.EingangKlemme68"), 16, 16)

            objGraphics.FillEllipse(System.Drawing.Brushes.White, GetLeftPos("K1Data.Flammenbit1"), GetTopPos("K1Data.Flammenbit1"), 16, 16)


            objGraphics.FillEllipse(System.Drawing.Brushes.White, GetLeftPos("K1Data.AusgangBetrieb"), GetTopPos("K1Data.AusgangBetrieb"), 16, 16)
            objGraphics.FillEllipse(System.Drawing.Brushes.White, GetLeftPos("K1Data.AusgangStoerung"), GetTopPos("K1Data.AusgangStoerung"), 16, 16)
            objGraphics.FillEllipse(System.Drawing.Brushes.White, GetLeftPos("K1Data.AusgangZuendung"), GetTopPos("K1Data.AusgangZuendung"), 16, 16)
            objGraphics.FillEllipse(System.Drawing.Brushes.White, GetLeftPos("K1Data.AusgangV1"), GetTopPos("K1Data.AusgangV1"), 16, 16)
            objGraphics.FillEllipse(System.Drawing.Brushes.White, GetLeftPos("K1Data.AusgangV2"), GetTopPos("K1Data.AusgangV2"), 16, 16)
            objGraphics.FillEllipse(System.Drawing.Brushes.White, GetLeftPos("K1Data.AusgangV3"), GetTopPos("K1Data.AusgangV3"), 16, 16)
            objGraphics.FillEllipse(System.Drawing.Brushes.White, GetLeftPos("K1Data.AusgangV4"), GetTopPos("K1Data.AusgangV4"), 16, 16)
            objGraphics.FillEllipse(System.Drawing.Brushes.White, GetLeftPos("K1Data.AusgangGeblaese"), GetTopPos("K1Data.AusgangGeblaese"), 16, 16)
            objGraphics.FillEllipse(System.Drawing.Brushes.White, GetLeftPos("K1Data.AusgangReglerfreigabe"), GetTopPos("K1Data.AusgangReglerfreigabe"), 16, 16)
            objGraphics.FillEllipse(System.Drawing.Brushes.White, GetLeftPos("K1Data.AusgangKlappeAuf"), GetTopPos("K1Data.AusgangKlappeAuf"), 16, 16)
            objGraphics.FillEllipse(System.Drawing.Brushes.White, GetLeftPos("K1Data.AusgangKlappeZu"), GetTopPos("K1Data.AusgangKlappeZu"), 16, 16)
            objGraphics.FillEllipse(System.Drawing.Brushes.White, GetLeftPos("K1Data.AusgangKlappeZuend"), GetTopPos("K1Data.AusgangKlappeZuend"), 16, 16)

            ' The Graphics object is released before the bitmap is handed to PictureBox2, so
            ' drawing has finished before the control can paint it.
            objGraphics.Dispose()

            ' The old image is disposed only if it is not PictureBox1's image, because that image
            ' is the base for every later copy and must stay alive.
            Dim oldImage As System.Drawing.Image = PictureBox2.Image
            PictureBox2.Image = bmp
            If oldImage IsNot Nothing AndAlso oldImage IsNot PictureBox1.Image Then
                oldImage.Dispose()
            End If

        End If

    End Sub


    ''' <summary>
    ''' Starts or stops polling when the main tab changes. Nothing happens while the device is
    ''' offline, so the timer keeps its previous state then.
    ''' </summary>
    Private Sub TC_SelectedIndexChanged(sender As Object, e As EventArgs) Handles TC.SelectedIndexChanged


        Dim dataBytes(1) As Byte


        If myDevice.Identification.BeOnline Then
            Select Case TC.SelectedIndex

                Case 0
                    ResetProcessvalues()
                    ' Tab 0 clears the display first, then sends this fixed two-byte request.
                    ' K1Data is marked invalid before the request goes out, so the existing
                    ' contents are flagged as not current until new data arrives.
                    dataBytes = {&H4, &H1}
                    myDevice.K1Data.DataValid = False
                    myDevice.myDataInterface.DataExchangeRequest(myDevice, 1, dataBytes)
                    ' The timeout counter is zeroed together with each change of the timer, so a
                    ' new period of polling never inherits the count from an earlier one.
                    TimerProzesswerte.Enabled = True
                    iCountTimeout = 0
                Case Else
                    ' Leaving tab 0 stops process-value polling. Tabs 1 and 2 then run their
                    ' sub-tab handler so that the sub-tab already shown is serviced without a
                    ' click.
                    TimerProzesswerte.Enabled = False
                    iCountTimeout = 0
                    Disable_enable_buttons()
                    If TC.SelectedIndex = 1 Then
                        TCParameter_SelectedIndexChanged(Me, e)
                    End If
                    If TC.SelectedIndex = 2 Then
                        TCStat_SelectedIndexChanged(Me, e)
                    End If

            End Select
        End If

    End Sub

    ''' <summary>
    ''' Derives the manual-mode controls from CbBxHBModus, CbBxHBStep, the damper option and the
    ''' held state of the up/down buttons. It only reads state and sets control properties, so it
    ''' can be called again after any change.
    ''' </summary>
    Private Sub VisuHBStatus()


        ' Index 0 or no selection is the inactive state: the group is usable, but activation is
        ' only allowed when InterfaceTyp is 2, and all step buttons are hidden.
        If CbBxHBModus.SelectedIndex <= 0 Then

            GrpBxHB.Enabled = True
            BtnDeactivateHB.Enabled = False
            BtnActivateHB.Enabled = (myDevice.InterfaceTyp = 2)
            BtnDeactivateHB.Visible = False

            BtnHBOK.Visible = False
            BtnHBBack.Visible = False
            BtnHBReset.Visible = False
            BtnHBUp.Visible = False
            BtnHBDown.Visible = False
            GrpBxHBModeSoll.Visible = False

        Else
            ' Indexes 1 and 2 lock the whole group. Button visibility is not changed here, so it
            ' stays as set by the previous call.
            If CbBxHBModus.SelectedIndex <= 2 Then
                ' disable group box    Bedienung:Link Modus
                GrpBxHB.Enabled = False
                BtnDeactivateHB.Enabled = False
                BtnActivateHB.Enabled = False

            Else

                ' Index 3 and above is the active state: deactivation is allowed and the step
                ' buttons and target group are shown.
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

        ' OK, Back and Reset are usable exactly when deactivation is, which covers only the active
        ' state.
        BtnHBOK.Enabled = BtnDeactivateHB.Enabled
        BtnHBBack.Enabled = BtnDeactivateHB.Enabled
        BtnHBReset.Enabled = BtnDeactivateHB.Enabled
        If BtnDeactivateHB.Enabled Then
            ' The target selection can be changed only at step index 0 or with no step selected.
            GrpBxHBModeSoll.Enabled = (CbBxHBStep.SelectedIndex <= 0)

        Else
            GrpBxHBModeSoll.Enabled = False
        End If

        If GrpBxHBModeSoll.Enabled Then
            GrpBxHBModeSoll.Controls("RBtnKlappeJustieren").Enabled = myDevice.P40_Klappe
            If Not GrpBxHBModeSoll.Controls("RBtnKlappeJustieren").Enabled Then
                ' When the damper option is off, a checked damper-adjust choice is moved to the
                ' start choice, so no unavailable choice stays selected.
                If RBtnKlappeJustieren.Checked Then
                    RBtnAnlaufAnsteuern.Checked = True
                End If
            End If
        End If

        ' The five simulation check boxes are shown together, only in modes 3 or 4 at step 4;
        ' getSimuInputs reads them.
        ChckBxStartHB.Visible = ((CbBxHBModus.SelectedIndex = 3 Or CbBxHBModus.SelectedIndex = 4) And CbBxHBStep.SelectedIndex = 4)
        ChckBxVentilationHB.Visible = ((CbBxHBModus.SelectedIndex = 3 Or CbBxHBModus.SelectedIndex = 4) And CbBxHBStep.SelectedIndex = 4)
        ChckBxResetHB.Visible = ((CbBxHBModus.SelectedIndex = 3 Or CbBxHBModus.SelectedIndex = 4) And CbBxHBStep.SelectedIndex = 4)
        ChckBxBusOpenHB.Visible = ((CbBxHBModus.SelectedIndex = 3 Or CbBxHBModus.SelectedIndex = 4) And CbBxHBStep.SelectedIndex = 4)
        ChckBxBusCloseHB.Visible = ((CbBxHBModus.SelectedIndex = 3 Or CbBxHBModus.SelectedIndex = 4) And CbBxHBStep.SelectedIndex = 4)

        ' The damper combo box is shown for steps 10 to 23 in modes 3 or 4. It is editable only at
        ' step 10, while the target group is locked and BtnHBBack.Tag is 0.
        CbBxKlappeJust.Visible = (CbBxHBStep.SelectedIndex >= 10 And CbBxHBStep.SelectedIndex <= 23) And (CbBxHBModus.SelectedIndex = 3 Or CbBxHBModus.SelectedIndex = 4)
        CbBxKlappeJust.Enabled = (CbBxHBStep.SelectedIndex = 10 And Not GrpBxHBModeSoll.Enabled) And BtnHBBack.Tag = 0


        ' Without regulator release or without the damper option, a button is enabled only while
        ' it is held down, so an operator can finish a press in progress but cannot start a new
        ' one. Focus is set back to the held button so that it stays the active control.
        If Not bRegfreigabe Or Not myDevice.P40_Klappe Then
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

            ' With the damper option and a Tag of 1 on either button, both become usable again,
            ' each blocked only while the other is held.
            If myDevice.P40_Klappe And (BtnHBDown.Tag = 1 Or BtnHBUp.Tag = 1) Then
                BtnHBDown.Enabled = True
                BtnHBUp.Enabled = True
                BtnHBDown.Enabled = Not BtnHBUp_down
                BtnHBUp.Enabled = Not BtnHBDown_down
                If BtnHBDown.Enabled And BtnHBDown_down Then
                    Me.ActiveControl = BtnHBDown
                End If
                If BtnHBUp.Enabled And BtnHBUp_down Then
                    Me.ActiveControl = BtnHBUp
                End If
            End If

        Else
            ' In normal operation each button is blocked only while the opposite one is held. For
            ' example, holding Up disables Down and keeps focus on Up.
            BtnHBDown.Enabled = Not BtnHBUp_down
            BtnHBUp.Enabled = Not BtnHBDown_down
            If BtnHBDown.Enabled And BtnHBDown_down Then
                Me.ActiveControl = BtnHBDown
            End If
            If BtnHBUp.Enabled And BtnHBUp_down Then
                Me.ActiveControl = BtnHBUp
            End If
        End If


    End Sub
    ''' <summary>
    ''' Builds the simulated input byte from the check boxes. Bits 0 to 2 are start, ventilation and
    ''' reset; bits 6 and 7 are bus open and bus close; bits 3 to 5 are always 0. Start plus bus
    ''' close gives &amp;H81.
    ''' </summary>
    Private Sub getSimuInputs(ByRef aByte As Byte)
        ' The value passed in is discarded, so the result depends only on the current check box
        ' states.
        aByte = 0
        If ChckBxStartHB.Checked Then
            aByte = aByte Or 1
        End If
        If ChckBxVentilationHB.Checked Then
            aByte = aByte Or 2
        End If
        If ChckBxResetHB.Checked Then
            aByte = aByte Or 4
        End If
        If ChckBxBusOpenHB.Checked Then
            aByte = aByte Or &H40
        End If
        If ChckBxBusCloseHB.Checked Then
            aByte = aByte Or &H80
        End If
    End Sub

End Class
