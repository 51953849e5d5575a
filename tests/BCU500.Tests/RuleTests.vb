''' <summary>The rules and error paths the jobs rest on.</summary>
Public Class RuleTests

    ''' <summary>
    ''' PIN 9999 is refused. Pump(300) gives a late write time to show before 3110 is checked to
    ''' still be 5 and ProgMode to be off.
    ''' </summary>
    <Fact>
    Public Sub Write_WithAWrongPIN_IsRefused_AndTheDeviceKeepsItsValue()
        Using b As New Bench
            JobTests.ReadParas(b)
            b.Pin = "9999"
            b.Ctl(Of TextBox)("TxtBxP01").Text = "7"
            b.ClickAndWaitFor("BtnParasWrite", "Falsche PIN!")
            Bench.Pump(300)
            Assert.Equal(CUShort(5), b.Link.Info(3110))
            Assert.False(b.Link.ProgMode)
        End Using
    End Sub

    <Fact>
    Public Sub Write_IsAborted_WhenTheDeviceGivesNoCOMAccess_OrIsAnotherDevice()
        Using b As New Bench
            JobTests.ReadParas(b)
            b.Link.Frames(1)(24) = 1
            b.Ctl(Of TextBox)("TxtBxP01").Text = "7"
            b.ClickAndWaitFor("BtnParasWrite", "COM-Access to Device denied!")
            b.Link.Frames(1)(24) = 3
            b.Link.Info(4011) = 999
            b.Click("BtnParasWrite")
            b.Wait(Function() b.Messages.Any(Function(m) m.StartsWith("Different Device detected!")))
            ' After both refusals the 7 never reached the device.
            Assert.Equal(CUShort(5), b.Link.Info(3110))
        End Using
    End Sub

    <Fact>
    Public Sub Write_OverEthernet_NeedsTheDeviceIDOfTheRotarySwitch()
        Using b As New Bench(ethernet:=True)
            JobTests.ReadParas(b)
            b.Link.Frames(1)(24) = 4
            b.Ctl(Of TextBox)("TxtBxP01").Text = "7"
            b.DeviceID = "007"
            b.ClickAndWaitFor("BtnParasWrite", "Abort!")
            Assert.Contains("Selected Device is in Progmode?", b.Messages)
            Assert.Equal(CUShort(5), b.Link.Info(3110))
            b.DeviceID = "003"
            b.ClickAndWaitFor("BtnParasWrite", "Die Daten wurden übertragen.")
            Assert.Equal(CUShort(7), b.Link.Info(3110))
        End Using
    End Sub

    ''' <summary>
    ''' P15 at index 0 with P70 at 2 turns P70 red and fails the check. With P15 at 1, P40 at 3
    ''' forces P69 to 6 and disables P42, and P51 at 4 disables P56 and sets it to 3600.
    ''' </summary>
    <Fact>
    Public Sub Parameters_TerminalFunctionsNeedTheirMonitoring_AndCapacityControlSetsItsOwn()
        Using b As New Bench
            JobTests.ReadParas(b)
            b.Ctl(Of ComboBox)("CbbxP15").SelectedIndex = 0
            b.Ctl(Of ComboBox)("CbbxP70").SelectedIndex = 2
            Assert.Equal(Color.Red, b.Ctl(Of ComboBox)("CbbxP70").ForeColor)
            b.ClickAndWaitFor("BtnValidateParas", "Die Parameter sind nicht schlüssig. Bitte prüfen.")
            b.Ctl(Of ComboBox)("CbbxP15").SelectedIndex = 1
            b.Ctl(Of ComboBox)("CbbxP40").SelectedIndex = 3
            Assert.Equal(6, b.Ctl(Of ComboBox)("CbbxP69").SelectedIndex)
            Assert.False(b.Ctl(Of TextBox)("TxtBxP42").Enabled)
            b.Ctl(Of ComboBox)("CbbxP51").SelectedIndex = 4
            Assert.False(b.Ctl(Of TextBox)("TxtBxP56").Enabled)
            Assert.Equal("3600", b.Ctl(Of TextBox)("TxtBxP56").Text)
            b.ClickAndWaitFor("BtnValidateParas", "Parameter OK!")
        End Using
    End Sub

    <Fact>
    Public Sub VeriFlame_OffersItsOwnLists_AndItsDefaults()
        Using b As New Bench("info 3166 902")
            Assert.Contains("Z902", b.Dev.Identification.HWConfigStr)
            Assert.Equal(2, b.Ctl(Of ComboBox)("cbbxP09").Items.Count)
            b.Click("BtnSetDefaultParas")
            Assert.Equal(2, b.Ctl(Of ComboBox)("cbbxP78").SelectedIndex)
            Assert.Equal(6, b.Ctl(Of ComboBox)("CbbxP69").SelectedIndex)
        End Using
    End Sub

    <Fact>
    Public Sub Load_WithoutAProjectFile_LoadsNothing()
        Using b As New Bench
            b.Dev.K5Paras.ProjectdataLoaded = True
            b.Dev.SendMessage2Device(0, e_MessageId.LOGIN_CHANGED, 0, e_Key_Typ.none)
            b.ClickAndWaitFor("BtnLoad", "Es wurden keine Daten geladen.")
            ' Nor does a project folder that is gone.
            b.Messages.Clear()
            b.Dev.K5Paras.ProjectdataLoaded = True
            b.Dev.SendMessage2Device(0, e_MessageId.LOGIN_CHANGED, 0, e_Key_Typ.none)
            IO.Directory.Delete(b.Dev.Identification.sProjectFolder, True)
            b.ClickAndWaitFor("BtnLoad", "Es wurden keine Daten geladen.")
        End Using
    End Sub

    <Fact>
    Public Sub ManualMode_TheLiveViewRepeatsTheInputSimulationCommand()
        Using b As New Bench
            b.Click("BtnActivateHB")
            b.Link.Frames(1)(17) = 3
            b.Wait(Function() b.Ctl(Of Button)("BtnHBOK").Enabled)
            b.Ctl(Of RadioButton)("RBtnEingaengeSimulieren").Checked = True
            b.Click("BtnHBOK")
            b.Wait(Function() b.Link.Requests.Where(Function(r) r.StartsWith("K8E &H8002 4 1 3 ") AndAlso r.Split(" "c)(6) = "13").Count > 1)
        End Using
    End Sub

    <Fact>
    Public Sub TransferReady_ForAReadTakesTheLastItem_ForAWriteEveryItem()
        Dim dev As New clsDeviceBCU500
        Dim list As clsDeviceBCU500.clsListInfonumbers = Nothing
        dev.Init_ListInfonumbers(list, 2)
        Assert.False(dev.TransferReady(list))
        list.ViewItemInfonumber(1).DataValid = True
        Assert.True(dev.TransferReady(list))
        Assert.False(dev.TransferReady(list, True))
    End Sub
End Class
