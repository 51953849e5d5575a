Partial Public Class frmDeviceFDU500
    Inherits System.Windows.Forms.Form
    Implements PrideToInterfaces.iSetLanguage

#Region "Parameter"
    ''' <summary>
    ''' Writes every parameter list whose dialog values differ from the device, after the PIN
    ''' dialog. The flags of the written lists stay set until changePara sees WritingReady.
    ''' </summary>
    Private Sub BtnParasWrite_Click(sender As Object, e As EventArgs) Handles BtnParasWrite.Click
        ' A new write is refused while any of the four parameter lists is still flagged in DataRW,
        ' so two transfers of the same lists never overlap.
        If DataRW(0) Or DataRW(RWInterfaceParas) Or DataRW(RWNfsParas) Or DataRW(RWFeatureParas) Then Exit Sub
        ' Both checks run before Paras_from_dlg, so dialog values that fail a limit or the
        ' A001/I004 rule never reach the lists' project data.
        If Not validateParaContent() Then
            MessageBox.Show(msg("msgValidate"))
            Exit Sub
        End If
        If Not check_paras() Then
            MessageBox.Show(msg("msgParaCont"))
            Exit Sub
        End If
        ' The dialog values are copied into the lists first, so that HasChanges below has the new
        ' values to judge against the device values.
        Paras_from_dlg()
        ' Firmware whose string contains this marker has no feature list. The same test skips the
        ' feature list in validateParaContent and the feature page in BtnHWConfig_Click.
        Dim bFeature As Boolean = Not myDevice.Identification.FWString.Contains("2000105114")
        ' If no list differs, nothing is written and no PIN is asked for.
        If Not (myDevice.HasChanges(myDevice.K5Paras) Or myDevice.HasChanges(myDevice.K5InterfaceParas) Or myDevice.HasChanges(myDevice.K5NfsParas) Or
                (bFeature AndAlso myDevice.HasChanges(myDevice.K5FeatureParas))) Then
            MessageBox.Show(msg("msgNoDataChanged"))
            Exit Sub
        End If
        Dim thePasswordDlg As New frmPasswordDlg
        thePasswordDlg.Version = myDevice.Identification.FWString
        thePasswordDlg.ShowDialog()
        ' Match 0 means the dialog was not accepted; then no flag is set and nothing starts.
        If thePasswordDlg.Match > 0 Then
            myDevice.DevicePin = CUShort(thePasswordDlg.Password)
            myDevice.isWrongPinShowed = False
            ' Parameter writes request level 10, below the &HFF that btnResetStat_Click sets for
            ' the manufacturer statistics.
            myDevice.Need_Accesslevel = 10
            ' Only the lists that really differ get their flag, so the flags record exactly which
            ' lists belong to this write.
            DataRW(0) = myDevice.HasChanges(myDevice.K5Paras)
            DataRW(RWInterfaceParas) = myDevice.HasChanges(myDevice.K5InterfaceParas)
            DataRW(RWNfsParas) = myDevice.HasChanges(myDevice.K5NfsParas)
            DataRW(RWFeatureParas) = bFeature AndAlso myDevice.HasChanges(myDevice.K5FeatureParas)
            ' The write is polled by TimerK5; the wait cursor marks the running transfer.
            If myDevice.StartWriteParas() Then
                TimerK5.Enabled = True
                Me.Cursor = Cursors.WaitCursor
            End If
        End If
        ' The dialog is disposed on both paths, accepted or not.
        thePasswordDlg.Dispose()
    End Sub

    ''' <summary>
    ''' All parameter lists are checked, each against the limits of its items.
    ''' </summary>
    Private Function validateParaContent() As Boolean
        ' Every list is validated even after one has failed; the result is False if any list
        ' fails.
        Dim result As Boolean = True
        If Not validate_Paras(myDevice.K5Paras) Then result = False
        If Not validate_Paras(myDevice.K5InterfaceParas) Then result = False
        If Not validate_Paras(myDevice.K5NfsParas) Then result = False
        If Not myDevice.Identification.FWString.Contains("2000105114") Then
            If Not validate_Paras(myDevice.K5FeatureParas) Then result = False
        End If
        Return result
    End Function

    ''' <summary>
    ''' The flame threshold A001 must lie in the range the flame monitoring I004 allows (see
    ''' I004_Changed): Ionisation 2 to 20, UVS and C7xxx 5 to 20, UVC 2 to 5 µA.
    ''' </summary>
    Private Function check_paras() As Boolean
        ' Non-numeric text fails here, before CInt would throw on it. IsNumeric accepts decimals,
        ' and CInt rounds them to the nearest even number, so "5.5" becomes 6.
        If Not IsNumeric(txtBxA001.Text) Then Return False
        Dim a001Value As Integer = CInt(txtBxA001.Text)
        ' Worked case: I004 index 2 (UVC) with A001 = 7 gives 7 <= 5 False, so the check fails.
        ' Index 0 with 7 lies within 2..20 and passes.
        Select Case getIndex(CbBxParaIOI004)
            Case 1, 3
                Return a001Value >= 5 And a001Value <= 20
            Case 2
                Return a001Value >= 2 And a001Value <= 5
            Case Else
                Return a001Value >= 2 And a001Value <= 20
        End Select
    End Function

    Private Sub checkInterfacePara()
        ' Re-running I004_Changed applies the limits that depend on the current flame monitoring
        ' choice.
        I004_Changed()
    End Sub

    Private Sub BtnValidateParas_Click(sender As Object, e As EventArgs) Handles BtnValidateParas.Click
        ' The list limits are reported before the A001/I004 rule, the same order the write button
        ' uses.
        If validateParaContent() = False Then
            MessageBox.Show(msg("msgValidate"))
        ElseIf check_paras() Then
            MessageBox.Show("Parameter OK!")
        Else
            MessageBox.Show(msg("msgParaCont"))
        End If
    End Sub

    ''' <summary>
    ''' The first entry of each list and the lowest flame threshold.
    ''' </summary>
    Private Sub set_default_Paras()
        CbBxA018.SelectedIndex = 0
        CbBxParaIOI004.SelectedIndex = 0
        txtBxA001.Text = "2"
        cbbxI058.SelectedIndex = 0
        cbbxA080.SelectedIndex = 0
        cbBxF007.SelectedIndex = 0
    End Sub

    Private Sub BtnSetDefaultParas_Click(sender As Object, e As EventArgs) Handles BtnSetDefaultParas.Click
        set_default_Paras()
    End Sub

    ''' <summary>
    ''' The three lines are joined with CR LF. Returns True only for Yes.
    ''' </summary>
    Private Function showMessageResult(Text1 As String, text2 As String, text3 As String, owner As IWin32Window) As Boolean
        ' The owner makes the box modal to that window. Any answer other than Yes, including
        ' closing the box, returns False.
        Return (MessageBox.Show(owner, Text1 & vbCrLf & text2 & vbCrLf & text3, "Wrong parameter settings", MessageBoxButtons.YesNo) = DialogResult.Yes)
    End Function

    ''' <summary>
    ''' The parameter read/write and file groups belong to the parameter pages; on the extras page
    ''' only role 8 sees them.
    ''' </summary>
    Private Sub TC_Parameter_SelectedIndexChanged(sender As Object, e As EventArgs) Handles TC_Parameter.SelectedIndexChanged
        ' With no tab selected, both groups stay hidden.
        Dim b As Boolean = False
        If IsNothing(TC_Parameter.SelectedTab) = False Then
            ' On any page other than the extras page the groups show for every role.
            b = TC_Parameter.SelectedTab IsNot TbPgExtras2 Or (myDevice.CurrentUserRole >= 8)
        End If
        GrpBxParasDev.Visible = b
        GrpBxParasFile.Visible = b
    End Sub

    Private Sub TbPgExtras2_Resize(sender As Object, e As EventArgs) Handles TbPgExtras2.Resize
        ' The width keeps equal margins left and right. For example, a page 600 wide with Left =
        ' 10 gives a width of 580. The guard keeps the width from becoming zero or negative.
        If TbPgExtras2.Width > 2 * GrpBxUpdateFirmware.Left Then GrpBxUpdateFirmware.Width = TbPgExtras2.Width - 2 * GrpBxUpdateFirmware.Left
    End Sub
#End Region

#Region "PIN, HW parameters"
    Private Sub BtnChangePIN_Click(sender As Object, e As EventArgs) Handles BtnChangePIN.Click
        ' Only one PIN write can run at a time. RWPIN stays set while it runs.
        If DataRW(RWPIN) = True Then Exit Sub
        Dim new_PIN As Integer
        Dim new_PIN_confirm As Integer

        If TxtBxNewPIN.Text = "" Then
            MessageBox.Show("New PIN is missing") : Exit Sub
        End If
        If TxtBxNewPIN2.Text = "" Then
            MessageBox.Show("2. PIN is missing") : Exit Sub
        End If
        ' Assigning the text to an Integer converts it implicitly. Text like "12a", or a number
        ' too large for an Integer, throws, and the catch reports it.
        Try
            new_PIN = TxtBxNewPIN.Text
            new_PIN_confirm = TxtBxNewPIN2.Text
        Catch ex As Exception
            MessageBox.Show("New PIN is invalid") : Exit Sub
        End Try
        ' The comparison is numeric, so "0042" and "42" count as the same PIN.
        If new_PIN <> new_PIN_confirm Then MessageBox.Show("New PIN <> 2. PIN") : Exit Sub

        Dim PasswordDlg As New frmPasswordDlg
        PasswordDlg.Version = myDevice.Identification.FWString
        PasswordDlg.ShowDialog()
        If PasswordDlg.Match > 0 Then
            ' The current PIN from the dialog logs in; the new one is then written.
            myDevice.DevicePin = CUShort(PasswordDlg.Password)
            myDevice.isWrongPinShowed = False
            myDevice.StartWritePIN(new_PIN)
            DataRW(RWPIN) = True
            TimerK5.Enabled = True
        End If
        PasswordDlg.Dispose()
    End Sub

    Private Sub BtnReadHWParas_Click(sender As Object, e As EventArgs) Handles BtnReadHWParas.Click
        ' The read is refused while a hardware parameter read is flagged.
        If DataRW(RWHWParas) Then Exit Sub
        If myDevice.StartReadHWParas Then
            DataRW(RWHWParas) = True
            TimerK5.Enabled = True
            ProgBarParas.Visible = True
            ProgBarParas.Value = 0
            ' The maximum is the item count minus one, so with 5 items the bar runs from 0 to 4,
            ' one step per item.
            ProgBarParas.Maximum = myDevice.K5HWParas.ViewItemInfonumber.Length - 1
        End If
    End Sub

    Private Sub HWParas_from_dlg()
        ' Each info number takes its value from one control. Non-numeric text leaves 3167
        ' unchanged. The two combo indexes are used as they are, so callers must make sure both
        ' have a selection (BtnHWConfig_Click does).
        For Each v As clsViewItemInfonumber In myDevice.K5HWParas.ViewItemInfonumber
            Select Case v.InfoNumber
                Case 3167
                    If IsNumeric(TxtBxHWPara1.Text) Then v.ProjectData = CUShort(TxtBxHWPara1.Text)
                Case 3826
                    v.ProjectData = CUShort(CbBxHWPara3.SelectedIndex)
                Case 3166
                    v.ProjectData = CUShort(CbBxHWPara8.SelectedIndex)
            End Select
        Next
        ' This marks the hardware list as set from the dialog rather than read from a device.
        myDevice.K5HWParas.ProjectdataLoaded = True
    End Sub

    ''' <summary>
    ''' A catalogue device takes the chosen hardware configuration as its project data; the
    ''' process, statistics and parameter pages come back and the parameters get their defaults
    ''' unless a project file set them.
    ''' </summary>
    Private Sub BtnHWConfig_Click(sender As Object, e As EventArgs) Handles BtnHWConfig.Click
        ' The first combo box in the group without a selection gets the focus and stops the
        ' configuration. This guarantees HWParas_from_dlg never gets index -1.
        For Each ctrl As Control In GrpBxHWParas.Controls
            If TypeOf ctrl Is ComboBox AndAlso CType(ctrl, ComboBox).SelectedIndex = -1 Then
                ctrl.Focus()
                Exit Sub
            End If
        Next
        ' The order is dialog, then project data, then conversion, then the config string; the
        ' string is built after the new values are in place.
        HWParas_from_dlg()
        myDevice.ConvertLoadedData(myDevice.K5HWParas)
        myDevice.Identification.HWConfigStr = myDevice.BuildHWConfigStr()

        ' The Contains checks stop repeated clicks from adding the process and statistics pages
        ' twice; the process page goes first.
        If Not TC.TabPages.Contains(ProcessValues) Then TC.TabPages.Insert(0, ProcessValues)
        If Not TC.TabPages.Contains(Statistics) Then TC.TabPages.Add(Statistics)
        ' The parameter pages are cleared and rebuilt on every click. This keeps their order fixed
        ' and re-applies the firmware and role conditions.
        TC_Parameter.TabPages.Clear()
        TC_Parameter.TabPages.Add(TbPgPara_Application)
        TC_Parameter.TabPages.Add(TbPgPara_interface)
        TC_Parameter.TabPages.Add(TbPgPara_Comm)
        If Not myDevice.Identification.FWString.Contains("2000105114") Then TC_Parameter.TabPages.Add(TbPgPara_Feature)
        TC_Parameter.TabPages.Add(TbPgExtras2)
        ' Only roles 7 and above get the device page.
        If myDevice.CurrentUserRole >= 7 Then TC_Parameter.TabPages.Add(TbPgDev)

        ShowHWParas()
        ProgBarParas.Visible = False
        ProgBarParas.Value = 0
        ' Defaults are applied only when no project file has already filled the main parameter
        ' list.
        If Not myDevice.K5Paras.ProjectdataLoaded Then set_default_Paras()
        enControl4CatalogDevice()
    End Sub
