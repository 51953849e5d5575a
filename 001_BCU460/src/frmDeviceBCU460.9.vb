' Moves values between this form's controls and the parameter containers of myDevice, and checks
' user input before it is used. Paras_from_dlg walks the info-number list of each of four
' containers and gives each item the value of its matching combo box or text box through
' ConvertToWritedata. The validation functions ask a container's ValidateUserData whether a
' selection or typed value is acceptable. When an input is rejected they switch TCParameter to a
' tab page, can mark a text box with red text and a "??" placeholder, and move focus to the
' control. All of them share the form's controls, TCParameter, TbPgBrenner and myDevice.
Option Strict Off
Option Explicit On




Imports PrideToInterfaces
Imports PrideToInterfaces.Types

Partial Public Class frmDeviceBCU460
	Implements PrideToInterfaces.iSetLanguage

#Region "Paras_from_dlg"
    ''' <summary>
    ''' Fills the write data of every container item from the dialog. For each entry in a
    ''' container's ViewItemInfonumber, the info number picks the control, and the control's value
    ''' is turned into the number the container expects. ConvertToWritedata then stores it under
    ''' that info number. Combo boxes give their zero-based SelectedIndex, sometimes with an offset;
    ''' text boxes go through changeComDotLang and are mostly scaled by ten. Each info number has
    ''' exactly one case, so the order of the cases does not matter.
    ''' </summary>
    Private Sub Paras_from_dlg()
        Dim myRefIndex As Integer
        Dim myDataLength As Integer
        ' Only info numbers that appear in the container's list are written. A control whose
        ' number is not listed is ignored, and a listed number with no case below reaches Case
        ' Else.
        For myDataLength = 0 To Me.myDevice.K5OutputModulParas.ViewItemInfonumber.Length - 1
            With Me.myDevice.K5OutputModulParas.ViewItemInfonumber(myDataLength)
                myRefIndex = .InfoNumber
                Select Case myRefIndex
                    Case 4555
                        Me.myDevice.K5OutputModulParas.ConvertToWritedata(.InfoNumber, Me.cbBxOutpCostumerVers.SelectedIndex)
                    Case 4556
                        Me.myDevice.K5OutputModulParas.ConvertToWritedata(.InfoNumber, Me.CbBxO1.SelectedIndex)
                    Case 4557
                        Me.myDevice.K5OutputModulParas.ConvertToWritedata(.InfoNumber, Me.CbBxO2.SelectedIndex)
                    Case 4558
                        Me.myDevice.K5OutputModulParas.ConvertToWritedata(.InfoNumber, Me.CbBxO3.SelectedIndex)
                    Case 4668
                        ' The container gets the index shifted by 400: the first entry (index 0)
                        ' is sent as 400 and the sixth (index 5) as 405. With no selection, -1
                        ' becomes 399.
                        Me.myDevice.K5OutputModulParas.ConvertToWritedata(.InfoNumber, Me.CbBxID.SelectedIndex + 400)
                    Case Else
                        ' An unknown info number only shows a message box. The loop goes on with
                        ' the next item, and nothing is written for this one.
                        MessageBox.Show("Error (Paras_from_dlg,K5OutputModulParas) Infonummer: " & myRefIndex.ToString)
                End Select
            End With
        Next

        ' The interface parameters follow the same pattern. Every case passes the combo box's
        ' SelectedIndex unchanged, so a combo box with no selection passes -1.
        For myDataLength = 0 To Me.myDevice.K5InterfaceParas.ViewItemInfonumber.Length - 1
            With Me.myDevice.K5InterfaceParas.ViewItemInfonumber(myDataLength)
                myRefIndex = .InfoNumber
                Select Case myRefIndex
                    Case 4246
                        Me.myDevice.K5InterfaceParas.ConvertToWritedata(.InfoNumber, Me.CbBxParaIOI004.SelectedIndex)
                    Case 3810
                        Me.myDevice.K5InterfaceParas.ConvertToWritedata(.InfoNumber, Me.CbBxParaIOI020.SelectedIndex)
                    Case 2650
                        Me.myDevice.K5InterfaceParas.ConvertToWritedata(.InfoNumber, Me.CbBxParaIOI061.SelectedIndex)
                    Case 2651
                        Me.myDevice.K5InterfaceParas.ConvertToWritedata(.InfoNumber, Me.CbBxParaIOI062.SelectedIndex)
                    Case 2652
                        Me.myDevice.K5InterfaceParas.ConvertToWritedata(.InfoNumber, Me.CbBxParaIOI063.SelectedIndex)
                    Case 2653
                        Me.myDevice.K5InterfaceParas.ConvertToWritedata(.InfoNumber, Me.CbBxParaIOI064.SelectedIndex)
                    Case 2654
                        Me.myDevice.K5InterfaceParas.ConvertToWritedata(.InfoNumber, Me.CbBxParaIOI065.SelectedIndex)
                    Case 2655
                        Me.myDevice.K5InterfaceParas.ConvertToWritedata(.InfoNumber, Me.CbBxParaIOI066.SelectedIndex)
                    Case 2656
                        Me.myDevice.K5InterfaceParas.ConvertToWritedata(.InfoNumber, Me.CbBxParaIOI067.SelectedIndex)
                    Case 2657
                        Me.myDevice.K5InterfaceParas.ConvertToWritedata(.InfoNumber, Me.CbBxParaIOI068.SelectedIndex)
                    Case 2658
                        Me.myDevice.K5InterfaceParas.ConvertToWritedata(.InfoNumber, Me.CbBxParaIOI069.SelectedIndex)
                    Case 2659
                        Me.myDevice.K5InterfaceParas.ConvertToWritedata(.InfoNumber, Me.CbBxParaIOI070.SelectedIndex)
                    Case 2666
                        Me.myDevice.K5InterfaceParas.ConvertToWritedata(.InfoNumber, Me.CbBxParaIOI071.SelectedIndex)
                    Case 2667
                        Me.myDevice.K5InterfaceParas.ConvertToWritedata(.InfoNumber, Me.CbBxParaIOI072.SelectedIndex)
                    Case 2668
                        Me.myDevice.K5InterfaceParas.ConvertToWritedata(.InfoNumber, Me.CbBxParaIOI073.SelectedIndex)
                    Case 2669
                        Me.myDevice.K5InterfaceParas.ConvertToWritedata(.InfoNumber, Me.CbBxParaIOI074.SelectedIndex)
                    Case 2750
                        Me.myDevice.K5InterfaceParas.ConvertToWritedata(.InfoNumber, Me.CbBxParaIOI040.SelectedIndex)
                    Case 2751
                        Me.myDevice.K5InterfaceParas.ConvertToWritedata(.InfoNumber, Me.CbBxParaIOI050.SelectedIndex)
                    Case 2752
                        Me.myDevice.K5InterfaceParas.ConvertToWritedata(.InfoNumber, Me.CbBxParaIOI051.SelectedIndex)
                    Case 2753
                        Me.myDevice.K5InterfaceParas.ConvertToWritedata(.InfoNumber, Me.CbBxParaIOI052.SelectedIndex)
                    Case 2754
                        Me.myDevice.K5InterfaceParas.ConvertToWritedata(.InfoNumber, Me.CbBxParaIOI053.SelectedIndex)
                    Case 2755
                        Me.myDevice.K5InterfaceParas.ConvertToWritedata(.InfoNumber, Me.CbBxParaIOI054.SelectedIndex)
                    Case Else
                        MessageBox.Show("Error (Paras_from_dlg,K5InterfaceParas) Infonummer: " & myRefIndex.ToString)
                End Select
            End With
        Next

        ' The feature parameters are also taken straight from combo box indexes, with no offset.
        For myDataLength = 0 To Me.myDevice.K5FeatureParas.ViewItemInfonumber.Length - 1
            With Me.myDevice.K5FeatureParas.ViewItemInfonumber(myDataLength)
                myRefIndex = .InfoNumber
                Select Case myRefIndex
                    Case 3827
                        Me.myDevice.K5FeatureParas.ConvertToWritedata(.InfoNumber, Me.CbBxF001.SelectedIndex)
                    Case 3165
                        Me.myDevice.K5FeatureParas.ConvertToWritedata(.InfoNumber, Me.CbBxF002.SelectedIndex)
                    Case 4561
                        Me.myDevice.K5FeatureParas.ConvertToWritedata(.InfoNumber, Me.CbBxF003.SelectedIndex)
                    Case 4562
                        Me.myDevice.K5FeatureParas.ConvertToWritedata(.InfoNumber, Me.CbBxF004.SelectedIndex)
                    Case 5200
                        Me.myDevice.K5FeatureParas.ConvertToWritedata(.InfoNumber, Me.CbBxF005.SelectedIndex)
                    Case 5201
                        Me.myDevice.K5FeatureParas.ConvertToWritedata(.InfoNumber, Me.CbBxF006.SelectedIndex)
                    Case Else
                        MessageBox.Show("Error (Paras_from_dlg,K5FeatureParas) Infonummer: " & myRefIndex.ToString)
                End Select
            End With
        Next

        '---------------------------------------------------------------------------------------------------
        For myDataLength = 0 To Me.myDevice.K5Paras.ViewItemInfonumber.Length - 1
            ' The main parameter block mixes combo boxes and text boxes. Text values are scaled
            ' before they are stored, while combo values are mostly stored as they are.
            With Me.myDevice.K5Paras.ViewItemInfonumber(myDataLength)
                myRefIndex = .InfoNumber
                Select Case myRefIndex

                    Case 519
                        ' changeComDotLang(text, 1) turns the typed text into a number, and ten
                        ' times that number is stored: if it yields 2.5, ConvertToWritedata
                        ' receives 25. Every text box below uses the same scaling except those for
                        ' info numbers 3110 and 3111.
                        Me.myDevice.K5Paras.ConvertToWritedata(.InfoNumber, Me.myDevice.Identification.changeComDotLang(Me.txtBxA093.Text, 1) * 10)
                    Case 3110
                        ' These two text values are converted with CType, without changeComDotLang
                        ' and without scaling, so the number is stored as typed. Text that cannot
                        ' be converted raises an InvalidCastException here, and this method does
                        ' not catch it, so the transfer of the remaining items stops.
                        Me.myDevice.K5Paras.ConvertToWritedata(.InfoNumber, CType(Me.txtBxA001.Text, Double))
                    Case 3111
                        Me.myDevice.K5Paras.ConvertToWritedata(.InfoNumber, CType(Me.txtBxA002.Text, Double))
                    Case 3114
                        Me.myDevice.K5Paras.ConvertToWritedata(.InfoNumber, Me.cbbxA016.SelectedIndex)
                    Case 3116
                        ' Here, and for info numbers 3117 and 5402, the stored value is one-based:
                        ' the first entry (index 0) is sent as 1.
                        Me.myDevice.K5Paras.ConvertToWritedata(.InfoNumber, Me.CbbxA007.SelectedIndex + 1)
                    Case 3117
                        Me.myDevice.K5Paras.ConvertToWritedata(.InfoNumber, Me.CbBxA008.SelectedIndex + 1)
                    Case 3118
                        Me.myDevice.K5Paras.ConvertToWritedata(.InfoNumber, Me.cbbxA009.SelectedIndex)
                    Case 3121
                        Me.myDevice.K5Paras.ConvertToWritedata(.InfoNumber, Me.CbBxA003.SelectedIndex)
                    Case 3122
                        ' Unlike the other combo boxes, this one never passes -1 to the container;
                        ' an empty selection falls back to 1.
                        If Me.CbBxA079.SelectedIndex = -1 Then                          'sonst Laufzeitfehler bei Laden-Button
                            Me.myDevice.K5Paras.ConvertToWritedata(.InfoNumber, 1)      'Defaultwert senden
                        Else
                            Me.myDevice.K5Paras.ConvertToWritedata(.InfoNumber, Me.CbBxA079.SelectedIndex)
                        End If
                    Case 3126
                        Me.myDevice.K5Paras.ConvertToWritedata(.InfoNumber, Me.myDevice.Identification.changeComDotLang(Me.TxtBxA061.Text, 1) * (10))
                    Case 3127
                        Me.myDevice.K5Paras.ConvertToWritedata(.InfoNumber, Me.myDevice.Identification.changeComDotLang(Me.TxtBxA062.Text, 1) * (10))
                    Case 3128
                        ' get_value_SZA_byIndex maps the selected index to a value, which is
                        ' multiplied by ten and converted to Double before it is stored. Info
                        ' number 3130 uses the same mapping with cbbxA096.
                        Me.myDevice.K5Paras.ConvertToWritedata(.InfoNumber, CDbl(get_value_SZA_byIndex(Me.CbbxA094.SelectedIndex) * 10))
                    Case 3129
                        Me.myDevice.K5Paras.ConvertToWritedata(.InfoNumber, Me.myDevice.Identification.changeComDotLang(Me.TxtBxA095.Text, 1) * 10)
                    Case 3130
                        Me.myDevice.K5Paras.ConvertToWritedata(.InfoNumber, CDbl(get_value_SZA_byIndex(Me.cbbxA096.SelectedIndex) * 10))
                    Case 3131
                        Me.myDevice.K5Paras.ConvertToWritedata(.InfoNumber, Me.myDevice.Identification.changeComDotLang(Me.txtBxA097.Text, 1) * 10)
                    Case 3136
                        Me.myDevice.K5Paras.ConvertToWritedata(.InfoNumber, Me.CbBxA048.SelectedIndex)
                    Case 3137
                        Me.myDevice.K5Paras.ConvertToWritedata(.InfoNumber, Me.CbbxA049.SelectedIndex)
                    Case 3139
                        Me.myDevice.K5Paras.ConvertToWritedata(.InfoNumber, Me.CbbxA006.SelectedIndex)
                    Case 3140
                        Me.myDevice.K5Paras.ConvertToWritedata(.InfoNumber, Me.CbbxA067.SelectedIndex)
                    Case 3143
                        Me.myDevice.K5Paras.ConvertToWritedata(.InfoNumber, Me.myDevice.Identification.changeComDotLang(Me.TxtBxA036.Text, 1) * (10))
                    Case 3802
                        ' Offset and scaling combine here: index 0 is stored as 10 and index 2 as
                        ' 30, so only multiples of ten reach the container.
                        Me.myDevice.K5Paras.ConvertToWritedata(.InfoNumber, (Me.CbbxA019.SelectedIndex + 1) * 10)
                    Case 3807
                        Me.myDevice.K5Paras.ConvertToWritedata(.InfoNumber, Me.myDevice.Identification.changeComDotLang(Me.TxtBxA034.Text, 1) * (10))
                    Case 3811
                        Me.myDevice.K5Paras.ConvertToWritedata(.InfoNumber, Me.CbbxA041.SelectedIndex)
                    Case 3812
                        Me.myDevice.K5Paras.ConvertToWritedata(.InfoNumber, Me.myDevice.Identification.changeComDotLang(Me.TxtBxA042.Text, 1) * (10))
                    Case 3813
                        Me.myDevice.K5Paras.ConvertToWritedata(.InfoNumber, Me.myDevice.Identification.changeComDotLang(Me.TxtBxA044.Text, 1) * (10))
                    Case 3816
                        Me.myDevice.K5Paras.ConvertToWritedata(.InfoNumber, Me.CbbxA051.SelectedIndex)
                    Case 3820
                        Me.myDevice.K5Paras.ConvertToWritedata(.InfoNumber, Me.myDevice.Identification.changeComDotLang(Me.TxtBxA056.Text, 1) * (10))
                    Case 3822
                        Me.myDevice.K5Paras.ConvertToWritedata(.InfoNumber, Me.myDevice.Identification.changeComDotLang(Me.TxtBxA059.Text, 1) * (10))
                    Case 3825
                        Me.myDevice.K5Paras.ConvertToWritedata(.InfoNumber, Me.cbbxA075.SelectedIndex)
                    Case 4248
                        Me.myDevice.K5Paras.ConvertToWritedata(.InfoNumber, Me.CbbxA052.SelectedIndex)
                    Case 4249
                        Me.myDevice.K5Paras.ConvertToWritedata(.InfoNumber, Me.cbbxA078.SelectedIndex)
                    Case 4250
                        Me.myDevice.K5Paras.ConvertToWritedata(.InfoNumber, Me.cbbxA080.SelectedIndex)
                    Case 4312
                        Me.myDevice.K5Paras.ConvertToWritedata(.InfoNumber, Me.cbBxA081.SelectedIndex)
                    Case 4315
                        Me.myDevice.K5Paras.ConvertToWritedata(.InfoNumber, Me.CbBxA085.SelectedIndex)
                    Case 4317
                        Me.myDevice.K5Paras.ConvertToWritedata(.InfoNumber, Me.CbBxA087.SelectedIndex)
                    Case 4318
                        Me.myDevice.K5Paras.ConvertToWritedata(.InfoNumber, Me.CbBxA088.SelectedIndex)
                    Case 4319
                        Me.myDevice.K5Paras.ConvertToWritedata(.InfoNumber, Me.CbBxA089.SelectedIndex)
                    Case 4327
                        Me.myDevice.K5Paras.ConvertToWritedata(.InfoNumber, Me.myDevice.Identification.changeComDotLang(Me.TxtBxA028.Text, 1) * (10))
                    Case 4354
                        Me.myDevice.K5Paras.ConvertToWritedata(.InfoNumber, Me.CbbxA050.SelectedIndex)
                    Case 4563
                        Me.myDevice.K5Paras.ConvertToWritedata(.InfoNumber, Me.cbbxA076.SelectedIndex)
                    Case 4564
                        Me.myDevice.K5Paras.ConvertToWritedata(.InfoNumber, Me.cbbxA074.SelectedIndex)
                    Case 4328
                        Me.myDevice.K5Paras.ConvertToWritedata(.InfoNumber, Me.cbBxA064.SelectedIndex)
                    Case 4669
                        Me.myDevice.K5Paras.ConvertToWritedata(.InfoNumber, Me.CbBxA077.SelectedIndex)
                    Case 4565
                        Me.myDevice.K5Paras.ConvertToWritedata(.InfoNumber, Me.cbbxA043.SelectedIndex)
                    Case 4566
                        Me.myDevice.K5Paras.ConvertToWritedata(.InfoNumber, Me.myDevice.Identification.changeComDotLang(Me.txtBxA039.Text, 1) * (10))
                    Case 4567
                        Me.myDevice.K5Paras.ConvertToWritedata(.InfoNumber, Me.myDevice.Identification.changeComDotLang(Me.txtBxA139.Text, 1) * (10))
                    Case 4568
                        Me.myDevice.K5Paras.ConvertToWritedata(.InfoNumber, Me.CbBxA030.SelectedIndex)
                    Case 4569
                        Me.myDevice.K5Paras.ConvertToWritedata(.InfoNumber, Me.myDevice.Identification.changeComDotLang(Me.txtBxA031.Text, 1) * (10))
                    Case 4570
                        Me.myDevice.K5Paras.ConvertToWritedata(.InfoNumber, Me.myDevice.Identification.changeComDotLang(Me.txtBxA161.Text.ToString, 1) * (10))
                    Case 4571
                        Me.myDevice.K5Paras.ConvertToWritedata(.InfoNumber, Me.myDevice.Identification.changeComDotLang(Me.txtBxA162.Text, 1) * 10)
                    Case 4572
                        Me.myDevice.K5Paras.ConvertToWritedata(.InfoNumber, Me.CbBxA101.SelectedIndex)
                    Case 4573
                        Me.myDevice.K5Paras.ConvertToWritedata(.InfoNumber, Me.CbBxA102.SelectedIndex)
                    Case 4574
                        Me.myDevice.K5Paras.ConvertToWritedata(.InfoNumber, Me.CbBxA103.SelectedIndex)
                    Case 4577
                        Me.myDevice.K5Paras.ConvertToWritedata(.InfoNumber, Me.myDevice.Identification.changeComDotLang(Me.txtBxA060.Text, 1) * (10))
                    Case 5401
                        Me.myDevice.K5Paras.ConvertToWritedata(.InfoNumber, Me.cbBxA029.SelectedIndex)
                    Case 5402
                        Me.myDevice.K5Paras.ConvertToWritedata(.InfoNumber, Me.cbBxA129.SelectedIndex + 1)
                    Case 5403
                        Me.myDevice.K5Paras.ConvertToWritedata(.InfoNumber, Me.CbBxA086.SelectedIndex)
                    Case 4684
                        Me.myDevice.K5Paras.ConvertToWritedata(.InfoNumber, Me.myDevice.Identification.changeComDotLang(Me.txtBxA066.Text, 1) * (10))

                    Case Else
                        ' As in the other three loops, an unmatched number gets a message box and
                        ' processing continues.
                        MessageBox.Show("Error (Paras_from_dlg,K5Paras) Infonummer: " & myRefIndex.ToString)
                End Select
            End With
        Next

    End Sub
