' Slot for one info-number value; Content &H8000 with NORESULT means no value yet, and Reset
' restores both while keeping InfoNumber.
Partial Public Class Types
    Public Class clsInfoNumberContent
        Public InfoNumber As UInt16 = 0
        Public Result As e_ErrorType = e_ErrorType.NORESULT
        Public Content As UInt16 = &H8000

        'Clear for use in new Telegram cycle
        Public Sub Reset()
            Result = e_ErrorType.NORESULT
            Content = &H8000
        End Sub
    End Class
End Class
