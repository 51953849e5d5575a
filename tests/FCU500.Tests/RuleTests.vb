''' <summary>The rules, branches and error paths the FCU500 jobs rest on.</summary>
Public Class RuleTests

    <Fact>
    Public Sub WriteParameters_RefusesWithoutChange_WrongPin_DeniedAccess_AndAnotherDevice()
        Using b As New Bench
            JobTests.OpenParameters(b)
            b.ClickAndWaitFor("BtnParasWrite", "Es wurden keine Daten geändert.")
            b.Ctl(Of TextBox)("TxtBxP34").Text = "5000"
            b.Pin = "9999"
            b.ClickAndWaitFor("BtnParasWrite", "Falsche PIN")
            b.Pin = "1234"
            b.Link.Frames(1)(19) = 1
            b.ClickAndWaitFor("BtnParasWrite", "COM-Access to Device denied!")
            b.Link.Frames(1)(19) = 3
            b.Link.Info(4011) = 999
            b.ClickAndWaitFor("BtnParasWrite", "Different Device detected!" & vbLf & "Please read out data.")
            Bench.Pump(500)
            Assert.Equal(CUShort(6000), b.Link.Info(3807))
            Assert.False(b.Link.ProgMode)
        End Using
    End Sub

    <Fact>
    Public Sub CrossChecks_CorrectConflictingParameters()
        Using b As New Bench
            JobTests.OpenParameters(b)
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
            Assert.Contains(b.Messages, Function(m) m.Contains("P40 will be modified to 1."))
            Assert.Contains(b.Messages, Function(m) m.Contains("P69 will be modified to 0."))
        End Using
    End Sub

    <Fact>
    Public Sub Validate_TemperatureLimitsAreInKelvin()
        Using b As New Bench
            JobTests.OpenParameters(b)
            ' 1000 °C = 1273.2 K is above the type K limit of 1273 K; 999 °C is within it.
            b.Ctl(Of TextBox)("TxtBxP24").Text = "1000"
            b.ClickAndWaitFor("BtnValidateParas", "Value out of limits! [923...1273]")
            b.Ctl(Of TextBox)("TxtBxP24").Text = "999"
            b.ClickAndWaitFor("BtnValidateParas", "Parameter OK!")
        End Using
    End Sub

    <Fact>
    Public Sub LiveView_ResetsAfterTwoSecondsWithoutAFrame_AndRecovers()
        Using b As New Bench
            Assert.True(Bench.Until(Function() b.Ctl(Of TextBox)("TxtBxRestlaufzeit").Text = "12.3"))
            Dim frame = b.Link.Frames(1)
            b.Link.Frames.Remove(1)
            Assert.True(Bench.Until(Function() b.Ctl(Of TextBox)("TxtBxRestlaufzeit").Text = ""))
            b.Link.Frames(1) = frame
            Assert.True(Bench.Until(Function() b.Ctl(Of TextBox)("TxtBxRestlaufzeit").Text = "12.3"))
        End Using
    End Sub
End Class
