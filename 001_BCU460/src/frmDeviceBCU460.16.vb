' Partial form class for a BCU460 device dialog. It lays out the process-value page whenever that
' page is resized. It holds tables of status and error display strings. It writes the statistics
' page into myDevice.Statisticscontent before a save protocol event is raised. For a catalog
' device (IdentNr 0, SerialNr 1) without project data, Shown cuts the dialog down to the parameter
' tabs and asks for a hardware configuration. BtnHWConfig_Click then checks that every hardware
' combo box in GrpBxHWParas has a selection, rebuilds the tabs, applies defaults and reads the
' dialog parameters.
Imports PrideToInterfaces.Constants

Partial Public Class frmDeviceBCU460
    Inherits System.Windows.Forms.Form
    Implements PrideToInterfaces.iSetLanguage
    REM Kommentare zu Namenskonventionen in PrideTo:
    REM K5Paras (früher: BCUParas) enthalten alle Parameter im Display
    REM Paras sind alle Controls der Paraseite im Dialog mit dem User
    REM Die Indizierungen im Programm sind 0-basiert, im Display 1-basiert

#Region "Declarations"

    Dim inf As New List(Of Integer)

    Private HWParasStr As String = "BCU4xx"
    Private HBMasterAdr As Byte = 3
    Private dgvVisuStyle As Integer = 0

