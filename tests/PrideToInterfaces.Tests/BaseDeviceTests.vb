''' <summary>
''' Checks clsBaseDevice through an empty subclass. It covers the answer clc_Random_pw gives to a
''' challenge, that SendMessage2Device called through iDevice raises SendMyMessage with all four
''' values, and which pairs of interface and second argument COM_access grants.
''' </summary>
Public Class BaseDeviceTests
    Private Class TestDevice
        Inherits clsBaseDevice
    End Class

    <Fact>
    Public Sub ClcRandomPw_AnswersTheChallengeOfAKnownLevel_AndShiftsForAnUnknownOne()
        Dim dev As New TestDevice
        Assert.Equal(CUShort(1323), dev.clc_Random_pw(100, &H1234))
        ' For level 3, the expected &H12 is &H1234 with its low byte dropped.
        Assert.Equal(CUShort(&H12), dev.clc_Random_pw(3, &H1234))
    End Sub

    <Fact>
    Public Sub SendMessage2Device_ReachesTheSendMyMessageHandler()
        Dim dev As New TestDevice
        Dim got As Types.messageEventArgs = Nothing
        AddHandler dev.SendMyMessage, Sub(sender, e) got = e
        CType(dev, iDevice).SendMessage2Device(0, Types.e_MessageId.LOGIN_CHANGED, 7, 2, "x")
        Assert.Equal(CInt(Types.e_MessageId.LOGIN_CHANGED), got.wMessage)
        Assert.Equal(7, got.wParam)
        Assert.Equal(2, got.lParam)
        Assert.Equal("x", got.sParam)
    End Sub

    <Fact>
    Public Sub ComAccess_IsFreeWhenOff_AndOnlyForTheLinkHoldingIt()
        Dim dev As New TestDevice
        ' 0 grants either interface, 3 grants only optical, 4 grants Ethernet, and 1 refuses
        ' optical.
        Assert.True(dev.COM_access(Types.e_Interface_Typ.Ethernet, 0))
        Assert.True(dev.COM_access(Types.e_Interface_Typ.Optisch, 3))
        Assert.False(dev.COM_access(Types.e_Interface_Typ.Ethernet, 3))
        Assert.True(dev.COM_access(Types.e_Interface_Typ.Ethernet, 4))
        Assert.False(dev.COM_access(Types.e_Interface_Typ.Optisch, 1))
    End Sub
End Class
