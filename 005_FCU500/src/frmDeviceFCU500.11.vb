' Builds a text report of the device's parameter and statistics pages, imports parameter values
' from a text project file, and applies or writes the hardware configuration chosen on the form.
' SetParaContent and SetStatContent both fill string lists on myDevice from the current control
' texts; the save button then raises frmSaveProtocol so the lists can be stored. The
' hardware-configuration path reads the dialog into K5HWParas, copies write data into project
' data, reshapes the tab controls and saves the device content to the project folder. DynamicTabs
' and the Shown handler decide which tab pages stay visible, either from the window title or from
' whether project data has been loaded.
Imports System.IO
Imports PrideToInterfaces.Types

Partial Public Class frmDeviceFCU500
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Names the data blocks the form can read from the device; the members are in declaration
    ''' order, so their numeric values start at 0 for Paras.
    ''' </summary>
    Public Enum DataRead
        Paras
        KundenName
        HWParas
        UserStat
        Kromstat
        History
        PowerModul
        StreamRalravioCounter
        StreamCustomCounter
    End Enum

    ''' <summary>
    ''' Takes four integer arguments; this form raises frmSaveProtocol with (0, 4, 0, 0) after both
    ''' report lists have been rebuilt.
    ''' </summary>
    Public Delegate Sub frmHWParasChangedEventHandler(ByVal hndle As Integer, ByVal wMessage As Integer, ByVal wPara As Integer, ByVal lPara As Integer)
    Public Delegate Sub frmSaveProtocolEventHandler(ByVal hndle As Integer, ByVal wMessage As Integer, ByVal wPara As Integer, ByVal lPara As Integer)
    Public Delegate Sub frmClosingEventHandler(ByVal ID As String)
    Public Delegate Sub frmGotFocusEventHandler(ByVal ID As String)

    ''' <summary>
    ''' Rebuilds myDevice.Parametercontent from scratch on each call: first the window title, then
    ''' each parameter tab's title followed by one "caption parameter: value" line per control, with
    ''' an empty string separating sections.
    ''' </summary>
    Private Sub SetParaContent()
        Dim sPre As String = ""

        ' The list is created lazily and then cleared, so repeated saves never append a second
        ' copy of the report.
        If IsNothing(myDevice.Parametercontent) Then
            myDevice.Parametercontent = New List(Of String)
        End If
        myDevice.Parametercontent.Clear()
        myDevice.Parametercontent.Add(Me.Text)
        myDevice.Parametercontent.Add(Me.TbPgLimits.Text)
        myDevice.Parametercontent.Add(Me.Caption10.Text + " " + Me.ParamCaption10.Text + ": " + Me.ParamCombo10.Text)
        myDevice.Parametercontent.Add(Me.Caption12.Text + " " + Me.ParamCaption12.Text + ": " + Me.ParamCombo12.Text)
        myDevice.Parametercontent.Add(Me.Caption13.Text + " " + Me.ParamCaption13.Text + ": " + Me.ParamCombo13.Text)
        myDevice.Parametercontent.Add(Me.Caption15.Text + " " + Me.ParamCaption15.Text + ": " + Me.ParamCombo15.Text)
        myDevice.Parametercontent.Add(Me.Caption19.Text + " " + Me.ParamCaption19.Text + ": " + Me.ParamCombo19.Text)

        ' For Temps and TC, a "*" in front of a line means that tab page is currently not shown in
        ' TCParameter, so the value is listed but not in use for this hardware variant.
        sPre = ""
        If Not (Me.TCParameter.TabPages.IndexOf(TbPgTemps) > -1) Then
            sPre = "*"
        End If
        myDevice.Parametercontent.Add("")
        myDevice.Parametercontent.Add(Me.TbPgTemps.Text)
        myDevice.Parametercontent.Add(sPre + Me.Lbl20.Text + " " + Me.LblP20.Text + ": " + Me.CbbxP20.Text)
        myDevice.Parametercontent.Add(sPre + Me.Lbl22.Text + " " + Me.LblP22.Text + ": " + Me.CbbxP22.Text)
        myDevice.Parametercontent.Add(sPre + Me.Lbl23.Text + " " + Me.LblP23.Text + ": " + Me.TxtBxP23.Text)
        myDevice.Parametercontent.Add(sPre + Me.Lbl24.Text + " " + Me.LblP24.Text + ": " + Me.TxtBxP24.Text)
        myDevice.Parametercontent.Add(sPre + Me.Lbl25.Text + " " + Me.LblP25.Text + ": " + Me.TxtBxP25.Text)
        myDevice.Parametercontent.Add(sPre + Me.Lbl26.Text + " " + Me.LblP26.Text + ": " + Me.TxtBxP26.Text)

        myDevice.Parametercontent.Add("")
        myDevice.Parametercontent.Add(Me.TbPgAir.Text)
        myDevice.Parametercontent.Add(Me.Lbl27.Text + " " + Me.LblP27.Text + ": " + Me.CbbxP27.Text)
        myDevice.Parametercontent.Add(Me.Lbl29.Text + " " + Me.LblP29.Text + ": " + Me.CbbxP29.Text)
        myDevice.Parametercontent.Add(Me.Lbl30.Text + " " + Me.LblP30.Text + ": " + Me.TxtBxP30.Text)
        myDevice.Parametercontent.Add(Me.Lbl31.Text + " " + Me.LblP31.Text + ": " + Me.CbbxP31.Text)
        ' The air section is not prefixed by tab visibility; only the F0 rule below applies to it.
        sPre = ""
        ' P40 to P47 get the "*" prefix when the window title contains "F0". P34 to P32 after them
        ' never get it.
        If Me.Text.Contains("F0") Then
            sPre = "*"
        End If
        myDevice.Parametercontent.Add(sPre + Me.Lbl40.Text + " " + Me.LblP40.Text + ": " + Me.CbbxP40.Text)
        myDevice.Parametercontent.Add(sPre + Me.Lbl41.Text + " " + Me.LblP41.Text + ": " + Me.CbbxP41.Text)

        myDevice.Parametercontent.Add(sPre + Me.Lbl42.Text + " " + Me.LblP42.Text + ": " + Me.TxtBxP42.Text)
        myDevice.Parametercontent.Add(sPre + Me.Lbl44.Text + " " + Me.LblP44.Text + ": " + Me.TxtBxP44.Text)
        myDevice.Parametercontent.Add(sPre + Me.Lbl45.Text + " " + Me.LblP45.Text + ": " + Me.TxtBxP45.Text)
        myDevice.Parametercontent.Add(sPre + Me.Lbl46.Text + " " + Me.LblP46.Text + ": " + Me.CbbxP46.Text)
        myDevice.Parametercontent.Add(sPre + Me.Lbl47.Text + " " + Me.LblP47.Text + ": " + Me.TxtBxP47.Text)

        myDevice.Parametercontent.Add(Me.Lbl34.Text + " " + Me.LblP34.Text + ": " + Me.TxtBxP34.Text)
        myDevice.Parametercontent.Add(Me.Lbl35.Text + " " + Me.LblP35.Text + ": " + Me.CbbxP35.Text)
        myDevice.Parametercontent.Add(Me.Lbl37.Text + " " + Me.LblP37.Text + ": " + Me.TxtBxP37.Text)
        myDevice.Parametercontent.Add(Me.Lbl38.Text + " " + Me.LblP38.Text + ": " + Me.CbbxP38.Text)
        myDevice.Parametercontent.Add(Me.Lbl32.Text + " " + Me.LblP32.Text + ": " + Me.CbbxP32.Text)

        ' Same visibility rule as the Temps section: a missing TbPgTC page marks all eight TC
        ' lines with "*".
        sPre = ""
        If Not (Me.TCParameter.TabPages.IndexOf(TbPgTC) > -1) Then
            sPre = "*"
        End If
        myDevice.Parametercontent.Add("")
        myDevice.Parametercontent.Add(Me.TbPgTC.Text)
        myDevice.Parametercontent.Add(sPre + Me.Caption51.Text + " " + Me.ParamCaption51.Text + ": " + Me.ParamCombo51.Text)
        myDevice.Parametercontent.Add(sPre + Me.Caption53.Text + " " + Me.ParamCaption53.Text + ": " + Me.ParamCombo53.Text)
        myDevice.Parametercontent.Add(sPre + Me.Lbl54.Text + " " + Me.ParamCaption54.Text + ": " + Me.ParamCombo54.Text)
        myDevice.Parametercontent.Add(sPre + Me.Caption56.Text + " " + Me.ParamCaption56.Text + ": " + Me.ParamTextBox56.Text)
        myDevice.Parametercontent.Add(sPre + Me.Lbl57.Text + " " + Me.ParamCaption57.Text + ": " + Me.ParamTextBox57.Text)
        myDevice.Parametercontent.Add(sPre + Me.Caption59.Text + " " + Me.ParamCaption59.Text + ": " + Me.ParamTextBox59.Text)
        myDevice.Parametercontent.Add(sPre + Me.Lbl60.Text + " " + Me.LblP60.Text + ": " + Me.TxtBxP60.Text)
        myDevice.Parametercontent.Add(sPre + Me.Lbl55.Text + " " + Me.ParamCaption55.Text + ": " + Me.ParamTextBox55.Text)

        myDevice.Parametercontent.Add("")
        myDevice.Parametercontent.Add(Me.TbPgCommon.Text)
        myDevice.Parametercontent.Add(Me.Caption62.Text + " " + Me.ParamCaption62.Text + ": " + Me.ParamTextBox62.Text)
        myDevice.Parametercontent.Add(Me.Caption63.Text + " " + Me.ParamCaption63.Text + ": " + Me.ParamTextBox63.Text)
        myDevice.Parametercontent.Add(Me.Caption65.Text + " " + Me.ParamCaption65.Text + ": " + Me.ParamTextBox65.Text)
        myDevice.Parametercontent.Add(Me.Caption67.Text + " " + Me.ParamCaption67.Text + ": " + Me.ParamCombo67.Text)
        myDevice.Parametercontent.Add(Me.Caption69.Text + " " + Me.ParamCaption69.Text + ": " + Me.ParamCombo69.Text)
        myDevice.Parametercontent.Add(Me.Caption70.Text + " " + Me.ParamCaption70.Text + ": " + Me.ParamCombo70.Text)
        myDevice.Parametercontent.Add(Me.Caption71.Text + " " + Me.ParamCaption71.Text + ": " + Me.ParamCombo71.Text)
        myDevice.Parametercontent.Add(Me.Caption72.Text + " " + Me.ParamCaption72.Text + ": " + Me.ParamCombo72.Text)
        myDevice.Parametercontent.Add(Me.Caption73.Text + " " + Me.ParamCaption73.Text + ": " + Me.ParamCombo73.Text)
        myDevice.Parametercontent.Add(Me.Lbl80.Text + " " + Me.LblP80.Text + ": " + Me.CbbxP80.Text)
        myDevice.Parametercontent.Add(Me.Caption75.Text + " " + Me.ParamCaption75.Text + ": " + Me.ParamCombo75.Text)
    End Sub

    ''' <summary>
    ''' Rebuilds myDevice.Statisticscontent as semicolon-separated lines: user counters and errors,
    ''' overall counters and errors, power module counters, and the history table, with empty
    ''' strings between sections.
    ''' </summary>
    Private Sub SetStatContent()
        Dim sPre As String = ""

        If IsNothing(myDevice.Statisticscontent) Then
            myDevice.Statisticscontent = New List(Of String)
        End If
        myDevice.Statisticscontent.Clear()
        myDevice.Statisticscontent.Add(TbPgUserStat_.Text)
        myDevice.Statisticscontent.Add(GrpBxUserCounter1.Text)
        ' Each AddEditVisuItems call appends only the rows whose label is non-empty, so the number
        ' of lines per group varies with the device.
        AddEditVisuItems(myDevice.UserCounterEdit)
        myDevice.Statisticscontent.Add(GrpBxUserErrors1.Text)
        AddEditVisuItems(myDevice.UserStatEdit)
        myDevice.Statisticscontent.Add("")
        myDevice.Statisticscontent.Add(TbPgStat_ges.Text)
        myDevice.Statisticscontent.Add(GrpBxCounter1.Text)
        AddEditVisuItems(myDevice.RalravioCounterEdit)
        myDevice.Statisticscontent.Add(GrpBxErrors1.Text)
        AddEditVisuItems(myDevice.RalravioStatEdit)
        myDevice.Statisticscontent.Add("")
        myDevice.Statisticscontent.Add(Me.TbPgPowerModul.Text)
        AddEditVisuItems(myDevice.PowerModulCounterEdit)
        myDevice.Statisticscontent.Add("")
        myDevice.Statisticscontent.Add(Me.TbPgStat_Hist.Text)
        ' The double semicolon leaves the middle column empty, so the current operating hours line
        ' up with the hour column of the ten error rows that follow.
        myDevice.Statisticscontent.Add(Me.LblAktuell.Text + ";;" + Me.TxtBxHistAktBetriebstd.Text)
        myDevice.Statisticscontent.Add(Me.LblError1.Text + ";" + Me.TxtBxError1.Text + ";" + Me.TxtBxErrorHour1.Text)
        myDevice.Statisticscontent.Add(Me.LblError2.Text + ";" + Me.TxtBxError2.Text + ";" + Me.TxtBxErrorHour2.Text)
        myDevice.Statisticscontent.Add(Me.LblError3.Text + ";" + Me.TxtBxError3.Text + ";" + Me.TxtBxErrorHour3.Text)
        myDevice.Statisticscontent.Add(Me.LblError4.Text + ";" + Me.TxtBxError4.Text + ";" + Me.TxtBxErrorHour4.Text)
        myDevice.Statisticscontent.Add(Me.LblError5.Text + ";" + Me.TxtBxError5.Text + ";" + Me.TxtBxErrorHour5.Text)
        myDevice.Statisticscontent.Add(Me.LblError6.Text + ";" + Me.TxtBxError6.Text + ";" + Me.TxtBxErrorHour6.Text)
        myDevice.Statisticscontent.Add(Me.LblError7.Text + ";" + Me.TxtBxError7.Text + ";" + Me.TxtBxErrorHour7.Text)
        myDevice.Statisticscontent.Add(Me.LblError8.Text + ";" + Me.TxtBxError8.Text + ";" + Me.TxtBxErrorHour8.Text)
        myDevice.Statisticscontent.Add(Me.LblError9.Text + ";" + Me.TxtBxError9.Text + ";" + Me.TxtBxErrorHour9.Text)
        myDevice.Statisticscontent.Add(Me.LblError10.Text + ";" + Me.TxtBxError10.Text + ";" + Me.TxtBxErrorHour10.Text)
        ' Raw history records are appended after the displayed ones, one per array element; for
        ' example element 0 becomes "History0;" followed by Input, uError, Diag, Std, ECode_L,
        ' ECode_s and uStep joined by ";".
        If Not IsNothing(myDevice.K9_Hist_Stream) Then
            For Anz As Integer = 0 To myDevice.K9_Hist_Stream.Length - 1
                sPre = "History" + Anz.ToString + ";"
                With myDevice.K9_Hist_Stream(Anz)
                    sPre = sPre + .Input.ToString + ";" + .uError.ToString + ";" + .Diag.ToString + ";" + .Std.ToString + ";" + .ECode_L.ToString + ";" + .ECode_s.ToString + ";" + .uStep.ToString
                End With
                myDevice.Statisticscontent.Add(sPre)
            Next
        End If
    End Sub

    ''' <summary>
    ''' Appends "label;edit text" to Statisticscontent for each item slot from 0 to GetAnz - 1; a
    ''' null list, a null slot or an empty label text adds nothing.
    ''' </summary>
    Private Sub AddEditVisuItems(ListEditVisuItems As clsDeviceFCU500.clsListEditVisuItems)
        Dim stext As String = ""

        If Not IsNothing(ListEditVisuItems) Then
            For i As Integer = 0 To ListEditVisuItems.GetAnz - 1
                If Not IsNothing(ListEditVisuItems.EditVisuItems(i)) Then
                    stext = ListEditVisuItems.EditVisuItems(i).Label.Text
                    If stext <> "" Then
                        stext = stext + ";" + ListEditVisuItems.EditVisuItems(i).Edit.Text
                        myDevice.Statisticscontent.Add(stext)
                    End If
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Both lists are rebuilt immediately before the event is raised, so they reflect the form as
    ''' it is when the button is pressed.
    ''' </summary>
    Private Sub BtnSaveStat_Click(sender As Object, e As EventArgs) Handles BtnSaveStat.Click
        SetParaContent()
        SetStatContent()
        RaiseEvent frmSaveProtocol(0, 4, 0, 0)
    End Sub

    ''' <summary>
    ''' Switches the timer off on its first tick, so it acts as a one-shot and does nothing else
    ''' here.
    ''' </summary>
    Private Sub TimerServices_Tick(sender As Object, e As EventArgs) Handles TimerServices.Tick

        If TimerServices.Enabled Then
            TimerServices.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Only when IdentNr is 0 and SerialNr is 1 does the form allow editing of the hardware
    ''' configuration combo boxes and show the firmware selector and the configuration button.
    ''' </summary>
    Private Sub frmDeviceFCU500_Shown(sender As Object, e As EventArgs) Handles Me.Shown

        If (myDevice.Identification.IdentNr = 0 And myDevice.Identification.SerialNr = 1) Then
            CbBxHWPara2.Enabled = True
            CbBxHWPara3.Enabled = True
            CbBxHWPara4.Enabled = True
            CbBxHWPara5.Enabled = True
            CbBxHWPara6.Enabled = True
            ' Without loaded project data, the form is reduced to the Parameters tab with only the
            ' Extras page, every hardware selection is cleared, and the firmware defaults to the
            ' last list entry, forcing the user to pick a configuration before anything else is
            ' shown.
            If Not myDevice.K5HWParas.ProjectdataLoaded Then
                TC.TabPages.Clear()
                TC.TabPages.Add(TbPgParameters)
                TCParameter.TabPages.Clear()
                TCParameter.TabPages.Add(TbPgExtras)
                LblHWParasStr.Text = ""
                TxtBxHWPara1.Text = myDevice.Identification.HWVariante
                CbBxHWPara2.SelectedIndex = -1
                CbBxHWPara3.SelectedIndex = -1
                CbBxHWPara4.SelectedIndex = -1
                CbBxHWPara5.SelectedIndex = -1
                CbBxHWPara6.SelectedIndex = -1
                CbBxFW.SelectedIndex = CbBxFW.Items.Count - 1
                MessageBox.Show("Please select Hardware-configuration.")
            End If
            CbBxFW.Visible = True
            LblFw.Visible = True
            BtnHWConfig.Visible = True
        End If

    End Sub

    ''' <summary>
    ''' Applies the hardware configuration picked in the dialog: validates the selections, stores
    ''' them as project data, patches the firmware string, restores the full tab set, resets
    ''' parameters to defaults if certain hardware values changed, and saves the device file.
    ''' </summary>
    Private Sub BtnHWConfig_Click(sender As Object, e As EventArgs) Handles BtnHWConfig.Click
        Dim DataChanged As Boolean
        Dim Anz As Integer
        Dim Fwstr As String
        Dim selectedItem As String
        Dim newSWVersion As String

        ' No firmware selection falls back to the last entry, the same default the Shown handler
        ' uses.
        If CbBxFW.SelectedIndex < 0 Then
            CbBxFW.SelectedIndex = CbBxFW.Items.Count - 1
        End If

        Try
            ' The first combo box in GrpBxHWParas with nothing selected gets the focus and the
            ' method stops without applying anything; the members are called late-bound on Object,
            ' and any exception during the check also ends the method silently.
            For Each ctrl As Object In GrpBxHWParas.Controls
                If TypeOf ctrl Is ComboBox Then
                    If ctrl.SelectedIndex = -1 Then
                        ctrl.focus()
                        Return
                    End If
                End If
            Next
        Catch ex As Exception
            Return
        End Try

        ' The dialog values must be read into Writedata before the comparison below, which
        ' measures them against the previously stored ProjectData.
        HWParas_from_dlg()

        DataChanged = False
        ' Only these three hardware values decide whether the parameters are reset to defaults
        ' further down; differences in any other hardware value do not trigger that reset.
        Anz = myDevice.K5HWParas.GetIndex(3827) 'S14
        If (myDevice.K5HWParas.ViewItemInfonumber(Anz).ProjectData <> myDevice.K5HWParas.ViewItemInfonumber(Anz).Writedata) Then
            DataChanged = True
        End If
        Anz = myDevice.K5HWParas.GetIndex(3828) 'S15
        If (myDevice.K5HWParas.ViewItemInfonumber(Anz).ProjectData <> myDevice.K5HWParas.ViewItemInfonumber(Anz).Writedata) Then
            DataChanged = True
        End If
        Anz = myDevice.K5HWParas.GetIndex(3829) 'S16
        If (myDevice.K5HWParas.ViewItemInfonumber(Anz).ProjectData <> myDevice.K5HWParas.ViewItemInfonumber(Anz).Writedata) Then
            DataChanged = True
        End If

        ' After the comparison, Writedata becomes the new ProjectData for every hardware item, so
        ' the next call compares against this configuration.
        For Anz = 0 To myDevice.K5HWParas.ViewItemInfonumber.Length - 1
            myDevice.K5HWParas.ViewItemInfonumber(Anz).ProjectData = myDevice.K5HWParas.ViewItemInfonumber(Anz).Writedata
        Next
        myDevice.ConvertLoadedData(myDevice.K5HWParas)
        Fwstr = myDevice.Identification.FWString
        ' Two characters of the firmware list entry replace two characters of the firmware string;
        ' with an 8-character entry "abcdefgh" and FWString "1234567", the entry becomes "de", the
        ' insert gives "12de34567", and removing two characters at index 4 yields "12de567".
        ' Entries shorter than 8 characters make Remove(2, 3) throw.
        selectedItem = CbBxFW.Items(CbBxFW.SelectedIndex).ToString
        selectedItem = selectedItem.Remove(0, 3)
        selectedItem = selectedItem.Remove(2, 3)
        Fwstr = Fwstr.Insert(2, selectedItem)
        Fwstr = Fwstr.Remove(4, 2)
        myDevice.Identification.FWString = Fwstr

        ' Pages removed in the Shown handler are put back at fixed positions; an existing page is
        ' left where it is.
        If (TC.TabPages.IndexOf(ProcessValues) < 0) Then
            TC.TabPages.Insert(0, ProcessValues)
        End If
        If TC.TabPages.IndexOf(TbPgStat) < 0 Then
            TC.TabPages.Insert(2, TbPgStat)
        End If
        If TCParameter.TabPages.IndexOf(TbPgLimits) < 0 Then
            TCParameter.TabPages.Insert(0, TbPgLimits)
        End If
        If TCParameter.TabPages.IndexOf(TbPgTemps) < 0 Then
            TCParameter.TabPages.Insert(1, TbPgTemps)
        End If
        If TCParameter.TabPages.IndexOf(TbPgAir) < 0 Then
            TCParameter.TabPages.Insert(2, TbPgAir)
        End If
        If TCParameter.TabPages.IndexOf(TbPgCommon) < 0 Then
            TCParameter.TabPages.Insert(3, TbPgCommon)
        End If
        ShowHWParas()
        ProgBarParas.Visible = False
        ProgBarParas.Value = 0
        DisableParas()
        If DataChanged Then
            ' ParamCombo71.Tag is set to 1 only while defaults are loaded and read back, and reset
            ' to 0 afterwards; code elsewhere can test it to tell this reset apart from a user
            ' edit.
            ParamCombo71.Tag = 1
            set_default_Paras()
            Paras_from_dlg()
            ' As with the hardware items, the freshly defaulted Writedata becomes ProjectData and
            ' is converted, so the saved file carries the new defaults.
            For Anz = 0 To myDevice.K5Paras.ViewItemInfonumber.Length - 1
                myDevice.K5Paras.ViewItemInfonumber(Anz).ProjectData = myDevice.K5Paras.ViewItemInfonumber(Anz).Writedata
            Next
            myDevice.ConvertLoadedData(myDevice.K5Paras)
            ParamCombo71.Tag = 0
        End If
        ' The device file is "<project folder>\<device key>.devt"; if the folder does not exist,
        ' nothing is saved and ProjectdataLoaded stays unchanged.
        newSWVersion = myDevice.Identification.sProjectFolder
        If My.Computer.FileSystem.DirectoryExists(newSWVersion) Then
            newSWVersion = newSWVersion + "\" + myDevice.Identification.sDeviceKey + ".devt"
            myDevice.SaveContent(newSWVersion)
            myDevice.K5Paras.ProjectdataLoaded = True
            Disable_enable_buttons()
            MessageBox.Show(msg("msgFileSaved"))
        Else
            MessageBox.Show(msg("msgSavProFirst"))
        End If

    End Sub

    ''' <summary>
    ''' Shows or hides the TC and Temps parameter pages from codes in the window title after the
    ''' first "(", and always removes the Debug and Busmodul pages.
    ''' </summary>
    Private Sub DynamicTabs()
        Dim s() As String

        If TC.TabPages.IndexOf(Debug) > -1 Then
            TC.TabPages.Remove(Debug)
        End If
        If TCParameter.TabPages.IndexOf(TbPgBusmodul) > -1 Then
            TCParameter.TabPages.Remove(TbPgBusmodul)
        End If

        ' The title must contain "(", otherwise s has a single element and s(1) throws; for a
        ' title "X (C1H0)", s(1) is "C1H0)", which adds the TC page at index 3 and removes the
        ' Temps page.
        s = Strings.Split(Me.Text, "(", 2)
        ' C0 Tab TC Entfernen
        If s(1).IndexOf("C0") > -1 Then
            If TCParameter.TabPages.IndexOf(TbPgTC) > -1 Then
                TCParameter.TabPages.Remove(TCParameter.TabPages(TCParameter.TabPages.IndexOf(TbPgTC)))
            End If
        End If
        ' C1 Tab TC hinzufügen
        If s(1).IndexOf("C1") > -1 Then
            If TCParameter.TabPages.IndexOf(TbPgTC) < 0 Then
                TCParameter.TabPages.Insert(3, TbPgTC)
            End If
        End If
        ' H0 Tab Tempplus entfernen
        If s(1).IndexOf("H0") > -1 Then
            If TCParameter.TabPages.IndexOf(TbPgTemps) > -1 Then
                TCParameter.TabPages.Remove(TCParameter.TabPages.Item(TCParameter.TabPages.IndexOf(TbPgTemps)))
            End If
        End If
        ' H1 Tab Tempplus hinzufügen
        If s(1).IndexOf("H1") > -1 Then
            If TCParameter.TabPages.IndexOf(TbPgTemps) < 0 Then
                TCParameter.TabPages.Insert(1, TbPgTemps)
            End If
        End If
        DisableParas()
    End Sub

    ''' <summary>
    ''' Extracts the number from a "name = value ..." line: takes the text after the first "=",
    ''' drops its first character, keeps everything up to the next space, and strips a leading "("
    ''' and a ")". For "P19 = (3) x", the steps give " (3) x", "(3) x", "(3)" and finally "3".
    ''' </summary>
    Private Function BCS3LineToValue(aLine As String) As Double
        Dim Value As Double = 0
        Dim sStrArr() As String
        Dim Result As String = ""

        sStrArr = Strings.Split(aLine, "=", 2)
        ' A line without "=" has no second element here and throws.
        Result = sStrArr(1)
        Result = Result.Remove(0, 1)
        sStrArr = Strings.Split(Result, " ", 2)
        Result = sStrArr(0)
        If Result.Contains("(") Then
            Result = Result.Remove(0, Result.IndexOf("(") + 1)
        End If
        If Result.Contains(")") Then
            Result = Result.Remove(Result.IndexOf(")"), 1)
        End If
        ' The string is converted to Double by Visual Basic's implicit conversion, so a
        ' non-numeric remainder throws an exception.
        Value = Result
        BCS3LineToValue = Value
    End Function

    ''' <summary>
    ''' Returns the first line that contains strPara anywhere in it; earlier lines win.
    ''' </summary>
    Private Function GetLine(strl As List(Of String), strPara As String) As String
        ' The default " = 0 " passes through BCS3LineToValue as 0, so a parameter missing from the
        ' file is imported as zero.
        Dim Result As String = " = 0 "
        For Anz = 0 To strl.Count - 1
            If strl(Anz).Contains(strPara) Then
                Result = strl(Anz).ToString
                Exit For
            End If
        Next
        GetLine = Result
    End Function

    ''' <summary>
    ''' Imports parameter values from a text file chosen by the user into K5Paras.Userdata, then
    ''' shows them on the form; nothing is written to the device here.
    ''' </summary>
    Private Sub BtnLoadBCS3_Click(sender As Object, e As EventArgs) Handles BtnLoadBCS3.Click
        Dim ofd As OpenFileDialog
        Dim strReader As StreamReader
        Dim mystring As String
        Dim FileStream As FileStream
        Dim Anz As Integer
        Dim myIndex As Integer

        ofd = New OpenFileDialog
        ofd.Title = msg("OpenProject")
        ofd.Filter = "PrideTo3x-Files|*.epk"
        ofd.Multiselect = False
        If ofd.ShowDialog() = DialogResult.OK Then
            Dim strList As New List(Of String)
            FileStream = New FileStream(ofd.FileName, FileMode.Open, FileAccess.Read)
            strReader = New StreamReader(FileStream)
            ' All lines are read into memory first; closing the reader also releases the
            ' underlying file stream.
            Do Until strReader.Peek() = -1
                strList.Add(strReader.ReadLine())
            Loop
            strReader.Close()
            mystring = ""
            ' An empty file or a first line without "FCU 50" is rejected before ClearParameter
            ' runs, so the current parameters stay untouched.
            If strList.Count = 0 OrElse Not strList(0).Contains("FCU 50") Then
                MessageBox.Show("Different device!")
                Exit Sub
            End If
            ClearParameter()
            With myDevice.K5Paras
                ' Each P-number in the file maps to one information number; GetIndex turns it into
                ' the array position whose Userdata is set.
                myIndex = .GetIndex(3157)
                .ViewItemInfonumber(myIndex).Userdata = BCS3LineToValue(GetLine(strList, "P10"))
                myIndex = .GetIndex(3798)
                .ViewItemInfonumber(myIndex).Userdata = BCS3LineToValue(GetLine(strList, "P12"))
                myIndex = .GetIndex(3799)
                .ViewItemInfonumber(myIndex).Userdata = BCS3LineToValue(GetLine(strList, "P13"))
                myIndex = .GetIndex(3800)
                .ViewItemInfonumber(myIndex).Userdata = BCS3LineToValue(GetLine(strList, "P15"))
                myIndex = .GetIndex(3802)
                ' P19 and P53 are stored one lower than the file value; a file value of 3 becomes
                ' 2.
                .ViewItemInfonumber(myIndex).Userdata = (BCS3LineToValue(GetLine(strList, "P19")) - 1)
                myIndex = .GetIndex(3803)
                .ViewItemInfonumber(myIndex).Userdata = BCS3LineToValue(GetLine(strList, "P20"))
                myIndex = .GetIndex(3804)
                .ViewItemInfonumber(myIndex).Userdata = BCS3LineToValue(GetLine(strList, "P22"))
                myIndex = .GetIndex(4215)
                .ViewItemInfonumber(myIndex).Userdata = BCS3LineToValue(GetLine(strList, "P23"))
                myIndex = .GetIndex(4098)
                .ViewItemInfonumber(myIndex).Userdata = BCS3LineToValue(GetLine(strList, "P24"))
                myIndex = .GetIndex(4097)
                .ViewItemInfonumber(myIndex).Userdata = BCS3LineToValue(GetLine(strList, "P25"))
                myIndex = .GetIndex(4192)
                .ViewItemInfonumber(myIndex).Userdata = BCS3LineToValue(GetLine(strList, "P26"))
                myIndex = .GetIndex(3805)
                .ViewItemInfonumber(myIndex).Userdata = BCS3LineToValue(GetLine(strList, "P27"))
                myIndex = .GetIndex(3138)
                .ViewItemInfonumber(myIndex).Userdata = BCS3LineToValue(GetLine(strList, "P29"))
                myIndex = .GetIndex(3143)
                .ViewItemInfonumber(myIndex).Userdata = BCS3LineToValue(GetLine(strList, "P30"))
                myIndex = .GetIndex(4183)
                .ViewItemInfonumber(myIndex).Userdata = BCS3LineToValue(GetLine(strList, "P31"))
                myIndex = .GetIndex(3806)
                .ViewItemInfonumber(myIndex).Userdata = BCS3LineToValue(GetLine(strList, "P32"))
                myIndex = .GetIndex(3807)
                .ViewItemInfonumber(myIndex).Userdata = BCS3LineToValue(GetLine(strList, "P34"))
                myIndex = .GetIndex(3808)
                .ViewItemInfonumber(myIndex).Userdata = BCS3LineToValue(GetLine(strList, "P35"))
                myIndex = .GetIndex(518)
                .ViewItemInfonumber(myIndex).Userdata = BCS3LineToValue(GetLine(strList, "P37"))
                myIndex = .GetIndex(3809)
                .ViewItemInfonumber(myIndex).Userdata = BCS3LineToValue(GetLine(strList, "P38"))
                myIndex = .GetIndex(3810)
                .ViewItemInfonumber(myIndex).Userdata = BCS3LineToValue(GetLine(strList, "P40"))
                myIndex = .GetIndex(3811)
                .ViewItemInfonumber(myIndex).Userdata = BCS3LineToValue(GetLine(strList, "P41"))
                myIndex = .GetIndex(3812)
                .ViewItemInfonumber(myIndex).Userdata = BCS3LineToValue(GetLine(strList, "P42"))
                myIndex = .GetIndex(3813)
                .ViewItemInfonumber(myIndex).Userdata = BCS3LineToValue(GetLine(strList, "P44"))
                myIndex = .GetIndex(3814)
                .ViewItemInfonumber(myIndex).Userdata = BCS3LineToValue(GetLine(strList, "P45"))
                myIndex = .GetIndex(4184)
                .ViewItemInfonumber(myIndex).Userdata = BCS3LineToValue(GetLine(strList, "P46"))
                myIndex = .GetIndex(3815)
                .ViewItemInfonumber(myIndex).Userdata = BCS3LineToValue(GetLine(strList, "P47"))
                myIndex = .GetIndex(3816)
                .ViewItemInfonumber(myIndex).Userdata = BCS3LineToValue(GetLine(strList, "P51"))
                myIndex = .GetIndex(3817)
                .ViewItemInfonumber(myIndex).Userdata = (BCS3LineToValue(GetLine(strList, "P53")) - 1)
                myIndex = .GetIndex(3818)
                .ViewItemInfonumber(myIndex).Userdata = BCS3LineToValue(GetLine(strList, "P54"))
                myIndex = .GetIndex(3819)
                .ViewItemInfonumber(myIndex).Userdata = BCS3LineToValue(GetLine(strList, "P55"))
                myIndex = .GetIndex(3820)
                .ViewItemInfonumber(myIndex).Userdata = BCS3LineToValue(GetLine(strList, "P56"))
                myIndex = .GetIndex(3821)
                .ViewItemInfonumber(myIndex).Userdata = BCS3LineToValue(GetLine(strList, "P57"))
                myIndex = .GetIndex(3822)
                .ViewItemInfonumber(myIndex).Userdata = BCS3LineToValue(GetLine(strList, "P59"))
                myIndex = .GetIndex(4325)
                .ViewItemInfonumber(myIndex).Userdata = BCS3LineToValue(GetLine(strList, "P60"))
                myIndex = .GetIndex(3127)
                .ViewItemInfonumber(myIndex).Userdata = BCS3LineToValue(GetLine(strList, "P62"))
                myIndex = .GetIndex(3823)
                .ViewItemInfonumber(myIndex).Userdata = BCS3LineToValue(GetLine(strList, "P63"))
                myIndex = .GetIndex(3824)
                .ViewItemInfonumber(myIndex).Userdata = BCS3LineToValue(GetLine(strList, "P65"))
                myIndex = .GetIndex(3140)
                .ViewItemInfonumber(myIndex).Userdata = BCS3LineToValue(GetLine(strList, "P67"))
                myIndex = .GetIndex(2660)
                .ViewItemInfonumber(myIndex).Userdata = BCS3LineToValue(GetLine(strList, "P69"))
                myIndex = .GetIndex(2661)
                .ViewItemInfonumber(myIndex).Userdata = BCS3LineToValue(GetLine(strList, "P70"))
                myIndex = .GetIndex(2662)
                .ViewItemInfonumber(myIndex).Userdata = BCS3LineToValue(GetLine(strList, "P71"))
                myIndex = .GetIndex(2663)
                .ViewItemInfonumber(myIndex).Userdata = BCS3LineToValue(GetLine(strList, "P72"))
                myIndex = .GetIndex(2664)
                .ViewItemInfonumber(myIndex).Userdata = BCS3LineToValue(GetLine(strList, "P73"))
                myIndex = .GetIndex(3825)
                .ViewItemInfonumber(myIndex).Userdata = BCS3LineToValue(GetLine(strList, "P75"))
                myIndex = .GetIndex(4250)
                .ViewItemInfonumber(myIndex).Userdata = BCS3LineToValue(GetLine(strList, "P80"))

                ' Every item, including those not set from the file, is marked valid so ShowParas
                ' displays the whole array.
                For Anz = 0 To (.ViewItemInfonumber.Length - 1)
                    .ViewItemInfonumber(Anz).DataValid = True
                Next
            End With
            ProgBarParas.Visible = True
            ProgBarParas.Value = 0
            ' The progress bar maximum is the last array index, matching a display that steps once
            ' per item.
            ProgBarParas.Maximum = myDevice.K5Paras.ViewItemInfonumber.Length - 1
            ShowParas(myDevice.K5Paras, False)
        End If

    End Sub

    ''' <summary>
    ''' Starts writing changed hardware parameters to the device; items whose Busdata differs from
    ''' the dialog's Writedata are marked invalid and the write is handed to the communication timer
    ''' and StartWriteHWParas.
    ''' </summary>
    Private Sub BtnWriteHWParas_Click(sender As Object, e As EventArgs) Handles BtnWriteHWParas.Click
        Dim SearchedValues(myDevice.K5HWParas.ViewItemInfonumber.Length - 1) As clsInfoNumberContent
        Dim i As Integer
        Dim res As Boolean
        ' DataRW(7) is set while a hardware-parameter write is running, so a second click during
        ' the transfer is ignored.
        If DataRW(7) Then Exit Sub
        HWParas_from_dlg()
        res = True
        For i = 0 To myDevice.K5HWParas.ViewItemInfonumber.Length - 1
            If myDevice.K5HWParas.ViewItemInfonumber(i).Busdata <> myDevice.K5HWParas.ViewItemInfonumber(i).Writedata Then
                res = False      ' zu schreibende Daten gefunden
                Exit For
            End If
        Next
        ' If every item's Busdata equals its Writedata there is nothing to send, and the user is
        ' told so without starting communication.
        If res Then ' -> aktuelle Daten schon gelesen
            MessageBox.Show(msg("msgNoDataChanged")) ' Daten vorhanden -> Warnung ausgeben mit Abbruch der Operation
            Exit Sub
        End If
        For i = 0 To myDevice.K5HWParas.ViewItemInfonumber.Length - 1
            If myDevice.K5HWParas.ViewItemInfonumber(i).Busdata <> myDevice.K5HWParas.ViewItemInfonumber(i).Writedata Then
                myDevice.K5HWParas.ViewItemInfonumber(i).DataValid = False      ' zu schreibende Daten gefunden
                Exit For
            End If
        Next
        ' The timer is enabled and DataRW(7) is set before StartWriteHWParas, so the write is
        ' already marked busy when the transfer begins.
        TimerK5.Enabled = True ' Kommunikationstimer starten -> Abarbeitung der Botschaften
        DataRW(7) = True
        ' Every differing item is marked invalid, so its value is treated as not yet confirmed by
        ' the device.
        For i = 0 To myDevice.K5HWParas.ViewItemInfonumber.Length - 1
            If myDevice.K5HWParas.ViewItemInfonumber(i).Busdata <> myDevice.K5HWParas.ViewItemInfonumber(i).Writedata Then
                myDevice.K5HWParas.ViewItemInfonumber(i).DataValid = False
            End If
        Next
        myDevice.StartWriteHWParas()
    End Sub


End Class
