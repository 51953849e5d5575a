' Manages the device window's lifecycle, its parameter layout and its reactions to device
' messages. On closing it stops the process-value timer, frees the edit lists, detaches
' ReceiveMyMessage and raises frmClosing. ArrangeEdits places label/edit pairs in three columns
' inside a group box. ReceiveMyMessage refreshes the title and button states, starts a
' hardware-parameter read and a process-value request when the device comes online, and converts
' the P23–P26 fields when the temperature unit changes. Shared form state ties these together:
' myDevice, the DataRW busy flags, aDataRead, TempAnzMerker (the previous display unit) and
' FirmwareVersion, which GetFW sets and Disable_enable_buttons reads.
Option Strict Off
Option Explicit On
Imports System.Linq
Imports System.Xml.Linq

Partial Public Class frmDeviceFCU500
    Inherits System.Windows.Forms.Form
    Implements PrideToInterfaces.iSetLanguage

    'False=reset
    'True=read sucessfully

    Private Sub frmBCU500_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' The timer is stopped first so no further process-value ticks run while the edit lists
        ' below are freed and cleared.
        TimerProzesswerte.Enabled = False
        ' Each list's items are freed while the reference is still set; clearing the reference
        ' first would leave the items unreachable.
        myDevice.UserCounterEdit.FreeItems()
        myDevice.UserStatEdit.FreeItems()
        myDevice.UserStatEdit = Nothing
        myDevice.UserCounterEdit = Nothing
        myDevice.RalravioCounterEdit.FreeItems()
        myDevice.RalravioStatEdit.FreeItems()
        myDevice.RalravioStatEdit = Nothing
        myDevice.RalravioCounterEdit = Nothing
        myDevice.PowerModulCounterEdit.FreeItems()
        myDevice.PowerModulCounterEdit = Nothing
        ' Detached before disposing so the device no longer calls into this form.
        RemoveHandler myDevice.SendMyMessage, AddressOf ReceiveMyMessage
        Dispose()
        ' Raised after Dispose; DeviceId is a plain field and still holds the id passed to
        ' listeners.
        RaiseEvent frmClosing(DeviceId)
    End Sub
    Public WriteOnly Property Id() As String
        Set(ByVal value As String)
            DeviceId = value
            Me.Text = DeviceId
            Label1.Text = DeviceId
        End Set
    End Property


    Private Sub frmBCU500_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.GotFocus
        RaiseEvent frmGotFocus(DeviceId)
    End Sub
    ''' <summary>
    ''' Only direct TextBox children of owner are changed, with late-bound access under Option
    ''' Strict Off; controls inside nested containers are not reached.
    ''' </summary>
    Private Sub enableEdits(ByVal bEnabled As Boolean, ByVal owner As Control)
        Dim aControl
        For Each aControl In owner.Controls
            If TypeOf aControl Is System.Windows.Forms.TextBox Then
                aControl.enabled = bEnabled
            End If
        Next aControl
    End Sub
    ''' <summary>
    ''' Same walk as enableEdits, setting ReadOnly instead of Enabled.
    ''' </summary>
    Private Sub ReadonlyEdits(ByVal bReadonly As Boolean, ByVal owner As Control)
        Dim aControl
        For Each aControl In owner.Controls
            If TypeOf aControl Is System.Windows.Forms.TextBox Then
                aControl.readonly = bReadonly
            End If
        Next aControl
    End Sub
    '-----------------------------------------------------------------------------------------
    Private Sub ArrangeEdits(ByRef ListEditVisuItems As clsDeviceFCU500.clsListEditVisuItems, ByRef aGroupBox As Object)
        ' Items fill a column top to bottom; row i wraps to the next column (iSpaltenPos) once it
        ' exceeds lEdits, so each column holds lEdits + 1 rows.
        Dim EditLeft As Integer = 5
        Dim iSpaltenPos As UShort
        Dim lEdits As UShort
        Dim i As Integer
        Dim lLabels As Integer
        Dim TextHoehe As UShort

        TextHoehe = 19
        ' Rows that fit the box height minus a 15-pixel margin, less one, rounded by CUShort, e.g.
        ' height 200 gives 185 / 19 - 1 = 8.74, so 9 and 10 rows per column.
        lEdits = CUShort((aGroupBox.Height - 15) / TextHoehe - 1)
        iSpaltenPos = 0
        i = 0

        ' If three columns cannot hold all visible items, rows grow to ceil(visible / 3), e.g. 40
        ' items give 40 \ 3 - 1 = 12, plus 1 for the remainder, so 14 rows.
        If (lEdits + 1) * 3 < ListEditVisuItems.GetVisibleAnz Then
            lEdits = ListEditVisuItems.GetVisibleAnz \ 3 - 1
            If ListEditVisuItems.GetVisibleAnz Mod 3 > 0 Then
                lEdits = lEdits + 1
            End If
        End If

        ' Also true after the enlargement above, so the count is recomputed from the visible
        ' items; skipped only when visible exceeds lEdits * 3 but not (lEdits + 1) * 3, e.g. 31
        ' items with lEdits 10 keep 11 rows per column.
        If ListEditVisuItems.GetVisibleAnz <= lEdits * 3 Then

            ' When everything fits, each column takes ceil(visible / 3) rows, e.g. 10 items give 4.
            lEdits = ListEditVisuItems.GetVisibleAnz

            lEdits = lEdits \ 3
            ' An exact multiple needs one row less, e.g. 9 items give 3 - 1 = 2, so 3 rows; the
            ' lEdits > 0 check keeps the unsigned value from going below zero.
            If ListEditVisuItems.GetVisibleAnz Mod 3 = 0 And lEdits > 0 Then
                lEdits = lEdits - 1
            End If

            System.Diagnostics.Debug.WriteLine(lEdits.ToString + " " + ListEditVisuItems.GetVisibleAnz.ToString)

        End If

        ' All items are scanned, but only those with non-empty Text are placed and advance the row
        ' counter.
        For lLabels = 0 To ListEditVisuItems.GetAnz - 1
            If Not IsNothing(ListEditVisuItems.EditVisuItems(lLabels)) Then
                If ListEditVisuItems.EditVisuItems(lLabels).Text <> "" Then

                    ' Column offsets use item 0's edit and label widths for every column; once
                    ' item 0 is placed at 50 and 220, column 1 starts at 5 + 50 + 5 + 220 = 280.
                    Dim itabPos As Integer = EditLeft + iSpaltenPos * ListEditVisuItems.EditVisuItems(0).Edit.Width + iSpaltenPos * (EditLeft + ListEditVisuItems.EditVisuItems(0).Label.Width)

                    ListEditVisuItems.EditVisuItems(lLabels).Edit.Parent = aGroupBox
                    ListEditVisuItems.EditVisuItems(lLabels).Edit.Top = i * TextHoehe + 14
                    ListEditVisuItems.EditVisuItems(lLabels).Edit.Left = itabPos
                    ListEditVisuItems.EditVisuItems(lLabels).Edit.Width = 50
                    ListEditVisuItems.EditVisuItems(lLabels).Edit.Height = TextHoehe
                    ListEditVisuItems.EditVisuItems(lLabels).Edit.BackColor = System.Drawing.SystemColors.Control
                    ListEditVisuItems.EditVisuItems(lLabels).Edit.TabStop = False
                    ListEditVisuItems.EditVisuItems(lLabels).Edit.ReadOnly = True

                    Dim iLabPos As Integer = itabPos + ListEditVisuItems.EditVisuItems(0).Edit.Width + EditLeft
                    ListEditVisuItems.EditVisuItems(lLabels).Label.Parent = aGroupBox
                    ' The label sits one pixel lower than its edit (15 versus 14) to line up the
                    ' text.
                    ListEditVisuItems.EditVisuItems(lLabels).Label.Top = i * TextHoehe + 15
                    ListEditVisuItems.EditVisuItems(lLabels).Label.Left = iLabPos
                    ListEditVisuItems.EditVisuItems(lLabels).Label.Height = TextHoehe
                    ListEditVisuItems.EditVisuItems(lLabels).Label.Width = 220
                    ListEditVisuItems.EditVisuItems(lLabels).Label.Text = ListEditVisuItems.EditVisuItems(lLabels).Text


                    i = i + 1
                    If i > lEdits Then
                        iSpaltenPos = iSpaltenPos + 1
                        i = 0
                    End If
                End If
            End If

        Next lLabels
    End Sub
    ''' <summary>
    ''' Converts a value shown in the previous unit (TempAnzMerker) to Kelvin, with bDelta marking a
    ''' temperature difference. For Fahrenheit, ((F * 100) + 45967) / 180 equals (F + 459.67) / 1.8,
    ''' e.g. 32 gives 273.15. Celsius differences pass unchanged.
    ''' </summary>
    Private Function ReCalcTemp2KelvinCalcNew(ByVal iTemp As Double, ByVal bDelta As Boolean) As Double
        Dim retval As Double = 0.0
        Select Case TempAnzMerker
            Case e_Temp_Unit.Celsius
                If bDelta Then
                    retval = iTemp
                Else
                    retval = iTemp + 273.2
                End If
            Case e_Temp_Unit.Fahrenheit
                retval = ((iTemp * 100) + 45967) / 18
                retval = retval / 10
                If bDelta Then
                    retval = retval - 273.2
                End If
            Case Else  ' Kelvin
                retval = iTemp
        End Select
        ' Scaled to tenths, rounded, kept within 0..65535 and split into high and low byte, e.g.
        ' 26.8 gives 268, so 1 and 12.
        Dim iRaw As Integer = Math.Min(Math.Max(CInt(10 * retval), 0), 65535)

        ' myDevice.clc_temp receives the high byte, the low byte and the delta flag, and its
        ' result becomes the new field text.
        retval = myDevice.clc_temp(CByte(iRaw \ 256), CByte(iRaw Mod 256), bDelta)
        Return retval
    End Function

    Private Sub ReceiveMyMessage(ByVal sender As Object, ByVal e As PrideToInterfaces.Types.messageEventArgs)
        Select Case e.wMessage
            Case e_MessageId.NAME_CHANGED
                SetFrmText()
            Case e_MessageId.LOGIN_CHANGED
                Disable_enable_buttons()
                ' Key type comes from lParam and user id from wParam; they are stored after the
                ' buttons have been refreshed.
                myDevice.Key_Type = e.lParam
                myDevice.Key_UserID = e.wParam
            Case e_MessageId.OFFLINE_ONLINE_STATUS
                Disable_enable_buttons()

                If myDevice.Identification.BeOnline Then
                    ' aDataRead(2) limits the automatic hardware-parameter read to when that data
                    ' has not been read yet.
                    If aDataRead(2) = False Then
                        BtnReadHWParas_Click(Me, System.EventArgs.Empty)
                    End If

                    If TimerServices.Enabled = False Then
                        ' Process values are only requested on the first tab and while no service
                        ' timer runs: K1 data is marked invalid, a request with bytes 3 and the K1
                        ' subindex is sent, and the timer starts with its timeout count reset.
                        If TC.SelectedIndex = 0 Then
                            ResetProcessvalues()
                            myDevice.K1Data.DataValid = False
                            myDevice.myDataInterface.DataExchangeRequest(myDevice, CByte(1), New Byte() {3S, myDevice.GetK1RequestSubIndex()})
                            TimerProzesswerte.Enabled = True
                            iCountTimeout = 0
                        End If
                    End If
                End If
            Case e_MessageId.TEMPERATURE_DISPLAY_CHANGED
                P22_changed()
                Set_Temperature_Unit()
                If IsNumeric(TxtBxP23.Text) Then
                    ' P23 and P26 are converted as differences, P24 and P25 as absolute
                    ' temperatures. A non-numeric entry is left as it is.
                    TxtBxP23.Text = ReCalcTemp2KelvinCalcNew(TxtBxP23.Text, True).ToString
                End If

                If IsNumeric(TxtBxP24.Text) Then
                    TxtBxP24.Text = ReCalcTemp2KelvinCalcNew(TxtBxP24.Text, False).ToString
                End If

                If IsNumeric(TxtBxP25.Text) Then
                    TxtBxP25.Text = ReCalcTemp2KelvinCalcNew(TxtBxP25.Text, False).ToString
                End If

                If IsNumeric(TxtBxP26.Text) Then
                    TxtBxP26.Text = ReCalcTemp2KelvinCalcNew(TxtBxP26.Text, True).ToString
                End If

                ' Updated only after all four fields are converted, because
                ' ReCalcTemp2KelvinCalcNew reads TempAnzMerker as the source unit.
                TempAnzMerker = myDevice.TempAnz.Unit

            Case Else
                Disable_enable_buttons()
                ' Any other message also hides PanelOnline.
                PanelOnline.Visible = False
        End Select
    End Sub

    Private Sub Disable_enable_buttons()
        Dim bOn As Boolean
        ' bOn means online with no service timer running. Each DataRW flag marks a busy operation
        ' group and disables that group's read and write buttons together; writes and resets also
        ' need role above 1, hardware-parameter writes role 7 or more.
        bOn = myDevice.Identification.BeOnline And Not TimerServices.Enabled
        GrpBxHB.Visible = bOn And myDevice.InterfaceTyp = e_Interface_Typ.Optisch And myDevice.CurrentUserRole > 1

        BtnParasRead.Enabled = bOn And Not DataRW(0)
        BtnParasWrite.Enabled = bOn And Not DataRW(0) And myDevice.CurrentUserRole > 1
        ' Default and validate do not depend on bOn, so they stay usable offline.
        BtnSetDefaultParas.Enabled = Not DataRW(0)
        BtnValidateParas.Enabled = Not DataRW(0)
        BtnLoad.Enabled = myDevice.K5Paras.ProjectdataLoaded

        BtnReadKdName.Enabled = bOn And Not DataRW(1)
        BtnWriteKdName.Enabled = bOn And Not DataRW(1)
        BtnChangePIN.Enabled = bOn And Not DataRW(6) And myDevice.CurrentUserRole > 1

        BtnReadHWParas.Enabled = bOn And Not DataRW(7)


        BtnReadHistorie.Enabled = bOn And Not DataRW(4)
        BtnResetHistorie.Enabled = bOn And Not DataRW(4) And myDevice.CurrentUserRole > 1

        BtnReadUserStat.Enabled = bOn And Not DataRW(2) And Not DataRW(9)
        BtnResetUserStat.Enabled = bOn And Not DataRW(2) And Not DataRW(9) And myDevice.CurrentUserRole > 1
        BtnReadStat.Enabled = bOn And Not DataRW(3) And Not DataRW(8)

        BtnReadPowerStat.Enabled = bOn And Not DataRW(5)

        If bOn Then
            ' Combo boxes change only while bOn is set; offline they keep their previous state.
            CbBxHWPara2.Enabled = myDevice.CurrentUserRole >= 7
            CbBxHWPara3.Enabled = myDevice.CurrentUserRole >= 7
            CbBxHWPara4.Enabled = myDevice.CurrentUserRole >= 7
            CbBxHWPara5.Enabled = myDevice.CurrentUserRole >= 7
            CbBxHWPara6.Enabled = myDevice.CurrentUserRole >= 7
            ChkBxHWPara7.Enabled = False
        End If

        BtnWriteHWParas.Visible = myDevice.CurrentUserRole >= 7 And bOn
        BtnWriteHWParas.Enabled = bOn And Not DataRW(7) And myDevice.CurrentUserRole >= 7

        ' Diagnostic buttons need FirmwareVersion 3 or more, which GetFW sets from the
        ' identification string.
        BtnDiag1.Visible = FirmwareVersion >= 3
        BtnDiag2.Visible = FirmwareVersion >= 3
        BtnDiag3.Visible = FirmwareVersion >= 3
        BtnDiag4.Visible = FirmwareVersion >= 3
        BtnDiag5.Visible = FirmwareVersion >= 3
        BtnDiag6.Visible = FirmwareVersion >= 3
        BtnDiag7.Visible = FirmwareVersion >= 3
        BtnDiag8.Visible = FirmwareVersion >= 3
        BtnDiag9.Visible = FirmwareVersion >= 3
        BtnDiag10.Visible = FirmwareVersion >= 3
        BtnSaveStat.Visible = True

    End Sub
    Private Sub GetFW()
        FwStr = myDevice.Identification.FWString

        ' Keeps characters 2–3 of the original string plus anything from index 10 on, e.g.
        ' "xx03yyyyyy" becomes "03", so FirmwareVersion 3 and FwStr "Fw-03"; Remove needs at least
        ' ten characters and CInt a numeric remainder.
        FwStr = FwStr.Remove(0, 2)
        FwStr = FwStr.Remove(2, 6)
        FirmwareVersion = CInt(FwStr)
        FwStr = "Fw-" + FwStr

    End Sub
    Private Sub SetFrmText()
        Dim myText As String
        Dim sWaermeTextImTitel1 As String

        ' GetFW runs here so FirmwareVersion is refreshed whenever the title is rebuilt.
        myText = myDevice.Identification.Anzeigename()
        GetFW()
        sWaermeTextImTitel1 = " "
        ' The display name is copied up to its first Chr(0) only, so any NUL padding never reaches
        ' the title.
        For lLen As Integer = 0 To myText.Length - 1
            If myText.Chars(lLen) <> Chr(0) Then
                sWaermeTextImTitel1 = sWaermeTextImTitel1 + myText.Chars(lLen)
            Else
                Exit For
            End If
        Next
        sWaermeTextImTitel1 = sWaermeTextImTitel1 + " "
        Me.Text = sWaermeTextImTitel1 + " (" + HWParasStr + ")"
    End Sub
    Private Sub ShowNetworkParas()
        ' Each call removes the tab page that is currently last in TCParameter.
        TCParameter.TabPages.Remove(TCParameter.TabPages(TCParameter.TabPages.Count - 1))
    End Sub

End Class
