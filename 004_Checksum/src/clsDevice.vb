''' <summary>
''' One device of the project: the tool that made it, the device itself, its data interface, and
''' its place in the project.
''' </summary>
Public Class clsDevice

    ''' <summary>
    ''' User roles of a device (iDevice.CurrentUserRole).
    ''' </summary>
    Public Enum eUserType
        iNERA = 8
    End Enum

    Public DeviceTool As iDeviceTool
    Public Instance As iDevice
    Public DataInterface As clsDataInterfaceChipCom
    Public isOnline As Boolean = False
    Public VariantNumber As Integer
    Public Key As String = ""
    Public ParentKey As String = ""

End Class
