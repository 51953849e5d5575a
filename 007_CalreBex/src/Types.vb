''' <summary>
''' The types of CalreBex. The content classes (clsInfoNumberContent, clsDirectDataContent,
''' clsViewItemInfonumber, clsTempAnz) are PrideToInterfaces' files, compiled into this library too.
''' </summary>
Partial Public Class Types

    ''' <summary>
    ''' Results of the serial communication. [True], OK and Response are one value (1): callers test
    ''' the same result against each name. TIMEOUTERROR is TimeOut and CRCERROR is Rx_to_short, the
    ''' results the data interface reports for a missing or a damaged reply. NORESULT and SUCCESS are
    ''' the names the content classes use.
    ''' </summary>
    Public Enum e_ErrorType As Integer
        [FALSE] = 0
        NORESULT = 0
        [True] = 1
        OK = 1
        Response = 1
        SUCCESS = 1
        No_Response = 2
        No_Communication = 3
        Rx_to_short = 4
        CRCERROR = 4
        TimeOut = 5
        TIMEOUTERROR = 5
        InternalError = 6
        Communication_not_release = 7
        Can_Numer_for_K6_is_decreped = 8
    End Enum

    ''' <summary>
    ''' Each _OPT member is its base member plus 4, for example PB 2 and PB_OPT 6.
    ''' </summary>
    Public Enum e_ComInterfaces As Integer
        OPT = 1
        PB = 2
        PN = 3
        EIP = 4
        MB = 5
        PB_OPT = 6
        PN_OPT = 7
        EIP_OPT = 8
        MB_OPT = 9
    End Enum

    Public Class ModuleEnum
        ''' <summary>
        ''' The interface a device is reached through (iDevice.InterfaceTyp); 1 is Ethernet.
        ''' </summary>
        Public Enum eInterfaceType As Integer
            iOffline = 0
            iModbusTCP_IP = 1
            iSerial = 2
        End Enum
    End Class

End Class
