''' <summary>One test per job of the BCU460 plug-in, through tool, device, DeviceLink and form.</summary>
Public Class JobTests

    <Fact>
    Public Sub J1_ToolListsFifteenVariants_AndFindsTheSlotOfAnIdent()
        Dim tool As New clsDeviceTool
        ' The tool offers 15 variants. Firmware KS01AA400C with hardware 465 of device type 2
        ' lands in slot 7, and hardware 480 with type 1 and subtype 1 lands in slot 14. Firmware
        ' KS01AA560A gets no device at all.
        Assert.Equal(15, tool.Info.Variants.Length)
        Dim found As iDeviceTool.s_Variant
        tool.GetNewDeviceByIdent(New clsIdentifikation With {.FWString = "KS01AA400C", .HWVariante = "465", .Geraetetyp = 2}, found)
        Assert.Equal(7, found.VariantNumber)
        tool.GetNewDeviceByIdent(New clsIdentifikation With {.FWString = "KS01AA400C", .HWVariante = "480", .Geraetetyp = 1, .GeraeteSubtyp = 1}, found)
        Assert.Equal(14, found.VariantNumber)
        Assert.Null(tool.GetNewDeviceByIdent(New clsIdentifikation With {.FWString = "KS01AA560A", .HWVariante = "460"}, found))
    End Sub

    <Fact>
    Public Sub J1_OpeningOnline_ReadsHWParasPinsAndTheParameterAreas()
        Using b As New Bench
            Assert.Contains("460", b.Ctl(Of TextBox)("TxtBxHWPara1").Text)
            ' 1111 is the PIN read at info number 5300 while opening; J13 checks that the same
            ' value is still there after a PIN change.
            Assert.Equal(1111, b.Dev.K5PIN.GetValue(5300))
            Assert.True(b.Dev.K5InterfaceParas.ViewItemInfonumber.All(Function(v) v.DataValid))
        End Using
    End Sub

    <Fact>
    Public Sub J3_LiveProcessValuesAreShown()
        Using b As New Bench
            Assert.True(Bench.Until(Function() b.Ctl(Of TextBox)("txtBxPrMainVoltage").Text = "230"))
            Assert.Equal("25", b.Ctl(Of TextBox)("txtBxPrTemp").Text)
            Assert.Equal("1.5", b.Ctl(Of TextBox)("TxtBxFlammenstrom").Text.Replace(",", "."))
            ' A temperature below zero (-5, signed 16 bit).
            b.Link.Frames(1)(34) = &HFF
            ' The live frame carries the word high byte first: -5 is &HFFFB (65531 - 65536), so
            ' &HFF goes to byte 34 and &HFB to byte 35. The fault history in J11 stores the same
            ' value the other way round.
            b.Link.Frames(1)(35) = &HFB
            b.Wait(Function() b.Ctl(Of TextBox)("txtBxPrTemp").Text = "-5")
        End Using
    End Sub

    <Fact>
    Public Sub J4_ReadParameters_ShowsTheDevicesValues()
        Using b As New Bench
            ' Info number 3110 feeds txtBxA001. Setting it to 60 before the read and then seeing
            ' 60 in the box shows that the value came from the device and not from the form's
            ' earlier content.
            b.Link.Info(3110) = 60
            b.Ctl(Of TabControl)("TC").SelectedIndex = 1
            b.Click("BtnParasRead")
            Assert.True(Bench.Until(Function() b.Ctl(Of TextBox)("txtBxA001").Text = "60"))
        End Using
    End Sub

    <Fact>
    Public Sub J5_WriteParameters_WritesTheChangeAndItsChecksum()
        Using b As New Bench
            b.Ctl(Of TabControl)("TC").SelectedIndex = 1
            b.Click("BtnParasRead")
            ' The read must have finished, with the state back at None, before the box is edited,
            ' so the write starts from device data; 50 is the value the device holds at the start.
            Assert.True(Bench.Until(Function() b.Ctl(Of TextBox)("txtBxA001").Text = "50" And b.Dev.StateParaRW = clsDeviceBCU460.eStatePara.None))
            b.Ctl(Of TextBox)("txtBxA001").Text = "55"
            b.ClickAndWaitFor("BtnParasWrite", "Daten übertragen.")
            Assert.Equal(CUShort(55), b.Link.Info(3110))
            ' Besides the new value, the write must send the recorded checksum request, leave the
            ' link out of programming mode and clear the device's write flag.
            Assert.Contains("K8 &H8006 3 0", b.Link.Requests)
            Assert.False(b.Link.ProgMode)
            Assert.False(b.Dev.wrtParaActive)
        End Using
    End Sub

    <Fact>
    Public Sub J7_HWParameters_ReadAndWrite()
        Using b As New Bench(role:=e_UserRole.DeveloperRole)
            ' Info 3826 is the HW parameter behind CbBxHWPara3: value 1 reads as index 1, and
            ' choosing index 2 writes 2 back.
            b.Link.Info(3826) = 1
            b.Click("BtnReadHWParas")
            Assert.True(Bench.Until(Function() b.Ctl(Of ComboBox)("CbBxHWPara3").SelectedIndex = 1 And b.Dev.StateHWParaRW = clsDeviceBCU460.eStatePara.None))
            b.HostCalls.Clear()
            b.Ctl(Of ComboBox)("CbBxHWPara3").SelectedIndex = 2
            b.Click("BtnWriteHWParas")
            Assert.True(Bench.Until(Function() b.Link.Info(3826) = 2 And Not b.Link.ProgMode And b.Dev.StateHWParaRW = clsDeviceBCU460.eStatePara.None))
            Assert.Contains("K5W 12", b.Link.Requests)
        End Using
    End Sub

    <Fact>
    Public Sub J8_CustomerName_ReadAndWrite()
        Using b As New Bench
            b.Click("BtnReadKdName")
            Assert.True(Bench.Until(Function() b.Ctl(Of TextBox)("TxtBxKundenName").Text.StartsWith("Brenner 1")))
            b.Ctl(Of TextBox)("TxtBxKundenName").Text = "Ofen 7"
            b.Click("BtnWriteKdName")
            ' The name is stored two characters per info number, high byte first. The "Of" of
            ' "Ofen 7" is &H4F for O and &H66 for f, so 3886 holds &H4F66.
            Assert.True(Bench.Until(Function() b.Link.Info(3886) = &H4F66 And Not b.Link.ProgMode))
        End Using
    End Sub

    <Fact>
    Public Sub J9_UserStatistics_ReadAndReset()
        Using b As New Bench
            b.Click("BtnReadUserStat")
            Assert.True(Bench.Until(Function() b.Dev.UserCounterEdit.ItemAvail(3756) And b.Dev.UserStatEdit.ItemAvail(3501) And b.Dev.UserMaxValueEdit.ItemAvail(3780) And
                                               b.Dev.UserTimeCntEdit.ItemAvail(3762) And b.Dev.UserOutputCounterEdit.ItemAvail(3764)))
            Assert.Equal("4", b.Dev.UserCounterEdit.EditVisuItems(b.Dev.UserCounterEdit.GetItemNdx(3756)).Edit.Text)
            ' The statistics are read under the bench's service role, but the reset is done with
            ' the device switched to the developer role.
            b.Dev.CurrentUserRole = e_UserRole.DeveloperRole
            b.ClickAndWaitFor("BtnResetUserStat", "Benutzerstatistik gelöscht.")
            ' The reset must clear the counter on the device side as well, not only the value
            ' shown.
            Assert.Equal(CUShort(0), b.Link.Info(3756))
        End Using
    End Sub

    <Fact>
    Public Sub J10_DeviceStatistics_ReadAndReset()
        Using b As New Bench
            b.Click("BtnReadStat")
            Assert.True(Bench.Until(Function() b.Dev.RalravioCounterEdit.ItemAvail(3456) And b.Dev.RalravioStatEdit.ItemAvail(3201) And b.Dev.MaxValueEdit.ItemAvail(3480) And
                                               b.Dev.TimeCntEdit.ItemAvail(3462) And b.Dev.OutputCounterEdit.ItemAvail(3464)))
            b.Click("btnResetStat")
            Assert.True(Bench.Until(Function() b.Link.Info(3456) = 0 And b.Dev.StateStatRW = clsDeviceBCU460.eStatePara.None))
            ' After the reset the counter box shows an empty string rather than 0.
            Assert.Equal("", b.Dev.RalravioCounterEdit.EditVisuItems(b.Dev.RalravioCounterEdit.GetItemNdx(3456)).Edit.Text)
        End Using
    End Sub

    <Fact>
    Public Sub J11_FaultHistory_ReadDetailAndReset()
        Using b As New Bench(role:=e_UserRole.DeveloperRole)
            ' Bytes 22 and 23 of stream 4 hold the diagnosis temperature low byte first. &HFB
            ' followed by &HFF gives &HFFFB, which the detail view must show as -5.
            b.Link.Streams(4)(22) = &HFB
            b.Link.Streams(4)(23) = &HFF
            b.Click("BtnReadHistorie")
            Assert.True(Bench.Until(Function() b.Ctl(Of TextBox)("TxtBxError1").Text = "13"))
            Assert.Equal("100", b.Ctl(Of TextBox)("TxtBxErrorHour1").Text)
            Assert.Equal("120", b.Ctl(Of TextBox)("TxtBxHistAktBetriebstd").Text)
            ' The detail of fault 1 shows the process values stored with that fault: 230 for the
            ' mains voltage and the -5 written above.
            b.Click("BtnDiag1")
            Assert.Equal("230", b.Ctl(Of TextBox)("txtBxMainVolt").Text)
            Assert.Equal("-5", b.Ctl(Of TextBox)("txtBxTemperatur").Text)
            b.Click("BtnResetHistorie")
            Assert.True(Bench.Until(Function() b.Ctl(Of TextBox)("TxtBxError1").Text = "--"))
            ' The reset is written into the link's stream, so byte 18 of stream 4 reads 0
            ' afterwards.
            Assert.Equal(CByte(0), b.Link.Streams(4)(18))
        End Using
    End Sub

    <Fact>
    Public Sub J12_OutputModuleStatistics()
        Using b As New Bench
            ' 65547 is 1 × 65536 + 11. This fits info 3897 acting as the high word above the low
            ' word at 3896 when the counter is shown as one number.
            b.Link.Info(3897) = 1
            b.Click("BtnReadPowerStat")
            Assert.True(Bench.Until(Function() b.Dev.OutputModulCounterEdit.ItemAvail(3896) AndAlso
                                        b.Dev.OutputModulCounterEdit.EditVisuItems(b.Dev.OutputModulCounterEdit.GetItemNdx(3896)).Edit.Text = "65547"))
        End Using
    End Sub

    <Fact>
    Public Sub J13_WSLogin_AndPinChange()
        Using b As New Bench
            ' Index 2 of the login combo together with PIN 2222 must bring the device into
            ' WS_ServiceActive before the PIN change is tried.
            b.Ctl(Of ComboBox)("cbBxWSLoginUser").SelectedIndex = 2
            b.Ctl(Of TextBox)("txtBxWSLoginUser").Text = "2222"
            b.Click("btnWSLoginUser")
            Assert.Equal(clsDeviceBCU460.eStateWSPara.WS_ServiceActive, b.Dev.StateWSPINRW)
            b.Ctl(Of TextBox)("TxtBxNewPIN").Text = "3333"
            b.Ctl(Of TextBox)("TxtBxNewPIN2").Text = "3333"
            b.Click("btnCngPin")
            ' The new PIN lands in info 5301 while 5300 keeps 1111, so the change touches only
            ' that one PIN slot.
            Assert.True(Bench.Until(Function() b.Link.Info(5301) = 3333 And Not b.Link.ProgMode))
            Assert.Equal(CUShort(1111), b.Link.Info(5300))
            b.Click("btnLogout")
            Assert.Equal(clsDeviceBCU460.eStateWSPara.Standard, b.Dev.StateWSPINRW)
        End Using
    End Sub

    <Fact>
    Public Sub J14_Passphrase_IsWrittenToItsStream()
        Using b As New Bench
            b.Ctl(Of TextBox)("txtBxPassphrase").Text = "sesam-oeffne"
            b.Click("btnWritePassphrase")
            ' The write counts as done once the link holds a stream under ID_K10_Passphrase,
            ' programming mode is off and the passphrase state is back at None.
            Assert.True(Bench.Until(Function() b.Link.Streams.ContainsKey(clsDeviceBCU460.ID_K10_Passphrase) And Not b.Link.ProgMode And b.Dev.StatePassphraseRW = clsDeviceBCU460.eStatePara.None))
            ' The stream bytes are the passphrase in ASCII, and the device keeps the same
            ' characters in K9_Passphrase.
            Assert.Equal("sesam-oeffne", Text.Encoding.ASCII.GetString(b.Link.Streams(clsDeviceBCU460.ID_K10_Passphrase).ToArray))
            Assert.Equal("sesam-oeffne", New String(b.Dev.K9_Passphrase))
        End Using
    End Sub

    <Fact>
    Public Sub J15_ManualMode_SwitchesTheDeviceIntoManualModeAndBack()
        Using b As New Bench
            Assert.True(Bench.Until(Function() b.Ctl(Of Button)("BtnActivateHB").Enabled))
            b.Click("BtnActivateHB")
            Assert.True(Bench.Until(Function() b.Link.Requests.Contains("MODE 5")))
            ' After byte 17 of the live frame is set to 3, the test waits for BtnDeactivateHB to
            ' become enabled before clicking it; deactivating must then send "MODE 0".
            b.Link.Frames(1)(17) = 3
            Assert.True(Bench.Until(Function() b.Ctl(Of Button)("BtnDeactivateHB").Enabled))
            b.Click("BtnDeactivateHB")
            Assert.True(Bench.Until(Function() b.Link.Requests.Contains("MODE 0")))
        End Using
    End Sub

    <Theory>
    <InlineData(True)>
    <InlineData(False)>
    Public Sub J16_ProjectFile_SavesTheEditedValues_AndLoadsThemBackIntoEveryArea(online As Boolean)
        Using b As New Bench(online:=online)
            ' Online, the parameters are first read from the device. Offline, a hardware
            ' configuration is chosen as in J2. Either way the parameter areas hold data before
            ' they are edited.
            If online Then
                b.Ctl(Of TabControl)("TC").SelectedIndex = 1
                b.Click("BtnParasRead")
                Assert.True(Bench.Until(Function() b.Ctl(Of TextBox)("txtBxA001").Text = "50" And b.Dev.StateParaInterfaceRW = clsDeviceBCU460.eStatePara.None))
            Else
                b.Ctl(Of ComboBox)("CbBxHWPara3").SelectedIndex = 1
                b.Click("BtnHWConfig")
            End If
            b.Ctl(Of TextBox)("txtBxA001").Text = "42"
            b.Ctl(Of ComboBox)("CbBxParaIOI004").SelectedIndex = 1
            ' An older, longer file of the same name is overwritten.
            IO.File.WriteAllLines(IO.Path.Combine(b.Dev.Identification.sProjectFolder, "dev1.dev"), Enumerable.Repeat("3110;7", 300))
            b.Click("BtnSave")
            ' The project file holds one "info number;value" line per entry: txtBxA001 is saved as
            ' 3110;42 and index 1 of CbBxParaIOI004 as 4246;1.
            Dim file = IO.File.ReadAllLines(IO.Path.Combine(b.Dev.Identification.sProjectFolder, "dev1.dev"))
            Assert.Contains("3110;42", file)
            Assert.Contains("4246;1", file)
            ' Both controls are moved away from the saved values so that the load has something to
            ' restore.
            b.Ctl(Of TextBox)("txtBxA001").Text = "1"
            b.Ctl(Of ComboBox)("CbBxParaIOI004").SelectedIndex = 0
            b.Click("BtnLoad")
            Assert.Equal("42", b.Ctl(Of TextBox)("txtBxA001").Text)
            Assert.Equal(1, b.Ctl(Of ComboBox)("CbBxParaIOI004").SelectedIndex)
            ' A file that loads without problems raises no "Parameterdatei fehlerhaft." message.
            Assert.DoesNotContain("Parameterdatei fehlerhaft.", b.Messages)
        End Using
    End Sub

    <Fact>
    Public Sub J17_DefaultsAndValidation()
        Using b As New Bench
            ' The defaults put 0 into txtBxA001, and validating turns an empty txtBxA002 into
            ' "??".
            b.Click("BtnSetDefaultParas")
            Assert.Equal("0", b.Ctl(Of TextBox)("txtBxA001").Text)
            b.Ctl(Of TextBox)("txtBxA002").Text = ""
            b.Click("BtnValidateParas")
            Assert.Equal("??", b.Ctl(Of TextBox)("txtBxA002").Text)
        End Using
    End Sub

    <Fact>
    Public Sub J18_SaveProtocol_HandsTheProtocolToTheHost()
        Using b As New Bench
            b.Click("BtnSaveStat")
            ' Saving the statistics protocol is reported to the host as SAVE_PROTOCOL_FILE, and
            ' the device's ParameterContent is filled.
            Assert.Contains("SAVE_PROTOCOL_FILE", b.HostCalls)
            Assert.NotEmpty(b.Dev.ParameterContent)
        End Using
    End Sub

    <Fact>
    Public Sub J20_CloseAndFocus_AreReportedToTheHost()
        Using b As New Bench
            b.Frm.Activate()
            Bench.Pump(200)
            b.Frm.Close()
            ' Closing is reported as "frmClosing" together with the form id "1" that Bench passes
            ' to GetNewForm.
            Assert.Contains("frmClosing 1", b.HostCalls)
        End Using
    End Sub

    <Fact>
    Public Sub J2_CatalogueDevice_TakesTheChosenHWConfigurationAsItsData()
        Using b As New Bench(online:=False)
            ' An offline device asks for a hardware configuration. Choosing index 1 gives six
            ' parameter tabs, sets HW parameter 3826 to 1 and marks every K5Paras entry valid, all
            ' without a link.
            Assert.Contains("Please select Hardware-configuration.", b.Messages)
            b.Ctl(Of ComboBox)("CbBxHWPara3").SelectedIndex = 1
            b.Click("BtnHWConfig")
            Assert.Equal(6, b.Ctl(Of TabControl)("TC_Parameter").TabPages.Count)
            Assert.True(b.Dev.K5HWParas.ViewItemInfonumber(1).DataValid)
            Assert.Equal(1.0, b.Dev.K5HWParas.GetValue(3826))
            Assert.True(b.Dev.K5Paras.ViewItemInfonumber.All(Function(v) v.DataValid))
        End Using
    End Sub

    <Fact>
    Public Sub J6_EthernetWrite_WaitsForTheConfirmedDeviceAddress()
        Using b As New Bench("pin 3")
            b.Pin = "0003"
            ' Link and device are both switched to Ethernet, and byte 24 of the live frame is set
            ' to 4, before the PIN change. The write must land in info 3154 as 4444, and the form
            ' must have asked "Selected Device is in Progmode?".
            b.Link.InterfaceType = e_Interface_Typ.Ethernet
            b.Link.Frames(1)(24) = 4
            b.Dev.InterfaceTyp = e_Interface_Typ.Ethernet
            b.Ctl(Of TextBox)("TxtBxNewPIN").Text = "4444"
            b.Ctl(Of TextBox)("TxtBxNewPIN2").Text = "4444"
            b.Click("BtnChangePIN")
            Assert.True(Bench.Until(Function() b.Link.Info(3154) = 4444 And Not b.Link.ProgMode))
            Assert.Contains("Selected Device is in Progmode?", b.Messages)
        End Using
    End Sub

    <Fact>
    Public Sub J19_DependentParameter_IsCorrectedAfterTheUserAgrees()
        Using b As New Bench
            b.Ctl(Of TabControl)("TC").SelectedIndex = 1
            b.Click("BtnParasRead")
            Assert.True(Bench.Until(Function() b.Dev.StateParaRW = clsDeviceBCU460.eStatePara.None And b.Dev.StateParaInterfaceRW = clsDeviceBCU460.eStatePara.None))
            ' Choosing index 1 for I020 raises a message naming the air actuator and saying I020
            ' will be set to 0. Once that message is answered, the box ends back at index 0.
            b.Ctl(Of ComboBox)("CbBxParaIOI020").SelectedIndex = 1
            Assert.Contains(b.Messages, Function(m) m.StartsWith("Air actuator: (F0)") And m.Contains("I020 will be modified to 0."))
            Assert.Equal(0, b.Ctl(Of ComboBox)("CbBxParaIOI020").SelectedIndex)
        End Using
    End Sub
End Class
