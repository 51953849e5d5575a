''' <summary>
''' Base of every plug-in's device class. It is the device the host holds (iDevice) and the client
''' that gets the link's answers (iCallbackDataInterface): each answer lands in an Overridable
''' member that the device class overrides where it waits for that answer.
''' </summary>
Public MustInherit Class clsBaseDevice
    Implements iDevice, iCallbackDataInterface

    ''' <summary>
    ''' Assigned only by ConnectedDataInterface's setter, which has no getter, so derived classes
    ''' send their requests through this public field; it stays Nothing until the host connects the
    ''' link, and any request made before then throws.
    ''' </summary>
    Public myDataInterface As iDataInterface

    ''' <summary>
    ''' Raised by SendMessage2Device: the form hears the host's messages through it.
    ''' </summary>
    Public Event SendMyMessage As EventHandler(Of Types.messageEventArgs)

    ''' <summary>
    ''' Only Identification and TempAnz get objects here. ParameterContent, StatisticsContent,
    ''' WSOrderPath, K1Loggervalue, LogData and DeviceMonitor start as Nothing, and the numeric and
    ''' Boolean properties start at 0 or False, until the host or a derived class sets them.
    ''' </summary>
    Public Sub New()
        Identification = New clsIdentifikation
        TempAnz = New Types.clsTempAnz
    End Sub

#Region "iDevice"
    Public WriteOnly Property ConnectedDataInterface As iDataInterface Implements iDevice.ConnectedDataInterface
        Set(value As iDataInterface)
            myDataInterface = value
        End Set
    End Property
    ''' <summary>
    ''' These are auto-properties with no checks: the host and the device class share the stored
    ''' values directly, and a setter may store Nothing.
    ''' </summary>
    Public Property Identification As clsIdentifikation Implements iDevice.Identification
    Public Property TempAnz As Types.clsTempAnz Implements iDevice.TempAnz
    Public Property Key_Type As Integer Implements iDevice.Key_Type
    Public Property Key_UserID As UInt16 Implements iDevice.Key_UserID
    Public Property ParameterContent As List(Of String) Implements iDevice.ParameterContent
    Public Property StatisticsContent As List(Of String) Implements iDevice.StatisticsContent
    Public Property InterfaceTyp As Integer Implements iDevice.InterfaceTyp
    Public Property CurrentUserRole As Integer Implements iDevice.CurrentUserRole
    Public Property WSOrderPath As String Implements iDevice.WSOrderPath
    Public Property K1Typ As Integer Implements iDevice.K1Typ
    Public Property K1_Timer As Boolean Implements iDevice.K1_Timer
    Public Property K1Version As Integer Implements iDevice.K1Version
    Public Property K1Loggervalue As clsK1Logger Implements iDevice.K1Loggervalue
    Public Property LogData As clsLogData Implements iDevice.LogData
    Public Property DeviceMonitor As Object Implements iDevice.DeviceMonitor

    ''' <summary>
    ''' Packs the four integers and the optional string into one messageEventArgs, renaming wPara to
    ''' wParam and lPara to lParam. RaiseEvent runs the handlers in turn on the caller's thread and
    ''' does nothing when no form has subscribed, so a message sent before the form exists is lost.
    ''' </summary>
    Public Overridable Sub SendMessage2Device(hndle As Integer, wMessage As Integer, wPara As Integer, lPara As Integer, Optional str As String = Nothing) Implements iDevice.SendMessage2Device
        RaiseEvent SendMyMessage(Me, New Types.messageEventArgs With {.hndle = hndle, .wMessage = wMessage, .wParam = wPara, .lParam = lPara, .sParam = str})
    End Sub

    ''' <summary>
    ''' Returns NORESULT without touching Filename, so the caller sees no result unless a derived
    ''' class overrides it.
    ''' </summary>
    Public Overridable Function SaveContent(Filename As String) As Types.e_ErrorType Implements iDevice.SaveContent
        Return Types.e_ErrorType.NORESULT
    End Function
    Public Overridable Function LoadContent(Filename As String) As Types.e_ErrorType Implements iDevice.LoadContent
        Return Types.e_ErrorType.NORESULT
    End Function
    ''' <summary>
    ''' Each of these defaults returns False without any communication.
    ''' </summary>
    Public Overridable Function CompareContent() As Boolean Implements iDevice.CompareContent
        Return False
    End Function
    Public Overridable Function ReadMasterConfig() As Boolean Implements iDevice.ReadMasterConfig
        Return False
    End Function
    Public Overridable Function ReadSlaveConfig() As Boolean Implements iDevice.ReadSlaveConfig
        Return False
    End Function
    Public Overridable Function WriteMasterSlaveConfig(WrMaster As Boolean, WrSlave As Boolean) As Boolean Implements iDevice.WriteMasterSlaveConfig
        Return False
    End Function
