' Sets up the BCU460 device form on load and provides two small helpers for it. Loading ensures
' every parameter, statistics, counter, PIN and history list on the shared myDevice object exists.
' It then either converts project data loaded from file (when offline) or starts reads from the
' device (when online). Each started read sets a DataRW flag and enables TimerK5, so later reads
' depend on that timer. Finally it lays out the tabs and binds the four main parameter lists to
' their controls.
Imports PrideToInterfaces

Partial Public Class frmDeviceBCU460
    Inherits System.Windows.Forms.Form
    Implements iSetLanguage

    Private Sub frmDevice_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The language is applied before anything else, so FrmTextOrg below captures the
        ' translated title rather than the designer text.
        SetLanguage(Trans.CurrentLanguage)

        FrmTextOrg = Me.Text
        GetFW()
        ' GetFW may have changed the title; if the title still has no opening parenthesis, empty
        ' brackets are appended so it always carries a bracket pair.
        If Me.Text.IndexOf("(") < 0 Then
            Me.Text &= "()"
        End If
        Me.txtBxWSLogin.Text = "Standard"

        ' Messages from the device object reach this form only through this handler, which is
        ' attached on every load.
        AddHandler Me.myDevice.SendMyMessage, AddressOf ReceiveMyMessage

        If IsNothing(myDevice.K1Data) Then
            myDevice.K1Data = New clsDeviceBCU460.clsK1Data
        End If


        ' The nine process value edits are created and arranged only the first time; when the form
        ' is opened again, the existing list and its layout on the device object are kept.
        If IsNothing(myDevice.ProcessEdit) Then
            myDevice.ProcessEdit = New clsDeviceBCU460.clsListEditVisuItems
            myDevice.ProcessEdit.AddItem(1, "Netzspannung")
            myDevice.ProcessEdit.AddItem(2, "Temperatur")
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
        Dim iCountK5Paras As Integer

        ' The parameter count depends on the firmware string: 58 when it contains the given
        ' number, otherwise 57.
        If myDevice.Identification.FWString.Contains("21001040") Then
            iCountK5Paras = 58
        Else
            iCountK5Paras = 57
        End If
        If IsNothing(myDevice.K5Paras) Then
            myDevice.K5Paras = New clsDeviceBCU460.clsListInfonumbers
            myDevice.Init_ListInfonumbers(myDevice.K5Paras, iCountK5Paras, clsDeviceBCU460.Listtag.Paras)
        Else
            ' When the device is offline, an existing list is kept even if its size differs. When
            ' online, a list whose size does not match the firmware is replaced by a fresh one.
            If myDevice.Identification.BeOnline Then
                If Not myDevice.K5Paras.getanz = iCountK5Paras Then
                    myDevice.K5Paras = Nothing
                    myDevice.K5Paras = New clsDeviceBCU460.clsListInfonumbers
                    myDevice.Init_ListInfonumbers(myDevice.K5Paras, iCountK5Paras, clsDeviceBCU460.Listtag.Paras)
                End If
            End If
        End If


        If IsNothing(myDevice.K5OutputModulParas) Then
            myDevice.K5OutputModulParas = New clsDeviceBCU460.clsListInfonumbers
            myDevice.Init_ListInfonumbers(myDevice.K5OutputModulParas, 5, clsDeviceBCU460.Listtag.OutputModulParas)
        End If
        If IsNothing(myDevice.K5InterfaceParas) Then
            myDevice.K5InterfaceParas = New clsDeviceBCU460.clsListInfonumbers
            myDevice.Init_ListInfonumbers(myDevice.K5InterfaceParas, 22, clsDeviceBCU460.Listtag.InterfaceParas)
        End If
        If IsNothing(myDevice.K5FeatureParas) Then
            myDevice.K5FeatureParas = New clsDeviceBCU460.clsListInfonumbers
            myDevice.Init_ListInfonumbers(myDevice.K5FeatureParas, 6, clsDeviceBCU460.Listtag.FeatureParas)
        End If

        ' The four parameter lists are registered per area on every load, so a list rebuilt above
        ' replaces any earlier registration.
        myDevice.setInfoNrData(Types.e_ParameterArea.APPLICATION_PARAMETER, myDevice.K5Paras)
        myDevice.setInfoNrData(Types.e_ParameterArea.OUTPUTMODUL_PARAMETER, myDevice.K5OutputModulParas)
        myDevice.setInfoNrData(Types.e_ParameterArea.INTERFACE_PARAMETER, myDevice.K5InterfaceParas)
        myDevice.setInfoNrData(Types.e_ParameterArea.FEATURE_PARAMETER, myDevice.K5FeatureParas)


        If IsNothing(myDevice.RalravioStatEdit) Then
            myDevice.RalravioStatEdit = New clsDeviceBCU460.clsListEditVisuItems
        End If

        If IsNothing(myDevice.RalravioCounterEdit) Then
            myDevice.RalravioCounterEdit = New clsDeviceBCU460.clsListEditVisuItems
        End If

        If IsNothing(myDevice.MaxValueEdit) Then
            myDevice.MaxValueEdit = New clsDeviceBCU460.clsListEditVisuItems
        End If

        If IsNothing(myDevice.OutputCounterEdit) Then
            myDevice.OutputCounterEdit = New clsDeviceBCU460.clsListEditVisuItems
        End If

        If IsNothing(myDevice.TimeCntEdit) Then
            myDevice.TimeCntEdit = New clsDeviceBCU460.clsListEditVisuItems
        End If

        If IsNothing(myDevice.K5Stat) Then
            ' The field is still Nothing here. This relies on Init_ListInfonumbers filling in the
            ' list through its argument, as the lists that get InitViewItem calls right after
            ' show.
            myDevice.Init_ListInfonumbers(myDevice.K5Stat, 0, clsDeviceBCU460.Listtag.Stat)
        End If
        If IsNothing(myDevice.K5StatCounter) Then
            myDevice.Init_ListInfonumbers(myDevice.K5StatCounter, 0, clsDeviceBCU460.Listtag.StatCounter)
        End If

        If IsNothing(myDevice.K5MaxValue) Then
            myDevice.Init_ListInfonumbers(myDevice.K5MaxValue, 0, clsDeviceBCU460.Listtag.MaxValue)
        End If

        If IsNothing(myDevice.K5TimeCnt) Then
            myDevice.Init_ListInfonumbers(myDevice.K5TimeCnt, 0, clsDeviceBCU460.Listtag.TimeCnt)
        End If

        If IsNothing(myDevice.K5OutputCounter) Then
            myDevice.Init_ListInfonumbers(myDevice.K5OutputCounter, 0, clsDeviceBCU460.Listtag.OutputCounter)
        End If

        If IsNothing(myDevice.K5UserMaxValue) Then
            myDevice.Init_ListInfonumbers(myDevice.K5UserMaxValue, 0, clsDeviceBCU460.Listtag.UserMaxValue)
        End If

        If IsNothing(myDevice.K5UserTimeCnt) Then
            myDevice.Init_ListInfonumbers(myDevice.K5UserTimeCnt, 0, clsDeviceBCU460.Listtag.UserTimeCnt)
        End If

        If IsNothing(myDevice.K5UserOutputCounter) Then
            myDevice.Init_ListInfonumbers(myDevice.K5UserOutputCounter, 0, clsDeviceBCU460.Listtag.UserOutputCounter)
        End If

        If IsNothing(myDevice.UserStatEdit) Then
            myDevice.UserStatEdit = New clsDeviceBCU460.clsListEditVisuItems
        End If

        If IsNothing(myDevice.UserCounterEdit) Then
            myDevice.UserCounterEdit = New clsDeviceBCU460.clsListEditVisuItems
        End If

        If IsNothing(myDevice.UserOutputCounterEdit) Then
            myDevice.UserOutputCounterEdit = New clsDeviceBCU460.clsListEditVisuItems
        End If

        If IsNothing(myDevice.UserMaxValueEdit) Then
            myDevice.UserMaxValueEdit = New clsDeviceBCU460.clsListEditVisuItems
        End If

        If IsNothing(myDevice.UserTimeCntEdit) Then
            myDevice.UserTimeCntEdit = New clsDeviceBCU460.clsListEditVisuItems
        End If

        If IsNothing(myDevice.K5UserStat) Then
            myDevice.Init_ListInfonumbers(myDevice.K5UserStat, 0, clsDeviceBCU460.Listtag.UserStat)
        End If
        If IsNothing(myDevice.K5UserCounter) Then
            myDevice.Init_ListInfonumbers(myDevice.K5UserCounter, 0, clsDeviceBCU460.Listtag.UserCounter)
        End If

        ' Read History
        If IsNothing(myDevice.K5History) Then
            myDevice.Init_ListInfonumbers(myDevice.K5History, 2, clsDeviceBCU460.Listtag.History)
        End If
        ' InitViewItem is applied on every load, even when the list already existed, so these two
        ' history entries (3458 and 3459) are always reset to the same settings.
        myDevice.K5History.InitViewItem(0, 3458, 2, 1, 0, 0, 65535, 5, 0, 0)
        myDevice.K5History.InitViewItem(1, 3459, 2, 1, 0, 0, 65535, 5, 0, 0)


        If IsNothing(myDevice.OutputModulCounterEdit) Then
            myDevice.OutputModulCounterEdit = New clsDeviceBCU460.clsListEditVisuItems
        End If
        If IsNothing(myDevice.K5StatOutputModulCounter) Then
            myDevice.Init_ListInfonumbers(myDevice.K5StatOutputModulCounter, 0, clsDeviceBCU460.Listtag.PowerStat)
        End If

        If IsNothing(myDevice.K5KundenName) Then
            myDevice.Init_ListInfonumbers(myDevice.K5KundenName, 10, clsDeviceBCU460.Listtag.KdName)
        End If

        ' The ten customer name entries use consecutive numbers, 3886 + i, giving 3886 to 3895.
        For i As Integer = 0 To 9
            myDevice.K5KundenName.InitViewItem(i, 3886 + i, 2, 1, 0, 0, 65535, 5, 0, 0)

        Next
        If IsNothing(myDevice.K5PIN) Then
            myDevice.Init_ListInfonumbers(myDevice.K5PIN, 10, clsDeviceBCU460.Listtag.PIN)
        End If
        ' PIN slots 0 to 8 map to 5300 to 5308, while slot 9 uses 3154. Every slot is limited to 0
        ' to 9999.
        myDevice.K5PIN.InitViewItem(0, 5300, 2, 1, 0, 0, 9999, 4, 0, 0)
        myDevice.K5PIN.InitViewItem(1, 5301, 2, 1, 0, 0, 9999, 4, 0, 0)
        myDevice.K5PIN.InitViewItem(2, 5302, 2, 1, 0, 0, 9999, 4, 0, 0)
        myDevice.K5PIN.InitViewItem(3, 5303, 2, 1, 0, 0, 9999, 4, 0, 0)
        myDevice.K5PIN.InitViewItem(4, 5304, 2, 1, 0, 0, 9999, 4, 0, 0)
        myDevice.K5PIN.InitViewItem(5, 5305, 2, 1, 0, 0, 9999, 4, 0, 0)
        myDevice.K5PIN.InitViewItem(6, 5306, 2, 1, 0, 0, 9999, 4, 0, 0)
        myDevice.K5PIN.InitViewItem(7, 5307, 2, 1, 0, 0, 9999, 4, 0, 0)
        myDevice.K5PIN.InitViewItem(8, 5308, 2, 1, 0, 0, 9999, 4, 0, 0)
        myDevice.K5PIN.InitViewItem(9, 3154, 2, 1, 0, 0, 9999, 4, 0, 0)

        'Hardwareparameter
        If IsNothing(myDevice.K5HWParas) Then
            myDevice.Init_ListInfonumbers(myDevice.K5HWParas, 4, clsDeviceBCU460.Listtag.HWParas)
        End If

        myDevice.K5HWParas.InitViewItem(0, 3167, 2, 1, 0, 0, 1000, 4, 0, 0)
        ' The upper limit follows the entries in CbBxHWPara3. With 4 entries, for example, the
        ' allowed range is 0 to 3.
        myDevice.K5HWParas.InitViewItem(1, 3826, 0, 1, 0, 0, CbBxHWPara3.Items.Count - 1, 4, 0, 0)
        myDevice.K5HWParas.InitViewItem(2, 3166, 0, 1, 0, 0, 255, 4, 0, 0)
        myDevice.K5HWParas.InitViewItem(3, 427, 0, 1, 0, 0, 65535, 4, 0, 0)
        ' Slot 2 of aDataRead records whether hardware parameters came from project data.
        aDataRead(2) = myDevice.K5HWParas.ProjectdataLoaded


        ' This is true if any of the five lists holds project data. Or does not short-circuit, so
        ' every flag is read.
        Dim bCondition As Boolean = myDevice.K5HWParas.ProjectdataLoaded Or myDevice.K5Paras.ProjectdataLoaded Or myDevice.K5OutputModulParas.ProjectdataLoaded Or _
                                  myDevice.K5InterfaceParas.ProjectdataLoaded Or myDevice.K5FeatureParas.ProjectdataLoaded

        If bCondition Then
            ' Offline, the loaded values are converted and shown instead of being read from the
            ' device.
            If Not myDevice.Identification.BeOnline Then
                If myDevice.K5HWParas.ProjectdataLoaded Then
                    myDevice.ConvertLoadedData(myDevice.K5HWParas)

                    ShowHWParas()
                End If
                If myDevice.K5OutputModulParas.ProjectdataLoaded Then
                    myDevice.ConvertLoadedData(myDevice.K5OutputModulParas)
                    ShowParas(myDevice.K5OutputModulParas, False)
                End If

                If myDevice.K5FeatureParas.ProjectdataLoaded Then
                    myDevice.ConvertLoadedData(myDevice.K5FeatureParas)
                    ShowParas(myDevice.K5FeatureParas, False)
                End If
                If myDevice.K5InterfaceParas.ProjectdataLoaded Then
                    myDevice.ConvertLoadedData(myDevice.K5InterfaceParas)
                End If

                If myDevice.K5Paras.ProjectdataLoaded Then
                    myDevice.ConvertLoadedData(myDevice.K5Paras)
                End If

                ' These three lists are converted here even when their project data flag is false.
                ' A list that had loaded data is therefore converted twice.
                myDevice.ConvertLoadedData(myDevice.K5OutputModulParas)
                myDevice.ConvertLoadedData(myDevice.K5InterfaceParas)
                myDevice.ConvertLoadedData(myDevice.K5FeatureParas)


                myDevice.ConvertLoadedData(myDevice.K5KundenName)
                myDevice.ConvertLoadedData(myDevice.K5History)
                myDevice.ConvertLoadedData(myDevice.K5PIN)
                myDevice.ConvertLoadedData(myDevice.K5Stat)
                myDevice.ConvertLoadedData(myDevice.K5StatCounter)

                myDevice.ConvertLoadedData(myDevice.K5UserStat)
                myDevice.ConvertLoadedData(myDevice.K5UserCounter)
                myDevice.ConvertLoadedData(myDevice.K5StatOutputModulCounter)

                DisplayVariantParameters()

            Else
                ' Online, hardware parameters are read from the device. The online block below
                ' reads them again.
                BtnReadHWParas_Click(Me, e)
            End If

            ' This refreshes the currently selected tab so it reflects the converted or requested
            ' data.
            TC_SelectedIndexChanged(Me, e)

        End If

        If myDevice.Identification.BeOnline Then
            BtnParasRead_Click(Me, e)

            BtnReadHWParas_Click(Me, e)

            ' Each Start call that returns True marks its DataRW slot (6 PIN, 16 output module, 18
            ' feature, 17 interface) and enables TimerK5. If none starts, the timer state is left
            ' unchanged.
            If myDevice.StartReadPinValues Then
                DataRW(6) = True
                TimerK5.Enabled = True
            End If

            TC_SelectedIndexChanged(Me, e)


            If myDevice.StartReadOutputModulParas Then
                DataRW(16) = True
                TimerK5.Enabled = True
            End If

            If myDevice.StartReadFeatureParas() Then
                DataRW(18) = True
                TimerK5.Enabled = True
            End If

            If myDevice.StartReadInterfaceParas() Then
                DataRW(17) = True
                TimerK5.Enabled = True
            End If

        End If

        ' The timeout counter is reset so timer-driven reads start from zero.
        iCountTimeout = 0

        DynamicTabs()

        ' Repositionierung der Betriebszustandsanzeigen im untersten Bereich
        LblHBModus.Top = LblGeraeteStatus.Top
        TxtBxHBModus.Top = TxtBxGeraeteStatus.Top
        LblHBStep.Top = LblBetriebsStatus.Top
        TxtBxHBStep.Top = TxtBxBetriebsStatus.Top

        ' Without project data, every aDataRead flag is cleared. Online with project data, slots 8
        ' and 7 are set only when the user and statistics counter lists are non-empty.
        If Not bCondition Then
            For i As Integer = 0 To aDataRead.Length - 1
                aDataRead(i) = False
            Next
        Else
            If myDevice.Identification.BeOnline Then
                aDataRead(8) = (myDevice.K5UserCounter.getanz > 0)
                aDataRead(7) = (myDevice.K5StatCounter.getanz > 0)
            End If
        End If

        AddLogic()

        setIP()
        ' The resize handlers are called once directly so the tab layouts are computed before the
        ' user resizes anything.
        TbPgStat_ges_Resize(sender, e)
        TbPgUserStat__Resize(sender, e)
        ProcessValues_Resize(sender, e)
        TbPgAir_Resize(sender, e)
        TbPgExtras2_Resize(sender, e)

        ProgBarParas.Visible = False
        ProgBarParas.Value = 0

        Progress = 0


        ' The four main parameter lists are bound to their controls last, after their data has
        ' been converted or requested.
        setControl(myDevice.K5FeatureParas)
        setControl(myDevice.K5InterfaceParas)
        setControl(myDevice.K5OutputModulParas)
        setControl(myDevice.K5Paras)

    End Sub

