' Keeps the device parameter form consistent: when a parameter combo box changes, its handler
' calls a matching *_changed or Check_* routine. That routine checks the new value against related
' parameters, explains any conflict in a message box and resets the offending control. It also
' enables or disables dependent controls, resetting disabled ones to 0. P40 is the hub:
' P40_changed applies hardware-variant limits (from HWParasStr) and model limits (from the window
' title) before gating the dependent fields. Setting SelectedIndex in code raises
' SelectedIndexChanged again, so one correction can cascade through these same handlers. P78 is
' mirrored between a full list and a per-model filtered list, and the tab handlers read device
' data lazily, once per tab, tracked in aDataRead.
Imports PrideToInterfaces

Partial Public Class frmDeviceBCU560
    Inherits Form

    Private Sub P40_changed()
        Dim s As String

        ' Nothing is checked while P40 has no selection; every rule below compares indices, so -1
        ' would otherwise be treated as a real value.
        If CbbxP40.SelectedIndex < 0 Then Exit Sub
        ' IndexOf(...) > 0 only counts a marker found after position 0, so a marker at the very
        ' start of HWParasStr is ignored. F2 forces P40 to 3 and F3 forces it to 5; each
        ' correction re-enters this method through the event before the current call continues.
        If HWParasStr.IndexOf("F1") > 0 Then P40_F1()
        If HWParasStr.IndexOf("F2") > 0 Then P40_F2("F2 Variant", 3)
        If HWParasStr.IndexOf("F3") > 0 Then P40_F2("F3 Variant", 5)

        ' P75 is checked here, after the variant corrections, so it judges the final P40 value.
        Check_P75()

        'für AWF mit zusätzlicher Pumpe
        If Not (CbbxP69.SelectedIndex = -1) Then
            ' P69 at the option index returned by clc_index_ParaKlemmeXy(13) is allowed only when
            ' P40 is 2 or 3; any other P40 resets P69 to index 0, which raises P69_changed.
            If (CbbxP69.SelectedIndex = clc_index_ParaKlemmeXy(13)) Then
                If (CbbxP40.SelectedIndex = 2) Or (CbbxP40.SelectedIndex = 3) Then
                Else
                    s = "P40 = " & CbbxP40.Text & vbNewLine
                    s &= "Error: P69 = " & CbbxP69.Text & "!" & vbNewLine
                    s &= "P69 will be modified to 0"
                    MessageBox.Show(s)
                    CbbxP69.SelectedIndex = 0
                End If
            End If
        End If

        'nur für allgemeine Pumpe
        If Not (CbBxP68.SelectedIndex = -1) Then
            ' Any P68 option other than the one at clc_index_ParaKlemmeXy(0) needs P40 to be
            ' non-zero; with P40 = 0 P68 is reset to index 0.
            If (CbBxP68.SelectedIndex <> clc_index_ParaKlemmeXy(0)) Then
                If (CbbxP40.SelectedIndex <> 0) Then
                Else
                    s = "P40 = " & CbbxP40.Text & vbNewLine
                    s &= "Error: P68 = " & CbBxP68.Text & "!" & vbNewLine
                    s &= "P68 will be modified to 0"
                    MessageBox.Show(s)
                    CbBxP68.SelectedIndex = 0
                End If
            End If
        End If

        'Einstellwert Rücklauftemperatur Mischbetrieb
        TxtBxP34.Enabled = (CbbxP40.SelectedIndex <> 0)
        LblP34.Enabled = TxtBxP34.Enabled
        Lbl34.Enabled = TxtBxP34.Enabled
        ' The same pattern repeats for each field below: P40 index 0 disables the control and its
        ' two labels, and the control is reset to 0 so it does not keep its old value while greyed
        ' out.
        If Not (TxtBxP34.Enabled) Then TxtBxP34.Text = "0"

        'Rücklauftemperaturisolieren
        CbbxP35.Enabled = (CbbxP40.SelectedIndex <> 0)
        LblP35.Enabled = CbbxP35.Enabled
        Lbl35.Enabled = CbbxP35.Enabled
        If Not (CbbxP35.Enabled) Then CbbxP35.SelectedIndex = 0

        'Min. Vorlauftemperatur für Mischbetrieb
        TxtBxP36.Enabled = (CbbxP40.SelectedIndex <> 0)
        LblP36.Enabled = TxtBxP36.Enabled
        Lbl36.Enabled = TxtBxP36.Enabled
        If Not (TxtBxP36.Enabled) Then TxtBxP36.Text = "0"

        'Max. Temperaturdifferenz zwischen Kessel und Rücklauf
        TxtBxP39.Enabled = (CbbxP40.SelectedIndex <> 0)
        LblP39.Enabled = TxtBxP39.Enabled
        Lbl39.Enabled = TxtBxP39.Enabled
        If Not (TxtBxP39.Enabled) Then TxtBxP39.Text = "0"

        'Mischbetrieb Steuerung - P40,P41
        CbbxP41.Enabled = (Not (CbbxP40.SelectedIndex = 0) And
                          Not (CbbxP40.SelectedIndex = 1) And
                          Not (CbbxP40.SelectedIndex = 4))
        LblP41.Enabled = CbbxP41.Enabled
        Lbl41.Enabled = CbbxP41.Enabled
        If Not (CbbxP41.Enabled) Then
            ' The reset is skipped when nothing is selected; on an empty item list, setting index
            ' 0 would throw ArgumentOutOfRangeException.
            If Not (CbbxP41.SelectedIndex < 0) Then CbbxP41.SelectedIndex = 0
        End If

        'Schaltdiff. Mischbetrieb
        TxtBxP42.Enabled = (CbbxP40.SelectedIndex <> 0)
        LblP42.Enabled = TxtBxP42.Enabled
        Lbl42.Enabled = TxtBxP42.Enabled
        If Not (TxtBxP42.Enabled) Then TxtBxP42.Text = "0"
        ' P40 index 5 needs a non-zero switching differential. If the field reads exactly "0", for
        ' example after the reset just above, it becomes "1"; any other text is kept.
        If (CbbxP40.SelectedIndex = 5) Then
            If (TxtBxP42.Text = "0") Then TxtBxP42.Text = "1"
        End If

        'Durchfluss K1-Pumpe über BCl aktivieren
        CbbxP43.Enabled = (CbbxP40.SelectedIndex <> 0) And (TxtBxP39.Text = "0")
        LblP43.Enabled = CbbxP43.Enabled
        Lbl43.Enabled = CbbxP43.Enabled
        ' P43 is enabled only when P40 is non-zero and the P39 text is exactly "0". The comparison
        ' is on text, so "00" or "0.0" counts as non-zero and disables P43.
        If Not (CbbxP43.Enabled) Then CbbxP43.SelectedIndex = 0

        'Parameter P44 Durchfluss-Waelzlager
        If (CbbxP40.SelectedIndex = 0) Or (HWParasStr.IndexOf("F0") > 0) Then
            ' P44 is also locked when HWParasStr contains "F0" after position 0. Otherwise it
            ' follows P48 index 3, read before P48 itself is reset below.
            TxtBxP44.Enabled = False
        Else
            TxtBxP44.Enabled = (CbBxP48.SelectedIndex = 3)
        End If
        If Not (TxtBxP44.Enabled) Then TxtBxP44.Text = "0"

        'DI5-Frostschutzmodus
        CbBxP48.Enabled = (CbbxP40.SelectedIndex <> 0)
        LblP48.Enabled = CbBxP48.Enabled
        Lbl48.Enabled = CbBxP48.Enabled
        If Not (CbBxP48.Enabled) Then CbBxP48.SelectedIndex = 0

        'Betriebsartenauswahl-Bus
        CbbxP49.Enabled = (CbbxP40.SelectedIndex <> 0)
        LblP49.Enabled = CbbxP49.Enabled
        Lbl49.Enabled = CbbxP49.Enabled
        If Not (CbbxP49.Enabled) Then CbbxP49.SelectedIndex = 0

        'Betriebsartenumsch. Bus
        CbbxP50.Enabled = (CbbxP40.SelectedIndex <> 0)
        LblP50.Enabled = CbbxP50.Enabled
        Lbl50.Enabled = CbbxP50.Enabled
        If Not (CbbxP50.Enabled) Then CbbxP50.SelectedIndex = 0

        If (CbbxP40.SelectedIndex = 0) And (CbbxP43.SelectedIndex > 0) Then
            s = "P40 = " & CbbxP40.Text & vbNewLine
            s &= "Error: P43 = " & CbbxP43.Text & "!" & vbNewLine
            s &= "P43 will be modified to 0."
            MessageBox.Show(s)
            CbbxP43.SelectedIndex = 0
        End If
    End Sub

    ''' <summary>
    ''' Forces P40 to the variant's fixed index Val. When the title contains "(BCU560", index 0 is
    ''' also accepted; for other titles only Val is. Example: F2 variant, BCU560 title, P40 at index
    ''' 1 gives a message and P40 = 3, which raises P40_changed again.
    ''' </summary>
    Private Sub P40_F2(ByVal myVariant As String, ByVal Val As Integer)
        Dim s As String
        s = ""
        s = myVariant & vbNewLine
        s &= "Error: P40 = " & CbbxP40.Text & "!" & vbNewLine
        s &= "P40 will be modified to " & Val.ToString & "."
        If Me.Text.IndexOf("(BCU560") > 0 Then
            If Not (CbbxP40.SelectedIndex = 0) And Not (CbbxP40.SelectedIndex = Val) Then
                MessageBox.Show(s)
                CbbxP40.SelectedIndex = Val
            End If
        Else
            If Not (CbbxP40.SelectedIndex = Val) Then
                MessageBox.Show(s)
                CbbxP40.SelectedIndex = Val
            End If
        End If
    End Sub

    ''' <summary>
    ''' Limits P40 for the F1 variant by model. On BCU565 with P06 at index 5, P40 must be 2; on
    ''' BCU565 otherwise and on BCU580, P40 must be 1 or 2, and anything else becomes 1. On BCU560,
    ''' indices 0 to 2 pass and 3 or higher becomes 1. A title with none of these markers gets no
    ''' check.
    ''' </summary>
    Private Sub P40_F1()
        Dim s As String

        s = ""
        If Me.Text.IndexOf("(BCU565") > 0 Then
            If (CbbxP06.SelectedIndex = 5) Then
                If Not (CbbxP40.SelectedIndex = 2) Then
                    s = "P06: " & CbbxP06.Text & vbNewLine
                    s &= "Error: P40 = " & CbbxP40.Text & "!" & vbNewLine
                    s &= "P40 will be modified to 2."
                    MessageBox.Show(s)
                    CbbxP40.SelectedIndex = 2
                End If
            Else
                If (CbbxP40.SelectedIndex >= 3) Or (CbbxP40.SelectedIndex = 0) Then
                    s = "P06: " & CbbxP06.Text & vbNewLine
                    s &= "Error: P40 = " & CbbxP40.Text & "!" & vbNewLine
                    s &= "P40 will be modified to 1."
                    MessageBox.Show(s)
                    CbbxP40.SelectedIndex = 1
                End If
            End If
        End If

        If Me.Text.IndexOf("(BCU560") > 0 Then
            If (CbbxP40.SelectedIndex >= 3) Then
                s = "F1 Variant" & vbNewLine
                s &= "Error: P40 = " & CbbxP40.Text & "!" & vbNewLine
                s &= "P40 will be modified to 1."
                MessageBox.Show(s)
                CbbxP40.SelectedIndex = 1
            End If
        End If

        If Me.Text.IndexOf("(BCU580") > 0 Then
            If (CbbxP40.SelectedIndex >= 3) Or (CbbxP40.SelectedIndex = 0) Then
                s = "F1 Variant" & vbNewLine
                s &= "Error: P40 = " & CbbxP40.Text & "!" & vbNewLine
                s &= "P40 will be modified to 1."
                MessageBox.Show(s)
                CbbxP40.SelectedIndex = 1
            End If
        End If
    End Sub

    Private Sub CbbxP40_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CbbxP40.SelectedIndexChanged
        P40_changed()
    End Sub

    ''' <summary>
    ''' Keeps P41 compatible with P40: P40 index 5 requires P41 = 1; P40 at 0, 1 or 4 requires P41 =
    ''' 0; P40 at 2 allows P41 0 or 1. Example: P40 = 2 and P41 = 3 reach the third branch and P41
    ''' becomes 0.
    ''' </summary>
    Private Sub P41_changed()
        'Mischbetrieb Steuerung - P40,P41
        Dim s As String = ""

        If CbbxP41.SelectedIndex < 0 Or CbbxP40.SelectedIndex < 0 Then Exit Sub
        ' P41 = 0 is acceptable for every P40 except 5, so the method can stop here.
        If CbbxP41.SelectedIndex = 0 And Not CbbxP40.SelectedIndex = 5 Then Exit Sub

        ' Because of the early exit above, this branch also catches P41 = 0 with P40 = 5.
        If Not CbbxP41.SelectedIndex = 1 And CbbxP40.SelectedIndex = 5 Then
            s = "Error: P40 = " & CbbxP40.Text & "!" & vbNewLine
            s &= "P41 will be modified to 1."
            MessageBox.Show(s)
            CbbxP41.SelectedIndex = 1
        ElseIf CbbxP41.SelectedIndex > 0 And (CbbxP40.SelectedIndex <= 1 Or CbbxP40.SelectedIndex = 4) Then
            s = "Error: P40 = " & CbbxP40.Text & "!" & vbNewLine
            s &= "P41 will be modified to 0."
            MessageBox.Show(s)
            CbbxP41.SelectedIndex = 0
        ElseIf CbbxP41.SelectedIndex > 1 And CbbxP40.SelectedIndex = 2 Then
            s = "Error: P40 = " & CbbxP40.Text & "!" & vbNewLine
            s &= "P41 will be modified to 0."
            MessageBox.Show(s)
            CbbxP41.SelectedIndex = 0
        Else
        End If
    End Sub

    Private Sub CbbxP41_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CbbxP41.SelectedIndexChanged
        P41_changed()
    End Sub

    Private Sub TxtBxP42_TextChanged(sender As Object, e As EventArgs) Handles TxtBxP42.TextChanged

    End Sub

    ''' <summary>
    ''' Applies the same two conditions that enable P43 in P40_changed (P39 text exactly "0" and P40
    ''' non-zero), so a P43 selection made while enabled is checked again.
    ''' </summary>
    Private Sub P43_changed()
        Dim s As String

        If Not (TxtBxP39.Text = "0") Then
            If (CbbxP43.SelectedIndex > 0) Then
                s = "P39 = " & TxtBxP39.Text & vbNewLine
                s &= "Error: P43 = " & CbbxP43.Text & "!" & vbNewLine
                s &= "P43 will be modified to 0."
                MessageBox.Show(s)
                CbbxP43.SelectedIndex = 0
            End If
        End If

        If (CbbxP40.SelectedIndex = 0) Then
            If (CbbxP43.SelectedIndex > 0) Then
                s = "P40 = " & CbbxP40.Text & vbNewLine
                s &= "Error: P43 = " & CbbxP43.Text & "!" & vbNewLine
                s &= "P43 will be modified to 0."
                MessageBox.Show(s)
                CbbxP43.SelectedIndex = 0
            End If
        End If
    End Sub

    Private Sub CbbxP43_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CbbxP43.SelectedIndexChanged
        P43_changed()
    End Sub

    ''' <summary>
    ''' P51 at index 0 or 4 fixes P56 to 3600 and P59 to 2 and locks both. For indices 1 to 3 they
    ''' become editable again but keep whatever value they last had; P52 is usable only for those
    ''' indices and otherwise resets to 0.
    ''' </summary>
    Private Sub P51_changed()
        If (CbbxP51.SelectedIndex = 0) Or (CbbxP51.SelectedIndex = 4) Then
            TxtBxP56.Text = "3600"
            TxtBxP56.Enabled = False
            TxtBxP59.Text = "2"
            TxtBxP59.Enabled = False
        Else
            TxtBxP56.Enabled = True
            TxtBxP59.Enabled = True
        End If
        CbbxP52.Enabled = ((CbbxP51.SelectedIndex > 0) And (CbbxP51.SelectedIndex < 4))
        If Not (CbbxP52.Enabled) Then CbbxP52.SelectedIndex = 0
    End Sub

    Private Sub CbbxP51_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CbbxP51.SelectedIndexChanged
        P51_changed()
    End Sub

    ''' <summary>
    ''' With P40 at 2 or 3, P69 must stay on the option at clc_index_ParaKlemmeXy(13); for any other
    ''' P40, P69 is handed to check_P15 and check_P35, with its name for their messages.
    ''' </summary>
    Private Sub P69_changed()
        Dim s As String

        If CbbxP69.SelectedIndex < 0 Then Exit Sub

        If (CbbxP40.SelectedIndex = 2) Or (CbbxP40.SelectedIndex = 3) Then
            If CbbxP69.SelectedIndex = clc_index_ParaKlemmeXy(13) Then
                Exit Sub
            Else

                s = "P40 = " & CbbxP40.Text & vbNewLine
                s &= "P41 = " & CbbxP41.Text & "!" & vbNewLine
                s &= "Error: P69 = " & CbbxP69.Text & "!" & vbNewLine
                ' The message names option 13, while the index actually set comes from
                ' clc_index_ParaKlemmeXy(13) and may differ from 13.
                s &= "P69 will be modified to 13."

                MessageBox.Show(s)
                CbbxP69.SelectedIndex = clc_index_ParaKlemmeXy(13)
            End If
        Else
            check_P15(CbbxP69, "P69")
            check_P35(CbbxP69, "P69")
        End If
    End Sub

    Private Sub CbbxP69_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CbbxP69.SelectedIndexChanged
        P69_changed()
    End Sub

    Private Sub P70_changed()
        ' P70, P71 and the two routines below share check_P15 and check_P35, passing the control
        ' and its parameter name.
        check_P15(CbbxP70, "P70")
        check_P35(CbbxP70, "P70")
    End Sub

    Private Sub CbbxP70_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CbbxP70.SelectedIndexChanged
        P70_changed()
    End Sub

    Private Sub P71_Changed()
        check_P15(CbbxP71, "P71")
        check_P35(CbbxP71, "P71")
    End Sub

    Private Sub CbbxP71_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CbbxP71.SelectedIndexChanged
        P71_Changed()
    End Sub

    Private Sub P72_changed()
        check_P15(CbbxP72, "P72")
        check_P35(CbbxP72, "P72")

        ' P72 index 5 is kept only when the title contains "(BCU560" and P73 is already at 5;
        ' otherwise it resets to 0. P73 below applies the mirror rule, so index 5 survives on one
        ' of them only while the other already holds 5.
        If (CbbxP72.SelectedIndex = 5) Then
            ' Contains also matches the marker at position 0, unlike the IndexOf(...) > 0 tests
            ' used elsewhere in this file.
            If Me.Text.Contains("(BCU560") Then
                If (CbbxP73.SelectedIndex = 5) Then
                Else
                    MessageBox.Show("P72 will set to 0")
                    CbbxP72.SelectedIndex = 0
                End If
            Else
                MessageBox.Show("No BCU560. P72 will set to 0")
                CbbxP72.SelectedIndex = 0
            End If
        End If
    End Sub

    Private Sub CbbxP72_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CbbxP72.SelectedIndexChanged
        P72_changed()
    End Sub

    Private Sub P73_changed()
        check_P15(CbbxP73, "P73")
        check_P35(CbbxP73, "P73")

        If (CbbxP73.SelectedIndex = 5) Then
            If Me.Text.Contains("(BCU560") Then
                If (CbbxP72.SelectedIndex = 5) Then
                Else
                    MessageBox.Show("P73 will set to 0")
                    CbbxP73.SelectedIndex = 0
                End If
            Else
                MessageBox.Show("No BCU560. P73 will set to 0")
                CbbxP73.SelectedIndex = 0
            End If
        End If
    End Sub

    Private Sub CbbxP73_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CbbxP73.SelectedIndexChanged
        P73_changed()
    End Sub

    ''' <summary>
    ''' Allowed P75 values depend on P40: at 0, 2, 4 or 5 only P75 = 0; at 3, P75 0 or 1; at 1,
    ''' P75check stays True, so every P75 passes. The reset at 394 raises this check again through
    ''' CbbxP75's handler, and then it passes.
    ''' </summary>
    Private Sub Check_P75()
        Dim s As String = ""
        Dim P75check As Boolean = True

        If CbbxP75.SelectedIndex < 0 Then Exit Sub
        If CbbxP40.SelectedIndex = 0 Or CbbxP40.SelectedIndex = 2 Or
           CbbxP40.SelectedIndex = 4 Or CbbxP40.SelectedIndex = 5 Then
            If CbbxP75.SelectedIndex = 0 Then
                P75check = True
            Else
                P75check = False
            End If
        End If

        If (CbbxP40.SelectedIndex = 3) Then
            If CbbxP75.SelectedIndex < 2 Then
                P75check = True
            Else
                P75check = False
            End If
        End If

        If Not (P75check) Then
            s = "P40 = " & CbbxP40.Text & vbNewLine
            s &= "Error: P75 = " & CbbxP75.Text & "!" & vbNewLine
            s &= "P75 will be modified to 0."
            MessageBox.Show(s)
            CbbxP75.SelectedIndex = 0
        End If

        ' P75 can be edited only for P40 at 1 or 3 with P80 above 0. P80 at exactly 0 forces P75
        ' to 0, while an unselected P80 (-1) leaves P75 as it is.
        CbbxP75.Enabled = ((CbbxP40.SelectedIndex = 1) Or (CbbxP40.SelectedIndex = 3)) And (CbbxP80.SelectedIndex > 0)
        LblP75.Enabled = CbbxP75.Enabled
        If CbbxP80.SelectedIndex = 0 Then CbbxP75.SelectedIndex = 0

    End Sub

    Private Sub CbbxP75_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CbbxP75.SelectedIndexChanged
        Check_P75()
    End Sub

    Private Sub CbbxP80_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CbbxP80.SelectedIndexChanged
        Check_P75()
    End Sub

    Private Sub ArrangeP78()
        Dim s As String
        Dim p As Integer

        ' Takes the three characters after "(BCU" in the window title. Example: "... (BCU565) ..."
        ' gives p at the "(", Remove(0, p + 4) drops "(BCU", and Remove(3) keeps "565". The title
        ' therefore needs at least three characters after that marker.
        s = Text
        p = s.IndexOf("(BCU")
        s = s.Remove(0, p + 4)
        s = s.Remove(3)

        ' The filtered list is rebuilt from the entries of the full cbbxP78 list, copied by
        ' position, so the full list must hold at least 15 items for the BCU565 case.
        cbbxP78_dyn.Items.Clear()

        Select Case s
            Case "560"
                cbbxP78_dyn.Items.Add(cbbxP78.Items(0).ToString)
                cbbxP78_dyn.Items.Add(cbbxP78.Items(1).ToString)
                cbbxP78_dyn.Items.Add(cbbxP78.Items(4).ToString)
            Case "580"
                For p = 0 To 5
                    cbbxP78_dyn.Items.Add(cbbxP78.Items(p).ToString)
                Next
            Case "565"
                If CbbxP06.SelectedIndex = 5 Then
                    For p = 11 To 14
                        cbbxP78_dyn.Items.Add(cbbxP78.Items(p).ToString)
                    Next
                Else
                    cbbxP78_dyn.Items.Add(cbbxP78.Items(0).ToString)
                    cbbxP78_dyn.Items.Add(cbbxP78.Items(1).ToString)
                    cbbxP78_dyn.Items.Add(cbbxP78.Items(4).ToString)
                End If
            Case Else
                MessageBox.Show("Unknown variant: " & s)
        End Select
        ' Clearing the items drops the filtered selection, so the full-list handler is called
        ' directly to select the matching entry again and refresh the dependent fields.
        cbbxP78_SelectedIndexChanged_1(Me, EventArgs.Empty)
    End Sub

    ''' <summary>
    ''' All indices here refer to the full cbbxP78 list, not the filtered copy. P96, P97 and P08
    ''' stay enabled when nothing is selected (-1), while P79 needs an index above 1.
    ''' </summary>
    Private Sub P78_changed()
        CbbxP79.Enabled = (cbbxP78.SelectedIndex > 1)
        LblP79.Enabled = CbbxP79.Enabled
        If Not (CbbxP79.Enabled) Then CbbxP79.SelectedIndex = 0

        'TxtBxP02 = 2 bis 38
        TxtBxP02.Enabled = (cbbxP78.SelectedIndex = 2) Or (cbbxP78.SelectedIndex = 3) Or (cbbxP78.SelectedIndex = 5)
        LblP02.Enabled = TxtBxP02.Enabled

        TxtBxP96.Enabled = (cbbxP78.SelectedIndex > 1) Or (cbbxP78.SelectedIndex < 0)
        cbbxP96.Enabled = TxtBxP96.Enabled
        LblP96.Enabled = TxtBxP96.Enabled
        TxtBxP97.Enabled = (cbbxP78.SelectedIndex > 1) Or (cbbxP78.SelectedIndex < 0)
        LblP97.Enabled = TxtBxP97.Enabled
        CbBxP08.Enabled = (cbbxP78.SelectedIndex > 1) Or (cbbxP78.SelectedIndex < 0)
        LblP08.Enabled = CbBxP08.Enabled

        If (cbbxP78.SelectedIndex = 1) Then
            ' The tooltip shows the range that applies: index 1 needs P95 at 1 or more, index 3
            ' needs P97 at 1 or more, and otherwise 0 is allowed.
            ToolTipFCU.SetToolTip(TxtBxP95, "1 - 20")
        Else
            ToolTipFCU.SetToolTip(TxtBxP95, "0 - 20")
        End If
        If (cbbxP78.SelectedIndex = 3) Then
            ToolTipFCU.SetToolTip(TxtBxP97, "1 - 20")
        Else
            ToolTipFCU.SetToolTip(TxtBxP97, "0 - 20")
        End If

        If (cbbxP78.SelectedIndex = 1) Then
            ' CInt runs only after Check_textBox accepts the field, so the method ends early on
            ' text it rejects. A value of 0 or below is replaced by 2 only when showMessageResult
            ' returns True.
            If Not Check_textBox(TxtBxP95) Then Exit Sub
            Dim s As String
            Dim p As Integer
            p = CInt(TxtBxP95.Text)
            If p > 0 Then
            Else
                s = "P78 = " & cbbxP78.Text
                If showMessageResult(s, "Error: P95 = " & TxtBxP95.Text & "!", "P95 will be modified to 2.") Then
                    TxtBxP95.Text = "2"
                End If
            End If
        End If

        If (cbbxP78.SelectedIndex = 3) Then
            If Not Check_textBox(TxtBxP97) Then Exit Sub
            Dim s As String
            Dim p As Integer
            p = CInt(TxtBxP97.Text)
            If p > 0 Then
            Else
                s = "P78 = " & cbbxP78.Text
                If showMessageResult(s, "Error: P97 = " & TxtBxP97.Text & "!", "P97 will be modified to 2.") Then
                    TxtBxP97.Text = "2"
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Maps the filtered selection back to the full list by matching display text. Setting
    ''' cbbxP78.SelectedIndex raises cbbxP78_SelectedIndexChanged_1, so P78_changed runs there and
    ''' again below before ArrangeP09 and ArrangeP04.
    ''' </summary>
    Private Sub cbbxP78_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbbxP78_dyn.SelectedIndexChanged

        If IsNothing(cbbxP78_dyn.SelectedItem) Then Exit Sub
        ' If the full list already shows the same text, nothing changed. Stopping here also ends
        ' the round trip between the two handlers.
        If Not IsNothing(cbbxP78.SelectedItem) AndAlso cbbxP78.SelectedItem.ToString = cbbxP78_dyn.SelectedItem.ToString Then Exit Sub

        Dim myDevType As String = cbbxP78_dyn.SelectedItem.ToString
        Dim i As Integer
        For i = 0 To cbbxP78.Items.Count - 1
            If cbbxP78.Items(i).ToString = myDevType Then
                cbbxP78.SelectedIndex = i
                Exit For
            End If
        Next

        P78_changed()
        ArrangeP09()
        ArrangeP04()
    End Sub

    ''' <summary>
    ''' The reverse sync: a cleared full selection clears the filtered list. A full-list entry
    ''' missing from the filtered list (not offered for this model) leaves the filtered selection
    ''' unchanged.
    ''' </summary>
    Private Sub cbbxP78_SelectedIndexChanged_1(sender As Object, e As EventArgs) Handles cbbxP78.SelectedIndexChanged

        If (cbbxP78.SelectedIndex = -1) Then
            cbbxP78_dyn.SelectedIndex = -1
            Exit Sub
        End If

        Dim myDevType As String = cbbxP78.SelectedItem.ToString
        Dim i As Integer
        For i = 0 To cbbxP78_dyn.Items.Count - 1
            If cbbxP78_dyn.Items(i).ToString = myDevType Then
                cbbxP78_dyn.SelectedIndex = i
                Exit For
            End If
        Next

        P78_changed()
    End Sub

    Private Sub TxtBxP94_TextChanged(sender As Object, e As EventArgs) Handles TxtBxP94.TextChanged

    End Sub

    Private Sub TCParameter_SelectedIndexChanged(sender As Object, e As EventArgs) Handles TCParameter.SelectedIndexChanged
        ' The tabs before Extras share one parameter read, tracked by aDataRead(0).
        If TCParameter.SelectedIndex < TCParameter.TabPages.IndexOf(TbPgExtras) Then
            ' The flag is set after the read call whatever its outcome, so later visits to these
            ' tabs never read again.
            If Not aDataRead(0) Then
                BtnParasRead_Click(Me, e)
                aDataRead(0) = True
            End If
        End If

        If TCParameter.SelectedTab Is TbPgExtras Then
            If Not aDataRead(1) Then
                BtnReadKdName_Click(Me, e)
                aDataRead(1) = True
            End If
        End If

        ' b stays False when no tab is selected, so the three group boxes are hidden then, as well
        ' as on the Extras and Busmodul tabs.
        Dim b As Boolean = False
        If Not IsNothing(TCParameter.SelectedTab) Then
            b = (TCParameter.SelectedTab.Name <> TbPgExtras.Name) And
                (TCParameter.SelectedTab.Name <> TbPgBusmodul.Name)
        End If
        GrpBxParasDev.Visible = b
        GrpBxParaTool.Visible = b
        GrpBxParasFile.Visible = b
    End Sub

    Private Sub TCStat_SelectedIndexChanged(sender As Object, e As EventArgs) Handles TCStat.SelectedIndexChanged
        ' Statistics are fetched only while the device is online; otherwise the flags stay unset
        ' and the next tab change tries again.
        If Not myDevice.Identification.BeOnline Then Exit Sub

        If TCStat.SelectedIndex = 0 Then 'Nutzerstatistik
            If aDataRead(3) Then
            Else
                ' If stream status 13 is not yet true, the method returns without setting
                ' aDataRead(3), so a later visit to this tab retries.
                If Not myDevice.GetK9_Counter_Stream_Status(13) Then Exit Sub
                BtnReadUserStat_Click(Me, e)
                aDataRead(3) = True
            End If
        ElseIf TCStat.SelectedIndex = 1 Then 'Statistik
            If aDataRead(4) Then
            Else
                ' Two-phase read: the first visit starts stream counter 12, marks DataRW(8) and
                ' aDataRead(7), enables TimerK5 and returns. A later visit reads the statistics
                ' only once GetK9_Counter_Stream_Status(12) is true.
                If Not aDataRead(7) Then
                    myDevice.StartStreamCounter(12)
                    DataRW(8) = True
                    aDataRead(7) = True
                    TimerK5.Enabled = True
                    Exit Sub
                End If
                If Not myDevice.GetK9_Counter_Stream_Status(12) Then Exit Sub
                BtnReadStat_Click(Me, e)
                aDataRead(4) = True
            End If
        ElseIf TCStat.SelectedIndex = 2 Then 'Historie
            If Not aDataRead(5) Then
                BtnReadHistorie_Click(Me, e)
                aDataRead(5) = True
            End If
        ElseIf TCStat.SelectedIndex = 3 Then 'Leistung
            If Not aDataRead(6) Then
                BtnReadPowerStat_Click(Me, e)
                aDataRead(6) = True
            End If
        Else
        End If
    End Sub

    Private Sub BtnSetDefaultParas_Click(sender As Object, e As EventArgs) Handles BtnSetDefaultParas.Click
        ' Runs the change routines after loading defaults, so enabled states and cross-checks
        ' match the new values. P40_changed runs before P69_changed, so the P69 check sees the
        ' final P40.
        set_default_Paras()
        P15_changed()
        P35_changed()
        P40_changed()
        P51_changed()
        P69_changed()
        P70_changed()
    End Sub

    Private Sub BtnActivateHB_Click(sender As Object, e As EventArgs) Handles BtnActivateHB.Click
        ' IncHBCnt is called before every ServiceK8EnhancedRequest that passes HBCounter, here and
        ' in the deactivate handler. Activation sends a mode request and then an enhanced request
        ' with command value 2.
        IncHBCnt()
        myDevice.myDataInterface.RequestMode(myDevice, 5, 0, &HAA55)

        myDevice.myDataInterface.ServiceK8EnhancedRequest(myDevice, &HA, &H8002, 5, 1, HBMasterAdr, HBCounter, 2, 0, 0, 0, 0, 0, 0)

        CurrentHBCmd = 0
        GrpBxHBModeSoll.Enabled = True
        ' Activation also enables the setpoint group, clears CurrentHBCmd and checks
        ' RBtnAnlaufAnsteuern as the starting choice.
        RBtnAnlaufAnsteuern.Checked = True

        ' Dim with upper bound 0 gives a one-element array, which the read call receives. Its
        ' Content and Result are preset before ReadInfoNumbers_ID is issued for info number 3810.
        Dim iArray_HB(0) As Types.clsInfoNumberContent
        iArray_HB(0) = New Types.clsInfoNumberContent()
        iArray_HB(0).Content = &H8000 'Char 0
        iArray_HB(0).Result = Types.e_ErrorType.SUCCESS
        iArray_HB(0).InfoNumber = 3810
        myDevice.myDataInterface.ReadInfoNumbers_ID(myDevice, clsDeviceBCU560.ID_K5_P40, iArray_HB)
    End Sub

    Private Sub BtnDeactivateHB_Click(sender As Object, e As EventArgs) Handles BtnDeactivateHB.Click
        IncHBCnt()
        ' Deactivation sends command value 3 and then 1, each with a new counter, and only then
        ' drops the mode request to 0. Afterwards the button tags and all heartbeat check boxes go
        ' back to their idle state.
        myDevice.myDataInterface.ServiceK8EnhancedRequest(myDevice, &HA, &H8002, 5, 1, HBMasterAdr, HBCounter, 3, 0, 0, 0, 0, 0, 0)

        IncHBCnt()
        myDevice.myDataInterface.ServiceK8EnhancedRequest(myDevice, &HA, &H8002, 5, 1, HBMasterAdr, HBCounter, 1, 0, 0, 0, 0, 0, 0)
        CurrentHBCmd = 0
        myDevice.myDataInterface.RequestMode(myDevice, 0, 0, 0)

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