#End Region

#Region "iCallbackDataInterface: answers a device class does not wait for are dropped"
    Public Overridable Sub DirectReadResult(Result As Types.e_ErrorType, Data As Byte()) Implements iCallbackDataInterface.DirectReadResult
    End Sub
    Public Overridable Sub DirectWriteResult(Result As Types.e_ErrorType) Implements iCallbackDataInterface.DirectWriteResult
    End Sub
    ''' <summary>
    ''' Contents is ByRef, so an override may replace the array, and the caller's variable then
    ''' refers to the new one.
    ''' </summary>
    Public Overridable Sub ReadInfoNumbersResult(Result As Types.e_ErrorType, ByRef Contents As Types.clsInfoNumberContent()) Implements iCallbackDataInterface.ReadInfoNumbersResult
    End Sub
    Public Overridable Sub WriteInfoNumbersResult(Result As Types.e_ErrorType, ByRef Contents As Types.clsInfoNumberContent()) Implements iCallbackDataInterface.WriteInfoNumbersResult
    End Sub
    ''' <summary>
    ''' Data is the raw answer frame, and nothing here checks its length, so an override has to
    ''' check it before indexing; the IC40 class, for example, needs at least 17 bytes.
    ''' </summary>
    Public Overridable Sub DataExchangeResult(Result As Types.e_ErrorType, Data As Byte()) Implements iCallbackDataInterface.DataExchangeResult
    End Sub
    Public Overridable Sub SetProgrammingModeResult(Result As Types.e_ErrorType, Data As Byte) Implements iCallbackDataInterface.SetProgrammingModeResult
    End Sub
    Public Overridable Sub GetModeResult(Result As Types.e_ErrorType, Progmode As Boolean, AccessLevel As Byte, Testmode As Byte, Timeout As Byte) Implements iCallbackDataInterface.GetModeResult
    End Sub
    ''' <summary>
    ''' RandomValue is the challenge that an override passes to clc_Random_pw with its access level;
    ''' this base keeps no copy of it.
    ''' </summary>
    Public Overridable Sub RequestModeResult(Result As Types.e_ErrorType, ShortAck As Boolean, RandomValue As UInt16) Implements iCallbackDataInterface.RequestModeResult
    End Sub
    Public Overridable Sub ConfirmModeResult(Result As Types.e_ErrorType, Data As Byte) Implements iCallbackDataInterface.ConfirmModeResult
    End Sub
    Public Overridable Sub ServiceRequestResult(Result As Types.e_ErrorType, Data1 As Byte, Data2 As Byte) Implements iCallbackDataInterface.ServiceRequestResult
    End Sub
    Public Overridable Sub RX(Result As Types.e_ErrorType, Data As Byte()) Implements iCallbackDataInterface.RX
    End Sub
    Public Overridable Sub IdentResult(Result As Types.e_ErrorType, IdentData As clsIdentifikation) Implements iCallbackDataInterface.IdentResult
    End Sub
    ''' <summary>
    ''' The IC40 class takes TelType &amp;H80, together with the Cmd it sent and Data1 0, as the
    ''' success of its command.
    ''' </summary>
    Public Overridable Sub ServiceRequestResponseResult(Result As Types.e_ErrorType, TelType As Byte, Cmd As UInt16, Para1 As Byte, Para2 As Byte, Data1 As Byte, Data2 As Byte, Data3 As Byte) Implements iCallbackDataInterface.ServiceRequestResponseResult
    End Sub
    Public Overridable Sub ReadK9_1_ResponseResult(Result As Types.e_ErrorType, ID As UInt16, offset As UInt16, Data As Byte()) Implements iCallbackDataInterface.ReadK9_1_ResponseResult
    End Sub
    ''' <summary>
    ''' One override receives the answers for every list, so a device class compares ID with its own
    ''' constants, such as ID_K5_Identdata, before it acts.
    ''' </summary>
    Public Overridable Sub ReadInfoNumbers_ID_Result(Result As Types.e_ErrorType, ID As UInt16, ByRef Contents As Types.clsInfoNumberContent()) Implements iCallbackDataInterface.ReadInfoNumbers_ID_Result
    End Sub
    Public Overridable Sub WriteInfoNumbers_ID_Result(Result As Types.e_ErrorType, ID As UInt16, ByRef Contents As Types.clsInfoNumberContent()) Implements iCallbackDataInterface.WriteInfoNumbers_ID_Result
    End Sub
    Public Overridable Sub DirectRead_ID_Result(Result As Types.e_ErrorType, ID As UInt16, ByRef Data As Types.clsDirectDataContent()) Implements iCallbackDataInterface.DirectRead_ID_Result
    End Sub
    Public Overridable Sub DirectWrite_ID_Result(Result As Types.e_ErrorType, ID As UInt16, ByRef Data As Types.clsDirectDataContent()) Implements iCallbackDataInterface.DirectWrite_ID_Result
    End Sub
    ''' <summary>
    ''' This has the same parameters as GetModeResult but is a separate callback, so an override of
    ''' GetModeResult does not see idle-service answers.
    ''' </summary>
    Public Overridable Sub GetIdleServiceResult(Result As Types.e_ErrorType, Progmode As Boolean, AccessLevel As Byte, Testmode As Byte, Timeout As Byte) Implements iCallbackDataInterface.GetIdleServiceResult
    End Sub
    Public Overridable Sub ReadK9_0_FSOE_Result(Result As Types.e_ErrorType, ID As UInt16, Len As UInt16, nn As Byte, access As Byte) Implements iCallbackDataInterface.ReadK9_0_FSOE_Result
    End Sub
    Public Overridable Sub ReadK9_1_FSOE_Result(Result As Types.e_ErrorType, ID As UInt16, offset As UInt16, Data() As Byte) Implements iCallbackDataInterface.ReadK9_1_FSOE_Result
    End Sub
    Public Overridable Sub ReadK10_0_FSOE_Result(Result As Types.e_ErrorType, ID As UInt16, Len As UInt16, nn As Byte, access As Byte) Implements iCallbackDataInterface.ReadK10_0_FSOE_Result
    End Sub
    Public Overridable Sub WriteK10_1_FSOE_Result(Result As Types.e_ErrorType, ID As UInt16, offset As UInt16, Anz As Byte) Implements iCallbackDataInterface.WriteK10_1_FSOE_Result
    End Sub
