''' <summary>One test per job of the BCU560 plug-in, through tool, device, DeviceLink and form.</summary>
Public Class JobTests

    ''' <summary>
    ''' Twelve variants, with variant 7 being BCU565-MB. Firmware KS01AA560A with HWVariante 565 and
    ''' type 3 finds that variant, while KS01AA500A alone finds none.
    ''' </summary>
    <Fact>
    Public Sub J0_ToolListsTwelveVariants_AndFindsTheVariantOfAnIdent()
        Dim tool As New clsDeviceTool
        Dim info = tool.Info
        Assert.Equal(12, info.Variants.Length)
        Assert.Equal("BCU565-MB", info.Variants(7).Name)
        Dim found As iDeviceTool.s_Variant
        Dim dev = tool.GetNewDeviceByIdent(New clsIdentifikation With {.FWString = "KS01AA560A", .HWVariante = "565", .Geraetetyp = 3}, found)
        Assert.Equal(7, found.VariantNumber)
        Assert.Equal(1, tool.GetNewDevice(1).Identification.Geraetetyp)
        Assert.Null(tool.GetNewDeviceByIdent(New clsIdentifikation With {.FWString = "KS01AA500A"}, found))
    End Sub

    ''' <summary>
    ''' Going online gives BCU560 in the title and F1 and C1 in HWConfigStr. With info 3828 at 3, a
    ''' reread shows F3, and closing the form tells the host frmClosing 1.
    ''' </summary>
    <Fact>
    Public Sub J1_J2_J9_GoingOnlineReadsTheHWParameters_AndTheHostHearsOfThem()
        Using b As New Bench
            Assert.Contains("(BCU560", b.Frm.Text)
            Assert.Contains("F1", b.Dev.Identification.HWConfigStr)
            Assert.Contains("C1", b.Dev.Identification.HWConfigStr)
            b.Dev.SendMessage2Device(0, e_MessageId.LOGIN_CHANGED, 77, e_Key_Typ.none)
            Assert.Equal(CUShort(77), b.Dev.Key_UserID)
            b.Link.Info(3828) = 3
            ' Bench.Click brings the button's tab pages to the front and waits until it is
            ' enabled, so the test selects no tabs itself.
            b.Click("BtnReadHWParas")
            b.Wait(Function() b.Dev.Identification.HWConfigStr.Contains("F3"))
            b.Frm.Close()
            Assert.Contains("frmClosing 1", b.HostCalls)
        End Using
    End Sub

    <Fact>
    Public Sub J3_LiveProcessValuesAreShown()
        Using b As New Bench
            ' K1Data must be valid before its values are read. Flammenstrom is compared to 1.5 at
            ' 3 decimal places.
            b.Wait(Function() b.Dev.K1Data.DataValid)
            Assert.Equal(230, b.Dev.K1Data.Netzspannung)
            Assert.Equal(1.5, b.Dev.K1Data.Flammenstrom, 3)
        End Using
    End Sub

    <Fact>
    Public Sub J5_ReadParameters_FillsTheParameterControls()
        Using b As New Bench
            b.Click("BtnParasRead")
            b.Wait(Function() b.Ctl(Of TextBox)("TxtBxP01").Text = "5")
        End Using
    End Sub

    <Fact>
    Public Sub J6_WriteParameters_WritesTheChangeAndItsChecksum()
        Using b As New Bench
            b.Click("BtnParasRead")
            ' Waiting for StateParaRW at None keeps the write click from meeting a read still
            ' under way.
            b.Wait(Function() b.Ctl(Of TextBox)("TxtBxP01").Text = "5" And b.Dev.StateParaRW = clsDeviceBCU560.eStatePara.None)
            b.Ctl(Of TextBox)("TxtBxP01").Text = "7"
            b.ClickAndWaitFor("BtnParasWrite", "Die Daten wurden übertragen.")
            Assert.Equal(CUShort(7), b.Link.Info(3110))
            ' Info 3153 being non-zero is the test's sign that a checksum was written with the
            ' change.
            Assert.NotEqual(CUShort(0), b.Link.Info(3153))
            Assert.False(b.Link.ProgMode)
        End Using
    End Sub

    ''' <summary>
    ''' Looks up the item's position by GetItemNdx. Waits that may start before the item exists
    ''' first check ItemAvail, so the lookup only runs on a listed item.
    ''' </summary>
    Private Shared Function EditText(list As clsDeviceBCU560.clsListEditVisuItems, nr As UInt16) As String
        Return list.EditVisuItems(list.GetItemNdx(nr)).Edit.Text
    End Function

    Friend Shared Sub ReadParas(b As Bench)
        b.Click("BtnParasRead")
        b.Wait(Function() b.Ctl(Of TextBox)("TxtBxP01").Text = "5" And b.Dev.StateParaRW = clsDeviceBCU560.eStatePara.None)
    End Sub

    <Fact>
    Public Sub J4_ManualMode_SendsActivateStartAndLeaveCommands()
        Using b As New Bench
            Assert.True(b.Ctl(Of GroupBox)("GrpBxHB").Visible)
            b.Click("BtnActivateHB")
            b.Link.Frames(1)(17) = 3
            b.Click("BtnHBOK")
            b.Click("BtnDeactivateHB")
            Bench.Pump(100)
            ' Command 0 is the cyclic keep-alive of the process-value timer while in manual mode.
            Dim commands = b.Link.Requests.Where(Function(r) r.StartsWith("K8E &H8002 5 1 3 ")).Select(Function(r) r.Split(" "c)(6)).Where(Function(c) c <> "0")
            ' The filtered query is compared as a sequence against the array, with no ToList
            ' needed.
            Assert.Equal({"2", "4", "3", "1"}, commands)
            Assert.Equal("MODE 0", b.Link.Requests.Last(Function(r) r.StartsWith("MODE")))
        End Using
    End Sub

    ''' <summary>
    ''' P01 at 99 fails in German and then in English. The defaults then validate as Parameter OK in
    ''' German again.
    ''' </summary>
    <Fact>
    Public Sub J7_J19_CheckAndDefaultParameters_InTheChosenLanguage()
        Using b As New Bench
            ReadParas(b)
            b.Ctl(Of TextBox)("TxtBxP01").Text = "99"
            b.Click("BtnValidateParas")
            b.Wait(Function() b.Messages.Contains("Ungültige Eingaben sind rot markiert. Bitte korrigieren."))
            ' Finally sets German back even if the English wait fails.
            Try
                b.Frm.SetLanguage(clsDLLMLSupport.eLanguage.en)
                b.Click("BtnValidateParas")
                b.Wait(Function() b.Messages.Contains("Invalid entries are marked red. Please correct them."))
            Finally
                b.Frm.SetLanguage(clsDLLMLSupport.eLanguage.Deutsch)
            End Try
            b.Click("BtnSetDefaultParas")
            Assert.Equal("5", b.Ctl(Of TextBox)("TxtBxP01").Text)
            b.Click("BtnValidateParas")
            b.Wait(Function() b.Messages.Contains("Parameter OK!"))
        End Using
    End Sub

    ''' <summary>
    ''' A save and load round trip of 8, then a second save of 7 over a file padded with two extra
    ''' [END] lines must still load 7.
    ''' </summary>
    <Fact>
    Public Sub J8_SaveAndLoadTheProjectFile()
        Using b As New Bench
            ReadParas(b)
            b.Ctl(Of TextBox)("TxtBxP01").Text = "8"
            b.ClickAndWaitFor("BtnSave", "Die Daten wurden im Projekt gespeichert.")
            b.Ctl(Of TextBox)("TxtBxP01").Text = "9"
            b.Click("BtnLoad")
            Assert.Equal("8", b.Ctl(Of TextBox)("TxtBxP01").Text)
            ' A file longer than the new content is overwritten too.
            IO.File.AppendAllLines(IO.Path.Combine(b.Dev.Identification.sProjectFolder, "dev1.dev"), {"[END]", "[END]"})
            b.Ctl(Of TextBox)("TxtBxP01").Text = "7"
            ' The load follows directly, so this save must already have written 7.
            b.Click("BtnSave")
            b.Click("BtnLoad")
            Assert.Equal("7", b.Ctl(Of TextBox)("TxtBxP01").Text)
        End Using
    End Sub

    ''' <summary>
    ''' Under the default WS_Service role, HW parameter 5 at index 3 must arrive at 3828 as 3, with
    ''' access level 100, a non-zero info 3175 and a CONFIRM True request.
    ''' </summary>
    <Fact>
    Public Sub J10_WriteHWParameters_LogsInAtLevel100_AndWritesTheChecksum()
        Using b As New Bench
            b.Ctl(Of ComboBox)("CbBxHWPara5").SelectedIndex = 3
            b.ClickAndWaitFor("BtnWriteHWParas", "Die Daten wurden übertragen.")
            Assert.Equal(CUShort(3), b.Link.Info(3828))
            Assert.Equal(CByte(100), b.Link.AccessLevel)
            Assert.NotEqual(CUShort(0), b.Link.Info(3175))
            Assert.Contains("CONFIRM True", b.Link.Requests)
        End Using
    End Sub

    <Fact>
    Public Sub J11_OfflineHWConfiguration_OfANewDevice_IsSavedToTheProject()
        Using b As New Bench(online:=False)
            b.Wait(Function() b.Messages.Contains("Please select Hardware-configuration."))
            For Each combo In {"CbBxHWPara2", "CbBxHWPara3", "CbBxHWPara4", "CbBxHWPara5", "CbBxHWPara6", "CbBxHWPara7"}
                b.Ctl(Of ComboBox)(combo).SelectedIndex = 1
            Next
            b.ClickAndWaitFor("BtnHWConfig", "Die Datei wurde gespeichert.")
            Assert.True(IO.File.Exists(b.Dev.Identification.sProjectFolder & "\dev1.devt"))
            Assert.Contains("F1", b.Dev.Identification.HWConfigStr)
            ' Controls.Find with searchAllChildren true searches nested controls, and the first
            ' match found is taken as TC.
            Assert.Equal(3, b.Frm.Controls.Find("TC", True).Cast(Of TabControl).First.TabCount)
        End Using
    End Sub

    ''' <summary>
    ''' The name read starts with "Brenner 1". Writing "Ofen 7" must leave the name state at None,
    ''' put a fixed value at info 3886 and start Geraetename with the new name.
    ''' </summary>
    <Fact>
    Public Sub J12_CustomerName_IsReadAndWritten()
        Using b As New Bench
            b.Click("BtnReadKdName")
            b.Wait(Function() b.Ctl(Of TextBox)("TxtBxKundenName").Text.StartsWith("Brenner 1"))
            b.Ctl(Of TextBox)("TxtBxKundenName").Text = "Ofen 7"
            b.Click("BtnWriteKdName")
            b.Wait(Function() b.Dev.StateKdNameRW = clsDeviceBCU560.eStatePara.None And b.Link.Info(3886) = &H4F66)
            Assert.StartsWith("Ofen 7", b.Dev.Identification.Geraetename)
        End Using
    End Sub

    <Fact>
    Public Sub J13_ChangePIN_WritesTheNewPIN()
        Using b As New Bench
            b.Ctl(Of TextBox)("TxtBxNewPIN").Text = "4321"
            b.Ctl(Of TextBox)("TxtBxNewPIN2").Text = "4321"
            b.Click("BtnChangePIN")
            b.Wait(Function() b.Link.Info(3154) = 4321 And Not b.Link.ProgMode And b.Ctl(Of TextBox)("TxtBxNewPIN").Text = "")
        End Using
    End Sub

    <Fact>
    Public Sub J14_UserStatistics_AreReadWithTheLastStreamByte_AndReset()
        Using b As New Bench
            b.Click("BtnReadUserStat")
            ' The bar near its end, as a list 19 of 20 read leaves it: the stream tick's 10 must stop at Maximum.
            b.Ctl(Of ProgressBar)("ProgressBarUserStat").Value = 95
            ' TimerK5_Tick is private, so it is invoked by reflection with a Nothing sender and
            ' empty arguments.
            b.Frm.GetType.GetMethod("TimerK5_Tick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(b.Frm, {Nothing, EventArgs.Empty})
            b.Wait(Function() b.Dev.UserStatEdit.ItemAvail(3756) AndAlso EditText(b.Dev.UserStatEdit, 3756) = "1")
            Assert.Equal("4", EditText(b.Dev.UserStatEdit, 3501))
            ' The joined counter is 7 + 65536 × 7 = 458759.
            b.Wait(Function() b.Dev.UserCounterEdit.ItemAvail(3762) AndAlso EditText(b.Dev.UserCounterEdit, 3762) = CStr(7 + 65536 * 7))
            b.Click("BtnResetUserStat")
            b.Wait(Function() b.Link.Info(3501) = 0 And b.Dev.StateUserStatRW = clsDeviceBCU560.eStatePara.None)
            Assert.Equal("0", EditText(b.Dev.UserStatEdit, 3501))
            ' After the reset the link's access level must be 0 again.
            Assert.Equal(CByte(0), b.Link.AccessLevel)
        End Using
    End Sub

    <Fact>
    Public Sub J15_TotalStatistics_AreRead()
        Using b As New Bench
            ReadParas(b)
            b.ClickAndWaitFor("BtnSave", "Die Daten wurden im Projekt gespeichert.")
            Assert.Equal(e_ErrorType.SUCCESS, b.Dev.LoadContent(IO.Path.Combine(b.Dev.Identification.sProjectFolder, "dev1.dev")))
            b.Click("BtnReadStat")
            b.Wait(Function() b.Dev.RalravioStatEdit.ItemAvail(3456) AndAlso EditText(b.Dev.RalravioStatEdit, 3201) = "9")
            ' The counter list must hold item 3470 and K5StatCounter must give 7 for 3471 before
            ' the comparison.
            b.Wait(Function() b.Dev.RalravioCounterEdit.ItemAvail(3470) And b.Dev.K5StatCounter.GetValue(3471) = 7)
            ' Statistics are in no project file, so reading them makes no difference to it.
            Assert.True(b.Dev.CompareContent)
        End Using
    End Sub

    ''' <summary>
    ''' After the history read, diagnosis of entry 1 shows the code "M: 0 FC: 4", step 3 and exactly
    ''' one input ending in OFF.
    ''' </summary>
    <Fact>
    Public Sub J16_FaultHistory_WithDiagnosis_AndReset()
        Using b As New Bench
            b.Click("BtnReadHistorie")
            b.Wait(Function() b.Ctl(Of TextBox)("TxtBxErrorHour1").Text = "1234")
            Assert.Equal("120", b.Ctl(Of TextBox)("TxtBxHistAktBetriebstd").Text)
            b.Click("BtnDiag1")
            Assert.Equal("M: 0 FC: 4", b.Ctl(Of TextBox)("TxtBxDiagErrorcode2").Text)
            Assert.Equal("3", b.Ctl(Of TextBox)("TxtBxDiagStep").Text)
            Assert.Single(b.Ctl(Of ListBox)("LstBxErrorInputs2").Items.Cast(Of Object).Where(Function(i) i.ToString.EndsWith(" OFF")))
            b.Click("BtnResetHistorie")
            b.Wait(Function() b.Ctl(Of TextBox)("TxtBxErrorHour1").Text = "--")
            ' Every byte of simulated stream 4 must be zero after the history reset.
            Assert.True(b.Link.Streams(4).All(Function(x) x = 0))
        End Using
    End Sub

    ''' <summary>
    ''' The power-module counter joins two words, 11 + 65536 × 11 = 720907, and no item of
    ''' K5PowerModulStat may carry info number 0.
    ''' </summary>
    <Fact>
    Public Sub J17_PowerModuleCounters_JoinHighAndLowWord_WithoutInfoNumberZero()
        Using b As New Bench
            b.Click("BtnReadPowerStat")
            b.Wait(Function() EditText(b.Dev.PowerModulCounterEdit, 3896) = CStr(11 + 65536 * 11))
            Assert.DoesNotContain(b.Dev.K5PowerModulStat.ViewItemInfonumber, Function(v) v.InfoNumber = 0)
        End Using
    End Sub

    <Fact>
    Public Sub J18_SaveProtocol_HandsParameterAndStatisticsContentToTheHost()
        Using b As New Bench
            ReadParas(b)
            b.Click("BtnSaveStat")
            Assert.Contains("SAVE_PROTOCOL_FILE", b.HostCalls)
            Assert.NotEmpty(b.Dev.ParameterContent)
        End Using
    End Sub

    ''' <summary>
    ''' P01 at 3 is set to 5 when P04_dyn goes to index 1. Index 2 of P04_dyn disables P01.
    ''' </summary>
    <Fact>
    Public Sub J20_ParameterRules_P04DisablesAndCorrectsP01()
        Using b As New Bench
            ReadParas(b)
            b.Ctl(Of TextBox)("TxtBxP01").Text = "3"
            b.Ctl(Of ComboBox)("CbbxP04_dyn").SelectedIndex = 1
            Assert.Equal("5", b.Ctl(Of TextBox)("TxtBxP01").Text)
            b.Ctl(Of ComboBox)("CbbxP04_dyn").SelectedIndex = 2
            Assert.False(b.Ctl(Of TextBox)("TxtBxP01").Enabled)
        End Using
    End Sub
End Class
