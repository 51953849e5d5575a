' Registers one device family with the host framework. The constructor fills an eight-entry
' variant table, and Info hands that table out. The framework then asks for a device object,
' either by variant index through GetNewDevice or by identification data through
' GetNewDeviceByIdent, and for an editor window through GetNewForm. Indices 0 to 3 hold the "500"
' hardware variant and 4 to 7 the "505" one, each group in the order OPT, PN, EIP, MB, and both
' device factories depend on that layout. The nested frmDeviceTool relays the window's events to
' the framework callback, and the interface callback methods have empty bodies.
Imports PrideToInterfaces

Public Class clsDeviceTool
    Inherits clsBaseDeviceTool
    Implements iCallbackDataInterface

    ''' <summary>
    ''' Filled once in the constructor and returned as is by Info; every variant entry in it points
    ''' back at this instance through DeviceTool.
    ''' </summary>
    Private vDeviceToolInfo As iDeviceTool.clsDeviceToolInfo

    Public Overrides Function Info() As iDeviceTool.clsDeviceToolInfo
        Return vDeviceToolInfo
    End Function

    ''' <summary>
    ''' Builds the editor window for one device. The Name argument becomes the form's Id, and Device
    ''' is handed to the form by reference.
    ''' </summary>
    Public Overrides Function GetNewForm(Name As String, ByRef Device As iDevice) As Form
        Dim frmT As New frmDeviceTool
        ' Must be set before the form raises any event, because each relay handler in
        ' frmDeviceTool calls myFramework without a Nothing check.
        frmT.myFramework = myFramework
        frmT.frm.Text = vDeviceToolInfo.Name
        ' This Id is the value handed back to the framework when the form raises frmClosing or
        ' frmGotFocus, so it must identify this window to the caller.
        frmT.frm.Id = Name
        frmT.frm.myDevice = Device

        ' Only the inner form is returned. The wrapper stays reachable because the form's events
        ' hold delegates to the wrapper's handlers.
        Return frmT.frm
    End Function

    Public Sub New()
        vDeviceToolInfo.Name = "FCU500"
        vDeviceToolInfo.Family = "System500"
        ' ReDim with upper bound 7 gives eight entries, indices 0 to 7.
        ReDim vDeviceToolInfo.Variants(7)
        ' Index layout relied on by GetNewDeviceByIdent: group base (0 for "500", 4 for "505")
        ' plus interface offset (0 OPT, 1 PN, 2 EIP, 3 MB).
        vDeviceToolInfo.Variants(0).Name = "FCU500"
        vDeviceToolInfo.Variants(0).Description = "FCU500"
        vDeviceToolInfo.Variants(0).Picture = My.Resources.FCU500
        vDeviceToolInfo.Variants(0).SupportedComInterface = Types.e_ComInterfaces.OPT
        ' Unlike entries 1 to 3, this entry lists only II_Level as its communication structure.
        vDeviceToolInfo.Variants(0).CommStructure = New Types.e_CommStructure() {Types.e_CommStructure.II_Level}
        vDeviceToolInfo.Variants(0).key = "NC_System500_FCU500"
        ' Lets the framework reach this tool again from whichever variant the user picked.
        vDeviceToolInfo.Variants(0).DeviceTool = Me
        vDeviceToolInfo.Variants(0).PluggedCommStructure = Types.e_CommStructure.System500
        vDeviceToolInfo.Variants(1).Name = "FCU500-PN"
        vDeviceToolInfo.Variants(1).Description = "FCU500 mit PROFINET Kommunikationsmodul"
        vDeviceToolInfo.Variants(1).Picture = My.Resources.FCU500
        vDeviceToolInfo.Variants(1).SupportedComInterface = Types.e_ComInterfaces.PN
        vDeviceToolInfo.Variants(1).CommStructure = New Types.e_CommStructure() {Types.e_CommStructure.II_Level, Types.e_CommStructure.System500}
        vDeviceToolInfo.Variants(1).key = "PN_System500_FCU500PN"
        vDeviceToolInfo.Variants(1).DeviceTool = Me
        vDeviceToolInfo.Variants(1).PluggedCommStructure = Types.e_CommStructure.System500
        vDeviceToolInfo.Variants(2).Name = "FCU500-EIP"
        vDeviceToolInfo.Variants(2).Description = "FCU500 mit EtherNet/IP Kommunikationsmodul"
        vDeviceToolInfo.Variants(2).Picture = My.Resources.FCU500
        vDeviceToolInfo.Variants(2).SupportedComInterface = Types.e_ComInterfaces.EIP
        vDeviceToolInfo.Variants(2).CommStructure = New Types.e_CommStructure() {Types.e_CommStructure.II_Level, Types.e_CommStructure.System500}
        vDeviceToolInfo.Variants(2).key = "EP_System500_FCU500EP"
        vDeviceToolInfo.Variants(2).DeviceTool = Me
        vDeviceToolInfo.Variants(2).PluggedCommStructure = Types.e_CommStructure.System500
        vDeviceToolInfo.Variants(3).Name = "FCU500-MB"
        vDeviceToolInfo.Variants(3).Description = "FCU500 mit Modbus Kommunikationsmodul"
        vDeviceToolInfo.Variants(3).Picture = My.Resources.FCU500
        vDeviceToolInfo.Variants(3).SupportedComInterface = Types.e_ComInterfaces.MB
        vDeviceToolInfo.Variants(3).CommStructure = New Types.e_CommStructure() {Types.e_CommStructure.II_Level, Types.e_CommStructure.System500}
        vDeviceToolInfo.Variants(3).key = "MB_System500_FCU500MB"
        vDeviceToolInfo.Variants(3).DeviceTool = Me
        vDeviceToolInfo.Variants(3).PluggedCommStructure = Types.e_CommStructure.System500
        vDeviceToolInfo.Variants(4).Name = "FCU505"
        vDeviceToolInfo.Variants(4).Description = "FCU505"
        vDeviceToolInfo.Variants(4).Picture = My.Resources.FCU500
        vDeviceToolInfo.Variants(4).SupportedComInterface = Types.e_ComInterfaces.OPT
        ' All four "505" entries list only System500, without II_Level, while PluggedCommStructure
        ' is System500 for every entry.
        vDeviceToolInfo.Variants(4).CommStructure = New Types.e_CommStructure() {Types.e_CommStructure.System500}
        vDeviceToolInfo.Variants(4).key = "NC_System500_FCU505"
        vDeviceToolInfo.Variants(4).DeviceTool = Me
        vDeviceToolInfo.Variants(4).PluggedCommStructure = Types.e_CommStructure.System500
        vDeviceToolInfo.Variants(5).Name = "FCU505-PN"
        vDeviceToolInfo.Variants(5).Description = "FCU505 mit PROFINET Kommunikationsmodul"
        vDeviceToolInfo.Variants(5).Picture = My.Resources.FCU500
        vDeviceToolInfo.Variants(5).SupportedComInterface = Types.e_ComInterfaces.PN
        vDeviceToolInfo.Variants(5).CommStructure = New Types.e_CommStructure() {Types.e_CommStructure.System500}
        vDeviceToolInfo.Variants(5).key = "PN_System500_FCU505PN"
        vDeviceToolInfo.Variants(5).DeviceTool = Me
        vDeviceToolInfo.Variants(5).PluggedCommStructure = Types.e_CommStructure.System500
        vDeviceToolInfo.Variants(6).Name = "FCU505-EIP"
        vDeviceToolInfo.Variants(6).Description = "FCU505 mit EtherNet/IP Kommunikationsmodul"
        vDeviceToolInfo.Variants(6).Picture = My.Resources.FCU500
        vDeviceToolInfo.Variants(6).SupportedComInterface = Types.e_ComInterfaces.EIP
        vDeviceToolInfo.Variants(6).CommStructure = New Types.e_CommStructure() {Types.e_CommStructure.System500}
        vDeviceToolInfo.Variants(6).key = "EP_System500_FCU505EP"
        vDeviceToolInfo.Variants(6).DeviceTool = Me
        vDeviceToolInfo.Variants(6).PluggedCommStructure = Types.e_CommStructure.System500
        vDeviceToolInfo.Variants(7).Name = "FCU505-MB"
        vDeviceToolInfo.Variants(7).Description = "FCU505 mit Modbus Kommunikationsmodul"
        vDeviceToolInfo.Variants(7).Picture = My.Resources.FCU500
        vDeviceToolInfo.Variants(7).SupportedComInterface = Types.e_ComInterfaces.MB
        vDeviceToolInfo.Variants(7).CommStructure = New Types.e_CommStructure() {Types.e_CommStructure.System500}
        vDeviceToolInfo.Variants(7).key = "MB_System500_FCU505MB"
        vDeviceToolInfo.Variants(7).DeviceTool = Me
        vDeviceToolInfo.Variants(7).PluggedCommStructure = Types.e_CommStructure.System500
        ' Stores each entry's own index, so the VariantNumber later passed to GetNewDevice selects
        ' the matching Case. For example, entry 5 gets 5 and yields a device with HWVariante "505"
        ' and Geraetetyp 1.
        For ii As Integer = 0 To vDeviceToolInfo.Variants.Length - 1
            vDeviceToolInfo.Variants(ii).VariantNumber = ii
        Next
    End Sub

    ''' <summary>
    ''' Creates a device with fixed default identification for a variant chosen by index. The common
    ''' fields are set first and the Select then adds the hardware-specific ones. There is no Case
    ''' Else, so an index outside 0 to 7 returns a device that carries only the common fields.
    ''' </summary>
    Public Overrides Function GetNewDevice(VariantNumber As Integer) As iDevice
        Dim nDev As New clsDeviceFCU500

        nDev.Identification.FWString = "KS03AA500A"
        nDev.Identification.Baustand = "A"c
        nDev.Identification.IdentNr = 0
        nDev.Identification.KW = 1
        nDev.Identification.Jahr = 12
        nDev.Identification.SerialNr = 1

        ' Geraetetyp becomes 0 for the OPT and EIP entries, 1 for PN and 3 for MB. Geraetename is
        ' cleared only in the PN and MB cases, and NetzwerkName only in the 0/2 and 4/6 cases.
        Select Case VariantNumber
            Case 1 'FCU500-PN
                nDev.Identification.HWVariante = "500"
                nDev.Identification.Geraetetyp = 1
                nDev.Identification.Geraetename = ""
                nDev.Identification.InternalName = ""
                nDev.Identification.DefaultName = "FCU500"
            Case 0, 2 'FCU500, FCU500-EIP
                nDev.Identification.HWVariante = "500"
                nDev.Identification.Geraetetyp = 0
                nDev.Identification.InternalName = ""
                nDev.Identification.DefaultName = "FCU500"
                nDev.Identification.NetzwerkName = ""
            Case 3 'FCU500-MB
                nDev.Identification.HWVariante = "500"
                nDev.Identification.Geraetetyp = 3
                nDev.Identification.Geraetename = ""
                nDev.Identification.InternalName = ""
                nDev.Identification.DefaultName = "FCU500"
            Case 5 'FCU505-PN
                nDev.Identification.HWVariante = "505"
                nDev.Identification.Geraetetyp = 1
                nDev.Identification.Geraetename = ""
                nDev.Identification.InternalName = ""
                nDev.Identification.DefaultName = "FCU505"
            Case 4, 6 'FCU505, FCU505-EIP
                nDev.Identification.HWVariante = "505"
                nDev.Identification.Geraetetyp = 0
                nDev.Identification.InternalName = ""
                nDev.Identification.DefaultName = "FCU505"
                nDev.Identification.NetzwerkName = ""
            Case 7 'FCU505-MB
                nDev.Identification.HWVariante = "505"
                nDev.Identification.Geraetetyp = 3
                nDev.Identification.Geraetename = ""
                nDev.Identification.InternalName = ""
                nDev.Identification.DefaultName = "FCU505"
        End Select

        Return nDev
    End Function

    ''' <summary>
    ''' This and the other iCallbackDataInterface members below have empty bodies, so any result
    ''' delivered to this object is dropped without effect.
    ''' </summary>
    Public Sub ConfirmModeResult(Result As Types.e_ErrorType, Data As Byte) Implements iCallbackDataInterface.ConfirmModeResult

    End Sub

    Public Sub DataExchangeResult(Result As Types.e_ErrorType, Data() As Byte) Implements iCallbackDataInterface.DataExchangeResult

    End Sub

    Public Sub DirectReadResult(Result As Types.e_ErrorType, Data() As Byte) Implements iCallbackDataInterface.DirectReadResult

    End Sub

    Public Sub DirectRead_ID_Result(Result As Types.e_ErrorType, ID As System.UInt16, ByRef Data() As Types.clsDirectDataContent) Implements iCallbackDataInterface.DirectRead_ID_Result

    End Sub

    Public Sub DirectWriteResult(Result As Types.e_ErrorType) Implements iCallbackDataInterface.DirectWriteResult

    End Sub

    Public Sub DirectWrite_ID_Result(Result As Types.e_ErrorType, ID As System.UInt16, ByRef Data() As Types.clsDirectDataContent) Implements iCallbackDataInterface.DirectWrite_ID_Result

    End Sub


    Public Sub GetModeResult(Result As Types.e_ErrorType, Progmode As Boolean, AccessLevel As Byte, Testmode As Byte, Timeout As Byte) Implements iCallbackDataInterface.GetModeResult

    End Sub


    Public Sub ReadInfoNumbersResult(Result As Types.e_ErrorType, ByRef Contents() As Types.clsInfoNumberContent) Implements iCallbackDataInterface.ReadInfoNumbersResult

    End Sub

    Public Sub ReadInfoNumbers_ID_Result(Result As Types.e_ErrorType, ID As System.UInt16, ByRef Contents() As Types.clsInfoNumberContent) Implements iCallbackDataInterface.ReadInfoNumbers_ID_Result

    End Sub

    Public Sub RequestModeResult(Result As Types.e_ErrorType, ShortAck As Boolean, RandomValue As System.UInt16) Implements iCallbackDataInterface.RequestModeResult

    End Sub

    Public Sub ServiceRequestResult(Result As Types.e_ErrorType, Data1 As Byte, Data2 As Byte) Implements iCallbackDataInterface.ServiceRequestResult

    End Sub

    Public Sub ServiceRequestResponseResult(Result As Types.e_ErrorType, TelType As Byte, Cmd As System.UInt16, Para1 As Byte, Para2 As Byte, Data1 As Byte, Data2 As Byte, Data3 As Byte) Implements iCallbackDataInterface.ServiceRequestResponseResult

    End Sub

    Public Sub ReadK9_1_ResponseResult(Result As Types.e_ErrorType, ID As System.UInt16, offset As System.UInt16, Data() As Byte) Implements iCallbackDataInterface.ReadK9_1_ResponseResult

    End Sub

    Public Sub SetProgrammingModeResult(Result As Types.e_ErrorType, Data As Byte) Implements iCallbackDataInterface.SetProgrammingModeResult

    End Sub

    Public Sub WriteInfoNumbersResult(Result As Types.e_ErrorType, ByRef Contents() As Types.clsInfoNumberContent) Implements iCallbackDataInterface.WriteInfoNumbersResult

    End Sub

    Public Sub WriteInfoNumbers_ID_Result(Result As Types.e_ErrorType, ID As System.UInt16, ByRef Contents() As Types.clsInfoNumberContent) Implements iCallbackDataInterface.WriteInfoNumbers_ID_Result

    End Sub

    Public Sub RX(Result As Types.e_ErrorType, Data() As Byte) Implements iCallbackDataInterface.RX

    End Sub

    Public Sub IdentResult(Result As Types.e_ErrorType, IdentData As clsIdentifikation) Implements iCallbackDataInterface.IdentResult

    End Sub

    Public Sub GetIdleServiceResult(Result As Types.e_ErrorType, Progmode As Boolean, AccessLevel As Byte, Testmode As Byte, Timeout As Byte) Implements iCallbackDataInterface.GetIdleServiceResult

    End Sub

    ''' <summary>
    ''' Turns identification data into a device and, through the ByRef argument, reports which table
    ''' entry it matches. It returns Nothing when the firmware string is missing or does not contain
    ''' "500".
    ''' </summary>
    Public Overrides Function GetNewDeviceByIdent(IdentData As clsIdentifikation, ByRef variantInfo As iDeviceTool.s_Variant) As iDevice
        Dim nDev As New clsDeviceFCU500

        ' Checked first so that Contains is never called on Nothing; a Nothing HWVariante is not
        ' guarded here.
        If IsNothing(IdentData.FWString) = False Then
            If IdentData.FWString.Contains("500") = True Then
                ' Uses Geraetetyp directly as the offset into the table. With HWVariante "500" and
                ' Geraetetyp 1, this selects entry 1. Geraetetyp must lie in 0 to 3, or this index
                ' (and the one below) throws IndexOutOfRangeException.
                If IdentData.HWVariante.Contains("500") = True Then variantInfo = vDeviceToolInfo.Variants(IdentData.Geraetetyp)
                ' Runs after the "500" test, so a HWVariante containing both substrings ends with
                ' the "505" entry. Example: Geraetetyp 3 selects 4 + 3 = 7. If HWVariante contains
                ' neither substring, variantInfo keeps the caller's value while a device is still
                ' returned.
                If IdentData.HWVariante.Contains("505") = True Then variantInfo = vDeviceToolInfo.Variants(4 + IdentData.Geraetetyp)
                ' The returned device carries the supplied identification instead of the defaults
                ' that GetNewDevice sets.
                nDev.Identification = IdentData
            Else
                nDev = Nothing
            End If
        Else
            nDev = Nothing
        End If

        Return nDev
    End Function

    Public Sub ReadK9_1_FSOE_Result(Result As Types.e_ErrorType, ID As System.UInt16, offset As System.UInt16, Data() As Byte) Implements iCallbackDataInterface.ReadK9_1_FSOE_Result

    End Sub

    Public Sub ReadK9_0_FSOE_Result(Result As Types.e_ErrorType, ID As System.UInt16, Len As System.UInt16, nn As Byte, access As Byte) Implements iCallbackDataInterface.ReadK9_0_FSOE_Result

    End Sub

    Public Sub ReadK10_0_FSOE_Result(Result As Types.e_ErrorType, ID As System.UInt16, Len As System.UInt16, nn As Byte, access As Byte) Implements iCallbackDataInterface.ReadK10_0_FSOE_Result

    End Sub

    Public Sub WriteK10_1_FSOE_Result(Result As Types.e_ErrorType, ID As System.UInt16, offset As System.UInt16, Anz As Byte) Implements iCallbackDataInterface.WriteK10_1_FSOE_Result

    End Sub

    ''' <summary>
    ''' Wraps one device form and forwards its four events to the framework callback; GetNewForm
    ''' creates one wrapper per window.
    ''' </summary>
    Public Class frmDeviceTool
        Public myFramework As iFrameworkCallback
        Public WithEvents frm As New frmDeviceFCU500

        ''' <summary>
        ''' Passes on the Id assigned in GetNewForm, so the framework can tell which window is
        ''' closing.
        ''' </summary>
        Private Sub frm_frmClosing(ID As String) Handles frm.frmClosing
            myFramework.frmClosing(ID)
        End Sub

        ''' <summary>
        ''' Same Id forwarding as frmClosing, for focus changes.
        ''' </summary>
        Private Sub frm_frmGotFocus(ID As String) Handles frm.frmGotFocus
            myFramework.frmGotFocus(ID)
        End Sub

        ''' <summary>
        ''' Save-protocol and hardware-parameter events both reach the same SendMessage2Framework
        ''' call with their four values unchanged. The framework can therefore tell them apart only
        ''' by those values.
        ''' </summary>
        Private Sub frm_frmSaveProtocol(hndle As Integer, wMessage As Integer, wPara As Integer, lPara As Integer) Handles frm.frmSaveProtocol
            myFramework.SendMessage2Framework(hndle, wMessage, wPara, lPara)
        End Sub

        Private Sub frm_frmHWParasChanged(hndle As Integer, wMessage As Integer, wPara As Integer, lPara As Integer) Handles frm.frmHWParasChanged
            myFramework.SendMessage2Framework(hndle, wMessage, wPara, lPara)
        End Sub
    End Class

End Class