#End Region

    REM =================================================
    REM Konstruktor
    REM =================================================
    Public Sub New()
        InitializeComponent()
        ' Margin in pixels that ProcessValues_Resize uses for every panel edge and control offset;
        ' with 15 each group box is inset 15 px from its top and left edge.
        PanelOffset = 15
    End Sub

    Private Sub btnIO_Full_Click(sender As Object, e As EventArgs) Handles btnIO_Full.Click
        ' Each click flips the IO overview between shown and hidden; ProcessValues_Resize only
        ' places this panel and never changes its visibility.
        grpBxPrIOOverview.Visible = Not grpBxPrIOOverview.Visible
    End Sub

    Private Sub ProcessValues_Resize(sender As Object, e As EventArgs) Handles ProcessValues.Resize
        ' Height fits five text-box rows plus margins; for a text box height of 20 this gives
        ' 2*15+12+5*20 = 142.
        grpBxPrStatus2.Height = 2 * PanelOffset + 12 + 5 * TxtBxBetriebsStatus.Height
        ' Both status panels take half the page width less the margin; for a page width of 800
        ' this gives 400-15 = 385, and the right panel starts at 800/2+3 = 403.
        grpBxPrStatus2.Width = CInt(ProcessValues.Width / 2 - PanelOffset)
        grpBxPrStatus2.Location = New Point(CInt(ProcessValues.Width / 2 + 3), 0)

        ' The left panel copies the right panel's height so both rows line up.
        grpBxPrStatus.Height = grpBxPrStatus2.Height
        grpBxPrStatus.Width = CInt(ProcessValues.Width / 2 - PanelOffset)
        grpBxPrStatus.Location = New Point(3, 0)

        ' Only indexes 4 and 3 set a logo; any other index leaves pctBxMain as it was, including
        ' its visibility from an earlier resize.
        If CbBxHWPara8.SelectedIndex = 4 Then

            pctBxMain.Visible = True
            pctBxMain.Image = My.Resources.WSLogo_sehrklein
            pctBxMain.Width = 109
            pctBxMain.Height = 109

            ' Right-aligned from the right panel's width; with a width of 385 and a 109 px logo, x
            ' = 385-109-15 = 261.
            pctBxMain.Location = New Point(grpBxPrStatus2.Width - pctBxMain.Width - PanelOffset, PanelOffset)
        ElseIf CbBxHWPara8.SelectedIndex = 3 Then
            pctBxMain.Image = My.Resources.Rentafen_Logo_farbig_PPT_Web
            pctBxMain.Width = 200
            pctBxMain.Height = 62
            ' Right-aligned by the status panel width. With a width of 385 this gives x =
            ' 385-200-15 = 170.
            pctBxMain.Location = New Point(grpBxPrStatus2.Width - pctBxMain.Width - PanelOffset, PanelOffset)
            pctBxMain.Visible = True
        End If

        ' Height covers two button rows; for a button height of 23 it is 45+46-3 = 88.
        GrpBxHB.Height = 3 * PanelOffset + 2 * BtnActivateHB.Height - 3
        ' The Y position is computed from the page's bottom edge, so the panel follows the bottom
        ' of the page when the page is resized.
        GrpBxHB.Location = New Point(3, ProcessValues.Height - GrpBxHB.Height + 12)

        ' The IO overview is placed 3 px under the status panels.
        grpBxPrIOOverview.Location = _
            New Point(3, grpBxPrStatus2.Location.Y + grpBxPrStatus2.Height + 3)

        ' After the control is moved into the group box, its location counts from that group box;
        ' row n sits at PanelOffset + 3n + n times the row height.
        TxtBxGeraeteStatus.Parent = grpBxPrStatus
        TxtBxGeraeteStatus.Location = New Point(PanelOffset, PanelOffset)

        TxtBxBetriebsStatus.Parent = grpBxPrStatus
        TxtBxBetriebsStatus.Location = New Point(PanelOffset, PanelOffset + 3 + TxtBxBetriebsStatus.Height)

        TxtBxFCode.Parent = grpBxPrStatus
        ' The error label's position is computed first, and the error-code text box is then placed
        ' on the same spot.
        LblError.Location = New Point(PanelOffset, PanelOffset + 6 + 2 * TxtBxBetriebsStatus.Height)
        TxtBxFCode.Location = LblError.Location

        TxtBxWCode.Parent = grpBxPrStatus
        ' Same overlay for the warning code, one row lower (9 px of gaps after three rows).
        LblWCode.Location = New Point(PanelOffset, PanelOffset + 9 + 3 * TxtBxBetriebsStatus.Height)
        TxtBxWCode.Location = LblWCode.Location

        txtBxPrMainVoltage.Parent = grpBxPrStatus2
        txtBxPrMainVoltage.Location = New Point(PanelOffset, PanelOffset)
        ' Each unit label goes to the right of its text box, at 2*PanelOffset plus the box width.
        lblPrMainVoltage.Location = New Point(2 * PanelOffset + txtBxPrMainVoltage.Width, PanelOffset)

        txtBxPrTemp.Parent = grpBxPrStatus2
        ' Each row starts 3 px plus one row height below the previous row; with the voltage box at
        ' y = 15 and height 20 the temperature row lands at y = 38.
        txtBxPrTemp.Location = New Point(PanelOffset, txtBxPrMainVoltage.Location.Y + 3 + txtBxPrTemp.Height)
        lblPrTemp.Location = _
            New Point(2 * PanelOffset + txtBxPrTemp.Width, txtBxPrMainVoltage.Location.Y + 3 + txtBxPrTemp.Height)

        TxtBxRestlaufzeit.Parent = grpBxPrStatus2
        TxtBxRestlaufzeit.Location = New Point(PanelOffset, txtBxPrTemp.Location.Y + 3 + TxtBxRestlaufzeit.Height)
        LblRestlaufzeit.Location = _
            New Point(2 * PanelOffset + TxtBxRestlaufzeit.Width, txtBxPrTemp.Location.Y + 3 + TxtBxRestlaufzeit.Height)

        TxtBxFlammenstrom.Parent = grpBxPrStatus2
        ' Spacing for this row uses the height of the remaining-time box above, not the flame
        ' box's own height.
        TxtBxFlammenstrom.Location = _
            New Point(PanelOffset, TxtBxRestlaufzeit.Location.Y + 3 + TxtBxRestlaufzeit.Height)
        lblPrFlame1.Location = _
            New Point(2 * PanelOffset + TxtBxFlammenstrom.Width, TxtBxRestlaufzeit.Location.Y + 3 + TxtBxRestlaufzeit.Height)
        ' The width is fixed at 86 and the height comes from the imported constant HMIProcAirR1in;
        ' this runs before the next row is placed, so TxtBxFlammenstrom2 is spaced by this new
        ' height.
        TxtBxFlammenstrom.Size = New Drawing.Size(86, HMIProcAirR1in)

        TxtBxFlammenstrom2.Parent = grpBxPrStatus2
        TxtBxFlammenstrom2.Location = _
            New Point(PanelOffset, TxtBxFlammenstrom.Location.Y + 3 + TxtBxFlammenstrom.Height)
        lblPrFlame2.Location = _
            New Point(2 * PanelOffset + TxtBxFlammenstrom2.Width, TxtBxFlammenstrom.Location.Y + 3 + TxtBxFlammenstrom.Height)
        ' Same resize for the second flame box; it comes after that box's own positioning, so only
        ' later code sees the new height.
        TxtBxFlammenstrom2.Size = New Drawing.Size(86, HMIProcAirR1in)

        RTBxAnzeige.Parent = grpBxPrStatus
        ' Fixed to 100x30 and pinned to the top-right of the left panel; RTBxAnzeige_TextChanged
        ' may change the size again when the text changes.
        RTBxAnzeige.Size = New Size(100, 30)
        RTBxAnzeige.Location = New Point(grpBxPrStatus.Width - RTBxAnzeige.Width - PanelOffset, PanelOffset)

        'https://support.microsoft.com/de-de/help/895228/how-to-size-scale-or-resize-controls-when-the-form-is-resized-in-visu
    End Sub

    REM I004 SelectedIndexChanged Eventprozedur --------------
    Private Sub CbBxParaIOI004_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CbBxParaIOI004.SelectedIndexChanged
        ' Fully qualified because inside this class the name Debug refers to the tab page that
        ' DynamicTabs removes.
        System.Diagnostics.Debug.WriteLine("I004: SelectedIndex Value:" & CbBxParaIOI004.SelectedIndex.ToString())
        ' SelectedIndex is -1 when the selection is cleared; I004_Changed only runs for a real
        ' choice.
        If CbBxParaIOI004.SelectedIndex = -1 Then Exit Sub
        I004_Changed()
    End Sub

