' Declares the contracts between a host framework and plug-in device-tool libraries. iDeviceTool
' describes a plug-in and acts as a factory for its devices and forms. iDevice receives its
' iDataInterface through a write-only property, so the host injects the connection and the device
' cannot read it back through the interface. The request functions of iDataInterface take an
' iCallbackDataInterface client and return an e_ErrorType straight away, and the callback
' interface has a matching ...Result method for most requests. iFrameworkCallback is handed to the
' tool through ConnectedFramework and carries form, logbook, exception and message notifications
' back to the host.
Imports System.Drawing
Public Interface iDeviceTool
    ''' <summary>
    ''' One selectable variant of a device tool; CommStructure lists every bus position the variant
    ''' may be placed in, and PluggedCommStructure is a single position.
    ''' </summary>
    Structure s_Variant
        Dim Name As String
        Dim Description As String
        Dim SupportedComInterface As Types.e_ComInterfaces
        Dim CommStructure() As Types.e_CommStructure
        Dim PluggedCommStructure As Types.e_CommStructure
        Dim Picture As Image
        Dim key As String
        Dim DeviceTool As iDeviceTool
        Dim VariantNumber As Integer
        ''' <summary>
        ''' Linear search that returns True at the first element equal to Position, or False after
        ''' the loop; e.g. CommStructure = {Oven, Zone} gives True for Zone and False for Burner,
        ''' and an empty array always gives False.
        ''' </summary>
        Public Function IsAllowedIn(Position As Types.e_CommStructure) As Boolean
            ' CommStructure must be assigned first, because For Each over an array that is Nothing
            ' throws a NullReferenceException.
            For Each _position As Types.e_CommStructure In CommStructure
                If _position = Position Then
                    Return True
                End If
            Next
            Return False
        End Function
    End Structure
    ''' <summary>
    ''' Despite the cls prefix this is a Structure, so assignment copies the fields, but the
    ''' Variants array and DeviceTool are references and stay shared between the copies.
    ''' </summary>
    Structure clsDeviceToolInfo
        Dim DLL As String
        Dim Family As String
        Dim Name As String
        Dim Variants() As s_Variant
        Dim DeviceTool As iDeviceTool
    End Structure
    Structure s_InterfaceInfo
        Dim DLLType As String
        Dim InterfaceVersion As String
    End Structure
    ''' <summary>
    ''' Returns the library type and interface version pair, apart from the fuller description
    ''' returned by Info.
    ''' </summary>
    Function PrideToIdentification() As s_InterfaceInfo
    Function Info() As clsDeviceToolInfo

    ''' <summary>
    ''' Device is ByRef, so an implementation may replace the caller's device reference as well as
    ''' build the form.
    ''' </summary>
    Function GetNewForm(Name As String, ByRef Device As iDevice) As Form
    ''' <summary>
    ''' VariantNumber selects the variant, matching s_Variant.VariantNumber.
    ''' </summary>
    Function GetNewDevice(VariantNumber As Integer) As iDevice
    WriteOnly Property ConnectedFramework As iFrameworkCallback
    ''' <summary>
    ''' variantInfo is ByRef so the implementation can return the matched variant together with the
    ''' new device.
    ''' </summary>
    Function GetNewDeviceByIdent(IdentData As clsIdentifikation, ByRef variantInfo As s_Variant) As iDevice
