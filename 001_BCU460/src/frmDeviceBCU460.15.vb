' Drives the controls of a device form and loads the device's project parameters. Each panel
' button sends a ServiceK8EnhancedRequest built from the same fixed values, HBMasterAdr and
' HBCounter; only the eighth argument, the command byte, varies (&H3, &H4, &H5, &H6, &H8, &HA,
' &HB, &HE). IncHBCnt must run before each request so that every send carries a new counter value.
' The button handlers share state through CurrentHBCmd, the BtnHBUp_down and BtnHBDown_down toggle
' flags and BtnHBBack.Tag. Loading copies file content into the parameter containers through
' prepareDatafromFile before ShowParas and the update routines display it.
Imports System.Drawing.Color
Imports System.Runtime.InteropServices
Imports PrideToInterfaces
Imports PrideToInterfaces.modCommunication
Imports PrideToInterfaces.PrideToInterfaces
Imports PrideToInterfaces.Types
Imports System.IO.Ports
Imports BCU460.clsDeviceBCU460
Partial Public Class frmDeviceBCU460
    Inherits Form
    Implements iSetLanguage

#Region "Properties and Fields"

#End Region

#Region "Constructor"

#End Region

#Region "Destructor"

#End Region

#Region "Class event methods"

#End Region

#Region "Private methods"

#End Region

#Region "Subs"

