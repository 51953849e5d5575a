' Fills the device form's controls from lists of infonumber items and looks up display texts for
' infonumbers. ShowParas and ShowHWParas walk a list in order, send each valid item's value to the
' text box or combo box bound to its infonumber, and then update the shared ProgBarParas.
' ShowHWParas also builds HWParasStr, stores it and the selected variant on myDevice, and
' refreshes the form title and tabs. Paired mapping functions convert raw parameter values to
' combo box positions and back. The Get...Text functions search the items of dedicated combo
' boxes, and some of them hide entries or rename text when CbBxHWPara8 is at index 4.
Imports PrideToInterfaces

Imports BCU460.clsDeviceBCU460
Imports System.Math
Partial Public Class frmDeviceBCU460
    Inherits System.Windows.Forms.Form
    Implements iSetLanguage
    ''' <summary>
    ''' Progress and the inf collection live outside this method, so they persist across calls. The
    ''' progress bar therefore counts the distinct infonumbers received so far, not the items in
    ''' this list. Any exception ends the whole pass and is reported in one message box.
    ''' </summary>
    Private Sub ShowParas(ByVal myList As clsListInfonumbers, ByVal withDynamic As Boolean)
        Dim infonumber As UShort
        Dim i, j As Integer
        ' Userdata is first read into a signed Integer so that negative values can be caught
        ' before narrowing. The code treats a negative value as an offline error and does not
        ' assign it to wert.
        Dim wertLong As Integer = 0
        Dim wert As UShort = 0
        Try


            For i = 0 To myList.ViewItemInfonumber.Length - 1
                If myList.ViewItemInfonumber(i).DataValid Then
                    infonumber = myList.ViewItemInfonumber(i).InfoNumber
                    ' A repeated infonumber is not added again, so reading the same parameter
                    ' twice does not advance Progress.
                    If Not inf.Contains(infonumber) Then
                        inf.Add(infonumber)
                        Progress += 1
                    End If
                    wertLong = myList.ViewItemInfonumber(i).Userdata

                    If wertLong < 0 Then
                        'Offlinefehler
                    Else
                        ' Narrowing Integer to UShort throws OverflowException above 65535. The
                        ' Catch below handles it, and the items after it in the list are not
                        ' shown.
                        wert = wertLong
                    End If

                    ' Most cases pass the value unchanged to SetIndex or format it with
                    ' changeComDotLang. The cases that shift or scale the value are commented one
                    ' by one.
                    Select Case infonumber
                        Case 519
                            txtBxA093.Text = myDevice.Identification.changeComDotLang(wert, 10)
                        Case 2650
                            SetIndex(CbBxParaIOI061, wert)
                        Case 2651
                            SetIndex(CbBxParaIOI062, wert)
                        Case 2652
                            SetIndex(CbBxParaIOI063, wert)
                        Case 2653
                            SetIndex(CbBxParaIOI064, wert)
                        Case 2654
                            SetIndex(CbBxParaIOI065, wert)
                        Case 2655
                            SetIndex(CbBxParaIOI066, wert)
                        Case 2656
                            SetIndex(CbBxParaIOI067, wert)
                        Case 2657
                            SetIndex(CbBxParaIOI068, wert)
                        Case 2658
                            SetIndex(CbBxParaIOI069, wert)
                        Case 2659
                            SetIndex(CbBxParaIOI070, wert)
                        Case 2666
                            SetIndex(CbBxParaIOI071, wert)
                        Case 2667
                            SetIndex(CbBxParaIOI072, wert)
                        Case 2668
                            SetIndex(CbBxParaIOI073, wert)
                        Case 2669
                            SetIndex(CbBxParaIOI074, wert)
                        Case 2750
                            SetIndex(CbBxParaIOI040, wert)
                        Case 2751
                            SetIndex(CbBxParaIOI050, wert)
                        Case 2752
                            SetIndex(CbBxParaIOI051, wert)
                        Case 2753
                            SetIndex(CbBxParaIOI052, wert)
                        Case 2754
                            SetIndex(CbBxParaIOI053, wert)
                        Case 2755
                            SetIndex(CbBxParaIOI054, wert)
                        Case 3110
                            txtBxA001.Text = myDevice.Identification.changeComDotLang(wert, 1)
                        Case 3111
                            txtBxA002.Text = myDevice.Identification.changeComDotLang(wert, 1)
                        Case 3114

                            SetIndex(cbbxA016, wert)
                        Case 3116
                            ' These two combos hold the value one-based: a stored 3 selects index
                            ' 2. A zero leaves the current selection untouched.
                            If wert > 0 Then
                                SetIndex(CbbxA007, wert - 1)
                            End If
                        Case 3117
                            If wert > 0 Then
                                SetIndex(CbBxA008, wert - 1)
                            End If
                        Case 3118
                            SetIndex(cbbxA009, wert)
                        Case 3121
                            SetIndex(CbBxA003, wert)
                        Case 3122
                            SetIndex(CbBxA079, wert)
                        Case 3126
                            TxtBxA061.Text = myDevice.Identification.changeComDotLang(wert, 10)
                        Case 3127
                            TxtBxA062.Text = myDevice.Identification.changeComDotLang(wert, 10)
                        Case 3128
                            ' The value is scaled by ten before mapping: 50 gives 5, and
                            ' clc_index_SZA(5) gives index 3. CInt rounds halves to even, so 45
                            ' gives 4.5, then 4, then index 2. Scaled results outside 2 to 15 give
                            ' index 0.
                            If IsNumeric(wert) Then
                                SetIndex(CbbxA094, clc_index_SZA(CInt(wert / 10)))
                            End If
                        Case 3129
                            TxtBxA095.Text = myDevice.Identification.changeComDotLang(wert, 10)
                        Case 3130
                            If IsNumeric(wert) Then
                                SetIndex(cbbxA096, clc_index_SZA(CInt(wert / 10)))
                            End If
                        Case 3131
                            txtBxA097.Text = myDevice.Identification.changeComDotLang(wert, 10)
                        Case 3136
                            SetIndex(CbBxA048, wert)
                        Case 3137
                            SetIndex(CbbxA049, wert)
                        Case 3139
                            SetIndex(CbbxA006, wert)
                        Case 3140
                            SetIndex(CbbxA067, wert)
                        Case 3143
                            TxtBxA036.Text = myDevice.Identification.changeComDotLang(wert, 10)
                        Case 3165
                            SetIndex(CbBxF002, wert)
                        Case 3802  'Endzustand vor Sicherheit
                            ' Zero is skipped, so the combo keeps its selection. Otherwise the
                            ' value is divided by ten and one is subtracted: 20 gives index 1.
                            If IsNumeric(wert) And Not wert = 0 Then
                                SetIndex(CbbxA019, wert / 10 - 1)
                            End If
                        Case 3807
                            TxtBxA034.Text = myDevice.Identification.changeComDotLang(wert, 10)
                        Case 3810
                            SetIndex(CbBxParaIOI020, wert)
                        Case 3811
                            SetIndex(CbbxA041, wert)
                        Case 3812
                            TxtBxA042.Text = myDevice.Identification.changeComDotLang(wert, 10)
                        Case 3813
                            TxtBxA044.Text = myDevice.Identification.changeComDotLang(wert, 10)
                        Case 3816
                            SetIndex(CbbxA051, wert)
                        Case 3820
                            TxtBxA056.Text = myDevice.Identification.changeComDotLang(wert, 10)
                        Case 3822
                            TxtBxA059.Text = myDevice.Identification.changeComDotLang(wert, 10)
                        Case 3825
                            SetIndex(cbbxA075, wert)
                        Case 3827
                            SetIndex(CbBxF001, wert)
                        Case 4246
                            SetIndex(CbBxParaIOI004, wert)
                        Case 4248
                            SetIndex(CbbxA052, wert)
                        Case 4249
                            SetIndex(cbbxA078, wert)
                        Case 4250
                            SetIndex(cbbxA080, wert)

                        Case 4312 'max. Zeit bis Flamme
                            SetIndex(cbBxA081, wert)
                        Case 4315
                            SetIndex(CbBxA085, wert)
                        Case 5403
                            SetIndex(CbBxA086, wert)
                        Case 4317
                            SetIndex(CbBxA087, wert)
                        Case 4318
                            SetIndex(CbBxA088, wert)
                        Case 4319
                            SetIndex(CbBxA089, wert)
                        Case 4327
                            TxtBxA028.Text = myDevice.Identification.changeComDotLang(wert, 10)
                        Case 4354
                            SetIndex(CbbxA050, wert)

                        Case 4561
                            SetIndex(CbBxF003, wert)
                        Case 4562
                            SetIndex(CbBxF004, wert)
                        Case 4563
                            SetIndex(cbbxA076, wert)
                        Case 4564
                            SetIndex(cbbxA074, wert)
                        Case 4328
                            SetIndex(cbBxA064, wert)
                        Case 4565
                            SetIndex(cbbxA043, wert)
                        Case 4566
                            txtBxA039.Text = myDevice.Identification.changeComDotLang(wert, 10)
                        Case 4567
                            txtBxA139.Text = myDevice.Identification.changeComDotLang(wert, 10)
                        Case 4568
                            SetIndex(CbBxA030, wert)
                        Case 4569
                            txtBxA031.Text = myDevice.Identification.changeComDotLang(wert, 10)
                        Case 4570
                            txtBxA161.Text = myDevice.Identification.changeComDotLang(wert, 10)
                        Case 4571
                            txtBxA162.Text = myDevice.Identification.changeComDotLang(wert, 10)
                        Case 4572
                            SetIndex(CbBxA101, wert)
                        Case 4573
                            SetIndex(CbBxA102, wert)
                        Case 4574
                            SetIndex(CbBxA103, wert)
                        Case 4577
                            txtBxA060.Text = myDevice.Identification.changeComDotLang(wert, 10)
                        Case 4555
                            SetIndex(cbBxOutpCostumerVers, wert)
                        Case 4556
                            SetIndex(CbBxO1, wert)
                        Case 4557
                            SetIndex(CbBxO2, wert)
                        Case 4558
                            SetIndex(CbBxO3, wert)
                        Case 4668
                            ' Zero selects index 0. Other values are offset by 400, so 402 selects
                            ' index 2.
                            If wert = 0 Then
                                SetIndex(CbBxID, wert)
                            Else
                                If IsNumeric(wert) Then
                                    SetIndex(CbBxID, wert - 400)
                                End If
                            End If
                        Case 4669    'zweites Fenster
                            SetIndex(CbBxA077, wert)
                        Case 5401
                            SetIndex(cbBxA029, wert)
                        Case 5402
                            ' Both 0 and 1 select index 0; 5 selects index 4.
                            If Not wert = 0 Then
                                SetIndex(cbBxA129, wert - 1)  'Fensterbeginn-A054
                            Else
                                SetIndex(cbBxA129, 0)  'Fensterbeginn-A054
                            End If
                        Case 5200
                            SetIndex(CbBxF005, wert)
                        Case 5201
                            SetIndex(CbBxF006, wert)
                        Case 4684

                            txtBxA066.Text = myDevice.Identification.changeComDotLang(wert, 10)
                        Case Else
                            ' TimerK5 is switched off before the modal message and stays off
                            ' afterwards, because nothing in this method enables it again. After
                            ' the dialog closes, the loop goes on with the next item.
                            TimerK5.Enabled = False
                            MessageBox.Show("Unbehandelte Infonummer(ShowParas): " & infonumber.ToString)

                    End Select
                Else
                    'Offline-Fehler
                End If
            Next

            ' Example with Maximum 100: Progress 40 shows the bar at 40. Progress 100 or more
            ' hides it and resets the value to 0. Progress 0 also ends hidden, because the second
            ' check below hides it.
            If Progress < ProgBarParas.Maximum Then
                ProgBarParas.Visible = True
            Else
                ProgBarParas.Visible = False
            End If

            ' Value is only written inside the open range 1 to Maximum-1, which keeps the
            ' assignment within the bar's limits.
            If Progress < ProgBarParas.Maximum And Progress > 0 Then
                ProgBarParas.Value = Progress
            Else
                ProgBarParas.Visible = False
                ProgBarParas.Value = 0
            End If

            ' The dynamic pass runs only when the last list item is valid. It then reads every
            ' item without checking DataValid and applies only infonumber 3811 again; all other
            ' infonumbers are ignored here.
            If withDynamic Then
                If myList.ViewItemInfonumber(myList.ViewItemInfonumber.Length - 1).DataValid Then
                    For j = 0 To myList.ViewItemInfonumber.Length - 1
                        infonumber = myList.ViewItemInfonumber(j).InfoNumber
                        wertLong = myList.ViewItemInfonumber(j).Userdata
                        If wertLong < 0 Then
                            'Offlinefehler
                        Else
                            wert = wertLong
                        End If
                        Select Case infonumber
                            Case 3811 'ablaufmodus
                                SetIndex(CbbxA041, wert)
                        End Select
                    Next
                End If
            End If
        Catch ex As Exception
            MessageBox.Show("Error in Showparas " & ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Maps a value from 2 to 15 to the index value minus two. Any other value gives index 0, the
    ''' same as value 2. This is the inverse of get_value_SZA_byIndex: 7 gives 5, and 5 gives back
    ''' 7.
    ''' </summary>
    Private Function clc_index_SZA(ByVal ParaVal As Integer)
        Select Case ParaVal
            Case 2 : Return 0
            Case 3 : Return 1
            Case 4 : Return 2
            Case 5 : Return 3
            Case 6 : Return 4
            Case 7 : Return 5
            Case 8 : Return 6
            Case 9 : Return 7
            Case 10 : Return 8
            Case 11 : Return 9
            Case 12 : Return 10
            Case 13 : Return 11
            Case 14 : Return 12
            Case 15 : Return 13
            Case Else : Return 0
        End Select
    End Function
    ''' <summary>
    ''' Gives the index plus two for indexes 0 to 13. An out-of-range index, including -1 for no
    ''' selection, gives 2.
    ''' </summary>
    Private Function get_value_SZA_byIndex(ByVal ParaVal As Integer)
        Select Case ParaVal
            Case 0 : Return 2
            Case 1 : Return 3
            Case 2 : Return 4
            Case 3 : Return 5
            Case 4 : Return 6
            Case 5 : Return 7
            Case 6 : Return 8
            Case 7 : Return 9
            Case 8 : Return 10
            Case 9 : Return 11
            Case 10 : Return 12
            Case 11 : Return 13
            Case 12 : Return 14
            Case 13 : Return 15
            Case Else : Return 2
        End Select
    End Function
    ''' <summary>
    ''' Keeps 0 and 1 as they are and maps 4 to 2. Every other value, 2 and 3 included, falls back
    ''' to index 0.
    ''' </summary>
    Private Function clc_index_P09(ByVal ParaVal As Integer)
        Select Case ParaVal
            Case 0 : Return 0
            Case 1 : Return 1
            Case 4 : Return 2
            Case Else : Return 0
        End Select
    End Function
    ''' <summary>
    ''' Values 0, 8, 9 and 10 map to 0..3, values 11 to 22 map to 4, and 23 and 24 map to 1 and
    ''' 2. Any unlisted value returns -1.
    ''' </summary>
    Private Function clc_index_ParaKlemmeXy(ByVal ParaVal As Integer)
        ' The mapping is many-to-one: every value from 11 to 22 selects index 4. Turning index 4
        ' back into a value therefore needs the combo's name, as get_value_ParaKlemmeXy_byIndex
        ' does.
        Select Case ParaVal
            Case 0 : Return 0
            Case 8 : Return 1
            Case 9 : Return 2
            Case 10 : Return 3
            Case 11 : Return 4
            Case 12 : Return 4
            Case 13 : Return 4
            Case 14 : Return 4
            Case 15 : Return 4
            Case 16 : Return 4
            Case 17 : Return 4
            Case 18 : Return 4
            Case 19 : Return 4
            Case 20 : Return 4
            Case 21 : Return 4
            Case 22 : Return 4
            Case 23 : Return 1
            Case 24 : Return 2
        End Select
        Return -1
    End Function
    ''' <summary>
    ''' Reverses clc_index_ParaKlemmeXy for one combo. The combo's name decides which table is used,
    ''' so the same index can give different values on different combos.
    ''' </summary>
    Private Function get_value_ParaKlemmeXy_byIndex(ByRef aCbbx As ComboBox, ByVal ParaVal As Integer)
        ' Index 4 is resolved by the first name check that matches, in the order P69, P71, P72,
        ' P73. A name that matches none of them falls through to the tables below.
        If ParaVal = 4 Then
            If aCbbx.Name.Contains("P69") Then
                Return 13 'Alarm
            ElseIf aCbbx.Name.Contains("P71") Then '1
                Return HMIProcAirR1in
            ElseIf aCbbx.Name.Contains("P72") Then '2
                Return HMIProcAirR2in
            ElseIf aCbbx.Name.Contains("P73") Then '3
                Return 22
            End If
        End If
        ' The P68 combo has its own table: index 0 gives 0, index 1 gives 23, and any other index
        ' gives 24. clc_index_ParaKlemmeXy maps 23 and 24 back to 1 and 2.
        If aCbbx.Name.Contains("P68") Then
            'nur P68
            Select Case ParaVal
                Case 0 : Return 0
                Case 1 : Return 23
                Case Else : Return 24
            End Select
        Else
            'alle anderen
            Select Case ParaVal
                Case 0 : Return 0
                Case 1 : Return 8
                Case 2 : Return 9
                Case 3 : Return 10
            End Select

        End If
        ' Reached by non-P68 combos whose index is not listed, such as -1, or 4 on a name without
        ' P69 or P71 to P73. Both give 0.
        Return 0
    End Function
    ''' <summary>
    ''' Rebuilds HWParasStr from "BCU" on every call and appends pieces in list order. Unlike
    ''' ShowParas, the progress count here covers only this call's valid items and uses no inf set.
    ''' </summary>
    Private Sub ShowHWParas()
        Dim infonumber As UShort
        Dim i, anzParas As Integer
        Dim aH As String()

        HWParasStr = "BCU"
        anzParas = 0
        For i = 0 To myDevice.K5HWParas.ViewItemInfonumber.Length - 1
            If myDevice.K5HWParas.ViewItemInfonumber(i).DataValid Then
                anzParas += 1
                infonumber = myDevice.K5HWParas.ViewItemInfonumber(i).InfoNumber
                Select Case infonumber
                    Case 3167
                        ' GetFW is called before FwStr is read and appended, so the appended text
                        ' comes after that call.
                        GetFW()
                        TxtBxHWPara1.Text = myDevice.K5HWParas.ViewItemInfonumber(i).Userdata.ToString
                        TxtBxHWPara1WS.Text = "CBFF" & vbCrLf
                        HWParasStr = HWParasStr & myDevice.K5HWParas.ViewItemInfonumber(i).Userdata.ToString & " "
                        HWParasStr = HWParasStr & FwStr & " "
                    Case 3826
                        SetIndex(CbBxHWPara3, myDevice.K5HWParas.ViewItemInfonumber(i).Userdata)
                        ' Only the text before the first colon of the selected item goes into the
                        ' string: "A: B" adds "A". Text without a colon is added whole.
                        aH = Split(CbBxHWPara3.Text, ":", 2)
                        HWParasStr = HWParasStr & aH(0) & " "
                    Case 427
                        txtBxDongle.Text = myDevice.K5HWParas.ViewItemInfonumber(i).Busdata
                    Case 3166
                        SetIndex(CbBxHWPara8, myDevice.K5HWParas.ViewItemInfonumber(i).Userdata.ToString)
                        ' When no item matched, SelectedIndex is -1, and costumizeVariant keeps
                        ' its previous value.
                        If Not CbBxHWPara8.SelectedIndex = -1 Then
                            myDevice.costumizeVariant = CbBxHWPara8.SelectedIndex
                        End If

                        ' "Kx" is always appended. The combo text follows it only for indexes
                        ' above 1.
                        HWParasStr = HWParasStr & "Kx"
                        If CbBxHWPara8.SelectedIndex > 1 Then 'Kx
                            HWParasStr = HWParasStr & CbBxHWPara8.Text
                        End If

                        If CbBxHWPara8.SelectedIndex = 4 Then
                            TxtBxHWPara1WS.Visible = True
                            ' The replacement only takes effect if the string already holds
                            ' "BCU465". For example, item 3167 coming earlier with Userdata 465
                            ' gives "BCU465 ...", which becomes "CBFF ...".
                            HWParasStr = HWParasStr.Replace("BCU465", "CBFF")
                            ' The WS text box is moved onto TxtBxHWPara1's position, so for this
                            ' variant it covers that box.
                            TxtBxHWPara1WS.Location = TxtBxHWPara1.Location
                        Else
                            TxtBxHWPara1WS.Visible = False
                        End If
                        ' These steps publish HWParasStr as it stands at this moment. Items after
                        ' 3166 in the list still append to HWParasStr, but the label and
                        ' HWConfigStr do not see that until the next call.
                        SetFrmText()
                        RaiseEvent frmHWParasChanged(0, 5, 0, 0)
                        LblHWParasStr.Text = HWParasStr
                        myDevice.Identification.HWConfigStr = HWParasStr
                        DynamicTabs()


                    Case Else
                        TimerK5.Enabled = False
                        MessageBox.Show("Unbehandelte Infonummer(ShowHWParas): " & infonumber.ToString)

                End Select
            Else
                'Offline-Fehler
            End If
        Next

        ' With anzParas 0 the bar stays visible and its value is set to 0. A count at or above
        ' Maximum hides the bar.
        If anzParas < ProgBarParas.Maximum Then
            ProgBarParas.Visible = True
        Else
            ProgBarParas.Visible = False
        End If

        If anzParas < ProgBarParas.Maximum And anzParas > 0 Then
            ProgBarParas.Value = anzParas
        Else
            ProgBarParas.Value = 0
        End If
    End Sub

    ''' <summary>
    ''' Returns the matched item's text with its first five characters removed, an empty string for
    ''' a match of five characters or fewer, or a fallback text. Zero or an empty item list returns
    ''' the initial fallback; an unmatched number returns the fallback prefixed with the combo's
    ''' name.
    ''' </summary>
    Public Function GetMaxValueText(iInfoNr As UShort) As String
        Dim i As Integer
        GetMaxValueText = "No Text " & iInfoNr.ToString
        If iInfoNr = 0 Then
        Else
            ' Selecting each item in turn changes the combo's visible selection and raises its
            ' selection-change events. The combo is left on the matched item or on the last item.
            For i = 0 To CbBxUserMaxValue.Items.Count - 1
                CbBxUserMaxValue.SelectedIndex = i
                GetMaxValueText = CType(CbBxUserMaxValue.SelectedItem, String)
                ' The match is a substring test, so the first item whose text contains the
                ' number's digits anywhere wins.
                If GetMaxValueText.Contains(iInfoNr.ToString) Then
                    If GetMaxValueText.Length > 4 Then
                        ' Drops the first five characters: "3110 Text" becomes "Text".
                        GetMaxValueText = GetMaxValueText.Remove(0, 5)
                    Else
                        GetMaxValueText = "" 'keine Text
                    End If
                    Exit For
                Else

                    GetMaxValueText = "(CbBxUserMaxValue) No Text " & iInfoNr.ToString
                End If
            Next

        End If
    End Function
    ''' <summary>
    ''' Works like GetMaxValueText over CbBxUserTimeCnt. When CbBxHWPara8 is at index 4, the listed
    ''' infonumbers return Nothing before any search.
    ''' </summary>
    Public Function GetTimeCntText(iInfoNr As UShort) As String
        Dim i As Integer
        GetTimeCntText = "(CbBxUserTimeCnt) No Text " & iInfoNr.ToString
        If iInfoNr = 0 Then
        Else

            If CbBxHWPara8.SelectedIndex = 4 Then
                Select Case iInfoNr
                    Case 3472, 3473
                        Return Nothing
                    Case 3772, 3773 'Schwelle O3/O2 min., Schwelle O3/O2 min. CrdStrbBrnr
                        Return Nothing
                    ' The range is inclusive, so it covers the four numbers 4638, 4639, 4640 and
                    ' 4641.
                    Case 4638 To 4641
                        Return Nothing
                End Select
            End If


            For i = 0 To CbBxUserTimeCnt.Items.Count - 1
                CbBxUserTimeCnt.SelectedIndex = i
                GetTimeCntText = CType(CbBxUserTimeCnt.SelectedItem, String)
                If GetTimeCntText.Contains(iInfoNr.ToString) Then
                    If GetTimeCntText.Length > 4 Then
                        GetTimeCntText = GetTimeCntText.Remove(0, 5)
                    Else
                        GetTimeCntText = "" 'keine Text
                    End If
                    Exit For
                Else

                    GetTimeCntText = "(CbBxUserTimeCnt) No Text " & iInfoNr.ToString
                End If
            Next
            ' The rename runs after the lookup and only for CbBxHWPara8 index 4, so the same
            ' stored text reads "FLOX" in place of "LowNox" for that variant.
            If CbBxHWPara8.SelectedIndex = 4 Then 'CP
                If GetTimeCntText.Contains("LowNox") Then
                    GetTimeCntText = GetTimeCntText.Replace("LowNox", "FLOX")
                End If

            End If


        End If
    End Function

    ''' <summary>
    ''' Same search as GetMaxValueText over CbBxUserOutputCounter, with no variant-dependent
    ''' filtering or renaming.
    ''' </summary>
    Public Function GetOutputCounterText(iInfoNr As UShort) As String
        Dim i As Integer
        GetOutputCounterText = "(CbBxOutputCounter) No Text " & iInfoNr.ToString
        If iInfoNr = 0 Then
        Else
            For i = 0 To CbBxUserOutputCounter.Items.Count - 1
                CbBxUserOutputCounter.SelectedIndex = i
                GetOutputCounterText = CType(CbBxUserOutputCounter.SelectedItem, String)
                If GetOutputCounterText.Contains(iInfoNr.ToString) Then
                    If GetOutputCounterText.Length > 4 Then
                        GetOutputCounterText = GetOutputCounterText.Remove(0, 5)
                    Else
                        GetOutputCounterText = "" 'keine Text
                    End If
                    Exit For
                Else

                    GetOutputCounterText = "(CbBxUserOutputCounter) No Text " & iInfoNr.ToString
                End If
            Next

        End If
    End Function

    ''' <summary>
    ''' The same "No Text" fallback is returned for zero, for an empty list and for no match, so a
    ''' caller cannot tell these cases apart. When CbBxHWPara8 is at index 4, six pairs of
    ''' infonumbers return Nothing before the search.
    ''' </summary>
    Public Function GetCounterText(iInfoNr As UShort) As String
        Dim i As Integer
        GetCounterText = "No Text " & iInfoNr.ToString
        If iInfoNr = 0 Then
        Else

            If CbBxHWPara8.SelectedIndex = 4 Then 'CP
                Select Case iInfoNr
                    Case 3466, 3467
                        Return Nothing
                    Case 3478, 3479
                        Return Nothing
                    Case 3766, 3767
                        Return Nothing
                    Case 3778, 3779
                        Return Nothing
                    Case 4612, 4613
                        Return Nothing
                    Case 4616, 4617
                        Return Nothing
                End Select
            End If

            For i = 0 To CbBxCounterTexts.Items.Count - 1
                CbBxCounterTexts.SelectedIndex = i
                GetCounterText = CType(CbBxCounterTexts.SelectedItem, String)
                If GetCounterText.Contains(iInfoNr.ToString) Then
                    If GetCounterText.Length > 4 Then
                        GetCounterText = GetCounterText.Remove(0, 5)
                    Else
                        GetCounterText = "" 'keine Text
                    End If
                    Exit For
                Else
                    GetCounterText = "No Text " & iInfoNr.ToString
                End If
            Next

            ' Like GetTimeCntText, the "LowNox" to "FLOX" rename applies only to variant index 4
            ' and runs on the already-trimmed result.
            If CbBxHWPara8.SelectedIndex = 4 Then 'CP
                If GetCounterText.Contains("LowNox") Then
                    GetCounterText = GetCounterText.Replace("LowNox", "FLOX")
                End If

            End If

        End If
    End Function

End Class
