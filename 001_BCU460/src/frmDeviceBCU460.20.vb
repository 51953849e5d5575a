Partial Public Class frmDeviceBCU460

#Region "Form"
    ''' <summary>
    ''' The language is stored on Trans first, then Trans.SetLanguage relabels this form's controls
    ''' with it; the empty object array passes no further controls along.
    ''' </summary>
    Public Sub SetLanguage(Optional ByVal lang As clsDLLMLSupport.eLanguage = clsDLLMLSupport.eLanguage.Deutsch) Implements PrideToInterfaces.iSetLanguage.SetLanguage
        ' Set before the form is relabelled, so all of that runs with the new language selected.
        Trans.CurrentLanguage = lang
        Trans.SetLanguage(Me, New Object() {}, lang)
    End Sub

    ''' <summary>
    ''' The property is write-only. Setting it stores the key in vId, and vId is also the argument
    ''' of frmClosing and frmGotFocus. The same text is shown in the window title and in Label1.
    ''' </summary>
    Public WriteOnly Property Id() As String
        Set(value As String)
            vId = value
            Me.Text = vId
            Me.Label1.Text = vId
        End Set
    End Property

    ''' <summary>
    ''' The timers are stopped before the edit lists are freed so that no tick writes into them
    ''' afterwards.
    ''' </summary>
    Private Sub frmDeviceBCU460_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' TimerK5 and TimerWSAccess are stopped together with the polling timer, so no pending
        ' transfer or login expiry runs against a form that is closing.
        TimerProzesswerte.Enabled = False
        TimerK5.Enabled = False
        TimerWSAccess.Enabled = False
        For Each edits As clsDeviceBCU460.clsListEditVisuItems In New clsDeviceBCU460.clsListEditVisuItems() {myDevice.ProcessEdit, myDevice.UserStatEdit, myDevice.UserCounterEdit,
                myDevice.UserMaxValueEdit, myDevice.UserTimeCntEdit, myDevice.UserOutputCounterEdit, myDevice.RalravioStatEdit, myDevice.RalravioCounterEdit,
                myDevice.MaxValueEdit, myDevice.TimeCntEdit, myDevice.OutputCounterEdit, myDevice.OutputModulCounterEdit}
            ' Any list that is already Nothing is skipped, so closing twice or closing before a
            ' list was built does not fail.
            If Not IsNothing(edits) Then edits.FreeItems()
        Next
        myDevice.ProcessEdit = Nothing
        myDevice.UserStatEdit = Nothing
        myDevice.UserCounterEdit = Nothing
        myDevice.UserMaxValueEdit = Nothing
        myDevice.UserTimeCntEdit = Nothing
        myDevice.UserOutputCounterEdit = Nothing
        myDevice.RalravioStatEdit = Nothing
        myDevice.RalravioCounterEdit = Nothing
        myDevice.MaxValueEdit = Nothing
        myDevice.TimeCntEdit = Nothing
        myDevice.OutputCounterEdit = Nothing
        myDevice.OutputModulCounterEdit = Nothing
        ' Clearing the first K1 flag is the same step TC_SelectedIndexChanged takes when the live
        ' frame is no longer wanted; the online branch of ReceiveMyMessage sets it to 1.
        myDevice.LogData.K1Data(0) = 0
        ' After this the device stops calling into this form. The host is told last, once all
        ' cleanup has run.
        RemoveHandler myDevice.SendMyMessage, AddressOf ReceiveMyMessage
        RaiseEvent frmClosing(vId)
    End Sub

    Private Sub frmDeviceBCU460_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.GotFocus, Me.Activated
        ' Both focus and activation report the same vId, so the host hears of the form once for
        ' each of these events.
        RaiseEvent frmGotFocus(vId)
    End Sub

    ''' <summary>
    ''' Host messages: online state, login (key type and user id), name and WS order path.
    ''' </summary>
    Private Sub ReceiveMyMessage(ByVal sender As Object, ByVal e As Types.messageEventArgs)
        Select Case e.wMessage
            Case e_MessageId.NAME_CHANGED
                SetFrmText()
            Case e_MessageId.LOGIN_CHANGED
                ' lParam carries the key type and wParam the user id. CUShort throws an
                ' OverflowException if wParam lies outside 0 to 65535.
                myDevice.Key_Type = e.lParam
                myDevice.Key_UserID = CUShort(e.wParam)
                Disable_enable_buttons()
            Case e_MessageId.OFFLINE_ONLINE_STATUS
                Disable_enable_buttons()
                ' The hardware parameters are read once when the device comes online, and only
                ' while their read flag in aDataRead(2) is still False.
                If myDevice.Identification.BeOnline And Not aDataRead(2) Then BtnReadHWParas_Click(Me, EventArgs.Empty)
                ' Polling starts only when the process-value tab is showing. Old values are
                ' cleared first so nothing from before going online stays visible, and the timeout
                ' count starts again from zero.
                If myDevice.Identification.BeOnline And TC.SelectedIndex = 0 Then
                    ResetProcessvalues()
                    myDevice.LogData.K1Data(0) = 1
                    myDevice.SendMessage2Device(0, e_MessageId.START_K1, myDevice.K1Typ, myDevice.K1Version)
                    TimerProzesswerte.Enabled = True
                    iCountTimeout = 0
                End If
            Case e_MessageId.TEMPERATURE_DISPLAY_CHANGED
                ' Both max-value panels take the unit of the current temperature display.
                changeLabel(pnlUserMaxValue, myDevice.TempAnz.Unit)
                changeLabel(pnlMaxValue, myDevice.TempAnz.Unit)
            Case e_MessageId.WS_ORDER_PATH
                myDevice.WSOrderPath = e.sParam
            Case e_MessageId.START_K1
                ' The form's own request to the host; nothing to do here.
            Case Else
                ' Any other message only refreshes which buttons are enabled.
                Disable_enable_buttons()
        End Select
    End Sub

    Private Sub TC_SelectedIndexChanged(sender As Object, e As EventArgs) Handles TC.SelectedIndexChanged
        ' Process values are polled only while their tab is shown.
        If TC.SelectedIndex <> 0 Then
            ' Leaving the tab stops the timer and clears the K1 flag, so the live frame is no
            ' longer requested. Nothing in this handler starts polling again when tab 0 is
            ' reselected.
            TimerProzesswerte.Enabled = False
            myDevice.LogData.K1Data(0) = 0
        End If
        Disable_enable_buttons()
    End Sub

    Private Sub TbPgAir_Resize(sender As Object, e As EventArgs) Handles TbPgAir.Resize
        ' AutoScroll is set again on every resize of these two pages.
        TbPgAir.AutoScroll = True
    End Sub

    Private Sub TbPgExtras2_Resize(sender As Object, e As EventArgs) Handles TbPgExtras2.Resize
        TbPgExtras2.AutoScroll = True
    End Sub
#End Region

#Region "Process values"
    ''' <summary>
    ''' Asks the device for the live frame (K1) and shows the last one that arrived. No frame is
    ''' asked for while a transfer runs (TimerK5), since a write's login goes through K1 too.
    ''' </summary>
    Private Sub TimerProzesswerte_Tick(sender As Object, e As EventArgs) Handles TimerProzesswerte.Tick
        ' The counter grows on every tick and falls back to 0 only when a valid frame is found
        ' below.
        iCountTimeout += 1
        ' A request is sent only while online, with an interface present and no K5 transfer in
        ' progress. The display update below still runs from whatever frame is stored.
        If myDevice.Identification.BeOnline And Not IsNothing(myDevice.myDataInterface) And Not TimerK5.Enabled Then
            myDevice.myDataInterface.DataExchangeRequest(myDevice, &H1, New Byte() {5, 1})
        End If
        ' The tick shows nothing while there is no frame yet, or while the stored one is invalid;
        ' ResetProcessvalues marks it invalid.
        If IsNothing(myDevice.K1Data) OrElse Not myDevice.K1Data.DataValid Then Exit Sub
        iCountTimeout = 0
        With myDevice.K1Data
            ' The two display bytes are turned into characters by their code values; for example
            ' 48 and 49 give "01".
            RTBxAnzeige.Text = ChrW(CInt(.Anzeige(0))) & ChrW(CInt(.Anzeige(1)))
            ' The process edit list is filled by index from 1 to 9, in the order of these fields.
            ' Index 0 is not written here.
            myDevice.ProcessEdit.SetEdit(1, .Netzspannung)
            myDevice.ProcessEdit.SetEdit(2, .Temperatur)
            myDevice.ProcessEdit.SetEdit(3, .Restlaufzeit)
            myDevice.ProcessEdit.SetEdit(4, .StatusCom)
            myDevice.ProcessEdit.SetEdit(5, .Flammenstrom)
            myDevice.ProcessEdit.SetEdit(6, .Flammenstrom2)
            myDevice.ProcessEdit.SetEdit(7, .Bus_Eingang_0)
            myDevice.ProcessEdit.SetEdit(8, .Bus_Ausgang_1)
            myDevice.ProcessEdit.SetEdit(9, .Bus_Ausgang_0)
            txtBxPrMainVoltage.Text = .Netzspannung.ToString
            txtBxPrTemp.Text = .Temperatur.ToString
            TxtBxFlammenstrom.Text = .Flammenstrom.ToString
            TxtBxFlammenstrom2.Text = .Flammenstrom2.ToString
            TxtBxRestlaufzeit.Text = .Restlaufzeit.ToString
            TxtBxFCode.Text = .FCode.ToString
            TxtBxWCode.Text = .WCode.ToString
            TxtBxGeraeteStatus.Text = .StatusGeraet.ToString
            TxtBxBetriebsStatus.Text = .StatusBrenner.ToString
            TxtBxHBModus.Text = .ModusHB.ToString
            TxtBxHBStep.Text = .StepHB.ToString
            ' Manual mode can be switched on (optical interface only) while the device is in no
            ' manual mode, and off once it is in one (mode 3 and up).
            BtnActivateHB.Enabled = .ModusHB = 0 And myDevice.InterfaceTyp = e_Interface_Typ.Optisch
            ' The deactivate button follows the manual mode only; it is not tied to the interface
            ' type.
            BtnDeactivateHB.Enabled = .ModusHB > 2
            ChckBxStart.Checked = .EingangStart
            ChckBxVentilation.Checked = .EingangVentilieren
            ChckBxReset.Checked = .EingangReset
            ChkBxStart2.Checked = .EingangStart_HB
            ChkBxMenox.Checked = .EingangMenox
            ChckBxTC_POC.Checked = .EingangTC_POC
            ChckBxSK.Checked = .EingangSK
            ChckBxDWLuft.Checked = .EingangDW_Luft
            ChckBxDWPurge.Checked = .EingangDW_Purge
            ChckBxDI_HT.Checked = .EingangDI_HT
            ChckBxPurge.Checked = .EingangPurge
            chckBxOpt5.Checked = .EingangOpt5
            chckbxRMKlappe.Checked = .EingangRM_Klappe
            ChckBxOpt1.Checked = .EingangOpt1
            ChckBxOpt2.Checked = .EingangOpt2
            ChckBxOpt3.Checked = .EingangOpt3
            ChckBxOpt4.Checked = .EingangOpt4
            ChckBxFremdlicht.Checked = .EingangFremdlicht1
            ChckBxFremdlicht2.Checked = .EingangFremdlicht2
            ChckBxNetz.Checked = .eNetz_AC_bit
            ChckBxTA_ON_OFF.Checked = .eTA_on_off_taster
            ChckBxTA_Info.Checked = .eTA_infotaste_bit
            ChckBxFlamme.Checked = .Flammenbit1
            ChckBxFlamme2.Checked = .Flammenbit2
            ChckBxZuendung.Checked = .AusgangZuendung
            ChkBxLuftHL.Checked = .AusgangLuft
            ChckBxV1.Checked = .AusgangV1
            chckbxv2.Checked = .AusgangV2
            ChckBxV3.Checked = .AusgangV3
            ChckBxV4.Checked = .AusgangV4
            ChckBxBetriebsmeldung.Checked = .AusgangBetriebsmeldung
            ChkBxBetr_Stoer.Checked = .AusgangBereit_NichtStoerung
            ChckBxStoermeldung.Checked = .AusgangStoermeldung
            ChkBxBetrieb1.Checked = .AusgangBetrieb1
            ChkBxBetrieb2.Checked = .AusgangBetrieb2
            ChckBxKlappeAUF.Checked = .AusgangKlappeAuf
            ChckBxKlappeZU.Checked = .AusgangKlappeZu
            ChckBxKlappeZUEND.Checked = .AusgangKlappeZuend
            ChckBxReglerfreigabe.Checked = .AusgangRegfrei
            ' The manual-mode Up/Down (Anlauf) commands are allowed while the controller is
            ' released.
            bRegfreigabe = .AusgangRegfrei
            ' Both flags take the same bit on every valid frame, so they always agree after a
            ' tick.
            bRegfreigabeButtons = .AusgangRegfrei
        End With
    End Sub

    Private Sub ResetProcessvalues()
        ' Marking the frame invalid makes the next tick skip the display until a fresh frame
        ' arrives.
        If Not IsNothing(myDevice.K1Data) Then myDevice.K1Data.DataValid = False
        If IsNothing(myDevice.ProcessEdit) Then Exit Sub
        ' The loop stops at GetAnz - 2, so it clears every edit except the last one in the list.
        For i As Integer = 0 To myDevice.ProcessEdit.GetAnz - 2
            myDevice.ProcessEdit.EditVisuItems(i).Edit.Text = ""
        Next
    End Sub
#End Region

#Region "Statistics"
    ''' <summary>
    ''' Lays the visible items out in three columns (as the other plug-ins do).
    ''' </summary>
    Private Sub ArrangeEdits(ByRef ListEditVisuItems As clsDeviceBCU460.clsListEditVisuItems, ByRef aGroupBox As Object)
        Const ColEditWidth As Integer = 50
        Const ColLabelWidth As Integer = 220
        Const ColGap As Integer = 5
        Const RowEditHeight As Integer = 19
        Dim visible As Integer = ListEditVisuItems.GetVisibleAnz
        ' Ceiling division into three columns. With 7 visible items, (7 + 2) \ 3 = 3 rows, placed
        ' as columns of 3, 3 and 1. With no visible items there is still at least 1 row.
        Dim RowCount As Integer = Math.Max(1, (visible + 2) \ 3)
        Dim actCol As Integer = 0
        Dim actRow As Integer = 0
        For i = 0 To ListEditVisuItems.GetAnz - 1
            ' Items that are Nothing or have an empty Text are skipped and take no slot, so the
            ' columns close up without gaps.
            If Not IsNothing(ListEditVisuItems.EditVisuItems(i)) AndAlso ListEditVisuItems.EditVisuItems(i).Text <> "" Then
                ' One column is 50 + 2*5 + 220 = 280 pixels wide, so the columns start at left 5,
                ' 285 and 565.
                Dim aLeftPos As Integer = ColGap + actCol * (ColEditWidth + 2 * ColGap + ColLabelWidth)
                With ListEditVisuItems.EditVisuItems(i).Edit
                    .Parent = aGroupBox
                    ' The edit's top is 14 and the label's is 15, one pixel lower, at the same row
                    ' step of 19.
                    .Top = actRow * RowEditHeight + 14
                    .Left = aLeftPos
                    .Width = ColEditWidth
                    .Height = RowEditHeight
                    .BackColor = System.Drawing.SystemColors.Control
                    .TabStop = False
                    .ReadOnly = True
                End With
                With ListEditVisuItems.EditVisuItems(i).Label
                    .Parent = aGroupBox
                    .Top = actRow * RowEditHeight + 15
                    ' The label begins 5 pixels right of its edit, which is 55 pixels from the
                    ' column start.
                    .Left = aLeftPos + ColEditWidth + ColGap
                    .Height = RowEditHeight
                    .Width = ColLabelWidth
                    .Text = ListEditVisuItems.EditVisuItems(i).Text
                End With
                actRow += 1
                ' When the row count is reached, the next item goes to the top of the next column.
                If actRow >= RowCount Then
                    actCol += 1
                    actRow = 0
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Shows each valid item of a statistics list in its edit list, adding the edit the first
    ''' time; the panel is laid out again once the last item is valid.
    ''' </summary>
    Private Sub ShowStatList(ByVal aList As clsDeviceBCU460.clsListInfonumbers, ByVal edits As clsDeviceBCU460.clsListEditVisuItems, ByVal panel As Control, ByVal prefix As String)
        ' Or evaluates both tests, which does no harm here because IsNothing has no side effects.
        ' If either list is missing, nothing is shown.
        If IsNothing(aList) Or IsNothing(edits) Then Exit Sub
        Dim added As Boolean = False
        For j As Integer = 0 To aList.getanz - 1
            With aList.ViewItemInfonumber(j)
                If .DataValid Then
                    ' Edits are keyed by info number. The first valid value of a number creates
                    ' its edit, labelled with the prefix; for example prefix "F" and number 42
                    ' give "F 42".
                    If Not edits.ItemAvail(.InfoNumber) Then
                        edits.AddItem(.InfoNumber, prefix & " " & .InfoNumber.ToString)
                        added = True
                    End If
                    ' The value is written on every call, so an edit always shows the last valid
                    ' data of its number.
                    edits.SetEdit(.InfoNumber, .Userdata)
                End If
            End With
        Next
        ' The layout runs again when an edit was added, or when the list's last item is valid, so
        ' the panel is rebuilt once the whole list has arrived.
        If added Or (aList.getanz > 0 AndAlso aList.ViewItemInfonumber(aList.getanz - 1).DataValid) Then ArrangeEdits(edits, panel)
    End Sub

    Private Sub ShowUserStatError()
        ' Each Show method below pairs one K5 list with its edit list, its panel and its label
        ' prefix. The fault lists use "F", the counters "[n]", the maxima "Max" and the time
        ' counters "[h]".
        ShowStatList(myDevice.K5UserStat, myDevice.UserStatEdit, PanelUserErrors1, "F")
    End Sub
    Private Sub ShowUserCounter()
        ShowStatList(myDevice.K5UserCounter, myDevice.UserCounterEdit, pnlUserCounter, "[n]")
    End Sub
    Private Sub showUserMaxValue()
        ShowStatList(myDevice.K5UserMaxValue, myDevice.UserMaxValueEdit, pnlUserMaxValue, "Max")
    End Sub
    Private Sub ShowUserTimeCnt()
        ShowStatList(myDevice.K5UserTimeCnt, myDevice.UserTimeCntEdit, pnlUserTimeCnt, "[h]")
    End Sub
    Private Sub showUserOutputCounter()
        ShowStatList(myDevice.K5UserOutputCounter, myDevice.UserOutputCounterEdit, pnlUserOutputCounter, "[n]")
    End Sub
    Private Sub ShowStatError()
        ' The device statistics use the same prefixes as the user statistics above, but their own
        ' lists, edits and panels.
        ShowStatList(myDevice.K5Stat, myDevice.RalravioStatEdit, PanelErrors1, "F")
    End Sub
    Private Sub ShowStatCounter()
        ShowStatList(myDevice.K5StatCounter, myDevice.RalravioCounterEdit, pnlCounter, "[n]")
    End Sub
    Private Sub ShowMaxValue()
        ShowStatList(myDevice.K5MaxValue, myDevice.MaxValueEdit, pnlMaxValue, "Max")
    End Sub
    Private Sub ShowTimeCnt()
        ShowStatList(myDevice.K5TimeCnt, myDevice.TimeCntEdit, pnlTimeCnt, "[h]")
    End Sub
    Private Sub showOutputCounter()
        ShowStatList(myDevice.K5OutputCounter, myDevice.OutputCounterEdit, pnlOutputCounter, "[n]")
    End Sub

    ''' <summary>
    ''' Each output counter is a low word (n) and a high word (n + 1); only the low word has an
    ''' edit, which shows low + 65536 * high.
    ''' </summary>
    Private Sub ShowOutputModulStat()
        Dim list As clsDeviceBCU460.clsListInfonumbers = myDevice.K5StatOutputModulCounter
        ' Edits are created only while the edit list holds at most one item and the source list
        ' has data, so later calls only update values. Step 2 creates one edit for each low word,
        ' at the even indices.
        If myDevice.OutputModulCounterEdit.GetAnz <= 1 And list.getanz > 0 Then
            For j As Integer = 0 To list.getanz - 1 Step 2
                myDevice.OutputModulCounterEdit.AddItem(list.ViewItemInfonumber(j).InfoNumber, "[n] " & list.ViewItemInfonumber(j).InfoNumber.ToString)
            Next
            ' The layout runs once, right after the edits are created, and not on later value
            ' updates.
            ArrangeEdits(myDevice.OutputModulCounterEdit, GrpBxPowerModul)
        End If
        ' Pairs are read as (0, 1), (2, 3) and so on, and a pair is shown only when both words are
        ' valid. For example low 100 and high 2 show 100 + 131072 = 131172. A trailing low word
        ' without a high word is never shown.
        For j As Integer = 1 To list.getanz - 1 Step 2
            If list.ViewItemInfonumber(j).DataValid And list.ViewItemInfonumber(j - 1).DataValid Then
                myDevice.OutputModulCounterEdit.SetEdit(list.ViewItemInfonumber(j - 1).InfoNumber, list.ViewItemInfonumber(j - 1).Userdata + 65536 * list.ViewItemInfonumber(j).Userdata)
            End If
        Next
    End Sub

    ''' <summary>
    ''' The ten newest faults with the operating hour each happened at, and the current operating
    ''' hours (3458 low word, 3459 high word).
    ''' </summary>
    Private Sub ShowHistory()
        Dim errors() As TextBox = {TxtBxError1, TxtBxError2, TxtBxError3, TxtBxError4, TxtBxError5, TxtBxError6, TxtBxError7, TxtBxError8, TxtBxError9, TxtBxError10}
        Dim hours() As TextBox = {TxtBxErrorHour1, TxtBxErrorHour2, TxtBxErrorHour3, TxtBxErrorHour4, TxtBxErrorHour5, TxtBxErrorHour6, TxtBxErrorHour7, TxtBxErrorHour8, TxtBxErrorHour9, TxtBxErrorHour10}
        For i As Integer = 0 To 9
            ' An invalid entry leaves its two boxes as they were, so older text can stay on
            ' screen.
            If myDevice.K9_Hist_Stream(i).valid Then
                errors(i).Text = myDevice.K9_Hist_Stream(i).ECode_s.ToString
                hours(i).Text = myDevice.K9_Hist_Stream(i).Std.ToString
            End If
        Next
        ' The validity test uses the list's first two items, while the value is fetched by info
        ' number. For example 3458 = 5 and 3459 = 1 show 65541.
        If myDevice.K5History.ViewItemInfonumber(0).DataValid And myDevice.K5History.ViewItemInfonumber(1).DataValid Then
            TxtBxHistAktBetriebstd.Text = (myDevice.K5History.GetValue(3458) + 65536 * myDevice.K5History.GetValue(3459)).ToString
        End If
    End Sub
