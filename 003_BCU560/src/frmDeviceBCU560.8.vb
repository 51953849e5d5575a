' A timer poll copies the device's K1Data snapshot into this form: when a snapshot is valid it
' paints status dots onto a copy of PictureBox1's picture shown in PictureBox2, mirrors bits into
' checkboxes, fills text boxes and ProcessEdit slots, then clears DataValid and sends the next
' data exchange request. Depending on HBCounter and the HB mode and step combo boxes, the same
' tick also sends a service request, using getSimuInputs for the payload byte in one step, and
' reads an info number. If no valid reply arrives for over 2000 ms of ticks, process values are
' reset and the request is sent again. DisableParas enables parameter controls from tokens in the
' form caption, while SetIndex and GetCbbxText turn raw device numbers into combo box selections
' and display text.
Partial Public Class frmDeviceBCU560
    Inherits System.Windows.Forms.Form
    Implements PrideToInterfaces.iSetLanguage

    ' Function can be used to collekt all actual kontakt states of checkboxes and so on! (Servicebus)
    Private Sub getSimuInputs(ByRef aByte As Byte)
        ' Starts from zero so each call gives a fresh byte with one bit per checked box; unchecked
        ' boxes leave their bit clear. The bits are distinct, so the order of the Ifs doesn't
        ' matter. Example: Start and BusOpen checked gives &H2 Or &H40 = &H42.
        aByte = &H0
        If ChckBxStartHB.Checked Then aByte = aByte Or &H2
        If ChckBxVentilationHB.Checked Then aByte = aByte Or &H4
        If ChckBxResetHB.Checked Then aByte = aByte Or &H1
        If ChckBxPurgeHB.Checked Then aByte = aByte Or &H8
        If ChckBxStart2HB.Checked Then aByte = aByte Or &H10
        If ChckBxMenoxHB.Checked Then aByte = aByte Or &H20
        If ChckBxBusOpenHB.Checked Then aByte = aByte Or &H40
        If ChckBxBusCloseHB.Checked Then aByte = aByte Or &H80
    End Sub

    ''' <summary>
    ''' Called on every timer tick, whether or not a reply has arrived; the valid-data block and the
    ''' timeout check below are independent of each other.
    ''' </summary>
    Private Sub TimerProzesswerte_Tick(sender As System.Object, e As System.EventArgs) Handles TimerProzesswerte.Tick
        Dim Request(1) As Byte
        Dim myImage As Bitmap
        Dim myRect As Rectangle
        Dim newGraphics As Graphics
        Dim pixel As GraphicsUnit
        Dim restlaufzeit As UInt16
        Dim restlaufzeitString As String

        ' Counts ticks since the last request was sent; it returns to 0 only where a request goes
        ' out, so it measures how long the form has waited for a reply.
        iCountTimeout += 1
        ' DataValid is cleared below before each new request, so this block handles each received
        ' snapshot once and is skipped until the flag is set true again.
        If myDevice.K1Data.DataValid Then
            'LEDs zeichnen
            'Text schreiben
            RTBxAnzeige.Text = ChrW(CInt(myDevice.K1Data.Anzeige(0))) & ChrW(CInt(myDevice.K1Data.Anzeige(1)))

            ' Only the picture is skipped while minimized; checkboxes, text boxes and the requests
            ' below still run.
            If (Not Me.WindowState = FormWindowState.Minimized) Then
                'neues Bitmap mit Grösse des Bildes erstellen
                myRect = Rectangle.Ceiling(PictureBox1.Image.GetBounds(pixel))
                ' GetBounds writes its unit into pixel and gives the image bounds used as the copy
                ' rectangle, while the bitmap itself has the size of the PictureBox1 control.
                myImage = New Bitmap(PictureBox1.Width, PictureBox1.Height)

                'Bild auslesen
                PictureBox1.DrawToBitmap(myImage, myRect)

                ' Dots are drawn on the copy, not on PictureBox1's image, so PictureBox1 stays the
                ' unchanged background for every tick.
                newGraphics = Graphics.FromImage(myImage)

                ' Each dot uses the same key string for its colour and its position, so a new
                ' signal needs matching entries for GetColor, GetLeftPos and GetTopPos.
                newGraphics.FillEllipse(GetColor("K1Data.EingangStart"), GetLeftPos("K1Data.EingangStart"), GetTopPos("K1Data.EingangStart"), 14.5F, 14.5F)
                newGraphics.FillEllipse(GetColor("K1Data.EingangVentilieren"), GetLeftPos("K1Data.EingangVentilieren"), GetTopPos("K1Data.EingangVentilieren"), 14.5F, 14.5F)
                newGraphics.FillEllipse(GetColor("K1Data.EingangReset"), GetLeftPos("K1Data.EingangReset"), GetTopPos("K1Data.EingangReset"), 14.5F, 14.5F)
                newGraphics.FillEllipse(GetColor("K1Data.EingangStart_HB"), GetLeftPos("K1Data.EingangStart_HB"), GetTopPos("K1Data.EingangStart_HB"), 14.5F, 14.5F)
                newGraphics.FillEllipse(GetColor("K1Data.EingangMenox"), GetLeftPos("K1Data.EingangMenox"), GetTopPos("K1Data.EingangMenox"), 14.5F, 14.5F)
                ' Bus dots have no position keys of their own: each reuses the matching Eingang
                ' dot's position shifted 27 px right, and the Start and Start_HB ones also 0.8 px
                ' up.
                newGraphics.FillEllipse(GetColor("K1Data.BusStart"), GetLeftPos("K1Data.EingangStart") + 27, GetTopPos("K1Data.EingangStart") - 0.8F, 14.5F, 14.5F)
                newGraphics.FillEllipse(GetColor("K1Data.BusVentilieren"), GetLeftPos("K1Data.EingangVentilieren") + 27, GetTopPos("K1Data.EingangVentilieren"), 14.5F, 14.5F)
                newGraphics.FillEllipse(GetColor("K1Data.BusReset"), GetLeftPos("K1Data.EingangReset") + 27, GetTopPos("K1Data.EingangReset"), 14.5F, 14.5F)
                newGraphics.FillEllipse(GetColor("K1Data.BusStart_HB"), GetLeftPos("K1Data.EingangStart_HB") + 27, GetTopPos("K1Data.EingangStart_HB") - 0.8F, 14.5F, 14.5F)
                newGraphics.FillEllipse(GetColor("K1Data.BusMenox"), GetLeftPos("K1Data.EingangMenox") + 27, GetTopPos("K1Data.EingangMenox"), 14.5F, 14.5F)
                ' The flap bus dots sit in the column of the bus Start dot, 76.8 and 97.8 px below
                ' the Reset dot's top.
                newGraphics.FillEllipse(GetColor("K1Data.BusKlappeAUF"), GetLeftPos("K1Data.EingangStart") + 27, GetTopPos("K1Data.EingangReset") + 76.8F, 14.5F, 14.5F)
                newGraphics.FillEllipse(GetColor("K1Data.BusKlappeZU"), GetLeftPos("K1Data.EingangStart") + 27, GetTopPos("K1Data.EingangReset") + 97.8F, 14.5F, 14.5F)
                newGraphics.FillEllipse(GetColor("K1Data.EingangTC_POC"), GetLeftPos("K1Data.EingangTC_POC"), GetTopPos("K1Data.EingangTC_POC"), 14.5F, 14.5F)
                newGraphics.FillEllipse(GetColor("K1Data.EingangSK"), GetLeftPos("K1Data.EingangSK"), GetTopPos("K1Data.EingangSK"), 14.5F, 14.5F)
                newGraphics.FillEllipse(GetColor("K1Data.EingangDW_Luft"), GetLeftPos("K1Data.EingangDW_Luft"), GetTopPos("K1Data.EingangDW_Luft"), 14.5F, 14.5F)
                newGraphics.FillEllipse(GetColor("K1Data.EingangDW_Purge"), GetLeftPos("K1Data.EingangDW_Purge"), GetTopPos("K1Data.EingangDW_Purge"), 14.5F, 14.5F)
                newGraphics.FillEllipse(GetColor("K1Data.EingangDI_HT"), GetLeftPos("K1Data.EingangDI_HT"), GetTopPos("K1Data.EingangDI_HT"), 14.5F, 14.5F)
                newGraphics.FillEllipse(GetColor("K1Data.EingangPurge"), GetLeftPos("K1Data.EingangPurge"), GetTopPos("K1Data.EingangPurge"), 14.5F, 14.5F)
                newGraphics.FillEllipse(GetColor("K1Data.EingangRMKlappe"), GetLeftPos("K1Data.EingangRMKlappe"), GetTopPos("K1Data.EingangRMKlappe"), 14.5F, 14.5F)
                newGraphics.FillEllipse(GetColor("K1Data.EingangKlemme51"), GetLeftPos("K1Data.EingangKlemme51"), GetTopPos("K1Data.EingangKlemme51"), 14.5F, 14.5F)
                newGraphics.FillEllipse(GetColor("K1Data.EingangKlemme65"), GetLeftPos("K1Data.EingangKlemme65"), GetTopPos("K1Data.EingangKlemme65"), 14.5F, 14.5F)
                newGraphics.FillEllipse(GetColor("K1Data.EingangKlemme66"), GetLeftPos("K1Data.EingangKlemme66"), GetTopPos("K1Data.EingangKlemme66"), 14.5F, 14.5F)
                newGraphics.FillEllipse(GetColor("K1Data.EingangKlemme67"), GetLeftPos("K1Data.EingangKlemme67"), GetTopPos("K1Data.EingangKlemme67"), 14.5F, 14.5F)
                newGraphics.FillEllipse(GetColor("K1Data.EingangKlemme68"), GetLeftPos("K1Data.EingangKlemme68"), GetTopPos("K1Data.EingangKlemme68"), 14.5F, 14.5F)
                newGraphics.FillEllipse(GetColor("K1Data.Flammenbit1"), GetLeftPos("K1Data.Flammenbit1"), GetTopPos("K1Data.Flammenbit1"), 14.5F, 14.5F)
                newGraphics.FillEllipse(GetColor("K1Data.Flammenbit2"), GetLeftPos("K1Data.Flammenbit2"), GetTopPos("K1Data.Flammenbit2"), 14.5F, 14.5F)
                newGraphics.FillEllipse(GetColor("K1Data.AusgangBetrieb1"), GetLeftPos("K1Data.AusgangBetrieb1"), GetTopPos("K1Data.AusgangBetrieb1"), 14.5F, 14.5F)
                newGraphics.FillEllipse(GetColor("K1Data.AusgangBetrieb2"), GetLeftPos("K1Data.AusgangBetrieb2"), GetTopPos("K1Data.AusgangBetrieb2"), 14.5F, 14.5F)
                newGraphics.FillEllipse(GetColor("K1Data.AusgangBetriebsmeldung"), GetLeftPos("K1Data.AusgangBetriebsmeldung"), GetTopPos("K1Data.AusgangBetriebsmeldung"), 14.5F, 14.5F)
                newGraphics.FillEllipse(GetColor("K1Data.AusgangStoerung"), GetLeftPos("K1Data.AusgangStoerung"), GetTopPos("K1Data.AusgangStoerung"), 14.5F, 14.5F)
                newGraphics.FillEllipse(GetColor("K1Data.AusgangBereit_NichtStoerung"), GetLeftPos("K1Data.AusgangBereit_NichtStoerung"), GetTopPos("K1Data.AusgangBereit_NichtStoerung"), 14.5F, 14.5F)
                newGraphics.FillEllipse(GetColor("K1Data.AusgangZuendung"), GetLeftPos("K1Data.AusgangZuendung"), GetTopPos("K1Data.AusgangZuendung"), 14.5F, 14.5F)
                ' This dot is drawn at 16 px, larger than the 14.5 px used for all the others.
                newGraphics.FillEllipse(GetColor("K1Data.AusgangLV"), GetLeftPos("K1Data.AusgangLV"), GetTopPos("K1Data.AusgangLV"), 16, 16)
                newGraphics.FillEllipse(GetColor("K1Data.AusgangV1"), GetLeftPos("K1Data.AusgangV1"), GetTopPos("K1Data.AusgangV1"), 14.5F, 14.5F)
                newGraphics.FillEllipse(GetColor("K1Data.AusgangV2"), GetLeftPos("K1Data.AusgangV2"), GetTopPos("K1Data.AusgangV2"), 14.5F, 14.5F)
                newGraphics.FillEllipse(GetColor("K1Data.AusgangV3"), GetLeftPos("K1Data.AusgangV3"), GetTopPos("K1Data.AusgangV3"), 14.5F, 14.5F)
                newGraphics.FillEllipse(GetColor("K1Data.AusgangV4"), GetLeftPos("K1Data.AusgangV4"), GetTopPos("K1Data.AusgangV4"), 14.5F, 14.5F)
                newGraphics.FillEllipse(GetColor("K1Data.AusgangGeblaese"), GetLeftPos("K1Data.AusgangGeblaese"), GetTopPos("K1Data.AusgangGeblaese"), 14.5F, 14.5F)
                newGraphics.FillEllipse(GetColor("K1Data.AusgangReglerfreigabe"), GetLeftPos("K1Data.AusgangReglerfreigabe"), GetTopPos("K1Data.AusgangReglerfreigabe"), 14.5F, 14.5F)
                newGraphics.FillEllipse(GetColor("K1Data.AusgangKlappeZuend"), GetLeftPos("K1Data.AusgangKlappeZuend"), GetTopPos("K1Data.AusgangKlappeZuend"), 14.5F, 14.5F)
                newGraphics.FillEllipse(GetColor("K1Data.AusgangKlappeZu"), GetLeftPos("K1Data.AusgangKlappeZu"), GetTopPos("K1Data.AusgangKlappeZu"), 14.5F, 14.5F)
                newGraphics.FillEllipse(GetColor("K1Data.AusgangKlappeAuf"), GetLeftPos("K1Data.AusgangKlappeAuf"), GetTopPos("K1Data.AusgangKlappeAuf"), 14.5F, 14.5F)

                ' The Graphics is released before the bitmap is handed to PictureBox2.
                newGraphics.Dispose()
                ' The previous PictureBox2 image is kept until the new one is assigned and is then
                ' disposed, except when it is PictureBox1's image, which is still needed as the
                ' drawing background.
                Dim oldImage As Image = PictureBox2.Image
                PictureBox2.Image = myImage
                If oldImage IsNot Nothing AndAlso oldImage IsNot PictureBox1.Image Then oldImage.Dispose()
            End If

            ' These checkboxes only mirror K1Data bits; they are overwritten on every valid tick.
            ChckBxStart.Checked = myDevice.K1Data.EingangStart
            ChckBxVentilation.Checked = myDevice.K1Data.EingangVentilieren
            ChckBxReset.Checked = myDevice.K1Data.EingangReset
            ChkBxStart2.Checked = myDevice.K1Data.EingangStart_HB
            ChkBxMenox.Checked = myDevice.K1Data.EingangMenox
            ChckBxTC_POC.Checked = myDevice.K1Data.EingangTC_POC
            ChckBxSK.Checked = myDevice.K1Data.EingangSK
            ChckBxDWLuft.Checked = myDevice.K1Data.EingangDW_Luft
            ChckBxDWPurge.Checked = myDevice.K1Data.EingangDW_Purge
            ChckBxDI_HT.Checked = myDevice.K1Data.EingangDI_HT
            ChckBxPurge.Checked = myDevice.K1Data.EingangPurge
            chckBxOpt5.Checked = myDevice.K1Data.EingangOpt5
            chckbxRMKlappe.Checked = myDevice.K1Data.EingangRM_Klappe
            ChckBxOpt1.Checked = myDevice.K1Data.EingangOpt1
            ChckBxOpt2.Checked = myDevice.K1Data.EingangOpt2
            ChckBxOpt3.Checked = myDevice.K1Data.EingangOpt3
            ChckBxOpt4.Checked = myDevice.K1Data.EingangOpt4
            ChckBxFremdlicht.Checked = myDevice.K1Data.EingangFremdlicht1
            ChckBxFremdlicht2.Checked = myDevice.K1Data.EingangFremdlicht2
            ChckBxNetz.Checked = myDevice.K1Data.eNetz_AC_bit
            ChckBxTA_ON_OFF.Checked = myDevice.K1Data.eTA_on_off_taster
            ChckBxTA_Info.Checked = myDevice.K1Data.eTA_infotaste_bit
            ChckBxNFS_R_UA.Checked = myDevice.K1Data.eNFS_R_UA_bit
            ChckBxNFS_R_Regfrei.Checked = myDevice.K1Data.eNFS_R_regfrei_bit
            ChckBxFS_R_V3.Checked = myDevice.K1Data.eFS_R_V3_bit
            ChckBxFS_R_V4.Checked = myDevice.K1Data.eFS_R_V4_bit
            ChckBxFlamme.Checked = myDevice.K1Data.Flammenbit1
            ChckBxFlamme2.Checked = myDevice.K1Data.Flammenbit2
            ChckBxZuendung.Checked = myDevice.K1Data.AusgangZuendung
            ChkBxLuftHL.Checked = myDevice.K1Data.AusgangLuft
            ChckBxV1.Checked = myDevice.K1Data.AusgangV1
            chckbxv2.Checked = myDevice.K1Data.AusgangV2
            ChckBxV3.Checked = myDevice.K1Data.AusgangV3
            ChckBxBetriebsmeldung.Checked = myDevice.K1Data.AusgangBetriebsmeldung
            ChkBxBetr_Stoer.Checked = myDevice.K1Data.AusgangBereit_NichtStoerung
            ChckBxStoermeldung.Checked = myDevice.K1Data.AusgangStoermeldung
            ChkBxBetrieb1.Checked = myDevice.K1Data.AusgangBetrieb1
            ChkBxBetrieb2.Checked = myDevice.K1Data.AusgangBetrieb2
            ChckBxKlappeAUF.Checked = myDevice.K1Data.AusgangKlappeAuf
            ChckBxKlappeZU.Checked = myDevice.K1Data.AusgangKlappeZu
            ChckBxKlappeZUEND.Checked = myDevice.K1Data.AusgangKlappeZuend
            ChckBxReglerfreigabe.Checked = myDevice.K1Data.AusgangRegfrei
            ChckBxV4.Checked = myDevice.K1Data.AusgangV4
            ChckBxFS_UA_Relais.Checked = myDevice.K1Data.AusgangFS_UA_REL
            ChckBxFS_ZuendRelais.Checked = myDevice.K1Data.aFS_Zuend
            ChckBxNFS_Check.Checked = myDevice.K1Data.aNFS_Check
            ' ProcessEdit slots are addressed by number 1 to 9; the slot number decides which
            ' field is shown where.
            myDevice.ProcessEdit.SetEdit(1, myDevice.K1Data.Netzspannung)
            myDevice.ProcessEdit.SetEdit(2, myDevice.K1Data.Restlaufzeit_TC)
            ' GetCbbxText also sets SelectedIndex on the combo box it is given, so CbBxHBStep,
            ' CbBxHBModus and cbBxBetriebsStatus hold the values just received when they are read
            ' further down in this handler.
            TxtBxHBStep.Text = GetCbbxText(CbBxHBStep, myDevice.K1Data.StepHB)
            TxtBxHBModus.Text = GetCbbxText(CbBxHBModus, myDevice.K1Data.ModusHB)
            myDevice.ProcessEdit.SetEdit(3, myDevice.K1Data.Restlaufzeit)
            ' SetIndex clears the selection when StatusCom is beyond the list, otherwise selects
            ' it.
            SetIndex(CbBxCOMAccess, CType(myDevice.K1Data.StatusCom, UInt16))
            myDevice.ProcessEdit.SetEdit(4, myDevice.K1Data.StatusCom)
            myDevice.ProcessEdit.SetEdit(5, myDevice.K1Data.Flammenstrom)
            TxtBxFlammenstrom.Text = myDevice.K1Data.Flammenstrom.ToString
            myDevice.ProcessEdit.SetEdit(6, myDevice.K1Data.Flammenstrom2)
            TxtBxFlammenstrom2.Text = myDevice.K1Data.Flammenstrom2.ToString
            myDevice.ProcessEdit.SetEdit(7, myDevice.K1Data.Bus_Ausgang_0)
            myDevice.ProcessEdit.SetEdit(8, myDevice.K1Data.Bus_Ausgang_1)
            myDevice.ProcessEdit.SetEdit(9, myDevice.K1Data.Bus_Eingang_0)
            TxtBxWCode.Text = ECodeToerror(myDevice.K1Data.WCode)
            TxtBxFCode.Text = ECodeToerror(myDevice.K1Data.FCode)
            TxtBxGeraeteStatus.Text = GetCbbxText(CbbxGeraeteStatus, myDevice.K1Data.StatusGeraet)
            TxtBxBetriebsStatus.Text = GetCbbxText(cbBxBetriebsStatus, myDevice.K1Data.StatusBrenner)

            ' check for Regelfreigabe
            If bRegfreigabe = True Then
                ' Once true, bRegfreigabe stays true over a wider set of status and step indices;
                ' from false it turns true only at status index 11. In both branches the
                ' flap-adjust index 3 together with BtnHBBack.Tag = 1 also makes it true.
                bRegfreigabe = (cbBxBetriebsStatus.SelectedIndex = 11 Or cbBxBetriebsStatus.SelectedIndex = 5 Or cbBxBetriebsStatus.SelectedIndex = 15 Or CbBxHBStep.SelectedIndex = 17 Or CbBxHBStep.SelectedIndex = 18 Or CbBxHBStep.SelectedIndex = 20 Or CbBxHBStep.SelectedIndex = 21) Or ((CbBxKlappeJust.SelectedIndex = 3) And (BtnHBBack.Tag = 1))
            Else
                bRegfreigabe = (cbBxBetriebsStatus.SelectedIndex = 11) Or ((CbBxKlappeJust.SelectedIndex = 3) And (BtnHBBack.Tag = 1))
            End If
            ' Recomputed every tick from the status index alone, with no dependence on its
            ' previous value.
            bRegfreigabeButtons = cbBxBetriebsStatus.SelectedIndex = 11 Or cbBxBetriebsStatus.SelectedIndex = 5 Or cbBxBetriebsStatus.SelectedIndex = 15 Or cbBxBetriebsStatus.SelectedIndex = 17 Or cbBxBetriebsStatus.SelectedIndex = 18
            ChkBxFreigabeButtons.Checked = bRegfreigabeButtons

            restlaufzeit = myDevice.K1Data.Restlaufzeit
            ' Restlaufzeit counts tenths: 123 gives 123 \ 10 = 12 and 123 Mod 10 = 3, shown as
            ' "12.3".
            restlaufzeitString = CStr(restlaufzeit \ 10) & "." & CStr(restlaufzeit Mod 10)
            TxtBxRestlaufzeit.Text = restlaufzeitString

            ' These pass each combo box's own current selection, so the text box copies the
            ' selected item text; with no selection (-1) the text becomes "".
            TxtBxProcessP69.Text = GetCbbxText(CbbxP69, CbbxP69.SelectedIndex)
            TxtBxProcessP70.Text = GetCbbxText(CbbxP70, CbbxP70.SelectedIndex)
            TxtBxProcessP71.Text = GetCbbxText(CbbxP71, CbbxP71.SelectedIndex)
            TxtBxProcessP72.Text = GetCbbxText(CbbxP72, CbbxP72.SelectedIndex)
            TxtBxProcessP73.Text = GetCbbxText(CbbxP73, CbbxP73.SelectedIndex)

            ' The next request goes out only after the current snapshot is processed, and
            ' DataValid is cleared first so the old data is not handled again.
            Request = New Byte() {&H5, &H1}
            myDevice.K1Data.DataValid = False
            myDevice.myDataInterface.DataExchangeRequest(myDevice, CByte(1), Request)
            iCountTimeout = 0
            VisuHBStatus()

            ' HBCounter is set back to 0 on reaching 255, before IncHBCnt, and is passed to the
            ' service request alongside byte values.
            If HBCounter = 255 Then HBCounter = 0
            IncHBCnt()

            ' The service request is sent when HBCounter is a multiple of 8, or on every valid
            ' tick while the HB step index is 4, and only in HB mode index 3 or 4.
            If ((HBCounter Mod 8 = 0) Or (CbBxHBStep.SelectedIndex = 4)) Then
                If ((CbBxHBModus.SelectedIndex = 3) Or (CbBxHBModus.SelectedIndex = 4)) Then
                    If (CbBxHBStep.SelectedIndex = 4) Then '3000 Lerntastenfolge
                        Dim Value As Byte
                        ' Value is filled ByRef from the HB checkboxes; step index 4 sends 13
                        ' followed by this byte, while the other steps send CurrentHBCmd with a
                        ' zero payload.
                        getSimuInputs(Value)
                        myDevice.myDataInterface.ServiceK8EnhancedRequest(myDevice, CByte(10), &H8002, CByte(5), CByte(1), HBMasterAdr, HBCounter, CByte(13), Value, CByte(0), CByte(0), CByte(0), CByte(0), CByte(0))
                    Else
                        myDevice.myDataInterface.ServiceK8EnhancedRequest(myDevice, CByte(10), &H8002, CByte(5), CByte(1), HBMasterAdr, HBCounter, CurrentHBCmd, CByte(0), CByte(0), CByte(0), CByte(0), CByte(0), CByte(0))
                    End If
                End If
            End If

            ' Für BCT/RBGM2 aufsplitten und nur z.B. jeden 16ten Wert für P.3810 lesen
            If (HBCounter Mod 16 = 0) Then
                ' A single-element array is prepared with Content and Result set before the read;
                ' it is issued when HBCounter is a multiple of 16.
                Dim infoNumbers(0) As PrideToInterfaces.Types.clsInfoNumberContent
                infoNumbers(0) = New PrideToInterfaces.Types.clsInfoNumberContent
                infoNumbers(0).Content = &H8000
                infoNumbers(0).Result = PrideToInterfaces.Types.e_ErrorType.SUCCESS
                infoNumbers(0).InfoNumber = 3810 'Versionsnummer
                myDevice.myDataInterface.ReadInfoNumbers_ID(myDevice, clsDeviceBCU560.ID_K5_P40, infoNumbers)
            End If
        End If

        ' SeTimeout wenn länger als 2000 ms keine Antwort kam
        If iCountTimeout * TimerProzesswerte.Interval > 2000 Then
            ' The product turns ticks into milliseconds: with a 100 ms interval the 21st tick
            ' without a valid reply gives 2100 > 2000. After a valid reply the counter is 0 here,
            ' so this only fires while replies are missing.
            ResetProcessvalues()
            Request = New Byte() {&H5, &H1}
            myDevice.K1Data.DataValid = False
            myDevice.myDataInterface.DataExchangeRequest(myDevice, CByte(1), Request)
            iCountTimeout = 0
        End If

    End Sub

    Private Sub DisableParas()
        Dim strs As String()

        ' Split with limit 2 keeps everything after the first "(" of the form caption in strs(1),
        ' which is then searched for option tokens.
        strs = Split(Text, "(", 2)
        ' C1 only enables these four controls; nothing here disables them again.
        If (strs(1).IndexOf("C1") > 0) Then
            CbbxP51.Enabled = True
            CbbxP52.Enabled = True
            TxtBxP56.Enabled = True
            TxtBxP59.Enabled = True
        End If
        If (strs(1).IndexOf("F0") > 0) Then
            'SK NOK
        ElseIf (strs(1).IndexOf("F1") > 0) Then
            'SK ok
        Else
            'TC_POC
        End If

        ' D0 disables the dynamic P06 box and D1 or D2 enables it; as the enabling test runs
        ' second, a caption with both wins as enabled, and one with neither leaves the state
        ' unchanged.
        If (strs(1).IndexOf("D0") > 0) Then
            CbbxP06_dyn.Enabled = False
        End If
        If (strs(1).IndexOf("D1") > 0 Or strs(1).IndexOf("D2") > 0) Then
            CbbxP06_dyn.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' The value is unsigned, so only the upper bound is checked: with four items a value of 4
    ''' clears the selection, and an empty list always clears it.
    ''' </summary>
    Private Sub SetIndex(ByRef cbbx As ComboBox, ByVal value As UInt16)
        If value > cbbx.Items.Count - 1 Then
            cbbx.SelectedIndex = -1
        Else
            ' SelectedIndex is assigned only when it differs from the current one, leaving an
            ' unchanged selection alone on each tick.
            If (Not cbbx.SelectedIndex = value) Then
                cbbx.SelectedIndex = CInt(value)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Three cases, each also setting the selection: negative values clear it and return "", values
    ''' past the last item clear it and return the number as text (5 with three items gives "5"),
    ''' and valid values select the item and return its text.
    ''' </summary>
    Private Function GetCbbxText(ByRef cbbx As ComboBox, ByVal value As Int16) As String
        If value < 0 Then
            cbbx.SelectedIndex = -1
            Return ""
        ElseIf (value > (cbbx.Items.Count - 1)) Then
            cbbx.SelectedIndex = -1
            Return value.ToString
        Else
            cbbx.SelectedIndex = value
            Return cbbx.SelectedItem.ToString
        End If
    End Function

End Class
