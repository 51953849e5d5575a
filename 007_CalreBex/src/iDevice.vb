''' <summary>
''' This interface represent a device which is used by realizing this interface
''' </summary>
''' <remarks></remarks>
Public Interface iDevice
    ''' <summary>
    ''' is set after connecting a dataInterface to this device
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    WriteOnly Property ConnectedDataInterface() As iDataInterface

    ''' <summary>
    ''' Unlike ConnectedDataInterface this can be read and written. It holds the identification
    ''' record that isComplete validates.
    ''' </summary>
    Property Identification() As clsIdentifikation

    ''' <summary>
    ''' This value represents the current user role of this device
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Property CurrentUserRole() As Integer
    ''' <summary>
    ''' This value represents the interface type, to identify the communication interface of this device
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Property InterfaceTyp() As Integer

End Interface
