' Refreshes the FDU500 device form's texts after a language change and shows parameter and
' hardware-parameter info numbers in its controls. It also polls process values on a timer: flame
' current, a computed output voltage and status LEDs. The polling tick only works when
' myDevice.LogData.K1Data(0) is 1; it clears that flag while updating and sets it again just
' before sending the next request, so leaving tabs 0 and 1 ends polling until a tab change sets
' the flag again. ShowParas fills the Threshold, FlameSensor and ouputVoltage fields that the tick
' reads. The tick sets DeviceStatus, which TimerBlink_Tick uses to blink the LEDs, and on each run
' it calls WriteUpdatedChecksum, which starts the external checksum tool once the device reports
' status 12.
Imports System.IO.File
Imports System.Math
Imports System.Threading

Imports PrideToInterfaces
Partial Public Class frmDeviceFDU500
    Inherits System.Windows.Forms.Form
    Implements iSetLanguage
    ''' <summary>
    ''' SetLanguage
    ''' </summary>
    ''' <param name="lang"></param>
    ''' <remarks></remarks>
    Public Sub SetLanguage(Optional ByVal lang As clsDLLMLSupport.eLanguage = clsDLLMLSupport.eLanguage.German) Implements iSetLanguage.SetLanguage
        Dim sStr As String, i As Integer

        If lang = clsDLLMLSupport.eLanguage.German Then lang = clsDLLMLSupport.eLanguage.German
        ' The stored language is read again by WriteUpdatedChecksum to choose the language
        ' argument for the checksum tool.
        Trans.CurrentLanguage = lang

        Dim tmp() As Object = {}
        ' Trans.SetLanguage gets the form itself and an empty array of extra objects.
        Trans.SetLanguage(Me, tmp, lang)

        sStr = ""

        ' Each edit list below follows the same pattern: a list that is Nothing is skipped, as is
        ' any item that is Nothing, and every other item's display text is replaced by the text
        ' looked up for its Infonumber. The status lists use ECodeToerror, so ";" becomes ":  "
        ' and the text "unknown 0" becomes an empty string.
        If Not IsNothing(myDevice.RalravioStatEdit) Then
            For i = 0 To myDevice.RalravioStatEdit.GetAnz - 1
                If Not IsNothing(myDevice.RalravioStatEdit.EditVisuItems(i)) Then
                    sStr = ECodeToerror((myDevice.RalravioStatEdit.EditVisuItems(i).Infonumber))
                    myDevice.RalravioStatEdit.SetIndexText(i, sStr)
                End If
            Next
        End If

        If Not IsNothing(myDevice.UserStatEdit) Then
            For i = 0 To myDevice.UserStatEdit.GetAnz - 1
                If Not IsNothing(myDevice.UserStatEdit.EditVisuItems(i)) Then
                    sStr = ECodeToerror((myDevice.UserStatEdit.EditVisuItems(i).Infonumber))
                    myDevice.UserStatEdit.SetIndexText(i, sStr)
                End If
            Next
        End If

        ' Counter lists take their texts from GetCounterText instead of the fault-code lookup.
        If Not IsNothing(myDevice.UserCounterEdit) Then
            For i = 0 To myDevice.UserCounterEdit.GetAnz - 1
                If Not IsNothing(myDevice.UserCounterEdit.EditVisuItems(i)) Then
                    sStr = GetCounterText(myDevice.UserCounterEdit.EditVisuItems(i).Infonumber)
                    myDevice.UserCounterEdit.SetIndexText(i, sStr)
                End If
            Next
        End If
        If Not IsNothing(myDevice.RalravioCounterEdit) Then
            For i = 0 To myDevice.RalravioCounterEdit.GetAnz - 1
                If Not IsNothing(myDevice.RalravioCounterEdit.EditVisuItems(i)) Then
                    sStr = GetCounterText(myDevice.RalravioCounterEdit.EditVisuItems(i).Infonumber)
                    myDevice.RalravioCounterEdit.SetIndexText(i, sStr)
                End If
            Next
        End If

        ' GetMaxValueText reads its texts from the items of CbBxUserMaxValue, so these entries
        ' follow whatever that combo holds at this point. As a side effect the combo's selection
        ' is left on the matched item or the last item.
        If Not IsNothing(myDevice.UserMaxValueEdit) Then
            For i = 0 To myDevice.UserMaxValueEdit.GetAnz - 1
                If Not IsNothing(myDevice.UserMaxValueEdit.EditVisuItems(i)) Then
                    sStr = GetMaxValueText(myDevice.UserMaxValueEdit.EditVisuItems(i).Infonumber)
                    myDevice.UserMaxValueEdit.SetIndexText(i, sStr)
                End If
            Next
        End If

        ' Time-counter lists use GetTimeCntText; the same loop is repeated for the non-user list
        ' below.
        If Not IsNothing(myDevice.UserTimeCntEdit) Then
            For i = 0 To myDevice.UserTimeCntEdit.GetAnz - 1
                If Not IsNothing(myDevice.UserTimeCntEdit.EditVisuItems(i)) Then
                    sStr = GetTimeCntText(myDevice.UserTimeCntEdit.EditVisuItems(i).Infonumber)
                    myDevice.UserTimeCntEdit.SetIndexText(i, sStr)
                End If
            Next
        End If

        If Not IsNothing(myDevice.MaxValueEdit) Then
            For i = 0 To myDevice.MaxValueEdit.GetAnz - 1
                If Not IsNothing(myDevice.MaxValueEdit.EditVisuItems(i)) Then
                    sStr = GetMaxValueText(myDevice.MaxValueEdit.EditVisuItems(i).Infonumber)
                    myDevice.MaxValueEdit.SetIndexText(i, sStr)
                End If
            Next
        End If

        If Not IsNothing(myDevice.TimeCntEdit) Then
            For i = 0 To myDevice.TimeCntEdit.GetAnz - 1
                If Not IsNothing(myDevice.TimeCntEdit.EditVisuItems(i)) Then
                    sStr = GetTimeCntText(myDevice.TimeCntEdit.EditVisuItems(i).Infonumber)
                    myDevice.TimeCntEdit.SetIndexText(i, sStr)
                End If
            Next
        End If

        ' The user, normal and module output counter lists all share GetOutputCounterText.
        If Not IsNothing(myDevice.UserOutputCounterEdit) Then
            For i = 0 To myDevice.UserOutputCounterEdit.GetAnz - 1
                If Not IsNothing(myDevice.UserOutputCounterEdit.EditVisuItems(i)) Then
                    sStr = GetOutputCounterText(myDevice.UserOutputCounterEdit.EditVisuItems(i).Infonumber)
                    myDevice.UserOutputCounterEdit.SetIndexText(i, sStr)
                End If
            Next
        End If

        If Not IsNothing(myDevice.OutputCounterEdit) Then
            For i = 0 To myDevice.OutputCounterEdit.GetAnz - 1
                If Not IsNothing(myDevice.OutputCounterEdit.EditVisuItems(i)) Then
                    sStr = GetOutputCounterText(myDevice.OutputCounterEdit.EditVisuItems(i).Infonumber)
                    myDevice.OutputCounterEdit.SetIndexText(i, sStr)
                End If
            Next
        End If
        If Not IsNothing(myDevice.OutputModulCounterEdit) Then
            For i = 0 To myDevice.OutputModulCounterEdit.GetAnz - 1
                If Not IsNothing(myDevice.OutputModulCounterEdit.EditVisuItems(i)) Then
                    sStr = GetOutputCounterText(myDevice.OutputModulCounterEdit.EditVisuItems(i).Infonumber)
                    myDevice.OutputModulCounterEdit.SetIndexText(i, sStr)
                End If
            Next
        End If

        ' After the edit lists, the history, group label, form caption, parameter and statistic
        ' views are rebuilt so they also show the new language.
        Show_Detailed_History()

        changeLabel(grpBxPrStatus2, 255)

        SetFrmText()

        SetParaContent()
        SetStatContent()
    End Sub
    ''' <summary>
    ''' error Text
    ''' </summary>
    ''' <param name="EventCode"></param>
    ''' <param name="FCode"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function EvCodeToText(ByVal EventCode As UInt16, ByVal FCode As UInt16) As String
        ' Event code 8 carries a fault code that is resolved through ECodeToerror, and codes 9 to
        ' 11 map to fixed messages that ignore FCode. Any other code returns an empty string; for
        ' example EventCode 11 gives msg("msgPowerOn") whatever FCode is.
        Dim ErrStr As String = ""
        Select Case EventCode
            Case 8
                ErrStr = ECodeToerror(FCode)
            Case 9
                ErrStr = msg("msgPrgMode")
            Case 10
                ErrStr = msg("msgResEvHist")

            Case 11
                ErrStr = msg("msgPowerOn")

        End Select
        Return ErrStr
    End Function
    ''' <summary>
    ''' createErrorData Text
    ''' </summary>
    ''' <param name="FCode"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function ECodeToerror(ByVal FCode As UInt16) As String
        Dim ErrorStr As String
        ' Semicolons in the looked-up text become ":  ", so "A;B" is shown as "A:  B". The exact
        ' text "unknown 0" is cleared, so a zero code shows blank instead.
        ErrorStr = GetFcodeText(FCode)
        If ErrorStr.Contains(";") Then
            ErrorStr = ErrorStr.Replace(";", ":  ")
        End If
        If ErrorStr = "unknown 0" Then
            ErrorStr = ""
        End If
        Return ErrorStr
    End Function
