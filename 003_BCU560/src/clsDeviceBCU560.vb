' Keeps a device's numbered values in clsListInfonumbers lists, fills them from project files and
' from the device through myDataInterface, and writes edited values back. Requests go out through
' myDataInterface calls, and the overridden *Result methods handle the answers: they route each
' answer by list ID, convert raw bus words into scaled user values and advance the per-list state
' fields such as StateParaRW. A write of names, PIN or parameters first reads the identity list.
' It then asks for a status frame, whose COM check leads to GetMode, PIN login, programming mode,
' the info-number write, a checksum request and a checksum write, and ends by leaving programming
' mode. Statistics are read in stages: a counter stream or a bitmap stream first builds the list
' of info numbers, and those numbers are then read. In every list the value 32768 marks a word
' that has no value yet.
Imports PrideToInterfaces.clsBaseDevice

Imports PrideToInterfaces
Imports PrideToInterfaces.Types
Imports System.IO
Imports System.Threading
Imports System.Windows.Forms

Public Class clsDeviceBCU560
    Inherits clsBaseDevice

    ''' <summary>
    ''' Holds one decoded status frame. DataExchangeResult fills every field from bytes 1 to 33 and
    ''' sets DataValid last, so a reader that sees DataValid True gets a complete frame.
    ''' </summary>
    Class clsK1Data
        ''' <summary>
        ''' Cleared by DataExchangeResult and RequestStatusFrame before a frame is decoded. Set only
        ''' after a successful frame of at least 34 bytes has been decoded.
        ''' </summary>
        Public DataValid As Boolean

        ''' <summary>
        ''' These flags follow the frame in declaration order. Byte 4 bit 0 is EingangStart, each
        ''' following field takes the next bit, and EingangFremdlicht2 ends at byte 6 bit 2.
        ''' </summary>
        Public EingangStart As Boolean
        Public EingangVentilieren As Boolean
        Public EingangReset As Boolean
        Public EingangStart_HB As Boolean
        Public EingangMenox As Boolean
        Public EingangTC_POC As Boolean
        Public EingangSK As Boolean
        Public EingangDW_Luft As Boolean
        Public EingangDW_Purge As Boolean
        Public EingangDI_HT As Boolean
        Public EingangPurge As Boolean
        Public EingangOpt5 As Boolean
        Public EingangRM_Klappe As Boolean
        Public EingangOpt1 As Boolean
        Public EingangOpt2 As Boolean
        Public EingangOpt3 As Boolean
        Public EingangOpt4 As Boolean
        Public EingangFremdlicht1 As Boolean
        Public EingangFremdlicht2 As Boolean

        ''' <summary>
        ''' These continue the bit order at byte 6 bit 3 and run through byte 7 bit 7, where
        ''' reserve4 ends.
        ''' </summary>
        Public eNetz_AC_bit As Boolean
        Public eTA_on_off_taster As Boolean
        Public eTA_infotaste_bit As Boolean
        Public eNFS_R_UA_bit As Boolean
        Public eNFS_R_regfrei_bit As Boolean
        Public eFS_R_V3_bit As Boolean
        Public eFS_R_V4_bit As Boolean
        Public Flammenbit1 As Boolean
        Public Flammenbit2 As Boolean
        Public reserve1 As Boolean
        Public reserve2 As Boolean
        Public reserve3 As Boolean
        Public reserve4 As Boolean

        ''' <summary>
        ''' Bit fields of bytes 1 to 3 in declaration order. AusgangZuendung is byte 1 bit 0,
        ''' aFS_Zuend is byte 3 bit 0 and aReserve6 is byte 3 bit 7.
        ''' </summary>
        Public AusgangZuendung As Boolean
        Public AusgangLuft As Boolean
        Public AusgangV1 As Boolean
        Public AusgangV2 As Boolean
        Public AusgangV3 As Boolean
        Public AusgangBetriebsmeldung As Boolean
        Public AusgangBereit_NichtStoerung As Boolean
        Public AusgangStoermeldung As Boolean
        Public AusgangBetrieb1 As Boolean
        Public AusgangBetrieb2 As Boolean
        Public AusgangKlappeAuf As Boolean
        Public AusgangKlappeZu As Boolean
        Public AusgangKlappeZuend As Boolean
        Public AusgangRegfrei As Boolean
        Public AusgangV4 As Boolean
        Public AusgangFS_UA_REL As Boolean
        Public aFS_Zuend As Boolean
        Public aNFS_Check As Boolean

        Public aReserve1 As Boolean
        Public aReserve2 As Boolean
        Public aReserve3 As Boolean
        Public aReserve4 As Boolean
        Public aReserve5 As Boolean
        Public aReserve6 As Boolean

        ''' <summary>
        ''' These take bytes 8 to 33 in declaration order. Two-byte values use two consecutive
        ''' bytes, high byte first, so bytes 1 and 44 give 300.
        ''' </summary>
        Public Netzspannung As UInt16
        Public Restlaufzeit_TC As UInt16
        Public FCode As UInt16
        Public WCode As UInt16
        Public StepHB As Byte
        Public ModusHB As Byte
        Public Anzeige(1) As Byte
        Public AnzeigeModus As Byte
        Public Restlaufzeit As UInt16
        Public StatusGeraet As Byte
        ''' <summary>
        ''' DataExchangeResult passes this to COM_access to decide whether a pending write may go
        ''' on.
        ''' </summary>
        Public StatusCom As Byte
        Public StatusBrenner As Byte
        Public StatusBits As Byte
        ''' <summary>
        ''' Signed thousandths taken from bytes 27 and 28; Flammenstrom2 uses bytes 29 and 30 the
        ''' same way.
        ''' </summary>
        Public Flammenstrom As Double
        Public Flammenstrom2 As Double
        Public Bus_Ausgang_0 As Byte
        Public Bus_Ausgang_1 As Byte
        Public Bus_Eingang_0 As Byte

    End Class
    '/////////////////////////////////////////////
    '// K5
    '/////////////////////////////////////////////

    Public K1Data As clsK1Data
    ''' <summary>
    ''' One 20-byte record of the history stream, decoded in ReadK9_1_ResponseResult. valid marks
    ''' that the record has arrived since the last StartStreamHistory or clear.
    ''' </summary>
    Class clsK9_Hist_Stream
        ''' <summary>
        ''' Filled from bytes 0–3, 4–7, 8–11 and 12–15 of a record, each assembled little-endian by
        ''' clc4ByteToUINT32.
        ''' </summary>
        Public Input, uError, Diag, Std As UInt32
        Public ECode_L As UInt16
        Public ECode_s As Byte
        Public uStep As Byte
        Public valid As Boolean

        ''' <summary>
        ''' Called on each record once a history reset is answered with Data1 0. StartStreamHistory
        ''' resets the same fields inline.
        ''' </summary>
        Public Overridable Sub clear()
            Input = 0
            uError = 0
            Diag = 0
            Std = 0
            ECode_L = 0
            ECode_s = 0
            uStep = 0
            valid = False
        End Sub
    End Class


    ''' <summary>
    ''' Ten records, indices 0 to 9. The constructor creates each one, StartStreamHistory resets
    ''' them, and ReadK9_1_ResponseResult fills entry offset \ 20.
    ''' </summary>
    Public K9_Hist_Stream(9) As clsK9_Hist_Stream


    ''' <summary>
    ''' Pairs an info number and a text with a TextBox and a Label created in the constructor.
    ''' clsListEditVisuItems sets their Text and Visible.
    ''' </summary>
    Class clsEditVisuItem
        Public Infonumber As UInt16
        Public Text As String
        Public Edit As TextBox
        Public Label As Label
        Sub New()
            Infonumber = 0
            Edit = New TextBox
            Label = New Label
            Text = ""
        End Sub

    End Class

    ''' <summary>
    ''' Values start at 1, so Paras is 2 and Idendata is 11. Init_ListInfonumbers stores the tag in
    ''' clsListInfonumbers.tag.
    ''' </summary>
    Public Enum Listtag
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
    End Enum
    ''' <summary>
    ''' An array of items searched by info number. Lookups stop at the first item with that number
    ''' and return a fixed default when none matches: 32768 from GetValue, -1 from GetIndex, "--"
    ''' from ShowAsStr and getLimitString.
    ''' </summary>
    Class clsListInfonumbers
        Public tag As Listtag
        ''' <summary>
        ''' Set by LoadContent once a project line has been stored. CompareMyContent skips lists
        ''' where it is False.
        ''' </summary>
        Public ProjectdataLoaded As Boolean = False
        Public ViewItemInfonumber() As clsViewItemInfonumber

        ''' <summary>
        ''' Returns the scaled Userdata, or 32768 when the info number is not in the list. A missing
        ''' item and an item that holds 32768 therefore read the same.
        ''' </summary>
        Public Function GetValue(ByVal aInfoNr As UInt16) As Double
            Dim i As Integer
            Dim tmp As Double = 32768
            For i = 0 To ViewItemInfonumber.Length - 1
                If ViewItemInfonumber(i).InfoNumber = aInfoNr Then
                    tmp = ViewItemInfonumber(i).Userdata
                    Exit For
                End If
            Next
            Return tmp
        End Function
        Public Function GetIndex(ByVal aInfoNr As UInt16) As Integer
            Dim i As Integer
            Dim index As Integer = -1
            For i = 0 To ViewItemInfonumber.Length - 1
                If ViewItemInfonumber(i).InfoNumber = aInfoNr Then
                    index = i
                    Exit For
                End If
            Next
            Return index
        End Function

        ''' <summary>
        ''' Reverses the user scaling: Writedata = (value − Offset) / Gain, rounded by the
        ''' conversion to UInt16. With Offset 0.5 and Gain 0.5, value 25.5 gives 50. A result below
        ''' 0 or above 65535 throws OverflowException, which is caught and shown, and Writedata
        ''' keeps its old value.
        ''' </summary>
        Public Sub ConvertToWritedata(ByVal aInfoNr As UInt16, ByVal value As Double)
            Dim i As Integer
            Dim tmp As UInt16
            For i = 0 To ViewItemInfonumber.Length - 1
                If ViewItemInfonumber(i).InfoNumber = aInfoNr Then
                    Try
                        tmp = (value - ViewItemInfonumber(i).Offset) / ViewItemInfonumber(i).Gain
                        ViewItemInfonumber(i).Writedata = tmp
                    Catch EX As Exception
                        MessageBox.Show("Error ConvertToWritedata: " & aInfoNr.ToString)
                    End Try

                    Exit For
                End If
            Next
        End Sub
        ''' <summary>
        ''' An infonumber not in the list passes validation. EntryUnit, if given, turns the limits
        ''' into the unit of the entry for the message.
        ''' </summary>
        Public Function ValidateUserData(ByVal aInfoNr As UInt16, ByVal value As Double, Optional ByVal EntryUnit As Func(Of Double, Double) = Nothing) As Boolean
            Dim i As Integer
            Dim valid As Boolean = True

            For i = 0 To ViewItemInfonumber.Length - 1
                With ViewItemInfonumber(i)
                    If (.InfoNumber = aInfoNr) Then
                        ' Both limits are inclusive, so a value equal to Minlimit or Maxlimit
                        ' passes.
                        If (value < .Minlimit) Or (value > .Maxlimit) Then
                            If IsNothing(EntryUnit) Then EntryUnit = Function(d) d
                            MessageBox.Show("Value out of limits! [" & _
                                            EntryUnit(.Minlimit).ToString & _
                                            "..." & _
                                            EntryUnit(.Maxlimit).ToString & _
                                            "]")
                            valid = False
                        End If
                        Exit For
                    End If
                End With
            Next
            Return valid
        End Function
        ''' <summary>
        ''' Type 0 keeps only the low byte, so &amp;H1234 gives 52. Types 2 and unknown types are
        ''' taken as unsigned 16-bit. Types 1 and 3 are sign-extended, so &amp;HFF and &amp;HFFFF give -1.
        ''' </summary>
        Public Function ConvertDataType(ByVal aContent As UInt16, ByVal aDataType As Byte) As Integer
            Dim ValueInt As Integer
            Select Case aDataType
                Case 0 '---- 8 bit unsigned
                    aContent = aContent And &HFF
                    ValueInt = CType(aContent, Byte)
                Case 1  '-----8 bit signed
                    ' Xor moves the sign bit into place before the subtraction. &HFE Xor &H80 is
                    ' &H7E, and &H7E − &H80 is −2, while &H7F stays 127.
                    ValueInt = ((aContent And &HFF) Xor &H80) - &H80
                Case 2  '-----16 bit unsigned
                    ValueInt = aContent
                Case 3  '----16 bit signed
                    ValueInt = (aContent Xor &H8000) - &H8000
                Case Else
                    ValueInt = aContent
            End Select
            Return ValueInt
        End Function

        ''' <summary>
        ''' Updates the scaling and display settings of the item with aInfoNr and recomputes
        ''' Userdata if the item already holds read data. Otherwise it claims the first slot whose
        ''' InfoNumber is 0 and resets it to the 32768 no-value state, so slots fill in call order.
        ''' If no slot is free, the call changes nothing.
        ''' </summary>
        Public Sub InitViewItem(ndx As Integer, ByVal aInfoNr As UInt16, ByVal aDataType As Byte, _
                                ByVal aGain As Double, ByVal aOffset As Double, ByVal aMinlimit As Double, ByVal aMaxlimit As Double, _
                                ByVal aVisuPara1 As UInt16, ByVal aVisuPara2 As UInt16)
            Dim i As Integer
            Dim ValueInt As Integer
            Dim infonumberfound As Boolean = False

            For i = 0 To ViewItemInfonumber.Length - 1
                ' Slots left Nothing by ReDim Preserve, which LoadContent uses to resize lists,
                ' are created here before they are compared.
                If IsNothing(ViewItemInfonumber(i)) _
                Then ViewItemInfonumber(i) = New clsViewItemInfonumber
                If (ViewItemInfonumber(i).InfoNumber = aInfoNr) Then
                    infonumberfound = True
                    ViewItemInfonumber(i).DataType = aDataType
                    ViewItemInfonumber(i).Gain = aGain
                    ViewItemInfonumber(i).Offset = aOffset
                    ViewItemInfonumber(i).Minlimit = aMinlimit
                    ViewItemInfonumber(i).Maxlimit = aMaxlimit
                    ViewItemInfonumber(i).VisuPara1 = aVisuPara1
                    ViewItemInfonumber(i).VisuPara2 = aVisuPara2

                    If (ViewItemInfonumber(i).DataValid) Then
                        ValueInt = ConvertDataType(ViewItemInfonumber(i).Busdata, aDataType)
                        ' Busdata stays raw and Userdata holds the scaled value. Busdata 250 with
                        ' Gain 0.1 and Offset −10 gives 15.
                        ViewItemInfonumber(i).Userdata = ValueInt * aGain + aOffset
                    End If
                    Exit For
                End If
            Next
            If Not infonumberfound Then
                For i = 0 To ViewItemInfonumber.Length - 1
                    If (ViewItemInfonumber(i).InfoNumber = 0) Then
                        ViewItemInfonumber(i).InfoNumber = aInfoNr
                        ViewItemInfonumber(i).DataType = aDataType
                        ViewItemInfonumber(i).Gain = aGain
                        ViewItemInfonumber(i).Offset = aOffset
                        ViewItemInfonumber(i).Minlimit = aMinlimit
                        ViewItemInfonumber(i).Maxlimit = aMaxlimit
                        ViewItemInfonumber(i).VisuPara1 = aVisuPara1
                        ViewItemInfonumber(i).VisuPara2 = aVisuPara2
                        ViewItemInfonumber(i).Userdata = 32768
                        ViewItemInfonumber(i).DataValid = False
                        ViewItemInfonumber(i).Writedata = 32768
                        ViewItemInfonumber(i).Busdata = 32768
                        Exit For
                    End If
                Next
            End If
        End Sub
        ''' <summary>
        ''' Works like InitViewItem, but an unknown info number is appended by growing the array by
        ''' one, so the list has no fixed size. The stream handlers build the counter and statistics
        ''' lists this way. Every existing slot must be non-Nothing, because the search reads
        ''' InfoNumber on each.
        ''' </summary>
        Public Sub AddViewItem(ByVal aInfoNr As UInt16, ByVal aDataType As Byte, _
                               ByVal aGain As Double, ByVal aOffset As Double, ByVal aMinlimit As Double, ByVal aMaxlimit As Double, _
                               ByVal aVisuPara1 As UInt16, ByVal aVisuPara2 As UInt16)
            Dim i As Integer
            Dim ValueInt As Integer
            Dim infonumberfound As Boolean = False

            For i = 0 To ViewItemInfonumber.Length - 1
                If (ViewItemInfonumber(i).InfoNumber = aInfoNr) Then
                    infonumberfound = True
                    ViewItemInfonumber(i).DataType = aDataType
                    ViewItemInfonumber(i).Gain = aGain
                    ViewItemInfonumber(i).Offset = aOffset
                    ViewItemInfonumber(i).Minlimit = aMinlimit
                    ViewItemInfonumber(i).Maxlimit = aMaxlimit
                    ViewItemInfonumber(i).VisuPara1 = aVisuPara1
                    ViewItemInfonumber(i).VisuPara2 = aVisuPara2

                    If (ViewItemInfonumber(i).DataValid) Then
                        ValueInt = ConvertDataType(ViewItemInfonumber(i).Busdata, aDataType)
                        ViewItemInfonumber(i).Userdata = ValueInt * aGain + aOffset
                    End If
                    Exit For
                End If
            Next
            If Not infonumberfound Then
                i = ViewItemInfonumber.Length
                ReDim Preserve ViewItemInfonumber(i)
                ViewItemInfonumber(i) = New clsViewItemInfonumber
                ViewItemInfonumber(i).InfoNumber = aInfoNr
                ViewItemInfonumber(i).DataType = aDataType
                ViewItemInfonumber(i).Gain = aGain
                ViewItemInfonumber(i).Offset = aOffset
                ViewItemInfonumber(i).Minlimit = aMinlimit
                ViewItemInfonumber(i).Maxlimit = aMaxlimit
                ViewItemInfonumber(i).VisuPara1 = aVisuPara1
                ViewItemInfonumber(i).VisuPara2 = aVisuPara2
                ViewItemInfonumber(i).Userdata = 32768
                ViewItemInfonumber(i).DataValid = False
                ViewItemInfonumber(i).Writedata = 32768
                ViewItemInfonumber(i).Busdata = 32768
            End If
        End Sub
        ''' <summary>
        ''' Stores a project-file value at a fixed index. The value goes to ProjectData, not
        ''' Busdata, and DataValid is True unless the file held 32768. An existing item keeps its
        ''' Busdata, so CompareMyContent still sees the last device value. An index past the end is
        ''' ignored.
        ''' </summary>
        Public Overridable Sub InitViewItem1(ndx As Integer, ByVal aInfoNr As UInt16, ByVal busdata As UInt16)
            If (ndx <= ViewItemInfonumber.Length - 1) Then
                If IsNothing(ViewItemInfonumber(ndx)) Then
                    ViewItemInfonumber(ndx) = New clsViewItemInfonumber
                    ViewItemInfonumber(ndx).Busdata = 32768
                End If
                ViewItemInfonumber(ndx).InfoNumber = aInfoNr
                ViewItemInfonumber(ndx).ProjectData = busdata
                ViewItemInfonumber(ndx).Userdata = 32768
                ViewItemInfonumber(ndx).Writedata = 32768
                ViewItemInfonumber(ndx).DataValid = If(busdata = 32768, False, True)
            End If
        End Sub

        ''' <summary>
        ''' Leaves a zero-length array rather than Nothing, so loops over Length and AddViewItem
        ''' keep working on the emptied list.
        ''' </summary>
        Public Sub ClearViewItems()
            Dim i As Integer
            If ViewItemInfonumber.Length = 0 Then Exit Sub
            For i = 0 To ViewItemInfonumber.Length - 1
                ViewItemInfonumber(i) = Nothing
            Next
            ReDim ViewItemInfonumber(-1)
        End Sub


        ''' <summary>
        ''' Changes only the scaling and display settings of an existing item. Unlike InitViewItem,
        ''' it neither recomputes Userdata nor adds a missing number.
        ''' </summary>
        Public Sub InitVisuParas(ByVal aInfoNr As UInt16, ByVal aDataType As Byte, _
                ByVal aGain As Double, ByVal aOffset As Double, ByVal aMinlimit As Double, ByVal aMaxlimit As Double, _
                ByVal aVisuPara1 As UInt16, ByVal aVisuPara2 As UInt16)
            Dim i As UInt32
            For i = 0 To ViewItemInfonumber.Length - 1
                If (ViewItemInfonumber(i).InfoNumber = aInfoNr) Then
                    ViewItemInfonumber(i).DataType = aDataType
                    ViewItemInfonumber(i).Gain = aGain
                    ViewItemInfonumber(i).Offset = aOffset
                    ViewItemInfonumber(i).Minlimit = aMinlimit
                    ViewItemInfonumber(i).Maxlimit = aMaxlimit
                    ViewItemInfonumber(i).VisuPara1 = aVisuPara1
                    ViewItemInfonumber(i).VisuPara2 = aVisuPara2
                    Exit For
                End If
            Next
        End Sub

        ''' <summary>
        ''' With VisuPara2 0 the value is cut toward zero, so 12.9 shows as "12" and −12.9 as "-12".
        ''' An unknown info number gives "--".
        ''' </summary>
        Public Function ShowAsStr(ByVal aInfoNr As UInt16) As String
            Dim i As Integer
            Dim RetStr As String = "--"
            Dim value As Double
            For i = 0 To ViewItemInfonumber.Length - 1
                If (ViewItemInfonumber(i).InfoNumber = aInfoNr) Then
                    value = ViewItemInfonumber(i).Userdata
                    RetStr = Math.Truncate(value).ToString

                    If ViewItemInfonumber(i).VisuPara2 > 0 Then
                        ' Fraction digits are cut, not rounded. 12.345 with VisuPara2 2 shows as
                        ' "12,34", 1.05 as "1,05" and -0.5 as "-0,5".
                        If value < 0 Then RetStr = "-" & Math.Truncate(-value).ToString
                        ' Rounding to 6 places removes binary noise before the cut. For 1.15 with
                        ' two digits, the raw product is 14.999…, which would truncate to 14;
                        ' rounded, it becomes 15.
                        value = Math.Round((Math.Abs(value) - Math.Truncate(Math.Abs(value))) * (Math.Pow(10, ViewItemInfonumber(i).VisuPara2)), 6)
                        RetStr = RetStr & "," & Math.Truncate(value).ToString.PadLeft(ViewItemInfonumber(i).VisuPara2, "0"c)
                    End If
                    Exit For
                End If
            Next
            Return RetStr
        End Function
        Public Function getanz() As Integer
            Return ViewItemInfonumber.Length
        End Function
        ''' <summary>
        ''' Returns the percentage of items with DataValid, rounded by CInt: 3 of 8 gives 37.5,
        ''' which becomes 38. An empty list, or one with no valid item, gives 0 without dividing.
        ''' </summary>
        Public Function GetProgressStatus() As Integer
            Dim i As Integer
            Dim num As Integer
            For i = 0 To ViewItemInfonumber.Length - 1
                If ViewItemInfonumber(i).DataValid Then
                    num = num + 1
                End If
            Next
            If num Then num = CInt(num / ViewItemInfonumber.Length * 100)
            Return num
        End Function

        ''' <summary>
        ''' The limits are formatted with the current culture, while ShowAsStr always puts a comma
        ''' before the fraction.
        ''' </summary>
        Public Function getLimitString(ByVal aInfoNr As UInt16) As String
            Dim i As Integer
            Dim RetStr As String = "--"
            For i = 0 To ViewItemInfonumber.Length - 1
                If (ViewItemInfonumber(i).InfoNumber = aInfoNr) Then
                    RetStr = ViewItemInfonumber(i).Minlimit.ToString & "..." & ViewItemInfonumber(i).Maxlimit.ToString
                    Exit For
                End If
            Next
            Return RetStr
        End Function
        Public Sub SetLimits(ByVal aInfoNr As UInt16, ByVal dMinLimit As Double, ByVal dMaxLimit As Double)
            Dim i As Integer
            For i = 0 To ViewItemInfonumber.Length - 1
                If (ViewItemInfonumber(i).InfoNumber = aInfoNr) Then
                    ViewItemInfonumber(i).Minlimit = dMinLimit
                    ViewItemInfonumber(i).Maxlimit = dMaxLimit
                    Exit For
                End If
            Next
        End Sub

    End Class

    ''' <summary>
    ''' Keeps one spare Nothing slot at the end of EditVisuItems: AddItem fills the last slot and
    ''' then grows the array by one. GetAnz counts that spare slot, which is why SetEdit, SetLabel
    ''' and GetItemNdx loop only to GetAnz() − 2. After two AddItem calls, Length is 3, slots 0 and
    ''' 1 hold items, and slot 2 is Nothing.
    ''' </summary>
    Class clsListEditVisuItems
        Public EditVisuItems(0) As clsEditVisuItem

        Public Function ItemAvail(ByVal iInfoNr As UInt16) As Boolean
            Dim ndx As UInt16
            Dim bAvail As Boolean = False

            ' Nothing slots, such as the spare last one, are skipped.
            For ndx = 0 To CType(EditVisuItems.Length - 1, UInt16)
                If Not IsNothing(EditVisuItems(ndx)) Then
                    If (EditVisuItems(ndx).Infonumber = iInfoNr) Then
                        bAvail = True
                        Exit For
                    End If
                End If
            Next
            Return bAvail
        End Function
        Public Function GetAnz() As UInt16
            Dim tmp As UInt16
            tmp = EditVisuItems.Length
            Return tmp
        End Function
        ''' <summary>
        ''' Counts only items with both a text and a nonzero info number, so items cleared by
        ''' FreeItems no longer count.
        ''' </summary>
        Public Function GetVisibleAnz() As UInt16
            Dim ndx As UInt16
            Dim anz As UInt16 = 0

            For ndx = 0 To CType(EditVisuItems.Length - 1, UInt16)
                If Not IsNothing(EditVisuItems(ndx)) Then
                    If ((EditVisuItems(ndx).Text <> "") _
                    And (EditVisuItems(ndx).Infonumber <> 0)) Then
                        anz = anz + 1
                    End If
                End If
            Next
            Return anz
        End Function
        ''' <summary>
        ''' The new item's TextBox and Label come from the clsEditVisuItem constructor. The array
        ''' grows only after the last slot has been filled.
        ''' </summary>
        Public Sub AddItem(ByVal iInfoNr As UInt16, ByVal aText As String)
            Dim ndx As UInt16
            ndx = GetAnz() - 1
            EditVisuItems(ndx) = New clsEditVisuItem
            EditVisuItems(ndx).Infonumber = iInfoNr
            EditVisuItems(ndx).Text = aText
            ReDim Preserve EditVisuItems(GetAnz)
        End Sub
        Public Sub SetEdit(ByVal iInfoNr As UInt16, ByVal aValue As Double)
            Dim ndx As Integer

            For ndx = 0 To GetAnz() - 2
                If (EditVisuItems(ndx).Infonumber = iInfoNr) Then
                    ' Assigning the Double to Text converts it with the current culture.
                    EditVisuItems(ndx).Edit.Text = aValue
                    Exit For
                End If
            Next
        End Sub
        Public Sub SetLabel(ByVal iInfoNr As UInt16, ByVal aText As String)
            Dim ndx As Integer

            For ndx = 0 To GetAnz() - 2
                If (EditVisuItems(ndx).Infonumber = iInfoNr) Then
                    EditVisuItems(ndx).Label.Text = aText
                    Exit For
                End If
            Next
        End Sub
        ''' <summary>
        ''' Drops the controls and clears each item but keeps the array length, so GetAnz is
        ''' unchanged while GetVisibleAnz falls to 0.
        ''' </summary>
        Public Sub FreeItems()
            Dim i As UInt16
            For i = 0 To CType(EditVisuItems.Length - 1, UInt16)
                If Not IsNothing(EditVisuItems(i)) Then
                    EditVisuItems(i).Edit = Nothing
                    EditVisuItems(i).Label = Nothing
                    EditVisuItems(i).Text = Nothing
                    EditVisuItems(i).Infonumber = 0
                End If
            Next
        End Sub
        ''' <summary>
        ''' Shows or hides both controls of the item at ndx. Indexes past the end are ignored.
        ''' </summary>
        Public Sub VisibleItem(ByVal ndx As Integer, ByVal bVisible As Boolean)
            If (ndx <= EditVisuItems.Length - 1) Then
                EditVisuItems(ndx).Edit.Visible = bVisible
                EditVisuItems(ndx).Label.Visible = bVisible
            End If
        End Sub
        Public Function GetItemNdx(ByVal iInfoNr As UInt16) As Integer
            Dim ndx As Integer
            Dim retVal As Integer = -1

            For ndx = 0 To GetAnz() - 2
                If (EditVisuItems(ndx).Infonumber = iInfoNr) Then
                    retVal = ndx
                    Exit For
                End If
            Next
            Return retVal
        End Function
        ''' <summary>
        ''' Returns "unknown!" for an index past the end or for an empty slot, which includes the
        ''' spare last slot.
        ''' </summary>
        Public Function GetIndexText(ByVal ndx As Integer) As String
            Dim aText As String
            If (ndx <= EditVisuItems.Length - 1) Then
                If Not IsNothing(EditVisuItems(ndx)) Then
                    aText = EditVisuItems(ndx).Label.Text
                Else
                    aText = "unknown!"
                End If
            Else
                aText = "unknown!"
            End If
            Return aText
        End Function

        Public Sub SetIndexText(ByVal ndx As Integer, Text As String)
            If (ndx <= EditVisuItems.Length - 1) Then
                If Not IsNothing(EditVisuItems(ndx)) Then
                    EditVisuItems(ndx).Label.Text = Text
                End If
            End If
        End Sub
    End Class


    ''' <summary>
    ''' List sizes. LoadContent sizes K5Paras and K5HWParas from AnzParas and AnzHWParas through
    ''' ParaListSize and HWParaListSize. WriteDEVvalue writes a section header only while the line
    ''' array is shorter than AnzMaxParas + 3, which is 56.
    ''' </summary>
    Public Const AnzParas As Integer = 45
    Public Const AnzUserStat As Integer = 1
    Public Const AnzStat As Integer = 1
    Public Const AnzHistory As Integer = 2
    Public Const AnzPowermodulStat As Integer = 20
    Public Const AnzKundenName As Integer = 10
    Public Const AnzHWParas As Integer = 8
    Public Const AnzMaxParas As Integer = 53
    ''' <summary>
    ''' The sizes LoadContent gives the parameter and HW lists; a device with other lists overrides them.
    ''' </summary>
    Protected Overridable ReadOnly Property ParaListSize As Integer
        Get
            Return AnzParas
        End Get
    End Property
    Protected Overridable ReadOnly Property HWParaListSize As Integer
        Get
            Return AnzHWParas
        End Get
    End Property
    ''' <summary>
    ''' Asks for the live status frame that resumes a write after the identity check. K1Data is
    ''' marked invalid until that answer arrives.
    ''' </summary>
    Protected Overridable Sub RequestStatusFrame()
        K1Data.DataValid = False
        myDataInterface.DataExchangeRequest(Me, &H1, New Byte() {5, 1})
    End Sub

    Public UserStatEdit As clsListEditVisuItems
    Public UserCounterEdit As clsListEditVisuItems
    Public RalravioStatEdit As clsListEditVisuItems
    Public RalravioCounterEdit As clsListEditVisuItems
    Public PowerModulCounterEdit As clsListEditVisuItems
    Public ProcessEdit As clsListEditVisuItems

    ''' <summary>
    ''' One list per data area. The matching ID_K5_ constant routes device answers to it in
    ''' ReadInfoNumbers_ID_Result and WriteInfoNumbers_ID_Result. The constructor builds
    ''' K5Identdata, and LoadContent builds K5Paras and K5HWParas when they are Nothing.
    ''' </summary>
    Public K5Paras As clsListInfonumbers
    Public K5UserStat As clsListInfonumbers
    Public K5UserCounter As clsListInfonumbers
    Public K5Stat As clsListInfonumbers
    Public K5StatCounter As clsListInfonumbers
    Public K5History As clsListInfonumbers
    Public K5PowerModulStat As clsListInfonumbers
    Public K5KundenName As clsListInfonumbers
    Public K5PIN As clsListInfonumbers
    Public K5HWParas As clsListInfonumbers
    Public K5Identdata As clsListInfonumbers


    ''' <summary>
    ''' Request IDs passed to the data interface and switched on in the result handlers. IDs 20 and
    ''' 21 carry the checksum writes. ID 12 is both the counter stream and the Key_UserID write
    ''' before a HW parameter write. ID 13 appears as a literal for the user counter stream. ID 50
    ''' returns the value for P40_Klappe.
    ''' </summary>
    Public Const ID_K5_Paras As Integer = 1
    Public Const ID_K5_UserStat As Integer = 2
    Public Const ID_K5_Stat As Integer = 3
    Public Const ID_K5_History As Integer = 4
    Public Const ID_K5_PowerModulStat As Integer = 5
    Public Const ID_K5_KundenName As Integer = 6
    Public Const ID_K5_PIN As Integer = 7
    Public Const ID_K5_HWParas As Integer = 8
    Public Const ID_K5_Identdata As Integer = 9
    Public Const ID_K5_UserCounter As Integer = 10
    Public Const ID_K5_StatCounter As Integer = 11
    Public Const ID_K5_Dongle As Integer = 12
    Public Const ID_K5_Paras_CRC As Integer = 20
    Public Const ID_K5_HWParas_CRC As Integer = 21
    Public Const ID_K5_P40 As Integer = 50


    ''' <summary>
    ''' Set from the first content of an ID 50 answer: True when it is 1 or 2.
    ''' </summary>
    Public P40_Klappe As Boolean
    ''' <summary>
    ''' Holds the mode last reported to GetModeResult, or the target mode once
    ''' SetProgrammingModeResult gets &amp;H81.
    ''' </summary>
    Public ProgMode_ON As Boolean
    Public Device_AccessLevel As Byte
    ''' <summary>
    ''' Target mode and access level for the running job, set by the StartWrite and StartReset
    ''' methods. Names, PIN, parameters and resets use level 10; HW parameters use 100.
    ''' GetModeResult compares the device against these values.
    ''' </summary>
    Public Need_ProgMode_ON As Boolean
    Public Need_Accesslevel As Byte
    ''' <summary>
    ''' Last result and payload stored by RX. The data is copied only on SUCCESS, so a failure keeps
    ''' the previous payload.
    ''' </summary>
    Dim ServiceResult As e_ErrorType
    Dim ServiceResultData() As Byte

    ''' <summary>
    ''' PIN that GetModeResult sends with RequestMode when the device's access level is too low.
    ''' </summary>
    Public DevicePin As UInt16 = 1234
    ''' <summary>
    ''' Set when the second login try still finds the level too low, and cleared once the level is
    ''' sufficient.
    ''' </summary>
    Public bWrongPin As Boolean = False
    ''' <summary>
    ''' Counts login tries for the current job. It is reset to 0 on success or after giving up.
    ''' </summary>
    Protected AnzSetPin As UInt16 = 0

    ''' <summary>
    ''' Set once the counter stream with ID 12 (Counter_stream_ready) or ID 13
    ''' (CustomCounter_stream_ready) has delivered offset 96. Until then, StartReadComplete* streams
    ''' the counter numbers first.
    ''' </summary>
    Protected Counter_stream_ready As Boolean = False
    Protected CustomCounter_stream_ready As Boolean = False

    ''' <summary>
    ''' While True, the bitmap blocks of stream ID 3 build K5Stat (Stat_stream) or K5UserStat
    ''' (CustomStat_stream). Each flag is cleared once offset 20 arrives.
    ''' </summary>
    Public Stat_stream As Boolean
    Public CustomStat_stream As Boolean

    ''' <summary>
    ''' Progress of one list's transfer. Reading and Writing are set when a job starts, and
    ''' ReadingReady, WritingReady or Abort when it ends. EthernetRequest and Ethernet_OK hold a
    ''' write at the programming-mode step when InterfaceTyp is 1.
    ''' </summary>
    Enum eStatePara
        None = 0
        Reading
        Writing
        Reset
        Abort
        ReadingReady
        WritingReady
        EthernetRequest
        Ethernet_OK
    End Enum
    ''' <summary>
    ''' Stage of a complete statistics read. The counter numbers are streamed, the counters are
    ''' read, and then the bitmap and the statistic values are read.
    ''' </summary>
    Enum eStateStat
        None = 0
        StreamingCounter
        StreamingCounterReady
        ReadingCounter
        ReadingCounterReady
        StreamingErrors
        StreamingErrorsReady
        ReadingErrors
        ReadingErrorsReady
    End Enum
    ''' <summary>
    ''' Each state has a message field. It receives the reason when the state becomes Abort and, for
    ''' resets, the success text.
    ''' </summary>
    Public StateParaRW As eStatePara = eStatePara.None
    Public MessageStateParaRW As String = ""

    Public StateHWParaRW As eStatePara = eStatePara.None
    Public MessageStateHWParaRW As String = ""

    Public StatePINRW As eStatePara = eStatePara.None
    Public MessageStatePINRW As String = ""

    Public StateKdNameRW As eStatePara = eStatePara.None
    Public MessageStateKdNameRW As String = ""

    Public StateUserStatRW As eStatePara = eStatePara.None
    Public MessageStateUserStaRW As String = ""
    Public StateStatCompleteUserStat As eStateStat = eStateStat.None

    Public StateStatRW As eStatePara = eStatePara.None
    Public MessageStateStatRW As String = ""
    Public StateStatCompleteRalravioStat As eStateStat = eStateStat.None

    Public StateHistRW As eStatePara = eStatePara.None
    Public MessageStateHistRW As String = ""

    Public StatePowerModulStatRW As eStatePara = eStatePara.None
    Public MessageStateModulStatRW As String = ""


    ''' <summary>
    ''' Rebuilt by GetKdName from the name list; "??" while any word is still unread.
    ''' </summary>
    Public KdName As String
    Public PIN As UInt16

    ''' <summary>
    ''' Reads a project file made of a "[Parameter]" section, a "[HWParas]" section and "[END]",
    ''' with one "infonumber;value" line per item. The n-th line of a section goes to slot n of its
    ''' list. Each list is first created, or resized to ParaListSize and HWParaListSize. Any
    ''' exception, such as a missing file or a line without ";", is shown and returns 0; success
    ''' returns 1.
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

            idxstart = lines.IndexOf("[Parameter]")
            idxEnd = lines.IndexOf("[HWParas]")

            If IsNothing(K5Paras) Then
                Init_ListInfonumbers(K5Paras, ParaListSize, Listtag.Paras)
            Else
                ' ReDim Preserve keeps existing items. New slots stay Nothing until InitViewItem1
                ' creates them.
                ReDim Preserve K5Paras.ViewItemInfonumber(ParaListSize - 1)
            End If

            For i = idxstart + 1 To idxEnd - 1
                ParaLine = lines(i)
                ncontent = Split(ParaLine, ";", 2)
                infonumber = ncontent(0)
                busdata = ncontent(1)
                K5Paras.InitViewItem1(i - (idxstart + 1), infonumber, busdata)
                K5Paras.ProjectdataLoaded = True
            Next

            idxstart = lines.IndexOf("[HWParas]")
            idxEnd = lines.IndexOf("[END]")

            If IsNothing(K5HWParas) Then
                Init_ListInfonumbers(K5HWParas, HWParaListSize, Listtag.HWParas)
            Else
                ReDim Preserve K5HWParas.ViewItemInfonumber(HWParaListSize - 1)
            End If

            For i = idxstart + 1 To idxEnd - 1
                ParaLine = lines(i)
                ncontent = Split(ParaLine, ";", 2)
                infonumber = ncontent(0)
                busdata = ncontent(1)

                K5HWParas.InitViewItem1(i - (idxstart + 1), infonumber, busdata)
                K5HWParas.ProjectdataLoaded = True
            Next
            ' The HW configuration string depends on the ProjectData just loaded into K5HWParas.
            Identification.HWConfigStr = BuildHWConfigStr()
        Catch Except As Exception
            MessageBox.Show("Error during loadcontent " & Except.Message)
            Return 0
        End Try
        Return 1
    End Function
    ''' <summary>
    ''' What BuildHWConfigStr writes that differs between device families: the name, the info
    ''' number of the H flag and the Z part.
    ''' </summary>
    Protected Overridable ReadOnly Property HWConfigFamily As String
        Get
            Return "BCU"
        End Get
    End Property
    Protected Overridable ReadOnly Property HWConfigHInfoNumber As UInt16
        Get
            Return 3165
        End Get
    End Property
    Protected Overridable Function HWConfigZ(value As UInt16) As String
        Return "Z0001"
    End Function
    ''' <summary>
    ''' Builds a string from the valid HW items in list order. Item 3167 restarts it with
    ''' HWConfigFamily, its value and part of the firmware text, so codes appended before 3167 are
    ''' lost; other known numbers append one code each. Item 3166 appends "Kx", plus the HWConfigZ
    ''' part for a value above 0, and stores the string in Identification.HWConfigStr. With 3167 =
    ''' 7, FWString "XY12345678AB", then 3826 = 1 and 3166 = 0, the result is "BCU7 Fw-12AB Q Kx".
    ''' </summary>
    Public Overridable Function BuildHWConfigStr() As String
        Dim retstr As String = ""
        Dim ValueInt, ValueInt1 As Integer
        For i = 0 To K5HWParas.ViewItemInfonumber.Length - 1
            If Not IsNothing(K5HWParas.ViewItemInfonumber(i)) Then
                If K5HWParas.ViewItemInfonumber(i).DataValid Then
                    ValueInt = K5HWParas.ViewItemInfonumber(i).InfoNumber
                    Select Case ValueInt
                        Case 3167
                            retstr = Identification.FWString
                            retstr = retstr.Remove(0, 2)
                            retstr = retstr.Remove(2, 6)
                            retstr = HWConfigFamily & K5HWParas.ViewItemInfonumber(i).ProjectData.ToString & " Fw-" & retstr & " "
                        Case 3826
                            ValueInt1 = K5HWParas.ViewItemInfonumber(i).ProjectData
                            Select Case ValueInt1
                                Case 0
                                    retstr = retstr & "P "
                                Case 1
                                    retstr = retstr & "Q "
                                Case 2
                                    retstr = retstr & "Y "
                                Case 3
                                    retstr = retstr & "W "
                                Case Else
                                    retstr = retstr & "? "
                            End Select
                        Case 3827
                            If K5HWParas.ViewItemInfonumber(i).ProjectData = 0 Then
                                retstr = retstr & "C0 "
                            Else
                                retstr = retstr & "C1 "
                            End If
                        Case 3828
                            If K5HWParas.ViewItemInfonumber(i).ProjectData = 0 Then
                                retstr = retstr & "F0 "
                            Else
                                If K5HWParas.ViewItemInfonumber(i).ProjectData = 1 Then
                                    retstr = retstr & "F1 "
                                Else
                                    retstr = retstr & "F2 "
                                End If
                            End If
                        Case 4265
                            If K5HWParas.ViewItemInfonumber(i).ProjectData = 0 Then
                                retstr = retstr & "U0 "
                            Else
                                retstr = retstr & "U1 "
                            End If
                        ' VB Case accepts a non-constant expression, so the H code follows the
                        ' overridable HWConfigHInfoNumber. If that number equals one of the cases
                        ' above, the earlier case wins.
                        Case HWConfigHInfoNumber
                            If K5HWParas.ViewItemInfonumber(i).ProjectData = 0 Then
                                retstr = retstr & "H0 "
                            Else
                                retstr = retstr & "H1 "
                            End If
                        Case 3166
                            retstr = retstr & "Kx"
                            If K5HWParas.ViewItemInfonumber(i).ProjectData > 0 Then
                                retstr = retstr & HWConfigZ(K5HWParas.ViewItemInfonumber(i).ProjectData)
                            End If
                            Identification.HWConfigStr = retstr

                    End Select
                End If
            End If
        Next
        Return retstr
    End Function
    ''' <summary>
    ''' Formats one project line "infonumber;value". It takes the device value once one has been
    ''' read (Busdata not 32768) and the loaded ProjectData otherwise. InfoNumber 3100 with Busdata
    ''' 32768 and ProjectData 25 gives "3100;25".
    ''' </summary>
    Protected Function GetContent(ByVal myList As clsListInfonumbers, ByVal ndx As Integer) As String
        Dim Content As String
        Content = ""
        Content = myList.ViewItemInfonumber(ndx).InfoNumber.ToString & ";"
        If myList.ViewItemInfonumber(ndx).Busdata <> CType(32768, UInt16) Then
            Content = Content & myList.ViewItemInfonumber(ndx).Busdata.ToString
        Else
            Content = Content & myList.ViewItemInfonumber(ndx).ProjectData.ToString
        End If
        Return Content
    End Function
    ''' <summary>
    ''' Writes the valid items of K5Paras and K5HWParas in the format LoadContent reads. A missing
    ''' file is created empty so that ReadAllLines has something to compare. When the content
    ''' matches, no write happens and the file stays as it was. Errors are shown and return 0;
    ''' success returns 1.
    ''' </summary>
    Public Overrides Function SaveContent(Filename As String) As e_ErrorType   'save data to file
        Dim strCont(), tmpCont() As String

        Try
            If Not File.Exists(Filename) Then
                Dim fs As FileStream = File.Create(Filename)
                fs.Close()
            End If

            ' strCont always ends in one empty slot for the next line. WriteDEVvalue fills the
            ' last slot and grows the array, and "[END]" takes the final spare slot. Two valid
            ' parameters and one HW item give [Parameter], two lines, [HWParas], one line and
            ' [END].
            ReDim strCont(0)

            WriteDEVvalue(K5Paras, strCont, "[Parameter]")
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
    ''' Appends a section header while the array is still below AnzMaxParas + 3 entries, then one
    ''' GetContent line per valid item; invalid items are left out of the file. A Nothing list gives
    ''' a header with no lines.
    ''' </summary>
    Private Sub WriteDEVvalue(ByVal K5Data As clsListInfonumbers, ByRef strCont() As String, ByVal paraArea As String)
        If (strCont.Length < AnzMaxParas + 2 + 1) Then
            strCont(strCont.Length - 1) = paraArea
            ReDim Preserve strCont(strCont.Length)
        End If

        If Not IsNothing(K5Data) Then
            For i = 0 To K5Data.ViewItemInfonumber.Length - 1
                If K5Data.ViewItemInfonumber(i).DataValid Then
                    strCont(strCont.Length - 1) = GetContent(K5Data, i)
                    ReDim Preserve strCont(strCont.Length)
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Items never read from the device (Busdata 32768) and lists without loaded or saved project
    ''' data are skipped. Any other item must equal the file value, and the first difference stops
    ''' the check.
    ''' </summary>
    Protected Sub CompareMyContent(ByVal myList As clsListInfonumbers, ByRef Ok As Boolean)
        Dim i As Integer

        If Not IsNothing(myList) AndAlso myList.ProjectdataLoaded Then
            For i = 0 To myList.getanz - 1
                If myList.ViewItemInfonumber(i).Busdata = CType(32768, UInt16) Then
                Else
                    If myList.ViewItemInfonumber(i).Busdata <> myList.ViewItemInfonumber(i).ProjectData Then
                        Ok = False
                        Exit For
                    End If
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Checks the lists in a fixed order and stops after the first one that differs. Lists that are
    ''' Nothing, or that have no loaded project data, count as equal. In this class,
    ''' ProjectdataLoaded is set only for K5Paras and K5HWParas, through LoadContent.
    ''' </summary>
    Public Overrides Function CompareContent() As Boolean
        Dim Ok As Boolean = True

        CompareMyContent(K5Paras, Ok)
        If Ok Then
            CompareMyContent(K5HWParas, Ok)
            If Ok Then
                CompareMyContent(K5UserStat, Ok)
                If Ok Then
                    CompareMyContent(K5Stat, Ok)
                    If Ok Then
                        CompareMyContent(K5History, Ok)
                        If Ok Then
                            CompareMyContent(K5PowerModulStat, Ok)
                            If Ok Then
                                CompareMyContent(K5Identdata, Ok)
                                If Ok Then
                                    CompareMyContent(K5KundenName, Ok)
                                    If Ok Then
                                        CompareMyContent(K5PIN, Ok)
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            End If
        End If
        Return Ok
    End Function

    ''' <summary>
    ''' Replaces aList with a new list of anz items in the no-value state: Busdata, Userdata and
    ''' Writedata are 32768, Gain is 1, Offset is 0, the limits are 0 to 65535 and VisuPara1 is 4.
    ''' Because aList is ByRef, the caller's field is overwritten and its earlier items are gone.
    ''' </summary>
    Public Overridable Sub Init_ListInfonumbers(ByRef aList As clsListInfonumbers, ByVal anz As UInt16, ByVal LstTag As Listtag)
        Dim i As Integer

        aList = New clsListInfonumbers
        ReDim aList.ViewItemInfonumber(anz - 1)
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
    ''' True only when all ten history records have arrived. The loop stops at the first missing
    ''' one.
    ''' </summary>
    Public Overridable Function GetK9_Hist_Stream_Status() As Boolean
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

    ''' <summary>
    ''' Builds the identity list with nine slots, filled in order with 4009, 4011, 4012, 537 to 541
    ''' and 3167, all unsigned 16-bit with Gain 1. It then creates each history record.
    ''' CheckIdentdata reads these numbers back by info number.
    ''' </summary>
    Sub New()
        Dim i As Byte
        '-----------------K5-----------------------------
        K5Identdata = New clsListInfonumbers
        Init_ListInfonumbers(K5Identdata, 9, Listtag.Idendata)
        K5Identdata.InitViewItem(0, 4009, 2, 1, 0, 0, 65535, 4, 0)
        K5Identdata.InitViewItem(1, 4011, 2, 1, 0, 0, 65535, 4, 0)
        K5Identdata.InitViewItem(2, 4012, 2, 1, 0, 0, 65535, 4, 0)
        ' 537 + i for i from 0 to 4 gives 537 to 541, the five words CheckIdentdata turns into the
        ' ten characters compared with Identification.FWString.
        For i = 0 To 4
            K5Identdata.InitViewItem(i + 3, 537 + i, 2, 1, 0, 0, 65535, 4, 0)  'identdate (text SW)
        Next
        K5Identdata.InitViewItem(8, 3167, 2, 1, 0, 0, 65535, 4, 0)

        For i = 0 To K9_Hist_Stream.Length - 1
            If IsNothing(K9_Hist_Stream(i)) Then K9_Hist_Stream(i) = New clsK9_Hist_Stream
        Next
    End Sub

    ''' <summary>
    ''' Returns two uppercase hex digits, high nibble first: &amp;HA7 gives "A7" and 5 gives "05".
    ''' </summary>
    Private Function ConvertToHexStr(ByVal aChar As Byte) As String
        Dim hexstr As String
        Dim tmp As Byte
        Dim hexArray() As Char = _
        New Char() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", _
            "A", "B", "C", "D", "E", "F"}
        hexstr = ""

        tmp = aChar
        tmp = (tmp And &HF0) >> 4
        hexstr = hexArray(tmp)

        tmp = aChar
        tmp = tmp And &HF
        hexstr = hexstr & hexArray(tmp)

        Return hexstr


    End Function

    ''' <summary>
    ''' Asks for every info number of aList under ID aID, with each request slot starting at Content
    ''' 32768 and NORESULT. DataValid is cleared on each item first, so TransferReady stays False
    ''' until ReadInfoNumbers_ID_Result has stored the answers. An exception returns False and shows
    ''' Errorstr; an empty Errorstr suppresses the message.
    ''' </summary>
    Protected Function StartReadInfoNrList(ByRef aList As clsListInfonumbers, ByRef aID As Integer, ByRef Errorstr As String) As Boolean
        Dim i As Integer
        Dim InfoNumberContents() As clsInfoNumberContent

        Try
            ReDim InfoNumberContents(aList.ViewItemInfonumber.Length - 1)
            For i = 0 To InfoNumberContents.Length - 1
                InfoNumberContents(i) = New clsInfoNumberContent
                InfoNumberContents(i).Content = 32768
                InfoNumberContents(i).Result = e_ErrorType.NORESULT
                InfoNumberContents(i).InfoNumber = aList.ViewItemInfonumber(i).InfoNumber
                aList.ViewItemInfonumber(i).DataValid = False
            Next

            myDataInterface.ReadInfoNumbers_ID(Me, aID, InfoNumberContents)
        Catch Ex As Exception
            If Errorstr <> "" Then MessageBox.Show(Errorstr)
            Return False
        End Try

        Return True
    End Function

    ''' <summary>
    ''' Rebuilds the serial number, tmpYear, tmpKW, the HW variant and the firmware text from
    ''' K5Identdata and compares them with Identification; any difference gives False. The serial is
    ''' word 4012 × 65536 Or word 4011, with 0 replaced by 1, so 4012 = 1 and 4011 = 2 give 65538.
    ''' </summary>
    Public Function CheckIdentdata() As Boolean
        Dim tmpSerialNr As UInt32
        Dim tmpYear As Byte
        Dim tmpKW As Byte
        Dim valid As Boolean
        Dim tmpSWIdent, tmpHWVariant As String
        Dim ndx As Integer

        tmpSerialNr = CType(K5Identdata.GetValue(4012), UInt32) * CType(2 ^ 16, UInt32) Or _
                      CType(K5Identdata.GetValue(4011), UInt32)
        If (tmpSerialNr = 0) Then tmpSerialNr = 1

        ' A missing 4009 (32768), or a tmpYear outside 1 to 99, gives tmpYear 12 (ID_K5_Dongle). A
        ' tmpKW outside 1 to 52 gives 1. Word 4009 = &H1705 gives tmpKW 5 and tmpYear 23.
        If (K5Identdata.GetValue(4009) = CType(32768, UInt16)) Then
            tmpYear = ID_K5_Dongle
            tmpKW = 1
        Else
            tmpKW = K5Identdata.GetValue(4009) Mod 256
            tmpYear = K5Identdata.GetValue(4009) \ 256
            If (tmpYear <= 0) Or (tmpYear > 99) Then
                tmpYear = ID_K5_Dongle
            End If
            If (tmpKW < 1) Or (tmpKW > 52) Then tmpKW = 1
        End If

        ' Serial, tmpYear and tmpKW must all match Identification.SerialNr, Jahr and KW.
        valid = (Identification.SerialNr = tmpSerialNr) And _
                (Identification.Jahr = tmpYear) And _
                (Identification.KW = tmpKW)
        tmpSWIdent = ""
        ' Each word gives two characters, high byte first, so word &H4142 adds "AB".
        For ndx = 537 To 541
            tmpSWIdent = tmpSWIdent & ChrW(K5Identdata.GetValue(ndx) \ 256) & ChrW(K5Identdata.GetValue(ndx) Mod 256)
        Next
        ' tmpSerialNr is reused for word 3167 and cut to its last two digits when above 100. 123
        ' gives 23, so the variant is the high byte of word 540 as a character followed by "23".
        tmpSerialNr = K5Identdata.GetValue(3167)
        If tmpSerialNr > 100 Then tmpSerialNr = tmpSerialNr Mod 100

        tmpHWVariant = ChrW(K5Identdata.GetValue(540) \ 256)
        tmpHWVariant = tmpHWVariant & tmpSerialNr \ 10 & tmpSerialNr Mod 10

        valid = valid And (Identification.HWVariante = tmpHWVariant) And _
                (Identification.FWString = tmpSWIdent)

        Return valid
    End Function

    ''' <summary>
    ''' StateKdNameRW becomes Reading when the request starts, and ReadingReady once
    ''' ReadInfoNumbers_ID_Result finds the list complete.
    ''' </summary>
    Public Function StartReadKdName() As Boolean
        Dim retVal As Boolean = StartReadInfoNrList(K5KundenName, ID_K5_KundenName, "")
        If retVal Then
            StateKdNameRW = eStatePara.Reading
        Else
            StateKdNameRW = eStatePara.Abort
            MessageStateKdNameRW = "Error in StartReadKdName"
        End If
        Return retVal
    End Function

    ''' <summary>
    ''' Packs the name two characters per word, first character in the high byte, after padding with
    ''' spaces to twice the list length. "AB" gives 16706 (65 × 256 + 66) in the first word and 8224
    ''' in each other word; characters beyond twice the list length are not sent. Only Writedata is
    ''' queued here, and the identity read starts the write sequence.
    ''' </summary>
    Public Function StartWriteKdName(ByRef aName As String) As Boolean
        Dim i As Integer
        Dim Name As String
        Dim cont As UInt16

        Name = aName
        If Name.Length < (2 * K5KundenName.ViewItemInfonumber.Length) Then
            For i = Name.Length To (2 * K5KundenName.ViewItemInfonumber.Length - 1)
                Name = Name & " "
            Next
        End If
        For i = 0 To K5KundenName.ViewItemInfonumber.Length - 1
            cont = AscW(Name(2 * i))
            cont = 256 * cont
            cont = cont + AscW(Name(2 * i + 1))
            K5KundenName.ViewItemInfonumber(i).Writedata = cont
        Next
        Need_ProgMode_ON = True
        Need_Accesslevel = 10
        If StartReadInfoNrList(K5Identdata, ID_K5_Identdata, "") Then
            StateKdNameRW = eStatePara.Writing
        Else
            StateKdNameRW = eStatePara.Abort
            MessageStateKdNameRW = "Error reading Ident-data"
        End If

    End Function

    ''' <summary>
    ''' Decodes only when every word is valid; otherwise it returns "??". Each word gives two bytes,
    ''' high first. Bytes from 21 to 127 become characters, other bytes are written as their number
    ''' between spaces, and a 0 byte ends the name after ChrW(0) is appended. &amp;H4142 gives "AB",
    ''' and &amp;H0A41 gives " 10 A".
    ''' </summary>
    Public Overridable Function GetKdName() As String
        Dim Char1, Char2 As Byte
        Dim Bereit As Boolean
        Dim tmpstr As String

        KdName = ""
        Try
            Bereit = True
            For i = 0 To K5KundenName.ViewItemInfonumber.Length - 1
                If K5KundenName.ViewItemInfonumber(i).DataValid = False Then
                    Bereit = False
                    Exit For
                End If
            Next

            If Bereit Then
                For i = 0 To K5KundenName.ViewItemInfonumber.Length - 1
                    If K5KundenName.ViewItemInfonumber(i).DataValid Then
                        Char1 = K5KundenName.ViewItemInfonumber(i).Userdata \ 256
                        If (Char1 <= 20) Or (Char1 > 127) Then
                            If (Char1 = 0) Then
                                KdName = KdName & ChrW(Char1)
                                Exit For
                            End If
                            tmpstr = " " & Char1.ToString & " "
                        Else
                            tmpstr = ChrW(Char1)
                        End If
                        Char2 = K5KundenName.ViewItemInfonumber(i).Userdata Mod 256
                        If (Char2 <= 20) Or (Char2 > 127) Then
                            If Char2 = 0 Then
                                KdName = KdName & tmpstr & ChrW(Char2)
                                Exit For
                            End If
                            tmpstr = tmpstr & " " & Char2.ToString & " "
                        Else
                            tmpstr = tmpstr & ChrW(Char2)
                        End If
                        KdName = KdName & tmpstr


                    Else

                    End If
                Next
            Else
                KdName = "??"
            End If
        Catch
            MessageBox.Show("Fehler in GetKdName")
        End Try
        Return KdName
    End Function
    ''' <summary>
    ''' StateParaRW becomes Reading when the request starts, and ReadingReady once
    ''' ReadInfoNumbers_ID_Result finds the list complete.
    ''' </summary>
    Public Overridable Function StartReadParas() As Boolean
        Dim retVal As Boolean = StartReadInfoNrList(K5Paras, ID_K5_Paras, "")
        If retVal Then
            StateParaRW = eStatePara.Reading
        Else
            StateParaRW = eStatePara.Abort
            MessageStateParaRW = "Error in StartReadParas"
        End If
        Return retVal
    End Function

    ''' <summary>
    ''' Writes nothing directly. It sets the target mode, reads the identity list and marks
    ''' StateParaRW as Writing. SetProgrammingModeResult later sends the items whose Writedata
    ''' differs from Busdata.
    ''' </summary>
    Public Overridable Function StartWriteParas() As Boolean
        Need_ProgMode_ON = True
        Need_Accesslevel = 10
        If StartReadInfoNrList(K5Identdata, ID_K5_Identdata, "") Then
            StateParaRW = eStatePara.Writing
        Else
            StateParaRW = eStatePara.Abort
            MessageStateParaRW = "Error reading Ident-data"
        End If
    End Function

    ''' <summary>
    ''' Stores the new PIN in the first item of K5PIN and clears its DataValid, so TransferReady
    ''' waits for the write answer.
    ''' </summary>
    Public Overridable Function StartWritePIN(ByRef iPIN As UInt16) As Boolean
        K5PIN.ViewItemInfonumber(0).Writedata = iPIN
        K5PIN.ViewItemInfonumber(0).DataValid = False
        Need_ProgMode_ON = True
        Need_Accesslevel = 10
        If StartReadInfoNrList(K5Identdata, ID_K5_Identdata, "") Then
            StatePINRW = eStatePara.Writing
        Else
            StatePINRW = eStatePara.Abort
            MessageStatePINRW = "Error reading Ident-data"
        End If
    End Function

    Public Overridable Function StartReadHWParas() As Boolean
        Dim retVal As Boolean = StartReadInfoNrList(K5HWParas, ID_K5_HWParas, "")
        If retVal Then
            StateHWParaRW = eStatePara.Reading
        Else
            StateHWParaRW = eStatePara.Abort
            MessageStateHWParaRW = "Error in StartReadHWParas"
        End If
        Return retVal
    End Function

    ''' <summary>
    ''' Needs access level 100, higher than the other writes. GetModeResult therefore skips its
    ''' immediate GetMode after RequestMode.
    ''' </summary>
    Public Function StartWriteHWParas() As Boolean
        Need_ProgMode_ON = True
        Need_Accesslevel = 100
        If StartReadInfoNrList(K5Identdata, ID_K5_Identdata, "") Then
            StateHWParaRW = eStatePara.Writing
        Else
            StateHWParaRW = eStatePara.Abort
            MessageStateHWParaRW = "Error reading Ident-data"
        End If
    End Function


    ''' <summary>
    ''' Starts the user statistics chain. If counter stream 13 has already built K5UserCounter, the
    ''' K5UserStat items are marked invalid and the counters are read at once (state
    ''' ReadingCounter). Otherwise the counter numbers are streamed first (state StreamingCounter).
    ''' A failed start leaves the state None.
    ''' </summary>
    Public Overridable Function StartReadCompleteUserStat() As Boolean
        Dim bOk As Boolean = False

        StateUserStatRW = eStatePara.None
        If CustomCounter_stream_ready Then
            For i = 0 To K5UserStat.getanz - 1
                K5UserStat.ViewItemInfonumber(i).DataValid = False
            Next
            bOk = StartReadUserCounter()
        Else
            bOk = StartStreamCounter(13)
        End If

        If bOk Then
            If CustomCounter_stream_ready Then
                StateStatCompleteUserStat = eStateStat.ReadingCounter
            Else
                StateStatCompleteUserStat = eStateStat.StreamingCounter
            End If
        Else
            StateStatCompleteUserStat = eStateStat.None
        End If

        Return bOk
    End Function

    ''' <summary>
    ''' Runs the same chain for K5StatCounter and K5Stat, using counter stream ID 12.
    ''' </summary>
    Public Overridable Function StartReadCompleteRalravioStat() As Boolean
        Dim bOk As Boolean = False


        If Counter_stream_ready Then
            For i = 0 To K5Stat.getanz - 1
                K5Stat.ViewItemInfonumber(i).DataValid = False
            Next
            bOk = StartReadStatCounter()
        Else
            bOk = StartStreamCounter(ID_K5_Dongle)
        End If
        If bOk Then
            If Counter_stream_ready Then
                StateStatCompleteRalravioStat = eStateStat.ReadingCounter
            Else
                StateStatCompleteRalravioStat = eStateStat.StreamingCounter
            End If
        Else
            StateStatCompleteRalravioStat = eStateStat.None
        End If
        Return bOk
    End Function
    ''' <summary>
    ''' Requests the bitmap stream ID 3 and empties K5UserStat. CustomStat_stream makes
    ''' ReadK9_1_ResponseResult add 3500-based numbers to it; StartReadStat uses the same stream
    ''' with Stat_stream and 3200-based numbers for K5Stat.
    ''' </summary>
    Public Overridable Function StartReadUserStat() As Boolean
        Dim ret As Boolean = (myDataInterface.ReadK9_1(Me, 3, 0, 20, 32) = e_ErrorType.SUCCESS)
        K5UserStat.ClearViewItems()
        CustomStat_stream = True
        Return ret
    End Function
    ''' <summary>
    ''' Reads K5UserCounter under ID 10. ReadInfoNumbers_ID_Result moves the chain on only while
    ''' StateStatCompleteUserStat is ReadingCounter.
    ''' </summary>
    Public Function StartReadUserCounter() As Boolean
        Return StartReadInfoNrList(K5UserCounter, ID_K5_UserCounter, "Error in StartReadUserCounter")
    End Function
    ''' <summary>
    ''' Starts a reset by asking for the device mode with programming mode off as the target.
    ''' Because StateUserStatRW is Writing, SetProgrammingModeResult then sends service &amp;HB52.
    ''' </summary>
    Public Overridable Function StartResetUserStat() As Boolean
        Need_ProgMode_ON = False
        Need_Accesslevel = 10
        myDataInterface.GetMode(Me)
        StateUserStatRW = eStatePara.Writing
    End Function
    ''' <summary>
    ''' Requests the counter stream with this ID and marks it not ready; ReadK9_1_ResponseResult
    ''' sets it ready again at offset 96. Only IDs 12 and 13 have a ready flag.
    ''' </summary>
    Public Overridable Function StartStreamCounter(ByVal StreamID As UInt16) As Boolean
        Dim ret As Boolean = (myDataInterface.ReadK9_1(Me, StreamID, 0, 4, 100) = e_ErrorType.SUCCESS)
        If StreamID = ID_K5_Dongle Then Counter_stream_ready = False
        If StreamID = 13 Then CustomCounter_stream_ready = False
        Return ret
    End Function
    Public Overridable Function StartReadStat() As Boolean
        Dim ret As Boolean = (myDataInterface.ReadK9_1(Me, 3, 0, 20, 32) = e_ErrorType.SUCCESS)
        K5Stat.ClearViewItems()
        Stat_stream = True
        Return ret
    End Function

    Public Function StartReadStatCounter() As Boolean
        Return StartReadInfoNrList(K5StatCounter, ID_K5_StatCounter, "Error in StartReadStatCounter")
    End Function

    ''' <summary>
    ''' Reads K5History under ID 4 (ID_K5_History) and then streams the ten history records.
    ''' StateHistRW becomes Reading only when both requests start, and ReadingReady once every
    ''' record is in.
    ''' </summary>
    Public Overridable Function StartReadHistory() As Boolean
        Dim Ok As Boolean
        Ok = StartReadInfoNrList(K5History, 4, "Error in StartReadHistory")
        If Ok Then
            Ok = StartStreamHistory()
            If Ok Then StateHistRW = eStatePara.Reading
        End If
        If Not Ok Then
            StateHistRW = eStatePara.Abort
            MessageStateHistRW = "Error in StartReadHistory"
        End If
        Return Ok

    End Function
    ''' <summary>
    ''' Resets each record before the request, so GetK9_Hist_Stream_Status can't report records from
    ''' an earlier read.
    ''' </summary>
    Public Overridable Function StartStreamHistory() As Boolean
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
            K9_Hist_Stream(i).valid = False
        Next
        ret = (myDataInterface.ReadK9_1(Me, 4, 0, 20, 200) = e_ErrorType.SUCCESS)
        Return ret
    End Function
    ''' <summary>
    ''' Works like StartResetUserStat, but SetProgrammingModeResult sends service &amp;HB65, and the
    ''' final answer clears the history records.
    ''' </summary>
    Public Overridable Function StartResetHistory() As Boolean
        Need_ProgMode_ON = False
        Need_Accesslevel = 10
        myDataInterface.GetMode(Me)
        StateHistRW = eStatePara.Writing
    End Function

    ''' <summary>
    ''' The literal 5 is ID_K5_PowerModulStat. The answer is stored without a state change.
    ''' </summary>
    Public Overridable Function StartReadPowermodulStat() As Boolean
        Return StartReadInfoNrList(K5PowerModulStat, 5, "Error in StartReadK5PowerModulStat")
    End Function

    ''' <summary>
    ''' For a write (bWrite True), every item must be valid. For a read, when an earlier item is
    ''' still invalid, the result is the last item's DataValid. With the items valid, invalid,
    ''' valid, a read gives True and a write gives False. An empty list is never ready.
    ''' </summary>
    Public Function TransferReady(ByRef ListInfonumbers As clsListInfonumbers, ByVal bWrite As Boolean) As Boolean
        Dim i As Integer
        Dim bready = True

        If ListInfonumbers.ViewItemInfonumber.Length = 0 Then Return False
        For i = 0 To ListInfonumbers.ViewItemInfonumber.Length - 1
            bready = ListInfonumbers.ViewItemInfonumber(i).DataValid
            If (bready = False) Then
                Exit For
            End If
        Next
        If (bready = False) And (bWrite = False) Then
            bready = ListInfonumbers.ViewItemInfonumber(ListInfonumbers.ViewItemInfonumber.Length - 1).DataValid
        End If
        Return bready
    End Function


    ''' <summary>
    ''' Treats loaded ProjectData as if it had been read from the device. SetInfoNumberToList copies
    ''' it into Busdata, computes Userdata and sets DataValid, so ProjectData 250 with Gain 0.1 and
    ''' Offset −10 shows 15.
    ''' </summary>
    Public Function ConvertLoadedData(ByVal aList As clsListInfonumbers) As Boolean
        Dim i As Integer = 0
        Dim InfoNumberContents(aList.getanz - 1) As clsInfoNumberContent
        For i = 0 To InfoNumberContents.Length - 1
            InfoNumberContents(i) = New clsInfoNumberContent
        Next
        For i = 0 To InfoNumberContents.Length - 1
            InfoNumberContents(i).InfoNumber = aList.ViewItemInfonumber(i).InfoNumber
            InfoNumberContents(i).Content = aList.ViewItemInfonumber(i).ProjectData
        Next

        SetInfoNumberToList(aList, InfoNumberContents)
        Return True
    End Function
    ''' <summary>
    ''' Matches each list item to the first answer with the same info number, stores the raw word in
    ''' Busdata, converts it by DataType and scales it: Busdata &amp;HFFFE with DataType 3 and Gain
    ''' 0.1 gives −0.2. Items without an answer keep their values and DataValid. Returns False only
    ''' for a Nothing list or answer array. An exception is shown with the info number of the answer
    ''' being checked.
    ''' </summary>
    Protected Function SetInfoNumberToList(ByVal aList As clsListInfonumbers, ByVal InfoNumberContents() As clsInfoNumberContent) As Boolean
        Dim i As Integer
        Dim j As Integer
        Dim ValueInt As Integer
        If IsNothing(aList) Then Return False
        If IsNothing(InfoNumberContents) Then Return False

        Try

            For i = 0 To aList.ViewItemInfonumber.Length - 1
                For j = 0 To InfoNumberContents.Length - 1
                    If (aList.ViewItemInfonumber(i).InfoNumber = InfoNumberContents(j).InfoNumber) Then

                        aList.ViewItemInfonumber(i).Busdata = InfoNumberContents(j).Content

                        With aList.ViewItemInfonumber(i)
                            ValueInt = aList.ConvertDataType(.Busdata, .DataType)
                            .Userdata = ValueInt * .Gain + .Offset
                            .DataValid = True
                        End With
                        Exit For
                    End If
                Next
            Next
        Catch Except As Exception
            MessageBox.Show("SetInfoNumberToList: " & InfoNumberContents(j).InfoNumber.ToString)
        End Try
        Return True
    End Function

    Public Overrides Sub RX(Result As e_ErrorType, Data() As Byte)
        If Result = e_ErrorType.SUCCESS Then ServiceResultData = Data.Clone
        ServiceResult = Result
    End Sub
    ''' <summary>
    ''' Decodes a status frame of at least 34 bytes into K1Data; shorter or failed frames leave
    ''' DataValid False. Byte 0 is not read, bytes 1 to 7 are bit fields with bit 0 first, and the
    ''' rest are big-endian words and single bytes. When a write is pending, COM_access decides from
    ''' the interface type and StatusCom whether to go on to GetMode or to abort every writing list.
    ''' </summary>
    Public Overrides Sub DataExchangeResult(ByVal Result As Types.e_ErrorType, ByVal Data() As Byte)
        Dim Value As Integer
        Dim tmp As String

        K1Data.DataValid = False
        If Result <> e_ErrorType.SUCCESS Then
            Exit Sub
        End If
        If Data.Length < 34 Then
            Exit Sub
        End If
        ' Data(1) = &H05 sets AusgangZuendung and AusgangV1 and clears the other six flags of that
        ' byte.
        K1Data.AusgangZuendung = (Data(1) And &H01) <> 0
        K1Data.AusgangLuft = (Data(1) And &H02) <> 0
        K1Data.AusgangV1 = (Data(1) And &H4) <> 0
        K1Data.AusgangV2 = (Data(1) And &H8) <> 0
        K1Data.AusgangV3 = (Data(1) And &H10) <> 0
        K1Data.AusgangBetriebsmeldung = (Data(1) And &H20) <> 0
        K1Data.AusgangBereit_NichtStoerung = (Data(1) And &H40) <> 0
        K1Data.AusgangStoermeldung = (Data(1) And &H80) <> 0

        K1Data.AusgangBetrieb1 = (Data(2) And &H1) <> 0
        K1Data.AusgangBetrieb2 = (Data(2) And &H2) <> 0
        K1Data.AusgangKlappeAuf = (Data(2) And &H4) <> 0
        K1Data.AusgangKlappeZu = (Data(2) And &H8) <> 0
        K1Data.AusgangKlappeZuend = (Data(2) And &H10) <> 0
        K1Data.AusgangRegfrei = (Data(2) And &H20) <> 0
        K1Data.AusgangV4 = (Data(2) And &H40) <> 0
        K1Data.AusgangFS_UA_REL = (Data(2) And &H80) <> 0

        K1Data.aFS_Zuend = (Data(3) And &H01) <> 0
        K1Data.aNFS_Check = (Data(3) And &H02) <> 0
        K1Data.aReserve1 = (Data(3) And &H04) <> 0
        K1Data.aReserve2 = (Data(3) And &H08) <> 0
        K1Data.aReserve3 = (Data(3) And &H10) <> 0
        K1Data.aReserve4 = (Data(3) And &H20) <> 0
        K1Data.aReserve5 = (Data(3) And &H40) <> 0
        K1Data.aReserve6 = (Data(3) And &H80) <> 0


        K1Data.EingangStart = (Data(4) And &H1) <> 0
        K1Data.EingangVentilieren = (Data(4) And &H2) <> 0
        K1Data.EingangReset = (Data(4) And &H4) <> 0
        K1Data.EingangStart_HB = (Data(4) And &H8) <> 0
        K1Data.EingangMenox = (Data(4) And &H10) <> 0
        K1Data.EingangTC_POC = (Data(4) And &H20) <> 0
        K1Data.EingangSK = (Data(4) And &H40) <> 0
        K1Data.EingangDW_Luft = (Data(4) And &H80) <> 0

        K1Data.EingangDW_Purge = (Data(5) And &H1) <> 0
        K1Data.EingangDI_HT = (Data(5) And &H2) <> 0
        K1Data.EingangPurge = (Data(5) And &H4) <> 0
        K1Data.EingangOpt5 = (Data(5) And &H8) <> 0
        K1Data.EingangRM_Klappe = (Data(5) And &H10) <> 0
        K1Data.EingangOpt1 = (Data(5) And &H20) <> 0
        K1Data.EingangOpt2 = (Data(5) And &H40) <> 0
        K1Data.EingangOpt3 = (Data(5) And &H80) <> 0

        K1Data.EingangOpt4 = (Data(6) And &H1) <> 0
        K1Data.EingangFremdlicht1 = (Data(6) And &H2) <> 0
        K1Data.EingangFremdlicht2 = (Data(6) And &H4) <> 0
        K1Data.eNetz_AC_bit = (Data(6) And &H8) <> 0
        K1Data.eTA_on_off_taster = (Data(6) And &H10) <> 0
        K1Data.eTA_infotaste_bit = (Data(6) And &H20) <> 0
        K1Data.eNFS_R_UA_bit = (Data(6) And &H40) <> 0
        K1Data.eNFS_R_regfrei_bit = (Data(6) And &H80) <> 0

        K1Data.eFS_R_V3_bit = (Data(7) And &H1) <> 0
        K1Data.eFS_R_V4_bit = (Data(7) And &H2) <> 0
        K1Data.Flammenbit1 = (Data(7) And &H4) <> 0
        K1Data.Flammenbit2 = (Data(7) And &H8) <> 0

        K1Data.reserve1 = (Data(7) And &H10) <> 0
        K1Data.reserve2 = (Data(7) And &H20) <> 0
        K1Data.reserve3 = (Data(7) And &H40) <> 0
        K1Data.reserve4 = (Data(7) And &H80) <> 0


        K1Data.Netzspannung = (Data(8) * 256 + Data(9))
        K1Data.Restlaufzeit_TC = (Data(10) * 256 + Data(11))
        ' The index ID_K5_Dongle equals 12, so FCode comes from bytes 12 and 13.
        K1Data.FCode = (Data(ID_K5_Dongle) * 256 + Data(13))
        K1Data.WCode = (Data(14) * 256 + Data(15))
        K1Data.StepHB = Data(16)
        K1Data.ModusHB = Data(17)
        K1Data.Anzeige(0) = Data(18)
        K1Data.Anzeige(1) = Data(19)
        K1Data.AnzeigeModus = Data(20)
        K1Data.Restlaufzeit = (Data(21) * 256 + Data(22))
        K1Data.StatusGeraet = Data(23)
        K1Data.StatusCom = Data(24)
        K1Data.StatusBrenner = Data(25)
        K1Data.StatusBits = Data(26)
        ' A signed word in thousandths. Bytes &HFF, &H38 give 65336, which is above 32768, so
        ' 65336 − 65536 = −200 and Flammenstrom is −0.2.
        Value = Data(27) * 256 + Data(28)
        If CType(Value, UInt16) > 32768 Then
            Value = Value - 65536
        End If
        K1Data.Flammenstrom = Value / 1000
        Value = Data(29) * 256 + Data(30)
        If CType(Value, UInt16) > 32768 Then
            Value = Value - 65536
        End If
        K1Data.Flammenstrom2 = Value / 1000
        K1Data.Bus_Ausgang_0 = Data(31)
        K1Data.Bus_Ausgang_1 = Data(32)
        K1Data.Bus_Eingang_0 = Data(33)

        If (StateKdNameRW = eStatePara.Writing) Or _
                (StateParaRW = eStatePara.Writing) Or _
                (StatePINRW = eStatePara.Writing) Or _
                (StateHWParaRW = eStatePara.Writing) Then
            ' The abort message is prepared first and used for every list that is still Writing.
            tmp = "COM-Access to Device denied!"
            ' With access granted, GetMode continues in GetModeResult, which logs in and switches
            ' programming mode.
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

        ' Set last, even when a write was aborted above, so the frame counts as valid whatever the
        ' write outcome.
        K1Data.DataValid = True

    End Sub
    ''' <summary>
    ''' Builds the write request from items whose Writedata differs from Busdata or that carry
    ''' LoadProjectContent. It counts first so numbers has exactly that many entries; when none
    ''' qualify, numbers is empty and the callers treat it as nothing to write. Sent items lose
    ''' DataValid and LoadProjectContent, so TransferReady waits for the write answer. Busdata 25
    ''' with Writedata 30 sends 30.
    ''' </summary>
    Protected Sub prepareData(ByRef myINfoNr As clsListInfonumbers, ByRef numbers() As clsInfoNumberContent)
        Dim j, i As Integer


        j = 0
        For i = 0 To myINfoNr.ViewItemInfonumber.Length - 1
            If (myINfoNr.ViewItemInfonumber(i).Busdata <> myINfoNr.ViewItemInfonumber(i).Writedata) Or _
                myINfoNr.ViewItemInfonumber(i).LoadProjectContent Then j += 1
        Next

        ReDim numbers(j - 1)

        j = 0
        For i = 0 To myINfoNr.ViewItemInfonumber.Length - 1
            If (myINfoNr.ViewItemInfonumber(i).Busdata <> myINfoNr.ViewItemInfonumber(i).Writedata) Or _
                myINfoNr.ViewItemInfonumber(i).LoadProjectContent Then
                numbers(j) = New clsInfoNumberContent
                numbers(j).Content = myINfoNr.ViewItemInfonumber(i).Writedata
                numbers(j).Result = e_ErrorType.NORESULT
                numbers(j).InfoNumber = myINfoNr.ViewItemInfonumber(i).InfoNumber
                myINfoNr.ViewItemInfonumber(i).DataValid = False
                myINfoNr.ViewItemInfonumber(i).LoadProjectContent = False
                j += 1
            End If
        Next

    End Sub
    ''' <summary>
    ''' Runs the step after the device mode is right, and acts only when Data is &amp;H81. With
    ''' programming mode off, it starts the reset service for user statistics or history, or else
    ''' ends every writing list as WritingReady. With programming mode on, it sends one list per
    ''' call, in the order name, PIN, parameters, HW parameters. A list with nothing to send asks to
    ''' switch programming mode off instead.
    ''' </summary>
    Public Overrides Sub SetProgrammingModeResult(ByVal Result As Types.e_ErrorType, ByVal Data As Byte)
        Dim numbers(0) As clsInfoNumberContent

        If Data = &H81 Then

            ProgMode_ON = Need_ProgMode_ON
            If Not ProgMode_ON Then
                If StateUserStatRW = eStatePara.Writing Then
                    myDataInterface.ServiceK8Request(Me, &H0, &HB52, &H0, &H0)
                Else
                    If StateHistRW = eStatePara.Writing Then
                        myDataInterface.ServiceK8Request(Me, &H0, &HB65, &H0, &H0)
                    Else
                        If StateParaRW = eStatePara.Writing Then StateParaRW = eStatePara.WritingReady
                        If StateHWParaRW = eStatePara.Writing Then StateHWParaRW = eStatePara.WritingReady
                        If StatePINRW = eStatePara.Writing Then StatePINRW = eStatePara.WritingReady
                        If StateKdNameRW = eStatePara.Writing Then StateKdNameRW = eStatePara.WritingReady
                    End If

                End If
            Else
                ' With InterfaceTyp 1, Writing for PIN and parameters first becomes
                ' EthernetRequest, so the writes below are skipped. Once the state has been set to
                ' Ethernet_OK, a later pass turns it back into Writing and the write goes out.
                If InterfaceTyp = 1 Then
                    If (StatePINRW = eStatePara.Writing) Or (StateParaRW = eStatePara.Writing) Then
                        If StatePINRW = eStatePara.Writing Then StatePINRW = eStatePara.EthernetRequest
                        If StateParaRW = eStatePara.Writing Then StateParaRW = eStatePara.EthernetRequest
                    End If
                    If (StatePINRW = eStatePara.Ethernet_OK) Or (StateParaRW = eStatePara.Ethernet_OK) Then
                        If StatePINRW = eStatePara.Ethernet_OK Then StatePINRW = eStatePara.Writing
                        If StateParaRW = eStatePara.Ethernet_OK Then StateParaRW = eStatePara.Writing
                    End If

                End If


                ' Only the first writing list in this order is sent in one pass.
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
                        If StateParaRW = eStatePara.Writing Then
                            prepareData(K5Paras, numbers)
                            If numbers.Length > 0 Then
                                myDataInterface.WriteInfoNumbers_ID(Me, ID_K5_Paras, numbers)
                            Else
                                Need_ProgMode_ON = False
                                myDataInterface.SetProgrammingMode(Me, Need_ProgMode_ON)
                            End If
                        Else
                            If StateHWParaRW = eStatePara.Writing Then
                                ' A HW parameter write first sends Key_UserID as info number &H1AB
                                ' under ID 12. prepareData then rebuilds numbers for the HW list.
                                ReDim numbers(0)
                                numbers(0) = New clsInfoNumberContent
                                numbers(0).InfoNumber = &H1AB
                                numbers(0).Content = Key_UserID
                                myDataInterface.WriteInfoNumbers_ID(Me, ID_K5_Dongle, numbers)
                                prepareData(K5HWParas, numbers)
                                If numbers.Length > 0 Then
                                    myDataInterface.WriteInfoNumbers_ID(Me, ID_K5_HWParas, numbers)
                                Else
                                    Need_ProgMode_ON = False
                                    myDataInterface.SetProgrammingMode(Me, Need_ProgMode_ON)
                                End If
                            Else

                            End If

                        End If
                    End If
                End If

            End If
        Else

        End If

    End Sub
    Protected Sub prepareWriteData(ByRef myeStatePara As eStatePara, ByRef myInfoNr As clsListInfonumbers)
        Dim i As Integer

        If myeStatePara <> eStatePara.Writing Then Exit Sub

        For i = 0 To myInfoNr.ViewItemInfonumber.Length - 1
            If (myInfoNr.ViewItemInfonumber(i).Busdata <> myInfoNr.ViewItemInfonumber(i).Writedata) Then
                myInfoNr.ViewItemInfonumber(i).Writedata = myInfoNr.ViewItemInfonumber(i).Busdata
                myInfoNr.ViewItemInfonumber(i).DataValid = True
            End If
        Next
    End Sub

    ''' <summary>
    ''' After a refused login: prepareWriteData runs only for lists whose state is Writing. It
    ''' copies Busdata into Writedata and marks the item valid, so the rejected edits are discarded
    ''' and the list reads as complete.
    ''' </summary>
    Protected Overridable Sub DropPendingEdits()
        prepareWriteData(StateKdNameRW, K5KundenName)
        prepareWriteData(StatePINRW, K5PIN)
        prepareWriteData(StateParaRW, K5Paras)
        prepareWriteData(StateHWParaRW, K5HWParas)
    End Sub
    ''' <summary>
    ''' Handles the login step of a job. If the device is below Need_Accesslevel, the first try
    ''' sends DevicePin through RequestMode and, below level 100, asks for the mode again; the
    ''' second try drops pending edits and aborts with "Wrong PIN". At a sufficient level it
    ''' switches programming mode to Need_ProgMode_ON. If the mode already matches, it calls
    ''' SetProgrammingModeResult directly with &amp;H81, so both paths reach the same step.
    ''' </summary>
    Public Overrides Sub GetModeResult(ByVal Result As Types.e_ErrorType, ByVal Progmode As Boolean, ByVal AccessLevel As Byte, ByVal Testmode As Byte, ByVal Timeout As Byte)
        ProgMode_ON = Progmode
        Device_AccessLevel = AccessLevel
        If Device_AccessLevel < Need_Accesslevel Then
            AnzSetPin = AnzSetPin + 1
            ' The first too-low answer makes AnzSetPin 1 and sends the PIN. A second one brings it
            ' to 2, and the job gives up.
            If AnzSetPin < 2 Then
                myDataInterface.RequestMode(Me, Need_Accesslevel, &H0, DevicePin)
                If Need_Accesslevel < 100 Then myDataInterface.GetMode(Me)
            Else
                bWrongPin = True
                AnzSetPin = 0
                DropPendingEdits()
                AbortWriting("Wrong PIN")

            End If
        Else
            AnzSetPin = 0
            bWrongPin = False
            If ProgMode_ON <> Need_ProgMode_ON Then
                myDataInterface.SetProgrammingMode(Me, Need_ProgMode_ON)
            Else
                SetProgrammingModeResult(e_ErrorType.SUCCESS, &H81)
            End If

        End If

    End Sub
    ''' <summary>
    ''' Ends every list still in Writing as Abort with this message.
    ''' </summary>
    Protected Overridable Sub AbortWriting(message As String)
        If StateKdNameRW = eStatePara.Writing Then StateKdNameRW = eStatePara.Abort : MessageStateKdNameRW = message
        If StateParaRW = eStatePara.Writing Then StateParaRW = eStatePara.Abort : MessageStateParaRW = message
        If StatePINRW = eStatePara.Writing Then StatePINRW = eStatePara.Abort : MessageStatePINRW = message
        If StateHWParaRW = eStatePara.Writing Then StateHWParaRW = eStatePara.Abort : MessageStateHWParaRW = message
    End Sub
    ''' <summary>
    ''' Runs only when the device gives a short acknowledgement with a nonzero RandomValue.
    ''' clc_Random_pw then computes the password from the wanted level and that value, and
    ''' ConfirmMode sends it. ConfirmModeResult asks for the mode again, so GetModeResult checks
    ''' whether the level was reached.
    ''' </summary>
    Public Overrides Sub RequestModeResult(ByVal Result As Types.e_ErrorType, ByVal ShortAck As Boolean, ByVal RandomValue As UInt16)

        Dim pw As UInt16

        If (ShortAck = True) And (RandomValue <> 0) Then
            pw = clc_Random_pw(Need_Accesslevel, RandomValue)
            myDataInterface.ConfirmMode(Me, pw)
        Else
        End If
    End Sub
    Public Overrides Sub ConfirmModeResult(ByVal Result As Types.e_ErrorType, ByVal Data As Byte)
        myDataInterface.GetMode(Me)
    End Sub

    Public Overrides Sub DirectReadResult(ByVal Result As Types.e_ErrorType, ByVal Data() As Byte)

    End Sub
    ''' <summary>
    ''' Returns early on a Nothing array or a failed result; otherwise it shows one message box per
    ''' entry with its Cmd, Adr and Content.
    ''' </summary>
    Public Overrides Sub DirectRead_ID_Result(ByVal Result As Types.e_ErrorType, ByVal ID As UInt16, ByRef Data() As Types.clsDirectDataContent)
        Dim DirectDataContents(Data.Length - 1) As clsDirectDataContent
        If IsNothing(Data) Then Exit Sub
        If Result <> e_ErrorType.SUCCESS Then Exit Sub

        Dim i As Integer
        Dim tmp As String
        For i = 0 To Data.Length - 1
            DirectDataContents(i) = New clsDirectDataContent
        Next

        For i = 0 To Data.Length - 1
            DirectDataContents(i).Adr = 0
            DirectDataContents(i).Cmd = "R"c
            DirectDataContents(i).Content = 0
            DirectDataContents(i).Result = e_ErrorType.NORESULT
        Next
        tmp = ""
        For i = 0 To Data.Length - 1
            tmp = tmp & " Cmd: " & Data(i).Cmd.ToString
            tmp = tmp & " Adr: " & Data(i).Adr.ToString
            tmp = tmp & " Content: " & Data(i).Content.ToString
            MessageBox.Show(tmp)
            tmp = ""
        Next

    End Sub
    Public Overrides Sub DirectWrite_ID_Result(ByVal Result As Types.e_ErrorType, ByVal ID As UInt16, ByRef Data() As Types.clsDirectDataContent)

    End Sub
    Public Overrides Sub DirectWriteResult(ByVal Result As Types.e_ErrorType)

    End Sub
    Public Overrides Sub ReadInfoNumbersResult(ByVal Result As Types.e_ErrorType, ByRef Contents() As Types.clsInfoNumberContent)

    End Sub
    ''' <summary>
    ''' Routes a read answer by ID to its list through SetInfoNumberToList and advances that list's
    ''' state once TransferReady holds. A complete counter list moves the chain on: it starts the
    ''' bitmap read and sets the state to ReadingErrors. The identity answer checks the device
    ''' before a pending write goes on. An unknown ID is shown in a message box.
    ''' </summary>
    Public Overrides Sub ReadInfoNumbers_ID_Result(ByVal Result As Types.e_ErrorType, ByVal ID As UInt16, ByRef Contents() As Types.clsInfoNumberContent)
        If IsNothing(Contents) Then Exit Sub
        If Result <> e_ErrorType.SUCCESS Then Exit Sub
        Dim InfoNumberContents(Contents.Length - 1) As clsInfoNumberContent
        Dim i As Integer
        Dim tmp As String


        For i = 0 To Contents.Length - 1
            InfoNumberContents(i) = New clsInfoNumberContent
        Next

        For i = 0 To Contents.Length - 1
            InfoNumberContents(i) = Contents(i)
        Next

        Select Case ID

            Case ID_K5_Paras
                SetInfoNumberToList(K5Paras, InfoNumberContents)
                If TransferReady(K5Paras, False) Then
                    StateParaRW = eStatePara.ReadingReady
                End If
            Case ID_K5_UserStat
                SetInfoNumberToList(K5UserStat, InfoNumberContents)
                ' Statistic values count as finished only in the ReadingErrors stage of the chain.
                If StateStatCompleteUserStat = eStateStat.ReadingErrors Then
                    If TransferReady(K5UserStat, False) Then StateStatCompleteUserStat = eStateStat.ReadingErrorsReady
                End If
            Case ID_K5_Stat
                SetInfoNumberToList(K5Stat, InfoNumberContents)
                If StateStatCompleteRalravioStat = eStateStat.ReadingErrors Then
                    If TransferReady(K5Stat, False) Then StateStatCompleteRalravioStat = eStateStat.ReadingErrorsReady
                End If
            Case ID_K5_UserCounter
                SetInfoNumberToList(K5UserCounter, InfoNumberContents)
                If StateStatCompleteUserStat = eStateStat.ReadingCounter Then
                    If TransferReady(K5UserCounter, False) Then
                        StateStatCompleteUserStat = eStateStat.ReadingCounterReady
                        ' The state is set to ReadingErrors right after this call, so
                        ' ReadingCounterReady lasts only for the call itself.
                        StartReadUserStat()
                        StateStatCompleteUserStat = eStateStat.ReadingErrors
                    End If
                End If
            Case ID_K5_StatCounter
                SetInfoNumberToList(K5StatCounter, InfoNumberContents)
                If StateStatCompleteRalravioStat = eStateStat.ReadingCounter Then
                    If TransferReady(K5StatCounter, False) Then
                        StateStatCompleteRalravioStat = eStateStat.ReadingCounterReady
                        StartReadStat()
                        StateStatCompleteRalravioStat = eStateStat.ReadingErrors
                    End If
                End If
            ' History values are stored without a state change; StateHistRW follows the history
            ' stream instead.
            Case ID_K5_History
                SetInfoNumberToList(K5History, InfoNumberContents)

            Case ID_K5_PowerModulStat
                SetInfoNumberToList(K5PowerModulStat, InfoNumberContents)
            Case ID_K5_KundenName
                SetInfoNumberToList(K5KundenName, InfoNumberContents)
                If TransferReady(K5KundenName, False) Then
                    StateKdNameRW = eStatePara.ReadingReady
                End If
            Case ID_K5_PIN
                SetInfoNumberToList(K5PIN, InfoNumberContents)
                If TransferReady(K5PIN, False) Then
                    StatePINRW = eStatePara.ReadingReady
                End If
            Case ID_K5_HWParas
                SetInfoNumberToList(K5HWParas, InfoNumberContents)
                If TransferReady(K5HWParas, False) Then
                    StateHWParaRW = eStatePara.ReadingReady
                End If
            Case ID_K5_Dongle
                StateHWParaRW = eStatePara.Reading
            Case ID_K5_Identdata
                SetInfoNumberToList(K5Identdata, InfoNumberContents)
                ' After a complete identity read, a pending write goes on only for the same
                ' device. A mismatch aborts every writing list.
                If TransferReady(K5Identdata, False) Then
                    Dim bOK As Boolean
                    bOK = CheckIdentdata()
                    If (StateKdNameRW = eStatePara.Writing) Or _
                        (StateParaRW = eStatePara.Writing) Or _
                        (StatePINRW = eStatePara.Writing) Or _
                        (StateHWParaRW = eStatePara.Writing) Then
                        If bOK = False Then
                            MessageBox.Show("Different Device detected!" & vbLf & "Please read out data.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                            AbortWriting("Different Device detected!")
                        End If
                        ' The data exchange request resumes the write. Its answer comes back
                        ' through DataExchangeResult, which runs the COM access check.
                        If bOK Then RequestStatusFrame()
                    End If
                End If
            Case ID_K5_P40
                P40_Klappe = ((InfoNumberContents(0).Content = 1) Or (InfoNumberContents(0).Content = 2))

            Case Else
                tmp = Result.ToString & " " & ID.ToString
                For i = 0 To Contents.Length - 1
                    tmp = tmp & " InfoNr: " & InfoNumberContents(i).InfoNumber.ToString
                    tmp = tmp & " Content: " & InfoNumberContents(i).Content.ToString
                Next
                MessageBox.Show(tmp)
        End Select

    End Sub
    Public Overrides Sub WriteInfoNumbersResult(ByVal Result As Types.e_ErrorType, ByRef Contents() As Types.clsInfoNumberContent)

    End Sub
    ''' <summary>
    ''' Handles a write answer. A failed telegram, or the first item whose Result isn't SUCCESS, is
    ''' shown and stops the sequence. For parameters, HW parameters and PIN, a complete list
    ''' triggers checksum service &amp;H8004, with Para1 3 for parameters and PIN and Para1 1 for
    ''' HW. A complete name list updates Identification.Geraetename and leaves programming mode
    ''' without a checksum. The checksum writes under IDs 20 and 21 trigger service &amp;H8006.
    ''' </summary>
    Public Overrides Sub WriteInfoNumbers_ID_Result(ByVal Result As Types.e_ErrorType, ByVal ID As UInt16, ByRef Contents() As Types.clsInfoNumberContent)
        Dim InfoNumberContents() As clsInfoNumberContent
        Dim i As Integer
        Dim tmp As String
        Dim DatenOk As Boolean = True

        If (IsNothing(Contents)) Or (Result <> e_ErrorType.SUCCESS) Then
            MessageBox.Show("Error Tel: " & Result.ToString)
            Exit Sub
        End If

        ReDim InfoNumberContents(Contents.Length - 1)
        For i = 0 To Contents.Length - 1
            InfoNumberContents(i) = New clsInfoNumberContent
        Next

        For i = 0 To Contents.Length - 1
            InfoNumberContents(i) = Contents(i)
            If InfoNumberContents(i).Result <> e_ErrorType.SUCCESS Then
                DatenOk = False
                Exit For
            End If
        Next

        If Not DatenOk Then
            ' i still points at the failed item, because the loop exited there.
            MessageBox.Show("Error Tel: " & InfoNumberContents(i).Result.ToString)
            Exit Sub
        End If


        Select Case ID
            Case ID_K5_Paras
                SetInfoNumberToList(K5Paras, InfoNumberContents)
                If TransferReady(K5Paras, True) Then
                    myDataInterface.ServiceK8Request(Me, &H4, &H8004, &H3, &H0)
                End If
            Case ID_K5_HWParas
                SetInfoNumberToList(K5HWParas, InfoNumberContents)
                If TransferReady(K5HWParas, True) Then
                    myDataInterface.ServiceK8Request(Me, &H4, &H8004, &H1, &H0)
                End If
            Case ID_K5_UserStat
                SetInfoNumberToList(K5UserStat, InfoNumberContents)
            Case ID_K5_Stat
                SetInfoNumberToList(K5Stat, InfoNumberContents)
            Case ID_K5_UserCounter
                SetInfoNumberToList(K5UserCounter, InfoNumberContents)
            Case ID_K5_StatCounter
                SetInfoNumberToList(K5StatCounter, InfoNumberContents)
            Case ID_K5_History
                SetInfoNumberToList(K5History, InfoNumberContents)
            Case ID_K5_PowerModulStat
                SetInfoNumberToList(K5PowerModulStat, InfoNumberContents)
            Case ID_K5_KundenName
                SetInfoNumberToList(K5KundenName, InfoNumberContents)
                If TransferReady(K5KundenName, True) Then
                    Identification.Geraetename = GetKdName()
                    Need_ProgMode_ON = False
                    Need_Accesslevel = 0
                    myDataInterface.SetProgrammingMode(Me, Need_ProgMode_ON)
                End If
            Case &H14                                            'ID_K5_Paras_CRC
                myDataInterface.ServiceK8Request(Me, &H4, &H8006, &H3, &H0)
            Case ID_K5_PIN
                SetInfoNumberToList(K5PIN, InfoNumberContents)
                If TransferReady(K5PIN, True) Then
                    myDataInterface.ServiceK8Request(Me, &H4, &H8004, &H3, &H0)
                End If
            Case ID_K5_HWParas_CRC
                myDataInterface.ServiceK8Request(Me, &H4, &H8006, &H1, &H0)

            ' The answer to the Key_UserID write sent before the HW parameters keeps StateHWParaRW
            ' at Writing.
            Case &H0C                                            'ID_K5_Dongle
                StateHWParaRW = eStatePara.Writing
            Case Else
                tmp = Result.ToString & " " & ID.ToString
                For i = 0 To Contents.Length - 1
                    tmp = tmp & " InfoNr: " & InfoNumberContents(i).InfoNumber.ToString
                    tmp = tmp & " Content: " & InfoNumberContents(i).Content.ToString
                Next
                MessageBox.Show(tmp)
        End Select

    End Sub
    Public Overrides Sub ServiceRequestResult(ByVal Result As Types.e_ErrorType, ByVal Data1 As Byte, ByVal Data2 As Byte)

    End Sub
    ''' <summary>
    ''' Handles the answers of the checksum and reset services by TelType and Cmd; each answer with
    ''' Data1 0 finishes its step. While &amp;H8004 or &amp;H8006 answers with Data1 1, the request
    ''' is sent again with last argument 1; for &amp;H8006, Data1 &amp;H82 sends it again with 0. A
    ''' finished &amp;H8004 writes a checksum derived from the returned word, and a finished
    ''' &amp;H8006 leaves programming mode. Finished resets &amp;HB52 and &amp;HB65 mark their state
    ''' WritingReady and call RequestMode with level 0.
    ''' </summary>
    Public Overrides Sub ServiceRequestResponseResult(ByVal Result As Types.e_ErrorType, ByVal TelType As Byte, ByVal Cmd As UInt16, ByVal Para1 As Byte, ByVal Para2 As Byte, ByVal Data1 As Byte, ByVal Data2 As Byte, ByVal Data3 As Byte)
        Dim CRC16 As UInt16
        Dim Invert As Byte

        If Result <> e_ErrorType.SUCCESS Then Exit Sub


        If (TelType = &H84) And (Cmd = &H8004) Then
            If Data1 = 1 Then
                myDataInterface.ServiceK8Request(Me, &H4, &H8004, Para1, &H1)
            End If
            If Data1 = 0 Then
                Invert = 255 - Data2
                ' The checksum is 65535 minus the big-endian word Data2:Data3, so &H12, &H34 give
                ' 65535 − 4660 = 60875.
                CRC16 = 65535 - (Data2 * 256 + Data3)
                Dim InfoNumberContents(0) As clsInfoNumberContent
                InfoNumberContents(0) = New clsInfoNumberContent
                InfoNumberContents(0).Content = CRC16
                InfoNumberContents(0).Result = e_ErrorType.NORESULT
                ' Para1 3 writes info number &HC51 under ID 20, and Para1 1 writes &HC67 under ID
                ' 21. The answer continues in WriteInfoNumbers_ID_Result.
                Select Case Para1
                    Case 3
                        InfoNumberContents(0).InfoNumber = &HC51
                        myDataInterface.WriteInfoNumbers_ID(Me, ID_K5_Paras_CRC, InfoNumberContents)
                    Case 1
                        InfoNumberContents(0).InfoNumber = &HC67
                        myDataInterface.WriteInfoNumbers_ID(Me, ID_K5_HWParas_CRC, InfoNumberContents)
                    Case Else
                        MessageBox.Show("Invalid interval request!")
                End Select
            End If
        End If
        If (TelType = &H84) And (Cmd = &H8006) Then
            If Data1 = &H82 Then
                myDataInterface.ServiceK8Request(Me, &H4, &H8006, Para1, &H0)
            End If
            If Data1 = 1 Then
                myDataInterface.ServiceK8Request(Me, &H4, &H8006, Para1, &H1)
            End If
            If Data1 = 0 Then
                Need_ProgMode_ON = False
                Need_Accesslevel = 0
                myDataInterface.SetProgrammingMode(Me, Need_ProgMode_ON)
            End If
        End If
        If (TelType = &H80) And (Cmd = &HB52) Then
            If Data1 = 1 Then
                myDataInterface.ServiceK8Request(Me, &H0, &HB52, Para1, &H1)     'State reset user statistic
            End If
            If Data1 = 0 Then
                StateUserStatRW = eStatePara.WritingReady
                MessageStateUserStaRW = "Reset Statistics successfull"
                myDataInterface.RequestMode(Me, &H0, &H0, 0)
            End If
        End If
        If (TelType = &H80) And (Cmd = &HB65) Then
            If Data1 = 1 Then
                myDataInterface.ServiceK8Request(Me, &H0, &HB65, Para1, &H1) 'State reset externer Speicher (History)
            End If
            If Data1 = 0 Then
                StateHistRW = eStatePara.WritingReady
                MessageStateHistRW = "Reset History successfull"
                For i = 0 To K9_Hist_Stream.Length - 1
                    K9_Hist_Stream(i).clear()
                Next
                myDataInterface.RequestMode(Me, &H0, &H0, 0)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Returns the ready flag of the counter stream for ID 12 or 13; any other ID gives False.
    ''' </summary>
    Public Overridable Function GetK9_Counter_Stream_Status(ByVal StreamID As UInt16) As Boolean
        Select Case StreamID
            Case ID_K5_Dongle
                GetK9_Counter_Stream_Status = Counter_stream_ready
            Case 13
                GetK9_Counter_Stream_Status = CustomCounter_stream_ready
            Case Else
                GetK9_Counter_Stream_Status = False
        End Select
    End Function
    ''' <summary>
    ''' Assembles the bytes little-endian: LB, MB, HB, HHB = &amp;H01, &amp;H02, &amp;H03, &amp;H04
    ''' give &amp;H04030201.
    ''' </summary>
    Public Function clc4ByteToUINT32(ByVal LB As Byte, ByVal MB As Byte, ByVal HB As Byte, ByVal HHB As Byte) As UInt32
        Dim val As UInt32

        val = CUInt(HHB) << 24
        val = val + (CUInt(HB) << 16)
        val = val + (CUInt(MB) << 8)
        val = val + LB

        Return val
    End Function
    ''' <summary>
    ''' Decides whether a counter info number from the stream is added to a list. The listed numbers
    ''' depend on Identification.HWVariante containing "580" or "565", or on the value of HW item
    ''' 3828; any other number is added. When K5HWParas is Nothing, the 3828 cases stay True. When
    ''' item 3828 is missing, GetValue returns 32768 and those cases give False.
    ''' </summary>
    Protected Overridable Function DynamicCounter(ByVal Infonummer As UInt16) As Boolean
        DynamicCounter = True
        Select Case Infonummer
            Case 3472, 3473, 3772, 3773
                DynamicCounter = Identification.HWVariante.Contains("580")
            Case 3478, 3479, 3778, 3779
                DynamicCounter = Identification.HWVariante.Contains("580")
            Case 3466, 3467, 3766, 3767
                DynamicCounter = Identification.HWVariante.Contains("580")
            Case 4350, 4351, 4352, 4353
                DynamicCounter = Identification.HWVariante.Contains("565")
            Case 4251, 4252, 4253, 4254, 4255, 4256
                DynamicCounter = Identification.HWVariante.Contains("580")
            Case 3474, 3475, 3774, 3775
                If Not IsNothing(K5HWParas) Then DynamicCounter = K5HWParas.GetValue(3828) = 3
            Case 3846, 3847, 3848, 3849, 3914, 3915
                If Not IsNothing(K5HWParas) Then DynamicCounter = (K5HWParas.GetValue(3828) = 1) Or (K5HWParas.GetValue(3828) = 2)
            Case 3850, 3851, 3852, 3853
                If Not IsNothing(K5HWParas) Then DynamicCounter = (K5HWParas.GetValue(3828) = 1) Or (K5HWParas.GetValue(3828) = 2)
            Case 3854, 3855, 3856, 3857
                If Not IsNothing(K5HWParas) Then DynamicCounter = (K5HWParas.GetValue(3828) = 1) Or (K5HWParas.GetValue(3828) = 2)
            Case 3834, 3835, 3836, 3837, 3908, 3909
                If Not IsNothing(K5HWParas) Then DynamicCounter = ((K5HWParas.GetValue(3828) = 1) Or (K5HWParas.GetValue(3828) = 2)) And _
                     Not Identification.HWVariante.Contains("565")
        End Select
        Return DynamicCounter

    End Function


    ''' <summary>
    ''' Handles stream blocks by ID. ID 4 fills history records, IDs 12 and 13 grow the counter
    ''' lists, and ID 3 turns a bitmap into statistic info numbers. A block that reaches the end
    ''' offset starts the next stage of the matching chain.
    ''' </summary>
    Public Overrides Sub ReadK9_1_ResponseResult(ByVal Result As Types.e_ErrorType, ByVal ID As UInt16, ByVal offset As UInt16, ByVal Data() As Byte)
        Dim i As UInt16

        If Result <> e_ErrorType.SUCCESS Then Exit Sub

        If ID = 4 Then

            ' Each history record takes 20 bytes, so offset 40 fills record 2. A shorter block
            ' leaves the record invalid.
            i = offset \ &H14
            If Data.Length >= 20 Then
                K9_Hist_Stream(i).Input = clc4ByteToUINT32(CType(Data(0), Byte), CType(Data(1), Byte), CType(Data(2), Byte), CType(Data(3), Byte))
                K9_Hist_Stream(i).uError = clc4ByteToUINT32(CType(Data(4), Byte), CType(Data(5), Byte), CType(Data(6), Byte), CType(Data(7), Byte))
                K9_Hist_Stream(i).Diag = clc4ByteToUINT32(CType(Data(8), Byte), CType(Data(9), Byte), CType(Data(10), Byte), CType(Data(11), Byte))
                K9_Hist_Stream(i).Std = clc4ByteToUINT32(CType(Data(12), Byte), CType(Data(13), Byte), CType(Data(14), Byte), CType(Data(15), Byte))
                ' ECode_L is little-endian, unlike the words of the status frame: Data(16) = &H34
                ' and Data(17) = &H12 give &H1234.
                K9_Hist_Stream(i).ECode_L = CType(Data(16) + (256 * Data(17)), UInt16)
                K9_Hist_Stream(i).ECode_s = CType(Data(18), Byte)
                K9_Hist_Stream(i).uStep = CType(Data(19), Byte)
                K9_Hist_Stream(i).valid = True
            End If
            ' Checked after every block, so StateHistRW turns ReadingReady with the last missing
            ' record, whatever the order in which the records arrive.
            If GetK9_Hist_Stream_Status() Then StateHistRW = eStatePara.ReadingReady
        End If

        If ID = ID_K5_Dongle Then
            ' Each 4-byte block holds two little-endian info numbers: bytes &HB0, &H0D, &HB1, &H0D
            ' give 3504 and 3505. Each number is added only if DynamicCounter allows it, and
            ' AddViewItem adds no duplicates.
            i = offset \ &H4
            If Data.Length >= 4 Then
                If DynamicCounter(CType(Data(0) + 256 * Data(1), UInt16)) Then K5StatCounter.AddViewItem(CType(Data(0) + 256 * Data(1), UInt16), 2, 1, 0, 0, 65535, 5, 0)
                If DynamicCounter(CType(Data(2) + 256 * Data(3), UInt16)) Then K5StatCounter.AddViewItem(CType(Data(2) + 256 * Data(3), UInt16), 2, 1, 0, 0, 65535, 5, 0)
            End If
            ' Offset 96 (24 blocks of 4 bytes) ends the stream. If the complete read was waiting
            ' in StreamingCounter, the counter values are read next.
            If offset >= 24 * 4 Then
                Counter_stream_ready = True
                If StateStatCompleteRalravioStat = clsDeviceBCU560.eStateStat.StreamingCounter Then
                    StartReadStatCounter()
                    StateStatCompleteRalravioStat = clsDeviceBCU560.eStateStat.ReadingCounter
                End If
            End If
        End If


        ' Stream 13 works the same way for K5UserCounter and the user statistics chain.
        If ID = 13 Then
            i = offset \ &H4
            If Data.Length >= 4 Then
                If DynamicCounter(CType(Data(0) + 256 * Data(1), UInt16)) Then K5UserCounter.AddViewItem(CType(Data(0) + 256 * Data(1), UInt16), 2, 1, 0, 0, 65535, 5, 0)
                If DynamicCounter(CType(Data(2) + 256 * Data(3), UInt16)) Then K5UserCounter.AddViewItem(CType(Data(2) + 256 * Data(3), UInt16), 2, 1, 0, 0, 65535, 5, 0)
            End If
            If offset >= 24 * 4 Then
                CustomCounter_stream_ready = True
                If StateStatCompleteUserStat = clsDeviceBCU560.eStateStat.StreamingCounter Then
                    StartReadUserCounter()
                    StateStatCompleteUserStat = clsDeviceBCU560.eStateStat.ReadingCounter
                End If
            End If
        End If
        If (ID = 3) Then
            Dim startnr As Integer

            Dim tmp1, tmp2 As Integer
            Dim number As Integer
            Dim anz As Integer

            ' Each bitmap byte covers 8 numbers, so a block at byte offset offset starts at 8 ×
            ' offset. Bit b of byte k gives base + 8 × offset + 8 × k + b + 1: offset 2, byte 1,
            ' bit 3 gives 3228 for K5Stat and 3528 for K5UserStat.
            startnr = 8 * offset
            If CustomStat_stream = True Then
                anz = Data.Length - 1
                For tmp1 = 0 To anz
                    For tmp2 = 0 To 7
                        If Data(tmp1) And (1 << tmp2) Then
                            number = 3500 + startnr + tmp1 * 8 + (tmp2 + 1)
                            K5UserStat.AddViewItem(number, 2, 1, 0, 0, 65535, 5, 0)
                        End If
                    Next tmp2
                Next tmp1
                ' Offset 20 or above ends the bitmap. A non-empty list is then read under ID 2,
                ' which ReadInfoNumbers_ID_Result routes to K5UserStat.
                If (offset >= 20) Then
                    CustomStat_stream = False
                    If K5UserStat.getanz > 0 Then StartReadInfoNrList(K5UserStat, 2, "Error in StartReadUserStat")
                End If
            End If
            If Stat_stream = True Then
                anz = Data.Length - 1
                For tmp1 = 0 To anz
                    For tmp2 = 0 To 7
                        If Data(tmp1) And (1 << tmp2) Then
                            number = 3200 + startnr + tmp1 * 8 + (tmp2 + 1)
                            K5Stat.AddViewItem(number, 2, 1, 0, 0, 65535, 5, 0)
                        End If
                    Next tmp2
                Next tmp1
                ' K5Stat is read under ID 3, which ReadInfoNumbers_ID_Result routes to K5Stat.
                If (offset >= 20) Then
                    Stat_stream = False
                    If K5Stat.getanz > 0 Then StartReadInfoNrList(K5Stat, 3, "Error in StartReadStat")
                End If
            End If
        End If
    End Sub
    Public Overrides Sub IdentResult(ByVal Result As Types.e_ErrorType, ByVal IdentData As clsIdentifikation)
    End Sub
End Class
