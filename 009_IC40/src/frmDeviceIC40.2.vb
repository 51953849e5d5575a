Imports System.Windows.Forms
Imports PrideToInterfaces
Imports PrideToInterfaces.Types

Partial Public Class frmDeviceIC40
    Inherits System.Windows.Forms.Form

#Region "Geräte-Paramter"
    ''' <summary>
    ''' Resets the page: combos to no selection, text boxes empty and black, and everything enabled.
    ''' Only controls directly on the page or one GroupBox deep are reached, and check boxes keep
    ''' their state. Inside a GroupBox, hidden combos and text boxes keep their contents, though
    ''' text colour is still reset.
    ''' </summary>
    Private Sub ClearTabPage(ByRef aTabPage As TabPage)
        ' Any exception ends the loop silently and leaves the remaining controls as they were.
        Try
            ' Members are called late-bound on Object, which needs Option Strict Off.
            For Each ctrl As Object In aTabPage.Controls
                If TypeOf ctrl Is ComboBox Then
                    ctrl.SelectedIndex = -1
                    ctrl.enabled = True
                End If
                If TypeOf ctrl Is TextBox Then
                    ctrl.Text = ""
                    ctrl.enabled = True
                    Dim txt As TextBox = ctrl
                    txt.ForeColor = Color.Black
                End If
                If TypeOf ctrl Is Label Then
                    ctrl.enabled = True
                End If
                If TypeOf ctrl Is GroupBox Then
                    For Each ch As Object In CType(ctrl, GroupBox).Controls
                        If TypeOf ch Is ComboBox AndAlso CType(ch, ComboBox).Visible Then
                            ch.SelectedIndex = -1
                            ch.enabled = True
                        End If
                        If TypeOf ch Is TextBox Then
                            Dim txt As TextBox = ch
                            txt.ForeColor = Color.Black
                            If CType(ch, TextBox).Visible Then
                                ch.Text = ""
                                ch.enabled = True
                            End If
                        End If

                        If TypeOf ch Is Label Then
                            Dim txt As Label = ch
                            If txt.Visible Then
                                ch.enabled = True
                            End If
                        End If
                    Next
                End If
            Next
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Only the limits tab is cleared.
    ''' </summary>
    Private Sub ClearParameter()
        ClearTabPage(TbPgLimits)
    End Sub

    Private Sub BtnParasRead_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnParasRead.Click
        ' DataRW(0) is set while a read or write runs, and a click during that time does nothing.
        If DataRW(0) Then
            Exit Sub
        End If
        inf.Clear()
        If myDevice.StartReadParas Then
            DataRW(0) = True
            aDataRead(0) = True
            TimerK5.Enabled = True
            ProgBarParas.Visible = False
            ProgBarParas.Value = 0
            ' The bar counts list positions from zero, so 40 entries give a Maximum of 39.
            ProgBarParas.Maximum = myDevice.K5Paras.ViewItemInfonumber.Length - 1
        End If
    End Sub
    Private Sub Paras_from_dlg()
        Dim iinf As Integer
        Dim svalue As Integer
        Try
            For idx As Integer = 0 To myDevice.K5Paras.ViewItemInfonumber.Length - 1
                With myDevice.K5Paras.ViewItemInfonumber(idx)
                    iinf = .InfoNumber
                    Select Case iinf
                        Case 4452
                            svalue = cbBxOpBehave.SelectedIndex
                            ' Combo indexes above 12 are written 8 higher, so index
                            ' 13 goes out as 21. validate_Paras checks the
                            ' unshifted SelectedIndex, not this written value.
                            If svalue > 12 Then
                                svalue += 8
                            End If
                            myDevice.K5Paras.ConvertToWritedata(.InfoNumber, svalue)
                        Case 4453    'Hoher Wert     .W=1 .O=AREA .Min = 0 .Max =  400.0 .DP = 1 .Orig0 =    0 .Scal0 = 0.01 .Unit = % .Text = "Hoher Wert"
                            ' Percent values with one decimal go to the device in hundredths of a
                            ' percent. "45,5" becomes 4550, and the 400 % maximum becomes 40000.
                            myDevice.K5Paras.ConvertToWritedata(.InfoNumber, myDevice.Identification.changeComDotLang(txtBxHigh.Text, 1) * 10 ^ 2)
                        Case 4454    'Unterer Wert   .W=1 .O=AREA .Min = 0 .Max =  100 .DP = 1 .Orig0 =    0 .Scal0 = 0.01 .Unit = % .Text = "Unterer Wert"
                            myDevice.K5Paras.ConvertToWritedata(.InfoNumber, myDevice.Identification.changeComDotLang(txtBxLow.Text, 1) * 10 ^ 2)
                        Case 4455    'Mittlerer Wert .W=1 .O=AREA .Min = 0 .Max =  100 .DP = 1 .Orig0 =    0 .Scal0 = 0.01 .Unit = % .Text = "Mittlerer Wert"
                            myDevice.K5Paras.ConvertToWritedata(.InfoNumber, myDevice.Identification.changeComDotLang(txtBxMid.Text, 1) * 10 ^ 2)
                        Case 4456    'Halbachse1     .W=1 .O=AREA .Min = 0 .Max =   25.5 .DP = 1 .Orig0 =    0 .Scal0 = 0.1 .Unit = s .Text = "Halbachse1"
                            ' Times are sent in tenths of a second. "7,5" becomes 75, and the 25.5
                            ' s maximum becomes 255.
                            myDevice.K5Paras.ConvertToWritedata(.InfoNumber, myDevice.Identification.changeComDotLang(txtBx_t1.Text, 1) * 10 ^ 1)
                        Case 4457    'Halbachse2     .W=1 .O=AREA .Min = 0 .Max =   25.5 .DP = 1 .Orig0 =    0 .Scal0 = 0.1 .Unit = s .Text = "Halbachse2"
                            myDevice.K5Paras.ConvertToWritedata(.InfoNumber, myDevice.Identification.changeComDotLang(txtBx_t2.Text, 1) * 10 ^ 1)
                        Case 4458    'Halbachse3     .W=1 .O=AREA .Min = 1.0 .Max =   25.5 .DP = 1 .Orig0 =    0 .Scal0 = 0.1 .Unit = s .Text = "Halbachse3"
                            myDevice.K5Paras.ConvertToWritedata(.InfoNumber, myDevice.Identification.changeComDotLang(txtBx_t3.Text, 1) * 10 ^ 1)
                        Case 4459    'Halbachse4     .W=1 .O=AREA .Min = 0 .Max =   25.5 .DP = 1 .Orig0 =    0 .Scal0 = 0.1 .Unit = s .Text = "Halbachse4"
                            myDevice.K5Paras.ConvertToWritedata(.InfoNumber, myDevice.Identification.changeComDotLang(txtBx_t4.Text, 1) * 10 ^ 1)
                        Case 4460    'Halbachse5     .W=1 .O=AREA .Min = 0 .Max =   25.5 .DP = 1 .Orig0 =    0 .Scal0 = 0.1 .Unit = s .Text = "Halbachse5"
                            myDevice.K5Paras.ConvertToWritedata(.InfoNumber, myDevice.Identification.changeComDotLang(txtBx_t5.Text, 1) * 10 ^ 1)
                        Case 4461    'Halbachse6     .W=1 .O=AREA .Min = 0 .Max =   25.5 .DP = 1 .Orig0 =    0 .Scal0 = 0.1 .Unit = s .Text = "Halbachse6"
                            myDevice.K5Paras.ConvertToWritedata(.InfoNumber, myDevice.Identification.changeComDotLang(txtBx_t6.Text, 1) * 10 ^ 1)
                        Case 4462    'Schaltpunkt    .W=1 .O=COMB .Min = 0 .Max =    3 .DP = 0 .Orig0 =    0 .Scal0 =    1 .Unit =   .Text = "Schaltpunkt"
                            myDevice.K5Paras.ConvertToWritedata(.InfoNumber, cbBxIORO1SwitchingPoint.SelectedIndex)
                        Case 4463    'Vergleichstyp  .W=1 .O=COMB .Min = 0 .Max =    2 .DP = 0 .Orig0 =    0 .Scal0 =    1 .Unit =   .Text = "Vergleichstyp"
                            myDevice.K5Paras.ConvertToWritedata(.InfoNumber, cbBxIORO1Comp.SelectedIndex)
                        Case 4464    'Oberer Grenzwert .W=1 .O=AREA .Min = 0 .Max =  400 .DP = 1 .Orig0 =    0 .Scal0 = 0.01 .Unit = % .Text = "Oberer Grenzwert"
                            myDevice.K5Paras.ConvertToWritedata(.InfoNumber, myDevice.Identification.changeComDotLang(txtBxIORO1Max.Text, 1) * 10 ^ 2)
                        Case 4465    'Unterer Grenzwert .W=1 .O=AREA .Min = 0 .Max =  100 .DP = 1 .Orig0 =    0 .Scal0 = 0.01 .Unit = % .Text = "Unterer Grenzwert"
                            myDevice.K5Paras.ConvertToWritedata(.InfoNumber, myDevice.Identification.changeComDotLang(txtBxIORO1Min.Text, 1) * 10 ^ 2)
                        Case 4466   'Schaltpunkt    .W=1 .O=COMB .Min = 0 .Max =    3 .DP = 0 .Orig0 =    0 .Scal0 =    1 .Unit =   .Text = "Schaltpunkt"
                            myDevice.K5Paras.ConvertToWritedata(.InfoNumber, cbBxIORO2SwitchingPoint.SelectedIndex)
                        Case 4467    'Vergleichstyp  .W=1 .O=COMB .Min = 0 .Max =    2 .DP = 0 .Orig0 =    0 .Scal0 =    1 .Unit =   .Text = "Vergleichstyp"
                            myDevice.K5Paras.ConvertToWritedata(.InfoNumber, cbBxIORO2Comp.SelectedIndex)
                        Case 4468   'Oberer Grenzwert .W=1 .O=AREA .Min = 0 .Max =  400 .DP = 1 .Orig0 =    0 .Scal0 = 0.01 .Unit = % .Text = "Oberer Grenzwert"
                            myDevice.K5Paras.ConvertToWritedata(.InfoNumber, myDevice.Identification.changeComDotLang(txtBxIORO2Max.Text, 1) * 10 ^ 2)
                        Case 4469   'Unterer Grenzwert .W=1 .O=AREA .Min = 0 .Max =  100 .DP = 1 .Orig0 =    0 .Scal0 = 0.01 .Unit = % .Text = "Unterer Grenzwert"
                            myDevice.K5Paras.ConvertToWritedata(.InfoNumber, myDevice.Identification.changeComDotLang(txtBxIORO2Min.Text, 1) * 10 ^ 2)
                        Case 4470    'BitCode 1      .W=1 .O=COMB .Min =   0 .Max =  255 .DP = 0 .Orig0 =    0 .Scal0 =    1 .Unit =   .Text = "BitCode 1"
                            myDevice.K5Paras.ConvertToWritedata(.InfoNumber, If(ckBxIOPosErr.Checked, 1, 0))
                        Case 4471    'BitCode 2      .W=1 .O=COMB .Min =   0 .Max =  255 .DP = 0 .Orig0 =    0 .Scal0 =    1 .Unit =   .Text = "BitCode 2"
                            myDevice.K5Paras.ConvertToWritedata(.InfoNumber, If(ckBxIOPosTempErr.Checked, 1, 0))
                        Case 4472    'BitCode 3      .W=1 .O=COMB .Min =   0 .Max =  255 .DP = 0 .Orig0 =    0 .Scal0 =   1 .Unit =   .Text = "BitCode 3"
                            myDevice.K5Paras.ConvertToWritedata(.InfoNumber, If(ckBxIOAI.Checked, 1, 0))
                        Case 4473    'BitCode 4      .W=1 .O=COMB .Min =   0 .Max =  255 .DP = 0 .Orig0 =    0 .Scal0 =    1 .Unit =   .Text = "BitCode 4"
                            myDevice.K5Paras.ConvertToWritedata(.InfoNumber, If(ckBxIOmaintenance.Checked, 1, 0))
                        Case 4474    'BitCode 5      .W=1 .O=COMB .Min =   0 .Max =  255 .DP = 0 .Orig0 =    0 .Scal0 =   1 .Unit =   .Text = "BitCode 5"
                            myDevice.K5Paras.ConvertToWritedata(.InfoNumber, If(ckBxDI2inv.Checked, 1, 0))
                        Case 4475    'BitCode 6      .W=1 .O=COMB .Min =   0 .Max =  255 .DP = 0 .Orig0 =    0 .Scal0 =   1 .Unit =   .Text = "BitCode 6"
                            myDevice.K5Paras.ConvertToWritedata(.InfoNumber, If(ckBxDI1inv.Checked, 1, 0))
                        Case 4477    'Filter         .W=1 .O=AREA .Min = 0 .Max =   50 .DP = 1 .Orig0 =    0 .Scal0 = 0.1 .Unit = s .Text = "Filter"
                            myDevice.K5Paras.ConvertToWritedata(.InfoNumber, myDevice.Identification.changeComDotLang(txtBxIOFilter.Text, 1) * 10 ^ 1)
                        Case 4478    'Hysterese      .W=1 .O=AREA .Min = 0 .Max =   10 .DP = 2 .Orig0 =    0 .Scal0 = 0.02 .Unit =   .Text = "Hysterese"
                            ' Hysteresis has a step of 0.02, so the entry is multiplied by 50.
                            ' "0,02" becomes 1 and "0,1" becomes 5.
                            myDevice.K5Paras.ConvertToWritedata(.InfoNumber, myDevice.Identification.changeComDotLang(txtBxIOHysterese.Text, 1) * 50)
                        Case 4479    'Kennl.-Pkt. 1  .W=1 .O=AREA .Min = 0 .Max =  100 .DP = 1 .Orig0 =    0 .Scal0 = 0.01 .Unit = % .Text = "Kennl.-Pkt. 1"
                            myDevice.K5Paras.ConvertToWritedata(.InfoNumber, myDevice.Identification.changeComDotLang(txtBxCurve1_4mA.Text, 1) * 10 ^ 2)
                        Case 4480    'Kennl.-Pkt. 2  .W=1 .O=AREA .Min = 0 .Max =  100 .DP = 1 .Orig0 =    0 .Scal0 = 0.01 .Unit = % .Text = "Kennl.-Pkt. 2"
                            myDevice.K5Paras.ConvertToWritedata(.InfoNumber, myDevice.Identification.changeComDotLang(txtBxCurve1_8mA.Text, 1) * 10 ^ 2)
                        Case 4481    'Kennl.-Pkt. 3  .W=1 .O=AREA .Min = 0 .Max =  100 .DP = 1 .Orig0 =    0 .Scal0 = 0.01 .Unit = % .Text = "Kennl.-Pkt. 3"
                            myDevice.K5Paras.ConvertToWritedata(.InfoNumber, myDevice.Identification.changeComDotLang(txtBxCurve1_12mA.Text, 1) * 10 ^ 2)
                        Case 4482    'Kennl.-Pkt. 4  .W=1 .O=AREA .Min = 0 .Max =  100 .DP = 1 .Orig0 =    0 .Scal0 = 0.01 .Unit = % .Text = "Kennl.-Pkt. 4"
                            myDevice.K5Paras.ConvertToWritedata(.InfoNumber, myDevice.Identification.changeComDotLang(txtBxCurve1_16mA.Text, 1) * 10 ^ 2)
                        Case 4483    'Kennl.-Pkt. 5  .W=1 .O=AREA .Min = 0 .Max =  100 .DP = 1 .Orig0 =    0 .Scal0 = 0.01 .Unit = % .Text = "Kennl.-Pkt. 5"
                            myDevice.K5Paras.ConvertToWritedata(.InfoNumber, myDevice.Identification.changeComDotLang(txtBxCurve1_20mA.Text, 1) * 10 ^ 2)
                        Case 4484    'Schaltzeit Open .W=1 .O=AREA .Min = 0 .Max =  30 .DP = 1 .Orig0 =    0 .Scal0 = 0.1 .Unit = s .Text = "Schaltzeit Open"
                            myDevice.K5Paras.ConvertToWritedata(.InfoNumber, myDevice.Identification.changeComDotLang(txtBxOpen.Text, 1) * 10 ^ 1)
                        Case 4485    'Schaltzeit Close .W=1 .O=AREA .Min = 0 .Max =  30 .DP = 1 .Orig0 =    0 .Scal0 = 0.1 .Unit = s
                            myDevice.K5Paras.ConvertToWritedata(.InfoNumber, myDevice.Identification.changeComDotLang(txtBxClose.Text, 1) * 10 ^ 1)
                        Case 4486    'Kennl.-Pkt. 1  .W=1 .O=AREA .Min = 0 .Max =  100 .DP = 1 .Orig0 =    0 .Scal0 = 0.01 .Unit = % .Text = "Kennl.-Pkt. 1"
                            myDevice.K5Paras.ConvertToWritedata(.InfoNumber, myDevice.Identification.changeComDotLang(txtBxCurve2_4mA.Text, 1) * 10 ^ 2)
                        Case 4487    'Kennl.-Pkt. 2  .W=1 .O=AREA .Min = 0 .Max =  100 .DP = 1 .Orig0 =    0 .Scal0 = 0.01 .Unit = % .Text = "Kennl.-Pkt. 2"
                            myDevice.K5Paras.ConvertToWritedata(.InfoNumber, myDevice.Identification.changeComDotLang(txtBxCurve2_8mA.Text, 1) * 10 ^ 2)
                        Case 4488    'Kennl.-Pkt. 3  .W=1 .O=AREA .Min = 0 .Max =  100 .DP = 1 .Orig0 =    0 .Scal0 = 0.01 .Unit = % .Text = "Kennl.-Pkt. 3"
                            myDevice.K5Paras.ConvertToWritedata(.InfoNumber, myDevice.Identification.changeComDotLang(txtBxCurve2_12mA.Text, 1) * 10 ^ 2)
                        Case 4489    'Kennl.-Pkt. 4  .W=1 .O=AREA .Min = 0 .Max =  100 .DP = 1 .Orig0 =    0 .Scal0 = 0.01 .Unit = % .Text = "Kennl.-Pkt. 4"
                            myDevice.K5Paras.ConvertToWritedata(.InfoNumber, myDevice.Identification.changeComDotLang(txtBxCurve2_16mA.Text, 1) * 10 ^ 2)
                        Case 4490    'Kennl.-Pkt. 5  .W=1 .O=AREA .Min = 0 .Max =  100 .DP = 1 .Orig0 =    0 .Scal0 = 0.01 .Unit = % .Text = "Kennl.-Pkt. 5"
                            myDevice.K5Paras.ConvertToWritedata(.InfoNumber, myDevice.Identification.changeComDotLang(txtBxCurve2_20mA.Text, 1) * 10 ^ 2)
                        Case 4476    ' DI Kennl.richt  .W=1 .O=COMB .Min =   0 .Max =    1 .DP = 0 .Orig0 =    0 .Scal0 =    1 .Unit =   .Text = "DI Kennl.richt"
                            ' The digital input choice is written as 0 and any other choice as 1.
                            If rbDigIN.Checked Then
                                myDevice.K5Paras.ConvertToWritedata(.InfoNumber, 0)
                            Else
                                myDevice.K5Paras.ConvertToWritedata(.InfoNumber, 1)

                            End If
                        Case 4514
                            ' The limit counters are divided by 100 before writing, so the default
                            ' "3000000" goes out as 30000. CUInt throws on negative or non-numeric
                            ' text, which lands in the Catch below.
                            myDevice.K5Paras.ConvertToWritedata(.InfoNumber, CUInt(txtBxLimitRelay.Text) / 100)
                        Case 4515
                            myDevice.K5Paras.ConvertToWritedata(.InfoNumber, CUInt(txtBxLimitDirection.Text) / 100)
                        Case 4516
                            myDevice.K5Paras.ConvertToWritedata(.InfoNumber, CUInt(txtBxLimitFullCycle.Text) / 100)

                        Case Else
                            ' A list entry without a Case gets this message and keeps its previous
                            ' Writedata. The loop then goes on with the next entry.
                            System.Windows.Forms.MessageBox.Show("Unbehandelte Infonummer(Paras_from_dlg): " & iinf.ToString)
                    End Select
                End With
            Next

        Catch ex As Exception
            ' The first failing conversion ends the whole loop, so every later entry keeps its
            ' previous Writedata. iinf still holds the entry that failed.
            MessageBox.Show("Ungültiger Wert eingegeben (Infonummer: " & iinf.ToString & ")")
        End Try
    End Sub
    ''' <summary>
    ''' Only switches to the tab and focuses the combo; its colours are left unchanged.
    ''' </summary>
    Private Sub ColorInvalidCbbx(ByRef aCbbx As ComboBox, ndx As Integer)
        'Mark invalid ComboBox
        TCParameter.SelectTab(ndx)
        If aCbbx.CanFocus Then
            aCbbx.Focus()
        End If
    End Sub
    Private Function ValidateTxtBx(ByVal iNr As UInt16, ByRef aTextBox As TextBox, ndx As Integer) As Boolean
        Dim retval As Boolean = False
        ' The colour is reset first, so a corrected box loses its red marking on the next check.
        aTextBox.ForeColor = Color.Black
        ' "??" is the marker put into an empty box on failure. A box left unedited therefore fails
        ' again without reaching ValidateUserData.
        retval = (aTextBox.Text <> "" And aTextBox.Text <> "??")
        If retval Then
            retval = myDevice.K5Paras.ValidateUserData(iNr, myDevice.Identification.changeComDotLang(aTextBox.Text, 1))
        End If
        If Not retval Then
            TCParameter.SelectedIndex = ndx
            If aTextBox.Text = "" Then
                aTextBox.Text = "??"
                'TextBox leer
            End If
            aTextBox.ForeColor = Color.Red
            If aTextBox.CanFocus Then
                aTextBox.Focus()
            End If
        End If
        Return retval
    End Function
    Private Function ValidateCbBx(ByVal iNr As UInt16, ByRef aCbbx As ComboBox, ndx As Integer) As Boolean
        Dim retval As Boolean = False
        ' A cleared combo has SelectedIndex -1 and fails here.
        retval = (aCbbx.SelectedIndex >= 0)
        If retval Then
            retval = myDevice.K5Paras.ValidateUserData(iNr, aCbbx.SelectedIndex)
        End If
        If Not retval Then
            'keine Auswahl vorgenommen
            ColorInvalidCbbx(aCbbx, ndx)
        End If
        Return retval
    End Function
    Private Function validate_Paras() As Boolean
        Dim iNdx As Integer = 0
        ' All checked controls sit on the limits tab, so one index serves every call. Checks stop
        ' at the first failure, so only one control is marked per attempt, with combos checked
        ' before text boxes. Check boxes and radio buttons are not checked.
        iNdx = TCParameter.TabPages.IndexOf(TbPgLimits)
        If Not ValidateCbBx(4452, Me.cbBxOpBehave, iNdx) Then Return False
        If Not ValidateCbBx(4462, Me.cbBxIORO1SwitchingPoint, iNdx) Then Return False
        If Not ValidateCbBx(4463, Me.cbBxIORO1Comp, iNdx) Then Return False
        If Not ValidateCbBx(4466, Me.cbBxIORO2SwitchingPoint, iNdx) Then Return False
        If Not ValidateCbBx(4467, Me.cbBxIORO2Comp, iNdx) Then Return False

        If Not ValidateTxtBx(4453, Me.txtBxHigh, iNdx) Then Return False
        If Not ValidateTxtBx(4454, Me.txtBxLow, iNdx) Then Return False
        If Not ValidateTxtBx(4455, Me.txtBxMid, iNdx) Then Return False
        If Not ValidateTxtBx(4456, Me.txtBx_t1, iNdx) Then Return False
        If Not ValidateTxtBx(4457, Me.txtBx_t2, iNdx) Then Return False
        If Not ValidateTxtBx(4458, Me.txtBx_t3, iNdx) Then Return False
        If Not ValidateTxtBx(4459, Me.txtBx_t4, iNdx) Then Return False
        If Not ValidateTxtBx(4460, Me.txtBx_t5, iNdx) Then Return False
        If Not ValidateTxtBx(4461, Me.txtBx_t6, iNdx) Then Return False
        If Not ValidateTxtBx(4464, Me.txtBxIORO1Max, iNdx) Then Return False
        If Not ValidateTxtBx(4465, Me.txtBxIORO1Min, iNdx) Then Return False
        If Not ValidateTxtBx(4468, Me.txtBxIORO2Max, iNdx) Then Return False
        If Not ValidateTxtBx(4469, Me.txtBxIORO2Min, iNdx) Then Return False
        If Not ValidateTxtBx(4477, txtBxIOFilter, iNdx) Then Return False
        If Not ValidateTxtBx(4478, txtBxIOHysterese, iNdx) Then Return False
        If Not ValidateTxtBx(4479, txtBxCurve1_4mA, iNdx) Then Return False
        If Not ValidateTxtBx(4480, txtBxCurve1_8mA, iNdx) Then Return False
        If Not ValidateTxtBx(4481, txtBxCurve1_12mA, iNdx) Then Return False
        If Not ValidateTxtBx(4482, txtBxCurve1_16mA, iNdx) Then Return False
        If Not ValidateTxtBx(4483, txtBxCurve1_20mA, iNdx) Then Return False
        If Not ValidateTxtBx(4484, txtBxOpen, iNdx) Then Return False
        If Not ValidateTxtBx(4485, txtBxClose, iNdx) Then Return False
        If Not ValidateTxtBx(4486, txtBxCurve2_4mA, iNdx) Then Return False
        If Not ValidateTxtBx(4487, txtBxCurve2_8mA, iNdx) Then Return False
        If Not ValidateTxtBx(4488, txtBxCurve2_12mA, iNdx) Then Return False
        If Not ValidateTxtBx(4489, txtBxCurve2_16mA, iNdx) Then Return False
        If Not ValidateTxtBx(4490, txtBxCurve2_20mA, iNdx) Then Return False
        If Not ValidateTxtBx(4514, txtBxLimitRelay, iNdx) Then Return False
        If Not ValidateTxtBx(4515, txtBxLimitDirection, iNdx) Then Return False
        If Not ValidateTxtBx(4516, txtBxLimitFullCycle, iNdx) Then Return False

        Return True
    End Function
    Private Sub set_default_Paras()
        SetIndex(cbBxOpBehave, 6)
        txtBxHigh.Text = "100"
        txtBxLow.Text = "0"
        txtBxMid.Text = "20"
        ' Defaults use a comma as decimal separator, and some carry a leading space. They pass
        ' through changeComDotLang only when validated and written.
        txtBx_t1.Text = " 0"
        txtBx_t2.Text = "1,5"
        txtBx_t3.Text = " 4,5"
        txtBx_t4.Text = " 4,5"
        txtBx_t5.Text = "1,5"
        txtBx_t6.Text = "0"
        SetIndex(cbBxIORO1SwitchingPoint, 3)
        SetIndex(cbBxIORO1Comp, 1)
        txtBxIORO1Max.Text = "100"
        txtBxIORO1Min.Text = "0"
        SetIndex(cbBxIORO2SwitchingPoint, 4)
        SetIndex(cbBxIORO2Comp, 0)
        txtBxIORO2Max.Text = "100"
        txtBxIORO2Min.Text = "0"
        ckBxIOPosErr.Checked = True
        ckBxIOPosTempErr.Checked = False
        ckBxIOAI.Checked = False
        ckBxIOmaintenance.Checked = False
        ckBxDI2inv.Checked = False
        ckBxDI1inv.Checked = False
        txtBxIOFilter.Text = "0,1"
        txtBxIOHysterese.Text = "0,02"
        txtBxCurve1_4mA.Text = " 0"
        txtBxCurve1_8mA.Text = "25"
        txtBxCurve1_12mA.Text = "50"
        txtBxCurve1_16mA.Text = "75"
        txtBxCurve1_20mA.Text = "100"
        txtBxOpen.Text = "7,5"
        txtBxClose.Text = "7,5"
        txtBxCurve2_4mA.Text = "10"
        txtBxCurve2_8mA.Text = "30"
        txtBxCurve2_12mA.Text = "50"
        txtBxCurve2_16mA.Text = "70"
        txtBxCurve2_20mA.Text = "90"

        rbDigIN.Checked = False
        rbAnaIn.Checked = True

        ' Entered in raw counts; Paras_from_dlg divides by 100 when writing.
        txtBxLimitRelay.Text = "3000000"
        txtBxLimitDirection.Text = "5000000"
        txtBxLimitFullCycle.Text = "3000000"
    End Sub
    ''' <summary>
    ''' Empty text returns False without a message. Text that is not an integer throws to the
    ''' caller. A negative value shows a message, focuses the box and returns False.
    ''' </summary>
    Private Function Check_textBox(ByRef aBox As TextBox) As Boolean
        Check_textBox = False
        If aBox.Text <> "" Then
            Check_textBox = True
            Dim myValue As Integer
            myValue = CType(aBox.Text, Integer)
            If myValue < 0 Then
                System.Windows.Forms.MessageBox.Show("Parametervalue is missing")
                aBox.Focus()
                Check_textBox = False
            End If
        End If
    End Function

    ''' <summary>
    ''' Joins the three texts on separate lines and returns True only when the operator answers Yes.
    ''' </summary>
    Private Function showMessageResult(ByVal Text1 As String, text2 As String, text3 As String) As Boolean
        Dim myText As String
        myText = Text1 + vbNewLine
        myText = myText + text2 + vbNewLine
        myText = myText + text3
        Dim result As DialogResult = MessageBox.Show(myText, "Wrong parameter settings", MessageBoxButtons.YesNo)
        If result = DialogResult.Yes Then
            Return True
        End If
        Return False
    End Function
    Private Function check_Paras() As Boolean
        Dim myText As String
        Dim myTxta() As String
        myText = ""
        check_Paras = True
        myTxta = Split(Me.Text, "(", 2)
        Return check_Paras
    End Function
    Private Sub BtnParasWrite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnParasWrite.Click
        Dim noChange As Boolean = True
        ' This is the same busy guard as the read button. Validation follows before any
        ' conversion, so empty or "??" text does not reach the scaling in Paras_from_dlg.
        If DataRW(0) Then
            Exit Sub
        End If
        'Check Values
        If Not validate_Paras() Then
            MessageBox.Show(msg("msgValidate"))
            Exit Sub
        End If
        If Not check_Paras() Then
            MessageBox.Show(msg("msgParaCont"))
            Exit Sub
        End If
        'Last Check
        If myDevice.K5HWParas.GetValue(4449) <> 3 Then
            'set active 420 OP[mA]
            setDefaultAna()
        End If
        Paras_from_dlg()
        ' Paras_from_dlg must fill Writedata before it is compared with Busdata here. noChange has
        ' to start True, because checkParaUpdate only ever clears it.
        checkParaUpdate(myDevice.K5Paras, noChange)
        If noChange Then
            MessageBox.Show(msg("msgNoDataChanged"))
            Exit Sub
        End If


        ' OutputParameter
        TimerK5.Enabled = True
        ' DataRW(0) is the busy flag both buttons test. After a detected change
        ' prepareParasToWrite returns True, so further read and write clicks are ignored until the
        ' flag is reset.
        DataRW(0) = prepareParasToWrite(myDevice.K5Paras)
        myDevice.StartWriteParas()

    End Sub
    ''' <summary>
    ''' Sets retValue to False at the first entry whose Writedata differs from Busdata or that has
    ''' LoadProjectContent set. It never sets True, so the caller must start with True. The test
    ''' must stay identical to the one in prepareParasToWrite, or the no-change message and the set
    ''' of written entries disagree.
    ''' </summary>
    Private Sub checkParaUpdate(ByRef K5ParaArea As clsDeviceIC40.clsListInfonumbers,
                                      ByRef retValue As Boolean)
        For cnt As Integer = 0 To K5ParaArea.ViewItemInfonumber.Length - 1
            If Not (K5ParaArea.ViewItemInfonumber(cnt).Busdata = K5ParaArea.ViewItemInfonumber(cnt).Writedata) Or K5ParaArea.ViewItemInfonumber(cnt).LoadProjectContent = True Then
                ' Data changed
                retValue = False
                Exit For
            End If
        Next
    End Sub
    ''' <summary>
    ''' Marks every changed entry with DataValid = False instead of stopping at the first one.
    ''' Returns True if at least one entry was marked.
    ''' </summary>
    Private Function prepareParasToWrite(ByRef K5ParaArea As clsDeviceIC40.clsListInfonumbers) As Boolean
        Dim retValue As Boolean = False
        For cnt As Integer = 0 To K5ParaArea.ViewItemInfonumber.Length - 1
            If Not (K5ParaArea.ViewItemInfonumber(cnt).Busdata = K5ParaArea.ViewItemInfonumber(cnt).Writedata) Or K5ParaArea.ViewItemInfonumber(cnt).LoadProjectContent = True Then
                ' Data changed and written
                K5ParaArea.ViewItemInfonumber(cnt).DataValid = False
                retValue = True
            End If
        Next
        Return retValue
    End Function


#End Region

End Class
