' Event handlers and helpers for the device form's statistics, history, PIN and parameter pages.
' Each device request first checks its DataRW busy slot and returns if it is set; when the request
' starts, the slot is set and TimerK5 is enabled. aDataRead flags make switching to a tab trigger
' its first read only once. Parameters are loaded from and saved to "<project folder>\<device
' key>.dev" through myDevice, and the statistics protocol is collected as lines in
' myDevice.Statisticscontent before being written to a text file. History entries are shown by
' decoding the bit masks of K9_Hist_Stream.
Imports PrideToInterfaces.Types


Imports PrideToInterfaces
Imports System.IO
Imports System.Windows.Forms.DataVisualization.Charting

Partial Public Class frmDeviceUVC
  Inherits System.Windows.Forms.Form
  Implements iSetLanguage

  ''' <summary>
  ''' Sets every TextBox in the four statistic containers to "0" so values from an earlier read are
  ''' not shown; other controls such as labels are left alone, and only direct children of each
  ''' container are visited.
  ''' </summary>
  Private Sub ClearStat()
    '    Clear the table
    Dim tmpControl
    For Each tmpControl In PanelErrors1.Controls
      If TypeOf tmpControl Is TextBox Then
        tmpControl.Text = "0"
      End If
    Next tmpControl
    For Each tmpControl In GrpBxCounter1.Controls
      If TypeOf tmpControl Is TextBox Then
        tmpControl.Text = "0"
      End If
    Next tmpControl
    For Each tmpControl In GrpBxMaxValue.Controls
      If TypeOf tmpControl Is TextBox Then
        tmpControl.Text = "0"
      End If
    Next tmpControl
    For Each tmpControl In GrpBxTimeCnt.Controls
      If TypeOf tmpControl Is TextBox Then
        tmpControl.Text = "0"
      End If
    Next tmpControl
  End Sub
  ''' <summary>
  ''' The four stream slots are checked together and, on a successful start, set together, so a
  ''' second click cannot overlap a running read; if the start fails, the fields are already cleared
  ''' but no slot is marked busy.
  ''' </summary>
  Private Sub BtnReadStat_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnReadStat.Click
    If DataRW(2) = True Or DataRW(6) = True Or DataRW(StreamMaxValue) = True _
      Or DataRW(StreamTimeCnt) = True Then Exit Sub
    ClearStat()
    If myDevice.StartReadCompleteRalravioStat() Then
      DataRW(2) = True
      DataRW(6) = True
      DataRW(StreamMaxValue) = True
      DataRW(StreamTimeCnt) = True
      TimerK5.Enabled = True
    End If
  End Sub

    ''' <summary>
    ''' "--" is the placeholder for history boxes with no data yet, unlike the "0" used for
    ''' statistics.
    ''' </summary>
    Private Sub ClearHistory()
        '    Clear the Diag-History
        Dim tmpControl
        For Each tmpControl In GrpBxHistorie.Controls
            If TypeOf tmpControl Is TextBox Then
                tmpControl.Text = "--"
            End If
        Next tmpControl
    End Sub
    ''' <summary>
    ''' Slot 3 is shared with the history reset, so a read and a reset of the history exclude each
    ''' other.
    ''' </summary>
    Private Sub BtnReadHistorie_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnReadHistorie.Click
    If DataRW(3) = True Then Exit Sub
        ClearHistory()
        ' StartReadHistory also starts the history stream; its result decides the busy flag.
        If myDevice.StartReadHistory() Then
            DataRW(3) = True
            TimerK5.Enabled = True
        End If
    End Sub


  ''' <summary>
  ''' Asks for confirmation and then a password; only when the password dialog reports Match &gt; 0
  ''' is the password handed to the device as DevicePin, and slot 1 is set without checking the
  ''' result of StartResetUserStat.
  ''' </summary>
  Private Sub BtnResetUserStat_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnResetUserStat.Click
    If DataRW(1) = True Then Exit Sub

        Dim text2 As String = modFCU500.msg("stat")
        Dim str As String = modFCU500.msg("reStat")
    Dim result As DialogResult = MessageBox.Show(text2, str, MessageBoxButtons.YesNo, MessageBoxIcon.Question)
    If result = vbNo Then Exit Sub
    Dim PwDg As New frmPasswordDlg
    PwDg.ShowDialog()
    If PwDg.Match > 0 Then
      myDevice.DevicePin = PwDg.Password
        myDevice.StartResetUserStat()
      DataRW(1) = True
      TimerK5.Enabled = True
    End If
    ' Forms shown with ShowDialog are not disposed when they close, so the dialog is disposed here
    ' on both the accepted and the rejected path.
    PwDg.Dispose()
  End Sub
    ''' <summary>
    ''' Uses slot 3 like the history read, so no reset starts while the history is still being read.
    ''' </summary>
    Private Sub BtnResetHistorie_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnResetHistorie.Click
    If DataRW(3) = True Then Exit Sub

        Dim text2 As String = modFCU500.msg("hstat")
        Dim str As String = modFCU500.msg("reStat")
    Dim result As DialogResult = MessageBox.Show(text2, str, MessageBoxButtons.YesNo, MessageBoxIcon.Question)
    If result = vbNo Then Exit Sub
    Dim PwDg As New frmPasswordDlg
    PwDg.ShowDialog()
    If PwDg.Match > 0 Then
      myDevice.DevicePin = PwDg.Password
      myDevice.StartResetHistory()
      DataRW(3) = True
      TimerK5.Enabled = True
    End If
    PwDg.Dispose()
  End Sub
  ''' <summary>
  ''' Both PIN boxes must be filled and must convert to the same Integer before the password is
  ''' asked for and the new PIN is written.
  ''' </summary>
  Private Sub BtnChangePIN_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnChangePIN.Click
    Dim PIN As Integer
    Dim PIN2 As Integer
    If DataRW(4) = True Then Exit Sub

    If TxtBxNewPIN.Text = "" Then
      MessageBox.Show("New PIN is missing")
      Exit Sub
    ElseIf TxtBxNewPIN2.Text = "" Then
      MessageBox.Show("2. PIN is missing")
      Exit Sub
    End If
    ' The string-to-Integer assignment relies on implicit conversion; non-numeric text throws and
    ' is reported. "01234" and "1234" both become 1234 and therefore count as equal in the check
    ' below.
    Try
      PIN = TxtBxNewPIN.Text
    Catch ex As Exception
      MessageBox.Show("New PIN is invalid")
      Exit Sub
    End Try
    Try
      PIN2 = TxtBxNewPIN2.Text
    Catch ex As Exception
      MessageBox.Show("2. PIN is invalid")
      Exit Sub
    End Try
    If PIN <> PIN2 Then
      MessageBox.Show("New PIN <> 2. PIN")
      Exit Sub
    End If

    Dim PwDg As New frmPasswordDlg
    PwDg.ShowDialog()
    ' The current password authorises the write: it is set as DevicePin before StartWritePIN sends
    ' the new value.
    If PwDg.Match > 0 Then
      myDevice.DevicePin = PwDg.Password
      myDevice.StartWritePIN(PIN)
      DataRW(4) = True
      TimerK5.Enabled = True
    End If
    PwDg.Dispose()
  End Sub
  Private Sub ClearHWParameter()
    LblHWParasStr.Text = ""
    TxtBxHWPara1.Text = ""
  End Sub
  ''' <summary>
  ''' On success, marks the device online and sets slot 5. The progress bar is hidden and reset with
  ''' a maximum of the item count minus one, so 20 parameter items give values 0 to 19.
  ''' </summary>
  Private Sub BtnReadHWParas_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnReadHWParas.Click
    If DataRW(5) = True Then Exit Sub
    ClearHWParameter()
    If myDevice.StartReadHWParas Then
      myDevice.Identification.BeOnline = True
      DataRW(5) = True
      TimerK5.Enabled = True
      ProgBarParas.Visible = False
      ProgBarParas.Value = 0
      ProgBarParas.Maximum = myDevice.K5HWParas.ViewItemInfonumber.Length - 1
    End If
  End Sub
  ''' <summary>
  ''' The first selection of any of tabs 0 to 4 starts one parameter read, and aDataRead(0) prevents
  ''' a second one. The device and file parameter groups are hidden only while the Extras tab is
  ''' selected, and any exception in that step is swallowed.
  ''' </summary>
  Private Sub TCParameter_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TCParameter.SelectedIndexChanged
    If TCParameter.SelectedIndex < 5 Then
      If aDataRead(0) = False Then
        BtnParasRead_Click(Me, e)
        aDataRead(0) = True
      End If
    End If
    Try
      If Not IsNothing(TCParameter.SelectedTab) Then
        Dim tmpVisible As Boolean = (TCParameter.SelectedTab.Name <> TbPgExtras.Name)

        GrpBxParasDev.Visible = tmpVisible
        GrpBxParasFile.Visible = tmpVisible
      End If
    Catch ex As Exception
    End Try
  End Sub

  Private Sub TCStat_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs)

  End Sub

  ''' <summary>
  ''' Does nothing while the device is offline. Each tab loads its data once; a flag stays False
  ''' when a precondition fails, so the read is retried on the next visit to that tab.
  ''' </summary>
  Private Sub TCStat_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TCStat.SelectedIndexChanged
     If myDevice.Identification.BeOnline = True Then
      If TCStat.SelectedIndex = 0 Then
         ' The user statistics are read only when counter stream status 18 reports True.
         If aDataRead(2) = False Then
            If myDevice.GetK9_Counter_Stream_Status(18) = False Then Exit Sub
            BtnReadUserStat_Click(Me, e)
            aDataRead(2) = True
         End If
      ElseIf TCStat.SelectedIndex = 1 Then
         ' The overall statistics take two visits. The first visit starts counter stream &H11 (17)
         ' and sets slot 6 and aDataRead(5). A later visit calls BtnReadStat_Click once status 17,
         ' the same stream number, reports True.
         If aDataRead(3) = False Then
            If aDataRead(5) = False Then
               myDevice.StartStreamCounter(&H11)
               DataRW(6) = True
               aDataRead(5) = True
               TimerK5.Enabled = True
            Else
               If myDevice.GetK9_Counter_Stream_Status(17) = False Then Exit Sub
                BtnReadStat_Click(Me, e)
               aDataRead(3) = True
            End If

         End If
      ElseIf TCStat.SelectedIndex = 2 Then
         If aDataRead(4) = False Then
            BtnReadHistorie_Click(Me, e)
            aDataRead(4) = True
         End If
      Else
        End If
      End If
  End Sub
  Private Sub BtnSetDefaultParas_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSetDefaultParas.Click
    set_default_Paras()
  End Sub
  ''' <summary>
  ''' The bVisible argument is not used. The caption is split at its first "(", so "UVC (C01)" gives
  ''' "C01)" as the second part, and the TC tab is removed when that part contains "C0". The caption
  ''' must contain "(" for SplitText(1) to exist.
  ''' </summary>
  Private Sub VisibleParas(ByVal bVisible As Boolean)
        Dim SplitText() As String
        SplitText = Split(Me.Text, "(", 2)
        If SplitText(1).IndexOf("C0") >= 0 Then
            Me.TCParameter.TabPages.Remove(TbPgTC)  'Temp Control FY2016.05
        End If
    End Sub
  ''' <summary>
  ''' Two checks with separate messages: validate_Paras rejects first, and check_Paras then decides
  ''' between the OK and the content message.
  ''' </summary>
  Private Sub BtnValidateParas_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnValidateParas.Click
    Dim bParaValid As Boolean = True


    bParaValid = validate_Paras()
    If Not bParaValid Then
      MessageBox.Show(modFCU500.msg("msgValidate"))
      Exit Sub
    End If
    If check_Paras() And bParaValid Then
      MessageBox.Show("Parameter OK!")
    Else
      MessageBox.Show(modFCU500.msg("msgParaCont"))
    End If

  End Sub

  ''' <summary>
  ''' Hides the diagnosis group when checked is False. Otherwise it clears the boxes and, only for a
  ''' valid history entry ndx, fills them. ECode_L is split into its high byte as M and its low byte
  ''' as FC, so 773 (&amp;H0305) shows "M: 3 FC: 5".
  ''' </summary>
  Private Sub ShowDiag(ByVal ndx As UShort, ByVal checked As Boolean)
        '---
        Dim sL As String
        GrpBxDiagHist.Visible = checked
        If checked = False Then Return
        LstBxErrorInputs1.Items.Clear()
        LstBxErrorInputs2.Items.Clear()
    TxtBxDiagErrorcode1.Text = ""
    TxtBxDiagErrorcode2.Text = ""
    TxtBxDiagStep.Text = ""
        LstBxErrorInputs1.ScrollAlwaysVisible = False
        LstBxErrorInputs2.ScrollAlwaysVisible = False
        If myDevice.K9_Hist_Stream(ndx).valid Then
            TxtBxDiagErrorcode1.Text = myDevice.K9_Hist_Stream(ndx).ECode_s.ToString
            Dim ecode As UShort = myDevice.K9_Hist_Stream(ndx).ECode_L
            TxtBxDiagErrorcode2.Text = "M: " & (ecode \ 256).ToString & " FC: " & (ecode Mod 256).ToString
            TxtBxDiagStep.Text = myDevice.K9_Hist_Stream(ndx).uStep.ToString
            '---
            'Show arrangement of errors of an history
            ecode = 0
            ' Tests bits 0 to 31 of uError. Each set bit takes the caption at the same index in
            ' CbBxInputCaptions, so that list needs an item for every bit that can be set. The
            ' matching Input bit adds ON or OFF, and the Diag bit chooses the list: set goes to
            ' list 1, clear goes to list 2.
            While ecode <= 31
                If (myDevice.K9_Hist_Stream(ndx).uError And (1 << ecode)) > 0 Then
                    sL = CbBxInputCaptions.Items(ecode).ToString
                    If (myDevice.K9_Hist_Stream(ndx).Input And (1 << ecode)) > 0 Then
                        sL = sL & " ON"
                    Else
                        sL = sL & " OFF"
                    End If
                    If (myDevice.K9_Hist_Stream(ndx).Diag And (1 << ecode)) > 0 Then
                        LstBxErrorInputs1.Items.Add(sL)
                    Else
                        LstBxErrorInputs2.Items.Add(sL)
                    End If
                End If
                ecode += 1
            End While
            ' A scrollbar is forced only when a list holds more than two entries.
            If LstBxErrorInputs2.Items.Count > 2 Then
                LstBxErrorInputs2.ScrollAlwaysVisible = True
            End If
            If LstBxErrorInputs1.Items.Count > 2 Then
                LstBxErrorInputs1.ScrollAlwaysVisible = True
            End If
        End If
    End Sub

  ''' <summary>
  ''' Buttons 1 to 10 show history entries 0 to 9 and then move the focus to the matching error box.
  ''' </summary>
  Private Sub BtnDiag1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDiag1.Click
    ShowDiag(0, True)
    TxtBxError1.Select()

  End Sub

  Private Sub BtnDiag2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDiag2.Click
    ShowDiag(1, True)
    TxtBxError2.Select()
  End Sub

  Private Sub BtnDiag3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDiag3.Click
    ShowDiag(2, True)
    TxtBxError3.Select()
  End Sub

  Private Sub BtnDiag4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDiag4.Click
    ShowDiag(3, True)
    TxtBxError4.Select()
  End Sub

  Private Sub BtnDiag5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDiag5.Click
    ShowDiag(4, True)
    TxtBxError5.Select()
  End Sub

  Private Sub BtnDiag6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDiag6.Click
    ShowDiag(5, True)
    TxtBxError6.Select()
  End Sub

  Private Sub BtnDiag7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDiag7.Click
    ShowDiag(6, True)
    TxtBxError7.Select()
  End Sub

  Private Sub BtnDiag8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDiag8.Click
    ShowDiag(7, True)
    TxtBxError8.Select()
  End Sub

  Private Sub BtnDiag9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDiag9.Click
    ShowDiag(8, True)
    TxtBxError9.Select()
  End Sub

  Private Sub BtnDiag10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDiag10.Click
    ShowDiag(9, True)
    TxtBxError10.Select()
  End Sub

  ''' <summary>
  ''' Loads "&lt;project folder&gt;\&lt;device key&gt;.dev". ProjectdataLoaded is cleared before
  ''' LoadContent, so the check below depends on this load. A file that prepareDatafromFile cannot
  ''' process gives the corrupt-file message, and the parameter content is refreshed on every path.
  ''' </summary>
  Private Sub BtnLoad_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnLoad.Click
    Dim AppPath As String = myDevice.Identification.sProjectFolder
    Dim sFilename As String

    If My.Computer.FileSystem.DirectoryExists(AppPath) Then
      ClearParameter()
      sFilename = AppPath & "\" & myDevice.Identification.sDeviceKey & ".dev"

      myDevice.K5Paras.ProjectdataLoaded = False
      myDevice.LoadContent(sFilename)
      Try
        prepareDatafromFile(myDevice.K5Paras)
      Catch ex As Exception
        MessageBox.Show(modFCU500.msg("msgcorParaFile"))

      End Try

    End If
    If myDevice.K5Paras.ProjectdataLoaded Then
      ShowParas(myDevice.K5Paras, True)
      ProgBarParas.Visible = False
    Else
      MessageBox.Show(modFCU500.msg("msgNoDataLoaded"))
    End If
    SetParaContent()


  End Sub

    ''' <summary>
    ''' Copies each item's InfoNumber and ProjectData into a separate array first. Each item then
    ''' takes the file value from the first entry with the same InfoNumber.
    ''' </summary>
    Public Sub prepareDatafromFile(ByRef dataContainer As clsDeviceUVC.clsListInfonumbers)

        'Default-Values
        Dim j As Integer = 0
        Dim iPos As Integer = 0

        Dim tmpStorageProject(dataContainer.getanz - 1) As PrideToInterfaces.Types.clsInfoNumberContent
        For j = 0 To tmpStorageProject.Length - 1
            tmpStorageProject(j) = New PrideToInterfaces.Types.clsInfoNumberContent
        Next
        For j = 0 To dataContainer.getanz - 1
            tmpStorageProject(j).InfoNumber = dataContainer.ViewItemInfonumber(j).InfoNumber
            tmpStorageProject(j).Content = dataContainer.ViewItemInfonumber(j).ProjectData
        Next
        Dim k As Integer
        For j = 0 To dataContainer.ViewItemInfonumber.Length - 1
            For k = 0 To tmpStorageProject.Length - 1
                If dataContainer.ViewItemInfonumber(j).InfoNumber = tmpStorageProject(k).InfoNumber Then
                    ' A Busdata of 32768 skips the comparison. Any other Busdata that differs from
                    ' the file value marks the item with LoadProjectContent before Busdata is
                    ' overwritten.
                    If dataContainer.ViewItemInfonumber(j).Busdata <> 32768 Then
                        If dataContainer.ViewItemInfonumber(j).Busdata <> tmpStorageProject(k).Content Then
                            'Value in file is different to basevalue that comes from device
                            dataContainer.ViewItemInfonumber(j).LoadProjectContent = True
                        End If
                    End If
                    dataContainer.ViewItemInfonumber(j).Busdata = tmpStorageProject(k).Content

                    'Calculate Usercontent
                    With dataContainer.ViewItemInfonumber(j)
                        ' User value = converted bus value × Gain + Offset, with the converted
                        ' value held as an Integer. A bus value of 120 with Gain 0.5 and Offset 10
                        ' gives 70.
                        iPos = dataContainer.ConvertDataType(.Busdata, .DataType)
                        .Userdata = iPos * .Gain + .Offset
                        .DataValid = True
                    End With


                    Exit For
                End If
            Next
        Next
    End Sub


  ''' <summary>
  ''' Saves only after both validate_Paras and check_Paras pass, and after Paras_from_dlg has taken
  ''' the dialog values into Writedata.
  ''' </summary>
  Private Sub BtnSave_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnSave.Click


    Dim bParaValid As Boolean = True

    bParaValid = validate_Paras()
    If Not bParaValid Then
      MessageBox.Show(modFCU500.msg("msgValidate"))
      Exit Sub
    End If
    If check_Paras() Then
      Paras_from_dlg()

            Dim AppPath As String = myDevice.Identification.sProjectFolder
            Dim sFilename As String
            Dim k As Integer
      If My.Computer.FileSystem.DirectoryExists(AppPath) Then
        sFilename = AppPath & "\" & myDevice.Identification.sDeviceKey & ".dev"


        ' Swaps values around SaveContent so that Busdata holds the dialog's Writedata during the
        ' save. With Busdata 5 and Writedata 9, the save sees Busdata 9 and ProjectData 5;
        ' afterwards Busdata is 5 again and ProjectData is 9.
        For k = 0 To myDevice.K5Paras.ViewItemInfonumber.Length - 1
          myDevice.K5Paras.ViewItemInfonumber(k).ProjectData = myDevice.K5Paras.ViewItemInfonumber(k).Busdata
          myDevice.K5Paras.ViewItemInfonumber(k).Busdata = myDevice.K5Paras.ViewItemInfonumber(k).Writedata
        Next
        myDevice.SaveContent(sFilename)
        ' Busdata must be restored from ProjectData before ProjectData is overwritten with
        ' Writedata, or the device value would be lost.
        For k = 0 To myDevice.K5Paras.ViewItemInfonumber.Length - 1
          myDevice.K5Paras.ViewItemInfonumber(k).Busdata = myDevice.K5Paras.ViewItemInfonumber(k).ProjectData
          myDevice.K5Paras.ViewItemInfonumber(k).ProjectData = myDevice.K5Paras.ViewItemInfonumber(k).Writedata
        Next
        SetParaContent()
        myDevice.K5Paras.ProjectdataLoaded = True
        Disable_enable_buttons()
        MessageBox.Show(modFCU500.msg("msgFileSaved2Pro"))
      Else
        MessageBox.Show(modFCU500.msg("msgSavProFirst"))
      End If

    Else
      MessageBox.Show(modFCU500.msg("msgParaCont"))
    End If
  End Sub

  ''' <summary>
  ''' Creates the list on first use and replaces its content with a single line, the form caption.
  ''' </summary>
  Private Sub SetParaContent()
        If IsNothing(myDevice.Parametercontent) Then
            myDevice.Parametercontent = New List(Of String)
        End If
        myDevice.Parametercontent.Clear()
        myDevice.Parametercontent.Add(Me.Text)
    End Sub
    ''' <summary>
    ''' Rebuilds the protocol from the current controls in three sections: user statistics, overall
    ''' statistics and history. Each section starts with its tab text and ends with an empty line,
    ''' except history, which has no closing line. Fields within a line are separated by ";".
    ''' </summary>
    Private Sub SetStatContent()
        Dim anz As Integer
        Dim tmpText As String = ""

        If IsNothing(myDevice.Statisticscontent) Then
            myDevice.Statisticscontent = New List(Of String)
        End If
        myDevice.Statisticscontent.Clear()
        '-------------------------------------------------------------------------
        myDevice.Statisticscontent.Add(TbPgUserStat_.Text)
        myDevice.Statisticscontent.Add(GrpBxUserCounter1.Text)
        AddEditVisuItems(myDevice.UserCounterEdit)
        myDevice.Statisticscontent.Add(GrpBxUserMaxValue.Text)
        AddEditVisuItems(myDevice.UserMaxValueEdit)
        myDevice.Statisticscontent.Add(GrpBxUserTimeCnt.Text)
        AddEditVisuItems(myDevice.UserTimeCntEdit)
        myDevice.Statisticscontent.Add(GrpBxUserErrors1.Text)
        AddEditVisuItems(myDevice.UserStatEdit)
        myDevice.Statisticscontent.Add("")
        '-------------------------------------------------------------------------
        myDevice.Statisticscontent.Add(TbPgStat_ges.Text)
        myDevice.Statisticscontent.Add(GrpBxCounter1.Text)
        AddEditVisuItems(myDevice.RalravioCounterEdit)
        myDevice.Statisticscontent.Add(GrpBxMaxValue.Text)
        AddEditVisuItems(myDevice.MaxValueEdit)
        myDevice.Statisticscontent.Add(GrpBxTimeCnt.Text)
        AddEditVisuItems(myDevice.TimeCntEdit)
        myDevice.Statisticscontent.Add(GrpBxErrors1.Text)
        AddEditVisuItems(myDevice.RalravioStatEdit)
        myDevice.Statisticscontent.Add("")
        '-------------------------------------------------------------------------
        myDevice.Statisticscontent.Add(TbPgStat_Hist.Text)
        ' The current operating hours line uses ";;" so it has the same three fields as the error
        ' lines: label, error and hour.
        myDevice.Statisticscontent.Add(LblAktuell.Text & ";;" & TxtBxHistAktBetriebstd.Text)
    myDevice.Statisticscontent.Add(LblError1.Text & ";" & TxtBxError1.Text & ";" & TxtBxErrorHour1.Text)
    myDevice.Statisticscontent.Add(LblError2.Text & ";" & TxtBxError2.Text & ";" & TxtBxErrorHour2.Text)
    myDevice.Statisticscontent.Add(LblError3.Text & ";" & TxtBxError3.Text & ";" & TxtBxErrorHour3.Text)
    myDevice.Statisticscontent.Add(LblError4.Text & ";" & TxtBxError4.Text & ";" & TxtBxErrorHour4.Text)
    myDevice.Statisticscontent.Add(LblError5.Text & ";" & TxtBxError5.Text & ";" & TxtBxErrorHour5.Text)
    myDevice.Statisticscontent.Add(LblError6.Text & ";" & TxtBxError6.Text & ";" & TxtBxErrorHour6.Text)
    myDevice.Statisticscontent.Add(LblError7.Text & ";" & TxtBxError7.Text & ";" & TxtBxErrorHour7.Text)
    myDevice.Statisticscontent.Add(LblError8.Text & ";" & TxtBxError8.Text & ";" & TxtBxErrorHour8.Text)
    myDevice.Statisticscontent.Add(LblError9.Text & ";" & TxtBxError9.Text & ";" & TxtBxErrorHour9.Text)
        myDevice.Statisticscontent.Add(LblError10.Text & ";" & TxtBxError10.Text & ";" & TxtBxErrorHour10.Text)
        ' Appends one raw line per history entry:
        ' "History<n>;Input;uError;Diag;Std;ECode_L;ECode_s;uStep", numbered from 0.
        If Not IsNothing(myDevice.K9_Hist_Stream) Then
            For anz = 0 To myDevice.K9_Hist_Stream.Length - 1
                tmpText = "History" & anz.ToString & ";"
                With myDevice.K9_Hist_Stream(anz)
                    tmpText &= .Input.ToString & ";" & .uError.ToString & ";" & .Diag.ToString & ";" _
                            & .Std.ToString & ";" & .ECode_L.ToString & ";" & .ECode_s.ToString & ";" & .uStep.ToString
                End With
        myDevice.Statisticscontent.Add(tmpText)
            Next
        End If


    End Sub
    ''' <summary>
    ''' Writes "label;value" for each edit item. Null items and items with an empty label text are
    ''' skipped.
    ''' </summary>
    Private Sub AddEditVisuItems(ByVal ListEditVisuItems As clsDeviceUVC.clsListEditVisuItems)
        Dim anz As Integer
        Dim tmpText As String = ""
        If Not IsNothing(ListEditVisuItems) Then
            For anz = 0 To ListEditVisuItems.GetAnz - 1
                If IsNothing(ListEditVisuItems.EditVisuItems(anz)) = False Then
                    tmpText = ListEditVisuItems.EditVisuItems(anz).Label.Text
                    If tmpText <> "" Then
                        tmpText &= ";" & ListEditVisuItems.EditVisuItems(anz).Edit.Text
                        myDevice.Statisticscontent.Add(tmpText)
                    End If

                End If
            Next
        End If
    End Sub
    ''' <summary>
    ''' SetStatContent runs first, so the file always reflects the controls at the moment of saving.
    ''' </summary>
    Private Sub BtnSaveStat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSaveStat.Click
        Dim sFile As String = ""
        Dim anz As Integer
        SetStatContent()

        Dim FileSaveDlg As SaveFileDialog = New SaveFileDialog()
        With FileSaveDlg
            .Title = Trans.Msg("SaveProtocol", "")
            .AddExtension = True
            .CheckPathExists = True
            .OverwritePrompt = True
            .RestoreDirectory = True

            .Filter = "Files (*.txt)|*.txt"
            .FileName = "Protocol"
            If .ShowDialog() = Windows.Forms.DialogResult.OK Then

                Dim fs As FileStream
                Dim tstr As StreamWriter = Nothing
                Try
                    ' FileMode.Create truncates an existing file, after the dialog has already
                    ' asked before overwriting. Any exception closes the writer if it was created
                    ' and shows a failure message.
                    fs = New FileStream(.FileName, FileMode.Create)
                    tstr = New StreamWriter(fs)
                    For anz = 0 To myDevice.Statisticscontent.Count - 1
                        tstr.WriteLine(myDevice.Statisticscontent(anz))
                    Next
                    tstr.Close()

                Catch
                    If tstr IsNot Nothing Then tstr.Close()

                    MessageBox.Show("Save Protocol-file failed")
                End Try
            End If
        End With
    End Sub

  ''' <summary>
  ''' Disables itself on the first tick, so each enable gives at most one tick.
  ''' </summary>
  Private Sub TimerServices_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerServices.Tick
    If TimerServices.Enabled = True Then
      TimerServices.Enabled = False
    End If

  End Sub

  ''' <summary>
  ''' Gives the chart two thirds of the form width; a width of 1000 gives 666.67, which is converted
  ''' to 667.
  ''' </summary>
  Private Sub TbPgEreignisanzeige_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs)
    Chart_FlameHist.Width = Me.Width * 2 / 3
  End Sub

  ''' <summary>
  ''' Follows the same busy pattern as the other reads, using the RWEventStat slot.
  ''' </summary>
  Private Sub BtnReadevent_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    If DataRW(RWEventStat) = True Then Exit Sub

    If myDevice.StartReadEvent Then
      DataRW(RWEventStat) = True

      TimerK5.Enabled = True
    End If
  End Sub

  Private Sub Chart1_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs)
    ' Call the HitTest method and pass the location that
    ' you have derived from the MouseEventArgs variables.
    Dim result As HitTestResult = Chart_FlameHist.HitTest(e.X, e.Y)

    ' if the mouse pointer is over a DataPoint object,
    ' change the Cursor style to a hand pointer.
    If result.ChartElementType = System.Windows.Forms.DataVisualization.Charting.ChartElementType.DataPoint Then
      Me.Cursor = Cursors.Hand
    Else
      Cursor = Cursors.Default

    End If
  End Sub

End Class
