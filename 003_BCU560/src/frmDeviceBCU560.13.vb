' Validates the parameter settings on the frmDeviceBCU560 form in place. check_paras walks the
' parameter controls in a fixed order and tests each one against rules that depend on markers in
' the form caption ("(BCU560", "(BCU565", "(BCU580", D0/D1/D2, C0), on markers in HWParasStr
' (F0–F3), and on other parameters. Each violation goes to showMessageResult with a title, an
' error line and a proposed value: True applies the value to the control, and False clears rv
' while checking goes on, so one call can raise several prompts. Later rules read controls that
' earlier rules may just have corrected (P78 before P79 and P95–P97, P04 before P01/P02, P40
' before P41–P75), so the order of the blocks matters. Text-box parameters first pass through
' Check_textBox, and a failure there ends the method with False at once.
Imports PrideToInterfaces

Partial Public Class frmDeviceBCU560
    Inherits Form
    Implements iSetLanguage

#Region "Check paraText"
    ''' <summary>
    ''' Returns True only when every rule below holds or its correction was accepted. Accepted
    ''' corrections change the controls directly, a declined one sets rv to False, and a failing
    ''' Check_textBox returns False immediately and skips every later check.
    ''' </summary>
    Private Function check_paras() As Boolean

        ' textString holds the prompt title in the P41–P44 blocks and is reassigned before each
        ' use, so its starting value is never shown.
        Dim textString As String = ""
        ' rv starts True and is only ever set to False, so one declined correction anywhere makes
        ' the whole result False even if every later check passes.
        Dim rv As Boolean = True


        ''''''''''''''''''''''''''''''''''''''''''''''''''''''
        ''Check P078
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''
        If Me.Text.Contains("(BCU560") Then
            ' On a BCU560 caption P78 may only be at index 0, 1 or 4. Index 3, for example,
            ' triggers the prompt, which offers a reset to index 0.
            If cbbxP78.SelectedIndex = 0 Or cbbxP78.SelectedIndex = 1 Or cbbxP78.SelectedIndex = 4 Then

            Else
                ' This pattern repeats throughout: the title names the context, the error line
                ' shows the current value, and the last text states the fix. True writes the fix
                ' into the control, and False keeps the value and marks the result as failed.
                If showMessageResult("BCU560", "Error: P078 = " & cbbxP78.Text & "!", "P78 will be modified to 0") Then
                    cbbxP78.SelectedIndex = 0
                Else
                    rv = False
                End If
            End If
        End If

        If Me.Text.Contains("(BCU565") Then
            ' For BCU565 the allowed P78 indices depend on P06 as it stands here, before the P06
            ' checks further down can change it. P06 index 5 selects a separate range of P78
            ' indices.
            If CbbxP06.SelectedIndex = 5 Then
                ' With P06 at index 5, P78 must be one of indices 11–14. Index 7, for example, is
                ' outside that range, so index 11 is proposed.
                If cbbxP78.SelectedIndex = 11 Or cbbxP78.SelectedIndex = 12 Or cbbxP78.SelectedIndex = 13 Or cbbxP78.SelectedIndex = 14 Then

                Else
                    If showMessageResult("BCU565", "Error: P078 = " & cbbxP78.Text & "!", "P78 will be modified to 11") Then
                        cbbxP78.SelectedIndex = 11
                    Else
                        rv = False
                    End If
                End If
            Else
                ' Without P06 index 5, BCU565 uses the same P78 set as BCU560: indices 0, 1 and 4.
                If cbbxP78.SelectedIndex = 0 Or cbbxP78.SelectedIndex = 1 Or cbbxP78.SelectedIndex = 4 Then

                Else
                    If showMessageResult("BCU565", "Error: P78 = " & cbbxP78.Text & "!", "P78 will be modified to 0") Then
                        cbbxP78.SelectedIndex = 0
                    Else
                        rv = False
                    End If
                End If
            End If
        End If

        If Me.Text.Contains("(BCU580") Then
            ' BCU580 accepts any P78 index up to 5, and index 6 or above is offered a reset to 0.
            If cbbxP78.SelectedIndex <= 5 Then

            Else
                If showMessageResult("BCU580", "Error: P78 = " & cbbxP78.Text & "!", "P78 will be modified to 0") Then
                    cbbxP78.SelectedIndex = 0
                Else
                    rv = False
                End If
            End If
        End If

        ' P79 is checked after P78, so it sees any P78 correction just accepted. A nonzero P79 is
        ' allowed only on BCU580 with P78 at index 2, 3 or 5, and on every other caption a nonzero
        ' P79 is offered a reset to 0.
        If CbbxP79.SelectedIndex <> 0 Then
            If Me.Text.Contains("(BCU580") Then
                If cbbxP78.SelectedIndex = 2 Or cbbxP78.SelectedIndex = 3 Or cbbxP78.SelectedIndex = 5 Then

                Else
                    If showMessageResult("BCU580", "Error: P79 = " & CbbxP79.Text & "!", "P79 will be modified to 0") Then
                        CbbxP79.SelectedIndex = 0
                    Else
                        rv = False
                    End If
                End If
            Else
                If showMessageResult("No BCU580", "Error: P79 = " & CbbxP79.Text & "!", "P79 will be modified to 0") Then
                    CbbxP79.SelectedIndex = 0
                Else
                    rv = False
                End If
            End If
        End If

        ''''''''''''''''''''''''''''''''''''''''''''''''''''''
        ''Check P04
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''
        If Me.Text.Contains("(BCU560") Or Me.Text.Contains("(BCU565") Then
            ' BCU560 and BCU565 limit P04 to indices 0–2. BCU580 is not limited here, which is why
            ' the P01/P02 tables below list indices up to 8.
            If CbbxP04.SelectedIndex <= 2 Then

            Else
                If showMessageResult("No BCU580", "Error: P04 = " & CbbxP04.Text & "!", "P04 will be modified to 0") Then
                    CbbxP04.SelectedIndex = 0
                Else
                    rv = False
                End If
            End If
        Else

        End If

        ''''''''''''''''''''''''''''''''''''''''''''''''''''''
        ''Check P01
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''
        If Not Check_textBox(TxtBxP01) Then Return False
        ' CInt is reached only after Check_textBox has succeeded for this box, because a failing
        ' text box returns before the conversion.
        Dim P01 As Integer = CInt(TxtBxP01.Text)

        ' The minimum for P01 depends on the P04 index: 0, 3 and 4 need at least 2; 1, 5 and 6
        ' need at least 5; 2, 7 and 8 need exactly 5. For example, P04 index 5 with P01 "3" fails
        ' 3 >= 5, so "5" is proposed.
        If CbbxP04.SelectedIndex = 0 Or CbbxP04.SelectedIndex = 3 Or CbbxP04.SelectedIndex = 4 Then
            If P01 >= 2 Then

            Else
                ' The title joins the P04 item text with "-Variant", so the prompt names the P04
                ' setting that set the limit.
                If showMessageResult(CbbxP04.SelectedItem.ToString & "-Variant", "Error: P01 = " & TxtBxP01.Text & "!", "P01 will be modified to 2") Then
                    TxtBxP01.Text = "2"
                Else
                    rv = False
                End If
            End If
        End If
        If CbbxP04.SelectedIndex = 1 Or CbbxP04.SelectedIndex = 5 Or CbbxP04.SelectedIndex = 6 Then
            If P01 >= 5 Then

            Else
                If showMessageResult(CbbxP04.SelectedItem.ToString & "-Variant", "Error: P01 = " & TxtBxP01.Text & "!", "P01 will be modified to 5") Then
                    TxtBxP01.Text = "5"
                Else
                    rv = False
                End If
            End If
        End If
        If CbbxP04.SelectedIndex = 2 Or CbbxP04.SelectedIndex = 7 Or CbbxP04.SelectedIndex = 8 Then
            ' Unlike the other two groups, this group pins P01 to exactly 5, so 6 is rejected just
            ' as 4 is.
            If P01 = 5 Then

            Else
                If showMessageResult(CbbxP04.SelectedItem.ToString & "-Variant", "Error: P01 = " & TxtBxP01.Text & "!", "P01 will be modified to 5") Then
                    TxtBxP01.Text = "5"
                Else
                    rv = False
                End If
            End If
        End If

        ''''''''''''''''''''''''''''''''''''''''''''''''''''''
        ''Check P02
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''
        If Not Check_textBox(TxtBxP02) Then Return False
        Dim P02 As Integer = CInt(TxtBxP02.Text)
        ' Only BCU580 has a P04-dependent rule for P02, and its index grouping differs from the
        ' P01 grouping above. Every other caption requires P02 to be exactly 5.
        If Me.Text.Contains("(BCU580") Then
            ' The BCU580 groups are: indices 0, 5 and 7 need P02 >= 2; 1, 3 and 8 need >= 5; 2, 4
            ' and 6 need exactly 5. For example, index 3 with P02 "4" proposes "5".
            If CbbxP04.SelectedIndex = 0 Or CbbxP04.SelectedIndex = 5 Or CbbxP04.SelectedIndex = 7 Then
                If P02 >= 2 Then

                Else
                    If showMessageResult(CbbxP04.SelectedItem.ToString & "-Variant", "Error: P02 = " & TxtBxP02.Text & "!", "P02 will be modified to 2") Then
                        TxtBxP02.Text = "2"
                    Else
                        rv = False
                    End If
                End If
            End If

            If CbbxP04.SelectedIndex = 1 Or CbbxP04.SelectedIndex = 3 Or CbbxP04.SelectedIndex = 8 Then
                If P02 >= 5 Then

                Else
                    If showMessageResult(CbbxP04.SelectedItem.ToString & "-Variant", "Error: P02 = " & TxtBxP02.Text & "!", "P02 will be modified to 5") Then
                        TxtBxP02.Text = "5"
                    Else
                        rv = False
                    End If
                End If
            End If
            If CbbxP04.SelectedIndex = 2 Or CbbxP04.SelectedIndex = 4 Or CbbxP04.SelectedIndex = 6 Then
                If P02 = 5 Then

                Else
                    If showMessageResult(CbbxP04.SelectedItem.ToString & "-Variant", "Error: P02 = " & TxtBxP02.Text & "!", "P02 will be modified to 5") Then
                        TxtBxP02.Text = "5"
                    Else
                        rv = False
                    End If
                End If
            End If
        Else
            ' Outside BCU580, P02 is fixed at 5. A BCU560 with P02 "2", for example, is offered
            ' "5".
            If P02 = 5 Then

            Else
                If showMessageResult(CbbxP04.SelectedItem.ToString & "-Variant", "Error: P02 = " & TxtBxP02.Text & "!", "P02 will be modified to 5") Then
                    TxtBxP02.Text = "5"
                Else
                    rv = False
                End If
            End If
        End If


        ''''''''''''''''''''''''''''''''''''''''''''''''''''''
        ''Check P07
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''
        If CbbxP07.SelectedIndex > 0 Then
            ' P07, and P08 below, may be nonzero only while CbBxHWPara2 is below index 2. From
            ' index 2 upward, any nonzero selection is offered a reset to index 0.
            If CbBxHWPara2.SelectedIndex >= 2 Then
                If showMessageResult("Tx-Variant", "Error: P07 = " & CbbxP07.Text & "!", "P07 will be modified to 1") Then
                    CbbxP07.SelectedIndex = 0
                Else
                    rv = False
                End If
            End If
        End If

        ''''''''''''''''''''''''''''''''''''''''''''''''''''''
        ''Check P08
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''
        If CbBxP08.SelectedIndex > 0 Then
            If CbBxHWPara2.SelectedIndex >= 2 Then
                If showMessageResult("Tx-Variant", "Error: P08 = " & CbBxP08.Text & "!", "P08 will be modified to 1") Then
                    CbBxP08.SelectedIndex = 0
                Else
                    rv = False
                End If
            End If
        End If

        ''''''''''''''''''''''''''''''''''''''''''''''''''''''
        ''Check P95
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''
        If Not Check_textBox(TxtBxP95) Then Return False
        ' P95 has a rule only when P78 is at index 1: its text must not be "0". The test compares
        ' text, not a parsed number.
        If cbbxP78.SelectedIndex = 1 Then
            If TxtBxP95.Text <> "0" Then

            Else
                If showMessageResult("P78 = " & cbbxP78.Text, "Error: P95 = " & TxtBxP95.Text & "!", "P95 will be modified to 2.") Then
                    TxtBxP95.Text = "2"
                Else
                    rv = False
                End If
            End If
        End If

        ''''''''''''''''''''''''''''''''''''''''''''''''''''''
        'Check P96/P97
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''
        If Not Check_textBox(TxtBxP96) Then Return False
        ' The same P78 condition governs P96 and P97. Every index except 2, 3 and 5 pins P96 to
        ' "3" and P97 to "2".
        If cbbxP78.SelectedIndex < 2 Or cbbxP78.SelectedIndex = 4 Or cbbxP78.SelectedIndex > 5 Then
            If TxtBxP96.Text = "3" Then

            Else
                If showMessageResult("P78 = " & cbbxP78.Text, "Error: P96 = " & TxtBxP96.Text & "!", "P96 will be modified to 3.") Then
                    TxtBxP96.Text = "3"
                    ' A P96 correction also moves the paired combo box cbbxP96, using
                    ' clc_index_SZA to turn the value 3 into its list index, so the text box and
                    ' the combo keep matching.
                    cbbxP96.SelectedIndex = clc_index_SZA(3)
                Else
                    rv = False
                End If
            End If
        End If

        If Not Check_textBox(TxtBxP97) Then Return False
        If cbbxP78.SelectedIndex < 2 Or cbbxP78.SelectedIndex = 4 Or cbbxP78.SelectedIndex > 5 Then
            If TxtBxP97.Text = "2" Then

            Else
                If showMessageResult("P78 = " & cbbxP78.Text, "Error: P97 = " & TxtBxP97.Text & "!", "P97 will be modified to 2.") Then
                    TxtBxP97.Text = "2"
                Else
                    rv = False
                End If
            End If
        End If
        ' P78 index 3 is exempt from the rule above but still forbids P97 being "0"; a "0" is
        ' offered "2".
        If cbbxP78.SelectedIndex = 3 Then
            If TxtBxP97.Text <> "0" Then

            Else
                If showMessageResult("P78 = " & cbbxP78.Text, "Error: P97 = " & TxtBxP97.Text & "!", "P97 will be modified to 2.") Then
                    TxtBxP97.Text = "2"
                Else
                    rv = False
                End If
            End If
        End If

        ''''''''''''''''''''''''''''''''''''''''''''''''''''''
        ''Check P06
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''
        If CbbxP06.SelectedIndex > 0 Then
            ' P06 rules apply only when P06 is nonzero, and they depend on D0, D1 or D2 in the
            ' caption. These are substring tests, so a caption with several markers runs several
            ' blocks in turn.
            If Me.Text.Contains("D1") Then
                If CbbxP06.SelectedIndex = 3 Then
                    ' On D1, P06 index 3 is allowed only with P04 at index 0, 2, 4 or 7.
                    If CbbxP04.SelectedIndex = 0 Or CbbxP04.SelectedIndex = 2 Or CbbxP04.SelectedIndex = 4 Or CbbxP04.SelectedIndex = 7 Then

                    Else
                        If showMessageResult("P04= " & CbbxP04.Text, "Error: P06 = " & CbbxP06.Text & "!", "P06 will be modified to 0") Then
                            CbbxP06.SelectedIndex = 0
                        Else
                            rv = False
                        End If
                    End If
                End If
            End If

            If Me.Text.Contains("D2") Then
                If CbbxP06.SelectedIndex = 3 Then
                    If CbbxP04.SelectedIndex = 0 Or CbbxP04.SelectedIndex = 2 Or CbbxP04.SelectedIndex = 4 Or CbbxP04.SelectedIndex = 7 Then

                    Else
                        If showMessageResult("P04= " & CbbxP04.Text, "Error: P06 = " & CbbxP06.Text & "!", "P06 will be modified to 0") Then
                            CbbxP06.SelectedIndex = 0
                        Else
                            rv = False
                        End If
                    End If
                End If

                ' D2 adds a second rule: P06 index 5 needs P04 at index 2 or below. If the index-3
                ' rule above has just reset P06 to 0, this branch no longer applies.
                If CbbxP06.SelectedIndex = 5 Then
                    If CbbxP04.SelectedIndex <= 2 Then

                    Else
                        If showMessageResult("P04= " & CbbxP04.Text, "Error: P06 = " & CbbxP06.Text & "!", "P06 will be modified to 0") Then
                            CbbxP06.SelectedIndex = 0
                        Else
                            rv = False
                        End If
                    End If
                End If
            End If
            ' D0 accepts no nonzero P06, so every nonzero index is offered a reset to 0.
            If Me.Text.Contains("D0") Then
                If showMessageResult("D0-Variant", "Error: P06 = " & CbbxP06.Text & "!", "P06 will be modified to 0") Then
                    CbbxP06.SelectedIndex = 0
                Else
                    rv = False
                End If
            End If
        End If

        ''''''''''''''''''''''''''''''''''''''''''''''''''''''
        ''Check P09
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''
        If Me.Text.Contains("(BCU560") Or Me.Text.Contains("(BCU565") Then
            ' For BCU560 and BCU565, P09 is limited to indices 0, 1 and 4. No P09 rule applies to
            ' other captions.
            If cbbxP09.SelectedIndex = 0 Or cbbxP09.SelectedIndex = 1 Or cbbxP09.SelectedIndex = 4 Then

            Else
                If showMessageResult("No BCU580", "Error: P09 = " & cbbxP09.Text & "!", "P09 will be modified to 0") Then
                    cbbxP09.SelectedIndex = 0
                Else
                    rv = False
                End If
            End If
        Else

        End If

        ''''''''''''''''''''''''''''''''''''''''''''''''''''''
        ''Check P015
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''
        If Me.Text.Contains("(BCU565") Then

        Else
            ' P15 must be at index 0 on every caption without "(BCU565". BCU565 leaves P15
            ' unchecked.
            If CbbxP15.SelectedIndex = 0 Then

            Else
                If showMessageResult("No BCU565", "Error: P15 = " & CbbxP15.Text & "!", "P15 will be modified to 0") Then
                    CbbxP15.SelectedIndex = 0
                Else
                    rv = False
                End If
            End If
        End If

        ''''''''''''''''''''''''''''''''''''''''''''''''''''''
        ''Check P016
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''
        If Me.Text.Contains("(BCU565") Then
            ' On BCU565 the P16 check is handed to CheckP16_P48. No value from that call is read
            ' here, so this branch never changes rv.
            CheckP16_P48()
        Else
            ' Without BCU565, P16 must sit at index 1, not at index 0.
            If CbbxP16.SelectedIndex = 1 Then
            Else
                If showMessageResult("No BCU565", "Error: P16 = " & CbbxP16.Text & "!", "P16 will be modified to 1") Then
                    CbbxP16.SelectedIndex = 1
                Else
                    rv = False
                End If
            End If
        End If
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''
        ''Check P28
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''
        If Not Check_textBox(TxtBxP28) Then Return False
        Dim P28 As Integer = CInt(TxtBxP28.Text)
        ' P28 may be nonzero only on BCU565 with P06 at index 5, and every other combination is
        ' offered "0". P06 here reflects any correction accepted in the P06 block above.
        If Me.Text.Contains("(BCU565") Then
            If CbbxP06.SelectedIndex = 5 Then
            Else
                If P28 = 0 Then

                Else
                    If showMessageResult("P06 = " & CbbxP06.SelectedItem.ToString, "Error: P28 = " & TxtBxP28.Text & "!", "P28 will be modified to 0") Then
                        TxtBxP28.Text = "0"
                    Else
                        rv = False
                    End If
                End If
            End If
        Else
            If P28 = 0 Then

            Else
                If showMessageResult("No BCU 565", "Error: P28 = " & TxtBxP28.Text & "!", "P28 will be modified to 0") Then
                    TxtBxP28.Text = "0"
                Else
                    rv = False
                End If
            End If
        End If
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''
        ''Check P34
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''
        If Not Check_textBox(TxtBxP34) Then Return False
        Dim P34 As Integer = CInt(TxtBxP34.Text)
        ' P34 may be nonzero only on BCU565 while P40 is above index 0. P40 is read here before
        ' the P40 checks further down, and a later P40 correction does not run this test again.
        If Me.Text.Contains("(BCU565") Then
            If CbbxP40.SelectedIndex > 0 Then

            Else
                If P34 = 0 Then
                Else
                    If showMessageResult("P40 = " & CbbxP40.SelectedItem.ToString, "Error: P34 = " & TxtBxP34.Text & "!", "P34 will be modified to 0") Then
                        TxtBxP34.Text = "0"
                    Else
                        rv = False
                    End If
                End If
            End If
        Else
            If P34 = 0 Then
            Else
                If showMessageResult("No BCU 565", "Error: P34 = " & TxtBxP34.Text & "!", "P34 will be modified to 0") Then
                    TxtBxP34.Text = "0"
                Else
                    rv = False
                End If
            End If
        End If
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''
        ''Check P35
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''
        If Me.Text.Contains("(BCU565") Then
            ' P35 must be at index 0 everywhere except on BCU565 with P40 nonzero, where any index
            ' is accepted.
            If CbbxP40.SelectedIndex = 0 Then
                If CbbxP35.SelectedIndex = 0 Then

                Else
                    If showMessageResult("P40 = 0", "Error: P35 = " & CbbxP35.Text & "!", "P35 will be modified to 0.") Then
                        CbbxP35.SelectedIndex = 0
                    Else
                        rv = False
                    End If
                End If
            End If
        Else
            If CbbxP35.SelectedIndex = 0 Then

            Else
                If showMessageResult("No BCU 565", "Error: P35 = " & CbbxP35.Text & "!", "P35 will be modified to 0.") Then
                    CbbxP35.SelectedIndex = 0
                Else
                    rv = False
                End If
            End If
        End If
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''
        ''Check P36
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''
        If Not Check_textBox(TxtBxP36) Then Return False
        Dim P36 As Integer = CInt(TxtBxP36.Text)
        If Me.Text.Contains("(BCU565") Then
            ' On BCU565 a nonzero P36 needs P48 or P49 at index 1, otherwise "0" is proposed. On
            ' other captions any nonzero P36 is offered "0".
            If Not P36 = 0 Then

                If CbBxP48.SelectedIndex = 1 Or CbbxP49.SelectedIndex = 1 Then

                Else
                    If showMessageResult("P48 = 0 and P49 =0", "Error: P36 = " & P36.ToString & "!", "P36 will be modified to 0.") Then
                        TxtBxP36.Text = "0"
                    Else
                        rv = False
                    End If
                End If
            End If
        Else
            If Not P36 = 0 Then
                If showMessageResult("No BCU 565", "Error: P36 = " & P36.ToString & "!", "P36 will be modified to 0.") Then
                    TxtBxP36.Text = "0"
                Else
                    rv = False
                End If
            End If

        End If
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''
        ''Check P39
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''
        If Not Check_textBox(TxtBxP39) Then Return False
        Dim P39 As Integer = CInt(TxtBxP39.Text)
        ' P39 is free on BCU565 and must be 0 on any other caption. Its final text feeds the P43
        ' check below through TxtBxP39.Text.
        If Me.Text.Contains("(BCU565") Then

        Else
            If Not P39 = 0 Then
                If showMessageResult("No BCU 565", "Error: P39 = " & P39.ToString & "!", "P39 will be modified to 0.") Then
                    TxtBxP39.Text = "0"
                Else
                    rv = False
                End If
            End If
        End If

        '''''''''''''''''''''''''''''''''''''''''''''''''''''''
        ''Check P40
        '''''''''''''''''''''''''''''''''''''''''''''''''''''''
        If Me.HWParasStr.Contains("F0") Then
            ' On F0, P40 must be at index 0. P40 limits come from the F0–F3 markers in HWParasStr,
            ' and each marker is tested on its own: if several are present, each applies in turn
            ' and a later block can override an earlier correction.
            If CbbxP40.SelectedIndex = 0 Then

            Else
                If showMessageResult("F0-Variant", "Error: P40 = " & CbbxP40.Text & "!", "P40 will be modified to 0.") Then
                    CbbxP40.SelectedIndex = 0
                Else
                    rv = False
                End If
            End If
        End If
        If Me.HWParasStr.Contains("F1") Then
            ' On F1 with P06 at index 5, P40 is forced to index 2 exactly. With any other P06,
            ' indices 0–2 are allowed and anything higher is reset to 0.
            If CbbxP06.SelectedIndex = 5 Then
                If CbbxP40.SelectedIndex = 2 Then

                Else
                    If showMessageResult("F1-Variant", "Error: P40 = " & CbbxP40.Text & "!", "P40 will be modified to 2.") Then
                        CbbxP40.SelectedIndex = 2
                    Else
                        rv = False
                    End If
                End If
            Else
                If CbbxP40.SelectedIndex <= 2 Then

                Else
                    If showMessageResult("F1-Variant", "Error: P40 = " & CbbxP40.Text & "!", "P40 will be modified to 0.") Then
                        CbbxP40.SelectedIndex = 0
                    Else
                        rv = False
                    End If
                End If
            End If
        End If

        If Me.HWParasStr.Contains("F2") Then

            ' F2 allows P40 only at index 0 or 3, and F3 below allows only 0 or 5.
            If CbbxP40.SelectedIndex = 0 Or CbbxP40.SelectedIndex = 3 Then

            Else
                If showMessageResult("F2-Variant", "Error: P40 = " & CbbxP40.Text & "!", "P40 will be modified to 0.") Then
                    CbbxP40.SelectedIndex = 0
                Else
                    rv = False
                End If
            End If
        End If
        If Me.HWParasStr.Contains("F3") Then
            If CbbxP40.SelectedIndex = 0 Or CbbxP40.SelectedIndex = 5 Then

            Else
                If showMessageResult("F3-Variant", "Error: P40 = " & CbbxP40.Text & "!", "P40 will be modified to 0.") Then
                    CbbxP40.SelectedIndex = 0
                Else
                    rv = False
                End If
            End If
        End If

        '''''''''''''''''''''''''''''''''''''''''''''''''''''''
        ''Check P41
        '''''''''''''''''''''''''''''''''''''''''''''''''''''''
        If CbbxP40.SelectedIndex = 0 Or CbbxP40.SelectedIndex = 1 Or CbbxP40.SelectedIndex = 4 Then
            ' The P41 checks run after the P40 corrections. P40 at 0, 1 or 4 requires P41 at index
            ' 0, P40 at 5 requires index 1, and P40 at 2 or 3 leaves P41 unchecked.
            If CbbxP41.SelectedIndex = 0 Then

            Else
                textString = "P40 = " & CbbxP40.Text
                If showMessageResult(textString, "Error: P41 = " & CbbxP41.Text & "!", "P41 will be modified to 0.") Then
                    CbbxP41.SelectedIndex = 0
                Else
                    rv = False
                End If
            End If
        End If

        If CbbxP40.SelectedIndex = 5 Then
            If CbbxP41.SelectedIndex = 1 Then

            Else
                textString = "P40 = " & CbbxP40.Text
                If showMessageResult(textString, "Error: P41 = " & CbbxP41.Text & "!", "P41 will be modified to 1.") Then
                    CbbxP41.SelectedIndex = 1
                Else
                    rv = False
                End If
            End If
        End If

        '''''''''''''''''''''''''''''''''''''''''''''''''''''''
        ''Check P42
        '''''''''''''''''''''''''''''''''''''''''''''''''''''''
        If Not Check_textBox(TxtBxP42) Then Return False
        Dim P42 As Integer = CInt(TxtBxP42.Text)
        ' P42 must be 0 when P40 is at 0 and at least 1 when P40 is at 1–5. For example, P40 index
        ' 3 with P42 0 proposes "1". The index-5 block and the 1–4 block apply the same rule
        ' separately.
        If CbbxP40.SelectedIndex = 0 Then
            If P42 = 0 Then

            Else
                textString = "P40 = " & CbbxP40.Text
                If showMessageResult(textString, "Error: P42 = " & P42.ToString & "!", "P42 will be modified to 0.") Then
                    TxtBxP42.Text = "0"
                Else
                    rv = False
                End If
            End If
        End If

        If CbbxP40.SelectedIndex = 5 Then
            If P42 < 1 Then
                textString = "P40 = " & CbbxP40.Text
                If showMessageResult(textString, "Error: P42 = " & P42.ToString & "!", "P42 will be modified to 1.") Then
                    TxtBxP42.Text = "1"
                Else
                    rv = False
                End If
            Else

            End If
        End If
        If CbbxP40.SelectedIndex > 0 And CbbxP40.SelectedIndex < 5 Then
            If P42 < 1 Then
                textString = "P40 = " & CbbxP40.Text
                If showMessageResult(textString, "Error: P42 = " & P42.ToString & "!", "P42 will be modified to 1.") Then
                    TxtBxP42.Text = "1"
                Else
                    rv = False
                End If
            Else

            End If
        End If

        '''''''''''''''''''''''''''''''''''''''''''''''''''''''
        ''Check P43
        '''''''''''''''''''''''''''''''''''''''''''''''''''''''
        If Not TxtBxP39.Text = "0" Then
            ' Two separate conditions force P43 to 0: a P39 text other than "0", or P40 at index
            ' 0. If the first prompt is declined, P43 stays nonzero and the second condition can
            ' prompt again.
            If CbbxP43.SelectedIndex = 0 Then

            Else
                If showMessageResult("P39 = " & TxtBxP39.Text, "Error: P43 = " & CbbxP43.Text & "!", "P43 will be modified to 0.") Then
                    CbbxP43.SelectedIndex = 0
                Else
                    rv = False
                End If
            End If
        End If
        If CbbxP40.SelectedIndex = 0 Then
            If Not CbbxP43.SelectedIndex = 0 Then
                If showMessageResult("P40 = " & CbbxP40.Text, "Error: P43 = " & CbbxP43.Text & "!", "P43 will be modified to 0.") Then
                    CbbxP43.SelectedIndex = 0
                Else
                    rv = False
                End If
            End If
        End If

        '''''''''''''''''''''''''''''''''''''''''''''''''''''''
        ''Check P44
        '''''''''''''''''''''''''''''''''''''''''''''''''''''''
        If Not Check_textBox(TxtBxP44) Then Return False
        Dim P44 As Integer = CInt(TxtBxP44.Text)
        ' P44 must be "0" when P40 is at 0 or the hardware string contains F0. The title names F0
        ' when that marker is present, so the prompt shows which rule fired.
        If CbbxP40.SelectedIndex = 0 Or Me.HWParasStr.Contains("F0") Then
            If TxtBxP44.Text = "0" Then

            Else

                If Not Me.HWParasStr.Contains("F0") Then
                    textString = "P40 = " & CbbxP40.Text
                Else
                    textString = "F0-Variant; P40 = " & CbbxP40.Text
                End If
                If showMessageResult(textString, "Error: P44 = " & TxtBxP44.Text & "!", "P44 will be modified to 0.") Then
                    TxtBxP44.Text = "0"
                Else
                    rv = False
                End If
            End If
        End If
        ' P44 may also be nonzero only when P48 is at index 3. Together with the block above, a
        ' nonzero P44 needs P40 nonzero, no F0 and P48 at index 3. P48 is read here before its own
        ' check below.
        If CbBxP48.SelectedIndex = 3 Then

        Else
            If Not TxtBxP44.Text = "0" Then
                textString = "P40 = " & CbbxP40.Text
                If showMessageResult(textString, "Error: P44 = " & TxtBxP44.Text & "!", "P44 will be modified to 0.") Then
                    TxtBxP44.Text = "0"
                Else
                    rv = False
                End If
            End If
        End If

        '''''''''''''''''''''''''''''''''''''''''''''''''''''''
        ''Check P48
        '''''''''''''''''''''''''''''''''''''''''''''''''''''''
        If CbbxP40.SelectedIndex = 0 Then
            ' P48 is checked after P34, P36 and P44 have read it. With P40 at 0, P48 must be 0;
            ' otherwise the limit depends on the device family.
            If CbBxP48.SelectedIndex = 0 Then

            Else
                If showMessageResult("P40 = " & CbbxP40.Text, "Error: P48 = " & CbBxP48.Text & "!", "P48 will be modified to 0.") Then
                    CbBxP48.SelectedIndex = 0
                Else
                    rv = False
                End If
            End If
        Else
            If Me.Text.Contains("(BCU560") Then
                ' On BCU560, indices above 3 are reset, and index 3 is also reset when P40 is at
                ' index 5. P48 index 3 with P40 index 2, for example, passes.
                If Not CbBxP48.SelectedIndex > 3 Then
                    If CbBxP48.SelectedIndex = 3 And CbbxP40.SelectedIndex = 5 Then
                        If showMessageResult("P40 = " & CbbxP40.Text, "Error: P48 = " & CbBxP48.Text & "!", "P48 will be modified to 0.") Then
                            CbBxP48.SelectedIndex = 0
                        Else
                            rv = False
                        End If
                    End If
                Else
                    If showMessageResult("P40 = " & CbbxP40.Text, "Error: P48 = " & CbBxP48.Text & "!", "P48 will be modified to 0.") Then
                        CbBxP48.SelectedIndex = 0
                    Else
                        rv = False
                    End If
                End If
            End If
            If Me.Text.Contains("(BCU565") Then
                ' BCU565 allows P48 only up to index 2.
                If Not CbBxP48.SelectedIndex > 2 Then

                Else
                    If showMessageResult("P40 = " & CbbxP40.Text, "Error: P48 = " & CbBxP48.Text & "!", "P48 will be modified to 0.") Then
                        CbBxP48.SelectedIndex = 0
                    Else
                        rv = False
                    End If
                End If
            End If
            If Me.Text.Contains("(BCU580") Then
                ' BCU580 rejects only the pairing of P48 index 3 with P40 index 5. With P40 below
                ' index 5, any P48 passes.
                If CbbxP40.SelectedIndex < 5 Then

                Else
                    If Not CbBxP48.SelectedIndex = 3 Then

                    Else
                        If showMessageResult("P40 = " & CbbxP40.Text, "Error: P48 = " & CbBxP48.Text & "!", "P48 will be modified to 0.") Then
                            CbBxP48.SelectedIndex = 0
                        Else
                            rv = False
                        End If
                    End If
                End If
            End If
        End If

        '''''''''''''''''''''''''''''''''''''''''''''''''''''''
        ''Check P49
        '''''''''''''''''''''''''''''''''''''''''''''''''''''''
        If CbbxP40.SelectedIndex = 0 Then
            ' P40 at 0 forces P49 to 0, and so does any nonzero P48. A nonzero P49 therefore needs
            ' P40 nonzero and P48 at index 0.
            If Not CbbxP49.SelectedIndex = 0 Then
                If showMessageResult("P40 = " & CbbxP40.Text, "Error: P49 = " & CbbxP49.Text & "!", "P49 will be modified to 0.") Then
                    CbbxP49.SelectedIndex = 0
                Else
                    rv = False
                End If
            End If
        End If

        If Not CbBxP48.SelectedIndex = 0 Then
            If Not CbbxP49.SelectedIndex = 0 Then
                If showMessageResult("P48 = " & CbBxP48.Text, "Error: P49 = " & CbbxP49.Text & "!", "P49 will be modified to 0.") Then
                    CbbxP49.SelectedIndex = 0
                Else
                    rv = False
                End If
            End If
        End If

        '''''''''''''''''''''''''''''''''''''''''''''''''''''''
        ''Check P50
        '''''''''''''''''''''''''''''''''''''''''''''''''''''''
        If CbbxP40.SelectedIndex = 0 Then
            If Not CbbxP50.SelectedIndex = 0 Then
                If showMessageResult("P40 = " & CbbxP40.Text, "Error: P50 = " & CbbxP50.Text & "!", "P50 will be modified to 0.") Then
                    CbbxP50.SelectedIndex = 0
                Else
                    rv = False
                End If
            End If
        End If
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''
        ''Check P51
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''
        If Me.Text.Contains("C0") Then
            ' A "C0" substring in the caption forces P51, and P52 below, to index 0. vbCrLf is
            ' appended to the title text passed to showMessageResult.
            If Not CbbxP51.SelectedIndex = 0 Then
                If showMessageResult("C0-Variant" & vbCrLf, "Error: P51 = " & CbbxP51.Text & "!", "P51 will be modified to 0.") Then
                    CbbxP51.SelectedIndex = 0
                Else
                    rv = False
                End If
            End If
        End If
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''
        ''Check P52
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''
        If Me.Text.Contains("C0") Then
            If Not CbbxP52.SelectedIndex = 0 Then
                If showMessageResult("C0-Variant" & vbCrLf, "Error: P52 = " & CbbxP52.Text & "!", "P52 will be modified to 2.") Then
                    CbbxP52.SelectedIndex = 0
                Else
                    rv = False
                End If
            End If
        End If
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''
        ''Check P56
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''
        If Not Check_textBox(TxtBxP56) Then Return False
        ' P56 may differ from "3600" only when P51 is at index 1–3. For example, P51 index 0 with
        ' P56 "1800" is offered "3600". P59 below uses the same window with "2", and P51 here
        ' reflects the C0 correction above.
        If Not TxtBxP56.Text = "3600" Then
            If CbbxP51.SelectedIndex > 0 And CbbxP51.SelectedIndex < 4 Then

            Else
                If showMessageResult("P51 = " & CbbxP51.Text, "Error: P56 = " & TxtBxP56.Text & "!", "P56 will be modified to 3600.") Then
                    TxtBxP56.Text = "3600"
                Else
                    rv = False
                End If
            End If
        End If

        ''''''''''''''''''''''''''''''''''''''''''''''''''''''
        ''Check P59
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''
        If Not Check_textBox(TxtBxP59) Then Return False
        If Not TxtBxP59.Text = "2" Then
            If CbbxP51.SelectedIndex > 0 And CbbxP51.SelectedIndex < 4 Then

            Else
                If showMessageResult("P51 = " & CbbxP51.Text, "Error: P59 = " & TxtBxP59.Text & "!", "P59 will be modified to 2.") Then
                    TxtBxP59.Text = "2"
                Else
                    rv = False
                End If
            End If
        End If
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''
        ''Check P61
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''
        If Not Check_textBox(TxtBxP61) Then Return False
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''
        ''Check P62
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''
        If Not Check_textBox(TxtBxP62) Then Return False

        ' P64 may differ from index 1 only on BCU565 with P06 at index 5. The title "No BCU 565"
        ' is shown in both branches.
        If Me.Text.Contains("(BCU565") Then
            If CbbxP06.SelectedIndex = 5 Then

            Else
                If CbBxP64.SelectedIndex = 1 Then
                Else
                    If showMessageResult("No BCU 565", "Error: P64 = " & CbBxP64.Text & "!", "P64 will be modified to 1.") Then
                        CbBxP64.SelectedIndex = 1
                    Else
                        rv = False
                    End If
                End If
            End If
        Else

            If CbBxP64.SelectedIndex = 1 Then

            Else
                If showMessageResult("No BCU 565", "Error: P64 = " & CbBxP64.Text & "!", "P64 will be modified to 1.") Then
                    CbBxP64.SelectedIndex = 1
                Else
                    rv = False
                End If
            End If
        End If

        '''''''''''''''''''''''''''''''''''''''''''''''''''''''
        ''Check P68
        '''''''''''''''''''''''''''''''''''''''''''''''''''''''
        If CbbxP40.SelectedIndex = 0 Then
            ' clc_index_ParaKlemmeXy is called with a parameter value, and its result is compared
            ' with or assigned to SelectedIndex, so these checks work by value. P68 must equal
            ' value 0 exactly when P40 is at 0; with P40 nonzero, value 0 is replaced by 23.
            If CbBxP68.SelectedIndex = Me.clc_index_ParaKlemmeXy(0) Then

            Else
                If showMessageResult("P40 = " & CbbxP40.Text, "Error: P68 = " & CbBxP68.Text & "!", "P68 will be modified to 0.") Then
                    CbBxP68.SelectedIndex = Me.clc_index_ParaKlemmeXy(0)
                Else
                    rv = False
                End If
            End If
        Else
            If CbBxP68.SelectedIndex = Me.clc_index_ParaKlemmeXy(0) Then
                If showMessageResult("P40 = " & CbbxP40.Text, "Error: P68 = " & CbBxP68.Text & "!", "P68 will be modified to 23.") Then
                    CbBxP68.SelectedIndex = Me.clc_index_ParaKlemmeXy(23)
                Else
                    rv = False
                End If
            End If
        End If
        ' P40 at 2 or 3 pins P69 to value 13. This runs before the CheckKlemmeXY call for P69,
        ' which therefore sees the corrected value.
        If CbbxP40.SelectedIndex = 2 Or CbbxP40.SelectedIndex = 3 Then
            If CbbxP69.SelectedIndex = Me.clc_index_ParaKlemmeXy(13) Then

            Else
                If showMessageResult("P40 = " & CbbxP40.Text, "Error: P69 = " & CbbxP69.Text & "!", "P69 will be modified to 13.") Then
                    CbbxP69.SelectedIndex = Me.clc_index_ParaKlemmeXy(13)
                Else
                    rv = False
                End If
            End If
        End If

        '''''''''''''''''''''''''''''''''''''''''''''''''''''''
        ''Check P69 - P72
        '''''''''''''''''''''''''''''''''''''''''''''''''''''''
        Me.CheckKlemmeXY(CbbxP69, "P69", rv)
        ' P70–P73 each get the same CheckKlemmeXY call with their control, their label and rv. The
        ' family-specific rules for P72 and P73 follow their calls.
        Me.CheckKlemmeXY(CbbxP70, "P70", rv)
        Me.CheckKlemmeXY(CbbxP71, "P71", rv)
        Me.CheckKlemmeXY(CbbxP72, "P72", rv)
        ' Value 21 on P72 and value 22 on P73 are kept only on BCU560. On BCU565 and BCU580 they
        ' are offered a reset to value 0.
        If Me.Text.Contains("(BCU565") Or Me.Text.Contains("(BCU580") Then
            If CbbxP72.SelectedIndex <> Me.clc_index_ParaKlemmeXy(21) Then
            Else
                If showMessageResult("No BCU 560", "Error: P72 = " & Me.CbbxP72.Text & "!", "P72 will be modified to 0.") Then
                    CbbxP72.SelectedIndex = Me.clc_index_ParaKlemmeXy(0)
                Else
                    rv = False
                End If
            End If
        End If

        Me.CheckKlemmeXY(CbbxP73, "P73", rv)
        If Me.Text.Contains("(BCU565") Or Me.Text.Contains("(BCU580") Then
            If CbbxP73.SelectedIndex <> Me.clc_index_ParaKlemmeXy(22) Then
            Else
                If showMessageResult("No BCU 560", "Error: P73 = " & Me.CbbxP73.Text & "!", "P73 will be modified to 0.") Then
                    CbbxP73.SelectedIndex = Me.clc_index_ParaKlemmeXy(0)
                Else
                    rv = False
                End If
            End If
        End If

        ' The two values must come as a pair: P73 at 22 needs P72 at 21, and P72 at 21 needs P73
        ' at 22. On BCU560 with P72 = 21 and P73 = 5, the second test fails and P73 is offered 22.
        ' On BCU565/580, accepted resets above leave neither value set, so both tests pass.
        If CbbxP73.SelectedIndex = Me.clc_index_ParaKlemmeXy(22) And CbbxP72.SelectedIndex <> Me.clc_index_ParaKlemmeXy(21) Then
            If showMessageResult("P72/P73", "Error: P72 = " & Me.CbbxP72.Text & "!", "P72 will be modified to 21.") Then
                CbbxP72.SelectedIndex = Me.clc_index_ParaKlemmeXy(21)
            Else
                rv = False
            End If

        End If
        If CbbxP73.SelectedIndex <> Me.clc_index_ParaKlemmeXy(22) And CbbxP72.SelectedIndex = Me.clc_index_ParaKlemmeXy(21) Then
            If showMessageResult("P72/P73", "Error: P73 = " & CbbxP73.Text & "!", "P73 will be modified to 22.") Then
                CbbxP73.SelectedIndex = Me.clc_index_ParaKlemmeXy(22)
            Else
                rv = False
            End If

        End If
        '''''''''''''''''''''''''''''''''''''''''''''''''''''''
        ''Check P75
        '''''''''''''''''''''''''''''''''''''''''''''''''''''''
        If CbbxP40.SelectedIndex = 0 Or CbbxP40.SelectedIndex = 2 Or CbbxP40.SelectedIndex = 4 Or CbbxP40.SelectedIndex = 5 Then
            ' P75 must be 0 when P40 is at 0, 2, 4 or 5, and below index 2 when P40 is at 3. P40
            ' at 1 leaves P75 unchecked.
            If CbbxP75.SelectedIndex = 0 Then

            Else
                If showMessageResult("P40 = " & CbbxP40.Text, "Error: P75 = " & CbbxP75.Text & "!", "P75 will be modified to 0.") Then
                    CbbxP75.SelectedIndex = 0
                Else
                    rv = False
                End If
            End If
        End If

        If CbbxP40.SelectedIndex = 3 Then
            If CbbxP75.SelectedIndex < 2 Then

            Else
                If showMessageResult("P40 = " & CbbxP40.Text, "Error: P75 = " & CbbxP75.Text & "!", "P75 will be modified to 0.") Then
                    CbbxP75.SelectedIndex = 0
                Else
                    rv = False
                End If
            End If
        End If

        '''''''''''''''''''''''''''''''''''''''''''''''''''''''
        ''Check P80
        '''''''''''''''''''''''''''''''''''''''''''''''''''''''
        If CbbxP80.SelectedIndex = 0 Then
            ' With P80 at index 0, a nonzero P75 is first offered a reset of P75 itself. If that
            ' is accepted, P75 is 0 and the next block passes.
            If CbbxP75.SelectedIndex = 0 Then

            Else
                If showMessageResult("P80 = " & CbbxP80.Text, "Error: P75 = " & CbbxP75.Text & "!", "P75 will be modified to 0.") Then
                    CbbxP75.SelectedIndex = 0
                Else
                    rv = False
                End If
            End If
        End If

        ' This block can fire only if the P75 reset above was declined. It then offers moving P80
        ' to index 1 instead, and declining again leaves rv False.
        If CbbxP80.SelectedIndex = 0 Then
            If CbbxP75.SelectedIndex = 0 Then

            Else
                If showMessageResult("P75 = " & CbbxP75.Text, "Error: P80 = " & CbbxP80.Text & "!", "P80 will be modified to 1.") Then
                    CbbxP80.SelectedIndex = 1
                Else
                    rv = False
                End If
            End If
        End If
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''


        Return rv

    End Function
#End Region


End Class