#Region "Prozess"
    ''' <summary>
    ''' rest process tab
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub ResetProcessvalues()

        RTBxAnzeige.Text = ""
        ' The code boxes go through ECodeToerror(0) rather than being set to "", so they show
        ' whatever the lookup gives for code 0, which is blank when it returns "unknown 0".
        TxtBxWCode.Text = ECodeToerror(0)
        TxtBxFCode.Text = ECodeToerror(0)

        TxtBxGeraeteStatus.Text = ""
        TxtBxBetriebsStatus.Text = ""
        TxtBxFlamme1.Text = ""

    End Sub
    ''' <summary>
    ''' switch the tabpages, setting timer interval and regarding online and offline process
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub TC_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TC.SelectedIndexChanged

        ' Tab changes only touch polling while the device is online; offline, the timer keeps
        ' whatever state it had.
        If myDevice.Identification.BeOnline Then 'K5

            Select Case TC.SelectedIndex
                Case 0
                    ' Setting the flag here makes the next tick process data and send a new
                    ' request, so polling restarts at 200 ms when returning to tab 0.
                    myDevice.LogData.K1Data(0) = 1
                    TimerProzesswerte.Interval = 200
                    TimerProzesswerte.Enabled = True
                    iCountTimeout = 0
                Case Else
                    iCountTimeout = 0
                    Disable_enable_buttons()
                    ' Tab 1 polls more slowly at 700 ms but does not set the flag, so it only
                    ' keeps a polling loop that is already running; every other tab stops the
                    ' timer.
                    If TC.SelectedIndex = 1 Then
                        TimerProzesswerte.Interval = 700
                        TimerProzesswerte.Enabled = True
                    Else
                        TimerProzesswerte.Enabled = False
                    End If

            End Select
        End If

    End Sub

    Private Sub TimerProzesswerte_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerProzesswerte.Tick

        Dim TmptCodes(1) As Byte
        ' Counts ticks since the last request was sent; the counter is reset to zero whenever a
        ' new request goes out.
        iCountTimeout = iCountTimeout + 1
        ' Nothing is read while the flag is 0, but WriteUpdatedChecksum below still runs on every
        ' tick.
        If myDevice.LogData.K1Data(0) = 1 Then

            ' reset the logdata of the operate values
            myDevice.LogData.K1Data(0) = 0
            FlameVal = CStr(myDevice.K1Data.Flammenstrom1)
            ' Conversion or arithmetic errors in the output-voltage block are swallowed, which
            ' leaves the box's previous text in place, and the display updates that follow still
            ' run.
            Try
                ' Anpassung des Ausgangsmessbereiches auf 5 V 
                If myDevice.Identification.FWString.Contains("2000105114") Then
                    ' Sensor types 0 to 2 use 25 as the top of the scale and all others use 15.
                    ' Below 2 the output is 0 and above the top it is 5. In between, the
                    ' percentage of the span from Threshold to the top is divided by 20 to give 0
                    ' to 5. For example, with Threshold 5 and a flame current of 15 the difference
                    ' is 10 of a span of 20, which is 50 %, shown as "2.50".
                    If FlameSensor = 0 Or FlameSensor = 1 Or FlameSensor = 2 Then
                        If CDbl(FlameVal) < 2 Then
                            TxtBxOutputVol.Text = 0
                        ElseIf CDbl(FlameVal) > 25 Then
                            TxtBxOutputVol.Text = 5
                        Else
                            Dim differenz As Decimal = CDbl(FlameVal) - Threshold
                            Dim differenzmax As Decimal = 25 - Threshold
                            Dim prozentwert As Decimal = differenz / differenzmax * 100
                            prozentwert /= 20
                            ' A current between 2 and Threshold gives a negative percentage, which
                            ' is shown as 0. If Threshold equals the top value, the Decimal
                            ' division throws and the Catch leaves the old text.
                            If prozentwert < 0 Then
                                TxtBxOutputVol.Text = 0
                            Else
                                TxtBxOutputVol.Text = prozentwert.ToString("N2")
                            End If
                        End If
                    Else
                        If CDbl(FlameVal) < 2 Then
                            TxtBxOutputVol.Text = 0
                        ElseIf CDbl(FlameVal) > 15 Then
                            TxtBxOutputVol.Text = 5
                        Else
                            ' Same mapping with 15 as the top. For example, Threshold 5 and a
                            ' current of 10 give 5 of a span of 10, which is 50 %, shown as
                            ' "2.50".
                            Dim differenz As Decimal = CDbl(FlameVal) - Threshold
                            Dim differenzmax As Decimal = 15 - Threshold
                            Dim prozentwert As Decimal = differenz / differenzmax * 100
                            prozentwert /= 20
                            If prozentwert < 0 Then
                                TxtBxOutputVol.Text = 0
                            Else
                                TxtBxOutputVol.Text = prozentwert.ToString("N2")
                            End If
                        End If
                    End If
                Else
                    ' ouputVoltage holds the raw value of parameter 5202. Only the value 1
                    ' computes and enables the box; otherwise the box is disabled and keeps its
                    ' last text.
                    If ouputVoltage = 1 Then
                        If FlameSensor = 0 Or FlameSensor = 1 Or FlameSensor = 2 Then
                            If CDbl(FlameVal) < 2 Then
                                TxtBxOutputVol.Text = 0
                            ElseIf CDbl(FlameVal) > 25 Then
                                TxtBxOutputVol.Text = 5
                            Else
                                Dim differenz As Decimal = CDbl(FlameVal) - Threshold
                                Dim differenzmax As Decimal = 25 - Threshold
                                Dim prozentwert As Decimal = differenz / differenzmax * 100
                                prozentwert /= 20
                                If prozentwert < 0 Then
                                    TxtBxOutputVol.Text = 0
                                Else
                                    TxtBxOutputVol.Text = prozentwert.ToString("N2")
                                End If
                            End If
                        Else
                            If CDbl(FlameVal) < 2 Then
                                TxtBxOutputVol.Text = 0
                            ElseIf CDbl(FlameVal) > 15 Then
                                TxtBxOutputVol.Text = 5
                            Else
                                Dim differenz As Decimal = CDbl(FlameVal) - Threshold
                                Dim differenzmax As Decimal = 15 - Threshold
                                Dim prozentwert As Decimal = differenz / differenzmax * 100
                                prozentwert /= 20
                                If prozentwert < 0 Then
                                    TxtBxOutputVol.Text = 0
                                Else
                                    TxtBxOutputVol.Text = prozentwert.ToString("N2")
                                End If
                            End If
                        End If
                        TxtBxOutputVol.Enabled = True
                    Else
                        TxtBxOutputVol.Enabled = False
                    End If
                End If
            Catch ex As Exception
            End Try
            txtBxPrMainVoltage.Text = myDevice.K1Data.Netzspannung.ToString()
            txtBxPrTemp.Text = myDevice.K1Data.Temperatur.ToString()
            TxtBxFlamme1.Text = FlameVal
            TxtBxWCode.Text = ECodeToerror(myDevice.K1Data.WCode)
            TxtBxFCode.Text = ECodeToerror(myDevice.K1Data.FCode)
            ' GetCbbxText also moves the combo's selection to the status value as a side effect.
            TxtBxGeraeteStatus.Text = GetCbbxText(CbbxGeraeteStatus, myDevice.K1Data.StatusGeraet)
            TxtBxBetriebsStatus.Text = GetCbbxText(cbBxBetriebsStatus, myDevice.K1Data.StatusBetrieb)


            ' Status 12 always shows the first flame picture. Otherwise the second picture appears
            ' only when the current reaches Threshold and is not zero, so with Threshold 0 and a
            ' current of 0 the first picture is still shown.
            If myDevice.K1Data.StatusGeraet = 12 Then
                PicBxFlame1.Visible = True
                PicBxFlame2.Visible = False
            Else
                If CDbl(FlameVal) >= Threshold And CDbl(FlameVal) <> 0 Then
                    PicBxFlame1.Visible = False
                    PicBxFlame2.Visible = True
                Else
                    PicBxFlame1.Visible = True
                    PicBxFlame2.Visible = False
                End If
            End If

            ' In status 12 or 6 the LED is green and blinking, with DeviceStatus set to 12, unless
            ' status 6 comes with a warning. In that case it turns red, but DeviceStatus is left
            ' unchanged, so TimerBlink only toggles it if an earlier tick left DeviceStatus at 12
            ' or 1.
            If myDevice.K1Data.StatusGeraet = 12 Or myDevice.K1Data.StatusGeraet = 6 Then

                If myDevice.K1Data.StatusGeraet = 6 And myDevice.K1Data.WCode <> 0 Then
                    PicBxBetrieb2.Image = My.Resources.LED_PrideTo_rot
                    TimerBlink.Enabled = True
                Else
                    PicBxBetrieb2.Image = My.Resources.LED_PrideTo_gruen
                    TimerBlink.Enabled = True
                    DeviceStatus = 12
                End If

            ElseIf myDevice.K1Data.FCode <> 0 Or myDevice.K1Data.WCode <> 0 Then 'FCode
                If myDevice.K1Data.FCode > 0 Then 'FCode
                    DeviceStatus = 0
                    TimerBlink.Enabled = False
                    PicBxBetrieb1.Visible = False
                    PicBxBetrieb2.Image = My.Resources.LED_PrideTo_rot
                    PicBxBetrieb2.Visible = True
                ElseIf myDevice.K1Data.WCode > 0 Then
                    DeviceStatus = 1
                    TimerBlink.Enabled = True
                    PicBxBetrieb2.Image = My.Resources.LED_PrideTo_rot
                End If
            Else
                ' With no codes the LED is a steady green, with the alternate picture hidden and
                ' blinking stopped.
                PicBxBetrieb2.Image = My.Resources.LED_PrideTo_gruen
                PicBxBetrieb2.Visible = True
                PicBxBetrieb1.Visible = Not PicBxBetrieb2.Visible
                TimerBlink.Enabled = False
            End If
            ' Only tabs 0 and 1 set the flag and request the next data block. On any other tab the
            ' flag stays 0, so later ticks stop reading until a tab change sets it again.
            If TC.SelectedIndex = 0 Or TC.SelectedIndex = 1 Then
                myDevice.LogData.K1Data(0) = 1
                myDevice.SendMessage2Device(0, 6, myDevice.K1Typ, myDevice.K1Version, Nothing)
                iCountTimeout = 0
            End If
        End If
        ' Called on every tick; it does something only in device status 12 and only until
        ' isProcessStarted has been set.
        WriteUpdatedChecksum()

    End Sub
    ''' <summary>
    ''' call the checksum Program
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub WriteUpdatedChecksum()
        Dim checksumProcess As New Process

        ' isProcessStarted is set on every path through the Try, including a missing tool or a
        ' failing start, and it is not cleared here. The tool is therefore tried at most once
        ' while the flag stays set.
        If myDevice.K1Data.StatusGeraet = 12 Then
            If myDevice.isProcessStarted = False Then

                Try
                    If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath.ToString() & "\" & "checksum.exe") = False Then
                        ' Shown once: the flag stops later ticks in status 12 from asking again.
                        myDevice.isProcessStarted = True
                        MessageBox.Show(msg("msgInstallCorrupted"))

                    Else


                        ' The interface is switched with setInterface(0) before the tool runs and
                        ' back with setInterface(1) afterwards.
                        setInterface(0)


                        ' Thread.Sleep and WaitForExit both block the UI thread, so no timer ticks
                        ' or repaints happen until the tool has exited.
                        Threading.Thread.Sleep(3000)
                        ' The flag is set before Start, so if starting the tool throws, the Catch
                        ' does not lead to a retry on the next tick.
                        myDevice.isProcessStarted = True
                        checksumProcess.StartInfo.FileName = IO.Path.Combine(My.Application.Info.DirectoryPath, "checksum.exe")
                        ' The tool receives one argument in the form "<language>,<firmware
                        ' string>"; it knows the language "de" and takes anything else as English.
                        checksumProcess.StartInfo.Arguments = If(Trans.CurrentLanguage = clsDLLMLSupport.eLanguage.Deutsch, "de", "en") & "," & myDevice.Identification.FWString.ToString()

                        Dim err As Boolean = checksumProcess.Start()
                        checksumProcess.WaitForExit()

                        checksumProcess.Close()
                        checksumProcess.Dispose()

                    End If
                    ' Also runs when the tool was missing. Setting the flag and re-enabling the
                    ' timer resumes polling after the tool has finished or been skipped.
                    myDevice.LogData.K1Data(0) = 1
                    setInterface(1)
                    TimerProzesswerte.Enabled = True
                Catch Ex As Exception
                    ' The error path resumes polling in the same way, so a failing tool does not
                    ' leave the form without updates.
                    MessageBox.Show("Error starting checksum.exe " & Ex.Message)
                    myDevice.LogData.K1Data(0) = 1
                    setInterface(1)
                    TimerProzesswerte.Enabled = True
                End Try
            End If
        End If
    End Sub

    Private Sub TimerBlink_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerBlink.Tick
        ' For DeviceStatus 12 and 1 the second LED picture is toggled and the first is kept
        ' opposite to it; for any other status, such as 0, nothing changes.
        If DeviceStatus = 12 Then
            PicBxBetrieb2.Visible = Not PicBxBetrieb2.Visible
            PicBxBetrieb1.Visible = Not PicBxBetrieb2.Visible
        ElseIf DeviceStatus = 1 Then
            PicBxBetrieb2.Visible = Not PicBxBetrieb2.Visible
            PicBxBetrieb1.Visible = Not PicBxBetrieb2.Visible

        End If
    End Sub
