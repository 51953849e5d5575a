<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Joins tool, device, DeviceLink and form as the example host does, and answers the dialogs the
''' form opens: the PIN dialog gets Pin, every message box is recorded in Messages and answered with
''' Answer.
''' </summary>
Public Class Bench
    Implements IDisposable, iFrameworkCallback

    Public ReadOnly Tool As New clsDeviceTool
    Public ReadOnly Link As clsDeviceLink
    Public ReadOnly Dev As clsDeviceUVC
    Public ReadOnly Frm As frmDeviceUVC
    Public ReadOnly Messages As New List(Of String)
    Public ReadOnly HostCalls As New List(Of String)
    Public Pin As String = "1234"
    Public Answer As DialogResult = DialogResult.Yes
    ''' <summary>The file a save or open dialog is answered with.</summary>
    Public FileName As String
    Private ReadOnly Answerer As New Timer With {.Interval = 20}

    Public Sub New(Optional online As Boolean = True, Optional role As Integer = e_UserRole.WS_Service)
        AddHandler Answerer.Tick, AddressOf AnswerDialogs
        Answerer.Start()
        Tool.ConnectedFramework = Me
        Link = New clsDeviceLink(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "UVC.txt"))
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
        Frm.Show()
        If online Then
            device.SendMessage2Device(0, e_MessageId.OFFLINE_ONLINE_STATUS, 0, 0)
            device.SendMessage2Device(0, e_MessageId.LOGIN_CHANGED, 0, e_Key_Typ.none)
            Assert.True(Until(Function() Ctl(Of TextBox)("TxtBxHWPara1").Text = "UVC1"))
        End If
        Pump(200)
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

    ''' <summary>Shows the tab pages that hold the control, as a user's clicks would.</summary>
    Public Sub ShowTab(name As String)
        Dim pages As New List(Of TabPage)
        Dim c As Control = Ctl(Of Control)(name)
        Do While c IsNot Nothing
            If TypeOf c Is TabPage Then pages.Insert(0, CType(c, TabPage))
            c = c.Parent
        Loop
        For Each p In pages
            CType(p.Parent, TabControl).SelectedTab = p
        Next
        ' Longer than a TimerK5 tick, after which the buttons show what the tab started.
        Pump(300)
    End Sub

    Public Sub Click(button As String)
        Dim b = Ctl(Of Button)(button)
        ShowTab(button)
        Until(Function() b.CanSelect)
        b.PerformClick()
    End Sub

    ''' <summary>Clicks the button and waits until a message box with this text was answered.</summary>
    Public Sub ClickAndWaitFor(button As String, message As String)
        Click(button)
        Assert.True(Until(Function() Messages.Contains(message)), button & ": " & String.Join(" | ", Messages))
    End Sub

    Private Sub AnswerDialogs(sender As Object, e As EventArgs)
        For Each f In Application.OpenForms.Cast(Of Form).ToList
            If TypeOf f Is frmPasswordDlg Then
                f.Controls.Find("tbPassword", True)(0).Text = Pin
                CType(f.Controls.Find("cmdLogin", True)(0), Button).PerformClick()
            ElseIf f.GetType.Name = "DialogForm" Then
                Dim controls = f.Controls.Cast(Of Control)
                controls.Last(Function(c) c.GetType Is GetType(ComboBox)).Text = FileName
                CType(controls.First(Function(c) c.Text = "Save" Or c.Text = "Open"), Button).PerformClick()
            ElseIf f.Modal Then
                Dim text = f.GetType.GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                Messages.Add(If(text Is Nothing, f.Text, CStr(text.GetValue(f))))
                f.DialogResult = Answer
            End If
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Answerer.Stop()
        For Each f In Application.OpenForms.Cast(Of Form).ToList
            f.Dispose()
        Next
        If Dev.strTempFile IsNot Nothing Then IO.File.Delete(Dev.strTempFile)
        IO.Directory.Delete(Dev.Identification.sProjectFolder, True)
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
