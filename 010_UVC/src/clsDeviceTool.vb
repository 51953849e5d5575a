' Registers a sensor device tool named "UVC" with the host framework and produces its devices and
' editor windows. The constructor fills the tool description with a single variant, which Info
' hands to the framework. GetNewDevice and GetNewDeviceByIdent create clsDeviceUVC objects, the
' latter only after checking the firmware string. GetNewForm builds a frmDeviceUVC whose closing
' and focus events are relayed to the framework through the nested helper class. The
' iCallbackDataInterface result handlers are all empty, so results delivered to the tool itself
' are discarded.
Option Strict Off
Option Explicit On

Imports System.Windows.Forms
Imports PrideToInterfaces
Imports PrideToInterfaces.Types


Public Class clsDeviceTool
    Inherits clsBaseDeviceTool
    Implements iCallbackDataInterface


    ''' <summary>
    ''' Filled once in the constructor and afterwards only read; Info and GetNewDeviceByIdent both
    ''' return data taken from it.
    ''' </summary>
    Private vDeviceToolInfo As iDeviceTool.clsDeviceToolInfo
    Public Overrides Function Info() As iDeviceTool.clsDeviceToolInfo
        Return vDeviceToolInfo
    End Function

    ''' <summary>
    ''' Name becomes the window's Id, which is the value passed back to the framework when that
    ''' window later raises frmClosing or frmGotFocus. The caption comes from the tool name, not
    ''' from Name.
    ''' </summary>
    Public Overrides Function GetNewForm(ByVal Name As String, ByRef Device As iDevice) As Form
        Dim frm As New frmDeviceTool
        frm.myFramework = myFramework
        frm.frm.Text = vDeviceToolInfo.Name
        frm.frm.Id = Name
        frm.frm.myDevice = Device

        Return frm.frm

    End Function

    ''' <summary>
    ''' Only the inner form is returned to the caller, not this wrapper. The wrapper stays alive
    ''' because its handlers are attached to the form's events, so it lasts exactly as long as the
    ''' form does.
    ''' </summary>
    Class frmDeviceTool
        Public myFramework As iFrameworkCallback

        Public WithEvents frm As New frmDeviceUVC

        ''' <summary>
        ''' Both handlers call myFramework without checking it, so it must be set before the form
        ''' raises any event, as GetNewForm does right after construction.
        ''' </summary>
        Private Sub frm_frmClosing(ID As String) Handles frm.frmClosing
            myFramework.frmClosing(ID)
        End Sub

        Private Sub frm_frmGotFocus(ID As String) Handles frm.frmGotFocus
            myFramework.frmGotFocus(ID)
        End Sub
    End Class

    ''' <summary>
    ''' The variant array is sized to one entry. Each variant points back to this tool through
    ''' DeviceTool, so the framework can reach the tool from a chosen variant.
    ''' </summary>
    Sub New()
        MyBase.New

        With vDeviceToolInfo
            .Name = "UVC"
            .Family = "Sensor"
            ReDim .Variants(0)
            .Variants(0).Name = "UVC"
            .Variants(0).Description = "UVC "
            .Variants(0).Picture = My.Resources.UVC
            .Variants(0).SupportedComInterface = e_ComInterfaces.SimulationData
            ' The variant lists two communication structures it can use, while
            ' PluggedCommStructure below names a separate one.
            .Variants(0).CommStructure = New e_CommStructure() {e_CommStructure.Simulation_Data, e_CommStructure.NorCAN_8}
            .Variants(0).key = "NC_Sensor_UVC"
            .Variants(0).DeviceTool = Me
            .Variants(0).PluggedCommStructure = e_CommStructure.LESS_UniversalVehicleCommunication

            ' VariantNumber is derived from the array index, so with the single variant it becomes
            ' 0. This matches GetNewDeviceByIdent, which always reports Variants(0).
            For i As Integer = 0 To .Variants.Length - 1
                .Variants(i).VariantNumber = i
            Next
        End With
    End Sub

    ''' <summary>
    ''' VariantNumber is ignored. Every call returns a new device with the same fixed
    ''' identification, whichever variant is requested.
    ''' </summary>
    Public Overrides Function GetNewDevice(ByVal VariantNumber As Integer) As iDevice
        Dim dev As New clsDeviceUVC
        ' This firmware string contains "071", so a device created here would also pass the check
        ' in GetNewDeviceByIdent.
        dev.Identification.FWString = "KS01AD071A"
        dev.Identification.Baustand = "A"c
        dev.Identification.IdentNr = &H0
        dev.Identification.KW = 1
        dev.Identification.Jahr = 12
        dev.Identification.SerialNr = &H1
        dev.Identification.HWVariante = "000"
        dev.Identification.Geraetetyp = 0
        dev.Identification.InternalName = ""
        dev.Identification.DefaultName = ""
        dev.Identification.NetzwerkName = ""
        Return dev
    End Function

    ''' <summary>
    ''' This handler and every other result handler below have empty bodies. They satisfy
    ''' iCallbackDataInterface, but any result delivered here has no effect.
    ''' </summary>
    Public Sub ConfirmModeResult(ByVal Result As e_ErrorType, ByVal Data As Byte) Implements iCallbackDataInterface.ConfirmModeResult

    End Sub

    Public Sub DataExchangeResult(ByVal Result As e_ErrorType, ByVal Data() As Byte) Implements iCallbackDataInterface.DataExchangeResult

    End Sub

    Public Sub DirectReadResult(ByVal Result As e_ErrorType, ByVal Data() As Byte) Implements iCallbackDataInterface.DirectReadResult

    End Sub

    Public Sub DirectRead_ID_Result(ByVal Result As e_ErrorType, ByVal ID As UInt16, ByRef Data() As clsDirectDataContent) Implements iCallbackDataInterface.DirectRead_ID_Result

    End Sub

    Public Sub DirectWriteResult(ByVal Result As e_ErrorType) Implements iCallbackDataInterface.DirectWriteResult

    End Sub

    Public Sub DirectWrite_ID_Result(ByVal Result As e_ErrorType, ByVal ID As UInt16, ByRef Data() As clsDirectDataContent) Implements iCallbackDataInterface.DirectWrite_ID_Result

    End Sub

    Public Sub GetModeResult(ByVal Result As e_ErrorType, ByVal Progmode As Boolean, ByVal AccessLevel As Byte, ByVal Testmode As Byte, ByVal Timeout As Byte) Implements iCallbackDataInterface.GetModeResult

    End Sub

    Public Sub ReadInfoNumbersResult(ByVal Result As e_ErrorType, ByRef Contents() As clsInfoNumberContent) Implements iCallbackDataInterface.ReadInfoNumbersResult

    End Sub

    Public Sub ReadInfoNumbers_ID_Result(ByVal Result As e_ErrorType, ByVal ID As UInt16, ByRef Contents() As clsInfoNumberContent) Implements iCallbackDataInterface.ReadInfoNumbers_ID_Result

    End Sub

    Public Sub RequestModeResult(ByVal Result As e_ErrorType, ByVal ShortAck As Boolean, ByVal RandomValue As UInt16) Implements iCallbackDataInterface.RequestModeResult

    End Sub

    Public Sub ServiceRequestResult(ByVal Result As e_ErrorType, ByVal Data1 As Byte, ByVal Data2 As Byte) Implements iCallbackDataInterface.ServiceRequestResult

    End Sub

    Public Sub ServiceRequestResponseResult(ByVal Result As e_ErrorType, ByVal TelType As Byte, ByVal Cmd As UInt16, ByVal Para1 As Byte, ByVal Para2 As Byte, ByVal Data1 As Byte, ByVal Data2 As Byte, ByVal Data3 As Byte) Implements iCallbackDataInterface.ServiceRequestResponseResult

    End Sub

    Public Sub ReadK9_1_ResponseResult(ByVal Result As e_ErrorType, ByVal ID As UInt16, ByVal offset As UInt16, ByVal Data() As Byte) Implements iCallbackDataInterface.ReadK9_1_ResponseResult

    End Sub

    Public Sub SetProgrammingModeResult(ByVal Result As e_ErrorType, ByVal Data As Byte) Implements iCallbackDataInterface.SetProgrammingModeResult

    End Sub

    Public Sub WriteInfoNumbersResult(ByVal Result As e_ErrorType, ByRef Contents() As clsInfoNumberContent) Implements iCallbackDataInterface.WriteInfoNumbersResult

    End Sub

    Public Sub WriteInfoNumbers_ID_Result(ByVal Result As e_ErrorType, ByVal ID As UInt16, ByRef Contents() As clsInfoNumberContent) Implements iCallbackDataInterface.WriteInfoNumbers_ID_Result

    End Sub

    Public Sub RX(ByVal Result As e_ErrorType, ByVal Data() As Byte) Implements iCallbackDataInterface.RX

    End Sub
    Public Sub IdentResult(Result As e_ErrorType, IdentData As clsIdentifikation) Implements iCallbackDataInterface.IdentResult

    End Sub

    Public Sub GetIdleServiceResult(Result As e_ErrorType, Progmode As Boolean, AccessLevel As Byte, Testmode As Byte, Timeout As Byte) Implements iCallbackDataInterface.GetIdleServiceResult

    End Sub

    ''' <summary>
    ''' A device is returned only for a recognised firmware string. When the string is rejected, the
    ''' result is Nothing and variantInfo is left exactly as the caller passed it.
    ''' </summary>
    Public Overrides Function GetNewDeviceByIdent(ByVal IdentData As clsIdentifikation, ByRef variantInfo As iDeviceTool.s_Variant) As iDevice
        Dim dev As New clsDeviceUVC    ' Use class instead of interface
        ' The null check comes first because calling Contains on a missing string would throw.
        If Not IsNothing(IdentData.FWString) Then
            ' The check is a substring match, not an exact one. For example, "KS01AD071A" is
            ' accepted, and so is any other string containing "071" at any position. The caller's
            ' IdentData object becomes the device's Identification.
            If IdentData.FWString.Contains("071") Then
                variantInfo = vDeviceToolInfo.Variants(0)
                dev.Identification = IdentData
            Else
                dev = Nothing
            End If
        Else
            dev = Nothing
        End If

        Return dev
    End Function
    ''' <summary>
    ''' The FSoE read and write result handlers are also empty, so their results are dropped just
    ''' like the other callbacks.
    ''' </summary>
    Public Sub ReadK9_1_FSOE_Result(Result As e_ErrorType, ID As UShort, offset As UShort, Data() As Byte) Implements iCallbackDataInterface.ReadK9_1_FSOE_Result

    End Sub

    Public Sub ReadK9_0_FSOE_Result(Result As e_ErrorType, ID As UShort, Len As UShort, nn As Byte, access As Byte) Implements iCallbackDataInterface.ReadK9_0_FSOE_Result

    End Sub

    Public Sub ReadK10_0_FSOE_Result(Result As e_ErrorType, ID As UShort, Len As UShort, nn As Byte, access As Byte) Implements iCallbackDataInterface.ReadK10_0_FSOE_Result

    End Sub

    Public Sub WriteK10_1_FSOE_Result(Result As e_ErrorType, ID As UShort, offset As UShort, Anz As Byte) Implements iCallbackDataInterface.WriteK10_1_FSOE_Result

    End Sub
End Class
