' Handles a device over myDataInterface: it reads identification and parameter lists, streams
' parameter counter blocks, negotiates access level and programming mode, and writes checksum
' values back. Requests go out through myDataInterface and answers arrive later in the overridden
' result callbacks, which fill the clsListInfonumbers lists and move the eStateStat and eStatePara
' fields that callers poll. A write starts in StartWriteParas and then runs through GetMode, the
' PIN exchange and programming mode. It finishes when the mode is switched off again after the
' values are written. Stream blocks for IDs 39 to 42 rebuild the four parameter lists from raw
' bytes, and TransferReady reports whether a list has fully arrived.
Imports CalreBex
Imports CalreBex.Types

Public Class classDevice
    Inherits clsBaseDevice

    ''' <summary>
    ''' The four parameter lists stay Nothing until the first block of their stream arrives in
    ''' ReadK9_1_ResponseResult, which creates and fills them.
    ''' </summary>
    Public K5NewiParas As clsListInfonumbers
    Public K5OldiParas As clsListInfonumbers
    Public K5NewfsParas As clsListInfonumbers
    Public K5OldfsParas As clsListInfonumbers
    ''' <summary>
    ''' Declared with upper bound 2, so each of these arrays has three elements, but the stream
    ''' handler only writes indexes 0 and 1 from bytes 4 and 5 of a later block.
    ''' </summary>
    Public K5NewInterface(2) As UShort
    Public K5fsNewParas(2) As UShort
    Public K5OldInterface(2) As UShort
    Public K5fsOldParas(2) As UShort
    Public K5Identdata As clsListInfonumbers
    ''' <summary>
    ''' These IDs are passed to ReadInfoNumbers_ID and WriteInfoNumbers_ID. ID_K5_Paras_CRC (20)
    ''' also serves as the block size when stream offsets are divided and as the minimum block
    ''' length, and it is compared with the access level in GetModeResult.
    ''' </summary>
    Public Const ID_K5_Identdata As Integer = 9
    Public Const ID_K5_NewiParasCounter As Integer = 10
    Public Const ID_K5_OldiParasStat As Integer = 16
    Public Const ID_K5_Dongle As Integer = 18
    Public Const ID_K5_Paras_CRC As Integer = 20
    Public Const ID_K5_InterfaceParas_CRC As Integer = 25
    Public Const ID_K5_NewfsParasCounter As Integer = 29
    Public Const ID_K5_OldfsParasCounter As Integer = 30

    Enum Listtag
        Paras = 2
        Idendata = 11
    End Enum


    ''' <summary>
    ''' Creates the list when it is Nothing, which is why aList is ByRef, then resizes it to anz
    ''' items and resets each slot to defaults with InfoNumber 0. With anz = 0 the upper bound
    ''' becomes -1, so the list ends up empty and the loop does not run. Callers then grow it with
    ''' AddViewItem.
    ''' </summary>
    Public Sub Init_ListInfonumbers(ByRef aList As clsListInfonumbers, anz As UShort, LstTag As Listtag)
        If IsNothing(aList) Then
            aList = New clsListInfonumbers
        End If
        ' ReDim Preserve keeps existing references, but the loop below replaces every slot anyway,
        ' so no earlier content survives.
        ReDim Preserve aList.ViewItemInfonumber(anz - 1)
        aList.tag = LstTag
        For i = 0 To anz - 1
            aList.ViewItemInfonumber(i) = New clsViewItemInfonumber
            aList.ViewItemInfonumber(i).Busdata = 32768
            aList.ViewItemInfonumber(i).Userdata = 32768
            aList.ViewItemInfonumber(i).Offset = 0
            aList.ViewItemInfonumber(i).Gain = 1
            aList.ViewItemInfonumber(i).DataValid = False
            aList.ViewItemInfonumber(i).DataType = 0
            aList.ViewItemInfonumber(i).InfoNumber = 0
            aList.ViewItemInfonumber(i).Writedata = 32768
            aList.ViewItemInfonumber(i).Minlimit = 0
            aList.ViewItemInfonumber(i).Maxlimit = 65535
            aList.ViewItemInfonumber(i).VisuPara1 = 4
            aList.ViewItemInfonumber(i).VisuPara2 = 0
        Next
    End Sub

    ''' <summary>
    ''' Builds the nine-item identification list. InitViewItem ignores its index argument and fills
    ''' the first slot whose InfoNumber is still 0, so the order of calls decides where each item
    ''' lands. The first three calls fill slots 0 to 2, the loop fills slots 3 to 7 with info
    ''' numbers 537 to 541, and the last call fills slot 8.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        K5Identdata = New clsListInfonumbers
        Init_ListInfonumbers(K5Identdata, 9, Listtag.Idendata)
        K5Identdata.InitViewItem(0, 4009, 2, 1, 0, 0, 65535, 4, 0)
        K5Identdata.InitViewItem(1, 4011, 2, 1, 0, 0, 65535, 4, 0)
        K5Identdata.InitViewItem(2, 4012, 2, 1, 0, 0, 65535, 4, 0)
        For i As Byte = 0 To 4
            K5Identdata.InitViewItem(i + 3, 537 + i, 2, 1, 0, 0, 65535, 4, 0)
        Next
        K5Identdata.InitViewItem(8, 3167, 2, 1, 0, 0, 65535, 4, 0)
    End Sub

    ''' <summary>
    ''' Builds one request entry for each item in the list, copying its info number, and marks every
    ''' item invalid so that TransferReady reports False until fresh data is stored. It then hands
    ''' the request to myDataInterface under aID. Any exception shows Errorstr, unless it is empty,
    ''' and returns False. If no interface is set, nothing is sent but True is still returned.
    ''' </summary>
    Private Function StartReadInfoNrList(ByRef aList As clsListInfonumbers, ByRef aID As Integer, ByRef Errorstr As String) As Boolean
        Try
            Dim Content(aList.ViewItemInfonumber.Length - 1) As clsInfoNumberContent

            For i = 0 To Content.Length - 1
                Content(i) = New clsInfoNumberContent
                Content(i).Content = 32768
                Content(i).Result = 0
                Content(i).InfoNumber = aList.ViewItemInfonumber(i).InfoNumber
                aList.ViewItemInfonumber(i).DataValid = False
            Next
            If Not IsNothing(myDataInterface) Then
                myDataInterface.ReadInfoNumbers_ID(Me, aID, Content)
            End If
        Catch ex As Exception
            If Errorstr <> "" Then
                MessageBox.Show(Errorstr)
            End If
            Return False
        End Try
        Return True
    End Function


    ''' <summary>
    ''' Starts all four parameter groups. A group whose counter stream is ready is read directly and
    ''' marked ReadingCounter. Otherwise its stream (39 to 42) is started and the group is marked
    ''' StreamingCounter. Every group is started even if an earlier one failed. If any start fails,
    ''' all four states go back to None and False is returned, so callers see either all four
    ''' running or none.
    ''' </summary>
    Public Function StartReadCompleteParams() As Boolean
        Dim fin As Boolean = False
        Dim fin1 As Boolean = False
        Dim fin2 As Boolean = False
        Dim fin3 As Boolean = False

        If OldiParasCounter_stream_ready Then
            fin = StartReadOldiParas()
            OldiParasStat = eStateStat.ReadingCounter
        Else
            fin = StartStreamCounter(39)
            OldiParasStat = eStateStat.StreamingCounter
        End If

        If NewiParasCounter_stream_ready Then
            fin1 = StartReadNewiParas()
            NewiParasStat = eStateStat.ReadingCounter
        Else
            fin1 = StartStreamCounter(40)
            NewiParasStat = eStateStat.StreamingCounter
        End If

        If OldfsParasCounter_stream_ready Then
            fin2 = StartReadOldfsParas()
            OldfsParasStat = eStateStat.ReadingCounter
        Else
            fin2 = StartStreamCounter(41)
            OldfsParasStat = eStateStat.StreamingCounter
        End If

        If NewfsParasCounter_stream_ready Then
            fin3 = StartReadNewfsParas()
            NewfsParasStat = eStateStat.ReadingCounter
        Else
            fin3 = StartStreamCounter(42)
            NewfsParasStat = eStateStat.StreamingCounter
        End If

        If Not fin Or Not fin1 Or Not fin2 Or Not fin3 Then
            fin = False
            NewiParasStat = eStateStat.None
            OldiParasStat = eStateStat.None
            NewfsParasStat = eStateStat.None
            OldfsParasStat = eStateStat.None
        End If

        Return fin
    End Function

    Public Function StartReadNewiParas() As Boolean
        Dim fin As Boolean = StartReadInfoNrList(K5NewiParas, ID_K5_NewiParasCounter, "Error in StartReadNewiParas")
        Return fin
    End Function

    Public Function StartReadOldfsParas() As Boolean
        Dim fin As Boolean = StartReadInfoNrList(K5OldfsParas, ID_K5_OldfsParasCounter, "Error in StartReadOldfsParas")
        Return fin
    End Function
    Public Function StartReadNewfsParas() As Boolean
        Dim fin As Boolean = StartReadInfoNrList(K5NewfsParas, ID_K5_NewfsParasCounter, "Error in StartReadNewfsParas")
        Return fin
    End Function

    ''' <summary>
    ''' Reads the identification list first. Only if that request can be sent does it ask the device
    ''' for its mode, which starts the GetModeResult, PIN and programming-mode chain. On failure the
    ''' message is set for the caller and Abort is returned.
    ''' </summary>
    Public Function StartWriteParas() As eStatePara
        If StartReadInfoNrList(K5Identdata, ID_K5_Identdata, "") Then
            myDataInterface.GetMode(Me)
            Return eStatePara.Writing
        Else
            MessageStateParaRW = "Error reading Ident-data"
        End If
        Return eStatePara.Abort
    End Function

    ''' <summary>
    ''' Requests the stream and clears that stream's ready flag, so the next StartReadCompleteParams
    ''' starts the stream again instead of reading directly. A non-zero result from ReadK9_0 counts
    ''' as success.
    ''' </summary>
    Public Function StartStreamCounter(StreamID As UShort) As Boolean
        Dim fin As Boolean = CBool(myDataInterface.ReadK9_0(Me, StreamID))
        If StreamID = 39 Then
            OldiParasCounter_stream_ready = False
        End If
        If StreamID = 40 Then
            NewiParasCounter_stream_ready = False
        End If
        If StreamID = 41 Then
            OldfsParasCounter_stream_ready = False
        End If
        If StreamID = 42 Then
            NewfsParasCounter_stream_ready = False
        End If
        Return fin
    End Function

    Public Function StartReadOldiParas() As Boolean
        Dim fin As Boolean = StartReadInfoNrList(K5OldiParas, ID_K5_OldiParasStat, "Error in StartReadOldiParas")
        Return fin
    End Function

    ''' <summary>
    ''' Returns False for an empty list. Otherwise it scans until the first invalid item. For a
    ''' write, any invalid item gives False. For a read, the result falls back to the validity of
    ''' the last item. Example: valid, invalid, valid gives False when writing and True when
    ''' reading.
    ''' </summary>
    Public Function TransferReady(ByRef ListInfonumbers As clsListInfonumbers, bWrite As Boolean) As Boolean
        Dim i As Integer
        Dim fin As Boolean = True
        If ListInfonumbers.ViewItemInfonumber.Length = 0 Then
            Return False
        Else
            For i = 0 To ListInfonumbers.ViewItemInfonumber.Length - 1
                fin = ListInfonumbers.ViewItemInfonumber(i).DataValid
                If Not fin Then
                    Exit For
                End If
            Next
            If Not fin And Not bWrite Then
                fin = ListInfonumbers.ViewItemInfonumber(ListInfonumbers.ViewItemInfonumber.Length - 1).DataValid
            End If
            Return fin
        End If
    End Function

    ''' <summary>
    ''' The values are not consecutive, so compare states by name rather than by arithmetic.
    ''' </summary>
    Public Enum eStateStat
        None = 0
        StreamingCounter = 1
        ReadingCounter = 3
        ReadingCounterReady = 4
        ReadingErrors = 7
    End Enum

    Public Enum eStatePara
        None = 0
        Writing = 2
        Abort = 4
        WritingReady = 6
        WaitForWriting = 9
    End Enum


    Public DevicePin As UShort = 1234
    Public bWrongPin As Boolean = False
    ''' <summary>
    ''' Counts PIN transmissions in GetModeResult. It is reset to 0 once the access level is
    ''' sufficient or after the retry limit is reached.
    ''' </summary>
    Dim AnzSetPin As UShort = 0


