' Part of the device form that loads and saves parameter files, merges their values into the
' device's parameter containers and shows them, and validates dialog values before saving. A
' parameter file is the project folder path plus the device key with a .dev extension, and the
' same path is used for both loading and saving. Loading runs LoadContent, then
' prepareDatafromFile for each container, then ShowParas for each container whose
' ProjectdataLoaded flag is set. Saving runs validateParaContent, then check_paras, then
' Paras_from_dlg, then SaveContent. A firmware string containing 2000105114 leaves out the feature
' parameters when loading, saving and building the protocol text. Other handlers here build the
' protocol text lists, restrict catalog devices, lay out the process-value panel, check A001
' against I004 and write the passphrase.
Imports PrideToInterfaces
Imports PrideToInterfaces.Types
Imports FDU500.modFCU500
Imports System.IO


Partial Public Class frmDeviceFDU500
    Inherits System.Windows.Forms.Form

    Implements PrideToInterfaces.iSetLanguage

    Dim inf As List(Of Integer) = New List(Of Integer)
    Dim k3selected As Boolean
    ''' <summary>
    ''' Shown as the hardware parameter string; the catalog branch of the Shown handler clears the
    ''' label that displays it.
    ''' </summary>
    Dim HWParasStr As String = "FDU5xx"
    Dim HBMasterAdr As Integer = 3
    ''' <summary>
    ''' New String(2) creates three elements, indices 0 to 2.
    ''' </summary>
    Dim fpath As String() = New String(2) {}
    Dim fileinfo As FileInfo
    Dim flatControls As Integer()
    Dim executed As Boolean = False
    ''' <summary>
    ''' Lookup table of fixed-width four-character display texts; entries of four blanks have no
    ''' text.
    ''' </summary>
    Dim StatusBetriebHMI As String() = {
        "  00", "  d0", "  H0", "  01", "  H1", "  Ao", "  d1", "  P1", "  H2", "  H7", "  H8", "  08", "  Ai", "  d9", "  P9", "  Ac",
        "  d0", "  C1", "    ", "  00", "  00", "  tc", "    ", "  03", "  04", "  05", "  06", "  07", "  H8", "  00", "  A0",
        "  P0", "  H0", "  H1", "  02", "  A2", "  03", "  A3", "  H4", "  04", "  A4", "  A1", "  H2", "  H4", "  H5", "  06",
        "  A6", "  07", "  A7", "  H8", "  08", "  A8", "  P0", "  P0", "  A0", "  A0", "  A0", "  A0", "  04", "  08",
        "h P0", "  HP", "h HP", "    ", "    ", "    ", "    ", "    ", "    ", "    ", "    ", "    ", "    ", "    ", "    ", "    ",
        "    ", "    ", "    ", "    ", "    ", "    ", "    ", "    ", "    ", "    ", "    ", "    ", "    ",
        "h 00", "    ", "h H0", "    ", "  A1", "h Ao", "    ", "h P1", "h H2", "    ", "    ", "    ", "    ", "    ", "    ", "    ", "    ",
        "  I1", "l H2", "l A1", "    ", "h tc", "    ", "h I1", "    ", "    ", "    ", "    ",
        "  CL", "h CL", "h A0", "h P0", "l I1", "h H1", "h 02", "h A2", "h 03", "h A3", "    ", "h 04", "h A4", "h A1", "h H2",
        "h A1", "l 02", "l A2", "l 03", "l A3", "    ", "l 04", "l A4", "l A1", "    ",
        "    ", "h H5", "h 06", "h A6", "h 07", "h A7", "    ", "h 08", "h A8", "    ", "    ", "    ", "h A0", "l A0", "h A0", "    ",
        "    ", "    ", "    ", "    ", "  04", "  A4", " G04", " GA4", "lG04", "lGA4", "hG04", "hGA4",
        "  00", "  00", "  00", "  00", "  00", "  00",
        "    ", "    ",
        "    ", "    ", "    ", "    ", "    "
    }


    ''' <summary>
    ''' New Boolean(23) gives 24 flags, indices 0 to 23; the passphrase write below sets index 19.
    ''' </summary>
    Dim DataRW As Boolean() = New Boolean(23) {} 'Indicator for Read/Write of Parameters; 13 = K3FctPara, 15 = Reset of K3 and K4

    ''' <summary>
    ''' Sized by RWFeatureParas, so valid indices run from 0 to RWFeatureParas - 1.
    ''' </summary>
    Dim BCU_Function_Proc As Boolean() = New Boolean(RWFeatureParas - 1) {} 'Indicator for Read/Write of K3 Parameters

    ''' <summary>
    ''' Holds 14 flags, indices 0 to 13.
    ''' </summary>
    Dim sBCU_Function_Proc_Out As Boolean() = New Boolean(13) {} 'Parameters for Changes during Process

    ''' <summary>
    ''' Starts at 1, not 0.
    ''' </summary>
    Dim k3cnt As Integer = 1 'Counter for Read/Write of K3-Parameters


    Dim showpopup As Boolean = False 'Ein Popup für Value changed wird angezeigt
    Dim isParasCalledfromLoad As Boolean = False 'True, if datasets are given by the dev-File


    ''' <summary>
    ''' Holds 19 flags, indices 0 to 18.
    ''' </summary>
    Dim aDataRead As Boolean() = New Boolean(18) {} 'For each TabPage, if a data read action was perforemd indicator is set
    Dim cs As Boolean = False 'Requested for answer of progmode OFF. If a message has to be displayed befor progmode OFF ist executed - cs locks
    '    the procedure

    Dim diaActiveFeat As Boolean = False
    Dim diaActiveAppl As Boolean = False
    Dim diaActive As Boolean = False
    Dim entry As Boolean = False


    Public Sub New()
        InitializeComponent()
        ' Margin used by ProcessValues_Resize to position controls inside the status group boxes.
        PanelOffset = 15
    End Sub


    Private Sub BtnDiag4_Click(sender As Object,
                               e As EventArgs) Handles BtnDiag4.Click
        ' ShowDiag takes a zero-based index, one less than the button number, and focus then moves
        ' to the matching error box. The other BtnDiag handlers follow the same pattern.
        ShowDiag(3, True)
        TxtBxError4.Select()

    End Sub

    Private Sub BtnDiag5_Click(sender As Object,
                               e As EventArgs) Handles BtnDiag5.Click
        ShowDiag(4, True)
        TxtBxError5.Select()

    End Sub

    Private Sub BtnDiag6_Click(sender As Object,
                               e As EventArgs) Handles BtnDiag6.Click
        ShowDiag(5, True)
        TxtBxError6.Select()

    End Sub

    Private Sub BtnDiag7_Click(sender As Object,
                               e As EventArgs) Handles BtnDiag7.Click
        ShowDiag(6, True)
        TxtBxError7.Select()

    End Sub

    Private Sub BtnDiag8_Click(sender As Object,
                               e As EventArgs) Handles BtnDiag8.Click
        ShowDiag(7, True)
        TxtBxError8.Select()

    End Sub

    Private Sub BtnDiag9_Click(sender As Object,
                               e As EventArgs) Handles BtnDiag9.Click
        ShowDiag(8, True)
        TxtBxError9.Select()

    End Sub

    Private Sub BtnDiag10_Click(sender As Object,
                                e As EventArgs) Handles BtnDiag10.Click
        ShowDiag(9, True)
        TxtBxError10.Select()

    End Sub


    Private Sub frmDeviceFDU500_Paint(sender As Object, e As Windows.Forms.PaintEventArgs) Handles Me.Paint
        ' Runs on every repaint, so the online panel stays hidden and the form text is set again
        ' each time the form is drawn.
        PanelOnline.Visible = False

        SetFrmText()

    End Sub


    Private Sub TxtBx_TextChanged(sender As Object, e As EventArgs) Handles txtBxA001.TextChanged, TxtBxD001.TextChanged, TxtBxD002.TextChanged, TxtBxD003.TextChanged, TxtBxD004.TextChanged, TxtBxD005.TextChanged, TxtBxD006.TextChanged, TxtBxD007.TextChanged, TxtBxD008.TextChanged, TxtBxD009.TextChanged, TxtBxD010.TextChanged
        ' Editing one of these boxes sets its text back to black, undoing any other colour set
        ' elsewhere to mark the value.
        If CType(sender.ForeColor, Color) <> Color.Black Then sender.ForeColor = Color.Black
    End Sub



    Private Sub BtnLoad_Click(sender As Object,
                              e As EventArgs) Handles BtnLoad.Click

        ' Clears the dialog first, so controls are not left holding values from before the load.
        ClearParameter()

        Dim Filename As String
        Dim datastatus As Boolean

        Filename = myDevice.Identification.sProjectFolder
        If My.Computer.FileSystem.DirectoryExists(Filename) Then
            ' Path is the project folder, a backslash, the device key and .dev, the same path
            ' saveDeviceSetting writes to.
            Filename = Filename & "\" & myDevice.Identification.sDeviceKey & ".dev"

            ' Flags are cleared before loading, so datastatus below only counts flags that are set
            ' after this point. If the folder does not exist, this block is skipped and datastatus
            ' uses the flags as they already were.
            myDevice.K5Paras.ProjectdataLoaded = False
            myDevice.K5InterfaceParas.ProjectdataLoaded = False
            myDevice.K5NfsParas.ProjectdataLoaded = False
            If myDevice.Identification.FWString.Contains("2000105114") = False Then myDevice.K5FeatureParas.ProjectdataLoaded = False
            myDevice.K5TestBenchParas.ProjectdataLoaded = False

            myDevice.LoadContent(Filename)

            Try

                ' Hardware parameters are merged here but are not part of datastatus and are not
                ' passed to ShowParas below. If one container throws, the containers after it are
                ' not merged, and a single message reports the file as corrupt.
                prepareDatafromFile(myDevice.K5HWParas)
                prepareDatafromFile(myDevice.K5InterfaceParas)
                prepareDatafromFile(myDevice.K5Paras)
                If myDevice.Identification.FWString.Contains("2000105114") = False Then prepareDatafromFile(myDevice.K5FeatureParas)
                prepareDatafromFile(myDevice.K5NfsParas)

            Catch ex As Exception
                MessageBox.Show(msg("msgcorParaFile"))
            End Try
        End If

        ' Or does not short-circuit, so every flag is read. The load counts as successful if at
        ' least one container received project data.
        datastatus = myDevice.K5Paras.ProjectdataLoaded Or myDevice.K5NfsParas.ProjectdataLoaded Or myDevice.K5InterfaceParas.ProjectdataLoaded
        If myDevice.Identification.FWString.Contains("2000105114") = False Then datastatus = datastatus Or myDevice.K5FeatureParas.ProjectdataLoaded

        If datastatus Then

            ' Containers are shown in this order: Nfs, interface, feature and main parameters
            ' last. Each container is shown only if its own flag is set.
            If myDevice.K5NfsParas.ProjectdataLoaded = True Then ShowParas(myDevice.K5NfsParas, False)
            If myDevice.K5InterfaceParas.ProjectdataLoaded = True Then ShowParas(myDevice.K5InterfaceParas, False)
            If myDevice.Identification.FWString.Contains("2000105114") = False Then If myDevice.K5FeatureParas.ProjectdataLoaded = True Then ShowParas(myDevice.K5FeatureParas, False)
            If myDevice.K5Paras.ProjectdataLoaded = True Then ShowParas(myDevice.K5Paras, False)
            ProgBarParas.Visible = False
            If isCatalogDevice() Then enControl4CatalogDevice()


        Else
            MessageBox.Show(msg("msgNoDataLoaded"))
        End If

    End Sub

    ''' <summary>
    ''' Copies each item's InfoNumber and ProjectData into a separate array and then matches items
    ''' back by InfoNumber. This lets Busdata be overwritten while the loaded value stays available
    ''' for comparison.
    ''' </summary>
    Sub prepareDatafromFile(ByRef dataContainer As clsDeviceFDU500.clsListInfonumbers)
        Dim i As Integer = 0
        Dim p As Integer = 0
        Dim content As clsInfoNumberContent()


        ' getanz() - 1 as the upper bound gives exactly getanz() slots. An empty container gives a
        ' zero-length array, so no loop body runs.
        content = New clsInfoNumberContent(dataContainer.getanz() - 1) {}

        For i = 0 To content.Length - 1
            content(i) = New clsInfoNumberContent
        Next

        For i = 0 To dataContainer.getanz() - 1
            content(i).InfoNumber = dataContainer.ViewItemInfonumber(i).InfoNumber
            content(i).Content = dataContainer.ViewItemInfonumber(i).ProjectData
        Next
        For i = 0 To dataContainer.ViewItemInfonumber.Length - 1
            For p = 0 To content.Length - 1
                ' The first entry with the same InfoNumber wins, and Exit For stops the search.
                ' With duplicate InfoNumbers, later duplicates are compared against the first
                ' entry's data.
                If dataContainer.ViewItemInfonumber(i).InfoNumber = content(p).InfoNumber Then
                    'compare Content already available, only if current value is available
                    If dataContainer.ViewItemInfonumber(i).Busdata <> 32768 AndAlso dataContainer.ViewItemInfonumber(i).Busdata <> content(p).Content Then 'different content at load - important for change values
                        ' Busdata is kept as the device value and only Userdata shows the file
                        ' value. LoadProjectContent marks the item as differing, for the
                        ' changed-value handling mentioned in the comment above.
                        dataContainer.ViewItemInfonumber(i).LoadProjectContent = True
                        With dataContainer.ViewItemInfonumber(i)
                            Dim t As Integer
                            t = dataContainer.ConvertDataType(content(p).Content, .DataType)
                            ' Scales the raw value. For example, t = 50, Gain = 0.1 and Offset = 0
                            ' give Userdata = 5.
                            .Userdata = t * .Gain + .Offset
                            .DataValid = True
                        End With
                    Else    'no current value available or same content: set current value and content, important for initializing, if no connection
                        ' When there is no device value or it matches the file, the file value
                        ' becomes Busdata and is scaled in the same way.
                        dataContainer.ViewItemInfonumber(i).Busdata = content(p).Content
                        With dataContainer.ViewItemInfonumber(i)
                            Dim t As Integer

                            t = dataContainer.ConvertDataType(.Busdata, .DataType)

                            .Userdata = t * .Gain + .Offset
                            .DataValid = True
                        End With

                    End If
                    Exit For
                End If
            Next

        Next

    End Sub


    Private Sub BtnSave_Click(sender As Object,
                              e As EventArgs) Handles BtnSave.Click
        ' Passing False means the file is actually written and the user gets a message.
        saveDeviceSetting(False)
    End Sub


    Private Function saveDeviceSetting(noDialog As Boolean) As Boolean
        Dim inp As String
        Dim finput As List(Of String) = New List(Of String)
        inp = myDevice.Identification.sProjectFolder

        Dim modpara As Boolean = False
        ' Saving needs the project folder to exist; otherwise the user is told to save the project
        ' first and False is returned.
        If My.Computer.FileSystem.DirectoryExists(inp) Then
            inp = inp & "\" & myDevice.Identification.sDeviceKey & ".dev"
        Else
            MessageBox.Show(msg("msgSavProFirst"))
            Return False
        End If
        If validateParaContent() = False Then
            MessageBox.Show(msg("msgValidate"))
            Return False

        End If

        ' Dialog values are copied into the containers only after both validateParaContent and
        ' check_paras pass. All container flags are then set as if project data were present.
        If check_paras() Then
            Paras_from_dlg()
            myDevice.K5Paras.ProjectdataLoaded = True
            myDevice.K5InterfaceParas.ProjectdataLoaded = True
            myDevice.K5NfsParas.ProjectdataLoaded = True
            If myDevice.Identification.FWString.Contains("2000105114") = False Then myDevice.K5FeatureParas.ProjectdataLoaded = True


            Disable_enable_buttons()
            If isCatalogDevice() Then enControl4CatalogDevice()

            ' With noDialog set to True, the containers and buttons are updated but no file is
            ' written, and True is returned.
            If noDialog = False Then
                Try
                    ' SaveContent reports a failed write itself.
                    If myDevice.SaveContent(inp) = e_ErrorType.SUCCESS Then
                        MessageBox.Show(msg("msgFileSaved"))
                        Return True
                    End If
                Catch ex As Exception

                End Try
                ' Exit Function returns the default False when SaveContent reports anything other
                ' than SUCCESS or throws.
                Exit Function

            Else
                Return True
            End If

        Else
            MessageBox.Show(msg("msgParaCont"))
        End If
        Return False
    End Function

    Sub addToTxtFileStr(ByVal fileName As String,
                        ByVal str As String,
                        Optional ByVal atTop As Boolean = False,
                        Optional ByVal fDel As Boolean = False)
        Dim fs As FileStream
        ' Prepends: the whole file is read, the file is truncated, then the new line is written
        ' followed by the old content.
        If atTop Then
            Dim read As String

            read = GetFileContents(fileName)
            ' FileMode.Truncate requires the file to already exist. Append creates the file if it
            ' is missing.
            fs = New FileStream(fileName, FileMode.Truncate)
            Dim sw As New StreamWriter(fs)

            sw.WriteLine(str)
            sw.Write(read)
            sw.Close()
        Else
            If fDel Then
                fs = New FileStream(fileName, FileMode.Truncate)
            Else
                fs = New FileStream(fileName, FileMode.Append)
            End If
            Dim sw As New StreamWriter(fs)

            sw.WriteLine(str)
            sw.Close()
        End If
    End Sub

    Function GetFileContents(ByVal file_name As String) As String
        ' Read the file's contents.
        Try
            ' The True argument lets StreamReader pick the encoding from a byte order mark. On
            ' failure a message is shown and an empty string is returned.
            Dim sr As New StreamReader(file_name, True)
            Dim result As String = sr.ReadToEnd()
            sr.Close()
            Return result
        Catch ex As Exception
            MessageBox.Show("Datei " & file_name & " konnte nicht gelesen werden")
        End Try
        Return ""
    End Function

    ''' <summary>
    ''' Rebuilds the parameter protocol list from the current control texts. Empty strings separate
    ''' sections, and each value line reads label, unit label, colon and value.
    ''' </summary>
    Private Sub SetParaContent()
        Dim str As String = ""
        Dim K5Char As String = ""

        If IsNothing(myDevice.Parametercontent) Then
            myDevice.Parametercontent = New List(Of String)
        Else

        End If
        myDevice.Parametercontent.Clear()

        myDevice.Parametercontent.Add("")  'BCU5xx Parameters
        myDevice.Parametercontent.Add(Text)

        myDevice.Parametercontent.Add("")
        myDevice.Parametercontent.Add(GroupBox12.Text)
        myDevice.Parametercontent.Add(LblA018.Text & " " & lblA018b.Text & ": " & CbBxA018.Text)
        myDevice.Parametercontent.Add(LblA001.Text & " " & lblA001b.Text & ": " & txtBxA001.Text)

        myDevice.Parametercontent.Add("")
        myDevice.Parametercontent.Add(TbPgPara_interface.Text)
        myDevice.Parametercontent.Add(lblI004.Text & " " & lblI004b.Text & ": " & CbBxParaIOI004.Text)
        myDevice.Parametercontent.Add(LblI058.Text & " " & lblI090b.Text & ": " & cbbxI058.Text)

        ' Same firmware exclusion as loading and saving: the feature section is added only when
        ' the firmware string does not contain 2000105114.
        If myDevice.Identification.FWString.Contains("2000105114") = False Then
            myDevice.Parametercontent.Add("")
            myDevice.Parametercontent.Add(TbPgPara_Feature.Text)
            myDevice.Parametercontent.Add(lblF07.Text & " " & lblF007b.Text & ": " & cbBxF007.Text)
        End If

        myDevice.Parametercontent.Add("")
        myDevice.Parametercontent.Add("")
        myDevice.Parametercontent.Add(TbPgPara_Comm.Text)
            myDevice.Parametercontent.Add(LblA080.Text & " " & lblA080b.Text & ": " & cbbxA080.Text)
            myDevice.Parametercontent.Add("")
        myDevice.Parametercontent.Add("")

    End Sub

    ''' <summary>
    ''' Rebuilds the statistics protocol list: a heading per group followed by its label;value
    ''' lines, then the error history.
    ''' </summary>
    Private Sub SetStatContent()
        Dim str As String = ""


        If IsNothing(myDevice.Statisticscontent) Then
            myDevice.Statisticscontent = New List(Of String)
        Else

        End If
        myDevice.Statisticscontent.Clear()

        myDevice.Statisticscontent.Add(TbPgUserStat_.Text)

        myDevice.Statisticscontent.Add(GrpBxUserCounter1.Text)
        AddEditVisuItems(myDevice.UserCounterEdit)

        myDevice.Statisticscontent.Add(GrpBxUserErrors1.Text)
        AddEditVisuItems(myDevice.UserStatEdit)

        myDevice.Statisticscontent.Add(GrpBxUserMaxValue.Text)
        AddEditVisuItems(myDevice.UserMaxValueEdit)

        myDevice.Statisticscontent.Add(GrpBxUserTimeCnt.Text)
        AddEditVisuItems(myDevice.UserTimeCntEdit)

        myDevice.Statisticscontent.Add(GrpBxUserOutputCounter.Text)
        AddEditVisuItems(myDevice.UserOutputCounterEdit)

        myDevice.Statisticscontent.Add("")
        myDevice.Statisticscontent.Add(TbPgStat_ges.Text)

        myDevice.Statisticscontent.Add(GrpBxCounter1.Text)
        AddEditVisuItems(myDevice.RalravioCounterEdit)

        myDevice.Statisticscontent.Add(GrpBxErrors1.Text)
        AddEditVisuItems(myDevice.RalravioStatEdit)

        myDevice.Statisticscontent.Add(GrpBxMaxValue.Text)
        AddEditVisuItems(myDevice.MaxValueEdit)

        myDevice.Statisticscontent.Add(GrpBxTimeCnt.Text)
        AddEditVisuItems(myDevice.TimeCntEdit)

        myDevice.Statisticscontent.Add(GrpBxOutputCounter.Text)
        AddEditVisuItems(myDevice.OutputCounterEdit)


        myDevice.Statisticscontent.Add("")
        myDevice.Statisticscontent.Add(TbPgStat_Hist.Text)
        ' The double semicolon leaves the middle column empty, so the operating hours line up with
        ' the hour column of the error lines below (label;code;hour).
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
    ''' Adds label;value for each non-null item whose label is not empty. A null list adds nothing.
    ''' </summary>
    Private Sub AddEditVisuItems(ListEditVisuItems As clsDeviceFDU500.clsListEditVisuItems)
        Dim str As String = ""
        If Not IsNothing(ListEditVisuItems) Then
            For i6 = 0 To ListEditVisuItems.GetAnz() - 1
                If Not IsNothing(ListEditVisuItems.EditVisuItems(i6)) Then
                    str = ListEditVisuItems.EditVisuItems(i6).Label.Text
                    If str <> "" Then
                        str = str & ";" & ListEditVisuItems.EditVisuItems(i6).Edit.Text
                        myDevice.Statisticscontent.Add(str)
                    End If
                End If
            Next
        End If
    End Sub

    Private Sub BtnSaveStat_Click(sender As Object,
                                  e As EventArgs) Handles BtnSaveStat.Click
        ' Both lists are rebuilt from the controls just before the event is raised, so the handler
        ' sees the current texts.
        SetParaContent()
        SetStatContent()
        RaiseEvent frmSaveProtocol(0, 4, 0, 0)
    End Sub

    ''' <summary>
    ''' One-shot timer: the first tick switches it off and nothing else happens.
    ''' </summary>
    Private Sub TimerServices_Tick(sender As Object, e As EventArgs) Handles TimerServices.Tick
        If TimerServices.Enabled Then
            TimerServices.Enabled = False
        End If
    End Sub

    Private Sub frmDeviceFDU500_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' A catalog device has IdentNr 0 and SerialNr 1 (see isCatalogDevice). Polling and
        ' device-only functions are switched off, and the hardware selection combo box is enabled.
        If isCatalogDevice() Then
            TimerK5.Enabled = False
            CbBxHWPara3.Enabled = True

            GrpBxParasDev.Enabled = False
            BtnReadUserStat.Enabled = False
            BtnReadStat.Enabled = False
            BtnSaveStat.Enabled = False
            BtnReadHistorie.Enabled = False
            BtnResetHistorie.Enabled = False

            GrpBxUpdateFirmware.Enabled = False
            GrpBxPassword.Enabled = False
            GrpBxPassword.Visible = True

            ' Without hardware project data, only the Parameters tab and the TbPgExtras2 sub-tab
            ' remain. Selections get defaults (no hardware entry, first option, last firmware
            ' entry) and the user is asked to choose a configuration.
            If myDevice.K5HWParas.ProjectdataLoaded = False Then 'No Project Data
                TC_Parameter.TabPages.Clear()

                TC.TabPages.Remove(ProcessValues)
                TC.TabPages.Remove(Statistics)
                TC.TabPages.Clear()
                TC.TabPages.Add(Parameters)

                TC_Parameter.TabPages.Clear()
                TC_Parameter.TabPages.Add(TbPgExtras2)

                GrpBxUpdateFirmware.Enabled = False
                GrpBxPassword.Enabled = False

                LblHWParasStr.Text = ""

                TxtBxHWPara1.Text = myDevice.Identification.HWVariante
                CbBxHWPara3.SelectedIndex = -1
                CbBxHWPara8.SelectedIndex = 0
                CbBxFW.SelectedIndex = CbBxFW.Items.Count - 1

                MessageBox.Show("Please select Hardware-configuration.")
            End If
            grpBxDongle.Visible = False
            BtnHWConfig.Visible = True

        End If

    End Sub

    Private Function isCatalogDevice() As Boolean
        ' And evaluates both comparisons; only IdentNr 0 together with SerialNr 1 counts as a
        ' catalog device.
        Return (myDevice.Identification.IdentNr = 0 And myDevice.Identification.SerialNr = 1)
    End Function


    Private Sub enControl4CatalogDevice()
        'enable if non user data initialsation only
        cbBxF007.Enabled = True
    End Sub


    Private Sub RTBxAnzeige_TextChanged(sender As Object, e As EventArgs) Handles RTBxAnzeige.TextChanged
        ' Turning AutoSize off and on again makes the box recompute its size for the new text.
        RTBxAnzeige.AutoSize = False
        RTBxAnzeige.AutoSize = True

    End Sub

    Private Sub ProcessValues_Resize(sender As Object, e As EventArgs) Handles ProcessValues.Resize
        ' For example, with a status box height of 20 and PanelOffset 15: 5*20 + 30 - 30 = 100.
        ' The width is half the tab width minus 45, so 355 for an 800-pixel tab.
        grpBxPrStatus2.Height = 5 * TxtBxBetriebsStatus.Height + 2 * PanelOffset - 30
        grpBxPrStatus2.Width = CInt(ProcessValues.Width / 2 - PanelOffset - 30)
        grpBxPrStatus2.Location = New Point(3, 0)

        TxtBxFlamme1.Parent = grpBxPrStatus2
        ' Boxes are stacked 3 pixels apart starting at PanelOffset. Each label sits PanelOffset to
        ' the right of its box, slightly lower to line up with the text.
        TxtBxFlamme1.Location = New Point(PanelOffset, PanelOffset)
        lblPrFlame1.Location = New Point(2 * PanelOffset + TxtBxFlamme1.Width, TxtBxFlamme1.Location.Y + 2)

        TxtBxOutputVol.Parent = grpBxPrStatus2
        TxtBxOutputVol.Location = New Point(PanelOffset, TxtBxFlamme1.Location.Y + 3 + TxtBxFlamme1.Height)
        lblPr05VOutput.Location = New Point(2 * PanelOffset + TxtBxOutputVol.Width, TxtBxOutputVol.Location.Y + 2)

        txtBxPrMainVoltage.Parent = grpBxPrStatus2
        txtBxPrMainVoltage.Location = New Point(PanelOffset, TxtBxOutputVol.Location.Y + 3 + TxtBxOutputVol.Height)
        lblPrMainVoltage.Location = New Point(2 * PanelOffset + txtBxPrMainVoltage.Width, txtBxPrMainVoltage.Location.Y + 2)

        txtBxPrTemp.Parent = grpBxPrStatus2
        txtBxPrTemp.Location = New Point(PanelOffset, txtBxPrMainVoltage.Location.Y + 3 + txtBxPrTemp.Height)
        lblPrTemp.Location = New Point(2 * PanelOffset + txtBxPrTemp.Width, txtBxPrTemp.Location.Y + 2)

        ' Same example gives 6*20 + 30 - 40 = 110. The group sits directly below grpBxPrStatus2.
        grpBxPrStatus3.Height = 6 * TxtBxBetriebsStatus.Height + 2 * PanelOffset - 40
        grpBxPrStatus3.Width = CInt(ProcessValues.Width / 2 - PanelOffset - 30)
        grpBxPrStatus3.Location = New Point(4, grpBxPrStatus2.Location.Y + grpBxPrStatus2.Height)

        TxtBxFCode.Parent = grpBxPrStatus3
        TxtBxFCode.Location = New Point(PanelOffset, PanelOffset)
        lblFehlercode.Location = New Point(2 * PanelOffset + TxtBxFCode.Width, TxtBxFCode.Location.Y + 2)

        TxtBxWCode.Parent = grpBxPrStatus3
        TxtBxWCode.Location = New Point(PanelOffset, TxtBxFCode.Location.Y + 3 + TxtBxWCode.Height)
        lblWarncode.Location = New Point(2 * PanelOffset + TxtBxWCode.Width, TxtBxWCode.Location.Y + 2)

        TxtBxGeraeteStatus.Parent = grpBxPrStatus3
        TxtBxGeraeteStatus.Location = New Point(PanelOffset, TxtBxWCode.Location.Y + 3 + TxtBxGeraeteStatus.Height)
        LblGeraeteStatus.Location = New Point(2 * PanelOffset + TxtBxGeraeteStatus.Width, TxtBxGeraeteStatus.Location.Y + 3)

        TxtBxBetriebsStatus.Parent = grpBxPrStatus3
        TxtBxBetriebsStatus.Location = New Point(PanelOffset, TxtBxGeraeteStatus.Location.Y + 3 + TxtBxBetriebsStatus.Height)
        LblBetriebsStatus.Location = New Point(2 * PanelOffset + TxtBxBetriebsStatus.Width, TxtBxBetriebsStatus.Location.Y + 4)

        RTBxAnzeige.Parent = grpBxPrStatus
        RTBxAnzeige.Size = New Size(100, 30)
    End Sub

    Private Sub CbBxParaIOI004_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CbBxParaIOI004.SelectedIndexChanged
        Debug.WriteLine("I004: SelectedIndex Value:" & CbBxParaIOI004.SelectedIndex.ToString())
        ' Index -1 means the selection was cleared, so there is nothing to check.
        If CbBxParaIOI004.SelectedIndex = -1 Then Return
        I004_Changed()
    End Sub

    ''' <summary>
    ''' Checks A001 against the range allowed for the I004 selection: index 0 allows 2 to 20,
    ''' indices 1 and 3 allow 5 to 20, index 2 allows 2 to 5. For example, index 2 with A001 = 10
    ''' proposes 2. A001 is changed only if showMessageResult returns True. Non-numeric A001 text
    ''' and other indices are not checked.
    ''' </summary>
    Private Sub I004_Changed()
        Dim selIndex As Integer = getIndex(CbBxParaIOI004)
        If IsNumeric(txtBxA001.Text) Then
            Dim a001Value As Integer = CInt(txtBxA001.Text)
            If selIndex = 0 Then
                If a001Value < 2 Or a001Value > 20 Then
                    If showMessageResult("I004: " & CbBxParaIOI004.Text, "Error: " & LblA001.Text & " = " & txtBxA001.Text, LblA001.Text & " will be modified to " & CStr(2) & ".", Nothing) Then txtBxA001.Text = "2"
                End If
            End If
            If selIndex = 1 Or selIndex = 3 Then
                If a001Value < 5 Or a001Value > 20 Then
                    If showMessageResult("I004: " & CbBxParaIOI004.Text, "Error: " & LblA001.Text & " = " & txtBxA001.Text, LblA001.Text & " will be modified to " & CStr(5) & ".", Nothing) Then txtBxA001.Text = "5"
                End If
            End If
            If selIndex = 2 Then
                If a001Value < 2 Or a001Value > 5 Then
                    If showMessageResult("I004: " & CbBxParaIOI004.Text, "Error: " & LblA001.Text & " = " & txtBxA001.Text, LblA001.Text & " will be modified to " & CStr(2) & ".", Nothing) Then txtBxA001.Text = "2"
                End If
            End If
        End If
    End Sub

    Private Sub updateI06x()
        checkInterfacePara()
    End Sub

    Private Sub btnWritePassphrase_Click(sender As Object, e As EventArgs) Handles btnWritePassphrase.Click
        myDevice.Need_ProgMode_ON = True
        ' Selection index 4 of CbBxHWPara8 needs access level 11; every other selection needs 255.
        If CbBxHWPara8.SelectedIndex = 4 Then
            myDevice.Need_Accesslevel = 11
        Else
            myDevice.Need_Accesslevel = 255
        End If
        Dim pwDlg As New frmPasswordDlg
        pwDlg.Version = myDevice.Identification.FWString
        pwDlg.ShowDialog()
        ' Only a positive Match continues. CUShort needs the password text to be a number from 0
        ' to 65535, otherwise the conversion throws.
        If pwDlg.Match > 0 Then
            myDevice.DevicePin = CUShort(pwDlg.Password)
            myDevice.Startwritepassphrase(txtBxPassphrase.Text)
            ' Sets read/write flag 19 and starts TimerK5 after the passphrase write has been
            ' started.
            DataRW(19) = True
            TimerK5.Enabled = True
        End If
        ' The dialog is disposed whether or not the password matched.
        pwDlg.Dispose()
    End Sub

    Private Sub txtBxWritePassphrase_TextChanged(sender As Object, e As EventArgs) Handles txtBxPassphrase.TextChanged
        btnWritePassphrase.Enabled = False
        ' The button is enabled only for 12 to 16 characters inclusive: 11 characters leave it
        ' disabled, 16 enable it.
        If txtBxPassphrase.TextLength >= 12 And txtBxPassphrase.TextLength <= 16 Then btnWritePassphrase.Enabled = True
    End Sub

    Private Sub resizeParaNavigation(costumer As Integer)
        Dim margin As Integer = 5
        ' Gap is the horizontal space between the Load and Save buttons. For example, Load at X =
        ' 5 with width 75 and Save at X = 90 gives a gap of 10.
        Dim gap As Integer = BtnSave.Location.X - BtnLoad.Location.X - BtnLoad.Width
        ' Fits both buttons, one gap and a margin on each side: 75 + 75 + 10 + 10 = 170 in the
        ' example above. The group is placed 10 pixels to the right of the tool group.
        GrpBxParasFile.Width = BtnLoad.Width + BtnSave.Width + 2 * margin + gap
        GrpBxParasFile.Location = New Point(GrpBxParaTool.Location.X + GrpBxParaTool.Width + 2 * margin, GrpBxParasFile.Location.Y)
        ' For values 3 and 4, the group is widened by the import button and one gap, the import
        ' button is placed after Save, and the group is right-aligned in the Parameters tab.
        If costumer = 3 Or costumer = 4 Then
            GrpBxParasFile.Width = GrpBxParasFile.Width + btnImport.Width + gap
            btnImport.Location = New Point(BtnSave.Location.X + gap + BtnSave.Width, BtnLoad.Location.Y)
            GrpBxParasFile.Location = New Point(Parameters.Width - margin - GrpBxParasFile.Width, GrpBxParasFile.Location.Y)
        End If
    End Sub

End Class
