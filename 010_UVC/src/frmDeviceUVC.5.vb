' Drives the device window for a UVC unit. The window finds the event behind a clicked
' flame-history chart point. It starts output-history reads and statistics resets, using DataRW
' busy flags and TimerK5. It lays out each tab page again whenever the page is resized. On first
' show, a device with no loaded project hardware data is reduced to the parameter and extras
' pages. BtnHWConfig_Click then fixes the hardware parameters, puts the pages back and saves the
' device content as a .dev file in the project folder.
Imports System.ComponentModel
Imports System.Drawing.Drawing2D
Imports System.Runtime.CompilerServices
Imports System.Threading
Imports System.Windows.Forms.DataVisualization.Charting
Imports PrideToInterfaces
Imports PrideToInterfaces.Types


Partial Public Class frmDeviceUVC
    Inherits System.Windows.Forms.Form
    Implements iSetLanguage


    ''' <summary>
    ''' Handler signatures that take a single ID string, for closing and focus notifications.
    ''' </summary>
    Delegate Sub frmClosingEventHandler(ID As String)
    Delegate Sub frmGotFocusEventHandler(ID As String)

    Private inf As New List(Of Integer)

    ''' <summary>
    ''' Aufzählung verschiedener DataReads vom Device
    ''' </summary>
    Enum DataRead As UInteger
        ''' <summary>
        ''' Members take values 0 to 12 in the order listed, so Paras is 0 and OutputStat is 12.
        ''' </summary>
        Paras
        HWParas
        UserStat
        Kromstat
        History
        StreamRalravioCounter
        StreamCustomCounter
        StreamCostumMaxValue
        StreamUserTimeCnt
        StreamRalravioMaxValue
        StreamTimeCnt
        EventStat
        OutputStat
    End Enum


    ''' <summary>
    ''' Fourteen busy flags, indices 0 to 13. A True entry makes the matching click handler return
    ''' at once, so a second click cannot start the same device operation while one is running.
    ''' </summary>
    Private DataRW(13) As Boolean
    ''' <summary>
    ''' With VB's upper-bound sizing, RWOutputStat - 1 as the bound gives exactly RWOutputStat
    ''' elements.
    ''' </summary>
    Dim aDataRead(RWOutputStat - 1) As Boolean

    Dim Random As New System.Random
    Dim pointIndex As Integer = 0

    ''' <summary>
    ''' Hit-tests the flame-history chart at the mouse position and acts only on data points. The
    ''' series name picks an event code. The search then stops at the first K9_Event_Stream entry
    ''' with that sEvent and adds the clicked PointIndex. Example: first code 4 entry at position
    ''' 10, third point clicked (PointIndex 2), index becomes 12.
    ''' </summary>
    Private Sub Chart1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)

        ' The hit test runs outside the Try, so only the stream search below is covered by the
        ' message box.
        Dim result As System.Windows.Forms.DataVisualization.Charting.HitTestResult = Chart_FlameHist.HitTest(e.X, e.Y)
        Try


            ' When the mouse was clicked on a location where a data point is'
            If result.ChartElementType = ChartElementType.DataPoint Then

                Dim index As Integer
                Dim serieName As String = result.Series.Name

                ' Series names map to event codes: Geraetefehler 1, Verriegelung 2, Blockade 3,
                ' Warnung 4, Betrieb 5, FlammeEin 6, FlammeAus 7.
                Select Case serieName

                    Case "Serie_Geraetefehler"
                        For index = 0 To myDevice.K9_Event_Stream.Length
                            If myDevice.K9_Event_Stream(index).sEvent = 1 Then
                                index += result.PointIndex
                                Exit For
                            End If
                        Next
                    Case "Serie_Verriegelung"
                        For index = 0 To myDevice.K9_Event_Stream.Length
                            If myDevice.K9_Event_Stream(index).sEvent = 2 Then
                                index += result.PointIndex
                                Exit For
                            End If
                        Next

                    Case "Serie_Blockade"
                        For index = 0 To myDevice.K9_Event_Stream.Length
                            If myDevice.K9_Event_Stream(index).sEvent = 3 Then
                                index += result.PointIndex
                                Exit For
                            End If
                        Next

                    Case "Serie_Warnung"
                        For index = 0 To myDevice.K9_Event_Stream.Length
                            If myDevice.K9_Event_Stream(index).sEvent = 4 Then
                                index += result.PointIndex
                                Exit For
                            End If
                        Next
                    Case "Serie_Betrieb"
                        For index = 0 To myDevice.K9_Event_Stream.Length
                            If myDevice.K9_Event_Stream(index).sEvent = 5 Then
                                index += result.PointIndex
                                Exit For
                            End If
                        Next
                    Case "Serie_FlammeEin"
                        For index = 0 To myDevice.K9_Event_Stream.Length
                            If myDevice.K9_Event_Stream(index).sEvent = 6 Then
                                index += result.PointIndex
                                Exit For
                            End If
                        Next
                    Case "Serie_FlammeAus"
                        For index = 0 To myDevice.K9_Event_Stream.Length
                            If myDevice.K9_Event_Stream(index).sEvent = 7 Then
                                index += result.PointIndex
                                Exit For
                            End If
                        Next
                    Case Else
                        ' An unknown series name is only written to the console; no message box is
                        ' shown.
                        Console.WriteLine("[MSChart] Error 404. Serie nicht vorhanden")
                End Select


                Exit Sub
            End If
        Catch ex As Exception
            ' Any exception during the stream search is shown with its message and not passed on.
            MessageBox.Show("Kein Ereignis ausgewählt " & ex.Message)

        End Try

    End Sub


    ''' <summary>
    ''' Opens the K1 logger window on the device's K1Data, passing the device and this form. The
    ''' button is disabled afterwards, so this button cannot open a second logger.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles btnK1Logger.Click
        frmK1Logger = New frmK1Logger(myDevice.K1Data, myDevice, Me)
        frmK1Logger.Show()
        btnK1Logger.Enabled = False
    End Sub

    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()
        ' Initialisierungen nach dem InitializeComponent()-Aufruf hinzufügen.
        get4366value = 0
        ' PanelOffset is the pixel margin used by the resize handlers. Those handlers skip their
        ' layout block while it compares equal to Nothing, which is zero for a number.
        PanelOffset = 15

    End Sub

    Private Sub btnUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If DataRW(RWOutputStat) = True Then Exit Sub
        If myDevice.StartReadOutputHistory() = True Then
            DataRW(RWOutputStat) = True
            TimerK5.Enabled = True
        End If
    End Sub



    ''' <summary>
    ''' Ignores the click while the output-history operation is busy. The busy flag is set and
    ''' TimerK5 enabled only when StartReadOutputHistory reports success.
    ''' </summary>
    Private Sub btnUpdate_Click_1(sender As Object, e As EventArgs) Handles btnUpdate.Click
        If DataRW(RWOutputStat) = True Then Exit Sub
        If myDevice.StartReadOutputHistory() = True Then
            DataRW(RWOutputStat) = True
            TimerK5.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' The group box fills the page height minus two margins and the button. The button sits one
    ''' margin above the bottom. Example: height 400, offset 15, button 23 gives a box height of 347
    ''' and a button y of 362.
    ''' </summary>
    Private Sub TbPgStat_FlaHist_Resize(sender As Object, e As EventArgs) Handles TbPgStat_FlaHist.Resize
        grbxFlameHist.Height = TbPgStat_FlaHist.Height - 2 * PanelOffset - btnUpdate.Height
        btnUpdate.Location = New Point(PanelOffset, TbPgStat_FlaHist.Height - PanelOffset - btnUpdate.Height)
    End Sub


    ''' <summary>
    ''' Stacks three rows: counters across the full width, then max values on the left with time
    ''' counters on the right, then errors across the full width. A button and progress-bar row sits
    ''' at the bottom.
    ''' </summary>
    Private Sub TbPgUserStat__Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles TbPgUserStat_.Resize
        ' Math.Max keeps the value non-negative before it is stored in the UInt16; the Double from
        ' / is rounded on assignment.
        Dim newHeight As UInt16
        If PanelOffset <> Nothing Then
            ' A page shorter than 5 * PanelOffset plus the button height, as in a minimized
            ' window, gives group boxes of height 0. Example: height 500, offset 15, button 23
            ' gives (500 - 75 - 23) / 3 = 134.
            newHeight = Math.Max(0, (TbPgUserStat_.Height - 5 * PanelOffset - BtnReadUserStat.Height) / 3)
            GrpBxUserCounter1.Height = newHeight
            GrpBxUserCounter1.Width = TbPgUserStat_.Width - 2 * PanelOffset
            GrpBxUserCounter1.Location = New System.Drawing.Point(PanelOffset, PanelOffset)

            ' The right column starts at half the width plus two margins and is half the width
            ' minus three margins wide. Example: width 600, offset 15 gives x 330 and width 255,
            ' while the left box spans 15 to 270.
            GrpBxUserTimeCnt.Location = New System.Drawing.Point(TbPgUserStat_.Width / 2 + 2 * PanelOffset, 2 * PanelOffset + newHeight)
            GrpBxUserTimeCnt.Height = newHeight
            GrpBxUserTimeCnt.Width = TbPgUserStat_.Width / 2 - 3 * PanelOffset

            GrpBxUserMaxValue.Location = New System.Drawing.Point(PanelOffset, 2 * PanelOffset + newHeight)
            GrpBxUserMaxValue.Height = newHeight
            GrpBxUserMaxValue.Width = TbPgUserStat_.Width / 2 - 3 * PanelOffset

            GrpBxUserErrors1.Location = New System.Drawing.Point(PanelOffset, 3 * PanelOffset + 2 * newHeight)
            GrpBxUserErrors1.Height = newHeight
            GrpBxUserErrors1.Width = TbPgUserStat_.Width - 2 * PanelOffset

            BtnReadUserStat.Location = New System.Drawing.Point(PanelOffset, TbPgUserStat_.Height - PanelOffset - BtnReadUserStat.Height)
            BtnResetUserStat.Location = New System.Drawing.Point(2 * PanelOffset + BtnReadUserStat.Width, TbPgUserStat_.Height - PanelOffset - BtnReadUserStat.Height)
            ProgressBarUserStat.Location = New System.Drawing.Point(3 * PanelOffset + BtnReadUserStat.Width + BtnResetUserStat.Width, TbPgUserStat_.Height - PanelOffset - BtnReadUserStat.Height)
            ' The progress bar takes what is left of the row after two buttons and four margins.
            ' Example: width 600, buttons 75 each gives 390.
            ProgressBarUserStat.Width = TbPgUserStat_.Width - 4 * PanelOffset - BtnReadUserStat.Width - BtnResetUserStat.Width
        End If
        ' Device edit controls are arranged only once myDevice exists. The error panel gets the
        ' extra -13 argument. Exceptions are swallowed so a failed arrangement never stops the
        ' resize.
        Try
            If Not IsNothing(myDevice) Then
                ArrangeEdits(myDevice.UserStatEdit, PanelUserErrors1, -13)
                ArrangeEdits(myDevice.UserTimeCntEdit, GrpBxUserTimeCnt)
                ArrangeEdits(myDevice.UserMaxValueEdit, GrpBxUserMaxValue)
                ArrangeEdits(myDevice.UserCounterEdit, GrpBxUserCounter1)
            End If
        Catch ex As Exception
        End Try
    End Sub


    ''' <summary>
    ''' Same three-row layout as the user statistics page, but with three buttons in the bottom row.
    ''' </summary>
    Private Sub TbPgStat_ges_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles TbPgStat_ges.Resize
        Dim newHeight As UInt16
        If PanelOffset <> Nothing Then
            newHeight = Math.Max(0, (TbPgStat_ges.Height - 5 * PanelOffset - BtnReadStat.Height) / 3)
            GrpBxCounter1.Height = newHeight
            GrpBxCounter1.Width = TbPgStat_ges.Width - 2 * PanelOffset
            GrpBxCounter1.Location = New System.Drawing.Point(PanelOffset, PanelOffset)

            GrpBxTimeCnt.Location = New System.Drawing.Point(TbPgStat_ges.Width / 2 + 2 * PanelOffset, 2 * PanelOffset + newHeight)
            GrpBxTimeCnt.Height = newHeight
            GrpBxTimeCnt.Width = TbPgStat_ges.Width / 2 - 3 * PanelOffset

            GrpBxMaxValue.Location = New System.Drawing.Point(PanelOffset, 2 * PanelOffset + newHeight)
            GrpBxMaxValue.Height = newHeight
            GrpBxMaxValue.Width = TbPgStat_ges.Width / 2 - 3 * PanelOffset

            GrpBxErrors1.Location = New System.Drawing.Point(PanelOffset, 3 * PanelOffset + 2 * newHeight)
            GrpBxErrors1.Height = newHeight
            GrpBxErrors1.Width = TbPgStat_ges.Width - 2 * PanelOffset

            BtnReadStat.Location = New System.Drawing.Point(PanelOffset, TbPgStat_ges.Height - PanelOffset - BtnReadUserStat.Height)
            BtnSaveStat.Location = New System.Drawing.Point(2 * PanelOffset + BtnReadStat.Width, TbPgStat_ges.Height - PanelOffset - BtnReadStat.Height)
            btnResetStat.Location = New System.Drawing.Point(3 * PanelOffset + BtnReadStat.Width + BtnSaveStat.Width, TbPgStat_ges.Height - PanelOffset - BtnReadStat.Height)
            ProgressBarStat.Location = New System.Drawing.Point(4 * PanelOffset + BtnReadStat.Width + BtnSaveStat.Width + btnResetStat.Width, TbPgStat_ges.Height - PanelOffset - BtnReadStat.Height)
            ' Width minus five margins and three buttons. Example: 600 wide with 75-pixel buttons
            ' gives 300.
            ProgressBarStat.Width = TbPgStat_ges.Width - 5 * PanelOffset - BtnReadStat.Width - BtnSaveStat.Width - btnResetStat.Width
        End If
        Try
            If Not IsNothing(myDevice) Then
                ArrangeEdits(myDevice.RalravioStatEdit, PanelErrors1, -13)
                ArrangeEdits(myDevice.TimeCntEdit, GrpBxTimeCnt)
                ArrangeEdits(myDevice.MaxValueEdit, GrpBxMaxValue)
                ArrangeEdits(myDevice.RalravioCounterEdit, GrpBxCounter1)
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub TbPgStat_Hist_Resize(sender As Object, e As EventArgs) Handles TbPgStat_Hist.Resize
        ' Both buttons sit 30 pixels above the page bottom. The read button's x comes from
        ' StreamMaxValue, and the reset button's x is 20 plus the read button's width.
        BtnReadHistorie.Location = New System.Drawing.Point(StreamMaxValue, TbPgStat_Hist.Height - 30)
        BtnResetHistorie.Location = New System.Drawing.Point(20 + BtnReadHistorie.Width, TbPgStat_Hist.Height - 30)
    End Sub

    ''' <summary>
    ''' Places the logger button two button widths from the right edge. The flame-intensity box is
    ''' inset a tenth of the page width on each side, 200 high and 20 pixels below pnlK1Info. Its
    ''' bar is inset a tenth of the box width, and labels lbl0 to lbl100 sit at each tenth of the
    ''' bar, shifted left by StreamMaxValue.
    ''' </summary>
    Private Sub ProcessValues_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles ProcessValues.Resize

        btnK1Logger.Location = New System.Drawing.Point(ProcessValues.Width - btnK1Logger.Width * 2, btnK1Logger.Height)
        grpbxFlameIntenseOffset = ProcessValues.Width / 10
        grpbxFlameIntense.Width = ProcessValues.Width - 2 * grpbxFlameIntenseOffset
        grpbxFlameIntense.Height = 200
        newPgbFlameIntenseOffset = grpbxFlameIntense.Width / 10
        newPgbFlameIntenseWidth = grpbxFlameIntense.Width - 2 * newPgbFlameIntenseOffset
        ' With the fixed height of 200 this is 40, so the bar sits at y 60 and the scale labels at
        ' y 140. Example: page width 1000 gives a box width of 800, bar offset 80 and bar width
        ' 640, so lbl50 is at x 400 - StreamMaxValue.
        newPgbFlameIntenseHoffset = grpbxFlameIntense.Height * 1 / 5


        grpbxFlameIntense.Location = New System.Drawing.Point(grpbxFlameIntenseOffset, (pnlK1Info.Location.Y + pnlK1Info.Height + 20))
        pgbFlameIntense.Width = newPgbFlameIntenseWidth
        pgbFlameIntense.Location = New System.Drawing.Point(newPgbFlameIntenseOffset, newPgbFlameIntenseHoffset + 20)

        lbl0.Location = New System.Drawing.Point(newPgbFlameIntenseOffset - StreamMaxValue, newPgbFlameIntenseHoffset + 100)

        lbl10.Location = New System.Drawing.Point(newPgbFlameIntenseOffset - StreamMaxValue + newPgbFlameIntenseWidth / 10, newPgbFlameIntenseHoffset + 100)
        lbl20.Location = New System.Drawing.Point(newPgbFlameIntenseOffset - StreamMaxValue + newPgbFlameIntenseWidth / 5, newPgbFlameIntenseHoffset + 100)
        lbl30.Location = New System.Drawing.Point(newPgbFlameIntenseOffset - StreamMaxValue + newPgbFlameIntenseWidth * 3 / 10, newPgbFlameIntenseHoffset + 100)
        lbl40.Location = New System.Drawing.Point(newPgbFlameIntenseOffset - StreamMaxValue + newPgbFlameIntenseWidth * 4 / 10, newPgbFlameIntenseHoffset + 100)
        lbl50.Location = New System.Drawing.Point(newPgbFlameIntenseOffset - StreamMaxValue + newPgbFlameIntenseWidth / 2, newPgbFlameIntenseHoffset + 100)
        lbl60.Location = New System.Drawing.Point(newPgbFlameIntenseOffset - StreamMaxValue + newPgbFlameIntenseWidth * 6 / 10, newPgbFlameIntenseHoffset + 100)
        lbl70.Location = New System.Drawing.Point(newPgbFlameIntenseOffset - StreamMaxValue + newPgbFlameIntenseWidth * 7 / 10, newPgbFlameIntenseHoffset + 100)
        lbl80.Location = New System.Drawing.Point(newPgbFlameIntenseOffset - StreamMaxValue + newPgbFlameIntenseWidth * 8 / 10, newPgbFlameIntenseHoffset + 100)
        lbl90.Location = New System.Drawing.Point(newPgbFlameIntenseOffset - StreamMaxValue + newPgbFlameIntenseWidth * 9 / 10, newPgbFlameIntenseHoffset + 100)
        lbl100.Location = New System.Drawing.Point(newPgbFlameIntenseOffset - StreamMaxValue + newPgbFlameIntenseWidth, newPgbFlameIntenseHoffset + 100)

    End Sub


    Private Sub btnResetStat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnResetStat.Click
        Dim QueryString As String
        Dim caption As String

        ' DataRW(2) marks a statistics reset in progress.
        If DataRW(2) = True Then Exit Sub

        QueryString = msg("stat")
        caption = msg("reStat")

        ' Displays a MessageBox using the Question icon.'
        Dim Result As DialogResult = MessageBox.Show(QueryString, caption, MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        If Result = DialogResult.No Then
            Exit Sub
        End If

        Dim myDlg As frmPasswordDlg

        myDlg = New frmPasswordDlg
        myDlg.ShowDialog()

        ' Only a positive Match sends the password as DevicePin and starts the reset. The busy
        ' flag and TimerK5 are set without checking StartResetStat's result. The dialog is
        ' disposed whether or not the password matched.
        If myDlg.Match > 0 Then
            myDevice.DevicePin = myDlg.Password
            myDevice.StartResetStat()
            DataRW(2) = True
            TimerK5.Enabled = True
        End If
        myDlg.Dispose()
    End Sub


    Private Sub TbPgParameters_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles TbPgParameters.Resize
        ' The inner tab control takes the page height minus the device group box and 15 pixels.
        ' The three group boxes line up below it, each placed StreamMaxValue to the right of the
        ' one before.
        Me.TCParameter.Height = Me.TbPgParameters.Height - Me.GrpBxParasDev.Height - 15
        Me.GrpBxParasDev.Location = New System.Drawing.Point(5, Me.TCParameter.Height + 5)
        Me.GrpBxParaTool.Location = New System.Drawing.Point(Me.GrpBxParasDev.Location.X + Me.GrpBxParasDev.Width + StreamMaxValue, Me.TCParameter.Height + 5)
        Me.GrpBxParasFile.Location = New System.Drawing.Point(Me.GrpBxParaTool.Location.X + Me.GrpBxParaTool.Width + StreamMaxValue, Me.TCParameter.Height + 5)
    End Sub


    Private Sub frmDeviceUVC_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown

        ' Button states are refreshed first, whatever the device identification.
        Disable_enable_buttons()
        ' Applies only to a device with no IdentNr and SerialNr 1. Without loaded project hardware
        ' data, only the parameters and extras pages stay. The hardware variant replaces the
        ' "UVC1" text, and the configuration step runs at once as if BtnHWConfig had been clicked.
        If myDevice.Identification.IdentNr = Nothing And myDevice.Identification.SerialNr = 1 Then
            Me.TxtBxHWPara1.Text = "UVC1"
            If Not myDevice.K5HWParas.ProjectdataLoaded Then
                Me.TC.TabPages.Clear()
                Me.TC.TabPages.Add(TbPgParameters)
                Me.TCParameter.TabPages.Clear()
                Me.TCParameter.TabPages.Add(TbPgExtras)
                Me.LblHWParasStr.Text = ""
                Me.TxtBxHWPara1.Text = myDevice.Identification.HWVariante
                BtnHWConfig_Click(Me, e)
            End If
            Me.BtnHWConfig.Visible = True
        End If

    End Sub


    Private Sub BtnHWConfig_Click(sender As Object, e As EventArgs) Handles BtnHWConfig.Click
        ' Untyped, so SelectedIndex and focus are late-bound calls on whatever control is found.
        Dim newControl

        Try
            ' Every ComboBox in the hardware group must have a selection. The first one without a
            ' selection gets focus and nothing is converted or saved.
            For Each newControl In Me.GrpBxHWParas.Controls

                If TypeOf (newControl) Is ComboBox Then
                    If newControl.SelectedIndex = -1 Then
                        newControl.focus()
                        Exit Sub
                    End If
                End If

            Next
        Catch ex As Exception
            ' An exception while checking the controls also ends the method before anything is
            ' written.
            Exit Sub
        End Try

        Dim newConfig As Boolean

        HWParas_from_dlg()
        newConfig = False


        ' Copies each item's Writedata into ProjectData before conversion, so the converted data
        ' matches the values just set.
        For i As Integer = 0 To (myDevice.K5HWParas.ViewItemInfonumber.Length - 1)
            myDevice.K5HWParas.ViewItemInfonumber(i).ProjectData = myDevice.K5HWParas.ViewItemInfonumber(i).Writedata
        Next
        myDevice.ConvertLoadedData(myDevice.K5HWParas)

        ' Pages are inserted only when absent (IndexOf below 0). This restores what the Shown
        ' handler removed without duplicating pages on later clicks.
        If Me.TC.TabPages.IndexOf(ProcessValues) < 0 Then Me.TC.TabPages.Insert(0, ProcessValues)
        If Me.TC.TabPages.IndexOf(TbPgParameters) < 0 Then Me.TC.TabPages.Insert(1, TbPgParameters)
        If Me.TC.TabPages.IndexOf(TbPgStat) < 0 Then Me.TC.TabPages.Insert(2, TbPgStat)

        If Me.TCParameter.TabPages.IndexOf(TbPgLimits) < 0 Then Me.TCParameter.TabPages.Insert(0, TbPgLimits)
        If Me.TCParameter.TabPages.IndexOf(TbPgExtras) < 0 Then Me.TCParameter.TabPages.Insert(1, TbPgExtras)

        ShowHWParas()
        Me.ProgBarParas.Visible = False
        Me.ProgBarParas.Value = 0

        If newConfig = True Then
            set_default_Paras()
            Paras_from_dlg()
            For i As Integer = 0 To (myDevice.K5Paras.ViewItemInfonumber.Length - 1)
                myDevice.K5Paras.ViewItemInfonumber(i).ProjectData = myDevice.K5Paras.ViewItemInfonumber(i).Writedata
            Next
            myDevice.ConvertLoadedData(myDevice.K5Paras)
        End If

        Dim sFileName As String

        ' The file is written as <project folder>\<device key>.dev. If the folder does not exist,
        ' nothing is saved and ProjectdataLoaded is left unchanged.
        sFileName = myDevice.Identification.sProjectFolder
        If My.Computer.FileSystem.DirectoryExists(sFileName) Then
            sFileName = sFileName & "\" & myDevice.Identification.sDeviceKey & ".dev"
            myDevice.SaveContent(sFileName)

            ' The loaded flag set here belongs to K5Paras, and the button states are refreshed
            ' after it.
            myDevice.K5Paras.ProjectdataLoaded = True
            Disable_enable_buttons()
            MessageBox.Show(msg("msgFileSaved"))

        Else
            MessageBox.Show(msg("msgSavProFirst"))
        End If

    End Sub


    ''' <summary>
    ''' Sets write data by info number, not from the dialog controls: 3167 gets 1 and 3166 gets 0.
    ''' Any other info number only raises a message box and keeps its write data.
    ''' </summary>
    Private Sub HWParas_from_dlg()
        Dim infNumber As Integer

        For i As Integer = 0 To (myDevice.K5HWParas.ViewItemInfonumber.Length - 1)
            With myDevice.K5HWParas.ViewItemInfonumber(i)

                infNumber = .InfoNumber
                Select Case infNumber
                    Case 3167
                        myDevice.K5HWParas.ConvertToWritedata(.InfoNumber, 1)
                    Case 3166
                        myDevice.K5HWParas.ConvertToWritedata(.InfoNumber, 0)

                    Case Else
                        MessageBox.Show("Unbehandelte Infonummer(HWParas_from_dlg): " & infNumber.ToString)
                End Select
            End With


        Next
    End Sub


    Private Sub cbbxP4366_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbbxP4366.SelectedIndexChanged
        Dim row As Integer
        ' SelectedIndex is -1 when the selection is cleared, and that value is passed on unchanged
        ' to posHysterese.
        row = cbbxP4366.SelectedIndex
        posHysterese(row)
        Disable_enable_buttons()
    End Sub
End Class
