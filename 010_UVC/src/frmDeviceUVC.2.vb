' Partial form code that shows an identifier in the window's caption and label, tears down the
' device's editors, streams and temporary file when the window closes, and reports focus and
' closing to listeners by that identifier. Two helpers enable or lock the text boxes inside a
' container.
Imports PrideToInterfaces
Imports PrideToInterfaces.Types
Partial Public Class frmDeviceUVC
    Inherits System.Windows.Forms.Form
    Implements iSetLanguage

    Public WriteOnly Property Id() As String
        Set(ByVal Value As String)
            ' The identifier is kept in vId so the focus and closing events can report it.
            vId = Value
            Me.Text = vId
            Label1.Text = vId
        End Set
    End Property

    Private Sub frmUVC_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.TimerProzesswerte.Enabled = False
        myDevice.UserMaxValueEdit.FreeItems()
        myDevice.UserMaxValueEdit = Nothing
        myDevice.UserTimeCntEdit.FreeItems()
        myDevice.UserTimeCntEdit = Nothing
        myDevice.UserCounterEdit.FreeItems()
        myDevice.UserCounterEdit = Nothing
        myDevice.UserStatEdit.FreeItems()
        myDevice.UserStatEdit = Nothing

        myDevice.MaxValueEdit.FreeItems()
        myDevice.MaxValueEdit = Nothing
        myDevice.TimeCntEdit.FreeItems()
        myDevice.TimeCntEdit = Nothing
        myDevice.RalravioCounterEdit.FreeItems()
        myDevice.RalravioCounterEdit = Nothing
        myDevice.RalravioStatEdit.FreeItems()
        myDevice.RalravioStatEdit = Nothing
        myDevice.K9_Hist_Stream = Nothing
        myDevice.K9_Output_Stream = Nothing

        ' A failed delete is swallowed, and strTempFile then keeps its path because the reset is
        ' skipped.
        Try
            If Not IsNothing(myDevice.strTempFile) Then
                Kill(myDevice.strTempFile)
                myDevice.strTempFile = Nothing
            End If
        Catch ex As Exception

        End Try

        ' Detaching stops the device from delivering messages to this form once it is disposed.
        RemoveHandler myDevice.SendMyMessage, AddressOf Me.ReceiveMyMessage

        MyBase.Dispose()

        ' Raised after Dispose, while vId is still held in the field.
        RaiseEvent frmClosing(vId)
    End Sub

    Private Sub frmUVC_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.GotFocus
        RaiseEvent frmGotFocus(vId)
    End Sub

    ''' <summary>
    ''' Only direct children of owner are visited, not text boxes inside nested containers, and the
    ''' property is set late-bound.
    ''' </summary>
    Private Sub enableEdits(ByVal bEnabled As Boolean, owner As Windows.Forms.Control)
        Dim aktcontrol
        For Each aktcontrol In owner.Controls
            If TypeOf (aktcontrol) Is TextBox Then
                aktcontrol.enabled = bEnabled
            End If
        Next
    End Sub
    Private Sub ReadonlyEdits(ByVal bReadonly As Boolean, owner As Windows.Forms.Control)
        Dim aktcontrol
        For Each aktcontrol In owner.Controls
            If TypeOf (aktcontrol) Is TextBox Then
                aktcontrol.readonly = bReadonly
            End If
        Next
    End Sub

End Class
