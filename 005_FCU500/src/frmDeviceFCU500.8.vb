Partial Public Class frmDeviceFCU500
    Inherits System.Windows.Forms.Form

    Private Sub set_default_Paras()

        ' Indexes assume the fixed item order of each combo box. An index beyond the item count
        ' raises ArgumentOutOfRangeException.
        ParamCombo10.SelectedIndex = 2 'P10 disabled
        ParamCombo12.SelectedIndex = 2 'P12 disabled
        ParamCombo13.SelectedIndex = 2 'P13 disabled
        ParamCombo15.SelectedIndex = 2 'P15 disabled
        ParamCombo19.SelectedIndex = 0 'P19 disabled
        If Me.Text.IndexOf("H1") > -1 Then CbbxP20.SelectedIndex = 1 Else CbbxP20.SelectedIndex = 0 'P20 based on device type
        CbbxP22.SelectedIndex = 0 'P22 disabled
        ' The pair 1, 244 is the same split of 1*256 + 244 = 500. myDevice must be set before this
        ' runs.
        TxtBxP23.Text = myDevice.clc_temp(1, 244, True).ToString ': -11.00dC/10=-27.1F
        ' The raw value is split into high and low byte for clc_temp: 10232 \ 256 = 39 and 10232
        ' Mod 256 = 248, since 39*256 + 248 = 10232.
        TxtBxP24.Text = myDevice.clc_temp(10232 \ 256, (10232 Mod 256), False).ToString ': 1023.2dC/10=2109.8F
        ' Same split: 6232 = 24*256 + 88, so clc_temp gets 24 and 88.
        TxtBxP25.Text = myDevice.clc_temp(6232 \ 256, (6232 Mod 256), False).ToString ': 623.2dC/10=1153.8F
        TxtBxP26.Text = myDevice.clc_temp(1, 244, True).ToString ': -11.00dC/10=-27.1F
        CbbxP27.SelectedIndex = 1 'P27 disabled
        CbbxP29.SelectedIndex = 1 'P29 disabled
        TxtBxP30.Text = "0" 'P30 default
        CbbxP31.SelectedIndex = 2 'P31 disabled
        CbbxP32.SelectedIndex = 1 'P32 disabled
        TxtBxP34.Text = "6000" 'P34 default =6s
        CbbxP35.SelectedIndex = 2 'P35 disabled
        TxtBxP37.Text = "6000" 'P37 default =6s
        CbbxP38.SelectedIndex = 1 'P38 disabled
        ' The title is searched for substrings, case-sensitive. "F1" is tested first, so a title
        ' holding both "F1" and "F2" gets index 1.
        If Me.Text.IndexOf("F1") > -1 Then
            CbbxP40.SelectedIndex = 1 'extended lookup
        ElseIf Me.Text.IndexOf("F2") > -1 Then
            CbbxP40.SelectedIndex = 3 'extended lookup
        Else
            CbbxP40.SelectedIndex = 0 'P40 disabled, default
        End If
        CbbxP41.SelectedIndex = 0  'P41 disabled
        TxtBxP42.Text = "30" ':3.0dC/min 5.4°F/min
        TxtBxP44.Text = "0"
        TxtBxP45.Text = "0"
        ' Reads CbbxP40, so it must stay below the P40 block. P46 is enabled only when P40 is not
        ' index 0 and the title has no "F0".
        If Me.Text.IndexOf("F0") > -1 Or CbbxP40.SelectedIndex = 0 Then CbbxP46.SelectedIndex = 0 Else CbbxP46.SelectedIndex = 1 ': disabled||Enabled
        TxtBxP47.Text = "60" ':60s 
        ParamCombo51.SelectedIndex = 0 'disabled
        ParamCombo53.SelectedIndex = 0 'disabled
        ' P54 reads P53 and P55 reads P54, so these three lines must keep this order.
        If ParamCombo53.SelectedIndex = 2 Then ParamCombo54.SelectedIndex = 1 Else ParamCombo54.SelectedIndex = 0
        If ParamCombo54.SelectedIndex = 1 Then ParamTextBox55.Text = "2" Else ParamTextBox55.Text = "0" ':0.2°C=0.4°F
        ParamTextBox56.Text = "10" ':1dC/°K 10dF/°K
        ParamTextBox57.Text = "10" ':1dC/°K 10dF/°K
        ParamTextBox59.Text = "2" ':0.2dC 0.4dF
        TxtBxP60.Text = "2" ':0.2dC 0.4dF
        ParamTextBox62.Text = "0" ':0.0s
        ParamTextBox63.Text = "0" ':0.0s/dC 0.0s/dF
        ParamTextBox65.Text = "0" ':-0.0dC/min -0.0dF/min
        ParamCombo67.SelectedIndex = 1 'disabled
        ' Depends on P40 and P41 set above. Index 3 for P40 only comes from a title with "F2" and
        ' without "F1".
        If CbbxP40.SelectedIndex = 3 And CbbxP41.SelectedIndex = 0 Then ParamCombo69.SelectedIndex = 1 Else ParamCombo69.SelectedIndex = 0
        ParamCombo70.SelectedIndex = 0 'disabled
        ' Both spellings of the type name in the title select index 1.
        If Me.Text.IndexOf("FCU505") > -1 Or Me.Text.IndexOf("FCU 505") > -1 Then ParamCombo71.SelectedIndex = 1 Else ParamCombo71.SelectedIndex = 0
        ParamCombo72.SelectedIndex = 2 'disabled
        ParamCombo73.SelectedIndex = 0 'disabled
        ParamCombo75.SelectedIndex = 0 'disabled
        CbbxP80.SelectedIndex = 1 'P80 disabled
        ' Runs last, so locked fields get the values from Set_Default_Disabled_Paras. For a
        ' disabled control these can differ from the values above: P34 and P37 become "0", P35
        ' gets index 0, and P20 gets index 0 whatever the title holds.
        Set_Default_Disabled_Paras()
        Set_Temperature_Unit()
    End Sub

    ''' <summary>
    ''' Resets every control with Enabled = False to a fixed default, so values the user cannot edit
    ''' stay at known values. P32, P38, P40, P69 and P70 are also reset when they show "--", even if
    ''' enabled.
    ''' </summary>
    Private Sub Set_Default_Disabled_Paras()
        'hidden and disabled parameter
        If ParamCombo10.Enabled = False Then ParamCombo10.SelectedIndex = 2 'P10 disabled
        If ParamCombo12.Enabled = False Then ParamCombo12.SelectedIndex = 2 'P12 disabled
        If ParamCombo13.Enabled = False Then ParamCombo13.SelectedIndex = 2 'P13 disabled
        If ParamCombo15.Enabled = False Then ParamCombo15.SelectedIndex = 2 'P15 disabled
        If ParamCombo19.Enabled = False Then ParamCombo19.SelectedIndex = 0 'P19 disabled
        If CbbxP20.Enabled = False Then CbbxP20.SelectedIndex = 0
        If CbbxP22.Enabled = False Then CbbxP22.SelectedIndex = 0 'P22 disabled
        If TxtBxP23.Enabled = False Then TxtBxP23.Text = myDevice.clc_temp(1, 244, True).ToString ': -11.00dC/10=-27.1F
        If TxtBxP24.Enabled = False Then TxtBxP24.Text = myDevice.clc_temp(10232 \ 256, (10232 Mod 256), False).ToString ': 1023.2dC/10=2109.8F
        If TxtBxP25.Enabled = False Then TxtBxP25.Text = myDevice.clc_temp(6232 \ 256, (6232 Mod 256), False).ToString ': 623.2dC/10=1153.8F
        If TxtBxP26.Enabled = False Then TxtBxP26.Text = myDevice.clc_temp(1, 244, True).ToString ': -11.00dC/10=-27.1F
        If CbbxP27.Enabled = False Then CbbxP27.SelectedIndex = 1 'P27 disabled
        If CbbxP29.Enabled = False Then CbbxP29.SelectedIndex = 1 'P29 disabled
        If TxtBxP30.Enabled = False Then TxtBxP30.Text = "0" 'P30 default
        If CbbxP31.Enabled = False Then CbbxP31.SelectedIndex = 2 'P31 disabled
        If CbbxP32.Enabled = False Then CbbxP32.SelectedIndex = 1 'P32 disabled
        If CbbxP32.Text = "--" Then CbbxP32.SelectedIndex = 1 ': disabled
        If TxtBxP34.Enabled = False Then TxtBxP34.Text = "0"
        If CbbxP35.Enabled = False Then CbbxP35.SelectedIndex = 0 'P35 disabled
        If TxtBxP37.Enabled = False Then TxtBxP37.Text = "0"
        If CbbxP38.Enabled = False Then CbbxP38.SelectedIndex = 1 'P38 disabled
        If CbbxP38.Text = "--" Then CbbxP38.SelectedIndex = 1 ': disabled
        If CbbxP40.Enabled = False Then CbbxP40.SelectedIndex = 0 'P40 disabled, default
        ' P40 must be settled before P46 below reads it.
        If CbbxP40.Text = "--" Then CbbxP40.SelectedIndex = 0
        If CbbxP41.Enabled = False Then CbbxP41.SelectedIndex = 0 'P41 disabled
        If TxtBxP42.Enabled = False Then TxtBxP42.Text = "30" ':3.0dC/min 5.4°F/min
        If TxtBxP44.Enabled = False Then TxtBxP44.Text = "0"
        If TxtBxP45.Enabled = False Then TxtBxP45.Text = "0"
        If CbbxP46.Enabled = False Then
            If Me.Text.IndexOf("F0") > -1 Or CbbxP40.SelectedIndex = 0 Then CbbxP46.SelectedIndex = 0 Else CbbxP46.SelectedIndex = 1 ': disabled||Enabled
        End If
        If TxtBxP47.Enabled = False Then TxtBxP47.Text = "60" ':60s 
        If ParamCombo51.Enabled = False Then ParamCombo51.SelectedIndex = 0 'disabled
        If ParamCombo53.Enabled = False Then ParamCombo53.SelectedIndex = 0 'disabled
        If ParamCombo54.Enabled = False Then ParamCombo54.SelectedIndex = 0
        If ParamTextBox55.Enabled = False Then ParamTextBox55.Text = "0"
        If ParamTextBox56.Enabled = False Then ParamTextBox56.Text = "10" ':1dC/°K 10dF/°K
        If ParamTextBox57.Enabled = False Then ParamTextBox57.Text = "10" ':1dC/°K 10dF/°K
        If ParamTextBox59.Enabled = False Then ParamTextBox59.Text = "2" ':0.2dC 0.4dF
        If TxtBxP60.Enabled = False Then TxtBxP60.Text = "2" ':0.2dC 0.4dF
        If ParamTextBox62.Enabled = False Then ParamTextBox62.Text = "0" ':0.0s
        If ParamTextBox63.Enabled = False Then ParamTextBox63.Text = "0" ':0.0s/dC 0.0s/dF
        If ParamTextBox65.Enabled = False Then ParamTextBox65.Text = "0" ':-0.0dC/min -0.0dF/min
        If ParamCombo67.Enabled = False Then ParamCombo67.SelectedIndex = 1 'disabled
        If ParamCombo69.Enabled = False Then ParamCombo69.SelectedIndex = 0
        If ParamCombo69.Text = "--" Then ParamCombo69.SelectedIndex = 0
        If ParamCombo70.Enabled = False Then ParamCombo70.SelectedIndex = 0 'disabled
        If ParamCombo70.Text = "--" Then ParamCombo70.SelectedIndex = 0 'disabled
        If ParamCombo71.Enabled = False Then
            If Me.Text.IndexOf("FCU505") > -1 Or Me.Text.IndexOf("FCU 505") > -1 Then
                ParamCombo71.SelectedIndex = 1
            Else
                ParamCombo71.SelectedIndex = 0
            End If
        End If
        If ParamCombo72.Enabled = False Then ParamCombo72.SelectedIndex = 2 'disabled
        If ParamCombo73.Enabled = False Then ParamCombo73.SelectedIndex = 0 'disabled
        If ParamCombo75.Enabled = False Then ParamCombo75.SelectedIndex = 0 'disabled
        If CbbxP80.Enabled = False Then CbbxP80.SelectedIndex = 1 'P80 disabled
    End Sub

    ''' <summary>
    ''' Empty text returns False with no message. Zero passes. A negative value shows a message,
    ''' moves focus back to the box and returns False. Non-numeric text returns False with no
    ''' message. CInt rounds a decimal entry to a whole number.
    ''' </summary>
    Private Function Check_textBox(ByRef aBox As TextBox) As Boolean
        'return true, the contents in textbox can be transfered to integer values
        'otherwise return false;
        Dim btmp As Boolean = False

        If aBox.Text <> "" Then
            btmp = True
            Dim avalue As Integer
            Try
                avalue = CInt(aBox.Text)
            Catch ex As InvalidCastException
                Return False
            End Try
            If avalue < 0 Then
                MessageBox.Show("Parametervalue is missing")
                aBox.Focus()
                btmp = False
            End If
        End If

        Check_textBox = btmp
    End Function

    ''' <summary>
    ''' Joins the three texts on separate lines. Returns True only when the user answers Yes.
    ''' </summary>
    Private Function showMessageResult(Text1 As String, text2 As String, text3 As String) As Boolean
        ' message results
        Dim message As String = Text1 + vbCrLf
        message = message + text2 + vbCrLf
        message = message + text3
        Dim caption As String = "Wrong parameter settings"
        Dim buttons As MessageBoxButtons = MessageBoxButtons.YesNo
        Dim result As DialogResult

        result = MessageBox.Show(message, caption, buttons)

        Return result = DialogResult.Yes
    End Function
End Class
