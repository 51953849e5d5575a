' Talks to a device through byte telegrams. Most request methods build a telegram and pass it to
' the clsSerializer held in CommInterface, together with a numeric service ID; the telegram is a
' length byte, a type byte, a payload with words sent high byte first, and a trailing checksum
' from clc_crc. Replies come back through ServiceResponse (or IdleServiceResponse), which cuts off
' the echoed request, checks the length and checksum, and dispatches on the range the service ID
' falls in to callbacks on myClient. Identification runs as a chain: GetIdentData sends the first
' six reads, and each reply handled in SetIdentificationData issues the next request until
' IdentResult is reported. MerkerK10 blocks a second text write until the first is answered, and
' sizeK9 and oldCnt hold the progress of one K9 stream read between its replies.
Imports System.IO
Imports System.Windows.Forms

Imports System.Array
Imports System.Convert
Imports CalreBex

''' <summary>
''' Both interfaces are served by the same instance, which passes Me as the callback object to every
''' ServiceRequest it makes.
''' </summary>
Public Class clsDataInterfaceChipCom
    Implements iDataInterface

    Implements iCallbackService


    ''' <summary>
    ''' Must be set through CommInterface before use; each request method returns InternalError
    ''' while it is Nothing, but GetInterfaceType reads through it directly and throws
    ''' NullReferenceException instead.
    ''' </summary>
    Dim myCommInterface As clsSerializer

    ''' <summary>
    ''' Backing fields of the Max properties; the getters clamp the stored value in place, so a
    ''' field never set reads as the minimum.
    ''' </summary>
    Dim myMaxReadInfonumbers As Integer
    Dim myMaxWriteInfonumbers As Integer
    Dim myMaxReadDirectData As Integer
    Dim myMaxWriteDirectData As Integer

    Dim myXramPageDefault As UInt16
    Dim myVI_ADR_EEPROM_LO As UInt16

    ''' <summary>
    ''' Holds the single outstanding K10 text write. iState 1 means a write was sent and not yet
    ''' answered; WriteK10_1 and WriteK10_1_bytes then refuse with Communication_not_release until
    ''' ServiceResponse sets it back to 0 when the reply arrives.
    ''' </summary>
    Private MerkerK10 As New clsMerkerK10


    ''' <summary>
    ''' Target of all reply callbacks. Each request method that gets past its Nothing check
    ''' overwrites it before sending, so replies are delivered to whichever client made the latest
    ''' request.
    ''' </summary>
    Private myClient As iCallbackDataInterface

    'Service-IDs
    Private Const ID_IdleService As Integer = 4 'Leerlaufservice
    ''' <summary>
    ''' ServiceResponse routes every ID from 20000 to 20999 to SetIdentificationData, and the
    ''' IdentData constants name the steps of that chain.
    ''' </summary>
    Private Const ID_Identifikation As Integer = 20000 'Start Nummerenkreis Identifikation
    Private Const IdentData1 As Integer = 20001
    Private Const IdentData2 As Integer = 20002
    Private Const IdentData3 As Integer = 20003
    Private Const IdentData4 As Integer = 20004
    Private Const IdentData5 As Integer = 20005
    Private Const IdentData6 As Integer = 20006
    Private Const IdentData7 As Integer = 20007
    Private Const IdentKundenVariante As Integer = 20011
    Private Const IdentData8 As Integer = 20008
    Private Const IdentData9 As Integer = 20009
    Private Const IdentData7a As Integer = 20010
    ''' <summary>
    ''' The five IDs from IdentGeraeteName_Anf to IdentGeraeteName_End are used as consecutive
    ''' steps; the offset of an ID from _Anf selects which 4-character slice of the device name its
    ''' reply fills.
    ''' </summary>
    Private Const IdentGeraeteName_Anf As Integer = 20100
    Private Const IdentGeraeteName_End As Integer = 20104
    Private Const IdentDefaultName_Anf As Integer = 20150
    Private Const IdentDefaultName_End As Integer = 20154
    Private Const IdentInternalName_Anf As Integer = 20170
    Private Const IdentInternalName_End As Integer = 20174

    Private Const IdentNetzwerkName_Anf As Integer = 20200
    Private Const IdentNetzwerkName_End As Integer = 20319

    ''' <summary>
    ''' Base values of the service IDs. Several request methods add a caller ID to a base, so
    ''' ReadInfoNumbers_ID with ID 7 sends under 5007, and ServiceResponse recovers the 7 by
    ''' subtracting the base within the range up to base + 999.
    ''' </summary>
    Private Const ID_K1 As Integer = 1000 'Idle-Service
    Private Const ID_K20 As Integer = 2000 'Umschalten Programmiermodus
    Private Const ID_K21 As Integer = 2001 'Abfrage Zugriffsrechte
    Private Const ID_K22 As Integer = 2002 'Abfrage Zugriffsrechte
    Private Const ID_K23 As Integer = 2003 'Bestätigung der Zugriffantragung
    Private Const ID_K3 As Integer = 3000 'Direktdatenzugriff           bis 3999
    Private Const ID_K4 As Integer = 4000 'Direktdatenzugriff schreiben bis 4999
    Private Const ID_K5 As Integer = 5000 'Infonummernlesen             bis 5999
    Private Const ID_K6 As Integer = 6000 'Infonummerschreiben          bis 6999
    Private Const ID_K8 As Integer = 8000 'Servicefunktionen
    ''' <summary>
    ''' The plain K9 IDs drive the internal stream read: 9000 to 9099 ask for the length and 9100 to
    ''' 9199 fetch the content. The _ext variants mark requests made for a client, and their replies
    ''' are passed on to it without further reads.
    ''' </summary>
    Private Const ID_K9_0 As Integer = 9000 'lesen Lage Länge
    Private Const ID_K9_0_ext As Integer = 900000 'lesen Lage Länge
    Private Const ID_K9_1 As Integer = 9100 'lesen Inhalt
    Private Const ID_K9_1_ext As Integer = 910000 'lesen Inhalt 1 extra Offset
    Private Const ID_K10_0 As Integer = 10000 'schreiben Länge
    Private Const ID_K10_1 As Integer = 11000 'schreiben Inhalt
    ''' <summary>
    ''' Replies to IDs from 30000 and 40000 upward reach the client only through RX.
    ''' </summary>
    Private Const ID_K10_0_ext As Integer = 30000 'schreiben Länge
    Private Const ID_K10_1_ext As Integer = 40000 'schreiben Inhalt

    ''' <summary>
    ''' Passed as the priority argument of ServiceRequest only by StartIdleService. The other
    ''' requests pass 0, except the first chunk of a split info-number read, which passes 1.
    ''' </summary>
    Private Const Prio_idle_service As Integer = 99

    Private FWStr As String

    ''' <summary>
    ''' Replaced by a fresh object when the IdentData1 reply arrives, then filled step by step by
    ''' SetIdentificationData and by the K9 content handler in ServiceResponse.
    ''' </summary>
    Private Identifikation As clsIdentifikation
    ''' <summary>
    ''' sizeK9 is the total content length from the last 6-byte K9 length reply. oldCnt is the
    ''' offset of the chunk being read, and the content handler ends the read when a byte position j
    ''' + oldCnt equals sizeK9.
    ''' </summary>
    Private sizeK9 As UInt16 'identifikationstelegramme
    Private oldCnt As UInt16

    Public Sub New()

    End Sub

    Public Property CommInterface As clsSerializer
        Get
            Return myCommInterface
        End Get
        Set(ByVal value As clsSerializer)
            myCommInterface = value
        End Set
    End Property

    ''' <summary>
    ''' Has no Nothing check, so it throws NullReferenceException until CommInterface has been set.
    ''' </summary>
    Public Function GetInterfaceType() As Integer Implements iDataInterface.GetInterfaceType
        Return myCommInterface.CommInterface.InterfaceType
    End Function

    ''' <summary>
    ''' Values 1 to 8 are kept, 0 or less reads as 2 and anything above 8 reads as 8; the clamped
    ''' value is written back, so setting 12 and reading gives 8. ReadInfoNumbers_ID and
    ''' IdleServiceResponse use it to size their telegrams and lists.
    ''' </summary>
    Public Property MaxReadInfonumbers As Integer Implements iDataInterface.MaxReadInfonumbers
        Get
            If myMaxReadInfonumbers <= 0 Then myMaxReadInfonumbers = 2
            If myMaxReadInfonumbers > 8 Then myMaxReadInfonumbers = 8
            Return myMaxReadInfonumbers
        End Get
        Set(ByVal value As Integer)
            myMaxReadInfonumbers = value
        End Set
    End Property

    ''' <summary>
    ''' Clamped like MaxReadInfonumbers. WriteInfoNumbers_ID splits its list into K6 telegrams of
    ''' this many entries.
    ''' </summary>
    Public Property MaxWriteInfonumbers As Integer Implements iDataInterface.MaxWriteInfonumbers
        Get
            If myMaxWriteInfonumbers <= 0 Then myMaxWriteInfonumbers = 2
            If myMaxWriteInfonumbers > 8 Then myMaxWriteInfonumbers = 8
            Return myMaxWriteInfonumbers
        End Get
        Set(ByVal value As Integer)
            myMaxWriteInfonumbers = value
        End Set
    End Property

    ''' <summary>
    ''' Kept between 1 and 15: 0 or less reads as 1 and above 15 reads as 15. Only
    ''' IdleServiceResponse reads it, to size a local list.
    ''' </summary>
    Public Property MaxReadDirectData As Integer Implements iDataInterface.MaxReadDirectData
        Get
            If myMaxReadDirectData <= 0 Then myMaxReadDirectData = 1
            If myMaxReadDirectData > 15 Then myMaxReadDirectData = 15
            Return myMaxReadDirectData
        End Get
        Set(ByVal value As Integer)
            myMaxReadDirectData = value
        End Set
    End Property

    ''' <summary>
    ''' Maps the high byte of an address to a one-letter command, with one letter for reading and
    ''' one for writing: 0xFF gives D/S, 0x80 gives R/W, 0xFE gives G/P and any other gives X/Y.
    ''' Only a high byte of exactly 0x80 gives R/W, so 0x8123 gives X/Y even though GetRealAdr
    ''' strips its 0x8000 base. ServiceResponse uses the write letter for K4 replies, so 0xFF12
    ''' becomes 'S'.
    ''' </summary>
    Private Function GetCmd(Adr As UInt16, bRead As Boolean) As Char
        Dim hAdr As Byte = Adr >> 8
        Dim res As Char

        Select Case hAdr
            Case &HFF
                If bRead Then
                    res = "D"
                Else
                    res = "S"
                End If

            Case &H80
                If bRead Then
                    res = "R"
                Else
                    res = "W"
                End If

            Case &HFE
                If bRead Then
                    res = "G"
                Else
                    res = "P"
                End If

            Case Else
                If bRead Then
                    res = "X"
                Else
                    res = "Y"
                End If
        End Select

        Return res

    End Function

    ''' <summary>
    ''' Removes the page from a 16-bit address. Pages 0xFF and 0xFE keep only the low byte, and high
    ''' bytes 0x80-0x8F, 0x90-0x9F, 0xA0-0xAF and 0xB0-0xBF lose their base, so 0x8123 gives 0x0123
    ''' and 0xFF45 gives 0x0045. Any other address is returned unchanged, and since the ranges do
    ''' not overlap, at most one subtraction applies.
    ''' </summary>
    Private Function GetRealAdr(Adr As UInt16) As UInt16
        Dim hAdr As Byte = Adr >> 8
        Dim lAdr As UInt16 = Adr

        Select Case hAdr
            Case &HFF
                lAdr = lAdr Mod 256
            Case &HFE
                lAdr = lAdr Mod 256
            Case Else
                If hAdr >= &H80 And hAdr <= &H8F Then lAdr -= &H8000
                If hAdr >= &H90 And hAdr <= &H9F Then lAdr -= &H9000
                If hAdr >= &HB0 And hAdr <= &HBF Then lAdr -= &HB000
                If hAdr >= &HA0 And hAdr <= &HAF Then lAdr -= &HA000
        End Select


        Return lAdr

    End Function

    ''' <summary>
    ''' Derives a 16-bit password from iPW with eight right-shifting CRC steps. It starts from iPW
    ''' Xor a start value chosen by the level, and after each shift it Xors in the level's generator
    ''' if the bit shifted out was 1. Only levels 20, 40, 100 and 255 are handled; any other level
    ''' returns 0. For iPW 1 at level 20, the first two steps give 0xCF13 and 0xA89A.
    ''' </summary>
    Private Function clc_RandomPW(iPW As UInt16, iLevel As Byte) As UInt16
        Dim CRC16 As Integer
        Dim ux16 As Integer
        Dim CRCStart As Integer
        Dim CRCGen As Integer

        Select Case iLevel
            Case 20
                CRCStart = 0
                CRCGen = &HCF13
            Case 40
                CRCStart = 0
                CRCGen = &H8BD4
            Case 100
                CRCStart = 0
                CRCGen = &HA726
            Case 255
                CRCStart = &H710F
                CRCGen = &HD9AC
            Case Else
                Return 0
        End Select

        ux16 = iPW Xor CRCStart

        For CRC16 = 0 To 7
            If (ux16 And 1) = 1 Then
                ux16 = ux16 >> 1
                ux16 = ux16 Xor CRCGen
            Else
                ux16 = ux16 >> 1
            End If
        Next

        ' The value already stays within 16 bits, because a right-shifted 16-bit value Xor a
        ' 16-bit generator cannot exceed 0xFFFF. The mask only guards the conversion to UInt16.
        ux16 = ux16 And 65535

        Return ux16

    End Function

    ''' <summary>
    ''' Returns clc_RandomPW unchanged, so an unknown level yields 0 rather than an error.
    ''' </summary>
    Public Function GetPWForAccessLevel(iPW As UInt16, iLevel As Byte) As UInt16 Implements iDataInterface.GetPWForAccessLevel
        Return clc_RandomPW(iPW, iLevel)
    End Function

    ''' <summary>
    ''' Computes the checksum that ends every built telegram and is checked on every reply. The bits
    ''' of Data are shifted into the low end of y, highest bit first, starting from 0 and with no
    ''' trailing zero bits added; whenever y exceeds 8 bits it is reduced by the generator 0x19B. So
    ''' an empty array gives 0, a single byte b gives b itself, and {0x01, 0x00} gives 0x9B.
    ''' </summary>
    Private Function clc_crc(Data As Byte()) As Byte
        Dim y As UInteger = 0
        Dim crc As Integer
        Dim x As UInteger
        Dim i As Integer

        For crc = 0 To Data.Length - 1
            x = Data(crc)
            For i = 1 To 8
                y <<= 1
                x <<= 1
                ' x reaching 0x100 means the bit just shifted out of the current byte was 1, so
                ' that bit enters y at bit 0.
                If x >= &H100 Then
                    y = y Xor &H1
                End If
                ' Bit 8 set means the remainder overflowed. Xor with 0x9B, followed by the mask to
                ' 8 bits, reduces y by the generator.
                If y >= &H100 Then
                    y = y Xor &H9B
                End If
                y = y And &HFF
                x = x And &HFF
            Next
        Next

        Return y

    End Function

    ''' <summary>
    ''' Builds an info-number read: length byte 2 + 2n, type 0x50 + n, each number as two bytes high
    ''' first, then the checksum, so the final size is 2n + 3. As in every telegram built here, the
    ''' length byte is the final size minus one, which is the rule ServiceResponse checks on
    ''' replies. {0x0219, 0x021A} gives 06 52 02 19 02 1A and the checksum. More than 126 numbers
    ''' overflow the length byte in CByte.
    ''' </summary>
    Private Function build_K5_telegramm(Data As UInt16(), ByRef TxStr As Byte()) As Boolean
        Dim out_len As UInt16
        Dim CheckSum As Byte
        Dim index As UInt16

        out_len = Data.Length * 2 + 1 + 1
        ' TxStr is reallocated, so the size and content of the array the caller passed in do not
        ' matter.
        ReDim TxStr(out_len - 1)

        'Länge
        TxStr.SetValue(CByte(2 + CByte(Data.Length * 2)), 0)
        'Telegrammtyp
        TxStr.SetValue(CByte(80 + CByte(Data.Length)), 1)

        'Daten   
        index = 1

        For i As Integer = 0 To Data.Length - 1
            index += 1
            TxStr.SetValue(CByte(Data(i) >> 8), index)
            index += 1
            TxStr.SetValue(CByte(Data(i) Mod 256), index)

        Next

        ' The checksum covers the length and type bytes as well; it is computed before the array
        ' grows by one byte to hold it.
        CheckSum = clc_crc(TxStr)
        ReDim Preserve TxStr(out_len)
        TxStr.SetValue(CheckSum, index + 1)

        Return True
    End Function

    ''' <summary>
    ''' Builds an info-number write: length byte 2 + 4n, type 0x60 + n, then each number followed by
    ''' values(i), both two bytes high first, then the checksum, for 4n + 3 bytes in all. values
    ''' needs at least as many entries as Data, or the loop throws IndexOutOfRangeException. One
    ''' entry 0x1000 = 5 gives 06 61 10 00 00 05 and the checksum; more than 63 entries overflow
    ''' CByte.
    ''' </summary>
    Private Function build_K6_telegramm(Data As UInt16(), values As UInt16(), ByRef TxStr As Byte()) As Boolean
        Dim out_len As UInt16
        Dim CheckSum As Byte
        Dim index As UInt16

        out_len = Data.Length * 2 + values.Length * 2 + 1 + 1
        ReDim TxStr(out_len - 1)

        'Länge
        TxStr.SetValue(CByte(2 + CByte(Data.Length * 4)), 0)

        'Telegrammtyp
        TxStr.SetValue(CByte(96 + CByte(Data.Length)), 1)

        'Daten   
        index = 1

        For i As Integer = 0 To Data.Length - 1
            index += 1
            TxStr.SetValue(CByte(Data(i) >> 8), index)
            index += 1
            TxStr.SetValue(CByte(Data(i) Mod 256), index)

            index += 1
            TxStr.SetValue(CByte(values(i) >> 8), index)
            index += 1
            TxStr.SetValue(CByte(values(i) Mod 256), index)
        Next

        CheckSum = clc_crc(TxStr)
        ReDim Preserve TxStr(out_len)
        TxStr.SetValue(CheckSum, index + 1)

        Return True
    End Function

    ''' <summary>
    ''' Builds the 5-byte length query 04 90 IDhi IDlo and the checksum for content item ID.
    ''' </summary>
    Private Function build_K9_0_telegramm(ID As UInt16, ByRef TxStr As Byte()) As Boolean
        Dim CheckSum As Byte

        ReDim TxStr(3)

        'Länge
        TxStr.SetValue(CByte(4), 0)
        'Telegrammtyp
        TxStr.SetValue(CByte(144), 1)

        TxStr.SetValue(CType(ID >> 8, Byte), 2)
        TxStr.SetValue(CType(ID Mod 256, Byte), 3)

        CheckSum = clc_crc(TxStr)
        ReDim Preserve TxStr(4)
        TxStr.SetValue(CheckSum, 4)

        Return True
    End Function

    ''' <summary>
    ''' Clamps ID into 1..9999 and sends under 900000 + ID. ServiceResponse hands the four data
    ''' bytes of a 6-byte reply to ServiceRequestResponseResult and starts no further reads; the
    ''' caller gets only the result of the send.
    ''' </summary>
    Public Function ReadK9_0(client As iCallbackDataInterface, ID As UInt16) As Types.e_ErrorType Implements iDataInterface.ReadK9_0
        Dim lenstr() As Byte
        Dim result As Types.e_ErrorType

        If IsNothing(myCommInterface) Then Return Types.e_ErrorType.InternalError

        If ID < 1 Then ID = 1
        If ID > 9999 Then ID = 9999

        ReDim lenstr(0)
        build_K9_0_telegramm(ID, lenstr)
        myClient = client
        result = myCommInterface.ServiceRequest(Me, lenstr, 0, ID_K9_0_ext + ID)

        Return result

    End Function

    '**********************************************************************************
    '
    '**********************************************************************************
    Private Function build_K9_1_telegramm(ID As UInt16, Offset As UInt16, nn As UInt16, ByRef TxStr As Byte()) As Boolean
        Dim CheckSum As Byte

        ReDim TxStr(6)

        'Länge
        TxStr.SetValue(CByte(7), 0)
        'Telegrammtyp
        TxStr.SetValue(CByte(145), 1)

        TxStr.SetValue(CType(ID >> 8, Byte), 2)
        TxStr.SetValue(CType(ID Mod 256, Byte), 3)
        TxStr.SetValue(CType(Offset >> 8, Byte), 4)
        TxStr.SetValue(CType(Offset Mod 256, Byte), 5)
        TxStr.SetValue(CType(nn, Byte), 6)

        CheckSum = clc_crc(TxStr)
        ReDim Preserve TxStr(7)
        TxStr.SetValue(CheckSum, 7)

        Return True
    End Function

    ''' <summary>
    ''' Splits a content read of nMax bytes into telegrams of at most nn bytes, with nn capped at
    ''' 127 and at nMax. Offset advances by each chunk, and the loop stops at the first
    ''' ServiceRequest result other than Response and returns it. For nn 50 and nMax 120, it reads
    ''' 50 bytes at Offset, 50 at Offset + 50 and the last 20 at Offset + 100. When nMax is not
    ''' above nn, one telegram of nn bytes is sent.
    ''' </summary>
    Private Function build_K9_1_x_telegramm(ServiceID As Integer, ID As UInt16, Offset As UInt16, nn As UInt16, nMax As UInt16) As Types.e_ErrorType
        Dim rest As UInt16
        Dim result As Types.e_ErrorType
        Dim subTx As Byte()

        If IsNothing(nMax) Then nMax = nn

        If ID < 1 Then ID = 1
        If ID > 9999 Then ID = 9999

        If nn >= 128 Then nn = 127
        If nn > nMax Then nn = nMax

        rest = nMax

        If nMax > nn Then
            While rest >= nn
                ReDim subTx(0)
                build_K9_1_telegramm(ID, Offset, nn, subTx)
                result = myCommInterface.ServiceRequest(Me, subTx, 0, ServiceID)

                Offset = Offset + nn

                rest = rest - nn

                If result <> Types.e_ErrorType.Response Then
                    Return result
                End If
            End While

            ' The remainder, smaller than nn, goes out as one shorter telegram, and its result
            ' replaces the one from the loop.
            If rest > 0 Then
                ReDim subTx(0)
                build_K9_1_telegramm(ID, Offset, rest, subTx)
                result = myCommInterface.ServiceRequest(Me, subTx, 0, ServiceID)
            End If
        Else
            ReDim subTx(0)
            build_K9_1_telegramm(ID, Offset, nn, subTx)
            result = myCommInterface.ServiceRequest(Me, subTx, 0, ServiceID)
        End If

        Return result

    End Function

    ''' <summary>
    ''' Sends under 910000 + ID. ServiceResponse hands each chunk's reply to
    ''' ReadK9_1_ResponseResult, together with the ID and offset read back from the sent telegram,
    ''' so the client can place chunks that arrive one by one.
    ''' </summary>
    Public Function ReadK9_1(client As iCallbackDataInterface, ID As UInt16, Offset As UInt16, nn As UInt16, nMax As UInt16) As Types.e_ErrorType Implements iDataInterface.ReadK9_1
        If IsNothing(myCommInterface) Then Return Types.e_ErrorType.InternalError

        If IsNothing(ID) Then Return Types.e_ErrorType.InternalError
        If IsNothing(Offset) Then Return Types.e_ErrorType.InternalError
        If IsNothing(nn) Then Return Types.e_ErrorType.InternalError

        myClient = client
        Dim res As Types.e_ErrorType
        res = build_K9_1_x_telegramm(ID_K9_1_ext + ID, ID, Offset, nn, nMax)

        Return res

    End Function

    '**********************************************************************************
    '
    '**********************************************************************************
    Private Function build_K10_0_telegramm(ID As UInt16, ByRef TxStr As Byte()) As Boolean
        Dim CheckSum As Byte

        ReDim TxStr(3)

        'Länge
        TxStr.SetValue(CByte(4), 0)
        'Telegrammtyp
        TxStr.SetValue(CByte(160), 1)

        TxStr.SetValue(CType(ID >> 8, Byte), 2)
        TxStr.SetValue(CType(ID Mod 256, Byte), 3)

        CheckSum = clc_crc(TxStr)
        ReDim Preserve TxStr(4)
        TxStr.SetValue(CheckSum, 4)

        Return True
    End Function

    ''' <summary>
    ''' Same clamping and single send as ReadK9_0, with type 0xA0 and service ID 30000 + ID.
    ''' </summary>
    Public Function ReadK10_0(client As iCallbackDataInterface, ID As UInt16) As Types.e_ErrorType Implements iDataInterface.ReadK10_0
        Dim lenstr() As Byte
        Dim result As Types.e_ErrorType

        If IsNothing(myCommInterface) Then Return Types.e_ErrorType.InternalError

        If ID < 1 Then ID = 1
        If ID > 9999 Then ID = 9999

        ReDim lenstr(0)
        build_K10_0_telegramm(ID, lenstr)
        myClient = client
        result = myCommInterface.ServiceRequest(Me, lenstr, 0, ID_K10_0_ext + ID)

        Return result

    End Function

    '**********************************************************************************
    '
    '**********************************************************************************
    Private Function build_K10_1_telegramm(ID As UInt16, Offset As UInt16, nn As UInt16, orgText As Byte(), ByRef TxStr As Byte()) As Boolean
        Dim i As UInt16
        Dim CheckSum As Byte

        While orgText.Length < Offset + nn
            ReDim Preserve orgText(orgText.Length - 1 + 1)
            orgText(orgText.Length - 1) = CByte(0)
        End While

        ReDim TxStr(6 + nn)

        TxStr.SetValue(CType(7 + nn, Byte), 0) 'Länge
        TxStr.SetValue(CByte(161), 1)

        TxStr.SetValue(CType(ID >> 8, Byte), 2)
        TxStr.SetValue(CType(ID Mod 256, Byte), 3)
        TxStr.SetValue(CType(Offset >> 8, Byte), 4)
        TxStr.SetValue(CType(Offset Mod 256, Byte), 5)
        TxStr.SetValue(CType(nn Mod 256, Byte), 6)

        For i = 0 To nn - 1
            TxStr(7 + i) = orgText(Offset + i)
        Next

        CheckSum = clc_crc(TxStr)
        ReDim Preserve TxStr(6 + nn + 1)
        TxStr.SetValue(CheckSum, TxStr.Length - 1)

        Return True
    End Function

    ''' <summary>
    ''' Sends one text block of nn characters starting at Offset in orgText, under 40000 + ID, and
    ''' marks MerkerK10 busy until the reply comes. ID is clamped into 1..9999, and nn is capped at
    ''' 127 and at nMax. Each call sends a single telegram.
    ''' </summary>
    Public Function WriteK10_1(client As iCallbackDataInterface, ID As UInt16, Offset As UInt16, nn As UInt16, ByRef orgText As String, nMax As UInt16) As Types.e_ErrorType Implements iDataInterface.WriteK10_1
        Dim lenstr() As Byte
        Dim result As Types.e_ErrorType
        Dim rest As UInt16

        If IsNothing(myCommInterface) Then Return Types.e_ErrorType.InternalError

        If IsNothing(ID) Then Return Types.e_ErrorType.InternalError
        If IsNothing(Offset) Then Return Types.e_ErrorType.InternalError
        If IsNothing(nn) Then Return Types.e_ErrorType.InternalError

        ' Refuses while an earlier text write is unanswered; only ServiceResponse clears the flag,
        ' for IDs 40001 to 49999.
        If MerkerK10.iState = 1 Then Return Types.e_ErrorType.Communication_not_release

        If IsNothing(nMax) Then nMax = nn

        If ID < 1 Then ID = 1
        If ID > 9999 Then ID = 9999

        If nn >= 128 Then nn = 127
        If nn > nMax Then nn = nMax

        rest = nMax
        myClient = client

        ' orgText is ByRef, so the caller's string is shortened to nMax characters as well.
        ' Characters are removed from position nMax on.
        While orgText.Length > nMax
            orgText = orgText.Remove(nMax, 1)
        End While

        MerkerK10.ID = ID
        MerkerK10.Offset = 0
        MerkerK10.iAnz = nn
        MerkerK10.iMax = nMax
        MerkerK10.Text = orgText

        ReDim MerkerK10.TextBytes(Offset + nn)

        ' orgText needs at least Offset + nn characters, and each character code must be below
        ' 256, because CByte throws OverflowException otherwise. TextBytes has Offset + nn + 1
        ' elements, the block sits at index Offset as in orgText, and the last one stays 0.
        For i As Integer = 0 To nn - 1
            MerkerK10.TextBytes(Offset + i) = CByte(AscW(orgText(Offset + i)))
        Next

        ' Set only after the copy above, so an OverflowException from CByte leaves the write not
        ' marked busy.
        MerkerK10.iState = 1

        ReDim lenstr(0)
        build_K10_1_telegramm(ID, Offset, nn, MerkerK10.TextBytes, lenstr)
        result = myCommInterface.ServiceRequest(Me, lenstr, 0, ID_K10_1_ext + ID)

        Return result

    End Function

    ''' <summary>
    ''' Same as WriteK10_1 for raw bytes. The caller's array
    ''' itself is stored in MerkerK10.TextBytes, so later changes by the caller show through it.
    ''' </summary>
    Public Function WriteK10_1_bytes(client As iCallbackDataInterface, ID As UInt16, Offset As UInt16, nn As UInt16, orgText As Byte(), nMax As UInt16) As Types.e_ErrorType Implements iDataInterface.WriteK10_1_bytes
        Dim lenstr() As Byte
        Dim result As Types.e_ErrorType
        Dim rest As UInt16

        If IsNothing(myCommInterface) Then Return Types.e_ErrorType.InternalError

        If IsNothing(ID) Then Return Types.e_ErrorType.InternalError
        If IsNothing(Offset) Then Return Types.e_ErrorType.InternalError
        If IsNothing(nn) Then Return Types.e_ErrorType.InternalError

        If MerkerK10.iState = 1 Then Return Types.e_ErrorType.Communication_not_release

        If IsNothing(nMax) Then nMax = nn

        If ID < 1 Then ID = 1
        If ID > 9999 Then ID = 9999

        If nn >= 128 Then nn = 127
        If nn > nMax Then nn = nMax

        rest = nMax
        myClient = client

        MerkerK10.ID = ID
        MerkerK10.Offset = 0
        MerkerK10.iAnz = nn
        MerkerK10.iMax = nMax
        MerkerK10.Text = ""
        MerkerK10.TextBytes = orgText
        MerkerK10.iState = 1

        ReDim lenstr(0)
        ' build_K10_1_telegramm pads only its local copy, so MerkerK10.TextBytes keeps the
        ' caller's array at its original length.
        build_K10_1_telegramm(ID, Offset, nn, orgText, lenstr)
        result = myCommInterface.ServiceRequest(Me, lenstr, 0, ID_K10_1_ext + ID)

        Return result

    End Function

    ''' <summary>
    ''' Reads the InfoNumber of each list entry in K5 telegrams of MaxReadInfonumbers numbers, all
    ''' sent under 5000 + ID with ID clamped into 1..999; each reply reaches
    ''' ReadInfoNumbers_ID_Result on its own. With the default of 2 and five entries, it sends [0,1]
    ''' with priority 1, [2,3] with priority 0, then [4] alone, and it stops early at any result
    ''' other than Response. A list of MaxReadInfonumbers entries or fewer goes out as one telegram.
    ''' A Nothing list throws NullReferenceException at Length.
    ''' </summary>
    Public Function ReadInfoNumbers_ID(client As iCallbackDataInterface, ID As UInt16, ByRef ListOfInfonumbers() As Types.clsInfoNumberContent) As Types.e_ErrorType Implements iDataInterface.ReadInfoNumbers_ID
        ' Reading MaxReadInfonumbers here also clamps the stored field before the arrays are
        ' sized.
        Dim lenstr(2 + 2 * MaxReadInfonumbers - 1) As Byte
        Dim result As Types.e_ErrorType
        Dim i As UInt16
        Dim count As UInt16
        Dim anz As UInt16
        Dim shortList(MaxReadInfonumbers - 1) As UInt16

        If IsNothing(myCommInterface) Then Return Types.e_ErrorType.InternalError

        For i = 0 To MaxReadInfonumbers - 1
            shortList(i) = 0
        Next


        If ID > 999 Then ID = 999
        If ID < 1 Then ID = 1

        anz = ListOfInfonumbers.Length

        If anz > MaxReadInfonumbers Then
            count = 0
            While anz >= MaxReadInfonumbers
                For i = 0 To lenstr.Length - 1
                    lenstr(i) = 0
                Next

                For i = 0 To MaxReadInfonumbers - 1
                    shortList(i) = ListOfInfonumbers(count + i).InfoNumber
                Next

                build_K5_telegramm(shortList, lenstr)

                myClient = client
                If count = 0 Then
                    result = myCommInterface.ServiceRequest(Me, lenstr, 1, ID_K5 + ID)
                Else
                    result = myCommInterface.ServiceRequest(Me, lenstr, 0, ID_K5 + ID)
                End If

                ' count indexes the next unsent entry and anz counts what remains; the loop ends
                ' once less than a full chunk is left.
                count = count + MaxReadInfonumbers
                anz = ListOfInfonumbers.Length - count

                If result <> Types.e_ErrorType.Response Then
                    Return result
                End If
            End While

            If anz > 0 Then
                ' shortList shrinks to the leftover count, so the last telegram carries only real
                ' numbers and no leftovers from the previous chunk.
                ReDim shortList(ListOfInfonumbers.Length - 1 - count)
                For i = count To ListOfInfonumbers.Length - 1
                    shortList(i - count) = ListOfInfonumbers(i).InfoNumber
                Next
                build_K5_telegramm(shortList, lenstr)

                myClient = client
                result = myCommInterface.ServiceRequest(Me, lenstr, 0, ID_K5 + ID)
            End If
        Else
            ReDim shortList(ListOfInfonumbers.Length - 1)
            For i = 0 To ListOfInfonumbers.Length - 1
                shortList(i) = ListOfInfonumbers(i).InfoNumber
            Next
            ' An empty list sends a telegram with no numbers, and ServiceResponse reports its
            ' reply as Rx_to_short because the count worked out from the length byte is 0.
            build_K5_telegramm(shortList, lenstr)

            myClient = client
            result = myCommInterface.ServiceRequest(Me, lenstr, 0, ID_K5 + ID)
        End If

        Return result

    End Function

    ''' <summary>
    ''' Writes InfoNumber and Content pairs in K6 telegrams of MaxWriteInfonumbers entries, under
    ''' 6000 + ID with ID clamped into 1..999. It stops at the first result other than Response, and
    ''' the leftover goes out as one shorter telegram. Unlike the read, every chunk uses priority 0.
    ''' The reply handler rebuilds the list from the sent telegram, so the client gets back the
    ''' values written, not values read back.
    ''' </summary>
    Public Function WriteInfoNumbers_ID(client As iCallbackDataInterface, ID As UInt16, ByRef ListOfInfonumbers() As Types.clsInfoNumberContent) As Types.e_ErrorType Implements iDataInterface.WriteInfoNumbers_ID
        Dim lenstr(2 + 4 * MaxWriteInfonumbers - 1) As Byte
        Dim result As Types.e_ErrorType
        Dim i As UInt16
        Dim remoteidx As UInt16
        Dim anz As UInt16
        Dim shortList(MaxWriteInfonumbers - 1) As UInt16
        Dim shortContent(MaxWriteInfonumbers - 1) As UInt16

        If IsNothing(myCommInterface) Then Return Types.e_ErrorType.InternalError

        For i = 0 To MaxWriteInfonumbers - 1
            shortList(i) = 0
        Next

        If ID > 999 Then ID = 999
        If ID < 1 Then ID = 1

        anz = ListOfInfonumbers.Length

        If anz > MaxWriteInfonumbers Then
            remoteidx = 0

            While anz >= MaxWriteInfonumbers
                For i = 0 To lenstr.Length - 1
                    lenstr(i) = 0
                Next

                For i = 0 To MaxWriteInfonumbers - 1
                    shortList(i) = ListOfInfonumbers(remoteidx + i).InfoNumber
                Next

                For i = 0 To MaxWriteInfonumbers - 1
                    shortContent(i) = ListOfInfonumbers(remoteidx + i).Content
                Next

                build_K6_telegramm(shortList, shortContent, lenstr)
                myClient = client
                result = myCommInterface.ServiceRequest(Me, lenstr, 0, ID_K6 + ID)
                remoteidx = remoteidx + MaxWriteInfonumbers
                anz = ListOfInfonumbers.Length - remoteidx
                If result <> Types.e_ErrorType.Response Then
                    Return result
                End If
            End While

            If anz > 0 Then
                ReDim shortList(ListOfInfonumbers.Length - 1 - remoteidx)
                For i = remoteidx To ListOfInfonumbers.Length - 1
                    shortList(i - remoteidx) = ListOfInfonumbers(i).InfoNumber
                Next

                ReDim shortContent(ListOfInfonumbers.Length - 1 - remoteidx)
                For i = remoteidx To ListOfInfonumbers.Length - 1
                    shortContent(i - remoteidx) = ListOfInfonumbers(i).Content
                Next

                build_K6_telegramm(shortList, shortContent, lenstr)

                myClient = client
                result = myCommInterface.ServiceRequest(Me, lenstr, 0, ID_K6 + ID)
            End If
        Else
            ReDim shortList(ListOfInfonumbers.Length - 1)
            For i = 0 To ListOfInfonumbers.Length - 1
                shortList(i) = ListOfInfonumbers(i).InfoNumber
            Next

            ' remoteidx is still 0 on this path, so the whole list is copied.
            ReDim shortContent(ListOfInfonumbers.Length - 1 - remoteidx)
            For i = remoteidx To ListOfInfonumbers.Length - 1
                shortContent(i - remoteidx) = ListOfInfonumbers(i).Content
            Next

            build_K6_telegramm(shortList, shortContent, lenstr)
            myClient = client
            result = myCommInterface.ServiceRequest(Me, lenstr, 0, ID_K6 + ID)

        End If

        Return result

    End Function

    ''' <summary>
    ''' Sends 03 10, the flag and the checksum under ID_K20. CByte(True) is 255, so on sends 0xFF
    ''' and off sends 0x00. ServiceResponse passes the first byte of the reply to
    ''' SetProgrammingModeResult.
    ''' </summary>
    Public Function SetProgrammingMode(client As iCallbackDataInterface, OnOff As Boolean) As Types.e_ErrorType Implements iDataInterface.SetProgrammingMode
        Dim Telegrammlaenge As Byte
        Dim CheckSum As Byte
        Dim LenStr(2) As Byte
        Dim result As Types.e_ErrorType

        If IsNothing(myCommInterface) Then Return Types.e_ErrorType.InternalError

        'Länge
        'Länge, Typ, Kontrolnummer, Checksumme
        Telegrammlaenge = 2 + 1

        LenStr(0) = Telegrammlaenge
        'Telegrammtyp
        LenStr(1) = &H2 * &H8

        LenStr(2) = CByte(OnOff)

        'Checksumme bilden
        CheckSum = clc_crc(LenStr)

        ReDim Preserve LenStr(Telegrammlaenge)
        LenStr(2 + 1) = CheckSum

        myClient = client
        result = myCommInterface.ServiceRequest(Me, LenStr, 0, ID_K20)


        Return result

    End Function

    ''' <summary>
    ''' Sends the 3-byte query 02 11 and the checksum under ID_K21. For a reply of six or more
    ''' bytes, ServiceResponse passes bytes 1 to 4 to GetModeResult, with byte 1 turned into a flag
    ''' that is True when it is non-zero.
    ''' </summary>
    Public Function GetMode(client As iCallbackDataInterface) As Types.e_ErrorType Implements iDataInterface.GetMode
        Dim Telegrammlaenge As Byte
        Dim CheckSum As Byte
        Dim LenStr(1) As Byte
        Dim result As Types.e_ErrorType

        If IsNothing(myCommInterface) Then Return Types.e_ErrorType.InternalError

        'Länge
        'Länge, Typ, Kontrolnummer, Checksumme
        Telegrammlaenge = 1 + 1

        LenStr(0) = Telegrammlaenge
        'Telegrammtyp
        LenStr(1) = &H2 * &H8 + 1

        'Checksumme bilden
        CheckSum = clc_crc(LenStr)

        ReDim Preserve LenStr(Telegrammlaenge)
        LenStr(1 + 1) = CheckSum

        myClient = client
        result = myCommInterface.ServiceRequest(Me, LenStr, 0, ID_K21)

        Return result

    End Function

    ''' <summary>
    ''' Sends 06 12 AccessLevel TestMode PWhi PWlo and the checksum under ID_K22. ServiceResponse
    ''' reports a 1-byte reply with the flag True only if the byte is 0x81, and a 4-byte reply with
    ''' the flag True and the word from bytes 1 and 2; any other length gives Rx_to_short.
    ''' GetPWForAccessLevel can supply the password.
    ''' </summary>
    Public Function RequestMode(client As iCallbackDataInterface, AccessLevel As Byte, TestMode As Byte, Password As UInt16) As Types.e_ErrorType Implements iDataInterface.RequestMode
        Dim Telegrammlaenge As Byte
        Dim CheckSum As Byte
        Dim LenStr(5) As Byte
        Dim result As Types.e_ErrorType

        If IsNothing(myCommInterface) Then Return Types.e_ErrorType.InternalError

        'Länge
        'Länge, Typ, Kontrolnummer,Zugriffssebene, Kennung, Passwort, Checksumme
        Telegrammlaenge = 4 + 2

        LenStr(0) = Telegrammlaenge
        'Telegrammtyp
        LenStr(1) = &H2 * &H8 + 2

        LenStr(2) = AccessLevel
        LenStr(3) = TestMode

        LenStr(4) = CByte(Password >> 8)
        LenStr(5) = CByte(Password Mod 256)

        'Checksumme bilden
        CheckSum = clc_crc(LenStr)

        ReDim Preserve LenStr(Telegrammlaenge)
        LenStr(4 + 2) = CheckSum

        myClient = client
        result = myCommInterface.ServiceRequest(Me, LenStr, 0, ID_K22)


        Return result

    End Function

    ''' <summary>
    ''' Sends 04 13 PWhi PWlo and the checksum under ID_K23. Only a 1-byte reply is passed on, as
    ''' its value; a longer one gives Rx_to_short.
    ''' </summary>
    Public Function ConfirmMode(client As iCallbackDataInterface, Password As UInt16) As Types.e_ErrorType Implements iDataInterface.ConfirmMode
        Dim Telegrammlaenge As Byte
        Dim CheckSum As Byte
        Dim LenStr(3) As Byte
        Dim result As Types.e_ErrorType

        If IsNothing(myCommInterface) Then Return Types.e_ErrorType.InternalError

        'Länge
        'Länge, Typ, Kontrolnummer, , Passwort, Checksumme
        Telegrammlaenge = 3 + 1

        LenStr(0) = Telegrammlaenge
        'Telegrammtyp
        LenStr(1) = &H2 * &H8 + 3

        LenStr(2) = CByte(Password >> 8)
        LenStr(3) = CByte(Password Mod 256)

        'Checksumme bilden
        CheckSum = clc_crc(LenStr)

        ReDim Preserve LenStr(Telegrammlaenge)
        LenStr(3 + 1) = CheckSum

        myClient = client
        result = myCommInterface.ServiceRequest(Me, LenStr, 0, ID_K23)


        Return result

    End Function

    ''' <summary>
    ''' Sends 06, 0x80 + TelegramType, CommandCode high and low, Para1, Para2 and the checksum under
    ''' ID_K8. TelegramType must stay below 128, because a larger value does not fit the Byte and
    ''' throws OverflowException. The reply handler echoes the sent type, code and parameters
    ''' together with up to three reply bytes.
    ''' </summary>
    Public Function ServiceK8Request(client As iCallbackDataInterface, TelegramType As Byte, CommandCode As UInt16, Para1 As Byte, Para2 As Byte) As Types.e_ErrorType Implements iDataInterface.ServiceK8Request
        Dim Telegrammlaenge As Byte
        Dim CheckSum As Byte
        Dim LenStr(5) As Byte
        Dim result As Types.e_ErrorType

        If IsNothing(myCommInterface) Then Return Types.e_ErrorType.InternalError

        'Telegrammlänge
        'Länge, Typ, Kontrolnummer,Para1-Para2, Checksumme
        Telegrammlaenge = 4 + 2

        LenStr(0) = Telegrammlaenge
        'Telegrammtyp
        LenStr(1) = &H10 * &H8 + TelegramType

        LenStr(2) = CommandCode >> 8
        LenStr(3) = CommandCode Mod 256
        LenStr(4) = Para1
        LenStr(5) = Para2

        'Checksumme bilden
        CheckSum = clc_crc(LenStr)

        ReDim Preserve LenStr(Telegrammlaenge)
        LenStr(4 + 2) = CheckSum

        myClient = client
        result = myCommInterface.ServiceRequest(Me, LenStr, 0, ID_K8)


        Return result

    End Function

    ''' <summary>
    ''' Starts the identification chain with six K5 reads of two info numbers each, IdentData1 to
    ''' IdentData6. Each read is sent only if the previous ServiceRequest returned Response, and the
    ''' method returns the last result it obtained. SetIdentificationData decodes the replies: the
    ''' IdentData1 reply resets Identifikation, and the IdentData6 reply starts the device-name
    ''' reads.
    ''' </summary>
    Public Function GetIdentData(client As iCallbackDataInterface) As Types.e_ErrorType Implements iDataInterface.GetIdentData
        Dim result As Types.e_ErrorType
        Dim Adr(1) As UInt16
        Dim lenstr(5) As Byte

        If IsNothing(myCommInterface) Then Return Types.e_ErrorType.InternalError

        myClient = client
        ''Seriennummer
        Adr(0) = &H219 'IP_Branch_Code_Hi
        Adr(1) = &H21A 'IP_Branch_Code_Lo
        build_K5_telegramm(Adr, lenstr)
        result = myCommInterface.ServiceRequest(Me, lenstr, 0, IdentData1)


        If result = Types.e_ErrorType.Response Then
            result = Types.e_ErrorType.No_Response
            ''Geraetetyp und Baustand, KW/Jahr
            Adr(0) = &H21B 'IP_Speed_Code_Hi
            Adr(1) = &H21C 'IP_Speed_Code_Lo

            build_K5_telegramm(Adr, lenstr)
            result = myCommInterface.ServiceRequest(Me, lenstr, 0, IdentData2)


            If result = Types.e_ErrorType.Response Then
                result = Types.e_ErrorType.No_Response
                '' Software-Release Nummer
                Adr(0) = &H21D 'IP_Rel_SoftByte_Hi
                Adr(1) = &HC5F

                build_K5_telegramm(Adr, lenstr)
                result = myCommInterface.ServiceRequest(Me, lenstr, 0, IdentData3)
            End If
        End If


        If result = Types.e_ErrorType.Response Then
            result = Types.e_ErrorType.No_Response
            ''Variante
            Adr(0) = &HFA5
            Adr(1) = &HFA6

            build_K5_telegramm(Adr, lenstr)
            result = myCommInterface.ServiceRequest(Me, lenstr, 0, IdentData4)
            If result = Types.e_ErrorType.Response Then
                result = Types.e_ErrorType.No_Response
                'Codierschalter
                Adr(0) = &HFAE
                Adr(1) = &HFA9

                build_K5_telegramm(Adr, lenstr)
                result = myCommInterface.ServiceRequest(Me, lenstr, 0, IdentData5)
                If result = Types.e_ErrorType.Response Then
                    result = Types.e_ErrorType.No_Response
                    'Versionsnummer
                    Adr(0) = &HFAB
                    Adr(1) = &HFAC

                    build_K5_telegramm(Adr, lenstr)
                    result = myCommInterface.ServiceRequest(Me, lenstr, 0, IdentData6)

                End If
            End If
        End If


        Return result


    End Function

    ''' <summary>
    ''' Sends the same bytes as GetMode, but under ID_IdleService with priority 99. ServiceResponse
    ''' and IdleServiceResponse both route ID 4 replies to GetIdleServiceResult, not GetModeResult.
    ''' </summary>
    Public Function StartIdleService(client As iCallbackDataInterface) As Types.e_ErrorType Implements iDataInterface.StartIdleService
        Dim Telegrammlaenge As Byte
        Dim CheckSum As Byte
        Dim LenStr(1) As Byte
        Dim result As Types.e_ErrorType

        If IsNothing(myCommInterface) Then Return Types.e_ErrorType.InternalError

        'Länge
        'Länge, Typ, Kontrolnummer, Checksumme
        Telegrammlaenge = 1 + 1

        LenStr(0) = Telegrammlaenge
        'Telegrammtyp
        LenStr(1) = &H2 * &H8 + 1

        'Checksumme bilden
        CheckSum = clc_crc(LenStr)

        ReDim Preserve LenStr(Telegrammlaenge)
        LenStr(1 + 1) = CheckSum

        myClient = client
        'aufruf des Leerlaufservice, als Hintergrundprozess
        result = myCommInterface.ServiceRequest(Me, LenStr, Prio_idle_service, ID_IdleService)


        Return result

    End Function

    ''' <summary>
    ''' A Nothing or empty reply is dropped without any callback. The echoed request is cut off only
    ''' if the reply is strictly longer and starts with every TX byte. The rest goes to RX, and for
    ''' ID 4, bytes 1 to 4 of a rest of six or more bytes go to GetIdleServiceResult. Unlike
    ''' ServiceResponse, no length or checksum check is made.
    ''' </summary>
    Public Sub IdleServiceResponse(ID As Integer, TXDaten As Byte(), RXDaten As Byte(), Result As Types.e_ErrorType) Implements iCallbackService.IdleServiceResponse
        Dim i As Integer
        Dim state As Boolean
        Dim ListOfInfonumbers(Me.MaxReadInfonumbers - 1) As Types.clsInfoNumberContent
        Dim length As Integer
        Dim ListOfDirectData(Me.MaxReadDirectData - 1) As Types.clsDirectDataContent

        If IsNothing(RXDaten) Then
            Return
        End If

        If RXDaten.Length <= 0 Then
            Return
        End If

        state = True

        ' Only the overlapping bytes are compared. With an empty TXDaten, state stays True and the
        ' copy below keeps RXDaten whole.
        For i = 0 To Math.Min(TXDaten.Length, RXDaten.Length) - 1
            state = (TXDaten(i) = RXDaten(i))
            If Not state Then
                Exit For
            End If
        Next

        If state And (TXDaten.Length < RXDaten.Length) Then
            length = RXDaten.Length - TXDaten.Length
            Dim ArrtV(length - 1) As Byte
            For i = 0 To length - 1
                ArrtV(i) = RXDaten(TXDaten.Length + i)
            Next

            ReDim RXDaten(length - 1)
            RXDaten = ArrtV

        End If

        myClient.RX(Result, RXDaten)


        If ID = ID_IdleService Then
            If Not RXDaten.Length < 6 Then
                state = RXDaten(1) > 0
                myClient.GetIdleServiceResult(Result, state, RXDaten(2), RXDaten(3), RXDaten(4))

            Else
                myClient.GetIdleServiceResult(Types.e_ErrorType.Rx_to_short, False, 0, 0, 0)
            End If
        Else
        End If

        Return

    End Sub

    ''' <summary>
    ''' Returns the byte as two upper-case hex digits, high nibble first, so 10 gives "0A"; the
    ''' debug trace in ServiceResponse uses it.
    ''' </summary>
    Private Function ConvertToHexStr(aChar As Byte) As String
        Dim charList() As Char = "0123456789ABCDEF"
        Dim debstr As String
        Dim aVal As Byte

        debstr = ""

        aVal = aChar
        aVal = (aVal And &HF0) >> 4
        debstr = charList(aVal)

        aVal = aChar
        aVal = aVal And &HF
        debstr = debstr & charList(aVal)

        Return debstr
    End Function

    ''' <summary>
    ''' Decodes each identification reply into Identifikation and issues the next request. The order
    ''' is: IdentData1 to 6; the device name in five 4-byte slices, or a K9 stream read of item 5
    ''' when the reply asks for it; the customer variant; the coding switch address; three network
    ''' parameter pairs; three MAC pairs; and finally a K9 stream read of item 1, whose end reports
    ''' IdentResult. No_Communication and Rx_to_short report IdentResult with what has been gathered
    ''' so far.
    ''' </summary>
    Private Sub SetIdentificationData(ID As Integer, TXDaten As Byte(), RXDaten As Byte(), ServiceResult As Types.e_ErrorType)
        Dim i As Integer
        Dim Wert As UInt32
        Dim lWert As Integer
        Dim Para() As UInt16
        Dim daten As Byte()
        Dim lowStr As Integer
        Dim lenstr() As Byte

        Try
            ' Only the first step's reply creates a new object; every later step adds to the
            ' existing one.
            If ID = IdentData1 Then
                Identifikation = New clsIdentifikation

                Identifikation.FWString = ""
                Identifikation.HWVariante = ""
                Identifikation.Baustand = "A"
                Identifikation.IdentNr = 0
                Identifikation.KW = 1
                Identifikation.Jahr = 0
                Identifikation.SerialNr = 0
                Identifikation.Geraetetyp = 0
                Identifikation.GeraeteSubtyp = 0
                Identifikation.Geraetename = ""
                Identifikation.InternalName = ""
                Identifikation.DefaultName = ""
                Identifikation.NetzwerkName = ""

                Identifikation.KundenVariante = 0
                Identifikation.CodierschalterAdr = &H1000

                Identifikation.FSoE_active = 0

                ' Four entries: three dotted network parameters from the IdentData8 replies and
                ' the MAC string from the IdentData9 replies.
                ReDim Identifikation.CommParameters(3)
            End If

            '! only report back
            If ServiceResult = Types.e_ErrorType.No_Communication Or ServiceResult = Types.e_ErrorType.Rx_to_short Then
                myClient.IdentResult(ServiceResult, Identifikation)
                Return
            End If


            ' Steps 1 to 3 build FWString and HWVariante from 6-byte replies. Steps 1 and 2 each
            ' add their four data bytes as characters, step 2 sets HWVariante from data byte 3,
            ' and step 3 adds two more characters and the two-digit device type.
            If (ID >= IdentData1) And (ID <= IdentData3) And (ServiceResult = Types.e_ErrorType.Response) Then
                'F/W-Version V
                If (RXDaten(0) = &H82) Then
                    myClient.IdentResult(ServiceResult, Identifikation)
                    Return
                End If

                If (RXDaten.Length = 6) Then 'richtige Antwortlänge (Länge, TypK1, 4 Datenbytes, Checksumme)
                    If (ID = IdentData1) Or (ID = IdentData2) Then
                        'ersten 4 Bytes addieren
                        For i = 1 To 4
                            Identifikation.FWString = Identifikation.FWString & ChrW(RXDaten(i))
                        Next
                    End If

                    If (ID = IdentData2) Then
                        Identifikation.HWVariante = ChrW(RXDaten(3))
                    End If

                    If (ID = IdentData3) Then
                        Identifikation.FWString = Identifikation.FWString & ChrW(RXDaten(1)) & ChrW(RXDaten(2))

                        ' The device type is taken from data bytes 3 and 4. 0x8000 and 0xFF become
                        ' 0, and values above 100 keep only their last two decimal digits, so 123
                        ' appends "23", 0x8000 appends "00" and 4660 appends "60".
                        i = RXDaten(4) + 256 * RXDaten(3)  'Geraetetyp
                        If (i = &H8000) Then 'keine Analogausgänge
                            i = 0
                        Else
                            If (i = &HFF) Then 'kein Geraet
                                i = 0
                            End If
                            If (i > 100) Then 'Istwertgeber
                                i = i Mod 100
                            End If
                        End If
                        Identifikation.HWVariante &= (i \ 10).ToString & (i Mod 10).ToString

                    End If

                End If
            End If

            If (ID >= IdentData4) And (ID <= IdentData6) And (ServiceResult = Types.e_ErrorType.Response) Then
                'F/W-Version V
                If (RXDaten(0) = &H82) Then
                    myClient.IdentResult(ServiceResult, Identifikation)
                    Return
                End If

                ' IdentNr joins two words: data bytes 3-4 form the high word and bytes 1-2 the low
                ' word, so data 00 05 00 01 gives 65541. A word equal to 0x8000 counts as 0, and a
                ' total of 0 becomes 8000000.
                If (ID = IdentData4) Then
                    i = RXDaten(2) + 256 * RXDaten(1)  'IdentNr
                    Wert = RXDaten(4) + 256 * RXDaten(3)  'IdentNr

                    If (i = &H8000) Then 'keine Analogausgänge
                        i = 0
                    End If

                    If (Wert = &H8000) Then 'keine Analogausgänge
                        Wert = 0
                    End If

                    Identifikation.IdentNr = (Wert << 16) + i

                    If Identifikation.IdentNr = 0 Then Identifikation.IdentNr = 8000000
                End If

                ' Baustand is the character of the first word if that word is 65 to 90 ('A' to
                ' 'Z'), otherwise 'A'; 0x8000 becomes 32 and so also ends as 'A'. Jahr and KW come
                ' from data bytes 3 and 4 unless that word is 0x8000, and are then forced into
                ' 1..99 (default 12) and 1..52 (default 1).
                If (ID = IdentData5) Then
                    'ersten 4 Bytes addieren
                    i = RXDaten(2) + 256 * RXDaten(1)  'Baustand + Jahr/KW
                    lWert = RXDaten(4) + 256 * RXDaten(3)  'Baustand + Jahr/KW 

                    If (i = &H8000) Then
                        i = 32
                    End If

                    If (i < 65) Or (i > 90) Then
                        i = 65
                    End If

                    Identifikation.Baustand = ChrW(i)

                    'Jahr und KW
                    If (lWert = &H8000) Then
                        Identifikation.Jahr = 12
                        Identifikation.KW = 1
                    Else
                        Identifikation.Jahr = CInt(RXDaten(3))
                        Identifikation.KW = CInt(RXDaten(4))
                    End If

                    If (Identifikation.Jahr <= 0) Or (Identifikation.Jahr > 99) Then
                        Identifikation.Jahr = 12
                    End If

                    If (Identifikation.KW < 1) Or (Identifikation.KW > 52) Then
                        Identifikation.KW = 1
                    End If
                End If

                ' Built like IdentNr, except that a zero result becomes 1. This reply then starts
                ' the device-name reads with info numbers 3886 and 3887 under
                ' IdentGeraeteName_Anf.
                If (ID = IdentData6) Then
                    'ersten 4 Bytes addieren
                    i = RXDaten(2) + 256 * RXDaten(1)  'SerienNr.
                    Wert = RXDaten(4) + 256 * RXDaten(3)  'SerienNr.

                    If (i = &H8000) Then 'keine Analogausgänge
                        i = 0
                    End If
                    If (Wert = &H8000) Then 'keine Analogausgänge
                        Wert = 0
                    End If

                    Identifikation.SerialNr = (Wert << 16) + i

                    If (Identifikation.SerialNr = 0) Then
                        Identifikation.SerialNr = 1
                    End If

                    ReDim Para(1)
                    ReDim daten(3)
                    For lowStr = 0 To daten.Length - 1
                        daten(lowStr) = 0
                    Next

                    Para(0) = 3886
                    Para(1) = 3887

                    build_K5_telegramm(Para, daten)

                    ServiceResult = myCommInterface.ServiceRequest(Me, daten, 0, IdentGeraeteName_Anf)
                End If
            End If

            If (ID >= IdentGeraeteName_Anf) And (ID <= IdentGeraeteName_End) Then
                '**** Gerätename
                ' On a 0x82 reply the firmware string becomes the name and the chain ends.
                If (RXDaten(0) = &H82) Then
                    Identifikation.Geraetename = Identifikation.FWString
                    myClient.IdentResult(ServiceResult, Identifikation)
                    Return
                End If

                i = RXDaten(2) + 256 * RXDaten(1)  'SerienNr.
                lWert = RXDaten(4) + 256 * RXDaten(3)  'SerienNr.

                ' When both words are 0x8000 and RXDaten(5) is 18, the name is read as a K9 stream
                ' of item 5 under 9005 instead. The content handler appends it to Geraetename and
                ' then rejoins the chain at the customer-variant read.
                If ((i = &H8000) And (lWert = &H8000) And (RXDaten(5) = 18)) Then 'K9_0 Message nicht ausgeben
                    'K9.0 aufruf wiederholen
                    Dim lenstrK9_0(0) As Byte
                    build_K9_0_telegramm(5, lenstrK9_0)
                    ServiceResult = myCommInterface.ServiceRequest(Me, lenstrK9_0, 0, 9005)
                    Return
                End If

                i = RXDaten(2) + 256 * RXDaten(1)    'SerienNr.
                lWert = RXDaten(4) + 256 * RXDaten(3)  'SerienNr.

                ' Only the high byte of a 0x8000 word is cleared, so the word becomes 00 00 and
                ' the slice below stops at that zero byte.
                If (i = &H8000) Then 'keine Analogausgänge
                    RXDaten(1) = 0
                End If

                If (lWert = &H8000) Then 'keine Analogausgänge
                    RXDaten(3) = 0
                End If

                ' The first slice's reply pads the name with 20 NUL characters, so later slices
                ' can overwrite positions 0 to 19.
                If (ID = IdentGeraeteName_Anf) Then
                    For i = 1 To 20 'max 20 characters
                        Identifikation.Geraetename = Identifikation.Geraetename & ChrW(0)
                    Next
                End If

                Dim str As String = "" 'ersten 4 Bytes addieren

                ' Up to four data bytes are taken as characters, stopping at the first zero byte,
                ' so a short slice leaves the padding NULs in place after it.
                For i = 1 To 4
                    If Not (RXDaten(i) = 0) Then
                        str = str & ChrW(RXDaten(i))
                    Else ' wenn null dann kein space auffüllen sondern gleich rausspringen
                        Exit For
                    End If
                Next

                ' Slice k = ID - IdentGeraeteName_Anf goes to position 4k. Insert followed by
                ' Remove of the same length overwrites in place, so "ABCD" from the 20102 reply
                ' replaces characters 8 to 11. A position past the end appends instead.
                i = (ID - IdentGeraeteName_Anf) * 4

                If i <= Identifikation.Geraetename.Length Then
                    Identifikation.Geraetename = Identifikation.Geraetename.Insert(i, str)
                    Identifikation.Geraetename = Identifikation.Geraetename.Remove(i + str.Length, str.Length)
                Else
                    Identifikation.Geraetename = Identifikation.Geraetename & str
                End If

                'weiterlesen, bis max 20 Zeichen gelesen wurden
                If (ID = IdentGeraeteName_Anf) Then

                    ' The first slice's reply issues the four remaining requests at once: info
                    ' numbers 3888 to 3895 in pairs, under IDs 20101 to 20104. Ten info numbers of
                    ' two bytes each give the 20 characters.
                    ReDim Para(1)
                    ReDim daten(3)
                    For lowStr = 0 To daten.Length - 1
                        daten(lowStr) = 0
                    Next

                    For i = 0 To 3
                        For lowStr = 0 To daten.Length - 1
                            daten(lowStr) = 0
                        Next

                        Para(0) = 3888 + CType(2 * i, UInt16)
                        Para(1) = 3888 + CType(2 * i + 1, UInt16)

                        build_K5_telegramm(Para, daten)
                        ServiceResult = myCommInterface.ServiceRequest(Me, daten, 0, IdentGeraeteName_Anf + 1 + i)

                        If ServiceResult = Types.e_ErrorType.Response Then
                            ServiceResult = Types.e_ErrorType.No_Response
                        End If

                    Next
                End If

                ' The 20104 reply moves the chain on to the customer variant, info number 0xC5E;
                ' the K9 path for item 5 goes there as well.
                If (ID = IdentGeraeteName_End) Then
                    'Kundenvariante lesen
                    ReDim Para(0)
                    ReDim daten(3)
                    Para(0) = &HC5E
                    build_K5_telegramm(Para, daten)
                    ServiceResult = myCommInterface.ServiceRequest(Me, daten, 0, IdentKundenVariante)
                    Return
                End If

            End If

            ' The customer variant is data bytes 1-2 read as one word. The pair 0x107A/0x1079 is
            ' then requested under IdentData7.
            If (ID = IdentKundenVariante) Then
                'Kundenvariante
                Identifikation.KundenVariante = CInt(RXDaten(2) + 256 * RXDaten(1))

                ReDim Para(1)
                ReDim daten(5)
                Para(0) = &H107A 'IdentAdrKonfSID
                Para(1) = &H1079 'IdentAdrKonfS

                build_K5_telegramm(Para, daten)
                ServiceResult = myCommInterface.ServiceRequest(Me, daten, 0, IdentData7)
                Return

            End If

            ' The coding switch address (0x1079), then the network parameters under IdentData8.
            If (ID = IdentData7) Then
                ' Only a 6-byte reply is used. Its second word becomes CodierschalterAdr unless it
                ' is 0x8000, in which case the 0x1000 default from the first step remains.
                If (RXDaten.Length = 6) Then
                    lWert = RXDaten(4) + 256 * RXDaten(3)  'IdentAdrKonfS
                    If (lWert <> &H8000) Then Identifikation.CodierschalterAdr = lWert
                End If

                ReDim Para(1)
                ReDim daten(5)
                Para(0) = &H106E
                Para(1) = &H106F
                build_K5_telegramm(Para, daten)
                ServiceResult = myCommInterface.ServiceRequest(Me, daten, 0, IdentData8)
                Return
            End If

            ' A 0x82 reply here ends the chain without calling IdentResult, unlike the earlier
            ' steps.
            If (ID = IdentData8) Then
                'F/W-Version V
                If (RXDaten(0) = &H82) Then
                    Return
                End If

                i = RXDaten(2) + 256 * RXDaten(1)  'Codierschlaterwert
                lWert = RXDaten(4) + 256 * RXDaten(3)  '

                If (i = &H8000) Then 'keine Analogausgänge
                    i = 0
                End If

                If (lWert = &H8000) Then 'keine Analogausgänge
                    lWert = 0
                End If

                lowStr = 0
                ' Which of the three requests this reply answers is read from the first info
                ' number of the echoed telegram, TXDaten bytes 2-3.
                lowStr = TXDaten(3) + TXDaten(2) * 256

                If (lowStr = &H106E) Then
                    Identifikation.CommParameters(0) = ((i Mod 256).ToString & "." & (i \ 256).ToString & "." & (lWert Mod 256).ToString & "." & (lWert \ 256).ToString)

                    ReDim Para(1)
                    ReDim daten(5)
                    Para(0) = &H1070
                    Para(1) = &H1071
                    build_K5_telegramm(Para, daten)
                    ServiceResult = myCommInterface.ServiceRequest(Me, daten, 0, IdentData8)
                End If

                If (lowStr = &H1070) Then
                    Identifikation.CommParameters(1) = ((i Mod 256).ToString & "." & (i \ 256).ToString & "." & (lWert Mod 256).ToString & "." & (lWert \ 256).ToString)

                    ReDim Para(1)
                    ReDim daten(5)
                    Para(0) = &H1072
                    Para(1) = &H1073
                    build_K5_telegramm(Para, daten)
                    ServiceResult = myCommInterface.ServiceRequest(Me, daten, 0, IdentData8)
                End If

                If (lowStr = &H1072) Then
                    Identifikation.CommParameters(2) = ((i Mod 256).ToString & "." & (i \ 256).ToString & "." & (lWert Mod 256).ToString & "." & (lWert \ 256).ToString)

                    Identifikation.CommParameters(3) = ""

                    ReDim Para(1)
                    ReDim daten(5)

                    ' All three MAC pairs, 0x13F6 to 0x13FB, are requested in one loop under
                    ' IdentData9.
                    For i = 0 To 2
                        Para(0) = &H13F6 + CType(2 * i, UInt16) 'net_ip
                        Para(1) = &H13F6 + CType(2 * i + 1, UInt16)

                        build_K5_telegramm(Para, daten)
                        ServiceResult = myCommInterface.ServiceRequest(Me, daten, 0, IdentData9)
                    Next
                End If
            End If
            ' Each reply adds the low bytes of its two words, data bytes 2 and 4, as two-digit hex
            ' followed by ':', so three replies build a six-byte MAC string.
            If (ID = IdentData9) Then

                If (RXDaten(0) = &H82) Then
                    Return
                End If

                i = RXDaten(2) + 256 * RXDaten(1)  'Codierschlaterwert
                lWert = RXDaten(4) + 256 * RXDaten(3)  '

                If (i = &H8000) Then 'keine Analogausgänge
                    i = 0
                End If

                If (lWert = &H8000) Then 'keine Analogausgänge
                    lWert = 0
                End If

                'Macadress ergänzen
                If (RXDaten(2) < &H10) Then
                    Identifikation.CommParameters(3) = Identifikation.CommParameters(3) + "0" + Hex(RXDaten(2)) + ":"
                Else
                    Identifikation.CommParameters(3) = Identifikation.CommParameters(3) + Hex(RXDaten(2)) + ":"
                End If

                If (RXDaten(4) < &H10) Then
                    Identifikation.CommParameters(3) = Identifikation.CommParameters(3) + "0" + Hex(RXDaten(4)) + ":"
                Else
                    Identifikation.CommParameters(3) = Identifikation.CommParameters(3) + Hex(RXDaten(4)) + ":"
                End If

                i = CInt(TXDaten(3)) + CInt(TXDaten(2)) * 256

                ' The reply to the 0x13FA pair closes the MAC string by dropping the trailing ':',
                ' sets DefaultName from HWVariante and the coding switch address, and starts the
                ' K9 stream read of item 1 under 9001, whose end reports IdentResult. This treats
                ' the 0x13FA reply as the last of the three.
                If (i = &H13FA) Then
                    Dim s As String

                    s = Identifikation.CommParameters(3)
                    s = s.Remove(s.Length - 1, 1)

                    Identifikation.CommParameters(3) = s

                    Identifikation.DefaultName = Identifikation.HWVariante & "-" & Identifikation.showdrehcodierschalter(Hex(Identifikation.CodierschalterAdr))

                    ReDim lenstr(0)
                    build_K9_0_telegramm(1, lenstr)
                    ServiceResult = myCommInterface.ServiceRequest(Me, lenstr, 0, 9001)
                End If
                Return
            End If

        Catch ex As Exception
            ' Any exception in the chain is shown in a message box with the ID and, when the
            ' reply has them, the first four reply bytes. No further request is issued, and
            ' the client gets IdentResult with the data collected so far.
            If RXDaten.Length >= 4 Then
                MessageBox.Show("Setidentification:" & ID.ToString + "0:" & RXDaten(0).ToString + "1:" & RXDaten(1).ToString + "2:" & RXDaten(2).ToString + "3:" & RXDaten(3).ToString)
            Else
                MessageBox.Show("Setidentification:" & ID.ToString)
            End If
            myClient.IdentResult(Types.e_ErrorType.Rx_to_short, Identifikation)

        End Try

        Return

    End Sub

    ''' <summary>
    ''' Dispatches every reply by service ID range after normalising it. ServiceResult stays
    ''' No_Response when no fault is found. The handlers treat only No_Communication and Rx_to_short
    ''' as failures, and otherwise report the serializer's Result. RX is called with each reply,
    ''' after the echo is cut off, before any check is made.
    ''' </summary>
    Public Sub ServiceResponse(ID As Integer, TXDaten As Byte(), RXDaten As Byte(), Result As Types.e_ErrorType) Implements iCallbackService.ServiceResponse

        Dim j As Integer
        Dim state As Boolean
        Dim length As Integer
        Dim ListOfInfonumbers() As Types.clsInfoNumberContent

        If (Result = Types.e_ErrorType.InternalError) Then
            Debug.Print("No Communication")
        End If

        ' A Nothing reply becomes an empty array, so the checks below see length 0 and set
        ' No_Communication.
        If IsNothing(RXDaten) Then ReDim RXDaten(-1)

        ' Each reply except those for ID_K1 is appended to a log file as hex. Any exception while
        ' logging is swallowed, so a log that cannot be written does not stop the dispatch.
        If ID <> ID_K1 Then

            Dim sendString As String
            Dim p, a As Integer

            Try
                sendString = ""
                If Not TXDaten Is Nothing Then
                    For p = 0 To TXDaten.Length - 1
                        sendString = sendString & " " & Hex(TXDaten(p)).ToString
                    Next
                End If
                sendString = sendString & "   RXDaten: "
                For a = 0 To RXDaten.Length - 1
                    sendString = sendString & " " & Hex(RXDaten(a)).ToString
                Next

                Dim fs1 As New System.IO.FileStream("C:\PrideTo\response.txt", IO.FileMode.Append, IO.FileAccess.Write, IO.FileShare.None)
                Dim sw As New System.IO.StreamWriter(fs1)

                sw.WriteLine(Date.Now.ToString + " service response " & ID.ToString & "  TXdaten:  " & sendString & " " & Result.ToString)

                sw.Close()
                fs1.Close()
            Catch

            Finally

            End Try
        End If

        If (IsNothing(TXDaten)) Then ReDim TXDaten(-1)

        ' Cuts off the echoed request: if RXDaten begins with every TXDaten byte, only the rest is
        ' kept, so a 5-byte request answered with 11 bytes that start with it leaves 6. Unlike
        ' IdleServiceResponse, a reply equal to the request becomes an empty array.
        If (TXDaten.Length <= RXDaten.Length) Then
            state = True
            For j = 0 To TXDaten.Length - 1
                state = (TXDaten(j) = RXDaten(j))
                If Not state Then
                    Exit For
                End If
            Next

            If state Then
                length = RXDaten.Length - TXDaten.Length
                Dim ArrtV(length - 1) As Byte
                For j = 0 To length - 1
                    ArrtV(j) = RXDaten(TXDaten.Length + j)
                Next

                ReDim RXDaten(length - 1)
                RXDaten = ArrtV

            End If
        End If

        myClient.RX(Result, RXDaten)

        Dim rx_string As String

        rx_string = "Tx: "
        For j = 0 To TXDaten.Length - 1
            rx_string = rx_string & " " & ConvertToHexStr(TXDaten(j))

        Next

        rx_string = rx_string & " Rx: "

        For j = 0 To RXDaten.Length - 1
            rx_string = rx_string & " " & ConvertToHexStr(RXDaten(j))

        Next

        Debug.WriteLine(Now.ToString("dd.MM.yyyy hh:mm:ss.fff") & " " & rx_string)

        Dim ServiceResult As Types.e_ErrorType
        ServiceResult = Types.e_ErrorType.No_Response

        ' After the cut, RXDaten(0) must equal the remaining length minus one. A first byte of 128
        ' or more skips this check, which lets single-byte replies such as 0x81 through.
        If (RXDaten.Length <= 0) Then
            ServiceResult = Types.e_ErrorType.No_Communication
        Else
            If (RXDaten(0) + 1 <> RXDaten.Length) And (RXDaten(0) < 128) Then
                ServiceResult = Types.e_ErrorType.Rx_to_short
            End If
        End If

        If TXDaten.Length <= 0 Then
            ServiceResult = Types.e_ErrorType.Rx_to_short
        End If


        ' The last byte must be clc_crc of all the bytes before it. Its complement, 255 minus the
        ' checksum, marks an error reply. Outside IDs 3000 to 3999, the payload of such a reply is
        ' replaced by 0x80, 0x00 pairs so that every word reads 0x8000, which is why the
        ' identification steps treat 0x8000 as no value; ServiceResult becomes Response. Any other
        ' last byte gives Rx_to_short.
        If RXDaten.Length > 1 Then
            Dim Str(RXDaten.Length - 2) As Byte
            For j = 0 To RXDaten.Length - 2
                Str(j) = RXDaten(j)
            Next

            Dim CheckSum As Byte
            CheckSum = clc_crc(Str)
            If (CheckSum = RXDaten(RXDaten.Length - 1)) Then
                'alles gut
            Else
                If ((255 - CheckSum) = RXDaten(RXDaten.Length - 1)) Then 'service request error

                    'auf error prufen und auf default value = charakter 0x80 umsetzen
                    If ID > 3999 Or ID < ID_K3 Then 'bei den directDataK3 diese zurücksetzung nicht ausführen
                        For j = 1 To RXDaten.Length - 2
                            If (j Mod 2) = 1 Then
                                RXDaten(j) = CType(&H80, Byte) 'als default 0x80 ausgeben
                            Else
                                RXDaten(j) = CType(&H0, Byte) 'als default 0x00 ausgeben
                            End If
                        Next
                    End If

                    ServiceResult = Types.e_ErrorType.Response

                Else
                    ServiceResult = Types.e_ErrorType.Rx_to_short
                End If
            End If
        End If

        ' A timeout overrides every earlier finding.
        If (Result = Types.e_ErrorType.TimeOut) Then
            ServiceResult = Types.e_ErrorType.Rx_to_short
        End If

        ' Identification IDs take the serializer's Result when no fault was found, so the Response
        ' tests in SetIdentificationData see it.
        If (ID >= ID_Identifikation) And (ID <= 20999) Then
            If ServiceResult = Types.e_ErrorType.No_Response Then
                ServiceResult = Result
            End If

            SetIdentificationData(ID, TXDaten, RXDaten, ServiceResult)
            Return
        End If


        ' Length step of the stream read. A 6-byte reply gives the total length sizeK9 from data
        ' bytes 1-2 and the chunk size from byte 3, and the first chunk is requested at offset 0
        ' under 9100 + item. Any other reply sends the same length query again, so this step
        ' repeats until a 6-byte reply arrives.
        If (ID >= ID_K9_0) And (ID < ID_K9_1) Then
            Dim length_id As UInt16
            Dim para As UInt16
            Dim Lenstr1(0) As Byte

            length_id = Convert.ToUInt16(ID - ID_K9_0)

            If RXDaten.Length = 6 Then
                sizeK9 = RXDaten(1) * 256 + RXDaten(2)
                para = RXDaten(3)
                build_K9_1_telegramm(length_id, 0, para, Lenstr1)
                ServiceResult = myCommInterface.ServiceRequest(Me, Lenstr1, 0, ID_K9_1 + length_id)
            Else
                build_K9_0_telegramm(length_id, Lenstr1)
                ServiceResult = myCommInterface.ServiceRequest(Me, Lenstr1, 0, ID_K9_0 + length_id)
            End If
        End If

        Dim para_adr As UInt16
        ' Content step. para_adr = RXDaten(0) - 1 is the number of data bytes, and a reply whose
        ' length is not para_adr + 2 restarts at the length query. A failed reply also restarts
        ' there. Non-zero bytes are appended to Geraetename for item 5 or to NetzwerkName for item
        ' 1.
        If (ID >= ID_K9_1) And (ID < 9200) Then
            Dim reset_K9_0 As Boolean = False
            Dim length_id As UInt16
            Dim Lenstr1(0) As Byte

            length_id = Convert.ToUInt16(ID - ID_K9_1)

            If ServiceResult = Types.e_ErrorType.No_Communication Or ServiceResult = Types.e_ErrorType.Rx_to_short Then
                reset_K9_0 = True
            End If

            If RXDaten.Length > 1 And Not reset_K9_0 Then
                Dim found As Boolean = False
                para_adr = RXDaten(0) - 1
                If Not para_adr + 2 = RXDaten.Length Then
                    reset_K9_0 = True
                    build_K9_0_telegramm(length_id, Lenstr1)
                    ServiceResult = myCommInterface.ServiceRequest(Me, Lenstr1, 0, ID_K9_0 + length_id)
                    Return
                End If
                For j = 1 To para_adr
                    If ((Not RXDaten(j) = 0) And length_id = 5) Then Identifikation.Geraetename = Identifikation.Geraetename & ChrW(RXDaten(j))
                    If ((Not RXDaten(j) = 0) And length_id = 1) Then Identifikation.NetzwerkName = Identifikation.NetzwerkName & ChrW(RXDaten(j))

                    ' The read ends at a zero byte or when j + oldCnt reaches sizeK9. With sizeK9
                    ' 30 and chunks of 16, the first chunk finds no match, oldCnt becomes 16 and
                    ' the next chunk is read at offset 16, where j = 14 gives 30 and ends the
                    ' read.
                    If ((Not sizeK9 = 0) And (j + oldCnt = sizeK9)) Or RXDaten(j) = 0 Then
                        oldCnt = 0
                        found = True
                        Exit For
                    End If
                Next

                If Not found Then
                    Dim nextOffset As UInt16
                    ' The next offset is the echoed request's offset, TXDaten bytes 4-5, plus the
                    ' bytes just received; the next chunk asks for the same count.
                    nextOffset = TXDaten(4) * 256 + TXDaten(5) + para_adr
                    oldCnt = nextOffset
                    build_K9_1_telegramm(length_id, nextOffset, para_adr, Lenstr1)
                    ServiceResult = myCommInterface.ServiceRequest(Me, Lenstr1, 0, ID_K9_1 + length_id)
                Else
                    ' When the read ends, item 1 reports IdentResult with the serializer's Result,
                    ' while item 5 sets Streaming_Device_name and rejoins the chain at the
                    ' customer-variant read.
                    If length_id = 1 Then myClient.IdentResult(Result, Identifikation) 'Abholung der net-ip
                    If length_id = 5 Then
                        Identifikation.Streaming_Device_name = True
                        Dim Para(0) As UInt16
                        Dim daten(3) As Byte
                        Para(0) = &HC5E
                        build_K5_telegramm(Para, daten)
                        ServiceResult = myCommInterface.ServiceRequest(Me, daten, 0, IdentKundenVariante)
                    End If
                End If
                Return
            End If

            If reset_K9_0 Then
                build_K9_0_telegramm(length_id, Lenstr1)
                ServiceResult = myCommInterface.ServiceRequest(Me, Lenstr1, 0, ID_K9_0 + length_id)
                Return
            End If
        End If


        If ID = ID_K20 Then
            If ServiceResult = Types.e_ErrorType.No_Communication Or ServiceResult = Types.e_ErrorType.Rx_to_short Then
                myClient.SetProgrammingModeResult(ServiceResult, 0)
                Return
            End If

            ' An empty reply never reaches this line, because it was set to No_Communication
            ' above.
            myClient.SetProgrammingModeResult(Result, RXDaten(0))
            Return
        End If

        If ID = ID_K21 Then
            If ServiceResult = Types.e_ErrorType.No_Communication Or ServiceResult = Types.e_ErrorType.Rx_to_short Then
                myClient.GetModeResult(ServiceResult, False, 0, 0, 0)
                Return
            End If

            If Not (RXDaten.Length < 6) Then
                state = RXDaten(1) > 0
                myClient.GetModeResult(Result, state, RXDaten(2), RXDaten(3), RXDaten(4))
            Else
                myClient.GetModeResult(Types.e_ErrorType.Rx_to_short, False, 0, 0, 0)
            End If
            Return
        End If

        If ID = ID_K22 Then
            If ServiceResult = Types.e_ErrorType.No_Communication Or ServiceResult = Types.e_ErrorType.Rx_to_short Then
                myClient.RequestModeResult(ServiceResult, False, 0)
                Return
            End If

            If RXDaten.Length = 1 Then
                If RXDaten(0) = &H81 Then
                    myClient.RequestModeResult(Result, True, 0)
                Else
                    myClient.RequestModeResult(Result, False, 0)
                End If
            Else
                If RXDaten.Length = 2 + 2 Then
                    myClient.RequestModeResult(Result, True, RXDaten(1) * 256 + RXDaten(2))
                Else
                    state = RXDaten(0) = &H81
                    myClient.RequestModeResult(Types.e_ErrorType.Rx_to_short, state, 0)
                End If
            End If
            Return
        End If

        If ID = ID_K23 Then
            If ServiceResult = Types.e_ErrorType.No_Communication Or ServiceResult = Types.e_ErrorType.Rx_to_short Then
                myClient.ConfirmModeResult(ServiceResult, 0)
                Return
            End If

            If RXDaten.Length = 1 Then
                myClient.ConfirmModeResult(Result, RXDaten(0))
            Else
                myClient.ConfirmModeResult(Types.e_ErrorType.Rx_to_short, 0)
            End If
            Return
        End If

        If ID = ID_K4 Then
            If ServiceResult = Types.e_ErrorType.No_Communication Or ServiceResult = Types.e_ErrorType.Rx_to_short Then
                myClient.DirectWriteResult(ServiceResult)
                Return
            End If

            myClient.DirectWriteResult(Result)
            Return
        End If

        ' Rebuilds the written bytes from the sent telegram: the start address from bytes 2-3, the
        ' count from the type byte minus 0x30, and the command letter and page-free address from
        ' GetCmd and GetRealAdr. Type 0x32 at 0x8010 gives two entries, 'W' at 0x0010 and 0x0011,
        ' with contents from TXDaten(4) onward.
        If ((ID > ID_K4) And (ID <= 4999)) Then

            If ServiceResult = Types.e_ErrorType.No_Communication Or ServiceResult = Types.e_ErrorType.Rx_to_short Then
                myClient.DirectWrite_ID_Result(ServiceResult, CType(ID - ID_K4, UInt16), Nothing)
                Return
            End If

            Dim start As UInt16
            Dim cmd As Char
            Dim listOfData() As Types.clsDirectDataContent

            start = TXDaten(2) * 256 + TXDaten(3)
            length = TXDaten(1) - 48
            cmd = GetCmd(start, False)
            start = GetRealAdr(start)

            listOfData = New Types.clsDirectDataContent(length - 1) {}
            For j = 0 To length - 1
                listOfData(j) = New Types.clsDirectDataContent()
                listOfData(j).Cmd = cmd
                listOfData(j).Adr = start + j
                listOfData(j).Content = TXDaten(j + 4)
                listOfData(j).Result = Result
            Next

            myClient.DirectWrite_ID_Result(Result, CType(ID - ID_K4, UInt16), listOfData)
            Return
        End If

        ' Entry j pairs the number from the sent telegram, TXDaten(2j+2) and (2j+3), with the
        ' reply word in data bytes 2j+1 and 2j+2. n comes from the sent length byte as (2 + 2n -
        ' 2) / 2, and the reply needs at least 2n + 2 bytes.
        If ((ID > ID_K5) And (ID <= 5999)) Then
            Dim shortID As UInt16

            shortID = ID - ID_K5

            If ServiceResult = Types.e_ErrorType.No_Communication Or ServiceResult = Types.e_ErrorType.Rx_to_short Then

                myClient.ReadInfoNumbers_ID_Result(ServiceResult, shortID, Nothing)
                Return
            End If


            length = ((TXDaten(0) - 2)) / (2)
            If (RXDaten.Length < (length * 2 + 2)) Or (length <= 0) Then
                myClient.ReadInfoNumbers_ID_Result(Types.e_ErrorType.Rx_to_short, shortID, Nothing)
                Return
            End If

            ReDim ListOfInfonumbers(length - 1)
            For j = 0 To length - 1
                ListOfInfonumbers(j) = New Types.clsInfoNumberContent()
                ListOfInfonumbers(j).Result = Result
                ListOfInfonumbers(j).Content = RXDaten(j * 2 + 1) * 256 + RXDaten(j * 2 + 2)
                ListOfInfonumbers(j).InfoNumber = TXDaten(j * 2 + 2) * 256 + TXDaten(j * 2 + 3)
            Next

            myClient.ReadInfoNumbers_ID_Result(Result, shortID, ListOfInfonumbers)
            Return
        End If

        ' Entries are built from the sent telegram, so Content holds the value written. A reply
        ' whose first byte is above 129 marks every entry No_Communication and reports
        ' Can_Numer_for_K6_is_decreped.
        If ((ID > ID_K6) And (ID <= 6999)) Then
            If ServiceResult = Types.e_ErrorType.No_Communication Or ServiceResult = Types.e_ErrorType.Rx_to_short Then
                myClient.WriteInfoNumbers_ID_Result(ServiceResult, CType(ID - ID_K6, UInt16), Nothing)
                Return
            End If

            Dim shortID As UInt16
            shortID = ID - ID_K6

            If ServiceResult = Types.e_ErrorType.No_Communication Or ServiceResult = Types.e_ErrorType.Rx_to_short Then
                myClient.WriteInfoNumbers_ID_Result(ServiceResult, shortID, Nothing)
                Return
            End If

            length = ((TXDaten(0) - 2)) / (4)
            ReDim ListOfInfonumbers(length - 1)
            Dim ret_ack As Boolean = True

            For j = 0 To length - 1
                ListOfInfonumbers(j) = New Types.clsInfoNumberContent()
                If (RXDaten(0) > 129) Then
                    ListOfInfonumbers(j).Result = Types.e_ErrorType.No_Communication
                    ret_ack = False 'c.b.-Fehler
                Else
                    ListOfInfonumbers(j).Result = Result
                End If
                ListOfInfonumbers(j).Content = TXDaten(j * 4 + 4) * 256 + TXDaten(j * 4 + 5)
                ListOfInfonumbers(j).InfoNumber = TXDaten(j * 4 + 2) * 256 + TXDaten(j * 4 + 3)
            Next

            If ret_ack Then
                myClient.WriteInfoNumbers_ID_Result(Result, shortID, ListOfInfonumbers)
            Else
                myClient.WriteInfoNumbers_ID_Result(Types.e_ErrorType.Can_Numer_for_K6_is_decreped, shortID, ListOfInfonumbers)
            End If
            Return
        End If

        If ID = ID_K8 Then
            If ServiceResult = Types.e_ErrorType.No_Communication Or ServiceResult = Types.e_ErrorType.Rx_to_short Then
                myClient.ServiceRequestResponseResult(ServiceResult, TXDaten(1), TXDaten(2) * 256 + TXDaten(3), TXDaten(4), TXDaten(5), 0, 0, 0)
                Return
            End If


            If Not (RXDaten.Length < 4) Then
                ' Error request
                If RXDaten.Length = 4 Then
                    ' Only the erase request (type 0x84, code 0x8004, Para2 1) answered with data
                    ' byte 1 equal to 0 reports 0x10 in place of Para2; every other reply echoes
                    ' the sent parameters.
                    If (TXDaten(1) = &H84) And (TXDaten(2) = &H80) And (TXDaten(3) = &H4) And (TXDaten(5) = 1) And (RXDaten(1) = 0) Then
                        ' Erase error sector request response.
                        myClient.ServiceRequestResponseResult(Result, TXDaten(1), TXDaten(2) * 256 + TXDaten(3), TXDaten(4), &H10, RXDaten(1), RXDaten(2), RXDaten(3))
                    Else
                        myClient.ServiceRequestResponseResult(Result, TXDaten(1), TXDaten(2) * 256 + TXDaten(3), TXDaten(4), TXDaten(5), RXDaten(1), RXDaten(2), RXDaten(3))
                    End If

                Else

                    myClient.ServiceRequestResponseResult(Result, TXDaten(1), CType(TXDaten(2) * 256 + TXDaten(3), UInt16), TXDaten(4), TXDaten(5), CType(RXDaten(1), Byte), CType(RXDaten(2), Byte), CType(RXDaten(3), Byte))
                End If
            Else
                ' A reply of one to three bytes passes only its first byte; an empty reply was
                ' already caught above as No_Communication.
                myClient.ServiceRequestResponseResult(Result, TXDaten(1), TXDaten(2) * 256 + TXDaten(3), TXDaten(4), TXDaten(5), RXDaten(0), 0, 0)
            End If

            Return
        End If

        If (ID >= ID_K9_0_ext) And (ID <= ID_K9_0_ext + 9999) Then
            ' Padding TXDaten to four bytes keeps the index reads below in range when the sent
            ' telegram is short.
            If TXDaten.Length < 4 Then
                ReDim TXDaten(3)
                TXDaten(1) = 0
                TXDaten(2) = 0
                TXDaten(3) = 0

            End If

            If ServiceResult = Types.e_ErrorType.No_Communication Or ServiceResult = Types.e_ErrorType.Rx_to_short Then
                myClient.ServiceRequestResponseResult(ServiceResult, TXDaten(1), TXDaten(2) * 256 + TXDaten(3), 0, 0, 0, 0, 0)
                Return
            End If

            If RXDaten.Length = 6 Then
                myClient.ServiceRequestResponseResult(Result, TXDaten(1), TXDaten(2) * 256 + TXDaten(3), RXDaten(1), RXDaten(2), RXDaten(3), RXDaten(4), 0)
            Else
                myClient.ServiceRequestResponseResult(Result, TXDaten(1), TXDaten(2) * 256 + TXDaten(3), RXDaten(0), 0, 0, 0, 0)
            End If

            Return
        End If

        If (ID >= ID_K9_1_ext) And (ID <= ID_K9_1_ext + 9999) Then
            Dim Arr_Len As Integer

            Dim tRX() As Byte
            ReDim tRX(0)

            ReDim tRX(1)
            If TXDaten.Length < 6 Then
                ReDim TXDaten(5)
                For i As Integer = 0 To 5
                    TXDaten(i) = 0
                Next
            End If

            If ServiceResult = Types.e_ErrorType.No_Communication Or ServiceResult = Types.e_ErrorType.Rx_to_short Then

                myClient.ReadK9_1_ResponseResult(ServiceResult, CType(TXDaten(2) * 256 + TXDaten(3), UInt16), CType(TXDaten(4) * 256 + TXDaten(5), UInt16), tRX)
                Return
            End If

            ' A longer reply passes the RXDaten(0) bytes that follow the length byte. A 1-byte
            ' reply passes that byte in a 2-element array whose second entry stays 0.
            If RXDaten.Length > 1 Then
                Arr_Len = RXDaten(0)
                ReDim tRX(Arr_Len - 1)
                For i As Integer = 1 To Arr_Len
                    tRX(i - 1) = RXDaten(i)
                Next
                myClient.ReadK9_1_ResponseResult(Result, CType(TXDaten(2) * 256 + TXDaten(3), UInt16), CType(TXDaten(4) * 256 + TXDaten(5), UInt16), tRX)
            Else
                tRX(0) = RXDaten(0)
                myClient.ReadK9_1_ResponseResult(Result, CType(TXDaten(2) * 256 + TXDaten(3), UInt16), CType(TXDaten(4) * 256 + TXDaten(5), UInt16), tRX)
            End If

            Return
        End If

        ' A reply to a text content write releases MerkerK10 for the next write.
        If (ID > ID_K10_1_ext) And (ID <= ID_K10_1_ext + 9999) Then
            MerkerK10.iState = 0
        End If

        ' Idle-service replies: an InternalError Result, a failure or a short reply report the
        ' flag False. A short reply starting with 0xA1 reports 255 as the first value instead of
        ' an error. After a timeout, TimeOut is passed rather than the Rx_to_short set above.
        If ID = ID_IdleService Then
            If (Result = Types.e_ErrorType.InternalError) Then
                myClient.GetIdleServiceResult(ServiceResult, False, 0, 0, 0)
                Return
            End If

            If ServiceResult = Types.e_ErrorType.InternalError Then
                Debug.Print("ServiceResult: " & ServiceResult.ToString)
            End If

            If ServiceResult = Types.e_ErrorType.No_Communication Or ServiceResult = Types.e_ErrorType.Rx_to_short Then
                If Not (Result = Types.e_ErrorType.TimeOut) Then
                    myClient.GetIdleServiceResult(ServiceResult, False, 0, 0, 0)
                Else
                    myClient.GetIdleServiceResult(Result, False, 0, 0, 0)
                End If

                Return
            End If

            If Not (RXDaten.Length < 6) Then
                state = RXDaten(1) > 0
                myClient.GetIdleServiceResult(Result, state, RXDaten(2), RXDaten(3), RXDaten(4))

            Else

                If RXDaten(0) = &HA1 Then
                    myClient.GetIdleServiceResult(Result, False, CByte(255), 0, 0)
                Else
                    myClient.GetIdleServiceResult(Types.e_ErrorType.Rx_to_short, False, 0, 0, 0)
                End If

            End If
        Else
        End If

        Return

    End Sub

    ''' <summary>
    ''' Sends data as given, adding no length byte or checksum, under service ID 0. No branch of
    ''' ServiceResponse matches ID 0, so the reply reaches the client only through RX.
    ''' </summary>
    Public Function TX(ByVal client As iCallbackDataInterface, ByVal data() As Byte) As Types.e_ErrorType Implements iDataInterface.TX
        Dim result As Types.e_ErrorType

        If IsNothing(myCommInterface) Then Return Types.e_ErrorType.InternalError

        myClient = client
        result = myCommInterface.ServiceRequest(Me, data, 0, 0)

        Return result

    End Function

    ''' <summary>
    ''' Record of the pending text write. iState is checked by the two write methods and reset by
    ''' ServiceResponse; the other fields record the request.
    ''' </summary>
    Private Class clsMerkerK10
        Public ID As UInt16
        Public Text As String
        Public TextBytes As Byte()
        Public Offset As UInt16
        Public iAnz As UInt16
        Public iMax As UInt16
        Public iState As UInt16

    End Class

End Class
