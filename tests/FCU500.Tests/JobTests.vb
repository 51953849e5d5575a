''' <summary>One test per job of the FCU500 plug-in, through tool, device, DeviceLink and form.</summary>
Public Class JobTests

    <Fact>
    Public Sub J0_ToolListsEightVariants_AndFindsTheVariantOfAnIdent()
        Dim tool As New clsDeviceTool
        Dim info = tool.Info
        ' Eight variants; index 6 holds the FCU505EP key.
        Assert.Equal(8, info.Variants.Length)
        Assert.Equal("EP_System500_FCU505EP", info.Variants(6).key)
        Dim found As iDeviceTool.s_Variant
        ' found receives the variant matching this ident, here number 7.
        Dim dev = tool.GetNewDeviceByIdent(New clsIdentifikation With {.FWString = "KS03AA500A", .HWVariante = "505", .Geraetetyp = 3}, found)
        Assert.Equal(7, found.VariantNumber)
        ' Offline devices are made by variant index: index 5 carries HW variant "505".
        Assert.Equal("505", tool.GetNewDevice(5).Identification.HWVariante)
        ' An offline FCU505-MB maps back to its variant.
        tool.GetNewDeviceByIdent(tool.GetNewDevice(7).Identification, found)
        Assert.Equal(7, found.VariantNumber)
        ' An unknown firmware string yields no device.
        Assert.Null(tool.GetNewDeviceByIdent(New clsIdentifikation With {.FWString = "KS01AA560A"}, found))
    End Sub

    <Fact>
    Public Sub J1_J2_J9_GoingOnlineReadsTheHWParameters_AndTheHostHearsOfThem()
        Using b As New Bench
            ' The form title carries the HW configuration string read at start, in parentheses.
            Assert.Contains("(FCU500 Fw-03 W C1 F1 H1 Kx)", b.Frm.Text)
            Assert.Equal("FCU500 Fw-03 W C1 F1 H1 Kx", b.Dev.Identification.HWConfigStr)
            ' LOGIN_CHANGED passes the user ID as its third argument: 77 becomes Key_UserID.
            b.Dev.SendMessage2Device(0, e_MessageId.LOGIN_CHANGED, 77, e_Key_Typ.none)
            Assert.Equal(CUShort(77), b.Dev.Key_UserID)
            ' Info 3828 on the link drives the F digit: a reread turns F1 into F2.
            b.Link.Info(3828) = 2
            b.Click("BtnReadHWParas")
            Assert.True(Bench.Until(Function() b.Dev.Identification.HWConfigStr.Contains("F2")))
            ' Closing reports the form ID "1" the bench gave GetNewForm.
            b.Frm.Close()
            Assert.Contains("frmClosing 1", b.HostCalls)
        End Using
    End Sub

    <Fact>
    Public Sub J2_TemperatureUnitChange_ConvertsTheShownTemperatures()
        Using b As New Bench
            OpenParameters(b)
            ' Changing TempAnz alone converts nothing; the TEMPERATURE_DISPLAY_CHANGED message
            ' that follows makes the form redraw in the new unit.
            b.Dev.TempAnz.Unit = e_Temp_Unit.Fahrenheit
            b.Dev.TempAnz.UnitText = "°F"
            b.Dev.SendMessage2Device(0, e_MessageId.TEMPERATURE_DISPLAY_CHANGED, 0, 0)
            ' 750 °C = 1023.2 K = 1382 °F; the difference P23 of 50 K shows as 122 °F above 0 °C.
            Assert.Equal("1382", b.Ctl(Of TextBox)("TxtBxP24").Text)
            ' The difference is converted like a temperature: 50 × 1.8 + 32 = 122.
            Assert.Equal("122", b.Ctl(Of TextBox)("TxtBxP23").Text)
        End Using
    End Sub

    <Fact>
    Public Sub J3_LiveProcessValuesAreShown()
        Using b As New Bench
            ' The remaining time appears once the link's first live frame was read.
            Assert.True(Bench.Until(Function() b.Ctl(Of TextBox)("TxtBxRestlaufzeit").Text = "12.3"))
            ' The same frame sets EingangStart, EingangGasMin and AusgangReglerfreigabe.
            Assert.True(b.Dev.K1Data.EingangStart And b.Dev.K1Data.EingangGasMin And b.Dev.K1Data.AusgangReglerfreigabe)
            Assert.Equal("08", b.Ctl(Of RichTextBox)("RTBxAnzeige").Text)
            Assert.Equal("800", b.Ctl(Of RichTextBox)("RTBxTemp").Text)
            ' 10737 tenths of a Kelvin are 800.5 °C, rounded to 801.
            b.Link.Frames(1)(21) = &HF1
            ' A byte changed in the frame the link serves is picked up on the next poll.
            Assert.True(Bench.Until(Function() b.Ctl(Of RichTextBox)("RTBxTemp").Text = "801"))
            ' Bus input SPS (bit 8) lights its lamp beside the flame signal.
            b.Link.Frames(1)(22) = 8
            ' Samples one pixel inside the lamp drawn on PictureBox2; it turns LimeGreen once the
            ' input bit is set.
            Dim lamp = Function() CType(b.Ctl(Of PictureBox)("PictureBox2").Image, Bitmap).GetPixel(229 + 28 + 7, 187 + 7).ToArgb
            Assert.True(Bench.Until(Function() lamp() = Color.LimeGreen.ToArgb))
        End Using
    End Sub

    '''<summary>Opens the parameter tab (which reads the parameters) and waits until they are shown.</summary>
    Friend Shared Sub OpenParameters(b As Bench)
        ' Selecting the parameter tab starts the read by itself.
        b.Ctl(Of TabControl)("TC").SelectedIndex = 1
        ' P34 shows 6 once the start file's 60 tenths are read, and StateParaRW back at None means
        ' the read has finished.
        Assert.True(Bench.Until(Function() b.Ctl(Of TextBox)("TxtBxP34").Text = "6" And b.Dev.StateParaRW = clsDeviceFCU500.eStatePara.None))
    End Sub

    <Fact>
    Public Sub J1_J9_OfflineDevice_AsksForTheHWConfiguration_AndTakesIt()
        ' Offline there is no link, so the form asks for the HW configuration at once.
        Using b As New Bench(online:=False)
            Assert.Contains("Please select Hardware-configuration.", b.Messages)
            ' Until configured, the parameter control shows a single page.
            Assert.Equal(1, b.Ctl(Of TabControl)("TCParameter").TabPages.Count)
            b.Ctl(Of ComboBox)("CbBxHWPara2").SelectedIndex = 1
            b.Ctl(Of ComboBox)("CbBxHWPara3").SelectedIndex = 3
            b.Ctl(Of ComboBox)("CbBxHWPara4").SelectedIndex = 0
            b.Ctl(Of ComboBox)("CbBxHWPara5").SelectedIndex = 2
            b.Ctl(Of ComboBox)("CbBxHWPara6").SelectedIndex = 1
            ' Taking the configuration saves the device file, confirmed by this message.
            b.ClickAndWaitFor("BtnHWConfig", "Die Datei wurde gespeichert.")
            ' The chosen box indices give C0 F2 H1 in the title.
            Assert.Contains("(FCU500 Fw-03 W C0 F2 H1 Kx)", b.Frm.Text)
            ' With a configuration the main tab control gets its three pages.
            Assert.Equal(3, b.Ctl(Of TabControl)("TC").TabPages.Count)
            ' Offline, the configuration lands in a .devt file named after sDeviceKey in the
            ' project folder.
            Assert.True(IO.File.Exists(b.Dev.Identification.sProjectFolder & "\dev1.devt"))
            ' F2 needs P40 = 3, which the defaults chose.
            Assert.Equal(3, b.Ctl(Of ComboBox)("CbbxP40").SelectedIndex)
        End Using
    End Sub

    <Fact>
    Public Sub J4_ManualMode_ActivatesDrivesAndEnds()
        Using b As New Bench
            Assert.True(b.Ctl(Of GroupBox)("GrpBxHB").Visible)
            b.Click("BtnActivateHB")
            ' Activating switches the device into mode 5, as the link's request log shows, and
            ' sends a K8E request whose seventh field is 2.
            Assert.True(Bench.Until(Function() b.Link.Requests.Contains("MODE 5")))
            Assert.True(b.Link.Requests.Any(Function(r) r.StartsWith("K8E &H8002 3 1 3 ") AndAlso r.Split(" "c)(6) = "2"))
            ' The device reports remote control via optical link: the manual buttons appear.
            b.Link.Frames(1)(12) = 3
            ' Waits for both the OK button and P40_Klappe, which the up/down presses below need.
            Assert.True(Bench.Until(Function() b.Ctl(Of Button)("BtnHBOK").Visible And b.Dev.P40_Klappe))
            b.Click("BtnHBOK")
            ' OK sends 4 in the same field.
            Assert.True(b.Link.Requests.Last.Split(" "c)(6) = "4")
            ' In operation (status 11) with a flap, Up drives open (5) and a second press stops (8).
            Assert.True(Bench.Until(Function() b.Ctl(Of CheckBox)("ChkBxFreigabeButtons").Checked))
            b.Click("BtnHBUp")
            Assert.True(b.Link.Requests.Last.Split(" "c)(6) = "5")
            b.Click("BtnHBUp")
            Assert.True(b.Link.Requests.Last.Split(" "c)(6) = "8")
            b.Click("BtnDeactivateHB")
            ' Deactivating returns the device to mode 0.
            Assert.True(Bench.Until(Function() b.Link.Requests.Contains("MODE 0")))
        End Using
    End Sub

    <Fact>
    Public Sub J5_ReadParameters_FillsTheParameterControls()
        Using b As New Bench
            OpenParameters(b)
            ' P47 and P24 show the start file's values in the display units.
            Assert.Equal("60", b.Ctl(Of TextBox)("TxtBxP47").Text)
            Assert.Equal("750", b.Ctl(Of TextBox)("TxtBxP24").Text)
            ' No message box may appear during a read; any that did are the failure text.
            Assert.True(b.Messages.Count = 0, String.Join(" | ", b.Messages))
        End Using
    End Sub

    <Fact>
    Public Sub J6_ValidateParameters_MarksAnInvalidEntry()
        Using b As New Bench
            OpenParameters(b)
            ' The unchanged values validate first, so the later failure comes from the edit alone.
            b.ClickAndWaitFor("BtnValidateParas", "Parameter OK!")
            b.Ctl(Of TextBox)("TxtBxP30").Text = "x"
            b.ClickAndWaitFor("BtnValidateParas", "Ungültige Eingaben sind rot markiert. Bitte korrigieren.")
            ' The invalid entry is marked by its text colour.
            Assert.Equal(Color.Red, b.Ctl(Of TextBox)("TxtBxP30").ForeColor)
        End Using
    End Sub

    <Fact>
    Public Sub J7_WriteParameters_WritesTheChangeAndItsChecksum()
        Using b As New Bench
            OpenParameters(b)
            ' 5 s are written as 50 tenths to info 3807.
            b.Ctl(Of TextBox)("TxtBxP34").Text = "5"
            b.ClickAndWaitFor("BtnParasWrite", "Die Daten wurden übertragen.")
            Assert.Equal(CUShort(50), b.Link.Info(3807))
            ' The write also leaves a nonzero checksum at info 3153.
            Assert.NotEqual(CUShort(0), b.Link.Info(3153))
            ' Programming mode is left again after the write.
            Assert.False(b.Link.ProgMode)
        End Using
    End Sub

    <Fact>
    Public Sub J7_WriteOverEthernet_GoesOnAfterTheDeviceIdIsConfirmed()
        Using b As New Bench
            ' Device and link both switch to Ethernet, where writing asks to confirm the device
            ' ID.
            b.Dev.InterfaceTyp = e_Interface_Typ.Ethernet
            b.Link.InterfaceType = e_Interface_Typ.Ethernet
            b.Link.Frames(1)(19) = 4
            OpenParameters(b)
            b.Ctl(Of TextBox)("TxtBxP37").Text = "5"
            b.ClickAndWaitFor("BtnParasWrite", "Die Daten wurden übertragen.")
            ' The progmode question is answered with the bench's default Yes, and the write goes
            ' on.
            Assert.Contains("Selected Device is in Progmode?", b.Messages)
            ' P37's 5 lands at info 518 as 50.
            Assert.Equal(CUShort(50), b.Link.Info(518))
        End Using
    End Sub

    <Fact>
    Public Sub J8_ProjectFile_SavedAndLoadedBack()
        Using b As New Bench
            OpenParameters(b)
            ' Saving writes the project .dev file named after sDeviceKey.
            b.ClickAndWaitFor("BtnSave", "Die Daten wurden im Projekt gespeichert.")
            Dim lines = IO.File.ReadAllLines(b.Dev.Identification.sProjectFolder & "\dev1.dev")
            Assert.Equal("[Parameter]", lines(0))
            ' Parameters are stored raw by info number: 3807 keeps its 60 tenths, not the shown 6.
            Assert.Contains("3807;60", lines)
            Assert.Contains("[HWParas]", lines)
            b.Ctl(Of TextBox)("TxtBxP34").Text = "1"
            b.Click("BtnLoad")
            ' Loading restores the saved 6 over the edited 1.
            Assert.Equal("6", b.Ctl(Of TextBox)("TxtBxP34").Text)
        End Using
    End Sub

    <Fact>
    Public Sub J9_WriteHWParameters_AtDeveloperLevel()
        Using b As New Bench(role:=e_UserRole.DeveloperRole)
            ' Opens the tab without waiting for the parameter read.
            b.Ctl(Of TabControl)("TC").SelectedIndex = 1
            b.Ctl(Of ComboBox)("CbBxHWPara5").SelectedIndex = 2
            b.ClickAndWaitFor("BtnWriteHWParas", "Die Daten wurden übertragen.")
            ' Box index 2 is written as 2 to info 3828, the F digit, with a nonzero value at 3175
            ' beside it.
            Assert.Equal(CUShort(2), b.Link.Info(3828))
            Assert.NotEqual(CUShort(0), b.Link.Info(3175))
        End Using
    End Sub

    <Fact>
    Public Sub J10_ExtrasTab_ReadsTheDeviceName_AlsoWithoutTheTCTab()
        ' The extra start line sets info 3827 to 0, which shows as C0 in the title.
        Using b As New Bench("info 3827 0")
            Assert.Contains(" C0 ", b.Frm.Text)
            OpenParameters(b)
            Dim tcp = b.Ctl(Of TabControl)("TCParameter")
            tcp.SelectedTab = tcp.TabPages("TbPgExtras")
            ' The name still reaches the extras tab with C0.
            Assert.True(Bench.Until(Function() b.Ctl(Of TextBox)("TxtBxKundenName").Text.StartsWith("Ofen 1")))
        End Using
    End Sub

    <Fact>
    Public Sub J11_ChangePIN_WritesTheNewPIN()
        Using b As New Bench
            b.Ctl(Of TextBox)("TxtBxNewPIN").Text = "4321"
            b.Ctl(Of TextBox)("TxtBxNewPIN2").Text = "4321"
            b.Click("BtnChangePIN")
            ' The box empties only after the PIN was written.
            Assert.True(Bench.Until(Function() b.Ctl(Of TextBox)("TxtBxNewPIN").Text = ""))
            Assert.Equal(CUShort(4321), b.Link.Info(3154))
        End Using
    End Sub

    '''<summary>Opens the statistics tab, which streams the user counter names, and waits for them.</summary>
    Private Shared Sub OpenStatistics(b As Bench)
        ' Tab 2 opens statistics and starts the counter-name streams.
        b.Ctl(Of TabControl)("TC").SelectedIndex = 2
        ' Stream 13 must be complete before the user counters can be read.
        Assert.True(Bench.Until(Function() b.Ctl(Of TabControl)("TCStat").Enabled And b.Dev.GetK9_Counter_Stream_Status(13)))
    End Sub

    <Fact>
    Public Sub J12_UserStatistics_CountersAndFaults()
        Using b As New Bench
            OpenStatistics(b)
            ' The bar where the counter read left it (19 of 20 counters); the stream tick's 10 must stop at its end.
            b.Ctl(Of ProgressBar)("ProgressBarUserStat").Value = 95
            b.Click("BtnReadUserStat")
            ' Runs one tick of the form's private timer by reflection instead of waiting for it.
            b.Frm.GetType.GetMethod("TimerK5_Tick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(b.Frm, {Nothing, EventArgs.Empty})
            Assert.True(Bench.Until(Function() b.Dev.UserStatEdit.ItemAvail(3501) AndAlso b.Dev.UserStatEdit.EditVisuItems(b.Dev.UserStatEdit.GetItemNdx(3501)).Edit.Text = "4"))
            ' The counter combines two words of 5 each: 5 + 65536 × 5 = 327685.
            Assert.True(Bench.Until(Function() b.Dev.UserCounterEdit.EditVisuItems(b.Dev.UserCounterEdit.GetItemNdx(3758)).Edit.Text = (5 + 65536 * 5).ToString))
            ' Reset asks first; the bench answers Yes.
            b.ClickAndWaitFor("BtnResetUserStat", "Soll die Statistik wirklich zurückgesetzt werden?")
            ' Reset zeroes info 3501 on the link and the state returns to None.
            Assert.True(Bench.Until(Function() b.Link.Info(3501) = 0 And b.Dev.StateUserStatRW = clsDeviceFCU500.eStatePara.None))
        End Using
    End Sub

    <Fact>
    Public Sub J13_DeviceStatistics_CountersAndFaults()
        Using b As New Bench
            OpenStatistics(b)
            b.Ctl(Of TabControl)("TCStat").SelectedIndex = 1
            ' The device tab streams its own counter names, stream 12.
            Assert.True(Bench.Until(Function() b.Dev.GetK9_Counter_Stream_Status(12) And b.Dev.RalravioCounterEdit.ItemAvail(3456)))
            b.Click("BtnReadStat")
            Assert.True(Bench.Until(Function() b.Dev.RalravioStatEdit.ItemAvail(3201) AndAlso b.Dev.RalravioStatEdit.EditVisuItems(b.Dev.RalravioStatEdit.GetItemNdx(3201)).Edit.Text = "9"))
            ' 7 + 65536 × 7 = 458759.
            Assert.True(Bench.Until(Function() b.Dev.RalravioCounterEdit.EditVisuItems(b.Dev.RalravioCounterEdit.GetItemNdx(3456)).Edit.Text = (7 + 65536 * 7).ToString))
        End Using
    End Sub

    <Fact>
    Public Sub J14_History_DiagnosisAndReset()
        Using b As New Bench
            OpenStatistics(b)
            b.Ctl(Of TabControl)("TCStat").SelectedIndex = 2
            ' The history tab reads at once; 1234 is the first entry's hour.
            Assert.True(Bench.Until(Function() b.Ctl(Of TextBox)("TxtBxErrorHour1").Text = "1234" And b.Dev.StateHistRW = clsDeviceFCU500.eStatePara.None))
            b.Click("BtnDiag1")
            ' Diagnosis of the first entry writes its mode and fault code.
            Assert.Equal("M: 3 FC: 18", b.Ctl(Of TextBox)("TxtBxDiagErrorcode2").Text)
            Assert.Contains("(3) Fernentriegelung ON", b.Ctl(Of ListBox)("LstBxErrorInputs1").Items.Cast(Of String))
            b.ClickAndWaitFor("BtnResetHistorie", "Soll die Historie wirklich zurückgesetzt werden?")
            Assert.True(Bench.Until(Function() b.Ctl(Of TextBox)("TxtBxErrorHour1").Text = "--"))
            ' Reset clears the whole history stream 4 on the link.
            Assert.True(b.Link.Streams(4).All(Function(x) x = 0))
        End Using
    End Sub

    <Fact>
    Public Sub J15_PowerModuleStatistics()
        Using b As New Bench
            OpenStatistics(b)
            b.Ctl(Of TabControl)("TCStat").SelectedIndex = 3
            ' 11 + 65536 × 11 = 720907 for the first power-module counter.
            Assert.True(Bench.Until(Function() b.Dev.PowerModulCounterEdit.EditVisuItems(0).Edit.Text = (11 + 65536 * 11).ToString))
            Assert.Equal("[n] Gasventil V1", b.Dev.PowerModulCounterEdit.EditVisuItems(0).Label.Text)
            ' The 14 counters stand in three columns of 5, 5 and 4: the sixth tops the second column.
            Assert.Equal(14, b.Dev.PowerModulCounterEdit.EditVisuItems(10).Edit.Top)
        End Using
    End Sub

    <Fact>
    Public Sub J16_SaveProtocol_HandsTheContentsToTheHost_MarkingF0Parameters()
        ' The start line sets info 3828 to 0, making the device F0.
        Using b As New Bench("info 3828 0")
            OpenParameters(b)
            b.Click("BtnSaveStat")
            ' The protocol reaches the host as the SAVE_PROTOCOL_FILE message.
            Assert.Contains("SAVE_PROTOCOL_FILE", b.HostCalls)
            ' Parameter lines end in the shown value, such as P34's 6, and F0 marks P40's line
            ' with a leading "*".
            Assert.Contains(b.Dev.ParameterContent, Function(l) l.EndsWith(": 6"))
            Assert.Contains(b.Dev.ParameterContent, Function(l) l.StartsWith("*") And l.Contains("P40"))
            ' The statistics contents include the history lines.
            Assert.Contains(b.Dev.StatisticsContent, Function(l) l.StartsWith("History0;"))
        End Using
    End Sub

    <Fact>
    Public Sub J17_Language_SwitchesTextsAndMessages()
        Using b As New Bench
            ' SetLanguage relabels the controls at once and also changes the message texts.
            b.Frm.SetLanguage(clsDLLMLSupport.eLanguage.en)
            Assert.Equal("Read", b.Ctl(Of Button)("BtnParasRead").Text)
            b.Ctl(Of TabControl)("TC").SelectedIndex = 1
            b.Ctl(Of TextBox)("TxtBxP30").Text = "x"
            b.ClickAndWaitFor("BtnValidateParas", "Invalid entries are marked red. Please correct them.")
            ' The HW configuration string stays the same in either language.
            Assert.Contains("(FCU500 Fw-03 W C1 F1 H1 Kx)", b.Frm.Text)
            b.Frm.SetLanguage(clsDLLMLSupport.eLanguage.Deutsch)
            Assert.Equal("Auslesen", b.Ctl(Of Button)("BtnParasRead").Text)
        End Using
    End Sub
End Class
