' This partial class is the side of the device form that turns data read from the device into what
' the form shows, and drives a polling timer that moves pending read and write jobs forward.
' Fault-code texts come from the items of a combo box, and the user and device statistics,
' counters, history and power module values are copied into edit collections and text boxes. Many
' counters are stored as two neighbouring info numbers, a low part and a high part, and are
' combined as low + 65536 × high. Every job start sets one flag in DataRW and enables TimerK5.
' Each tick checks the device's state enum for every flagged job, refreshes the view, and clears
' the flag when the job finishes or aborts. The timer keeps running only while some flag is still
' set.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Public Class frmDeviceFCU500
	Inherits System.Windows.Forms.Form
	Implements PrideToInterfaces.iSetLanguage
	
	''' <summary>
	''' Looks up the display text for an info number by scanning the items of CbBxFcodesTexts, which
	''' are expected to read "number;text". It returns the part after the first semicolon of the
	''' first matching item, or "unknown n" when nothing matches. As a side effect the combo box's
	''' selection moves to each item scanned and stays on the match or on the last item.
	''' </summary>
	Function GetFcodeText(ByVal iInfoNr As UShort) As String
		
		Dim i As Integer
		Dim str1 As String
		Dim str As String
		
        ' Zero is answered at once and never reaches the table search.
        If iInfoNr = 0 Then
            GetFcodeText = "unknown 0"
            Exit Function
        End If
		
        ' The two offsets fold the higher number ranges back onto table numbers, applied in this
        ' order. For example, 3757 passes the first test and becomes 257, and 3457 fails the first
        ' test but passes the second, which also gives 257. So a user counter and a device counter
        ' with the same offset share one text.
        If (iInfoNr >= 3500) Then iInfoNr = iInfoNr - CUShort(3500)
        If (iInfoNr >= 3200) Then iInfoNr = iInfoNr - CUShort(3200)
		str1 = iInfoNr.ToString & ";" 'abort may be error with bigger f-numbers
		' The walk goes through SelectedIndex and SelectedItem rather than reading Items(i)
		' directly, so the visible selection changes while it runs.
		For i = 0 To Me.CbBxFcodesTexts.Items.Count - 1
			CbBxFcodesTexts.SelectedIndex = i
			str = CStr(CbBxFcodesTexts.SelectedItem)
			' This is a substring test, not a test on the start of the item, so the first item
			' anywhere containing "n;" wins.
			If str.Contains(str1) Then
				' Cuts everything up to and including the first semicolon. "257;Some text" yields
				' "Some text".
				str = str.Remove(0, str.IndexOf(";") + 1)
				GetFcodeText = str
				Exit Function
			End If
		Next i
		' The number in this text is the folded value, so 3757 with no entry gives "unknown 257".
		GetFcodeText = "unknown " & iInfoNr.ToString
		
	End Function

    ''' <summary>
    ''' Copies every valid user statistic entry into UserStatEdit. An edit is created the first time
    ''' an info number appears, labelled through GetFcodeText, and its value is set on every call.
    ''' Entries not marked DataValid are skipped, so the values they held before stay in place.
    ''' </summary>
    Private Sub ShowUserStat()
		Dim iInfoNumber As UShort
		Dim i As Integer
		
		For i = 0 To myDevice.K5UserStat.ViewItemInfonumber.Length - 1
            If myDevice.K5UserStat.ViewItemInfonumber(i).DataValid Then
                iInfoNumber = myDevice.K5UserStat.ViewItemInfonumber(i).InfoNumber
                ' Checking ItemAvail first keeps one edit per info number across repeated timer
                ' ticks. Without it, each tick would add duplicates.
                If myDevice.UserStatEdit.ItemAvail(iInfoNumber) Then
                    myDevice.UserStatEdit.SetEdit(iInfoNumber, myDevice.K5UserStat.ViewItemInfonumber(i).Userdata)
                Else
                    myDevice.UserStatEdit.AddItem(iInfoNumber, GetFcodeText(iInfoNumber))
                    myDevice.UserStatEdit.SetEdit(iInfoNumber, myDevice.K5UserStat.ViewItemInfonumber(i).Userdata)
                End If
                ' The panel is laid out only when the loop is on the last index and that last
                ' entry is valid. If the final entry is invalid, ArrangeEdits is not called on
                ' this pass.
                If i = myDevice.K5UserStat.ViewItemInfonumber.Length - 1 Then
                    ArrangeEdits(myDevice.UserStatEdit, PanelUserErrors1)
                End If
            End If
		Next 
	End Sub
	
    ''' <summary>
    ''' Builds 32-bit user counter values from pairs of info numbers. Each listed number is the high
    ''' part, and the number just below it holds the low part.
    ''' </summary>
    Private Sub ShowUserCounter()
		Dim iInfoNumber As UShort
		Dim i As Integer
		
		For i = 0 To myDevice.K5UserCounter.ViewItemInfonumber.Length - 1
            If myDevice.K5UserCounter.ViewItemInfonumber(i).DataValid Then
                iInfoNumber = myDevice.K5UserCounter.ViewItemInfonumber(i).InfoNumber
                ' Only the listed high-part numbers trigger an update. Low parts and any unlisted
                ' numbers pass through unchanged, and the edit is always addressed by the low-part
                ' number.
                Select Case iInfoNumber
                    Case 3757, 3759, 3761, 3763, 3765, 3767, 3769, 3771, 3773, 3775, 3777, 3779, 3781, 3783, 3787, 3789, 3791, 3793, _
                         3833, 3837, 3841, 3845, 3849, 3853, 3857, 3861, 3865, 3869, _
                         3897, 3899, 3901, 3909, 3913, 3915, 3917, 3919, 3925, 3927, _
                         4254, 4256, 4260, 4345, 4349, 4353
                        ' Example: low part GetValue(3756) = 100 and Userdata of 3757 = 2 give 100
                        ' + 65536 × 2 = 131172, stored under 3756. The 256 ^ 2 term makes the sum
                        ' a Double, which Option Strict Off lets through to SetEdit.
                        myDevice.UserCounterEdit.SetEdit(iInfoNumber - 1, myDevice.K5UserCounter.GetValue(iInfoNumber - 1) + 256 ^ 2 * myDevice.K5UserCounter.ViewItemInfonumber(i).Userdata)
                End Select
            End If
        Next 
	End Sub
	
    ''' <summary>
    ''' Works like ShowUserStat, but for the device statistic block K5Stat, filling RalravioStatEdit
    ''' and laying it out in PanelErrors1.
    ''' </summary>
    Private Sub ShowStat()
		Dim iInfoNumber As UShort
		Dim i As Integer
		
		For i = 0 To myDevice.K5Stat.ViewItemInfonumber.Length - 1
            If myDevice.K5Stat.ViewItemInfonumber(i).DataValid Then
                iInfoNumber = myDevice.K5Stat.ViewItemInfonumber(i).InfoNumber
                If myDevice.RalravioStatEdit.ItemAvail(iInfoNumber) Then
                    myDevice.RalravioStatEdit.SetEdit(iInfoNumber, myDevice.K5Stat.ViewItemInfonumber(i).Userdata)
                Else
                    myDevice.RalravioStatEdit.AddItem(iInfoNumber, GetFcodeText(iInfoNumber))
                    myDevice.RalravioStatEdit.SetEdit(iInfoNumber, myDevice.K5Stat.ViewItemInfonumber(i).Userdata)
                End If
                ' As in ShowUserStat, the layout runs only if the last entry of the array is
                ' valid.
                If i = myDevice.K5Stat.ViewItemInfonumber.Length - 1 Then
                    ArrangeEdits(myDevice.RalravioStatEdit, PanelErrors1)
                End If
            End If
        Next            
	End Sub
	
    ''' <summary>
    ''' The same pairing as ShowUserCounter, applied to the device counters in K5StatCounter and
    ''' RalravioCounterEdit. The high-part numbers sit in a lower range here, so 3457 pairs with low
    ''' part 3456.
    ''' </summary>
    Private Sub ShowStatCounter()
		Dim iInfoNumber As UShort
		Dim i As Integer
		
		For i = 0 To myDevice.K5StatCounter.ViewItemInfonumber.Length - 1
            If myDevice.K5StatCounter.ViewItemInfonumber(i).DataValid Then
                iInfoNumber = myDevice.K5StatCounter.ViewItemInfonumber(i).InfoNumber
                ' An entry whose number is not in this list is ignored, even when it is valid.
                Select Case iInfoNumber
                    Case 3457, 3459, 3461, 3463, 3465, 3467, 3469, 3471, 3473, 3475, 3477, 3479, 3481, 3483, 3493, 3495, 3497, 3499, _
                         3831, 3835, 3839, 3843, 3847, 3851, 3855, 3859, 3863, 3867, _
                         4252, 4258, 4347, 4351
                        myDevice.RalravioCounterEdit.SetEdit(iInfoNumber - 1, myDevice.K5StatCounter.GetValue(iInfoNumber - 1) + 256 ^ 2 * myDevice.K5StatCounter.ViewItemInfonumber(i).Userdata)
                End Select
            End If
        Next            
	End Sub
	
    ''' <summary>
    ''' Fills the ten error slots from the K9 history stream, where entry index i goes to text boxes
    ''' number i + 1. Each slot gets the error text from FCodeToerror and the hour value Std.
    ''' </summary>
    Private Sub Show_Detailed_History()
        For i As UShort = 0 To myDevice.K9_Hist_Stream.Length - 1
            ' Entries marked invalid, or with error code 0, leave their slot as it was, so older
            ' text can remain.
            If myDevice.K9_Hist_Stream(i).valid And myDevice.K9_Hist_Stream(i).ECode_s > 0 Then
                ' Only indexes 0 to 9 have text boxes. Any further stream entries are read by the
                ' loop but shown nowhere.
                Select Case i
                    Case 0
                        TxtBxError1.Text = FCodeToerror(myDevice.K9_Hist_Stream(i).ECode_s)
                        TxtBxErrorHour1.Text = myDevice.K9_Hist_Stream(i).Std.ToString()
                    Case 1
                        TxtBxError2.Text = FCodeToerror(myDevice.K9_Hist_Stream(i).ECode_s)
                        TxtBxErrorHour2.Text = myDevice.K9_Hist_Stream(i).Std.ToString()
                    Case 2
                        TxtBxError3.Text = FCodeToerror(myDevice.K9_Hist_Stream(i).ECode_s)
                        TxtBxErrorHour3.Text = myDevice.K9_Hist_Stream(i).Std.ToString()
                    Case 3
                        TxtBxError4.Text = FCodeToerror(myDevice.K9_Hist_Stream(i).ECode_s)
                        TxtBxErrorHour4.Text = myDevice.K9_Hist_Stream(i).Std.ToString()
                    Case 4
                        TxtBxError5.Text = FCodeToerror(myDevice.K9_Hist_Stream(i).ECode_s)
                        TxtBxErrorHour5.Text = myDevice.K9_Hist_Stream(i).Std.ToString()
                    Case 5
                        TxtBxError6.Text = FCodeToerror(myDevice.K9_Hist_Stream(i).ECode_s)
                        TxtBxErrorHour6.Text = myDevice.K9_Hist_Stream(i).Std.ToString()
                    Case 6
                        TxtBxError7.Text = FCodeToerror(myDevice.K9_Hist_Stream(i).ECode_s)
                        TxtBxErrorHour7.Text = myDevice.K9_Hist_Stream(i).Std.ToString()
                    Case 7
                        TxtBxError8.Text = FCodeToerror(myDevice.K9_Hist_Stream(i).ECode_s)
                        TxtBxErrorHour8.Text = myDevice.K9_Hist_Stream(i).Std.ToString()
                    Case 8
                        TxtBxError9.Text = FCodeToerror(myDevice.K9_Hist_Stream(i).ECode_s)
                        TxtBxErrorHour9.Text = myDevice.K9_Hist_Stream(i).Std.ToString()
                    Case 9
                        TxtBxError10.Text = FCodeToerror(myDevice.K9_Hist_Stream(i).ECode_s)
                        TxtBxErrorHour10.Text = myDevice.K9_Hist_Stream(i).Std.ToString()
                End Select
            End If
        Next i
    End Sub

    ''' <summary>
    ''' Fills the error history slots and the operating hours from the K5 history block. It runs
    ''' once per tick while the history read is pending, and once more when the read completes.
    ''' </summary>
    Private Sub ShowHistory()
        ' With firmware 3 or later, the detailed stream fills the slots first. The K5 loop below
        ' writes the same text boxes afterwards, so its valid entries take precedence.
        If FirmwareVersion >= 3 Then
            Show_Detailed_History()
        End If

        Dim iInfoNumber As UInt16
        For i As Integer = 0 To myDevice.K5History.ViewItemInfonumber.Length - 1
            If myDevice.K5History.ViewItemInfonumber(i).DataValid Then
                iInfoNumber = myDevice.K5History.ViewItemInfonumber(i).InfoNumber
                ' A raw bus value of 65535 is treated as "no value". Its user value is forced to
                ' 0, so the sums below add nothing for it.
                If myDevice.K5History.ViewItemInfonumber(i).Busdata = 65535 Then
                    myDevice.K5History.ViewItemInfonumber(i).Userdata = 0
                End If
                ' Error codes sit at the odd numbers 555 to 573, one per slot. The even numbers
                ' between them, 556 to 574, hold the low part of each error's hour count.
                Select Case iInfoNumber
                    Case 555
                        TxtBxError1.Text = FCodeToerror(CType(myDevice.K5History.GetValue(555), UShort))
                    Case 557
                        TxtBxError2.Text = FCodeToerror(CType(myDevice.K5History.GetValue(557), UShort))
                    Case 559
                        TxtBxError3.Text = FCodeToerror(CType(myDevice.K5History.GetValue(559), UShort))
                    Case 561
                        TxtBxError4.Text = FCodeToerror(CType(myDevice.K5History.GetValue(561), UShort))
                    Case 563
                        TxtBxError5.Text = FCodeToerror(CType(myDevice.K5History.GetValue(563), UShort))
                    Case 565
                        TxtBxError6.Text = FCodeToerror(CType(myDevice.K5History.GetValue(565), UShort))
                    Case 567
                        TxtBxError7.Text = FCodeToerror(CType(myDevice.K5History.GetValue(567), UShort))
                    Case 569
                        TxtBxError8.Text = FCodeToerror(CType(myDevice.K5History.GetValue(569), UShort))
                    Case 571
                        TxtBxError9.Text = FCodeToerror(CType(myDevice.K5History.GetValue(571), UShort))
                    Case 573
                        TxtBxError10.Text = FCodeToerror(CType(myDevice.K5History.GetValue(573), UShort))

                    Case 3459
                        ' The current operating hours are built as low part 3458 + 65536 × high
                        ' part 3459. For example, 5000 and 1 give 70536.
                        TxtBxHistAktBetriebstd.Text = (myDevice.K5History.GetValue(3458) + 256 ^ 2 * myDevice.K5History.ViewItemInfonumber(i).Userdata).ToString()

                    ' Numbers 3945 to 3954 are the high parts of the ten error hour counts. Slot k
                    ' pairs 3944 + k with low-part number 554 + 2k, so 3945 pairs with 556 and
                    ' 3954 with 574.
                    Case 3945 To 3954
                        Select Case iInfoNumber
                            Case 3945
                                ' Example: GetValue(556) = 1200 and Userdata = 3 show 1200 +
                                ' 196608 = 197808 in the first hour box.
                                TxtBxErrorHour1.Text = (myDevice.K5History.GetValue(556) + 256 ^ 2 * myDevice.K5History.ViewItemInfonumber(i).Userdata).ToString()
                            Case 3946
                                TxtBxErrorHour2.Text = (myDevice.K5History.GetValue(558) + 256 ^ 2 * myDevice.K5History.ViewItemInfonumber(i).Userdata).ToString()
                            Case 3947
                                TxtBxErrorHour3.Text = (myDevice.K5History.GetValue(560) + 256 ^ 2 * myDevice.K5History.ViewItemInfonumber(i).Userdata).ToString()
                            Case 3948
                                TxtBxErrorHour4.Text = (myDevice.K5History.GetValue(562) + 256 ^ 2 * myDevice.K5History.ViewItemInfonumber(i).Userdata).ToString()
                            Case 3949
                                TxtBxErrorHour5.Text = (myDevice.K5History.GetValue(564) + 256 ^ 2 * myDevice.K5History.ViewItemInfonumber(i).Userdata).ToString()
                            Case 3950
                                TxtBxErrorHour6.Text = (myDevice.K5History.GetValue(566) + 256 ^ 2 * myDevice.K5History.ViewItemInfonumber(i).Userdata).ToString()
                            Case 3951
                                TxtBxErrorHour7.Text = (myDevice.K5History.GetValue(568) + 256 ^ 2 * myDevice.K5History.ViewItemInfonumber(i).Userdata).ToString()
                            Case 3952
                                TxtBxErrorHour8.Text = (myDevice.K5History.GetValue(570) + 256 ^ 2 * myDevice.K5History.ViewItemInfonumber(i).Userdata).ToString()
                            Case 3953
                                TxtBxErrorHour9.Text = (myDevice.K5History.GetValue(572) + 256 ^ 2 * myDevice.K5History.ViewItemInfonumber(i).Userdata).ToString()
                            Case 3954
                                TxtBxErrorHour10.Text = (myDevice.K5History.GetValue(574) + 256 ^ 2 * myDevice.K5History.ViewItemInfonumber(i).Userdata).ToString()
                        End Select
                End Select
            End If
        Next
    End Sub
	
    ''' <summary>
    ''' Rebuilds power module counter values with the same low + 65536 × high scheme. Here every
    ''' valid non-zero number is treated as a high part paired with the number just below it, with
    ''' no list of allowed numbers.
    ''' </summary>
    Private Sub ShowPowerModulStat()
        Dim iInfoNumber As UShort
        For i As Integer = 0 To myDevice.K5PowerModulStat.ViewItemInfonumber.Length - 1
            If myDevice.K5PowerModulStat.ViewItemInfonumber(i).DataValid Then
                iInfoNumber = myDevice.K5PowerModulStat.ViewItemInfonumber(i).InfoNumber
                ' Number 0 has no lower neighbour to pair with, so it is skipped.
                If (iInfoNumber <> 0) Then
                    ' The edit addressed is the lower number. An entry that is itself a low part
                    ' therefore also writes the value computed from its own lower neighbour.
                    myDevice.PowerModulCounterEdit.SetEdit(iInfoNumber - 1, myDevice.K5PowerModulStat.GetValue(iInfoNumber - 1) + 256 ^ 2 * myDevice.K5PowerModulStat.ViewItemInfonumber(i).Userdata)
                End If
            End If
        Next 
	End Sub
	
    ''' <summary>
    ''' A polling tick that serves every pending job flagged in DataRW. The indexes mean: 0
    ''' parameters, 1 customer name, 2 user statistics, 3 device statistics, 4 history, 5 power
    ''' module statistics, 6 PIN, 7 hardware parameters, 8 device counter stream, 9 user counter
    ''' stream. Each branch reads the device's state for its job, shows the data, and resets both
    ''' the state and the flag on ReadingReady, WritingReady or Abort.
    ''' </summary>
    Private Sub TimerK5_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerK5.Tick
        Dim i As Integer
        Dim bStatResult As Boolean


        'read device parameters
        If myDevice.bWrongPin Then
            ' On a wrong PIN every pending job is dropped at once. The timer stops, the device
            ' flag is reset so the message appears only once, and every DataRW flag is cleared
            ' before the buttons are refreshed.
            Disable_enable_buttons()
            Me.TimerK5.Enabled = False
            myDevice.bWrongPin = False
            For i = 0 To DataRW.Length - 1
                DataRW(i) = False
            Next

            MessageBox.Show(modFCU500.msg("WrongPin"))
            Disable_enable_buttons()

        Else
            ' Parameters are shown on every tick while the read runs, and shown once more with
            ' True after the read completes.
            If DataRW(0) = True Then
                ' Shows the parameters during the transfer with the flag False, so partial data
                ' appears while the read is still in progress.
                ShowParas(myDevice.K5Paras, False)

                If myDevice.StateParaRW = clsDeviceFCU500.eStatePara.ReadingReady Then
                    myDevice.StateParaRW = clsDeviceFCU500.eStatePara.None
                    DataRW(0) = False
                    ShowParas(myDevice.K5Paras, True)
                    Me.ParamCombo71.Tag = 0 'Hot Fix #4258
                    check_Paras()
                    SetParaContent()

                End If

                'write parameters
                If myDevice.StateParaRW = clsDeviceFCU500.eStatePara.WritingReady Then
                    ' After a parameter write, the content is refreshed and TimerServices is
                    ' started again.
                    myDevice.StateParaRW = clsDeviceFCU500.eStatePara.None
                    DataRW(0) = False
                    SetParaContent()
                    TimerServices.Enabled = True

                    MessageBox.Show(modFCU500.msg("msgDataTransmit"))
                End If

                ' This check comes before the Ethernet request block. An abort set by that block
                ' further down is therefore shown on the next tick, because DataRW(0) is still
                ' set.
                If myDevice.StateParaRW = clsDeviceFCU500.eStatePara.Abort Then
                    myDevice.StateParaRW = clsDeviceFCU500.eStatePara.None
                    DataRW(0) = False
                    MessageBox.Show(myDevice.MessageStateParaRW)
                End If


                ' Before continuing over Ethernet, the device must be confirmed to be in
                ' programming mode. The user says yes and then enters the device's coding-switch
                ' address in the password dialog.
                If myDevice.StateParaRW = clsDeviceFCU500.eStatePara.EthernetRequest Then
                    Dim PardiDlg As frmPasswordDlg
                    Dim CancelSearch As Boolean
                    ' The timer is stopped while the modal dialogs are open, so further ticks
                    ' cannot run this block again during that time.
                    Me.TimerK5.Enabled = False 'BugFIX #4275
                    CancelSearch = False

                    ' Any answer other than Yes, a dialog with no match, or a wrong address all
                    ' lead to the same cancel path below.
                    If (MessageBox.Show("Selected Device is in Progmode?", "", MessageBoxButtons.YesNo) = DialogResult.Yes) Then
                        PardiDlg = New frmPasswordDlg
                        changePWD(PardiDlg)

                        PardiDlg.bDevice_ID = True
                        ' The dialog is switched to device-ID mode with the entered characters
                        ' visible, and the rotary picture is added by changePWD.
                        PardiDlg.tbPassword.PasswordChar = ""
                        PardiDlg.tbPassword.UseSystemPasswordChar = False

                        PardiDlg.ShowDialog()

                        ' These settings are put back to password mode after the dialog closes.
                        PardiDlg.bDevice_ID = False
                        PardiDlg.tbPassword.UseSystemPasswordChar = True
                        PardiDlg.tbPassword.PasswordChar = "*"

                        ' The entered value is converted with CType to UInt16 before it is
                        ' compared with the device address.
                        If (PardiDlg.Match > 0) Then
                            ' Progmode is confirmed only when the value entered in the dialog
                            ' equals the device's CodierschalterAdr, and the device then goes on
                            ' as on a programming mode acknowledge (&H81).
                            If (myDevice.Identification.CodierschalterAdr = CType(PardiDlg.Password, UInt16)) Then
                                myDevice.StateParaRW = clsDeviceFCU500.eStatePara.Ethernet_OK
                                myDevice.SetProgrammingModeResult(PrideToInterfaces.Types.e_ErrorType.SUCCESS, &H81)
                            Else
                                CancelSearch = True
                            End If
                        Else
                            CancelSearch = True
                        End If

                    Else
                        CancelSearch = True
                    End If


                    ' A cancel leaves programming mode on the interface and marks the job as
                    ' aborted with the text "Abort!". The abort branch above then clears DataRW(0)
                    ' and shows that text on a later tick.
                    If (CancelSearch) Then
                        myDevice.myDataInterface.SetProgrammingMode(myDevice, False)
                        myDevice.StateParaRW = clsDeviceFCU500.eStatePara.Abort
                        myDevice.MessageStateParaRW = "Abort!"
                    End If
                    ' The timer is restarted whatever the outcome, so the next tick can handle
                    ' Ethernet_OK or Abort.
                    Me.TimerK5.Enabled = True 'BugFIX #4275

                End If
            End If

            ' Hardware parameters follow the same read, write and abort pattern as the parameters,
            ' using StateHWParaRW and flag 7.
            If DataRW(7) = True Then
                ShowHWParas()

                If myDevice.StateHWParaRW = clsDeviceFCU500.eStatePara.ReadingReady Then
                    myDevice.StateHWParaRW = clsDeviceFCU500.eStatePara.None
                    DataRW(7) = False
                    ShowHWParas()
                    ProgBarParas.Visible = False
                End If

                'write parameters
                If myDevice.StateHWParaRW = clsDeviceFCU500.eStatePara.WritingReady Then
                    myDevice.StateHWParaRW = clsDeviceFCU500.eStatePara.None
                    DataRW(7) = False
                    SetParaContent()
                    TimerServices.Enabled = True

                    MessageBox.Show(modFCU500.msg("msgDataTransmit"))
                End If

                If myDevice.StateHWParaRW = clsDeviceFCU500.eStatePara.Abort Then
                    myDevice.StateHWParaRW = clsDeviceFCU500.eStatePara.None
                    DataRW(7) = False
                    MessageBox.Show(myDevice.MessageStateHWParaRW)
                End If

            End If

            ' The customer name is refreshed and the form title updated on both read and write
            ' completion, and the progress bar is hidden only after a read.
            If DataRW(1) = True Then
                If myDevice.StateKdNameRW = clsDeviceFCU500.eStatePara.ReadingReady Then
                    myDevice.StateKdNameRW = clsDeviceFCU500.eStatePara.None
                    Me.TxtBxKundenName.Text = myDevice.GetKdName
                    SetFrmText()
                    DataRW(1) = False 'state is reading ready and is read in Device by RunDevice->CheckStatus twice
                    ProgBarParas.Visible = False
                End If

                If myDevice.StateKdNameRW = clsDeviceFCU500.eStatePara.WritingReady Then
                    myDevice.StateKdNameRW = clsDeviceFCU500.eStatePara.None
                    Me.TxtBxKundenName.Text = myDevice.GetKdName
                    SetFrmText()
                    DataRW(1) = False
                End If

                If myDevice.StateKdNameRW = clsDeviceFCU500.eStatePara.Abort Then
                    myDevice.StateKdNameRW = clsDeviceFCU500.eStatePara.None
                    DataRW(1) = False
                    MessageBox.Show(myDevice.MessageStateKdNameRW)
                End If
            End If
            ' The PIN job never reads anything. On write completion or on abort, both PIN entry
            ' boxes are emptied. Its Ethernet confirmation works like the parameter one but uses
            ' StatePINRW.
            If DataRW(6) Then
                If (myDevice.StatePINRW = clsDeviceFCU500.eStatePara.WritingReady) Then
                    myDevice.StatePINRW = clsDeviceFCU500.eStatePara.None
                    TxtBxNewPIN.Text = "" 'new pin written --> delete entries in form (sicherheitsrelevant)
                    TxtBxNewPIN2.Text = "" 'new pin written --> delete entries in form (sicherheitsrelevant)
                    DataRW(6) = False
                End If
                If (myDevice.StatePINRW = clsDeviceFCU500.eStatePara.Abort) Then
                    myDevice.StatePINRW = clsDeviceFCU500.eStatePara.None
                    DataRW(6) = False
                    TxtBxNewPIN.Text = "" 'kein pin Update --> delete entries in form (sicherheitsrelevant)
                    TxtBxNewPIN2.Text = "" 'kein pin Update --> delete entries in form (sicherheitsrelevant)
                    MessageBox.Show(myDevice.MessageStatePINRW)
                End If

                ' Same confirmation as for parameters. A cancel sets StatePINRW to Abort, and the
                ' abort branch above handles it on the next tick.
                If (myDevice.StatePINRW = clsDeviceFCU500.eStatePara.EthernetRequest) Then
                    Dim PardiDlg As frmPasswordDlg
                    Dim CancelSearch As Boolean
                    Me.TimerK5.Enabled = False 'BugFIX #4275
                    CancelSearch = False

                    If (MessageBox.Show("Selected Device is in Progmode?", "", MessageBoxButtons.YesNo) = DialogResult.Yes) Then
                        PardiDlg = New frmPasswordDlg
                        changePWD(PardiDlg)

                        PardiDlg.bDevice_ID = True
                        PardiDlg.tbPassword.PasswordChar = ""
                        PardiDlg.tbPassword.UseSystemPasswordChar = False

                        PardiDlg.ShowDialog()

                        PardiDlg.bDevice_ID = False
                        PardiDlg.tbPassword.UseSystemPasswordChar = True
                        PardiDlg.tbPassword.PasswordChar = "*"

                        If (PardiDlg.Match > 0) Then
                            If (myDevice.Identification.CodierschalterAdr = CType(PardiDlg.Password, UInt16)) Then
                                myDevice.StatePINRW = clsDeviceFCU500.eStatePara.Ethernet_OK
                                myDevice.SetProgrammingModeResult(PrideToInterfaces.Types.e_ErrorType.SUCCESS, &H81)
                            Else
                                CancelSearch = True
                            End If
                        Else
                            CancelSearch = True
                        End If

                    Else
                        CancelSearch = True
                    End If


                    If (CancelSearch) Then
                        myDevice.myDataInterface.SetProgrammingMode(myDevice, False)
                        myDevice.StatePINRW = clsDeviceFCU500.eStatePara.Abort
                        myDevice.MessageStatePINRW = "Abort!"
                    End If
                    Me.TimerK5.Enabled = True 'BugFIX #4275
                End If
            End If


            'read Userstat
            If DataRW(2) = True Then
                ' The job counts as finished when the K5UserStat transfer reports ready.
                bStatResult = Me.myDevice.TransferReady(myDevice.K5UserStat, False)

                ' When the user statistic block has no entries, completion follows the user
                ' counter transfer instead.
                If myDevice.K5UserStat.getanz = 0 Then
                    bStatResult = myDevice.TransferReady(myDevice.K5UserCounter, False)
                    ' While the custom statistic stream is active, the result is forced to False
                    ' so that flags 2 and 9 stay set.
                    If myDevice.CustomStat_stream = True Then bStatResult = False 'do not leave with metroKroMes time consuming customstat stream reading f25
                End If

                ShowUserStat()
                ShowUserCounter()


                ' While the counter stream job (flag 9) is active, its own branch advances the
                ' progress bar and this one leaves it alone. Otherwise the bar shows the counter
                ' transfer until that is ready, and then the statistic transfer.
                If Not DataRW(9) Then
                    If Not Me.myDevice.TransferReady(myDevice.K5UserCounter, False) Then
                        Me.ProgressBarUserStat.Value = Me.myDevice.K5UserCounter.GetProgressStatus
                    Else
                        Me.ProgressBarUserStat.Value = Me.myDevice.K5UserStat.GetProgressStatus
                    End If
                End If

                ' One result drives three things: the bar stays visible and flags 2 and 9 stay set
                ' while the transfer is unfinished. Once finished, both flags clear and the view
                ' is refreshed.
                Me.ProgressBarUserStat.Visible = Not (bStatResult)
                DataRW(2) = Not bStatResult
                DataRW(9) = Not bStatResult
                If bStatResult = True Then
                    SetStatContent()
                End If

                ' A pending write keeps flag 2 set even if the transfer looks complete, so later
                ' ticks can see WritingReady or Abort.
                If myDevice.StateUserStatRW = clsDeviceFCU500.eStatePara.Writing Then
                    DataRW(2) = True 'weitermachen nach ack
                End If

                'rückmeldung von write according
                If myDevice.StateUserStatRW = clsDeviceFCU500.eStatePara.WritingReady Then
                    myDevice.StateUserStatRW = clsDeviceFCU500.eStatePara.None
                    DataRW(2) = False
                    ClearUserStat("0")
                    SetStatContent()
                End If

                If myDevice.StateUserStatRW = clsDeviceFCU500.eStatePara.Abort Then
                    myDevice.StateUserStatRW = clsDeviceFCU500.eStatePara.None
                    DataRW(2) = False
                    MessageBox.Show(myDevice.MessageStateUserStaRW)
                End If

            End If

            'read stat
            If DataRW(3) = True Then
                ' For the device statistics, values are shown before the completion check. This is
                ' the reverse of the user statistic order, and nothing else here depends on that
                ' order.
                ShowStat()
                ShowStatCounter()

                ' Completion follows K5Stat, or K5StatCounter when K5Stat has no entries. An
                ' active Stat_stream keeps the job open.
                bStatResult = Me.myDevice.TransferReady(myDevice.K5Stat, False)
                If myDevice.K5Stat.getanz = 0 Then
                    bStatResult = myDevice.TransferReady(myDevice.K5StatCounter, False)
                    If myDevice.Stat_stream = True Then bStatResult = False
                End If

                ' The same split as for user statistics, with flag 8 marking that the device
                ' counter stream owns the progress bar.
                If Not DataRW(8) Then
                    If Not Me.myDevice.TransferReady(myDevice.K5StatCounter, False) Then
                        Me.ProgressBarStat.Value = myDevice.K5StatCounter.GetProgressStatus
                    Else
                        Me.ProgressBarStat.Value = myDevice.K5Stat.GetProgressStatus
                    End If
                End If
                Me.ProgressBarStat.Visible = Not (bStatResult)
                ' The bar is reset so the next statistic read starts from 0.
                If bStatResult = True Then Me.ProgressBarStat.Value = 0
                DataRW(3) = Not bStatResult
                If bStatResult = True Then
                    SetStatContent()
                End If
            End If

            'read history
            If DataRW(4) = True Then
                ' History values are shown on every tick while flag 4 is set, so the slots fill in
                ' as data arrives.
                ShowHistory()

                ' On read completion ShowHistory runs again to show the final values, and the
                ' content is refreshed.
                If myDevice.StateHistRW = clsDeviceFCU500.eStatePara.ReadingReady Then
                    myDevice.StateHistRW = clsDeviceFCU500.eStatePara.None
                    DataRW(4) = False
                    ShowHistory()
                    SetStatContent()
                End If

                If myDevice.StateHistRW = clsDeviceFCU500.eStatePara.WritingReady Then
                    myDevice.StateHistRW = clsDeviceFCU500.eStatePara.None
                    DataRW(4) = False
                    ClearHistory()
                    SetStatContent()
                End If

                If myDevice.StateHistRW = clsDeviceFCU500.eStatePara.Abort Then
                    myDevice.StateHistRW = clsDeviceFCU500.eStatePara.None
                    DataRW(4) = False
                    MessageBox.Show(myDevice.MessageStateHistRW)
                End If

            End If
            ' Polls stream 12 until it reports complete. The bar gains 10 per tick as a rough
            ' progress indication, because the stream gives no percentage here.
            If DataRW(8) Then
                ' Kromcounter
                bStatResult = myDevice.GetK9_Counter_Stream_Status(12)
                DataRW(8) = Not bStatResult
                Me.ProgressBarStat.Visible = Not (bStatResult)

                ' The bar only grows while it is below Maximum.
                If ProgressBarStat.Value < ProgressBarStat.Maximum Then
                    ProgressBarStat.Value = ProgressBarStat.Value + 10
                End If

                If bStatResult = True Then
                    ' Stopping the timer here does not decide the outcome. The loop at the end of
                    ' the tick sets Enabled again from the remaining flags.
                    TimerK5.Enabled = False
                    Dim ExtraCounternamesValue As String
                    Dim Counter As UShort
                    Dim Anzahl_K5_RalravioCounter As Integer
                    ProgressBarStat.Value = 0

                    'Naming of Statcounters
                    Anzahl_K5_RalravioCounter = myDevice.K5StatCounter.getanz()

                    ' Counter edits are added only when there are fewer edits than counters. Each
                    ' missing info number gets one edit labelled by GetCounterText, and then the
                    ' group box is laid out again.
                    If (myDevice.RalravioCounterEdit.GetAnz() < Anzahl_K5_RalravioCounter) Then
                        For i = 0 To Anzahl_K5_RalravioCounter - 1
                            Counter = myDevice.K5StatCounter.ViewItemInfonumber(i).InfoNumber
                            If Not (myDevice.RalravioCounterEdit.ItemAvail(Counter)) Then
                                ExtraCounternamesValue = GetCounterText(Counter)
                                myDevice.RalravioCounterEdit.AddItem(myDevice.K5StatCounter.ViewItemInfonumber(i).InfoNumber, GetCounterText(myDevice.K5StatCounter.ViewItemInfonumber(i).InfoNumber))
                            End If
                        Next

                        ArrangeEdits(myDevice.RalravioCounterEdit, GrpBxCounter1)
                    End If

                End If

            End If

            ' Polls stream 13 for the user counters. This branch works like the device counter
            ' stream, but clamps the bar with Math.Min and re-enables TCStat when it completes.
            If DataRW(9) Then
                ' Userkromcounter
                bStatResult = myDevice.GetK9_Counter_Stream_Status(13)

                DataRW(9) = Not bStatResult
                Me.ProgressBarUserStat.Visible = Not (bStatResult)

                If ProgressBarUserStat.Value < ProgressBarUserStat.Maximum Then
                    ProgressBarUserStat.Value = Math.Min(ProgressBarUserStat.Value + 10, ProgressBarUserStat.Maximum)
                End If

                If bStatResult = True Then
                    ' TCStat is enabled again only when the user counter stream completes.
                    TCStat.Enabled = True
                    TimerK5.Enabled = False
                    Dim ExtraCounternamesValue As String
                    Dim Counter As UShort
                    Dim Anzahl_K5_UserRalravioCounter As Integer
                    ProgressBarUserStat.Value = 0

                    'Naming of UserCounter
                    Anzahl_K5_UserRalravioCounter = myDevice.K5UserCounter.getanz()

                    ' Missing user counter edits are added the same way as the device counters
                    ' above.
                    If (myDevice.UserCounterEdit.GetAnz() < Anzahl_K5_UserRalravioCounter) Then
                        For i = 0 To Anzahl_K5_UserRalravioCounter - 1
                            Counter = myDevice.K5UserCounter.ViewItemInfonumber(i).InfoNumber
                            If Not (myDevice.UserCounterEdit.ItemAvail(Counter)) Then
                                ExtraCounternamesValue = GetCounterText(Counter)
                                myDevice.UserCounterEdit.AddItem(myDevice.K5UserCounter.ViewItemInfonumber(i).InfoNumber, GetCounterText(myDevice.K5UserCounter.ViewItemInfonumber(i).InfoNumber))
                            End If
                        Next

                        ArrangeEdits(myDevice.UserCounterEdit, GrpBxUserCounter1)
                    End If
                End If

            End If

            'read PowerModulStat Statistik f9
            If DataRW(5) = True Then
                ' The values are shown, then the job ends when the K5PowerModulStat transfer
                ' reports ready. There is no write or abort handling for this job.
                ShowPowerModulStat()
                bStatResult = Me.myDevice.TransferReady(myDevice.K5PowerModulStat, False)
                DataRW(5) = Not bStatResult
                If bStatResult = True Then SetStatContent()
            End If

            ' The buttons are refreshed after every tick so their enabled state follows the flags
            ' just changed.
            Disable_enable_buttons()
            TimerK5.Enabled = False
            ' The timer stays on only if at least one job flag is still set. This overrides the
            ' Enabled changes made earlier in the tick, and once all flags are clear, polling
            ' stops until a new job sets one.
            For i = 0 To DataRW.Length - 1
                If DataRW(i) = True Then
                    TimerK5.Enabled = True
                    Exit For
                End If
            Next i
        End If

    End Sub

    ''' <summary>
    ''' Makes room in the password dialog for the rotary picture. The buttons move below the current
    ''' height, the dialog grows by the picture's height, and the picture is shown centred
    ''' horizontally. Example: a 300 × 200 dialog with a 100 × 100 picture gets Exit at (15, 215),
    ''' Login at (165, 215), height 300, and the picture at (100, 60).
    ''' </summary>
    Private Sub changePWD(ByRef frmdlg As frmPasswordDlg)
		Dim MarginTop As Integer = 15
		
		' The buttons are placed using the height before it grows, so they end up in the area
		' added below.
		frmdlg.cmdExit.Location = New Point(MarginTop, frmdlg.Height + MarginTop)
		frmdlg.cmdLogin.Location = New Point(MarginTop + frmdlg.Width / 2, frmdlg.Height + MarginTop)
		
		' The height must grow before the picture is placed, because its vertical position is one
		' fifth of the new height.
		frmdlg.Height += frmdlg.pcBxrotary.Height
		
		' The divisions produce Doubles, which Option Strict Off converts to Integer coordinates.
		frmdlg.pcBxrotary.Location = New Point(frmdlg.Width / 2 - frmdlg.pcBxrotary.Width / 2, frmdlg.Height / 5)
        frmdlg.pcBxrotary.Visible = True
		
	End Sub
	
    Private Sub ClearKdName()
        TxtBxKundenName.Text = ""
    End Sub
    ''' <summary>
    ''' Starts a customer name read, unless a name job is already pending. The text box is cleared
    ''' first, so only a finished read fills it again.
    ''' </summary>
    Private Sub BtnReadKdName_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If DataRW(1) Then Exit Sub
        TxtBxKundenName.Text = ""
        ' The flag and the timer are set only when the device accepts the start. Otherwise nothing
        ' is polled.
        If myDevice.StartReadKdName Then
            DataRW(1) = True
            TimerK5.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' Starts a customer name write after a password check. It is refused while a name job is
    ''' pending, and it is skipped with a message when the text equals the device's current name.
    ''' </summary>
    Private Sub BtnWriteKdName_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If DataRW(1) Then Exit Sub

        If TxtBxKundenName.Text = myDevice.GetKdName Then
            MessageBox.Show(modFCU500.msg("msgNoDataChanged"))
        Else
            Dim myPasswordForm As New frmPasswordDlg
            myPasswordForm.ShowDialog()
            If myPasswordForm.Match > 0 Then
                ' The entered password is converted to UShort and becomes the device PIN used for
                ' the write. A wrong PIN comes back through bWrongPin in the timer tick.
                myDevice.DevicePin = CUShort(myPasswordForm.Password)
                ' The flag is set before the write starts, and does not depend on the result of
                ' StartWriteKdName.
                DataRW(1) = True
                myDevice.StartWriteKdName(TxtBxKundenName.Text)
                TimerK5.Enabled = True
            End If
        End If
    End Sub

End Class
