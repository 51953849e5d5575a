' Checks dependent parameter selections on this device form and keeps each filtered "_dyn" combo
' box in step with its full counterpart. The full combos (cbbxA009, cbbxA074, cbbxA078) hold every
' option. Each _dyn partner is rebuilt by an update routine with only the options allowed by the
' device name, the variant in CbBxHWPara8 or other parameters. The pair is synced by matching item
' text in both directions, and for A074 and A078 a change of the full combo then runs its
' *_changed check. A check may show a message or ask through showMessageResult and then overwrite
' other fields, whose own handlers fire in turn, so the order of assignments matters.
Imports System.Data.OleDb
Imports System.IO.Ports
Imports PrideToInterfaces

Partial Public Class frmDeviceBCU460
    Inherits System.Windows.Forms.Form
    Implements iSetLanguage
    ''' <summary>
    ''' Validates fields that depend on A006, then sets which A074 and A066 controls are visible.
    ''' Each correction is applied only when showMessageResult returns True.
    ''' </summary>
    Private Sub A006_Changed()
        ' With A006 at index 0, A074 must be 0 unless A078 is HMIProcAirR2in or 22. For example,
        ' A006=0, A074=2 and A078=1 prompt a reset of A074 to 0.
        If CbbxA006.SelectedIndex = 0 And cbbxA074.SelectedIndex > 0 And cbbxA078.SelectedIndex <> HMIProcAirR2in And cbbxA078.SelectedIndex <> 22 Then
            '-Fehlermeldung ausgeben
            If showMessageResult("A006: " & CbbxA006.Text, "Error: " & lblA074.Text & " = " & cbbxA074.Text, lblA074.Text & " will be modified to " & 0 & ".", Nothing) Then
                SetIndex(cbbxA074, 0)
            End If
        End If

        If cbbxA074.SelectedIndex <> -1 Then
            ' VB's And binds tighter than Or, so this reads (A006=0 And A074=0) Or variant=4;
            ' variant 4 hides the A074 controls whatever A006 holds.
            If CbbxA006.SelectedIndex = 0 And cbbxA074.SelectedIndex = 0 Or CbBxHWPara8.SelectedIndex = 4 Then
                cbbxA074_dyn.Visible = False
                lblA074.Visible = False
                lblA074b.Visible = False
            Else
                cbbxA074_dyn.Visible = True
                lblA074.Visible = True
                lblA074b.Visible = True
            End If
        End If

        ' The A066 controls are hidden first and shown again only in the one allowed case below;
        ' an empty text skips this whole block, leaving visibility as it was.
        If txtBxA066.Text <> "" Then
            txtBxA066.Visible = False
            lblA066.Visible = False
            lblA066b.Visible = False
            ' A066 is shown only outside variant 4 and when A006 is 2, 3 or 6.
            If CbBxHWPara8.SelectedIndex <> 4 And (CbbxA006.SelectedIndex = 2 Or CbbxA006.SelectedIndex = 3 Or CbbxA006.SelectedIndex = 6) Then
                ' AndAlso keeps CDbl from running on non-numeric text. For example, A006=3 with
                ' "120" shows the field, while "300" falls through to the reset prompt.
                If IsNumeric(txtBxA066.Text) AndAlso CDbl(txtBxA066.Text) <= 250 Then
                    txtBxA066.Visible = True
                    lblA066.Visible = True
                    lblA066b.Visible = True
                Else
                    ' Non-numeric text ends up hidden without any prompt; a numeric value above
                    ' 250 asks to reset it to "0".
                    If IsNumeric(txtBxA066.Text) Then
                        If CDbl(txtBxA066.Text) <> 0 Then
                            If showMessageResult("Costumized version: " & CbBxHWPara8.Text.ToString() & ", " & "A006: " & CbbxA006.Text, "Error: " & lblA066.Text & " = " & txtBxA066.Text, lblA066.Text & " will be modified to " & 0 & ".", Nothing) Then
                                txtBxA066.Text = "0"
                            Else
                            End If
                        End If
                    End If
                End If
            Else
                ' Outside the allowed combination, any nonzero numeric value asks to be reset to
                ' "0", and a value of 0 is kept silently.
                If IsNumeric(txtBxA066.Text) Then
                    If CDbl(txtBxA066.Text) <> 0 Then
                        If showMessageResult("Costumized version: " & CbBxHWPara8.Text.ToString() & ", " & "A006: " & CbbxA006.Text, "Error: " & lblA066.Text & " = " & txtBxA066.Text, lblA066.Text & " will be modified to " & 0 & ".", Nothing) Then
                            txtBxA066.Text = "0"
                        Else
                        End If
                    End If
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Rebuilds the filtered A009 list from cbbxA009 according to A078. For example, A078=2 offers
    ''' items 0 to 6, while A078=0 offers items 0, 1 and 4.
    ''' </summary>
    Private Sub updateA009()
        translateWSText(cbbxA009, 6)
        ' Clearing the items also drops the _dyn selection to -1 until the sync call at the end
        ' restores it.
        cbbxA009_dyn.Items.Clear()
        cbbxA009_dyn.Items.Add(cbbxA009.Items(0).ToString)
        cbbxA009_dyn.Items.Add(cbbxA009.Items(1).ToString)
        Select Case cbbxA078.SelectedIndex
            Case 2, 3, 5
                cbbxA009_dyn.Items.Add(cbbxA009.Items(2).ToString)
                cbbxA009_dyn.Items.Add(cbbxA009.Items(3).ToString)
                cbbxA009_dyn.Items.Add(cbbxA009.Items(4).ToString)
                cbbxA009_dyn.Items.Add(cbbxA009.Items(5).ToString)
                cbbxA009_dyn.Items.Add(cbbxA009.Items(6).ToString)

            Case 0, 1, 4, 11, 12, 13, 14, 21, 22
                cbbxA009_dyn.Items.Add(cbbxA009.Items(4).ToString)


            ' Indices with no case leave only items 0 and 1; a message names the index unless
            ' nothing is selected (-1).
            Case Else
                If cbbxA078.SelectedIndex <> -1 Then
                    MessageBox.Show("updateA009:cbbxP78.SelectedIndex:" & cbbxA078.SelectedIndex.ToString & " gibt nicht")
                End If
        End Select
        ' Re-runs the full-to-filtered sync so the rebuilt list shows the current A009 value if it
        ' is still offered.
        cbbxP09_SelectedIndexChanged(Me, System.EventArgs.Empty)
    End Sub

    ''' <summary>
    ''' Copies the cbbxA009 selection to the filtered list by item text. If the text is not offered
    ''' there, the _dyn selection is left unchanged.
    ''' </summary>
    Private Sub cbbxP09_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbbxA009.SelectedIndexChanged
        If cbbxA009.SelectedIndex = -1 Then
            cbbxA009_dyn.SelectedIndex = -1
            Exit Sub
        End If
        '-Suche den Index von cbbxA009 in cbba
        Dim a As String = cbbxA009.SelectedItem.ToString()
        Dim c As Integer
        For c = 0 To cbbxA009_dyn.Items.Count - 1
            If cbbxA009_dyn.Items(c).ToString() = a Then
                cbbxA009_dyn.SelectedIndex = c
                Return
            End If
        Next c
    End Sub
    ''' <summary>
    ''' Copies a pick in the filtered list back to cbbxA009. The equality check stops the two
    ''' handlers from ping-ponging once both show the same text.
    ''' </summary>
    Private Sub cbbxP09_dyn_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbbxA009_dyn.SelectedIndexChanged
        If cbbxA009.SelectedIndex = -1 Or cbbxA009_dyn.SelectedIndex = -1 Then
            Exit Sub
        End If
        If cbbxA009.SelectedItem.ToString() = cbbxA009_dyn.SelectedItem.ToString() Then
            Exit Sub
        End If
        '-Suche den Index von cbbxA009 in cbba
        Dim a As String = cbbxA009_dyn.SelectedItem.ToString()
        Dim c As Integer
        For c = 0 To cbbxA009.Items.Count - 1
            If cbbxA009.Items(c).ToString() = a Then
                cbbxA009.SelectedIndex = c
                Return
            End If
        Next c
    End Sub

    ''' <summary>
    ''' Checks A041 against I020 and, on confirmation, forces A041 to 1. Nothing is checked until
    ''' both combos have a selection.
    ''' </summary>
    Private Sub P41_changed()
        If CbbxA041.SelectedIndex < 0 Or CbBxParaIOI020.SelectedIndex < 0 Then
            Exit Sub
        End If
        ' The empty branch accepts I020=1 with A041=0. I020 of 1 or 2 also accepts any A041 below
        ' 4, and A041=1 is always accepted.
        If CbBxParaIOI020.SelectedIndex = 1 And CbbxA041.SelectedIndex = 0 Then
        ElseIf (CbBxParaIOI020.SelectedIndex = 1 Or CbBxParaIOI020.SelectedIndex = 2) And (CbbxA041.SelectedIndex < 4) Then
            Exit Sub
        ElseIf CbbxA041.SelectedIndex = 1 Then
            Exit Sub
        ElseIf CbbxA041.SelectedIndex <> 1 Then
            ' Reached for every other combination, e.g. I020=0 with A041=2, or I020=2 with A041=5.
            If showMessageResult("I020: " & CbBxParaIOI020.Text, "Error: " & LblA041.Text & " = " & CbbxA041.Text, LblA041.Text & " will be modified to " & 1 & ".", Nothing) Then
                CbbxA041.SelectedIndex = 1
            End If
        End If
    End Sub

    Private Sub CbbxP41_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CbbxA041.SelectedIndexChanged
        ' Every A041 selection change re-runs the I020/A041 check.
        P41_changed()
    End Sub

    Private Sub TxtBxP42_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtBxA042.TextChanged
        If TxtBxA042.Text.ToString = "" Then
            Exit Sub
        End If
    End Sub
    ''' <summary>
    ''' Forces A043 to 0 whenever A039 is not "0" or I020 is at index 0. Unlike the other checks, it
    ''' only informs the user and does not ask first.
    ''' </summary>
    Private Sub P43_changed()
        Dim tempStr As String
        If txtBxA039.Text <> "0" Then
            If CbBxA043_dyn.SelectedIndex > 0 Then
                tempStr = "P39 = " & txtBxA039.Text & vbNewLine
                tempStr &= "Error: P43 = " & CbBxA043_dyn.Text & "!" & vbNewLine
                tempStr &= "P43 will be modified to " & 0 & "."
                MessageBox.Show(tempStr)
                CbBxA043_dyn.SelectedIndex = 0
            End If
        End If
        If CbBxParaIOI020.SelectedIndex = 0 Then
            If CbBxA043_dyn.SelectedIndex > 0 Then
                tempStr = "P40 = " & CbBxParaIOI020.Text & vbNewLine
                tempStr &= "Error: P43 = " & CbBxA043_dyn.Text & "!" & vbNewLine
                tempStr &= "P43 will be modified to " & 0 & "."
                MessageBox.Show(tempStr)
                CbBxA043_dyn.SelectedIndex = 0
            End If
        End If

    End Sub

    ''' <summary>
    ''' Enables or disables the fields tied to A051. At index 0, it also asks to set A052 to 2.
    ''' </summary>
    Private Sub A051_changed()
        If CbbxA051.SelectedIndex = 0 Or CbbxA051.SelectedIndex = 4 Then
            TxtBxA056.Enabled = False
            TxtBxA059.Enabled = False
            CbbxA052_dyn.Enabled = False
        Else
            TxtBxA056.Enabled = True
            TxtBxA059.Enabled = True
            CbbxA052_dyn.Enabled = True
        End If

        ' This block runs only when A052 has a selection. For example, A051=4 and A052=1 first
        ' disable A052_dyn and then re-enable it here, while A051=0 keeps it disabled.
        If CbbxA052.SelectedIndex <> -1 Then
            If CbbxA051.SelectedIndex <> 0 Then
                CbbxA052_dyn.Enabled = True
            Else
                If CbbxA052.SelectedIndex <> 2 Then
                    If showMessageResult("A051: " & CbbxA051.Text, "Error: " & lblA052.Text & " = " & CbbxA052.Text, lblA052.Text & " will be modified to " & "2" & ".", Nothing) Then
                        CbbxA052.SelectedIndex = 2
                    End If
                End If
                CbbxA052_dyn.Enabled = False
            End If
        End If
    End Sub
    ''' <summary>
    ''' A cleared A051 selection (-1) skips all checks.
    ''' </summary>
    Private Sub CbbxA051_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CbbxA051.SelectedIndexChanged
        If CbbxA051.SelectedIndex = -1 Then
            Exit Sub
        End If

        A051_changed()
    End Sub
    '-Parameter P69 abhängig von den Parametern 40 und 41 auf erlaubte Werte prüfen
    Private Sub P69_changed()
        Dim msg As String
        If CbBxA087_dyn.SelectedIndex < 0 Then
            Exit Sub 'Fehler beim Einstellen der Parameter 40/41 in die GUI
        End If
        'P40=2 oder 3, erlaubte P69: 13
        If (CbBxParaIOI020.SelectedIndex = 2 Or CbBxParaIOI020.SelectedIndex = 3) Then
            ' With I020 at 2 or 3, only the index returned by clc_index_ParaKlemmeXy(13) is
            ' accepted for A087_dyn. Any other selection is reported and overwritten without
            ' asking, and other I020 values are not checked.
            If CbBxA087_dyn.SelectedIndex = clc_index_ParaKlemmeXy(13) Then
            Else
                msg = "P40 = " & CbBxParaIOI020.Text & vbNewLine
                msg &= "P41 = " & CbbxA041.Text & "!" & vbNewLine
                msg &= "Error: P69 = " & CbBxA087_dyn.Text & "!" & vbNewLine
                msg &= "P69 will be modified to 13."
                MessageBox.Show(msg)
                CbBxA087_dyn.SelectedIndex = CInt(clc_index_ParaKlemmeXy(13))
            End If
        End If
    End Sub

    '-Parameter P75 auf erlaubte Werte prüfen
    Private Sub Check_P75()
        Dim Value_ok As Boolean
        Dim msg As String
        ' Starts valid, so any I020 not listed below (1 or -1) accepts every A075 value.
        Value_ok = True
        ' I020 of 0, 2, 4 or 5 allows only A075 index 0.
        If CbBxParaIOI020.SelectedIndex = 0 Or CbBxParaIOI020.SelectedIndex = 2 Or _
            CbBxParaIOI020.SelectedIndex = 4 Or CbBxParaIOI020.SelectedIndex = 5 Then
            If cbbxA075.SelectedIndex = 0 Then
                Value_ok = True
            Else
                Value_ok = False
            End If
        End If
        ' I020=3 allows A075 index 0 or 1. For example, index 2 is reported and reset to 0.
        If CbBxParaIOI020.SelectedIndex = 3 Then
            If cbbxA075.SelectedIndex < 2 Then
                Value_ok = True
            Else
                Value_ok = False
            End If
        End If
        If Value_ok = False Then
            msg = "P40 = " & CbBxParaIOI020.Text & vbNewLine
            msg &= "Error: P75 = " & cbbxA075.Text & "!" & vbNewLine
            msg &= "75 will be modified to 0."
            MessageBox.Show(msg)
            cbbxA075.SelectedIndex = 0
        End If
        ' A075 can be edited only for I020 of 1 or 3 and when A080 is above index 0. The label
        ' follows that state.
        cbbxA075.Enabled = (CbBxParaIOI020.SelectedIndex = 1 Or CbBxParaIOI020.SelectedIndex = 3) And cbbxA080.SelectedIndex > 0
        lblA075b.Enabled = cbbxA075.Enabled
        ' A080 at index 0 also forces A075 to 0, without a message.
        If cbbxA080.SelectedIndex = 0 Then
            cbbxA075.SelectedIndex = 0
        End If
    End Sub
    '-cbbxP78 updaten
    Private Sub updateA078()
        ' Rebuilds the filtered A078 list from the device name in TxtBxHWPara1. An index beyond
        ' cbbxA078's items throws, which is caught and shown.
        Try
            Dim i As Integer
            Dim deviceName As String
            deviceName = TxtBxHWPara1.Text.ToString()
            cbbxA078_dyn.Items.Clear()

            ' The match is on the exact text "460", "480" or "465", so other text leaves the list
            ' empty.
            Select Case deviceName
                Case "460"
                    cbbxA078_dyn.Items.Add(cbbxA078.Items(0).ToString)
                    cbbxA078_dyn.Items.Add(cbbxA078.Items(1).ToString)
                    cbbxA078_dyn.Items.Add(cbbxA078.Items(4).ToString)
                Case "480"
                    For i = 0 To 5
                        cbbxA078_dyn.Items.Add(cbbxA078.Items(i).ToString)
                    Next i
                Case "465"
                    cbbxA078_dyn.Items.Add(cbbxA078.Items(0).ToString)
                    cbbxA078_dyn.Items.Add(cbbxA078.Items(1).ToString)
                    cbbxA078_dyn.Items.Add(cbbxA078.Items(4).ToString)

                    ' For "465" in variant 0, item 13 is offered only while A074_dyn is at index
                    ' 1.
                    If CbBxHWPara8.SelectedIndex = 0 Then
                        If cbbxA074_dyn.SelectedIndex = 1 Then
                            cbbxA078_dyn.Items.Add(cbbxA078.Items(13).ToString)
                        End If
                    End If
                    ' This replaces the "465" list with just the HMIProcAirR2in and 22 entries.
                    If CbBxHWPara8.SelectedIndex = 4 Then ' Bei FLOX
                        cbbxA078_dyn.Items.Clear()
                        cbbxA078_dyn.Items.Add(cbbxA078.Items(HMIProcAirR2in).ToString)
                        cbbxA078_dyn.Items.Add(cbbxA078.Items(22).ToString)
                    End If

                ' An unknown device leaves the list cleared, and the sync below is skipped.
                Case Else
                    Exit Sub
            End Select
            ' Runs the full-combo handler, which reselects the current value in the new list and
            ' then runs A078_changed.
            cbbxP78_SelectedIndexChanged_1(Me, System.EventArgs.Empty)

        Catch ex As Exception
            MessageBox.Show("updateA078: " & ex.Message)
        End Try
    End Sub

    Private Sub A078_changed()
        ' A079, A096 with TxtBxP96, and A097 are editable only when A078 is 2, 3 or 5.
        CbBxA079.Enabled = cbbxA078.SelectedIndex = 2 Or cbbxA078.SelectedIndex = 3 Or cbbxA078.SelectedIndex = 5
        If CbBxA079.SelectedIndex <> -1 Then
            ' While disabled, A079 must be 1; the change is applied through SetIndex after
            ' confirmation.
            If CbBxA079.Enabled = False And CbBxA079.SelectedIndex <> 1 Then
                '-Fehlermeldung ausgeben
                If showMessageResult("A078: " & cbbxA078.Text, "Error: A079 = " & CbBxA079.Text & "!", "A079 will be modified to 1.", Nothing) Then
                    SetIndex(CbBxA079, 1)
                End If
            End If
        End If

        ' The A096 check is skipped while A096 has no selection.
        If cbbxA096.SelectedIndex <> -1 Then
            TxtBxP96.Enabled = cbbxA078.SelectedIndex = 2 Or cbbxA078.SelectedIndex = 3 Or cbbxA078.SelectedIndex = 5

            cbbxA096.Enabled = TxtBxP96.Enabled

            If cbbxA096.Enabled = False And cbbxA096.SelectedIndex <> 1 Then
                '-Fehlermeldung ausgeben
                If showMessageResult("A078: " & cbbxA078.Text, "Error: A096 = " & cbbxA096.Text & "!", "A096 will be modified to " & "3" & ".", Nothing) Then
                    SetIndex(cbbxA096, 1)
                End If
            End If
        End If

        ' When disabled, A097 must be 2. When A078=3, A097 must not be 0 and is proposed as 1.
        If txtBxA097.Text <> "" Then '-Air/Air2
            txtBxA097.Enabled = cbbxA078.SelectedIndex = 2 Or cbbxA078.SelectedIndex = 3 Or cbbxA078.SelectedIndex = 5
            If cbbxA078.SelectedIndex = 3 And CDbl(txtBxA097.Text) = 0 Then
                '-Fehlermeldung ausgeben
                If showMessageResult("A078: " & cbbxA078.Text, "Error: A097 = " & txtBxA097.Text & "!", "A097 will be modified to 1.", Nothing) Then
                    txtBxA097.Text = "1"
                End If
            End If
            If txtBxA097.Enabled = False And CDbl(txtBxA097.Text) <> 2 Then
                '-Fehlermeldung ausgeben
                If showMessageResult("A078: " & cbbxA078.Text, "Error: A097 = " & txtBxA097.Text & "!", "A097 will be modified to 2.", Nothing) Then
                    txtBxA097.Text = "2"
                End If
            End If
        End If
        'Anpassungen nach A078
        updateA009()
        ' updateA009 has just rebuilt the A009 list for the new A078. With A078=1, A095 must be
        ' above 0, otherwise it is proposed as 2; if Check_textBox fails, the remaining checks are
        ' skipped.
        If cbbxA078.SelectedIndex = 1 Then
            If Not Check_textBox(TxtBxA095) Then
                Exit Sub
            End If
            Dim value As Integer
            value = CInt(TxtBxA095.Text)
            If value > 0 Then
            Else
                Dim errorLine As String = "A078 = " & cbbxA078.Text
                If showMessageResult(errorLine, "Error: A095 = " & TxtBxA095.Text & "!", "A95 will be modified to 2.", Nothing) Then
                    TxtBxA095.Text = "2"
                End If
            End If
        End If
        ' With A078=3, the same rule holds for A097 with 1 as the proposed value. If Check_textBox
        ' fails, the later variant and FLOX checks do not run.
        If cbbxA078.SelectedIndex = 3 Then
            If Not Check_textBox(txtBxA097) Then
                Exit Sub
            End If
            Dim value As Integer
            value = CInt(txtBxA097.Text)
            If value > 0 Then
            Else
                Dim errorLine As String = "A078 = " & cbbxA078.Text
                If showMessageResult(errorLine, "Error: A097 = " & txtBxA097.Text & "!", "A097 will be modified to 1.", Nothing) Then
                    txtBxA097.Text = "1"
                End If
            End If
        End If
        ' Outside variant 4, an index above HMIProcAirR1in is not allowed and is proposed back to
        ' 0.
        If cbbxA078.SelectedIndex > HMIProcAirR1in And CbBxHWPara8.SelectedIndex <> 4 Then
            Dim Variante_Text As String = "Variant = " & CbBxHWPara8.Text
            If showMessageResult(Variante_Text, "Error: A078 = " & cbbxA078.Text & "!", "A078 will be modified to 0.", Nothing) Then
                SetIndex(cbbxA078, 0)
            End If
        End If
        '-FLOX
        If cbbxA078.SelectedIndex <> HMIProcAirR2in And cbbxA078.SelectedIndex <> 22 And CbBxHWPara8.SelectedIndex = 4 Then
            ' Variant 4 allows only HMIProcAirR2in or 22; any other value is proposed as
            ' HMIProcAirR2in.
            Dim Variante_Text As String = "Variant = " & CbBxHWPara8.Text
            If showMessageResult(Variante_Text, "Error: A078 = " & cbbxA078.Text & "!", "A078 will be modified to 21.", Nothing) Then
                'Zustimmung: Setze Indizes ohne Typ-spezifischen Callback
                SetIndex(cbbxA078, HMIProcAirR2in)
            End If
        End If
        ' Index 13 needs A074 at 1; while A074 has no selection, it is not checked.
        If cbbxA078.SelectedIndex = 13 And (cbbxA074.SelectedIndex <> 1) And (cbbxA074.SelectedIndex <> -1) Then
            Dim Variante_Text As String = "A074: " & cbbxA074.Text
            If showMessageResult(Variante_Text, "Error: A078 = " & cbbxA078.Text & "!", "A078 will be modified to 0.", Nothing) Then
                'Zustimmung: Setze Indizes ohne Typ-spezifischen Callback
                SetIndex(cbbxA078, 0)
            End If
        End If
        ' Leaving for HMIProcAirR2in resets A064, A074 and A006 to 0. Any I/O combo among 061 to
        ' 074 that holds entry 15 or 16 is also set back to 0.
        If cbbxA078.SelectedIndex = HMIProcAirR2in Then
            cbBxA064.SelectedIndex = 0
            cbbxA074.SelectedIndex = 0
            CbbxA006.SelectedIndex = 0
            If floxmodeActive() = 1 Then
                resetFLOXmode(CbBxParaIOI061)
                resetFLOXmode(CbBxParaIOI062)
                resetFLOXmode(CbBxParaIOI063)
                resetFLOXmode(CbBxParaIOI064)
                resetFLOXmode(CbBxParaIOI065)
                resetFLOXmode(CbBxParaIOI066)
                resetFLOXmode(CbBxParaIOI067)
                resetFLOXmode(CbBxParaIOI068)
                resetFLOXmode(CbBxParaIOI069)
                resetFLOXmode(CbBxParaIOI070)
                resetFLOXmode(CbBxParaIOI071)
                resetFLOXmode(CbBxParaIOI072)
                resetFLOXmode(CbBxParaIOI073)
                resetFLOXmode(CbBxParaIOI074)
            End If
        ElseIf cbbxA078.SelectedIndex = 22 Then
            ' Index 22 sets A064=2, A074=4 and A006=6. These assignments fire those combos' own
            ' handlers, e.g. the A074 sync and A074_changed.
            cbBxA064.SelectedIndex = 2
            cbbxA074.SelectedIndex = 4
            CbbxA006.SelectedIndex = 6
            ' Entries 15 and 16 are placed on I/O 066 and 067 only if no combo from 061 to 074
            ' already holds either of them, so they are not assigned twice.
            If floxmodeActive() = 0 Then
                CbBxParaIOI066.SelectedIndex = 15
                CbBxParaIOI067.SelectedIndex = 16
            End If
        End If
    End Sub
    ''' <summary>
    ''' Clears a single I/O combo only when it holds entry 15 or 16; other selections are left
    ''' alone.
    ''' </summary>
    Private Sub resetFLOXmode(ByRef cbbx As ComboBox)
        If cbbx.SelectedIndex = 15 Or cbbx.SelectedIndex = 16 Then
            cbbx.SelectedIndex = 0
        End If
    End Sub
    ''' <summary>
    ''' Returns 1 if any of the 14 I/O combos 061 to 074 is at index 15 or 16, otherwise 0.
    ''' </summary>
    Private Function floxmodeActive() As Integer
        If CbBxParaIOI061.SelectedIndex = 15 Or CbBxParaIOI061.SelectedIndex = 16 Or
            CbBxParaIOI062.SelectedIndex = 15 Or CbBxParaIOI062.SelectedIndex = 16 Or
            CbBxParaIOI063.SelectedIndex = 15 Or CbBxParaIOI063.SelectedIndex = 16 Or
            CbBxParaIOI064.SelectedIndex = 15 Or CbBxParaIOI064.SelectedIndex = 16 Or
            CbBxParaIOI065.SelectedIndex = 15 Or CbBxParaIOI065.SelectedIndex = 16 Or
            CbBxParaIOI066.SelectedIndex = 15 Or CbBxParaIOI066.SelectedIndex = 16 Or
            CbBxParaIOI067.SelectedIndex = 15 Or CbBxParaIOI067.SelectedIndex = 16 Or
            CbBxParaIOI068.SelectedIndex = 15 Or CbBxParaIOI068.SelectedIndex = 16 Or
            CbBxParaIOI069.SelectedIndex = 15 Or CbBxParaIOI069.SelectedIndex = 16 Or
            CbBxParaIOI070.SelectedIndex = 15 Or CbBxParaIOI070.SelectedIndex = 16 Or
            CbBxParaIOI071.SelectedIndex = 15 Or CbBxParaIOI071.SelectedIndex = 16 Or
            CbBxParaIOI072.SelectedIndex = 15 Or CbBxParaIOI072.SelectedIndex = 16 Or
            CbBxParaIOI073.SelectedIndex = 15 Or CbBxParaIOI073.SelectedIndex = 16 Or
            CbBxParaIOI074.SelectedIndex = 15 Or CbBxParaIOI074.SelectedIndex = 16 Then
            Return 1
        Else
            Return 0
        End If
    End Function
    ''' <summary>
    ''' Copies a pick in the filtered A078 list back to cbbxA078 by text. That assignment then fires
    ''' the handler below.
    ''' </summary>
    Private Sub cbbxP78_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbbxA078_dyn.SelectedIndexChanged
        If IsNothing(cbbxA078_dyn.SelectedItem) Then
            Exit Sub
        End If
        If IsNothing(cbbxA078.SelectedItem) Then
            Exit Sub
        End If
        ' Equal texts mean the two combos already agree, which ends the round trip between the
        ' handlers.
        If cbbxA078.SelectedItem.ToString() = cbbxA078_dyn.SelectedItem.ToString() Then
            Exit Sub
        End If
        '-Suche den Index von cbbxA078 in cbba
        Dim a As String = cbbxA078_dyn.SelectedItem.ToString()
        Dim c As Integer
        For c = 0 To cbbxA078.Items.Count - 1
            If cbbxA078.Items(c).ToString() = a Then
                cbbxA078.SelectedIndex = c
                Return
            End If
        Next c
    End Sub

    ''' <summary>
    ''' Mirrors cbbxA078 into the filtered list, then always runs A078_changed.
    ''' </summary>
    Private Sub cbbxP78_SelectedIndexChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbbxA078.SelectedIndexChanged
        If cbbxA078.SelectedIndex = -1 Then
            cbbxA078_dyn.SelectedIndex = -1
            Exit Sub
        End If
        '-Suche den Index von cbbxA078 in cbba
        Dim a As String = cbbxA078.SelectedItem.ToString()
        Dim c As Integer
        For c = 0 To cbbxA078_dyn.Items.Count - 1
            If cbbxA078_dyn.Items(c).ToString() = a Then
                cbbxA078_dyn.SelectedIndex = c
                ' Exit For rather than Return, so A078_changed still runs when the value is not
                ' offered in the filtered list.
                Exit For
            End If
        Next c
        A078_changed()
    End Sub
    'updatebA074 
    Private Sub updateA074()
        ' Rebuilds the filtered A074 list. It always has entry 0 first, and its other entries
        ' depend on A006, the device name, F002, A078 and the variant.
        Try
            cbbxA074_dyn.Items.Clear()
            cbbxA074_dyn.Items.Add(cbbxA074.Items(0))
            ' A006 at 0 disables the list, leaving only entry 0.
            If CbbxA006.SelectedIndex = 0 Then
                cbbxA074_dyn.Enabled = False
            ElseIf TxtBxHWPara1.Text.Contains("465") And (CbBxF002.SelectedIndex = 2) And CbbxA006.SelectedIndex <> 0 Then
                'Modus entspricht 0-10/8-12 V
                cbbxA074_dyn.Enabled = True
                If CbBxHWPara8.SelectedIndex = 4 Then ' FLOX
                    cbbxA074_dyn.Items.Add(cbbxA074.Items(4))
                Else
                    cbbxA074_dyn.Items.Add(cbbxA074.Items(1))
                    cbbxA074_dyn.Items.Add(cbbxA074.Items(2))
                End If
            ElseIf ((cbbxA078.SelectedIndex = 2) Or (cbbxA078.SelectedIndex = 3) Or (cbbxA078.SelectedIndex = 5)) And (CbBxF002.SelectedIndex = 2) And CbbxA006.SelectedIndex <> 0 Then
                'Modus entspricht 0-10 V
                cbbxA074_dyn.Enabled = True
                cbbxA074_dyn.Items.Add(cbbxA074.Items(3))
            Else
                ' In the fallback case, only entry 0 is offered. The list is enabled for variant
                ' 0, or for variant 3 or 4 while the device reports WS_ServiceActive; otherwise
                ' Enabled keeps its previous state.
                If (CbBxHWPara8.SelectedIndex = 0) Or _
                   (((CbBxHWPara8.SelectedIndex = 3) Or (CbBxHWPara8.SelectedIndex = 4)) And myDevice.StateWSPINRW = clsDeviceBCU460.eStateWSPara.WS_ServiceActive) Then
                    cbbxA074_dyn.Enabled = True
                End If
            End If
            ' Reselects the current A074 value in the new list and runs A074_changed.
            cbbxA074_SelectedIndexChanged_1(Me, System.EventArgs.Empty)
        Catch ex As Exception
            MessageBox.Show("updateA074: " & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Copies a pick in the filtered A074 list back to cbbxA074. Equal texts end the round trip
    ''' between the two handlers.
    ''' </summary>
    Private Sub cbbxA074_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbbxA074_dyn.SelectedIndexChanged
        If IsNothing(cbbxA074_dyn.SelectedItem) Or IsNothing(cbbxA074.SelectedItem) Then
            Exit Sub
        End If
        If cbbxA074.SelectedItem.ToString() = cbbxA074_dyn.SelectedItem.ToString() Then
            Exit Sub
        End If
        '-Suche den Index von cbbxA074 in cbba
        Dim a As String = cbbxA074_dyn.SelectedItem.ToString()
        Dim c As Integer
        For c = 0 To cbbxA074.Items.Count - 1
            If cbbxA074.Items(c).ToString() = a Then
                cbbxA074.SelectedIndex = c
                Return
            End If
        Next c
    End Sub
    ''' <summary>
    ''' Mirrors cbbxA074 into the filtered list. A074_changed runs even when the text is not offered
    ''' there.
    ''' </summary>
    Private Sub cbbxA074_SelectedIndexChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbbxA074.SelectedIndexChanged
        If cbbxA074.SelectedIndex = -1 Then
            cbbxA074_dyn.SelectedIndex = -1
            Exit Sub
        End If
        '-Suche den Index von cbbxA074 in cbba
        Dim a As String = cbbxA074.SelectedItem.ToString()
        Dim c As Integer
        For c = 0 To cbbxA074_dyn.Items.Count - 1
            If cbbxA074_dyn.Items(c).ToString() = a Then
                cbbxA074_dyn.SelectedIndex = c
                Exit For
            End If
        Next c
        A074_changed()
    End Sub
End Class
