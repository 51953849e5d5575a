' Fills the device form's controls from lists of info-number entries held by myDevice. Each Show
' method walks a list's ViewItemInfonumber array, skips entries whose DataValid is False, and
' routes each entry by its InfoNumber to a text box, a combo box or an edit collection on
' myDevice. ShowParas and ShowHWParas also drive ProgBarParas from how many entries they handled,
' and ShowHWParas assembles HWParasStr, which it publishes when info number 3166 arrives. The
' counter methods join a low word and a high word stored under consecutive info numbers into one
' value. The small mapping functions turn raw parameter values into combo indices and back, and
' unknown info numbers stop TimerK5 and raise a message box.
Partial Public Class frmDeviceBCU560
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Runs in two passes. The first pass copies each valid entry into its control: combo boxes get
    ''' val_act through SetIndex, and text boxes get the raw Userdata. The second pass runs only
    ''' when withDynamic is set and the list is complete, and it sets P40 and P41 between calls to
    ''' the change handlers.
    ''' </summary>
    Private Sub ShowParas(ByVal myList As BCU560.clsDeviceBCU560.clsListInfonumbers, ByVal withDynamic As Boolean)
        Dim iInfoNr As UInt16
        Dim i As Integer
        Dim iInfoCnt As Integer
        Dim val_global As Integer = 0
        Dim val_act As UInt16 = 0


        Try
            For i = 0 To myList.ViewItemInfonumber.Length - 1
                If myList.ViewItemInfonumber(i).DataValid Then
                    iInfoNr = myList.ViewItemInfonumber(i).InfoNumber
                    ' inf is a form-level collection that lasts across calls, so iInfoCnt counts
                    ' only info numbers seen for the first time in this call. Calling again with
                    ' the same list leaves iInfoCnt at 0.
                    If Not inf.Contains(iInfoNr) Then
                        inf.Add(iInfoNr)
                        iInfoCnt += 1
                    End If

                    val_global = myList.ViewItemInfonumber(i).Userdata
                    ' Reset for every entry, so a skipped negative value cannot carry over from
                    ' the entry before.
                    val_act = 0
                    If val_global >= 0 Then
                        ' A negative Userdata does not reach val_act, so that entry is shown with
                        ' 0, not with the value of another entry. A value above 65535 throws an
                        ' OverflowException here, and the Catch then ends the whole pass.
                        val_act = val_global
                    End If

                    Select Case iInfoNr
                        Case 4249 : SetIndex(cbbxP78, val_act)  'only from BCU565 SW V3.03 to 565 SW V 3.09 and 567
                        Case 3122 : SetIndex(CbbxP79, val_act)  'ab 565 SW V3.10 and higher
                        Case 4246 : SetIndex(CbbxP04, val_act)
                        Case 3110 : TxtBxP01.Text = myList.ViewItemInfonumber(i).Userdata.ToString()
                        Case 3111 : TxtBxP02.Text = myList.ViewItemInfonumber(i).Userdata.ToString
                        Case 3116 : SetIndex(CbbxP07, val_act)
                        Case 3117 : SetIndex(CbBxP08, val_act)

                        Case 3128
                            TxtBxP94.Text = myList.ViewItemInfonumber(i).Userdata.ToString()
                            ' The text is parsed back with CInt and mapped to a list position. For
                            ' example, Userdata 5 gives index 2 and 10 gives index 3. Any value
                            ' not in the map selects index 0.
                            CbbxP94.SelectedIndex = clc_index_SZA(CInt(TxtBxP94.Text))
                        Case 3129 : TxtBxP95.Text = myList.ViewItemInfonumber(i).Userdata.ToString
                        Case 3130
                            TxtBxP96.Text = myList.ViewItemInfonumber(i).Userdata.ToString
                            cbbxP96.SelectedIndex = clc_index_SZA(CInt(TxtBxP96.Text))
                        Case 3131 : TxtBxP97.Text = myList.ViewItemInfonumber(i).Userdata.ToString

                        Case 3139 : SetIndex(CbbxP06, val_act)
                        Case 3118 : SetIndex(cbbxP09, val_act)
                        Case 3802 : SetIndex(CbbxP19, val_act)
                        Case 3800 : SetIndex(CbbxP15, val_act)
                        Case 3114 : SetIndex(CbbxP16, val_act)
                        Case 4327 : TxtBxP28.Text = myList.ViewItemInfonumber(i).Userdata.ToString
                        Case 3807 : TxtBxP34.Text = myList.ViewItemInfonumber(i).Userdata.ToString
                        Case 3808 : SetIndex(CbbxP35, val_act)
                        Case 3143 : TxtBxP36.Text = myList.ViewItemInfonumber(i).Userdata.ToString
                        Case 3144 : TxtBxP39.Text = myList.ViewItemInfonumber(i).Userdata.ToString
                        ' 3810 and 3811 do nothing in this pass. They are listed only so that they
                        ' do not fall into Case Else and raise the message box; the second pass
                        ' sets them.
                        Case 3810 '-> See below in WithDyn
                        Case 3811 '-> See below in WithDyn
                        Case 3812 : TxtBxP42.Text = myList.ViewItemInfonumber(i).Userdata.ToString
                        Case 3142 : SetIndex(CbbxP43, val_act)
                        Case 3813 : TxtBxP44.Text = myList.ViewItemInfonumber(i).Userdata.ToString
                        Case 3136 : SetIndex(CbBxP48, val_act)
                        Case 3137 : SetIndex(CbbxP49, val_act)
                        Case 4354 : SetIndex(CbbxP50, val_act)
                        Case 3816 : SetIndex(CbbxP51, val_act)
                        Case 4248 : SetIndex(CbbxP52, val_act)
                        Case 3820 : TxtBxP56.Text = myList.ViewItemInfonumber(i).Userdata.ToString
                        Case 3822 : TxtBxP59.Text = myList.ViewItemInfonumber(i).Userdata.ToString
                        Case 3126 : TxtBxP61.Text = myList.ViewItemInfonumber(i).Userdata.ToString
                        Case 3127 : TxtBxP62.Text = myList.ViewItemInfonumber(i).Userdata.ToString
                        Case 4328 : SetIndex(CbBxP64, val_act)
                        Case 3140 : SetIndex(CbbxP67, val_act)
                        Case 2665 '; (P68, 4): Kx1XY;
                            ' clc_index_ParaKlemmeXy returns -1 for values it does not list, which
                            ' clears the selection. For example, 11 gives -1, 20 gives 4 and 23
                            ' gives 1.
                            CbBxP68.SelectedIndex = clc_index_ParaKlemmeXy(val_act)
                        Case 2660 '; (P69, 4): Kx2XY;
                            CbbxP69.SelectedIndex = clc_index_ParaKlemmeXy(val_act)
                        Case 2661 '; (P70, 4): Kx3XY;
                            CbbxP70.SelectedIndex = clc_index_ParaKlemmeXy(val_act)
                        Case 2662 '; (P71, 4): Kx4XY;
                            CbbxP71.SelectedIndex = clc_index_ParaKlemmeXy(val_act)
                        Case 2663 '; (P72, 4): Kx5XY;
                            CbbxP72.SelectedIndex = clc_index_ParaKlemmeXy(val_act)
                        Case 2664 '; (P73, 4): Kx7XY;
                            CbbxP73.SelectedIndex = clc_index_ParaKlemmeXy(val_act)
                        Case 4250 : SetIndex(CbbxP80, val_act)
                        Case 3825 ': (P75, 3): KX1Zeit; '/*damit kompatibel mit 565 SW V3.03 und 565 SW V3.08*/
                            SetIndex(CbbxP75, val_act)
                        Case Else
                            ' The timer is switched off before the modal box opens and is not
                            ' switched back on here. After the box closes, the loop carries on
                            ' with the next entry.
                            TimerK5.Enabled = False
                            Windows.Forms.MessageBox.Show("Unbehandelte Infonummer(ShowParas): " & iInfoNr.ToString)
                    End Select
                End If
            Next i


            ' The bar shows while fewer new info numbers than Maximum have arrived. With Maximum
            ' 50: 12 new numbers shows the bar at 12, 50 or more hides it and sets 0, and 0 new
            ' numbers shows it at 0.
            ProgBarParas.Visible = iInfoCnt < ProgBarParas.Maximum
            If iInfoCnt < ProgBarParas.Maximum And iInfoCnt > 0 Then
                ProgBarParas.Value = iInfoCnt
            Else
                ProgBarParas.Value = 0

            End If

            If withDynamic Then
                ' This tests the last element, so the dynamic pass waits until the whole list is
                ' valid. An empty list makes the index -1, which throws, and the Catch reports it.
                If myList.ViewItemInfonumber(myList.ViewItemInfonumber.Length - 1).DataValid Then
                    ' Keep this order: DisableParas, then the P78 and P04 handlers, then P40 and
                    ' P41 are set, then the P35 and P51 handlers and Check_P75.
                    DisableParas()
                    P78_changed()
                    P04_Changed()
                    ' Unlike the first pass, this loop does not test DataValid and does not reset
                    ' val_act. Only info numbers 3810 and 3811 are used.
                    For i = 0 To myList.ViewItemInfonumber.Length - 1
                        iInfoNr = myList.ViewItemInfonumber(i).InfoNumber
                        val_global = myList.ViewItemInfonumber(i).Userdata
                        If val_global >= 0 Then
                            val_act = val_global
                        End If
                        Select Case iInfoNr
                            Case 3810 : SetIndex(CbbxP40, val_act)
                            Case 3811 : SetIndex(CbbxP41, val_act)
                        End Select
                    Next i

                    P35_changed()
                    P51_changed()
                    Check_P75()

                End If
            End If

        Catch ex As Exception
            ' Any exception ends the whole pass. Controls filled before the failure keep their new
            ' values.
            Windows.Forms.MessageBox.Show("Error in Showparas " & ex.ToString())

        End Try

    End Sub
    ''' <summary>
    ''' Maps the values 2, 3, 5 and 10 to list positions 0 to 3. Every other value, including 4,
    ''' falls out of the Select and gives 0. The function has no declared type, so it returns
    ''' Object.
    ''' </summary>
    Private Function clc_index_SZA(ByVal ParaVal As Integer)
        Select Case ParaVal
            Case 2 : Return 0
            Case 3 : Return 1
            Case 5 : Return 2
            Case 10 : Return 3
            Case 4
        End Select
        Return (0)
    End Function

    ''' <summary>
    ''' Inverse of clc_index_SZA: positions 0 to 3 give 2, 3, 5 and 10, and any other position gives
    ''' 2. A round trip keeps the value, for example 5 to 2 and back to 5.
    ''' </summary>
    Private Function get_value_SZA_byIndex(ByVal ParaVal As Integer)
        Select Case ParaVal
            Case 0 : Return (2)
            Case 1 : Return (3)
            Case 2 : Return (5)
            Case 3 : Return (10)
        End Select
        Return (2)
    End Function

    ''' <summary>
    ''' Turns a terminal setting into a combo position. Values marked "nein", and all unlisted
    ''' values, return -1. Several values share one position: 13, 20, 21 and 22 all give 4, 23
    ''' shares 1 with 8, and 24 shares 2 with 9. Because of this, the reverse direction needs to
    ''' know which combo box is involved.
    ''' </summary>
    Private Function clc_index_ParaKlemmeXy(ByVal ParaVal As Integer)
        Select Case ParaVal
            Case 0 : Return (0)
            Case 8 : Return (1)
            Case 9 : Return (2)
            Case 10 : Return (3)
            Case 11 'OT1: nein
            Case 12 'OT2: nein
            Case 13 : Return (4)
            Case 14 'OT3: nein
            Case 15 'OT4: nein
            Case 16 'OT5: nein
            Case 17 'OT6: nein
            Case 18 'STW2: nein
            Case 19 'RLT_starten: nein
            Case 20 : Return (4)
            Case 21 : Return (4)
            Case 22 : Return (4)
            Case 23 : Return (1)
            Case 24 : Return (2)
        End Select
        Return (-1)
    End Function

    ''' <summary>
    ''' Chooses the raw value from the combo box name as well as the position, since one position
    ''' stands for different values on different boxes. For example, position 4 gives 13 on P69 and
    ''' 20 on P71.
    ''' </summary>
    Private Function get_value_ParaKlemmeXy_byIndex(ByRef aCbbx As Windows.Forms.ComboBox, ByVal ParaVal As Integer)
        ' Position 4 on P68 or P70 is not handled here. On P68 it gives 24 below, and on P70 it
        ' gives 0.
        If ParaVal = 4 Then
            If aCbbx.Name.Contains("P69") Then
                Return (13)
            End If
            If aCbbx.Name.Contains("P71") Then
                Return (20)
            End If
            If aCbbx.Name.Contains("P72") Then
                Return (21)
            End If
            If aCbbx.Name.Contains("P73") Then
                Return (22)
            End If
        End If

        ' P68 has only three choices: position 0 gives 0, position 1 gives 23, and every other
        ' position, including -1, gives 24. Feeding 23 or 24 back through clc_index_ParaKlemmeXy
        ' returns the same position.
        If aCbbx.Name.Contains("P68") Then
            'Kx1XY:  0,4,5
            If ParaVal = 0 Then
                Return (0)
            Else
                If ParaVal = 1 Then
                    Return (23)
                Else
                    Return (24)
                End If
            End If
        Else
            'Kx2XY: 0,1,2,3
            'Kx3XY: 0,1,2,3
            'Kx4XY: 0,1,2,3,4,20,21,22
            'Kx5XY: 0,1,2,3
            'Kx7XY: 0,1,2,3
            Select Case ParaVal
                Case 0 : Return (0)
                Case 1 : Return (8)
                Case 2 : Return (9)
                Case 3 : Return (10)
            End Select
        End If

        ' Reached by boxes other than P68 whose position is -1 or above 4, so their raw value
        ' becomes 0.
        Return (0)
    End Function
    Private Sub ShowHWParas()
        Dim iInfoNr As UInt16
        Dim i As Integer
        Dim iInfoCnt As Integer
        Dim Strs() As String

        ' The string is rebuilt from scratch on every call, and each handled entry appends its
        ' part in list order.
        HWParasStr = "BCU"


        For i = 0 To myDevice.K5HWParas.ViewItemInfonumber.Length - 1
            If myDevice.K5HWParas.ViewItemInfonumber(i).DataValid Then
                ' Unlike ShowParas, this counts every valid entry in this call, not only
                ' first-seen info numbers.
                iInfoCnt += 1
                iInfoNr = myDevice.K5HWParas.ViewItemInfonumber(i).InfoNumber
                Select Case iInfoNr
                    Case 3167
                        ' GetFW runs before FwStr is appended on the next lines.
                        GetFW()
                        TxtBxHWPara1.Text = myDevice.K5HWParas.ViewItemInfonumber(i).Userdata.ToString
                        HWParasStr = HWParasStr & myDevice.K5HWParas.ViewItemInfonumber(i).Userdata.ToString & " "
                        HWParasStr = HWParasStr & FwStr & " "
                    Case 3176 : SetIndex(CbBxHWPara2, myDevice.K5HWParas.ViewItemInfonumber(i).Userdata)
                    Case 3826 : SetIndex(CbBxHWPara3, myDevice.K5HWParas.ViewItemInfonumber(i).Userdata)
                        ' Split with a limit of 2 keeps everything before the first colon of the
                        ' selected text. For example, "F1: text" adds "F1"; text with no colon is
                        ' added whole. This must follow SetIndex because it reads the box's text.
                        Strs = Split(CbBxHWPara3.Text, ":", 2)
                        HWParasStr = HWParasStr & Strs(0) & " "
                    Case 3827 : SetIndex(CbBxHWPara4, myDevice.K5HWParas.ViewItemInfonumber(i).Userdata)
                        Strs = Split(CbBxHWPara4.Text, ":", 2)
                        HWParasStr = HWParasStr & Strs(0) & " "
                    Case 3828 : SetIndex(CbBxHWPara5, myDevice.K5HWParas.ViewItemInfonumber(i).Userdata)
                        Strs = Split(CbBxHWPara5.Text, ":", 2)
                        HWParasStr = HWParasStr & Strs(0) & " "
                    Case 4265 : SetIndex(CbBxHWPara6, myDevice.K5HWParas.ViewItemInfonumber(i).Userdata)
                        Strs = Split(CbBxHWPara6.Text, ":", 2)
                        HWParasStr = HWParasStr & Strs(0) & " "
                    Case 3165 : SetIndex(CbBxHWPara7, myDevice.K5HWParas.ViewItemInfonumber(i).Userdata)
                        Strs = Split(CbBxHWPara7.Text, ":", 2)
                        HWParasStr = HWParasStr & Strs(0) & " "
                    ' Ends the string with "Kx", plus "Z000" and the value when the value is not
                    ' "0": 3 gives "KxZ0003" and 0 gives "Kx". The string is published only in
                    ' this case, so entries that come after 3166 in the list are added to
                    ' HWParasStr but do not reach the label or the identification during this
                    ' call.
                    Case 3166
                        TxtBxHWPara8.Text = myDevice.K5HWParas.ViewItemInfonumber(i).Userdata.ToString
                        HWParasStr = HWParasStr & "Kx"
                        If TxtBxHWPara8.Text <> "0" Then
                            HWParasStr = HWParasStr & "Z000" & TxtBxHWPara8.Text
                        End If
                        SetFrmText()
                        RaiseEvent frmHWParasChanged(0, 5, 0, 0)
                        LblHWParasStr.Text = HWParasStr
                        myDevice.Identification.HWConfigStr = HWParasStr
                        DynamicTabs()
                        ' Me.Text is read after SetFrmText has run.
                        TxtBxFlammenstrom2.Visible = Me.Text.Contains("(BCU580")
                    Case Else
                        TimerK5.Enabled = False
                        Windows.Forms.MessageBox.Show("Unbehandelte Infonummer(ShowHWParas): " & iInfoNr.ToString)
                End Select
            End If
        Next i
        ProgBarParas.Visible = iInfoCnt < ProgBarParas.Maximum
        If iInfoCnt < ProgBarParas.Maximum And iInfoCnt > 0 Then
            ProgBarParas.Value = iInfoCnt
        Else
            ProgBarParas.Value = 0
        End If


        ' The picture is chosen by the model in the window title and a plain substring test for F1
        ' or F2. The test runs over the whole string, which also holds the firmware text and the
        ' combo prefixes. If no model matches, the picture is left as it was.
        If Me.Text.Contains("(BCU565") Then '"BCU 565"
            If HWParasStr.Contains("F1") Or HWParasStr.Contains("F2") Then
                Me.PictureBox1.Image = My.Resources.BCU_565_F1_F2
            Else
                Me.PictureBox1.Image = My.Resources.BCU_565_F3
            End If
        End If

        If Me.Text.Contains("(BCU560") Then
            If HWParasStr.Contains("F1") Or HWParasStr.Contains("F2") Then
                Me.PictureBox1.Image = My.Resources.BCU_560_F1_F2
            Else
                Me.PictureBox1.Image = My.Resources.BCU_560_F0_F3
            End If
        End If

        If Me.Text.Contains("(BCU580") Then
            If HWParasStr.Contains("F1") Or HWParasStr.Contains("F2") Then
                Me.PictureBox1.Image = My.Resources.BCU_580_F1_F2
            Else
                Me.PictureBox1.Image = My.Resources.BCU_580_F3
            End If
        End If
        Me.PictureBox1.Refresh()


    End Sub

    ''' <summary>
    ''' Searches the list by moving SelectedIndex through every item, so the combo box is left on
    ''' the matched item or on the last one. The first item whose text contains the number's digits
    ''' anywhere wins.
    ''' </summary>
    Public Function GetCounterText(ByVal iInfoNr As UInt16) As String
        Dim i As Integer
        GetCounterText = "No Text " & iInfoNr.ToString
        ' 0 returns "No Text 0" at once, without touching the combo box.
        If iInfoNr = 0 Then Return GetCounterText

        For i = 0 To CbBxCounterTexts.Items.Count - 1
            CbBxCounterTexts.SelectedIndex = i
            GetCounterText = CStr(CbBxCounterTexts.SelectedItem)
            If GetCounterText.Contains(iInfoNr.ToString) Then
                If GetCounterText.Length > 4 Then
                    ' Drops the first five characters. For example, "3456 Fan" becomes "Fan". An
                    ' item of five characters or fewer gives an empty string.
                    GetCounterText = GetCounterText.Remove(0, 5)
                Else
                    GetCounterText = ""
                End If
                Exit For
            Else
                GetCounterText = "No Text " & iInfoNr.ToString
            End If

        Next i

        Return GetCounterText
    End Function

    ''' <summary>
    ''' Returns the text after the first semicolon of the first item containing "n;". As with
    ''' GetCounterText, it walks the combo box through SelectedIndex.
    ''' </summary>
    Public Function GetFcodeText(ByVal iInfoNr As UInt16) As String
        Dim i As Integer
        Dim tmp As String
        If iInfoNr = 0 Then Return "unknown 0"
        ' Moves the number down into the base range. For example, 3512 becomes 12, 3250 becomes
        ' 50, and 6800 becomes 3300 and then 100.
        If iInfoNr >= 3500 Then iInfoNr -= 3500 'F510.9 0...1279
        If iInfoNr >= 3200 Then iInfoNr -= 3200
        Dim search As String = iInfoNr.ToString & ";"

        For i = 0 To CbBxFcodesTexts.Items.Count - 1
            CbBxFcodesTexts.SelectedIndex = i
            tmp = CStr(CbBxFcodesTexts.SelectedItem)
            If tmp.Contains(search) Then
                tmp = tmp.Remove(0, tmp.IndexOf(";") + 1)
                Return tmp
            End If
        Next i

        ' The number in this message is the reduced one, not the one passed in.
        Return "unknown " & iInfoNr.ToString
    End Function

    ''' <summary>
    ''' Creates a labelled edit the first time an info number appears, then always writes its value.
    ''' </summary>
    Private Sub ShowUserStat()
        Dim iInfoNr As UInt16
        Dim i As Integer
        For i = 0 To myDevice.K5UserStat.ViewItemInfonumber.Length - 1
            If myDevice.K5UserStat.ViewItemInfonumber(i).DataValid Then
                iInfoNr = myDevice.K5UserStat.ViewItemInfonumber(i).InfoNumber
                If myDevice.UserStatEdit.ItemAvail(iInfoNr) Then
                    myDevice.UserStatEdit.SetEdit(iInfoNr, myDevice.K5UserStat.ViewItemInfonumber(i).Userdata)
                Else
                    myDevice.UserStatEdit.AddItem(iInfoNr, GetFcodeText(iInfoNr))
                    myDevice.UserStatEdit.SetEdit(iInfoNr, myDevice.K5UserStat.ViewItemInfonumber(i).Userdata)
                End If
                ' Layout runs only when the last entry of the list is valid. If it is not, new
                ' edits are added but not arranged during this pass.
                If i = myDevice.K5UserStat.ViewItemInfonumber.Length - 1 Then
                    ArrangeEdits(myDevice.UserStatEdit, Me.PanelUserErrors1)
                End If
            End If
        Next i
    End Sub

    ''' <summary>
    ''' Each counter is 32 bits, split into a low word at info number n-1 and a high word at n. Only
    ''' high-word entries trigger the update, and the edit is keyed by the low number. For example,
    ''' low 1000 and high 2 give 1000 + 65536 × 2 = 132072.
    ''' </summary>
    Private Sub ShowUserCounter()
        Dim iInfoNr As UInt16
        Dim i As Integer
        For i = 0 To myDevice.K5UserCounter.ViewItemInfonumber.Length - 1
            If myDevice.K5UserCounter.ViewItemInfonumber(i).DataValid Then
                iInfoNr = myDevice.K5UserCounter.ViewItemInfonumber(i).InfoNumber
                Select Case iInfoNr
                    Case 3757, 3759, 3761, 3763, 3765, 3767, 3769, 3771, 3773, 3775, 3777, 3779, 3781, 3783, 3787, 3789, 3791 'high word
                        ' 256 ^ 2 is a Double in Visual Basic, so the sum is computed as a Double.
                        ' GetValue reads the low word from the same list, so the value depends on
                        ' that list already holding it.
                        myDevice.UserCounterEdit.SetEdit(iInfoNr - 1, myDevice.K5UserCounter.GetValue(iInfoNr - 1) + 256 ^ 2 * myDevice.K5UserCounter.ViewItemInfonumber(i).Userdata) 'low word
                    Case 3837, 3845, 3849, 3853, 3857, 3865, 3869, 3897, 3899, 3901, 3909, 3913, 3915, 3917, 3919, 3925, 3927 'high word
                        myDevice.UserCounterEdit.SetEdit(iInfoNr - 1, myDevice.K5UserCounter.GetValue(iInfoNr - 1) + 256 ^ 2 * myDevice.K5UserCounter.ViewItemInfonumber(i).Userdata) 'low word
                    Case 4254, 4256, 4260
                        myDevice.UserCounterEdit.SetEdit(iInfoNr - 1, myDevice.K5UserCounter.GetValue(iInfoNr - 1) + 256 ^ 2 * myDevice.K5UserCounter.ViewItemInfonumber(i).Userdata) 'low word
                    Case 4345, 4349, 4353
                        myDevice.UserCounterEdit.SetEdit(iInfoNr - 1, myDevice.K5UserCounter.GetValue(iInfoNr - 1) + 256 ^ 2 * myDevice.K5UserCounter.ViewItemInfonumber(i).Userdata) 'low word

                End Select
            End If
        Next i

    End Sub

    ''' <summary>
    ''' Same flow as ShowUserStat, but it writes to RalravioStatEdit and lays out PanelErrors1.
    ''' </summary>
    Private Sub ShowStat()
        Dim iInfoNr As UInt16
        Dim i As Integer
        For i = 0 To myDevice.K5Stat.ViewItemInfonumber.Length - 1
            If myDevice.K5Stat.ViewItemInfonumber(i).DataValid Then
                iInfoNr = myDevice.K5Stat.ViewItemInfonumber(i).InfoNumber
                If myDevice.RalravioStatEdit.ItemAvail(iInfoNr) Then
                    myDevice.RalravioStatEdit.SetEdit(iInfoNr, myDevice.K5Stat.ViewItemInfonumber(i).Userdata)
                Else
                    myDevice.RalravioStatEdit.AddItem(iInfoNr, GetFcodeText(iInfoNr))
                    myDevice.RalravioStatEdit.SetEdit(iInfoNr, myDevice.K5Stat.ViewItemInfonumber(i).Userdata)
                End If
                If i = myDevice.K5Stat.ViewItemInfonumber.Length - 1 Then
                    ArrangeEdits(myDevice.RalravioStatEdit, Me.PanelErrors1)
                End If
            End If
        Next i
    End Sub

    ''' <summary>
    ''' Same low and high word joining as ShowUserCounter, with its own set of high-word numbers.
    ''' </summary>
    Private Sub ShowStatCounter()
        Dim iInfoNr As UInt16
        Dim i As Integer
        For i = 0 To myDevice.K5StatCounter.ViewItemInfonumber.Length - 1
            If myDevice.K5StatCounter.ViewItemInfonumber(i).DataValid Then
                iInfoNr = myDevice.K5StatCounter.ViewItemInfonumber(i).InfoNumber
                Select Case iInfoNr
                    Case 3457, 3459, 3461, 3463, 3465, 3467, 3469, 3471, 3473, 3475, 3477, 3479, 3481, 3483, 3493, 3495, 3497, 3499 'high word
                        myDevice.RalravioCounterEdit.SetEdit(iInfoNr - 1, myDevice.K5StatCounter.GetValue(iInfoNr - 1) + 256 ^ 2 * myDevice.K5StatCounter.ViewItemInfonumber(i).Userdata) 'low word
                    Case 3831, 3835, 3839, 3843, 3847, 3851, 3855, 3859, 3863, 3867 'high word
                        myDevice.RalravioCounterEdit.SetEdit(iInfoNr - 1, myDevice.K5StatCounter.GetValue(iInfoNr - 1) + 256 ^ 2 * myDevice.K5StatCounter.ViewItemInfonumber(i).Userdata) 'low word
                    Case 4252, 4258
                        myDevice.RalravioCounterEdit.SetEdit(iInfoNr - 1, myDevice.K5StatCounter.GetValue(iInfoNr - 1) + 256 ^ 2 * myDevice.K5StatCounter.ViewItemInfonumber(i).Userdata) 'low word
                    Case 4347, 4351
                        myDevice.RalravioCounterEdit.SetEdit(iInfoNr - 1, myDevice.K5StatCounter.GetValue(iInfoNr - 1) + 256 ^ 2 * myDevice.K5StatCounter.ViewItemInfonumber(i).Userdata) 'low word
                End Select
            End If


        Next i
    End Sub

    ''' <summary>
    ''' Only the first ten history slots have text boxes. Slots that are invalid or have an error
    ''' code of 0 leave their boxes unchanged, so they keep any earlier text.
    ''' </summary>
    Private Sub Show_Detailed_History()
        Dim iHistCount As UInt16
        For iHistCount = 0 To myDevice.K9_Hist_Stream.Length - 1
            If myDevice.K9_Hist_Stream(iHistCount).valid And myDevice.K9_Hist_Stream(iHistCount).ECode_s > 0 Then
                Select Case iHistCount
                    Case 0
                        TxtBxError1.Text = ECodeToerror(myDevice.K9_Hist_Stream(iHistCount).ECode_s)
                        TxtBxErrorHour1.Text = myDevice.K9_Hist_Stream(iHistCount).Std.ToString
                    Case 1
                        TxtBxError2.Text = ECodeToerror(myDevice.K9_Hist_Stream(iHistCount).ECode_s)
                        TxtBxErrorHour2.Text = myDevice.K9_Hist_Stream(iHistCount).Std.ToString
                    Case 2
                        TxtBxError3.Text = ECodeToerror(myDevice.K9_Hist_Stream(iHistCount).ECode_s)
                        TxtBxErrorHour3.Text = myDevice.K9_Hist_Stream(iHistCount).Std.ToString
                    Case 3
                        TxtBxError4.Text = ECodeToerror(myDevice.K9_Hist_Stream(iHistCount).ECode_s)
                        TxtBxErrorHour4.Text = myDevice.K9_Hist_Stream(iHistCount).Std.ToString
                    Case 4
                        TxtBxError5.Text = ECodeToerror(myDevice.K9_Hist_Stream(iHistCount).ECode_s)
                        TxtBxErrorHour5.Text = myDevice.K9_Hist_Stream(iHistCount).Std.ToString
                    Case 5
                        TxtBxError6.Text = ECodeToerror(myDevice.K9_Hist_Stream(iHistCount).ECode_s)
                        TxtBxErrorHour6.Text = myDevice.K9_Hist_Stream(iHistCount).Std.ToString
                    Case 6
                        TxtBxError7.Text = ECodeToerror(myDevice.K9_Hist_Stream(iHistCount).ECode_s)
                        TxtBxErrorHour7.Text = myDevice.K9_Hist_Stream(iHistCount).Std.ToString
                    Case 7
                        TxtBxError8.Text = ECodeToerror(myDevice.K9_Hist_Stream(iHistCount).ECode_s)
                        TxtBxErrorHour8.Text = myDevice.K9_Hist_Stream(iHistCount).Std.ToString
                    Case 8
                        TxtBxError9.Text = ECodeToerror(myDevice.K9_Hist_Stream(iHistCount).ECode_s)
                        TxtBxErrorHour9.Text = myDevice.K9_Hist_Stream(iHistCount).Std.ToString
                    Case 9
                        TxtBxError10.Text = ECodeToerror(myDevice.K9_Hist_Stream(iHistCount).ECode_s)
                        TxtBxErrorHour10.Text = myDevice.K9_Hist_Stream(iHistCount).Std.ToString

                End Select
            End If
        Next
    End Sub

    ''' <summary>
    ''' The detailed history is filled first. After that, only entry 3459 is shown, as low word 3458
    ''' plus 65536 times its own high word.
    ''' </summary>
    Private Sub ShowHistory()
        Dim iInfoNr As UInt16
        Dim i As Integer

        Show_Detailed_History()
        For i = 0 To myDevice.K5History.ViewItemInfonumber.Length - 1
            If myDevice.K5History.ViewItemInfonumber(i).DataValid Then
                iInfoNr = myDevice.K5History.ViewItemInfonumber(i).InfoNumber
                If myDevice.K5History.ViewItemInfonumber(i).Busdata = 65535 Then
                    ' A bus value of 65535 is treated as no data. Userdata is overwritten in the
                    ' shared list, so later reads through GetValue see 0 for that entry.
                    myDevice.K5History.ViewItemInfonumber(i).Userdata = 0
                End If
                Select Case iInfoNr
                    Case 3459   'high word
                        TxtBxHistAktBetriebstd.Text = (myDevice.K5History.GetValue(3458) + 256 ^ 2 * myDevice.K5History.ViewItemInfonumber(i).Userdata).ToString

                End Select
            End If
        Next i

    End Sub

    ''' <summary>
    ''' No set of high-word numbers filters the entries here. Each nonzero info number n writes edit
    ''' n-1 from GetValue(n-1) plus 65536 times its own Userdata.
    ''' </summary>
    Private Sub ShowPowerModulStat()
        Dim iInfoNr As UInt16
        Dim i As Integer
        For i = 0 To myDevice.K5PowerModulStat.ViewItemInfonumber.Length - 1
            If myDevice.K5PowerModulStat.ViewItemInfonumber(i).DataValid Then
                iInfoNr = myDevice.K5PowerModulStat.ViewItemInfonumber(i).InfoNumber
                ' Skipping 0 avoids computing 0 - 1 on a UInt16, which would overflow.
                If iInfoNr <> 0 Then
                    myDevice.PowerModulCounterEdit.SetEdit(iInfoNr - 1, myDevice.K5PowerModulStat.GetValue(iInfoNr - 1) + 256 ^ 2 * myDevice.K5PowerModulStat.ViewItemInfonumber(i).Userdata)
                End If

            End If
        Next i
    End Sub

End Class
