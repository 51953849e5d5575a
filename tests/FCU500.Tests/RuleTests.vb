''' <summary>The rules, branches and error paths the FCU500 jobs rest on.</summary>
Public Class RuleTests

    <Fact>
    Public Sub WriteParameters_RefusesWithoutChange_WrongPin_DeniedAccess_AndAnotherDevice()
        Using b As New Bench
            JobTests.OpenParameters(b)
            ' Without a change the write is refused with this message.
            b.ClickAndWaitFor("BtnParasWrite", "Es wurden keine Daten geändert.")
            b.Ctl(Of TextBox)("TxtBxP34").Text = "5"
            ' A wrong PIN entered into the dialog refuses the write.
            b.Pin = "9999"
            b.ClickAndWaitFor("BtnParasWrite", "Falsche PIN")
            b.Pin = "1234"
            ' A value of 1 in byte 19 of the live frame makes the device deny access; 3 lets the
            ' write get further.
            b.Link.Frames(1)(19) = 1
            b.ClickAndWaitFor("BtnParasWrite", "COM-Access to Device denied!")
            b.Link.Frames(1)(19) = 3
            ' A value at info 4011 other than the one read makes the device count as another one.
            b.Link.Info(4011) = 999
            b.ClickAndWaitFor("BtnParasWrite", "Different Device detected!" & vbLf & "Please read out data.")
            ' Gives any late write time to reach the link before checking that nothing changed.
            Bench.Pump(500)
            ' None of the four attempts wrote: 3807 still holds 60 and programming mode is off.
            Assert.Equal(CUShort(60), b.Link.Info(3807))
            Assert.False(b.Link.ProgMode)
        End Using
    End Sub

    <Fact>
    Public Sub CrossChecks_CorrectConflictingParameters()
        Using b As New Bench
            JobTests.OpenParameters(b)
            ' Reads the form's non-public ComboBox properties by reflection.
            Dim cb = Function(n As String) CType(b.Frm.GetType.GetProperty(n, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(b.Frm), ComboBox)
            ' An F1 device allows P40 up to 2.
            cb("CbbxP40").SelectedIndex = 3
            Assert.Equal(1, cb("CbbxP40").SelectedIndex)
            ' P71 = 1 is for the FCU505 only.
            cb("ParamCombo71").SelectedIndex = 1
            Assert.Equal(0, cb("ParamCombo71").SelectedIndex)
            ' P15 = 0 with P35 = 0 allows neither P32 = 1 nor P38 = 0.
            cb("CbbxP35").SelectedIndex = 0
            cb("ParamCombo15").SelectedIndex = 0
            Assert.Equal(0, cb("CbbxP32").SelectedIndex)
            cb("CbbxP38").SelectedIndex = 0
            Assert.Equal(1, cb("CbbxP38").SelectedIndex)
            ' P13 = 0 allows no P69 = 5.
            cb("ParamCombo69").SelectedIndex = 5
            cb("ParamCombo13").SelectedIndex = 0
            Assert.Equal(0, cb("ParamCombo69").SelectedIndex)
            ' P51 = 0 allows no P70 = 1.
            cb("ParamCombo70").SelectedIndex = 1
            Assert.Equal(0, cb("ParamCombo70").SelectedIndex)
            ' Each correction is announced in a message box naming the new value.
            Assert.Contains(b.Messages, Function(m) m.Contains("P40 will be modified to 1."))
            Assert.Contains(b.Messages, Function(m) m.Contains("P69 will be modified to 0."))
        End Using
    End Sub

    '''<summary>Enters the text into the box and validates, waiting for the message.</summary>
    Private Shared Sub EnterAndValidate(b As Bench, box As String, text As String, message As String)
        ' Only enters the text; validation runs on the button.
        b.Ctl(Of TextBox)(box).Text = text
        b.ClickAndWaitFor("BtnValidateParas", message)
    End Sub

    <Fact>
    Public Sub Validate_TimesAreTenthsOfASecond_WithBCU500sLimits()
        Using b As New Bench
            JobTests.OpenParameters(b)
            ' P34 (3807) shows its 60 tenths as 6 s and takes 0 to 6000 s; P59 (3822) 2 to 25 s.
            EnterAndValidate(b, "TxtBxP34", "6001", "Value out of limits! [0...6000]")
            ' Puts P34 back within limits so the next validation fails on P59 alone.
            b.Ctl(Of TextBox)("TxtBxP34").Text = "6000"
            EnterAndValidate(b, "TxtBxP59", "1", "Value out of limits! [2...25]")
        End Using
    End Sub

    <Fact>
    Public Sub Validate_ReportsTheLimitsInTheEntrysUnit()
        Using b As New Bench
            JobTests.OpenParameters(b)
            ' The type K limits of P24, 923 to 1273 K, in °C; 1000 °C = 1273.2 K is above them.
            EnterAndValidate(b, "TxtBxP24", "1000", "Value out of limits! [649.8...999.8]")
            ' Back in range, so the next message concerns P47 only.
            b.Ctl(Of TextBox)("TxtBxP24").Text = "999"
            ' P47 is entered in minutes: its 6553.5 s are 109.225 min.
            EnterAndValidate(b, "TxtBxP47", "110", "Value out of limits! [0...109.225]")
            b.Ctl(Of TextBox)("TxtBxP47").Text = "109"
            b.Dev.TempAnz.Unit = e_Temp_Unit.Fahrenheit
            b.Dev.SendMessage2Device(0, e_MessageId.TEMPERATURE_DISPLAY_CHANGED, 0, 0)
            ' In °F the same Kelvin limits are converted with 273.15: (923 − 273.15) × 1.8 + 32 =
            ' 1201.73 and (1273 − 273.15) × 1.8 + 32 = 1831.73.
            EnterAndValidate(b, "TxtBxP24", "1832", "Value out of limits! [1201.73...1831.73]")
            ' 1831 lies just below the upper limit.
            EnterAndValidate(b, "TxtBxP24", "1831", "Parameter OK!")
        End Using
    End Sub

    <Fact>
    Public Sub UnitChange_BackFromFahrenheit_KeepsDifferences_AndTakesEveryEntry()
        Using b As New Bench("info 4192 0")
            JobTests.OpenParameters(b)
            b.Dev.TempAnz.Unit = e_Temp_Unit.Fahrenheit
            b.Dev.SendMessage2Device(0, e_MessageId.TEMPERATURE_DISPLAY_CHANGED, 0, 0)
            ' 554 °F are 5631.5 tenths of a Kelvin; P26 of 0 K shows as 0 and would come back negative.
            b.Ctl(Of TextBox)("TxtBxP25").Text = "554"
            ' An invalid entry must survive the unit change untouched.
            b.Ctl(Of TextBox)("TxtBxP24").Text = "x"
            b.Dev.TempAnz.Unit = e_Temp_Unit.Celsius
            b.Dev.SendMessage2Device(0, e_MessageId.TEMPERATURE_DISPLAY_CHANGED, 0, 0)
            ' P23 is a difference and comes back as 50, not as a converted temperature.
            Assert.Equal("50", b.Ctl(Of TextBox)("TxtBxP23").Text)
            ' (554 − 32) / 1.8 = 290.
            Assert.Equal("290", b.Ctl(Of TextBox)("TxtBxP25").Text)
            ' P26 stays 0 instead of turning negative.
            Assert.Equal("0", b.Ctl(Of TextBox)("TxtBxP26").Text)
            Assert.Equal("x", b.Ctl(Of TextBox)("TxtBxP24").Text)
        End Using
    End Sub

    <Fact>
    Public Sub ImportBCS3_RefusesAnEmptyFile()
        Using b As New Bench
            ' FileName is what the open dialog gets answered with.
            b.FileName = IO.Path.Combine(b.Dev.Identification.sProjectFolder, "empty.epk")
            IO.File.WriteAllText(b.FileName, "")
            ' An empty file counts as a different device.
            b.ClickAndWaitFor("BtnLoadBCS3", "Different device!")
        End Using
    End Sub

    <Fact>
    Public Sub LiveView_ResetsAfterTwoSecondsWithoutAFrame_AndRecovers()
        Using b As New Bench
            Assert.True(Bench.Until(Function() b.Ctl(Of TextBox)("TxtBxRestlaufzeit").Text = "12.3"))
            Dim frame = b.Link.Frames(1)
            ' Without frame 1 the live data stops, and after two seconds the view clears.
            b.Link.Frames.Remove(1)
            Assert.True(Bench.Until(Function() b.Ctl(Of TextBox)("TxtBxRestlaufzeit").Text = ""))
            ' Putting the frame back resumes the display.
            b.Link.Frames(1) = frame
            Assert.True(Bench.Until(Function() b.Ctl(Of TextBox)("TxtBxRestlaufzeit").Text = "12.3"))
        End Using
    End Sub
End Class
