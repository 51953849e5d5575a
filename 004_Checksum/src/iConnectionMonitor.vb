Imports CalreBex

Public Interface iConnectionMonitor

    Sub StartMonitor()
    Sub StopMonitor()

    Function GetOnlineDevices() As clsIdentifikation()

    ReadOnly Property COMStr As String
    ''' <summary>
    ''' The serializer of the port the device is reached through.
    ''' </summary>
    Default ReadOnly Property Serializer(device As clsIdentifikation) As clsSerializer
    Function InterfaceType() As iCommunication.e_Connector

End Interface

''' <summary>
''' Callbacks that report each device as it appears or disappears while monitoring runs.
''' </summary>
Public Interface iConnectionMonitorEvent
    Sub MonitorDeviceFound(ByVal identification As clsIdentifikation)
    Sub MonitorDeviceLost(ByVal identification As clsIdentifikation)
End Interface
