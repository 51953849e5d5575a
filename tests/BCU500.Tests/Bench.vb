<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Joins tool, device, DeviceLink and form as the example host does, and answers the dialogs the
''' form opens: the PIN dialog gets Pin (DeviceID when it asks for the device ID), the file dialog
''' FileName, every message box is recorded in Messages and answered Yes.
''' </summary>
Public Class Bench
    Implements IDisposable, iFrameworkCallback

    Public ReadOnly Tool As New clsDeviceTool
    Public ReadOnly Link As clsDeviceLink
    Public ReadOnly Dev As clsDeviceBCU500
    Public ReadOnly Frm As frmDeviceBCU500
    Public ReadOnly Messages As New List(Of String)
    Public ReadOnly HostCalls As New List(Of String)
    Public Pin As String = "1234"
    Public DeviceID As String = "003"
    Public FileName As String = ""
    Private ReadOnly Answerer As New Timer With {.Interval = 20}

    Public Sub New(Optional extraStartLines As String = "", Optional role As Integer = e_UserRole.WS_Service, Optional online As Boolean = True, Optional ethernet As Boolean = False)
        Dim startFile = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "BCU500.txt")
        If extraStartLines <> "" Then
            Dim tmp = IO.Path.GetTempFileName
            IO.File.WriteAllText(tmp, IO.File.ReadAllText(startFile) & extraStartLines & vbLf)
            startFile = tmp
        End If
        AddHandler Answerer.Tick, AddressOf AnswerDialogs
        Answerer.Start()
        Tool.ConnectedFramework = Me
        Link = New clsDeviceLink(startFile)
        If ethernet Then Link.InterfaceType = e_Interface_Typ.Ethernet
        Dim found As iDeviceTool.s_Variant
        Dim device As iDevice = If(online, Tool.GetNewDeviceByIdent(Link.Ident, found), Tool.GetNewDevice(0))
        If online Then device.ConnectedDataInterface = Link
        device.InterfaceTyp = If(online, Link.GetInterfaceType, e_Interface_Typ.Offline)
        device.CurrentUserRole = role
        device.Identification.sProjectFolder = IO.Directory.CreateDirectory(IO.Path.Combine(IO.Path.GetTempPath, IO.Path.GetRandomFileName)).FullName
        device.Identification.sDeviceKey = "dev1"
        device.Identification.BeOnline = online
        Dev = CType(device, clsDeviceBCU500)
        Frm = CType(Tool.GetNewForm("1", device), frmDeviceBCU500)
        Frm.Show()
        If online Then
            device.SendMessage2Device(0, e_MessageId.OFFLINE_ONLINE_STATUS, 0, 0)
            device.SendMessage2Device(0, e_MessageId.LOGIN_CHANGED, 0, e_Key_Typ.none)
            Assert.True(Until(Function() HostCalls.Contains("HW_PARAS_CHANGED") And Not Dev.K5HWParas.ViewItemInfonumber.Any(Function(v) Not v.DataValid)))
        End If
        Pump(300)
    End Sub

    Public Shared Function Until(cond As Func(Of Boolean)) As Boolean
        Return clsDeviceLink.WaitFor(cond, 10000)
    End Function

    ''' <summary>Waits until cond holds; fails with the requests and messages seen so far.</summary>
    Public Sub Wait(cond As Func(Of Boolean))
        Assert.True(Until(cond), String.Join(" | ", Link.Requests.Skip(Math.Max(0, Link.Requests.Count - 40))) & " || " & String.Join(" | ", Messages))
    End Sub

    Public Shared Sub Pump(ms As Integer)
        Dim t = Stopwatch.StartNew
        clsDeviceLink.WaitFor(Function() t.ElapsedMilliseconds > ms, ms + 1000)
    End Sub

    Public Function Ctl(Of T As Control)(name As String) As T
        Return DirectCast(Frm.Controls.Find(name, True)(0), T)
    End Function

    ''' <summary>Clicks an enabled button, also on a tab page that is not in front.</summary>
    Public Sub Click(button As String)
        Dim btn = Ctl(Of Button)(button)
        Assert.True(btn.Enabled, button & " is disabled")
        GetType(Button).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(btn, {EventArgs.Empty})
    End Sub

    ''' <summary>Clicks the button and waits until a message box with this text was answered.</summary>
    Public Sub ClickAndWaitFor(button As String, message As String)
        Click(button)
        Wait(Function() Messages.Contains(message))
    End Sub

    Private Sub AnswerDialogs(sender As Object, e As EventArgs)
        For Each f In Application.OpenForms.Cast(Of Form).ToList
            If TypeOf f Is frmPasswordDlg Then
                f.Controls.Find("tbPassword", True)(0).Text = If(CType(f, frmPasswordDlg).bDevice_ID, DeviceID, Pin)
                CType(f.Controls.Find("cmdLogin", True)(0), Button).PerformClick()
            ElseIf f.GetType.Name = "DialogForm" Then
                f.Controls.OfType(Of ComboBox).Last(Function(c) c.GetType Is GetType(ComboBox)).Text = FileName
                f.Controls.OfType(Of Button).First(Function(c) c.Text = "Open").PerformClick()
            ElseIf f.Modal Then
                Dim text = f.GetType.GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                Messages.Add(If(text Is Nothing, f.Text, CStr(text.GetValue(f))))
                f.DialogResult = DialogResult.Yes
            End If
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Answerer.Stop()
        Frm.Dispose()
    End Sub

    Public Sub frmClosing(ID As String) Implements iFrameworkCallback.frmClosing
        HostCalls.Add("frmClosing " & ID)
    End Sub
    Public Sub frmGotFocus(ID As String) Implements iFrameworkCallback.frmGotFocus
        HostCalls.Add("frmGotFocus " & ID)
    End Sub
    Public Sub LogbookEntry(Change As clsProjectChanges) Implements iFrameworkCallback.LogbookEntry
    End Sub
    Public Sub GlobalException(ex As Exception) Implements iFrameworkCallback.GlobalException
    End Sub
    Public Sub SendMessage2Framework(hndle As Integer, wMessage As Integer, wPara As Integer, lPara As Integer) Implements iFrameworkCallback.SendMessage2Framework
        HostCalls.Add(CType(wMessage, e_MessageId).ToString)
    End Sub
    Public Sub SendRestartInterface(startorstop As Integer) Implements iFrameworkCallback.SendRestartInterface
    End Sub
End Class
