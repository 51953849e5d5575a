' Handles the form's buttons for reading and writing device parameters, statistics, history,
' power-module data, hardware parameters and the PIN, and keeps several pairs of combo boxes in
' step. Each button first checks its own DataRW slot, so a second request of the same kind is not
' started while that slot is True. It then clears or collects the related controls, starts the
' request on myDevice and enables TimerK5. Parameter, PIN and reset actions ask for a password
' through frmPasswordDlg and store it in myDevice.DevicePin before starting. Each *_dyn combo box
' shows a subset of its full list, chosen from the variant text in the form caption, and the two
' boxes are matched to each other by item text.
Imports PrideToInterfaces.Types
Partial Public Class frmDeviceBCU560
    Inherits System.Windows.Forms.Form
    Implements PrideToInterfaces.iSetLanguage

    ''' <summary>
    ''' Runs both the P15 and the P35 check on the same combo box, and runs the second even if the
    ''' first fails. bResult is only ever set to False, never to True, so the caller must start it
    ''' at True and can pass it through several calls to collect any failure.
    ''' </summary>
    Private Sub CheckKlemmeXY(ByRef aCbbx As ComboBox, ss As String, ByRef bResult As Boolean)
        If check_P15(aCbbx, ss) = False Then bResult = False
        If check_P35(aCbbx, ss) = False Then bResult = False
    End Sub

    ''' <summary>
    ''' The order is: check formats, then ranges, copy the dialog values into Writedata, stop if
    ''' nothing differs, ask for the password, mark the changed entries and start the write. A
    ''' failed check leaves Writedata untouched, because Paras_from_dlg only runs after both checks
    ''' pass.
    ''' </summary>
    Private Sub BtnParasWrite_Click(sender As Object, e As EventArgs) Handles BtnParasWrite.Click
        Dim bRet As Boolean = True

        ' DataRW(0) is set below only after a write has started, so while it is True a repeated
        ' click does nothing.
        If DataRW(0) = True Then Exit Sub

        ' Vor dem Schreiben testen, ob alle Daten gültig sind
        If Not validate_Paras() Then
            MessageBox.Show(msg("msgValidate"))
            Exit Sub
        End If
        ' 21.11.2023
        ' Es muss getestet werden, ob die Paras alle gültig die zugelassenen Range abdecken
        If Not check_paras() Then
            MessageBox.Show(msg("msgParaCont"))
            Exit Sub
        Else
            Paras_from_dlg() ' Dialogwerte in die Parawerte übernehmen
            ' bRet starts True and checkParaUpdate only turns it False, so True here means every
            ' entry already matches the bus and has no project content to load.
            checkParaUpdate(myDevice.K5Paras, bRet) ' 3.5.2013
            If bRet Then
                MessageBox.Show(msg("msgNoDataChanged")) : Exit Sub
            Else
                Dim PasswordDlg As New frmPasswordDlg
                Call PasswordDlg.ShowDialog()
                ' If the password is not accepted (Match not above zero), nothing is started and
                ' the dialog is still disposed.
                If PasswordDlg.Match > 0 Then
                    myDevice.DevicePin = CUShort(PasswordDlg.Password)
                    TimerK5.Enabled = True
                    ' checkParaUpdate has already found at least one changed entry, so
                    ' prepareParasToWrite returns True here and the write slot stays blocked.
                    DataRW(0) = prepareParasToWrite(myDevice.K5Paras)
                    Call myDevice.StartWriteParas()
                End If
                PasswordDlg.Dispose()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Sets retValue to False at the first entry whose Busdata differs from Writedata or whose
    ''' LoadProjectContent is set, and otherwise leaves it as the caller set it, including for an
    ''' empty array. Example: with three entries where only entry 1 has Busdata 10 and Writedata 12,
    ''' the loop stops at i = 1 and retValue becomes False.
    ''' </summary>
    Private Sub checkParaUpdate(ByRef K5ParaArea As clsDeviceBCU560.clsListInfonumbers, ByRef retValue As Boolean)
        ' 3.5.2013
        Dim i As Integer
        ' Wenn es Unterschiede zwischen Busdaten und Writedaten gibt, dann wird ein false zurückgegeben
        ' Sonst bleibt true erhalten
        For i = 0 To K5ParaArea.ViewItemInfonumber.Length - 1
            If K5ParaArea.ViewItemInfonumber(i).Busdata <> K5ParaArea.ViewItemInfonumber(i).Writedata Or K5ParaArea.ViewItemInfonumber(i).LoadProjectContent Then
                retValue = False : Exit For
            End If
        Next
    End Sub

    ''' <summary>
    ''' Uses the same change test as checkParaUpdate, but walks the whole array. It clears DataValid
    ''' on every changed entry and returns True if there was at least one. Entries that match keep
    ''' their DataValid. The two tests must stay identical, or a change found by checkParaUpdate
    ''' could leave nothing marked and DataRW(0) False.
    ''' </summary>
    Private Function prepareParasToWrite(ByRef K5ParaArea As clsDeviceBCU560.clsListInfonumbers) As Boolean
        ' 1. Im Parameter-Array werden alle Parameter gesucht, bei denen Businhalt <> Schreibinhalt ist
        ' 2. Diese Parameter wird das Datavalid-Flag auf false gesetzt
        ' 3. Beim Lesen werden alle Parameter engeschaltet bzw. wer keine Änderung erfahren hat, wird nicht getauscht
        Dim bRet As Boolean = False
        Dim i As Integer
        For i = 0 To K5ParaArea.ViewItemInfonumber.Length - 1
            If K5ParaArea.ViewItemInfonumber(i).Busdata <> K5ParaArea.ViewItemInfonumber(i).Writedata Or K5ParaArea.ViewItemInfonumber(i).LoadProjectContent Then
                K5ParaArea.ViewItemInfonumber(i).DataValid = False
                bRet = True
            End If
        Next
        Return bRet
    End Function

    ''' <summary>
    ''' Writes sText into every TextBox placed directly in the two containers. Controls nested
    ''' inside child containers are not reached, and o.Text is resolved by late binding.
    ''' </summary>
    Private Sub ClearUserStat(sText As String)
        Dim o As Object
        For Each o In PanelUserErrors1.Controls
            If TypeOf o Is TextBox Then o.Text = sText
        Next
        For Each o In GrpBxUserCounter1.Controls
            If TypeOf o Is TextBox Then o.Text = sText
        Next
    End Sub

    ''' <summary>
    ''' DataRW(2) is the same slot the user-statistics reset uses, so a read and a reset cannot
    ''' overlap. This read also sets DataRW(9).
    ''' </summary>
    Private Sub BtnReadUserStat_Click(sender As Object, e As EventArgs) Handles BtnReadUserStat.Click

        If DataRW(2) = True Then Exit Sub

        Call ClearUserStat("")
        ' If the device refuses to start, the fields stay blank and no flag or timer is set.
        If myDevice.StartReadCompleteUserStat() = False Then Exit Sub

        DataRW(2) = True
        DataRW(9) = True
        TimerK5.Enabled = True

    End Sub

    ''' <summary>
    ''' Empties every TextBox placed directly in the error panel and the counter group.
    ''' </summary>
    Sub ClearStat()
        Dim o As Object
        For Each o In PanelErrors1.Controls
            If TypeOf o Is TextBox Then o.Text = ""
        Next
        For Each o In GrpBxCounter1.Controls
            If TypeOf o Is TextBox Then o.Text = ""
        Next
    End Sub

    Private Sub BtnReadStat_Click(sender As Object, e As EventArgs) Handles BtnReadStat.Click

        ' This read uses slot 3 together with slot 8, set below only after
        ' StartReadCompleteRalravioStat returns True.
        If DataRW(3) = True Then Exit Sub

        Call ClearStat()
        If myDevice.StartReadCompleteRalravioStat() = False Then Exit Sub

        DataRW(3) = True
        DataRW(8) = True
        TimerK5.Enabled = True

    End Sub

    ''' <summary>
    ''' Fills the history fields with "--" instead of leaving them empty.
    ''' </summary>
    Private Sub ClearHistory()
        Dim o As Object
        For Each o In GrpBxHistorie.Controls
            If TypeOf o Is TextBox Then o.Text = "--"
        Next
    End Sub

    Private Sub BtnReadHistorie_Click(sender As Object, e As EventArgs) Handles BtnReadHistorie.Click

        ' DataRW(4) is shared with the history reset.
        If DataRW(4) = True Then Exit Sub

        Call ClearHistory()
        ' The flag and timer below are set whatever StartReadHistory returns.
        myDevice.StartReadHistory()

        DataRW(4) = True
        TimerK5.Enabled = True

    End Sub
    Private Sub ClearPowerModulStat()
        Dim o As Object
        For Each o In GrpBxPowerModul.Controls
            If TypeOf o Is TextBox Then o.Text = ""
        Next
    End Sub

    Private Sub BtnReadPowerStat_Click(sender As Object, e As EventArgs) Handles BtnReadPowerStat.Click

        ' Slot 5 is used only by this power-module read, and it is set only if the device starts
        ' it.
        If DataRW(5) = True Then Exit Sub

        Call ClearPowerModulStat()
        If myDevice.StartReadPowermodulStat() = False Then Exit Sub

        DataRW(5) = True
        TimerK5.Enabled = True

    End Sub

    ''' <summary>
    ''' Asks for confirmation first and then for the password. msg("stat") is the box text and
    ''' msg("reStat") its caption. With YesNo buttons, any answer but No goes on to the password
    ''' step.
    ''' </summary>
    Private Sub BtnResetUserStat_Click(sender As Object, e As EventArgs) Handles BtnResetUserStat.Click
        Dim msg1 As String
        Dim msg2 As String
        Dim Reslt As DialogResult

        If DataRW(2) = True Then Exit Sub

        msg1 = msg("stat")
        msg2 = msg("reStat")

        Reslt = MessageBox.Show(msg1, msg2, MessageBoxButtons.YesNo, MessageBoxIcon.Question)

        If Reslt = System.Windows.Forms.DialogResult.No Then
            Exit Sub
        End If


        Dim PasswordDlg As New frmPasswordDlg
        Call PasswordDlg.ShowDialog()
        If PasswordDlg.Match > 0 Then
            myDevice.DevicePin = CUShort(PasswordDlg.Password)
            myDevice.StartResetUserStat()
            DataRW(2) = True
            TimerK5.Enabled = True
        End If
        PasswordDlg.Dispose()

    End Sub

    ''' <summary>
    ''' Same confirmation and password steps as the user-statistics reset, but for the history,
    ''' using DataRW(4).
    ''' </summary>
    Private Sub BtnResetHistorie_Click(sender As Object, e As EventArgs) Handles BtnResetHistorie.Click
        Dim msg1 As String
        Dim msg2 As String
        Dim Reslt As DialogResult

        If DataRW(4) = True Then Exit Sub

        msg1 = msg("hstat")
        msg2 = msg("reHist")

        Reslt = MessageBox.Show(msg1, msg2, MessageBoxButtons.YesNo, MessageBoxIcon.Question)

        If Reslt = System.Windows.Forms.DialogResult.No Then
            Exit Sub
        End If

        Dim PasswordDlg As New frmPasswordDlg
        Call PasswordDlg.ShowDialog()
        If PasswordDlg.Match > 0 Then
            myDevice.DevicePin = CUShort(PasswordDlg.Password)
            myDevice.StartResetHistory()
            DataRW(4) = True
            TimerK5.Enabled = True
        End If
        PasswordDlg.Dispose()

    End Sub
    ''' <summary>
    ''' Both PIN fields must be filled, must convert to Integer and must be equal before the current
    ''' password is asked for. The new PIN is then sent with StartWritePIN under slot 6.
    ''' </summary>
    Private Sub BtnChangePIN_Click(sender As Object, e As EventArgs) Handles BtnChangePIN.Click

        If DataRW(6) = True Then Exit Sub

        Dim new_PIN As Integer
        Dim new_PIN_confirm As Integer

        If TxtBxNewPIN.Text = "" Then
            MessageBox.Show("New PIN is missing") : Exit Sub
        End If

        If TxtBxNewPIN2.Text = "" Then
            MessageBox.Show("2. PIN is missing") : Exit Sub
        End If
        Try
            ' The string is converted to Integer implicitly. Text that cannot be converted raises
            ' an exception, which is caught here to show the message.
            new_PIN = TxtBxNewPIN.Text
        Catch ex As Exception
            MessageBox.Show("New PIN is invalid") : Exit Sub
        End Try
        Try
            new_PIN_confirm = TxtBxNewPIN2.Text
        Catch ex As Exception
            MessageBox.Show("2. PIN is invalid") : Exit Sub
        End Try

        ' The values are compared as numbers, not as text, so "007" and "7" count as equal.
        If new_PIN <> new_PIN_confirm Then MessageBox.Show("New PIN <> 2. PIN") : Exit Sub

        Dim PasswordDlg As New frmPasswordDlg
        Call PasswordDlg.ShowDialog()

        If PasswordDlg.Match > 0 Then
            myDevice.DevicePin = CUShort(PasswordDlg.Password)
            myDevice.StartWritePIN(new_PIN)
            DataRW(6) = True
            TimerK5.Enabled = True
        End If
        PasswordDlg.Dispose()

    End Sub
    ''' <summary>
    ''' SelectedIndex -1 leaves each combo box with no selection, and HWParas_from_dlg would then
    ''' pass -1 for it.
    ''' </summary>
    Private Sub ClearHWParameter()
        LblHWParasStr.Text = ""
        TxtBxHWPara1.Text = ""
        CbBxHWPara2.SelectedIndex = -1
        CbBxHWPara3.SelectedIndex = -1
        CbBxHWPara4.SelectedIndex = -1
        CbBxHWPara5.SelectedIndex = -1
        CbBxHWPara6.SelectedIndex = -1
        CbBxHWPara7.SelectedIndex = -1
        TxtBxHWPara8.Text = ""
    End Sub
    ''' <summary>
    ''' Only on a successful start does this mark the identification online, block slot 7 and show
    ''' the progress bar. Its range runs from 0 to the entry count minus one, for example 0 to 7 for
    ''' eight entries.
    ''' </summary>
    Private Sub BtnReadHWParas_Click(sender As Object, e As EventArgs) Handles BtnReadHWParas.Click

        If DataRW(7) = True Then Exit Sub

        Call ClearHWParameter()
        If myDevice.StartReadHWParas() = True Then
            myDevice.Identification.BeOnline = True
            DataRW(7) = True
            TimerK5.Enabled = True
            ProgBarParas.Visible = True
            ProgBarParas.Value = 0
            ProgBarParas.Maximum = myDevice.K5HWParas.ViewItemInfonumber.Length - 1
        End If

    End Sub

    ''' <summary>
    ''' For each hardware entry, picks the control that belongs to its InfoNumber and passes that
    ''' control's value to ConvertToWritedata. Combo boxes pass their SelectedIndex, TxtBxHWPara1 is
    ''' converted with CDbl, and entry 3166 always gets 0.0. An InfoNumber not listed shows a
    ''' message, and the loop goes on with the next entry.
    ''' </summary>
    Private Sub HWParas_from_dlg()
        ' Werte vom Dialog in die Parameter übernehmen
        Dim InfoNumber As Integer
        Dim i As Integer
        For i = 0 To myDevice.K5HWParas.ViewItemInfonumber.Length - 1
            With myDevice.K5HWParas.ViewItemInfonumber(i)
                InfoNumber = .InfoNumber
                Select Case InfoNumber
                    Case 3167
                        myDevice.K5HWParas.ConvertToWritedata(.InfoNumber, CDbl(TxtBxHWPara1.Text))
                    Case 3176
                        myDevice.K5HWParas.ConvertToWritedata(.InfoNumber, CbBxHWPara2.SelectedIndex)
                    Case 3826
                        myDevice.K5HWParas.ConvertToWritedata(.InfoNumber, CbBxHWPara3.SelectedIndex)
                    Case 3827
                        myDevice.K5HWParas.ConvertToWritedata(.InfoNumber, CbBxHWPara4.SelectedIndex)
                    Case 3828
                        myDevice.K5HWParas.ConvertToWritedata(.InfoNumber, CbBxHWPara5.SelectedIndex)
                    Case 4265
                        myDevice.K5HWParas.ConvertToWritedata(.InfoNumber, CbBxHWPara6.SelectedIndex)
                    Case 3165
                        myDevice.K5HWParas.ConvertToWritedata(.InfoNumber, CbBxHWPara7.SelectedIndex)
                    Case 3166
                        myDevice.K5HWParas.ConvertToWritedata(.InfoNumber, 0.0)
                    Case Else
                        MessageBox.Show("Unbehandelte Infonummer(HWParas_from_dlg): " & InfoNumber.ToString)
                End Select
            End With
        Next
    End Sub

    ''' <summary>
    ''' Unlike the other write actions, this one asks for no password. It compares only Busdata with
    ''' Writedata and ignores LoadProjectContent. Slot 7 is shared with the hardware read.
    ''' </summary>
    Private Sub BtnWriteHWParas_Click(sender As Object, e As EventArgs) Handles BtnWriteHWParas.Click
        ' 26.6.2013
        Dim InfoNumberArray(myDevice.K5HWParas.ViewItemInfonumber.Length - 1) As clsInfoNumberContent
        Dim i As Integer
        If DataRW(7) = True Then Exit Sub

        ' The dialog values must be copied into Writedata before the comparison below, or it would
        ' compare old values.
        Call HWParas_from_dlg()
        ' Habe ich gezielt geändert ?
        ' Dann sollte wahrscheinlich ein freigeben erfolgen, bevor diese Aktion akzeptiert wird
        Dim bRet As Boolean = True
        ' bRet stays True only if every entry already matches the bus, and in that case nothing is
        ' sent.
        For i = 0 To myDevice.K5HWParas.ViewItemInfonumber.Length - 1
            If myDevice.K5HWParas.ViewItemInfonumber(i).Busdata <> myDevice.K5HWParas.ViewItemInfonumber(i).Writedata Then
                bRet = False : Exit For
            End If
        Next
        If bRet Then
            MessageBox.Show(msg("msgNoDataChanged")) : Exit Sub
        End If
        ' DataValid auf False setzen, denn sonst wird die aktuelle Anforderung nicht ausgeführt
        For i = 0 To myDevice.K5HWParas.ViewItemInfonumber.Length - 1
            If myDevice.K5HWParas.ViewItemInfonumber(i).Busdata <> myDevice.K5HWParas.ViewItemInfonumber(i).Writedata Then
                myDevice.K5HWParas.ViewItemInfonumber(i).DataValid = False : Exit For
            End If
        Next
        TimerK5.Enabled = True
        DataRW(7) = True
        ' Clears DataValid on each entry whose Writedata differs, so that every changed value is
        ' included when StartWriteHWParas runs.
        For i = 0 To myDevice.K5HWParas.ViewItemInfonumber.Length - 1
            If myDevice.K5HWParas.ViewItemInfonumber(i).Busdata <> myDevice.K5HWParas.ViewItemInfonumber(i).Writedata Then
                myDevice.K5HWParas.ViewItemInfonumber(i).DataValid = False
            End If
        Next
        myDevice.StartWriteHWParas()

    End Sub


    ''' <summary>
    ''' Takes the three characters after "(BCU" in the caption. For example, "... (BCU580 D1)" loses
    ''' everything up to and including "(BCU", giving "580 D1)", and Remove(3) then leaves "580".
    ''' For 560 and 565 the dynamic list gets the first three P04 items. For 580 it gets the first
    ''' three when P78 index is 0, 1 or 4, and otherwise all items. Any other variant leaves the
    ''' list empty.
    ''' </summary>
    Private Sub ArrangeP04()
        ' 30.11.2019 - nicht definierte Funktion in BCU565
        Dim bcu_variant As String
        Dim idx As Integer
        bcu_variant = Me.Text
        idx = bcu_variant.IndexOf("(BCU")
        bcu_variant = bcu_variant.Remove(0, idx + 4)
        bcu_variant = bcu_variant.Remove(3)
        Me.CbbxP04_dyn.Items.Clear()
        Select Case bcu_variant
            Case "560", "565"
                For idx = 0 To 2
                    CbbxP04_dyn.Items.Add(CbbxP04.Items(idx).ToString)
                Next
            Case "580"
                If cbbxP78.SelectedIndex = 0 Or cbbxP78.SelectedIndex = 1 Or cbbxP78.SelectedIndex = 4 Then
                    For idx = 0 To 2
                        CbbxP04_dyn.Items.Add(CbbxP04.Items(idx).ToString)
                    Next
                Else
                    For idx = 0 To CbbxP04.Items.Count - 1
                        CbbxP04_dyn.Items.Add(CbbxP04.Items(idx).ToString)
                    Next
                End If
        End Select
        ' Reselects the current P04 item in the rebuilt list and applies the P01/P02 rules again.
        CbbxP04_SelectedIndexChanged_1(Me, EventArgs.Empty)
    End Sub

    ''' <summary>
    ''' Raises P01 and P02 to a minimum that depends on the P04 index, and turns either field off
    ''' for some indexes. Example: with P04 index 1 and P01 text "3", iV = 3 is below 5, so P01
    ''' becomes "5". A disabled field is set back to "5".
    ''' </summary>
    Private Sub P04_Changed()
        Dim IdxCbbxP04 As Integer = CbbxP04.SelectedIndex
        Dim iV As Integer

        ' Empty or non-numeric text is left for validate_Paras to mark.
        If IsNumeric(TxtBxP01.Text) Then
            iV = TxtBxP01.Text
            If IdxCbbxP04 = 0 Or IdxCbbxP04 = 3 Or IdxCbbxP04 = 4 Then
                If iV < 2 Then TxtBxP01.Text = "2"
            End If
            If IdxCbbxP04 = 1 Or IdxCbbxP04 = 5 Or IdxCbbxP04 = 6 Then
                If iV < 5 Then TxtBxP01.Text = "5"
            End If
        End If
        ' P01 can only be edited when the P04 index is not 2, 7 or 8.
        TxtBxP01.Enabled = Not (IdxCbbxP04 = 2) And Not (IdxCbbxP04 = 7) And Not (IdxCbbxP04 = 8)
        LblP01.Enabled = TxtBxP01.Enabled
        Lbl01.Enabled = TxtBxP01.Enabled
        If TxtBxP01.Enabled = False Then TxtBxP01.Text = "5" ' Wieder der default-Wert

        If IsNumeric(TxtBxP02.Text) Then
            iV = TxtBxP02.Text
            If IdxCbbxP04 = 0 Or IdxCbbxP04 = 5 Or IdxCbbxP04 = 7 Then
                If iV < 2 Then TxtBxP02.Text = "2"
            End If
            If IdxCbbxP04 = 1 Or IdxCbbxP04 = 3 Or IdxCbbxP04 = 8 Then
                If iV < 5 Then TxtBxP02.Text = "5"
            End If
        End If

        ' IndexOf must be above zero, so the marker counts only when it does not start the
        ' caption. On a 580, P02 also needs P78 index 2, 3 or 5 before the P04 rule is applied.
        If Me.Text.IndexOf("(BCU580") > 0 Then
            TxtBxP02.Enabled = cbbxP78.SelectedIndex = 2 Or cbbxP78.SelectedIndex = 3 Or cbbxP78.SelectedIndex = 5
            If TxtBxP02.Enabled Then
                TxtBxP02.Enabled = Not (IdxCbbxP04 = 2) And Not (IdxCbbxP04 = 4) And Not (IdxCbbxP04 = 6)
            End If
        Else
            TxtBxP02.Enabled = Not (IdxCbbxP04 = 2) And Not (IdxCbbxP04 = 4) And Not (IdxCbbxP04 = 6)
        End If
        LblP02.Enabled = TxtBxP02.Enabled
        Lbl02.Enabled = TxtBxP02.Enabled
        If TxtBxP02.Enabled = False Then TxtBxP02.Text = "5" ' Wieder der default-Wert

    End Sub

    ''' <summary>
    ''' Finds the item with the same text in the dynamic list. If none is found, that list keeps its
    ''' previous selection, and P04_Changed runs either way.
    ''' </summary>
    Private Sub CbbxP04_SelectedIndexChanged_1(sender As Object, e As EventArgs) Handles CbbxP04.SelectedIndexChanged
        ' 30.11.2019
        If CbbxP04.SelectedIndex = -1 Then
            CbbxP04_dyn.SelectedIndex = -1
            Exit Sub
        End If
        Dim sNum As String = ""
        Dim i As Integer
        sNum = CbbxP04.SelectedItem.ToString
        For i = 0 To CbbxP04_dyn.Items.Count - 1
            If CbbxP04_dyn.Items(i).ToString = sNum Then
                CbbxP04_dyn.SelectedIndex = i : Exit For
            End If
        Next
        P04_Changed()
    End Sub

    ''' <summary>
    ''' The equality check stops endless back-and-forth updates. Setting CbbxP04.SelectedIndex below
    ''' raises its handler, which selects the same item here, and this handler then exits at that
    ''' check. P04_Changed therefore runs once from that handler and once more at the end of this
    ''' one.
    ''' </summary>
    Private Sub CbbxP04_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CbbxP04_dyn.SelectedIndexChanged
        If CbbxP04.SelectedIndex = -1 Or CbbxP04_dyn.SelectedIndex = -1 Then Exit Sub
        If CbbxP04.SelectedItem.ToString = CbbxP04_dyn.SelectedItem.ToString Then Exit Sub

        Dim sNum As String = ""
        Dim i As Integer
        sNum = CbbxP04_dyn.SelectedItem.ToString
        For i = 0 To CbbxP04.Items.Count - 1
            If CbbxP04.Items(i).ToString = sNum Then
                CbbxP04.SelectedIndex = i : Exit For
            End If
        Next
        P04_Changed()
    End Sub
    ''' <summary>
    ''' The dynamic list always holds item 0. Items 2 and 3 are added when the caption contains "D1"
    ''' or "D2", and item 5 only for "D2" on a "(BCU565" caption. The sync call then reselects the
    ''' current value.
    ''' </summary>
    Private Sub ArrangeP06()
        ' 13.03.2015: wenn BCU = D2, dann stehen die D1-Parameter ebenfalls zur Verfügung
        Dim bcu_variant As String

        bcu_variant = "D0"
        Me.CbbxP06_dyn.Items.Clear()
        Me.CbbxP06_dyn.Items.Add(Me.CbbxP06.Items(0).ToString)
        If Me.Text.IndexOf("D1") > 0 Or Me.Text.IndexOf("D2") > 0 Then
            Me.CbbxP06_dyn.Items.Add(Me.CbbxP06.Items(2).ToString)
            Me.CbbxP06_dyn.Items.Add(Me.CbbxP06.Items(3).ToString)
        End If
        If (Me.Text.IndexOf("D2") > 0) And (Me.Text.IndexOf("(BCU565") > 0) Then
            Me.CbbxP06_dyn.Items.Add(Me.CbbxP06.Items(5).ToString)
        End If

        Call CbbxP06_SelectedIndexChanged(Me, EventArgs.Empty)

    End Sub

    ''' <summary>
    ''' After the dynamic box is matched, P78 is rebuilt and its handler is run, so every P06 change
    ''' passes through ArrangeP78 first. TxtBxP28 and CbBxP64 can only be edited for P06 index 5;
    ''' otherwise they are reset to "0" and index 1.
    ''' </summary>
    Private Sub CbbxP06_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CbbxP06.SelectedIndexChanged
        If CbbxP06.SelectedIndex = -1 Then
            CbbxP06_dyn.SelectedIndex = -1
            Exit Sub
        End If
        Dim sNum As String = ""
        Dim i As Integer
        sNum = CbbxP06.SelectedItem.ToString
        For i = 0 To Me.CbbxP06_dyn.Items.Count - 1
            If CbbxP06_dyn.Items(i).ToString = sNum Then
                CbbxP06_dyn.SelectedIndex = i : Exit For
            End If
        Next
        Call ArrangeP78()
        Call cbbxP78_SelectedIndexChanged_1(cbbxP78, EventArgs.Empty)
        TxtBxP28.Enabled = (CbbxP06.SelectedIndex = 5)
        If TxtBxP28.Enabled = False Then TxtBxP28.Text = "0"
        CbBxP64.Enabled = (CbbxP06.SelectedIndex = 5)
        If CbBxP64.Enabled = False Then CbBxP64.SelectedIndex = 1
    End Sub

    ''' <summary>
    ''' Maps the dynamic choice back to the full list by text and then calls the full-list handler
    ''' directly. That handler may already have run once because of the SelectedIndex change.
    ''' </summary>
    Private Sub CbbxP06_dyn_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CbbxP06_dyn.SelectedIndexChanged
        If CbbxP06.SelectedIndex = -1 Or CbbxP06_dyn.SelectedIndex = -1 Then Exit Sub
        If CbbxP06.SelectedItem.ToString = CbbxP06_dyn.SelectedItem.ToString Then Exit Sub

        Dim sNum As String = ""
        Dim i As Integer
        sNum = CbbxP06_dyn.SelectedItem.ToString
        For i = 0 To CbbxP06.Items.Count - 1
            If CbbxP06.Items(i).ToString = sNum Then
                CbbxP06.SelectedIndex = i : Exit For
            End If
        Next
        Call CbbxP06_SelectedIndexChanged(CbbxP06, EventArgs.Empty)
    End Sub

    ''' <summary>
    ''' A new value in hardware field 2 can make the current P07 and P08 choices invalid, so both
    ''' are checked again.
    ''' </summary>
    Private Sub CbBxHWPara2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CbBxHWPara2.SelectedIndexChanged
        Call P07_Changed() : Call P08_Changed()
    End Sub

    ''' <summary>
    ''' Acts only when P07 has an index above 0 and hardware field 2 has an index above 1. It warns
    ''' the user and sets P07 to index 0. That change raises the P07 handler again, which then exits
    ''' at the first test.
    ''' </summary>
    Private Sub P07_Changed()
        Dim sMsg As String
        If CbbxP07.SelectedIndex <= 0 Then Exit Sub
        If CbBxHWPara2.SelectedIndex <= 1 Then Exit Sub
        sMsg = "Norm = " & CbBxHWPara2.Text & vbCrLf
        sMsg &= "Error: P07 = " & CbbxP07.Text & "!" & vbCrLf
        sMsg &= "P07 will be modified to 1."
        Call MessageBox.Show(sMsg)
        CbbxP07.SelectedIndex = 0
    End Sub

    Private Sub CbbxP07_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CbbxP07.SelectedIndexChanged
        Call P07_Changed()
    End Sub

    ''' <summary>
    ''' Same rule as P07_Changed, applied to CbBxP08.
    ''' </summary>
    Private Sub P08_Changed()
        Dim sMsg As String
        If CbBxP08.SelectedIndex <= 0 Then Exit Sub
        If CbBxHWPara2.SelectedIndex <= 1 Then Exit Sub
        sMsg = "Norm = " & CbBxHWPara2.Text & vbCrLf
        sMsg &= "Error: P08 = " & CbBxP08.Text & "!" & vbCrLf
        sMsg &= "P08 will be modified to 1."
        Call MessageBox.Show(sMsg)
        CbBxP08.SelectedIndex = 0
    End Sub

    Private Sub CbBxP08_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CbBxP08.SelectedIndexChanged
        Call P08_Changed()
    End Sub
    ''' <summary>
    ''' The dynamic list always holds items 0 and 1. A 580 whose P78 index is not 0, 1 or 4 also
    ''' gets items 2 to the end. Other variants get only item 4 in addition, which gives three
    ''' choices.
    ''' </summary>
    Private Sub ArrangeP09()
        ' 20.11.2023
        Me.cbbxP09_dyn.Items.Clear()
        Me.cbbxP09_dyn.Items.Add(Me.cbbxP09.Items(0).ToString) : Me.cbbxP09_dyn.Items.Add(Me.cbbxP09.Items(1).ToString)
        If Me.Text.IndexOf("(BCU580") > 0 Then
            If cbbxP78.SelectedIndex = 0 Or cbbxP78.SelectedIndex = 1 Or cbbxP78.SelectedIndex = 4 Then
                ' Nur die Standardvorgaben als Auswahlmöglichketen
            Else
                Dim i As Integer
                For i = 2 To Me.cbbxP09.Items.Count - 1
                    cbbxP09_dyn.Items.Add(Me.cbbxP09.Items(i).ToString)
                Next
            End If
        Else
            Me.cbbxP09_dyn.Items.Add(Me.cbbxP09.Items(4).ToString)
        End If
        Call cbbxP09_SelectedIndexChanged(Me, EventArgs.Empty)
    End Sub

    ''' <summary>
    ''' Only matches the dynamic box. Unlike P04 and P06, no dependent controls are updated.
    ''' </summary>
    Private Sub cbbxP09_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbbxP09.SelectedIndexChanged
        If Me.cbbxP09.SelectedIndex = -1 Then
            Me.cbbxP09_dyn.SelectedIndex = -1 : Exit Sub
        End If
        Dim sNum As String = ""
        Dim i As Integer
        sNum = Me.cbbxP09.SelectedItem.ToString
        For i = 0 To Me.cbbxP09_dyn.Items.Count - 1
            If Me.cbbxP09_dyn.Items(i).ToString = sNum Then
                Me.cbbxP09_dyn.SelectedIndex = i : Exit For
            End If
        Next
    End Sub

    ''' <summary>
    ''' Maps the dynamic choice back to the full list by text, and does nothing when both boxes
    ''' already show the same text.
    ''' </summary>
    Private Sub cbbxP09_dyn_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbbxP09_dyn.SelectedIndexChanged
        If Me.cbbxP09.SelectedIndex = -1 Or Me.cbbxP09_dyn.SelectedIndex = -1 Then Exit Sub
        If Me.cbbxP09.SelectedItem.ToString = Me.cbbxP09_dyn.SelectedItem.ToString Then Exit Sub

        Dim sNum As String = ""
        Dim i As Integer
        sNum = Me.cbbxP09_dyn.SelectedItem.ToString
        For i = 0 To Me.cbbxP09.Items.Count - 1
            If Me.cbbxP09.Items(i).ToString = sNum Then
                Me.cbbxP09.SelectedIndex = i : Exit For
            End If
        Next

    End Sub

    ''' <summary>
    ''' Checks only when P15 is at index 0, and then only whether aCbbx selects the index that
    ''' clc_index_ParaKlemmeXy(9) returns. In that case showMessageResult decides: True resets aCbbx
    ''' to index 0 and passes, while False leaves the selection and fails. Every other case returns
    ''' True.
    ''' </summary>
    Private Function check_P15(ByRef aCbbx As ComboBox, ParaName As String) As Boolean
        ' 16.05.2022
        If CbbxP15.SelectedIndex = 0 Then ' Nix mit Klemme X-Y
            If aCbbx.SelectedIndex <> clc_index_ParaKlemmeXy(9) Then
                Return True
            End If
            Dim msg1 As String = ""
            If Me.Text.Contains("(BCU565") Then
                msg1 = "P15 = " & Me.CbbxP15.Text
            Else
                msg1 = "No BCU565!"
            End If
            If showMessageResult(msg1, "Error: " & ParaName & " = " & aCbbx.Text & "!", ParaName & " will be modified to 0.") = True Then
                aCbbx.SelectedIndex = 0 : Return True
            End If
            Return False
        End If
        Return True
    End Function
    ''' <summary>
    ''' The check results are not used here, since each check corrects its own box when the user
    ''' agrees. P16 can only be edited when P15 is not index 0, and is otherwise forced to index 1.
    ''' </summary>
    Private Sub P15_changed()
        Call check_P15(CbbxP69, "P69")
        Call check_P15(CbbxP70, "P70")
        Call check_P15(CbbxP71, "P71")
        Call check_P15(CbbxP72, "P72")
        Call check_P15(CbbxP73, "P73")
        CbbxP16.Enabled = CbbxP15.SelectedIndex <> 0
        LblP16.Enabled = CbbxP15.SelectedIndex <> 0
        Lbl16.Enabled = CbbxP15.SelectedIndex <> 0
        If CbbxP16.Enabled = False Then CbbxP16.SelectedIndex = 1
    End Sub

    Private Sub CbbxP15_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CbbxP15.SelectedIndexChanged
        Call P15_changed()
    End Sub

    Private Sub TxtBxP34_TextChanged(sender As Object, e As EventArgs) Handles TxtBxP34.TextChanged

    End Sub

    ''' <summary>
    ''' Same logic as check_P15, but keyed on CbbxP35 and on the index clc_index_ParaKlemmeXy(10)
    ''' returns.
    ''' </summary>
    Private Function check_P35(ByRef aCbbx As ComboBox, ParaName As String) As Boolean
        ' 16.05.2022
        If CbbxP35.SelectedIndex = 0 Then ' Nix mit Klemme X-Y
            If aCbbx.SelectedIndex <> clc_index_ParaKlemmeXy(10) Then
                Return True
            End If
            Dim msg1 As String = ""
            If Me.Text.Contains("(BCU565") Then
                msg1 = "P35 = " & Me.CbbxP35.Text
            Else
                msg1 = "No BCU565!"
            End If
            If showMessageResult(msg1, "Error: " & ParaName & " = " & aCbbx.Text & "!", ParaName & " will be modified to 0.") = True Then
                aCbbx.SelectedIndex = 0 : Return True
            End If
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' Checks the same five boxes against P35. Unlike P15_changed, no other control is enabled or
    ''' disabled.
    ''' </summary>
    Private Sub P35_changed()
        Call check_P35(CbbxP69, "P69")
        Call check_P35(CbbxP70, "P70")
        Call check_P35(CbbxP71, "P71")
        Call check_P35(CbbxP72, "P72")
        Call check_P35(CbbxP73, "P73")
    End Sub
    Private Sub CbbxP35_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CbbxP35.SelectedIndexChanged
        Call P35_changed()
    End Sub
End Class
