' Holds helper routines of the device form for parameter entry. One writes fixed default values
' into parameter controls that are disabled, one checks that a text box holds a non-negative whole
' number, and one asks the user a yes/no question about wrong parameter settings. The default
' routine reads Enabled, the selected combo entries and the form caption, and writes back Text or
' SelectedIndex. The two functions report only through their Boolean results and do not change
' parameter values.
Partial Public Class frmDeviceBCU560
    Inherits System.Windows.Forms.Form
    Implements PrideToInterfaces.iSetLanguage

    ''' <summary>
    ''' Only disabled controls are overwritten, so values the user can still edit are kept. The
    ''' default differs per parameter; for example, P19, P52 and P80 fall back to index 1 and P72 to
    ''' index 2.
    ''' </summary>
    Private Sub Set_Default_Disabled_Paras()
        If Not cbbxP78.Enabled Then cbbxP78.SelectedIndex = 0
        If Not CbbxP79.Enabled Then CbbxP79.SelectedIndex = 0
        If Not CbbxP04.Enabled Then CbbxP04.SelectedIndex = 0
        If Not TxtBxP01.Enabled Then TxtBxP01.Text = "5"
        If Not TxtBxP02.Enabled Then TxtBxP02.Text = "5"
        If Not CbbxP07.Enabled Then CbbxP07.SelectedIndex = 0
        If Not CbBxP08.Enabled Then CbBxP08.SelectedIndex = 0
        If Not TxtBxP94.Enabled Then
            TxtBxP94.Text = "5"
            CbbxP94.SelectedIndex = 2
        End If
        If Not TxtBxP95.Enabled Then TxtBxP95.Text = "2"
        If Not TxtBxP96.Enabled Then
            TxtBxP96.Text = "3"
            cbbxP96.SelectedIndex = 1
        End If
        If Not TxtBxP97.Enabled Then TxtBxP97.Text = "2"
        If Not CbbxP06.Enabled Then CbbxP06.SelectedIndex = 0
        If Not cbbxP09.Enabled Then cbbxP09.SelectedIndex = 0
        If Not CbbxP19.Enabled Then CbbxP19.SelectedIndex = 1
        ' The caption decides the P15 default: a caption containing "(BCU565" gives index 2, any
        ' other gives index 0. P16 gets index 1 either way.
        If Me.Text.Contains("(BCU565") Then
            If Not CbbxP15.Enabled Then CbbxP15.SelectedIndex = 2
            If Not CbbxP16.Enabled Then CbbxP16.SelectedIndex = 1
        Else
            If Not CbbxP15.Enabled Then CbbxP15.SelectedIndex = 0
            If Not CbbxP16.Enabled Then CbbxP16.SelectedIndex = 1

        End If
        If Not TxtBxP28.Enabled Then TxtBxP28.Text = "0"
        If Not TxtBxP34.Enabled Then TxtBxP34.Text = "0"
        If Not CbbxP35.Enabled Then CbbxP35.SelectedIndex = 0
        If Not TxtBxP36.Enabled Then TxtBxP36.Text = "0"
        If Not TxtBxP39.Enabled Then TxtBxP39.Text = "0"
        If Not CbbxP40.Enabled Then CbbxP40.SelectedIndex = 0
        ' Runs even when P40 is enabled, so a selected "--" entry is replaced by the first entry;
        ' P43, P69 and P70 get the same treatment below.
        If CbbxP40.Text = "--" Then CbbxP40.SelectedIndex = 0
        If Not CbbxP41.Enabled Then CbbxP41.SelectedIndex = 0
        If Not TxtBxP42.Enabled Then TxtBxP42.Text = "0"
        If Not CbbxP43.Enabled Then CbbxP43.SelectedIndex = 0
        If CbbxP43.Text = "--" Then CbbxP43.SelectedIndex = 0
        If Not TxtBxP44.Enabled Then TxtBxP44.Text = "0"
        If Not CbBxP48.Enabled Then CbBxP48.SelectedIndex = 0
        If Not CbbxP49.Enabled Then CbbxP49.SelectedIndex = 0
        If Not CbbxP50.Enabled Then CbbxP50.SelectedIndex = 0
        If Not CbbxP51.Enabled Then CbbxP51.SelectedIndex = 0
        If Not CbbxP52.Enabled Then CbbxP52.SelectedIndex = 1
        If Not TxtBxP56.Enabled Then TxtBxP56.Text = "3600"
        If Not TxtBxP59.Enabled Then TxtBxP59.Text = "2"
        If Not TxtBxP61.Enabled Then TxtBxP61.Text = "0"
        If Not TxtBxP62.Enabled Then TxtBxP62.Text = "0"

        If Not CbBxP64.Enabled Then CbBxP64.SelectedIndex = 1
        If Not CbbxP67.Enabled Then CbbxP67.SelectedIndex = 1
        ' P40 is already settled above, so its index is final here. Index 0 gives P68 index 0, and
        ' any other index takes the value from clc_index_ParaKlemmeXy(24).
        If Not CbBxP68.Enabled Then
            If CbbxP40.SelectedIndex = 0 Then
                CbBxP68.SelectedIndex = 0
            Else
                CbBxP68.SelectedIndex = CInt(Me.clc_index_ParaKlemmeXy(24))
            End If
        End If
        If Not CbbxP69.Enabled Then CbbxP69.SelectedIndex = 0
        If CbbxP69.Text = "--" Then CbbxP69.SelectedIndex = 0
        ' Applies whether or not P69 is enabled, so it overrides a user choice whenever P40 is at
        ' index 2 or 3.
        If CbbxP40.SelectedIndex = 3 Or CbbxP40.SelectedIndex = 2 Then
            CbbxP69.SelectedIndex = CInt(Me.clc_index_ParaKlemmeXy(13))
        End If
        If Not CbbxP70.Enabled Then CbbxP70.SelectedIndex = 0
        If CbbxP70.Text = "--" Then CbbxP70.SelectedIndex = 0
        If Not CbbxP71.Enabled Then CbbxP71.SelectedIndex = 0
        If Not CbbxP72.Enabled Then CbbxP72.SelectedIndex = 2
        If Not CbbxP73.Enabled Then CbbxP73.SelectedIndex = 0
        If Not CbbxP75.Enabled Then CbbxP75.SelectedIndex = 0
        If Not CbbxP80.Enabled Then CbbxP80.SelectedIndex = 1
    End Sub
    ''' <summary>
    ''' Empty text returns False without a message. Non-numeric text also returns False without a
    ''' message. Decimals are rounded, e.g. "2.5" becomes 2.
    ''' </summary>
    Private Function Check_textBox(ByRef aBox As TextBox) As Boolean
        Dim number As Integer
        Check_textBox = False
        ' A non-negative number keeps the True set here. For "-1", the message is shown, focus
        ' goes back to the box and False is returned.
        If aBox.Text <> "" Then
            Check_textBox = True
            Try
                number = CInt(aBox.Text)
            Catch ex As InvalidCastException
                Return False
            End Try
            If number < 0 Then
                MessageBox.Show("Parametervalue is missing")
                aBox.Focus()
                Return False
            End If
        End If
    End Function
    ''' <summary>
    ''' The three texts become three lines joined by CRLF, so "a", "b", "c" appear on separate
    ''' lines. Pressing Yes gives True and No gives False.
    ''' </summary>
    Private Function showMessageResult(Text1 As String, text2 As String, text3 As String) As Boolean
        Dim strMessage As String
        strMessage = Text1 + vbCrLf
        strMessage = strMessage + (text2 + vbCrLf)
        strMessage += text3
        Return (MessageBox.Show(strMessage, "Wrong parameter settings", MessageBoxButtons.YesNo) = DialogResult.Yes)
    End Function
End Class
