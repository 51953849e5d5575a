' Runs the form's background polling for device jobs: each slot of DataRW marks one pending job.
' The slots are 0 parameters, 1 KD name, 2 user statistics, 3 statistics, 4 history, 5 power
' module statistics, 6 PIN, 7 hardware parameters, 8 and 9 counter streams. Click handlers start a
' job on myDevice, set its flag and enable TimerK5. Each tick reads the matching state field of
' myDevice, refreshes the controls, and resets the state to None and the flag to False once the
' job is ready or aborted. The timer keeps running only while at least one flag is still set.
Imports System.Threading
Imports PrideToInterfaces.Types

Partial Public Class frmDeviceBCU560
    Inherits System.Windows.Forms.Form
    Implements PrideToInterfaces.iSetLanguage

    ''' <summary>
    ''' Polls every job whose DataRW flag is set. A wrong PIN cancels all jobs at once. Otherwise
    ''' each job is checked on its own, so several can finish in the same tick.
    ''' </summary>
    Private Sub TimerK5_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TimerK5.Tick
        Dim i As Integer
        Dim ready As Boolean

        ' On a wrong PIN every pending job is dropped, and Disable_enable_buttons runs again after
        ' all flags are cleared. Exit Sub leaves the timer disabled.
        If myDevice.bWrongPin Then
            Disable_enable_buttons()
            TimerK5.Enabled = False

            myDevice.bWrongPin = False
            For i = 0 To DataRW.Length - 1
                DataRW(i) = False
            Next
            MessageBox.Show(msg("WrongPin"))
            Disable_enable_buttons()
            Exit Sub
        End If

        ' ShowParas runs with False on every tick while the read is in progress, and with True
        ' once the state reaches ReadingReady.
        If DataRW(0) Then 'Parameter
            ShowParas(myDevice.K5Paras, False)
            If myDevice.StateParaRW = clsDeviceBCU560.eStatePara.ReadingReady Then
                myDevice.StateParaRW = clsDeviceBCU560.eStatePara.None
                DataRW(0) = False
                ShowParas(myDevice.K5Paras, True)
                ArrangeP78()
                ArrangeP04()
                ArrangeP06()
                ArrangeP09()
                ' Enabling depends on substrings of HWParasStr. For example, "F3" enables both
                ' boxes, while "F0" disables both, because it holds neither "F1" nor "F3".
                CbbxP40.Enabled = (HWParasStr.Contains("F1")) Or (HWParasStr.Contains("F3"))
                CbBxP68.Enabled = Not HWParasStr.Contains("F0")
                check_paras()
                SetParaContent()
            End If
            If myDevice.StateParaRW = clsDeviceBCU560.eStatePara.WritingReady Then
                myDevice.StateParaRW = clsDeviceBCU560.eStatePara.None
                DataRW(0) = False
                SetParaContent()
                TimerServices.Enabled = True
                MessageBox.Show(msg("msgDataTransmit"))
            End If
            ' This Abort check comes before the EthernetRequest block, so an abort set there is
            ' shown and cleared on the next tick.
            If myDevice.StateParaRW = clsDeviceBCU560.eStatePara.Abort Then
                myDevice.StateParaRW = clsDeviceBCU560.eStatePara.None
                DataRW(0) = False
                MessageBox.Show(myDevice.MessageStateParaRW)
            End If

            ' The timer is stopped while the modal prompts are open, so further ticks cannot show
            ' the prompt a second time. It is switched back on at the end of the block.
            If myDevice.StateParaRW = clsDeviceBCU560.eStatePara.EthernetRequest Then
                TimerK5.Enabled = False
                Dim abbruch = False

                If MessageBox.Show("Selected Device is in Progmode?", "", MessageBoxButtons.YesNo) = DialogResult.Yes Then

                    Dim mydlg As New frmPasswordDlg
                    Me.changePWD(mydlg)
                    mydlg.bDevice_ID = True
                    ' For the identification entry the password box shows plain text. The settings
                    ' are restored right after the dialog closes, because they belong to the
                    ' dialog and are not per call.
                    mydlg.tbPassword.PasswordChar = Nothing
                    mydlg.tbPassword.UseSystemPasswordChar = False
                    mydlg.ShowDialog()
                    mydlg.bDevice_ID = False
                    mydlg.tbPassword.UseSystemPasswordChar = True
                    mydlg.tbPassword.PasswordChar = "*"
                    ' A Match above zero counts as an accepted entry. The typed value must then
                    ' equal the device's CodierschalterAdr once it is converted with CUShort, and
                    ' only then is the Ethernet request confirmed.
                    If mydlg.Match > 0 Then
                        If myDevice.Identification.CodierschalterAdr = CUShort(mydlg.Password) Then

                            myDevice.StateParaRW = clsDeviceBCU560.eStatePara.Ethernet_OK
                            myDevice.SetProgrammingModeResult(e_ErrorType.SUCCESS, &H81)
                        Else
                            abbruch = True
                        End If

                    Else
                        abbruch = True
                    End If
                    mydlg.Dispose()

                Else
                    abbruch = True
                End If

                ' Any refusal turns programming mode off and sets the state to Abort with the text
                ' "Abort!". The Abort branch reports it on the next tick and clears the flag.
                If abbruch Then
                    myDevice.myDataInterface.SetProgrammingMode(myDevice, False)
                    myDevice.StateParaRW = clsDeviceBCU560.eStatePara.Abort
                    myDevice.MessageStateParaRW = "Abort!"
                End If
                TimerK5.Enabled = True
            End If


        End If

        ' Hardware parameters follow the same ready/written/abort pattern as slot 0. They are
        ' shown on every tick, and shown once more after reading finishes.
        If DataRW(7) Then
            ' Data exists
            ShowHWParas()
            If myDevice.StateHWParaRW = clsDeviceBCU560.eStatePara.ReadingReady Then
                ' All parameters are read in
                myDevice.StateHWParaRW = clsDeviceBCU560.eStatePara.None
                DataRW(7) = False
                ShowHWParas()
                ProgBarParas.Visible = False
                DisplayVariantParameters()

            End If
            If myDevice.StateHWParaRW = clsDeviceBCU560.eStatePara.WritingReady Then
                ' All parameters are written 
                myDevice.StateHWParaRW = clsDeviceBCU560.eStatePara.None
                DataRW(7) = False
                SetParaContent()
                TimerServices.Enabled = True
                MessageBox.Show(msg("msgDataTransmit"))
            End If
            If myDevice.StateHWParaRW = clsDeviceBCU560.eStatePara.Abort Then
                ' Abort
                myDevice.StateHWParaRW = clsDeviceBCU560.eStatePara.None
                DataRW(7) = False
                MessageBox.Show(myDevice.MessageStateHWParaRW)
            End If




        End If

        ' A finished read or write both copy the name held by myDevice back into the text box and
        ' refresh the form caption.
        If DataRW(1) Then 'KD-Name
            If myDevice.StateKdNameRW = clsDeviceBCU560.eStatePara.ReadingReady Then
                myDevice.StateKdNameRW = clsDeviceBCU560.eStatePara.None
                TxtBxKundenName.Text = myDevice.GetKdName
                SetFrmText()
                DataRW(1) = False
                ProgBarParas.Visible = False
            End If
            If myDevice.StateKdNameRW = clsDeviceBCU560.eStatePara.WritingReady Then
                myDevice.StateKdNameRW = clsDeviceBCU560.eStatePara.None
                TxtBxKundenName.Text = myDevice.GetKdName
                SetFrmText()
                DataRW(1) = False
            End If
            If myDevice.StateKdNameRW = clsDeviceBCU560.eStatePara.Abort Then
                myDevice.StateKdNameRW = clsDeviceBCU560.eStatePara.None
                DataRW(1) = False
                MessageBox.Show(myDevice.MessageStateKdNameRW)
            End If
        End If
        ' The PIN slot has no read branch. Both the written and the aborted outcome clear the two
        ' PIN entry boxes.
        If DataRW(6) Then
            If myDevice.StatePINRW = clsDeviceBCU560.eStatePara.WritingReady Then
                myDevice.StatePINRW = clsDeviceBCU560.eStatePara.None
                TxtBxNewPIN.Text = ""
                TxtBxNewPIN2.Text = ""
                DataRW(6) = False
            End If
            If myDevice.StatePINRW = clsDeviceBCU560.eStatePara.Abort Then
                myDevice.StatePINRW = clsDeviceBCU560.eStatePara.None
                TxtBxNewPIN.Text = ""
                TxtBxNewPIN2.Text = ""
                DataRW(6) = False
                MessageBox.Show(myDevice.MessageStatePINRW)
            End If

            ' Same confirmation flow as the parameter job, but it acts on StatePINRW.
            If myDevice.StatePINRW = clsDeviceBCU560.eStatePara.EthernetRequest Then
                TimerK5.Enabled = False
                Dim abbruch = False

                If MessageBox.Show("Selected Device is in Progmode?", "", MessageBoxButtons.YesNo) = DialogResult.Yes Then

                    Dim mydlg As New frmPasswordDlg
                    Me.changePWD(mydlg)
                    mydlg.bDevice_ID = True
                    mydlg.tbPassword.PasswordChar = Nothing
                    mydlg.tbPassword.UseSystemPasswordChar = False
                    mydlg.ShowDialog()
                    mydlg.bDevice_ID = False
                    mydlg.tbPassword.UseSystemPasswordChar = True
                    mydlg.tbPassword.PasswordChar = "*"
                    If mydlg.Match > 0 Then
                        If myDevice.Identification.CodierschalterAdr = CUShort(mydlg.Password) Then

                            myDevice.StatePINRW = clsDeviceBCU560.eStatePara.Ethernet_OK
                            myDevice.SetProgrammingModeResult(e_ErrorType.SUCCESS, &H81)
                        Else
                            abbruch = True
                        End If

                    Else
                        abbruch = True
                    End If
                    mydlg.Dispose()

                Else
                    abbruch = True
                End If

                If abbruch Then
                    myDevice.myDataInterface.SetProgrammingMode(myDevice, False)
                    myDevice.StatePINRW = clsDeviceBCU560.eStatePara.Abort
                    myDevice.MessageStatePINRW = "Abort!"
                End If
                TimerK5.Enabled = True
            End If

        End If

        ' Readiness comes from K5UserStat. If that holds no entries, readiness is taken from
        ' K5UserCounter instead, and it is held false while CustomStat_stream is set.
        If DataRW(2) Then 'UserStat 
            ready = myDevice.TransferReady(myDevice.K5UserStat, False)
            If myDevice.K5UserStat.getanz = 0 Then
                ready = myDevice.TransferReady(myDevice.K5UserCounter, False)
                If myDevice.CustomStat_stream Then
                    ready = False
                End If
            End If
            ShowUserStat() 'wegen aktualStatus
            ShowUserCounter()

            ' When no user counter stream is being polled, the bar shows counter progress until
            ' the counter transfer completes. After that it shows the statistics progress.
            If DataRW(9) = False Then 'User_Counter not readig
                If Not myDevice.TransferReady(myDevice.K5UserCounter, False) Then ' User_Counter not transfered
                    ProgressBarUserStat.Value = myDevice.K5UserCounter.GetProgressStatus
                Else
                    ProgressBarUserStat.Value = myDevice.K5UserStat.GetProgressStatus
                End If
            End If

            ProgressBarUserStat.Visible = Not ready
            DataRW(2) = Not ready

            ' Setting slot 9 while the statistics are still incomplete starts stream polling in
            ' the slot 9 block further down in this same tick.
            DataRW(9) = Not ready

            If ready Then SetStatContent()
            ' A write in progress keeps the flag set even if the transfer check above reported
            ' ready.
            If myDevice.StateUserStatRW = clsDeviceBCU560.eStatePara.Writing Then
                DataRW(2) = True
            End If
            If myDevice.StateUserStatRW = clsDeviceBCU560.eStatePara.WritingReady Then
                myDevice.StateUserStatRW = clsDeviceBCU560.eStatePara.None
                DataRW(2) = False
                ClearUserStat("0")
                SetStatContent()
            End If
            If myDevice.StateUserStatRW = clsDeviceBCU560.eStatePara.Abort Then
                myDevice.StateUserStatRW = clsDeviceBCU560.eStatePara.None
                DataRW(2) = False
                MessageBox.Show(myDevice.MessageStateUserStaRW)
            End If
        End If
        ' Mirrors the user statistics logic with K5Stat, K5StatCounter and Stat_stream. It does
        ' not set slot 8, and it resets the bar to zero when done.
        If DataRW(3) Then 'Stat
            ShowStat()
            ShowStatCounter()
            ready = myDevice.TransferReady(myDevice.K5Stat, False)
            If myDevice.K5Stat.getanz = 0 Then
                ready = myDevice.TransferReady(myDevice.K5StatCounter, False)
                If myDevice.Stat_stream Then
                    ready = False
                End If
            End If
            If DataRW(8) = False Then 'Customer_Counter not reading
                If Not myDevice.TransferReady(myDevice.K5StatCounter, False) Then
                    ProgressBarStat.Value = myDevice.K5StatCounter.GetProgressStatus
                Else
                    ProgressBarStat.Value = myDevice.K5Stat.GetProgressStatus
                End If
            End If

            ProgressBarStat.Visible = Not ready
            If ready Then ProgressBarStat.Value = 0
            DataRW(3) = Not ready

            If ready Then SetStatContent()

        End If
        If DataRW(4) Then 'History
            ShowHistory()
            If myDevice.StateHistRW = clsDeviceBCU560.eStatePara.ReadingReady Then
                myDevice.StateHistRW = clsDeviceBCU560.eStatePara.None
                DataRW(4) = False
                ShowHistory()
                SetStatContent()
            End If
            If myDevice.StateHistRW = clsDeviceBCU560.eStatePara.WritingReady Then
                myDevice.StateHistRW = clsDeviceBCU560.eStatePara.None
                DataRW(4) = False
                ClearHistory()
                SetStatContent()
            End If
            If myDevice.StateHistRW = clsDeviceBCU560.eStatePara.Abort Then
                myDevice.StateHistRW = clsDeviceBCU560.eStatePara.None
                DataRW(4) = False
                MessageBox.Show(myDevice.MessageStateHistRW)
            End If
        End If

        ' The stream status gives no progress value, so the bar moves up 10 per tick, capped at
        ' its maximum. For example, 95 with a maximum of 100 becomes 100.
        If DataRW(8) Then ' customer-counter
            ready = myDevice.GetK9_Counter_Stream_Status(e_StreamingIds.Kromstat)
            DataRW(8) = Not ready

            If ProgressBarStat.Value < ProgressBarStat.Maximum Then ProgressBarStat.Value = Math.Min(ProgressBarStat.Value + 10, ProgressBarStat.Maximum)
            If ready Then

                ' Disabling the timer here only affects the rest of this tick. The loop at the end
                ' of the method decides whether it runs again.
                TimerK5.Enabled = False
                ProgressBarStat.Value = 0
                Dim newStatCounterAn As Integer
                Dim KaySubText As String
                Dim scount As UShort
                newStatCounterAn = myDevice.K5StatCounter.getanz

                ' New counters are added only when the edit list holds fewer entries than the
                ' device reports. ItemAvail skips info numbers that are already listed. For
                ' example, an edit list of 3 against 5 streamed entries with two new numbers adds
                ' those two, then re-arranges the group box.
                If myDevice.RalravioCounterEdit.GetAnz < newStatCounterAn Then
                    Dim cNew As Integer
                    For cNew = 0 To newStatCounterAn - 1

                        scount = myDevice.K5StatCounter.ViewItemInfonumber(cNew).InfoNumber
                        If Not myDevice.RalravioCounterEdit.ItemAvail(scount) Then
                            KaySubText = (GetCounterText(scount))
                            myDevice.RalravioCounterEdit.AddItem(myDevice.K5StatCounter.ViewItemInfonumber(cNew).InfoNumber, (GetCounterText(myDevice.K5StatCounter.ViewItemInfonumber(cNew).InfoNumber)))
                        End If
                    Next
                    ArrangeEdits(myDevice.RalravioCounterEdit, GrpBxCounter1)
                End If

            End If
        End If
        ' Same handling as the customer counter, for the Kundenstat stream. On completion it also
        ' enables TCStat.
        If DataRW(9) Then 'User-Counter
            ready = myDevice.GetK9_Counter_Stream_Status(e_StreamingIds.Kundenstat)
            DataRW(9) = Not ready

            If ProgressBarUserStat.Value < ProgressBarUserStat.Maximum Then ProgressBarUserStat.Value = Math.Min(ProgressBarUserStat.Value + 10, ProgressBarUserStat.Maximum)
            If ready Then

                TCStat.Enabled = True 'Lese_user_counter
                TimerK5.Enabled = False
                ProgressBarUserStat.Value = 0
                Dim newUserStatCounterAn As Integer
                Dim KaySubText As String
                Dim scount As UShort
                newUserStatCounterAn = myDevice.K5UserCounter.getanz


                If myDevice.UserCounterEdit.GetAnz < newUserStatCounterAn Then
                    Dim cNew As Integer
                    For cNew = 0 To newUserStatCounterAn - 1

                        scount = myDevice.K5UserCounter.ViewItemInfonumber(cNew).InfoNumber
                        If Not myDevice.UserCounterEdit.ItemAvail(scount) Then
                            KaySubText = (GetCounterText(scount))
                            myDevice.UserCounterEdit.AddItem(myDevice.K5UserCounter.ViewItemInfonumber(cNew).InfoNumber, (GetCounterText(myDevice.K5UserCounter.ViewItemInfonumber(cNew).InfoNumber)))
                        End If
                    Next
                    ArrangeEdits(myDevice.UserCounterEdit, GrpBxUserCounter1)
                End If

            End If
        End If
        ' Only a transfer check is made here, with no write or abort handling.
        If DataRW(5) Then 'PowerModulStat
            ShowPowerModulStat()
            ready = myDevice.TransferReady(myDevice.K5PowerModulStat, False)
            DataRW(5) = Not ready
            If ready Then SetStatContent()
        End If
        ' After all slots are processed the timer is switched off, then switched back on as soon
        ' as any flag is still set.
        Disable_enable_buttons()
        TimerK5.Enabled = False

        For i = 0 To DataRW.Length - 1
            If DataRW(i) Then
                TimerK5.Enabled = True
                Exit Sub
            End If
        Next
    End Sub
    ''' <summary>
    ''' Makes room on the password dialog for the pcBxrotary picture. The buttons move below the old
    ''' bottom edge with a margin of 15, the dialog grows by the picture's height, and the picture
    ''' is centred horizontally at one fifth of the new height. For example, a 300×200 dialog with
    ''' an 80×100 picture gets its buttons at y 215 (x 15 and 165), a height of 300, and the picture
    ''' at (110, 60).
    ''' </summary>
    Private Sub changePWD(ByRef frmdlg As frmPasswordDlg)
        Dim x As Integer = 15

        frmdlg.cmdExit.Location = New Point(x, (frmdlg.Height) + x)
        frmdlg.cmdLogin.Location = New Point(x + (frmdlg.Width / 2), (frmdlg.Height) + x)
        frmdlg.Height += frmdlg.pcBxrotary.Height
        frmdlg.pcBxrotary.Location = New Point(((frmdlg.Width() / 2) - (frmdlg.pcBxrotary.Width / 2)), ((frmdlg.Height()) / 5))
        frmdlg.pcBxrotary.Visible = True
    End Sub


    Private Sub ClearKdName()
        TxtBxKundenName.Text = ""
    End Sub

    ''' <summary>
    ''' Ignored while a name job is running. The flag and timer are set only if the device accepts
    ''' the read start.
    ''' </summary>
    Private Sub BtnReadKdName_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnReadKdName.Click
        If DataRW(1) Then Exit Sub
        TxtBxKundenName.Text = ""
        If myDevice.StartReadKdName Then
            DataRW(1) = True
            TimerK5.Enabled = True
        End If
    End Sub

    Private Sub BtnWriteKdName_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnWriteKdName.Click
        If DataRW(1) Then Exit Sub
        ' An unchanged name is not sent. Otherwise the password entered in the dialog becomes
        ' DevicePin before the write is started.
        If TxtBxKundenName.Text = myDevice.GetKdName Then
            MessageBox.Show(msg("msgNoDataChanged"))
        Else
            Dim myPassword As New frmPasswordDlg
            myPassword.ShowDialog()
            If myPassword.Match > 0 Then
                myDevice.DevicePin = myPassword.Password
                DataRW(1) = True
                myDevice.StartWriteKdName(TxtBxKundenName.Text)
                TimerK5.Enabled = True
            End If
            myPassword.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Resets input controls to empty and enabled, including one level of controls inside group
    ''' boxes. Top-level combo and text boxes are reset whether visible or not. Inside a group box
    ''' only visible ones are cleared, although every text box there gets black text. Members are
    ''' reached late-bound through Object variables.
    ''' </summary>
    Private Sub ClearTabPage(ByRef aTabPage As TabPage)
        Dim acontrol As Object
        Dim agcontrol As Object
        Dim aCombo As ComboBox
        Dim aEdit As TextBox
        Dim aLabel As Label
        Try


            For Each acontrol In aTabPage.Controls
                If TypeOf (acontrol) Is ComboBox Then
                    acontrol.SelectedIndex = -1
                    acontrol.enabled = True
                End If
                If TypeOf (acontrol) Is TextBox Then
                    acontrol.Text = ""
                    acontrol.enabled = True
                    aEdit = acontrol
                    aEdit.ForeColor = Color.Black
                End If
                If TypeOf (acontrol) Is Label Then
                    acontrol.enabled = True
                End If
                If TypeOf (acontrol) Is GroupBox Then
                    For Each agcontrol In acontrol.Controls
                        If TypeOf (agcontrol) Is ComboBox Then
                            aCombo = agcontrol
                            If aCombo.Visible Then

                                agcontrol.SelectedIndex = -1
                                agcontrol.enabled = True
                            End If

                        End If
                        If TypeOf (agcontrol) Is TextBox Then
                            aEdit = agcontrol
                            aEdit.ForeColor = Color.Black
                            If aEdit.Visible Then

                                agcontrol.Text = ""
                                agcontrol.enabled = True
                            End If

                        End If
                        If TypeOf (agcontrol) Is Label Then
                            aLabel = agcontrol
                            If aLabel.Visible Then

                                agcontrol.enabled = True
                            End If
                        End If


                    Next
                End If

            Next
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Clears the five parameter tab pages before new values are read in.
    ''' </summary>
    Private Sub ClearParameter()
        ClearTabPage(TbPgBrenner)
        ClearTabPage(TbPgLimits)
        ClearTabPage(TbPgAir)
        ClearTabPage(TbPgTC)
        ClearTabPage(TbPgCommon)
    End Sub

    ''' <summary>
    ''' A second click while parameters are being read is ignored. The controls and inf are cleared
    ''' before the read starts.
    ''' </summary>
    Private Sub BtnParasRead_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnParasRead.Click
        If DataRW(0) Then Exit Sub   'Schon lesend

        ClearParameter()
        inf.Clear()

        If myDevice.StartReadParas() Then
            DataRW(0) = True
            TimerK5.Enabled = True

            ProgBarParas.Visible = True
            ProgBarParas.Value = 0
            ' The bar maximum is one less than the number of parameter info numbers, so 50 entries
            ' give a maximum of 49.
            ProgBarParas.Maximum = myDevice.K5Paras.ViewItemInfonumber.Length - 1
        End If
    End Sub

End Class
