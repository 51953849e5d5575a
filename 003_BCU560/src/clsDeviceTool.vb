' Describes a burner control family to the host framework. The constructor fills one shared info
' record with twelve variants, three hardware types times four communication interfaces, where
' index = hardware position × 4 + interface position. Info, GetNewForm and GetNewDeviceByIdent
' read that record afterwards. GetNewDevice builds a device with default identification for a
' variant index. GetNewDeviceByIdent maps received identification data back onto the same index
' scheme. GetNewForm wraps the editor form so its events reach the framework. Every
' iCallbackDataInterface method here has an empty body, so results delivered through it are
' dropped.
Option Strict Off
Option Explicit On

Imports PrideToInterfaces
Imports s_Variant = PrideToInterfaces.iDeviceTool.s_Variant
Public Class clsDeviceTool
    Inherits PrideToInterfaces.clsBaseDeviceTool
    Implements PrideToInterfaces.iCallbackDataInterface
    ''' <summary>
    ''' Filled only in the constructor. Info hands it out, GetNewForm takes its Name as the window
    ''' title, and GetNewDeviceByIdent picks entries from its Variants array.
    ''' </summary>
    Dim vDeviceToolInfo As iDeviceTool.clsDeviceToolInfo
    Public Overrides Function Info() As iDeviceTool.clsDeviceToolInfo
        Return vDeviceToolInfo
    End Function

    ''' <summary>
    ''' Registers BCU560, BCU565 and BCU580 with four interfaces each (optical, PROFINET,
    ''' EtherNet/IP, Modbus), in the blocks of four that GetNewDevice and GetNewDeviceByIdent use.
    ''' </summary>
    Public Sub New()
        ' These five arrays are parallel: i \ 4 selects the hardware entry and i Mod 4 selects the
        ' entry in the other four. For example, i = 6 gives 6 \ 4 = 1 → "565" and 6 Mod 4 = 2 →
        ' "-EIP", EtherNet/IP, "EP", so the name is "BCU565-EIP" and the key is
        ' "EP_System500_BCU565EIP".
        Dim hw() As String = {"560", "565", "580"}
        Dim suffix() As String = {"", "-PN", "-EIP", "-MB"}
        Dim module_() As String = {"", " mit PROFINET Kommunikationsmodul", " mit EtherNet/IP Kommunikationsmodul", " mit Modbus Kommunikationsmodul"}
        Dim com() As Types.e_ComInterfaces = {Types.e_ComInterfaces.OPT, Types.e_ComInterfaces.PN, Types.e_ComInterfaces.EIP, Types.e_ComInterfaces.MB}
        Dim key() As String = {"NC", "PN", "EP", "MB"}
        vDeviceToolInfo.Name = "BCU560"
        vDeviceToolInfo.Family = "System500"
        vDeviceToolInfo.DeviceTool = Me
        ' ReDim with upper bound 11 gives twelve slots, 0..11, matching the loop bound and the 3 ×
        ' 4 layout.
        ReDim vDeviceToolInfo.Variants(11)
        For i As Integer = 0 To 11
            With vDeviceToolInfo.Variants(i)
                .Name = "BCU" & hw(i \ 4) & suffix(i Mod 4)
                .Description = "BCU" & hw(i \ 4) & module_(i Mod 4)
                .Picture = My.Resources.BCU560
                .SupportedComInterface = com(i Mod 4)
                .CommStructure = New Types.e_CommStructure() {Types.e_CommStructure.Burner}
                ' Replace drops the hyphen from the suffix in the key. For i = 0 the suffix is
                ' empty, giving "NC_System500_BCU560".
                .key = key(i Mod 4) & "_System500_BCU" & hw(i \ 4) & suffix(i Mod 4).Replace("-", "")
                .DeviceTool = Me
                .PluggedCommStructure = Types.e_CommStructure.Burner
                ' The variant number equals the array index, which is the value GetNewDevice
                ' switches on.
                .VariantNumber = i
            End With
        Next
    End Sub

    ''' <summary>
    ''' DirectCast throws InvalidCastException if Device is some other iDevice type than
    ''' clsDeviceBCU560. Only the inner form is returned, but the wrapper stays alive because the
    ''' form's event handlers reference it.
    ''' </summary>
    Public Overrides Function GetNewForm(Name As String, ByRef Device As iDevice) As System.Windows.Forms.Form
        Dim tmp As New frmDeviceTool

        ' Must be set before the form can raise events, because every handler in frmDeviceTool
        ' calls into myFramework.
        tmp.myFramework = myFramework
        tmp.frm.Text = vDeviceToolInfo.Name
        tmp.frm.Id = Name
        tmp.frm.myDevice = DirectCast(Device, clsDeviceBCU560)

        Return tmp.frm
    End Function

    ''' <summary>
    ''' The firmware string, build level, week, year and serial number below are the same for every
    ''' variant. Only hardware, device type and names depend on the index. An index outside 0..11
    ''' matches no Case and returns a device with just these common fields set.
    ''' </summary>
    Public Overrides Function GetNewDevice(VariantNumber As Integer) As iDevice
        Dim tmp As New clsDeviceBCU560()
        tmp.Identification.FWString = "KS01AA560A"
        tmp.Identification.Baustand = "A"
        tmp.Identification.IdentNr = 0
        tmp.Identification.KW = 1
        tmp.Identification.Jahr = 12
        tmp.Identification.SerialNr = 1

        ' Geraetetyp follows the interface position, except that the EtherNet/IP indices 2, 6 and
        ' 10 get 0 like the optical ones. A device created for index 2 therefore resolves back to
        ' index 0 in GetNewDeviceByIdent. Cases 0, 2, 4 and 6 leave Geraetename and NetzwerkName
        ' unset, and cases 8 and 10 leave NetzwerkName unset.
        Select Case VariantNumber
            Case 0, 2
                tmp.Identification.HWVariante = "560"
                tmp.Identification.Geraetetyp = 0
                tmp.Identification.InternalName = ""
                tmp.Identification.DefaultName = "BCU560"
            Case 1
                tmp.Identification.HWVariante = "560"
                tmp.Identification.Geraetetyp = 1
                tmp.Identification.Geraetename = "i am a new device"
                tmp.Identification.InternalName = ""
                tmp.Identification.DefaultName = "BCU560"
                tmp.Identification.NetzwerkName = ""
            Case 3
                tmp.Identification.HWVariante = "560"
                tmp.Identification.Geraetetyp = 3
                tmp.Identification.Geraetename = "i am a new device"
                tmp.Identification.InternalName = ""
                tmp.Identification.DefaultName = "BCU560"
                tmp.Identification.NetzwerkName = ""
            Case 4, 6
                tmp.Identification.HWVariante = "565"
                tmp.Identification.Geraetetyp = 0
                tmp.Identification.InternalName = ""
                tmp.Identification.DefaultName = "BCU565"
            Case 5
                tmp.Identification.HWVariante = "565"
                tmp.Identification.Geraetetyp = 1
                tmp.Identification.Geraetename = "i am a new device"
                tmp.Identification.InternalName = ""
                tmp.Identification.DefaultName = "BCU565"
                tmp.Identification.NetzwerkName = ""
            Case 7
                tmp.Identification.HWVariante = "565"
                tmp.Identification.Geraetetyp = 3
                tmp.Identification.Geraetename = "i am a new device"
                tmp.Identification.InternalName = ""
                tmp.Identification.DefaultName = "BCU565"
                tmp.Identification.NetzwerkName = ""
            Case 8, 10
                tmp.Identification.HWVariante = "580"
                tmp.Identification.Geraetetyp = 0
                tmp.Identification.Geraetename = "i am a new device"
                tmp.Identification.InternalName = ""
                tmp.Identification.DefaultName = "BCU580"
            Case 9
                tmp.Identification.HWVariante = "580"
                tmp.Identification.Geraetetyp = 1
                tmp.Identification.Geraetename = "i am a new device"
                tmp.Identification.InternalName = ""
                tmp.Identification.DefaultName = "BCU580"
                tmp.Identification.NetzwerkName = ""
            Case 11
                tmp.Identification.HWVariante = "580"
                tmp.Identification.Geraetetyp = 3
                tmp.Identification.Geraetename = "i am a new device"
                tmp.Identification.InternalName = ""
                tmp.Identification.DefaultName = "BCU580"
                tmp.Identification.NetzwerkName = ""
        End Select


        Return tmp
    End Function

    ''' <summary>
    ''' Holds the editor form through WithEvents and relays its four events to the framework.
    ''' Closing and focus pass the ID on. Save-protocol and parameter-change pass the four integers
    ''' unchanged as a window-style message.
    ''' </summary>
    Public Class frmDeviceTool
        Public myFramework As PrideToInterfaces.iFrameworkCallback
        Public WithEvents frm As New BCU560.frmDeviceBCU560
        Private Sub frm_frmClosing(ID As String) Handles frm.frmClosing
            ' The extra parentheses make VB pass a copy of ID, so a ByRef parameter on the
            ' framework side cannot alter the event's argument.
            myFramework.frmClosing((ID))
        End Sub
        Private Sub frm_frmGotFocus(ID As String) Handles frm.frmGotFocus
            myFramework.frmGotFocus((ID))
        End Sub
        Private Sub frm_frmSaveProtocol(hndle As Integer, wMessage As Integer, wPara As Integer, lPara As Integer) Handles frm.frmSaveProtocol
            myFramework.SendMessage2Framework(hndle, wMessage, wPara, lPara)
        End Sub
        Private Sub frm_frmHWParasChanged(hndle As Integer, wMessage As Integer, wPara As Integer, lPara As Integer) Handles frm.frmHWParasChanged
            myFramework.SendMessage2Framework(hndle, wMessage, wPara, lPara)
        End Sub
    End Class


    ''' <summary>
    ''' This method and the other result callbacks down to the end of the class only satisfy the
    ''' interface. They ignore their arguments and change no state.
    ''' </summary>
    Public Sub ConfirmModeResult(Result As Types.e_ErrorType, Data As Byte) Implements PrideToInterfaces.iCallbackDataInterface.ConfirmModeResult
    End Sub

    Public Sub DataExchangeResult(Result As Types.e_ErrorType, Data() As Byte) Implements PrideToInterfaces.iCallbackDataInterface.DataExchangeResult
    End Sub

    Public Sub DirectReadResult(Result As Types.e_ErrorType, Data() As Byte) Implements PrideToInterfaces.iCallbackDataInterface.DirectReadResult
    End Sub

    Public Sub DirectRead_ID_Result(Result As Types.e_ErrorType, ID As UShort, ByRef Data() As Types.clsDirectDataContent) Implements PrideToInterfaces.iCallbackDataInterface.DirectRead_ID_Result
    End Sub

    Public Sub DirectWriteResult(Result As Types.e_ErrorType) Implements PrideToInterfaces.iCallbackDataInterface.DirectWriteResult
    End Sub

    Public Sub DirectWrite_ID_Result(Result As Types.e_ErrorType, ID As UShort, ByRef Data() As Types.clsDirectDataContent) Implements PrideToInterfaces.iCallbackDataInterface.DirectWrite_ID_Result
    End Sub

    Public Sub GetModeResult(Result As Types.e_ErrorType, Progmode As Boolean, AccessLevel As Byte, Testmode As Byte, Timeout As Byte) Implements PrideToInterfaces.iCallbackDataInterface.GetModeResult
    End Sub

    Public Sub ReadInfoNumbersResult(Result As Types.e_ErrorType, ByRef Contents() As Types.clsInfoNumberContent) Implements PrideToInterfaces.iCallbackDataInterface.ReadInfoNumbersResult
    End Sub

    Public Sub ReadInfoNumbers_ID_Result(Result As Types.e_ErrorType, ID As UShort, ByRef Contents() As Types.clsInfoNumberContent) Implements PrideToInterfaces.iCallbackDataInterface.ReadInfoNumbers_ID_Result
    End Sub

    Public Sub RequestModeResult(Result As Types.e_ErrorType, ShortAck As Boolean, RandomValue As UShort) Implements PrideToInterfaces.iCallbackDataInterface.RequestModeResult
    End Sub

    Public Sub ServiceRequestResult(Result As Types.e_ErrorType, Data1 As Byte, Data2 As Byte) Implements PrideToInterfaces.iCallbackDataInterface.ServiceRequestResult
    End Sub

    Public Sub ReadK9_1_ResponseResult(Result As Types.e_ErrorType, ID As UShort, offset As UShort, Data() As Byte) Implements PrideToInterfaces.iCallbackDataInterface.ReadK9_1_ResponseResult
    End Sub

    Public Sub ServiceRequestResponseResult(Result As Types.e_ErrorType, TelType As Byte, Cmd As UShort, Para1 As Byte, Para2 As Byte, Data1 As Byte, Data2 As Byte, Data3 As Byte) Implements PrideToInterfaces.iCallbackDataInterface.ServiceRequestResponseResult
    End Sub

    Public Sub SetProgrammingModeResult(Result As Types.e_ErrorType, Data As Byte) Implements PrideToInterfaces.iCallbackDataInterface.SetProgrammingModeResult
    End Sub

    Public Sub WriteInfoNumbersResult(Result As Types.e_ErrorType, ByRef Contents() As Types.clsInfoNumberContent) Implements PrideToInterfaces.iCallbackDataInterface.WriteInfoNumbersResult
    End Sub

    Public Sub WriteInfoNumbers_ID_Result(Result As Types.e_ErrorType, ID As UShort, ByRef Contents() As Types.clsInfoNumberContent) Implements PrideToInterfaces.iCallbackDataInterface.WriteInfoNumbers_ID_Result
    End Sub

    Public Sub RX(Result As Types.e_ErrorType, Data() As Byte) Implements PrideToInterfaces.iCallbackDataInterface.RX
    End Sub

    ''' <summary>
    ''' Identification answers are ignored here as well. Devices built from identification data go
    ''' through GetNewDeviceByIdent instead.
    ''' </summary>
    Public Sub IdentResult(Result As Types.e_ErrorType, IdentData As PrideToInterfaces.clsIdentifikation) Implements PrideToInterfaces.iCallbackDataInterface.IdentResult


    End Sub

    Public Sub GetIdleServiceResult(Result As Types.e_ErrorType, Progmode As Boolean, AccessLevel As Byte, Testmode As Byte, Timeout As Byte) Implements PrideToInterfaces.iCallbackDataInterface.GetIdleServiceResult

    End Sub

    ''' <summary>
    ''' Returns Nothing unless FWString exists and contains "560". Otherwise the variant index is
    ''' the block base for the hardware string, 0, 4 or 8, plus Geraetetyp. For example, HWVariante
    ''' "565" with Geraetetyp 1 gives Variants(5), "BCU565-PN". IdentData itself must not be
    ''' Nothing, since its members are read without a check.
    ''' </summary>
    Public Overrides Function GetNewDeviceByIdent(IdentData As PrideToInterfaces.clsIdentifikation, ByRef variantInfo As s_Variant) As PrideToInterfaces.iDevice
        Dim tmp As New clsDeviceBCU560

        ' The three HWVariante tests are not exclusive, so a string containing both "560" and
        ' "580" ends on the 580 block. If none matches, variantInfo keeps whatever the caller
        ' passed in.
        If Not IsNothing(IdentData.FWString) Then
            If IdentData.FWString.Contains("560") Then
                If Not IsNothing(IdentData.HWVariante) AndAlso IdentData.HWVariante.Contains("560") Then
                    variantInfo = Me.vDeviceToolInfo.Variants(IdentData.Geraetetyp)
                End If

                If Not IsNothing(IdentData.HWVariante) AndAlso IdentData.HWVariante.Contains("565") Then
                    ' A Geraetetyp above 3 lands in the next hardware block, and past index 11 the
                    ' array access throws IndexOutOfRangeException.
                    variantInfo = Me.vDeviceToolInfo.Variants(4 + IdentData.Geraetetyp)
                End If

                If Not IsNothing(IdentData.HWVariante) AndAlso IdentData.HWVariante.Contains("580") Then
                    variantInfo = Me.vDeviceToolInfo.Variants(8 + IdentData.Geraetetyp)
                End If


                ' The device takes the passed identification object as its own, even when no
                ' hardware string matched and variantInfo was left unchanged.
                tmp.Identification = IdentData
            Else
                ' The device constructed at the top is discarded, so the caller must handle a
                ' Nothing result for firmware strings without "560".
                tmp = Nothing
            End If
        Else
            tmp = Nothing
        End If
        Return tmp
    End Function

    ''' <summary>
    ''' The FSOE read and write results are also accepted and ignored, like the other callbacks.
    ''' </summary>
    Public Sub ReadK9_1_FSOE_Result(Result As Types.e_ErrorType, ID As UShort, offset As UShort, Data() As Byte) Implements iCallbackDataInterface.ReadK9_1_FSOE_Result

    End Sub

    Public Sub ReadK9_0_FSOE_Result(Result As Types.e_ErrorType, ID As UShort, Len As UShort, nn As Byte, access As Byte) Implements iCallbackDataInterface.ReadK9_0_FSOE_Result

    End Sub

    Public Sub ReadK10_0_FSOE_Result(Result As Types.e_ErrorType, ID As UShort, Len As UShort, nn As Byte, access As Byte) Implements iCallbackDataInterface.ReadK10_0_FSOE_Result

    End Sub

    Public Sub WriteK10_1_FSOE_Result(Result As Types.e_ErrorType, ID As UShort, offset As UShort, Anz As Byte) Implements iCallbackDataInterface.WriteK10_1_FSOE_Result

    End Sub
End Class
