' Binds one info number to a form control with scaling, limits and write data.
' InfonumberContent2Item copies a communication result into Busdata, and Reset puts the values
' back to the &H8000 no-value marker before a new telegram cycle.
Partial Public Class Types
    Public Class clsViewItemInfonumber
        Public ProjectData As UInt16 = 0
        Public controlType As UInt16 = 0
        Public onTabPage As UInt16 = 0
        Public InfoNumber As UInt16 = 0
        Public Busdata As UInt16 = &H8000
        Public DataType As Byte = 0
        Public Gain As Double = 1
        Public Offset As Double = 0

        ''' <summary>
        ''' Stored as the Double 32768.0, the same no-value marker as the UInt16 fields.
        ''' </summary>
        Public Userdata As Double = &H8000
        Public DataValid As Boolean = False
        Public Writedata As UInt16 = &H8000
        Public Minlimit As Double = 0
        Public Maxlimit As Double = 65535
        Public VisuPara1 As UInt16 = 4
        Public VisuPara2 As UInt16 = 0
        Public WriteAccess As UInt16
        Public LoadProjectContent As Boolean = False
        Public control As Control = Nothing
        Public cbBxContentMaster As List(Of KeyValuePair(Of Integer, String)) = Nothing

        'Update from Comm
        Public Function InfonumberContent2Item(ByRef Content As clsInfoNumberContent) As Boolean
            Dim ret As Boolean = False
            If (InfoNumber = Content.InfoNumber And Content.Result = e_ErrorType.SUCCESS) Then
                Busdata = Content.Content
                DataValid = True : ret = True
                Debug.Print(InfoNumber.ToString & ": " + Busdata.ToString)
            End If
            Return ret
        End Function

        'Clear for use in new Telegram cycle
        Public Sub Reset()
            Busdata = &H8000
            Userdata = &H8000
            DataValid = False
            Writedata = &H8000
            ProjectData = 0
        End Sub

    End Class



End Class
