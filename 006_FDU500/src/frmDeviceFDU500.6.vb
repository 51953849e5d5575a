' Turns the values held by myDevice into labelled edit rows and text boxes on this form. The
' Get...Text functions find a label for an info number by walking a combo box's item list and
' matching the number's digits. Each Show routine walks one K5 data set's ViewItemInfonumber array
' and skips entries without valid data. For the rest it adds a labelled row the first time
' ItemAvail reports the number missing, writes the value with SetEdit, and then resets the panel's
' scroll position and calls ArrangeEdits. Several counters arrive as a low and a high 16-bit half;
' when the high half is read, it is combined with the low half from GetValue and written into the
' row of the lower info number, sometimes converted from seconds to hours. The history routines
' fill fixed text boxes with event texts and hh:mm:ss times from convertTime.
Partial Public Class frmDeviceFDU500
    Inherits System.Windows.Forms.Form
    Implements PrideToInterfaces.iSetLanguage


    ''' <summary>
    ''' Returns the text of the first CbBxUserTimeCnt item containing the decimal digits of iInfoNr,
    ''' minus that item's first five characters. The search works by setting SelectedIndex to each
    ''' item in turn, so the combo box is left showing the matched item, or the last item after a
    ''' miss. Contains matches the digits anywhere in the item, so 347 would also match an item
    ''' holding 3472.
    ''' </summary>
    Public Function GetTimeCntText(ByVal iInfoNr As UInt16) As String
        Dim s As String = "(CbBxUserTimeCnt) No Text " & iInfoNr.ToString
        Dim i As Integer

        ' Zero, and an empty item list, give the fallback text without a match.
        If iInfoNr = 0 Then
            Return s
        End If
        ' While CbBxHWPara8 has index 4 selected, these eight numbers get the fallback text
        ' without searching.
        If CbBxHWPara8.SelectedIndex = 4 Then
            Select Case iInfoNr
                Case 3472, 3473, 3772, 3773, 4638, 4639, 4640, 4641
                    Return s
            End Select

        End If
        For i = 0 To CbBxUserTimeCnt.Items.Count - 1
            CbBxUserTimeCnt.SelectedIndex = i
            s = CbBxUserTimeCnt.SelectedItem
            If s.Contains(iInfoNr.ToString) Then
                ' Items of five or more characters lose their first five, so a five-character item
                ' gives an empty string; shorter matches also give an empty string.
                If s.Length > 4 Then
                    s = s.Remove(0, 5)
                Else
                    s = ""
                End If

                Exit For
            Else
                ' Resetting the fallback on every miss keeps s from ending up with the text of an
                ' unmatched item when the loop runs out.
                s = "(CbBxUserTimeCnt) No Text " & iInfoNr.ToString
            End If
        Next

        Return s
    End Function
    ''' <summary>
    ''' Same search as GetTimeCntText, over CbBxUserOutputCounter. The fallback prefix depends on
    ''' the path: zero or an empty list returns the "(CbBxOutputCounter)" form, while a search with
    ''' no match returns the "(CbBxUserOutputCounter)" form.
    ''' </summary>
    Public Function GetOutputCounterText(ByVal iInfoNr As UInt16) As String
        Dim s As String = "(CbBxOutputCounter) No Text " & iInfoNr.ToString
        Dim i As Integer
        If iInfoNr = 0 Then
            Return s
        End If
        For i = 0 To CbBxUserOutputCounter.Items.Count - 1
            CbBxUserOutputCounter.SelectedIndex = i
            s = CbBxUserOutputCounter.SelectedItem
            If s.Contains(iInfoNr.ToString) Then
                If s.Length > 4 Then
                    s = s.Remove(0, 5)
                Else
                    s = ""
                End If

                Exit For
            Else
                s = "(CbBxUserOutputCounter) No Text " & iInfoNr.ToString
            End If
        Next
        Return s
    End Function
    ''' <summary>
    ''' Same item search over CbBxCounterTexts, with a plain "No Text n" fallback on every path.
    ''' </summary>
    Public Function GetCounterText(ByVal iInfoNr As UInt16) As String
        Dim s As String = "No Text " & iInfoNr.ToString
        Dim i As Integer
        If iInfoNr = 0 Then
            Return s
        End If
        For i = 0 To CbBxCounterTexts.Items.Count - 1
            CbBxCounterTexts.SelectedIndex = i
            s = CbBxCounterTexts.SelectedItem
            If s.Contains(iInfoNr.ToString) Then
                If s.Length > 4 Then
                    s = s.Remove(0, 5)
                Else
                    s = ""
                End If

                Exit For
            Else
                s = "No Text " & iInfoNr.ToString

            End If
        Next
        Return s
    End Function

    ''' <summary>
    ''' Returns the text after the first semicolon of the first CbBxFcodesTexts item that contains
    ''' "n;". Here n is iInfoNr folded down by the two subtractions below. Zero returns "unknown 0",
    ''' and a miss returns "unknown" with the folded number.
    ''' </summary>
    Public Function GetFcodeText(ByVal iInfoNr As UInt16) As String
        Dim s As String
        Dim s1 As String
        Dim i As Integer

        If iInfoNr = 0 Then
            Return "unknown 0"
        End If
        ' The two checks run in order, so numbers fold as follows: 3510 becomes 10, 3250 becomes
        ' 50, and 6800 first becomes 3300 and then 100.
        If iInfoNr >= 3500 Then iInfoNr = iInfoNr - 3500
        If iInfoNr >= 3200 Then iInfoNr = iInfoNr - 3200

        ' The trailing semicolon narrows the match, but Contains still finds "10;" inside an item
        ' holding "110;".
        s1 = iInfoNr.ToString & ";"
        For i = 0 To CbBxFcodesTexts.Items.Count - 1
            CbBxFcodesTexts.SelectedIndex = i
            s = CbBxFcodesTexts.SelectedItem
            If s.Contains(s1) Then

                s = s.Remove(0, s.IndexOf(";") + 1)
                Return s


            End If
        Next

        Return "unknown " & iInfoNr.ToString

    End Function

    '*************************************************************************************
    'Show Text user status error only if value is set
    Private Sub ShowUserStatError()

        Dim iInfo As UInt16
        Dim mydata As Double
        Dim j As Integer
        Dim S1 As String

        ' For each valid entry, Userdata is written into the UserStatEdit row for its info number.
        ' A missing row is first created with its ECodeToerror text, and each valid entry advances
        ' ProgressBarUserStat by one.
        For j = 0 To (myDevice.K5UserStat.ViewItemInfonumber.Length - 1)
            If myDevice.K5UserStat.ViewItemInfonumber(j).DataValid Then
                iInfo = myDevice.K5UserStat.ViewItemInfonumber(j).InfoNumber


                mydata = myDevice.K5UserStat.ViewItemInfonumber(j).Userdata
                If myDevice.UserStatEdit.ItemAvail(iInfo) Then
                    myDevice.UserStatEdit.SetEdit(iInfo, mydata)
                Else
                    S1 = ECodeToerror(iInfo)
                    myDevice.UserStatEdit.AddItem(iInfo, ECodeToerror(iInfo))
                    myDevice.UserStatEdit.SetEdit(iInfo, mydata)
                End If
                setProgbar(ProgressBarUserStat, 1)
                ' The panel is re-laid out and the bar hidden only when the last array element
                ' carries valid data; if it does not, neither happens on this pass.
                If j = myDevice.K5UserStat.ViewItemInfonumber.Length - 1 Then
                    PanelUserErrors1.AutoScrollPosition = New System.Drawing.Point()

                    ArrangeEdits(myDevice.UserStatEdit, PanelUserErrors1)
                    ProgressBarUserStat.Visible = False
                End If

            End If
        Next
    End Sub
    ''' <summary>
    ''' User time counters arrive in pairs: 3758 and 4636 are the low halves, and 3759 and 4637 the
    ''' high halves, of a seconds count.
    ''' </summary>
    Private Sub ShowUserTimeCnt()
        Dim iInfo As UInt16
        Dim j As Integer

        For j = 0 To (myDevice.K5UserTimeCnt.ViewItemInfonumber.Length - 1)
            If myDevice.K5UserTimeCnt.ViewItemInfonumber(j).DataValid Then
                iInfo = myDevice.K5UserTimeCnt.ViewItemInfonumber(j).InfoNumber

                ' The high half is shifted left 16 bits, added to the low half still held by
                ' K5UserTimeCnt, and divided by 3600 to give rounded hours in the low half's row.
                ' For example, low 3600 and high 1 give 69136 seconds and 19 hours. This depends
                ' on the low half having been read before the high half.
                Select Case iInfo
                    Case 3759, 4637
                        myDevice.UserTimeCntEdit.SetEdit(iInfo - 1, System.Math.Round((myDevice.K5UserTimeCnt.GetValue(iInfo - 1) + (CLng(myDevice.K5UserTimeCnt.ViewItemInfonumber(j).Userdata) << 16)) / 3600))
                End Select

                ' Only the four pair numbers get rows; every other info number in this set is
                ' ignored.
                If iInfo <> 3758 AndAlso iInfo <> 3759 AndAlso iInfo <> 4636 AndAlso iInfo <> 4637 Then
                    Continue For
                End If
                ' Existing rows are left alone, so the low half's row shows only the combined
                ' hours and the high half's row receives no value. A new row advances the bar,
                ' re-lays out the panel and hides ProgressBarUserStat.
                If myDevice.UserTimeCntEdit.ItemAvail(iInfo) Then
                Else

                    setProgbar(ProgressBarUserStat, 1)
                    myDevice.UserTimeCntEdit.AddItem(iInfo, GetTimeCntText(iInfo))


                    pnlUserTimeCnt.AutoScrollPosition = New System.Drawing.Point()


                    ArrangeEdits(myDevice.UserTimeCntEdit, pnlUserTimeCnt)
                    ProgressBarUserStat.Visible = False
                End If
            End If
        Next
    End Sub
    ''' <summary>
    ''' Writes each valid maximum value into UserMaxValueEdit, creating a row labelled by
    ''' GetMaxValueText when one is missing.
    ''' </summary>
    Private Sub showUserMaxValue()
        Dim iInfo As UInt16
        Dim mydata As Double
        Dim j As Integer

        For j = 0 To myDevice.K5UserMaxValue.ViewItemInfonumber.Length - 1
            If myDevice.K5UserMaxValue.ViewItemInfonumber(j).DataValid Then
                iInfo = myDevice.K5UserMaxValue.ViewItemInfonumber(j).InfoNumber
                mydata = myDevice.K5UserMaxValue.ViewItemInfonumber(j).Userdata
                If myDevice.UserMaxValueEdit.ItemAvail(iInfo) Then
                    myDevice.UserMaxValueEdit.SetEdit(iInfo, mydata)
                Else
                    myDevice.UserMaxValueEdit.AddItem(iInfo, GetMaxValueText(iInfo))
                    myDevice.UserMaxValueEdit.SetEdit(iInfo, mydata)
                End If

                ' The bar is advanced and the panel arranged only when the last element is valid;
                ' this routine never hides ProgressBarUserStat.
                If j = myDevice.K5UserMaxValue.ViewItemInfonumber.Length - 1 Then
                    setProgbar(ProgressBarUserStat, 1)

                    pnlUserMaxValue.AutoScrollPosition = New System.Drawing.Point()
                    ArrangeEdits(myDevice.UserMaxValueEdit, pnlUserMaxValue)

                End If

            End If
        Next
    End Sub
    ''' <summary>
    ''' Output counters 5149/5150 and 5151/5152 form low/high pairs.
    ''' </summary>
    Private Sub showUserOutputCounter()
        Dim iInfo As UInt16
        Dim j As Integer

        For j = 0 To (myDevice.K5UserOutputCounter.ViewItemInfonumber.Length - 1)
            If myDevice.K5UserOutputCounter.ViewItemInfonumber(j).DataValid Then
                iInfo = myDevice.K5UserOutputCounter.ViewItemInfonumber(j).InfoNumber
                ' The combined value is the low half plus 65536 times the high half, with no hour
                ' conversion. For example, low 10 and high 2 give 131082. Because 256 ^ 2 uses the
                ' ^ operator, the sum is a Double.
                Select Case iInfo
                    Case 5150, 5152
                        myDevice.UserOutputCounterEdit.SetEdit(iInfo - 1, (myDevice.K5UserOutputCounter.GetValue(iInfo - 1) + 256 ^ 2 * myDevice.K5UserOutputCounter.ViewItemInfonumber(j).Userdata))

                End Select

                ' Numbers outside 5149 to 5152 are skipped, so only the two pairs get rows,
                ' labelled by GetOutputCounterText.
                If iInfo < 5149 OrElse iInfo > 5152 Then
                    Continue For
                End If
                If myDevice.UserOutputCounterEdit.ItemAvail(iInfo) Then
                Else
                    myDevice.UserOutputCounterEdit.AddItem(iInfo, GetOutputCounterText(iInfo))
                    setProgbar(ProgressBarUserStat, 1)
                    pnlUserOutputCounter.AutoScrollPosition = New System.Drawing.Point()
                    ArrangeEdits(myDevice.UserOutputCounterEdit, pnlUserOutputCounter)
                    ProgressBarUserStat.Visible = False

                End If
            End If
        Next

    End Sub
    ''' <summary>
    ''' Same scheme as showUserOutputCounter for pairs 5145/5146 and 5147/5148. The labels still
    ''' come from CbBxUserOutputCounter through GetOutputCounterText.
    ''' </summary>
    Private Sub showOutputCounter()
        Dim iInfo As UInt16
        Dim j As Integer

        For j = 0 To (myDevice.K5OutputCounter.ViewItemInfonumber.Length - 1)
            If myDevice.K5OutputCounter.ViewItemInfonumber(j).DataValid Then
                iInfo = myDevice.K5OutputCounter.ViewItemInfonumber(j).InfoNumber
                Select Case iInfo
                    Case 5146, 5148
                        myDevice.OutputCounterEdit.SetEdit(iInfo - 1, (myDevice.K5OutputCounter.GetValue(iInfo - 1) + 256 ^ 2 * myDevice.K5OutputCounter.ViewItemInfonumber(j).Userdata))

                End Select

                If iInfo < 5145 OrElse iInfo > 5148 Then
                    Continue For
                End If
                If myDevice.OutputCounterEdit.ItemAvail(iInfo) Then
                Else
                    myDevice.OutputCounterEdit.AddItem(iInfo, GetOutputCounterText(iInfo))

                    ' The panel is re-laid out only when getanz on K5OutputCounter exceeds one,
                    ' and ProgressBarStat is advanced but not hidden here.
                    If Not IsNothing(myDevice.K5OutputCounter) Then
                        If myDevice.K5OutputCounter.getanz > 1 Then
                            setProgbar(ProgressBarStat, 1)
                            pnlOutputCounter.AutoScrollPosition = New System.Drawing.Point()
                            ArrangeEdits(myDevice.OutputCounterEdit, pnlOutputCounter)
                        End If
                    End If

                End If
            End If
        Next
    End Sub
    ''' <summary>
    ''' 3757 is the high half of 3756 and is combined as a raw count. 3771 is the high half of 3770,
    ''' and its seconds are divided by 3600 into rounded hours.
    ''' </summary>
    Private Sub ShowUserCounter()
        Dim iInfo As UInt16
        Dim j As Integer

        For j = 0 To (myDevice.K5UserCounter.ViewItemInfonumber.Length - 1)
            If myDevice.K5UserCounter.ViewItemInfonumber(j).DataValid Then
                iInfo = myDevice.K5UserCounter.ViewItemInfonumber(j).InfoNumber
                Select Case iInfo
                    Case 3757
                        myDevice.UserCounterEdit.SetEdit(iInfo - 1, (myDevice.K5UserCounter.GetValue(iInfo - 1) + 256 ^ 2 * myDevice.K5UserCounter.ViewItemInfonumber(j).Userdata))
                    Case 3771
                        myDevice.UserCounterEdit.SetEdit(iInfo - 1, System.Math.Round((myDevice.K5UserCounter.GetValue(iInfo - 1) + 256 ^ 2 * myDevice.K5UserCounter.ViewItemInfonumber(j).Userdata) / 3600))

                End Select
                ' Unlike the time and output counters, this set is not filtered: every valid info
                ' number gets a row labelled by GetCounterText, and each new row triggers a
                ' relayout.
                If myDevice.UserCounterEdit.ItemAvail(iInfo) Then
                Else
                    myDevice.UserCounterEdit.AddItem(iInfo, GetCounterText(iInfo))
                    pnlUserCounter.AutoScrollPosition = New System.Drawing.Point()


                    ArrangeEdits(myDevice.UserCounterEdit, pnlUserCounter)
                    ProgressBarUserStat.Visible = False
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Same steps as ShowUserStatError, using K5Stat, RalravioStatEdit, PanelErrors1 and
    ''' ProgressBarStat.
    ''' </summary>
    Private Sub ShowStatError()
        Dim iInfo As UInt16
        Dim mydata As Double
        Dim j As Integer

        For j = 0 To (myDevice.K5Stat.ViewItemInfonumber.Length - 1)
            If myDevice.K5Stat.ViewItemInfonumber(j).DataValid Then
                iInfo = myDevice.K5Stat.ViewItemInfonumber(j).InfoNumber

                mydata = myDevice.K5Stat.ViewItemInfonumber(j).Userdata
                If myDevice.RalravioStatEdit.ItemAvail(iInfo) Then
                    myDevice.RalravioStatEdit.SetEdit(iInfo, mydata)
                Else
                    myDevice.RalravioStatEdit.AddItem(iInfo, ECodeToerror(iInfo))
                    myDevice.RalravioStatEdit.SetEdit(iInfo, mydata)


                End If
                setProgbar(ProgressBarStat, 1)
                If j = myDevice.K5Stat.ViewItemInfonumber.Length - 1 Then
                    PanelErrors1.AutoScrollPosition = New System.Drawing.Point()

                    ArrangeEdits(myDevice.RalravioStatEdit, PanelErrors1)
                    ProgressBarStat.Visible = False
                End If
            End If
        Next
    End Sub
    ''' <summary>
    ''' Same steps as showUserMaxValue, using K5MaxValue, MaxValueEdit and pnlMaxValue, with
    ''' ProgressBarStat advanced only on a valid last element.
    ''' </summary>
    Private Sub ShowMaxValue()
        Dim iInfo As UInt16
        Dim mydata As Double
        Dim j As Integer

        For j = 0 To (myDevice.K5MaxValue.ViewItemInfonumber.Length - 1)
            If myDevice.K5MaxValue.ViewItemInfonumber(j).DataValid Then
                iInfo = myDevice.K5MaxValue.ViewItemInfonumber(j).InfoNumber

                mydata = myDevice.K5MaxValue.ViewItemInfonumber(j).Userdata
                If myDevice.MaxValueEdit.ItemAvail(iInfo) Then
                    myDevice.MaxValueEdit.SetEdit(iInfo, mydata)
                Else
                    myDevice.MaxValueEdit.AddItem(iInfo, GetMaxValueText(iInfo))
                    myDevice.MaxValueEdit.SetEdit(iInfo, mydata)


                End If
                If j = myDevice.K5MaxValue.ViewItemInfonumber.Length - 1 Then
                    setProgbar(ProgressBarStat, 1)

                    pnlMaxValue.AutoScrollPosition = New System.Drawing.Point()
                    ArrangeEdits(myDevice.MaxValueEdit, pnlMaxValue)

                End If
            End If
        Next
    End Sub
    ''' <summary>
    ''' Time counter pairs are 3458/3459 and 4634/4635. The high half is shifted 16 bits, added to
    ''' the low half and converted to rounded hours in the low half's row, as in ShowUserTimeCnt.
    ''' </summary>
    Private Sub ShowTimeCnt()
        Dim iInfo As UInt16
        Dim j As Integer

        For j = 0 To (myDevice.K5TimeCnt.ViewItemInfonumber.Length - 1)
            If myDevice.K5TimeCnt.ViewItemInfonumber(j).DataValid Then
                iInfo = myDevice.K5TimeCnt.ViewItemInfonumber(j).InfoNumber

                Select Case iInfo
                    Case 4635, 3459
                        myDevice.TimeCntEdit.SetEdit(iInfo - 1, System.Math.Round((myDevice.K5TimeCnt.GetValue(iInfo - 1) + (CLng(myDevice.K5TimeCnt.ViewItemInfonumber(j).Userdata) << 16)) / 3600))
                End Select


                If iInfo <> 3458 AndAlso iInfo <> 3459 AndAlso iInfo <> 4634 AndAlso iInfo <> 4635 Then
                    Continue For
                End If
                ' New rows advance ProgressBarStat and re-lay out pnlTimeCnt; this routine does
                ' not hide the bar.
                If myDevice.TimeCntEdit.ItemAvail(iInfo) Then
                Else

                    setProgbar(ProgressBarStat, 1)
                    myDevice.TimeCntEdit.AddItem(iInfo, GetTimeCntText(iInfo))


                    pnlTimeCnt.AutoScrollPosition = New System.Drawing.Point()


                    ArrangeEdits(myDevice.TimeCntEdit, pnlTimeCnt)
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' 3471 is the high half of 3470 and is shown in hours. 3457 is the high half of 3456 and is
    ''' shown as a raw count.
    ''' </summary>
    Private Sub ShowStatCounter()
        Dim iInfo As UInt16
        Dim j As Integer


        For j = 0 To (myDevice.K5StatCounter.ViewItemInfonumber.Length - 1)
            If myDevice.K5StatCounter.ViewItemInfonumber(j).DataValid Then
                iInfo = myDevice.K5StatCounter.ViewItemInfonumber(j).InfoNumber


                Select Case iInfo
                    Case 3471
                        myDevice.RalravioCounterEdit.SetEdit(iInfo - 1, System.Math.Round((myDevice.K5StatCounter.GetValue(iInfo - 1) + 256 ^ 2 * myDevice.K5StatCounter.ViewItemInfonumber(j).Userdata) / 3600))
                    Case 3457
                        myDevice.RalravioCounterEdit.SetEdit(iInfo - 1, (myDevice.K5StatCounter.GetValue(iInfo - 1) + 256 ^ 2 * myDevice.K5StatCounter.ViewItemInfonumber(j).Userdata))


                End Select

                ' Rows are only created inside the loop; layout happens once afterwards, so many
                ' new rows cost a single ArrangeEdits call.
                If myDevice.RalravioCounterEdit.ItemAvail(iInfo) Then
                Else
                    myDevice.RalravioCounterEdit.AddItem(iInfo, GetCounterText(iInfo))
                End If
            End If
        Next
        If Not IsNothing(myDevice.RalravioCounterEdit) Then
            ' With one row or fewer the panel is neither arranged nor is ProgressBarStat hidden.
            If myDevice.RalravioCounterEdit.GetAnz() > 1 Then
                setProgbar(ProgressBarStat, 1)


                pnlCounter.AutoScrollPosition = New System.Drawing.Point()


                ArrangeEdits(myDevice.RalravioCounterEdit, pnlCounter)
                ProgressBarStat.Visible = False

            End If
        End If

    End Sub
    ''' <summary>
    ''' Copies the first ten K9_Hist_Stream entries, by index, into TxtBxError1 to 10 and
    ''' TxtBxErrorHour1 to 10. Entries past index 9 match no Case and are not shown.
    ''' </summary>
    Private Sub Show_Detailed_History()

        Dim j As UInt16
        For j = 0 To myDevice.K9_Hist_Stream.Length - 1
            ' An entry is shown only if it is valid and has a positive ECode_s or a nonzero
            ' uEvent. Boxes for skipped entries keep whatever text they held before.
            If myDevice.K9_Hist_Stream(j).valid And (myDevice.K9_Hist_Stream(j).ECode_s > 0 Or myDevice.K9_Hist_Stream(j).uEvent <> 0) Then
                Select Case j
                    Case 0
                        TxtBxError1.Text = EvCodeToText(myDevice.K9_Hist_Stream(j).uEvent, myDevice.K9_Hist_Stream(j).ECode_s)
                        TxtBxErrorHour1.Text = convertTime(myDevice.K9_Hist_Stream(j).Std)
                    Case 1
                        TxtBxError2.Text = EvCodeToText(myDevice.K9_Hist_Stream(j).uEvent, myDevice.K9_Hist_Stream(j).ECode_s)
                        TxtBxErrorHour2.Text = convertTime(myDevice.K9_Hist_Stream(j).Std)

                    Case 2
                        TxtBxError3.Text = EvCodeToText(myDevice.K9_Hist_Stream(j).uEvent, myDevice.K9_Hist_Stream(j).ECode_s)
                        TxtBxErrorHour3.Text = convertTime(myDevice.K9_Hist_Stream(j).Std)

                    Case 3
                        TxtBxError4.Text = EvCodeToText(myDevice.K9_Hist_Stream(j).uEvent, myDevice.K9_Hist_Stream(j).ECode_s)
                        TxtBxErrorHour4.Text = convertTime(myDevice.K9_Hist_Stream(j).Std)

                    Case 4
                        TxtBxError5.Text = EvCodeToText(myDevice.K9_Hist_Stream(j).uEvent, myDevice.K9_Hist_Stream(j).ECode_s)
                        TxtBxErrorHour5.Text = convertTime(myDevice.K9_Hist_Stream(j).Std)

                    Case 5
                        TxtBxError6.Text = EvCodeToText(myDevice.K9_Hist_Stream(j).uEvent, myDevice.K9_Hist_Stream(j).ECode_s)
                        TxtBxErrorHour6.Text = convertTime(myDevice.K9_Hist_Stream(j).Std)

                    Case 6
                        TxtBxError7.Text = EvCodeToText(myDevice.K9_Hist_Stream(j).uEvent, myDevice.K9_Hist_Stream(j).ECode_s)
                        TxtBxErrorHour7.Text = convertTime(myDevice.K9_Hist_Stream(j).Std)

                    Case 7
                        TxtBxError8.Text = EvCodeToText(myDevice.K9_Hist_Stream(j).uEvent, myDevice.K9_Hist_Stream(j).ECode_s)
                        TxtBxErrorHour8.Text = convertTime(myDevice.K9_Hist_Stream(j).Std)

                    Case 8
                        TxtBxError9.Text = EvCodeToText(myDevice.K9_Hist_Stream(j).uEvent, myDevice.K9_Hist_Stream(j).ECode_s)
                        TxtBxErrorHour9.Text = convertTime(myDevice.K9_Hist_Stream(j).Std)

                    Case 9
                        TxtBxError10.Text = EvCodeToText(myDevice.K9_Hist_Stream(j).uEvent, myDevice.K9_Hist_Stream(j).ECode_s)
                        TxtBxErrorHour10.Text = convertTime(myDevice.K9_Hist_Stream(j).Std)
                End Select

            End If
        Next
    End Sub

    ''' <summary>
    ''' Shows the total operating time and then refreshes the detailed history once the high half,
    ''' 3459, has been read.
    ''' </summary>
    Private Sub ShowHistory()
        Dim iInfo As UInt16
        Dim j As Integer

        For j = 0 To (myDevice.K5History.ViewItemInfonumber.Length - 1)
            If myDevice.K5History.ViewItemInfonumber(j).DataValid Then
                iInfo = myDevice.K5History.ViewItemInfonumber(j).InfoNumber

                ' A bus value of 65535 is stored back into the item as Userdata 0, so later
                ' readers of this entry also see zero.
                If myDevice.K5History.ViewItemInfonumber(j).Busdata = 65535 Then
                    myDevice.K5History.ViewItemInfonumber(j).Userdata = 0
                End If
                Select Case iInfo

                    Case 3459
                        ' The low half 3458 plus 65536 times the high half gives seconds, which
                        ' are passed to convertTime as a Long.
                        TxtBxHistAktBetriebstd.Text = convertTime(myDevice.K5History.GetValue(3458) + 256 ^ 2 * myDevice.K5History.ViewItemInfonumber(j).Userdata)
                        Show_Detailed_History()
                End Select

            End If
        Next
    End Sub
    ''' <summary>
    ''' Splits seconds into hours, minutes and seconds without wrapping hours at 24. For example,
    ''' 90061 gives 25 hours with 61 seconds left, then 1 minute and 1 second, so "25:01:01". The
    ''' "00" format pads to two digits, and hours above 99 keep all their digits.
    ''' </summary>
    Private Function convertTime(ByVal nSeks As Long) As String
        Dim justHrs As Long

        Dim justMin As Object

        justHrs = nSeks \ 3600
        nSeks = nSeks Mod 3600
        justMin = nSeks \ 60
        nSeks = nSeks Mod 60

        convertTime = Format(justHrs, "00") & ":" & Format(justMin, "00") & ":" & Format(nSeks, "00")
    End Function


End Class
