Imports Checksum
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' The rules the jobs rest on, through clsDataInterfaceChipCom and clsSerializer as the program
''' joins them, with a serial line whose device answers by a function.
''' </summary>
Public Class TelegramTests

    ''' <summary>
    ''' A serial line: records each telegram sent and answers it with Answer's bytes.
    ''' </summary>
    Class FakeLine
        Implements iCommunication
        ''' <summary>
        ''' Every telegram TX receives, in send order; locked because Count and the tests read it
        ''' while telegrams may still be arriving.
        ''' </summary>
        Public ReadOnly Sent As New List(Of Byte())
        ''' <summary>
        ''' Maps each sent telegram to the device's reply, so a test can answer per telegram (the
        ''' ident test looks at bytes 2 and 3); a fixed reply simply ignores its argument.
        ''' </summary>
        Public Answer As Func(Of Byte(), Byte())

        ''' <summary>
        ''' Records the telegram, then hands the reply to client.RX before returning, so the answer
        ''' reaches the caller inside its own TX call; the line always reports Response and never
        ''' times out.
        ''' </summary>
        Public Function TX(client As iCallbackCommunication, daten() As Byte) As e_ErrorType Implements iCommunication.TX
            SyncLock Sent
                Sent.Add(daten)
            End SyncLock
            client.RX(Answer(daten), e_ErrorType.Response)
            Return e_ErrorType.Response
        End Function

        ''' <summary>
        ''' Counts sent telegrams by their second byte, the type byte: GetMode's telegram {2,
        ''' &amp;H11, &amp;HBC} counts under &amp;H11.
        ''' </summary>
        Public Function Count(type As Byte) As Integer
            SyncLock Sent
                Return Sent.Where(Function(t) t(1) = type).Count
            End SyncLock
        End Function

        ''' <summary>
        ''' Reports a serial connector and opens without failure; Close does nothing, as there is no
        ''' port behind it.
        ''' </summary>
        Public Function InterfaceType() As iCommunication.e_Connector Implements iCommunication.InterfaceType
            Return iCommunication.e_Connector.SERIAL
        End Function
        Public Sub Close() Implements iCommunication.Close
        End Sub
        Public Function Open() As e_ErrorType Implements iCommunication.Open
            Return e_ErrorType.True
        End Function
    End Class

    ''' <summary>
    ''' Records the results the data interface reports.
    ''' </summary>
    Class Recorder
        Inherits clsBaseDevice
        ''' <summary>
        ''' One line per callback in arrival order, locked because callbacks and the test thread
        ''' both touch it; CInt(Result) puts the numeric result code in each line, 1 being Response.
        ''' </summary>
        Public ReadOnly Results As New List(Of String)
        Sub Add(s As String)
            SyncLock Results
                Results.Add(s)
            End SyncLock
        End Sub
        Public Overrides Sub GetModeResult(Result As e_ErrorType, Progmode As Boolean, AccessLevel As Byte, Testmode As Byte, Timeout As Byte)
            Add("mode " & CInt(Result) & " " & Progmode & " " & AccessLevel)
        End Sub
        Public Overrides Sub RequestModeResult(Result As e_ErrorType, ShortAck As Boolean, RandomValue As UShort)
            Add("request " & CInt(Result) & " " & ShortAck & " " & RandomValue)
        End Sub
        Public Overrides Sub ReadInfoNumbers_ID_Result(Result As e_ErrorType, ID As UShort, ByRef Contents() As clsInfoNumberContent)
            Add("read " & CInt(Result) & " " & String.Join(",", Contents.Select(Function(c) c.InfoNumber & "=" & c.Content)))
        End Sub
        Public Overrides Sub WriteInfoNumbers_ID_Result(Result As e_ErrorType, ID As UShort, ByRef Contents() As clsInfoNumberContent)
            Add("write " & CInt(Result) & " " & ID)
        End Sub
        Public Overrides Sub GetIdleServiceResult(Result As e_ErrorType, Progmode As Boolean, AccessLevel As Byte, Testmode As Byte, Timeout As Byte)
            Add("idle " & CInt(Result) & " " & Progmode & " " & AccessLevel)
        End Sub
        Public Overrides Sub IdentResult(Result As e_ErrorType, IdentData As clsIdentifikation)
            ' Records only whether the device name equals the firmware string, the fallback the
            ' ident test expects.
            Add("ident " & CInt(Result) & " " & (IdentData.Geraetename = IdentData.FWString))
        End Sub
    End Class

    ''' <summary>
    ''' Chains data interface → serializer → line and registers the data interface as the
    ''' serializer's client; the serializer is handed back ByRef for callers that want it.
    ''' </summary>
    Shared Function Link(line As FakeLine, ByRef serializer As clsSerializer) As clsDataInterfaceChipCom
        Dim di As New clsDataInterfaceChipCom
        serializer = New clsSerializer With {.CommInterface = line}
        di.CommInterface = serializer
        serializer.AddClient(di)
        Return di
    End Function

    ''' <summary>
    ''' The first result of request(data interface, recorder) when the device answers with answer.
    ''' </summary>
    Shared Function Reply(request As Func(Of clsDataInterfaceChipCom, Recorder, e_ErrorType), answer() As Byte) As String
        ' The same answer for every telegram, whatever was sent.
        Dim line As New FakeLine With {.Answer = Function(t) answer}
        Dim serializer As clsSerializer = Nothing
        Dim rec As New Recorder
        ' The request's own return value is dropped; only the line its callback records counts.
        request(Link(line, serializer), rec)
        ' Gives up after 5 s without failing; a missing callback then shows as Nothing from
        ' FirstOrDefault and fails the caller's Assert.Equal.
        Rig.WaitFor(Function() rec.Results.Count > 0, 5000)
        Return rec.Results.FirstOrDefault
    End Function

    <Fact>
    Sub Telegrams_CarryLengthAndCrc8_RepliesAreCheckedByBoth()
        Dim line As New FakeLine With {.Answer = Function(t) New Byte() {5, 1, 7, 0, &H3C, &H1E}}
        Dim serializer As clsSerializer = Nothing
        Dim rec As New Recorder
        Link(line, serializer).GetMode(rec)
        Assert.True(Rig.WaitFor(Function() rec.Results.Count > 0, 5000))
        ' GetMode's telegram: length byte 2 counts the two bytes after it, type &H11, then the
        ' CRC8.
        Assert.Equal(New Byte() {2, &H11, &HBC}, line.Sent(0))
        ' A valid reply gives Result 1 (Response), Progmode True and access level 7.
        Assert.Equal("mode 1 True 7", rec.Results(0))
        ' a wrong CRC, and a reply shorter than its length byte says
        Assert.Equal("mode 4 False 0", Reply(Function(d, r) d.GetMode(r), {5, 1, 7, 0, &H3C, &H1F}))
        ' The length byte 5 announces five bytes after it, but only three follow, so the reply is
        ' rejected just like the bad CRC.
        Assert.Equal("mode 4 False 0", Reply(Function(d, r) d.GetMode(r), {5, 1, 7, &HD5}))
    End Sub

    <Fact>
    Sub RefusedReply_IsNoShortAck_ErrorReply_GivesNoValue()
        ' The one-byte refusal &H82 still reports Response, but as no short acknowledgement and
        ' with RandomValue 0.
        Assert.Equal("request 1 False 0", Reply(Function(d, r) d.RequestMode(r, 7, 0, 1234), {&H82}))
        ' an error reply (last byte 255 - CRC) keeps Response and reads &H8000 for each number
        Dim list() As clsInfoNumberContent = {New clsInfoNumberContent With {.InfoNumber = 3153}}
        Assert.Equal("read 1 3153=32768", Reply(Function(d, r) d.ReadInfoNumbers_ID(r, 20, list), {3, 0, 0, &HFF - &H3A}))
    End Sub

    <Fact>
    Sub IdleReply_CutsEchoOfTelegram_ReplyBrokenOffInEchoIsTooShort()
        ' Every telegram, the idle-service request included, is refused with &H82, which gives the
        ' first recorded result.
        Dim line As New FakeLine With {.Answer = Function(t) New Byte() {&H82}}
        Dim serializer As clsSerializer = Nothing
        Dim rec As New Recorder
        Dim di As clsDataInterfaceChipCom = Link(line, serializer)
        di.StartIdleService(rec)
        Assert.True(Rig.WaitFor(Function() rec.Results.Count = 1, 5000))
        Dim tx() As Byte = line.Sent(0)
        ' Called directly, so the result is recorded before it returns and Results(1) needs no
        ' wait; the reply is the sent telegram's echo followed by the valid frame from the first
        ' test, and cutting the echo leaves that frame.
        di.IdleServiceResponse(4, tx, tx.Concat({5, 1, 7, 0, &H3C, &H1E}).ToArray, e_ErrorType.Response)
        Assert.Equal("idle 1 True 7", rec.Results(1))
        ' A two-byte reply that breaks off inside the echo leaves no frame: error 4, Progmode
        ' False, level 0.
        di.IdleServiceResponse(4, tx, {2, &H11}, e_ErrorType.Response)
        Assert.Equal("idle 4 False 0", rec.Results(2))
    End Sub

    <Fact>
    Sub InfoNumberResults_KeepIdsAbove255()
        Dim list() As clsInfoNumberContent = {New clsInfoNumberContent With {.InfoNumber = 3153}}
        Assert.Equal("read 1 3153=32768", Reply(Function(d, r) d.ReadInfoNumbers_ID(r, 300, list), {3, 0, 0, &HFF - &H3A}))
        ' ID 300 does not fit a byte; the result reports 300, not 300 mod 256 = 44.
        Assert.Equal("write 1 300", Reply(Function(d, r) d.WriteInfoNumbers_ID(r, 300, list), {&H81}))
    End Sub

    <Fact>
    Sub Ident_RefusedDeviceName_EndsChainWithFirmwareAsName()
        ' every number is answered with one and the same frame, the device name (&HF2E) is refused
        Dim line As New FakeLine With {.Answer = Function(t) If(t(2) = &HF And t(3) = &H2E, New Byte() {&H82}, New Byte() {5, 1, 7, 0, &H3C, &H1E})}
        Dim serializer As clsSerializer = Nothing
        Dim rec As New Recorder
        Link(line, serializer).GetIdentData(rec)
        Assert.True(Rig.WaitFor(Function() rec.Results.Count > 0, 5000))
        ' The chain still ends with Response, and with the device name refused the name equals the
        ' firmware string.
        Assert.Equal("ident 1 True", rec.Results(0))
    End Sub

    <Fact>
    Sub TextWrite_SendsBlockAtOffsetOfText_NextWriteAfterReply()
        Dim line As New FakeLine With {.Answer = Function(t) New Byte() {&H81}}
        Dim serializer As clsSerializer = Nothing
        Dim di As clsDataInterfaceChipCom = Link(line, serializer)
        Dim name As String = "ABCDEFGHIJKL"
        ' Returns Response at once; name, passed by reference, comes back cut to 10 characters,
        ' the last argument.
        Assert.Equal(e_ErrorType.Response, di.WriteK10_1(New Recorder, 5, 4, 4, name, 10))
        Assert.Equal("ABCDEFGHIJ", name)
        ' The telegram goes out asynchronously, so wait for it.
        Assert.True(Rig.WaitFor(Function() line.Sent.Count = 1, 5000))
        ' Bytes 7 to 10 of the telegram carry the block of length 4 at offset 4 of the text:
        ' "EFGH".
        Assert.Equal("EFGH", Text.Encoding.ASCII.GetString(line.Sent(0), 7, 4))
        ' A second write is retried until accepted, which happens only after the first write's
        ' reply.
        Assert.True(Rig.WaitFor(Function() di.WriteK10_1(New Recorder, 5, 0, 4, name, 10) = e_ErrorType.Response, 5000))
    End Sub

End Class
