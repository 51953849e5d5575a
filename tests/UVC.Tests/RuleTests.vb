''' <summary>The rules and error paths the UVC jobs rest on.</summary>
Public Class RuleTests

    <Fact>
    Public Sub Write_WrongPinIsRefused_AndTheDialogValueRollsBack()
        Using b As New Bench
            b.ShowTab("cbbxP4366")
            ' The read after showing the tab must finish before the value is changed; otherwise
            ' the write would compare against an unread value.
            Assert.True(Bench.Until(Function() b.Ctl(Of ComboBox)("cbbxP4366").Text = "30"))
            b.Pin = "9999"
            b.Ctl(Of ComboBox)("cbbxP4366").SelectedIndex = 4
            b.ClickAndWaitFor("BtnParasWrite", "Wrong Pin!")
            ' After the refused write, the link still holds 1 for info number 4366, and the first
            ' K5Paras item's Writedata is back at 1.0. So a wrong PIN leaves both the device and
            ' the dialog's value as they were.
            Assert.Equal(CUShort(1), b.Link.Info(4366))
            Assert.Equal(1.0, b.Dev.K5Paras.ViewItemInfonumber(0).Writedata)
            Assert.DoesNotContain("K5W 1", b.Link.Requests)
        End Using
    End Sub

    <Fact>
    Public Sub Write_AnotherDeviceOnTheLinkIsNotWritten_AndAnUnchangedValueIsNotSent()
        ' The first click writes with nothing changed and must stop at the "no data changed"
        ' message. Only after that is the link's info number 4010 changed, the number the
        ' identification test feeds the serial through.
        Using b As New Bench
            b.ShowTab("cbbxP4366")
            Assert.True(Bench.Until(Function() b.Ctl(Of ComboBox)("cbbxP4366").Text = "30"))
            b.ClickAndWaitFor("BtnParasWrite", "Es wurden keine Daten geändert.")
            b.Link.Info(4010) = 4712
            b.Ctl(Of ComboBox)("cbbxP4366").SelectedIndex = 4
            ' With a different value at 4010, the write is refused before any MODE? request goes
            ' out, and 4366 keeps 1.
            b.ClickAndWaitFor("BtnParasWrite", "Different Device detected!" & vbLf & "Please read out data.")
            Assert.Equal(CUShort(1), b.Link.Info(4366))
            Assert.DoesNotContain("MODE?", b.Link.Requests)
        End Using
    End Sub

    <Fact>
    Public Sub ChangePIN_NeedsTwoEqualNumbers()
        ' Three refusals in turn: second PIN empty, second PIN different, second PIN not a number.
        ' In every case the stored PIN at 3154 stays 1234.
        Using b As New Bench
            b.Ctl(Of TextBox)("TxtBxNewPIN").Text = "4321"
            b.ClickAndWaitFor("BtnChangePIN", "2. PIN is missing")
            b.Ctl(Of TextBox)("TxtBxNewPIN2").Text = "4322"
            b.ClickAndWaitFor("BtnChangePIN", "New PIN <> 2. PIN")
            b.Ctl(Of TextBox)("TxtBxNewPIN2").Text = "x"
            b.ClickAndWaitFor("BtnChangePIN", "2. PIN is invalid")
            Assert.Equal(CUShort(1234), b.Link.Info(3154))
        End Using
    End Sub

    <Fact>
    Public Sub Reset_DeclinedSendsNothing()
        Using b As New Bench
            ' Answering No to both confirmation questions must keep any K8 or MODE request from
            ' being queued. Pump(300) gives a late request time to show up before the check.
            b.Answer = DialogResult.No
            b.ClickAndWaitFor("BtnResetUserStat", "Soll die Statistik wirklich zurückgesetzt werden?")
            b.ClickAndWaitFor("BtnResetHistorie", "Soll die Historie wirklich zurückgesetzt werden?")
            Bench.Pump(300)
            Assert.DoesNotContain(b.Link.Requests, Function(r) r.StartsWith("K8") Or r.StartsWith("MODE"))
        End Using
    End Sub

    <Fact>
    Public Sub Ident_ADeviceWithoutSerialMatchesOnlyAReadSerialAboveOne()
        ' Builds an identification reply: 4009 carries 12 * 256 + 1 = 3073, 4010 the serial under
        ' test, and 537 to 541 the five words of fw. The reply is passed as an ID_K5_Identdata
        ' result, and the lambda returns CheckIdentdata.
        Dim dev = CType(New clsDeviceTool().GetNewDevice(0), clsDeviceUVC)
        Dim read = Function(serial As UShort) As Boolean
                       Dim fw = {&H4B53, &H3031, &H4144, &H3037, &H3141}
                       Dim c As New List(Of clsInfoNumberContent) From {
                           New clsInfoNumberContent With {.InfoNumber = 4009, .Content = 12 * 256 + 1},
                           New clsInfoNumberContent With {.InfoNumber = 4010, .Content = serial},
                           New clsInfoNumberContent With {.InfoNumber = 4011, .Content = 0},
                           New clsInfoNumberContent With {.InfoNumber = 3167, .Content = 0}}
                       For i = 0 To 4
                           c.Add(New clsInfoNumberContent With {.InfoNumber = CUShort(537 + i), .Content = CUShort(fw(i))})
                       Next
                       dev.ReadInfoNumbers_ID_Result(e_ErrorType.SUCCESS, clsDeviceUVC.ID_K5_Identdata, c.ToArray)
                       Return dev.CheckIdentdata
                   End Function
        ' With the fresh device's serial, read serials 0 and 1 are rejected and 2 is accepted.
        ' Once SerialNr is 7, 2 no longer matches and only 7 does.
        Assert.True(read(2))
        Assert.False(read(1))
        Assert.False(read(0))
        dev.Identification.SerialNr = 7
        Assert.False(read(2))
        Assert.True(read(7))
    End Sub

    <Fact>
    Public Sub LiveFrame_ShortFramesAreInvalid_AndSignalsAreCapped()
        Dim dev = CType(New clsDeviceTool().GetNewDevice(0), clsDeviceUVC)
        ' New Byte(14) is 15 bytes and is rejected, while the 16-byte frame below is accepted.
        dev.DataExchangeResult(e_ErrorType.SUCCESS, New Byte(14) {})
        Assert.False(dev.K1Data.DataValid)
        dev.DataExchangeResult(e_ErrorType.SUCCESS, New Byte() {0, 230, 0, 1, 2, 0, 0, 0, 0, 0, 2, 120, 100, 47, 48, 0})
        Assert.True(dev.K1Data.DataValid)
        Assert.Equal(CByte(100), dev.K1Data.UV_Signal)
        Assert.Equal(CByte(0), dev.K1Data.Outputs)
        Assert.Equal(CByte(0), dev.K1Data.AusgangLEDBetrieb)
        Assert.Equal(CByte(1), dev.K1Data.AusgangLEDFlamme)
        ' A NOANSWER result clears DataValid even though the buffer has a valid length.
        dev.DataExchangeResult(e_ErrorType.NOANSWER, New Byte(15) {})
        Assert.False(dev.K1Data.DataValid)
    End Sub

    <Fact>
    Public Sub Temperature_TenthsOfKelvinInTheChosenUnit()
        ' The first argument is the high byte and the second the low byte of a value in tenths of
        ' kelvin: &HB and &H8E make 2958.
        Dim dev = CType(New clsDeviceTool().GetNewDevice(0), clsDeviceUVC)
        dev.TempAnz.Unit = e_Temp_Unit.Celsius
        ' °C rounds half away from zero: 2958 gives 22.6 °C, 2627 gives -10.5 °C.
        Assert.Equal(23S, dev.clc_temp(&HB, &H8E, False))
        Assert.Equal(-11S, dev.clc_temp(&HA, &H43, False))
        dev.TempAnz.Unit = e_Temp_Unit.Fahrenheit
        ' &HBA6 is 2982, which is 298.2 K, 25.05 °C and 77.09 °F, and it rounds to 77.
        Assert.Equal(77S, dev.clc_temp(&HB, &HA6, False))
        dev.TempAnz.Unit = e_Temp_Unit.Kelvin
        ' &HBAB is 2987, which is 298.7 K and rounds to 299.
        Assert.Equal(299S, dev.clc_temp(&HB, &HAB, False))
    End Sub

    <Fact>
    Public Sub Service_NotYetAnsweredAndResetRequestsAreSentAgain()
        Using b As New Bench
            ' 32788 is &H8014, the address in the expected K8 requests. The two answers must
            ' produce those requests in order, with last field 0 and then 1.
            b.Dev.ServiceRequestResponseResult(e_ErrorType.SUCCESS, &H84, 32788, 3, 0, &H82, 0, 0)
            b.Dev.ServiceRequestResponseResult(e_ErrorType.SUCCESS, &H84, 32788, 3, 0, 1, 0, 0)
            Assert.Equal({"K8 &H8014 3 0", "K8 &H8014 3 1"}, b.Link.Requests.Where(Function(r) r.StartsWith("K8")).Take(2))
        End Using
    End Sub

    <Fact>
    Public Sub Transfer_AReadIsReadyWithItsLastEntry_AWriteWithAllOfThem()
        Dim dev = CType(New clsDeviceTool().GetNewDevice(0), clsDeviceUVC)
        Dim list As clsDeviceUVC.clsListInfonumbers = Nothing
        ' An empty list is never ready. With two items and only the last one valid, a read counts
        ' as done but a write does not, because a write needs every item valid.
        dev.Init_ListInfonumbers(list, 0)
        Assert.False(dev.TransferReady(list, False))
        dev.Init_ListInfonumbers(list, 2)
        list.ViewItemInfonumber(1).DataValid = True
        Assert.True(dev.TransferReady(list, False))
        Assert.False(dev.TransferReady(list, True))
    End Sub

    <Fact>
    Public Sub Project_AMissingFileLoadsNothing()
        Using b As New Bench
            ' A missing project file returns NORESULT and also reports a message starting with
            ' "Error during loadcontent".
            Assert.Equal(e_ErrorType.NORESULT, b.Dev.LoadContent(IO.Path.Combine(b.Dev.Identification.sProjectFolder, "none.dev")))
            Assert.Contains(b.Messages, Function(m) m.StartsWith("Error during loadcontent"))
        End Using
    End Sub

    <Fact>
    Public Sub Logger_ClearDiscardsTheRecording()
        Dim dev = CType(New clsDeviceTool().GetNewDevice(0), clsDeviceUVC)
        Dim frame = New Byte() {0, 230, 0, 1, 2, 0, 0, 0, 0, 0, 3, 50, 50, 48, 48, 0}
        ' writeToFile 1 makes the next frame start a recording in strTempFile. Mode 3 deletes that
        ' file on the next frame and resets the mode to 0.
        dev.writeToFile = 1
        dev.DataExchangeResult(e_ErrorType.SUCCESS, frame)
        Dim temp = dev.strTempFile
        Assert.True(IO.File.Exists(temp))
        dev.writeToFile = 3
        dev.DataExchangeResult(e_ErrorType.SUCCESS, frame)
        Assert.False(IO.File.Exists(temp))
        Assert.Equal(0, dev.writeToFile)
    End Sub

    <Fact>
    Public Sub TemperatureUnit_ConvertsAndRelabelsTheExtremeTemperaturesOnly()
        Using b As New Bench
            ' A refused info number keeps the list's no-value marker, which has no temperature.
            b.Link.Info.Remove(4394)
            b.Click("BtnReadUserStat")
            Dim label = Function(nr As UShort) b.Dev.UserMaxValueEdit.EditVisuItems(b.Dev.UserMaxValueEdit.GetItemNdx(nr)).Label.Text
            ' Wait until the whole list has been read, shown by the item for 4395 existing, and
            ' until 4393 is labelled in °C.
            Assert.True(Bench.Until(Function() b.Dev.UserMaxValueEdit.GetItemNdx(4395) >= 0 AndAlso label(4393) = "[°C] Maximale Temperatur"))
            b.Dev.TempAnz.Unit = e_Temp_Unit.Fahrenheit
            ' Below 0 °F: 2500 tenths of kelvin are -9.67 °F.
            Assert.Equal(-10S, b.Dev.clc_temp(&H9, &HC4, False))
            b.Dev.SendMessage2Device(0, e_MessageId.TEMPERATURE_DISPLAY_CHANGED, 0, 0)
            Assert.Equal("[°F] Maximale Temperatur", label(4393))
            Assert.Equal("[V] Maximale Spannung", label(4395))
            Dim value = Function(nr As UShort) b.Dev.UserMaxValueEdit.EditVisuItems(b.Dev.UserMaxValueEdit.GetItemNdx(nr)).Edit.Text
            ' 4393 is converted (104 °F, later 313 K). 4395 keeps its V label and its value of
            ' 231. 4394 keeps 32768 in every unit.
            Assert.Equal({"104", "32768", "231"}, {value(4393), value(4394), value(4395)})
            b.Dev.TempAnz.Unit = e_Temp_Unit.Kelvin
            b.Dev.SendMessage2Device(0, e_MessageId.TEMPERATURE_DISPLAY_CHANGED, 0, 0)
            Assert.Equal({"313", "32768", "[K] Maximale Temperatur"}, {value(4393), value(4394), label(4393)})
            ' Resizing the form relays it out, and the label must keep the unit chosen last.
            b.Frm.Width += 40
            Assert.Equal("[K] Maximale Temperatur", label(4393))
        End Using
    End Sub

    <Fact>
    Public Sub ShownValues_KeepTheFractionsLeadingZeros_AndOneSign()
        Dim dev = CType(New clsDeviceTool().GetNewDevice(0), clsDeviceUVC)
        Dim l As clsDeviceUVC.clsListInfonumbers = Nothing
        dev.Init_ListInfonumbers(l, 0)
        Dim raw = New Integer() {105, 116, -50, -125}
        For n = 0 To raw.Length - 1
            ' AddViewItem is called again for the same index after Busdata is set, and the
            ' asserted strings show that this second call keeps the stored value.
            l.AddViewItem(n, 3, 0.01, 0, -100, 100, 0, 2)
            ' Negative raw values are stored as their 16-bit pattern, -50 becoming 65486.
            ' ShowAsStr reads them back signed, so with the factor 0.01 this gives "-0,50" rather
            ' than a large positive number.
            l.ViewItemInfonumber(n).Busdata = CUShort(raw(n) And &HFFFF)
            l.ViewItemInfonumber(n).DataValid = True
            l.AddViewItem(n, 3, 0.01, 0, -100, 100, 0, 2)
        Next
        ' The expected strings use a comma as the decimal separator, keep the zero before it (as
        ' in "0,50") and carry at most one minus sign.
        Assert.Equal({"1,05", "1,16", "-0,50", "-1,25"}, Enumerable.Range(0, raw.Length).Select(Function(n) l.ShowAsStr(n)))
    End Sub
End Class
