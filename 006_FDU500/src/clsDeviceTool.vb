' Provides the FDU500 device tool for the System500 family: the constructor fills one info record
' with ten variants, and the framework then asks the tool for devices and windows. GetNewDevice
' builds a device with default identification values for a variant number. GetNewDeviceByIdent
' keeps identification read from hardware and maps it back to one of the registered variants.
' GetNewForm wraps a new device window in a small forwarder that passes the window's events to the
' framework callback the tool holds. The communication callbacks this class implements do nothing
' with the results they receive.
Imports PrideToInterfaces.Types
Imports PrideToInterfaces
Public Class clsDeviceTool : Inherits PrideToInterfaces.clsBaseDeviceTool
    Implements PrideToInterfaces.iCallbackDataInterface

    ''' <summary>
    ''' Holds the name, family and variant table returned by Info. It is filled once in the
    ''' constructor, and GetNewDeviceByIdent hands out its variant entries.
    ''' </summary>
    Dim vDeviceToolInfo As iDeviceTool.clsDeviceToolInfo
    Public Overrides Function Info() As iDeviceTool.clsDeviceToolInfo
        Return vDeviceToolInfo
    End Function

    ''' <summary>
    ''' Registers the ten variants: 0 to 4 on "510" hardware, 5 to 9 the same on "520", in the
    ''' order GetNewDevice and GetNewDeviceByIdent number them.
    ''' </summary>
    Public Sub New()
        vDeviceToolInfo.Name = "FDU500"
        vDeviceToolInfo.Family = "System500"
        vDeviceToolInfo.DeviceTool = Me
        ' ReDim with upper bound 9 gives ten slots, indexes 0 to 9. GetNewDeviceByIdent relies on
        ' this when it adds 5 to reach the 520 entries.
        ReDim vDeviceToolInfo.Variants(9)
        For ii As Integer = 0 To vDeviceToolInfo.Variants.Length - 1
            ' Indexes below 5 get the 510 name and the rest get 520. For index 7 the suffix is 7
            ' Mod 5 = 2, giving description "FDU520 2" and key "NC_System500_FDU520_2".
            Dim hw As String = If(ii < 5, "FDU510", "FDU520")
            vDeviceToolInfo.Variants(ii).Name = hw
            vDeviceToolInfo.Variants(ii).Description = hw & " " & (ii Mod 5).ToString
            vDeviceToolInfo.Variants(ii).Picture = My.Resources.FDU
            vDeviceToolInfo.Variants(ii).SupportedComInterface = Types.e_ComInterfaces.OPT
            vDeviceToolInfo.Variants(ii).CommStructure = New Types.e_CommStructure() {Types.e_CommStructure.II_Level}
            vDeviceToolInfo.Variants(ii).key = "NC_System500_" & hw & "_" & (ii Mod 5).ToString
            vDeviceToolInfo.Variants(ii).DeviceTool = Me
            vDeviceToolInfo.Variants(ii).PluggedCommStructure = Types.e_CommStructure.System500
            ' VariantNumber equals the array index, which is the number GetNewDevice switches on.
            vDeviceToolInfo.Variants(ii).VariantNumber = ii
        Next
    End Sub
    ''' <summary>
    ''' Wraps one device window and relays its closing, focus, message and restart events to
    ''' myFramework. myFramework must be set before the window raises any of them, or the handlers
    ''' hit a null reference.
    ''' </summary>
    Public Class frmDeviceTool
        Public myFramework As iFrameworkCallback

        Public WithEvents frm As New frmDeviceFDU500
        Private Sub frm_frmClosing(ID As String) Handles frm.frmClosing
            myFramework.frmClosing(ID)
        End Sub

        Private Sub frm_frmGotFocus(ID As String) Handles frm.frmGotFocus
            myFramework.frmGotFocus(ID)
        End Sub

        ''' <summary>
        ''' The save-protocol and hardware-parameter events both pass their four message values
        ''' unchanged to the same framework call.
        ''' </summary>
        Private Sub frm_frmSaveProtocol(hndle As Integer, wMessage As Integer, wPara As Integer, lPara As Integer) Handles frm.frmSaveProtocol
            myFramework.SendMessage2Framework(hndle, wMessage, wPara, lPara)
        End Sub

        Private Sub frm_frmHWParasChanged(hndle As Integer, wMessage As Integer, wPara As Integer, lPara As Integer) Handles frm.frmHWParasChanged
            myFramework.SendMessage2Framework(hndle, wMessage, wPara, lPara)
        End Sub
        Private Sub frmRestartInterface(start As Integer) Handles frm.sendRestartInterface
            myFramework.SendRestartInterface(start)
        End Sub
    End Class

    ''' <summary>
    ''' Returns the inner window, not the wrapper. The wrapper's framework reference is copied from
    ''' this tool at creation, so the tool's myFramework must be set before windows are requested.
    ''' Device is taken ByRef but is only stored on the window.
    ''' </summary>
    Public Overrides Function GetNewForm(Name As String, ByRef Device As iDevice) As Form
        Dim newdevice As New frmDeviceTool
        newdevice.myFramework = Me.myFramework
        newdevice.frm.Text = vDeviceToolInfo.Name
        ' The caller's Name becomes the window Id, while the title is always the tool name.
        newdevice.frm.Id = Name
        newdevice.frm.myDevice = Device
        Return newdevice.frm
    End Function


    ''' <summary>
    ''' Builds a device with fixed identification defaults shared by every variant, then sets
    ''' hardware variant, device type and names by VariantNumber. A number outside 0 to 9 matches no
    ''' Case and keeps only the shared defaults.
    ''' </summary>
    Public Overrides Function GetNewDevice(VariantNumber As Integer) As iDevice
        Dim newdevice As New clsDeviceFDU500
        newdevice.Identification.FWString = "KS01AA510C"
        newdevice.Identification.Baustand = "A"c
        newdevice.Identification.IdentNr = 0
        newdevice.Identification.KW = 1
        newdevice.Identification.Jahr = 12
        newdevice.Identification.SerialNr = 1
        ' Variants 1, 2, 6 and 7 set a device name, while 0, 3, 4, 5, 8 and 9 clear the network
        ' name instead. Only 4, 5, 8 and 9 set a subtype.
        Select Case VariantNumber
            Case 1
                newdevice.Identification.HWVariante = "510"
                newdevice.Identification.Geraetetyp = 1
                newdevice.Identification.Geraetename = "i am a new device"
                newdevice.Identification.InternalName = ""
                newdevice.Identification.DefaultName = "FDU510"
            Case 2
                newdevice.Identification.HWVariante = "510"
                newdevice.Identification.Geraetetyp = 2
                newdevice.Identification.Geraetename = "i am a new device"
                newdevice.Identification.InternalName = ""
                newdevice.Identification.DefaultName = "FDU510"
            ' Variants 0 and 3 produce identical identification, as do 5 and 8 on the 520 side.
            Case 0, 3
                newdevice.Identification.HWVariante = "510"
                newdevice.Identification.Geraetetyp = 0
                newdevice.Identification.InternalName = ""
                newdevice.Identification.DefaultName = "FDU510"
                newdevice.Identification.NetzwerkName = ""
            ' This is type 1 with subtype 1 on 510 hardware, whereas its 520 counterpart, variant
            ' 9, uses type 0 with subtype 1.
            Case 4
                newdevice.Identification.HWVariante = "510"
                newdevice.Identification.Geraetetyp = 1
                newdevice.Identification.GeraeteSubtyp = 1
                newdevice.Identification.InternalName = ""
                newdevice.Identification.DefaultName = "FDU510"
                newdevice.Identification.NetzwerkName = ""
            Case 5, 8
                newdevice.Identification.HWVariante = "520"
                newdevice.Identification.Geraetetyp = 0
                newdevice.Identification.GeraeteSubtyp = 0
                newdevice.Identification.InternalName = ""
                newdevice.Identification.DefaultName = "FDU520"
                newdevice.Identification.NetzwerkName = ""
            Case 6
                newdevice.Identification.HWVariante = "520"
                newdevice.Identification.Geraetetyp = 1
                newdevice.Identification.Geraetename = "i am a new device"
                newdevice.Identification.InternalName = ""
                newdevice.Identification.DefaultName = "FDU520"
            Case 7
                newdevice.Identification.HWVariante = "520"
                newdevice.Identification.Geraetetyp = 2
                newdevice.Identification.Geraetename = "i am a new device"
                newdevice.Identification.InternalName = ""
                newdevice.Identification.DefaultName = "FDU520"
            Case 9
                newdevice.Identification.HWVariante = "520"
                newdevice.Identification.Geraetetyp = 0
                newdevice.Identification.GeraeteSubtyp = 1
                newdevice.Identification.InternalName = ""
                newdevice.Identification.DefaultName = "FDU520"
                newdevice.Identification.NetzwerkName = ""
        End Select

        Return newdevice
    End Function
    ''' <summary>
    ''' Handlers required by iCallbackDataInterface; each one here has an empty body, so results
    ''' reported to the tool have no effect.
    ''' </summary>
    Public Sub ConfirmModeResult(Result As e_ErrorType, Data As Byte) Implements iCallbackDataInterface.ConfirmModeResult
    End Sub

    Public Sub DataExchangeResult(Result As e_ErrorType, Data() As Byte) Implements iCallbackDataInterface.DataExchangeResult
    End Sub

    Public Sub DirectReadResult(Result As e_ErrorType, Data() As Byte) Implements iCallbackDataInterface.DirectReadResult
    End Sub

    Public Sub DirectRead_ID_Result(Result As e_ErrorType, ID As UInt16, ByRef Data() As clsDirectDataContent) Implements iCallbackDataInterface.DirectRead_ID_Result
    End Sub

    Public Sub DirectWriteResult(Result As e_ErrorType) Implements iCallbackDataInterface.DirectWriteResult
    End Sub

    Public Sub DirectWrite_ID_Result(Result As e_ErrorType, ID As UInt16, ByRef Data() As clsDirectDataContent) Implements iCallbackDataInterface.DirectWrite_ID_Result
    End Sub

    Public Sub GetModeResult(Result As e_ErrorType, Progmode As Boolean, AccessLevel As Byte, Testmode As Byte, Timeout As Byte) Implements iCallbackDataInterface.GetModeResult
    End Sub

    Public Sub ReadInfoNumbersResult(Result As e_ErrorType, ByRef Contents() As clsInfoNumberContent) Implements iCallbackDataInterface.ReadInfoNumbersResult
    End Sub

    Public Sub ReadInfoNumbers_ID_Result(Result As e_ErrorType, ID As UInt16, ByRef Contents() As clsInfoNumberContent) Implements iCallbackDataInterface.ReadInfoNumbers_ID_Result
    End Sub

    Public Sub RequestModeResult(Result As e_ErrorType, ShortAck As Boolean, RandomValue As UShort) Implements iCallbackDataInterface.RequestModeResult
    End Sub

    Public Sub ServiceRequestResult(Result As e_ErrorType, Data1 As Byte, Data2 As Byte) Implements iCallbackDataInterface.ServiceRequestResult
    End Sub
    Sub ReadK9_1_ResponseResult(Result As e_ErrorType, ID As UInt16, offset As UInt16, Data As Byte()) Implements iCallbackDataInterface.ReadK9_1_ResponseResult

    End Sub
    Sub ServiceRequestResponseResult(Result As e_ErrorType, TelType As Byte, Cmd As UInt16, Para1 As Byte, Para2 As Byte, Data1 As Byte, Data2 As Byte, Data3 As Byte) Implements iCallbackDataInterface.ServiceRequestResponseResult

    End Sub
    Public Sub SetProgrammingModeResult(Result As e_ErrorType, Data As Byte) Implements iCallbackDataInterface.SetProgrammingModeResult
    End Sub

    Public Sub WriteInfoNumbersResult(Result As e_ErrorType, ByRef Contents() As clsInfoNumberContent) Implements iCallbackDataInterface.WriteInfoNumbersResult
    End Sub

    Public Sub WriteInfoNumbers_ID_Result(Result As e_ErrorType, ID As UInt16, ByRef Contents() As clsInfoNumberContent) Implements iCallbackDataInterface.WriteInfoNumbers_ID_Result
    End Sub
    Public Sub RX(Result As e_ErrorType, Data() As Byte) Implements iCallbackDataInterface.RX
    End Sub
    Public Sub IdentResult(Result As e_ErrorType, IdentData As clsIdentifikation) Implements iCallbackDataInterface.IdentResult
    End Sub

    Public Sub GetIdleServiceResult(Result As e_ErrorType, Progmode As Boolean, AccessLevel As Byte, Testmode As Byte, Timeout As Byte) Implements iCallbackDataInterface.GetIdleServiceResult

    End Sub

    ''' <summary>
    ''' Accepts identification only when the firmware string exists and contains "51". Otherwise it
    ''' returns Nothing and leaves variantInfo untouched. On acceptance the device takes over
    ''' IdentData itself rather than defaults.
    ''' </summary>
    Public Overrides Function GetNewDeviceByIdent(IdentData As clsIdentifikation, ByRef variantInfo As iDeviceTool.s_Variant) As iDevice
        Dim newdevice As New clsDeviceFDU500

        Dim variantNo As Integer
        ' Any nonzero subtype selects slot 4; otherwise the device type is the slot. For example,
        ' type 2 with subtype 0 gives slot 2, and type 0 with subtype 3 gives slot 4.
        If IdentData.GeraeteSubtyp <> 0 Then
            variantNo = 4
        Else
            variantNo = IdentData.Geraetetyp
        End If
        If Not IsNothing(IdentData.FWString) Then
            If IdentData.FWString.Contains("51") Then
                ' A hardware string containing "51" picks the slot directly, and one containing
                ' "52" picks slot plus 5, so slot 4 on "520" hardware gives Variants(9). If
                ' neither matches, variantInfo keeps whatever the caller passed in, but the device
                ' is still returned.
                If IdentData.HWVariante.Contains("51") Then
                    variantInfo = vDeviceToolInfo.Variants(variantNo)

                End If
                If IdentData.HWVariante.Contains("52") Then
                    variantInfo = vDeviceToolInfo.Variants(variantNo + 5)
                End If
                newdevice.Identification = IdentData
            Else
                newdevice = Nothing
            End If
        Else
            newdevice = Nothing
        End If
        Return newdevice
    End Function
    ''' <summary>
    ''' Like the handlers above, the FSOE read and write results are received and discarded.
    ''' </summary>
    Sub ReadK9_1_FSOE_Result(Result As e_ErrorType, ID As UInt16, offset As UInt16, Data() As Byte) Implements iCallbackDataInterface.ReadK9_1_FSOE_Result

    End Sub

    Sub ReadK9_0_FSOE_Result(Result As e_ErrorType, ID As UInt16, Len As UInt16, nn As Byte, access As Byte) Implements iCallbackDataInterface.ReadK9_0_FSOE_Result

    End Sub

    Sub ReadK10_0_FSOE_Result(Result As e_ErrorType, ID As UInt16, Len As UInt16, nn As Byte, access As Byte) Implements iCallbackDataInterface.ReadK10_0_FSOE_Result

    End Sub

    Sub WriteK10_1_FSOE_Result(Result As e_ErrorType, ID As UInt16, offset As UInt16, Anz As Byte) Implements iCallbackDataInterface.WriteK10_1_FSOE_Result

    End Sub
End Class