#End Region

#Region "Parameters"
    ''' <summary>
    ''' Selects the entry value; a value past the last entry clears the selection.
    ''' </summary>
    Private Sub SetIndex(ByRef cbbx As ComboBox, ByVal value As Integer)
        ' A negative value also clears the selection. The index is assigned only when it differs
        ' from the current one.
        If value > cbbx.Items.Count - 1 Or value < 0 Then
            cbbx.SelectedIndex = -1
        ElseIf cbbx.SelectedIndex <> value Then
            cbbx.SelectedIndex = value
        End If
    End Sub

    ''' <summary>
    ''' Asks whether a wrong setting may be corrected, in three or four lines; True when the user
    ''' clicks Yes.
    ''' </summary>
    Private Function showMessageResult(Text1 As String, text2 As String, text3 As String, Optional text4 As String = Nothing) As Boolean
        ' The lines are joined with CR LF, and a fourth line is added only when text4 is given.
        Dim strMessage As String = Text1 & vbCrLf & text2 & vbCrLf & text3
        If Not IsNothing(text4) Then strMessage &= vbCrLf & text4
        Return MessageBox.Show(strMessage, "Wrong parameter settings", MessageBoxButtons.YesNo) = DialogResult.Yes
    End Function

    ''' <summary>
    ''' An empty box returns False with no message. A value below 0 shows a message, puts the focus
    ''' back in the box and returns False. Anything else, including text Val reads as 0, passes.
    ''' </summary>
    Private Function Check_textBox(ByRef aBox As TextBox) As Boolean
        ' The empty case is the one failure that neither warns the user nor moves the focus.
        If aBox.Text = "" Then Return False
        If Val(aBox.Text) < 0 Then
            MessageBox.Show("Parametervalue is missing")
            aBox.Focus()
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' The WS (process air) variant names some entries of a list differently: index 4 of
    ''' CbBxHWPara8 takes the text table's rows "&lt;list&gt;.WS&lt;entry&gt;" where they exist.
    ''' </summary>
    Private Sub translateWSText(ByRef cbbx As ComboBox, ByVal n As Integer)
        If CbBxHWPara8.SelectedIndex <> 4 Then Exit Sub
        ' Math.Min keeps the loop inside the combo. For example n = 3 on a five-entry list
        ' rewrites entries 0 to 2 only.
        For i As Integer = 0 To Math.Min(n, cbbx.Items.Count) - 1
            ' The row key is made of form name, combo name, ".WS" and the entry number. The
            ' entry's current text is passed along as well.
            cbbx.Items(i) = Trans.Msg(Me.Name & "." & cbbx.Name & ".WS" & i.ToString, cbbx.Items(i).ToString)
        Next
    End Sub

    ''' <summary>
    ''' The standard dialog offers every input again; the others leave the inputs as they are.
    ''' </summary>
    Private Sub changeParaIOI06X(ByRef cbbx As ComboBox, ByRef lbl As Label, ByVal dialog As e_ParameterChangeDialog)
        ' For any other dialog the combo and label keep their Enabled state.
        If dialog <> e_ParameterChangeDialog.standard Then Exit Sub
        cbbx.Enabled = True
        lbl.Enabled = True
    End Sub
    Private Sub changeParaIOI05X(ByRef cbbx As ComboBox, ByRef lbl As Label, ByVal dialog As e_ParameterChangeDialog)
        ' The I05x inputs follow exactly the same rule as the I06x ones.
        changeParaIOI06X(cbbx, lbl, dialog)
    End Sub

    ''' <summary>
    ''' ctrlB is shown only while ctrlA has a selection other than its first entry.
    ''' </summary>
    Private Sub changeVisi(ByRef ctrlA As ComboBox, ByRef ctrlB As Control)
        ' With no selection, the visibility of ctrlB stays as it is.
        If ctrlA.SelectedIndex = -1 Then Exit Sub
        ctrlB.Visible = ctrlA.SelectedIndex <> 0
    End Sub

    ''' <summary>
    ''' The WS login opens the fields of its level: expert 6, service 7, from role 4 on always 7.
    ''' </summary>
    Private Sub changeAccess(ByVal access As clsDeviceBCU460.eStateWSPara)
        Dim level As Integer = 0
        ' Without an expert or service login, and with a role below 4, the level stays 0.
        If access = clsDeviceBCU460.eStateWSPara.WS_ExperteActive Then level = 6
        ' This test runs after the expert test, so a role of 4 or more raises the level to 7 even
        ' while only the expert login, or no login, is active.
        If access = clsDeviceBCU460.eStateWSPara.WS_ServiceActive Or myDevice.CurrentUserRole >= 4 Then level = 7
        checkControlState(level)
    End Sub

    ''' <summary>
    ''' The parameter pages follow the output module: TbPgAir with O2, TbPgTC with F001.
    ''' </summary>
    Private Sub changeTab()
        ' Inserting at Math.Min(1, count) makes TbPgAir the second page, or the only one if the
        ' control is empty.
        If CbBxO2.SelectedIndex > 0 And Not TCParameter.TabPages.Contains(TbPgAir) Then TCParameter.TabPages.Insert(Math.Min(1, TCParameter.TabPages.Count), TbPgAir)
        If CbBxO2.SelectedIndex = 0 And TCParameter.TabPages.Contains(TbPgAir) Then TCParameter.TabPages.Remove(TbPgAir)
        ' TbPgTC goes in before the last page; Math.Max keeps the index at 0 when no pages exist.
        If CbBxF001.SelectedIndex > 0 And Not TCParameter.TabPages.Contains(TbPgTC) Then TCParameter.TabPages.Insert(Math.Max(0, TCParameter.TabPages.Count - 1), TbPgTC)
        ' Pages are added only for an index above 0 and removed only for 0, so with no selection
        ' (-1) they stay as they are.
        If CbBxF001.SelectedIndex = 0 And TCParameter.TabPages.Contains(TbPgTC) Then TCParameter.TabPages.Remove(TbPgTC)
    End Sub

    Private Sub updatePara()
        ' The A-parameter updates run in this fixed order.
        updateA006()
        updateA009()
        updateA043()
        updateA048()
        updateA052()
        updateA074()
        updateA076()
        updateA078()
        updateA10x()
    End Sub

    Private Sub updateInterface()
        ' The interface update runs the I020, I040, I05x and I06x updates in that order.
        updateI020()
        updateI040()
        updateI05x()
        updateI06x()
    End Sub

    Private Sub updateFeature()
        ' The pages are adjusted first, then A10x is updated, then the F002 filtered list is
        ' rebuilt.
        changeTab()
        updateA10x()
        ' The filtered list is refilled as strings from the full list, because dynToFull and
        ' fullToDyn match entries by their text.
        CbBxF002_dyn.Items.Clear()
        For Each item As Object In CbBxF002.Items
            CbBxF002_dyn.Items.Add(item.ToString)
        Next
        fullToDyn(CbBxF002, CbBxF002_dyn)
    End Sub

    ''' <summary>
    ''' The contact inputs I050 to I054 offer every entry of their full list.
    ''' </summary>
    Private Sub updateI05x()
        Dim full() As ComboBox = {CbBxParaIOI050, CbBxParaIOI051, CbBxParaIOI052, CbBxParaIOI053, CbBxParaIOI054}
        Dim dyn() As ComboBox = {CbBxParaIOI050_dyn, CbBxParaIOI051_dyn, CbBxParaIOI052_dyn, CbBxParaIOI053_dyn, CbBxParaIOI054_dyn}
        For i As Integer = 0 To full.Length - 1
            ' Each pair is rebuilt in turn: the _dyn list is cleared, refilled as text from the
            ' full list, then given the full list's selection.
            dyn(i).Items.Clear()
            For Each item As Object In full(i).Items
                dyn(i).Items.Add(item.ToString)
            Next
            fullToDyn(full(i), dyn(i))
        Next
    End Sub

    ''' <summary>
    ''' A pick in a filtered (_dyn) list selects the full-list entry of the same text.
    ''' </summary>
    Private Sub dynToFull(ByVal full As ComboBox, ByVal dyn As ComboBox)
        ' When the filtered list has no selection, the full list is left alone.
        If IsNothing(dyn.SelectedItem) Then Exit Sub
        For j As Integer = 0 To full.Items.Count - 1
            ' The first full entry with the same text is chosen. If no text matches, the full list
            ' keeps its selection.
            If full.Items(j).ToString = dyn.SelectedItem.ToString Then
                ' The selection is changed only when it differs, so the full list's handler, which
                ' calls fullToDyn, does not set off another round between the two lists.
                If full.SelectedIndex <> j Then full.SelectedIndex = j
                Exit For
            End If
        Next
    End Sub
    Private Sub fullToDyn(ByVal full As ComboBox, ByVal dyn As ComboBox)
        ' When the full list has no selection, the filtered list is cleared as well.
        If IsNothing(full.SelectedItem) Then
            dyn.SelectedIndex = -1
            Exit Sub
        End If
        ' IndexOf gives -1 when the text is not in the filtered list, and that also clears its
        ' selection.
        dyn.SelectedIndex = dyn.Items.IndexOf(full.SelectedItem.ToString)
    End Sub

    ''' <summary>
    ''' Each IOI07x combo pair keeps its filtered and full selections in step through these two
    ''' handlers.
    ''' </summary>
    Private Sub CbBxParaIOI072_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CbBxParaIOI072_dyn.SelectedIndexChanged
        dynToFull(CbBxParaIOI072, CbBxParaIOI072_dyn)
    End Sub
    Private Sub CbBxParaIOI072_SelectedIndexChanged_1(sender As Object, e As EventArgs) Handles CbBxParaIOI072.SelectedIndexChanged
        fullToDyn(CbBxParaIOI072, CbBxParaIOI072_dyn)
    End Sub
    Private Sub CbBxParaIOI073_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CbBxParaIOI073_dyn.SelectedIndexChanged
        dynToFull(CbBxParaIOI073, CbBxParaIOI073_dyn)
    End Sub
    Private Sub CbBxParaIOI073_SelectedIndexChanged_1(sender As Object, e As EventArgs) Handles CbBxParaIOI073.SelectedIndexChanged
        fullToDyn(CbBxParaIOI073, CbBxParaIOI073_dyn)
    End Sub
    Private Sub CbBxParaIOI074_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CbBxParaIOI074_dyn.SelectedIndexChanged
        dynToFull(CbBxParaIOI074, CbBxParaIOI074_dyn)
    End Sub
    Private Sub CbBxParaIOI074_SelectedIndexChanged_1(sender As Object, e As EventArgs) Handles CbBxParaIOI074.SelectedIndexChanged
        fullToDyn(CbBxParaIOI074, CbBxParaIOI074_dyn)
    End Sub
    Private Sub CbBxParaIOI05x_dyn_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CbBxParaIOI050_dyn.SelectedIndexChanged, CbBxParaIOI051_dyn.SelectedIndexChanged,
            CbBxParaIOI052_dyn.SelectedIndexChanged, CbBxParaIOI053_dyn.SelectedIndexChanged, CbBxParaIOI054_dyn.SelectedIndexChanged, CbBxF002_dyn.SelectedIndexChanged, CbBxA076_dyn.SelectedIndexChanged
        ' sender is cast to ComboBox, so this handler must only be attached to combo boxes.
        Dim dyn As ComboBox = sender
        ' The full list is found by the dyn combo's name without "_dyn", searching nested controls
        ' too. If no control has that name, indexing (0) throws.
        dynToFull(Controls.Find(dyn.Name.Replace("_dyn", ""), True)(0), dyn)
    End Sub
    Private Sub CbBxParaIOI05x_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CbBxParaIOI050.SelectedIndexChanged, CbBxParaIOI051.SelectedIndexChanged,
            CbBxParaIOI052.SelectedIndexChanged, CbBxParaIOI053.SelectedIndexChanged, CbBxParaIOI054.SelectedIndexChanged, CbBxF002.SelectedIndexChanged
        Dim full As ComboBox = sender
        ' This is the reverse lookup: the full combo's name plus "_dyn". cbbxA076 has a handler of
        ' its own just below.
        fullToDyn(full, Controls.Find(full.Name & "_dyn", True)(0))
    End Sub

    Private Sub cbbxA076_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbbxA076.SelectedIndexChanged
        fullToDyn(cbbxA076, CbBxA076_dyn)
    End Sub

    ''' <summary>
    ''' Feature, output module and the other option combos change which fields and entries apply.
    ''' </summary>
    Private Sub Option_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CbBxF001.SelectedIndexChanged, CbBxF003.SelectedIndexChanged,
            CbBxF004.SelectedIndexChanged, CbBxF005.SelectedIndexChanged, CbBxF006.SelectedIndexChanged, CbBxO2.SelectedIndexChanged, CbBxO3.SelectedIndexChanged,
            CbBxA030.SelectedIndexChanged, cbbxA016.SelectedIndexChanged, cbbxA075.SelectedIndexChanged, cbbxA080.SelectedIndexChanged, cbBxA081.SelectedIndexChanged,
            CbbxA094.SelectedIndexChanged, CbBxHWPara8.SelectedIndexChanged
        ' While any parameter list is being read or written, option changes are ignored, so
        ' filling the form from the device does not recompute access on every combo.
        If DataRW(RWParas) Or DataRW(RWInterfaceParas) Or DataRW(RWFeatureParas) Or DataRW(RWOutputModulParas) Then Exit Sub
        ' Access is recomputed from the current WS login state, so fields follow the new option
        ' values under the same level.
        changeAccess(myDevice.StateWSPINRW)
    End Sub

    ''' <summary>
    ''' Enter in a parameter field moves on to the next field.
    ''' </summary>
    Private Sub TxtBxPara_KeyDown(sender As Object, e As KeyEventArgs) Handles TxtBxA028.KeyDown, TxtBxA034.KeyDown, TxtBxA036.KeyDown, TxtBxA042.KeyDown,
            TxtBxA044.KeyDown, TxtBxA056.KeyDown, TxtBxA059.KeyDown, TxtBxA061.KeyDown, TxtBxA062.KeyDown, TxtBxA095.KeyDown, txtBxA001.KeyDown, txtBxA002.KeyDown,
            txtBxA031.KeyDown, txtBxA039.KeyDown, txtBxA093.KeyDown, txtBxA097.KeyDown, txtBxA139.KeyDown, txtBxA161.KeyDown, txtBxA162.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' The arguments move forward through tab-stop controls, include nested ones and wrap
            ' around at the end.
            SelectNextControl(sender, True, True, True, True)
            ' SuppressKeyPress keeps the Enter key itself from reaching the text box.
            e.SuppressKeyPress = True
        End If
    End Sub

    ''' <summary>
    ''' A changed value is shown black again after validation marked it red.
    ''' </summary>
    Private Sub TxtBxValue_TextChanged(sender As Object, e As EventArgs) Handles TxtBxA061.TextChanged, TxtBxA095.TextChanged, TxtBxHWPara1.TextChanged, TxtBxWSMinBrenn.TextChanged
        CType(sender, TextBox).ForeColor = Color.Black
        ' A change to the first hardware parameter also refreshes how the process values are
        ' shown.
        If sender Is TxtBxHWPara1 Then SetProcessValueDisplay()
        ' Val reads only "." as a decimal separator, so a comma is swapped first; otherwise "1,5"
        ' would give 1 instead of 1.5.
        If sender Is TxtBxWSMinBrenn Then WSminBrennD = Val(TxtBxWSMinBrenn.Text.Replace(",", "."))
    End Sub

    ''' <summary>
    ''' Every parameter field gets its first entry (combo boxes) or 0 (text boxes).
    ''' </summary>
    Private Sub set_default_Paras()
        For Each aList As clsDeviceBCU460.clsListInfonumbers In New clsDeviceBCU460.clsListInfonumbers() {myDevice.K5Paras, myDevice.K5InterfaceParas, myDevice.K5FeatureParas, myDevice.K5OutputModulParas}
            For i As Integer = 0 To aList.getanz - 1
                Dim ctrl As Control = aList.getControl(i)
                ' Combos without entries are skipped. TypeOf is False for Nothing, so items
                ' without a control are left alone too.
                If TypeOf ctrl Is ComboBox AndAlso CType(ctrl, ComboBox).Items.Count > 0 Then SetIndex(ctrl, 0)
                If TypeOf ctrl Is TextBox Then ctrl.Text = "0"
            Next
        Next
    End Sub

    ''' <summary>
    ''' The parameter part of the host's protocol: one "label;value" line per field.
    ''' </summary>
    Private Sub SetParaContent()
        ' The list is created on first use and cleared every time, so repeated calls do not add
        ' lines twice.
        If IsNothing(myDevice.ParameterContent) Then myDevice.ParameterContent = New List(Of String)
        myDevice.ParameterContent.Clear()
        ' The first line holds the hardware parameter string under its label. Then each list item
        ' with a control adds its info number and the control's text.
        myDevice.ParameterContent.Add(LblHWParasStr.Text & ";" & HWParasStr)
        For Each aList As clsDeviceBCU460.clsListInfonumbers In New clsDeviceBCU460.clsListInfonumbers() {myDevice.K5Paras, myDevice.K5InterfaceParas, myDevice.K5FeatureParas, myDevice.K5OutputModulParas}
            For i As Integer = 0 To aList.getanz - 1
                Dim ctrl As Control = aList.getControl(i)
                If Not IsNothing(ctrl) Then myDevice.ParameterContent.Add(aList.ViewItemInfonumber(i).InfoNumber.ToString & ";" & ctrl.Text)
            Next
        Next
    End Sub

    ''' <summary>
    ''' The dependency checks of all parameter pages; False when a setting stays wrong.
    ''' </summary>
    Private Function check_paras() As Boolean
        Return checkInterfacePara()
    End Function

    ''' <summary>
    ''' Takes the form's values into the device as project data and, unless noDialog, saves the
    ''' project file (sProjectFolder\sDeviceKey.dev).
    ''' </summary>
    Private Function saveDeviceSetting(noDialog As Boolean) As Boolean
        ' No file is written and False is returned when the project folder does not exist. The
        ' user is asked to save the project first.
        Dim inp As String = myDevice.Identification.sProjectFolder
        If My.Computer.FileSystem.DirectoryExists(inp) Then
            inp = inp & "\" & myDevice.Identification.sDeviceKey & ".dev"
        Else
            MessageBox.Show(msg("msgSavProFirst"))
            Return False
        End If
        ' The checks run in order: validation, then parameter checks. Only after both pass are the
        ' values taken from the dialog, so a failed check leaves the device data unchanged.
        If validateParaContent() = False Then
            MessageBox.Show(msg("msgValidate"))
            Return False
        End If
        If Not check_paras() Then
            MessageBox.Show(msg("msgParaCont"))
            Return False
        End If
        Paras_from_dlg()
        HWParas_from_dlg()
        For Each aList As clsDeviceBCU460.clsListInfonumbers In New clsDeviceBCU460.clsListInfonumbers() {myDevice.K5Paras, myDevice.K5InterfaceParas, myDevice.K5FeatureParas, myDevice.K5OutputModulParas, myDevice.K5HWParas}
            ' The flag is set on all five lists, the hardware list included, even when noDialog is
            ' True.
            aList.ProjectdataLoaded = True
            For i As Integer = 0 To aList.getanz - 1
                ' Items whose Writedata is 32768 keep their previous ProjectData; every other item
                ' takes its write value.
                If aList.ViewItemInfonumber(i).Writedata <> 32768 Then aList.ViewItemInfonumber(i).ProjectData = aList.ViewItemInfonumber(i).Writedata
            Next
        Next
        Disable_enable_buttons()
        ' With noDialog the project data is updated but not saved, and True is returned.
        If noDialog Then Return True
        Return myDevice.SaveContent(inp) = e_ErrorType.SUCCESS
    End Function
#End Region

#Region "WS login and PIN"
    ''' <summary>
    ''' The WS login (expert or service) checks the entered PIN against the device's PIN values
    ''' (K5PIN, 5300 expert, 5301 service) and opens that level for 10 minutes (TimerWSAccess).
    ''' </summary>
    Private Sub btnWSLoginUser_Click(sender As Object, e As EventArgs) Handles btnWSLoginUser.Click
        ' The combo index is read directly as the access level. Only levels above Standard and up
        ' to WS_ServiceActive go on.
        Dim level As clsDeviceBCU460.eStateWSPara = cbBxWSLoginUser.SelectedIndex
        If level <= clsDeviceBCU460.eStateWSPara.Standard Or level > clsDeviceBCU460.eStateWSPara.WS_ServiceActive Then Exit Sub
        ' The PIN's info number is 5299 plus the level, so level 1 reads 5300 and level 2 reads
        ' 5301.
        Dim pin As Double = myDevice.K5PIN.GetValue(5299 + level)
        ' An empty, non-numeric or non-matching entry clears the box and shows a message; the
        ' login state stays as it is.
        If txtBxWSLoginUser.Text = "" OrElse Not IsNumeric(txtBxWSLoginUser.Text) OrElse Val(txtBxWSLoginUser.Text) <> pin Then
            txtBxWSLoginUser.Text = ""
            MessageBox.Show(msg("WrongPin"))
            Exit Sub
        End If
        passcode = CUShort(pin)
        myDevice.StateWSPINRW = level
        txtBxWSLogin.Text = cbBxWSLoginUser.Text
        txtBxWSLoginUser.Text = ""
        ' Each successful login restarts the 600000 ms countdown. Its first tick logs out, and the
        ' logout stops the timer.
        TimerWSAccess.Interval = 600000
        TimerWSAccess.Enabled = True
        changeAccess(myDevice.StateWSPINRW)
        Disable_enable_buttons()
    End Sub

    Private Sub btnLogout_Click(sender As Object, e As EventArgs) Handles btnLogout.Click
        ' Logout sets Standard, which changeAccess maps to level 0, unless the user role is 4 or
        ' higher.
        myDevice.StateWSPINRW = clsDeviceBCU460.eStateWSPara.Standard
        TimerWSAccess.Enabled = False
        txtBxWSLogin.Text = "Standard"
        changeAccess(myDevice.StateWSPINRW)
        Disable_enable_buttons()
    End Sub

    Private Sub TimerWSAccess_Tick(sender As Object, e As EventArgs) Handles TimerWSAccess.Tick
        btnLogout_Click(Me, EventArgs.Empty)
    End Sub

    ''' <summary>
    ''' A new WS PIN of the logged-in level, entered twice, is written to the device.
    ''' </summary>
    Private Sub btnCngPin_Click(sender As Object, e As EventArgs) Handles btnCngPin.Click, BtnChangePIN.Click
        ' While a PIN write is running, further clicks of either button do nothing.
        If DataRW(RWPIN) Then Exit Sub
        ' Both boxes must hold exactly the same text, be numeric and be no greater than 9999.
        If TxtBxNewPIN.Text = "" OrElse Not IsNumeric(TxtBxNewPIN.Text) OrElse TxtBxNewPIN.Text <> TxtBxNewPIN2.Text OrElse Val(TxtBxNewPIN.Text) > 9999 Then
            MessageBox.Show(msg("WrongPin"))
            Exit Sub
        End If
        ' At the Standard level the PIN slot is 9; otherwise it is the level minus 1.
        Dim ndx As Integer = If(myDevice.StateWSPINRW = clsDeviceBCU460.eStateWSPara.Standard, 9, myDevice.StateWSPINRW - 1)
        Dim pwddialog As New frmPasswordDlg
        pwddialog.ShowDialog()
        ' The write starts only after the password dialog reports a match. The flag and TimerK5
        ' then take over until the transfer ends.
        If pwddialog.Match > 0 Then
            myDevice.DevicePin = pwddialog.Password
            myDevice.StartWritePIN(CUShort(Val(TxtBxNewPIN.Text)), ndx)
            DataRW(RWPIN) = True
            TimerK5.Enabled = True
        End If
        ' The dialog is disposed explicitly, since a form shown with ShowDialog is not disposed
        ' when it closes.
        pwddialog.Dispose()
    End Sub

    Private Sub btnchgPinCancel_Click(sender As Object, e As EventArgs) Handles btnchgPinCancel.Click
        TxtBxNewPIN.Text = ""
        TxtBxNewPIN2.Text = ""
    End Sub

    ''' <summary>
    ''' Loads a project file chosen by the user (as BtnLoad does with the project's own file).
    ''' </summary>
    Private Sub btnImport_Click(sender As Object, e As EventArgs) Handles btnImport.Click
        Using dlg As New OpenFileDialog
            dlg.Filter = "Device (*.dev)|*.dev"
            If dlg.ShowDialog() <> DialogResult.OK Then Exit Sub
            ' If loading fails, the form is left unchanged and no message is shown.
            If myDevice.LoadContent(dlg.FileName) <> e_ErrorType.SUCCESS Then Exit Sub
            For Each aList As clsDeviceBCU460.clsListInfonumbers In New clsDeviceBCU460.clsListInfonumbers() {myDevice.K5HWParas, myDevice.K5InterfaceParas, myDevice.K5Paras, myDevice.K5FeatureParas, myDevice.K5OutputModulParas}
                prepareDatafromFile(aList)
                ' Hardware parameters are prepared from the file but not shown. The other four
                ' lists are prepared and then shown, and the A-parameter dependencies are updated
                ' afterwards.
                If aList IsNot myDevice.K5HWParas Then ShowParas(aList, False)
            Next
            updatePara()
        End Using
    End Sub
#End Region

#Region "Passphrase"
    Private Sub txtBxPassphrase_TextChanged(sender As Object, e As EventArgs) Handles txtBxPassphrase.TextChanged
        ' Writing needs a non-empty passphrase and an online device. The button is re-evaluated
        ' only when the text changes.
        btnWritePassphrase.Enabled = txtBxPassphrase.Text <> "" And myDevice.Identification.BeOnline
    End Sub

    ''' <summary>
    ''' Writes the passphrase at access level 11 (customised version 4) or 255; TimerK5 waits for
    ''' its end under RWPassphrase.
    ''' </summary>
    Private Sub btnWritePassphrase_Click(sender As Object, e As EventArgs) Handles btnWritePassphrase.Click
        ' The required level depends only on whether entry 4 of CbBxHWPara8 is selected.
        If CbBxHWPara8.SelectedIndex = 4 Then
            myDevice.Need_Accesslevel = 11
        Else
            myDevice.Need_Accesslevel = 255
        End If
        Dim pwDlg As New frmPasswordDlg
        ' The dialog receives the firmware string before it is shown.
        pwDlg.Version = myDevice.Identification.FWString
        pwDlg.ShowDialog()
        If pwDlg.Match > 0 Then
            ' Here the password is converted with CUShort, which throws for text that is not a
            ' number from 0 to 65535.
            myDevice.DevicePin = CUShort(pwDlg.Password)
            myDevice.Startwritepassphrase(txtBxPassphrase.Text)
            DataRW(RWPassphrase) = True
            TimerK5.Enabled = True
        End If
        pwDlg.Dispose()
    End Sub
#End Region

End Class
