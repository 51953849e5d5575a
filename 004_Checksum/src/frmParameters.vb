' Shows a device's stored and pending values for four parameters side by side and lets the user
' accept or reject the change, after which a checksum word is written back to the device. Loading
' sets up a serial connection monitor and one device, starts a complete parameter read and enables
' TimerK5. Each tick polls the four parameter lists until all have arrived, then fills the
' comparison view and enables Accept and Reject. Differences between old and new values set the
' DataRW write flags. The buttons raise programming mode and access level and restart the timer,
' whose tick picks the checksum by ChangeAccepted and passes it to UpdateCRC; monitor callbacks
' arriving off the UI thread are marshalled back before device online state changes.
Imports System.IO.Ports
Imports System.Threading
Imports CalreBex
Imports CalreBex.clsDLLMLSupport
Imports CalreBex.Types.ModuleEnum
Imports System.ComponentModel


''' <summary>
''' Receives found and lost callbacks from the connection monitor and language changes through the
''' two interfaces it implements.
''' </summary>
Public Class frmParameters : Implements iConnectionMonitorEvent, iSetLanguage


    Public myDataInterface As iDataInterface
    Public myDevice As classDevice
    Private labels() As Label, txtboxes() As TextBox, oldValues() As Label, NewValues() As Label
    Dim paramCnt As UInt16 = 5
    ''' <summary>
    ''' Distinct info numbers seen across all four lists in ShowParas; it is never cleared, so a
    ''' repeated call adds only numbers not seen before.
    ''' </summary>
    Dim inf As New List(Of Integer)
    Dim devicePin As Short = 1234
    Public FWVersion As String
    ''' <summary>
    ''' Indexed by the constants below (0 to 2): a pending core write, a read in progress, and a
    ''' pending interface write.
    ''' </summary>
    Dim DataRW(3) As Boolean
    Dim tool As New clsDeviceTool
    Dim DeviceTools As New clsDeviceTools
    Dim bIgnoreMonitoringEvents As Boolean = False
    Public dev As New clsDevice
    Const RWParas As Integer = 0
    Const StreamCustomCounter As Integer = 1
    Const RWInterfaceParas As Integer = 2


    ''' <summary>
    ''' Picks the checksum formula in TimerK5_Tick: True after Accept, False after Reject or before
    ''' either button is used.
    ''' </summary>
    Dim ChangeAccepted As Boolean = False
    Dim TempAnz As New CalreBex.Types.clsTempAnz
    Dim isBlueToothEnabled As Boolean = False
    Dim cs As Object = False

    Public Sub New()
        InitializeComponent()
        AddHandler OnlineTimer.Tick, AddressOf OnlineTimer_Tick
    End Sub

    Private Sub frmParameters_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Dim sLang As String = ""
        Dim Debug As Boolean

        ' Ends the whole application when another instance is running, before any device or
        ' monitor is set up.
        If AppPrevInstance(False, False) Then
            MsgBox(msg("NoMultipleInstances"), MsgBoxStyle.Information)
            End
        End If

        Try
            Try
                ' The command line is read as language, comma, firmware text; a missing second
                ' part throws on the index, the empty Catch swallows it, and Finally still applies
                ' the defaults.
                Dim s As String = Command()
                sLang = s.Split(","c)(0)

                FWVersion = s.Split(","c)(1)
            Catch
            Finally

                ' Only "de" becomes "1"; anything else, including an empty argument, becomes "0",
                ' which SetLanguage turns into eLanguage.Unknown because 0 equals Nothing for an
                ' enum.
                If sLang = "de" Then
                    sLang = CStr(1)
                Else
                    sLang = CStr(0)
                End If

                ' GetFlameControlValues chooses its value table from this text, so a default is
                ' needed when none was passed.
                If FWVersion = "" Then FWVersion = "1000105115"
            End Try

            INI.Init(Debug)

            ' Must run before the device is wired up, because it assigns Monitor, which is used
            ' below to get the device's comm interface.
            SetComInterface()

            myDevice = tool.GetNewDevice(0)

            myDevice.DevicePin = devicePin

            dev.DeviceTool = tool
            dev.Instance = myDevice
            dev.DataInterface = New clsDataInterfaceChipCom
            ' The comm interface is assigned before AddClient is called on it, so this order must
            ' be kept.
            dev.DataInterface.CommInterface = Monitor(dev.Instance.Identification)
            dev.Instance.ConnectedDataInterface = dev.DataInterface
            dev.DataInterface.CommInterface.AddClient(dev.DataInterface)
            dev.Instance.CurrentUserRole = clsDevice.eUserType.iNERA
            dev.Instance.InterfaceTyp = eInterfaceType.iSerial
            dev.VariantNumber = 0
            dev.Key = "PLC"
            dev.ParentKey = ""
            dev.Instance.Identification.sProjectFolder = GetPath(Project.Info.ProjectPath) & "\" & GetFileName(Project.Info.ProjectName)
            ' Puts the configured device into the project, where MonitorEvent later finds it by
            ' identification.
            Project.InsertDevice(dev, True)

            DataRW(RWParas) = False
            DataRW(RWInterfaceParas) = False
            dev.Instance.InterfaceTyp = eInterfaceType.iSerial

            Call SetLanguage(sLang)
            ' Starts the read only after the device is in the project and the monitor is running;
            ' any failure in setup is silently swallowed by the outer Catch.
            LoadData()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Creates any missing parameter lists and starts a complete read; on success TimerK5 drives
    ''' the polling through ReadParas.
    ''' </summary>
    Private Sub LoadData()

        Try
            ' Each list is created only if still Nothing, so calling LoadData again keeps existing
            ' lists and their data.
            If IsNothing(myDevice.K5NewiParas) Then myDevice.Init_ListInfonumbers(myDevice.K5NewiParas, 0, classDevice.Listtag.Paras)
            If IsNothing(myDevice.K5OldiParas) Then myDevice.Init_ListInfonumbers(myDevice.K5OldiParas, 0, classDevice.Listtag.Paras)

            If IsNothing(myDevice.K5NewfsParas) Then myDevice.Init_ListInfonumbers(myDevice.K5NewfsParas, 0, classDevice.Listtag.Paras)
            If IsNothing(myDevice.K5OldfsParas) Then myDevice.Init_ListInfonumbers(myDevice.K5OldfsParas, 0, classDevice.Listtag.Paras)

            ' If the read does not start, neither the read flag nor the timer is set and nothing
            ' is ever shown.
            If myDevice.StartReadCompleteParams() Then
                DataRW(StreamCustomCounter) = True

                TimerK5.Enabled = True
            End If

        Catch ex As Exception

        End Try
    End Sub


    ''' <summary>
    ''' Sets the global current language and translates this form's controls; a value equal to
    ''' Nothing (0) becomes eLanguage.Unknown.
    ''' </summary>
    Public Sub SetLanguage(Optional lang As eLanguage = Nothing) Implements iSetLanguage.SetLanguage

        If lang = Nothing Then lang = eLanguage.Unknown

        Trans.CurrentLanguage = lang
        Trans.SetLanguage(Me, {}, lang)
    End Sub


    ''' <summary>
    ''' Drives both phases: polling the read while the read flag is set, and writing the checksum
    ''' once a write flag is set and the access level allows it.
    ''' </summary>
    Private Sub TimerK5_Tick(sender As Object, e As EventArgs) Handles TimerK5.Tick

        ' Clears the status text whenever no write is pending, for example after ShowParas found
        ' no difference.
        If DataRW(RWParas) = False And DataRW(RWInterfaceParas) = False Then
            lblStatus.Text = ""

        End If
        If DataRW(StreamCustomCounter) Then

            ReadParas()
        End If

        If DataRW(RWParas) Or DataRW(RWInterfaceParas) Then

            ' Writes only when a level has been requested (non-zero) and the device's level is at
            ' least that; until then the timer stays on and retries every tick, since it is
            ' disabled only inside the write branches.
            If myDevice.Need_Accesslevel <= myDevice.Device_AccessLevel And myDevice.Need_Accesslevel <> 0 Then
                Dim WriteCRC As UShort
                Me.Cursor = Cursors.WaitCursor
                'Core Parameters
                If DataRW(RWParas) Then
                    If ChangeAccepted = False Then
                        ' Rejecting writes the stored checksum plus 3. Example: old bytes 0x34 and
                        ' 0x12 give 0x1234 + 3 = 4663. A sum above 65535 wraps round to 0.
                        WriteCRC = (myDevice.K5fsOldParas(0) + (256 * myDevice.K5fsOldParas(1)) + 3) And &HFFFF
                    Else
                        ' Accept writes the ones' complement of the new 16-bit value: bytes 0x34
                        ' and 0x12 give 0x1234 = 4660, and 65535 - 4660 = 60875.
                        WriteCRC = myDevice.K5fsNewParas(0) + (256 * myDevice.K5fsNewParas(1))

                        WriteCRC = 65535 - WriteCRC
                    End If
                    ' Stopping the timer is what keeps the next tick from writing again, because
                    ' the DataRW write flags stay set.
                    TimerK5.Enabled = False

                    myDevice.UpdateCRC(RWParas, WriteCRC)
                End If

                'InterfaceParameters
                If DataRW(RWInterfaceParas) Then
                    If ChangeAccepted = False Then
                        ' Same rule as for the core block, using the first two interface bytes,
                        ' low byte first.
                        WriteCRC = (myDevice.K5OldInterface(0) + 256 * myDevice.K5OldInterface(1) + 3) And &HFFFF
                    Else
                        WriteCRC = myDevice.K5NewInterface(0) + 256 * myDevice.K5NewInterface(1)
                        WriteCRC = 65535 - WriteCRC
                    End If
                    TimerK5.Enabled = False
                    ' The interface checksum goes to selector 1, while the core block above passes
                    ' RWParas (0); when both flags are set, both writes happen in the same tick.
                    myDevice.UpdateCRC(1, WriteCRC)
                End If

                Me.Cursor = Cursors.Default
            End If
        End If
    End Sub

    ''' <summary>
    ''' Checks the four lists in a fixed order and stops at the first one not ready, so the next
    ''' tick starts again from the first; only when all four are ready does it clear the read flag,
    ''' show the values and stop the timer.
    ''' </summary>
    Private Sub ReadParas()

        If DataRW(StreamCustomCounter) Then
            lblStatus.Text = "Reading Parameters....."
            Me.Cursor = Cursors.WaitCursor
            Dim b As Boolean = myDevice.TransferReady(myDevice.K5OldiParas, False)
            If b Then
                b = myDevice.TransferReady(myDevice.K5NewiParas, False)
                If b Then
                    b = myDevice.TransferReady(myDevice.K5OldfsParas, False)
                    If b Then
                        b = myDevice.TransferReady(myDevice.K5NewfsParas, False)
                        If b Then
                            DataRW(StreamCustomCounter) = False
                            ShowParas()
                            Me.Cursor = Cursors.Default
                            TimerK5.Enabled = False
                        End If
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Fills the old and new value fields and captions for four info numbers and sets the write
    ''' flags where old and new differ.
    ''' </summary>
    Private Sub ShowParas()
        Dim InfoNr As UInt16
        Dim i As Integer, maxit As Integer
        Dim val As UInt16 = 0

        Try
            lblStatus.Text = "Showing Parameters"
            Dim lb As Label

            ' Old core list: only 5143 and 3110 are shown, and Userdata differing from the new
            ' core list at the same index marks a core write, so both lists must keep entries in
            ' the same order and the new list must be at least as long.
            For i = 0 To myDevice.K5OldfsParas.ViewItemInfonumber.Length - 1

                If myDevice.K5OldfsParas.ViewItemInfonumber(i).DataValid Then
                    InfoNr = myDevice.K5OldfsParas.ViewItemInfonumber(i).InfoNumber

                    If inf.Contains(InfoNr) = False Then
                        inf.Add(InfoNr)
                        maxit += 1
                    End If
                    ' Userdata is converted through its text, so a non-numeric value or one
                    ' outside 0 to 65535 throws and ends the whole display in the Catch below.
                    val = CType(myDevice.K5OldfsParas.ViewItemInfonumber(i).Userdata.ToString(), UInt16)
                    ' A caption label is created for every valid entry but added to the group box
                    ' only for the info numbers handled below.
                    lb = New Label
                    lb.AutoSize = True
                    Select Case InfoNr
                        Case &H1417 '5143
                            k5paraold1.Text = GetFFDTValues(val)
                            lb.Text = GetCounterText(InfoNr)
                            lb.Top = k5paraold1.Top
                            lb.Left = GrpBxCompare.Left + 10
                            If myDevice.K5OldfsParas.ViewItemInfonumber(i).Userdata <> myDevice.K5NewfsParas.ViewItemInfonumber(i).Userdata Then
                                lb.BackColor = Color.LightCoral
                                DataRW(RWParas) = True
                            End If
                            GrpBxCompare.Controls.Add(lb)

                        Case &HC26 ' 3110
                            k5paraold2.Text = val
                            lb.Text = GetCounterText(InfoNr)
                            lb.Top = k5paraold2.Top
                            lb.Left = GrpBxCompare.Left + 10
                            GrpBxCompare.Controls.Add(lb)
                            If myDevice.K5OldfsParas.ViewItemInfonumber(i).Userdata <> myDevice.K5NewfsParas.ViewItemInfonumber(i).Userdata Then
                                lb.BackColor = Color.LightCoral
                                DataRW(RWParas) = True
                            End If

                    End Select
                End If
            Next

            ' Old interface list: 4246 and 5144 are shown, and a difference from the new interface
            ' list at the same index marks an interface write.
            For i = 0 To myDevice.K5OldiParas.ViewItemInfonumber.Length - 1

                If myDevice.K5OldiParas.ViewItemInfonumber(i).DataValid Then
                    InfoNr = myDevice.K5OldiParas.ViewItemInfonumber(i).InfoNumber

                    If inf.Contains(InfoNr) = False Then
                        inf.Add(InfoNr)
                        maxit += 1
                    End If
                    val = CType(myDevice.K5OldiParas.ViewItemInfonumber(i).Userdata.ToString(), UInt16)
                    lb = New Label
                    lb.AutoSize = True
                    Select Case InfoNr
                        Case &H1096 '4246 CheckFlameSimulation
                            k5paraold3.Text = GetFlameControlValues(val)
                            lb.Text = GetCounterText(InfoNr)
                            lb.Top = k5paraold3.Top
                            lb.Left = GrpBxCompare.Left + 10
                            If myDevice.K5OldiParas.ViewItemInfonumber(i).Userdata <> myDevice.K5NewiParas.ViewItemInfonumber(i).Userdata Then
                                lb.BackColor = Color.LightCoral
                                DataRW(RWInterfaceParas) = True
                            End If
                            GrpBxCompare.Controls.Add(lb)
                        Case &H1418 '5144
                            k5paraold4.Text = GetRelayContactValues(val)
                            lb.Text = GetCounterText(InfoNr)
                            lb.Top = k5paraold4.Top
                            lb.Left = GrpBxCompare.Left + 10
                            GrpBxCompare.Controls.Add(lb)
                            If myDevice.K5OldiParas.ViewItemInfonumber(i).Userdata <> myDevice.K5NewiParas.ViewItemInfonumber(i).Userdata Then
                                lb.BackColor = Color.LightCoral
                                DataRW(RWInterfaceParas) = True
                            End If
                    End Select
                End If
            Next


            ' The new lists only fill the k5paranew fields and captions; they set no write flags.
            For i = 0 To myDevice.K5NewfsParas.ViewItemInfonumber.Length - 1

                If myDevice.K5NewfsParas.ViewItemInfonumber(i).DataValid Then
                    InfoNr = myDevice.K5NewfsParas.ViewItemInfonumber(i).InfoNumber

                    If inf.Contains(InfoNr) = False Then
                        inf.Add(InfoNr)
                        maxit += 1
                    End If
                    val = CType(myDevice.K5NewfsParas.ViewItemInfonumber(i).Userdata.ToString(), UInt16)
                    lb = New Label
                    lb.AutoSize = True
                    Select Case InfoNr
                        Case &H1417 '5143
                            k5paranew1.Text = GetFFDTValues(val)
                            lb.Text = GetCounterText(InfoNr)
                            lb.Top = k5paranew1.Top
                            lb.Left = GrpBxCompare.Left + 10
                            GrpBxCompare.Controls.Add(lb)
                        Case &HC26 ' 3110
                            k5paranew2.Text = val
                            lb.Text = GetCounterText(InfoNr)
                            lb.Top = k5paranew2.Top
                            lb.Left = GrpBxCompare.Left + 10
                            GrpBxCompare.Controls.Add(lb)

                    End Select
                End If
            Next

            For i = 0 To myDevice.K5NewiParas.ViewItemInfonumber.Length - 1

                If myDevice.K5NewiParas.ViewItemInfonumber(i).DataValid Then
                    InfoNr = myDevice.K5NewiParas.ViewItemInfonumber(i).InfoNumber

                    If inf.Contains(InfoNr) = False Then
                        inf.Add(InfoNr)
                        maxit += 1
                    End If
                    val = CType(myDevice.K5NewiParas.ViewItemInfonumber(i).Userdata.ToString(), UInt16)
                    lb = New Label
                    lb.AutoSize = True
                    Select Case InfoNr
                        Case &H1096 '4246 CheckFlameSimulation
                            k5paranew3.Text = GetFlameControlValues(val)
                            lb.Text = GetCounterText(InfoNr)
                            lb.Top = k5paranew3.Top
                            lb.Left = GrpBxCompare.Left + 10
                            GrpBxCompare.Controls.Add(lb)
                        Case &H1418 '5144
                            k5paranew4.Text = GetRelayContactValues(val)
                            lb.Text = GetCounterText(InfoNr)
                            lb.Top = k5paranew4.Top
                            lb.Left = GrpBxCompare.Left + 10
                            GrpBxCompare.Controls.Add(lb)
                    End Select
                End If
            Next


            lblStatus.Text = ""

            ' The buttons are enabled even when nothing differed; Accept then leaves both write
            ' flags clear, so no write happens.
            btnAccept.Enabled = True
            btnReject.Enabled = True
        Catch ex As Exception
            MessageBox.Show("Error in Showparas " & ex.ToString)
            lblStatus.Text = "Error in Show Parameters " & ex.ToString
        End Try

    End Sub

    ''' <summary>
    ''' Raw values 0 and 9 both give "(9) N.O", 1 and 10 both give "(10) N.C", and any other value
    ''' gives "No Text " plus the number.
    ''' </summary>
    Function GetRelayContactValues(value As UInt16) As String
        GetRelayContactValues = "No Text " & value.ToString
        Dim index As Integer
        Select Case value
            Case 9
                index = 0
                GetRelayContactValues = "(9) N.O"
            Case 10
                index = 1
                GetRelayContactValues = "(10) N.C"
            Case 0
                index = 0
                GetRelayContactValues = "(9) N.O"
            Case 1
                index = 1
                GetRelayContactValues = "(10) N.C"

        End Select

    End Function

    Function GetFlameControlValues(value As UInt16) As String
        Dim index As Integer
        GetFlameControlValues = "No Text " & value.ToString
        ' For firmware text containing this marker, raw values 2 and 3 map to combo positions 3
        ' and 2; other firmware maps 0, 1, 2 and 9 to positions 0 to 3.
        If FWVersion.Contains("2000105114") Then
            Select Case value
                Case 0 '"0, ION: Ionization current"
                    index = 0
                Case 1 '"1, UVC: UV cell current"
                    index = 1
                Case 2 '"2, UVS: UV semiconductor current"
                    index = 3
                Case 3 '"3, C7xxx with flame sim. check"
                    index = 2
            End Select
        Else
            Select Case value
                Case 0 '"0,ION: Ionisation current"
                    index = 0
                Case 1 '"1,UVC: UV cell current"
                    index = 1
                Case 2 '"2,UVS: UV semiconductor current"
                    index = 2
                Case 9 '"3, C7xxx with flame sim. check"
                    index = 3
            End Select

        End If

        ' index starts at 0, so an unmatched value selects the first entry and the "No Text"
        ' default is replaced.
        CbBxFlameControl.SelectedIndex = index
        GetFlameControlValues = CbBxFlameControl.SelectedItem

    End Function

    ''' <summary>
    ''' Raw values are one-based: value 1 selects the first entry of CbBxFFDTValues, value 3 the
    ''' third; a value beyond the list size makes the SelectedIndex setter throw, which ShowParas
    ''' catches.
    ''' </summary>
    Function GetFFDTValues(value As UInt16) As String
        GetFFDTValues = "No Text " & value.ToString
        CbBxFFDTValues.SelectedIndex = value - 1
        GetFFDTValues = CbBxFFDTValues.SelectedItem
    End Function

    ''' <summary>
    ''' Scans CbBxParamName for an entry containing the number's text and drops its first five
    ''' characters, so "5143 text" gives "text"; 0 or no match gives "No Text " plus the number, and
    ''' the combo's selection is left on the last entry checked.
    ''' </summary>
    Function GetCounterText(iInfoNr As UInt16) As String
        Dim i As Integer

        ' Einträge in Comboboxen direkt auslesen

        GetCounterText = "No Text " & iInfoNr.ToString
        If iInfoNr = 0 Then Exit Function

        For i = 0 To CbBxParamName.Items.Count - 1
            CbBxParamName.SelectedIndex = i
            GetCounterText = CbBxParamName.SelectedItem
            If GetCounterText.Contains(iInfoNr.ToString) Then
                If GetCounterText.Length > 4 Then
                    GetCounterText = GetCounterText.Remove(0, 5)
                Else
                    GetCounterText = ""
                End If
                Exit For
            Else
                GetCounterText = "No Text " & iInfoNr.ToString
            End If

        Next
    End Function
    Private Sub StartMonitorIfOnline()
        Monitor.StartMonitor()
    End Sub

    ''' <summary>
    ''' Makes the serial monitor, which reports to this form, the program's monitor and starts it.
    ''' </summary>
    Private Sub SetComInterface()
        Dim serialMonitor As New ClsMonitorSerial
        serialMonitor.Framework = Me
        Monitor = serialMonitor
        ' Records serial as the interface, so MonitorEvent takes its serial branches.
        INI("ComInterface") = "Serial"
        StartMonitorIfOnline()
    End Sub

    Private Sub OnlineTimer_Tick(sender As Object, e As EventArgs)
    End Sub
    ''' <summary>
    ''' Called by the monitor when the device disappears; from another thread it queues MonitorEvent
    ''' onto the UI thread with BeginInvoke and does not wait for it.
    ''' </summary>
    Public Sub MonitorDeviceLost(identification As CalreBex.clsIdentifikation) _
       Implements iConnectionMonitorEvent.MonitorDeviceLost
        If Me.InvokeRequired Then
            Dim monitorEventHandler As New MonitorEventDelegate(AddressOf MonitorEvent)
            Me.BeginInvoke(monitorEventHandler, New Object() {False, identification})
        Else
            MonitorEvent(False, identification)
        End If
    End Sub


    ''' <summary>
    ''' Updates the matching project device's online state and interface type; found events on
    ''' serial first mark every device offline.
    ''' </summary>
    Private Sub MonitorEvent(bFound As Boolean, id As clsIdentifikation)
        If bIgnoreMonitoringEvents Then Exit Sub

        Dim bUpdate As Boolean = False, bOnSCR As Boolean
        Dim bDeviceFound As Boolean = False
        Dim dev As clsDevice

        If INI("ComInterface", "") = "Serial" Then
            'Alle Geräte auf offline setzen, da sich ansonsten nicht löschen lässt
            If bFound Then
                For Each d As clsDevice In Project.Devices
                    d.isOnline = False
                    d.Instance.Identification.BeOnline = False
                Next
            End If
        End If

        dev = Project.SearchDeviceByIdent(id, bFound)

        If Not IsNothing(dev) Then

            Debug.Print("MonitorEvent: Device is " & bFound.ToString & "/" & dev.isOnline.ToString)
            bOnSCR = True

            ' A device already online but with incomplete identification is forced offline first,
            ' so bUpdate below sees a change when it is found.
            If dev.isOnline And (dev.Instance.Identification.isComplete() = False) Then
                ' Spaeter hinzu Hier nicht löschen
                dev.isOnline = False
            End If

            bUpdate = (bFound <> dev.isOnline)

            If bFound = False Then
                ' A lost device gets interface type 0; a found one gets serial or Modbus TCP/IP
                ' from the INI setting.
                dev.Instance.InterfaceTyp = 0
            Else
                If INI("ComInterface", "") = "Serial" Then
                    dev.Instance.InterfaceTyp = eInterfaceType.iSerial
                Else
                    dev.Instance.InterfaceTyp = eInterfaceType.iModbusTCP_IP
                End If
            End If
            dev.isOnline = bFound
            If bFound Then
                Debug.Print(("dev.isOnline = true"))
            End If
            dev.Instance.Identification.BeOnline = bFound

        Else
            bUpdate = True
            Debug.Print("MonitorEvent: Device is " & bFound.ToString & "/??")

        End If
    End Sub

    ''' <summary>
    ''' Normalises the given name and each installed port name to "COM" plus digits and compares
    ''' them: "(COM3)" becomes "COM3". Text before "COM" is cut only when it is not already at the
    ''' start, and non-digits are removed from position 4 onward, scanning backwards so removals
    ''' don't shift characters not yet checked.
    ''' </summary>
    Private Function ComAvail(ByVal sCom As String) As Boolean
        Dim sAvail As String
        Dim i As Integer, j As Integer, sPort() As String

        ComAvail = False

        j = sCom.IndexOf("COM")
        If (j > 0) Then sCom = sCom.Remove(0, j)

        For i = sCom.Length - 1 To 4 Step -1
            If (IsNumeric(sCom(i)) = False) Then sCom = sCom.Remove(i, 1)
        Next i

        sPort = SerialPort.GetPortNames()
        For i = 0 To sPort.Length - 1
            sAvail = sPort(i)
            j = sAvail.IndexOf("COM")
            If (j > 0) Then sAvail = sAvail.Remove(0, j)
            For j = sAvail.Length - 1 To 4 Step -1
                If (IsNumeric(sAvail(j)) = False) Then sAvail = sAvail.Remove(j, 1)
            Next j

            If (sCom = sAvail) Then ComAvail = True : Exit For
        Next i
    End Function

    ''' <summary>
    ''' Same marshalling as MonitorDeviceLost, reporting the device as found.
    ''' </summary>
    Public Sub MonitorDeviceFound(identification As CalreBex.clsIdentifikation) _
        Implements iConnectionMonitorEvent.MonitorDeviceFound
        If Me.InvokeRequired Then
            Dim monitorEventHandler As New MonitorEventDelegate(AddressOf MonitorEvent)
            Me.BeginInvoke(monitorEventHandler, New Object() {True, identification})
        Else
            MonitorEvent(True, identification)
        End If
    End Sub
    Private Delegate Sub MonitorEventDelegate(bFound As Boolean, id As clsIdentifikation)
    Private Sub btnAccept_Click(sender As Object, e As EventArgs) Handles btnAccept.Click

        Try
            ' Interface type 1 blocks writing with a message and leaves both buttons enabled.
            If myDevice.InterfaceTyp = 1 Then
                MessageBox.Show(msg("msgNoWrtWithEth"))
                Exit Sub
            End If
            Dim bNewOld As Boolean = True
            Dim bA3 As Boolean = True
            Dim bDevice As Boolean = True
            Dim sDefaultText As String = ""
            Dim bCancel As Boolean = False
            Dim sProject As String = myDevice.Identification.sProjectFolder
            Dim bStandardEditSave As Boolean = True

            lblStatus.Text = "Configuring Parameters..."
            myDevice.Need_ProgMode_ON = True
            myDevice.Need_Accesslevel = 7              ' Developer access level for writing
            ' Requests programming mode and reads the mode back; the tick writes only once the
            ' device's access level reaches the 7 set above.
            myDevice.myDataInterface.SetProgrammingMode(myDevice, myDevice.Need_ProgMode_ON)
            myDevice.myDataInterface.GetMode(myDevice)

            btnAccept.Enabled = False
            btnReject.Enabled = False
            ChangeAccepted = True

            ' Sets no DataRW write flag; the tick writes only blocks that ShowParas flagged as
            ' changed, using the accept formula.
            TimerK5.Enabled = True

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Stops the monitor when the form closes, if one was created.
    ''' </summary>
    Private Sub frmParameters_Closing(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        If Not IsNothing(Monitor) Then
            Monitor.StopMonitor()
        End If
    End Sub

    ''' <summary>
    ''' Unlike Accept, it flags both blocks for writing whether or not they differed, so both get
    ''' the rejected checksum; the wait cursor stays until the tick's write branch resets it.
    ''' </summary>
    Private Sub btnReject_Click(sender As Object, e As EventArgs) Handles btnReject.Click
        Me.Cursor = Cursors.WaitCursor
        lblStatus.Text = "Reverting Parameters..."

        myDevice.Need_ProgMode_ON = True
        myDevice.Need_Accesslevel = 7       ' Developer access level for writing

        myDevice.myDataInterface.SetProgrammingMode(myDevice, myDevice.Need_ProgMode_ON)
        myDevice.myDataInterface.GetMode(myDevice)

        DataRW(RWParas) = True
        DataRW(RWInterfaceParas) = True
        btnAccept.Enabled = False
        btnReject.Enabled = False
        ChangeAccepted = False
        TimerK5.Enabled = True
    End Sub


End Class
