' Polls, on each TimerK5 tick, the state fields of myDevice and finishes whatever the device layer
' has completed. DataRW holds one pending flag per operation. Each flag stays set until its state
' reaches ReadingReady, WritingReady or Abort; the UI is then updated, the state returns to None
' and the flag is cleared. EthernetRequest states pause the timer and ask the user to confirm
' programming mode by entering the device address, which is compared with CodierschalterAdr.
' changePara does the same for the parameter groups, and the tick also sends firmware images once
' the device is ready for them.
Imports System
Imports PrideToInterfaces
Imports PrideToInterfaces.Types


Partial Public Class frmDeviceFDU500
    Inherits System.Windows.Forms.Form
    Implements iSetLanguage

    ''' <summary>
    ''' A modal box shown from here still pumps messages, so TimerK5 could tick again while it is
    ''' open; the EthernetRequest paths stop the timer around their dialogs to prevent that. Within
    ''' one tick the wrong-PIN branch and the polling branch exclude each other.
    ''' </summary>
    Private Sub TimerK5_Tick(sender As Object, e As EventArgs) Handles TimerK5.Tick
        Dim i As Integer
        'WrongPIN Handling
        If (myDevice.bWrongPin) And (myDevice.CurrentUserRole < 4) Then
            ' The timer is stopped and not restarted in this branch, so polling ends until TimerK5
            ' is enabled again.
            TimerK5.Enabled = False
            myDevice.bWrongPin = False

            ' Clearing every slot abandons all pending reads and writes, so none of their states
            ' is checked on later ticks.
            For i = 0 To DataRW.Length - 1
                DataRW(i) = False
            Next
            Me.Cursor = Cursors.Default
            ' Only ProgressBarUserStat is hidden and reset here; ProgressBarStat keeps its current
            ' state.
            ProgressBarUserStat.Value = 0
            ProgressBarUserStat.Visible = False
            myDevice.bWrongPin = False
            ' isWrongPinShowed lets the message and the leave-programming-mode call happen once;
            ' while it stays True, a later wrong PIN only resets the UI.
            If Not myDevice.isWrongPinShowed Then
                myDevice.isWrongPinShowed = True
                myDevice.bWrongPin = False
                MessageBox.Show(msg("WrongPin"))    ' Fehler: Pin ist falsch!

                myDevice.myDataInterface.SetProgrammingMode(myDevice, False)

            Else
            End If

            ' Button states are recomputed after the flags were cleared, and TC is enabled again
            ' so the user can go on.
            Disable_enable_buttons1()
            Me.Cursor = Cursors.Default
            TC.Enabled = True

        Else
            'UserStat
            initPrgBar(ProgressBarUserStat, "user")
            'Stat
            initPrgBar(ProgressBarStat, "ralravio")

            ' ########################handle RW in Timer Tick#################
            If isParaUpdate() Then changePara()
            ' changePara has already run for the parameter slots by this point; the two statistic
            ' handlers follow, each only while its stream is active.
            If isUserStatStreaming() Then changeUserStat()
            If isStatStreaming() Then changeStat()
            ' Slot 1 follows StateKdNameRW. A finished read or write puts the device's name into
            ' TxtBxKundenName and refreshes the form title through SetFrmText, and only a read
            ' also hides ProgBarParas.
            If (DataRW(1) = True) Then
                If (myDevice.StateKdNameRW = clsDeviceFDU500.eStatePara.ReadingReady) Then
                    myDevice.StateKdNameRW = clsDeviceFDU500.eStatePara.None
                    TxtBxKundenName.Text = myDevice.GetKdName()
                    SetFrmText()
                    DataRW(1) = False
                    ProgBarParas.Visible = False
                End If

                If (myDevice.StateKdNameRW = clsDeviceFDU500.eStatePara.WritingReady) Then
                    myDevice.StateKdNameRW = clsDeviceFDU500.eStatePara.None
                    TxtBxKundenName.Text = myDevice.GetKdName()
                    SetFrmText()
                    DataRW(1) = False
                End If

                ' On Abort the flag is dropped and the device's message for this operation is
                ' shown; the name box keeps its old text.
                If (myDevice.StateKdNameRW = clsDeviceFDU500.eStatePara.Abort) Then
                    myDevice.StateKdNameRW = clsDeviceFDU500.eStatePara.None
                    DataRW(1) = False
                    MessageBox.Show(myDevice.MessageStateKdNameRW)
                End If

            End If
            ' Slot 6 follows StatePINRW. Every outcome empties both new-PIN boxes so no entered
            ' PIN stays on screen, and only a completed write restarts TimerServices.
            If (DataRW(6) = True) Then
                If (myDevice.StatePINRW = clsDeviceFDU500.eStatePara.ReadingReady) Then
                    myDevice.StatePINRW = clsDeviceFDU500.eStatePara.None
                    TxtBxNewPIN.Text = ""
                    TxtBxNewPIN2.Text = ""
                    DataRW(6) = False
                    ProgBarParas.Visible = False
                End If

                If (myDevice.StatePINRW = clsDeviceFDU500.eStatePara.WritingReady) Then
                    myDevice.StatePINRW = clsDeviceFDU500.eStatePara.None
                    TxtBxNewPIN.Text = ""
                    TxtBxNewPIN2.Text = ""
                    DataRW(6) = False
                    TimerServices.Enabled = True
                End If

                If (myDevice.StatePINRW = clsDeviceFDU500.eStatePara.Abort) Then
                    myDevice.StatePINRW = clsDeviceFDU500.eStatePara.None
                    TxtBxNewPIN.Text = ""
                    TxtBxNewPIN2.Text = ""
                    DataRW(6) = False
                    MessageBox.Show(myDevice.MessageStatePINRW)
                End If

                ' The Abort check above runs before this one. An Abort set at the end of this
                ' block therefore stays in StatePINRW and is shown by the Abort branch on a later
                ' tick, which then clears slot 6.
                If (myDevice.StatePINRW = clsDeviceFDU500.eStatePara.EthernetRequest) Then
                    ' The timer is stopped so no tick can run while the question and the dialog
                    ' are open; it is enabled again once the exchange ends.
                    TimerK5.Enabled = False
                    Dim ethWmgr As Boolean = False
                    If MessageBox.Show("Selected Device is in Progmode?", "", MessageBoxButtons.YesNo) = DialogResult.Yes Then
                        Dim dlg = New frmPasswordDlg
                        Call changePWD(dlg)
                        dlg.Version = myDevice.Identification.FWString
                        dlg.bDevice_ID = True
                        ' The entry box is unmasked while bDevice_ID is True so the typed address
                        ' is visible, and masking is put back after the dialog closes.
                        dlg.tbPassword.PasswordChar = vbNullChar
                        dlg.tbPassword.UseSystemPasswordChar = False
                        dlg.ShowDialog()
                        dlg.bDevice_ID = False
                        dlg.tbPassword.UseSystemPasswordChar = True
                        dlg.tbPassword.PasswordChar = "*"c
                        ' Success needs both a match and an entered value equal to
                        ' CodierschalterAdr. The state then becomes Ethernet_OK and a SUCCESS
                        ' result for SetProgrammingMode is reported to the device object.
                        ' Answering No, a non-match or a different address all set ethWmgr.
                        If dlg.Match > 0 Then
                            ' The dialog reports a match only for text it read as a hex number from
                            ' 0 to 65535 (it rejects other text itself), so CUShort cannot throw.
                            If myDevice.Identification.CodierschalterAdr = CUShort(dlg.Password) Then
                                myDevice.StatePINRW = clsDeviceFDU500.eStatePara.Ethernet_OK
                                myDevice.SetProgrammingModeResult(Types.e_ErrorType.SUCCESS, Types.e_Command.SetProgrammingMode)
                            Else
                                ethWmgr = True
                            End If
                        Else
                            ethWmgr = True
                        End If
                        dlg.Dispose()
                    Else
                        ethWmgr = True
                    End If
                    ' Any failed path leaves programming mode and turns the state into Abort with
                    ' the text "Abort!", which the Abort branch shows on a later tick.
                    If ethWmgr Then
                        myDevice.myDataInterface.SetProgrammingMode(myDevice, False)
                        myDevice.StatePINRW = clsDeviceFDU500.eStatePara.Abort
                        myDevice.MessageStatePINRW = "Abort!"   ' Fehler beim Lesen 
                    End If
                    TimerK5.Enabled = True
                End If

            End If
            ' Slot 19 follows StatePassphraseRW. A finished read joins every element of
            ' K9_Passphrase into one string for txtBxPassphrase, so an empty array leaves the box
            ' empty, and then redraws the history.
            If (DataRW(19) = True) Then
                If (myDevice.StatePassphraseRW = clsDeviceFDU500.eStatePara.ReadingReady) Then
                    myDevice.StatePassphraseRW = clsDeviceFDU500.eStatePara.None
                    DataRW(19) = False
                    Dim myString As String = ""
                    For i = 0 To myDevice.K9_Passphrase.Length - 1
                        myString &= myDevice.K9_Passphrase(i)
                    Next
                    txtBxPassphrase.Text = myString
                    Call ShowHistory()
                End If

                If (myDevice.StatePassphraseRW = clsDeviceFDU500.eStatePara.WritingReady) Then
                    myDevice.StatePassphraseRW = clsDeviceFDU500.eStatePara.None
                    DataRW(19) = False
                End If

                If (myDevice.StatePassphraseRW = clsDeviceFDU500.eStatePara.Abort) Then
                    myDevice.StatePassphraseRW = clsDeviceFDU500.eStatePara.None
                    DataRW(19) = False
                    MessageBox.Show(myDevice.MessageStatePassphraseRW)
                End If

            End If

            ' Slot 4 follows StateHistRW. ShowHistory runs on every tick while the slot is
            ' pending, not only when a state is reached, and all three outcomes re-enable the read
            ' and reset buttons.
            If (DataRW(4) = True) Then
                Call ShowHistory()
                If (myDevice.StateHistRW = clsDeviceFDU500.eStatePara.ReadingReady) Then
                    myDevice.StateHistRW = clsDeviceFDU500.eStatePara.None
                    DataRW(4) = False
                    BtnReadHistorie.Enabled = True
                    BtnResetHistorie.Enabled = True
                    ' Walks every history item after a read. An item whose Busdata is 65535 has
                    ' its Userdata set to 0 in the same pass, before any use of that item below.
                    For i = 0 To myDevice.K5History.ViewItemInfonumber.Length - 1
                        Dim infoN As Integer = myDevice.K5History.ViewItemInfonumber(i).InfoNumber
                        If (myDevice.K5History.ViewItemInfonumber(i).Busdata = 65535) Then
                            myDevice.K5History.ViewItemInfonumber(i).Userdata = 0

                        End If

                        If (infoN = 3459) Then
                            Dim myTime As Integer
                            ' The item's Userdata times 65536 (256 squared) is added to the value
                            ' of item 3458. Example: GetValue(3458) = 1000 and Userdata = 2 give
                            ' 1000 + 131072 = 132072, which convertTime formats. The power makes
                            ' the sum a Double that is converted to Integer on assignment, so a
                            ' sum beyond the Integer range throws OverflowException.
                            myTime = myDevice.K5History.GetValue(3458) + ((256 ^ 2) * myDevice.K5History.ViewItemInfonumber(i).Userdata)
                            TxtBxHistAktBetriebstd.Text = convertTime(myTime)
                            Call Show_Detailed_History()
                        End If
                    Next
                    ' After the loop the history view and the statistics are refreshed once more,
                    ' so they show the Userdata values adjusted above.
                    Call ShowHistory()
                    SetStatContent()
                End If
                ' A finished write empties the history display with ClearHistory instead of
                ' reading values back.
                If (myDevice.StateHistRW = clsDeviceFDU500.eStatePara.WritingReady) Then
                    myDevice.StateHistRW = clsDeviceFDU500.eStatePara.None
                    DataRW(4) = False
                    BtnReadHistorie.Enabled = True
                    BtnResetHistorie.Enabled = True
                    Call ClearHistory()
                    SetStatContent()
                End If

                If (myDevice.StateHistRW = clsDeviceFDU500.eStatePara.Abort) Then
                    myDevice.StateHistRW = clsDeviceFDU500.eStatePara.None
                    DataRW(4) = False
                    BtnReadHistorie.Enabled = True
                    BtnResetHistorie.Enabled = True

                    MessageBox.Show(myDevice.MessageStateHistRW)
                End If

            End If

            ' Slots 20 and 21 handle only WritingReady and Abort. A finished write restarts
            ' TimerServices and shows the completion dialog, while Abort just drops the flag with
            ' no message.
            If (DataRW(20) = True) Then
                If (myDevice.StateFResetW = clsDeviceFDU500.eStatePara.WritingReady) Then
                    myDevice.StateFResetW = clsDeviceFDU500.eStatePara.None
                    DataRW(20) = False
                    TimerServices.Enabled = True
                    sendParaWriteFinDialog(1)
                End If
                If (myDevice.StateFResetW = clsDeviceFDU500.eStatePara.Abort) Then
                    myDevice.StateFResetW = clsDeviceFDU500.eStatePara.None
                    DataRW(20) = False
                End If
            End If

            If (DataRW(21) = True) Then
                If (myDevice.StateFUpgradeW = clsDeviceFDU500.eStatePara.WritingReady) Then
                    myDevice.StateFUpgradeW = clsDeviceFDU500.eStatePara.None
                    DataRW(21) = False
                    TimerServices.Enabled = True
                    sendParaWriteFinDialog(1)
                End If
                If (myDevice.StateFUpgradeW = clsDeviceFDU500.eStatePara.Abort) Then
                    myDevice.StateFUpgradeW = clsDeviceFDU500.eStatePara.None
                    DataRW(21) = False
                End If
            End If
            ' Runs after all slots were handled, so button states reflect the flags cleared on
            ' this tick.
            Disable_enable_buttons()
            If Not isUserStatStreaming() Then
                ' Assigning 0 to Visible converts to False; the bar and the cursor are reset once
                ' the stream has ended.
                ProgressBarUserStat.Visible = 0
                Me.Cursor = Cursors.Default
                ProgressBarUserStat.Value = 0
            End If
            If Not isStatStreaming() Then
                ProgressBarStat.Visible = 0
                Me.Cursor = Cursors.Default
                ProgressBarStat.Value = 0
            End If
            ' Keeps TimerK5 running while any slot is still pending, stopping at the first set
            ' flag. This also undoes the stop at the end of changePara when other slots are still
            ' waiting.
            For i = 0 To DataRW.Length - 1
                If DataRW(i) Then
                    TimerK5.Enabled = True
                    Exit For
                End If
            Next
            ' Stateful WRITING 
            If myDevice.StateFirmwareRW = clsDeviceFDU500.eStateStat.WritingReady And (Not executed) Then
                executed = True
                ' File.Exists is False for an empty path, so an unset entry is skipped; only a
                ' file with at least one byte is passed on.
                If (IO.File.Exists(fpath(0))) AndAlso (fpath(0).Length > 0) Then
                    Dim fs As IO.FileStream = IO.File.Open(fpath(0), IO.FileMode.Open, IO.FileAccess.Read)
                    ' In VB the array bound is the upper index: the buffer holds the file's bytes.
                    Dim mybyte(fs.Length - 1) As Byte
                    If fs.Length > 0 Then
                        fs.Read(mybyte, 0, fs.Length)
                        fs.Close()
                        fs = Nothing
                        ' A same-or-older image resets the latch, the state and programming mode so the
                        ' user can try again. Exit Sub skips image B, the tab re-enable and the reset
                        ' of cs for this tick.
                        If isNewVersion(mybyte) Then

                            ' Image A is sent before image B is looked at, and isNewVersion judges
                            ' each image by its own bytes.
                            myDevice.UpdateFirmware(mybyte, "A")   '' no application check

                        Else
                            MessageBox.Show("Same/old version found in device, Please try with upgraded version")
                            'reset command
                            executed = False
                            myDevice.StopUpdateFirmware()
                            Exit Sub
                        End If
                    End If

                End If

                ' Image B goes through the same steps as A. If A was already sent and B is
                ' rejected, StopUpdateFirmware runs after UpdateFirmware for A.
                If (IO.File.Exists(fpath(1))) AndAlso (fpath(1).Length > 0) Then
                    Dim fs As IO.FileStream = IO.File.Open(fpath(1), IO.FileMode.Open, IO.FileAccess.Read)
                    Dim mybyte(fs.Length - 1) As Byte
                    If fs.Length > 0 Then
                        fs.Read(mybyte, 0, fs.Length)
                        fs.Close()
                        fs = Nothing
                        If isNewVersion(mybyte) Then
                            myDevice.UpdateFirmware(mybyte, "B")   '' no application check
                        Else
                            MessageBox.Show("Same/old version found in device, Please try with upgraded version")
                            'reset command
                            executed = False
                            myDevice.StopUpdateFirmware()
                            Exit Sub
                        End If

                    End If

                End If

            End If
            ' Written is turned back into None at once, so the completion dialog appears once per
            ' firmware write.
            If myDevice.StateFirmwareRW = clsDeviceFDU500.eStateStat.Written Then
                myDevice.StateFirmwareRW = clsDeviceFDU500.eStateStat.None
                sendParaWriteFinDialog(1)
            End If
            'Activation Control
            If (myDevice.wrtParaActive = False) And (DataRW(0) = False) And (Not isUserStatStreaming()) And (Not isStatStreaming()) Then
                Me.Cursor = Cursors.Default

                TC.Enabled = True
            End If
            ' cs is cleared on each polling tick that gets this far; the wrong-PIN branch leaves
            ' it unchanged.
            cs = False
        End If
    End Sub

    ''' <summary>
    ''' "user" selects the user-statistic check and "ralravio" the statistic check. Both use
    ''' Contains, so a string holding both words sets up the bar for both checks.
    ''' </summary>
    Private Sub initPrgBar(ByRef prgBar As ProgressBar, inp As String)
        If inp.Contains("user") Then
            If isUserStatStreaming() Then
                prgBar.Visible = True
                ' Maximum is set to 130 on every tick while streaming, but Value is left as it is,
                ' so progress set elsewhere is kept; Value is reset to 0 only when the bar is
                ' hidden.
                prgBar.Maximum = 130
                ' The wait cursor is set on every tick while streaming; the tick handler puts it
                ' back to Default once the stream stops.
                Me.Cursor = Windows.Forms.Cursors.WaitCursor
            Else
                prgBar.Visible = False
                prgBar.Value = 0
            End If
        End If
        If inp.Contains("ralravio") Then
            If isStatStreaming() Then
                prgBar.Visible = True
                prgBar.Maximum = 130
                Me.Cursor = Windows.Forms.Cursors.WaitCursor
            Else
                prgBar.Visible = False
                prgBar.Value = 0
            End If
        End If
    End Sub

    ''' <summary>
    ''' Finishes the parameter groups for the tick handler in a fixed order: slot 0, slot 17,
    ''' RWNfsParas, slot 18, RWFeatureParas and slot 7, each against its own state field, and then
    ''' ends a parameter load. It runs only when isParaUpdate returns True in the tick handler.
    ''' </summary>
    Private Sub changePara()
        ' Slot 0 calls ShowParas with K5Paras on every tick while pending, before the state is
        ' checked, so the display is redrawn during the whole operation.
        If DataRW(0) Then
            Call ShowParas(myDevice.K5Paras, False)
            If (myDevice.StateParaRW = clsDeviceFDU500.eStatePara.ReadingReady) Then
                myDevice.StateParaRW = clsDeviceFDU500.eStatePara.None
                DataRW(0) = False
            End If

            If (myDevice.StateParaRW = clsDeviceFDU500.eStatePara.WritingReady) Then
                myDevice.StateParaRW = clsDeviceFDU500.eStatePara.None
                DataRW(0) = False
                TimerServices.Enabled = True
                sendParaWriteFinDialog(2)    '"Paras written successful"

            End If

            ' On Abort the flag is dropped without a message; MessageStateParaRW is not shown
            ' anywhere in this method.
            If (myDevice.StateParaRW = clsDeviceFDU500.eStatePara.Abort) Then
                myDevice.StateParaRW = clsDeviceFDU500.eStatePara.None
                DataRW(0) = False
            End If
            ' ###################PINRequest########################
            If (myDevice.StateParaRW = clsDeviceFDU500.eStatePara.EthernetRequest) Then
                TimerK5.Enabled = False
                Dim ethWmgr As Boolean = False
                If MessageBox.Show("Selected Device is in Progmode?", "", MessageBoxButtons.YesNo) = DialogResult.Yes Then
                    Dim dlg = New frmPasswordDlg
                    Call changePWD(dlg)
                    dlg.Version = myDevice.Identification.FWString
                    dlg.bDevice_ID = True
                    dlg.tbPassword.PasswordChar = vbNullChar
                    dlg.tbPassword.UseSystemPasswordChar = False
                    dlg.ShowDialog()
                    dlg.bDevice_ID = False
                    dlg.tbPassword.UseSystemPasswordChar = True
                    dlg.tbPassword.PasswordChar = "*"c
                    If dlg.Match > 0 Then
                        If myDevice.Identification.CodierschalterAdr = CUShort(dlg.Password) Then
                            myDevice.StateParaRW = clsDeviceFDU500.eStatePara.Ethernet_OK
                            myDevice.SetProgrammingModeResult(Types.e_ErrorType.SUCCESS, Types.e_Command.SetProgrammingMode)
                        Else
                            ethWmgr = True
                        End If
                    Else
                        ethWmgr = True
                    End If
                    dlg.Dispose()
                Else
                    ethWmgr = True
                End If
                If ethWmgr Then
                    myDevice.myDataInterface.SetProgrammingMode(myDevice, False)
                    myDevice.StateParaRW = clsDeviceFDU500.eStatePara.Abort
                    myDevice.MessageStateParaRW = "Abort!"   ' Fehler beim Lesen 
                End If
                TimerK5.Enabled = True
            End If

        End If
        ' Slot 17 shows K5InterfaceParas only once the read has completed, unlike slot 0, and its
        ' Abort branch also resets the cursor.
        If DataRW(17) Then
            If (myDevice.StateParaInterfaceRW = clsDeviceFDU500.eStatePara.ReadingReady) Then
                myDevice.StateParaInterfaceRW = clsDeviceFDU500.eStatePara.None
                Call ShowParas(myDevice.K5InterfaceParas, False)
                DataRW(17) = False

            End If

            If (myDevice.StateParaInterfaceRW = clsDeviceFDU500.eStatePara.WritingReady) Then
                myDevice.StateParaInterfaceRW = clsDeviceFDU500.eStatePara.None
                DataRW(17) = False
                TimerServices.Enabled = True
                sendParaWriteFinDialog(2)   '"Paras written successful"

            End If

            If (myDevice.StateParaInterfaceRW = clsDeviceFDU500.eStatePara.Abort) Then
                myDevice.StateParaInterfaceRW = clsDeviceFDU500.eStatePara.None
                DataRW(17) = False
                Me.Cursor = Cursors.Default
            End If

            If (myDevice.StateParaInterfaceRW = clsDeviceFDU500.eStatePara.EthernetRequest) Then
                TimerK5.Enabled = False
                Dim ethWmgr As Boolean = False
                If MessageBox.Show("Selected Device is in Progmode?", "", MessageBoxButtons.YesNo) = DialogResult.Yes Then
                    Dim dlg = New frmPasswordDlg
                    Call changePWD(dlg)
                    dlg.Version = myDevice.Identification.FWString
                    dlg.bDevice_ID = True
                    dlg.tbPassword.PasswordChar = vbNullChar
                    dlg.tbPassword.UseSystemPasswordChar = False
                    dlg.ShowDialog()
                    dlg.bDevice_ID = False
                    dlg.tbPassword.UseSystemPasswordChar = True
                    dlg.tbPassword.PasswordChar = "*"c
                    If dlg.Match > 0 Then
                        If myDevice.Identification.CodierschalterAdr = CUShort(dlg.Password) Then
                            myDevice.StateParaInterfaceRW = clsDeviceFDU500.eStatePara.Ethernet_OK
                            myDevice.SetProgrammingModeResult(Types.e_ErrorType.SUCCESS, Types.e_Command.SetProgrammingMode)
                        Else
                            ethWmgr = True
                        End If

                    Else
                        ethWmgr = True
                    End If
                    dlg.Dispose()

                Else
                    ethWmgr = True

                End If
                If ethWmgr Then
                    myDevice.myDataInterface.SetProgrammingMode(myDevice, False)
                    myDevice.StateParaInterfaceRW = clsDeviceFDU500.eStatePara.Abort
                    myDevice.MessageStateParaInterfaceRW = "Abort!"   ' Fehler beim Lesen 
                End If
                TimerK5.Enabled = True
            End If
        End If
        ' Like slot 0, RWNfsParas redraws K5NfsParas on every pending tick. A finished write shows
        ' the dialog before TimerServices is restarted, the reverse of the other groups.
        If DataRW(RWNfsParas) Then
            Call ShowParas(myDevice.K5NfsParas, False)
            If (myDevice.StateParaNfsRW = clsDeviceFDU500.eStatePara.ReadingReady) Then
                myDevice.StateParaNfsRW = clsDeviceFDU500.eStatePara.None
                DataRW(RWNfsParas) = False
            End If

            If (myDevice.StateParaNfsRW = clsDeviceFDU500.eStatePara.WritingReady) Then
                myDevice.StateParaNfsRW = clsDeviceFDU500.eStatePara.None
                DataRW(RWNfsParas) = False
                sendParaWriteFinDialog(1)
                TimerServices.Enabled = True
            End If

            If (myDevice.StateParaNfsRW = clsDeviceFDU500.eStatePara.Abort) Then
                myDevice.StateParaNfsRW = clsDeviceFDU500.eStatePara.None
                DataRW(RWNfsParas) = False
            End If

            If (myDevice.StateParaNfsRW = clsDeviceFDU500.eStatePara.EthernetRequest) Then
                TimerK5.Enabled = False
                Dim ethWmgr As Boolean = False
                If MessageBox.Show("Selected Device is in Progmode?", "", MessageBoxButtons.YesNo) = DialogResult.Yes Then
                    Dim dlg = New frmPasswordDlg
                    Call changePWD(dlg)
                    dlg.Version = myDevice.Identification.FWString
                    dlg.bDevice_ID = True
                    dlg.tbPassword.PasswordChar = vbNullChar
                    dlg.tbPassword.UseSystemPasswordChar = False
                    dlg.ShowDialog()
                    dlg.bDevice_ID = False
                    dlg.tbPassword.UseSystemPasswordChar = True
                    dlg.tbPassword.PasswordChar = "*"c
                    If dlg.Match > 0 Then
                        If myDevice.Identification.CodierschalterAdr = CUShort(dlg.Password) Then
                            myDevice.StateParaNfsRW = clsDeviceFDU500.eStatePara.Ethernet_OK
                            myDevice.SetProgrammingModeResult(Types.e_ErrorType.SUCCESS, Types.e_Command.SetProgrammingMode)
                        Else
                            ethWmgr = True
                        End If
                    Else
                        ethWmgr = True
                    End If
                    dlg.Dispose()
                Else
                    ethWmgr = True
                End If
                If ethWmgr Then
                    myDevice.myDataInterface.SetProgrammingMode(myDevice, False)
                    myDevice.StateParaNfsRW = clsDeviceFDU500.eStatePara.Abort
                    myDevice.MessageStateParaNfsRW = "Abort!"   ' Fehler beim Lesen 
                End If
                TimerK5.Enabled = True
            End If
        End If

        ' Slot 18 re-enables the device parameter buttons after a finished read or write, but its
        ' Abort branch leaves them as they are and only resets the cursor.
        If DataRW(18) Then
            If (myDevice.StateParaTestbenchRW = clsDeviceFDU500.eStatePara.ReadingReady) Then
                myDevice.StateParaTestbenchRW = clsDeviceFDU500.eStatePara.None
                ShowParas(myDevice.K5TestBenchParas, False)
                DataRW(18) = False
                btnReadDevParas.Enabled = True
                btnrWriteDevParas.Enabled = True
            End If

            If (myDevice.StateParaTestbenchRW = clsDeviceFDU500.eStatePara.WritingReady) Then
                myDevice.StateParaTestbenchRW = clsDeviceFDU500.eStatePara.None
                DataRW(18) = False
                TimerServices.Enabled = True
                sendParaWriteFinDialog(1)   '"Paras written successful"
                btnReadDevParas.Enabled = True
                btnrWriteDevParas.Enabled = True
            End If

            If (myDevice.StateParaTestbenchRW = clsDeviceFDU500.eStatePara.Abort) Then
                myDevice.StateParaTestbenchRW = clsDeviceFDU500.eStatePara.None
                DataRW(18) = False
                Me.Cursor = Cursors.Default
            End If

            If (myDevice.StateParaTestbenchRW = clsDeviceFDU500.eStatePara.EthernetRequest) Then
                TimerK5.Enabled = False
                Dim ethWmgr As Boolean = False
                If MessageBox.Show("Selected Device is in Progmode?", "", MessageBoxButtons.YesNo) = DialogResult.Yes Then
                    Dim dlg = New frmPasswordDlg
                    Call changePWD(dlg)
                    dlg.Version = myDevice.Identification.FWString
                    dlg.bDevice_ID = True
                    dlg.tbPassword.PasswordChar = vbNullChar
                    dlg.tbPassword.UseSystemPasswordChar = False
                    dlg.ShowDialog()
                    dlg.bDevice_ID = False
                    dlg.tbPassword.UseSystemPasswordChar = True
                    dlg.tbPassword.PasswordChar = "*"c
                    If dlg.Match > 0 Then
                        If myDevice.Identification.CodierschalterAdr = CUShort(dlg.Password) Then
                            myDevice.StateParaTestbenchRW = clsDeviceFDU500.eStatePara.Ethernet_OK
                            myDevice.SetProgrammingModeResult(Types.e_ErrorType.SUCCESS, Types.e_Command.SetProgrammingMode)
                        Else
                            ethWmgr = True
                        End If
                    Else
                        ethWmgr = True
                    End If
                    dlg.Dispose()
                Else
                    ethWmgr = True
                End If
                If ethWmgr Then
                    myDevice.myDataInterface.SetProgrammingMode(myDevice, False)
                    myDevice.StateParaTestbenchRW = clsDeviceFDU500.eStatePara.Abort
                    myDevice.MessageStateParaTestbenchRW = "Abort!"   ' Fehler beim Lesen 
                End If
                TimerK5.Enabled = True
            End If
        End If

        ' RWFeatureParas shows K5FeatureParas only after the read completes; its EthernetRequest
        ' check below works as for the other groups, against StateParaFeatureRW.
        If DataRW(RWFeatureParas) Then
            If (myDevice.StateParaFeatureRW = clsDeviceFDU500.eStatePara.ReadingReady) Then
                myDevice.StateParaFeatureRW = clsDeviceFDU500.eStatePara.None
                ShowParas(myDevice.K5FeatureParas, False)
                DataRW(RWFeatureParas) = False
            End If

            If (myDevice.StateParaFeatureRW = clsDeviceFDU500.eStatePara.WritingReady) Then
                myDevice.StateParaFeatureRW = clsDeviceFDU500.eStatePara.None
                DataRW(RWFeatureParas) = False
                TimerServices.Enabled = True
                sendParaWriteFinDialog(1)   '"Paras written successful"
            End If

            If (myDevice.StateParaFeatureRW = clsDeviceFDU500.eStatePara.Abort) Then
                myDevice.StateParaFeatureRW = clsDeviceFDU500.eStatePara.None
                DataRW(RWFeatureParas) = False
                Me.Cursor = Cursors.Default
            End If

            If (myDevice.StateParaFeatureRW = clsDeviceFDU500.eStatePara.EthernetRequest) Then
                TimerK5.Enabled = False
                Dim ethWmgr As Boolean = False
                If MessageBox.Show("Selected Device is in Progmode?", "", MessageBoxButtons.YesNo) = DialogResult.Yes Then
                    Dim dlg = New frmPasswordDlg
                    Call changePWD(dlg)
                    dlg.Version = myDevice.Identification.FWString
                    dlg.bDevice_ID = True
                    dlg.tbPassword.PasswordChar = vbNullChar
                    dlg.tbPassword.UseSystemPasswordChar = False
                    dlg.ShowDialog()
                    dlg.bDevice_ID = False
                    dlg.tbPassword.UseSystemPasswordChar = True
                    dlg.tbPassword.PasswordChar = "*"c
                    If dlg.Match > 0 Then
                        If myDevice.Identification.CodierschalterAdr = CUShort(dlg.Password) Then
                            myDevice.StateParaFeatureRW = clsDeviceFDU500.eStatePara.Ethernet_OK
                            myDevice.SetProgrammingModeResult(Types.e_ErrorType.SUCCESS, Types.e_Command.SetProgrammingMode)
                        Else
                            ethWmgr = True
                        End If
                    Else
                        ethWmgr = True
                    End If
                    dlg.Dispose()
                Else
                    ethWmgr = True
                End If
                If ethWmgr Then
                    myDevice.myDataInterface.SetProgrammingMode(myDevice, False)
                    myDevice.StateParaFeatureRW = clsDeviceFDU500.eStatePara.Abort
                    myDevice.MessageStateParaFeatureRW = "Abort!"   ' Fehler beim Lesen 
                End If
                TimerK5.Enabled = True
            End If
        End If
        ' Slot 7 follows StateHWParaRW and has no EthernetRequest step. A finished write calls
        ' SetParaContent and restarts TimerServices without a dialog, while Abort shows the
        ' device's message.
        If DataRW(7) Then
            If (myDevice.StateHWParaRW = clsDeviceFDU500.eStatePara.ReadingReady) Then
                myDevice.StateHWParaRW = clsDeviceFDU500.eStatePara.None
                DataRW(7) = False
                ShowHWParas()
                ProgBarParas.Visible = False
            End If

            If (myDevice.StateHWParaRW = clsDeviceFDU500.eStatePara.WritingReady) Then
                myDevice.StateHWParaRW = clsDeviceFDU500.eStatePara.None
                DataRW(7) = False
                SetParaContent()
                TimerServices.Enabled = True

            End If

            If (myDevice.StateHWParaRW = clsDeviceFDU500.eStatePara.Abort) Then
                myDevice.StateHWParaRW = clsDeviceFDU500.eStatePara.None
                DataRW(7) = False
                MessageBox.Show(myDevice.MessageStateHWParaRW)
            End If

        End If
        ' A load-started read ends once slots 0, 17 and RWFeatureParas are all idle: the flag is
        ' cleared, ClearParameter runs and TimerK5 is stopped. The tick handler checks the slots
        ' after this call, so it starts the timer again on the same tick if another slot, such as
        ' 7 or 18, is still pending.
        If (isParasCalledfromLoad = True) And (DataRW(0) = False) And DataRW(17) = False And DataRW(RWFeatureParas) = False Then
            isParasCalledfromLoad = False
            Call ClearParameter()
            TimerK5.Enabled = False

        End If
    End Sub

End Class
