''' <summary>
''' Joins tool, device, DeviceLink and form as the example host does; HostBench answers the dialogs.
''' </summary>
Public Class Bench
    Inherits HostBench

    Public ReadOnly Tool As New clsDeviceTool
    Public ReadOnly Dev As clsDeviceBCU460
    Public ReadOnly Frm As frmDeviceBCU460

    ''' <summary>
    ''' Online benches create the device from the ident the link reports, while offline ones take
    ''' catalogue variant variantNr. Each bench gets a fresh random folder under the temp path as
    ''' its project folder, so the project files of different tests never meet.
    ''' </summary>
    Public Sub New(Optional extraStartLines As String = "", Optional role As Integer = e_UserRole.WS_Service, Optional online As Boolean = True, Optional variantNr As Integer = 0)
        MyBase.New("BCU460.txt", extraStartLines)
        Tool.ConnectedFramework = Me
        Dim found As iDeviceTool.s_Variant
        Dim device As iDevice = If(online, Tool.GetNewDeviceByIdent(Link.Ident, found), Tool.GetNewDevice(variantNr))
        If online Then device.ConnectedDataInterface = Link
        device.InterfaceTyp = If(online, Link.GetInterfaceType, e_Interface_Typ.Offline)
        device.CurrentUserRole = role
        device.Identification.sProjectFolder = IO.Directory.CreateDirectory(IO.Path.Combine(IO.Path.GetTempPath, IO.Path.GetRandomFileName)).FullName
        device.Identification.sDeviceKey = "dev1"
        device.Identification.BeOnline = online
        Dev = CType(device, clsDeviceBCU460)
        Frm = CType(Tool.GetNewForm("1", device), frmDeviceBCU460)
        MainForm = Frm
        Frm.Show()
        If online Then
            device.SendMessage2Device(0, e_MessageId.OFFLINE_ONLINE_STATUS, 0, 0)
            device.SendMessage2Device(0, e_MessageId.LOGIN_CHANGED, 0, e_Key_Typ.none)
            ' Before any test runs, the online bench waits until the host has been told
            ' HW_PARAS_CHANGED and both the interface-parameter and the PIN read states are back
            ' at None.
            Assert.True(Until(Function() HostCalls.Contains("HW_PARAS_CHANGED") And Dev.StateParaInterfaceRW = clsDeviceBCU460.eStatePara.None And Dev.StatePINRW = clsDeviceBCU460.eStatePara.None))
        End If
        Pump(300)
    End Sub
End Class
