' Runs part of the device window: it names the window, reacts to status messages from myDevice,
' gates buttons by connection, user role and per-group busy flags, and lays out read-only value
' grids. ReceiveMyMessage is the hub. Message 1 refreshes the buttons and, when the device is
' online, starts the hardware-parameter read and the process-value poll. Message 3 rebuilds the
' caption. SetProcessValueDisplay reads the caption that SetFrmText writes, so it relies on that
' caption being current.
Option Explicit On
#Const DEBUG = True
Imports PrideToInterfaces
Imports PrideToInterfaces.Globals
Imports PrideToInterfaces.Types


Partial Public Class frmDeviceBCU560
    Inherits System.Windows.Forms.Form
    Implements iSetLanguage

#Region "frmEvents"

#End Region

#Region "Vars"

    ''' <summary>
    ''' Stores the id that frmClosing and frmGotFocus report, and shows it in the caption and Label1
    ''' until SetFrmText replaces the caption.
    ''' </summary>
    Public WriteOnly Property Id() As String
        Set(value As String)
            vId = value
            Me.Text = vId
            Me.Label1.Text = vId
        End Set
    End Property

#End Region


    Private Sub frmBCU500_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Stopped first so no further tick fires while the edit lists below are released.
        TimerProzesswerte.Enabled = False
        myDevice.ProcessEdit.FreeItems()
        myDevice.ProcessEdit = Nothing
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

        ' Detaching the handler stops myDevice from raising SendMyMessage into this closing form.
        RemoveHandler myDevice.SendMyMessage, AddressOf ReceiveMyMessage

        MyBase.Dispose()

        ' Listeners receive vId, which the field still holds after Dispose.
        RaiseEvent frmClosing(vId)
    End Sub

    Private Sub frmBCU500_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.GotFocus
        RaiseEvent frmGotFocus(vId)
    End Sub

    Private Sub enableEdits(bEnabled As Boolean, owner As Control)
        Dim oCtrl As Object
        ' Only direct children of owner are visited, so TextBoxes nested in panels or group boxes
        ' inside owner keep their state; the property is set late-bound through Object.
        For Each oCtrl In owner.Controls
            If (TypeOf oCtrl Is TextBox) Then oCtrl.enabled = bEnabled
        Next
    End Sub

    Private Sub ReadonlyEdits(bReadonly As Boolean, owner As Control)
        Dim oCtrl As Object
        For Each oCtrl In owner.Controls
            If (TypeOf oCtrl Is TextBox) Then oCtrl.readonly = bReadonly
        Next
    End Sub

    Private Sub ArrangeEdits(ByRef ListEditVisuItems As clsDeviceBCU560.clsListEditVisuItems, ByRef aGroupBox As Object)
        Const ColEditWidth As Integer = 50
        Const ColLabelWidth As Integer = 220
        Dim ColGap As Integer = 5
        Dim RowEditHeight As UShort = 19
        ' RowCount is the highest row index, so a column holds RowCount + 1 rows; e.g. height 200
        ' gives 185 / 19 - 1 = 8.74, which CUShort rounds to 9, so 10 rows per column.
        Dim RowCount As UShort = CUShort((aGroupBox.Height - 15) / RowEditHeight - 1)
        Dim actCol As UShort = 0
        Dim actRow As Integer = 0
        Dim aLeftPos As Integer
        Dim aLabelLeftPos As Integer

        ' When three such columns cannot hold all visible items, rows grow to ceil(count / 3);
        ' e.g. 40 items give 40 \ 3 - 1 = 12, plus 1 for the remainder, so rows 0 to 13 hold 42.
        If (RowCount + 1) * 3 < ListEditVisuItems.GetVisibleAnz Then
            RowCount = CUShort(ListEditVisuItems.GetVisibleAnz \ 3 - 1)
            If ListEditVisuItems.GetVisibleAnz Mod 3 > 0 Then RowCount = RowCount + 1
        End If

        ' If everything fits, each column takes ceil(count / 3) rows. For example, 7 items give
        ' RowCount 2, so the columns take 3 + 3 + 1.
        If ListEditVisuItems.GetVisibleAnz <= RowCount * 3 Then
            If ListEditVisuItems.GetVisibleAnz >= 3 Then RowCount = RowCount
            RowCount = CUShort(ListEditVisuItems.GetVisibleAnz)
            RowCount = RowCount \ 3
            ' A count divisible by 3 fills its columns exactly, e.g. 6 items give 6 \ 3 - 1 = 1,
            ' so rows 0 and 1 in each of three columns.
            If ListEditVisuItems.GetVisibleAnz Mod 3 = 0 And RowCount > 0 Then RowCount = RowCount - 1
            System.Diagnostics.Debug.WriteLine(RowCount.ToString + " " + ListEditVisuItems.GetVisibleAnz.ToString)
        End If
        ' All slots are walked, but Nothing entries and items with empty Text take no cell, so
        ' only labelled items advance the row counter.
        For i = 0 To ListEditVisuItems.GetAnz - 1
            If Not IsNothing(ListEditVisuItems.EditVisuItems(i)) Then
                If ListEditVisuItems.EditVisuItems(i).Text <> "" Then
                    ' Column pitch comes from item 0's edit and label widths; once item 0 is set
                    ' to 50 and 220 the pitch is 50 + 5 + 220 = 275, so columns start at 5, 280
                    ' and 555.
                    aLeftPos = ColGap + actCol * ListEditVisuItems.EditVisuItems(0).Edit.Width + actCol * (ColGap + ListEditVisuItems.EditVisuItems(0).Label.Width)
                    With ListEditVisuItems.EditVisuItems(i).Edit
                        .Parent = aGroupBox
                        .Top = actRow * RowEditHeight + 14
                        .Left = aLeftPos
                        .Width = ColEditWidth
                        .Height = RowEditHeight
                        .BackColor = System.Drawing.SystemColors.Control
                        .TabStop = False
                        .ReadOnly = True
                    End With
                    aLabelLeftPos = aLeftPos + ListEditVisuItems.EditVisuItems(0).Edit.Width + ColGap
                    With ListEditVisuItems.EditVisuItems(i).Label
                        .Parent = aGroupBox
                        ' Labels sit one pixel below their edit's top and start 5 pixels after the
                        ' edit, e.g. at 60 in column 0.
                        .Top = actRow * RowEditHeight + 15
                        .Left = aLabelLeftPos
                        .Height = RowEditHeight
                        .Width = ColLabelWidth
                        .Text = ListEditVisuItems.EditVisuItems(i).Text
                    End With
                    actRow = actRow + 1
                    ' Wraps after row RowCount, so columns fill top to bottom, then left to right.
                    If actRow > RowCount Then
                        actCol = actCol + 1
                        actRow = 0
                    End If
                End If
            End If
        Next
    End Sub
    Private Sub ReceiveMyMessage(ByVal sender As Object, ByVal e As messageEventArgs)
        Select Case (e.wMessage)
            Case 3
                SetFrmText()

            Case 2
                Disable_enable_buttons()
                ' lParam carries the key type and wParam the user id; the buttons are refreshed
                ' before these are stored.
                myDevice.Key_Type = e.lParam
                myDevice.Key_UserID = e.wParam
            Case 1
                Disable_enable_buttons()
                If myDevice.Identification.BeOnline Then
                    ' Hardware parameters are requested through the button's own handler while
                    ' aDataRead(2) is False.
                    If Not aDataRead(2) Then
                        Call BtnReadHWParas_Click(Me, EventArgs.Empty)
                    End If

                    If TimerServices.Enabled = False Then

                        ' The process-value poll starts only when TimerServices is stopped and the
                        ' first tab is shown; K1Data is marked invalid before the request goes
                        ' out, and the timeout counter restarts with the timer.
                        If TC.SelectedIndex = 0 Then
                            ResetProcessvalues()
                            myDevice.K1Data.DataValid = False
                            myDevice.myDataInterface.DataExchangeRequest(myDevice, 1, New Byte() {5, 1})
                            TimerProzesswerte.Enabled = True
                            iCountTimeout = 0
                        End If
                    End If
                End If

            Case Else
                Disable_enable_buttons()
                Me.PanelOnline.Visible = False
        End Select
    End Sub

    Private Sub Disable_enable_buttons()

        ' bOffline is True only when the device is online and TimerServices is stopped; the read,
        ' write and reset buttons below require it.
        Dim bOffline As Boolean = myDevice.Identification.BeOnline And Not TimerServices.Enabled

        Me.GrpBxHB.Visible = bOffline And myDevice.InterfaceTyp = 2 And myDevice.CurrentUserRole > e_UserRole.SpecialistRole

        ' While a DataRW(n) flag is set, its group's buttons are disabled: 0 parameters, 1 Kd
        ' name, 2 and 9 user statistics, 3 and 8 statistics, 4 history, 5 power statistics, 6 PIN,
        ' 7 hardware parameters.
        Me.BtnParasRead.Enabled = bOffline And Not DataRW(0)
        ' Write and reset actions need a role above SpecialistRole.
        Me.BtnParasWrite.Enabled = bOffline And Not DataRW(0) And myDevice.CurrentUserRole > e_UserRole.SpecialistRole

        ' Load, default and validate do not need a connection: Load depends only on loaded project
        ' data, and the other two only on DataRW(0).
        Me.BtnLoad.Enabled = myDevice.K5Paras.ProjectdataLoaded

        Me.BtnSetDefaultParas.Enabled = Not DataRW(0)
        Me.BtnValidateParas.Enabled = Not DataRW(0)

        Me.BtnReadKdName.Enabled = bOffline And Not DataRW(1)
        Me.BtnWriteKdName.Enabled = bOffline And Not DataRW(1)

        Me.BtnChangePIN.Enabled = bOffline And Not DataRW(6) And myDevice.CurrentUserRole > e_UserRole.SpecialistRole

        Me.BtnReadHWParas.Enabled = bOffline And Not DataRW(7)

        Me.BtnReadHistorie.Enabled = bOffline And Not DataRW(4)
        Me.BtnResetHistorie.Enabled = bOffline And Not DataRW(4) And (myDevice.CurrentUserRole > e_UserRole.SpecialistRole)

        Me.BtnReadUserStat.Enabled = bOffline And Not DataRW(2) And Not DataRW(9)
        Me.BtnResetUserStat.Enabled = (bOffline) And Not DataRW(2) And Not DataRW(9) And (myDevice.CurrentUserRole > e_UserRole.SpecialistRole)

        Me.BtnReadStat.Enabled = bOffline And Not DataRW(3) And Not DataRW(8)
        Me.BtnReadPowerStat.Enabled = bOffline And Not DataRW(5)
        Me.BtnSaveStat.Visible = True

        ' The hardware-parameter combo boxes are updated only while bOffline holds; otherwise they
        ' keep their last state.
        If bOffline = True Then
            Me.CbBxHWPara2.Enabled = (Me.myDevice.CurrentUserRole >= e_UserRole.WS_Service)
            Me.CbBxHWPara3.Enabled = (Me.myDevice.CurrentUserRole >= e_UserRole.WS_Service)
            Me.CbBxHWPara4.Enabled = (Me.myDevice.CurrentUserRole >= e_UserRole.WS_Service)
            Me.CbBxHWPara5.Enabled = (Me.myDevice.CurrentUserRole >= e_UserRole.WS_Service)
            Me.CbBxHWPara6.Enabled = (Me.myDevice.CurrentUserRole >= e_UserRole.WS_Service)
            Me.CbBxHWPara7.Enabled = (Me.myDevice.CurrentUserRole >= e_UserRole.WS_Service)

        End If

        ' Hardware write needs WS_Service or above, unlike the other write actions, which need a
        ' role above SpecialistRole.
        Me.BtnWriteHWParas.Visible = (Me.myDevice.CurrentUserRole >= e_UserRole.WS_Service) And bOffline
        Me.BtnWriteHWParas.Enabled = (bOffline) And Not DataRW(7) And (Me.myDevice.CurrentUserRole >= e_UserRole.WS_Service)

    End Sub

    Private Sub GetFW()

        ' Drops the first 2 characters, then 6 from index 2, e.g. "ABCDEFGHIJKL" becomes
        ' "CDEFGHIJKL", then "CDKL", then "Fw-CDKL"; with fewer than 10 characters Remove throws
        ' ArgumentOutOfRangeException.
        FwStr = myDevice.Identification.FWString
        FwStr = FwStr.Remove(0, 2)
        FwStr = FwStr.Remove(2, 6)
        FwStr = "Fw-" + FwStr

    End Sub

    Private Sub SetFrmText()
        Dim ss As String
        Dim sAnzeige As String
        Dim i As Integer

        ss = myDevice.Identification.Anzeigename()
        GetFW()
        sAnzeige = " "
        ' Copies the display name up to its first null character, e.g. "ABC" followed by nulls
        ' yields " ABC ", so the caption becomes " ABC  (" + HWParasStr + ")".
        For i = 0 To ss.Length - 1
            If (ss.Chars(i) <> ControlChars.NullChar) Then
                sAnzeige = sAnzeige + ss.Chars(i)
            Else
                Exit For
            End If
        Next
        sAnzeige = sAnzeige + " "

        Me.Text = sAnzeige + " (" + HWParasStr + ")"

    End Sub

    ''' <summary>
    ''' Removes whichever page is currently last in TCParameter, so each call removes one more page.
    ''' </summary>
    Private Sub ShowNetworkParas()
        'Nur Hilfsfunktion
        'ist nicht öffentlich!
        Me.TCParameter.TabPages.Remove(Me.TCParameter.TabPages(Me.TCParameter.TabPages.Count - 1))
    End Sub

    Private Sub SetProcessValueDisplay()
        ' These checks search the caption for "(BCU580" and "(BCU565", which match only where
        ' SetFrmText puts HWParasStr right after the opening parenthesis.
        Me.ChkBxStart2.Visible = Me.Text.Contains("(BCU580")
        Me.ChckBxFremdlicht2.Visible = Me.Text.Contains("(BCU580")
        Me.ChckBxFlamme2.Visible = Me.Text.Contains("(BCU580")
        Me.ChkBxMenox.Visible = Me.Text.Contains("(BCU565")
        Me.ChckBxDWLuft.Visible = Me.Text.Contains("(BCU565")
        Me.ChckBxDWPurge.Visible = Me.Text.Contains("(BCU565")
        Me.ChkBxStart2.Text = "Start HB"
        Me.chckBxOpt5.Text = "Kl. 51"
        Me.ChckBxOpt1.Text = "Kl. 65"
        Me.ChckBxOpt2.Text = "Kl. 66"
        Me.ChckBxOpt3.Text = "Kl. 67"
        Me.ChckBxOpt4.Text = "Kl. 68"
        Me.ChckBxNetz.Visible = False
        Me.ChckBxNFS_R_UA.Visible = False
        Me.ChckBxNFS_R_Regfrei.Visible = False
        Me.ChckBxFS_R_V3.Visible = False
        Me.ChckBxFS_R_V4.Visible = False
        Me.ChkBxBetrieb2.Visible = Me.Text.Contains("(BCU580")
        Me.ChckBxFS_UA_Relais.Visible = False
        Me.ChckBxFS_ZuendRelais.Visible = False
        Me.ChckBxNFS_Check.Visible = False
        ' ProcessEdit item 5 follows the BCU580 caption check, while items 6 to 8 follow
        ' Geraetetyp = 1 instead of the caption.
        myDevice.ProcessEdit.VisibleItem(5, Text.Contains("(BCU580"))
        myDevice.ProcessEdit.VisibleItem(6, myDevice.Identification.Geraetetyp = 1)
        myDevice.ProcessEdit.VisibleItem(7, myDevice.Identification.Geraetetyp = 1)
        myDevice.ProcessEdit.VisibleItem(8, myDevice.Identification.Geraetetyp = 1)

    End Sub

End Class
