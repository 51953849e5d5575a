Public Class clsDeviceBCU460
    Inherits BCU560.clsDeviceBCU560

    ''' <summary>
    ''' The status frame of this device also carries its temperature (bytes 34 and 35).
    ''' </summary>
    Shadows Class clsK1Data
        Inherits BCU560.clsDeviceBCU560.clsK1Data
        Public Temperatur As Int16
    End Class

    Public Shadows Property K1Data As clsK1Data
        Get
            Return MyBase.K1Data
        End Get
        Set(value As clsK1Data)
            MyBase.K1Data = value
        End Set
    End Property
    ''' <summary>
    ''' One 24-byte history record as streamed under ID 4: the base record plus main voltage and
    ''' temperature.
    ''' </summary>
    Shadows Class clsK9_Hist_Stream
        Inherits BCU560.clsDeviceBCU560.clsK9_Hist_Stream
        Public MainVoltage As UInt16
        Public Temperatur As Int16

        Public Overrides Sub clear()
            MyBase.clear()
            MainVoltage = 0
            Temperatur = 0
        End Sub
    End Class

    ''' <summary>
    ''' The base's record array; New fills it with this device's records.
    ''' </summary>
    Public Shadows ReadOnly Property K9_Hist_Stream As clsK9_Hist_Stream()
        Get
            Return MyBase.K9_Hist_Stream
        End Get
    End Property

    Public Shadows Enum Listtag
        HWParas = 1
        Paras
        UserStat
        UserCounter
        Stat
        StatCounter
        History
        KdName
        PIN
        PowerStat
        Idendata
        OutputModulParas
        InterfaceParas
        FeatureParas
        MaxValue
        TimeCnt
        OutputCounter
        UserMaxValue
        UserTimeCnt
        UserOutputCounter
    End Enum
    ''' <summary>
    ''' The base list plus the item's WS write access and its form field.
    ''' </summary>
    Shadows Class clsListInfonumbers
        Inherits BCU560.clsDeviceBCU560.clsListInfonumbers

        Public Shadows Sub InitViewItem(ndx As Integer, ByVal aInfoNr As UInt16, ByVal aDataType As Byte, _
                                ByVal aGain As Double, ByVal aOffset As Double, ByVal aMinlimit As Double, ByVal aMaxlimit As Double, _
                                ByVal aVisuPara1 As UInt16, ByVal aVisuPara2 As UInt16, Optional ByVal aWriteAccess As UInt16 = 0)
            Dim i As Integer
            MyBase.InitViewItem(ndx, aInfoNr, aDataType, aGain, aOffset, aMinlimit, aMaxlimit, aVisuPara1, aVisuPara2)
            ' The slot that the base has updated or filled; none when the list had no free slot.
            i = GetIndex(aInfoNr)
            If i >= 0 Then ViewItemInfonumber(i).WriteAccess = aWriteAccess
        End Sub
        ''' <summary>
        ''' Sets a slot by position with a value from file. DataValid is False when the value is
        ''' 32768; Busdata and Userdata are set only when the slot is created, so a value read from
        ''' the device stays until a differing file value replaces it.
        ''' </summary>
        Public Overrides Sub InitViewItem1(ndx As Integer, ByVal aInfoNr As UInt16, ByVal busdata As UInt16)
            If (ndx <= ViewItemInfonumber.Length - 1) Then
                If IsNothing(ViewItemInfonumber(ndx)) Then
                    ViewItemInfonumber(ndx) = New clsViewItemInfonumber
                    ViewItemInfonumber(ndx).Busdata = 32768
                    ViewItemInfonumber(ndx).Userdata = 32768
                End If
                ViewItemInfonumber(ndx).InfoNumber = aInfoNr
                ViewItemInfonumber(ndx).ProjectData = busdata
                ViewItemInfonumber(ndx).Writedata = 32768
                ViewItemInfonumber(ndx).DataValid = If(busdata = 32768, False, True)
            End If
        End Sub
        ''' <summary>
        ''' Binds the item at position ndx to its form field; aType 1 is a TextBox, 2 a ComboBox.
        ''' </summary>
        Public Sub setControl(ByVal ndx As Integer, ByVal aControl As Control, ByVal aType As UInt16)
            ViewItemInfonumber(ndx).control = aControl
            ViewItemInfonumber(ndx).controlType = aType
        End Sub
        Public Function getControl(ByVal ndx As UInt16) As Control
            Return ViewItemInfonumber(ndx).control
        End Function
        Public Function getControlType(ByVal ndx As UInt16) As UInt16
            Return ViewItemInfonumber(ndx).controlType
        End Function
    End Class


    Public Shadows Const AnzParas As Integer = 58
    Public Shadows Const AnzHWParas As Integer = 4
    ''' <summary>
    ''' Sum of the four parameter areas and AnzHWParas (58 + 5 + 22 + 6 + 4), the number of value
    ''' lines a file can hold.
    ''' </summary>
    Public Shadows Const AnzMaxParas As Integer = 95

    Public MaxValueEdit As clsListEditVisuItems
    Public TimeCntEdit As clsListEditVisuItems
    Public OutputCounterEdit As clsListEditVisuItems
    Public UserMaxValueEdit As clsListEditVisuItems
    Public UserTimeCntEdit As clsListEditVisuItems
    Public UserOutputCounterEdit As clsListEditVisuItems
    Public OutputModulCounterEdit As clsListEditVisuItems

    Public K5OutputModulParas As clsListInfonumbers
    Public K5InterfaceParas As clsListInfonumbers
    Public K5FeatureParas As clsListInfonumbers
    Public K5MaxValue As clsListInfonumbers
    Public K5TimeCnt As clsListInfonumbers
    Public K5OutputCounter As clsListInfonumbers
    Public K5UserMaxValue As clsListInfonumbers
    Public K5UserTimeCnt As clsListInfonumbers
    Public K5UserOutputCounter As clsListInfonumbers

    ''' <summary>
    ''' The output module counters are the base's power module statistics list (ID 5).
    ''' </summary>
    Public Property K5StatOutputModulCounter As clsListInfonumbers
        Get
            Return K5PowerModulStat
        End Get
        Set(value As clsListInfonumbers)
            K5PowerModulStat = value
        End Set
    End Property

    Public Shadows Property K5History As clsListInfonumbers
        Get
            Return MyBase.K5History
        End Get
        Set(value As clsListInfonumbers)
            MyBase.K5History = value
        End Set
    End Property
    Public Shadows Property K5KundenName As clsListInfonumbers
        Get
            Return MyBase.K5KundenName
        End Get
        Set(value As clsListInfonumbers)
            MyBase.K5KundenName = value
        End Set
    End Property
    Public Shadows Property K5PIN As clsListInfonumbers
        Get
            Return MyBase.K5PIN
        End Get
        Set(value As clsListInfonumbers)
            MyBase.K5PIN = value
        End Set
    End Property
    Public Shadows Property K5HWParas As clsListInfonumbers
        Get
            Return MyBase.K5HWParas
        End Get
        Set(value As clsListInfonumbers)
            MyBase.K5HWParas = value
        End Set
    End Property

    Public Const ID_K5_TimeCnt As Integer = 13
    Public Const ID_K5_UserMaxValue As Integer = 14
    Public Const ID_K5_MaxValue As Integer = 15
    Public Const ID_K5_UserTimeCnt As Integer = 16
    Public Const ID_K5_OutputCounter As Integer = 17
    Public Const ID_K5_UserOutputCounter As Integer = 18
    Public Const ID_K5_OutputModulParas As Integer = 22
    Public Const ID_K5_InterfaceParas As Integer = 23
    Public Const ID_K5_FeatureParas As Integer = 24
    ''' <summary>
    ''' The K10 write stream of the passphrase.
    ''' </summary>
    Public Const ID_K10_Passphrase As Integer = 1

    Dim K9StreamLen As New Dictionary(Of UInt16, UInt16)
    Dim K9StreamReady As New Dictionary(Of UInt16, Boolean)
    Dim K9ReadAfterStream As New Dictionary(Of UInt16, Boolean)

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
        WaitForWriting
    End Enum
    ''' <summary>
    ''' The WS login of the form, in the order of cbBxWSLoginUser; compared with an item's
    ''' WriteAccess.
    ''' </summary>
    Enum eStateWSPara
        Standard = 0
        WS_ExperteActive = 1
        WS_ServiceActive = 2
    End Enum
    Enum e_Geraeteart
        Bo = 0
        Coil = 1
        CoilNs = 2
    End Enum
    Public StateParaOutputModulRW As eStatePara = eStatePara.None
    Public MessageStateParaOutputModulRW As String = ""
    Public StateParaInterfaceRW As eStatePara = eStatePara.None
    Public MessageStateParaInterfaceRW As String = ""
    Public StateParaFeatureRW As eStatePara = eStatePara.None
    Public MessageStateParaFeatureRW As String = ""
    Public StatePassphraseRW As eStatePara = eStatePara.None
    Public MessageStatePassphraseRW As String = ""
    Public StateWSPINRW As eStateWSPara = eStateWSPara.Standard
    ''' <summary>
    ''' Set by the form while a parameter write runs; cleared when the write chain ends.
    ''' </summary>
    Public wrtParaActive As Boolean = False
    Public costumizeVariant As Integer
    Public K9_Passphrase() As Char = New Char() {}
    Dim Passphrase As String = ""

    ''' <summary>
    ''' File layout: a "[Parameter]" line, then "infonumber;value" lines, then "[HWParas]" with its
    ''' lines, then "[END]". Returns 1 on success and 0 on any error.
    ''' </summary>
    Public Overrides Function LoadContent(Filename As String) As e_ErrorType   'load data from file
        Dim i As Integer
        Dim idxstart As Integer
        Dim idxEnd As Integer
        Dim ParaLine As String
        Dim ncontent() As String
        Dim infonumber As UInt16
        Dim busdata As UInt16

        Dim lines As New List(Of String)
        Try
            Dim fStream As FileStream
            Dim reader As StreamReader
            fStream = New FileStream(Filename, FileMode.Open, FileAccess.Read)
            reader = New StreamReader(fStream)
            While reader.Peek <> -1
                lines.Add(reader.ReadLine)
            End While
            reader.Close()

            LoadArea(lines, "[Parameter]", "[OutputModulParas]", K5Paras, AnzParas, Listtag.Paras)
            LoadArea(lines, "[OutputModulParas]", "[InterfaceParas]", K5OutputModulParas, 5, Listtag.OutputModulParas)
            LoadArea(lines, "[InterfaceParas]", "[FeatureParas]", K5InterfaceParas, 22, Listtag.InterfaceParas)
            LoadArea(lines, "[FeatureParas]", "[HWParas]", K5FeatureParas, 6, Listtag.FeatureParas)
            LoadArea(lines, "[HWParas]", "[END]", K5HWParas, AnzHWParas, Listtag.HWParas)
            ' Called only after the hardware parameters are loaded, because the string is built
            ' from their ProjectData.
            Identification.HWConfigStr = BuildHWConfigStr()
        Catch Except As Exception
            MessageBox.Show("Error during loadcontent " & Except.Message)
            Return 0
        End Try
        Return 1
    End Function
    ''' <summary>
    ''' A list that the form has made keeps its size (57 or 58 application parameters, by
    ''' firmware); a missing one is made with anz slots. Values go into slots by line position, not
    ''' by infonumber, and lines beyond the list size are skipped by InitViewItem1.
    ''' </summary>
    Private Sub LoadArea(ByVal lines As List(Of String), ByVal head As String, ByVal nextHead As String, ByRef aList As clsListInfonumbers, ByVal anz As Integer, ByVal tag As Listtag)
        Dim ncontent() As String
        Dim idxstart As Integer = lines.IndexOf(head)
        Dim idxEnd As Integer = lines.IndexOf(nextHead)
        If IsNothing(aList) Then
            Init_ListInfonumbers(aList, anz, tag)
        End If
        For i As Integer = idxstart + 1 To idxEnd - 1
            ncontent = Split(lines(i), ";", 2)
            aList.InitViewItem1(i - (idxstart + 1), ncontent(0), ncontent(1))
            aList.ProjectdataLoaded = True
        Next
    End Sub
    Public Overrides Function SaveContent(Filename As String) As e_ErrorType   'save data to file
        Dim strCont(), tmpCont() As String

        Try
            ' The file is created empty if missing, so ReadAllLines does not fail.
            If Not File.Exists(Filename) Then
                Dim fs As FileStream = File.Create(Filename)
                fs.Close()
            End If

            ReDim strCont(0)

            WriteDEVvalue(K5Paras, strCont, "[Parameter]")
            WriteDEVvalue(K5OutputModulParas, strCont, "[OutputModulParas]")
            WriteDEVvalue(K5InterfaceParas, strCont, "[InterfaceParas]")
            WriteDEVvalue(K5FeatureParas, strCont, "[FeatureParas]")
            WriteDEVvalue(K5HWParas, strCont, "[HWParas]")

            strCont(strCont.Length - 1) = "[END]"
            tmpCont = System.IO.File.ReadAllLines(Filename)
            ' An existing file is overwritten whenever its lines differ from the new content.
            If Not tmpCont.SequenceEqual(strCont) Then
                System.IO.File.WriteAllLines(Filename, strCont)
            End If
        Catch Except As Exception
            MessageBox.Show("Error during savecontent " & Except.Message)
            Return 0
        End Try
        Return 1
    End Function
    ''' <summary>
    ''' strCont always ends in one free slot. Each value is written into it and the array then grows
    ''' by one, and SaveContent puts "[END]" into the last free slot. The value is the one the
    ''' dialog set for writing, else the base's (the device value, else the file value).
    ''' </summary>
    Private Sub WriteDEVvalue(ByVal K5Data As clsListInfonumbers, ByRef strCont() As String, ByVal paraArea As String)
        ' AnzMaxParas 95 plus five section headers plus "[END]" gives 101 lines. A header is added
        ' only while the content is shorter than that.
        If (strCont.Length < AnzMaxParas + 5 + 1) Then
            strCont(strCont.Length - 1) = paraArea
            ReDim Preserve strCont(strCont.Length)
        End If

        If Not IsNothing(K5Data) Then
            For i = 0 To K5Data.ViewItemInfonumber.Length - 1
                If K5Data.ViewItemInfonumber(i).DataValid Then
                    With K5Data.ViewItemInfonumber(i)
                        strCont(strCont.Length - 1) = If(.Writedata = 32768, GetContent(K5Data, i), .InfoNumber & ";" & .Writedata)
                    End With
                    ReDim Preserve strCont(strCont.Length)
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' The base's check plus the three other parameter areas.
    ''' </summary>
    Public Overrides Function CompareContent() As Boolean
        Dim Ok As Boolean = True

        CompareMyContent(K5OutputModulParas, Ok)
        CompareMyContent(K5InterfaceParas, Ok)
        CompareMyContent(K5FeatureParas, Ok)
        Return MyBase.CompareContent() And Ok
    End Function

    ''' <summary>
    ''' The base's empty list, as a list of this device.
    ''' </summary>
    Public Overrides Sub Init_ListInfonumbers(ByRef aList As BCU560.clsDeviceBCU560.clsListInfonumbers, ByVal anz As UInt16, ByVal LstTag As BCU560.clsDeviceBCU560.Listtag)
        MyBase.Init_ListInfonumbers(aList, anz, LstTag)
        aList = New clsListInfonumbers With {.tag = aList.tag, .ViewItemInfonumber = aList.ViewItemInfonumber}
    End Sub

    Sub New()
        Dim hist(MyBase.K9_Hist_Stream.Length - 1) As clsK9_Hist_Stream
        For i As Integer = 0 To hist.Length - 1
            hist(i) = New clsK9_Hist_Stream
        Next
        MyBase.K9_Hist_Stream = hist
        ' The form switches the host's K1 logging through LogData.K1Data(0).
        LogData = New clsLogData With {.K1Data = New List(Of Integer) From {0}}
    End Sub

    ''' <summary>
    ''' The form sets Need_Accesslevel before and marks each area to write WaitForWriting after
    ''' this call; SetProgrammingModeResult then writes those areas one after another.
    ''' </summary>
    Public Shadows Function StartWriteParas() As eStatePara
        Need_ProgMode_ON = True
        If StartReadInfoNrList(K5Identdata, ID_K5_Identdata, "") Then
            Return eStatePara.Writing
        End If
        MessageStateParaRW = "Error reading Ident-data"
        Return eStatePara.Abort
    End Function

    ''' <summary>
    ''' The passphrase goes to K10 stream ID_K10_Passphrase, at the access level the caller set.
    ''' </summary>
    Public Function Startwritepassphrase(ByVal aPassphrase As String) As Boolean
        Passphrase = aPassphrase
        Need_ProgMode_ON = True
        If StartReadInfoNrList(K5Identdata, ID_K5_Identdata, "") Then
            StatePassphraseRW = eStatePara.Writing
            Return True
        End If
        StatePassphraseRW = eStatePara.Abort
        MessageStatePassphraseRW = "Error reading Ident-data"
        Return False
    End Function

    Public Function StartReadOutputModulParas() As Boolean
        Dim retVal As Boolean = StartReadInfoNrList(K5OutputModulParas, ID_K5_OutputModulParas, "")
        StateParaOutputModulRW = If(retVal, eStatePara.Reading, eStatePara.Abort)
        If Not retVal Then MessageStateParaOutputModulRW = "Error in StartReadOutputModulParas"
        Return retVal
    End Function

    Public Function StartReadInterfaceParas() As Boolean
        Dim retVal As Boolean = StartReadInfoNrList(K5InterfaceParas, ID_K5_InterfaceParas, "")
        StateParaInterfaceRW = If(retVal, eStatePara.Reading, eStatePara.Abort)
        If Not retVal Then MessageStateParaInterfaceRW = "Error in StartReadInterfaceParas"
        Return retVal
    End Function

    Public Function StartReadFeatureParas() As Boolean
        Dim retVal As Boolean = StartReadInfoNrList(K5FeatureParas, ID_K5_FeatureParas, "")
        StateParaFeatureRW = If(retVal, eStatePara.Reading, eStatePara.Abort)
        If Not retVal Then MessageStateParaFeatureRW = "Error in StartReadFeatureParas"
        Return retVal
    End Function

    Public Function StartReadPinValues() As Boolean
        Dim retVal As Boolean = StartReadInfoNrList(K5PIN, ID_K5_PIN, "")
        StatePINRW = If(retVal, eStatePara.Reading, eStatePara.Abort)
        If Not retVal Then MessageStatePINRW = "Error in StartReadPinValues"
        Return retVal
    End Function

    ''' <summary>
    ''' The info numbers of each parameter area, in the order of the form's fields. Paras holds the
    ''' last one (4684) only when the list has room for it (58 items, firmware 21001040).
    ''' </summary>
    Private Shared ReadOnly InfoNrParas() As UInt16 = {519, 3110, 3111, 3114, 3116, 3117, 3118, 3121, 3122, 3126, 3127, 3128, 3129, 3130, 3131, 3136, 3137, 3139, 3140, 3143,
        3802, 3807, 3811, 3812, 3813, 3816, 3820, 3822, 3825, 4248, 4249, 4250, 4312, 4315, 4317, 4318, 4319, 4327, 4328, 4354,
        4563, 4564, 4565, 4566, 4567, 4568, 4569, 4570, 4571, 4572, 4573, 4574, 4577, 4669, 5401, 5402, 5403, 4684}
    Private Shared ReadOnly InfoNrOutputModulParas() As UInt16 = {4555, 4556, 4557, 4558, 4668}
    Private Shared ReadOnly InfoNrInterfaceParas() As UInt16 = {4246, 3810, 2650, 2651, 2652, 2653, 2654, 2655, 2656, 2657, 2658, 2659, 2666, 2667, 2668, 2669, 2750, 2751, 2752, 2753, 2754, 2755}
    Private Shared ReadOnly InfoNrFeatureParas() As UInt16 = {3827, 3165, 4561, 4562, 5200, 5201}

    ''' <summary>
    ''' Fills a parameter list with the info numbers of its area. Every value is a plain 16-bit
    ''' number (the form scales it); the application parameters may be changed at the WS expert
    ''' login, the interface parameters at the WS service login, the others only by role.
    ''' </summary>
    Public Sub setInfoNrData(ByVal area As e_ParameterArea, ByRef aList As clsListInfonumbers)
        Dim numbers() As UInt16
        Dim access As eStateWSPara = eStateWSPara.WS_ServiceActive
        Select Case area
            Case e_ParameterArea.APPLICATION_PARAMETER
                numbers = InfoNrParas
                access = eStateWSPara.WS_ExperteActive
            Case e_ParameterArea.OUTPUTMODUL_PARAMETER
                numbers = InfoNrOutputModulParas
            Case e_ParameterArea.INTERFACE_PARAMETER
                numbers = InfoNrInterfaceParas
            Case Else
                numbers = InfoNrFeatureParas
        End Select
        For i As Integer = 0 To Math.Min(numbers.Length, aList.getanz) - 1
            aList.InitViewItem(i, numbers(i), 2, 1, 0, 0, 65535, 4, 0, access)
        Next
    End Sub

    ''' <summary>
    ''' Offline (catalogue device): the values set in the form become the project's and the
    ''' device's data, as if they had been read.
    ''' </summary>
    Public Sub ConvertLoadedDataOff(ByRef aList As clsListInfonumbers)
        For i As Integer = 0 To aList.getanz - 1
            With aList.ViewItemInfonumber(i)
                If .Writedata <> 32768 Then
                    .ProjectData = .Writedata
                    .Busdata = .Writedata
                    .Userdata = aList.ConvertDataType(.Busdata, .DataType) * .Gain + .Offset
                    .DataValid = True
                End If
            End With
        Next
    End Sub

    ''' <summary>
    ''' The licence check: the dongle number the device holds (info number 427) must be the
    ''' logged-in key's user id and be written unchanged.
    ''' </summary>
    Public Function validDongleAccess() As Boolean
        If IsNothing(K5HWParas) Then Return False
        Dim ndx As Integer = K5HWParas.GetIndex(e_InfoNumbers_ID.DongleNo)
        If ndx < 0 Or Key_Type = e_Key_Typ.none Or Key_UserID = 0 Then Return False
        With K5HWParas.ViewItemInfonumber(ndx)
            Return .DataValid And .Busdata = Key_UserID And .Writedata = Key_UserID
        End With
    End Function

    ''' <summary>
    ''' Clearing DataValid lets TransferReady wait for the device to confirm the PIN. prepareData
    ''' sends it only if Writedata differs from Busdata.
    ''' </summary>
    Public Shadows Function StartWritePIN(ByRef iPIN As UInt16, Optional ByVal ndx As Integer = 0) As Boolean
        ' The other PIN values are written unchanged, so only this one is sent.
        For i As Integer = 0 To K5PIN.getanz - 1
            K5PIN.ViewItemInfonumber(i).Writedata = K5PIN.ViewItemInfonumber(i).Busdata
        Next
        K5PIN.ViewItemInfonumber(ndx).Writedata = iPIN
        K5PIN.ViewItemInfonumber(ndx).DataValid = False
        Need_ProgMode_ON = True
        Need_Accesslevel = 10
        If StartReadInfoNrList(K5Identdata, ID_K5_Identdata, "") Then
            StatePINRW = eStatePara.Writing
        Else
            StatePINRW = eStatePara.Abort
            MessageStatePINRW = "Error reading Ident-data"
        End If
    End Function

    ''' <summary>
    ''' Four parts: the counters (stream 18, then the statistics bits of stream 3), the extreme
    ''' values (26), the time counters (16) and the output counters (20). A part whose stream has
    ''' already listed its info numbers is read directly.
    ''' </summary>
    Public Overrides Function StartReadCompleteUserStat() As Boolean
        Dim bOk As Boolean

        StateUserStatRW = eStatePara.None
        For i = 0 To K5UserStat.getanz - 1
            K5UserStat.ViewItemInfonumber(i).DataValid = False
        Next
        StateStatCompleteUserStat = If(GetK9_Counter_Stream_Status(e_StreamingIds.Kundenstati), eStateStat.ReadingCounter, eStateStat.StreamingCounter)
        bOk = StartReadCounter(e_StreamingIds.Kundenstati)
        bOk = bOk And StartReadCounter(e_StreamingIds.Kundenextremwerte)
        bOk = bOk And StartReadCounter(e_StreamingIds.Kundencounter)
        bOk = bOk And StartReadCounter(e_StreamingIds.Kundenoutputs)
        If Not bOk Then StateStatCompleteUserStat = eStateStat.None
        Return bOk
    End Function

    ''' <summary>
    ''' The same four parts for the device statistics: streams 17, 25, 15 and 19.
    ''' </summary>
    Public Overrides Function StartReadCompleteRalravioStat() As Boolean
        Dim bOk As Boolean

        For i = 0 To K5Stat.getanz - 1
            K5Stat.ViewItemInfonumber(i).DataValid = False
        Next
        StateStatCompleteRalravioStat = If(GetK9_Counter_Stream_Status(e_StreamingIds.Kromstati), eStateStat.ReadingCounter, eStateStat.StreamingCounter)
        bOk = StartReadCounter(e_StreamingIds.Kromstati)
        bOk = bOk And StartReadCounter(e_StreamingIds.Kromextremwerte)
        bOk = bOk And StartReadCounter(e_StreamingIds.Kromcounter)
        bOk = bOk And StartReadCounter(e_StreamingIds.Kromoutputs)
        If Not bOk Then StateStatCompleteRalravioStat = eStateStat.None
        Return bOk
    End Function

    ''' <summary>
    ''' The counter list that a stream fills, and the K5 ID it is read under.
    ''' </summary>
    Private Function CounterList(ByVal StreamID As UInt16, ByRef ID As Integer) As clsListInfonumbers
        Select Case StreamID
            Case e_StreamingIds.Kromcounter
                ID = ID_K5_TimeCnt : Return K5TimeCnt
            Case e_StreamingIds.Kundencounter
                ID = ID_K5_UserTimeCnt : Return K5UserTimeCnt
            Case e_StreamingIds.Kromstati
                ID = ID_K5_StatCounter : Return K5StatCounter
            Case e_StreamingIds.Kundenstati
                ID = ID_K5_UserCounter : Return K5UserCounter
            Case e_StreamingIds.Kromoutputs
                ID = ID_K5_OutputCounter : Return K5OutputCounter
            Case e_StreamingIds.Kundenoutputs
                ID = ID_K5_UserOutputCounter : Return K5UserOutputCounter
            Case e_StreamingIds.Kromextremwerte
                ID = ID_K5_MaxValue : Return K5MaxValue
            Case e_StreamingIds.Kundenextremwerte
                ID = ID_K5_UserMaxValue : Return K5UserMaxValue
        End Select
        Return Nothing
    End Function

    ''' <summary>
    ''' Reads the values of a counter list; a list not yet streamed is streamed first, and its end
    ''' in ReadK9_1_ResponseResult starts the read.
    ''' </summary>
    Public Function StartReadCounter(ByVal StreamID As UInt16) As Boolean
        Dim id As Integer
        Dim aList As clsListInfonumbers = CounterList(StreamID, id)
        If GetK9_Counter_Stream_Status(StreamID) Then
            Return StartReadInfoNrList(aList, id, "Error in StartReadCounter")
        End If
        K9ReadAfterStream(StreamID) = True
        Return StartStreamCounter(StreamID)
    End Function
    ''' <summary>
    ''' The reset needs the access level the form has set, but not programming mode. GetMode starts
    ''' the login, and SetProgrammingModeResult then sends service &amp;HB52.
    ''' </summary>
    Public Overrides Function StartResetUserStat() As Boolean
        Need_ProgMode_ON = False
        myDataInterface.GetMode(Me)
        StateUserStatRW = eStatePara.Writing
        Return True
    End Function
    ''' <summary>
    ''' Same path for the device statistics, ending with service &amp;H8017.
    ''' </summary>
    Public Function StartResetStat() As Boolean
        Need_ProgMode_ON = False
        myDataInterface.GetMode(Me)
        StateStatRW = eStatePara.Writing
        Return True
    End Function
    ''' <summary>
    ''' ReadK9_0 asks for the stream's length; the ready flag is cleared so that
    ''' GetK9_Counter_Stream_Status reports False until this stream has ended again.
    ''' </summary>
    Public Overrides Function StartStreamCounter(ByVal StreamID As UInt16) As Boolean
        K9StreamReady(StreamID) = False
        Return myDataInterface.ReadK9_0(Me, StreamID) = e_ErrorType.SUCCESS
    End Function
    ''' <summary>
    ''' Records are cleared before the request, so the ready check waits for fresh data.
    ''' </summary>
    Public Overrides Function StartStreamHistory() As Boolean
        Dim i As UInt16
        Dim ret As Boolean
        For i = 0 To 9
            K9_Hist_Stream(i).Input = 0
            K9_Hist_Stream(i).Diag = 0
            K9_Hist_Stream(i).uError = 0
            K9_Hist_Stream(i).Std = 0
            K9_Hist_Stream(i).ECode_L = 0
            K9_Hist_Stream(i).ECode_s = 0
            K9_Hist_Stream(i).uStep = 0
            K9_Hist_Stream(i).MainVoltage = 0
            K9_Hist_Stream(i).Temperatur = 0
            K9_Hist_Stream(i).valid = False
        Next
        ret = myDataInterface.ReadK9_1(Me, 4, 0, 24, 240) = e_ErrorType.SUCCESS
        Return ret
    End Function
    ''' <summary>
    ''' Same path as the user statistics reset, ending with service &amp;HB65.
    ''' </summary>
    Public Overrides Function StartResetHistory() As Boolean
        Need_ProgMode_ON = False
        myDataInterface.GetMode(Me)
        StateHistRW = eStatePara.Writing
        Return True
    End Function

    ''' <summary>
    ''' The output module counters: two info numbers (high and low word) per output.
    ''' </summary>
    Public Overrides Function StartReadPowermodulStat() As Boolean
        If K5StatOutputModulCounter.getanz = 0 Then
            For Each nr As UInt16 In New UInt16() {3896, 3898, 3900, 4348, 3924, 3908, 3914, 3916, 3918}
                K5StatOutputModulCounter.AddViewItem(nr, 2, 1, 0, 0, 65535, 5, 0)
                K5StatOutputModulCounter.AddViewItem(nr + 1, 2, 1, 0, 0, 65535, 5, 0)
            Next
        End If
        Return StartReadInfoNrList(K5StatOutputModulCounter, 5, "Error in StartReadK5StatOutputModulCounter")
    End Function

    ''' <summary>
    ''' The base decodes the frame and goes on with (or aborts) the name, PIN, parameter and
    ''' hardware writes. Here the temperature is added, and the parameter areas that wait for
    ''' their write and the passphrase write are resumed or aborted on the same COM access check.
    ''' </summary>
    Public Overrides Sub DataExchangeResult(ByVal Result As Types.e_ErrorType, ByVal Data() As Byte)
        Dim tmp As String = "COM-Access to Device denied!"
        Dim baseWrites As Boolean = (StateKdNameRW = eStatePara.Writing) Or (StateParaRW = eStatePara.Writing) Or _
                (StatePINRW = eStatePara.Writing) Or (StateHWParaRW = eStatePara.Writing)
        Dim areaWrites As Boolean = AreaWaiting() Or (StatePassphraseRW = eStatePara.Writing)

        MyBase.DataExchangeResult(Result, Data)
        If Not K1Data.DataValid Then Exit Sub
        ' The device temperature follows as a signed 16-bit value, high byte first.
        If Data.Length >= 36 Then K1Data.Temperatur = BitConverter.ToInt16(New Byte() {Data(35), Data(34)}, 0)

        If baseWrites Or areaWrites Then
            If Not COM_access(myDataInterface.GetInterfaceType, K1Data.StatusCom) Then
                AbortWriting(tmp)
            ElseIf Not baseWrites Then
                myDataInterface.GetMode(Me)
            End If
        End If
    End Sub
    Public Overrides Sub SetProgrammingModeResult(ByVal Result As Types.e_ErrorType, ByVal Data As Byte)
        Dim numbers(0) As clsInfoNumberContent

        ' Only the &H81 answer drives the state machine. Any other code leaves every state
        ' unchanged.
        If Data = &H81 Then

            ' The requested mode is taken as current once acknowledged. From here on,
            ' Need_ProgMode_ON decides whether this call ends a write or a reset, or starts
            ' sending data.
            ProgMode_ON = Need_ProgMode_ON
            If Not ProgMode_ON Then
                ' Reset requests run with programming mode off. The service request is sent once
                ' the mode acknowledgement arrives, and the reset ends in
                ' ServiceRequestResponseResult.
                If StateUserStatRW = eStatePara.Writing Then
                    myDataInterface.ServiceK8Request(Me, &H0, &HB52, &H0, &H0)
                Else
                    If StateHistRW = eStatePara.Writing Then
                        myDataInterface.ServiceK8Request(Me, &H0, &HB65, &H0, &H0)
                    ElseIf StateStatRW = eStatePara.Writing Then
                        myDataInterface.ServiceK8Request(Me, &H4, &H8017, &H0, &H0)
                    Else
                        wrtParaActive = False
                        If StateParaRW = eStatePara.Writing Then StateParaRW = eStatePara.WritingReady
                        If StateHWParaRW = eStatePara.Writing Then StateHWParaRW = eStatePara.WritingReady
                        If StatePINRW = eStatePara.Writing Then StatePINRW = eStatePara.WritingReady
                        If StateKdNameRW = eStatePara.Writing Then StateKdNameRW = eStatePara.WritingReady
                        If StatePassphraseRW = eStatePara.Writing Then StatePassphraseRW = eStatePara.WritingReady
                    End If

                End If
            Else
                ' On InterfaceTyp 1, a PIN or parameter write pauses in EthernetRequest until some
                ' other code sets Ethernet_OK. Because the first block has already turned Writing
                ' into EthernetRequest, nothing is sent on the call that makes the switch.
                If InterfaceTyp = 1 Then
                    If StatePINRW = eStatePara.Writing Then StatePINRW = eStatePara.EthernetRequest
                    If StatePINRW = eStatePara.Ethernet_OK Then StatePINRW = eStatePara.Writing

                End If


                ' Only one list is written per acknowledgement, in the priority name, PIN,
                ' parameters, hardware parameters, passphrase. A list with no changes leaves
                ' programming mode immediately, which ends that write.
                If StateKdNameRW = eStatePara.Writing Then
                    prepareData(K5KundenName, numbers)
                    If numbers.Length > 0 Then
                        myDataInterface.WriteInfoNumbers_ID(Me, ID_K5_KundenName, numbers)
                    Else
                        Need_ProgMode_ON = False
                        myDataInterface.SetProgrammingMode(Me, Need_ProgMode_ON)
                    End If
                Else
                    If StatePINRW = eStatePara.Writing Then
                        prepareData(K5PIN, numbers)
                        If numbers.Length > 0 Then
                            myDataInterface.WriteInfoNumbers_ID(Me, ID_K5_PIN, numbers)
                        Else
                            Need_ProgMode_ON = False
                            myDataInterface.SetProgrammingMode(Me, Need_ProgMode_ON)
                        End If
                    Else
                        If AreaWaiting() Then
                            WriteNextArea()
                        Else
                            If StateHWParaRW = eStatePara.Writing Then
                                ' For hardware parameters, a single item carrying Key_UserID is
                                ' sent under ID_K5_Dongle just before the changed values. Its
                                ' write result sets StateHWParaRW back to Writing.
                                ReDim numbers(0)
                                numbers(0) = New clsInfoNumberContent
                                numbers(0).InfoNumber = &H1AB
                                numbers(0).Content = Key_UserID
                                myDataInterface.WriteInfoNumbers_ID(Me, ID_K5_Dongle, numbers)
                                ' numbers is passed ByRef, so prepareData replaces the array. When
                                ' nothing changed it becomes an empty array with Length 0.
                                prepareData(K5HWParas, numbers)
                                If numbers.Length > 0 Then
                                    myDataInterface.WriteInfoNumbers_ID(Me, ID_K5_HWParas, numbers)
                                Else
                                    Need_ProgMode_ON = False
                                    myDataInterface.SetProgrammingMode(Me, Need_ProgMode_ON)
                                End If
                            ElseIf StatePassphraseRW = eStatePara.Writing Then
                                myDataInterface.WriteK10_1(Me, ID_K10_Passphrase, 0, CUShort(Passphrase.Length), Passphrase, 16)
                            End If

                        End If
                    End If
                End If

            End If
        Else

        End If

    End Sub
    ''' <summary>
    ''' True while any of the four parameter areas waits for, or is in, a write.
    ''' </summary>
    Private Function AreaWaiting() As Boolean
        For Each st As eStatePara In New eStatePara() {StateParaRW, StateParaInterfaceRW, StateParaOutputModulRW, StateParaFeatureRW}
            If st = eStatePara.WaitForWriting Or st = eStatePara.Writing Or st = eStatePara.Ethernet_OK Then Return True
        Next
        Return False
    End Function

    ''' <summary>
    ''' Writes the next waiting area, in the order application, interface, output module, feature.
    ''' With none left programming mode is left, which ends the write.
    ''' </summary>
    Private Sub WriteNextArea()
        If WriteArea(StateParaRW, K5Paras, ID_K5_Paras) Then Exit Sub
        If WriteArea(StateParaInterfaceRW, K5InterfaceParas, ID_K5_InterfaceParas) Then Exit Sub
        If WriteArea(StateParaOutputModulRW, K5OutputModulParas, ID_K5_OutputModulParas) Then Exit Sub
        If WriteArea(StateParaFeatureRW, K5FeatureParas, ID_K5_FeatureParas) Then Exit Sub
        Need_ProgMode_ON = False
        Need_Accesslevel = 0
        myDataInterface.SetProgrammingMode(Me, Need_ProgMode_ON)
    End Sub

    ''' <summary>
    ''' On InterfaceTyp 1 an area pauses in EthernetRequest until the form confirms the device
    ''' (Ethernet_OK). An area with no changes is ready at once. True when a write was sent or the
    ''' chain waits for the confirmation.
    ''' </summary>
    Private Function WriteArea(ByRef state As eStatePara, ByVal aList As clsListInfonumbers, ByVal ID As Integer) As Boolean
        Dim numbers(0) As clsInfoNumberContent
        If state <> eStatePara.WaitForWriting And state <> eStatePara.Ethernet_OK And state <> eStatePara.Writing Then Return False
        If InterfaceTyp = 1 And state = eStatePara.WaitForWriting Then
            state = eStatePara.EthernetRequest
            Return True
        End If
        state = eStatePara.Writing
        prepareData(aList, numbers)
        If numbers.Length = 0 Then
            state = eStatePara.WritingReady
            Return False
        End If
        myDataInterface.WriteInfoNumbers_ID(Me, ID, numbers)
        Return True
    End Function

    ''' <summary>
    ''' Ends every parameter area write and the passphrase write that has not finished, with the
    ''' reason for the form.
    ''' </summary>
    Protected Overrides Sub AbortWriting(message As String)
        If StateParaRW = eStatePara.WaitForWriting Or StateParaRW = eStatePara.Writing Then StateParaRW = eStatePara.Abort : MessageStateParaRW = message
        If StateParaInterfaceRW = eStatePara.WaitForWriting Or StateParaInterfaceRW = eStatePara.Writing Then StateParaInterfaceRW = eStatePara.Abort : MessageStateParaInterfaceRW = message
        If StateParaOutputModulRW = eStatePara.WaitForWriting Or StateParaOutputModulRW = eStatePara.Writing Then StateParaOutputModulRW = eStatePara.Abort : MessageStateParaOutputModulRW = message
        If StateParaFeatureRW = eStatePara.WaitForWriting Or StateParaFeatureRW = eStatePara.Writing Then StateParaFeatureRW = eStatePara.Abort : MessageStateParaFeatureRW = message
        If StatePassphraseRW = eStatePara.Writing Then StatePassphraseRW = eStatePara.Abort : MessageStatePassphraseRW = message
        wrtParaActive = False
    End Sub

    ''' <summary>
    ''' The three other parameter areas and the counter lists; the ident data check also waits for
    ''' them. Everything else as in the base.
    ''' </summary>
    Public Overrides Sub ReadInfoNumbers_ID_Result(ByVal Result As Types.e_ErrorType, ByVal ID As UInt16, ByRef Contents() As Types.clsInfoNumberContent)
        If IsNothing(Contents) Then Exit Sub
        If Result <> e_ErrorType.SUCCESS Then Exit Sub
        Dim InfoNumberContents() As clsInfoNumberContent = Contents

        Select Case ID
            Case ID_K5_OutputModulParas
                SetInfoNumberToList(K5OutputModulParas, InfoNumberContents)
                If TransferReady(K5OutputModulParas, False) Then StateParaOutputModulRW = eStatePara.ReadingReady
            Case ID_K5_InterfaceParas
                SetInfoNumberToList(K5InterfaceParas, InfoNumberContents)
                If TransferReady(K5InterfaceParas, False) Then StateParaInterfaceRW = eStatePara.ReadingReady
            Case ID_K5_FeatureParas
                SetInfoNumberToList(K5FeatureParas, InfoNumberContents)
                If TransferReady(K5FeatureParas, False) Then StateParaFeatureRW = eStatePara.ReadingReady
            Case ID_K5_TimeCnt
                SetInfoNumberToList(K5TimeCnt, InfoNumberContents)
            Case ID_K5_UserTimeCnt
                SetInfoNumberToList(K5UserTimeCnt, InfoNumberContents)
            Case ID_K5_MaxValue
                SetInfoNumberToList(K5MaxValue, InfoNumberContents)
            Case ID_K5_UserMaxValue
                SetInfoNumberToList(K5UserMaxValue, InfoNumberContents)
            Case ID_K5_OutputCounter
                SetInfoNumberToList(K5OutputCounter, InfoNumberContents)
            Case ID_K5_UserOutputCounter
                SetInfoNumberToList(K5UserOutputCounter, InfoNumberContents)
            Case ID_K5_Identdata
                SetInfoNumberToList(K5Identdata, InfoNumberContents)
                If TransferReady(K5Identdata, False) Then
                    Dim bOK As Boolean
                    bOK = CheckIdentdata()
                    If (StateKdNameRW = eStatePara.Writing) Or _
                        AreaWaiting() Or _
                        (StatePINRW = eStatePara.Writing) Or _
                        (StateHWParaRW = eStatePara.Writing) Or _
                        (StatePassphraseRW = eStatePara.Writing) Then
                        If bOK = False Then
                            MessageBox.Show("Different Device detected!" & vbLf & "Please read out data.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                            AbortWriting("Different Device detected!")
                        End If
                        ' The data exchange request resumes the write. Its answer comes back
                        ' through DataExchangeResult, which runs the COM access check. K1Data is
                        ' marked invalid until that answer arrives.
                        If bOK Then
                            Dim b(1) As Byte

                            b = New Byte(1) {}
                            b(0) = 5
                            b(1) = &H1
                            K1Data.DataValid = False

                            myDataInterface.DataExchangeRequest(Me, &H1, b)
                        End If
                    End If
                End If
            Case Else
                MyBase.ReadInfoNumbers_ID_Result(Result, ID, Contents)
        End Select
    End Sub

    ''' <summary>
    ''' The three other parameter areas, checked as the base checks its lists: a confirmed area
    ''' goes on with its check value (&amp;H8004, Para1 3). Everything else as in the base.
    ''' </summary>
    Public Overrides Sub WriteInfoNumbers_ID_Result(ByVal Result As Types.e_ErrorType, ByVal ID As UInt16, ByRef Contents() As Types.clsInfoNumberContent)
        Dim aList As clsListInfonumbers
        Select Case ID
            Case ID_K5_OutputModulParas
                aList = K5OutputModulParas
            Case ID_K5_InterfaceParas
                aList = K5InterfaceParas
            Case ID_K5_FeatureParas
                aList = K5FeatureParas
            Case Else
                MyBase.WriteInfoNumbers_ID_Result(Result, ID, Contents)
                Exit Sub
        End Select
        If (IsNothing(Contents)) Or (Result <> e_ErrorType.SUCCESS) Then
            MessageBox.Show("Error Tel: " & Result.ToString)
            Exit Sub
        End If
        ' Nothing is stored when any item fails.
        For Each content As clsInfoNumberContent In Contents
            If content.Result <> e_ErrorType.SUCCESS Then
                MessageBox.Show("Error Tel: " & content.Result.ToString)
                Exit Sub
            End If
        Next
        SetInfoNumberToList(aList, Contents)
        If TransferReady(aList, True) Then myDataInterface.ServiceK8Request(Me, &H4, &H8004, &H3, &H0)
    End Sub

    ''' <summary>
    ''' A finished check value (&amp;H8006) ends the written area and the next waiting one follows;
    ''' &amp;H8017 resets the device statistics. Everything else as in the base.
    ''' </summary>
    Public Overrides Sub ServiceRequestResponseResult(ByVal Result As Types.e_ErrorType, ByVal TelType As Byte, ByVal Cmd As UInt16, ByVal Para1 As Byte, ByVal Para2 As Byte, ByVal Data1 As Byte, ByVal Data2 As Byte, ByVal Data3 As Byte)
        If Result <> e_ErrorType.SUCCESS Then Exit Sub

        If (TelType = &H84) And (Cmd = &H8006) And (Data1 = 0) Then
            ' A written area is ready; the next waiting one follows in the same programming mode.
            If StateParaRW = eStatePara.Writing Then StateParaRW = eStatePara.WritingReady
            If StateParaInterfaceRW = eStatePara.Writing Then StateParaInterfaceRW = eStatePara.WritingReady
            If StateParaOutputModulRW = eStatePara.Writing Then StateParaOutputModulRW = eStatePara.WritingReady
            If StateParaFeatureRW = eStatePara.Writing Then StateParaFeatureRW = eStatePara.WritingReady
            WriteNextArea()
        ElseIf (TelType = &H84) And (Cmd = &H8017) Then
            If Data1 = 1 Then
                myDataInterface.ServiceK8Request(Me, &H4, &H8017, Para1, &H1)
            End If
            If Data1 = 0 Then
                StateStatRW = eStatePara.WritingReady
                MessageStateStatRW = "Reset Statistics successfull"
                myDataInterface.RequestMode(Me, &H0, &H0, 0)
            End If
        Else
            MyBase.ServiceRequestResponseResult(Result, TelType, Cmd, Para1, Para2, Data1, Data2, Data3)
        End If
    End Sub
    ''' <summary>
    ''' The passphrase has been written and is held as the device's; programming mode is left.
    ''' </summary>
    Public Overrides Sub WriteK10_1_FSOE_Result(ByVal Result As Types.e_ErrorType, ByVal ID As UInt16, ByVal offset As UInt16, ByVal Anz As Byte)
        If Result <> e_ErrorType.SUCCESS Then AbortWriting("Error Tel: " & Result.ToString) Else K9_Passphrase = Passphrase.ToCharArray
        Need_ProgMode_ON = False
        Need_Accesslevel = 0
        myDataInterface.SetProgrammingMode(Me, Need_ProgMode_ON)
    End Sub
    Public Overrides Function GetK9_Counter_Stream_Status(ByVal StreamID As UInt16) As Boolean
        Return K9StreamReady.ContainsKey(StreamID) AndAlso K9StreamReady(StreamID)
    End Function

    ''' <summary>
    ''' The answer to ReadK9_0: the stream's length. The stream is then read in 4-byte chunks.
    ''' </summary>
    Public Overrides Sub ReadK9_0_FSOE_Result(ByVal Result As e_ErrorType, ByVal ID As UInt16, ByVal Len As UInt16, ByVal nn As Byte, ByVal access As Byte)
        If Result <> e_ErrorType.SUCCESS Then Exit Sub
        K9StreamLen(ID) = Len
        myDataInterface.ReadK9_1(Me, ID, 0, 4, Len)
    End Sub

    ''' <summary>
    ''' Handles the stream answers. ID 4 carries history records, IDs 12 and 13 carry counter
    ''' infonumbers, and ID 3 carries statistics bit masks.
    ''' </summary>
    Public Overrides Sub ReadK9_1_ResponseResult(ByVal Result As Types.e_ErrorType, ByVal ID As UInt16, ByVal offset As UInt16, ByVal Data() As Byte)
        Dim i As UInt16

        If Result <> e_ErrorType.SUCCESS Then Exit Sub

        If ID = 4 Then

            ' Each history record is 24 bytes, so offset 72 fills record 3. Shorter chunks are
            ' ignored, and the history counts as read once all 10 records are valid.
            i = offset \ 24
            If Data.Length >= 24 And i < K9_Hist_Stream.Length Then
                ' Four-byte values are little-endian. For example, bytes &H78, &H56, &H34, &H12
                ' give &H12345678.
                K9_Hist_Stream(i).Input = clc4ByteToUINT32(CType(Data(0), Byte), CType(Data(1), Byte), CType(Data(2), Byte), CType(Data(3), Byte))
                K9_Hist_Stream(i).uError = clc4ByteToUINT32(CType(Data(4), Byte), CType(Data(5), Byte), CType(Data(6), Byte), CType(Data(7), Byte))
                K9_Hist_Stream(i).Diag = clc4ByteToUINT32(CType(Data(8), Byte), CType(Data(9), Byte), CType(Data(10), Byte), CType(Data(11), Byte))
                K9_Hist_Stream(i).Std = clc4ByteToUINT32(CType(Data(12), Byte), CType(Data(13), Byte), CType(Data(14), Byte), CType(Data(15), Byte))
                K9_Hist_Stream(i).ECode_L = CType(Data(16) + (256 * Data(17)), UInt16)
                K9_Hist_Stream(i).ECode_s = CType(Data(18), Byte)
                K9_Hist_Stream(i).uStep = CType(Data(19), Byte)
                K9_Hist_Stream(i).MainVoltage = CType(Data(20) + (256 * Data(21)), UInt16)
                K9_Hist_Stream(i).Temperatur = BitConverter.ToInt16(Data, 22)
                K9_Hist_Stream(i).valid = True
            End If
            If GetK9_Hist_Stream_Status() Then StateHistRW = eStatePara.ReadingReady
        End If

        Dim listID As Integer
        Dim counters As clsListInfonumbers = CounterList(ID, listID)
        If Not IsNothing(counters) Then
            ' Each 4-byte chunk names two counters as little-endian infonumbers. Bytes 150 and
            ' 13 give 150 + 13 * 256 = 3478. AddViewItem ignores duplicates.
            If Data.Length >= 4 Then
                If DynamicCounter(CType(Data(0) + 256 * Data(1), UInt16)) Then counters.AddViewItem(CType(Data(0) + 256 * Data(1), UInt16), 2, 1, 0, 0, 65535, 5, 0)
                If DynamicCounter(CType(Data(2) + 256 * Data(3), UInt16)) Then counters.AddViewItem(CType(Data(2) + 256 * Data(3), UInt16), 2, 1, 0, 0, 65535, 5, 0)
            End If
            ' The chunk that reaches the stream's length ends it. A pending read then continues
            ' with the values, and the counters of a complete statistics read with stream 3.
            If K9StreamLen.ContainsKey(ID) AndAlso offset + Data.Length >= K9StreamLen(ID) Then
                K9StreamReady(ID) = True
                If K9ReadAfterStream.ContainsKey(ID) AndAlso K9ReadAfterStream(ID) Then
                    K9ReadAfterStream(ID) = False
                    StartReadInfoNrList(counters, listID, "Error in StartReadCounter")
                    If ID = e_StreamingIds.Kromstati And StateStatCompleteRalravioStat = eStateStat.StreamingCounter Then StateStatCompleteRalravioStat = eStateStat.ReadingCounter
                    If ID = e_StreamingIds.Kundenstati And StateStatCompleteUserStat = eStateStat.StreamingCounter Then StateStatCompleteUserStat = eStateStat.ReadingCounter
                End If
            End If
        End If
        ' The statistics bit masks of stream 3 are read as in the BCU560.
        If ID = 3 Then MyBase.ReadK9_1_ResponseResult(Result, ID, offset, Data)
    End Sub
End Class

''' <summary>
''' The Data of SetProgrammingModeResult: &amp;H81 starts the programming process.
''' </summary>
Public Enum process As Byte
    req_startProgprocess = &H81
End Enum
