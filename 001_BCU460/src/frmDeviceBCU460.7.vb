' Keeps the device form in step with the device. One routine enables, disables, shows or hides
' dependent input controls from combo box selections and the user's access level. A timer tick
' polls pending read and write transfers. Each pending transfer is marked by a DataRW flag and
' tracked by a state value on myDevice; TimerK5_Tick and changePara read that state, update the
' controls, reset the state to None and clear the flag. When a channel reports EthernetRequest,
' the user must confirm programming mode and enter an address matching
' myDevice.Identification.CodierschalterAdr before the device is told to proceed. The timer
' switches itself off at the end of every tick unless some flag is still set.
Imports System.IO.IsolatedStorage
Imports System.Runtime.InteropServices
Imports PrideToInterfaces
Imports PrideToInterfaces.Types
Partial Public Class frmDeviceBCU460
    Inherits System.Windows.Forms.Form
#Disable Warning BC42105 ' Funktion gibt in nicht alle Codepfade einen Wert zurück
#Disable Warning BC42105 ' Funktion gibt in nicht alle Codepfade einen Wert zurück
    ''' <summary>
    ''' Prüft den Status aller Combo- und Checkboxen sowie aller Textfelder ob diese dirkte Eingaben ermöglichen oder nicht.
    ''' </summary>
    ''' <param name="accesslevel"></param>
    Private Sub checkControlState(ByVal accesslevel As Integer)

        'Accesslevel 7 -> Service
        If accesslevel = 7 Then
            ' Rules run in three tiers: the first only for access level 7, the next two for level
            ' 6 and up, and the last for any level of 0 or more, so a negative level changes
            ' nothing. Each rule first tests SelectedIndex against -1, so a combo box with no
            ' selection leaves its dependent controls as they were. Only the index-0 case is
            ' handled here: any other selection of CbBxF002 leaves CbbxA006_dyn as it is.
            If CbBxF002.SelectedIndex <> -1 Then
                If CbBxF002.SelectedIndex = 0 Then
                    CbbxA006_dyn.Enabled = False
                End If
            End If

            ' CbBxParaIOI020 drives two controls: index 0 disables CbBxA048_dyn and any other
            ' index enables it, while CbbxA041 is enabled only for indexes 2 and 3.
            If CbBxParaIOI020.SelectedIndex <> -1 Then
                If CbBxParaIOI020.SelectedIndex = 0 Then
                    CbBxA048_dyn.Enabled = False
                Else
                    CbBxA048_dyn.Enabled = True
                End If

                If CbBxParaIOI020.SelectedIndex = 2 Or CbBxParaIOI020.SelectedIndex = 3 Then '3 pt100 oder pt1000 erlauben extra Rot/Weiss 
                    CbbxA041.Enabled = True
                Else
                    CbbxA041.Enabled = False
                End If
            End If

            ' Indexes 3 and above show cbBxA029 and indexes 0 to 2 hide it. This runs only at
            ' level 7, so at lower levels cbBxA029 keeps whatever visibility it had.
            If CbBxHWPara8.SelectedIndex <> -1 Then
                If CbBxHWPara8.SelectedIndex > 2 Then
                    cbBxA029.Visible = True
                Else
                    cbBxA029.Visible = False
                End If

            End If
            ' The A049 group is shown only when both boxes have a selection, ParaIOI020 is not 0
            ' and A048 is 0. For example, ParaIOI020 = 2 with A048 = 0 shows it, while A048 = 1
            ' hides it. If either box has no selection, the group is left unchanged.
            If CbBxParaIOI020.SelectedIndex <> -1 And CbBxA048.SelectedIndex <> -1 Then
                If CbBxParaIOI020.SelectedIndex <> 0 And CbBxA048.SelectedIndex = 0 Then
                    LblA049.Visible = True
                    lblA049b.Visible = True
                    CbbxA049.Visible = True
                Else
                    LblA049.Visible = False
                    lblA049b.Visible = False
                    CbbxA049.Visible = False
                End If
            End If

            ' Only index 1 of CbBxF005 enables CbBxA077.
            If CbBxF005.SelectedIndex <> -1 Then
                If CbBxF005.SelectedIndex = 1 Then
                    CbBxA077.Enabled = True
                Else
                    CbBxA077.Enabled = False
                End If
            End If

            ' This rule and the next follow the same pattern: index 0 of cbBxA081 disables
            ' CbBxA085_dyn and index 0 of CbBxO2 disables CbBxA087_dyn, and any other index
            ' enables them.
            If cbBxA081.SelectedIndex <> -1 Then
                If cbBxA081.SelectedIndex = 0 Then
                    CbBxA085_dyn.Enabled = False
                Else
                    CbBxA085_dyn.Enabled = True
                End If
            End If
            If CbBxO2.SelectedIndex <> -1 Then
                If CbBxO2.SelectedIndex = 0 Then
                    CbBxA087_dyn.Enabled = False
                Else
                    CbBxA087_dyn.Enabled = True
                End If
            End If
            ' Index 0 of CbBxF001 disables both txtBxA060 and CbbxA051. The next rule still reads
            ' CbbxA051's selection, so its dependents follow that selection even while CbbxA051
            ' itself is disabled.
            If CbBxF001.SelectedIndex <> -1 Then
                If CbBxF001.SelectedIndex = 0 Then '3 fixer Frostschutz mit zeit
                    txtBxA060.Enabled = False
                    CbbxA051.Enabled = False
                Else
                    txtBxA060.Enabled = True
                    CbbxA051.Enabled = True
                End If
            End If
            ' CbbxA051 index 0 disables CbbxA052_dyn and TxtBxA059; any other index enables both.
            If CbbxA051.SelectedIndex <> -1 Then
                If CbbxA051.SelectedIndex = 0 Then
                    CbbxA052_dyn.Enabled = False
                    TxtBxA059.Enabled = False
                Else
                    CbbxA052_dyn.Enabled = True
                    TxtBxA059.Enabled = True
                End If
            End If

        End If

        'accesslevel 6-service 7 und superanwender 6
        If accesslevel >= 6 Then
            ' Indexes 1 and 3 of CbBxF003 enable cbbxA016; every other index disables it.
            If CbBxF003.SelectedIndex <> -1 Then
                If CbBxF003.SelectedIndex = 1 Or CbBxF003.SelectedIndex = 3 Then
                    cbbxA016.Enabled = True
                Else
                    cbbxA016.Enabled = False
                End If
            End If
        End If

        If accesslevel >= 6 Then
            changeVisi(CbBxParaIOI020, TxtBxA042)
        End If

        If accesslevel >= 0 Then
            ' These are two overlapping rules. Index 2 disables both text boxes, indexes 4 and 6
            ' disable only txtBxA002, indexes 7 and 8 disable only txtBxA001, and any other index
            ' enables both.
            If CbBxParaIOI004.SelectedIndex <> -1 Then
                If CbBxParaIOI004.SelectedIndex = 2 Or CbBxParaIOI004.SelectedIndex = 4 Or CbBxParaIOI004.SelectedIndex = 6 Then
                    txtBxA002.Enabled = False
                Else
                    txtBxA002.Enabled = True
                End If
                If CbBxParaIOI004.SelectedIndex = 2 Or CbBxParaIOI004.SelectedIndex = 7 Or CbBxParaIOI004.SelectedIndex = 8 Then
                    txtBxA001.Enabled = False
                Else
                    txtBxA001.Enabled = True
                End If
            End If

            changeVisi(cbbxA043, txtBxA039)
            ' The A139 group depends on three boxes. With cbbxA043 = 1 and cbbxA074 at 1 or 4, its
            ' labels are shown; the text box is then enabled when CbBxHWPara8 = 4 and made visible
            ' otherwise. In the remaining cases, HWPara8 = 4 only disables the text box, while any
            ' other HWPara8 value hides the text box and both labels.
            If cbbxA043.SelectedIndex >= 0 Then
                If cbbxA074_dyn.SelectedIndex >= 0 Then
                    If cbbxA043.SelectedIndex = 1 And (cbbxA074.SelectedIndex = 1 Or cbbxA074.SelectedIndex = 4) Then '4 2-Draht Regelung gemittelt oder Regelung Bypass gemittelt
                        If CbBxHWPara8.SelectedIndex = 4 Then
                            txtBxA139.Enabled = True
                            lblA139.Visible = True
                            lblA139b.Visible = True
                        Else
                            txtBxA139.Visible = True
                            lblA139.Visible = True
                            lblA139b.Visible = True
                        End If
                    Else
                        If CbBxHWPara8.SelectedIndex <> 4 Then
                            txtBxA139.Visible = False
                            lblA139.Visible = False
                            lblA139b.Visible = False
                        Else
                            txtBxA139.Enabled = False
                        End If

                    End If
                End If
            End If
            ' Only indexes 2, 3 and 5 of cbbxA078 enable txtBxA097.
            If cbbxA078_dyn.SelectedIndex >= 0 Then
                If cbbxA078.SelectedIndex <> 2 And cbbxA078.SelectedIndex <> 3 And cbbxA078.SelectedIndex <> 5 Then
                    txtBxA097.Enabled = False
                Else
                    txtBxA097.Enabled = True
                End If
            End If
            changeVisi(CbBxO2, cbBxA129)
            ' Only index 3 shows the A030 group, unlike the level-7 cbBxA029 rule, which also
            ' accepts 4 and up.
            If CbBxHWPara8.SelectedIndex = 3 Then

                CbBxA030.Visible = True
                lblA030.Visible = True
                lblA030b.Visible = True
            Else
                CbBxA030.Visible = False
                lblA030.Visible = False
                lblA030b.Visible = False
            End If
            ' A031 follows A030's selection: index 0 hides it and any other index shows it. This
            ' is evaluated even when the A030 group was just hidden above, so a selection left in
            ' A030 still decides A031.
            If CbBxA030.SelectedIndex <> -1 Then
                If CbBxA030.SelectedIndex = 0 Then
                    txtBxA031.Visible = False
                    lblA031.Visible = False
                    lblA031b.Visible = False
                Else
                    txtBxA031.Visible = True
                    lblA031.Visible = True
                    lblA031b.Visible = True
                End If
            End If
            If CbBxParaIOI020.SelectedIndex <> -1 Then
                ' Contains matches the substring anywhere in the hardware text, so any value with
                ' 465 in it counts. The two text boxes are enabled only when that holds and
                ' ParaIOI020 is not 0.
                If TxtBxHWPara1.Text.Contains("465") And CbBxParaIOI020.SelectedIndex <> 0 Then
                    TxtBxA034.Enabled = True
                    TxtBxA036.Enabled = True
                Else
                    TxtBxA034.Enabled = False
                    TxtBxA036.Enabled = False
                End If
                If cbbxA074.SelectedIndex <> -1 Then
                    ' A028 adds the cbbxA074 = 1 or 4 condition to the 465 rule. For example, text
                    ' containing 465 with ParaIOI020 = 1 and cbbxA074 = 4 shows the group, while
                    ' cbbxA074 = 2 hides it.
                    If TxtBxHWPara1.Text.Contains("465") And CbBxParaIOI020.SelectedIndex <> 0 _
                And (cbbxA074.SelectedIndex = 1 Or cbbxA074.SelectedIndex = 4) Then
                        TxtBxA028.Visible = True
                        lblA028.Visible = True
                        lblA028b.Visible = True
                    Else
                        TxtBxA028.Visible = False
                        lblA028.Visible = False
                        lblA028b.Visible = False
                    End If
                End If

                changeVisi(CbBxParaIOI020, CbbxA050)
            End If

            ' Indexes 3 and 5 of CbBxA048 enable TxtBxA044; all others disable it.
            If CbBxA048.SelectedIndex <> -1 Then
                If CbBxA048.SelectedIndex = 3 Or CbBxA048.SelectedIndex = 5 Then
                    TxtBxA044.Enabled = True
                Else
                    TxtBxA044.Enabled = False
                End If
            End If
            ' cbbxA074 indexes 1 and 4, the same pair tested for A028 and A139, show the A161 and
            ' A162 groups together; any other index hides both.
            If cbbxA074.SelectedIndex <> -1 Then

                If cbbxA074.SelectedIndex = 1 Or cbbxA074.SelectedIndex = 4 Then
                    txtBxA161.Visible = True
                    lblA161b.Visible = True
                    lblA161.Visible = True
                    txtBxA162.Visible = True
                    lblA162b.Visible = True
                    lblA162.Visible = True
                Else
                    txtBxA161.Visible = False
                    lblA161b.Visible = False
                    lblA161.Visible = False
                    txtBxA162.Visible = False
                    lblA162b.Visible = False
                    lblA162.Visible = False
                End If
            End If
            If CbbxA051.SelectedIndex <> -1 Then
                ' TxtBxA056 is enabled for indexes 1 to 3 only; index 0 and anything from 4 up
                ' disable it.
                If CbbxA051.SelectedIndex < 4 And CbbxA051.SelectedIndex <> 0 Then
                    TxtBxA056.Enabled = True
                Else
                    TxtBxA056.Enabled = False
                End If
            End If

        End If

    End Sub