#End Region
#Region "Parameter"
    Private Function GetCbbxText(ByRef cbbx As ComboBox, ByVal value As Short) As String
        ' A negative value clears the selection and returns "". A value past the last item also
        ' clears it but returns the number, so 7 with five items gives "7". Otherwise the matching
        ' item is selected and its text returned.
        If value < 0 Then
            cbbx.SelectedIndex = -1
            Return ""
        Else
            If value > cbbx.Items.Count - 1 Then
                cbbx.SelectedIndex = -1
                Return value.ToString
            Else
                cbbx.SelectedIndex = value
                Return cbbx.SelectedItem.ToString
            End If

        End If
    End Function
    ''' <summary>
    ''' to handle the info numbers  parameters
    ''' </summary>
    ''' <param name="myList"></param>
    ''' <param name="withDynamic"></param>
    ''' <remarks></remarks>
    Private Sub ShowParas(ByVal myList As clsDeviceFDU500.clsListInfonumbers, ByVal withDynamic As Boolean)
        Dim infonumber As UInt16
        Dim busdataI As Int32 = 0
        Dim i As Integer
        Dim busdataU As UInt16 = 0
        Try
            For i = 0 To myList.ViewItemInfonumber.Length - 1 'Parameter
                ' Each info number is added to inf only once, and Progress counts those first
                ' sightings to drive the parameter progress bar.
                If myList.ViewItemInfonumber(i).DataValid = True Then
                    infonumber = myList.ViewItemInfonumber(i).InfoNumber

                    If inf.Contains(infonumber) = False Then
                        inf.Add(infonumber)
                        Progress += 1
                    End If
                    busdataI = myList.ViewItemInfonumber(i).Userdata
                    ' A negative Userdata leaves busdataU unchanged, so that item reuses the
                    ' previous item's value. For example, Userdata 3 followed by -1 gives 3 both
                    ' times.
                    If busdataI >= 0 Then
                        busdataU = busdataI
                    End If
                    Select Case infonumber

                        Case 5143 ' Parameter A018 2904
                            setIndex(CbBxA018, busdataU)

                        Case 5144 ' Parameter A058 //MinMaxSwitching
                            setIndex(cbbxI058, busdataU)

                        Case 3110 '3057 3525 Intensitätsschwelle (Parameter A001)
                            txtBxA001.Text = myDevice.Identification.changeComDotLang(CStr(busdataU), 1)
                            ' Threshold is read back from the formatted text with CInt, so it
                            ' holds whatever CInt makes of the output of changeComDotLang. The
                            ' tick compares flame currents against this value.
                            Threshold = CInt(txtBxA001.Text)


                        ' The D001 to D010 delay parameters all use the same conversion, each into
                        ' its own text box.
                        Case 3870, 3871, 3872, 3873, 3874, 3928, 3168, 3169, 4672, 3885

                            Select Case infonumber
                                Case 3870 'Schaltverzögerungszeit T1 (Parameter D001)ohne Stecker
                                    TxtBxD001.Text = myDevice.Identification.changeComDotLang(CStr(busdataU), 1)
                                Case 3871  'Schaltverzögerungszeit T2 (Parameter D002)
                                    TxtBxD002.Text = myDevice.Identification.changeComDotLang(CStr(busdataU), 1)
                                Case 3872  'Schaltverzögerungszeit T3 (Parameter D003)
                                    TxtBxD003.Text = myDevice.Identification.changeComDotLang(CStr(busdataU), 1)
                                Case 3873 ' Anzugsverzögerungszeit (Parameter D004)
                                    TxtBxD004.Text = myDevice.Identification.changeComDotLang(CStr(busdataU), 1)
                                Case 3874 ' Abfallverzögerungszeit (Parameter D005) 1083
                                    TxtBxD005.Text = myDevice.Identification.changeComDotLang(CStr(busdataU), 1)
                                Case 3928 ' Schaltverzögerungszeit T4 (Parameter D006) 1154
                                    TxtBxD006.Text = myDevice.Identification.changeComDotLang(CStr(busdataU), 1)
                                Case 3168 ' Verzögerungszeit Netzspannungsausfall (Parameter D007)
                                    TxtBxD007.Text = myDevice.Identification.changeComDotLang(CStr(busdataU), 1)
                                Case 3169 ' Verzögerungszeit Netzspannungsausfall (Parameter D008)
                                    TxtBxD008.Text = myDevice.Identification.changeComDotLang(CStr(busdataU), 1)
                                Case 4672 ' Parameter DO:09
                                    TxtBxD009.Text = myDevice.Identification.changeComDotLang(CStr(busdataU), 1)
                                Case 3885 ' Parameter D010
                                    TxtBxD010.Text = myDevice.Identification.changeComDotLang(CStr(busdataU), 1)
                            End Select
                        Case 3825 ' Parameter A075
                            setIndex(cbbxA075, busdataU)
                        Case 4246 ' Flamme
                            setIndex(CbBxParaIOI004, busdataU)
                            ' FlameSensor takes the combo's resulting SelectedIndex rather than
                            ' the raw value, so the tick's test for sensor types 0 to 2 follows
                            ' what the combo shows.
                            FlameSensor = CbBxParaIOI004.SelectedIndex
                        Case 4250 'Parameter A080
                            setIndex(cbbxA080, busdataU)
                        Case 5202 ' Output: voltage or current
                            setIndex(cbBxF007, busdataU)
                            ouputVoltage = busdataU
                        Case Else
                            ' An unknown number stops TimerK5 and shows a message, and the loop
                            ' then continues with the next item.
                            TimerK5.Enabled = False
                            MessageBox.Show("Unbehandelte Infonummer(ShowParas): " & infonumber.ToString())
                    End Select
                End If
            Next
            ' The bar stays visible while Progress is below Maximum. When Progress is zero or has
            ' reached Maximum, the bar is hidden and reset; for example, with Maximum 16 and
            ' Progress 10 it shows 10.
            ProgBarParas.Visible = Progress < ProgBarParas.Maximum
            If Progress < ProgBarParas.Maximum And Progress > 0 Then
                ProgBarParas.Value = Progress
            Else
                ProgBarParas.Visible = False
                ProgBarParas.Value = 0
            End If


            If withDynamic Then
                If myList.ViewItemInfonumber(myList.ViewItemInfonumber.Length - 1).DataValid Then
                    For i = 0 To myList.ViewItemInfonumber.Length - 1 'dyn
                        infonumber = myList.ViewItemInfonumber(i).InfoNumber
                        busdataI = myList.ViewItemInfonumber(i).Userdata
                        If busdataI >= 0 Then
                            busdataU = busdataI
                        End If
                    Next
                End If
            End If

        Catch ex As Exception
            ' Any exception ends the loop and is shown with its full text, so later items in the
            ' list are not displayed.
            MessageBox.Show("Error in Showparas " & ex.ToString())
        End Try

    End Sub

    Private Function clc_index_SZA(ByVal ParaVal As Integer)
        ' Values 2 to 15 map to 0 to 13, one less than ParaVal minus one, so 9 gives 7. Every
        ' other value also returns 0, the same result as 2.
        Select Case ParaVal
            Case 2 'PP3???
                Return 0
            Case 3
                Return 1
            Case 4
                Return 2
            Case 5
                Return 3
            Case 6
                Return 4
            Case 7
                Return 5
            Case 8
                Return 6
            Case 9
                Return 7
            Case 10
                Return 8
            Case 11
                Return 9
            Case 12
                Return 10
            Case 13
                Return 11
            Case 14
                Return 12
            Case 15
                Return 13
            Case Else

        End Select
        Return 0
    End Function
    ''' <summary>
    ''' to handle the hardware parameter info numbers
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub ShowHWParas()
        ' HWParasStr is rebuilt from "FDU" on every call, with pieces appended in the order the
        ' valid items arrive. proindex counts the valid items for the progress bar.
        HWParasStr = "FDU"
        Dim infonumber As UInt16
        Dim i As Integer
        Dim proindex As Integer = 0
        Dim Values() As String
        For i = 0 To myDevice.K5HWParas.ViewItemInfonumber.Length - 1


            If myDevice.K5HWParas.ViewItemInfonumber(i).DataValid = True Then
                proindex = proindex + 1
                infonumber = myDevice.K5HWParas.ViewItemInfonumber(i).InfoNumber

                Dim HWInfoTmpStr As String
                Select Case infonumber
                    Case 3167
                        ' FwStr is appended right after GetFW runs, following the hardware value.
                        GetFW()
                        HWInfoTmpStr = myDevice.K5HWParas.ViewItemInfonumber(i).Userdata.ToString()
                        TxtBxHWPara1.Text = HWInfoTmpStr
                        TxtBxHWParaVisu.Text = "5xx"
                        HWParasStr = HWParasStr & HWInfoTmpStr & " "
                        HWParasStr = HWParasStr & FwStr & " "
                    Case 3826 ' option plug
                        setIndex(CbBxHWPara3, CInt(myDevice.K5HWParas.ViewItemInfonumber(i).Userdata))
                        ' Only the part before the first ":" of the selected option text is
                        ' appended, so "3: something" adds "3"; text without a colon is appended
                        ' whole.
                        Values = Split(CbBxHWPara3.Text, ":", 2)
                        HWParasStr = HWParasStr & Values(0) & " "
                    Case 427 'serial number
                        ' The serial number is shown from Busdata but is not added to HWParasStr.
                        txtBxDongle.Text = myDevice.K5HWParas.ViewItemInfonumber(i).Busdata
                    Case 3166 'Variant ' customized
                        setIndex(CbBxHWPara8, CInt(myDevice.K5HWParas.ViewItemInfonumber(i).Userdata.ToString()))
                        ' costumizeVariant is updated only when a selection exists. For indices
                        ' above 1 the variant text follows "Kx" in the string.
                        If CbBxHWPara8.SelectedIndex <> -1 Then
                            myDevice.costumizeVariant = CbBxHWPara8.SelectedIndex
                        End If

                        HWParasStr = HWParasStr & "Kx"
                        If CbBxHWPara8.SelectedIndex > 1 Then ' costumizing
                            HWParasStr = HWParasStr & CbBxHWPara8.Text
                        End If
                        SetFrmText()
                        RaiseEvent frmHWParasChanged(0, 5, 0, 0)
                        ' The label and HWConfigStr are set only in this branch, so anything
                        ' appended by items after 3166 in the same call does not reach them.
                        LblHWParasStr.Text = HWParasStr
                        myDevice.Identification.HWConfigStr = HWParasStr
                    Case Else
                        TimerK5.Enabled = False
                        MessageBox.Show("Unbehandelte Infonummer(ShowHWParas): " & infonumber.ToString())
                End Select
            End If
        Next
        If Not IsNothing(myDevice.Identification.HWConfigStr) Then
            ' When the published configuration string contains this identifier, the Feature tab is
            ' removed from the parameter tabs.
            If myDevice.Identification.HWConfigStr.Contains("2000105114") Then
                TC_Parameter.TabPages.Remove(TbPgPara_Feature)
            End If
        End If
        ' An empty label is hidden, and nothing here makes it visible again.
        If LblHWParasStr.Text = "" Then
            LblHWParasStr.Visible = False
        End If
        ' Same progress logic as in ShowParas, but counted per call, and a finished bar stays
        ' visible with value 0 unless proindex has reached Maximum.
        ProgBarParas.Visible = proindex < ProgBarParas.Maximum
        If proindex < ProgBarParas.Maximum And proindex > 0 Then
            ProgBarParas.Value = proindex
        Else
            ProgBarParas.Value = 0
        End If
    End Sub
