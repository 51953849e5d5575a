''' <summary>The rules and error paths the jobs rest on: user roles, PIN, identity, programming mode, live frame.</summary>
Public Class RuleTests

    Private Shared Sub ChangeP01AndWrite(b As Bench)
        b.Click("BtnParasRead")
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
            b.Pin = "9999"
            ChangeP01AndWrite(b)
            b.Wait(Function() b.Messages.Contains("Falsche PIN"))
            Assert.Equal(clsDeviceBCU560.eStatePara.Abort, b.Dev.StateParaRW)
            Assert.Equal(CUShort(5), b.Link.Info(3110))
            Assert.False(b.Link.ProgMode)
        End Using
    End Sub

    <Fact>
    Public Sub AnotherDevicesIdentity_WritesNothing_AndEndsTheWrite()
        Using b As New Bench
            b.Link.Info(4011) = 999
            ChangeP01AndWrite(b)
            b.Wait(Function() b.Messages.Contains("Different Device detected!" & vbLf & "Please read out data."))
            b.Wait(Function() b.Messages.Contains("Different Device detected!"))
            Assert.Equal(CUShort(5), b.Link.Info(3110))
            Assert.DoesNotContain("MODE?", b.Link.Requests)
        End Using
    End Sub

    <Fact>
    Public Sub RefusedProgrammingMode_WritesNothing()
        Using b As New Bench("progmode locked")
            ChangeP01AndWrite(b)
            b.Wait(Function() b.Link.Requests.Contains("PROG refused"))
            Bench.Pump(500)
            Assert.DoesNotContain("K5W 1", b.Link.Requests)
            Assert.Equal(CUShort(5), b.Link.Info(3110))
        End Using
    End Sub

    <Fact>
    Public Sub ShortLiveFrame_IsNotShown()
        Using b As New Bench
            Dim k1 = Function() b.Link.Requests.Where(Function(r) r.StartsWith("K1")).Count
            Dim before = k1()
            b.Link.Frames(1) = b.Link.Frames(1).Take(30).ToArray
            b.Wait(Function() k1() > before)
            Bench.Pump(300)
            Assert.False(b.Dev.K1Data.DataValid)
            Assert.Empty(b.Messages)
        End Using
    End Sub
End Class
