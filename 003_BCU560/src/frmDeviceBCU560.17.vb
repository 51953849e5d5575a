' Moves parameter values between a BCU560 device object, its project files and this form, and
' builds the text protocols for parameters and statistics. Each info-number item carries three
' values that the save paths shuffle: Busdata, ProjectData and Writedata. Loading copies stored
' ProjectData into Busdata and derives Userdata. Saving temporarily swaps Writedata into Busdata
' around SaveContent and then swaps back. For a device whose IdentNr is 0 and SerialNr is 1, the
' form first hides most tabs until a hardware configuration is chosen and saved, and the
' device-variant code in the window title decides which parameter tabs are shown.
Option Infer Off


Partial Public Class frmDeviceBCU560
    Inherits Form
    Implements PrideToInterfaces.iSetLanguage


    ''' <summary>
    ''' Nine members with default values 0 to 8; none of them is referenced in this part of the
    ''' class.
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
#Region "Properties"
    ''' <summary>
    ''' Copies each item's ProjectData into its Busdata, flags items whose existing Busdata differs,
    ''' and recomputes Userdata and DataValid, all in place on dataContainer.
    ''' </summary>
    Public Sub prepareDatafromFile(ByRef dataContainer As clsDeviceBCU560.clsListInfonumbers)
        'Dieser Sub setzt die Daten aus der Projektdatei in die Variablen
        Dim i As Integer = 0
        Dim j As Integer = 0
        ' Holds a snapshot of the first getanz items; if getanz is 0 the array is empty, so no
        ' item matches and nothing is changed.
        Dim DataFromFile(dataContainer.getanz - 1) As PrideToInterfaces.Types.clsInfoNumberContent
        Dim intValue As Int32
        For i = 0 To DataFromFile.Length - 1
            DataFromFile(i) = New PrideToInterfaces.Types.clsInfoNumberContent
        Next i
        For i = 0 To dataContainer.getanz() - 1
            DataFromFile(i).InfoNumber = dataContainer.ViewItemInfonumber(i).InfoNumber
            DataFromFile(i).Content = dataContainer.ViewItemInfonumber(i).ProjectData
        Next

        ' Pairs items with the snapshot by InfoNumber rather than by position, so the two loops
        ' agree even if getanz and the array length differ; items without a match keep their old
        ' values.
        For i = 0 To dataContainer.ViewItemInfonumber.Length - 1
            For j = 0 To DataFromFile.Length - 1
                If dataContainer.ViewItemInfonumber(i).InfoNumber = DataFromFile(j).InfoNumber Then
                    ' Busdata equal to 32768 is excluded from the change check, so such an item is
                    ' overwritten without setting LoadProjectContent.
                    If dataContainer.ViewItemInfonumber(i).Busdata <> 32768 Then
                        If dataContainer.ViewItemInfonumber(i).Busdata <> DataFromFile(j).Content Then dataContainer.ViewItemInfonumber(i).LoadProjectContent = True
                    End If
                    dataContainer.ViewItemInfonumber(i).Busdata = DataFromFile(j).Content
                    With dataContainer.ViewItemInfonumber(i)
                        ' Userdata is the converted raw value scaled and shifted, e.g. a converted
                        ' value of 100 with Gain 0.5 and Offset 10 gives Userdata 60.
                        intValue = dataContainer.ConvertDataType(.Busdata, .DataType)
                        .Userdata = intValue * .Gain + .Offset
                        .DataValid = True
                    End With

                    ' Only the first snapshot entry with a matching InfoNumber is used, so with
                    ' duplicate InfoNumbers every such item receives the first one's ProjectData.
                    Exit For
                End If
            Next
        Next
    End Sub

    ''' <summary>
    ''' Validates the dialog, reads it into the parameter items, writes them to the ".dev" project
    ''' file and rebuilds the parameter protocol; each failed check only shows a message and leaves
    ''' the items unchanged.
    ''' </summary>
    Private Sub BtnSave_Click(sender As Object, e As EventArgs) Handles BtnSave.Click
        If validate_Paras() = False Then
            MessageBox.Show(msg("msgValidate"))
            Return
        End If
        If check_paras() Then
            Paras_from_dlg()
            Dim ProjectFolder As String
            ProjectFolder = myDevice.Identification.sProjectFolder
            ' Nothing is written unless the project folder already exists; the user is asked to
            ' save the project first.
            If My.Computer.FileSystem.DirectoryExists(ProjectFolder) Then

                'Saves view to file
                ProjectFolder = ProjectFolder + "\" + myDevice.Identification.sDeviceKey + ".dev"
                Dim i As Integer
                ' For the duration of SaveContent, Busdata holds the dialog values and ProjectData
                ' holds the former bus values, e.g. Busdata 5 and Writedata 7 become Busdata 7 and
                ' ProjectData 5.
                For i = 0 To myDevice.K5Paras.ViewItemInfonumber.Length - 1
                    myDevice.K5Paras.ViewItemInfonumber(i).ProjectData = myDevice.K5Paras.ViewItemInfonumber(i).Busdata
                    myDevice.K5Paras.ViewItemInfonumber(i).Busdata = myDevice.K5Paras.ViewItemInfonumber(i).Writedata
                Next

                myDevice.SaveContent(ProjectFolder)

                ' Restores the bus values and records the written values as project data, so the
                ' example ends with Busdata 5 and ProjectData 7.
                For i = 0 To myDevice.K5Paras.ViewItemInfonumber.Length - 1
                    myDevice.K5Paras.ViewItemInfonumber(i).Busdata = myDevice.K5Paras.ViewItemInfonumber(i).ProjectData
                    myDevice.K5Paras.ViewItemInfonumber(i).ProjectData = myDevice.K5Paras.ViewItemInfonumber(i).Writedata
                Next

                SetParaContent()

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
    ''' Rebuilds the parameter protocol as one string per line: window title, then a section per tab
    ''' with its title, a blank separator line and "label parameter-label: value" rows read straight
    ''' from the controls.
    ''' </summary>
    Private Sub SetParaContent()
        Dim Appendix As String = ""
        Dim VariantPara As String = ""

        ' Clearing first makes repeated calls replace the list instead of appending to it.
        If IsNothing(myDevice.Parametercontent) Then myDevice.Parametercontent = New List(Of String)
        myDevice.Parametercontent.Clear()
        myDevice.Parametercontent.Add(Me.Text)
        myDevice.Parametercontent.Add(TbPgBrenner.Text)
        myDevice.Parametercontent.Add(Lbl78.Text & " " & LblP78.Text & ": " & cbbxP78_dyn.Text)
        myDevice.Parametercontent.Add(Lbl79.Text & " " & LblP79.Text & ": " & CbbxP79.Text)
        myDevice.Parametercontent.Add(Lbl04.Text & " " & LblP04.Text & ": " & CbbxP04_dyn.Text)
        myDevice.Parametercontent.Add(Lbl01.Text & " " & LblP01.Text & ": " & TxtBxP01.Text)
        myDevice.Parametercontent.Add(Lbl02.Text & " " & LblP02.Text & ": " & TxtBxP02.Text)
        myDevice.Parametercontent.Add(Lbl07.Text & " " & LblP07.Text & ": " & CbbxP07.Text)
        myDevice.Parametercontent.Add(Lbl08.Text & " " & LblP08.Text & ": " & CbBxP08.Text)
        myDevice.Parametercontent.Add(Lbl94.Text & " " & LblP94.Text & ": " & CbbxP94.Text)
        myDevice.Parametercontent.Add(Lbl96.Text & " " & LblP96.Text & ": " & cbbxP96.Text)
        myDevice.Parametercontent.Add(Lbl95.Text & " " & LblP95.Text & ": " & TxtBxP95.Text)
        myDevice.Parametercontent.Add(Lbl97.Text & " " & LblP97.Text & ": " & TxtBxP97.Text)
        myDevice.Parametercontent.Add(Lbl03.Text & " " & LblP03.Text & ": " & CbBxP03.Text)
        myDevice.Parametercontent.Add(Lbl06.Text & " " & LblP06.Text & ": " & CbbxP06.Text)
        myDevice.Parametercontent.Add(Lbl09.Text & " " & LblP09.Text & ": " & cbbxP09_dyn.Text)
        myDevice.Parametercontent.Add(Lbl19.Text & " " & LblP19.Text & ": " & CbbxP19.Text)
        ' A "(BCU565" title prefixes a star to the limit parameters and the first five air
        ' parameters to mark them as variant-specific.
        If Me.Text.Contains("(BCU565") Then VariantPara = "*"
        myDevice.Parametercontent.Add("")
        myDevice.Parametercontent.Add(TbPgLimits.Text)
        myDevice.Parametercontent.Add(VariantPara & Lbl15.Text & " " & LblP15.Text & ": " & CbbxP15.Text)
        myDevice.Parametercontent.Add(VariantPara & Lbl16.Text & " " & LblP16.Text & ": " & CbbxP16.Text)
        Appendix = ""
        ' When the air tab has been removed from TCParameter, the remaining air rows get a star,
        ' so hidden values are still listed but marked.
        If TCParameter.TabPages.IndexOf(TbPgAir) = -1 Then Appendix = "*"
        myDevice.Parametercontent.Add("")
        myDevice.Parametercontent.Add(TbPgAir.Text)
        myDevice.Parametercontent.Add(VariantPara & Lbl28.Text & " " & LblP28.Text & ": " & TxtBxP28.Text)
        myDevice.Parametercontent.Add(VariantPara & Lbl34.Text & " " & LblP34.Text & ": " & TxtBxP34.Text)
        myDevice.Parametercontent.Add(VariantPara & Lbl35.Text & " " & LblP35.Text & ": " & CbbxP35.Text)
        myDevice.Parametercontent.Add(VariantPara & Lbl36.Text & " " & LblP36.Text & ": " & TxtBxP36.Text)
        myDevice.Parametercontent.Add(VariantPara & Lbl39.Text & " " & LblP39.Text & ": " & TxtBxP39.Text)
        myDevice.Parametercontent.Add(Appendix & Lbl40.Text & " " & LblP40.Text & ": " & CbbxP40.Text)
        myDevice.Parametercontent.Add(Appendix & Lbl41.Text & " " & LblP41.Text & ": " & CbbxP41.Text)
        myDevice.Parametercontent.Add(Appendix & Lbl42.Text & " " & LblP42.Text & ": " & TxtBxP42.Text)
        myDevice.Parametercontent.Add(Appendix & Lbl43.Text & " " & LblP43.Text & ": " & CbbxP43.Text)
        myDevice.Parametercontent.Add(Appendix & Lbl44.Text & " " & LblP44.Text & ": " & TxtBxP44.Text)
        myDevice.Parametercontent.Add(Appendix & Lbl48.Text & " " & LblP48.Text & ": " & CbBxP48.Text)
        myDevice.Parametercontent.Add(Appendix & Lbl49.Text & " " & LblP49.Text & ": " & CbbxP49.Text)
        myDevice.Parametercontent.Add(Appendix & Lbl50.Text & " " & LblP50.Text & ": " & CbbxP50.Text)
        Appendix = ""
        ' Same marking for the TC rows when the TC tab is not shown; the common section has no
        ' marking.
        If TCParameter.TabPages.IndexOf(TbPgTC) = -1 Then Appendix = "*"
        myDevice.Parametercontent.Add("")
        myDevice.Parametercontent.Add(TbPgTC.Text)
        myDevice.Parametercontent.Add(Appendix & Lbl51.Text & " " & LblP51.Text & ": " & CbbxP51.Text)
        myDevice.Parametercontent.Add(Appendix & Lbl52.Text & " " & LblP52.Text & ": " & CbbxP52.Text)
        myDevice.Parametercontent.Add(Appendix & Lbl56.Text & " " & LblP56.Text & ": " & TxtBxP56.Text)
        myDevice.Parametercontent.Add(Appendix & Lbl59.Text & " " & LblP59.Text & ": " & TxtBxP59.Text)
        myDevice.Parametercontent.Add("")
        myDevice.Parametercontent.Add(TbPgCommon.Text)
        myDevice.Parametercontent.Add(Lbl61.Text & " " & LblP61.Text & ": " & TxtBxP61.Text)
        myDevice.Parametercontent.Add(Lbl62.Text & " " & LblP62.Text & ": " & TxtBxP62.Text)
        myDevice.Parametercontent.Add(Lbl64.Text & " " & LblP64.Text & ": " & CbBxP64.Text)
        myDevice.Parametercontent.Add(Lbl67.Text & " " & LblP67.Text & ": " & CbbxP67.Text)
        myDevice.Parametercontent.Add(Lbl68.Text & " " & LblP68.Text & ": " & CbBxP68.Text)
        myDevice.Parametercontent.Add(Lbl69.Text & " " & LblP69.Text & ": " & CbbxP69.Text)
        myDevice.Parametercontent.Add(Lbl70.Text & " " & LblP70.Text & ": " & CbbxP70.Text)
        myDevice.Parametercontent.Add(Lbl71.Text & " " & LblP71.Text & ": " & CbbxP71.Text)
        myDevice.Parametercontent.Add(Lbl72.Text & " " & LblP72.Text & ": " & CbbxP72.Text)
        myDevice.Parametercontent.Add(Lbl73.Text & " " & LblP73.Text & ": " & CbbxP73.Text)
        myDevice.Parametercontent.Add(Lbl80.Text & " " & LblP80.Text & ": " & CbbxP80.Text)
        myDevice.Parametercontent.Add(Lbl75.Text & " " & LblP75.Text & ": " & CbbxP75.Text)
    End Sub

    ''' <summary>
    ''' Rebuilds the statistics protocol as semicolon-separated rows: user counters and errors,
    ''' total counters and errors, power module counters, then the history table and raw history
    ''' records.
    ''' </summary>
    Private Sub SetStatContent()
        Dim Appendix As String = ""

        If IsNothing(myDevice.Statisticscontent) Then myDevice.Statisticscontent = New List(Of String)
        myDevice.Statisticscontent.Clear()
        myDevice.Statisticscontent.Add(TbPgUserStat_.Text)
        myDevice.Statisticscontent.Add(GrpBxUserCounter1.Text)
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

        myDevice.Statisticscontent.Add(TbPgPowerModul.Text)
        AddEditVisuItems(myDevice.PowerModulCounterEdit)

        myDevice.Statisticscontent.Add("")
        myDevice.Statisticscontent.Add(TbPgStat_Hist.Text)
        ' The empty middle field keeps the current-hours row aligned with the three-column error
        ' rows below it.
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
        ' Each raw history entry becomes "History<i>;" followed by its seven fields, e.g. the
        ' first entry starts with "History0;".
        If IsNothing(myDevice.K9_Hist_Stream) = False Then
            Dim i As Integer
            For i = 0 To myDevice.K9_Hist_Stream.Length - 1
                Appendix = "History" & i.ToString & ";"
                With myDevice.K9_Hist_Stream(i)
                    Appendix = Appendix & .Input.ToString & ";" & .uError.ToString & ";" & .Diag.ToString & ";" & .Std.ToString & ";" & .ECode_L.ToString & ";" & .ECode_s.ToString & ";" & .uStep.ToString
                End With
                myDevice.Statisticscontent.Add(Appendix)
            Next
        End If
    End Sub

    ''' <summary>
    ''' Appends a "label;value" row to Statisticscontent for every edit item, skipping a null list,
    ''' null items and items with an empty label; it relies on SetStatContent having created and
    ''' cleared that list beforehand.
    ''' </summary>
    Private Sub AddEditVisuItems(ByVal ListEditVisuItems As clsDeviceBCU560.clsListEditVisuItems)
        Dim appendix As String = ""

        If IsNothing(ListEditVisuItems) = False Then
            Dim k As Integer
            For k = 0 To ListEditVisuItems.GetAnz - 1
                If IsNothing(ListEditVisuItems.EditVisuItems(k)) = False Then
                    appendix = ListEditVisuItems.EditVisuItems(k).Label.Text
                    If appendix <> "" Then
                        appendix = appendix & ";" & ListEditVisuItems.EditVisuItems(k).Edit.Text
                        myDevice.Statisticscontent.Add(appendix)
                    End If
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Both protocol lists are rebuilt from the current controls before the event is raised, so
    ''' handlers always see up-to-date text.
    ''' </summary>
    Private Sub BtnSaveStat_Click(sender As Object, e As EventArgs) Handles BtnSaveStat.Click
        SetParaContent()
        SetStatContent()
        RaiseEvent frmSaveProtocol(0, 4, 0, 0)
    End Sub

    ''' <summary>
    ''' Acts as a one-shot: the first tick stops this timer and also TimerProzesswerte.
    ''' </summary>
    Private Sub TimerServices_Tick(sender As Object, e As EventArgs) Handles TimerServices.Tick
        If TimerServices.Enabled Then
            TimerServices.Enabled = False
            TimerProzesswerte.Enabled = False
        End If
    End Sub

#End Region


    ''' <summary>
    ''' Only the device identified by IdentNr 0 and SerialNr 1 gets the editable hardware
    ''' configuration controls.
    ''' </summary>
    Private Sub frmDeviceBCU560_Shown(sender As Object, e As EventArgs) Handles Me.Shown


        If myDevice.Identification.IdentNr = 0UL And myDevice.Identification.SerialNr = 1UL Then
            Me.CbBxHWPara2.Enabled = True
            Me.CbBxHWPara3.Enabled = True
            Me.CbBxHWPara4.Enabled = True
            Me.CbBxHWPara5.Enabled = True
            Me.CbBxHWPara6.Enabled = True
            Me.CbBxHWPara7.Enabled = True
            ' Until hardware parameters have been loaded from the project, only the Parameters tab
            ' with its Extras page remains visible and every selection is cleared, forcing a
            ' hardware choice first.
            If myDevice.K5HWParas.ProjectdataLoaded = False Then
                TC.TabPages.Clear()
                TC.TabPages.Add(Parameters)
                TCParameter.TabPages.Clear()
                TCParameter.TabPages.Add(TbPgExtras)
                LblHWParasStr.Text = ""
                TxtBxHWPara1.Text = myDevice.Identification.HWVariante
                CbBxHWPara2.SelectedIndex = -1
                CbBxHWPara3.SelectedIndex = -1
                CbBxHWPara4.SelectedIndex = -1
                CbBxHWPara5.SelectedIndex = -1
                CbBxHWPara6.SelectedIndex = -1
                CbBxHWPara7.SelectedIndex = -1
                ' Defaults the firmware choice to the last list entry.
                CbBxFW.SelectedIndex = CbBxFW.Items.Count - 1
                MessageBox.Show("Please select Hardware-configuration.")
            End If
            CbBxFW.Visible = True
            LblFw.Visible = True
            BtnHWConfig.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Stores the chosen hardware configuration and firmware, restores the hidden tabs, resets the
    ''' parameters to defaults if certain hardware values changed, and writes everything to a
    ''' ".devt" project file.
    ''' </summary>
    Private Sub BtnHWConfig_Click(sender As Object, e As EventArgs) Handles BtnHWConfig.Click

        If CbBxFW.SelectedIndex < 0 Then CbBxFW.SelectedIndex = CbBxFW.Items.Count - 1
        Try
            ' Any hardware combo box still without a selection gets the focus and aborts the
            ' handler; controlX is Object, so SelectedIndex and focus are late-bound calls.
            For Each controlX As Object In GrpBxHWParas.Controls
                If TypeOf controlX Is ComboBox Then
                    If controlX.SelectedIndex = -1 Then
                        controlX.focus()
                        Exit Sub
                    End If
                End If
            Next
        Catch ex As Exception
            Exit Sub
        End Try

        HWParas_from_dlg()
        Dim ParaChanged As Boolean = False
        Dim index As Int32

        ' Only info numbers 3827 and 3828 are compared before ProjectData is overwritten below, so
        ' a change in either is what triggers the parameter reset later.
        index = myDevice.K5HWParas.GetIndex(3827)
        If myDevice.K5HWParas.ViewItemInfonumber(index).ProjectData <> myDevice.K5HWParas.ViewItemInfonumber(index).Writedata Then ParaChanged = True
        index = myDevice.K5HWParas.GetIndex(3828)
        If myDevice.K5HWParas.ViewItemInfonumber(index).ProjectData <> myDevice.K5HWParas.ViewItemInfonumber(index).Writedata Then ParaChanged = True

        ' The dialog values become the hardware project data, and ConvertLoadedData is then run on
        ' them.
        For i As Integer = 0 To myDevice.K5HWParas.ViewItemInfonumber.Length - 1
            myDevice.K5HWParas.ViewItemInfonumber(i).ProjectData = myDevice.K5HWParas.ViewItemInfonumber(i).Writedata
        Next

        myDevice.ConvertLoadedData(myDevice.K5HWParas)

        'update myDevice.Identification.FWString
        Dim FW_org As String
        Dim FW_New As String
        ' For an eight-character firmware entry, its 4th and 5th characters replace the 3rd and
        ' 4th characters of FWString, e.g. entry "abcdefgh" and FWString "WXYZUV" give "WXdeUV";
        ' FWString needs at least four characters for Remove(4, 2) to succeed.
        FW_org = myDevice.Identification.FWString
        FW_New = CbBxFW.Items(CbBxFW.SelectedIndex).ToString
        FW_New = FW_New.Remove(0, 3)
        FW_New = FW_New.Remove(2, 3)
        FW_org = FW_org.Insert(2, FW_New)
        FW_org = FW_org.Remove(4, 2)

        myDevice.Identification.FWString = FW_org
        ' Re-inserts only the tabs that the Shown handler removed, at fixed positions, so the
        ' usual tab order returns.
        If TC.TabPages.IndexOf(ProcessValues) < 0 Then TC.TabPages.Insert(0, ProcessValues)
        If TC.TabPages.IndexOf(Statistics) < 0 Then TC.TabPages.Insert(2, Statistics)

        If TCParameter.TabPages.IndexOf(TbPgBrenner) < 0 Then TCParameter.TabPages.Insert(0, TbPgBrenner)
        If TCParameter.TabPages.IndexOf(TbPgLimits) < 0 Then TCParameter.TabPages.Insert(1, TbPgLimits)
        If TCParameter.TabPages.IndexOf(TbPgAir) < 0 Then TCParameter.TabPages.Insert(2, TbPgAir)
        If TCParameter.TabPages.IndexOf(TbPgCommon) < 0 Then TCParameter.TabPages.Insert(3, TbPgCommon)

        ShowHWParas()
        ProgBarParas.Visible = False
        ProgBarParas.Value = 0
        ' The parameter set is rebuilt from defaults and adopted as project data only when the
        ' hardware values checked above changed.
        If ParaChanged Then
            set_default_Paras()
            Paras_from_dlg()
            For i As Integer = 0 To myDevice.K5Paras.ViewItemInfonumber.Length - 1
                myDevice.K5Paras.ViewItemInfonumber(i).ProjectData = myDevice.K5Paras.ViewItemInfonumber(i).Writedata
            Next
            myDevice.ConvertLoadedData(myDevice.K5Paras)
        End If

        'Save value to Projectfile
        Dim ProjectFolder As String
        ProjectFolder = myDevice.Identification.sProjectFolder
        If My.Computer.FileSystem.DirectoryExists(ProjectFolder) Then
            ' This path uses the ".devt" extension, not the ".dev" used by the parameter save
            ' button.
            ProjectFolder = ProjectFolder + "\" + myDevice.Identification.sDeviceKey + ".devt"
            myDevice.SaveContent(ProjectFolder)
            myDevice.K5Paras.ProjectdataLoaded = True
            Disable_enable_buttons()

            MessageBox.Show(msg("msgFileSaved"))
        Else
            MessageBox.Show(msg("msgSavProFirst"))
        End If

    End Sub

    ''' <summary>
    ''' Shows or hides the TC and air parameter tabs according to codes in the window title after
    ''' its first "(", and always removes the Debug and bus module tabs.
    ''' </summary>
    Private Sub DynamicTabs()

        Dim Keys() As String
        If TC.TabPages.IndexOf(Debug) > -1 Then TC.TabPages.Remove(Debug)
        If TCParameter.TabPages.IndexOf(TbPgBusmodul) > -1 Then TCParameter.TabPages.Remove(TbPgBusmodul)

        ' Splits at the first "(" into at most two parts; the title must contain "(" or Keys(1)
        ' does not exist.
        Keys = Split(Me.Text, "(", 2)

        ' A code counts only when found after the first character of that text, e.g. "BCU560 C1
        ' F0)" inserts the TC tab and removes the air tab; with neither C0 nor C1 present the TC
        ' tab is left as it is.
        If Keys(1).IndexOf("C0") > 0 Then
            'No TC
            If TCParameter.TabPages.IndexOf(TbPgTC) > -1 Then TCParameter.TabPages.Remove(TCParameter.TabPages.Item(TCParameter.TabPages.IndexOf(TbPgTC)))
        End If
        If Keys(1).IndexOf("C1") > 0 Then
            'With TC
            If TCParameter.TabPages.IndexOf(TbPgTC) < 0 Then TCParameter.TabPages.Insert(3, TbPgTC)
        End If
        If Keys(1).IndexOf("F0") > 0 Then
            'No Air injection
            If TCParameter.TabPages.IndexOf(TbPgAir) > -1 Then TCParameter.TabPages.Remove(TCParameter.TabPages.Item(TCParameter.TabPages.IndexOf(TbPgAir)))
        End If
        If Keys(1).IndexOf("F1") > 0 Or Keys(1).IndexOf("F2") > 0 Then
            'Air injection
            If TCParameter.TabPages.IndexOf(TbPgAir) < 0 Then TCParameter.TabPages.Insert(2, TbPgAir)
        End If

        ' Runs after the tab changes so the variant display and disabling see the final tab set.
        DisplayVariantParameters()
        DisableParas()
    End Sub
    ''' <summary>
    ''' Setting AutoSize to False and back to True re-applies auto-sizing after every text change
    ''' instead of relying on the property already being True.
    ''' </summary>
    Private Sub RTBxAnzeige_TextChanged(sender As Object, e As EventArgs) Handles RTBxAnzeige.TextChanged
        RTBxAnzeige.AutoSize = False
        RTBxAnzeige.AutoSize = True
    End Sub

End Class
