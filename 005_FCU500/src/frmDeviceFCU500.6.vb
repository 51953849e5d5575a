' Runs the live process view and the parameter pages of an FCU500 device form. On each tick,
' TimerProzesswerte shows the K1 data block only once it is marked valid. It paints status dots
' onto a copy of the plant picture, derives the controller-release flags, then requests the next
' K1 block and sends heartbeat and info-number requests. If no valid block arrives within about
' two seconds, the display is reset and K1 is requested again. ShowParas and ShowHWParas map each
' received info number to a combo index or text field, drive the progress bar, and, once the list
' is complete, run the dependent-field routines and build the hardware string. DisableParas adapts
' controls to type codes in the window title, and GetCounterText finds a text for an info number
' in a combo box.
Option Strict Off
Option Explicit On
Imports PrideToInterfaces.Types
Imports PrideToInterfaces

Imports System.Threading

Partial Public Class frmDeviceFCU500
    Inherits System.Windows.Forms.Form
    Implements PrideToInterfaces.iSetLanguage

#Region "Prozesswerte"

    ''' <summary>
    ''' Does its main work only when K1Data.DataValid is true. It clears that flag and sends a fresh
    ''' K1 request at the end of that branch, so each block is shown once and iCountTimeout counts
    ''' ticks since the last request.
    ''' </summary>
    Private Sub TimerProzesswerte_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TimerProzesswerte.Tick
        ' Holds the two request bytes; it is overwritten with {3, sub-index} before each K1
        ' request.
        Dim InData As Byte() = New Byte(1) {}
        ' Starts at 0 and is only handed to getSimuInputs and sent in the step index 4 heartbeat
        ' branch; the other branches send a literal 0 instead.
        Dim HBData As Byte = Nothing      ' HeartBeat Ausgangsdaten
        Dim Bmp As Bitmap
        Dim BmpG As Graphics

        ' Counts every tick and is set back to 0 whenever a K1 request goes out; the check at the
        ' end of the sub turns it into elapsed milliseconds.
        iCountTimeout += 1

        If myDevice.K1Data.DataValid Then 'K1 ist Valid
            ' Each of the two Anzeige values is turned into one character with ChrW, and the pair
            ' is shown as a two-character code.
            RTBxAnzeige.Text = ChrW(myDevice.K1Data.Anzeige(0)) & ChrW(myDevice.K1Data.Anzeige(1))
            ' 65535 is treated as "no temperature value" and shown as dashes instead of a number.
            If myDevice.K1Data.Ofentemp = 65535 Then
                RTBxTemp.Text = "----"
            Else
                RTBxTemp.Text = myDevice.K1Data.Ofentemp.ToString
            End If

            ' Only the picture is skipped while minimized; the text fields below are still updated
            ' on every valid block.
            If WindowState <> FormWindowState.Minimized Then
                'Referenz auf Rechteck bez. Gr. d. Ipl
                Dim rect As Rectangle = Rectangle.Ceiling(PictureBox1.Image.GetBounds(Nothing))
                Bmp = New Bitmap(PictureBox1.Width, PictureBox1.Height)      ' New Bmp d. Größe der IPL
                ' Renders PictureBox1 with its image into Bmp, so the dots are drawn on a fresh
                ' copy each tick and the source picture stays untouched.
                PictureBox1.DrawToBitmap(Bmp, rect) ' ruft IPL auf bmp auf
                BmpG = Graphics.FromImage(Bmp)      ' Picture für Punkte erstellen

                ' Each dot takes its brush from GetColor and its position from
                ' GetLeftPos/GetTopPos, all keyed by the same name string, so one name decides
                ' both colour and place; every dot is 14.5 px wide.
                BmpG.FillEllipse(GetColor("K1Data.EingangStart"), GetLeftPos("K1Data.EingangStart"), GetTopPos("K1Data.EingangStart"), 14.5F, 14.5F)
                BmpG.FillEllipse(GetColor("K1Data.EingangVentilieren"), GetLeftPos("K1Data.EingangVentilieren"), GetTopPos("K1Data.EingangVentilieren"), 14.5F, 14.5F)
                BmpG.FillEllipse(GetColor("K1Data.EingangReset"), GetLeftPos("K1Data.EingangReset"), GetTopPos("K1Data.EingangReset"), 14.5F, 14.5F)

                ' The bus dots have no position entries of their own: they reuse the matching
                ' Eingang position shifted 28 px right. For example, if the start input sits at
                ' left 100, the bus start dot is drawn at 128 on the same row.
                BmpG.FillEllipse(GetColor("K1Data.BusStart"), GetLeftPos("K1Data.EingangStart") + 28, GetTopPos("K1Data.EingangStart"), 14.5F, 14.5F)
                BmpG.FillEllipse(GetColor("K1Data.BusVentilieren"), GetLeftPos("K1Data.EingangVentilieren") + 28, GetTopPos("K1Data.EingangVentilieren"), 14.5F, 14.5F)
                BmpG.FillEllipse(GetColor("K1Data.BusReset"), GetLeftPos("K1Data.EingangReset") + 28, GetTopPos("K1Data.EingangReset"), 14.5F, 14.5F)

                ' From firmware 3 onward, three more dots go into the bus column: flap open and
                ' closed at 22 and 43 px below the reset row, and the SPS dot on the flame-signal
                ' row.
                If FirmwareVersion >= 3 Then
                    BmpG.FillEllipse(GetColor("K1Data.BusKlappeAUF"), GetLeftPos("K1Data.EingangStart") + 28, GetTopPos("K1Data.EingangReset") + 22, 14.5F, 14.5F)
                    BmpG.FillEllipse(GetColor("K1Data.BusKlappeZU"), GetLeftPos("K1Data.EingangStart") + 28, GetTopPos("K1Data.EingangReset") + 43, 14.5F, 14.5F)
                    BmpG.FillEllipse(GetColor("K1Data.BusSPS"), GetLeftPos("K1Data.EingangStart") + 28, GetTopPos("K1Data.EingangRMFlammensignal"), 14.5F, 14.5F)
                End If

                BmpG.FillEllipse(GetColor("K1Data.EingangRMFlammensignal"), GetLeftPos("K1Data.EingangRMFlammensignal"), GetTopPos("K1Data.EingangRMFlammensignal"), 14.5F, 14.5F)

                BmpG.FillEllipse(GetColor("K1Data.EingangRMGeblaese"), GetLeftPos("K1Data.EingangRMGeblaese"), GetTopPos("K1Data.EingangRMGeblaese"), 14.5F, 14.5F)
                BmpG.FillEllipse(GetColor("K1Data.EingangTC"), GetLeftPos("K1Data.EingangTC"), GetTopPos("K1Data.EingangTC"), 14.5F, 14.5F)
                BmpG.FillEllipse(GetColor("K1Data.EingangNothalt"), GetLeftPos("K1Data.EingangNothalt"), GetTopPos("K1Data.EingangNothalt"), 14.5F, 14.5F)
                BmpG.FillEllipse(GetColor("K1Data.EingangGasMin"), GetLeftPos("K1Data.EingangGasMin"), GetTopPos("K1Data.EingangGasMin"), 14.5F, 14.5F)
                BmpG.FillEllipse(GetColor("K1Data.EingangGasMax"), GetLeftPos("K1Data.EingangGasMax"), GetTopPos("K1Data.EingangGasMax"), 14.5F, 14.5F)
                BmpG.FillEllipse(GetColor("K1Data.EingangLuftMin"), GetLeftPos("K1Data.EingangLuftMin"), GetTopPos("K1Data.EingangLuftMin"), 14.5F, 14.5F)
                BmpG.FillEllipse(GetColor("K1Data.EingangPurge"), GetLeftPos("K1Data.EingangPurge"), GetTopPos("K1Data.EingangPurge"), 14.5F, 14.5F)

                BmpG.FillEllipse(GetColor("K1Data.EingangRMKlappe"), GetLeftPos("K1Data.EingangRMKlappe"), GetTopPos("K1Data.EingangRMKlappe"), 14.5F, 14.5F)
                BmpG.FillEllipse(GetColor("K1Data.EingangKlemme51"), GetLeftPos("K1Data.EingangKlemme51"), GetTopPos("K1Data.EingangKlemme51"), 14.5F, 14.5F)

                BmpG.FillEllipse(GetColor("K1Data.EingangKlemme65"), GetLeftPos("K1Data.EingangKlemme65"), GetTopPos("K1Data.EingangKlemme65"), 14.5F, 14.5F)
                BmpG.FillEllipse(GetColor("K1Data.EingangKlemme66"), GetLeftPos("K1Data.EingangKlemme66"), GetTopPos("K1Data.EingangKlemme66"), 14.5F, 14.5F)

                BmpG.FillEllipse(GetColor("K1Data.EingangBetriebsbereit"), GetLeftPos("K1Data.EingangBetriebsbereit"), GetTopPos("K1Data.EingangBetriebsbereit"), 14.5F, 14.5F)
                BmpG.FillEllipse(GetColor("K1Data.EingangKlemme68"), GetLeftPos("K1Data.EingangKlemme68"), GetTopPos("K1Data.EingangKlemme68"), 14.5F, 14.5F)

                BmpG.FillEllipse(GetColor("K1Data.EingangSTB"), GetLeftPos("K1Data.EingangSTB"), GetTopPos("K1Data.EingangSTB"), 14.5F, 14.5F)
                BmpG.FillEllipse(GetColor("K1Data.EingangSTW"), GetLeftPos("K1Data.EingangSTW"), GetTopPos("K1Data.EingangSTW"), 14.5F, 14.5F)

                BmpG.FillEllipse(GetColor("K1Data.AusgangBetrieb"), GetLeftPos("K1Data.AusgangBetrieb"), GetTopPos("K1Data.AusgangBetrieb"), 14.5F, 14.5F)
                BmpG.FillEllipse(GetColor("K1Data.AusgangStoerung"), GetLeftPos("K1Data.AusgangStoerung"), GetTopPos("K1Data.AusgangStoerung"), 14.5F, 14.5F)
                BmpG.FillEllipse(GetColor("K1Data.AusgangPurge"), GetLeftPos("K1Data.AusgangPurge"), GetTopPos("K1Data.AusgangPurge"), 14.5F, 14.5F)
                BmpG.FillEllipse(GetColor("K1Data.AusgangSicherheitskette"), GetLeftPos("K1Data.AusgangSicherheitskette"), GetTopPos("K1Data.AusgangSicherheitskette"), 14.5F, 14.5F)
                BmpG.FillEllipse(GetColor("K1Data.AusgangHTBetrieb"), GetLeftPos("K1Data.AusgangHTBetrieb"), GetTopPos("K1Data.AusgangHTBetrieb"), 14.5F, 14.5F)
                BmpG.FillEllipse(GetColor("K1Data.AusgangLDS"), GetLeftPos("K1Data.AusgangLDS"), GetTopPos("K1Data.AusgangLDS"), 14.5F, 14.5F)
                BmpG.FillEllipse(GetColor("K1Data.AusgangV1"), GetLeftPos("K1Data.AusgangV1"), GetTopPos("K1Data.AusgangV1"), 14.5F, 14.5F)
                BmpG.FillEllipse(GetColor("K1Data.AusgangV2"), GetLeftPos("K1Data.AusgangV2"), GetTopPos("K1Data.AusgangV2"), 14.5F, 14.5F)
                BmpG.FillEllipse(GetColor("K1Data.AusgangV3"), GetLeftPos("K1Data.AusgangV3"), GetTopPos("K1Data.AusgangV3"), 14.5F, 14.5F)
                BmpG.FillEllipse(GetColor("K1Data.AusgangReglerfreigabe"), GetLeftPos("K1Data.AusgangReglerfreigabe"), GetTopPos("K1Data.AusgangReglerfreigabe"), 14.5F, 14.5F)
                BmpG.FillEllipse(GetColor("K1Data.AusgangKlappeAuf"), GetLeftPos("K1Data.AusgangKlappeAuf"), GetTopPos("K1Data.AusgangKlappeAuf"), 14.5F, 14.5F)
                BmpG.FillEllipse(GetColor("K1Data.AusgangKlappeZu"), GetLeftPos("K1Data.AusgangKlappeZu"), GetTopPos("K1Data.AusgangKlappeZu"), 14.5F, 14.5F)
                BmpG.FillEllipse(GetColor("K1Data.AusgangKlappeZuend"), GetLeftPos("K1Data.AusgangKlappeZuend"), GetTopPos("K1Data.AusgangKlappeZuend"), 14.5F, 14.5F)
                BmpG.FillEllipse(GetColor("K1Data.AusgangGeblaese"), GetLeftPos("K1Data.AusgangGeblaese"), GetTopPos("K1Data.AusgangGeblaese"), 14.5F, 14.5F)

                ' The Graphics object is released before the bitmap is handed to PictureBox2.
                BmpG.Dispose()
                ' The previous picture is kept so it can be released after the swap; otherwise a
                ' new bitmap would pile up on every tick.
                Dim oldImage As Image = PictureBox2.Image
                PictureBox2.Image = Bmp
                ' The old image is not disposed when it is the same object as PictureBox1.Image,
                ' because that image is still the source for the next copy.
                If oldImage IsNot Nothing AndAlso oldImage IsNot PictureBox1.Image Then oldImage.Dispose()
            End If
            ' Warning and fault codes are both turned into display text by FCodeToerror.
            TxtBxWCode.Text = FCodeToerror(myDevice.K1Data.WCode)
            TxtBxFCode.Text = FCodeToerror(myDevice.K1Data.FCode)
            ' GetCbbxText also selects the index in the combo. The release logic below reads
            ' cbBxBetriebsStatus.SelectedIndex, so these lines must run before it.
            TxtBxGeraeteStatus.Text = GetCbbxText(CbbxGeraeteStatus, myDevice.K1Data.StatusGeraet)
            TxtBxBetriebsStatus.Text = GetCbbxText(cbBxBetriebsStatus, myDevice.K1Data.StatusBetrieb)
            ' Restlaufzeit is in tenths. For 120, dividing by 10 gives 12, which prints without a
            ' fraction, so ".0" is appended to give "12.0"; for 125 the result already prints as
            ' 12.5 with the culture's decimal separator.
            If myDevice.K1Data.Restlaufzeit Mod 10 = 0 Then
                TxtBxRestlaufzeit.Text = (myDevice.K1Data.Restlaufzeit / 10).ToString & ".0"
            Else
                TxtBxRestlaufzeit.Text = (myDevice.K1Data.Restlaufzeit / 10).ToString
            End If

            ' Both calls are needed for their side effect: they select the step and mode in
            ' CbBxHBStep and CbBxHBModus, whose SelectedIndex values drive the release flag and
            ' the heartbeat branch below.
            Dim tmptxt As String = GetCbbxText(CbBxHBStep, myDevice.K1Data.StepHB)
            tmptxt = GetCbbxText(CbBxHBModus, myDevice.K1Data.ModusHB)

            ' Controller release: once set it holds while the burner is in operation, at maximum or
            ' minimum load or in the matching manual steps; it is set from operation or while the
            ' flap is driven in adjust mode.
            If bRegfreigabe Then
                ' Hysteresis: once set, the flag survives while status index 5, 11 or 15, or step
                ' index 17, 18, 20 or 21, is selected. Status index 5 can therefore keep an
                ' existing release, but cannot start one.
                bRegfreigabe = (cbBxBetriebsStatus.SelectedIndex = 11 Or cbBxBetriebsStatus.SelectedIndex = 5 Or cbBxBetriebsStatus.SelectedIndex = 15 Or CbBxHBStep.SelectedIndex = 17 Or CbBxHBStep.SelectedIndex = 18 Or CbBxHBStep.SelectedIndex = 20 Or CbBxHBStep.SelectedIndex = 21) Or ((CbBxKlappeJust.SelectedIndex = 3) And (BtnHBBack.Tag = 1))
            Else
                ' From the cleared state only status index 11 sets the flag, or flap adjust index
                ' 3 while BtnHBBack.Tag equals 1.
                bRegfreigabe = (cbBxBetriebsStatus.SelectedIndex = 11) Or ((CbBxKlappeJust.SelectedIndex = 3) And (BtnHBBack.Tag = 1))
            End If
            ' Unlike bRegfreigabe, this flag has no memory; it is recomputed from the status index
            ' alone on every valid block.
            bRegfreigabeButtons = cbBxBetriebsStatus.SelectedIndex = 11 Or cbBxBetriebsStatus.SelectedIndex = 5 Or cbBxBetriebsStatus.SelectedIndex = 15 Or cbBxBetriebsStatus.SelectedIndex = 17 Or cbBxBetriebsStatus.SelectedIndex = 18
            ' The checkbox simply mirrors the computed flag.
            ChkBxFreigabeButtons.Checked = bRegfreigabeButtons

            ' Re-reading each combo's own selected index returns its current item text, or an
            ' empty string when nothing is selected (-1).
            TxtBxProcessP69.Text = GetCbbxText(ParamCombo69, ParamCombo69.SelectedIndex)
            TxtBxProcessP70.Text = GetCbbxText(ParamCombo70, ParamCombo70.SelectedIndex)
            TxtBxProcessP71.Text = GetCbbxText(ParamCombo71, ParamCombo71.SelectedIndex)
            TxtBxProcessP72.Text = GetCbbxText(ParamCombo72, ParamCombo72.SelectedIndex)
            TxtBxProcessP73.Text = GetCbbxText(ParamCombo73, ParamCombo73.SelectedIndex)

            'Anzeige HB-Status
            InData = {3, myDevice.GetK1RequestSubIndex}
            'Abruf K1 und relevante Infonummern anstossen
            myDevice.K1Data.DataValid = False
            ' DataValid is cleared before the request, so the next tick's display branch runs only
            ' after a new response has set it again.
            myDevice.myDataInterface.DataExchangeRequest(myDevice, 1, InData)
            ' Restarts the timeout count because a request has just been sent.
            iCountTimeout = 0

            '###5B ausgeben, bzw. simulierte Eingänge in diesem Geraet
            VisuHBStatus()

            ' HBCounter wraps from 255 back to 0 here, before IncHBCnt is called.
            If HBCounter = 255 Then HBCounter = 0

            'TA032441 --> statt TimerK8.Tick verwendet: 
            IncHBCnt()

            'verschleift und verhakelt, daher in Routine IncHBCnt() transferiert
            'lesen sollte an einem bestimmten Poistion erfolgen, bei Änderung der EventId wird erneut gelesen -> siehe IncHBCnt()


            '######### FSM-Ausgabe im Heartbeat ###############
            'nur in CbBxHBStep Step B und in Modus C und D senden, vorausgesetzt im Modus D ist die Virtuelle Instanz ein FCU500
            'zur Zeit nur FC/FCU500,FCU551, incl ProSig, EsyTO und ZEO
            'wegen Tibox alle K8 EREQ HB werden mit OK quittiert, daher halbe Sekunde warten
            'Update: PrioCan als Slave erlaubt, Vermutung der EREQ-HB Bestätigung, siehe Update in VisuHBStatus() Routine
            'ist kein get_time und get_cycle, abs. konform
            'TA036974 keine FSM EREQ außer in Modus D --> AfterGlow und Irrelevant
            If (HBCounter Mod 8 = 0 Or CbBxHBStep.SelectedIndex = 4) Then
                ' The surrounding condition fires on counter values 0, 8, 16 and so on, or on
                ' every tick while step index 4 is selected. Only heartbeat mode index 3 or 4
                ' sends anything.
                If CbBxHBModus.SelectedIndex = 3 Or CbBxHBModus.SelectedIndex = 4 Then
                    ' In step index 4 the simulated inputs are gathered into HBData and sent with
                    ' the fixed value 13. Other steps send CurrentHBCmd followed by a zero data
                    ' byte.
                    If CbBxHBStep.SelectedIndex = 4 Then 'Modus D
                        'TA036974 Einbau Programmzweig Modus D
                        getSimuInputs(HBData)
                        ' Both calls share the same leading arguments, including HBMasterAdr and
                        ' the current HBCounter. They differ only in the command position and the
                        ' following data byte.
                        myDevice.myDataInterface.ServiceK8EnhancedRequest(myDevice, 10, 32770, 3, 1, HBMasterAdr, HBCounter, 13, HBData, 0, 0, 0, 0, 0)
                    Else
                        myDevice.myDataInterface.ServiceK8EnhancedRequest(myDevice, 10, 32770, 3, 1, HBMasterAdr, HBCounter, CurrentHBCmd, 0, 0, 0, 0, 0, 0)
                        'TA036974 0-Byte instatt Hbdata(iBackup) bei Modus A-C
                    End If
                End If
            End If
            'für Betriebszeit alle 16 heartbeats ansto0en

            If HBCounter Mod 16 = 0 Then
                ' Every sixteenth counter value (0, 16, 32 and so on) sends a one-entry read list.
                Dim list(0) As clsInfoNumberContent
                list(0) = New clsInfoNumberContent
                ' The entry's Content starts as &H8000, which is 32768.
                list(0).Content = 0 + &H8000
                list(0).Result = e_ErrorType.SUCCESS
                list(0).InfoNumber = 3810          'minimal geändert weil Branderstating nicht mehr möglich in abs, dort wird Brenner 0 hart auf Wert von 1 umgestellt
                ' This read goes on queue 50 rather than the K1 request's 1.
                myDevice.myDataInterface.ReadInfoNumbers_ID(myDevice, 50, list)           'Versand Queue 50 sonst HB verloren
            End If

        End If

        ' Converts the tick count into elapsed time. With a 500 ms interval, the fifth tick
        ' without a valid block gives 2500 > 2000 and triggers the reset.
        If iCountTimeout * TimerProzesswerte.Interval > 2000 Then
            ' Without this re-request, a lost response would leave DataValid false forever and the
            ' display branch above would never run again.
            ResetProcessvalues()           ' Anzeige auf Minusreihen stellen
            'Abruf K1 und relevante Infonummern anstossen
            InData = {3, myDevice.GetK1RequestSubIndex}
            myDevice.K1Data.DataValid = False
            myDevice.myDataInterface.DataExchangeRequest(myDevice, 1, InData)       ' K1 Data
            iCountTimeout = 0
        End If

    End Sub

    ''' <summary>
    ''' Expects the window title to contain a "(". The text after the first "(" is then searched for
    ''' type codes that switch controls and layout.
    ''' </summary>
    Private Sub DisableParas()
        Dim Typ As String()

        Typ = Split(Me.Text, "(", 2)

        ' Type code C1 only enables these P51–P59 controls; nothing here disables them for other
        ' types.
        If Typ(1).IndexOf("C1") > -1 Then
            ParamCombo51.Enabled = True
            ParamCombo53.Enabled = True
            ParamCombo54.Enabled = True
            ParamTextBox55.Enabled = True
            ParamTextBox56.Enabled = True
            ParamTextBox57.Enabled = True
            ParamTextBox59.Enabled = True
        End If

        ' With F1 or F2, GroupBox9 is shown and GroupBox11 then GroupBox10 are stacked below it
        ' with 5 px gaps. Their tab indices are swapped so the tab order follows the new vertical
        ' order. For example, GroupBox9 at top 10 with height 100 puts GroupBox11 at 115.
        If Typ(1).IndexOf("F1") > -1 Or Typ(1).IndexOf("F2") > -1 Then
            Dim itemp As Integer
            GroupBox9.Visible = True
            GroupBox11.Top = GroupBox9.Top + GroupBox9.Height + 5
            itemp = GroupBox11.TabIndex
            GroupBox11.TabIndex = GroupBox10.TabIndex
            'Neue Y-Position GroupBox10 berechnen
            GroupBox10.Top = GroupBox11.Top + GroupBox11.Height + 5
            GroupBox10.TabIndex = itemp
        End If

        ' With F0, GroupBox9 is hidden, GroupBox10 takes its place and GroupBox11 goes 5 px below
        ' GroupBox10.
        If Typ(1).IndexOf("F0") > -1 Then
            GroupBox9.Visible = False
            GroupBox10.Location = GroupBox9.Location
            GroupBox11.Top = GroupBox10.Top + GroupBox10.Height + 5
        End If

        ' F0 disables the whole P40–P47 group. Because of the ElseIf, the narrower F1 rule (P41
        ' and P42 only) applies only when F0 is absent.
        If Typ(1).IndexOf("F0") > -1 Then
            CbbxP40.Enabled = False
            CbbxP41.Enabled = False
            TxtBxP42.Enabled = False
            TxtBxP44.Enabled = False
            TxtBxP45.Enabled = False
            CbbxP46.Enabled = False
            TxtBxP47.Enabled = False
        ElseIf Typ(1).IndexOf("F1") > -1 Then ' Differenzdruck ?
            CbbxP41.Enabled = False
            TxtBxP42.Enabled = False

        End If
        ' P20,22,29 Sternschaltung 

        If Typ(1).IndexOf("H1") > -1 Then
            ' H1 enables P20 and P27.
            CbbxP20.Enabled = True
            CbbxP27.Enabled = True
        End If

        ''sondertyp MBAC505 kein Multifuel
        If Typ(1).IndexOf("505") > -1 Then
            ' This check runs last, so for a "505" type it disables CbbxP27 again even if H1
            ' enabled it above.
            ParamCombo10.Enabled = False
            CbbxP27.Enabled = False
            CbbxP29.Enabled = False
            ParamCombo71.Enabled = False
        End If
    End Sub


#Region "Aufrufen der einzelnen Parameter"

    ''' <summary>
    ''' Values above the last item clear the selection. A matching index is left alone rather than
    ''' assigned again. Negative values go straight to the ComboBox, which accepts -1 as "no
    ''' selection".
    ''' </summary>
    Private Sub SetIndex(ByRef cbbx As ComboBox, ByVal value As Short)
        'Parameter
        If (value > cbbx.Items.Count - 1) Then
            cbbx.SelectedIndex = -1
        Else
            If Not (cbbx.SelectedIndex = value) Then
                cbbx.SelectedIndex = value
            End If
        End If
    End Sub

    ''' <summary>
    ''' Also sets the combo's selection as a side effect. Values below 0 clear it and return "".
    ''' Values past the list clear it and return the number itself, so 7 on a five-item list gives
    ''' "7". Otherwise the item text is returned.
    ''' </summary>
    Private Function GetCbbxText(ByRef cbbx As ComboBox, ByVal value As Short) As String
        'Parameter
        If (value < 0) Then
            cbbx.SelectedIndex = -1
            Return ""
        ElseIf (value > cbbx.Items.Count - 1) Then
            cbbx.SelectedIndex = -1
            Return value.ToString
        Else
            cbbx.SelectedIndex = value
            Return cbbx.SelectedItem.ToString
        End If
    End Function

#End Region 'Aufrufen der einzelnen Parameter
#End Region 'Prozesswerte

#Region "Parameter"

    ''' <summary>
    ''' Walks the received list and handles only entries whose DataValid is true. InfoItems collects
    ''' distinct info numbers across calls, and count counts only numbers first seen in this call,
    ''' which feeds the progress bar.
    ''' </summary>
    Private Sub ShowParas(ByVal myList As clsDeviceFCU500.clsListInfonumbers, ByVal withDynamic As Boolean)
        Dim T As Integer
        Dim toFindInfo As UShort
        Dim count As Integer
        Dim iv As Integer = 0
        Dim iu As UShort = 0
        Dim Bd As Byte 'lsB
        Dim Bu As Byte 'msB
        Try
            For T = 0 To myList.ViewItemInfonumber.Length - 1
                If myList.ViewItemInfonumber(T).DataValid Then
                    toFindInfo = myList.ViewItemInfonumber(T).InfoNumber
                    If InfoItems.Contains(toFindInfo) = False Then
                        InfoItems.Add(toFindInfo)
                        count += 1
                    End If
                    ' A negative Userdata leaves iu at the value from the previous entry, or 0 for
                    ' the first entry.
                    iv = CInt(myList.ViewItemInfonumber(T).Userdata)
                    If Not (iv < 0) Then iu = CUShort(iv)
                    ' Busdata is split into low and high bytes; for example, 300 gives Bd 44 and
                    ' Bu 1, which clc_temp then takes high byte first.
                    Bd = CByte(myList.ViewItemInfonumber(T).Busdata Mod 256)
                    Bu = CByte(myList.ViewItemInfonumber(T).Busdata \ 256)

                    Select Case toFindInfo

                        Case 3157
                            SetIndex(ParamCombo10, iu)
                            'TA035912 begin
                        Case 3798 'IN125_MM
                            SetIndex(ParamCombo12, iu)
                        Case 3799 'Vormischflamme, Erweiterung auf 2 Vormischflammen
                            SetIndex(ParamCombo13, iu)
                        Case 3800 'IN126_MM
                            SetIndex(ParamCombo15, iu)
                        Case 3802 'IN127_MM
                            SetIndex(ParamCombo19, iu)
                            'TA035912 end
                        Case 3803           'P20 in abs GasMagnet
                            SetIndex(CbbxP20, iu)
                        Case 3804
                            SetIndex(CbbxP22, iu)
                        Case 4098
                            ' P23 and P26 pass True as a third argument to clc_temp, while P24 and
                            ' P25 use the two-argument form.
                            TxtBxP24.Text = myDevice.clc_temp(Bu, Bd).ToString
                        Case 4097
                            TxtBxP25.Text = myDevice.clc_temp(Bu, Bd).ToString
                        Case 4215
                            TxtBxP23.Text = myDevice.clc_temp(Bu, Bd, True).ToString
                        Case 4192
                            TxtBxP26.Text = myDevice.clc_temp(Bu, Bd, True).ToString
                        Case 3805
                            SetIndex(CbbxP27, iu)
                        Case 3138
                            SetIndex(CbbxP29, iu)
                        Case 3143         ' FW3_Obergrenze (Drehzahl max)
                            TxtBxP30.Text = myList.ViewItemInfonumber(T).Userdata.ToString
                        Case 4183            ' FW3_PreRun (FeuWiPreRunType selektron) warum P30 immer übernehmen? 
                            ' Unlike most combos, P31 is set from the raw Userdata rather than
                            ' from iu.
                            SetIndex(CbbxP31, myList.ViewItemInfonumber(T).Userdata)
                        Case 3806          ' P32
                            SetIndex(CbbxP32, iu)
                        Case 3807                ' FWx_MinRelDrehzahl
                            TxtBxP34.Text = myList.ViewItemInfonumber(T).Userdata.ToString
                        Case 3808
                            SetIndex(CbbxP35, iu)
                        Case 518
                            TxtBxP37.Text = myList.ViewItemInfonumber(T).Userdata.ToString
                        Case 3809
                            SetIndex(CbbxP38, iu)
                        Case 3810                   'P40 
                            SetIndex(CbbxP40, iu)
                        Case 3811
                            SetIndex(CbbxP41, iu)
                        Case 3812
                            TxtBxP42.Text = myList.ViewItemInfonumber(T).Userdata.ToString
                        Case 3813                   'P44
                            TxtBxP44.Text = myList.ViewItemInfonumber(T).Userdata.ToString

                        Case 3814  'P45
                            TxtBxP45.Text = myList.ViewItemInfonumber(T).Userdata.ToString
                        Case 4184            'P46 Timeout
                            SetIndex(CbbxP46, iu)
                        Case 3815
                            TxtBxP47.Text = myList.ViewItemInfonumber(T).Userdata.ToString
                            ' Overwrites the line above with Userdata divided by 60 using integer
                            ' division, so 150 is shown as 2.
                            TxtBxP47.Text = (CLng(myList.ViewItemInfonumber(T).Userdata) \ 60).ToString

                        Case 3816
                            SetIndex(ParamCombo51, iu)
                        Case 3817   'P53 (0: normal <--> 1: Vorreglung)
                            SetIndex(ParamCombo53, iu)
                        Case 3818 'P54 für W500 P52 für FCU500 ifdef in om.hpp die Unterscheidung machen

                            SetIndex(ParamCombo54, iu)


                        Case 3819
                            ParamTextBox55.Text = myList.ViewItemInfonumber(T).Userdata.ToString

                        Case 3820
                            ParamTextBox56.Text = myList.ViewItemInfonumber(T).Userdata.ToString

                        Case 3821 'Shutoff P57 defaultwert 150 sek.
                            ParamTextBox57.Text = myList.ViewItemInfonumber(T).Userdata.ToString

                        Case 3822
                            ParamTextBox59.Text = myList.ViewItemInfonumber(T).Userdata.ToString
                        Case 4325
                            TxtBxP60.Text = myList.ViewItemInfonumber(T).Userdata.ToString
                        Case 3127                ' P62 bzw. P88 in TAB('AL')
                            ParamTextBox62.Text = myList.ViewItemInfonumber(T).Userdata.ToString
                        Case 3823       'Identifikationsschalter
                            ParamTextBox63.Text = myList.ViewItemInfonumber(T).Userdata.ToString
                        Case 3824
                            ParamTextBox65.Text = myList.ViewItemInfonumber(T).Userdata.ToString
                        Case 3140     'P67 einstellbar PFS/Ruheschalter
                            SetIndex(ParamCombo67, iu)

                        Case 2660           '  Hubschieber Only P69 aus Kaskade an/aus 
                            SetIndex(ParamCombo69, iu)
                        Case 2661    ' Hubschieber Only temperature limit high
                            SetIndex(ParamCombo70, iu)
                        Case 2662      '  Hubschieber Only temperature limit low
                            SetIndex(ParamCombo71, iu)
                        Case 2663           ' Hubschieber Only P72 2 steps 3 steps Modulating
                            SetIndex(ParamCombo72, iu)
                        Case 2664           'englisch oder deutsch
                            SetIndex(ParamCombo73, iu)
                        Case 3825           'P75 Betriebsart Tst modifiziert über eine FSM wenn in "Stellglied inaktiv nach 3 Min Nachlauf" Betrieblos wird bzw. cont Betrieb
                            SetIndex(ParamCombo75, iu)

                        Case 4250      'P80
                            SetIndex(CbbxP80, iu)

                        Case 3875
                            ' The three thermocouple maximum temperatures are kept in fields
                            ' rather than in controls.
                            cMaxTemp_Thermo_TypK = myList.ViewItemInfonumber(T).Userdata
                        Case 3876
                            cMaxTemp_Thermo_TypN = myList.ViewItemInfonumber(T).Userdata
                        Case 3877
                            cMaxTemp_Thermo_TypS = myList.ViewItemInfonumber(T).Userdata
                        ' TimerK5 is stopped before the modal message is shown.
                        Case Else
                            TimerK5.Enabled = False
                            MessageBox.Show("Unbehandelte Infonummer(ShowParas): " & toFindInfo.ToString)
                    End Select
                End If
            Next T
            ' The progress bar stays visible while fewer new numbers than its maximum have
            ' arrived. Its value is set only for a count between 1 and maximum - 1, otherwise to
            ' 0.
            ProgBarParas.Visible = (count < ProgBarParas.Maximum)

            If (count < ProgBarParas.Maximum) And (count > 0) Then ProgBarParas.Value = count Else ProgBarParas.Value = 0
            If withDynamic Then
                ' Completeness is judged by the last entry of myDevice.K5Paras, not of myList. The
                ' dependent routines then run once, DisableParas first and P80_changed only from
                ' firmware 3 on.
                If myDevice.K5Paras.ViewItemInfonumber(myDevice.K5Paras.ViewItemInfonumber.Length - 1).DataValid Then 'Last Paraentry rescanned        values 
                    'to avoid flood with more or less asynchroneous actions: alles in Timer mit local routines behandeln s. kitp
                    DisableParas()
                    P20_changed()
                    P22_changed()
                    P32_changed()
                    P71Dynamic()
                    check_p38()
                    P35_changed()
                    P40_changed()
                    P51_changed()
                    P53_changed()
                    P54_changed()
                    If FirmwareVersion >= 3 Then P80_changed()

                    Set_Temperature_Unit()
                End If
            End If
        Catch ex As Exception
            ' Any exception stops processing of the remaining entries and is only reported in a
            ' message box.
            MessageBox.Show("Error in Showparas " & ex.ToString)
        End Try
    End Sub

