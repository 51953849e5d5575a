''' <summary>One test per job of the FDU500 plug-in, through tool, device, DeviceLink and form.</summary>
Public Class JobTests

    <Fact>
    Public Sub J0_ToolListsTenVariants_AndFindsTheVariantOfAnIdent()
        ' The tool's variant table is checked without a bench; no link or form is involved.
        Dim tool As New clsDeviceTool
        Assert.Equal(10, tool.Info.Variants.Length)
        Assert.Equal("FDU520", tool.Info.Variants(7).Name)
        Dim found As iDeviceTool.s_Variant
        ' The variant is chosen from the ident. HWVariante "520" with Geraetetyp 2 resolves to
        ' index 7, while the catalogue device at index 9 reports the same HWVariante "520".
        Dim dev = tool.GetNewDeviceByIdent(New clsIdentifikation With {.FWString = "KS01AA510C", .HWVariante = "520", .Geraetetyp = 2}, found)
        Assert.Equal(7, found.VariantNumber)
        Assert.Equal("520", tool.GetNewDevice(9).Identification.HWVariante)
        ' A firmware string that matches no variant yields Nothing rather than a fallback device.
        Assert.Null(tool.GetNewDeviceByIdent(New clsIdentifikation With {.FWString = "KS01AA560A"}, found))
    End Sub

    <Fact>
    Public Sub J1_J8_J19_J20_GoingOnlineReadsTheHWParameters_AndTheHostHearsOfThem()
        Using b As New Bench
            Assert.Contains("(FDU510", b.Frm.Text)
            Assert.Contains("W", b.Dev.Identification.HWConfigStr)
            ' The third argument of LOGIN_CHANGED becomes the device's Key_UserID, here 77.
            b.Dev.SendMessage2Device(0, e_MessageId.LOGIN_CHANGED, 77, e_Key_Typ.none)
            Assert.Equal(CUShort(77), b.Dev.Key_UserID)
            ' Changing info 3826 on the link before the re-read makes HWConfigStr change from the
            ' start value containing "W" to one containing "P ", which proves the button really
            ' reads the device again.
            b.Link.Info(3826) = 0
            b.Click("BtnReadHWParas")
            Assert.True(Bench.Until(Function() b.Dev.Identification.HWConfigStr.Contains("P ")))
            b.Frm.Close()
            ' The host hears the closing under the form id "1" given to GetNewForm.
            Assert.Contains("frmClosing 1", b.HostCalls)
        End Using
    End Sub

    <Fact>
    Public Sub J2_LiveProcessValuesAreShown()
        Using b As New Bench
            ' Process values arrive through polling, so only the first is waited for; the others
            ' are expected to be filled by the same cycle.
            Assert.True(Bench.Until(Function() b.Ctl(Of TextBox)("txtBxPrMainVoltage").Text = "230"))
            Assert.Equal("12", b.Ctl(Of TextBox)("TxtBxFlamme1").Text)
            Assert.Equal("Normaler Betrieb", b.Ctl(Of TextBox)("TxtBxGeraeteStatus").Text)
        End Using
    End Sub

    <Fact>
    Public Sub J4_ReadParameters_FillsTheParameterControls()
        Using b As New Bench
            b.Click("BtnParasRead")
            Assert.True(Bench.Until(Function() b.Ctl(Of TextBox)("txtBxA001").Text = "5" And b.Ctl(Of ComboBox)("cbbxA080").SelectedIndex = 1))
            Assert.Equal(1, b.Ctl(Of ComboBox)("CbBxA018").SelectedIndex)
            Assert.Equal(1, b.Ctl(Of ComboBox)("CbBxParaIOI004").SelectedIndex)
        End Using
    End Sub

    <Fact>
    Public Sub J5_WriteParameters_WritesTheChangeAndItsChecksum()
        Using b As New Bench
            b.Click("BtnParasRead")
            ' Waiting for StateParaRW None as well keeps the edit from being overwritten by a read
            ' still in progress.
            Assert.True(Bench.Until(Function() b.Ctl(Of TextBox)("txtBxA001").Text = "5" And b.Dev.StateParaRW = clsDeviceFDU500.eStatePara.None))
            b.Ctl(Of TextBox)("txtBxA001").Text = "7"
            ' A successful write ends with the restart notice. By then info 3110 holds the new
            ' A001 value, info 3153 has been given a nonzero value, and programming mode is off
            ' again.
            b.ClickAndWaitFor("BtnParasWrite", "Das Gerät wird neu gestartet.")
            Assert.Equal(CUShort(7), b.Link.Info(3110))
            Assert.NotEqual(CUShort(0), b.Link.Info(3153))
            Assert.False(b.Link.ProgMode)
        End Using
    End Sub

    <Fact>
    Public Sub J6_ValidateAndDefaultParameters()
        Using b As New Bench
            b.Click("BtnParasRead")
            Assert.True(Bench.Until(Function() b.Ctl(Of TextBox)("txtBxA001").Text = "5" And b.Dev.StateParaRW = clsDeviceFDU500.eStatePara.None))
            ' The value 3 is refused together with the combination just read, while the defaults
            ' set A001 to 2 at once, with no wait, and that default set passes validation.
            b.Ctl(Of TextBox)("txtBxA001").Text = "3"
            b.ClickAndWaitFor("BtnValidateParas", "Parameterkombination unzulässig.")
            b.Click("BtnSetDefaultParas")
            Assert.Equal("2", b.Ctl(Of TextBox)("txtBxA001").Text)
            b.ClickAndWaitFor("BtnValidateParas", "Parameter OK!")
        End Using
    End Sub

    <Fact>
    Public Sub J7_SaveAndLoadTheDevFile()
        Using b As New Bench
            b.Click("BtnParasRead")
            Assert.True(Bench.Until(Function() b.Ctl(Of TextBox)("txtBxA001").Text = "5" And b.Dev.StateParaRW = clsDeviceFDU500.eStatePara.None))
            b.Ctl(Of TextBox)("txtBxA001").Text = "9"
            b.ClickAndWaitFor("BtnSave", "Datei gespeichert.")
            ' The saved project file holds one "info;value" line per parameter, so A001 appears as
            ' "3110;9".
            Assert.Contains("3110;9", IO.File.ReadAllLines(IO.Path.Combine(b.Dev.Identification.sProjectFolder, "dev1.dev")))
            b.Ctl(Of TextBox)("txtBxA001").Text = "6"
            ' Load runs synchronously and replaces the unsaved edit 6 with the saved 9.
            b.Click("BtnLoad")
            Assert.Equal("9", b.Ctl(Of TextBox)("txtBxA001").Text)
        End Using
    End Sub

    <Fact>
    Public Sub J9_CustomerName_ReadAndWritten()
        Using b As New Bench
            b.Click("BtnReadKdName")
            ' Only the prefix of the name read from the script is checked.
            Assert.True(Bench.Until(Function() b.Ctl(Of TextBox)("TxtBxKundenName").Text.StartsWith("FDU Kunde")))
            b.Ctl(Of TextBox)("TxtBxKundenName").Text = "Kunde 22 aus dem Sueden"
            b.Click("BtnWriteKdName")
            ' Each link word packs two characters, the first in the high byte: 'd' (100) and 'e'
            ' (101) give 100 * 256 + 101 = 25701, a pair that occurs only in "Sueden".
            Assert.True(Bench.Until(Function() b.Link.Info(3896) = (AscW("d"c) << 8 Or AscW("e"c)) And Not b.Link.ProgMode))
        End Using
    End Sub

    <Fact>
    Public Sub J10_ChangePIN()
        Using b As New Bench
            b.Ctl(Of TextBox)("TxtBxNewPIN").Text = "4321"
            b.Ctl(Of TextBox)("TxtBxNewPIN2").Text = "4321"
            b.Click("BtnChangePIN")
            ' Both PIN boxes must hold the same value. After the write, info 3154 holds 4321, the
            ' new PIN box is cleared and programming mode is off.
            Assert.True(Bench.Until(Function() b.Link.Info(3154) = 4321 And b.Ctl(Of TextBox)("TxtBxNewPIN").Text = "" And Not b.Link.ProgMode))
        End Using
    End Sub

    <Fact>
    Public Sub J11_UserStatistics_ReadAndReset()
        Using b As New Bench
            b.Click("BtnReadUserStat")
            ' AndAlso keeps EditVisuItems(0) from being read before item 3756 is available.
            Assert.True(Bench.Until(Function() b.Dev.UserCounterEdit.ItemAvail(3756) AndAlso b.Dev.UserCounterEdit.EditVisuItems(0).Edit.Text = "7"))
            Assert.True(Bench.Until(Function() b.Dev.UserStatEdit.ItemAvail(3503) And b.Dev.UserOutputCounterEdit.ItemAvail(5151)))
            b.ClickAndWaitFor("BtnResetUserStat", "Benutzerstatistik gelöscht.")
            Assert.Equal(CUShort(0), b.Link.Info(3756))
        End Using
    End Sub

    <Fact>
    Public Sub J12_DeviceStatistics_ReadAndReset()
        ' This test runs in the developer role.
        Using b As New Bench(role:=e_UserRole.DeveloperRole)
            b.Click("BtnReadStat")
            Assert.True(Bench.Until(Function() b.Dev.RalravioCounterEdit.ItemAvail(3470) And b.Dev.RalravioStatEdit.ItemAvail(3201) And b.Dev.MaxValueEdit.ItemAvail(4394)))
            ' The supply-voltage hours (3458 low, 3459 high word) are shown under the low word with its text.
            Assert.True(Bench.Until(Function() b.Dev.TimeCntEdit.ItemAvail(3459)))
            Assert.StartsWith("[h] Betriebsstunden Spannungsversorgung", b.Dev.TimeCntEdit.EditVisuItems.First(Function(x) x IsNot Nothing AndAlso x.Infonumber = 3458).Text)
            ' The reset button becomes enabled only after the read; clicking it earlier would
            ' start nothing.
            Bench.Until(Function() b.Ctl(Of Button)("btnResetStat").Enabled)
            b.Click("btnResetStat")
            ' Reset clears the link's counters, shown here by info 3456 and 3201 returning to 0.
            Assert.True(Bench.Until(Function() b.Link.Info(3456) = 0 And b.Link.Info(3201) = 0))
        End Using
    End Sub

    <Fact>
    Public Sub J13_ErrorHistory_ReadDiagnoseAndReset()
        Using b As New Bench(role:=e_UserRole.EKSD_Service)
            b.Click("BtnReadHistorie")
            ' Operating hours are shown as hh:mm:ss.
            Assert.True(Bench.Until(Function() b.Ctl(Of TextBox)("TxtBxErrorHour1").Text = "01:02:05"))
            Assert.Contains("Flammenausfall im Betrieb", b.Ctl(Of TextBox)("TxtBxError1").Text)
            Assert.Equal("01:02:05", b.Ctl(Of TextBox)("TxtBxHistAktBetriebstd").Text)
            ' The diagnosis button fills its fields synchronously from the history already read,
            ' so no wait is needed.
            b.Click("BtnDiag1")
            Assert.Equal("M: 3 FC: 8", b.Ctl(Of TextBox)("TxtBxDiagErrorcode2").Text)
            Assert.Equal("230", b.Ctl(Of TextBox)("txtBxMainVolt").Text)
            b.Click("BtnResetHistorie")
            ' Reset shows "--" in the form and leaves every byte of link stream 4 at zero.
            Assert.True(Bench.Until(Function() b.Ctl(Of TextBox)("TxtBxError1").Text = "--" And b.Link.Streams(4).All(Function(x) x = 0)))
        End Using
    End Sub

    <Fact>
    Public Sub J14_SaveProtocol_HandsParametersAndStatisticsToTheHost_AlsoInRole8()
        Using b As New Bench(role:=e_UserRole.DeveloperRole)
            ' Layout guard: in this role the save button must not overlap the reset button, and
            ' the progress bar must start right of it.
            Assert.False(b.Ctl(Of Button)("BtnSaveStat").Bounds.IntersectsWith(b.Ctl(Of Button)("btnResetStat").Bounds))
            Assert.True(b.Ctl(Of ProgressBar)("ProgressBarStat").Left >= b.Ctl(Of Button)("btnResetStat").Right)
            b.Click("BtnSaveStat")
            Assert.Contains("SAVE_PROTOCOL_FILE", b.HostCalls)
            ' Before calling SAVE_PROTOCOL_FILE, the device holds the parameter lines as readable
            ' "I058 ..." text, and its statistics content is not empty.
            Assert.Contains(b.Dev.ParameterContent, Function(l) l.StartsWith("I058 Kontakt Mode 2. Relais:"))
            Assert.NotEmpty(b.Dev.StatisticsContent)
        End Using
    End Sub

    ''' <summary>
    ''' Passed to the bench as extra start lines; with this frame replayed at start, the form runs
    ''' its checksum step. The raw frame in the DeniedComAccess test differs from this one.
    ''' </summary>
    Private Const FrameStatus12 As String = "frame 1 01 00 00 00 00 00 00 00 00 E6 00 19 00 00 00 00 00 00 00 00 00 00 00 0C 00 0B 00 2E E0"

    <Fact>
    Public Sub J3_MissingChecksumExe_IsReportedOnce()
        Using b As New Bench(FrameStatus12)
            b.WaitForMessage("Installation fehlerhaft: checksum.exe fehlt.")
            ' The 1.5 s pump lets later frames arrive, so the single report shows the missing
            ' program is reported once, not on every frame.
            Bench.Pump(1500)
            Assert.Single(b.Messages, Function(m) m.StartsWith("Installation fehlerhaft"))
        End Using
    End Sub

    <Fact>
    Public Sub J3_SafetyValidation_StartsChecksumExe_AndRestartsTheInterface()
        ' GetEntryAssembly can be Nothing under a test runner, so the plug-in's own assembly
        ' folder is the fallback; the form looks for checksum.exe there.
        Dim dir = IO.Path.GetDirectoryName(If(Reflection.Assembly.GetEntryAssembly, GetType(frmDeviceFDU500).Assembly).Location)
        IO.File.WriteAllText(IO.Path.Combine(dir, "checksum.exe"), "#!/bin/sh" & vbLf & "echo ""$@"" > """ & IO.Path.Combine(dir, "checksum.args") & """" & vbLf)
        Process.Start("chmod", "+x " & IO.Path.Combine(dir, "checksum.exe")).WaitForExit()
        Try
            Using b As New Bench(FrameStatus12)
                ' The interface is restarted with 1 while checksum.exe runs and with 0 afterwards;
                ' the recorded arguments are the language code and the firmware string, joined by
                ' a comma.
                Assert.True(Bench.Until(Function() b.HostCalls.Contains("SendRestartInterface 1")), String.Join(" | ", b.Messages))
                Assert.Contains("SendRestartInterface 0", b.HostCalls)
                Assert.Equal("de,KS01AA510C", IO.File.ReadAllText(IO.Path.Combine(dir, "checksum.args")).Trim)
            End Using
        Finally
            IO.File.Delete(IO.Path.Combine(dir, "checksum.exe"))
            IO.File.Delete(IO.Path.Combine(dir, "checksum.args"))
        End Try
    End Sub

    Private Shared Sub SetField(frm As Form, name As String, value As Object)
        ' Sets a private instance field of the form by reflection; a wrong name yields Nothing
        ' from GetField and a NullReferenceException here.
        frm.GetType.GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(frm, value)
    End Sub

    <Fact>
    Public Sub J15_FirmwareUpdate_SendsANewerImage()
        Using b As New Bench
            Dim image = IO.Path.GetTempFileName
            IO.File.WriteAllText(image, "header KS01AA511C body")
            ' Only the first slot of fpath is given an image path; the update is started as if
            ' that file had been chosen.
            SetField(b.Frm, "fpath", New String() {image, Nothing, Nothing})
            b.ClickAndWaitFor("BtnUpdate", "Daten erfolgreich übertragen.")
            Assert.False(b.Link.ProgMode)
            ' The file's bytes reach the firmware stream unchanged. The image version 511C is
            ' higher than the device's 510C, so it is sent; see OlderFirmwareImage in RuleTests.
            Assert.Equal("header KS01AA511C body", Text.Encoding.ASCII.GetString(b.Link.Streams(clsDeviceFDU500.ID_K10_FirmwareA).ToArray))
        End Using
    End Sub

    <Fact>
    Public Sub J15_FactoryReset_RunsTheServiceCommand()
        Using b As New Bench
            b.ClickAndWaitFor("btnFactoryReset", "Daten erfolgreich übertragen.")
            ' The link records each request as text, so the service command can be checked by its
            ' string.
            Assert.Contains("K8 &HB70 0 0", b.Link.Requests)
            Assert.False(b.Link.ProgMode)
        End Using
    End Sub

    <Fact>
    Public Sub J16_TestBenchParameters_ReadAndWritten()
        Using b As New Bench(role:=e_UserRole.EKSD_Service)
            b.Click("btnReadDevParas")
            ' The write button becomes enabled only after a read has finished, so the test waits
            ' for both.
            Assert.True(Bench.Until(Function() b.Ctl(Of TextBox)("TxtBxD010").Text = "30" And b.Ctl(Of Button)("btnrWriteDevParas").Enabled))
            b.Ctl(Of TextBox)("TxtBxD001").Text = "11"
            b.ClickAndWaitFor("btnrWriteDevParas", "Daten erfolgreich übertragen.")
            ' The test bench value D001 goes to info 3870.
            Assert.Equal(CUShort(11), b.Link.Info(3870))
        End Using
    End Sub

    <Fact>
    Public Sub J16_TestbenchAndK3_FollowTheDevice_K3GoesOffAfterFiveSeconds()
        Using b As New Bench(role:=e_UserRole.EKSD_Service)
            b.Click("btnTB")
            ' Button texts follow the state reported back by the device, not the click itself,
            ' hence each wait.
            Assert.True(Bench.Until(Function() b.Ctl(Of Button)("btnTB").Text = "TB - Off"))
            b.Click("btnK3")
            Assert.True(Bench.Until(Function() b.Ctl(Of Button)("btnK3").Text = "K3 - Off"))
            ' K3 is switched on with the value 1 and, with no further click, switched off with 0;
            ' the test relies on this automatic switch-off.
            Assert.Contains("K8 &HB73 1 0", b.Link.Requests)
            Assert.True(Bench.Until(Function() b.Ctl(Of Button)("btnK3").Text = "K3 - On"))
            Assert.Contains("K8 &HB73 0 0", b.Link.Requests)
            b.Click("btnTB")
            Assert.True(Bench.Until(Function() b.Ctl(Of Button)("btnTB").Text = "Testbench"))
        End Using
    End Sub

    <Fact>
    Public Sub J17_PassphraseIsWritten()
        Using b As New Bench
            b.Ctl(Of TextBox)("txtBxPassphrase").Text = "sesam-oeffne-dich"
            ' The longer passphrase keeps the write button disabled, and the shorter one enables
            ' it.
            Assert.False(b.Ctl(Of Button)("btnWritePassphrase").Enabled)
            b.Ctl(Of TextBox)("txtBxPassphrase").Text = "sesam-oeffne"
            b.Click("btnWritePassphrase")
            Assert.True(Bench.Until(Function() b.Link.Streams.ContainsKey(clsDeviceFDU500.ID_K10_Passphrase) And Not b.Link.ProgMode))
            ' The passphrase goes out as ASCII bytes on its own stream, with nothing added.
            Assert.Equal("sesam-oeffne", Text.Encoding.ASCII.GetString(b.Link.Streams(clsDeviceFDU500.ID_K10_Passphrase).ToArray))
        End Using
    End Sub

    <Fact>
    Public Sub J18_CatalogueDevice_GetsItsHardwareConfiguration_AndRole8ItsDevPage()
        Using b As New Bench(online:=False, role:=e_UserRole.DeveloperRole)
            ' A catalogue device has no hardware configuration, so the form asks for one and shows
            ' a single tab until one is chosen.
            b.WaitForMessage("Please select Hardware-configuration.")
            Assert.Equal(1, b.Ctl(Of TabControl)("TC").TabPages.Count)
            b.Ctl(Of ComboBox)("CbBxHWPara3").SelectedIndex = 3
            b.Click("BtnHWConfig")
            ' Applying the configuration adds two tabs, fills HWConfigStr and loads the default
            ' A001 of 2; the developer role adds the TbPgDev page.
            Assert.Equal(3, b.Ctl(Of TabControl)("TC").TabPages.Count)
            Assert.Contains("W", b.Dev.Identification.HWConfigStr)
            Assert.Equal("2", b.Ctl(Of TextBox)("txtBxA001").Text)
            Assert.Contains(b.Ctl(Of TabControl)("TC_Parameter").TabPages.Cast(Of TabPage), Function(p) p.Name = "TbPgDev")
        End Using
    End Sub

    <Fact>
    Public Sub J19_LanguageAndHostMessages()
        Using b As New Bench
            b.Click("BtnParasRead")
            Assert.True(Bench.Until(Function() b.Ctl(Of TextBox)("txtBxA001").Text = "5" And b.Dev.StateParaRW = clsDeviceFDU500.eStatePara.None))
            ' The language is English when validation runs and is switched back afterwards, yet
            ' the English message arrives: the text is chosen when the check runs, not when it is
            ' shown.
            CType(b.Frm, iSetLanguage).SetLanguage(clsDLLMLSupport.eLanguage.en)
            b.Ctl(Of TextBox)("txtBxA001").Text = "3"
            b.Click("BtnValidateParas")
            CType(b.Frm, iSetLanguage).SetLanguage(clsDLLMLSupport.eLanguage.Deutsch)
            b.WaitForMessage("Parameter combination not allowed.")
            ' The labels showed °C already: the language change converts no value.
            Assert.Equal("", b.Ctl(Of TextBox)("TxtBxOutputVol").Text)
            b.Dev.TempAnz.Unit = e_Temp_Unit.Fahrenheit
            ' After the unit changes, TEMPERATURE_DISPLAY_CHANGED makes the form relabel its
            ' temperature labels with the new unit.
            b.Dev.SendMessage2Device(0, e_MessageId.TEMPERATURE_DISPLAY_CHANGED, 0, 0)
            Assert.StartsWith("[°F", b.Ctl(Of Panel)("pnlUserMaxValue").Controls.OfType(Of Label).Concat(b.Ctl(Of Control)("grpBxPrStatus2").Controls.OfType(Of Label)).First(Function(l) l.Text.Contains("Temperatur")).Text)
        End Using
    End Sub

    <Fact>
    Public Sub J1_J7_OfflineProjectDevice_OpensWithItsFile()
        ' A minimal project file with one section per content type, closed by [END]; its HW values
        ' make the offline form open as an FDU510 with three tabs.
        Dim dev = String.Join(vbLf, "[Parameter]", "3110;9", "5143;1", "[InterfaceParas]", "4246;0", "5144;9", "[NfsParas]", "4250;0",
                              "[FeatureParas]", "5202;0", "[HWParas]", "3167;510", "3826;3", "3166;1", "[END]")
        Using b As New Bench(online:=False, devFile:=dev)
            Assert.Contains("FDU510", b.Ctl(Of Label)("LblHWParasStr").Text)
            Assert.Equal(3, b.Ctl(Of TabControl)("TC").TabPages.Count)
            b.Click("BtnLoad")
            Assert.Equal("9", b.Ctl(Of TextBox)("txtBxA001").Text)
        End Using
    End Sub
End Class
