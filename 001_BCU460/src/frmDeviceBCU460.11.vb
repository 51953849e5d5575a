' Handlers for this device form's menu pages that read, write and reset the device's parameter,
' statistics, history, power-module and hardware-parameter areas, plus the combo-box sync for the
' start-mode selection. Each read, write or reset handler exits early while its DataRW entry is
' set. When it starts a transfer, it sets that entry and enables TimerK5. Parameter writes go
' through a fixed order: validation, copying the dialog values, change detection, choosing
' myDevice.Need_Accesslevel, then a password or dongle check. Changed items are marked with
' DataValid = False before the transfer starts, and every abort path sets the marked items back to
' True.
Imports PrideToInterfaces
Imports PrideToInterfaces.Types

Partial Public Class frmDeviceBCU460
    Inherits System.Windows.Forms.Form
    Implements iSetLanguage


#Region "MenuItem: Parameter"
    Private Sub BtnParasWrite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnParasWrite.Click
        ' An InterfaceTyp of 1 blocks every parameter write from this button before any flag or
        ' item state is touched.
        If myDevice.InterfaceTyp = 1 Then
            MessageBox.Show(msg("msgNoWrtWithEth"))
            Exit Sub
        End If
        Dim i As Integer
        Dim bValues As Boolean = True
        Dim bValuesUserPara As Boolean = True
        Dim bValuesInterfacePara As Boolean = True
        Dim sNotChangeableParas As String = ""
        Dim bWriteInterface As Boolean = False 'myDevice.DevicePinUserK5 = 0
        Dim K5ProjectFolder As String = myDevice.Identification.sProjectFolder
        Dim c_InfoDeviceError(myDevice.K5Paras.ViewItemInfonumber.Length - 1) As clsInfoNumberContent

        ' DataRW 0, 17, 16 and 18 are the busy flags for the application, interface, output-module
        ' and feature areas, as set further down, so a second click is ignored while any of them
        ' is still transferring.
        If DataRW(0) Or DataRW(16) Or DataRW(17) Or DataRW(18) Then Exit Sub

        ' A write is refused unless the project folder already exists on disk.
        If My.Computer.FileSystem.DirectoryExists(K5ProjectFolder) Then
            K5ProjectFolder &= "\" & myDevice.Identification.sDeviceKey & ".dev"
        Else
            MessageBox.Show(msg("msgSavProFirst"))
            Exit Sub
        End If

        'Invalid Parameters
        If Not validate_Paras(myDevice.K5Paras) Then
            ' Each failing area overwrites sNotChangeableParas, so only the last failing area is
            ' named. If the application and output-module areas both fail, the message names the
            ' output-module area.
            bValues = False
            sNotChangeableParas = msg("msgapplPara")
        End If
        If Not validate_Paras(myDevice.K5InterfaceParas) Then
            bValues = False
            sNotChangeableParas = msg("msginterPara")
        End If
        If Not validate_Paras(myDevice.K5FeatureParas) Then
            bValues = False
            sNotChangeableParas = msg("msgfeatPara")
        End If
        If Not validate_Paras(myDevice.K5OutputModulParas) Then
            bValues = False
            sNotChangeableParas = msg("msgoutPara")
        End If

        ' Reaching the change check means all four validations passed, so bValues is True again
        ' when it is reused below.
        If Not (bValues) Then
            MessageBox.Show(msg("msgValidate") & sNotChangeableParas & ".")
            Exit Sub
        End If

        'Parameters before writing OK ?
        If Not (check_paras()) Then
            MessageBox.Show(msg("msgParaCont"))
            Exit Sub
        End If

        'Parameters from panel
        Paras_from_dlg()

        'query if any changes;
        checkParaUpdate(myDevice.K5Paras, bValues)
        ' checkParaUpdate can only clear its flag, never set it, so after these two calls bValues
        ' is False exactly when the application or interface area has a pending change.
        checkParaUpdate(myDevice.K5InterfaceParas, bValues)

        ' The output-module area is only checked for role 8 and the feature area for roles 7 and
        ' up. For lower roles their flags stay True and their changes are ignored.
        If (myDevice.CurrentUserRole = 8) Then checkParaUpdate(myDevice.K5OutputModulParas, bValuesUserPara)
        If (myDevice.CurrentUserRole >= 7) Then checkParaUpdate(myDevice.K5FeatureParas, bValuesInterfacePara)
        ' Example: role 7 with a changed feature item and nothing else changed gives bValues True,
        ' bValuesUserPara True and bValuesInterfacePara False, so the write goes ahead.
        If (bValues And bValuesUserPara And bValuesInterfacePara) Then
            'message No changes in parameterarea
            MessageBox.Show(msg("msgNoDataChanged"))
            Exit Sub
        End If


        ' These requirements are set before the password step, and the no-match branch clears them
        ' again.
        myDevice.Need_ProgMode_ON = True

        ' The checks run in order from output module to feature to the rest. Example: only the
        ' application area changed, CbBxHWPara8 index 3, StateWSPINRW at WS_ServiceActive gives
        ' level 19; with index 1 it is 19 whatever StateWSPINRW holds.
        If Not bValuesUserPara Then
            myDevice.Need_Accesslevel = 255
        ElseIf Not bValuesInterfacePara Then
            myDevice.Need_Accesslevel = 40 'R1_in K_EXP
        Else
            If CbBxHWPara8.SelectedIndex < 3 Then
                myDevice.Need_Accesslevel = 19 'Service
            Else
                If myDevice.StateWSPINRW = clsDeviceBCU460.eStateWSPara.WS_ExperteActive Then
                    myDevice.Need_Accesslevel = 15
                ElseIf myDevice.StateWSPINRW = clsDeviceBCU460.eStateWSPara.WS_ServiceActive Then
                    myDevice.Need_Accesslevel = 19
                Else
                    myDevice.Need_Accesslevel = 11
                End If
            End If

        End If
        ' The password or dongle step only runs when the application or interface area changed.
        ' Changes to the output-module or feature area alone skip straight to their write blocks.
        If Not bValues Then
            ' some process datas have to write
            If CbBxHWPara8.SelectedIndex > 2 Then
                ' Need_Acceslevelserice or Experte to write process datas with in all modes except R0 and R1
                bValues = True
                ' bValues is reset to True first, so here it ends up False only if some changed
                ' item in these two areas is barred by checkWriteAccess.
                checkWriteAccess(myDevice.K5Paras, bValues)
                checkWriteAccess(myDevice.K5InterfaceParas, bValues)
                If Not bValues Then
                    MessageBox.Show(msg("msgAccessRights"))
                    Exit Sub
                End If
            End If
            Dim thePasswordDlg As New frmPasswordDlg

            ' With a valid dongle the dialog is never shown, and the level chosen above is
            ' replaced according to the role. Roles outside 4 to 8 keep the earlier level.
            Dim blnDonBuPermission As Boolean = myDevice.validDongleAccess() 'if Busdata = Dongle = Writedata

            If Not blnDonBuPermission Then
                thePasswordDlg.ShowDialog()
            Else
                If myDevice.CurrentUserRole = 4 Or myDevice.CurrentUserRole = 5 Or myDevice.CurrentUserRole = 6 Then
                    myDevice.Need_Accesslevel = &H14
                ElseIf myDevice.CurrentUserRole = 7 Then
                    myDevice.Need_Accesslevel = 40
                ElseIf myDevice.CurrentUserRole = 8 Then
                    myDevice.Need_Accesslevel = 255
                End If
            End If
            ' The dialog's Password is copied even when the dialog was not shown because the
            ' dongle granted access.
            If thePasswordDlg.Match > 0 Or blnDonBuPermission Then
                myDevice.DevicePin = thePasswordDlg.Password
                thePasswordDlg.Dispose()

                ' Both flags are set from whether the area actually has changed items, so an
                ' unchanged area does not start a transfer.
                DataRW(0) = prepareParasToWrite(myDevice.K5Paras)
                DataRW(17) = prepareParasToWrite(myDevice.K5InterfaceParas)

                Dim bSaveBU_File As Boolean = True
                ' Only in CbBxHWPara8 index 4 must the device setting be saved before writing. If
                ' saving fails, the flags, timer and DataValid marks are all undone and nothing is
                ' sent.
                If CbBxHWPara8.SelectedIndex = 4 Then 'process air
                    If Not saveDeviceSetting(bSaveBU_File) Then
                        DataRW(0) = False
                        DataRW(17) = False
                        TimerK5.Enabled = False
                        ' Items marked DataValid = False by prepareParasToWrite are set back to
                        ' True in all four areas, so nothing stays waiting for a write that will
                        ' not happen.
                        For i = 0 To myDevice.K5Paras.ViewItemInfonumber.Length - 1
                            If myDevice.K5Paras.ViewItemInfonumber(i).DataValid = False Then
                                myDevice.K5Paras.ViewItemInfonumber(i).DataValid = True 'reset
                            End If
                        Next
                        For i = 0 To myDevice.K5OutputModulParas.ViewItemInfonumber.Length - 1
                            If myDevice.K5OutputModulParas.ViewItemInfonumber(i).DataValid = False Then
                                myDevice.K5OutputModulParas.ViewItemInfonumber(i).DataValid = True 'reset
                            End If
                        Next
                        For i = 0 To myDevice.K5InterfaceParas.ViewItemInfonumber.Length - 1
                            If myDevice.K5InterfaceParas.ViewItemInfonumber(i).DataValid = False Then
                                myDevice.K5InterfaceParas.ViewItemInfonumber(i).DataValid = True 'reset
                            End If
                        Next
                        For i = 0 To myDevice.K5FeatureParas.ViewItemInfonumber.Length - 1
                            If myDevice.K5FeatureParas.ViewItemInfonumber(i).DataValid = False Then
                                myDevice.K5FeatureParas.ViewItemInfonumber(i).DataValid = True 'reset
                            End If
                        Next
                        Disable_enable_buttons()
                        Exit Sub
                    End If
                End If
                ' The timer runs only if at least one of the two areas was marked for writing.
                TimerK5.Enabled = DataRW(0) Or DataRW(17)
                ' The result of StartWriteParas decides whether the two areas move to
                ' WaitForWriting. bWriteInterface records this so the output-module and feature
                ' blocks do not have to start it again.
                If myDevice.StartWriteParas = BCU460.clsDeviceBCU460.eStatePara.Writing Then
                    bWriteInterface = True
                    If DataRW(0) Then myDevice.StateParaRW = BCU460.clsDeviceBCU460.eStatePara.WaitForWriting
                    If DataRW(17) Then myDevice.StateParaInterfaceRW = BCU460.clsDeviceBCU460.eStatePara.WaitForWriting
                End If
            Else
                ' A failed password clears the access requirement and programming-mode request and
                ' undoes the DataValid marks, so the device state matches the state before the
                ' click.
                myDevice.Need_Accesslevel = 0
                myDevice.Need_ProgMode_ON = False
                For i = 0 To myDevice.K5Paras.ViewItemInfonumber.Length - 1
                    If myDevice.K5Paras.ViewItemInfonumber(i).DataValid = False Then
                        myDevice.K5Paras.ViewItemInfonumber(i).DataValid = True 'reset
                    End If
                Next
                For i = 0 To myDevice.K5OutputModulParas.ViewItemInfonumber.Length - 1
                    If myDevice.K5OutputModulParas.ViewItemInfonumber(i).DataValid = False Then
                        myDevice.K5OutputModulParas.ViewItemInfonumber(i).DataValid = True 'reset
                    End If
                Next
                For i = 0 To myDevice.K5InterfaceParas.ViewItemInfonumber.Length - 1
                    If myDevice.K5InterfaceParas.ViewItemInfonumber(i).DataValid = False Then
                        myDevice.K5InterfaceParas.ViewItemInfonumber(i).DataValid = True 'reset
                    End If
                Next
                For i = 0 To myDevice.K5FeatureParas.ViewItemInfonumber.Length - 1
                    If myDevice.K5FeatureParas.ViewItemInfonumber(i).DataValid = False Then
                        myDevice.K5FeatureParas.ViewItemInfonumber(i).DataValid = True 'reset
                    End If
                Next
                thePasswordDlg.Dispose()
                Exit Sub
            End If
        End If

        ' This block runs only when the output-module area changed, which needs role 8 earlier.
        ' The role 8 check here repeats that rule before writing.
        If Not bValuesUserPara Then
            If myDevice.CurrentUserRole >= 8 Then
                ' If the application and interface write did not start, StartWriteParas is
                ' evaluated here for this area alone, and if it does not report Writing, the write
                ' stops.
                If Not bWriteInterface Then
                    If Not (myDevice.StartWriteParas = BCU460.clsDeviceBCU460.eStatePara.Writing) Then
                        MessageBox.Show("Error write outputmodule parameters")
                        Exit Sub
                    End If
                End If
                DataRW(16) = prepareParasToWrite(myDevice.K5OutputModulParas)
                myDevice.StateParaOutputModulRW = BCU460.clsDeviceBCU460.eStatePara.WaitForWriting
                ' The timer is only switched on here, never off, so a running application or
                ' interface transfer keeps it enabled.
                If Not TimerK5.Enabled Then TimerK5.Enabled = DataRW(16)
            Else
                MessageBox.Show(msg("msgAccessRights"))
            End If
        End If
        ' This is the same flow as the output-module block but for the feature area with role 7
        ' and up, using DataRW(18) and StateParaFeatureRW.
        If Not bValuesInterfacePara Then
            If myDevice.CurrentUserRole >= 7 Then
                If Not bWriteInterface Then
                    If Not (myDevice.StartWriteParas = BCU460.clsDeviceBCU460.eStatePara.Writing) Then
                        MessageBox.Show("Error write feature parameters")
                        Exit Sub
                    End If
                End If
                DataRW(18) = prepareParasToWrite(myDevice.K5FeatureParas)
                If Not TimerK5.Enabled Then TimerK5.Enabled = DataRW(18)
                myDevice.StateParaFeatureRW = BCU460.clsDeviceBCU460.eStatePara.WaitForWriting
            Else
                MessageBox.Show(msg("msgAccessRights"))
            End If
        End If
        ' Every path that started a transfer has enabled TimerK5. In that case TC is stopped,
        ' wrtParaActive is raised and the wait cursor shows until the write is over.
        If TimerK5.Enabled Then
            TC.Enabled = False
            myDevice.wrtParaActive = True
            Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        End If


    End Sub
    ''' <summary>
    ''' Marks every item whose Busdata differs from Writedata, or which carries LoadProjectContent,
    ''' with DataValid = False. It returns True if at least one item was marked and False for an
    ''' empty list.
    ''' </summary>
    Private Function prepareParasToWrite(ByRef K5ParaArea As BCU460.clsDeviceBCU460.clsListInfonumbers) As Boolean
        Dim i As Integer
        Dim bValueChanged As Boolean = False

        For i = 0 To K5ParaArea.ViewItemInfonumber.Length - 1
            If (Not (K5ParaArea.ViewItemInfonumber(i).Busdata = K5ParaArea.ViewItemInfonumber(i).Writedata)) Or K5ParaArea.ViewItemInfonumber(i).LoadProjectContent Then
                K5ParaArea.ViewItemInfonumber(i).DataValid = False
                bValueChanged = True
            End If
        Next
        Return bValueChanged
    End Function
    ''' <summary>
    ''' Sets retValue to False at the first item that differs from the bus value or carries
    ''' LoadProjectContent. It never sets True, so the caller must pass in True.
    ''' </summary>
    Private Sub checkParaUpdate(ByRef K5ParaArea As clsDeviceBCU460.clsListInfonumbers, ByRef retValue As Boolean)
        Dim j As Integer

        For j = 0 To K5ParaArea.ViewItemInfonumber.Length - 1
            If (Not (K5ParaArea.ViewItemInfonumber(j).Busdata = K5ParaArea.ViewItemInfonumber(j).Writedata)) Or K5ParaArea.ViewItemInfonumber(j).LoadProjectContent Then
                retValue = False
                Exit For
            End If
        Next
    End Sub

    ''' <summary>
    ''' Only changed items are checked. retValue becomes False when one of them has a WriteAccess
    ''' above the current StateWSPINRW while CurrentUserRole is below 4, so roles 4 and up always
    ''' keep the incoming value.
    ''' </summary>
    Private Sub checkWriteAccess(ByRef K5ParaArea As clsDeviceBCU460.clsListInfonumbers, ByRef retValue As Boolean)
        Dim j As Integer
        For j = 0 To K5ParaArea.ViewItemInfonumber.Length - 1
            If (Not (K5ParaArea.ViewItemInfonumber(j).Busdata = K5ParaArea.ViewItemInfonumber(j).Writedata)) Or K5ParaArea.ViewItemInfonumber(j).LoadProjectContent Then
                If K5ParaArea.ViewItemInfonumber(j).WriteAccess > myDevice.StateWSPINRW And myDevice.CurrentUserRole < 4 Then
                    retValue = False
                    Exit For
                End If

            End If
        Next
    End Sub

