' Declares the fields, events and constants of a designer-generated Windows Forms form that
' implements iSetLanguage and holds a public reference to a clsDeviceBCU460 object. Its state
' consists of six custom group boxes, four events, Byte and Boolean flags, and three separate sets
' of integer codes numbered from zero. A Shared object field is common to every instance of the
' form.
Imports PrideToInterfaces

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmDeviceBCU460
    Inherits System.Windows.Forms.Form
    Implements iSetLanguage

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declaring these WithEvents lets Handles clauses on this form bind to their events. They use
    ''' the custom BCU460.myGroupbox type rather than the standard GroupBox.
    ''' </summary>
    Friend WithEvents grpBxDongle As BCU460.myGroupbox
    Friend WithEvents grpBxPOC As BCU460.myGroupbox
    Friend WithEvents GrpBxUserOutputCounter As BCU460.myGroupbox
    Friend WithEvents GrpBxParaTool As BCU460.myGroupbox
    Friend WithEvents grpBxCommunication As BCU460.myGroupbox
    Friend WithEvents grpBxFeature As BCU460.myGroupbox
    Friend WithEvents lblA063 As System.Windows.Forms.Label

    ''' <summary>
    ''' Subscribers must match each event's delegate signature.
    ''' </summary>
    Event frmGotFocus As frmGotFocusEventHandler
    Event frmClosing As frmClosingEventHandler
    Event frmSaveProtocol As frmSaveProtocolEventHandler
    Event frmHWParasChanged As frmHWParasChangedEventHandler

    ''' <summary>
    ''' Because this field is public, any caller can replace the device reference.
    ''' </summary>
    Public myDevice As clsDeviceBCU460

    Private FrmTextOrg As String
    Private FwStr As String
    ''' <summary>
    ''' Byte fields hold only 0 to 255 and start at 0.
    ''' </summary>
    Private HBCounter As Byte
    Private PanelOffset As Byte
    Private bRegfreigabe As Boolean
    Private bRegfreigabeButtons As Boolean

    ''' <summary>
    ''' Both flags are declared in one statement and start as False.
    ''' </summary>
    Private BtnHBDown_down, BtnHBUp_down As Boolean
    Private CurrentHBCmd As Byte

    ''' <summary>
    ''' The array has no size here, so it stays Nothing until something assigns it.
    ''' </summary>
    Private StatusNoxmat_BetriebHMI() As String


    ''' <summary>
    ''' The value 0 is also used by HMIProcNo_Func and RWParas, so a bare number doesn't show which
    ''' set it comes from.
    ''' </summary>
    Private Const HMIProcOff As Integer = 0

#Region "BCU_Function_Proc"
    ''' <summary>
    ''' These codes run in unbroken order from 1 to 21.
    ''' </summary>
    Private Const HMIProcSen1 As Integer = 1
    Private Const HMIProcSen2 As Integer = 2
    Private Const HMIProcSen3 As Integer = 3
    Private Const HMIProcSK As Integer = 4
    Private Const HMIProcAir As Integer = 5
    Private Const HMIProcCoolAir As Integer = 6
    Private Const HMIProcAirR1 As Integer = 7
    Private Const HMIProcAirR2 As Integer = 8
    Private Const HMIProcStart1 As Integer = 9
    Private Const HMIProcStart2 As Integer = 10
    Private Const HMIProcReset As Integer = 11
    Private Const HMIProcPurge As Integer = 12
    Private Const HMIProcLDS As Integer = 13
    Private Const HMIProcHT As Integer = 14
    Private Const HMIProcFlame As Integer = 15
    Private Const HMIProcFlameless As Integer = 16
    Private Const HMIProcMenox As Integer = 17
    Private Const HMIProcFlox800 As Integer = 18
    Private Const HMIProcXGas As Integer = 19
    Private Const HMIProcAirR1in As Integer = 20
    Private Const HMIProcAirR2in As Integer = 21
#End Region

    ''' <summary>
    ''' This second set runs from 0 to 8 and overlaps the values of the set above.
    ''' </summary>
    Private Const HMIProcNo_Func As Integer = 0
    Private Const HMIProcBereitmeldung As Integer = 1
    Private Const HMIProcLuftmeldung As Integer = 2
    Private Const HMIProcSpülmeldung As Integer = 3
    Private Const HMIProcKühlluftventil As Integer = 4
    Private Const HMIProcAbgasventil As Integer = 5
    Private Const HMIProcStörmeldung As Integer = 6
    Private Const HMIProcBetriebsmeldung1 As Integer = 7
    Private Const HMIProcBetriebsmeldung2 As Integer = 8

#Region "Flags für RW"
    ''' <summary>
    ''' These codes run from 0 to 19, with the Stream entries placed among the RW entries.
    ''' </summary>
    Private Const RWParas As Integer = 0
    Private Const RWKdName As Integer = 1
    Private Const RWUserStat As Integer = 2
    Private Const RWStat As Integer = 3
    Private Const RWHist As Integer = 4
    Private Const RWOutputModulStat As Integer = 5
    Private Const RWPIN As Integer = 6
    Private Const RWHWParas As Integer = 7
    Private Const StreamRalravioCounter As Integer = 8
    Private Const StreamCustomCounter As Integer = 9
    Private Const StreamUserMaxValue As Integer = 10
    Private Const StreamUserTimeCnt As Integer = 11
    Private Const StreamUserOutputCounter As Integer = 12
    Private Const StreamMaxValue As Integer = 13
    Private Const StreamTimeCnt As Integer = 14
    Private Const StreamOutputCounter As Integer = 15
    Private Const RWOutputModulParas As Integer = 16
    Private Const RWInterfaceParas As Integer = 17
    Private Const RWFeatureParas As Integer = 18
    Private Const RWPassphrase As Integer = 19
#End Region

    ''' <summary>
    ''' The value 13 also appears as HMIProcLDS and StreamMaxValue.
    ''' </summary>
    Private Const BlockArrangeEdit As Integer = 13

    Private vId As String
    Private Progress As Integer
    Private passcode As UInt16
    Private WSminBrennD As Double
    ''' <summary>
    ''' Because this field is Shared, every form instance sees one value, and the Object type makes
    ''' member calls late-bound.
    ''' </summary>
    Private Shared ini As Object

End Class
