Imports System.IO
Imports PrideToInterfaces
Imports PrideToInterfaces.Types
''' <summary>
''' The nested classes are the containers, the fields after them hold one instance per data block,
''' and the Overrides near the end are the entry points through which the data interface delivers
''' results, so most state changes happen in those callbacks rather than in the Start methods.
''' </summary>
Public Class clsDeviceUVC
    Inherits clsBaseDevice
    ''' <summary>
    ''' Slot counts used by LoadContent: K5Paras is sized to AnzParas entries and K5HWParas to
    ''' AnzHWParas, so a file section with more lines than that keeps only its first lines.
    ''' </summary>
    Public Const AnzParas As Integer = 1
    Public Const AnzUserStat As Integer = 100
    Public Const AnzStat As Integer = 100
    Public Const AnzHistory As Integer = 2
    Public Const AnzHWParas As Integer = 2
    Public Const AnzMaxParas As Integer = 3
    Enum eStateLogger
        NONE
        START
        LOGGING
        SHUTOFF
        SUSPENDED
        STORE
    End Enum
    ''' <summary>
    ''' One decoded live frame, filled by DataExchangeResult; DataValid is False while a frame is
    ''' decoded and after a failed or short one, so readers should check it before using the other
    ''' fields.
    ''' </summary>
    Class clsK1Data
        Public DataValid As Boolean
        Public Netzspannung As UShort
        Public StatusGeraet As Byte
        Public StatusBetrieb As Byte
        Public Temperature As Short
        Public FCode As UShort
        Public Inputs As Byte
        Public Outputs As Byte
        Public UV_Signal As Byte
        Public UV_Strom As Byte
        Public AusgangLEDBetrieb As Byte
        Public AusgangLEDFlamme As Byte
        Public AusgangLEDStoerung As Byte


        Public stringContainer As New List(Of String)
        Public _Filename As String
        ''' <summary>
        ''' Target path to which DataExchangeResult copies the temporary log file when writeToFile
        ''' reaches 5; it has to be set before that step runs.
        ''' </summary>
        Public Property Filename As String
            Get
                Return _Filename
            End Get
            Set(value As String)
                _Filename = value
            End Set
        End Property
    End Class
    ''' <summary>
    ''' One 20-byte history record decoded from stream &amp;H4 in ReadK9_1_ResponseResult; valid
    ''' turns True when its record arrives, and GetK9_Hist_Stream_Status needs every record valid.
    ''' </summary>
    Class clsK9_Hist_Stream
        Public Input As UInteger
        Public uError As UInteger
        Public Diag As UInteger
        Public Std As UInteger
        Public ECode_L As UShort
        Public ECode_s As Byte
        Public uStep As Byte
        Public valid As Boolean
        Sub New()
        End Sub
    End Class
    ''' <summary>
    ''' One 18-byte event record from stream &amp;H17, filled field by field from little-endian
    ''' bytes in ReadK9_1_ResponseResult; StartStreamEvent zeroes all fields and clears valid before
    ''' each run.
    ''' </summary>
    Class clsK9_EventStatStream
        Public sTime As UInt32
        Public sEvent As UShort
        Public sTemperature As UShort
        Public sVoltage As UShort
        Public sOperationgState As UShort
        Public sLongErrorCode As UShort
        Public sShortErrorCode As UShort
        Public sFlameIntensity As UShort
        Public valid As Boolean
        Sub New()
        End Sub
    End Class
    ''' <summary>
    ''' Progress of a read or write job: Start methods set Reading or Writing, or Abort when the
    ''' request could not be sent, and the result callbacks move the job on to ReadingReady or
    ''' WritingReady.
    ''' </summary>
    Enum eStatePara
        None
        Reading
        Writing
        Reset
        Abort
        ReadingReady
        WritingReady
    End Enum
    ''' <summary>
    ''' Progress of a statistic part: Streaming* while its info-number list is built from a K9
    ''' stream, Reading* while the values of that list are read, and the *Ready values once a step
    ''' completes; StartReadComplete* and the callbacks move between them.
    ''' </summary>
    Enum eStateStat
        None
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
    ''' Binds one info number to a WinForms TextBox and Label plus its caption text;
    ''' clsListEditVisuItems looks items up by Infonumber.
    ''' </summary>
    Class clsEditVisuItem
        Public Infonumber As UShort = 0
        Public Edit As New TextBox
        Public Label As New Label
        Public Text As String = ""
        Sub New()

        End Sub
    End Class
    ''' <summary>
    ''' Grows one slot at a time and keeps an empty trailing slot: AddItem fills the last slot and
    ''' then enlarges the array, so GetAnz counts that spare slot and the lookups by info number
    ''' stop at GetAnz() - 2.
    ''' </summary>
    Class clsListEditVisuItems
        ''' <summary>
        ''' Starts with one empty slot (upper bound 0), which the first AddItem fills.
        ''' </summary>
        Public EditVisuItems(0) As clsEditVisuItem

        ''' <summary>
        ''' Linear search that skips empty slots and stops at the first match.
        ''' </summary>
        Public Function ItemAvail(iInfoNr As UShort) As Boolean
            Dim aAvail As Boolean = False
            Dim i As UShort
            For i = 0 To (EditVisuItems.Length - 1)
                If Not IsNothing(EditVisuItems(i)) Then
                    If EditVisuItems(i).Infonumber = iInfoNr Then
                        aAvail = True
                        Exit For
                    End If
                End If
            Next
            Return aAvail
        End Function

        ''' <summary>
        ''' Array length including the empty trailing slot, so after three AddItem calls it returns
        ''' 4.
        ''' </summary>
        Public Function GetAnz() As UShort
            Dim anz As UShort
            anz = EditVisuItems.Length
            Return anz
        End Function

        ''' <summary>
        ''' Counts only filled items with a non-empty Text and a nonzero Infonumber; items cleared
        ''' by FreeItems have Text Nothing, which VB compares equal to "", so they drop out of the
        ''' count.
        ''' </summary>
        Public Function GetVisibleAnz() As UShort
            Dim anz As UShort = 0
            Dim i As UShort
            For i = 0 To (EditVisuItems.Length - 1)
                If Not IsNothing(EditVisuItems(i)) Then
                    If EditVisuItems(i).Text <> "" And EditVisuItems(i).Infonumber <> 0 Then
                        anz += 1
                    End If
                End If
            Next
            Return anz
        End Function

        ''' <summary>
        ''' Writes into the spare last slot and then grows the array by one: with length 1 the item
        ''' goes to index 0, and ReDim Preserve to upper bound 1 makes the length 2, restoring the
        ''' empty trailing slot. Duplicate info numbers are not checked, so the lookups find the
        ''' earlier one.
        ''' </summary>
        Public Sub AddItem(iInfoNr As UShort, aText As String)
            Dim anz As UShort = GetAnz()
            Dim NewI As UShort = anz - 1
            EditVisuItems(NewI) = New clsEditVisuItem
            EditVisuItems(NewI).Infonumber = iInfoNr
            EditVisuItems(NewI).Text = aText
            ReDim Preserve EditVisuItems(GetAnz())
        End Sub

        ''' <summary>
        ''' Finds the first item with the number, leaving out the trailing spare slot, and puts the
        ''' value into its TextBox through VB's implicit Double-to-String conversion; an unknown
        ''' number changes nothing.
        ''' </summary>
        Public Sub SetEdit(iInfoNr As UShort, aValue As Double)
            Dim i As Integer
            For i = 0 To GetAnz() - 2
                If EditVisuItems(i).Infonumber = iInfoNr Then
                    EditVisuItems(i).Edit.Text = aValue
                    Exit For
                End If
            Next
        End Sub

        ''' <summary>
        ''' Same lookup as SetEdit, but sets the label caption instead.
        ''' </summary>
        Public Sub SetLabel(iInfoNr As UShort, aText As String)
            Dim i As Integer
            For i = 0 To GetAnz() - 2
                If EditVisuItems(i).Infonumber = iInfoNr Then
                    EditVisuItems(i).Label.Text = aText
                    Exit For
                End If
            Next
        End Sub

        ''' <summary>
        ''' Releases the controls and resets each item's fields but keeps the slots and the array
        ''' length, so GetAnz is unchanged and every item keeps its position.
        ''' </summary>
        Public Sub FreeItems()
            Dim i As UShort
            For i = 0 To EditVisuItems.Length - 1
                If Not IsNothing(EditVisuItems(i)) Then
                    EditVisuItems(i).Edit = Nothing
                    EditVisuItems(i).Label = Nothing
                    EditVisuItems(i).Text = Nothing
                    EditVisuItems(i).Infonumber = 0
                End If
            Next
        End Sub

        ''' <summary>
        ''' Only the upper bound is checked; the index must be non-negative and its slot must still
        ''' hold its controls.
        ''' </summary>
        Public Sub VisibleItem(ndx As Integer, bVisible As Boolean)
            If ndx <= EditVisuItems.Length - 1 Then
                EditVisuItems(ndx).Edit.Visible = bVisible
                EditVisuItems(ndx).Label.Visible = bVisible
            End If
        End Sub

        ''' <summary>
        ''' Returns the slot index of the first item with the number, or -1 when none matches; the
        ''' trailing spare slot is never returned.
        ''' </summary>
        Public Function GetItemNdx(iInfoNr As UShort) As Integer
            Dim ndx As Integer = -1
            Dim i As Integer
            For i = 0 To GetAnz() - 2
                If EditVisuItems(i).Infonumber = iInfoNr Then
                    ndx = i
                    Exit For
                End If
            Next
            Return ndx
        End Function

        ''' <summary>
        ''' Returns the label caption at the index, or "unknown!" when the index lies past the end
        ''' or the slot is empty.
        ''' </summary>
        Public Function GetIndexText(ndx As Integer) As String
            Dim aText As String
            If ndx <= EditVisuItems.Length - 1 Then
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
        ''' <summary>
        ''' An index past the end or an empty slot is ignored without a message.
        ''' </summary>
        Public Sub SetIndexText(ndx As Integer, Text As String)
            If ndx <= EditVisuItems.Length - 1 Then
                If Not IsNothing(EditVisuItems(ndx)) Then
                    EditVisuItems(ndx).Label.Text = Text
                End If
            End If
        End Sub
    End Class
    ''' <summary>
    ''' A block of info numbers, each held by a clsViewItemInfonumber with its raw bus value
    ''' (Busdata), scaled value (Userdata = converted Busdata * Gain + Offset), pending value
    ''' (Writedata) and file value (ProjectData). The value 32768 marks "no value" in Busdata,
    ''' Userdata and Writedata, and an InfoNumber of 0 marks a free slot. Lookups go by InfoNumber
    ''' and the first match wins.
    ''' </summary>
    Class clsListInfonumbers
        ''' <summary>
        ''' Set by LoadContent once file values were stored; CompareMyContent only compares lists
        ''' with this flag.
        ''' </summary>
        Public ProjectdataLoaded As Boolean = False
        Public ViewItemInfonumber() As clsViewItemInfonumber
        ''' <summary>
        ''' Returns Userdata of the first entry with the number, or 32768 when the number is not in
        ''' the list, which CheckIdentdata tests for.
        ''' </summary>
        Public Function GetValue(aInfoNr As UShort) As Double
            Dim i As Integer
            Dim aValue As Double = 32768
            For i = 0 To ViewItemInfonumber.Length - 1
                If ViewItemInfonumber(i).InfoNumber = aInfoNr Then
                    aValue = ViewItemInfonumber(i).Userdata
                    Exit For
                End If
            Next
            Return aValue
        End Function
        ''' <summary>
        ''' Index of the first matching entry, or -1 when the number is not listed.
        ''' </summary>
        Public Function GetIndex(aInfoNr As UShort) As Integer
            Dim i As Integer
            Dim aIndex As Integer = -1
            For i = 0 To ViewItemInfonumber.Length - 1
                If ViewItemInfonumber(i).InfoNumber = aInfoNr Then
                    aIndex = i
                    Exit For
                End If
            Next
            Return aIndex
        End Function
        ''' <summary>
        ''' Reverses the scaling: Writedata = (value - Offset) / Gain, converted to UShort with VB
        ''' rounding, so 12.5 with Gain 0.5 and Offset 0 gives 25. A result outside 0..65535, such
        ''' as a negative one, raises an overflow that ends in the message box and leaves Writedata
        ''' as it was.
        ''' </summary>
        Public Sub ConvertToWritedata(aInfoNr As UShort, value As Double)
            Dim i As Integer
            For i = 0 To ViewItemInfonumber.Length - 1
                If ViewItemInfonumber(i).InfoNumber = aInfoNr Then
                    Dim aBusdata As UShort
                    Try
                        aBusdata = (value - ViewItemInfonumber(i).Offset) / ViewItemInfonumber(i).Gain
                        ViewItemInfonumber(i).Writedata = aBusdata
                    Catch ex As Exception
                        MessageBox.Show("Error ConvertToWritedata: " & aInfoNr.ToString())
                    End Try
                    Exit For
                End If
            Next
        End Sub
        ''' <summary>
        ''' Returns True for an unknown number; only a known entry whose value lies outside
        ''' Minlimit..Maxlimit gives False, after showing the limits, and values equal to a limit
        ''' are accepted.
        ''' </summary>
        Public Function ValidateUserData(aInfoNr As UShort, value As Double) As Boolean
            Dim i As Integer
            Dim bValid As Boolean = True
            For i = 0 To ViewItemInfonumber.Length - 1
                With ViewItemInfonumber(i)
                    If .InfoNumber = aInfoNr Then
                        If value < .Minlimit Or value > .Maxlimit Then
                            MessageBox.Show("Value out of limits! [" & .Minlimit.ToString & "..." & .Maxlimit.ToString & "]")
                            bValid = False
                        End If
                        Exit For
                    End If
                End With
            Next
            Return bValid
        End Function
        ''' <summary>
        ''' Turns a raw 16-bit word into an integer by type: 0 keeps the low byte (&amp;H1234 gives
        ''' 52), 1 reads the low byte as signed (200 gives -56), 2 keeps the word unsigned, 3 reads
        ''' it as signed 16-bit (65535 gives -1), and any other type is treated like 2.
        ''' </summary>
        Public Function ConvertDataType(aContent As UShort, aDataType As Byte) As Integer
            Dim aData As Integer
            Select Case aDataType
                Case 0
                    aContent = aContent And 255
                    aData = aContent
                Case 1
                    aData = aContent And 255
                    If aData > 127 Then aData -= 256
                Case 2
                    aData = aContent
                Case 3
                    aData = aContent
                    If aData > 32767 Then aData -= 65536
                Case Else
                    aData = aContent
            End Select
            Return aData
        End Function
        ''' <summary>
        ''' Updates the first entry with the number, recomputing Userdata if it already holds valid
        ''' bus data, otherwise claims the first free slot (InfoNumber 0) and resets its values to
        ''' 32768. Empty array slots get new objects on the way. When nothing matches and no slot is
        ''' free, nothing changes; unlike AddViewItem, the list never grows here.
        ''' </summary>
        Public Sub InitViewItem(ndx As Integer, aInfoNr As UShort, aDataType As Byte, aGain As Double, aOffset As Double, aMinlimit As Double, aMaxlimit As Double, aVisuPara1 As UShort, aVisuPara2 As UShort)
            Dim i, aData As Integer
            Dim bFound As Boolean = False
            For i = 0 To ViewItemInfonumber.Length - 1
                If IsNothing(ViewItemInfonumber(i)) Then
                    ViewItemInfonumber(i) = New clsViewItemInfonumber
                End If
                If ViewItemInfonumber(i).InfoNumber = aInfoNr Then
                    bFound = True
                    ViewItemInfonumber(i).DataType = aDataType
                    ViewItemInfonumber(i).Gain = aGain
                    ViewItemInfonumber(i).Offset = aOffset
                    ViewItemInfonumber(i).Minlimit = aMinlimit
                    ViewItemInfonumber(i).Maxlimit = aMaxlimit
                    ViewItemInfonumber(i).VisuPara1 = aVisuPara1
                    ViewItemInfonumber(i).VisuPara2 = aVisuPara2
                    ' Only valid bus data is rescaled, so an entry still holding 32768 keeps its
                    ' old Userdata.
                    If ViewItemInfonumber(i).DataValid Then
                        aData = ConvertDataType(ViewItemInfonumber(i).Busdata, aDataType)
                        ViewItemInfonumber(i).Userdata = aData * aGain + aOffset
                    End If
                    Exit For
                End If
            Next
            If Not bFound Then
                For i = 0 To ViewItemInfonumber.Length - 1
                    If ViewItemInfonumber(i).InfoNumber = 0 Then
                        ViewItemInfonumber(i).InfoNumber = aInfoNr
                        ViewItemInfonumber(i).DataType = aDataType
                        ViewItemInfonumber(i).Gain = aGain
                        ViewItemInfonumber(i).Offset = aOffset
                        ViewItemInfonumber(i).Minlimit = aMinlimit
                        ViewItemInfonumber(i).Maxlimit = aMaxlimit
                        ViewItemInfonumber(i).VisuPara1 = aVisuPara1
                        ViewItemInfonumber(i).VisuPara2 = aVisuPara2
                        ViewItemInfonumber(i).Userdata = 32768D
                        ViewItemInfonumber(i).DataValid = False
                        ViewItemInfonumber(i).Writedata = 32768
                        ViewItemInfonumber(i).Busdata = 32768
                        Exit For
                    End If
                Next
            End If
        End Sub

        Public Sub AddEventItem(ByRef eventStream As Object)
        End Sub

        ''' <summary>
        ''' Like InitViewItem, but an unknown number is appended by enlarging the array by one. The
        ''' stream decoders call this for every info number they find, so a number reported twice
        ''' updates the existing entry instead of adding a duplicate.
        ''' </summary>
        Public Sub AddViewItem(aInfoNr As UShort, aDataType As Byte, aGain As Double, aOffset As Double, aMinlimit As Double, aMaxlimit As Double, aVisuPara1 As UShort, aVisuPara2 As UShort)
            Dim i, aData As Integer
            Dim bFound As Boolean = False
            For i = 0 To ViewItemInfonumber.Length - 1 'Check if aInfoNr is already in the list
                If ViewItemInfonumber(i).InfoNumber = aInfoNr Then
                    bFound = True
                    ViewItemInfonumber(i).DataType = aDataType
                    ViewItemInfonumber(i).Gain = aGain
                    ViewItemInfonumber(i).Offset = aOffset
                    ViewItemInfonumber(i).Minlimit = aMinlimit
                    ViewItemInfonumber(i).Maxlimit = aMaxlimit
                    ViewItemInfonumber(i).VisuPara1 = aVisuPara1
                    ViewItemInfonumber(i).VisuPara2 = aVisuPara2
                    If ViewItemInfonumber(i).DataValid Then
                        aData = ConvertDataType(ViewItemInfonumber(i).Busdata, aDataType)
                        ViewItemInfonumber(i).Userdata = aData * aGain + aOffset
                    End If
                    Exit For
                End If
            Next
            If Not bFound Then 'if it wasn't in the list
                ' The current length becomes the new upper bound, so ReDim Preserve adds exactly
                ' one slot: a list of 3 entries becomes 4 with the new entry at index 3.
                i = ViewItemInfonumber.Length() 'add an empty InfoNumberItem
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
                ViewItemInfonumber(i).Userdata = 32768D
                ViewItemInfonumber(i).DataValid = False
                ViewItemInfonumber(i).Writedata = 32768
                ViewItemInfonumber(i).Busdata = 32768
            End If
        End Sub
        ''' <summary>
        ''' Stores a value loaded from a project file in ProjectData at the given position, leaving
        ''' Busdata untouched. DataValid is True unless the file gave 32768, and an index past the
        ''' end is ignored, which is how LoadContent drops surplus lines.
        ''' </summary>
        Public Sub InitViewItem1(ndx As Integer, aInfoNr As UShort, busdata As UShort)
            If ndx <= ViewItemInfonumber.Length - 1 Then
                If IsNothing(ViewItemInfonumber(ndx)) Then
                    ViewItemInfonumber(ndx) = New clsViewItemInfonumber
                End If
                ViewItemInfonumber(ndx).InfoNumber = aInfoNr
                ViewItemInfonumber(ndx).ProjectData = busdata
                ViewItemInfonumber(ndx).Userdata = 32768D
                ViewItemInfonumber(ndx).Writedata = 32768
                ViewItemInfonumber(ndx).DataValid = (busdata <> 32768)
            End If
        End Sub
        ''' <summary>
        ''' Drops every entry and leaves an empty array, since ReDim to upper bound -1 gives length
        ''' 0, so later AddViewItem calls start again at index 0.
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
        ''' Changes scaling, limits and display parameters of an existing entry only; Userdata is
        ''' not recomputed and an unknown number is ignored.
        ''' </summary>
        Public Sub InitVisuParas(aInfoNr As UShort, aDataType As Byte, aGain As Double, aOffset As Double, aMinlimit As Double, aMaxlimit As Double, aVisuPara1 As UShort, aVisuPara2 As UShort)
            Dim i As UInteger
            For i = 0 To ViewItemInfonumber.Length - 1
                If ViewItemInfonumber(i).InfoNumber = aInfoNr Then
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
        ''' Whole part, then VisuPara2 decimal places after a comma, regardless of culture. For
        ''' example, 12.5 with VisuPara2 1 gives "12,5", 1.05 with VisuPara2 2 gives "1,05" and -0.5
        ''' with VisuPara2 1 gives "-0,5". An unknown number gives "--".
        ''' </summary>
        Public Function ShowAsStr(aInfoNr As UShort) As String
            Dim i As Integer
            Dim aStr As String = "--"
            Dim aTemp As Double
            For i = 0 To ViewItemInfonumber.Length - 1
                If ViewItemInfonumber(i).InfoNumber = aInfoNr Then
                    aTemp = ViewItemInfonumber(i).Userdata
                    ' Without decimals only the whole part is shown, so 12.7 with VisuPara2 0
                    ' gives "12".
                    aStr = Math.Truncate(aTemp).ToString()
                    If ViewItemInfonumber(i).VisuPara2 > 0 Then
                        ' The sign is rebuilt so that a value between -1 and 0, whose whole part
                        ' truncates to zero, still starts with a minus.
                        If aTemp < 0 Then aStr = "-" & Math.Truncate(-aTemp).ToString()
                        ' The fraction is scaled to VisuPara2 digits and rounded to six places
                        ' before truncating: for 2.3 with VisuPara2 1 the scaled fraction is
                        ' 2.999999999999998, which rounds to 3 and prints "2,3" instead of "2,2".
                        aTemp = Math.Round((Math.Abs(aTemp) - Math.Truncate(Math.Abs(aTemp))) * 10 ^ (ViewItemInfonumber(i).VisuPara2), 6)
                        ' PadLeft restores leading zeros the number lost, so a scaled fraction of
                        ' 5 with two decimals becomes "05".
                        aStr &= "," & Math.Truncate(aTemp).ToString().PadLeft(ViewItemInfonumber(i).VisuPara2, "0"c)
                    End If
                    Exit For
                End If
            Next
            Return aStr
        End Function
        ''' <summary>
        ''' Number of entries, including free slots whose InfoNumber is 0.
        ''' </summary>
        Public Function getanz() As Integer
            Dim anz As Integer
            anz = ViewItemInfonumber.Length
            Return anz
        End Function
        ''' <summary>
        ''' Percentage of entries with DataValid, rounded by CInt: 3 of 9 gives 33, and an empty
        ''' list or one without valid entries gives 0.
        ''' </summary>
        Public Function GetProgressStatus() As Integer
            Dim i, anzValid As Integer
            For i = 0 To ViewItemInfonumber.Length - 1
                If ViewItemInfonumber(i).DataValid Then
                    anzValid += 1
                End If
            Next
            If anzValid <> 0 Then anzValid = CInt(anzValid / ViewItemInfonumber.Length * 100)
            If anzValid > 100 Then anzValid = 100
            Return anzValid
        End Function
        ''' <summary>
        ''' Limits as "min...max" in the current culture's number format, or "--" for an unknown
        ''' number.
        ''' </summary>
        Public Function getLimitString(aInfoNr As UShort) As String
            Dim i As Integer
            Dim aStr As String = "--"
            For i = 0 To ViewItemInfonumber.Length - 1
                If ViewItemInfonumber(i).InfoNumber = aInfoNr Then
                    aStr = ViewItemInfonumber(i).Minlimit.ToString() & "..." & ViewItemInfonumber(i).Maxlimit.ToString
                    Exit For
                End If
            Next
            Return aStr
        End Function
        ''' <summary>
        ''' Changes the limits of the first matching entry; ValidateUserData and getLimitString read
        ''' them from there.
        ''' </summary>
        Public Sub SetLimits(aInfoNr As UShort, dMinLimit As Double, dMaxLimit As Double)
            Dim i As Integer
            For i = 0 To ViewItemInfonumber.Length - 1
                If ViewItemInfonumber(i).InfoNumber = aInfoNr Then
                    ViewItemInfonumber(i).Minlimit = dMinLimit
                    ViewItemInfonumber(i).Maxlimit = dMaxLimit
                    Exit For
                End If
            Next
        End Sub
    End Class
    ''' <summary>
    ''' Latest live frame; every DataExchangeResult call overwrites its fields rather than creating
    ''' a new object.
    ''' </summary>
    Public K1Data As clsK1Data
    ''' <summary>
    ''' ID_K5_UserCounter - 1 is 9, so there are ten history records, matching the 0 To 9 loop in
    ''' StartStreamHistory and the ten records GetK9_Hist_Stream_Status waits for.
    ''' </summary>
    Public K9_Hist_Stream(ID_K5_UserCounter - 1) As clsK9_Hist_Stream
    ''' <summary>
    ''' Ten event records, sized the same way; GetK9_Event_Stream_Status needs all ten valid.
    ''' </summary>
    Public K9_Event_Stream(ID_K5_UserCounter - 1) As clsK9_EventStatStream
    ' STATISTIK K5-3-15
    Public UserStatEdit As clsListEditVisuItems
    Public UserCounterEdit As clsListEditVisuItems
    Public UserMaxValueEdit As clsListEditVisuItems
    Public UserTimeCntEdit As clsListEditVisuItems

    Public RalravioStatEdit As clsListEditVisuItems
    Public RalravioCounterEdit As clsListEditVisuItems
    Public MaxValueEdit As clsListEditVisuItems
    Public TimeCntEdit As clsListEditVisuItems
    ' K5
    Public K5Paras As clsListInfonumbers '1
    Public K5UserStat As clsListInfonumbers '2
    Public K5UserCounter As clsListInfonumbers '10
    Public K5UserMaxValue As clsListInfonumbers '14
    Public K5UserTimeCnt As clsListInfonumbers '12

    Public K5Stat As clsListInfonumbers '3
    Public K5StatCounter As clsListInfonumbers '11
    Public K5MaxValue As clsListInfonumbers '15
    Public K5TimeCnt As clsListInfonumbers '13

    Public K5History As clsListInfonumbers '4

    Public K5PIN As clsListInfonumbers '7

    Public K5HWParas As clsListInfonumbers '8
    Public K5Identdata As clsListInfonumbers '9

    ''' <summary>
    ''' Output history bytes from stream &amp;H18; upper bound 70 gives 71 bytes, the decoder stops
    ''' writing at the array end and reports ready once 70 bytes have arrived.
    ''' </summary>
    Public K9_Output_Stream(70) As Byte
    ''' <summary>
    ''' Next write position in K9_Output_Stream; StartStreamOutputHistory resets it to 0.
    ''' </summary>
    Private K9_Output_ii As Byte

    '---------------------------------------------------------
    Public Const ID_K5_Paras As Integer = 1
    ''' <summary>
    ''' These IDs tag info-number reads and writes and select the branch in
    ''' ReadInfoNumbers_ID_Result and WriteInfoNumbers_ID_Result. Several also serve as plain
    ''' numbers: byte positions 11 to 15 in DataExchangeResult, the 20-byte history record size and
    ''' the 20 and 12 end offsets in ReadK9_1_ResponseResult, and 10 as access level, so changing a
    ''' value changes those too.
    ''' </summary>
    Public Const ID_K5_UserStat As Integer = 2
    Public Const ID_K5_Stat As Integer = 3
    Public Const ID_K5_History As Integer = 4
    Public Const ID_K5_PIN As Integer = 7
    Public Const ID_K5_HWParas As Integer = 8
    Public Const ID_K5_Identdata As Integer = 9
    Public Const ID_K5_UserCounter As Integer = 10
    Public Const ID_K5_StatCounter As Integer = 11
    Public Const ID_K5_UserTimeCnt As Integer = 12
    Public Const ID_K5_TimeCnt As Integer = 13
    Public Const ID_K5_UserMaxValue As Integer = 14
    Public Const ID_K5_MaxValue As Integer = 15
    ''' <summary>
    ''' The two CRC IDs are only written: ServiceRequestResponseResult sends the checksum under
    ''' them, and their write confirmations either leave programming mode or start the next service
    ''' request.
    ''' </summary>
    Public Const ID_K5_Paras_CRC As Integer = 20
    Public Const ID_K5_HWParas_CRC As Integer = 21

    ''' <summary>
    ''' Mode bookkeeping for writes and resets: ProgMode_ON and Device_AccessLevel mirror what
    ''' GetModeResult last received, while Need_ProgMode_ON and Need_Accesslevel describe what the
    ''' current job requires; GetModeResult compares the two pairs to decide whether to request a
    ''' level or switch programming mode.
    ''' </summary>
    Public ProgMode_ON As Boolean
    Public Device_AccessLevel As Byte
    Public Need_ProgMode_ON As Boolean
    Public Need_Accesslevel As Byte
    ''' <summary>
    ''' Stored by RequestModeResult together with K2Ack.
    ''' </summary>
    Public RandomPW As UInt16
    Public K2Ack As Boolean
    ''' <summary>
    ''' Filled by RX: the result of the last call and, on success only, a copy of its data bytes.
    ''' </summary>
    Private ServiceResult As e_ErrorType
    Private ServiceResultData() As Byte


    ''' <summary>
    ''' PIN sent with RequestMode when the reported access level is below the required one.
    ''' </summary>
    Public DevicePin As UInt16 = 1234
    ''' <summary>
    ''' Set after the second failed level request and cleared again once the level is sufficient.
    ''' </summary>
    Public bWrongPin As Boolean = False
    ''' <summary>
    ''' Counts level requests in the current attempt; reset on success and after giving up.
    ''' </summary>
    Private AnzSetPin As UInt16 = 0

    ''' <summary>
    ''' Per-stream flags: True once the last chunk of that K9 stream arrived, set in
    ''' ReadK9_1_ResponseResult, and False again when StartStreamCounter restarts the stream;
    ''' StartReadComplete* checks them to skip streaming when the list is already built.
    ''' </summary>
    Private TimeCnt_stream_ready As Boolean = False
    Private Counter_stream_ready As Boolean = False
    Private MaxValue_stream_ready As Boolean = False
    Private UserTimeCnt_stream_ready As Boolean = False
    Private CustomCounter_stream_ready As Boolean = False
    Private UserMaxValue_stream_ready As Boolean = False
    Private Event_stream_ready As Boolean = False
    Private Output_stream_ready As Boolean = False

    Public TimeCnt_stream As Boolean
    Public MaxValue_stream As Boolean
    ''' <summary>
    ''' Stat_stream and CustomStat_stream route the &amp;H3 bitmap chunks into K5Stat or K5UserStat;
    ''' each is set by its Start method and cleared after the last chunk.
    ''' </summary>
    Public Stat_stream As Boolean
    Public UserTimeCnt_stream As Boolean
    Public UserMaxValue_stream As Boolean
    Public CustomStat_stream As Boolean


    ''' <summary>
    ''' Temporary log file path; Nothing means no log file has been created yet.
    ''' </summary>
    Public strTempFile As String

    ''' <summary>
    ''' Logging step driven by DataExchangeResult: 1 starts a log, 2 collects frames, 3 deletes the
    ''' temporary file, 5 copies it to K1Data.Filename and then moves to 4; 0 and 4 log nothing.
    ''' </summary>
    Public writeToFile As UInt16 = 0


    ''' <summary>
    ''' Each job has a state and a message: Start methods set Reading, Writing or Abort, the
    ''' callbacks set ReadingReady or WritingReady, and the message holds the text for an abort or a
    ''' finished reset.
    ''' </summary>
    Public StateParaRW As eStatePara = eStatePara.None '1,7,8
    Public MessageStateParaRW As String = ""
    Public StateHWParaRW As eStatePara = eStatePara.None '1,7,8
    Public MessageStateHWParaRW As String = ""
    Public StatePINRW As eStatePara = eStatePara.None '1,7,8
    Public MessageStatePINRW As String = ""


    '------STATISTIK-----------------------
    '------CustomCounter--------
    Public MessageStateUserStaRW As String = ""
    Public MessageStateStatRW As String = ""
    ''' <summary>
    ''' Each complete-statistic job runs three parts side by side (counter list, max values, time
    ''' counters), each with its own eStateStat field.
    ''' </summary>
    Public StateStatCompleteRalravioStat As eStateStat = eStateStat.None '2 + 10    
    Public StateStatRW As eStatePara = eStatePara.None '3 + 11


    '--------ZeitCounter--------
    Public StateTimeCnt As eStateStat = eStateStat.None '12   
    '--------MaxValues----------
    Public StateMaxValue As eStateStat = eStateStat.None 'S5

    '------Kroneneinrichtung----------
    '-----------UserCounter----------
    Public StateStatCompleteUserStat As eStateStat = eStateStat.None '2
    Public StateUserStatRW As eStatePara = eStatePara.None '3 
    '--------ZeitCounter--------
    Public StateUserTimeCnt As eStateStat = eStateStat.None '9
    '--------MaxValues----------
    Public StateUserMaxValue As eStateStat = eStateStat.None 'S5


    '------HISTORY-----------------------
    Public StateHistRW As eStatePara = eStatePara.None '4
    Public MessageStateHistRW As String = ""

    '------EVENTS-----------------------
    Public StateEventRW As eStatePara = eStatePara.None '23
    Public MessageStateEventRW As String = ""

    Public StateOutputRW As eStatePara = eStatePara.None 'Output stream
    Public MessageStateOutputRW As String = ""
    ''' <summary>
    ''' Lines buffered for the live log, header included; flushed to strTempFile every 200 frames
    ''' and in step 5.
    ''' </summary>
    Private stringContainer As List(Of String) = New List(Of String)
    ''' <summary>
    ''' Frames buffered since the last flush.
    ''' </summary>
    Private _logCnt As UInt16 = 0
    Private _finLog As Boolean = False
    Public PIN As UInt16

    ''' <summary>
    ''' Reads the whole file into lines, then fills K5Paras from the lines between [Parameter] and
    ''' [HWParas] and K5HWParas from those between [HWParas] and [END]. Each "InfoNumber;value" line
    ''' goes to the slot with its position in the section through InitViewItem1, so with AnzParas =
    ''' 1 only the first parameter line is kept. A marker not found gives IndexOf -1; when neither
    ''' is found the loop runs from 0 to -2 and reads nothing.
    ''' </summary>
    Public Overrides Function LoadContent(Filename As String) As e_ErrorType
        Dim aList As List(Of String)
        Dim aItem_temp() As String
        aList = New List(Of String)
        Try

            Dim bRead As StreamReader
            Dim bStream As FileStream
            bStream = New FileStream(Filename, FileMode.Open, FileAccess.Read)
            bRead = New StreamReader(bStream)
            Dim paraPos, hwParasPos, i1 As Integer
            Dim strCont As String
            Dim BusId, Busdata As UShort
            While bRead.Peek <> -1
                aList.Add(bRead.ReadLine())
            End While
            ' Closing the reader also closes the FileStream beneath it.
            bRead.Close()
            paraPos = aList.IndexOf("[Parameter]")
            hwParasPos = aList.IndexOf("[HWParas]")
            ' An existing list is resized to AnzParas slots; slots added by ReDim Preserve stay
            ' Nothing until InitViewItem1 fills them.
            If IsNothing(K5Paras) Then
                Call Init_ListInfonumbers(K5Paras, AnzParas)
            Else
                ReDim Preserve K5Paras.ViewItemInfonumber(AnzParas - 1)
            End If
            For i1 = paraPos + 1 To hwParasPos - 1
                strCont = aList(i1)
                ' Split with a limit of 2 keeps any further ';' in the value part; the implicit
                ' string-to-UShort conversions throw on text that is not a number in range, which
                ' ends the load in the catch block.
                aItem_temp = Split(strCont, ";", 2)
                BusId = aItem_temp(0)
                Busdata = aItem_temp(1)
                K5Paras.InitViewItem1(i1 - (paraPos + 1), BusId, Busdata)
                ' ProjectdataLoaded becomes True only when the section has at least one line.
                K5Paras.ProjectdataLoaded = True
            Next

            paraPos = aList.IndexOf("[HWParas]")
            hwParasPos = aList.IndexOf("[END]")

            If IsNothing(K5HWParas) Then
                Call Init_ListInfonumbers(K5HWParas, AnzHWParas)
            Else
                ReDim Preserve K5HWParas.ViewItemInfonumber(AnzHWParas - 1)
            End If
            For i1 = paraPos + 1 To hwParasPos - 1
                strCont = aList(i1)
                aItem_temp = Split(strCont, ";", 2)
                BusId = aItem_temp(0)
                Busdata = aItem_temp(1)
                K5HWParas.InitViewItem1(i1 - (paraPos + 1), BusId, Busdata)
                K5HWParas.ProjectdataLoaded = True
            Next
            Return e_ErrorType.SUCCESS
        Catch ex As Exception
            ' After the message, control reaches End Function, so a failed load returns the
            ' default value of e_ErrorType rather than SUCCESS.
            MessageBox.Show("Error during loadcontent " & ex.Message)
        End Try

    End Function
    ''' <summary>
    ''' Builds "InfoNumber;value" for SaveContent, preferring the value read from the device and
    ''' falling back to the loaded project value while Busdata still holds 32768.
    ''' </summary>
    Private Function GetContent(myList As clsListInfonumbers, ndx As Integer) As String
        Dim sContent As String = ""
        sContent = myList.ViewItemInfonumber(ndx).InfoNumber.ToString() & ";"
        If myList.ViewItemInfonumber(ndx).Busdata <> 32768D Then 'aktuelle Daten vorhanden?
            sContent &= myList.ViewItemInfonumber(ndx).Busdata.ToString()
        Else 'nur Projektdaten vorhanden
            sContent &= myList.ViewItemInfonumber(ndx).ProjectData.ToString()
        End If
        Return sContent
    End Function

    ''' <summary>
    ''' The file is created if missing and then overwritten with the new content.
    ''' </summary>
    Public Overrides Function SaveContent(Filename As String) As e_ErrorType
        Try
            Dim fStream As FileStream

            If Not System.IO.File.Exists(Filename) Then
                fStream = System.IO.File.Create(Filename)
                fStream.Close()
            End If
            ' strCont always keeps one empty last slot: WriteDEVvalue fills it and grows the
            ' array, and the final slot receives "[END]", so the file ends with the marker
            ' LoadContent looks for.
            Dim strCont() As String
            ReDim strCont(0)
            WriteDEVvalue(K5Paras, strCont, "[Parameter]")
            WriteDEVvalue(K5HWParas, strCont, "[HWParas]")
            strCont(strCont.Length - 1) = "[END]"
            System.IO.File.WriteAllLines(Filename, strCont)

        Catch ex As Exception
            MessageBox.Show("Error during savecontent " & ex.Message)
            Return e_ErrorType.NORESULT
        End Try

        Return e_ErrorType.SUCCESS
    End Function
    ''' <summary>
    ''' Adds the section header, then one line per entry with DataValid, so entries never read or
    ''' loaded are left out. The header is only added while the array has fewer than six slots, and
    ''' it is written even when the list is Nothing, so an empty section still appears in the file.
    ''' </summary>
    Private Sub WriteDEVvalue(K5Data As clsListInfonumbers, ByRef strCont() As String, paraArea As String)
        If strCont.Length < 6 Then
            strCont(strCont.Length - 1) = paraArea
            ReDim Preserve strCont(strCont.Length)
        End If
        If IsNothing(K5Data) Then Exit Sub

        For i As Integer = 0 To K5Data.ViewItemInfonumber.Length() - 1
            If K5Data.ViewItemInfonumber(i).DataValid Then 'aktuelle Daten vorhanden
                strCont(strCont.Length() - 1) = GetContent(K5Data, i)
                ReDim Preserve strCont(strCont.Length)
            End If
        Next
    End Sub
    ''' <summary>
    ''' Only ever sets Ok to False, so several lists can be checked with one flag. Entries never
    ''' read (32768), lists that are Nothing and lists without loaded or saved project data are
    ''' skipped.
    ''' </summary>
    Private Sub CompareMyContent(myList As clsListInfonumbers, ByRef Ok As Boolean)
        If Not IsNothing(myList) AndAlso myList.ProjectdataLoaded Then
            For i As Integer = 0 To myList.getanz() - 1
                If myList.ViewItemInfonumber(i).Busdata <> 32768D Then
                    If myList.ViewItemInfonumber(i).Busdata <> myList.ViewItemInfonumber(i).ProjectData Then
                        Ok = False
                    End If
                End If
            Next
        End If
    End Sub
    ''' <summary>
    ''' True when no checked block holds a read value that differs from its loaded project value.
    ''' Within this class only LoadContent sets ProjectdataLoaded, on K5Paras and K5HWParas;
    ''' K5UserCounter and K5StatCounter are not part of the check.
    ''' </summary>
    Public Overrides Function CompareContent() As Boolean
        Dim Result As Boolean = True
        CompareMyContent(K5Paras, Result)
        CompareMyContent(K5HWParas, Result)
        CompareMyContent(K5UserStat, Result)
        CompareMyContent(K5UserMaxValue, Result)
        CompareMyContent(K5UserTimeCnt, Result)
        CompareMyContent(K5Stat, Result)
        CompareMyContent(K5MaxValue, Result)
        CompareMyContent(K5TimeCnt, Result)
        CompareMyContent(K5History, Result)
        CompareMyContent(K5Identdata, Result)
        CompareMyContent(K5PIN, Result)
        Return Result
    End Function

    ''' <summary>
    ''' Replaces the caller's reference with a new list of anz free entries: InfoNumber 0 marks each
    ''' slot free for InitViewItem, 32768 marks Busdata, Userdata and Writedata as empty, and gain
    ''' 1, offset 0 and limits 0..65535 make Userdata equal the raw word until real parameters are
    ''' set.
    ''' </summary>
    Public Sub Init_ListInfonumbers(ByRef aList As clsListInfonumbers, anz As UInt16)
        Dim i As Integer
        aList = New clsListInfonumbers
        ReDim aList.ViewItemInfonumber(anz - 1)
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
            aList.ViewItemInfonumber(i).VisuPara1 = &H4
            aList.ViewItemInfonumber(i).VisuPara2 = &H0
        Next
    End Sub

    ''' <summary>
    ''' True only when every history record is valid, and the first invalid one ends the loop;
    ''' ReadK9_1_ResponseResult calls it after each history chunk to decide when the history read is
    ''' complete.
    ''' </summary>
    Public Function GetK9_Hist_Stream_Status() As Boolean
        Dim i As UInt16
        Dim AllOk As Boolean = True
        For i = 0 To K9_Hist_Stream.Length - 1
            AllOk = AllOk And K9_Hist_Stream(i).valid
            If AllOk = False Then
                Exit For
            End If
        Next
        Return AllOk
    End Function

    ''' <summary>
    ''' Same all-valid check for the ten event records, used after each event chunk.
    ''' </summary>
    Public Function GetK9_Event_Stream_Status() As Boolean
        Dim i As UInt16
        Dim AllOk As Boolean = True
        For i = 0 To K9_Event_Stream.Length - 1
            AllOk = AllOk And K9_Event_Stream(i).valid
            If AllOk = False Then
                Exit For
            End If
        Next
        Return AllOk
    End Function

    ''' <summary>
    ''' Frames in stringContainer since the last flush; DataExchangeResult flushes when it reaches
    ''' 200.
    ''' </summary>
    Public Property logCnt As UInt16
        Get
            Return Me._logCnt
        End Get
        Set(Value As UInt16)
            Me._logCnt = Value
        End Set
    End Property
    Public Property finLog As Boolean
        Get
            Return Me._finLog
        End Get
        Set(Value As Boolean)
            Me._finLog = Value
        End Set
    End Property

    '------------------------------------------

    Sub New()
        ' Sets up the nine identification entries that CheckIdentdata reads: 4009, 4010 and 4011,
        ' then 537 to 541 from the loop, then 3167, all unsigned 16-bit with gain 1 and offset 0.
        K5Identdata = New clsListInfonumbers
        Call Init_ListInfonumbers(K5Identdata, 9)
        K5Identdata.InitViewItem(0, 4009, 2, 1, 0, 0, 65535, 4, 0)
        K5Identdata.InitViewItem(1, 4010, 2, 1, 0, 0, 65535, 4, 0)
        K5Identdata.InitViewItem(2, 4011, 2, 1, 0, 0, 65535, 4, 0)
        Dim i3 As Byte
        ' i3 + 3 places numbers 537 to 541 in slots 3 to 7, between the three leading entries and
        ' slot 8.
        For i3 = 0 To 4
            K5Identdata.InitViewItem(i3 + 3, 537 + i3, 2, 1, 0, 0, 65535, 4, 0)
        Next
        K5Identdata.InitViewItem(8, 3167, 2, 1, 0, 0, 65535, 4, 0)

        ' Both record arrays get their objects once here; later reads only reset their fields, so
        ' the Start methods rely on these objects existing.
        For i3 = 0 To K9_Hist_Stream.Length - 1
            If IsNothing(K9_Hist_Stream(i3)) Then
                K9_Hist_Stream(i3) = New clsK9_Hist_Stream
            End If
        Next

        For i3 = 0 To K9_Event_Stream.Length - 1
            If IsNothing(K9_Event_Stream(i3)) Then
                K9_Event_Stream(i3) = New clsK9_EventStatStream
            End If
        Next
        K9_Output_ii = 0
        K1Data = New clsK1Data
    End Sub


    ''' <summary>
    ''' Two upper-case hex digits for a byte, high nibble first: &amp;HA7 gives "A7".
    ''' </summary>
    Private Function ConvertToHexStr(aChar As Byte) As String
        Dim HexArray() As Char = {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "A", "B", "C", "D", "E", "F"}
        Dim aStr As String = ""
        Dim HiNibble, LoNibble As Byte
        HiNibble = aChar
        HiNibble = (HiNibble And &HF0) >> 4
        aStr = HexArray(HiNibble)
        LoNibble = aChar And 15
        aStr &= HexArray(LoNibble)
        Return aStr
    End Function

    ''' <summary>
    ''' Sends one read request for every entry of the list under aID, each content preset to 32768
    ''' and NORESULT, and first clears DataValid on all entries so TransferReady only sees values
    ''' that came back. The answer arrives in ReadInfoNumbers_ID_Result under the same ID. An
    ''' exception returns False and shows Errorstr unless it is empty.
    ''' </summary>
    Private Function StartReadInfoNrList(ByRef aList As clsListInfonumbers, ByRef aID As Integer, ByRef Errorstr As String) As Boolean
        Try
            Dim j As Integer
            Dim Content(aList.ViewItemInfonumber.Length() - 1) As clsInfoNumberContent
            For j = 0 To Content.Length - 1
                Content(j) = New clsInfoNumberContent
                Content(j).Content = 32768
                Content(j).Result = e_ErrorType.NORESULT
                Content(j).InfoNumber = aList.ViewItemInfonumber(j).InfoNumber
                aList.ViewItemInfonumber(j).DataValid = False
            Next
            myDataInterface.ReadInfoNumbers_ID(Me, aID, Content)
        Catch ex As Exception
            If Not Errorstr = "" Then MessageBox.Show(Errorstr)
            Return False
        End Try
        Return True
    End Function
    ''' <summary>
    ''' Compares the identification read from the device with Identification: year and week from
    ''' 4009, serial number from 4010 and 4011, firmware text from 537 to 541 and hardware variant
    ''' from 540 and 3167. Every part must match for True.
    ''' </summary>
    Public Function CheckIdentdata() As Boolean
        Dim chkOk As Boolean
        Dim iJahr, iWoche As Byte
        Dim serialNr As UInteger
        ' 4011 supplies the upper and 4010 the lower 16 bits: 4011 = 1 and 4010 = 2 give 65538.
        serialNr = CLng(K5Identdata.GetValue(4011)) << 16
        serialNr = serialNr Or CLng(K5Identdata.GetValue(4010))
        ' An unread word (32768) falls back to year 12 and week 1, the same values used for
        ' out-of-range fields below.
        If K5Identdata.GetValue(4009) = 32768 Then
            iJahr = 12
            iWoche = 1
        Else
            ' Low byte is the week and high byte the year: 3098 gives week 26 and year 12.
            iWoche = K5Identdata.GetValue(4009) Mod 256
            iJahr = K5Identdata.GetValue(4009) \ 256
            If iJahr <= 0 Or iJahr > 99 Then
                iJahr = 12
            End If
            'WochenCB
            If iWoche < 1 Or iWoche > 52 Then
                iWoche = 1
            End If

        End If
        If serialNr = 0 Then serialNr = 1
        ' With a stored serial number above 1 the read one must be equal; otherwise any read
        ' serial above 1 is accepted, but year and week must match in both cases.
        If CUInt(Identification.SerialNr) > 1 Then
            chkOk = (Identification.SerialNr = serialNr) And (Identification.Jahr = iJahr) And (Identification.KW = iWoche)
        Else
            chkOk = (serialNr > 1) And (Identification.Jahr = iJahr) And (Identification.KW = iWoche)
        End If
        Dim ReadStr, sHWvar As String
        ReadStr = ""
        ' Each of the five words gives two characters, high byte first, so the firmware text has
        ' ten characters; a word of 16706 gives ChrW(65) then ChrW(66).
        For i1 As Integer = 537 To 541
            ReadStr = ReadStr & ChrW(K5Identdata.GetValue(i1) \ 256)
            ReadStr = ReadStr & ChrW(K5Identdata.GetValue(i1) Mod 256)
        Next i1
        serialNr = K5Identdata.GetValue(3167)
        ' The variant number keeps its last two digits when above 100, so 205 gives 5, shown as
        ' "05" below.
        If serialNr > 100 Then
            serialNr = serialNr Mod 100
        End If
        ' The variant text is the high byte of word 540 as a character followed by two digits, so
        ' 42 gives that character plus "42".
        sHWvar = ChrW(K5Identdata.GetValue(540) \ 256)
        sHWvar = sHWvar & (serialNr \ 10).ToString & (serialNr Mod 10).ToString()
        chkOk = chkOk And (Identification.HWVariante = sHWvar) And (Identification.FWString = ReadStr)
        Return chkOk
    End Function
    ''' <summary>
    ''' Reads all parameter entries; ReadInfoNumbers_ID_Result sets StateParaRW to ReadingReady once
    ''' TransferReady accepts the list.
    ''' </summary>
    Public Function StartReadParas() As Boolean
        Dim Ok As Boolean
        Ok = StartReadInfoNrList(K5Paras, ID_K5_Paras, "")

        If Ok Then
            StateParaRW = eStatePara.Reading
        Else
            StateParaRW = eStatePara.Abort
            MessageStateParaRW = "Error in StartReadParas"
        End If
        Return Ok
    End Function
    ''' <summary>
    ''' Begins the parameter write chain; the new values must already be in Writedata. The
    ''' identification is read first, and ReadInfoNumbers_ID_Result continues with GetMode only if
    ''' CheckIdentdata matches. The function never assigns its result, so it returns False; callers
    ''' follow StateParaRW instead.
    ''' </summary>
    Public Function StartWriteParas() As Boolean
        Need_ProgMode_ON = True 'Im OnBusSendExecute wird dann das writeInfoNumber gestartet
        ' The required access level is 10, the value of ID_K5_UserCounter.
        Need_Accesslevel = ID_K5_UserCounter
        If StartReadInfoNrList(K5Identdata, ID_K5_Identdata, "") Then
            StateParaRW = eStatePara.Writing
        Else
            StateParaRW = eStatePara.Abort
            MessageStateParaRW = "Error reading Ident-data"
        End If
    End Function
    ''' <summary>
    ''' Same chain as StartWriteParas for the PIN in the first K5PIN entry: prepareData picks that
    ''' entry because Writedata now differs from Busdata, and cleared DataValid makes TransferReady
    ''' wait for the confirmation. If the new PIN equals Busdata, SetProgrammingModeResult finds
    ''' nothing to send and leaves programming mode, which ends the job as WritingReady.
    ''' </summary>
    Public Function StartWritePIN(ByRef iPIN As UShort) As Boolean
        K5PIN.ViewItemInfonumber(0).Writedata = iPIN
        K5PIN.ViewItemInfonumber(0).DataValid = False
        Need_ProgMode_ON = True 'Im OnBusSendExecute wird dann das writeInfoNumber gestartet
        Need_Accesslevel = ID_K5_UserCounter
        If StartReadInfoNrList(K5Identdata, ID_K5_Identdata, "") Then
            StatePINRW = eStatePara.Writing
        Else
            StatePINRW = eStatePara.Abort
            MessageStatePINRW = "Error reading Ident-data"
        End If
    End Function
    ''' <summary>
    ''' Hardware parameters are only read here; ReadInfoNumbers_ID_Result sets ReadingReady when the
    ''' list is complete.
    ''' </summary>
    Public Function StartReadHWParas() As Boolean
        Dim Ok As Boolean
        Ok = StartReadInfoNrList(K5HWParas, ID_K5_HWParas, "")
        If Ok Then
            StateHWParaRW = eStatePara.Reading
        Else
            StateHWParaRW = eStatePara.Abort
            MessageStateHWParaRW = "Error in StartReadHWParas"
        End If
        Return Ok
    End Function

    ''' <summary>
    ''' Starts the three user statistic parts. A part whose K9 stream was already received reads its
    ''' list at once (ReadingCounter); otherwise its stream &amp;H12, &amp;H1A or &amp;H10 is
    ''' started (StreamingCounter) and ReadK9_1_ResponseResult starts the read after the last chunk.
    ''' For the counter part, ReadInfoNumbers_ID_Result then starts the &amp;H3 bitmap stream that
    ''' builds K5UserStat.
    ''' </summary>
    Public Function StartReadCompleteUserStat() As Boolean
        Dim bStartOK, bUserMaxValue, bUserTimeCnt As Boolean
        bStartOK = False
        bUserMaxValue = False
        bUserTimeCnt = False

        If CustomCounter_stream_ready Then
            For i As Integer = 0 To K5UserStat.getanz() - 1
                K5UserStat.ViewItemInfonumber(i).DataValid = False
            Next
            bStartOK = StartReadUserCounter()
            StateStatCompleteUserStat = eStateStat.ReadingCounter
        Else
            bStartOK = StartStreamCounter(&H12)
            StateStatCompleteUserStat = eStateStat.StreamingCounter
        End If

        If UserMaxValue_stream_ready Then
            For i As Integer = 0 To K5UserMaxValue.getanz() - 1
                K5UserMaxValue.ViewItemInfonumber(i).DataValid = False
            Next
            bUserMaxValue = StartReadUserMaxValue()
            StateUserMaxValue = eStateStat.ReadingCounter
        Else
            bUserMaxValue = StartStreamCounter(&H1A)
            StateUserMaxValue = eStateStat.StreamingCounter
        End If

        If UserTimeCnt_stream_ready Then
            For i As Integer = 0 To K5UserTimeCnt.getanz() - 1
                K5UserTimeCnt.ViewItemInfonumber(i).DataValid = False
            Next
            bUserTimeCnt = StartReadUserTimeCnt()
            StateUserTimeCnt = eStateStat.ReadingCounter
        Else
            bUserTimeCnt = StartStreamCounter(&H10)
            StateUserTimeCnt = eStateStat.StreamingCounter
        End If


        ' If any part could not be started, all three states return to None and False is returned;
        ' requests already sent for the other parts are not taken back.
        If (bStartOK <> True) Or (bUserMaxValue <> True) Or (bUserTimeCnt <> True) Then
            bStartOK = False
            StateStatCompleteUserStat = eStateStat.None
            StateUserMaxValue = eStateStat.None
            StateUserTimeCnt = eStateStat.None
        End If

        Return bStartOK
    End Function


    ''' <summary>
    ''' Same three-part flow for the other statistics, with streams &amp;H11, &amp;H19 and &amp;HF;
    ''' the counter part leads on to K5Stat through StartReadStat.
    ''' </summary>
    Public Function StartReadCompleteRalravioStat() As Boolean
        Dim bStartOK, bMaxValue, bTimeCnt As Boolean
        bStartOK = False
        bMaxValue = False
        bTimeCnt = False
        If Counter_stream_ready Then
            For i As Integer = 0 To K5Stat.getanz() - 1
                K5Stat.ViewItemInfonumber(i).DataValid = False
            Next
            bStartOK = StartReadStatCounter()
            StateStatCompleteRalravioStat = eStateStat.ReadingCounter
        Else
            bStartOK = StartStreamCounter(&H11)
            StateStatCompleteRalravioStat = eStateStat.StreamingCounter
        End If

        If MaxValue_stream_ready Then
            For i As Integer = 0 To K5MaxValue.getanz() - 1
                K5MaxValue.ViewItemInfonumber(i).DataValid = False
            Next
            bMaxValue = StartReadMaxValue()
            StateMaxValue = eStateStat.ReadingCounter
        Else
            bMaxValue = StartStreamCounter(&H19)
            StateMaxValue = eStateStat.StreamingCounter
        End If


        If TimeCnt_stream_ready Then
            For i As Integer = 0 To K5TimeCnt.getanz() - 1
                K5TimeCnt.ViewItemInfonumber(i).DataValid = False
            Next
            bTimeCnt = StartReadTimeCnt()
            StateTimeCnt = eStateStat.ReadingCounter
        Else
            bTimeCnt = StartStreamCounter(&HF)
            StateTimeCnt = eStateStat.StreamingCounter
        End If


        If (bStartOK <> True) Or (bMaxValue <> True) Or (bTimeCnt <> True) Then
            bStartOK = False
            StateStatCompleteRalravioStat = eStateStat.None
            StateMaxValue = eStateStat.None
            StateTimeCnt = eStateStat.None
        End If

        Return bStartOK
    End Function

    ''' <summary>
    ''' Starts the &amp;H3 bitmap stream and routes its chunks to K5UserStat, which is emptied here
    ''' so AddViewItem rebuilds it from the bitmap; after the last chunk ReadK9_1_ResponseResult
    ''' reads the values of the numbers found. StartReadStat uses the same stream ID, so with both
    ''' flags set each chunk feeds both lists.
    ''' </summary>
    Public Function StartReadUserStat() As Boolean ' K8-3, K9-3 original, K1-3? 1
        Dim Ok As Boolean
        Ok = False

        Ok = myDataInterface.ReadK9_0(Me, &H3) 'Stream K9-STATISTIK

        K5UserStat.ClearViewItems()

        CustomStat_stream = True

        Return Ok
    End Function

    ''' <summary>
    ''' Reads the values of the numbers collected from stream &amp;H12.
    ''' </summary>
    Public Function StartReadUserCounter() As Boolean ' K8-3, K9-3 original, K1-3? 3

        Dim Ok As Boolean = StartReadInfoNrList(K5UserCounter, ID_K5_UserCounter, "Error in StartReadUserCounter")
        Return Ok
    End Function


    ''' <summary>
    ''' Wraps StartStreamEvent with the job state: Reading on success, Abort with a message
    ''' otherwise; ReadK9_1_ResponseResult sets ReadingReady once all ten records have arrived.
    ''' </summary>
    Public Function StartReadEvent() As Boolean ' K8-3, K9-3 original, K1-3  
        Dim Ok As Boolean
        Ok = StartStreamEvent()
        If Ok Then StateEventRW = eStatePara.Reading
        If Not Ok Then
            StateEventRW = eStatePara.Abort
            MessageStateEventRW = "Error in StartReadEvent"
        End If
        Return Ok
    End Function
    ''' <summary>
    ''' Zeroes the ten event records and marks them invalid before requesting stream &amp;H17, so
    ''' the completion check cannot count records from an earlier run.
    ''' </summary>
    Public Function StartStreamEvent() As Boolean ' K8-3, K9-3 original, K1-3  
        For i As UInt16 = 0 To K9_Event_Stream.Length - 1
            K9_Event_Stream(i).sTime = 0
            K9_Event_Stream(i).sEvent = 0
            K9_Event_Stream(i).sTemperature = 0
            K9_Event_Stream(i).sVoltage = 0
            K9_Event_Stream(i).sOperationgState = 0
            K9_Event_Stream(i).sLongErrorCode = 0
            K9_Event_Stream(i).sShortErrorCode = 0
            K9_Event_Stream(i).sFlameIntensity = 0
            K9_Event_Stream(i).valid = False
        Next
        Return myDataInterface.ReadK9_0(Me, &H17)
    End Function
    ''' <summary>
    ''' Same state handling as StartReadEvent for the output history stream.
    ''' </summary>
    Public Function StartReadOutputHistory() As Boolean 'K1?
        Dim Ok As Boolean
        Ok = StartStreamOutputHistory()
        If Ok Then StateOutputRW = eStatePara.Reading
        If Not Ok Then
            StateOutputRW = eStatePara.Abort
            MessageStateOutputRW = "Error in StartReadOutputHistory"
        End If
        Return Ok
    End Function
    ''' <summary>
    ''' Clears the 71-byte buffer and rewinds the write position before requesting stream &amp;H18,
    ''' because the decoder appends chunks in arrival order.
    ''' </summary>
    Public Function StartStreamOutputHistory() As Boolean
        For i As Byte = 0 To K9_Output_Stream.Length - 1
            K9_Output_Stream(i) = 0
        Next
        K9_Output_ii = 0

        Return myDataInterface.ReadK9_0(Me, &H18)
    End Function

    ''' <summary>
    ''' Requests a user statistics reset: programming mode must be off and the access level at least
    ''' 10. GetModeResult and SetProgrammingModeResult then send service 32791 with parameter 1, and
    ''' its answer in ServiceRequestResponseResult sets WritingReady. The result is never assigned,
    ''' so it returns False.
    ''' </summary>
    Public Function StartResetUserStat() As Boolean 'K9-0, K1-0?   
        Need_ProgMode_ON = False
        Need_Accesslevel = ID_K5_UserCounter
        myDataInterface.GetMode(Me)
        StateUserStatRW = eStatePara.Writing
    End Function

    ''' <summary>
    ''' Same path as StartResetUserStat, but SetProgrammingModeResult sends 32791 with parameter 0
    ''' to finish StateStatRW; when both resets are pending, that call sends only the user
    ''' statistics reset.
    ''' </summary>
    Public Function StartResetStat() As Boolean 'K9-0, K1-0?   
        Need_ProgMode_ON = False
        Need_Accesslevel = ID_K5_UserCounter
        myDataInterface.GetMode(Me)
        StateStatRW = eStatePara.Writing
    End Function

    ''' <summary>
    ''' Requests a K9 stream and clears the matching ready flag, so GetK9_Counter_Stream_Status
    ''' reports False until the last chunk. ID_K5_MaxValue is 15, which is &amp;HF, the time counter
    ''' stream, so that case clears TimeCnt_stream_ready; streams &amp;H3 and &amp;H4 have no flag.
    ''' </summary>
    Public Function StartStreamCounter(StreamID As UInt16) As Boolean ' K9-0, K1-0?
        Dim Ok As Boolean
        Ok = False
        Ok = myDataInterface.ReadK9_0(Me, StreamID) 'Stream K9-MaxCounter
        If StreamID = ID_K5_MaxValue Then
            TimeCnt_stream_ready = False
        End If

        If StreamID = &H10 Then
            UserTimeCnt_stream_ready = False
        End If

        If StreamID = &H11 Then
            Counter_stream_ready = False
        End If

        If StreamID = &H12 Then
            CustomCounter_stream_ready = False
        End If

        If StreamID = &H17 Then
            Event_stream_ready = False
        End If
        If StreamID = &H18 Then
            Output_stream_ready = False
        End If


        If StreamID = &H19 Then
            MaxValue_stream_ready = False
        End If

        If StreamID = &H1A Then
            UserMaxValue_stream_ready = False
        End If
        Return Ok
    End Function

    ''' <summary>
    ''' Same as StartReadUserStat, but the &amp;H3 chunks rebuild K5Stat.
    ''' </summary>
    Public Function StartReadStat() As Boolean ' K8-3, K9-3 original, K1-3? 2
        Dim Ok As Boolean
        Ok = False
        Ok = myDataInterface.ReadK9_0(Me, &H3) 'Stream K9-STATISTIK
        K5Stat.ClearViewItems()
        Stat_stream = True
        Return Ok
    End Function

    ''' <summary>
    ''' Reads the values of the numbers collected from stream &amp;H11.
    ''' </summary>
    Public Function StartReadStatCounter() As Boolean ' K8-3, K9-3 original, K1-3? 3
        Dim Ok As Boolean = StartReadInfoNrList(K5StatCounter, ID_K5_StatCounter, "Error in StartReadStatCounter")
        Return Ok
    End Function
    ''' <summary>
    ''' Reads the values of the numbers collected from stream &amp;H1A.
    ''' </summary>
    Public Function StartReadUserMaxValue() As Boolean ' K8-3, K9-3 original, K1-3? 5
        Dim Ok As Boolean = StartReadInfoNrList(K5UserMaxValue, ID_K5_UserMaxValue, "Error in StartReadUserMaxValue")
        Return Ok
    End Function
    ''' <summary>
    ''' Reads the values of the numbers collected from stream &amp;H19.
    ''' </summary>
    Public Function StartReadMaxValue() As Boolean ' K8-3, K9-3 original, K1-3? 5
        Dim Ok As Boolean = StartReadInfoNrList(K5MaxValue, ID_K5_MaxValue, "Error in StartReadMaxValue")
        Return Ok
    End Function
    ''' <summary>
    ''' Reads the values of the numbers collected from stream &amp;HF.
    ''' </summary>
    Public Function StartReadTimeCnt() As Boolean ' K8-3, K9-3 original, K1-3? 6
        Dim Ok As Boolean = StartReadInfoNrList(K5TimeCnt, ID_K5_TimeCnt, "Error in StartReadTimeCnt")
        Return Ok
    End Function

    ''' <summary>
    ''' Reads the values of the numbers collected from stream &amp;H10.
    ''' </summary>
    Public Function StartReadUserTimeCnt() As Boolean ' K8-3, K9-3 original, K1-3? 7
        Dim Ok As Boolean = StartReadInfoNrList(K5UserTimeCnt, ID_K5_UserTimeCnt, "Error in StartReadUserTimeCnt")
        Return Ok
    End Function

    ''' <summary>
    ''' Reads the K5History entries and then starts the &amp;H4 record stream; both must succeed.
    ''' The info-number answers only fill K5History, and ReadingReady comes from the stream once all
    ''' ten records are valid.
    ''' </summary>
    Public Function StartReadHistory() As Boolean 'K1-4?
        Dim Ok As Boolean
        Ok = StartReadInfoNrList(K5History, ID_K5_History, "Error in StartReadHistory")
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
    ''' The fixed 0 To 9 loop matches the ten records of K9_Hist_Stream.
    ''' </summary>
    Public Function StartStreamHistory() As Boolean 'K1-4?
        Dim Ok As Boolean
        For i As UInt16 = 0 To 9
            K9_Hist_Stream(i).Input = 0
            K9_Hist_Stream(i).Diag = 0
            K9_Hist_Stream(i).uError = 0
            K9_Hist_Stream(i).Std = 0
            K9_Hist_Stream(i).ECode_L = 0
            K9_Hist_Stream(i).ECode_s = 0
            K9_Hist_Stream(i).uStep = 0
            K9_Hist_Stream(i).valid = False
        Next
        Ok = myDataInterface.ReadK9_0(Me, &H4) 'Stream K9-HISTORY
        Return Ok
    End Function
    ''' <summary>
    ''' History reset: same mode path as the statistic resets, then service 2925 with telegram type
    ''' &amp;H0, confirmed in ServiceRequestResponseResult.
    ''' </summary>
    Public Function StartResetHistory() As Boolean 'K9-0
        Need_ProgMode_ON = False
        Need_Accesslevel = ID_K5_UserCounter
        myDataInterface.GetMode(Me)
        StateHistRW = eStatePara.Writing
    End Function

    ''' <summary>
    ''' An empty list is never ready. Otherwise the loop stops at the first entry without DataValid;
    ''' for reads a valid last entry is still enough, so a read counts as finished when the final
    ''' entry has arrived, while a write needs every entry confirmed.
    ''' </summary>
    Public Function TransferReady(ByRef ListInfonumbers As clsListInfonumbers, bWrite As Boolean) As Boolean 'Leave Progmode when transfer is complete or parameter writing is ready
        Dim i As Integer
        Dim bReady As Boolean = True
        If ListInfonumbers.ViewItemInfonumber.Length = 0 Then
            Return False
        End If
        For i = 0 To (ListInfonumbers.ViewItemInfonumber.Length - 1)
            bReady = ListInfonumbers.ViewItemInfonumber(i).DataValid
            If Not bReady Then Exit For
        Next
        If Not bReady And Not bWrite Then
            'Letzen Busdata feld mit erwarten (1)
            bReady = ListInfonumbers.ViewItemInfonumber(ListInfonumbers.ViewItemInfonumber.Length - 1).DataValid
        End If
        Return bReady
    End Function
    ''' <summary>
    ''' Treats the loaded project values as if read from the device: each ProjectData becomes
    ''' Busdata, is scaled into Userdata and marked valid. Always returns True.
    ''' </summary>
    Public Function ConvertLoadedData(aList As clsListInfonumbers) As Boolean
        Dim i As Integer = 0
        Dim Content(aList.getanz() - 1) As clsInfoNumberContent
        For i = 0 To Content.Length - 1
            Content(i) = New clsInfoNumberContent
        Next

        For i = 0 To Content.Length - 1
            Content(i).InfoNumber = aList.ViewItemInfonumber(i).InfoNumber
            Content(i).Content = aList.ViewItemInfonumber(i).ProjectData
        Next
        SetInfoNumberToList(aList, Content)
        Return True
    End Function
    ''' <summary>
    ''' Matches each list entry with the first content of the same InfoNumber, stores the raw value,
    ''' converts it by DataType, scales it and sets DataValid; entries without a match keep their
    ''' old values. Raw 65526 with DataType 3, gain 0.1 and offset 0 gives -10, then -1. An
    ''' exception is shown with the current content's number, and True is still returned.
    ''' </summary>
    Private Function SetInfoNumberToList(aList As clsListInfonumbers, InfoNumberContents() As clsInfoNumberContent) As Boolean
        Dim i, j As Integer
        Dim aData As Integer
        If IsNothing(aList) Then Return False
        If IsNothing(InfoNumberContents) Then Return False
        Try
            For i = 0 To aList.ViewItemInfonumber.Length() - 1
                For j = 0 To InfoNumberContents.Length - 1
                    If aList.ViewItemInfonumber(i).InfoNumber = InfoNumberContents(j).InfoNumber Then
                        aList.ViewItemInfonumber(i).Busdata = InfoNumberContents(j).Content
                        With aList.ViewItemInfonumber(i)
                            aData = aList.ConvertDataType(.Busdata, .DataType)
                            .Userdata = aData * .Gain + .Offset
                            .DataValid = True
                        End With
                        Exit For
                    End If
                Next
            Next
        Catch ex As Exception
            MessageBox.Show("SetInfoNumberToList: " & InfoNumberContents(j).InfoNumber.ToString())
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Keeps a copy of the data only on success, so ServiceResultData holds the last successful
    ''' answer while ServiceResult always reflects the latest call.
    ''' </summary>
    Public Overrides Sub RX(Result As e_ErrorType, Data() As Byte)
        If Result = e_ErrorType.SUCCESS Then
            ServiceResultData = Data.Clone
        End If
        ServiceResult = Result
    End Sub
    ''' <summary>
    ''' Decodes one live frame into K1Data and runs the logging step selected by writeToFile.
    ''' DataValid is cleared first and set again only after a complete frame, so a failed or short
    ''' frame leaves it False and skips logging.
    ''' </summary>
    Public Overrides Sub DataExchangeResult(Result As e_ErrorType, Data() As Byte)
        Dim vorher As DateTime = DateTime.Now
        Dim TimeElapsed As Long
        TimeElapsed = (DateTime.Now - vorher).TotalMilliseconds
        vorher = DateTime.Now
        TimeElapsed = (DateTime.Now - vorher).TotalMilliseconds
        ' This last timestamp, taken just before decoding, is what the log line in step 2 records.
        vorher = DateTime.Now
        K1Data.DataValid = False
        If Not Result = e_ErrorType.SUCCESS Then Exit Sub
        ' Length must exceed 15 (ID_K5_MaxValue), so indices up to 15 exist for the LED bytes
        ' below.
        If Data.Length <= ID_K5_MaxValue Then Exit Sub
        ' Two-byte values are little-endian: byte 1 = 200 and byte 2 = 1 give 456.
        K1Data.Netzspannung = Data(1) + 256 * Data(2)
        K1Data.StatusGeraet = Data(3)  'Status Gerat : D0 = HW &  D1= SW  Diag 
        K1Data.StatusBetrieb = Data(4)  'Status Betrieb : D0 = SW & Error = Storng , Lockout, ...
        ' Byte 6 is passed as the high and byte 5 as the low part, converted to the unit chosen in
        ' TempAnz.
        K1Data.Temperature = clc_temp(Data(6), Data(5), False)
        K1Data.FCode = Data(7) + 256 * Data(8)
        K1Data.Inputs = Data(9)
        ' Only the value 3 in byte 10 gives Outputs 1; any other value gives 0.
        If Data(10) = 3 Then
            K1Data.Outputs = 1
        Else
            K1Data.Outputs = 0
        End If

        ' Bytes 11 and 12, addressed through ID_K5_StatCounter and ID_K5_UserTimeCnt, are capped
        ' at 100.
        If Data(ID_K5_StatCounter) >= 100 Then 'K1_UV_Signal_Code = Data(11)
            K1Data.UV_Signal = 100
        Else
            K1Data.UV_Signal = Data(ID_K5_StatCounter)
        End If
        '33 08 04 0D 16 32 00 00 01 09 00 00 00 00 00 19 62
        If Data(ID_K5_UserTimeCnt) >= 100 Then 'K1_UV_Signal_Code = Data(11)
            K1Data.UV_Strom = 100
        Else
            K1Data.UV_Strom = Data(ID_K5_UserTimeCnt)
        End If

        ' Bytes 13 to 15 (ID_K5_TimeCnt, ID_K5_UserMaxValue, ID_K5_MaxValue) become 1 at 48 or
        ' above and 0 below.
        If Data(ID_K5_TimeCnt) >= 48 Then
            K1Data.AusgangLEDBetrieb = 1
        Else
            K1Data.AusgangLEDBetrieb = 0
        End If

        If Data(ID_K5_UserMaxValue) >= 48 Then
            K1Data.AusgangLEDFlamme = 1
        Else
            K1Data.AusgangLEDFlamme = 0
        End If

        If Data(ID_K5_MaxValue) >= 48 Then
            K1Data.AusgangLEDStoerung = 1
        Else
            K1Data.AusgangLEDStoerung = 0
        End If
        K1Data.DataValid = True
        ' Case 1 prepares the log, 2 buffers or flushes, 3 discards, 5 exports; any other value
        ' does nothing.
        Select Case writeToFile
            Case 1
                ' A log already started keeps its temporary file and header; only a start without
                ' a file creates them.
                If IsNothing(strTempFile) Then
                    strTempFile = System.IO.Path.GetTempFileName()
                    stringContainer.Add("Zeitpunkt;Netzspannung[V];StatusGeraet;StatusBetrieb;Temperatur[°C,K];Fehlercode;Eingaenge;Ausgaenge;UV-Signal[%];UV-Strom[%];LED-Betrieb;LED-Flamme;LED-Stoerung;" & vbCrLf)
                End If
                writeToFile = 2
                Debug.Print("StartWrite2Temp")
            Case 2

                ' Up to 200 frames are buffered; the call that finds 200 buffered writes them all
                ' to the temporary file instead and does not log its own frame. Each line ends in
                ' vbCrLf because WriteAllText appends the text unchanged.
                If logCnt < 200 Then
                    stringContainer.Add(vorher.TimeOfDay.ToString() & ";" & K1Data.Netzspannung.ToString & ";" & K1Data.StatusGeraet.ToString & ";" & K1Data.StatusBetrieb.ToString & ";" & K1Data.Temperature.ToString & ";" & K1Data.FCode.ToString & ";" & K1Data.Inputs.ToString & ";" & K1Data.Outputs.ToString & ";" & K1Data.UV_Signal.ToString & ";" & K1Data.UV_Strom.ToString & ";" & K1Data.AusgangLEDBetrieb.ToString & ";" & K1Data.AusgangLEDFlamme.ToString & ";" & K1Data.AusgangLEDStoerung.ToString & ";" & vbCrLf)
                    logCnt += 1
                Else
                    For i As Integer = 0 To stringContainer.Count() - 1
                        My.Computer.FileSystem.WriteAllText(strTempFile, stringContainer(i).ToString(), True)
                    Next
                    Debug.Print("Write2Temp")
                    stringContainer.Clear()
                    logCnt = 0
                End If

            Case 3
                If Not IsNothing(strTempFile) Then
                    ' After deleting the file the step returns to 0, so the next start in step 1
                    ' creates a new temporary file and header.
                    Kill(strTempFile)
                End If
                strTempFile = Nothing
                writeToFile = 0
            Case 5
                ' Flushes the remaining buffer before the copy so the exported file holds every
                ' frame; File.Copy overwrites an existing target, and moving to 4 stops further
                ' logging.
                For i As Integer = 0 To stringContainer.Count() - 1
                    My.Computer.FileSystem.WriteAllText(strTempFile, stringContainer(i).ToString(), True)
                Next
                stringContainer.Clear()
                logCnt = 0
                If Not IsNothing(strTempFile) Then
                    File.Copy(strTempFile, K1Data.Filename, True)
                End If
                writeToFile = 4
        End Select

    End Sub
    ''' <summary>
    ''' Builds the write request from entries whose Writedata differs from Busdata or that carry
    ''' LoadProjectContent, in two passes: one to size the array, one to fill it. Chosen entries
    ''' lose DataValid, so TransferReady with bWrite waits until each written entry is confirmed,
    ''' and their LoadProjectContent flag is cleared. With nothing to write the array ends empty.
    ''' </summary>
    Private Sub prepareData(ByRef myINfoNr As clsListInfonumbers, ByRef numbers() As clsInfoNumberContent)
        Dim i As Integer
        Dim count As Integer = 0
        For i = 0 To myINfoNr.ViewItemInfonumber.Length() - 1
            If (myINfoNr.ViewItemInfonumber(i).Busdata <> myINfoNr.ViewItemInfonumber(i).Writedata) Or
               (myINfoNr.ViewItemInfonumber(i).LoadProjectContent = True) Then
                count += 1
            End If
        Next
        ReDim numbers(count - 1)
        count = 0
        For i = 0 To myINfoNr.ViewItemInfonumber.Length() - 1
            If (myINfoNr.ViewItemInfonumber(i).Busdata <> myINfoNr.ViewItemInfonumber(i).Writedata) Or
               (myINfoNr.ViewItemInfonumber(i).LoadProjectContent = True) Then
                numbers(count) = New clsInfoNumberContent
                numbers(count).Content = myINfoNr.ViewItemInfonumber(i).Writedata
                numbers(count).Result = e_ErrorType.NORESULT
                numbers(count).InfoNumber = myINfoNr.ViewItemInfonumber(i).InfoNumber
                myINfoNr.ViewItemInfonumber(i).DataValid = False
                myINfoNr.ViewItemInfonumber(i).LoadProjectContent = False
                count += 1
            End If
        Next
    End Sub
    ''' <summary>
    ''' Continues a job after programming mode was set or left; only a Data byte of &amp;H81 is
    ''' acted on. GetModeResult also calls it directly when the mode already matches.
    ''' </summary>
    Public Overrides Sub SetProgrammingModeResult(Result As e_ErrorType, Data As Byte)
        'Prog Mode wurde gesetzt K9-2
        If Data = &H81 Then
            ' The device mode is taken from what was requested rather than read again.
            ProgMode_ON = Need_ProgMode_ON 'Is_ProgMode_ON
            ' With programming mode off, the first pending reset in the order user statistics,
            ' statistics, history is sent; if none is pending, a parameter or PIN write waiting
            ' for this step is complete.
            If Not ProgMode_ON Then
                If (StateUserStatRW = eStatePara.Writing) Then
                    myDataInterface.ServiceK8Request(Me, &H4, 32791, 1, 0)
                Else
                    If (StateStatRW = eStatePara.Writing) Then
                        myDataInterface.ServiceK8Request(Me, &H4, 32791, 0, 0)
                    Else
                        If (StateHistRW = eStatePara.Writing) Then
                            myDataInterface.ServiceK8Request(Me, &H0, 2925, 0, 0)
                        Else
                            If StateParaRW = eStatePara.Writing Then StateParaRW = eStatePara.WritingReady
                            If StatePINRW = eStatePara.Writing Then StatePINRW = eStatePara.WritingReady
                        End If
                    End If
                End If
            Else
                ' With programming mode on, a PIN write takes precedence over a parameter write;
                ' WriteInfoNumbers_ID_Result continues the chain.
                Dim aContent() As clsInfoNumberContent
                If (StatePINRW = eStatePara.Writing) Then
                    ReDim aContent(0)
                    prepareData(K5PIN, aContent)
                    ' An empty request means the PIN is unchanged, so programming mode is simply
                    ' left and the job finishes through the branch above.
                    If aContent.Length > 0 Then
                        myDataInterface.WriteInfoNumbers_ID(Me, ID_K5_PIN, aContent)
                    Else
                        Need_ProgMode_ON = False
                        myDataInterface.SetProgrammingMode(Me, Need_ProgMode_ON)
                    End If
                Else
                    If StateParaRW = eStatePara.Writing Then
                        ' prepareData replaces this one-slot array with exactly the changed
                        ' entries.
                        ReDim aContent(0)
                        prepareData(K5Paras, aContent)
                        myDataInterface.WriteInfoNumbers_ID(Me, ID_K5_Paras, aContent)
                    End If
                End If

            End If
        Else 'Fehler
        End If

    End Sub
    ''' <summary>
    ''' Central step of every write and reset: records the reported mode and compares the access
    ''' level with Need_Accesslevel. Too low: the PIN is sent once through RequestMode, followed by
    ''' another GetMode, and a second shortfall sets bWrongPin and gives up. Sufficient: the
    ''' programming mode is switched if needed, or the job goes straight on through
    ''' SetProgrammingModeResult.
    ''' </summary>
    Public Overrides Sub GetModeResult(Result As e_ErrorType, Progmode As Boolean, AccessLevel As Byte, Testmode As Byte, Timeout As Byte)
        ProgMode_ON = Progmode
        Device_AccessLevel = AccessLevel

        If Device_AccessLevel < Need_Accesslevel Then
            ' AnzSetPin is 1 on the first shortfall, which retries, and 2 on the second, which
            ' gives up and resets it to 0.
            AnzSetPin = AnzSetPin + 1
            If AnzSetPin < 2 Then
                myDataInterface.RequestMode(Me, Need_Accesslevel, 0, DevicePin)
            Else
                bWrongPin = True
                AnzSetPin = 0
                ' On giving up, changed PIN and parameter entries get Writedata back from Busdata
                ' and DataValid again, discarding the pending edits; the job state stays Writing.
                If StatePINRW = eStatePara.Writing Then
                    For i As Integer = 0 To K5PIN.ViewItemInfonumber.Length() - 1
                        If K5PIN.ViewItemInfonumber(i).Busdata <> K5PIN.ViewItemInfonumber(i).Writedata Then
                            K5PIN.ViewItemInfonumber(i).Writedata = K5PIN.ViewItemInfonumber(i).Busdata
                            K5PIN.ViewItemInfonumber(i).DataValid = True
                        End If
                    Next
                End If
                If StateParaRW = eStatePara.Writing Then
                    For i As Integer = 0 To K5Paras.ViewItemInfonumber.Length() - 1
                        If K5Paras.ViewItemInfonumber(i).Busdata <> K5Paras.ViewItemInfonumber(i).Writedata Then
                            K5Paras.ViewItemInfonumber(i).Writedata = K5Paras.ViewItemInfonumber(i).Busdata
                            K5Paras.ViewItemInfonumber(i).DataValid = True
                        End If
                    Next
                End If
                Exit Sub
            End If
            myDataInterface.GetMode(Me)
        Else 'Accesslevel ok!
            AnzSetPin = 0
            bWrongPin = False
            ' Access is sufficient; a mode switch is answered in SetProgrammingModeResult, so both
            ' paths end there.
            If Not ProgMode_ON = Need_ProgMode_ON Then 'That's the right mode but
                myDataInterface.SetProgrammingMode(Me, Need_ProgMode_ON)
                Exit Sub
            Else 'it's already in progMode
                SetProgrammingModeResult(e_ErrorType.SUCCESS, &H81)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Only stores the returned random value and acknowledgment for later use.
    ''' </summary>
    Public Overrides Sub RequestModeResult(Result As e_ErrorType, ShortAck As Boolean, RandomValue As UInt16)
        RandomPW = RandomValue
        K2Ack = ShortAck
    End Sub

    Public Overrides Sub ConfirmModeResult(Result As e_ErrorType, Data As Byte)
        Dim str As String = "K2.3: "
        str = Result.ToString & " " & Data.ToString
        MessageBox.Show(str)
    End Sub

    Public Overrides Sub DirectReadResult(Result As e_ErrorType, Data() As Byte)
    End Sub

    ''' <summary>
    ''' Shows one message box per returned entry with its command, address and content; nothing is
    ''' stored.
    ''' </summary>
    Public Overrides Sub DirectRead_ID_Result(Result As e_ErrorType, ID As UInt16, ByRef Data() As clsDirectDataContent)
        If IsNothing(Data) Or (Not Result = e_ErrorType.SUCCESS) Then Exit Sub 'Should not happen
        Dim Contents(Data.Length - 1) As clsDirectDataContent


        Dim i As Integer
        Dim str As String

        For i = 0 To Data.Length - 1
            Contents(i) = New clsDirectDataContent
        Next
        For i = 0 To Data.Length - 1
            Contents(i).Adr = 0
            Contents(i).Cmd = "R"c
            Contents(i).Content = 0
            Contents(i).Result = e_ErrorType.NORESULT
        Next
        str = ""
        For i = 0 To Data.Length - 1
            str = str & " Cmd: " & Data(i).Cmd.ToString()
            str = str & " Adr: " & Data(i).Adr.ToString()
            str = str & " Content: " & Data(i).Content.ToString()
            MessageBox.Show(str)
            str = ""
        Next
    End Sub

    Public Overrides Sub DirectWrite_ID_Result(Result As e_ErrorType, ID As UInt16, ByRef Data() As clsDirectDataContent)
    End Sub

    Public Overrides Sub DirectWriteResult(Result As e_ErrorType)
    End Sub

    Public Overrides Sub ReadInfoNumbersResult(Result As e_ErrorType, ByRef Contents() As clsInfoNumberContent)
    End Sub

    ''' <summary>
    ''' Routes read answers by ID into the matching list and moves the job state on. Statistic
    ''' counter lists chain into the bitmap stream that builds the statistic list, whose own read
    ''' then ends the job, while max value and time counter lists end their part directly.
    ''' Identification answers continue a pending write only when CheckIdentdata accepts the device.
    ''' </summary>
    Public Overrides Sub ReadInfoNumbers_ID_Result(Result As e_ErrorType, ID As UInt16, ByRef Contents() As clsInfoNumberContent)
        ' Failed or empty answers are dropped without touching any state, so the job stays in its
        ' current state.
        If IsNothing(Contents) Or (Not Result = e_ErrorType.SUCCESS) Then Exit Sub 'Should not happen
        Dim Content(Contents.Length - 1) As clsInfoNumberContent

        Dim i As Integer
        Dim str As String
        Dim bHWOk As Boolean

        For i = 0 To Contents.Length - 1
            Content(i) = New clsInfoNumberContent
        Next

        For i = 0 To Contents.Length - 1
            Content(i) = Contents(i)
        Next
        Select Case ID
            Case ID_K5_Paras
                SetInfoNumberToList(K5Paras, Content)
                If TransferReady(K5Paras, False) Then
                    StateParaRW = eStatePara.ReadingReady
                End If
            Case ID_K5_UserStat
                SetInfoNumberToList(K5UserStat, Content)
                ' K5UserStat values only finish the job once the counter step has moved it to
                ' ReadingErrors.
                If StateStatCompleteUserStat = eStateStat.ReadingErrors Then
                    If TransferReady(K5UserStat, False) Then StateStatCompleteUserStat = eStateStat.ReadingErrorsReady
                End If

            Case ID_K5_UserCounter
                SetInfoNumberToList(K5UserCounter, Content)
                If StateStatCompleteUserStat = eStateStat.ReadingCounter Then
                    If TransferReady(K5UserCounter, False) Then
                        StateStatCompleteUserStat = eStateStat.ReadingCounterReady
                        ' ReadingCounterReady is replaced by ReadingErrors in the same call, so it
                        ' is never seen between calls; the bitmap stream then collects the numbers
                        ' for K5UserStat.
                        StartReadUserStat() 'start reading stat
                        StateStatCompleteUserStat = eStateStat.ReadingErrors
                    End If
                End If

            Case ID_K5_Stat
                SetInfoNumberToList(K5Stat, Content)
                If StateStatCompleteRalravioStat = eStateStat.ReadingErrors Then
                    If TransferReady(K5Stat, False) Then StateStatCompleteRalravioStat = eStateStat.ReadingErrorsReady
                End If

            Case ID_K5_StatCounter
                SetInfoNumberToList(K5StatCounter, Content)
                If StateStatCompleteRalravioStat = eStateStat.ReadingCounter Then
                    If TransferReady(K5StatCounter, False) Then
                        StateStatCompleteRalravioStat = eStateStat.ReadingCounterReady
                        StartReadStat() 'start reading stat
                        StateStatCompleteRalravioStat = eStateStat.ReadingErrors
                    End If
                End If
            Case ID_K5_UserMaxValue
                SetInfoNumberToList(K5UserMaxValue, Content)
                ' Max value and time counter parts go from ReadingCounter straight to
                ' ReadingErrorsReady.
                If StateUserMaxValue = eStateStat.ReadingCounter Then
                    If TransferReady(K5UserMaxValue, False) Then StateUserMaxValue = eStateStat.ReadingErrorsReady
                End If
            Case ID_K5_MaxValue
                SetInfoNumberToList(K5MaxValue, Content)
                If StateMaxValue = eStateStat.ReadingCounter Then
                    If TransferReady(K5MaxValue, False) Then StateMaxValue = eStateStat.ReadingErrorsReady
                End If
            Case ID_K5_UserTimeCnt
                SetInfoNumberToList(K5UserTimeCnt, Content)
                If StateUserTimeCnt = eStateStat.ReadingCounter Then
                    If TransferReady(K5UserTimeCnt, False) Then StateUserTimeCnt = eStateStat.ReadingErrorsReady
                End If

            Case ID_K5_TimeCnt
                SetInfoNumberToList(K5TimeCnt, Content)
                If StateTimeCnt = eStateStat.ReadingCounter Then
                    If TransferReady(K5TimeCnt, False) Then StateTimeCnt = eStateStat.ReadingErrorsReady
                End If

            ' History values are only stored; StateHistRW is driven by the &H4 stream records.
            Case ID_K5_History
                SetInfoNumberToList(K5History, Content)


            Case ID_K5_PIN
                SetInfoNumberToList(K5PIN, Content)
                If TransferReady(K5PIN, False) Then
                    StatePINRW = eStatePara.ReadingReady
                End If
            Case ID_K5_HWParas
                SetInfoNumberToList(K5HWParas, Content)
                If TransferReady(K5HWParas, False) Then
                    StateHWParaRW = eStatePara.ReadingReady
                End If

            Case ID_K5_Identdata

                SetInfoNumberToList(K5Identdata, Content)
                If TransferReady(K5Identdata, False) Then
                    bHWOk = CheckIdentdata()
                    ' Only a pending parameter or PIN write continues; a mismatch shows a message
                    ' and leaves the state at Writing, so no mode change or write follows.
                    If StateParaRW = eStatePara.Writing Or StatePINRW = eStatePara.Writing Then
                        If Not bHWOk Then
                            MessageBox.Show("Different Device detected!" & ControlChars.Lf & "Please read out data.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)

                        End If
                        If bHWOk Then
                            myDataInterface.GetMode(Me)
                        End If
                    End If
                End If

            ' Unknown IDs are shown with all their contents.
            Case Else 'ViewItems_Readdata
                str = Result.ToString() & " " & ID.ToString()
                For i = 0 To Contents.Length - 1
                    str = str & " InfoNr: " & Content(i).InfoNumber.ToString()
                    str = str & " Content: " & Content(i).Content.ToString()
                Next
                MessageBox.Show(str)

        End Select
    End Sub

    Public Overrides Sub WriteInfoNumbersResult(Result As e_ErrorType, ByRef Contents() As clsInfoNumberContent)
    End Sub

    ''' <summary>
    ''' Handles write confirmations by ID; a failed telegram or entry stops the chain with a
    ''' message. A completed parameter or PIN write requests service 32788 with parameter 3, whose
    ''' answer leads to the checksum write under ID_K5_Paras_CRC, and the confirmation of that write
    ''' leaves programming mode. The hardware checksum confirmation requests service 32774 instead.
    ''' </summary>
    Public Overrides Sub WriteInfoNumbers_ID_Result(Result As e_ErrorType, ID As UInt16, ByRef Contents() As clsInfoNumberContent)
        Dim Content() As clsInfoNumberContent

        Dim i As Integer
        Dim str As String
        Dim ok As Boolean = True
        If IsNothing(Contents) Or (Not Result = e_ErrorType.SUCCESS) Then
            MessageBox.Show("Error Tel: " & Result.ToString())
            Exit Sub 'should not happen
        End If
        ReDim Content(Contents.Length() - 1)
        For i = 0 To Content.Length - 1
            Content(i) = New clsInfoNumberContent
        Next

        ' The loop stops at the first failed entry, so i still points at it for the message below.
        For i = 0 To Contents.Length - 1
            Content(i) = Contents(i)
            If Not Content(i).Result = e_ErrorType.SUCCESS Then
                ok = False
                Exit For
            End If
        Next

        If Not ok Then
            MessageBox.Show("Error Tel: " & Content(i).Result.ToString())
            Exit Sub
        End If

        Select Case ID
            Case ID_K5_Paras
                SetInfoNumberToList(K5Paras, Content)
                ' TransferReady with bWrite needs every entry cleared by prepareData to be
                ' confirmed before the checksum is requested.
                If TransferReady(K5Paras, True) Then
                    myDataInterface.ServiceK8Request(Me, &H4, 32788, 3, 0)
                    '4;32788;3;0
                End If
            Case ID_K5_UserStat
                SetInfoNumberToList(K5UserStat, Content)
            Case ID_K5_Stat
                SetInfoNumberToList(K5Stat, Content)
            Case ID_K5_UserCounter
                SetInfoNumberToList(K5UserCounter, Content)
            Case ID_K5_StatCounter
                SetInfoNumberToList(K5StatCounter, Content)
            Case ID_K5_UserMaxValue
                SetInfoNumberToList(K5UserMaxValue, Content)
            Case ID_K5_MaxValue
                SetInfoNumberToList(K5MaxValue, Content)
            Case ID_K5_UserTimeCnt
                SetInfoNumberToList(K5UserTimeCnt, Content)
            Case ID_K5_TimeCnt
                SetInfoNumberToList(K5TimeCnt, Content)
            Case ID_K5_History
                SetInfoNumberToList(K5History, Content)
            Case ID_K5_Paras_CRC
                Need_ProgMode_ON = False
                ' Leaving programming mode with no required level ends the write;
                ' SetProgrammingModeResult then marks the parameter or PIN job WritingReady.
                Need_Accesslevel = 0
                myDataInterface.SetProgrammingMode(Me, Need_ProgMode_ON)

            Case ID_K5_PIN
                SetInfoNumberToList(K5PIN, Content)
                If TransferReady(K5PIN, True) Then
                    myDataInterface.ServiceK8Request(Me, &H4, 32788, 3, 0)
                End If
            Case ID_K5_HWParas
                ' Hardware parameter confirmations are only stored.
                SetInfoNumberToList(K5HWParas, Content)

            Case ID_K5_HWParas_CRC

                myDataInterface.ServiceK8Request(Me, &H4, 32774, 1, 0)


            Case Else 'ViewItems_Readdata
                str = Result.ToString() & " " & ID.ToString()
                For i = 0 To Contents.Length - 1
                    str = str & " InfoNr: " & Content(i).InfoNumber.ToString()
                    str = str & " Content: " & Content(i).Content.ToString()
                Next
                MessageBox.Show(str)
        End Select
    End Sub

    Public Overrides Sub ServiceRequestResult(Result As e_ErrorType, Data1 As Byte, Data2 As Byte)
    End Sub

    ''' <summary>
    ''' Answers to service requests, told apart by telegram type and command. For 32788 and 32774 a
    ''' Data1 of &amp;H82 repeats the request with the same parameter, &amp;H1 repeats it with last
    ''' argument 1, and &amp;H0 finishes: 32788 turns Data2 and Data3 into the checksum to write,
    ''' 32774 leaves programming mode. Commands 32791 and 2925 finish statistic and history resets,
    ''' and type &amp;H90 continues a K9 stream.
    ''' </summary>
    Public Overrides Sub ServiceRequestResponseResult(Result As e_ErrorType, TelType As Byte, Cmd As UInt16, Para1 As Byte, Para2 As Byte, ByVal Data1 As Byte, ByVal Data2 As Byte, ByVal Data3 As Byte)
        If Result <> e_ErrorType.SUCCESS Then Exit Sub

        If TelType = &H84 And Cmd = 32788 Then
            If Data1 = &H82 Then 'gegenstelle hat noch nicht geantwortet
                myDataInterface.ServiceK8Request(Me, &H4, 32788, Para1, 0)
            End If
            If Data1 = &H1 Then 'gegenstelle hat Befehl zurückgesetzt
                myDataInterface.ServiceK8Request(Me, &H4, 32788, Para1, 1)
            End If
            If Data1 = &H0 Then
                Dim aCRC As UInt16
                ' The checksum is the 16-bit complement of the returned word: Data2 = &H12 and
                ' Data3 = &H34 give 65535 - 4660 = 60875.
                aCRC = 65535 - (Data2 * 256 + Data3)
                Dim CRC_Content(0) As clsInfoNumberContent

                CRC_Content(0) = New clsInfoNumberContent
                CRC_Content(0).Content = aCRC
                CRC_Content(0).Result = e_ErrorType.NORESULT
                ' Para1 3 answers the request sent after a parameter or PIN write and writes
                ' number 3153; Para1 1 writes 3175 under the hardware checksum ID.
                Select Case Para1
                    Case 3
                        CRC_Content(0).InfoNumber = 3153
                        myDataInterface.WriteInfoNumbers_ID(Me, ID_K5_Paras_CRC, CRC_Content)
                    Case 1
                        CRC_Content(0).InfoNumber = 3175
                        myDataInterface.WriteInfoNumbers_ID(Me, ID_K5_HWParas_CRC, CRC_Content)
                    Case Else
                        MessageBox.Show("Invalid interval request!")
                End Select
            End If
        End If

        If TelType = &H84 And Cmd = 32774 Then
            If Data1 = &H82 Then 'gegenstelle hat noch nicht geantwortet
                myDataInterface.ServiceK8Request(Me, &H4, 32774, Para1, 0)
            End If
            If Data1 = &H1 Then 'gegenstelle hat Befehl zurückgesetzt
                myDataInterface.ServiceK8Request(Me, &H4, 32774, Para1, 1)
            End If
            If Data1 = &H0 Then
                Need_ProgMode_ON = False
                Need_Accesslevel = 0
                myDataInterface.SetProgrammingMode(Me, Need_ProgMode_ON)
            End If
        End If

        If TelType = &H84 And Cmd = 32791 Then
            ' Para1 tells the two resets apart, matching the 1 and 0 sent by
            ' SetProgrammingModeResult; both finish with the same message text.
            If Para1 = 1 Then
                If Data1 = &H1 Then 'gegenstelle hat Befehl zurückgesetzt
                    myDataInterface.ServiceK8Request(Me, &H4, 32791, Para1, 1)
                End If
                If Data1 = &H0 Then
                    StateUserStatRW = eStatePara.WritingReady
                    MessageStateUserStaRW = "Reset Statistics successfull"
                End If
            End If
            If Para1 = 0 Then
                If Data1 = &H1 Then 'gegenstelle hat Befehl zurückgesetzt
                    myDataInterface.ServiceK8Request(Me, &H4, 32791, Para1, 1)
                End If
                If Data1 = &H0 Then
                    StateStatRW = eStatePara.WritingReady
                    MessageStateUserStaRW = "Reset Statistics successfull"
                End If
            End If
        End If

        If TelType = &H80 And Cmd = 2925 Then ' K0 2925 ResetHistory Accesslvl 0
            If Data1 = &H1 Then 'gegenstelle hat Befehl zurückgesetzt
                myDataInterface.ServiceK8Request(Me, &H0, 2925, Para1, 1)
            End If
            If Data1 = &H0 Then
                StateHistRW = eStatePara.WritingReady
                MessageStateHistRW = "Reset History successfull"
            End If
        End If

        ' Passes Cmd, Data1 and the word Para1 * 256 + Para2 (Para1 = 1 and Para2 = 4 give 260) on
        ' to ReadK9_1.
        If TelType = &H90 Then
            myDataInterface.ReadK9_1(Me, Cmd, 0, Data1, (Para1 * 256 + Para2))
        End If
    End Sub

    ''' <summary>
    ''' Ready flag of a counter, event or output stream; ID_K5_MaxValue is 15, the time counter
    ''' stream &amp;HF. Any other ID, including &amp;H3 and &amp;H4, gives False.
    ''' </summary>
    Public Function GetK9_Counter_Stream_Status(StreamID As UInt16) As Boolean
        Dim AllOk As Boolean
        Select Case StreamID
            Case ID_K5_MaxValue
                AllOk = TimeCnt_stream_ready
            Case &H10
                AllOk = UserTimeCnt_stream_ready
            Case &H11
                AllOk = Counter_stream_ready
            Case &H12
                AllOk = CustomCounter_stream_ready
            Case &H17
                AllOk = Event_stream_ready
            Case &H18
                AllOk = Output_stream_ready
            Case &H19
                AllOk = MaxValue_stream_ready
            Case &H1A
                AllOk = UserMaxValue_stream_ready
            Case Else
                AllOk = False
        End Select
        Return AllOk
    End Function


    ''' <summary>
    ''' Little-endian: bytes &amp;H78, &amp;H56, &amp;H34, &amp;H12 give &amp;H12345678; CUInt
    ''' widens each byte before shifting so the high bytes are kept.
    ''' </summary>
    Public Function clc4ByteToUINT32(LB As Byte, MB As Byte, HB As Byte, HHB As Byte) As UInteger
        Dim aValue As UInteger
        aValue = (CUInt(HHB) << 24) + (CUInt(HB) << 16) + (CUInt(MB) << 8) + LB
        Return aValue
    End Function

    ''' <summary>
    ''' Decodes one chunk of a K9 stream chosen by ID and marks the stream complete once the offset
    ''' or record count shows the last chunk; failed chunks are ignored. Counter streams append
    ''' two-byte info numbers to their lists and then start the value read if the job is still
    ''' streaming, record streams fill fixed records, and the &amp;H3 stream is a bitmap of numbers.
    ''' </summary>
    Public Overrides Sub ReadK9_1_ResponseResult(Result As e_ErrorType, ID As UInt16, offset As UInt16, Data() As Byte)
        If Result <> e_ErrorType.SUCCESS Then Exit Sub
        Dim aOffset As UInt16
        If ID = &H3 Then 'Read StatistikBlock K9- Stream Statistics 01 00 00 C4 01 FA FF

            Dim aAdr As Integer
            Dim a As Integer
            ' Chunk offset times 8 continues the bit numbering from one chunk to the next.
            Dim UserStatStartAdr As Integer = 8 * offset
            If CustomStat_stream Then
                aAdr = 0
                ' The last byte of each chunk is not scanned. Bit a of byte aAdr selects number
                ' base + 8 * offset + aAdr * 8 + a + 1: offset 2, byte 0, bit 0 gives 3500 + 16 +
                ' 1 = 3517, and a byte &H05 at offset 0 adds 3501 and 3503.
                For aAdr = 0 To Data.Length - 2
                    For a = 0 To 7 'scanne alle 8 bits eines Bytes
                        If (Data(aAdr) And (1 << a)) > 0 Then
                            K5UserStat.AddViewItem(3500 + UserStatStartAdr + (aAdr * 8 + (a + 1)), &H2, 1, 0, 0, 65535, &H5, 0)
                        End If
                    Next
                Next

                ' A chunk with offset 20 or more (ID_K5_Paras_CRC) counts as the last one; the
                ' collected numbers are then read, and an empty list starts no read.
                If offset >= ID_K5_Paras_CRC Then
                    CustomStat_stream = False
                    If K5UserStat.getanz > 0 Then
                        StartReadInfoNrList(K5UserStat, ID_K5_UserStat, "Error in StartReadUserStat")
                    End If
                End If
            End If

            If Stat_stream Then
                aAdr = 0
                For aAdr = 0 To Data.Length - 2
                    For a = 0 To 7 'scanne alle 8 bits eines Bytes
                        If (Data(aAdr) And (1 << a)) > 0 Then
                            ' Same decoding for K5Stat with base 3200.
                            K5Stat.AddViewItem(3200 + UserStatStartAdr + (aAdr * 8 + (a + 1)), &H2, 1, 0, 0, 65535, &H5, 0)
                        End If
                    Next
                Next

                If offset >= ID_K5_Paras_CRC Then
                    Stat_stream = False
                    If K5Stat.getanz > 0 Then
                        StartReadInfoNrList(K5Stat, ID_K5_Stat, "Error in StartReadStat")
                    End If
                End If
            End If
        End If

        If ID = &H4 Then 'Read History
            ' History records are 20 bytes (ID_K5_Paras_CRC), so offset 40 fills record 2; a short
            ' chunk or one beyond the tenth record is ignored.
            aOffset = offset \ ID_K5_Paras_CRC

            If Data.Length >= ID_K5_Paras_CRC AndAlso aOffset < K9_Hist_Stream.Length Then
                K9_Hist_Stream(aOffset).Input = clc4ByteToUINT32(Data(0), Data(1), Data(2), Data(3))
                K9_Hist_Stream(aOffset).uError = clc4ByteToUINT32(Data(4), Data(5), Data(6), Data(7))
                K9_Hist_Stream(aOffset).Diag = clc4ByteToUINT32(Data(8), Data(9), Data(10), Data(11))
                K9_Hist_Stream(aOffset).Std = clc4ByteToUINT32(Data(12), Data(13), Data(14), Data(15))
                ' Bytes 0 to 15 hold four 32-bit words, bytes 16 and 17 a little-endian 16-bit
                ' code, then come two single bytes.
                K9_Hist_Stream(aOffset).ECode_L = Data(16) + 256 * Data(17)
                K9_Hist_Stream(aOffset).ECode_s = Data(18)
                K9_Hist_Stream(aOffset).uStep = Data(19)
                K9_Hist_Stream(aOffset).valid = True
            End If


            ' The whole array is checked after each record, so the read ends only when all ten are
            ' valid.
            If GetK9_Hist_Stream_Status() Then
                StateHistRW = eStatePara.ReadingReady
                Exit Sub
            End If
        End If
        If ID = &HF Then 'Read TimeCnt
            aOffset = offset \ 4
            If Data.Length >= 4 Then
                ' Each 4-byte chunk carries two little-endian info numbers, and AddViewItem
                ' ignores numbers already listed; an offset of 4 or more ends the time counter
                ' streams.
                K5TimeCnt.AddViewItem(Data(0) + 256 * Data(1), &H2, 1, 0, 0, 65535, &H5, 0)
                K5TimeCnt.AddViewItem(Data(2) + 256 * Data(3), &H2, 1, 0, 0, 65535, &H5, 0)
            End If
            If offset >= 4 Then
                TimeCnt_stream_ready = True
                If StateTimeCnt = eStateStat.StreamingCounter Then
                    StartReadTimeCnt()
                    StateTimeCnt = eStateStat.ReadingCounter
                End If
            End If
        End If
        If ID = &H10 Then 'Read UserTimeCnt
            aOffset = offset \ 4
            If Data.Length >= 4 Then
                K5UserTimeCnt.AddViewItem(Data(0) + 256 * Data(1), &H2, 1, 0, 0, 65535, &H5, 0)
                K5UserTimeCnt.AddViewItem(Data(2) + 256 * Data(3), &H2, 1, 0, 0, 65535, &H5, 0)
            End If
            If offset >= 4 Then
                UserTimeCnt_stream_ready = True
                If StateUserTimeCnt = eStateStat.StreamingCounter Then
                    StartReadUserTimeCnt()
                    StateUserTimeCnt = eStateStat.ReadingCounter
                End If
            End If
        End If
        If ID = &H11 Then 'Read StatCounter
            aOffset = offset \ 4
            If Data.Length >= 4 Then
                K5StatCounter.AddViewItem(Data(0) + 256 * Data(1), &H2, 1, 0, 0, 65535, &H5, 0)
                K5StatCounter.AddViewItem(Data(2) + 256 * Data(3), &H2, 1, 0, 0, 65535, &H5, 0)
            End If
            ' The counter streams end at offset 12 (ID_K5_UserTimeCnt) instead.
            If offset >= ID_K5_UserTimeCnt Then
                Counter_stream_ready = True
                If StateStatCompleteRalravioStat = eStateStat.StreamingCounter Then
                    StartReadStatCounter()
                    StateStatCompleteRalravioStat = eStateStat.ReadingCounter
                End If
            End If
        End If
        If ID = &H12 Then 'Read UserCounter
            aOffset = offset \ 4
            If Data.Length >= 4 Then
                K5UserCounter.AddViewItem(Data(0) + 256 * Data(1), &H2, 1, 0, 0, 65535, &H5, 0)
                K5UserCounter.AddViewItem(Data(2) + 256 * Data(3), &H2, 1, 0, 0, 65535, &H5, 0)
            End If
            If offset >= ID_K5_UserTimeCnt Then
                CustomCounter_stream_ready = True
                If StateStatCompleteUserStat = eStateStat.StreamingCounter Then
                    StartReadUserCounter()
                    StateStatCompleteUserStat = eStateStat.ReadingCounter
                End If
            End If
        End If
        If ID = &H17 Then 'Read Alarms with Voltage
            ' Event records are 18 bytes, so offset 36 fills record 2; bytes 0 to 3 hold the time
            ' and the rest are little-endian 16-bit fields.
            aOffset = offset \ 18
            If Data.Length >= 18 AndAlso aOffset < K9_Event_Stream.Length Then
                K9_Event_Stream(aOffset).sTime = clc4ByteToUINT32(Data(0), Data(1), Data(2), Data(3))
                K9_Event_Stream(aOffset).sEvent = Data(5) * 256 + Data(4)
                K9_Event_Stream(aOffset).sTemperature = Data(7) * 256 + Data(6)
                K9_Event_Stream(aOffset).sVoltage = Data(9) * 256 + Data(8)
                K9_Event_Stream(aOffset).sOperationgState = Data(11) * 256 + Data(10)
                K9_Event_Stream(aOffset).sLongErrorCode = Data(13) * 256 + Data(12)
                K9_Event_Stream(aOffset).sShortErrorCode = Data(15) * 256 + Data(14)
                K9_Event_Stream(aOffset).sFlameIntensity = Data(17) * 256 + Data(16)
                K9_Event_Stream(aOffset).valid = True
            End If

            If GetK9_Event_Stream_Status() Then
                StateEventRW = eStatePara.ReadingReady
            End If
        End If
        If ID = &H18 Then 'Read Output History
            aOffset = offset \ 10
            ' Chunks are appended at K9_Output_ii in arrival order regardless of offset; writing
            ' stops at the 71-byte end, and the read is ready once 70 bytes are in, after seven
            ' 10-byte chunks.
            If Data.Length >= 10 Then
                Dim i As Byte
                For i = 0 To 9
                    If K9_Output_ii >= K9_Output_Stream.Length Then Exit For
                    K9_Output_Stream(K9_Output_ii) = Data(i)
                    K9_Output_ii += 1
                Next
            End If
            If K9_Output_ii >= 70 Then
                StateOutputRW = eStatePara.ReadingReady
            End If
        End If
        If ID = &H19 Then 'MaxCounter
            ' Max value streams carry one info number per 2-byte chunk and end at offset 4.
            aOffset = offset \ 2
            If Data.Length >= 2 Then
                K5MaxValue.AddViewItem(Data(0) + 256 * Data(1), &H2, 1, 0, 0, 65535, &H5, 0)
            End If
            If offset >= 4 Then
                MaxValue_stream_ready = True
                If StateMaxValue = eStateStat.StreamingCounter Then
                    StartReadMaxValue()
                    StateMaxValue = eStateStat.ReadingCounter
                End If
            End If
        End If

        If ID = &H1A Then 'UserMaxCounter
            aOffset = offset \ 2
            If Data.Length >= 2 Then
                K5UserMaxValue.AddViewItem(Data(0) + 256 * Data(1), &H2, 1, 0, 0, 65535, &H5, 0)
            End If
            If offset >= 4 Then
                UserMaxValue_stream_ready = True
                If StateUserMaxValue = eStateStat.StreamingCounter Then
                    StartReadUserMaxValue()
                    StateUserMaxValue = eStateStat.ReadingCounter
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Combines the two bytes into a raw word and converts it to the unit in TempAnz.Unit, rounding
    ''' the last digit half away from zero. Celsius subtracts 2732 (2982 gives 25, 2987 gives 26),
    ''' Fahrenheit computes raw * 18 - 45967 in hundredths (2982 gives 7709, so 77), and any other
    ''' unit divides by ten with rounding (2987 gives 299). A raw 0 returns 0; bDelta skips the
    ''' Celsius shift and adds 2732 for Fahrenheit.
    ''' </summary>
    Public Function clc_temp(HighByte As Byte, Lowbyte As Byte, bDelta As Boolean) As Int16

        Dim temperature As Integer
        Dim result_temperature As Int16
        Dim result As Int16
        Dim result_neg As Int16

        result_temperature = 0
        result = 0
        Try
            temperature = (HighByte * 256) + Lowbyte

            If temperature = 0 Then Return 0

            Select Case TempAnz.Unit
                Case e_Temp_Unit.Celsius
                    If bDelta Then
                        temperature = (temperature - (0))
                    Else
                        temperature = (temperature - (2732))
                    End If

                    ' Rounding digit: a last digit of 5 or more adds one to the magnitude.
                    result_temperature = Math.Abs(temperature) Mod 10
                    If result_temperature >= 5 Then
                        result_temperature = 1
                    Else
                        result_temperature = 0
                    End If

                    ' Negative results are returned through result_neg. For example, 2632 gives
                    ' -100, which becomes -10.
                    If temperature < 0 Then
                        temperature = Math.Abs(temperature)
                        result_neg = (temperature \ 10) + result_temperature
                        result_neg *= -1

                        Return result_neg
                    Else
                        result_temperature = (temperature \ 10) + result_temperature
                    End If
                Case e_Temp_Unit.Fahrenheit
                    If bDelta Then
                        temperature = (temperature + (2732))
                    End If

                    temperature = (temperature * 18) - (45967)

                    ' A remainder of 50 or more rounds away from zero: -967 gives -10.
                    result_temperature = temperature Mod 100

                    If result_temperature >= 50 Then
                        result_temperature = 1
                    ElseIf result_temperature <= -50 Then
                        result_temperature = -1
                    Else
                        result_temperature = 0
                    End If

                    result_temperature = (temperature \ 100) + result_temperature

                Case Else
                    temperature = (temperature)

                    result_temperature = temperature Mod 10

                    If result_temperature >= 5 Then
                        result_temperature = 1
                    Else
                        result_temperature = 0
                    End If
                    result_temperature = (temperature \ 10) + result_temperature
            End Select

        Catch ex As Exception
            ' Any exception shows a message and the function returns 0.
            MessageBox.Show("Fehler in clc_temp")
            result_temperature = 0
        End Try

        Return result_temperature
    End Function

End Class
