Imports CalreBex

''' <summary>
''' Creates preset classDevice objects for a variant number and accepts every iCallbackDataInterface
''' callback with an empty handler, so callback results are ignored. clsDeviceTools keeps registered
''' tool information in Tools, starting from empty arrays. It finds a tool either through a variant
''' key, which also returns the variant number, or through the tool name with an optional variant
''' number. Both lookups return the first match in array order, or Nothing.
''' </summary>
Public Class clsDeviceTool
    Inherits CalreBex.clsBaseDeviceTool
    Implements iCallbackDataInterface


    Private vDeviceToolInfo As iDeviceTool.clsDeviceToolInfo
    Public Overrides Function Info() As iDeviceTool.clsDeviceToolInfo
        Return vDeviceToolInfo
    End Function
    Public Sub New()
    End Sub
    ''' <summary>
    ''' Sets the fields shared by every variant first, then the fields for the chosen variant. A
    ''' VariantNumber outside 0 to 9 matches no Case and returns a device with only the shared
    ''' fields set.
    ''' </summary>
    Public Overrides Function GetNewDevice(VariantNumber As Integer) As iDevice
        Dim mNewDevice As New classDevice
        mNewDevice.Identification.FWString = "KS01AA510C"
        mNewDevice.Identification.Baustand = "A"c
        mNewDevice.Identification.IdentNr = 0
        mNewDevice.Identification.KW = 1
        mNewDevice.Identification.Jahr = 12
        mNewDevice.Identification.SerialNr = 1

        ' Variants 0 to 4 get HWVariante "510" and DefaultName "FDU510"; variants 5 to 9 get "520"
        ' and "FDU520". For example, 4 gives Geraetetyp 1 and GeraeteSubtyp 1, while 9 gives
        ' Geraetetyp 0 and GeraeteSubtyp 1. Fields a case leaves out, such as Geraetename for 0
        ' and 3, keep the values classDevice starts with.
        Select Case VariantNumber
            Case 1
                mNewDevice.Identification.HWVariante = "510"
                mNewDevice.Identification.Geraetetyp = 1
                mNewDevice.Identification.Geraetename = "i am a new device"
                mNewDevice.Identification.InternalName = ""
                mNewDevice.Identification.DefaultName = "FDU510"
            Case 2
                mNewDevice.Identification.HWVariante = "510"
                mNewDevice.Identification.Geraetetyp = 2
                mNewDevice.Identification.Geraetename = "i am a new device"
                mNewDevice.Identification.InternalName = ""
                mNewDevice.Identification.DefaultName = "FDU510"
            ' Variants 0 and 3 share one branch, as do 5 and 8, so each pair yields identical
            ' identification data.
            Case 0, 3
                mNewDevice.Identification.HWVariante = "510"
                mNewDevice.Identification.Geraetetyp = 0
                mNewDevice.Identification.InternalName = ""
                mNewDevice.Identification.DefaultName = "FDU510"
                mNewDevice.Identification.NetzwerkName = ""
            Case 4
                mNewDevice.Identification.HWVariante = "510"
                mNewDevice.Identification.Geraetetyp = 1
                mNewDevice.Identification.GeraeteSubtyp = 1
                mNewDevice.Identification.InternalName = ""
                mNewDevice.Identification.DefaultName = "FDU510"
                mNewDevice.Identification.NetzwerkName = ""
            Case 5, 8
                mNewDevice.Identification.HWVariante = "520"
                mNewDevice.Identification.Geraetetyp = 0
                mNewDevice.Identification.GeraeteSubtyp = 0
                mNewDevice.Identification.InternalName = ""
                mNewDevice.Identification.DefaultName = "FDU520"
                mNewDevice.Identification.NetzwerkName = ""
            Case 6
                mNewDevice.Identification.HWVariante = "520"
                mNewDevice.Identification.Geraetetyp = 1
                mNewDevice.Identification.Geraetename = "i am a new device"
                mNewDevice.Identification.InternalName = ""
                mNewDevice.Identification.DefaultName = "FDU520"
            Case 7
                mNewDevice.Identification.HWVariante = "520"
                mNewDevice.Identification.Geraetetyp = 2
                mNewDevice.Identification.Geraetename = "i am a new device"
                mNewDevice.Identification.InternalName = ""
                mNewDevice.Identification.DefaultName = "FDU520"
            Case 9
                mNewDevice.Identification.HWVariante = "520"
                mNewDevice.Identification.Geraetetyp = 0
                mNewDevice.Identification.GeraeteSubtyp = 1
                mNewDevice.Identification.InternalName = ""
                mNewDevice.Identification.DefaultName = "FDU520"
                mNewDevice.Identification.NetzwerkName = ""
        End Select


        Return mNewDevice
    End Function

    ''' <summary>
    ''' Like the other callback handlers below, this one is empty; the interface is satisfied, but
    ''' the result and data passed in are discarded.
    ''' </summary>
    Public Sub ConfirmModeResult(Result As Types.e_ErrorType, Data As Byte) Implements iCallbackDataInterface.ConfirmModeResult
    End Sub

    Public Sub DirectWriteResult(Result As Types.e_ErrorType) Implements iCallbackDataInterface.DirectWriteResult
    End Sub

    Public Sub DirectWrite_ID_Result(Result As Types.e_ErrorType, ID As UShort, ByRef Data() As Types.clsDirectDataContent) Implements iCallbackDataInterface.DirectWrite_ID_Result
    End Sub

    Public Sub GetModeResult(Result As Types.e_ErrorType, Progmode As Boolean, AccessLevel As Byte, Testmode As Byte, Timeout As Byte) Implements iCallbackDataInterface.GetModeResult
    End Sub

    Public Sub ReadInfoNumbers_ID_Result(Result As Types.e_ErrorType, ID As UShort, ByRef Contents() As Types.clsInfoNumberContent) Implements iCallbackDataInterface.ReadInfoNumbers_ID_Result
    End Sub

    Public Sub RequestModeResult(Result As Types.e_ErrorType, ShortAck As Boolean, RandomValue As UShort) Implements iCallbackDataInterface.RequestModeResult
    End Sub

    Public Sub ServiceRequestResponseResult(Result As Types.e_ErrorType, TelType As Byte, Cmd As UShort, Para1 As Byte, Para2 As Byte, Data1 As Byte, Data2 As Byte, Data3 As Byte) Implements iCallbackDataInterface.ServiceRequestResponseResult
    End Sub

    Public Sub ReadK9_1_ResponseResult(Result As Types.e_ErrorType, ID As UShort, offset As UShort, Data() As Byte) Implements iCallbackDataInterface.ReadK9_1_ResponseResult
    End Sub

    Public Sub SetProgrammingModeResult(Result As Types.e_ErrorType, Data As Byte) Implements iCallbackDataInterface.SetProgrammingModeResult
    End Sub

    Public Sub WriteInfoNumbers_ID_Result(Result As Types.e_ErrorType, ID As UShort, ByRef Contents() As Types.clsInfoNumberContent) Implements iCallbackDataInterface.WriteInfoNumbers_ID_Result
    End Sub

    Public Sub RX(Result As Types.e_ErrorType, Data As Byte()) Implements iCallbackDataInterface.RX
    End Sub

    Public Sub IdentResult(Result As Types.e_ErrorType, IdentData As clsIdentifikation) Implements iCallbackDataInterface.IdentResult
    End Sub

    Public Sub GetIdleServiceResult(Result As Types.e_ErrorType, Progmode As Boolean, AccessLevel As Byte, Testmode As Byte, Timeout As Byte) Implements iCallbackDataInterface.GetIdleServiceResult

    End Sub
