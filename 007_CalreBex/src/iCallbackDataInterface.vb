Imports CalreBex.Types

''' <summary>
''' Interface-Definition für die Datenzusammenführung von DeviceTool und HWConfig (Client)
''' </summary>
''' <remarks></remarks>
Public Interface iCallbackDataInterface
    ' Begin data references
    ''' <summary>
    ''' DeviceDLL inform client asynchronously about result of write action
    ''' </summary>
    ''' <param name="Result">The result of the write action</param>
    ''' <remarks></remarks>
    Sub DirectWriteResult(Result As e_ErrorType)

    ''' <summary>
    ''' DeviceDLL answers to a SetProgrammingMode call
    ''' </summary>
    ''' <param name="Result"> refers to e_Errortype enum Types.e_Errortype</param>
    ''' <param name="Data">Contains programming mode state (True = enabled / False = disabled)</param>
    ''' <remarks></remarks>
    Sub SetProgrammingModeResult(ByVal Result As e_ErrorType, ByVal Data As Byte)

    ''' <summary>
    ''' DeviceDLL answers to a GetMode call
    ''' </summary>
    ''' <param name="Result">Returns the result of GetMode call. refers to e_Errortype enum Types.e_Error</param>
    ''' <param name="Progmode">Programming mode state (True = enabled / False = disabled)</param>
    ''' <param name="AccessLevel">Access level of the device</param>
    ''' <param name="Testmode">RESERVED this parameter will always be 0</param>
    ''' <param name="Timeout">Timeout time in seconds after that the access level falls back to 0</param>
    ''' <remarks></remarks>
    Sub GetModeResult(ByVal Result As e_ErrorType, ByVal Progmode As Boolean, ByVal AccessLevel As Byte, ByVal Testmode As Byte, ByVal Timeout As Byte)

    ''' <summary>
    ''' DeviceDLL answers to a RequestMode call
    ''' </summary>
    ''' <param name="Result">Returns the result of RequestMode call. refers to e_Errortype enum Types.e_Error</param>
    ''' <param name="ShortAck">If true the next mode can be enabled with a short Password which consists of a random value and an access level</param>
    ''' <param name="RandomValue">In case of ShortAck = True, the device will return the random value as 16 bit value</param>
    ''' <remarks></remarks>
    Sub RequestModeResult(ByVal Result As e_ErrorType, ByVal ShortAck As Boolean, ByVal RandomValue As UInt16)

    ''' <summary>
    ''' DeviceDLL answers to a ConfirmMode call
    ''' </summary>
    ''' <param name="Result">Returns the result of ConfirmMode call. refers to e_Errortype enum Types.e_Error</param>
    ''' <param name="Data">Returns this byte only in case of success.</param>
    ''' <remarks>In case of success, this byte will contain the allowed access level</remarks>
    Sub ConfirmModeResult(ByVal Result As e_ErrorType, ByVal Data As Byte)

    ''' <summary>
    ''' DeviceDLL answers asynchronously for each telegram on Laufverbindung
    ''' </summary>
    ''' <param name="Result">Result of reading Laufverbindung. Proportional to e_ErrorType enum in Types.e_ErrorType</param>
    ''' <param name="Data">An byte array which holds the complet telegram</param>
    ''' <remarks></remarks>
    Sub RX(ByVal Result As e_ErrorType, ByVal Data() As Byte)

    '' Begin 8bit-telegram event
    '' Asynchronous answer to a Servicetelegram request 8 bit
    Sub IdentResult(ByVal Result As e_ErrorType, ByVal IdentData As clsIdentifikation)
    ''' <summary>
    ''' Answer to ServiceK8Request. TelType, Cmd, Para1 and Para2 carry the same types as that
    ''' request's arguments, followed by three data bytes from the device.
    ''' </summary>
    Sub ServiceRequestResponseResult(ByVal Result As e_ErrorType, ByVal TelType As Byte, ByVal Cmd As UInt16, ByVal Para1 As Byte, ByVal Para2 As Byte, ByVal Data1 As Byte, ByVal Data2 As Byte, ByVal Data3 As Byte)

    '' Begin 9bit-telegram based event
    '' Asynchronous answer to a Servicetelegram request 9bit = K9.1
    Sub ReadK9_1_ResponseResult(ByVal Result As e_ErrorType, ByVal ID As UInt16, ByVal offset As UInt16, ByVal Data() As Byte)

    '' Begin Infonumber events
    ''' <summary>
    ''' DeviceDLL notifies client about result of infonumbers
    ''' </summary>
    ''' <param name="Result">Returnvalue which contains the result of the aktion</param>
    ''' <param name="ID">The infogroup id of the infonumbers</param>
    ''' <param name="Contents">The infonumber data</param>
    ''' <remarks></remarks>
    Sub ReadInfoNumbers_ID_Result(ByVal Result As e_ErrorType, ByVal ID As UInt16, ByRef Contents() As clsInfoNumberContent)

    ''' <summary>
    ''' DeviceDLL notifies client about result of infonumbers
    ''' </summary>
    ''' <param name="Result">Returnvalue which contains the result of the aktion</param>
    ''' <param name="ID">The infogroup id of the infonumbers</param>
    ''' <param name="Contents">The infonumber data</param>
    ''' <remarks></remarks>
    Sub WriteInfoNumbers_ID_Result(ByVal Result As e_ErrorType, ByVal ID As UInt16, ByRef Contents() As clsInfoNumberContent)

    '' Begin direct write events
    '' read request delivery wrapped in general write response
    Sub DirectWrite_ID_Result(ByVal Result As e_ErrorType, ByVal ID As UInt16, ByRef Data() As clsDirectDataContent)
    ''' <summary>
    ''' Has the same parameter list as GetModeResult. It reports the state gathered by
    ''' StartIdleService, which polls the access level.
    ''' </summary>
    Sub GetIdleServiceResult(Result As e_ErrorType, Progmode As Boolean, AccessLevel As Byte, Testmode As Byte, Timeout As Byte)
End Interface
