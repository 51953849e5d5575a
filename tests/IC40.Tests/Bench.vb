''' <summary>
''' Joins tool, device, DeviceLink and form as the example host does; HostBench answers the message
''' boxes with Answer (Yes unless a test says).
''' </summary>
Public Class Bench
    Inherits HostBench

    Public ReadOnly Tool As New clsDeviceTool
    Public ReadOnly Dev As clsDeviceIC40
    Public ReadOnly Frm As frmDeviceIC40

    Public Sub New(Optional online As Boolean = True)
        MyBase.New("IC40.txt")
        Tool.ConnectedFramework = Me
        Dim found As iDeviceTool.s_Variant
        Dim device As iDevice = If(online, Tool.GetNewDeviceByIdent(Link.Ident, found), Tool.GetNewDevice(0))
        device.ConnectedDataInterface = Link
        device.Identification.sProjectFolder = IO.Directory.CreateDirectory(IO.Path.Combine(IO.Path.GetTempPath, IO.Path.GetRandomFileName)).FullName
        device.Identification.sDeviceKey = "dev1"
        device.CurrentUserRole = e_UserRole.WS_Service
        device.Identification.BeOnline = online
        Dev = CType(device, clsDeviceIC40)
        Frm = CType(Tool.GetNewForm("1", device), frmDeviceIC40)
        MainForm = Frm
        Frm.Show()
        device.SendMessage2Device(0, e_MessageId.OFFLINE_ONLINE_STATUS, 0, 0)
        If online Then Assert.True(Until(Function() Ctl(Of Label)("LblHWParasStr").Text.StartsWith("IC40 ")))
    End Sub

    ''' <summary>Shows the button's tab pages, as a user does, and presses it.</summary>
    Public Overrides Sub Click(button As String)
        Dim b = Ctl(Of Button)(button)
        Dim p As Control = b
        Do While p IsNot Nothing
            If TypeOf p Is TabPage Then CType(p.Parent, TabControl).SelectedTab = CType(p, TabPage)
            p = p.Parent
        Loop
        Application.DoEvents()
        b.PerformClick()
    End Sub

    ''' <summary>Calls a form handler whose control the designer hides (no user reaches it).</summary>
    Public Sub CallHandler(name As String, Optional sender As Object = Nothing)
        Frm.GetType.GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Frm, {If(sender, Frm), EventArgs.Empty})
    End Sub

    ''' <summary>Waits until the form has no transfer pending (its K5 poll is off).</summary>
    Public Sub WaitIdle()
        Dim timer = CType(Frm.GetType.GetField("_TimerK5", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(Frm), Timer)
        Dim rw = CType(Frm.GetType.GetField("DataRW", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(Frm), Boolean())
        Assert.True(Until(Function() Not timer.Enabled), "DataRW " & String.Join(",", rw))
    End Sub
End Class