#End Region

#Region "ColorInvalidCbbx"
    ''' <summary>
    ''' No colour is changed here. The method brings a tab page of TCParameter to the front and
    ''' focuses the given combo box.
    ''' </summary>
    Private Sub ColorInvalidCbbx(ByRef aCbbx As System.Windows.Forms.ComboBox, ByVal ndx As Integer)

        ' ndx is ByVal and is reassigned here, so whatever the caller passes is replaced by
        ' TbPgBrenner's position in TCParameter. IndexOf returns -1 when that page is not in
        ' TCParameter, and then neither the tab nor the focus changes.
        ndx = TCParameter.TabPages.IndexOf(TbPgBrenner)
        If ndx >= 0 Then
            TCParameter.SelectTab(ndx)
            ' CanFocus is false for a hidden or disabled combo box, and Focus is skipped in that
            ' case.
            If aCbbx.CanFocus Then
                aCbbx.Focus()
            End If
        End If

    End Sub
#End Region

#Region "ValidateTxtBx"
    ''' <summary>
    ''' Checks one text box against K5Paras for info number iNr and returns True if the entry is
    ''' acceptable. An empty box, or one still showing "??", fails without asking the container;
    ''' otherwise ValidateUserData judges the number from changeComDotLang. That number is not
    ''' multiplied by ten, unlike most text values Paras_from_dlg stores. On failure the tab page
    ''' ndx is selected, an empty box gets "??", the text turns red and the box takes focus.
    ''' </summary>
    Private Function ValidateTxtBx(ByVal iNr As UInt16, ByRef aTextBox As System.Windows.Forms.TextBox, ndx As Integer) As Boolean
        Dim myResult As Boolean = False
        ' Resetting to black first means a box marked red by an earlier failed check loses the
        ' mark once it passes.
        aTextBox.ForeColor = Color.Black
        ' The "??" placeholder written on an earlier failure counts as empty, so the box keeps
        ' failing until the user replaces it.
        myResult = aTextBox.Text <> "" And aTextBox.Text <> "??"
        If myResult Then
            myResult = Me.myDevice.K5Paras.ValidateUserData(iNr, Me.myDevice.Identification.changeComDotLang(aTextBox.Text, 1))
        End If
        If Not myResult Then
            ' The caller's ndx picks the tab page directly here, unlike the combo box checks,
            ' which go through ColorInvalidCbbx.
            TCParameter.SelectedIndex = ndx ' Tabpage of invalid TextField

            If aTextBox.Text = "" Then
                aTextBox.Text = "??"
            End If
            aTextBox.ForeColor = Color.Red
            If aTextBox.CanFocus Then
                aTextBox.Focus()
            End If
        End If
        Return myResult
    End Function
#End Region

#Region "ValidateCbBx"
    ''' <summary>
    ''' Combo box version of ValidateTxtBx. No selection (SelectedIndex -1) fails at once; otherwise
    ''' K5Paras.ValidateUserData judges the zero-based index for info number iNr. The raw index is
    ''' checked, while Paras_from_dlg offsets some indexes before storing them. On failure
    ''' ColorInvalidCbbx switches to TbPgBrenner's tab and focuses the box, but no colour is set.
    ''' </summary>
    Private Function ValidateCbBx(ByVal iNr As UInt16, ByRef aCbbx As System.Windows.Forms.ComboBox, ndx As Integer) As Boolean
        Dim myResult As Boolean = False
        myResult = aCbbx.SelectedIndex >= 0
        If myResult Then
            myResult = Me.myDevice.K5Paras.ValidateUserData(iNr, aCbbx.SelectedIndex)
        End If
        If Not myResult Then
            Me.ColorInvalidCbbx(aCbbx, ndx)
        End If
        Return myResult
    End Function
#End Region

#Region "validate_Paras"
    ''' <summary>
    ''' Validates every item of the given container in list order. It returns True only if each
    ''' item's control is a combo box or a text box and holds an acceptable value. For each position
    ''' the container supplies a control type (2 for combo box, 1 for text box) and the control
    ''' itself. Empty inputs are flagged on screen, while a value rejected by ValidateUserData only
    ''' turns the result False. The loop does not stop at the first failure, so every empty text box
    ''' gets marked.
    ''' </summary>
    Private Function validate_Paras(ByRef K5ParaContainer As clsDeviceBCU460.clsListInfonumbers) As Boolean


        Dim infCount As Integer
        Dim myIndex As Integer = 0
        Dim bRet As Boolean = True
        ' bMyMelding holds the overall result: it starts True, and once any item sets it False it
        ' stays False. bRet holds only the outcome of the current item.
        Dim bMyMelding As Boolean = True
        Dim myRefType As UInt16
        Dim myCBbx As System.Windows.Forms.ComboBox = Nothing
        Dim myTextBox As System.Windows.Forms.TextBox = Nothing

        ' Every flagged control, whichever tab it sits on, sends the user to TbPgBrenner's page.
        ' The value is -1 if that page is not in TCParameter.
        myIndex = TCParameter.TabPages.IndexOf(TbPgBrenner)


        ' The position in ViewItemInfonumber is also the key for getControlType and getControl.
        ' The control found at a position is therefore judged against the info number at that same
        ' position.
        For infCount = 0 To K5ParaContainer.ViewItemInfonumber.Length - 1
            ' The loop position is the key of the control lookups, cast to UInt16. More than 65535
            ' items would overflow that cast.
            myRefType = K5ParaContainer.getControlType(CType(infCount, UInt16))

            Select Case myRefType
                Case 2 ' Combobox
                    ' The cast throws if getControl returns something that is not a ComboBox, so
                    ' the type code and the stored control have to agree.
                    myCBbx = CType(K5ParaContainer.getControl(CType(infCount, UInt16)), System.Windows.Forms.ComboBox)
                    bRet = myCBbx.SelectedIndex >= 0

                    If bRet Then
                        ' A selection exists, so the container judges the zero-based index against
                        ' the item's info number. A rejection here is not marked on screen.
                        bRet = K5ParaContainer.ValidateUserData(K5ParaContainer.ViewItemInfonumber(infCount).InfoNumber, myCBbx.SelectedIndex)
                    Else
                        ' The info number is shown only when CurrentUserRole is 8 or higher; other
                        ' users see only the tab switch and the focus change.
                        If Me.myDevice.CurrentUserRole >= 8 Then
                            MessageBox.Show("Validate Parameter: Infonumber " & CStr(CType(K5ParaContainer.ViewItemInfonumber(infCount).InfoNumber, UInt32)))
                        End If

                        Me.ColorInvalidCbbx(myCBbx, myIndex)
                    End If

                Case 1 'Textfeld
                    myTextBox = CType(K5ParaContainer.getControl(CType(infCount, UInt16)), System.Windows.Forms.TextBox)
                    myTextBox.ForeColor = Color.Black
                    ' As in ValidateTxtBx, empty text and the "??" placeholder both fail before
                    ' the container is asked.
                    bRet = ((myTextBox.Text <> "") And (myTextBox.Text <> "??"))
                    If bRet Then
                        ' A non-empty value that the container rejects leaves the text black and
                        ' unfocused; it only turns the result False.
                        bRet = K5ParaContainer.ValidateUserData(K5ParaContainer.ViewItemInfonumber(infCount).InfoNumber, Me.myDevice.Identification.changeComDotLang(myTextBox.Text, 1))
                    Else
                        TCParameter.SelectedIndex = myIndex ' Tabpage of invalid TextField
                        If myTextBox.Text = "" Then
                            myTextBox.Text = "??"
                        End If
                        myTextBox.ForeColor = Color.Red

                        If myTextBox.CanFocus Then
                            myTextBox.Focus()
                        End If

                    End If

                Case Else
                    ' An item whose control type is neither 1 nor 2 cannot be checked and makes
                    ' the whole validation fail. bRet keeps the previous item's outcome, which no
                    ' longer affects the result.
                    bMyMelding = False
            End Select

            If Not bRet Then
                bMyMelding = False
            End If
        Next
        ' True means every item passed. False means at least one control was empty, rejected or of
        ' an unknown type. An empty container leaves the result True.
        Return bMyMelding
    End Function
#End Region

End Class
