' Drives the device form's statistics, reset, PIN and hardware-parameter buttons, and keeps
' dependent parameter controls consistent with each other. Device actions go through myDevice
' Start… calls. After a start, the DataRW flag for that data type is set and TimerK5 is enabled.
' While that flag is set, a second click returns at once. Parameter rules live in *_changed
' handlers and check_Pxx functions that reset a conflicting selection and show a message. Because
' setting SelectedIndex in code raises SelectedIndexChanged again, one correction can cascade
' through several handlers. Tab switches start one-time reads, tracked in aDataRead.
Option Explicit On
Imports PrideToInterfaces
Imports PrideToInterfaces.Types
Partial Public Class frmDeviceFCU500
    Inherits System.Windows.Forms.Form
    Implements PrideToInterfaces.iSetLanguage

#Region "Powermodul"
    ''' <summary>
    ''' Empties every TextBox that is a direct child of the power module group box, so old values
    ''' are not shown while a new read runs. Other control types, and controls inside nested
    ''' containers, are left unchanged.
    ''' </summary>
    Private Sub ClearPowerModulStat()
        Dim aControl As Object
        For Each aControl In GrpBxPowerModul.Controls
            If TypeOf aControl Is TextBox Then
                aControl.Text = ""
            End If
        Next aControl
    End Sub
    ''' <summary>
    ''' A set DataRW(Power) flag means a power read is already running, so the click is ignored. The
    ''' flag and timer are set only when StartReadPowermodulStat returns True, so after a failed
    ''' start the button can be used again.
    ''' </summary>
    Private Sub BtnReadPowerStat_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles BtnReadPowerStat.Click
        If DataRW(DataType.Power) Then Exit Sub
        ClearPowerModulStat()
        If myDevice.StartReadPowermodulStat Then
            DataRW(DataType.Power) = True
            TimerK5.Enabled = True
        End If
    End Sub
