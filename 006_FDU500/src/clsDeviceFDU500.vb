''' <summary>
''' The FDU 5xx flame detector as the host holds it: its info-number lists, the K9 streams it reads,
''' the live process frame and the login and write chain. It derives from 003's BCU560 device class
''' and holds only what the FDU has of its own or does differently.
''' </summary>
Public Class clsDeviceFDU500
    Inherits BCU560.clsDeviceBCU560

    ''' <summary>
    ''' The live process frame: 16-bit values high byte first, the flame current signed in 1/1000 µA.
    ''' </summary>
    Shadows Class clsK1Data
        Public DataValid As Boolean
        Public Netzspannung As UInt16
        Public Temperatur As Int16
        Public FCode As UInt16
        Public WCode As UInt16
        Public StatusGeraet As Byte
        Public StatusCom As Byte
        Public StatusBetrieb As Byte
        Public Flammenstrom1 As Double
    End Class

    Public Shadows K1Data As clsK1Data
    ''' <summary>
    ''' One 24-byte history record as streamed under ID 4; byte 19 holds the event code
    ''' (Types.e_Eventhistory), bytes 20 to 23 mains voltage and temperature.
    ''' </summary>
    Shadows Class clsK9_Hist_Stream
        Inherits BCU560.clsDeviceBCU560.clsK9_Hist_Stream
        Public uEvent As Byte
        Public MainVoltage As UInt16
        Public Temperatur As Int16

        Public Shadows Sub clear()
            MyBase.clear()
            uEvent = 0
            MainVoltage = 0
            Temperatur = 0
        End Sub
    End Class

    Public Shadows K9_Hist_Stream(9) As clsK9_Hist_Stream
    ''' <summary>
    ''' The passphrase as the device holds it, one character per element.
    ''' </summary>
    Public K9_Passphrase() As Char = {}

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
        Idendata
        InterfaceParas
        NfsParas
        TestBenchParas
        FeatureParas
        MaxValue
        TimeCnt
        OutputCounter
        UserMaxValue
        UserTimeCnt
        UserOutputCounter
    End Enum
    Shadows Class clsListInfonumbers
        Inherits BCU560.clsDeviceBCU560.clsListInfonumbers

        ''' <summary>
        ''' What the form shows an item in; the value is the item's data type (8 or 16 bit unsigned).
        ''' </summary>
        Public Enum GUIElem
            ComboBx = 0
            CheckBox = 2
        End Enum
        Public Enum ctrltyp
            textbox = e_control_type.Textbox
            combobox = e_control_type.Combobox
        End Enum

        ''' <summary>
        ''' As the 9-argument form; aWriteAccess is the access level a change of the item needs.
        ''' </summary>
        Public Overloads Sub InitViewItem(ndx As Integer, ByVal aInfoNr As UInt16, ByVal aDataType As Byte,
                                ByVal aGain As Double, ByVal aOffset As Double, ByVal aMinlimit As Double, ByVal aMaxlimit As Double,
                                ByVal aVisuPara1 As UInt16, ByVal aVisuPara2 As UInt16, ByVal aWriteAccess As UInt16)
            InitViewItem(ndx, aInfoNr, aDataType, aGain, aOffset, aMinlimit, aMaxlimit, aVisuPara1, aVisuPara2)
            Dim i As Integer = GetIndex(aInfoNr)
            If i >= 0 Then ViewItemInfonumber(i).WriteAccess = aWriteAccess
        End Sub
        Public Sub setControl(ByVal ndx As Integer, ByVal aControl As Control, ByVal aType As ctrltyp)
            ViewItemInfonumber(ndx).control = aControl
            ViewItemInfonumber(ndx).controlType = aType
        End Sub
        Public Function getControl(ByVal ndx As Integer) As Control
            Return ViewItemInfonumber(ndx).control
        End Function
        Public Function getControlType(ByVal ndx As Integer) As UInt16
            Return ViewItemInfonumber(ndx).controlType
        End Function
        ''' <summary>
        ''' Checks the value against the limits of the item at position ndx; the value is what the
        ''' control holds (a combo box's index).
        ''' </summary>
        Public Shadows Function ValidateUserData(ByVal ndx As Integer, ByVal value As Double) As Boolean
            With ViewItemInfonumber(ndx)
                If (value < .Minlimit) Or (value > .Maxlimit) Then
                    MessageBox.Show("Value out of limits! [" &
                                    .Minlimit.ToString &
                                    "..." &
                                    .Maxlimit.ToString &
                                    "]")
                    Return False
                End If
            End With
            Return True
        End Function
    End Class

    Public UserMaxValueEdit As clsListEditVisuItems
    Public UserTimeCntEdit As clsListEditVisuItems
    Public UserOutputCounterEdit As clsListEditVisuItems
    Public MaxValueEdit As clsListEditVisuItems
    Public TimeCntEdit As clsListEditVisuItems
    Public OutputCounterEdit As clsListEditVisuItems
    Public OutputModulCounterEdit As clsListEditVisuItems

    ''' <summary>
    ''' These lists stay in the base's fields, so that the base's StartReadParas, StartReadHistory,
    ''' StartReadKdName, StartWriteKdName and GetKdName work on them; they are seen as the FDU list,
    ''' whose 10-argument InitViewItem and ValidateUserData by position the form uses.
    ''' </summary>
    Public Shadows Property K5Paras As clsListInfonumbers
        Get
            Return MyBase.K5Paras
        End Get
        Set(value As clsListInfonumbers)
            MyBase.K5Paras = value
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
    Public K5InterfaceParas As clsListInfonumbers
    Public K5NfsParas As clsListInfonumbers
    Public K5TestBenchParas As clsListInfonumbers
    Public K5FeatureParas As clsListInfonumbers
    Public K5UserMaxValue As clsListInfonumbers
    Public K5UserTimeCnt As clsListInfonumbers
    Public K5UserOutputCounter As clsListInfonumbers
    Public K5MaxValue As clsListInfonumbers
    Public K5TimeCnt As clsListInfonumbers
    Public K5OutputCounter As clsListInfonumbers
    Public Shadows K5PIN As clsListInfonumbers
    Public Shadows K5HWParas As clsListInfonumbers

    Public Const ID_K5_InterfaceParas As Integer = 13
    Public Const ID_K5_NfsParas As Integer = 14
    Public Const ID_K5_TestBenchParas As Integer = 15
    Public Const ID_K5_FeatureParas As Integer = 16
    Public Const ID_K5_MaxValue As Integer = 22
    Public Const ID_K5_TimeCnt As Integer = 23
    Public Const ID_K5_OutputCounter As Integer = 24
    Public Const ID_K5_UserMaxValue As Integer = 25
    Public Const ID_K5_UserTimeCnt As Integer = 26
    Public Const ID_K5_UserOutputCounter As Integer = 27

    ''' <summary>
    ''' K10 write streams: the passphrase and the two firmware images.
    ''' </summary>
    Public Const ID_K10_Passphrase As Integer = 1
    Public Const ID_K10_FirmwareA As Integer = 30
    Public Const ID_K10_FirmwareB As Integer = 31
    ''' <summary>
    ''' K8 service commands the FDU answers besides the checksum (&amp;H8004/&amp;H8006).
    ''' </summary>
    Public Const K8_ResetUserStat As UInt16 = &HB52
    Public Const K8_ResetStat As UInt16 = &HB53
    Public Const K8_ResetHistory As UInt16 = &HB65
    Public Const K8_FactoryReset As UInt16 = &HB70
    Public Const K8_FactoryUpgrade As UInt16 = &HB71
    ''' <summary>
    ''' The Dev page's switches for the test-bench mode and the K3 output: Para1 1 switches on, 0 off;
    ''' the device's answer sets TestbenchOn or K3On.
    ''' </summary>
    Public Const K8_Testbench As UInt16 = &HB72
    Public Const K8_K3 As UInt16 = &HB73
    Public TestbenchOn As Boolean = False
    Public K3On As Boolean = False

    Public isWrongPinShowed As Boolean = False
    Public isProcessStarted As Boolean = False
    Public wrtParaActive As Boolean = False
    Public costumizeVariant As Integer

    ''' <summary>
    ''' Length of each K9 stream as ReadK9_0 reported it; a stream has ended when its last chunk
    ''' reaches this length.
    ''' </summary>
    Dim StreamLen As New Dictionary(Of UInt16, UInt16)
    Dim StreamReady As New Dictionary(Of UInt16, Boolean)

    Shadows Enum eStateStat
        None = 0
        StreamingCounter
        StreamingCounterReady
        ReadingCounter
        ReadingCounterReady
        StreamingErrors
        StreamingErrorsReady
        ReadingErrors
        ReadingErrorsReady
        WritingReady
        Written
    End Enum
    Public StateParaInterfaceRW As eStatePara = eStatePara.None
    Public MessageStateParaInterfaceRW As String = ""
    Public StateParaNfsRW As eStatePara = eStatePara.None
    Public MessageStateParaNfsRW As String = ""
    Public StateParaTestbenchRW As eStatePara = eStatePara.None
    Public MessageStateParaTestbenchRW As String = ""
    Public StateParaFeatureRW As eStatePara = eStatePara.None
    Public MessageStateParaFeatureRW As String = ""

    Public StatePassphraseRW As eStatePara = eStatePara.None
    Public MessageStatePassphraseRW As String = ""

    Public StateFResetW As eStatePara = eStatePara.None
    Public StateFUpgradeW As eStatePara = eStatePara.None
    ''' <summary>
    ''' WritingReady once the device is in programming mode for the firmware images, Written once
    ''' they are sent and programming mode is off again.
    ''' </summary>
    Public StateFirmwareRW As eStateStat = eStateStat.None

    Dim Passphrase As String = ""

    ''' <summary>
    ''' The parameter lists the form edits, each with its section name in the .dev file.
    ''' </summary>
    Private Function FileLists() As Dictionary(Of String, clsListInfonumbers)
        Dim d As New Dictionary(Of String, clsListInfonumbers)
        d.Add("[Parameter]", K5Paras)
        d.Add("[InterfaceParas]", K5InterfaceParas)
        d.Add("[NfsParas]", K5NfsParas)
        d.Add("[FeatureParas]", K5FeatureParas)
        d.Add("[TestBenchParas]", K5TestBenchParas)
        d.Add("[HWParas]", K5HWParas)
        Return d
    End Function

    ''' <summary>
    ''' File layout: per list a "[Section]" line, then "infonumber;value" lines, then "[END]". Each
    ''' value goes to the item of its infonumber as ProjectData. Returns 1 on success and 0 on any
    ''' error.
    ''' </summary>
    Public Overrides Function LoadContent(Filename As String) As e_ErrorType   'load data from file
        Dim lines As New List(Of String)
        Dim myList As clsListInfonumbers = Nothing
        Dim ncontent() As String
        Try
            lines.AddRange(File.ReadAllLines(Filename))
            ' A device loaded before its form opens gets its lists here, as the form builds them.
            If IsNothing(K5Paras) Then Init_ListInfonumbers(K5Paras, 2, Listtag.Paras) : setInfoNrData(e_ParameterArea.APPLICATION_PARAMETER, K5Paras)
            If IsNothing(K5InterfaceParas) Then Init_ListInfonumbers(K5InterfaceParas, 2, Listtag.InterfaceParas) : setInfoNrData(e_ParameterArea.INTERFACE_PARAMETER, K5InterfaceParas)
            If IsNothing(K5NfsParas) Then Init_ListInfonumbers(K5NfsParas, 1, Listtag.NfsParas) : setInfoNrData(e_ParameterArea.NFS_PARAMETER, K5NfsParas)
            If IsNothing(K5TestBenchParas) Then Init_ListInfonumbers(K5TestBenchParas, 10, Listtag.TestBenchParas) : setInfoNrData(e_ParameterArea.TESTBENCH_PARAMETER, K5TestBenchParas)
            If IsNothing(K5FeatureParas) And Not Identification.FWString.Contains("2000105114") Then Init_ListInfonumbers(K5FeatureParas, 1, Listtag.FeatureParas) : setInfoNrData(e_ParameterArea.FEATURE_PARAMETER, K5FeatureParas)
            If IsNothing(K5HWParas) Then
                Init_ListInfonumbers(K5HWParas, 3, Listtag.HWParas)
                For Each nr As UInt16 In New UInt16() {3167, 3826, 3166}
                    K5HWParas.InitViewItem(0, nr, 2, 1, 0, 0, 65535, 4, 0)
                Next
            End If
            Dim lists = FileLists()
            For Each ParaLine As String In lines
                If ParaLine.StartsWith("[") Then
                    myList = Nothing
                    If lists.ContainsKey(ParaLine) Then myList = lists(ParaLine)
                ElseIf Not IsNothing(myList) Then
                    ncontent = Split(ParaLine, ";", 2)
                    Dim ndx As Integer = myList.GetIndex(CUShort(ncontent(0)))
                    If ndx >= 0 Then
                        myList.ViewItemInfonumber(ndx).ProjectData = CUShort(ncontent(1))
                        myList.ProjectdataLoaded = True
                    End If
                End If
            Next
            If Not IsNothing(K5HWParas) Then Identification.HWConfigStr = BuildHWConfigStr()
        Catch Except As Exception
            MessageBox.Show("Error during loadcontent " & Except.Message)
            Return 0
        End Try
        Return 1
    End Function
    ''' <summary>
    ''' The HW configuration text from the loaded hardware parameters, as ShowHWParas builds it
    ''' from the read ones: "FDU" and 3167, the firmware, the mains letter of 3826, "Kx".
    ''' </summary>
    Public Overrides Function BuildHWConfigStr() As String
        Dim retstr As String = ""
        For i = 0 To K5HWParas.ViewItemInfonumber.Length - 1
            With K5HWParas.ViewItemInfonumber(i)
                Select Case .InfoNumber
                    Case 3167
                        retstr = "FDU" & .ProjectData.ToString & " Fw-" & Identification.FWString & " " & retstr
                    Case 3826
                        If .ProjectData < 4 Then retstr = retstr & "PQYW".Chars(.ProjectData) & " " Else retstr = retstr & "? "
                    Case 3166
                        retstr = retstr & "Kx"
                End Select
            End With
        Next
        Return retstr
    End Function
    ''' <summary>
    ''' Saves the value the dialog set for writing, else the device value when one has been read,
    ''' else the value loaded from file.
    ''' </summary>
    Private Shadows Function GetContent(ByVal myList As clsListInfonumbers, ByVal ndx As Integer) As String
        With myList.ViewItemInfonumber(ndx)
            If .Writedata <> CType(32768, UInt16) Then Return .InfoNumber.ToString & ";" & .Writedata.ToString
            If .Busdata <> CType(32768, UInt16) Then Return .InfoNumber.ToString & ";" & .Busdata.ToString
            Return .InfoNumber.ToString & ";" & .ProjectData.ToString
        End With
    End Function
    Public Overrides Function SaveContent(Filename As String) As e_ErrorType   'save data to file
        Dim strCont As New List(Of String)
        Try
            For Each kv In FileLists()
                strCont.Add(kv.Key)
                If Not IsNothing(kv.Value) Then
                    For i = 0 To kv.Value.ViewItemInfonumber.Length - 1
                        With kv.Value.ViewItemInfonumber(i)
                            If .DataValid Or .Writedata <> CType(32768, UInt16) Or kv.Value.ProjectdataLoaded Then strCont.Add(GetContent(kv.Value, i))
                        End With
                    Next
                End If
            Next
            strCont.Add("[END]")
            File.WriteAllLines(Filename, strCont)
        Catch Except As Exception
            MessageBox.Show("Error during savecontent " & Except.Message)
            Return 0
        End Try
        Return 1
    End Function

    Public Overrides Function CompareContent() As Boolean
        Dim Ok As Boolean = True
        For Each kv In FileLists()
            If Ok Then CompareMyContent(kv.Value, Ok)
        Next
        Return Ok
    End Function

    ''' <summary>
    ''' Replaces aList with an FDU list that holds the base's anz empty slots (Gain 1, Offset 0,
    ''' limits 0 to 65535, so Userdata equals the raw value until InitViewItem sets real scaling).
    ''' </summary>
    Public Shadows Sub Init_ListInfonumbers(ByRef aList As clsListInfonumbers, ByVal anz As UInt16, ByVal LstTag As Listtag)
        Dim slots As BCU560.clsDeviceBCU560.clsListInfonumbers = Nothing
        MyBase.Init_ListInfonumbers(slots, anz, LstTag)
        aList = New clsListInfonumbers
        aList.ViewItemInfonumber = slots.ViewItemInfonumber
        aList.tag = slots.tag
    End Sub

    ''' <summary>
    ''' True only when all 10 history records have arrived since the last clear.
    ''' </summary>
    Public Overrides Function GetK9_Hist_Stream_Status() As Boolean
        Dim i As UInt16
        Dim bReady As Boolean = True

        For i = 0 To CType(K9_Hist_Stream.Length - 1, UInt16)
            bReady = bReady And K9_Hist_Stream(i).valid
            If Not bReady Then
                Exit For
            End If
        Next
        Return bReady
    End Function

    Sub New()
        Dim i As Byte

        For i = 0 To K9_Hist_Stream.Length - 1
            If IsNothing(K9_Hist_Stream(i)) Then K9_Hist_Stream(i) = New clsK9_Hist_Stream
        Next
        K1Data = New clsK1Data
        ' The form reads slot 0 of K1Data as the "new process values" flag.
        LogData = New clsLogData
        LogData.K1Data = New List(Of Integer) From {0}
    End Sub

    ''' <summary>
    ''' Puts the FDU's infonumbers of one parameter area into its list, with their limits. Combo box
    ''' items are limited by position, since the form validates the selected index.
    ''' </summary>
    Public Sub setInfoNrData(ByVal area As e_ParameterArea, ByRef aList As clsListInfonumbers)
        Select Case area
            Case e_ParameterArea.APPLICATION_PARAMETER
                aList.InitViewItem(0, 3110, clsListInfonumbers.GUIElem.CheckBox, 1, 0, 2, 20, 4, 0, 10)        'A001
                aList.InitViewItem(1, 5143, clsListInfonumbers.GUIElem.CheckBox, 1, 0, 0, 3, 4, 0, 10)         'A018
            Case e_ParameterArea.INTERFACE_PARAMETER
                aList.InitViewItem(0, 4246, clsListInfonumbers.GUIElem.CheckBox, 1, 0, 0, 3, 4, 0, 10)         'I004
                aList.InitViewItem(1, 5144, clsListInfonumbers.GUIElem.CheckBox, 1, 0, 0, 1, 4, 0, 10)         'I058
            Case e_ParameterArea.NFS_PARAMETER
                aList.InitViewItem(0, 4250, clsListInfonumbers.GUIElem.CheckBox, 1, 0, 0, 2, 4, 0, 10)     'A080
            Case e_ParameterArea.FEATURE_PARAMETER
                aList.InitViewItem(0, 5202, clsListInfonumbers.GUIElem.CheckBox, 1, 0, 0, 1, 4, 0, 40)         'F007
            Case e_ParameterArea.TESTBENCH_PARAMETER
                Dim i As Integer = 0
                For Each nr As UInt16 In New UInt16() {3870, 3871, 3872, 3873, 3874, 3928, 3168, 3169, 4672, 3885}  'D001-D010
                    aList.InitViewItem(i, nr, clsListInfonumbers.GUIElem.CheckBox, 1, 0, 0, 65535, 4, 0, 255)
                    i += 1
                Next
        End Select
    End Sub

    ''' <summary>
    ''' Reads one list under aID: aState goes to Reading, or to Abort with aMessage.
    ''' </summary>
    Private Function StartRead(ByRef aList As clsListInfonumbers, ByVal aID As Integer, ByRef aState As eStatePara, ByRef aMessage As String) As Boolean
        Dim retVal As Boolean = StartReadInfoNrList(aList, aID, "")
        If retVal Then
            aState = eStatePara.Reading
        Else
            aState = eStatePara.Abort
            aMessage = "Error in StartRead " & aID.ToString
        End If
        Return retVal
    End Function
    Public Function StartReadInterfaceParas() As Boolean
        Return StartRead(K5InterfaceParas, ID_K5_InterfaceParas, StateParaInterfaceRW, MessageStateParaInterfaceRW)
    End Function
    Public Function StartReadNFSParas() As Boolean
        Return StartRead(K5NfsParas, ID_K5_NfsParas, StateParaNfsRW, MessageStateParaNfsRW)
    End Function
    Public Function StartReadFeatureParas() As Boolean
        Return StartRead(K5FeatureParas, ID_K5_FeatureParas, StateParaFeatureRW, MessageStateParaFeatureRW)
    End Function
    Public Function StartReadTestBenchParas() As Boolean
        Return StartRead(K5TestBenchParas, ID_K5_TestBenchParas, StateParaTestbenchRW, MessageStateParaTestbenchRW)
    End Function
    Public Function StartReadPinValues() As Boolean
        Return StartRead(K5PIN, ID_K5_PIN, StatePINRW, MessageStatePINRW)
    End Function
    Public Overrides Function StartReadHWParas() As Boolean
        Return StartRead(K5HWParas, ID_K5_HWParas, StateHWParaRW, MessageStateHWParaRW)
    End Function

    ''' <summary>
    ''' True when an item of the list differs from the device or holds project content to load,
    ''' i.e. prepareData will send something.
    ''' </summary>
    Public Function HasChanges(ByVal aList As clsListInfonumbers) As Boolean
        If IsNothing(aList) Then Return False
        For Each v As clsViewItemInfonumber In aList.ViewItemInfonumber
            If (v.Busdata <> v.Writedata) Or v.LoadProjectContent Then Return True
        Next
        Return False
    End Function

    ''' <summary>
    ''' Every write starts the same way: the ident data is read back first. The
    ''' ReadInfoNumbers_ID_Result handler compares it with Identification and, on a match, sends a
    ''' data exchange request. Its answer checks COM access and calls GetMode. GetModeResult then
    ''' raises the access level and switches programming mode, and SetProgrammingModeResult
    ''' finally sends what the states in Writing name.
    ''' </summary>
    Private Function StartWriteChain(ByVal aAccesslevel As Byte) As Boolean
        Need_ProgMode_ON = True
        Need_Accesslevel = aAccesslevel
        Return StartReadInfoNrList(K5Identdata, ID_K5_Identdata, "")
    End Function

    ''' <summary>
    ''' Writes every parameter list (application, interface, diagnosis, feature) that has changes;
    ''' their states go to Writing. Returns False when nothing is to be written.
    ''' </summary>
    Public Overrides Function StartWriteParas() As Boolean
        If HasChanges(K5Paras) Then StateParaRW = eStatePara.Writing
        If HasChanges(K5InterfaceParas) Then StateParaInterfaceRW = eStatePara.Writing
        If HasChanges(K5NfsParas) Then StateParaNfsRW = eStatePara.Writing
        If HasChanges(K5FeatureParas) Then StateParaFeatureRW = eStatePara.Writing
        If Not IsParaWriting() Then Return False
        If StartWriteChain(Need_Accesslevel) Then Return True
        AbortWriting("Error reading Ident-data")
        Return False
    End Function
    Public Function StartWriteTestBenchParas() As Boolean
        If Not HasChanges(K5TestBenchParas) Then Return False
        StateParaTestbenchRW = eStatePara.Writing
        If StartWriteChain(Need_Accesslevel) Then Return True
        AbortWriting("Error reading Ident-data")
        Return False
    End Function

    ''' <summary>
    ''' The PIN is infonumber 3154 of the PIN list.
    ''' </summary>
    Public Overrides Function StartWritePIN(ByRef iPIN As UInt16) As Boolean
        Dim ndx As Integer = K5PIN.GetIndex(3154)
        K5PIN.ViewItemInfonumber(ndx).Writedata = iPIN
        StatePINRW = eStatePara.Writing
        If StartWriteChain(10) Then Return True
        AbortWriting("Error reading Ident-data")
        Return False
    End Function

    ''' <summary>
    ''' The passphrase goes to K10 stream ID_K10_Passphrase, at the access level the caller set.
    ''' </summary>
    Public Function Startwritepassphrase(ByVal aPassphrase As String) As Boolean
        Passphrase = aPassphrase
        StatePassphraseRW = eStatePara.Writing
        If StartWriteChain(Need_Accesslevel) Then Return True
        AbortWriting("Error reading Ident-data")
        Return False
    End Function

    ''' <summary>
    ''' Brings the device into programming mode for the firmware images; StateFirmwareRW then turns
    ''' WritingReady and the images are sent with UpdateFirmware.
    ''' </summary>
    Public Function StartUpdateFirmware() As Boolean
        StateFirmwareRW = eStateStat.StreamingErrors
        If StartWriteChain(255) Then Return True
        StateFirmwareRW = eStateStat.None
        Return False
    End Function
    Dim FirmwarePending As Integer = 0
    ''' <summary>
    ''' Sends one firmware image ("A" or "B") to its K10 stream.
    ''' </summary>
    Public Function UpdateFirmware(ByVal aImage() As Byte, ByVal aPart As String) As Boolean
        FirmwarePending += 1
        Dim id As UInt16 = If(aPart = "B", ID_K10_FirmwareB, ID_K10_FirmwareA)
        Return myDataInterface.WriteK10_1_bytes(Me, id, 0, CUShort(Math.Min(aImage.Length, 65535)), aImage, CUShort(Math.Min(aImage.Length, 65535))) = e_ErrorType.SUCCESS
    End Function
    ''' <summary>
    ''' A refused image ends the update: programming mode goes off again.
    ''' </summary>
    Public Sub StopUpdateFirmware()
        StateFirmwareRW = eStateStat.None
        Need_ProgMode_ON = False
        myDataInterface.SetProgrammingMode(Me, Need_ProgMode_ON)
    End Sub

    Public Function StartFactoryReset() As Boolean
        StateFResetW = eStatePara.Writing
        If StartWriteChain(255) Then Return True
        StateFResetW = eStatePara.Abort
        Return False
    End Function
    Public Function StartFactoryUpgrade() As Boolean
        StateFUpgradeW = eStatePara.Writing
        If StartWriteChain(255) Then Return True
        StateFUpgradeW = eStatePara.Abort
        Return False
    End Function
    Public Function StartTestbenchSwitch(ByVal aCmd As UInt16, ByVal aOn As Boolean) As Boolean
        Return myDataInterface.ServiceK8Request(Me, &H0, aCmd, CByte(If(aOn, 1, 0)), &H0) = e_ErrorType.SUCCESS
    End Function

    Private Function IsParaWriting() As Boolean
        Return StateParaRW = eStatePara.Writing Or StateParaInterfaceRW = eStatePara.Writing Or StateParaNfsRW = eStatePara.Writing Or
               StateParaFeatureRW = eStatePara.Writing Or StateParaTestbenchRW = eStatePara.Writing
    End Function
    Private Function IsWriting() As Boolean
        Return IsParaWriting() Or StateKdNameRW = eStatePara.Writing Or StatePINRW = eStatePara.Writing Or
               StatePassphraseRW = eStatePara.Writing Or StateFResetW = eStatePara.Writing Or StateFUpgradeW = eStatePara.Writing Or
               StateFirmwareRW = eStateStat.StreamingErrors
    End Function
    ''' <summary>
    ''' Ends every write in progress with aMessage.
    ''' </summary>
    Protected Overrides Sub AbortWriting(ByVal aMessage As String)
        If StateParaRW = eStatePara.Writing Then StateParaRW = eStatePara.Abort : MessageStateParaRW = aMessage
        If StateParaInterfaceRW = eStatePara.Writing Then StateParaInterfaceRW = eStatePara.Abort : MessageStateParaInterfaceRW = aMessage
        If StateParaNfsRW = eStatePara.Writing Then StateParaNfsRW = eStatePara.Abort : MessageStateParaNfsRW = aMessage
        If StateParaFeatureRW = eStatePara.Writing Then StateParaFeatureRW = eStatePara.Abort : MessageStateParaFeatureRW = aMessage
        If StateParaTestbenchRW = eStatePara.Writing Then StateParaTestbenchRW = eStatePara.Abort : MessageStateParaTestbenchRW = aMessage
        If StateKdNameRW = eStatePara.Writing Then StateKdNameRW = eStatePara.Abort : MessageStateKdNameRW = aMessage
        If StatePINRW = eStatePara.Writing Then StatePINRW = eStatePara.Abort : MessageStatePINRW = aMessage
        If StatePassphraseRW = eStatePara.Writing Then StatePassphraseRW = eStatePara.Abort : MessageStatePassphraseRW = aMessage
        If StateFResetW = eStatePara.Writing Then StateFResetW = eStatePara.Abort
        If StateFUpgradeW = eStatePara.Writing Then StateFUpgradeW = eStatePara.Abort
        If StateFirmwareRW = eStateStat.StreamingErrors Then StateFirmwareRW = eStateStat.None
    End Sub

    ''' <summary>
    ''' Reads the user counters, extreme values, time and output counters and then the user
    ''' statistics bits. A list whose stream has not been read yet streams first; its end in
    ''' ReadK9_1_ResponseResult starts the read.
    ''' </summary>
    Public Overrides Function StartReadCompleteUserStat() As Boolean
        StateUserStatRW = eStatePara.None
        StateStatCompleteUserStat = eStateStat.StreamingCounter
        Dim bOk As Boolean = ReadOrStream(e_StreamingIds.Kundenstati)
        bOk = bOk And ReadOrStream(e_StreamingIds.Kundenextremwerte) And ReadOrStream(e_StreamingIds.Kundencounter) And ReadOrStream(e_StreamingIds.Kundenoutputs)
        If Not bOk Then StateStatCompleteUserStat = eStateStat.None
        Return bOk
    End Function
    Public Overrides Function StartReadCompleteRalravioStat() As Boolean
        StateStatRW = eStatePara.None
        StateStatCompleteRalravioStat = eStateStat.StreamingCounter
        Dim bOk As Boolean = ReadOrStream(e_StreamingIds.Kromstati)
        bOk = bOk And ReadOrStream(e_StreamingIds.Kromextremwerte) And ReadOrStream(e_StreamingIds.Kromcounter) And ReadOrStream(e_StreamingIds.Kromoutputs)
        If Not bOk Then StateStatCompleteRalravioStat = eStateStat.None
        Return bOk
    End Function
    Private Function ReadOrStream(ByVal StreamID As UInt16) As Boolean
        If GetK9_Counter_Stream_Status(StreamID) Then Return ReadStreamList(StreamID)
        Return StartStreamCounter(StreamID)
    End Function

    ''' <summary>
    ''' The counter list each counter stream fills, and the list ID it is read under.
    ''' </summary>
    Private Function StreamList(ByVal StreamID As UInt16, ByRef aID As Integer) As clsListInfonumbers
        Select Case StreamID
            Case e_StreamingIds.Kundenstati : aID = ID_K5_UserCounter : Return K5UserCounter
            Case e_StreamingIds.Kromstati : aID = ID_K5_StatCounter : Return K5StatCounter
            Case e_StreamingIds.Kundenextremwerte : aID = ID_K5_UserMaxValue : Return K5UserMaxValue
            Case e_StreamingIds.Kromextremwerte : aID = ID_K5_MaxValue : Return K5MaxValue
            Case e_StreamingIds.Kundencounter : aID = ID_K5_UserTimeCnt : Return K5UserTimeCnt
            Case e_StreamingIds.Kromcounter : aID = ID_K5_TimeCnt : Return K5TimeCnt
            Case e_StreamingIds.Kundenoutputs : aID = ID_K5_UserOutputCounter : Return K5UserOutputCounter
            Case e_StreamingIds.Kromoutputs : aID = ID_K5_OutputCounter : Return K5OutputCounter
        End Select
        Return Nothing
    End Function
    Private Function ReadStreamList(ByVal StreamID As UInt16) As Boolean
        Dim aID As Integer
        Dim aList As clsListInfonumbers = StreamList(StreamID, aID)
        If aList.getanz = 0 Then Return True
        Dim Ok As Boolean = StartReadInfoNrList(aList, aID, "Error in StartReadCounter")
        If Ok And StreamID = e_StreamingIds.Kundenstati Then StateStatCompleteUserStat = eStateStat.ReadingCounter
        If Ok And StreamID = e_StreamingIds.Kromstati Then StateStatCompleteRalravioStat = eStateStat.ReadingCounter
        Return Ok
    End Function

    Public Overrides Function StartReadUserStat() As Boolean
        K5UserStat.ClearViewItems()
        CustomStat_stream = True
        Return myDataInterface.ReadK9_1(Me, e_StreamingIds.RelevanteFehler, 0, 20, 32) = e_ErrorType.SUCCESS
    End Function
    Public Overrides Function StartReadStat() As Boolean
        K5Stat.ClearViewItems()
        Stat_stream = True
        Return myDataInterface.ReadK9_1(Me, e_StreamingIds.RelevanteFehler, 0, 20, 32) = e_ErrorType.SUCCESS
    End Function

    ''' <summary>
    ''' The ready flag is cleared, so GetK9_Counter_Stream_Status reports False until the stream
    ''' has ended again. ReadK9_0 asks the length; its answer starts the chunks.
    ''' </summary>
    Public Overrides Function StartStreamCounter(ByVal StreamID As UInt16) As Boolean
        StreamReady(StreamID) = False
        Try
            Return myDataInterface.ReadK9_0(Me, StreamID) = e_ErrorType.SUCCESS
        Catch ex As Exception
            Return False
        End Try
    End Function
    Public Overrides Function GetK9_Counter_Stream_Status(ByVal StreamID As UInt16) As Boolean
        Return StreamReady.ContainsKey(StreamID) AndAlso StreamReady(StreamID)
    End Function

    ''' <summary>
    ''' Resets need the access level but not programming mode. GetMode starts the login, and
    ''' SetProgrammingModeResult then sends the service command.
    ''' </summary>
    Public Overrides Function StartResetUserStat() As Boolean
        Need_ProgMode_ON = False
        StateUserStatRW = eStatePara.Writing
        Return myDataInterface.GetMode(Me) = e_ErrorType.SUCCESS
    End Function
    Public Function StartResetStat() As Boolean
        Need_ProgMode_ON = False
        StateStatRW = eStatePara.Writing
        Return myDataInterface.GetMode(Me) = e_ErrorType.SUCCESS
    End Function
    Public Overrides Function StartResetHistory() As Boolean
        Need_ProgMode_ON = False
        StateHistRW = eStatePara.Writing
        Return myDataInterface.GetMode(Me) = e_ErrorType.SUCCESS
    End Function

    ''' <summary>
    ''' Records are cleared before the request, so the ready check waits for fresh data.
    ''' </summary>
    Public Overrides Function StartStreamHistory() As Boolean
        For i = 0 To K9_Hist_Stream.Length - 1
            K9_Hist_Stream(i).clear()
        Next
        Return myDataInterface.ReadK9_1(Me, e_StreamingIds.Fehlerhistorie, 0, 24, 240) = e_ErrorType.SUCCESS
    End Function

    ''' <summary>
    ''' START_K1 asks the device for the live process frame; every other message goes to the form.
    ''' </summary>
    Public Overrides Sub SendMessage2Device(hndle As Integer, wMessage As Integer, wPara As Integer, lPara As Integer, Optional str As String = Nothing)
        If wMessage = e_MessageId.START_K1 Then
            If Not IsNothing(myDataInterface) Then myDataInterface.DataExchangeRequest(Me, &H1, New Byte() {CByte(wPara And &HFF), CByte(lPara And &HFF)})
        Else
            MyBase.SendMessage2Device(hndle, wMessage, wPara, lPara, str)
        End If
    End Sub

    Dim bComCheck As Boolean = False
    ''' <summary>
    ''' Decodes the live status frame. DataValid stays False until the whole frame has been decoded,
    ''' so a rejected or short frame never shows as current.
    ''' </summary>
    Public Overrides Sub DataExchangeResult(ByVal Result As Types.e_ErrorType, ByVal Data() As Byte)
        Dim Value As Integer

        K1Data.DataValid = False
        If Result <> e_ErrorType.SUCCESS Then Exit Sub
        If Data.Length < 29 Then Exit Sub
        ' 16-bit values are sent high byte first.
        K1Data.Netzspannung = (Data(8) * 256 + Data(9))
        K1Data.Temperatur = CShort(If(Data(10) * 256 + Data(11) > 32767, Data(10) * 256 + Data(11) - 65536, Data(10) * 256 + Data(11)))
        K1Data.FCode = (Data(12) * 256 + Data(13))
        K1Data.WCode = (Data(14) * 256 + Data(15))
        K1Data.StatusGeraet = Data(23)
        K1Data.StatusCom = Data(24)
        K1Data.StatusBetrieb = Data(25)
        ' The flame current is signed and scaled by 1/1000: &H2EE0 = 12000 gives 12.0 µA.
        Value = Data(27) * 256 + Data(28)
        If Value > 32768 Then Value = Value - 65536
        K1Data.Flammenstrom1 = Value / 1000

        ' The frame asked for after the ident check decides on COM access: granted, the login
        ' continues with GetMode; denied, every write in progress is aborted.
        If bComCheck Then
            bComCheck = False
            If IsWriting() Then
                If COM_access(myDataInterface.GetInterfaceType, K1Data.StatusCom) Then
                    myDataInterface.GetMode(Me)
                Else
                    AbortWriting("COM-Access to Device denied!")
                End If
            End If
        End If

        K1Data.DataValid = True
        LogData.K1Data(0) = 1
    End Sub

    ''' <summary>
    ''' After a refused login the FDU drops the edits of its parameter areas, name and PIN.
    ''' </summary>
    Protected Overrides Sub DropPendingEdits()
        prepareWriteData(StateKdNameRW, K5KundenName)
        prepareWriteData(StatePINRW, K5PIN)
        prepareWriteData(StateParaRW, K5Paras)
        prepareWriteData(StateParaInterfaceRW, K5InterfaceParas)
        prepareWriteData(StateParaNfsRW, K5NfsParas)
        prepareWriteData(StateParaFeatureRW, K5FeatureParas)
        prepareWriteData(StateParaTestbenchRW, K5TestBenchParas)
    End Sub

    ''' <summary>
    ''' Writes one list if it is in Writing; a list with nothing to send counts as written.
    ''' Returns True when a telegram went out.
    ''' </summary>
    Private Function WriteList(ByVal aState As eStatePara, ByVal aList As clsListInfonumbers, ByVal aID As Integer) As Boolean
        Dim numbers(0) As clsInfoNumberContent
        If aState <> eStatePara.Writing Then Return False
        prepareData(aList, numbers)
        If numbers.Length = 0 Then Return False
        myDataInterface.WriteInfoNumbers_ID(Me, aID, numbers)
        Return True
    End Function

    Public Overrides Sub SetProgrammingModeResult(ByVal Result As Types.e_ErrorType, ByVal Data As Byte)
        ' Only the acknowledgement of the mode command drives the state machine.
        If Data <> e_Command.SetProgrammingMode Then Exit Sub

        ProgMode_ON = Need_ProgMode_ON
        If Not ProgMode_ON Then
            ' Reset requests run with programming mode off; a finished write ends here.
            If StateUserStatRW = eStatePara.Writing Then
                myDataInterface.ServiceK8Request(Me, &H0, K8_ResetUserStat, &H0, &H0)
            ElseIf StateStatRW = eStatePara.Writing Then
                myDataInterface.ServiceK8Request(Me, &H0, K8_ResetStat, &H0, &H0)
            ElseIf StateHistRW = eStatePara.Writing Then
                myDataInterface.ServiceK8Request(Me, &H0, K8_ResetHistory, &H0, &H0)
            Else
                If StateParaRW = eStatePara.Writing Then StateParaRW = eStatePara.WritingReady
                If StateParaInterfaceRW = eStatePara.Writing Then StateParaInterfaceRW = eStatePara.WritingReady
                If StateParaNfsRW = eStatePara.Writing Then StateParaNfsRW = eStatePara.WritingReady
                If StateParaFeatureRW = eStatePara.Writing Then StateParaFeatureRW = eStatePara.WritingReady
                If StateParaTestbenchRW = eStatePara.Writing Then StateParaTestbenchRW = eStatePara.WritingReady
                If StatePINRW = eStatePara.Writing Then StatePINRW = eStatePara.WritingReady
                If StateKdNameRW = eStatePara.Writing Then StateKdNameRW = eStatePara.WritingReady
                If StatePassphraseRW = eStatePara.Writing Then StatePassphraseRW = eStatePara.WritingReady
                If StateFResetW = eStatePara.Writing Then StateFResetW = eStatePara.WritingReady
                If StateFUpgradeW = eStatePara.Writing Then StateFUpgradeW = eStatePara.WritingReady
                If StateFirmwareRW = eStateStat.WritingReady Then StateFirmwareRW = eStateStat.Written
            End If
            Exit Sub
        End If

        ' Over Ethernet a PIN or parameter write pauses in EthernetRequest until the form has
        ' checked the Device-ID and set Ethernet_OK.
        If InterfaceTyp = 1 Then
            For Each st In {StatePINRW, StateParaRW, StateParaInterfaceRW, StateParaNfsRW, StateParaFeatureRW, StateParaTestbenchRW}
                If st = eStatePara.Writing Then
                    If StatePINRW = eStatePara.Writing Then StatePINRW = eStatePara.EthernetRequest
                    If StateParaRW = eStatePara.Writing Then StateParaRW = eStatePara.EthernetRequest
                    If StateParaInterfaceRW = eStatePara.Writing Then StateParaInterfaceRW = eStatePara.EthernetRequest
                    If StateParaNfsRW = eStatePara.Writing Then StateParaNfsRW = eStatePara.EthernetRequest
                    If StateParaFeatureRW = eStatePara.Writing Then StateParaFeatureRW = eStatePara.EthernetRequest
                    If StateParaTestbenchRW = eStatePara.Writing Then StateParaTestbenchRW = eStatePara.EthernetRequest
                    Exit Sub
                End If
            Next
            If StatePINRW = eStatePara.Ethernet_OK Then StatePINRW = eStatePara.Writing
            If StateParaRW = eStatePara.Ethernet_OK Then StateParaRW = eStatePara.Writing
            If StateParaInterfaceRW = eStatePara.Ethernet_OK Then StateParaInterfaceRW = eStatePara.Writing
            If StateParaNfsRW = eStatePara.Ethernet_OK Then StateParaNfsRW = eStatePara.Writing
            If StateParaFeatureRW = eStatePara.Ethernet_OK Then StateParaFeatureRW = eStatePara.Writing
            If StateParaTestbenchRW = eStatePara.Ethernet_OK Then StateParaTestbenchRW = eStatePara.Writing
        End If

        ' One kind of write per acknowledgement, in the order name, PIN, parameter lists,
        ' passphrase, firmware, factory commands. Nothing to send leaves programming mode at once.
        Dim sent As Boolean = False
        If StateKdNameRW = eStatePara.Writing Then
            sent = WriteList(StateKdNameRW, K5KundenName, ID_K5_KundenName)
        ElseIf StatePINRW = eStatePara.Writing Then
            sent = WriteList(StatePINRW, K5PIN, ID_K5_PIN)
        ElseIf IsParaWriting() Then
            sent = WriteList(StateParaRW, K5Paras, ID_K5_Paras)
            sent = WriteList(StateParaInterfaceRW, K5InterfaceParas, ID_K5_InterfaceParas) Or sent
            sent = WriteList(StateParaNfsRW, K5NfsParas, ID_K5_NfsParas) Or sent
            sent = WriteList(StateParaFeatureRW, K5FeatureParas, ID_K5_FeatureParas) Or sent
            sent = WriteList(StateParaTestbenchRW, K5TestBenchParas, ID_K5_TestBenchParas) Or sent
        ElseIf StatePassphraseRW = eStatePara.Writing Then
            myDataInterface.WriteK10_1(Me, ID_K10_Passphrase, 0, CUShort(Passphrase.Length), Passphrase, 16)
            sent = True
        ElseIf StateFirmwareRW = eStateStat.StreamingErrors Then
            FirmwarePending = 0
            StateFirmwareRW = eStateStat.WritingReady
            sent = True
        ElseIf StateFResetW = eStatePara.Writing Then
            myDataInterface.ServiceK8Request(Me, &H0, K8_FactoryReset, &H0, &H0)
            sent = True
        ElseIf StateFUpgradeW = eStatePara.Writing Then
            myDataInterface.ServiceK8Request(Me, &H0, K8_FactoryUpgrade, &H0, &H0)
            sent = True
        End If
        If Not sent Then
            Need_ProgMode_ON = False
            myDataInterface.SetProgrammingMode(Me, Need_ProgMode_ON)
        End If
    End Sub

    ''' <summary>
    ''' A read list turns ReadingReady once its last item is valid.
    ''' </summary>
    Private Sub ReadDone(ByVal aList As clsListInfonumbers, ByVal Contents() As clsInfoNumberContent, ByRef aState As eStatePara)
        SetInfoNumberToList(aList, Contents)
        If aState = eStatePara.Reading And TransferReady(aList, False) Then aState = eStatePara.ReadingReady
    End Sub

    Public Overrides Sub ReadInfoNumbers_ID_Result(ByVal Result As Types.e_ErrorType, ByVal ID As UInt16, ByRef Contents() As Types.clsInfoNumberContent)
        If IsNothing(Contents) Then Exit Sub
        If Result <> e_ErrorType.SUCCESS Then Exit Sub

        Select Case ID
            Case ID_K5_Paras
                ReadDone(K5Paras, Contents, StateParaRW)
            Case ID_K5_InterfaceParas
                ReadDone(K5InterfaceParas, Contents, StateParaInterfaceRW)
            Case ID_K5_NfsParas
                ReadDone(K5NfsParas, Contents, StateParaNfsRW)
            Case ID_K5_FeatureParas
                ReadDone(K5FeatureParas, Contents, StateParaFeatureRW)
            Case ID_K5_TestBenchParas
                ReadDone(K5TestBenchParas, Contents, StateParaTestbenchRW)
            Case ID_K5_KundenName
                ReadDone(K5KundenName, Contents, StateKdNameRW)
            Case ID_K5_PIN
                ReadDone(K5PIN, Contents, StatePINRW)
            Case ID_K5_HWParas
                ReadDone(K5HWParas, Contents, StateHWParaRW)
            Case ID_K5_History
                SetInfoNumberToList(K5History, Contents)
            Case ID_K5_UserStat
                SetInfoNumberToList(K5UserStat, Contents)
                If StateStatCompleteUserStat = eStateStat.ReadingErrors And TransferReady(K5UserStat, False) Then StateStatCompleteUserStat = eStateStat.ReadingErrorsReady
            Case ID_K5_Stat
                SetInfoNumberToList(K5Stat, Contents)
                If StateStatCompleteRalravioStat = eStateStat.ReadingErrors And TransferReady(K5Stat, False) Then StateStatCompleteRalravioStat = eStateStat.ReadingErrorsReady
            Case ID_K5_UserCounter
                SetInfoNumberToList(K5UserCounter, Contents)
                ' Once the counters are read, the statistics bit stream follows.
                If StateStatCompleteUserStat = eStateStat.ReadingCounter And TransferReady(K5UserCounter, False) Then
                    StartReadUserStat()
                    StateStatCompleteUserStat = eStateStat.ReadingErrors
                End If
            Case ID_K5_StatCounter
                SetInfoNumberToList(K5StatCounter, Contents)
                If StateStatCompleteRalravioStat = eStateStat.ReadingCounter And TransferReady(K5StatCounter, False) Then
                    StartReadStat()
                    StateStatCompleteRalravioStat = eStateStat.ReadingErrors
                End If
            Case ID_K5_UserMaxValue
                SetInfoNumberToList(K5UserMaxValue, Contents)
            Case ID_K5_UserTimeCnt
                SetInfoNumberToList(K5UserTimeCnt, Contents)
            Case ID_K5_UserOutputCounter
                SetInfoNumberToList(K5UserOutputCounter, Contents)
            Case ID_K5_MaxValue
                SetInfoNumberToList(K5MaxValue, Contents)
            Case ID_K5_TimeCnt
                SetInfoNumberToList(K5TimeCnt, Contents)
            Case ID_K5_OutputCounter
                SetInfoNumberToList(K5OutputCounter, Contents)
            Case ID_K5_Identdata
                SetInfoNumberToList(K5Identdata, Contents)
                If TransferReady(K5Identdata, False) And IsWriting() Then
                    If CheckIdentdata() Then
                        ' The frame asked for here is checked for COM access in DataExchangeResult.
                        bComCheck = True
                        K1Data.DataValid = False
                        myDataInterface.DataExchangeRequest(Me, &H1, New Byte() {5, &H1})
                    Else
                        MessageBox.Show("Different Device detected!" & vbLf & "Please read out data.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                        AbortWriting("Different Device detected!")
                    End If
                End If
        End Select
    End Sub

    ''' <summary>
    ''' True once every parameter list in Writing has all its items confirmed.
    ''' </summary>
    Private Function ParasWritten() As Boolean
        If StateParaRW = eStatePara.Writing AndAlso Not TransferReady(K5Paras, True) Then Return False
        If StateParaInterfaceRW = eStatePara.Writing AndAlso Not TransferReady(K5InterfaceParas, True) Then Return False
        If StateParaNfsRW = eStatePara.Writing AndAlso Not TransferReady(K5NfsParas, True) Then Return False
        If StateParaFeatureRW = eStatePara.Writing AndAlso Not TransferReady(K5FeatureParas, True) Then Return False
        If StateParaTestbenchRW = eStatePara.Writing AndAlso Not TransferReady(K5TestBenchParas, True) Then Return False
        Return True
    End Function

    Public Overrides Sub WriteInfoNumbers_ID_Result(ByVal Result As Types.e_ErrorType, ByVal ID As UInt16, ByRef Contents() As Types.clsInfoNumberContent)
        Dim i As Integer

        If (IsNothing(Contents)) Or (Result <> e_ErrorType.SUCCESS) Then
            MessageBox.Show("Error Tel: " & Result.ToString)
            AbortWriting("Error Tel: " & Result.ToString)
            Exit Sub
        End If
        For i = 0 To Contents.Length - 1
            If Contents(i).Result <> e_ErrorType.SUCCESS Then
                MessageBox.Show("Error Tel: " & Contents(i).Result.ToString)
                AbortWriting("Error Tel: " & Contents(i).Result.ToString)
                Exit Sub
            End If
        Next

        ' Confirmed parameters or PIN start the checksum service &amp;H8004 with Para1 3. Its
        ' answer writes the check value and runs &amp;H8006, which leaves programming mode.
        Select Case ID
            Case ID_K5_Paras, ID_K5_InterfaceParas, ID_K5_NfsParas, ID_K5_FeatureParas, ID_K5_TestBenchParas
                SetInfoNumberToList(K5Paras, Contents)
                SetInfoNumberToList(K5InterfaceParas, Contents)
                SetInfoNumberToList(K5NfsParas, Contents)
                SetInfoNumberToList(K5FeatureParas, Contents)
                SetInfoNumberToList(K5TestBenchParas, Contents)
                If ParasWritten() Then myDataInterface.ServiceK8Request(Me, &H4, &H8004, &H3, &H0)
            Case ID_K5_PIN
                SetInfoNumberToList(K5PIN, Contents)
                If TransferReady(K5PIN, True) Then myDataInterface.ServiceK8Request(Me, &H4, &H8004, &H3, &H0)
            Case ID_K5_KundenName
                SetInfoNumberToList(K5KundenName, Contents)
                ' The name needs no check value: programming mode is left at access level 0.
                If TransferReady(K5KundenName, True) Then
                    Identification.Geraetename = GetKdName()
                    Need_ProgMode_ON = False
                    Need_Accesslevel = 0
                    myDataInterface.SetProgrammingMode(Me, Need_ProgMode_ON)
                End If
            Case ID_K5_Paras_CRC
                myDataInterface.ServiceK8Request(Me, &H4, &H8006, &H3, &H0)
        End Select
    End Sub

    Public Overrides Sub ServiceRequestResponseResult(ByVal Result As Types.e_ErrorType, ByVal TelType As Byte, ByVal Cmd As UInt16, ByVal Para1 As Byte, ByVal Para2 As Byte, ByVal Data1 As Byte, ByVal Data2 As Byte, ByVal Data3 As Byte)
        If Result <> e_ErrorType.SUCCESS Then Exit Sub
        ' Data1 1 means the device is still busy, so the same request is repeated with Para2 1.
        If Data1 = 1 Then
            myDataInterface.ServiceK8Request(Me, TelType And &H7F, Cmd, Para1, &H1)
            Exit Sub
        End If
        If Data1 <> 0 Then Exit Sub
        Select Case Cmd
            Case &H8004
                ' The value written back is the 16-bit complement of Data2:Data3, high byte first.
                Dim InfoNumberContents(0) As clsInfoNumberContent
                InfoNumberContents(0) = New clsInfoNumberContent
                InfoNumberContents(0).Content = CUShort(65535 - (Data2 * 256 + Data3))
                InfoNumberContents(0).Result = e_ErrorType.NORESULT
                InfoNumberContents(0).InfoNumber = &HC51
                myDataInterface.WriteInfoNumbers_ID(Me, ID_K5_Paras_CRC, InfoNumberContents)
            Case &H8006, K8_FactoryReset, K8_FactoryUpgrade
                Need_ProgMode_ON = False
                Need_Accesslevel = 0
                myDataInterface.SetProgrammingMode(Me, Need_ProgMode_ON)
            Case K8_Testbench
                TestbenchOn = (Para1 = 1)
            Case K8_K3
                K3On = (Para1 = 1)
            Case K8_ResetUserStat
                StateUserStatRW = eStatePara.WritingReady
                MessageStateUserStaRW = "Reset Statistics successfull"
                myDataInterface.RequestMode(Me, &H0, &H0, 0)
            Case K8_ResetStat
                StateStatRW = eStatePara.WritingReady
                MessageStateStatRW = "Reset Statistics successfull"
                myDataInterface.RequestMode(Me, &H0, &H0, 0)
            Case K8_ResetHistory
                ' History records are cleared locally too, so the old content is not shown after
                ' the device has erased it.
                StateHistRW = eStatePara.WritingReady
                MessageStateHistRW = "Reset History successfull"
                For i = 0 To K9_Hist_Stream.Length - 1
                    K9_Hist_Stream(i).clear()
                Next
                myDataInterface.RequestMode(Me, &H0, &H0, 0)
        End Select
    End Sub

    ''' <summary>
    ''' The length of a counter stream: its chunks are asked for next; an empty stream has ended.
    ''' </summary>
    Public Overrides Sub ReadK9_0_FSOE_Result(ByVal Result As Types.e_ErrorType, ByVal ID As UInt16, ByVal Len As UInt16, ByVal nn As Byte, ByVal access As Byte)
        If Result <> e_ErrorType.SUCCESS Then Exit Sub
        StreamLen(ID) = Len
        If Len = 0 Then
            StreamEnded(ID)
        Else
            myDataInterface.ReadK9_1(Me, ID, 0, 4, Len)
        End If
    End Sub
    Private Sub StreamEnded(ByVal ID As UInt16)
        StreamReady(ID) = True
        If (ID = e_StreamingIds.Kundenstati And StateStatCompleteUserStat = eStateStat.StreamingCounter) Or
           (ID = e_StreamingIds.Kromstati And StateStatCompleteRalravioStat = eStateStat.StreamingCounter) Or
           (ID <> e_StreamingIds.Kundenstati And ID <> e_StreamingIds.Kromstati) Then
            ReadStreamList(ID)
        End If
    End Sub

    ''' <summary>
    ''' Handles the stream answers: ID 4 carries history records, ID 3 the statistics bit masks and
    ''' the counter streams two little-endian infonumbers per 4-byte chunk.
    ''' </summary>
    Public Overrides Sub ReadK9_1_ResponseResult(ByVal Result As Types.e_ErrorType, ByVal ID As UInt16, ByVal offset As UInt16, ByVal Data() As Byte)
        Dim i As UInt16

        If Result <> e_ErrorType.SUCCESS Then Exit Sub

        If ID = e_StreamingIds.Fehlerhistorie Then
            ' Each history record is 24 bytes, so offset 72 fills record 3. The history counts as
            ' read once all 10 records are valid.
            i = offset \ 24
            If Data.Length >= 24 And i < K9_Hist_Stream.Length Then
                K9_Hist_Stream(i).Input = clc4ByteToUINT32(Data(0), Data(1), Data(2), Data(3))
                K9_Hist_Stream(i).uError = clc4ByteToUINT32(Data(4), Data(5), Data(6), Data(7))
                K9_Hist_Stream(i).Diag = clc4ByteToUINT32(Data(8), Data(9), Data(10), Data(11))
                K9_Hist_Stream(i).Std = clc4ByteToUINT32(Data(12), Data(13), Data(14), Data(15))
                K9_Hist_Stream(i).ECode_L = CType(Data(16) + (256 * Data(17)), UInt16)
                K9_Hist_Stream(i).ECode_s = Data(18)
                K9_Hist_Stream(i).uEvent = Data(19)
                K9_Hist_Stream(i).MainVoltage = CType(Data(20) + (256 * Data(21)), UInt16)
                K9_Hist_Stream(i).Temperatur = CShort(If(Data(22) + 256 * Data(23) > 32767, Data(22) + 256 * Data(23) - 65536, Data(22) + 256 * Data(23)))
                K9_Hist_Stream(i).valid = True
            End If
            If GetK9_Hist_Stream_Status() And StateHistRW = eStatePara.Reading Then StateHistRW = eStatePara.ReadingReady
        ElseIf ID = e_StreamingIds.RelevanteFehler Then
            Dim startnr As Integer = 8 * offset
            Dim number As Integer
            ' A set bit maps to base + 8 * offset + 8 * byte + bit + 1; the user statistics start at
            ' 3500, the device statistics at 3200.
            For tmp1 = 0 To Data.Length - 2
                For tmp2 = 0 To 7
                    If Data(tmp1) And (1 << tmp2) Then
                        number = startnr + tmp1 * 8 + (tmp2 + 1)
                        If CustomStat_stream Then K5UserStat.AddViewItem(3500 + number, 2, 1, 0, 0, 65535, 5, 0)
                        If Stat_stream Then K5Stat.AddViewItem(3200 + number, 2, 1, 0, 0, 65535, 5, 0)
                    End If
                Next
            Next
            ' The bit stream ends from offset 20; the found infonumbers are then read.
            If (offset >= 20) Then
                If CustomStat_stream Then
                    CustomStat_stream = False
                    If K5UserStat.getanz > 0 Then StartReadInfoNrList(K5UserStat, ID_K5_UserStat, "Error in StartReadUserStat")
                End If
                If Stat_stream Then
                    Stat_stream = False
                    If K5Stat.getanz > 0 Then StartReadInfoNrList(K5Stat, ID_K5_Stat, "Error in StartReadStat")
                End If
            End If
        Else
            Dim aID As Integer
            Dim aList As clsListInfonumbers = StreamList(ID, aID)
            If IsNothing(aList) Then Exit Sub
            If Data.Length >= 4 Then
                aList.AddViewItem(CType(Data(0) + 256 * Data(1), UInt16), 2, 1, 0, 0, 65535, 5, 0)
                aList.AddViewItem(CType(Data(2) + 256 * Data(3), UInt16), 2, 1, 0, 0, 65535, 5, 0)
            End If
            If StreamLen.ContainsKey(ID) AndAlso offset + Data.Length >= StreamLen(ID) Then StreamEnded(ID)
        End If
    End Sub

    ''' <summary>
    ''' The passphrase or a firmware image has been written; the last one leaves programming mode.
    ''' </summary>
    Public Overrides Sub WriteK10_1_FSOE_Result(ByVal Result As Types.e_ErrorType, ByVal ID As UInt16, ByVal offset As UInt16, ByVal Anz As Byte)
        If Result <> e_ErrorType.SUCCESS Then
            AbortWriting("Error Tel: " & Result.ToString)
            If StateFirmwareRW = eStateStat.WritingReady Then StateFirmwareRW = eStateStat.None
        End If
        If ID = ID_K10_Passphrase Then K9_Passphrase = Passphrase.ToCharArray
        If ID = ID_K10_FirmwareA Or ID = ID_K10_FirmwareB Then
            FirmwarePending -= 1
            If FirmwarePending > 0 Then Exit Sub
        End If
        Need_ProgMode_ON = False
        Need_Accesslevel = 0
        myDataInterface.SetProgrammingMode(Me, Need_ProgMode_ON)
    End Sub

End Class
