' Stand-in for the burner-control device and its link: not the real hardware. It holds the device's
' memory (info numbers, K9 streams, live process frame) from a start file beside it and answers each
' request through the client's callback after the request has returned, on the UI thread.

Public Class clsDeviceLink
    Implements iDataInterface

    Public ReadOnly Property Ident As New clsIdentifikation
    Public ReadOnly Info As New Dictionary(Of UInt16, UInt16)
    Public ReadOnly Streams As New Dictionary(Of UInt16, List(Of Byte))
    Public ReadOnly Frames As New Dictionary(Of Byte, Byte())
    ''' <summary>Each request as one line ("K8 &amp;H8004 3 0", ...), in the order received.</summary>
    Public ReadOnly Requests As New List(Of String)
    Public InterfaceType As Integer = e_Interface_Typ.Optisch
    Public ProgMode As Boolean
    Public AccessLevel As Byte
    Private Pin As Integer = -1
    Private ProgModeLocked As Boolean
    Private ReadOnly Crcs As New Dictionary(Of Byte, List(Of UInt16))
    Private ReadOnly ClearInfos As New Dictionary(Of UInt16, List(Of UInt16))
    Private ReadOnly ClearStreams As New Dictionary(Of UInt16, UInt16)
    ' "k9chunk <id> <nn>": ReadK9_0 of that stream answers as a K8 response (&H90, length, chunk size).
    Private ReadOnly K9Chunks As New Dictionary(Of UInt16, Byte)
    ' "crccmd <cmd>": a further K8 command that answers the CRC like &H8004.
    Private CrcCmd As UInt16 = &H8004
    ' "clear <cmd>/<para1> ...": clears only for that Para1.
    Private ReadOnly ClearInfosP As New Dictionary(Of String, List(Of UInt16))
    ' "clear <cmd> frame <frame> <a>-<b>": zeroes those bytes of that live frame.
    Private ReadOnly ClearFrames As New Dictionary(Of UInt16, KeyValuePair(Of Byte, List(Of UInt16)))
    Private PendingLevel As Byte, RandomValue As UInt16
    Private ReadOnly Rnd As New Random
    Private ReadOnly Poster As New Control

    Public Sub New(startFile As String)
        Dim h = Poster.Handle
        For Each line In File.ReadAllLines(startFile)
            Dim t = line.Split("#"c)(0).Split(New Char() {" "c, ControlChars.Tab}, StringSplitOptions.RemoveEmptyEntries)
            If t.Length < 2 Then Continue For
            Select Case t(0).ToLower
                Case "ident"
                    Dim f = GetType(clsIdentifikation).GetField(t(1))
                    Dim s = String.Join(" ", t, 2, t.Length - 2)
                    If f.FieldType Is GetType(String) OrElse f.FieldType Is GetType(Char) Then
                        f.SetValue(Ident, Convert.ChangeType(s, f.FieldType))
                    Else
                        f.SetValue(Ident, Convert.ChangeType(Num(s), f.FieldType))
                    End If
                Case "info"
                    For Each n In Range(t(1))
                        Info(n) = CUShort(Num(t(2)))
                    Next
                Case "pin"
                    Pin = CInt(Num(t(1)))
                Case "progmode"
                    ProgModeLocked = (t(1).ToLower = "locked")
                Case "stream"
                    Dim id = CUShort(Num(t(1)))
                    If Not Streams.ContainsKey(id) Then Streams(id) = New List(Of Byte)
                    Streams(id).AddRange(HexBytes(t, 2))
                Case "frame"
                    Frames(CByte(Num(t(1)))) = HexBytes(t, 2)
                Case "crc"
                    Dim l As New List(Of UInt16)
                    For i = 2 To t.Length - 1
                        l.AddRange(Range(t(i)))
                    Next
                    Crcs(CByte(Num(t(1)))) = l
                Case "k9chunk"
                    K9Chunks(CUShort(Num(t(1)))) = CByte(Num(t(2)))
                Case "crccmd"
                    CrcCmd = CUShort(Num(t(1)))
                Case "clear"
                    If t(1).Contains("/") Then
                        Dim l As New List(Of UInt16)
                        For i = 3 To t.Length - 1
                            l.AddRange(Range(t(i)))
                        Next
                        ClearInfosP(Num(t(1).Split("/"c)(0)) & "/" & Num(t(1).Split("/"c)(1))) = l
                        Continue For
                    End If
                    If t(2).ToLower = "frame" Then ClearFrames(CUShort(Num(t(1)))) = New KeyValuePair(Of Byte, List(Of UInt16))(CByte(Num(t(3))), Range(t(4))) : Continue For
                    If t(2).ToLower = "info" Then ClearInfos(CUShort(Num(t(1)))) = Range(t(3)) Else ClearStreams(CUShort(Num(t(1)))) = CUShort(Num(t(3)))
            End Select
        Next
    End Sub

    Private Shared Function Num(s As String) As Long
        If s.StartsWith("&H", StringComparison.OrdinalIgnoreCase) Then Return Convert.ToInt64(s.Substring(2), 16)
        Return Long.Parse(s)
    End Function

    Private Shared Function Range(s As String) As List(Of UInt16)
        Dim ab = s.Split("-"c)
        Dim l As New List(Of UInt16)
        For n = Num(ab(0)) To Num(ab(ab.Length - 1))
            l.Add(CUShort(n))
        Next
        Return l
    End Function

    Private Shared Function HexBytes(t As String(), first As Integer) As Byte()
        Dim s = String.Join("", t, first, t.Length - first)
        Dim b(s.Length \ 2 - 1) As Byte
        For i = 0 To b.Length - 1
            b(i) = Convert.ToByte(s.Substring(2 * i, 2), 16)
        Next
        Return b
    End Function

    ''' <summary>
    ''' Pumps the message loop (Application.DoEvents) until cond holds or ms have passed; True when
    ''' cond holds.
    ''' </summary>
    Public Shared Function WaitFor(cond As Func(Of Boolean), Optional ms As Integer = 5000) As Boolean
        Dim sw = Stopwatch.StartNew
        Do Until cond()
            If sw.ElapsedMilliseconds > ms Then Return False
            Application.DoEvents()
            Threading.Thread.Sleep(1)
        Loop
        Return True
    End Function

    ' The answer runs after the request has returned, on the thread that created this link; an
    ' exception in the client's callback goes to the application's ThreadException handling.
    Private Function Answer(request As String, a As Action) As e_ErrorType
        Requests.Add(request)
        Post(a)
        Return e_ErrorType.SUCCESS
    End Function

    Private Sub Post(a As Action)
        Poster.BeginInvoke(New Action(Sub()
                                          Try
                                              a()
                                          Catch ex As Exception
                                              Application.OnThreadException(ex)
                                          End Try
                                      End Sub))
    End Sub

    Private Function Crc16(numbers As List(Of UInt16)) As UInt16
        Dim crc As Integer = &HFFFF
        For Each n In numbers
            Dim v As Integer = If(Info.ContainsKey(n), Info(n), 0)
            For Each b In {v >> 8, v And &HFF}
                crc = crc Xor (b << 8)
                For i = 1 To 8
                    crc = If((crc And &H8000) <> 0, ((crc << 1) Xor &H1021) And &HFFFF, (crc << 1) And &HFFFF)
                Next
            Next
        Next
        Return CUShort(crc)
    End Function

    Public Function ReadInfoNumbers_ID(client As iCallbackDataInterface, ID As UShort, ByRef ListOfInfonumbers() As clsInfoNumberContent) As e_ErrorType Implements iDataInterface.ReadInfoNumbers_ID
        Dim answers = New List(Of clsInfoNumberContent)
        For Each c In ListOfInfonumbers
            Dim a As New clsInfoNumberContent With {.InfoNumber = c.InfoNumber, .Result = e_ErrorType.PARAMFAULT}
            If Info.ContainsKey(c.InfoNumber) Then a.Content = Info(c.InfoNumber) : a.Result = e_ErrorType.SUCCESS
            answers.Add(a)
        Next
        Dim arr = answers.ToArray
        Return Answer("K5R " & ID, Sub() client.ReadInfoNumbers_ID_Result(e_ErrorType.SUCCESS, ID, arr))
    End Function

    ''' <summary>Outside programming mode the device refuses every write (NACK) and keeps its memory.</summary>
    Public Function WriteInfoNumbers_ID(client As iCallbackDataInterface, ID As UShort, ByRef ListOfInfonumbers() As clsInfoNumberContent) As e_ErrorType Implements iDataInterface.WriteInfoNumbers_ID
        Dim answers = New List(Of clsInfoNumberContent)
        For Each c In ListOfInfonumbers
            Dim a As New clsInfoNumberContent With {.InfoNumber = c.InfoNumber, .Content = c.Content, .Result = e_ErrorType.PARAMFAULT}
            If Not ProgMode Then
                a.Result = e_ErrorType.NACK
            ElseIf Info.ContainsKey(c.InfoNumber) Then
                Info(c.InfoNumber) = c.Content : a.Result = e_ErrorType.SUCCESS
            End If
            answers.Add(a)
        Next
        Dim arr = answers.ToArray
        Dim r = If(ProgMode, e_ErrorType.SUCCESS, e_ErrorType.NACK)
        Return Answer("K5W " & ID, Sub() client.WriteInfoNumbers_ID_Result(r, ID, arr))
    End Function

    Public Function DataExchangeRequest(client As iCallbackDataInterface, Command As Byte, Data() As Byte) As e_ErrorType Implements iDataInterface.DataExchangeRequest
        If Not Frames.ContainsKey(Command) Then Return Answer("K1 " & Command, Sub() client.DataExchangeResult(e_ErrorType.PARAMFAULT, New Byte() {}))
        Dim f = CType(Frames(Command).Clone, Byte())
        Return Answer("K1 " & Command, Sub() client.DataExchangeResult(e_ErrorType.SUCCESS, f))
    End Function

    ''' <summary>Programming mode needs a login (access level above 0) and is refused while locked.</summary>
    Public Function SetProgrammingMode(client As iCallbackDataInterface, OnOff As Boolean) As e_ErrorType Implements iDataInterface.SetProgrammingMode
        If OnOff AndAlso (ProgModeLocked OrElse AccessLevel = 0) Then
            Return Answer("PROG refused", Sub() client.SetProgrammingModeResult(e_ErrorType.NACK, &H80))
        End If
        ProgMode = OnOff
        Return Answer("PROG " & OnOff, Sub() client.SetProgrammingModeResult(e_ErrorType.SUCCESS, &H81))
    End Function

    Public Function GetMode(client As iCallbackDataInterface) As e_ErrorType Implements iDataInterface.GetMode
        Dim p = ProgMode, l = AccessLevel
        Return Answer("MODE?", Sub() client.GetModeResult(e_ErrorType.SUCCESS, p, l, 0, 0))
    End Function

    ''' <summary>
    ''' Level 0 logs out. A level below 100 is granted with the PIN; a higher one answers a random
    ''' value that ConfirmMode must answer with GetPWForAccessLevel of it.
    ''' </summary>
    Public Function RequestMode(client As iCallbackDataInterface, AccessLevel As Byte, TestMode As Byte, Password As UShort) As e_ErrorType Implements iDataInterface.RequestMode
        Dim rv As UInt16 = 0
        If AccessLevel = 0 Then
            Me.AccessLevel = 0
        ElseIf AccessLevel < 100 Then
            If Password = Pin Then Me.AccessLevel = AccessLevel
        Else
            PendingLevel = AccessLevel
            RandomValue = CUShort(Rnd.Next(1, 65536))
            rv = RandomValue
        End If
        Return Answer("MODE " & AccessLevel, Sub() client.RequestModeResult(e_ErrorType.SUCCESS, True, rv))
    End Function

    Public Function ConfirmMode(client As iCallbackDataInterface, Password As UShort) As e_ErrorType Implements iDataInterface.ConfirmMode
        Dim ok = RandomValue <> 0 AndAlso Password = GetPWForAccessLevel(RandomValue, PendingLevel)
        If ok Then AccessLevel = PendingLevel
        RandomValue = 0
        Return Answer("CONFIRM " & ok, Sub() client.ConfirmModeResult(e_ErrorType.SUCCESS, If(ok, CByte(&H81), CByte(0))))
    End Function

    Private Class clsPassword
        Inherits clsBaseDevice
    End Class

    Public Function GetPWForAccessLevel(iPW As UShort, iLevel As Byte) As UShort Implements iDataInterface.GetPWForAccessLevel
        Return New clsPassword().clc_Random_pw(iLevel, iPW)
    End Function

    ''' <summary>
    ''' &amp;H8004 answers the CRC-16 over the info numbers its start-file line names for Para1;
    ''' a "clear" command zeroes what its line names. Every command reports done (Data1 0).
    ''' </summary>
    Public Function ServiceK8Request(client As iCallbackDataInterface, TelegramType As Byte, CommandCode As UShort, Para1 As Byte, Para2 As Byte) As e_ErrorType Implements iDataInterface.ServiceK8Request
        Dim crc As UInt16 = 0
        If (CommandCode = &H8004 OrElse CommandCode = CrcCmd) AndAlso Crcs.ContainsKey(Para1) Then crc = Crc16(Crcs(Para1))
        If ClearInfosP.ContainsKey(CommandCode & "/" & Para1) Then
            For Each n In ClearInfosP(CommandCode & "/" & Para1)
                If Info.ContainsKey(n) Then Info(n) = 0
            Next
        End If
        If ClearInfos.ContainsKey(CommandCode) Then
            For Each n In ClearInfos(CommandCode)
                If Info.ContainsKey(n) Then Info(n) = 0
            Next
        End If
        If ClearFrames.ContainsKey(CommandCode) Then
            For Each i In ClearFrames(CommandCode).Value
                Frames(ClearFrames(CommandCode).Key)(i) = 0
            Next
        End If
        If ClearStreams.ContainsKey(CommandCode) AndAlso Streams.ContainsKey(ClearStreams(CommandCode)) Then
            Dim s = Streams(ClearStreams(CommandCode))
            For i = 0 To s.Count - 1
                s(i) = 0
            Next
        End If
        Return Answer("K8 &H" & Hex(CommandCode) & " " & Para1 & " " & Para2,
                      Sub() client.ServiceRequestResponseResult(e_ErrorType.SUCCESS, TelegramType Or CByte(&H80), CommandCode, Para1, Para2, 0, CByte(crc >> 8), CByte(crc And &HFF)))
    End Function

    Public Function ServiceK8EnhancedRequest(client As iCallbackDataInterface, TelegramType As Byte, CommandCode As UShort, Para1 As Byte, Para2 As Byte, Para3 As Byte, Para4 As Byte, Para5 As Byte, Para6 As Byte, Optional Para7 As Byte = 0, Optional Para8 As Byte = 0, Optional Para9 As Byte = 0, Optional Para10 As Byte = 0, Optional Para11 As Byte = 0) As e_ErrorType Implements iDataInterface.ServiceK8EnhancedRequest
        Return Answer(String.Join(" ", "K8E &H" & Hex(CommandCode), Para1, Para2, Para3, Para4, Para5, Para6, Para7, Para8, Para9, Para10, Para11),
                      Sub() client.ServiceRequestResponseResult(e_ErrorType.SUCCESS, TelegramType Or CByte(&H80), CommandCode, Para1, Para2, 0, 0, 0))
    End Function

    ''' <summary>Answers chunks of nn bytes from Offset up to nMax or the stream's end.</summary>
    Public Function ReadK9_1(client As iCallbackDataInterface, ID As UShort, Offset As UShort, nn As UShort, nMax As UShort) As e_ErrorType Implements iDataInterface.ReadK9_1
        If Not Streams.ContainsKey(ID) Then Return Answer("K9 " & ID, Sub() client.ReadK9_1_ResponseResult(e_ErrorType.PARAMFAULT, ID, Offset, New Byte() {}))
        Dim s = Streams(ID).ToArray
        Dim last = Math.Min(CInt(nMax), s.Length)
        Requests.Add("K9 " & ID)
        For o As Integer = Offset To last - 1 Step Math.Max(1, CInt(nn))
            Dim chunk = s.Skip(o).Take(Math.Min(nn, last - o)).ToArray
            Dim off = CUShort(o)
            Post(Sub() client.ReadK9_1_ResponseResult(e_ErrorType.SUCCESS, ID, off, chunk))
        Next
        Return e_ErrorType.SUCCESS
    End Function

    Public Function ReadK9_0(client As iCallbackDataInterface, ID As UShort) As e_ErrorType Implements iDataInterface.ReadK9_0
        Dim len = CUShort(If(Streams.ContainsKey(ID), Streams(ID).Count, 0))
        Dim r = If(Streams.ContainsKey(ID), e_ErrorType.SUCCESS, e_ErrorType.PARAMFAULT)
        If K9Chunks.ContainsKey(ID) Then
            Dim nn = K9Chunks(ID)
            Return Answer("K9L " & ID, Sub() client.ServiceRequestResponseResult(r, &H90, ID, CByte(len >> 8), CByte(len And &HFF), nn, 0, 0))
        End If
        Return Answer("K9L " & ID, Sub() client.ReadK9_0_FSOE_Result(r, ID, len, 0, 0))
    End Function

    Public Function GetIdentData(client As iCallbackDataInterface) As e_ErrorType Implements iDataInterface.GetIdentData
        Return Answer("IDENT", Sub() client.IdentResult(e_ErrorType.SUCCESS, Ident))
    End Function

    Public Function GetInterfaceType() As Integer Implements iDataInterface.GetInterfaceType
        Return InterfaceType
    End Function

    ' The members below that throw are called by no plug-in; the stand-in does not serve them.
    Public Function DirectReadRequest(client As iCallbackDataInterface, Command As Byte, Address As UShort, Length As Byte) As e_ErrorType Implements iDataInterface.DirectReadRequest
        Throw New NotSupportedException
    End Function
    Public Function DirectWriteRequest(client As iCallbackDataInterface, Command As Byte, Address As UShort, Data() As Byte) As e_ErrorType Implements iDataInterface.DirectWriteRequest
        Throw New NotSupportedException
    End Function
    Public Function ReadInfoNumbers(client As iCallbackDataInterface, ByRef ListOfInfonumbers() As clsInfoNumberContent) As e_ErrorType Implements iDataInterface.ReadInfoNumbers
        Throw New NotSupportedException
    End Function
    Public Function WriteInfoNumbers(client As iCallbackDataInterface, ByRef ListOfInfonumbers() As clsInfoNumberContent) As e_ErrorType Implements iDataInterface.WriteInfoNumbers
        Throw New NotSupportedException
    End Function
    Public Function ReadK10_0(client As iCallbackDataInterface, ID As UShort) As e_ErrorType Implements iDataInterface.ReadK10_0
        Throw New NotSupportedException
    End Function
    Public Function WriteK10_1(client As iCallbackDataInterface, ID As UShort, Offset As UShort, nn As UShort, ByRef orgText As String, nMax As UShort) As e_ErrorType Implements iDataInterface.WriteK10_1
        Return WriteK10_1_bytes(client, ID, Offset, nn, Text.Encoding.ASCII.GetBytes(orgText), nMax)
    End Function
    ''' <summary>K10: nn bytes into stream ID from Offset on (programming mode only); the stream reads them back.</summary>
    Public Function WriteK10_1_bytes(client As iCallbackDataInterface, ID As UShort, Offset As UShort, nn As UShort, orgText() As Byte, nMax As UShort) As e_ErrorType Implements iDataInterface.WriteK10_1_bytes
        Dim r = If(ProgMode, e_ErrorType.SUCCESS, e_ErrorType.NACK)
        If ProgMode Then
            If Not Streams.ContainsKey(ID) Then Streams(ID) = New List(Of Byte)
            Dim s = Streams(ID)
            For i = 0 To Math.Min(CInt(nn), orgText.Length) - 1
                If Offset + i < s.Count Then s(Offset + i) = orgText(i) Else s.Add(orgText(i))
            Next
        End If
        Return Answer("K10 " & ID & " " & Offset & " " & nn, Sub() client.WriteK10_1_FSOE_Result(r, ID, Offset, CByte(Math.Min(CInt(nn), 255))))
    End Function
    Public Function TX(client As iCallbackDataInterface, data() As Byte) As e_ErrorType Implements iDataInterface.TX
        Throw New NotSupportedException
    End Function
    Public Function StartIdleService(client As iCallbackDataInterface) As e_ErrorType Implements iDataInterface.StartIdleService
        Throw New NotSupportedException
    End Function
    Public Function SetXRAMPageDefault(client As iCallbackDataInterface, Page As UShort, type As e_CComPageType) As e_ErrorType Implements iDataInterface.SetXRAMPageDefault
        Throw New NotSupportedException
    End Function
    Public Sub ClearQueue() Implements iDataInterface.ClearQueue
    End Sub
End Class
