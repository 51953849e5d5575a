''' <summary>
''' Base of a device tool: a tool overrides Info and GetNewDevice.
''' </summary>
Public Class clsBaseDeviceTool
    Implements iDeviceTool

    Public Function PrideToIdentification() As iDeviceTool.s_InterfaceInfo Implements iDeviceTool.PrideToIdentification
        Return New iDeviceTool.s_InterfaceInfo
    End Function

    Public Overridable Function Info() As iDeviceTool.clsDeviceToolInfo Implements iDeviceTool.Info
        Return New iDeviceTool.clsDeviceToolInfo
    End Function

    Public Overridable Function GetNewDevice(VariantNumber As Integer) As iDevice Implements iDeviceTool.GetNewDevice
        Return Nothing
    End Function

End Class
