''' <summary>
''' Joins tool, device, DeviceLink and form as the example host does; HostBench answers the dialogs.
''' </summary>
Public Class Bench
    Inherits HostBench

    Public ReadOnly Tool As New clsDeviceTool
    Public ReadOnly Dev As clsDeviceUVC
    Public ReadOnly Frm As frmDeviceUVC

    ''' <summary>
    ''' Builds the device from the link's ident when online, or as variant 0 when offline. It uses
    ''' role WS_Service unless another is given, with a fresh temporary project folder that Dispose
    ''' deletes.
    ''' </summary>
    Public Sub New(Optional online As Boolean = True, Optional role As Integer = e_UserRole.WS_Service)
        MyBase.New("UVC.txt")
        ' The bench stands in the host's place as the tool's framework.
        Tool.ConnectedFramework = Me
        Dim found As iDeviceTool.s_Variant
        Dim device As iDevice = If(online, Tool.GetNewDeviceByIdent(Link.Ident, found), Tool.GetNewDevice(0))
        If online Then device.ConnectedDataInterface = Link
        device.CurrentUserRole = role
        device.TempAnz = New clsTempAnz With {.Unit = e_Temp_Unit.Celsius}
        device.Identification.sProjectFolder = IO.Directory.CreateDirectory(IO.Path.Combine(IO.Path.GetTempPath, IO.Path.GetRandomFileName)).FullName
        device.Identification.sDeviceKey = "uvc1"
        device.Identification.BeOnline = online
        Dev = CType(device, clsDeviceUVC)
        Frm = CType(Tool.GetNewForm("1", device), frmDeviceUVC)
        MainForm = Frm
        Frm.Show()
        If online Then
            ' Online, the device gets the online and login messages a host sends, and construction
            ' waits until the first HW parameter box shows UVC1.
            device.SendMessage2Device(0, e_MessageId.OFFLINE_ONLINE_STATUS, 0, 0)
            device.SendMessage2Device(0, e_MessageId.LOGIN_CHANGED, 0, e_Key_Typ.none)
            Assert.True(Until(Function() Ctl(Of TextBox)("TxtBxHWPara1").Text = "UVC1"))
        End If
        Pump(200)
    End Sub

    ''' <summary>Shows the tab pages that hold the control, as a user's clicks would.</summary>
    Public Sub ShowTab(name As String)
        Dim pages As New List(Of TabPage)
        Dim c As Control = Ctl(Of Control)(name)
        Do While c IsNot Nothing
            ' Pages are inserted at the front, so the outermost tab page is selected first and
            ' each inner page becomes visible.
            If TypeOf c Is TabPage Then pages.Insert(0, CType(c, TabPage))
            c = c.Parent
        Loop
        For Each p In pages
            CType(p.Parent, TabControl).SelectedTab = p
        Next
        ' Longer than a TimerK5 tick, after which the buttons show what the tab started.
        Pump(300)
    End Sub

    Public Overrides Sub Click(button As String)
        Dim b = Ctl(Of Button)(button)
        ShowTab(button)
        ' The result of Until is not checked, and PerformClick does not click a button that never
        ' becomes selectable.
        Until(Function() b.CanSelect)
        b.PerformClick()
    End Sub

    Public Overrides Sub Dispose()
        MyBase.Dispose()
        ' The list is copied first, because disposing a form removes it from OpenForms.
        For Each f In Application.OpenForms.Cast(Of Form).ToList
            f.Dispose()
        Next
        If Dev.strTempFile IsNot Nothing Then IO.File.Delete(Dev.strTempFile)
        IO.Directory.Delete(Dev.Identification.sProjectFolder, True)
    End Sub
End Class