#End Region '

#Region "Getvalue"

    ''' <summary>
    ''' Rebuilds HWParasStr from "FCU" on every call and appends parts in list order. The string is
    ''' published to the title, the event, the label and the identification only at info number
    ''' 3166, so entries placed after 3166 do not reach those copies.
    ''' </summary>
    Private Sub ShowHWParas()
        Dim T As Integer
        Dim toFindInfo As UShort
        Dim count As Integer
        Dim strArray() As String

        ' Resetting here keeps repeated calls from appending the same parts twice.
        HWParasStr = "FCU"

        For T = 0 To myDevice.K5HWParas.ViewItemInfonumber.Length - 1
            If myDevice.K5HWParas.ViewItemInfonumber(T).DataValid Then
                ' Unlike ShowParas, every valid entry is counted, not only numbers seen for the
                ' first time.
                count += 1
                toFindInfo = myDevice.K5HWParas.ViewItemInfonumber(T).InfoNumber

                Select Case toFindInfo

                    Case 3167
                        ' GetFW is called before FwStr is appended below.
                        GetFW() 'hwparasstr richten
                        TxtBxHWPara1.Text = myDevice.K5HWParas.ViewItemInfonumber(T).Userdata.ToString
                        HWParasStr &= myDevice.K5HWParas.ViewItemInfonumber(T).Userdata.ToString & " "
                        HWParasStr &= FwStr & " "
                    Case 3176
                        SetIndex(CbBxHWPara2, myDevice.K5HWParas.ViewItemInfonumber(T).Userdata)
                    Case 3826                     'Qfextens
                        SetIndex(CbBxHWPara3, myDevice.K5HWParas.ViewItemInfonumber(T).Userdata)
                        ' Only the text before the first ":" is added. For example, an item "A1:
                        ' text" contributes "A1 ", and an item without a colon contributes its
                        ' whole text.
                        strArray = Split(CbBxHWPara3.Text, ":", 2)
                        HWParasStr &= strArray(0) & " "
                    Case 3827
                        SetIndex(CbBxHWPara4, myDevice.K5HWParas.ViewItemInfonumber(T).Userdata)
                        strArray = Split(CbBxHWPara4.Text, ":", 2)
                        HWParasStr &= strArray(0) & " "
                    Case 3828                            'HPC_mod
                        SetIndex(CbBxHWPara5, myDevice.K5HWParas.ViewItemInfonumber(T).Userdata)
                        strArray = Split(CbBxHWPara5.Text, ":", 2)
                        HWParasStr &= strArray(0) & " "
                    Case 3829 'NC Extensionplatine           Hubschieber, hier disqualifiziert
                        SetIndex(CbBxHWPara6, myDevice.K5HWParas.ViewItemInfonumber(T).Userdata)
                        strArray = Split(CbBxHWPara6.Text, ":", 2)
                        HWParasStr &= strArray(0) & " "
                    Case 3166
                        ' Any Userdata above 0 checks the box, and the checked state appends
                        ' "Z0001" after "Kx".
                        ChkBxHWPara7.Checked = myDevice.K5HWParas.ViewItemInfonumber(T).Userdata > 0
                        HWParasStr &= ("Kx")
                        If ChkBxHWPara7.Checked Then HWParasStr &= "Z0001"
                        ' Requirement:   existing HWParasStr
                        SetFrmText()
                        ' Raised only after the title has been set from the finished string.
                        RaiseEvent frmHWParasChanged(0, 5, 0, 0)
                        LblHWParasStr.Text = HWParasStr
                        ' The same finished string is shown in the label and stored in the device
                        ' identification.
                        myDevice.Identification.HWConfigStr = HWParasStr
                        ' tab F dynamic designation. 
                        DynamicTabs()
                    Case Else
                        TimerK5.Enabled = False
                        MessageBox.Show("Unbehandelte Infonummer(ShowHWParas): " & toFindInfo.ToString)
                End Select
            End If
        Next T
        ' Same progress-bar rule as in ShowParas.
        ProgBarParas.Visible = (count < ProgBarParas.Maximum)
        If (count < ProgBarParas.Maximum) And (count > 0) Then ProgBarParas.Value = count Else ProgBarParas.Value = 0
    End Sub

#End Region

#Region "Sonstiges"

    ''' <summary>
    ''' Scans CbBxCounterTexts item by item and selects each one while testing it, so the combo ends
    ''' on the match or on the last item. The first item containing the number's digits wins, and
    ''' this is a substring test, so 12 also matches an item holding 123. An input of 0 returns "No
    ''' Text 0" at once.
    ''' </summary>
    Public Function GetCounterText(ByVal iInfoNr As UShort) As String
        Dim i As Integer
        Dim guiItem As String
        Dim guiItemText As String

        guiItemText = "No Text " & iInfoNr.ToString
        If iInfoNr = 0 Then Return guiItemText
        For i = 0 To CbBxCounterTexts.Items.Count - 1
            CbBxCounterTexts.SelectedIndex = i
            guiItem = CbBxCounterTexts.SelectedItem
            If guiItem.Contains(iInfoNr.ToString) Then   ' then return, hier kann noch an Sonderzeichen gearbeitet werden
                ' The first five characters, for example "1234 ", are dropped, so "1234 Counter"
                ' gives "Counter". Items of four characters or fewer give an empty text instead.
                If guiItem.Length > 4 Then
                    guiItemText = guiItem.Remove(0, 5)
                Else
                    guiItemText = ""
                End If
                Exit For
            Else
                ' Restores the fallback text after each non-matching item, so it is returned when
                ' nothing matches.
                guiItemText = "No Text " & iInfoNr.ToString
            End If
        Next
        Return guiItemText
    End Function

#End Region
End Class
