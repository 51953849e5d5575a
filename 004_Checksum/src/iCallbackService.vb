' Callbacks an implementer receives after a service or idle-service exchange: ID, sent bytes,
' received bytes and result.
Imports CalreBex

Public Interface iCallbackService

    Sub ServiceResponse(ByVal ID As Integer, ByVal TXDaten As Byte(), RXDaten() As Byte, Result As Types.e_ErrorType)
    Sub IdleServiceResponse(ByVal ID As Integer, ByVal TXDaten As Byte(), RXDaten() As Byte, Result As Types.e_ErrorType)

End Interface
