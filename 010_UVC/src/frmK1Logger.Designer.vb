<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmK1Logger
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim ChartArea1 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Legend1 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim Series1 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Series2 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Series3 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Series4 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Series5 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Series6 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Series7 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Series8 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Series9 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Series10 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Series11 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Series12 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Series13 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Me.ChartK1Logger = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btnExit = New System.Windows.Forms.Button()
        Me.btnViewMode = New System.Windows.Forms.Button()
        Me.grbLegend = New System.Windows.Forms.GroupBox()
        Me.pcbLegend = New System.Windows.Forms.PictureBox()
        Me.CheckedListBox1 = New System.Windows.Forms.CheckedListBox()
        Me.btnLoad = New System.Windows.Forms.Button()
        Me.btnStart = New System.Windows.Forms.Button()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnClear = New System.Windows.Forms.Button()
        Me.TimerK1Logger = New System.Windows.Forms.Timer(Me.components)
        CType(Me.ChartK1Logger, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.grbLegend.SuspendLayout()
        CType(Me.pcbLegend, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ChartK1Logger
        '
        Me.ChartK1Logger.AntiAliasing = System.Windows.Forms.DataVisualization.Charting.AntiAliasingStyles.None
        Me.ChartK1Logger.BackColor = System.Drawing.SystemColors.Menu
        Me.ChartK1Logger.BackImageTransparentColor = System.Drawing.Color.Transparent
        Me.ChartK1Logger.BorderlineColor = System.Drawing.Color.Black
        Me.ChartK1Logger.BorderlineDashStyle = System.Windows.Forms.DataVisualization.Charting.ChartDashStyle.Solid
        Me.ChartK1Logger.BorderlineWidth = 2
        Me.ChartK1Logger.BorderSkin.BackColor = System.Drawing.Color.Blue
        Me.ChartK1Logger.BorderSkin.BackGradientStyle = System.Windows.Forms.DataVisualization.Charting.GradientStyle.DiagonalLeft
        Me.ChartK1Logger.BorderSkin.BackImageTransparentColor = System.Drawing.Color.Transparent
        Me.ChartK1Logger.BorderSkin.BackSecondaryColor = System.Drawing.Color.Transparent
        Me.ChartK1Logger.BorderSkin.BorderDashStyle = System.Windows.Forms.DataVisualization.Charting.ChartDashStyle.Dash
        Me.ChartK1Logger.BorderSkin.BorderWidth = 2
        Me.ChartK1Logger.BorderSkin.PageColor = System.Drawing.Color.Transparent
        Me.ChartK1Logger.BorderSkin.SkinStyle = System.Windows.Forms.DataVisualization.Charting.BorderSkinStyle.Emboss
        ChartArea1.AlignmentOrientation = System.Windows.Forms.DataVisualization.Charting.AreaAlignmentOrientations.All
        ChartArea1.AxisX.Interval = 1.0R
        ChartArea1.AxisX.IsLabelAutoFit = False
        ChartArea1.AxisX.LabelStyle.Angle = -90
        ChartArea1.AxisX.LabelStyle.Format = "HH:mm:ss:FFF"
        ChartArea1.AxisX.LabelStyle.Interval = 0.0R
        ChartArea1.AxisX.LabelStyle.IntervalType = System.Windows.Forms.DataVisualization.Charting.DateTimeIntervalType.Milliseconds
        ChartArea1.AxisX.LabelStyle.IsEndLabelVisible = False
        ChartArea1.AxisX.MajorGrid.Interval = 0.0R
        ChartArea1.AxisX.MajorGrid.IntervalOffset = 0.0R
        ChartArea1.AxisX.MajorGrid.IntervalOffsetType = System.Windows.Forms.DataVisualization.Charting.DateTimeIntervalType.Milliseconds
        ChartArea1.AxisX.MajorGrid.IntervalType = System.Windows.Forms.DataVisualization.Charting.DateTimeIntervalType.Milliseconds
        ChartArea1.AxisX.MajorTickMark.Enabled = False
        ChartArea1.AxisX.MajorTickMark.Size = 0.0!
        ChartArea1.AxisX.ScaleBreakStyle.BreakLineStyle = System.Windows.Forms.DataVisualization.Charting.BreakLineStyle.Wave
        ChartArea1.AxisX.ScaleView.Position = 0.0R
        ChartArea1.AxisX.ScaleView.Size = 50.0R
        ChartArea1.AxisX.ScrollBar.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        ChartArea1.AxisX.ScrollBar.LineColor = System.Drawing.Color.Black
        ChartArea1.AxisX.ScrollBar.Size = 15.0R
        ChartArea1.BackSecondaryColor = System.Drawing.Color.Black
        ChartArea1.BorderColor = System.Drawing.Color.Transparent
        ChartArea1.BorderDashStyle = System.Windows.Forms.DataVisualization.Charting.ChartDashStyle.Solid
        ChartArea1.BorderWidth = 2
        ChartArea1.CursorX.Interval = 10.0R
        ChartArea1.CursorX.IsUserEnabled = True
        ChartArea1.CursorX.IsUserSelectionEnabled = True
        ChartArea1.CursorX.SelectionEnd = 0.0R
        ChartArea1.CursorX.SelectionStart = 0.0R
        ChartArea1.CursorY.AutoScroll = False
        ChartArea1.Name = "ChartArea1"
        Me.ChartK1Logger.ChartAreas.Add(ChartArea1)
        Me.ChartK1Logger.Dock = System.Windows.Forms.DockStyle.Fill
        Legend1.Enabled = False
        Legend1.Name = "Legend1"
        Me.ChartK1Logger.Legends.Add(Legend1)
        Me.ChartK1Logger.Location = New System.Drawing.Point(0, 0)
        Me.ChartK1Logger.MinimumSize = New System.Drawing.Size(588, 444)
        Me.ChartK1Logger.Name = "ChartK1Logger"
        Series1.BorderWidth = 2
        Series1.ChartArea = "ChartArea1"
        Series1.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Line
        Series1.Color = System.Drawing.Color.Blue
        Series1.Legend = "Legend1"
        Series1.Name = "Netzspannung"
        Series1.XValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.Time
        Series2.BorderWidth = 2
        Series2.ChartArea = "ChartArea1"
        Series2.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.StepLine
        Series2.Color = System.Drawing.Color.Red
        Series2.Legend = "Legend1"
        Series2.Name = "Gerätestatus"
        Series2.XValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.Time
        Series3.BorderColor = System.Drawing.Color.Transparent
        Series3.BorderWidth = 2
        Series3.ChartArea = "ChartArea1"
        Series3.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.StepLine
        Series3.Color = System.Drawing.Color.Green
        Series3.Legend = "Legend1"
        Series3.Name = "Betriebsstatus"
        Series3.XValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.Time
        Series4.ChartArea = "ChartArea1"
        Series4.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Line
        Series4.Color = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Series4.Legend = "Legend1"
        Series4.Name = "Temperatur"
        Series4.XValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.Time
        Series5.ChartArea = "ChartArea1"
        Series5.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Point
        Series5.Enabled = False
        Series5.Legend = "Legend1"
        Series5.Name = "Fehlercode"
        Series5.XValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.Time
        Series6.ChartArea = "ChartArea1"
        Series6.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Point
        Series6.Enabled = False
        Series6.Legend = "Legend1"
        Series6.Name = "Taster"
        Series6.XValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.Time
        Series7.BorderWidth = 2
        Series7.ChartArea = "ChartArea1"
        Series7.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.StepLine
        Series7.Color = System.Drawing.Color.Gray
        Series7.Legend = "Legend1"
        Series7.Name = "Ausgang (Flamme)"
        Series7.XValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.Time
        Series8.BorderWidth = 2
        Series8.ChartArea = "ChartArea1"
        Series8.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Line
        Series8.Color = System.Drawing.Color.Fuchsia
        Series8.Legend = "Legend1"
        Series8.Name = "UV-Signal (Sensor)"
        Series8.XValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.Time
        Series9.BorderWidth = 2
        Series9.ChartArea = "ChartArea1"
        Series9.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Line
        Series9.Color = System.Drawing.Color.Cyan
        Series9.Legend = "Legend1"
        Series9.Name = "Stromsignal (out)"
        Series9.XValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.Time
        Series10.ChartArea = "ChartArea1"
        Series10.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.StepLine
        Series10.Enabled = False
        Series10.Legend = "Legend1"
        Series10.Name = "LED-Betrieb"
        Series10.ShadowOffset = 2
        Series11.ChartArea = "ChartArea1"
        Series11.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Line
        Series11.Enabled = False
        Series11.Legend = "Legend1"
        Series11.Name = "LED-Flamme"
        Series12.BorderWidth = 2
        Series12.ChartArea = "ChartArea1"
        Series12.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.StepLine
        Series12.Enabled = False
        Series12.Legend = "Legend1"
        Series12.Name = "LED-Stoerung"
        Series13.ChartArea = "ChartArea1"
        Series13.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Point
        Series13.Legend = "Legend1"
        Series13.Name = "dummy"
        Series13.XValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.Time
        Me.ChartK1Logger.Series.Add(Series1)
        Me.ChartK1Logger.Series.Add(Series2)
        Me.ChartK1Logger.Series.Add(Series3)
        Me.ChartK1Logger.Series.Add(Series4)
        Me.ChartK1Logger.Series.Add(Series5)
        Me.ChartK1Logger.Series.Add(Series6)
        Me.ChartK1Logger.Series.Add(Series7)
        Me.ChartK1Logger.Series.Add(Series8)
        Me.ChartK1Logger.Series.Add(Series9)
        Me.ChartK1Logger.Series.Add(Series10)
        Me.ChartK1Logger.Series.Add(Series11)
        Me.ChartK1Logger.Series.Add(Series12)
        Me.ChartK1Logger.Series.Add(Series13)
        Me.ChartK1Logger.Size = New System.Drawing.Size(775, 444)
        Me.ChartK1Logger.TabIndex = 1
        Me.ChartK1Logger.Text = "Chart1"
        '
        'Panel1
        '
        Me.Panel1.AutoScroll = True
        Me.Panel1.AutoSize = True
        Me.Panel1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Panel1.Controls.Add(Me.btnExit)
        Me.Panel1.Controls.Add(Me.btnViewMode)
        Me.Panel1.Controls.Add(Me.grbLegend)
        Me.Panel1.Controls.Add(Me.btnLoad)
        Me.Panel1.Controls.Add(Me.btnStart)
        Me.Panel1.Controls.Add(Me.btnSave)
        Me.Panel1.Controls.Add(Me.btnClear)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel1.Location = New System.Drawing.Point(600, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(175, 444)
        Me.Panel1.TabIndex = 2
        '
        'btnExit
        '
        Me.btnExit.Location = New System.Drawing.Point(14, 338)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(146, 23)
        Me.btnExit.TabIndex = 10
        Me.btnExit.Text = "Exit"
        Me.btnExit.UseVisualStyleBackColor = True
        '
        'btnViewMode
        '
        Me.btnViewMode.Location = New System.Drawing.Point(14, 150)
        Me.btnViewMode.Name = "btnViewMode"
        Me.btnViewMode.Size = New System.Drawing.Size(146, 23)
        Me.btnViewMode.TabIndex = 9
        Me.btnViewMode.Text = "expand Datapoint"
        Me.btnViewMode.UseVisualStyleBackColor = True
        '
        'grbLegend
        '
        Me.grbLegend.Controls.Add(Me.pcbLegend)
        Me.grbLegend.Controls.Add(Me.CheckedListBox1)
        Me.grbLegend.Location = New System.Drawing.Point(6, 3)
        Me.grbLegend.Name = "grbLegend"
        Me.grbLegend.Size = New System.Drawing.Size(166, 141)
        Me.grbLegend.TabIndex = 8
        Me.grbLegend.TabStop = False
        Me.grbLegend.Text = "Legende"
        '
        'pcbLegend
        '
        Me.pcbLegend.Location = New System.Drawing.Point(122, 15)
        Me.pcbLegend.Name = "pcbLegend"
        Me.pcbLegend.Size = New System.Drawing.Size(38, 104)
        Me.pcbLegend.TabIndex = 8
        Me.pcbLegend.TabStop = False
        '
        'CheckedListBox1
        '
        Me.CheckedListBox1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.CheckedListBox1.BackColor = System.Drawing.SystemColors.Menu
        Me.CheckedListBox1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.CheckedListBox1.CheckOnClick = True
        Me.CheckedListBox1.FormattingEnabled = True
        Me.CheckedListBox1.Items.AddRange(New Object() {"Netzspannung", "Gerätestatus", "Betriebsstatus", "Temperatur", "Ausgang (Flamme)", "UV-Signal (Sensor)", "Stromsignal (out)"})
        Me.CheckedListBox1.Location = New System.Drawing.Point(10, 15)
        Me.CheckedListBox1.Name = "CheckedListBox1"
        Me.CheckedListBox1.Size = New System.Drawing.Size(112, 120)
        Me.CheckedListBox1.TabIndex = 3
        '
        'btnLoad
        '
        Me.btnLoad.Location = New System.Drawing.Point(89, 409)
        Me.btnLoad.Name = "btnLoad"
        Me.btnLoad.Size = New System.Drawing.Size(71, 23)
        Me.btnLoad.TabIndex = 7
        Me.btnLoad.Text = "Load"
        Me.btnLoad.UseVisualStyleBackColor = True
        '
        'btnStart
        '
        Me.btnStart.Location = New System.Drawing.Point(14, 280)
        Me.btnStart.Name = "btnStart"
        Me.btnStart.Size = New System.Drawing.Size(146, 23)
        Me.btnStart.TabIndex = 6
        Me.btnStart.Tag = "0"
        Me.btnStart.Text = "Start"
        Me.btnStart.UseVisualStyleBackColor = True
        '
        'btnSave
        '
        Me.btnSave.BackColor = System.Drawing.SystemColors.Control
        Me.btnSave.Location = New System.Drawing.Point(14, 409)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(71, 23)
        Me.btnSave.TabIndex = 5
        Me.btnSave.Tag = "0"
        Me.btnSave.Text = "Save"
        Me.btnSave.UseVisualStyleBackColor = False
        '
        'btnClear
        '
        Me.btnClear.Location = New System.Drawing.Point(14, 309)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(146, 23)
        Me.btnClear.TabIndex = 4
        Me.btnClear.Text = "Clear"
        Me.btnClear.UseVisualStyleBackColor = True
        '
        'frmK1Logger
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.ClientSize = New System.Drawing.Size(775, 444)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.ChartK1Logger)
        Me.MinimumSize = New System.Drawing.Size(783, 471)
        Me.Name = "frmK1Logger"
        Me.Text = "Logger"
        CType(Me.ChartK1Logger, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.grbLegend.ResumeLayout(False)
        CType(Me.pcbLegend, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ChartK1Logger As System.Windows.Forms.DataVisualization.Charting.Chart
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents TimerK1Logger As System.Windows.Forms.Timer
    Friend WithEvents CheckedListBox1 As System.Windows.Forms.CheckedListBox
    Friend WithEvents btnClear As System.Windows.Forms.Button
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnLoad As System.Windows.Forms.Button
    Friend WithEvents btnStart As System.Windows.Forms.Button
    Friend WithEvents pcbLegend As System.Windows.Forms.PictureBox
    Friend WithEvents grbLegend As System.Windows.Forms.GroupBox
    Friend WithEvents btnViewMode As System.Windows.Forms.Button
    Friend WithEvents btnExit As System.Windows.Forms.Button
End Class
