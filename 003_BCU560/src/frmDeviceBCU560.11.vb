' This partial form class moves burner parameters between the dialog's controls and
' myDevice.K5Paras, with each parameter keyed by an info number. set_default_Paras fills the
' controls with starting values. validate_Paras checks the controls tab by tab and stops at the
' first failure. Paras_from_dlg then writes each control's value through ConvertToWritedata.
' Paras_from_dlg converts text with CDbl, which throws on empty, "??" or non-numeric text, so it
' should only run after validate_Paras has returned True. The info numbers in validate_Paras and
' the Select Case in Paras_from_dlg pair the same controls with the same numbers.
Imports PrideToInterfaces.Types
Imports PrideToInterfaces

Partial Public Class frmDeviceBCU560
    Inherits Form
    Implements iSetLanguage
#Region "Paras_to_dlg"

    ''' <summary>
    ''' Walks ViewItemInfonumber in array order and passes each item's info number, plus a value
    ''' from its control, to ConvertToWritedata. Combo boxes pass their SelectedIndex, so -1 is
    ''' passed when nothing is selected. Text boxes pass their text converted with CDbl. An empty
    ''' array writes nothing.
    ''' </summary>
    Private Sub Paras_from_dlg()
        Dim ax As Integer
        Dim ndx As Integer
        For ndx = 0 To myDevice.K5Paras.ViewItemInfonumber.Length - 1
            Dim wDataItem As clsViewItemInfonumber
            wDataItem = myDevice.K5Paras.ViewItemInfonumber(ndx)
            ax = wDataItem.InfoNumber
            Select Case ax
                Case 4249
                    myDevice.K5Paras.ConvertToWritedata(wDataItem.InfoNumber, cbbxP78.SelectedIndex)
                Case 3122
                    myDevice.K5Paras.ConvertToWritedata(wDataItem.InfoNumber, CbbxP79.SelectedIndex)
                Case 4246
                    myDevice.K5Paras.ConvertToWritedata(wDataItem.InfoNumber, CbbxP04.SelectedIndex)
                Case 3110
                    myDevice.K5Paras.ConvertToWritedata(wDataItem.InfoNumber, CDbl(TxtBxP01.Text))
                Case 3111
                    myDevice.K5Paras.ConvertToWritedata(wDataItem.InfoNumber, CDbl(TxtBxP02.Text))
                Case 3116
                    myDevice.K5Paras.ConvertToWritedata(wDataItem.InfoNumber, CbbxP07.SelectedIndex)
                Case 3117
                    myDevice.K5Paras.ConvertToWritedata(wDataItem.InfoNumber, CbBxP08.SelectedIndex)
                Case 3128
                    ' TxtBxP94 is refreshed from the combo's selected item before conversion, so
                    ' the value written matches what validate_Paras checked under 3128. The combo
                    ' therefore overrides anything typed into the text box. If the selected item's
                    ' text is not numeric, CDbl throws here.
                    TxtBxP94.Text = CStr(CbbxP94.SelectedItem)
                    myDevice.K5Paras.ConvertToWritedata(wDataItem.InfoNumber, CDbl(TxtBxP94.Text))
                Case 3129
                    myDevice.K5Paras.ConvertToWritedata(wDataItem.InfoNumber, CDbl(TxtBxP95.Text))
                Case 3130
                    ' Same pattern as 3128: the selected item of cbbxP96 replaces TxtBxP96.Text,
                    ' and that number is written under 3130.
                    TxtBxP96.Text = CStr(cbbxP96.SelectedItem)
                    myDevice.K5Paras.ConvertToWritedata(wDataItem.InfoNumber, CDbl(TxtBxP96.Text))
                Case 3131
                    myDevice.K5Paras.ConvertToWritedata(wDataItem.InfoNumber, CDbl(TxtBxP97.Text))
                Case 3139
                    ' Only CbbxP06 is read for 3139, even though the defaults also set
                    ' CbbxP06_dyn.
                    myDevice.K5Paras.ConvertToWritedata(wDataItem.InfoNumber, CbbxP06.SelectedIndex)
                Case 3118
                    myDevice.K5Paras.ConvertToWritedata(wDataItem.InfoNumber, cbbxP09.SelectedIndex)
                Case 3802
                    myDevice.K5Paras.ConvertToWritedata(wDataItem.InfoNumber, CbbxP19.SelectedIndex)
                Case 3800
                    myDevice.K5Paras.ConvertToWritedata(wDataItem.InfoNumber, CbbxP15.SelectedIndex)
                Case 3114
                    myDevice.K5Paras.ConvertToWritedata(wDataItem.InfoNumber, CbbxP16.SelectedIndex)
                Case 4327
                    myDevice.K5Paras.ConvertToWritedata(wDataItem.InfoNumber, CDbl(TxtBxP28.Text))
                Case 3807
                    myDevice.K5Paras.ConvertToWritedata(wDataItem.InfoNumber, CDbl(TxtBxP34.Text))
                Case 3808
                    myDevice.K5Paras.ConvertToWritedata(wDataItem.InfoNumber, CbbxP35.SelectedIndex)
                Case 3143
                    myDevice.K5Paras.ConvertToWritedata(wDataItem.InfoNumber, CDbl(TxtBxP36.Text))
                Case 3144
                    myDevice.K5Paras.ConvertToWritedata(wDataItem.InfoNumber, CDbl(TxtBxP39.Text))
                Case 3810
                    myDevice.K5Paras.ConvertToWritedata(wDataItem.InfoNumber, CbbxP40.SelectedIndex)
                Case 3811
                    myDevice.K5Paras.ConvertToWritedata(wDataItem.InfoNumber, CbbxP41.SelectedIndex)
                Case 3812
                    myDevice.K5Paras.ConvertToWritedata(wDataItem.InfoNumber, CDbl(TxtBxP42.Text))
                Case 3142
                    myDevice.K5Paras.ConvertToWritedata(wDataItem.InfoNumber, CbbxP43.SelectedIndex)
                Case 3813
                    myDevice.K5Paras.ConvertToWritedata(wDataItem.InfoNumber, CDbl(TxtBxP44.Text))
                Case 3136
                    myDevice.K5Paras.ConvertToWritedata(wDataItem.InfoNumber, CbBxP48.SelectedIndex)
                Case 3137
                    myDevice.K5Paras.ConvertToWritedata(wDataItem.InfoNumber, CbbxP49.SelectedIndex)
                Case 4354
                    myDevice.K5Paras.ConvertToWritedata(wDataItem.InfoNumber, CbbxP50.SelectedIndex)
                Case 3816
                    myDevice.K5Paras.ConvertToWritedata(wDataItem.InfoNumber, CbbxP51.SelectedIndex)
                Case 4248
                    myDevice.K5Paras.ConvertToWritedata(wDataItem.InfoNumber, CbbxP52.SelectedIndex)
                Case 3820
                    myDevice.K5Paras.ConvertToWritedata(wDataItem.InfoNumber, CDbl(TxtBxP56.Text))
                Case 3822
                    myDevice.K5Paras.ConvertToWritedata(wDataItem.InfoNumber, CDbl(TxtBxP59.Text))
                Case 3126
                    myDevice.K5Paras.ConvertToWritedata(wDataItem.InfoNumber, CDbl(TxtBxP61.Text))
                Case 3127
                    myDevice.K5Paras.ConvertToWritedata(wDataItem.InfoNumber, CDbl(TxtBxP62.Text))
                Case 4328
                    myDevice.K5Paras.ConvertToWritedata(wDataItem.InfoNumber, CbBxP64.SelectedIndex)
                Case 3140
                    myDevice.K5Paras.ConvertToWritedata(wDataItem.InfoNumber, CbbxP67.SelectedIndex)
                Case 2665
                    ' For info numbers 2660 to 2665, the value written is not the raw
                    ' SelectedIndex. It is the result of get_value_ParaKlemmeXy_byIndex for that
                    ' combo and index, converted to Double.
                    myDevice.K5Paras.ConvertToWritedata(wDataItem.InfoNumber, CDbl(get_value_ParaKlemmeXy_byIndex(CbBxP68, CbBxP68.SelectedIndex)))
                Case 2660
                    myDevice.K5Paras.ConvertToWritedata(wDataItem.InfoNumber, CDbl(get_value_ParaKlemmeXy_byIndex(CbbxP69, CbbxP69.SelectedIndex)))
                Case 2661
                    myDevice.K5Paras.ConvertToWritedata(wDataItem.InfoNumber, CDbl(get_value_ParaKlemmeXy_byIndex(CbbxP70, CbbxP70.SelectedIndex)))
                Case 2662
                    myDevice.K5Paras.ConvertToWritedata(wDataItem.InfoNumber, CDbl(get_value_ParaKlemmeXy_byIndex(CbbxP71, CbbxP71.SelectedIndex)))
                Case 2663
                    myDevice.K5Paras.ConvertToWritedata(wDataItem.InfoNumber, CDbl(get_value_ParaKlemmeXy_byIndex(CbbxP72, CbbxP72.SelectedIndex)))
                Case 2664
                    myDevice.K5Paras.ConvertToWritedata(wDataItem.InfoNumber, CDbl(get_value_ParaKlemmeXy_byIndex(CbbxP73, CbbxP73.SelectedIndex)))
                Case 4250
                    myDevice.K5Paras.ConvertToWritedata(wDataItem.InfoNumber, CbbxP80.SelectedIndex)
                Case 3825
                    myDevice.K5Paras.ConvertToWritedata(wDataItem.InfoNumber, CbbxP75.SelectedIndex)
                Case Else
                    ' An info number with no matching control shows a message box and writes
                    ' nothing for it. The loop then continues with the next item.
                    MessageBox.Show("Unbehandelte Infonummer(Paras_fom_dlg): " & ax.ToString())
            End Select
            ' This only clears the local reference. The element in ViewItemInfonumber is left
            ' unchanged.
            wDataItem = Nothing
        Next ndx
    End Sub


