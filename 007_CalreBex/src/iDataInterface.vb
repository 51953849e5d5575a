Imports CalreBex.Types

''' <summary>
''' DeviceDLL Interface
''' </summary>
''' <remarks>
''' This class defines the functions which can be used by device level tool. The 
''' functions are defined for sending and asynchronous receiving indication data to or from an 
''' Interactive Configuration tool or a device. 
''' </remarks>
Public Interface iDataInterface
    ''' <summary>
    ''' Functions in please and confirm mode.
    ''' </summary>
    ''' <param name="client">object of the calling class, MUST be able to be casted to a iCallbackDataInterface</param>
    ''' <param name="OnOff">Specifies the state of the programming mode (True = enabled / False = disabled)</param>
    ''' <returns>Returns the result of the SetProgrammingMode call. Proportional to e_ErrorType enum in Types.e_ErrorType</returns>
    ''' <remarks></remarks>
    Function SetProgrammingMode(ByVal client As iCallbackDataInterface, ByVal OnOff As Boolean) As e_ErrorType
    ''' <summary>
    ''' Fetches the current mode of the device. This could not be called in the device specific mode. In hich case you get result = ERR_WRONG_MODE
    ''' </summary>
    ''' <param name="client">object of the calling class, MUST be able to be casted to a iCallbackDataInterface</param>
    ''' <returns>Returns the result of the GetMode call. Proportional to e_ErrorType enum in Types.e_ErrorType</returns>
    ''' <remarks>After finishing the call the results returns with GetmodeResult</remarks>
    Function GetMode(ByVal client As iCallbackDataInterface) As e_ErrorType
    ''' <summary>
    ''' Specifies the state of the programming mode
    ''' </summary>
    ''' <param name="client">object of the calling class, MUST be able to be casted to a iCallbackDataInterface</param>
    ''' <param name="AccessLevel">The access level</param>
    ''' <param name="TestMode">RESERVED</param>
    ''' <param name="Password">The Password as a 16 bit value with range from 1 to 65535</param>
    ''' <returns>Returns the result of the RequestMode call. Proportional to e_ErrorType enum in Types.e_ErrorType</returns>
    ''' <remarks>After finishing the call the results returns with RequestModeResult</remarks>
    Function RequestMode(ByVal client As iCallbackDataInterface, ByVal AccessLevel As Byte, ByVal TestMode As Byte, ByVal Password As UInt16) As e_ErrorType
    ''' <summary>
    ''' Confirms the programming mode
    ''' </summary>
    ''' <param name="client">object of the calling class, MUST be able to be casted to a iCallbackDataInterface</param>
    ''' <param name="Password">The Password as a 16 bit value with range from 1 to 65535</param>
    ''' <returns>Returns the result of the ConfirmMode call. Proportional to e_ErrorType enum in Types.e_ErrorType</returns>
    ''' <remarks>After finishing the call the results returns with ConfirmModeResult</remarks>
    Function ConfirmMode(ByVal client As iCallbackDataInterface, ByVal Password As UInt16) As e_ErrorType

    ''' <summary>
    ''' Performs a servicetelegram request which are generally referenced as K8 telegram and result in a K9 response
    ''' from the device
    ''' </summary>
    ''' <param name="client">object of the calling class, MUST be able to be casted to a iCallbackDataInterface</param>
    ''' <param name="TelegramType">Servicetelegramm type K8.x</param>
    ''' <param name="CommandCode">Comandecode K8.x</param>
    ''' <param name="Para1">1st servicetelegram parameter</param>
    ''' <param name="Para2">2nd servicetelegram parameter</param>
    ''' <returns>Returns the result of the ServiceK8Request call. Proportional to e_ErrorType enum in Types.e_ErrorType</returns>
    ''' <remarks> </remarks>
    Function ServiceK8Request(ByVal client As iCallbackDataInterface, ByVal TelegramType As Byte, ByVal CommandCode As UInt16, ByVal Para1 As Byte, ByVal Para2 As Byte) As e_ErrorType

    ' Begin 8 and 9 bit telegrams
    Function ReadK9_1(ByVal client As iCallbackDataInterface, ByVal ID As UInt16, ByVal Offset As UInt16, ByVal nn As UInt16, ByVal nMax As UInt16) As e_ErrorType
    Function ReadK9_0(ByVal client As iCallbackDataInterface, ByVal ID As UInt16) As e_ErrorType
    ''' <summary>
    ''' Unlike the other members, this takes no client and returns its value directly instead of
    ''' through a callback. Its inputs match the short password described for RequestModeResult:
    ''' a 16 bit value and an access level.
    ''' </summary>
    Function GetPWForAccessLevel(ByVal iPW As UInt16, ByVal iLevel As Byte) As UInt16

    'Begin PNU based telegram
    'add infonumbers
    Function ReadInfoNumbers_ID(ByVal client As iCallbackDataInterface, ByVal ID As UInt16, ByRef ListOfInfonumbers() As clsInfoNumberContent) As e_ErrorType
    ''' <summary>
    ''' ListOfInfonumbers is passed ByRef, so an implementation may replace the caller's array,
    ''' not just its elements. The outcome is reported through WriteInfoNumbers_ID_Result.
    ''' </summary>
    Function WriteInfoNumbers_ID(ByVal client As iCallbackDataInterface, ByVal ID As UInt16, ByRef ListOfInfonumbers() As clsInfoNumberContent) As e_ErrorType

    Function ReadK10_0(ByVal client As iCallbackDataInterface, ByVal ID As UInt16) As e_ErrorType
    ''' <summary>
    ''' orgText is passed ByRef, so an implementation may assign a different string to the
    ''' caller's variable.
    ''' </summary>
    Function WriteK10_1(ByVal client As iCallbackDataInterface, ByVal ID As UInt16, ByVal Offset As UInt16, ByVal nn As UInt16, ByRef orgText As String, ByVal nMax As UInt16) As e_ErrorType
    ''' <summary>
    ''' Only the array reference is passed by value. Its elements can still be changed by the
    ''' implementation, but the caller's variable cannot be replaced as in the String overload.
    ''' </summary>
    Function WriteK10_1_bytes(ByVal client As iCallbackDataInterface, ByVal ID As UInt16, ByVal Offset As UInt16, ByVal nn As UInt16, ByVal orgText() As Byte, ByVal nMax As UInt16) As e_ErrorType

    ' telegr.read
    Function TX(ByVal client As iCallbackDataInterface, ByVal data() As Byte) As e_ErrorType
    ''' <summary>
    ''' The identification arrives as a clsIdentifikation through IdentResult. Its isComplete is
    ''' meant to be checked after such communication.
    ''' </summary>
    Function GetIdentData(ByVal client As iCallbackDataInterface) As e_ErrorType

#Region " --------------------- better solve this way? HWConfig can restart the daemon Services.K6 ------------"
    ''' <summary>
    ''' We want polling for the acces level can be switched on in HWConfig
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Function StartIdleService(ByVal client As iCallbackDataInterface) As e_ErrorType
#End Region

    'protocols
    Function GetInterfaceType() As Int32

    ' Largest number of items one telegram carries
    Property MaxReadInfonumbers As Integer
    Property MaxWriteInfonumbers As Integer
    Property MaxReadDirectData As Integer
End Interface
