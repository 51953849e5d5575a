' Moves device parameter values between the form's controls and myDevice.K5Paras. Defaults are put
' into the controls, the user's entries are checked tab by tab, and accepted entries are converted
' into write data keyed by info number. Validation stops at the first bad field, switches
' TCParameter to the tab holding it and focuses it; text boxes are also turned red. Text boxes
' carry numeric text and most combo boxes carry their selected index, but a few combo boxes feed a
' companion text box or a lookup that turns the index into a value. Set_Default_Disabled_Paras
' runs after the normal defaults, so disabled or placeholder controls end with its values.
Option Strict Off
Option Explicit On
Imports PrideToInterfaces.Types
Imports PrideToInterfaces
Imports System.Math

Partial Public Class frmDeviceBCU500
    Inherits System.Windows.Forms.Form
    Implements PrideToInterfaces.iSetLanguage


    ''' <summary>
    ''' Walks every entry of ViewItemInfonumber and writes the matching control's value into K5Paras
    ''' via ConvertToWritedata, so only info numbers listed in that array are written, in the
    ''' array's order. Text boxes pass their Text and combo boxes their SelectedIndex. An info
    ''' number with no Case here shows a message box, and the loop then carries on with the next
    ''' entry.
    ''' </summary>
    Private Sub Paras_from_dlg()
        Dim info_nr As Integer
        Dim iItem As Integer
        For iItem = LBound(myDevice.K5Paras.ViewItemInfonumber) To UBound(myDevice.K5Paras.ViewItemInfonumber)
            With myDevice.K5Paras.ViewItemInfonumber(iItem)
                info_nr = .InfoNumber
                Select Case info_nr
                    Case 3110
                        myDevice.K5Paras.ConvertToWritedata(.InfoNumber, TxtBxP01.Text)
                    Case 4246
                        myDevice.K5Paras.ConvertToWritedata(.InfoNumber, CbbxP04.SelectedIndex)
                    Case 3116
                        myDevice.K5Paras.ConvertToWritedata(.InfoNumber, CbbxP07.SelectedIndex)
                    Case 3118 ' Rampeneit
                        ' The combo index is mapped through get_value_P09_byIndex and stored in
                        ' TxtBxP09 first, so the value written is the looked-up value, not the
                        ' index, and the text box shows what was sent.
                        TxtBxP09.Text = CStr(get_value_P09_byIndex(cbbxP09.SelectedIndex))
                        myDevice.K5Paras.ConvertToWritedata(.InfoNumber, TxtBxP09.Text)
                    Case 519                       'Rampentiter
                        myDevice.K5Paras.ConvertToWritedata(.InfoNumber, TxtBxP93.Text)
                    Case 3128
                        ' For 3128 and 3130 the selected entry's text is copied into the paired
                        ' text box and that text is written, so the list entry itself is the value
                        ' rather than its position.
                        TxtBxP94.Text = CbbxP94.SelectedItem
                        myDevice.K5Paras.ConvertToWritedata(.InfoNumber, TxtBxP94.Text)
                    Case 3129
                        myDevice.K5Paras.ConvertToWritedata(.InfoNumber, TxtBxP95.Text)
                    Case 3130
                        TxtBxP96.Text = cbbxP96.SelectedItem
                        myDevice.K5Paras.ConvertToWritedata(.InfoNumber, TxtBxP96.Text)
                    Case 3131
                        myDevice.K5Paras.ConvertToWritedata(.InfoNumber, TxtBxP97.Text)
                    Case 3157
                        myDevice.K5Paras.ConvertToWritedata(.InfoNumber, CbBxP10.SelectedIndex)
                    Case 3798
                        myDevice.K5Paras.ConvertToWritedata(.InfoNumber, CbbxP12.SelectedIndex)
                    Case 3799
                        myDevice.K5Paras.ConvertToWritedata(.InfoNumber, CbbxP13.SelectedIndex)
                    Case 3800
                        myDevice.K5Paras.ConvertToWritedata(.InfoNumber, CbbxP15.SelectedIndex)
                    Case 3802
                        myDevice.K5Paras.ConvertToWritedata(.InfoNumber, CbbxP19.SelectedIndex)
                    Case 3143
                        myDevice.K5Paras.ConvertToWritedata(.InfoNumber, TxtBxP30.Text)
                    Case 3806
                        myDevice.K5Paras.ConvertToWritedata(.InfoNumber, CbbxP32.SelectedIndex)
                    Case 4247
                        myDevice.K5Paras.ConvertToWritedata(.InfoNumber, CbbxP33.SelectedIndex)
                    Case 3807
                        myDevice.K5Paras.ConvertToWritedata(.InfoNumber, TxtBxP34.Text)
                    Case 3808
                        myDevice.K5Paras.ConvertToWritedata(.InfoNumber, CbbxP35.SelectedIndex)
                    Case 518
                        myDevice.K5Paras.ConvertToWritedata(.InfoNumber, TxtBxP37.Text)
                    Case 3809
                        myDevice.K5Paras.ConvertToWritedata(.InfoNumber, CbbxP38.SelectedIndex)
                    Case 3810
                        myDevice.K5Paras.ConvertToWritedata(.InfoNumber, CbbxP40.SelectedIndex)
                    Case 3811
                        myDevice.K5Paras.ConvertToWritedata(.InfoNumber, CbbxP41.SelectedIndex)
                    Case 3812
                        myDevice.K5Paras.ConvertToWritedata(.InfoNumber, TxtBxP42.Text)
                    Case 3142
                        myDevice.K5Paras.ConvertToWritedata(.InfoNumber, CbbxP43.SelectedIndex)
                    Case 3813
                        myDevice.K5Paras.ConvertToWritedata(.InfoNumber, TxtBxP44.Text)
                    Case 3816
                        myDevice.K5Paras.ConvertToWritedata(.InfoNumber, CbbxP51.SelectedIndex)
                    Case 4248
                        myDevice.K5Paras.ConvertToWritedata(.InfoNumber, CbbxP52.SelectedIndex)
                    Case 3820
                        myDevice.K5Paras.ConvertToWritedata(.InfoNumber, TxtBxP56.Text)
                    Case 3822
                        myDevice.K5Paras.ConvertToWritedata(.InfoNumber, TxtBxP59.Text)
                    Case 3126
                        myDevice.K5Paras.ConvertToWritedata(.InfoNumber, TxtBxP61.Text)
                    Case 3127
                        myDevice.K5Paras.ConvertToWritedata(.InfoNumber, TxtBxP62.Text)
                    Case 3823
                        myDevice.K5Paras.ConvertToWritedata(.InfoNumber, TxtBxP63.Text)
                    Case 3140
                        myDevice.K5Paras.ConvertToWritedata(.InfoNumber, CbbxP67.SelectedIndex)
                    Case 2660
                        ' For 2660 to 2664 each combo index goes through
                        ' get_value_ParaKlemmeXy_byIndex, so the device gets the looked-up value
                        ' rather than the raw index.
                        myDevice.K5Paras.ConvertToWritedata(.InfoNumber, get_value_ParaKlemmeXy_byIndex(CbbxP69.SelectedIndex()))
                    Case 2661
                        myDevice.K5Paras.ConvertToWritedata(.InfoNumber, get_value_ParaKlemmeXy_byIndex(CbbxP70.SelectedIndex()))
                    Case 2662
                        myDevice.K5Paras.ConvertToWritedata(.InfoNumber, get_value_ParaKlemmeXy_byIndex(CbbxP71.SelectedIndex()))
                    Case 2663
                        myDevice.K5Paras.ConvertToWritedata(.InfoNumber, get_value_ParaKlemmeXy_byIndex(CbbxP72.SelectedIndex()))
                    Case 2664
                        myDevice.K5Paras.ConvertToWritedata(.InfoNumber, get_value_ParaKlemmeXy_byIndex(CbbxP73.SelectedIndex()))
                    Case 3825
                        myDevice.K5Paras.ConvertToWritedata(.InfoNumber, CbbxP75.SelectedIndex)
                    Case 4249
                        myDevice.K5Paras.ConvertToWritedata(.InfoNumber, cbbxP78.SelectedIndex)
                    Case 3122
                        myDevice.K5Paras.ConvertToWritedata(.InfoNumber, CbbxP79.SelectedIndex)
                    Case 4250
                        myDevice.K5Paras.ConvertToWritedata(.InfoNumber, CbbxP80.SelectedIndex)
                    Case Else
                        MessageBox.Show("Unbehandelte Infonummer(Paras_from_dlg): " & info_nr.ToString)
                End Select
            End With
        Next iItem
    End Sub
    ''' <summary>
    ''' Brings an invalid combo box into view by selecting tab ndx of TCParameter and focusing the
    ''' box; no color is changed here. A negative ndx, as TabPages.IndexOf returns for a page not in
    ''' the collection, leaves everything as it is.
    ''' </summary>
    Private Sub ColorInvalidCbbx(ByRef aCbbx As System.Windows.Forms.ComboBox, ndx As Integer)

        If Not ndx < 0 Then
            TCParameter.SelectTab(ndx)
            ' CanFocus is false for a hidden or disabled control, so focus is only requested when
            ' it can take effect.
            If (aCbbx.CanFocus()) Then
                aCbbx.Focus()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Checks one numeric text box against the device's limits for info number iNr and returns True
    ''' when it passes. On failure it switches to tab ndx, turns the text red and focuses the box.
    ''' </summary>
    Private Function ValidateTxtBx(ByVal iNr As UShort, ByRef aTextBox As System.Windows.Forms.TextBox, ndx As Integer) As Boolean

        Dim IsOK As Boolean = False

        ' Reset first, so a box flagged red by an earlier failed run goes back to black once its
        ' value passes.
        aTextBox.ForeColor = System.Drawing.Color.Black
        ' "??" is the marker this function writes into empty boxes, so a box still holding it
        ' fails again until the user types a value.
        IsOK = (aTextBox.Text <> "") And (aTextBox.Text <> "??")
        ' Each check runs only if the previous one passed, so CDbl below is reached only for text
        ' IsNumeric accepted: "12.5" goes on as 12.5 to ValidateUserData, while "abc" stops here.
        If IsOK Then IsOK = IsNumeric(aTextBox.Text)
        If IsOK Then IsOK = myDevice.K5Paras.ValidateUserData(iNr, CDbl(aTextBox.Text))
        If Not IsOK Then

            ' Shows the page holding the box before focusing it, since a control on a page that is
            ' not shown cannot take focus.
            TCParameter.SelectedIndex = ndx
            ' An empty box gets the "??" marker so the user sees which field is missing; text
            ' already present is kept as typed.
            If aTextBox.Text = "" Then
                aTextBox.Text = "??"
            End If
            aTextBox.ForeColor = System.Drawing.Color.Red
            If (aTextBox.CanFocus()) Then aTextBox.Focus()
        End If

        ValidateTxtBx = IsOK
    End Function


    ''' <summary>
    ''' Checks a combo box. No selection (SelectedIndex -1) fails at once; otherwise the index
    ''' itself, not the item text, goes to ValidateUserData for iNr. On failure ColorInvalidCbbx
    ''' shows the tab and focuses the box.
    ''' </summary>
    Private Function ValidateCbBx(ByVal iNr As UShort, ByRef aCbbx As System.Windows.Forms.ComboBox, ndx As Integer) As Boolean

        Dim IsOK As Boolean = False

        IsOK = aCbbx.SelectedIndex >= 0
        If IsOK Then IsOK = myDevice.K5Paras.ValidateUserData(iNr, aCbbx.SelectedIndex)
        If Not IsOK Then ColorInvalidCbbx(aCbbx, ndx)

        ValidateCbBx = IsOK
    End Function

    ''' <summary>
    ''' Checks the parameter controls tab by tab and returns False at the first failure, so the
    ''' order of the calls decides which field the user is sent to when several are bad. It returns
    ''' True only if every check passes. ndx is reloaded from TabPages.IndexOf before each group so
    ''' a failure jumps to the page holding the control.
    ''' </summary>
    Private Function validate_Paras() As Boolean

        Dim ndx As Integer = 0

        Dim IsOK As Boolean = True

        ' The first group of checks belongs to TbPgBrenner.
        ndx = TCParameter.TabPages.IndexOf(TbPgBrenner)

        If ValidateCbBx(4249, cbbxP78, ndx) = False Then Return False
        If ValidateCbBx(3122, CbbxP79, ndx) = False Then Return False

        If ValidateCbBx(4246, CbbxP04, ndx) = False Then Return False
        If ValidateTxtBx(3110, TxtBxP01, ndx) = False Then Return False

        If ValidateCbBx(3116, CbbxP07, ndx) = False Then Return False

        'Rampen
        If ValidateTxtBx(519, TxtBxP93, ndx) = False Then Return False


        ' CbbxP94 is validated by value: the selected entry's text is copied into TxtBxP94 and
        ' converted with CDbl, so 3128 is checked with the same number Paras_from_dlg writes. A
        ' missing selection and a rejected value both go through ColorInvalidCbbx.
        IsOK = CbbxP94.SelectedIndex >= 0
        If IsOK Then
            TxtBxP94.Text = CbbxP94.SelectedItem
            IsOK = myDevice.K5Paras.ValidateUserData(3128, CDbl(TxtBxP94.Text))
        End If
        If Not IsOK Then
            ColorInvalidCbbx(CbbxP94, ndx)
            Return False
        End If

        If ValidateTxtBx(3129, TxtBxP95, ndx) = False Then Return False

        ' Same pattern for cbbxP96 and info number 3130.
        IsOK = cbbxP96.SelectedIndex >= 0
        If IsOK Then
            TxtBxP96.Text = cbbxP96.SelectedItem
            IsOK = myDevice.K5Paras.ValidateUserData(3130, CDbl(TxtBxP96.Text))
        End If
        If Not IsOK Then
            ColorInvalidCbbx(cbbxP96, ndx)
            Return False
        End If

        If ValidateTxtBx(3131, TxtBxP97, ndx) = False Then Return False

        ' The index is mapped through get_value_P09_byIndex and passed through text and back
        ' through CDbl, so 3118 is checked with the same looked-up value Paras_from_dlg writes.
        IsOK = cbbxP09.SelectedIndex >= 0
        If IsOK Then
            TxtBxP09.Text = CStr(get_value_P09_byIndex(cbbxP09.SelectedIndex))
            IsOK = myDevice.K5Paras.ValidateUserData(3118, CDbl(TxtBxP09.Text))
        End If
        If Not IsOK Then
            ColorInvalidCbbx(cbbxP09, ndx)
            Return False
        End If


        If ValidateCbBx(3802, CbbxP19, ndx) = False Then Return False

        'Grenzmeldeüberwachung
        ndx = TCParameter.TabPages.IndexOf(TbPgLimits)
        ' These checks report against TbPgLimits.
        If ValidateCbBx(3157, CbBxP10, ndx) = False Then Return False
        If ValidateCbBx(3798, CbbxP12, ndx) = False Then Return False
        If ValidateCbBx(3799, CbbxP13, ndx) = False Then Return False
        If ValidateCbBx(3800, CbbxP15, ndx) = False Then Return False


        'Luft
        ndx = TCParameter.TabPages.IndexOf(TbPgAir)
        ' These checks report against TbPgAir.
        If ValidateTxtBx(3143, TxtBxP30, ndx) = False Then Return False
        'QVermProZulage nur Drossel
        If ValidateCbBx(3810, CbbxP40, ndx) = False Then Return False
        If ValidateCbBx(3811, CbbxP41, ndx) = False Then Return False
        If ValidateTxtBx(3812, TxtBxP42, ndx) = False Then Return False
        If ValidateCbBx(3142, CbbxP43, ndx) = False Then Return False
        If ValidateTxtBx(3813, TxtBxP44, ndx) = False Then Return False
        If ValidateCbBx(4247, CbbxP33, ndx) = False Then Return False 'Mod50.0.49
        If ValidateTxtBx(3807, TxtBxP34, ndx) = False Then Return False
        If ValidateCbBx(3808, CbbxP35, ndx) = False Then Return False
        If ValidateTxtBx(518, TxtBxP37, ndx) = False Then Return False
        If ValidateCbBx(3809, CbbxP38, ndx) = False Then Return False
        If ValidateCbBx(3806, CbbxP32, ndx) = False Then Return False

        'Tempreguler
        ndx = TCParameter.TabPages.IndexOf(TbPgTC)
        ' These checks report against TbPgTC.
        If ValidateCbBx(3816, CbbxP51, ndx) = False Then Return False
        If ValidateCbBx(4248, CbbxP52, ndx) = False Then Return False
        If (ValidateTxtBx(3820, TxtBxP56, ndx) = False) Then Return False
        If (ValidateTxtBx(3822, TxtBxP59, ndx) = False) Then Return False
        'Mod50.0.58
        ndx = TCParameter.TabPages.IndexOf(TbPgCommon)
        ' The remaining checks, including 2660 to 2664, report against TbPgCommon.
        If (ValidateTxtBx(3126, TxtBxP61, ndx) = False) Then Return False
        If (ValidateTxtBx(3127, TxtBxP62, ndx) = False) Then Return False
        If (ValidateTxtBx(3823, TxtBxP63, ndx) = False) Then Return False

        If (ValidateCbBx(3140, CbbxP67, ndx) = False) Then Return False


        ' ValidateCbBx passes the raw index for these info numbers, while Paras_from_dlg writes
        ' the value get_value_ParaKlemmeXy_byIndex returns for that index.
        If (ValidateCbBx(2660, CbbxP69, ndx) = False) Then Return False
        If (ValidateCbBx(2661, CbbxP70, ndx) = False) Then Return False
        If (ValidateCbBx(2662, CbbxP71, ndx) = False) Then Return False
        If (ValidateCbBx(2663, CbbxP72, ndx) = False) Then Return False
        If (ValidateCbBx(2664, CbbxP73, ndx) = False) Then Return False
        If (ValidateCbBx(4250, CbbxP80, ndx) = False) Then Return False
        If (ValidateCbBx(3825, CbbxP75, ndx) = False) Then Return False

        Return True
    End Function


    ''' <summary>
    ''' Fills the controls with default values. If HWParasStr contains "Z9", it only calls
    ''' DisableVeriFlameParas and then SetVeriFlameDefaultParas. Otherwise it sets each control
    ''' below and finishes with Set_Default_Disabled_Paras.
    ''' </summary>
    Private Sub set_default_Paras()
        If HWParasStr.Contains("Z9") Then
            DisableVeriFlameParas()
            SetVeriFlameDefaultParas()
        Else
            TxtBxP01.Text = "5"
            CbbxP04.SelectedIndex() = 0
            CbbxP07.SelectedIndex = 0
            cbbxP09.SelectedIndex = 0
            TxtBxP93.Text = "1"
            ' TxtBxP94 and TxtBxP96 are set along with their combo boxes; validate_Paras and
            ' Paras_from_dlg refresh them from the combo selection in any case.
            TxtBxP94.Text = "5"
            CbbxP94.SelectedIndex = 2
            TxtBxP95.Text = "2"
            TxtBxP96.Text = "3"
            cbbxP96.SelectedIndex = 1

            TxtBxP97.Text = "2"
            CbBxP10.SelectedIndex = 2
            CbbxP12.SelectedIndex = 2
            CbbxP13.SelectedIndex = 2
            CbbxP15.SelectedIndex = 2
            CbbxP19.SelectedIndex = 0
            TxtBxP30.Text = "0"
            CbbxP32.SelectedIndex = 1
            CbbxP33.SelectedIndex = 0
            TxtBxP34.Text = "6000"
            CbbxP35.SelectedIndex = 2
            TxtBxP37.Text = "6000"

            CbbxP38.SelectedIndex = 1
            ' IndexOf > 0 only counts a match after the first character of the caption. "BCU F1"
            ' returns 4 and picks index 1, and "F2" picks 3. F1 is tested first, so a caption with
            ' both picks 1, and a caption with neither, or starting with one of them, picks 0.
            If Me.Text.IndexOf("F1") > 0 Then
                CbbxP40.SelectedIndex = 1
            Else
                If Me.Text.IndexOf("F2") > 0 Then
                    CbbxP40.SelectedIndex = 3
                Else
                    CbbxP40.SelectedIndex = 0
                End If
            End If

            CbbxP41.SelectedIndex = 0
            TxtBxP42.Text = "30"
            CbbxP43.SelectedIndex = 0
            TxtBxP44.Text = "0"
            CbbxP51.SelectedIndex = 0
            CbbxP52.SelectedIndex = 0
            TxtBxP56.Text = "3600"
            TxtBxP59.Text = "2"

            TxtBxP61.Text = "0"
            TxtBxP62.Text = "0"
            TxtBxP63.Text = "0"
            CbbxP67.SelectedIndex = 1

            ' Runs after CbbxP40 and CbbxP41 are set above. With F2 in the caption (index 3 and
            ' 0), CbbxP69 gets the index clc_index_ParaKlemmeXy computes for 13; otherwise it gets
            ' 0.
            If (CbbxP40.SelectedIndex = 3) And (CbbxP41.SelectedIndex = 0) Then
                CbbxP69.SelectedIndex = clc_index_ParaKlemmeXy(13%)
            Else
                CbbxP69.SelectedIndex = 0
            End If

            CbbxP70.SelectedIndex = 0
            CbbxP71.SelectedIndex = 0
            CbbxP72.SelectedIndex = 0
            CbbxP73.SelectedIndex = 0
            CbbxP75.SelectedIndex = 0

            cbbxP78.SelectedIndex = 0
            CbbxP79.SelectedIndex = 0
            CbbxP80.SelectedIndex = 1

            ' Runs last, so disabled controls end with its values. For example, a disabled CbbxP35
            ' ends at index 0 and a disabled TxtBxP37 at "0", not the 2 and "6000" set above.
            Set_Default_Disabled_Paras()
        End If

    End Sub


    ''' <summary>
    ''' Puts fixed values into each disabled control. Some combo boxes are also reset when they show
    ''' "--", whether enabled or not, so hidden or placeholder settings still hold a selection for
    ''' validate_Paras and Paras_from_dlg.
    ''' </summary>
    Private Sub Set_Default_Disabled_Paras()
        If Not TxtBxP01.Enabled Then TxtBxP01.Text = "5"

        If Not CbbxP04.Enabled Then CbbxP04.SelectedIndex() = 0
        If Not CbbxP07.Enabled Then CbbxP07.SelectedIndex = 0
        If Not cbbxP09.Enabled Then cbbxP09.SelectedIndex = 0
        If Not TxtBxP93.Enabled Then TxtBxP93.Text = "1"

        ' The test is on the text box, but the combo box is set too, because validation and
        ' writing take 3128's value from CbbxP94's selection.
        If Not TxtBxP94.Enabled Then
            TxtBxP94.Text = "5"
            CbbxP94.SelectedIndex = 2
        End If


        If Not TxtBxP95.Enabled Then TxtBxP95.Text = "2"

        If Not TxtBxP96.Enabled Then
            TxtBxP96.Text = "3"
            cbbxP96.SelectedIndex = 1
        End If

        If Not TxtBxP97.Enabled Then
            TxtBxP97.Text = "2"
        End If

        If Not CbBxP10.Enabled Then
            CbBxP10.SelectedIndex = 2
        End If


        If Not CbbxP12.Enabled Then CbbxP12.SelectedIndex = 2

        If Not CbbxP13.Enabled Then CbbxP13.SelectedIndex = 2

        If Not CbbxP15.Enabled Then CbbxP15.SelectedIndex = 2

        If Not CbbxP19.Enabled Then CbbxP19.SelectedIndex = 0

        If Not TxtBxP30.Enabled Then TxtBxP30.Text = "0"

        If Not CbbxP32.Enabled Then CbbxP32.SelectedIndex = 1
        ' A "--" entry is treated as no choice, so it is replaced even in an enabled box.
        If CbbxP32.Text = "--" Then CbbxP32.SelectedIndex = 1
        If Not CbbxP33.Enabled Then CbbxP33.SelectedIndex = 0
        If CbbxP33.Text = "--" Then CbbxP33.SelectedIndex = 0
        If Not TxtBxP34.Enabled Then TxtBxP34.Text = "6000"

        If Not CbbxP35.Enabled Then CbbxP35.SelectedIndex = 0

        If Not TxtBxP37.Enabled Then TxtBxP37.Text = "0"
        If Not CbbxP38.Enabled Then
            CbbxP38.SelectedIndex = 1
        End If
        If CbbxP38.Text = "--" Then CbbxP38.SelectedIndex = 1

        ' CbbxP40 is reset before the CbbxP69 rule below, so a disabled CbbxP40 forced to 0 keeps
        ' that rule from applying.
        If Not CbbxP40.Enabled Then
            CbbxP40.SelectedIndex = 0
        End If
        If CbbxP40.Text = "--" Then CbbxP40.SelectedIndex = 0

        If Not CbbxP41.Enabled Then CbbxP41.SelectedIndex = 0

        If Not TxtBxP42.Enabled Then TxtBxP42.Text = "30"

        If Not CbbxP43.Enabled Then CbbxP43.SelectedIndex = 0
        If CbbxP43.Text = "--" Then CbbxP43.SelectedIndex = 0
        If Not TxtBxP44.Enabled Then TxtBxP44.Text = "0"
        If Not CbbxP51.Enabled Then CbbxP51.SelectedIndex = 0

        If Not CbbxP52.Enabled Then CbbxP52.SelectedIndex = 0

        If Not TxtBxP56.Enabled Then TxtBxP56.Text = "3600"

        If Not TxtBxP59.Enabled Then TxtBxP59.Text = "2"

        If Not TxtBxP61.Enabled Then TxtBxP61.Text = "0"
        If Not TxtBxP62.Enabled Then TxtBxP62.Text = "0"
        If Not TxtBxP63.Enabled Then TxtBxP63.Text = "0"

        If Not CbbxP67.Enabled Then CbbxP67.SelectedIndex = 1

        If Not CbbxP69.Enabled Then
            CbbxP69.SelectedIndex = 0
        End If
        If CbbxP69.Text = "--" Then CbbxP69.SelectedIndex = 0


        ' Applied after CbbxP69's own resets, so when CbbxP40 is 3 and CbbxP41 is 0 this index
        ' wins, even over a choice made in an enabled CbbxP69.
        If (CbbxP40.SelectedIndex = 3) And (CbbxP41.SelectedIndex = 0) Then
            CbbxP69.SelectedIndex = clc_index_ParaKlemmeXy(13%)
        End If

        If Not CbbxP70.Enabled Then
            CbbxP70.SelectedIndex = 0
        End If
        If CbbxP70.Text = "--" Then CbbxP70.SelectedIndex = 0

        If Not CbbxP71.Enabled Then CbbxP71.SelectedIndex = 0

        ' A disabled CbbxP72 ends at index 2, while set_default_Paras sets 0 just before calling
        ' this.
        If Not CbbxP72.Enabled Then CbbxP72.SelectedIndex = 2

        If Not CbbxP73.Enabled Then CbbxP73.SelectedIndex = 0

        If Not CbbxP75.Enabled Then CbbxP75.SelectedIndex = 0


        If Not cbbxP78.Enabled Then cbbxP78.SelectedIndex = 0

        If Not CbbxP79.Enabled Then CbbxP79.SelectedIndex = 0

        If Not CbbxP80.Enabled Then CbbxP80.SelectedIndex = 1

    End Sub

End Class
