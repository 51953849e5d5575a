''' <summary>
''' Base of a device: holds its data interface, identification, user role and interface type, and
''' answers every callback of the data interface with an empty Overridable body.
''' </summary>
Public Class clsBaseDevice
    Implements iDevice
    Implements iCallbackDataInterface

    ''' <summary>
    ''' Assigned only through ConnectedDataInterface, which has no getter, so derived classes read
    ''' this public field directly; it stays Nothing until the host connects a data interface, and a
    ''' call through it before then throws.
    ''' </summary>
    Public myDataInterface As iDataInterface
    Private myIdentification As clsIdentifikation
    Private myCurrentUserRole As Integer
    Private myInterfaceTyp As Integer

    Public Sub New()
        ' Created here so a new device never starts with Identification Nothing; the setter can
        ' still replace it, Nothing included.
        myIdentification = New clsIdentifikation
    End Sub

    Public WriteOnly Property ConnectedDataInterface As iDataInterface Implements iDevice.ConnectedDataInterface
        Set(value As iDataInterface)
            myDataInterface = value
        End Set
    End Property

    Public Property Identification As clsIdentifikation Implements iDevice.Identification
        Get
            Return myIdentification
        End Get
        Set(value As clsIdentifikation)
            myIdentification = value
        End Set
    End Property

    Public Property CurrentUserRole As Integer Implements iDevice.CurrentUserRole
        Get
            Return myCurrentUserRole
        End Get
        Set(value As Integer)
            myCurrentUserRole = value
        End Set
    End Property

    ''' <summary>
    ''' Stored as a plain Integer with no range check; it starts at 0, the iOffline value of
    ''' eInterfaceType, until the host sets it.
    ''' </summary>
    Public Property InterfaceTyp As Integer Implements iDevice.InterfaceTyp
        Get
            Return myInterfaceTyp
        End Get
        Set(value As Integer)
            myInterfaceTyp = value
        End Set
    End Property

    ''' <summary>
    ''' Password for the random value pw of RequestModeResult at access level acclevel: pw XOR the
    ''' level's start value, then eight rounds that shift right and XOR the level's generator when the
    ''' dropped bit was 1. An unknown level has start value and generator 0.
    ''' </summary>
    Public Function clc_Random_pw(acclevel As Byte, pw As UInt16) As UInt16
        ' Both stay 0 for a level not listed, so the loop only shifts: pw &H1234 gives &H0012.
        Dim x As UInt32 = 0
        Dim Gp As UInt32 = 0
        Select Case acclevel
            Case 7
                Gp = &HDE56
            Case 20
                Gp = &HCF13
            Case 40
                Gp = &H8BD4
            Case 100
                Gp = &HA726
            Case 255
                x = &H710F
                Gp = &HD9AC
        End Select
        ' pw and each generator fit 16 bits, and a round only shifts right or XORs Gp, so cw never
        ' passes &HFFFF and the final mask only keeps CUShort in range. At level 7 with pw 1, the
        ' first round sees a 1 and gives 0 Xor &HDE56 = &HDE56.
        Dim cw As UInt32 = pw Xor x
        For count As Integer = 0 To 7
            ' The bit is tested before the shift drops it, so Gp is XORed in exactly when a 1
            ' falls out.
            If (cw And 1UI) = 1 Then
                cw = (cw >> 1) Xor Gp
            Else
                cw >>= 1
            End If
        Next
        Return CUShort(cw And &HFFFFUI)
    End Function

    ''' <summary>
    ''' A derived class learns the outcome of its request only by overriding the matching callback;
    ''' Result 1 carries the names OK, Response and SUCCESS alike.
    ''' </summary>
    Public Overridable Sub DirectWriteResult(Result As e_ErrorType) Implements iCallbackDataInterface.DirectWriteResult
    End Sub

    Public Overridable Sub SetProgrammingModeResult(Result As e_ErrorType, Data As Byte) Implements iCallbackDataInterface.SetProgrammingModeResult
    End Sub

    Public Overridable Sub GetModeResult(Result As e_ErrorType, Progmode As Boolean, AccessLevel As Byte, Testmode As Byte, Timeout As Byte) Implements iCallbackDataInterface.GetModeResult
    End Sub

    ''' <summary>
    ''' Nothing here stores RandomValue, so the challenge is lost unless an override keeps or uses
    ''' it.
    ''' </summary>
    Public Overridable Sub RequestModeResult(Result As e_ErrorType, ShortAck As Boolean, RandomValue As UInt16) Implements iCallbackDataInterface.RequestModeResult
    End Sub

    Public Overridable Sub ConfirmModeResult(Result As e_ErrorType, Data As Byte) Implements iCallbackDataInterface.ConfirmModeResult
    End Sub

    Public Overridable Sub RX(Result As e_ErrorType, Data() As Byte) Implements iCallbackDataInterface.RX
    End Sub

    Public Overridable Sub IdentResult(Result As e_ErrorType, IdentData As clsIdentifikation) Implements iCallbackDataInterface.IdentResult
    End Sub

    Public Overridable Sub ServiceRequestResponseResult(Result As e_ErrorType, TelType As Byte, Cmd As UInt16, Para1 As Byte, Para2 As Byte, Data1 As Byte, Data2 As Byte, Data3 As Byte) Implements iCallbackDataInterface.ServiceRequestResponseResult
    End Sub

    Public Overridable Sub ReadK9_1_ResponseResult(Result As e_ErrorType, ID As UInt16, offset As UInt16, Data() As Byte) Implements iCallbackDataInterface.ReadK9_1_ResponseResult
    End Sub

    ''' <summary>
    ''' Contents is ByRef, so an override may replace the array, and the caller's variable then
    ''' refers to the new one.
    ''' </summary>
    Public Overridable Sub ReadInfoNumbers_ID_Result(Result As e_ErrorType, ID As UInt16, ByRef Contents() As clsInfoNumberContent) Implements iCallbackDataInterface.ReadInfoNumbers_ID_Result
    End Sub

    Public Overridable Sub WriteInfoNumbers_ID_Result(Result As e_ErrorType, ID As UInt16, ByRef Contents() As clsInfoNumberContent) Implements iCallbackDataInterface.WriteInfoNumbers_ID_Result
    End Sub

    Public Overridable Sub DirectWrite_ID_Result(Result As e_ErrorType, ID As UInt16, ByRef Data() As clsDirectDataContent) Implements iCallbackDataInterface.DirectWrite_ID_Result
    End Sub

    ''' <summary>
    ''' This has the same parameters as GetModeResult but is a separate callback, so an override of
    ''' GetModeResult does not see these answers.
    ''' </summary>
    Public Overridable Sub GetIdleServiceResult(Result As e_ErrorType, Progmode As Boolean, AccessLevel As Byte, Testmode As Byte, Timeout As Byte) Implements iCallbackDataInterface.GetIdleServiceResult
    End Sub

End Class