#Enable Warning BC42105 ' Funktion gibt in nicht alle Codepfade einen Wert zurück

    ''' <summary>
    ''' Sets Enabled on the UI thread. When called from another thread, Invoke marshals the
    ''' assignment and blocks until the UI thread has run it; on the UI thread it assigns directly.
    ''' </summary>
    Private Sub enableDisableControl(cntrl As Control, newState As Boolean)
        If cntrl.InvokeRequired Then
            cntrl.Invoke(Sub() cntrl.Enabled = newState)
        Else
            cntrl.Enabled = newState
        End If
    End Sub


    ''' <summary>
    ''' Polls per-channel state on myDevice while transfers are pending. DataRW index 1 is the
    ''' customer name, 4 history, 5 output module status, 6 PIN and 19 passphrase; 0, 7, 16, 17 and
    ''' 18 are handled in changePara. For each set flag, ReadingReady updates the view, WritingReady
    ''' finishes a write and Abort ends the transfer, and each of these resets the state to None and
    ''' clears the flag.
    ''' </summary>
    Private Sub TimerK5_Tick(sender As Object, e As EventArgs) Handles TimerK5.Tick
        Dim i As Integer

        ' Users from the Service role upward skip this check. Below it, a wrong PIN stops the
        ' timer, drops every pending flag so nothing restarts it, resets the progress bar, unlocks
        ' the tabs and returns before any state is processed.
        If myDevice.bWrongPin = True And myDevice.CurrentUserRole < e_UserRole.EK_Service Then
            TimerK5.Enabled = False
            myDevice.bWrongPin = False
            For i = 0 To DataRW.Length - 1
                DataRW(i) = False
            Next
            Disable_enable_buttons()
            Me.Cursor = Cursors.Default
            ProgressBarUserStat.Value = 0
            ProgressBarUserStat.Visible = False
            TC.Enabled = True
            MessageBox.Show(msg("WrongPin"))
            Exit Sub
        End If
        ' Both bars are set up every tick. Their Value is not reset while streaming continues, so
        ' progress from earlier ticks is kept.
        initPrgBar(ProgressBarUserStat, "user")
        initPrgBar(ProgressBarStat, "ralravio")

        ' Parameter groups are handled first, then user status and status streaming, and only then
        ' the single-channel flags below.
        If isParaUpdate() Then changePara()

        If isUserStatStreaming() Then changeUserStat()

        If isStatStreaming() Then changeStat()


        If DataRW(1) = True Then
            ' Reading the customer name also hides ProgBarParas; the write case only refreshes the
            ' name and the form title.
            If myDevice.StateKdNameRW = clsDeviceBCU460.eStatePara.ReadingReady Then

                myDevice.StateKdNameRW = clsDeviceBCU460.eStatePara.None

                TxtBxKundenName.Text = myDevice.GetKdName()


                SetFrmText()

                DataRW(1) = False
                ProgBarParas.Visible = False
            End If
            If myDevice.StateKdNameRW = clsDeviceBCU460.eStatePara.WritingReady Then

                myDevice.StateKdNameRW = clsDeviceBCU460.eStatePara.None
                TxtBxKundenName.Text = myDevice.GetKdName()

                SetFrmText()


                DataRW(1) = False
            End If
            'Abort
            If myDevice.StateKdNameRW = clsDeviceBCU460.eStatePara.Abort Then

                ' After the state is reset, the device's message for this channel is shown.
                myDevice.StateKdNameRW = clsDeviceBCU460.eStatePara.None
                DataRW(1) = False
                MessageBox.Show(myDevice.MessageStateKdNameRW)

            End If
        End If
        If DataRW(6) = True Then
            If myDevice.StatePINRW = clsDeviceBCU460.eStatePara.ReadingReady Then

                myDevice.StatePINRW = clsDeviceBCU460.eStatePara.None
                ' The PIN entry boxes are cleared on every outcome (read, write or abort), so no
                ' typed PIN stays on screen.
                TxtBxNewPIN.Text = ""
                TxtBxNewPIN2.Text = ""
                DataRW(6) = False
                ProgBarParas.Visible = False

            End If

            If myDevice.StatePINRW = clsDeviceBCU460.eStatePara.WritingReady Then

                myDevice.StatePINRW = clsDeviceBCU460.eStatePara.None
                TxtBxNewPIN.Text = ""
                TxtBxNewPIN2.Text = ""
                DataRW(6) = False

            End If
            'Abort
            If myDevice.StatePINRW = clsDeviceBCU460.eStatePara.Abort Then

                myDevice.StatePINRW = clsDeviceBCU460.eStatePara.None
                TxtBxNewPIN.Text = ""
                TxtBxNewPIN2.Text = ""
                DataRW(6) = False
                MessageBox.Show(myDevice.MessageStatePINRW)

            End If
            'Ethernetrequest K5
            If myDevice.StatePINRW = clsDeviceBCU460.eStatePara.EthernetRequest Then
                ' The modal prompts below run their own message loops, during which Tick could
                ' fire again. Disabling the timer keeps this handler from re-entering, and the
                ' timer is re-enabled at the end of the branch.
                TimerK5.Enabled = False
                Dim abort As Boolean = False
                ' The device is switched only after the user confirms programming mode and enters
                ' the address. The dialog is put in bDevice_ID mode with plain-text entry, and the
                ' masked settings are restored once it closes.
                If MessageBox.Show("Selected Device is in Progmode?", "", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.Yes Then
                    Dim PasswordDlg As New frmPasswordDlg
                    changePWD(PasswordDlg)

                    PasswordDlg.bDevice_ID = True
                    PasswordDlg.tbPassword.PasswordChar = ""
                    PasswordDlg.tbPassword.UseSystemPasswordChar = False

                    PasswordDlg.ShowDialog()

                    PasswordDlg.bDevice_ID = False
                    PasswordDlg.tbPassword.UseSystemPasswordChar = True
                    PasswordDlg.tbPassword.PasswordChar = "*"

                    ' A Match above 0 means the dialog accepted its input; 0 or below leads to
                    ' abort.
                    If PasswordDlg.Match > 0 Then
                        ' The dialog takes at most four hex digits, so the address always fits
                        ' CUShort.
                        If myDevice.Identification.CodierschalterAdr = CUShort(PasswordDlg.Password) Then
                            ' Only a matching address moves the channel to Ethernet_OK and reports
                            ' success to the device. A No answer, a rejected dialog or a different
                            ' address all fall through to abort.
                            myDevice.StatePINRW = clsDeviceBCU460.eStatePara.Ethernet_OK
                            myDevice.SetProgrammingModeResult(PrideToInterfaces.Types.e_ErrorType.Success, process.req_startProgprocess)
                        Else
                            abort = True
                        End If
                    Else
                        abort = True
                    End If
                    PasswordDlg.Dispose()
                Else
                    abort = True
                End If
                If abort = True Then
                    ' Aborting leaves programming mode and sets the state to Abort with the text
                    ' "Abort!". Because the Abort check above runs before this branch, the message
                    ' appears on the next tick.
                    myDevice.myDataInterface.SetProgrammingMode(myDevice, False)
                    myDevice.StatePINRW = clsDeviceBCU460.eStatePara.Abort
                    myDevice.MessageStatePINRW = "Abort!"
                End If
                TimerK5.Enabled = True
            End If
        End If
        If DataRW(5) = True Then
            ' TransferReady is queried with the output module counter; while it reports False, the
            ' flag and the progress bar stay on.
            Dim ready As Boolean = myDevice.TransferReady(myDevice.K5StatOutputModulCounter, False)
            DataRW(5) = Not ready
            ProgressBarStat.Visible = Not ready
            ShowOutputModulStat()
            ' The bar grows by 10 per tick up to its Maximum, which is 470 when initPrgBar
            ' configured it. From 0 it reaches 470 after 47 ticks and then holds.
            If ProgressBarStat.Value < ProgressBarStat.Maximum Then
                ProgressBarStat.Value = ProgressBarStat.Value + 10
            End If
            ' When the transfer ends, TCStat is re-enabled and the bar is reset. The timer is
            ' switched off here but re-armed further down if another flag is still set.
            If ready = True Then
                TCStat.Enabled = True
                TimerK5.Enabled = False
                ProgressBarStat.Value = 0
            End If
        End If

        If DataRW(19) = True Then
            If myDevice.StatePassphraseRW = clsDeviceBCU460.eStatePara.ReadingReady Then
                myDevice.StatePassphraseRW = clsDeviceBCU460.eStatePara.None
                DataRW(19) = False
                Dim K9_Passphrase As String = ""
                ' The passphrase is rebuilt by appending each element of K9_Passphrase in order;
                ' an empty one yields an empty text box.
                For i = 0 To myDevice.K9_Passphrase.Length - 1
                    K9_Passphrase = K9_Passphrase + myDevice.K9_Passphrase(i)
                Next

                txtBxPassphrase.Text = K9_Passphrase
                ShowHistory()
            End If
            If myDevice.StatePassphraseRW = clsDeviceBCU460.eStatePara.WritingReady Then
                myDevice.StatePassphraseRW = clsDeviceBCU460.eStatePara.None
                DataRW(19) = False
            End If
            'Abort
            If myDevice.StatePassphraseRW = clsDeviceBCU460.eStatePara.Abort Then
                myDevice.StatePassphraseRW = clsDeviceBCU460.eStatePara.None
                DataRW(19) = False
                MessageBox.Show(myDevice.MessageStatePassphraseRW)
            End If
        End If

        If DataRW(4) = True Then
            ' ShowHistory runs on every tick while the history transfer is pending, so the view is
            ' refreshed during the transfer, and runs once more after ReadingReady.
            ShowHistory()
            If myDevice.StateHistRW = clsDeviceBCU460.eStatePara.ReadingReady Then
                myDevice.StateHistRW = clsDeviceBCU460.eStatePara.None
                DataRW(4) = False
                ShowHistory()
                SetStatContent()
            End If

            If myDevice.StateHistRW = clsDeviceBCU460.eStatePara.WritingReady Then
                myDevice.StateHistRW = clsDeviceBCU460.eStatePara.None
                DataRW(4) = False
                ' A completed history write clears the shown history instead of reloading it.
                ClearHistory()
                SetStatContent()
            End If
            'HistAbort
            If myDevice.StateHistRW = clsDeviceBCU460.eStatePara.Abort Then
                myDevice.StateHistRW = clsDeviceBCU460.eStatePara.None
                DataRW(4) = False
                MessageBox.Show(myDevice.MessageStateHistRW)
            End If
        End If


        Disable_enable_buttons()
        ' The timer is always switched off here and turned back on below only if some DataRW flag
        ' is still set, so it stays idle when nothing is pending.
        TimerK5.Enabled = False
        ' Bars are hidden and reset for whichever stream has stopped, and the cursor returns to
        ' default.
        If isUserStatStreaming() = False Then
            ProgressBarUserStat.Visible = False
            Me.Cursor = Cursors.Default
            ProgressBarUserStat.Value = 0
        End If
        If isStatStreaming() = False Then
            ProgressBarStat.Visible = False
            Me.Cursor = Cursors.Default
            ProgressBarStat.Value = 0
        End If

        For i = 0 To DataRW.Length - 1
            If DataRW(i) = True Then
                TimerK5.Enabled = True
                Exit For
            End If

        Next
        ' The form returns to the default cursor and re-enables TC only when no parameter write is
        ' active, channel 0 is clear and neither stream is running.
        If myDevice.wrtParaActive = False And DataRW(0) = False And isUserStatStreaming() = False And isStatStreaming() = False Then
            Me.Cursor = Cursors.Default
            TC.Enabled = True
        End If
        cs = False
    End Sub

    ''' <summary>
    ''' Configures a progress bar by keyword: an inp containing "user" follows isUserStatStreaming,
    ''' and one containing "ralravio" follows isStatStreaming. While the stream runs, the bar is
    ''' shown with Maximum 470 and a wait cursor; otherwise it is hidden and reset to 0. A string
    ''' containing both keywords applies both rules to the same bar.
    ''' </summary>
    Private Sub initPrgBar(ByRef prgBar As ProgressBar, inp As String)
        If inp.Contains("user") Then
            If isUserStatStreaming() Then
                prgBar.Visible = True
                prgBar.Maximum = 470

                Me.Cursor = Cursors.WaitCursor
            Else
                prgBar.Visible = False
                prgBar.Value = 0
            End If
        End If
        If inp.Contains("ralravio") Then
            If isStatStreaming() Then
                prgBar.Visible = True
                prgBar.Maximum = 470

                Me.Cursor = Cursors.WaitCursor
            Else
                prgBar.Visible = False
                prgBar.Value = 0

            End If
        End If
    End Sub
    ''' <summary>
    ''' Handles parameter channels 0 (K5Paras), 16 (output module), 17 (interface), 18 (feature) and
    ''' 7 (hardware) in that order, with the same state pattern as TimerK5_Tick. On Abort, channels
    ''' 0 and 16 only clear the flag, 17 and 18 also restore the default cursor, and 7 shows the
    ''' device message.
    ''' </summary>
    Private Sub changePara()


        If DataRW(0) = True Then
            ' ShowParas runs on every tick while channel 0 is pending, before the state check, so
            ' values are shown during the transfer and not only on completion.
            ShowParas(myDevice.K5Paras, False)
            If myDevice.StateParaRW = clsDeviceBCU460.eStatePara.ReadingReady Then
                myDevice.StateParaRW = clsDeviceBCU460.eStatePara.None
                DataRW(0) = False
                ' After a completed read, the dependent views are rebuilt from the new values, and
                ' changeAccess receives myDevice.StateWSPINRW.
                updatePara()
                checkInterfacePara()
                changeAccess(myDevice.StateWSPINRW)
            End If

            If myDevice.StateParaRW = clsDeviceBCU460.eStatePara.WritingReady Then
                myDevice.StateParaRW = clsDeviceBCU460.eStatePara.None
                DataRW(0) = False
                TimerServices.Enabled = True  'Wartezeit bis Abfrage ob V1 Parameter geschrieben werden sollen
                sendParaWriteFinDialog()
            End If

            If myDevice.StateParaRW = clsDeviceBCU460.eStatePara.Abort Then
                myDevice.StateParaRW = clsDeviceBCU460.eStatePara.None
                DataRW(0) = False
            End If
            ' Same programming-mode confirmation as the PIN channel in TimerK5_Tick, applied to
            ' StateParaRW. On abort, the next tick clears the flag without a message.
            If myDevice.StateParaRW = clsDeviceBCU460.eStatePara.EthernetRequest Then
                TimerK5.Enabled = False
                Dim abort As Boolean = False
                If MessageBox.Show("Selected Device is in Progmode?", "", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.Yes Then
                    Dim PasswordDlg As New frmPasswordDlg
                    changePWD(PasswordDlg)

                    PasswordDlg.bDevice_ID = True
                    PasswordDlg.tbPassword.PasswordChar = ""
                    PasswordDlg.tbPassword.UseSystemPasswordChar = False

                    PasswordDlg.ShowDialog()

                    PasswordDlg.bDevice_ID = False
                    PasswordDlg.tbPassword.UseSystemPasswordChar = True
                    PasswordDlg.tbPassword.PasswordChar = "*"

                    If PasswordDlg.Match > 0 Then
                        If myDevice.Identification.CodierschalterAdr = CUShort(PasswordDlg.Password) Then
                            myDevice.StateParaRW = clsDeviceBCU460.eStatePara.Ethernet_OK
                            myDevice.SetProgrammingModeResult(PrideToInterfaces.Types.e_ErrorType.Success, process.req_startProgprocess)
                        Else
                            abort = True
                        End If
                    Else
                        abort = True
                    End If
                    PasswordDlg.Dispose()
                Else
                    abort = True
                End If
                If abort = True Then
                    myDevice.myDataInterface.SetProgrammingMode(myDevice, False)
                    myDevice.StateParaRW = clsDeviceBCU460.eStatePara.Abort
                    myDevice.MessageStateParaRW = "Abort!"
                End If
                TimerK5.Enabled = True
            End If
        End If

        If DataRW(16) = True Then

            ShowParas(myDevice.K5OutputModulParas, False)
            If myDevice.StateParaOutputModulRW = clsDeviceBCU460.eStatePara.ReadingReady Then
                myDevice.StateParaOutputModulRW = clsDeviceBCU460.eStatePara.None
                DataRW(16) = False
                changeTab()
                updateI020()
                updateI040()
                updateI05x()
            End If

            If myDevice.StateParaOutputModulRW = clsDeviceBCU460.eStatePara.WritingReady Then
                myDevice.StateParaOutputModulRW = clsDeviceBCU460.eStatePara.None
                DataRW(16) = False
                TimerServices.Enabled = True  'Wartezeit bis Abfrage ob V1 Parameter geschrieben werden sollen
                sendParaWriteFinDialog()
            End If

            If myDevice.StateParaOutputModulRW = clsDeviceBCU460.eStatePara.Abort Then
                myDevice.StateParaOutputModulRW = clsDeviceBCU460.eStatePara.None
                DataRW(16) = False
            End If
            ' Same confirmation flow, applied to StateParaOutputModulRW.
            If myDevice.StateParaOutputModulRW = clsDeviceBCU460.eStatePara.EthernetRequest Then
                TimerK5.Enabled = False
                Dim abort As Boolean = False
                If MessageBox.Show("Selected Device is in Progmode?", "", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.Yes Then
                    Dim PasswordDlg As New frmPasswordDlg
                    changePWD(PasswordDlg)

                    PasswordDlg.bDevice_ID = True
                    PasswordDlg.tbPassword.PasswordChar = ""
                    PasswordDlg.tbPassword.UseSystemPasswordChar = False

                    PasswordDlg.ShowDialog()

                    PasswordDlg.bDevice_ID = False
                    PasswordDlg.tbPassword.UseSystemPasswordChar = True
                    PasswordDlg.tbPassword.PasswordChar = "*"

                    If PasswordDlg.Match > 0 Then
                        If myDevice.Identification.CodierschalterAdr = CUShort(PasswordDlg.Password) Then
                            myDevice.StateParaOutputModulRW = clsDeviceBCU460.eStatePara.Ethernet_OK
                            myDevice.SetProgrammingModeResult(PrideToInterfaces.Types.e_ErrorType.Success, process.req_startProgprocess)
                        Else
                            abort = True
                        End If
                    Else
                        abort = True
                    End If
                    PasswordDlg.Dispose()
                Else
                    abort = True
                End If
                If abort = True Then
                    myDevice.myDataInterface.SetProgrammingMode(myDevice, False)
                    myDevice.StateParaOutputModulRW = clsDeviceBCU460.eStatePara.Abort
                    myDevice.MessageStateParaOutputModulRW = "Abort!"
                End If
                TimerK5.Enabled = True
            End If
        End If
        If DataRW(17) = True Then
            If myDevice.StateParaInterfaceRW = clsDeviceBCU460.eStatePara.ReadingReady Then
                myDevice.StateParaInterfaceRW = clsDeviceBCU460.eStatePara.None
                ' Interface parameters are shown only once the read completes, unlike channels 0,
                ' 16 and 18, which show values on every pending tick.
                updateI06x()
                updateI05x()
                ShowParas(myDevice.K5InterfaceParas, False)
                DataRW(17) = False

                isfloxmodeActive = floxmodeActive()
                updateFeature()
                updateA10x()
                checkInterfacePara()
                ' If setProcessValueDGV returns False, the flag and ReadingReady are restored, so
                ' the whole completion step, including the updates above, runs again on the next
                ' tick until it succeeds.
                If setProcessValueDGV() = False Then
                    DataRW(17) = True
                    myDevice.StateParaInterfaceRW = clsDeviceBCU460.eStatePara.ReadingReady
                End If
            End If

            If myDevice.StateParaInterfaceRW = clsDeviceBCU460.eStatePara.WritingReady Then
                myDevice.StateParaInterfaceRW = clsDeviceBCU460.eStatePara.None

                DataRW(17) = False

                isfloxmodeActive = floxmodeActive()
                ' On a completed write, a False from setProcessValueDGV restores WritingReady and
                ' the flag so the step retries next tick; the write-finished dialog is shown only
                ' after it succeeds.
                If setProcessValueDGV() = False Then
                    DataRW(17) = True
                    myDevice.StateParaInterfaceRW = clsDeviceBCU460.eStatePara.WritingReady
                Else
                    TimerServices.Enabled = True  'Wartezeit bis Abfrage ob V1 Parameter geschrieben werden sollen
                    sendParaWriteFinDialog()
                End If
            End If

            If myDevice.StateParaInterfaceRW = clsDeviceBCU460.eStatePara.Abort Then
                myDevice.StateParaInterfaceRW = clsDeviceBCU460.eStatePara.None
                DataRW(17) = False
                Me.Cursor = Cursors.Default
            End If
            ' Same confirmation flow, applied to StateParaInterfaceRW.
            If myDevice.StateParaInterfaceRW = clsDeviceBCU460.eStatePara.EthernetRequest Then
                TimerK5.Enabled = False
                Dim abort As Boolean = False
                If MessageBox.Show("Selected Device is in Progmode?", "", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.Yes Then
                    Dim PasswordDlg As New frmPasswordDlg
                    changePWD(PasswordDlg)

                    PasswordDlg.bDevice_ID = True
                    PasswordDlg.tbPassword.PasswordChar = ""
                    PasswordDlg.tbPassword.UseSystemPasswordChar = False

                    PasswordDlg.ShowDialog()

                    PasswordDlg.bDevice_ID = False
                    PasswordDlg.tbPassword.UseSystemPasswordChar = True
                    PasswordDlg.tbPassword.PasswordChar = "*"

                    If PasswordDlg.Match > 0 Then
                        If myDevice.Identification.CodierschalterAdr = CUShort(PasswordDlg.Password) Then
                            myDevice.StateParaInterfaceRW = clsDeviceBCU460.eStatePara.Ethernet_OK
                            myDevice.SetProgrammingModeResult(PrideToInterfaces.Types.e_ErrorType.Success, process.req_startProgprocess)
                        Else
                            abort = True
                        End If
                    Else
                        abort = True
                    End If
                    PasswordDlg.Dispose()
                Else
                    abort = True
                End If
                If abort = True Then
                    myDevice.myDataInterface.SetProgrammingMode(myDevice, False)
                    myDevice.StateParaInterfaceRW = clsDeviceBCU460.eStatePara.Abort
                    myDevice.MessageStateParaInterfaceRW = "Abort!"
                End If
                TimerK5.Enabled = True
            End If
        End If

        If DataRW(18) = True Then

            ShowParas(myDevice.K5FeatureParas, False)
            If myDevice.StateParaFeatureRW = clsDeviceBCU460.eStatePara.ReadingReady Then
                myDevice.StateParaFeatureRW = clsDeviceBCU460.eStatePara.None
                DataRW(18) = False


                ' A completed feature read calls updateFeature and updateA10x, the same pair
                ' channel 17 calls after its own read.
                updateFeature()
                updateA10x()
            End If

            If myDevice.StateParaFeatureRW = clsDeviceBCU460.eStatePara.WritingReady Then
                myDevice.StateParaFeatureRW = clsDeviceBCU460.eStatePara.None
                DataRW(18) = False

                TimerServices.Enabled = True  'Wartezeit bis Abfrage ob V1 Parameter geschrieben werden sollen
                sendParaWriteFinDialog()
            End If

            If myDevice.StateParaFeatureRW = clsDeviceBCU460.eStatePara.Abort Then
                myDevice.StateParaFeatureRW = clsDeviceBCU460.eStatePara.None
                DataRW(18) = False
                Me.Cursor = Cursors.Default
            End If
            ' Same confirmation flow, applied to StateParaFeatureRW.
            If myDevice.StateParaFeatureRW = clsDeviceBCU460.eStatePara.EthernetRequest Then
                TimerK5.Enabled = False
                Dim abort As Boolean = False
                If MessageBox.Show("Selected Device is in Progmode?", "", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.Yes Then
                    Dim PasswordDlg As New frmPasswordDlg
                    changePWD(PasswordDlg)

                    PasswordDlg.bDevice_ID = True
                    PasswordDlg.tbPassword.PasswordChar = ""
                    PasswordDlg.tbPassword.UseSystemPasswordChar = False

                    PasswordDlg.ShowDialog()

                    PasswordDlg.bDevice_ID = False
                    PasswordDlg.tbPassword.UseSystemPasswordChar = True
                    PasswordDlg.tbPassword.PasswordChar = "*"

                    If PasswordDlg.Match > 0 Then
                        If myDevice.Identification.CodierschalterAdr = CUShort(PasswordDlg.Password) Then
                            myDevice.StateParaFeatureRW = clsDeviceBCU460.eStatePara.Ethernet_OK
                            myDevice.SetProgrammingModeResult(PrideToInterfaces.Types.e_ErrorType.Success, process.req_startProgprocess)
                        Else
                            abort = True
                        End If
                    Else
                        abort = True
                    End If
                    PasswordDlg.Dispose()
                Else
                    abort = True
                End If
                If abort = True Then
                    myDevice.myDataInterface.SetProgrammingMode(myDevice, False)
                    myDevice.StateParaFeatureRW = clsDeviceBCU460.eStatePara.Abort
                    myDevice.MessageStateParaFeatureRW = "Abort!"
                End If
                TimerK5.Enabled = True
            End If
        End If
        If DataRW(7) = True Then
            If myDevice.StateHWParaRW = clsDeviceBCU460.eStatePara.ReadingReady Then
                myDevice.StateHWParaRW = clsDeviceBCU460.eStatePara.None
                DataRW(7) = False
                ' A hardware read shows the hardware parameters and hides ProgBarParas, like the
                ' customer name read.
                ShowHWParas()
                ProgBarParas.Visible = False
            End If
            If myDevice.StateHWParaRW = clsDeviceBCU460.eStatePara.WritingReady Then
                myDevice.StateHWParaRW = clsDeviceBCU460.eStatePara.None
                DataRW(7) = False
                ' A hardware write reloads the parameter content and arms TimerServices without
                ' the write-finished dialog that the other groups show.
                SetParaContent()
                TimerServices.Enabled = True
            End If
            'Parameter abort
            If myDevice.StateHWParaRW = clsDeviceBCU460.eStatePara.Abort Then
                myDevice.StateHWParaRW = clsDeviceBCU460.eStatePara.None
                DataRW(7) = False
                MessageBox.Show(myDevice.MessageStateHWParaRW)
            End If
        End If
    End Sub

End Class
