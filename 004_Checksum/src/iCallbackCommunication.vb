Imports CalreBex

Public Interface iCallbackCommunication
    ''' <summary>
    ''' Implementers receive a byte array paired with a Types.e_ErrorType result.
    ''' </summary>
    Sub RX(Daten() As Byte, Result As Types.e_ErrorType)
End Interface