End Interface
''' <summary>
''' Every result method receives the e_ErrorType of the operation as its first argument, ahead of
''' any data.
''' </summary>
Public Interface iCallbackDataInterface
    Sub DirectReadResult(Result As Types.e_ErrorType, Data As Byte())
    Sub DirectWriteResult(Result As Types.e_ErrorType)
    Sub ReadInfoNumbersResult(Result As Types.e_ErrorType, ByRef Contents As Types.clsInfoNumberContent())
    Sub WriteInfoNumbersResult(Result As Types.e_ErrorType, ByRef Contents As Types.clsInfoNumberContent())
    Sub DataExchangeResult(Result As Types.e_ErrorType, Data As Byte())
    Sub SetProgrammingModeResult(Result As Types.e_ErrorType, Data As Byte)
    Sub GetModeResult(Result As Types.e_ErrorType, Progmode As Boolean, AccessLevel As Byte, Testmode As Byte, Timeout As Byte)
    Sub RequestModeResult(Result As Types.e_ErrorType, ShortAck As Boolean, RandomValue As UInt16)
    Sub ConfirmModeResult(Result As Types.e_ErrorType, Data As Byte)
    Sub ServiceRequestResult(Result As Types.e_ErrorType, Data1 As Byte, Data2 As Byte)
    Sub RX(Result As Types.e_ErrorType, Data As Byte())
    Sub IdentResult(Result As Types.e_ErrorType, IdentData As clsIdentifikation)
    Sub ServiceRequestResponseResult(Result As Types.e_ErrorType, TelType As Byte, Cmd As UInt16, Para1 As Byte, Para2 As Byte, Data1 As Byte, Data2 As Byte, Data3 As Byte)
    ''' <summary>
    ''' The _ID_ and K9/K10 results carry the ID and, where present, the offset of the request, so a
    ''' client with several requests outstanding can tell the replies apart.
    ''' </summary>
    Sub ReadK9_1_ResponseResult(Result As Types.e_ErrorType, ID As UInt16, offset As UInt16, Data As Byte())
	Sub ReadInfoNumbers_ID_Result(Result As Types.e_ErrorType, ID As UInt16, ByRef Contents As Types.clsInfoNumberContent())
	Sub WriteInfoNumbers_ID_Result(Result As Types.e_ErrorType, ID As UInt16, ByRef Contents As Types.clsInfoNumberContent())
	Sub DirectRead_ID_Result(Result As Types.e_ErrorType, ID As UInt16, ByRef Data As Types.clsDirectDataContent())
	Sub DirectWrite_ID_Result(Result As Types.e_ErrorType, ID As UInt16, ByRef Data As Types.clsDirectDataContent())
	Sub GetIdleServiceResult(ByVal Result As Types.e_ErrorType, ByVal Progmode As Boolean, ByVal AccessLevel As Byte, Testmode As Byte, Timeout As Byte)
	Sub ReadK9_0_FSOE_Result(ByVal Result As Types.e_ErrorType, ByVal ID As UInt16, ByVal Len As UInt16, ByVal nn As Byte, ByVal access As Byte)
	Sub ReadK9_1_FSOE_Result(ByVal Result As Types.e_ErrorType, ByVal ID As UInt16, ByVal offset As UInt16, ByVal Data() As Byte)
	Sub ReadK10_0_FSOE_Result(ByVal Result As Types.e_ErrorType, ByVal ID As UInt16, ByVal Len As UInt16, ByVal nn As Byte, ByVal access As Byte)
	Sub WriteK10_1_FSOE_Result(ByVal Result As Types.e_ErrorType, ByVal ID As UInt16, ByVal offset As UInt16, ByVal Anz As Byte)
