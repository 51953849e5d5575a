' Keeps the BCU460 form's dependent parameter controls consistent when I004, I040 or I020 changes.
' I040 and I020 each use a full combo plus a filtered "_dyn" combo built from the full combo's
' item texts, and each combo's SelectedIndexChanged handler copies the selection to the other by
' matching text. Only the full combo's handler goes on to run the I0xx_changed check. Those checks
' test dependent fields against the new selection, overwrite a value only when showMessageResult
' returns True, enable, disable or hide the related controls, and end by calling the update
' routines.
Imports PrideToInterfaces
Imports PrideToInterfaces.Types
Imports PrideToInterfaces.Types.e_ParameterChangeDialog

Partial Public Class frmDeviceBCU460
    Inherits System.Windows.Forms.Form
    Implements iSetLanguage

#Region "User Objects Evetns"

#Region "General"
#End Region

#End Region

#Region "User functions"

#Region "General functions"
#Region "Read param table"

#End Region

#End Region

#Region "Save/load"
#End Region

#Region "Parameter change interface"

    ''' <summary>
    ''' Change objects on parameter change dialog
    ''' </summary>
    Private Sub changeParaDialogInterface(ByVal e_dialog As e_ParameterChangeDialog)
        ' Applies the same dialog mode to each of the fourteen I061–I074 combos with its own
        ' label; the I050–I054 combos below are paired with the contact labels 1–5 instead.
        changeParaIOI06X(CbBxParaIOI061, lblParaIOI061, e_dialog)
        changeParaIOI06X(CbBxParaIOI062, lblParaIOI062, e_dialog)
        changeParaIOI06X(CbBxParaIOI063, lblParaIOI063, e_dialog)
        changeParaIOI06X(CbBxParaIOI064, lblParaIOI064, e_dialog)
        changeParaIOI06X(CbBxParaIOI065, lblParaIOI065, e_dialog)
        changeParaIOI06X(CbBxParaIOI066, lblParaIOI066, e_dialog)
        changeParaIOI06X(CbBxParaIOI067, lblParaIOI067, e_dialog)
        changeParaIOI06X(CbBxParaIOI068, lblParaIOI068, e_dialog)
        changeParaIOI06X(CbBxParaIOI069, lblParaIOI069, e_dialog)
        changeParaIOI06X(CbBxParaIOI070, lblParaIOI070, e_dialog)
        changeParaIOI06X(CbBxParaIOI071, lblParaIOI071, e_dialog)
        changeParaIOI06X(CbBxParaIOI072, lblParaIOI072, e_dialog)
        changeParaIOI06X(CbBxParaIOI073, lblParaIOI073, e_dialog)
        changeParaIOI06X(CbBxParaIOI074, lblParaIOI074, e_dialog)

        changeParaIOI05X(CbBxParaIOI050, lblParaIOContact1, e_dialog)
        changeParaIOI05X(CbBxParaIOI051, lblParaIOContact2, e_dialog)
        changeParaIOI05X(CbBxParaIOI052, lblParaIOContact3, e_dialog)
        changeParaIOI05X(CbBxParaIOI053, lblParaIOContact4, e_dialog)
        changeParaIOI05X(CbBxParaIOI054, lblParaIOContact5, e_dialog)

    End Sub
#End Region

#End Region

#Region "Parameter handling"

#Region "Parameter change events"

#Region "Parameter combo"
    ''' <summary>
    ''' Checks A001, A002 and A006 against the I004 selection. Each correction is only offered
    ''' through showMessageResult and is applied only when that returns True, so a declined prompt
    ''' leaves the bad value in place.
    ''' </summary>
    Private Sub I004_Changed()
        Dim i As Integer
        Dim n As Integer

        ' With nothing selected, i is -1, so no minimum rule matches. Both text boxes stay enabled
        ' and the A006 block below is skipped.
        i = Me.CbBxParaIOI004.SelectedIndex
        'A001
        If IsNumeric(Me.txtBxA001.Text) Then
            ' CInt rounds half to even, so "1.5" becomes 2 and passes the minimum of 2, while
            ' "2.5" also becomes 2.
            n = CInt(Me.txtBxA001.Text)
            ' A001 must be at least 2 for I004 indexes 0, 3 and 4, and at least 5 for 1, 5 and 6.
            ' For example, i = 5 with A001 "3" gives n = 3 < 5, so 5 is offered.
            If (i = 0 Or i = 3 Or i = 4) Then
                If n < 2 Then
                    If showMessageResult("I004: " & Me.CbBxParaIOI004.Text, "Error: " & Me.LblA001.Text & " = " & Me.txtBxA001.Text, Me.LblA001.Text & " will be modified to " & 2 & ".") Then Me.txtBxA001.Text = "2"
                End If

            ElseIf (i = 1 Or i = 5 Or i = 6) Then
                If (n < 5) Then
                    If showMessageResult("I004: " & Me.CbBxParaIOI004.Text, "Error: " & Me.LblA001.Text & " = " & Me.txtBxA001.Text, Me.LblA001.Text & " will be modified to " & 5 & ".") Then Me.txtBxA001.Text = "5"
                End If

            End If
            ' A001 is disabled for I004 indexes 2, 7 and 8. Bitwise And on Booleans evaluates all
            ' three terms, which is harmless here.
            Me.txtBxA001.Enabled = Not (i = 2) And Not (i = 7) And Not (i = 8)

            If Me.txtBxA001.Enabled = False Then
                ' A disabled A001 must hold exactly the text "5". The comparison is on strings, so
                ' "05" or "5.0" is also flagged even though it is numerically equal.
                If (Me.txtBxA001.Text <> "5") Then
                    If showMessageResult("I004: " & Me.CbBxParaIOI004.Text, "Error: " & Me.LblA001.Text & " = " & Me.txtBxA001.Text, Me.LblA001.Text & " will be modified to " & 5 & ".") Then Me.txtBxA001.Text = "5"
                End If

            End If

        End If

        'A002
        If IsNumeric(Me.txtBxA002.Text) Then
            ' Text that IsNumeric rejects skips the whole A002 block, including the enable/disable
            ' step, so the box keeps its previous Enabled state.
            n = CInt(Me.txtBxA002.Text)
            ' A002 must be at least 2 for indexes 0, 5 and 7, and at least 5 for 1, 3 and 8. Its
            ' disabled set (2, 4, 6) differs from A001's, so only index 2 disables both boxes.
            If (i = 0 Or i = 5 Or i = 7) Then
                If n < 2 Then
                    If showMessageResult("I004: " & Me.CbBxParaIOI004.Text, "Error: " & Me.LblA002.Text & " = " & Me.txtBxA002.Text, Me.LblA002.Text & " will be modified to " & 2 & ".") Then Me.txtBxA002.Text = "2"
                End If
            ElseIf (i = 1 Or i = 3 Or i = 8) Then
                If n < 5 Then
                    If showMessageResult("I004: " & Me.CbBxParaIOI004.Text, "Error: " & Me.LblA002.Text & " = " & Me.txtBxA002.Text, Me.LblA002.Text & " will be modified to " & 5 & ".") Then Me.txtBxA002.Text = "5"
                End If
            End If

            Me.txtBxA002.Enabled = Not (i = 2) And Not (i = 4) And Not (i = 6)

            If Me.txtBxA002.Enabled = False Then
                If (Me.txtBxA002.Text <> "5") Then
                    If showMessageResult("I004: " & Me.CbBxParaIOI004.Text, "Error: " & Me.LblA002.Text & " = " & Me.txtBxA002.Text, Me.LblA002.Text & " will be modified to " & 5 & ".") Then Me.txtBxA002.Text = "5"
                End If

            End If
        End If

        ' updateA006 is called first, so the hardware check below sees the A006 selection as it
        ' stands after that call.
        Me.updateA006()
        If Me.CbBxParaIOI004.SelectedIndex <> -1 And Me.CbbxA006.SelectedIndex <> -1 Then
            ' The hardware text is tested for "460", then "465", then "480". The first match wins,
            ' and any other text allows only A006 index 0. For "460", indexes 0, 3 and 6 are
            ' allowed whatever I004 is.
            If Me.TxtBxHWPara1.Text.Contains("460") Then
                If Me.CbbxA006.SelectedIndex <> 0 And Me.CbbxA006.SelectedIndex <> 3 And Me.CbbxA006.SelectedIndex <> 6 Then
                    If showMessageResult("BCU" & Me.TxtBxHWPara1.Text.ToString, "Error: " & Me.LblA006.Text & " = " & Me.CbbxA006.Text, Me.LblA006.Text & " will be modified to " & 0 & ".") Then Me.SetIndex(Me.CbbxA006, 0)
                End If
            ElseIf Me.TxtBxHWPara1.Text.Contains("465") Then
                ' For "465" with I004 at 1, 3, 5, 6 or 8, index 3 is no longer allowed. For
                ' example, A006 = 3 with I004 = 3 gets a reset to 0 offered. I004 indexes above 8
                ' match no case and go unchecked.
                Select Case Me.CbBxParaIOI004.SelectedIndex
                    Case 0, 2, 4, 7
                        If Me.CbbxA006.SelectedIndex <> 0 And Me.CbbxA006.SelectedIndex <> 3 And Me.CbbxA006.SelectedIndex <> 6 Then
                            If showMessageResult("I004: " & Me.CbBxParaIOI004.Text, "Error: " & Me.LblA006.Text & " = " & Me.CbbxA006.Text, Me.LblA006.Text & " will be modified to " & 0 & ".") Then Me.SetIndex(Me.CbbxA006, 0)
                        End If
                    Case 1, 3, 5, 6, 8
                        If Me.CbbxA006.SelectedIndex <> 0 And Me.CbbxA006.SelectedIndex <> 6 Then
                            If showMessageResult("I004: " & Me.CbBxParaIOI004.Text, "Error: " & Me.LblA006.Text & " = " & Me.CbbxA006.Text, Me.LblA006.Text & " will be modified to " & 0 & ".") Then Me.SetIndex(Me.CbbxA006, 0)

                        End If

                End Select
            ElseIf Me.TxtBxHWPara1.Text.Contains("480") Then
                ' For "480", the allowed A006 sets are {0,3,6} for I004 0/2/4/7, {0,2} for 1/3/8
                ' and {0,2,6} for 5/6. Every rejected value is offered a reset to 0.
                Select Case Me.CbBxParaIOI004.SelectedIndex
                    Case 0, 2, 4, 7
                        If Me.CbbxA006.SelectedIndex <> 0 And Me.CbbxA006.SelectedIndex <> 3 And Me.CbbxA006.SelectedIndex <> 6 Then
                            If showMessageResult("I004: " & Me.CbBxParaIOI004.Text, "Error: " & Me.LblA006.Text & " = " & Me.CbbxA006.Text, Me.LblA006.Text & " will be modified to " & 0 & ".") Then Me.SetIndex(Me.CbbxA006, 0)
                        End If
                    Case 1, 3, 8
                        If Me.CbbxA006.SelectedIndex <> 0 And Me.CbbxA006.SelectedIndex <> 2 Then
                            If showMessageResult("I004: " & Me.CbBxParaIOI004.Text, "Error: " & Me.LblA006.Text & " = " & Me.CbbxA006.Text, Me.LblA006.Text & " will be modified to " & 0 & ".") Then Me.SetIndex(Me.CbbxA006, 0)
                        End If

                    Case 5, 6
                        If Me.CbbxA006.SelectedIndex <> 0 And Me.CbbxA006.SelectedIndex <> 2 And Me.CbbxA006.SelectedIndex <> 6 Then
                            If showMessageResult("I004: " & Me.CbBxParaIOI004.Text, "Error: " & Me.LblA006.Text & " = " & Me.CbbxA006.Text, Me.LblA006.Text & " will be modified to " & 0 & ".") Then Me.SetIndex(Me.CbbxA006, 0)
                        End If
                End Select
            Else
                If Me.CbbxA006.SelectedIndex <> 0 Then
                    If showMessageResult("BCU" & Me.TxtBxHWPara1.Text.ToString, "Error: " & Me.LblA006.Text & " = " & Me.CbbxA006.Text, Me.LblA006.Text & " will be modified to " & 0 & ".") Then Me.SetIndex(Me.CbbxA006, 0)
                End If

            End If

        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the filtered I040 list from texts of the full list. It reads Items(0), Items(2) and
    ''' Items(3), so the full combo needs at least four entries or the indexer throws.
    ''' </summary>
    Private Sub updateI040()
        Me.translateWSText(Me.CbBxParaIOI040, 5)

        ' Clearing the items also drops the _dyn selection, so it has to be restored at the end.
        CbBxParaIOI040_dyn.Items.Clear()          'Add dyn. P-Values
        CbBxParaIOI040_dyn.Items.Add(Me.CbBxParaIOI040.Items(0).ToString)
        ' O3 = 1 gives items 0 and 3. O3 = 2 and every other value, including -1, give items 0 and
        ' 3, with item 2 inserted between them only when the firmware string contains "21001040".
        Select Case Me.CbBxO3.SelectedIndex
            Case Is = 1
                CbBxParaIOI040_dyn.Items.Add(Me.CbBxParaIOI040.Items(3).ToString)
            Case Is = 2
                If myDevice.Identification.FWString.Contains("21001040") Then CbBxParaIOI040_dyn.Items.Add(Me.CbBxParaIOI040.Items(2).ToString)
                CbBxParaIOI040_dyn.Items.Add(Me.CbBxParaIOI040.Items(3).ToString)
            Case Else
                CbBxParaIOI040_dyn.Items.Clear()
                CbBxParaIOI040_dyn.Items.Add(Me.CbBxParaIOI040.Items(0).ToString)
                If myDevice.Identification.FWString.Contains("21001040") Then CbBxParaIOI040_dyn.Items.Add(Me.CbBxParaIOI040.Items(2).ToString)
                CbBxParaIOI040_dyn.Items.Add(Me.CbBxParaIOI040.Items(3).ToString)
        End Select
        ' Calling the full combo's handler directly reselects the matching _dyn entry and reruns
        ' I040_changed. If the current full-list text is not in the rebuilt list, _dyn stays
        ' unselected.
        Me.CbBxParaIOI040_SelectedIndexChanged_1(Me, System.EventArgs.Empty)

    End Sub
    ''' <summary>
    ''' Maps a pick in the filtered list back to the same text in the full list. The equality exit
    ''' stops the two handlers from bouncing, because setting the full combo re-selects this combo
    ''' and lands here again with identical texts.
    ''' </summary>
    Private Sub CbBxParaIOI040_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CbBxParaIOI040_dyn.SelectedIndexChanged
        If IsNothing(CbBxParaIOI040_dyn.SelectedItem) Then Exit Sub
        If Not IsNothing(CbBxParaIOI040.SelectedItem) AndAlso (CbBxParaIOI040.SelectedItem.ToString = CbBxParaIOI040_dyn.SelectedItem.ToString) Then Exit Sub
        Dim sItem As String = CbBxParaIOI040_dyn.SelectedItem.ToString
        For i As Integer = 0 To Me.CbBxParaIOI040.Items.Count - 1
            If CbBxParaIOI040.Items(i).ToString = sItem Then
                CbBxParaIOI040.SelectedIndex = i
                Exit For
            End If
        Next

    End Sub

    ''' <summary>
    ''' Runs whenever the full I040 combo changes, whether set by the user, by the _dyn handler or
    ''' by updateI040. Clearing it also clears the filtered combo.
    ''' </summary>
    Private Sub CbBxParaIOI040_SelectedIndexChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CbBxParaIOI040.SelectedIndexChanged
        If Me.CbBxParaIOI040.SelectedIndex = -1 Then
            Me.CbBxParaIOI040_dyn.SelectedIndex = -1
        Else
            Me.translateWSText(Me.CbBxParaIOI040, 5)
            Dim sItem As String = Me.CbBxParaIOI040.SelectedItem.ToString
            For i As Integer = 0 To Me.CbBxParaIOI040_dyn.Items.Count - 1
                If CbBxParaIOI040_dyn.Items(i).ToString = sItem Then
                    Me.CbBxParaIOI040_dyn.SelectedIndex = i
                    Exit For
                End If
            Next
            ' I040_changed runs even when no _dyn entry matched, so the dependent checks follow
            ' the full combo's value.
            Me.I040_changed()
        End If

    End Sub

    ''' <summary>
    ''' Decides whether A076 is shown for the current I040 and firmware, then refreshes A006 and
    ''' A052. Both guards exit before those refreshes when A076 has no selection.
    ''' </summary>
    Private Sub I040_changed()

        If IsNothing(Me.cbbxA076.SelectedItem) Then Exit Sub
        If Me.cbbxA076.SelectedIndex = -1 Then Exit Sub

        ' A076 can only appear when the firmware string contains "21001040"; otherwise it is
        ' hidden unconditionally.
        If myDevice.Identification.FWString.Contains("21001040") Then
            ' A076 is shown for I040 index 2 unless the hardware text contains "480".
            If (Not Me.TxtBxHWPara1.Text.Contains("480")) AndAlso (Me.CbBxParaIOI040.SelectedIndex = 2) Then
                Me.CbBxA076_dyn.Visible = True
                Me.lblA076.Visible = True
                Me.lblA076b.Visible = True
            Else
                ' In the remaining cases, A076 index 0 is hidden and index 4 gets a reset to 0
                ' offered. Indexes 1–3 leave the current visibility unchanged.
                If Me.cbbxA076.SelectedIndex = 0 Then
                    Me.CbBxA076_dyn.Visible = False
                    Me.lblA076.Visible = False
                    Me.lblA076b.Visible = False
                ElseIf Me.cbbxA076.SelectedIndex = 4 Then
                    If showMessageResult("I040: " & Me.CbBxParaIOI040.Text, "Error: " & Me.lblA076.Text & " = " & Me.cbbxA076.Text, Me.lblA076.Text & " will be modified to " & 0 & ".") Then
                        Me.SetIndex(Me.cbbxA076, 0)
                        Me.CbBxA076_dyn.Visible = False
                        Me.lblA076.Visible = False
                        Me.lblA076b.Visible = False
                    Else
                        Me.CbBxA076_dyn.Visible = True
                        Me.lblA076.Visible = True
                        Me.lblA076b.Visible = True
                    End If

                End If

            End If
        Else
            Me.CbBxA076_dyn.Visible = False
            Me.lblA076.Visible = False
            Me.lblA076b.Visible = False
        End If
        Me.updateA006()
        Me.updateA052()
    End Sub

    ''' <summary>
    ''' Rebuilds the filtered I020 list. It reads Items(0), Items(2) and Items(5), so the full combo
    ''' needs at least six entries.
    ''' </summary>
    Private Sub updateI020()
        CbBxParaIOI020_dyn.Items.Clear()

        CbBxParaIOI020_dyn.Items.Add(Me.CbBxParaIOI020.Items(0).ToString)
        ' O2 = 1 gives items 0 and 2, and O2 = 3 gives items 0 and 5. Every other O2 value,
        ' including -1, gives 0, 2 and 5.
        Select Case Me.CbBxO2.SelectedIndex
            Case Is = 1
                CbBxParaIOI020_dyn.Items.Add(Me.CbBxParaIOI020.Items(2).ToString)
            Case Is = 3
                CbBxParaIOI020_dyn.Items.Add(Me.CbBxParaIOI020.Items(5).ToString)
            Case Else
                CbBxParaIOI020_dyn.Items.Clear()
                CbBxParaIOI020_dyn.Items.Add(Me.CbBxParaIOI020.Items(0).ToString)
                CbBxParaIOI020_dyn.Items.Add(Me.CbBxParaIOI020.Items(2).ToString)
                CbBxParaIOI020_dyn.Items.Add(Me.CbBxParaIOI020.Items(5).ToString)
        End Select
        ' Resynchronises _dyn with the full combo and reruns I020_changed, mirroring updateI040.
        Me.CbBxParaIOI020_SelectedIndexChanged_1(Me, System.EventArgs.Empty)

    End Sub

    ''' <summary>
    ''' Text-based mapping from the filtered I020 list to the full list, with the same equality exit
    ''' that prevents the two handlers from bouncing.
    ''' </summary>
    Private Sub CbBxParaIOI020_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CbBxParaIOI020_dyn.SelectedIndexChanged
        If IsNothing(CbBxParaIOI020_dyn.SelectedItem) Then Exit Sub

        If Not IsNothing(CbBxParaIOI020.SelectedItem) AndAlso (CbBxParaIOI020.SelectedItem.ToString = CbBxParaIOI020_dyn.SelectedItem.ToString) Then Exit Sub
        Dim sItem As String = CbBxParaIOI020_dyn.SelectedItem.ToString
        For i As Integer = 0 To Me.CbBxParaIOI020.Items.Count - 1
            If CbBxParaIOI020.Items(i).ToString = sItem Then
                CbBxParaIOI020.SelectedIndex = i
                Exit For
            End If
        Next

    End Sub

    ''' <summary>
    ''' Mirrors the full I020 selection into the filtered list and then runs the dependent checks.
    ''' </summary>
    Private Sub CbBxParaIOI020_SelectedIndexChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CbBxParaIOI020.SelectedIndexChanged
        If Me.CbBxParaIOI020.SelectedIndex = -1 Then
            Me.CbBxParaIOI020_dyn.SelectedIndex = -1
        Else
            Dim sItem As String = Me.CbBxParaIOI020.SelectedItem.ToString
            For i As Integer = 0 To Me.CbBxParaIOI020_dyn.Items.Count - 1
                If CbBxParaIOI020_dyn.Items(i).ToString = sItem Then
                    Me.CbBxParaIOI020_dyn.SelectedIndex = i
                    Exit For
                End If
            Next
            Me.I020_changed()
        End If

    End Sub

    ''' <summary>
    ''' Applies the I020 dependency rules to A048, A041, A042, A049, A050, A028, A034 and A036, then
    ''' refreshes the I06x and A048 controls.
    ''' </summary>
    Private Sub I020_changed()

        ' Only index 0 switches the dialog interface to standard; other indexes leave it as it is.
        If (Me.CbBxParaIOI020.SelectedIndex = 0) Then Me.changeParaDialogInterface(e_ParameterChangeDialog.standard)

        ' With I020 at 0, A048 must be 0 and its filtered combo is locked. Any other I020 value,
        ' including -1, enables that combo.
        If Me.CbBxA048.SelectedIndex <> -1 Then
            If Me.CbBxParaIOI020.SelectedIndex = 0 Then
                If Me.CbBxA048.SelectedIndex <> 0 Then
                    If showMessageResult("I020: " & Me.CbBxParaIOI020.Text, "Error: " & Me.LblA048.Text & " = " & Me.CbBxA048.Text, Me.LblA048.Text & " will be modified to " & 0 & ".") Then Me.SetIndex(Me.CbBxA048, 0)
                End If
                Me.CbBxA048_dyn.Enabled = False
            Else
                Me.CbBxA048_dyn.Enabled = True
            End If
        End If

        If Me.CbbxA041.SelectedIndex <> -1 Then
            ' I020 = 1 forces A041 to 0 and locks it, and 2 or 3 leave it editable. Everything
            ' else, including 0, forces A041 to 1 and locks it.
            Select Case Me.CbBxParaIOI020.SelectedIndex
                Case 1
                    If Me.CbbxA041.SelectedIndex <> 0 Then
                        If showMessageResult("I020: " & Me.CbBxParaIOI020.Text, "Error: " & Me.LblA041.Text & " = " & Me.CbbxA041.Text, Me.LblA041.Text & " will be modified to " & 0 & ".") Then Me.SetIndex(Me.CbbxA041, 0)
                    End If
                    Me.CbbxA041.Enabled = False

                Case 2, 3
                    Me.CbbxA041.Enabled = True

                Case Else
                    If Me.CbbxA041.SelectedIndex <> 1 Then
                        If showMessageResult("I020: " & Me.CbBxParaIOI020.Text, "Error: " & Me.LblA041.Text & " = " & Me.CbbxA041.Text, Me.LblA041.Text & " will be modified to " & 1 & ".") Then Me.SetIndex(Me.CbbxA041, 1)
                    End If
                    Me.CbbxA041.Enabled = False

            End Select

        End If

        If IsNumeric(Me.TxtBxA042.Text) Then
            ' With I020 at 0, A042 must equal 1 and is locked. Otherwise it must lie in 1–250.
            If Me.CbBxParaIOI020.SelectedIndex = 0 Then
                If (CDbl(Me.TxtBxA042.Text) <> 1) Then
                    If showMessageResult("I020: " & Me.CbBxParaIOI020.Text, "Error: " & Me.LblA042.Text & " = " & Me.TxtBxA042.Text, Me.LblA042.Text & " will be modified to " & 1 & ".") Then Me.TxtBxA042.Text = 1
                End If
                Me.TxtBxA042.Enabled = False
            Else
                ' For an out-of-range A042, only I020 = 5 offers 1; every other index offers 250,
                ' even for values below 1. For example, A042 = 0 with I020 = 2 gets 250 offered.
                If (CDbl(Me.TxtBxA042.Text) < 1) Or (CDbl(Me.TxtBxA042.Text) > 250) Then
                    If Me.CbBxParaIOI020.SelectedIndex = 5 Then
                        If showMessageResult("I020: " & Me.CbBxParaIOI020.Text, "Error: " & Me.LblA042.Text & " = " & Me.TxtBxA042.Text, Me.LblA042.Text & " will be modified to " & 1 & ".") Then Me.TxtBxA042.Text = 1
                    Else
                        If showMessageResult("I020: " & Me.CbBxParaIOI020.Text, "Error: " & Me.LblA042.Text & " = " & Me.TxtBxA042.Text, Me.LblA042.Text & " will be modified to " & 250 & ".") Then Me.TxtBxA042.Text = 250
                    End If

                End If
                Me.TxtBxA042.Enabled = True
            End If

        End If

        'A048
        If (Me.CbBxA048.SelectedIndex <> -1) And (Me.CbbxA049.SelectedIndex <> -1) Then
            ' A049 is offered only when I020 is not 0 and A048 is 0. This block needs both A048
            ' and A049 to have a selection.
            If (Me.CbBxParaIOI020.SelectedIndex <> 0) And (Me.CbBxA048.SelectedIndex = 0) Then
                Me.LblA049.Visible = True
                Me.lblA049b.Visible = True
                Me.CbbxA049.Visible = True
            Else
                ' Otherwise A049 is offered a reset to 0, and its controls are hidden when the
                ' condition still fails after that prompt.
                If Me.CbbxA049.SelectedIndex <> 0 Then
                    If showMessageResult("I020: " & Me.CbBxParaIOI020.Text & "   A048: " & Me.CbBxA048.Text, "Error: " & Me.LblA049.Text & " = " & Me.CbbxA049.Text, Me.LblA049.Text & " will be modified to " & 0 & ".") Then Me.SetIndex(Me.CbbxA049, 0)
                End If

                If (Me.CbBxParaIOI020.SelectedIndex <> 0) And (Me.CbBxA048.SelectedIndex = 0) Then
                    Me.LblA049.Visible = True
                    Me.lblA049b.Visible = True
                    Me.CbbxA049.Visible = True
                Else
                    Me.LblA049.Visible = False
                    Me.lblA049b.Visible = False
                    Me.CbbxA049.Visible = False
                End If
            End If
        End If

        'A050
        If Me.CbbxA050.SelectedIndex <> -1 Then
            ' With I020 at 0, A050 must be 0 and is locked.
            If Me.CbBxParaIOI020.SelectedIndex = 0 Then
                If Me.CbbxA050.SelectedIndex <> 0 Then
                    If showMessageResult("I020: " & Me.CbBxParaIOI020.Text, "Error: " & Me.LblA050.Text & " = " & Me.CbbxA050.Text, Me.LblA050.Text & " will be modified to " & 0 & ".") Then Me.SetIndex(Me.CbbxA050, 0)
                End If
                Me.CbbxA050.Enabled = False
            Else
                Me.CbbxA050.Enabled = True
            End If
        End If

        If Me.CbBxParaIOI020.SelectedIndex <> -1 Then

            'A028
            If cbbxA074.SelectedIndex <> -1 Then
                ' A028 is editable only when I020 is not 0, A074 is index 1 or 4, and the hardware
                ' text contains "465". Otherwise it is locked and set to 0 directly, without a
                ' prompt.
                If (Me.CbBxParaIOI020.SelectedIndex <> 0) And (Me.cbbxA074.SelectedIndex = 1 Or Me.cbbxA074.SelectedIndex = 4) And Me.TxtBxHWPara1.Text.Contains("465") Then
                    Me.TxtBxA028.Enabled = True

                Else
                    Me.TxtBxA028.Enabled = False
                    Me.TxtBxA028.Text = 0

                End If
            End If

            'A034,36
            If (Me.CbBxParaIOI020.SelectedIndex <> 0) And Me.TxtBxHWPara1.Text.Contains("465") Then
                ' A034 and A036 are editable only when I020 is not 0 and the hardware text
                ' contains "465". Otherwise they are locked, and any non-zero numeric value is
                ' offered a reset to 0.
                Me.TxtBxA034.Enabled = True
                Me.TxtBxA036.Enabled = True
            Else
                Me.TxtBxA034.Enabled = False
                Me.TxtBxA036.Enabled = False
                ' And evaluates both sides, but Val returns 0 for non-numeric text instead of
                ' throwing, so that is harmless here.
                If IsNumeric(Me.TxtBxA034.Text) And Val(Me.TxtBxA034.Text) <> 0 Then
                    If showMessageResult("I020: " & Me.CbBxParaIOI020.Text, "Error: A034 = " & Me.TxtBxA034.Text & "!", "A034 will be modified to " & 0 & ".") Then Me.TxtBxA034.Text = 0
                End If

                If IsNumeric(Me.TxtBxA036.Text) And Val(Me.TxtBxA036.Text) <> 0 Then
                    If showMessageResult("I020: " & Me.CbBxParaIOI020.Text, "Error: A036 = " & Me.TxtBxA036.Text & "!", "A036 will be modified to " & 0 & ".") Then Me.TxtBxA036.Text = 0
                End If

            End If

        End If

        ' These refreshes always run last, after every correction above has been applied or
        ' declined.
        Me.updateI06x()

        Me.updateA048()
    End Sub

#End Region

#End Region

#End Region

#Region "Object population functions"
#End Region

#Region "Get/Set values"

#Region "Set values"
#End Region


#End Region
End Class
