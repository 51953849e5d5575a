''' <summary>One test per job of the UVC plug-in, through tool, device, DeviceLink and form.</summary>
Public Class JobTests

    <Fact>
    Public Sub J0_ToolOffersTheUVC_AndRecognisesItsFirmware()
        ' Variant 0 is UVC. The firmware string KS01AD071B yields a device under the NC_Sensor_UVC
        ' key, another string yields Nothing, and a new variant 0 device carries KS01AD071A.
        Dim tool As New clsDeviceTool
        Assert.Equal("UVC", tool.Info.Variants(0).Name)
        Dim found As iDeviceTool.s_Variant
        Assert.NotNull(tool.GetNewDeviceByIdent(New clsIdentifikation With {.FWString = "KS01AD071B"}, found))
        Assert.Equal("NC_Sensor_UVC", found.key)
        Assert.Null(tool.GetNewDeviceByIdent(New clsIdentifikation With {.FWString = "KS01AA560A"}, found))
        Assert.Equal("KS01AD071A", tool.GetNewDevice(0).Identification.FWString)
    End Sub

    <Fact>
    Public Sub J1_J8a_GoingOnlineReadsTheHWParameters_AndClosingTellsTheHost()
        Using b As New Bench
            ' Right after construction, the HW parameter label must list info 3167 with value 1.
            Assert.Contains("3167: 1", b.Ctl(Of Label)("LblHWParasStr").Text)
            b.Frm.Close()
            Assert.Contains("frmClosing 1", b.HostCalls)
        End Using
    End Sub

    <Fact>
    Public Sub J2_LiveValuesAreShown()
        Using b As New Bench
            ' Once the flame intensity bar reaches 75, the other live values are checked without
            ' further waits: operating status index 11, device status 3, mains voltage 230 and
            ' temperature 23.
            Assert.True(Bench.Until(Function() b.Ctl(Of ProgressBar)("pgbFlameIntense").Value = 75))
            Assert.Equal(11, b.Ctl(Of ComboBox)("cbBxBetriebsStatus").SelectedIndex)
            Assert.Equal("3", b.Ctl(Of ComboBox)("CbbxGeraeteStatus").Text)
            Assert.Equal(230, b.Dev.K1Data.Netzspannung)
            Assert.Equal(23, b.Dev.K1Data.Temperature)
        End Using
    End Sub

    <Fact>
    Public Sub J4_ReadingTheParameterTabShowsTheShutdownThreshold()
        Using b As New Bench
            ' Only the tab is shown and no button is clicked: showing the parameter page reads
            ' P4366. The parameter text must also contain the form's title.
            b.ShowTab("TbPgParameters")
            Assert.True(Bench.Until(Function() b.Ctl(Of ComboBox)("cbbxP4366").Text = "30"))
            Assert.Contains(b.Frm.Text, b.Dev.ParameterContent)
        End Using
    End Sub

    <Fact>
    Public Sub J5_WritingTheThresholdWritesItAndItsChecksum()
        Using b As New Bench
            b.Click("BtnParasRead")
            Assert.True(Bench.Until(Function() b.Ctl(Of ComboBox)("cbbxP4366").Text = "30"))
            ' The combo box index is written unchanged: index 4 arrives in info 4366 as 4. The
            ' checksum info 3153 must be non-zero, with programming mode left.
            b.Ctl(Of ComboBox)("cbbxP4366").SelectedIndex = 4
            b.ClickAndWaitFor("BtnParasWrite", "Die Daten wurden übertragen.")
            Assert.Equal(CUShort(4), b.Link.Info(4366))
            Assert.NotEqual(CUShort(0), b.Link.Info(3153))
            Assert.False(b.Link.ProgMode)
        End Using
    End Sub

    <Fact>
    Public Sub J7_J18_ProjectFileSaveAndLoad()
        Using b As New Bench
            b.ShowTab("TbPgParameters")
            Assert.True(Bench.Until(Function() b.Ctl(Of ComboBox)("cbbxP4366").Text = "30"))
            Dim file = IO.Path.Combine(b.Dev.Identification.sProjectFolder, "uvc1.dev")
            ' An older project file, longer than what is saved now, is overwritten.
            IO.File.WriteAllLines(file, Enumerable.Repeat("[Parameter]", 20))
            ' Index 5 is saved and index 0 set, and loading must bring back 70, the text of index
            ' 5. A second device loading the same file must see 5 as the project value of its
            ' first K5 view item.
            b.Ctl(Of ComboBox)("cbbxP4366").SelectedIndex = 5
            b.ClickAndWaitFor("BtnSave", "Die Daten wurden im Projekt gespeichert.")
            b.Ctl(Of ComboBox)("cbbxP4366").SelectedIndex = 0
            b.Click("BtnLoad")
            Assert.Equal("70", b.Ctl(Of ComboBox)("cbbxP4366").Text)
            Dim other As iDevice = b.Tool.GetNewDevice(0)
            Assert.Equal(e_ErrorType.SUCCESS, other.LoadContent(file))
            Assert.Equal(CUShort(5), CType(other, clsDeviceUVC).K5Paras.ViewItemInfonumber(0).ProjectData)
            ' Statistics are in no project file, so reading them makes no difference to it.
            b.Click("BtnReadUserStat")
            ' Edit returns Nothing until item 3501 exists, so the wait stays false rather than
            ' failing; afterwards CompareContent must return True.
            Assert.True(Bench.Until(Function() Edit(b.Dev.UserStatEdit, 3501) = "4"))
            Assert.True(b.Dev.CompareContent)
        End Using
    End Sub

    <Fact>
    Public Sub J8b_OfflineDeviceIsConfiguredAndSavedInTheProject()
        Using b As New Bench(online:=False)
            Assert.True(Bench.Until(Function() b.Messages.Contains("Die Datei wurde gespeichert.")))
            Assert.Contains("3167;1", IO.File.ReadAllLines(IO.Path.Combine(b.Dev.Identification.sProjectFolder, "uvc1.dev")))
            Assert.Equal(3, b.Ctl(Of TabControl)("TC").TabPages.Count)
            Assert.True(b.Ctl(Of Button)("BtnLoad").Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub J9_ChangePIN()
        Using b As New Bench
            ' No current PIN is entered here; the new PIN given twice is enough for 4321 to reach
            ' info 3154 and for the box to be cleared.
            b.Ctl(Of TextBox)("TxtBxNewPIN").Text = "4321"
            b.Ctl(Of TextBox)("TxtBxNewPIN2").Text = "4321"
            b.Click("BtnChangePIN")
            Assert.True(Bench.Until(Function() b.Ctl(Of TextBox)("TxtBxNewPIN").Text = ""))
            Assert.Equal(CUShort(4321), b.Link.Info(3154))
        End Using
    End Sub

    <Fact>
    Public Sub J10_J18_OperatorStatistics()
        Using b As New Bench
            b.Click("BtnReadUserStat")
            ' Statistics, time counters, counters and maximum values all come from one read. Both
            ' the max value state and the time counter state must end in ReadingErrorsReady.
            Assert.True(Bench.Until(Function() Edit(b.Dev.UserStatEdit, 3501) = "4" And Edit(b.Dev.UserTimeCntEdit, 4372) = "5"))
            Assert.Equal("12", Edit(b.Dev.UserCounterEdit, 3756))
            Assert.Equal("40", Edit(b.Dev.UserMaxValueEdit, 4393))
            Assert.Equal({clsDeviceUVC.eStateStat.ReadingErrorsReady, clsDeviceUVC.eStateStat.ReadingErrorsReady}, {b.Dev.StateUserMaxValue, b.Dev.StateUserTimeCnt})
            ' The label joins number and text with a semicolon, and StatisticsContent appends the
            ' value the same way: 01;Fremdlicht;4.
            Assert.Equal("01;Fremdlicht", b.Dev.UserStatEdit.EditVisuItems(b.Dev.UserStatEdit.GetItemNdx(3501)).Label.Text)
            Assert.Contains("01;Fremdlicht;4", b.Dev.StatisticsContent)
        End Using
    End Sub

    <Fact>
    Public Sub J11_TotalStatistics()
        Using b As New Bench
            b.Click("BtnReadStat")
            ' The total lists are checked like the operator ones: 7 and 28 are awaited, and 120
            ' and 45 are read afterwards.
            Assert.True(Bench.Until(Function() Edit(b.Dev.RalravioStatEdit, 3201) = "7" And Edit(b.Dev.TimeCntEdit, 4370) = "28"))
            Assert.Equal("120", Edit(b.Dev.RalravioCounterEdit, 3456))
            Assert.Equal("45", Edit(b.Dev.MaxValueEdit, 4390))
            Assert.Equal({clsDeviceUVC.eStateStat.ReadingErrorsReady, clsDeviceUVC.eStateStat.ReadingErrorsReady}, {b.Dev.StateMaxValue, b.Dev.StateTimeCnt})
        End Using
    End Sub

    <Fact>
    Public Sub J12_ResetOperatorStatistics()
        Using b As New Bench
            b.Click("BtnResetUserStat")
            ' User and total resets share the K8 request &H8017, with 1 here for the operator
            ' statistics and 0 in J13 for the totals. Each reset keeps the other group's item, 7
            ' or 4.
            Assert.True(Bench.Until(Function() b.Link.Requests.Contains("K8 &H8017 1 0") And b.Dev.StateUserStatRW = clsDeviceUVC.eStatePara.None))
            Assert.Equal(CUShort(0), b.Link.Info(3501))
            Assert.Equal(CUShort(7), b.Link.Info(3201))
        End Using
    End Sub

    <Fact>
    Public Sub J13_ResetTotalStatistics()
        ' J13 runs in DeveloperRole, the role in which J17 finds btnResetStat visible.
        Using b As New Bench(role:=e_UserRole.DeveloperRole)
            b.Click("btnResetStat")
            Assert.True(Bench.Until(Function() b.Link.Requests.Contains("K8 &H8017 0 0") And b.Dev.StateStatRW = clsDeviceUVC.eStatePara.None))
            Assert.Equal(CUShort(0), b.Link.Info(3201))
            Assert.Equal(CUShort(4), b.Link.Info(3501))
        End Using
    End Sub

    <Fact>
    Public Sub J14_ErrorHistoryWithDiagnosis()
        Using b As New Bench
            ' Showing the history page reads it: current operating hours 1234 and entry 2's hour
            ' 300 are awaited, and stream 4 must still be requested only once.
            b.ShowTab("BtnReadHistorie")
            Assert.True(Bench.Until(Function() b.Ctl(Of TextBox)("TxtBxHistAktBetriebstd").Text = "1234" And b.Ctl(Of TextBox)("TxtBxErrorHour2").Text = "300"))
            Assert.StartsWith("02;", b.Ctl(Of TextBox)("TxtBxError1").Text)
            Assert.Equal("120", b.Ctl(Of TextBox)("TxtBxErrorHour1").Text)
            Assert.Equal(1, b.Link.Requests.Where(Function(r) r = "K9L 4").Count)
            b.Click("BtnDiag1")
            ' BtnDiag1 fills LstBxErrorInputs1 with the inputs and TxtBxDiagErrorcode2 with the
            ' code text.
            Assert.Equal("(1) Ofenstart ON", b.Ctl(Of ListBox)("LstBxErrorInputs1").Items(0))
            Assert.Equal("M: 3 FC: 2", b.Ctl(Of TextBox)("TxtBxDiagErrorcode2").Text)
        End Using
    End Sub

    <Fact>
    Public Sub J15_ResetHistory()
        Using b As New Bench
            b.Click("BtnResetHistorie")
            ' The history reset sends K8 &HB6D 0 0, clears entry 1 to -- and zeroes info 3458 on
            ' the link.
            Assert.True(Bench.Until(Function() b.Link.Requests.Contains("K8 &HB6D 0 0") And b.Ctl(Of TextBox)("TxtBxError1").Text = "--"))
            Assert.Equal(CUShort(0), b.Link.Info(3458))
        End Using
    End Sub

    <Fact>
    Public Sub J16_FlameHistoryChart()
        Using b As New Bench
            b.Click("btnUpdate")
            Dim points = b.Ctl(Of System.Windows.Forms.DataVisualization.Charting.Chart)("Chart_FlameHist").Series("SerieOutpHist").Points
            ' The points collection is taken once and polled until btnUpdate has filled 70 points;
            ' the second point must be 13.
            Assert.True(Bench.Until(Function() points.Count = 70))
            Assert.Equal(13.0, points(1).YValues(0))
        End Using
    End Sub

    <Fact>
    Public Sub J3_K1LoggerRecordsSavesAndReloadsTheLiveValues()
        Using b As New Bench
            ' -10 °C (raw 2632 tenths of kelvin)
            b.Link.Frames(1)(5) = &H48 : b.Link.Frames(1)(6) = &HA
            b.Click("btnK1Logger")
            Dim logger = Application.OpenForms.OfType(Of frmK1Logger).Single
            Dim curves = CType(logger.Controls.Find("CheckedListBox1", True)(0), CheckedListBox)
            ' Only curve 5 is ticked and selected before btnStart begins the recording.
            curves.SetItemChecked(5, True)
            curves.SelectedIndex = 5
            Dim btn = Function(name As String) CType(logger.Controls.Find(name, True)(0), Button)
            btn("btnStart").PerformClick()
            Dim live = CType(logger.Controls.Find("ChartK1Logger", True)(0), System.Windows.Forms.DataVisualization.Charting.Chart)
            Assert.True(Bench.Until(Function() live.Series("Stromsignal (out)").Points.Count > 2))
            Assert.Equal(75.0, live.Series("Stromsignal (out)").Points(0).YValues(0))
            ' A second click on btnStart stops the recording, after which writeToFile must be 4.
            btn("btnStart").PerformClick()
            Assert.Equal(4, b.Dev.writeToFile)
            ' FileName is the path the bench gives the save dialog.
            b.FileName = IO.Path.Combine(b.Dev.Identification.sProjectFolder, "log.csv")
            btn("btnSave").PerformClick()
            Assert.True(Bench.Until(Function() IO.File.Exists(b.FileName) AndAlso IO.File.ReadAllLines(b.FileName).Length > 2))
            ' The second line of the CSV ends with the live values, among them 230, 3, 11 and 75
            ' as in J2, and the -10 set above.
            Assert.EndsWith(";230;3;11;-10;0;1;1;75;70;1;1;0;", IO.File.ReadAllLines(b.FileName)(1))
            ' Loading the file refills the chart: the first points of the current, UV signal and
            ' temperature series must be 75, 70 and -10.
            btn("btnLoad").PerformClick()
            Assert.True(Bench.Until(Function() live.Series("UV-Signal (Sensor)").Points.Count > 0))
            Assert.Equal(75.0, live.Series("Stromsignal (out)").Points(0).YValues(0))
            Assert.Equal(70.0, live.Series("UV-Signal (Sensor)").Points(0).YValues(0))
            Assert.Equal(-10.0, live.Series("Temperatur").Points(0).YValues(0))
        End Using
    End Sub

    <Fact>
    Public Sub J17_SaveStatisticsProtocol()
        Using b As New Bench
            b.Click("BtnReadUserStat")
            Assert.True(Bench.Until(Function() Edit(b.Dev.UserStatEdit, 3501) = "4"))
            b.FileName = IO.Path.Combine(b.Dev.Identification.sProjectFolder, "protocol.txt")
            b.Click("BtnSaveStat")
            Assert.True(Bench.Until(Function() IO.File.Exists(b.FileName)))
            Assert.Contains("01;Fremdlicht;4", IO.File.ReadAllLines(b.FileName))
        End Using
    End Sub

    <Fact>
    Public Sub J17_InRole8SaveResetAndProgressSitSideBySide()
        Using b As New Bench(role:=e_UserRole.DeveloperRole)
            b.ShowTab("BtnSaveStat")
            Assert.True(b.Ctl(Of Button)("btnResetStat").Visible)
            ' Each rectangle may intersect only itself, so the read, save and reset buttons and
            ' the progress bar must not overlap.
            Dim row = {"BtnReadStat", "BtnSaveStat", "btnResetStat", "ProgressBarStat"}.Select(Function(n) b.Ctl(Of Control)(n).Bounds).ToArray
            Assert.All(row, Sub(r) Assert.Equal(1, row.Count(Function(o) o.IntersectsWith(r))))
        End Using
    End Sub

    ''' <summary>
    ''' Returns Nothing for an info number not yet in the list, so a wait on it stays false instead
    ''' of indexing with -1.
    ''' </summary>
    Private Shared Function Edit(list As clsDeviceUVC.clsListEditVisuItems, infoNr As UShort) As String
        Dim ndx = list.GetItemNdx(infoNr)
        Return If(ndx < 0, Nothing, list.EditVisuItems(ndx).Edit.Text)
    End Function
End Class
