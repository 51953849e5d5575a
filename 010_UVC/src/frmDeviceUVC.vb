' Declares the form's shared state: two events for listeners, the device and logger references,
' scratch fields for a timeout count and text, offset and width fields, and one unbroken run of
' integer constants from 0 to 9.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmDeviceUVC
    Inherits System.Windows.Forms.Form
    Implements PrideToInterfaces.iSetLanguage

    'Required by the Windows Form Designer

    Public Event frmGotFocus As frmGotFocusEventHandler
    Public Event frmClosing As frmClosingEventHandler

    Public myDevice As clsDeviceUVC
    Dim frmK1Logger As Object

    Dim iCountTimeout As Integer
    Dim HWParasStr As String
    Dim FrmTextOrg As String
    Dim FwStr As String
    Dim PanelOffset As Byte

    Private newPgbFlameIntenseOffset As UInt16
    Private newPgbFlameIntenseHoffset As UInt16
    Private newPgbFlameIntenseWidth As UInt16
    Private grpbxFlameIntenseOffset As UInt16

    Private get4366value As UInt16

    ''' <summary>
    ''' The RW constants use 0 to 5, and the Stream constants continue at 6, so no two constants
    ''' share a value.
    ''' </summary>
    Const RWParas = 0
    Const RWUserStat = 1
    Const RWStat = 2
    Const RWHist = 3
    Const RWPIN = 4
    Const RWHWParas = 5

    Const StreamKromCounter = 6
    Const StreamCustomCounter = 7
    Const StreamUserMaxValue = 8
    Const StreamUserTimeCnt = 9

    Dim vId As String

End Class
