''' <summary>
''' Joins tool, device, DeviceLink and form as the example host does; HostBench answers the dialogs.
''' </summary>
Public Class Bench
    Inherits HostBench

    ''' <summary>
    ''' Created with the bench and assigned the bench itself as its framework, so every host call
    ''' from the plug-in lands in HostBench and is recorded there.
    ''' </summary>
    Public ReadOnly Tool As New clsDeviceTool
    Public ReadOnly Dev As clsDeviceFDU500
    Public ReadOnly Frm As frmDeviceFDU500

    ''' <summary>
    ''' Online benches build the device from the link's ident and wait for the first hardware read.
    ''' Offline benches take catalogue variant 0. A devFile is written as the project file and
    ''' loaded before the form exists, so the form opens with that content.
    ''' </summary>
    Public Sub New(Optional extraStartLines As String = "", Optional role As Integer = e_UserRole.WS_Service, Optional online As Boolean = True, Optional ethernet As Boolean = False, Optional devFile As String = Nothing)
        MyBase.New("FDU500.txt", extraStartLines)
        ' Ethernet tests compare this start value with the DeviceId they set later; only an equal
        ' ID lets the write go through.
        DeviceId = "065"
        Tool.ConnectedFramework = Me
        If ethernet Then Link.InterfaceType = e_Interface_Typ.Ethernet
        Dim found As iDeviceTool.s_Variant
        Dim device As iDevice = If(online, Tool.GetNewDeviceByIdent(Link.Ident, found), Tool.GetNewDevice(0))
        If online Then device.ConnectedDataInterface = Link
        device.InterfaceTyp = If(online, Link.GetInterfaceType, e_Interface_Typ.Offline)
        device.CurrentUserRole = role
        device.TempAnz = New clsTempAnz With {.Unit = e_Temp_Unit.Celsius, .UnitText = "°C"}
        ' Each bench gets its own random temporary project folder, so saved dev1.dev files from
        ' different tests never meet.
        device.Identification.sProjectFolder = IO.Directory.CreateDirectory(IO.Path.Combine(IO.Path.GetTempPath, IO.Path.GetRandomFileName)).FullName
        device.Identification.sDeviceKey = "dev1"
        device.Identification.BeOnline = online
        Dev = CType(device, clsDeviceFDU500)
        If devFile IsNot Nothing Then
            ' The file name must be sDeviceKey plus ".dev", as set above.
            IO.File.WriteAllText(IO.Path.Combine(device.Identification.sProjectFolder, "dev1.dev"), devFile)
            device.LoadContent(IO.Path.Combine(device.Identification.sProjectFolder, "dev1.dev"))
        End If
        Frm = CType(Tool.GetNewForm("1", device), frmDeviceFDU500)
        MainForm = Frm
        ' When New throws, the caller's Using never receives the object, so Dispose has to be
        ' called here before the exception is rethrown.
        Try
            Frm.Show()
            If online Then
                device.SendMessage2Device(0, e_MessageId.OFFLINE_ONLINE_STATUS, 0, 0)
                device.SendMessage2Device(0, e_MessageId.LOGIN_CHANGED, 0, e_Key_Typ.none)
                ' Both conditions are evaluated each poll, because And does not short-circuit; the
                ' start counts as done only when the host has seen HW_PARAS_CHANGED and no job is
                ' pending.
                Assert.True(Until(Function() HostCalls.Contains("HW_PARAS_CHANGED") And Not Busy()))
            End If
            Pump(300)
        Catch
            Dispose()
            Throw
        End Try
    End Sub

    ''' <summary>True while the form waits on any job (its DataRW flags).</summary>
    Public Function Busy() As Boolean
        ' Reads the form's private DataRW array by reflection; renaming that field breaks every
        ' wait on Busy at run time, not at compile time.
        Return CType(Frm.GetType.GetField("DataRW", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(Frm), Boolean()).Any(Function(x) x)
    End Function

    Public Sub WaitForMessage(message As String)
        ' On timeout the failure text lists every message received, joined with " | ".
        Assert.True(Until(Function() Messages.Contains(message)), message & " not in: " & String.Join(" | ", Messages))
    End Sub
End Class
