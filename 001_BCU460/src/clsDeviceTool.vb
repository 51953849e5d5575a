' Describes, creates and opens BCU460, BCU465 and BCU480 devices for the framework on the OPT
' interface. The constructor fills one info record with fifteen variants, laid out as three
' hardware blocks of five, and Info returns it. GetNewDevice builds a device with default
' identification for a slot number. GetNewDeviceByIdent works the other way, mapping
' identification read from a unit back to a slot from its hardware block plus its type or subtype.
' GetNewForm opens the device window inside frmDeviceTool, which relays the window's events to the
' framework, while every iCallbackDataInterface result handler has an empty body.
Imports PrideToInterfaces

Public Class clsDeviceTool
    Inherits clsBaseDeviceTool
    Implements iCallbackDataInterface

#Region "Declarations"
    ''' <summary>
    ''' Filled once by the constructor and then read by Info, by GetNewForm for the window title and
    ''' by GetNewDeviceByIdent for the variant slots, so its layout is shared by all three.
    ''' </summary>
    Dim vDeviceToolInfo As iDeviceTool.clsDeviceToolInfo

#End Region

#Region "All public functions"
    ''' <summary>
    ''' Registers the BCU460, BCU465 and BCU480 with five variants each, in the slots GetNewDevice
    ''' and GetNewDeviceByIdent use: type Bo, Coil, CoilNs, Bo again and the subtype variant.
    ''' </summary>
    Public Sub New()
        ' Slot ii takes its hardware from hw(ii \ 5) and its suffix from kind(ii Mod 5), so both
        ' arrays must keep their order for the slot numbers used in GetNewDevice and
        ' GetNewDeviceByIdent to stay valid.
        Dim hw() As String = {"460", "465", "480"}
        Dim kind() As String = {"", "-Coil", "-CoilNs", "-Bo", "-S"}
        vDeviceToolInfo.Name = "BCU460"
        vDeviceToolInfo.Family = "BCU400"
        vDeviceToolInfo.DLL = "BCU460.dll"
        vDeviceToolInfo.DeviceTool = Me
        ' Upper bound 14 gives 15 slots, 3 hardware entries times 5 kinds; lengthening either
        ' array without raising this bound leaves the new combinations unregistered, and the index
        ' arithmetic depends on exactly five kinds per block.
        ReDim vDeviceToolInfo.Variants(14)
        ' VariantNumber must equal the array index, because GetNewDevice selects on it and
        ' GetNewDeviceByIdent indexes by it.
        For ii As Integer = 0 To vDeviceToolInfo.Variants.Length - 1
            ' Example: ii = 7 gives hw(1) = "465" and kind(2) = "-CoilNs", so the name is
            ' "BCU465-CoilNs"; ii = 10 gives "BCU480" with an empty suffix.
            vDeviceToolInfo.Variants(ii).Name = "BCU" & hw(ii \ 5) & kind(ii Mod 5)
            vDeviceToolInfo.Variants(ii).Description = "BCU" & hw(ii \ 5) & kind(ii Mod 5)
            ' Every variant gets the same picture, interface and burner communication structure;
            ' only the name, description, key and number differ between slots.
            vDeviceToolInfo.Variants(ii).Picture = My.Resources.BCU460
            vDeviceToolInfo.Variants(ii).SupportedComInterface = Types.e_ComInterfaces.OPT
            vDeviceToolInfo.Variants(ii).CommStructure = New Types.e_CommStructure() {Types.e_CommStructure.Burner}
            vDeviceToolInfo.Variants(ii).PluggedCommStructure = Types.e_CommStructure.Burner
            ' The key joins the interface, family and variant name, for example
            ' "OPT_BCU400_BCU465-CoilNs" for slot 7, so each of the 15 keys is distinct.
            vDeviceToolInfo.Variants(ii).key = "OPT_BCU400_BCU" & hw(ii \ 5) & kind(ii Mod 5)
            vDeviceToolInfo.Variants(ii).DeviceTool = Me
            vDeviceToolInfo.Variants(ii).VariantNumber = ii
        Next
    End Sub

    Public Overrides Function Info() As iDeviceTool.clsDeviceToolInfo
        Return vDeviceToolInfo
    End Function

    Public Overrides Function GetNewForm(ByVal Name As String, ByRef Device As PrideToInterfaces.iDevice) As Windows.Forms.Form
        ' The wrapper is not returned, but its WithEvents field subscribes it to the inner form's
        ' events, and that is how closing, focus and message events reach myFramework.
        Dim myForm As New frmDeviceTool
        myForm.myFramework = Me.myFramework
        myForm.frm.Text = Me.vDeviceToolInfo.Name
        ' The Id given here is the value the form later passes back in frmClosing and frmGotFocus,
        ' so the framework can tell its windows apart.
        myForm.frm.Id = Name
        ' CType throws an InvalidCastException if the device is not a clsDeviceBCU460, so only
        ' devices created by this tool may be passed in.
        myForm.frm.myDevice = CType(Device, clsDeviceBCU460)
        Return myForm.frm
    End Function

    Public Overrides Function GetNewDevice(VariantNumber As Integer) As iDevice
        Dim myDevice As New clsDeviceBCU460
        ' These identification defaults apply to every slot; the Select below adds only hardware,
        ' type, subtype and naming.
        myDevice.Identification.FWString = "KS01AA400C"
        myDevice.Identification.Baustand = "A"c
        myDevice.Identification.IdentNr = 0
        myDevice.Identification.KW = 1
        myDevice.Identification.Jahr = 12
        myDevice.Identification.SerialNr = 1

        ' A VariantNumber outside 0 to 14 matches no Case, so the device comes back with only the
        ' defaults above and no HWVariante.
        Select Case VariantNumber
            Case 1
                myDevice.Identification.HWVariante = "460"
                myDevice.Identification.Geraetetyp = clsDeviceBCU460.e_Geraeteart.Coil
                myDevice.Identification.Geraetename = "i am a new device"
                myDevice.Identification.InternalName = ""
                myDevice.Identification.DefaultName = "BCU460"
            Case 2
                myDevice.Identification.HWVariante = "460"
                myDevice.Identification.Geraetetyp = clsDeviceBCU460.e_Geraeteart.CoilNs
                myDevice.Identification.Geraetename = "i am a new device"
                myDevice.Identification.InternalName = ""
                myDevice.Identification.DefaultName = "BCU460"
            ' Slots 0 and 3 build the same Bo device. Bo cases set NetzwerkName, while Coil and
            ' CoilNs cases set Geraetename instead.
            Case 0, 3
                myDevice.Identification.HWVariante = "460"
                myDevice.Identification.Geraetetyp = clsDeviceBCU460.e_Geraeteart.Bo
                myDevice.Identification.InternalName = ""
                myDevice.Identification.DefaultName = "BCU460"
                myDevice.Identification.NetzwerkName = ""
            Case 4
                myDevice.Identification.HWVariante = "460"
                ' The subtype is written as a plain number here. A nonzero subtype is
                ' what GetNewDeviceByIdent maps back to slot 4, 9 or 14.
                myDevice.Identification.Geraetetyp = clsDeviceBCU460.e_Geraeteart.Bo
                myDevice.Identification.GeraeteSubtyp = 1
                myDevice.Identification.InternalName = ""
                myDevice.Identification.DefaultName = "BCU460"
                myDevice.Identification.NetzwerkName = ""
            ' Slots 5 and 8 write subtype 0 explicitly, whereas slots 0, 3, 10 and 13 leave
            ' GeraeteSubtyp at whatever a new clsDeviceBCU460 holds.
            Case 5, 8
                myDevice.Identification.HWVariante = "465"
                myDevice.Identification.Geraetetyp = clsDeviceBCU460.e_Geraeteart.Bo
                myDevice.Identification.GeraeteSubtyp = 0
                myDevice.Identification.InternalName = ""
                myDevice.Identification.DefaultName = "BCU465"
                myDevice.Identification.NetzwerkName = ""
            Case 6
                myDevice.Identification.HWVariante = "465"
                myDevice.Identification.Geraetetyp = clsDeviceBCU460.e_Geraeteart.Coil
                myDevice.Identification.Geraetename = "i am a new device"
                myDevice.Identification.InternalName = ""
                myDevice.Identification.DefaultName = "BCU465"
            Case 7
                myDevice.Identification.HWVariante = "465"
                myDevice.Identification.Geraetetyp = clsDeviceBCU460.e_Geraeteart.CoilNs
                myDevice.Identification.Geraetename = "i am a new device"
                myDevice.Identification.InternalName = ""
                myDevice.Identification.DefaultName = "BCU465"
            Case 9
                myDevice.Identification.HWVariante = "465"
                myDevice.Identification.Geraetetyp = clsDeviceBCU460.e_Geraeteart.Bo
                myDevice.Identification.GeraeteSubtyp = 1
                myDevice.Identification.InternalName = ""
                myDevice.Identification.DefaultName = "BCU465"
                myDevice.Identification.NetzwerkName = ""
            ' Slot 10 is handled together with 13 below, so within the 480 block the Coil and
            ' CoilNs cases come before the Bo case.
            Case 11
                myDevice.Identification.HWVariante = "480"
                myDevice.Identification.Geraetetyp = clsDeviceBCU460.e_Geraeteart.Coil
                myDevice.Identification.Geraetename = "i am a new device"
                myDevice.Identification.InternalName = ""
                myDevice.Identification.DefaultName = "BCU480"
            Case 12
                myDevice.Identification.HWVariante = "480"
                myDevice.Identification.Geraetetyp = clsDeviceBCU460.e_Geraeteart.CoilNs
                myDevice.Identification.Geraetename = "i am a new device"
                myDevice.Identification.InternalName = ""
                myDevice.Identification.DefaultName = "BCU480"
            Case 10, 13
                myDevice.Identification.HWVariante = "480"
                myDevice.Identification.Geraetetyp = clsDeviceBCU460.e_Geraeteart.Bo
                myDevice.Identification.InternalName = ""
                myDevice.Identification.DefaultName = "BCU480"
                myDevice.Identification.NetzwerkName = ""
            ' Like slots 4 and 9, this writes subtype 1, so GetNewDeviceByIdent maps the device
            ' back to the last slot of its block, here 10 + 4 = 14.
            Case 14
                myDevice.Identification.HWVariante = "480"
                myDevice.Identification.Geraetetyp = clsDeviceBCU460.e_Geraeteart.Bo
                myDevice.Identification.GeraeteSubtyp = 1
                myDevice.Identification.InternalName = ""
                myDevice.Identification.DefaultName = "BCU480"
                myDevice.Identification.NetzwerkName = ""
        End Select

        Return myDevice
    End Function

    Public Overrides Function GetNewDeviceByIdent(IdentData As clsIdentifikation, ByRef variantInfo As iDeviceTool.s_Variant) As iDevice
        Dim myDevice As New clsDeviceBCU460
        Dim _v As Integer
        ' _v is the position inside a five-slot block. Any nonzero subtype forces position 4;
        ' otherwise the type enum is used directly as the position.
        If IdentData.GeraeteSubtyp <> 0 Then
            _v = 4
        Else
            ' The enum converts to its integer value, so this mapping only works while Geraetetyp
            ' values match the slot order the constructor registers.
            _v = IdentData.Geraetetyp
        End If
        ' Identification without a firmware string, or with one lacking "400", is rejected: the
        ' method returns Nothing and leaves variantInfo unchanged.
        If Not IsNothing(IdentData.FWString) Then
            If IdentData.FWString.Contains("400") Then
                ' The three hardware checks are independent Ifs rather than ElseIf, so if
                ' HWVariante contained more than one of the strings the last match would win.
                ' Example: HWVariante "480" with subtype 1 gives _v = 4 and slot 10 + 4 = 14.
                If Not IsNothing(IdentData.HWVariante) AndAlso IdentData.HWVariante.Contains("460") Then variantInfo = vDeviceToolInfo.Variants(_v)
                If Not IsNothing(IdentData.HWVariante) AndAlso IdentData.HWVariante.Contains("465") Then variantInfo = vDeviceToolInfo.Variants(5 + _v)
                If Not IsNothing(IdentData.HWVariante) AndAlso IdentData.HWVariante.Contains("480") Then variantInfo = vDeviceToolInfo.Variants(10 + _v)
                ' The device takes the incoming identification in place of the defaults
                ' GetNewDevice would set. This happens even when no hardware string matched, in
                ' which case the device is returned but variantInfo keeps its prior value.
                myDevice.Identification = IdentData
            Else
                myDevice = Nothing
            End If
        Else
            myDevice = Nothing
        End If
        Return myDevice
    End Function
