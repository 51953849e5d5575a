' Keeps pairs of combo boxes in step for several device parameters. Each pair has a full box
' holding every option and a _dyn box showing only the options allowed by other settings such as
' F001, F003, A016 and ParaIOI020. The update methods rebuild a _dyn list from fixed indexes of
' its full list. They then call the full box's SelectedIndexChanged handler directly, so the _dyn
' selection is matched again by text and the value is checked. A selection in a _dyn box selects
' the same text in the full box, whose handler copies it back, checks it and may prompt to reset
' it to index 0. The remaining handlers read statistics tabs the first time they are shown,
' tracked in aDataRead, and send the HB activate and deactivate request sequences through
' myDataInterface.
Imports PrideToInterfaces
Imports PrideToInterfaces.Types

Partial Public Class frmDeviceBCU460
    Inherits Form
    Implements iSetLanguage

    ''' <summary>
    ''' Copies a selection made in the filtered box back to the full box by matching item text. It
    ''' exits when either box has no selection or both already show the same text, which also stops
    ''' the two handlers from calling each other again and again once they agree.
    ''' </summary>
    Private Sub CbBxA101_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles CbBxA101_dyn.SelectedIndexChanged
        If (IsNothing(CbBxA101_dyn.SelectedItem) Or IsNothing(CbBxA101.SelectedItem)) Then
            Exit Sub
        End If
        If (CbBxA101.SelectedItem.ToString = CbBxA101_dyn.SelectedItem.ToString) Then
            Exit Sub
        End If

        Dim s = CbBxA101_dyn.SelectedItem.ToString()
        Dim i As Integer

        ' Linear search on ToString: the first full-box item with equal text wins. If none
        ' matches, the full selection is left unchanged.
        For i = 0 To CbBxA101.Items.Count - 1
            If (CbBxA101.Items(i).ToString = s) Then
                CbBxA101.SelectedIndex = i
                Exit For
            End If
        Next
    End Sub

    ''' <summary>
    ''' Mirrors the full box into the _dyn box, then checks the value against F001 and F003. If the
    ''' full selection's text is not in the _dyn list, the _dyn selection keeps its previous index.
    ''' </summary>
    Private Sub cbbxA101_SelectedIndexChanged_1(sender As System.Object, e As System.EventArgs) Handles CbBxA101.SelectedIndexChanged
        ' No selection in the full box clears the _dyn selection too and skips the check.
        If CbBxA101.SelectedIndex = -1 Then
            CbBxA101_dyn.SelectedIndex = -1
            Exit Sub
        End If

        Dim s = CbBxA101.SelectedItem.ToString
        Dim i As Integer

        For i = 0 To CbBxA101_dyn.Items.Count - 1
            If (CbBxA101_dyn.Items(i).ToString = s) Then
                CbBxA101_dyn.SelectedIndex = i
                Exit For
            End If
        Next

        ' The check needs both F001 and F003 selected; otherwise the value is accepted as it is.
        If CbBxF001.SelectedIndex = -1 Or CbBxF003.SelectedIndex = -1 Then Return
        ' Empty branches mean the value is accepted; only the first matching condition counts, and
        ' the Else runs when none matches. Example: F001 index 0, F003 index 0 and A101 index 10
        ' match nothing, so the user is asked about a reset. F001 index 1 with A101 index 50 is
        ' accepted by the first branch. Index 0 is accepted by the last test.
        If CbBxF001.SelectedIndex = 1 And (CbBxA101.SelectedIndex > 47 And CbBxA101.SelectedIndex < 54) Then
        ElseIf CbBxF001.SelectedIndex = 2 And CbBxA101.SelectedIndex <> 53 Then
        ElseIf CbBxF001.SelectedIndex = 3 And (CbBxA101.SelectedIndex > 47 And CbBxA101.SelectedIndex < 53) Then
        ElseIf CbBxF003.SelectedIndex = 1 And CbBxA101.SelectedIndex < 38 Then
        ElseIf CbBxF003.SelectedIndex = 2 And CbBxA101.SelectedIndex > 53 Then
        ElseIf CbBxF003.SelectedIndex = 3 And (CbBxA101.SelectedIndex < 38 Or CbBxA101.SelectedIndex > 53) Then
        ElseIf CbBxA101.SelectedIndex = 0 Then
        Else
            ' showMessageResult gets the F001/F003 texts, the offending value and the planned
            ' change. Only when it returns True is the full box passed to SetIndex with 0;
            ' otherwise the value stays.
            If showMessageResult("F001: " & CbBxF001.Text & ", F003: " & CbBxF003.Text, "Error: " & lblA101.Text & " = " & CbBxA101.Text, lblA101.Text & " will be modified to " & 0 & ".", Nothing) Then
                SetIndex(CbBxA101, 0)
            End If
        End If

        ' With ParaIOI069 and F003 both at index 0 the _dyn box is disabled, and nothing in this
        ' method enables it again.
        If CbBxParaIOI069.SelectedIndex = 0 And CbBxF003.SelectedIndex = 0 Then
            CbBxA101_dyn.Enabled = False
        End If
    End Sub

    'new A102, depends on F001, F003
    Private Sub updateA102()
        ' Rebuilds the A102 _dyn list from the full list and the current F001/F003 choices. It
        ' exits without touching the list when either one is unselected.
        Try
            If CbBxF001.SelectedIndex = -1 Or CbBxF003.SelectedIndex = -1 Then Exit Sub

            Dim tcl As New List(Of Object)

            CbBxA102_dyn.Items.Clear()

            ' Copies the texts of full-list indexes 0 to 15, 34 and 35, and 48 upward except 52.
            ' With 60 full items that gives 16 + 2 + 11 = 29 candidates.
            For i As Integer = 0 To CbBxA102.Items.Count - 1
                If i < 16 Then
                    CbBxA102_dyn.Items.Add(CbBxA102.Items(i).ToString)
                ElseIf (i > 33) And (i < 36) Then
                    CbBxA102_dyn.Items.Add(CbBxA102.Items(i).ToString)
                ElseIf i > 47 Then
                    If i <> 52 Then
                        CbBxA102_dyn.Items.Add(CbBxA102.Items(i).ToString)
                    End If
                End If
            Next

            ' Items to drop are only collected here, because removing from Items while enumerating
            ' it would break the For Each. An item matching several rules is collected more than
            ' once.
            For Each itm As Object In CbBxA102_dyn.Items

                ' Filters by case-sensitive substring. F001 index 0 or 3 drops texts containing
                ' "POC", and 0 or 2 drops "TC". F003 index 0 or 1 drops "GDW"/"GPS", and 0 or 2
                ' drops "LDW"/"APS". Example: F001 2 with F003 1 keeps only items containing none
                ' of TC, GDW or GPS.
                If CbBxF001.SelectedIndex = 0 Or CbBxF001.SelectedIndex = 3 Then
                    If itm.ToString.Contains("POC") Then
                        tcl.Add(itm)
                    End If
                End If

                If CbBxF001.SelectedIndex = 0 Or CbBxF001.SelectedIndex = 2 Then
                    If itm.ToString.Contains("TC") Then
                        tcl.Add(itm)
                    End If
                End If

                If CbBxF003.SelectedIndex = 1 Or CbBxF003.SelectedIndex = 0 Then
                    If itm.ToString.Contains("GDW") Or itm.ToString.Contains("GPS") Then
                        tcl.Add(itm)
                    End If
                End If

                If CbBxF003.SelectedIndex = 2 Or CbBxF003.SelectedIndex = 0 Then
                    If itm.ToString.Contains("LDW") Or itm.ToString.Contains("APS") Then
                        tcl.Add(itm)
                    End If
                End If

            Next

            tcl.Reverse()

            For Each itm As Object In tcl
                ' Removal is by value, and the _dyn items are strings, so equal text is what gets
                ' removed.
                CbBxA102_dyn.Items.Remove(itm)
            Next
            tcl = Nothing

            ' Items.Clear left the _dyn box without a selection, so the full-box handler is called
            ' directly to select the current value in the new list and run the check again.
            cbbxA102_SelectedIndexChanged_1(Me, EventArgs.Empty)

        Catch ex As Exception
            ' Any exception ends the rebuild with only the control name shown, and the _dyn list
            ' may then be partly filled.
            MessageBox.Show("CbBxA102_dyn")
        End Try
    End Sub

    ''' <summary>
    ''' Same text-matching copy from the _dyn box to the full box as for A101.
    ''' </summary>
    Private Sub CbBxA102_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles CbBxA102_dyn.SelectedIndexChanged
        If (IsNothing(CbBxA102_dyn.SelectedItem) Or IsNothing(CbBxA102.SelectedItem)) Then
            Exit Sub
        End If
        If (CbBxA102.SelectedItem.ToString = CbBxA102_dyn.SelectedItem.ToString) Then
            Exit Sub
        End If

        Dim s = CbBxA102_dyn.SelectedItem.ToString()
        Dim i As Integer

        For i = 0 To CbBxA102.Items.Count - 1
            If (CbBxA102.Items(i).ToString = s) Then
                CbBxA102.SelectedIndex = i
                Exit For
            End If
        Next
    End Sub

    ''' <summary>
    ''' Same mirroring and F001/F003 check as the A101 handler, applied to A102 and lblA102.
    ''' </summary>
    Private Sub cbbxA102_SelectedIndexChanged_1(sender As System.Object, e As System.EventArgs) Handles CbBxA102.SelectedIndexChanged
        If CbBxA102.SelectedIndex = -1 Then
            CbBxA102_dyn.SelectedIndex = -1
            Exit Sub
        End If

        Dim s = CbBxA102.SelectedItem.ToString
        Dim i As Integer

        For i = 0 To CbBxA102_dyn.Items.Count - 1
            If (CbBxA102_dyn.Items(i).ToString = s) Then
                CbBxA102_dyn.SelectedIndex = i
                Exit For
            End If
        Next

        If CbBxF001.SelectedIndex = -1 Or CbBxF003.SelectedIndex = -1 Then Exit Sub
        If CbBxF001.SelectedIndex = 1 And (CbBxA102.SelectedIndex > 47 And CbBxA102.SelectedIndex < 54) Then
        ElseIf CbBxF001.SelectedIndex = 2 And CbBxA102.SelectedIndex <> 53 Then
        ElseIf CbBxF001.SelectedIndex = 3 And (CbBxA102.SelectedIndex > 47 And CbBxA102.SelectedIndex < 53) Then
        ElseIf CbBxF003.SelectedIndex = 1 And CbBxA102.SelectedIndex < 38 Then
        ElseIf CbBxF003.SelectedIndex = 2 And CbBxA102.SelectedIndex > 53 Then
        ElseIf CbBxF003.SelectedIndex = 3 And (CbBxA102.SelectedIndex < 38 Or CbBxA102.SelectedIndex > 53) Then
        ElseIf CbBxA102.SelectedIndex = 0 Then
        Else
            If showMessageResult("F001: " & CbBxF001.Text & ", F003: " & CbBxF003.Text, "Error: " & lblA102.Text & " = " & CbBxA102.Text, lblA102.Text & " will be modified to " & 0 & ".", Nothing) Then
                SetIndex(CbBxA102, 0)
            End If
        End If

        ' ParaIOI070 with F003 decides the disable rule for A102.
        If CbBxParaIOI070.SelectedIndex = 0 And CbBxF003.SelectedIndex = 0 Then
            CbBxA102_dyn.Enabled = False
        End If
    End Sub

    Private Sub updateA103()
        ' Same rebuild and substring filters as updateA102, applied to A103 and finished through
        ' CbBxA103_SelectedIndexChanged_1.
        Try
            If CbBxF001.SelectedIndex = -1 Or CbBxF003.SelectedIndex = -1 Then Exit Sub

            Dim tcl As New List(Of Object)

            CbBxA103_dyn.Items.Clear()

            For i As Integer = 0 To CbBxA103.Items.Count - 1
                If i < 16 Then
                    CbBxA103_dyn.Items.Add(CbBxA103.Items(i).ToString)
                ElseIf (i > 33) And (i < 36) Then
                    CbBxA103_dyn.Items.Add(CbBxA103.Items(i).ToString)
                ElseIf i > 47 Then
                    If i <> 52 Then
                        CbBxA103_dyn.Items.Add(CbBxA103.Items(i).ToString)
                    End If
                End If
            Next

            For Each itm As Object In CbBxA103_dyn.Items

                If CbBxF001.SelectedIndex = 0 Or CbBxF001.SelectedIndex = 3 Then
                    If itm.ToString.Contains("POC") Then
                        tcl.Add(itm)
                    End If
                End If

                If CbBxF001.SelectedIndex = 0 Or CbBxF001.SelectedIndex = 2 Then
                    If itm.ToString.Contains("TC") Then
                        tcl.Add(itm)
                    End If
                End If

                If CbBxF003.SelectedIndex = 1 Or CbBxF003.SelectedIndex = 0 Then
                    If itm.ToString.Contains("GDW") Or itm.ToString.Contains("GPS") Then
                        tcl.Add(itm)
                    End If
                End If

                If CbBxF003.SelectedIndex = 2 Or CbBxF003.SelectedIndex = 0 Then
                    If itm.ToString.Contains("LDW") Or itm.ToString.Contains("APS") Then
                        tcl.Add(itm)
                    End If
                End If

            Next

            tcl.Reverse()

            For Each itm As Object In tcl
                CbBxA103_dyn.Items.Remove(itm)
            Next
            tcl = Nothing

            CbBxA103_SelectedIndexChanged_1(Me, EventArgs.Empty)

        Catch ex As Exception
            MessageBox.Show("CbBxA103_dyn")
        End Try
    End Sub


    Private Sub CbBxA103_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles CbBxA103_dyn.SelectedIndexChanged
        If (IsNothing(CbBxA103_dyn.SelectedItem) Or IsNothing(CbBxA103.SelectedItem)) Then
            Exit Sub
        End If
        If (CbBxA103.SelectedItem.ToString = CbBxA103_dyn.SelectedItem.ToString) Then
            Exit Sub
        End If

        Dim s = CbBxA103_dyn.SelectedItem.ToString()
        Dim i As Integer

        For i = 0 To CbBxA103.Items.Count - 1
            If (CbBxA103.Items(i).ToString = s) Then
                CbBxA103.SelectedIndex = i
                Exit For
            End If
        Next
    End Sub

    ''' <summary>
    ''' Same mirroring and check as the A101 handler, applied to A103.
    ''' </summary>
    Private Sub CbBxA103_SelectedIndexChanged_1(ByVal sender As Object, ByVal e As EventArgs) Handles CbBxA103.SelectedIndexChanged
        If CbBxA103.SelectedIndex = -1 Then
            CbBxA103_dyn.SelectedIndex = -1
            Exit Sub
        End If

        Dim s = CbBxA103.SelectedItem.ToString
        Dim i As Integer

        For i = 0 To CbBxA103_dyn.Items.Count - 1
            If (CbBxA103_dyn.Items(i).ToString = s) Then
                CbBxA103_dyn.SelectedIndex = i
                Exit For
            End If
        Next
        If CbBxF001.SelectedIndex = -1 Or CbBxF003.SelectedIndex = -1 Then Exit Sub

        If CbBxF001.SelectedIndex = 1 And (CbBxA103.SelectedIndex > 47 And CbBxA103.SelectedIndex < 54) Then
        ElseIf CbBxF001.SelectedIndex = 2 And CbBxA103.SelectedIndex <> 53 Then
        ElseIf CbBxF001.SelectedIndex = 3 And (CbBxA103.SelectedIndex > 47 And CbBxA103.SelectedIndex < 53) Then
        ElseIf CbBxF003.SelectedIndex = 1 And CbBxA103.SelectedIndex < 38 Then
        ElseIf CbBxF003.SelectedIndex = 2 And CbBxA103.SelectedIndex > 53 Then
        ElseIf CbBxF003.SelectedIndex = 3 And (CbBxA103.SelectedIndex < 38 Or CbBxA103.SelectedIndex > 53) Then
        ElseIf CbBxA103.SelectedIndex = 0 Then
        Else
            If showMessageResult("F001: " & CbBxF001.Text & ", F003: " & CbBxF003.Text, "Error: " & lblA103.Text & " = " & CbBxA103.Text, lblA103.Text & " will be modified to " & 0 & ".", Nothing) Then
                SetIndex(CbBxA103, 0)
            End If
        End If

        ' ParaIOI071 with F003 decides the disable rule for A103.
        If CbBxParaIOI071.SelectedIndex = 0 And CbBxF003.SelectedIndex = 0 Then
            CbBxA103_dyn.Enabled = False
        End If
    End Sub

    'A048 update
    Private Sub updateA048()

        ' Needs both A016 and ParaIOI020 selected; the items are taken from the full A048 list by
        ' fixed indexes.
        If cbbxA016.SelectedIndex = -1 Or CbBxParaIOI020.SelectedIndex = -1 Then Exit Sub

        Try
            CbBxA048_dyn.Items.Clear()
            CbBxA048_dyn.Items.Add(CbBxA048.Items(0))

            ' ParaIOI020 index 0 keeps only item 0, indexes 1 to 5 add items 1 and 2, and 6 or
            ' higher adds nothing.
            If CbBxParaIOI020.SelectedIndex = 0 Then

            ElseIf CbBxParaIOI020.SelectedIndex < 6 Then
                CbBxA048_dyn.Items.Add(CbBxA048.Items(1))
                CbBxA048_dyn.Items.Add(CbBxA048.Items(2))
            End If
            ' A016 index 0 overrides the above and leaves only item 1. Index 1 adds item 4 when
            ' the TxtBxHWPara1 text contains "480". Example: ParaIOI020 3, A016 1, "480" present
            ' and no firmware match gives items 0, 1, 2 and 4.
            If cbbxA016.SelectedIndex = 0 Then
                CbBxA048_dyn.Items.Clear()
                CbBxA048_dyn.Items.Add(CbBxA048.Items(1))
            ElseIf cbbxA016.SelectedIndex = 1 Then
                If TxtBxHWPara1.Text.Contains("480") Then
                    CbBxA048_dyn.Items.Add(CbBxA048.Items(4))
                End If
            End If

            ' Extra items depend on the firmware string containing this exact sequence. A074 index
            ' 1 with A016 1 adds items 7 to 10, and A016 0 adds 7 and 8 after the single item 1.
            If myDevice.Identification.FWString.Contains("21001040") = True Then
                If cbbxA074.SelectedIndex = 1 And cbbxA016.SelectedIndex = 1 Then
                    CbBxA048_dyn.Items.Add(CbBxA048.Items(7))
                    CbBxA048_dyn.Items.Add(CbBxA048.Items(8))
                    CbBxA048_dyn.Items.Add(CbBxA048.Items(9))
                    CbBxA048_dyn.Items.Add(CbBxA048.Items(10))
                ElseIf cbbxA016.SelectedIndex = 0 Then
                    CbBxA048_dyn.Items.Add(CbBxA048.Items(7))
                    CbBxA048_dyn.Items.Add(CbBxA048.Items(8))
                End If
            End If

            ' Runs the full-box handler so the selection is matched again and A048_changed applies
            ' its rules. An exception anywhere above is ignored silently, leaving the list as far
            ' as it got.
            cbbxA048_SelectedIndexChanged_1(Me, EventArgs.Empty)

        Catch ex As Exception
        End Try
    End Sub

    Private Sub cbbxA048_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles CbBxA048_dyn.SelectedIndexChanged
        If (IsNothing(CbBxA048_dyn.SelectedItem) Or IsNothing(CbBxA048.SelectedItem)) Then
            Exit Sub
        End If
        If (CbBxA048.SelectedItem.ToString = CbBxA048_dyn.SelectedItem.ToString) Then
            Exit Sub
        End If

        Dim s = CbBxA048_dyn.SelectedItem.ToString()
        Dim i As Integer

        For i = 0 To CbBxA048.Items.Count - 1
            If (CbBxA048.Items(i).ToString = s) Then
                CbBxA048.SelectedIndex = i
                Exit For
            End If
        Next
    End Sub

    Private Sub cbbxA048_SelectedIndexChanged_1(sender As System.Object, e As System.EventArgs) Handles CbBxA048.SelectedIndexChanged
        If CbBxA048.SelectedIndex = -1 Then
            CbBxA048_dyn.SelectedIndex = -1
            Exit Sub
        End If

        Dim s = CbBxA048.SelectedItem.ToString
        Dim i As Integer

        For i = 0 To CbBxA048_dyn.Items.Count - 1
            If (CbBxA048_dyn.Items(i).ToString = s) Then
                CbBxA048_dyn.SelectedIndex = i
                Exit For
            End If
        Next
        ' Runs after every full-box change, including the direct calls from updateA048.
        A048_changed()
    End Sub

    Private Sub A048_changed()
        ' The A049 controls are shown only for A048 index 0 with a nonzero ParaIOI020. While
        ' ParaIOI020 is unselected their visibility is left as it was.
        If CbBxParaIOI020.SelectedIndex <> -1 Then
            If CbBxA048.SelectedIndex = 0 And CbBxParaIOI020.SelectedIndex <> 0 Then
                LblA049.Visible = True
                lblA049b.Visible = True
                CbbxA049.Visible = True
            Else
                LblA049.Visible = False
                lblA049b.Visible = False
                CbbxA049.Visible = False
            End If
        End If

        ' The IsNumeric guard makes sure the implicit string-to-number conversion in the
        ' comparison with 0 below succeeds. Non-numeric text skips the enable/disable step
        ' entirely.
        If Not IsNumeric(TxtBxA044.Text) Then
            Exit Sub
        End If
        ' A044 is editable only for A048 index 3 or 5. For any other index it is locked, and a
        ' nonzero value prompts a reset to 0; a declined prompt leaves the locked value as it is.
        If CbBxA048.SelectedIndex = 3 Or CbBxA048.SelectedIndex = 5 Then
            TxtBxA044.Enabled = True
        Else
            TxtBxA044.Enabled = False
            If TxtBxA044.Text <> 0 Then
                If showMessageResult("A048: " & CbBxA048.Text, "Error: " & LblA044.Text & " = " & TxtBxA044.Text, LblA044.Text & " will be modified to " & 0 & ".", Nothing) Then
                    TxtBxA044.Text = 0
                End If
            End If
        End If
    End Sub

    'A076 update
    Private Sub updateA076()
        ' translateWSText gets the full A076 box and 4 before the _dyn list copies the texts items
        ' 0 and 4 hold after that call.
        translateWSText(cbbxA076, 4)

        CbBxA076_dyn.Items.Clear()
        CbBxA076_dyn.Items.Add(cbbxA076.Items(0).ToString)
        CbBxA076_dyn.Items.Add(cbbxA076.Items(4).ToString)

        ' Invoked directly, as in the other update methods, so it runs without a user selection
        ' change.
        cbbxA076_SelectedIndexChanged(Me, EventArgs.Empty)
    End Sub


    'A052 update
    Private Sub updateA052()

        ' Nothing is rebuilt until ParaIOI040 has a selection.
        If CbBxParaIOI040.SelectedIndex = -1 Then Exit Sub

        Try
            CbbxA052_dyn.Items.Clear()
            ' Full-list items 2, 3 and 4 are always offered, and item 5 only when ParaIOI040 is at
            ' index 2; items 0 and 1 never appear in the _dyn list.
            CbbxA052_dyn.Items.Add(CbbxA052.Items(2))
            CbbxA052_dyn.Items.Add(CbbxA052.Items(3))
            CbbxA052_dyn.Items.Add(CbbxA052.Items(4))
            If CbBxParaIOI040.SelectedIndex = 2 Then CbbxA052_dyn.Items.Add(CbbxA052.Items(5))

            cbbxA052_SelectedIndexChanged_1(Me, EventArgs.Empty)

        Catch ex As Exception
        End Try
    End Sub

    Private Sub cbbxA052_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles CbbxA052_dyn.SelectedIndexChanged
        If (IsNothing(CbbxA052_dyn.SelectedItem) Or IsNothing(CbbxA052.SelectedItem)) Then
            Exit Sub
        End If
        If (CbbxA052.SelectedItem.ToString = CbbxA052_dyn.SelectedItem.ToString) Then
            Exit Sub
        End If

        Dim s = CbbxA052_dyn.SelectedItem.ToString()
        Dim i As Integer

        For i = 0 To CbbxA052.Items.Count - 1
            If (CbbxA052.Items(i).ToString = s) Then
                CbbxA052.SelectedIndex = i
                Exit For
            End If
        Next
    End Sub

    Private Sub cbbxA052_SelectedIndexChanged_1(sender As System.Object, e As System.EventArgs) Handles CbbxA052.SelectedIndexChanged
        If CbbxA052.SelectedIndex = -1 Then
            CbbxA052_dyn.SelectedIndex = -1
            Exit Sub
        End If

        Dim s = CbbxA052.SelectedItem.ToString
        Dim i As Integer

        For i = 0 To CbbxA052_dyn.Items.Count - 1
            If (CbbxA052_dyn.Items(i).ToString = s) Then
                CbbxA052_dyn.SelectedIndex = i
                Exit For
            End If
        Next
        ' A052_changed runs after every full-box change, including the direct call from
        ' updateA052.
        A052_changed()
    End Sub

    Private Sub A052_changed()
        ' The _dyn box is enabled only when A051 has an index above 0, so an unselected A051 (-1)
        ' disables it.
        If CbbxA051.SelectedIndex > 0 Then
            CbbxA052_dyn.Enabled = True
        Else
            CbbxA052_dyn.Enabled = False
        End If

    End Sub


    ''' <summary>
    ''' Shared by both tab controls, so a change in either one checks the read flag and the group
    ''' visibility again.
    ''' </summary>
    Private Sub TCParameter_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles TCParameter.SelectedIndexChanged, TC_Parameter.SelectedIndexChanged
        If TCParameter.SelectedIndex < 5 Then
            If aDataRead(0) = False Then
            End If
        End If

        ' Names are read the first time tab 5 is shown, and aDataRead(1) stops the read from
        ' repeating on later visits.
        If Me.TC_Parameter.SelectedIndex = 5 Then
            If aDataRead(1) = False Then
                BtnReadKdName_Click(Me, e)
                aDataRead(1) = True
            End If
        End If

        Dim b As Boolean = False

        If IsNothing(TCParameter.SelectedTab) = False And IsNothing(TC_Parameter.SelectedTab) = False Then
            ' And binds tighter than Or here. The groups show when neither TbPgExtras2 nor
            ' TbPgBusmodul is selected, or for any user role of 8 or more. If either tab control
            ' has no selected tab, b stays False and both groups are hidden.
            b = TC_Parameter.SelectedTab.Name <> TbPgExtras2.Name And TCParameter.SelectedTab.Name <> TbPgBusmodul.Name Or (myDevice.CurrentUserRole >= 8)
        End If
        GrpBxParasDev.Visible = b
        GrpBxParasFile.Visible = b
    End Sub

    Private Sub TCStat_SelectedIndexChanged(sender As Object, e As EventArgs) Handles TCStat.SelectedIndexChanged
        Dim b As Boolean

        ' Nothing is read while the device is offline, and the flags stay False so the reads
        ' happen on a later visit once it is online.
        If myDevice.Identification.BeOnline = True Then
            If TCStat.SelectedIndex = 0 Then
                If aDataRead(3) = False Then
                    ' Stream status 18 must be True before user statistics are read. While it is
                    ' False the method exits with aDataRead(3) still unset, so the next selection
                    ' of this tab tries again.
                    b = myDevice.GetK9_Counter_Stream_Status(18)

                    If b = False Then Exit Sub

                    BtnReadUserStat_Click(Me, e)
                    aDataRead(3) = True
                End If
            ElseIf TCStat.SelectedIndex = 1 Then
                If aDataRead(4) = False Then

                    ' This takes two visits. The first starts stream counter 17 and sets flag 7.
                    ' The read happens on a later selection, once status 17 reports True.
                    If aDataRead(7) = False Then
                        myDevice.StartStreamCounter(17)
                        ' DataRW(8) is cleared and TimerK5 enabled together with the stream start
                        ' on this first visit.
                        DataRW(8) = False
                        aDataRead(7) = True
                        TimerK5.Enabled = True
                    Else
                        b = myDevice.GetK9_Counter_Stream_Status(17)

                        If b = False Then Exit Sub

                        BtnReadStat_Click(Me, e)
                        aDataRead(4) = True
                    End If
                End If
            ElseIf TCStat.SelectedIndex = 2 Then
                ' History and power statistics need no stream check and are read on the first
                ' visit only.
                If aDataRead(5) = False Then
                    BtnReadHistorie_Click(Me, e)
                    aDataRead(5) = True
                End If
            ElseIf TCStat.SelectedIndex = 3 Then
                If aDataRead(6) = False Then
                    BtnReadPowerStat_Click(Me, e)
                    aDataRead(6) = True
                End If
            Else

            End If
        Else
        End If
    End Sub

    Private Sub BtnSetDefaultParas_Click(sender As Object, e As System.EventArgs) Handles BtnSetDefaultParas.Click
        set_default_Paras()
    End Sub

    Private Sub BtnActivateHB_Click(sender As Object, e As EventArgs) Handles BtnActivateHB.Click
        Dim b As Boolean
        Dim ina() As clsInfoNumberContent

        ' IncHBCnt runs before the enhanced request so the HBCounter passed with it already holds
        ' the new value.
        IncHBCnt()

        ' The sequence is a mode request, then command 2, then one info-number read. The results
        ' are assigned to b but not examined, so the UI below changes whatever the device answers.
        b = myDevice.myDataInterface.RequestMode(myDevice, &H5, 0, &HAA55)
        b = myDevice.myDataInterface.ServiceK8EnhancedRequest(myDevice, &HA, &H8002, 9, 1, HBMasterAdr, HBCounter, &H2, 0, 0, 0, 0, 0, 0)

        ' CurrentHBCmd restarts at 0, and the target-mode group is enabled with
        ' RBtnAnlaufAnsteuern preselected.
        CurrentHBCmd = 0

        GrpBxHBModeSoll.Enabled = True
        RBtnAnlaufAnsteuern.Checked = True

        ' A one-element request for info number &HEE2 with Content preset to &H8000 and Result to
        ' SUCCESS. 100 / 2 is a Double 50 that VB converts to the parameter's type.
        ReDim ina(0)
        ina(0) = New clsInfoNumberContent
        ina(0).Content = &H8000
        ina(0).Result = e_ErrorType.SUCCESS
        ina(0).InfoNumber = &HEE2
        b = myDevice.myDataInterface.ReadInfoNumbers_ID(myDevice, 100 / 2, ina)
    End Sub

    Private Sub BtnDeactivateHB_Click(sender As Object, e As EventArgs) Handles BtnDeactivateHB.Click
        Dim b As Boolean

        ' Deactivation sends command 3 and then command 1, each after its own IncHBCnt so they
        ' carry different counter values. Only then does it send RequestMode with zeros in place
        ' of the values used on activation.
        IncHBCnt()
        b = myDevice.myDataInterface.ServiceK8EnhancedRequest(myDevice, &HA, &H8002, 9, 1, HBMasterAdr, HBCounter, &H3, 0, 0, 0, 0, 0, 0)
        IncHBCnt()
        b = myDevice.myDataInterface.ServiceK8EnhancedRequest(myDevice, &HA, &H8002, 9, 1, HBMasterAdr, HBCounter, &H1, 0, 0, 0, 0, 0, 0)

        CurrentHBCmd = 0

        b = myDevice.myDataInterface.RequestMode(myDevice, 0, 0, 0)

        ' Disables the target-mode group and clears the button tags and every command checkbox, so
        ' a later activation starts with no command selected.
        GrpBxHBModeSoll.Enabled = False
        BtnHBBack.Tag = 0
        BtnHBDown.Tag = 0
        BtnHBUp.Tag = 0
        ChckBxStartHB.Checked = False
        ChckBxStart2HB.Checked = False
        ChckBxVentilationHB.Checked = False
        ChckBxBusCloseHB.Checked = False
        ChckBxBusOpenHB.Checked = False
        ChckBxMenoxHB.Checked = False
        ChckBxPurgeHB.Checked = False
        ChckBxResetHB.Checked = False
    End Sub

End Class
