' Watches one serial or Bluetooth-serial port for a single device and runs two multi-step device
' write sequences, all driven by callbacks. StartMonitor opens the port and starts an idle-service
' poll. Each GetIdleServiceResult issues the next poll and moves MonitorState between SEARCHING,
' IDENT, FOUND and LOST, while IdentResult raises the framework's found event and the poll raises
' the lost event. The device-name change and the network-parameter change are state machines kept
' in ChangeSerialDevState and ChangeNetworkParasState. Each request goes out through
' myDataInterface, and the matching result callback reads the state to choose the next request,
' working on ChangeSerialDevTarget and copying successful changes into ActualIdentification.
Imports System.IO.Ports
Imports CalreBex
Imports CalreBex.Types
Imports System.Runtime.CompilerServices

''' <summary>
''' Implements iConnectionMonitor for the framework side and iCallbackDataInterface so that
''' myDataInterface can report each reply back here. Every request passes Me as the callback target,
''' so all results return to the methods below.
''' </summary>
Public Class ClsMonitorSerial
    Implements iConnectionMonitor
    Implements iCallbackDataInterface
    ''' <summary>
    ''' Holds the serializer through which all requests pass. It is created in StartMonitor, so
    ''' every member that uses it needs StartMonitor to have run with a framework assigned.
    ''' </summary>
    Private myDataInterface As clsDataInterfaceChipCom = Nothing
    ''' <summary>
    ''' Receives MonitorDeviceFound and MonitorDeviceLost. StartMonitor does nothing at all while
    ''' this is Nothing.
    ''' </summary>
    Private myFramework As iConnectionMonitorEvent = Nothing

    ''' <summary>
    ''' Built once from the INI entries SerialPort and isBluetooth and kept for later restarts.
    ''' StopMonitor closes the port but leaves this object assigned.
    ''' </summary>
    Dim myComInterface As clsComSerial = Nothing
    ''' <summary>
    ''' Read only after a successful info-number write of the device name. When True, a further
    ''' service request follows and the state becomes ONLINE_NAME instead of leaving programming
    ''' mode.
    ''' </summary>
    Dim changeSerialDev_NAME_ONLINE As Boolean = False

    ''' <summary>
    ''' Chooses how SetProgrammingModeResult sends the device name. True starts a streamed transfer
    ''' with ReadK10_0 that continues through the A0/A1 telegrams in ServiceRequestResponseResult.
    ''' False packs the name into ten info numbers.
    ''' </summary>
    Private bStreaming_device_name As Boolean = False

    ''' <summary>
    ''' Steps of the device-name change. The states are compared only by name, so their numeric
    ''' values do not follow the order of the steps.
    ''' </summary>
    Private Enum eChangeSerialDevState
        ChangeSerialDev_NONE = 0
        ChangeSerialDev_PIN = 1
        ChangeSerialDev_RANDOM = 11
        ChangeSerialDev_PROGMODE_ON = 2
        ChangeSerialDev_NAME = 3
        ChangeSerialDev_PROGMODE_OFF = 4
        ChangeSerialDev_ONLINE_NAME = 5
    End Enum


    ''' <summary>
    ''' Steps of the network-parameter change: unlock by PIN or random value, programming mode on,
    ''' address write, network name, CRC read, CRC write, programming mode off.
    ''' </summary>
    Private Enum eChangeNetworkParasState
        ChangeNetworkParas_NONE = 0
        ChangeNetworkParas_PIN = 1
        ChangeNetworkParas_RANDOM = 11
        ChangeNetworkParas_PROGMODE_ON = 2
        ChangeNetworkParas_ADR = 3
        ChangeNetworkParas_NAME = 4
        ChangeNetworkParas_GetCRC = 5
        ChangeNetworkParas_SetCRC = 6
        ChangeNetworkParas_PROGMODE_OFF = 7
    End Enum

    ''' <summary>
    ''' ChangeSerialDevTarget is shared by both change flows. Failure paths restore the edited
    ''' fields from the matching _copy fields.
    ''' </summary>
    Dim ChangeSerialDevState As eChangeSerialDevState = eChangeSerialDevState.ChangeSerialDev_NONE
    Dim ChangeSerialDevTarget As clsIdentifikation

    Dim ChangeNetworkParasState As eChangeNetworkParasState = eChangeNetworkParasState.ChangeNetworkParas_NONE
    ''' <summary>
    ''' Request IDs passed to WriteInfoNumbers_ID. WriteInfoNumbers_ID_Result compares the returned
    ''' ID with them to tell the address write apart from the CRC write.
    ''' </summary>
    Dim ID_NetParas As UShort = 1
    Dim ID_NetCRC As UShort = 2

    ''' <summary>
    ''' Connection states set by the idle-service and identification callbacks. STOP is the only
    ''' state in which those callbacks stop polling.
    ''' </summary>
    Private Enum eMonitorState
        MONITOR_STOP = 0
        MONITOR_SEARCHING = 1
        MONITOR_FOUND = 2
        MONITOR_LOST = 3
        MONITOR_IDENT = 4
    End Enum
    ''' <summary>
    ''' The last identification reported by the device. GetOnlineDevices returns it, the framework
    ''' events receive it, and both change flows update it when a write succeeds.
    ''' </summary>
    Private ActualIdentification As New clsIdentifikation
    Private MonitorState As eMonitorState = eMonitorState.MONITOR_STOP

    ''' <summary>
    ''' The device argument is ignored. Every caller gets the one serializer of myDataInterface,
    ''' which does not exist until StartMonitor has run.
    ''' </summary>
    Default Public ReadOnly Property Serializer(device As clsIdentifikation) As clsSerializer Implements iConnectionMonitor.Serializer
        Get
            Return Me.myDataInterface.CommInterface
        End Get
    End Property

    Public WriteOnly Property Framework As iConnectionMonitorEvent
        Set(value As iConnectionMonitorEvent)
            Me.myFramework = value
        End Set
    End Property

    ''' <summary>
    ''' Reads the port object's name, so StartMonitor must have created that object first.
    ''' </summary>
    Public ReadOnly Property COMStr() As String Implements iConnectionMonitor.COMStr
        Get
            Return Me.myComInterface.Portname
        End Get
    End Property

    ''' <summary>
    ''' Nothing happens until Framework has been assigned. On the first call the serializer starts
    ''' restricted to myDataInterface. IdentResult lifts that restriction by passing Nothing once a
    ''' device is identified, and GetIdleServiceResult restores it when the device is lost.
    ''' </summary>
    Public Sub StartMonitor() Implements iConnectionMonitor.StartMonitor
        If Not IsNothing(Me.myFramework) Then
            If IsNothing(Me.myComInterface) Then
                Me.myComInterface = New clsComSerial(INI("SerialPort", ""), (INI("isBluetooth", "False") = "True"))

                Me.myDataInterface = New clsDataInterfaceChipCom
                Me.myDataInterface.CommInterface = New clsSerializer
                Me.myDataInterface.CommInterface.mySender = INI("SerialPort", "")
                Me.myDataInterface.CommInterface.RestrictCommunicationToMonitor(Me.myDataInterface)
                Me.myDataInterface.CommInterface.CommInterface = Me.myComInterface
                ' If opening fails, the objects stay assigned. The next call then finds
                ' myComInterface set while MonitorState is still STOP, so it retries Open through
                ' the ElseIf branch.
                If Not Me.myComInterface.Open = e_ErrorType.True Then
                    'HERE no error erase if open problem 
                    MessageBox.Show("Error opening serial port")
                    Exit Sub
                End If
            ElseIf Me.MonitorState = eMonitorState.MONITOR_STOP Then
                If Not Me.myComInterface.Open = e_ErrorType.True Then
                    MessageBox.Show("Error opening serial port")
                    Exit Sub
                End If
            End If
            ' STOP starts the idle-service loop. FOUND only falls back to SEARCHING, because the
            ' loop is already running and its next successful reply requests identification again.
            Select Case True
                Case Me.MonitorState = eMonitorState.MONITOR_STOP
                    Me.MonitorState = eMonitorState.MONITOR_SEARCHING
                    Me.myDataInterface.StartIdleService(Me)
                Case Me.MonitorState = eMonitorState.MONITOR_FOUND
                    Me.MonitorState = eMonitorState.MONITOR_SEARCHING
            End Select

            ' After the Select, only LOST can still pass this test: SEARCHING and IDENT are
            ' excluded, and STOP and FOUND have just become SEARCHING. A lost device therefore
            ' gets a fresh idle request.
            If Not Me.MonitorState = eMonitorState.MONITOR_SEARCHING _
                And Not Me.MonitorState = eMonitorState.MONITOR_IDENT Then
                Me.MonitorState = eMonitorState.MONITOR_SEARCHING
                Me.myDataInterface.StartIdleService(Me)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Closes the port and sets MonitorState to STOP.
    ''' </summary>
    Public Sub StopMonitor() Implements iConnectionMonitor.StopMonitor
        ' Before StartMonitor has created the data interface, this call does nothing, and a
        ' repeated call in STOP also does nothing. The close goes through the serializer's
        ' CommInterface, which StartMonitor set to myComInterface.
        If Not IsNothing(Me.myDataInterface) Then
            Select Case Me.MonitorState
                Case eMonitorState.MONITOR_STOP
                Case Else
                    Me.myDataInterface.CommInterface.CommInterface.Close()
                    Me.MonitorState = eMonitorState.MONITOR_STOP
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Called by myDataInterface after each idle-service request. Outside STOP it issues the next
    ''' idle request at once, so polling runs continuously. Only Result is examined; the mode,
    ''' access level, test mode and timeout values are ignored.
    ''' </summary>
    Public Sub GetIdleServiceResult(ByVal Result As e_ErrorType, Progmode As Boolean, AccessLevel As Byte, Testmode As Byte, Timeout As Byte) Implements iCallbackDataInterface.GetIdleServiceResult
        Select Case Me.MonitorState
            Case eMonitorState.MONITOR_STOP
            Case Else
                Me.myDataInterface.StartIdleService(Me)


                ' Timeout and CRC errors count as no device present. Only the FOUND case notifies
                ' the framework, so MonitorDeviceLost fires once per lost device. The serializer
                ' is then restricted to myDataInterface again, as StartMonitor set it.
                If Result = e_ErrorType.TIMEOUTERROR Or Result = e_ErrorType.CRCERROR Then
                Select Case Me.MonitorState

                    Case eMonitorState.MONITOR_SEARCHING
                        Me.MonitorState = eMonitorState.MONITOR_LOST
                    Case eMonitorState.MONITOR_FOUND
                        Me.MonitorState = eMonitorState.MONITOR_LOST
                        Me.myFramework.MonitorDeviceLost(ActualIdentification)
                        Me.myDataInterface.CommInterface.RestrictCommunicationToMonitor(Me.myDataInterface)
                    Case eMonitorState.MONITOR_IDENT
                        Me.MonitorState = eMonitorState.MONITOR_LOST
                End Select

            Else
                ' Any other result counts as a reply. After a 200 ms pause on the calling thread,
                ' SEARCHING or LOST asks for identification and waits in IDENT. FOUND and IDENT
                ' just keep polling.
                Threading.Thread.Sleep(200)
                Select Case Me.MonitorState
                    Case eMonitorState.MONITOR_SEARCHING
                        Me.myDataInterface.GetIdentData(Me)
                        Me.MonitorState = eMonitorState.MONITOR_IDENT
                    Case eMonitorState.MONITOR_LOST
                        Me.myDataInterface.GetIdentData(Me)
                        Me.MonitorState = eMonitorState.MONITOR_IDENT
                End Select


            End If
        End Select
    End Sub

    ''' <summary>
    ''' Answer to GetIdentData. A successful reply in IDENT or FOUND marks the device found and
    ''' reports it to the framework every time, and nothing happens if no framework is set. A failed
    ''' reply falls back to SEARCHING, so the next idle reply asks again, unless the monitor has
    ''' stopped meanwhile.
    ''' </summary>
    Public Sub IdentResult(ByVal Result As e_ErrorType, ByVal IdentData As clsIdentifikation) Implements iCallbackDataInterface.IdentResult
        If Result = e_ErrorType.True Then
            'anderes Gerät angeschlossen?
            Select Case Me.MonitorState
                Case eMonitorState.MONITOR_IDENT, eMonitorState.MONITOR_FOUND
                    If Not IsNothing(Me.myFramework) Then
                        Me.MonitorState = eMonitorState.MONITOR_FOUND
                        Me.ActualIdentification = IdentData
                        Me.myFramework.MonitorDeviceFound(Me.ActualIdentification)
                        Me.myDataInterface.CommInterface.RestrictCommunicationToMonitor(Nothing)
                    End If
            End Select
        Else
            Select Case Me.MonitorState
                Case eMonitorState.MONITOR_STOP
                Case Else
                    Me.MonitorState = eMonitorState.MONITOR_SEARCHING
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Derives a 16-bit answer from the device's random value. pw is XORed with the level's start
    ''' value x. Then eight rounds each shift right by one bit and XOR in the level's Gp whenever
    ''' the shifted-out bit was 1. For example, with level 7 and pw 2, round one shifts to 1, and
    ''' round two shifts that 1 out and XORs in 56918.
    ''' </summary>
    Private Function clc_Random_pw(acclevel As Byte, pw As UShort) As UShort
        Dim x As UShort = 0
        Dim Gp As UShort = 0

        Select Case acclevel
            Case 7
                x = 0
                Gp = 56918
            Case 20
                x = 0
                Gp = 53011
            Case 40
                x = 0
                Gp = 35796
            Case 100
                x = 0
                Gp = 42790
            Case 255
                x = 28943
                Gp = 55724
            Case Else
                x = 0
                Gp = 0
        End Select

        Dim cw_u32 As UInt32 = 0
        cw_u32 = CType(pw Xor x, UInt32)

        ' The working value never grows past 16 bits, because each round only shifts it right and
        ' XORs it with a 16-bit Gp.
        For count = 0 To 7
            If (cw_u32 And &H1) = 1 Then
                cw_u32 = cw_u32 >> 1
                cw_u32 = cw_u32 Xor Gp
            Else
                cw_u32 = cw_u32 >> 1
            End If
        Next

        cw_u32 = cw_u32 And &HFFFF

        clc_Random_pw = CType(cw_u32, UInt16)

    End Function

    ''' <summary>
    ''' Answer to ConfirmMode. The network flow's PIN state is checked first because its RANDOM step
    ''' waits in PIN while this reply is pending; the device-name flow waits in PROGMODE_ON. A True
    ''' result requests programming mode, whose reply arrives in SetProgrammingModeResult. Any other
    ''' result restores the edited fields from their _copy fields and ends the flow.
    ''' </summary>
    Public Sub ConfirmModeResult(Result As Types.e_ErrorType, Data As Byte) Implements iCallbackDataInterface.ConfirmModeResult
        If Me.ChangeNetworkParasState = eChangeNetworkParasState.ChangeNetworkParas_PIN Then
            If Result = e_ErrorType.True Then
                Me.myDataInterface.SetProgrammingMode(Me, True)
                Me.ChangeNetworkParasState = eChangeNetworkParasState.ChangeNetworkParas_PROGMODE_ON
            Else
                Me.ChangeNetworkParasState = eChangeNetworkParasState.ChangeNetworkParas_NONE
                Me.ChangeSerialDevTarget.NetzwerkName = Me.ChangeSerialDevTarget.NetzwerkName_copy
                For NetParaIdx As Integer = 0 To Me.ChangeSerialDevTarget.CommParameters.Length - 1
                    Me.ChangeSerialDevTarget.CommParameters(NetParaIdx) = Me.ChangeSerialDevTarget.CommParameters_copy(NetParaIdx)
                Next
                MessageBox.Show("Incorrect Random-Value!")
            End If
        ElseIf Me.ChangeSerialDevState = eChangeSerialDevState.ChangeSerialDev_PROGMODE_ON Then
            If Result = e_ErrorType.True Then
                Me.myDataInterface.SetProgrammingMode(Me, True)
                Me.ChangeSerialDevState = eChangeSerialDevState.ChangeSerialDev_PROGMODE_ON
            Else
                Me.ChangeSerialDevState = eChangeSerialDevState.ChangeSerialDev_NONE
                Me.ChangeSerialDevTarget.Geraetename = Me.ChangeSerialDevTarget.Geraetename_copy
                MessageBox.Show("Incorrect Random-Value!")
            End If

        Else
        End If
    End Sub

    ''' <summary>
    ''' Empty interface member. Results of direct writes are dropped, and no flow in this class
    ''' reacts to them.
    ''' </summary>
    Sub DirectWrite_ID_Result(ByVal Result As e_ErrorType, ByVal ID As UInt16, ByRef Data() As clsDirectDataContent) Implements iCallbackDataInterface.DirectWrite_ID_Result
    End Sub

    Public Sub DirectWriteResult(Result As e_ErrorType) Implements iCallbackDataInterface.DirectWriteResult
    End Sub

    ''' <summary>
    ''' Empty as well: mode queries and info-number reads are not used by the monitor or by either
    ''' change flow.
    ''' </summary>
    Public Sub GetModeResult(Result As Types.e_ErrorType, Progmode As Boolean, AccessLevel As Byte, Testmode As Byte, Timeout As Byte) Implements iCallbackDataInterface.GetModeResult
    End Sub

    Public Sub ReadInfoNumbers_ID_Result(Result As e_ErrorType, ID As UInt16, ByRef Contents() As clsInfoNumberContent) Implements iCallbackDataInterface.ReadInfoNumbers_ID_Result
    End Sub

    ''' <summary>
    ''' Answer to the mode request that opens either change flow. ShortAck is the only success test,
    ''' and Result is not examined. In a PIN state, programming mode is requested straight away. In
    ''' a RANDOM state, RandomValue is answered through clc_Random_pw at level 7 and the flow waits
    ''' for ConfirmModeResult. A refusal restores the edited name or parameters and ends the flow.
    ''' </summary>
    Public Sub RequestModeResult(Result As Types.e_ErrorType, ShortAck As Boolean, RandomValue As UInt16) Implements iCallbackDataInterface.RequestModeResult
        If Me.ChangeSerialDevState = eChangeSerialDevState.ChangeSerialDev_PIN Then
            If ShortAck Then
                Me.myDataInterface.SetProgrammingMode(Me, True)
                Me.ChangeSerialDevState = eChangeSerialDevState.ChangeSerialDev_PROGMODE_ON
            Else
                Me.ChangeSerialDevState = eChangeSerialDevState.ChangeSerialDev_NONE
                Me.ChangeSerialDevTarget.Geraetename = Me.ChangeSerialDevTarget.Geraetename_copy
                MessageBox.Show("Incorrect PIN!")

            End If
        ElseIf Me.ChangeSerialDevState = eChangeSerialDevState.ChangeSerialDev_RANDOM Then
            If ShortAck Then
                Me.myDataInterface.ConfirmMode(Me, Me.clc_Random_pw(7, RandomValue))
                ' The device-name flow waits for ConfirmModeResult in PROGMODE_ON, which is also
                ' the state SetProgrammingModeResult expects next.
                Me.ChangeSerialDevState = eChangeSerialDevState.ChangeSerialDev_PROGMODE_ON
            Else
                Me.ChangeSerialDevState = eChangeSerialDevState.ChangeSerialDev_NONE
                Me.ChangeSerialDevTarget.Geraetename = Me.ChangeSerialDevTarget.Geraetename_copy
                MessageBox.Show("Incorrect Random value!")

            End If

        ElseIf Me.ChangeNetworkParasState = eChangeNetworkParasState.ChangeNetworkParas_PIN Then
            If ShortAck Then
                Me.myDataInterface.SetProgrammingMode(Me, True)
                Me.ChangeNetworkParasState = eChangeNetworkParasState.ChangeNetworkParas_PROGMODE_ON
            Else
                Me.ChangeNetworkParasState = eChangeNetworkParasState.ChangeNetworkParas_NONE
                Me.ChangeSerialDevTarget.NetzwerkName = Me.ChangeSerialDevTarget.NetzwerkName_copy
                For NetParaIdx As Integer = 0 To Me.ChangeSerialDevTarget.CommParameters.Length - 1
                    Me.ChangeSerialDevTarget.CommParameters(NetParaIdx) = Me.ChangeSerialDevTarget.CommParameters_copy(NetParaIdx)
                Next
                MessageBox.Show("Incorrect PIN!")
            End If

        ElseIf Me.ChangeNetworkParasState = eChangeNetworkParasState.ChangeNetworkParas_RANDOM Then
            If ShortAck Then
                Me.myDataInterface.ConfirmMode(Me, Me.clc_Random_pw(7, RandomValue))
                ' The network flow waits in PIN instead, because that is the state
                ' ConfirmModeResult checks for this flow.
                Me.ChangeNetworkParasState = eChangeNetworkParasState.ChangeNetworkParas_PIN
            Else
                Me.ChangeNetworkParasState = eChangeNetworkParasState.ChangeNetworkParas_NONE
                Me.ChangeSerialDevTarget.NetzwerkName = Me.ChangeSerialDevTarget.NetzwerkName_copy
                For NetParaIdx As Integer = 0 To Me.ChangeSerialDevTarget.CommParameters.Length - 1
                    Me.ChangeSerialDevTarget.CommParameters(NetParaIdx) = Me.ChangeSerialDevTarget.CommParameters_copy(NetParaIdx)
                Next
                MessageBox.Show("Incorrect Random-PIN-Request!")

            End If
        Else
        End If
    End Sub

    ''' <summary>
    ''' Raw received bytes are discarded; this class acts only on the typed result callbacks.
    ''' </summary>
    Public Sub RX(Result As Types.e_ErrorType, Data() As Byte) Implements iCallbackDataInterface.RX
    End Sub

    ''' <summary>
    ''' Handles the A0/A1 telegrams of the streamed name transfers and the &amp;H84 replies of the
    ''' CRC read. An A0 telegram is answered with WriteK10_1, passing Data1 back along with the
    ''' length Para1*256+Para2 (Para1 1 and Para2 4 give 260). An A1 telegram with Data1 below
    ''' &amp;H81 ends the transfer once that length plus Data1 reaches the name's length. A smaller
    ''' sum waits for the next telegram, and a Data1 of &amp;H81 or more aborts.
    ''' </summary>
    Public Sub ServiceRequestResponseResult(Result As Types.e_ErrorType, TelType As Byte, Cmd As UInt16, Para1 As Byte, Para2 As Byte, Data1 As Byte, Data2 As Byte, Data3 As Byte) Implements iCallbackDataInterface.ServiceRequestResponseResult
        If TelType = &HA0 Or TelType = &HA1 Then
            If Me.ChangeNetworkParasState = eChangeNetworkParasState.ChangeNetworkParas_NAME Then
                If Result = e_ErrorType.True And Cmd = 1 Then
                    If TelType = &HA0 Then
                        Dim laenge As UInt16 = Para1 * 256 + Para2
                        Dim data As Byte = Data1

                        ' The name is padded with null characters up to the announced length, so
                        ' the string is at least that long when passed to WriteK10_1.
                        ' WriteInfoNumbers_ID_Result strips this padding again after the CRC
                        ' write.
                        If Me.ChangeSerialDevTarget.NetzwerkName.Length < laenge Then
                            Do While Me.ChangeSerialDevTarget.NetzwerkName.Length < laenge
                                Me.ChangeSerialDevTarget.NetzwerkName = Me.ChangeSerialDevTarget.NetzwerkName & vbNullChar
                            Loop
                        End If

                        'anwort senden
                        Me.myDataInterface.WriteK10_1(Me, 1, 0, data, Me.ChangeSerialDevTarget.NetzwerkName, laenge)
                        Exit Sub

                    ElseIf TelType = &HA1 Then
                        If Data1 < &H81 Then
                            Dim laenge As UInt16 = Para1 * 256 + Para2
                            ' Completion moves on to the CRC read through ServiceK8Request. Its
                            ' &H84 replies are handled in the GetCRC block at the end of this
                            ' method.
                            If CUInt(laenge + Data1) >= CUInt(Me.ChangeSerialDevTarget.NetzwerkName.Length) Then
                                Me.myDataInterface.ServiceK8Request(Me, 4, &H8004, 12, 0)
                                Me.ChangeNetworkParasState = eChangeNetworkParasState.ChangeNetworkParas_GetCRC
                                Exit Sub
                            End If
                        Else
                            'Fehler
                            MessageBox.Show("Error during Transfer (Networkname)")
                            Me.ChangeNetworkParasState = eChangeNetworkParasState.ChangeNetworkParas_NONE
                            Me.myDataInterface.SetProgrammingMode(Me, False)
                        End If
                    End If
                Else
                    'Fehler
                    MessageBox.Show("Error during Transfer (Networkname)")
                    Me.ChangeNetworkParasState = eChangeNetworkParasState.ChangeNetworkParas_NONE
                    Me.myDataInterface.SetProgrammingMode(Me, False)
                End If
            End If

            ' The same exchange for the device name under Cmd 5, sending Geraetename_copy. It runs
            ' only when the network block above did not exit.
            If Me.ChangeSerialDevState = eChangeSerialDevState.ChangeSerialDev_NAME Then
                If Result = e_ErrorType.True And Cmd = 5 Then
                    If TelType = &HA0 Then
                        Dim laenge As UInt16 = Para1 * 256 + Para2
                        Dim data As Byte = Data1

                        If Me.ChangeSerialDevTarget.Geraetename_copy.Length < laenge Then
                            Do While Me.ChangeSerialDevTarget.Geraetename_copy.Length < laenge
                                Me.ChangeSerialDevTarget.Geraetename_copy = Me.ChangeSerialDevTarget.Geraetename_copy & vbNullChar
                            Loop
                        End If
                       
                        Me.myDataInterface.WriteK10_1(Me, 5, 0, data, Me.ChangeSerialDevTarget.Geraetename_copy, laenge)
                        Exit Sub
                    ElseIf TelType = &HA1 Then
                        If Data1 < &H81 Then
                            Dim laenge As UInt16 = Para1 * 256 + Para2
                            ' On completion both name fields go into ActualIdentification before
                            ' programming mode is switched off. The switch-off reply matches no
                            ' device-name branch in SetProgrammingModeResult, so
                            ' ChangeSerialDevState stays PROGMODE_OFF.
                            If CUInt(laenge + Data1) >= CUInt(Me.ChangeSerialDevTarget.Geraetename_copy.Length) Then
                                Me.ActualIdentification.Geraetename = Me.ChangeSerialDevTarget.Geraetename
                                Me.ActualIdentification.Geraetename_copy = Me.ChangeSerialDevTarget.Geraetename_copy

                                Me.myDataInterface.SetProgrammingMode(Me, False)
                                Me.ChangeSerialDevState = eChangeSerialDevState.ChangeSerialDev_PROGMODE_OFF
                                Exit Sub
                            End If
                        Else
                            'Fehler
                            MessageBox.Show("Error during Transfer (Devicename)")
                            Me.ChangeSerialDevState = eChangeSerialDevState.ChangeSerialDev_NONE
                            Me.myDataInterface.SetProgrammingMode(Me, False)
                        End If
                    End If
                Else
                    'Fehler
                    MessageBox.Show("Error during Transfer (Devicename)")
                    Me.ChangeSerialDevState = eChangeSerialDevState.ChangeSerialDev_NONE
                    Me.myDataInterface.SetProgrammingMode(Me, False)
                End If
            End If


        End If

        ' CRC read for the network flow. A &H8004 reply with Data1 &H82 repeats the request as
        ' &H8014. Data1 1 repeats the same command with Para1 and 1 as arguments. Data1 0 carries
        ' the value, and any other Data1 leaves the state unchanged.
        If Me.ChangeNetworkParasState = eChangeNetworkParasState.ChangeNetworkParas_GetCRC Then
            If TelType = &H84 And Cmd = &H8004 Then

                If Data1 = &H82 Then
                    Me.myDataInterface.ServiceK8Request(Me, 4, &H8014, 12, 0)
                    Exit Sub
                End If
            End If

            If (TelType = &H84 And Cmd = &H8014) Or (TelType = &H84 And Cmd = &H8004) Then

                If Data1 = 1 Then
                    If TelType = &H84 And Cmd = &H8004 Then
                        Me.myDataInterface.ServiceK8Request(Me, 4, &H8004, Para1, 1)
                    Else
                        Me.myDataInterface.ServiceK8Request(Me, 4, &H8014, Para1, 1)
                    End If

                ElseIf Data1 = 0 Then

                    ' The value written back is the complement of the reply. With Para2 &H10 it is
                    ' one byte, 255 - Data2 (Data2 &H20 gives 223); otherwise it is two bytes,
                    ' 65535 - (Data2*256 + Data3) (Data2 1 and Data3 2 give 65277). The state is
                    ' set before the write, so the result callback finds SetCRC.
                    Dim Contents() As clsInfoNumberContent = New clsInfoNumberContent(0) {}
                    Contents(0) = New clsInfoNumberContent
                    If Para2 = &H10 Then
                        Contents(0).Content = 255 - Data2
                    Else
                        Contents(0).Content = 65535 - (Data2 * 256 + Data3)
                    End If
                    Contents(0).Result = e_ErrorType.FALSE
                    Contents(0).InfoNumber = &H106D

                    ChangeNetworkParasState = eChangeNetworkParasState.ChangeNetworkParas_SetCRC
                    Me.myDataInterface.WriteInfoNumbers_ID(Me, Me.ID_NetCRC, Contents)
                Else
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Empty: K9 read responses are not used by either flow.
    ''' </summary>
    Sub ReadK9_1_ResponseResult(ByVal Result As e_ErrorType, ByVal ID As UInt16, offset As UInt16, ByVal Data() As Byte) Implements iCallbackDataInterface.ReadK9_1_ResponseResult

       
    End Sub
    ''' <summary>
    ''' Reply to SetProgrammingMode, where &amp;H81 in Data is the only value taken as success. The
    ''' device-name flow is checked first. The network branch runs only when ChangeSerialDevState is
    ''' not PROGMODE_ON; it handles switching on, which starts the address write, and switching off,
    ''' which ends the flow with a message.
    ''' </summary>
    Public Sub SetProgrammingModeResult(Result As Types.e_ErrorType, Data As Byte) Implements iCallbackDataInterface.SetProgrammingModeResult
        If Me.ChangeSerialDevState = eChangeSerialDevState.ChangeSerialDev_PROGMODE_ON Then
            If Data = &H81 Then
                Me.ChangeSerialDevState = eChangeSerialDevState.ChangeSerialDev_NAME
                ' Works on a local string, so padding it for the write does not change the target
                ' object.
                Dim NAME As String = Me.ChangeSerialDevTarget.Geraetename_copy
                Dim sndContents() As clsInfoNumberContent = New clsInfoNumberContent(9) {}
                Dim NameIDX As UInt16 = 0
                Dim CharZuStck As UInt16 = 0
                If Me.bStreaming_device_name Then


                    ' This call only starts the stream; the rest of the transfer is handled in
                    ' ServiceRequestResponseResult under Cmd 5.
                    If Me.myDataInterface.ReadK10_0(Me, 5) = e_ErrorType.True Then
                    Else
                        'fehler 
                        Me.ChangeSerialDevState = eChangeSerialDevState.ChangeSerialDev_PROGMODE_OFF
                        Me.myDataInterface.SetProgrammingMode(Me, False)
                        MessageBox.Show("Error Streaming Devicename")
                    End If
                Else
                    ' The name is sent as exactly 20 characters. Shorter names are padded with
                    ' Chr(0), and longer ones are cut to their first 20, since only indices 0 to
                    ' 19 are read.
                    If NAME.Length < 20 Then
                        For FillIDX As Integer = NAME.Length To 20 - 1
                            NAME = NAME & Chr(0)
                        Next
                    End If
                    NameIDX = 0
                    ' Packs two characters into each info number, with the first character in the
                    ' high byte. For example, "AB" gives &H4142 (16706) at &HF2E, and the ten
                    ' entries cover &HF2E to &HF37. Each character code must be below 256 for the
                    ' UInt16 arithmetic to stay in range.
                    Do
                        sndContents(NameIDX) = New clsInfoNumberContent
                        CharZuStck = AscW(NAME(CInt(2 * NameIDX)))
                        CharZuStck = CharZuStck * 256
                        CharZuStck = CharZuStck + AscW(NAME((2 * NameIDX) + 1))
                        sndContents(NameIDX).Content = CharZuStck
                        sndContents(NameIDX).Result = e_ErrorType.FALSE
                        sndContents(NameIDX).InfoNumber = CUShort(&HF2E + NameIDX)
                        NameIDX += 1S
                    Loop While NameIDX <= 9US
                    ' On success the names are copied into ActualIdentification at once, before
                    ' the device has left programming mode.
                    If Me.myDataInterface.WriteInfoNumbers_ID(Me, 5, sndContents) = e_ErrorType.True Then
                        Me.ActualIdentification.Geraetename = Me.ChangeSerialDevTarget.Geraetename
                        Me.ActualIdentification.Geraetename_copy = Me.ChangeSerialDevTarget.Geraetename_copy

                        If changeSerialDev_NAME_ONLINE = True Then
                            Me.ChangeSerialDevState = eChangeSerialDevState.ChangeSerialDev_ONLINE_NAME
                            Me.myDataInterface.ServiceK8Request(Me, &H0, &H8021, 11, 0)

                        Else
                            Me.ChangeSerialDevState = eChangeSerialDevState.ChangeSerialDev_PROGMODE_OFF
                            Me.myDataInterface.SetProgrammingMode(Me, False)
                        End If

                    Else
                        MessageBox.Show("Error during Transfer (Devicename)")
                        Me.ChangeSerialDevState = eChangeSerialDevState.ChangeSerialDev_NONE
                        Me.ChangeSerialDevTarget.Geraetename = Me.ChangeSerialDevTarget.Geraetename_copy
                        Me.myDataInterface.SetProgrammingMode(Me, False)
                    End If
                End If



            Else
                MessageBox.Show("Error no Progmode")
                Me.ChangeSerialDevState = eChangeSerialDevState.ChangeSerialDev_NONE
            End If

        Else
            ' Switching on counts only if Data is &H81. Any other value restores CommParameters
            ' from CommParameters_copy and ends the flow.
            If Me.ChangeNetworkParasState = eChangeNetworkParasState.ChangeNetworkParas_PROGMODE_ON Then
                If Data = &H81 Then
                    Me.ChangeNetworkParasState = eChangeNetworkParasState.ChangeNetworkParas_ADR
                    Dim strNP As String = ""
                    Dim sndContents() As clsInfoNumberContent = New clsInfoNumberContent(5) {}
                    Dim CharZuStck As UInt16 = 0
                    strNP = Me.ChangeSerialDevTarget.CommParameters(0) & "."
                    Me.ChangeNetworkParasState = eChangeNetworkParasState.ChangeNetworkParas_ADR

                    For Count As Integer = 0 To 1
                        Dim strLength As Integer
                        sndContents(Count) = New clsInfoNumberContent
                        strLength = strNP.IndexOf(".")
                        CharZuStck = CByte(Left(strNP, strLength))
                        strNP = Mid(strNP, strLength + 2)
                        strLength = strNP.IndexOf(".")
                        CharZuStck = CharZuStck + (256 * CByte(Left(strNP, strLength)))
                        sndContents(Count).Content = CharZuStck
                        sndContents(Count).Result = e_ErrorType.FALSE
                        sndContents(Count).InfoNumber = CUShort(&H106E + Count)
                        strNP = Mid(strNP, strLength + 2)
                    Next

                    ' The second string fills &H1070 and &H1071, and the third fills &H1072 and
                    ' &H1073, giving six entries in total.
                    strNP = Me.ChangeSerialDevTarget.CommParameters(1) & "."
                    For Count As Integer = 0 To 1
                        Dim strLength As Integer
                        sndContents(Count + 2) = New clsInfoNumberContent
                        strLength = strNP.IndexOf(".")
                        CharZuStck = CByte(Left(strNP, strLength))
                        strNP = Mid(strNP, strLength + 2)
                        strLength = strNP.IndexOf(".")
                        CharZuStck = CharZuStck + (256 * CByte(Left(strNP, strLength)))
                        sndContents(Count + 2).Content = CharZuStck
                        sndContents(Count + 2).Result = e_ErrorType.FALSE
                        sndContents(Count + 2).InfoNumber = CUShort(&H1070 + Count)
                        strNP = Mid(strNP, strLength + 2)
                    Next

                    strNP = Me.ChangeSerialDevTarget.CommParameters(2) & "."
                    For Count As Integer = 0 To 1
                        Dim strLength As Integer
                        sndContents(Count + 4) = New clsInfoNumberContent
                        strLength = strNP.IndexOf(".")
                        CharZuStck = CByte(Left(strNP, strLength))
                        strNP = Mid(strNP, strLength + 2)
                        strLength = strNP.IndexOf(".")
                        CharZuStck = CharZuStck + (256 * CByte(Left(strNP, strLength)))
                        sndContents(Count + 4).Content = CharZuStck
                        sndContents(Count + 4).Result = e_ErrorType.FALSE
                        sndContents(Count + 4).InfoNumber = CUShort(&H1072 + Count)
                        strNP = Mid(strNP, strLength + 2)
                    Next

                    ' The reply arrives in WriteInfoNumbers_ID_Result. If the call fails at once,
                    ' the parameters are restored from CommParameters_copy and the flow ends.
                    If Me.myDataInterface.WriteInfoNumbers_ID(Me, Me.ID_NetParas, sndContents) = e_ErrorType.True Then
                    Else
                        For NetParaIdx As Integer = 0 To Me.ChangeSerialDevTarget.CommParameters.Length - 1
                            Me.ChangeSerialDevTarget.CommParameters(NetParaIdx) = Me.ChangeSerialDevTarget.CommParameters_copy(NetParaIdx)
                        Next
                        MessageBox.Show("Error during Transfer (Infonumbers)")
                        Me.ChangeNetworkParasState = eChangeNetworkParasState.ChangeNetworkParas_NONE
                        Me.myDataInterface.SetProgrammingMode(Me, False)

                    End If
                Else
                    Me.ChangeNetworkParasState = eChangeNetworkParasState.ChangeNetworkParas_NONE
                    For NetParaIdx As Integer = 0 To Me.ChangeSerialDevTarget.CommParameters.Length - 1
                        Me.ChangeSerialDevTarget.CommParameters(NetParaIdx) = Me.ChangeSerialDevTarget.CommParameters_copy(NetParaIdx)
                    Next
                    MessageBox.Show("Error no Progmode")
                End If
            Else
                ' Last step of the network flow. It is reached after WriteInfoNumbers_ID_Result
                ' has written the CRC and asked to leave programming mode, and either reply clears
                ' the state.
                If Me.ChangeNetworkParasState = eChangeNetworkParasState.ChangeNetworkParas_PROGMODE_OFF Then
                    If Data = &H81 Then
                        MessageBox.Show("Change Networksettings was successfull!")
                        Me.ChangeNetworkParasState = eChangeNetworkParasState.ChangeNetworkParas_NONE
                    Else
                        MessageBox.Show("Error no Progmode OFF")
                        Me.ChangeNetworkParasState = eChangeNetworkParasState.ChangeNetworkParas_NONE
                    End If
                Else

                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Result of the network flow's info-number writes. In ADR, a successful reply for ID_NetParas
    ''' whose first entry carries &amp;H1072 moves on to the network name: ReadK10_0 with command 1
    ''' starts it, and ServiceRequestResponseResult continues it. Other successful replies leave the
    ''' state at ADR. In SetCRC, success for ID_NetCRC ends the flow by leaving programming mode.
    ''' </summary>
    Public Sub WriteInfoNumbers_ID_Result(Result As e_ErrorType, ID As UInt16, ByRef Contents() As clsInfoNumberContent) Implements iCallbackDataInterface.WriteInfoNumbers_ID_Result
        If Me.ChangeNetworkParasState = eChangeNetworkParasState.ChangeNetworkParas_ADR Then
            If Result = e_ErrorType.True Then
                If ID = Me.ID_NetParas Then
                    If Not IsNothing(Contents) Then
                        If Contents(0).InfoNumber = &H1072 Then

                            Me.ChangeNetworkParasState = eChangeNetworkParasState.ChangeNetworkParas_NAME
                            Me.myDataInterface.ReadK10_0(Me, 1)

                        End If
                    End If
                End If
            Else
                MessageBox.Show("Error during Transfer (Infonumbers)")
                Me.ChangeNetworkParasState = eChangeNetworkParasState.ChangeNetworkParas_NONE
                Me.myDataInterface.SetProgrammingMode(Me, False)
            End If
        Else
            If Me.ChangeNetworkParasState = eChangeNetworkParasState.ChangeNetworkParas_SetCRC Then
                If Result = e_ErrorType.True Then
                    If ID = Me.ID_NetCRC Then
                        Me.ChangeNetworkParasState = eChangeNetworkParasState.ChangeNetworkParas_PROGMODE_OFF

                        ' Strips the null padding added for the streamed transfer, so
                        ' ActualIdentification receives the name without it. A name with no Chr(0)
                        ' is kept whole.
                        Dim Index As Integer = Me.ChangeSerialDevTarget.NetzwerkName.IndexOf(Chr(0))
                        If Index >= 0 Then Me.ChangeSerialDevTarget.NetzwerkName = Me.ChangeSerialDevTarget.NetzwerkName.Remove(Index, Me.ChangeSerialDevTarget.NetzwerkName.Length - Index)

                        Me.ActualIdentification.NetzwerkName = Me.ChangeSerialDevTarget.NetzwerkName

                        Me.myDataInterface.SetProgrammingMode(Me, False)
                    End If
                Else
                    MessageBox.Show("Error during Transfer (CRC)")
                    Me.ChangeNetworkParasState = eChangeNetworkParasState.ChangeNetworkParas_NONE
                    Me.myDataInterface.SetProgrammingMode(Me, False)
                End If

            End If
        End If
    End Sub

    Public Function InterfaceType() As iCommunication.e_Connector Implements iConnectionMonitor.InterfaceType
        Return iCommunication.e_Connector.SERIAL
    End Function

    ''' <summary>
    ''' Returns a one-element array holding ActualIdentification only in FOUND. Every other state
    ''' returns Nothing rather than an empty array, so callers must check for Nothing.
    ''' </summary>
    Public Function GetOnlineDevices() As ClsIdentifikation() Implements iConnectionMonitor.GetOnlineDevices
        If Me.MonitorState = eMonitorState.MONITOR_FOUND Then
            Dim result(0) As ClsIdentifikation
            result(0) = ActualIdentification
            Return result
        End If
        Return Nothing
    End Function
End Class
