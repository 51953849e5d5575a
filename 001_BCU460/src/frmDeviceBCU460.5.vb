' Builds the process-value overview grid and lays out the two statistics tab pages of this device
' form. setProcessValueDGV builds label lists from the hardware, option and identification
' settings: terminal inputs and outputs, safety-link signals and NFS-bus signals. It then computes
' dgvVisuStyle, adds the matching columns and passes the lists to fillDGV. fillDGV reads that same
' field to pair the lists into grid rows, so dgvVisuStyle must be set before fillDGV runs. The
' Resize handlers place group boxes and buttons in a three-row grid spaced by PanelOffset, then
' call ArrangeEdits for the device's edit collections. setIP copies the device's communication
' parameters into text boxes.
Imports PrideToInterfaces

Partial Public Class frmDeviceBCU460
    Inherits System.Windows.Forms.Form
    Implements iSetLanguage


#Region "Form Functions and methods"

    Private Function setProcessValueDGV() As Boolean
        setProcessValueDGV = False
        ' The result is False and the grid is left untouched when prepareInterface() fails or
        ' CbBxHWPara8 has no selection. VB's Or evaluates both operands, so prepareInterface()
        ' runs on every call.
        If Not prepareInterface() Or (CbBxHWPara8.SelectedIndex = -1) Then Exit Function
        setProcessValueDGV = True

        ' Rows and columns are dropped first so that a repeated call rebuilds the grid from
        ' scratch rather than appending to the previous content.
        dgvProccessValue.Rows.Clear()
        dgvProccessValue.Columns.Clear()
        Dim i As Double = 0
        dgvVisuStyle = 2
        Dim strListTerminIN As New Generic.List(Of String)
        Dim strListTerminOut As New Generic.List(Of String)
        Dim strListIN2 As New Generic.List(Of String)
        Dim strListOut2 As New Generic.List(Of String)
        Dim strListIN3 As New Generic.List(Of String)
        Dim strListOut3 As New Generic.List(Of String)

        ' Fourteen terminal-input labels, each made of a msg text plus the text of the matching
        ' CbBxParaIOI combo box after dgvTransTermFunction. This count of 14 is what fillDGV tests
        ' the other lists against.
        strListTerminIN.Add(msg("dgvTerm1") & dgvTransTermFunction(CbBxParaIOI061_dyn.Text.ToString))
        strListTerminIN.Add(msg("dgvTerm2") & dgvTransTermFunction(CbBxParaIOI062_dyn.Text.ToString))
        strListTerminIN.Add(msg("dgvTerm3") & dgvTransTermFunction(CbBxParaIOI063_dyn.Text.ToString))
        strListTerminIN.Add(msg("dgvTerm4") & dgvTransTermFunction(CbBxParaIOI064_dyn.Text.ToString))
        strListTerminIN.Add(msg("dgvTerm5") & dgvTransTermFunction(CbBxParaIOI065_dyn.Text.ToString))
        strListTerminIN.Add(msg("dgvTerm6") & dgvTransTermFunction(CbBxParaIOI066_dyn.Text.ToString))
        strListTerminIN.Add(msg("dgvTerm7") & dgvTransTermFunction(CbBxParaIOI067_dyn.Text.ToString))
        strListTerminIN.Add(msg("dgvTerm35") & dgvTransTermFunction(CbBxParaIOI068_dyn.Text.ToString))
        strListTerminIN.Add(msg("dgvTerm36") & dgvTransTermFunction(CbBxParaIOI069_dyn.Text.ToString))
        strListTerminIN.Add(msg("dgvTerm37") & dgvTransTermFunction(CbBxParaIOI070_dyn.Text.ToString))
        strListTerminIN.Add(msg("dgvTerm38") & dgvTransTermFunction(CbBxParaIOI071_dyn.Text.ToString))
        strListTerminIN.Add(msg("dgvTerm39") & dgvTransTermFunction(CbBxParaIOI072_dyn.Text.ToString))
        strListTerminIN.Add(msg("dgvTerm40") & dgvTransTermFunction(CbBxParaIOI073_dyn.Text.ToString))
        strListTerminIN.Add(msg("dgvTerm41") & dgvTransTermFunction(CbBxParaIOI074_dyn.Text.ToString))

        ' Hardware index 4 uses the dgvWS-prefixed label keys for the first four output terminals.
        If CbBxHWPara8.SelectedIndex = 4 Then 'BCU 480
            strListTerminOut.Add(msg("dgvWSTerm60"))
            strListTerminOut.Add(msg("dgvWSTerm61"))
            strListTerminOut.Add(msg("dgvWSTerm62"))
            strListTerminOut.Add(msg("dgvWSTerm63"))
            strListTerminOut.Add(msg("dgvTerm64") & ": " & dgvTransTermFunction(CbBxParaIOI040_dyn.Text.ToString))

            ' With index 4, only CbBxO2 indices 1 and 3 add three rows. Indices 0 and 2 add none
            ' here, so the output list ends with 14 entries instead of 17.
            If CbBxO2.SelectedIndex = 1 Then
                strListTerminOut.Add(msg("dgvTerm65_1"))
                strListTerminOut.Add(msg("dgvTerm66_1"))
                strListTerminOut.Add(msg("dgvTerm67_1"))
            ElseIf CbBxO2.SelectedIndex = 3 Then
                strListTerminOut.Add(msg("dgvWSTerm65"))
                strListTerminOut.Add(msg("dgvWSTerm66"))
                strListTerminOut.Add(msg("dgvWSTerm67"))
            End If
        Else
            strListTerminOut.Add(msg("dgvTerm60"))
            strListTerminOut.Add(msg("dgvTerm61"))
            strListTerminOut.Add(msg("dgvTerm62"))
            strListTerminOut.Add(msg("dgvTerm63"))
            strListTerminOut.Add(msg("dgvTerm64") & ": " & dgvTransTermFunction(CbBxParaIOI040_dyn.Text.ToString))

            ' For the other hardware, CbBxO2 indices 0 to 3 each add three rows, and indices 0 and
            ' 2 share the same labels. With no selection (-1), nothing is added.
            If CbBxO2.SelectedIndex = 0 Or CbBxO2.SelectedIndex = 2 Then
                strListTerminOut.Add(msg("dgvTerm65"))
                strListTerminOut.Add(msg("dgvTerm66"))
                strListTerminOut.Add(msg("dgvTerm67"))
            ElseIf CbBxO2.SelectedIndex = 1 Then
                strListTerminOut.Add(msg("dgvTerm65_1"))
                strListTerminOut.Add(msg("dgvTerm66_1"))
                strListTerminOut.Add(msg("dgvTerm67_1"))
            ElseIf CbBxO2.SelectedIndex = 3 Then
                strListTerminOut.Add(msg("dgvTerm65_2"))
                strListTerminOut.Add(msg("dgvTerm66_2"))
                strListTerminOut.Add(msg("dgvTerm67_2"))
            End If
        End If


        ' Nine fixed entries follow. With the three option rows the output list holds 5 + 3 + 9 =
        ' 17 entries, one more row than fillDGV would otherwise create.
        strListTerminOut.Add(msg("dgvTerm81") & dgvTransTermFunction(CbBxParaIOI050_dyn.Text.ToString))
        strListTerminOut.Add(msg("dgvTerm91") & dgvTransTermFunction(CbBxParaIOI051_dyn.Text.ToString))
        strListTerminOut.Add(msg("dgvTerm96") & dgvTransTermFunction(CbBxParaIOI052_dyn.Text.ToString))
        strListTerminOut.Add(msg("dgvTerm97") & dgvTransTermFunction(CbBxParaIOI053_dyn.Text.ToString))
        strListTerminOut.Add(msg("dgvTerm86") & dgvTransTermFunction(CbBxParaIOI054_dyn.Text.ToString))
        If CbBxHWPara8.SelectedIndex = 4 Then 'BCU 480
            strListTerminOut.Add(msg("dgvWSTermNetOn"))
        Else
            strListTerminOut.Add(msg("dgvTermNetOn"))
        End If
        strListTerminOut.Add(msg("dgvTermIgnTriac"))
        ' These two msg calls with an empty key still add list entries, so each one still produces
        ' a grid row.
        strListTerminOut.Add(msg(""))
        strListTerminOut.Add(msg(""))

        strListIN2.Add(msg("dgvSK"))
        strListIN2.Add(msg("dgvLDS"))
        ' For index 4 the third safety-link input stays an empty string so that the list keeps
        ' four entries and dgvPurge remains on the fourth row.
        If Not CbBxHWPara8.SelectedIndex = 4 Then 'BCU 460
            strListIN2.Add(msg("dgvHT"))
        Else
            strListIN2.Add("")
        End If
        strListIN2.Add(msg("dgvPurge"))

        strListOut2.Add(msg("dgvReady"))
        strListOut2.Add(msg("dgvPurge"))
        strListOut2.Add(msg("dgvOperate"))

        ' With GeraeteSubtyp 0, the empty strings pad the NFS-bus lists so that each label sits on
        ' a fixed row. For example, dgvAuxGas is at position 8 in both hardware variants. The
        ' lists hold 11 and 17 entries, or 12 and 17 for index 4.
        If myDevice.Identification.GeraeteSubtyp = 0 Then
            If Not CbBxHWPara8.SelectedIndex = 4 Then
                'operate on/off
                strListIN3.Add("Reset")
                strListIN3.Add(msg("dgvStartBurn1"))
                strListIN3.Add(msg("dgvAir"))
                strListIN3.Add(msg("dgvPurge"))
                strListIN3.Add(msg("dgvStartBurn2"))
                strListIN3.Add(msg("dgvMenox"))
                strListIN3.Add("")
                strListIN3.Add("")
                strListIN3.Add(msg("dgvAuxGas"))
                strListIN3.Add(msg("dgvOptOut"))
                strListIN3.Add(msg("dgvCoolVal"))
                strListOut3.Add(msg("dgvOpBurn1"))
                strListOut3.Add(msg("dgvOpBurn2"))
                strListOut3.Add(msg("dgvErrSys"))
                strListOut3.Add(msg("dgvErrStoe"))
                strListOut3.Add(msg("dgvErrSaft"))
                strListOut3.Add(msg("dgvErrWarn"))
                strListOut3.Add(msg("dgvDevOn"))
                strListOut3.Add(msg("dgvManMode"))
                strListOut3.Add("")
                strListOut3.Add("")
                strListOut3.Add(msg("dgvAirAkt"))
                strListOut3.Add(msg("dgvPurgeAkt"))
                strListOut3.Add(msg("dgvHTAkt"))
                strListOut3.Add(msg("dgvReady"))
                strListOut3.Add(msg("dgvFlame1"))
                strListOut3.Add(msg("dgvFlame2"))
                strListOut3.Add(msg("dgvMenoxAkt"))
            Else 'BCU480
                'operate on/off
                strListIN3.Add(msg("dgvWSReset"))
                strListIN3.Add(msg("dgvWSStartBurn1"))
                strListIN3.Add(msg("dgvWSAir"))
                strListIN3.Add(msg("dgvWSPurge"))
                strListIN3.Add("")
                strListIN3.Add("")
                strListIN3.Add("")
                strListIN3.Add("")
                strListIN3.Add(msg("dgvWSAuxGas"))
                strListIN3.Add(msg("dgvOptOut"))
                strListIN3.Add("")
                strListIN3.Add("Pre-FLOX")
                strListOut3.Add(msg("dgvWSOpBurn1"))
                strListOut3.Add("")
                strListOut3.Add(msg("dgvErrSys"))
                strListOut3.Add(msg("dgvErrStoe"))
                strListOut3.Add(msg("dgvErrSaft"))
                strListOut3.Add(msg("dgvErrWarn"))
                strListOut3.Add(msg("dgvWSDevOn"))
                strListOut3.Add(msg("dgvManMode"))
                strListOut3.Add("")
                strListOut3.Add("")
                strListOut3.Add(msg("dgvWSAirAkt"))
                strListOut3.Add(msg("dgvWSPurgeAkt"))
                strListOut3.Add(msg("dgvWSFlameAkt"))
                strListOut3.Add(msg("dgvWSReady"))
                strListOut3.Add(msg("dgvWSFlame1"))
                strListOut3.Add(msg("dgvWSFlame2"))
                strListOut3.Add(msg("dgvWSMenoxAkt"))
            End If
        Else
            ' With any other subtype the lists are compact and have no padding. They hold 5 inputs
            ' and 8 outputs, or 6 inputs and 16 outputs for index 4. fillDGV picks its test order
            ' from these lengths.
            If Not CbBxHWPara8.SelectedIndex = 4 Then 'BCU460 application
                strListIN3.Add("Reset")
                strListIN3.Add(msg("dgvStartBurn1"))
                strListIN3.Add(msg("dgvAir"))
                strListIN3.Add(msg("dgvPurge"))
                ' In this variant the fifth input label depends on whether the text of
                ' TxtBxHWPara1 contains "480", not on the combo-box index.
                If Not TxtBxHWPara1.Text.Contains("480") Then
                    strListIN3.Add(msg("dgvAuxGas"))
                Else
                    strListIN3.Add(msg("dgvStartBurn2"))
                End If


                strListOut3.Add(msg("dgvOpBurn1"))
                strListOut3.Add(msg("dgvOpBurn2"))
                strListOut3.Add(msg("dgvErr"))
                strListOut3.Add(msg("dgvAirAkt"))
                strListOut3.Add(msg("dgvPurgeAkt"))
                strListOut3.Add(msg("dgvHTAkt"))
                strListOut3.Add(msg("dgvDevOn"))
                strListOut3.Add(msg("dgvManMode"))
            Else 'BCU480 application
                strListIN3.Add(msg("dgvWSReset"))
                strListIN3.Add(msg("dgvWSStartBurn1"))
                strListIN3.Add(msg("dgvWSAir"))
                strListIN3.Add(msg("dgvWSPurge"))
                strListIN3.Add(msg("dgvWSAuxGas"))
                strListIN3.Add("Pre-FLOX")

                strListOut3.Add(msg("dgvWSOpBurn1"))
                strListOut3.Add(msg("dgvErr"))
                strListOut3.Add(msg("dgvWSAirAkt"))
                strListOut3.Add(msg("dgvWSPurgeAkt"))
                strListOut3.Add(msg("dgvWSCoolAkt"))
                strListOut3.Add(msg("dgvWSFlameAkt"))
                strListOut3.Add(msg("dgvWSMenoxAkt"))
                strListOut3.Add(msg("dgvWSDevOn"))
                strListOut3.Add(msg("dgvManMode"))
                strListOut3.Add(msg("dgvCoolValAkt"))
                strListOut3.Add(msg("dgvWSSK"))
                strListOut3.Add("Pre-FLOX")
                strListOut3.Add(msg("dgvWSAuxGasAkt"))
                strListOut3.Add("Sensor 1")
                strListOut3.Add("Sensor 2")
                strListOut3.Add("Sensor 3")
            End If

        End If


        ' The two +2 tests exclude each other, so the style rises by 2 at most once, whenever
        ' Geraetetyp or GeraeteSubtyp is nonzero. Example: FSoE active, Geraetetyp 0 and subtype 3
        ' give 2 + 1 + 2 = 5. The only possible results are 2 to 5.
        If myDevice.Identification.FSoE_active Then dgvVisuStyle += 1
        If Not myDevice.Identification.Geraetetyp = 0 Then dgvVisuStyle += 2
        If myDevice.Identification.Geraetetyp = 0 And Not myDevice.Identification.GeraeteSubtyp = 0 Then dgvVisuStyle += 2

        ' The same designer column objects are added again on every call. A DataGridViewColumn
        ' cannot be added to a grid it already belongs to, so the collection must be empty before
        ' AddRange.
        dgvProccessValue.Columns.Clear()
        ' The headers are re-read through msg on each rebuild, so the grid follows the current
        ' language.
        Klemmen.HeaderText = msg("dgvHeaderInputTerm")
        KlemmenOut.HeaderText = msg("dgvHeaderOutputTerm")
        SafetyLink.HeaderText = msg("dgvHeaderInputSafetyL")
        SafetyLinkOut.HeaderText = msg("dgvHeaderOutputSafetyL")
        NFSBus.HeaderText = msg("dgvHeaderInputNFS")
        NFSBusOut.HeaderText = msg("dgvHeaderOutputNFS")

        ' The list order passed here decides the meaning inside fillDGV. In style 4 the NFS lists
        ' fill fillDGV's third and fourth parameters. In style 5 the NFS lists fill the third and
        ' fourth parameters and the safety-link lists fill the fifth and sixth.
        Select Case dgvVisuStyle
            Case 2
                dgvProccessValue.Columns.AddRange(New DataGridViewColumn() {Klemmen, KlemmenOut})
                fillDGV(strListTerminIN, strListTerminOut)
            Case 3
                dgvProccessValue.Columns.AddRange(New DataGridViewColumn() {Klemmen, KlemmenOut, SafetyLink, SafetyLinkOut})
                fillDGV(strListTerminIN, strListTerminOut, strListIN2, strListOut2)
            Case 4
                dgvProccessValue.Columns.AddRange(New DataGridViewColumn() {Klemmen, KlemmenOut, NFSBus, NFSBusOut})
                fillDGV(strListTerminIN, strListTerminOut, strListIN3, strListOut3)
            Case 5
                dgvProccessValue.Columns.AddRange(New DataGridViewColumn() {Klemmen, KlemmenOut, NFSBus, NFSBusOut, SafetyLink, SafetyLinkOut})
                fillDGV(strListTerminIN, strListTerminOut, strListIN3, strListOut3, strListIN2, strListOut2)

        End Select

        dgvProccessValue.RowHeadersVisible = False
        ' The group box takes the page width minus one PanelOffset and a fixed height of 338.
        ' ClearSelection afterwards keeps any cell from showing as selected after the rebuild.
        grpBxPrIOOverview.Width = ProcessValues.Width - PanelOffset
        grpBxPrIOOverview.Height = 338
        dgvProccessValue.Visible = True
        grpBxPrIOOverview.Visible = True
        dgvProccessValue.ClearSelection()

    End Function

    ''' <summary>
    ''' Adds one row per entry of strListTerminOut, so the output-terminal list fixes the row count.
    ''' Any list shorter than that row index gives an empty cell. The parameter names are positional
    ''' only: strListIN2 and strListOut2 receive the NFS lists in styles 4 and 5, and strListIN3 and
    ''' strListOut3 receive the safety-link lists in style 5. The optional lists are Nothing unless
    ''' the caller passes them, and styles 3 to 5 index them without a check.
    ''' </summary>
    Private Sub fillDGV(ByRef strListTerminIN As List(Of String), ByRef strListTerminOut As List(Of String), Optional ByRef strListIN2 As List(Of String) = Nothing, Optional ByRef strListOut2 As List(Of String) = Nothing, Optional ByRef strListIN3 As List(Of String) = Nothing, Optional ByRef strListOut3 As List(Of String) = Nothing)

        Select Case dgvVisuStyle
            Case 2
                ' Example: 17 outputs and 14 inputs give rows 0 to 13 with both cells filled and
                ' rows 14 to 16 with only the output cell filled.
                For i As Integer = 0 To strListTerminOut.Count - 1
                    If i < strListTerminIN.Count Then
                        dgvProccessValue.Rows.Add(strListTerminIN(i), strListTerminOut(i))
                    Else
                        dgvProccessValue.Rows.Add("", strListTerminOut(i))
                    End If
                Next
            Case 3
                For i As Integer = 0 To strListTerminOut.Count - 1
                    ' The tests go from the shortest list up (3 outputs, 4 inputs, 14 terminals).
                    ' Row 3 therefore shows dgvPurge as input with an empty output, and rows 4 to
                    ' 13 show terminals only.
                    If i < strListOut2.Count Then
                        dgvProccessValue.Rows.Add(strListTerminIN(i), strListTerminOut(i), strListIN2(i), strListOut2(i))
                    ElseIf i < strListIN2.Count Then
                        dgvProccessValue.Rows.Add(strListTerminIN(i), strListTerminOut(i), strListIN2(i), "")
                    ElseIf i < strListTerminIN.Count Then
                        dgvProccessValue.Rows.Add(strListTerminIN(i), strListTerminOut(i), "", "")
                    Else
                        ' Past the 14 terminal inputs only two values are given, so the two
                        ' safety-link cells of that row stay unset.
                        dgvProccessValue.Rows.Add("", strListTerminOut(i))
                    End If
                Next

            Case 4
                ' The subtype-0 loop and the index-4 loop below are identical, because in both
                ' cases the NFS output list (17 or 16) is longer than the 14 terminal inputs. Only
                ' the compact non-480 lists need a different test order.
                If myDevice.Identification.GeraeteSubtyp = 0 Then
                    For i As Integer = 0 To strListTerminOut.Count - 1
                        ' Not (i > Count - 1) is the same as i < Count. The first branch also
                        ' reads strListOut2(i), which relies on the output list being at least as
                        ' long as the input list (17 versus 11 or 12).
                        If Not (i > strListIN2.Count - 1) Then
                            dgvProccessValue.Rows.Add(strListTerminIN(i), strListTerminOut(i), strListIN2(i), strListOut2(i))
                        ElseIf Not i > strListTerminIN.Count - 1 Then
                            dgvProccessValue.Rows.Add(strListTerminIN(i), strListTerminOut(i), "", strListOut2(i))
                        ElseIf Not i > strListOut2.Count - 1 Then
                            dgvProccessValue.Rows.Add("", strListTerminOut(i), "", strListOut2(i))
                        Else
                            dgvProccessValue.Rows.Add("", strListTerminOut(i), "", "")
                        End If
                    Next
                Else
                    If CbBxHWPara8.SelectedIndex = 4 Then
                        ' Example with 6 inputs and 16 outputs: rows 0 to 5 are full, rows 6 to 13
                        ' show terminals and an NFS output, rows 14 to 15 show the output terminal
                        ' and an NFS output, and row 16 shows only the output terminal.
                        For i As Integer = 0 To strListTerminOut.Count - 1
                            If Not (i > strListIN2.Count - 1) Then
                                dgvProccessValue.Rows.Add(strListTerminIN(i), strListTerminOut(i), strListIN2(i), strListOut2(i))
                            ElseIf Not i > strListTerminIN.Count - 1 Then
                                dgvProccessValue.Rows.Add(strListTerminIN(i), strListTerminOut(i), "", strListOut2(i))
                            ElseIf Not i > strListOut2.Count - 1 Then
                                dgvProccessValue.Rows.Add("", strListTerminOut(i), "", strListOut2(i))
                            Else
                                dgvProccessValue.Rows.Add("", strListTerminOut(i), "", "")
                            End If
                        Next
                    Else
                        ' Here the NFS outputs (8) end before the terminal inputs (14), so they
                        ' are tested first. With 5 inputs, rows 0 to 4 are full, rows 5 to 7 add
                        ' only an NFS output, rows 8 to 13 show terminals, and rows 14 and up show
                        ' only the output terminal.
                        For i As Integer = 0 To strListTerminOut.Count - 1
                            If Not (i > strListIN2.Count - 1) Then
                                dgvProccessValue.Rows.Add(strListTerminIN(i), strListTerminOut(i), strListIN2(i), strListOut2(i))
                            ElseIf Not i > strListOut2.Count - 1 Then
                                dgvProccessValue.Rows.Add(strListTerminIN(i), strListTerminOut(i), "", strListOut2(i))
                            ElseIf Not i > strListTerminIN.Count - 1 Then
                                dgvProccessValue.Rows.Add(strListTerminIN(i), strListTerminOut(i), "", "")
                            Else
                                dgvProccessValue.Rows.Add("", strListTerminOut(i), "", "")
                            End If
                        Next
                    End If

                End If

            ' The test order assumes these list lengths: the fifth and sixth lists are no longer
            ' than the third, and the third is no longer than the terminal inputs (14). The fourth
            ' is checked against its own count on the terminal-input rows. A branch indexes a list at row i only
            ' after a shorter list has run out, so changing the relative lengths makes an index go
            ' out of range.
            Case 5
                ' Trace with 5 NFS inputs, 8 NFS outputs, 4 safety inputs and 3 safety outputs.
                ' Rows 0 to 2 fill all six cells and row 3 leaves the safety output empty. Row 4
                ' shows terminals and NFS, and rows 5 to 7 show terminals with an NFS output. Rows
                ' 8 to 13 show terminals only, and rows 14 to 16 show only the output terminal.
                For i As Integer = 0 To strListTerminOut.Count - 1
                    If i < strListOut3.Count Then
                        dgvProccessValue.Rows.Add(strListTerminIN(i), strListTerminOut(i), strListIN2(i), strListOut2(i), strListIN3(i), strListOut3(i))
                    ElseIf i < strListIN3.Count Then
                        dgvProccessValue.Rows.Add(strListTerminIN(i), strListTerminOut(i), strListIN2(i), strListOut2(i), strListIN3(i), "")
                    ElseIf i < strListIN2.Count Then
                        dgvProccessValue.Rows.Add(strListTerminIN(i), strListTerminOut(i), strListIN2(i), strListOut2(i), "", "")
                    ElseIf i < strListTerminIN.Count Then
                        ' The inline If protects the NFS output index, because with compact lists
                        ' that output list can be shorter than the 14 terminal inputs.
                        dgvProccessValue.Rows.Add(strListTerminIN(i), strListTerminOut(i), "", If(i < strListOut2.Count, strListOut2(i), ""), "", "")
                    ElseIf i < strListOut2.Count Then
                        dgvProccessValue.Rows.Add("", strListTerminOut(i), "", strListOut2(i), "", "")
                    Else
                        dgvProccessValue.Rows.Add("", strListTerminOut(i), "", "", "", "")
                    End If
                Next
            Case Else
                ' Reached only when dgvVisuStyle holds a value outside 2 to 5. In that case the
                ' message appears and no rows are added.
                MessageBox.Show("Error: fillDGV")
        End Select

    End Sub

    Private Sub setIP()
        ' Copies the first three entries of CommParameters, in order, into txtBxParaComIP,
        ' txtBxParaComNM and txtBxParaComGA. The collection must hold at least three entries.
        txtBxParaComIP.Text = myDevice.Identification.CommParameters(0)
        txtBxParaComNM.Text = myDevice.Identification.CommParameters(1)
        txtBxParaComGA.Text = myDevice.Identification.CommParameters(2)
    End Sub

#End Region

#Region "Form Control Events, i.e. KeyPress etc "
    Private Sub frmBCU500_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        ' Each resize writes the current form width and height into Label4 and Label5.
        Label4.Text = Me.Width
        Label5.Text = Me.Height
    End Sub


    ''' <summary>
    ''' Lays out the page as three rows of group boxes above a button row. Counter boxes sit in row
    ''' 1, max-value and time boxes in row 2, and the full-width error box in row 3. Example: height
    ''' 350, width 600, PanelOffset 5 and button height 25 give box height (350 - 25 - 25) / 3 =
    ''' 100. The total width is 590, each half is 290 and the right column starts at x = 305. Rows
    ''' start at y = 5, 110 and 215, and the buttons sit at y = 320.
    ''' </summary>
    Private Sub TbPgUserStat__Resize(sender As Object, e As EventArgs) Handles TbPgUserStat_.Resize
        Dim lHeightGroupBoxes As UInt16
        Dim lWidthGroupBoxHalf As UInt16
        Dim lWidthGroupBoxTotal As UInt16
        Dim lxPostionGroupBox2Half As UInt16
        ' At height 0 the box height keeps its default of 0 instead of being computed. The width
        ' guard below works the same way.
        If Not TbPgUserStat_.Height = 0 Then
            lHeightGroupBoxes = (TbPgUserStat_.Height - PanelOffset * 5 - BtnReadUserStat.Height) / 3
        End If
        If Not TbPgUserStat_.Width = 0 Then

            lWidthGroupBoxTotal = TbPgUserStat_.Width - PanelOffset * 2
            lWidthGroupBoxHalf = lWidthGroupBoxTotal / 2 - PanelOffset
            lxPostionGroupBox2Half = PanelOffset * 3 + lWidthGroupBoxHalf
        End If

        ' When PanelOffset is 0, no control is moved and only the edit arrangement below runs.
        If Not PanelOffset = 0 Then

            GrpBxUserCounter1.Height = lHeightGroupBoxes
            GrpBxUserCounter1.Width = lWidthGroupBoxHalf
            GrpBxUserCounter1.Location = New Point(PanelOffset, PanelOffset)
            GrpBxUserOutputCounter.Height = lHeightGroupBoxes
            GrpBxUserOutputCounter.Width = lWidthGroupBoxHalf
            GrpBxUserOutputCounter.Location = New Point(lxPostionGroupBox2Half, GrpBxUserCounter1.Location.Y)

            GrpBxUserMaxValue.Height = lHeightGroupBoxes
            GrpBxUserMaxValue.Width = lWidthGroupBoxHalf
            GrpBxUserMaxValue.Location = New Point(PanelOffset, PanelOffset * 2 + lHeightGroupBoxes)

            GrpBxUserTimeCnt.Height = lHeightGroupBoxes
            GrpBxUserTimeCnt.Width = lWidthGroupBoxHalf
            GrpBxUserTimeCnt.Location = New Point(lxPostionGroupBox2Half, PanelOffset * 2 + lHeightGroupBoxes)


            GrpBxUserErrors1.Height = lHeightGroupBoxes
            GrpBxUserErrors1.Width = lWidthGroupBoxTotal
            GrpBxUserErrors1.Location = New Point(PanelOffset, PanelOffset * 3 + lHeightGroupBoxes * 2)

            'btnControl
            BtnReadUserStat.Location = New Point(PanelOffset, TbPgUserStat_.Height - PanelOffset - BtnReadUserStat.Height)
            ' Each button row control starts one PanelOffset after the previous one. The progress
            ' bar width is reduced by four offsets and both button widths, so that its right edge
            ' ends one PanelOffset before the page edge.
            BtnResetUserStat.Location = New Point(PanelOffset * 2 + BtnReadUserStat.Width, TbPgUserStat_.Height - PanelOffset - BtnReadUserStat.Height)
            ProgressBarUserStat.Location = New Point(PanelOffset * 3 + BtnReadUserStat.Width + BtnResetUserStat.Width, TbPgUserStat_.Height - PanelOffset - BtnReadUserStat.Height)
            ProgressBarUserStat.Width = TbPgUserStat_.Width - (PanelOffset * 4) - BtnReadUserStat.Width - BtnResetUserStat.Width

            ' txtBxResetDate takes exactly the progress bar's position, and its label follows one
            ' PanelOffset to its right.
            txtBxResetDate.Location = ProgressBarUserStat.Location
            lblResetDate.Location = New Point(txtBxResetDate.Location.X + PanelOffset + txtBxResetDate.Width, txtBxResetDate.Location.Y)
            ' txtBxResUserStat is aligned with the right-hand group box column on the button row.
            txtBxResUserStat.Location = New Point(lxPostionGroupBox2Half, TbPgUserStat_.Height - PanelOffset - BtnReadUserStat.Height)
            lblUserStatRes.Location = New Point(lxPostionGroupBox2Half + txtBxResUserStat.Width + PanelOffset, TbPgUserStat_.Height - PanelOffset - BtnReadUserStat.Height)

        End If
        ' Any exception thrown while arranging the edits is caught and discarded, so the resize
        ' handler always returns normally.
        Try
            If Not IsNothing(myDevice) Then 'In simulation an hex file must be imported. In that case no object is generated

                ' Each user-statistics edit collection of the device is arranged into the panel of
                ' its matching group box.
                ArrangeEdits(myDevice.UserStatEdit, PanelUserErrors1)
                ArrangeEdits(myDevice.UserMaxValueEdit, pnlUserMaxValue)
                ArrangeEdits(myDevice.UserCounterEdit, pnlUserCounter)
                ArrangeEdits(myDevice.UserTimeCntEdit, pnlUserTimeCnt)
                ArrangeEdits(myDevice.UserOutputCounterEdit, pnlUserOutputCounter)
            End If

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' This is the same grid as the user statistics page, but without the zero-size guards. A
    ''' height below PanelOffset * 5 plus the button height gives group boxes of height 0.
    ''' </summary>
    Private Sub TbPgStat_ges_Resize(sender As Object, e As EventArgs) Handles TbPgStat_ges.Resize


        Dim lHeightGroupBoxes As UInt16
        ' Math.Max clamps the Double result at 0 before it is converted to UInt16. This keeps a
        ' page smaller than the margins and button from producing a negative size.
        lHeightGroupBoxes = Math.Max(0, (TbPgStat_ges.Height - PanelOffset * 5 - BtnReadStat.Height) / 3)
        Dim lWidthGroupBoxTotal As UInt16
        lWidthGroupBoxTotal = Math.Max(0, TbPgStat_ges.Width - PanelOffset * 2)
        Dim lWidthGroupBoxHalf As UInt16
        lWidthGroupBoxHalf = Math.Max(0, lWidthGroupBoxTotal / 2 - PanelOffset)
        Dim lxPostionGroupBox2Half As UInt16
        ' The right column starts after three offsets and one half width. It is computed outside
        ' the PanelOffset check but is used only inside it.
        lxPostionGroupBox2Half = PanelOffset * 3 + lWidthGroupBoxHalf
        If Not PanelOffset = 0 Then
            lHeightGroupBoxes = Math.Max(0, (TbPgStat_ges.Height - PanelOffset * 5 - BtnReadStat.Height) / 3)

            ' Rows 1 and 2 hold two half-width boxes each. Rows start at y = PanelOffset, 2 ×
            ' PanelOffset + box height, and 3 × PanelOffset + 2 × box height.
            GrpBxCounter1.Height = lHeightGroupBoxes
            GrpBxCounter1.Width = lWidthGroupBoxHalf
            GrpBxCounter1.Location = New Point(PanelOffset, PanelOffset)
            GrpBxOutputCounter.Height = lHeightGroupBoxes
            GrpBxOutputCounter.Width = lWidthGroupBoxHalf
            GrpBxOutputCounter.Location = New Point(lxPostionGroupBox2Half, GrpBxCounter1.Location.Y)

            GrpBxMaxValue.Height = lHeightGroupBoxes
            GrpBxMaxValue.Width = lWidthGroupBoxHalf
            GrpBxMaxValue.Location = New Point(PanelOffset, PanelOffset * 2 + lHeightGroupBoxes)

            GrpBxTimeCnt.Height = lHeightGroupBoxes
            GrpBxTimeCnt.Width = lWidthGroupBoxHalf
            GrpBxTimeCnt.Location = New Point(lxPostionGroupBox2Half, PanelOffset * 2 + lHeightGroupBoxes)

            ' The error box spans the full page width less two offsets on the third row.
            GrpBxErrors1.Location = New Point(PanelOffset, PanelOffset * 3 + lHeightGroupBoxes * 2)
            GrpBxErrors1.Height = lHeightGroupBoxes
            GrpBxErrors1.Width = TbPgStat_ges.Width - PanelOffset * 2

            'btnControl
            BtnReadStat.Location = New Point(PanelOffset, TbPgStat_ges.Height - PanelOffset - BtnReadStat.Height)
            ' Save follows Read and Reset follows Save, each offset by one PanelOffset plus the
            ' previous button's width. All three share Read's y position.
            BtnSaveStat.Location = New Point(BtnReadStat.Location.X + PanelOffset + BtnReadStat.Width, BtnReadStat.Location.Y)
            btnResetStat.Location = New Point(BtnSaveStat.Location.X + PanelOffset + BtnSaveStat.Width, BtnReadStat.Location.Y)

            ' The x position is computed from the Reset button's position and width.
            ProgressBarStat.Location = New Point(PanelOffset + btnResetStat.Width + btnResetStat.Location.X, TbPgStat_ges.Height - PanelOffset - BtnReadStat.Height)
            ' The bar starts at 4 × PanelOffset plus the three button widths and is 5 ×
            ' PanelOffset plus those widths narrower than the page. Its right edge therefore ends
            ' one PanelOffset before the page edge.
            ProgressBarStat.Width = TbPgStat_ges.Width - (PanelOffset * 5) - BtnReadStat.Width - BtnSaveStat.Width - btnResetStat.Width
        End If
        ' As on the user page, exceptions from ArrangeEdits are caught and discarded.
        Try
            If Not IsNothing(myDevice) Then 'In simulation an hex file must be imported. In that case no object is generated

                ' Each overall-statistics edit collection of the device is arranged into the panel
                ' of its matching group box.
                ArrangeEdits(myDevice.RalravioStatEdit, PanelErrors1)
                ArrangeEdits(myDevice.MaxValueEdit, pnlMaxValue)
                ArrangeEdits(myDevice.RalravioCounterEdit, pnlCounter)
                ArrangeEdits(myDevice.OutputCounterEdit, pnlOutputCounter)
                ArrangeEdits(myDevice.TimeCntEdit, pnlTimeCnt)
            End If

        Catch ex As Exception

        End Try
    End Sub

#End Region

End Class
