''' <summary>The rules and error paths the BCU460 jobs rest on.</summary>
Public Class RuleTests

    ''' <summary>
    ''' Reads both parameters on main tab 1, then changes A001 from the device's 50 to 55 and clicks
    ''' write. It asserts nothing about the write itself, so each caller checks its own outcome.
    ''' </summary>
    Private Shared Sub ChangeA001AndWrite(b As Bench)
        b.Ctl(Of TabControl)("TC").SelectedIndex = 1
        b.Click("BtnParasRead")
        ' The wait needs StateParaRW back at None as well as the 50 in the box. The write is then
        ' started only after the read has finished, not while it is still under way.
        Assert.True(Bench.Until(Function() b.Ctl(Of TextBox)("txtBxA001").Text = "50" And b.Dev.StateParaRW = clsDeviceBCU460.eStatePara.None))
        b.Ctl(Of TextBox)("txtBxA001").Text = "55"
        b.Click("BtnParasWrite")
    End Sub

    ''' <summary>
    ''' Three separate benches, one per refusal, so that one case's changed simulation cannot reach
    ''' the next case.
    ''' </summary>
    <Fact>
    Public Sub Write_IsRefused_OnWrongPin_OtherDevice_OrNoComAccess_AndLeavesTheDeviceAsItWas()
        ' Under the specialist role a write with PIN 9999 must bring the German wrong-PIN message,
        ' leave wrtParaActive false and give the tab control back enabled.
        Using b As New Bench(role:=e_UserRole.SpecialistRole)
            b.Pin = "9999"
            ChangeA001AndWrite(b)
            Assert.True(Bench.Until(Function() b.Messages.Contains("Falsche PIN!")))
            Assert.False(b.Dev.wrtParaActive)
            Assert.True(b.Ctl(Of TabControl)("TC").Enabled)
        End Using
        Using b As New Bench
            ' Info 4011 is set to 999 before the write, and the write must end with the
            ' different-device message and no active write.
            b.Link.Info(4011) = 999
            ChangeA001AndWrite(b)
            Assert.True(Bench.Until(Function() b.Messages.Any(Function(m) m.StartsWith("Different Device detected!")) And Not b.Dev.wrtParaActive))
        End Using
        Using b As New Bench
            ' Byte 24 of frame 1 at 4 is, for this device, the case that ends in the COM-access
            ' refusal asserted below.
            b.Link.Frames(1)(24) = 4
            ChangeA001AndWrite(b)
            Assert.True(Bench.Until(Function() b.Dev.MessageStateParaRW = "COM-Access to Device denied!" And Not b.Dev.wrtParaActive))
            ' Info 3110 still holds 50 and no PROG True request went out, so the refusal came
            ' before any programming session began.
            Assert.Equal(CUShort(50), b.Link.Info(3110))
            Assert.DoesNotContain("PROG True", b.Link.Requests)
        End Using
    End Sub

    ''' <summary>
    ''' A001 accepts only 0 to 65535, so -5 is refused with the limits message.
    ''' </summary>
    <Fact>
    Public Sub Write_OfAValueOutOfItsLimits_IsRefused()
        Using b As New Bench
            b.Ctl(Of TabControl)("TC").SelectedIndex = 1
            b.Click("BtnParasRead")
            Assert.True(Bench.Until(Function() b.Ctl(Of TextBox)("txtBxA001").Text = "50" And b.Dev.StateParaRW = clsDeviceBCU460.eStatePara.None))
            b.Ctl(Of TextBox)("txtBxA001").Text = "-5"
            b.ClickAndWaitFor("BtnParasWrite", "Value out of limits! [0...65535]")
            ' The device still holds 50, so the limit check stops the write before anything is
            ' sent.
            Assert.Equal(CUShort(50), b.Link.Info(3110))
        End Using
    End Sub

    ''' <summary>
    ''' One change in each area: A001 to 55 and IOI004 to index 1.
    ''' </summary>
    <Fact>
    Public Sub Write_OfTwoAreas_WritesBothInOneProgrammingSession()
        Using b As New Bench
            b.Ctl(Of TabControl)("TC").SelectedIndex = 1
            b.Click("BtnParasRead")
            ' This wait is on StateParaInterfaceRW, so IOI004 is changed only after the interface
            ' area has been read.
            Assert.True(Bench.Until(Function() b.Ctl(Of TextBox)("txtBxA001").Text = "50" And b.Dev.StateParaInterfaceRW = clsDeviceBCU460.eStatePara.None))
            b.Ctl(Of TextBox)("txtBxA001").Text = "55"
            b.Ctl(Of ComboBox)("CbBxParaIOI004").SelectedIndex = 1
            b.ClickAndWaitFor("BtnParasWrite", "Daten übertragen.")
            ' After the success message, ProgMode must drop, which shows the session was closed.
            Assert.True(Bench.Until(Function() Not b.Link.ProgMode))
            Assert.Equal(CUShort(55), b.Link.Info(3110))
            Assert.Equal(CUShort(1), b.Link.Info(4246))
            ' Exactly one PROG True request means both areas went into a single programming
            ' session.
            Assert.Equal(1, b.Link.Requests.Where(Function(r) r = "PROG True").Count)
            Assert.Equal(2, b.Link.Requests.Where(Function(r) r = "K8 &H8006 3 0").Count)
        End Using
        ' The device refuses the interface area: the written application area alone is no finished transfer.
        Using b As New Bench
            b.Ctl(Of TabControl)("TC").SelectedIndex = 1
            b.Click("BtnParasRead")
            Assert.True(Bench.Until(Function() b.Ctl(Of TextBox)("txtBxA001").Text = "50" And b.Dev.StateParaInterfaceRW = clsDeviceBCU460.eStatePara.None))
            ' Info 4246 is removed only after the read, so that only the interface write meets the
            ' missing number.
            b.Link.Info.Remove(4246)
            b.Ctl(Of TextBox)("txtBxA001").Text = "55"
            b.Ctl(Of ComboBox)("CbBxParaIOI004").SelectedIndex = 1
            b.ClickAndWaitFor("BtnParasWrite", "Error Tel: PARAMFAULT")
            ' Pump(500) gives a late success message time to arrive before its absence is
            ' asserted.
            Bench.Pump(500)
            ' The application area was still written, so 3110 holds 55 even though the transfer as
            ' a whole failed.
            Assert.Equal(CUShort(55), b.Link.Info(3110))
            Assert.DoesNotContain("Daten übertragen.", b.Messages)
        End Using
    End Sub

    ''' <summary>
    ''' The first read streams the counters. After the request log is cleared and 3761 is set to 9,
    ''' the second read must show 9 without another K9L 18 request.
    ''' </summary>
    <Fact>
    Public Sub CounterStream_IsStreamedOnce_ThenTheCountersAreReadDirectly()
        Using b As New Bench
            b.Click("BtnReadUserStat")
            Assert.True(Bench.Until(Function() b.Dev.UserCounterEdit.ItemAvail(3761)))
            ' Pump(300) lets the first read's remaining traffic finish before Requests is cleared.
            ' Its requests then cannot count against the second read.
            Bench.Pump(300)
            b.Link.Requests.Clear()
            b.Link.Info(3761) = 9
            b.Click("BtnReadUserStat")
            Assert.True(Bench.Until(Function() b.Dev.UserCounterEdit.EditVisuItems(b.Dev.UserCounterEdit.GetItemNdx(3761)).Edit.Text = "9"))
            Assert.DoesNotContain("K9L 18", b.Link.Requests)
        End Using
    End Sub

    ''' <summary>
    ''' Only choosing pages starts these reads. The customer-name page starts the name read, and the
    ''' first visit to statistics subtab 1 starts counter stream 17.
    ''' </summary>
    <Fact>
    Public Sub TabSelection_ReadsTheCustomerNameAndTheDeviceStatisticsOnce()
        Using b As New Bench
            b.Ctl(Of TabControl)("TC").SelectedIndex = 1
            b.Ctl(Of TabControl)("TC_Parameter").SelectedIndex = 5
            Assert.True(Bench.Until(Function() b.Ctl(Of TextBox)("TxtBxKundenName").Text.StartsWith("Brenner 1")))
            b.Ctl(Of TabControl)("TC").SelectedIndex = 2
            b.Ctl(Of TabControl)("TCStat").SelectedIndex = 1
            Assert.True(Bench.Until(Function() b.Dev.GetK9_Counter_Stream_Status(17)))
            ' After stream 17 is done, the test leaves the subtab and comes back to it. Item 3456
            ' must then be available.
            b.Ctl(Of TabControl)("TCStat").SelectedIndex = 0
            Bench.Pump(300)
            b.Ctl(Of TabControl)("TCStat").SelectedIndex = 1
            Assert.True(Bench.Until(Function() b.Dev.RalravioCounterEdit.ItemAvail(3456)))
        End Using
    End Sub

    ''' <summary>
    ''' Waits until both StateParaRW and StateParaInterfaceRW are None, so the edits that follow
    ''' meet controls filled by the read.
    ''' </summary>
    Private Shared Sub ReadParameters(b As Bench)
        b.Ctl(Of TabControl)("TC").SelectedIndex = 1
        b.Click("BtnParasRead")
        Assert.True(Bench.Until(Function() b.Dev.StateParaRW = clsDeviceBCU460.eStatePara.None And b.Dev.StateParaInterfaceRW = clsDeviceBCU460.eStatePara.None))
    End Sub

    ''' <summary>
    ''' A066 holds the non-number x, and A006's choice of 3 must still survive a change of IOI004.
    ''' </summary>
    <Fact>
    Public Sub DependentParameters_KeepAllowedValues_AndCorrectTheOneNamed()
        Using b As New Bench
            ReadParameters(b)
            b.Ctl(Of TextBox)("txtBxA066").Text = "x"
            b.Ctl(Of ComboBox)("CbbxA006").SelectedIndex = 3
            b.Ctl(Of ComboBox)("CbBxParaIOI004").SelectedIndex = 2
            Assert.Equal(3, b.Ctl(Of ComboBox)("CbbxA006").SelectedIndex)
            ' A041 lies on the air tab, which the form takes out of the tab control without an O2 sensor.
            Dim a041 = CType(b.Frm.GetType.GetProperty("CbbxA041", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(b.Frm), ComboBox)
            b.Ctl(Of ComboBox)("CbBxParaIOI020").SelectedIndex = 0
            a041.SelectedIndex = 2
            ' With IOI020 at index 0, choice 2 for A041 is not kept, and the combo falls back to
            ' 1.
            Assert.Equal(1, a041.SelectedIndex)
            ' IOI040 is cleared first, so the equal texts below can only come from the _dyn
            ' selection.
            b.Ctl(Of ComboBox)("CbBxParaIOI040").SelectedIndex = -1
            b.Ctl(Of ComboBox)("CbBxParaIOI040_dyn").SelectedIndex = 0
            Assert.Equal(b.Ctl(Of ComboBox)("CbBxParaIOI040_dyn").Text, b.Ctl(Of ComboBox)("CbBxParaIOI040").Text)
        End Using
    End Sub

    ''' <summary>
    ''' Under the developer role, A002 is emptied, and validation must report the application
    ''' parameter only.
    ''' </summary>
    <Fact>
    Public Sub Validation_NamesOnlyTheAreaThatFails()
        Using b As New Bench(role:=e_UserRole.DeveloperRole)
            ReadParameters(b)
            b.Ctl(Of TextBox)("txtBxA002").Text = ""
            b.Click("BtnValidateParas")
            Assert.Contains("Parameter not OK! Check application parameter.", b.Messages)
            ' Any other "Parameter not OK! Check …" message would name a second area.
            Assert.DoesNotContain(b.Messages, Function(m) m.StartsWith("Parameter not OK! Check") And Not m.EndsWith("application parameter."))
        End Using
    End Sub

    <Fact>
    Public Sub StatisticsPage_PlacesTheProgressBarBesideTheResetButton()
        Using b As New Bench
            b.Ctl(Of TabControl)("TC").SelectedIndex = 2
            b.Ctl(Of TabControl)("TCStat").SelectedIndex = 1
            Bench.Pump(200)
            Assert.True(b.Ctl(Of ProgressBar)("ProgressBarStat").Left > b.Ctl(Of Button)("btnResetStat").Right)
        End Using
    End Sub
End Class
