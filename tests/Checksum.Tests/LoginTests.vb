Imports Checksum
Imports Checksum.Tests.TelegramTests

''' <summary>
''' classDevice's login and stream reads, and the serializer's rules, through the program's data
''' interface and serializer on a line whose device answers by a function.
''' </summary>
Public Class LoginTests

    ''' <summary>
    ''' A device at access level 0 whose random value is &amp;H1234; it raises the level to 7 when
    ''' ConfirmMode carries the level-7 password of that value and Accept is set.
    ''' </summary>
    Class LoginDevice
        ''' <summary>
        ''' Accept decides whether a ConfirmMode telegram may raise the level. Level7 is the state
        ''' that the &amp;H11 answer reports.
        ''' </summary>
        Public Accept As Boolean = True
        Public Level7 As Boolean = False
        Function Answer(t() As Byte) As Byte()
            ' t(1) selects the canned answer. Commands not listed here are answered with &H81.
            Select Case t(1)
                Case &H11
                    Return If(Level7, New Byte() {5, 1, 7, 0, &H3C, &H1E}, New Byte() {5, 0, 0, 0, &H3C, &H22})
                Case &H12
                    Return {3, &H12, &H34, &H91}
                Case &H13
                    ' The level is only raised when Accept is set and both bytes match. With
                    ' Accept False every try leaves Level7 False and gets &H82.
                    Level7 = Accept And t(2) = &HD8 And t(3) = &HB6
                    Return {If(Level7, &H81, &H82)}
            End Select
            Return {&H81}
        End Function
    End Class

    ''' <summary>
    ''' Need_Accesslevel 7 and Need_ProgMode_ON make GetMode work toward level 7 and programming
    ''' mode. The serializer variable is only handed to Link here.
    ''' </summary>
    Shared Function NewDevice(line As FakeLine) As classDevice
        Dim serializer As clsSerializer = Nothing
        Dim dev As New classDevice With {.Need_Accesslevel = 7, .Need_ProgMode_ON = True}
        dev.ConnectedDataInterface = Link(line, serializer)
        Return dev
    End Function

    <Fact>
    Sub Login_SendsPinThenPasswordOfRandomValue_ReachesLevel7()
        Dim device As New LoginDevice
        Dim line As New FakeLine With {.Answer = AddressOf device.Answer}
        Dim dev As classDevice = NewDevice(line)
        dev.myDataInterface.GetMode(dev)
        ' progMode is set on another thread, so it is polled for up to 5 s.
        Assert.True(Rig.WaitFor(Function() dev.progMode, 5000))
        Assert.Equal(7, dev.Device_AccessLevel)
        ' The first assertion checks the first six bytes of one sent telegram. The second checks
        ' the four bytes that LoginDevice accepts as the password.
        Assert.Contains(line.Sent, Function(t) t.Take(6).SequenceEqual(New Byte() {6, &H12, 7, 0, &H4, &HD2}))
        Assert.Contains(line.Sent, Function(t) t.Take(4).SequenceEqual(New Byte() {4, &H13, &HD8, &HB6}))
    End Sub

    <Fact>
    Sub Login_WithWrongPassword_GivesUpAfterTwoTries()
        Dim device As New LoginDevice With {.Accept = False}
        Dim line As New FakeLine With {.Answer = AddressOf device.Answer}
        Dim dev As classDevice = NewDevice(line)
        dev.myDataInterface.GetMode(dev)
        ' After bWrongPin the test waits another 500 ms so that a third try would show. Exactly
        ' two &H12 telegrams mean the login stopped after two tries.
        Assert.True(Rig.WaitFor(Function() dev.bWrongPin, 5000))
        Threading.Thread.Sleep(500)
        Assert.Equal(2, line.Count(&H12))
        Assert.False(dev.progMode)
    End Sub

    <Fact>
    Sub StreamRead_AsksChunksOfAnnouncedSize_RereadKeepsItsTwoItems_NoneForRefusedStream()
        ' each chunk answers 20 zero bytes
        Dim chunk(21) As Byte
        ' Every chunk answer has length byte 21, 20 zero data bytes and &H75 as its last byte.
        chunk(0) = 21 : chunk(21) = &H75
        Dim line As New FakeLine With {.Answer = Function(t) If(t(1) = &H90, New Byte() {5, 0, 40, 20, 0, &H30}, chunk)}
        Dim dev As classDevice = NewDevice(line)
        dev.Init_ListInfonumbers(dev.K5OldiParas, 0, classDevice.Listtag.Paras)
        dev.StartStreamCounter(39)
        Assert.True(Rig.WaitFor(Function() line.Count(&H91) = 2, 5000))
        ' Bytes 4 and 5 of each &H91 request form an offset, high byte first, and byte 6 the size.
        ' The 40-byte stream is asked for at offsets 0 and 20, 20 bytes each time.
        Assert.Equal({0, 20}, line.Sent.Where(Function(t) t(1) = &H91).Select(Function(t) t(4) * 256 + t(5)))
        Assert.True(line.Sent.Where(Function(t) t(1) = &H91).All(Function(t) t(6) = 20))
        ' A second read of the same stream sends two more chunk requests, and the list still holds
        ' its two items afterwards.
        dev.StartStreamCounter(39)
        Assert.True(Rig.WaitFor(Function() line.Count(&H91) = 4, 5000))
        Threading.Thread.Sleep(500)
        Assert.Equal(2, dev.K5OldiParas.ViewItemInfonumber.Length)
        Assert.True(dev.TransferReady(dev.K5OldiParas, False))

        ' A line that answers &H82 to everything gets one &H90 request and no chunk requests.
        Dim refused As New FakeLine With {.Answer = Function(t) New Byte() {&H82}}
        NewDevice(refused).StartStreamCounter(39)
        Assert.True(Rig.WaitFor(Function() refused.Count(&H90) = 1, 5000))
        Threading.Thread.Sleep(500)
        Assert.Equal(0, refused.Count(&H91))
    End Sub

    <Fact>
    Sub Serializer_HoldsOtherClientsWhileRestricted_SendsCopyOfTelegram()
        Dim line As New FakeLine With {.Answer = Function(t) New Byte() {&H81}}
        Dim serializer As clsSerializer = Nothing
        Dim deviceInterface As clsDataInterfaceChipCom = Link(line, serializer)
        ' Restricting the serializer to another interface holds back telegrams from the device
        ' interface. Its TX still returns e_ErrorType.Response.
        serializer.RestrictCommunicationToMonitor(New clsDataInterfaceChipCom With {.CommInterface = serializer})
        Dim tx() As Byte = {3, &H10, &HFF, &HF7}
        Assert.Equal(e_ErrorType.Response, deviceInterface.TX(New Recorder, tx))
        ' Changing tx after TX returns must not alter what is later sent, so the serializer has to
        ' hold its own copy.
        tx(2) = 0
        Threading.Thread.Sleep(500)
        Assert.Empty(line.Sent)
        ' Passing Nothing lifts the restriction, and the held telegram goes out unchanged.
        serializer.RestrictCommunicationToMonitor(Nothing)
        Assert.True(Rig.WaitFor(Function() line.Sent.Count = 1, 5000))
        Assert.Equal(New Byte() {3, &H10, &HFF, &HF7}, line.Sent(0))
    End Sub

End Class
