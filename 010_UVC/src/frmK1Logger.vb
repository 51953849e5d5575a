' Plots live readings from a K1 UV flame monitor on a scrolling chart, and can instead show a
' saved semicolon-separated log. In live mode a timer calls updateChart on each tick. updateChart
' adds the current values of the shared myK1 object to the series that setStateCLB enabled from
' the checked list box, and labels each X index with the clock time through a transparent "dummy"
' series. Start, Stop, Clear, Save and Exit toggle the timer and set the writeToFile value of
' myclassUVC. Loading a file sets offlineData and fills per-channel arrays, and each list
' selection change then replots from them until the relabelled Save button returns to live mode.
' Disable_enable_buttons shows or hides the device controls to match the device's online state.
Imports PrideToInterfaces
Public Class frmK1Logger : Implements iSetLanguage
    ''' <summary>
    ''' Holds the latest device readings: updateChart reads its fields on every tick, and
    ''' btnSave_Click stores the chosen log path in its Filename.
    ''' </summary>
    Public myK1 As clsDeviceUVC.clsK1Data           'common variable
    Public myclassUVC As clsDeviceUVC
    Public myUVCform As frmDeviceUVC

    Public strTempFile As String                    ' string to store temp file path    
    ''' <summary>
    ''' X index of the next live point. It is a UInteger, but "pointIndexer - 50" mixes it with an
    ''' Integer literal, so VB evaluates that in Long and the result can go below zero without
    ''' overflow.
    ''' </summary>
    Private pointIndexer As UInteger        ' common variable for counting inserted points

    ' special variable to define which curve is activated 
    Private enable_Voltage As Boolean = False
    Private enable_deviceState As Boolean = False
    Private enable_processState As Boolean = False
    Private enable_temperatur As Boolean = False
    Private enable_inputSignal As Boolean = False
    Private enable_outputSignal As Boolean = False
    Private enable_uvSignal As Boolean = False
    Private enable_uvPowerSignal As Boolean = False

    Private stopLogging As Boolean          ' stop logging data in file                
    ''' <summary>
    ''' True while a loaded file is shown; it turns btnSave into a "back to live" button and makes
    ''' CheckedListBox1_SelectedIndexChanged replot from a1..a8.
    ''' </summary>
    Private offlineData As Boolean = False

    ''' <summary>
    ''' The stride 13 used in btnLoad_Click matches this value: each record is one timestamp field
    ''' followed by twelve integer fields.
    ''' </summary>
    Private Const dataFrameSizeLogger As Integer = 13 ' SizeOF(Struct value)+1                                            
    ''' <summary>
    ''' One timestamp per loaded record, used as the axis label of the matching offline point; the
    ''' constructor gives it one element so it can be indexed before any file is parsed.
    ''' </summary>
    Private labelDateTime() As Date

    ''' <summary>
    ''' Loaded records: one row per record, twelve integer columns; btnLoad_Click re-dimensions it
    ''' to the record count.
    ''' </summary>
    Private dataBind(,) As Integer = New Integer(1, 1) {}
    ''' <summary>
    ''' One array per plotted channel, copied from dataBind columns 0 to 3 and 5 to 8 (column 4 is
    ''' not copied), each with one element per loaded record.
    ''' </summary>
    Private a1(), a2(), a3(), a4(), a5(), a6(), a7(), a8() As Integer


#Region "Creator"
    Sub New(ByRef K1constrtcT As clsDeviceUVC.clsK1Data, ByRef classUVC As clsDeviceUVC, ByRef myform As frmDeviceUVC)

        InitializeComponent()
        ' Splits the width 6:1 between chart and side panel, e.g. a 700-pixel form gives a
        ' 600-pixel chart and a 100-pixel panel.
        ChartK1Logger.Width = CInt(Me.Width * 6 / 7)
        Panel1.Width = CInt(Me.Width / 7)
        pointIndexer = 0
        TimerK1Logger.Enabled = False
        ' Start and view mode stay disabled until a list box selection enables them.
        btnStart.Enabled = False
        btnViewMode.Enabled = False
        ReDim labelDateTime(0)

        '------------------------------        
        myK1 = K1constrtcT
        myclassUVC = classUVC
        myUVCform = myform

    End Sub
#End Region

#Region "colckEvent"
    Private Sub updateChart(ByRef e As Object)

        ' The X window covers the last 50 indices plus two ahead: with pointIndexer 120 the axis
        ' shows 70 to 122, and with 0 it shows -50 to 2, so the first points appear at the right
        ' edge.
        ChartK1Logger.ChartAreas(0).AxisX.Maximum = pointIndexer + 2
        ChartK1Logger.ChartAreas(0).AxisX.Minimum = pointIndexer - 50

        ChartK1Logger.Series("UV-Signal (Sensor)").Points.SuspendUpdates()
        ChartK1Logger.Series("Stromsignal (out)").Points.SuspendUpdates()
        ChartK1Logger.Series("Ausgang (Flamme)").Points.SuspendUpdates()
        ChartK1Logger.Series("Taster").Points.SuspendUpdates()
        ChartK1Logger.Series("Temperatur").Points.SuspendUpdates()
        ChartK1Logger.Series("Betriebsstatus").Points.SuspendUpdates()
        ChartK1Logger.Series("Gerätestatus").Points.SuspendUpdates()
        ChartK1Logger.Series("Netzspannung").Points.SuspendUpdates()

        ' Only series whose flag is set get a point, so a series left unchecked keeps no values
        ' for these indices.
        If enable_Voltage = True Then ChartK1Logger.Series("Netzspannung").Points.AddXY(pointIndexer, myK1.Netzspannung)
        If enable_deviceState = True Then ChartK1Logger.Series("Gerätestatus").Points.AddXY(pointIndexer, myK1.StatusGeraet)
        If enable_processState = True Then ChartK1Logger.Series("Betriebsstatus").Points.AddXY(pointIndexer, myK1.StatusBetrieb)
        If enable_temperatur = True Then ChartK1Logger.Series("Temperatur").Points.AddXY(pointIndexer, myK1.Temperature)
        If enable_inputSignal = True Then ChartK1Logger.Series("Taster").Points.AddXY(pointIndexer, myK1.Inputs)
        If enable_outputSignal = True Then ChartK1Logger.Series("Ausgang (Flamme)").Points.AddXY(pointIndexer, myK1.Outputs)
        If enable_uvSignal = True Then ChartK1Logger.Series("Stromsignal (out)").Points.AddXY(pointIndexer, myK1.UV_Signal)
        If enable_uvPowerSignal = True Then ChartK1Logger.Series("UV-Signal (Sensor)").Points.AddXY(pointIndexer, myK1.UV_Strom)
        'display DateTime
        ChartK1Logger.Series("dummy").Color = Color.Transparent
        ' The dummy series gets a point on every tick, so its point count equals pointIndexer as
        ' long as both are reset together, as btnClear_Click does; Points(CInt(pointIndexer))
        ' relies on this to label the point just added.
        ChartK1Logger.Series("dummy").Points.AddXY(pointIndexer, 10)
        ' "FFF" drops trailing zeros of the milliseconds, so 500 ms shows as "5", unlike the fixed
        ' three digits the offline plot writes with "fff".
        ChartK1Logger.Series("dummy").Points(CInt(pointIndexer)).AxisLabel = DateTime.Now.ToString("HH:mm:ss:FFF")

        pointIndexer += 1
        ' Once there are more points than the scale view shows, the view moves by one per point so
        ' the newest point stays visible.
        If (Me.pointIndexer > Me.ChartK1Logger.ChartAreas("ChartArea1").AxisX.ScaleView.Size) Then
            Me.ChartK1Logger.ChartAreas("ChartArea1").AxisX.ScaleView.Position += 1
        End If

        ChartK1Logger.Invalidate()

    End Sub


    ''' <summary>
    ''' Each tick adds exactly one X index, however many series are enabled.
    ''' </summary>
    Private Sub TimerK1Logger_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerK1Logger.Tick
        updateChart(myK1)
    End Sub
