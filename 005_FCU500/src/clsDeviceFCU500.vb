Public Class clsDeviceFCU500
    Inherits BCU560.clsDeviceBCU560

    ''' <summary>
    ''' The live process frame (K1). The inputs follow the terminal order of CbBxInputCaptions.
    ''' </summary>
    Shadows Class clsK1Data
        Public DataValid As Boolean

        Public EingangStart As Boolean
        Public EingangVentilieren As Boolean
        Public EingangReset As Boolean
        Public EingangRMFlammensignal As Boolean
        Public EingangRMGeblaese As Boolean
        Public EingangTC As Boolean
        Public EingangNothalt As Boolean
        Public EingangLuftMin As Boolean
        Public EingangPurge As Boolean
        Public EingangGasMin As Boolean
        Public EingangGasMax As Boolean
        Public EingangKlemme51 As Boolean
        Public EingangRMKlappe As Boolean
        Public EingangKlemme65 As Boolean
        Public EingangKlemme66 As Boolean
        Public EingangBetriebsbereit As Boolean
        Public EingangKlemme68 As Boolean
        Public EingangSTB As Boolean
        Public EingangSTW As Boolean

        Public AusgangBetrieb As Boolean
        Public AusgangStoerung As Boolean
        Public AusgangPurge As Boolean
        Public AusgangSicherheitskette As Boolean
        Public AusgangHTBetrieb As Boolean
        Public AusgangLDS As Boolean
        Public AusgangV1 As Boolean
        Public AusgangV2 As Boolean
        Public AusgangV3 As Boolean
        Public AusgangGeblaese As Boolean
        Public AusgangReglerfreigabe As Boolean
        Public AusgangKlappeZuend As Boolean
        Public AusgangKlappeZu As Boolean
        Public AusgangKlappeAuf As Boolean

        Public FCode As UInt16
        Public WCode As UInt16
        Public StepHB As Byte
        Public ModusHB As Byte
        Public Anzeige(1) As Byte
        Public Restlaufzeit As UInt16
        Public StatusGeraet As Byte
        Public StatusBetrieb As Byte
        Public StatusCom As Byte
        ''' <summary>
        ''' 65535 when no temperature is measured.
        ''' </summary>
        Public Ofentemp As Integer = 65535
        Public Bus_Eingang_neu As Byte

    End Class

    Public Shadows K1Data As clsK1Data

    Public Shadows Const AnzParas As Integer = 49
    Public Shadows Const AnzHWParas As Integer = 7
    ''' <summary>
    ''' Sum of AnzParas and AnzHWParas (49 + 7), the number of value lines a file can hold.
    ''' </summary>
    Public Shadows Const AnzMaxParas As Integer = 56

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
    Protected Overrides ReadOnly Property HWConfigFamily As String
        Get
            Return "FCU"
        End Get
    End Property
    Protected Overrides ReadOnly Property HWConfigHInfoNumber As UInt16
        Get
            Return 3829
        End Get
    End Property

    ''' <summary>
    ''' Decodes the live status frame. DataValid stays False until the whole frame has been decoded,
    ''' so a rejected or short frame never shows as current. Layout of the 23 bytes: 0 command echo,
    ''' 1-4 inputs, 5-6 outputs, 7-8 FCode, 9-10 WCode, 11 StepHB, 12 ModusHB, 13-14 display, 15-16
    ''' remaining time (0.1 s), 17 device status, 18 operating status, 19 COM access, 20-21 furnace
    ''' temperature, 22 bus inputs.
    ''' </summary>
    Public Overrides Sub DataExchangeResult(ByVal Result As Types.e_ErrorType, ByVal Data() As Byte)
        Dim Inputs As UInt32
        Dim Outputs As UInt16
        Dim tmp As String

        K1Data.DataValid = False
        If Result <> e_ErrorType.SUCCESS Then
            Exit Sub
        End If
        If Data.Length < 23 Then
            Exit Sub
        End If
        ' Bytes 1 to 4 hold the inputs as a little-endian word, bit n being item n of
        ' CbBxInputCaptions; bytes 5 and 6 hold the outputs the same way.
        Inputs = clc4ByteToUINT32(Data(1), Data(2), Data(3), Data(4))
        K1Data.EingangStart = (Inputs And &H1) <> 0
        K1Data.EingangVentilieren = (Inputs And &H2) <> 0
        K1Data.EingangReset = (Inputs And &H4) <> 0
        K1Data.EingangRMFlammensignal = (Inputs And &H8) <> 0
        K1Data.EingangRMGeblaese = (Inputs And &H10) <> 0
        K1Data.EingangTC = (Inputs And &H20) <> 0
        K1Data.EingangNothalt = (Inputs And &H40) <> 0
        K1Data.EingangLuftMin = (Inputs And &H80) <> 0
        K1Data.EingangPurge = (Inputs And &H100) <> 0
        K1Data.EingangGasMin = (Inputs And &H200) <> 0
        K1Data.EingangGasMax = (Inputs And &H400) <> 0
        K1Data.EingangKlemme51 = (Inputs And &H800) <> 0
        K1Data.EingangRMKlappe = (Inputs And &H1000) <> 0
        K1Data.EingangKlemme65 = (Inputs And &H2000) <> 0
        K1Data.EingangKlemme66 = (Inputs And &H4000) <> 0
        K1Data.EingangBetriebsbereit = (Inputs And &H8000) <> 0
        K1Data.EingangKlemme68 = (Inputs And &H10000) <> 0
        K1Data.EingangSTB = (Inputs And &H20000) <> 0
        K1Data.EingangSTW = (Inputs And &H40000) <> 0

        Outputs = CUShort(Data(5) + 256 * Data(6))
        K1Data.AusgangBetrieb = (Outputs And &H1) <> 0
        K1Data.AusgangStoerung = (Outputs And &H2) <> 0
        K1Data.AusgangPurge = (Outputs And &H4) <> 0
        K1Data.AusgangSicherheitskette = (Outputs And &H8) <> 0
        K1Data.AusgangHTBetrieb = (Outputs And &H10) <> 0
        K1Data.AusgangLDS = (Outputs And &H20) <> 0
        K1Data.AusgangV1 = (Outputs And &H40) <> 0
        K1Data.AusgangV2 = (Outputs And &H80) <> 0
        K1Data.AusgangV3 = (Outputs And &H100) <> 0
        K1Data.AusgangGeblaese = (Outputs And &H200) <> 0
        K1Data.AusgangReglerfreigabe = (Outputs And &H400) <> 0
        K1Data.AusgangKlappeZuend = (Outputs And &H800) <> 0
        K1Data.AusgangKlappeZu = (Outputs And &H1000) <> 0
        K1Data.AusgangKlappeAuf = (Outputs And &H2000) <> 0

        ' 16-bit values are sent high byte first.
        K1Data.FCode = (Data(7) * 256 + Data(8))
        K1Data.WCode = (Data(9) * 256 + Data(10))
        K1Data.StepHB = Data(11)
        K1Data.ModusHB = Data(12)
        K1Data.Anzeige(0) = Data(13)
        K1Data.Anzeige(1) = Data(14)
        K1Data.Restlaufzeit = (Data(15) * 256 + Data(16))
        K1Data.StatusGeraet = Data(17)
        K1Data.StatusBetrieb = Data(18)
        K1Data.StatusCom = Data(19)
        ' The furnace temperature comes in tenths of a Kelvin; 65535 means none is measured.
        If Data(20) = 255 And Data(21) = 255 Then
            K1Data.Ofentemp = 65535
        Else
            K1Data.Ofentemp = clc_temp(Data(20), Data(21))
        End If
        K1Data.Bus_Eingang_neu = Data(22)

        ' While any list is being written, each status frame rechecks COM access. When access is
        ' granted, the login continues with GetMode. When it is denied, every list in Writing is
        ' aborted with the same message.
        If (StateKdNameRW = eStatePara.Writing) Or _
                (StateParaRW = eStatePara.Writing) Or _
                (StatePINRW = eStatePara.Writing) Or _
                (StateHWParaRW = eStatePara.Writing) Then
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
    Protected Overrides Sub RequestStatusFrame()
        K1Data.DataValid = False
        myDataInterface.DataExchangeRequest(Me, &H1, New Byte() {3, GetK1RequestSubIndex()})
    End Sub
    ''' <summary>
    ''' Second byte of the K1 request {3, n}: the frame layout DataExchangeResult decodes.
    ''' </summary>
    Public Function GetK1RequestSubIndex() As Byte
        Return 1
    End Function

    ''' <summary>
    ''' Converts a raw temperature in tenths of a Kelvin (high byte, low byte) into the display unit
    ''' of TempAnz, rounded to whole degrees. bDelta marks a difference, which has no zero offset.
    ''' </summary>
    Public Function clc_temp(HighByte As Byte, Lowbyte As Byte, Optional bDelta As Boolean = False) As Int16
        Dim temperature As Integer
        Dim result_temperature As Integer

        temperature = (HighByte * 256) + Lowbyte
        If temperature = 0 Then Return 0

        Select Case TempAnz.Unit
            Case e_Temp_Unit.Celsius
                ' 2982 - 2732 = 250, which becomes 25.
                If Not bDelta Then temperature = temperature - 2732
                result_temperature = temperature \ 10
                If Math.Abs(temperature) Mod 10 >= 5 Then result_temperature += Math.Sign(temperature)
            Case e_Temp_Unit.Fahrenheit
                ' A difference is taken from 0 °C. The result is in hundredths: 2982 * 18 - 45967 =
                ' 7709, which rounds to 77.
                If bDelta Then temperature = temperature + 2732
                temperature = (temperature * 18) - 45967
                result_temperature = temperature \ 100
                If temperature Mod 100 >= 50 Then result_temperature += 1
            Case Else
                ' Kelvin rounds tenths half up, so 2987 gives 299.
                result_temperature = temperature \ 10
                If temperature Mod 10 >= 5 Then result_temperature += 1
        End Select
        Return CShort(result_temperature)
    End Function

    ''' <summary>
    ''' The FCU500 has every counter its streams list.
    ''' </summary>
    Protected Overrides Function DynamicCounter(ByVal Infonummer As UInt16) As Boolean
        Return True
    End Function
End Class
