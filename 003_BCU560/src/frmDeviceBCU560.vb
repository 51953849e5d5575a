Imports PrideToInterfaces

''' <summary>
''' Klasse für die Anzeige der Steuergeräteparameter eines BCU560.
''' </summary>
''' <remarks></remarks>
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmDeviceBCU560
    Inherits System.Windows.Forms.Form
    Implements iSetLanguage

    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Inside this class the name Debug means this tab page, so a bare Debug.Print or
    ''' Debug.WriteLine resolves against TabPage and will not compile; debug output here needs
    ''' System.Diagnostics.Debug written in full. All controls below are declared WithEvents, so
    ''' Handles clauses bind through these fields: assigning another control to a field moves its
    ''' handlers to that control, and setting it to Nothing detaches them.
    ''' </summary>
    Friend WithEvents Debug As TabPage
    Friend WithEvents Label2 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Statistics As TabPage
    Friend WithEvents Parameters As TabPage
    Friend WithEvents TC As TabControl
    Friend WithEvents TCParameter As TabControl
    Friend WithEvents TbPgLimits As TabPage
    Friend WithEvents LblP15 As Label
    Friend WithEvents CbbxP15 As ComboBox
    Friend WithEvents TbPgBrenner As TabPage
    Friend WithEvents TxtBxP96 As TextBox
    Friend WithEvents LblP96 As Label
    Friend WithEvents TxtBxP95 As TextBox
    Friend WithEvents TxtBxP94 As TextBox
    Friend WithEvents LblP95 As Label
    Friend WithEvents LblP94 As Label
    Friend WithEvents LblP07 As Label
    Friend WithEvents CbbxP07 As ComboBox
    Friend WithEvents LblP04 As Label
    ''' <summary>
    ''' P04 has two combo boxes, this one and CbbxP04. Any code that fills, reads or shows P04 has
    ''' to pick between them, and a rename must cover both.
    ''' </summary>
    Friend WithEvents CbbxP04_dyn As ComboBox
    Friend WithEvents TbPgAir As TabPage
    Friend WithEvents LblP43 As Label
    Friend WithEvents CbbxP43 As ComboBox
    Friend WithEvents TxtBxP44 As TextBox
    Friend WithEvents LblP44 As Label
    Friend WithEvents TxtBxP42 As TextBox
    Friend WithEvents LblP42 As Label
    Friend WithEvents TxtBxP36 As TextBox
    Friend WithEvents LblP36 As Label
    Friend WithEvents TxtBxP34 As TextBox
    Friend WithEvents LblP34 As Label
    Friend WithEvents LblP41 As Label
    Friend WithEvents CbbxP41 As ComboBox
    Friend WithEvents LblP40 As Label
    Friend WithEvents CbbxP40 As ComboBox
    Friend WithEvents LblP35 As Label
    Friend WithEvents CbbxP35 As ComboBox
    Friend WithEvents LblHBStep As Label
    Friend WithEvents LblHBModus As Label
    Friend WithEvents TxtBxHBModus As TextBox
    Friend WithEvents TxtBxHBStep As TextBox
    Friend WithEvents CbBxHBModus As ComboBox
    ''' <summary>
    ''' ChckBxStartHB, ChckBxResetHB and ChckBxVentilationHB are separate controls from ChckBxStart,
    ''' ChckBxReset and ChckBxVentilation in the inputs group. Setting one set does not change the
    ''' other.
    ''' </summary>
    Friend WithEvents ChckBxStartHB As CheckBox
    Friend WithEvents ChckBxResetHB As CheckBox
    Friend WithEvents ChckBxVentilationHB As CheckBox
    Friend WithEvents CbBxCOMAccess As ComboBox
    Friend WithEvents GrpBxP3x As GroupBox
    Friend WithEvents GrpBxP4x As GroupBox
    Friend WithEvents GroupBox10 As GroupBox
    Friend WithEvents LblP79 As Label
    Friend WithEvents CbbxP79 As ComboBox
    Friend WithEvents LblP78 As Label
    ''' <summary>
    ''' P78 also has two combo boxes, this one and cbbxP78. They differ from each other only by the
    ''' _dyn suffix.
    ''' </summary>
    Friend WithEvents cbbxP78_dyn As ComboBox
    Friend WithEvents LblP19 As Label
    Friend WithEvents CbbxP19 As ComboBox
    Friend WithEvents GroupBox13 As GroupBox
    Friend WithEvents GroupBox12 As GroupBox
    Friend WithEvents GroupBox11 As GroupBox
    Friend WithEvents GroupBox14 As GroupBox
    ''' <summary>
    ''' Every parameter on the parameter pages has two labels, LblPnn and Lblnn, for example LblP15
    ''' and Lbl15. Adding or removing a parameter means adding or removing both.
    ''' </summary>
    Friend WithEvents Lbl97 As Label
    Friend WithEvents Lbl96 As Label
    Friend WithEvents Lbl95 As Label
    Friend WithEvents Lbl94 As Label
    Friend WithEvents Lbl07 As Label
    Friend WithEvents Lbl19 As Label
    Friend WithEvents Lbl09 As Label
    Friend WithEvents Lbl01 As Label
    Friend WithEvents Lbl04 As Label
    Friend WithEvents Lbl79 As Label
    Friend WithEvents Lbl78 As Label
    Friend WithEvents Lbl15 As Label
    Friend WithEvents Lbl36 As Label
    Friend WithEvents Lbl35 As Label
    Friend WithEvents Lbl34 As Label
    Friend WithEvents Lbl44 As Label
    Friend WithEvents Lbl43 As Label
    Friend WithEvents Lbl42 As Label
    Friend WithEvents Lbl41 As Label
    Friend WithEvents Lbl40 As Label

    ''' <summary>
    ''' GotFocus-Event der Form.
    ''' </summary>
    ''' <remarks></remarks>
    Public Event frmGotFocus As frmGotFocusEventHandler

    ''' <summary>
    ''' Closing-Event der Form.
    ''' </summary>
    ''' <remarks></remarks>
    Public Event frmClosing As frmClosingEventHandler

    ''' <summary>
    ''' SaveProtocol-Event der Form.
    ''' </summary>
    ''' <remarks></remarks>
    Public Event frmSaveProtocol As frmSaveProtocolEventHandler

    ''' <summary>
    ''' HWParasChanged-Event der Form.
    ''' </summary>
    ''' <remarks></remarks>
    Public Event frmHWParasChanged As frmHWParasChangedEventHandler

    ''' <summary>
    ''' Das BCU560 Device.
    ''' </summary>
    ''' <remarks></remarks>
    Public myDevice As clsDeviceBCU560
    ''' <summary>
    ''' Counter, wie oft ein Timerevent bereits ausgeführt wurde, und keine Antwort kam.
    ''' </summary>
    ''' <remarks></remarks>
    Dim iCountTimeout As Integer
    ''' <summary>
    ''' Originaltext der Form.
    ''' </summary>
    ''' <remarks></remarks>
    Dim FrmTextOrg As String
    ''' <summary>
    ''' Die Firmwareversion des Devices.
    ''' </summary>
    ''' <remarks></remarks>
    Dim FwStr As String
    ''' <summary>
    ''' Der Handbetriebscounter für die Synchronisation.
    ''' </summary>
    ''' <remarks></remarks>
    Dim HBCounter As Byte
    ''' <summary>
    ''' Freigabestatus der Regelung.
    ''' </summary>
    ''' <remarks></remarks>
    Dim bRegfreigabe As Boolean
    ''' <summary>
    ''' Freigabestatus der manuellen Regelung.
    ''' </summary>
    ''' <remarks></remarks>
    Dim bRegfreigabeButtons As Boolean
    ''' <summary>
    ''' Flag, ob der Runter TAster des Handbetriebes gedrückt wird.
    ''' </summary>
    ''' <remarks></remarks>
    Dim BtnHBDown_down As Boolean
    ''' <summary>
    ''' Flag, ob der Hoch TAster des Handbetriebes gedrückt wird.
    ''' </summary>
    ''' <remarks></remarks>
    Dim BtnHBUp_down As Boolean
    ''' <summary>
    ''' Ausgeführter Handbetriebsbefehl.
    ''' </summary>
    ''' <remarks></remarks>
    Dim CurrentHBCmd As Byte


    ''' <summary>
    ''' Index DataRW für die Parameter.
    ''' </summary>
    ''' <remarks></remarks>
    Const RWParas As Integer = 0
    ''' <summary>
    ''' Index DataRW für den Kundennamen.
    ''' </summary>
    ''' <remarks></remarks>
    Const RWKdName As Integer = 1
    ''' <summary>
    ''' Index DataRW für die User-Statistik.
    ''' </summary>
    ''' <remarks></remarks>
    Const RWUserStat As Integer = 2
    ''' <summary>
    ''' Index DataRW für die gesamte Statistik.
    ''' </summary>
    ''' <remarks></remarks>
    Const RWStat As Integer = 3
    ''' <summary>
    ''' Index DataRW für die Historie.
    ''' </summary>
    ''' <remarks></remarks>
    Const RWHist As Integer = 4
    ''' <summary>
    ''' Index DataRW für die Powermodul Historie.
    ''' </summary>
    ''' <remarks></remarks>
    Const RWPowerModulStat As Integer = 5
    ''' <summary>
    ''' Index DataRW für den Pin.
    ''' </summary>
    ''' <remarks></remarks>
    Const RWPIN As Integer = 6

    ''' <summary>
    ''' Slot 7 in the run of DataRW indices from RWParas (0) to StreamCustomCounter (9). Each
    ''' constant needs its own value so that two requests never share a flag, and any array indexed
    ''' by them must have at least ten elements, or index 9 throws IndexOutOfRangeException.
    ''' </summary>
    Const RWHWParas As Integer = 7

    ''' <summary>
    ''' Index DataRW für den Pinrequest  1 vom 01.03.2022
    ''' </summary>
    ''' <remarks></remarks>
    Const StreamRalravioCounter As Integer = 8

    ''' <summary>
    ''' Index DataRW für den Pinrequest  2 vom 05.05.2022
    ''' </summary>
    ''' <remarks></remarks>
    Const StreamCustomCounter As Integer = 9

    ''' <summary>
    ''' Versionsinformation des BCU560.
    ''' </summary>
    ''' <remarks></remarks>
    Dim vId As String

End Class
