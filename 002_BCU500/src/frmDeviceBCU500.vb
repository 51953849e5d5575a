' Declares the state of a Windows Forms window that implements iSetLanguage. It holds the control
' fields managed by the designer, four public events the class can raise to whoever subscribes, a
' public device object, and private counters, flags and strings. It also defines eight distinct
' integer codes, numbered 0 through 7. Every private field starts at its type's default value: 0,
' False or Nothing.
Imports System.Threading
Imports PrideToInterfaces

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmDeviceBCU500
    Inherits System.Windows.Forms.Form
    Implements iSetLanguage

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend WithEvents makes these controls reachable from anywhere in the same assembly. Any
    ''' method of this class that names one of them in a Handles clause is attached to the control's
    ''' events each time the field is assigned.
    ''' </summary>
    Friend WithEvents GroupBox13 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox12 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox11 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox14 As System.Windows.Forms.GroupBox
    Friend WithEvents Lbl97 As System.Windows.Forms.Label
    Friend WithEvents Lbl96 As System.Windows.Forms.Label
    Friend WithEvents Lbl95 As System.Windows.Forms.Label
    Friend WithEvents Lbl94 As System.Windows.Forms.Label
    Friend WithEvents Lbl93 As System.Windows.Forms.Label
    Friend WithEvents Lbl19 As System.Windows.Forms.Label
    Friend WithEvents Lbl09 As System.Windows.Forms.Label
    Friend WithEvents Lbl01 As System.Windows.Forms.Label
    Friend WithEvents Lbl04 As System.Windows.Forms.Label
    Friend WithEvents Lbl15 As System.Windows.Forms.Label
    Friend WithEvents Lbl13 As System.Windows.Forms.Label
    Friend WithEvents Lbl12 As System.Windows.Forms.Label
    Friend WithEvents Lbl10 As System.Windows.Forms.Label
    Friend WithEvents Lbl38 As System.Windows.Forms.Label
    Friend WithEvents Lbl37 As System.Windows.Forms.Label
    Friend WithEvents Lbl35 As System.Windows.Forms.Label
    Friend WithEvents Lbl34 As System.Windows.Forms.Label
    Friend WithEvents Lbl33 As System.Windows.Forms.Label
    Friend WithEvents Lbl32 As System.Windows.Forms.Label
    Friend WithEvents Lbl44 As System.Windows.Forms.Label
    Friend WithEvents Lbl43 As System.Windows.Forms.Label
    Friend WithEvents Lbl42 As System.Windows.Forms.Label
    Friend WithEvents Lbl41 As System.Windows.Forms.Label
    Friend WithEvents Lbl40 As System.Windows.Forms.Label
    Friend WithEvents Lbl30 As System.Windows.Forms.Label
    Friend WithEvents Lbl59 As System.Windows.Forms.Label
    Friend WithEvents Lbl56 As System.Windows.Forms.Label
    Friend WithEvents Lbl52 As System.Windows.Forms.Label
    Friend WithEvents Lbl51 As System.Windows.Forms.Label
    Friend WithEvents Lbl75 As System.Windows.Forms.Label
    Friend WithEvents Lbl80 As System.Windows.Forms.Label
    Friend WithEvents Lbl73 As System.Windows.Forms.Label
    Friend WithEvents Lbl72 As System.Windows.Forms.Label
    Friend WithEvents Lbl71 As System.Windows.Forms.Label
    Friend WithEvents Lbl70 As System.Windows.Forms.Label
    Friend WithEvents Lbl69 As System.Windows.Forms.Label
    Friend WithEvents Lbl67 As System.Windows.Forms.Label
    Friend WithEvents Lbl63 As System.Windows.Forms.Label
    Friend WithEvents Lbl62 As System.Windows.Forms.Label
    Friend WithEvents Lbl61 As System.Windows.Forms.Label
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents TxtBxProcessP73 As System.Windows.Forms.TextBox
    Friend WithEvents TxtBxProcessP72 As System.Windows.Forms.TextBox
    Friend WithEvents TxtBxProcessP71 As System.Windows.Forms.TextBox
    Friend WithEvents TxtBxProcessP70 As System.Windows.Forms.TextBox
    Friend WithEvents TxtBxProcessP69 As System.Windows.Forms.TextBox
    Friend WithEvents CbbxP94 As System.Windows.Forms.ComboBox
    Friend WithEvents cbbxP96 As System.Windows.Forms.ComboBox
    Friend WithEvents TxtBxFlammenstrom As System.Windows.Forms.TextBox
    Friend WithEvents TxtBxP09 As System.Windows.Forms.TextBox
    Friend WithEvents RTBxAnzeige As System.Windows.Forms.RichTextBox
    Friend WithEvents TxtBxRestlaufzeit As System.Windows.Forms.TextBox
    Friend WithEvents TbPgBusmodul As System.Windows.Forms.TabPage
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents GroupBox15 As System.Windows.Forms.GroupBox
    Friend WithEvents BtnWriteKdName As System.Windows.Forms.Button
    Friend WithEvents BtnReadKdName As System.Windows.Forms.Button
    Friend WithEvents LblKundenName As System.Windows.Forms.Label
    Friend WithEvents TxtBxKundenName As System.Windows.Forms.TextBox
    Friend WithEvents BtnSaveStat As System.Windows.Forms.Button
    Friend WithEvents LblRestlaufzeit As System.Windows.Forms.Label
    Friend WithEvents GrpBxParasFile As System.Windows.Forms.GroupBox
    Friend WithEvents GrpBxParaTool As System.Windows.Forms.GroupBox
    Friend WithEvents GrpBxParasDev As System.Windows.Forms.GroupBox
    Friend WithEvents BtnValidateParas As System.Windows.Forms.Button
    Friend WithEvents BtnSetDefaultParas As System.Windows.Forms.Button
    Friend WithEvents BtnSave As System.Windows.Forms.Button
    Friend WithEvents BtnLoad As System.Windows.Forms.Button
    Friend WithEvents BtnParasWrite As System.Windows.Forms.Button
    Friend WithEvents BtnParasRead As System.Windows.Forms.Button
    Friend WithEvents cbbxP78_VeriFlame As System.Windows.Forms.ComboBox
    Friend WithEvents LblFw As System.Windows.Forms.Label
    Friend WithEvents CbBxFW As System.Windows.Forms.ComboBox
    Friend WithEvents BtnHWConfig As System.Windows.Forms.Button
    Friend WithEvents CbBxP69_veriflame As System.Windows.Forms.ComboBox
    Friend WithEvents CbbxP51_veriflame As System.Windows.Forms.ComboBox
    Friend WithEvents GrpBxBCS3 As System.Windows.Forms.GroupBox
    Friend WithEvents BtnLoadBCS3 As System.Windows.Forms.Button
    Friend WithEvents BtnWriteHWParas As System.Windows.Forms.Button

    ''' <summary>
    ''' Each event uses a delegate type from the imported interfaces namespace. RaiseEvent on an
    ''' event that nobody has subscribed to does nothing, so the form does not depend on a listener
    ''' being present.
    ''' </summary>
    Public Event frmGotFocus As frmGotFocusEventHandler
    Public Event frmClosing As frmClosingEventHandler
    Public Event frmSaveProtocol As frmSaveProtocolEventHandler
    Public Event frmHWParasChanged As frmHWParasChangedEventHandler

    ''' <summary>
    ''' The field is public and has no initializer, so it holds Nothing from construction until
    ''' outside code assigns it. Any member access on it before that point throws a
    ''' NullReferenceException.
    ''' </summary>
    Public myDevice As clsDeviceBCU500 ' Das muss in der MAIN FORM initialisiert sein!!!

    ''' <summary>
    ''' Starts at 0 and is private to this class, so only code inside the form can count with it.
    ''' </summary>
    Dim iCountTimeout As Integer


    Dim FrmTextOrg As String  ' needed to set form text
    Dim FwStr As String 'Needed to set Firmware Version

    ''' <summary>
    ''' A Byte only holds 0 to 255. With VB's default integer overflow checking, adding 1 when the
    ''' value is already 255 throws an OverflowException instead of wrapping to 0.
    ''' </summary>
    Dim HBCounter As Byte

    ''' <summary>
    ''' Both flags start as False, so anything that tests them sees the disabled case until code in
    ''' this class sets them.
    ''' </summary>
    Dim bRegfreigabe As Boolean
    Dim bRegfreigabeButtons As Boolean

    ''' <summary>
    ''' The two button-state flags start as False. CurrentHBCmd starts at 0 and, as a Byte, can only
    ''' hold values from 0 to 255.
    ''' </summary>
    Dim BtnHBDown_down As Boolean
    Dim BtnHBUp_down As Boolean
    Dim CurrentHBCmd As Byte

#Region "Consts"


    ''' <summary>
    ''' Const declarations in a class with no access modifier are Private and are fixed at compile
    ''' time. The eight values, 0 to 7, are all different, so each one selects exactly one case when
    ''' compared with an integer selector.
    ''' </summary>
    Const RWParas As Integer = 0
    Const RWKdName As Integer = 1
    Const RWUserStat As Integer = 2
    Const RWStat As Integer = 3
    Const RWHist As Integer = 4
    Const RWPowerModulStat As Integer = 5
    Const RWPIN As Integer = 6
    Const RWHWParas As Integer = 7


#End Region


    ''' <summary>
    ''' Private and uninitialized, so this string is Nothing until code in this class assigns it.
    ''' String comparisons in VB treat Nothing as equal to "".
    ''' </summary>
    Private vId As String

    ''' <summary>
    ''' Private Integer that stays 0 until code in this class assigns it.
    ''' </summary>
    Private resH As Integer

End Class
