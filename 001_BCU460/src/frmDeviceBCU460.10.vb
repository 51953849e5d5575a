' Validates the BCU interface parameters on this form. Each check compares a combo box selection
' against related selections (the F00x function boxes, O2, O3, I020, A016) or against the hardware
' text in TxtBxHWPara1, and lets anything on an allowed list through. For a disallowed value,
' showMessageResult offers to set a replacement index. If the user declines, the value stays and a
' shared Boolean is set to False, and the caller receives that flag by reference.
' checkInterfacePara runs the I020 to I074 checks in a fixed order and sends I061 to I074 through
' checkInputPara, which gets its replacement values from getDefaultParaValue.
Imports PrideToInterfaces
Imports Microsoft.VisualBasic

Partial Public Class frmDeviceBCU460
    Inherits System.Windows.Forms.Form
    Implements iSetLanguage

    ''' <summary>
    ''' Checks one A10x box against the interface selector cbbxI0xx and the F001/F003 function
    ''' settings, then checks A016 against A101, A102 and A103. A refused correction or an
    ''' unsupported setting sets result to False, and a passing check never sets it back to True, so
    ''' the caller can chain several calls on one flag.
    ''' </summary>
    Private Sub checkA10x(ByRef cbbxI0xx As ComboBox, ByRef cbbxA10x As ComboBox, ByRef lblA10x As Label, ByRef result As Boolean)
        ' The selector must point at this output: index 1 needs a label containing "A101", index 2
        ' "A102" and index 3 "A103". CbBxA101 must also be below 57. Otherwise the ElseIf at the
        ' bottom applies.
        If ((cbbxI0xx.SelectedIndex = 1 And lblA10x.Text.Contains("A101")) Or
            (cbbxI0xx.SelectedIndex = 2 And lblA10x.Text.Contains("A102")) Or
            (cbbxI0xx.SelectedIndex = 3 And lblA10x.Text.Contains("A103"))) And
            CbBxA101.SelectedIndex < 57 Then
            ' Because And binds tighter than Or, this is an Or of eight tests, and repeated terms
            ' change nothing. F001=0 allows A outside 48..53, F001=1 allows A<57, F001=2 allows
            ' A<>53, and F001=3 allows A outside 48..52. F003=0 allows 38..53, F003=1 allows A<54,
            ' F003=2 allows 0 or above 37, and F003=3 allows A<57. Example: F001=1, F003=0, A=60
            ' meets none of these, so the reset-to-0 dialog appears.
            If (CbBxF001.SelectedIndex = 0 And (cbbxA10x.SelectedIndex < 48 Or cbbxA10x.SelectedIndex > 53)) Or
                (CbBxF003.SelectedIndex = 0 And cbbxA10x.SelectedIndex > 37 And cbbxA10x.SelectedIndex < 54) Or
                (CbBxF001.SelectedIndex = 0 And (cbbxA10x.SelectedIndex < 48 Or cbbxA10x.SelectedIndex > 53)) Or (CbBxF003.SelectedIndex = 1 And cbbxA10x.SelectedIndex < 54) Or
                (CbBxF001.SelectedIndex = 0 And (cbbxA10x.SelectedIndex < 48 Or cbbxA10x.SelectedIndex > 53)) Or (CbBxF003.SelectedIndex = 2 And (cbbxA10x.SelectedIndex = 0 Or cbbxA10x.SelectedIndex > 37)) Or
                (CbBxF001.SelectedIndex = 0 And (cbbxA10x.SelectedIndex < 48 Or cbbxA10x.SelectedIndex > 53)) Or (CbBxF003.SelectedIndex = 3 And cbbxA10x.SelectedIndex < 57) Or
                (CbBxF001.SelectedIndex = 1 And cbbxA10x.SelectedIndex < 57) Or
                (CbBxF003.SelectedIndex = 0 And cbbxA10x.SelectedIndex > 37 And cbbxA10x.SelectedIndex < 54) Or
                (CbBxF001.SelectedIndex = 1 And cbbxA10x.SelectedIndex < 57) Or (CbBxF003.SelectedIndex = 1 And cbbxA10x.SelectedIndex < 54) Or
                (CbBxF001.SelectedIndex = 1 And cbbxA10x.SelectedIndex < 57) Or (CbBxF003.SelectedIndex = 2 And (cbbxA10x.SelectedIndex = 0 Or cbbxA10x.SelectedIndex > 37)) Or
                (CbBxF001.SelectedIndex = 1 And cbbxA10x.SelectedIndex < 57) Or (CbBxF003.SelectedIndex = 3 And cbbxA10x.SelectedIndex < 57) Or
                (CbBxF001.SelectedIndex = 2 And cbbxA10x.SelectedIndex <> 53) Or
                (CbBxF003.SelectedIndex = 0 And cbbxA10x.SelectedIndex > 37 And cbbxA10x.SelectedIndex < 54) Or
                (CbBxF001.SelectedIndex = 2 And cbbxA10x.SelectedIndex <> 53) Or (CbBxF003.SelectedIndex = 1 And cbbxA10x.SelectedIndex < 54) Or
                (CbBxF001.SelectedIndex = 2 And cbbxA10x.SelectedIndex <> 53) Or (CbBxF003.SelectedIndex = 2 And (cbbxA10x.SelectedIndex = 0 Or cbbxA10x.SelectedIndex > 37)) Or
                (CbBxF001.SelectedIndex = 2 And cbbxA10x.SelectedIndex <> 53) Or (CbBxF003.SelectedIndex = 3 And cbbxA10x.SelectedIndex < 57) Or
                (CbBxF001.SelectedIndex = 3 And (cbbxA10x.SelectedIndex < 48 Or cbbxA10x.SelectedIndex > 52)) Or
                (CbBxF003.SelectedIndex = 0 And cbbxA10x.SelectedIndex > 37 And cbbxA10x.SelectedIndex < 54) Or
                (CbBxF001.SelectedIndex = 3 And (cbbxA10x.SelectedIndex < 48 Or cbbxA10x.SelectedIndex > 52)) Or (CbBxF003.SelectedIndex = 1 And cbbxA10x.SelectedIndex < 54) Or
                (CbBxF001.SelectedIndex = 3 And (cbbxA10x.SelectedIndex < 48 Or cbbxA10x.SelectedIndex > 52)) Or (CbBxF003.SelectedIndex = 2 And (cbbxA10x.SelectedIndex = 0 Or cbbxA10x.SelectedIndex > 37)) Or
                (CbBxF001.SelectedIndex = 3 And (cbbxA10x.SelectedIndex < 48 Or cbbxA10x.SelectedIndex > 52)) Or (CbBxF003.SelectedIndex = 3 And cbbxA10x.SelectedIndex < 57) Then

            ElseIf showMessageResult("F001: " & CbBxF001.Text & ",     F003: " & CbBxF003.Text, "Error: " & lblA10x.Text & " = " & cbbxA10x.Text, lblA10x.Text & " will be modified to " & 0 & ".", Nothing) Then
                SetIndex(cbbxA10x, 0)
            Else
                ' The user declined the reset, so cbbxA10x keeps its value and the overall check
                ' fails.
                result = False
            End If

            ' These three A016 tests use the fixed A101, A102 and A103 boxes, not the parameter,
            ' so they run again on every call that reaches this branch. When A016 is index 1, an
            ' output at index 2, 3, 10 or 11 is offered a reset to 0.
            If cbbxA016.SelectedIndex = 1 And (CbBxA101.SelectedIndex = 2 Or CbBxA101.SelectedIndex = 3 Or CbBxA101.SelectedIndex = 10 Or CbBxA101.SelectedIndex = 11) Then
                If showMessageResult("A016: " & cbbxA016.Text, "Error: A101 = " & CbBxA101.Text & "!", "A101 will be modified to 0.", Nothing) Then
                    CbBxA101.SelectedIndex = 0
                Else
                    result = False
                End If
            End If
            If cbbxA016.SelectedIndex = 1 And (CbBxA102.SelectedIndex = 2 Or CbBxA102.SelectedIndex = 3 Or CbBxA102.SelectedIndex = 10 Or CbBxA102.SelectedIndex = 11) Then
                If showMessageResult("A016: " & cbbxA016.Text, "Error: A102 = " & CbBxA102.Text & "!", "A102 will be modified to 0.", Nothing) Then
                    CbBxA102.SelectedIndex = 0
                Else
                    result = False
                End If
            End If
            If cbbxA016.SelectedIndex = 1 And (CbBxA103.SelectedIndex = 2 Or CbBxA103.SelectedIndex = 3 Or CbBxA103.SelectedIndex = 10 Or CbBxA103.SelectedIndex = 11) Then
                If showMessageResult("A016: " & cbbxA016.Text, "Error: A103 = " & CbBxA103.Text & "!", "A103 will be modified to 0.", Nothing) Then
                    CbBxA103.SelectedIndex = 0
                Else
                    result = False
                End If
            End If
        ElseIf cbbxA10x.SelectedIndex <> 0 Then
            ' The selector does not point at this output, yet a non-zero value is set. The user
            ' only sees the message and gets no automatic correction, so the check fails.
            MessageBox.Show(msg("setNoSensorInterf"))
            result = False
        End If
    End Sub

    ''' <summary>
    ''' Runs every interface check, even after one has failed, so each conflict gets its own dialog.
    ''' Returns False if any offered correction was declined.
    ''' </summary>
    Private Function checkInterfacePara() As Boolean
        ' Setting SelectedIndex further down raises SelectedIndexChanged. While diaActive is set,
        ' any nested call returns at once with the default False and checks nothing.
        If diaActive Then
            Exit Function
        End If
        diaActive = True

        ' resValue holds the replacement index proposed in each dialog. It is reassigned before
        ' every use.
        Dim result As Boolean = True
        Dim resValue As Integer = 0
        'Start check O2 and I020 
        If (CbBxO2.SelectedIndex <> -1) And (CbBxParaIOI020.SelectedIndex <> -1) Then
            ' Allowed pairs are O2=0 with I020=0, O2=1 with I020 0 to 2, and O2=3 with I020 0 or
            ' 5. O2=2 matches no pair, so any I020 is flagged.
            If (CbBxO2.SelectedIndex = 0 And CbBxParaIOI020.SelectedIndex = 0) Or
            (CbBxO2.SelectedIndex = 1 And CbBxParaIOI020.SelectedIndex < 3) Or
            (CbBxO2.SelectedIndex = 3 And (CbBxParaIOI020.SelectedIndex = 0 Or CbBxParaIOI020.SelectedIndex = 5)) Then
                'pass
            Else
                ' The proposed I020 depends on O2: 0 gives 0, 1 gives 2 and 3 gives 5. Example:
                ' O2=1, I020=4 proposes 2. Any other O2 keeps the initial 0.
                If CbBxO2.SelectedIndex = 0 Then
                    resValue = 0
                ElseIf CbBxO2.SelectedIndex = 1 Then
                    resValue = 2
                ElseIf CbBxO2.SelectedIndex = 3 Then
                    resValue = 5
                End If
                If showMessageResult("Air actuator: " & CbBxO2.Text, "Error: " & lblI020.Text & " = " & CbBxParaIOI020.Text, lblI020.Text & " will be modified to " & resValue & ".", Nothing) Then
                    CbBxParaIOI020.SelectedIndex = resValue
                Else
                    result = False
                End If
            End If
        End If
        'End check O2 and I020
        'Start check "opt. Output" und I040
        If (CbBxO3.SelectedIndex <> -1) And (CbBxParaIOI040.SelectedIndex <> -1) Then
            ' Allowed pairs are O3=0 with I040=0, O3=1 with I040 0, 1 or 3, and O3=2 with I040 0
            ' or 2 and above. Every mismatch is offered 0.
            If (CbBxO3.SelectedIndex = 0 And CbBxParaIOI040.SelectedIndex = 0) Or
            (CbBxO3.SelectedIndex = 1 And (CbBxParaIOI040.SelectedIndex < 2 Or CbBxParaIOI040.SelectedIndex = 3)) Or
            (CbBxO3.SelectedIndex = 2 And (CbBxParaIOI040.SelectedIndex = 0 Or CbBxParaIOI040.SelectedIndex > 1)) Then
                'pass
            Else
                If showMessageResult("Optional output: " & CbBxO3.Text, "Error: " & lblI040.Text & " = " & CbBxParaIOI040.Text, lblI040.Text & " will be modified to " & 0 & ".", Nothing) Then
                    CbBxParaIOI040.SelectedIndex = 0
                Else
                    result = False
                End If
            End If
        End If
        'End check "opt. Output" und I040

        If CbBxParaIOI050.SelectedIndex <> -1 Then
            ' With "480" in the hardware text, indices up to 8 pass and 9 and above are flagged.
            ' Without it, 8 and above are flagged. So index 8 is rejected only on hardware without
            ' "480".
            If TxtBxHWPara1.Text.Contains("480") And CbBxParaIOI050.SelectedIndex < 9 Then
                'pass
            Else
                If CbBxParaIOI050.SelectedIndex >= 8 Then
                    If showMessageResult("BCU" & TxtBxHWPara1.Text, "Error: " & lblI050.Text & " = " & CbBxParaIOI050.Text, lblI050.Text & " will be modified to " & 6 & ".", Nothing) Then
                        CbBxParaIOI050.SelectedIndex = 6
                    Else
                        result = False
                    End If
                End If
            End If
        End If
        If CbBxParaIOI051.SelectedIndex <> -1 Then
            If TxtBxHWPara1.Text.Contains("480") And CbBxParaIOI051.SelectedIndex < 9 Then
                'pass
            Else
                If (CbBxParaIOI051.SelectedIndex >= 8) Then
                    If showMessageResult("BCU" & TxtBxHWPara1.Text, "Error: " & lblI051.Text & " = " & CbBxParaIOI051.Text, lblI051.Text & " will be modified to " & 1 & ".", Nothing) Then
                        CbBxParaIOI051.SelectedIndex = 1
                    Else
                        result = False
                    End If
                End If
            End If
        End If
        ' I052 to I054 have no -1 guard like I050 and I051. An empty selection of -1 still skips
        ' the dialog, because it is below 8.
        If TxtBxHWPara1.Text.Contains("480") And CbBxParaIOI052.SelectedIndex < 9 Then
            'pass
        Else
            If (CbBxParaIOI052.SelectedIndex >= 8) Then
                If showMessageResult("BCU" & TxtBxHWPara1.Text, "Error: " & lblI052.Text & " = " & CbBxParaIOI052.Text, lblI052.Text & " will be modified to " & 7 & ".", Nothing) Then
                    CbBxParaIOI052.SelectedIndex = 7
                Else
                    result = False
                End If
            End If
        End If
        If TxtBxHWPara1.Text.Contains("480") And CbBxParaIOI053.SelectedIndex < 9 Then
            'pass
        Else
            If (CbBxParaIOI053.SelectedIndex >= 8) Then
                ' The replacement for I053 is 7 when the hardware text contains "46", otherwise 8.
                If TxtBxHWPara1.Text.Contains("46") Then
                    resValue = 7
                Else
                    resValue = 8
                End If
                If showMessageResult("BCU" & TxtBxHWPara1.Text, "Error: " & lblI053.Text & " = " & CbBxParaIOI053.Text, lblI053.Text & " will be modified to " & resValue & ".", Nothing) Then
                    CbBxParaIOI053.SelectedIndex = resValue
                Else
                    result = False
                End If
            End If
        End If
        If TxtBxHWPara1.Text.Contains("480") And CbBxParaIOI054.SelectedIndex < 9 Then
            'pass
        Else
            If (CbBxParaIOI054.SelectedIndex >= 8) Then
                If showMessageResult("BCU" & TxtBxHWPara1.Text, "Error: " & lblI054.Text & " = " & CbBxParaIOI054.Text, lblI054.Text & " will be modified to " & 2 & ".", Nothing) Then
                    CbBxParaIOI054.SelectedIndex = 2
                Else
                    result = False
                End If
            End If
        End If
        ' All fourteen input checks share result by reference. A decline anywhere leaves it False,
        ' and the later checks still run.
        Call checkInputPara(CbBxParaIOI061, lblParaIOI061.Text, result)
        Call checkInputPara(CbBxParaIOI062, lblParaIOI062.Text, result)
        Call checkInputPara(CbBxParaIOI063, lblParaIOI063.Text, result)
        Call checkInputPara(CbBxParaIOI064, lblParaIOI064.Text, result)
        Call checkInputPara(CbBxParaIOI065, lblParaIOI065.Text, result)
        Call checkInputPara(CbBxParaIOI066, lblParaIOI066.Text, result)
        Call checkInputPara(CbBxParaIOI067, lblParaIOI067.Text, result)
        Call checkInputPara(CbBxParaIOI068, lblParaIOI068.Text, result)
        Call checkInputPara(CbBxParaIOI069, lblParaIOI069.Text, result)
        Call checkInputPara(CbBxParaIOI070, lblParaIOI070.Text, result)
        Call checkInputPara(CbBxParaIOI071, lblParaIOI071.Text, result)
        Call checkInputPara(CbBxParaIOI072, lblParaIOI072.Text, result)
        Call checkInputPara(CbBxParaIOI073, lblParaIOI073.Text, result)
        Call checkInputPara(CbBxParaIOI074, lblParaIOI074.Text, result)
        ' The flag is cleared only on this path, after all checks have finished.
        diaActive = False
        Return result
        'End checkInterfacePara()
    End Function

    ''' <summary>
    ''' Checks one input box (I061 to I074) against the allowed uses of its index, as labelled in
    ''' the comments of the condition. Nothing is checked while the hardware text is empty. lbl is
    ''' used only in the dialog text.
    ''' </summary>
    Private Sub checkInputPara(ByVal cbbx As ComboBox, ByVal lbl As String, ByRef result As Boolean)
        'check wheather no HW is chosen
        If TxtBxHWPara1.Text = "" Then
        ElseIf (cbbx.SelectedIndex = 0 Or ' Not used [0]
            (cbbx.SelectedIndex = 1 And (CbBxF003.SelectedIndex > 0 And CbBxF003.SelectedIndex < 4 Or CbBxF001.SelectedIndex > 0 And CbBxF001.SelectedIndex < 3)) Or  ' KTY 26-110 [1]
            (cbbx.SelectedIndex = 2 And (CbBxF003.SelectedIndex > 0 And CbBxF003.SelectedIndex < 4 Or CbBxF001.SelectedIndex > 0 And CbBxF001.SelectedIndex < 3)) Or  'PT 1000 [2]
            (cbbx.SelectedIndex = 3 And (CbBxF003.SelectedIndex > 0 And CbBxF003.SelectedIndex < 4 Or CbBxF001.SelectedIndex > 0 And CbBxF001.SelectedIndex < 3)) Or  'Ni 1000 -60-100 °C [3]
            (cbbx.SelectedIndex = 4) Or  ' Analog 0..10V [4]
            (cbbx.SelectedIndex = 5 And CbBxParaIOI020.SelectedIndex <> 0) Or  'Analog 2..10V [5]
            (cbbx.SelectedIndex = 6) Or  'Control discribed by AI [6]
            (CbBxParaIOI020.SelectedIndex > 0 And CbBxParaIOI020.SelectedIndex < 4 And cbbx.SelectedIndex = 7) Or  'DI: OI020=1, 2 or 3 [7]
            ((CbBxParaIOI020.SelectedIndex = 2 Or CbBxParaIOI020.SelectedIndex = 3) And cbbx.SelectedIndex = 8) Or  'DI: OI020=2 or 3  [8]
            (cbbx.SelectedIndex = 9) Or  'Setpoint adjusteble via Terminal without display [9]
            (TxtBxHWPara1.Text.Contains("480") And cbbx.SelectedIndex = 10) Or  'Setpoint adjusteble via Terminal with display [10]
            (cbbx.SelectedIndex = 11) Or  'Setpoint is fixed [11]
            (CbBxParaIOI020.SelectedIndex <> 0 And cbbx.SelectedIndex = 12) Or  'Setpoint adjusteble via A016  [12]
            (CbBxF004.SelectedIndex <> 0 And cbbx.SelectedIndex = 13) Or
            (CbBxF002.SelectedIndex <> 0 And cbbx.SelectedIndex = 14) Or
            (CbBxF002.SelectedIndex = 2 And CbBxHWPara8.SelectedIndex = 4 And cbbx.SelectedIndex = 15) Or
            (CbBxF002.SelectedIndex = 2 And CbBxHWPara8.SelectedIndex = 4 And cbbx.SelectedIndex = 16) Or
            (CbBxF002.SelectedIndex = 2 And cbbx.SelectedIndex = 17) Or
            (CbBxF006.SelectedIndex = 1 And CbBxHWPara8.SelectedIndex = 4 And cbbx.SelectedIndex = 18) Or
            (CbBxF005.SelectedIndex = 1 And cbbx.SelectedIndex = 19)
            ) Then
            'pass
        Else
            Dim resValue As Integer
            ' The proposed value depends on which box this is, looked up by control name, and
            ' sometimes on I020 or F003.
            resValue = getDefaultParaValue(cbbx.Name)
            ' Only indices 1 to 3, 5, 7, 8, 10 and 12 to 19 can fail the condition above. An index
            ' above 19 fails it but matches no Case, so it gets no dialog and result stays
            ' unchanged.
            Select Case cbbx.SelectedIndex
                Case 0, 4, 6, 9, 11
                Case 1, 2, 3
                    ' Sensor indices 1 to 3 pass only when F003 is 1 to 3 or F001 is 1 or 2. The
                    ' dialog is shown only if both function boxes have a selection.
                    If CbBxF003.SelectedIndex <> -1 And CbBxF001.SelectedIndex <> -1 Then
                        If showMessageResult("F003 and F001 = " & CbBxF003.Text, "Error: " & lbl & " = " & cbbx.Text, lbl & " will be modified to " & resValue.ToString & ".", Nothing) Then
                            cbbx.SelectedIndex = resValue
                        Else
                            result = False
                        End If
                    End If
                Case 5, 7, 8, 12
                    If CbBxParaIOI020.SelectedIndex <> -1 Then
                        If showMessageResult("I020 = " & CbBxParaIOI020.Text, "Error: " & lbl & " = " & cbbx.Text, lbl & " will be modified to " & resValue.ToString & ".", Nothing) Then
                            cbbx.SelectedIndex = resValue
                        Else
                            result = False
                        End If
                    End If
                Case 10
                    If showMessageResult("BCU" & TxtBxHWPara1.Text, "Error: " & lbl & " = " & cbbx.Text, lbl & " will be modified to " & resValue.ToString & " .", Nothing) Then
                        cbbx.SelectedIndex = resValue
                    Else
                        result = False
                    End If
                Case 13
                    If CbBxF004.SelectedIndex <> -1 Then
                        If showMessageResult("F004 = " & CbBxF004.Text, "Error: " & lbl & " = " & cbbx.Text, lbl & " will be modified to " & resValue.ToString & ".", Nothing) Then
                            cbbx.SelectedIndex = resValue
                        Else
                            result = False
                        End If
                    End If
                Case 14, 17
                    If CbBxF002.SelectedIndex <> -1 Then
                        If showMessageResult("F002 = " & CbBxF002.Text, "Error: " & lbl & " = " & cbbx.Text, lbl & " will be modified to " & resValue.ToString & ".", Nothing) Then
                            cbbx.SelectedIndex = resValue
                        Else
                            result = False
                        End If
                    End If
                Case 15, 16
                    If CbBxF002.SelectedIndex <> -1 And CbBxHWPara8.SelectedIndex <> -1 Then
                        ' This four-argument form puts the customised-version text second, so the
                        ' error and correction texts move one place later.
                        If showMessageResult("F002 = " & CbBxF002.Text, " Costumized Version" & CbBxHWPara8.Text, "Error: " & lbl & " = " & cbbx.Text, lbl & " will be modified to " & resValue.ToString & ".") Then
                            cbbx.SelectedIndex = resValue
                        Else
                            result = False
                        End If
                    End If
                Case 18
                    If CbBxF006.SelectedIndex <> -1 And CbBxHWPara8.SelectedIndex <> -1 Then
                        If showMessageResult("F006 = " & CbBxF006.Text, " Costumized Version" & CbBxHWPara8.Text, "Error: " & lbl & " = " & cbbx.Text, lbl & " will be modified to " & resValue.ToString & ".") Then
                            cbbx.SelectedIndex = resValue
                        Else
                            result = False
                        End If
                    End If
                Case 19
                    If CbBxF005.SelectedIndex <> -1 Then
                        If showMessageResult("F005 = " & CbBxF005.Text, "Error: " & lbl & " = " & cbbx.Text, lbl & " will be modified to " & resValue.ToString & ".", Nothing) Then
                            cbbx.SelectedIndex = resValue
                        Else
                            result = False
                        End If
                    End If
            End Select
        End If
    End Sub
    ''' <summary>
    ''' Maps a control name to its replacement index. Names not listed, including I065 to I067 and
    ''' I072 to I074, give 0.
    ''' </summary>
    Private Function getDefaultParaValue(ByVal cbbxName As String) As Integer
        getDefaultParaValue = 0
        Select Case cbbxName
            Case CbBxParaIOI065.Name, CbBxParaIOI066.Name, CbBxParaIOI067.Name, CbBxParaIOI072.Name, CbBxParaIOI073.Name, CbBxParaIOI074.Name
                getDefaultParaValue = 0
            Case CbBxParaIOI061.Name
                Return 9
            Case CbBxParaIOI062.Name
                Return 11
            Case CbBxParaIOI063.Name
                ' I063 and I064 fall back to 12 and 5, which the input check accepts only while
                ' I020 is non-zero. Otherwise they fall back to 0 (not used).
                If CbBxParaIOI020.SelectedIndex <> 0 Then
                    Return 12
                Else
                    Return 0
                End If
            Case CbBxParaIOI064.Name
                If CbBxParaIOI020.SelectedIndex <> 0 Then
                    Return 5
                Else
                    Return 0
                End If
            Case CbBxParaIOI068.Name
                Return 4
            Case CbBxParaIOI069.Name
                ' Example: for I069 with F003=2 the result is 1, and with F003=0 it is 0, because
                ' sensor index 1 would then be rejected unless F001 is 1 or 2.
                If CbBxF003.SelectedIndex <> 0 Then
                    Return 1
                Else
                    Return 0
                End If
            Case CbBxParaIOI070.Name
                If CbBxF003.SelectedIndex <> 0 Then
                    Return 2
                Else
                    Return 0
                End If
            Case CbBxParaIOI071.Name
                If CbBxF003.SelectedIndex <> 0 Then
                    Return 3
                Else
                    Return 0
                End If
        End Select
    End Function
    Private Sub CheckKlemmeXY(ByRef aCbbx As ComboBox, ss As String, ByRef bResult As Boolean)
    End Sub

End Class
