Partial Public Class frmDeviceFCU500
    Inherits System.Windows.Forms.Form
    Implements iSetLanguage

    ''' <summary>
    ''' The DataRW slots of the statistics, history, PIN and hardware jobs.
    ''' </summary>
    Private Enum DataType
        UserStats = 2
        Histories = 4
        Power = 5
        PIN = 6
        HWParas = 7
        ActivModultime = 8
    End Enum

    Private Sub frmDevice_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        SetLanguage(Trans.CurrentLanguage)
        ' FrmTextOrg keeps the title as SetLanguage set it, before the "()" below may be appended
        ' to it.
        FrmTextOrg = Me.Text
        GetFW()
        ' The variant checks split the title at its first "(", so the title must hold one.
        If Me.Text.IndexOf("(") < 0 Then
            Me.Text = Me.Text & "()"
        End If

        ' The handler is added on each load of the form, and ReceiveMyMessage then receives the
        ' device's messages.
        AddHandler myDevice.SendMyMessage, AddressOf ReceiveMyMessage
        ' The unit the temperatures are shown in, until the host changes it.
        TempAnzMerker = myDevice.TempAnz.Unit
        If IsNothing(myDevice.K1Data) Then myDevice.K1Data = New clsDeviceFCU500.clsK1Data
        ' The process values count as stale until a new frame arrives, so nothing from an earlier
        ' session shows as current.
        myDevice.K1Data.DataValid = False

        ' Parameters: combo boxes hold the value as their index, so the maximum is the last index.
        ' Temperatures are kept in Kelvin (tenths on the bus).
        If IsNothing(myDevice.K5Paras) Then myDevice.Init_ListInfonumbers(myDevice.K5Paras, clsDeviceFCU500.AnzParas, clsDeviceFCU500.Listtag.Paras)
        ' Each pair maps an infonumber to its combo box. The same pairs appear in validate_Paras
        ' and Paras_from_dlg, and all three must change together. Slots are filled in the listed
        ' order from ndx 0, so these 27 combos take slots 0 to 26.
        Dim combos As New Dictionary(Of UShort, ComboBox) From {
            {3157, ParamCombo10}, {3798, ParamCombo12}, {3799, ParamCombo13}, {3800, ParamCombo15}, {3802, ParamCombo19},
            {3803, CbbxP20}, {3804, CbbxP22}, {3805, CbbxP27}, {3138, CbbxP29}, {4183, CbbxP31}, {3806, CbbxP32},
            {3808, CbbxP35}, {3809, CbbxP38}, {3810, CbbxP40}, {3811, CbbxP41}, {4184, CbbxP46}, {3816, ParamCombo51},
            {3817, ParamCombo53}, {3818, ParamCombo54}, {3140, ParamCombo67}, {2660, ParamCombo69}, {2661, ParamCombo70},
            {2662, ParamCombo71}, {2663, ParamCombo72}, {2664, ParamCombo73}, {3825, ParamCombo75}, {4250, CbbxP80}}
        ' ndx keeps counting into the next loop, so the 15 time values take slots 27 to 41.
        Dim ndx As Integer = 0
        For Each kv As KeyValuePair(Of UShort, ComboBox) In combos
            ' Each combo gets data type 0, gain 1, offset 0 and limits from 0 to its last index. A
            ' combo with 3 items accepts 0 to 2, and an empty combo gets a maximum of -1.
            myDevice.K5Paras.InitViewItem(ndx, kv.Key, 0, 1, 0, 0, kv.Value.Items.Count - 1, 4, 0)
            ndx += 1
        Next
        ' Times are tenths of a second, shown in seconds (P47 in minutes), with BCU500's limits where
        ' it has the same info number and the word's range elsewhere.
        For Each kv As KeyValuePair(Of UShort, Double()) In New Dictionary(Of UShort, Double()) From {
            {3143, {0, 6000}}, {3807, {0, 6000}}, {518, {0, 6000}}, {3812, {0, 250}}, {3813, {0, 250}}, {3814, {0, 6553.5}},
            {3815, {0, 6553.5}}, {3819, {0, 6553.5}}, {3820, {3, 3600}}, {3821, {0, 6553.5}}, {3822, {2, 25}},
            {4325, {0, 6553.5}}, {3127, {0, 3600}}, {3823, {0, 250}}, {3824, {0, 6553.5}}}
            ' Each time value gets data type 2, gain 0.1 and limits in seconds. A bus value of 600
            ' is 60 s, and 6553.5 is the full 16-bit word of 65535 tenths.
            myDevice.K5Paras.InitViewItem(ndx, kv.Key, 2, 0.1, 0, kv.Value(0), kv.Value(1), 4, 0)
            ndx += 1
        Next
        ' Temperatures take gain 0.1 with limits in Kelvin. 4215 and 4192 are differences,
        ' validated with bDelta, and use the word's full range.
        myDevice.K5Paras.InitViewItem(ndx, 4215, 2, 0.1, 0, 0, 6553.5, 4, 1)
        ' The lower limit of 923 K is 649.8 °C, with the 273.2 offset that Temp2Kelvin and
        ' Kelvin2Temp use.
        myDevice.K5Paras.InitViewItem(ndx, 4098, 2, 0.1, 0, 923, cMaxTemp_Thermo_TypK, 4, 1)
        ' By the same offset, 473 K is 199.8 °C.
        myDevice.K5Paras.InitViewItem(ndx, 4097, 2, 0.1, 0, 473, cMaxTemp_Thermo_TypK, 4, 1)
        myDevice.K5Paras.InitViewItem(ndx, 4192, 2, 0.1, 0, 0, 6553.5, 4, 1)
        ' The three thermocouple limits get no field, and Paras_from_dlg writes their device value
        ' back unchanged.
        For nr As UShort = 3875 To 3877
            myDevice.K5Paras.InitViewItem(ndx, nr, 2, 0.1, 0, 0, 6553.5, 4, 1)
        Next

        If IsNothing(myDevice.K5HWParas) Then myDevice.Init_ListInfonumbers(myDevice.K5HWParas, clsDeviceFCU500.AnzHWParas, clsDeviceFCU500.Listtag.HWParas)
        ' 3167 is a plain number from 0 to 1000, while the five combo items below are limited to
        ' their last index.
        myDevice.K5HWParas.InitViewItem(0, 3167, 2, 1, 0, 0, 1000, 4, 0)
        myDevice.K5HWParas.InitViewItem(1, 3176, 0, 1, 0, 0, CbBxHWPara2.Items.Count - 1, 4, 0)
        myDevice.K5HWParas.InitViewItem(2, 3826, 0, 1, 0, 0, CbBxHWPara3.Items.Count - 1, 4, 0)
        myDevice.K5HWParas.InitViewItem(3, 3827, 0, 1, 0, 0, CbBxHWPara4.Items.Count - 1, 4, 0)
        myDevice.K5HWParas.InitViewItem(4, 3828, 0, 1, 0, 0, CbBxHWPara5.Items.Count - 1, 4, 0)
        myDevice.K5HWParas.InitViewItem(5, 3829, 0, 1, 0, 0, CbBxHWPara6.Items.Count - 1, 4, 0)
        ' 3166 must stay last: ShowHWParas completes the configuration string with it.
        myDevice.K5HWParas.InitViewItem(6, 3166, 0, 1, 0, 0, 255, 4, 0)

        ' History: error codes at the odd numbers 555 to 573 with their hours' low words at the even
        ' numbers 556 to 574 and high words at 3945 to 3954, and the operating hours at 3458/3459.
        If IsNothing(myDevice.K5History) Then myDevice.Init_ListInfonumbers(myDevice.K5History, 32, clsDeviceFCU500.Listtag.History)
        ' These 20 numbers, the 2 operating-hour words and the 10 high words further down make the
        ' 32 slots the list is created with.
        For nr As UShort = 555 To 574
            myDevice.K5History.InitViewItem(0, nr, 2, 1, 0, 0, 65535, 5, 0)
        Next
        myDevice.K5History.InitViewItem(0, 3458, 2, 1, 0, 0, 65535, 5, 0)
        myDevice.K5History.InitViewItem(0, 3459, 2, 1, 0, 0, 65535, 5, 0)
        For nr As UShort = 3945 To 3954
            myDevice.K5History.InitViewItem(0, nr, 2, 1, 0, 0, 65535, 5, 0)
        Next

        If IsNothing(myDevice.K5KundenName) Then myDevice.Init_ListInfonumbers(myDevice.K5KundenName, clsDeviceFCU500.AnzKundenName, clsDeviceFCU500.Listtag.KdName)
        ' Ten words, 3886 to 3895, make up the customer name.
        For nr As UShort = 3886 To 3895
            myDevice.K5KundenName.InitViewItem(0, nr, 2, 1, 0, 0, 65535, 5, 0)
        Next
        If IsNothing(myDevice.K5PIN) Then myDevice.Init_ListInfonumbers(myDevice.K5PIN, 1, clsDeviceFCU500.Listtag.PIN)
        ' The PIN is limited to 0 to 9999, that is, four decimal digits.
        myDevice.K5PIN.InitViewItem(0, 3154, 2, 1, 0, 0, 9999, 4, 0)

        ' Each list object is created only when missing, so a device whose form is opened again
        ' keeps its lists and their contents.
        If IsNothing(myDevice.RalravioStatEdit) Then myDevice.RalravioStatEdit = New clsDeviceFCU500.clsListEditVisuItems
        If IsNothing(myDevice.RalravioCounterEdit) Then myDevice.RalravioCounterEdit = New clsDeviceFCU500.clsListEditVisuItems
        If IsNothing(myDevice.UserStatEdit) Then myDevice.UserStatEdit = New clsDeviceFCU500.clsListEditVisuItems
        If IsNothing(myDevice.UserCounterEdit) Then myDevice.UserCounterEdit = New clsDeviceFCU500.clsListEditVisuItems
        ' The statistics lists start with no slots, and items are added to them later.
        If IsNothing(myDevice.K5Stat) Then myDevice.Init_ListInfonumbers(myDevice.K5Stat, 0, clsDeviceFCU500.Listtag.Stat)
        If IsNothing(myDevice.K5StatCounter) Then myDevice.Init_ListInfonumbers(myDevice.K5StatCounter, 0, clsDeviceFCU500.Listtag.StatCounter)
        If IsNothing(myDevice.K5UserStat) Then myDevice.Init_ListInfonumbers(myDevice.K5UserStat, 0, clsDeviceFCU500.Listtag.UserStat)
        If IsNothing(myDevice.K5UserCounter) Then myDevice.Init_ListInfonumbers(myDevice.K5UserCounter, 0, clsDeviceFCU500.Listtag.UserCounter)

        ' Power module counters of the FCU outputs: each takes its number n (low word, labelled)
        ' and n + 1 (high word, no label).
        If IsNothing(myDevice.PowerModulCounterEdit) Then
            ' The list is built only on the first load, so the counter items are not added twice
            ' when the form opens again.
            myDevice.PowerModulCounterEdit = New clsDeviceFCU500.clsListEditVisuItems
            For Each nr As UShort In New UShort() {3896, 3898, 3900, 3902, 3904, 3906, 3908, 3910, 3914, 3916, 3918, 3920, 3924, 4348}
                ' Each counter adds two items, so the 14 numbers give 28 items.
                myDevice.PowerModulCounterEdit.AddItem(nr, GetCounterText(nr))
                myDevice.PowerModulCounterEdit.AddItem(nr + 1US, "")
            Next
        End If
        ' With 28 items the stat list gets 27 slots. The loop below fills positions 0 to 26 with
        ' the edit items' infonumbers in the same order.
        If IsNothing(myDevice.K5PowerModulStat) Then myDevice.Init_ListInfonumbers(myDevice.K5PowerModulStat, myDevice.PowerModulCounterEdit.GetAnz - 1, clsDeviceFCU500.Listtag.PowerStat)
        For i As Integer = 0 To myDevice.PowerModulCounterEdit.GetAnz - 2
            ' Data type 2, gain 1 and limits 0 to 65535 mean that each counter word is read raw.
            myDevice.K5PowerModulStat.InitViewItem(i, myDevice.PowerModulCounterEdit.EditVisuItems(i).Infonumber, 2, 1, 0, 0, 65535, 5, 0)
        Next
        ArrangeEdits(myDevice.PowerModulCounterEdit, GrpBxPowerModul)

        ' PictureBox2 shows the diagram with the lamps drawn on it, right over PictureBox1 and
        ' below the process value fields.
        PictureBox2.Bounds = PictureBox1.Bounds
        PictureBox2.Image = PictureBox1.Image
        ' PictureBox2 is sent back first and PictureBox1 last. This leaves PictureBox1 at the very
        ' back with PictureBox2 just in front of it.
        PictureBox2.SendToBack()
        PictureBox1.SendToBack()

        ' Slot 2 of aDataRead records whether the hardware parameters came from a project file.
        aDataRead(2) = myDevice.K5HWParas.ProjectdataLoaded
        ' Project parameters are shown only when project hardware parameters were loaded too, and
        ' ShowHWParas runs before ShowParas.
        If myDevice.K5HWParas.ProjectdataLoaded Then
            myDevice.ConvertLoadedData(myDevice.K5HWParas)
            ShowHWParas()
            If myDevice.K5Paras.ProjectdataLoaded Then
                myDevice.ConvertLoadedData(myDevice.K5Paras)
                ' ParamCombo71's Tag is 1 only while ShowParas fills the fields from the project,
                ' and 0 otherwise.
                ParamCombo71.Tag = 1
                ShowParas(myDevice.K5Paras, True)
                ParamCombo71.Tag = 0
            End If
        End If
        ' The progress bar appears only while a parameter read runs.
        ProgBarParas.Visible = False
        ProgBarParas.Value = 0
        ' When online, the hardware parameters are read at once and the selected tab's handler
        ' runs as if the tab had just been chosen.
        If myDevice.Identification.BeOnline Then
            BtnReadHWParas_Click(Me, e)
            TC_SelectedIndexChanged(Me, e)
        End If
        iCountTimeout = 0
        DynamicTabs()
        Disable_enable_buttons()
    End Sub

#Region "Parameter lesen / schreiben"
    ''' <summary>
    ''' Controls placed directly on the page are cleared; inside a group box only visible ones are,
    ''' one level deep.
    ''' </summary>
    Private Sub ClearTabPage(ByRef aTabPage As TabPage)
        For Each acontrol As Control In aTabPage.Controls
            ' The list starts with the control itself, and a group box is replaced by its visible
            ' children. The group box itself is never cleared, and hidden fields keep their
            ' values.
            Dim inner As New List(Of Control) From {acontrol}
            If TypeOf acontrol Is GroupBox Then
                inner.Clear()
                For Each c As Control In acontrol.Controls
                    If c.Visible Then inner.Add(c)
                Next
            End If
            For Each c As Control In inner
                ' Index -1 leaves the combo blank, which ValidateCbBx rejects until a value is
                ' read or chosen.
                If TypeOf c Is ComboBox Then CType(c, ComboBox).SelectedIndex = -1
                If TypeOf c Is TextBox Then
                    c.Text = ""
                    ' This also undoes the red that ValidateTxtBx gives an invalid entry.
                    c.ForeColor = Color.Black
                End If
            Next
        Next
    End Sub

    Private Sub ClearParameter()
        ClearTabPage(TbPgLimits)
        ClearTabPage(TbPgTemps)
        ClearTabPage(TbPgAir)
        ClearTabPage(TbPgTC)
        ClearTabPage(TbPgCommon)
        InfoItems.Clear()
    End Sub

    Private Sub BtnParasRead_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnParasRead.Click
        ' DataRW(RWParas) is True while a parameter read or write runs, so a second click then
        ' does nothing.
        If DataRW(RWParas) Then Exit Sub
        ClearParameter()
        ' The fields are cleared first. If the read cannot start, they stay blank and no job flag
        ' is set.
        If myDevice.StartReadParas() Then
            DataRW(RWParas) = True
            TimerK5.Enabled = True
            ProgBarParas.Visible = True
            ProgBarParas.Value = 0
            ' The bar counts list positions, so its maximum is the last index.
            ProgBarParas.Maximum = myDevice.K5Paras.ViewItemInfonumber.Length - 1
        End If
    End Sub

    Private Sub BtnParasWrite_Click(sender As Object, e As EventArgs) Handles BtnParasWrite.Click
        If DataRW(RWParas) Then Exit Sub
        ' The steps run in this order: field limits, cross-checks, copying into write values,
        ' checking for changes, then the password. Each failure stops before anything is sent.
        If Not validate_Paras() Then
            MessageBox.Show(msg("msgValidate"))
            Exit Sub
        End If
        If Not check_Paras() Then
            MessageBox.Show(msg("msgParaCont"))
            Exit Sub
        End If
        Paras_from_dlg()
        ' With bMark False this call only tests for changes, so cancelling the password leaves
        ' every item valid.
        If Not prepareParasToWrite(myDevice.K5Paras, False) Then
            MessageBox.Show(msg("msgNoDataChanged"))
            Exit Sub
        End If
        Dim PasswordDlg As New frmPasswordDlg
        PasswordDlg.ShowDialog()
        If PasswordDlg.Match > 0 Then
            ' The entered password becomes the device PIN used for this write.
            myDevice.DevicePin = CUShort(PasswordDlg.Password)
            ' The same test now marks the changed items not valid. It returns True here because
            ' the first call did.
            DataRW(RWParas) = prepareParasToWrite(myDevice.K5Paras, True)
            TimerK5.Enabled = True
            ' TimerK5 is switched on before the write starts, as in the read handlers.
            myDevice.StartWriteParas()
        End If
    End Sub

    ''' <summary>
    ''' Tells whether a parameter's write value differs from the device value or comes from a loaded
    ''' project; with bMark those parameters are marked not valid until the device confirms them.
    ''' </summary>
    Private Function prepareParasToWrite(ByRef K5ParaArea As clsDeviceFCU500.clsListInfonumbers, bMark As Boolean) As Boolean
        Dim bRet As Boolean = False
        ' There is no early exit: with bMark, every changed item is marked, not only the first.
        For Each item As clsViewItemInfonumber In K5ParaArea.ViewItemInfonumber
            ' A loaded project value counts as a change even when Busdata equals Writedata.
            If item.Busdata <> item.Writedata Or item.LoadProjectContent Then
                If bMark Then item.DataValid = False
                bRet = True
            End If
        Next
        Return bRet
    End Function

    ''' <summary>
    ''' Inverse of ShowParas: the dialog values become the write values of K5Paras.
    ''' </summary>
    Private Sub Paras_from_dlg()
        ' Each K5Paras item maps to the field that ShowParas fills. Combos give their index, and
        ' text boxes give their number in the shown unit.
        For Each item As clsViewItemInfonumber In myDevice.K5Paras.ViewItemInfonumber
            Dim value As Double
            Select Case item.InfoNumber
                Case 3157 : value = ParamCombo10.SelectedIndex
                Case 3798 : value = ParamCombo12.SelectedIndex
                Case 3799 : value = ParamCombo13.SelectedIndex
                Case 3800 : value = ParamCombo15.SelectedIndex
                Case 3802 : value = ParamCombo19.SelectedIndex
                Case 3803 : value = CbbxP20.SelectedIndex
                Case 3804 : value = CbbxP22.SelectedIndex
                ' 4098 and 4097 are absolute temperatures, while 4215 and 4192 below are
                ' differences and take bDelta True.
                Case 4098 : value = Temp2Kelvin(TxtBxP24.Text, False)
                Case 4097 : value = Temp2Kelvin(TxtBxP25.Text, False)
                Case 4215 : value = Temp2Kelvin(TxtBxP23.Text, True)
                Case 4192 : value = Temp2Kelvin(TxtBxP26.Text, True)
                Case 3805 : value = CbbxP27.SelectedIndex
                Case 3138 : value = CbbxP29.SelectedIndex
                ' CDbl here relies on validate_Paras having accepted the text as numeric first.
                Case 3143 : value = CDbl(TxtBxP30.Text)
                Case 4183 : value = CbbxP31.SelectedIndex
                Case 3806 : value = CbbxP32.SelectedIndex
                Case 3807 : value = CDbl(TxtBxP34.Text)
                Case 3808 : value = CbbxP35.SelectedIndex
                Case 518 : value = CDbl(TxtBxP37.Text)
                Case 3809 : value = CbbxP38.SelectedIndex
                Case 3810 : value = CbbxP40.SelectedIndex
                Case 3811 : value = CbbxP41.SelectedIndex
                Case 3812 : value = CDbl(TxtBxP42.Text)
                Case 3813 : value = CDbl(TxtBxP44.Text)
                Case 3814 : value = CDbl(TxtBxP45.Text)
                Case 4184 : value = CbbxP46.SelectedIndex
                ' ShowParas shows P47 in minutes.
                Case 3815 : value = CDbl(TxtBxP47.Text) * 60
                Case 3816 : value = ParamCombo51.SelectedIndex
                Case 3817 : value = ParamCombo53.SelectedIndex
                Case 3818 : value = ParamCombo54.SelectedIndex
                Case 3819 : value = CDbl(ParamTextBox55.Text)
                Case 3820 : value = CDbl(ParamTextBox56.Text)
                Case 3821 : value = CDbl(ParamTextBox57.Text)
                Case 3822 : value = CDbl(ParamTextBox59.Text)
                Case 4325 : value = CDbl(TxtBxP60.Text)
                Case 3127 : value = CDbl(ParamTextBox62.Text)
                Case 3823 : value = CDbl(ParamTextBox63.Text)
                Case 3824 : value = CDbl(ParamTextBox65.Text)
                Case 3140 : value = ParamCombo67.SelectedIndex
                Case 2660 : value = ParamCombo69.SelectedIndex
                Case 2661 : value = ParamCombo70.SelectedIndex
                Case 2662 : value = ParamCombo71.SelectedIndex
                Case 2663 : value = ParamCombo72.SelectedIndex
                Case 2664 : value = ParamCombo73.SelectedIndex
                Case 3825 : value = ParamCombo75.SelectedIndex
                Case 4250 : value = CbbxP80.SelectedIndex
                ' The thermocouple limits are not edited and keep their device value.
                Case 3875, 3876, 3877
                    ' Writedata now equals Busdata, so these items never count as changed in
                    ' prepareParasToWrite.
                    item.Writedata = item.Busdata
                    Continue For
                Case Else
                    ' An infonumber without a field is reported and keeps its previous write
                    ' value.
                    MessageBox.Show("Unbehandelte Infonummer(Paras_from_dlg): " & item.InfoNumber.ToString)
                    Continue For
            End Select
            ' The value goes to the item of this infonumber as its write value.
            myDevice.K5Paras.ConvertToWritedata(item.InfoNumber, value)
        Next
    End Sub

    ''' <summary>
    ''' A shown temperature back in Kelvin, the inverse of clc_temp for the display unit.
    ''' </summary>
    Private Function Temp2Kelvin(sTemp As String, bDelta As Boolean) As Double
        ' In Celsius, 20 becomes 293.2 K, and a difference stays as entered. In Fahrenheit, 68
        ' becomes (6800 + 45967) / 180 = 293.15 K. Any other unit returns the number unchanged.
        ' CDbl throws on non-numeric text, so callers check first.
        Dim t As Double = CDbl(sTemp)
        Select Case myDevice.TempAnz.Unit
            Case e_Temp_Unit.Celsius
                If Not bDelta Then t = t + 273.2
            Case e_Temp_Unit.Fahrenheit
                t = (t * 100 + 45967) / 180
                If bDelta Then t = t - 273.2
        End Select
        Return t
    End Function

    ''' <summary>
    ''' A temperature in Kelvin in the display unit, the inverse of Temp2Kelvin.
    ''' </summary>
    Private Function Kelvin2Temp(t As Double, bDelta As Boolean) As Double
        ' 293.2 K shows as 20 °C, and 293.15 K shows as (52767 - 45967) / 100 = 68 °F. The result
        ' is rounded to two decimals.
        Select Case myDevice.TempAnz.Unit
            Case e_Temp_Unit.Celsius
                If Not bDelta Then t = t - 273.2
            Case e_Temp_Unit.Fahrenheit
                If bDelta Then t = t + 273.2
                t = (t * 180 - 45967) / 100
        End Select
        Return Math.Round(t, 2)
    End Function

    ''' <summary>
    ''' Shows the tab page that holds aControl and focuses it.
    ''' </summary>
    Private Sub MarkInvalid(aControl As Control)
        ' The loop walks up the parents until it reaches a TabPage or the top.
        Dim page As Control = aControl.Parent
        While Not IsNothing(page) AndAlso Not TypeOf page Is TabPage
            page = page.Parent
        End While
        ' A page outside TCParameter, or none at all, leaves the selected tab unchanged.
        If TCParameter.TabPages.IndexOf(page) >= 0 Then TCParameter.SelectedTab = page
        ' The tab is selected first because a control on a hidden page cannot take the focus.
        If aControl.CanFocus Then aControl.Focus()
    End Sub

    ''' <summary>
    ''' Checks the entry against the limits of iNr; dScale turns the entry into the list's unit
    ''' (P47: minutes into seconds). The limits are reported in the entry's unit.
    ''' </summary>
    Private Function ValidateTxtBx(iNr As UShort, aTextBox As TextBox, Optional bTemp As Boolean = False, Optional bDelta As Boolean = False, Optional dScale As Double = 1) As Boolean
        ' The colour is reset first, so a corrected entry loses the red of an earlier check.
        aTextBox.ForeColor = Color.Black
        ' IsNumeric guards CDbl and Temp2Kelvin, which would throw on text.
        Dim bValid As Boolean = IsNumeric(aTextBox.Text)
        If bValid Then
            ' The lambda turns the limits back into the entry's unit for the message. For P47, an
            ' entry of 2 minutes is checked as 120 s, and a limit of 6553.5 s is reported as
            ' 109.225.
            bValid = myDevice.K5Paras.ValidateUserData(iNr, If(bTemp, Temp2Kelvin(aTextBox.Text, bDelta), CDbl(aTextBox.Text) * dScale),
                                                       Function(v) If(bTemp, Kelvin2Temp(v, bDelta), v / dScale))
        End If
        If Not bValid Then
            ' An empty field gets the "??" marker; other invalid text is kept and turned red.
            If aTextBox.Text = "" Then aTextBox.Text = "??"
            ' "??" itself fails IsNumeric, so the field stays invalid until it is changed.
            aTextBox.ForeColor = Color.Red
            MarkInvalid(aTextBox)
        End If
        Return bValid
    End Function

    Private Function ValidateCbBx(iNr As UShort, aCbbx As ComboBox) As Boolean
        ' An empty combo (index -1) fails without any limit check.
        Dim bValid As Boolean = aCbbx.SelectedIndex >= 0
        If bValid Then bValid = myDevice.K5Paras.ValidateUserData(iNr, aCbbx.SelectedIndex)
        If Not bValid Then MarkInvalid(aCbbx)
        Return bValid
    End Function

    ''' <summary>
    ''' True when every parameter field holds a value within its limits; stops at the first that
    ''' does not and shows it.
    ''' </summary>
    Private Function validate_Paras() As Boolean
        ' Combos are checked before text boxes, with temperatures last. The first failing field is
        ' the one shown and focused.
        For Each kv As KeyValuePair(Of UShort, ComboBox) In New Dictionary(Of UShort, ComboBox) From {
            {3157, ParamCombo10}, {3798, ParamCombo12}, {3799, ParamCombo13}, {3800, ParamCombo15}, {3802, ParamCombo19},
            {3803, CbbxP20}, {3804, CbbxP22}, {3805, CbbxP27}, {3138, CbbxP29}, {4183, CbbxP31}, {3806, CbbxP32},
            {3808, CbbxP35}, {3809, CbbxP38}, {3810, CbbxP40}, {3811, CbbxP41}, {4184, CbbxP46}, {3816, ParamCombo51},
            {3817, ParamCombo53}, {3818, ParamCombo54}, {3140, ParamCombo67}, {2660, ParamCombo69}, {2661, ParamCombo70},
            {2662, ParamCombo71}, {2663, ParamCombo72}, {2664, ParamCombo73}, {3825, ParamCombo75}, {4250, CbbxP80}}
            If Not ValidateCbBx(kv.Key, kv.Value) Then Return False
        Next
        For Each kv As KeyValuePair(Of UShort, TextBox) In New Dictionary(Of UShort, TextBox) From {
            {3143, TxtBxP30}, {3807, TxtBxP34}, {518, TxtBxP37}, {3812, TxtBxP42}, {3813, TxtBxP44}, {3814, TxtBxP45},
            {3819, ParamTextBox55}, {3820, ParamTextBox56}, {3821, ParamTextBox57}, {3822, ParamTextBox59},
            {4325, TxtBxP60}, {3127, ParamTextBox62}, {3823, ParamTextBox63}, {3824, ParamTextBox65}}
            If Not ValidateTxtBx(kv.Key, kv.Value) Then Return False
        Next
        ' P47 is entered in minutes while its list limits are in seconds, hence dScale 60.
        If Not ValidateTxtBx(3815, TxtBxP47, dScale:=60) Then Return False
        ' 4215 and 4192 are temperature differences, and 4098 and 4097 are absolute ones.
        If Not ValidateTxtBx(4215, TxtBxP23, True, True) Then Return False
        If Not ValidateTxtBx(4098, TxtBxP24, True) Then Return False
        If Not ValidateTxtBx(4097, TxtBxP25, True) Then Return False
        If Not ValidateTxtBx(4192, TxtBxP26, True, True) Then Return False
        Return True
    End Function

    ''' <summary>
    ''' Runs the cross-checks of the parameters. False when the user declined a correction.
    ''' </summary>
    Private Function check_Paras() As Boolean
        Dim rv As Boolean = True
        ' Each of the five combos P69 to P73 goes through all five checks. rv turns False on any
        ' failure, but the loop continues, so every check runs.
        For Each kv As KeyValuePair(Of String, ComboBox) In New Dictionary(Of String, ComboBox) From {
            {"P69", ParamCombo69}, {"P70", ParamCombo70}, {"P71", ParamCombo71}, {"P72", ParamCombo72}, {"P73", ParamCombo73}}
            If Not check_P10(kv.Value, kv.Key) Then rv = False
            If Not check_P12(kv.Value, kv.Key) Then rv = False
            If Not check_P13(kv.Value, kv.Key) Then rv = False
            If Not check_P15(kv.Value, kv.Key) Then rv = False
            If Not check_P35(kv.Value, kv.Key) Then rv = False
        Next
        ' These three run for their effects on the dialog, and their outcome does not change the
        ' result.
        P32_changed()
        check_p38()
        Check_P75()
        Return rv
    End Function