#End Region

#Region "clearFunctions"
    Private Sub clearAllListBoxEntrys()
        For i As Integer = 0 To Me.CheckedListBox1.Items.Count - 1
            Me.CheckedListBox1.SetItemChecked(i, False)
        Next
    End Sub
    ''' <summary>
    ''' setStateCLB only sets flags to True, so this must run before it whenever the selection may
    ''' have shrunk; otherwise a deselected series would keep receiving points.
    ''' </summary>
    Private Sub clearLogRTvar()
        enable_Voltage = False
        enable_deviceState = False
        enable_processState = False
        enable_temperatur = False
        enable_inputSignal = False
        enable_outputSignal = False
        enable_uvSignal = False
        enable_uvPowerSignal = False
    End Sub
    ''' <summary>
    ''' The dummy series is cleared too, so the time labels restart with the data; pointIndexer is
    ''' not touched here.
    ''' </summary>
    Private Sub clearSeries()
        'delete all points on the chart
        ChartK1Logger.Series("Netzspannung").Points.Clear()
        ChartK1Logger.Series("Gerätestatus").Points.Clear()
        ChartK1Logger.Series("Betriebsstatus").Points.Clear()
        ChartK1Logger.Series("Temperatur").Points.Clear()
        ChartK1Logger.Series("Taster").Points.Clear()
        ChartK1Logger.Series("Ausgang (Flamme)").Points.Clear()
        ChartK1Logger.Series("UV-Signal (Sensor)").Points.Clear()
        ChartK1Logger.Series("Stromsignal (out)").Points.Clear()
        ChartK1Logger.Series("dummy").Points.Clear()
    End Sub

