' Drives a device window: it tears the form down on close, reacts to device messages, sets which
' controls are enabled, lays out read-only edit/label pairs and switches temperature units on
' labels and values. Device messages arrive in ReceiveMyMessage through myDevice.SendMyMessage. It
' calls Disable_enable_buttons to rebuild control state from the online status, the DataRW
' in-progress flags and CurrentUserRole. When the device is online and tab 0 or 1 is selected, it
' sends START_K1 and starts TimerProzesswerte to poll process values. vId identifies the form in
' the frmClosing and frmGotFocus events. On close, the edit lists are freed before the device
' references are cleared and the handler is removed.
Partial Public Class frmDeviceFDU500
    Inherits System.Windows.Forms.Form
    Implements PrideToInterfaces.iSetLanguage

    ''' <summary>
    ''' Sets vId, the key the owner receives with frmClosing and frmGotFocus, and shows it as the
    ''' first caption. SetFrmText later replaces the caption with the device's display name.
    ''' </summary>
    Public WriteOnly Property Id() As String
    Set(ByVal value As String)
        vId = value

        Me.Text = vId
    End Set

    End Property

    ''' <summary>
    ''' Teardown runs in this order: stop polling, free the edit item lists, drop the references,
    ''' stop TimerK5, unhook ReceiveMyMessage so the device stops calling into this form, dispose,
    ''' and only then notify the owner.
    ''' </summary>
    Private Sub frmBCU500_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        TimerProzesswerte.Enabled = False
        ' Any exception from FreeItems is swallowed so closing still completes. The first failing
        ' call skips the FreeItems calls after it in this block.
        Try
            myDevice.ProcessEdit.FreeItems()
            myDevice.UserMaxValueEdit.FreeItems()
            myDevice.UserTimeCntEdit.FreeItems()
            myDevice.UserCounterEdit.FreeItems()
            myDevice.UserStatEdit.FreeItems()

            myDevice.MaxValueEdit.FreeItems()
            myDevice.TimeCntEdit.FreeItems()
            myDevice.RalravioCounterEdit.FreeItems()
            myDevice.RalravioStatEdit.FreeItems()
        Catch ex As Exception
        End Try
        ' The references are cleared whether or not freeing succeeded.
        myDevice.ProcessEdit = Nothing
        myDevice.MaxValueEdit = Nothing
        myDevice.TimeCntEdit = Nothing
        myDevice.OutputCounterEdit = Nothing
        myDevice.RalravioStatEdit = Nothing
        myDevice.RalravioCounterEdit = Nothing
        myDevice.UserMaxValueEdit = Nothing
        myDevice.UserTimeCntEdit = Nothing
        myDevice.UserOutputCounterEdit = Nothing
        myDevice.UserStatEdit = Nothing
        myDevice.UserCounterEdit = Nothing
        TimerK5.Enabled = False
        RemoveHandler myDevice.SendMyMessage, AddressOf ReceiveMyMessage
        Me.Dispose()
        ' Raised after Dispose. vId is a plain field, so it is still readable here.
        RaiseEvent frmClosing(vId)
    End Sub

    ''' <summary>
    ''' Tells the owner which device form became active, identified by vId.
    ''' </summary>
    Private Sub frmFDU500_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.GotFocus
        RaiseEvent frmGotFocus(vId)
    End Sub

    ''' <summary>
    ''' Places each item whose Text is not empty as a read-only 40-pixel edit with a 150-pixel label
    ''' to its right inside aGroupBox. Items fill a column top to bottom, then move to the next
    ''' column. aGroupBox is typed Object, so Height, Width and the Parent assignments are
    ''' late-bound.
    ''' </summary>
    Private Sub ArrangeEdits(ByRef ListEditVisuItems As clsDeviceFDU500.clsListEditVisuItems, ByRef aGroupBox As Object)
        'Edit, Label setzen
        Dim xabs As UShort
        Dim yab As Integer
        'Abstand Beschriftung
        Dim dx As Integer = 5
        'Abstand Label - nächstes Edit
        Dim xl As Integer
        Dim yl As Integer
        Dim ymaxAnz As UShort

        Dim NoOfowners As UShort = ListEditVisuItems.GetVisibleAnz
        Dim aDetailButtonHeight As UShort = 17
        Dim aDetailButtonWidth As UShort = 300 'sollte der Standard Wert aus Designer sein (frmDeviceLevelDetails - cmdButtonParasID)

        'spalten anzahl might return 0
        Dim MaxRowsCount As Short = (aGroupBox.Height - 5) / aDetailButtonHeight - 2
        Dim MaxColumnsCount As Short = (aGroupBox.Width - 15) / aDetailButtonWidth

        Dim NbColumns As Short = MaxColumnsCount * MaxRowsCount

        xabs = 0
        yab = 0

        If (MaxRowsCount + 1) * MaxColumnsCount < NoOfowners Then
            ymaxAnz = ((NoOfowners \ MaxColumnsCount) - 1)
            If (NoOfowners Mod MaxColumnsCount) > 0 Then
                ymaxAnz = ymaxAnz + 1
            End If
        End If

        '---Positionierung Edit----------
        For q As Integer = 0 To ListEditVisuItems.GetAnz - 1

            ' Nothing entries and items with empty Text are skipped without using up a row, so the
            ' placed items stay contiguous.
            If Not IsNothing(ListEditVisuItems.EditVisuItems(q)) Then
                If ListEditVisuItems.EditVisuItems(q).Text <> "" Then

                    ' Column x offset uses item 0's edit and label widths. Once item 0 has been
                    ' placed these are 40 and 150, a 195-pixel pitch, so xabs = 1 gives 5 + 40 +
                    ' 155 = 200.
                    xl = dx + xabs * ListEditVisuItems.EditVisuItems(0).Edit.Width + xabs * (dx + ListEditVisuItems.EditVisuItems(0).Label.Width)
                    ListEditVisuItems.EditVisuItems(q).Edit.Parent = aGroupBox
                    ' Rows are 17 pixels apart with a 2-pixel top margin: row 3 sits at 53.
                    ListEditVisuItems.EditVisuItems(q).Edit.Top = yab * aDetailButtonHeight + 2
                    ListEditVisuItems.EditVisuItems(q).Edit.Left = xl
                    ListEditVisuItems.EditVisuItems(q).Edit.Width = 40
                    ListEditVisuItems.EditVisuItems(q).Edit.Height = aDetailButtonHeight
                    ListEditVisuItems.EditVisuItems(q).Edit.BackColor = System.Drawing.SystemColors.Control
                    ListEditVisuItems.EditVisuItems(q).Edit.TabStop = False
                    ListEditVisuItems.EditVisuItems(q).Edit.ReadOnly = True


                    'Label setzen
                    'Abstand Label - nächstes Edit
                    yl = xl + ListEditVisuItems.EditVisuItems(0).Edit.Width + dx
                    ListEditVisuItems.EditVisuItems(q).Label.Parent = aGroupBox
                    ListEditVisuItems.EditVisuItems(q).Label.Top = yab * aDetailButtonHeight + 2
                    ListEditVisuItems.EditVisuItems(q).Label.Left = yl
                    ListEditVisuItems.EditVisuItems(q).Label.Height = aDetailButtonHeight
                    ListEditVisuItems.EditVisuItems(q).Label.Width = 150
                    ListEditVisuItems.EditVisuItems(q).Label.Text = ListEditVisuItems.EditVisuItems(q).Text
                    ListEditVisuItems.EditVisuItems(q).Label.ForeColor = System.Drawing.SystemColors.ControlText


                    'Nächster Edit
                    yab = yab + 1
                    ' The wrap happens after yab passes MaxRowsCount, so a column holds
                    ' MaxRowsCount + 1 items before xabs advances.
                    If (yab > MaxRowsCount) Then
                        xabs = xabs + 1
                        yab = 0
                    End If
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Dispatches device notifications raised through myDevice.SendMyMessage and keeps the form's
    ''' controls and polling in step with them.
    ''' </summary>
    Private Sub ReceiveMyMessage(ByVal sender As Object, ByVal e As PrideToInterfaces.Types.messageEventArgs)
        Select Case e.wMessage
            Case PrideToInterfaces.Types.e_MessageId.NAME_CHANGED
                SetFrmText()
            ' Control state is recomputed first, then the login key type and user id are stored
            ' from lParam and wParam.
            Case PrideToInterfaces.Types.e_MessageId.LOGIN_CHANGED
                Disable_enable_buttons()
                myDevice.Key_Type = e.lParam
                myDevice.Key_UserID = CUShort(e.wParam)
                Exit Select
            ' On a change to online, hardware parameters are read once if aDataRead(2) is still
            ' false. Process-value polling restarts only when the service timer is off and tab 0
            ' or 1 is shown.
            Case PrideToInterfaces.Types.e_MessageId.OFFLINE_ONLINE_STATUS
                Disable_enable_buttons()
                If (myDevice.Identification.BeOnline) Then
                    If Not aDataRead(2) Then
                        BtnReadHWParas_Click(Me, EventArgs.Empty)
                    End If
                    If Not TimerServices.Enabled Then
                        If (TC.SelectedIndex = 0 Or TC.SelectedIndex = 1) Then
                            ResetProcessvalues()
                            ' K1Data(0) is set to 1 and process values are reset before START_K1
                            ' goes out, so the new polling run starts from a cleared state.
                            myDevice.LogData.K1Data(0) = 1
                            myDevice.SendMessage2Device(0, Types.e_MessageId.START_K1, myDevice.K1Typ, myDevice.K1Version)
                            TimerProzesswerte.Enabled = True
                            ' The timeout counter is reset together with enabling the polling
                            ' timer.
                            iCountTimeout = 0
                        End If
                    End If
                Else
                    Debug.Print("Off line")
                End If
            ' ERROR_RECEIVED is accepted and deliberately produces no action.
            Case PrideToInterfaces.Types.e_MessageId.ERROR_RECEIVED
            ' Called with the default unit 255, so each panel's labels are relabelled and its
            ' first two text boxes converted to the new unit.
            Case PrideToInterfaces.Types.e_MessageId.TEMPERATURE_DISPLAY_CHANGED
                changeLabel(pnlUserMaxValue)
                changeLabel(pnlMaxValue)
                changeLabel(grpBxPrStatus2)
            ' Any other message id recomputes control state and hides PanelOnline.
            Case Else
                Disable_enable_buttons()
                PanelOnline.Visible = False
        End Select

    End Sub

    ''' <summary>
    ''' Rewrites the temperature unit prefix of every label in grpBx to match TempAnz.Unit (0 = K, 1
    ''' = °C, 2 = °F). Then it converts the first two text boxes from the unit the labels showed
    ''' before, when that differs. Pass unit = 0 to change the labels only.
    ''' </summary>
    Private Sub changeLabel(ByRef grpBx As Control, Optional ByVal unit As Integer = 255)
        Dim mystring As String
        Dim fromUnit As Char
        Dim toUnit As Char = "Z"
        Dim count As Integer = 0
        Dim oldunit As Boolean = False

        ' Only Label controls are parsed. fromUnit keeps the unit of the last label parsed, and
        ' that unit drives the value conversion below.
        For Each ctrl As Control In grpBx.Controls
            If TypeOf ctrl Is Label Then
                mystring = ctrl.Text
                If mystring.Chars(0) <> "]" Then
                    ' Labels whose second character is V, µ or s keep their text and are not
                    ' relabelled.
                    If mystring.Chars(1) = "V" Or mystring.Chars(1) = "µ" Or mystring.Chars(1) = "s" Then
                        Continue For
                    End If
                    ' "[°C] Max" gives fromUnit 'C' with remainder "] Max". A label without the
                    ' degree sign, such as "[K] Max", gives 'K' with the same remainder.
                    If mystring.Chars(1) = "°" Then
                        fromUnit = mystring.Chars(2)
                        mystring = mystring.Substring(3, mystring.Length - 3)
                    Else
                        fromUnit = mystring.Chars(1)
                        mystring = mystring.Substring(2, mystring.Length - 2)
                    End If
                Else
                    oldunit = True
                End If

                ' The label is rebuilt as the new unit prefix plus the kept remainder. A Unit
                ' value other than 0, 1 or 2 leaves the label unchanged.
                Select Case myDevice.TempAnz.Unit
                    Case 1
                        ctrl.Text = "[°C" + mystring
                    Case 2
                        ctrl.Text = "[°F" + mystring
                    Case 0
                        ctrl.Text = "[K" + mystring
                End Select
            End If
        Next

        If oldunit Then Exit Sub
        If unit = 0 Then Exit Sub
        ' Converts the values from fromUnit to the current unit, using the number returned by
        ' changeComDotLang(text, 1). Math.Round uses its default rounding. Worked values: 25 °C
        ' gives 77 °F or 298 K, 77 °F gives 25 °C, and 298 K gives 25 °C.
        For Each ctrl As Control In grpBx.Controls
            If TypeOf ctrl Is TextBox Then
                ' Only TextBox controls advance the counter, so the first two text boxes in
                ' Controls order are converted and any others are left alone.
                If count < 2 Then
                    count = count + 1
                    Select Case fromUnit
                        Case "C"
                            If myDevice.TempAnz.Unit = 2 Then
                                ctrl.Text = Math.Round((myDevice.Identification.changeComDotLang(ctrl.Text, 1) * 1.8) + 32).ToString
                            ElseIf myDevice.TempAnz.Unit = 0 Then
                                ctrl.Text = Math.Round(myDevice.Identification.changeComDotLang(ctrl.Text, 1) + 273.15).ToString
                            End If
                        Case "F"
                            If myDevice.TempAnz.Unit = 1 Then
                                ctrl.Text = Math.Round((myDevice.Identification.changeComDotLang(ctrl.Text, 1) - 32) / 1.8).ToString
                            ElseIf myDevice.TempAnz.Unit = 0 Then
                                ctrl.Text = Math.Round((myDevice.Identification.changeComDotLang(ctrl.Text, 1) + 459.67) / 1.8).ToString
                            End If
                        Case "K"
                            If myDevice.TempAnz.Unit = 1 Then
                                ctrl.Text = Math.Round(myDevice.Identification.changeComDotLang(ctrl.Text, 1) - 273.15).ToString
                            ElseIf myDevice.TempAnz.Unit = 2 Then
                                ctrl.Text = Math.Round((myDevice.Identification.changeComDotLang(ctrl.Text, 1) * 1.8) - 459.67).ToString
                            End If
                        ' When no unit was parsed the text is left as it is. It is also unchanged
                        ' when the source unit equals the target, because no inner branch matches.
                        Case Else
                            ctrl.Text = ctrl.Text
                    End Select
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Rebuilds control state like Disable_enable_buttons, with some differences. Going offline
    ''' also clears the WRITEPIN flag. Default and Validate are blocked by any of the four parameter
    ''' transfers. Tab pages, status pictures and TimerK5 are left untouched.
    ''' </summary>
    Private Sub Disable_enable_buttons1()
        ' The form counts as online only while the device is online and no service operation
        ' (TimerServices) is running.
        Dim online As Boolean = (myDevice.Identification.BeOnline And Not (TimerServices.Enabled))
        ' Going offline clears every in-progress transfer flag and the progress bar, so the
        ' buttons are not left locked when the device reconnects.
        If Not online Then
            DataRW(RW.DEVICEPARAS) = False
            DataRW(RW.WRITEPARAS) = False
            DataRW(RW.READPARAS) = False
            DataRW(RWFeatureParas) = False
            DataRW(RW.VALIDATEPARAS) = False
            DataRW(RWNfsParas) = False
            DataRW(RW.WRITEPIN) = False
            ProgBarParas.Value = 0
            Progress = 0
        End If
        ' Parameter access needs the device online with none of the device, write, feature or NFS
        ' parameter transfers running.
        GrpBxParasDev.Enabled = online And (Not DataRW(RW.DEVICEPARAS) And Not DataRW(RW.WRITEPARAS) And Not DataRW(RWFeatureParas) And Not DataRW(RWNfsParas))
        BtnParasRead.Enabled = online And (Not DataRW(RW.DEVICEPARAS) And Not DataRW(RW.WRITEPARAS) And Not DataRW(RWFeatureParas) And Not DataRW(RWNfsParas))
        BtnParasWrite.Enabled = online And (Not DataRW(RW.DEVICEPARAS) And Not DataRW(RW.WRITEPARAS) And Not DataRW(RWFeatureParas) And Not DataRW(RWNfsParas))

        ' When the firmware string contains this fixed number, Load needs only the K5Paras and
        ' K5InterfaceParas project data, not K5FeatureParas.
        If (myDevice.Identification.FWString.Contains("2000105114")) Then
            BtnLoad.Enabled = (myDevice.K5Paras.ProjectdataLoaded And myDevice.K5InterfaceParas.ProjectdataLoaded)
        Else
            BtnLoad.Enabled = (myDevice.K5Paras.ProjectdataLoaded And myDevice.K5InterfaceParas.ProjectdataLoaded And myDevice.K5FeatureParas.ProjectdataLoaded)
        End If
        BtnSetDefaultParas.Enabled = (Not DataRW(RW.DEVICEPARAS) And Not DataRW(RW.WRITEPARAS) And Not DataRW(RWFeatureParas) And Not DataRW(RWNfsParas))
        BtnValidateParas.Enabled = (Not DataRW(RW.DEVICEPARAS) And Not DataRW(RW.WRITEPARAS) And Not DataRW(RWFeatureParas) And Not DataRW(RWNfsParas))
        BtnReadKdName.Enabled = online And (Not DataRW(RW.READKUNDENNAME))
        BtnWriteKdName.Enabled = online And (Not DataRW(RW.READKUNDENNAME))
        BtnChangePIN.Enabled = online And (Not DataRW(RW.WRITEPIN))
        BtnReadHWParas.Enabled = online And (Not DataRW(RW.READHWPARAS))
        ' Resetting history needs role 7 or higher, while btnResetStat below is shown only for
        ' role exactly 8.
        BtnResetHistorie.Enabled = online And (Not DataRW(RW.RESETHISTORIE)) And myDevice.CurrentUserRole >= 7
        BtnResetHistorie.Visible = myDevice.CurrentUserRole >= 7
        BtnReadUserStat.Enabled = (online And Not DataRW(RW.READUSERSTATISTIK)) And Not DataRW(RW.RESETUSERCOUNTER)
        BtnResetUserStat.Enabled = (online And Not DataRW(RW.READUSERSTATISTIK)) And Not DataRW(RW.RESETUSERCOUNTER)
        BtnReadStat.Enabled = (online And Not DataRW(RW.READSTATISTIK)) And Not DataRW(RW.RESETCOUNTER)
        btnResetStat.Visible = myDevice.CurrentUserRole = 8
        btnResetStat.Enabled = (online And Not DataRW(RW.READSTATISTIK)) And Not DataRW(RW.RESETCOUNTER)
        BtnSaveStat.Visible = Not (myDevice.CurrentUserRole = 8)
        BtnSaveStat.Visible = True
        TxtBxHWPara1.Enabled = myDevice.CurrentUserRole >= 7
        CbBxHWPara3.Enabled = myDevice.CurrentUserRole >= 7
        CbBxHWPara8.Enabled = myDevice.CurrentUserRole >= 7
        BtnResetUserStat.Visible = True

        ' Starts K1 process polling when online on tab 0 or 1 and TimerK5 is off. Unlike the other
        ' routine, it leaves TimerK5 as it is.
        If online Then
            If (TC.SelectedIndex = 0 Or TC.SelectedIndex = 1) And Not (TimerK5.Enabled) Then
                myDevice.LogData.K1Data(0) = 1
                ResetProcessvalues()
                myDevice.SendMessage2Device(0, Types.e_MessageId.START_K1, myDevice.K1Typ, myDevice.K1Version)
                TimerProzesswerte.Enabled = True
                iCountTimeout = 0
            End If
        End If
    End Sub

    ''' <summary>
    ''' Main routine that recomputes control enablement and visibility, adjusts the parameter tab
    ''' pages to role and firmware, and starts process polling when online.
    ''' </summary>
    Private Sub Disable_enable_buttons()
        Dim online As Boolean = (myDevice.Identification.BeOnline And Not (TimerServices.Enabled))
        If Not online Then
            ' Offline shows the idle status pictures (PicBxBetrieb1, PicBxFlame1), stops blinking
            ' and process polling, and clears the in-progress flags and progress.
            If TimerBlink.Enabled Then TimerBlink.Enabled = online
            PicBxBetrieb2.Visible = online
            PicBxBetrieb1.Visible = Not online
            PicBxFlame1.Visible = Not online
            PicBxFlame2.Visible = online
            DataRW(RW.DEVICEPARAS) = False
            DataRW(RW.WRITEPARAS) = False
            DataRW(RW.READPARAS) = False
            DataRW(RWFeatureParas) = False
            DataRW(RW.VALIDATEPARAS) = False
            DataRW(RWNfsParas) = False
            ProgBarParas.Value = 0
            Progress = 0
            TimerProzesswerte.Enabled = False
        End If
        TC.Enabled = True
        GrpBxParasDev.Enabled = online And (Not DataRW(RW.DEVICEPARAS) And Not DataRW(RW.WRITEPARAS) And Not DataRW(RWFeatureParas) And Not DataRW(RWNfsParas))
        BtnParasRead.Enabled = online And (Not DataRW(RW.DEVICEPARAS) And Not DataRW(RW.WRITEPARAS) And Not DataRW(RWFeatureParas) And Not DataRW(RWNfsParas))
        BtnParasWrite.Enabled = online And (Not DataRW(RW.DEVICEPARAS) And Not DataRW(RW.WRITEPARAS) And Not DataRW(RWFeatureParas) And Not DataRW(RWNfsParas))

        If (myDevice.Identification.FWString.Contains("2000105114")) Then
            BtnLoad.Enabled = (myDevice.K5Paras.ProjectdataLoaded And myDevice.K5InterfaceParas.ProjectdataLoaded)
        Else
            BtnLoad.Enabled = (myDevice.K5Paras.ProjectdataLoaded And myDevice.K5InterfaceParas.ProjectdataLoaded And myDevice.K5FeatureParas.ProjectdataLoaded)
        End If

        ' Here Default and Validate are blocked only by a running device-parameter transfer,
        ' whether online or not.
        BtnSetDefaultParas.Enabled = Not DataRW(RW.DEVICEPARAS)
        BtnValidateParas.Enabled = Not DataRW(RW.DEVICEPARAS)
        cbBxF007.Enabled = online And myDevice.CurrentUserRole >= 7
        BtnReadKdName.Enabled = online And (Not DataRW(RW.READKUNDENNAME))
        BtnWriteKdName.Enabled = online And (Not DataRW(RW.READKUNDENNAME))
        BtnChangePIN.Enabled = online And (Not DataRW(RW.WRITEPIN))
        BtnReadHWParas.Enabled = online And (Not DataRW(RW.READHWPARAS))
        BtnResetHistorie.Enabled = online And (Not DataRW(RW.RESETHISTORIE)) And myDevice.CurrentUserRole >= 7
        BtnResetHistorie.Visible = myDevice.CurrentUserRole >= 7
        BtnReadUserStat.Enabled = (online And Not DataRW(RW.READUSERSTATISTIK)) And Not DataRW(RW.RESETUSERCOUNTER)
        BtnResetUserStat.Enabled = (online And Not DataRW(RW.READUSERSTATISTIK)) And Not DataRW(RW.RESETUSERCOUNTER)
        BtnReadStat.Enabled = (online And Not DataRW(RW.READSTATISTIK)) And Not DataRW(RW.RESETCOUNTER)
        btnResetStat.Visible = myDevice.CurrentUserRole = 8
        btnResetStat.Enabled = (online And Not DataRW(RW.READSTATISTIK)) And Not DataRW(RW.RESETCOUNTER)
        BtnSaveStat.Visible = Not (myDevice.CurrentUserRole = 8)
        BtnSaveStat.Visible = True
        TxtBxHWPara1.Enabled = myDevice.CurrentUserRole >= 7
        CbBxHWPara3.Enabled = myDevice.CurrentUserRole >= 7
        CbBxHWPara8.Enabled = myDevice.CurrentUserRole >= 7
        ' The display-only box shows for role 7 or lower, while the editable hardware fields need
        ' 7 or higher, so role 7 sees both.
        TxtBxHWParaVisu.Visible = myDevice.CurrentUserRole <= 7
        BtnResetUserStat.Visible = True
        btnTB.Enabled = online
        ' The captions show the current toggle state, offering to switch Testbench or K3 off while
        ' it is on.
        btnTB.Text = If(myDevice.TestbenchOn, "TB - Off", "Testbench")
        btnK3.Enabled = online
        btnK3.Text = If(myDevice.K3On, "K3 - Off", "K3 - On")

        'Fehlerhistorie nur anzeigen, wenn der User oder grösser ist
        If (myDevice.CurrentUserRole >= 7) Then
            ' The Contains check prevents adding TbPgDev twice, and Remove on a page that is not
            ' present does nothing. A re-added page goes to the end of the tab row.
            If Not TC_Parameter.TabPages.Contains(TbPgDev) Then
                TC_Parameter.TabPages.Add(TbPgDev)
            End If
        Else
            TC_Parameter.TabPages.Remove(TbPgDev)
        End If

        ' This firmware has only one feature page, so the separate feature tab is removed.
        If (myDevice.Identification.FWString.Contains("2000105114")) Then
            'Only one Feature Page
            TC_Parameter.TabPages.Remove(TbPgPara_Feature)
        End If

        If online Then
            ' Enabling TimerK5 here means repeated calls while online do not send START_K1 again
            ' until TimerK5 is turned off.
            If (TC.SelectedIndex = 0 Or TC.SelectedIndex = 1) And Not (TimerK5.Enabled) Then
                myDevice.LogData.K1Data(0) = 1
                ResetProcessvalues()
                myDevice.SendMessage2Device(0, Types.e_MessageId.START_K1, myDevice.K1Typ, myDevice.K1Version)
                TimerK5.Enabled = True
                TimerProzesswerte.Enabled = True
                iCountTimeout = 0
            End If
        End If
    End Sub

    ''' <summary>
    ''' Builds FwStr as "Fw-" followed by the device's firmware string.
    ''' </summary>
    Private Sub GetFW()
        FwStr = "Fw-" + myDevice.Identification.FWString
    End Sub

    ''' <summary>
    ''' The title is the display name cut at the first NUL character and padded with spaces, then
    ''' HWParasStr in parentheses. For example, "Burner" followed by NULs with HWParasStr "HW1"
    ''' gives " Burner  (HW1)".
    ''' </summary>
    Private Sub SetFrmText()
        Dim Displayname As String
        Dim TitleString As String
        Dim i As Integer
        Displayname = myDevice.Identification.Anzeigename
        ' GetFW refreshes FwStr on every title update, but the title itself uses HWParasStr.
        GetFW()
        TitleString = " "
        For i = 0 To Displayname.Length - 1
            If Displayname(i) = ChrW(0) Then
                Exit For
            End If
            TitleString = TitleString & Displayname(i)
        Next
        TitleString = TitleString & " "
        Me.Text = TitleString + " (" + HWParasStr + ")"
    End Sub

    ''' <summary>
    ''' Process items 0 to 7 are shown only for Geraetetyp 1 and hidden for every other device type.
    ''' </summary>
    Private Sub SetProcessValueDisplay()
        myDevice.ProcessEdit.VisibleItem(0, (myDevice.Identification.Geraetetyp = 1))
        myDevice.ProcessEdit.VisibleItem(1, (myDevice.Identification.Geraetetyp = 1))
        myDevice.ProcessEdit.VisibleItem(2, (myDevice.Identification.Geraetetyp = 1))
        myDevice.ProcessEdit.VisibleItem(3, (myDevice.Identification.Geraetetyp = 1))
        myDevice.ProcessEdit.VisibleItem(4, (myDevice.Identification.Geraetetyp = 1))
        myDevice.ProcessEdit.VisibleItem(5, (myDevice.Identification.Geraetetyp = 1))
        myDevice.ProcessEdit.VisibleItem(6, (myDevice.Identification.Geraetetyp = 1))
        myDevice.ProcessEdit.VisibleItem(7, (myDevice.Identification.Geraetetyp = 1))

    End Sub

End Class
