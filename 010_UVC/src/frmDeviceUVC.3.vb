' Drives the device's asynchronous reads and writes from the form through one polling timer. A
' button handler asks myDevice to start a transfer, sets the matching DataRW slot and enables
' TimerK5. Each tick then checks every flagged slot against the device's state or transfer
' readiness, updates progress bars and displays when a slot finishes, and shows the device message
' when it aborts. The timer keeps running while any slot is still set, and a wrong PIN clears
' every slot at once. The parameter write path validates the form, copies control values into
' write data, compares them with bus data, asks for a PIN, marks the changed items and starts the
' write.
Option Infer On
Imports System.IO.Ports
Imports System.Runtime.CompilerServices
Imports System.Text.RegularExpressions
Imports UVC.clsDeviceUVC
Imports UVC.modFCU500

Partial Public Class frmDeviceUVC
    Inherits System.Windows.Forms.Form
    Implements PrideToInterfaces.iSetLanguage


    ''' <summary>
    ''' Extra DataRW slot indices used next to the literal slots 0 to 9; each names one transfer
    ''' that TimerK5_Tick polls.
    ''' </summary>
    Const StreamMaxValue As Integer = 10
    Const StreamTimeCnt As Integer = 11
    Const RWEventStat As Integer = 12
    Const RWOutputStat As Integer = 13


    ''' <summary>
    ''' Checks each DataRW slot in a fixed order on every tick. Each state is reset to None before
    ''' the display work runs, so a finished or aborted transfer is handled only once. Because of
    ''' that reset, at most one of the consecutive state checks in a slot can fire per tick.
    ''' </summary>
    Private Sub TimerK5_Tick(sender As Object, e As EventArgs) Handles TimerK5.Tick
        Dim ndx As Integer
        Dim bReady As Boolean

        ' A wrong PIN takes priority over everything else: no slot is processed, every slot is
        ' cleared and the timer stops, so pending transfers are no longer followed by the form.
        If (myDevice.bWrongPin) Then
            TimerK5.Enabled = False
            myDevice.bWrongPin = False
            For ndx = 0 To DataRW.Length - 1
                DataRW(ndx) = False
            Next ndx
            Disable_enable_buttons()
            MessageBox.Show("Wrong Pin!")
        Else
            ' Slot 0 covers both reading and writing the parameter list. The device state tells
            ' which of the two finished, so the same slot serves both buttons.
            If DataRW(0) Then                     '2305=2
                If myDevice.StateParaRW = clsDeviceUVC.eStatePara.ReadingReady Then            'Read Parameter
                    myDevice.StateParaRW = clsDeviceUVC.eStatePara.None
                    DataRW(0) = False
                    ShowParas(myDevice.K5Paras, True)
                    check_Paras()
                    SetParaContent()           '21.01.2024
                End If
                ' After a successful write the display is rebuilt from the same list with the read
                ' flag False, and TimerServices is restarted before the confirmation box blocks.
                If myDevice.StateParaRW = clsDeviceUVC.eStatePara.WritingReady Then        'Write Parameter
                    myDevice.StateParaRW = clsDeviceUVC.eStatePara.None
                    DataRW(0) = False
                    ShowParas(myDevice.K5Paras, False)
                    SetParaContent()           '22.02.2024
                    TimerServices.Enabled = True
                    MessageBox.Show(msg("msgDataTransmit"))
                End If
                If myDevice.StateParaRW = clsDeviceUVC.eStatePara.Abort Then               'Timeout...
                    myDevice.StateParaRW = clsDeviceUVC.eStatePara.None
                    DataRW(0) = False
                    MessageBox.Show(myDevice.MessageStateParaRW)
                End If
            End If
            ' ShowHWParas runs on every tick while the slot is pending, so values appear as they
            ' arrive. It runs once more on completion to show the final set.
            If DataRW(5) Then
                ShowHWParas()                     '2304=6
                If myDevice.StateHWParaRW = clsDeviceUVC.eStatePara.ReadingReady Then      'ReadHWParameter
                    myDevice.StateHWParaRW = clsDeviceUVC.eStatePara.None
                    DataRW(5) = False
                    ShowHWParas()
                    ProgBarParas.Visible = False
                End If
                If myDevice.StateHWParaRW = clsDeviceUVC.eStatePara.Abort Then             'Timeout...
                    myDevice.StateHWParaRW = clsDeviceUVC.eStatePara.None
                    DataRW(5) = False
                    MessageBox.Show(myDevice.MessageStateHWParaRW)
                End If
            End If

            ' Slot 4 follows a PIN change; both new-PIN boxes are emptied on success and on abort,
            ' so an entered PIN never stays on screen.
            If DataRW(4) Then                     '2303=5
                If myDevice.StatePINRW = clsDeviceUVC.eStatePara.WritingReady Then         'Write PIN OK
                    myDevice.StatePINRW = clsDeviceUVC.eStatePara.None
                    TxtBxNewPIN.Text = ""
                    TxtBxNewPIN2.Text = ""
                    DataRW(4) = False
                End If
                If myDevice.StatePINRW = clsDeviceUVC.eStatePara.Abort Then                'Timeout...
                    myDevice.StatePINRW = clsDeviceUVC.eStatePara.None
                    TxtBxNewPIN.Text = ""
                    TxtBxNewPIN2.Text = ""
                    DataRW(4) = False
                    MessageBox.Show(myDevice.MessageStatePINRW)
                End If
            End If

            ' Readiness comes from the user statistics list. If that list holds no entries,
            ' readiness comes from the user counter list instead and is forced False while
            ' CustomStat_stream is set. For example, with zero statistics entries, a finished
            ' counter transfer and the stream flag True, bReady stays False and the slot remains
            ' pending.
            If DataRW(1) Then
                bReady = myDevice.TransferReady(myDevice.K5UserStat, False)
                If myDevice.K5UserStat.getanz = 0 Then
                    bReady = myDevice.TransferReady(myDevice.K5UserCounter, False)
                    If myDevice.CustomStat_stream Then bReady = False
                End If
                ProgressBarUserStat.Visible = Not bReady
                ' The bar only follows the list's progress while it is more than StreamMaxValue
                ' below Maximum. With Maximum 100, updates stop once the value reaches 90, which
                ' leaves headroom for the stepped streams that share this bar.
                If ProgressBarUserStat.Value < (ProgressBarUserStat.Maximum - StreamMaxValue) Then ProgressBarUserStat.Value = myDevice.K5UserStat.GetProgressStatus
                ShowUserStat()                     '2402=9
                ' The slot stays set while not ready, and a device state of Writing keeps it set
                ' even when the transfer reports ready.
                DataRW(1) = Not bReady
                If bReady Then SetStatContent()
                If myDevice.StateUserStatRW = clsDeviceUVC.eStatePara.Writing Then
                    DataRW(1) = True
                End If
                ' After a finished write the user fields are filled with "0", not emptied, to show
                ' the now cleared counts.
                If myDevice.StateUserStatRW = clsDeviceUVC.eStatePara.WritingReady Then    'ready
                    myDevice.StateUserStatRW = clsDeviceUVC.eStatePara.None
                    DataRW(1) = False
                    ClearUserStat("0")
                    SetStatContent()           '30.12.2022
                End If
                If myDevice.StateUserStatRW = clsDeviceUVC.eStatePara.Abort Then           'Timeout...
                    myDevice.StateUserStatRW = clsDeviceUVC.eStatePara.None
                    DataRW(1) = False
                    MessageBox.Show(myDevice.MessageStateUserStaRW)
                End If
            End If

            ' Works like the user statistics slot, using K5Stat, K5StatCounter and Stat_stream.
            If DataRW(2) Then                     '2401=7
                bReady = myDevice.TransferReady(myDevice.K5Stat, False)
                If (myDevice.K5Stat.getanz = 0) Then
                    bReady = myDevice.TransferReady(myDevice.K5StatCounter, False)
                    If (myDevice.Stat_stream) Then bReady = False
                End If
                ' While the counter stream in slot 6 runs, that slot owns ProgressBarStat.
                ' Otherwise the bar shows counter-list progress until that transfer is ready, then
                ' K5Stat progress.
                If Not DataRW(6) Then
                    If Not myDevice.TransferReady(myDevice.K5StatCounter, False) Then
                        ProgressBarStat.Value = myDevice.K5StatCounter.GetProgressStatus
                    Else
                        ProgressBarStat.Value = myDevice.K5Stat.GetProgressStatus
                    End If
                End If

                ProgressBarStat.Visible = Not bReady
                ShowStat()                        '2401=3
                ShowStatCounter()                 '2409=10
                ' The bar is reset only after the completed values are drawn, so the next read
                ' starts from zero.
                If bReady Then ProgressBarStat.Value = 0
                DataRW(2) = Not bReady
                If bReady Then SetStatContent()
                If myDevice.StateStatRW = clsDeviceUVC.eStatePara.Writing Then
                    DataRW(2) = True
                End If
                If myDevice.StateStatRW = clsDeviceUVC.eStatePara.WritingReady Then   'ready
                    myDevice.StateStatRW = clsDeviceUVC.eStatePara.None
                    DataRW(2) = False
                    ClearStat()
                    SetStatContent()           '30.12.2022
                End If
                If myDevice.StateStatRW = clsDeviceUVC.eStatePara.Abort Then           'Timeout...
                    myDevice.StateStatRW = clsDeviceUVC.eStatePara.None
                    DataRW(2) = False
                    MessageBox.Show(myDevice.MessageStateStatRW)
                End If
            End If

            ' Slot 3 redraws the history on each pending tick and again on read completion; a
            ' finished write clears the history display instead.
            If DataRW(3) Then
                ShowHistory()
                If myDevice.StateHistRW = clsDeviceUVC.eStatePara.ReadingReady Then
                    myDevice.StateHistRW = clsDeviceUVC.eStatePara.None
                    DataRW(3) = False
                    ShowHistory()
                    SetStatContent()           '27.02.2023
                End If
                If myDevice.StateHistRW = clsDeviceUVC.eStatePara.WritingReady Then
                    myDevice.StateHistRW = clsDeviceUVC.eStatePara.None
                    DataRW(3) = False
                    ClearHistory()
                    SetStatContent()           '27.02.2023
                End If
                If myDevice.StateHistRW = clsDeviceUVC.eStatePara.Abort Then          'Timeout...
                    myDevice.StateHistRW = clsDeviceUVC.eStatePara.None
                    DataRW(3) = False
                    MessageBox.Show(myDevice.MessageStateHistRW)
                End If
            End If

            ' Readiness for the counter stream comes from the device's stream status call, not
            ' from TransferReady.
            If DataRW(6) Then
                bReady = myDevice.GetK9_Counter_Stream_Status(17)
                DataRW(6) = Not bReady
                ProgressBarStat.Visible = Not bReady
                ' StreamMaxValue serves as the per-tick step as well as a slot index. The bar
                ' grows by 10 on each tick up to its Maximum, e.g. ten ticks to fill a bar with
                ' Maximum 100, regardless of how much data has actually arrived.
                If ProgressBarStat.Value < ProgressBarStat.Maximum Then ProgressBarStat.Value = Math.Min(ProgressBarStat.Value + StreamMaxValue, ProgressBarStat.Maximum)
                ' Disabling the timer here only takes effect if no other slot is pending, because
                ' the loop at the end of the tick re-enables it whenever any slot is still set.
                If bReady Then
                    TimerK5.Enabled = False
                    ProgressBarStat.Value = 0
                    Dim anz As Integer = myDevice.K5StatCounter.getanz
                    ' The edit list grows only when it has fewer entries than the device list.
                    ' Each InfoNumber is added once, guarded by ItemAvail, then the group box is
                    ' laid out again. For example, with 3 edits and 5 counters of which 2 are new,
                    ' two edits are added.
                    If (myDevice.RalravioCounterEdit.GetAnz() < anz) Then
                        For ndx = 0 To anz - 1
                            Dim iKey As UShort = myDevice.K5StatCounter.ViewItemInfonumber(ndx).InfoNumber
                            If Not myDevice.RalravioCounterEdit.ItemAvail(iKey) Then
                                Dim sTxt As String = GetCounterText(iKey)
                                myDevice.RalravioCounterEdit.AddItem(myDevice.K5StatCounter.ViewItemInfonumber(ndx).InfoNumber, GetCounterText(myDevice.K5StatCounter.ViewItemInfonumber(ndx).InfoNumber))
                            End If
                        Next
                        ArrangeEdits(myDevice.RalravioCounterEdit, GrpBxCounter1, 0)
                    End If
                End If
            End If
            ' Slot 7 follows the user counter transfer. On completion it adds missing edits, lays
            ' them out and shows the counters.
            If DataRW(7) Then
                bReady = myDevice.TransferReady(myDevice.K5UserCounter, False)
                DataRW(7) = Not bReady
                ProgressBarUserStat.Visible = Not bReady
                If ProgressBarUserStat.Value < ProgressBarUserStat.Maximum Then ProgressBarUserStat.Value = Math.Min(ProgressBarUserStat.Value + StreamMaxValue, ProgressBarUserStat.Maximum)
                If bReady Then
                    TCStat.Enabled = True
                    TimerK5.Enabled = False
                    ProgressBarUserStat.Value = 0
                    Dim anz As Integer = myDevice.K5UserCounter.getanz
                    If (myDevice.UserCounterEdit.GetAnz() < anz) Then
                        For ndx = 0 To anz - 1
                            Dim iKey As UShort = myDevice.K5UserCounter.ViewItemInfonumber(ndx).InfoNumber
                            If Not myDevice.UserCounterEdit.ItemAvail(iKey) Then
                                Dim sTxt As String = GetCounterText(iKey)
                                myDevice.UserCounterEdit.AddItem(myDevice.K5UserCounter.ViewItemInfonumber(ndx).InfoNumber, GetCounterText(myDevice.K5UserCounter.ViewItemInfonumber(ndx).InfoNumber))
                            End If
                        Next
                        ArrangeEdits(myDevice.UserCounterEdit, GrpBxUserCounter1, 0)
                    End If
                    ShowUserCounter()
                End If
            End If
            ' Slot 8 follows the user max-value transfer. On completion it sets slot 9, and slot 9
            ' is checked later in this same tick, so the time-count stage is followed straight
            ' away.
            If DataRW(8) Then
                bReady = myDevice.TransferReady(myDevice.K5UserMaxValue, False)
                DataRW(8) = Not bReady
                ProgressBarUserStat.Visible = Not bReady

                If ProgressBarUserStat.Value < ProgressBarUserStat.Maximum Then ProgressBarUserStat.Value = Math.Min(ProgressBarUserStat.Value + StreamMaxValue, ProgressBarUserStat.Maximum)
                If bReady Then
                    DataRW(9) = True
                    TCStat.Enabled = True
                    TimerK5.Enabled = False
                    ProgressBarUserStat.Value = 0
                    Dim anz As Integer = myDevice.K5UserMaxValue.getanz
                    If (myDevice.UserMaxValueEdit.GetAnz() < anz) Then
                        For ndx = 0 To anz - 1
                            Dim iKey As UShort = myDevice.K5UserMaxValue.ViewItemInfonumber(ndx).InfoNumber
                            If Not myDevice.UserMaxValueEdit.ItemAvail(iKey) Then
                                Dim sTxt As String = GetMaxValueText(iKey)
                                myDevice.UserMaxValueEdit.AddItem(myDevice.K5UserMaxValue.ViewItemInfonumber(ndx).InfoNumber, GetMaxValueText(myDevice.K5UserMaxValue.ViewItemInfonumber(ndx).InfoNumber))
                            End If
                        Next
                    End If
                    showUserMaxValue()
                End If
            End If
            ' When the user time counts are ready, slot 1 is set again. Slot 1 has already been
            ' handled this tick, so user statistics readiness is evaluated and redrawn on the next
            ' tick.
            If DataRW(9) Then
                bReady = myDevice.TransferReady(myDevice.K5UserTimeCnt, False)
                DataRW(9) = Not bReady
                ProgressBarUserStat.Visible = Not bReady

                If ProgressBarUserStat.Value < ProgressBarUserStat.Maximum Then ProgressBarUserStat.Value = Math.Min(ProgressBarUserStat.Value + StreamMaxValue, ProgressBarUserStat.Maximum)
                If bReady Then
                    DataRW(1) = True
                    TCStat.Enabled = True
                    TimerK5.Enabled = False
                    ProgressBarUserStat.Value = 0
                    Dim anz As Integer = myDevice.K5UserTimeCnt.getanz
                    If (myDevice.UserTimeCntEdit.GetAnz() < anz) Then
                        For ndx = 0 To anz - 1
                            Dim iKey As UShort = myDevice.K5UserTimeCnt.ViewItemInfonumber(ndx).InfoNumber
                            If Not myDevice.UserTimeCntEdit.ItemAvail(iKey) Then
                                Dim sTxt As String = GetTimeCntText(iKey)
                                myDevice.UserTimeCntEdit.AddItem(myDevice.K5UserTimeCnt.ViewItemInfonumber(ndx).InfoNumber, GetTimeCntText(myDevice.K5UserTimeCnt.ViewItemInfonumber(ndx).InfoNumber))
                            End If
                        Next
                    End If
                    ShowUserTimeCnt()
                End If
            End If
            ' StreamMaxValue is used here only as the slot index for the max-value transfer.
            ' Unlike the counter slots, new edits are added without calling ArrangeEdits.
            If DataRW(StreamMaxValue) Then
                bReady = myDevice.TransferReady(myDevice.K5MaxValue, False)
                DataRW(StreamMaxValue) = Not bReady
                ProgressBarStat.Visible = Not bReady

                If ProgressBarStat.Value < ProgressBarStat.Maximum Then ProgressBarStat.Value = Math.Min(ProgressBarStat.Value + StreamMaxValue, ProgressBarStat.Maximum)
                If bReady Then
                    TCStat.Enabled = True
                    TimerK5.Enabled = False
                    ProgressBarStat.Value = 0
                    Dim anz As Integer = myDevice.K5MaxValue.getanz
                    If (myDevice.MaxValueEdit.GetAnz() < anz) Then
                        For ndx = 0 To anz - 1
                            Dim iKey As UShort = myDevice.K5MaxValue.ViewItemInfonumber(ndx).InfoNumber
                            If Not myDevice.MaxValueEdit.ItemAvail(iKey) Then
                                Dim sTxt As String = GetMaxValueText(iKey)
                                myDevice.MaxValueEdit.AddItem(myDevice.K5MaxValue.ViewItemInfonumber(ndx).InfoNumber, GetMaxValueText(myDevice.K5MaxValue.ViewItemInfonumber(ndx).InfoNumber))
                            End If
                        Next
                    End If
                    DataRW(StreamMaxValue) = False
                    ShowMaxValue()
                End If
            End If

            ' Slot StreamTimeCnt follows the time-count list in the same way as the max-value slot
            ' and shares ProgressBarStat with it.
            If DataRW(StreamTimeCnt) Then
                bReady = myDevice.TransferReady(myDevice.K5TimeCnt, False)
                DataRW(StreamTimeCnt) = Not bReady
                ProgressBarStat.Visible = Not bReady
                If ProgressBarStat.Value < ProgressBarStat.Maximum Then ProgressBarStat.Value = Math.Min(ProgressBarStat.Value + StreamMaxValue, ProgressBarStat.Maximum)
                If bReady Then
                    TCStat.Enabled = True
                    TimerK5.Enabled = False
                    ProgressBarStat.Value = 0
                    Dim anz As Integer = myDevice.K5TimeCnt.getanz
                    If (myDevice.TimeCntEdit.GetAnz() < anz) Then
                        For ndx = 0 To anz - 1
                            Dim iKey As UShort = myDevice.K5TimeCnt.ViewItemInfonumber(ndx).InfoNumber
                            If Not myDevice.TimeCntEdit.ItemAvail(iKey) Then
                                Dim sTxt As String = GetTimeCntText(iKey)
                                myDevice.TimeCntEdit.AddItem(myDevice.K5TimeCnt.ViewItemInfonumber(ndx).InfoNumber, GetTimeCntText(myDevice.K5TimeCnt.ViewItemInfonumber(ndx).InfoNumber))
                            End If
                        Next
                    End If
                    ShowTimeCnt()
                End If
            End If
            ' The output history is shown only once the device reports the read as finished.
            ' Nothing is drawn while the read is pending.
            If DataRW(RWOutputStat) Then
                If myDevice.StateOutputRW = clsDeviceUVC.eStatePara.ReadingReady Then

                    myDevice.StateOutputRW = clsDeviceUVC.eStatePara.None
                    DataRW(RWOutputStat) = False
                    ShowOutputHistory()
                End If
                If myDevice.StateOutputRW = clsDeviceUVC.eStatePara.Abort Then             'Timeout...
                    myDevice.StateOutputRW = clsDeviceUVC.eStatePara.None
                    DataRW(RWOutputStat) = False
                    MessageBox.Show(myDevice.MessageStateOutputRW)
                End If
            End If

            ' The events are shown once when the read finishes, followed by the statistics content
            ' refresh used by the other statistics slots.
            If DataRW(RWEventStat) Then
                If myDevice.StateEventRW = clsDeviceUVC.eStatePara.ReadingReady Then   'ready
                    myDevice.StateEventRW = clsDeviceUVC.eStatePara.None
                    DataRW(RWEventStat) = False
                    ShowEvents()
                    SetStatContent()
                End If
                If myDevice.StateEventRW = clsDeviceUVC.eStatePara.Abort Then          'Timeout...
                    myDevice.StateEventRW = clsDeviceUVC.eStatePara.None
                    DataRW(RWEventStat) = False
                    MessageBox.Show(myDevice.MessageStateEventRW)
                End If
            End If

            ' Buttons are refreshed after all state changes. The timer is then switched off and
            ' turned back on if any slot is still set, which makes this loop the final word on
            ' whether polling continues.
            Disable_enable_buttons()
            TimerK5.Enabled = False
            For ndx = 0 To DataRW.Length - 1
                If DataRW(ndx) Then
                    TimerK5.Enabled = True          'Break
                    Exit For
                End If
            Next ndx
        End If
    End Sub
    ''' <summary>
    ''' Resets the controls that sit directly on the page and those one level down inside
    ''' GroupBoxes; deeper nesting is not visited. Inside group boxes only visible controls are
    ''' cleared and enabled, but every TextBox gets black text. Members are reached late-bound
    ''' through Object. Any exception ends the pass silently, leaving the remaining controls as they
    ''' were.
    ''' </summary>
    Private Sub ClearTabPage(ByRef aTabPage As TabPage)
        Dim MyObject As Object
        Dim MyObject1 As Object
        Dim aTextBox As TextBox
        Dim aEdit As ComboBox
        Dim aLabel As Label

        Try
            For Each MyObject In aTabPage.Controls
                If TypeOf (MyObject) Is ComboBox Then
                    MyObject.SelectedIndex = -1
                    MyObject.enabled = True
                End If
                If TypeOf (MyObject) Is TextBox Then
                    MyObject.Text = ""
                    MyObject.enabled = True
                    aTextBox = MyObject
                    aTextBox.ForeColor = Color.Black
                End If

                If TypeOf (MyObject) Is Label Then
                    MyObject.enabled = True
                End If
                If TypeOf (MyObject) Is GroupBox Then
                    For Each MyObject1 In CType(MyObject, GroupBox).Controls
                        If TypeOf (MyObject1) Is ComboBox Then
                            aEdit = MyObject1
                            If (aEdit.Visible) Then
                                MyObject1.SelectedIndex = -1
                                MyObject1.enabled = True
                            End If
                        End If
                        If TypeOf (MyObject1) Is TextBox Then
                            aTextBox = MyObject1
                            aTextBox.ForeColor = Color.Black
                            If (aTextBox.Visible) Then
                                MyObject1.Text = ""
                                MyObject1.enabled = True
                            End If
                        End If
                        If TypeOf (MyObject1) Is Label Then
                            aLabel = MyObject1
                            If (aLabel.Visible) Then
                                MyObject1.enabled = True
                            End If
                        End If
                    Next
                End If
            Next
        Catch ex As Exception
        End Try

    End Sub
    ''' <summary>
    ''' Parameter clearing covers only the limits tab page.
    ''' </summary>
    Private Sub ClearParameter()
        ClearTabPage(TbPgLimits)

    End Sub
    ''' <summary>
    ''' Ignored while slot 0 is pending. Old values and inf are cleared before the request, so
    ''' nothing stale remains if the read fails to start. The bar maximum is set to the item count
    ''' minus one.
    ''' </summary>
    Private Sub BtnParasRead_Click(sender As Object, e As EventArgs) Handles BtnParasRead.Click
        If DataRW(0) Then Exit Sub
        ClearParameter()
        inf.Clear()

        If myDevice.StartReadParas Then
            DataRW(0) = True
            TimerK5.Enabled = True
            ProgBarParas.Visible = False
            ProgBarParas.Value = 0
            ProgBarParas.Maximum = myDevice.K5Paras.ViewItemInfonumber.Length - 1
        End If
    End Sub
    ''' <summary>
    ''' Copies dialog values into each parameter's write data. Only infonumber 4366 has a mapping,
    ''' taken from cbbxP4366's selected index. Any other infonumber in the list produces a message
    ''' naming it and is not converted.
    ''' </summary>
    Private Sub Paras_from_dlg()
        Dim iNr As Integer
        Dim ndx As Integer
        For ndx = 0 To myDevice.K5Paras.ViewItemInfonumber.Length - 1
            With myDevice.K5Paras.ViewItemInfonumber(ndx)
                iNr = .InfoNumber
                Select Case iNr
                    Case 4366
                        myDevice.K5Paras.ConvertToWritedata(.InfoNumber, cbbxP4366.SelectedIndex)
                    Case Else
                        MessageBox.Show("Unbehandelte Infonummer(Paras_from_dlg): " + iNr.ToString())
                End Select
            End With
        Next
    End Sub
    ''' <summary>
    ''' Switches to tab ndx first, so the control is on the visible page before focus is requested.
    ''' Focus is only requested when the control can take it.
    ''' </summary>
    Private Sub ColorInvalidCbbx(ByRef aCbbx As ComboBox, ndx As Integer)
        TCParameter.SelectTab(ndx)
        If (aCbbx.CanFocus) Then
            aCbbx.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Empty text or "??" fails at once without a range check; any other text is converted with
    ''' CDbl and checked by ValidateUserData. On failure the tab is selected, empty text becomes
    ''' "??" and turns red. For example, "" becomes a red "??", and a later call on "??" fails
    ''' immediately.
    ''' </summary>
    Private Function ValidateTxtBx(iNr As UShort, ByRef aTextBox As TextBox, ndx As Integer) As Boolean
        Dim ret As Boolean = False
        aTextBox.ForeColor = Color.Black
        ret = aTextBox.Text <> "" And aTextBox.Text <> "??"

        If (ret) Then ret = myDevice.K5Paras.ValidateUserData(iNr, CDbl(aTextBox.Text))
        If Not (ret) Then
            TCParameter.SelectedIndex = ndx
            If (aTextBox.Text = "") Then aTextBox.Text = "??"
            aTextBox.ForeColor = Color.Red
            If (aTextBox.CanFocus) Then
                aTextBox.Focus()
            End If
        End If
        Return ret
    End Function
    ''' <summary>
    ''' No selection (index -1) fails at once. Otherwise the selected index itself is the value
    ''' passed to the range check.
    ''' </summary>
    Private Function ValidateCbBx(iNr As UShort, ByRef aCbbx As ComboBox, ndx As Integer) As Boolean
        Dim ret As Boolean = False
        ret = aCbbx.SelectedIndex >= 0
        If (ret) Then ret = myDevice.K5Paras.ValidateUserData(iNr, CInt(aCbbx.SelectedIndex))
        If Not (ret) Then
            ColorInvalidCbbx(aCbbx, ndx)
        End If
        Return ret
    End Function
    Private Function validate_Paras() As Boolean
        Dim ndx As Integer = 0
        Dim bValid As Boolean = True

        ndx = TCParameter.TabPages.IndexOf(TbPgLimits)

        Return True
    End Function
    ''' <summary>
    ''' Default selection index for the only parameter combo box on the form.
    ''' </summary>
    Private Sub set_default_Paras()

        cbbxP4366.SelectedIndex = 1
    End Sub
    ''' <summary>
    ''' Empty text returns False without a message. A non-empty value below zero shows a message,
    ''' moves focus back to the box and also returns False.
    ''' </summary>
    Private Function Check_textBox(ByRef aBox As TextBox) As Boolean
        Dim val As Integer
        Dim Result As Boolean = False

        If aBox.Text <> "" Then
            Result = True
            val = CInt(aBox.Text)
            If val < 0 Then
                MessageBox.Show("Parametervalue is missing")

                aBox.Focus()
                Result = False
            End If
        End If
        Return Result
    End Function
    ''' <summary>
    ''' Joins the three texts with CR LF line breaks and returns True only when the user answers
    ''' Yes.
    ''' </summary>
    Private Function showMessageResult(Text1 As String, text2 As String, text3 As String) As Boolean
        Dim msg As String = Text1 + Chr(13) + Chr(10)
        msg = msg + text2 + Chr(13) + Chr(10)
        msg += text3

        Return MessageBox.Show(msg, "Wrong parameter settings", MessageBoxButtons.YesNo) = DialogResult.Yes
    End Function
    Private Function check_Paras() As Boolean
        Dim words() As String
        Dim msg As String = ""
        Dim bCheck As Boolean = True

        words = Split(Text, "(", 2)
        Return bCheck
    End Function

    ''' <summary>
    ''' The order matters: the pending guard, validation, copying the dialog into Writedata, the
    ''' change check, the PIN dialog, marking the changed items and starting the write. bCheck
    ''' starts True and is cleared by checkParaUpdate when any item differs, so True means there is
    ''' nothing to send.
    ''' </summary>
    Private Sub BtnParasWrite_Click(sender As Object, e As EventArgs) Handles BtnParasWrite.Click
        Dim ndx As Integer
        Dim bCheck As Boolean = True

        If DataRW(0) Then Exit Sub
        If Not validate_Paras() Then
            MessageBox.Show(msg("msgValidate"))
            Exit Sub
        End If
        If Not check_Paras() Then
            MessageBox.Show(msg("msgParaCont"))
            Exit Sub
        End If
        Paras_from_dlg()
        checkParaUpdate(myDevice.K5Paras, bCheck)
        If bCheck Then
            MessageBox.Show(msg("msgNoDataChanged"))
            Exit Sub
        End If
        Dim dlg As New frmPasswordDlg
        Dim upin As UShort
        dlg.ShowDialog()
        ' The PIN is stored on the device before StartWriteParas, and slot 0 takes whether any
        ' item was marked for writing.
        If dlg.Match > 0 Then
            upin = CUShort(dlg.Password)
            myDevice.DevicePin = upin
            TimerK5.Enabled = True
            DataRW(0) = prepareParasToWrite(myDevice.K5Paras)
            myDevice.StartWriteParas()
        End If
        dlg.Dispose()
    End Sub
    ''' <summary>
    ''' retValue is only ever set to False and never to True, so the caller must pass True. An item
    ''' counts as changed when Busdata differs from Writedata or LoadProjectContent is set, and the
    ''' first such item ends the scan.
    ''' </summary>
    Private Sub checkParaUpdate(ByRef K5ParaArea As clsDeviceUVC.clsListInfonumbers, ByRef retValue As Boolean)
        Dim ndx As Integer
        For ndx = 0 To K5ParaArea.ViewItemInfonumber.Length - 1
            If Not (K5ParaArea.ViewItemInfonumber(ndx).Busdata = K5ParaArea.ViewItemInfonumber(ndx).Writedata) Or K5ParaArea.ViewItemInfonumber(ndx).LoadProjectContent Then
                retValue = False
                Exit For
            End If
        Next ndx
    End Sub
    ''' <summary>
    ''' Uses the same change test as checkParaUpdate but visits every item, marking each changed one
    ''' DataValid False. For example, with three items of which one differs, that item is
    ''' invalidated and the function returns True.
    ''' </summary>
    Private Function prepareParasToWrite(ByRef K5ParaArea As clsDeviceUVC.clsListInfonumbers) As Boolean
        Dim isset As Boolean = False
        Dim ndx As Integer
        For ndx = 0 To K5ParaArea.ViewItemInfonumber.Length - 1
            If Not (K5ParaArea.ViewItemInfonumber(ndx).Busdata = K5ParaArea.ViewItemInfonumber(ndx).Writedata) Or K5ParaArea.ViewItemInfonumber(ndx).LoadProjectContent Then
                K5ParaArea.ViewItemInfonumber(ndx).DataValid = False
                isset = True
            End If
        Next ndx
        Return isset
    End Function
    ''' <summary>
    ''' Sets each TextBox directly inside the four user containers to sText. The form passes ""
    ''' before a read and "0" after a finished write.
    ''' </summary>
    Private Sub ClearUserStat(sText As String)
        Dim MyObject As Object
        For Each MyObject In PanelUserErrors1.Controls
            If TypeOf (MyObject) Is TextBox Then
                MyObject.Text = sText
            End If
        Next
        For Each MyObject In GrpBxUserCounter1.Controls
            If TypeOf (MyObject) Is TextBox Then
                MyObject.Text = sText
            End If
        Next
        For Each MyObject In GrpBxUserMaxValue.Controls
            If TypeOf (MyObject) Is TextBox Then
                MyObject.Text = sText
            End If
        Next
        For Each MyObject In GrpBxUserTimeCnt.Controls
            If TypeOf (MyObject) Is TextBox Then
                MyObject.Text = sText
            End If
        Next

    End Sub

    ''' <summary>
    ''' Does nothing if any of the four user slots is pending. All four are set together only when
    ''' the device accepts the read request.
    ''' </summary>
    Private Sub BtnReadUserStat_Click(sender As Object, e As EventArgs) Handles BtnReadUserStat.Click
        If DataRW(1) Or DataRW(7) Or DataRW(8) Or DataRW(9) Then Exit Sub
        ClearUserStat("")
        If myDevice.StartReadCompleteUserStat Then
            DataRW(1) = True
            DataRW(7) = True
            DataRW(8) = True
            DataRW(9) = True
            TimerK5.Enabled = True
        End If
    End Sub
End Class
