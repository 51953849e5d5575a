''' <summary>
''' Info numbers of the user counters (UserCounterEdit); each names the low word of a 32-bit counter.
''' </summary>
Public Enum bcuBeschnittzaehlerEnum
    AnzNetz = 3756
    StdNetz = 3758
    AnzStart = 3760
    StdStart = 3762
    AnzZuendungen = 3764
    AnzV2 = 3768
    AnzV1 = 3786
    AnzV3 = 3788
    AnzBetrieb = 3790
    StdBetrieb = 3792
    AnzRegfrei = 3836
    AnzMaxLeist = 3848
    AnzMinLeist = 3852
    AnzZuendLeist = 3856
    AnzGeblaese = 3860
    AnzStoerung = 3864
    AnzV4 = 4253
End Enum

''' <summary>
''' Info numbers of the device counters (RalravioCounterEdit).
''' </summary>
Public Enum bcuKronenZaehlerEnum
    AnzNetz = 3456
    StdNetz = 3458
    AnzStart = 3460
    StdStart = 3462
    AnzZuendungen = 3464
    AnzV2 = 3468
    StdBetrieb = 3492
    AnzV1 = 3494
    AnzV3 = 3496
    AnzBetrieb = 3498
    AnzRegfrei = 3834
    AnzMaxLeist = 3846
    AnzMinLeist = 3850
    AnzZuendLeist = 3854
    AnzGeblaese = 3858
    AnzStoerung = 3862
    AnzV4 = 4251
End Enum