#End Region
#Region "MenueItem: Benutzerstatistik"
    ''' <summary>
    ''' Only direct TextBox children of the five user-statistics panels are set to sText. Boxes
    ''' nested deeper inside child containers are left alone. The .Text assignment on an Object is
    ''' late-bound.
    ''' </summary>
    Private Sub ClearUserStat(ByVal sText As String)
        Dim varContainer As Object
        For Each varContainer In PanelUserErrors1.Controls
            If (TypeOf varContainer Is TextBox) Then
                varContainer.Text = sText
            End If
        Next
        For Each varContainer In pnlUserCounter.Controls
            If (TypeOf varContainer Is TextBox) Then
                varContainer.Text = sText
            End If
        Next
        For Each varContainer In pnlUserMaxValue.Controls
            If (TypeOf varContainer Is TextBox) Then
                varContainer.Text = sText
            End If
        Next
        For Each varContainer In pnlUserTimeCnt.Controls
            If (TypeOf varContainer Is TextBox) Then
                varContainer.Text = sText
            End If
        Next
        For Each varContainer In pnlUserOutputCounter.Controls
            If (TypeOf varContainer Is TextBox) Then
                varContainer.Text = sText
            End If
        Next
    End Sub
    Private Sub BtnReadUserStat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnReadUserStat.Click
        ' The five user-statistics flags are tested and set together, so a read is refused while
        ' any part of a previous one is still running.
        If DataRW(2) Or DataRW(9) Or DataRW(10) Or DataRW(11) Or DataRW(12) Then Exit Sub
        ClearUserStat("")
        ' The text boxes are emptied even if StartReadCompleteUserStat returns False and nothing
        ' is read.
        If (myDevice.StartReadCompleteUserStat()) Then

            DataRW(2) = True
            DataRW(9) = True
            DataRW(10) = True
            DataRW(11) = True
            DataRW(12) = True
            TimerK5.Enabled = True

        End If
    End Sub
#End Region
#Region "MenueItem: Statistik"
    ''' <summary>
    ''' This mirrors ClearUserStat for the five general statistics panels, always clearing to an
    ''' empty string.
    ''' </summary>
    Private Sub ClearStat()
        Dim varContainer As Object
        Dim strText As String
        strText = ""
        For Each varContainer In Me.PanelErrors1.Controls
            If (TypeOf varContainer Is TextBox) Then
                varContainer.Text = strText
            End If
        Next
        For Each varContainer In pnlCounter.Controls
            If (TypeOf varContainer Is TextBox) Then
                varContainer.Text = strText
            End If
        Next
        For Each varContainer In pnlMaxValue.Controls
            If (TypeOf varContainer Is TextBox) Then
                varContainer.Text = strText
            End If
        Next
        For Each varContainer In pnlTimeCnt.Controls
            If (TypeOf varContainer Is TextBox) Then
                varContainer.Text = strText
            End If
        Next
        For Each varContainer In pnlOutputCounter.Controls
            If (TypeOf varContainer Is TextBox) Then
                varContainer.Text = strText
            End If
        Next
    End Sub
    Private Sub BtnReadStat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnReadStat.Click
        ' DataRW 3, 8, 13, 14 and 15 form the group for the general statistics read, and DataRW(3)
        ' is also the flag that btnResetStat checks.
        If DataRW(3) Or DataRW(8) Or DataRW(13) Or DataRW(14) Or DataRW(15) Then Exit Sub
        ClearStat()
        If (myDevice.StartReadCompleteRalravioStat()) Then
            DataRW(3) = True
            DataRW(8) = True
            DataRW(13) = True
            DataRW(14) = True
            DataRW(15) = True
            TimerK5.Enabled = True
        End If
    End Sub
#End Region
#Region "MenuitempnCounter: History"
    Private Sub ClearHistory()
        Dim varContainer As Object
        Dim strText As String
        ' History boxes are cleared to "--", whereas the other pages clear to an empty string.
        strText = "--"
        For Each varContainer In GrpBxHistorie.Controls
            If (TypeOf varContainer Is TextBox) Then
                varContainer.Text = strText
            End If
        Next
    End Sub
    Private Sub BtnReadHistorie_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnReadHistorie.Click
        If DataRW(4) Then Exit Sub
        ClearHistory()
        ' The result of StartReadHistory is not checked. Only a True result from
        ' StartStreamHistory sets the busy flag and starts the timer.
        myDevice.StartReadHistory()
        If (myDevice.StartStreamHistory()) Then
            DataRW(4) = True
            TimerK5.Enabled = True
        End If

    End Sub
#End Region
#Region "MenueItem: PowerModulStat"
    ''' <summary>
    ''' Clears only direct TextBox children of GrpBxPowerModul.
    ''' </summary>
    Private Sub ClearPowerModulStat()
        Dim varContainer As Object
        Dim strText As String
        strText = ""
        For Each varContainer In Me.GrpBxPowerModul.Controls
            If (TypeOf varContainer Is TextBox) Then
                varContainer.Text = strText
            End If
        Next
    End Sub
    ''' <summary>
    ''' One flag, DataRW(5), guards the power-module read, and it is only set when the device
    ''' accepts the read request.
    ''' </summary>
    Private Sub BtnReadPowerStat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnReadPowerStat.Click
        If DataRW(5) Then Exit Sub
        ClearPowerModulStat()
        If (myDevice.StartReadPowermodulStat()) Then
            DataRW(5) = True
            TimerK5.Enabled = True
        End If
    End Sub