#End Region

    ''' <summary>
    ''' Selects the tab and focuses the specified ComboBox at a given index.
    ''' </summary>
    ''' <param name="aCbbx">The ComboBox to be focused.</param>
    ''' <param name="ndx">The index of the tab to be selected.</param>
    Private Sub ColorInvalidCbbx(ByRef aCbbx As ComboBox, ndx As Integer)
        ' ndx comes from TabPages.IndexOf, which gives -1 when the page is not in TCParameter. In
        ' that case nothing is selected and no control gets focus.
        If ndx < 0 Then Exit Sub
        TCParameter.SelectTab(ndx)
        ' CanFocus is False for hidden or disabled controls, and focusing one is skipped rather
        ' than attempted.
        If (aCbbx.CanFocus) Then aCbbx.Focus()
    End Sub
    ''' <summary>
    ''' Validates the user input for a TextBox based on the specified criteria.
    ''' </summary>
    ''' <param name="iNr">The identifier of the validation criteria.</param>
    ''' <param name="aTextBox">The TextBox control to validate.</param>
    ''' <param name="ndx">The index of the tab containing the TextBox.</param>
    ''' <returns>True if the user input is valid, False otherwise.</returns>
    Private Function ValidateTxtBx(iNr As UShort, ByRef aTextBox As TextBox, ndx As Integer) As Boolean
        ValidateTxtBx = False
        ' Resets the colour first, so a box flagged red by an earlier run turns black again once
        ' its value passes.
        aTextBox.ForeColor = Color.Black
        ' The empty and "??" checks plus IsNumeric guard the CDbl call below from throwing. For
        ' example, "12.5" passes on to ValidateUserData(iNr, 12.5), while "" or "abc" fails
        ' without reaching the device check.
        ValidateTxtBx = (aTextBox.Text <> "" And aTextBox.Text <> "??") AndAlso IsNumeric(aTextBox.Text)
        If (ValidateTxtBx) Then
            ValidateTxtBx = myDevice.K5Paras.ValidateUserData(iNr, CDbl(aTextBox.Text))
        End If
        If Not ValidateTxtBx Then
            ' On failure the tab is switched directly through SelectedIndex, unlike
            ' ColorInvalidCbbx, which skips a negative index.
            TCParameter.SelectedIndex = ndx
            ' An empty box is filled with "??" as a visible marker. Because "??" is rejected
            ' explicitly above, the box stays invalid until the user replaces it.
            If aTextBox.Text = "" Then aTextBox.Text = ("??")
            aTextBox.ForeColor = Color.Red
            If aTextBox.CanFocus Then aTextBox.Focus()
        End If
    End Function
    ''' <summary>
    ''' Validates the selected item in a ComboBox based on a given index.
    ''' </summary>
    ''' <param name="iNr">The identifier of the validation criteria.</param>
    ''' <param name="aCbbx">The ComboBox to validate.</param>
    ''' <param name="ndx">The index of the tab containing the ComboBox.</param>
    ''' <returns>True if the selected item is valid, False otherwise.</returns>
    Private Function ValidateCbBx(iNr As UShort, ByRef aCbbx As ComboBox, ndx As Integer) As Boolean
        ValidateCbBx = False
        ' SelectedIndex is -1 when nothing is chosen, and that fails without consulting
        ' ValidateUserData. Otherwise the device rules check the index, not the item's text.
        ValidateCbBx = (aCbbx.SelectedIndex >= 0)
        If (ValidateCbBx) Then
            ValidateCbBx = myDevice.K5Paras.ValidateUserData(iNr, aCbbx.SelectedIndex)
        End If
        If Not ValidateCbBx Then
            ColorInvalidCbbx(aCbbx, ndx)
        End If
    End Function
    ''' <summary>
    ''' Validates user input from a form.
    ''' </summary>
    ''' <returns>True if all user input is valid, false otherwise.</returns>
    Private Function validate_Paras() As Boolean
        ' Controls are checked in a fixed order and the first failure returns False, leaving later
        ' controls unchecked and unmarked. Before each tab's group, ndx is set to that tab's index
        ' so a failure brings the right page forward.
        Dim ndx As Integer = 0
        validate_Paras = True
        ndx = Me.TCParameter.TabPages.IndexOf(Me.TbPgBrenner)
        If Not ValidateCbBx(4249, cbbxP78, ndx) Then Return False
        If Not ValidateCbBx(3122, CbbxP79, ndx) Then Return False
        If Not ValidateCbBx(4246, CbbxP04, ndx) Then Return False
        If Not ValidateTxtBx(3110, TxtBxP01, ndx) Then Return False
        If Not ValidateTxtBx(3111, TxtBxP02, ndx) Then Return False
        If Not ValidateCbBx(3116, CbbxP07, ndx) Then Return False
        If Not ValidateCbBx(3117, CbBxP08, ndx) Then Return False
        ' P94 is validated through its combo. The selected item is copied into TxtBxP94 and
        ' checked as a number under 3128. Validation therefore changes TxtBxP94.Text even when it
        ' succeeds.
        validate_Paras = (CbbxP94.SelectedIndex >= 0)
        If (validate_Paras) Then
            TxtBxP94.Text = CStr(CbbxP94.SelectedItem)
            validate_Paras = myDevice.K5Paras.ValidateUserData(3128, CDbl(TxtBxP94.Text))
        End If
        If Not validate_Paras Then
            ColorInvalidCbbx(CbbxP94, ndx)
            Return validate_Paras
        End If
        If Not ValidateTxtBx(3129, TxtBxP95, ndx) Then Return False
        ' Same pattern as P94: cbbxP96's selected item becomes TxtBxP96.Text and is checked under
        ' 3130.
        validate_Paras = (cbbxP96.SelectedIndex >= 0)
        If (validate_Paras) Then
            TxtBxP96.Text = CStr(cbbxP96.SelectedItem)
            validate_Paras = myDevice.K5Paras.ValidateUserData(3130, CDbl(TxtBxP96.Text))
        End If
        If Not validate_Paras Then
            ColorInvalidCbbx(cbbxP96, ndx)
            Return validate_Paras
        End If
        If Not ValidateTxtBx(3131, TxtBxP97, ndx) Then Return False
        ' This is an inline form of ValidateCbBx for 3139. On failure the tab is selected and
        ' CbbxP06_dyn, not CbbxP06, is the control given focus.
        validate_Paras = (CbbxP06.SelectedIndex >= 0)
        If (validate_Paras) Then
            validate_Paras = myDevice.K5Paras.ValidateUserData(3139, CbbxP06.SelectedIndex)
        End If
        If Not validate_Paras Then
            ColorInvalidCbbx(CbbxP06_dyn, ndx)
            Return validate_Paras
        End If
        If Not ValidateCbBx(3118, cbbxP09, ndx) Then Return False
        If Not ValidateCbBx(3802, CbbxP19, ndx) Then Return False
        ' The remaining checks move through the Limits, Air, TC and Common tabs, each time taking
        ' the tab index fresh from TCParameter.
        ndx = Me.TCParameter.TabPages.IndexOf(Me.TbPgLimits)
        If Not ValidateCbBx(3800, CbbxP15, ndx) Then Return False
        If Not ValidateCbBx(3114, CbbxP16, ndx) Then Return False
        ndx = Me.TCParameter.TabPages.IndexOf(Me.TbPgAir)
        If Not ValidateTxtBx(4327, TxtBxP28, ndx) Then Return False
        If Not ValidateTxtBx(3807, TxtBxP34, ndx) Then Return False
        If Not ValidateCbBx(3808, CbbxP35, ndx) Then Return False
        If Not ValidateTxtBx(3143, TxtBxP36, ndx) Then Return False
        If Not ValidateTxtBx(3144, TxtBxP39, ndx) Then Return False
        If Not ValidateCbBx(3810, CbbxP40, ndx) Then Return False
        If Not ValidateCbBx(3811, CbbxP41, ndx) Then Return False
        If Not ValidateTxtBx(3812, TxtBxP42, ndx) Then Return False
        If Not ValidateCbBx(3142, CbbxP43, ndx) Then Return False
        If Not ValidateTxtBx(3813, TxtBxP44, ndx) Then Return False
        If Not ValidateCbBx(3136, CbBxP48, ndx) Then Return False
        If Not ValidateCbBx(3137, CbbxP49, ndx) Then Return False
        If Not ValidateCbBx(4354, CbbxP50, ndx) Then Return False
        ndx = Me.TCParameter.TabPages.IndexOf(Me.TbPgTC)
        If Not ValidateCbBx(3816, CbbxP51, ndx) Then Return False
        If Not ValidateCbBx(4248, CbbxP52, ndx) Then Return False
        If Not ValidateTxtBx(3820, TxtBxP56, ndx) Then Return False
        If Not ValidateTxtBx(3822, TxtBxP59, ndx) Then Return False
        ndx = Me.TCParameter.TabPages.IndexOf(Me.TbPgCommon)
        If Not ValidateTxtBx(3126, TxtBxP61, ndx) Then Return False
        If Not ValidateTxtBx(3127, TxtBxP62, ndx) Then Return False
        If Not ValidateCbBx(4328, CbBxP64, ndx) Then Return False
        If Not ValidateCbBx(3140, CbbxP67, ndx) Then Return False
        If Not ValidateCbBx(2665, CbBxP68, ndx) Then Return False
        If Not ValidateCbBx(2660, CbbxP69, ndx) Then Return False
        If Not ValidateCbBx(2661, CbbxP70, ndx) Then Return False
        If Not ValidateCbBx(2662, CbbxP71, ndx) Then Return False
        If Not ValidateCbBx(2663, CbbxP72, ndx) Then Return False
        If Not ValidateCbBx(2664, CbbxP73, ndx) Then Return False
        If Not ValidateCbBx(4250, CbbxP80, ndx) Then Return False
        If Not ValidateCbBx(3825, CbbxP75, ndx) Then Return False
        ' Reached only when every control above passed both its local check and ValidateUserData.
        Return True
    End Function

    ''' <summary>
    ''' The Arrange calls run first. Every SelectedIndex assignment below needs the combo to already
    ''' hold more entries than that index, otherwise it throws ArgumentOutOfRangeException.
    ''' </summary>
    Private Sub set_default_Paras()

        ArrangeP78()
        ArrangeP04()
        ArrangeP06()
        ArrangeP09()

        cbbxP78.SelectedIndex = 0 ' (NC Closed)
        cbbxP78_dyn.SelectedIndex = 0 ' (NC Closed)
        CbbxP79.SelectedIndex = 0
        CbbxP04.SelectedIndex = 0
        CbbxP04_dyn.SelectedIndex = 0 ' (individual Air Cylinder Control)
        TxtBxP01.Text = "5"
        TxtBxP02.Text = "5"
        CbbxP07.SelectedIndex = 0
        CbBxP08.SelectedIndex = 0
        TxtBxP94.Text = "5"
        ' TxtBxP94 gets "5" but CbbxP94 is set to index 2. Since validation and writing copy the
        ' combo's selected item over the text, the combo's entry is the value that takes effect.
        CbbxP94.SelectedIndex = 2
        TxtBxP95.Text = "2"
        TxtBxP96.Text = "3"
        ' Likewise TxtBxP96 starts at "3", but cbbxP96's selection at index 1 is what validation
        ' copies into it.
        cbbxP96.SelectedIndex = 1 ' 300 ms
        TxtBxP97.Text = "2"
        CbbxP06.SelectedIndex = 0
        CbbxP06_dyn.SelectedIndex = 0
        cbbxP09_dyn.SelectedIndex = 0
        cbbxP09.SelectedIndex = 0 ' (Off)
        CbbxP19.SelectedIndex = 0 ' (Off)
        ' The form title decides the limit defaults. A title containing "(BCU565" gives P15 index
        ' 2; any other title gives index 0. P16 is 1 in both cases.
        If Me.Text.Contains("(BCU565") Then
            CbbxP15.SelectedIndex = 2
            CbbxP16.SelectedIndex = 1
        Else
            CbbxP15.SelectedIndex = 0 ' (Off)
            CbbxP16.SelectedIndex = 1 ' (yes)
        End If
        TxtBxP28.Text = "0"
        TxtBxP34.Text = "0"
        CbbxP35.SelectedIndex = 0
        TxtBxP36.Text = "0"
        TxtBxP39.Text = "0"
        ' The F0 to F3 checks run in order, so the last match wins. For example, a HWParasStr
        ' containing both "F1" and "F3" ends with index 5. A match at position 0 is not counted by
        ' the > 0 test. If nothing matches, CbbxP40 keeps its previous selection.
        If Me.HWParasStr.IndexOf("F0") > 0 Then CbbxP40.SelectedIndex = 0 ' (Off)
        If Me.HWParasStr.IndexOf("F1") > 0 Then CbbxP40.SelectedIndex = 1 ' (During AC cycle)
        If Me.HWParasStr.IndexOf("F2") > 0 Then CbbxP40.SelectedIndex = 3 ' (Cyclic)
        If Me.HWParasStr.IndexOf("F3") > 0 Then CbbxP40.SelectedIndex = 5 ' (Without PLC Cycle)
        ' P41 and P42 follow P40. Index 5 gives P41 = 1 and P42 = "1". Index 0 gives P41 = 0 and
        ' P42 = "0". Any other index gives P41 = 0 and P42 = "250".
        If CbbxP40.SelectedIndex = 5 Then CbbxP41.SelectedIndex = 1 Else CbbxP41.SelectedIndex = 0
        If CbbxP40.SelectedIndex = 0 Then TxtBxP42.Text = "0" Else If CbbxP40.SelectedIndex = 5 Then TxtBxP42.Text = "1" Else TxtBxP42.Text = "250"

        CbbxP43.SelectedIndex = 0 ' (Off)
        TxtBxP44.Text = "0"
        CbBxP48.SelectedIndex = 0 '(P02)
        CbbxP49.SelectedIndex = 0
        CbbxP50.SelectedIndex = 0
        CbbxP51.SelectedIndex = 0 ' (Off)
        CbbxP52.SelectedIndex = 1 ' (yes)
        TxtBxP56.Text = "3600"
        TxtBxP59.Text = "2"
        TxtBxP61.Text = "0"
        TxtBxP62.Text = "0"
        CbBxP64.SelectedIndex = 1
        CbbxP67.SelectedIndex = 1
        ' P68 stays at index 0 when P40 is 0. Otherwise its index is computed by
        ' clc_index_ParaKlemmeXy(24), so P40 must already be set when this line runs.
        If CbbxP40.SelectedIndex = 0 Then CbBxP68.SelectedIndex = 0 Else CbBxP68.SelectedIndex = CInt(clc_index_ParaKlemmeXy(24))
        ' P69 gets a computed index only when P40 is 2 or 3, using clc_index_ParaKlemmeXy(13), and
        ' is 0 otherwise. The F checks above never choose 2, so that case depends on an earlier
        ' selection.
        If CbbxP40.SelectedIndex = 3 Or CbbxP40.SelectedIndex = 2 Then CbbxP69.SelectedIndex = CInt(clc_index_ParaKlemmeXy(13)) Else CbbxP69.SelectedIndex = 0
        CbbxP70.SelectedIndex = 0 ' (Off)
        CbbxP71.SelectedIndex = 0 ' (Off)
        CbbxP72.SelectedIndex = 0 ' (Off)
        CbbxP73.SelectedIndex = 0 ' (Off)
        CbbxP75.SelectedIndex = 0 '("Off")
        CbbxP80.SelectedIndex = 1
        ' Called last, after every control holds its default value.
        Set_Default_Disabled_Paras()
    End Sub

End Class