#Region "Subroutines"


    ''' <summary>
    ''' Returns the text that starts two characters after the first ")". For "(3) Foo", IndexOf
    ''' gives 2, so the start is 4 and the length is 7 − 2 − 2 = 3, giving "Foo".
    ''' </summary>
    Private Function dgvTransTermFunction(ByVal termFunction As String) As String
        Dim res As String = ""

        ' An empty input returns an empty string without searching.
        If termFunction = "" Then
            Return res
        End If
        ' With no ")", IndexOf is −1, so everything from index 1 is returned ("Abc" gives "bc").
        ' If ")" is the last character, the start lies past the end, Substring throws, and the
        ' catch returns an empty string.
        Try
            res = termFunction.Substring(termFunction.IndexOf(")") + 2, termFunction.Length - termFunction.IndexOf(")") - 2)
        Catch ex As Exception
            res = ""
        End Try
        Return res
    End Function


    ''' <summary>
    ''' Returns True only when all 21 combo boxes (IOI061 to IOI074, IOI050 to IOI054, IOI040 and
    ''' CbBxO2) have a selection. And does not short-circuit, so every box is checked.
    ''' </summary>
    Private Function prepareInterface() As Boolean


        Return Not (CbBxParaIOI061.SelectedIndex = -1) And Not (CbBxParaIOI062.SelectedIndex = -1) And Not (CbBxParaIOI063.SelectedIndex = -1) And _
                                            Not (CbBxParaIOI064.SelectedIndex = -1) And Not (CbBxParaIOI065.SelectedIndex = -1) And Not (CbBxParaIOI066.SelectedIndex = -1) And _
                                            Not (CbBxParaIOI067.SelectedIndex = -1) And Not (CbBxParaIOI068.SelectedIndex = -1) And Not (CbBxParaIOI069.SelectedIndex = -1) And _
                                            Not (CbBxParaIOI070.SelectedIndex = -1) And Not (CbBxParaIOI071.SelectedIndex = -1) And Not (CbBxParaIOI072.SelectedIndex = -1) And _
                                            Not (CbBxParaIOI073.SelectedIndex = -1) And Not (CbBxParaIOI074.SelectedIndex = -1) And _
                                            Not (CbBxParaIOI050.SelectedIndex = -1) And Not (CbBxParaIOI051.SelectedIndex = -1) And Not (CbBxParaIOI052.SelectedIndex = -1) And _
                                            Not (CbBxParaIOI053.SelectedIndex = -1) And Not (CbBxParaIOI054.SelectedIndex = -1) And Not (CbBxParaIOI040.SelectedIndex = -1) And Not (CbBxO2.SelectedIndex = -1)

    End Function


#End Region

End Class