#End Region

#Region "Form"
    ''' <summary>
    ''' Relays the events of one frmDeviceBCU460 to the framework. myFramework must be set before
    ''' the form raises any event, because every handler calls it without a Nothing check.
    ''' </summary>
    Public Class frmDeviceTool
        Public myFramework As PrideToInterfaces.iFrameworkCallback
        Public WithEvents frm As frmDeviceBCU460 = New frmDeviceBCU460

        Private Sub frm_frmClosing(ID As String) Handles frm.frmClosing
            myFramework.frmClosing(ID)
        End Sub

        Private Sub frm_frmGotFocus(ID As String) Handles frm.frmGotFocus
            myFramework.frmGotFocus(ID)
        End Sub

        ''' <summary>
        ''' Saving a protocol and changing hardware parameters both go out through
        ''' SendMessage2Framework with the four integers passed unchanged, so the framework can tell
        ''' them apart only by their values.
        ''' </summary>
        Private Sub frm_frmSaveProtocol(hndle As Integer, wMessage As Integer, wPara As Integer, lPara As Integer) Handles frm.frmSaveProtocol
            myFramework.SendMessage2Framework(hndle, wMessage, wPara, lPara)
        End Sub

        Private Sub frm_frmHWParasChanged(hndle As Integer, wMessage As Integer, wPara As Integer, lPara As Integer) Handles frm.frmHWParasChanged
            myFramework.SendMessage2Framework(hndle, wMessage, wPara, lPara)
        End Sub
    End Class
#End Region

#Region "Callbacks from Framework"
    ''' <summary>
    ''' Every handler in this region has an empty body, so any result the framework delivers to this
    ''' tool through iCallbackDataInterface is accepted and has no effect here.
    ''' </summary>
    Public Sub ConfirmModeResult(Result As PrideToInterfaces.Types.e_ErrorType, Data As Byte) Implements PrideToInterfaces.iCallbackDataInterface.ConfirmModeResult

    End Sub

    Public Sub DataExchangeResult(Result As PrideToInterfaces.Types.e_ErrorType, Data() As Byte) Implements PrideToInterfaces.iCallbackDataInterface.DataExchangeResult

    End Sub

    Public Sub DirectReadResult(Result As PrideToInterfaces.Types.e_ErrorType, Data() As Byte) Implements PrideToInterfaces.iCallbackDataInterface.DirectReadResult

    End Sub

    Public Sub DirectRead_ID_Result(Result As PrideToInterfaces.Types.e_ErrorType, ID As UShort, ByRef Data() As PrideToInterfaces.Types.clsDirectDataContent) Implements PrideToInterfaces.iCallbackDataInterface.DirectRead_ID_Result

    End Sub

    Public Sub DirectWriteResult(Result As PrideToInterfaces.Types.e_ErrorType) Implements PrideToInterfaces.iCallbackDataInterface.DirectWriteResult

    End Sub

    Public Sub DirectWrite_ID_Result(Result As PrideToInterfaces.Types.e_ErrorType, ID As UShort, ByRef Data() As PrideToInterfaces.Types.clsDirectDataContent) Implements PrideToInterfaces.iCallbackDataInterface.DirectWrite_ID_Result

    End Sub

    Public Sub GetModeResult(Result As PrideToInterfaces.Types.e_ErrorType, Progmode As Boolean, AccessLevel As Byte, Testmode As Byte, Timeout As Byte) Implements PrideToInterfaces.iCallbackDataInterface.GetModeResult

    End Sub

    Public Sub ReadInfoNumbersResult(Result As PrideToInterfaces.Types.e_ErrorType, ByRef Contents() As PrideToInterfaces.Types.clsInfoNumberContent) Implements PrideToInterfaces.iCallbackDataInterface.ReadInfoNumbersResult

    End Sub

    Public Sub ReadInfoNumbers_ID_Result(Result As PrideToInterfaces.Types.e_ErrorType, ID As UShort, ByRef Contents() As PrideToInterfaces.Types.clsInfoNumberContent) Implements PrideToInterfaces.iCallbackDataInterface.ReadInfoNumbers_ID_Result

    End Sub

    Public Sub RequestModeResult(Result As PrideToInterfaces.Types.e_ErrorType, ShortAck As Boolean, RandomValue As UShort) Implements PrideToInterfaces.iCallbackDataInterface.RequestModeResult

    End Sub

    Public Sub ServiceRequestResult(Result As PrideToInterfaces.Types.e_ErrorType, Data1 As Byte, Data2 As Byte) Implements PrideToInterfaces.iCallbackDataInterface.ServiceRequestResult

    End Sub

    Public Sub ReadK9_1_ResponseResult(Result As PrideToInterfaces.Types.e_ErrorType, ID As UShort, offset As UShort, Data() As Byte) Implements PrideToInterfaces.iCallbackDataInterface.ReadK9_1_ResponseResult

    End Sub

    Public Sub ServiceRequestResponseResult(Result As PrideToInterfaces.Types.e_ErrorType, TelType As Byte, Cmd As UShort, Para1 As Byte, Para2 As Byte, Data1 As Byte, Data2 As Byte, Data3 As Byte) Implements PrideToInterfaces.iCallbackDataInterface.ServiceRequestResponseResult

    End Sub

    Public Sub SetProgrammingModeResult(Result As PrideToInterfaces.Types.e_ErrorType, Data As Byte) Implements PrideToInterfaces.iCallbackDataInterface.SetProgrammingModeResult

    End Sub

    Public Sub WriteInfoNumbersResult(Result As PrideToInterfaces.Types.e_ErrorType, ByRef Contents() As PrideToInterfaces.Types.clsInfoNumberContent) Implements PrideToInterfaces.iCallbackDataInterface.WriteInfoNumbersResult

    End Sub

    Public Sub WriteInfoNumbers_ID_Result(Result As PrideToInterfaces.Types.e_ErrorType, ID As UShort, ByRef Contents() As PrideToInterfaces.Types.clsInfoNumberContent) Implements PrideToInterfaces.iCallbackDataInterface.WriteInfoNumbers_ID_Result

    End Sub

    Public Sub RX(Result As PrideToInterfaces.Types.e_ErrorType, Data() As Byte) Implements PrideToInterfaces.iCallbackDataInterface.RX

    End Sub

    ''' <summary>
    ''' Identification arriving here is discarded; it does not reach GetNewDeviceByIdent, which only
    ''' works on identification passed to it directly.
    ''' </summary>
    Public Sub IdentResult(Result As Types.e_ErrorType, IdentData As clsIdentifikation) Implements iCallbackDataInterface.IdentResult

    End Sub

    Public Sub GetIdleServiceResult(Result As Types.e_ErrorType, Progmode As Boolean, AccessLevel As Byte, Testmode As Byte, Timeout As Byte) Implements iCallbackDataInterface.GetIdleServiceResult

    End Sub

    Public Sub ReadK9_1_FSOE_Result(Result As Types.e_ErrorType, ID As UShort, offset As UShort, Data() As Byte) Implements iCallbackDataInterface.ReadK9_1_FSOE_Result

    End Sub

    Public Sub ReadK9_0_FSOE_Result(Result As Types.e_ErrorType, ID As UShort, Len As UShort, nn As Byte, access As Byte) Implements iCallbackDataInterface.ReadK9_0_FSOE_Result

    End Sub

    Public Sub ReadK10_0_FSOE_Result(Result As Types.e_ErrorType, ID As UShort, Len As UShort, nn As Byte, access As Byte) Implements iCallbackDataInterface.ReadK10_0_FSOE_Result

    End Sub

    ''' <summary>
    ''' Like the FSOE read handlers above it, this write result is received and dropped without
    ''' changing any state of the tool.
    ''' </summary>
    Public Sub WriteK10_1_FSOE_Result(Result As Types.e_ErrorType, ID As UShort, offset As UShort, Anz As Byte) Implements iCallbackDataInterface.WriteK10_1_FSOE_Result

    End Sub
#End Region

End Class