#Region "Statusanzeigen"

    REM Werte für den Betriebsstatus
    Dim StatusBetriebHMI() As String = { _
        "  00", "  d0", "  H0", "  01", "  H1", _
        "  Ao", "  d1", "  P1", "  H2", "  H7", _
        "  H8", "  08", "  Ai", "  d9", "  P9", _
        "  Ac", "  d0", "  C1", "    ", "  00", _
        "  00", "  tc", "    ", "  03", "  04", _
        "  05", "  06", "  07", "  H8", "  00", _
        "  A0", "  P0", "  H0", "  H1", "  02", _
        "  A2", "  03", "  A3", "  H4", "  04", _
        "  A4", "  A1", "  H2", "  H4", "  H5", _
        "  06", "  A6", "  07", "  A7", "  H8", _
        "  08", "  A8", "  P0", "  P0", "  A0", _
        "  A0", "  A0", "  A0", "  04", "  08", _
        "h P0", "  HP", "h HP", "    ", "    ", _
        "    ", "    ", "    ", "    ", "    ", _
        "    ", "    ", "    ", "    ", "    ", _
        "    ", "    ", "    ", "    ", "    ", _
        "    ", "    ", "    ", "    ", "    ", _
        "    ", "    ", "    ", "    ", "    ", _
        "h 00", "    ", "h H0", "    ", "  A1", _
        "h Ao", "    ", "h P1", "h H2", "    ", _
        "    ", "    ", "    ", "    ", "    ", _
        "    ", "    ", "  I1", "l H2", "l A1", _
        "    ", "h tc", "    ", "h I1", "    ", _
        "    ", "    ", "    ", "  CL", "h CL", _
        "h A0", "h P0", "l I1", "h H1", "h 02", _
        "h A2", "h 03", "h A3", "    ", "h 04", _
        "h A4", "h A1", "h H2", "h A1", "l 02", _
        "l A2", "l 03", "l A3", "    ", "l 04", _
        "l A4", "l A1", "    ", "    ", "h H5", _
        "h 06", "h A6", "h 07", "h A7", "    ", _
        "h 08", "h A8", "    ", "    ", "    ", _
        "h A0", "l A0", "h A0", "    ", "    ", _
        "    ", "    ", "    ", "  04", "  A4", _
        " G04", " GA4", "lG04", "lGA4", "hG04", _
        "hGA4", "  00", "  00", "  00", "  00", _
        "  00", "  00", "    ", "    ", "    ", _
        "    ", "    ", "    ", "    "}

    ''' <summary>
    ''' Alternative operating-status table with the same layout of entries padded to four
    ''' characters; at several positions its entries differ from StatusBetriebHMI.
    ''' </summary>
    Dim StatusWS_BetriebHMI() As String = { _
        "  00", "  d0", "  00", "  01", "  00", _
        "  Ao", "  d1", "  P1", "  01", "  H7", _
        "  H8", "  08", "  Ai", "  d9", "  P9", _
        "  Ac", "  d0", "  C1", "    ", "  00", _
        "  00", "  tc", "    ", "  03", "  04", _
        "  05", "  06", "  07", "  H8", "  00", _
        "  C0", "  P0", "  00", "  00", "  02", _
        "  A2", "  03", "  A3", "  H4", "  04", _
        "  A4", "  A1", "  01", "  H4", "  H5", _
        "  06", "  A6", "  07", "  A7", "  H8", _
        "  08", "  A8", "  P0", "  P0", "  C0", _
        "  C0", "  C0", "  C0", "  04", "  08", _
        "  P0", "  00", "  00", "    ", "    ", _
        "    ", "    ", "    ", "    ", "    ", _
        "    ", "    ", "    ", "    ", "    ", _
        "    ", "    ", "    ", "    ", "    ", _
        "    ", "    ", "    ", "    ", "    ", _
        "    ", "    ", "    ", "    ", "    ", _
        "  00", "    ", "  00", "    ", "  A1", _
        "  Ao", "    ", "  P1", "  01", "    ", _
        "    ", "    ", "    ", "    ", "    ", _
        "    ", "    ", "  I1", "  01", " °A1", _
        "    ", "  tc", "    ", "  I1", "    ", _
        "    ", "    ", "    ", "  CL", "  CL", _
        "  C0", "  P0", "  I1", "  00", "  02", _
        "  A2", "  03", "  A3", "    ", "  04", _
        "  A4", "  A1", "  01", "    ", "  05", _
        "  A5", "  05", "  A5", "    ", "  05", _
        "  A5", "  A1", "    ", "    ", "  H5", _
        "  06", "  A6", "  07", "  A7", "    ", _
        "  08", "  A8", "    ", "    ", "    ", _
        "  C0", "  C0", "  C0", "    ", "    ", _
        "    ", "    ", "    ", "  04", "  A4", _
        " °04", " °A4", " °05", " °A5", " °04", _
        " °A4", "  00", "  00", "  00", "  00", _
        "  00", "  00", "    ", "    ", "    ", _
        "    ", "    ", "    ", "    "}

    ''' <summary>
    ''' A further operating-status table with the same padded-entry layout.
    ''' </summary>
    Dim StatusRentafen_BetriebHMI() As String = { _
        "  00", "  d0", "  H0", "  01", "  H1", _
        "  Ao", "  d1", "  P1", "  H2", "  H7", _
        "  H8", "  08", "  Ai", "  d9", "  P9", _
        "  Ac", "  d0", "  C1", "    ", "  00", _
        "  00", "  tc", "    ", "  03", "  04", _
        "  05", "  06", "  07", "  H8", "  00", _
        "  A0", "  P0", "  H0", "  H1", "  02", _
        "  A2", "  03", "  A3", "  H4", "  04", _
        "  A4", "  A1", "  H2", "  H4", "  H5", _
        "  06", "  A6", "  07", "  A7", "  H8", _
        "  08", "  A8", "  P0", "  P0", "  A0", _
        "  A0", "  A0", "  A0", "  04", "  08", _
        "h P0", "  HP", "h HP", "    ", "    ", _
        "    ", "    ", "    ", "    ", "    ", _
        "    ", "    ", "    ", "    ", "    ", _
        "    ", "    ", "    ", "    ", "    ", _
        "    ", "    ", "    ", "    ", "    ", _
        "    ", "    ", "    ", "    ", "    ", _
        "h 00", "    ", "h H0", "    ", "  A1", _
        "h Ao", "    ", "h P1", "h H2", "    ", _
        "    ", "    ", "    ", "    ", "    ", _
        "    ", "    ", "  I1", "l H2", "l A1", _
        "    ", "h tc", "    ", "h I1", "    ", _
        "    ", "    ", "    ", "  CL", "h CL", _
        "h A0", "h P0", "l I1", "h H1", "h 02", _
        "h A2", "h 03", "h A3", "    ", "h 04", _
        "h A4", "h A1", "h H2", "h A1", "l 02", _
        "l A2", "l 03", "l A3", "    ", "l 04", _
        "l A4", "l A1", "    ", "    ", "h H5", _
        "h 06", "h A6", "h 07", "h A7", "    ", _
        "h 08", "h A8", "    ", "    ", "    ", _
        "h A0", "l A0", "h A0", "    ", "    ", _
        "    ", "    ", "    ", "  04", "  A4", _
        " G04", " GA4", "lG04", "lGA4", "hG04", _
        "hGA4", "  00", "  00", "  00", "  00", _
        "  00", "  00", "    ", "    ", "    ", _
        "    ", "    ", "    ", "    "}


    ''' <summary>
    ''' Error display strings, mostly with an "E " prefix; some positions hold entries without that
    ''' prefix.
    ''' </summary>
    Dim StatusFehlerHMI() As String = { _
            "E 01", "E 02", "E 03", "E 04", "E 05", _
            "E 06", "E 07", "E 08", "E 09", "E 10", _
            "E 11", "E 12", "E 13", "E 14", "E 15", _
            "E 16", "E 17", "E 18", "E 19", "E 20", _
            "E 21", "E 22", "E 23", "E 24", "E 25", _
            "E 26", "E 27", "E 28", "E 29", "E 30", _
            "E 31", "E 32", "E 33", "E 34", "E 35", _
            "E 36", "E 37", "E 38", "E 39", "E 40", _
            "E 41", "E 42", "E 43", "E 44", "E 45", _
            "E 46", "E 47", "E 48", "E 49", "  50", _
            "  51", "  52", "  53", "  54", "E 55", _
            "E 56", "E 57", "E 58", "E 59", "E 60", _
            "E 61", "E 62", "E 63", "E 64", "E 65", _
            "E 66", "E 67", "E 68", "E 69", "E 70", _
            "E 71", "E 72", "E 73", "E 74", "E 75", _
            "E 76", "E 77", "E 78", "E 79", "E 80", _
            "E 81", "E 82", "E 83", "E 84", "E 85", _
            "E 86", "E 87", "E 88", "E 89", "E 90", _
            "E 91", "E 92", "E 93", "E 94", "E 95", _
            "E 96", "E 97", "E 98", "E 99", "E Ac", _
            "E Ao", "E Ai", "E Ao", "E 04", "E 01", _
            "E A1", "E 99", "E 08", "E 05", "E c0", _
            "E c1", "E c2", "E c3", "E c4", "E c5", _
            "E c6", "E c7", "E c8", "E c9", "E d0", _
            "E d1", "E d2", "E d3", "E d4", "E d5", _
            "E d6", "E d7", "E d8", "E d9", "E o0", _
            "E o1", "E o2", "E o3", "E o4", "E o5", _
            "E o6", "E o7", "E o8", "E o9", "E u0", _
            "E u1", "E u2", "E u3", "E u4", "E u5", _
            "E u6", "E u7", "E u8", "E u9", "  n0", _
            "  n1", "  n2", "  n3", "  n4", "E n5", _
            "E n6", "E n7", "E n8", "E n9", "E b0", _
            "E b1", "E b2", "E b3", "E b4", "E b5", _
            "E b6", "E b7", "E b8", "E b9", "E F0", _
            "E F1", "E F2", "E F3", "E F4", "E F5", _
            "E F6", "E F7", "E F8", "E F9", "E A0", _
            "E A1", "E A2", "E A3", "E A4", "E A5", _
            "E A6", "E A7", "E A8", "E A9", "E P0", _
            "E P1", "E P2", "E P3", "E P4", "E P5", _
            "E P6", "E P7", "E P8", "E P9", "E H0", _
            "E H1", "E H2", "E H3", "E H4", "E H5", _
            "E H6", "E H7", "E H8", "E H9", "  51", _
            "E 11", "E 99", "  UT", "E 99", "E 99", _
            "E OT", "E UV", "E  1", "E  4", "E  5", _
            "E  7", "E  8", "E  9", "E 10", "E 11", _
            "E 12", "E 13", "E 14", "E 15", "E CC", _
            "E bE", "E dP", "E FF", "E PB", "E tc", _
            "E 99", "E 21", "E 22", "E 23", "E 99", _
            "E 99", "E 99", "E 99", "E 32", "E 31", _
            "E 30", "E co", "E nF"}

#End Region

    ''' <summary>
    ''' One flag per datum; the array length comes from the imported constant HMIProcAirR2in, and
    ''' all flags start as False.
    ''' </summary>
    Dim DataRW() As Boolean = New Boolean(HMIProcAirR2in - 1) {} ' True falls Datum überhaupt bekannt ist

    ''' <summary>
    ''' In VB the number is the upper bound, so this array has 23 elements (0 to 22); the next two
    ''' have 14 and 19.
    ''' </summary>
    Public BCU_Function_Proc(22) As Boolean
    Public sBCU_Function_Proc_Out(13) As Boolean
    Public aDataRead(18) As Boolean
    Dim runOnce As Boolean = False

    Public cs As Boolean = False

    Dim diaActiveFeat As Boolean = False
    Dim diaActiveAppl As Boolean = False
    Dim diaActive As Boolean = False      ' insges. dia- OImode aktiv
    Dim entry As Boolean = False          ' Entrymask wird abgesetzt
    Private isfloxmodeActive As Integer = -1

    ''' <summary>
    ''' Builds the statistics protocol as a flat list of text lines: each section title, then each
    ''' group title followed by its "label;value" lines, with an empty string between sections.
    ''' </summary>
    Private Sub SetStatContent()
        Dim temp As String = ""
        ' The list is created on first use and cleared on every call, so saving twice does not
        ' duplicate lines.
        If IsNothing(myDevice.Statisticscontent) Then
            myDevice.Statisticscontent = New List(Of String)
        End If
        myDevice.Statisticscontent.Clear()
        '------ User Statistik ----------------
        myDevice.Statisticscontent.Add(TbPgUserStat_.Text)                  'User Statistik
        myDevice.Statisticscontent.Add(GrpBxUserCounter1.Text)              'Counter
        AddEditVisuItems(myDevice.UserCounterEdit)
        myDevice.Statisticscontent.Add(GrpBxUserErrors1.Text)               'Error
        AddEditVisuItems(myDevice.UserStatEdit)
        myDevice.Statisticscontent.Add(GrpBxUserMaxValue.Text)              'Max Value
        AddEditVisuItems(myDevice.UserMaxValueEdit)
        myDevice.Statisticscontent.Add(GrpBxUserTimeCnt.Text)               'Time Counter
        AddEditVisuItems(myDevice.UserTimeCntEdit)
        myDevice.Statisticscontent.Add(GrpBxUserOutputCounter.Text)               'Output Counter
        AddEditVisuItems(myDevice.UserOutputCounterEdit)
        myDevice.Statisticscontent.Add("")


        '------ total Statistik ----------------
        myDevice.Statisticscontent.Add(TbPgStat_ges.Text)         'total Statistik
        myDevice.Statisticscontent.Add(GrpBxCounter1.Text)                   'Counter
        AddEditVisuItems(myDevice.RalravioCounterEdit)
        myDevice.Statisticscontent.Add(GrpBxErrors1.Text)                    'Error
        AddEditVisuItems(myDevice.RalravioStatEdit)
        myDevice.Statisticscontent.Add(GrpBxMaxValue.Text)                   'Max Value
        AddEditVisuItems(myDevice.MaxValueEdit)
        myDevice.Statisticscontent.Add(GrpBxTimeCnt.Text)                    'Time Counter
        AddEditVisuItems(myDevice.TimeCntEdit)
        myDevice.Statisticscontent.Add(GrpBxOutputCounter.Text)                    'Output Counter
        AddEditVisuItems(myDevice.OutputCounterEdit)
        myDevice.Statisticscontent.Add("")

        '------ Modul Statistik ----------------
        myDevice.Statisticscontent.Add(TbPgPowerModul.Text)         'Modul Statistik
        AddEditVisuItems(myDevice.OutputModulCounterEdit)
        myDevice.Statisticscontent.Add("")

        '------ Historie-------
        myDevice.Statisticscontent.Add(TbPgStat_Hist.Text)         'Störungshistorie
        ' The current error is written as "label;;hours", with the middle field left empty so it
        ' has the same three fields as the history lines "label;error;hour" below it.
        myDevice.Statisticscontent.Add(LblAktuell.Text & ";;" & TxtBxHistAktBetriebstd.Text) ' Aktuelle Störung:

        myDevice.Statisticscontent.Add(LblError1.Text & ";" & TxtBxError1.Text & ";" & TxtBxErrorHour1.Text) ' "Störung 1:"
        myDevice.Statisticscontent.Add(LblError2.Text & ";" & TxtBxError2.Text & ";" & TxtBxErrorHour2.Text) ' "Störung 2:"
        myDevice.Statisticscontent.Add(LblError3.Text & ";" & TxtBxError3.Text & ";" & TxtBxErrorHour3.Text) ' "Störung 3:"
        myDevice.Statisticscontent.Add(LblError4.Text & ";" & TxtBxError4.Text & ";" & TxtBxErrorHour4.Text) ' "Störung 4:"
        myDevice.Statisticscontent.Add(LblError5.Text & ";" & TxtBxError5.Text & ";" & TxtBxErrorHour5.Text) ' "Störung 5:"
        myDevice.Statisticscontent.Add(LblError6.Text & ";" & TxtBxError6.Text & ";" & TxtBxErrorHour6.Text) ' "Störung 6:"
        myDevice.Statisticscontent.Add(LblError7.Text & ";" & TxtBxError7.Text & ";" & TxtBxErrorHour7.Text) ' "Störung 7"
        myDevice.Statisticscontent.Add(LblError8.Text & ";" & TxtBxError8.Text & ";" & TxtBxErrorHour8.Text) ' "Störung 8"
        myDevice.Statisticscontent.Add(LblError9.Text & ";" & TxtBxError9.Text & ";" & TxtBxErrorHour9.Text) ' "Störung 9"
        myDevice.Statisticscontent.Add(LblError10.Text & ";" & TxtBxError10.Text & ";" & TxtBxErrorHour10.Text) ' "Störung 10"
    End Sub

    ''' <summary>
    ''' Adds one "label;value" line to myDevice.Statisticscontent for each visualised edit item; the
    ''' caller must already have created that list, as SetStatContent does.
    ''' </summary>
    Private Sub AddEditVisuItems(ListEditVisuItems As clsDeviceBCU460.clsListEditVisuItems)
        Dim temp As String = ""
        ' A Nothing list adds nothing; if GetAnz() returns 0 the loop does not run.
        If Not IsNothing(ListEditVisuItems) Then
            For i As Integer = 0 To ListEditVisuItems.GetAnz() - 1
                If Not IsNothing(ListEditVisuItems.EditVisuItems(i)) Then
                    temp = ListEditVisuItems.EditVisuItems(i).Label.Text
                    ' Items that are Nothing or have empty label text are skipped, so unused slots
                    ' produce no lines.
                    If temp <> "" Then
                        temp = temp & ";" & ListEditVisuItems.EditVisuItems(i).Edit.Text
                        myDevice.Statisticscontent.Add(temp)
                    End If
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Removes the Debug and bus-module tabs; the IndexOf checks make repeated calls harmless when
    ''' the pages are already gone.
    ''' </summary>
    Private Sub DynamicTabs()
        If TC.TabPages.IndexOf(Debug) > -1 Then
            TC.TabPages.Remove(Debug)
        End If
        ' TCParameter is a separate tab control from TC_Parameter, which BtnHWConfig_Click
        ' rebuilds.
        If TCParameter.TabPages.IndexOf(TbPgBusmodul) > -1 Then
            TCParameter.TabPages.Remove(TbPgBusmodul)
        End If

    End Sub


    REM =================================================
    REM Ereignisgesteuerte Prozeduren
    REM =================================================
    Private Sub BtnSaveStat_Click(sender As Object, e As EventArgs) Handles BtnSaveStat.Click
        ' Parameter and statistics content are both refreshed before the event is raised, so the
        ' save handler sees the current dialog values.
        SetParaContent()
        SetStatContent()

        RaiseEvent frmSaveProtocol(0, 4, 0, 0)
    End Sub

    Private Sub TimerServices_Tick(sender As Object, e As EventArgs) Handles TimerServices.Tick
        ' The timer turns itself off on its first tick, so each start gives a single tick.
        If TimerServices.Enabled Then TimerServices.Enabled = False
    End Sub

    Private Sub frmDeviceBCU460_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        ' The rest of this handler applies only to a catalog device; a real device keeps its tabs
        ' and TimerK5.
        If isCatalogDevice() Then
            'Performance verbessern,da der Bus immer online ist
            TimerK5.Enabled = False
            CbBxHWPara3.Enabled = True
            If Not myDevice.K5HWParas.ProjectdataLoaded Then
                ' Without project data, only the Parameters tab and the Extras page stay visible
                ' until BtnHWConfig_Click restores the others.
                TC.TabPages.Clear()
                TC.TabPages.Add(Parameters)
                TC_Parameter.TabPages.Clear()
                TC_Parameter.TabPages.Add(TbPgExtras2)
                LblHWParasStr.Text = ""
                TxtBxHWPara1.Text = myDevice.Identification.HWVariante
                ' The hardware selection is cleared so that the check in BtnHWConfig_Click stops
                ' on this box until the user picks a value; the firmware box defaults to its last
                ' item.
                CbBxHWPara3.SelectedIndex = -1
                CbBxHWPara8.SelectedIndex = 0
                CbBxFW.SelectedIndex = CbBxFW.Items.Count - 1
                MessageBox.Show("Please select Hardware-configuration.")
            End If
            ' The configuration button is shown for any catalog device, even when project data is
            ' already loaded.
            BtnHWConfig.Visible = True
        End If
    End Sub

    Private Function isCatalogDevice() As Boolean
        ' Both comparisons are always evaluated because And does not short-circuit; only IdentNr 0
        ' together with SerialNr 1 counts as a catalog device.
        Return myDevice.Identification.IdentNr = 0 And myDevice.Identification.SerialNr = 1
    End Function

    ''' <summary>
    ''' Enables the function and option combo boxes for the catalog device; BtnHWConfig_Click calls
    ''' it as its last step.
    ''' </summary>
    Private Sub enControl4CatalogDevice()
        CbBxF001.Enabled = True
        CbBxF002_dyn.Enabled = True
        CbBxF003.Enabled = True
        CbBxF004.Enabled = True
        CbBxF005.Enabled = True
        CbBxO1.Enabled = True
        CbBxO2.Enabled = True
        CbBxO3.Enabled = True
        CbBxID.Enabled = True
    End Sub

    Private Sub BtnHWConfig_Click(sender As Object, e As EventArgs) Handles BtnHWConfig.Click
        ' Without a firmware choice, the last listed firmware is used.
        If CbBxFW.SelectedIndex < 0 Then
            CbBxFW.SelectedIndex = CbBxFW.Items.Count - 1
        End If
        Dim ctrl As Object
        Try
            For Each ctrl In GrpBxHWParas.Controls
                ' ctrl is typed Object, so SelectedIndex and focus are resolved at run time;
                ' AndAlso makes sure SelectedIndex is only read on a ComboBox. The first box
                ' without a selection gets focus and the handler stops.
                If TypeOf ctrl Is ComboBox AndAlso ctrl.SelectedIndex = -1 Then
                    ctrl.focus()
                    Exit Sub
                End If
            Next
        Catch ex As Exception
            ' Any exception during the scan also ends the handler without changing tabs or
            ' parameters.
            Exit Sub
        End Try

        grpBxDongle.Visible = False
        HWParas_from_dlg()
        Dim myRead As Boolean = False

        ' After Shown, TC holds only Parameters; ProcessValues goes in at 0, giving two pages, so
        ' index 2 for Statistics is valid and places it at the end.
        If Not TC.TabPages.IndexOf(ProcessValues) > -1 Then TC.TabPages.Insert(0, ProcessValues)
        If Not TC.TabPages.IndexOf(Statistics) > -1 Then TC.TabPages.Insert(2, Statistics)
        ' The parameter tabs are always rebuilt in this fixed order of six pages, whatever was
        ' shown before.
        TC_Parameter.TabPages.Clear()
        TC_Parameter.TabPages.Insert(0, TbPgPara_Application)
        TC_Parameter.TabPages.Insert(1, TbPgPara_interface)
        TC_Parameter.TabPages.Insert(2, TbPgPara_Comm)
        TC_Parameter.TabPages.Insert(3, TbPgPara_Feature)
        TC_Parameter.TabPages.Insert(4, TbPgPara_outputmodule)
        TC_Parameter.TabPages.Insert(5, TbPgExtras2)

        ShowHWParas()
        ProgBarParas.Visible = False
        ProgBarParas.Value = 0

        ' Defaults are applied only without project data, so loaded project values are not
        ' overwritten.
        If Not myDevice.K5HWParas.ProjectdataLoaded Then
            set_default_Paras()
        Else

        End If
        ' A non-zero F001 choice inserts TbPgTC before the last page and index 0 removes it; no
        ' selection leaves the tab set unchanged.
        If CbBxF001.SelectedIndex <> -1 Then
            If CbBxF001.SelectedIndex <> 0 Then
                If Not TCParameter.TabPages.Contains(TbPgTC) Then
                    TCParameter.TabPages.Insert(TCParameter.TabPages.Count - 1, TbPgTC)
                End If
            Else
                If TCParameter.TabPages.Contains(TbPgTC) Then
                    TCParameter.TabPages.Remove(TCParameter.TabPages.Item(TCParameter.TabPages.IndexOf(TbPgTC)))
                End If
            End If
        End If

        ' Same rule for O2 and TbPgAir, except that the page is inserted at index 1.
        If CbBxO2.SelectedIndex <> -1 Then
            If CbBxO2.SelectedIndex <> 0 Then
                If Not TCParameter.TabPages.Contains(TbPgAir) Then
                    TCParameter.TabPages.Insert(1, TbPgAir)
                End If
            Else
                If TCParameter.TabPages.Contains(TbPgAir) Then
                    TCParameter.TabPages.Remove(TCParameter.TabPages.Item(TCParameter.TabPages.IndexOf(TbPgAir)))
                End If
            End If
        End If

        ' Dialog values are read only after the tabs and defaults are in place; then each of the
        ' five parameter sets is passed to ConvertLoadedDataOff.
        Paras_from_dlg()
        myDevice.ConvertLoadedDataOff(myDevice.K5HWParas)
        myDevice.ConvertLoadedDataOff(myDevice.K5Paras)
        myDevice.ConvertLoadedDataOff(myDevice.K5InterfaceParas)
        myDevice.ConvertLoadedDataOff(myDevice.K5FeatureParas)
        myDevice.ConvertLoadedDataOff(myDevice.K5OutputModulParas)
        enControl4CatalogDevice()
    End Sub

    Private Sub RTBxAnzeige_TextChanged(sender As Object, e As EventArgs) Handles RTBxAnzeige.TextChanged
        ' Turning AutoSize off and on again makes the box recompute its size for the new text;
        ' setting True while it is already True would not.
        RTBxAnzeige.AutoSize = False
        RTBxAnzeige.AutoSize = True
    End Sub

End Class