#End Region

#Region "buttonEvent"
    '----------------------------------------------------
    ' clear all variables in time domain.  
    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        'reset timer for logging and stop button
        TimerK1Logger.Enabled = False
        ' The Tag doubles as the running flag: 0 selects the "0start" caption, and SetLanguage and
        ' Disable_enable_buttons read it later.
        btnStart.Tag = 0
        btnStart.Text = msg(btnStart.Tag.ToString & "start")
        ' Same writeToFile value as btnExit_Click sets.
        myclassUVC.writeToFile = 3
        'deleting display items
        clearSeries()
        ChartK1Logger.ChartAreas("ChartArea1").AxisX.ScaleView.Position = 0
        'reset point indexer for view points
        pointIndexer = 0
    End Sub

    '-------------------------------------------------
    ' save log in file       
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' With a file loaded this button means "back to live": it clears data, flags and checks,
        ' shows the live buttons again and restores the "0save" caption, and Start stays disabled
        ' until something is checked.
        If Me.offlineData = True Then
            pointIndexer = 0
            Me.offlineData = False
            clearLogRTvar()
            clearAllListBoxEntrys()
            clearSeries()
            btnClear.Visible = True
            btnClear.Enabled = False
            btnViewMode.Visible = True
            btnStart.Visible = True
            btnStart.Enabled = False
            btnSave.Tag = 0
            btnSave.Text = msg(btnSave.Tag.ToString & "save")

        Else
            ' While writeToFile is 0 the click does nothing.
            If myclassUVC.writeToFile = 0 Then
                Exit Sub
            End If

            Dim SaveFileDialog As New System.Windows.Forms.SaveFileDialog

            SaveFileDialog.Filter = "csv files (*.csv)|*.csv|All files (*.*)|*.*"
            SaveFileDialog.Title = "Save a log File"
            ' The dialog result is not checked: on cancel FileName stays empty, so only the file
            ' step is skipped, and writeToFile still becomes 5 and the timer stops.
            SaveFileDialog.ShowDialog()

            If SaveFileDialog.FileName <> "" Then
                myK1.Filename = SaveFileDialog.FileName.ToString                       'adress log file
                ' OpenFile creates or empties the chosen file and it is closed at once, so the
                ' path in myK1.Filename points to an existing file.
                Dim fs As System.IO.FileStream = SaveFileDialog.OpenFile()
                fs.Close()
            End If
            myclassUVC.writeToFile = 5
            TimerK1Logger.Enabled = False
            btnStart.Tag = 0
            btnStart.Text = msg(btnStart.Tag.ToString & "start")
        End If


    End Sub

    '---------------------------------------------------------
    Private Sub btnLoad_Click(sender As Object, e As EventArgs) Handles btnLoad.Click
        Dim openFile As New System.Windows.Forms.OpenFileDialog

        If openFile.ShowDialog() = DialogResult.OK Then
            Try

                ' The whole file is split on ';' only, so records are found purely by field count:
                ' fields 0 to 12 are skipped, and every later group of 13 is a timestamp followed
                ' by twelve integers.
                Dim sr As New System.IO.StreamReader(openFile.FileName)
                Dim result As String = sr.ReadToEnd.ToString
                sr.Close()
                Dim separator() As String = result.Split(";"c)
                ' Each array restarts with one element, so a file without any ';' ends up plotted
                ' as a single zero point per checked series.
                ReDim a1(0), a2(0), a3(0), a4(0), a5(0), a6(0), a7(0), a8(0)

                ' Switches to offline mode before parsing; the Catch switches back.
                btnSave.Tag = 1
                btnSave.Text = msg(btnSave.Tag.ToString & "save")
                btnStart.Visible = False
                btnViewMode.Visible = False
                Me.offlineData = True

                If separator.Length > 1 Then
                    ' "/" gives a Double, which is rounded to the nearest integer as a bound.
                    ' Example: 3 records after the header with a trailing ';' give 53 fields;
                    ' 53/13 is about 4.08, minus 2 is 2.08, rounded to 2, so rows 0 to 2 hold the
                    ' three records.
                    ReDim dataBind((separator.Length / 13) - 2, 11)
                    ReDim labelDateTime((separator.Length / 13) - 2)

                    ' i moves 13 per record: the body adds 12 and Next adds 1. With 53 fields, i =
                    ' 13, 26, 39 fill rows 0, 1, 2 from fields 14–25, 27–38 and 40–51; then i = 52
                    ' passes the bound 51 and the loop ends.
                    For i As ULong = 13 To separator.Length - 2           'first index on 13                                                                        

                        ' At this point i is always a multiple of 13, so every record stores its
                        ' timestamp in row i/13 - 1.
                        If (i Mod 13) = 0 Then
                            labelDateTime((i / 13) - 1) = CDate(separator(i))
                        End If

                        For index As UInteger = 1 To 12

                            ' A field that is not an integer throws. The Catch below then
                            ' restores the live-mode buttons.
                            Dim output As Integer = CInt(separator(i + index).ToString())
                            ' index - 1 puts fields 1 to 12 of a record into columns 0 to 11.
                            dataBind(i / 13 - 1, index - 1) = CInt(output)
                        Next
                        i += 12
                    Next

                    ' dataBind.Length is rows × 12, so each bound is rows - 1 and every channel
                    ' array gets one element per record.
                    ReDim a1(dataBind.Length / 12 - 1)
                    ReDim a2(dataBind.Length / 12 - 1)
                    ReDim a3(dataBind.Length / 12 - 1)
                    ReDim a4(dataBind.Length / 12 - 1)
                    ReDim a5(dataBind.Length / 12 - 1)
                    ReDim a6(dataBind.Length / 12 - 1)
                    ReDim a7(dataBind.Length / 12 - 1)
                    ReDim a8(dataBind.Length / 12 - 1)

                    For ind As UInteger = 0 To a1.Length - 1
                        a1(ind) = dataBind(ind, 0)
                        a2(ind) = dataBind(ind, 1)
                        a3(ind) = dataBind(ind, 2)
                        a4(ind) = dataBind(ind, 3)
                        a5(ind) = dataBind(ind, 5)
                        a6(ind) = dataBind(ind, 6)
                        a7(ind) = dataBind(ind, 7)
                        a8(ind) = dataBind(ind, 8)
                    Next

                End If

                ' Old points are removed, every item is checked and every flag set, and the
                ' handler is then called directly to draw the loaded data.
                clearSeries()
                setallItemCheckedCLB()
                setStateCLB()
                CheckedListBox1_SelectedIndexChanged(sender, e)

            Catch ex As Exception
                ' Any read or conversion failure lands here and restores the live-mode buttons,
                ' while arrays already re-dimensioned keep what was parsed so far.
                MessageBox.Show(msg("FileOpen"))
                btnSave.Tag = 0
                btnSave.Text = msg(btnSave.Tag.ToString & "save")
                btnStart.Visible = True
                btnViewMode.Visible = True
                Me.offlineData = False
            End Try
        End If

    End Sub
    ' all list box on be enable 
    Private Sub setallItemCheckedCLB()
        For i As Integer = 0 To Me.CheckedListBox1.Items.Count - 1
            Me.CheckedListBox1.SetItemCheckState(i, CheckState.Checked)
        Next
    End Sub
    '----------------------------------------------------
    ' set choiced value from listbox and allocate the correct boolean variable to represent the value.   
    Private Sub setStateCLB()

        ' Items match by German or English text; any other text sets nothing. Flags are set only
        ' here and cleared only in clearLogRTvar.
        For Each itemChecked In CheckedListBox1.CheckedItems
            Select Case itemChecked.ToString
                Case "Netzspannung", "Voltage"
                    enable_Voltage = True
                Case "Gerätestatus", "Device state"
                    enable_deviceState = True
                Case "Betriebsstatus", "Operation state"
                    enable_processState = True
                Case "Temperatur", "Temperature"
                    enable_temperatur = True
                Case "Taster", "Taster"
                    enable_inputSignal = True
                Case "Ausgang (Flamme)", "Output (Flame)"
                    enable_outputSignal = True
                ' The "UV-Signal (Sensor)" item enables UV_Signal, which updateChart puts into the
                ' "Stromsignal (out)" series; the offline plot uses the same pairing of item and
                ' series.
                Case "UV-Signal (Sensor)", "UV-Signal (Sensor)"
                    enable_uvSignal = True
                Case "Stromsignal (out)", "Current Signal (out)"
                    enable_uvPowerSignal = True
            End Select

        Next

    End Sub

    '-----------------------------------------------
    ' start and stop     
    Private Sub btStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStart.Click

        If TimerK1Logger.Enabled = False Then
            ' needed for set the display avvance view 
            If pointIndexer <> 0 Then ChartK1Logger.ChartAreas("ChartArea1").AxisX.ScaleView.Position = pointIndexer - 50
            btnStart.Tag = 1
            btnStart.Text = msg("Stop")
            btnViewMode.Enabled = False
            clearLogRTvar()
            'activation list box choice.  
            setStateCLB()
            ' With nothing checked the timer stays off and the buttons are disabled, but
            ' writeToFile is still set to 1 below.
            If CheckedListBox1.CheckedItems.Count = 0 Then
                'stop time interval
                TimerK1Logger.Enabled = False
                btnStart.Enabled = False
                btnClear.Enabled = False
                btnViewMode.Enabled = False
            Else
                'write variable in log struct for giving to secrders thread.
                'start time interval
                TimerK1Logger.Enabled = True
                btnStart.Enabled = True
                btnClear.Enabled = True
            End If
            myclassUVC.writeToFile = 1

        Else
            btnStart.Tag = 0
            btnStart.Text = msg(btnStart.Tag.ToString & "start")
            ' write variable in log struct for giving to secrders thread.                        
            ' stop time interval 
            TimerK1Logger.Enabled = False
            ' View mode can be used only while logging is stopped.
            btnViewMode.Enabled = True
            myclassUVC.writeToFile = 4
        End If

    End Sub