#End Region

#Region "Statistik lesen"
    ''' <summary>
    ''' sText lets the caller choose what the fields show, and the read clears them to "".
    ''' </summary>
    Private Sub ClearUserStat(sText As String)
        For Each o As Control In PanelUserErrors1.Controls
            If TypeOf o Is TextBox Then o.Text = sText
        Next
        For Each o As Control In GrpBxUserCounter1.Controls
            If TypeOf o Is TextBox Then o.Text = sText
        Next
    End Sub

    Private Sub BtnReadUserStat_Click(sender As Object, e As EventArgs) Handles BtnReadUserStat.Click
        If DataRW(RWUserStat) Then Exit Sub
        ClearUserStat("")
        If Not myDevice.StartReadCompleteUserStat() Then Exit Sub
        ' Two flags are set: one for the statistics job and one for the counter stream. Both stay
        ' unset if the read cannot start.
        DataRW(RWUserStat) = True
        DataRW(StreamCustomCounter) = True
        TimerK5.Enabled = True
    End Sub

    Private Sub ClearStat()
        For Each o As Control In PanelErrors1.Controls
            If TypeOf o Is TextBox Then o.Text = ""
        Next
        For Each o As Control In GrpBxCounter1.Controls
            If TypeOf o Is TextBox Then o.Text = ""
        Next
    End Sub

    Private Sub BtnReadStat_Click(sender As Object, e As EventArgs) Handles BtnReadStat.Click
        If DataRW(RWStat) Then Exit Sub
        ClearStat()
        If Not myDevice.StartReadCompleteRalravioStat() Then Exit Sub
        ' This sets the same pair of flags as the user statistics, here for the device statistics
        ' and their counter stream.
        DataRW(RWStat) = True
        DataRW(StreamRalravioCounter) = True
        TimerK5.Enabled = True
    End Sub

    Private Sub ClearHistory()
        For Each o As Control In GrpBxHistorie.Controls
            ' History boxes show "--" rather than staying empty.
            If TypeOf o Is TextBox Then o.Text = "--"
        Next
    End Sub

    Private Sub BtnReadHistorie_Click(sender As Object, e As EventArgs) Handles BtnReadHistorie.Click
        If DataRW(RWHist) Then Exit Sub
        ClearHistory()
        myDevice.StartReadHistory()
        DataRW(RWHist) = True
        ' Each job started from this form switches TimerK5 on.
        TimerK5.Enabled = True
    End Sub
#End Region
End Class
