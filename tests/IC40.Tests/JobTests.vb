''' <summary>One test per job of the IC40 plug-in, through tool, device, DeviceLink and form.</summary>
Public Class JobTests

    ''' <summary>
    ''' Only the first variant is checked by name. GetNewDeviceByIdent must return a device and fill
    ''' found with the Actor_IC40 key for the IC40 firmware string, and must return Nothing for
    ''' another device's firmware string.
    ''' </summary>
    <Fact>
    Public Sub E1_ToolHasTheIC40Variant_AndKnowsItsIdent()
        Dim tool As New clsDeviceTool
        Assert.Equal("IC40", tool.Info.Variants(0).Name)
        Dim found As iDeviceTool.s_Variant
        Assert.NotNull(tool.GetNewDeviceByIdent(New clsIdentifikation With {.FWString = "KS01IC401A"}, found))
        Assert.Equal("Actor_IC40", found.key)
        ' found is reused here and not checked again; only the Nothing result matters for the
        ' foreign firmware string.
        Assert.Null(tool.GetNewDeviceByIdent(New clsIdentifikation With {.FWString = "KS01AD071A"}, found))
    End Sub

    <Fact>
    Public Sub E2_E3_GoingOnlineReadsTheHWParameters_ClosingTellsTheHost()
        ' The label is read right after construction with no wait, so the HW parameters must
        ' already be in place once Bench is built. Closing the form must then leave a frmClosing
        ' call in the host's log.
        Using b As New Bench
            Assert.Equal("IC40 E0 A 2 leer A leer leer", b.Ctl(Of Label)("LblHWParasStr").Text)
            b.Frm.Close()
            Assert.Contains("frmClosing 1", b.HostCalls)
        End Using
    End Sub

    <Fact>
    Public Sub J1_LiveProcessValuesAreShown()
        ' The live values are only checked once the text box has filled. The doubles are compared
        ' to three decimal places, and the text shows 45.6 with a point.
        Using b As New Bench
            Assert.True(Bench.Until(Function() b.Ctl(Of TextBox)("txtBxIstPosProz").Text <> ""))
            Assert.Equal(45.6, b.Dev.IC40Data.IstPos, 3)
            Assert.Equal(12.3, b.Dev.IC40Data.AnaIn, 3)
            Assert.Equal(23.5, b.Dev.IC40Data.Temperature, 3)
            Assert.Equal("45.6", b.Ctl(Of TextBox)("txtBxIstPosProz").Text)
        End Using
    End Sub

    <Fact>
    Public Sub J6_ReadParameters_FillsTheControlsInUserUnits()
        Using b As New Bench
            b.Click("BtnParasRead")
            Assert.True(Bench.Until(Function() b.Ctl(Of TextBox)("txtBxHigh").Text = "95"))
            ' Val reads only the leading number, so the check passes whatever text follows the 8
            ' in this box.
            Assert.Equal(8, Val(b.Ctl(Of TextBox)("txtBxOpen").Text))
            Assert.Equal("3000000", b.Ctl(Of TextBox)("txtBxLimitRelay").Text)
            ' Index 6 is the behaviour entry read back, and txtBxHigh must stay visible with it.
            Assert.Equal(6, b.Ctl(Of ComboBox)("cbBxOpBehave").SelectedIndex)
            Assert.True(b.Ctl(Of TextBox)("txtBxHigh").Visible)
        End Using
    End Sub

    <Fact>
    Public Sub J7_WriteParameters_WritesTheChangeAndItsChecksum()
        Using b As New Bench
            b.Click("BtnParasRead")
            b.WaitIdle()
            ' The 95 read back is changed to 90, so the write has a change to send.
            b.Ctl(Of TextBox)("txtBxHigh").Text = "90"
            b.ClickAndWaitFor("BtnParasWrite", "Daten übertragen")
            ' The user value is stored times 100, so 90 arrives in info 4453 as 9000. Info 3153,
            ' which the test name calls the checksum, must be non-zero afterwards.
            Assert.Equal(CUShort(9000), b.Link.Info(4453))
            Assert.NotEqual(CUShort(0), b.Link.Info(3153))
            ' The write must leave programming mode on the link again.
            Assert.False(b.Link.ProgMode)
        End Using
    End Sub

    <Fact>
    Public Sub J10_Behaviour25ShowsTheSecondCurve()
        Using b As New Bench
            b.Click("BtnParasRead")
            b.WaitIdle()
            ' The curve check box is ticked first. Index 17 is the entry the test name calls
            ' behaviour 25, eight above its index, as index 13 is written as 21 in RuleTests.
            b.Ctl(Of CheckBox)("ckBxShowCurve").Checked = True
            b.Ctl(Of ComboBox)("cbBxOpBehave").SelectedIndex = 17
            Dim chart = b.Ctl(Of DataVisualization.Charting.Chart)("BVCurve1")
            Assert.Equal(5, chart.Series("Curve2").Points.Count)
            Assert.Equal(90.0, CDbl(chart.Series("Curve2").Points(4).YValues(0)))
        End Using
    End Sub

    <Fact>
    Public Sub J11_J12_SaveToProject_ThenLoadBringsTheValuesBack()
        Using b As New Bench
            b.Click("BtnParasRead")
            b.WaitIdle()
            b.Ctl(Of TextBox)("txtBxMid").Text = "33"
            b.ClickAndWaitFor("BtnSave", "Parameter im Projekt gespeichert")
            Assert.Contains("4455;3300", IO.File.ReadAllText(b.Dev.Identification.sProjectFolder & "\dev1.dev"))
            b.Ctl(Of TextBox)("txtBxMid").Text = "1"
            ' BtnLoad is not waited for: the 33 must be back as soon as the click returns.
            b.Click("BtnLoad")
            Assert.Equal("33", b.Ctl(Of TextBox)("txtBxMid").Text)
        End Using
    End Sub

    <Fact>
    Public Sub J13_ImportEPC_NeedsItsTemplateBesideTheProgram()
        Using b As New Bench
            ' Without the EPCt.dev template the import stops with its message and must not leave
            ' the temporary dev1_tmp.dev behind.
            b.ClickAndWaitFor("btnImport", "Vorlage EPCt.dev nicht gefunden")
            Assert.False(IO.File.Exists(b.Dev.Identification.sProjectFolder & "\dev1_tmp.dev"))
        End Using
    End Sub

    <Fact>
    Public Sub J14_ReadHWParameters_ShowsTheNewHardware()
        Using b As New Bench
            ' Info 4443 is set to 0 on the link before reading, so index 0 in CbBxHWPara3 shows
            ' the value read after the change.
            b.Link.Info(4443) = 0
            b.Click("BtnReadHWParas")
            Assert.True(Bench.Until(Function() b.Ctl(Of ComboBox)("CbBxHWPara3").SelectedIndex = 0))
        End Using
    End Sub

    <Fact>
    Public Sub J15_WriteHWParameters_WritesTheChoice_AndTellsTheHost()
        Using b As New Bench
            b.Ctl(Of ComboBox)("CbBxHWPara4").SelectedIndex = 3
            b.Click("BtnWriteHWParas")
            ' The host message is awaited first; the written 3 in info 4444, the non-zero info
            ' 3175 and the closed programming mode are checked after it.
            Assert.True(Bench.Until(Function() b.HostCalls.Contains("HW_PARAS_CHANGED")))
            Assert.Equal(CUShort(3), b.Link.Info(4444))
            Assert.NotEqual(CUShort(0), b.Link.Info(3175))
            Assert.False(b.Link.ProgMode)
        End Using
    End Sub

    <Fact>
    Public Sub J16_ChangePIN_WritesTheNewPIN()
        Using b As New Bench
            b.Ctl(Of TextBox)("TxtBxPIN").Text = "1234"
            b.Ctl(Of TextBox)("TxtBxNewPIN").Text = "4321"
            b.Ctl(Of TextBox)("TxtBxNewPIN2").Text = "4321"
            ' The handler is called by name instead of clicking. The wait needs both the PIN 4321
            ' in info 3154 and the cleared new-PIN box.
            b.CallHandler("BtnChangePIN_Click")
            Assert.True(Bench.Until(Function() b.Link.Info(3154) = 4321 And b.Ctl(Of TextBox)("TxtBxNewPIN").Text = ""))
        End Using
    End Sub

    <Fact>
    Public Sub J17_J25_ReadUserStatistics_AndTheMaintenanceCounts()
        Using b As New Bench
            b.Click("BtnReadUserStat")
            ' One button reads both lists, so the wait covers user statistics item 3501 and
            ' counter item 4539 before their edit texts are checked.
            Assert.True(Bench.Until(Function() b.Dev.UserStatEdit.ItemAvail(3501) AndAlso b.Dev.UserCounterEdit.ItemAvail(4539)))
            b.WaitIdle()
            Assert.Equal("4", b.Dev.UserStatEdit.EditVisuItems(b.Dev.UserStatEdit.GetItemNdx(3501)).Edit.Text)
            Assert.Equal("800", b.Dev.UserCounterEdit.EditVisuItems(b.Dev.UserCounterEdit.GetItemNdx(4539)).Edit.Text)
            ' The warning count box txtBxWarn21Cnt must show the same 800 as counter item 4539.
            Assert.True(Bench.Until(Function() b.Ctl(Of TextBox)("txtBxWarn21Cnt").Text = "800"))
        End Using
    End Sub

    <Fact>
    Public Sub J18_ResetUserStatistics_ClearsThemInTheDevice()
        Using b As New Bench
            b.Click("BtnResetUserStat")
            ' Resetting the user statistics zeroes item 3501 in the device, while total statistics
            ' item 3201 keeps its 9.
            Assert.True(Bench.Until(Function() b.Link.Info(3501) = 0))
            Assert.Equal(CUShort(9), b.Link.Info(3201))
        End Using
    End Sub

    <Fact>
    Public Sub J19_ReadTotalStatistics()
        Using b As New Bench
            b.Click("BtnReadStat")
            ' The wait covers both Ralravio lists, since their edit texts are only checked once
            ' each item is available.
            Assert.True(Bench.Until(Function() b.Dev.RalravioStatEdit.ItemAvail(3201) AndAlso b.Dev.RalravioCounterEdit.ItemAvail(3456)))
            b.WaitIdle()
            Assert.Equal("9", b.Dev.RalravioStatEdit.EditVisuItems(b.Dev.RalravioStatEdit.GetItemNdx(3201)).Edit.Text)
            Assert.Equal("12", b.Dev.RalravioCounterEdit.EditVisuItems(b.Dev.RalravioCounterEdit.GetItemNdx(3456)).Edit.Text)
        End Using
    End Sub

    <Fact>
    Public Sub J20_ResetTotalStatistics_IsPickedUpByTheForm()
        Using b As New Bench
            ' This mirrors J18: the total reset zeroes item 3201 and leaves user item 3501 at 4.
            ' StateStatRW must be back at None once the form is idle.
            b.CallHandler("btnResetStat_Click")
            Assert.True(Bench.Until(Function() b.Link.Info(3201) = 0))
            b.WaitIdle()
            Assert.Equal(clsDeviceIC40.eStatePara.None, b.Dev.StateStatRW)
            Assert.Equal(CUShort(4), b.Link.Info(3501))
        End Using
    End Sub

    <Fact>
    Public Sub J21_SaveProtocol_HandsTheContentToTheHost()
        Using b As New Bench
            ' No file is written here. SAVE_PROTOCOL_FILE goes to the host, and StatisticsContent
            ' must hold a line starting with History0;.
            b.Click("BtnSaveStat")
            Assert.Contains("SAVE_PROTOCOL_FILE", b.HostCalls)
            Assert.Contains(b.Dev.StatisticsContent, Function(s) s.StartsWith("History0;"))
        End Using
    End Sub

    <Fact>
    Public Sub J22_J23_ReadHistory_AndItsDiagnosis()
        Using b As New Bench
            b.Click("BtnReadHistorie")
            ' History entry 1 shows error 7 at hour 1500. BtnDiag1 then fills TxtBxDiagErrorcode2
            ' and the input list LstBxErrorInputs2.
            Assert.True(Bench.Until(Function() b.Ctl(Of TextBox)("TxtBxError1").Text = "7"))
            Assert.Equal("1500", b.Ctl(Of TextBox)("TxtBxErrorHour1").Text)
            b.Click("BtnDiag1")
            Assert.Equal("M: 3 FC: 18", b.Ctl(Of TextBox)("TxtBxDiagErrorcode2").Text)
            Assert.Equal("(3) Fernentriegelung OFF", b.Ctl(Of ListBox)("LstBxErrorInputs2").Items(0))
        End Using
    End Sub

    <Fact>
    Public Sub J24_ResetHistory_ClearsTheDeviceHistory()
        Using b As New Bench
            b.Click("BtnResetHistorie")
            ' The reset shows in the link's history stream 4, whose first value must become 0.
            ' Afterwards error 1 shows --.
            Assert.True(Bench.Until(Function() b.Link.Streams(4)(0) = 0))
            b.WaitIdle()
            Assert.Equal("--", b.Ctl(Of TextBox)("TxtBxError1").Text)
        End Using
    End Sub

    <Fact>
    Public Sub J27_ResizeKeepsTheTotalStatisticsButtonsApart()
        ' Offline is enough for layout. The form is widened to 1300 x 900 and page 2 of TC is
        ' shown, and DoEvents lets the layout run before the reset button must start at or right
        ' of the save button's right edge.
        Using b As New Bench(online:=False)
            b.Frm.Size = New Size(1300, 900)
            b.Ctl(Of TabControl)("TC").SelectedIndex = 2
            Application.DoEvents()
            Assert.True(b.Ctl(Of Button)("btnResetStat").Left >= b.Ctl(Of Button)("BtnSaveStat").Right)
        End Using
    End Sub

    <Fact>
    Public Sub J29_ResetFault_ClearsTheFaultOnTheProcessPage()
        Using b As New Bench
            ' Fault code 7 must be on the process page first, so the reset has something to clear.
            ' Afterwards code 0, operating status index 0 and StateServiceRW None are expected.
            Assert.True(Bench.Until(Function() b.Ctl(Of TextBox)("TxtBxFCode").Text = "7"))
            b.Click("btnReset")
            Assert.True(Bench.Until(Function() b.Ctl(Of TextBox)("TxtBxFCode").Text = "0"))
            Assert.Equal(0, b.Ctl(Of ComboBox)("cbBxBetriebsStatus").SelectedIndex)
            b.WaitIdle()
            Assert.Equal(clsDeviceIC40.eStatePara.None, b.Dev.StateServiceRW)
        End Using
    End Sub

    <Fact>
    Public Sub J30_ManualPositions_AreTakenIntoTheParameters()
        ' Offline is enough: the handler copies the three manual positions unchanged into the
        ' high, mid and low parameter boxes.
        Using b As New Bench(online:=False)
            b.Ctl(Of TextBox)("txtBxManHighPos").Text = "90"
            b.Ctl(Of TextBox)("txtBxManMidPos").Text = "40"
            b.Ctl(Of TextBox)("txtBxManLowPos").Text = "5"
            b.CallHandler("btnManPosSet_Click")
            Assert.Equal({"90", "40", "5"}, {b.Ctl(Of TextBox)("txtBxHigh").Text, b.Ctl(Of TextBox)("txtBxMid").Text, b.Ctl(Of TextBox)("txtBxLow").Text})
        End Using
    End Sub

    <Fact>
    Public Sub J31_Calibration_StepsThePosition_AndSetsTheNullPosition()
        Using b As New Bench
            ' Both step buttons share btnCalPos_Click and are passed as sender. Each step and the
            ' null position send one K8 request: the second field is 1 for Inc and 0 for Dec, and
            ' the third is 33 for the Med button and 8 for the Slow one.
            b.CallHandler("btnCalPos_Click", b.Ctl(Of Button)("btnCalPosMedInc"))
            b.WaitIdle()
            b.CallHandler("btnCalPos_Click", b.Ctl(Of Button)("btnCalPosSlowDec"))
            b.WaitIdle()
            b.CallHandler("btnCalSetNullPos_Click")
            b.WaitIdle()
            Assert.Equal({"K8 &HB6F 1 33", "K8 &HB6F 0 8", "K8 &HB70 0 0"}, b.Link.Requests.Where(Function(r) r.StartsWith("K8")).ToArray)
        End Using
    End Sub

    <Fact>
    Public Sub J32_TheTabsFollowTheWindow_AndEveryGroupLiesOnItsPage()
        Using b As New Bench(online:=False)
            ' With a client size of 1000 x 760, TC must end below 600 and above btnReset, and each
            ' listed group box must fit inside its parent.
            b.Frm.ClientSize = New Size(1000, 760)
            Application.DoEvents()
            Dim tc = b.Ctl(Of TabControl)("TC")
            Assert.True(tc.Bottom < b.Ctl(Of Button)("btnReset").Top AndAlso tc.Bottom > 600)
            For Each g In {"grpBxStatus", "grpBxPositon", "grpBxOut", "grpBxIn", "grpBxIODigIn", "grpBxIOAIn", "grpBxIORelRO2", "grpBxIOLimits"}
                Dim grp = b.Ctl(Of GroupBox)(g)
                ' Bounds are in the parent's coordinates, so the parent rectangle starts at
                ' Point.Empty; the message names the group and its bounds when one sticks out.
                Assert.True(New Rectangle(Point.Empty, grp.Parent.ClientSize).Contains(grp.Bounds), g & " " & grp.Bounds.ToString)
            Next
        End Using
    End Sub

    <Fact>
    Public Sub J28_English_IsUsedForTheMessages()
        Using b As New Bench
            b.Click("BtnParasRead")
            b.WaitIdle()
            ' Messages follow the form's language: with English, the out-of-limit 500 gives
            ' Invalid input instead of Ungültige Eingabe.
            b.Frm.SetLanguage(clsDLLMLSupport.eLanguage.en)
            Try
                b.Ctl(Of TextBox)("txtBxHigh").Text = "500"
                b.ClickAndWaitFor("BtnParasWrite", "Invalid input")
            Finally
                ' Finally switches back to German even if the wait fails; the other tests wait for
                ' German message texts.
                b.Frm.SetLanguage(clsDLLMLSupport.eLanguage.Deutsch)
            End Try
        End Using
    End Sub
End Class
