Partial Public Class frmDeviceUVC

    ''' <summary>
    ''' Sets the control texts from the text table and hands the language on to an open logger.
    ''' </summary>
    Public Sub SetLanguage(Optional ByVal lang As clsDLLMLSupport.eLanguage = clsDLLMLSupport.eLanguage.Deutsch) Implements iSetLanguage.SetLanguage
        modFCU500.Trans.CurrentLanguage = lang
        modFCU500.Trans.SetLanguage(Me, New Object() {}, lang)
        If LoggerOpen() Then frmK1Logger.SetLanguage(lang)
    End Sub

    ''' <summary>
    ''' Creates the lists a host-made device lacks (a list loaded from a project is kept) and joins
    ''' the host's messages.
    ''' </summary>
    Private Sub frmDeviceUVC_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Mono sizes an AutoSize form to its docked content (a 1x5 window) and ignores MinimumSize.
        AutoSize = False
        Size = New Size(Math.Max(Width, MinimumSize.Width), Math.Max(Height, MinimumSize.Height))
        SetLanguage(modFCU500.Trans.CurrentLanguage)
        FrmTextOrg = Me.Text
        AddHandler myDevice.SendMyMessage, AddressOf ReceiveMyMessage
        With myDevice
            If IsNothing(.K5Paras) Then .Init_ListInfonumbers(.K5Paras, clsDeviceUVC.AnzParas)
            ' The value of 4366 is the index of cbbxP4366 (20 % .. 80 %).
            .K5Paras.InitViewItem(0, 4366, 2, 1, 0, 0, cbbxP4366.Items.Count - 1, 4, 0)
            If IsNothing(.K5HWParas) Then .Init_ListInfonumbers(.K5HWParas, clsDeviceUVC.AnzHWParas)
            .K5HWParas.InitViewItem(0, 3167, 2, 1, 0, 0, 65535, 4, 0)
            .K5HWParas.InitViewItem(1, 3166, 2, 1, 0, 0, 65535, 4, 0)
            If IsNothing(.K5PIN) Then .Init_ListInfonumbers(.K5PIN, 1)
            .K5PIN.InitViewItem(0, 3154, 2, 1, 0, 0, 9999, 4, 0)
            If IsNothing(.K5History) Then .Init_ListInfonumbers(.K5History, clsDeviceUVC.AnzHistory)
            .K5History.InitViewItem(0, 3458, 2, 1, 0, 0, 65535, 5, 0)
            .K5History.InitViewItem(1, 3459, 2, 1, 0, 0, 65535, 5, 0)
            ' The statistics lists start empty; their streams add the info numbers.
            If IsNothing(.K5UserStat) Then .Init_ListInfonumbers(.K5UserStat, 0)
            If IsNothing(.K5UserCounter) Then .Init_ListInfonumbers(.K5UserCounter, 0)
            If IsNothing(.K5UserMaxValue) Then .Init_ListInfonumbers(.K5UserMaxValue, 0)
            If IsNothing(.K5UserTimeCnt) Then .Init_ListInfonumbers(.K5UserTimeCnt, 0)
            If IsNothing(.K5Stat) Then .Init_ListInfonumbers(.K5Stat, 0)
            If IsNothing(.K5StatCounter) Then .Init_ListInfonumbers(.K5StatCounter, 0)
            If IsNothing(.K5MaxValue) Then .Init_ListInfonumbers(.K5MaxValue, 0)
            If IsNothing(.K5TimeCnt) Then .Init_ListInfonumbers(.K5TimeCnt, 0)
            If IsNothing(.UserStatEdit) Then .UserStatEdit = New clsDeviceUVC.clsListEditVisuItems
            If IsNothing(.UserCounterEdit) Then .UserCounterEdit = New clsDeviceUVC.clsListEditVisuItems
            If IsNothing(.UserMaxValueEdit) Then .UserMaxValueEdit = New clsDeviceUVC.clsListEditVisuItems
            If IsNothing(.UserTimeCntEdit) Then .UserTimeCntEdit = New clsDeviceUVC.clsListEditVisuItems
            If IsNothing(.RalravioStatEdit) Then .RalravioStatEdit = New clsDeviceUVC.clsListEditVisuItems
            If IsNothing(.RalravioCounterEdit) Then .RalravioCounterEdit = New clsDeviceUVC.clsListEditVisuItems
            If IsNothing(.MaxValueEdit) Then .MaxValueEdit = New clsDeviceUVC.clsListEditVisuItems
            If IsNothing(.TimeCntEdit) Then .TimeCntEdit = New clsDeviceUVC.clsListEditVisuItems
        End With
        txtBxDeviceName.Text = myDevice.Identification.Anzeigename
    End Sub

    ''' <summary>
    ''' Host messages: online/offline starts the HW read and the live values, login stores the key,
    ''' a new name or temperature unit is shown.
    ''' </summary>
    Private Sub ReceiveMyMessage(ByVal sender As Object, ByVal e As messageEventArgs)
        Select Case e.wMessage
            Case e_MessageId.NAME_CHANGED
                txtBxDeviceName.Text = myDevice.Identification.Anzeigename
            Case e_MessageId.LOGIN_CHANGED
                Disable_enable_buttons()
                myDevice.Key_Type = e.lParam
                myDevice.Key_UserID = CUShort(e.wParam)
            Case e_MessageId.OFFLINE_ONLINE_STATUS
                Disable_enable_buttons()
                If myDevice.Identification.BeOnline Then
                    If Not aDataRead(1) Then
                        aDataRead(1) = True
                        BtnReadHWParas_Click(Me, EventArgs.Empty)
                    End If
                    If TC.SelectedTab Is ProcessValues Then StartProcessvalues()
                End If
                If LoggerOpen() Then frmK1Logger.Disable_enable_buttons()
            Case e_MessageId.TEMPERATURE_DISPLAY_CHANGED
                showUserMaxValue()
                ShowMaxValue()
            Case Else
                Disable_enable_buttons()
        End Select
    End Sub

    Private Function LoggerOpen() As Boolean
        Return Not IsNothing(frmK1Logger) AndAlso Not frmK1Logger.IsDisposed
    End Function

    Private Sub Disable_enable_buttons()
        Dim online As Boolean = myDevice.Identification.BeOnline And Not TimerServices.Enabled
        PanelOnline.Visible = online
        If Not online Then TimerProzesswerte.Enabled = False
        BtnParasRead.Enabled = online And Not DataRW(RWParas)
        BtnParasWrite.Enabled = online And Not DataRW(RWParas) And cbbxP4366.SelectedIndex >= 0
        BtnLoad.Enabled = myDevice.K5Paras.ProjectdataLoaded
        BtnSetDefaultParas.Enabled = Not DataRW(RWParas)
        BtnValidateParas.Enabled = Not DataRW(RWParas)
        BtnReadHWParas.Enabled = online And Not DataRW(RWHWParas)
        BtnChangePIN.Enabled = online And Not DataRW(RWPIN)
        BtnReadUserStat.Enabled = online And Not (DataRW(RWUserStat) Or DataRW(StreamCustomCounter) Or DataRW(StreamUserMaxValue) Or DataRW(StreamUserTimeCnt))
        BtnResetUserStat.Enabled = online And Not DataRW(RWUserStat)
        BtnReadStat.Enabled = online And Not (DataRW(RWStat) Or DataRW(StreamKromCounter) Or DataRW(StreamMaxValue) Or DataRW(StreamTimeCnt))
        ' As in the other device forms, only the developer role (8) may reset the total statistics.
        btnResetStat.Visible = myDevice.CurrentUserRole = 8
        btnResetStat.Enabled = online And Not DataRW(RWStat)
        BtnReadHistorie.Enabled = online And Not DataRW(RWHist)
        BtnResetHistorie.Enabled = online And Not DataRW(RWHist)
        btnUpdate.Enabled = online And Not DataRW(RWOutputStat)
        btnK1Logger.Enabled = online And Not LoggerOpen()
    End Sub

    ''' <summary>
    ''' Requests a live frame; the timer shows it once it has arrived.
    ''' </summary>
    Private Sub StartProcessvalues()
        myDevice.K1Data.DataValid = False
        myDevice.myDataInterface.DataExchangeRequest(myDevice, 1, New Byte() {5, 1})
        iCountTimeout = 0
        TimerProzesswerte.Enabled = True
    End Sub

    ''' <summary>
    ''' Shows the last live frame and asks for the next; after 2 s without one it asks again.
    ''' </summary>
    Private Sub TimerProzesswerte_Tick(sender As Object, e As EventArgs) Handles TimerProzesswerte.Tick
        iCountTimeout += 1
        With myDevice.K1Data
            If .DataValid Then
                pgbFlameIntense.Value = Math.Min(CInt(.UV_Signal), pgbFlameIntense.Maximum)
                If .StatusGeraet >= 1 And .StatusGeraet <= CbbxGeraeteStatus.Items.Count Then CbbxGeraeteStatus.SelectedIndex = .StatusGeraet - 1
                If .StatusBetrieb < cbBxBetriebsStatus.Items.Count Then cbBxBetriebsStatus.SelectedIndex = .StatusBetrieb
                TxtBxFCode.Text = .FCode.ToString
                txtAbschalter.Text = cbbxP4366.Text
                PicBxBetrieb2.Visible = .AusgangLEDBetrieb = 1
                PicBxBetrieb1.Visible = .AusgangLEDBetrieb = 0
                PicBxFlame2.Visible = .AusgangLEDFlamme = 1
                PicBxFlame1.Visible = .AusgangLEDFlamme = 0
                PicBxStoerung2.Visible = .AusgangLEDStoerung = 1
                PicBxStoerung1.Visible = .AusgangLEDStoerung = 0
                StartProcessvalues()
            ElseIf iCountTimeout * TimerProzesswerte.Interval > 2000 Then
                StartProcessvalues()
            End If
        End With
    End Sub

    ''' <summary>
    ''' Live values run only on the process tab; the other tabs start their first reads.
    ''' </summary>
    Private Sub TC_SelectedIndexChanged(sender As Object, e As EventArgs) Handles TC.SelectedIndexChanged
        If IsNothing(myDevice) Then Exit Sub
        TimerProzesswerte.Enabled = False
        If Not myDevice.Identification.BeOnline Then Exit Sub
        If TC.SelectedTab Is ProcessValues Then StartProcessvalues()
        If TC.SelectedTab Is TbPgParameters Then TCParameter_SelectedIndexChanged(Me, e)
        If TC.SelectedTab Is TbPgStat Then
            ' The user statistics page waits for the layout of stream &H12.
            If Not myDevice.GetK9_Counter_Stream_Status(&H12) Then myDevice.StartStreamCounter(&H12)
            TCStat_SelectedIndexChanged(Me, e)
        End If
    End Sub

    Private Sub ShowParas(myList As clsDeviceUVC.clsListInfonumbers, withDynamic As Boolean)
        Dim value As Double = myList.GetValue(4366)
        If value >= 0 And value < cbbxP4366.Items.Count Then
            get4366value = CUShort(value)
            cbbxP4366.SelectedIndex = get4366value
        End If
    End Sub

    Private Sub ShowHWParas()
        Dim variant3167 As Double = myDevice.K5HWParas.GetValue(3167)
        If variant3167 = 32768 Then Exit Sub
        HWParasStr = "UVC" & variant3167.ToString
        TxtBxHWPara1.Text = HWParasStr
        LblHWParasStr.Text = "3167: " & variant3167.ToString & "  3166: " & myDevice.K5HWParas.GetValue(3166).ToString
    End Sub

    ''' <summary>
    ''' Shows the ten records of the history stream and the operating hours (3458 low, 3459 high word).
    ''' </summary>
    Private Sub ShowHistory()
        Dim errors() As TextBox = {TxtBxError1, TxtBxError2, TxtBxError3, TxtBxError4, TxtBxError5, TxtBxError6, TxtBxError7, TxtBxError8, TxtBxError9, TxtBxError10}
        Dim hours() As TextBox = {TxtBxErrorHour1, TxtBxErrorHour2, TxtBxErrorHour3, TxtBxErrorHour4, TxtBxErrorHour5, TxtBxErrorHour6, TxtBxErrorHour7, TxtBxErrorHour8, TxtBxErrorHour9, TxtBxErrorHour10}
        For i As Integer = 0 To errors.Length - 1
            If myDevice.K9_Hist_Stream(i).valid And myDevice.K9_Hist_Stream(i).ECode_s > 0 Then
                errors(i).Text = GetFcodeText(myDevice.K9_Hist_Stream(i).ECode_s)
                hours(i).Text = myDevice.K9_Hist_Stream(i).Std.ToString
            End If
        Next
        If myDevice.TransferReady(myDevice.K5History, False) Then
            TxtBxHistAktBetriebstd.Text = (myDevice.K5History.GetValue(3458) + 65536 * myDevice.K5History.GetValue(3459)).ToString
        End If
    End Sub

    ''' <summary>
    ''' Adds an edit for each new valid info number of the list, sets the values and arranges the box
    ''' once the last entry has arrived.
    ''' </summary>
    Private Sub ShowList(myList As clsDeviceUVC.clsListInfonumbers, edits As clsDeviceUVC.clsListEditVisuItems, box As Control, getText As Func(Of UShort, String), Optional yOffset As Integer = 0)
        Dim iInfo As UShort
        For j As Integer = 0 To myList.ViewItemInfonumber.Length - 1
            If myList.ViewItemInfonumber(j).DataValid Then
                iInfo = myList.ViewItemInfonumber(j).InfoNumber
                If Not edits.ItemAvail(iInfo) Then edits.AddItem(iInfo, getText(iInfo))
                edits.SetEdit(iInfo, myList.ViewItemInfonumber(j).Userdata)
                If j = myList.ViewItemInfonumber.Length - 1 Then ArrangeEdits(edits, box, yOffset)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Counters come in pairs: the odd number is the high word of the even one before it, whose
    ''' edit shows low + 65536 * high, divided by perUnit (3600 turns seconds into hours).
    ''' </summary>
    Private Sub ShowPairs(myList As clsDeviceUVC.clsListInfonumbers, edits As clsDeviceUVC.clsListEditVisuItems, box As Control, getText As Func(Of UShort, String), Optional perUnit As Integer = 1)
        ShowList(myList, edits, box, getText)
        For j As Integer = 0 To myList.ViewItemInfonumber.Length - 1
            Dim iInfo As UShort = myList.ViewItemInfonumber(j).InfoNumber
            If myList.ViewItemInfonumber(j).DataValid And iInfo Mod 2 = 1 Then
                edits.SetEdit(iInfo - 1, Math.Round((myList.GetValue(iInfo - 1) + 65536 * myList.ViewItemInfonumber(j).Userdata) / perUnit))
            End If
        Next
    End Sub

    Private Sub ShowUserStat()
        ShowList(myDevice.K5UserStat, myDevice.UserStatEdit, PanelUserErrors1, AddressOf GetFcodeText, -13)
    End Sub

    Private Sub ShowStat()
        ShowList(myDevice.K5Stat, myDevice.RalravioStatEdit, PanelErrors1, AddressOf GetFcodeText, -13)
    End Sub

    Private Sub ShowUserCounter()
        ShowPairs(myDevice.K5UserCounter, myDevice.UserCounterEdit, GrpBxUserCounter1, AddressOf GetCounterText)
    End Sub

    Private Sub ShowStatCounter()
        ShowPairs(myDevice.K5StatCounter, myDevice.RalravioCounterEdit, GrpBxCounter1, AddressOf GetCounterText)
    End Sub

    Private Sub showUserMaxValue()
        ShowMaxValues(myDevice.K5UserMaxValue, myDevice.UserMaxValueEdit, GrpBxUserMaxValue)
    End Sub

    Private Sub ShowMaxValue()
        ShowMaxValues(myDevice.K5MaxValue, myDevice.MaxValueEdit, GrpBxMaxValue)
    End Sub

    ''' <summary>
    ''' The device gives the extreme temperatures (texts "] ...") in °C: they are shown in TempAnz's unit
    ''' through clc_temp, as the live temperature is, and the box is relabelled with that unit. A value
    ''' outside clc_temp's raw range (such as the no-value marker 32768) is shown as the list gives it.
    ''' </summary>
    Private Sub ShowMaxValues(myList As clsDeviceUVC.clsListInfonumbers, edits As clsDeviceUVC.clsListEditVisuItems, box As Control)
        ShowList(myList, edits, box, AddressOf GetMaxValueText)
        For Each item As clsViewItemInfonumber In myList.ViewItemInfonumber
            Dim tenthsOfKelvin As Integer = item.Userdata * 10 + 2732
            If item.DataValid And tenthsOfKelvin >= 0 And tenthsOfKelvin <= UInt16.MaxValue And GetMaxValueText(item.InfoNumber).StartsWith("]") Then edits.SetEdit(item.InfoNumber, myDevice.clc_temp(tenthsOfKelvin \ 256, tenthsOfKelvin Mod 256, False))
        Next
        changeLabel(box)
    End Sub

    Private Sub ShowUserTimeCnt()
        ShowPairs(myDevice.K5UserTimeCnt, myDevice.UserTimeCntEdit, GrpBxUserTimeCnt, AddressOf GetTimeCntText, 3600)
    End Sub

    Private Sub ShowTimeCnt()
        ShowPairs(myDevice.K5TimeCnt, myDevice.TimeCntEdit, GrpBxTimeCnt, AddressOf GetTimeCntText, 3600)
    End Sub

    ''' <summary>
    ''' Draws the 70 values of the flame-history stream, one per second.
    ''' </summary>
    Private Sub ShowOutputHistory()
        With Chart_FlameHist.Series("SerieOutpHist").Points
            .Clear()
            For i As Integer = 0 To 69
                .AddXY(i, myDevice.K9_Output_Stream(i))
            Next
        End With
        Chart_FlameHist.Enabled = True
        Chart_FlameHist.Invalidate()
    End Sub

    ''' <summary>
    ''' The form has no event view (no button starts the event stream), so there is nothing to show.
    ''' </summary>
    Private Sub ShowEvents()
    End Sub

    ''' <summary>
    ''' Places each edit with its label below the previous one, in as many columns as the box
    ''' holds; yOffset moves the whole block up or down.
    ''' </summary>
    Private Sub ArrangeEdits(ByRef ListEditVisuItems As clsDeviceUVC.clsListEditVisuItems, ByRef aGroupBox As Object, Optional yOffset As Integer = 0)
        Const dx As Integer = 5
        Const rowHeight As Integer = 17
        Const editWidth As Integer = 60
        Const labelWidth As Integer = 220
        Dim MaxRowsCount As Integer = Math.Max(1, (aGroupBox.Height - 5) \ rowHeight - 2)
        Dim row As Integer = 0
        Dim column As Integer = 0
        For q As Integer = 0 To ListEditVisuItems.GetAnz - 1
            Dim item As clsDeviceUVC.clsEditVisuItem = ListEditVisuItems.EditVisuItems(q)
            ' Items without text (the high words of counter pairs) take no row.
            If IsNothing(item) OrElse item.Text = "" Then Continue For
            Dim left As Integer = dx + column * (editWidth + labelWidth + 2 * dx)
            Dim top As Integer = row * rowHeight + 2 + rowHeight + yOffset
            item.Edit.Parent = aGroupBox
            item.Edit.SetBounds(left, top, editWidth, rowHeight)
            item.Edit.ReadOnly = True
            item.Edit.TabStop = False
            item.Label.Parent = aGroupBox
            item.Label.SetBounds(left + editWidth + dx, top, labelWidth, rowHeight)
            item.Label.Text = item.Text
            row += 1
            If row > MaxRowsCount Then
                row = 0
                column += 1
            End If
        Next
        changeLabel(aGroupBox)
    End Sub

    ''' <summary>
    ''' Rewrites the temperature unit of every label in grpBx that starts with "]" or a
    ''' temperature unit ("[K", "[°C", "[°F") to TempAnz.Unit (0 = K, 1 = °C, 2 = °F); voltages stay.
    ''' </summary>
    Private Sub changeLabel(ByRef grpBx As Control, Optional ByVal unit As Integer = 255)
        Dim units() As String = {"[K", "[°C", "[°F"}
        For Each ctrl As Control In grpBx.Controls
            If Not TypeOf ctrl Is Label OrElse ctrl.Text = "" Then Continue For
            Dim rest As String = ctrl.Text
            If Not rest.StartsWith("]") Then
                Dim old As String = units.FirstOrDefault(Function(u) rest.StartsWith(u & "]"))
                If IsNothing(old) Then Continue For
                rest = rest.Substring(old.Length)
            End If
            ctrl.Text = units(Math.Max(0, Math.Min(2, myDevice.TempAnz.Unit))) & rest
        Next
    End Sub

    ''' <summary>
    ''' The text after "nnnn;" of the first item of texts that holds the number, or a "No Text" note.
    ''' </summary>
    Private Function GetTableText(texts As ComboBox, ByVal iInfoNr As UShort) As String
        For Each item As Object In texts.Items
            If CStr(item).StartsWith(iInfoNr.ToString & ";") Then Return CStr(item).Substring(iInfoNr.ToString.Length + 1)
        Next
        Return "(" & texts.Name & ") No Text " & iInfoNr.ToString
    End Function

    Public Function GetCounterText(ByVal iInfoNr As UShort) As String
        Return GetTableText(CbBxCounterTexts, iInfoNr)
    End Function

    Public Function GetMaxValueText(ByVal iInfoNr As UShort) As String
        Return GetTableText(CbBxUserMaxValue, iInfoNr)
    End Function

    Public Function GetTimeCntText(ByVal iInfoNr As UShort) As String
        Return GetTableText(CbBxUserTimeCnt, iInfoNr)
    End Function

    ''' <summary>
    ''' Statistics numbers 3500+n and 3200+n and history codes n name F-code n of CbBxFcodesTexts.
    ''' </summary>
    Public Function GetFcodeText(ByVal iInfoNr As UShort) As String
        If iInfoNr >= 3500 Then iInfoNr -= 3500
        If iInfoNr >= 3200 Then iInfoNr -= 3200
        Dim text As String = GetTableText(CbBxFcodesTexts, iInfoNr)
        Return If(text.StartsWith("("), "unknown " & iInfoNr.ToString, text)
    End Function

    ''' <summary>
    ''' Moves the threshold marks to the shutdown threshold of row (0 = 20 % .. 6 = 80 %) on the
    ''' flame-intensity bar.
    ''' </summary>
    Private Sub posHysterese(row As Integer)
        If row < 0 Then Exit Sub
        Dim x As Integer = pgbFlameIntense.Left + pgbFlameIntense.Width * (20 + 10 * row) \ 100
        PictureBoxDrawHystA.Left = x - PictureBoxDrawHystA.Width
        PictureBoxDrawHystB.Left = x
    End Sub
End Class
