''' <summary>
''' The class the host loads: it describes the IC40 variant and creates its device and window.
''' </summary>
Public Class clsDeviceTool
    Inherits clsBaseDeviceTool

    ''' <summary>
    ''' Created once in the constructor; every call to Info returns this same object, so changes
    ''' made through it are seen by later callers.
    ''' </summary>
    Private vDeviceToolInfo As iDeviceTool.clsDeviceToolInfo
    Public Overrides Function Info() As iDeviceTool.clsDeviceToolInfo
        Return vDeviceToolInfo
    End Function

    ''' <summary>
    ''' Wraps the window in a frmDeviceTool so that its events reach myFramework, then hands the
    ''' caller only the inner form. The wrapper stays reachable because the form's event lists hold
    ''' its handlers. DirectCast throws when Device is not a clsDeviceIC40.
    ''' </summary>
    Public Overrides Function GetNewForm(ByVal Name As String, ByRef Device As iDevice) As Form
        Dim frm As New frmDeviceTool
        frm.myFramework = myFramework
        ' The Id setter on the next line writes Name into Text again, so the caption ends up as
        ' the window id and not the tool name.
        frm.frm.Text = vDeviceToolInfo.Name
        frm.frm.Id = Name
        frm.frm.myDevice = DirectCast(Device, clsDeviceIC40)
        Return frm.frm
    End Function

    ''' <summary>
    ''' Holds the window through WithEvents and relays its four events to the host.
    ''' </summary>
    Public Class frmDeviceTool
        ''' <summary>
        ''' Must be assigned before the window raises any event, since the handlers below call it
        ''' without checking for Nothing.
        ''' </summary>
        Public myFramework As iFrameworkCallback
        Public WithEvents frm As New frmDeviceIC40
        Private Sub frm_frmClosing(ID As String) Handles frm.frmClosing
            myFramework.frmClosing(ID)
        End Sub
        Private Sub frm_frmGotFocus(ID As String) Handles frm.frmGotFocus
            myFramework.frmGotFocus(ID)
        End Sub
        ''' <summary>
        ''' Both message events are passed to the host unchanged through the same callback, so the
        ''' host tells them apart only by wMessage.
        ''' </summary>
        Private Sub frm_frmSaveProtocol(hndle As Integer, wMessage As Integer, wPara As Integer, lPara As Integer) Handles frm.frmSaveProtocol
            myFramework.SendMessage2Framework(hndle, wMessage, wPara, lPara)
        End Sub
        Private Sub frm_frmHWParasChanged(hndle As Integer, wMessage As Integer, wPara As Integer, lPara As Integer) Handles frm.frmHWParasChanged
            myFramework.SendMessage2Framework(hndle, wMessage, wPara, lPara)
        End Sub
    End Class

    ''' <summary>
    ''' Describes the tool's single variant; GetNewDeviceByIdent hands out Variants(0), so the array
    ''' must keep at least one element.
    ''' </summary>
    Sub New()
        MyBase.New
        vDeviceToolInfo = New iDeviceTool.clsDeviceToolInfo
        With vDeviceToolInfo
            .Name = "IC40"
            .Family = "Actuator"
            ' ReDim with upper bound 0 gives an array of exactly one variant.
            ReDim .Variants(0)
            .Variants(0).Name = "IC40"
            .Variants(0).Description = "IC40 "
            .Variants(0).Picture = My.Resources.Re_IC_40
            .Variants(0).SupportedComInterface = e_ComInterfaces.OPT
            .Variants(0).CommStructure = New e_CommStructure() {e_CommStructure.SensorActor}
            .Variants(0).key = "Actor_IC40"
            ' Lets the host reach this tool again from the variant it picked.
            .Variants(0).DeviceTool = Me
            .Variants(0).PluggedCommStructure = e_CommStructure.SensorActor
            ' Numbers each variant by its array index, so variants added to the ReDim later are
            ' numbered without further code.
            For i As Integer = 0 To .Variants.Length - 1
                .Variants(i).VariantNumber = i
            Next
        End With
    End Sub

    ''' <summary>
    ''' VariantNumber is not read, because there is only one variant.
    ''' </summary>
    Public Overrides Function GetNewDevice(ByVal VariantNumber As Integer) As iDevice
        Dim dev As New clsDeviceIC40
        ' The default identity carries "IC40", so GetNewDeviceByIdent recognises it again.
        dev.Identification.FWString = "KS01IC401A"
        dev.Identification.Baustand = "A"c
        dev.Identification.IdentNr = &H0
        dev.Identification.KW = 1
        dev.Identification.Jahr = 12
        dev.Identification.SerialNr = &H1
        dev.Identification.HWVariante = "400"
        dev.Identification.Geraetetyp = 0
        dev.Identification.InternalName = ""
        dev.Identification.DefaultName = "IC40"
        dev.Identification.NetzwerkName = ""
        Return dev
    End Function

    ''' <summary>
    ''' A null FWString, or one that lacks "IC40" (case-sensitive), gives Nothing and leaves
    ''' variantInfo unchanged. On a match the device takes IdentData as its identification.
    ''' </summary>
    Public Overrides Function GetNewDeviceByIdent(ByVal IdentData As clsIdentifikation, ByRef variantInfo As iDeviceTool.s_Variant) As iDevice
        If IsNothing(IdentData.FWString) OrElse Not IdentData.FWString.Contains("IC40") Then Return Nothing
        Dim dev As New clsDeviceIC40
        variantInfo = vDeviceToolInfo.Variants(0)
        dev.Identification = IdentData
        Return dev
    End Function
End Class
