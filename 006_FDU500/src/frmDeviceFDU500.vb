<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class frmDeviceFDU500
    Inherits System.Windows.Forms.Form
    Implements PrideToInterfaces.iSetLanguage

#Region "Controls"
    Private components As System.ComponentModel.IContainer
    Friend WithEvents lblD005 As System.Windows.Forms.Label
    Friend WithEvents lblD004b As System.Windows.Forms.Label
    Friend WithEvents lblD004 As System.Windows.Forms.Label
    Friend WithEvents lblD002b As System.Windows.Forms.Label
    Friend WithEvents lblD002 As System.Windows.Forms.Label
    Friend WithEvents lblD001b As System.Windows.Forms.Label
    Friend WithEvents lblD003b As System.Windows.Forms.Label
    Friend WithEvents lblD001 As System.Windows.Forms.Label
    Friend WithEvents lblD003 As System.Windows.Forms.Label
    Friend WithEvents cbBxF007 As System.Windows.Forms.ComboBox
#End Region

#Region "Eigene Variablen"
    '*******************************************
    'eigene Variablen
    '*******************************************
    Public myDevice As clsDeviceFDU500

    'Heartbeat
    Private iCountTimeout As Integer

    Private FrmTextOrg As String    'Text des Forms
    Private FwStr As String         'String für Firmware-Checkbox im Tab Device
    ''' <summary>
    ''' A Byte holds 0 to 255. With VB's default integer overflow checking, counting past 255 throws
    ''' OverflowException instead of wrapping, so a page count above 255 cannot be held here.
    ''' </summary>
    Private HBCounter As Byte       'Counter für Anzahl zu lesender Paras-Pages
    ''' <summary>
    ''' Unsigned, so the offset cannot go below 0. A subtraction that would end below 0 throws
    ''' OverflowException instead of producing a negative offset.
    ''' </summary>
    Private PanelOffset As Byte     'Offset für Order auf dem Parasfeld

    Private bRegfreigabe As Boolean         'bei keiner Verbindung als False gesetzt (nur Statistik)
    Private bRegfreigabeButtons As Boolean  'bei keiner Verbindung als False gesetzt (Para und Statistik)

    'Heartbeat-Varaiblen
    Private BtnHBDown_down As Boolean       'Heartbeat-Down ist aktiv
    Private BtnHBUp_down As Boolean         'Heartbeat-UP ist aktiv
    ''' <summary>
    ''' Byte range 0 to 255 limits which command codes fit. Values outside it throw
    ''' OverflowException on conversion.
    ''' </summary>
    Private CurrentHBCmd As Byte            'Befehl für Paras oder Stats

    'Varaible in Zusammenhang mit User-Firmware-Update

    '*******************************************
    ''' <summary>
    ''' UInt16 holds 0 to 65535. Assigning a negative or larger Integer throws OverflowException, so
    ''' a status word wider than 16 bits does not fit.
    ''' </summary>
    Private DeviceStatus As UInt16            'Status des Brenners

    '*******************************************
    'Konstanten für protokoll
    Private Const HMIProcOff As Integer = 0
    ''' <summary>
    ''' The heading marks these as protocol constants, so each number has to match what the unit
    ''' uses. The set is contiguous from 0 to 21. Appending uses 22, while renumbering an existing
    ''' entry changes how received data is read.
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

    Private Const HMIProcNo_Func As Integer = 0
    Private Const HMIProcBereitmeldung As Integer = 1
    Private Const HMIProcLuftmeldung As Integer = 2
    Private Const HMIProcSpülmeldung As Integer = 3
    Private Const HMIProcKühlluftventil As Integer = 4
    Private Const HMIProcAbgasventil As Integer = 5
    Private Const HMIProcStörmeldung As Integer = 6
    Private Const HMIProcBetriebsmeldung1 As Integer = 7
    Private Const HMIProcBetriebsmeldung2 As Integer = 8

    'Konstanten für RWDataRW()
    Private Const RWParas As Integer = 0
    ''' <summary>
    ''' The request numbers run from 0 to 23 across three groups, each value used once: 0 to 7 here,
    ''' the stream requests 8 to 15, 16 to 21 below, RWNfsParas 22 and RWFeatureParas 23. A new
    ''' request therefore takes 24, and reusing a value would make two requests share one slot.
    ''' </summary>
    Private Const RWKdName As Integer = 1
    Private Const RWUserStat As Integer = 2
    Private Const RWStat As Integer = 3
    Private Const RWHist As Integer = 4
    Private Const RWOutputModulStat As Integer = 5
    Private Const RWPIN As Integer = 6
    Private Const RWHWParas As Integer = 7
    Private Const RWNfsParas As Integer = 22

    ' stream anforderung
    Private Const StreamKromCounter As Integer = 8
    ''' <summary>
    ''' These share one numbering with the RW constants instead of starting again at 0. That lets a
    ''' single flag array cover both reads and streams.
    ''' </summary>
    Private Const StreamCustomCounter As Integer = 9
    Private Const StreamUserMaxValue As Integer = 10
    Private Const StreamUserTimeCnt As Integer = 11
    Private Const StreamUserOutputCounter As Integer = 12
    Private Const StreamMaxValue As Integer = 13
    Private Const StreamTimeCnt As Integer = 14
    Private Const StreamOutputCounter As Integer = 15
    Private Const RWOutputModulParas As Integer = 16
    Private Const RWInterfaceParas As Integer = 17
    Private Const RWTestBenchParas As Integer = 18
    Private Const RWPassphrase As Integer = 19
    ''' <summary>
    ''' WFReset and WFupgrade belong to the same 0 to 23 numbering despite the different prefix.
    ''' Giving either one a value already in use would collide with a read request.
    ''' </summary>
    Private Const WFReset As Integer = 20
    Private Const WFupgrade As Integer = 21
    Private Const RWFeatureParas As Integer = 23

    ''' <summary>
    ''' Names of the DataRW slots the buttons wait on: the four parameter actions share slot 0,
    ''' the counter streams 8 and 9 belong to the device and user statistics.
    ''' </summary>
    Private Enum RW
        DEVICEPARAS = RWParas
        WRITEPARAS = RWParas
        READPARAS = RWParas
        VALIDATEPARAS = RWParas
        READKUNDENNAME = RWKdName
        READUSERSTATISTIK = RWUserStat
        READSTATISTIK = RWStat
        RESETHISTORIE = RWHist
        WRITEPIN = RWPIN
        READHWPARAS = RWHWParas
        RESETCOUNTER = StreamKromCounter
        RESETUSERCOUNTER = StreamCustomCounter
    End Enum

    Private Const BlockArrangeEdit As Integer = 13


    ''' <summary>
    ''' Public fields can be written by any code that holds the form, and no change notification
    ''' follows. Anything shown from them must be refreshed explicitly.
    ''' </summary>
    Public FlameSensor As Integer
    Public Threshold As Integer
    Public ouputVoltage As Integer

    Private ix As Integer
    Private FlameVal As String

    Private vId As String
    Private Progress As Integer
    ''' <summary>
    ''' UShort holds 0 to 65535. A PIN entered as a larger or negative number throws
    ''' OverflowException when converted into this field.
    ''' </summary>
    Private passcode As UShort
    Private WSminBrennD As Double
    ''' <summary>
    ''' Shared, so every open instance of this form sees the same value, and it outlives any single
    ''' window. Setting it in one window changes it for all of them. As Object, its members are
    ''' resolved only at run time.
    ''' </summary>
    Private Shared ini As Object
#End Region

#Region "Events"

    ''' <summary>
    ''' RaiseEvent with no subscribers does nothing, so no check is needed before raising. Handlers
    ''' run synchronously before RaiseEvent returns, so a slow handler stalls this form.
    ''' </summary>
    Public Event frmGotFocus As frmGotFocusEventHandler
    Public Event frmClosing As frmClosingEventHandler
    Public Event frmSaveProtocol As frmSaveProtocolEventHandler
    Public Event frmHWParasChanged As frmHWParasChangedEventHandler
    Public Delegate Sub sendRestartInterfaceEventHandler(start As Integer)
    Public Event sendRestartInterface As sendRestartInterfaceEventHandler

#End Region

End Class
