' Drives a numbered command exchange with the device and also handles its parameter file and
' protocol text. Every command goes through myDevice.myDataInterface.ServiceK8EnhancedRequest with
' HBMasterAdr, the rolling HBCounter and a command code, and each command handler calls IncHBCnt
' first so the counter moves on before sending. The code is chosen from the checked radio button,
' the CbBxKlappeJust index and the toggle flags BtnHBUp_down and BtnHBDown_down, while the Tag
' values of BtnHBBack, BtnHBUp and BtnHBDown carry state from one click to the next. Loading moves
' each K5Paras entry's ProjectData into its Busdata and Userdata, and saving swaps Writedata in
' around SaveContent. SetParaContent and SetStatContent rebuild the text lines that BtnSaveStat
' passes on through frmSaveProtocol, and two functions classify the device from its IdentNr and
' HWParasStr.
Partial Public Class frmDeviceBCU500
    Inherits System.Windows.Forms.Form
    Implements PrideToInterfaces.iSetLanguage

    ''' <summary>
    ''' Sends the start command for the selected mode and, in the Klappe-Justieren mode, the
    ''' sub-step chosen in CbBxKlappeJust. One IncHBCnt covers the whole click, so when both the
    ''' mode command and the sub-step command go out (group enabled and KlappeJustieren checked,
    ''' e.g. code 9 then code 12 for index 1) they carry the same HBCounter value. CurrentHBCmd is
    ''' cleared first and only the third mode leaves it non-zero.
    ''' </summary>
    Private Sub BtnHBOK_Click(sender As Object, e As EventArgs) Handles BtnHBOK.Click
        IncHBCnt()
        CurrentHBCmd = 0
        ' While the mode group is enabled a full mode start is sent and the Back tag is cleared,
        ' so the next Back returns to mode selection; with the group disabled only the Anlauf mode
        ' resends code 4.
        If GrpBxHBModeSoll.Enabled Then
            BtnHBBack.Tag = 0
            If RBtnAnlaufAnsteuern.Checked Then
                myDevice.myDataInterface.ServiceK8EnhancedRequest(myDevice, 10, &H8002, 4, 1, HBMasterAdr, HBCounter, 4, 0, 0, 0, 0, 0, 0)
            ElseIf RBtnKlappeJustieren.Checked Then
                myDevice.myDataInterface.ServiceK8EnhancedRequest(myDevice, 10, &H8002, 4, 1, HBMasterAdr, HBCounter, 9, 0, 0, 0, 0, 0, 0)
            Else
                myDevice.myDataInterface.ServiceK8EnhancedRequest(myDevice, 10, &H8002, 4, 1, HBMasterAdr, HBCounter, 13, 0, 0, 0, 0, 0, 0)
                ' Only this branch records a running command; after codes 4 and 9 CurrentHBCmd
                ' stays 0.
                CurrentHBCmd = 13
            End If
            ' Back becomes available once a mode has been started, and BtnHBBack_Click disables it
            ' again when it returns to mode selection.
            BtnHBBack.Enabled = True
        Else
            If RBtnAnlaufAnsteuern.Checked Then
                myDevice.myDataInterface.ServiceK8EnhancedRequest(myDevice, 10, &H8002, 4, 1, HBMasterAdr, HBCounter, 4, 0, 0, 0, 0, 0, 0)
            End If
        End If
        ' The sub-step runs only while the combo is still enabled; disabling it below locks the
        ' choice until Back frees it, so a second OK click does not resend the sub-step.
        If RBtnKlappeJustieren.Checked And CbBxKlappeJust.Enabled Then
            ' Tag 1 tells BtnHBBack_Click that the next Back only leaves the sub-step and
            ' re-enables the combo instead of returning to mode selection.
            BtnHBBack.Tag = 1
            CbBxKlappeJust.Enabled = False
            BtnHBDown.Tag = 0
            BtnHBUp.Tag = 0
            ' An empty selection is treated as index 0, so it selects the first entry and sends
            ' code 10.
            If CbBxKlappeJust.SelectedIndex < 0 Then
                CbBxKlappeJust.SelectedIndex = 0
            End If
            Select Case CbBxKlappeJust.SelectedIndex
                Case 0
                    myDevice.myDataInterface.ServiceK8EnhancedRequest(myDevice, 10, &H8002, 4, 1, HBMasterAdr, HBCounter, 10, 0, 0, 0, 0, 0, 0)
                Case 1
                    myDevice.myDataInterface.ServiceK8EnhancedRequest(myDevice, 10, &H8002, 4, 1, HBMasterAdr, HBCounter, 12, 0, 0, 0, 0, 0, 0)
                Case 2
                    myDevice.myDataInterface.ServiceK8EnhancedRequest(myDevice, 10, &H8002, 4, 1, HBMasterAdr, HBCounter, 11, 0, 0, 0, 0, 0, 0)
                Case 3
                    ' Only index 3 sets both arrow-button tags to 1; the other indices leave them
                    ' at 0.
                    BtnHBDown.Tag = 1
                    BtnHBUp.Tag = 1
                    myDevice.myDataInterface.ServiceK8EnhancedRequest(myDevice, 10, &H8002, 4, 1, HBMasterAdr, HBCounter, 9, 0, 0, 0, 0, 0, 0)
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Steps back one level. In Klappe-Justieren with the sub-step locked (Tag 1) and the mode
    ''' group disabled it sends code 8, otherwise code 3. Example: after OK in Justieren with index
    ''' 2 the Tag is 1, so the first Back re-enables CbBxKlappeJust and clears the tag; a second
    ''' Back then re-enables GrpBxHBModeSoll and disables itself. Every path ends with both toggle
    ''' flags false and both arrow buttons disabled.
    ''' </summary>
    Private Sub BtnHBBack_Click(sender As Object, e As EventArgs) Handles BtnHBBack.Click
        IncHBCnt()
        If (RBtnKlappeJustieren.Checked And BtnHBBack.Tag = 1) And Not GrpBxHBModeSoll.Enabled Then
            myDevice.myDataInterface.ServiceK8EnhancedRequest(myDevice, 10, &H8002, 4, 1, HBMasterAdr, HBCounter, 8, 0, 0, 0, 0, 0, 0)
        Else
            myDevice.myDataInterface.ServiceK8EnhancedRequest(myDevice, 10, &H8002, 4, 1, HBMasterAdr, HBCounter, 3, 0, 0, 0, 0, 0, 0)
        End If
        CurrentHBCmd = 0
        If BtnHBBack.Tag = 1 Then
            BtnHBBack.Tag = 0
            CbBxKlappeJust.Enabled = True
        Else
            GrpBxHBModeSoll.Enabled = True
            BtnHBBack.Enabled = False
        End If
        BtnHBUp.Tag = 0
        BtnHBDown.Tag = 0
        ' Clearing the flags means the next Up or Down click sends its start code (5 or 6) rather
        ' than the stop code 8.
        BtnHBDown_down = False
        BtnHBUp_down = False
        BtnHBDown.Enabled = False
        BtnHBUp.Enabled = False
    End Sub

    ''' <summary>
    ''' Up works as a toggle: with BtnHBUp_down false the click sends code 5 and sets CurrentHBCmd
    ''' to 5, with it true it sends code 8 and clears CurrentHBCmd. Example: the first click sends 5
    ''' and the flag becomes true, the second sends 8 and it becomes false. In Justieren with index
    ''' 0 and step index 20 only the stopping click sends anything: code 8, then code 10 under a
    ''' fresh counter value.
    ''' </summary>
    Private Sub BtnHBUp_Click(sender As Object, e As EventArgs) Handles BtnHBUp.Click
        IncHBCnt()
        ' The counter has already moved on, but the early exit skips the toggle at the end, so the
        ' flag and ChkBxUpDown keep their state while inputs are simulated.
        If RBtnEingaengeSimulieren.Checked = True Then Exit Sub
        If RBtnAnlaufAnsteuern.Checked Then
            ' And does not short-circuit, so both operands are evaluated; with either false
            ' nothing is sent, yet the flag below still flips.
            If bRegfreigabeButtons And myDevice.P40_Klappe Then
                If BtnHBUp_down Then
                    myDevice.myDataInterface.ServiceK8EnhancedRequest(myDevice, 10, &H8002, 4, 1, HBMasterAdr, HBCounter, 8, 0, 0, 0, 0, 0, 0)
                    CurrentHBCmd = 0
                Else
                    myDevice.myDataInterface.ServiceK8EnhancedRequest(myDevice, 10, &H8002, 4, 1, HBMasterAdr, HBCounter, 5, 0, 0, 0, 0, 0, 0)
                    CurrentHBCmd = 5
                End If
            End If
        End If
        If RBtnKlappeJustieren.Checked Then
            If CbBxKlappeJust.SelectedIndex = 3 Then
                If BtnHBUp_down Then
                    myDevice.myDataInterface.ServiceK8EnhancedRequest(myDevice, 10, &H8002, 4, 1, HBMasterAdr, HBCounter, 8, 0, 0, 0, 0, 0, 0)
                    CurrentHBCmd = 0
                Else
                    myDevice.myDataInterface.ServiceK8EnhancedRequest(myDevice, 10, &H8002, 4, 1, HBMasterAdr, HBCounter, 5, 0, 0, 0, 0, 0, 0)
                    CurrentHBCmd = 5
                End If
            End If
            If CbBxKlappeJust.SelectedIndex = 0 Then
                If CbBxHBStep.SelectedIndex = 20 Then
                    If BtnHBUp_down Then
                        myDevice.myDataInterface.ServiceK8EnhancedRequest(myDevice, 10, &H8002, 4, 1, HBMasterAdr, HBCounter, 8, 0, 0, 0, 0, 0, 0)
                        CurrentHBCmd = 0
                        ' A second IncHBCnt gives the follow-up code 10 its own counter value,
                        ' distinct from the stop command just sent.
                        IncHBCnt()
                        myDevice.myDataInterface.ServiceK8EnhancedRequest(myDevice, 10, &H8002, 4, 1, HBMasterAdr, HBCounter, 10, 0, 0, 0, 0, 0, 0)
                        CurrentHBCmd = 0
                    End If
                End If
            End If
        End If
        ' The flip runs whether or not a request went out, and ChkBxUpDown mirrors the new flag.
        BtnHBUp_down = Not BtnHBUp_down
        ChkBxUpDown.Checked = BtnHBUp_down
    End Sub

    ''' <summary>
    ''' Mirror of BtnHBUp_Click using code 6 to start and 8 to stop, toggling BtnHBDown_down and
    ''' ChkBxDownDown. In Justieren the special case is index 2 with step index 21 or 22, where the
    ''' stopping click sends code 8 and then code 11 under a new counter value.
    ''' </summary>
    Private Sub BtnHBDown_Click(sender As Object, e As EventArgs) Handles BtnHBDown.Click
        IncHBCnt()
        ' As with Up, simulation mode exits before the flag flips.
        If RBtnEingaengeSimulieren.Checked = True Then Exit Sub
        If RBtnAnlaufAnsteuern.Checked Then
            If bRegfreigabeButtons And myDevice.P40_Klappe Then
                If BtnHBDown_down Then
                    myDevice.myDataInterface.ServiceK8EnhancedRequest(myDevice, 10, &H8002, 4, 1, HBMasterAdr, HBCounter, 8, 0, 0, 0, 0, 0, 0)
                    CurrentHBCmd = 0
                Else
                    myDevice.myDataInterface.ServiceK8EnhancedRequest(myDevice, 10, &H8002, 4, 1, HBMasterAdr, HBCounter, 6, 0, 0, 0, 0, 0, 0)
                    CurrentHBCmd = 6
                End If
            End If
        End If
        If RBtnKlappeJustieren.Checked Then
            If CbBxKlappeJust.SelectedIndex = 3 Then
                If BtnHBDown_down Then
                    myDevice.myDataInterface.ServiceK8EnhancedRequest(myDevice, 10, &H8002, 4, 1, HBMasterAdr, HBCounter, 8, 0, 0, 0, 0, 0, 0)
                    CurrentHBCmd = 0
                Else
                    myDevice.myDataInterface.ServiceK8EnhancedRequest(myDevice, 10, &H8002, 4, 1, HBMasterAdr, HBCounter, 6, 0, 0, 0, 0, 0, 0)
                    CurrentHBCmd = 6
                End If
            End If
            If CbBxKlappeJust.SelectedIndex = 2 Then
                If CbBxHBStep.SelectedIndex = 21 Or CbBxHBStep.SelectedIndex = 22 Then
                    If BtnHBDown_down Then
                        myDevice.myDataInterface.ServiceK8EnhancedRequest(myDevice, 10, &H8002, 4, 1, HBMasterAdr, HBCounter, 8, 0, 0, 0, 0, 0, 0)
                        CurrentHBCmd = 0
                        ' Separate counter value for code 11, as in the Up handler.
                        IncHBCnt()
                        myDevice.myDataInterface.ServiceK8EnhancedRequest(myDevice, 10, &H8002, 4, 1, HBMasterAdr, HBCounter, 11, 0, 0, 0, 0, 0, 0)
                        CurrentHBCmd = 0
                    End If
                End If
            End If
        End If
        BtnHBDown_down = Not BtnHBDown_down
        ChkBxDownDown.Checked = BtnHBDown_down
    End Sub

    ''' <summary>
    ''' Sends code 14 whatever mode is selected, leaving the flags, tags and button states
    ''' unchanged.
    ''' </summary>
    Private Sub BtnHBReset_Click(sender As Object, e As EventArgs) Handles BtnHBReset.Click
        IncHBCnt()
        myDevice.myDataInterface.ServiceK8EnhancedRequest(myDevice, 10, &H8002, 4, 1, HBMasterAdr, HBCounter, 14, 0, 0, 0, 0, 0, 0)
        CurrentHBCmd = 0
    End Sub

    ''' <summary>
    ''' Unlike BtnHBUp_Click this sends code 5 without checking bRegfreigabeButtons or P40_Klappe
    ''' and without touching BtnHBUp_down or CurrentHBCmd; the counter advances even when the Anlauf
    ''' mode is not checked and nothing is sent.
    ''' </summary>
    Private Sub SendKlappeAuf()
        IncHBCnt()
        If RBtnAnlaufAnsteuern.Checked Then
            myDevice.myDataInterface.ServiceK8EnhancedRequest(myDevice, 10, &H8002, 4, 1, HBMasterAdr, HBCounter, 5, 0, 0, 0, 0, 0, 0)
        End If
    End Sub
    ''' <summary>
    ''' Same pattern with code 6, the start code BtnHBDown_Click uses.
    ''' </summary>
    Private Sub SendKlappeZu()
        IncHBCnt()
        If RBtnAnlaufAnsteuern.Checked Then
            myDevice.myDataInterface.ServiceK8EnhancedRequest(myDevice, 10, &H8002, 4, 1, HBMasterAdr, HBCounter, 6, 0, 0, 0, 0, 0, 0)
        End If
    End Sub
    ''' <summary>
    ''' Same pattern with code 8, the stop code both toggle handlers send.
    ''' </summary>
    Private Sub SendKlappeAnhalten()
        IncHBCnt()
        If RBtnAnlaufAnsteuern.Checked Then
            myDevice.myDataInterface.ServiceK8EnhancedRequest(myDevice, 10, &H8002, 4, 1, HBMasterAdr, HBCounter, 8, 0, 0, 0, 0, 0, 0)
        End If
    End Sub

    Private Sub BtnHBUp_KeyDown(sender As Object, e As KeyEventArgs) Handles BtnHBUp.KeyDown
    End Sub
    Private Sub BtnHBUp_MouseDown(sender As Object, e As MouseEventArgs) Handles BtnHBUp.MouseDown
    End Sub
    Private Sub BtnHBUp_KeyUp(sender As Object, e As KeyEventArgs) Handles BtnHBUp.KeyUp
    End Sub
    Private Sub BtnHBUp_MouseUp(sender As Object, e As MouseEventArgs) Handles BtnHBUp.MouseUp
    End Sub
    Private Sub BtnHBDown_KeyDown(sender As Object, e As KeyEventArgs) Handles BtnHBDown.KeyDown
    End Sub
    Private Sub BtnHBDown_KeyUp(sender As Object, e As KeyEventArgs) Handles BtnHBDown.KeyUp
    End Sub
    Private Sub BtnHBDown_MouseDown(sender As Object, e As MouseEventArgs) Handles BtnHBDown.MouseDown
    End Sub
    Private Sub BtnHBDown_MouseUp(sender As Object, e As MouseEventArgs) Handles BtnHBDown.MouseUp
    End Sub

    ''' <summary>
    ''' validate_Paras runs first and a failure ends the click with msgValidate, so check_paras is
    ''' only consulted for input that passed validation; at the second test bOK is already known to
    ''' be True.
    ''' </summary>
    Private Sub BtnValidateParas_Click(sender As Object, e As EventArgs) Handles BtnValidateParas.Click
        Dim bOK As Boolean = True
        bOK = validate_Paras()
        If Not bOK Then MessageBox.Show(msg("msgValidate")) : Exit Sub
        If check_paras() And bOK Then
            MessageBox.Show("Parameter OK!")
        Else
            MessageBox.Show(msg("msgParaCont"))
        End If
    End Sub

    ''' <summary>
    ''' Keeps HBCounter in 0 to 255 by wrapping: 254 becomes 255, and 255 (or any larger value)
    ''' becomes 0 instead of 256.
    ''' </summary>
    Private Sub IncHBCnt()
        If HBCounter < 255 Then
            HBCounter += 1
        Else
            HBCounter = 0
        End If
    End Sub

    ''' <summary>
    ''' Reloads the parameters from the file named after sDeviceKey with extension .dev inside
    ''' sProjectFolder. Only prepareDatafromFile sits inside the Try, so a failure there shows
    ''' msgcorParaFile and clears the flag, while an exception from LoadContent leaves the handler.
    ''' A missing folder skips loading altogether and ends with msgNoDataLoaded.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles BtnLoad.Click
        Dim filename As String = myDevice.Identification.sProjectFolder
        ' The flag is reset before loading, so a True left over from an earlier load cannot
        ' count for this file, nor for a missing folder.
        myDevice.K5Paras.ProjectdataLoaded = False
        If My.Computer.FileSystem.DirectoryExists(filename) Then
            ' ClearParameter runs only when the folder exists, so a failed folder check leaves the
            ' dialog values as they were.
            ClearParameter()
            filename = filename & "\" & myDevice.Identification.sDeviceKey & ".dev"
            myDevice.LoadContent(filename)
            Try
                prepareDatafromFile(myDevice.K5Paras)
            Catch ex As Exception
                MessageBox.Show(msg("msgcorParaFile"))
                myDevice.K5Paras.ProjectdataLoaded = False
            End Try

        End If
        ' Showing the values needs the flag to have been set after the reset above and not cleared
        ' in the Catch.
        If myDevice.K5Paras.ProjectdataLoaded Then

            ShowParas(myDevice.K5Paras, True)
            ProgBarParas.Visible = False
        Else 'no content in project file
            MessageBox.Show(msg("msgNoDataLoaded"))
        End If
        ' Runs on every path, so the protocol lines match whatever the dialog shows after the
        ' attempt.
        SetParaContent()
    End Sub
    ''' <summary>
    ''' Moves each entry's ProjectData into its Busdata and derives Userdata from it. A snapshot of
    ''' InfoNumber and ProjectData is taken first, then every entry is matched by InfoNumber against
    ''' the snapshot; Exit For keeps the first match, so entries sharing an InfoNumber all receive
    ''' the project value of the first of them.
    ''' </summary>
    Sub prepareDatafromFile(ByRef dataContainer As clsDeviceBCU500.clsListInfonumbers)
        Dim data As Integer
        Dim i As Integer = 0
        Dim j As Integer = 0
        ' Sized by getanz(); when getanz() is 0 the upper bound is -1 and the buffer is empty, so
        ' no entry is matched and nothing changes.
        Dim ParaBuf(dataContainer.getanz() - 1) As PrideToInterfaces.Types.clsInfoNumberContent

        For i = 0 To ParaBuf.Length - 1
            ParaBuf(i) = New PrideToInterfaces.Types.clsInfoNumberContent
        Next


        For i = 0 To dataContainer.getanz() - 1
            ParaBuf(i).InfoNumber = dataContainer.ViewItemInfonumber(i).InfoNumber
            ParaBuf(i).Content = dataContainer.ViewItemInfonumber(i).ProjectData
        Next

        ' The outer loop runs over the full array while the snapshot covers getanz() entries; when
        ' the two agree each entry finds at least its own snapshot.
        For i = 0 To dataContainer.ViewItemInfonumber.Length - 1
            For j = 0 To ParaBuf.Length - 1
                If dataContainer.ViewItemInfonumber(i).InfoNumber = ParaBuf(j).InfoNumber Then
                    ' A Busdata of &H8000 is never flagged; any other current value that differs
                    ' from the project value sets LoadProjectContent.
                    If dataContainer.ViewItemInfonumber(i).Busdata <> &H8000 Then
                        ' This comparison must come before the assignment below, which overwrites
                        ' the value being compared.
                        If dataContainer.ViewItemInfonumber(i).Busdata <> ParaBuf(j).Content Then
                            dataContainer.ViewItemInfonumber(i).LoadProjectContent = True
                        End If
                    End If

                    dataContainer.ViewItemInfonumber(i).Busdata = ParaBuf(j).Content
                    With dataContainer.ViewItemInfonumber(i)
                        ' Example: a converted value of 10 with Gain 2 and Offset 5 gives Userdata
                        ' 25, after which the entry is marked valid.
                        data = dataContainer.ConvertDataType(.Busdata, .DataType)
                        .Userdata = data * .Gain + .Offset
                        .DataValid = True
                    End With
                    Exit For
                End If
            Next
        Next
    End Sub

    ''' <summary>
    ''' Saves the dialog values to the project file. After the checks, Paras_from_dlg runs before
    ''' the folder check, so it takes effect even when the save ends with msgSavProFirst. Around
    ''' SaveContent the fields rotate: Busdata is parked in ProjectData and Writedata goes into
    ''' Busdata for the write, then Busdata gets its old value back and ProjectData takes Writedata.
    ''' Example: Busdata 7, Writedata 9, ProjectData 3 gives ProjectData 7 and Busdata 9 while
    ''' saving, and Busdata 7, ProjectData 9 afterwards; the earlier ProjectData 3 is dropped.
    ''' </summary>
    Private Sub BtnSave_Click(sender As Object, e As EventArgs) Handles BtnSave.Click
        If Not validate_Paras() Then MessageBox.Show(msg("msgValidate")) : Exit Sub
        If check_paras() = True Then
            Paras_from_dlg()
            Dim filename As String = myDevice.Identification.sProjectFolder
            If My.Computer.FileSystem.DirectoryExists(filename) Then
                filename = filename & "\" & myDevice.Identification.sDeviceKey & ".dev"
                'update busdata
                For i As Integer = 0 To myDevice.K5Paras.ViewItemInfonumber.Length - 1
                    myDevice.K5Paras.ViewItemInfonumber(i).ProjectData = myDevice.K5Paras.ViewItemInfonumber(i).Busdata
                    myDevice.K5Paras.ViewItemInfonumber(i).Busdata = myDevice.K5Paras.ViewItemInfonumber(i).Writedata
                Next

                myDevice.SaveContent(filename)
                For i As Integer = 0 To myDevice.K5Paras.ViewItemInfonumber.Length - 1
                    ' Busdata must be restored before ProjectData is overwritten, because
                    ' ProjectData still holds the parked value.
                    myDevice.K5Paras.ViewItemInfonumber(i).Busdata = myDevice.K5Paras.ViewItemInfonumber(i).ProjectData
                    myDevice.K5Paras.ViewItemInfonumber(i).ProjectData = myDevice.K5Paras.ViewItemInfonumber(i).Writedata
                Next

                ' The protocol lines are rebuilt from the dialog, then the flag marks project data
                ' as present, as after a successful load.
                SetParaContent()
                ''update Projectdata
                myDevice.K5Paras.ProjectdataLoaded = True

                Disable_enable_buttons()
                MessageBox.Show(msg("msgFileSaved2Pro"))
            Else
                MessageBox.Show(msg("msgSavProFirst"))
            End If
        Else
            MessageBox.Show(msg("msgParaCont"))
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds Parametercontent from the current dialog text: the form caption, then for each tab
    ''' its title followed by one "label parameter: value" line per parameter, with an empty string
    ''' between sections. Clearing first means repeated calls replace the lines rather than append
    ''' to them.
    ''' </summary>
    Private Sub SetParaContent()
        Dim NotAvailable As String = ""

        If IsNothing(myDevice.Parametercontent) Then myDevice.Parametercontent = New List(Of String)
        myDevice.Parametercontent.Clear()
        myDevice.Parametercontent.Add(Text)
        myDevice.Parametercontent.Add(TbPgBrenner.Text)
        myDevice.Parametercontent.Add(Lbl78.Text & " " & LblP78.Text & ": " & cbbxP78.Text)
        myDevice.Parametercontent.Add(Lbl79.Text & " " & LblP79.Text & ": " & CbbxP79.Text)
        myDevice.Parametercontent.Add(Lbl04.Text & " " & LblP04.Text & ": " & CbbxP04.Text)
        myDevice.Parametercontent.Add(Lbl01.Text & " " & LblP01.Text & ": " & TxtBxP01.Text)
        myDevice.Parametercontent.Add(Lbl07.Text & " " & LblP07.Text & ": " & CbbxP07.Text)
        myDevice.Parametercontent.Add(Lbl93.Text & " " & LblP93.Text & ": " & TxtBxP93.Text)
        myDevice.Parametercontent.Add(Lbl94.Text & " " & LblP94.Text & ": " & CbbxP94.Text)
        myDevice.Parametercontent.Add(Lbl95.Text & " " & LblP95.Text & ": " & TxtBxP95.Text)
        myDevice.Parametercontent.Add(Lbl96.Text & " " & LblP96.Text & ": " & cbbxP96.Text)
        myDevice.Parametercontent.Add(Lbl97.Text & " " & LblP97.Text & ": " & TxtBxP97.Text)
        myDevice.Parametercontent.Add(Lbl09.Text & " " & LblP09.Text & ": " & cbbxP09.Text)
        myDevice.Parametercontent.Add(Lbl19.Text & " " & LblP19.Text & ": " & CbbxP19.Text)

        myDevice.Parametercontent.Add("")
        myDevice.Parametercontent.Add(TbPgLimits.Text)
        myDevice.Parametercontent.Add(Lbl10.Text & " " & LblP10.Text & ": " & CbBxP10.Text)
        myDevice.Parametercontent.Add(Lbl12.Text & " " & LblP12.Text & ": " & CbbxP12.Text)
        myDevice.Parametercontent.Add(Lbl13.Text & " " & LblP13.Text & ": " & CbbxP13.Text)
        myDevice.Parametercontent.Add(Lbl15.Text & " " & LblP15.Text & ": " & CbbxP15.Text)

        myDevice.Parametercontent.Add("")
        myDevice.Parametercontent.Add(TbPgAir.Text)
        myDevice.Parametercontent.Add(Lbl30.Text & " " & LblP30.Text & ": " & TxtBxP30.Text)
        myDevice.Parametercontent.Add(Lbl40.Text & " " & LblP40.Text & ": " & CbbxP40.Text)
        myDevice.Parametercontent.Add(Lbl41.Text & " " & LblP41.Text & ": " & CbbxP41.Text)
        myDevice.Parametercontent.Add(Lbl42.Text & " " & LblP42.Text & ": " & TxtBxP42.Text)
        myDevice.Parametercontent.Add(Lbl43.Text & " " & LblP43.Text & ": " & CbbxP43.Text)
        myDevice.Parametercontent.Add(Lbl44.Text & " " & LblP44.Text & ": " & TxtBxP44.Text)
        myDevice.Parametercontent.Add(Lbl33.Text & " " & LblP33.Text & ": " & CbbxP33.Text)
        myDevice.Parametercontent.Add(Lbl34.Text & " " & LblP34.Text & ": " & TxtBxP34.Text)
        myDevice.Parametercontent.Add(Lbl35.Text & " " & LblP35.Text & ": " & CbbxP35.Text)
        myDevice.Parametercontent.Add(Lbl37.Text & " " & LblP37.Text & ": " & TxtBxP37.Text)
        myDevice.Parametercontent.Add(Lbl38.Text & " " & LblP38.Text & ": " & CbbxP38.Text)
        myDevice.Parametercontent.Add(Lbl32.Text & " " & LblP32.Text & ": " & CbbxP32.Text)
        ' When the TC tab has been taken out of TCParameter its lines are still written but each
        ' gets a leading "*"; NotAvailable is only used in the TC block, so later sections stay
        ' unmarked.
        If TCParameter.TabPages.IndexOf(TbPgTC) = -1 Then NotAvailable = "*"
        myDevice.Parametercontent.Add("")
        myDevice.Parametercontent.Add(TbPgTC.Text)
        myDevice.Parametercontent.Add(NotAvailable & Lbl51.Text & " " & LblP51.Text & ": " & CbbxP51.Text)
        myDevice.Parametercontent.Add(NotAvailable & Lbl52.Text & " " & LblP52.Text & ": " & CbbxP52.Text)
        myDevice.Parametercontent.Add(NotAvailable & Lbl56.Text & " " & LblP56.Text & ": " & TxtBxP56.Text)
        myDevice.Parametercontent.Add(NotAvailable & Lbl59.Text & " " & LblP59.Text & ": " & TxtBxP59.Text)

        myDevice.Parametercontent.Add("")
        myDevice.Parametercontent.Add(TbPgCommon.Text)
        myDevice.Parametercontent.Add(Lbl61.Text & " " & LblP61.Text & ": " & TxtBxP61.Text)
        myDevice.Parametercontent.Add(Lbl62.Text & " " & LblP62.Text & ": " & TxtBxP62.Text)
        myDevice.Parametercontent.Add(Lbl63.Text & " " & LblP63.Text & ": " & TxtBxP63.Text)
        myDevice.Parametercontent.Add(Lbl67.Text & " " & LblP67.Text & ": " & CbbxP67.Text)
        myDevice.Parametercontent.Add(Lbl69.Text & " " & LblP69.Text & ": " & CbbxP69.Text)
        myDevice.Parametercontent.Add(Lbl70.Text & " " & LblP70.Text & ": " & CbbxP70.Text)
        myDevice.Parametercontent.Add(Lbl71.Text & " " & LblP71.Text & ": " & CbbxP71.Text)
        myDevice.Parametercontent.Add(Lbl72.Text & " " & LblP72.Text & ": " & CbbxP72.Text)
        myDevice.Parametercontent.Add(Lbl73.Text & " " & LblP73.Text & ": " & CbbxP73.Text)
        myDevice.Parametercontent.Add(Lbl80.Text & " " & LblP80.Text & ": " & CbbxP80.Text)
        myDevice.Parametercontent.Add(Lbl75.Text & " " & LblP75.Text & ": " & CbbxP75.Text)

    End Sub
    ''' <summary>
    ''' Rebuilds Statisticscontent as semicolon-separated lines: each section title, group titles
    ''' followed by their label;value items from AddEditVisuItems, then the history with one
    ''' label;code;hour line per error slot.
    ''' </summary>
    Private Sub SetStatContent()
        If IsNothing(myDevice.Statisticscontent) Then myDevice.Statisticscontent = New List(Of String)
        myDevice.Statisticscontent.Clear()
        myDevice.Statisticscontent.Add(TbPgUserStat_.Text)
        myDevice.Statisticscontent.Add(GrpBxUserCounter1.Text)
        AddEditVisuItems(myDevice.UserCounterEdit)
        myDevice.Statisticscontent.Add(GrpBxUserErrors1.Text)
        AddEditVisuItems(myDevice.UserStatEdit)

        myDevice.Statisticscontent.Add("")
        myDevice.Statisticscontent.Add(TbPgStat_ges.Text)
        myDevice.Statisticscontent.Add(GrpBxCounter1.Text)
        AddEditVisuItems(myDevice.RalravioCounterEdit)
        myDevice.Statisticscontent.Add(GrpBxErrors1.Text)
        AddEditVisuItems(myDevice.RalravioStatEdit)

        myDevice.Statisticscontent.Add("")
        myDevice.Statisticscontent.Add(TbPgPowerModul.Text)
        AddEditVisuItems(myDevice.PowerModulCounterEdit)

        myDevice.Statisticscontent.Add("")
        myDevice.Statisticscontent.Add(TbPgStat_Hist.Text)
        ' The double semicolon leaves the middle field empty, so the operating hours land in the
        ' same third column as the hour values of the error rows.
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
    End Sub

    ''' <summary>
    ''' Appends one "label;value" line per item to Statisticscontent. A list of Nothing adds
    ''' nothing, and items that are Nothing or whose label text is empty are skipped, so unlabeled
    ''' slots leave no blank lines.
    ''' </summary>
    Private Sub AddEditVisuItems(ByVal ListEditVisuItems As clsDeviceBCU500.clsListEditVisuItems)
        Dim strbuf = ""
        If IsNothing(ListEditVisuItems) Then Exit Sub
        For i = 0 To ListEditVisuItems.GetAnz - 1
            If IsNothing(ListEditVisuItems.EditVisuItems(i)) Then Continue For
            strbuf = ListEditVisuItems.EditVisuItems(i).Label.Text
            If strbuf = "" Then Continue For
            strbuf = strbuf & ";" & ListEditVisuItems.EditVisuItems(i).Edit.Text
            myDevice.Statisticscontent.Add(strbuf)
        Next
    End Sub

    ''' <summary>
    ''' Both lists are rebuilt before the event is raised so that its handler receives text matching
    ''' the current dialog state.
    ''' </summary>
    Private Sub BtnSaveStat_Click(sender As Object, e As EventArgs) Handles BtnSaveStat.Click
        SetParaContent()
        SetStatContent()
        RaiseEvent frmSaveProtocol(0, 4, 0, 0)
    End Sub

    ''' <summary>
    ''' Each tick switches the timer off, so once enabled it fires a single time and does nothing
    ''' else.
    ''' </summary>
    Private Sub TimerServices_Tick(sender As Object, e As EventArgs) Handles TimerServices.Tick
        If TimerServices.Enabled Then
            TimerServices.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' True for two IdentNr values or when HWParasStr contains "Z902"; Or does not short-circuit,
    ''' so Contains is evaluated even when an IdentNr matches.
    ''' </summary>
    Private Function VeriFlameModulating() As Boolean
        Dim result As Boolean = False
        If myDevice.Identification.IdentNr = &H50BA42DUL Or myDevice.Identification.IdentNr = &H50BA42EUL Or HWParasStr.Contains("Z902") Then result = True

        Return result
    End Function
    ''' <summary>
    ''' Accepts every case VeriFlameModulating accepts plus two more IdentNr values and "Z901", so
    ''' any device reported as modulating is also reported as with purge.
    ''' </summary>
    Private Function VeriFlameWithPurge() As Boolean
        Dim result As Boolean = False
        If myDevice.Identification.IdentNr = &H50BA42DUL Or myDevice.Identification.IdentNr = &H50BA42EUL _
        Or myDevice.Identification.IdentNr = &H50BA42BUL Or myDevice.Identification.IdentNr = &H50BA42CUL Or HWParasStr.Contains("Z902") Or HWParasStr.Contains("Z901") Then result = True

        Return result
    End Function
End Class
