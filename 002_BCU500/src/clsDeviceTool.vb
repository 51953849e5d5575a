' Registers the BCU500 device tool with a host framework: the constructor builds a tool descriptor
' with four BCU570 variants, one per communication interface, which Info hands out. GetNewDevice
' creates a clsDeviceBCU500 with default identification for a chosen variant, while
' GetNewDeviceByIdent takes identification read from hardware and maps it back to a variant
' through its Geraetetyp. GetNewForm opens an editor window, and the nested frmDeviceTool relays
' that window's events to the framework callback copied from the tool. The data-callback interface
' methods accept results without acting on them.
Imports PrideToInterfaces
Imports System.Windows.Forms
Public Class clsDeviceTool
    Inherits clsBaseDeviceTool
    Implements iCallbackDataInterface

    ''' <summary>
    ''' Filled once by the constructor and read by Info, GetNewForm and GetNewDeviceByIdent; the
    ''' descriptor and each of its variants point back to this instance through DeviceTool.
    ''' </summary>
    Dim vDeviceToolInfo As iDeviceTool.clsDeviceToolInfo

    Public Overrides Function Info() As iDeviceTool.clsDeviceToolInfo
        Return vDeviceToolInfo
    End Function

    ''' <summary>
    ''' Fills the tool's identity and its variants, one per communication interface. The index is
    ''' the variant number and the Geraetetyp that GetNewDevice sets (0, 1 or 3) and that
    ''' GetNewDeviceByIdent looks up.
    ''' </summary>
    Public Sub New()
        ' names and interfaces are paired by index, so both arrays must keep the same length and
        ' order; adding a variant means extending both.
        Dim names() As String = {"BCU570", "BCU570-PN", "BCU570-EIP", "BCU570-MB"}
        Dim interfaces() As Types.e_ComInterfaces = {Types.e_ComInterfaces.OPT, Types.e_ComInterfaces.PN_OPT, Types.e_ComInterfaces.EIP_OPT, Types.e_ComInterfaces.MB_OPT}
        vDeviceToolInfo.Name = "BCU500"
        vDeviceToolInfo.Family = "System500"
        vDeviceToolInfo.DLL = "BCU500.dll"
        vDeviceToolInfo.DeviceTool = Me
        ' ReDim to names.Length - 1 gives exactly one slot per name, indices 0 to 3.
        ReDim vDeviceToolInfo.Variants(names.Length - 1)
        For i As Integer = 0 To names.Length - 1
            vDeviceToolInfo.Variants(i).Name = names(i)
            vDeviceToolInfo.Variants(i).Description = names(i)
            vDeviceToolInfo.Variants(i).Picture = My.Resources.BCU500
            vDeviceToolInfo.Variants(i).SupportedComInterface = interfaces(i)
            ' A fresh array is created per variant, so the variants do not share one CommStructure
            ' list.
            vDeviceToolInfo.Variants(i).CommStructure = New Types.e_CommStructure() {Types.e_CommStructure.Zone, Types.e_CommStructure.Burner}
            vDeviceToolInfo.Variants(i).PluggedCommStructure = Types.e_CommStructure.Burner
            ' The key joins the family and the variant name, for example System500_BCU570-PN for
            ' index 1.
            vDeviceToolInfo.Variants(i).key = "System500_" & names(i)
            vDeviceToolInfo.Variants(i).DeviceTool = Me
            ' VariantNumber equals the array index, which GetNewDeviceByIdent relies on when it
            ' indexes Variants by Geraetetyp.
            vDeviceToolInfo.Variants(i).VariantNumber = i
        Next
    End Sub

    ''' <summary>
    ''' The Name passed in becomes the form Id, which the form reports back through frmClosing and
    ''' frmGotFocus so the framework can tell windows apart. myFramework is copied onto the wrapper
    ''' here, so it must already be set on the tool for the forwarded events to reach the framework.
    ''' </summary>
    Public Overrides Function GetNewForm(ByVal Name As String, ByRef Device As PrideToInterfaces.iDevice) As Form
        Dim retVal As New frmDeviceTool
        retVal.myFramework = Me.myFramework

        retVal.frm.Text = vDeviceToolInfo.Name
        retVal.frm.Id = Name
        retVal.frm.myDevice = Device
        Return retVal.frm
    End Function

    ''' <summary>
    ''' Every variant gets the same fixed identification; only the Select below sets
    ''' variant-specific fields.
    ''' </summary>
    Public Overrides Function GetNewDevice(ByVal VariantNumber As Integer) As PrideToInterfaces.iDevice
        Dim dev As New clsDeviceBCU500
        dev.Identification.FWString = "KS01AA570A"
        dev.Identification.HWVariante = "570"
        dev.Identification.Baustand = "A"c
        dev.Identification.IdentNr = 0
        dev.Identification.KW = 1
        dev.Identification.Jahr = 12
        dev.Identification.SerialNr = 1
        dev.Identification.DefaultName = "BCU570"
        dev.Identification.InternalName = ""

        ' Only 1 and 3 get their own Geraetetyp; any other number, including 2 and out-of-range
        ' values, falls to Case Else and gets Geraetetyp 0.
        Select Case VariantNumber
            Case 1
                dev.Identification.Geraetetyp = 1
                dev.Identification.Geraetename = "i am a new device"
            Case 3
                dev.Identification.Geraetetyp = 3
                dev.Identification.Geraetename = "i am a new device"
            ' This branch clears NetzwerkName and leaves Geraetename unset, unlike the two cases
            ' above.
            Case Else
                dev.Identification.Geraetetyp = 0
                dev.Identification.NetzwerkName = ""
        End Select

        Return dev

    End Function

