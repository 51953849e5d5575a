' Partial class used as a container for shared enums and small data classes; other files add
' further nested classes to Types. Most enum members are given explicit integers, so the numbers
' stored or exchanged stay fixed when members are reordered or added, and gaps such as
' NFS_PARAMETER = 12 or device = 99 are deliberate values rather than counts.
Partial Public Class Types

    ''' <summary>
    ''' Holds the same four integer message fields as SendMessage2Device, plus sParam for its
    ''' optional string.
    ''' </summary>
    Public Class messageEventArgs
        Inherits EventArgs
        Public hndle As Integer
        Public wMessage As Integer
        Public wParam As Integer
        Public lParam As Integer
        Public sParam As String
    End Class

    Public Enum e_BusDataType As Integer
        dtUChar = 0
        dtSChar = 1
        dtUInt = 2
        dtSInt = 3
    End Enum

    Public Enum e_CComPageType As Integer
        XRAM = 1
        EEPROM = 2
    End Enum

    ''' <summary>
    ''' Each _OPT member is its base member plus 4, e.g. PB = 2 and PB_OPT = 6, MB = 5 and MB_OPT =
    ''' 9.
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
        SimulationData = 10
    End Enum

    Public Enum e_ComType As Integer
        SCCOM = 0
        CHIPCOM = 1
    End Enum

    Public Enum e_CommStructure As Integer
        PLC = 1
        Oven = 2
        Zone = 3
        PsydoZone = 4
        Burner = 5
        SensorActor = 6
        II_Level = 7
        System500 = 8
        Simulation_Data = 9
        NorCAN_8 = 10
        LESS_UniversalVehicleCommunication = 11
    End Enum

    ''' <summary>
    ''' customer and customer0 share the value 10, so converting 10 back to a name may yield either
    ''' one; customerN equals 10 + N, e.g. customer7 = 17.
    ''' </summary>
    Public Enum e_Device_Access As Integer
        none = 0
        manualmode = 5
        fsoe = 7
        customer = 10
        customer0 = 10
        customer1 = 11
        customer2 = 12
        customer3 = 13
        customer4 = 14
        customer5 = 15
        customer6 = 16
        customer7 = 17
        customer8 = 18
        customer9 = 19
        service = 20
        ralravio_service = 40
        production = 100
        development = 255
    End Enum

    ''' <summary>
    ''' NORESULT = 0 is the default of any unset e_ErrorType field, so a freshly created result
    ''' never reads as SUCCESS.
    ''' </summary>
    Public Enum e_ErrorType As Integer
        NORESULT = 0
        SUCCESS = 1
        PARAMFAULT = 2
        NOCOMMUNICATION = 3
        NOANSWER = 4
        DEFECTTELEGRAM = 5
        BUSY = 6
        INVERSCRC = 7
        NACK = 8
        ALTES_BUSMODUL = 9
    End Enum

    Public Enum e_Eventhistory As Integer
        EVENT_NONE = 0
        EVENT_DEVICE_ERROR = 1
        EVENT_FAULT_LOCKOUT = 2
        EVENT_SFTY_SHTDWN = 3
        EVENT_WARNING = 4
        EVENT_OPERATION = 5
        EVENT_FLAME_ON = 6
        EVENT_FLAME_OFF = 7
        EVENT_ERROR = 8
        EVENT_PROGMODE = 9
        EVENT_DELETE_STATISTIK = 10
        EVENT_POWER_ON = 11
    End Enum

    Public Enum e_InfoNumbers_ID As Integer
        DongleNo = 427
    End Enum

    Public Enum e_Interface_Typ As Integer
        Offline = 0
        Ethernet = 1
        Optisch = 2
    End Enum

    ''' <summary>
    ''' none is -1, so an unset field holding 0 matches no member of this enum.
    ''' </summary>
    Public Enum e_Key_Typ As Integer
        none = -1
        Hasp = 1
        Hardlock = 2
    End Enum

    Public Enum e_MessageId As Integer
        COMMON = 0
        OFFLINE_ONLINE_STATUS = 1
        LOGIN_CHANGED = 2
        NAME_CHANGED = 3
        SAVE_PROTOCOL_FILE = 4
        HW_PARAS_CHANGED = 5
        START_K1 = 6
        IC40_STAT_COUNTER_UPD = 7
        TEMPERATURE_DISPLAY_CHANGED = 8
        DATA_MACADR_READY = 9
        DONGLE_USER_ID_CHANGED = 10
        CHANGE_COSTUM_LOGIN = 11
        WS_ORDER_PATH = 12
        ERROR_RECEIVED = 13
    End Enum

    Public Enum e_ParameterArea As Integer
        APPLICATION_PARAMETER = 0
        OUTPUTMODUL_PARAMETER = 1
        INTERFACE_PARAMETER = 2
        FEATURE_PARAMETER = 3
        HARDWARE_PARAMETER = 4
        TESTBENCH_PARAMETER = 5
        NFS_PARAMETER = 12
    End Enum

    Public Enum e_ParameterChangeDialog As Integer
        I20_CHANGE = 0
        HW_CHANGE = 1
        F002_CHANGE = 2
        F004_CHANGE = 3
        F005_CHANGE = 4
        F006_CHANGE = 5
        WS_CHANGE = 6
        F002B_CHANGE = 7
        standard = 8
    End Enum

    ''' <summary>
    ''' Each output type is its input type plus 3, e.g. TERMINAL_IN = 0 and TERMINAL_OUT = 3.
    ''' </summary>
    Public Enum e_ProcessDataType As Integer
        TERMINAL_IN = 0
        SAFETYLINK_IN = 1
        NFS_BUS_IN = 2
        TERMINAL_OUT = 3
        SAFETYLINK_OUT = 4
        NFS_BUS_OUT = 5
    End Enum

    Public Enum e_StatisticType As Integer
        COUNTER = 0
        OUTPUT = 1
        MAX = 2
        ERRWARN = 3
        TIME = 4
    End Enum

    ''' <summary>
    ''' Numbering starts at 1, so the default value 0 is not a valid streaming id.
    ''' </summary>
    Public Enum e_StreamingIds As Integer
        Netzwerkname = 1
        RelSafetyParas = 2
        RelevanteFehler = 3
        Fehlerhistorie = 4
        Geraetebezeichnung = 5
        PruefdatenGeraet = 6
        PruefdatenKomp2 = 7
        PruefdatenKomp3 = 8
        SafetyParas = 9
        HardwareParas = 10
        PruefParas = 11
        Kromstat = 12
        Kundenstat = 13
        Powermodulstat = 14
        Kromcounter = 15
        Kundencounter = 16
        Kromstati = 17
        Kundenstati = 18
        Kromoutputs = 19
        Kundenoutputs = 20
        FSOE_Master = 21
        FSOE_Slave = 22
        Ereignishist = 23
        Ausgangshist = 24
        Kromextremwerte = 25
        Kundenextremwerte = 26
    End Enum

    Public Enum e_Temp_Unit As Integer
        Kelvin = 0
        Celsius = 1
        Fahrenheit = 2
    End Enum

    Public Enum e_UserRole As Integer
        NotAccepted = 0
        OperatorRole = 1
        MaintenanceRole = 2
        SpecialistRole = 3
        EK_Service = 4
        WS_Service = 5
        NM_Service = 6
        EKSD_Service = 7
        DeveloperRole = 8
        AdminRole = 9
    End Enum

    ''' <summary>
    ''' Command codes as the device acknowledges them: the request code with bit 7 set.
    ''' </summary>
    Public Enum e_Command As Integer
        ''' <summary>
        ''' &amp;H81 is request code &amp;H01 with bit 7 (&amp;H80) added.
        ''' </summary>
        SetProgrammingMode = &H81
    End Enum

    ''' <summary>
    ''' nothin = 0 is the default, so a control type that was never set reads as no control.
    ''' </summary>
    Public Enum e_control_type As Integer
        nothin = 0
        Textbox = 1
        Combobox = 2
    End Enum

    Public Enum e_replace_type As Integer
        none = 0
        devicename = 1
        codeswitch = 2
        networkname = 3
        ipadr = 4
        NoDevicename = 5
        NoNetworkname = 6
        device = 99
    End Enum

End Class