#End Region 'Powermodul
#Region "ResetUserStat"
    Private Sub BtnResetUserStat_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles BtnResetUserStat.Click
        Dim aResult As DialogResult
        If DataRW(DataType.UserStats) Then Exit Sub
        Const idxUserStats = 2
        ' Asks for confirmation first; answering No ends the click before any password prompt.
        aResult = MessageBox.Show(msg("stat"), msg("reStat"), MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        If aResult = Windows.Forms.DialogResult.No Then Exit Sub
        Dim aDlg As New frmPasswordDlg
        aDlg.ShowDialog()
        ' Match > 0 means the password dialog accepted the input. That password becomes DevicePin,
        ' and the reset request is sent with it. If the dialog is cancelled or does not match,
        ' nothing is sent and no flag is set.
        If aDlg.Match > 0 Then
            myDevice.DevicePin = aDlg.Password
            myDevice.StartResetUserStat()
            DataRW(idxUserStats) = True
            TimerK5.Enabled = True
        End If
    End Sub
#End Region
#Region "ResetHistorie"
    Private Sub BtnResetHistorie_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles BtnResetHistorie.Click
        Dim aResult As DialogResult
        ' Works the same way as the user-statistics reset: block while busy, confirm, ask for the
        ' password, then start the reset and enable the timer.
        If DataRW(DataType.Histories) Then Exit Sub
        aResult = MessageBox.Show(msg("hstat"), msg("reHist"), MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        If aResult = Windows.Forms.DialogResult.No Then Exit Sub
        Dim aDlg As New frmPasswordDlg
        aDlg.ShowDialog()
        If aDlg.Match > 0 Then
            myDevice.DevicePin = aDlg.Password
            myDevice.StartResetHistory()
            DataRW(DataType.Histories) = True
            TimerK5.Enabled = True
        End If
    End Sub
#End Region
#Region "Pin ändern"
    Private Sub BtnChangePIN_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles BtnChangePIN.Click
        Dim aNewPin1, aNewPin2 As Integer
        ' The checks run in a fixed order: both fields filled, both parse with CInt, then both
        ' values equal. The first failure shows its message and ends the click. Because the values
        ' are compared as numbers, "1234" and "01234" count as the same PIN.
        If DataRW(DataType.PIN) Then Exit Sub
        If TxtBxNewPIN.Text = "" Then
            MessageBox.Show("New PIN is missing")
            Exit Sub
        End If
        If TxtBxNewPIN2.Text = "" Then
            MessageBox.Show("2. PIN is missing")
            Exit Sub
        End If
        Try
            aNewPin1 = CInt(TxtBxNewPIN.Text)
        Catch exp As Exception
            MessageBox.Show("New PIN is invalid")
            Exit Sub
        End Try
        Try
            aNewPin2 = CInt(TxtBxNewPIN2.Text)
        Catch exp As Exception
            MessageBox.Show("2. PIN is invalid")
            Exit Sub
        End Try
        If aNewPin1 <> aNewPin2 Then
            MessageBox.Show("New PIN <> 2. PIN")
            Exit Sub
        End If
        ' The current PIN is asked for only after the new PIN passes every check. The dialog
        ' password authenticates the write, and aNewPin1 is the value written.
        Dim aDlg As New frmPasswordDlg
        aDlg.ShowDialog()
        If aDlg.Match > 0 Then
            myDevice.DevicePin = aDlg.Password
            myDevice.StartWritePIN(aNewPin1)
            DataRW(DataType.PIN) = True
            TimerK5.Enabled = True
        End If
    End Sub
#End Region
#Region "hw-Parameter"
    ''' <summary>
    ''' Setting SelectedIndex to -1 leaves each combo with no selection, so the cleared form shows
    ''' blanks rather than stale entries.
    ''' </summary>
    Private Sub ClearHWParameter()
        LblHWParasStr.Text = ""
        TxtBxHWPara1.Text = ""
        CbBxHWPara2.SelectedIndex = -1
        CbBxHWPara3.SelectedIndex = -1
        CbBxHWPara4.SelectedIndex = -1
        CbBxHWPara5.SelectedIndex = -1
        CbBxHWPara6.SelectedIndex = -1

        ChkBxHWPara7.Checked = False
    End Sub
    Private Sub BtnReadHWParas_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles BtnReadHWParas.Click
        ' Besides setting the busy flag and the timer, a successful start marks the device online
        ' and sets up the progress bar. Maximum is the last index of ViewItemInfonumber, one step
        ' per item; for example, 7 items give Maximum 6.
        If DataRW(DataType.HWParas) Then Exit Sub
        ClearHWParameter()
        If myDevice.StartReadHWParas Then
            myDevice.Identification.BeOnline = True
            DataRW(DataType.HWParas) = True
            TimerK5.Enabled = True
            ProgBarParas.Visible = True
            ProgBarParas.Value = 0
            ProgBarParas.Maximum = myDevice.K5HWParas.ViewItemInfonumber.Length - 1
        End If
    End Sub
    ''' <summary>
    ''' Copies the dialog values into K5HWParas by walking every ViewItemInfonumber entry and
    ''' passing the matching control's value to ConvertToWritedata. The text box goes through CDbl,
    ''' which throws on non-numeric text. The combo boxes pass their SelectedIndex, not their text,
    ''' so a cleared combo passes -1. Info number 3166 is always written as 0.0. An info number
    ''' without a case shows a message and the loop goes on with the next entry.
    ''' </summary>
    Private Sub HWParas_from_dlg()
        Dim aRuf As clsViewItemInfonumber
        Dim i, infonumber As Integer
        For i = 0 To myDevice.K5HWParas.ViewItemInfonumber.Length - 1
            aRuf = myDevice.K5HWParas.ViewItemInfonumber(i)
            infonumber = aRuf.InfoNumber
            Select Case infonumber
                Case 3167
                    myDevice.K5HWParas.ConvertToWritedata(aRuf.InfoNumber, CDbl(TxtBxHWPara1.Text))
                Case 3176
                    myDevice.K5HWParas.ConvertToWritedata(aRuf.InfoNumber, CbBxHWPara2.SelectedIndex)
                Case 3826
                    myDevice.K5HWParas.ConvertToWritedata(aRuf.InfoNumber, CbBxHWPara3.SelectedIndex)
                Case 3827
                    myDevice.K5HWParas.ConvertToWritedata(aRuf.InfoNumber, CbBxHWPara4.SelectedIndex)
                Case 3828
                    myDevice.K5HWParas.ConvertToWritedata(aRuf.InfoNumber, CbBxHWPara5.SelectedIndex)
                Case 3829
                    myDevice.K5HWParas.ConvertToWritedata(aRuf.InfoNumber, CbBxHWPara6.SelectedIndex)
                Case 3166
                    myDevice.K5HWParas.ConvertToWritedata(aRuf.InfoNumber, 0.0)
                Case Else
                    MessageBox.Show("Unbehandelte Infonummer(HWParas_from_dlg): " & infonumber.ToString)
            End Select
            aRuf = Nothing
        Next i
    End Sub
#End Region 'hw-Parameter
#Region "P71 changed"
    ''' <summary>
    ''' Index 1 is kept only when the window title matches one of the variant strings tested here.
    ''' In that case a notice lists the forced values that P71Dynamic then applies. With any other
    ''' title, the selection is reset to 0, which raises SelectedIndexChanged again for the
    ''' corrected value.
    ''' </summary>
    Private Sub P71_Changed()
        If ParamCombo71.SelectedIndex = 1 Then
            ' P71 = 1 <=> FCU505
            If Me.Text.IndexOf("FCU505") > -1 Or Me.Text.IndexOf("FCU 505") > -1 Then
                Dim txt As String = ParamCombo71.Text & vbCrLf
                txt &= "P10 will be set to 1" & vbCrLf
                txt &= "P34 will be set to 0" & vbCrLf
                txt &= "P37 will be set to 0" & vbCrLf
                txt &= "P62 will be set to 0" & vbCrLf
                MessageBox.Show(txt)
            Else
                Dim txt As String = "500-Variant" & vbCrLf
                txt &= "Error: P71 = " & ParamCombo71.Text & "!" & vbCrLf
                txt &= "P71 will be set to 0" & vbCrLf
                MessageBox.Show(txt)
                ParamCombo71.SelectedIndex = 0
            End If
        End If
        ' Runs after any correction above, so P71Dynamic and the check_Pxx cross-checks see the
        ' final P71 selection.
        P71Dynamic()
        check_P10(ParamCombo71, "P71")
        check_P12(ParamCombo71, "P71")
        check_P13(ParamCombo71, "P71")
        check_P15(ParamCombo71, "P71")
        check_P35(ParamCombo71, "P71")
    End Sub
    Private Sub CbbxP71_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ParamCombo71.SelectedIndexChanged
        ' The Tag value acts as an event block: code that fills or sets this combo can give it a
        ' nonzero Tag to keep P71_Changed from running.
        If ParamCombo71.Tag = 0 Then ' Events blockieren
            P71_Changed()
        End If
    End Sub
#End Region
#Region "P51 changed "
    Private Sub P51_changed()
        ' P51 index 0 or 4 locks a group of dependent parameters. P53 is forced to 0 and disabled,
        ' P56 and P59 get the fixed values 10 and 2, and the P55, P56, P57, P59 and P60 inputs are
        ' disabled. P70 = 1 is also rejected here.
        If ParamCombo51.SelectedIndex = 0 Or ParamCombo51.SelectedIndex = 4 Then
            ParamCombo53.SelectedIndex = 0
            ParamCombo53.Enabled = False
            ' Called directly because setting SelectedIndex to a value it already has raises no
            ' SelectedIndexChanged event. This call still cascades into P54 and P57.
            P53_changed()
            ParamTextBox56.Text = "10"
            ParamTextBox59.Text = "2"
            ParamTextBox55.Enabled = False
            ParamTextBox56.Enabled = False
            ParamTextBox57.Enabled = False
            ParamTextBox59.Enabled = False
            TxtBxP60.Enabled = False
            If ParamCombo70.SelectedIndex = 1 Then
                Dim txt As String
                txt = "P51 = " & ParamCombo51.Text & Chr(13) & Chr(10)
                txt = txt & "Error: P70 = " & ParamCombo70.Text & "!" & Chr(13) & Chr(10)
                txt = txt & "P70 will be modified to 0."
                MessageBox.Show(txt)
                ParamCombo70.SelectedIndex = 0
            End If
        Else
            ' Only P53, P56, P59 and P60 are re-enabled. P55 and P57 stay under the control of
            ' P54_changed and P53_changed.
            ParamCombo53.Enabled = True
            ParamTextBox56.Enabled = True
            ParamTextBox59.Enabled = True
            TxtBxP60.Enabled = True
        End If
    End Sub
    Private Sub CbbxP51_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ParamCombo51.SelectedIndexChanged
        P51_changed()
    End Sub
#End Region
#Region "P70 changed"

    Private Sub P70_changed()
        ' The same P51/P70 rule as in P51_changed, checked from the P70 side, so the order in
        ' which the user edits the two does not matter.
        If ParamCombo51.SelectedIndex = 0 Or ParamCombo51.SelectedIndex = 4 Then
            If ParamCombo70.SelectedIndex = 1 Then
                Dim txt As String
                txt = "P51 = " & ParamCombo51.Text & Chr(13) & Chr(10)
                txt = txt & "Error: P70 = " & ParamCombo70.Text & "!" & Chr(13) & Chr(10)
                txt = txt & "P70 will be modified to 0."
                MessageBox.Show(txt)
                ParamCombo70.SelectedIndex = 0
            End If
        End If
        check_P10(ParamCombo70, "P70")
        check_P12(ParamCombo70, "P70")
        check_P13(ParamCombo70, "P70")
        check_P15(ParamCombo70, "P70")
        check_P35(ParamCombo70, "P70")
    End Sub
    Private Sub CbbxP70_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ParamCombo70.SelectedIndexChanged
        P70_changed()
    End Sub
#End Region
#Region "P53 changed"
    Private Sub P53_changed()
        ' Only P53 index 2 enables P57 and P54. Any other index resets P54 to 0 and runs
        ' P54_changed, which disables P55 and sets it to 0, and fixes P57 at 10.
        If ParamCombo53.SelectedIndex = 2 Then
            ParamTextBox57.Enabled = True
            ParamCombo54.Enabled = True
        Else
            ParamCombo54.Enabled = False
            ParamCombo54.SelectedIndex = 0
            P54_changed()
            ParamTextBox57.Enabled = False
            ParamTextBox57.Text = CStr(10)
        End If
    End Sub
    Private Sub CbbxP53_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ParamCombo53.SelectedIndexChanged
        P53_changed()
    End Sub
#End Region
#Region "P40 changed"
    'Parameter P40
    Private Sub P40_changed()
        ' A negative index, meaning no selection yet, skips every rule below.
        Dim txt As String
        If CbbxP40.SelectedIndex < 0 Then Exit Sub
        ' P75 and its caption are enabled only for P40 index 1 or 3.
        ParamCombo75.Enabled = CbbxP40.SelectedIndex = 1 Or CbbxP40.SelectedIndex = 3
        ParamCaption75.Enabled = ParamCombo75.Enabled
        If ParamCombo75.SelectedIndex > 0 Then
            ' And binds tighter than Or, so this reads as P40 = 1 Or (P40 = 3 And P75 < 2). For
            ' example, P40 = 1 with P75 = 2 is kept, while P40 = 3 with P75 = 2 resets P75 to 0.
            If CbbxP40.SelectedIndex = 1 Or CbbxP40.SelectedIndex = 3 And ParamCombo75.SelectedIndex < 2 Then
            Else
                txt = "P40 = " & CbbxP40.Text & Chr(13) & Chr(10)
                txt = txt & "Error: P75 = " & ParamCombo75.Text & "!" & Chr(13) & Chr(10)
                txt = txt & "P75 will be modified to 0"
                MessageBox.Show(txt)
                ParamCombo75.SelectedIndex = 0
            End If
        End If
        ' P69 = 1 is allowed only when P40 is 2 or 3.
        If ParamCombo69.SelectedIndex = 1 Then
            If CbbxP40.SelectedIndex = 2 Or CbbxP40.SelectedIndex = 3 Then
            Else
                txt = "P40 = " & CbbxP40.Text & Chr(13) & Chr(10)
                txt = txt & "Error: P69 = " & ParamCombo69.Text & "!" & Chr(13) & Chr(10)
                txt = txt & "P69 will be modified to 0"
                MessageBox.Show(txt)
                ParamCombo69.SelectedIndex = 0
            End If
        End If

        ' P40 = 0 runs P32_changed, which rejects P32 = 2 in that case. It also disables P44–P47
        ' and writes the fixed values 0, 0, index 0 and 60. For other P40 values, these inputs are
        ' enabled only when the title contains F1 or F2; otherwise their enabled state is left as
        ' it was.
        If CbbxP40.SelectedIndex = 0 Then
            P32_changed()
            TxtBxP44.Enabled = False
            TxtBxP44.Text = "0"
            TxtBxP45.Enabled = False
            TxtBxP45.Text = "0"
            CbbxP46.Enabled = False
            CbbxP46.SelectedIndex = 0
            TxtBxP47.Enabled = False
            TxtBxP47.Text = "60"
        Else
            If Me.Text.IndexOf("F1") > -1 Or Me.Text.IndexOf("F2") > -1 Then
                TxtBxP44.Enabled = True
                TxtBxP45.Enabled = True
                CbbxP46.Enabled = True
                TxtBxP47.Enabled = True
            End If
        End If
        ' P41 and P42 are usable only for P40 = 3 on an F2 title. Otherwise P41 goes back to 0 and
        ' P42 to "30".
        If CbbxP40.SelectedIndex = 3 And Me.Text.IndexOf("F2") > -1 Then
            CbbxP41.Enabled = True
            TxtBxP42.Enabled = True
        Else
            CbbxP41.Enabled = False
            CbbxP41.SelectedIndex = 0
            TxtBxP42.Enabled = False
            TxtBxP42.Text = "30"
        End If

        ' These two rules fix P40 for the title variant. Setting CbbxP40 runs P40_changed again,
        ' nested, with the corrected index. For example, on an F2 title, choosing 1 disables P41
        ' in the outer call; the nested call for index 3 then enables it again.
        If CbbxP40.SelectedIndex >= 3 And Me.Text.IndexOf("F1") > -1 Then
            txt = "F1 Variant" & Chr(13) & Chr(10)
            txt = txt & "Error: P40 = " & CbbxP40.Text & "!" & Chr(13) & Chr(10)
            txt = txt & "P40 will be modified to 1."
            MessageBox.Show(txt)
            CbbxP40.SelectedIndex = 1
        End If
        If (CbbxP40.SelectedIndex = 1 Or CbbxP40.SelectedIndex = 2) And Me.Text.IndexOf("F2") > -1 Then
            txt = "F2 Variant" & Chr(13) & Chr(10)
            txt = txt & "Error: P40 = " & CbbxP40.Text & "!" & Chr(13) & Chr(10)
            txt = txt & "P40 will be modified to 3."
            MessageBox.Show(txt)
            CbbxP40.SelectedIndex = 3
        End If

        ' This runs after any nested correction, so check_p38 also runs in the nested call as well
        ' as here.
        check_p38()
    End Sub
    Private Sub CbbxP40_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CbbxP40.SelectedIndexChanged
        P40_changed()
    End Sub
#End Region
#Region "P69 changed"
    Private Sub P69_changed()
        If ParamCombo69.SelectedIndex < 0 Then Exit Sub
        ' When P40 is 2 or 3, P69 is forced to 1. The message also shows P41 for context.
        If CbbxP40.SelectedIndex = 2 Or CbbxP40.SelectedIndex = 3 Then
            If ParamCombo69.SelectedIndex = 1 Then 'Vorlauf plausibel
            Else
                Dim txt As String
                txt = "P40 = " & CbbxP40.Text & Chr(13) & Chr(10)
                txt = txt & "P41 = " & CbbxP41.Text & "!" & Chr(13) & Chr(10)
                txt = txt & "Error: P69 = " & ParamCombo69.Text & "!" & Chr(13) & Chr(10)
                txt = txt & "P69 will be modified to 1."
                MessageBox.Show(txt)
                ParamCombo69.SelectedIndex = 1
            End If
        End If
        check_P10(ParamCombo69, "P69")
        check_P12(ParamCombo69, "P69")
        check_P13(ParamCombo69, "P69")
        check_P15(ParamCombo69, "P69")
        check_P35(ParamCombo69, "P69")
        ' Firmware below 3 stops before the P60 handling, so the P60 enabled state is then not
        ' changed here.
        If FirmwareVersion < 3 Then Exit Sub
        ' P60 is editable only for P69 index 1 to 3. Any other index forces P60 to "2" and
        ' disables it, and both labels follow the text box.
        If ParamCombo69.SelectedIndex < 1 Or ParamCombo69.SelectedIndex > 3 Then
            TxtBxP60.Text = "2"
            TxtBxP60.Enabled = False
        Else
            TxtBxP60.Enabled = True
        End If
        Lbl60.Enabled = TxtBxP60.Enabled
        LblP60.Enabled = TxtBxP60.Enabled
    End Sub
    Private Sub CbbxP69_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ParamCombo69.SelectedIndexChanged
        P69_changed()
    End Sub
#End Region
#Region "P35 changed"
    ''' <summary>
    ''' Rejects the warm-water selection of aCbbx while P35 is at index 0. The rejected index is 4,
    ''' or 5 for P71 and P72, whose lists are offset by one entry. For example, with P35 = 0, P69
    ''' index 4 is rejected, while P71 index 4 is allowed and index 5 is not. When showMessageResult
    ''' returns False, the selection is left as it is and False is returned. Every caller in this
    ''' file ignores the result.
    ''' </summary>
    Private Function check_P35(ByRef aCbbx As System.Windows.Forms.ComboBox, ByVal ParaName As String) As Boolean
        Dim WarmwasserIndex As Integer = 4
        If ParaName = "P71" Or ParaName = "P72" Then WarmwasserIndex = 5
        If CbbxP35.SelectedIndex = 0 Then 'Durchfluss
            If aCbbx.SelectedIndex = WarmwasserIndex Then
                If showMessageResult("P35 = " & CbbxP35.SelectedItem.ToString, "Error:" & ParaName & " = " & aCbbx.SelectedItem.ToString & "!", ParaName & " will be modified to 0") Then
                    aCbbx.SelectedIndex = 0
                    Return True
                Else
                    Return False
                End If
            Else
                Return True
            End If
        Else
            Return True
        End If
    End Function
    Private Sub P35_changed()
        ' When the title matches the variant strings tested here, P35 cannot be above 0 while P34
        ' is "0". This is the same rule TxtBxP34_TextChanged applies from the P34 side.
        If Me.Text.IndexOf("FCU500") > -1 Or Me.Text.IndexOf("FCU 500") > -1 Then
            If TxtBxP34.Text = "0" And CbbxP35.SelectedIndex > 0 Then
                CbbxP35.SelectedIndex = 0
            End If
        End If
        ' P35 takes part in the P38 and P32 rules and governs the warm-water check for P69–P73, so
        ' all of them are checked again.
        check_p38()
        check_p32()
        check_P35(ParamCombo69, "P69")
        check_P35(ParamCombo70, "P70")
        check_P35(ParamCombo71, "P71")
        check_P35(ParamCombo72, "P72")
        check_P35(ParamCombo73, "P73")
    End Sub
    Private Sub CbbxP35_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CbbxP35.SelectedIndexChanged
        P35_changed()
    End Sub
#End Region ' P35 changed

#Region "P15 changed"
    ''' <summary>
    ''' Same pattern as check_P35, governed by P15 index 0. The rejected index is 3, or 4 for P71
    ''' and P72.
    ''' </summary>
    Private Function check_P15(ByRef aCbbx As System.Windows.Forms.ComboBox, ByVal ParaName As String) As Boolean
        Dim WarmwasserIndex As Integer = 3
        If ParaName = "P71" Or ParaName = "P72" Then WarmwasserIndex = 4
        If ParamCombo15.SelectedIndex = 0 Then 'Durchfluss
            If aCbbx.SelectedIndex = WarmwasserIndex Then
                If showMessageResult("P15 = " & ParamCombo15.Text, "Error: " & ParaName & " = " & aCbbx.Text & "!", ParaName & " will be modified to 0.") Then
                    aCbbx.SelectedIndex = 0
                    Return True
                Else
                    Return False
                End If
            Else
                Return True
            End If
        Else
            Return True
        End If
    End Function
    Private Sub CbbxP15_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ParamCombo15.SelectedIndexChanged
        ' P15 takes part in the P38 and P32 rules, and each dependent P69–P73 combo is checked for
        ' the warm-water conflict.
        check_p38()
        check_p32()
        check_P15(ParamCombo69, "P69")
        check_P15(ParamCombo70, "P70")
        check_P15(ParamCombo71, "P71")
        check_P15(ParamCombo72, "P72")
        check_P15(ParamCombo73, "P73")
    End Sub
#End Region ' P15 changed
#Region "P32 changed"
    Private Sub check_p32()
        ' P32 = 1 is rejected only when P15 and P35 are both at index 0.
        If ParamCombo15.SelectedIndex = 0 And CbbxP35.SelectedIndex = 0 And CbbxP32.SelectedIndex = 1 Then
            Dim txt As String
            txt = "P15 = " & ParamCombo15.Text & Chr(13) & Chr(10)
            txt = txt & "P35 = " & CbbxP35.Text & Chr(13) & Chr(10)
            txt = txt & "Error: P32 = " & CbbxP32.Text & "!" & Chr(13) & Chr(10)
            txt = txt & "P32 will be modified to 0"
            MessageBox.Show(txt)
            CbbxP32.SelectedIndex = 0
        End If
    End Sub
    Private Sub P32_changed()
        Dim StrArray() As String
        ' Split with limit 2 cuts the title at its first "(" only, so the F0 search looks just at
        ' the text after it. For example, "Device (F0 x)" gives "F0 x)".
        StrArray = Split(Me.Text, "(", 2)
        ' P32 = 2 is rejected on an F0 title or when P40 = 0; the message names whichever of the
        ' two applies.
        If CbbxP32.SelectedIndex = 2 And (StrArray(1).IndexOf("F0") > -1 Or CbbxP40.SelectedIndex = 0) Then
            If StrArray(1).IndexOf("F0") > -1 Then
                MessageBox.Show("F0-Variant: P32 = " & CbbxP32.Text & "! P32 will be modified to 0.")
            Else
                MessageBox.Show("P40 = " & CbbxP40.Text & "Error: P32 = " & CbbxP32.Text & "! P32 will be modified to 0.")
            End If
            CbbxP32.SelectedIndex = 0
        End If
        ' Always runs afterwards, so the P15/P35 rule is checked even when no F0/P40 correction
        ' was made.
        check_p32()
    End Sub
    Private Sub CbbxP32_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CbbxP32.SelectedIndexChanged
        P32_changed()
    End Sub
#End Region 'p32
#Region "P34 changed"
    Private Sub TxtBxP34_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TxtBxP34.TextChanged
        ' When the title matches the variant strings tested here, P34 = "0" forces P35 to 0 and
        ' disables it. The test compares the text exactly, so "00" or " 0" does not count as zero.
        If Me.Text.IndexOf("FCU500") > -1 Or Me.Text.IndexOf("FCU 500") > -1 Then
            ' FCU500 und keine Frequenzeingabe
            If TxtBxP34.Text = "0" Then
                CbbxP35.SelectedIndex = 0
            End If
            CbbxP35.Enabled = Not TxtBxP34.Text = "0"
        End If
    End Sub
#End Region
#Region "P54 changed"
    Private Sub P54_changed()
        ' P55 is editable only for P54 index 1; otherwise it is disabled and reset to 0.
        If ParamCombo54.SelectedIndex = 1 Then
            ParamTextBox55.Enabled = True
        Else
            ParamTextBox55.Enabled = False
            ParamTextBox55.Text = CStr(0)
        End If
    End Sub
    Private Sub CbbxP54_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ParamCombo54.SelectedIndexChanged
        P54_changed()
    End Sub
#End Region

#Region "TC Parameter"
    Private Sub TCParameter_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TCParameter.SelectedIndexChanged
        ' The parameter tabs before Extras share one parameter read, and Extras has its own. Each
        ' aDataRead flag lets its read run only once.
        If TCParameter.SelectedIndex < TCParameter.TabPages.IndexOf(TbPgExtras) Then
            If Not aDataRead(0) Then
                BtnParasRead_Click(Me, eventArgs)
                aDataRead(0) = True
            End If
        End If
        If TCParameter.SelectedTab Is TbPgExtras Then
            If Not aDataRead(1) Then
                BtnReadKdName_Click(Me, eventArgs)
                aDataRead(1) = True
            End If
        End If
        ' When there is no selected tab, the value stays False. The three parameter group boxes
        ' are hidden on the Extras and bus module tabs, which are compared by Name.
        Dim aParaGrpVisible As Boolean = False
        If Not IsNothing(TCParameter.SelectedTab) Then
            aParaGrpVisible = Not (TCParameter.SelectedTab.Name = TbPgExtras.Name Or TCParameter.SelectedTab.Name = TbPgBusmodul.Name)
        End If
        GrpBxParasDev.Visible = aParaGrpVisible
        GrpBxParaTool.Visible = aParaGrpVisible
        GrpBxParasFile.Visible = aParaGrpVisible
    End Sub
#End Region
#Region "TC Stats"
    Private Sub TCStat_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TCStat.SelectedIndexChanged
        ' No read starts while the device is offline, and aDataRead is left unchanged, so the tabs
        ' load when first selected after going online.
        If myDevice.Identification.BeOnline Then
            If TCStat.SelectedIndex = 0 Then
                ' Nutzerstatistik
                If Not aDataRead(3) Then
                    If Not myDevice.GetK9_Counter_Stream_Status(13) Then
                        Exit Sub
                    End If
                    BtnReadUserStat_Click(Me, eventArgs)
                    aDataRead(3) = True
                End If
                Exit Sub
            End If
            If TCStat.SelectedIndex = 1 Then
                'Stat
                If Not aDataRead(4) Then
                    If Not aDataRead(7) Then
                        myDevice.StartStreamCounter(12) 'Startet StateStream / Aktiv Modul 
                        DataRW(DataType.ActivModultime) = True
                        aDataRead(7) = True ' Aktiv Modul
                        TimerK5.Enabled = True
                        Exit Sub
                    End If
                    If Not myDevice.GetK9_Counter_Stream_Status(12) Then
                        Exit Sub
                    End If

                    BtnReadStat_Click(Me, eventArgs)
                    aDataRead(4) = True
                End If
                Exit Sub
            End If
            If TCStat.SelectedIndex = 2 Then
                ' Historie
                If Not aDataRead(5) Then
                    BtnReadHistorie_Click(Me, eventArgs)
                    aDataRead(5) = True
                End If
                Exit Sub
            End If
            ' Tab 3 reuses the power module read button, so its busy-flag guard also applies here.
            If TCStat.SelectedIndex = 3 Then
                If Not aDataRead(6) Then
                    BtnReadPowerStat_Click(Me, eventArgs)
                    aDataRead(6) = True
                End If
                Exit Sub
            End If
        Else
            Exit Sub
        End If
    End Sub

#End Region
#Region "Set Default Parameter"
    Private Sub BtnSetDefaultParas_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles BtnSetDefaultParas.Click
        ' After the defaults are written, every change handler runs in dependency order. Setting a
        ' value in code raises SelectedIndexChanged only when the index actually changes, so these
        ' calls make sure the enabled states and forced values match the defaults even when they
        ' do not.
        set_default_Paras()
        P10_changed()
        P20_changed()
        P22_changed()
        P32_changed()
        check_p38()
        P35_changed()
        P40_changed()
        P51_changed()
        P53_changed()
        P54_changed()
        P69_changed()
        P70_changed()
        P71Dynamic()
    End Sub
#End Region
#Region "P38 check"
    Private Sub check_p38()
        Dim txt As String
        Dim BtrOk As Boolean = True
        ' With P15 and P35 both at 0, P38 = 0 is not allowed and becomes 1. BtrOk then skips the
        ' second rule for this call.
        If ParamCombo15.SelectedIndex = 0 And CbbxP35.SelectedIndex = 0 Then
            If CbbxP38.SelectedIndex = 0 Then 'Up/Down
                txt = "P15 = " + ParamCombo15.Text + Chr(13) + Chr(10)
                txt = txt + "P35 = " + CbbxP35.Text + Chr(13) + Chr(10)
                txt = txt + "Error: P38 = " + CbbxP38.Text + "!" + Chr(13) + Chr(10)
                txt = txt + "P38 will be modified to 1"
                MessageBox.Show(txt)
                CbbxP38.SelectedIndex = 1
                BtrOk = False
            End If
        End If
        If BtrOk Then
            ' With P40 = 0, any P38 above 1 is reduced to 1. For example, P40 = 0 and P38 = 3 give
            ' P38 = 1.
            If CbbxP40.SelectedIndex = 0 And CbbxP38.SelectedIndex > 1 Then
                txt = "P40 = " + CbbxP40.Text + Chr(13) + Chr(10)
                txt = txt + "Error: P38 = " + CbbxP38.Text + "!" + Chr(13) + Chr(10)
                txt = txt + "P38 will be modified to 1"
                MessageBox.Show(txt)
                CbbxP38.SelectedIndex = 1
            End If
        End If
    End Sub
    Private Sub CbbxP38_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CbbxP38.SelectedIndexChanged
        check_p38()
    End Sub

#End Region
#Region "P71 disable some other parameters"

    Private Sub P71Dynamic()
        ' P71 = 1 zeroes and disables P34, P37 and P62 and forces P10 to 1. Writing "0" into
        ' TxtBxP34 raises TextChanged, which on matching titles also locks P35.
        If ParamCombo71.SelectedIndex = 1 Then
            TxtBxP34.Text = "0"
            TxtBxP34.Enabled = False
            TxtBxP37.Text = "0"
            TxtBxP37.Enabled = False
            ParamTextBox62.Text = "0"
            ParamTextBox62.Enabled = False
            If ParamCombo10.SelectedIndex <> 1 Then 'Andern
                ParamCombo10.SelectedIndex = 1
            End If
        Else
            ' Only P34 and P37 are re-enabled; P62 stays disabled. On matching titles, P35 is
            ' enabled again only when P34 is not "0".
            TxtBxP34.Enabled = True
            If Me.Text.IndexOf("FCU500") > -1 Or Me.Text.IndexOf("FCU 500") > -1 Then
                ' FCU500 und keine Frequenzeingabe
                If TxtBxP34.Text <> "0" Then
                    CbbxP35.Enabled = True
                End If
            End If
            TxtBxP37.Enabled = True
        End If
    End Sub
    Private Sub P73_changed()
        ' P73 has no rule of its own; it is checked against P10, P12, P13, P15 and P35 like
        ' P69–P71.
        check_P10(ParamCombo73, "P73")
        check_P12(ParamCombo73, "P73")
        check_P13(ParamCombo73, "P73")
        check_P15(ParamCombo73, "P73")
        check_P35(ParamCombo73, "P73")

    End Sub
    Private Sub CbbxP73_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ParamCombo73.SelectedIndexChanged
        P73_changed()

    End Sub

#End Region
#Region "Check parameter"
    ''' <summary>
    ''' Same pattern as check_P35, governed by P10 index 0. The rejected index is 2, or 3 for P71
    ''' and P72.
    ''' </summary>
    Private Function check_P10(ByRef aCbbx As System.Windows.Forms.ComboBox, ByVal ParaName As String) As Boolean
        Dim WarmwasserIndex As Integer = 2
        If ParaName = "P71" Or ParaName = "P72" Then WarmwasserIndex = 3
        If ParamCombo10.SelectedIndex = 0 Then 'WMZ-Nr.
            If aCbbx.SelectedIndex = WarmwasserIndex Then
                If showMessageResult("P10 = " & ParamCombo10.SelectedItem.ToString, "Error:" & ParaName & " = " & aCbbx.SelectedItem.ToString & "!", ParaName & " will be modified to 0") Then
                    aCbbx.SelectedIndex = 0
                    Return True
                Else
                    Return False
                End If
            Else
                Return True
            End If
        Else
            Return True
        End If
    End Function
    Private Sub P10_changed()
        ' P71 = 1 does not allow P10 = 0, so P10 is moved to 1. This matches what P71Dynamic
        ' forces.
        If ParamCombo71.SelectedIndex = 1 Then
            ' P71 = 1
            If ParamCombo10.SelectedIndex = 0 Then 'WMZ-Nr eingegeben
                Dim txt As String
                txt = "P71 = " & ParamCombo71.Text & Chr(13) & Chr(10)
                txt = txt & "Error: P10 = " & ParamCombo10.Text & "!" & Chr(13) & Chr(10)
                txt = txt & "P10 will be modified to 1."
                MessageBox.Show(txt)
                ParamCombo10.SelectedIndex = 1
            End If
        End If
        ' Warmwasserbetrieb nicht bei Vor- oder Rücklaufeigabe
        check_P10(ParamCombo69, "P69")
        check_P10(ParamCombo70, "P70")
        check_P10(ParamCombo71, "P71")
        check_P10(ParamCombo72, "P72")
        check_P10(ParamCombo73, "P73")

    End Sub
    Private Sub CbBxP10_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ParamCombo10.SelectedIndexChanged
        P10_changed()
    End Sub
    ''' <summary>
    ''' Same pattern, governed by P12 index 0. The rejected index is 6, or 7 for P71 and P72.
    ''' </summary>
    Private Function check_P12(ByRef aCbbx As System.Windows.Forms.ComboBox, ByVal ParaName As String) As Boolean
        Dim WarmwasserIndex As Integer = 6
        If ParaName = "P71" Or ParaName = "P72" Then WarmwasserIndex = 7
        If ParamCombo12.SelectedIndex = 0 Then
            If aCbbx.SelectedIndex = WarmwasserIndex Then
                If showMessageResult("P12 = " & ParamCombo12.Text, "Error: " & ParaName & " = " & aCbbx.Text & "!", ParaName & " will be modified to 0.") Then
                    aCbbx.SelectedIndex = 0
                    Return True
                Else
                    Return False
                End If
            Else
                Return True
            End If
        Else
            Return True
        End If
    End Function
    Private Sub P12_changed()
        ' Komfort-Warmwasserbetrieb nur, wenn P12 = 0 (Menge) 
        check_P12(ParamCombo69, "P69")
        check_P12(ParamCombo70, "P70")
        check_P12(ParamCombo71, "P71")
        check_P12(ParamCombo72, "P72")
        check_P12(ParamCombo73, "P73")

    End Sub
    Private Sub CbbxP12_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ParamCombo12.SelectedIndexChanged
        P12_changed()
    End Sub
    ''' <summary>
    ''' Same pattern, governed by P13 index 0. The rejected index is 5, or 6 for P71 and P72.
    ''' </summary>
    Private Function check_P13(ByRef aCbbx As System.Windows.Forms.ComboBox, ByVal ParaName As String) As Boolean
        Dim WarmwasserIndex As Integer = 5
        If ParaName = "P71" Or ParaName = "P72" Then WarmwasserIndex = 6
        If ParamCombo13.SelectedIndex = 0 Then 'Durchfluss
            If aCbbx.SelectedIndex = WarmwasserIndex Then
                If showMessageResult("P13 = " & ParamCombo13.Text, "Error: " & ParaName & " = " & aCbbx.Text & "!", ParaName & " will be modified to 0.") Then
                    aCbbx.SelectedIndex = 0
                    Return True
                Else
                    Return False
                End If
            Else
                Return True
            End If
        Else
            Return True
        End If
    End Function


#End Region
End Class