#Region "iCallbackInterface"
    ''' <summary>
    ''' Like every handler in this region, the body is empty, so results delivered to the tool
    ''' object are accepted and discarded.
    ''' </summary>
    Public Sub ConfirmModeResult(ByVal Result As PrideToInterfaces.Types.e_ErrorType, ByVal Data As Byte) Implements PrideToInterfaces.iCallbackDataInterface.ConfirmModeResult

    End Sub

    Public Sub DataExchangeResult(ByVal Result As PrideToInterfaces.Types.e_ErrorType, ByVal Data() As Byte) Implements PrideToInterfaces.iCallbackDataInterface.DataExchangeResult

    End Sub

    Public Sub DirectReadResult(ByVal Result As PrideToInterfaces.Types.e_ErrorType, ByVal Data() As Byte) Implements PrideToInterfaces.iCallbackDataInterface.DirectReadResult

    End Sub

    Public Sub DirectRead_ID_Result(ByVal Result As PrideToInterfaces.Types.e_ErrorType, ByVal ID As UShort, ByRef Data() As PrideToInterfaces.Types.clsDirectDataContent) Implements PrideToInterfaces.iCallbackDataInterface.DirectRead_ID_Result

    End Sub

    Public Sub DirectWriteResult(ByVal Result As PrideToInterfaces.Types.e_ErrorType) Implements PrideToInterfaces.iCallbackDataInterface.DirectWriteResult

    End Sub

    Public Sub DirectWrite_ID_Result(ByVal Result As PrideToInterfaces.Types.e_ErrorType, ByVal ID As UShort, ByRef Data() As PrideToInterfaces.Types.clsDirectDataContent) Implements PrideToInterfaces.iCallbackDataInterface.DirectWrite_ID_Result

    End Sub

    Public Sub GetModeResult(ByVal Result As PrideToInterfaces.Types.e_ErrorType, ByVal Progmode As Boolean, ByVal AccessLevel As Byte, ByVal Testmode As Byte, ByVal Timeout As Byte) Implements PrideToInterfaces.iCallbackDataInterface.GetModeResult

    End Sub

    Public Sub ReadInfoNumbersResult(ByVal Result As PrideToInterfaces.Types.e_ErrorType, ByRef Contents() As PrideToInterfaces.Types.clsInfoNumberContent) Implements PrideToInterfaces.iCallbackDataInterface.ReadInfoNumbersResult

    End Sub

    Public Sub ReadInfoNumbers_ID_Result(ByVal Result As PrideToInterfaces.Types.e_ErrorType, ByVal ID As UShort, ByRef Contents() As PrideToInterfaces.Types.clsInfoNumberContent) Implements PrideToInterfaces.iCallbackDataInterface.ReadInfoNumbers_ID_Result

    End Sub

    Public Sub RequestModeResult(ByVal Result As PrideToInterfaces.Types.e_ErrorType, ByVal ShortAck As Boolean, ByVal RandomValue As UShort) Implements PrideToInterfaces.iCallbackDataInterface.RequestModeResult

    End Sub

    Public Sub ServiceRequestResult(ByVal Result As PrideToInterfaces.Types.e_ErrorType, ByVal Data1 As Byte, ByVal Data2 As Byte) Implements PrideToInterfaces.iCallbackDataInterface.ServiceRequestResult

    End Sub

    Public Sub ReadK9_1_ResponseResult(ByVal Result As Types.e_ErrorType, ByVal ID As UShort, ByVal offset As UShort, ByVal Data() As Byte) Implements iCallbackDataInterface.ReadK9_1_ResponseResult

    End Sub

    Public Sub ServiceRequestResponseResult(ByVal Result As Types.e_ErrorType, ByVal TelType As Byte, ByVal Cmd As UShort, ByVal Para1 As Byte, ByVal Para2 As Byte, ByVal Data1 As Byte, ByVal Data2 As Byte, ByVal Data3 As Byte) Implements iCallbackDataInterface.ServiceRequestResponseResult

    End Sub

    Public Sub SetProgrammingModeResult(ByVal Result As PrideToInterfaces.Types.e_ErrorType, ByVal Data As Byte) Implements PrideToInterfaces.iCallbackDataInterface.SetProgrammingModeResult

    End Sub

    Public Sub WriteInfoNumbersResult(ByVal Result As PrideToInterfaces.Types.e_ErrorType, ByRef Contents() As PrideToInterfaces.Types.clsInfoNumberContent) Implements PrideToInterfaces.iCallbackDataInterface.WriteInfoNumbersResult

    End Sub

    Public Sub WriteInfoNumbers_ID_Result(ByVal Result As PrideToInterfaces.Types.e_ErrorType, ByVal ID As UShort, ByRef Contents() As PrideToInterfaces.Types.clsInfoNumberContent) Implements PrideToInterfaces.iCallbackDataInterface.WriteInfoNumbers_ID_Result

    End Sub

    Public Sub RX(ByVal Result As PrideToInterfaces.Types.e_ErrorType, ByVal Data() As Byte) Implements PrideToInterfaces.iCallbackDataInterface.RX

    End Sub

    Public Sub IdentResult(ByVal Result As PrideToInterfaces.Types.e_ErrorType, ByVal IdentData As PrideToInterfaces.clsIdentifikation) Implements PrideToInterfaces.iCallbackDataInterface.IdentResult

    End Sub

    Public Sub GetIdleServiceResult(ByVal Result As PrideToInterfaces.Types.e_ErrorType, ByVal Progmode As Boolean, ByVal AccessLevel As Byte, ByVal Testmode As Byte, ByVal Timeout As Byte) Implements PrideToInterfaces.iCallbackDataInterface.GetIdleServiceResult

    End Sub