#End Region

#Region "framaDesignEvent"
    Private Sub ChartK1Logger_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChartK1Logger.Resize
        ' Keeps the chart filling the width to the left of the side panel.
        ChartK1Logger.Width = Me.Width - Panel1.Width
    End Sub
    Private Sub frmK1Logger_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim bmLegend As Bitmap                    ' Define a image for storage the content of a picturebox         
        Dim drawCrtl As Graphics                  ' Graphic control object 
        Dim rect As Rectangle                     ' Define size of the bitmap on the picturebox              

        ' Mono sizes an AutoSize form to its docked content and ignores MinimumSize.
        AutoSize = False
        Size = New Size(Math.Max(Width, MinimumSize.Width), Math.Max(Height, MinimumSize.Height))
        Dim PenOption As Pen = New Pen(Color.Blue, 3)
        Dim PenOption1 As Pen = New Pen(Color.Red, 3)
        Dim PenOption2 As Pen = New Pen(Color.Green, 3)
        Dim PenOption3 As Pen = New Pen(Color.Orange, 3)
        Dim PenOption4 As Pen = New Pen(Color.Gray, 3)
        Dim PenOption5 As Pen = New Pen(Color.Fuchsia, 3)
        Dim PenOption6 As Pen = New Pen(Color.Cyan, 3)

        rect.Width = pcbLegend.Width           'size pixel 
        rect.Height = pcbLegend.Height

        bmLegend = New Bitmap(pcbLegend.Width, pcbLegend.Height)
        ' The legend is drawn over a snapshot of pcbLegend: seven 3-pixel lines, 35 pixels long
        ' and 15 pixels apart from y = 5 to 95, with cyan at 80 and fuchsia at 95.
        pcbLegend.DrawToBitmap(bmLegend, rect)
        drawCrtl = Graphics.FromImage(bmLegend)

        drawCrtl.DrawLine(PenOption, 5, 5, 40, 5)
        drawCrtl.DrawLine(PenOption1, 5, 20, 40, 20)
        drawCrtl.DrawLine(PenOption2, 5, 35, 40, 35)
        drawCrtl.DrawLine(PenOption3, 5, 50, 40, 50)
        drawCrtl.DrawLine(PenOption4, 5, 65, 40, 65)
        drawCrtl.DrawLine(PenOption6, 5, 80, 40, 80)
        drawCrtl.DrawLine(PenOption5, 5, 95, 40, 95)
        pcbLegend.Image = bmLegend

        ' Runs after the controls exist, so the captions follow the current Tags.
        SetLanguage(Trans.CurrentLanguage)

    End Sub

    ' enable and disable thegraphics
    Private Sub CheckedListBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CheckedListBox1.SelectedIndexChanged
        'ensure that item in chart is enable 
        If CheckedListBox1.CheckedItems.Count = 0 Then
            ' Start is allowed only while at least one series is checked.
            btnStart.Enabled = False
            btnViewMode.Enabled = False
        Else
            btnStart.Enabled = True
        End If

        'if is the click during data logging in start the they communicate alternative value to listbox. 
        If TimerK1Logger.Enabled = True Then
            ' While logging, a selection change goes through btStart_Click, which takes its stop
            ' branch because the timer is running; writeToFile becomes 4, and Start must be
            ' pressed again to log the new selection.
            btStart_Click(sender, e)
        End If

        'plot all offline data from list box in view mode
        If Me.offlineData = True Then
            ' For each record i, every checked series gets a point via AddY, so its X comes from
            ' point order, and the dummy series gets a point at X = i labelled with that record's
            ' time. Items are matched here by their German texts only.
            clearSeries()
            If CheckedListBox1.CheckedItems.Count <> 0 Then
                For i As Long = 0 To a1.Length - 1
                    For Each itemChecked As Object In CheckedListBox1.CheckedItems
                        Select Case itemChecked.ToString
                            Case "Netzspannung"
                                ChartK1Logger.Series("Netzspannung").Points.AddY(a1(i))
                            Case "Gerätestatus"
                                ChartK1Logger.Series("Gerätestatus").Points.AddY(a2(i))
                            Case "Betriebsstatus"
                                ChartK1Logger.Series("Betriebsstatus").Points.AddY(a3(i))
                            Case "Temperatur"
                                ChartK1Logger.Series("Temperatur").Points.AddY(a4(i))
                            Case "Taster"
                                ChartK1Logger.Series("Taster").Points.AddY(a5(i))
                            Case "Ausgang (Flamme)"
                                ChartK1Logger.Series("Ausgang (Flamme)").Points.AddY(a6(i))
                            Case "UV-Signal (Sensor)"
                                ChartK1Logger.Series("Stromsignal (out)").Points.AddY(a7(i))
                            Case "Stromsignal (out)"
                                ChartK1Logger.Series("UV-Signal (Sensor)").Points.AddY(a8(i))
                        End Select
                    Next
                    ChartK1Logger.Series("dummy").Color = Color.Transparent
                    ChartK1Logger.Series("dummy").Points.AddXY(i, 10)
                    ChartK1Logger.Series("dummy").Points(i).AxisLabel = labelDateTime(i).ToString("HH:mm:ss:fff")
                Next
            End If
        End If

    End Sub

    ' close from with x
    Private Sub Form1_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Closing from the title bar runs the same steps as Exit.
        btnExit_Click(sender, e)
    End Sub

    ' show the view value for seeing value in mode viewMode   
    Private Sub btnViewMode_Click(sender As Object, e As EventArgs) Handles btnViewMode.Click
        ' A minimum of -1 releases the axis from the sliding window set by updateChart, and the
        ' scroll bar lets the user move through all stored points.
        ChartK1Logger.ChartAreas(0).AxisX.Minimum = -1
        ChartK1Logger.ChartAreas(0).AxisX.ScrollBar.Enabled = True
    End Sub
    'close from
    Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles btnExit.Click
        'close the file or file create.
        myclassUVC.writeToFile = 3
        ' Re-enables the parent form's K1 logger button before the form is disposed.
        myUVCform.btnK1Logger.Enabled = True
        MyBase.Dispose()
    End Sub