#End Region

    ''' <summary>
    ''' True when the device's COM access state (0 off, 1 at the device, 2 operating unit, 3 PC
    ''' optical, 4 PC web) leaves the device to the link in use (Types.e_Interface_Typ).
    ''' </summary>
    Public Function COM_access(InterfaceType As Integer, StatusCom As Byte) As Boolean
        ' State 0 grants any link, and states 3 and 4 grant only the optical or the Ethernet link;
        ' states 1, 2 and any other value fall through to False. For example, StatusCom 4 gives
        ' False with Optisch and True with Ethernet.
        Select Case StatusCom
            Case 0
                Return True
            Case 3
                Return InterfaceType = Types.e_Interface_Typ.Optisch
            Case 4
                Return InterfaceType = Types.e_Interface_Typ.Ethernet
        End Select
        Return False
    End Function

    ''' <summary>
    ''' Challenge response for the random-value login: the level's key x is XORed into the
    ''' challenge, then eight rounds shift right and XOR in the level's Gp when the dropped bit was 1.
    ''' An unknown level gives pw &gt;&gt; 8.
    ''' </summary>
    Public Function clc_Random_pw(acclevel As Byte, pw As UInt16) As UInt16
        ' For a level not listed, both values stay 0: pw &H1234 gives &H0012.
        Dim x As UInt32 = 0
        Dim Gp As UInt32 = 0
        Select Case acclevel
            Case 7 : Gp = 56918
            Case 20 : Gp = 53011
            Case 40 : Gp = 35796
            Case 100 : Gp = 42790
            Case 255 : x = 28943 : Gp = 55724
        End Select
        ' pw and each Gp fit 16 bits, and a round only shifts right or XORs Gp, so cw_u32 never
        ' passes &HFFFF. At level 7 with pw 1, the first round sees a 1 and gives 0 Xor 56918 =
        ' 56918.
        Dim cw_u32 As UInt32 = CType(pw, UInt32) Xor x
        For count As Integer = 0 To 7
            ' The bit is tested before the shift drops it, so Gp enters exactly when a 1 falls
            ' out.
            If (cw_u32 And &H1UI) = 1 Then
                cw_u32 = (cw_u32 >> 1) Xor Gp
            Else
                cw_u32 = cw_u32 >> 1
            End If
        Next
        ' CType to UInt16 throws above 65535; the mask keeps the value in range, although the loop
        ' never exceeds it.
        Return CType(cw_u32 And &HFFFFUI, UInt16)
    End Function
End Class
