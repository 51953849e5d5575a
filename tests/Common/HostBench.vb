' HostBench: the host side that the device test benches share (host callback, dialog answerer, waiting and clicking).
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Stands in for the host around one device form: records the host calls in HostCalls, answers the
''' dialogs the form opens (the PIN dialog gets Pin, or DeviceId when it asks for the Device-ID; the
''' file dialog FileName; every message box is recorded in Messages and answered with Answer) and
''' waits and clicks for the tests. Each test project's Bench joins tool, device, DeviceLink and form.
''' </summary>
Public MustInherit Class HostBench
    Implements IDisposable, iFrameworkCallback

    Public ReadOnly Link As clsDeviceLink
    Public ReadOnly Messages As New List(Of String)
    Public ReadOnly HostCalls As New List(Of String)
    Public Pin As String = "1234"
    '''<summary>What the dialog gets when it asks for the Device-ID (the coding-switch address in hex).</summary>
    Public DeviceId As String = "003"
    Public Answer As DialogResult = DialogResult.Yes
    ''' <summary>The file a save or open dialog is answered with.</summary>
    Public FileName As String
    ''' <summary>The device form the bench shows (set by the Bench).</summary>
    Protected MainForm As Form
    Private ReadOnly Answerer As New Timer With {.Interval = 20}

    ''' <summary>Starts the dialog answerer and the DeviceLink on the start file beside the tests, plus extraStartLines.</summary>
    Protected Sub New(startFile As String, Optional extraStartLines As String = "")
        startFile = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, startFile)
        If extraStartLines <> "" Then
            Dim tmp = IO.Path.GetTempFileName
            IO.File.WriteAllText(tmp, IO.File.ReadAllText(startFile) & extraStartLines & vbLf)
            startFile = tmp
        End If
        ' Mono's file dialog falls back to the desktop folder when its last folder (a deleted test folder) is
        ' gone, and warns in a message box of its own, in which the dialog then hangs, when that is missing.
        IO.Directory.CreateDirectory(Environment.GetFolderPath(Environment.SpecialFolder.Desktop))
        AddHandler Answerer.Tick, AddressOf AnswerDialogs
        Answerer.Start()
        Link = New clsDeviceLink(startFile)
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
        Return DirectCast(MainForm.Controls.Find(name, True)(0), T)
    End Function

    ''' <summary>Clicks an enabled button, also on a tab page that is not in front.</summary>
    Public Overridable Sub Click(button As String)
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
            If f.GetType.Name = "frmPasswordDlg" Then
                Dim dlg As Object = f
                f.Controls.Find("tbPassword", True)(0).Text = If(dlg.bDevice_ID, DeviceId, Pin)
                CType(f.Controls.Find("cmdLogin", True)(0), Button).PerformClick()
            ElseIf f.GetType.Name = "DialogForm" Then
                f.Controls.OfType(Of ComboBox).Last(Function(c) c.GetType Is GetType(ComboBox)).Text = FileName
                f.Controls.OfType(Of Button).First(Function(c) c.Text = "Save" Or c.Text = "Open").PerformClick()
            ElseIf f.Modal Then
                Dim text = f.GetType.GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                Messages.Add(If(text Is Nothing, f.Text, CStr(text.GetValue(f))))
                f.DialogResult = Answer
            End If
        Next
    End Sub

    Public Overridable Sub Dispose() Implements IDisposable.Dispose
        Answerer.Stop()
        MainForm.Dispose()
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
        HostCalls.Add("SendRestartInterface " & startorstop)
    End Sub
End Class
