' Adapts the BCU device form to the selected language, temperature unit, user role and connection
' state. changeSensorWS and changeLabel rewrite existing control text in place: combo entries are
' matched by their "(n)" code, and unit labels and their first two text boxes are converted
' between °C, °F and K. Disable_enable_buttons combines the online state, the DataRW busy flags,
' the user role and the hardware selection in CbBxHWPara8 into Enabled and Visible states, and
' starts process value polling when the first tab is open. SetFrmText and SetProcessValueDisplay
' build the caption and pick which process value checkboxes appear from the device identification
' and the hardware text in TxtBxHWPara1.
Option Strict On
Option Explicit On

Imports System.Math
Imports PrideToInterfaces.clsDLLMLSupport

Partial Public Class frmDeviceBCU460
    Inherits System.Windows.Forms.Form
    Implements PrideToInterfaces.iSetLanguage

    ''' <summary>
    ''' Timeout counter for process value polling; it is set back to zero each time
    ''' Disable_enable_buttons starts polling.
    ''' </summary>
    Private Shadows iCountTimeout As Int32

    ''' <summary>
    ''' Relabels entries by their numeric code, so the codes survive a language switch and only the
    ''' text after them changes. Any lang other than deutsch gets the English texts. Entries whose
    ''' code is not listed, such as "(1) ...", are left as they are.
    ''' </summary>
    Private Sub changeSensorWS(ByRef cbbx As ComboBox, ByVal lang As eLanguage)
        'Sensor und Zündweise
        Dim cbbxWS As String
        Dim i As Int32

        If lang = eLanguage.deutsch Then
            For i = 0 To cbbx.Items.Count - 1
                ' Takes the text up to and including the first ")", e.g. "(10) APS Stage 1 and
                ' FLOX" gives "(10)". An entry without ")" makes IndexOf return -1, so
                ' Substring(0, 0) yields "", no case matches, and the entry stays unchanged.
                cbbxWS = cbbx.Items(i).ToString.Substring(0, cbbx.Items(i).ToString.IndexOf(")") + 1)
                Select Case cbbxWS
                    Case "(8)"
                        ' Skips entries that already carry the target text, so an item is only
                        ' reassigned when its wording actually differs.
                        If cbbx.Items(i).ToString.Contains("(8) LDW FLOX") Then Continue For
                        cbbx.Items(i) = "(8) LDW FLOX"
                    Case "(9)"
                        If cbbx.Items(i).ToString.Contains("(9) LDW Spülen und FLOX") Then Continue For
                        cbbx.Items(i) = "(9) LDW Spülen und FLOX"
                    Case "(10)"
                        If cbbx.Items(i).ToString.Contains("(10) LDW Stufe 1 und FLOX") Then Continue For
                        cbbx.Items(i) = "(10) LDW Stufe 1 und FLOX"
                    Case "(11)"
                        If cbbx.Items(i).ToString.Contains("(11) LDW Spülen, Stufe 1 und FLOX") Then Continue For
                        cbbx.Items(i) = "(11) LDW Spülen, Stufe 1 und FLOX"
                    Case "(12)"
                        If cbbx.Items(i).ToString.Contains("(12) LDW Stufe 2 und FLOX") Then Continue For
                        cbbx.Items(i) = "(12) LDW Stufe 2 und FLOX"
                    Case "(13)"
                        If cbbx.Items(i).ToString.Contains("(13) LDW Spülen, Stufe 2 und FLOX") Then Continue For
                        cbbx.Items(i) = "(13) LDW Spülen, Stufe 2 und FLOX"
                    Case "(14)"
                        If cbbx.Items(i).ToString.Contains("(14) LDW Stufe 1, Stufe 2 und FLOX") Then Continue For
                        cbbx.Items(i) = "(14) LDW Stufe 1, Stufe 2 und FLOX"
                    Case "(15)"
                        If cbbx.Items(i).ToString.Contains("(15) LDW Spülen, Stufe 1, 2 und FLOX") Then Continue For
                        cbbx.Items(i) = "(15) LDW Spülen, Stufe 1, 2 und FLOX"
                    Case "(34)"
                        If cbbx.Items(i).ToString.Contains("(34) LDW Extern Luftaktor") Then Continue For
                        cbbx.Items(i) = "(34) LDW Extern Luftaktor"
                    Case "(35)"
                        If cbbx.Items(i).ToString.Contains("(35) LDW Extern Luftaktor und Spülen") Then Continue For
                        cbbx.Items(i) = "(35) LDW Extern Luftaktor und Spülen"
                    Case "(54)"
                        If cbbx.Items(i).ToString.Contains("(54) GDW Start/Flammenbetrieb") Then Continue For
                        cbbx.Items(i) = "(54) GDW Start/Flammenbetrieb"
                    Case "(55)"
                        If cbbx.Items(i).ToString.Contains("(55) GDW FLOX-Betrieb") Then Continue For
                        cbbx.Items(i) = "(55) GDW FLOX-Betrieb"
                End Select
            Next
        Else
            For i = 0 To cbbx.Items.Count - 1
                cbbxWS = cbbx.Items(i).ToString.Substring(0, cbbx.Items(i).ToString.IndexOf(")") + 1)
                Select Case cbbxWS
                    Case "(8)"
                        If cbbx.Items(i).ToString.Contains("(8) APS FLOX") Then Continue For
                        cbbx.Items(i) = "(8) APS FLOX"
                    Case "(9)"
                        If cbbx.Items(i).ToString.Contains("(9) APS Purge and FLOX") Then Continue For
                        cbbx.Items(i) = "(9) APS Purge and FLOX"
                    Case "(10)"
                        If cbbx.Items(i).ToString.Contains("(10) APS Stage 1 and FLOX") Then Continue For
                        cbbx.Items(i) = "(10) APS Stage 1 and FLOX"
                    Case "(11)"
                        If cbbx.Items(i).ToString.Contains("(11) APS Purge, Stage 1 and FLOX") Then Continue For
                        cbbx.Items(i) = "(11) APS Purge, Stage 1 and FLOX"
                    Case "(12)"
                        If cbbx.Items(i).ToString.Contains("(12) APS Stage 2 and FLOX") Then Continue For
                        cbbx.Items(i) = "(12) APS Stage 2 and FLOX"
                    Case "(13)"
                        If cbbx.Items(i).ToString.Contains("(13) APS Purge, Stage 2 and FLOX") Then Continue For
                        cbbx.Items(i) = "(13) APS Purge, Stage 2 and FLOX"
                    Case "(14)"
                        If cbbx.Items(i).ToString.Contains("(14) APS Stage 1, 2 and FLOX") Then Continue For
                        cbbx.Items(i) = "(14) APS Stage 1, 2 and FLOX"
                    Case "(15)"
                        If cbbx.Items(i).ToString.Contains("(15) APS Purge, Stage 1, 2 and FLOX") Then Continue For
                        cbbx.Items(i) = "(15) APS Purge, Stage 1, 2 and FLOX"
                    Case "(34)"
                        If cbbx.Items(i).ToString.Contains("(34) APS Ext. air actuator") Then Continue For
                        cbbx.Items(i) = "(34) APS Ext. air actuator"
                    Case "(35)"
                        If cbbx.Items(i).ToString.Contains("(35) APS Ext. air actuator and purge") Then Continue For
                        cbbx.Items(i) = "(35) APS Ext. air actuator and purge"
                    Case "(54)"
                        If cbbx.Items(i).ToString.Contains("(54) GPS Start/flame mode") Then Continue For
                        cbbx.Items(i) = "(54) GPS Start/flame mode"
                    Case "(55)"
                        If cbbx.Items(i).ToString.Contains("(55) GPS FLOX mode") Then Continue For
                        cbbx.Items(i) = "(55) GPS FLOX mode"
                End Select
            Next
        End If
    End Sub

    ''' <summary>
    ''' Label texts are expected to start with "[" followed by the unit, e.g. "[°C]". The unit is
    ''' replaced with the one in myDevice.TempAnz.Unit (1 = °C, 2 = °F, 0 = K); other values leave
    ''' labels unchanged. tempUnit keeps the source unit of the last label read, and it drives the
    ''' conversion of the text boxes below.
    ''' </summary>
    Private Sub changeLabel(ByRef grpBx As Control, Optional ByVal unit As Integer = 255)
        Dim text As String
        Dim alreadyConverted As Boolean
        Dim tempUnit As Char

        For Each l As Control In grpBx.Controls
            If TypeOf (l) Is Label Then
                text = l.Text
                ' Indexes text(1), and text(2) for "°", so each label here needs at least two
                ' characters. Labels whose second character is V, µ or s are not temperatures and
                ' are skipped.
                If text(0) <> "]" Then
                    If text(1) = "V" Or text(1) = "µ" Or text(1) = "s" Then
                        Continue For
                    ElseIf text(1) = "°" Then
                        ' Example: "[°C]" gives tempUnit "C" and rest "]", and with Unit = 2 the
                        ' label becomes "[°F]". For "[K]" the rest starts at index 2.
                        tempUnit = text(2)
                        text = text.Substring(3, text.Length - 3)
                    Else
                        tempUnit = text(1)
                        text = text.Substring(2, text.Length - 2)
                    End If
                Else
                    ' A label starting with "]" gets the new unit put in front of its whole text.
                    ' This flag also stops the value conversion below, so the numbers are not
                    ' converted a second time.
                    alreadyConverted = True
                End If
                Select Case myDevice.TempAnz.Unit
                    Case 1 'Celsius
                        l.Text = "[" & "°C" & text
                    Case 2 'Fahrenheit
                        l.Text = "[" & "°F" & text
                    Case 0 'Kelvin
                        l.Text = "[" & "K" & text
                End Select
            End If
        Next

        Dim tempCounter As Integer
        ' Value conversion runs only if no label was marked as converted and unit is not 0. The
        ' default of 255 lets it run.
        If alreadyConverted Then Exit Sub
        If unit = 0 Then Exit Sub
        For Each ctrl As Control In grpBx.Controls
            If TypeOf (ctrl) Is TextBox Then
                ' Only the first two TextBoxes in the group's control order are converted.
                ' Math.Round gives whole numbers, with midpoints rounded to even.
                If tempCounter < 2 Then
                    tempCounter += 1
                    Select Case tempUnit
                        Case "C"c
                            If myDevice.TempAnz.Unit = 2 Then 'Fahrenheit
                                ' °C to °F: 100 * 1.8 + 32 = 212. The else branch adds 273.15,
                                ' e.g. 20 becomes 293.
                                ctrl.Text = Round(myDevice.Identification.changeComDotLang(ctrl.Text, 1) * 1.8 + 32).ToString
                            Else
                                ctrl.Text = Round(myDevice.Identification.changeComDotLang(ctrl.Text, 1) + 273.15).ToString
                            End If
                        Case "F"c
                            If myDevice.TempAnz.Unit = 1 Then 'Celsius
                                ctrl.Text = Round((myDevice.Identification.changeComDotLang(ctrl.Text, 1) - 32) / 1.8).ToString
                            Else
                                ' °F to K: (32 + 459.67) / 1.8 = 273.15, shown as 273.
                                ctrl.Text = Round((myDevice.Identification.changeComDotLang(ctrl.Text, 1) + 459.67) / 1.8).ToString
                            End If
                        Case "K"c
                            If myDevice.TempAnz.Unit = 1 Then 'Celsius
                                ctrl.Text = Round(myDevice.Identification.changeComDotLang(ctrl.Text, 1) - 273.15).ToString
                            Else
                                ' K to °F: 300 * 1.8 - 459.67 = 80.33, shown as 80.
                                ctrl.Text = Round(myDevice.Identification.changeComDotLang(ctrl.Text, 1) * 1.8 - 459.67).ToString
                            End If
                        Case Else
                            ctrl.Text = ctrl.Text
                    End Select
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Called to refresh the whole form state. Every operation button requires device_online and a
    ''' False value in its DataRW busy flag, so a running read or write locks its own buttons. The
    ''' numeric user role sets the rest: 7 and above for hardware and feature fields, 8 for the
    ''' output and ID fields.
    ''' </summary>
    Private Sub Disable_enable_buttons()
        Dim device_online As Boolean

        ' A running service timer counts as offline even while the device is connected.
        device_online = myDevice.Identification.BeOnline And Not TimerServices.Enabled

        'Wenn schon Processvalue_DataGridView erzeugt ist, dann aber keine Online-Verbindung besteht:
        'ggf. Darstellung umstellen:
        If device_online = False Then
            'Farben umsetzen:
            Dim i, j As Integer
            ' Going offline resets every process value cell to black on white, clears the busy
            ' flags for parameter transfer, and sets the parameter progress to zero.
            For i = 0 To Me.dgvProccessValue.Rows.Count - 1
                For j = 0 To Me.dgvProccessValue.Columns.Count - 1
                    Dim x As DataGridViewCellStyle = Me.dgvProccessValue.Rows(i).Cells(j).Style
                    x.BackColor = Color.White
                    x.ForeColor = Color.Black
                    Me.dgvProccessValue.Rows(i).Cells(j).Style = x
                Next
            Next

            'Reset flags für Auswahlverriegelung:
            ' ============================================
            DataRW(0) = False
            DataRW(17) = False
            DataRW(18) = False
            DataRW(16) = False

            Me.ProgBarParas.Value = 0
            Me.Progress = 0
        End If

        'K51 - Phase_3, Parameterfile from Gui will be imported:
        If device_online = True And myDevice.K5InterfaceParas.ProjectdataLoaded = True And Me.dgvVisuStyle = 0 Then
            setProcessValueDGV()
        End If

        GrpBxHB.Visible = device_online And myDevice.InterfaceTyp = 2

        Me.BtnParasRead.Enabled = device_online And Not DataRW(0)
        Me.BtnParasWrite.Enabled = device_online And Not DataRW(0)

        ' Loading depends only on all four K5 project data sets being loaded, not on the
        ' connection.
        Me.BtnLoad.Enabled = myDevice.K5Paras.ProjectdataLoaded = True _
            And myDevice.K5InterfaceParas.ProjectdataLoaded = True _
            And myDevice.K5FeatureParas.ProjectdataLoaded = True _
            And myDevice.K5OutputModulParas.ProjectdataLoaded = True

        Me.BtnSetDefaultParas.Enabled = Not DataRW(0)
        Me.BtnValidateParas.Enabled = Not DataRW(0)

        Me.BtnReadKdName.Enabled = device_online And Not DataRW(1)
        Me.BtnWriteKdName.Enabled = device_online And Not DataRW(1)

        Me.BtnChangePIN.Enabled = device_online And Not DataRW(6)

        Me.BtnReadHWParas.Enabled = device_online And Not DataRW(7)

        Me.BtnReadHistorie.Enabled = device_online And Not DataRW(4)
        ' Resetting the history needs role 7 or higher on top of the usual online and busy checks.
        ' Below that role the button is also hidden.
        Me.BtnResetHistorie.Enabled = device_online And Not DataRW(4) And myDevice.CurrentUserRole >= 7
        Me.BtnResetHistorie.Visible = Me.myDevice.CurrentUserRole >= 7

        Me.btnResetStat.Visible = Me.myDevice.CurrentUserRole = 8

        Me.BtnReadUserStat.Enabled = device_online And Not DataRW(2) And Not DataRW(9)
        Me.BtnResetUserStat.Visible = True
        Me.BtnResetUserStat.Enabled = device_online And Not DataRW(2) And Not DataRW(9)

        Me.BtnReadStat.Enabled = device_online And Not DataRW(3) And Not DataRW(8)

        Me.BtnReadPowerStat.Enabled = device_online And Not DataRW(5)

        ' VB's And binds tighter than Or, so this reads as (role 6 and hardware index 3) or (role
        ' 5 and hardware index 4) or role 8. The same condition controls btnImport.
        Me.btnCngPin.Visible = myDevice.CurrentUserRole = 6 And CbBxHWPara8.SelectedIndex = 3 Or _
            myDevice.CurrentUserRole = 5 And CbBxHWPara8.SelectedIndex = 4 Or myDevice.CurrentUserRole = 8
        Me.btnImport.Enabled = myDevice.CurrentUserRole = 6 And CbBxHWPara8.SelectedIndex = 3 Or _
            myDevice.CurrentUserRole = 5 And CbBxHWPara8.SelectedIndex = 4 Or myDevice.CurrentUserRole = 8

        Me.BtnSaveStat.Visible = True

        Me.TxtBxHWPara1.Enabled = myDevice.CurrentUserRole >= 7
        Me.CbBxHWPara3.Enabled = myDevice.CurrentUserRole >= 7
        Me.CbBxHWPara8.Enabled = myDevice.CurrentUserRole >= 7
        Me.CbBxO1.Enabled = myDevice.CurrentUserRole >= 8
        Me.CbBxO2.Enabled = myDevice.CurrentUserRole >= 8
        Me.CbBxO3.Enabled = myDevice.CurrentUserRole >= 8
        Me.CbBxID.Enabled = myDevice.CurrentUserRole >= 8
        Me.cbBxOutpCostumerVers.Enabled = myDevice.CurrentUserRole >= 8
        Me.CbBxF001.Enabled = myDevice.CurrentUserRole >= 7
        Me.CbBxF002_dyn.Enabled = myDevice.CurrentUserRole >= 7
        Me.CbBxF003.Enabled = myDevice.CurrentUserRole >= 7
        Me.CbBxF004.Enabled = myDevice.CurrentUserRole >= 7
        Me.CbBxF005.Enabled = myDevice.CurrentUserRole >= 7
        Me.CbBxF006.Enabled = myDevice.CurrentUserRole >= 7
        ' Role 5 with hardware index 4 unlocks these five combos. Nothing in this method disables
        ' them again.
        If Me.CbBxHWPara8.SelectedIndex = 4 Then
            If Me.myDevice.CurrentUserRole = 5 Then
                cbbxA074_dyn.Enabled = True
                cbbxA078_dyn.Enabled = True
                CbbxA007.Enabled = True
                CbbxA094.Enabled = True
                CbbxA019.Enabled = True
            End If
        End If

        Me.BtnWriteHWParas.Visible = myDevice.CurrentUserRole >= 7
        Me.BtnWriteHWParas.Enabled = device_online And Not DataRW(7) And myDevice.CurrentUserRole >= 7

        If device_online = True Then
            ' Polling starts only if TimerK5 is not already running, so repeated calls don't
            ' resend the request. The log marker is set, the values are cleared, and request (0,
            ' 6) goes to the device before both timers start and the timeout count is reset.
            If Me.TC.SelectedIndex = 0 And Not TimerK5.Enabled Then ' Prozesswerte
                myDevice.LogData.K1Data(0) = 1
                ResetProcessvalues()
                myDevice.SendMessage2Device(0, 6, myDevice.K1Typ, myDevice.K1Version, Nothing)
                TimerK5.Enabled = True
                TimerProzesswerte.Enabled = True
                iCountTimeout = 0
            End If
        End If
    End Sub

    Private Sub GetFW()


        ' Prefixes the firmware string of the identification with "Fw-".
        FwStr = "Fw-" & myDevice.Identification.FWString
    End Sub

    Private Sub SetFrmText()
        Dim ident As String
        Dim s As String
        Dim i As Integer

        'Titelzeile
        ident = myDevice.Identification.Anzeigename()
        ' The group box gets the display name as it is, including any trailing null characters.
        If Me.InvokeRequired Then
            Me.grpBxPrStatus.Text = ident
        Else
            Me.grpBxPrStatus.Text = ident
        End If

        'set fw-string
        GetFW()
        s = " "
        ' Copies the name up to the first null character. Example: "BCU\0\0" becomes " BCU ", and
        ' the caption becomes " BCU  (hw)" with HWParasStr as hw.
        For i = 0 To ident.Length - 1
            If ident(i) <> ControlChars.NullChar Then
                s = s & ident(i)
            Else
                Exit For
            End If
        Next i

        s = s & " "

        Me.Text = "" & s & " (" & Me.HWParasStr & ")"
    End Sub

    Private Sub ShowNetworkParas()
        Dim i As Integer
        'Remove the Networkvariables Tab'
        i = Me.TCParameter.TabPages.Count - 1
        ' Removes whichever tab is last in TCParameter. Each call removes one more tab.
        Me.TCParameter.TabPages.Remove(Me.TCParameter.TabPages(i))
    End Sub

    Private Sub SetProcessValueDisplay()
        'Geraeteabhaengige Prozesswert PARAMETER:
        Me.ChkBxStart2.Visible = Me.TxtBxHWPara1.Text.Contains("480")
        Me.ChckBxFremdlicht2.Visible = Me.TxtBxHWPara1.Text.Contains("480")
        Me.ChckBxFlamme2.Visible = Me.TxtBxHWPara1.Text.Contains("480")

        ' Menox checks for "(465" including the bracket, while the two pressure switch boxes
        ' accept "465" anywhere in the text.
        Me.ChkBxMenox.Visible = Me.TxtBxHWPara1.Text.Contains("(465")
        Me.ChckBxDWLuft.Visible = Me.TxtBxHWPara1.Text.Contains("465")
        Me.ChckBxDWPurge.Visible = Me.TxtBxHWPara1.Text.Contains("465")

        Me.ChkBxStart2.Text = "Start HB"

        Me.chckBxOpt5.Text = "Kl. 51"
        Me.ChckBxOpt1.Text = "Kl. 65"
        Me.ChckBxOpt2.Text = "Kl. 66"
        Me.ChckBxOpt3.Text = "Kl. 67"
        Me.ChckBxOpt4.Text = "Kl. 68"

        Me.ChckBxNetz.Visible = False
        Me.ChckBxNFS_R_UA.Visible = False
        Me.ChckBxNFS_R_Regfrei.Visible = False
        Me.ChckBxFS_R_V3.Visible = False
        Me.ChckBxFS_R_V4.Visible = False

        ' Only "(BCU480" shows the second operation box. The net, relay and check boxes listed
        ' here are always hidden on this device.
        Me.ChkBxBetrieb2.Visible = Me.TxtBxHWPara1.Text.Contains("(BCU480")
        Me.ChckBxFS_UA_Relais.Visible = False
        Me.ChckBxFS_ZuendRelais.Visible = False
        Me.ChckBxNFS_Check.Visible = False

        ' Item 5 of the process editor follows the "480" test, and items 6 to 8 are shown only
        ' when Geraetetyp is 1.
        Me.myDevice.ProcessEdit.VisibleItem(5, Me.TxtBxHWPara1.Text.Contains("480"))
        Me.myDevice.ProcessEdit.VisibleItem(6, Me.myDevice.Identification.Geraetetyp = 1)
        Me.myDevice.ProcessEdit.VisibleItem(7, Me.myDevice.Identification.Geraetetyp = 1)
        Me.myDevice.ProcessEdit.VisibleItem(8, Me.myDevice.Identification.Geraetetyp = 1)
    End Sub
End Class