#Region "Controlpanel"

    ''' <summary>
    ''' Both branches send command &amp;H4. Only when GrpBxHBModeSoll is enabled does the click also
    ''' clear BtnHBBack.Tag and enable BtnHBBack, so a later Back click takes its "Tag is 0" path.
    ''' CurrentHBCmd is then cleared.
    ''' </summary>
    Private Sub BtnHBOK_Click(sender As Object, e As EventArgs) Handles BtnHBOK.Click
        Me.IncHBCnt()
        If Me.GrpBxHBModeSoll.Enabled = True Then
            Me.BtnHBBack.Tag = 0
            Me.myDevice.myDataInterface.ServiceK8EnhancedRequest(myDevice, 10, &H8002, 9, &H1, HBMasterAdr, HBCounter, &H4, &H0, &H0, &H0, &H0, &H0, &H0)
            Me.BtnHBBack.Enabled = True
        Else
            Me.myDevice.myDataInterface.ServiceK8EnhancedRequest(myDevice, 10, &H8002, 9, &H1, HBMasterAdr, HBCounter, &H4, &H0, &H0, &H0, &H0, &H0, &H0)

        End If
        Me.CurrentHBCmd = 0
    End Sub

    ''' <summary>
    ''' Sends &amp;H8 only in flap-adjust mode with Tag 1 and the mode group disabled, and &amp;H3
    ''' otherwise. Tag 1 ends by re-enabling CbBxKlappeJust. Any other Tag re-enables the mode group
    ''' and disables Back itself. Both direction buttons are always disabled and their tags and
    ''' toggle flags reset, so the next Up or Down click starts from the "not held" state.
    ''' </summary>
    Private Sub BtnHBBack_Click(sender As Object, e As EventArgs) Handles BtnHBBack.Click
        Me.IncHBCnt()
        If Me.RBtnKlappeJustieren.Checked And Me.BtnHBBack.Tag = 1 And Me.GrpBxHBModeSoll.Enabled = False Then
            Me.myDevice.myDataInterface.ServiceK8EnhancedRequest(myDevice, 10, &H8002, 9, &H1, HBMasterAdr, HBCounter, &H8, &H0, &H0, &H0, &H0, &H0, &H0)
        Else
            Me.myDevice.myDataInterface.ServiceK8EnhancedRequest(myDevice, 10, &H8002, 9, &H1, HBMasterAdr, HBCounter, &H3, &H0, &H0, &H0, &H0, &H0, &H0)
        End If
        Me.CurrentHBCmd = 0
        If Me.BtnHBBack.Tag = 1 Then
            Me.BtnHBBack.Tag = 0
            Me.CbBxKlappeJust.Enabled = True

        Else
            Me.GrpBxHBModeSoll.Enabled = True
            Me.BtnHBBack.Enabled = False
        End If


        Me.BtnHBUp.Tag = 0
        Me.BtnHBDown.Tag = 0
        Me.BtnHBDown_down = False
        Me.BtnHBUp_down = False
        Me.BtnHBDown.Enabled = False
        Me.BtnHBUp.Enabled = False
    End Sub

    ''' <summary>
    ''' Works as a toggle. A click with BtnHBUp_down False sends the start command &amp;H5 and
    ''' stores it in CurrentHBCmd. The next click, with the flag now True, sends the stop command
    ''' &amp;H8 and clears CurrentHBCmd. Example: False → &amp;H5, flag True → &amp;H8, flag False.
    ''' In simulation mode the counter is still incremented before the early return, but no request
    ''' goes out and the flag does not flip.
    ''' </summary>
    Private Sub BtnHBUp_Click(sender As Object, e As EventArgs) Handles BtnHBUp.Click
        Me.IncHBCnt()
        If Me.RBtnEingaengeSimulieren.Checked = True Then Return
        If Me.RBtnAnlaufAnsteuern.Checked = True Then
            If Me.bRegfreigabeButtons And Me.myDevice.P40_Klappe Then
                If Me.BtnHBUp_down Then
                    Me.myDevice.myDataInterface.ServiceK8EnhancedRequest(myDevice, 10, &H8002, 9, &H1, HBMasterAdr, HBCounter, &H8, &H0, &H0, &H0, &H0, &H0, &H0)
                    Me.CurrentHBCmd = 0
                Else
                    Me.myDevice.myDataInterface.ServiceK8EnhancedRequest(myDevice, 10, &H8002, 9, &H1, HBMasterAdr, HBCounter, &H5, &H0, &H0, &H0, &H0, &H0, &H0)
                    Me.CurrentHBCmd = &H5
                End If
            End If
        End If

        ' In adjust mode, selection 3 uses the same start/stop toggle as the start-up mode above.
        If Me.RBtnKlappeJustieren.Checked Then
            If Me.CbBxKlappeJust.SelectedIndex = 3 Then
                ' horizontal Up
                If Me.BtnHBUp_down Then
                    Me.myDevice.myDataInterface.ServiceK8EnhancedRequest(myDevice, 10, &H8002, 9, &H1, HBMasterAdr, HBCounter, &H8, &H0, &H0, &H0, &H0, &H0, &H0)
                    Me.CurrentHBCmd = 0
                Else
                    Me.myDevice.myDataInterface.ServiceK8EnhancedRequest(myDevice, 10, &H8002, 9, &H1, HBMasterAdr, HBCounter, &H5, &H0, &H0, &H0, &H0, &H0, &H0)
                    Me.CurrentHBCmd = &H5
                End If
            End If
            'flapper right
            If Me.CbBxKlappeJust.SelectedIndex = 0 Then
                ' Selection 0 sends only while the flag is True and the chosen step equals
                ' HMIProcAirR1in: first stop (&H8), then &HA. The counter is incremented between
                ' the two sends, so they carry consecutive counter values.
                If Me.CbBxHBStep.SelectedIndex = HMIProcAirR1in Then
                    If Me.BtnHBUp_down Then
                        Me.myDevice.myDataInterface.ServiceK8EnhancedRequest(myDevice, 10, &H8002, 9, &H1, HBMasterAdr, HBCounter, &H8, &H0, &H0, &H0, &H0, &H0, &H0)
                        Me.CurrentHBCmd = 0

                        Me.IncHBCnt()
                        Me.myDevice.myDataInterface.ServiceK8EnhancedRequest(myDevice, 10, &H8002, 9, &H1, HBMasterAdr, HBCounter, &HA, &H0, &H0, &H0, &H0, &H0, &H0)
                        Me.CurrentHBCmd = 0
                    End If
                End If

            End If

        End If


        ' The flag flips on every click that passes the simulation check, even when none of the
        ' branches above sent anything. Afterwards, Up/Down state can disagree with the device
        ' until BtnHBBack_Click resets it.
        Me.BtnHBUp_down = Not Me.BtnHBUp_down
        Me.ChkBxUpDown.Checked = Me.BtnHBUp_down
    End Sub

    ''' <summary>
    ''' Mirrors BtnHBUp_Click with &amp;H6 as the start command. The adjust-mode extra pair applies
    ''' to selection 2 and sends &amp;H8 then &amp;HB.
    ''' </summary>
    Private Sub BtnHBDown_Click(sender As Object, e As EventArgs) Handles BtnHBDown.Click
        Me.IncHBCnt()
        If Me.RBtnEingaengeSimulieren.Checked = True Then Return
        If Me.RBtnAnlaufAnsteuern.Checked = True Then
            If bRegfreigabeButtons And Me.myDevice.P40_Klappe Then
                If Me.BtnHBDown_down Then
                    Me.myDevice.myDataInterface.ServiceK8EnhancedRequest(myDevice, 10, &H8002, 9, &H1, HBMasterAdr, HBCounter, &H8, &H0, &H0, &H0, &H0, &H0, &H0)
                    Me.CurrentHBCmd = 0
                Else
                    Me.myDevice.myDataInterface.ServiceK8EnhancedRequest(myDevice, 10, &H8002, 9, &H1, HBMasterAdr, HBCounter, &H6, &H0, &H0, &H0, &H0, &H0, &H0)
                    Me.CurrentHBCmd = &H6
                End If
            End If
        End If

        If Me.RBtnKlappeJustieren.Checked = True Then
            If Me.CbBxKlappeJust.SelectedIndex = 3 Then
                If Me.BtnHBDown_down Then
                    Me.myDevice.myDataInterface.ServiceK8EnhancedRequest(myDevice, 10, &H8002, 9, &H1, HBMasterAdr, HBCounter, &H8, &H0, &H0, &H0, &H0, &H0, &H0)
                    Me.CurrentHBCmd = 0
                Else
                    Me.myDevice.myDataInterface.ServiceK8EnhancedRequest(myDevice, 10, &H8002, 9, &H1, HBMasterAdr, HBCounter, &H6, &H0, &H0, &H0, &H0, &H0, &H0)
                    Me.CurrentHBCmd = &H6
                End If
            End If
            If Me.CbBxKlappeJust.SelectedIndex = 2 Then
                ' Step 22 is accepted here as well as HMIProcAirR2in.
                If Me.CbBxHBStep.SelectedIndex = HMIProcAirR2in Or Me.CbBxHBStep.SelectedIndex = 22 Then
                    If Me.BtnHBDown_down Then
                        Me.myDevice.myDataInterface.ServiceK8EnhancedRequest(myDevice, 10, &H8002, 9, &H1, HBMasterAdr, HBCounter, &H8, &H0, &H0, &H0, &H0, &H0, &H0)
                        Me.CurrentHBCmd = 0

                        Me.IncHBCnt()
                        Me.myDevice.myDataInterface.ServiceK8EnhancedRequest(myDevice, 10, &H8002, 9, &H1, HBMasterAdr, HBCounter, &HB, &H0, &H0, &H0, &H0, &H0, &H0)
                        Me.CurrentHBCmd = 0
                    End If
                End If
            End If

        End If

        Me.BtnHBDown_down = Not Me.BtnHBDown_down
        Me.ChkBxDownDown.Checked = Me.BtnHBDown_down
    End Sub

    ''' <summary>
    ''' Sends &amp;HE with its own counter value. Toggle flags and tags are left untouched.
    ''' </summary>
    Private Sub BtnHBReset_Click(sender As Object, e As EventArgs) Handles BtnHBReset.Click
        Me.IncHBCnt()
        Me.myDevice.myDataInterface.ServiceK8EnhancedRequest(myDevice, 10, &H8002, 9, &H1, HBMasterAdr, HBCounter, &HE, &H0, &H0, &H0, &H0, &H0, &H0)
        Me.CurrentHBCmd = 0
    End Sub

    ''' <summary>
    ''' SendKlappeAuf, SendKlappeZu and SendKlappeAnhalten send the same start (&amp;H5), start
    ''' (&amp;H6) and stop (&amp;H8) commands as Up/Down. They do not touch CurrentHBCmd or the
    ''' toggle flags. The counter advances even when start-up mode is off and nothing is sent.
    ''' </summary>
    Private Sub SendKlappeAuf()
        Me.IncHBCnt()
        If RBtnAnlaufAnsteuern.Checked Then
            Me.myDevice.myDataInterface.ServiceK8EnhancedRequest(myDevice, 10, &H8002, 9, &H1, HBMasterAdr, HBCounter, &H5, &H0, &H0, &H0, &H0, &H0, &H0)
        End If
    End Sub

    Private Sub SendKlappeZu()
        Me.IncHBCnt()
        If RBtnAnlaufAnsteuern.Checked Then
            Me.myDevice.myDataInterface.ServiceK8EnhancedRequest(myDevice, 10, &H8002, 9, &H1, HBMasterAdr, HBCounter, &H6, &H0, &H0, &H0, &H0, &H0, &H0)
        End If
    End Sub

    Private Sub SendKlappeAnhalten()
        Me.IncHBCnt()
        If RBtnAnlaufAnsteuern.Checked Then
            Me.myDevice.myDataInterface.ServiceK8EnhancedRequest(myDevice, 10, &H8002, 9, &H1, HBMasterAdr, HBCounter, &H8, &H0, &H0, &H0, &H0, &H0, &H0)
        End If
    End Sub

    Private Sub BtnHBUp_KeyDown(sender As Object, e As KeyEventArgs) Handles BtnHBUp.KeyDown
    End Sub

    Private Sub BtnHBUp_MouseDown(sender As Object, e As MouseEventArgs) Handles BtnHBUp.MouseDown
    End Sub

    Private Sub BtnHBUp_KeyUp(sender As Object, e As KeyEventArgs) Handles BtnHBUp.KeyUp
    End Sub

    Private Sub BtnHBUp_MouseUp(sender As Object, e As MouseEventArgs) Handles BtnHBUp.MouseUp
    End Sub

    Private Sub BtnHBDown_KeyDown(sender As Object, e As KeyEventArgs) Handles BtnHBDown.KeyDown
    End Sub

    Private Sub BtnHBDown_KeyUp(sender As Object, e As KeyEventArgs) Handles BtnHBDown.KeyUp
    End Sub

    Private Sub BtnHBDown_MouseDown(sender As Object, e As MouseEventArgs) Handles BtnHBDown.MouseDown
    End Sub

    Private Sub BtnHBDown_MouseUp(sender As Object, e As MouseEventArgs) Handles BtnHBDown.MouseUp
    End Sub


