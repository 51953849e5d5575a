' Stand-in for the burner control that checksum.exe (004_Checksum) talks to over its serial port.
' It is no copy of the device: it holds info numbers, readable streams, the PIN and the access
' level in memory, loaded from a small text file, and answers the telegrams of
' clsDataInterfaceChipCom on one end of a socat pty pair. Writes change the memory. Each telegram
' and its answer are printed to the console.
'
' Start: SerialDevice.exe <serial port> <memory file>
' Memory file, one entry a line ('#' starts a comment, numbers decimal or &Hxx):
'   info <nr> <value>       info number content; "info <a>-<b> <value>" fills a range
'   stream <id> <hex bytes> a stream that K9_0 / K9_1 read, sent in chunks of 20 bytes
'   pin <value>             the PIN RequestMode must carry
'   level <value>           the access level at the start
Imports System.IO
Imports System.IO.Ports

Module SerialDevice

    Dim Infos As New Dictionary(Of Integer, Integer)
    Dim Streams As New Dictionary(Of Integer, Byte())
    Dim Pin As Integer = 0
    Dim Level As Byte = 0
    Dim ProgMode As Boolean = False
    Dim RandomValue As Integer = 0
    Dim RequestedLevel As Byte = 0
    Dim Rnd As New Random

    Sub Main(args() As String)
        LoadMemory(args(1))
        Dim port As New SerialPort(args(0))
        port.Open()
        Console.WriteLine("ready " & args(0))
        Do
            Dim frame(port.ReadByte()) As Byte
            frame(0) = CByte(frame.Length - 1)
            Dim n As Integer = 1
            While n < frame.Length
                n += port.Read(frame, n, frame.Length - n)
            End While
            Dim reply() As Byte = Answer(frame)
            Console.WriteLine("RX " & Hex(frame) & " TX " & Hex(reply))
            If reply.Length > 0 Then port.Write(reply, 0, reply.Length)
        Loop
    End Sub

    Function Number(s As String) As Integer
        If s.StartsWith("&H", StringComparison.OrdinalIgnoreCase) Then Return Convert.ToInt32(s.Substring(2), 16)
        Return CInt(s)
    End Function

    Sub LoadMemory(file As String)
        For Each line As String In IO.File.ReadAllLines(file)
            Dim w() As String = line.Split("#"c)(0).Split({" "c}, StringSplitOptions.RemoveEmptyEntries)
            If w.Length < 2 Then Continue For
            Select Case w(0)
                Case "info"
                    Dim range() As String = w(1).Split("-"c)
                    For nr As Integer = Number(range(0)) To Number(range(range.Length - 1))
                        Infos(nr) = Number(w(2))
                    Next
                Case "stream"
                    Streams(Number(w(1))) = w.Skip(2).Select(Function(b) Convert.ToByte(b, 16)).ToArray
                Case "pin"
                    Pin = Number(w(1))
                Case "level"
                    Level = CByte(Number(w(1)))
            End Select
        Next
    End Sub

    Function Hex(data() As Byte) As String
        Return String.Join(" ", data.Select(Function(b) b.ToString("X2")))
    End Function

    ' CRC-8 of the telegrams: polynomial &H19B, bits fed most significant first, not augmented.
    Function Crc(data() As Byte, count As Integer) As Byte
        Dim y As Integer = 0
        For k As Integer = 0 To count - 1
            For i As Integer = 7 To 0 Step -1
                y = (y << 1) Or ((data(k) >> i) And 1)
                If (y And &H100) <> 0 Then y = y Xor &H19B
            Next
        Next
        Return CByte(y)
    End Function

    ' A frame of the given data bytes with its length byte and CRC; bad = True marks an error
    ' reply, whose last byte is &HFF minus the CRC.
    Function Frame(data As List(Of Byte), Optional bad As Boolean = False) As Byte()
        data.Insert(0, CByte(data.Count + 1))
        Dim c As Byte = Crc(data.ToArray, data.Count)
        data.Add(If(bad, CByte(&HFF - c), c))
        Return data.ToArray
    End Function

    ' The password for random value rnd at an access level: rnd XOR the level's start value, then
    ' eight rounds that shift right and XOR the level's generator when the dropped bit was 1.
    Function Password(lvl As Byte, rnd As Integer) As Integer
        Dim start As Integer = If(lvl = 255, &H710F, 0)
        Dim gen As Integer = 0
        Select Case lvl
            Case 7 : gen = &HDE56
            Case 20 : gen = &HCF13
            Case 40 : gen = &H8BD4
            Case 100 : gen = &HA726
            Case 255 : gen = &HD9AC
        End Select
        Dim c As Integer = rnd Xor start
        For i As Integer = 1 To 8
            c = If((c And 1) = 1, (c >> 1) Xor gen, c >> 1)
        Next
        Return c And &HFFFF
    End Function

    Function Word(f() As Byte, i As Integer) As Integer
        Return f(i) * 256 + f(i + 1)
    End Function

    Function Answer(f() As Byte) As Byte()
        Const Ok As Byte = &H81, Refused As Byte = &H82
        If f.Length < 3 OrElse Crc(f, f.Length - 1) <> f(f.Length - 1) Then Return {}
        Dim data As New List(Of Byte)
        Select Case f(1)
            Case &H10 ' programming mode on (&HFF) or off
                If f(2) <> 0 And Level < 7 Then Return {Refused}
                ProgMode = f(2) <> 0
                Return {Ok}
            Case &H11 ' mode: programming mode, access level, test mode, timeout
                Return Frame(New List(Of Byte) From {CByte(If(ProgMode, 1, 0)), Level, 0, 60})
            Case &H12 ' request an access level with the PIN: answers a random value
                If Word(f, 4) <> Pin Then Return {Refused}
                RequestedLevel = f(2)
                RandomValue = Rnd.Next(1, &H10000)
                Return Frame(New List(Of Byte) From {CByte(RandomValue >> 8), CByte(RandomValue And &HFF)})
            Case &H13 ' confirm with the password of the random value
                If RandomValue = 0 OrElse Word(f, 2) <> Password(RequestedLevel, RandomValue) Then Return {Refused}
                Level = RequestedLevel
                RandomValue = 0
                Return {Ok}
            Case &H51 To &H58 ' read info numbers
                Dim known As Boolean = True
                For i As Integer = 2 To f.Length - 3 Step 2
                    Dim value As Integer = 0
                    known = known And Infos.TryGetValue(Word(f, i), value)
                    data.Add(CByte(value >> 8))
                    data.Add(CByte(value And &HFF))
                Next
                Return Frame(data, Not known)
            Case &H61 To &H68 ' write info numbers
                If Not ProgMode Or Level < 7 Then Return {Refused}
                For i As Integer = 2 To f.Length - 5 Step 4
                    Infos(Word(f, i)) = Word(f, i + 2)
                    Console.WriteLine("write " & Word(f, i) & " = " & Word(f, i + 2))
                Next
                Return {Ok}
            Case &H90 ' stream length and chunk size
                If Not Streams.ContainsKey(Word(f, 2)) Then Return {Refused}
                Dim size As Integer = Streams(Word(f, 2)).Length
                Return Frame(New List(Of Byte) From {CByte(size >> 8), CByte(size And &HFF), 20, 0})
            Case &H91 ' stream bytes from an offset
                If Not Streams.ContainsKey(Word(f, 2)) Then Return {Refused}
                Dim bytes() As Byte = Streams(Word(f, 2))
                For i As Integer = Word(f, 4) To Word(f, 4) + f(6) - 1
                    data.Add(If(i < bytes.Length, bytes(i), CByte(0)))
                Next
                Return Frame(data)
        End Select
        Return {Refused}
    End Function

End Module