#End Region


    ''' <summary>
    ''' Wrapper that holds the device form and forwards its four events to the framework callback
    ''' set by GetNewForm.
    ''' </summary>
    Public Class frmDeviceTool
        Public myFramework As iFrameworkCallback
        Public WithEvents frm As New frmDeviceBCU500

        Private Sub frm_frmClosing(ByVal ID As String) Handles frm.frmClosing
            myFramework.frmClosing(ID)
        End Sub

        Private Sub frm_frmGotFocus(ByVal ID As String) Handles frm.frmGotFocus
            myFramework.frmGotFocus(ID)
        End Sub

        ''' <summary>
        ''' The save-protocol and hardware-parameter events both pass their four message values
        ''' unchanged to SendMessage2Framework, so the framework can tell them apart only by
        ''' wMessage and its parameters.
        ''' </summary>
        Private Sub frm_frmSaveProtocol(ByVal hndle As Integer, ByVal wMessage As Integer, ByVal wPara As Integer, ByVal lPara As Integer) Handles frm.frmSaveProtocol
            myFramework.SendMessage2Framework(hndle, wMessage, wPara, lPara)
        End Sub

        Private Sub frm_frmHWParasChanged(ByVal hndle As Integer, ByVal wMessage As Integer, ByVal wPara As Integer, ByVal lPara As Integer) Handles frm.frmHWParasChanged
            myFramework.SendMessage2Framework(hndle, wMessage, wPara, lPara)
        End Sub

    End Class


    ''' <summary>
    ''' Treats a device as this tool's when its firmware string contains 570, a case-sensitive
    ''' substring match; for example KS01AA570A from GetNewDevice matches. A Nothing or non-matching
    ''' FWString returns Nothing and leaves variantInfo unchanged.
    ''' </summary>
    Public Overrides Function GetNewDeviceByIdent(ByVal IdentData As PrideToInterfaces.clsIdentifikation, ByRef variantInfo As PrideToInterfaces.iDeviceTool.s_Variant) As PrideToInterfaces.iDevice
        Dim retVal As New clsDeviceBCU500
        If Not IsNothing(IdentData.FWString) Then
            If IdentData.FWString.Contains("570") Then
                ' Geraetetyp is used directly as the Variants index, so it must lie in 0 to 3, or
                ' the access throws an IndexOutOfRangeException before any device is returned.
                variantInfo = vDeviceToolInfo.Variants(IdentData.Geraetetyp)
                ' The passed identification object is assigned to the new device as is, replacing
                ' whatever Identification the new device held.
                retVal.Identification = IdentData
                Return retVal
            End If
        End If
        Return Nothing
    End Function

    ''' <summary>
    ''' These FSOE result handlers are empty as well, like the callbacks in the region above.
    ''' </summary>
    Public Sub ReadK9_1_FSOE_Result(ByVal Result As Types.e_ErrorType, ByVal ID As UShort, ByVal offset As UShort, ByVal Data() As Byte) Implements iCallbackDataInterface.ReadK9_1_FSOE_Result

    End Sub

    Public Sub ReadK9_0_FSOE_Result(ByVal Result As Types.e_ErrorType, ByVal ID As UShort, ByVal Len As UShort, ByVal nn As Byte, ByVal access As Byte) Implements iCallbackDataInterface.ReadK9_0_FSOE_Result

    End Sub

    Public Sub ReadK10_0_FSOE_Result(ByVal Result As Types.e_ErrorType, ByVal ID As UShort, ByVal Len As UShort, ByVal nn As Byte, ByVal access As Byte) Implements iCallbackDataInterface.ReadK10_0_FSOE_Result

    End Sub

    Public Sub WriteK10_1_FSOE_Result(ByVal Result As Types.e_ErrorType, ByVal ID As UShort, ByVal offset As UShort, ByVal Anz As Byte) Implements iCallbackDataInterface.WriteK10_1_FSOE_Result

    End Sub
End Class
