' Holds the shared state of a Windows Forms window tied to a clsDeviceFCU500 object, including
' three public events, the device reference, counters, flags and a set of integer codes.
Imports PrideToInterfaces

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class frmDeviceFCU500
    Inherits System.Windows.Forms.Form
    Implements iSetLanguage

    Private components As System.ComponentModel.IContainer

    Public Event frmClosing As frmClosingEventHandler
    Public Event frmSaveProtocol As frmSaveProtocolEventHandler
    Public Event frmHWParasChanged As frmHWParasChangedEventHandler

    ''' <summary>
    ''' Public, so code outside the form can set or read the device; it stays Nothing until
    ''' assigned.
    ''' </summary>
    Public myDevice As clsDeviceFCU500

    Private iCountTimeout As Integer
    Private FrmTextOrg As String
    Private FwStr As String

    Private FirmwareVersion As Integer

    ''' <summary>
    ''' A Byte field, so it can only hold 0 to 255.
    ''' </summary>
    Private HBCounter As Byte

    Private bRegfreigabe As Boolean
    Private bRegfreigabeButtons As Boolean
    Private BtnHBDown_down As Boolean
    Private BtnHBUp_down As Boolean

    Private CurrentHBCmd As Byte
    Private TempAnzMerker As Integer

    ''' <summary>
    ''' Ten consecutive, distinct integer codes from 0 to 9.
    ''' </summary>
    Private Const RWParas As Integer = 0
    Private Const RWKdName As Integer = 1
    Private Const RWUserStat As Integer = 2
    Private Const RWStat As Integer = 3
    Private Const RWHist As Integer = 4
    Private Const RWPowerModulStat As Integer = 5
    Private Const RWPIN As Integer = 6
    Private Const RWHWParas As Integer = 7
    Private Const StreamRalravioCounter As Integer = 8
    Private Const StreamCustomCounter As Integer = 9

    Private DeviceId As String
End Class
