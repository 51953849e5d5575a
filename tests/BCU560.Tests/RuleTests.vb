''' <summary>The rules and error paths the jobs rest on: user roles, PIN, identity, programming mode, live frame, odd entries, project load, manual mode.</summary>
Public Class RuleTests

    ''' <summary>
    ''' Reads the parameters, waits until P01 shows 5 and no parameter transfer is running, then
    ''' enters 7 and starts a write. The callers check that the link's info number 3110 still holds
    ''' 5, so a refused write stays visible because the read value and the entered one differ.
    ''' </summary>
    Private Shared Sub ChangeP01AndWrite(b As Bench)
        b.Click("BtnParasRead")
        ' Both conditions are needed so that the edit cannot be overwritten by a read that is
        ' still filling the form.
        b.Wait(Function() b.Ctl(Of TextBox)("TxtBxP01").Text = "5" And b.Dev.StateParaRW = clsDeviceBCU560.eStatePara.None)
        b.Ctl(Of TextBox)("TxtBxP01").Text = "7"
        b.Click("BtnParasWrite")
    End Sub

    <Fact>
    Public Sub UserRole_GatesWriting_ManualMode_AndHWParameters()
        Using b As New Bench(role:=e_UserRole.SpecialistRole)
            Assert.False(b.Ctl(Of Button)("BtnParasWrite").Enabled)
            Assert.False(b.Ctl(Of GroupBox)("GrpBxHB").Visible)
        End Using
        Using b As New Bench(role:=e_UserRole.EK_Service)
            Assert.True(b.Ctl(Of Button)("BtnParasWrite").Enabled)
            Assert.False(b.Ctl(Of Button)("BtnWriteHWParas").Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub WrongPIN_WritesNothing_AndEndsTheWrite()
        Using b As New Bench
            ' Any PIN other than the one the link accepts must end the write with Abort and the
            ' "Falsche PIN" message.
            b.Pin = "9999"
            ChangeP01AndWrite(b)
            b.Wait(Function() b.Messages.Contains("Falsche PIN"))
            Assert.Equal(clsDeviceBCU560.eStatePara.Abort, b.Dev.StateParaRW)
            ' The value is unchanged, and the link is not left in programming mode after the
            ' refusal.
            Assert.Equal(CUShort(5), b.Link.Info(3110))
            Assert.False(b.Link.ProgMode)
        End Using
    End Sub

    <Fact>
    Public Sub AnotherDevicesIdentity_WritesNothing_AndEndsTheWrite()
        Using b As New Bench
            ' Changing info number 4011 on the link makes the identity check done before writing
            ' fail.
            b.Link.Info(4011) = 999
            ChangeP01AndWrite(b)
            b.Wait(Function() b.Messages.Contains("Different Device detected!" & vbLf & "Please read out data."))
            b.Wait(Function() b.Messages.Contains("Different Device detected!"))
            Assert.Equal(CUShort(5), b.Link.Info(3110))
            ' No "MODE?" request was sent, so the identity check runs before any switch to
            ' programming mode.
            Assert.DoesNotContain("MODE?", b.Link.Requests)
        End Using
    End Sub

    <Fact>
    Public Sub RefusedProgrammingMode_WritesNothing()
        ' With this bench option the link refuses programming mode. After the refusal shows up,
        ' pumping 500 ms gives a late write command time to reach the request log before the test
        ' asserts that none was sent.
        Using b As New Bench("progmode locked")
            ChangeP01AndWrite(b)
            b.Wait(Function() b.Link.Requests.Contains("PROG refused"))
            Bench.Pump(500)
            Assert.DoesNotContain("K5W 1", b.Link.Requests)
            Assert.Equal(CUShort(5), b.Link.Info(3110))
        End Using
    End Sub

    <Fact>
    Public Sub ManualMode_InputSimulation_RepeatsItsCommand()
        Using b As New Bench
            b.Click("BtnActivateHB")
            ' Byte 17 of the live frame is changed before manual mode is confirmed. The repeated
            ' K8E request below is expected to carry "13" as its seventh space-separated field.
            b.Link.Frames(1)(17) = 3
            b.Ctl(Of RadioButton)("RBtnEingaengeSimulieren").Checked = True
            b.Click("BtnHBOK")
            ' More than one matching request shows that the simulation command is sent again and
            ' again, not once.
            b.Wait(Function() b.Link.Requests.Where(Function(r) r.StartsWith("K8E &H8002 5 1 3 ") AndAlso r.Split(" "c)(6) = "13").Count > 1)
        End Using
    End Sub

    <Fact>
    Public Sub IdentWithoutHardwareVariant_StillGivesTheDevice()
        Dim found As iDeviceTool.s_Variant
        ' A firmware string without a hardware-variant part must still give a device. The variant
        ' returned in found is not checked.
        Assert.NotNull(New clsDeviceTool().GetNewDeviceByIdent(New clsIdentifikation With {.FWString = "KS01AA560A"}, found))
    End Sub

    <Fact>
    Public Sub LettersInAParameter_OrNoP78Selection_AreHandledWithoutAnError()
        Using b As New Bench
            JobTests.ReadParas(b)
            ' Letters in P01 fail validation: the box turns red and the correction message is
            ' shown.
            b.Ctl(Of TextBox)("TxtBxP01").Text = "abc"
            b.Click("BtnValidateParas")
            b.Wait(Function() b.Messages.Contains("Ungültige Eingaben sind rot markiert. Bitte korrigieren."))
            Assert.Equal(Color.Red, b.Ctl(Of TextBox)("TxtBxP01").ForeColor)
            ' The remaining steps assert no outcome except that they raise no error.
            b.Ctl(Of TextBox)("TxtBxP95").Text = "x"
            ' Selecting and then clearing cbbxP78 runs the path with SelectedIndex -1. Choosing in
            ' cbbxP78_dyn then has to copy its text into cbbxP78.
            b.Ctl(Of ComboBox)("cbbxP78").SelectedIndex = 1
            b.Ctl(Of ComboBox)("cbbxP78").SelectedIndex = -1
            b.Ctl(Of ComboBox)("cbbxP78_dyn").SelectedIndex = 0
            Assert.Equal(b.Ctl(Of ComboBox)("cbbxP78_dyn").Text, b.Ctl(Of ComboBox)("cbbxP78").Text)
        End Using
    End Sub

    <Fact>
    Public Sub ANegativeParameterValue_DoesNotTakeThePreviousOne()
        ' With info number 3116 answered as 0, the read must select index 0 of CbbxP07 and not
        ' keep the selection the form had before.
        Using b As New Bench("info 3116 0")
            JobTests.ReadParas(b)
            Assert.Equal(0, b.Ctl(Of ComboBox)("CbbxP07").SelectedIndex)
        End Using
    End Sub

    <Fact>
    Public Sub LoadWithoutTheProjectFolder_KeepsTheEntries()
        Using b As New Bench
            JobTests.ReadParas(b)
            ' The project is saved first. P01 is then changed to 9 without saving, and the project
            ' folder is deleted so that the load finds nothing and leaves the entry alone.
            b.ClickAndWaitFor("BtnSave", "Die Daten wurden im Projekt gespeichert.")
            b.Ctl(Of TextBox)("TxtBxP01").Text = "9"
            Dim folder = b.Dev.Identification.sProjectFolder
            IO.Directory.Delete(folder, True)
            Try
                b.ClickAndWaitFor("BtnLoad", "Es wurden keine Daten geladen.")
            Finally
                ' Recreating the folder in Finally keeps it in place for later tests even when the
                ' load wait fails.
                IO.Directory.CreateDirectory(folder)
            End Try
            Assert.Equal("9", b.Ctl(Of TextBox)("TxtBxP01").Text)
        End Using
    End Sub

    <Fact>
    Public Sub ShortLiveFrame_IsNotShown()
        Using b As New Bench
            ' Counts the K1 requests, so the wait below only ends once a request has been answered
            ' with the truncated frame.
            Dim k1 = Function() b.Link.Requests.Where(Function(r) r.StartsWith("K1")).Count
            Dim before = k1()
            ' Cuts live frame 1 down to its first 30 bytes.
            b.Link.Frames(1) = b.Link.Frames(1).Take(30).ToArray
            b.Wait(Function() k1() > before)
            ' The extra 300 ms lets the short answer be handled: it must mark K1Data invalid and
            ' show no message.
            Bench.Pump(300)
            Assert.False(b.Dev.K1Data.DataValid)
            Assert.Empty(b.Messages)
        End Using
    End Sub

    <Fact>
    Public Sub SignedInfoNumbers_AreSignExtended()
        Dim l As New clsDeviceBCU560.clsListInfonumbers
        ' The second argument selects the type. With 1, &HFF is read as a signed byte and gives
        ' -1. With 3, &HFFFE is read as a signed 16-bit value and gives -2. &H7F keeps its value
        ' 127 because its top bit is clear.
        Assert.Equal(-1, l.ConvertDataType(&HFF, 1))
        Assert.Equal(-2, l.ConvertDataType(&HFFFE, 3))
        Assert.Equal(127, l.ConvertDataType(&H7F, 1))
    End Sub

    <Fact>
    Public Sub ShownValues_KeepTheFractionsLeadingZeros_AndOneSign()
        Dim dev = CType(New clsDeviceTool().GetNewDevice(0), clsDeviceBCU560)
        Dim l As clsDeviceBCU560.clsListInfonumbers = Nothing
        dev.Init_ListInfonumbers(l, 0, clsDeviceBCU560.Listtag.Paras)
        ' With factor 0.01, 105 shows as "1,05" and 116 as "1,16". -50 must show as "-0,50",
        ' keeping the fraction's leading zero, and -125 as "-1,25" with a single minus sign.
        Dim raw = New Integer() {105, 116, -50, -125}
        For n = 0 To raw.Length - 1
            l.AddViewItem(n, 3, 0.01, 0, -100, 100, 0, 2)
            ' Negative raw values are masked to 16 bits so that CUShort does not overflow. For
            ' example, -50 becomes &HFFCE (65486) and -125 becomes &HFF83.
            l.ViewItemInfonumber(n).Busdata = CUShort(raw(n) And &HFFFF)
            l.ViewItemInfonumber(n).DataValid = True
            l.AddViewItem(n, 3, 0.01, 0, -100, 100, 0, 2)
        Next
        Assert.Equal({"1,05", "1,16", "-0,50", "-1,25"}, Enumerable.Range(0, raw.Length).Select(Function(n) l.ShowAsStr(n)))
    End Sub
End Class
