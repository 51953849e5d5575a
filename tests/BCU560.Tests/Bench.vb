''' <summary>
''' Joins tool, device, DeviceLink and form as the example host does; HostBench answers the dialogs,
''' and every exception in a callback is recorded in Messages too.
''' </summary>
Public Class Bench
    Inherits HostBench

    Public ReadOnly Tool As New clsDeviceTool
    Public ReadOnly Dev As clsDeviceBCU560
    Public ReadOnly Frm As frmDeviceBCU560
    Private ReadOnly Project As String = IO.Path.Combine(IO.Path.GetTempPath, "BCU560.Tests." & IO.Path.GetRandomFileName)

    Public Sub New(Optional extraStartLines As String = "", Optional role As Integer = e_UserRole.WS_Service, Optional online As Boolean = True)
        MyBase.New("BCU560.txt", extraStartLines)
        IO.Directory.CreateDirectory(Project)
        AddHandler Application.ThreadException, AddressOf RecordException
        Tool.ConnectedFramework = Me
        Dim found As iDeviceTool.s_Variant
        Dim device As iDevice = If(online, Tool.GetNewDeviceByIdent(Link.Ident, found), Tool.GetNewDevice(0))
        If online Then device.ConnectedDataInterface = Link
        device.InterfaceTyp = If(online, Link.GetInterfaceType, e_Interface_Typ.Offline)
        device.CurrentUserRole = role
        device.Identification.sProjectFolder = Project
        device.Identification.sDeviceKey = "dev1"
        device.Identification.BeOnline = online
        Dev = CType(device, clsDeviceBCU560)
        Frm = CType(Tool.GetNewForm("1", device), frmDeviceBCU560)
        MainForm = Frm
        Frm.Show()
        If online Then
            device.SendMessage2Device(0, e_MessageId.OFFLINE_ONLINE_STATUS, 0, 0)
            device.SendMessage2Device(0, e_MessageId.LOGIN_CHANGED, 0, e_Key_Typ.none)
            Assert.True(Until(Function() HostCalls.Contains("HW_PARAS_CHANGED") And Not Dev.K5HWParas.ViewItemInfonumber.Any(Function(v) Not v.DataValid)))
        End If
        Pump(300)
    End Sub

    ''' <summary>
    ''' Brings the button's tab pages to the front as a user does (which starts or stops their
    ''' traffic), lets answers still under way arrive, waits until the button is enabled and clicks it.
    ''' </summary>
    Public Overrides Sub Click(button As String)
        Dim btn = Ctl(Of Button)(button)
        Dim parent = btn.Parent
        Do Until parent Is Nothing
            Dim page = TryCast(parent, TabPage)
            If page IsNot Nothing Then CType(page.Parent, TabControl).SelectedTab = page
            parent = parent.Parent
        Loop
        Pump(200)
        Wait(Function() btn.Enabled)
        GetType(Button).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(btn, {EventArgs.Empty})
    End Sub

    Private Sub RecordException(sender As Object, e As Threading.ThreadExceptionEventArgs)
        Messages.Add(e.Exception.ToString)
    End Sub

    Public Overrides Sub Dispose()
        RemoveHandler Application.ThreadException, AddressOf RecordException
        MyBase.Dispose()
        ' Without MONO_IOMAP the form's "folder\file" paths name files beside the folder.
        For Each f In IO.Directory.GetFiles(IO.Path.GetTempPath, IO.Path.GetFileName(Project) & "*")
            IO.File.Delete(f)
        Next
        IO.Directory.Delete(Project, True)
    End Sub
End Class