#End Region

#Region "language support"
    Public Sub SetLanguage(Optional lang As clsDLLMLSupport.eLanguage = clsDLLMLSupport.eLanguage.German) Implements iSetLanguage.SetLanguage
        ' A zero enum value falls back to German.
        If lang = Nothing Then lang = clsDLLMLSupport.eLanguage.German
        Trans.CurrentLanguage = lang
        Trans.SetLanguage(Me, New Object() {}, lang)

        ' The Tags choose the caption keys "0start"/"1start" and "0save"/"1save", so captions stay
        ' in step with the button state after a language change.
        If btnStart.Tag = 0 Then
            btnStart.Text = msg("0start")
        Else
            btnStart.Text = msg("1start")
        End If
        If btnSave.Tag = 0 Then
            btnSave.Text = msg("0save")
        Else
            btnSave.Text = msg("1save")
        End If

        btnClear.Text = msg("0loeschen")

    End Sub
#End Region

    Public Sub Disable_enable_buttons()
        ' Online: the device buttons are shown, and if something is checked the timer restarts
        ' when btnStart.Tag is 1, so interrupted logging resumes. Offline: the timer stops and the
        ' buttons are hidden, while btnStart.Tag keeps its value for the next call.
        If myUVCform.myDevice.Identification.BeOnline = True Then
            Me.btnSave.Visible = True
            Me.btnStart.Visible = True
            Me.btnViewMode.Visible = True
            Me.btnSave.Enabled = True
            Me.btnStart.Enabled = False   'all button was disable in setParm when the device be online    
            If CheckedListBox1.CheckedItems.Count = 0 Then
                'nothing 
            Else

                If btnStart.Tag = 1 Then
                    TimerK1Logger.Enabled = True
                Else
                    TimerK1Logger.Enabled = False
                End If

                btnStart.Text = msg(btnStart.Tag.ToString & "start")           ' start 
                btnStart.Enabled = True
                btnStart.Visible = True
            End If
        Else
            ' disable all button communication with Device 
            Me.TimerK1Logger.Enabled = False
            Me.btnSave.Visible = False
            Me.btnStart.Visible = False
            Me.btnViewMode.Visible = False
        End If
    End Sub

End Class
