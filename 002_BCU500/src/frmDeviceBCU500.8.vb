' Handles the device's data traffic on this form: it reads parameters, hardware parameters, the
' customer name, the PIN, statistics, history and power-module counters, and shows the results. A
' button click or another caller starts a transfer on myDevice and sets the matching DataRW flag.
' TimerK5_Tick then polls each flagged transfer's state. It shows partial data while reading,
' resets the state to None when the transfer finishes or aborts, and clears the flag. The timer
' keeps running only while at least one DataRW flag is still set. Several counters are stored on
' the device as two 16-bit words and joined here as low + 65536 × high.
Option Strict Off
Option Explicit On

Partial Public Class frmDeviceBCU500
    Inherits System.Windows.Forms.Form
    Implements PrideToInterfaces.iSetLanguage

    ''' <summary>
    ''' Maps a raw terminal parameter value to a combo-box index: 0 gives 0, and 8 through 13 give 1
    ''' through 6. Any other value returns -1, which clears a ComboBox selection instead of choosing
    ''' a wrong entry. The result is a boxed Integer.
    ''' </summary>
    Private Function clc_index_ParaKlemmeXy(ByVal ParaVal As Integer) As Object
        Select Case ParaVal
            Case 0
                Return 0
            Case 8
                Return 1
            Case 9
                Return 2
            Case 10
                Return 3
            Case 11
                Return 4
            Case 12
                Return 5
            Case 13
                Return 6
        End Select
        Return -1
    End Function

    ''' <summary>
    ''' Reverses clc_index_ParaKlemmeXy: index 0 gives 0, and indexes 1 through 6 give 8 through 13.
    ''' Unknown indexes, including -1, fall back to value 0 rather than failing.
    ''' </summary>
    Private Function get_value_ParaKlemmeXy_byIndex(ByVal ParaVal As Integer) As Object
        Select Case ParaVal
            Case 0
                Return 0
            Case 1
                Return 8
            Case 2
                Return 9
            Case 3
                Return 10
            Case 4
                Return 11
            Case 5
                Return 12
            Case 6
                Return 13
            Case Else
                Return 0
        End Select
    End Function

    ''' <summary>
    ''' Maps a P09 value to its combo index: 0 gives 0, 1 gives 1 and 4 gives 2. Any other value
    ''' returns 0, so an unexpected value shows as the first entry.
    ''' </summary>
    Private Function clc_index_P09(ByVal ParaVal As Integer) As Object
        Select Case ParaVal
            Case 0
                Return 0
            Case 1
                Return 1
            Case 4
                Return 2
            Case Else
                Return 0
        End Select
    End Function

    ''' <summary>
    ''' Reverses clc_index_P09: index 2 gives value 4, index 1 gives 1, and anything else gives 0.
    ''' </summary>
    Private Function get_value_P09_byIndex(ByVal ParaVal As Integer) As Object
        Select Case ParaVal
            Case 0
                Return 0
            Case 1
                Return 1
            Case 2
                Return 4
            Case Else
                Return 0
        End Select
    End Function

    ''' <summary>
    ''' Fills the hardware-parameter controls from each valid item in K5HWParas and builds
    ''' HWParasStr from the pieces, in item order. It also counts the valid items so that the
    ''' progress bar can follow a read that is still running.
    ''' </summary>
    Private Sub ShowHWParas()
        Dim InfoNum As UShort
        Dim index As Integer
        Dim ParaStr As String()

        ' The string starts with a fixed prefix on every call, so repeated calls while polling
        ' rebuild it instead of appending to the last result.
        HWParasStr = "BCU"

        Dim HWParaVCount As Integer = 0

        For index = 0 To myDevice.K5HWParas.ViewItemInfonumber.Length - 1
            If myDevice.K5HWParas.ViewItemInfonumber(index).DataValid Then
                HWParaVCount += 1
                InfoNum = myDevice.K5HWParas.ViewItemInfonumber(index).InfoNumber
                Select Case InfoNum
                    Case 3167 ' FW Version
                        GetFW()
                        TxtBxHWPara1.Text = myDevice.K5HWParas.ViewItemInfonumber(index).Userdata.ToString
                        HWParasStr = HWParasStr & myDevice.K5HWParas.ViewItemInfonumber(index).Userdata.ToString & " "
                        HWParasStr = HWParasStr & FwStr & " "
                    Case 3176
                        SetIndex(CbBxHWPara2, myDevice.K5HWParas.ViewItemInfonumber(index).Userdata)
                    Case 3826
                        SetIndex(CbBxHWPara3, myDevice.K5HWParas.ViewItemInfonumber(index).Userdata)
                        ' Split with a limit of 2 keeps only the text before the first colon in
                        ' the selected entry, for example "A:B:C" gives "A". That part goes into
                        ' the configuration string.
                        ParaStr = Split(CbBxHWPara3.Text, ":", 2)
                        HWParasStr = HWParasStr & ParaStr(0) & " "
                    Case 3827
                        SetIndex(CbBxHWPara4, myDevice.K5HWParas.ViewItemInfonumber(index).Userdata)
                        ParaStr = Split(CbBxHWPara4.Text, ":", 2)
                        HWParasStr = HWParasStr & ParaStr(0) & " "
                    Case 3828
                        SetIndex(CbBxHWPara5, myDevice.K5HWParas.ViewItemInfonumber(index).Userdata)
                        ParaStr = Split(CbBxHWPara5.Text, ":", 2)
                        HWParasStr = HWParasStr & ParaStr(0) & " "
                    Case 4265
                        SetIndex(CbBxHWPara6, myDevice.K5HWParas.ViewItemInfonumber(index).Userdata)
                        ParaStr = Split(CbBxHWPara6.Text, ":", 2)
                        HWParasStr = HWParasStr & ParaStr(0) & " "
                    ' This entry finishes the configuration string. The label and
                    ' Identification.HWConfigStr are written only here, so anything appended by
                    ' items that come later in the array is not shown until the next call.
                    Case 3166
                        ChkBxHWPara7.Checked = myDevice.K5HWParas.ViewItemInfonumber(index).Userdata > 0
                        HWParasStr = HWParasStr & "Kx"
                        ' A nonzero value switches the form to the alternate VeriFlame controls.
                        ' Each one is placed exactly over the bounds of its normal counterpart so
                        ' that it covers it.
                        If ChkBxHWPara7.Checked Then
                            HWParasStr = HWParasStr & "Z" & myDevice.K5HWParas.ViewItemInfonumber(index).Userdata.ToString
                            cbbxP78_VeriFlame.Visible = True
                            cbbxP78_VeriFlame.Bounds = cbbxP78.Bounds
                            CbBxP69_veriflame.Visible = True
                            CbBxP69_veriflame.Bounds = CbbxP69.Bounds
                            ' Removing index 2 drops the entry that get_value_P09_byIndex maps to
                            ' value 4. The count check keeps a repeated call from removing a
                            ' second entry.
                            If Me.cbbxP09.Items.Count > 2 Then
                                Me.cbbxP09.Items.RemoveAt(2)
                            End If
                            CbbxP51_veriflame.Visible = True
                            Me.CbbxP51_veriflame.Bounds = Me.CbbxP51.Bounds

                        End If
                        SetFrmText()
                        RaiseEvent frmHWParasChanged(0, 5, 0, 0)
                        LblHWParasStr.Text = HWParasStr
                        myDevice.Identification.HWConfigStr = HWParasStr

                        DynamicTabs()

                    ' An info number that has no case stops the polling timer before the modal
                    ' message. Otherwise further ticks could keep firing behind the message box.
                    Case Else
                        TimerK5.Enabled = False
                        MessageBox.Show("Unbehandelte Infonummer(ShowHWParas): " + InfoNum.ToString)
                End Select
            End If
        Next

        ' The bar is hidden once the valid count reaches Maximum. Inside that range the bar shows
        ' the count; zero or a full count resets it to 0, so Value never goes past Maximum.
        ProgBarParas.Visible = Not (HWParaVCount >= ProgBarParas.Maximum)

        If HWParaVCount < ProgBarParas.Maximum And HWParaVCount > 0 Then
            ProgBarParas.Value = HWParaVCount
        Else
            ProgBarParas.Value = 0
        End If

    End Sub


    ''' <summary>
    ''' Copies every valid user-statistics item into UserStatEdit. Listed info numbers are the high
    ''' word of a 32-bit counter, and their low word sits at InfoNum - 1. For example, a low word of
    ''' 100 and a high word of 2 give 100 + 65536 × 2 = 131172, which is stored under the low-word
    ''' number in UserCounterEdit.
    ''' </summary>
    Private Sub ShowUserStat()
        Dim InfoNum As UShort
        Dim index As Integer

        For index = 0 To myDevice.K5UserStat.ViewItemInfonumber.Length - 1
            If myDevice.K5UserStat.ViewItemInfonumber(index).DataValid Then
                InfoNum = myDevice.K5UserStat.ViewItemInfonumber(index).InfoNumber
                myDevice.UserStatEdit.SetEdit(InfoNum, myDevice.K5UserStat.ViewItemInfonumber(index).Userdata)
                Select Case InfoNum
                    Case 3501, 3757, 3759, 3761, 3763, 3765, 3769, 3775, 3783, 3787, 3789, 3791, 3793, 3795, 3797,
                         3833, 3837, 3841, 3845, 3849, 3853, 3857, 3861, 3865, 3869, 4254, 4260
                        myDevice.UserCounterEdit.SetEdit(InfoNum - 1S, CType(myDevice.K5UserStat.GetValue(InfoNum - 1S) + 256 ^ 2 * myDevice.K5UserStat.ViewItemInfonumber(index).Userdata, Double))
                End Select
            End If
        Next
    End Sub

    ''' <summary>
    ''' Works like ShowUserStat for the K5Stat block. Each valid item goes to RalravioStatEdit, and
    ''' the listed high-word numbers are joined with their InfoNum - 1 low word into
    ''' RalravioCounterEdit.
    ''' </summary>
    Private Sub ShowStat()
        Dim InfoNum As UShort
        Dim index As Integer

        For index = 0 To myDevice.K5Stat.ViewItemInfonumber.Length - 1
            If myDevice.K5Stat.ViewItemInfonumber(index).DataValid Then
                InfoNum = myDevice.K5Stat.ViewItemInfonumber(index).InfoNumber
                myDevice.RalravioStatEdit.SetEdit(InfoNum, myDevice.K5Stat.ViewItemInfonumber(index).Userdata)
                Select Case InfoNum
                    Case 3457, 3459, 3461, 3463, 3465, 3469, 3475, 3483, 3493, 3495, 3497, 3499,
                         3831, 3835, 3839, 3843, 3847, 3851, 3855, 3859, 3863, 3867, 4252, 4258
                        ' 256 ^ 2 is a Double power in VB, so the sum is computed in floating
                        ' point before the explicit Double conversion.
                        myDevice.RalravioCounterEdit.SetEdit(InfoNum - 1S, CType(myDevice.K5Stat.GetValue(InfoNum - 1S) + 256 ^ 2 * myDevice.K5Stat.ViewItemInfonumber(index).Userdata, Double))
                End Select
            End If
        Next
    End Sub

    ''' <summary>
    ''' Shows the history block: error codes go through ECodeToerror into the error boxes, and hour
    ''' counters are built from a high-word item and a separate low-word number.
    ''' </summary>
    Private Sub ShowHistory()
        Dim InfoNum As UShort
        Dim index As Integer
        For index = 0 To myDevice.K5History.ViewItemInfonumber.Length - 1
            If myDevice.K5History.ViewItemInfonumber(index).DataValid Then
                InfoNum = myDevice.K5History.ViewItemInfonumber(index).InfoNumber
                ' A bus word of all ones is treated as "no value", and Userdata is zeroed before
                ' use. For the hour counters below, that means only the high word is forced to 0.
                If myDevice.K5History.ViewItemInfonumber(index).Busdata = UShort.MaxValue Then
                    myDevice.K5History.ViewItemInfonumber(index).Userdata = 0
                End If
                Select Case InfoNum
                    Case 555
                        TxtBxError1.Text = ECodeToerror(CType(myDevice.K5History.GetValue(555), UShort))
                    Case 557
                        TxtBxError2.Text = ECodeToerror(CType(myDevice.K5History.GetValue(557), UShort))
                    Case 559
                        TxtBxError3.Text = ECodeToerror(CType(myDevice.K5History.GetValue(559), UShort))
                    Case 561
                        TxtBxError4.Text = ECodeToerror(CType(myDevice.K5History.GetValue(561), UShort))
                    Case 563
                        TxtBxError5.Text = ECodeToerror(CType(myDevice.K5History.GetValue(563), UShort))
                    Case 565
                        TxtBxError6.Text = ECodeToerror(CType(myDevice.K5History.GetValue(565), UShort))
                    Case 567
                        TxtBxError7.Text = ECodeToerror(CType(myDevice.K5History.GetValue(567), UShort))
                    Case 569
                        TxtBxError8.Text = ECodeToerror(CType(myDevice.K5History.GetValue(569), UShort))
                    Case 571
                        TxtBxError9.Text = ECodeToerror(CType(myDevice.K5History.GetValue(571), UShort))
                    Case 573
                        TxtBxError10.Text = ECodeToerror(CType(myDevice.K5History.GetValue(573), UShort))
                    ' The operating-hours counter pairs high word 3459 with low word 3458.
                    Case 3459
                        TxtBxHistAktBetriebstd.Text = (myDevice.K5History.GetValue(3458) + 256 ^ 2 * myDevice.K5History.ViewItemInfonumber(index).Userdata).ToString
                    ' Hour entries 3945 through 3954 are high words. Their low words are the even
                    ' numbers 556 through 574, so entry n uses 554 + 2n; for example 3947 is entry
                    ' 3 and uses 560.
                    Case 3945
                        TxtBxErrorHour1.Text = (myDevice.K5History.GetValue(556) + 256 ^ 2 * myDevice.K5History.ViewItemInfonumber(index).Userdata).ToString
                    Case 3946
                        TxtBxErrorHour2.Text = (myDevice.K5History.GetValue(558) + 256 ^ 2 * myDevice.K5History.ViewItemInfonumber(index).Userdata).ToString
                    Case 3947
                        TxtBxErrorHour3.Text = (myDevice.K5History.GetValue(560) + 256 ^ 2 * myDevice.K5History.ViewItemInfonumber(index).Userdata).ToString
                    Case 3948
                        TxtBxErrorHour4.Text = (myDevice.K5History.GetValue(562) + 256 ^ 2 * myDevice.K5History.ViewItemInfonumber(index).Userdata).ToString
                    Case 3949
                        TxtBxErrorHour5.Text = (myDevice.K5History.GetValue(564) + 256 ^ 2 * myDevice.K5History.ViewItemInfonumber(index).Userdata).ToString
                    Case 3950
                        TxtBxErrorHour6.Text = (myDevice.K5History.GetValue(566) + 256 ^ 2 * myDevice.K5History.ViewItemInfonumber(index).Userdata).ToString
                    Case 3951
                        TxtBxErrorHour7.Text = (myDevice.K5History.GetValue(568) + 256 ^ 2 * myDevice.K5History.ViewItemInfonumber(index).Userdata).ToString
                    Case 3952
                        TxtBxErrorHour8.Text = (myDevice.K5History.GetValue(570) + 256 ^ 2 * myDevice.K5History.ViewItemInfonumber(index).Userdata).ToString
                    Case 3953
                        TxtBxErrorHour9.Text = (myDevice.K5History.GetValue(572) + 256 ^ 2 * myDevice.K5History.ViewItemInfonumber(index).Userdata).ToString
                    Case 3954
                        TxtBxErrorHour10.Text = (myDevice.K5History.GetValue(574) + 256 ^ 2 * myDevice.K5History.ViewItemInfonumber(index).Userdata).ToString
                    ' The low-word numbers are listed with empty bodies, so they match a case and
                    ' do nothing on their own. They are read only through GetValue when their high
                    ' word comes in.
                    Case 556
                    Case 558
                    Case 560
                    Case 562
                    Case 564
                    Case 566
                    Case 568
                    Case 570
                    Case 572
                End Select
            End If
        Next
    End Sub

    ''' <summary>
    ''' Every nonzero valid item in K5PowerModulStat is treated as a high word and joined with its
    ''' InfoNum - 1 low word into PowerModulCounterEdit.
    ''' </summary>
    Private Sub ShowPowerModulStat()
        Dim InfoNum As UShort
        Dim index As Integer

        For index = 0 To myDevice.K5PowerModulStat.ViewItemInfonumber.Length - 1
            If myDevice.K5PowerModulStat.ViewItemInfonumber(index).DataValid Then
                InfoNum = myDevice.K5PowerModulStat.ViewItemInfonumber(index).InfoNumber
                ' Skipping info number 0 keeps InfoNum - 1 from becoming -1 when the low word is
                ' looked up.
                If InfoNum <> 0 Then
                    myDevice.PowerModulCounterEdit.SetEdit(InfoNum - 1S, CType(myDevice.K5PowerModulStat.GetValue(InfoNum - 1S) + 256 ^ 2 * myDevice.K5PowerModulStat.ViewItemInfonumber(index).Userdata, Double))
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Polling step for all transfers started from this form. Each DataRW slot stands for one
    ''' transfer: 0 parameters, 7 hardware parameters, 1 customer name, 6 PIN, 2 user statistics, 3
    ''' statistics, 4 history and 5 power-module counters. Each block checks its state and clears
    ''' its flag once the state reaches ReadingReady, WritingReady or Abort.
    ''' </summary>
    Private Sub TimerK5_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerK5.Tick
        Dim bEditOK As Boolean
        Dim index As Integer
        ' A wrong PIN ends every transfer at once. The timer stops and all flags are cleared
        ' before the modal message, so no tick runs while it is open. Resetting bWrongPin means
        ' the message appears only once.
        If myDevice.bWrongPin Then
            Disable_enable_buttons()
            TimerK5.Enabled = False
            myDevice.bWrongPin = False
            For index = 0 To DataRW.Length - 1
                DataRW(index) = False
            Next
            MessageBox.Show(msg("WrongPin"))
            Disable_enable_buttons()
            Return
        End If

        If DataRW(0) Then
            ' This call shows partial parameters on each tick while reading. When reading is done,
            ' the second call, with True, and the content updates run once after the state is
            ' reset to None.
            ShowParas(myDevice.K5Paras)
            If myDevice.StateParaRW = clsDeviceBCU500.eStatePara.ReadingReady Then
                myDevice.StateParaRW = clsDeviceBCU500.eStatePara.None
                DataRW(0) = False
                ShowParas(myDevice.K5Paras, True)
                check_paras()
                SetParaContent()
            End If
            If myDevice.StateParaRW = clsDeviceBCU500.eStatePara.WritingReady Then
                myDevice.StateParaRW = clsDeviceBCU500.eStatePara.None
                SetParaContent()
                DataRW(0) = False
                ' TimerServices is started only after a successful write, both here and after the
                ' hardware-parameter write below.
                TimerServices.Enabled = True
                MessageBox.Show(msg("msgDataTransmit"))
            End If
            If myDevice.StateParaRW = clsDeviceBCU500.eStatePara.Abort Then
                myDevice.StateParaRW = clsDeviceBCU500.eStatePara.None
                DataRW(0) = False
                MessageBox.Show(myDevice.MessageStateParaRW)
            End If
            ' An Ethernet transfer needs confirmation. TimerK5 is paused so that the modal dialogs
            ' cannot be re-entered by later ticks, and it is started again at the end whatever the
            ' result.
            If myDevice.StateParaRW = clsDeviceBCU500.eStatePara.EthernetRequest Then
                TimerK5.Enabled = False
                bEditOK = False
                If MessageBox.Show("Selected Device is in Progmode?", "", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.Yes Then

                    ' The password dialog is set up to ask for the device address shown by the
                    ' rotary-switch picture instead of a PIN. Its text is shown in plain form, and
                    ' the normal password masking is restored after the dialog closes.
                    Dim frmdlg As New frmPasswordDlg
                    changePWD(frmdlg)
                    frmdlg.bDevice_ID = True
                    frmdlg.tbPassword.PasswordChar = ""
                    frmdlg.tbPassword.UseSystemPasswordChar = False
                    frmdlg.ShowDialog()
                    frmdlg.bDevice_ID = False
                    frmdlg.tbPassword.UseSystemPasswordChar = True
                    frmdlg.tbPassword.PasswordChar = "*"
                    If frmdlg.Match > 0 Then
                        ' Only an entry equal to the device's coding-switch address moves the
                        ' transfer on to Ethernet_OK. A mismatch, a cancel or a "No" answer leaves
                        ' bEditOK True.
                        If myDevice.Identification.CodierschalterAdr = frmdlg.Password Then
                            myDevice.StateParaRW = clsDeviceBCU500.eStatePara.Ethernet_OK
                            myDevice.SetProgrammingModeResult(PrideToInterfaces.Types.e_ErrorType.SUCCESS, &H81)
                        Else
                            bEditOK = True
                        End If
                    Else
                        bEditOK = True
                    End If
                    frmdlg.Dispose()
                Else
                    bEditOK = True
                End If

                ' A failed confirmation turns programming mode off and sets the state to Abort. On
                ' a later tick the Abort branch shows "Abort!" and clears the flag.
                If bEditOK Then
                    myDevice.myDataInterface.SetProgrammingMode(myDevice, False)
                    myDevice.StateParaRW = clsDeviceBCU500.eStatePara.Abort
                    myDevice.MessageStateParaRW = "Abort!"
                End If
                TimerK5.Enabled = True
            End If

        End If

        ' Works like the parameter block for hardware parameters. ShowHWParas runs on every tick
        ' to move the progress bar, and once more after the read is done so the final values are
        ' shown.
        If DataRW(7) Then
            ShowHWParas()
            If myDevice.StateHWParaRW = clsDeviceBCU500.eStatePara.ReadingReady Then
                myDevice.StateHWParaRW = clsDeviceBCU500.eStatePara.None
                DataRW(7) = False
                ShowHWParas()
                ProgBarParas.Visible = False
            End If
            If myDevice.StateHWParaRW = clsDeviceBCU500.eStatePara.WritingReady Then
                myDevice.StateHWParaRW = clsDeviceBCU500.eStatePara.None
                DataRW(7) = False
                SetParaContent()
                TimerServices.Enabled = True
                MessageBox.Show(msg("msgDataTransmit"))
            End If
            If myDevice.StateHWParaRW = clsDeviceBCU500.eStatePara.Abort Then
                myDevice.StateHWParaRW = clsDeviceBCU500.eStatePara.None
                DataRW(7) = False
                MessageBox.Show(myDevice.MessageStateHWParaRW)
            End If
        End If

        If DataRW(1) Then
            ' Both a finished read and a finished write reload the name from the device and
            ' refresh the form title. Only a finished read also hides the progress bar.
            If myDevice.StateKdNameRW = clsDeviceBCU500.eStatePara.ReadingReady Then
                myDevice.StateKdNameRW = clsDeviceBCU500.eStatePara.None
                TxtBxKundenName.Text = myDevice.GetKdName
                SetFrmText()
                DataRW(1) = False
                ProgBarParas.Visible = False
            End If
            If myDevice.StateKdNameRW = clsDeviceBCU500.eStatePara.WritingReady Then
                myDevice.StateKdNameRW = clsDeviceBCU500.eStatePara.None
                TxtBxKundenName.Text = myDevice.GetKdName
                SetFrmText()
                DataRW(1) = False
            End If
            If myDevice.StateKdNameRW = clsDeviceBCU500.eStatePara.Abort Then
                myDevice.StateKdNameRW = clsDeviceBCU500.eStatePara.None
                DataRW(1) = False
                MessageBox.Show(myDevice.MessageStateKdNameRW)
            End If
        End If

        If DataRW(6) Then
            ' The new-PIN boxes are cleared on success and on abort alike, so a PIN that was typed
            ' never stays on the form after a transfer.
            If myDevice.StatePINRW = clsDeviceBCU500.eStatePara.WritingReady Then
                myDevice.StatePINRW = clsDeviceBCU500.eStatePara.None
                TxtBxNewPIN.Text = ""
                TxtBxNewPIN2.Text = ""
                DataRW(6) = False
            End If
            If myDevice.StatePINRW = clsDeviceBCU500.eStatePara.Abort Then
                myDevice.StatePINRW = clsDeviceBCU500.eStatePara.None
                DataRW(6) = False
                TxtBxNewPIN.Text = ""
                TxtBxNewPIN2.Text = ""
                MessageBox.Show(myDevice.MessageStatePINRW)
            End If
            ' This is the same Ethernet confirmation as for parameters, but it changes StatePINRW,
            ' so only the PIN transfer goes on or aborts.
            If myDevice.StatePINRW = clsDeviceBCU500.eStatePara.EthernetRequest Then
                TimerK5.Enabled = False
                bEditOK = False
                If MessageBox.Show("Selected Device is in Progmode?", "", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.Yes Then

                    Dim frmdlg As New frmPasswordDlg
                    changePWD(frmdlg)
                    frmdlg.bDevice_ID = True
                    frmdlg.tbPassword.PasswordChar = ""
                    frmdlg.tbPassword.UseSystemPasswordChar = False
                    frmdlg.ShowDialog()
                    frmdlg.bDevice_ID = False
                    frmdlg.tbPassword.UseSystemPasswordChar = True
                    frmdlg.tbPassword.PasswordChar = "*"
                    If frmdlg.Match > 0 Then
                        If myDevice.Identification.CodierschalterAdr = frmdlg.Password Then
                            myDevice.StatePINRW = clsDeviceBCU500.eStatePara.Ethernet_OK
                            myDevice.SetProgrammingModeResult(PrideToInterfaces.Types.e_ErrorType.SUCCESS, &H81)
                        Else
                            bEditOK = True
                        End If
                    Else
                        bEditOK = True
                    End If
                    frmdlg.Dispose()
                Else
                    bEditOK = True
                End If

                If bEditOK Then
                    myDevice.myDataInterface.SetProgrammingMode(myDevice, False)
                    myDevice.StatePINRW = clsDeviceBCU500.eStatePara.Abort
                    myDevice.MessageStatePINRW = "Abort!"
                End If
                TimerK5.Enabled = True
            End If
        End If

        If DataRW(2) Then
            ' TransferReady is checked before the display is updated, and the flag stays set until
            ' the transfer is complete. The state checks below can still keep the flag set, or
            ' clear it, in the same tick.
            bEditOK = myDevice.TransferReady(myDevice.K5UserStat)
            ShowUserStat()
            DataRW(2) = Not (bEditOK)
            If bEditOK Then
                SetStatContent()
            End If
            ' While a write is still in progress, the flag stays set even if TransferReady
            ' reported the block as complete.
            If myDevice.StateUserStatRW = clsDeviceBCU500.eStatePara.Writing Then
                DataRW(2) = True
            End If
            ' After Write_OK the tick waits 500 ms on the UI thread before setting the state back
            ' to Writing, which keeps the write cycle going on the next tick.
            If myDevice.StateUserStatRW = clsDeviceBCU500.eStatePara.Write_OK Then
                System.Threading.Thread.Sleep(500)
                myDevice.StateUserStatRW = clsDeviceBCU500.eStatePara.Writing
            End If
            If myDevice.StateUserStatRW = clsDeviceBCU500.eStatePara.WritingReady Then
                myDevice.StateUserStatRW = clsDeviceBCU500.eStatePara.None
                ' A finished user-statistics write is shown as a reset: the fields are cleared
                ' first, and then filled with "0".
                ClearUserStat()
                ClearUserStat("0")
                DataRW(2) = False
                SetStatContent()
            End If
            If myDevice.StateUserStatRW = clsDeviceBCU500.eStatePara.Abort Then
                myDevice.StateUserStatRW = clsDeviceBCU500.eStatePara.None
                DataRW(2) = False
                MessageBox.Show(myDevice.MessageStateUserStaRW)
            End If
        End If

        If DataRW(3) Then
            ShowStat()
            ' Here the display is updated before readiness is checked, unlike the user-statistics
            ' block. Either way, the last data received is shown on the tick when the transfer
            ' finishes.
            bEditOK = myDevice.TransferReady(myDevice.K5Stat)
            DataRW(3) = Not (bEditOK)
            If bEditOK Then
                SetStatContent()
            End If
        End If

        If DataRW(4) Then
            ShowHistory()
            If myDevice.StateHistRW = clsDeviceBCU500.eStatePara.ReadingReady Then
                myDevice.StateHistRW = clsDeviceBCU500.eStatePara.None
                DataRW(4) = False
                ShowHistory()
                SetStatContent()
            End If
            If myDevice.StateHistRW = clsDeviceBCU500.eStatePara.WritingReady Then
                myDevice.StateHistRW = clsDeviceBCU500.eStatePara.None
                DataRW(4) = False
                ' A finished history write clears the shown history instead of reading it again.
                ClearHistory()
                SetStatContent()
            End If
            If myDevice.StateHistRW = clsDeviceBCU500.eStatePara.Abort Then
                myDevice.StateHistRW = clsDeviceBCU500.eStatePara.None
                DataRW(4) = False
                MessageBox.Show(myDevice.MessageStateHistRW)
            End If
        End If

        If DataRW(5) Then
            ShowPowerModulStat()
            bEditOK = myDevice.TransferReady(myDevice.K5PowerModulStat)
            DataRW(5) = Not (bEditOK)
            If bEditOK Then
                SetStatContent()
            End If
        End If

        ' The timer is switched off and then on again only if some flag is still set. Polling
        ' therefore stops by itself once every transfer has finished or aborted.
        Disable_enable_buttons()
        TimerK5.Enabled = False

        For index = 0 To DataRW.Length - 1
            If DataRW(index) Then
                TimerK5.Enabled = True
                Exit For
            End If
        Next

    End Sub


    ''' <summary>
    ''' Makes room on the password dialog for the rotary-switch picture. The buttons move below the
    ''' current height, the form grows by the picture's height, and the picture is centred
    ''' horizontally. For example, a dialog 300 wide with a picture 100 wide puts the picture at x =
    ''' 100, and at one fifth of the new height.
    ''' </summary>
    Private Sub changePWD(ByRef frmdlg As frmPasswordDlg)
        Dim myDist As Integer = 15

        frmdlg.cmdExit.Location = New System.Drawing.Point(myDist, frmdlg.Height + myDist)
        ' Width / 2 is a Double. Under Option Strict Off it is converted to Integer by rounding
        ' when the Point is built.
        frmdlg.cmdLogin.Location = New System.Drawing.Point(myDist + frmdlg.Width / 2, frmdlg.Height + myDist)

        frmdlg.Height += frmdlg.pcBxrotary.Height
        frmdlg.pcBxrotary.Location = New System.Drawing.Point(frmdlg.Width / 2 - frmdlg.pcBxrotary.Width / 2, frmdlg.Height / 5)
        frmdlg.pcBxrotary.Visible = True
    End Sub

    Private Sub ClearKdName()
        TxtBxKundenName.Text = ""
    End Sub

    ''' <summary>
    ''' A read that is already running ignores the click. The flag and the timer are set only if the
    ''' device accepted the read request.
    ''' </summary>
    Private Sub BtnReadKdName_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If DataRW(1) Then
            Exit Sub
        End If
        TxtBxKundenName.Text = ""
        If myDevice.StartReadKdName Then
            DataRW(1) = True
            TimerK5.Enabled = True
        End If
    End Sub

    Private Sub BtnWriteKdName_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If DataRW(1) Then
            Exit Sub
        End If
        ' If the text still equals the name held by the device, nothing is sent and the password
        ' dialog never opens.
        If TxtBxKundenName.Text = myDevice.GetKdName Then
            MessageBox.Show(msg("msgNoDataChanged"))
            Exit Sub
        End If
        Dim frmdlg As New frmPasswordDlg
        frmdlg.ShowDialog()
        If frmdlg.Match > 0 Then
            ' The PIN from the dialog is stored on the device before the write starts, so the
            ' write uses it. The timer then polls StateKdNameRW until the write is done.
            myDevice.DevicePin = frmdlg.Password
            DataRW(1) = True
            myDevice.StartWriteKdName(TxtBxKundenName.Text)
            TimerK5.Enabled = True
        End If
    End Sub


    ''' <summary>
    ''' Resets a tab page's inputs to a blank state: combo boxes are unselected, text boxes are
    ''' emptied with black text, and the controls are enabled. Inside a GroupBox only visible
    ''' controls are cleared, but every text box there still gets black text. Controls nested deeper
    ''' than one GroupBox level are not visited, and any exception is swallowed.
    ''' </summary>
    Private Sub ClearTabPage(ByRef aTabPage As TabPage)
        Try
            For Each actObj As Object In aTabPage.Controls
                If TypeOf (actObj) Is ComboBox Then
                    ' actObj is declared as Object, so SelectedIndex and enabled are resolved by
                    ' late binding at run time, which Option Strict Off allows.
                    actObj.SelectedIndex = -1
                    actObj.enabled = True
                End If
                If TypeOf (actObj) Is TextBox Then
                    actObj.Text = ""
                    actObj.enabled = True
                    Dim tb As TextBox = CType(actObj, TextBox)
                    tb.ForeColor = Color.Black
                End If
                If TypeOf (actObj) Is Label Then
                    actObj.enabled = True
                End If
                If TypeOf (actObj) Is GroupBox Then
                    For Each objGroupCtrls As Object In CType(actObj, GroupBox).Controls
                        If TypeOf (objGroupCtrls) Is ComboBox Then
                            Dim cbb As ComboBox = CType(objGroupCtrls, ComboBox)
                            If cbb.Visible Then
                                objGroupCtrls.SelectedIndex = -1
                                objGroupCtrls.enabled = True
                            End If
                        End If
                        If TypeOf (objGroupCtrls) Is TextBox Then
                            Dim tb As TextBox = CType(objGroupCtrls, TextBox)

                            tb.ForeColor = Color.Black
                            If tb.Visible Then
                                objGroupCtrls.Text = ""
                                objGroupCtrls.enabled = True
                            End If
                        End If
                        If TypeOf (objGroupCtrls) Is Label Then
                            Dim lbl As Label = CType(objGroupCtrls, Label)
                            If lbl.Visible Then
                                objGroupCtrls.enabled = True
                            End If
                        End If
                    Next
                End If
            Next
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Clears all five parameter tabs before a new read, so values from a previous device or read
    ''' do not stay visible next to incomplete new data.
    ''' </summary>
    Private Sub ClearParameter()
        ClearTabPage(TbPgBrenner)
        ClearTabPage(TbPgLimits)
        ClearTabPage(TbPgAir)
        ClearTabPage(TbPgTC)
        ClearTabPage(TbPgCommon)
    End Sub

    ''' <summary>
    ''' A second click while a parameter read is running is ignored. The form is cleared first, and
    ''' the flag, timer and progress bar are set only if the device accepted the read.
    ''' </summary>
    Private Sub BtnParasRead_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnParasRead.Click
        If DataRW(0) Then
            Exit Sub
        End If
        ClearParameter()
        inf.Clear()
        If myDevice.StartReadParas() Then
            DataRW(0) = True
            TimerK5.Enabled = True
            ProgBarParas.Visible = True
            ProgBarParas.Value = 0
            ' The bar's maximum comes from the number of parameter items, and ShowHWParas also
            ' compares its own valid count against this Maximum.
            ProgBarParas.Maximum = myDevice.K5Paras.ViewItemInfonumber.Length - 1
        End If
    End Sub

End Class
