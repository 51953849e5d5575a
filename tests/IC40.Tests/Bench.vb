<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Joins tool, device, DeviceLink and form as the example host does and answers the message boxes
''' the form opens: each is recorded in Messages and answered with Answer (Yes unless a test says).
''' </summary>
Public Class Bench
    Implements IDisposable, iFrameworkCallback

    Public ReadOnly Tool As New clsDeviceTool
    Public ReadOnly Link As clsDeviceLink
    Public ReadOnly Dev As clsDeviceIC40
    Public ReadOnly Frm As frmDeviceIC40
    Public ReadOnly Messages As New List(Of String)
    Public ReadOnly HostCalls As New List(Of String)
    Public Answer As DialogResult = DialogResult.Yes
    Private ReadOnly Answerer As New Timer With {.Interval = 20}

    Public Sub New(Optional online As Boolean = True)
        AddHandler Answerer.Tick, AddressOf AnswerDialogs
        Answerer.Start()
        Tool.ConnectedFramework = Me
        Link = New clsDeviceLink(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "IC40.txt"))
        Dim found As iDeviceTool.s_Variant
        Dim device As iDevice = If(online, Tool.GetNewDeviceByIdent(Link.Ident, found), Tool.GetNewDevice(0))
        device.ConnectedDataInterface = Link
        device.Identification.sProjectFolder = IO.Directory.CreateDirectory(IO.Path.Combine(IO.Path.GetTempPath, IO.Path.GetRandomFileName)).FullName
        device.Identification.sDeviceKey = "dev1"
        device.CurrentUserRole = e_UserRole.WS_Service
        device.Identification.BeOnline = online
        Dev = CType(device, clsDeviceIC40)
        Frm = CType(Tool.GetNewForm("1", device), frmDeviceIC40)
        Frm.Show()
        device.SendMessage2Device(0, e_MessageId.OFFLINE_ONLINE_STATUS, 0, 0)
        If online Then Assert.True(Until(Function() Ctl(Of Label)("LblHWParasStr").Text.StartsWith("IC40 ")))
    End Sub

    Public Shared Function Until(cond As Func(Of Boolean)) As Boolean
        Return clsDeviceLink.WaitFor(cond, 10000)
    End Function

    Public Function Ctl(Of T As Control)(name As String) As T
        Return DirectCast(Frm.Controls.Find(name, True)(0), T)
    End Function

    ''' <summary>Shows the button's tab pages, as a user does, and presses it.</summary>
    Public Sub Click(button As String)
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
    Public Sub CallHandler(name As String)
        Frm.GetType.GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Frm, {Frm, EventArgs.Empty})
    End Sub

    ''' <summary>Clicks the button and waits until a message box with this text was answered.</summary>
    Public Sub ClickAndWaitFor(button As String, message As String)
        Click(button)
        Assert.True(Until(Function() Messages.Contains(message)), button & ": " & String.Join(" | ", Messages))
    End Sub

    ''' <summary>Waits until the form has no transfer pending (its K5 poll is off).</summary>
    Public Sub WaitIdle()
        Dim timer = CType(Frm.GetType.GetField("_TimerK5", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(Frm), Timer)
        Dim rw = CType(Frm.GetType.GetField("DataRW", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(Frm), Boolean())
        Assert.True(Until(Function() Not timer.Enabled), "DataRW " & String.Join(",", rw))
    End Sub

    Private Sub AnswerDialogs(sender As Object, e As EventArgs)
        For Each f In Application.OpenForms.Cast(Of Form).ToList
            If f.Modal Then
                Dim text = f.GetType.GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                Messages.Add(If(text Is Nothing, f.Text, CStr(text.GetValue(f))))
                f.DialogResult = Answer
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
