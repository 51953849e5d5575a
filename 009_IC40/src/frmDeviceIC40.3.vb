' Handles the button and tab events that start device reads, resets and PIN writes, and moves
' parameter data between project files and the device lists. Each device action first checks the
' DataRW busy flags for its channels and clears the matching text boxes. It then asks myDevice to
' start the transfer, sets the same flags and enables TimerK5; these handlers only ever set the
' flags. Tab changes use aDataRead flags so each lazy read runs once, and they load nothing until
' Identification.BeOnline is set by the HW parameter read. Imported or stored files go through
' LoadContent and prepareDatafromFile before ShowParas and SetParaContent refresh the form.
Imports System.Windows.Forms
Imports System.Windows.Forms.DataVisualization.Charting
Imports System.IO
Imports System.Drawing.Printing
Imports System.Reflection
Imports PrideToInterfaces
Imports PrideToInterfaces.Types
Imports System.Threading.Timer
Imports System.Environment
Imports Microsoft.VisualBasic.Conversion
Imports System.Security.Cryptography
Imports System.Runtime
Imports System.Runtime.InteropServices

Partial Public Class frmDeviceIC40
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes sText into each TextBox placed directly in the four user statistics containers;
    ''' controls nested one level deeper are not reached. BtnReadUserStat_Click passes an empty
    ''' string so stale values vanish before the new read arrives.
    ''' </summary>
    Private Sub ClearUserStat(sText As String)
        For Each c As Object In PanelUserErrors1.Controls
            If TypeOf (c) Is TextBox Then
                c.Text = sText
            End If
        Next
        For Each c As Object In GrpBxUserCounter1.Controls
            If TypeOf (c) Is TextBox Then
                c.Text = sText
            End If
        Next
        For Each c As Object In GrpBxUserMaxValue.Controls
            If TypeOf (c) Is TextBox Then
                c.Text = sText
            End If
        Next
        For Each c As Object In GrpBxUserTimeCnt.Controls
            If TypeOf (c) Is TextBox Then
                c.Text = sText
            End If
        Next
    End Sub


    Private Sub BtnReadUserStat_Click(sender As Object, e As EventArgs) Handles BtnReadUserStat.Click

        ' Channels 1, 7, 8 and 9 are read as one group, so a pending transfer on any of them
        ' blocks a new request and two reads never overlap.
        If (DataRW(1) Or DataRW(7) Or DataRW(8) Or DataRW(9)) Then Exit Sub
        ClearUserStat("")
        ' The flags are set only when the start call returns True, so a refused start leaves the
        ' button usable again at once.
        If myDevice.StartReadCompleteUserStat() Then
            DataRW(1) = True
            DataRW(7) = True
            DataRW(8) = True
            DataRW(9) = True
            TimerK5.Enabled = True
        End If
        ' Runs even when the read was blocked or refused, because it sits outside both checks.
        readResetWarningDate()
    End Sub
    ''' <summary>
    ''' Same pattern as ClearUserStat but for the device statistics groups, and it always writes "0"
    ''' rather than an empty string.
    ''' </summary>
    Private Sub ClearStat()
        For Each c As Object In PanelErrors1.Controls
            If TypeOf (c) Is TextBox Then
                c.Text = "0"
            End If
        Next
        For Each c As Object In GrpBxCounter1.Controls
            If TypeOf (c) Is TextBox Then
                c.Text = "0"
            End If
        Next
        For Each c As Object In GrpBxMaxValue.Controls
            If TypeOf (c) Is TextBox Then
                c.Text = "0"
            End If
        Next
        For Each c As Object In GrpBxTimeCnt.Controls
            If TypeOf (c) Is TextBox Then
                c.Text = "0"
            End If
        Next
    End Sub
    Private Sub BtnReadStat_Click(sender As Object, e As EventArgs) Handles BtnReadStat.Click
        ' StreamMaxValue and StreamTimeCnt are index constants into DataRW, checked and set
        ' together with the fixed channels 2 and 6.
        If (DataRW(2) Or DataRW(6) Or DataRW(StreamMaxValue) Or DataRW(StreamTimeCnt)) Then Exit Sub
        ClearStat()
        If myDevice.StartReadCompleteRalravioStat() Then
            DataRW(2) = True
            DataRW(6) = True
            DataRW(StreamMaxValue) = True
            DataRW(StreamTimeCnt) = True
            TimerK5.Enabled = True
        End If
    End Sub
    Private Sub ClearHistory()
        For Each c As Object In GrpBxHistorie.Controls
            If TypeOf (c) Is TextBox Then
                ' "--" marks each history cell as not yet read.
                c.Text = "--"
            End If
        Next

    End Sub
    Private Sub BtnReadHistorie_Click(sender As Object, e As EventArgs) Handles BtnReadHistorie.Click
        If (DataRW(3)) Then Exit Sub
        ClearHistory()
        ' StartReadHistory reads the history numbers and starts the stream.
        If myDevice.StartReadHistory() Then
            ' Only channel 3 is marked for history, unlike the statistics reads, which mark four
            ' channels.
            DataRW(3) = True
            TimerK5.Enabled = True
        End If
    End Sub

    Private Sub BtnResetUserStat_Click(sender As Object, e As EventArgs) Handles BtnResetUserStat.Click
        ' Only channel 1 is tested here, although RWWarnReset is set below as well.
        If (DataRW(1)) Then Exit Sub
        Dim sT As String
        Dim sH As String
        sT = msg("stat")
        sH = msg("reStat")
        Dim result As DialogResult = MessageBox.Show(sT, sH, MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        ' Only Yes starts the reset and marks the channels busy.
        If (result = DialogResult.No) Then
            Exit Sub
        Else
            ' The flags are set after this call without testing its result, unlike the read
            ' handlers, which check the start call first.
            myDevice.StartResetUserStat()
            DataRW(1) = True
            DataRW(RWWarnReset) = True
            TimerK5.Enabled = True
        End If
    End Sub
    Private Sub BtnResetHistorie_Click(sender As Object, e As EventArgs) Handles BtnResetHistorie.Click
        If (DataRW(3)) Then Exit Sub
        Dim sT As String
        Dim sH As String
        sT = msg("hstat")
        sH = msg("reHist")
        Dim result As DialogResult = MessageBox.Show(sT, sH, MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        ' Only Yes starts the reset and marks the channels busy.
        If (result = DialogResult.No) Then
            Exit Sub
        Else
            ' As with the user statistics reset, channel 3 and RWWarnReset are marked busy
            ' whatever the start call did.
            myDevice.StartResetHistory()
            DataRW(3) = True
            DataRW(RWWarnReset) = True
            TimerK5.Enabled = True
        End If
    End Sub
    Private Sub BtnChangePIN_Click(sender As Object, e As EventArgs) Handles BtnChangePIN.Click
        If (DataRW(4)) Then Exit Sub
        Dim a, b As Integer
        If (TxtBxNewPIN.Text = "") Then
            MessageBox.Show("New PIN is missing")
            Exit Sub
        End If
        If (TxtBxNewPIN2.Text = "") Then
            MessageBox.Show("2. PIN is missing")
            Exit Sub
        End If
        Try
            ' Assigning the text to an Integer converts it implicitly, and non-numeric text throws
            ' and is reported. The PINs are compared as numbers, so "0123" and "123" count as
            ' equal.
            a = TxtBxNewPIN.Text
        Catch ex As Exception
            MessageBox.Show("New PIN is invalid")
            Exit Sub
        End Try
        Try
            b = TxtBxNewPIN2.Text
        Catch ex As Exception
            MessageBox.Show("2. PIN is invalid")
            Exit Sub
        End Try

        If (a <> b) Then
            MessageBox.Show("New PIN <> 2. PIN")
            Exit Sub
        Else
            ' The current PIN is handed to myDevice only when its box is filled. It must convert
            ' to UShort, 0 to 65535, and this conversion has no Try around it.
            If TxtBxPIN.Text <> "" Then myDevice.DevicePin = CUShort(TxtBxPIN.Text)
            myDevice.StartWritePIN(a)
            DataRW(4) = True
            TimerK5.Enabled = True
        End If

    End Sub
    Private Sub ClearHWParameter()
        LblHWParasStr.Text = ""
        TxtBxHWPara1.Text = ""
        ' SelectedIndex -1 leaves each combo box with no selection until the HW read fills it
        ' again.
        CbBxHWPara2.SelectedIndex = -1
        CbBxHWPara3.SelectedIndex = -1
        CbBxHWPara4.SelectedIndex = -1
        CbBxHWPara5.SelectedIndex = -1
        CbBxHWPara6.SelectedIndex = -1
        CbBxHWPara7.SelectedIndex = -1
        CbBxHWPara8.SelectedIndex = -1
        CbBxHWPara9.SelectedIndex = -1
        ChkBxHWPara1.Checked = False
    End Sub
    Private Sub BtnReadHWParas_Click(sender As Object, e As EventArgs) Handles BtnReadHWParas.Click
        If (DataRW(5)) Then Exit Sub
        ClearHWParameter()
        If myDevice.StartReadHWParas() Then
            ' Setting BeOnline here is what lets TCParameter_SelectedIndexChanged and
            ' TCStat_SelectedIndexChanged start their lazy reads, so a HW read must come first.
            myDevice.Identification.BeOnline = True ' onlinemode ab hier freigegeben
            DataRW(5) = True
            TimerK5.Enabled = True
            ProgBarParas.Visible = False
            ProgBarParas.Value = 0
            ' The bar is hidden and its maximum set to the last item index, e.g. 50 HW items give
            ' Maximum 49.
            ProgBarParas.Maximum = myDevice.K5HWParas.ViewItemInfonumber.Length - 1
        End If
    End Sub

    ''' <summary>
    ''' Sets Visible on the labels, text boxes, combo boxes, group boxes and check boxes placed
    ''' directly on TbPgLimits. Controls inside a group box follow that group box.
    ''' </summary>
    Private Sub inVisiblator(visu As Boolean)
        For Each c16 As Object In TbPgLimits.Controls
            If TypeOf (c16) Is Label Then
                c16.Visible = visu
            End If
            If TypeOf (c16) Is TextBox Then
                c16.Visible = visu
            End If
            If TypeOf (c16) Is ComboBox Then
                c16.Visible = visu
            End If
            If TypeOf (c16) Is GroupBox Then
                c16.Visible = visu
            End If
            If TypeOf (c16) Is CheckBox Then
                c16.Visible = visu
            End If
        Next
    End Sub
    Private Sub TCParameter_SelectedIndexChanged(sender As Object, e As EventArgs) Handles TCParameter.SelectedIndexChanged
        ' Tabs 0 to 4 share one lazy load. On the first visit while online, the list is
        ' initialised with the argument 42, filled, read from the device, and the limits page is
        ' hidden; aDataRead(0) stops this from repeating.
        If TCParameter.SelectedIndex < 5 Then
            If Not aDataRead(0) And myDevice.Identification.BeOnline Then
                myDevice.Init_ListInfonumbers(myDevice.K5Paras, 42)
                myDevice.setInfoNrData(myDevice.K5Paras)
                BtnParasRead_Click(Me, e)
                inVisiblator(False)
                aDataRead(0) = True
                ' Calls the curve check box handler so its current state is applied once the
                ' parameters have been requested.
                ckBxShowCurve_CheckedChanged(sender, e)
            End If
        End If
        ' The parameter set selector and its label are shown only on tab 0.
        If TCParameter.SelectedIndex = 0 Then
            cbBxParaSet.Visible = True
            lblParaSet.Visible = True
        Else
            cbBxParaSet.Visible = False
            lblParaSet.Visible = False
        End If
        ' Any exception here is swallowed, and the two group boxes keep their previous visibility.
        Try
            If Not IsNothing(TCParameter.SelectedTab) Then
                ' Device and file groups are hidden only while TbPgExtras is selected.
                GrpBxParasDev.Visible = (TCParameter.SelectedTab.Name <> TbPgExtras.Name)
                GrpBxParasFile.Visible = (TCParameter.SelectedTab.Name <> TbPgExtras.Name)
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub TCStat_SelectedIndexChanged(sender As Object, e As EventArgs) Handles TCStat.SelectedIndexChanged
        ' Both timers stop on every tab change and restart only for tab 0, so they never run while
        ' another statistics tab is shown.
        TimerStatMaintanence.Enabled = False
        TimerProzesswerte.Enabled = False
        If myDevice.Identification.BeOnline Then
            If TCStat.SelectedIndex = 0 Then
                TimerProzesswerte.Enabled = True
                TimerStatMaintanence.Enabled = True
                If Not aDataRead(2) Then
                    ' If stream status 18 is not ready, the handler leaves without setting
                    ' aDataRead(2), so the next visit to tab 0 tries again.
                    If Not myDevice.GetK9_Counter_Stream_Status(18) Then Exit Sub
                    BtnReadUserStat_Click(Me, e)
                    aDataRead(2) = True
                End If
                Exit Sub
            ElseIf TCStat.SelectedIndex = 1 Then
                If Not aDataRead(3) Then
                    ' Tab 1 needs two visits. The first only starts stream counter 17; a later
                    ' visit reads the statistics once status 17 is ready.
                    If Not aDataRead(5) Then
                        myDevice.StartStreamCounter(17)
                        DataRW(6) = True
                        aDataRead(5) = True
                        TimerK5.Enabled = True
                        Exit Sub
                    Else
                        ' Same retry rule: aDataRead(3) stays False until status 17 is ready, and
                        ' a later visit then reads the statistics.
                        If Not myDevice.GetK9_Counter_Stream_Status(17) Then Exit Sub
                        BtnReadStat_Click(Me, e)
                        aDataRead(3) = True
                    End If
                End If
                Exit Sub
            ElseIf TCStat.SelectedIndex = 2 Then
                ' History is read on the first visit to tab 2 only. The other indexes and the
                ' offline case do nothing.
                If Not aDataRead(4) Then
                    BtnReadHistorie_Click(Me, e)
                    aDataRead(4) = True
                End If
            Else
            End If
        Else
        End If


    End Sub


    Private Sub BtnSetDefaultParas_Click(sender As Object, e As EventArgs) Handles BtnSetDefaultParas.Click
        set_default_Paras()

    End Sub

    Private Sub VisibleParas(bVisible As Boolean)
        Dim sP() As String


        ' The title must contain "(". The tab is removed when "C0" appears after that "(".
        sP = Split(Me.Text, "(", 2)

        ' Example: a title "Device (C012)" gives sP(1) = "C012)", which contains "C0", so TbPgTC
        ' is removed. Without "(" in the title, sP has one element and sP(1) throws.
        If sP(1).IndexOf("C0") >= 0 Then
            TCParameter.TabPages.Remove(TbPgTC)
        End If

    End Sub


    ''' <summary>
    ''' If validate_Paras fails, its message is shown and check_Paras never runs. When it passes,
    ''' the final message depends only on the check_Paras result.
    ''' </summary>
    Private Sub BtnValidateParas_Click(sender As Object, e As EventArgs) Handles BtnValidateParas.Click
        Dim bValid As Boolean = True
        bValid = validate_Paras()
        If bValid = 0 Then
            MessageBox.Show(msg("msgValidate"))
            Exit Sub
        End If
        Dim bChecksum As Boolean = check_Paras()

        If bChecksum And bValid Then
            MessageBox.Show("Parameter OK!")
        Else
            MessageBox.Show(msg("msgParaCont"))
        End If
    End Sub
    ''' <summary>
    ''' Shows one history entry's diagnostic data. When checked is False, only the group box is
    ''' hidden and the lists keep their old contents.
    ''' </summary>
    Private Sub ShowDiag(ndx As UInt16, checked As Boolean)
        Dim s As String
        Dim bit As UInt16
        Dim EC As UInt16
        GrpBxDiagHist.Visible = checked
        If (checked = False) Then Exit Sub


        LstBxErrorInputs1.Items.Clear()
        LstBxErrorInputs2.Items.Clear()
        TxtBxDiagErrorcode1.Text = ""
        TxtBxDiagErrorcode2.Text = ""
        TxtBxDiagStep.Text = ""
        LstBxErrorInputs1.ScrollAlwaysVisible = False
        LstBxErrorInputs2.ScrollAlwaysVisible = False

        ' For an invalid entry the fields stay cleared, so no old data from another entry remains
        ' visible.
        If (myDevice.K9_Hist_Stream(ndx).valid = False) Then Exit Sub

        TxtBxDiagErrorcode1.Text = myDevice.K9_Hist_Stream(ndx).ECode_s.ToString()
        EC = myDevice.K9_Hist_Stream(ndx).ECode_L
        ' High byte and low byte of the code. Example: EC = 786 (&H0312) shows "M: 3 FC: 18".
        TxtBxDiagErrorcode2.Text = "M: " + (EC \ 256).ToString + " FC: " + (EC Mod 256).ToString
        TxtBxDiagStep.Text = myDevice.K9_Hist_Stream(ndx).uStep.ToString

        ' False converts to 0, so the loop walks all 32 bit positions from 0 through &H1F.
        bit = False
        Dim inp As UInt32 = myDevice.K9_Hist_Stream(ndx).Input
        Dim diag As UInt32 = myDevice.K9_Hist_Stream(ndx).Diag
        Dim uerr As UInt32 = myDevice.K9_Hist_Stream(ndx).uError

        Do
            ' Only bits set in uError produce a line. Example: uerr = 5, inp = 1, diag = 4 gives
            ' "caption0 ON" in list 2 and "caption2 OFF" in list 1.
            If (uerr And (1 << bit)) > 0 Then
                ' CbBxInputCaptions needs an item for every bit that can be set in uError;
                ' otherwise Items(bit) throws.
                s = CbBxInputCaptions.Items(bit).ToString()
                If ((inp And (1 << bit)) > 0) Then
                    s += " ON"
                Else
                    s += " OFF"
                End If
                If ((diag And (1 << bit)) > 0) Then
                    LstBxErrorInputs1.Items.Add(s)
                Else
                    LstBxErrorInputs2.Items.Add(s)
                End If
            End If
            bit += 1
        Loop While bit <= &H1F
        ' Scroll bars are forced on only when a list holds more than two entries.
        If (LstBxErrorInputs2.Items.Count > 2) Then LstBxErrorInputs2.ScrollAlwaysVisible = True
        If (LstBxErrorInputs1.Items.Count > 2) Then LstBxErrorInputs1.ScrollAlwaysVisible = True
    End Sub

    Private Sub BtnDiag1_Click(sender As Object, e As EventArgs) Handles BtnDiag1.Click
        ' Buttons 1 to 10 show history entries 0 to 9 and move the focus to the matching error
        ' box.
        ShowDiag(0, True)
        Me.TxtBxError1.Select()
    End Sub
    Private Sub BtnDiag2_Click(sender As Object, e As EventArgs) Handles BtnDiag2.Click
        ShowDiag(1, True)
        Me.TxtBxError2.Select()
    End Sub
    Private Sub BtnDiag3_Click(sender As Object, e As EventArgs) Handles BtnDiag3.Click
        ShowDiag(2, True)
        Me.TxtBxError3.Select()
    End Sub
    Private Sub BtnDiag4_Click(sender As Object, e As EventArgs) Handles BtnDiag4.Click
        ShowDiag(3, True)
        Me.TxtBxError4.Select()
    End Sub
    Private Sub BtnDiag5_Click(sender As Object, e As EventArgs) Handles BtnDiag5.Click
        ShowDiag(4, True)
        Me.TxtBxError5.Select()
    End Sub
    Private Sub BtnDiag6_Click(sender As Object, e As EventArgs) Handles BtnDiag6.Click
        ShowDiag(5, True)
        Me.TxtBxError6.Select()
    End Sub
    Private Sub BtnDiag7_Click(sender As Object, e As EventArgs) Handles BtnDiag7.Click
        ShowDiag(6, True)
        Me.TxtBxError7.Select()
    End Sub
    Private Sub BtnDiag8_Click(sender As Object, e As EventArgs) Handles BtnDiag8.Click
        ShowDiag(7, True)
        Me.TxtBxError8.Select()
    End Sub
    Private Sub BtnDiag9_Click(sender As Object, e As EventArgs) Handles BtnDiag9.Click
        ShowDiag(8, True)
        Me.TxtBxError9.Select()
    End Sub
    Private Sub BtnDiag10_Click(sender As Object, e As EventArgs) Handles BtnDiag10.Click
        ShowDiag(9, True)
        Me.TxtBxError10.Select()
    End Sub
    Private Sub btnImport_Click(sender As Object, e As EventArgs) Handles btnImport.Click


        Dim sT As String
        Dim sH As String
        sT = msg("loadParaM")
        sH = msg("loadParaC")

        Dim ndx As Integer = 0
        ' The template EPCt.dev in the program folder supplies the line prefixes, and parsed
        ' values are appended to its lines.
        Dim strFileName As String = Path.Combine(Application.StartupPath, "EPCt.dev")
        Dim sFileLines() As String
        Dim pFilePath As String = ""
        Dim bLoaded As Boolean = False
        Try
            My.Computer.FileSystem.FileExists(strFileName)
            ' A missing or unreadable template makes ReadAllLines throw, which shows loadParaT and
            ' ends the import before any prompt.
            sFileLines = IO.File.ReadAllLines(strFileName)
            pFilePath = myDevice.Identification.sProjectFolder
        Catch ex As Exception
            MessageBox.Show(msg("loadParaT"))
            Exit Sub
        End Try

        Dim result As DialogResult = MessageBox.Show(sT, sH, MessageBoxButtons.OKCancel, MessageBoxIcon.Question)
        If (result = DialogResult.OK) Then


            Dim openFileDialog1 As New OpenFileDialog
            openFileDialog1.Title = msg("loadParaEPC")
            openFileDialog1.Filter = "Parameter Files|*.epc"
            If openFileDialog1.ShowDialog() = DialogResult.OK Then
                Dim sLine As Integer
                Dim sFileContent() As String = IO.File.ReadAllLines(openFileDialog1.FileName)
                Dim sBuffer As String = ""
                Dim s As String = ""
                Dim sC2 As Byte = 1

                bLoaded = True

                For ndx = 4 To 49
                    Select Case ndx
                        Case 14
                            ndx = 34
                        Case 36
                            ndx = 37
                        Case 38
                            ndx = 36
                        Case 37
                            ndx = 38
                        Case 40
                            ndx = 41
                        Case 42
                            ndx = 40
                        Case 41
                            ndx = 42
                        Case 46
                            ndx = 31
                        Case 32
                            ndx = 30
                        Case 31
                            ndx = 14
                        Case 15
                            ndx = 32
                        Case 34
                            ndx = 17
                        Case 22
                            ndx = 15
                        Case 17
                            ndx = 22
                        Case 27
                            ndx = 46
                    End Select
                    ' Only lines before the file's last line are parsed; otherwise sBuffer keeps
                    ' the previous value. Example: "Speed=12,5" gives "12,5" after Right keeps the
                    ' text from "=" on and Replace drops it.
                    If ndx < sFileContent.Length - 1 Then
                        sLine = sFileContent(ndx).IndexOf("=")
                        If sLine > 0 Then
                            sBuffer = Microsoft.VisualBasic.Right(sFileContent(ndx), sFileContent(ndx).Length - sLine).Replace("=", "")
                            sBuffer = updateTxtBxContent(sBuffer)
                            ' An empty or single-space value aborts the whole import before
                            ' anything is written.
                            If sBuffer = "" Or sBuffer = " " Then
                                MessageBox.Show(msg("EPCdefekt"))
                                Exit Sub
                            End If
                        Else
                            ' A line without "=" at index 46 or later ends the loop. Before that,
                            ' sBuffer simply keeps the previous line's value.
                            If ndx >= 46 Then Exit For
                        End If
                    End If
                    Try
                        Select Case ndx
                            Case 4
                                s = ExtractNumber(sBuffer).ToString
                                Dim vHW As Double = myDevice.K5HWParas.GetValue(4449)
                                ' Accepted only when K5HWParas value 4449 is 2 and the converted
                                ' number is at least 13, or that value is 3 and the number at
                                ' least 28. And binds tighter than Or; any other case stops the
                                ' import.
                                If (vHW = 2 And myDevice.Identification.changeComDotLang(s, 1) >= 13 Or vHW = 3 And myDevice.Identification.changeComDotLang(s, 1) >= 28) Then

                                Else
                                    MessageBox.Show(msg("epc_parser"))
                                    Exit Sub
                                End If
                            Case 5 To 13, 15, 16, 17, 18, 19, 20, 21, 22, 23, 24, 25, 26, 30, 31, 32, 36, 37, 40, 41, 42, 43, 44, 45
                                ' Only one separator kind is removed, a comma if present, else a
                                ' point, so "12,5" becomes "125" and the digits are kept as a
                                ' whole number.
                                If sBuffer.Contains(",") Then
                                    s = sBuffer.Replace(",", "")
                                ElseIf sBuffer.Contains(".") Then
                                    s = sBuffer.Replace(".", "")
                                Else
                                    s = sBuffer
                                End If
                            Case 14
                                ' Any "4" anywhere in the value, such as "4" or "14", gives 1;
                                ' otherwise 0.
                                If sBuffer.Contains("4") Then
                                    s = 1
                                Else
                                    s = 0
                                End If
                            Case 33
                                If sBuffer.Contains(",") Then
                                    s = sBuffer.Replace(",", "")
                                ElseIf sBuffer.Contains(".") Then
                                    s = sBuffer.Replace(".", "")
                                Else
                                    s = sBuffer
                                End If
                                ' The separator-free text is converted by changeComDotLang, and
                                ' that result is halved.
                                s = (myDevice.Identification.changeComDotLang(s, 1) / 2).ToString
                            Case 35, 39
                                ' ">" gives 1, "<" gives 2, neither gives 0, and ">" wins when
                                ' both appear.
                                If sBuffer.Contains(">") Then
                                    s = 1
                                ElseIf sBuffer.Contains("<") Then
                                    s = 2
                                Else
                                    s = 0
                                End If
                            Case 34, 38
                                s = getSchwitchingPoint(sBuffer).ToString
                            Case 46, 48
                                ' Indices 46 to 48 take fixed values and ignore the file content.
                                s = 30000
                            Case 47
                                s = 50000
                            Case Else
                                ' The literal text "\0", a backslash and a zero, marks an index
                                ' whose value is not appended.
                                s = "\0"
                        End Select
                    Catch ex As Exception
                        MessageBox.Show("Datafile corrupt or not valid")
                        Exit Sub
                    End Try
                    If Not s.Contains("\0") Then
                        ' Trim removes spaces around the value before it is joined to the template
                        ' prefix.
                        sFileLines(sC2) = sFileLines(sC2) + Trim(s)
                        sC2 += 1
                    End If

                Next
                Try
                    If My.Computer.FileSystem.DirectoryExists(pFilePath) Then
                        ' When the folder exists the result goes to "<device key>_tmp.dev" there.
                        ' Otherwise pFilePath is still the bare folder string, and a failed write
                        ' or save shows the folder message.
                        pFilePath = pFilePath + "\" + myDevice.Identification.sDeviceKey + "_tmp.dev"
                    End If
                    IO.File.WriteAllLines(pFilePath, sFileLines)
                    myDevice.SaveHWParas(pFilePath)
                Catch ex As Exception
                    MessageBox.Show("Project folder not found. Please store project settings an try again.")
                End Try
            Else
                pFilePath = ""
            End If
        End If
        ' After Cancel, pFilePath is the folder path or "", and FileExists is False for both, so
        ' nothing loads and the message depends on ProjectdataLoaded from earlier.
        If My.Computer.FileSystem.FileExists(pFilePath) Then
            myDevice.K5Paras.ProjectdataLoaded = False
            myDevice.LoadContent(pFilePath)
            Try
                prepareDatafromFile(myDevice.K5Paras)
            Catch ex As Exception
                MessageBox.Show(msg("msgcorParaFile"))
            End Try
        End If
        If myDevice.K5Paras.ProjectdataLoaded Then
            ShowParas(myDevice.K5Paras, True)
            ProgBarParas.Visible = False
        Else
            MessageBox.Show(msg("msgNoDataLoaded"))
        End If
        ' SetParaContent runs on every path that reaches the end, including failed or cancelled
        ' loads.
        SetParaContent()
    End Sub

    Private Sub BtnLoad_Click(sender As Object, e As EventArgs) Handles BtnLoad.Click
        Dim pFilePath As String = myDevice.Identification.sProjectFolder
        ' Loads both the parameter and HW data from "<device key>.dev". If the folder is missing,
        ' nothing is loaded and the flag stays cleared.
        myDevice.K5Paras.ProjectdataLoaded = False
        If My.Computer.FileSystem.DirectoryExists(pFilePath) Then
            pFilePath = pFilePath + "\" + myDevice.Identification.sDeviceKey + ".dev"
            myDevice.LoadContent(pFilePath)
            Try
                prepareDatafromFile(myDevice.K5Paras)
                ' Both lists share one Try, so an exception while preparing K5Paras skips the HW
                ' list as well.
                prepareDatafromFile(myDevice.K5HWParas)
            Catch ex As Exception
                MessageBox.Show(msg("msgcorParaFile"))
            End Try
        End If
        If myDevice.K5Paras.ProjectdataLoaded Then
            ShowParas(myDevice.K5Paras, True)
            ProgBarParas.Visible = False
        Else
            MessageBox.Show(msg("msgNoDataLoaded"))
        End If
        SetParaContent()
    End Sub
    Public Sub prepareDatafromFile(ByRef dataContainer As clsDeviceIC40.clsListInfonumbers)
        Dim ConvUserdata As Integer
        Dim ni As Integer = 0 'Zählvariable für die Array-Positionen
        Dim ndx As Integer = 0
        ' Snapshot sized by getanz, so a container reporting 0 gives an empty array and no item is
        ' updated.
        Dim FileList((dataContainer.getanz) - 1) As Types.clsInfoNumberContent
        ' Runs before the snapshot is taken, so the copied ProjectData is whatever the container
        ' holds after that call.
        myDevice.setInfoNrData(dataContainer)
        For ni = 0 To FileList.Length - 1
            FileList(ni) = New Types.clsInfoNumberContent
        Next

        For ni = 0 To dataContainer.getanz - 1
            FileList(ni).InfoNumber = dataContainer.ViewItemInfonumber(ni).InfoNumber
            FileList(ni).Content = dataContainer.ViewItemInfonumber(ni).ProjectData
        Next

        For ni = 0 To dataContainer.ViewItemInfonumber.Length - 1
            For ndx = 0 To FileList.Length - 1
                ' Each item uses the first snapshot entry with the same InfoNumber; items with no
                ' match keep their current data.
                If dataContainer.ViewItemInfonumber(ni).InfoNumber = FileList(ndx).InfoNumber Then
                    ' LoadProjectContent is set only when Busdata held something other than &H8000
                    ' and differs from the file content. It is never cleared here.
                    If Not (dataContainer.ViewItemInfonumber(ni).Busdata = &H8000US) Then
                        If Not (dataContainer.ViewItemInfonumber(ni).Busdata = FileList(ndx).Content) Then
                            dataContainer.ViewItemInfonumber(ni).LoadProjectContent = True
                        End If
                    End If
                    dataContainer.ViewItemInfonumber(ni).Busdata = FileList(ndx).Content

                    With dataContainer.ViewItemInfonumber(ni)
                        ConvUserdata = dataContainer.ConvertDataType(.Busdata, .DataType)
                        ' Example: a converted value of 250 with Gain 0.1 and Offset 0 gives
                        ' Userdata 25.
                        .Userdata = (ConvUserdata * .Gain) + .Offset
                        .DataValid = True
                    End With
                    Exit For
                End If
            Next
        Next
    End Sub

End Class
