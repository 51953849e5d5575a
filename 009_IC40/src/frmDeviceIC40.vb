' Declares the state of a Windows Forms window: the controls it shows, four Forms timers, a public
' link to a device object, the events it raises to its owner, integer codes that name kinds of
' transfer, three speed steps and a kernel32 INI reader. Every control is a Friend WithEvents
' field, so handlers elsewhere in the class bind to it through Handles clauses instead of
' AddHandler calls. Apart from constants, no field has an initializer, so strings start as Nothing
' and numbers as zero until code in the class assigns them. The class also implements the
' iSetLanguage interface.
Imports System.Runtime.InteropServices
Imports System.Diagnostics.Debug
Imports System.ComponentModel
Imports System.Threading

Imports System.Windows.Forms.DataVisualization.Charting

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmDeviceIC40
    Inherits System.Windows.Forms.Form
    Implements PrideToInterfaces.iSetLanguage

    ''' <summary>
    ''' Container for the form's non-visual components; it stays Nothing until assigned, so code
    ''' that adds to it or disposes it has to allow for that.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend makes this control reachable from any code in the same assembly, not only from this
    ''' form; assigning a new instance to a WithEvents field moves every Handles-bound handler from
    ''' the old instance to the new one.
    ''' </summary>
    Friend WithEvents TC As System.Windows.Forms.TabControl
    Friend WithEvents ProcessValues As System.Windows.Forms.TabPage
    Friend WithEvents TxtBxFCode As System.Windows.Forms.TextBox
    Friend WithEvents TbPgParameters As System.Windows.Forms.TabPage
    Friend WithEvents TCParameter As System.Windows.Forms.TabControl
    Friend WithEvents TbPgLimits As System.Windows.Forms.TabPage
    Friend WithEvents TbPgTemps As System.Windows.Forms.TabPage
    Friend WithEvents TbPgAir As System.Windows.Forms.TabPage
    Friend WithEvents TbPgTC As System.Windows.Forms.TabPage
    Friend WithEvents TbPgCommon As System.Windows.Forms.TabPage
    ''' <summary>
    ''' Inside this class the name Debug resolves to this TabPage field, not to
    ''' System.Diagnostics.Debug, so the shared Debug members brought in by the Imports at the top
    ''' are reached unqualified, such as WriteLine alone.
    ''' </summary>
    Friend WithEvents Debug As System.Windows.Forms.TabPage

    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label

    ''' <summary>
    ''' A Windows Forms timer raises Tick on the UI thread, so its handler may touch controls
    ''' directly, but a slow handler freezes the form and no further Tick is handled until it
    ''' returns.
    ''' </summary>
    Friend WithEvents TimerProzesswerte As System.Windows.Forms.Timer
    ''' <summary>
    ''' SelectedIndex is -1 while nothing is selected, and setting it beyond Items.Count - 1 raises
    ''' ArgumentOutOfRangeException, which holds for every ComboBox declared here.
    ''' </summary>
    Friend WithEvents cbBxBetriebsStatus As System.Windows.Forms.ComboBox
    Friend WithEvents CbbxGeraeteStatus As System.Windows.Forms.ComboBox
    Friend WithEvents TbPgStat As System.Windows.Forms.TabPage
    Friend WithEvents TbPgExtras As System.Windows.Forms.TabPage

    ''' <summary>
    ''' Like the other Forms timers here, this one only fires while the UI thread processes
    ''' messages; a blocking call on that thread delays it.
    ''' </summary>
    Friend WithEvents TimerK5 As System.Windows.Forms.Timer
    Friend WithEvents TimerServices As System.Windows.Forms.Timer
    ''' <summary>
    ''' Value must stay within Minimum and Maximum, both here and for ProgressBarStat; setting it
    ''' outside that range raises ArgumentOutOfRangeException instead of clamping.
    ''' </summary>
    Friend WithEvents ProgBarParas As System.Windows.Forms.ProgressBar
    Friend WithEvents GrpBxPassword As System.Windows.Forms.GroupBox
    Friend WithEvents LblPIN As System.Windows.Forms.Label
    Friend WithEvents TxtBxNewPIN2 As System.Windows.Forms.TextBox
    Friend WithEvents TxtBxNewPIN As System.Windows.Forms.TextBox
    Friend WithEvents TxtBxPIN As System.Windows.Forms.TextBox
    Friend WithEvents BtnChangePIN As System.Windows.Forms.Button
    Friend WithEvents LblNewPIN2 As System.Windows.Forms.Label
    Friend WithEvents LblNewPIN As System.Windows.Forms.Label
    Friend WithEvents GrpBxHWParas As System.Windows.Forms.GroupBox
    Friend WithEvents LblHWPara6 As System.Windows.Forms.Label
    Friend WithEvents CbBxHWPara6 As System.Windows.Forms.ComboBox
    Friend WithEvents LblHWPara5 As System.Windows.Forms.Label
    Friend WithEvents CbBxHWPara5 As System.Windows.Forms.ComboBox
    Friend WithEvents LblHWPara4 As System.Windows.Forms.Label
    Friend WithEvents CbBxHWPara4 As System.Windows.Forms.ComboBox
    Friend WithEvents LblHWPara3 As System.Windows.Forms.Label
    Friend WithEvents CbBxHWPara3 As System.Windows.Forms.ComboBox
    Friend WithEvents LblHWPara2 As System.Windows.Forms.Label
    Friend WithEvents CbBxHWPara2 As System.Windows.Forms.ComboBox
    Friend WithEvents LblHWPara1 As System.Windows.Forms.Label
    Friend WithEvents TxtBxHWPara1 As System.Windows.Forms.TextBox
    Friend WithEvents ChkBxHWPara1 As System.Windows.Forms.CheckBox
    Friend WithEvents BtnReadHWParas As System.Windows.Forms.Button
    Friend WithEvents LblHWParasStr As System.Windows.Forms.Label
    ''' <summary>
    ''' A single ToolTip component serves any number of controls, each given its own text through
    ''' SetToolTip.
    ''' </summary>
    Friend WithEvents ToolTipFCU As System.Windows.Forms.ToolTip
    Friend WithEvents PanelOnline As System.Windows.Forms.Panel
    Friend WithEvents GrpBxParasFile As System.Windows.Forms.GroupBox
    Friend WithEvents BtnSave As System.Windows.Forms.Button
    Friend WithEvents BtnLoad As System.Windows.Forms.Button
    Friend WithEvents GrpBxParaTool As System.Windows.Forms.GroupBox
    Friend WithEvents BtnValidateParas As System.Windows.Forms.Button
    Friend WithEvents BtnSetDefaultParas As System.Windows.Forms.Button
    Friend WithEvents GrpBxParasDev As System.Windows.Forms.GroupBox
    Friend WithEvents BtnParasWrite As System.Windows.Forms.Button
    Friend WithEvents BtnParasRead As System.Windows.Forms.Button
    Friend WithEvents txtBxtemperature As System.Windows.Forms.TextBox
    Friend WithEvents lblTemperature As System.Windows.Forms.Label
    Friend WithEvents lblFCode As System.Windows.Forms.Label
    Friend WithEvents lblOpState As System.Windows.Forms.Label
    Friend WithEvents lblDevicState As System.Windows.Forms.Label
    Friend WithEvents TCStat As System.Windows.Forms.TabControl
    Friend WithEvents TbPgUserStat_ As System.Windows.Forms.TabPage
    Friend WithEvents GrpBxUserMaxValue As System.Windows.Forms.GroupBox
    Friend WithEvents CbBxUserMaxValue As System.Windows.Forms.ComboBox
    Friend WithEvents GrpBxUserCounter1 As System.Windows.Forms.GroupBox
    Friend WithEvents CbBxCounterTexts As System.Windows.Forms.ComboBox
    Friend WithEvents GrpBxUserErrors1 As System.Windows.Forms.GroupBox
    Friend WithEvents PanelUserErrors1 As System.Windows.Forms.Panel
    Friend WithEvents CbBxFcodesTexts As System.Windows.Forms.ComboBox
    Friend WithEvents TbPgStat_ges As System.Windows.Forms.TabPage
    Friend WithEvents btnResetStat As System.Windows.Forms.Button
    Friend WithEvents GrpBxMaxValue As System.Windows.Forms.GroupBox
    Friend WithEvents ProgressBarStat As System.Windows.Forms.ProgressBar
    Friend WithEvents BtnSaveStat As System.Windows.Forms.Button
    Friend WithEvents GrpBxErrors1 As System.Windows.Forms.GroupBox
    Friend WithEvents PanelErrors1 As System.Windows.Forms.Panel
    Friend WithEvents BtnReadStat As System.Windows.Forms.Button
    Friend WithEvents GrpBxCounter1 As System.Windows.Forms.GroupBox
    Friend WithEvents TbPgStat_Hist As System.Windows.Forms.TabPage
    Friend WithEvents BtnResetHistorie As System.Windows.Forms.Button
    Friend WithEvents BtnReadHistorie As System.Windows.Forms.Button
    Friend WithEvents GrpBxHistorie As System.Windows.Forms.GroupBox
    Friend WithEvents BtnDiag10 As System.Windows.Forms.Button
    Friend WithEvents BtnDiag9 As System.Windows.Forms.Button
    Friend WithEvents BtnDiag8 As System.Windows.Forms.Button
    Friend WithEvents BtnDiag7 As System.Windows.Forms.Button
    Friend WithEvents BtnDiag6 As System.Windows.Forms.Button
    Friend WithEvents BtnDiag5 As System.Windows.Forms.Button
    Friend WithEvents BtnDiag4 As System.Windows.Forms.Button
    Friend WithEvents BtnDiag3 As System.Windows.Forms.Button
    Friend WithEvents BtnDiag2 As System.Windows.Forms.Button
    Friend WithEvents BtnDiag1 As System.Windows.Forms.Button
    Friend WithEvents GrpBxDiagHist As System.Windows.Forms.GroupBox
    Friend WithEvents LstBxErrorInputs2 As System.Windows.Forms.ListBox
    Friend WithEvents LstBxErrorInputs1 As System.Windows.Forms.ListBox
    Friend WithEvents CbBxInputCaptions As System.Windows.Forms.ComboBox
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents CbBxErrorInputs2 As System.Windows.Forms.ComboBox
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents CbBxErrorInputs1 As System.Windows.Forms.ComboBox
    Friend WithEvents TxtBxDiagErrorcode2 As System.Windows.Forms.TextBox
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents TxtBxDiagErrorcode1 As System.Windows.Forms.TextBox
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents TxtBxDiagStep As System.Windows.Forms.TextBox
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents LblAktuell As System.Windows.Forms.Label
    Friend WithEvents TxtBxHistAktBetriebstd As System.Windows.Forms.TextBox
    Friend WithEvents TxtBxErrorHour2 As System.Windows.Forms.TextBox
    Friend WithEvents TxtBxErrorHour3 As System.Windows.Forms.TextBox
    Friend WithEvents TxtBxErrorHour4 As System.Windows.Forms.TextBox
    Friend WithEvents TxtBxErrorHour5 As System.Windows.Forms.TextBox
    Friend WithEvents TxtBxErrorHour6 As System.Windows.Forms.TextBox
    Friend WithEvents TxtBxErrorHour7 As System.Windows.Forms.TextBox
    Friend WithEvents TxtBxErrorHour8 As System.Windows.Forms.TextBox
    Friend WithEvents TxtBxErrorHour9 As System.Windows.Forms.TextBox
    Friend WithEvents TxtBxErrorHour10 As System.Windows.Forms.TextBox
    Friend WithEvents TxtBxErrorHour1 As System.Windows.Forms.TextBox
    Friend WithEvents LblBetriebsstd As System.Windows.Forms.Label
    Friend WithEvents TxtBxError10 As System.Windows.Forms.TextBox
    Friend WithEvents TxtBxError9 As System.Windows.Forms.TextBox
    Friend WithEvents LblError10 As System.Windows.Forms.Label
    Friend WithEvents LblError9 As System.Windows.Forms.Label
    Friend WithEvents TxtBxError8 As System.Windows.Forms.TextBox
    Friend WithEvents TxtBxError7 As System.Windows.Forms.TextBox
    Friend WithEvents LblError8 As System.Windows.Forms.Label
    Friend WithEvents LblError7 As System.Windows.Forms.Label
    Friend WithEvents TxtBxError6 As System.Windows.Forms.TextBox
    Friend WithEvents txtBxCurve1_8mA As System.Windows.Forms.TextBox
    Friend WithEvents btnCurve1 As System.Windows.Forms.Button
    Friend WithEvents ckBxShowCurve As System.Windows.Forms.CheckBox
    Friend WithEvents grpBxCurve2 As System.Windows.Forms.GroupBox
    Friend WithEvents btnCurve2 As System.Windows.Forms.Button
    Friend WithEvents lblCurve2_20mA As System.Windows.Forms.Label
    Friend WithEvents txtBxCurve2_20mA As System.Windows.Forms.TextBox
    Friend WithEvents lblCurve2_16mA As System.Windows.Forms.Label
    Friend WithEvents txtBxCurve2_16mA As System.Windows.Forms.TextBox
    Friend WithEvents lblCurve2_12mA As System.Windows.Forms.Label
    Friend WithEvents txtBxCurve2_12mA As System.Windows.Forms.TextBox
    Friend WithEvents lblCurve2_8mA As System.Windows.Forms.Label
    Friend WithEvents txtBxCurve2_8mA As System.Windows.Forms.TextBox
    Friend WithEvents lblCurve2_4mA As System.Windows.Forms.Label
    Friend WithEvents txtBxCurve2_4mA As System.Windows.Forms.TextBox
    Friend WithEvents lblMidPos As System.Windows.Forms.Label
    Friend WithEvents txtBxMid As System.Windows.Forms.TextBox
    Friend WithEvents lblLowPos As System.Windows.Forms.Label
    Friend WithEvents txtBxLow As System.Windows.Forms.TextBox
    Friend WithEvents lblHighPos As System.Windows.Forms.Label
    Friend WithEvents txtBxHigh As System.Windows.Forms.TextBox
    Friend WithEvents lbl_t2 As System.Windows.Forms.Label
    Friend WithEvents txtBx_t2 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_t3 As System.Windows.Forms.Label
    Friend WithEvents txtBx_t3 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_t5 As System.Windows.Forms.Label
    Friend WithEvents txtBx_t5 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_t6 As System.Windows.Forms.Label
    Friend WithEvents txtBx_t6 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_t1 As System.Windows.Forms.Label
    Friend WithEvents txtBx_t1 As System.Windows.Forms.TextBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lblParaSet As System.Windows.Forms.Label
    Friend WithEvents cbBxParaSet As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_t4 As System.Windows.Forms.Label
    Friend WithEvents txtBx_t4 As System.Windows.Forms.TextBox
    Friend WithEvents pcBxOpBehave As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' An ImageList scales every image it holds to its one ImageSize, so images with other
    ''' dimensions are resized when added.
    ''' </summary>
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents lblNegDI2 As System.Windows.Forms.Label
    Friend WithEvents lblNegDI1 As System.Windows.Forms.Label
    Friend WithEvents grpBxCalibNull As System.Windows.Forms.GroupBox
    Friend WithEvents btnManRestart As System.Windows.Forms.Button
    Friend WithEvents grpBxCalDrive As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' RadioButtons that share one container are mutually exclusive, so if rbBVA and rbBVH sit in
    ''' the same group box, checking one unchecks the other.
    ''' </summary>
    Friend WithEvents rbBVA As System.Windows.Forms.RadioButton
    Friend WithEvents rbBVH As System.Windows.Forms.RadioButton
    Friend WithEvents btnCalStop As System.Windows.Forms.Button
    Friend WithEvents btnCalStart As System.Windows.Forms.Button
    Friend WithEvents grpBxCalibAI As System.Windows.Forms.GroupBox
    Friend WithEvents txtBxCalAnaIN As System.Windows.Forms.TextBox
    Friend WithEvents btnCal20mA As System.Windows.Forms.Button
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents btnCal4mA As System.Windows.Forms.Button
    Friend WithEvents grpBxDevelIntRef As System.Windows.Forms.GroupBox
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents GroupBox10 As System.Windows.Forms.GroupBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents GroupBox11 As System.Windows.Forms.GroupBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents grpBxManInSim As System.Windows.Forms.GroupBox
    Friend WithEvents txtBxManSimIn As System.Windows.Forms.TextBox
    Friend WithEvents btnMan_minus008 As System.Windows.Forms.Button
    Friend WithEvents btnMan_minus033 As System.Windows.Forms.Button
    Friend WithEvents btnMan_plus008 As System.Windows.Forms.Button
    Friend WithEvents btnMan_plus033 As System.Windows.Forms.Button
    Friend WithEvents btnManDeaktSimIN As System.Windows.Forms.Button
    Friend WithEvents btnManSimIN As System.Windows.Forms.Button
    Friend WithEvents btnManSimGoToPos As System.Windows.Forms.Button
    Friend WithEvents grpBxManPos As System.Windows.Forms.GroupBox
    Friend WithEvents txtBxManMidPos As System.Windows.Forms.TextBox
    Friend WithEvents txtBxManHighPos As System.Windows.Forms.TextBox
    Friend WithEvents txtBxManLowPos As System.Windows.Forms.TextBox
    Friend WithEvents btnManPosDeak As System.Windows.Forms.Button
    Friend WithEvents btnSetMid As System.Windows.Forms.Button
    Friend WithEvents btnSetLow As System.Windows.Forms.Button
    Friend WithEvents lblManHighPos As System.Windows.Forms.Label
    Friend WithEvents btnManPos As System.Windows.Forms.Button
    Friend WithEvents btnSetHigh As System.Windows.Forms.Button
    Friend WithEvents lblManMidPos As System.Windows.Forms.Label
    Friend WithEvents lblManLowPos As System.Windows.Forms.Label
    Friend WithEvents btnManPosGoToPos As System.Windows.Forms.Button
    Friend WithEvents btnManPosMedInc As System.Windows.Forms.Button
    Friend WithEvents txtBxManPos As System.Windows.Forms.TextBox
    Friend WithEvents btnManPosFastInc As System.Windows.Forms.Button
    Friend WithEvents btnManPosSlowInc As System.Windows.Forms.Button
    Friend WithEvents btnManPosFastDec As System.Windows.Forms.Button
    Friend WithEvents btnManPosSlowDec As System.Windows.Forms.Button
    Friend WithEvents btnManPosMedDec As System.Windows.Forms.Button
    Friend WithEvents cBxManDI2 As System.Windows.Forms.CheckBox
    Friend WithEvents cBxManDI1 As System.Windows.Forms.CheckBox
    Friend WithEvents LblHWPara9 As System.Windows.Forms.Label
    Friend WithEvents CbBxHWPara9 As System.Windows.Forms.ComboBox
    Friend WithEvents LblHWPara8 As System.Windows.Forms.Label
    Friend WithEvents CbBxHWPara8 As System.Windows.Forms.ComboBox
    Friend WithEvents LblHWPara7 As System.Windows.Forms.Label
    Friend WithEvents CbBxHWPara7 As System.Windows.Forms.ComboBox
    Friend WithEvents grpBxIOAIn As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' Second image list, separate from ImageList1, so an index valid in one says nothing about the
    ''' other.
    ''' </summary>
    Friend WithEvents ilBV As System.Windows.Forms.ImageList
    Friend WithEvents grpBxIODigIn As System.Windows.Forms.GroupBox
    Friend WithEvents ckBxDI2inv As System.Windows.Forms.CheckBox
    Friend WithEvents ckBxDI1inv As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' ShowDialog returns DialogResult.OK only when the user confirms a file name; with any other
    ''' result FileName does not hold a chosen file.
    ''' </summary>
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents lblIOHysterese As System.Windows.Forms.Label
    Friend WithEvents txtBxLimitRelay As System.Windows.Forms.TextBox
    Friend WithEvents lblLimitFullCycle As System.Windows.Forms.Label
    Friend WithEvents lblLimitRelay As System.Windows.Forms.Label
    Friend WithEvents cbBxCalibStatus As System.Windows.Forms.ComboBox
    Friend WithEvents lblResErrorHist As System.Windows.Forms.Label
    Friend WithEvents txtBxResErrorHist As System.Windows.Forms.TextBox
    Friend WithEvents lblIORO1Max As System.Windows.Forms.Label
    Friend WithEvents lblIORO1Min As System.Windows.Forms.Label
    Friend WithEvents txtBxIORO1Max As System.Windows.Forms.TextBox
    Friend WithEvents txtBxIORO1Min As System.Windows.Forms.TextBox
    Friend WithEvents lblIORO2Max As System.Windows.Forms.Label
    Friend WithEvents lblIORO2Min As System.Windows.Forms.Label
    Friend WithEvents txtBxIORO2Max As System.Windows.Forms.TextBox
    Friend WithEvents txtBxIORO2Min As System.Windows.Forms.TextBox
    Friend WithEvents btnMaintReset As System.Windows.Forms.Button
    Friend WithEvents txtBxWarn23Cnt As System.Windows.Forms.TextBox
    Friend WithEvents txtBxWarn22Cnt As System.Windows.Forms.TextBox
    Friend WithEvents txtBxWarn21Cnt As System.Windows.Forms.TextBox
    Friend WithEvents cbBxCalibStatusTmp As System.Windows.Forms.ComboBox
    Friend WithEvents lblCalibStatus2 As System.Windows.Forms.Label
    ''' <summary>
    ''' Chart comes from the System.Windows.Forms.DataVisualization assembly, which the project must
    ''' reference for this field and the Charting Imports to compile.
    ''' </summary>
    Friend WithEvents BVCurve1 As System.Windows.Forms.DataVisualization.Charting.Chart
    ''' <summary>
    ''' Fourth Forms timer of the form; all four share the UI thread, so their Tick handlers never
    ''' run at the same time.
    ''' </summary>
    Friend WithEvents TimerStatMaintanence As System.Windows.Forms.Timer
    Friend WithEvents lblProcPrio As System.Windows.Forms.Label
    Friend WithEvents BtnWriteHWParas As System.Windows.Forms.Button
    Friend WithEvents BtnHWConfig As System.Windows.Forms.Button
    Friend WithEvents btnImport As System.Windows.Forms.Button
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents lblProcPos As System.Windows.Forms.Label
    Friend WithEvents lblProcManSim As System.Windows.Forms.Label
    Friend WithEvents lblActorPos As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents lblLimitDirection As System.Windows.Forms.Label

    ''' <summary>
    ''' Public and without an initializer, this is Nothing until the form's owner or the form
    ''' assigns it; any member that dereferences it before then raises NullReferenceException.
    ''' </summary>
    Public myDevice As clsDeviceIC40

    ''' <summary>
    ''' A Byte holds 0 to 255; under VB's default overflow checking, adding 1 to 255 raises
    ''' OverflowException instead of wrapping to 0.
    ''' </summary>
    Private HBCounter As Byte     '################################################### wird nirgends verwendet !
    ''' <summary>
    ''' Starts at 0 each time the form is created, since instance fields are not shared between
    ''' forms.
    ''' </summary>
    Private iCountTimeout As Integer       'for ProzessValues Timeout Coutner
    ''' <summary>
    ''' Raising an event with no handler attached does nothing, so the form works without a
    ''' listener; subscribers attach with AddHandler or a WithEvents Handles clause.
    ''' </summary>
    Public Event frmGotFocus As frmGotFocusEventHandler
    Public Event frmClosing As frmClosingEventHandler

    ' Hardware Parameters

    Private FrmTextOrg As String    ' originaler Text des Forms
    ''' <summary>
    ''' Starts as Nothing, so code that reads it before assignment must allow for that: Len(FwStr)
    ''' gives 0 there, while FwStr.Length would throw.
    ''' </summary>
    Private FwStr As String

    ''' <summary>
    ''' Byte range 0 to 255: an offset computed above 255 or below 0 raises OverflowException when
    ''' stored here under default checking.
    ''' </summary>
    Private PanelOffset As Byte
    Private id_BA As UShort
    ''' <summary>
    ''' These UShort fields hold 0 to 65535; a subtraction that would go negative, say 10 - 20 on
    ''' UShort values, raises OverflowException rather than wrapping.
    ''' </summary>
    Private newPgbFlameIntenseOffset As UShort
    Private newPgbFlameIntenseHoffset As UShort
    Private newPgbFlameIntenseWidth As UShort
    Private grpbxFlameIntenseOffset As UShort

    ''' <summary>
    ''' Consecutive values 0 to 14 with no gaps, so anything indexed by them needs 15 slots, and a
    ''' new kind at 15 raises that to 16. Each value must stay unique so two kinds of transfer never
    ''' share an identifier.
    ''' </summary>
    Private Const RWParas As Integer = 0
    ''' <summary>
    ''' Const values are fixed at build time, so any number stored or passed elsewhere keeps its
    ''' value, not its name; renumbering one of these changes what such stored numbers mean.
    ''' </summary>
    Private Const RWUserStat As Integer = 1
    Private Const RWStat As Integer = 2
    Private Const RWHist As Integer = 3
    Private Const RWPIN As Integer = 4
    Private Const RWHWParas As Integer = 5
    Private Const StreamRalravioCounter As Integer = 6
    Private Const StreamCustomCounter As Integer = 7
    Private Const StreamUserMaxValue As Integer = 8
    Private Const StreamUserTimeCnt As Integer = 9
    Private Const StreamMaxValue As Integer = 10
    Private Const StreamTimeCnt As Integer = 11
    Private Const RWWarnReset As Integer = 12
    Private Const BlockArrangeEdit As Integer = 13
    Private Const RWService As Integer = 14

    '################################################## genutzte Double-Konstanten für Motrogeschwindigkeit
    Private Const flapSpeedLow As Double = 0.08
    ''' <summary>
    ''' Neither 0.08 nor 0.33 has an exact binary Double form, so comparing a speed with = against a
    ''' computed value may fail by the last bits; as a ratio, flapSpeedMed / flapSpeedLow gives
    ''' about 4.125.
    ''' </summary>
    Private Const flapSpeedMed As Double = 0.33
    ''' <summary>
    ''' Declared Integer unlike the other two, but in an expression with a Double it widens to
    ''' exactly 1.0, and 1 / 2 gives 0.5 since / always yields Double; only integer division,
    ''' flapSpeedFast \ 2, gives 0.
    ''' </summary>
    Private Const flapSpeedFast As Integer = 1

    ''' <summary>
    ''' Events here are raised synchronously: RaiseEvent returns only after every attached handler
    ''' has run, and an exception thrown in a handler reaches the code that raised it.
    ''' </summary>
    Public Event frmSaveProtocol As frmSaveProtocolEventHandler
    Public Event frmHWParasChanged As frmHWParasChangedEventHandler
    Private setWCodeShort As Byte
    ''' <summary>
    ''' Private String with no initializer, so it is Nothing until code in the class assigns it.
    ''' </summary>
    Private vId As String

    ''' <summary>
    ''' Declare without Ansi, Unicode or Auto defaults to Ansi, matching the
    ''' GetPrivateProfileStringA entry point. The function copies the value for key lpSchlüsselName
    ''' in section lpApplicationName into lpReturnedString, or lpDefault when the key is missing,
    ''' and returns the count of characters copied without the terminating null. The buffer must be
    ''' pre-sized: with Space(255) and nSize 255, a stored value abc returns 3 and Left(buffer, 3)
    ''' gives the text. A file name without a path is looked up in the Windows directory.
    ''' </summary>
    Private Declare Function GetPrivateProfileString Lib "kernel32" Alias "GetPrivateProfileStringA" (ByVal lpApplicationName As String, ByVal lpSchlüsselName As String, ByVal lpDefault As String, ByVal lpReturnedString As String, ByVal nSize As Integer, ByVal lpFileName As String) As Integer

End Class
