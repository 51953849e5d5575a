''' <summary>The rules and error paths the IC40 jobs rest on.</summary>
Public Class RuleTests

    ''' <summary>
    ''' The tests count any link request starting with K5W as a parameter write; none may appear
    ''' when a write is refused.
    ''' </summary>
    Private Shared Function Written(b As Bench) As Boolean
        Return b.Link.Requests.Any(Function(r) r.StartsWith("K5W"))
    End Function

    <Fact>
    Public Sub ParameterWrite_IsRefused_ForAnOutOfLimitValue_OrWithoutChange()
        Using b As New Bench
            b.Click("BtnParasRead")
            b.WaitIdle()
            ' Writing the unchanged read values first gives Keine Daten geändert. Then 500 lies
            ' outside the limits 0 to 400 of txtBxHigh, and the limit text goes to the messages.
            ' Neither attempt may send K5W.
            b.ClickAndWaitFor("BtnParasWrite", "Keine Daten geändert")
            b.Ctl(Of TextBox)("txtBxHigh").Text = "500"
            b.ClickAndWaitFor("BtnParasWrite", "Ungültige Eingabe")
            Assert.Contains("Value out of limits! [0...400]", b.Messages)
            Assert.False(Written(b))
        End Using
    End Sub

    <Fact>
    Public Sub T3Below1s_IsRefused_FilterAndHysteresisGoUpTo50And10()
        Using b As New Bench
            b.Click("BtnParasRead")
            b.WaitIdle()
            ' A comma is accepted as the decimal sign, and 0,5 is below the t3 minimum of 1. The
            ' accepted 1 arrives in info 4458 as 10, while filter 50 and hysteresis 10 both arrive
            ' as 500.
            b.Ctl(Of TextBox)("txtBx_t3").Text = "0,5"
            b.ClickAndWaitFor("BtnParasWrite", "Ungültige Eingabe")
            Assert.Contains("Value out of limits! [1...25.5]", b.Messages)
            b.Ctl(Of TextBox)("txtBx_t3").Text = "1"
            b.Ctl(Of TextBox)("txtBxIOFilter").Text = "50"
            b.Ctl(Of TextBox)("txtBxIOHysterese").Text = "10"
            b.ClickAndWaitFor("BtnParasWrite", "Daten übertragen")
            Assert.Equal({10US, 500US, 500US}, {b.Link.Info(4458), b.Link.Info(4477), b.Link.Info(4478)})
        End Using
    End Sub

    <Fact>
    Public Sub ParameterEdits_StayWhenAnotherParameterTabOpens()
        Using b As New Bench
            b.Click("BtnParasRead")
            b.WaitIdle()
            b.Ctl(Of ComboBox)("cbBxOpBehave").SelectedIndex = 17
            b.Ctl(Of TabControl)("TCParameter").SelectedTab = b.Ctl(Of TabPage)("TbPgIO")
            ' After the IO page opens and the bench pumps, index 17 must remain and no second K5R
            ' 1 may be sent; Assert.Single demands exactly one.
            Bench.Pump(300)
            Assert.Equal(17, b.Ctl(Of ComboBox)("cbBxOpBehave").SelectedIndex)
            Assert.Single(b.Link.Requests, "K5R 1")
        End Using
    End Sub

    <Fact>
    Public Sub OperatingBehaviour21To27_IsWrittenAs21To27_AndReadBackToItsEntry()
        Using b As New Bench
            b.Click("BtnParasRead")
            b.WaitIdle()
            ' Index 13 is written as behaviour 21 into info 4452, and t2 2,5 as 25 into info 4457.
            ' After index 1 is selected, a new read must bring the combo box back to 13.
            b.Ctl(Of ComboBox)("cbBxOpBehave").SelectedIndex = 13
            b.Ctl(Of TextBox)("txtBx_t2").Text = "2,5"
            b.ClickAndWaitFor("BtnParasWrite", "Daten übertragen")
            Assert.Equal(CUShort(21), b.Link.Info(4452))
            Assert.Equal(CUShort(25), b.Link.Info(4457))
            b.Ctl(Of ComboBox)("cbBxOpBehave").SelectedIndex = 1
            b.Click("BtnParasRead")
            Assert.True(Bench.Until(Function() b.Ctl(Of ComboBox)("cbBxOpBehave").SelectedIndex = 13))
        End Using
    End Sub

    <Fact>
    Public Sub Writes_StopForAnotherDevice_OrAWrongPin()
        ' Each case gets its own Bench. A wrong PIN is set on the device, and another device is
        ' set by putting 1 into info 4010 on the link. Either must stop before any K5W request and
        ' leave programming mode off.
        For Each wrongPin In {False, True}
            Using b As New Bench
                b.Click("BtnParasRead")
                b.WaitIdle()
                b.Ctl(Of TextBox)("txtBxHigh").Text = "90"
                If wrongPin Then b.Dev.DevicePin = 1111 Else b.Link.Info(4010) = 1
                b.Click("BtnParasWrite")
                Assert.True(Bench.Until(Function() b.Messages.Any(Function(m) m.StartsWith(If(wrongPin, "Wrong Pin!", "Different Device detected!")))))
                Assert.False(Written(b))
                Assert.False(b.Link.ProgMode)
            End Using
        Next
    End Sub

    <Fact>
    Public Sub DecliningAReset_SendsNothing()
        Using b As New Bench
            ' Answer No makes the bench decline each confirmation question; neither reset may then
            ' send a K8 or MODE request.
            b.Answer = DialogResult.No
            b.ClickAndWaitFor("BtnResetUserStat", "Statistik wirklich löschen?")
            b.Click("BtnReadHistorie")
            b.WaitIdle()
            b.ClickAndWaitFor("BtnResetHistorie", "Fehlerhistorie wirklich löschen?")
            Assert.DoesNotContain(b.Link.Requests, Function(r) r.StartsWith("K8") Or r.StartsWith("MODE"))
        End Using
    End Sub

    <Fact>
    Public Sub TheHistoryStream_IsRequestedOnce()
        Using b As New Bench
            b.Click("BtnReadHistorie")
            b.WaitIdle()
            ' Reading the history must ask the link for stream 4 with K9L 4 exactly once.
            Assert.Equal(1, b.Link.Requests.Where(Function(r) r = "K9L 4").Count)
        End Using
    End Sub

    <Fact>
    Public Sub TheTotalStatisticsTab_ReadsTheStatisticsOnTheSecondVisit()
        Using b As New Bench
            ' The first visit to page 1 of TCStat is awaited until stream status 17 is reported.
            ' Statistics item 3201 is only expected after leaving for page 2 and returning.
            Dim tc = b.Ctl(Of TabControl)("TCStat")
            b.Ctl(Of TabControl)("TC").SelectedIndex = 2
            tc.SelectedIndex = 1
            Assert.True(Bench.Until(Function() b.Dev.GetK9_Counter_Stream_Status(17)))
            tc.SelectedIndex = 2
            b.WaitIdle()
            tc.SelectedIndex = 1
            Assert.True(Bench.Until(Function() b.Dev.RalravioStatEdit.ItemAvail(3201)))
        End Using
    End Sub

    <Fact>
    Public Sub Offline_TheDeviceButtonsAreOff_ButTheProjectFileStaysOpen()
        Using b As New Bench(online:=False)
            ' Without a link the device buttons are disabled, while saving into the project stays
            ' possible.
            Assert.False(b.Ctl(Of Button)("BtnParasRead").Enabled)
            Assert.False(b.Ctl(Of Button)("BtnReadUserStat").Enabled)
            Assert.False(b.Ctl(Of Button)("BtnWriteHWParas").Enabled)
            Assert.True(b.Ctl(Of Button)("BtnSave").Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub StatisticsPages_TakeAWindowShrunkBelowTheirButtons()
        Using b As New Bench(online:=False)
            b.Ctl(Of TabControl)("TC").SelectedIndex = 2
            ' Each statistics page is first laid out at full height and then shrunk to 80 pixels;
            ' its counter group must end with height 0.
            For Each page In {0, 1}
                b.Ctl(Of TabControl)("TCStat").SelectedIndex = page
                b.Frm.ClientSize = New Size(1000, 760)
                Application.DoEvents()
                b.Frm.ClientSize = New Size(1000, 80)
                Application.DoEvents()
                Assert.Equal(0, b.Ctl(Of GroupBox)(If(page = 0, "GrpBxUserCounter1", "GrpBxCounter1")).Height)
            Next
        End Using
    End Sub

    <Fact>
    Public Sub Load_WithTheProjectFolderGone_ReportsNoData_AndKeepsTheEdits()
        Using b As New Bench
            b.Click("BtnParasRead")
            b.WaitIdle()
            b.ClickAndWaitFor("BtnSave", "Parameter im Projekt gespeichert")
            ' The project folder is deleted after saving, so loading finds no file: the message
            ' must be Keine Daten geladen and the edited 1 must stay.
            IO.Directory.Delete(b.Dev.Identification.sProjectFolder, True)
            b.Ctl(Of TextBox)("txtBxMid").Text = "1"
            b.ClickAndWaitFor("BtnLoad", "Keine Daten geladen")
            Assert.Equal("1", b.Ctl(Of TextBox)("txtBxMid").Text)
        End Using
    End Sub
End Class
