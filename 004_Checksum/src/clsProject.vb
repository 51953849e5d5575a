''' <summary>
''' The devices the program works with.
''' </summary>
Public Class clsProject

    Public Class clsProjectInfo
        Public ProjectPath As String = ""
        Public ProjectName As String = ""
    End Class

    Public Info As New clsProjectInfo
    Public Devices As New List(Of clsDevice)

    ''' <summary>
    ''' Adds dev; with bReplace a device of the same Key is replaced by it.
    ''' </summary>
    Public Sub InsertDevice(dev As clsDevice, bReplace As Boolean)
        If bReplace Then Devices.RemoveAll(Function(d) d.Key = dev.Key)
        Devices.Add(dev)
    End Sub

    ''' <summary>
    ''' The device with the serial number and ident number of ident, or Nothing.
    ''' </summary>
    Public Function SearchDeviceByIdent(ident As clsIdentifikation, bFound As Boolean) As clsDevice
        Return Devices.Find(Function(d) d.Instance.Identification.SerialNr = ident.SerialNr And d.Instance.Identification.IdentNr = ident.IdentNr)
    End Function

End Class
