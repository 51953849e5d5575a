''' <summary>
''' Window life cycle, host messages, the K5 poll that turns device states into results, the
''' display of parameters, hardware, statistics, history and process values, and the local
''' helpers the other parts of the form call.
''' </summary>
Partial Public Class frmDeviceIC40

    ''' <summary>
    ''' vId is the key sent with frmClosing and frmGotFocus. The setter also puts it in the caption
    ''' and in Label1.
    ''' </summary>
    Public WriteOnly Property Id As String
        Set(value As String)
            vId = value
            Me.Text = value
            Label1.Text = value
        End Set
    End Property

    ''' <summary>
    ''' With no argument the language defaults to Deutsch; Load passes Trans.CurrentLanguage.
    ''' </summary>
    Public Sub SetLanguage(Optional lang As clsDLLMLSupport.eLanguage = clsDLLMLSupport.eLanguage.Deutsch) Implements iSetLanguage.SetLanguage
        Trans.SetLanguage(Me, New Object() {}, lang)
    End Sub

    ''' <summary>
    ''' myDevice must be set before Load runs, because the handler is attached to it here.
    ''' GetNewForm assigns it before returning the form.
    ''' </summary>
    Private Sub frmDeviceIC40_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Keeps the caption as it was before SetLanguage translates the window.
        FrmTextOrg = Me.Text
        SetLanguage(Trans.CurrentLanguage)
        ' Paired with the RemoveHandler in FormClosing. Without that removal the device would keep
        ' calling into the closed form.
        AddHandler myDevice.SendMyMessage, AddressOf ReceiveMyMessage
        Disable_enable_buttons()
        ' Calls the resize handlers once so that the statistics pages are laid out before the user
        ' first resizes them.
        TbPgUserStat__Resize(Me, e)
        TbPgStat_ges_Resize(Me, e)
    End Sub

    Private Sub frmDeviceIC40_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' The timers stop before the handler is removed and the host is told, so no tick runs
        ' against a closing window.
        TimerK5.Enabled = False
        TimerProzesswerte.Enabled = False
        TimerStatMaintanence.Enabled = False
        RemoveHandler myDevice.SendMyMessage, AddressOf ReceiveMyMessage
        RaiseEvent frmClosing(vId)
    End Sub

    Private Sub frmDeviceIC40_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        ' Raised on every activation, not only the first.
        RaiseEvent frmGotFocus(vId)
    End Sub

    Private Sub frmDeviceIC40_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' Repeated once the window has its final size; the layout depends on ClientSize.
        Disable_enable_buttons()
        frmDeviceIC40_Resize(Me, e)
    End Sub

    ''' <summary>
    ''' The tab control takes the height above the online bar and the bottom buttons. The process
    ''' page stacks the status, then position and outputs side by side, then the inputs; the
    ''' commissioning group opens over the lower two rows.
    ''' </summary>
    Private Sub frmDeviceIC40_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        ' Shows the current window size in two labels.
        Label4.Text = Me.Width
        Label5.Text = Me.Height
        btnReset.Location = New Point(0, ClientSize.Height - btnReset.Height - 5)
        btnCommissioning.Location = New Point(ClientSize.Width - btnCommissioning.Width - 6, btnReset.Top)
        ' Example: client height 600 and btnReset height 25 put btnReset's top at 570; with
        ' PanelOnline 30 high the tab control gets 570 − 30 − 8 = 532.
        TC.Height = btnReset.Top - PanelOnline.Height - 8
        Dim y As Integer = grpBxStatus.Bottom + PanelOffset
        grpBxPositon.Location = New Point(grpBxStatus.Left, y)
        ' The outputs group stretches to the right edge of ProcessValues, leaving one PanelOffset
        ' of margin. Example: width 800, grpBxPositon right at 400, offset 8 gives a width of 384,
        ' ending at 792.
        grpBxOut.SetBounds(grpBxPositon.Right + PanelOffset, y, ProcessValues.ClientSize.Width - grpBxPositon.Right - 2 * PanelOffset, grpBxOut.Height)
        grpBxIn.Location = New Point(grpBxStatus.Left, grpBxPositon.Bottom + PanelOffset)
        ' Keeps its designer height and spans from the status group's left edge to the outputs
        ' group's right edge.
        grpBxCommissioning.SetBounds(grpBxStatus.Left, y, grpBxOut.Right - grpBxStatus.Left, grpBxCommissioning.Height)
    End Sub

    ''' <summary>
    ''' Two columns of three rows: digital and analog input, relays RO1 and RO2, warnings and limits.
    ''' </summary>
    Private Sub TbPgIO_Resize(sender As Object, e As EventArgs) Handles TbPgIO.Resize
        ' Three offsets across (left, middle, right) and four down. Example: a 600×400 page with
        ' offset 10 gives cells (600 − 30) \ 2 = 285 wide and (400 − 40) \ 3 = 120 high.
        Dim gwidth As Integer = (TbPgIO.ClientSize.Width - 3 * PanelOffset) \ 2
        Dim gheight As Integer = (TbPgIO.ClientSize.Height - 4 * PanelOffset) \ 3
        ' The array order fixes each group's row and column.
        Dim grid As GroupBox(,) = {{grpBxIODigIn, grpBxIOAIn}, {grpBxIORelRO1, grpBxIORelRO2}, {grpBxIOWarnings, grpBxIOLimits}}
        For r As Integer = 0 To 2
            For c As Integer = 0 To 1
                ' Example with the sizes above: row 1, column 1 (grpBxIORelRO2) goes to left 10 +
                ' 295 = 305 and top 10 + 130 = 140.
                grid(r, c).SetBounds(PanelOffset + c * (gwidth + PanelOffset), PanelOffset + r * (gheight + PanelOffset), gwidth, gheight)
            Next
        Next
    End Sub

    ''' <summary>
    ''' 1 online/offline, 2 login (user id, key type); see Types.e_MessageId.
    ''' </summary>
    Private Sub ReceiveMyMessage(ByVal sender As Object, ByVal e As messageEventArgs)
        Select Case e.wMessage
            Case e_MessageId.LOGIN_CHANGED
                ' lParam carries the key type and wParam the user id; Disable_enable_buttons then
                ' applies the role they give.
                myDevice.Key_Type = e.lParam
                myDevice.Key_UserID = e.wParam
            Case e_MessageId.OFFLINE_ONLINE_STATUS
                If myDevice.Identification.BeOnline Then
                    ' Going online reads the hardware parameters through the button's own handler,
                    ' unless such a transfer is already pending.
                    If Not DataRW(RWHWParas) Then BtnReadHWParas_Click(Me, EventArgs.Empty)
                    ' Process values are polled only while the first tab is shown;
                    ' TC_SelectedIndexChanged starts them later.
                    If TC.SelectedIndex = 0 Then StartProcessValues()
                Else
                    TimerProzesswerte.Enabled = False
                End If
        End Select
        ' Runs for every message, including ids this Select ignores.
        Disable_enable_buttons()
    End Sub

    Private Sub Disable_enable_buttons()
        ' While TimerServices runs, every action that needs the device is blocked, even when
        ' online.
        Dim bOnline As Boolean = myDevice.Identification.BeOnline And Not TimerServices.Enabled
        BtnParasRead.Enabled = bOnline And Not DataRW(RWParas)
        BtnParasWrite.Enabled = bOnline And Not DataRW(RWParas)
        ' Depends only on loaded project data, not on the connection.
        BtnLoad.Enabled = myDevice.K5Paras.ProjectdataLoaded
        ' Setting defaults and validating work offline, but not while a parameter transfer is
        ' pending.
        BtnSetDefaultParas.Enabled = Not DataRW(RWParas)
        BtnValidateParas.Enabled = Not DataRW(RWParas)
        BtnChangePIN.Enabled = bOnline And Not DataRW(RWPIN)
        BtnReadHWParas.Enabled = bOnline And Not DataRW(RWHWParas)
        ' The role check relies on the order of e_UserRole: WS_Service and every higher role pass.
        Dim bService As Boolean = myDevice.CurrentUserRole >= e_UserRole.WS_Service
        BtnWriteHWParas.Enabled = bOnline And Not DataRW(RWHWParas) And bService
        ' The hardware combos are editable only online with a service role; a pending transfer
        ' does not lock them.
        For Each cb As ComboBox In {CbBxHWPara2, CbBxHWPara3, CbBxHWPara4, CbBxHWPara5, CbBxHWPara7, CbBxHWPara8, CbBxHWPara9}
            cb.Enabled = bOnline And bService
        Next
        BtnReadHistorie.Enabled = bOnline And Not DataRW(RWHist)
        BtnResetHistorie.Enabled = bOnline And Not DataRW(RWHist)
        BtnReadUserStat.Enabled = bOnline And Not DataRW(RWUserStat)
        BtnResetUserStat.Enabled = bOnline And Not DataRW(RWUserStat)
        BtnReadStat.Enabled = bOnline And Not DataRW(RWStat)
        btnResetStat.Enabled = bOnline And Not DataRW(RWStat)
        btnReset.Enabled = bOnline And Not DataRW(RWService)
    End Sub

    ''' <summary>
    ''' Polls every transfer flagged in DataRW (slots as the constants in frmDeviceIC40.vb) and
    ''' stays on while one is pending.
    ''' </summary>
    Private Sub TimerK5_Tick(sender As Object, e As EventArgs) Handles TimerK5.Tick
        ' A wrong PIN abandons every pending transfer. All slots are cleared and the poll stops.
        ' The device flag is reset so that the message appears only once.
        If myDevice.bWrongPin Then
            TimerK5.Enabled = False
            myDevice.bWrongPin = False
            For ndx As Integer = 0 To DataRW.Length - 1
                DataRW(ndx) = False
            Next
            Disable_enable_buttons()
            MessageBox.Show("Wrong Pin!")
            Exit Sub
        End If
        ' Each block below follows the same pattern. The device moves its state to ReadingReady,
        ' WritingReady or Abort; the form takes the result and sets the state back to None so it
        ' is not handled twice, then clears the slot. Any other state leaves the slot set, and the
        ' timer keeps polling.
        If DataRW(RWParas) Then
            Select Case myDevice.StateParaRW
                Case clsDeviceIC40.eStatePara.ReadingReady
                    myDevice.StateParaRW = clsDeviceIC40.eStatePara.None
                    DataRW(RWParas) = False
                    ' ShowParas gets True after a read and False after a write.
                    ShowParas(myDevice.K5Paras, True)
                    SetParaContent()
                Case clsDeviceIC40.eStatePara.WritingReady
                    myDevice.StateParaRW = clsDeviceIC40.eStatePara.None
                    DataRW(RWParas) = False
                    ShowParas(myDevice.K5Paras, False)
                    SetParaContent()
                    MessageBox.Show(msg("msgDataTransmit"))
                Case clsDeviceIC40.eStatePara.Abort
                    myDevice.StateParaRW = clsDeviceIC40.eStatePara.None
                    DataRW(RWParas) = False
                    MessageBox.Show(myDevice.MessageStateParaRW)
            End Select
        End If
        If DataRW(RWHWParas) Then
            Select Case myDevice.StateHWParaRW
                Case clsDeviceIC40.eStatePara.ReadingReady
                    myDevice.StateHWParaRW = clsDeviceIC40.eStatePara.None
                    DataRW(RWHWParas) = False
                    ShowHWParas()
                Case clsDeviceIC40.eStatePara.WritingReady
                    myDevice.StateHWParaRW = clsDeviceIC40.eStatePara.None
                    DataRW(RWHWParas) = False
                    ShowHWParas()
                    ' After a hardware write the host is told through frmHWParasChanged, which the
                    ' wrapper class relays.
                    RaiseEvent frmHWParasChanged(0, e_MessageId.HW_PARAS_CHANGED, 0, 0)
                Case clsDeviceIC40.eStatePara.Abort
                    myDevice.StateHWParaRW = clsDeviceIC40.eStatePara.None
                    DataRW(RWHWParas) = False
                    MessageBox.Show(myDevice.MessageStateHWParaRW)
            End Select
        End If
        If DataRW(RWPIN) Then
            ' Only the end of a PIN write is handled. Both outcomes clear the two PIN boxes; Abort
            ' also shows the device's message.
            If myDevice.StatePINRW = clsDeviceIC40.eStatePara.WritingReady Or myDevice.StatePINRW = clsDeviceIC40.eStatePara.Abort Then
                If myDevice.StatePINRW = clsDeviceIC40.eStatePara.Abort Then MessageBox.Show(myDevice.MessageStatePINRW)
                myDevice.StatePINRW = clsDeviceIC40.eStatePara.None
                TxtBxNewPIN.Text = ""
                TxtBxNewPIN2.Text = ""
                DataRW(RWPIN) = False
            End If
        End If
        If DataRW(RWUserStat) Then
            ' When the user statistics list is empty, readiness falls back to the user counter
            ' list and a finished custom stream. Example: no statistics entries, counters complete
            ' but CustomStat_stream still True keeps the progress bar visible.
            Dim bReady As Boolean = myDevice.TransferReady(myDevice.K5UserStat, False)
            If myDevice.K5UserStat.getanz = 0 Then bReady = myDevice.TransferReady(myDevice.K5UserCounter, False) And Not myDevice.CustomStat_stream
            ProgressBarUserStat.Visible = Not bReady
            ' Shown on every tick, so values appear as they arrive, not only at the end.
            ShowStatList(myDevice.K5UserStat, myDevice.UserStatEdit, PanelUserErrors1)
            DataRW(RWUserStat) = Not bReady
            ' A reset in progress keeps the slot open even when the lists are complete.
            ' WritingReady ends it and clears the shown values.
            If myDevice.StateUserStatRW = clsDeviceIC40.eStatePara.Writing Then DataRW(RWUserStat) = True
            If myDevice.StateUserStatRW = clsDeviceIC40.eStatePara.WritingReady Then
                myDevice.StateUserStatRW = clsDeviceIC40.eStatePara.None
                DataRW(RWUserStat) = False
                ClearUserStat("0")
            End If
            ' The statistics page's content is set up once, on the tick the slot closes.
            If Not DataRW(RWUserStat) Then SetStatContent()
        End If
        If DataRW(RWStat) Then
            Dim bReady As Boolean = myDevice.TransferReady(myDevice.K5Stat, False)
            If myDevice.K5Stat.getanz = 0 Then bReady = myDevice.TransferReady(myDevice.K5StatCounter, False) And Not myDevice.Stat_stream
            ProgressBarStat.Visible = Not bReady
            ShowStatList(myDevice.K5Stat, myDevice.RalravioStatEdit, PanelErrors1)
            ' The total statistics also refresh the counter group on each tick while loading.
            ShowCounterList(myDevice.K5StatCounter, myDevice.RalravioCounterEdit, GrpBxCounter1, AddressOf GetCounterText, True)
            DataRW(RWStat) = Not bReady
            If myDevice.StateStatRW = clsDeviceIC40.eStatePara.Writing Then DataRW(RWStat) = True
            If myDevice.StateStatRW = clsDeviceIC40.eStatePara.WritingReady Then
                myDevice.StateStatRW = clsDeviceIC40.eStatePara.None
                DataRW(RWStat) = False
                ClearStat()
            End If
            If Not DataRW(RWStat) Then SetStatContent()
        End If
        If DataRW(RWHist) Then
            Select Case myDevice.StateHistRW
                Case clsDeviceIC40.eStatePara.ReadingReady
                    myDevice.StateHistRW = clsDeviceIC40.eStatePara.None
                    DataRW(RWHist) = False
                    ShowHistory()
                    SetStatContent()
                Case clsDeviceIC40.eStatePara.WritingReady
                    myDevice.StateHistRW = clsDeviceIC40.eStatePara.None
                    DataRW(RWHist) = False
                    ClearHistory()
                    SetStatContent()
                Case clsDeviceIC40.eStatePara.Abort
                    myDevice.StateHistRW = clsDeviceIC40.eStatePara.None
                    DataRW(RWHist) = False
                    MessageBox.Show(myDevice.MessageStateHistRW)
            End Select
        End If
        ' Each PollCounterSlot call returns at once when its slot is off.
        PollCounterSlot(StreamRalravioCounter, myDevice.K5StatCounter, myDevice.RalravioCounterEdit, GrpBxCounter1, AddressOf GetCounterText, True)
        If DataRW(StreamCustomCounter) Then
            PollCounterSlot(StreamCustomCounter, myDevice.K5UserCounter, myDevice.UserCounterEdit, GrpBxUserCounter1, AddressOf GetCounterText, True)
            ' The maintenance warnings are recomputed from the fresh counts only on the tick this
            ' slot closes.
            If Not DataRW(StreamCustomCounter) Then readResetWarningDate()
        End If
        PollCounterSlot(StreamUserMaxValue, myDevice.K5UserMaxValue, myDevice.UserMaxValueEdit, GrpBxUserMaxValue, AddressOf GetMaxValueText, False)
        PollCounterSlot(StreamUserTimeCnt, myDevice.K5UserTimeCnt, myDevice.UserTimeCntEdit, GrpBxUserTimeCnt, AddressOf GetTimeCntText, True)
        PollCounterSlot(StreamMaxValue, myDevice.K5MaxValue, myDevice.MaxValueEdit, GrpBxMaxValue, AddressOf GetMaxValueText, False)
        PollCounterSlot(StreamTimeCnt, myDevice.K5TimeCnt, myDevice.TimeCntEdit, GrpBxTimeCnt, AddressOf GetTimeCntText, True)
        ' Any state other than Writing ends a service command, whether it succeeded or not, and no
        ' message is shown.
        If DataRW(RWService) AndAlso myDevice.StateServiceRW <> clsDeviceIC40.eStatePara.Writing Then
            myDevice.StateServiceRW = clsDeviceIC40.eStatePara.None
            DataRW(RWService) = False
        End If
        If DataRW(RWWarnReset) Then
            ' The warning values are read again only after both the user statistics and the
            ' history writes have left Writing.
            If myDevice.StateUserStatRW <> clsDeviceIC40.eStatePara.Writing And myDevice.StateHistRW <> clsDeviceIC40.eStatePara.Writing Then
                DataRW(RWWarnReset) = False
                readResetWarningDate()
            End If
        End If
        Disable_enable_buttons()
        ' The poll stays on while any slot is set. Starters such as SendServiceCommand set their
        ' slot and enable the timer again.
        TimerK5.Enabled = DataRW.Contains(True)
    End Sub

    ''' <summary>
    ''' A counter, extreme value or time counter slot: ready when the device list is complete
    ''' (slot 6 when its stream is in), then its edits are created, filled and arranged.
    ''' </summary>
    Private Sub PollCounterSlot(slot As Integer, aList As clsDeviceIC40.clsListInfonumbers, aEdits As clsDeviceIC40.clsListEditVisuItems, aBox As Control, getText As Func(Of UShort, String), b32Bit As Boolean)
        If Not DataRW(slot) Then Exit Sub
        Dim bReady As Boolean
        If slot = StreamRalravioCounter Then
            ' This counter list's readiness comes from the device's stream status for &H11, not
            ' from the list transfer itself.
            bReady = myDevice.GetK9_Counter_Stream_Status(&H11)
        Else
            bReady = myDevice.TransferReady(aList, False)
        End If
        DataRW(slot) = Not bReady
        ' The values are drawn once, on the tick the transfer completes.
        If bReady Then ShowCounterList(aList, aEdits, aBox, getText, b32Bit)
    End Sub

    ''' <summary>
    ''' Counters come in pairs (n low word, n + 1 high word) when b32Bit; an entry whose text is
    ''' empty (the high word) gets no field of its own.
    ''' </summary>
    Private Sub ShowCounterList(aList As clsDeviceIC40.clsListInfonumbers, aEdits As clsDeviceIC40.clsListEditVisuItems, aBox As Control, getText As Func(Of UShort, String), b32Bit As Boolean)
        For i As Integer = 0 To aList.getanz - 1
            Dim item As clsViewItemInfonumber = aList.ViewItemInfonumber(i)
            Dim sTxt As String = getText(item.InfoNumber)
            ' Entries without text, such as the high word of a 32-bit pair, are skipped; an
            ' unknown number gets the non-empty "No Text n" and is shown.
            If sTxt = "" Then Continue For
            ' The edit is created the first time a number appears and reused on later reads.
            If Not aEdits.ItemAvail(item.InfoNumber) Then aEdits.AddItem(item.InfoNumber, sTxt)
            ' An entry without valid data keeps its previous value.
            If item.DataValid Then
                Dim dValue As Double = item.Userdata
                If b32Bit Then
                    Dim dHigh As Double = aList.GetValue(item.InfoNumber + 1)
                    ' A high word of 32768 is left out. Otherwise, for example, low 4464 and high
                    ' 2 give 4464 + 2 × 65536 = 135536.
                    If dHigh <> 32768 Then dValue += dHigh * 65536
                ElseIf item.DataType = 2 And dValue > 32767 Then
                    ' DataType 2 is read as signed 16-bit, so 65535 becomes −1.
                    dValue -= 65536
                End If
                aEdits.SetEdit(item.InfoNumber, dValue)
            End If
        Next
        ArrangeEdits(aEdits, aBox)
    End Sub

    Private Sub ShowStatList(aList As clsDeviceIC40.clsListInfonumbers, aEdits As clsDeviceIC40.clsListEditVisuItems, aBox As Control)
        For i As Integer = 0 To aList.getanz - 1
            Dim item As clsViewItemInfonumber = aList.ViewItemInfonumber(i)
            If item.DataValid Then
                ' Statistics edits appear only for valid entries, so entries without data are not
                ' shown.
                If Not aEdits.ItemAvail(item.InfoNumber) Then aEdits.AddItem(item.InfoNumber, GetFcodeText(item.InfoNumber))
                aEdits.SetEdit(item.InfoNumber, item.Userdata)
            End If
        Next
        ArrangeEdits(aEdits, aBox, -13.0)
    End Sub

    ''' <summary>
    ''' Looks the number up in a designer combo whose items read "number;text".
    ''' </summary>
    Private Function GetComboText(aCombo As ComboBox, iInfoNr As UShort) As String
        For Each item As Object In aCombo.Items
            ' The text is split only at the first ";", so the text part may itself contain ";"
            ' (GetFcodeText relies on this).
            Dim s() As String = Split(CStr(item), ";", 2)
            ' A number without text after it returns "", which ShowCounterList treats as "no
            ' field".
            If s(0) = iInfoNr.ToString Then Return If(s.Length > 1, s(1), "")
        Next
        Return "No Text " & iInfoNr.ToString
    End Function
    Private Function GetCounterText(iInfoNr As UShort) As String
        Return GetComboText(CbBxCounterTexts, iInfoNr)
    End Function
    ''' <summary>
    ''' Temperature texts start with "]": the unit the host set goes in front ("[°C] ...").
    ''' </summary>
    Private Function GetMaxValueText(iInfoNr As UShort) As String
        Dim s As String = GetComboText(CbBxUserMaxValue, iInfoNr)
        Return If(s.StartsWith("]"), "[" & myDevice.TempAnz.UnitText & s, s)
    End Function
    Private Function GetTimeCntText(iInfoNr As UShort) As String
        Return GetComboText(CbBxUserTimeCnt, iInfoNr)
    End Function
    ''' <summary>
    ''' Statistics numbers are 3200 (total) or 3500 (user) plus the F-code; CbBxFcodesTexts holds
    ''' "code;code;text".
    ''' </summary>
    Private Function GetFcodeText(iInfoNr As UShort) As String
        ' Example: 3512 gives F-code 12 and 3205 gives 5.
        Dim iCode As Integer = iInfoNr - If(iInfoNr >= 3500, 3500, 3200)
        Dim s As String = GetComboText(CbBxFcodesTexts, iCode)
        ' A missing entry shows as "F12"; an entry "12;12;text" comes back as "12;text" and is
        ' shown as "12 text".
        Return If(s.StartsWith("No Text"), "F" & iCode.ToString, s.Replace(";", " "))
    End Function

    ''' <summary>
    ''' Lays the edits out in columns of label and value; yOffset moves the first row up (panels
    ''' without a caption).
    ''' </summary>
    Private Sub ArrangeEdits(ByRef ListEditVisuItems As clsDeviceIC40.clsListEditVisuItems, ByRef aBox As Object, Optional yOffset As Double = 0)
        Const ColEditWidth As Integer = 70
        Const ColLabelWidth As Integer = 200
        Const RowHeight As Integer = 22
        ' Example: a 130 px high box gives (130 − 20) \ 22 = 5 rows; with yOffset −13 it gives 97
        ' \ 22 = 4. Math.Max keeps at least one row, so the divisions below never use zero.
        Dim RowCount As Integer = Math.Max(1, CInt((aBox.Height - 20 + yOffset) \ RowHeight))
        Dim n As Integer = 0
        For i As Integer = 0 To ListEditVisuItems.GetAnz - 1
            Dim item As clsDeviceIC40.clsEditVisuItem = ListEditVisuItems.EditVisuItems(i)
            If IsNothing(item) OrElse item.Text = "" Then Continue For
            ' Columns fill top to bottom, each 280 px wide. n counts only placed items, so skipped
            ' entries leave no gaps. Example: 5 rows, n = 7 gives left 285 and top 18 + 2 × 22 =
            ' 62.
            Dim iLeft As Integer = 5 + (n \ RowCount) * (ColEditWidth + ColLabelWidth + 10)
            Dim iTop As Integer = CInt(18 + yOffset) + (n Mod RowCount) * RowHeight
            With item.Edit
                .Parent = aBox
                .SetBounds(iLeft, iTop, ColEditWidth, RowHeight)
                ' The edits only display device values.
                .ReadOnly = True
                .TabStop = False
            End With
            With item.Label
                .Parent = aBox
                .SetBounds(iLeft + ColEditWidth + 5, iTop + 2, ColLabelWidth, RowHeight)
                .Text = item.Text
            End With
            n += 1
        Next
    End Sub

    Private Sub SetIndex(ByRef cbbx As ComboBox, ByVal value As UInt16)
        ' A value beyond the list clears the selection; with an empty list any value does. The
        ' index is changed only when it differs.
        If value > cbbx.Items.Count - 1 Then
            cbbx.SelectedIndex = -1
        ElseIf cbbx.SelectedIndex <> value Then
            cbbx.SelectedIndex = CInt(value)
        End If
    End Sub

    ''' <summary>
    ''' Text boxes and their factor to the device value, the inverse of Paras_from_dlg.
    ''' </summary>
    Private Function ParaTextBoxes() As Dictionary(Of UShort, KeyValuePair(Of TextBox, Double))
        ' Shown value = device value / factor. Examples: 4453 at 5000 shows 50, 4456 at 75 shows
        ' 7.5, and 4514 at 3 shows 300. Dictionary.Add throws on a repeated number, so each number
        ' may appear once.
        Dim d As New Dictionary(Of UShort, KeyValuePair(Of TextBox, Double))
        Dim add = Sub(nr As UShort, t As TextBox, f As Double) d.Add(nr, New KeyValuePair(Of TextBox, Double)(t, f))
        add(4453, txtBxHigh, 100) : add(4454, txtBxLow, 100) : add(4455, txtBxMid, 100)
        add(4456, txtBx_t1, 10) : add(4457, txtBx_t2, 10) : add(4458, txtBx_t3, 10)
        add(4459, txtBx_t4, 10) : add(4460, txtBx_t5, 10) : add(4461, txtBx_t6, 10)
        add(4464, txtBxIORO1Max, 100) : add(4465, txtBxIORO1Min, 100)
        add(4468, txtBxIORO2Max, 100) : add(4469, txtBxIORO2Min, 100)
        add(4477, txtBxIOFilter, 10) : add(4478, txtBxIOHysterese, 50)
        add(4479, txtBxCurve1_4mA, 100) : add(4480, txtBxCurve1_8mA, 100) : add(4481, txtBxCurve1_12mA, 100)
        add(4482, txtBxCurve1_16mA, 100) : add(4483, txtBxCurve1_20mA, 100)
        add(4484, txtBxOpen, 10) : add(4485, txtBxClose, 10)
        add(4486, txtBxCurve2_4mA, 100) : add(4487, txtBxCurve2_8mA, 100) : add(4488, txtBxCurve2_12mA, 100)
        add(4489, txtBxCurve2_16mA, 100) : add(4490, txtBxCurve2_20mA, 100)
        add(4514, txtBxLimitRelay, 0.01) : add(4515, txtBxLimitDirection, 0.01) : add(4516, txtBxLimitFullCycle, 0.01)
        Return d
    End Function

    Private Sub ShowParas(myList As clsDeviceIC40.clsListInfonumbers, withDynamic As Boolean)
        Dim boxes = ParaTextBoxes()
        Dim checks As New Dictionary(Of UShort, CheckBox) From {{4470, ckBxIOPosErr}, {4471, ckBxIOPosTempErr}, {4472, ckBxIOAI}, {4473, ckBxIOmaintenance}, {4474, ckBxDI2inv}, {4475, ckBxDI1inv}}
        For Each item As clsViewItemInfonumber In myList.ViewItemInfonumber
            If Not item.DataValid Then Continue For
            Dim v As Double = item.Userdata
            Select Case item.InfoNumber
                ' Device values above 20 map to combo index v − 8, so 25 selects index 17; smaller
                ' values are the index itself.
                Case 4452 : SetIndex(cbBxOpBehave, If(v > 20, v - 8, v))
                Case 4462 : SetIndex(cbBxIORO1SwitchingPoint, v)
                Case 4463 : SetIndex(cbBxIORO1Comp, v)
                Case 4466 : SetIndex(cbBxIORO2SwitchingPoint, v)
                Case 4467 : SetIndex(cbBxIORO2Comp, v)
                Case 4476
                    ' A value of 0 selects the digital input and any other value the analog input.
                    rbDigIN.Checked = (v = 0)
                    rbAnaIn.Checked = (v <> 0)
                Case Else
                    If checks.ContainsKey(item.InfoNumber) Then checks(item.InfoNumber).Checked = (v <> 0)
                    ' Numbers found in neither dictionary are ignored.
                    If boxes.ContainsKey(item.InfoNumber) Then boxes(item.InfoNumber).Key.Text = (v / boxes(item.InfoNumber).Value).ToString
            End Select
        Next
        ' The page was hidden while reading; what the designer keeps hidden stays so.
        inVisiblator(True)
        grpBxCurve1.Visible = False
        grpBxCurve2.Visible = False
        ' The parameter set combo is shown only on the first parameter sub-page.
        cbBxParaSet.Visible = (TCParameter.SelectedIndex = 0)
        ' Redraws the curves from the texts just filled in.
        ckBxShowCurve_CheckedChanged(Me, EventArgs.Empty)
    End Sub

    ''' <summary>
    ''' Without the 4-20 mA control (HW 4449 = 3) the analog input is not used: its filter,
    ''' hysteresis and curve points get their default values.
    ''' </summary>
    Private Sub setDefaultAna()
        txtBxIOFilter.Text = "0,1"
        txtBxIOHysterese.Text = "0,02"
        txtBxCurve1_4mA.Text = "0"
        txtBxCurve1_8mA.Text = "25"
        txtBxCurve1_12mA.Text = "50"
        txtBxCurve1_16mA.Text = "75"
        txtBxCurve1_20mA.Text = "100"
        rbDigIN.Checked = True
        rbAnaIn.Checked = False
    End Sub

    ''' <summary>
    ''' Maintenance warnings 21-23: the limits (parameters 4516, 4515, 4514 in hundreds) and the
    ''' counts of the user counters (full cycles 4539, direction changes 4537, relay RO1 4533).
    ''' </summary>
    Private Sub readResetWarningDate()
        ' Each record ties a limit parameter and the low word of its counter (high word at Cnt +
        ' 1) to two text boxes.
        Dim warn = {New With {.Limit = 4516US, .Cnt = 4539US, .Txt = txtBxWarn21, .TxtCnt = txtBxWarn21Cnt},
                    New With {.Limit = 4515US, .Cnt = 4537US, .Txt = txtBxWarn22, .TxtCnt = txtBxWarn22Cnt},
                    New With {.Limit = 4514US, .Cnt = 4533US, .Txt = txtBxWarn23, .TxtCnt = txtBxWarn23Cnt}}
        For Each w In warn
            Dim dLimit As Double = myDevice.K5Paras.GetValue(w.Limit)
            ' A limit of 32768 shows "--"; otherwise 5 shows 500.
            w.Txt.Text = If(dLimit = 32768, "--", (dLimit * 100).ToString)
            Dim dLow As Double = myDevice.K5UserCounter.GetValue(w.Cnt)
            Dim dHigh As Double = myDevice.K5UserCounter.GetValue(w.Cnt + 1)
            ' Example: low 100 and high 1 give 100 + 65536 = 65636; a low word of 32768 shows
            ' "--".
            w.TxtCnt.Text = If(dLow = 32768, "--", (dLow + If(dHigh = 32768, 0, dHigh * 65536)).ToString)
        Next
    End Sub

    Private Sub TimerStatMaintanence_Tick(sender As Object, e As EventArgs) Handles TimerStatMaintanence.Tick
        ' Recomputes only from values the device already holds; no request is sent.
        readResetWarningDate()
    End Sub

    ''' <summary>
    ''' An EPC value: trimmed, the unit after the number cut off ("7,5 s" gives "7,5").
    ''' </summary>
    Private Function updateTxtBxContent(sText As String) As String
        Dim s As String = sText.Trim
        Dim i As Integer = s.IndexOf(" ")
        ' The number part is tested with "," turned into ".". "12 mA" gives "12", while "abc def"
        ' stays whole because "abc" is not numeric.
        If i > 0 AndAlso IsNumeric(s.Substring(0, i).Replace(",", ".")) Then s = s.Substring(0, i)
        Return s
    End Function

    ''' <summary>
    ''' Shows the characteristic curves (position over 4..20 mA) of the curve text boxes.
    ''' </summary>
    Private Sub ckBxShowCurve_CheckedChanged(sender As Object, e As EventArgs) Handles ckBxShowCurve.CheckedChanged
        BVCurve1.Visible = ckBxShowCurve.Checked
        ' While hidden the series are not touched, so old points remain until the box is checked
        ' again.
        If Not ckBxShowCurve.Checked Then Exit Sub
        Dim curves = {New TextBox() {txtBxCurve1_4mA, txtBxCurve1_8mA, txtBxCurve1_12mA, txtBxCurve1_16mA, txtBxCurve1_20mA},
                      New TextBox() {txtBxCurve2_4mA, txtBxCurve2_8mA, txtBxCurve2_12mA, txtBxCurve2_16mA, txtBxCurve2_20mA}}
        For c As Integer = 0 To 1
            Dim aSeries = BVCurve1.Series("Curve" & (c + 1).ToString)
            aSeries.Points.Clear()
            ' The second curve is cleared every time but refilled only when the behaviour text
            ' contains 25 or 26.
            If c = 1 And Not (cbBxOpBehave.Text.Contains("25") Or cbBxOpBehave.Text.Contains("26")) Then Continue For
            For i As Integer = 0 To 4
                ' X runs 4, 8, 12, 16, 20 mA; Y is the box text read through changeComDotLang.
                aSeries.Points.AddXY(4 + 4 * i, myDevice.Identification.changeComDotLang(curves(c)(i).Text, 1))
            Next
        Next
    End Sub

    ''' <summary>
    ''' Shows the picture of the behaviour and its curves (25 and 26 use the second curve).
    ''' </summary>
    Private Sub cbBxOpBehave_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbBxOpBehave.SelectedIndexChanged
        ' Image index equals combo index; an index outside the image list keeps the old picture.
        If cbBxOpBehave.SelectedIndex >= 0 And cbBxOpBehave.SelectedIndex < ilBV.Images.Count Then pcBxOpBehave.Image = ilBV.Images(cbBxOpBehave.SelectedIndex)
        ckBxShowCurve_CheckedChanged(sender, e)
    End Sub

    ''' <summary>
    ''' The free switching point (5) uses the relay's limit values.
    ''' </summary>
    Private Sub cbBxIORO1SwitchingPoint_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbBxIORO1SwitchingPoint.SelectedIndexChanged
        ' Only switching point 5 enables the limits and the comparison; every other choice
        ' disables them.
        txtBxIORO1Max.Enabled = (cbBxIORO1SwitchingPoint.SelectedIndex = 5)
        txtBxIORO1Min.Enabled = txtBxIORO1Max.Enabled
        cbBxIORO1Comp.Enabled = txtBxIORO1Max.Enabled
    End Sub
    Private Sub cbBxIORO2SwitchingPoint_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbBxIORO2SwitchingPoint.SelectedIndexChanged
        txtBxIORO2Max.Enabled = (cbBxIORO2SwitchingPoint.SelectedIndex = 5)
        txtBxIORO2Min.Enabled = txtBxIORO2Max.Enabled
        cbBxIORO2Comp.Enabled = txtBxIORO2Max.Enabled
    End Sub

    ''' <summary>
    ''' The arrow buttons step a value by one unit of its device resolution within its limits.
    ''' </summary>
    Private Sub StepValue(aBox As TextBox, iNr As UShort, dStep As Double)
        ' The limits come from the parameter list entry with that number.
        Dim item As clsViewItemInfonumber = myDevice.K5Paras.ViewItemInfonumber(myDevice.K5Paras.GetIndex(iNr))
        ' Rounding to two decimals keeps repeated steps from drifting, such as 0.1 + 0.2 giving
        ' 0.30000000000000004.
        Dim v As Double = Math.Round(myDevice.Identification.changeComDotLang(aBox.Text, 1) + dStep, 2)
        ' Example: filter 0.1 stepped by −0.1 gives 0, then clamped to the entry's Minlimit.
        aBox.Text = Math.Min(item.Maxlimit, Math.Max(item.Minlimit, v)).ToString
    End Sub
    Private Sub btnIOFilterUp_Click(sender As Object, e As EventArgs) Handles btnIOFilterUp.Click
        StepValue(txtBxIOFilter, 4477, 0.1)
    End Sub
    Private Sub btnIOFilterDown_Click(sender As Object, e As EventArgs) Handles btnIOFilterDown.Click
        StepValue(txtBxIOFilter, 4477, -0.1)
    End Sub
    Private Sub btnIOHystereseUp_Click(sender As Object, e As EventArgs) Handles btnIOHystereseUp.Click
        StepValue(txtBxIOHysterese, 4478, 0.02)
    End Sub
    Private Sub btnIOHystereseDown_Click(sender As Object, e As EventArgs) Handles btnIOHystereseDown.Click
        StepValue(txtBxIOHysterese, 4478, -0.02)
    End Sub

    ''' <summary>
    ''' Reads the value of a key in a section of Paras.INI, or sDefault when there is none.
    ''' </summary>
    Private Function WertLesen(sSection As String, sKey As String, sDefault As String, iSize As Integer) As String
        Dim bInSection As Boolean = False
        ' Pfad is read again on every call. Section headers switch bInSection, and names and keys
        ' compare without regard to case.
        For Each sLine As String In IO.File.ReadAllLines(Pfad)
            Dim s As String = sLine.Trim
            If s.StartsWith("[") Then
                bInSection = String.Equals(s, "[" & sSection & "]", StringComparison.OrdinalIgnoreCase)
            ElseIf bInSection AndAlso s.Contains("=") Then
                Dim kv() As String = Split(s, "=", 2)
                ' The first matching key wins; its value is cut to iSize − 1 characters.
                If String.Equals(kv(0).Trim, sKey, StringComparison.OrdinalIgnoreCase) Then Return Strings.Left(kv(1).Trim, iSize - 1)
            End If
        Next
        Return sDefault
    End Function

    Private Sub ShowHWParas()
        Dim combos As New Dictionary(Of UShort, ComboBox) From {{4442, CbBxHWPara2}, {4443, CbBxHWPara3}, {4444, CbBxHWPara4}, {4445, CbBxHWPara5}, {4449, CbBxHWPara7}, {4450, CbBxHWPara8}, {4451, CbBxHWPara9}}
        ' Starts with "IC40"; each combo adds the part of its text before ":", in list order (for
        ' example "3: text" adds "3").
        HWParasStr = "IC40"
        For Each item As clsViewItemInfonumber In myDevice.K5HWParas.ViewItemInfonumber
            If Not item.DataValid Then Continue For
            ' Number 3167 fills both the text box and the check box; nonzero checks it.
            If item.InfoNumber = 3167 Then
                TxtBxHWPara1.Text = item.Userdata.ToString
                ChkBxHWPara1.Checked = (item.Userdata <> 0)
            ElseIf combos.ContainsKey(item.InfoNumber) Then
                SetIndex(combos(item.InfoNumber), item.Userdata)
                HWParasStr &= " " & Split(combos(item.InfoNumber).Text, ":", 2)(0).Trim
            End If
        Next
        ' CbBxHWPara6 is not read from the device; it is always set to its first entry.
        CbBxHWPara6.SelectedIndex = 0
        LblHWParasStr.Text = HWParasStr
    End Sub

    ''' <summary>
    ''' Takes the hardware group's choices as the values to write.
    ''' </summary>
    Private Sub HWParas_from_dlg()
        Dim combos As New Dictionary(Of UShort, ComboBox) From {{4442, CbBxHWPara2}, {4443, CbBxHWPara3}, {4444, CbBxHWPara4}, {4445, CbBxHWPara5}, {4449, CbBxHWPara7}, {4450, CbBxHWPara8}, {4451, CbBxHWPara9}}
        For Each item As clsViewItemInfonumber In myDevice.K5HWParas.ViewItemInfonumber
            ' The selected index is the value written, the inverse of SetIndex. Combos with no
            ' selection leave their entry unchanged.
            If combos.ContainsKey(item.InfoNumber) AndAlso combos(item.InfoNumber).SelectedIndex >= 0 Then
                myDevice.K5HWParas.ConvertToWritedata(item.InfoNumber, combos(item.InfoNumber).SelectedIndex)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Fault reset and the null-position calibration go to the device as K8 commands; the live
    ''' frame shows what they did. A step moves by flapSpeedLow, flapSpeedMed or flapSpeedFast.
    ''' </summary>
    Private Sub SendServiceCommand(cmd As UInt16, Optional para1 As Byte = 0, Optional para2 As Byte = 0)
        ' Only one service command runs at a time; clicks while one is pending are ignored.
        If DataRW(RWService) Then Exit Sub
        If myDevice.StartServiceCommand(cmd, para1, para2) Then
            ' The slot is set only when the device accepted the start, so a refused command leaves
            ' the buttons free.
            DataRW(RWService) = True
            TimerK5.Enabled = True
        End If
    End Sub
    Private Sub btnReset_Click(sender As Object, e As EventArgs) Handles btnReset.Click
        SendServiceCommand(clsDeviceIC40.K8_ResetFault)
    End Sub
    Private Sub btnCalSetNullPos_Click(sender As Object, e As EventArgs) Handles btnCalSetNullPos.Click
        SendServiceCommand(clsDeviceIC40.K8_CalSetNullPos)
    End Sub
    Private Sub btnCalPos_Click(sender As Object, e As EventArgs) Handles btnCalPosSlowDec.Click, btnCalPosSlowInc.Click, btnCalPosMedDec.Click, btnCalPosMedInc.Click, btnCalPosFastDec.Click, btnCalPosFastInc.Click
        Dim sName As String = CType(sender, Button).Name
        Dim dStep As Double = If(sName.Contains("Slow"), flapSpeedLow, If(sName.Contains("Med"), flapSpeedMed, flapSpeedFast))
        ' para1 is 1 for "Inc" buttons and 0 otherwise; para2 is the step in hundredths, so a step
        ' of 0.5 sends 50.
        SendServiceCommand(clsDeviceIC40.K8_CalStep, If(sName.EndsWith("Inc"), 1, 0), CByte(dStep * 100))
    End Sub

    ''' <summary>
    ''' Takes the manual high, middle and low positions into the parameter page's positions.
    ''' </summary>
    Private Sub btnManPosSet_Click(sender As Object, e As EventArgs) Handles btnManPosSet.Click
        ' The texts are copied as they stand, without conversion or range check.
        txtBxHigh.Text = txtBxManHighPos.Text
        txtBxMid.Text = txtBxManMidPos.Text
        txtBxLow.Text = txtBxManLowPos.Text
    End Sub

    Private Sub BtnWriteHWParas_Click(sender As Object, e As EventArgs) Handles BtnWriteHWParas.Click
        If DataRW(RWHWParas) Then Exit Sub
        ' The chosen values go into the list before the write starts, and the slot is set only if
        ' the start succeeds.
        HWParas_from_dlg()
        If myDevice.StartWriteHWParas() Then
            DataRW(RWHWParas) = True
            TimerK5.Enabled = True
        End If
    End Sub

    Private Sub ShowHistory()
        ' Ten history entries map by index to the boxes; an invalid entry keeps its old text.
        Dim errs() As TextBox = {TxtBxError1, TxtBxError2, TxtBxError3, TxtBxError4, TxtBxError5, TxtBxError6, TxtBxError7, TxtBxError8, TxtBxError9, TxtBxError10}
        Dim hours() As TextBox = {TxtBxErrorHour1, TxtBxErrorHour2, TxtBxErrorHour3, TxtBxErrorHour4, TxtBxErrorHour5, TxtBxErrorHour6, TxtBxErrorHour7, TxtBxErrorHour8, TxtBxErrorHour9, TxtBxErrorHour10}
        For i As Integer = 0 To 9
            With myDevice.K9_Hist_Stream(i)
                If .valid Then
                    errs(i).Text = .ECode_s.ToString
                    hours(i).Text = .Std.ToString
                End If
            End With
        Next
        Dim dLow As Double = myDevice.K5History.GetValue(3458)
        Dim dHigh As Double = myDevice.K5History.GetValue(3459)
        ' Example: low 1000 and high 1 give 66536; a high word of 32768 adds nothing, and a low
        ' word of 32768 leaves the box unchanged.
        If dLow <> 32768 Then TxtBxHistAktBetriebstd.Text = (dLow + If(dHigh = 32768, 0, dHigh * 65536)).ToString
    End Sub

    ''' <summary>
    ''' Requests the live frame; TimerProzesswerte shows it and asks for the next one.
    ''' </summary>
    Private Sub StartProcessValues()
        ' DataValid is cleared before the request, so the timer can tell a fresh frame from the
        ' previous one.
        myDevice.IC40Data.DataValid = False
        myDevice.myDataInterface.DataExchangeRequest(myDevice, 1, New Byte() {5, 1})
        ' Restarts the wait count that TimerProzesswerte uses to repeat a lost request.
        iCountTimeout = 0
        TimerProzesswerte.Enabled = True
    End Sub

    ''' <summary>
    ''' Both images are loaded once and shared by all LEDs.
    ''' </summary>
    Private ReadOnly LEDOn As Image = My.Resources.LED_PrideTo_gruen
    Private ReadOnly LEDOff As Image = My.Resources.LED_PrideTo_inaktiv_17
    Private Function LED(bOn As Boolean) As Image
        Return If(bOn, LEDOn, LEDOff)
    End Function

    Private Sub TimerProzesswerte_Tick(sender As Object, e As EventArgs) Handles TimerProzesswerte.Tick
        ' The poll stops itself once the device is offline.
        If Not myDevice.Identification.BeOnline Then
            TimerProzesswerte.Enabled = False
            Exit Sub
        End If
        With myDevice.IC40Data
            If .DataValid Then
                txtBxIstPosProz.Text = .IstPos.ToString("0.0")
                ' Degrees are the percentage × 0.9, so 50 % shows 45.0 and 100 % shows 90.0.
                txtBxIstPosGrd.Text = (.IstPos * 0.9).ToString("0.0")
                txtBxSollPosProz.Text = .SollPos.ToString("0.0")
                txtBxSollPosGrd.Text = (.SollPos * 0.9).ToString("0.0")
                ' CInt rounds, and the clamp keeps the value inside the bar's 0..100.
                prgBrPosition.Value = Math.Max(0, Math.Min(100, CInt(.IstPos)))
                txtBxAnaIN.Text = .AnaIn.ToString("0.00")
                ' Bit 0 and bit 1 of each byte drive the two LEDs; the status bits 1, 2 and 4
                ' drive null position, calibration and manual mode.
                pctBxDigIN1.Image = LED((.Inputs And 1) > 0)
                pctBxDigIN2.Image = LED((.Inputs And 2) > 0)
                pctBxOut1.Image = LED((.Outputs And 1) > 0)
                pctBxOut2.Image = LED((.Outputs And 2) > 0)
                pctBxNull.Image = LED((.StatusBits And 1) > 0)
                pctBxCalibration.Image = LED((.StatusBits And 2) > 0)
                pctBxManualMode.Image = LED((.StatusBits And 4) > 0)
                CbbxGeraeteStatus.Text = .StatusGeraet.ToString
                ' An operating state beyond the combo's list keeps the previous selection.
                If .StatusBetrieb < cbBxBetriebsStatus.Items.Count Then cbBxBetriebsStatus.SelectedIndex = .StatusBetrieb
                TxtBxFCode.Text = .FCode.ToString
                txtBxtemperature.Text = .Temperature.ToString("0.0")
                txtBxWarning.Text = .Warning.ToString
                iCountTimeout = 0
            Else
                iCountTimeout += 1
                ' Without a frame the request is repeated only on every tenth tick; the ticks in
                ' between just wait.
                If iCountTimeout < 10 Then Exit Sub
                iCountTimeout = 0
            End If
        End With
        myDevice.IC40Data.DataValid = False
        ' A new frame is requested right after one is shown, so one request is outstanding at a
        ' time.
        myDevice.myDataInterface.DataExchangeRequest(myDevice, 1, New Byte() {5, 1})
    End Sub

    Private Sub TC_SelectedIndexChanged(sender As Object, e As EventArgs) Handles TC.SelectedIndexChanged
        ' Leaving a tab always stops polling; only the first tab, and only while online, starts it
        ' again.
        TimerProzesswerte.Enabled = False
        If TC.SelectedIndex = 0 And myDevice.Identification.BeOnline Then StartProcessValues()
    End Sub
End Class
