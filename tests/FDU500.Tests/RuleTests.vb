''' <summary>The rules and error paths the jobs rest on.</summary>
Public Class RuleTests

    Private Shared Sub ReadParas(b As Bench)
        b.Click("BtnParasRead")
        ' Waiting for Busy to clear, not only for the value, keeps the next click from meeting a
        ' read still running.
        Assert.True(Bench.Until(Function() b.Ctl(Of TextBox)("txtBxA001").Text = "5" And Not b.Busy))
    End Sub

    <Fact>
    Public Sub WrongPin_IsReported_AndNothingIsWritten()
        Using b As New Bench(role:=e_UserRole.SpecialistRole)
            ReadParas(b)
            ' The host answers the PIN dialog with this wrong value, so the write must stop before
            ' info 3110 changes and programming mode must be left.
            b.Pin = "9999"
            b.Ctl(Of TextBox)("txtBxA001").Text = "7"
            b.ClickAndWaitFor("BtnParasWrite", "Fehler: PIN ist falsch!")
            Assert.Equal(CUShort(5), b.Link.Info(3110))
            Assert.False(b.Link.ProgMode)
        End Using
    End Sub

    ''' <summary>The Device-ID is entered in hex: 065 is the coding switch address 101.</summary>
    <Theory>
    <InlineData("065", 7)>
    <InlineData("066", 5)>
    Public Sub Ethernet_WritesOnlyAfterTheRightDeviceId(deviceId As String, expected As Integer)
        Using b As New Bench(ethernet:=True)
            ReadParas(b)
            ' The host now answers the Device-ID question with this value; only "065", the bench's
            ' start value, lets the write go through.
            b.DeviceId = deviceId
            b.Ctl(Of TextBox)("txtBxA001").Text = "7"
            b.Click("BtnParasWrite")
            ' "PROG False" marks the end of either path, so both theory rows wait on the same
            ' condition.
            Assert.True(Bench.Until(Function() b.Link.Requests.Contains("PROG False") And b.Dev.StateParaRW = clsDeviceFDU500.eStatePara.None))
            Assert.Equal(CUShort(expected), b.Link.Info(3110))
        End Using
    End Sub

    <Fact>
    Public Sub DeniedComAccess_AbortsTheWrite()
        ' Byte 24 (StatusCom) 1: the operating unit holds the device.
        Using b As New Bench("frame 1 01 00 00 00 00 00 00 00 00 E6 00 19 00 00 00 00 00 00 00 00 00 00 00 01 01 0B 00 2E E0")
            ReadParas(b)
            b.Ctl(Of TextBox)("txtBxA001").Text = "7"
            b.Click("BtnParasWrite")
            ' The write stops after the "K1 1" request, and the pump gives any later request time
            ' to appear; MODE? must never be sent.
            Assert.True(Bench.Until(Function() b.Dev.StateParaRW = clsDeviceFDU500.eStatePara.None And b.Link.Requests.Contains("K1 1")))
            Bench.Pump(300)
            Assert.Equal(CUShort(5), b.Link.Info(3110))
            Assert.DoesNotContain("MODE?", b.Link.Requests)
        End Using
    End Sub

    <Fact>
    Public Sub AnotherDevice_IsNotWritten()
        Using b As New Bench
            ReadParas(b)
            ' Changing info 4011 after the read makes the device differ from the data read, and
            ' the write is refused.
            b.Link.Info(4011) = 4712
            b.Ctl(Of TextBox)("txtBxA001").Text = "7"
            b.ClickAndWaitFor("BtnParasWrite", "Different Device detected!" & vbLf & "Please read out data.")
            Assert.Equal(CUShort(5), b.Link.Info(3110))
        End Using
    End Sub

    <Fact>
    Public Sub UnchangedParameters_AreNotWritten()
        Using b As New Bench
            ReadParas(b)
            b.ClickAndWaitFor("BtnParasWrite", "Keine Daten geändert.")
            ' With nothing changed, the write stops before any request to the device.
            Assert.DoesNotContain("MODE?", b.Link.Requests)
        End Using
    End Sub

    <Fact>
    Public Sub FailedSave_IsNotReportedAsSaved()
        Using b As New Bench
            ReadParas(b)
            ' A folder in the place of the project file makes the write fail.
            IO.Directory.CreateDirectory(IO.Path.Combine(b.Dev.Identification.sProjectFolder, "dev1.dev"))
            b.Click("BtnSave")
            b.Wait(Function() b.Messages.Any(Function(m) m.StartsWith("Error during savecontent")))
            ' The pump gives a late success message time to appear, so its absence is meaningful.
            Bench.Pump(300)
            Assert.DoesNotContain("Datei gespeichert.", b.Messages)
        End Using
    End Sub

    <Theory>
    <InlineData(0, "1", False)>
    <InlineData(0, "20", True)>
    <InlineData(1, "4", False)>
    <InlineData(2, "5", True)>
    <InlineData(2, "6", False)>
    <InlineData(3, "5", True)>
    Public Sub FlameThreshold_MustFitTheFlameMonitoring(i004 As Integer, a001 As String, ok As Boolean)
        Using b As New Bench
            ReadParas(b)
            ' Which A001 values are accepted depends on the I004 selection: with index 0, 1 fails
            ' and 20 passes; with index 1, 4 fails; with index 2, 5 passes and 6 fails; with index
            ' 3, 5 passes.
            b.Ctl(Of ComboBox)("CbBxParaIOI004").SelectedIndex = i004
            b.Ctl(Of TextBox)("txtBxA001").Text = a001
            b.Click("BtnValidateParas")
            ' Any of the three outcomes ends the wait; only "Parameter OK!" counts as accepted.
            Assert.True(Bench.Until(Function() b.Messages.Contains("Parameter OK!") Or b.Messages.Contains("Ungültige Parameter.") Or b.Messages.Contains("Parameterkombination unzulässig.")))
            Assert.Equal(ok, b.Messages.Contains("Parameter OK!"))
        End Using
    End Sub

    <Fact>
    Public Sub ChecksumExeThatCannotStart_IsReported_AndTheInterfaceRestarts()
        Dim exe = IO.Path.Combine(IO.Path.GetDirectoryName(If(Reflection.Assembly.GetEntryAssembly, GetType(frmDeviceFDU500).Assembly).Location), "checksum.exe")
        ' A file that is not a program makes the start fail; the error is reported, and the
        ' restart with 1 has still been sent.
        IO.File.WriteAllText(exe, "not a program")
        Try
            Using b As New Bench("frame 1 01 00 00 00 00 00 00 00 00 E6 00 19 00 00 00 00 00 00 00 00 00 00 00 0C 00 0B 00 2E E0")
                b.Wait(Function() b.Messages.Any(Function(m) m.StartsWith("Error starting checksum.exe")))
                Assert.Contains("SendRestartInterface 1", b.HostCalls)
            End Using
        Finally
            IO.File.Delete(exe)
        End Try
    End Sub

    <Fact>
    Public Sub OlderFirmwareImage_IsNotSent_AndProgrammingModeGoesOff()
        Using b As New Bench
            Dim image = IO.Path.GetTempFileName
            ' The image's 510B is not newer than the device's 510C, so nothing reaches the
            ' firmware stream, and programming mode is turned off again.
            IO.File.WriteAllText(image, "header KS01AA510B body")
            b.Frm.GetType.GetField("fpath", BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(b.Frm, New String() {image, Nothing, Nothing})
            b.ClickAndWaitFor("BtnUpdate", "Same/old version found in device, Please try with upgraded version")
            Assert.False(b.Link.Streams.ContainsKey(clsDeviceFDU500.ID_K10_FirmwareA))
            Assert.True(Bench.Until(Function() Not b.Link.ProgMode))
        End Using
    End Sub

    <Fact>
    Public Sub Firmware2000105114_HasNoFeaturePage_AndSwapsFlameMonitoringCodes()
        Dim fw = "ident FWString 2000105114" & vbLf & "info 537 12848" & vbLf & "info 538 12336" & vbLf & "info 539 12592" & vbLf & "info 540 13617" & vbLf & "info 541 12596" & vbLf & "info 4246 2"
        Using b As New Bench(fw)
            ReadParas(b)
            ' With this firmware string, the same script values select index 3, and the feature
            ' page is left out.
            Assert.Equal(3, b.Ctl(Of ComboBox)("CbBxParaIOI004").SelectedIndex)
            Assert.DoesNotContain(b.Ctl(Of TabControl)("TC_Parameter").TabPages.Cast(Of TabPage), Function(p) p.Name = "TbPgPara_Feature")
        End Using
    End Sub

    <Fact>
    Public Sub UserStatistics_EveryCounterIsPlacedOnItsPanel()
        Using b As New Bench
            b.Click("BtnReadUserStat")
            Assert.True(Bench.Until(Function() b.Dev.UserOutputCounterEdit.ItemAvail(5152) And b.Dev.UserTimeCntEdit.ItemAvail(4637)))
            Bench.Pump(300)
            ' Only the low words have a text, and every one of them is placed.
            For i = 0 To b.Dev.UserOutputCounterEdit.GetAnz - 2
                If b.Dev.UserOutputCounterEdit.EditVisuItems(i).Text <> "" Then Assert.Same(b.Ctl(Of Panel)("pnlUserOutputCounter"), b.Dev.UserOutputCounterEdit.EditVisuItems(i).Edit.Parent)
            Next
            ' 3758/3759 hold 7200 s: shown as 2 h under the low word.
            Assert.Equal("2", b.Dev.UserTimeCntEdit.EditVisuItems.First(Function(x) x IsNot Nothing AndAlso x.Infonumber = 3758).Edit.Text)
        End Using
    End Sub
End Class
