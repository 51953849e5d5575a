' Polls device transfers for this form, starts and finishes parameter and customer-name transfers,
' and resets or binds the parameter controls. changeStat and changeUserStat each check a group of
' DataRW flags. For every flag that is set, they ask myDevice whether the matching K5 list has
' finished with TransferReady, clear the flag once it has and refresh the display. Each call polls
' only once, so the caller must call again until the flags drop. The button handlers start a
' transfer, set its DataRW flag and enable TimerK5. setControl binds each info number read from
' the device to the form control that shows it.
Imports System.Math
Imports PrideToInterfaces

Imports System.Drawing.Printing
Imports System.Drawing

Partial Public Class frmDeviceBCU460
    Inherits System.Windows.Forms.Form
    Implements iSetLanguage

    ''' <summary>
    ''' Each block below handles one user statistic flag. The same finish variable is reused by
    ''' every block, and several blocks can run in one call, so each block assigns finish before it
    ''' reads it.
    ''' </summary>
    Private Sub changeUserStat()
        ' finish starts False. If StateUserStatRW is not None and the ReadingErrors case does not
        ' apply, it stays False and RWUserStat remains set for the next call.
        Dim finish As Boolean
        If DataRW(RWUserStat) = True Then
            ' The transfer is polled only while no write is running (state None). During a write,
            ' the state branches further down control the flag.
            If myDevice.StateUserStatRW = clsDeviceBCU460.eStatePara.None Then
                finish = myDevice.TransferReady(myDevice.K5UserStat, False)
            End If
            If myDevice.StateStatCompleteUserStat = clsDeviceBCU460.eStateStat.ReadingErrors Then
                ' In ReadingErrors state, with no custom stream and an empty K5UserStat, the read
                ' counts as finished without waiting for TransferReady.
                If myDevice.CustomStat_stream = False And myDevice.K5UserStat.getanz() = 0 Then
                    finish = True
                End If
            End If
            ' The flag is the inverse of finish: a finished read clears it, and an unfinished read
            ' keeps it set so the next call polls again.
            DataRW(RWUserStat) = Not (finish)
            ' The error display is refreshed on every pass, not only at the end, so partly
            ' received data shows while the read runs.
            ShowUserStatError()
            If finish = True Then
                SetStatContent()
            End If
            ' This check comes after the flag is cleared above. A Writing state therefore sets the
            ' flag again, even if the ReadingErrors case had set finish.
            If myDevice.StateUserStatRW = clsDeviceBCU460.eStatePara.Writing Then
                DataRW(RWUserStat) = True
                Me.Cursor = Cursors.WaitCursor
            End If
            ' The state goes back to None before the display is cleared and the message shown, so
            ' later passes take the polling path again instead of repeating this branch.
            If myDevice.StateUserStatRW = clsDeviceBCU460.eStatePara.WritingReady Then
                myDevice.StateUserStatRW = clsDeviceBCU460.eStatePara.None
                Me.Cursor = Cursors.Default
                DataRW(RWUserStat) = False
                ClearUserStat("0")
                SetStatContent()
                MessageBox.Show(msg("msgDelUserStat"))
            End If
            ' On Abort the state is reset and the flag cleared, and the device's own message text
            ' is shown instead of a fixed one.
            If myDevice.StateUserStatRW = clsDeviceBCU460.eStatePara.Abort Then
                myDevice.StateUserStatRW = clsDeviceBCU460.eStatePara.None
                DataRW(RWUserStat) = False
                MessageBox.Show(myDevice.MessageStateUserStaRW)
            End If
        End If

        ' Each streaming block clears its flag on completion, enables TCStat again and switches
        ' TimerK5 off.
        If DataRW(StreamCustomCounter) Then
            finish = myDevice.TransferReady(myDevice.K5UserCounter, False)
            DataRW(StreamCustomCounter) = Not (finish)
            ' Counters are redrawn on every pass. The max values below are shown only when their
            ' stream is complete.
            ShowUserCounter()
            If finish Then
                TCStat.Enabled = True
                TimerK5.Enabled = False
            End If
        End If
        ' When the max values finish, StreamUserTimeCnt is set. The time-count block further down
        ' in this same call then polls K5UserTimeCnt once.
        If DataRW(StreamUserMaxValue) Then
            finish = myDevice.TransferReady(myDevice.K5UserMaxValue, False)
            DataRW(StreamUserMaxValue) = Not (finish)
            If finish Then
                DataRW(StreamUserTimeCnt) = True
                TCStat.Enabled = True
                TimerK5.Enabled = False
                Call showUserMaxValue()
                ' The label of pnlUserMaxValue gets the unit held in myDevice.TempAnz once the
                ' values are displayed.
                Call changeLabel(pnlUserMaxValue, myDevice.TempAnz.Unit)
            End If
        End If
        If DataRW(StreamUserOutputCounter) Then
            finish = myDevice.TransferReady(myDevice.K5UserOutputCounter, False)
            DataRW(StreamUserOutputCounter) = Not (finish)
            Call showUserOutputCounter()
            If finish Then
                TCStat.Enabled = True
                TimerK5.Enabled = False
            End If
        End If
        If DataRW(StreamUserTimeCnt) Then
            finish = myDevice.TransferReady(myDevice.K5UserTimeCnt, False)
            DataRW(StreamUserTimeCnt) = Not (finish)
            ShowUserTimeCnt()
            If finish Then
                TCStat.Enabled = True
                TimerK5.Enabled = False
            End If
        End If


    End Sub

    ''' <summary>
    ''' Works like changeUserStat for the standard statistics, with these differences: a finished
    ''' read also enables TCStat, the Writing state does not set a wait cursor, WritingReady clears
    ''' the display without a message, and finished max values start no follow-on stream.
    ''' </summary>
    Private Sub changeStat()
        Dim finish As Boolean

        If DataRW(RWStat) = True Then
            If myDevice.StateStatRW = clsDeviceBCU460.eStatePara.None Then
                finish = myDevice.TransferReady(myDevice.K5Stat, False)
            End If
            ' Same empty-read case as for user statistics, using Stat_stream and K5Stat. Without
            ' it, an empty error list would keep RWStat set.
            If myDevice.StateStatCompleteRalravioStat = clsDeviceBCU460.eStateStat.ReadingErrors Then
                If myDevice.Stat_stream = False And myDevice.K5Stat.getanz() = 0 Then
                    finish = True
                End If
            End If
            DataRW(RWStat) = Not (finish)
            ShowStatError()
            If finish = True Then
                TCStat.Enabled = True
                SetStatContent()
            End If
            ' A Writing state keeps RWStat set even when finish was forced True by the
            ' ReadingErrors case just above.
            If myDevice.StateStatRW = clsDeviceBCU460.eStatePara.Writing Then
                DataRW(RWStat) = True
            End If
            ' The state returns to None first, then ClearStat and SetStatContent redraw the
            ' emptied statistics.
            If myDevice.StateStatRW = clsDeviceBCU460.eStatePara.WritingReady Then
                myDevice.StateStatRW = clsDeviceBCU460.eStatePara.None
                DataRW(RWStat) = False
                ClearStat()
                SetStatContent()
            End If
            If myDevice.StateStatRW = clsDeviceBCU460.eStatePara.Abort Then
                myDevice.StateStatRW = clsDeviceBCU460.eStatePara.None
                DataRW(RWStat) = False
                MessageBox.Show(myDevice.MessageStateStatRW)
            End If
        End If

        If DataRW(StreamRalravioCounter) Then
            finish = myDevice.TransferReady(myDevice.K5StatCounter, False)
            DataRW(StreamRalravioCounter) = Not (finish)
            ShowStatCounter()
            If finish Then
                TCStat.Enabled = True
                TimerK5.Enabled = False
            End If
        End If
        If DataRW(StreamOutputCounter) Then
            finish = myDevice.TransferReady(myDevice.K5OutputCounter, False)
            DataRW(StreamOutputCounter) = Not (finish)
            Call showOutputCounter()
            If finish Then
                TCStat.Enabled = True
                TimerK5.Enabled = False
            End If
        End If
        ' Only a finished max-value stream updates the display and the pnlMaxValue unit label.
        ' Unfinished passes draw nothing.
        If DataRW(StreamMaxValue) Then
            finish = myDevice.TransferReady(myDevice.K5MaxValue, False)
            DataRW(StreamMaxValue) = Not (finish)
            If finish Then
                TCStat.Enabled = True
                TimerK5.Enabled = False
                Call ShowMaxValue()
                Call changeLabel(pnlMaxValue, myDevice.TempAnz.Unit)
            End If
        End If
        If DataRW(StreamTimeCnt) Then
            finish = myDevice.TransferReady(myDevice.K5TimeCnt, False)
            DataRW(StreamTimeCnt) = Not (finish)
            ShowTimeCnt()
            If finish Then
                TCStat.Enabled = True
                TimerK5.Enabled = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' True while any of the five user statistic flags is set. The non-short-circuit Or evaluates
    ''' every flag, which is harmless because DataRW is only read.
    ''' </summary>
    Private Function isUserStatStreaming() As Boolean
        Return (DataRW(StreamUserOutputCounter) Or DataRW(StreamUserMaxValue) Or DataRW(StreamUserTimeCnt) Or DataRW(StreamCustomCounter) Or DataRW(RWUserStat))
    End Function

    ''' <summary>
    ''' Standard-statistics counterpart of isUserStatStreaming, over the five matching flags.
    ''' </summary>
    Private Function isStatStreaming() As Boolean
        Return (DataRW(StreamOutputCounter) Or DataRW(StreamMaxValue) Or DataRW(StreamTimeCnt) Or DataRW(StreamRalravioCounter) Or DataRW(RWStat))
    End Function

    ''' <summary>
    ''' Unlike the write dialog check, this one also counts the hardware parameters.
    ''' </summary>
    Private Function isParaUpdate() As Boolean
        ' sendParaWriteFinDialog checks the same four flags without RWHWParas, so a pending
        ' hardware read keeps this True but does not hold back that message.
        Return DataRW(RWParas) Or DataRW(RWInterfaceParas) Or DataRW(RWOutputModulParas) Or DataRW(RWFeatureParas) Or DataRW(RWHWParas)
    End Function
    ''' <summary>
    ''' Advances the bar by stepValue while Value is below Maximum. The call after Value reaches
    ''' Maximum hides the bar, resets it to 0 and restores the cursor. Example: Maximum 3, step 1:
    ''' calls give 1, 2, 3, and the fourth call hides the bar. Value plus stepValue must not exceed
    ''' Maximum, because ProgressBar rejects values above it.
    ''' </summary>
    Private Sub setProgbar(ByRef prgBar As ProgressBar, ByVal stepValue As Integer)
        If prgBar.Value < prgBar.Maximum Then
            prgBar.Value = prgBar.Value + stepValue
        Else
            prgBar.Visible = False
            prgBar.Value = 0
            Me.Cursor = Cursors.Default
        End If
    End Sub
    ''' <summary>
    ''' cs works as a one-shot latch. This method only sets it True, so something else must set it
    ''' False before a write for the message to appear again.
    ''' </summary>
    Private Sub sendParaWriteFinDialog()
        If cs = False Then
            ' The message is shown once none of the four parameter flags is set any more. It
            ' appears at most once while cs stays True, because only the False to True step is made here.
            If Not (DataRW(RWParas) Or DataRW(RWInterfaceParas) Or DataRW(RWOutputModulParas) Or DataRW(RWFeatureParas)) Then
                cs = True
                Me.Cursor = Cursors.Default
                Call MessageBox.Show(msg("msgDataTransmit"))
            End If
        End If
    End Sub

    ''' <summary>
    ''' Enlarges the password dialog to show pcBxrotary. The buttons are placed using the height
    ''' from before it grows, so they end up below the old content.
    ''' </summary>
    Private Sub changePWD(ByRef frmdlg As frmPasswordDlg)
        Dim space As Integer
        space = 15
        frmdlg.cmdExit.Location = New Point(space, frmdlg.Height + space)
        ' Width / 2 is floating-point division, and the result is rounded when converted to a
        ' Point coordinate. Example: Width 300, Height 200 gives cmdLogin at (165, 215).
        frmdlg.cmdLogin.Location = New Point(space + frmdlg.Width / 2, frmdlg.Height + space)
        frmdlg.Height += frmdlg.pcBxrotary.Height
        ' The picture is centred horizontally and placed at a fifth of the new height. Example:
        ' Width 300 and picture width 101 give 150 - 50.5 = 99.5, which rounds to an X of 100.
        frmdlg.pcBxrotary.Location = New Point(frmdlg.Width / 2 - frmdlg.pcBxrotary.Width / 2, frmdlg.Height / 5)
        frmdlg.pcBxrotary.Visible = True
    End Sub

    Private Sub ClearKdName()
        TxtBxKundenName.Text = ""
    End Sub

    ''' <summary>
    ''' Ignored while a customer-name transfer is running. The text box is emptied first, and the
    ''' flag and TimerK5 are set only if StartReadKdName reports success.
    ''' </summary>
    Private Sub BtnReadKdName_Click(sender As Object, e As EventArgs) Handles BtnReadKdName.Click
        If DataRW(RWKdName) = False Then
            TxtBxKundenName.Text = ""
            If myDevice.StartReadKdName Then
                DataRW(RWKdName) = True
                TimerK5.Enabled = True
            End If
        End If
    End Sub

    Private Sub BtnWriteKdName_Click(sender As Object, e As EventArgs) Handles BtnWriteKdName.Click
        If DataRW(RWKdName) = False Then
            ' The name is compared with the value myDevice currently holds, and an unchanged name
            ' is refused before any password is asked for.
            If TxtBxKundenName.Text = myDevice.GetKdName Then
                MessageBox.Show(msg("msgNoDataChanged"))
            Else
                Dim pwddialog As New frmPasswordDlg
                pwddialog.ShowDialog()
                ' A Match above zero counts as accepted. The entered password is stored as
                ' DevicePin before the write starts.
                If pwddialog.Match > 0 Then
                    myDevice.DevicePin = pwddialog.Password
                    DataRW(RWKdName) = True
                    myDevice.StartWriteKdName(TxtBxKundenName.Text)
                    TimerK5.Enabled = True
                End If
                ' The dialog is disposed after both outcomes, because a form shown with ShowDialog
                ' is not disposed when it closes.
                pwddialog.Dispose()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Resets the controls of a tab page and one level of GroupBox children. Deeper nesting is not
    ''' visited. Top-level controls are reset whatever their visibility. Inside group boxes, only
    ''' visible controls are emptied and enabled, but every text box there gets its fore colour set
    ''' back to black. Properties are set late-bound through Object. An exception ends the loop,
    ''' leaving the remaining controls as they were.
    ''' </summary>
    Private Sub ClearTabPage(ByRef aTabPage As TabPage)
        Try
            For Each comp As Object In aTabPage.Controls
                If TypeOf comp Is ComboBox Then
                    ' SelectedIndex -1 leaves the combo box with no selection.
                    comp.SelectedIndex = -1
                    comp.enabled = True
                End If
                If TypeOf comp Is TextBox Then
                    comp.Text = ""
                    comp.enabled = True
                    Dim txtBx As TextBox = comp
                    txtBx.ForeColor = Color.Black
                End If
                If TypeOf comp Is Label Then
                    comp.enabled = True
                End If
                If TypeOf comp Is GroupBox Then
                    For Each ctrl As Object In CType(comp, GroupBox).Controls
                        If TypeOf ctrl Is ComboBox Then
                            Dim CBBx As ComboBox = ctrl
                            If CBBx.Visible Then
                                ctrl.SelectedIndex = -1
                                ctrl.enabled = True
                            End If
                        End If
                        If TypeOf ctrl Is TextBox Then
                            Dim txtBx As TextBox = ctrl
                            txtBx.ForeColor = Color.Black
                            If txtBx.Visible Then
                                ctrl.Text = ""
                                ctrl.enabled = True
                            End If
                        End If
                        If TypeOf ctrl Is Label Then
                            Dim Lbl As Label = ctrl
                            If Lbl.Visible Then
                                ctrl.enabled = True
                            End If
                        End If
                    Next
                End If
            Next
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Resets the five parameter tab pages in turn, each through ClearTabPage.
    ''' </summary>
    Private Sub ClearParameter()
        ClearTabPage(TbPgBrenner)
        ClearTabPage(TbPgAir)
        ClearTabPage(TbPgTC)
        ClearTabPage(TbPgCommon)
        ClearTabPage(TbPgPara_Comm)

    End Sub

    ''' <summary>
    ''' Clears inf and resets the progress values, then starts reading the four parameter groups,
    ''' but only when TC is not on its first tab. Each group starts only if its flag is clear and
    ''' its Start call succeeds. Because And does not short-circuit, the Start call always runs once
    ''' the outer check passes.
    ''' </summary>
    Private Sub BtnParasRead_Click(sender As Object, e As EventArgs) Handles BtnParasRead.Click
        inf.Clear()
        ProgBarParas.Maximum = 0
        ProgBarParas.Value = 0
        Progress = 0
        If TC.SelectedIndex <> 0 Then
            If DataRW(RWFeatureParas) = False Then
                If myDevice.StartReadFeatureParas And (DataRW(RWFeatureParas) = False) Then
                    DataRW(RWFeatureParas) = True
                    ' Each started group adds its item count minus one to Maximum. Example: groups
                    ' with 20 and 30 items give 19 + 29 = 48.
                    ProgBarParas.Maximum += myDevice.K5FeatureParas.ViewItemInfonumber.Length - 1
                End If
            End If
            If DataRW(RWOutputModulParas) = False Then
                If myDevice.StartReadOutputModulParas And (DataRW(RWOutputModulParas) = False) Then
                    DataRW(RWOutputModulParas) = True
                    ProgBarParas.Maximum += myDevice.K5OutputModulParas.ViewItemInfonumber.Length - 1
                End If
            End If
            If DataRW(RWInterfaceParas) = False Then
                If myDevice.StartReadInterfaceParas() And (DataRW(RWInterfaceParas) = False) Then
                    DataRW(RWInterfaceParas) = True
                    ProgBarParas.Maximum += myDevice.K5InterfaceParas.ViewItemInfonumber.Length - 1
                End If
            End If
            If DataRW(RWParas) = False Then
                If myDevice.StartReadParas = True And (DataRW(RWParas) = False) Then
                    DataRW(RWParas) = True
                    ProgBarParas.Maximum += myDevice.K5Paras.ViewItemInfonumber.Length - 1
                End If
            End If
        End If

        ' The Integer Maximum is converted to Boolean. Any nonzero value starts TimerK5 and shows
        ' the bar, and zero leaves both off.
        If (ProgBarParas.Maximum) Then
            TimerK5.Enabled = True
            ProgBarParas.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Binds every item of the list to the control for its info number, passing 1 for text boxes
    ''' and 2 for combo boxes in every case listed. An unknown number shows its own message box,
    ''' once for each such item. An exception ends the loop silently, and the items after it stay
    ''' unbound.
    ''' </summary>
    Private Sub setControl(ByRef K5Paras As clsDeviceBCU460.clsListInfonumbers)
        Try

            Dim info As UInt16
            Dim i As Integer
            ' For an empty ViewItemInfonumber array, m is -1 and the loop does not run.
            Dim m As Integer = K5Paras.ViewItemInfonumber.Length - 1
            For i = 0 To m
                info = K5Paras.ViewItemInfonumber(i).InfoNumber
                Select Case info
                    Case 3827
                        K5Paras.setControl(i, CbBxF001, 2)
                    Case 3165
                        K5Paras.setControl(i, CbBxF002, 2)
                    Case 4561
                        K5Paras.setControl(i, CbBxF003, 2)
                    Case 4562
                        K5Paras.setControl(i, CbBxF004, 2)
                    Case 5200
                        K5Paras.setControl(i, CbBxF005, 2)
                    Case 5201
                        K5Paras.setControl(i, CbBxF006, 2)
                    Case 4246
                        K5Paras.setControl(i, CbBxParaIOI004, 2)
                    Case 3810
                        K5Paras.setControl(i, CbBxParaIOI020, 2)
                    Case 2650
                        K5Paras.setControl(i, CbBxParaIOI061, 2)
                    Case 2651
                        K5Paras.setControl(i, CbBxParaIOI062, 2)
                    Case 2652
                        K5Paras.setControl(i, CbBxParaIOI063, 2)
                    Case 2653
                        K5Paras.setControl(i, CbBxParaIOI064, 2)
                    Case 2654
                        K5Paras.setControl(i, CbBxParaIOI065, 2)
                    Case 2655
                        K5Paras.setControl(i, CbBxParaIOI066, 2)
                    Case 2656
                        K5Paras.setControl(i, CbBxParaIOI067, 2)
                    Case 2657
                        K5Paras.setControl(i, CbBxParaIOI068, 2)
                    Case 2658
                        K5Paras.setControl(i, CbBxParaIOI069, 2)
                    Case 2659
                        K5Paras.setControl(i, CbBxParaIOI070, 2)
                    Case 2666
                        K5Paras.setControl(i, CbBxParaIOI071, 2)
                    Case 2667
                        K5Paras.setControl(i, CbBxParaIOI072, 2)
                    Case 2668
                        K5Paras.setControl(i, CbBxParaIOI073, 2)
                    Case 2669
                        K5Paras.setControl(i, CbBxParaIOI074, 2)

                    Case 2750
                        K5Paras.setControl(i, CbBxParaIOI040, 2)
                    Case 2751
                        K5Paras.setControl(i, CbBxParaIOI050, 2)
                    Case 2752
                        K5Paras.setControl(i, CbBxParaIOI051, 2)
                    Case 2753
                        K5Paras.setControl(i, CbBxParaIOI052, 2)
                    Case 2754
                        K5Paras.setControl(i, CbBxParaIOI053, 2)
                    Case 2755
                        K5Paras.setControl(i, CbBxParaIOI054, 2)

                    Case 4555
                        K5Paras.setControl(i, cbBxOutpCostumerVers, 2)
                    Case 4556
                        K5Paras.setControl(i, CbBxO1, 2)
                    Case 4557
                        K5Paras.setControl(i, CbBxO2, 2)
                    Case 4558
                        K5Paras.setControl(i, CbBxO3, 2)
                    Case 4668
                        K5Paras.setControl(i, CbBxID, 2)

                    Case 519
                        K5Paras.setControl(i, txtBxA093, 1)
                    Case 3110
                        K5Paras.setControl(i, txtBxA001, 1)
                    Case 3111
                        K5Paras.setControl(i, txtBxA002, 1)
                    Case 3114
                        K5Paras.setControl(i, cbbxA016, 2)
                    Case 3116
                        K5Paras.setControl(i, CbbxA007, 2)
                    Case 3117
                        K5Paras.setControl(i, CbBxA008, 2)
                    Case 3118
                        K5Paras.setControl(i, cbbxA009, 2)
                    Case 3121
                        K5Paras.setControl(i, CbBxA003, 2)
                    Case 3122
                        K5Paras.setControl(i, CbBxA079, 2)
                    Case 3126
                        K5Paras.setControl(i, TxtBxA061, 1)
                    Case 3127
                        K5Paras.setControl(i, TxtBxA062, 1)
                    Case 3128
                        K5Paras.setControl(i, cbbxA094, 2)
                    Case 3129
                        K5Paras.setControl(i, TxtBxA095, 1)
                    Case 3130
                        K5Paras.setControl(i, cbbxA096, 2)
                    Case 3131
                        K5Paras.setControl(i, txtBxA097, 1)
                    Case 3136
                        K5Paras.setControl(i, CbBxA048, 2)
                    Case 3137
                        K5Paras.setControl(i, CbbxA049, 2)
                    Case 3139
                        K5Paras.setControl(i, CbbxA006, 2)
                    Case 3140
                        K5Paras.setControl(i, CbbxA067, 2)
                    Case 3143
                        K5Paras.setControl(i, TxtBxA036, 1)
                    Case 3802
                        K5Paras.setControl(i, CbbxA019, 2)
                    Case 3807
                        K5Paras.setControl(i, TxtBxA034, 1)
                    Case 3811
                        K5Paras.setControl(i, CbbxA041, 2)
                    Case 3812
                        K5Paras.setControl(i, TxtBxA042, 1)
                    Case 3813
                        K5Paras.setControl(i, TxtBxA044, 1)
                    Case 3816
                        K5Paras.setControl(i, CbbxA051, 2)
                    Case 3820
                        K5Paras.setControl(i, TxtBxA056, 1)
                    Case 3822
                        K5Paras.setControl(i, TxtBxA059, 1)
                    Case 3825
                        K5Paras.setControl(i, cbbxA075, 2)
                    Case 4248
                        K5Paras.setControl(i, CbbxA052, 2)
                    Case 4249
                        K5Paras.setControl(i, cbbxA078, 2)
                    Case 4250
                        K5Paras.setControl(i, cbbxA080, 2)
                    Case 4312
                        K5Paras.setControl(i, cbBxA081, 2)
                    Case 4315
                        K5Paras.setControl(i, CbBxA085, 2)
                    Case 4317
                        K5Paras.setControl(i, CbBxA087, 2)
                    Case 4318
                        K5Paras.setControl(i, CbBxA088, 2)
                    Case 4319
                        K5Paras.setControl(i, CbBxA089, 2)
                    Case 4327
                        K5Paras.setControl(i, TxtBxA028, 1)
                    Case 4354
                        K5Paras.setControl(i, CbbxA050, 2)
                    Case 4563
                        K5Paras.setControl(i, cbbxA076, 2)
                    Case 4564
                        K5Paras.setControl(i, cbbxA074, 2)
                    Case 4328
                        K5Paras.setControl(i, cbBxA064, 2)
                    Case 4669
                        K5Paras.setControl(i, CbBxA077, 2)
                    Case 4565
                        K5Paras.setControl(i, cbbxA043, 2)
                    Case 4566
                        K5Paras.setControl(i, txtBxA039, 1)
                    Case 4567
                        K5Paras.setControl(i, txtBxA139, 1)
                    Case 4568
                        K5Paras.setControl(i, CbBxA030, 2)
                    Case 4569
                        K5Paras.setControl(i, txtBxA031, 1)
                    Case 4570
                        K5Paras.setControl(i, txtBxA161, 1)
                    Case 4571
                        K5Paras.setControl(i, txtBxA162, 1)
                    Case 4572
                        K5Paras.setControl(i, CbBxA101, 2)
                    Case 4573
                        K5Paras.setControl(i, CbBxA102, 2)
                    Case 4574
                        K5Paras.setControl(i, CbBxA103, 2)
                    Case 4577
                        K5Paras.setControl(i, txtBxA060, 1)

                    Case 5401
                        K5Paras.setControl(i, cbBxA029, 2)
                    Case 5402
                        K5Paras.setControl(i, cbBxA129, 2)
                    Case 5403
                        K5Paras.setControl(i, CbBxA086, 2)
                    Case 4684
                        K5Paras.setControl(i, txtBxA066, 1)
                    Case Else
                        Call MessageBox.Show("Unbehandelte Infonummer(setControl): " + info.ToString)
                End Select
            Next
        Catch ex As Exception
        End Try
    End Sub


End Class