''' <summary>
''' Info numbers of the power module counters (PowerModulCounterEdit).
''' </summary>
Public Enum bcuPowerModules1Enum
    AnzV1 = 3896
    AnzV2 = 3898
    AnzV3 = 3900
    AnzRegfrei = 3908
    AnzMaxLeist = 3914
    AnzMinLeist = 3916
    AnzZuendLeist = 3918
    AnzGeblaese = 3920
    AnzStoerung = 3922
    AnzBetrieb = 3924
    AnzV4 = 4255
    AnzZuendungen = 4263
End Enum

''' <summary>
''' Bits of the bus input byte (K1Data.Bus_Eingang_neu), in the order of the manual mode's
''' simulated inputs.
''' </summary>
<Flags>
Public Enum bcuBusInputs2 As Byte
    StartBus = &H1
    VentilierenBus = &H2
    ResetEingangBus = &H4
    KlappeAufBus = &H40
    KlappeZuBus = &H80
End Enum

''' <summary>
''' The BCU500 device (a BCU570). It works as the BCU560 does: the lists, the file content, the
''' read and write chains and the resets all come from clsDeviceBCU560. What stays here is its own:
''' its status frame and the fields it fills, the Write_OK state, its list sizes, the HW config
''' string, the customer name text, the plain info-number reads of its statistics and history,
''' a login that the ident check's own status frame continues, and a wrong PIN that drops the
''' edits without aborting the write.
''' </summary>
Public Class clsDeviceBCU500
    Inherits BCU560.clsDeviceBCU560

    Shadows Class clsK1Data
        Public DataValid As Boolean

        Public EingangStart As Boolean
        Public EingangVentilieren As Boolean
        Public EingangReset As Boolean
        Public EingangTC_POC As Boolean
        Public EingangSK As Boolean
        Public EingangLuftMin As Boolean
        Public EingangPurge As Boolean
        Public EingangGasMin As Boolean
        Public EingangGasMax As Boolean
        Public EingangRMKlappe As Boolean
        Public EingangKlemme51 As Boolean
        Public EingangKlemme65 As Boolean
        Public EingangKlemme66 As Boolean
        Public EingangKlemme67 As Boolean
        Public EingangKlemme68 As Boolean
        Public eFlammen_bit As Boolean

        Public AusgangZuendung As Boolean
        Public AusgangGeblaese As Boolean
        Public AusgangV1 As Boolean
        Public AusgangV2 As Boolean
        Public AusgangV3 As Boolean
        Public AusgangV4 As Boolean
        Public AusgangBetrieb As Boolean
        Public AusgangStoerung As Boolean
        Public AusgangKlappeAuf As Boolean
        Public AusgangKlappeZu As Boolean
        Public AusgangKlappeZuend As Boolean
        Public AusgangReglerfreigabe As Boolean

        Public Netzspannung As UInt16
        Public Restlaufzeit_TC As UInt16
        Public FCode As UInt16
        Public WCode As UInt16
        Public StepHB As Byte
        Public ModusHB As Byte
        Public Anzeige(1) As Byte
        Public Restlaufzeit As UInt16
        Public StatusGeraet As Byte
        Public StatusCom As Byte
        Public StatusBrenner As Byte
        Public Flammenstrom As Double
        Public Bus_Eingang_0 As Byte
        Public Bus_Eingang_1 As Byte
        Public Bus_Ausgang_0 As Byte
        Public Bus_Eingang_neu As Byte

    End Class
    '/////////////////////////////////////////////
    '// K5
    '/////////////////////////////////////////////

    Public Shadows K1Data As clsK1Data


    Public Shadows Const AnzParas As Integer = 43
    Public Shadows Const AnzHWParas As Integer = 7
    ''' <summary>
    ''' Sum of AnzParas and AnzHWParas (43 + 7).
    ''' </summary>
    Public Shadows Const AnzMaxParas As Integer = 50

    ' Set when the ident check asks for the status frame that continues a write; the live view's
    ' frames arriving meanwhile do not start the login again.
    Dim LoginFrameRequested As Boolean = False

    ' The BCU560's states and Write_OK, which the form waits in while a statistics reset is busy.
    Shadows Enum eStatePara
        None = 0
        Reading
        Writing
        Reset
        Abort
        ReadingReady
        WritingReady
        EthernetRequest
        Ethernet_OK
        Write_OK
    End Enum

    Protected Overrides ReadOnly Property ParaListSize As Integer
        Get
            Return AnzParas
        End Get
    End Property
    Protected Overrides ReadOnly Property HWParaListSize As Integer
        Get
            Return AnzHWParas
        End Get
    End Property
    Protected Overrides Function HWConfigZ(value As UInt16) As String
        Return "Z" & value.ToString
    End Function

    ''' <summary>
    ''' The BCU500's lists carry no tag.
    ''' </summary>
    Public Overloads Sub Init_ListInfonumbers(ByRef aList As clsListInfonumbers, ByVal anz As UInt16)
        Init_ListInfonumbers(aList, anz, 0)
    End Sub


    ''' <summary>
    ''' The statistics lists hold fixed info numbers (the form builds them), so each is read with one
    ''' request, and TransferReady tells when its answer is in.
    ''' </summary>
    Public Overrides Function StartReadUserStat() As Boolean
        Return StartReadInfoNrList(K5UserStat, ID_K5_UserStat, "Error in StartReadUserStat")
    End Function
    Public Overrides Function StartReadStat() As Boolean
        Return StartReadInfoNrList(K5Stat, ID_K5_Stat, "Error in StartReadStat")
    End Function
    ''' <summary>
    ''' The history is read as plain info numbers only: there is no record stream to start.
    ''' </summary>
    Public Overrides Function StartStreamHistory() As Boolean
        Return True
    End Function

    Public Overloads Function TransferReady(ByRef ListInfonumbers As clsListInfonumbers) As Boolean
        Return TransferReady(ListInfonumbers, False)
    End Function

    ''' <summary>
    ''' Decodes the live status frame. DataValid stays False until the whole frame has been decoded,
    ''' so a rejected or short frame never shows as current.
    ''' </summary>
    Public Overrides Sub DataExchangeResult(ByVal Result As Types.e_ErrorType, ByVal Data() As Byte)
        Dim Value As Integer
        Dim tmp As String

        K1Data.DataValid = False
        If Result <> e_ErrorType.SUCCESS Then
            Exit Sub
        End If
        If Data.Length < 31 Then
            Exit Sub
        End If
        ' Bytes 1 and 2 hold output bits and bytes 4 to 7 input bits, bit 0 (&H01) being the first
        ' field of each group.
        K1Data.AusgangZuendung = (Data(1) And &H1) <> 0
        K1Data.AusgangGeblaese = (Data(1) And &H2) <> 0
        K1Data.AusgangV1 = (Data(1) And &H4) <> 0
        K1Data.AusgangV2 = (Data(1) And &H8) <> 0
        K1Data.AusgangV3 = (Data(1) And &H10) <> 0
        K1Data.AusgangBetrieb = (Data(1) And &H20) <> 0
        K1Data.AusgangStoerung = (Data(1) And &H80) <> 0

        K1Data.AusgangKlappeAuf = (Data(2) And &H4) <> 0
        K1Data.AusgangKlappeZu = (Data(2) And &H8) <> 0
        K1Data.AusgangKlappeZuend = (Data(2) And &H10) <> 0
        K1Data.AusgangReglerfreigabe = (Data(2) And &H20) <> 0
        K1Data.AusgangV4 = (Data(2) And &H40) <> 0

        K1Data.EingangStart = (Data(4) And &H1) <> 0
        K1Data.EingangVentilieren = (Data(4) And &H2) <> 0
        K1Data.EingangReset = (Data(4) And &H4) <> 0
        K1Data.EingangTC_POC = (Data(4) And &H20) <> 0
        K1Data.EingangSK = (Data(4) And &H40) <> 0
        K1Data.EingangLuftMin = (Data(4) And &H80) <> 0

        K1Data.EingangGasMin = (Data(5) And &H1) <> 0
        K1Data.EingangGasMax = (Data(5) And &H2) <> 0
        K1Data.EingangPurge = (Data(5) And &H4) <> 0
        K1Data.EingangRMKlappe = (Data(5) And &H10) <> 0

        K1Data.EingangKlemme51 = (Data(6) And &H1) <> 0
        K1Data.EingangKlemme65 = (Data(6) And &H2) <> 0
        K1Data.EingangKlemme66 = (Data(6) And &H4) <> 0
        K1Data.EingangKlemme67 = (Data(6) And &H8) <> 0
        K1Data.EingangKlemme68 = (Data(6) And &H10) <> 0

        K1Data.eFlammen_bit = (Data(7) And &H4) <> 0

        ' 16-bit values are sent high byte first, as in the BCU560 frame.
        K1Data.Netzspannung = (Data(8) * 256 + Data(9))
        K1Data.Restlaufzeit_TC = (Data(10) * 256 + Data(11))
        K1Data.FCode = (Data(12) * 256 + Data(13))
        K1Data.WCode = (Data(14) * 256 + Data(15))
        K1Data.StepHB = Data(16)
        K1Data.ModusHB = Data(17)
        K1Data.Anzeige(0) = Data(18)
        K1Data.Anzeige(1) = Data(19)
        K1Data.Restlaufzeit = (Data(21) * 256 + Data(22))
        K1Data.StatusGeraet = Data(23)
        K1Data.StatusCom = Data(24)
        K1Data.StatusBrenner = Data(25)
        ' Flame current, signed and scaled by 1/1000.
        Value = Data(26) * 256 + Data(27)
        If CType(Value, UInt16) > 32768 Then
            Value = Value - 65536
        End If
        K1Data.Flammenstrom = Value / 1000
        K1Data.Bus_Eingang_0 = Data(28)
        K1Data.Bus_Eingang_1 = Data(29)
        K1Data.Bus_Ausgang_0 = Data(30)
        K1Data.Bus_Eingang_neu = Data(28)

        ' While any list is being written, the frame asked for by the ident check checks COM access.
        ' When access is granted, the login continues with GetMode. When it is denied, every list in
        ' Writing is aborted with the same message.
        If LoginFrameRequested And ((StateKdNameRW = eStatePara.Writing) Or _
                (StateParaRW = eStatePara.Writing) Or _
                (StatePINRW = eStatePara.Writing) Or _
                (StateHWParaRW = eStatePara.Writing)) Then
            LoginFrameRequested = False
            tmp = "COM-Access to Device denied!"
            If COM_access(myDataInterface.GetInterfaceType, K1Data.StatusCom) Then
                myDataInterface.GetMode(Me)
            Else
                If StateKdNameRW = eStatePara.Writing Then
                    StateKdNameRW = eStatePara.Abort
                    MessageStateKdNameRW = tmp
                End If
                If StateParaRW = eStatePara.Writing Then
                    StateParaRW = eStatePara.Abort
                    MessageStateParaRW = tmp
                End If
                If StateHWParaRW = eStatePara.Writing Then
                    StateHWParaRW = eStatePara.Abort
                    MessageStateHWParaRW = tmp
                End If
                If StatePINRW = eStatePara.Writing Then
                    StatePINRW = eStatePara.Abort
                    MessageStatePINRW = tmp
                End If
            End If
        End If

        K1Data.DataValid = True

    End Sub

    ''' <summary>
    ''' The BCU500 answers the status request {4, 1}; only the frame asked for here continues a login.
    ''' </summary>
    Protected Overrides Sub RequestStatusFrame()
        K1Data.DataValid = False
        LoginFrameRequested = True
        myDataInterface.DataExchangeRequest(Me, &H1, New Byte() {4, 1})
    End Sub
    ''' <summary>
    ''' The history is the BCU500's own: plain info numbers, ready once they are in. Every other list
    ''' is handled as in the BCU560.
    ''' </summary>
    Public Overrides Sub ReadInfoNumbers_ID_Result(ByVal Result As Types.e_ErrorType, ByVal ID As UInt16, ByRef Contents() As Types.clsInfoNumberContent)
        If ID <> ID_K5_History Then
            MyBase.ReadInfoNumbers_ID_Result(Result, ID, Contents)
            Exit Sub
        End If
        If IsNothing(Contents) Then Exit Sub
        If Result <> e_ErrorType.SUCCESS Then Exit Sub

        SetInfoNumberToList(K5History, Contents)
        If TransferReady(K5History, False) Then
            StateHistRW = eStatePara.ReadingReady
        End If
    End Sub
    Public Overrides Sub ServiceRequestResponseResult(ByVal Result As Types.e_ErrorType, ByVal TelType As Byte, ByVal Cmd As UInt16, ByVal Para1 As Byte, ByVal Para2 As Byte, ByVal Data1 As Byte, ByVal Data2 As Byte, ByVal Data3 As Byte)
        ' While the device is busy with the user statistics reset, the form waits in Write_OK
        ' before polling goes on.
        If (Result = e_ErrorType.SUCCESS) And (TelType = &H80) And (Cmd = &HB52) And (Data1 = 1) Then
            StateUserStatRW = eStatePara.Write_OK
        End If
        MyBase.ServiceRequestResponseResult(Result, TelType, Cmd, Para1, Para2, Data1, Data2, Data3)
    End Sub
End Class