End Class


''' <summary>
''' Both arrays start empty rather than Nothing, so the For Each loops in the lookups run zero times
''' until tools are added.
''' </summary>
Public Class clsDeviceTools
    Public Tools() As iDeviceTool.clsDeviceToolInfo
    Public DeviceToolList() As iDeviceTool
    Public Sub New()
        ReDim Tools(-1)
        ReDim DeviceToolList(-1)
    End Sub


    ''' <summary>
    ''' Searches every variant of every tool in order, and the first key match wins. On a match,
    ''' VariantNumber receives that variant's number through ByRef. With no match, Nothing is
    ''' returned and VariantNumber keeps the caller's value. Each tool's Variants must not be
    ''' Nothing.
    ''' </summary>
    Public Function GetDeviceToolVariantFromKey(Key As String, ByRef VariantNumber As Integer) As iDeviceTool.clsDeviceToolInfo
        For Each mDeviceTool As iDeviceTool.clsDeviceToolInfo In Tools
            For iVariant As Integer = 0 To mDeviceTool.Variants.Length - 1
                If mDeviceTool.Variants(iVariant).key = Key Then
                    VariantNumber = mDeviceTool.Variants(iVariant).VariantNumber
                    Return mDeviceTool
                End If
            Next
        Next


        Return Nothing
    End Function

    ''' <summary>
    ''' A variantNumber of -1 means any variant, so the first tool with that exact name is returned.
    ''' If a tool's name matches but none of its variants has the number, the search goes on to
    ''' later tools with the same name.
    ''' </summary>
    Public Function GetDeviceToolByName(name As String, Optional variantNumber As Integer = -1) As iDeviceTool
        For Each mDeviceTool As iDeviceTool.clsDeviceToolInfo In Tools
            If mDeviceTool.Name = name Then
                If variantNumber = -1 Then
                    Return mDeviceTool.DeviceTool
                Else
                    ' Every variant's number is compared, so a tool is returned whatever index
                    ' holds the requested number. Variants must not be Nothing when a number is
                    ' given.
                    For iVariant As Integer = 0 To mDeviceTool.Variants.Length - 1
                        If mDeviceTool.Variants(iVariant).VariantNumber = variantNumber Then
                            Return mDeviceTool.DeviceTool
                        End If
                    Next
                End If
            End If
        Next


        Return Nothing
    End Function

End Class
