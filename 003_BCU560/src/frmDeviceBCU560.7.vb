' Supports the BCU560 device form with signal-lamp drawing, fault-code text and control state.
' GetTopPos supplies the vertical coordinate of each named lamp; ResetProcessvalues pairs it with
' GetLeftPos to paint every lamp white, or with the GetColor brush for the bus lamps, onto a copy
' of PictureBox1 and shows that copy in PictureBox2. FCodeToerror and ECodeToerror turn numeric
' codes into display text, the first through the items of CbBxFCode and the second through
' GetFcodeText. TC_SelectedIndexChanged runs ResetProcessvalues before each data request for tab 0
' and stops polling for the other tabs. VisuHBStatus derives the enabled and visible state of the
' manual-mode controls from the two mode combo boxes, the device flags and the held state of the
' Up and Down buttons.
#Region " Imports "

Imports System
Imports PrideToInterfaces
Imports System.Windows.Forms

#End Region

Partial Public Class frmDeviceBCU560
    Inherits System.Windows.Forms.Form
    Implements iSetLanguage

#Region " Private methods "

    ''' <summary>
    ''' Returns the Y coordinate for a lamp name in the same units GetLeftPos uses for X. Input and
    ''' output names reuse values, for example EingangStart and AusgangBetrieb1 both give 25.5, so
    ''' the top value alone does not tell two lamps apart.
    ''' </summary>
    Private Function GetTopPos(ByVal aName As String) As Single
        Select Case aName
            Case "K1Data.EingangStart"
                Return 25.5
            Case "K1Data.EingangVentilieren"
                Return 47.8
            Case "K1Data.EingangReset"
                Return 69
            Case "K1Data.EingangStart_HB"
                Return 92.5
            Case "K1Data.EingangMenox"
                Return 120.8
            Case "K1Data.EingangTC_POC"
                Return 218
            Case "K1Data.EingangSK"
                Return 262
            Case "K1Data.EingangDW_Luft"
                Return 297
            Case "K1Data.EingangDW_Purge"
                Return 318
            Case "K1Data.EingangDI_HT"
                Return 340
            Case "K1Data.EingangPurge"
                Return 361
            Case "K1Data.EingangRMKlappe"
                Return 395
            Case "K1Data.EingangKlemme51"
                Return 425
            Case "K1Data.EingangKlemme65"
                Return 446.5
            Case "K1Data.EingangKlemme66"
                Return 468.5
            Case "K1Data.EingangKlemme67"
                Return 490
            Case "K1Data.EingangKlemme68"
                Return 512.5
            ' The two flame-bit lamps use 30 and 113, which are not near the input rows of the
            ' same names.
            Case "K1Data.Flammenbit1"
                Return 30
            Case "K1Data.Flammenbit2"
                Return 113
            Case "K1Data.AusgangBetrieb1"
                Return 25.5
            Case "K1Data.AusgangBetrieb2"
                Return 48
            Case "K1Data.AusgangBetriebsmeldung"
                Return 73.8
            Case "K1Data.AusgangStoerung"
                Return 97.8
            Case "K1Data.AusgangBereit_NichtStoerung"
                Return 121.8
            Case "K1Data.AusgangZuendung"
                Return 155
            Case "K1Data.AusgangLV"
                Return 200.5
            Case "K1Data.AusgangV4"
                Return 250
            Case "K1Data.AusgangV3"
                Return 287.5
            Case "K1Data.AusgangV2"
                Return 325
            Case "K1Data.AusgangV1"
                Return 363.5
            Case "K1Data.AusgangGeblaese"
                Return 404
            Case "K1Data.AusgangReglerfreigabe"
                Return 435
            Case "K1Data.AusgangKlappeZuend"
                Return 456
            Case "K1Data.AusgangKlappeZu"
                Return 478
            Case "K1Data.AusgangKlappeAuf"
                Return 500
            ' Any name not listed gives 0, so a misspelled or new name draws its lamp at the top
            ' edge with no error.
            Case Else
                Return 0
        End Select
    End Function

    ''' <summary>
    ''' Maps a fault code to an item index in CbBxFCode and returns that item's text, so the wording
    ''' lives in the combo box items and not here. Selecting the item is a side effect: it moves the
    ''' combo's selection and raises its SelectedIndexChanged event. Example: 2822 and 2823 both
    ''' give index 5 and so show the same text.
    ''' </summary>
    Private Function FCodeToerror(ByVal FCode As System.UInt16) As String
        ' Every matched case below assigns a value from 1 to 85. Several indexes are shared by
        ' codes spread over separate cases, so search the whole Select before reusing or changing
        ' one.
        Dim iFehlerIndex As Int32

        Select Case FCode
            Case 3875
                iFehlerIndex = 1 'Fehler
            Case 2819
                iFehlerIndex = 2 'Fehler
            Case 2820
                iFehlerIndex = 3 'Fehler
            Case 2821
                iFehlerIndex = 4 'Fehler
            Case 2822, 2823
                iFehlerIndex = 5 'Fehler
            Case 2561
                iFehlerIndex = 6 'Fehler
            Case 2564
                iFehlerIndex = 7 'Fehler
            Case 2565
                iFehlerIndex = 8 'Fehler
            Case 2566
                iFehlerIndex = 9 'Fehler
            Case 2567
                iFehlerIndex = 10 'Fehler
            Case 2568
                iFehlerIndex = 11 'Fehler
            Case 2569
                iFehlerIndex = 12 'Fehler
            Case 2583
                iFehlerIndex = 13 'Fehler
            Case 2596
                iFehlerIndex = 14 'Fehler
            Case 2610
                iFehlerIndex = 15 'Fehler
            Case 4453
                iFehlerIndex = 16 'Fehler
            Case 4460
                iFehlerIndex = 17 'Fehler
            Case 2670
                iFehlerIndex = 18 'Betrieebs Fehler Ventilcheck
            Case 2671
                iFehlerIndex = 19 'Betrieebs Fehler Ventilcheck
            Case 2672
                iFehlerIndex = 20 'Betrieebs Fehler Ventilcheck
            Case 2673
                iFehlerIndex = 21 'Betrieebs Fehler Ventilcheck
            Case 2674
                iFehlerIndex = 22 'Betrieebs Fehler Ventilcheck
            Case 2675
                iFehlerIndex = 23 'Betrieebs Fehler Ventilcheck
            Case 2676
                iFehlerIndex = 24 'Betrieebs Fehler Ventilcheck
            Case 2677
                iFehlerIndex = 25 'Betrieebs Fehler Ventilcheck
            Case 2678
                iFehlerIndex = 26 'Betrieebs Fehler Ventilcheck
            Case 2679
                iFehlerIndex = 27 'Betrieebs Fehler Ventilcheck
            Case 2680
                iFehlerIndex = 28 'Betrieebs Fehler Ventilcheck
            Case 2690
                iFehlerIndex = 29 'LastCheck
            Case 2691
                iFehlerIndex = 30 'LastCheck
            Case 2692
                iFehlerIndex = 31 'LastCheck
            Case 2693
                iFehlerIndex = 32 'LastCheck
            Case 2694
                iFehlerIndex = 33 'LastCheck
            Case 2695
                iFehlerIndex = 34 'LastCheck
            Case 2696
                iFehlerIndex = 35 'LastCheck
            Case 2697
                iFehlerIndex = 36 'LastCheck
            Case 2698
                iFehlerIndex = 37 'LastCheck
            Case 2699
                iFehlerIndex = 38 'LastCheck
            Case 2700
                iFehlerIndex = 39 'LastCheck
            Case 2701
                iFehlerIndex = 40 'LastCheck
            Case 2702
                iFehlerIndex = 41 'LastCheck
            Case 2703
                iFehlerIndex = 42 'LastCheck
            Case 2704
                iFehlerIndex = 43 'LastCheck
            Case 2705
                iFehlerIndex = 44 'LastCheck
            Case 2706
                iFehlerIndex = 45 'LastCheck
            Case 2707
                iFehlerIndex = 46 'LastCheck
            Case 2708
                iFehlerIndex = 47 'LastCheck
            Case 2709
                iFehlerIndex = 48 'LastCheck
            Case 3200
                iFehlerIndex = 49 'FSG live check.
            Case 3201
                iFehlerIndex = 50 'FSG live check.
            Case 3232
                iFehlerIndex = 51 'Safety reflow, kein leser code Fehler !!!!!
            Case 3233
                iFehlerIndex = 52 'Safety reflow
            Case 3234
                iFehlerIndex = 53 'Safety reflow
            Case 3235
                iFehlerIndex = 54 'Safety reflow
            Case 3236
                iFehlerIndex = 55 'Safety reflow
            Case 2315
                iFehlerIndex = 56 'Betriebsfehler Flammenüberwachung, Rückmeldung Klappe
            Case 2357
                iFehlerIndex = 57 'AUSGANG_BEREIT Lifecheck
            Case 3871, 3872, 3873
                iFehlerIndex = 58 'System kennung ?
            ' Codes 96 and 97 are among the few small values mapped here, next to 87, 89, 99 and
            ' 255 further down.
            Case 96, 97
                iFehlerIndex = 59 'P4x - Fehler ohne Fehlerspeicherung.
            Case 3892
                iFehlerIndex = 60 'P8x Fehler nicht relevant für F5065.
            Case 4659
                iFehlerIndex = 61 'Ustellwert
            Case 4661, 4662
                iFehlerIndex = 62 'Hartefehler
            Case 4660
                iFehlerIndex = 63 'Softwarefehler
            Case 4663
                iFehlerIndex = 64 'Initialisierungsfehler
            Case 4658
                iFehlerIndex = 65 'Sicherheitsabschaltungsfehler
            ' Index 66 is also assigned at the cases for 1379, 2659, 2915, 4451, for 1123, 1664,
            ' 3427 and for 255, so all of these give the same text.
            Case 99
                iFehlerIndex = 66
            Case 4821
                iFehlerIndex = 67 'Time_out_Betriebsanforderung
            Case 4809
                iFehlerIndex = 68
            ' Gives the same index as 4809 in the case above, so 4809 and these nine codes all
            ' show item 68.
            Case 4810, 4811, 4812, 4813, 4814, 4818, 4819, 4820, 4822
                iFehlerIndex = 68
            Case 3920
                iFehlerIndex = 69 ' Klappe TOP during lastcheck
            Case 3921, 3923, 3924
                iFehlerIndex = 70
            Case 1379, 2659, 2915, 4451
                iFehlerIndex = 66
            Case 3264
                iFehlerIndex = 71 'Fehler -> TSG
            Case 1123, 1664, 3427
                iFehlerIndex = 66
            Case 3891
                iFehlerIndex = 72 'Klappen Kalibrierungs Fehler
            Case 1312
                iFehlerIndex = 73 'Klappen Kalibrierungs Fehler Adaption at check point
            Case 2049, 2050, 2052, 2056, 2064, 2080, 2112
                iFehlerIndex = 74 'Klappen Kalibrierungs Fehler Adaption
            ' Index 75 is also reached from 1114, 1122 and 1189 further down.
            Case 87
                iFehlerIndex = 75
            Case 863 'Sn Fehler
                iFehlerIndex = 76
            Case 3934, 3941, 3942, 3943, 3944, 3945, 3946, 3947, 3948, 3949, 3950, 3951, 3952, 3953, 3954, 3955, 3956, 4034
                iFehlerIndex = 77
            Case 3332, 3589, 3590
                iFehlerIndex = 78
            Case 3591
                iFehlerIndex = 79
            Case 3331
                iFehlerIndex = 80
            Case 3330, 3586
                iFehlerIndex = 81
            Case 3877
                iFehlerIndex = 82
            Case 3876
                iFehlerIndex = 83
            Case 1633, 3329, 3585
                iFehlerIndex = 84
            Case 1114, 1122, 1189
                iFehlerIndex = 75
            ' Nine unrelated codes share index 85.
            Case 89, 601, 857, 1369, 2393, 2649, 2905, 3265, 3929
                iFehlerIndex = 85
            Case 255
                iFehlerIndex = 66
            ' An unmapped code returns its decimal number as text, for example 1000 gives "1000",
            ' and leaves the combo selection unchanged.
            Case Else
                Return FCode.ToString
        End Select
        If iFehlerIndex < 0 Then Return "--"
        ' CbBxFCode must hold at least 86 items because the highest index used is 85; a shorter
        ' list makes setting SelectedIndex throw ArgumentOutOfRangeException.
        Me.CbBxFCode.SelectedIndex = iFehlerIndex
        Return Me.CbBxFCode.SelectedItem.ToString
    End Function

    ''' <summary>
    ''' Builds the text for a code from GetFcodeText and replaces every semicolon with a colon and a
    ''' space, so "A;B" becomes "A: B".
    ''' </summary>
    Private Function ECodeToerror(ByVal FCode As System.UInt16) As String
        Dim sCodeText As String = GetFcodeText(FCode)
        If sCodeText.Contains(";") Then
            sCodeText = sCodeText.Replace(";", ": ")
        End If
        ' Runs after the replacement, so it matches only when the looked-up text is exactly
        ' "unknown 0" with no semicolon in it. That turns code 0 into an empty box.
        If sCodeText = "unknown 0" Then sCodeText = ""

        Return sCodeText
    End Function

    ''' <summary>
    ''' Clears the text boxes of the process-value tab. The warning and fault boxes receive the text
    ''' for code 0, which is empty when the lookup yields "unknown 0". When the form is not
    ''' minimized it also repaints the lamp overlay with neutral colours.
    ''' </summary>
    Private Sub ResetProcessvalues()
        Me.RTBxAnzeige.Text = ""
        Me.TxtBxWCode.Text = ECodeToerror(0)
        Me.TxtBxFCode.Text = ECodeToerror(0)
        Me.TxtBxGeraeteStatus.Text = ""
        Me.TxtBxBetriebsStatus.Text = ""
        Me.TxtBxFlammenstrom.Text = ""
        Me.TxtBxFlammenstrom2.Text = ""
        Me.TxtBxRestlaufzeit.Text = ""
        ' While minimized the redraw is skipped and PictureBox2 keeps its last image until the
        ' next call.
        If Me.WindowState <> FormWindowState.Minimized Then
            Dim aRec As New Rectangle
            ' Rounds the image bounds up to whole pixels, so a width of 400.3 becomes 401; the
            ' value assigned by New Rectangle is replaced here.
            aRec = Rectangle.Ceiling(PictureBox1.Image.GetBounds(Nothing))
            ' The bitmap takes the size of the control, not of the image, so with an image larger
            ' than the PictureBox the copied area is cut off at the control's edge.
            Dim bmp As New Bitmap(PictureBox1.Width, PictureBox1.Height) 'Creates Bitmap With size of the control
            PictureBox1.DrawToBitmap(bmp, aRec) 'Draws picturebox to bitmap without transparant parts
            Dim g As Graphics = Graphics.FromImage(bmp)

            ' Every lamp is a 16 by 16 circle whose top-left corner is at (GetLeftPos, GetTopPos)
            ' for its name; white stands for the reset state.
            g.FillEllipse(Brushes.White, GetLeftPos("K1Data.EingangStart"), GetTopPos("K1Data.EingangStart"), 16.0F, 16.0F)
            g.FillEllipse(Brushes.White, GetLeftPos("K1Data.EingangVentilieren"), GetTopPos("K1Data.EingangVentilieren"), 16.0F, 16.0F)
            g.FillEllipse(Brushes.White, GetLeftPos("K1Data.EingangReset"), GetTopPos("K1Data.EingangReset"), 16.0F, 16.0F)
            g.FillEllipse(Brushes.White, GetLeftPos("K1Data.EingangStart_HB"), GetTopPos("K1Data.EingangStart_HB"), 16.0F, 16.0F)
            g.FillEllipse(Brushes.White, GetLeftPos("K1Data.EingangMenox"), GetTopPos("K1Data.EingangMenox"), 16.0F, 16.0F)

            ' The bus lamps sit 27 units to the right of the matching input lamp and are filled
            ' with the brush GetColor returns for the Bus name rather than white. Start and
            ' Start_HB are raised 0.8 units from their input row.
            g.FillEllipse(GetColor("K1Data.BusStart"), GetLeftPos("K1Data.EingangStart") + 27.0F, GetTopPos("K1Data.EingangStart") - 0.8F, 16.0F, 16.0F)
            g.FillEllipse(GetColor("K1Data.BusVentilieren"), GetLeftPos("K1Data.EingangVentilieren") + 27.0F, GetTopPos("K1Data.EingangVentilieren"), 16.0F, 16.0F)
            g.FillEllipse(GetColor("K1Data.BusReset"), GetLeftPos("K1Data.EingangReset") + 27.0F, GetTopPos("K1Data.EingangReset"), 16.0F, 16.0F)
            g.FillEllipse(GetColor("K1Data.BusStart_HB"), GetLeftPos("K1Data.EingangStart_HB") + 27.0F, GetTopPos("K1Data.EingangStart_HB") - 0.8F, 16.0F, 16.0F)
            g.FillEllipse(GetColor("K1Data.BusMenox"), GetLeftPos("K1Data.EingangMenox") + 27.0F, GetTopPos("K1Data.EingangMenox"), 16.0F, 16.0F)

            ' Remaining input lamps, which have no bus counterpart in this drawing.
            g.FillEllipse(Brushes.White, GetLeftPos("K1Data.EingangTC_POC"), GetTopPos("K1Data.EingangTC_POC"), 16.0F, 16.0F)
            g.FillEllipse(Brushes.White, GetLeftPos("K1Data.EingangSK"), GetTopPos("K1Data.EingangSK"), 16.0F, 16.0F)
            g.FillEllipse(Brushes.White, GetLeftPos("K1Data.EingangDW_Luft"), GetTopPos("K1Data.EingangDW_Luft"), 16.0F, 16.0F)
            g.FillEllipse(Brushes.White, GetLeftPos("K1Data.EingangDW_Purge"), GetTopPos("K1Data.EingangDW_Purge"), 16.0F, 16.0F)
            g.FillEllipse(Brushes.White, GetLeftPos("K1Data.EingangDI_HT"), GetTopPos("K1Data.EingangDI_HT"), 16.0F, 16.0F)
            g.FillEllipse(Brushes.White, GetLeftPos("K1Data.EingangPurge"), GetTopPos("K1Data.EingangPurge"), 16.0F, 16.0F)
            g.FillEllipse(Brushes.White, GetLeftPos("K1Data.EingangRMKlappe"), GetTopPos("K1Data.EingangRMKlappe"), 16.0F, 16.0F)
            g.FillEllipse(Brushes.White, GetLeftPos("K1Data.EingangKlemme51"), GetTopPos("K1Data.EingangKlemme51"), 16.0F, 16.0F)
            g.FillEllipse(Brushes.White, GetLeftPos("K1Data.EingangKlemme65"), GetTopPos("K1Data.EingangKlemme65"), 16.0F, 16.0F)
            g.FillEllipse(Brushes.White, GetLeftPos("K1Data.EingangKlemme66"), GetTopPos("K1Data.EingangKlemme66"), 16.0F, 16.0F)
            g.FillEllipse(Brushes.White, GetLeftPos("K1Data.EingangKlemme67"), GetTopPos("K1Data.EingangKlemme67"), 16.0F, 16.0F)
            g.FillEllipse(Brushes.White, GetLeftPos("K1Data.EingangKlemme68"), GetTopPos("K1Data.EingangKlemme68"), 16.0F, 16.0F)

            ' Flame-bit lamps, reset like the inputs.
            g.FillEllipse(Brushes.White, GetLeftPos("K1Data.Flammenbit1"), GetTopPos("K1Data.Flammenbit1"), 16.0F, 16.0F)
            g.FillEllipse(Brushes.White, GetLeftPos("K1Data.Flammenbit2"), GetTopPos("K1Data.Flammenbit2"), 16.0F, 16.0F)

            ' Output lamps. GetTopPos orders the valves V4 to V1 from top to bottom, while the
            ' calls here run V1 to V4.
            g.FillEllipse(Brushes.White, GetLeftPos("K1Data.AusgangBetrieb1"), GetTopPos("K1Data.AusgangBetrieb1"), 16.0F, 16.0F)
            g.FillEllipse(Brushes.White, GetLeftPos("K1Data.AusgangBetrieb2"), GetTopPos("K1Data.AusgangBetrieb2"), 16.0F, 16.0F)
            g.FillEllipse(Brushes.White, GetLeftPos("K1Data.AusgangBetriebsmeldung"), GetTopPos("K1Data.AusgangBetriebsmeldung"), 16.0F, 16.0F)
            g.FillEllipse(Brushes.White, GetLeftPos("K1Data.AusgangStoerung"), GetTopPos("K1Data.AusgangStoerung"), 16.0F, 16.0F)
            g.FillEllipse(Brushes.White, GetLeftPos("K1Data.AusgangBereit_NichtStoerung"), GetTopPos("K1Data.AusgangBereit_NichtStoerung"), 16.0F, 16.0F)
            g.FillEllipse(Brushes.White, GetLeftPos("K1Data.AusgangZuendung"), GetTopPos("K1Data.AusgangZuendung"), 16.0F, 16.0F)
            g.FillEllipse(Brushes.White, GetLeftPos("K1Data.AusgangLV"), GetTopPos("K1Data.AusgangLV"), 16.0F, 16.0F)
            g.FillEllipse(Brushes.White, GetLeftPos("K1Data.AusgangV1"), GetTopPos("K1Data.AusgangV1"), 16.0F, 16.0F)
            g.FillEllipse(Brushes.White, GetLeftPos("K1Data.AusgangV2"), GetTopPos("K1Data.AusgangV2"), 16.0F, 16.0F)
            g.FillEllipse(Brushes.White, GetLeftPos("K1Data.AusgangV3"), GetTopPos("K1Data.AusgangV3"), 16.0F, 16.0F)
            g.FillEllipse(Brushes.White, GetLeftPos("K1Data.AusgangV4"), GetTopPos("K1Data.AusgangV4"), 16.0F, 16.0F)
            g.FillEllipse(Brushes.White, GetLeftPos("K1Data.AusgangGeblaese"), GetTopPos("K1Data.AusgangGeblaese"), 16.0F, 16.0F)
            g.FillEllipse(Brushes.White, GetLeftPos("K1Data.AusgangReglerfreigabe"), GetTopPos("K1Data.AusgangReglerfreigabe"), 16.0F, 16.0F)
            g.FillEllipse(Brushes.White, GetLeftPos("K1Data.AusgangKlappeAuf"), GetTopPos("K1Data.AusgangKlappeAuf"), 16.0F, 16.0F)
            g.FillEllipse(Brushes.White, GetLeftPos("K1Data.AusgangKlappeZu"), GetTopPos("K1Data.AusgangKlappeZu"), 16.0F, 16.0F)
            g.FillEllipse(Brushes.White, GetLeftPos("K1Data.AusgangKlappeZuend"), GetTopPos("K1Data.AusgangKlappeZuend"), 16.0F, 16.0F)

            ' Releases the drawing surface before the bitmap is handed to PictureBox2.
            g.Dispose()
            ' The new bitmap is assigned before the old image is disposed, so PictureBox2 never
            ' points at a disposed image. The old one is kept alive when it is the very object
            ' shown in PictureBox1, since disposing it would break that control.
            Dim oldImage As Image = PictureBox2.Image
            PictureBox2.Image = bmp
            If oldImage IsNot Nothing AndAlso oldImage IsNot PictureBox1.Image Then oldImage.Dispose()
        End If

    End Sub

    ''' <summary>
    ''' Reacts to a tab change only while the device is marked online; when it is offline nothing
    ''' changes, so timers keep their previous state.
    ''' </summary>
    Private Sub TC_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TC.SelectedIndexChanged
        ' The two-element array is replaced by the request payload before use.
        Dim b(1) As Byte
        If myDevice.Identification.BeOnline = True Then
            Select Case Me.TC.SelectedIndex
                Case 0
                    ' The display is cleared before the new request, so old values do not remain
                    ' on screen while the answer is outstanding.
                    ResetProcessvalues()

                    b = New Byte() {5, 1}
                    ' DataValid is set to False before the request goes out, so any reader of the
                    ' flag sees False until something sets it True again.
                    myDevice.K1Data.DataValid = False
                    myDevice.myDataInterface.DataExchangeRequest(myDevice, 1, b)
                    Me.TimerProzesswerte.Enabled = True
                    ' The process-value timer and the timeout counter are restarted together, so
                    ' the count starts from zero for each request.
                    iCountTimeout = 0

                ' Leaving the process-value tab stops its polling timer and refreshes the buttons
                ' before any tab-specific work.
                Case Else
                    Me.TimerProzesswerte.Enabled = False
                    iCountTimeout = 0
                    Call Disable_enable_buttons()
                    If Me.TC.SelectedIndex = 1 Then
                        ' Runs the parameter sub-tab handler directly, with the form as sender, so
                        ' the selected parameter page is loaded without a click on it.
                        Call TCParameter_SelectedIndexChanged(Me, e)
                    End If
                    If Me.TC.SelectedIndex = 2 Then
                        ' Starts stream counter 13, sets DataRW(9) and locks TCStat only when
                        ' neither aDataRead(3) nor aDataRead(8) is set. Example: with 3 unset and
                        ' 8 set, this block is skipped.
                        If Not aDataRead(3) And Not aDataRead(8) Then
                            myDevice.StartStreamCounter(13)
                            DataRW(9) = True
                            Me.TCStat.Enabled = False
                        End If
                        ' If either aDataRead(3) or aDataRead(4) is still unset, TimerK5 is
                        ' started; only when both are set is the statistics sub-tab handler called
                        ' at once.
                        If Not aDataRead(3) Or Not aDataRead(4) Then
                            Me.TimerK5.Enabled = True
                        Else
                            Call TCStat_SelectedIndexChanged(Me, e)
                        End If
                    End If
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Sets the manual-mode controls from CbBxHBModus in three ranges: 0 or below, which also
    ''' covers -1 when nothing is selected, gives the idle layout; 1 and 2 lock the group; 3 and
    ''' above show the full control set.
    ''' </summary>
    Private Sub VisuHBStatus()
        Select Case CbBxHBModus.SelectedIndex
            Case Is <= 0
                GrpBxHB.Enabled = True
                BtnDeactivateHB.Enabled = False
                ' In the idle layout, activation is offered only when InterfaceTyp equals 2.
                BtnActivateHB.Enabled = myDevice.InterfaceTyp = 2
                BtnDeactivateHB.Visible = False
                BtnHBOK.Visible = False
                BtnHBBack.Visible = False
                BtnHBReset.Visible = False
                BtnHBUp.Visible = False
                BtnHBDown.Visible = False

                GrpBxHBModeSoll.Visible = False
            ' Indexes 1 and 2 change only enabled states and leave visibility as the last call set
            ' it.
            Case Is <= 2
                GrpBxHB.Enabled = False
                BtnDeactivateHB.Enabled = False
                BtnActivateHB.Enabled = False


            Case Else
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
        End Select

        ' OK, Back and Reset follow the deactivate button, so they are enabled only in the range
        ' from 3 upwards.
        BtnHBOK.Enabled = BtnDeactivateHB.Enabled
        BtnHBBack.Enabled = BtnDeactivateHB.Enabled
        BtnHBReset.Enabled = BtnDeactivateHB.Enabled

        If BtnDeactivateHB.Enabled Then
            ' The setpoint group is usable only when no step, or the first step, is selected in
            ' CbBxHBStep.
            GrpBxHBModeSoll.Enabled = CbBxHBStep.SelectedIndex <= 0
        Else
            GrpBxHBModeSoll.Enabled = False
        End If

        If GrpBxHBModeSoll.Enabled Then

            ' The flap-adjust option is enabled only when P40_Klappe is True. If it is disabled
            ' while checked, the selection moves to RBtnAnlaufAnsteuern so no disabled option
            ' stays selected.
            GrpBxHBModeSoll.Controls("RBtnKlappeJustieren").Enabled = myDevice.P40_Klappe
            If Not GrpBxHBModeSoll.Controls("RBtnKlappeJustieren").Enabled Then
                If RBtnKlappeJustieren.Checked Then RBtnAnlaufAnsteuern.Checked = True
            End If
        End If
        ' The manual input check boxes show only for mode 3 or 4 at step 4. Some appear only for a
        ' model string found in the form caption, for example "(BCU580" adds the second start box,
        ' and a caption with "F1" or "F2" anywhere adds the bus open and close boxes.
        Dim bVisible As Boolean = (CbBxHBModus.SelectedIndex = 3 Or CbBxHBModus.SelectedIndex = 4) And CbBxHBStep.SelectedIndex = 4
        ChckBxStartHB.Visible = bVisible
        ChckBxVentilationHB.Visible = bVisible
        ChckBxResetHB.Visible = bVisible
        ChckBxStart2HB.Visible = bVisible And Me.Text.Contains("(BCU580")
        ChckBxMenoxHB.Visible = bVisible And Me.Text.Contains("(BCU565")
        ChckBxBusOpenHB.Visible = bVisible And (Me.Text.Contains("F1") Or Me.Text.Contains("F2"))
        ChckBxBusCloseHB.Visible = bVisible And (Me.Text.Contains("F1") Or Me.Text.Contains("F2"))
        ChckBxPurgeHB.Visible = bVisible


        ' The flap-adjust list is visible for steps 10 to 23 in mode 3 or 4, but can be changed
        ' only at step 10, with the setpoint group disabled and BtnHBBack.Tag equal to 0.
        CbBxKlappeJust.Visible = CbBxHBStep.SelectedIndex >= 10 And CbBxHBStep.SelectedIndex <= 23 And (CbBxHBModus.SelectedIndex = 3 Or CbBxHBModus.SelectedIndex = 4)
        Me.CbBxKlappeJust.Enabled = CbBxHBStep.SelectedIndex = 10 And Not GrpBxHBModeSoll.Enabled And Me.BtnHBBack.Tag = 0

        ' Without regulator release or without P40_Klappe, each of Up and Down stays enabled only
        ' while it is held, so a press already in progress keeps its button and focus.
        If bRegfreigabe = False Or myDevice.P40_Klappe = False Then
            BtnHBDown.Enabled = False
            BtnHBUp.Enabled = False
            BtnHBDown.Enabled = BtnHBDown_down
            BtnHBUp.Enabled = BtnHBUp_down
            If BtnHBDown.Enabled And BtnHBDown_down Then ActiveControl = BtnHBDown
            If BtnHBUp.Enabled And BtnHBUp_down Then ActiveControl = BtnHBUp
            ' With P40_Klappe and a Tag of 1 on either button, Up and Down are re-enabled with
            ' mutual exclusion: each is disabled only while the other is held.
            If (myDevice.P40_Klappe = True) And ((BtnHBDown.Tag = 1) Or (BtnHBUp.Tag = 1)) Then
                BtnHBDown.Enabled = True
                BtnHBUp.Enabled = True
                BtnHBDown.Enabled = Not BtnHBUp_down
                BtnHBUp.Enabled = Not BtnHBDown_down
                If BtnHBDown.Enabled And BtnHBDown_down Then ActiveControl = BtnHBDown
                If BtnHBUp.Enabled And BtnHBUp_down Then ActiveControl = BtnHBUp
            End If
        Else
            ' Normal case with the same mutual exclusion. Example: with Up held, Down is disabled,
            ' Up stays enabled and receives focus.
            BtnHBDown.Enabled = Not BtnHBUp_down
            BtnHBUp.Enabled = Not BtnHBDown_down
            If BtnHBDown.Enabled And BtnHBDown_down Then ActiveControl = BtnHBDown
            If BtnHBUp.Enabled And BtnHBUp_down Then ActiveControl = BtnHBUp
        End If

    End Sub
#End Region

End Class
