' Polls and drives the device form's background transfers, and moves parameter values between the
' dialog controls and the device containers. changeUserStat and changeStat are meant to be called
' repeatedly. Each checks the DataRW slots that mark pending transfers, asks myDevice whether that
' container is ready, clears the slot when it is, and refreshes the matching display. The
' isUserStatStreaming, isStatStreaming and isParaUpdate helpers read the same slots. Parameters
' flow from setControl to validate_Paras to Paras_from_dlg. getIndex and setIndex translate
' between combo box positions and device data values, and must be kept as exact inverses of each
' other.
Imports System
Imports System.IO.Ports

Imports PrideToInterfaces
Imports PrideToInterfaces.Funktions
Imports PrideToInterfaces.Types
Imports PrideToInterfaces.classAuswertung
Imports PrideToInterfaces.clsIdentification
Imports FDU500.modFCU500

Partial Public Class frmDeviceFDU500
    Inherits System.Windows.Forms.Form
    Implements PrideToInterfaces.iSetLanguage

    ''' <summary>
    ''' Handles the user-statistic slots 2, 9, 10, 11 and 12. A slot stays True until TransferReady
    ''' reports its container finished. While it stays True, every call polls the container again
    ''' and redraws its display.
    ''' </summary>
    Private Sub changeUserStat()
        Dim finished As Boolean
        If DataRW(2) = True Then
            ' The main user statistic is only polled while no write or delete is running (state
            ' None). In any other state, finished keeps its default False unless the error rule
            ' below sets it.
            If myDevice.StateUserStatRW = clsDeviceFDU500.eStatePara.None Then finished = myDevice.TransferReady(myDevice.K5UserStat, False)
            If myDevice.StateStatCompleteUserStat = clsDeviceFDU500.eStateStat.ReadingErrors Then
                ' If reading ended in errors, and there is no running stream and the container
                ' holds no entries, the read is treated as finished so the slot does not stay set
                ' for good.
                If Not myDevice.CustomStat_stream And myDevice.K5UserStat.getanz = 0 Then finished = True
            End If
            DataRW(2) = Not finished
            ShowUserStatError()
            If finished Then SetStatContent()
            ' While a write is in progress the slot is forced back on, whatever finished says, so
            ' polling continues with the wait cursor until the device reports WritingReady or
            ' Abort.
            If myDevice.StateUserStatRW = clsDeviceFDU500.eStatePara.Writing Then
                DataRW(2) = True
                Me.Cursor = Cursors.WaitCursor
            End If
            If myDevice.StateUserStatRW = clsDeviceFDU500.eStatePara.WritingReady Then
                ' The state is reset to None before anything else, so the next call does not clear
                ' the display or show the message a second time.
                myDevice.StateUserStatRW = clsDeviceFDU500.eStatePara.None
                Me.Cursor = Cursors.Default
                DataRW(2) = False
                ClearUserStat("0")
                SetStatContent()
                MessageBox.Show(msg("msgDelUserStat"))
            End If
            If myDevice.StateUserStatRW = clsDeviceFDU500.eStatePara.Abort Then
                myDevice.StateUserStatRW = clsDeviceFDU500.eStatePara.None
                DataRW(2) = False
                MessageBox.Show(myDevice.MessageStateUserStaRW)
            End If
        End If
        ' The counter, output-counter and time-count blocks share one pattern. They redraw on
        ' every poll, and on completion they re-enable TCStat and stop TimerK5.
        If DataRW(9) = True Then
            finished = myDevice.TransferReady(myDevice.K5UserCounter, False)
            DataRW(9) = Not finished
            ShowUserCounter()
            If finished = True Then
                TCStat.Enabled = True
                TimerK5.Enabled = False
            End If
        End If
        If DataRW(10) = True Then
            finished = myDevice.TransferReady(myDevice.K5UserMaxValue, False)
            DataRW(10) = Not finished
            If finished Then
                ' Finishing the max values starts the time-count read. Because the slot-11 block
                ' runs later in this same call, the time count is first polled in the same pass.
                DataRW(11) = True
                TCStat.Enabled = True
                TimerK5.Enabled = False
                showUserMaxValue()
                changeLabel(pnlUserMaxValue, myDevice.TempAnz.Unit)
            End If
        End If
        If DataRW(12) = True Then
            finished = myDevice.TransferReady(myDevice.K5UserOutputCounter, False)
            DataRW(12) = Not finished
            showUserOutputCounter()
            If finished = True Then
                TCStat.Enabled = True
                TimerK5.Enabled = False
            End If
        End If
        If DataRW(11) = True Then
            finished = myDevice.TransferReady(myDevice.K5UserTimeCnt, False)
            DataRW(11) = Not finished
            ShowUserTimeCnt()
            If finished = True Then
                TCStat.Enabled = True
                TimerK5.Enabled = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Mirrors changeUserStat for the general statistics in slots 3, 8, 15, 13 and 14. It does not
    ''' handle the cursor, and it enables TCStat as soon as the main statistic finishes. After a
    ''' completed delete it clears without a message. Finished max values do not chain to the time
    ''' count here.
    ''' </summary>
    Private Sub changeStat()
        Dim finished As Boolean
        If DataRW(3) = True Then
            If myDevice.StateStatRW = clsDeviceFDU500.eStatePara.None Then finished = myDevice.TransferReady(myDevice.K5Stat, False)
            If myDevice.StateStatCompleteRalravioStat = clsDeviceFDU500.eStateStat.ReadingErrors Then
                If Not myDevice.Stat_stream And myDevice.K5Stat.getanz = 0 Then finished = True
            End If
            DataRW(3) = Not finished
            ShowStatError()
            If finished Then
                TCStat.Enabled = True
                SetStatContent()
            End If
            ' As in changeUserStat, a running write keeps slot 3 set so polling continues until
            ' WritingReady or Abort is reported.
            If myDevice.StateStatRW = clsDeviceFDU500.eStatePara.Writing Then DataRW(3) = True
            If myDevice.StateStatRW = clsDeviceFDU500.eStatePara.WritingReady Then
                myDevice.StateStatRW = clsDeviceFDU500.eStatePara.None
                DataRW(3) = False
                ' The state goes back to None first, then the display is cleared and rebuilt once.
                ClearStat()
                SetStatContent()
            End If
            If myDevice.StateStatRW = clsDeviceFDU500.eStatePara.Abort Then
                myDevice.StateStatRW = clsDeviceFDU500.eStatePara.None
                DataRW(3) = False
                MessageBox.Show(myDevice.MessageStateStatRW)
            End If
        End If
        If DataRW(8) = True Then
            finished = myDevice.TransferReady(myDevice.K5StatCounter, False)
            DataRW(8) = Not finished
            ShowStatCounter()
            If finished = True Then
                TCStat.Enabled = True
                TimerK5.Enabled = False
            End If
        End If
        If DataRW(15) = True Then
            finished = myDevice.TransferReady(myDevice.K5OutputCounter, False)
            DataRW(15) = Not finished
            showOutputCounter()
            If finished Then
                TCStat.Enabled = True
                TimerK5.Enabled = False
            End If
        End If
        If DataRW(13) = True Then
            finished = myDevice.TransferReady(myDevice.K5MaxValue, False)
            DataRW(13) = Not finished
            If finished = True Then
                TCStat.Enabled = True
                TimerK5.Enabled = False
                ShowMaxValue()
                changeLabel(pnlMaxValue, myDevice.TempAnz.Unit)
            End If
        End If

        If DataRW(14) = True Then
            finished = myDevice.TransferReady(myDevice.K5TimeCnt, False)
            DataRW(14) = Not finished
            ShowTimeCnt()
            If finished = True Then
                TCStat.Enabled = True
                TimerK5.Enabled = False
            End If
        End If

    End Sub

    Private Function isUserStatStreaming() As Boolean
        ' True while any slot polled by changeUserStat is still set.
        Return DataRW(10) Or DataRW(11) Or DataRW(9) Or DataRW(2) Or DataRW(12)
    End Function


    Private Function isStatStreaming() As Boolean
        ' True while any slot polled by changeStat is still set.
        Return DataRW(13) Or DataRW(14) Or DataRW(8) Or DataRW(3) Or DataRW(15)
    End Function

    Private Function isParaUpdate() As Boolean
        ' Covers the four read slots that BtnParasRead_Click sets (0, 17, RWFeatureParas,
        ' RWNfsParas), plus slots 16, 7 and 6.
        Return DataRW(0) Or DataRW(17) Or DataRW(18) Or DataRW(RWFeatureParas) Or DataRW(RWNfsParas) Or DataRW(16) Or DataRW(7) Or DataRW(6)
    End Function

    Private Sub setProgbar(ByRef prgBar As ProgressBar, ByVal stepValue As Integer)
        ' Each call adds stepValue until Value reaches Maximum. The next call then hides the bar,
        ' resets it and restores the cursor. For example, with Maximum 10 and step 1, ten calls
        ' raise Value to 10 and the eleventh hides the bar.
        If prgBar.Value < prgBar.Maximum Then
            prgBar.Value += stepValue
        Else
            prgBar.Visible = False
            prgBar.Value = 0
            Me.Cursor = Cursors.Default
        End If
    End Sub
    ''' <summary> Check Readyflag and send Dialog after Data changed in Stat or Paras
    ''' </summary>
    ''' <param name="showpopup">= 1: Datamessage; = 2: instationMessage</param>
    ''' <remarks>cs must reset to false after receive Startcommand </remarks>
    Private Sub sendParaWriteFinDialog(ByVal showpopup As Short)
        ' cs makes the dialog appear only once. It stays True until it is set back to False.
        If cs = False Then
            cs = True
            ' And binds tighter than Or, so this reads as showpopup = 1 Or ((showpopup = 1 Or 2)
            ' And role >= 7). A value of 1 always gets the data-transmit message. A value of 2
            ' gets it only for role 7 or higher, otherwise the device-reset message.
            If showpopup = 1 Or (showpopup = 1 Or showpopup = 2) And myDevice.CurrentUserRole >= 7 Then
                Me.Cursor = Cursors.Default
                MessageBox.Show(msg("msgDataTransmit"))
            ElseIf showpopup = 2 Then
                MessageBox.Show(Me, msg("msgDeviceReset"), "Info")
            End If

        End If
    End Sub

    ''' <summary> Moves the exit and login buttons below the dialog and shows the rotary picture
    ''' </summary>
    Private Sub changePWD(ByRef frmdlg As FDU500.frmPasswordDlg)
        ' Both buttons are placed from the height before it grows, 15 pixels below the old bottom.
        ' The picture is then centred horizontally at a fifth of the new height. Example: a
        ' 300x200 dialog with a 100x80 picture puts Exit at (15,215) and Login at (165,215), grows
        ' to 280, and places the picture at (100,56).
        Dim deltaX As Integer = 15
        frmdlg.cmdExit.Location = New Point(deltaX, frmdlg.Height + deltaX)
        frmdlg.cmdLogin.Location = New Point(CInt(deltaX + frmdlg.Width / 2), frmdlg.Height + deltaX)
        frmdlg.Height += frmdlg.pcBxrotary.Height
        frmdlg.pcBxrotary.Location = New Point(CInt(frmdlg.Width / 2 - frmdlg.pcBxrotary.Width / 2), CInt(frmdlg.Height / 5))
        frmdlg.pcBxrotary.Visible = True

    End Sub

    ''' <summary> Clear Textbox
    ''' </summary>
    Private Sub ClearKdName()
        Me.TxtBxKundenName.Text = ""
    End Sub

    ''' <summary>ReadKdname from Device
    ''' </summary>
    Private Sub BtnReadKdName_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnReadKdName.Click
        ' Slot 1 marks a running customer-name transfer, so a second click is ignored until
        ' polling clears it. The slot and TimerK5 are only set when the device accepts the read
        ' start.
        If DataRW(1) Then Return
        Me.TxtBxKundenName.Text = ""
        If myDevice.StartReadKdName Then
            DataRW(1) = True
            TimerK5.Enabled = True
        End If
    End Sub

    ''' <summary>Write Company Data to Device
    ''' </summary>
    Private Sub BtnWriteKdName_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnWriteKdName.Click
        If DataRW(1) Then Return
        ' The write is skipped when the text equals the name the device already holds, so no
        ' password is asked for.
        If Me.TxtBxKundenName.Text = myDevice.GetKdName() Then
            MessageBox.Show(msg("msgNoDataChanged"))
            Return
        End If

        Dim myform As New FDU500.frmPasswordDlg()
        myform.Version = myDevice.Identification.FWString
        myform.ShowDialog()
        If myform.Match > 0 Then
            ' The password must convert to a UShort (0 to 65535) before the PIN is stored and the
            ' write is started.
            myDevice.DevicePin = CUShort(myform.Password)
            myDevice.isWrongPinShowed = False
            DataRW(1) = True
            myDevice.StartWriteKdName(Me.TxtBxKundenName.Text)
            TimerK5.Enabled = True
        End If
        ' The dialog is disposed on both paths, whether or not the password matched.
        myform.Dispose()
    End Sub
    ''' <summary> clear all feature of TabPage
    ''' </summary>
    Private Sub ClearTabPage(ByRef aTabPage As TabPage)
        ' Late binding on Object is used to set SelectedIndex and Enabled. Only controls placed
        ' directly on the page, or one GroupBox level below it, are reset. Inside a group box,
        ' only labels that are visible are re-enabled. Any exception ends the walk silently and
        ' leaves the remaining controls unchanged.
        Try
            For Each ctrl As Object In aTabPage.Controls
                If TypeOf ctrl Is ComboBox Then
                    ctrl.SelectedIndex = -1
                    ctrl.enabled = True
                End If
                If TypeOf ctrl Is TextBox Then
                    ctrl.Text = ""
                    ctrl.enabled = True
                    Dim txtBx As TextBox = CType(ctrl, TextBox)
                    txtBx.ForeColor = Color.Black
                End If
                If TypeOf ctrl Is Label Then
                    ctrl.enabled = True
                End If
                If TypeOf ctrl Is GroupBox Then
                    For Each ctrl2 As Object In CType(ctrl, GroupBox).Controls
                        If TypeOf ctrl2 Is ComboBox Then
                            Dim cb As ComboBox = CType(ctrl2, ComboBox)
                            ctrl2.SelectedIndex = -1
                            ctrl2.enabled = True
                        End If
                        If TypeOf ctrl2 Is TextBox Then
                            Dim txtBx As TextBox = CType(ctrl2, TextBox)
                            txtBx.ForeColor = Color.Black
                            ctrl2.Text = ""
                            ctrl2.enabled = True
                        End If
                        If TypeOf ctrl2 Is Label Then
                            Dim lbl As Label = CType(ctrl2, Label)
                            If lbl.Visible Then
                                ctrl2.enabled = True
                            End If
                        End If
                    Next
                End If
            Next
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary> Clear all feature on all Tabpages of Parameter
    ''' </summary>
    Private Sub ClearParameter()
        ClearTabPage(Me.TbPgPara_interface)
        ClearTabPage(Me.TbPgPara_Comm)
        ClearTabPage(Me.TbPgPara_Application)
        ' The feature page is left untouched when the firmware string contains this identifier.
        ' BtnParasRead_Click and Paras_from_dlg skip the feature parameters on the same test.
        If Not myDevice.Identification.FWString.Contains("2000105114") Then
            ClearTabPage(Me.TbPgPara_Feature)
        End If

    End Sub

    ''' <summary> call readAparamters
    ''' </summary>
    Private Sub BtnParasRead_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnParasRead.Click

        inf.Clear()

        ' Maximum is rebuilt from zero, and each read that starts adds its item count minus one.
        ' Example: interface 3 items, NFS 2 and main 5, with features skipped, gives 2 + 1 + 4 =
        ' 7. If no read starts, Maximum stays 0 and neither the timer nor the bar is turned on.
        ProgBarParas.Maximum = 0
        ProgBarParas.Value = 0
        Progress = 0
        If Not DataRW(17) Then
            ' A read is only started when its slot is clear, so a read already running is not
            ' restarted or counted twice.
            If myDevice.StartReadInterfaceParas And Not DataRW(17) Then
                DataRW(17) = True
                ProgBarParas.Maximum += myDevice.K5InterfaceParas.ViewItemInfonumber.Length - 1
            End If
        End If
        If Not myDevice.Identification.FWString.Contains("2000105114") Then
            If Not DataRW(RWFeatureParas) Then
                If myDevice.StartReadFeatureParas And Not DataRW(RWFeatureParas) Then
                    DataRW(RWFeatureParas) = True
                    ProgBarParas.Maximum += myDevice.K5FeatureParas.ViewItemInfonumber.Length - 1
                End If
            End If
        End If

        If Not DataRW(RWNfsParas) Then
            If myDevice.StartReadNFSParas And Not DataRW(RWNfsParas) Then
                DataRW(RWNfsParas) = True
                ProgBarParas.Maximum += myDevice.K5NfsParas.ViewItemInfonumber.Length - 1
            End If
        End If

        If Not DataRW(0) Then
            If myDevice.StartReadParas And Not DataRW(0) Then
                DataRW(0) = True
                ProgBarParas.Maximum += myDevice.K5Paras.ViewItemInfonumber.Length - 1
            End If
        End If


        If ProgBarParas.Maximum <> 0 Then
            TimerK5.Enabled = True
            ProgBarParas.Visible = True
        End If

    End Sub
    ''' <summary>
    ''' Binds each info number in the container, by its position i, to a form control and its
    ''' control type. validate_Paras later fetches them through getControl and getControlType. An
    ''' info number without a case here gets a message box and stays unbound, which validate_Paras
    ''' then counts as invalid. Any exception ends the loop silently.
    ''' </summary>
    Private Sub setControl(ByRef K5Paras As clsDeviceFDU500.clsListInfonumbers)
        Try
            Dim i As Integer, index As UInt16
            For i = 0 To K5Paras.ViewItemInfonumber.Length - 1

                index = K5Paras.ViewItemInfonumber(i).InfoNumber
                'Add the Case Statements for the Items with Combobox Type and Textbox Type(Simple only)
                Select Case index
                    Case 3110
                        K5Paras.setControl(i, txtBxA001, clsDeviceFDU500.clsListInfonumbers.ctrltyp.textbox)
                    Case 5143
                        K5Paras.setControl(i, CbBxA018, clsDeviceFDU500.clsListInfonumbers.ctrltyp.combobox)
                    Case 4250
                        K5Paras.setControl(i, cbbxA080, clsDeviceFDU500.clsListInfonumbers.ctrltyp.combobox)
                    Case 5144
                        K5Paras.setControl(i, cbbxI058, clsDeviceFDU500.clsListInfonumbers.ctrltyp.combobox)
                    Case 4246
                        K5Paras.setControl(i, CbBxParaIOI004, clsDeviceFDU500.clsListInfonumbers.ctrltyp.combobox)
                    Case 3870
                        K5Paras.setControl(i, TxtBxD001, clsDeviceFDU500.clsListInfonumbers.ctrltyp.textbox)
                    Case 3871
                        K5Paras.setControl(i, TxtBxD002, clsDeviceFDU500.clsListInfonumbers.ctrltyp.textbox)
                    Case 3872
                        K5Paras.setControl(i, TxtBxD003, clsDeviceFDU500.clsListInfonumbers.ctrltyp.textbox)
                    Case 3873
                        K5Paras.setControl(i, TxtBxD004, clsDeviceFDU500.clsListInfonumbers.ctrltyp.textbox)
                    Case 3874
                        K5Paras.setControl(i, TxtBxD005, clsDeviceFDU500.clsListInfonumbers.ctrltyp.textbox)
                    Case 3928
                        K5Paras.setControl(i, TxtBxD006, clsDeviceFDU500.clsListInfonumbers.ctrltyp.textbox)
                    Case 3168
                        K5Paras.setControl(i, TxtBxD007, clsDeviceFDU500.clsListInfonumbers.ctrltyp.textbox)
                    Case 3169
                        K5Paras.setControl(i, TxtBxD008, clsDeviceFDU500.clsListInfonumbers.ctrltyp.textbox)
                    Case 4672
                        K5Paras.setControl(i, TxtBxD009, clsDeviceFDU500.clsListInfonumbers.ctrltyp.textbox)
                    Case 3885
                        K5Paras.setControl(i, TxtBxD010, clsDeviceFDU500.clsListInfonumbers.ctrltyp.textbox)
                    Case 5202
                        K5Paras.setControl(i, cbBxF007, clsDeviceFDU500.clsListInfonumbers.ctrltyp.combobox)
                    Case 3825
                        K5Paras.setControl(i, cbbxA075, clsDeviceFDU500.clsListInfonumbers.ctrltyp.combobox)
                    Case Else
                        MessageBox.Show("Unbehandelte Infonummer(setControl): " & index.ToString)
                End Select
            Next
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Copies control values into each container's write data, keyed by info number. Combo boxes go
    ''' through getIndex so the device receives its own data values, except cbbxA080, whose raw
    ''' SelectedIndex is written. Any info number not listed for a container produces an error
    ''' message and is left unconverted.
    ''' </summary>
    Private Sub Paras_from_dlg()
        'just copy to container parameter
        Dim err As Integer
        For Each cvii As clsViewItemInfonumber In myDevice.K5InterfaceParas.ViewItemInfonumber
            err = cvii.InfoNumber
            Select Case err
                Case 4246
                    myDevice.K5InterfaceParas.ConvertToWritedata(cvii.InfoNumber, getIndex(CbBxParaIOI004))   ''sm13_1_2
                Case 5144
                    myDevice.K5InterfaceParas.ConvertToWritedata(cvii.InfoNumber, getIndex(cbbxI058))   ''sm13_1_2
                Case Else
                    MessageBox.Show("Error (Paras_from_dlg,K5InterfaceParas) Infonummer: " & err.ToString)
            End Select
        Next
        ' The feature container is skipped for this firmware identifier, matching ClearParameter
        ' and BtnParasRead_Click.
        If Not myDevice.Identification.FWString.Contains("2000105114") Then
            For Each cvii As clsViewItemInfonumber In myDevice.K5FeatureParas.ViewItemInfonumber
                err = cvii.InfoNumber
                Select Case err
                    Case 5202
                        myDevice.K5FeatureParas.ConvertToWritedata(cvii.InfoNumber, getIndex(cbBxF007))   ''sm13_1_2
                    Case Else
                        MessageBox.Show("Error (Paras_from_dlg,K5FeatureParas) Infonummer: " & err.ToString)
                End Select
            Next
        End If
        For Each cvii As clsViewItemInfonumber In myDevice.K5Paras.ViewItemInfonumber
            err = cvii.InfoNumber
            Select Case err
                Case 3110
                    ' CDbl needs numeric text here. An empty box, or the "??" that validation
                    ' writes into one, cannot be converted.
                    myDevice.K5Paras.ConvertToWritedata(cvii.InfoNumber, CDbl(txtBxA001.Text))   ''sm13_1_2
                Case 5143
                    myDevice.K5Paras.ConvertToWritedata(cvii.InfoNumber, getIndex(CbBxA018))   ''sm13_1_2
                Case Else
                    MessageBox.Show("Error (Paras_from_dlg,K5Paras) Infonummer: " & err.ToString)
            End Select
        Next
        For Each cvii As clsViewItemInfonumber In myDevice.K5NfsParas.ViewItemInfonumber
            err = cvii.InfoNumber
            Select Case err
                Case 4250
                    myDevice.K5NfsParas.ConvertToWritedata(cvii.InfoNumber, cbbxA080.SelectedIndex)
                Case Else
                    MessageBox.Show("Error (Paras_from_dlg,K5NFSParas) Infonummer: " & err.ToString)
            End Select
        Next

    End Sub
    ''' <summary>
    ''' Each test-bench info number maps to one of the text boxes TxtBxD001 to TxtBxD010, the same
    ''' pairs bound in setControl. Every box must hold numeric text for CDbl.
    ''' </summary>
    Private Sub TestBenchParas_from_dlg()
        'just copy to container parameter
        For Each cvii As clsViewItemInfonumber In myDevice.K5TestBenchParas.ViewItemInfonumber
            Select Case cvii.infonumber
                Case 3870
                    myDevice.K5TestBenchParas.ConvertToWritedata(cvii.infonumber, CDbl(TxtBxD001.Text))
                    Exit Select
                Case 3871
                    myDevice.K5TestBenchParas.ConvertToWritedata(cvii.infonumber, CDbl(TxtBxD002.Text))
                    Exit Select
                Case 3872
                    myDevice.K5TestBenchParas.ConvertToWritedata(cvii.infonumber, CDbl(TxtBxD003.Text))
                    Exit Select
                Case 3873
                    myDevice.K5TestBenchParas.ConvertToWritedata(cvii.infonumber, CDbl(TxtBxD004.Text))
                    Exit Select
                Case 3874
                    myDevice.K5TestBenchParas.ConvertToWritedata(cvii.infonumber, CDbl(TxtBxD005.Text))
                    Exit Select
                Case 3928
                    myDevice.K5TestBenchParas.ConvertToWritedata(cvii.infonumber, CDbl(TxtBxD006.Text))
                    Exit Select
                Case 3168
                    myDevice.K5TestBenchParas.ConvertToWritedata(cvii.infonumber, CDbl(TxtBxD007.Text))
                    Exit Select
                Case 3169
                    myDevice.K5TestBenchParas.ConvertToWritedata(cvii.infonumber, CDbl(TxtBxD008.Text))
                    Exit Select
                Case 4672
                    myDevice.K5TestBenchParas.ConvertToWritedata(cvii.infonumber, CDbl(TxtBxD009.Text))
                    Exit Select
                Case 3885
                    myDevice.K5TestBenchParas.ConvertToWritedata(cvii.infonumber, CDbl(TxtBxD010.Text))
                    Exit Select
                Case Else
                    MessageBox.Show("Error (Paras_from_dlg,K5Testbench) Infonummer: " & cvii.infonumber.ToString)
                    Exit Select
            End Select
        Next
    End Sub
    ''' <summary> validate user input at user interface
    ''' </summary>
    Private Function ValidateTxtBx(ByVal iNr As UInt16, ByRef aTextBox As TextBox, ByVal ndx As Integer) As Boolean
        Dim valid As Boolean = False
        ' The colour is reset first, so a box marked red by an earlier failure turns black again
        ' once its input passes.
        aTextBox.ForeColor = Color.Black
        ' "??" is the placeholder written for empty input, so it counts as empty. Re-validating a
        ' marked box fails until the user replaces it.
        valid = aTextBox.Text <> "" And aTextBox.Text <> "??"
        If valid Then
            ' This passes the info number iNr to ValidateUserData, while validate_Paras passes the
            ' item position i.
            valid = myDevice.K5Paras.ValidateUserData(iNr, myDevice.Identification.changeComDotLang(aTextBox.Text, 1))
        End If
        If valid = False Then
            If aTextBox.Text = "" Then
                aTextBox.Text = "??"
            End If
            aTextBox.ForeColor = Color.Red
            If aTextBox.CanFocus Then aTextBox.Focus()

        End If
        Return valid
    End Function

    ''' <summary>
    ''' Walks the container by position and fetches the control that setControl bound to each item.
    ''' It does not stop at the first failure, so every bad text box is marked red and focus ends on
    ''' the last one that can take it. A combo box is checked on its raw SelectedIndex, not the
    ''' getIndex value. An item with neither control type makes the whole result False.
    ''' </summary>
    Private Function validate_Paras(ByRef K5ParaContainer As clsDeviceFDU500.clsListInfonumbers) As Boolean
        Dim i As Integer, j As Integer = 0
        Dim valid As Boolean = True
        Dim valid_all As Boolean = True
        Dim cbBx As ComboBox = Nothing
        Dim teBx As TextBox = Nothing
        Dim ctrlTyp As UInt16
        For i = 0 To K5ParaContainer.ViewItemInfonumber.Length - 1
            ctrlTyp = K5ParaContainer.getControlType(i)
            If ctrlTyp = clsDeviceFDU500.clsListInfonumbers.ctrltyp.combobox Then   'Combobox
                cbBx = CType(K5ParaContainer.getControl(i), Windows.Forms.ComboBox)
                valid = cbBx.SelectedIndex >= 0
                If valid Then
                    valid = K5ParaContainer.ValidateUserData(i, cbBx.SelectedIndex)
                Else
                    ' An empty combo selection is only reported, with its info number, to users of
                    ' role 8 or higher. For everyone else it just fails silently.
                    If myDevice.CurrentUserRole >= 8 Then MessageBox.Show("Validate Parameter: Infonumber " & CStr(K5ParaContainer.ViewItemInfonumber(i).InfoNumber))
                End If
            ElseIf ctrlTyp = clsDeviceFDU500.clsListInfonumbers.ctrltyp.textbox Then 'Textbox
                teBx = CType(K5ParaContainer.getControl(i), Windows.Forms.TextBox)
                teBx.ForeColor = Color.Black
                valid = teBx.Text <> "" And teBx.Text <> "??"
                If valid Then
                    valid = K5ParaContainer.ValidateUserData(i, myDevice.Identification.changeComDotLang(teBx.Text, 1))
                Else
                    If teBx.Text = "" Then
                        teBx.Text = "??"
                    End If
                    teBx.ForeColor = Color.Red
                    If teBx.CanFocus Then teBx.Focus()
                End If

            Else
                valid_all = False
            End If
            If Not valid Then valid_all = False
        Next
        Return valid_all

    End Function


    Private Sub setInterface(ByVal start As Integer)
        ' Raises sendRestartInterface with the given start value for whoever handles that event.
        RaiseEvent sendRestartInterface(start)
    End Sub

    ''' <summary> return the datavalue (not index)
    ''' </summary>
    Private Function getIndex(ByVal cbbx As ComboBox) As UInt16 'index value defined by manufacturer
        ' Converts a combo position into the device data value, choosing the table by the
        ' control's Name. The names are compared case-sensitively, so renaming a control drops it
        ' to the plain position. Examples: CbBxA018 position 2 gives 3. CbBxParaIOI004 position 3
        ' gives 9, or 2 when the firmware string contains the identifier, where positions 2 and 3
        ' swap. cbbxI058 positions 0 and 1 give 9 and 10. Unknown positions give 0, or 9 for
        ' cbbxI058.
        If cbbx.Name = "CbBxA018" Then
            Select Case cbbx.SelectedIndex
                Case 0
                    Return 1
                Case 1
                    Return 2
                Case 2
                    Return 3
                Case 3
                    Return 4
                Case Else
                    Return 0
            End Select
        ElseIf cbbx.Name = "CbBxParaIOI004" Then
            If myDevice.Identification.FWString.Contains("2000105114") Then   '' 3 index
                Select Case cbbx.SelectedIndex
                    Case 0
                        Return 0
                    Case 1
                        Return 1
                    Case 3
                        Return 2 'ausgang als Anlaufsperre  .
                    Case 2
                        Return 3 ' Eingang "Durchflusssensor"  inversion
                    Case Else
                        Return 0
                End Select
            Else
                Select Case cbbx.SelectedIndex
                    Case 0
                        Return 0
                    Case 1
                        Return 1
                    Case 2
                        Return 2
                    Case 3
                        Return 9 'Eingang "Anfangsbereich" zu Durchflusssensor Inversion Flag "
                    Case Else
                        Return 0
                End Select
            End If
        ElseIf cbbx.Name = "cbbxI058" Then
            If myDevice.Identification.FWString.Contains("2000105114") Then   '' 3 index
                Select Case cbbx.SelectedIndex
                    Case 0
                        Return 0
                    Case 1
                        Return 1
                    Case Else
                        Return 0
                End Select
            Else
                Select Case cbbx.SelectedIndex
                    Case 0
                        Return 9
                    Case 1
                        Return 10
                    Case Else
                        Return 9
                End Select
            End If
        Else
            Return cbbx.SelectedIndex
        End If


    End Function

    ''' <summary> Select Index from Combobox
    ''' </summary>
    Private Sub setIndex(ByRef cbbx As ComboBox, ByVal value As Integer)


        ' Exact inverse of getIndex: the device value is turned back into a combo position. Values
        ' a table does not know map to -1. Examples: CbBxA018 value 4 selects position 3, and
        ' cbbxI058 value 10 selects position 1 outside the identifier firmware. In the generic
        ' branch, a value past the last item gives -1.
        Dim index As Integer
        If cbbx.Name = "CbBxA018" Then
            Select Case value
                Case 1
                    index = 0
                Case 2
                    index = 1
                Case 3
                    index = 2
                Case 4
                    index = 3
                Case Else
                    index = -1
            End Select
        ElseIf cbbx.Name = "CbBxParaIOI004" Then  '' index= data ausser für 2000105114
            If myDevice.Identification.FWString.Contains("2000105114") Then   '' 3 index
                Select Case value
                    Case 0
                        index = 0
                    Case 1
                        index = 1
                    Case 2
                        index = 3
                    Case 3
                        index = 2
                    Case Else
                        index = -1
                End Select
            Else
                Select Case value
                    Case 0
                        index = 0
                    Case 1
                        index = 1
                    Case 2
                        index = 2
                    Case 9
                        index = 3
                    Case Else
                        index = -1
                End Select
            End If
        ElseIf cbbx.Name = "cbbxI058" Then  '' index= data ausser für 2000105114
            If myDevice.Identification.FWString.Contains("2000105114") Then   '' 3 index
                Select Case value
                    Case 0
                        index = 0
                    Case 1
                        index = 1
                    Case Else
                        index = -1
                End Select
            Else
                Select Case value
                    Case 9
                        index = 0
                    Case 10
                        index = 1
                    Case Else
                        index = -1
                End Select
            End If
        Else
            If value > cbbx.Items.Count - 1 Then
                index = -1
            Else
                index = value
            End If

        End If

        ' SelectedIndex -1 clears the selection, which validate_Paras then treats as invalid until
        ' the user picks an entry.
        cbbx.SelectedIndex = index
    End Sub
End Class