End Interface
''' <summary>
''' Requests return an e_ErrorType of their own, separate from the Result passed later to the client
''' callback.
''' </summary>
Public Interface iDataInterface
	Function DirectReadRequest(client As iCallbackDataInterface, Command As Byte, Address As UInt16, Length As Byte) As Types.e_ErrorType
	Function DirectWriteRequest(client As iCallbackDataInterface, Command As Byte, Address As UInt16, Data As Byte()) As Types.e_ErrorType
	Function ReadInfoNumbers(client As iCallbackDataInterface, ByRef ListOfInfonumbers As Types.clsInfoNumberContent()) As Types.e_ErrorType
	Function ReadInfoNumbers_ID(client As iCallbackDataInterface, ID As UInt16, ByRef ListOfInfonumbers As Types.clsInfoNumberContent()) As Types.e_ErrorType
	Function WriteInfoNumbers(client As iCallbackDataInterface, ByRef ListOfInfonumbers As Types.clsInfoNumberContent()) As Types.e_ErrorType
	Function WriteInfoNumbers_ID(client As iCallbackDataInterface, ID As UInt16, ByRef ListOfInfonumbers As Types.clsInfoNumberContent()) As Types.e_ErrorType
	Function DataExchangeRequest(client As iCallbackDataInterface, Command As Byte, Data As Byte()) As Types.e_ErrorType
	Function SetProgrammingMode(client As iCallbackDataInterface, OnOff As Boolean) As Types.e_ErrorType
	Function GetMode(client As iCallbackDataInterface) As Types.e_ErrorType
	Function RequestMode(client As iCallbackDataInterface, AccessLevel As Byte, TestMode As Byte, Password As UInt16) As Types.e_ErrorType
	Function ConfirmMode(client As iCallbackDataInterface, Password As UInt16) As Types.e_ErrorType
	Function ServiceK8Request(client As iCallbackDataInterface, TelegramType As Byte, CommandCode As UInt16, Para1 As Byte, Para2 As Byte) As Types.e_ErrorType
	''' <summary>
	''' Para7 to Para11 default to 0, so a caller may pass anywhere from six to eleven parameter
	''' bytes.
	''' </summary>
	Function ServiceK8EnhancedRequest(client As iCallbackDataInterface, TelegramType As Byte, CommandCode As UInt16, Para1 As Byte, Para2 As Byte, Para3 As Byte, Para4 As Byte, Para5 As Byte, Para6 As Byte, Optional Para7 As Byte = 0, Optional Para8 As Byte = 0, Optional Para9 As Byte = 0, Optional Para10 As Byte = 0, Optional Para11 As Byte = 0) As Types.e_ErrorType
    Function ReadK9_1(client As iCallbackDataInterface, ID As UInt16, Offset As UInt16, nn As UInt16, nMax As UInt16) As Types.e_ErrorType
	Function ReadK9_0(client As iCallbackDataInterface, ID As UInt16) As Types.e_ErrorType
	Function ReadK10_0(client As iCallbackDataInterface, ID As UInt16) As Types.e_ErrorType
    ''' <summary>
    ''' orgText is passed ByRef here as a String, while WriteK10_1_bytes takes a ByVal byte array
    ''' for the same write.
    ''' </summary>
    Function WriteK10_1(client As iCallbackDataInterface, ID As UInt16, Offset As UInt16, nn As UInt16,ByRef orgText As String, nMax As UInt16) As Types.e_ErrorType
	Function WriteK10_1_bytes(client As iCallbackDataInterface, ID As UInt16, Offset As UInt16, nn As UInt16, orgText() As Byte, nMax As UInt16) As Types.e_ErrorType
	''' <summary>
	''' Takes no client and returns its UInt16 result directly, unlike the request functions.
	''' </summary>
	Function GetPWForAccessLevel(iPW As UInt16, iLevel As Byte) As UInt16
	Function TX(client As iCallbackDataInterface, data As Byte()) As Types.e_ErrorType
	Function GetIdentData(client As iCallbackDataInterface) As Types.e_ErrorType
	Function StartIdleService(client As iCallbackDataInterface) As Types.e_ErrorType
	Function GetInterfaceType() As Integer
	Function SetXRAMPageDefault(client As iCallbackDataInterface, Page As UInt16, type As Types.e_CComPageType) As Types.e_ErrorType
	Sub ClearQueue()
End Interface
''' <summary>
''' Device object created by iDeviceTool; it handles content files, master and slave configuration,
''' and the user and display state that the host reads and sets.
''' </summary>
Public Interface iDevice
	Function SaveContent(Filename As String) As Types.e_ErrorType
	Function LoadContent(Filename As String) As Types.e_ErrorType
	Function CompareContent() As Boolean
	'Master Config lesen 
	Function ReadMasterConfig() As Boolean
	'Slave Config Lesen
	Function ReadSlaveConfig() As Boolean

	''' <summary>
	''' The two flags choose independently whether the master config, the slave config, or both are
	''' written.
	''' </summary>
	Function WriteMasterSlaveConfig(WrMaster As Boolean, WrSlave As Boolean) As Boolean


	''' <summary>
	''' Carries the same hndle, wMessage, wPara and lPara values as SendMessage2Framework, plus an
	''' optional string.
	''' </summary>
	Sub SendMessage2Device(hndle As Integer, wMessage As Integer, wPara As Integer, lPara As Integer, Optional str As String = Nothing)
	WriteOnly Property ConnectedDataInterface As iDataInterface
	Property Identification() As clsIdentifikation
	Property TempAnz() As Types.clsTempAnz
	Property Key_Type() As Integer
	Property Key_UserID() As UInt16
	Property ParameterContent() As List(Of String)
	Property StatisticsContent() As List(Of String)
	Property InterfaceTyp() As Integer
	Property CurrentUserRole() As Integer
	Property WSOrderPath() As String
	Property K1Typ() As Integer
	Property K1_Timer() As Boolean
	Property K1Version() As Integer
	Property K1Loggervalue As clsK1Logger
	Property LogData() As clsLogData
	Property DeviceMonitor() As Object
End Interface
''' <summary>
''' Host side of the plug-in link, set on each tool through iDeviceTool.ConnectedFramework.
''' </summary>
Public Interface iFrameworkCallback
	Sub frmClosing(ID As String)
	Sub frmGotFocus(ID As String)
	Sub LogbookEntry(Change As Types.clsProjectChanges)
	Sub GlobalException(ex As Exception)
	''' <summary>
	''' Carries the same four integers as iDevice.SendMessage2Device, but has no string parameter.
	''' </summary>
	Sub SendMessage2Framework(hndle As Integer, wMessage As Integer, wPara As Integer, lPara As Integer)
	Sub SendRestartInterface(startorstop As Integer)
End Interface
''' <summary>
''' Implemented by components that can switch their display language at run time.
''' </summary>
Public Interface iSetLanguage
    ''' <summary>
    ''' German is used when no language is passed.
    ''' </summary>
    Sub SetLanguage(Optional lang As clsDLLMLSupport.eLanguage = clsDLLMLSupport.eLanguage.Deutsch)

End Interface