#End Region

#Region "Parameter"

    ''' <summary>
    ''' All four sets are checked without stopping at the first failure, so each failing set can
    ''' report its own message. Those messages appear only for CurrentUserRole 8 or above. The
    ''' combined result is False if any set fails.
    ''' </summary>
    Private Function validateParaContent() As Boolean
        '1. check every Para on value
        Dim result As Boolean = True
        If Not validate_Paras(Me.myDevice.K5Paras) Then
            result = False
            If Me.myDevice.CurrentUserRole >= 8 Then MessageBox.Show("Parameter not OK! Check application parameter.")
        End If
        If Not validate_Paras(Me.myDevice.K5InterfaceParas) Then
            result = False
            If Me.myDevice.CurrentUserRole >= 8 Then MessageBox.Show("Parameter not OK! Check interface parameter.")
        End If
        If Not validate_Paras(Me.myDevice.K5FeatureParas) Then
            result = False
            If Me.myDevice.CurrentUserRole >= 8 Then MessageBox.Show("Parameter not OK! Check feature parameter.")
        End If
        If Not validate_Paras(Me.myDevice.K5OutputModulParas) Then
            result = False
            If Me.myDevice.CurrentUserRole >= 8 Then MessageBox.Show("Parameter not OK! Check outputmodule parameter.")
        End If


        Return result


    End Function

    ''' <summary>
    ''' Validation has two stages. check_paras runs only after every value has passed
    ''' validateParaContent, so a content error is reported before any cross-check.
    ''' </summary>
    Private Sub BtnValidateParas_Click(sender As Object, e As EventArgs) Handles BtnValidateParas.Click
        If Me.validateParaContent = False Then
            MessageBox.Show(msg("msgValidate"))
        Else
            If Me.check_paras Then
                MessageBox.Show("Parameter OK!")
            Else
                MessageBox.Show(msg("msgParaCont"))

            End If
        End If
    End Sub

#End Region

#Region "Functions"

    ''' <summary>
    ''' Keeps the counter in 0..255 so it fits one byte of the request. Example: 254 → 255, then 255
    ''' wraps to 0 instead of 256.
    ''' </summary>
    Private Sub IncHBCnt()
        If HBCounter < 255 Then
            HBCounter += 1
        Else
            HBCounter = 0
        End If
    End Sub


    ''' <summary>
    ''' Unchecked only hides the history group. When checked, the error and step fields are cleared
    ''' before the entry at ndx is read. An invalid entry therefore leaves them empty, while the
    ''' voltage and temperature boxes keep whatever they showed before.
    ''' </summary>
    Private Sub ShowDiag(ndx As UShort, checked As Boolean)
        Me.GrpBxDiagHist.Visible = checked
        If checked = False Then Return

        Me.LstBxErrorInputs1.Items.Clear()
        Me.LstBxErrorInputs2.Items.Clear()
        Me.TxtBxDiagErrorcode1.Text = ""
        Me.TxtBxDiagErrorcode2.Text = ""
        Me.TxtBxDiagStep.Text = ""
        Me.LstBxErrorInputs1.ScrollAlwaysVisible = False
        Me.LstBxErrorInputs2.ScrollAlwaysVisible = False

        If Me.myDevice.K9_Hist_Stream(ndx).valid = True Then
            Me.TxtBxDiagErrorcode1.Text = Me.myDevice.K9_Hist_Stream(ndx).ECode_s.ToString
            Dim e As UShort = Me.myDevice.K9_Hist_Stream(ndx).ECode_L
            ' Splits the 16-bit code into a high byte shown as M and a low byte shown as FC.
            ' Example: 786 → 786 \ 256 = 3 and 786 Mod 256 = 18, shown as "M: 3 FC: 18".
            Me.TxtBxDiagErrorcode2.Text = "M: " + (e \ 256).ToString + " FC: " + (e Mod 256).ToString
            Me.TxtBxDiagStep.Text = Me.myDevice.K9_Hist_Stream(ndx).uStep.ToString
            Me.txtBxMainVolt.Text = Me.myDevice.K9_Hist_Stream(ndx).MainVoltage.ToString
            Me.txtBxTemperatur.Text = Me.myDevice.K9_Hist_Stream(ndx).Temperatur.ToString
            If Me.LstBxErrorInputs2.Items.Count > 2 Then Me.LstBxErrorInputs2.ScrollAlwaysVisible = True
            If Me.LstBxErrorInputs1.Items.Count > 2 Then Me.LstBxErrorInputs1.ScrollAlwaysVisible = True
        End If


    End Sub

    ''' <summary>
    ''' Each of the ten diagnosis buttons shows history entry (button number − 1), here 0. It then
    ''' moves focus to the matching error text box.
    ''' </summary>
    Private Sub BtnDiag1_Click(sender As Object, e As EventArgs) Handles BtnDiag1.Click
        Me.ShowDiag(0, True)

        Me.TxtBxError1.Select()

    End Sub

    Private Sub BtnDiag2_Click(sender As Object, e As EventArgs) Handles BtnDiag2.Click
        Me.ShowDiag(1, True)

        Me.TxtBxError2.Select()
    End Sub

    Private Sub BtnDiag3_Click(sender As Object, e As EventArgs) Handles BtnDiag3.Click
        Me.ShowDiag(2, True)

        Me.TxtBxError3.Select()
    End Sub

    Private Sub BtnDiag4_Click(sender As Object, e As EventArgs) Handles BtnDiag4.Click
        Me.ShowDiag(3, True)

        Me.TxtBxError4.Select()
    End Sub

    Private Sub BtnDiag5_Click(sender As Object, e As EventArgs) Handles BtnDiag5.Click
        Me.ShowDiag(4, True)

        Me.TxtBxError5.Select()
    End Sub

    Private Sub BtnDiag6_Click(sender As Object, e As EventArgs) Handles BtnDiag6.Click
        Me.ShowDiag(5, True)

        Me.TxtBxError6.Select()
    End Sub

    Private Sub BtnDiag7_Click(sender As Object, e As EventArgs) Handles BtnDiag7.Click
        Me.ShowDiag(6, True)

        Me.TxtBxError7.Select()
    End Sub

    Private Sub BtnDiag8_Click(sender As Object, e As EventArgs) Handles BtnDiag8.Click
        Me.ShowDiag(7, True)

        Me.TxtBxError8.Select()
    End Sub

    Private Sub BtnDiag9_Click(sender As Object, e As EventArgs) Handles BtnDiag9.Click
        Me.ShowDiag(8, True)

        Me.TxtBxError9.Select()
    End Sub

    Private Sub BtnDiag10_Click(sender As Object, e As EventArgs) Handles BtnDiag10.Click
        Me.ShowDiag(9, True)

        Me.TxtBxError10.Select()
    End Sub

    ''' <summary>
    ''' Four OutputModulCounterEdit items (3908, 3914, 3916, 3918) are shown only when HWParasStr
    ''' contains "F1" or "F2". An item whose index lookup returns a negative value is skipped.
    ''' </summary>
    Private Sub DisplayVariantParameters()
        If IsNothing(Me.myDevice.OutputModulCounterEdit) = False Then
            If Me.myDevice.OutputModulCounterEdit.GetItemNdx(3908) >= 0 Then
                Me.myDevice.OutputModulCounterEdit.VisibleItem(Me.myDevice.OutputModulCounterEdit.GetItemNdx(3908), (HWParasStr.Contains("F1") Or HWParasStr.Contains("F2")))
            End If
            If Me.myDevice.OutputModulCounterEdit.GetItemNdx(3914) >= 0 Then
                Me.myDevice.OutputModulCounterEdit.VisibleItem(Me.myDevice.OutputModulCounterEdit.GetItemNdx(3914), (HWParasStr.Contains("F1") Or HWParasStr.Contains("F2")))
            End If
            If Me.myDevice.OutputModulCounterEdit.GetItemNdx(3916) >= 0 Then
                Me.myDevice.OutputModulCounterEdit.VisibleItem(Me.myDevice.OutputModulCounterEdit.GetItemNdx(3916), (HWParasStr.Contains("F1") Or HWParasStr.Contains("F2")))
            End If
            If Me.myDevice.OutputModulCounterEdit.GetItemNdx(3918) >= 0 Then
                Me.myDevice.OutputModulCounterEdit.VisibleItem(Me.myDevice.OutputModulCounterEdit.GetItemNdx(3918), (HWParasStr.Contains("F1") Or HWParasStr.Contains("F2")))
            End If
        Else
            MessageBox.Show("Me.myDevice.PowerModulCounterEdit is nothing")
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the dynamic list from chosen entries of cbbxA078 by hardware text. "460" gives
    ''' items 0, 1, 4. "465" gives 0, 1, 4, 11–14 (seven entries). "480" gives 0–5. The tests are
    ''' not exclusive, so a text holding more than one of these substrings appends each subset in
    ''' turn. Clearing first keeps repeated calls from accumulating entries.
    ''' </summary>
    Private Sub InitP78()
        Me.cbbxA078_dyn.Items.Clear()
        If TxtBxHWPara1.Text.Contains("460") Then
            Me.cbbxA078_dyn.Items.AddRange(New Object() {Me.cbbxA078.Items(0), Me.cbbxA078.Items(1), Me.cbbxA078.Items(4)})
            Me.cbbxA078_dyn.Refresh()
        End If
        If TxtBxHWPara1.Text.Contains("465") Then
            Me.cbbxA078_dyn.Items.Add(Me.cbbxA078.Items(0))
            Me.cbbxA078_dyn.Items.Add(Me.cbbxA078.Items(1))
            Me.cbbxA078_dyn.Items.Add(Me.cbbxA078.Items(4))
            For i = 11 To 14
                Me.cbbxA078_dyn.Items.Add(Me.cbbxA078.Items(i))
            Next
        End If
        If TxtBxHWPara1.Text.Contains("480") Then
            For i = 0 To 5
                Me.cbbxA078_dyn.Items.Add(Me.cbbxA078.Items(i))
            Next
        End If

    End Sub

    ''' <summary>
    ''' Setting the field to "0" forces the dependent combo back to its first entry, but only when
    ''' it already has a selection.
    ''' </summary>
    Private Sub TxtBxP39_TextChanged(sender As Object, e As EventArgs) Handles txtBxA039.TextChanged
        If Me.txtBxA039.Text = "0" And Me.CbBxA043_dyn.SelectedIndex <> -1 Then Me.CbBxA043_dyn.SelectedIndex = 0

    End Sub

