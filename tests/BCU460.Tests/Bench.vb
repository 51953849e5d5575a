<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Joins tool, device, DeviceLink and form as the example host does, and answers the dialogs the
''' form opens: the PIN dialog gets Pin, every message box is recorded in Messages and answered Yes.
''' </summary>
Public Class Bench
    Implements IDisposable, iFrameworkCallback

    Public ReadOnly Tool As New clsDeviceTool
    Public ReadOnly Link As clsDeviceLink
    Public ReadOnly Dev As clsDeviceBCU460
    Public ReadOnly Frm As frmDeviceBCU460
    Public ReadOnly Messages As New List(Of String)
    Public ReadOnly HostCalls As New List(Of String)
    Public Pin As String = "1234"
    Private ReadOnly Answerer As New Timer With {.Interval = 20}

    Public Sub New(Optional extraStartLines As String = "", Optional role As Integer = e_UserRole.WS_Service, Optional online As Boolean = True, Optional variantNr As Integer = 0)
        Dim startFile = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "BCU460.txt")
        If extraStartLines <> "" Then
            Dim tmp = IO.Path.GetTempFileName
            IO.File.WriteAllText(tmp, IO.File.ReadAllText(startFile) & extraStartLines & vbLf)
            startFile = tmp
        End If
        AddHandler Answerer.Tick, AddressOf AnswerDialogs
        Answerer.Start()
        Tool.ConnectedFramework = Me
        Link = New clsDeviceLink(startFile)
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
        Frm.Show()
        If online Then
            device.SendMessage2Device(0, e_MessageId.OFFLINE_ONLINE_STATUS, 0, 0)
            device.SendMessage2Device(0, e_MessageId.LOGIN_CHANGED, 0, e_Key_Typ.none)
            Assert.True(Until(Function() HostCalls.Contains("HW_PARAS_CHANGED") And Dev.StateParaInterfaceRW = clsDeviceBCU460.eStatePara.None And Dev.StatePINRW = clsDeviceBCU460.eStatePara.None))
        End If
        Pump(300)
    End Sub

    Public Shared Function Until(cond As Func(Of Boolean)) As Boolean
        Return clsDeviceLink.WaitFor(cond, 10000)
    End Function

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
        Assert.True(Until(Function() Messages.Contains(message)), button & ": " & String.Join(" | ", Messages).Replace(vbCrLf, " / ").Replace(vbLf, " / "))
    End Sub

    Private Sub AnswerDialogs(sender As Object, e As EventArgs)
        For Each f In Application.OpenForms.Cast(Of Form).ToList
            If TypeOf f Is frmPasswordDlg Then
                f.Controls.Find("tbPassword", True)(0).Text = Pin
                CType(f.Controls.Find("cmdLogin", True)(0), Button).PerformClick()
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
