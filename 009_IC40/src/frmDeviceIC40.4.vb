' Saves device parameters to the project, builds the text lists used for parameter and statistics
' reports, lays out the statistics and parameter tabs, and handles a few buttons of the device
' dialog. BtnSave_Click validates the inputs and copies the dialog into the device. It then swaps
' each view item's Busdata with its Writedata so that SaveContent writes the edited values to the
' project's .dev file, and swaps them back afterwards. BtnSaveStat_Click fills both report lists
' through SetParaContent and SetStatContent before raising frmSaveProtocol. The resize handlers
' place group boxes using PanelOffset, which the constructor sets after InitializeComponent and
' which the statistics layouts need to be nonzero.
Imports PrideToInterfaces
Imports System.IO.Ports
Imports System.ComponentModel
Imports System.Resources

Partial Public Class frmDeviceIC40
    Inherits System.Windows.Forms.Form
    Implements iSetLanguage

    ''' <summary>
    ''' Starts as Nothing, so callers must test it before use.
    ''' </summary>
    Public frmK1Logger As frmK1Logger = Nothing

    Private _curve2 As Boolean = False

    Private HBMasterAdr As Integer = 3 ' master address of HB

    Private inf As New List(Of Integer)

    ''' <summary>
    ''' Holds 15 flags, indices 0 to 14, because VB gives the upper bound. Index 2 is set by
    ''' btnResetStat_Click while a statistics reset is pending, and it blocks a second reset until
    ''' something clears it.
    ''' </summary>
    Private DataRW(14) As Boolean 'Nec,if data must be written or readed, R,W,R,W.....

    Private HWParasStr As String = "IC40"

    ''' <summary>
    ''' Thirteen flags, indices 0 to 12.
    ''' </summary>
    Private aDataRead(12) As Boolean

    ''' <summary>
    ''' INI file in the application's start folder. The constructor reads the parameter-set combo
    ''' entries from it through WertLesen.
    ''' </summary>
    Private Pfad As String = System.IO.Path.Combine(Application.StartupPath, "Paras.INI")

    ''' <summary>
    ''' Maps a destination index to another numbering using a fixed offset for each listed range or
    ''' value. Examples: 4 gives 1, 13 gives 10, 34 gives 11, 36 gives 14, 14 gives 25, 15 gives 38
    ''' and 22 gives 35. Case order does not matter because no value appears in two cases.
    ''' </summary>
    Private Function getEPCDestIndex(ByVal destIndex As Integer) As Integer
        Select Case destIndex
            Case 4 To 13
                Return destIndex - 3
            Case 34, 35, 38, 39, 42 To 45 'Hall, Error Code L,S, Klemmenstatus, Reset Maintenance 2,3,4,5
                Return destIndex - 23
            Case 37, 41 'Reset current measurement; Reset Maintenance 1
                Return destIndex - 24
            Case 36, 40 'Reset Errors, Reset Warnings
                Return destIndex - 22
            Case 31
                Return destIndex - 18
            Case 30
                Return destIndex - 6 'Ventiltest
            Case 14, 17, 18, 19, 20, 21
                Return destIndex + 11
            Case 32, 33
                Return destIndex - 6
            Case 15, 16
                Return destIndex + 23
            Case 22, 23, 24, 25, 26
                Return destIndex + 13
            ' Indices 0 to 3, 27 to 29 and 46 or above end up here, so callers must pass only
            ' listed indices or handle the FormatException.
            Case Else
                Throw New System.FormatException
        End Select
    End Function

    ''' <summary>
    ''' Turns a switching-point combo text, German or English, into a code from 0 to 9, or 200
    ''' (&amp;HC8) when nothing matches. The checks run top to bottom and the first match wins, so a
    ''' text holding "No" anywhere returns 0 even if it also holds a later keyword. Contains is
    ''' case-sensitive, so "closed" does not match "Closed".
    ''' </summary>
    Private Function getSchwitchingPoint(ByVal str As String) As Byte
        If (str.Contains("keine") Or str.Contains("No")) Then Return &H0 'No
        If (str.Contains("ZU") Or str.Contains("Closed")) Then Return &H1 'ZU-Position
        If (str.Contains("Kleinlast") Or str.Contains("Low")) Then Return &H2 'Kleinlast-Position
        If (str.Contains("Zwischen") Or str.Contains("Middle")) Then Return &H3 'Zwischen-Position
        If (str.Contains("AUF") Or str.Contains("High")) Then Return &H4 'AUF-Position
        If (str.Contains("Schaltposition") Or str.Contains("programmable")) Then Return &H5 'define programmable switching position
        If (str.Contains("Warnungen") Or str.Contains("warn")) Then Return &H6 'generel warning
        If (str.Contains("Störung") Or str.Contains("Fault indication")) Then Return &H7 'generel fault indication
        If (str.Contains("Handbetrieb") Or str.Contains("Manual")) Then Return &H8 'manual operation signaling
        If (str.Contains("Betriebsbereit") Or str.Contains("Standby")) Then Return &H9 'signal ready for operation
        Return &HC8 'Error
    End Function


    ''' <summary>
    ''' Returns the first run of digits in the string as a Long. Mid is 1-based. Example: for "Set
    ''' 12a", Pos1 stops at 5 on "1", Pos2 stops at 7 on "a", and Mid(str, 5, 2) gives "12", so the
    ''' result is 12.
    ''' </summary>
    Private Function ExtractNumber(ByVal str As String) As Long
        Dim Pos1, Pos2 As Byte
        Dim LStr As Byte
        LStr = Len(str)
        For Pos1 = 1 To LStr
            If IsNumeric(Mid(str, Pos1, 1)) Then Exit For
        Next
        ' When the digits reach the end of the string, this loop leaves Pos2 at Len + 1, so the
        ' whole tail is taken.
        For Pos2 = Pos1 To Len(str)
            If Not IsNumeric(Mid(str, Pos2, 1)) Then Exit For
        Next
        ' Pos2 - Pos1 is the length of the digit run. A string with no digit gives an empty
        ' substring, which CLng cannot convert, so it throws.
        Return CLng(Mid(str, Pos1, Pos2 - Pos1))
    End Function

    Private Sub BtnSave_Click(sender As Object, e As EventArgs) Handles BtnSave.Click
        ' Validation and check_Paras are separate gates with their own messages. Nothing is copied
        ' or written unless both pass.
        If validate_Paras() = False Then
            MessageBox.Show(msg("msgValidate"))
            Return
        End If
        If check_Paras() Then
            ' Moves the dialog values into myDevice before the file is written, so the save
            ' reflects the current inputs.
            Paras_from_dlg()
            Dim Path As String = myDevice.Identification.sProjectFolder
            ' Saving needs an existing project folder. Otherwise the user is asked to save the
            ' project first and the device is left unchanged apart from Paras_from_dlg.
            If My.Computer.FileSystem.DirectoryExists(Path) Then
                Path &= "\" & myDevice.Identification.sDeviceKey & ".dev"
                ' Parks the current Busdata in ProjectData and puts the edited Writedata into
                ' Busdata, so SaveContent writes the edited values.
                For iP = 0 To myDevice.K5Paras.ViewItemInfonumber.Length - 1
                    myDevice.K5Paras.ViewItemInfonumber(iP).ProjectData = myDevice.K5Paras.ViewItemInfonumber(iP).Busdata
                    myDevice.K5Paras.ViewItemInfonumber(iP).Busdata = myDevice.K5Paras.ViewItemInfonumber(iP).Writedata
                Next iP
                myDevice.SaveContent(Path)
                ' Puts the parked bus value back into Busdata first, then sets ProjectData to
                ' Writedata. Assigning ProjectData first would overwrite the parked value before
                ' it is restored.
                For iP = 0 To myDevice.K5Paras.ViewItemInfonumber.Length - 1
                    myDevice.K5Paras.ViewItemInfonumber(iP).Busdata = myDevice.K5Paras.ViewItemInfonumber(iP).ProjectData
                    myDevice.K5Paras.ViewItemInfonumber(iP).ProjectData = myDevice.K5Paras.ViewItemInfonumber(iP).Writedata
                Next iP

                ' Rebuilds the report lines so they match the values just saved.
                SetParaContent()

                ' Set before Disable_enable_buttons runs, so the button states are decided with
                ' project data marked as loaded.
                myDevice.K5Paras.ProjectdataLoaded = True
                Disable_enable_buttons()
                MessageBox.Show(msg("msgFileSaved2Pro"))
            Else
                MessageBox.Show(msg("msgSavProFirst"))
            End If
        Else
            MessageBox.Show(msg("msgParaCont"))
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds myDevice.Parametercontent as report lines taken from the current control texts,
    ''' mostly "value unit" or "label: value". Empty strings separate the sections. The list is
    ''' cleared first, so repeated calls replace its contents instead of appending to them.
    ''' </summary>
    Private Sub SetParaContent()
        If IsNothing(myDevice.Parametercontent) Then myDevice.Parametercontent = New List(Of String)
        myDevice.Parametercontent.Clear()
        myDevice.Parametercontent.Add("")
        myDevice.Parametercontent.Add(Me.Text)
        myDevice.Parametercontent.Add("")
        myDevice.Parametercontent.Add("")
        myDevice.Parametercontent.Add(TbPgParameters.Text & ":" & TbPgLimits.Text)
        myDevice.Parametercontent.Add("")
        myDevice.Parametercontent.Add(lblOperation.Text & ": " & cbBxOpBehave.Text)
        myDevice.Parametercontent.Add(txtBxHigh.Text & " " & lblHighPos.Text)
        myDevice.Parametercontent.Add(txtBxMid.Text & " " & lblMidPos.Text)
        myDevice.Parametercontent.Add(txtBxLow.Text & " " & lblLowPos.Text)

        myDevice.Parametercontent.Add("")
        myDevice.Parametercontent.Add(txtBx_t1.Text & " " & lbl_t1.Text)
        myDevice.Parametercontent.Add(txtBx_t2.Text & " " & lbl_t2.Text)
        myDevice.Parametercontent.Add(txtBx_t3.Text & " " & lbl_t3.Text)
        myDevice.Parametercontent.Add(txtBx_t4.Text & " " & lbl_t4.Text)
        myDevice.Parametercontent.Add(txtBx_t5.Text & " " & lbl_t5.Text)
        myDevice.Parametercontent.Add(txtBx_t6.Text & " " & lbl_t6.Text)

        myDevice.Parametercontent.Add("")
        myDevice.Parametercontent.Add(grpBxPriority.Text)
        ' Each priority radio button is written as 1 when checked and 0 otherwise, so exactly one
        ' of the two lines normally shows 1.
        Dim chPrio As Char
        If rbDigIN.Checked Then
            chPrio = "1"c
        Else
            chPrio = "0"c
        End If
        myDevice.Parametercontent.Add(rbDigIN.Text & ": " & chPrio)
        If rbAnaIn.Checked Then
            chPrio = "1"c
        Else
            chPrio = "0"c
        End If
        myDevice.Parametercontent.Add(rbAnaIn.Text & ": " & chPrio)

        myDevice.Parametercontent.Add("")
        myDevice.Parametercontent.Add(grpBxRuntime.Text)
        myDevice.Parametercontent.Add(txtBxOpen.Text & " " & lblOpen.Text)
        myDevice.Parametercontent.Add(txtBxClose.Text & " " & lblClose.Text)
        myDevice.Parametercontent.Add("")
        myDevice.Parametercontent.Add(grpBxCurve1.Text)
        myDevice.Parametercontent.Add(txtBxCurve1_4mA.Text & " " & lblCurve1_4mA.Text)
        myDevice.Parametercontent.Add(txtBxCurve1_8mA.Text & " " & lblCurve1_8mA.Text)
        myDevice.Parametercontent.Add(txtBxCurve1_12mA.Text & " " & lblCurve1_12mA.Text)
        myDevice.Parametercontent.Add(txtBxCurve1_16mA.Text & " " & lblCurve1_16mA.Text)
        myDevice.Parametercontent.Add(txtBxCurve1_20mA.Text & " " & lblCurve1_20mA.Text)
        ' The second curve is reported only when the operating-behaviour text contains "25" or
        ' "26". Any other selection leaves it out.
        If cbBxOpBehave.Text.Contains("25") Or cbBxOpBehave.Text.Contains("26") Then
            myDevice.Parametercontent.Add("")
            myDevice.Parametercontent.Add(grpBxCurve2.Text)
            myDevice.Parametercontent.Add(txtBxCurve2_4mA.Text & " " & lblCurve2_4mA.Text)
            myDevice.Parametercontent.Add(txtBxCurve2_8mA.Text & " " & lblCurve2_8mA.Text)
            myDevice.Parametercontent.Add(txtBxCurve2_12mA.Text & " " & lblCurve2_12mA.Text)
            myDevice.Parametercontent.Add(txtBxCurve2_16mA.Text & " " & lblCurve2_16mA.Text)
            myDevice.Parametercontent.Add(txtBxCurve2_20mA.Text & " " & lblCurve2_20mA.Text)
        End If

        myDevice.Parametercontent.Add("")
        myDevice.Parametercontent.Add(TbPgParameters.Text & ":" & TbPgIO.Text)
        myDevice.Parametercontent.Add(grpBxIODigIn.Text)
        ' Concatenating the CheckState enum with & writes its number: 0 for unchecked, 1 for
        ' checked, 2 for indeterminate.
        myDevice.Parametercontent.Add(
            ckBxDI1inv.Text & ": " & ckBxDI1inv.CheckState)
        myDevice.Parametercontent.Add(
            ckBxDI2inv.Text & ": " & ckBxDI2inv.CheckState)

        'Terminals 4.0-4.8
        If Not IsNothing(myDevice.K5HWParas) Then
            ' The analog-input filter and hysteresis lines are added only when hardware parameters
            ' exist and GetValue(4449) returns 3.
            If myDevice.K5HWParas.GetValue(4449) = 3 Then
                myDevice.Parametercontent.Add("")
                myDevice.Parametercontent.Add(grpBxIOAIn.Text)
                myDevice.Parametercontent.Add(
                    txtBxIOFilter.Text & " " & lblIOFilter.Text)
                myDevice.Parametercontent.Add(
                    txtBxIOHysterese.Text & " " & lblIOHysterese.Text)
            End If
        End If

        myDevice.Parametercontent.Add("")
        myDevice.Parametercontent.Add(grpBxIORelRO1.Text)
        myDevice.Parametercontent.Add(
            lblIORO1schwitchPoint.Text & ": " & cbBxIORO1SwitchingPoint.Text)
        myDevice.Parametercontent.Add(
            lblIORO1Comp.Text & ": " & cbBxIORO1Comp.Text)
        myDevice.Parametercontent.Add(
            txtBxIORO1Min.Text & " " & lblIORO1Min.Text)
        myDevice.Parametercontent.Add(
            txtBxIORO1Max.Text & " " & lblIORO1Max.Text)
        myDevice.Parametercontent.Add("")
        myDevice.Parametercontent.Add(grpBxIORelRO2.Text)
        myDevice.Parametercontent.Add(lblIORO2schwitchPoint.Text & ": " & cbBxIORO2SwitchingPoint.Text)
        myDevice.Parametercontent.Add(lblIORO2Comp.Text & ": " & cbBxIORO2Comp.Text)
        myDevice.Parametercontent.Add(txtBxIORO2Min.Text & " " & lblIORO2Min.Text)
        myDevice.Parametercontent.Add(txtBxIORO2Max.Text & " " & lblIORO2Max.Text)
        myDevice.Parametercontent.Add("")
        myDevice.Parametercontent.Add(grpBxIOWarnings.Text)
        myDevice.Parametercontent.Add(ckBxIOPosErr.Text & ": " & ckBxIOPosErr.CheckState)
        myDevice.Parametercontent.Add(ckBxIOPosTempErr.Text & ": " & ckBxIOPosTempErr.CheckState)
        myDevice.Parametercontent.Add(ckBxIOmaintenance.Text & ": " & ckBxIOmaintenance.CheckState)

        myDevice.Parametercontent.Add(ckBxIOAI.Text & ": " & ckBxIOAI.CheckState)
        myDevice.Parametercontent.Add("")
        myDevice.Parametercontent.Add(grpBxIOLimits.Text)
        ' These limit lines put the label before the value, unlike the earlier value-then-unit
        ' lines.
        myDevice.Parametercontent.Add(lblLimitRelay.Text & ": " & txtBxLimitRelay.Text)
        myDevice.Parametercontent.Add(lblLimitDirection.Text & ": " & txtBxLimitDirection.Text)
        myDevice.Parametercontent.Add(lblLimitFullCycle.Text & ": " & txtBxLimitFullCycle.Text)

    End Sub

    ''' <summary>
    ''' Fills myDevice.Statisticscontent with three sections: user statistics, overall statistics
    ''' and error history. Each group title is followed by "label;value" lines from
    ''' AddEditVisuItems, and empty strings separate the sections.
    ''' </summary>
    Private Sub SetStatContent()
        Dim str As String = "",
        Hist As clsDeviceIC40.clsK9_Hist_Stream

        If IsNothing(myDevice.Statisticscontent) Then myDevice.Statisticscontent = New List(Of String)
        myDevice.Statisticscontent.Clear()

        myDevice.Statisticscontent.Add(TbPgUserStat_.Text)

        myDevice.Statisticscontent.Add(GrpBxUserCounter1.Text)
        AddEditVisuItems(myDevice.UserCounterEdit)

        myDevice.Statisticscontent.Add(GrpBxUserErrors1.Text)
        AddEditVisuItems(myDevice.UserStatEdit)

        myDevice.Statisticscontent.Add(GrpBxUserMaxValue.Text)
        AddEditVisuItems(myDevice.UserMaxValueEdit)

        myDevice.Statisticscontent.Add(GrpBxUserTimeCnt.Text)
        AddEditVisuItems(myDevice.UserTimeCntEdit)

        myDevice.Statisticscontent.Add("")
        myDevice.Statisticscontent.Add(TbPgStat_ges.Text)

        myDevice.Statisticscontent.Add(GrpBxCounter1.Text)
        AddEditVisuItems(myDevice.RalravioCounterEdit)

        myDevice.Statisticscontent.Add(GrpBxErrors1.Text)
        AddEditVisuItems(myDevice.RalravioStatEdit)

        myDevice.Statisticscontent.Add(GrpBxMaxValue.Text)
        AddEditVisuItems(myDevice.MaxValueEdit)

        myDevice.Statisticscontent.Add(GrpBxTimeCnt.Text)
        AddEditVisuItems(myDevice.TimeCntEdit)

        myDevice.Statisticscontent.Add("")
        myDevice.Statisticscontent.Add(TbPgStat_Hist.Text)

        ' History lines use three semicolon-separated columns: label, error and hour. The
        ' current-hours line leaves the middle column empty with ";;" so the columns still line
        ' up.
        myDevice.Statisticscontent.Add(LblAktuell.Text & ";;" & TxtBxHistAktBetriebstd.Text)
        myDevice.Statisticscontent.Add(LblError1.Text & ";" & TxtBxError1.Text & ";" & TxtBxErrorHour1.Text)
        myDevice.Statisticscontent.Add(LblError2.Text & ";" & TxtBxError2.Text & ";" & TxtBxErrorHour2.Text)
        myDevice.Statisticscontent.Add(LblError3.Text & ";" & TxtBxError3.Text & ";" & TxtBxErrorHour3.Text)
        myDevice.Statisticscontent.Add(LblError4.Text & ";" & TxtBxError4.Text & ";" & TxtBxErrorHour4.Text)
        myDevice.Statisticscontent.Add(LblError5.Text & ";" & TxtBxError5.Text & ";" & TxtBxErrorHour5.Text)
        myDevice.Statisticscontent.Add(LblError6.Text & ";" & TxtBxError6.Text & ";" & TxtBxErrorHour6.Text)
        myDevice.Statisticscontent.Add(LblError7.Text & ";" & TxtBxError7.Text & ";" & TxtBxErrorHour7.Text)
        myDevice.Statisticscontent.Add(LblError8.Text & ";" & TxtBxError8.Text & ";" & TxtBxErrorHour8.Text)
        myDevice.Statisticscontent.Add(LblError9.Text & ";" & TxtBxError9.Text & ";" & TxtBxErrorHour9.Text)
        myDevice.Statisticscontent.Add(LblError10.Text & ";" & TxtBxError10.Text & ";" & TxtBxErrorHour10.Text)
        ' Each raw history record becomes "History<n>;" followed by seven semicolon-separated
        ' fields, for example "History0;..." for the first record. If K9_Hist_Stream is Nothing,
        ' no such lines are added.
        If Not IsNothing(myDevice.K9_Hist_Stream) Then
            For iT = 0 To myDevice.K9_Hist_Stream.Length - 1
                str = "History" & iT.ToString & ";"
                Hist = myDevice.K9_Hist_Stream(iT)
                str &= Hist.Input.ToString & ";" & Hist.uError.ToString & ";" & Hist.Diag.ToString & ";" &
                    Hist.Std.ToString & ";" & Hist.ECode_L.ToString & ";" & Hist.ECode_s.ToString & ";" & Hist.uStep.ToString
                myDevice.Statisticscontent.Add(str)
            Next
        End If
    End Sub

    ''' <summary>
    ''' Appends one "label;edit text" line for each item up to GetAnz. A Nothing list adds nothing,
    ''' and entries that are Nothing or have an empty label are skipped, so unused slots leave no
    ''' blank lines.
    ''' </summary>
    Private Sub AddEditVisuItems(ListEditVisuItems As clsDeviceIC40.clsListEditVisuItems)
        Dim str As String = ""
        If Not IsNothing(ListEditVisuItems) Then
            For iT = 0 To ListEditVisuItems.GetAnz - 1
                If Not IsNothing(ListEditVisuItems.EditVisuItems(iT)) Then
                    str = ListEditVisuItems.EditVisuItems(iT).Label.Text
                    If str <> "" Then
                        str &= (";" & ListEditVisuItems.EditVisuItems(iT).Edit.Text)
                        myDevice.Statisticscontent.Add(str)

                    End If
                End If
            Next
        End If
    End Sub

    Private Sub BtnSaveStat_Click(sender As Object, e As EventArgs) Handles BtnSaveStat.Click
        SetParaContent()  'It is always necessary,if Parametercontent is not filled
        SetStatContent()

        RaiseEvent frmSaveProtocol(0, 4, 0, 0)
    End Sub

    ''' <summary>
    ''' The timer switches itself off on its first tick, so each enable gives exactly one tick.
    ''' </summary>
    Private Sub TimerServices_Tick(sender As Object, e As EventArgs) Handles TimerServices.Tick
        If TimerServices.Enabled Then
            Me.TimerServices.Enabled = False
        End If
    End Sub

    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Both statistics resize handlers skip their group-box layout while PanelOffset is 0.
        ' Setting it here, after InitializeComponent, turns that layout on.
        PanelOffset = 15

        '     Add any initialization after the InitializeComponent() call.
        If IO.File.Exists(Pfad) Then
            Try
                ' The count is read from the "Combo" section. The loop runs from 0 to the count
                ' inclusive, so a count of 2 reads keys "0", "1" and "2". Each item shows the read
                ' value followed by the translated "Text" from the section of that name. Any
                ' exception, such as a non-numeric count, is swallowed and keeps the items added
                ' up to that point.
                Dim wStr As String, iC As Int16, iCB As Int16 = CUInt(WertLesen("Combo", "Anzahl", "", 1024))

                For iC = 0 To iCB
                    wStr = WertLesen("Combo", iC.ToString, "", 1024)
                    cbBxParaSet.Items.Add(wStr & " " & msg(WertLesen(wStr, "Text", "", 1024)))
                Next
            Catch exc As Exception
            End Try
        End If

    End Sub

    ''' <summary>
    ''' Three rows: two half-width groups in each of the first two rows and a full-width errors
    ''' group at the bottom. gheight = (H - 5 * PanelOffset - button height) / 3; with H = 500 and a
    ''' 23 px button this is (500 - 75 - 23) / 3 = 134. A tab height smaller than 5 * PanelOffset
    ''' plus the button height gives group boxes of height 0.
    ''' </summary>
    Private Sub TbPgUserStat__Resize(sender As Object, e As EventArgs) Handles TbPgUserStat_.Resize
        ' The / operator gives a Double. Math.Max clamps negative results to 0 before the
        ' conversion to UShort, which rounds instead of truncating.
        Dim gheight As UShort = Math.Max(0, (TbPgUserStat_.Height - 5 * PanelOffset - BtnReadUserStat.Height) / 3),
       gwidth As UShort = Math.Max(0, TbPgUserStat_.Width - 2 * PanelOffset)
        Dim divgwidth As UShort = Math.Max(0, gwidth / 2 - PanelOffset)
        ' Start of the right column. With a width of 660 and PanelOffset 15: gwidth is 630,
        ' divgwidth is 300 and locx is 345, so the right group ends at 645, one offset from the
        ' edge.
        Dim locx As UShort = 3 * PanelOffset + divgwidth

        If PanelOffset <> 0 Then
            GrpBxUserCounter1.Height = gheight
            GrpBxUserCounter1.Width = divgwidth
            GrpBxUserCounter1.Location = New Point(PanelOffset, PanelOffset)

            grpBxUserStatStatus.Height = gheight
            grpBxUserStatStatus.Width = divgwidth
            grpBxUserStatStatus.Location = New Point(locx, GrpBxUserCounter1.Location.Y)

            GrpBxUserMaxValue.Height = gheight
            GrpBxUserMaxValue.Width = divgwidth
            GrpBxUserMaxValue.Location = New Point(PanelOffset, 2 * PanelOffset + gheight)


            GrpBxUserTimeCnt.Height = gheight
            GrpBxUserTimeCnt.Width = divgwidth
            GrpBxUserTimeCnt.Location = New Point(locx, 2 * PanelOffset + gheight)


            GrpBxUserErrors1.Height = gheight
            GrpBxUserErrors1.Width = gwidth
            GrpBxUserErrors1.Location = New Point(PanelOffset, 3 * PanelOffset + 2 * gheight)


            ' Buttons, progress bar, result box and label share one bottom row, one PanelOffset
            ' above the tab's lower edge.
            BtnReadUserStat.Location = New Point(PanelOffset, TbPgUserStat_.Height - PanelOffset - BtnReadUserStat.Height)
            BtnResetUserStat.Location = New Point(2 * PanelOffset + BtnReadUserStat.Width, TbPgUserStat_.Height - PanelOffset - BtnReadUserStat.Height)

            ProgressBarUserStat.Location = New Point(3 * PanelOffset + BtnReadUserStat.Width + BtnResetUserStat.Width, TbPgUserStat_.Height - PanelOffset - BtnReadUserStat.Height)
            ProgressBarUserStat.Width = TbPgUserStat_.Width - 4 * PanelOffset - BtnReadUserStat.Width - BtnResetUserStat.Width

            txtBxResUserStat.Location = New Point(locx, TbPgUserStat_.Height - PanelOffset - BtnReadUserStat.Height)
            lblUserStatRes.Location = New Point(locx + txtBxResUserStat.Width + PanelOffset, TbPgUserStat_.Height - PanelOffset - BtnReadUserStat.Height)
        End If

        ' Edits are arranged only once a device is attached. Any exception is ignored, so a failed
        ' arrangement leaves the group sizes set above in place.
        Try
            If Not IsNothing(myDevice) Then
                ArrangeEdits(myDevice.UserStatEdit, PanelUserErrors1, -13.0)
                ArrangeEdits(myDevice.UserMaxValueEdit, GrpBxUserMaxValue)
                ArrangeEdits(myDevice.UserCounterEdit, GrpBxUserCounter1)
            End If
        Catch exc As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Same three-row layout as the user statistics tab: counters across the full width on top, max
    ''' values and time counters side by side in the middle, errors across the full width at the
    ''' bottom.
    ''' </summary>
    Private Sub TbPgStat_ges_Resize(sender As Object, e As EventArgs) Handles TbPgStat_ges.Resize
        If PanelOffset <> 0 Then
            Dim gheight As UShort = Math.Max(0, (TbPgStat_ges.Height - 5 * PanelOffset - BtnReadStat.Height) / 3)
            GrpBxCounter1.Height = gheight
            GrpBxCounter1.Width = TbPgStat_ges.Width - 2 * PanelOffset
            GrpBxCounter1.Location = New Point(PanelOffset, PanelOffset)
            GrpBxMaxValue.Location = New Point(PanelOffset, 2 * PanelOffset + gheight)

            ' Inferred as Double from /, and converted implicitly when assigned to Width.
            Dim divgwidth = GrpBxCounter1.Width / 2 - PanelOffset

            GrpBxMaxValue.Height = gheight
            GrpBxMaxValue.Width = divgwidth

            ' Starts the time-counter group 2 * PanelOffset to the right of the max-value group's
            ' right edge, on the same row.
            GrpBxTimeCnt.Location = New Point(GrpBxMaxValue.Location.X + GrpBxMaxValue.Width + 2 * PanelOffset, 2 * PanelOffset + gheight)
            GrpBxTimeCnt.Height = gheight
            GrpBxTimeCnt.Width = GrpBxMaxValue.Width

            GrpBxErrors1.Location = New Point(PanelOffset, 3 * PanelOffset + 2 * gheight)
            GrpBxErrors1.Height = gheight
            GrpBxErrors1.Width = TbPgStat_ges.Width - 2 * PanelOffset

            BtnReadStat.Location = New Point(PanelOffset, TbPgStat_ges.Height - PanelOffset - BtnReadUserStat.Height)
            BtnSaveStat.Location = New Point(2 * PanelOffset + BtnReadStat.Width, TbPgStat_ges.Height - PanelOffset - BtnReadStat.Height)
            btnResetStat.Location = New Point(3 * PanelOffset + BtnReadStat.Width + BtnSaveStat.Width, TbPgStat_ges.Height - PanelOffset - BtnReadStat.Height)

            ProgressBarStat.Location = New Point(PanelOffset + btnResetStat.Width + btnResetStat.Location.X, TbPgStat_ges.Height - PanelOffset - BtnReadStat.Height)
            ' Gives the progress bar the width left after the margins and the three buttons, so it
            ' ends one PanelOffset from the right edge.
            ProgressBarStat.Width = TbPgStat_ges.Width - 5 * PanelOffset - BtnReadStat.Width - BtnSaveStat.Width - btnResetStat.Width

        End If
        Try
            If Not IsNothing(myDevice) Then
                ArrangeEdits(myDevice.RalravioStatEdit, PanelErrors1, -13.0)
                ArrangeEdits(myDevice.MaxValueEdit, GrpBxMaxValue)
                ArrangeEdits(myDevice.RalravioCounterEdit, GrpBxCounter1)
            End If
        Catch exc As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Uses fixed pixel offsets, not PanelOffset: the buttons sit 30 px above the bottom with 20 px
    ''' gaps between the controls.
    ''' </summary>
    Private Sub TbPgStat_Hist_Resize(sender As Object, e As EventArgs) Handles TbPgStat_Hist.Resize
        BtnReadHistorie.Location = New Point(10, TbPgStat_Hist.Height - 30)
        BtnResetHistorie.Location = New Point(20 + BtnReadHistorie.Width, TbPgStat_Hist.Height - 30)
        txtBxResErrorHist.Location = New Point(BtnResetHistorie.Location.X + BtnResetHistorie.Width + 20, BtnResetHistorie.Location.Y + 2)
        lblResErrorHist.Location = New Point(txtBxResErrorHist.Location.X + txtBxResErrorHist.Width + 20, txtBxResErrorHist.Location.Y + 2)
    End Sub

    ''' <summary>
    ''' Both curve groups share one top edge, 10 px below the runtime group's top. Curve 2 sits to
    ''' the left of curve 1 by the priority group's width plus 20 px.
    ''' </summary>
    Private Sub TCParameter_Resize(sender As Object, e As EventArgs) Handles TCParameter.Resize
        grpBxCurve1.Location = New Point(
            grpBxPriority.Location.X,
            grpBxRuntime.Location.Y + 10
        )
        grpBxCurve2.Location = New Point(
            grpBxPriority.Location.X - 20 - grpBxPriority.Width,
            grpBxRuntime.Location.Y + 10
        )
    End Sub

    Private Sub btnResetStat_Click(sender As Object, e As EventArgs) Handles btnResetStat.Click

        ' A reset already in progress makes the button do nothing.
        If DataRW(2) Then Exit Sub

        Dim wsMessage As String
        Dim wsCaption As String
        Dim wDialogResult As DialogResult
        wsMessage = msg("stat")
        wsCaption = msg("reStat")
        wDialogResult = MessageBox.Show(wsMessage, wsCaption, MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        If wDialogResult = Windows.Forms.DialogResult.Yes Then
            ' Need_Accesslevel is set before StartResetStat is called. The busy flag and TimerK5
            ' are set only when the user confirms.
            myDevice.Need_Accesslevel = 255
            myDevice.StartResetStat()
            DataRW(2) = True
            TimerK5.Enabled = True
        Else
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' The tab control takes the page height minus the bottom group row and 15 px. The three bottom
    ''' groups are placed left to right with 10 px gaps, 5 px below the tab control.
    ''' </summary>
    Private Sub TbPgParameters_Resize(sender As Object, e As EventArgs) Handles TbPgParameters.Resize
        TCParameter.Height = TbPgParameters.Height - GrpBxParasDev.Height - 15
        GrpBxParasDev.Location = New Point(5, TCParameter.Height + 5)
        GrpBxParaTool.Location = New Point(GrpBxParasDev.Location.X + GrpBxParasDev.Width + 10,
                                            TCParameter.Height + 5)
        GrpBxParasFile.Location = New Point(GrpBxParaTool.Location.X + GrpBxParaTool.Width + 10,
                                 TCParameter.Height + 5)
    End Sub

    ''' <summary>
    ''' Each click toggles the commissioning group between shown and hidden.
    ''' </summary>
    Private Sub btnCommisioning_Click(sender As Object, e As EventArgs) Handles btnCommissioning.Click
        If (grpBxCommissioning.Visible) Then
            grpBxCommissioning.Visible = False
        Else
            grpBxCommissioning.Visible = True
        End If
    End Sub
End Class