#End Region

#Region "Viewevents"

    ''' <summary>
    ''' Runs on every repaint, so the online panel is hidden again and the title refreshed each time
    ''' the form redraws.
    ''' </summary>
    Private Sub frmDeviceBCU460_Paint(sender As Object, e As PaintEventArgs) Handles Me.Paint
        Me.PanelOnline.Visible = False
        Me.SetFrmText()

    End Sub

    ''' <summary>
    ''' Hooks TxtBx_TextChanged to text boxes placed directly on each tab page and one level deep
    ''' inside group boxes. Boxes nested deeper, or inside other containers, are not reached. An
    ''' exception skips only the rest of that tab page. Each call adds the handler again, so a
    ''' second call would attach it twice.
    ''' </summary>
    Private Sub AddLogic()

        Dim index As Integer
        For index = 0 To TCParameter.TabCount - 1

            Try
                Dim ctrl As Control
                For Each ctrl In TCParameter.TabPages(index).Controls
                    If TypeOf ctrl Is TextBox Then
                        Dim mytxt As TextBox = ctrl
                        AddHandler mytxt.TextChanged, AddressOf TxtBx_TextChanged
                    End If
                    If TypeOf ctrl Is GroupBox Then
                        Dim myGroupBox As GroupBox = ctrl
                        Dim ctrlMybox As Control
                        For Each ctrlMybox In myGroupBox.Controls
                            If TypeOf ctrlMybox Is TextBox Then
                                Dim mytxt As TextBox = ctrlMybox
                                AddHandler mytxt.TextChanged, AddressOf TxtBx_TextChanged
                            End If
                        Next
                    End If

                Next
            Catch ex As Exception

            End Try
        Next
    End Sub

    ''' <summary>
    ''' Any non-black text colour is reset to black as soon as the box's text changes. sender is
    ''' accessed late-bound as a control.
    ''' </summary>
    Private Sub TxtBx_TextChanged(sender As Object, e As EventArgs)
        Dim col As Color
        col = sender.ForeColor

        If col <> Color.Black Then
            sender.ForeColor = Color.Black
        End If
    End Sub
