' Transport contract that reports its connector kind, opens, closes and sends bytes on behalf of a
' callback client.
Imports CalreBex

Public Interface iCommunication
    Enum e_Connector
        SERIAL = 0
        ETHERNET = 1
        OFFLINE = 99
    End Enum
    Function InterfaceType() As e_Connector
    Function TX(ByVal client As iCallbackCommunication, ByVal daten As Byte()) As Types.e_ErrorType
    Sub Close()
    Function Open() As Types.e_ErrorType
End Interface