#End Region

#Region "Statistics, history"
    Private Sub ClearUserStat(ByVal sText As String)
        ' Only TextBoxes that sit directly in these five panels are filled. Nested controls keep
        ' their text.
        For Each pnl As Control In New Control() {PanelUserErrors1, pnlUserCounter, pnlUserMaxValue, pnlUserTimeCnt, pnlUserOutputCounter}
            For Each ctrl As Control In pnl.Controls
                If TypeOf ctrl Is TextBox Then ctrl.Text = sText
            Next
        Next
    End Sub
    Private Sub ClearStat()
        For Each pnl As Control In New Control() {PanelErrors1, pnlCounter, pnlMaxValue, pnlTimeCnt, pnlOutputCounter}
            For Each ctrl As Control In pnl.Controls
                If TypeOf ctrl Is TextBox Then ctrl.Text = ""
            Next
        Next
    End Sub
    ''' <summary>
    ''' History fields show "--" while reading.
    ''' </summary>
    Private Sub ClearHistory()
        ' Only direct TextBox children of the history group are touched.
        For Each ctrl As Control In GrpBxHistorie.Controls
            If TypeOf ctrl Is TextBox Then ctrl.Text = "--"
        Next
    End Sub

    ''' <summary>
    ''' All five user statistic transfers are one job; a click is ignored while any of them runs.
    ''' </summary>
    Private Sub BtnReadUserStat_Click(sender As Object, e As EventArgs) Handles BtnReadUserStat.Click
        ' The same busy test guards the user statistics reset, so a read and a reset never
        ' overlap.
        If isUserStatStreaming() Then Exit Sub
        ClearUserStat("")
        ' The read starts one transfer plus four streams, and each gets its own flag. The job
        ' counts as running while any of them is set.
        If myDevice.StartReadCompleteUserStat() Then
            DataRW(RWUserStat) = True
            DataRW(StreamCustomCounter) = True
            DataRW(StreamUserMaxValue) = True
            DataRW(StreamUserTimeCnt) = True
            DataRW(StreamUserOutputCounter) = True
            TimerK5.Enabled = True
        End If
    End Sub
    Private Sub BtnReadStat_Click(sender As Object, e As EventArgs) Handles BtnReadStat.Click
        If isStatStreaming() Then Exit Sub
        ClearStat()
        ' This is the same pattern for the manufacturer statistics, with their own five flags.
        If myDevice.StartReadCompleteRalravioStat() Then
            DataRW(RWStat) = True
            DataRW(StreamKromCounter) = True
            DataRW(StreamMaxValue) = True
            DataRW(StreamTimeCnt) = True
            DataRW(StreamOutputCounter) = True
            TimerK5.Enabled = True
        End If
    End Sub
    Private Sub BtnReadHistorie_Click(sender As Object, e As EventArgs) Handles BtnReadHistorie.Click
        ' History reads and resets share the single RWHist flag.
        If DataRW(RWHist) Then Exit Sub
        ClearHistory()
        If myDevice.StartReadHistory() Then
            DataRW(RWHist) = True
            TimerK5.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Resets log in with the PIN from the dialog; the device answers in the state the matching
    ''' change routine waits for.
    ''' </summary>
    Private Function AskPin() As Boolean
        ' Using disposes the dialog even when the early Return False leaves the block.
        Using thePasswordDlg As New frmPasswordDlg
            thePasswordDlg.Version = myDevice.Identification.FWString
            thePasswordDlg.ShowDialog()
            ' On a refused dialog, the PIN and access level of the device object stay unchanged.
            If thePasswordDlg.Match = 0 Then Return False
            myDevice.DevicePin = CUShort(thePasswordDlg.Password)
        End Using
        myDevice.isWrongPinShowed = False
        myDevice.Need_Accesslevel = 10
        Return True
    End Function
    Private Sub BtnResetUserStat_Click(sender As Object, e As EventArgs) Handles BtnResetUserStat.Click
        ' The busy test runs before the PIN dialog, so no PIN is asked for while a transfer runs.
        If isUserStatStreaming() Then Exit Sub
        If Not AskPin() Then Exit Sub
        myDevice.StartResetUserStat()
        ' A reset sets only RWUserStat, not the four stream flags a read sets.
        DataRW(RWUserStat) = True
        TimerK5.Enabled = True
    End Sub
    Private Sub btnResetStat_Click(sender As Object, e As EventArgs) Handles btnResetStat.Click
        If isStatStreaming() Then Exit Sub
        ' No cancels without changing anything. No PIN dialog is shown for this reset.
        If MessageBox.Show(btnResetStat.Text & "?", "", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then Exit Sub
        ' The statistics of the manufacturer need the highest access level.
        myDevice.Need_Accesslevel = &HFF
        myDevice.StartResetStat()
        DataRW(RWStat) = True
        TimerK5.Enabled = True
    End Sub
    Private Sub BtnResetHistorie_Click(sender As Object, e As EventArgs) Handles BtnResetHistorie.Click
        If DataRW(RWHist) Then Exit Sub
        If Not AskPin() Then Exit Sub
        myDevice.StartResetHistory()
        DataRW(RWHist) = True
        TimerK5.Enabled = True
    End Sub

    ''' <summary>
    ''' ndx 0..9 comes from BtnDiag1..BtnDiag10. Unchecking only hides the group.
    ''' </summary>
    Private Sub ShowDiag(ndx As UShort, checked As Boolean)
        GrpBxDiagHist.Visible = checked
        If checked = False Then Return
        ' All fields are cleared first, so an entry that is not valid shows blanks instead of the
        ' last entry shown.
        LstBxErrorInputs1.Items.Clear()
        LstBxErrorInputs2.Items.Clear()
        TxtBxDiagErrorcode1.Text = ""
        TxtBxDiagErrorcode2.Text = ""
        TxtBxDiagStep.Text = ""
        txtBxMainVolt.Text = ""
        txtBxTemperatur.Text = ""
        ' ndx indexes K9_Hist_Stream directly, so it must be a valid index into that array.
        With myDevice.K9_Hist_Stream(ndx)
            If .valid Then
                TxtBxDiagErrorcode1.Text = .ECode_s.ToString
                ' High and low byte of ECode_L: 786 (&H0312) shows as "M: 3 FC: 18".
                TxtBxDiagErrorcode2.Text = "M: " & (.ECode_L \ 256).ToString & " FC: " & (.ECode_L Mod 256).ToString
                TxtBxDiagStep.Text = .uEvent.ToString
                txtBxMainVolt.Text = .MainVoltage.ToString
                txtBxTemperatur.Text = .Temperatur.ToString
            End If
        End With
    End Sub
    Private Sub BtnDiag1_Click(sender As Object, e As EventArgs) Handles BtnDiag1.Click
        ' Each diagnosis button shows its own entry and moves the focus to the matching error
        ' field.
        ShowDiag(0, True)
        TxtBxError1.Select()
    End Sub
    Private Sub BtnDiag2_Click(sender As Object, e As EventArgs) Handles BtnDiag2.Click
        ShowDiag(1, True)
        TxtBxError2.Select()
    End Sub
    Private Sub BtnDiag3_Click(sender As Object, e As EventArgs) Handles BtnDiag3.Click
        ShowDiag(2, True)
        TxtBxError3.Select()
    End Sub
#End Region

#Region "Firmware, factory reset, test bench"
    Private Sub SelectFile(ByVal ndx As Integer, ByVal aTextBox As TextBox)
        ' Cancelling the dialog keeps the earlier path and text for that slot.
        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
            ' Slot 0 belongs to file A and slot 1 to file B; BtnUpdate_Click tests both.
            fpath(ndx) = OpenFileDialog1.FileName
            aTextBox.Text = OpenFileDialog1.FileName
        End If
    End Sub
    Private Sub BtnSelectFileA_Click(sender As Object, e As EventArgs) Handles BtnSelectFileA.Click
        SelectFile(0, TxtBxFileNameA)
    End Sub
    Private Sub BtnSelectFileB_Click(sender As Object, e As EventArgs) Handles BtnSelectFileB.Click
        SelectFile(1, TxtbxFileNameB)
    End Sub

    ''' <summary>
    ''' Brings the device into programming mode; TimerK5_Tick then sends the chosen images.
    ''' </summary>
    Private Sub BtnUpdate_Click(sender As Object, e As EventArgs) Handles BtnUpdate.Click
        ' An update starts if at least one of the two chosen files exists.
        If Not (IO.File.Exists(fpath(0)) Or IO.File.Exists(fpath(1))) Then Exit Sub
        ' executed is cleared before each start.
        executed = False
        If myDevice.StartUpdateFirmware() Then TimerK5.Enabled = True
    End Sub

    ''' <summary>
    ''' An image is newer when the firmware string it carries (found by the device's type prefix,
    ''' the first six characters) sorts after the device's firmware string.
    ''' </summary>
    Private Function isNewVersion(ByVal aImage() As Byte) As Boolean
        Dim fw As String = myDevice.Identification.FWString
        ' Without a firmware string of at least six characters, there is no prefix to search for,
        ' so the image is never treated as newer.
        If IsNothing(fw) OrElse fw.Length < 6 Then Return False
        ' ASCII decoding turns each byte above 127 into "?". This leaves the ASCII firmware text
        ' searchable.
        Dim text As String = System.Text.Encoding.ASCII.GetString(aImage)
        ' Only the first occurrence of the prefix is used.
        Dim pos As Integer = text.IndexOf(fw.Substring(0, 6), StringComparison.Ordinal)
        ' The image must hold a full firmware-length string at that position.
        If pos < 0 Or pos + fw.Length > text.Length Then Return False
        ' Worked case: device "ABCDEF12" and image text "ABCDEF13" compare greater, so the result
        ' is True. Equal strings give False.
        Return String.CompareOrdinal(text.Substring(pos, fw.Length), fw) > 0
    End Function

    Private Sub btnFactoryReset_Click(sender As Object, e As EventArgs) Handles btnFactoryReset.Click
        ' Only one factory reset can be flagged at a time, and each needs a Yes.
        If DataRW(WFReset) Then Exit Sub
        If MessageBox.Show(btnFactoryReset.Text & "?", "", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then Exit Sub
        If myDevice.StartFactoryReset() Then
            DataRW(WFReset) = True
            TimerK5.Enabled = True
        End If
    End Sub
    Private Sub btnFactoryUpgrade_Click(sender As Object, e As EventArgs) Handles btnFactoryUpgrade.Click
        ' The factory upgrade follows the same guard and confirmation pattern as the reset.
        If DataRW(WFupgrade) Then Exit Sub
        If MessageBox.Show(btnFactoryUpgrade.Text & "?", "", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then Exit Sub
        If myDevice.StartFactoryUpgrade() Then
            DataRW(WFupgrade) = True
            TimerK5.Enabled = True
        End If
    End Sub

    Private Sub btnReadDevParas_Click(sender As Object, e As EventArgs) Handles btnReadDevParas.Click
        If DataRW(RWTestBenchParas) Then Exit Sub
        If myDevice.StartReadTestBenchParas() Then
            ' Both test-bench buttons are disabled while the read runs, so no read and write can
            ' start on top of each other.
            btnReadDevParas.Enabled = False
            btnrWriteDevParas.Enabled = False
            DataRW(RWTestBenchParas) = True
            TimerK5.Enabled = True
        End If
    End Sub
    Private Sub btnrWriteDevParas_Click(sender As Object, e As EventArgs) Handles btnrWriteDevParas.Click
        If DataRW(RWTestBenchParas) Then Exit Sub
        ' The first field that is not numeric is coloured red and stops the write. Later fields
        ' are not checked.
        For Each t As TextBox In New TextBox() {TxtBxD001, TxtBxD002, TxtBxD003, TxtBxD004, TxtBxD005, TxtBxD006, TxtBxD007, TxtBxD008, TxtBxD009, TxtBxD010}
            If Not IsNumeric(t.Text) Then
                t.ForeColor = Color.Red
                MessageBox.Show(msg("msgValidate"))
                Exit Sub
            End If
        Next
        TestBenchParas_from_dlg()
        ' The PIN is asked for only after a change is found, so an unchanged list never needs a
        ' PIN.
        If Not myDevice.HasChanges(myDevice.K5TestBenchParas) Then
            MessageBox.Show(msg("msgNoDataChanged"))
            Exit Sub
        End If
        If Not AskPin() Then Exit Sub
        If myDevice.StartWriteTestBenchParas() Then
            btnReadDevParas.Enabled = False
            btnrWriteDevParas.Enabled = False
            DataRW(RWTestBenchParas) = True
            TimerK5.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Testbench and K3 switch the device's test-bench mode and its K3 output; Disable_enable_buttons
    ''' shows what the device answered. K3 goes off again after TimerK3's 5 s.
    ''' </summary>
    Private Sub btnTB_Click(sender As Object, e As EventArgs) Handles btnTB.Click
        ' The switch toggles the state the device last reported, not a state kept by the form.
        If myDevice.StartTestbenchSwitch(clsDeviceFDU500.K8_Testbench, Not myDevice.TestbenchOn) Then TimerK5.Enabled = True
    End Sub
    Private Sub btnK3_Click(sender As Object, e As EventArgs) Handles btnK3.Click
        ' TimerK3 runs only when K3 is being switched on; switching it off by hand also stops the
        ' timer.
        k3selected = Not myDevice.K3On
        TimerK3.Enabled = k3selected
        If myDevice.StartTestbenchSwitch(clsDeviceFDU500.K8_K3, k3selected) Then TimerK5.Enabled = True
    End Sub
    Private Sub TimerK3_Tick(sender As Object, e As EventArgs) Handles TimerK3.Tick
        ' The timer disables itself first, so it fires once per switch-on. The result of the
        ' switch-off request is not checked.
        TimerK3.Enabled = False
        k3selected = False
        myDevice.StartTestbenchSwitch(clsDeviceFDU500.K8_K3, k3selected)
    End Sub
#End Region

End Class