#End Region

#Region "phasing out"

    ''' <summary>
    ''' The device file path is the project folder plus sDeviceKey plus ".dev". If the folder does
    ''' not exist, no load is tried, all flags stay False and msgNoDataLoaded is shown.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles BtnLoad.Click
        ClearParameter()
        Dim myFolder As String = Me.myDevice.Identification.sProjectFolder
        ' Flags are cleared before the folder check and LoadContent, so afterwards they show which
        ' sets came from the file.
        Me.myDevice.K5Paras.ProjectdataLoaded = False
        Me.myDevice.K5InterfaceParas.ProjectdataLoaded = False
        Me.myDevice.K5FeatureParas.ProjectdataLoaded = False
        Me.myDevice.K5OutputModulParas.ProjectdataLoaded = False
        If My.Computer.FileSystem.DirectoryExists(myFolder) Then

            Dim myFile As String = myFolder + "\" + Me.myDevice.Identification.sDeviceKey + ".dev"
            Me.myDevice.LoadContent(myFile)
            Try
                ' The hardware set is prepared first. Any exception in these steps aborts the rest,
                ' shows the corrupt-file message and clears the flags.
                Me.prepareDatafromFile(myDevice.K5HWParas)
                Me.prepareDatafromFile(myDevice.K5InterfaceParas)
                Me.prepareDatafromFile(myDevice.K5Paras)
                Me.prepareDatafromFile(myDevice.K5FeatureParas)
                Me.prepareDatafromFile(myDevice.K5OutputModulParas)

                'WSP + Bremswahrscheinlichkeit
                If CbBxHWPara8.SelectedIndex = 4 Then
                    ' Shows the sum of parameters 3126, 3128 and 3129 divided by 10 with floating
                    ' division. Example: 20 + 30 + 55 = 105 → "10.5".
                    TxtBxWSMinBrenn.Text = (myDevice.K5Paras.GetValue(3126) + myDevice.K5Paras.GetValue(3128) + myDevice.K5Paras.GetValue(3129)) / 10
                End If

            Catch ex As Exception
                MessageBox.Show(msg("msgcorParaFile"))
                Me.myDevice.K5Paras.ProjectdataLoaded = False
                Me.myDevice.K5InterfaceParas.ProjectdataLoaded = False
                Me.myDevice.K5FeatureParas.ProjectdataLoaded = False
                Me.myDevice.K5OutputModulParas.ProjectdataLoaded = False
            End Try

        End If

        ' Display and the update routines run when at least one set is flagged as loaded. Each set
        ' is shown only when its own flag is set, with K5Paras shown last.
        If Me.myDevice.K5Paras.ProjectdataLoaded Or Me.myDevice.K5FeatureParas.ProjectdataLoaded Or Me.myDevice.K5InterfaceParas.ProjectdataLoaded Or Me.myDevice.K5OutputModulParas.ProjectdataLoaded Then
            If Me.myDevice.K5FeatureParas.ProjectdataLoaded Then
                Me.ShowParas(Me.myDevice.K5FeatureParas, False)
            End If
            If Me.myDevice.K5OutputModulParas.ProjectdataLoaded Then
                Me.ShowParas(Me.myDevice.K5OutputModulParas, False)
            End If
            If Me.myDevice.K5InterfaceParas.ProjectdataLoaded Then
                Me.ShowParas(Me.myDevice.K5InterfaceParas, False)
            End If

            If Me.myDevice.K5Paras.ProjectdataLoaded Then
                Me.ShowParas(Me.myDevice.K5Paras, False)
            End If
            Me.ProgBarParas.Visible = False
            Me.updateFeature()
            Me.updateInterface()
            Me.updateA10x()
            Me.updatePara()
            If isCatalogDevice() Then
                enControl4CatalogDevice()
            End If

        Else
            MessageBox.Show(msg("msgNoDataLoaded"))
        End If
        ' Sperrung Erdschlussschutz bei Typ1/Typ2
        If CbBxHWPara8.SelectedIndex > 2 Then
            changeAccess(myDevice.StateWSPINRW)
            If CbBxHWPara8.SelectedIndex = 4 Then TxtBxA061.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' First takes a snapshot of each item's InfoNumber and ProjectData. Then, for each item, it
    ''' finds the first snapshot entry with the same InfoNumber. Items whose Busdata is 32768, or
    ''' already equals the file content, are left unchanged. Otherwise the raw content is converted
    ''' to the item's data type and scaled as raw × Gain + Offset, and the item is marked for
    ''' project loading. Example: raw 250, Gain 0.1, Offset 0 → Userdata 25.
    ''' </summary>
    Sub prepareDatafromFile(ByRef dataContainer As clsListInfonumbers)
        'prepare interface content
        Dim Zahl0 As Integer
        Dim newZahl As Integer
        Dim newndx As Integer = 0
        Dim newInterface(dataContainer.getanz - 1) As clsInfoNumberContent
        For Zahl0 = 0 To newInterface.Length - 1
            newInterface(Zahl0) = New clsInfoNumberContent
        Next


        For Zahl0 = 0 To dataContainer.getanz - 1
            newInterface(Zahl0).InfoNumber = dataContainer.ViewItemInfonumber(Zahl0).InfoNumber
            newInterface(Zahl0).Content = dataContainer.ViewItemInfonumber(Zahl0).ProjectData
        Next

        For Zahl0 = 0 To dataContainer.ViewItemInfonumber.Length - 1
            For newndx = 0 To newInterface.Length - 1
                If dataContainer.ViewItemInfonumber(Zahl0).InfoNumber = newInterface(newndx).InfoNumber Then
                    If dataContainer.ViewItemInfonumber(Zahl0).Busdata <> 32768 Then
                        If dataContainer.ViewItemInfonumber(Zahl0).Busdata <> newInterface(newndx).Content Then
                            dataContainer.ViewItemInfonumber(Zahl0).LoadProjectContent = True
                            With dataContainer.ViewItemInfonumber(Zahl0)
                                newZahl = dataContainer.ConvertDataType(newInterface(newndx).Content, .DataType)

                                .Userdata = newZahl * .Gain + .Offset
                                .DataValid = True
                            End With
                            ' Stops at the first match, so a later duplicate InfoNumber in the
                            ' snapshot is never used for this item.
                            Exit For
                        End If
                    End If
                End If
            Next
        Next


    End Sub

    Private Sub BtnSave_Click(sender As Object, e As EventArgs) Handles BtnSave.Click
        Me.saveDeviceSetting(False)

    End Sub