#Region "K9 Daten exchange"
    Dim UserCnt_stream_ready As Boolean = False
    Dim OldiParasCounter_stream_ready As Boolean = False
    Dim NewiParasCounter_stream_ready As Boolean = False
    Dim NewfsParasCounter_stream_ready As Boolean = False
    Dim OldfsParasCounter_stream_ready As Boolean = False

    Public StateParaRW As eStatePara = eStatePara.None
    Public MessageStateParaRW As String = ""
    Public StateParaInterfaceRW As eStatePara = eStatePara.None
    Public MessageStateParaInterfaceRW As String = ""

    Public NewiParasStat As eStateStat = eStateStat.None
    Public OldiParasStat As eStateStat = eStateStat.None

    Public NewfsParasStat As eStateStat = eStateStat.None
    Public OldfsParasStat As eStateStat = eStateStat.None
    Public StateOldParas As eStateStat = eStateStat.None
    Public PIN As UShort


#End Region

    Private ServiceResult As e_ErrorType
    Private ServiceResultData() As Byte


#Region "ansiedie Methodik"


    ''' <summary>
    ''' The payload is copied only when Result is 1 (OK). The result code is stored in every case,
    ''' so an error keeps the previous data buffer alongside the new error code.
    ''' </summary>
    Public Overrides Sub RX(Result As e_ErrorType, Data() As Byte)
        If Result = 1 Then ' OK

            ServiceResultData = Data.Clone
        End If
        ServiceResult = Result
    End Sub


    Public ProgMode_ON As Boolean
    Public Device_AccessLevel As Byte
    Public Need_ProgMode_ON As Boolean
    Public Need_Accesslevel As Byte

    ''' <summary>
    ''' Acts only when Data is 129, which GetModeResult also passes when no mode change is needed.
    ''' When programming mode ends, any pending write moves from Writing to WritingReady. If neither
    ''' state is active, the monitor is stopped and a message is shown. The VB End statement then
    ''' terminates the whole process.
    ''' </summary>
    Public Overrides Sub SetProgrammingModeResult(Result As Types.e_ErrorType, Data As Byte)
        If Data = 129 Then
            ProgMode_ON = Need_ProgMode_ON
            If ProgMode_ON = False Then
                progMode = False
                If StateParaRW = eStatePara.Writing Then
                    StateParaRW = eStatePara.WritingReady
                End If
                If StateParaInterfaceRW = eStatePara.Writing Then
                    StateParaInterfaceRW = eStatePara.WritingReady

                End If

                If StateParaRW = eStatePara.None And StateParaInterfaceRW = eStatePara.None Then
                    If Not IsNothing(Monitor) Then
                        Monitor.StopMonitor()
                        Monitor = Nothing
                    End If
                    MessageBox.Show(msg("msgDataTransmit"))
                    End
                End If

            Else
                progMode = True
            End If
        End If
    End Sub

    Public _progMode As Boolean = False

    Public Property progMode As Boolean
        Get
            Return _progMode
        End Get
        Set(value As Boolean)
            _progMode = value
        End Set
    End Property

    ''' <summary>
    ''' If the device grants at least Need_Accesslevel, the PIN counter is cleared and the
    ''' programming mode is switched only when it differs from Need_ProgMode_ON. Otherwise the PIN
    ''' is sent, up to twice. Trace: counter 0 sends and becomes 1, counter 1 sends and becomes 2,
    ''' and a third shortfall resets it to 0, sets bWrongPin and stops the chain.
    ''' </summary>
    Public Overrides Sub GetModeResult(Result As Types.e_ErrorType, Progmode As Boolean, AccessLevel As Byte, Testmode As Byte, Timeout As Byte)
        ProgMode_ON = Progmode
        Device_AccessLevel = AccessLevel
        If Device_AccessLevel >= Need_Accesslevel Then
            AnzSetPin = 0
            bWrongPin = False
            If ProgMode_ON = Need_ProgMode_ON Then
                '                 gleicher Mode
                SetProgrammingModeResult(Types.e_ErrorType.OK, 129)
            Else
                'hier wird einfach angenomen das es klappen wird! keine Prüfung
                myDataInterface.SetProgrammingMode(Me, Need_ProgMode_ON)
            End If
        Else
            If AnzSetPin >= 2 Then
                AnzSetPin = 0
                bWrongPin = True
                Exit Sub
            Else 'transmit PIN
                AnzSetPin += 1
                myDataInterface.RequestMode(Me, Need_Accesslevel, 0, DevicePin) 'Setz PIN
                ' For required levels below 20, the chain stops here and continues in
                ' RequestModeResult and ConfirmModeResult, which query the mode again. Higher
                ' levels fall through and query the mode at once.
                If Need_Accesslevel < ID_K5_Paras_CRC Then
                    Exit Sub
                End If
            End If
            myDataInterface.GetMode(Me)
        End If
    End Sub

    Public wrtParaActive As Boolean = False

    ''' <summary>
    ''' Only a short acknowledgement with a non-zero random value is answered. The response is
    ''' computed from the required access level and that value, and after it is confirmed
    ''' ConfirmModeResult queries the mode again.
    ''' </summary>
    Public Overrides Sub RequestModeResult(Result As Types.e_ErrorType, ShortAck As Boolean, RandomValue As UShort)
        If ShortAck = True And RandomValue <> 0 Then 'Sende Random -> CONF
            Dim rnDat As UShort = 0
            rnDat = MyBase.clc_Random_pw(Need_Accesslevel, RandomValue)
            myDataInterface.ConfirmMode(Me, rnDat)
        End If
    End Sub

    Public Overrides Sub ConfirmModeResult(Result As Types.e_ErrorType, Data As Byte)
        ' Data = Returncode

        myDataInterface.GetMode(Me)
    End Sub

    ''' <summary>
    ''' Whether or not the write succeeded, programming mode is switched off and the required access
    ''' level is reset. On failure both write states become Abort. On success they stay Writing
    ''' until SetProgrammingModeResult, with an answer of 129, moves them to WritingReady.
    ''' </summary>
    Public Overrides Sub WriteInfoNumbers_ID_Result(Result As Types.e_ErrorType, ID As UShort, ByRef Contents() As Types.clsInfoNumberContent)
        Dim fin As Boolean
        Dim Idx As Integer
        Dim RcvdContents() As clsInfoNumberContent
        fin = True
        If IsNothing(Contents) = True Or Result <> 1 Then
            MessageBox.Show("Error Tel: " & Result.ToString)
            Need_ProgMode_ON = False
            Need_Accesslevel = 0
            myDataInterface.SetProgrammingMode(Me, Need_ProgMode_ON)
            StateParaRW = eStatePara.Abort
            StateParaInterfaceRW = eStatePara.Abort

        Else 'Parameters geschrieben
            Need_ProgMode_ON = False
            Need_Accesslevel = 0
            myDataInterface.SetProgrammingMode(Me, Need_ProgMode_ON)

            ReDim RcvdContents(Contents.Length - 1)
            For i = 0 To Contents.Length - 1
                RcvdContents(i) = New clsInfoNumberContent
            Next

            ' Stops at the first entry whose result is not 1. Idx then still points at that entry
            ' for the error message below.
            For Idx = 0 To Contents.Length - 1
                RcvdContents(Idx) = Contents(Idx)
                If RcvdContents(Idx).Result <> 1 Then
                    fin = False
                    Exit For
                End If
            Next
            If fin = False Then
                MessageBox.Show("Error Tel: " & RcvdContents(Idx).Result.ToString)
            Else
                ' alles gschrieben

            End If

        End If

    End Sub

    ''' <summary>
    ''' Ignores telegrams whose result is not 1. For type 84h with command 8014h, Data1 selects the
    ''' follow-up: 82h or 1h sends a further request for the same Para1, and 0h writes the received
    ''' value as a checksum.
    ''' </summary>
    Public Overrides Sub ServiceRequestResponseResult(Result As e_ErrorType, TelType As Byte, Cmd As UShort, Para1 As Byte, Para2 As Byte, Data1 As Byte, Data2 As Byte, Data3 As Byte)
        If Result <> 1 Then
            Exit Sub
        End If

        If TelType = &H84 And Cmd = &H8014 Then
            If Data1 = &H82 Then
                myDataInterface.ServiceK8Request(Me, &H4, &H8014, Para1, 0)
            End If
            If Data1 = &H1 Then
                myDataInterface.ServiceK8Request(Me, &H4, &H8014, Para1, &H1)
            End If
            If Data1 = &H0 Then
                Dim Data As UShort
                ' The two bytes form a big-endian value. Example: Data2 = 12h and Data3 = 34h give
                ' 4660. For Para1 values other than 3 or 20, or when CurrentUserRole is 4 or
                ' higher, the value is inverted, giving 65535 - 4660 = 60875.
                If (Para1 = 3 Or Para1 = ID_K5_Paras_CRC) And CurrentUserRole < 4 Then
                    Data = Data2 * 256 + Data3
                Else
                    Data = 65535 - (Data2 * 256 + Data3)
                End If

                Dim kCnts(0) As clsInfoNumberContent
                kCnts(0) = New clsInfoNumberContent
                kCnts(0).Content = Data
                kCnts(0).Result = 0
                ' Para1 3 writes info number 3153 under the parameter checksum ID, and Para1 20
                ' writes info number 4575 under the interface checksum ID. UpdateCRC uses the same
                ' targets, but selects them with 0 and 1.
                Select Case Para1
                    Case 3
                        kCnts(0).InfoNumber = 3153
                        myDataInterface.WriteInfoNumbers_ID(Me, ID_K5_Paras_CRC, kCnts)
                    Case 20
                        kCnts(0).InfoNumber = 4575
                        myDataInterface.WriteInfoNumbers_ID(Me, ID_K5_InterfaceParas_CRC, kCnts)
                    Case Else
                        MessageBox.Show("Invalid interval request!")
                End Select

            End If
        End If

        ' For type 90h, Data1 is passed on as the length to read, and Para1 and Para2 form the
        ' big-endian start offset. Example: Para1 = 1 and Para2 = 2 give offset 258.
        If TelType = &H90 And Data1 > 0 Then 'K9 -> Idle
            myDataInterface.ReadK9_1(Me, Cmd, 0, Data1, Para1 * &H100 + Para2)
        End If
    End Sub

#End Region

    ''' <summary>
    ''' Streams 39 to 42 each feed one list. A block at an offset below 20 with at least 20 bytes
    ''' rebuilds the list with two items, taken from little-endian byte pairs 0-1 and 2-3. Example:
    ''' Data(0) = 10h and Data(1) = 2 give 16 + 512 = 528. Any other block longer than 6 bytes
    ''' stores only bytes 4 and 5 in the matching array.
    ''' </summary>
    Public Overrides Sub ReadK9_1_ResponseResult(Result As e_ErrorType, ID As UShort, offset As UShort, Data() As Byte)
        If Result <> 1 Then
            Exit Sub
        End If
        If ID = 39 Then
            Dim laufnummer As UShort
            ' Integer division by 20 gives the block's sequence number. Offsets 0 to 19 count as
            ' the first block.
            laufnummer = CType(offset \ ID_K5_Paras_CRC, UShort)
            If Data.Length >= ID_K5_Paras_CRC And laufnummer = 0 Then
                ' Empties the list before adding items, so a repeated first block replaces the
                ' earlier items instead of adding to them.
                Init_ListInfonumbers(K5OldiParas, 0, Listtag.Paras)
                K5OldiParas.AddViewItem(4246, 2, 1, 0, 0, 8, 4, 0)
                K5OldiParas.AddViewItem(5144, 2, 1, 0, 0, 1, 4, 0)

                K5OldiParas.ViewItemInfonumber(0).Userdata = Data(0) + 256 * Data(1)
                K5OldiParas.ViewItemInfonumber(1).Userdata = Data(2) + 256 * Data(3)

                K5OldiParas.ViewItemInfonumber(0).DataValid = True
                K5OldiParas.ViewItemInfonumber(1).DataValid = True

            ElseIf Data.Length > 6 Then
                K5OldInterface(0) = Data(4)
                K5OldInterface(1) = Data(5)
            End If
        End If

        If ID = 40 Then
            Dim laufnummer As UShort
            laufnummer = CType(offset \ ID_K5_Paras_CRC, UShort)
            If Data.Length >= ID_K5_Paras_CRC And laufnummer = 0 Then
                Init_ListInfonumbers(K5NewiParas, 0, Listtag.Paras)
                K5NewiParas.AddViewItem(4246, 2, 1, 0, 0, 8, 4, 0)
                K5NewiParas.AddViewItem(5144, 2, 1, 0, 0, 1, 4, 0)

                K5NewiParas.ViewItemInfonumber(0).Userdata = Data(0) + 256 * Data(1)
                K5NewiParas.ViewItemInfonumber(1).Userdata = Data(2) + 256 * Data(3)

                K5NewiParas.ViewItemInfonumber(0).DataValid = True
                K5NewiParas.ViewItemInfonumber(1).DataValid = True
            ElseIf Data.Length > 6 Then
                K5NewInterface(0) = Data(4)
                K5NewInterface(1) = Data(5)
            End If
        End If

        If ID = 41 Then
            Dim laufnummer As UShort
            laufnummer = CType(offset \ ID_K5_Paras_CRC, UShort)
            If Data.Length >= ID_K5_Paras_CRC And laufnummer = 0 Then
                Init_ListInfonumbers(K5OldfsParas, 0, Listtag.Paras)
                K5OldfsParas.AddViewItem(3110, 2, 1, 0, 2, 20, 4, 0)
                K5OldfsParas.AddViewItem(5143, 2, 1, 0, 0, 4, 4, 0)

                K5OldfsParas.ViewItemInfonumber(0).Userdata = Data(0) + 256 * Data(1)
                K5OldfsParas.ViewItemInfonumber(1).Userdata = Data(2) + 256 * Data(3)
                K5OldfsParas.ViewItemInfonumber(0).DataValid = True
                K5OldfsParas.ViewItemInfonumber(1).DataValid = True
            ElseIf Data.Length > 6 Then
                K5fsOldParas(0) = Data(4)
                K5fsOldParas(1) = Data(5)
            End If
        End If

        If ID = 42 Then
            Dim laufnummer As UShort
            laufnummer = CType(offset \ ID_K5_Paras_CRC, UShort)
            If Data.Length >= ID_K5_Paras_CRC And laufnummer = 0 Then
                Init_ListInfonumbers(K5NewfsParas, 0, Listtag.Paras)
                K5NewfsParas.AddViewItem(3110, 2, 1, 0, 2, 20, 4, 0)
                K5NewfsParas.AddViewItem(5143, 2, 1, 0, 0, 4, 4, 0)
                K5NewfsParas.ViewItemInfonumber(0).Userdata = Data(0) + 256 * Data(1)
                K5NewfsParas.ViewItemInfonumber(1).Userdata = Data(2) + 256 * Data(3)

                K5NewfsParas.ViewItemInfonumber(0).DataValid = True
                K5NewfsParas.ViewItemInfonumber(1).DataValid = True
            ElseIf Data.Length > 6 Then
                K5fsNewParas(0) = Data(4)
                K5fsNewParas(1) = Data(5)
            End If
        End If

    End Sub
    Public Overrides Sub IdentResult(Result As e_ErrorType, IdentData As clsIdentifikation)
        Identification = IdentData
    End Sub

    ''' <summary>
    ''' Writes one checksum value: para1 0 targets info number 3153 under ID 20, and para1 1 targets
    ''' info number 4575 under ID 25. Any other value only shows a message and sends nothing.
    ''' </summary>
    Public Sub UpdateCRC(para1 As UShort, crc As UShort)
        Dim kCnts(0) As clsInfoNumberContent
        kCnts(0) = New clsInfoNumberContent
        kCnts(0).Content = crc
        kCnts(0).Result = 0
        Select Case para1
            Case 0
                kCnts(0).InfoNumber = 3153
                myDataInterface.WriteInfoNumbers_ID(Me, ID_K5_Paras_CRC, kCnts)
            Case 1
                kCnts(0).InfoNumber = 4575
                myDataInterface.WriteInfoNumbers_ID(Me, ID_K5_InterfaceParas_CRC, kCnts)
            Case Else
                MessageBox.Show("Invalid interval request!")
        End Select


    End Sub

    ''' <summary>
    ''' Holds the display items of one list. ViewItemInfonumber must be allocated before GetValue,
    ''' InitViewItem or AddViewItem is called, because each of them reads its Length.
    ''' </summary>
    Public Class clsListInfonumbers
        Public tag As Listtag
        Public ProjectdataLoaded As Boolean = False
        Public ViewItemInfonumber() As clsViewItemInfonumber

        ''' <summary>
        ''' Returns the Userdata of the first item with a matching info number, or 32768 when no
        ''' item matches.
        ''' </summary>
        Function GetValue(ByVal aInfoNr As UInt16) As Double
            GetValue = 32768
            For i As Integer = 0 To ViewItemInfonumber.Length - 1
                If ViewItemInfonumber(i).InfoNumber = aInfoNr Then
                    GetValue = ViewItemInfonumber(i).Userdata
                    Exit For
                End If
            Next
        End Function

        ''' <summary>
        ''' Fills the first slot whose InfoNumber is 0 and ignores ndx. If every slot is already
        ''' used, nothing changes. An info number of 0 cannot be stored, because that slot would
        ''' still count as free.
        ''' </summary>
        Sub InitViewItem(ndx As Integer, ByVal aInfoNr As UInt16, aDataType As Byte, aGain As Double, aOffset As Double, aMinlimit As Double, aMaxlimit As Double, aVisuPara1 As UInt16, aVisuPara2 As UInt16, Optional aWriteAccess As UInt16 = 0)

            For i As Integer = 0 To ViewItemInfonumber.Length - 1
                If ViewItemInfonumber(i).InfoNumber = 0 Then
                    ViewItemInfonumber(i).InfoNumber = aInfoNr
                    ViewItemInfonumber(i).DataType = aDataType
                    ViewItemInfonumber(i).Gain = aGain
                    ViewItemInfonumber(i).Offset = aOffset
                    ViewItemInfonumber(i).Minlimit = aMinlimit
                    ViewItemInfonumber(i).Maxlimit = aMaxlimit
                    ViewItemInfonumber(i).VisuPara1 = aVisuPara1
                    ViewItemInfonumber(i).VisuPara2 = aVisuPara2
                    ViewItemInfonumber(i).WriteAccess = aWriteAccess
                    ViewItemInfonumber(i).Userdata = 32768
                    ViewItemInfonumber(i).DataValid = False
                    ViewItemInfonumber(i).Writedata = 32768
                    ViewItemInfonumber(i).Busdata = 32768
                    Exit For
                End If
            Next
        End Sub

        ''' <summary>
        ''' Grows the array by one slot and fills it. The new item starts invalid, with 32768 in its
        ''' user, write and bus data, just like the slots created by InitViewItem.
        ''' </summary>
        Sub AddViewItem(ByVal aInfoNr As UInt16, aDataType As Byte, aGain As Double, aOffset As Double, aMinlimit As Double, aMaxlimit As Double, aVisuPara1 As UInt16, aVisuPara2 As UInt16)
            Dim Ndx As Integer = ViewItemInfonumber.Length
            ReDim Preserve ViewItemInfonumber(Ndx)
            ViewItemInfonumber(Ndx) = New clsViewItemInfonumber
            ViewItemInfonumber(Ndx).InfoNumber = aInfoNr
            ViewItemInfonumber(Ndx).DataType = aDataType
            ViewItemInfonumber(Ndx).Gain = aGain
            ViewItemInfonumber(Ndx).Offset = aOffset
            ViewItemInfonumber(Ndx).Minlimit = aMinlimit
            ViewItemInfonumber(Ndx).Maxlimit = aMaxlimit
            ViewItemInfonumber(Ndx).VisuPara1 = aVisuPara1
            ViewItemInfonumber(Ndx).VisuPara2 = aVisuPara2
            ViewItemInfonumber(Ndx).Userdata = 32768
            ViewItemInfonumber(Ndx).DataValid = False
            ViewItemInfonumber(Ndx).Writedata = 32768
            ViewItemInfonumber(Ndx).Busdata = 32768
        End Sub

    End Class
End Class
