''' <summary>
''' Declares the delegates for the form events, which carry either a form ID string or the four
''' message integers, and the abstract base a device tool derives from, which must supply Info,
''' forms and devices. The host passes its callback through the write-only ConnectedFramework, which
''' stores it in myFramework; derived tools read that field, so it is Nothing until the host
''' connects. PrideToIdentification reports the type "DeviceTool" and the version of the assembly
''' that defines iDeviceTool as loaded at run time, not necessarily the deriving tool's own version.
''' </summary>
Public Delegate Sub frmGotFocusEventHandler(ID As String)
Public Delegate Sub frmClosingEventHandler(ID As String)
Public Delegate Sub frmSaveProtocolEventHandler(hndle As Integer, wMessage As Integer, wParam As Integer, lParam As Integer)
Public Delegate Sub frmHWParasChangedEventHandler(hndle As Integer, wMessage As Integer, wParam As Integer, lParam As Integer)

''' <summary>
''' Base of every plug-in's clsDeviceTool: keeps the host's callback and tells the interface version.
''' </summary>
Public MustInherit Class clsBaseDeviceTool
    Implements iDeviceTool

    Public myFramework As iFrameworkCallback

    Public MustOverride Function Info() As iDeviceTool.clsDeviceToolInfo Implements iDeviceTool.Info
    Public MustOverride Function GetNewForm(Name As String, ByRef Device As iDevice) As Form Implements iDeviceTool.GetNewForm
    Public MustOverride Function GetNewDevice(VariantNumber As Integer) As iDevice Implements iDeviceTool.GetNewDevice
    Public MustOverride Function GetNewDeviceByIdent(IdentData As clsIdentifikation, ByRef variantInfo As iDeviceTool.s_Variant) As iDevice Implements iDeviceTool.GetNewDeviceByIdent

    Public Overridable Function PrideToIdentification() As iDeviceTool.s_InterfaceInfo Implements iDeviceTool.PrideToIdentification
        Dim ret As iDeviceTool.s_InterfaceInfo
        ret.DLLType = "DeviceTool"
        ret.InterfaceVersion = GetType(iDeviceTool).Assembly.GetName.Version.ToString
        Return ret
    End Function

    Public WriteOnly Property ConnectedFramework As iFrameworkCallback Implements iDeviceTool.ConnectedFramework
        Set(value As iFrameworkCallback)
            myFramework = value
        End Set
    End Property
End Class