#End Region

#Region "Logic operations"


    Private Function isPOC(ByRef value As List(Of Double())) As Boolean
        For Each item As Double() In value
            If item.GetValue(1) > 47 And item.GetValue(1) < 53 Then Return True
        Next
        Return False
    End Function

    Private Function isTC(ByRef value As List(Of Double())) As Boolean
        For Each item As Double() In value
            If item.GetValue(1) = 53 Then Return True
        Next
        Return False
    End Function

    Private Function wasPOC(ByRef value As List(Of Double())) As Boolean
        For Each item As Double() In value
            If item.GetValue(0) > 47 And item.GetValue(0) < 53 Then Return True
        Next
        Return False
    End Function

    Private Function wasTC(ByRef value As List(Of Double())) As Boolean
        For Each item As Double() In value
            If item.GetValue(0) = 53 Then Return True
        Next
        Return False
    End Function


    Private Function isGDW(ByRef value As List(Of Double())) As Boolean
        For Each item As Double() In value
            If item.GetValue(1) > 53 Then Return True
        Next
        Return False
    End Function

    Private Function wasGDW(ByRef value As List(Of Double())) As Boolean
        For Each item As Double() In value
            If item.GetValue(0) > 53 Then Return True
        Next
        Return False
    End Function

    ''' <summary>
    ''' Only the first pair decides: the loop returns on its first pass, giving True when element 1
    ''' differs from ref. An empty list returns False, the default for Boolean.
    ''' </summary>
    Private Function isFeatActive(ByVal ref As Double, ByRef value As List(Of Double())) As Boolean
        For Each item As Double() In value
            Return item.GetValue(1) <> ref
        Next
    End Function

#End Region

#End Region

End Class
