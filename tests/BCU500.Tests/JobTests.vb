''' <summary>One test per job of the BCU500 plug-in, through tool, device, DeviceLink and form.</summary>
Public Class JobTests

    ''' <summary>
    ''' The tool offers four variants. Firmware KS01AA570A with device type 3 maps to variant 3,
    ''' while an ident with KS01AA560A gives Nothing.
    ''' </summary>
    <Fact>
    Public Sub J1_J2_ToolListsItsVariants_AndFindsTheVariantOfAnIdent()
        Dim tool As New clsDeviceTool
        Assert.Equal("BCU500", tool.Info.Name)
        Assert.Equal(4, tool.Info.Variants.Length)
        Dim found As iDeviceTool.s_Variant
        Dim dev = tool.GetNewDeviceByIdent(New clsIdentifikation With {.FWString = "KS01AA570A", .Geraetetyp = 3}, found)
        Assert.Equal(3, found.VariantNumber)
        Assert.Equal(1, tool.GetNewDevice(1).Identification.Geraetetyp)
        Assert.Null(tool.GetNewDeviceByIdent(New clsIdentifikation With {.FWString = "KS01AA560A"}, found))
    End Sub

    ''' <summary>
    ''' Going online puts BCU570 in the title and C1 and F1 in HWConfigStr. With info 3827 at 0, a
    ''' reread changes C1 to C0 and takes TbPgTC out of TCParameter.
    ''' </summary>
    <Fact>
    Public Sub J3_J4_J12_GoingOnlineReadsTheHWParameters_AndTheTitleAndTabsFollow()
        Using b As New Bench
            Assert.Contains("(BCU570", b.Frm.Text)
            Assert.Contains("C1", b.Dev.Identification.HWConfigStr)
            Assert.Contains("F1", b.Dev.Identification.HWConfigStr)
            Dim tc = b.Ctl(Of TabPage)("TbPgTC")
            Assert.Contains(tc, b.Ctl(Of TabControl)("TCParameter").TabPages.Cast(Of TabPage))
            ' LOGIN_CHANGED carries the user id as its third argument, here 77, and the device
            ' keeps it as Key_UserID.
            b.Dev.SendMessage2Device(0, e_MessageId.LOGIN_CHANGED, 77, e_Key_Typ.none)
            Assert.Equal(CUShort(77), b.Dev.Key_UserID)
            b.Link.Info(3827) = 0
            b.Click("BtnReadHWParas")
            b.Wait(Function() b.Dev.Identification.HWConfigStr.Contains("C0"))
            Assert.DoesNotContain(tc, b.Ctl(Of TabControl)("TCParameter").TabPages.Cast(Of TabPage))
        End Using
    End Sub

    <Fact>
    Public Sub J5_LiveProcessValuesAreShown()
        Using b As New Bench
            b.Wait(Function() b.Ctl(Of TextBox)("TxtBxFlammenstrom").Text = "1.5")
            Assert.Equal("12.3", b.Ctl(Of TextBox)("TxtBxRestlaufzeit").Text)
            Assert.Equal("Normaler Betrieb", b.Ctl(Of TextBox)("TxtBxGeraeteStatus").Text)
            ' The second argument of EditText is an info number, not a list index, so this reads
            ' item 1 of ProcessEdit.
            Assert.Equal("230", EditText(b.Dev.ProcessEdit, 1))
        End Using
    End Sub

    ''' <summary>
    ''' Activate, OK and deactivate must yield four non-zero commands in the order 2, 4, 3, 1,
    ''' followed by a final MODE 0.
    ''' </summary>
    <Fact>
    Public Sub J6_ManualMode_SendsActivateStartAndLeaveCommands()
        Using b As New Bench
            Assert.True(b.Ctl(Of GroupBox)("GrpBxHB").Visible)
            b.Click("BtnActivateHB")
            ' Byte 17 of frame 1 at 3 is what lets BtnHBOK become enabled, which the next line
            ' waits for.
            b.Link.Frames(1)(17) = 3
            b.Wait(Function() b.Ctl(Of Button)("BtnHBOK").Enabled)
            b.Click("BtnHBOK")
            b.Click("BtnDeactivateHB")
            Bench.Pump(100)
            ' In remote control the live view repeats the current command (0 here) every 8th frame.
            Dim commands = b.Link.Requests.Where(Function(r) r.StartsWith("K8E &H8002 4 1 3 ")).Select(Function(r) r.Split(" "c)(6)).Where(Function(c) c <> "0").ToList
            Assert.Equal({"2", "4", "3", "1"}, commands)
            Assert.Equal("MODE 0", b.Link.Requests.Last(Function(r) r.StartsWith("MODE")))
        End Using
    End Sub

    ''' <summary>
    ''' The combos show the read values as item texts, such as "(2) V2".
    ''' </summary>
    <Fact>
    Public Sub J7_ReadParameters_FillsTheParameterControls()
        Using b As New Bench
            ReadParas(b)
            Assert.Equal("(2) V2", b.Ctl(Of ComboBox)("CbbxP52").Text)
            Assert.Equal("5", b.Ctl(Of ComboBox)("CbbxP94").Text)
            Assert.Equal("30", b.Ctl(Of TextBox)("TxtBxP42").Text)
        End Using
    End Sub

    ''' <summary>
    ''' P01 at 7 must arrive at info 3110, info 3153 must be non-zero, and programming mode must
    ''' end.
    ''' </summary>
    <Fact>
    Public Sub J8_WriteParameters_WritesTheChangeAndItsChecksum()
        Using b As New Bench
            ReadParas(b)
            b.Ctl(Of TextBox)("TxtBxP01").Text = "7"
            b.ClickAndWaitFor("BtnParasWrite", "Die Daten wurden übertragen.")
            Assert.Equal(CUShort(7), b.Link.Info(3110))
            Assert.NotEqual(CUShort(0), b.Link.Info(3153))
            Assert.False(b.Link.ProgMode)
        End Using
    End Sub

    ''' <summary>
    ''' P01 at 99 fails validation in German and again in English. The English switch relabels
    ''' counters and tabs without changing how many counters there are.
    ''' </summary>
    <Fact>
    Public Sub J9_J10_J16_ValidateAndDefaultParameters_InTheChosenLanguage()
        Using b As New Bench
            ReadParas(b)
            b.Ctl(Of TextBox)("TxtBxP01").Text = "99"
            b.ClickAndWaitFor("BtnValidateParas", "Ungültige Eingaben sind rot markiert. Bitte korrigieren.")
            ' The counter count is taken before the switch, so the switch is shown to rebuild
            ' labels without adding or losing items.
            Dim counters = b.Dev.RalravioCounterEdit.GetAnz
            ' Finally restores German even when an English assert fails, so the later German
            ' message waits still hold.
            Try
                b.Frm.SetLanguage(clsDLLMLSupport.eLanguage.en)
                b.ClickAndWaitFor("BtnValidateParas", "Invalid entries are marked red. Please correct them.")
                Assert.Equal(counters, b.Dev.RalravioCounterEdit.GetAnz)
                Assert.Equal("Hours mains", b.Dev.RalravioCounterEdit.EditVisuItems(0).Label.Text)
                Assert.Equal("Statistics", b.Ctl(Of TabPage)("Statistics").Text)
            Finally
                b.Frm.SetLanguage(clsDLLMLSupport.eLanguage.Deutsch)
            End Try
            ' Defaults put 5 into P01, which then validates.
            b.Click("BtnSetDefaultParas")
            Assert.Equal("5", b.Ctl(Of TextBox)("TxtBxP01").Text)
            b.ClickAndWaitFor("BtnValidateParas", "Parameter OK!")
        End Using
    End Sub

    ''' <summary>
    ''' A three-line text file in the project folder becomes the file that HostBench answers to the
    ''' load dialog.
    ''' </summary>
    <Fact>
    Public Sub J11_LoadParametersOfAPrideTo3xProject()
        Using b As New Bench
            b.FileName = IO.Path.Combine(b.Dev.Identification.sProjectFolder, "old.epk")
            IO.File.WriteAllLines(b.FileName, {"BCU 570 project", "P01 = 7 uA", "P40 = (3) Mit RBW"})
            b.Click("BtnLoadBCS3")
            b.Wait(Function() b.Ctl(Of TextBox)("TxtBxP01").Text = "7")
            ' The text "(3) Mit RBW" for P40 must select index 3.
            Assert.Equal(3, b.Ctl(Of ComboBox)("CbbxP40").SelectedIndex)
        End Using
    End Sub

    <Fact>
    Public Sub J11_SaveAndLoadTheProjectFile()
        Using b As New Bench
            ReadParas(b)
            b.Ctl(Of TextBox)("TxtBxP01").Text = "8"
            b.ClickAndWaitFor("BtnSave", "Die Daten wurden im Projekt gespeichert.")
            b.Ctl(Of TextBox)("TxtBxP01").Text = "9"
            ' The assert follows the click directly, so the load must finish within the click.
            b.Click("BtnLoad")
            Assert.Equal("8", b.Ctl(Of TextBox)("TxtBxP01").Text)
        End Using
    End Sub

    ''' <summary>
    ''' Under EKSD_Service, HW parameter 5 at index 2 must arrive at info 3828 as 2, with access
    ''' level 100 and a non-zero info 3175.
    ''' </summary>
    <Fact>
    Public Sub J12_WriteHWParameters_LogsInAtLevel100_AndWritesTheChecksum()
        Using b As New Bench(role:=e_UserRole.EKSD_Service)
            b.Ctl(Of ComboBox)("CbBxHWPara5").SelectedIndex = 2
            b.ClickAndWaitFor("BtnWriteHWParas", "Die Daten wurden übertragen.")
            ' The joined request log is the assert's message, shown when 3828 is not 2.
            Assert.True(2 = b.Link.Info(3828), String.Join(" | ", b.Link.Requests))
            Assert.Equal(CByte(100), b.Link.AccessLevel)
            Assert.NotEqual(CUShort(0), b.Link.Info(3175))
        End Using
    End Sub

    ''' <summary>
    ''' Offline, only one main tab shows. Saving a choice in all five HW combos writes dev1.devt,
    ''' named after sDeviceKey, and brings the tab count to 3.
    ''' </summary>
    <Fact>
    Public Sub J12_OfflineHWConfiguration_OfANewDevice_IsSavedToTheProject()
        Using b As New Bench(online:=False)
            Assert.Equal(1, b.Ctl(Of TabControl)("TC").TabCount)
            For Each combo In {"CbBxHWPara2", "CbBxHWPara3", "CbBxHWPara4", "CbBxHWPara5", "CbBxHWPara6"}
                b.Ctl(Of ComboBox)(combo).SelectedIndex = 1
            Next
            b.ClickAndWaitFor("BtnHWConfig", "Die Daten wurden im Projekt gespeichert.")
            Assert.True(IO.File.Exists(b.Dev.Identification.sProjectFolder & "\dev1.devt"))
            Assert.Contains("F1", b.Dev.Identification.HWConfigStr)
            Assert.Equal(3, b.Ctl(Of TabControl)("TC").TabCount)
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
    Public Sub J14_Statistics_OnAllFourSubTabs_AreReadAndReset()
        Using b As New Bench
            b.Click("BtnReadUserStat")
            b.Wait(Function() EditText(b.Dev.UserCounterEdit, 3756) = "1")
            Assert.Equal("40", EditText(b.Dev.UserCounterEdit, 3758))
            Assert.Equal("1", EditText(b.Dev.UserStatEdit, 3505))
            b.Click("BtnResetUserStat")
            b.Wait(Function() b.Link.Info(3505) = 0 And b.Dev.StateUserStatRW = clsDeviceBCU500.eStatePara.None)
            Assert.Equal("0", EditText(b.Dev.UserCounterEdit, 3758))
            ' Info 3205 is 2 after the user reset, and the total statistics below show the same 2.
            Assert.Equal(CUShort(2), b.Link.Info(3205))

            b.Click("BtnReadStat")
            b.Wait(Function() EditText(b.Dev.RalravioCounterEdit, 3458) = "120")
            Assert.Equal("2", EditText(b.Dev.RalravioStatEdit, 3205))

            b.Click("BtnReadHistorie")
            b.Wait(Function() b.Ctl(Of TextBox)("TxtBxErrorHour1").Text = "1234")
            Assert.Equal("120", b.Ctl(Of TextBox)("TxtBxHistAktBetriebstd").Text)
            b.Click("BtnResetHistorie")
            ' The history reset zeroes info 556, and the first fault hour shows -- again.
            b.Wait(Function() b.Link.Info(556) = 0 And b.Ctl(Of TextBox)("TxtBxErrorHour1").Text = "--")

            b.Click("BtnReadPowerStat")
            ' A power-module counter joins two words: 11 + 65536 × 11 = 720907.
            b.Wait(Function() EditText(b.Dev.PowerModulCounterEdit, 3896) = CStr(11 + 65536 * 11))
        End Using
    End Sub

    <Fact>
    Public Sub J15_SaveProtocol_HandsParameterAndStatisticsContentToTheHost()
        Using b As New Bench
            ReadParas(b)
            b.Click("BtnSaveStat")
            Assert.Contains("SAVE_PROTOCOL_FILE", b.HostCalls)
            Assert.Contains(b.Dev.ParameterContent, Function(l) l.EndsWith(": 5"))
            Assert.NotEmpty(b.Dev.StatisticsContent)
        End Using
    End Sub

    <Fact>
    Public Sub J17_FocusAndClose_AreReportedToTheHost()
        Using b As New Bench
            ' OnGotFocus is not public, so it is invoked by reflection. The 1 in the host call is
            ' the id passed to GetNewForm.
            b.Frm.GetType.GetMethod("OnGotFocus", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(b.Frm, {EventArgs.Empty})
            Assert.Contains("frmGotFocus 1", b.HostCalls)
            b.Frm.Close()
            Assert.Contains("frmClosing 1", b.HostCalls)
        End Using
    End Sub

    ''' <summary>
    ''' Returns the text of the first non-Nothing item whose Infonumber is nr. First throws when
    ''' there is no such item, so a missing item fails the test instead of giving an empty text.
    ''' </summary>
    Friend Shared Function EditText(list As clsDeviceBCU500.clsListEditVisuItems, nr As UInt16) As String
        Return list.EditVisuItems.First(Function(v) v IsNot Nothing AndAlso v.Infonumber = nr).Edit.Text
    End Function

    ''' <summary>
    ''' Shared with RuleTests. It waits for P01's 5 and for the read state to be back at None, so a
    ''' write can follow at once.
    ''' </summary>
    Friend Shared Sub ReadParas(b As Bench)
        b.Click("BtnParasRead")
        b.Wait(Function() b.Ctl(Of TextBox)("TxtBxP01").Text = "5" And b.Dev.StateParaRW = clsDeviceBCU500.eStatePara.None)
    End Sub
End Class
