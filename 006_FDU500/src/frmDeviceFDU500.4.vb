' Loads and lays out the FDU500 device form: the load handler prepares the device's data lists,
' then either converts stored project data or reads from the connected device, and the resize
' handlers arrange the statistics tab pages. Every list on myDevice is created only while it is
' still Nothing, so data already held by the device object survives a reopened form. Parameter
' lists are handed to setInfoNrData by area once they exist. The Feature list is created,
' registered, converted and bound only when the firmware string lacks one specific identifier.
' Both statistics resize handlers share PanelOffset and the same three-row, two-column arithmetic,
' and then place edit items through ArrangeEdits.
Imports System.Threading
Imports PrideToInterfaces.Types
Imports PrideToInterfaces

Partial Public Class frmDeviceFDU500
    Inherits System.Windows.Forms.Form
    Implements PrideToInterfaces.iSetLanguage

    ''' <summary>
    ''' Order matters in this handler: the lists must exist before setInfoNrData, ConvertLoadedData
    ''' and setControl use them, and the message handler is attached before any read is started.
    ''' </summary>
    Private Sub frmDevice_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SetLanguage(Trans.CurrentLanguage)
        ' The untranslated title is kept in FrmTextOrg before anything appends to Me.Text.
        FrmTextOrg = Me.Text
        GetFW()

        ' Clears every read/write request flag, so no transfer is pending from an earlier session.
        For i = 0 To DataRW.Length - 1
            DataRW(i) = False
        Next
        myDevice.isProcessStarted = False
        ' Appends an empty "()" only when the title has no opening parenthesis yet, so reopening
        ' never adds a second pair.
        If Me.Text.IndexOf("(") < 0 Then
            Me.Text = Me.Text & "()"
        End If
        ' Attaches ReceiveMyMessage to the device's message event so that messages raised by the
        ' reads below reach the form.
        AddHandler myDevice.SendMyMessage, New EventHandler(Of messageEventArgs)(AddressOf ReceiveMyMessage)
        If IsNothing(myDevice.K1Data) Then
            myDevice.K1Data = New clsDeviceFDU500.clsK1Data
        End If
        ' The process-value list gets its eight fixed entries, numbered 1 to 8, only when it is
        ' first created; SetProcessValueDisplay then works from that list.
        If IsNothing(myDevice.ProcessEdit) Then
            myDevice.ProcessEdit = New clsDeviceFDU500.clsListEditVisuItems
            myDevice.ProcessEdit.AddItem(1, "Netzspannung")
            myDevice.ProcessEdit.AddItem(2, "Temperatur")
            myDevice.ProcessEdit.AddItem(3, "Restlaufzeit")
            myDevice.ProcessEdit.AddItem(4, "Flammenstrom 1")
            myDevice.ProcessEdit.AddItem(5, "Fehlercode")
            myDevice.ProcessEdit.AddItem(6, "Warnungscode")
            myDevice.ProcessEdit.AddItem(7, "GeraeteStatus")
            myDevice.ProcessEdit.AddItem(8, "BetriebsStatus")
        End If
        SetProcessValueDisplay()
        ' The second argument of Init_ListInfonumbers differs per list (2, 1, 10, 0, 11, 3) and is
        ' passed as written.
        If IsNothing(myDevice.K5Paras) Then
            myDevice.K5Paras = New clsDeviceFDU500.clsListInfonumbers
            myDevice.Init_ListInfonumbers(myDevice.K5Paras, 2, clsDeviceFDU500.Listtag.Paras)
        End If
        If IsNothing(myDevice.K5InterfaceParas) Then
            myDevice.K5InterfaceParas = New clsDeviceFDU500.clsListInfonumbers
            myDevice.Init_ListInfonumbers(myDevice.K5InterfaceParas, 2, clsDeviceFDU500.Listtag.InterfaceParas)
        End If

        If IsNothing(myDevice.K5NfsParas) Then
            myDevice.K5NfsParas = New clsDeviceFDU500.clsListInfonumbers
            myDevice.Init_ListInfonumbers(myDevice.K5NfsParas, 1, clsDeviceFDU500.Listtag.NfsParas)
        End If

        If IsNothing(myDevice.K5TestBenchParas) Then
            myDevice.K5TestBenchParas = New clsDeviceFDU500.clsListInfonumbers
            myDevice.Init_ListInfonumbers(myDevice.K5TestBenchParas, 10, clsDeviceFDU500.Listtag.TestBenchParas)
        End If


        ' When the firmware string contains this identifier, K5FeatureParas is never created here;
        ' every later use of it sits behind the same test.
        If Not myDevice.Identification.FWString.Contains("2000105114") Then
            If IsNothing(myDevice.K5FeatureParas) Then
                myDevice.K5FeatureParas = New clsDeviceFDU500.clsListInfonumbers
                myDevice.Init_ListInfonumbers(myDevice.K5FeatureParas, 1, clsDeviceFDU500.Listtag.FeatureParas)
            End If
        End If

        ' Registers each parameter list with its parameter area; this follows creation because
        ' setInfoNrData receives the list object itself.
        myDevice.setInfoNrData(e_ParameterArea.APPLICATION_PARAMETER, myDevice.K5Paras)
        myDevice.setInfoNrData(e_ParameterArea.NFS_PARAMETER, myDevice.K5NfsParas)
        myDevice.setInfoNrData(e_ParameterArea.INTERFACE_PARAMETER, myDevice.K5InterfaceParas)
        myDevice.setInfoNrData(e_ParameterArea.TESTBENCH_PARAMETER, myDevice.K5TestBenchParas)
        If Not myDevice.Identification.FWString.Contains("2000105114") Then
            myDevice.setInfoNrData(e_ParameterArea.FEATURE_PARAMETER, myDevice.K5FeatureParas)
        End If

        If IsNothing(myDevice.RalravioStatEdit) Then
            myDevice.RalravioStatEdit = New clsDeviceFDU500.clsListEditVisuItems
        End If
        If IsNothing(myDevice.RalravioCounterEdit) Then
            myDevice.RalravioCounterEdit = New clsDeviceFDU500.clsListEditVisuItems
        End If
        If IsNothing(myDevice.MaxValueEdit) Then
            myDevice.MaxValueEdit = New clsDeviceFDU500.clsListEditVisuItems
        End If
        If IsNothing(myDevice.OutputCounterEdit) Then
            myDevice.OutputCounterEdit = New clsDeviceFDU500.clsListEditVisuItems
        End If
        If IsNothing(myDevice.TimeCntEdit) Then
            myDevice.TimeCntEdit = New clsDeviceFDU500.clsListEditVisuItems
        End If

        ' Here Init_ListInfonumbers receives the still-empty field directly, without a preceding
        ' New.
        If IsNothing(myDevice.K5Stat) Then
            myDevice.Init_ListInfonumbers(myDevice.K5Stat, 0, clsDeviceFDU500.Listtag.Stat)
        End If
        If IsNothing(myDevice.K5StatCounter) Then
            myDevice.Init_ListInfonumbers(myDevice.K5StatCounter, 0, clsDeviceFDU500.Listtag.StatCounter)
        End If

        If IsNothing(myDevice.K5MaxValue) Then
            myDevice.Init_ListInfonumbers(myDevice.K5MaxValue, 0, clsDeviceFDU500.Listtag.MaxValue)
        End If
        If IsNothing(myDevice.K5TimeCnt) Then
            myDevice.Init_ListInfonumbers(myDevice.K5TimeCnt, 0, clsDeviceFDU500.Listtag.TimeCnt)
        End If
        If IsNothing(myDevice.K5OutputCounter) Then
            myDevice.Init_ListInfonumbers(myDevice.K5OutputCounter, 0, clsDeviceFDU500.Listtag.OutputCounter)
        End If

        If IsNothing(myDevice.K5UserMaxValue) Then
            myDevice.Init_ListInfonumbers(myDevice.K5UserMaxValue, 0, clsDeviceFDU500.Listtag.UserMaxValue)
        End If
        If IsNothing(myDevice.K5UserTimeCnt) Then
            myDevice.Init_ListInfonumbers(myDevice.K5UserTimeCnt, 0, clsDeviceFDU500.Listtag.UserTimeCnt)
        End If
        If IsNothing(myDevice.K5UserOutputCounter) Then
            myDevice.Init_ListInfonumbers(myDevice.K5UserOutputCounter, 0, clsDeviceFDU500.Listtag.UserOutputCounter)
        End If

        If IsNothing(myDevice.UserStatEdit) Then
            myDevice.UserStatEdit = New clsDeviceFDU500.clsListEditVisuItems
        End If
        If IsNothing(myDevice.UserCounterEdit) Then
            myDevice.UserCounterEdit = New clsDeviceFDU500.clsListEditVisuItems
        End If
        If IsNothing(myDevice.UserOutputCounterEdit) Then
            myDevice.UserOutputCounterEdit = New clsDeviceFDU500.clsListEditVisuItems
        End If
        If IsNothing(myDevice.UserMaxValueEdit) Then
            myDevice.UserMaxValueEdit = New clsDeviceFDU500.clsListEditVisuItems
        End If
        If IsNothing(myDevice.UserTimeCntEdit) Then
            myDevice.UserTimeCntEdit = New clsDeviceFDU500.clsListEditVisuItems
        End If

        If IsNothing(myDevice.K5UserStat) Then
            myDevice.Init_ListInfonumbers(myDevice.K5UserStat, 0, clsDeviceFDU500.Listtag.UserStat)
        End If
        If IsNothing(myDevice.K5UserCounter) Then
            myDevice.Init_ListInfonumbers(myDevice.K5UserCounter, 0, clsDeviceFDU500.Listtag.UserCounter)
        End If

        If IsNothing(myDevice.K5History) Then
            myDevice.Init_ListInfonumbers(myDevice.K5History, 2, clsDeviceFDU500.Listtag.History)
        End If
        ' The view items of K5History are applied on every load, whether the list was just created
        ' or already existed.
        myDevice.K5History.InitViewItem(0, 3458, clsDeviceFDU500.clsListInfonumbers.GUIElem.CheckBox, 1, 0, 0, 65535, 5, 0, 0)
        myDevice.K5History.InitViewItem(1, 3459, clsDeviceFDU500.clsListInfonumbers.GUIElem.CheckBox, 1, 0, 0, 65535, 5, 0, 0)

        If IsNothing(myDevice.K5KundenName) Then
            myDevice.Init_ListInfonumbers(myDevice.K5KundenName, 11, clsDeviceFDU500.Listtag.KdName)
        End If

        ' Eleven consecutive items, 0 to 10, take info numbers 3886 to 3896: index 0 gives 3886
        ' and index 10 gives 3896.
        For i = 0 To 10
            myDevice.K5KundenName.InitViewItem(i, 3886 + i, clsDeviceFDU500.clsListInfonumbers.GUIElem.CheckBox, 1, 0, 0, 65535, 5, 0, 0)
        Next

        If IsNothing(myDevice.K5PIN) Then
            myDevice.Init_ListInfonumbers(myDevice.K5PIN, 10, clsDeviceFDU500.Listtag.PIN)
        End If

        ' Items 0 to 8 use consecutive info numbers from 5300, item 9 uses 3154, and all ten share
        ' a maximum of 9999 and a width argument of 4.
        myDevice.K5PIN.InitViewItem(0, 5300, clsDeviceFDU500.clsListInfonumbers.GUIElem.CheckBox, 1, 0, 0, 9999, 4, 0, 0)
        myDevice.K5PIN.InitViewItem(1, 5301, clsDeviceFDU500.clsListInfonumbers.GUIElem.CheckBox, 1, 0, 0, 9999, 4, 0, 0)
        myDevice.K5PIN.InitViewItem(2, 5302, clsDeviceFDU500.clsListInfonumbers.GUIElem.CheckBox, 1, 0, 0, 9999, 4, 0, 0)
        myDevice.K5PIN.InitViewItem(3, 5303, clsDeviceFDU500.clsListInfonumbers.GUIElem.CheckBox, 1, 0, 0, 9999, 4, 0, 0)
        myDevice.K5PIN.InitViewItem(4, 5304, clsDeviceFDU500.clsListInfonumbers.GUIElem.CheckBox, 1, 0, 0, 9999, 4, 0, 0)
        myDevice.K5PIN.InitViewItem(5, 5305, clsDeviceFDU500.clsListInfonumbers.GUIElem.CheckBox, 1, 0, 0, 9999, 4, 0, 0)
        myDevice.K5PIN.InitViewItem(6, 5306, clsDeviceFDU500.clsListInfonumbers.GUIElem.CheckBox, 1, 0, 0, 9999, 4, 0, 0)
        myDevice.K5PIN.InitViewItem(7, 5307, clsDeviceFDU500.clsListInfonumbers.GUIElem.CheckBox, 1, 0, 0, 9999, 4, 0, 0)
        myDevice.K5PIN.InitViewItem(8, 5308, clsDeviceFDU500.clsListInfonumbers.GUIElem.CheckBox, 1, 0, 0, 9999, 4, 0, 0)
        myDevice.K5PIN.InitViewItem(9, 3154, clsDeviceFDU500.clsListInfonumbers.GUIElem.CheckBox, 1, 0, 0, 9999, 4, 0, 0)

        If IsNothing(myDevice.K5HWParas) Then
            myDevice.Init_ListInfonumbers(myDevice.K5HWParas, 3, clsDeviceFDU500.Listtag.HWParas)
        End If
        'DSP-Info
        myDevice.K5HWParas.InitViewItem(0, 3167, clsDeviceFDU500.clsListInfonumbers.GUIElem.CheckBox, 1, 0, 0, 1000, 4, 0, 0)
        'Freier Speicherplatz (Bytes)
        myDevice.K5HWParas.InitViewItem(1, 3826, clsDeviceFDU500.clsListInfonumbers.GUIElem.ComboBx, 1, 0, 0, 65535, 4, 0, 0)
        'Freier Systemfehlerspeicher
        myDevice.K5HWParas.InitViewItem(2, 3826, clsDeviceFDU500.clsListInfonumbers.GUIElem.ComboBx, 1, 0, 0, 255, 4, 0, 0)
        'Freier Speicherplatz (Sek)
        myDevice.K5HWParas.InitViewItem(3, 3826, clsDeviceFDU500.clsListInfonumbers.GUIElem.ComboBx, 1, 0, 0, 65535, 4, 0, 0)
        'Hallsensor Wert
        myDevice.K5HWParas.InitViewItem(4, 3166, clsDeviceFDU500.clsListInfonumbers.GUIElem.ComboBx, 1, 0, 0, 255, 4, 0, 0)
        ' Index 2 of aDataRead takes the hardware list's project-data flag; the loop further down
        ' sets every other index to True.
        aDataRead(2) = myDevice.K5HWParas.ProjectdataLoaded

        ' bData is True when at least one of the hardware, application or interface lists (plus
        ' Feature, when that list exists) came with loaded project data.
        Dim bData As Boolean = (myDevice.K5HWParas.ProjectdataLoaded Or myDevice.K5Paras.ProjectdataLoaded Or myDevice.K5InterfaceParas.ProjectdataLoaded)
        If Not myDevice.Identification.FWString.Contains("2000105114") Then
            bData = bData Or myDevice.K5FeatureParas.ProjectdataLoaded
        End If
        If bData Then
            ' Offline with project data: each list with loaded data is converted, and the hardware
            ' list is converted before ShowHWParas is called. Online: the hardware read handler
            ' runs instead.
            If Not myDevice.Identification.BeOnline Then

                If myDevice.K5HWParas.ProjectdataLoaded Then
                    myDevice.ConvertLoadedData(myDevice.K5HWParas)
                    ShowHWParas()
                End If

                If myDevice.K5InterfaceParas.ProjectdataLoaded Then
                    myDevice.ConvertLoadedData(myDevice.K5InterfaceParas)
                End If
                If myDevice.K5Paras.ProjectdataLoaded Then
                    myDevice.ConvertLoadedData(myDevice.K5Paras)
                End If
                If Not myDevice.Identification.FWString.Contains("2000105114") Then
                    If myDevice.K5FeatureParas.ProjectdataLoaded Then
                        myDevice.ConvertLoadedData(myDevice.K5FeatureParas)
                    End If
                End If


                ' These seven lists are converted whenever the offline branch runs, without
                ' checking their own ProjectdataLoaded flags.
                myDevice.ConvertLoadedData(myDevice.K5KundenName)
                myDevice.ConvertLoadedData(myDevice.K5History)
                myDevice.ConvertLoadedData(myDevice.K5PIN)

                myDevice.ConvertLoadedData(myDevice.K5Stat)
                myDevice.ConvertLoadedData(myDevice.K5StatCounter)
                myDevice.ConvertLoadedData(myDevice.K5UserStat)
                myDevice.ConvertLoadedData(myDevice.K5UserCounter)


            Else
                BtnReadHWParas_Click(Me, e)
            End If
            ' The selected-tab handler is called directly so the current tab is refreshed once the
            ' data is ready.
            TC_SelectedIndexChanged(Me, e)
        End If
        ' This block runs whenever the device is online, whether or not project data was loaded,
        ' so reading from the device happens in both cases.
        If myDevice.Identification.BeOnline Then
            ' The flag is raised before BtnParasRead_Click is called directly, so any check of it
            ' inside that handler sees True for this call.
            isParasCalledfromLoad = True
            BtnParasRead_Click(Me, e)

            BtnReadHWParas_Click(Me, e)
            ' The PIN read timer is enabled only when StartReadPinValues returns True. DataRW(6)
            ' is requested as well, except on firmware that contains the identifier.
            If myDevice.StartReadPinValues Then
                If Not myDevice.Identification.FWString.Contains("2000105114") Then
                    DataRW(6) = True
                End If
                TimerK5.Enabled = True
            End If
            TC_SelectedIndexChanged(Me, e)
        End If

        ' The timeout counter restarts from zero for the session opened by this load.
        iCountTimeout = 0


        ResetProcessvalues()
        If bData Then
            If myDevice.Identification.BeOnline Then
                ' Online, entries 8 and 7 are True when the user counter and statistics counter
                ' lists have at least one item.
                aDataRead(8) = myDevice.K5UserCounter.getanz > 0
                aDataRead(7) = myDevice.K5StatCounter.getanz > 0
            End If
        Else
            For i = 0 To aDataRead.Length - 1
                aDataRead(i) = False
            Next
        End If

        ' Every entry but index 2 (the hardware parameters) ends up True; index 2 keeps what was
        ' assigned above.
        For i As Integer = 0 To aDataRead.Length - 1
            If i <> 2 Then
                aDataRead(i) = True
            End If
        Next

        ' Copies the first three entries of CommParameters (address, netmask, gateway boxes), so
        ' that array needs at least three elements.
        setIP()

        ' The resize handlers are called directly so each page is laid out once at load, before
        ' any real resize event fires.
        TbPgStat_ges_Resize(sender, e)
        TbPgUserStat__Resize(sender, e)
        ProcessValues_Resize(sender, e)
        TbPgExtras2_Resize(sender, e)

        ' Progress state is cleared before the lists are bound to their controls.
        ProgBarParas.Visible = False
        ProgBarParas.Value = 0
        Progress = 0
        ' Binds each parameter list to its controls; Feature is skipped under the same firmware
        ' test used at creation.
        setControl(myDevice.K5TestBenchParas)
        If Not myDevice.Identification.FWString.Contains("2000105114") Then
            setControl(myDevice.K5FeatureParas)
        End If
        setControl(myDevice.K5InterfaceParas)
        setControl(myDevice.K5Paras)
        setControl(myDevice.K5NfsParas)
    End Sub
    ''' <summary>
    ''' Fills the communication text boxes from the device identification; it runs only from the
    ''' load handler here.
    ''' </summary>
    Private Sub setIP()
        txtBxParaComIP.Text = myDevice.Identification.CommParameters(0)
        txtBxParaComNM.Text = myDevice.Identification.CommParameters(1)
        txtBxParaComGA.Text = myDevice.Identification.CommParameters(2)
    End Sub
    Private Sub frmBCU500_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' Every resize puts the height back to 600, so only the width of the form can change.
        Me.Height = 600

    End Sub
    ''' <summary>
    ''' Lays out the user statistics page as two columns and three rows above a bottom button row,
    ''' then places the edit items in their panels.
    ''' </summary>
    Private Sub TbPgUserStat__Resize(sender As Object, e As System.EventArgs) Handles TbPgUserStat_.Resize
        Dim iPanelHeight As UInt16

        ' AutoScroll is switched off while the scroll bar settings change and then on again, so
        ' the panel keeps a horizontal but no visible vertical scroll bar.
        PanelUserErrors1.AutoScroll = False
        PanelUserErrors1.HorizontalScroll.Enabled = True
        PanelUserErrors1.VerticalScroll.Visible = False
        PanelUserErrors1.AutoScroll = True


        If TbPgUserStat_.Height <> 0 Then
            ' Height per row: with PanelOffset 5, a page 500 high and a 25-high button, (500 - 25
            ' - 25) / 3 = 150. The value stays 0 when the page height is 0.
            iPanelHeight = Math.Round((TbPgUserStat_.Height - 5 * PanelOffset - BtnReadUserStat.Height) / 3)
        End If

        Dim iPanelWidth As UInt16
        Dim iPanelWidthhalf As UInt16
        Dim iPanel2ndColStartx As UInt16
        If TbPgUserStat_.Width <> 0 Then
            ' Column math, for a width of 800 and PanelOffset 5: iPanelWidth = 790,
            ' iPanelWidthhalf = 395 - 5 = 390, iPanel2ndColStartx = 15 + 390 = 405. Converting the
            ' Double result to UInt16 rounds to the nearest whole number.
            iPanelWidth = TbPgUserStat_.Width - 2 * PanelOffset
            iPanelWidthhalf = iPanelWidth / 2 - PanelOffset
            iPanel2ndColStartx = 3 * PanelOffset + iPanelWidthhalf
        End If
        ' With PanelOffset at 0 no group box or button is moved, but ArrangeEdits below still
        ' runs.
        If PanelOffset <> 0 Then
            ' The fixed -27, +42, -30, +25 and +32 pixel adjustments stretch the left column and
            ' shift the right column. Changing one of them means matching the same figure in
            ' TbPgStat_ges_Resize.
            GrpBxUserCounter1.Height = iPanelHeight - 27
            GrpBxUserCounter1.Width = iPanelWidthhalf + 42
            GrpBxUserCounter1.Location = New Point(PanelOffset, PanelOffset)

            GrpBxUserOutputCounter.Height = iPanelHeight - 27
            GrpBxUserOutputCounter.Width = iPanelWidthhalf - 30
            GrpBxUserOutputCounter.Location = New Point(iPanel2ndColStartx + 25, GrpBxUserCounter1.Location.Y)
            GrpBxUserOutputCounter.Visible = True

            GrpBxUserMaxValue.Height = iPanelHeight + 10
            GrpBxUserMaxValue.Width = iPanelWidthhalf + 42
            GrpBxUserMaxValue.Location = New Point(PanelOffset, 2 * PanelOffset + iPanelHeight - 30)

            GrpBxUserTimeCnt.Height = iPanelHeight + 10
            GrpBxUserTimeCnt.Width = iPanelWidthhalf - 30
            GrpBxUserTimeCnt.Location = New Point(iPanel2ndColStartx + 25, 2 * PanelOffset + iPanelHeight - 30)

            GrpBxUserErrors1.Height = iPanelHeight + 32
            GrpBxUserErrors1.Width = iPanelWidth
            GrpBxUserErrors1.Location = New Point(PanelOffset, 3 * PanelOffset + 2 * iPanelHeight - 27)

            ' The buttons and progress bar share one bottom row, placed from left to right with
            ' PanelOffset between them; the bar takes the width that remains.
            BtnReadUserStat.Location = New Point(PanelOffset, TbPgUserStat_.Height - PanelOffset - BtnReadUserStat.Height)
            BtnResetUserStat.Location = New Point(2 * PanelOffset + BtnReadUserStat.Width, TbPgUserStat_.Height - PanelOffset - BtnReadUserStat.Height)
            ProgressBarUserStat.Location = New Point(3 * PanelOffset + BtnReadUserStat.Width + BtnResetUserStat.Width, TbPgUserStat_.Height - PanelOffset - BtnReadUserStat.Height)
            ProgressBarUserStat.Width = TbPgUserStat_.Width - 4 * PanelOffset - BtnReadUserStat.Width - BtnResetUserStat.Width

            ' The reset-date box sits exactly where the progress bar is, and its label follows to
            ' the right of it.
            txtBxResetDate.Location = ProgressBarUserStat.Location
            lblResetDate.Location = New Point(txtBxResetDate.Location.X + PanelOffset + txtBxResetDate.Width, txtBxResetDate.Location.Y)

            txtBxResUserStat.Location = New Point(iPanel2ndColStartx, TbPgUserStat_.Height - PanelOffset - BtnReadUserStat.Height)
            lblUserStatRes.Location = New Point(iPanel2ndColStartx + txtBxResUserStat.Width + PanelOffset, TbPgUserStat_.Height - PanelOffset - BtnReadUserStat.Height)
        End If

        ' Any exception from ArrangeEdits is caught and dropped, so the resize event finishes even
        ' if an edit list cannot be arranged.
        Try
            If Not IsNothing(myDevice) Then
                ArrangeEdits(myDevice.UserStatEdit, PanelUserErrors1)
                ArrangeEdits(myDevice.UserMaxValueEdit, pnlUserMaxValue)
                ArrangeEdits(myDevice.UserCounterEdit, pnlUserCounter)
                ArrangeEdits(myDevice.UserTimeCntEdit, pnlUserTimeCnt)
                ArrangeEdits(myDevice.UserOutputCounterEdit, pnlUserOutputCounter)
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Same layout as the user statistics page, but with an extra Save button. The sizes are
    ''' computed without checking for a zero width or height.
    ''' </summary>
    Private Sub TbPgStat_ges_Resize(sender As Object, e As System.EventArgs) Handles TbPgStat_ges.Resize
        Dim iPanelHeight As UInt16 = (TbPgStat_ges.Height - 5 * PanelOffset - BtnReadStat.Height) / 3
        Dim iPanelWidth As UInt16 = TbPgStat_ges.Width - 2 * PanelOffset
        Dim iPanelWidthhalf As UInt16 = iPanelWidth / 2 - PanelOffset
        Dim iPanel2ndColStartx As UInt16 = 3 * PanelOffset + iPanelWidthhalf
        PanelErrors1.AutoScroll = False
        PanelErrors1.HorizontalScroll.Enabled = True
        PanelErrors1.VerticalScroll.Visible = False
        PanelErrors1.AutoScroll = True

        If PanelOffset <> 0 Then
            ' iPanelHeight is computed again with the same formula it was declared with, so the
            ' value does not change.
            iPanelHeight = (TbPgStat_ges.Height - 5 * PanelOffset - BtnReadStat.Height) / 3
            GrpBxCounter1.Height = iPanelHeight - 27
            GrpBxCounter1.Width = iPanelWidthhalf + 42
            GrpBxCounter1.Location = New Point(PanelOffset, PanelOffset)

            GrpBxOutputCounter.Height = iPanelHeight - 27
            GrpBxOutputCounter.Width = iPanelWidthhalf - 30
            GrpBxOutputCounter.Location = New Point(iPanel2ndColStartx + 25, GrpBxCounter1.Location.Y)
            GrpBxOutputCounter.Visible = True

            GrpBxMaxValue.Height = iPanelHeight + 10
            GrpBxMaxValue.Width = iPanelWidthhalf + 42
            GrpBxMaxValue.Location = New Point(PanelOffset, 2 * PanelOffset + iPanelHeight - 30)

            GrpBxTimeCnt.Height = iPanelHeight + 10
            GrpBxTimeCnt.Width = iPanelWidthhalf - 30
            GrpBxTimeCnt.Location = New Point(iPanel2ndColStartx + 25, 2 * PanelOffset + iPanelHeight - 30)

            GrpBxErrors1.Location = New Point(PanelOffset, 3 * PanelOffset + 2 * iPanelHeight - 27)
            GrpBxErrors1.Height = iPanelHeight + 32
            ' The errors box spans the full page width less both outer offsets, which equals
            ' iPanelWidth.
            GrpBxErrors1.Width = TbPgStat_ges.Width - 2 * PanelOffset

            BtnReadStat.Location = New Point(PanelOffset, TbPgStat_ges.Height - PanelOffset - BtnReadStat.Height)
            ' Save sits to the right of Read, Reset to the right of Save and the progress bar to the
            ' right of Reset.
            BtnSaveStat.Location = New Point(BtnReadStat.Location.X + PanelOffset + BtnReadStat.Width, BtnReadStat.Location.Y)
            btnResetStat.Location = New Point(BtnSaveStat.Location.X + PanelOffset + BtnSaveStat.Width, BtnReadStat.Location.Y)
            ProgressBarStat.Location = New Point(PanelOffset + btnResetStat.Width + btnResetStat.Location.X, TbPgStat_ges.Height - PanelOffset - BtnReadStat.Height)
            ' The bar's width is the page width minus five offsets and the three button widths, so
            ' it ends one PanelOffset before the right edge.
            ProgressBarStat.Width = TbPgStat_ges.Width - 5 * PanelOffset - BtnReadStat.Width - BtnSaveStat.Width - btnResetStat.Width
        End If
        Try
            If Not IsNothing(myDevice) Then
                ArrangeEdits(myDevice.RalravioStatEdit, PanelErrors1)
                ArrangeEdits(myDevice.MaxValueEdit, pnlMaxValue)
                ArrangeEdits(myDevice.RalravioCounterEdit, pnlCounter)
                ArrangeEdits(myDevice.OutputCounterEdit, pnlOutputCounter)
                ArrangeEdits(myDevice.TimeCntEdit, pnlTimeCnt)
            End If
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Makes a numeric text use the decimal separator of the current language. For German, "3.5"
    ''' becomes "3,5"; otherwise "3,5" becomes "3.5".
    ''' </summary>
    Private Sub updateTxtBxContent(ByRef Control As TextBox)
        ' Text that IsNumeric rejects is left unchanged, so an empty box or free text passes
        ' through.
        If IsNumeric(Control.Text) Then
            ' Only German uses the comma; every other language gets the point.
            If Trans.CurrentLanguage = clsDLLMLSupport.eLanguage.Deutsch Then
                If Control.Text.Contains(".") Then
                    Control.Text = Control.Text.Replace(".", ",")
                End If
            Else
                If Control.Text.Contains(",") Then
                    Control.Text = Control.Text.Replace(",", ".")
                End If
            End If
        End If

    End Sub

End Class