#End Region
#Region "MenueItem: Geräte Statistik rücksetzen"
    ' Benutzerstatistik = Clear Stat (user)
    Private Sub BtnResetUserStat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnResetUserStat.Click
        ' DataRW(2) is shared with the user-statistics read, so a reset cannot start while that
        ' read is still marked busy.
        If DataRW(2) Then Exit Sub

        Dim sMessage, sTitle As String
        Dim varYesNo As System.Windows.Forms.DialogResult

        sMessage = msg("stat") 'Sollen die Statistik reseted werden ?
        sTitle = msg("reStat") 'Statistik-Rücksetzung
        varYesNo = MessageBox.Show(sMessage, sTitle, MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        If varYesNo = DialogResult.No Then Exit Sub
        'Password-dlg
        Dim thePasswordDlg As New frmPasswordDlg
        ' The password dialog is shown only for roles below 4 outside CbBxHWPara8 index 4. Higher
        ' roles and index 4 get their level from the branch below.
        If myDevice.CurrentUserRole < 4 And Not CbBxHWPara8.SelectedIndex = 4 Then
            myDevice.Need_Accesslevel = 19 'Service R0
            thePasswordDlg.ShowDialog()
        Else
            If myDevice.CurrentUserRole = 4 Or myDevice.CurrentUserRole = 6 Then
                myDevice.Need_Accesslevel = &H14
            ElseIf myDevice.CurrentUserRole = 7 Then
                myDevice.Need_Accesslevel = 40
            ElseIf myDevice.CurrentUserRole = 8 Then
                myDevice.Need_Accesslevel = 255
            End If
            ' In index 4 this overrides any level set by role.
            If CbBxHWPara8.SelectedIndex = 4 Then myDevice.Need_Accesslevel = HMIProcAirR1in 'REA R3 processair
        End If
        ' Roles 4 and up and index 4 pass without the dialog, and the Password of the unshown
        ' dialog is still copied into DevicePin.
        If (thePasswordDlg.Match > 0) Or (myDevice.CurrentUserRole >= 4) Or CbBxHWPara8.SelectedIndex = 4 Then
            myDevice.DevicePin = thePasswordDlg.Password

            myDevice.StartResetUserStat()
            DataRW(2) = True
            TimerK5.Enabled = True
        End If
        thePasswordDlg.Dispose()
    End Sub
    ''' <summary>
    ''' Unlike the other reset buttons, this one only asks for Yes/No confirmation. DevicePin is not
    ''' touched, so any PIN stored by an earlier handler remains.
    ''' </summary>
    Private Sub btnResetStat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnResetStat.Click
        If DataRW(3) Then Exit Sub

        Dim sMessage, sTitle As String
        Dim varYesNo As System.Windows.Forms.DialogResult

        sMessage = msg("stat") 'Sollen die Statistik reseted werden ?
        sTitle = msg("reStat") 'Statistik-Rücksetzung
        varYesNo = MessageBox.Show(sMessage, sTitle, MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        If varYesNo = DialogResult.Yes Then
            ' This reset asks for no password. It sets a fixed level of 255.
            myDevice.Need_Accesslevel = &HFF

            ' DataRW(3) belongs to the general statistics read group, so this reset and a pending
            ' read of that group block each other.
            myDevice.StartResetStat()
            DataRW(3) = True
            TimerK5.Enabled = True
        Else
            'Do nothing
        End If
    End Sub
#End Region
#Region "MenueItem: Geräte-Statistik löschen"
    Private Sub BtnResetHistorie_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnResetHistorie.Click
        If DataRW(4) Then Exit Sub
        'Password needed if UserR0
        Dim sMessage, sTitle As String
        Dim varYesNo As System.Windows.Forms.DialogResult

        sMessage = msg("hstat") 'Sollen die History reseted  werden ?
        sTitle = msg("reHist") 'History-Rücksetzung
        varYesNo = MessageBox.Show(sMessage, sTitle, MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        If varYesNo = DialogResult.No Then Exit Sub

        'Password-dlg
        Dim thePasswordDlg As New frmPasswordDlg
        ' Every role below 4 must pass the dialog here, with no exception for CbBxHWPara8 index 4
        ' as in the user-statistics reset.
        If myDevice.CurrentUserRole < 4 Then
            myDevice.Need_Accesslevel = 19 'Service R0
            thePasswordDlg.ShowDialog()
        Else
            ' Roles 5 and 6 pass without the dialog but do not change Need_Accesslevel, so the
            ' level from the last handler that set it stays in place.
            If myDevice.CurrentUserRole = 4 Then
                myDevice.Need_Accesslevel = &H14
            ElseIf myDevice.CurrentUserRole = 7 Then
                myDevice.Need_Accesslevel = 40
            ElseIf myDevice.CurrentUserRole = 8 Then
                myDevice.Need_Accesslevel = 255
            End If
        End If

        ' Roles 4 and up pass without a match, and the reset plus the busy flag and timer start
        ' only after this check.
        If (thePasswordDlg.Match > 0) Or (myDevice.CurrentUserRole >= 4) Then
            myDevice.DevicePin = thePasswordDlg.Password

            myDevice.DevicePin = thePasswordDlg.Password
            myDevice.StartResetHistory()
            DataRW(4) = True
            TimerK5.Enabled = True
        End If
        thePasswordDlg.Dispose()
    End Sub
#End Region
#Region "MenuItem: Hardwareparameter"
    ''' <summary>
    ''' Clears only the security-code box and the system-type combo, not the dongle or display-type
    ''' fields.
    ''' </summary>
    Private Sub ClearHWParameter()
        TxtBxHWPara1.Text = ""
        CbBxHWPara8.Text = ""  'Anlagentyp
    End Sub
    Private Sub BtnReadHWParas_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnReadHWParas.Click
        If DataRW(7) Then Exit Sub
        If (myDevice.StartReadHWParas) Then
            ' The device is marked online as soon as the hardware read is accepted, before any
            ' data arrives.
            myDevice.Identification.BeOnline = True

            DataRW(7) = True
            TimerK5.Enabled = True
            ProgBarParas.Visible = True
            ProgBarParas.Value = 0
            ' The progress bar counts one step per hardware item, so with 4 items it runs from 0
            ' to 3.
            ProgBarParas.Maximum = myDevice.K5HWParas.ViewItemInfonumber.Length - 1
        End If
    End Sub
    ''' <summary>
    ''' Copies dialog values into Writedata for each hardware item, matched by info number. For the
    ''' combo boxes, the selected index itself is passed as the value.
    ''' </summary>
    Private Sub HWParas_from_dlg()
        Dim i, actIndex As Integer
        For i = 0 To myDevice.K5HWParas.ViewItemInfonumber.Length - 1
            With myDevice.K5HWParas.ViewItemInfonumber(i)
                actIndex = .InfoNumber
                Select Case actIndex
                    Case 427 'dongle
                        ' A non-numeric dongle entry leaves that item's Writedata unchanged, so it
                        ' is not seen as a change.
                        If IsNumeric(txtBxDongle.Text) Then
                            myDevice.K5HWParas.ConvertToWritedata(.InfoNumber, txtBxDongle.Text)
                        End If
                    Case 3167 'Security code
                        myDevice.K5HWParas.ConvertToWritedata(.InfoNumber, TxtBxHWPara1.Text)

                    Case 3826 '+ Display type
                        myDevice.K5HWParas.ConvertToWritedata(.InfoNumber, CbBxHWPara3.SelectedIndex)
                    Case 3166 'Anlagentyp
                        myDevice.K5HWParas.ConvertToWritedata(.InfoNumber, CbBxHWPara8.SelectedIndex)
                    Case Else
                        ' Any other info number in the list pops up a message for each such item,
                        ' and its Writedata is left as it was.
                        MessageBox.Show("Unbehandelte Infonummer(HWParas_from_dlg): " & actIndex.ToString)
                End Select
            End With
        Next
    End Sub

    Private Sub BtnWriteHWParas_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnWriteHWParas.Click
        Dim i As Integer
        Dim bValues As Boolean = True
        Dim c_InfoDeviceError(myDevice.K5HWParas.ViewItemInfonumber.Length - 1) As clsInfoNumberContent

        If DataRW(7) Then Exit Sub '"Dialogdata in Transmission! Invalid Entry".
        HWParas_from_dlg()
        For i = 0 To myDevice.K5HWParas.ViewItemInfonumber.Length - 1
            ' Unlike the parameter areas, the hardware area counts only Busdata and Writedata
            ' differences as changes. LoadProjectContent is not checked.
            If Not (myDevice.K5HWParas.ViewItemInfonumber(i).Busdata = myDevice.K5HWParas.ViewItemInfonumber(i).Writedata) Then
                bValues = False
                Exit For
            End If
        Next
        If bValues Then
            MessageBox.Show(msg("msgNoDataChanged"))
            Exit Sub
        End If
        'change state for all changed parameter
        For i = 0 To myDevice.K5HWParas.ViewItemInfonumber.Length - 1
            If Not (myDevice.K5HWParas.ViewItemInfonumber(i).Busdata = myDevice.K5HWParas.ViewItemInfonumber(i).Writedata) Then
                myDevice.K5HWParas.ViewItemInfonumber(i).DataValid = False
                Exit For
            End If
        Next
        ' The busy flag and timer are set before StartWriteHWParas is called, so the flag is
        ' already raised when the write request is issued.
        TimerK5.Enabled = True
        DataRW(7) = True
        'change state for all changed parameter
        For i = 0 To myDevice.K5HWParas.ViewItemInfonumber.Length - 1
            ' Every changed hardware item is marked DataValid = False so that the write covers
            ' each one.
            If Not (myDevice.K5HWParas.ViewItemInfonumber(i).Busdata = myDevice.K5HWParas.ViewItemInfonumber(i).Writedata) Then
                myDevice.K5HWParas.ViewItemInfonumber(i).DataValid = False
            End If
        Next
        myDevice.StartWriteHWParas()
    End Sub
#End Region
#Region "MenuItem: StartmodusSelection"
    ''' <summary>
    ''' Rebuilds CbbxA006_dyn as a subset of CbbxA006's items, chosen from the security-code text
    ''' and the CbBxParaIOI004 index. Item 0 is always included.
    ''' </summary>
    Private Sub updateA006()
        CbbxA006_dyn.Items.Clear()
        CbbxA006_dyn.Items.Add(CbbxA006.Items(0).ToString)
        ' With no F002 selection the list stays at item 0 and the selection is not re-synced.
        If CbBxF002_dyn.SelectedIndex = -1 Then Exit Sub
        ' The "46" test runs first. Example: text "460" with IOI004 index 2 gives items 0, 3 and
        ' 6, while index 1 gives items 0 and 6.
        If TxtBxHWPara1.Text.Contains("46") Then

            'A006 follows A002,003,004  !!!!!
            Select Case CbBxParaIOI004.SelectedIndex
                Case 0, 2, 4, 7
                    CbbxA006_dyn.Items.Add(CbbxA006.Items(3).ToString)
                Case 1
                Case 3
            End Select
            CbbxA006_dyn.Items.Add(CbbxA006.Items(6).ToString) ' Für technische Eingabe
        ElseIf TxtBxHWPara1.Text.Contains("480") Then
            CbbxA006_dyn.Items.Add(CbbxA006.Items(2).ToString)
            'A006 follows A002,003,004  !!!!!
            Select Case CbBxParaIOI004.SelectedIndex
                Case 0, 2, 4, 7
                    CbbxA006_dyn.Items.Add(CbbxA006.Items(3).ToString)
                    CbbxA006_dyn.Items.Add(CbbxA006.Items(6).ToString) ' Für technische Eingabe
                Case 5, 6
                    CbbxA006_dyn.Items.Add(CbbxA006.Items(6).ToString) ' Für technische Eingabe
            End Select
        Else

        End If
        ' After the rebuild the earlier selection is gone, so the handler is called to select the
        ' entry in CbbxA006_dyn whose text matches CbbxA006.
        CbbxP06_SelectedIndexChanged(Me, System.EventArgs.Empty)
    End Sub

    ''' <summary>
    ''' Mirrors CbbxA006's selection into CbbxA006_dyn by matching item text. If the text is not in
    ''' the reduced list, the dyn selection keeps its previous index.
    ''' </summary>
    Private Sub CbbxP06_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CbbxA006.SelectedIndexChanged
        Dim actItem As String
        Dim i As Integer
        If CbbxA006.SelectedIndex = -1 Then
            CbbxA006_dyn.SelectedIndex = -1
            Exit Sub
        End If
        actItem = CbbxA006.SelectedItem.ToString
        For i = 0 To CbbxA006_dyn.Items.Count - 1
            ' Setting CbbxA006_dyn.SelectedIndex raises that combo's handler, which then sees
            ' equal texts and returns, so the two handlers do not call each other in a loop.
            If CbbxA006_dyn.Items(i).ToString = actItem Then
                CbbxA006_dyn.SelectedIndex = i
                Exit For
            End If
        Next
        ' A006_Changed runs even when no matching dyn item was found.
        A006_Changed()
    End Sub

    ''' <summary>
    ''' Maps a choice in the reduced list back to the same item text in CbbxA006, which holds all
    ''' the entries.
    ''' </summary>
    Private Sub CbbxA006_dyn_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CbbxA006_dyn.SelectedIndexChanged
        Dim actItem As String
        Dim i As Integer
        ' A -1 on either side occurs while the lists are rebuilt or cleared, and the handler then
        ' does nothing.
        If CbbxA006.SelectedIndex = -1 Or CbbxA006_dyn.SelectedIndex = -1 Then Exit Sub 'Dialog update
        ' Equal texts mean the change came from the mirroring in CbbxP06_SelectedIndexChanged, so
        ' nothing more is done.
        If CbbxA006.SelectedItem.ToString = CbbxA006_dyn.SelectedItem.ToString Then Exit Sub
        actItem = CbbxA006_dyn.SelectedItem.ToString
        For i = 0 To CbbxA006.Items.Count - 1
            If CbbxA006.Items(i).ToString = actItem Then
                CbbxA006.SelectedIndex = i
                Exit For
            End If
        Next
        ' After CbbxA006 is updated, the A006 handler is called with CbbxA006 as the sender, and
        ' then updateA074 runs.
        CbbxP06_SelectedIndexChanged(CbbxA006, System.EventArgs.Empty)
        updateA074()
    End Sub

#End Region


End Class
