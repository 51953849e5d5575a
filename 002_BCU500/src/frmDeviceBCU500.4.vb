' Backs a device window: the Id setter names the form, and ReceiveMyMessage reacts to device
' messages by refreshing the caption, storing key data or starting reads once the device is
' online. Disable_enable_buttons gates every command button on the online state, the services
' timer, the per-group DataRW flags and the user role, and most message cases call it first.
' ArrangeEdits lays label and edit pairs into three columns of a group box. Closing stops the
' timer, releases the device's edit lists, unhooks the message handler and raises frmClosing with
' the stored id.
Imports PrideToInterfaces


Partial Public Class frmDeviceBCU500
    Inherits System.Windows.Forms.Form
    Implements PrideToInterfaces.iSetLanguage


    ''' <summary>
    ''' The value is kept in vId because frmClosing and frmGotFocus report the window by that id,
    ''' not by its caption.
    ''' </summary>
    Public WriteOnly Property Id() As String
        Set(ByVal Value As String)
            vId = Value
            Me.Text = vId
            Me.Label1.Text = vId
        End Set
    End Property


    ''' <summary>
    ''' The process-value timer is stopped first so it cannot fire while the edit lists below are
    ''' freed; each list is freed before its reference on myDevice is cleared.
    ''' </summary>
    Private Sub frmBCU500_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        Me.TimerProzesswerte.Enabled = False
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
        ' Unhooked before Dispose so later device messages no longer reach this form.
        RemoveHandler myDevice.SendMyMessage, AddressOf Me.ReceiveMyMessage
        Dispose()
        RaiseEvent frmClosing(vId)
    End Sub
    Private Sub frmBCU500_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.GotFocus
        RaiseEvent frmGotFocus(vId)
    End Sub
    ''' <summary>
    ''' Only direct children of owner are visited, so text boxes inside nested containers keep their
    ''' state; the property is set late-bound through Object.
    ''' </summary>
    Private Sub enableEdits(ByVal bEnabled As Boolean, ByVal owner As Control)
        Dim o As Object
        For Each o In owner.Controls
            If TypeOf o Is TextBox Then
                o.enabled = bEnabled
            End If
        Next
    End Sub

    Private Sub ReadonlyEdits(ByVal bReadonly As Boolean, ByVal owner As Control)
        Dim o As Object
        For Each o In owner.Controls
            If TypeOf o Is TextBox Then
                o.readonly = bReadonly
            End If
        Next
    End Sub
    ''' <summary>
    ''' Places every item that has text as a read-only edit with a label to its right, filling each
    ''' column top to bottom.
    ''' </summary>
    Private Sub ArrangeEdits(ByRef ListEditVisuItems As clsDeviceBCU500.clsListEditVisuItems, ByRef aGroupBox As Object)

        Const akt_Distance As Integer = 5
        Dim row As Integer
        Dim column As UInt16
        Dim H_max As UInt16
        Dim akt_Line As Integer
        Dim akt_left As Integer
        Dim i As Integer
        Const akt_ButtonHight As UInt16 = 19
        ' Rows that fit in the box, as a zero-based last-row index; the Double is rounded when
        ' stored. Example: height 200 gives 185 / 19 - 1 = 8.74, stored as 9, so 10 rows per
        ' column.
        H_max = (aGroupBox.Height - 15) / akt_ButtonHight - 1
        row = 0
        column = 0
        ' With too many items for three columns, the columns grow to ceil(visible / 3) rows.
        ' Example: 40 visible with H_max 9 gives 13 - 1 + 1 = 13, so columns of 14, 14 and 12.
        If (H_max + 1) * 3 < ListEditVisuItems.GetVisibleAnz Then
            H_max = ListEditVisuItems.GetVisibleAnz \ 3 - 1
            If ListEditVisuItems.GetVisibleAnz Mod 3 > 0 Then H_max = H_max + 1
        End If
        ' When the items fit, H_max becomes ceil(visible / 3) - 1. Since row wraps only after it
        ' passes H_max, each column holds H_max + 1 items. Example: 12 visible gives H_max 3,
        ' so columns of 4, 4 and 4.
        If ListEditVisuItems.GetVisibleAnz <= H_max * 3 Then
            If ListEditVisuItems.GetVisibleAnz >= 3 Then
                H_max = H_max
            End If
            ' Example: 7 visible gives 7 \ 3 = 2 with remainder 1, so H_max stays 2 and columns
            ' hold 3, 3 and 1; 2 visible gives 0, one item per column.
            H_max = ListEditVisuItems.GetVisibleAnz
            H_max = H_max \ 3
            If ListEditVisuItems.GetVisibleAnz Mod 3 = 0 And H_max > 0 Then H_max = H_max - 1
            System.Diagnostics.Debug.WriteLine(H_max.ToString & " " & ListEditVisuItems.GetVisibleAnz.ToString)
        End If

        For i = 0 To ListEditVisuItems.GetAnz - 1
            If Not IsNothing(ListEditVisuItems.EditVisuItems(i)) Then
                If ListEditVisuItems.EditVisuItems(i).Text <> "" Then
                    ' Column x positions use item 0's widths, which are set to 50 and 220 when
                    ' item 0 is placed. Example: column 1 edit at 5 + 50 + 5 + 220 = 280, its
                    ' label at 280 + 50 + 5 = 335.
                    akt_Line = akt_Distance + column * ListEditVisuItems.EditVisuItems(0).Edit.Width + column * (akt_Distance + ListEditVisuItems.EditVisuItems(0).Label.Width)
                    ListEditVisuItems.EditVisuItems(i).Edit.Parent = aGroupBox
                    ListEditVisuItems.EditVisuItems(i).Edit.Top = row * akt_ButtonHight + 14
                    ListEditVisuItems.EditVisuItems(i).Edit.Left = akt_Line
                    ListEditVisuItems.EditVisuItems(i).Edit.Width = 50
                    ListEditVisuItems.EditVisuItems(i).Edit.Height = akt_ButtonHight
                    ListEditVisuItems.EditVisuItems(i).Edit.BackColor = System.Drawing.SystemColors.Control
                    ' The edits only display values, so they are skipped by Tab and cannot be
                    ' typed into.
                    ListEditVisuItems.EditVisuItems(i).Edit.TabStop = False
                    ListEditVisuItems.EditVisuItems(i).Edit.ReadOnly = True
                    akt_left = akt_Line + ListEditVisuItems.EditVisuItems(0).Edit.Width + akt_Distance
                    ListEditVisuItems.EditVisuItems(i).Label.Parent = aGroupBox
                    ' One pixel below the edit's top.
                    ListEditVisuItems.EditVisuItems(i).Label.Top = row * akt_ButtonHight + 15
                    ListEditVisuItems.EditVisuItems(i).Label.Left = akt_left
                    ListEditVisuItems.EditVisuItems(i).Label.Height = akt_ButtonHight
                    ListEditVisuItems.EditVisuItems(i).Label.Width = 220
                    ListEditVisuItems.EditVisuItems(i).Label.Text = ListEditVisuItems.EditVisuItems(i).Text
                    row = row + 1
                    If row > H_max Then
                        column = column + 1
                        row = 0
                    End If
                End If
            End If
        Next i
    End Sub

    Private Sub ReceiveMyMessage(ByVal sender As Object, ByVal e As PrideToInterfaces.Types.messageEventArgs)
        ' Message 3 refreshes the caption, 2 stores the key type and user id, 1 handles the online
        ' state, and any other value hides the online panel.
        Select Case e.wMessage
            Case 3
                SetFrmText()
            Case 2
                Disable_enable_buttons()
                myDevice.Key_Type = e.lParam
                myDevice.Key_UserID = e.wParam

            Case 1
                Disable_enable_buttons()
                If myDevice.Identification.BeOnline Then
                    ' Hardware parameters are read only while aDataRead(2) is still false.
                    If Not aDataRead(2) Then
                        BtnReadHWParas_Click(Me, System.EventArgs.Empty)
                    End If
                    If Not TimerServices.Enabled Then
                        ' Polling starts only on the first tab and while the services timer is
                        ' off; the data is marked invalid and the timeout counter reset so the
                        ' timer begins from a clean state.
                        If TC.SelectedIndex = 0 Then
                            ResetProcessvalues()
                            myDevice.K1Data.DataValid = False
                            myDevice.myDataInterface.DataExchangeRequest(myDevice, 1, New Byte() {4, 1})
                            TimerProzesswerte.Enabled = True
                            iCountTimeout = 0
                        End If
                    End If

                End If
            Case Else
                Disable_enable_buttons()
                PanelOnline.Visible = False
        End Select

    End Sub
    Private Sub Disable_enable_buttons()
        Dim bOL As Boolean
        ' Online and no service running; all device reads and writes need this.
        bOL = (myDevice.Identification.BeOnline And Not TimerServices.Enabled)
        GrpBxHB.Visible = (bOL And myDevice.InterfaceTyp = 2 And myDevice.CurrentUserRole > 1)

        BtnParasRead.Enabled = bOL And Not DataRW(0)
        BtnParasWrite.Enabled = bOL And Not DataRW(0) And myDevice.CurrentUserRole > 1
        ' Default and validate work on local data, so they ignore the online state.
        BtnSetDefaultParas.Enabled = Not DataRW(0)
        BtnValidateParas.Enabled = Not DataRW(0)
        BtnLoad.Enabled = myDevice.K5Paras.ProjectdataLoaded
        BtnReadKdName.Enabled = bOL And Not DataRW(1)
        BtnWriteKdName.Enabled = bOL And Not DataRW(1)
        BtnChangePIN.Enabled = bOL And Not DataRW(6) And myDevice.CurrentUserRole > 1
        BtnReadHWParas.Enabled = bOL And Not DataRW(7)
        BtnReadHistorie.Enabled = bOL And Not DataRW(4)
        BtnResetHistorie.Enabled = bOL And Not DataRW(4) And myDevice.CurrentUserRole > 1
        BtnReadUserStat.Enabled = bOL And Not DataRW(2)
        BtnResetUserStat.Enabled = bOL And Not DataRW(2) And myDevice.CurrentUserRole > 1
        BtnReadStat.Enabled = bOL And Not DataRW(3)
        BtnReadPowerStat.Enabled = bOL And Not DataRW(5)

        ' Offline, these combo boxes keep whatever enabled state they last had.
        If bOL Then
            CbBxHWPara2.Enabled = (myDevice.CurrentUserRole >= 7)
            CbBxHWPara3.Enabled = (myDevice.CurrentUserRole >= 7)
            CbBxHWPara4.Enabled = (myDevice.CurrentUserRole >= 7)
            CbBxHWPara5.Enabled = (myDevice.CurrentUserRole >= 7)
            CbBxHWPara6.Enabled = (myDevice.CurrentUserRole >= 7)
        End If

        BtnWriteHWParas.Visible = myDevice.CurrentUserRole >= 7 And bOL
        BtnWriteHWParas.Enabled = bOL And Not DataRW(7) And myDevice.CurrentUserRole >= 7

    End Sub

    ''' <summary>
    ''' Drops the first two characters, then six more after the next two. Example: "ABCDEFGHIJKL"
    ''' becomes "CDEFGHIJKL", then "CDKL", giving "Fw-CDKL"; the string needs at least 10 characters
    ''' or Remove throws.
    ''' </summary>
    Private Sub GetFW()
        FwStr = myDevice.Identification.FWString
        FwStr = FwStr.Remove(0, 2)
        FwStr = FwStr.Remove(2, 6)
        FwStr = "Fw-" + FwStr
    End Sub

    Private Sub SetFrmText()
        Dim strAName, frmtxt As String
        strAName = myDevice.Identification.Anzeigename
        GetFW()
        frmtxt = " "
        Dim i As Integer
        i = strAName.Length - 1
        ' The upper bound is read once, so reusing i is fine; an empty name gives -1 and adds
        ' nothing.
        For i = 0 To i
            ' Stops at the first NUL. Example: "AB" followed by NULs gives the caption " AB  (" &
            ' HWParasStr & ")".
            If AscW(strAName(i)) <> 0 Then
                frmtxt = frmtxt & strAName(i)
            Else
                Exit For
            End If
        Next
        frmtxt = frmtxt & " "
        Me.Text = frmtxt & " (" & HWParasStr & ")"
    End Sub

    Private Sub ShowNetworkParas()
        ' Removes whichever tab page is last; with no pages the index is -1 and the call throws.
        TCParameter.TabPages.Remove(TCParameter.TabPages(TCParameter.TabPages.Count - 1))
    End Sub
    Private Function GetFCodeText(ByVal Fcode As String) As String
        ' Extract Text from fcodeListbox
        Dim strTempText As String
        Dim intIndex As Integer
        Dim a As String = ""
        strTempText = Fcode
        For intIndex = 0 To CbBxFCode.Items.Count - 1
            a = CbBxFCode.Items(intIndex)
            ' IndexOf = 0 means the item starts with Fcode; an empty Fcode matches the first item,
            ' and with no match Fcode itself is returned.
            If a.IndexOf(Fcode) = 0 Then Return a
        Next
        Return strTempText
    End Function

End Class
