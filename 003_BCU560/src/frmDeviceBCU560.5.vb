' Prepares the BCU560 device form when it loads. It localizes the form, hooks the device's message
' event, and makes sure each list on myDevice exists: process values, parameters, statistics,
' history, power-module counters, customer name, PIN and hardware parameters. Lists are created
' only when Nothing, so a reopened form reuses the device's data, while the InitViewItem
' registrations run again on every load. Project-data and online state decide the next step:
' convert and show the loaded data offline, or start a hardware-parameter read through the button
' handler. It then lays out the process display, resets the read flags and finishes with AddLogic.
Imports PrideToInterfaces
Imports PrideToInterfaces.Types

Partial Public Class frmDeviceBCU560
    Inherits System.Windows.Forms.Form
    Implements iSetLanguage 'Interface

    ''' <summary>
    ''' Load handler. The order matters: language and title first, then the lists and view
    ''' registrations, then the data load or read, and layout last.
    ''' </summary>
    Private Sub frmDevice_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The language is set before FrmTextOrg is captured, so the stored title is the translated
        ' one.
        SetLanguage(Trans.CurrentLanguage)
        FrmTextOrg = Me.Text

        ' The parenthesis check below runs after GetFW, so it tests whatever title GetFW leaves.
        GetFW()

        ' The variant checks further down look for "(BCU565" and "(BCU580" in the title. When the
        ' title has no "(", "()" is appended, and neither of those checks matches.
        If Me.Text.IndexOf("(") < 0 Then
            Me.Text = Me.Text & "()"
        End If

        ' Device messages go to ReceiveMyMessage for as long as this form is open.
        AddHandler myDevice.SendMyMessage, AddressOf ReceiveMyMessage
        If (IsNothing(myDevice.K1Data)) Then myDevice.K1Data = New clsDeviceBCU560.clsK1Data

        ' K1 data is marked invalid on every load, even when the object is reused, so values from
        ' an earlier session count as stale until new data arrives.
        myDevice.K1Data.DataValid = False
        ' The process-value list is built only once per device, with keys 1 to 9. ArrangeEdits
        ' sits inside the If, so controls are created in GrpBxValues only when the list is new.
        If (IsNothing(myDevice.ProcessEdit)) Then
            myDevice.ProcessEdit = New clsDeviceBCU560.clsListEditVisuItems
            myDevice.ProcessEdit.AddItem(1, "Netzspannung")
            myDevice.ProcessEdit.AddItem(2, "Restlaufzeit TC")
            myDevice.ProcessEdit.AddItem(3, "Restlaufzeit")
            myDevice.ProcessEdit.AddItem(4, "COM Access")
            myDevice.ProcessEdit.AddItem(5, "Flammenstrom 1")
            myDevice.ProcessEdit.AddItem(6, "Flammenstrom 2")
            myDevice.ProcessEdit.AddItem(7, "Eingang Bus 0")
            myDevice.ProcessEdit.AddItem(8, "Eingang Bus 1")
            myDevice.ProcessEdit.AddItem(9, "Ausgang Bus 0")

            ArrangeEdits(myDevice.ProcessEdit, GrpBxValues)
        End If
        SetProcessValueDisplay()

        ' Combo-box parameters use Items.Count - 1 as their upper limit, so the allowed range
        ' follows the combo's entries; for example, a combo with 3 entries allows 0 to 2.
        If (IsNothing(myDevice.K5Paras)) Then myDevice.Init_ListInfonumbers(myDevice.K5Paras, clsDeviceBCU560.AnzParas, clsDeviceBCU560.Listtag.Paras)
        myDevice.K5Paras.InitViewItem(40, 4249, 2, 1, 0, 0, cbbxP78.Items.Count - 1, 4, 0)
        myDevice.K5Paras.InitViewItem(41, 3122, 2, 1, 0, 0, CbbxP79.Items.Count - 1, 4, 0)

        'Sheet 0
        myDevice.K5Paras.InitViewItem(1, 4246, 0, 1, 0, 0, CbbxP04.Items.Count - 1, 4, 0)

        'Sheet 1
        myDevice.K5Paras.InitViewItem(0, 3110, 2, 1, 0, 2, 20, 4, 0)
        ' The tooltip text comes from getLimitString for the number just registered, so each
        ' SetToolTip must follow its InitViewItem call.
        ToolTipFCU.SetToolTip(TxtBxP01, myDevice.K5Paras.getLimitString(3110))
        myDevice.K5Paras.InitViewItem(0, 3111, 2, 1, 0, 2, 20, 4, 0)
        ToolTipFCU.SetToolTip(TxtBxP02, myDevice.K5Paras.getLimitString(3111))

        myDevice.K5Paras.InitViewItem(2, 3116, 0, 1, -1, 0, CbbxP07.Items.Count - 1, 4, 0)
        myDevice.K5Paras.InitViewItem(2, 3117, 0, 1, -1, 0, CbBxP08.Items.Count - 1, 4, 0)

        'Sheet 2
        myDevice.K5Paras.InitViewItem(5, 3128, 2, 0.1, 0, 2, 10, 4, 0)
        ToolTipFCU.SetToolTip(TxtBxP94, myDevice.K5Paras.getLimitString(3128))
        myDevice.K5Paras.InitViewItem(6, 3129, 2, 0.1, 0, 0, 20, 4, 0)
        ToolTipFCU.SetToolTip(TxtBxP95, myDevice.K5Paras.getLimitString(3129))
        myDevice.K5Paras.InitViewItem(7, 3130, 2, 0.1, 0, 2, 10, 4, 0)
        ToolTipFCU.SetToolTip(TxtBxP96, myDevice.K5Paras.getLimitString(3130))
        myDevice.K5Paras.InitViewItem(8, 3131, 2, 0.1, 0, 0, 20, 4, 0)
        ToolTipFCU.SetToolTip(TxtBxP97, myDevice.K5Paras.getLimitString(3131))
        myDevice.K5Paras.InitViewItem(13, 3139, 2, 1, 0, 0, CbbxP06.Items.Count - 1, 4, 0)
        myDevice.K5Paras.InitViewItem(3, 3118, 0, 1, 0, 0, cbbxP09.Items.Count - 1, 4, 0)

        myDevice.K5Paras.InitViewItem(13, 3802, 2, 0.1, -1, 0, CbbxP19.Items.Count - 1, 4, 0)

        'Sheet 3
        myDevice.K5Paras.InitViewItem(12, 3800, 0, 1, 0, 0, CbbxP15.Items.Count - 1, 4, 0)
        myDevice.K5Paras.InitViewItem(12, 3114, 0, 1, 0, 0, CbbxP16.Items.Count - 1, 4, 0)
        myDevice.K5Paras.InitViewItem(14, 4327, 2, 0.1, 0, 0, 250, 4, 0)
        ToolTipFCU.SetToolTip(TxtBxP28, myDevice.K5Paras.getLimitString(4327))

        'Sheet 4
        myDevice.K5Paras.InitViewItem(17, 3807, 2, 0.1, 0, 0, 6000, 4, 0)
        ToolTipFCU.SetToolTip(TxtBxP34, myDevice.K5Paras.getLimitString(3807))
        myDevice.K5Paras.InitViewItem(18, 3808, 0, 1, 0, 0, CbbxP35.Items.Count - 1, 4, 0)
        myDevice.K5Paras.InitViewItem(19, 3143, 2, 0.1, 0, 0, 250, 4, 0)
        ToolTipFCU.SetToolTip(TxtBxP36, myDevice.K5Paras.getLimitString(3143))
        myDevice.K5Paras.InitViewItem(19, 3144, 2, 0.1, 0, 0, 3, 4, 0)
        ToolTipFCU.SetToolTip(TxtBxP39, myDevice.K5Paras.getLimitString(3144))
        myDevice.K5Paras.InitViewItem(21, 3810, 0, 1, 0, 0, CbbxP40.Items.Count - 1, 4, 0)
        myDevice.K5Paras.InitViewItem(22, 3811, 0, 1, 0, 0, CbbxP41.Items.Count - 1, 4, 0)
        myDevice.K5Paras.InitViewItem(23, 3812, 2, 0.1, 0, 0, 250, 4, 0)
        myDevice.K5Paras.InitViewItem(24, 3142, 2, 1, 0, 0, 10, 4, 0)
        myDevice.K5Paras.InitViewItem(25, 3813, 2, 0.1, 0, 0, 250, 4, 0)
        ' Both tooltips are set after 3812 and 3813 have been registered, keeping the rule that
        ' the limits must exist before the tooltip is read.
        ToolTipFCU.SetToolTip(TxtBxP42, myDevice.K5Paras.getLimitString(3812))
        ToolTipFCU.SetToolTip(TxtBxP44, myDevice.K5Paras.getLimitString(3813))

        ' For a BCU565 title, two entries starting at index 3 are removed; the second RemoveAt(3)
        ' takes what was index 4. Entries A to F leave A, B, C, F. The combo needs at least five
        ' entries, or RemoveAt throws. This must run before the InitViewItem for 3136, so its
        ' upper limit uses the reduced count.
        If Me.Text.Contains("(BCU565") Then
            CbBxP48.Items.RemoveAt(3)
            CbBxP48.Items.RemoveAt(3)
        End If
        myDevice.K5Paras.InitViewItem(21, 3136, 0, 1, 0, 0, CbBxP48.Items.Count - 1, 4, 0)
        myDevice.K5Paras.InitViewItem(22, 3137, 0, 1, 0, 0, CbbxP49.Items.Count - 1, 4, 0)
        myDevice.K5Paras.InitViewItem(22, 4354, 0, 1, 0, 0, CbbxP50.Items.Count - 1, 4, 0)

        'Sheet 5
        myDevice.K5Paras.InitViewItem(26, 3816, 0, 1, 0, 0, CbbxP51.Items.Count - 1, 4, 0)
        myDevice.K5Paras.InitViewItem(27, 4248, 0, 1, -2, 0, CbbxP52.Items.Count - 1, 4, 0)
        myDevice.K5Paras.InitViewItem(28, 3820, 2, 0.1, 0, 3, 3600, 4, 0)
        myDevice.K5Paras.InitViewItem(29, 3822, 0, 0.1, 0, 2, 25, 4, 0)
        ToolTipFCU.SetToolTip(TxtBxP56, myDevice.K5Paras.getLimitString(3820))
        ToolTipFCU.SetToolTip(TxtBxP59, myDevice.K5Paras.getLimitString(3822))
        myDevice.K5Paras.InitViewItem(30, 3126, 2, 0.1, 0, 0, 250, 4, 0)
        ToolTipFCU.SetToolTip(TxtBxP61, myDevice.K5Paras.getLimitString(3126))
        myDevice.K5Paras.InitViewItem(31, 3127, 2, 0.1, 0, 0, 3600, 4, 0)
        ToolTipFCU.SetToolTip(TxtBxP62, myDevice.K5Paras.getLimitString(3127))
        myDevice.K5Paras.InitViewItem(33, 4328, 0, 1, 0, 0, CbBxP64.Items.Count - 1, 4, 0)
        myDevice.K5Paras.InitViewItem(33, 3140, 0, 1, 0, 0, CbbxP67.Items.Count - 1, 4, 0)
        myDevice.K5Paras.InitViewItem(33, 2665, 0, 1, 0, 0, CbBxP68.Items.Count - 1, 4, 0)
        myDevice.K5Paras.InitViewItem(34, 2660, 0, 1, 0, 0, CbbxP69.Items.Count - 1, 4, 0)
        myDevice.K5Paras.InitViewItem(35, 2661, 0, 1, 0, 0, CbbxP70.Items.Count - 1, 4, 0)
        myDevice.K5Paras.InitViewItem(36, 2662, 0, 1, 0, 0, CbbxP71.Items.Count - 1, 4, 0)
        myDevice.K5Paras.InitViewItem(37, 2663, 0, 1, 0, 0, CbbxP72.Items.Count - 1, 4, 0)
        myDevice.K5Paras.InitViewItem(38, 2664, 0, 1, 0, 0, CbbxP73.Items.Count - 1, 4, 0)
        myDevice.K5Paras.InitViewItem(42, 4250, 0, 1, 0, 0, CbbxP80.Items.Count - 1, 4, 0)


        myDevice.K5Paras.InitViewItem(39, 3825, 0, 1, 0, 0, CbbxP75.Items.Count - 1, 4, 0)

        ' Loaded project data resets the parameter progress bar, which may still hold a value from
        ' an earlier read.
        If myDevice.K5Paras.ProjectdataLoaded Then ProgBarParas.Value = 0

        ' The statistic and counter edit lists start empty, and their K5 lists are created with
        ' zero entries.
        If (IsNothing(myDevice.RalravioStatEdit)) Then myDevice.RalravioStatEdit = New clsDeviceBCU560.clsListEditVisuItems
        If (IsNothing(myDevice.RalravioCounterEdit)) Then myDevice.RalravioCounterEdit = New clsDeviceBCU560.clsListEditVisuItems
        If (IsNothing(myDevice.K5Stat)) Then myDevice.Init_ListInfonumbers(myDevice.K5Stat, 0, clsDeviceBCU560.Listtag.Stat)
        If (IsNothing(myDevice.K5StatCounter)) Then myDevice.Init_ListInfonumbers(myDevice.K5StatCounter, 0, clsDeviceBCU560.Listtag.StatCounter)

        If (IsNothing(myDevice.UserStatEdit)) Then myDevice.UserStatEdit = New clsDeviceBCU560.clsListEditVisuItems
        If (IsNothing(myDevice.UserCounterEdit)) Then myDevice.UserCounterEdit = New clsDeviceBCU560.clsListEditVisuItems
        If (IsNothing(myDevice.K5UserStat)) Then myDevice.Init_ListInfonumbers(myDevice.K5UserStat, 0, clsDeviceBCU560.Listtag.UserStat)
        If (IsNothing(myDevice.K5UserCounter)) Then myDevice.Init_ListInfonumbers(myDevice.K5UserCounter, 0, clsDeviceBCU560.Listtag.UserCounter)

        ' Both history entries get the full 16-bit range (0 to 65535).
        If (IsNothing(myDevice.K5History)) Then myDevice.Init_ListInfonumbers(myDevice.K5History, clsDeviceBCU560.AnzHistory, clsDeviceBCU560.Listtag.History)
        myDevice.K5History.InitViewItem(0, 3458, 2, 1, 0, 0, 65535, 5, 0)
        myDevice.K5History.InitViewItem(1, 3459, 2, 1, 0, 0, 65535, 5, 0)

        ' Each power-module counter takes two consecutive numbers: the first carries the label,
        ' the second has an empty label. The V4 pair is added only for hardware variant "580", and
        ' the Regelfreigabe pair is left out for "565".
        If (IsNothing(myDevice.PowerModulCounterEdit)) Then
            myDevice.PowerModulCounterEdit = New clsDeviceBCU560.clsListEditVisuItems
            myDevice.PowerModulCounterEdit.AddItem(3896, "[n] Gasventil V1")
            myDevice.PowerModulCounterEdit.AddItem(3897, "")
            myDevice.PowerModulCounterEdit.AddItem(3898, "[n] Gasventil V2")
            myDevice.PowerModulCounterEdit.AddItem(3899, "")
            myDevice.PowerModulCounterEdit.AddItem(3900, "[n] Gasventil V3")
            myDevice.PowerModulCounterEdit.AddItem(3901, "")
            If myDevice.Identification.HWVariante.Contains("580") Then
                myDevice.PowerModulCounterEdit.AddItem(4255, "[n] Gasventil V4")
                myDevice.PowerModulCounterEdit.AddItem(4256, "")
            End If
            myDevice.PowerModulCounterEdit.AddItem(4348, "[n] Bereit/ nicht Störung")
            myDevice.PowerModulCounterEdit.AddItem(4349, "")
            myDevice.PowerModulCounterEdit.AddItem(3924, "[n] Betrieb")
            myDevice.PowerModulCounterEdit.AddItem(3925, "")
            If Not myDevice.Identification.HWVariante.Contains("565") Then
                myDevice.PowerModulCounterEdit.AddItem(3908, "[n] Regelfreigabe")
                myDevice.PowerModulCounterEdit.AddItem(3909, "")
            End If
            myDevice.PowerModulCounterEdit.AddItem(3914, "[n] Max. Leistung")
            myDevice.PowerModulCounterEdit.AddItem(3915, "")
            myDevice.PowerModulCounterEdit.AddItem(3916, "[n] Min. Leistung")
            myDevice.PowerModulCounterEdit.AddItem(3917, "")
            myDevice.PowerModulCounterEdit.AddItem(3918, "[n] Zündleistung")
            myDevice.PowerModulCounterEdit.AddItem(3919, "")

        End If
        ' The list size is derived from the edit list's count, so the variant checks above also
        ' size this list. It is sized only when created, from the edit list as first built.
        If (IsNothing(myDevice.K5PowerModulStat)) Then myDevice.Init_ListInfonumbers(myDevice.K5PowerModulStat, myDevice.PowerModulCounterEdit.GetAnz - 1, clsDeviceBCU560.Listtag.PowerStat)
        ' The registrations repeat the same variant conditions as the edit list above, so both
        ' cover the same numbers, for example 3896 to 3901 for V1 to V3. Changing one block
        ' requires the same change in the other.
        For index = 0 To 5
            myDevice.K5PowerModulStat.InitViewItem(index, 3896 + index, 2, 1, 0, 0, 65535, 5, 0)
        Next
        ' The V4 numbers 4255 and 4256 are registered only for "580", matching the edit list.
        If myDevice.Identification.HWVariante.Contains("580") Then
            For index = 0 To 1
                myDevice.K5PowerModulStat.InitViewItem(index, 4255 + index, 2, 1, 0, 0, 65535, 5, 0)
            Next
        End If
        For index = 0 To 1
            myDevice.K5PowerModulStat.InitViewItem(index, 4348 + index, 2, 1, 0, 0, 65535, 5, 0)
        Next
        For index = 0 To 1
            myDevice.K5PowerModulStat.InitViewItem(index, 3924 + index, 2, 1, 0, 0, 65535, 5, 0)
        Next
        ' For "565", 3908 and 3909 are skipped here, as they are in the edit list.
        If Not myDevice.Identification.HWVariante.Contains("565") Then
            For index = 0 To 1
                myDevice.K5PowerModulStat.InitViewItem(index, 3908 + index, 2, 1, 0, 0, 65535, 5, 0)
            Next
        End If
        For index = 0 To 5
            myDevice.K5PowerModulStat.InitViewItem(index, 3914 + index, 2, 1, 0, 0, 65535, 5, 0)
        Next
        ' The power-module edits are arranged on every load, not only when the list is first
        ' built.
        ArrangeEdits(myDevice.PowerModulCounterEdit, GrpBxPowerModul)

        If (IsNothing(myDevice.K5KundenName)) Then myDevice.Init_ListInfonumbers(myDevice.K5KundenName, clsDeviceBCU560.AnzKundenName, clsDeviceBCU560.Listtag.KdName)
        ' The customer-name entries take consecutive numbers from 3886, one for each of
        ' AnzKundenName entries.
        For index = 0 To clsDeviceBCU560.AnzKundenName - 1
            myDevice.K5KundenName.InitViewItem(index, 3886 + index, 2, 1, 0, 0, 65535, 5, 0)
        Next

        If (IsNothing(myDevice.K5PIN)) Then myDevice.Init_ListInfonumbers(myDevice.K5PIN, 1, clsDeviceBCU560.Listtag.PIN)
        ' The PIN is a single entry limited to 0 to 9999.
        myDevice.K5PIN.InitViewItem(0, 3154, 2, 1, 0, 0, 9999, 4, 0)

        If (IsNothing(myDevice.K5HWParas)) Then myDevice.Init_ListInfonumbers(myDevice.K5HWParas, clsDeviceBCU560.AnzHWParas, clsDeviceBCU560.Listtag.HWParas)
        myDevice.K5HWParas.InitViewItem(0, 3167, 2, 1, 0, 0, 1000, 4, 0)
        ' Hardware parameters 1 to 6 are combo-bound like the parameters above, with their upper
        ' limit taken from each combo's entry count.
        myDevice.K5HWParas.InitViewItem(1, 3176, 0, 1, 0, 0, CbBxHWPara2.Items.Count - 1, 4, 0)
        myDevice.K5HWParas.InitViewItem(2, 3826, 0, 1, 0, 0, CbBxHWPara3.Items.Count - 1, 4, 0)
        myDevice.K5HWParas.InitViewItem(3, 3827, 0, 1, 0, 0, CbBxHWPara4.Items.Count - 1, 4, 0)
        myDevice.K5HWParas.InitViewItem(4, 3828, 0, 1, 0, 0, CbBxHWPara5.Items.Count - 1, 4, 0)
        myDevice.K5HWParas.InitViewItem(5, 4265, 0, 1, 0, 0, CbBxHWPara6.Items.Count - 1, 4, 0)
        myDevice.K5HWParas.InitViewItem(6, 3165, 0, 1, 0, 0, CbBxHWPara7.Items.Count - 1, 4, 0)
        myDevice.K5HWParas.InitViewItem(7, 3166, 0, 1, 0, 0, 255, 4, 0)

        ' "And" here is a non-short-circuit Boolean And, so both flags are read. The result is
        ' True only when both the hardware parameters and the parameters came from project data.
        Dim bHWParasLoaded As Boolean = (myDevice.K5HWParas.ProjectdataLoaded And myDevice.K5Paras.ProjectdataLoaded)

        If bHWParasLoaded Then
            ' Offline with project data, each list is converted from the loaded data and then
            ' displayed; nothing is read from the device.
            If Not myDevice.Identification.BeOnline Then

                myDevice.ConvertLoadedData(myDevice.K5HWParas)
                myDevice.ConvertLoadedData(myDevice.K5Paras)
                myDevice.ConvertLoadedData(myDevice.K5KundenName)
                myDevice.ConvertLoadedData(myDevice.K5History)
                myDevice.ConvertLoadedData(myDevice.K5PIN)
                myDevice.ConvertLoadedData(myDevice.K5Stat)
                myDevice.ConvertLoadedData(myDevice.K5StatCounter)
                myDevice.ConvertLoadedData(myDevice.K5UserStat)
                myDevice.ConvertLoadedData(myDevice.K5UserCounter)
                myDevice.ConvertLoadedData(myDevice.K5PowerModulStat)
                ShowHWParas()
                DisplayVariantParameters()
                ProgBarParas.Value = 0
            Else

                ' Online, the counters are shown and the statistics cleared. The read is then
                ' started by calling the read button's Click handler directly.
                ShowUserCounter()
                ClearUserStat("")
                ShowStatCounter()
                ClearStat()
                BtnReadHWParas_Click(Me, e)
            End If
            ' Calling the tab handler refreshes whichever tab is selected, once loading or reading
            ' has started.
            TC_SelectedIndexChanged(Me, e)
        Else
            ' Without project data, only an online device triggers a read. Offline, nothing is
            ' loaded or shown here.
            If myDevice.Identification.BeOnline Then
                BtnReadHWParas_Click(Me, e)
                TC_SelectedIndexChanged(Me, e)
            End If
        End If
        ' The timeout counter starts from zero for this form instance.
        iCountTimeout = 0

        DynamicTabs()

        ' The progress bar is hidden and reset after any read or conversion started above.
        ProgBarParas.Visible = False
        ProgBarParas.Value = 0
        GrpBxProcess.Visible = False
        ' The picture boxes are visible exactly when the process group box is not;
        ' PictureBox1.Visible then chooses between the two layouts below.
        PictureBox1.Visible = Not GrpBxProcess.Visible
        PictureBox2.Visible = Not GrpBxProcess.Visible
        GrpBxProcess.Location = PictureBox1.Location
        If PictureBox1.Visible Then
            PictureBox1.SizeMode = PictureBoxSizeMode.StretchImage
            PictureBox2.Location = PictureBox1.Location
            PictureBox2.Size = PictureBox1.Size
            ' PictureBox2 covers PictureBox1 with the same image, size and position. The controls
            ' below are moved into PictureBox2 so they draw on top of the image at fixed pixel
            ' positions.
            PictureBox2.Image = PictureBox1.Image

            TxtBxFlammenstrom.Parent = PictureBox2
            TxtBxFlammenstrom.Location = New System.Drawing.Point(355, 70)
            TxtBxFlammenstrom.Size = New System.Drawing.Size(86, 20)

            TxtBxFlammenstrom2.Parent = PictureBox2
            TxtBxFlammenstrom2.Location = New System.Drawing.Point(355, 155)
            TxtBxFlammenstrom2.Size = New System.Drawing.Size(86, 20)
            ' The second flame-current box is shown only when the title names a BCU580.
            TxtBxFlammenstrom2.Visible = Me.Text.Contains("(BCU580")

            RTBxAnzeige.Parent = PictureBox2
            RTBxAnzeige.Location = New System.Drawing.Point(510, 200)
            RTBxAnzeige.Size = New Size(60, 43)

            TxtBxGeraeteStatus.Parent = PictureBox2
            TxtBxGeraeteStatus.Location = New System.Drawing.Point(275, 200)
            TxtBxGeraeteStatus.Size = New System.Drawing.Size(220, 20)

            TxtBxBetriebsStatus.Parent = PictureBox2
            TxtBxBetriebsStatus.Location = New System.Drawing.Point(275, 226)
            TxtBxBetriebsStatus.Size = New System.Drawing.Size(220, 20)

            TxtBxFCode.Parent = PictureBox2
            TxtBxFCode.Location = New System.Drawing.Point(275, 255)
            TxtBxFCode.Size = New System.Drawing.Size(300, 20)

            TxtBxWCode.Parent = PictureBox2
            TxtBxWCode.Location = New System.Drawing.Point(275, 282)
            TxtBxWCode.Size = New System.Drawing.Size(300, 20)
            ' Here the location is set before the parent. LblRestlaufzeit only gets a new location
            ' and keeps its original parent.
            TxtBxRestlaufzeit.Location = New System.Drawing.Point(275, 315)
            TxtBxRestlaufzeit.Parent = PictureBox2
            TxtBxRestlaufzeit.Size = New System.Drawing.Size(86, 20)
            LblRestlaufzeit.Location = New System.Drawing.Point(370, 320)

            TxtBxProcessP69.Parent = PictureBox2
            TxtBxProcessP69.Location = New System.Drawing.Point(251, 421)
            TxtBxProcessP69.Size = New System.Drawing.Size(334, 20)
            TxtBxProcessP70.Parent = PictureBox2
            TxtBxProcessP70.Location = New System.Drawing.Point(251, 444)
            TxtBxProcessP70.Size = New System.Drawing.Size(334, 20)
            TxtBxProcessP71.Parent = PictureBox2
            TxtBxProcessP71.Location = New System.Drawing.Point(251, 466)
            TxtBxProcessP71.Size = New System.Drawing.Size(334, 20)
            TxtBxProcessP72.Parent = PictureBox2
            TxtBxProcessP72.Location = New System.Drawing.Point(251, 489)
            TxtBxProcessP72.Size = New System.Drawing.Size(334, 20)
            TxtBxProcessP73.Parent = PictureBox2
            TxtBxProcessP73.Location = New System.Drawing.Point(251, 512)
            TxtBxProcessP73.Size = New System.Drawing.Size(334, 20)

            ' x0 is the shared left edge for the checkboxes; the purge checkbox sits 28 pixels
            ' further left.
            Dim x0 As Integer = 275

            ChckBxStartHB.Parent = PictureBox2
            ChckBxStartHB.Location = New System.Drawing.Point(x0, 25)
            ' Each checkbox gets the window background colour while it sits on the image.
            ChckBxStartHB.BackColor = SystemColors.Window
            ChckBxVentilationHB.Parent = PictureBox2
            ChckBxVentilationHB.Location = New System.Drawing.Point(x0, 48)
            ChckBxVentilationHB.BackColor = SystemColors.Window
            ChckBxResetHB.Parent = PictureBox2
            ChckBxResetHB.Location = New System.Drawing.Point(x0, 70)
            ChckBxResetHB.BackColor = SystemColors.Window
            ChckBxStart2HB.Parent = PictureBox2
            ChckBxStart2HB.Location = New System.Drawing.Point(x0, 90)
            ChckBxStart2HB.BackColor = SystemColors.Window
            ChckBxMenoxHB.Parent = PictureBox2
            ChckBxMenoxHB.Location = New System.Drawing.Point(x0, 110)
            ChckBxMenoxHB.BackColor = SystemColors.Window
            ChckBxBusOpenHB.Parent = PictureBox2
            ChckBxBusOpenHB.Location = New System.Drawing.Point(x0, 145)
            ChckBxBusOpenHB.BackColor = SystemColors.Window
            ChckBxBusCloseHB.Parent = PictureBox2
            ChckBxBusCloseHB.Location = New System.Drawing.Point(x0, 168)
            ChckBxBusCloseHB.BackColor = SystemColors.Window
            ChckBxPurgeHB.Parent = PictureBox2
            ChckBxPurgeHB.Location = New System.Drawing.Point(x0 - 28, 360)
            ChckBxPurgeHB.BackColor = SystemColors.Window

        Else

            ' In the group-box layout, each text box goes 3 pixels above its label, at a shared
            ' left edge: the label's left plus the label's width. TxtBxBetriebsStatus must be
            ' placed first, because the others copy its Left.
            TxtBxBetriebsStatus.Parent = GrpBxProcess
            TxtBxBetriebsStatus.Location = LblBetriebsStatus.Location
            TxtBxBetriebsStatus.Top = LblBetriebsStatus.Top - 3
            TxtBxBetriebsStatus.Left = TxtBxBetriebsStatus.Left + LblBetriebsStatus.Width
            TxtBxGeraeteStatus.Parent = GrpBxProcess
            TxtBxGeraeteStatus.Location = LblGeraeteStatus.Location
            TxtBxGeraeteStatus.Top = LblGeraeteStatus.Top - 3
            TxtBxGeraeteStatus.Left = TxtBxBetriebsStatus.Left
            TxtBxFCode.Parent = GrpBxProcess
            TxtBxFCode.Location = LblError.Location
            TxtBxFCode.Top = LblError.Top - 3
            TxtBxFCode.Left = TxtBxBetriebsStatus.Left
            TxtBxWCode.Parent = GrpBxProcess
            TxtBxWCode.Location = LblWCode.Location
            TxtBxWCode.Top = LblWCode.Top - 3
            TxtBxWCode.Left = TxtBxBetriebsStatus.Left
            ' The HB mode and step fields are aligned to the device-status and operating-status
            ' rows.
            LblHBModus.Top = LblGeraeteStatus.Top
            TxtBxHBModus.Top = TxtBxGeraeteStatus.Top
            LblHBStep.Top = LblBetriebsStatus.Top
            TxtBxHBStep.Top = TxtBxBetriebsStatus.Top
            RTBxAnzeige.Parent = GrpBxProcess
        End If
        ' Without project data every read flag is cleared. Online with project data, flags 8 and 7
        ' are set according to whether the user-counter and statistic-counter lists hold entries.
        If Not bHWParasLoaded Then
            For index = 0 To aDataRead.Length - 1
                aDataRead(index) = False
            Next
        Else
            If myDevice.Identification.BeOnline Then
                aDataRead(8) = (myDevice.K5UserCounter.getanz() > 0)
                aDataRead(7) = (myDevice.K5StatCounter.getanz() > 0)
            End If
        End If
        ' AddLogic runs last, after all lists, data and layout are in place.
        AddLogic()

    End Sub

    ''' <summary>
    ''' Shows the current form width and height in two labels; the Integers are converted to text
    ''' implicitly.
    ''' </summary>
    Private Sub frmBCU500_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        Label4.Text = Me.Width
        Label5.Text = Me.Height
    End Sub


End Class