#End Region
    ''' <summary>
    ''' ******************************************************************************
    ''' ***** Get the Corresponding max value text *********************************
    ''' *******************************************************************************
    ''' </summary>
    ''' <param name="iInfoNr"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function GetMaxValueText(ByVal iInfoNr As UInt16) As String
        Dim lResult As Integer
        Dim stmp As String = "No Text " & iInfoNr.ToString()
        ' Zero returns "No Text 0" without searching, and an empty combo returns "No Text n" for
        ' the given number.
        If iInfoNr = 0 Then Return stmp
        ' Each item is selected in turn while searching, so the combo's selection changes as a
        ' side effect. The first item containing the number as a substring wins, which means 12
        ' would match an item beginning "1234".
        For lResult = 0 To CbBxUserMaxValue.Items.Count - 1
            CbBxUserMaxValue.SelectedIndex = lResult
            stmp = CbBxUserMaxValue.SelectedItem
            If stmp.Contains(iInfoNr.ToString) Then
                ' On a match the first five characters are removed, so "1234 Max temp" searched
                ' with 1234 gives "Max temp". A matching item of four characters or fewer gives
                ' "".
                If stmp.Length > 4 Then
                    stmp = stmp.Remove(0, 5)
                Else
                    stmp = ""
                End If
                Exit For
            Else
                ' With no match, the loop leaves this fallback text from the last item tried as
                ' the result.
                stmp = "(CbBxUserMaxValue) No Text " & iInfoNr.ToString()
            End If
        Next
        Return stmp
    End Function
End Class
