' Sends the manual HB commands for the device through
' myDevice.myDataInterface.ServiceK8EnhancedRequest, and shows entries from the stored diagnosis
' history. It also adapts the parameter pages to the device variant named in the form caption,
' keeps dependent parameter controls consistent, and loads parameters from the project's .dev
' file. Every HB request carries HBCounter, so IncHBCnt must run before each send; the order in
' which handlers call it decides which counter value each request gets. The button handlers share
' several pieces of state: CurrentHBCmd, the BtnHBUp_down and BtnHBDown_down toggles, and the Tag
' values on BtnHBBack, BtnHBUp and BtnHBDown.
Imports BCU560.modDeviceBCUBase
Imports BCU560.modDeviceBCU560
Imports BCU560.modFCU500

Imports BCU560.frmSetWaermebilanz
Imports BCU560.frmWaermebilanz
Imports System.Drawing.Printing

Partial Public Class frmDeviceBCU560
    Inherits System.Windows.Forms.Form
    Implements PrideToInterfaces.iSetLanguage


    ''' <summary>
    ''' Starts the selected HB mode. The mode group is locked while a mode runs, so
    ''' GrpBxHBModeSoll.Enabled tells a first start apart from a start issued while a mode is
    ''' already active.
    ''' </summary>
    Private Sub BtnHBOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnHBOK.Click

        ' Advances the counter once for whichever request this handler sends first.
        IncHBCnt()
        ' Resets CurrentHBCmd to 0; only the adjustment-start branch below sets it again, to 13.
        CurrentHBCmd = 0
        If GrpBxHBModeSoll.Enabled Then
            ' Tag 0 means the next Back click stops the whole mode rather than only the Klappe
            ' step.
            BtnHBBack.Tag = 0
            If RBtnAnlaufAnsteuern.Checked Then
                myDevice.myDataInterface.ServiceK8EnhancedRequest(myDevice, 10, &H8002, 5, &H1, HBMasterAdr, HBCounter, 4, 0, 0, 0, 0, 0, 0) 'request START
            Else
                If RBtnKlappeJustieren.Checked Then ' Klappe justieren
                    myDevice.myDataInterface.ServiceK8EnhancedRequest(myDevice, 10, &H8002, 5, &H1, HBMasterAdr, HBCounter, 9, 0, 0, 0, 0, 0, 0) 'request Klappe start
                Else
                    myDevice.myDataInterface.ServiceK8EnhancedRequest(myDevice, 10, &H8002, 5, &H1, HBMasterAdr, HBCounter, 13, 0, 0, 0, 0, 0, 0) 'request Justierung start
                    ' Recording 13 lets other code know an adjustment run is active; every other
                    ' request in this handler leaves CurrentHBCmd at 0.
                    CurrentHBCmd = 13
                End If
            End If
            ' Back must be available once a mode has started, so the operator can always send the
            ' stop request.
            BtnHBBack.Enabled = True
        Else
            ' With the mode group already locked, only the START request can be repeated here.
            If RBtnAnlaufAnsteuern.Checked Then
                myDevice.myDataInterface.ServiceK8EnhancedRequest(myDevice, 10, &H8002, 5, &H1, HBMasterAdr, HBCounter, 4, 0, 0, 0, 0, 0, 0) 'request START
            End If
        End If
        ' After a request above, IncHBCnt runs again before the request below, so it carries
        ' its own HBCounter value.
        If RBtnKlappeJustieren.Checked And CbBxKlappeJust.Enabled Then
            ' When the group is disabled, nothing or only START was sent above with the counter
            ' from the top of the method, so no second increment is made.
            If GrpBxHBModeSoll.Enabled Then IncHBCnt()
            ' Tag 1 makes the next Back click send code 8 and re-open the Klappe selection instead
            ' of ending the mode.
            BtnHBBack.Tag = 1
            ' The selection stays locked while a Klappe step runs; BtnHBBack_Click re-enables it.
            CbBxKlappeJust.Enabled = False
            BtnHBDown.Tag = 0 'Damper Klappe stopped
            BtnHBUp.Tag = 0 'Damper Klappe stopped
            ' A missing selection (-1) is treated as the first entry, so Select Case always
            ' matches one of the four cases.
            If CbBxKlappeJust.SelectedIndex < 0 Then CbBxKlappeJust.SelectedIndex = 0
            ' Each combo index maps to one request code: 0 sends 10, 1 sends 12, 2 sends 11 and 3
            ' sends 9. Only index 3 also sets the Up and Down tags to 1.
            Select Case CbBxKlappeJust.SelectedIndex
                Case 0 'Endschalter ist als öffner
                    myDevice.myDataInterface.ServiceK8EnhancedRequest(myDevice, 10, &H8002, 5, &H1, HBMasterAdr, HBCounter, 10, 0, 0, 0, 0, 0, 0) 'Klappe senden request auf DO senden
                Case 1 'Endschalter ist als SChliesser
                    myDevice.myDataInterface.ServiceK8EnhancedRequest(myDevice, 10, &H8002, 5, &H1, HBMasterAdr, HBCounter, 12, 0, 0, 0, 0, 0, 0) 'Klappe senden request stoppen: auf DO senden
                Case 2 'Anlauf auf
                    myDevice.myDataInterface.ServiceK8EnhancedRequest(myDevice, 10, &H8002, 5, &H1, HBMasterAdr, HBCounter, 11, 0, 0, 0, 0, 0, 0) 'Klappe senden request auf: auf DO senden
                Case 3 'Anlauf zu
                    'Endschalter  auf + Endschalter zu als Öffner ist as starker
                    BtnHBDown.Tag = 1
                    BtnHBUp.Tag = 1
                    myDevice.myDataInterface.ServiceK8EnhancedRequest(myDevice, 10, &H8002, 5, &H1, HBMasterAdr, HBCounter, 9, 0, 0, 0, 0, 0, 0) 'Klappe senden request auf DO senden
            End Select

        End If

    End Sub

    ''' <summary>
    ''' Stops either the current Klappe step or the whole HB mode, depending on BtnHBBack.Tag and on
    ''' whether the mode group is locked, then resets both direction toggles.
    ''' </summary>
    Private Sub BtnHBBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnHBBack.Click

        ' Each Back click sends exactly one request, and it carries a fresh counter value.
        IncHBCnt()
        ' Code 8 is sent only for a running Klappe step (Tag 1) while the mode group is locked;
        ' every other combination sends code 3.
        If RBtnKlappeJustieren.Checked And BtnHBBack.Tag = 1 And GrpBxHBModeSoll.Enabled = False Then
            myDevice.myDataInterface.ServiceK8EnhancedRequest(myDevice, 10, &H8002, 5, &H1, HBMasterAdr, HBCounter, 8, 0, 0, 0, 0, 0, 0) 'request "Justierung freigeben"
        Else
            myDevice.myDataInterface.ServiceK8EnhancedRequest(myDevice, 10, &H8002, 5, &H1, HBMasterAdr, HBCounter, 3, 0, 0, 0, 0, 0, 0) 'request STOP 
        End If
        CurrentHBCmd = 0
        ' Tag 1 returns to Klappe selection with the mode still running. Tag 0 unlocks the mode
        ' group and disables Back until the next OK.
        If BtnHBBack.Tag = 1 Then 'Stop Klappe
            BtnHBBack.Tag = 0
            CbBxKlappeJust.Enabled = True
        Else
            GrpBxHBModeSoll.Enabled = True
            BtnHBBack.Enabled = False
        End If
        BtnHBUp.Tag = 0 'Damper Klappe stopped
        BtnHBDown.Tag = 0 'Damper Klappe stopped
        ' Clearing both toggles means the next Up or Down click starts with a movement request
        ' instead of a stop.
        BtnHBDown_down = False
        BtnHBUp_down = False
        ' The direction buttons stay disabled after Back; nothing in this file re-enables them.
        BtnHBDown.Enabled = False
        BtnHBUp.Enabled = False

    End Sub

    ''' <summary>
    ''' Works as a toggle. The first click sends code 5 and sets BtnHBUp_down; the next click sends
    ''' code 8 and clears it. For example, clicking twice with Anlauf selected sends 5 and then 8,
    ''' each with its own counter.
    ''' </summary>
    Private Sub BtnHBUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnHBUp.Click
        ' The counter advances even when the handler exits early or sends nothing.
        IncHBCnt()

        ' In input-simulation mode nothing is sent and the toggle is not flipped.
        If RBtnEingaengeSimulieren.Checked Then Exit Sub
        If RBtnAnlaufAnsteuern.Checked Then
            ' Both flags must be True. And on Booleans evaluates both operands.
            If bRegfreigabeButtons And myDevice.P40_Klappe Then
                If BtnHBUp_down Then
                    myDevice.myDataInterface.ServiceK8EnhancedRequest(myDevice, 10, &H8002, 5, &H1, HBMasterAdr, HBCounter, 8, 0, 0, 0, 0, 0, 0) 'request STOP 
                    CurrentHBCmd = 0
                Else
                    myDevice.myDataInterface.ServiceK8EnhancedRequest(myDevice, 10, &H8002, 5, &H1, HBMasterAdr, HBCounter, 5, 0, 0, 0, 0, 0, 0) 'request HB auf  
                    CurrentHBCmd = 5
                End If
            End If
        End If
        If RBtnKlappeJustieren.Checked Then
            If CbBxKlappeJust.SelectedIndex = 3 Then
                If BtnHBUp_down Then
                    myDevice.myDataInterface.ServiceK8EnhancedRequest(myDevice, 10, &H8002, 5, &H1, HBMasterAdr, HBCounter, 8, 0, 0, 0, 0, 0, 0) 'request STOP 
                    CurrentHBCmd = 0
                Else
                    myDevice.myDataInterface.ServiceK8EnhancedRequest(myDevice, 10, &H8002, 5, &H1, HBMasterAdr, HBCounter, 5, 0, 0, 0, 0, 0, 0) 'request HB auf  
                    CurrentHBCmd = 5
                End If
            End If
            ' Combo index 0 combined with HB step index 20 is the only case that sends two
            ' requests from one click. The stop is sent first, then code 10 with a further counter
            ' increment, and both happen only when the toggle was already set.
            If CbBxKlappeJust.SelectedIndex = 0 Then 'Damper öffner auf
                If CbBxHBStep.SelectedIndex = 20 Then
                    If BtnHBUp_down Then
                        myDevice.myDataInterface.ServiceK8EnhancedRequest(myDevice, 10, &H8002, 5, &H1, HBMasterAdr, HBCounter, 8, 0, 0, 0, 0, 0, 0) 'request STOP 
                        CurrentHBCmd = 0
                        IncHBCnt()
                        myDevice.myDataInterface.ServiceK8EnhancedRequest(myDevice, 10, &H8002, 5, &H1, HBMasterAdr, HBCounter, 10, 0, 0, 0, 0, 0, 0) 'request Damper Öffner
                        CurrentHBCmd = 0
                    End If
                End If
            End If

        End If

        ' The toggle flips whenever the handler gets this far, whether or not a request was sent;
        ' ChkBxUpDown mirrors it on screen.
        BtnHBUp_down = Not BtnHBUp_down
        ChkBxUpDown.Checked = BtnHBUp_down

    End Sub

    ''' <summary>
    ''' Mirror of BtnHBUp_Click for the closing direction. It sends code 6 instead of 5 and uses
    ''' BtnHBDown_down and ChkBxDownDown.
    ''' </summary>
    Private Sub BtnHBDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnHBDown.Click
        IncHBCnt()

        ' In input-simulation mode nothing is sent and the toggle is not flipped.
        If RBtnEingaengeSimulieren.Checked Then Exit Sub
        If RBtnAnlaufAnsteuern.Checked Then
            If bRegfreigabeButtons And myDevice.P40_Klappe Then
                If BtnHBDown_down Then
                    myDevice.myDataInterface.ServiceK8EnhancedRequest(myDevice, 10, &H8002, 5, &H1, HBMasterAdr, HBCounter, 8, 0, 0, 0, 0, 0, 0) 'request STOP 
                    CurrentHBCmd = 0

                Else
                    myDevice.myDataInterface.ServiceK8EnhancedRequest(myDevice, 10, &H8002, 5, &H1, HBMasterAdr, HBCounter, 6, 0, 0, 0, 0, 0, 0) 'request HB zu  
                    CurrentHBCmd = 6

                End If
            End If
        End If
        If RBtnKlappeJustieren.Checked Then
            If CbBxKlappeJust.SelectedIndex = 3 Then
                If BtnHBDown_down Then
                    myDevice.myDataInterface.ServiceK8EnhancedRequest(myDevice, 10, &H8002, 5, &H1, HBMasterAdr, HBCounter, 8, 0, 0, 0, 0, 0, 0) 'request STOP 
                    CurrentHBCmd = 0

                Else
                    myDevice.myDataInterface.ServiceK8EnhancedRequest(myDevice, 10, &H8002, 5, &H1, HBMasterAdr, HBCounter, 6, 0, 0, 0, 0, 0, 0) 'request HB zu  
                    CurrentHBCmd = 6

                End If
            End If
            ' Combo index 2 with HB step index 21 or 22 sends the stop and then code 11, each with
            ' its own counter value, only when the toggle was already set.
            If CbBxKlappeJust.SelectedIndex = 2 Then ' Damper öffner zu
                If CbBxHBStep.SelectedIndex = 21 Or CbBxHBStep.SelectedIndex = 22 Then
                    If BtnHBDown_down Then
                        myDevice.myDataInterface.ServiceK8EnhancedRequest(myDevice, 10, &H8002, 5, &H1, HBMasterAdr, HBCounter, 8, 0, 0, 0, 0, 0, 0) 'request STOP 
                        CurrentHBCmd = 0
                        IncHBCnt()
                        myDevice.myDataInterface.ServiceK8EnhancedRequest(myDevice, 10, &H8002, 5, &H1, HBMasterAdr, HBCounter, 11, 0, 0, 0, 0, 0, 0) 'request Damper Öffner
                        CurrentHBCmd = 0
                    End If
                End If
            End If
        End If
        ' The toggle flips even when none of the branches above matched.
        BtnHBDown_down = Not BtnHBDown_down
        ChkBxDownDown.Checked = BtnHBDown_down


    End Sub

    ''' <summary>
    ''' Sends request code 14 unconditionally, with a fresh counter value, and clears CurrentHBCmd.
    ''' </summary>
    Private Sub BtnHBReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnHBReset.Click
        IncHBCnt()
        myDevice.myDataInterface.ServiceK8EnhancedRequest(myDevice, 10, &H8002, 5, &H1, HBMasterAdr, HBCounter, 14, 0, 0, 0, 0, 0, 0) 'request "Justierung freigeben"
        CurrentHBCmd = 0

    End Sub


    ''' <summary>
    ''' The three Send helpers below always advance the counter, but they send a request only in
    ''' Anlauf mode: 5 to open, 6 to close, 8 to stop.
    ''' </summary>
    Private Sub SendKlappeAuf()

        IncHBCnt()
        If RBtnAnlaufAnsteuern.Checked Then myDevice.myDataInterface.ServiceK8EnhancedRequest(myDevice, 10, &H8002, 5, &H1, HBMasterAdr, HBCounter, 5, 0, 0, 0, 0, 0, 0) 'request HB auf  

    End Sub

    Private Sub SendKlappeZu()

        IncHBCnt()
        If RBtnAnlaufAnsteuern.Checked Then myDevice.myDataInterface.ServiceK8EnhancedRequest(myDevice, 10, &H8002, 5, &H1, HBMasterAdr, HBCounter, 6, 0, 0, 0, 0, 0, 0) 'request HB zu  

    End Sub

    Private Sub SendKlappeAnhalten()

        IncHBCnt()
        If RBtnAnlaufAnsteuern.Checked Then myDevice.myDataInterface.ServiceK8EnhancedRequest(myDevice, 10, &H8002, 5, &H1, HBMasterAdr, HBCounter, 8, 0, 0, 0, 0, 0, 0) 'request  STOP

    End Sub

    Private Sub BtnHBUp_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles BtnHBUp.KeyDown


    End Sub

    Private Sub BtnHBUp_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles BtnHBUp.MouseDown


    End Sub

    Private Sub BtnHBUp_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles BtnHBUp.KeyUp


    End Sub


    Private Sub BtnHBUp_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles BtnHBUp.MouseUp


    End Sub

    Private Sub BtnHBDown_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles BtnHBDown.KeyDown

    End Sub

    Private Sub BtnHBDown_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles BtnHBDown.KeyUp

    End Sub

    Private Sub BtnHBDown_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles BtnHBDown.MouseDown

    End Sub

    Private Sub BtnHBDown_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles BtnHBDown.MouseUp


    End Sub

    ''' <summary>
    ''' validate_Paras runs first; check_paras is evaluated only when that first check passed, so at
    ''' most one of the three messages appears.
    ''' </summary>
    Private Sub BtnValidateParas_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnValidateParas.Click
        Dim Erg As Boolean = True
        Erg = validate_Paras()
        If Erg = False Then
            MessageBox.Show(msg("msgValidate"))
        Else
            If check_paras() And Erg Then
                MessageBox.Show("Parameter OK!")
            Else
                MessageBox.Show(msg("msgParaCont"))
            End If

        End If

    End Sub
    '+++++++++++++++ Handels for Diagnosis
    Private Sub IncHBCnt()

        ' Keeps HBCounter in the range 0 to 255. For example, 254 becomes 255, and 255 wraps to 0.
        If HBCounter < 255 Then
            HBCounter += 1
        Else
            HBCounter = 0
        End If

    End Sub
    ''' <summary>
    ''' Shows history entry ndx of myDevice.K9_Hist_Stream in the diagnosis group; passing checked =
    ''' False only hides the group.
    ''' </summary>
    Private Sub ShowDiag(ByVal ndx As UInt16, ByVal checked As Boolean)

        GrpBxDiagHist.Visible = checked
        If checked = False Then Return

        ' All fields are cleared first, so an invalid entry leaves the group empty rather than
        ' showing the previous entry.
        LstBxErrorInputs1.Items.Clear()
        LstBxErrorInputs2.Items.Clear()
        TxtBxDiagErrorcode1.Text = ""
        TxtBxDiagErrorcode2.Text = ""
        TxtBxDiagStep.Text = ""
        LstBxErrorInputs1.ScrollAlwaysVisible = False
        LstBxErrorInputs2.ScrollAlwaysVisible = False
        If myDevice.K9_Hist_Stream(ndx).valid = True Then
            TxtBxDiagErrorcode1.Text = myDevice.K9_Hist_Stream(ndx).ECode_s.ToString
            Dim i As UInt16 = myDevice.K9_Hist_Stream(ndx).ECode_L
            ' The 16-bit long code is split into its high and low bytes. For example, 786 (0x0312)
            ' displays as "M: 3 FC: 18".
            TxtBxDiagErrorcode2.Text = "M: " & (i \ 256).ToString & " FC: " & (i Mod 256).ToString
            TxtBxDiagStep.Text = myDevice.K9_Hist_Stream(ndx).uStep.ToString
            Dim str1 As String
            Dim no1 As UInt16 = 0
            ' Bits 0 to 31 are tested in turn. Every bit set in uError needs a caption at the same
            ' index in CbBxInputCaptions, or Items.Item throws.
            Do
                If (myDevice.K9_Hist_Stream(ndx).uError And CUInt(2 ^ no1)) > 0 Then
                    str1 = CbBxInputCaptions.Items.Item(no1).ToString
                    ' The same bit in Input decides whether the caption ends in ON or OFF.
                    If (myDevice.K9_Hist_Stream(ndx).Input And CUInt(2 ^ no1)) > 0 Then
                        str1 = str1 & " ON"
                    Else
                        str1 = str1 & " OFF"
                    End If
                    ' The same bit in Diag decides which of the two lists receives the line.
                    If (myDevice.K9_Hist_Stream(ndx).Diag And CUInt(2 ^ no1)) > 0 Then
                        LstBxErrorInputs1.Items.Add(str1.ToString)
                    Else
                        LstBxErrorInputs2.Items.Add(str1.ToString)
                    End If

                End If

                no1 = no1 + 1
            Loop Until no1 > 31
            ' Scroll bars are forced on only when a list holds more than two lines.
            If LstBxErrorInputs2.Items.Count > 2 Then LstBxErrorInputs2.ScrollAlwaysVisible = True
            If LstBxErrorInputs1.Items.Count > 2 Then LstBxErrorInputs1.ScrollAlwaysVisible = True

        End If


    End Sub
    ''' <summary>
    ''' Each of the ten diagnosis buttons shows history entry n-1 and then moves focus to its
    ''' matching error text box.
    ''' </summary>
    Private Sub BtnDiag1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDiag1.Click
        ShowDiag(0, True)
        TxtBxError1.Select()

    End Sub

    Private Sub BtnDiag2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDiag2.Click
        ShowDiag(1, True)
        TxtBxError2.Select()

    End Sub

    Private Sub BtnDiag3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDiag3.Click
        ShowDiag(2, True)
        TxtBxError3.Select()
    End Sub

    Private Sub BtnDiag4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDiag4.Click
        ShowDiag(3, True)
        TxtBxError4.Select()
    End Sub

    Private Sub BtnDiag5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDiag5.Click
        ShowDiag(4, True)
        TxtBxError5.Select()
    End Sub

    Private Sub BtnDiag6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDiag6.Click
        ShowDiag(5, True)
        TxtBxError6.Select()
    End Sub

    Private Sub BtnDiag7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDiag7.Click
        ShowDiag(6, True)
        TxtBxError7.Select()
    End Sub

    Private Sub BtnDiag8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDiag8.Click
        ShowDiag(7, True)
        TxtBxError8.Select()
    End Sub

    Private Sub BtnDiag9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDiag9.Click
        ShowDiag(8, True)
        TxtBxError9.Select()
    End Sub

    Private Sub BtnDiag10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDiag10.Click
        ShowDiag(9, True)
        TxtBxError10.Select()
    End Sub

    ''' <summary>
    ''' Displays device specific parameters
    ''' </summary>
    Private Sub DisplayVariantParameters()



        ' The variant is taken from the form caption, and each test is a plain substring check.
        ' The three Ifs are independent, so a caption matching more than one of them gets every
        ' matching block applied.
        If Me.Text.Contains("(BCU560") Then
            Lbl79.Visible = False 'CbbxP79
            CbbxP79.Visible = False
            LblP79.Visible = False
            Lbl02.Visible = False 'TxtBxP02
            TxtBxP02.Visible = False
            LblP02.Visible = False
            Lbl08.Visible = False 'CbBxP08
            CbBxP08.Visible = False
            LblP08.Visible = False
            Lbl96.Visible = False 'cbbxP96
            cbbxP96.Visible = False
            LblP96.Visible = False
            Lbl97.Visible = False 'TxtBxP97
            TxtBxP97.Visible = False
            LblP97.Visible = False
            ' 2 GrpBxen rausnehmen die Tab Grenzwerte als ganzes , die Steuerflags 
            'P28 und die DO Fernsteuerung,(Temp. SK muss da auch raus!)
            ' die Tabs müssen dynamisch abgehandelt werden, um  Teile  zu unterdrücken
            If TCParameter.TabPages.IndexOf(TbPgLimits) > -1 Then
                ' The page is removed only if it is still present, because IndexOf returns -1
                ' after a removal and Item(-1) would throw on a second call.
                TCParameter.TabPages.Remove(TCParameter.TabPages.Item(TCParameter.TabPages.IndexOf(TbPgLimits)))
            End If
            GrpBxP28.Visible = False
            GrpBxP3x.Visible = False
            ' Moves GrpBxP4x to the top of its page, where the hidden P28 and P3x groups were.
            GrpBxP4x.Location = New System.Drawing.Point(3, 6)
            Lbl64.Visible = False 'CbBxP64
            CbBxP64.Visible = False
            LblP64.Visible = False

        End If

        ' BCU565 hides the same P79, P02, P08, P96 and P97 controls as BCU560 but keeps the limits
        ' tab and the P28, P3x and P64 controls.
        If Me.Text.Contains("(BCU565") Then
            Lbl79.Visible = False 'CbbxP79
            CbbxP79.Visible = False
            LblP79.Visible = False
            Lbl02.Visible = False 'TxtBxP02
            TxtBxP02.Visible = False
            LblP02.Visible = False
            Lbl08.Visible = False 'CbBxP08
            CbBxP08.Visible = False
            LblP08.Visible = False
            Lbl96.Visible = False 'cbbxP96
            cbbxP96.Visible = False
            LblP96.Visible = False
            Lbl97.Visible = False 'TxtBxP97
            TxtBxP97.Visible = False
            LblP97.Visible = False
        End If

        ' BCU580 removes the limits tab and hides the P28, P3x and P64 controls, but keeps P79,
        ' P02, P08, P96 and P97 visible.
        If Me.Text.Contains("(BCU580") Then
            If TCParameter.TabPages.IndexOf(TbPgLimits) > -1 Then
                TCParameter.TabPages.Remove(TCParameter.TabPages.Item(TCParameter.TabPages.IndexOf(TbPgLimits)))
            End If
            GrpBxP28.Visible = False
            GrpBxP3x.Visible = False
            GrpBxP4x.Location = New System.Drawing.Point(3, 6)
            Lbl64.Visible = False 'CbBxP64
            CbBxP64.Visible = False
            LblP64.Visible = False

        End If
        If Not IsNothing(myDevice.PowerModulCounterEdit) Then
            ' Each of the four counter items is shown only when HWParasStr contains "F1" or "F2".
            ' A negative index from GetItemNdx means the item is absent, and it is skipped.
            If myDevice.PowerModulCounterEdit.GetItemNdx(3908) >= 0 Then myDevice.PowerModulCounterEdit.VisibleItem(myDevice.PowerModulCounterEdit.GetItemNdx(3908), HWParasStr.Contains("F1") Or HWParasStr.Contains("F2"))
            If myDevice.PowerModulCounterEdit.GetItemNdx(3914) >= 0 Then myDevice.PowerModulCounterEdit.VisibleItem(myDevice.PowerModulCounterEdit.GetItemNdx(3914), HWParasStr.Contains("F1") Or HWParasStr.Contains("F2"))
            If myDevice.PowerModulCounterEdit.GetItemNdx(3916) >= 0 Then myDevice.PowerModulCounterEdit.VisibleItem(myDevice.PowerModulCounterEdit.GetItemNdx(3916), HWParasStr.Contains("F1") Or HWParasStr.Contains("F2"))
            If myDevice.PowerModulCounterEdit.GetItemNdx(3918) >= 0 Then myDevice.PowerModulCounterEdit.VisibleItem(myDevice.PowerModulCounterEdit.GetItemNdx(3918), HWParasStr.Contains("F1") Or HWParasStr.Contains("F2"))

        Else
            ' Without PowerModulCounterEdit, none of the four item visibilities is changed and a
            ' message is shown instead.
            MessageBox.Show("Me.myDevice.PowerModulCounterEdit is nothing")
        End If

    End Sub


    Private Sub CbbxP94_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CbbxP94.SelectedIndexChanged
        Dim myString As String
        ' With no selection (-1), the text box is emptied rather than reading SelectedItem.
        If CbbxP94.SelectedIndex <> -1 Then
            myString = CbbxP94.SelectedItem.ToString
        Else
            myString = ""
        End If
        TxtBxP94.Text = myString

    End Sub
    ''' <summary>
    ''' P96
    ''' </summary>
    Private Sub cbbxP96_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbbxP96.SelectedIndexChanged
        Dim myString As String
        If cbbxP96.SelectedIndex <> -1 Then
            myString = cbbxP96.SelectedItem.ToString
        Else
            myString = ""
        End If
        TxtBxP96.Text = myString
    End Sub
    ''' <summary>
    ''' Fills cbbxP78_dyn with a variant-specific subset of cbbxP78: items 0, 1 and 4 for BCU560;
    ''' those three plus 11 to 14 for BCU565 (seven entries); items 0 to 5 for BCU580. cbbxP78
    ''' therefore needs at least 15 items for the BCU565 case.
    ''' </summary>
    Private Sub InitP78()
        Dim iii As Integer
        ' Clearing first keeps a repeated call from adding the entries twice.
        cbbxP78_dyn.Items.Clear()
        If Me.Text.Contains("(BCU560") Then
            Dim colL As Object()
            ' ReDim colL(2) gives three slots, indices 0 to 2.
            ReDim colL(2)
            colL(0) = cbbxP78.Items(0)
            colL(1) = cbbxP78.Items(1)
            colL(2) = cbbxP78.Items(4)
            cbbxP78_dyn.Items.AddRange(colL)
            cbbxP78_dyn.Refresh()
        End If
        If Me.Text.Contains("(BCU565") Then
            cbbxP78_dyn.Items.Add(cbbxP78.Items(0))
            cbbxP78_dyn.Items.Add(cbbxP78.Items(1))
            cbbxP78_dyn.Items.Add(cbbxP78.Items(4))
            For iii = 11 To 14
                cbbxP78_dyn.Items.Add(cbbxP78.Items(iii))
            Next

        End If

        If Me.Text.Contains("(BCU580") Then
            For iii = 0 To 5
                cbbxP78_dyn.Items.Add(cbbxP78.Items(iii))
            Next

        End If
    End Sub
    Private Sub TxtBxP39_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtBxP39.TextChanged

        ' P43 is enabled only when the text is exactly "0"; text such as "00" or " 0" disables it.
        CbbxP43.Enabled = TxtBxP39.Text = "0"
        LblP43.Enabled = CbbxP43.Enabled
        Lbl43.Enabled = CbbxP43.Enabled
        ' While disabled, P43 is forced to its first entry.
        If Not CbbxP43.Enabled Then CbbxP43.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Checks P48 against the variant and against P40. When a reset to 0 is confirmed, setting
    ''' SelectedIndex raises this handler again, and index 0 then passes the checks.
    ''' </summary>
    Private Sub CbBxP48_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CbBxP48.SelectedIndexChanged
        If Me.Text.Contains("(BCU560") Then
            ' For BCU560, indices above 3 are always rejected, and index 3 is rejected when P40 is
            ' at index 5.
            If CbBxP48.SelectedIndex <= 3 Then
                If CbBxP48.SelectedIndex = 3 And CbbxP40.SelectedIndex = 5 Then
                    If showMessageResult("P40 = " & CbbxP40.Text, "Error: P48 = " & CbBxP48.Text & "!", "P48 will be modified to 0.") Then
                        CbBxP48.SelectedIndex = 0
                    End If
                End If
            Else
                If showMessageResult("P40 = " & CbbxP40.Text, "Error: P48 = " & CbBxP48.Text & "!", "P48 will be modified to 0.") Then
                    CbBxP48.SelectedIndex = 0

                End If
            End If
        End If
        If Me.Text.Contains("(BCU565") Then
            ' For BCU565, indices above 2 are rejected. Indices 0 to 2 go through CheckP16_P48, so
            ' a confirmed reset to 0 can lead on to the P16 prompt.
            If CbBxP48.SelectedIndex <= 2 Then
                CheckP16_P48()
            Else
                If showMessageResult("P40 = " & CbbxP40.Text, "Error: P48 = " & CbBxP48.Text & "!", "P48 will be modified to 0.") Then
                    CbBxP48.SelectedIndex = 0

                End If
            End If
            ' The same expression appears in CbbxP49_SelectedIndexChanged, so P36 follows
            ' whichever of P48 or P49 changes.
            TxtBxP36.Enabled = CbBxP48.SelectedIndex = 1 Or CbbxP49.SelectedIndex = 1

        End If
        ' For BCU580, P48 is checked only when P40 is at index 5 or higher, and only index 3 is
        ' then rejected.
        If Me.Text.Contains("(BCU580") Then
            If CbbxP40.SelectedIndex < 5 Then
                ' no changes allowed
            Else

                If Not CbBxP48.SelectedIndex = 3 Then
                    ' no changes allowed
                Else
                    If showMessageResult("P40 = " & CbbxP40.Text, "Error: P48 = " & CbBxP48.Text & "!", "P48 will be modified to 0.") Then
                        CbBxP48.SelectedIndex = 0

                    End If
                End If
            End If

        End If

        ' P44 is editable only for P48 index 3 and is otherwise reset to "0". This runs for every
        ' variant, after any reset above.
        TxtBxP44.Enabled = CbBxP48.SelectedIndex = 3
        If Not TxtBxP44.Enabled Then TxtBxP44.Text = "0"  '************** LMV3...lassen 
    End Sub

    Private Sub frmDeviceBCU560_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint

        ' These steps run on every repaint, so the button states and the caption are re-applied
        ' each time the form is drawn.
        Disable_enable_buttons()
        PanelOnline.Visible = False
        SetFrmText()
    End Sub

    ''' <summary>
    ''' Adds TxtBx_TextChanged to each TextBox placed directly on a tab page or one level inside a
    ''' GroupBox there; text boxes nested more deeply get no handler. Calling it twice adds the
    ''' handler twice.
    ''' </summary>
    Private Sub AddLogic()
        Dim tbp As Integer = 0
        Dim this As Object
        Dim oneTbx As System.Windows.Forms.TextBox
        ' An exception on one page is caught, and the loop continues with the next page.
        For tbp = 0 To TCParameter.TabCount - 1
            Try
                For Each this In TCParameter.TabPages(tbp).Controls
                    If TypeOf this Is TextBox Then
                        oneTbx = this
                        AddHandler oneTbx.TextChanged, AddressOf Me.TxtBx_TextChanged
                    End If
                    If TypeOf this Is GroupBox Then
                        Dim that As Object
                        For Each that In CType(this, GroupBox).Controls
                            If TypeOf that Is TextBox Then
                                oneTbx = CType(that, TextBox)
                                AddHandler oneTbx.TextChanged, AddressOf Me.TxtBx_TextChanged
                            End If
                        Next
                    End If
                Next
            Catch ex As Exception

            End Try
        Next

    End Sub
    ''' <summary>
    ''' Any fore colour other than black is reset to black as soon as the text changes. sender is
    ''' late-bound, so it must expose ForeColor.
    ''' </summary>
    Private Sub TxtBx_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        If CType(sender.ForeColor, Color) <> Color.Black Then
            sender.ForeColor = Color.Black
        End If
    End Sub

    Private Sub CbbxP49_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CbbxP49.SelectedIndexChanged
        TxtBxP36.Enabled = CbBxP48.SelectedIndex = 1 Or CbbxP49.SelectedIndex = 1
    End Sub

    ''' <summary>
    ''' When P48 is at index 0 or 2, P16 must be at index 1. The change is applied only if
    ''' showMessageResult returns True, and setting CbbxP16 re-enters this check through
    ''' CbbxP16_SelectedIndexChanged, which then finds index 1 and returns.
    ''' </summary>
    Private Sub CheckP16_P48()
        If CbBxP48.SelectedIndex = 2 Or CbBxP48.SelectedIndex = 0 Then
            If CbbxP16.SelectedIndex = 1 Then
                ' no changes allowed
            Else
                If showMessageResult("P16 = " & CbbxP16.Text, "Error: P48 = " & CbBxP48.Text & "!", "P16 will be modified to 1.") Then
                    CbbxP16.SelectedIndex = 1
                End If
            End If
        End If
    End Sub

    Private Sub CbbxP16_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CbbxP16.SelectedIndexChanged
        CheckP16_P48()
    End Sub

    ''' <summary>
    ''' Loads parameters from "&lt;project folder&gt;\&lt;device key&gt;.dev", then shows them and
    ''' rearranges dependent controls only if the K5Paras loaded flag ends up True.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnLoad.Click
        Dim akt_ProjPath As String = myDevice.Identification.sProjectFolder

        ' Cleared before the folder check and the load, so the check below reflects only this
        ' load, and a missing folder leaves it unset.
        myDevice.K5Paras.ProjectdataLoaded = False
        If My.Computer.FileSystem.DirectoryExists(akt_ProjPath) Then
            ' Existing parameter values are cleared before the load.
            ClearParameter()
            akt_ProjPath = akt_ProjPath & "\" & myDevice.Identification.sDeviceKey & ".dev"

            myDevice.LoadContent(akt_ProjPath)

            ' Hardware parameters are prepared before K5Paras. A parse error shows a message and
            ' clears the loaded flag, which decides what follows.
            Try
                prepareDatafromFile(myDevice.K5HWParas)
                prepareDatafromFile(myDevice.K5Paras)
            Catch ex As Exception
                MessageBox.Show(msg("msgcorParaFile"))
                myDevice.K5Paras.ProjectdataLoaded = False
            End Try


        End If
        If myDevice.K5Paras.ProjectdataLoaded Then
            myDevice.ConvertLoadedData(myDevice.K5Paras)
            ShowParas(myDevice.K5Paras, True)

            ProgBarParas.Visible = False
            ArrangeP78()
            ArrangeP04()
            ArrangeP06()
            ArrangeP09()
            ' P40 is editable only when HWParasStr contains "F1" or "F3"; P68 is editable unless
            ' it contains "F0".
            CbbxP40.Enabled = HWParasStr.Contains("F1") Or HWParasStr.Contains("F3")
            CbBxP68.Enabled = Not HWParasStr.Contains("F0")
        Else
            MessageBox.Show(msg("msgNoDataLoaded"))
        End If

    End Sub


End Class
