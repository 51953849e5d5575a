''' <summary>
''' Prompts for either a numeric PIN or a hexadecimal device ID, chosen by bDevice_ID, which the
''' caller must set before the form loads. Pressing Enter in the text box or clicking the login
''' button validates the input, stores the number, sets Match to 1 and closes the form, while the
''' exit button sets Match to 0. The caller reads Match and Password after the dialog closes, and
''' Password is meaningful only when Match is 1.
''' </summary>
Public Class frmPasswordDlg
    Implements PrideToInterfaces.iSetLanguage

    Private vMatch As Integer
    Public bDevice_ID As Boolean = False
    ''' <summary>
    ''' Firmware string of the device the dialog asks for; set by the caller.
    ''' </summary>
    Public Version As String
    Private iPW As Integer

    ''' <summary>
    ''' Returns 1 after a successful entry and 0 after the exit button.
    ''' </summary>
    Public ReadOnly Property Match() As Integer
        Get
            Return vMatch
        End Get
    End Property
    
    Public ReadOnly Property Password() As Integer
        Get
            Return iPW
        End Get
    End Property
 
    Private Sub frmLogin_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        tbPassword.Text = ""
        iPW = 0
        SetLanguage()
        ' Runs after SetLanguage so that the translated texts do not overwrite the device-ID
        ' caption.
        If bDevice_ID = True Then
            lblUserLogin.Text = "Device-ID"
        End If
    End Sub


    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.Click
        vMatch = 0
        Me.Close()
    End Sub

    Private Sub cmdLogin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLogin.Click
        If bDevice_ID = False Then
            ' Short input is rejected without clearing the box, while non-numeric text fails in
            ' the conversion below.
            If tbPassword.Text.Length < 4 Then
                MessageBox.Show("PIN < 4 numbers")
                Exit Sub
            End If
            Try
                iPW = tbPassword.Text
            Catch ex As Exception
                MessageBox.Show("Incorrect PIN")
                tbPassword.Text = ""
                Exit Sub
            End Try
        Else
            If tbPassword.Text.Length < 3 Then
                MessageBox.Show("Device-ID < 3 numbers")
                Exit Sub
            End If
            Try
                ' Parses the text as hex, so "1A2" gives 418; a value outside 0 to 65535, such as
                ' "FFFFFFFF" (which becomes -1), makes CUShort throw and ends in the Catch.
                iPW = CUShort(Convert.ToInt32(tbPassword.Text, 16))
            Catch ex As Exception
                MessageBox.Show("Incorrect Device-ID")
                tbPassword.Text = ""
                Exit Sub
            End Try
        End If
        vMatch = 1
        Me.Close()
    End Sub

    Private Sub tbPassword_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tbPassword.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then
            cmdLogin_Click(sender, e)
        End If
    End Sub

    Private Sub tbName_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If e.KeyChar = ChrW(Keys.Enter) Then
            cmdLogin_Click(sender, e)
        End If
    End Sub

    Public Sub SetLanguage(Optional ByVal lang As PrideToInterfaces.clsDLLMLSupport.eLanguage = 0) Implements PrideToInterfaces.iSetLanguage.SetLanguage
        ' Zero means no language was passed, so the shared translator's current language is used.
        If lang = 0 Then lang = Trans.CurrentLanguage
        Trans.SetLanguage(Me, New Object() {}, lang)
    End Sub
End Class
