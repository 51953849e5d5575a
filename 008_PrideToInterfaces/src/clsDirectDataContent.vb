' Holds one direct-access entry: command, address, one content byte and its own result.
Partial Public Class Types
    Public Class clsDirectDataContent
        Public Cmd As Char
        Public Adr As UInt16
        Public Result As e_ErrorType
        Public Content As Byte

    End Class
End Class
