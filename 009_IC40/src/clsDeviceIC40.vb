''' <summary>
''' The IC40 actuator. Communication, statistics, history and PIN work as in the UVC, so the class
''' derives from clsDeviceUVC and adds what is the IC40's own: its 42 parameters and 8 hardware
''' parameters, the hardware write, the project file with these sizes and its live frame.
''' </summary>
Public Class clsDeviceIC40
    Inherits clsDeviceUVC
    Public Shadows Const AnzParas As Integer = 42
    Public Shadows Const AnzHWParas As Integer = 8
    ''' <summary>
    ''' Hardware parameters in the order of the hardware group: variant, market, mains voltage,
    ''' torque, closing function, control (2 digital, 3 4-20 mA), feedback, parameter set.
    ''' </summary>
    Public Shared ReadOnly HWInfoNumbers() As UShort = {3167, 4442, 4443, 4444, 4445, 4449, 4450, 4451}

    ''' <summary>
    ''' Live values of the IC40 frame (DataExchangeRequest 1, {5, 1}), decoded in DataExchangeResult.
    ''' </summary>
    Class clsIC40Data
        Public DataValid As Boolean
        Public IstPos As Double        ' %
        Public SollPos As Double       ' %
        Public Inputs As Byte          ' bit 0 DI1, bit 1 DI2
        Public AnaIn As Double         ' mA
        Public Outputs As Byte         ' bit 0 RO1, bit 1 RO2
        Public StatusGeraet As Byte
        Public StatusBetrieb As Byte
        Public FCode As UShort
        Public Temperature As Double   ' °C
        Public Warning As Byte
        Public StatusBits As Byte      ' bit 0 zero balance, bit 1 calibrated, bit 2 manual mode
    End Class
    Public IC40Data As New clsIC40Data

    ''' <summary>
    ''' K8 commands of the IC40 that the code names no number for (this project's own, telegram
    ''' type 0 as the history reset): fault reset, one step of the null-position calibration (Para1
    ''' 1 opens, 0 closes; Para2 the step in 0.01 %) and taking the position as the null position.
    ''' </summary>
    Public Const K8_ResetFault As UInt16 = &HB6E
    Public Const K8_CalStep As UInt16 = &HB6F
    Public Const K8_CalSetNullPos As UInt16 = &HB70
    Public StateServiceRW As eStatePara = eStatePara.None
    Private ServiceCmd() As UInt16 = {0, 0, 0}

    Sub New()
        MyBase.New()
        Init_ListInfonumbers(K5Paras, AnzParas)
        setInfoNrData(K5Paras)
        Init_ListInfonumbers(K5HWParas, AnzHWParas)
        setInfoNrData(K5HWParas)
        Init_ListInfonumbers(K5PIN, 1)
        K5PIN.InitViewItem(0, 3154, 2, 1, 0, 0, 9999, 4, 0)
        Init_ListInfonumbers(K5History, 2)
        K5History.InitViewItem(0, 3458, 2, 1, 0, 0, 65535, 4, 0)
        K5History.InitViewItem(1, 3459, 2, 1, 0, 0, 65535, 4, 0)
        Init_ListInfonumbers(K5UserStat, 0)
        Init_ListInfonumbers(K5UserCounter, 0)
        Init_ListInfonumbers(K5UserMaxValue, 0)
        Init_ListInfonumbers(K5UserTimeCnt, 0)
        Init_ListInfonumbers(K5Stat, 0)
        Init_ListInfonumbers(K5StatCounter, 0)
        Init_ListInfonumbers(K5MaxValue, 0)
        Init_ListInfonumbers(K5TimeCnt, 0)
        UserStatEdit = New clsListEditVisuItems
        UserCounterEdit = New clsListEditVisuItems
        UserMaxValueEdit = New clsListEditVisuItems
        UserTimeCntEdit = New clsListEditVisuItems
        RalravioStatEdit = New clsListEditVisuItems
        RalravioCounterEdit = New clsListEditVisuItems
        MaxValueEdit = New clsListEditVisuItems
        TimeCntEdit = New clsListEditVisuItems
    End Sub

    ''' <summary>
    ''' Data type, gain and limits of each entry. The form scales percent, time, hysteresis and
    ''' counter values itself (Paras_from_dlg), so every gain is 1 and the limits are in the units
    ''' the user types.
    ''' </summary>
    Public Sub setInfoNrData(ByRef aList As clsListInfonumbers)
        If aList Is K5HWParas Then
            For i As Integer = 0 To HWInfoNumbers.Length - 1
                aList.InitViewItem(i, HWInfoNumbers(i), 2, 1, 0, 0, 65535, 4, 0)
            Next
            Exit Sub
        End If
        Dim ndx As Integer = 0
        For iNr As UShort = 4452 To 4490
            Dim dMin As Double = 0, dMax As Double = 100
            Select Case iNr
                Case 4452 : dMin = 1 : dMax = 19           ' combo index of the operating behaviour
                Case 4453, 4464, 4468 : dMax = 400
                Case 4458 : dMin = 1 : dMax = 25.5
                Case 4456 To 4461 : dMax = 25.5
                Case 4462, 4466 : dMax = 9
                Case 4463, 4467 : dMax = 2
                Case 4470 To 4476 : dMax = 1
                Case 4477 : dMax = 50
                Case 4478 : dMax = 10
                Case 4484, 4485 : dMax = 30
            End Select
            aList.InitViewItem(ndx, iNr, 2, 1, 0, dMin, dMax, 4, 0)
            ndx += 1
        Next
        For iNr As UShort = 4514 To 4516
            aList.InitViewItem(ndx, iNr, 2, 1, 0, 0, 6553500, 4, 0)
            ndx += 1
        Next
    End Sub

    ''' <summary>
    ''' The UVC's file format ([Parameter], [HWParas], [END]) with the IC40's list sizes.
    ''' </summary>
    Public Overrides Function LoadContent(Filename As String) As e_ErrorType
        Try
            Dim aList As New List(Of String)(File.ReadAllLines(Filename))
            LoadSection(aList, "[Parameter]", "[HWParas]", K5Paras)
            LoadSection(aList, "[HWParas]", "[END]", K5HWParas)
        Catch ex As Exception
            MessageBox.Show("Error during loadcontent " & ex.Message)
            Return e_ErrorType.NORESULT
        End Try
        Return e_ErrorType.SUCCESS
    End Function
    Private Sub LoadSection(aList As List(Of String), sStart As String, sEnd As String, K5Data As clsListInfonumbers)
        Dim iStart As Integer = aList.IndexOf(sStart)
        Dim iEnd As Integer = aList.IndexOf(sEnd)
        For i1 As Integer = iStart + 1 To iEnd - 1
            Dim aItem() As String = Split(aList(i1), ";", 2)
            K5Data.InitViewItem1(i1 - (iStart + 1), CUShort(aItem(0)), CUShort(aItem(1)))
            K5Data.ProjectdataLoaded = True
        Next
    End Sub

    Public Overrides Function SaveContent(Filename As String) As e_ErrorType
        Try
            Dim aList As New List(Of String) From {"[Parameter]"}
            aList.AddRange(SectionLines(K5Paras))
            aList.Add("[HWParas]")
            aList.AddRange(SectionLines(K5HWParas))
            aList.Add("[END]")
            File.WriteAllLines(Filename, aList)
        Catch ex As Exception
            MessageBox.Show("Error during savecontent " & ex.Message)
            Return e_ErrorType.NORESULT
        End Try
        Return e_ErrorType.SUCCESS
    End Function
    ''' <summary>
    ''' "infonumber;value" of each valid entry: the device value, or the project value if none was read.
    ''' </summary>
    Private Function SectionLines(K5Data As clsListInfonumbers) As List(Of String)
        Dim aList As New List(Of String)
        For Each item As clsViewItemInfonumber In K5Data.ViewItemInfonumber
            If item.DataValid Then aList.Add(item.InfoNumber.ToString & ";" & If(item.Busdata <> 32768, item.Busdata, item.ProjectData).ToString)
        Next
        Return aList
    End Function

    ''' <summary>
    ''' Replaces the [HWParas] section of a project file with the hardware parameters the device
    ''' holds, so that a file built from a template gets this device's hardware.
    ''' </summary>
    Public Sub SaveHWParas(Filename As String)
        Dim aList As New List(Of String)(File.ReadAllLines(Filename))
        Dim iHW As Integer = aList.IndexOf("[HWParas]")
        If iHW < 0 Then iHW = aList.IndexOf("[END]")
        If iHW >= 0 Then aList.RemoveRange(iHW, aList.Count - iHW)
        aList.Add("[HWParas]")
        aList.AddRange(SectionLines(K5HWParas))
        aList.Add("[END]")
        File.WriteAllLines(Filename, aList)
    End Sub

    ''' <summary>
    ''' Writes the changed hardware parameters (Writedata) through the same chain as the parameters:
    ''' identity check, access level, programming mode, write, checksum 3175, request 32774.
    ''' </summary>
    Public Function StartWriteHWParas() As Boolean
        Need_ProgMode_ON = True
        Need_Accesslevel = e_Device_Access.customer
        StateHWParaRW = eStatePara.Writing
        Dim Content(K5Identdata.getanz - 1) As clsInfoNumberContent
        For j As Integer = 0 To Content.Length - 1
            Content(j) = New clsInfoNumberContent With {.Content = 32768, .InfoNumber = K5Identdata.ViewItemInfonumber(j).InfoNumber}
            K5Identdata.ViewItemInfonumber(j).DataValid = False
        Next
        Return myDataInterface.ReadInfoNumbers_ID(Me, ID_K5_Identdata, Content) = e_ErrorType.SUCCESS
    End Function

    ''' <summary>
    ''' Sends a K8 command the way the statistics and history resets go: access level checked (PIN
    ''' login if needed), programming mode off, then the command (SetProgrammingModeResult).
    ''' </summary>
    Public Function StartServiceCommand(cmd As UInt16, Optional para1 As Byte = 0, Optional para2 As Byte = 0) As Boolean
        ServiceCmd = {cmd, para1, para2}
        Need_ProgMode_ON = False
        Need_Accesslevel = e_Device_Access.customer
        StateServiceRW = eStatePara.Writing
        Return myDataInterface.GetMode(Me) = e_ErrorType.SUCCESS
    End Function

    ''' <summary>A refused PIN drops the pending command too.</summary>
    Public Overrides Sub GetModeResult(Result As e_ErrorType, Progmode As Boolean, AccessLevel As Byte, Testmode As Byte, Timeout As Byte)
        MyBase.GetModeResult(Result, Progmode, AccessLevel, Testmode, Timeout)
        If bWrongPin Then StateServiceRW = eStatePara.None
    End Sub

    Public Overrides Sub ServiceRequestResponseResult(Result As e_ErrorType, TelType As Byte, Cmd As UInt16, Para1 As Byte, Para2 As Byte, Data1 As Byte, Data2 As Byte, Data3 As Byte)
        MyBase.ServiceRequestResponseResult(Result, TelType, Cmd, Para1, Para2, Data1, Data2, Data3)
        If TelType = &H80 AndAlso Cmd = ServiceCmd(0) AndAlso Result = e_ErrorType.SUCCESS AndAlso Data1 = 0 Then StateServiceRW = eStatePara.WritingReady
    End Sub

    Public Overrides Sub ReadInfoNumbers_ID_Result(Result As e_ErrorType, ID As UShort, ByRef Contents() As clsInfoNumberContent)
        MyBase.ReadInfoNumbers_ID_Result(Result, ID, Contents)
        If ID = ID_K5_Identdata AndAlso StateHWParaRW = eStatePara.Writing AndAlso TransferReady(K5Identdata, False) Then
            If CheckIdentdata() Then
                myDataInterface.GetMode(Me)
            Else
                StateHWParaRW = eStatePara.Abort
                MessageStateHWParaRW = "Different Device detected!"
            End If
        End If
    End Sub

    Public Overrides Sub SetProgrammingModeResult(Result As e_ErrorType, Data As Byte)
        If Data = &H81 AndAlso Not Need_ProgMode_ON AndAlso StateServiceRW = eStatePara.Writing Then
            ProgMode_ON = False
            myDataInterface.ServiceK8Request(Me, &H0, ServiceCmd(0), CByte(ServiceCmd(1)), CByte(ServiceCmd(2)))
            Exit Sub
        End If
        If Data = &H81 AndAlso StateHWParaRW = eStatePara.Writing Then
            ProgMode_ON = Need_ProgMode_ON
            If ProgMode_ON Then
                Dim aContent As New List(Of clsInfoNumberContent)
                For Each item As clsViewItemInfonumber In K5HWParas.ViewItemInfonumber
                    If item.Writedata <> 32768 AndAlso item.Writedata <> item.Busdata Then
                        item.DataValid = False
                        aContent.Add(New clsInfoNumberContent With {.InfoNumber = item.InfoNumber, .Content = item.Writedata})
                    End If
                Next
                If aContent.Count > 0 Then
                    myDataInterface.WriteInfoNumbers_ID(Me, ID_K5_HWParas, aContent.ToArray)
                Else
                    Need_ProgMode_ON = False
                    myDataInterface.SetProgrammingMode(Me, False)
                End If
            Else
                StateHWParaRW = eStatePara.WritingReady
            End If
            Exit Sub
        End If
        MyBase.SetProgrammingModeResult(Result, Data)
    End Sub

    Public Overrides Sub WriteInfoNumbers_ID_Result(Result As e_ErrorType, ID As UShort, ByRef Contents() As clsInfoNumberContent)
        MyBase.WriteInfoNumbers_ID_Result(Result, ID, Contents)
        If ID = ID_K5_HWParas AndAlso Result = e_ErrorType.SUCCESS AndAlso TransferReady(K5HWParas, True) Then
            myDataInterface.ServiceK8Request(Me, &H4, 32788, 1, 0)
        End If
    End Sub

    ''' <summary>
    ''' IC40 frame: [1..2] actual and [3..4] set position in 0.1 %, [5] inputs, [6..7] analog input
    ''' in 0.01 mA, [8] outputs, [9] device and [10] operating status, [11..12] F-code,
    ''' [13..14] temperature in 0.1 °C (signed), [15] warning, [16] status bits; all little-endian.
    ''' </summary>
    Public Overrides Sub DataExchangeResult(Result As e_ErrorType, Data() As Byte)
        If Result <> e_ErrorType.SUCCESS OrElse IsNothing(Data) OrElse Data.Length < 17 Then Exit Sub
        With IC40Data
            .IstPos = (Data(1) + 256 * Data(2)) / 10
            .SollPos = (Data(3) + 256 * Data(4)) / 10
            .Inputs = Data(5)
            .AnaIn = (Data(6) + 256 * Data(7)) / 100
            .Outputs = Data(8)
            .StatusGeraet = Data(9)
            .StatusBetrieb = Data(10)
            .FCode = Data(11) + 256 * Data(12)
            .Temperature = BitConverter.ToInt16(Data, 13) / 10
            .Warning = Data(15)
            .StatusBits = Data(16)
            .DataValid = True
        End With
    End Sub
End Class
