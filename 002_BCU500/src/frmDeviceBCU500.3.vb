Imports System.ComponentModel
Imports PrideToInterfaces


Partial Public Class frmDeviceBCU500
    Inherits System.Windows.Forms.Form
    Implements iSetLanguage

    '**********************************************************************
    '------------------------------öffentliche Methoden---------------------
    '**********************************************************************


#Region "Public: Designer"

    'Dieser Teil enthält alle Programmgenerierten Funktionen und Eigenschaften des Formulars
    'Evtl. selbstgeschriebener Code sollte unbedingt im eigentlichen Codeteil stehen.
    '>>>
    Public WithEvents Lbl07 As System.Windows.Forms.Label
    ''' <summary>
    ''' Items are bare numbers, so the text rather than the index is the value: "1" is index 0 here,
    ''' and "10" is index 3 in CbbxP94 and cbbxP96.
    ''' </summary>
    Public WithEvents CbbxP07 As System.Windows.Forms.ComboBox
    Public WithEvents LblP07 As System.Windows.Forms.Label
    ''' <summary>
    ''' A plain text box with no input mask or range set here, so any string the user types reaches
    ''' the code that reads its Text. It is tab stop 1 in GroupBox14, after CbbxP07.
    ''' </summary>
    Public WithEvents TxtBxP93 As System.Windows.Forms.TextBox
    Public WithEvents LblP94 As System.Windows.Forms.Label
    Public WithEvents TxtBxP97 As System.Windows.Forms.TextBox
    Public WithEvents LblP95 As System.Windows.Forms.Label
    Public WithEvents LblP97 As System.Windows.Forms.Label
    ''' <summary>
    ''' This box sits at (55,73), one pixel below CbbxP94 at (55,72). CbbxP94 was added to
    ''' GroupBox14 earlier, so it is in front in the z-order and covers this box. TabStop False
    ''' keeps tabbing on the combo.
    ''' </summary>
    Public WithEvents TxtBxP94 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' The same overlap as TxtBxP94: cbbxP96 at (55,125) covers this box, which also has TabStop
    ''' False.
    ''' </summary>
    Public WithEvents TxtBxP96 As System.Windows.Forms.TextBox
    Public WithEvents TxtBxP95 As System.Windows.Forms.TextBox
    Public WithEvents LblP96 As System.Windows.Forms.Label
    ''' <summary>
    ''' The only label in GroupBox14 with AccessibleRole set. The unit "s" is in the label text, not
    ''' in the box value.
    ''' </summary>
    Public WithEvents LblP93 As System.Windows.Forms.Label
    ''' <summary>
    ''' The number in brackets is the parameter value and need not equal the list index: index 2
    ''' here reads "(4)". Inserting or reordering items breaks any mapping that relies on the index.
    ''' </summary>
    Public WithEvents cbbxP09 As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' The hidden TxtBxP09 sits at (488,19) in the same group and stays invisible until code sets
    ''' Visible.
    ''' </summary>
    Public WithEvents LblP09 As System.Windows.Forms.Label
    ''' <summary>
    ''' Like CbbxP07, the items are bare numbers: "1" is at index 0 and "2" at index 1, so index and
    ''' value differ by one.
    ''' </summary>
    Public WithEvents CbbxP19 As System.Windows.Forms.ComboBox
    Public WithEvents LblP19 As System.Windows.Forms.Label
    Public WithEvents TxtBxP01 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Here the index equals the bracketed value, 0 to 2. The first item ends with a space, "(0)
    ''' Ionisation ", so a match on the exact text must include it.
    ''' </summary>
    Public WithEvents CbbxP04 As System.Windows.Forms.ComboBox
    Public WithEvents LblP04 As System.Windows.Forms.Label
    Public WithEvents LblP01 As System.Windows.Forms.Label
    Public WithEvents Lbl79 As System.Windows.Forms.Label
    Public WithEvents Lbl78 As System.Windows.Forms.Label
    ''' <summary>
    ''' The index equals the bracketed value, 0 to 3. The hidden cbbxP78_VeriFlame holds only "(0)"
    ''' and "(2)", so its index 1 means value 2, and the two lists cannot share an index.
    ''' </summary>
    Public WithEvents cbbxP78 As System.Windows.Forms.ComboBox
    Public WithEvents LblP79 As System.Windows.Forms.Label
    Public WithEvents LblP78 As System.Windows.Forms.Label
    ''' <summary>
    ''' Index 0 is "(0) Aus" and index 1 is "(1) Ein".
    ''' </summary>
    Public WithEvents CbbxP79 As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' CbBxP10, CbbxP12, CbbxP13 and CbbxP15 carry the same three items, with index 0 to 2 equal to
    ''' the bracketed value.
    ''' </summary>
    Public WithEvents CbBxP10 As System.Windows.Forms.ComboBox
    Public WithEvents LblP10 As System.Windows.Forms.Label
    Public WithEvents CbbxP12 As System.Windows.Forms.ComboBox
    Public WithEvents LblP15 As System.Windows.Forms.Label
    Public WithEvents LblP12 As System.Windows.Forms.Label
    Public WithEvents CbbxP15 As System.Windows.Forms.ComboBox
    Public WithEvents CbbxP13 As System.Windows.Forms.ComboBox
    Public WithEvents LblP13 As System.Windows.Forms.Label
    ''' <summary>
    ''' Five items whose index equals the bracketed value, 0 to 4. Item 0 refers to P34, the purge
    ''' time entered in TxtBxP34.
    ''' </summary>
    Public WithEvents CbbxP33 As System.Windows.Forms.ComboBox
    Public WithEvents LblP33 As System.Windows.Forms.Label
    Public WithEvents CbbxP35 As System.Windows.Forms.ComboBox
    Public WithEvents LblP35 As System.Windows.Forms.Label
    ''' <summary>
    ''' TxtBxP37, TxtBxP34, TxtBxP42, TxtBxP44 and TxtBxP30 share x 241 and width 100. The unit,
    ''' seconds, comes only from the "s" in each P label.
    ''' </summary>
    Public WithEvents TxtBxP37 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Four items, with index 0 to 3 equal to the value.
    ''' </summary>
    Public WithEvents CbbxP38 As System.Windows.Forms.ComboBox
    Public WithEvents LblP37 As System.Windows.Forms.Label
    Public WithEvents LblP38 As System.Windows.Forms.Label
    Public WithEvents TxtBxP34 As System.Windows.Forms.TextBox
    Public WithEvents LblP34 As System.Windows.Forms.Label
    ''' <summary>
    ''' The index equals the value, 0 to 2. Unlike CbbxP38, item "(0)" here reads Aus, not Ein.
    ''' </summary>
    Public WithEvents CbbxP32 As System.Windows.Forms.ComboBox
    Public WithEvents LblP32 As System.Windows.Forms.Label
    ''' <summary>
    ''' Five items, with index 0 to 4 equal to the value.
    ''' </summary>
    Public WithEvents CbbxP40 As System.Windows.Forms.ComboBox
    Public WithEvents LblP40 As System.Windows.Forms.Label
    Public WithEvents LblP43 As System.Windows.Forms.Label
    ''' <summary>
    ''' Four items, with index 0 to 3 equal to the value.
    ''' </summary>
    Public WithEvents CbbxP41 As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' Two items, with index 0 to 1 equal to the value.
    ''' </summary>
    Public WithEvents CbbxP43 As System.Windows.Forms.ComboBox
    Public WithEvents LblP41 As System.Windows.Forms.Label
    Public WithEvents TxtBxP44 As System.Windows.Forms.TextBox
    Public WithEvents LblP42 As System.Windows.Forms.Label
    Public WithEvents LblP44 As System.Windows.Forms.Label
    Public WithEvents TxtBxP42 As System.Windows.Forms.TextBox
    Public WithEvents TxtBxP30 As System.Windows.Forms.TextBox
    Public WithEvents LblP30 As System.Windows.Forms.Label
    ''' <summary>
    ''' The index equals the value, 0 to 4. The hidden CbbxP51_veriflame holds only "(0) Aus" and
    ''' "(4) POC-Funktion", so its index 1 stands for value 4.
    ''' </summary>
    Public WithEvents CbbxP51 As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' TxtBxP59 and TxtBxP56 sit at x 247, not at x 241 as on the Luft page.
    ''' </summary>
    Public WithEvents TxtBxP59 As System.Windows.Forms.TextBox
    Public WithEvents LblP51 As System.Windows.Forms.Label
    Public WithEvents LblP59 As System.Windows.Forms.Label
    ''' <summary>
    ''' Values start at (2), so index 0 carries value 2.
    ''' </summary>
    Public WithEvents CbbxP52 As System.Windows.Forms.ComboBox
    Public WithEvents TxtBxP56 As System.Windows.Forms.TextBox
    Public WithEvents LblP52 As System.Windows.Forms.Label
    Public WithEvents LblP56 As System.Windows.Forms.Label
    ''' <summary>
    ''' Six items, with index 0 to 5 equal to the value.
    ''' </summary>
    Public WithEvents CbbxP75 As System.Windows.Forms.ComboBox
    Public WithEvents LblP75 As System.Windows.Forms.Label
    ''' <summary>
    ''' Three items, with index 0 to 2 equal to the value.
    ''' </summary>
    Public WithEvents CbbxP80 As System.Windows.Forms.ComboBox
    Public WithEvents LblP80 As System.Windows.Forms.Label
    ''' <summary>
    ''' Has one more item than CbbxP70 to CbbxP73, "(13) ...", so the five terminal lists are not
    ''' interchangeable.
    ''' </summary>
    Public WithEvents CbbxP69 As System.Windows.Forms.ComboBox
    Public WithEvents LblP69 As System.Windows.Forms.Label
    ''' <summary>
    ''' CbbxP70 to CbbxP73 share six items. Index 0 is value 0, and index 1 to 5 are values 8 to 12,
    ''' so value = index + 7 from index 1 on; for example, index 3 is "(10)".
    ''' </summary>
    Public WithEvents CbbxP70 As System.Windows.Forms.ComboBox
    Public WithEvents LblP70 As System.Windows.Forms.Label
    Public WithEvents CbbxP71 As System.Windows.Forms.ComboBox
    Public WithEvents LblP71 As System.Windows.Forms.Label
    Public WithEvents CbbxP72 As System.Windows.Forms.ComboBox
    Public WithEvents LblP72 As System.Windows.Forms.Label
    Public WithEvents CbbxP73 As System.Windows.Forms.ComboBox
    Public WithEvents LblP73 As System.Windows.Forms.Label
    Public WithEvents LblP67 As System.Windows.Forms.Label
    ''' <summary>
    ''' Index 0 is "(0) Unbegrenzt" and index 1 is "(1) 5 Minuten".
    ''' </summary>
    Public WithEvents CbbxP67 As System.Windows.Forms.ComboBox
    Public WithEvents TxtBxP61 As System.Windows.Forms.TextBox
    Public WithEvents LblP61 As System.Windows.Forms.Label
    Public WithEvents TxtBxP63 As System.Windows.Forms.TextBox
    Public WithEvents LblP63 As System.Windows.Forms.Label
    Public WithEvents TxtBxP62 As System.Windows.Forms.TextBox
    Public WithEvents LblP62 As System.Windows.Forms.Label
    ''' <summary>
    ''' Read-only with MaxLength 20, like TxtBxNetworkname. As Public fields, both can be written
    ''' from outside the form.
    ''' </summary>
    Public WithEvents TxtBxCodierschalter As System.Windows.Forms.TextBox
    ''' <summary>
    ''' The box is 490 pixels wide, but MaxLength 20 limits only what the user types; text set from
    ''' code is not cut to 20 characters.
    ''' </summary>
    Public WithEvents TxtBxNetworkname As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Hidden, with placeholder text "CheckBox1" and AutoCheck on. At x 765 with width 81, it
    ''' reaches past the 833-pixel width of GrpBxHB.
    ''' </summary>
    Private WithEvents ChkBxFreigabeButtons As CheckBox
    ''' <summary>
    ''' Uses the default DropDown style, not DropDownList, so a user can type free text, which
    ''' leaves SelectedIndex at -1. Its four items are positional, and the box starts hidden.
    ''' </summary>
    Private WithEvents CbBxKlappeJust As ComboBox
    ''' <summary>
    ''' ChkBxDownDown and ChkBxUpDown both read "Down", start disabled and hidden, and sit to the
    ''' right of BtnHBDown and BtnHBUp at the same heights.
    ''' </summary>
    Private WithEvents ChkBxDownDown As CheckBox
    Private WithEvents ChkBxUpDown As CheckBox
    ''' <summary>
    ''' The three radio buttons share this group, so checking one clears the others. None starts
    ''' checked.
    ''' </summary>
    Private WithEvents GrpBxHBModeSoll As GroupBox
    Private WithEvents RBtnEingaengeSimulieren As RadioButton
    Private WithEvents RBtnKlappeJustieren As RadioButton
    Private WithEvents RBtnAnlaufAnsteuern As RadioButton
    ''' <summary>
    ''' BtnHBOK, BtnHBBack and BtnHBReset share the row y 22 with BtnHBUp. BtnHBDown is alone on the
    ''' lower row.
    ''' </summary>
    Private WithEvents BtnHBReset As Button
    Private WithEvents BtnHBDown As Button
    Private WithEvents BtnHBUp As Button
    Private WithEvents BtnHBBack As Button
    Private WithEvents BtnHBOK As Button
    ''' <summary>
    ''' Sits directly below BtnActivateHB, at (12,57), and starts hidden.
    ''' </summary>
    Private WithEvents BtnDeactivateHB As Button
    ''' <summary>
    ''' BtnActivateHB is the only manual-operation control visible at start, and it starts disabled.
    ''' The other HB buttons, GrpBxHBModeSoll and the Up/Down boxes start hidden. BtnHBBack is also
    ''' disabled.
    ''' </summary>
    Private WithEvents BtnActivateHB As Button
    ''' <summary>
    ''' A read-only display. The hidden CbBxCOMAccess holds the five positional texts, from "Aus" to
    ''' "PC-Web".
    ''' </summary>
    Private WithEvents TxtBxCOMAccess As TextBox
    ''' <summary>
    ''' Hidden list. For steps 0 to 23 the index equals the leading step number; the bare "7" and
    ''' "8" entries keep that count. The "255" entry sits at index 24, so its number cannot be used
    ''' directly as an index.
    ''' </summary>
    Private WithEvents CbBxHBStep As ComboBox
    Private WithEvents LblHBStep As Label
    Private WithEvents LblHBModus As Label
    ''' <summary>
    ''' The font is set explicitly to Microsoft Sans Serif 8.25, as for TxtBxBetriebsStatus.
    ''' TxtBxHBStep keeps the inherited font.
    ''' </summary>
    Private WithEvents TxtBxHBModus As TextBox
    Private WithEvents TxtBxHBStep As TextBox
    ''' <summary>
    ''' Hidden positional list of ten. The entry labelled 0xF0 sits at index 9.
    ''' </summary>
    Private WithEvents CbbxGeraeteStatus As ComboBox
    ''' <summary>
    ''' GrpBxProcess is placed at x 820 with width 853 on a page 859 wide, so in this layout its
    ''' labels, lists and check boxes lie beyond the right edge of the page.
    ''' </summary>
    Public WithEvents LblWCode As Label
    Public WithEvents LblError As Label
    ''' <summary>
    ''' Never shown. Index 0 is an empty string, and some texts repeat, such as "99 Interner Fehler"
    ''' and "36 Leistungsmodul defekt". A lookup by text finds the first copy, while indices stay
    ''' distinct.
    ''' </summary>
    Private WithEvents CbBxFCode As ComboBox
    Private WithEvents CbBxCOMAccess As ComboBox
    ''' <summary>
    ''' A hidden positional list of five modes, where index 0 is "Aus".
    ''' </summary>
    Private WithEvents CbBxHBModus As ComboBox
    ''' <summary>
    ''' The five *HB boxes keep AutoCheck on and start hidden with text "_". Unlike the other
    ''' inputs, they toggle on click once shown.
    ''' </summary>
    Private WithEvents ChckBxBusCloseHB As CheckBox
    ''' <summary>
    ''' Each *HB box shares a row with one input box at x 6: StartHB with Start, VentilationHB with
    ''' Ventilation, ResetHB with Reset, BusOpenHB with TC Pe/POC and BusCloseHB with SK.
    ''' </summary>
    Private WithEvents ChckBxBusOpenHB As CheckBox
    Private WithEvents ChckBxResetHB As CheckBox
    Private WithEvents ChckBxVentilationHB As CheckBox
    Private WithEvents ChckBxStartHB As CheckBox
    ''' <summary>
    ''' The input and output check boxes have AutoCheck off, so a click never changes them; only
    ''' code setting Checked does.
    ''' </summary>
    Private WithEvents ChckBxFlamme As CheckBox
    Private WithEvents ChckBxFS_R_V4 As CheckBox
    Private WithEvents ChckBxFS_R_V3 As CheckBox
    Private WithEvents ChckBxNFS_R_Regfrei As CheckBox
    Private WithEvents ChckBxNFS_R_UA As CheckBox
    Private WithEvents ChckBxTA_Info As CheckBox
    Private WithEvents ChckBxTA_ON_OFF As CheckBox
    Private WithEvents ChckBxNetz As CheckBox
    Private WithEvents ChckBxFremdlicht As CheckBox
    Private WithEvents ChckBxOpt4 As CheckBox
    Private WithEvents ChckBxOpt3 As CheckBox
    Private WithEvents ChckBxOpt2 As CheckBox
    Private WithEvents ChckBxOpt1 As CheckBox
    Private WithEvents chckbxRMKlappe As CheckBox
    Private WithEvents chckBxOpt5 As CheckBox
    Private WithEvents ChckBxDWGasMax As CheckBox
    Private WithEvents ChckBxDWGasMin As CheckBox
    Private WithEvents ChckBxDWPurge As CheckBox
    Private WithEvents ChckBxDWLuft As CheckBox
    Private WithEvents ChckBxSK As CheckBox
    Private WithEvents ChckBxTC_POC As CheckBox
    Private WithEvents ChckBxReset As CheckBox
    Private WithEvents ChckBxVentilation As CheckBox
    Private WithEvents ChckBxStart As CheckBox
    ''' <summary>
    ''' Fifteen output boxes in two columns: eight at x 6 and seven at x 132.
    ''' </summary>
    Private WithEvents ChckBxNFS_Check As CheckBox
    Private WithEvents ChckBxFS_ZuendRelais As CheckBox
    Private WithEvents ChckBxFS_UA_Relais As CheckBox
    Private WithEvents ChckBxGeblaese As CheckBox
    Private WithEvents ChckBxV4 As CheckBox
    Private WithEvents ChckBxReglerfreigabe As CheckBox
    Private WithEvents ChckBxKlappeZUEND As CheckBox
    Private WithEvents ChckBxKlappeZU As CheckBox
    Private WithEvents ChckBxKlappeAUF As CheckBox
    Private WithEvents ChckBxStoermeldung As CheckBox
    Private WithEvents ChckBxBetriebsmeldung As CheckBox
    Private WithEvents ChckBxV3 As CheckBox
    Private WithEvents chckbxv2 As CheckBox
    Private WithEvents ChckBxV1 As CheckBox
    Private WithEvents ChckBxZuendung As CheckBox
    ''' <summary>
    ''' The hidden cbBxBetriebsStatus holds 29 texts whose trailing codes repeat. "H8" ends both
    ''' index 10 and index 28, and "d0" and "d1" each appear twice, so the suffix alone does not
    ''' identify an entry.
    ''' </summary>
    Private WithEvents TxtBxBetriebsStatus As TextBox
    ''' <summary>
    ''' Unlike TxtBxBetriebsStatus and TxtBxGeraeteStatus, TxtBxFCode and TxtBxWCode keep TabStop
    ''' on, so these read-only boxes still take focus by tab.
    ''' </summary>
    Private WithEvents TxtBxFCode As TextBox
    Private WithEvents TxtBxWCode As TextBox
    ''' <summary>
    ''' The four status boxes stack at x 280 in 26-pixel steps: GeraeteStatus at y 201,
    ''' BetriebsStatus at 227, FCode at 253 and WCode at 279.
    ''' </summary>
    Private WithEvents TxtBxGeraeteStatus As TextBox
    ''' <summary>
    ''' Added last to ProcessValues, so it sits at the back of the z-order and every other control
    ''' on the page draws over it. AutoSize lets the image set its size. Enabled False stops it
    ''' reacting to the mouse.
    ''' </summary>
    Private WithEvents PictureBox1 As PictureBox
    ''' <summary>
    ''' No Interval is set, so it uses the Windows Forms default of 100 ms. TimerK5 ticks every 200
    ''' ms and TimerServices every 2000 ms. None is enabled here, so each runs only once code
    ''' enables it. All three are in components and are disposed with it.
    ''' </summary>
    Public WithEvents TimerProzesswerte As Timer
    Public WithEvents TimerK5 As Timer
    Public WithEvents TimerServices As Timer
    ''' <summary>
    ''' Created in components, like the timers, so it is disposed with them. This layout code sets
    ''' no tip text on any control.
    ''' </summary>
    Public WithEvents ToolTipFCU As ToolTip
    ''' <summary>
    ''' A 5-pixel strip docked to the top of the form. TC is docked to the bottom, leaving the space
    ''' between them.
    ''' </summary>
    Private WithEvents PanelOnline As Panel

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDeviceBCU500))
        Me.Debug = New System.Windows.Forms.TabPage()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Statistics = New System.Windows.Forms.TabPage()
        Me.TCStat = New System.Windows.Forms.TabControl()
        Me.TbPgUserStat_ = New System.Windows.Forms.TabPage()
        Me.GrpBxUserCounter1 = New System.Windows.Forms.GroupBox()
        Me.GrpBxUserErrors1 = New System.Windows.Forms.GroupBox()
        Me.PanelUserErrors1 = New System.Windows.Forms.Panel()
        Me.BtnResetUserStat = New System.Windows.Forms.Button()
        Me.BtnReadUserStat = New System.Windows.Forms.Button()
        Me.TbPgStat_ges = New System.Windows.Forms.TabPage()
        Me.BtnSaveStat = New System.Windows.Forms.Button()
        Me.GrpBxCounter1 = New System.Windows.Forms.GroupBox()
        Me.GrpBxErrors1 = New System.Windows.Forms.GroupBox()
        Me.PanelErrors1 = New System.Windows.Forms.Panel()
        Me.BtnReadStat = New System.Windows.Forms.Button()
        Me.TbPgStat_Hist = New System.Windows.Forms.TabPage()
        Me.BtnResetHistorie = New System.Windows.Forms.Button()
        Me.BtnReadHistorie = New System.Windows.Forms.Button()
        Me.GrpBxHistorie = New System.Windows.Forms.GroupBox()
        Me.GrpBxHistorieRawData = New System.Windows.Forms.GroupBox()
        Me.TxtBxErrorRaw2 = New System.Windows.Forms.TextBox()
        Me.TxtBxErrorRaw3 = New System.Windows.Forms.TextBox()
        Me.TxtBxErrorRaw4 = New System.Windows.Forms.TextBox()
        Me.TxtBxErrorRaw5 = New System.Windows.Forms.TextBox()
        Me.TxtBxErrorRaw6 = New System.Windows.Forms.TextBox()
        Me.TxtBxErrorRaw7 = New System.Windows.Forms.TextBox()
        Me.TxtBxErrorRaw8 = New System.Windows.Forms.TextBox()
        Me.TxtBxErrorRaw9 = New System.Windows.Forms.TextBox()
        Me.TxtBxErrorRaw10 = New System.Windows.Forms.TextBox()
        Me.TxtBxErrorRaw1 = New System.Windows.Forms.TextBox()
        Me.LblAktuell = New System.Windows.Forms.Label()
        Me.TxtBxHistAktBetriebstd = New System.Windows.Forms.TextBox()
        Me.TxtBxErrorHour2 = New System.Windows.Forms.TextBox()
        Me.TxtBxErrorHour3 = New System.Windows.Forms.TextBox()
        Me.TxtBxErrorHour4 = New System.Windows.Forms.TextBox()
        Me.TxtBxErrorHour5 = New System.Windows.Forms.TextBox()
        Me.TxtBxErrorHour6 = New System.Windows.Forms.TextBox()
        Me.TxtBxErrorHour7 = New System.Windows.Forms.TextBox()
        Me.TxtBxErrorHour8 = New System.Windows.Forms.TextBox()
        Me.TxtBxErrorHour9 = New System.Windows.Forms.TextBox()
        Me.TxtBxErrorHour10 = New System.Windows.Forms.TextBox()
        Me.TxtBxErrorHour1 = New System.Windows.Forms.TextBox()
        Me.LblBetriebsstd = New System.Windows.Forms.Label()
        Me.TxtBxError10 = New System.Windows.Forms.TextBox()
        Me.TxtBxError9 = New System.Windows.Forms.TextBox()
        Me.LblError10 = New System.Windows.Forms.Label()
        Me.LblError9 = New System.Windows.Forms.Label()
        Me.TxtBxError8 = New System.Windows.Forms.TextBox()
        Me.TxtBxError7 = New System.Windows.Forms.TextBox()
        Me.LblError8 = New System.Windows.Forms.Label()
        Me.LblError7 = New System.Windows.Forms.Label()
        Me.TxtBxError6 = New System.Windows.Forms.TextBox()
        Me.TxtBxError5 = New System.Windows.Forms.TextBox()
        Me.LblError6 = New System.Windows.Forms.Label()
        Me.LblError5 = New System.Windows.Forms.Label()
        Me.TxtBxError4 = New System.Windows.Forms.TextBox()
        Me.TxtBxError3 = New System.Windows.Forms.TextBox()
        Me.LblError4 = New System.Windows.Forms.Label()
        Me.LblError3 = New System.Windows.Forms.Label()
        Me.TxtBxError2 = New System.Windows.Forms.TextBox()
        Me.TxtBxError1 = New System.Windows.Forms.TextBox()
        Me.LblError2 = New System.Windows.Forms.Label()
        Me.LblError1 = New System.Windows.Forms.Label()
        Me.LblErrorMessage = New System.Windows.Forms.Label()
        Me.TbPgPowerModul = New System.Windows.Forms.TabPage()
        Me.GrpBxPowerModul = New System.Windows.Forms.GroupBox()
        Me.BtnReadPowerStat = New System.Windows.Forms.Button()
        Me.Parameters = New System.Windows.Forms.TabPage()
        Me.GrpBxParasFile = New System.Windows.Forms.GroupBox()
        Me.BtnSave = New System.Windows.Forms.Button()
        Me.BtnLoad = New System.Windows.Forms.Button()
        Me.GrpBxParaTool = New System.Windows.Forms.GroupBox()
        Me.BtnValidateParas = New System.Windows.Forms.Button()
        Me.BtnSetDefaultParas = New System.Windows.Forms.Button()
        Me.GrpBxParasDev = New System.Windows.Forms.GroupBox()
        Me.BtnParasWrite = New System.Windows.Forms.Button()
        Me.BtnParasRead = New System.Windows.Forms.Button()
        Me.ProgBarParas = New System.Windows.Forms.ProgressBar()
        Me.TCParameter = New System.Windows.Forms.TabControl()
        Me.TbPgBrenner = New System.Windows.Forms.TabPage()
        Me.GroupBox14 = New System.Windows.Forms.GroupBox()
        Me.cbbxP96 = New System.Windows.Forms.ComboBox()
        Me.CbbxP94 = New System.Windows.Forms.ComboBox()
        Me.Lbl97 = New System.Windows.Forms.Label()
        Me.Lbl96 = New System.Windows.Forms.Label()
        Me.Lbl95 = New System.Windows.Forms.Label()
        Me.Lbl94 = New System.Windows.Forms.Label()
        Me.Lbl93 = New System.Windows.Forms.Label()
        Me.Lbl07 = New System.Windows.Forms.Label()
        Me.CbbxP07 = New System.Windows.Forms.ComboBox()
        Me.LblP07 = New System.Windows.Forms.Label()
        Me.TxtBxP93 = New System.Windows.Forms.TextBox()
        Me.LblP94 = New System.Windows.Forms.Label()
        Me.TxtBxP97 = New System.Windows.Forms.TextBox()
        Me.LblP95 = New System.Windows.Forms.Label()
        Me.LblP97 = New System.Windows.Forms.Label()
        Me.TxtBxP94 = New System.Windows.Forms.TextBox()
        Me.TxtBxP96 = New System.Windows.Forms.TextBox()
        Me.TxtBxP95 = New System.Windows.Forms.TextBox()
        Me.LblP96 = New System.Windows.Forms.Label()
        Me.LblP93 = New System.Windows.Forms.Label()
        Me.GroupBox13 = New System.Windows.Forms.GroupBox()
        Me.TxtBxP09 = New System.Windows.Forms.TextBox()
        Me.Lbl19 = New System.Windows.Forms.Label()
        Me.Lbl09 = New System.Windows.Forms.Label()
        Me.cbbxP09 = New System.Windows.Forms.ComboBox()
        Me.LblP09 = New System.Windows.Forms.Label()
        Me.CbbxP19 = New System.Windows.Forms.ComboBox()
        Me.LblP19 = New System.Windows.Forms.Label()
        Me.GroupBox12 = New System.Windows.Forms.GroupBox()
        Me.Lbl01 = New System.Windows.Forms.Label()
        Me.Lbl04 = New System.Windows.Forms.Label()
        Me.TxtBxP01 = New System.Windows.Forms.TextBox()
        Me.CbbxP04 = New System.Windows.Forms.ComboBox()
        Me.LblP04 = New System.Windows.Forms.Label()
        Me.LblP01 = New System.Windows.Forms.Label()
        Me.GroupBox11 = New System.Windows.Forms.GroupBox()
        Me.cbbxP78_VeriFlame = New System.Windows.Forms.ComboBox()
        Me.Lbl79 = New System.Windows.Forms.Label()
        Me.Lbl78 = New System.Windows.Forms.Label()
        Me.cbbxP78 = New System.Windows.Forms.ComboBox()
        Me.LblP79 = New System.Windows.Forms.Label()
        Me.LblP78 = New System.Windows.Forms.Label()
        Me.CbbxP79 = New System.Windows.Forms.ComboBox()
        Me.TbPgLimits = New System.Windows.Forms.TabPage()
        Me.GroupBox10 = New System.Windows.Forms.GroupBox()
        Me.Lbl15 = New System.Windows.Forms.Label()
        Me.Lbl13 = New System.Windows.Forms.Label()
        Me.Lbl12 = New System.Windows.Forms.Label()
        Me.Lbl10 = New System.Windows.Forms.Label()
        Me.CbBxP10 = New System.Windows.Forms.ComboBox()
        Me.LblP10 = New System.Windows.Forms.Label()
        Me.CbbxP12 = New System.Windows.Forms.ComboBox()
        Me.LblP15 = New System.Windows.Forms.Label()
        Me.LblP12 = New System.Windows.Forms.Label()
        Me.CbbxP15 = New System.Windows.Forms.ComboBox()
        Me.CbbxP13 = New System.Windows.Forms.ComboBox()
        Me.LblP13 = New System.Windows.Forms.Label()
        Me.TbPgAir = New System.Windows.Forms.TabPage()
        Me.GroupBox9 = New System.Windows.Forms.GroupBox()
        Me.Lbl38 = New System.Windows.Forms.Label()
        Me.Lbl37 = New System.Windows.Forms.Label()
        Me.Lbl35 = New System.Windows.Forms.Label()
        Me.Lbl34 = New System.Windows.Forms.Label()
        Me.Lbl33 = New System.Windows.Forms.Label()
        Me.CbbxP33 = New System.Windows.Forms.ComboBox()
        Me.LblP33 = New System.Windows.Forms.Label()
        Me.CbbxP35 = New System.Windows.Forms.ComboBox()
        Me.LblP35 = New System.Windows.Forms.Label()
        Me.TxtBxP37 = New System.Windows.Forms.TextBox()
        Me.CbbxP38 = New System.Windows.Forms.ComboBox()
        Me.LblP37 = New System.Windows.Forms.Label()
        Me.LblP38 = New System.Windows.Forms.Label()
        Me.TxtBxP34 = New System.Windows.Forms.TextBox()
        Me.LblP34 = New System.Windows.Forms.Label()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.Lbl32 = New System.Windows.Forms.Label()
        Me.CbbxP32 = New System.Windows.Forms.ComboBox()
        Me.LblP32 = New System.Windows.Forms.Label()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.Lbl44 = New System.Windows.Forms.Label()
        Me.Lbl43 = New System.Windows.Forms.Label()
        Me.Lbl42 = New System.Windows.Forms.Label()
        Me.Lbl41 = New System.Windows.Forms.Label()
        Me.Lbl40 = New System.Windows.Forms.Label()
        Me.CbbxP40 = New System.Windows.Forms.ComboBox()
        Me.LblP40 = New System.Windows.Forms.Label()
        Me.LblP43 = New System.Windows.Forms.Label()
        Me.CbbxP41 = New System.Windows.Forms.ComboBox()
        Me.CbbxP43 = New System.Windows.Forms.ComboBox()
        Me.LblP41 = New System.Windows.Forms.Label()
        Me.TxtBxP44 = New System.Windows.Forms.TextBox()
        Me.LblP42 = New System.Windows.Forms.Label()
        Me.LblP44 = New System.Windows.Forms.Label()
        Me.TxtBxP42 = New System.Windows.Forms.TextBox()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.Lbl30 = New System.Windows.Forms.Label()
        Me.TxtBxP30 = New System.Windows.Forms.TextBox()
        Me.LblP30 = New System.Windows.Forms.Label()
        Me.TbPgTC = New System.Windows.Forms.TabPage()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.CbbxP51_veriflame = New System.Windows.Forms.ComboBox()
        Me.Lbl59 = New System.Windows.Forms.Label()
        Me.Lbl56 = New System.Windows.Forms.Label()
        Me.Lbl52 = New System.Windows.Forms.Label()
        Me.Lbl51 = New System.Windows.Forms.Label()
        Me.CbbxP51 = New System.Windows.Forms.ComboBox()
        Me.TxtBxP59 = New System.Windows.Forms.TextBox()
        Me.LblP51 = New System.Windows.Forms.Label()
        Me.LblP59 = New System.Windows.Forms.Label()
        Me.CbbxP52 = New System.Windows.Forms.ComboBox()
        Me.TxtBxP56 = New System.Windows.Forms.TextBox()
        Me.LblP52 = New System.Windows.Forms.Label()
        Me.LblP56 = New System.Windows.Forms.Label()
        Me.TbPgCommon = New System.Windows.Forms.TabPage()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.Lbl75 = New System.Windows.Forms.Label()
        Me.Lbl80 = New System.Windows.Forms.Label()
        Me.CbbxP75 = New System.Windows.Forms.ComboBox()
        Me.LblP75 = New System.Windows.Forms.Label()
        Me.CbbxP80 = New System.Windows.Forms.ComboBox()
        Me.LblP80 = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.CbBxP69_veriflame = New System.Windows.Forms.ComboBox()
        Me.Lbl73 = New System.Windows.Forms.Label()
        Me.Lbl72 = New System.Windows.Forms.Label()
        Me.Lbl71 = New System.Windows.Forms.Label()
        Me.Lbl70 = New System.Windows.Forms.Label()
        Me.Lbl69 = New System.Windows.Forms.Label()
        Me.CbbxP69 = New System.Windows.Forms.ComboBox()
        Me.LblP69 = New System.Windows.Forms.Label()
        Me.CbbxP70 = New System.Windows.Forms.ComboBox()
        Me.LblP70 = New System.Windows.Forms.Label()
        Me.CbbxP71 = New System.Windows.Forms.ComboBox()
        Me.LblP71 = New System.Windows.Forms.Label()
        Me.CbbxP72 = New System.Windows.Forms.ComboBox()
        Me.LblP72 = New System.Windows.Forms.Label()
        Me.CbbxP73 = New System.Windows.Forms.ComboBox()
        Me.LblP73 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Lbl67 = New System.Windows.Forms.Label()
        Me.LblP67 = New System.Windows.Forms.Label()
        Me.CbbxP67 = New System.Windows.Forms.ComboBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Lbl63 = New System.Windows.Forms.Label()
        Me.Lbl62 = New System.Windows.Forms.Label()
        Me.Lbl61 = New System.Windows.Forms.Label()
        Me.TxtBxP61 = New System.Windows.Forms.TextBox()
        Me.LblP61 = New System.Windows.Forms.Label()
        Me.TxtBxP63 = New System.Windows.Forms.TextBox()
        Me.LblP63 = New System.Windows.Forms.Label()
        Me.TxtBxP62 = New System.Windows.Forms.TextBox()
        Me.LblP62 = New System.Windows.Forms.Label()
        Me.TbPgExtras = New System.Windows.Forms.TabPage()
        Me.GrpBxBCS3 = New System.Windows.Forms.GroupBox()
        Me.BtnLoadBCS3 = New System.Windows.Forms.Button()
        Me.GroupBox15 = New System.Windows.Forms.GroupBox()
        Me.BtnWriteKdName = New System.Windows.Forms.Button()
        Me.BtnReadKdName = New System.Windows.Forms.Button()
        Me.LblKundenName = New System.Windows.Forms.Label()
        Me.TxtBxKundenName = New System.Windows.Forms.TextBox()
        Me.GrpBxHWParas = New System.Windows.Forms.GroupBox()
        Me.BtnWriteHWParas = New System.Windows.Forms.Button()
        Me.LblFw = New System.Windows.Forms.Label()
        Me.CbBxFW = New System.Windows.Forms.ComboBox()
        Me.BtnHWConfig = New System.Windows.Forms.Button()
        Me.LblHWParasStr = New System.Windows.Forms.Label()
        Me.BtnReadHWParas = New System.Windows.Forms.Button()
        Me.ChkBxHWPara7 = New System.Windows.Forms.CheckBox()
        Me.LblHWPara6 = New System.Windows.Forms.Label()
        Me.CbBxHWPara6 = New System.Windows.Forms.ComboBox()
        Me.LblHWPara5 = New System.Windows.Forms.Label()
        Me.CbBxHWPara5 = New System.Windows.Forms.ComboBox()
        Me.LblHWPara4 = New System.Windows.Forms.Label()
        Me.CbBxHWPara4 = New System.Windows.Forms.ComboBox()
        Me.LblHWPara3 = New System.Windows.Forms.Label()
        Me.CbBxHWPara3 = New System.Windows.Forms.ComboBox()
        Me.LblHWPara2 = New System.Windows.Forms.Label()
        Me.CbBxHWPara2 = New System.Windows.Forms.ComboBox()
        Me.LblHWPara1 = New System.Windows.Forms.Label()
        Me.TxtBxHWPara1 = New System.Windows.Forms.TextBox()
        Me.GrpBxPassword = New System.Windows.Forms.GroupBox()
        Me.LblNewPIN2 = New System.Windows.Forms.Label()
        Me.LblNewPIN = New System.Windows.Forms.Label()
        Me.LblPIN = New System.Windows.Forms.Label()
        Me.TxtBxNewPIN2 = New System.Windows.Forms.TextBox()
        Me.TxtBxNewPIN = New System.Windows.Forms.TextBox()
        Me.TxtBxPIN = New System.Windows.Forms.TextBox()
        Me.BtnChangePIN = New System.Windows.Forms.Button()
        Me.TbPgBusmodul = New System.Windows.Forms.TabPage()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.TxtBxCodierschalter = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.TxtBxNetworkname = New System.Windows.Forms.TextBox()
        Me.ProcessValues = New System.Windows.Forms.TabPage()
        Me.LblRestlaufzeit = New System.Windows.Forms.Label()
        Me.TxtBxRestlaufzeit = New System.Windows.Forms.TextBox()
        Me.RTBxAnzeige = New System.Windows.Forms.RichTextBox()
        Me.TxtBxFlammenstrom = New System.Windows.Forms.TextBox()
        Me.TxtBxProcessP73 = New System.Windows.Forms.TextBox()
        Me.TxtBxProcessP72 = New System.Windows.Forms.TextBox()
        Me.TxtBxProcessP71 = New System.Windows.Forms.TextBox()
        Me.TxtBxProcessP70 = New System.Windows.Forms.TextBox()
        Me.TxtBxProcessP69 = New System.Windows.Forms.TextBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.GrpBxHB = New System.Windows.Forms.GroupBox()
        Me.ChkBxFreigabeButtons = New System.Windows.Forms.CheckBox()
        Me.CbBxKlappeJust = New System.Windows.Forms.ComboBox()
        Me.ChkBxDownDown = New System.Windows.Forms.CheckBox()
        Me.ChkBxUpDown = New System.Windows.Forms.CheckBox()
        Me.GrpBxHBModeSoll = New System.Windows.Forms.GroupBox()
        Me.RBtnEingaengeSimulieren = New System.Windows.Forms.RadioButton()
        Me.RBtnKlappeJustieren = New System.Windows.Forms.RadioButton()
        Me.RBtnAnlaufAnsteuern = New System.Windows.Forms.RadioButton()
        Me.BtnHBReset = New System.Windows.Forms.Button()
        Me.BtnHBDown = New System.Windows.Forms.Button()
        Me.BtnHBUp = New System.Windows.Forms.Button()
        Me.BtnHBBack = New System.Windows.Forms.Button()
        Me.BtnHBOK = New System.Windows.Forms.Button()
        Me.BtnDeactivateHB = New System.Windows.Forms.Button()
        Me.BtnActivateHB = New System.Windows.Forms.Button()
        Me.GrpBxProcess = New System.Windows.Forms.GroupBox()
        Me.TxtBxCOMAccess = New System.Windows.Forms.TextBox()
        Me.CbBxHBStep = New System.Windows.Forms.ComboBox()
        Me.LblHBStep = New System.Windows.Forms.Label()
        Me.LblHBModus = New System.Windows.Forms.Label()
        Me.TxtBxHBModus = New System.Windows.Forms.TextBox()
        Me.TxtBxHBStep = New System.Windows.Forms.TextBox()
        Me.GrpBxValues = New System.Windows.Forms.GroupBox()
        Me.LblGeraeteStatus = New System.Windows.Forms.Label()
        Me.LblBetriebsStatus = New System.Windows.Forms.Label()
        Me.cbBxBetriebsStatus = New System.Windows.Forms.ComboBox()
        Me.CbbxGeraeteStatus = New System.Windows.Forms.ComboBox()
        Me.LblWCode = New System.Windows.Forms.Label()
        Me.LblError = New System.Windows.Forms.Label()
        Me.CbBxFCode = New System.Windows.Forms.ComboBox()
        Me.CbBxCOMAccess = New System.Windows.Forms.ComboBox()
        Me.CbBxHBModus = New System.Windows.Forms.ComboBox()
        Me.GrpBxInputs = New System.Windows.Forms.GroupBox()
        Me.ChckBxBusCloseHB = New System.Windows.Forms.CheckBox()
        Me.ChckBxBusOpenHB = New System.Windows.Forms.CheckBox()
        Me.ChckBxResetHB = New System.Windows.Forms.CheckBox()
        Me.ChckBxVentilationHB = New System.Windows.Forms.CheckBox()
        Me.ChckBxStartHB = New System.Windows.Forms.CheckBox()
        Me.ChckBxFlamme = New System.Windows.Forms.CheckBox()
        Me.ChckBxFS_R_V4 = New System.Windows.Forms.CheckBox()
        Me.ChckBxFS_R_V3 = New System.Windows.Forms.CheckBox()
        Me.ChckBxNFS_R_Regfrei = New System.Windows.Forms.CheckBox()
        Me.ChckBxNFS_R_UA = New System.Windows.Forms.CheckBox()
        Me.ChckBxTA_Info = New System.Windows.Forms.CheckBox()
        Me.ChckBxTA_ON_OFF = New System.Windows.Forms.CheckBox()
        Me.ChckBxNetz = New System.Windows.Forms.CheckBox()
        Me.ChckBxFremdlicht = New System.Windows.Forms.CheckBox()
        Me.ChckBxOpt4 = New System.Windows.Forms.CheckBox()
        Me.ChckBxOpt3 = New System.Windows.Forms.CheckBox()
        Me.ChckBxOpt2 = New System.Windows.Forms.CheckBox()
        Me.ChckBxOpt1 = New System.Windows.Forms.CheckBox()
        Me.chckbxRMKlappe = New System.Windows.Forms.CheckBox()
        Me.chckBxOpt5 = New System.Windows.Forms.CheckBox()
        Me.ChckBxDWGasMax = New System.Windows.Forms.CheckBox()
        Me.ChckBxDWGasMin = New System.Windows.Forms.CheckBox()
        Me.ChckBxDWPurge = New System.Windows.Forms.CheckBox()
        Me.ChckBxDWLuft = New System.Windows.Forms.CheckBox()
        Me.ChckBxSK = New System.Windows.Forms.CheckBox()
        Me.ChckBxTC_POC = New System.Windows.Forms.CheckBox()
        Me.ChckBxReset = New System.Windows.Forms.CheckBox()
        Me.ChckBxVentilation = New System.Windows.Forms.CheckBox()
        Me.ChckBxStart = New System.Windows.Forms.CheckBox()
        Me.GrpBxOutputs = New System.Windows.Forms.GroupBox()
        Me.ChckBxNFS_Check = New System.Windows.Forms.CheckBox()
        Me.ChckBxFS_ZuendRelais = New System.Windows.Forms.CheckBox()
        Me.ChckBxFS_UA_Relais = New System.Windows.Forms.CheckBox()
        Me.ChckBxGeblaese = New System.Windows.Forms.CheckBox()
        Me.ChckBxV4 = New System.Windows.Forms.CheckBox()
        Me.ChckBxReglerfreigabe = New System.Windows.Forms.CheckBox()
        Me.ChckBxKlappeZUEND = New System.Windows.Forms.CheckBox()
        Me.ChckBxKlappeZU = New System.Windows.Forms.CheckBox()
        Me.ChckBxKlappeAUF = New System.Windows.Forms.CheckBox()
        Me.ChckBxStoermeldung = New System.Windows.Forms.CheckBox()
        Me.ChckBxBetriebsmeldung = New System.Windows.Forms.CheckBox()
        Me.ChckBxV3 = New System.Windows.Forms.CheckBox()
        Me.chckbxv2 = New System.Windows.Forms.CheckBox()
        Me.ChckBxV1 = New System.Windows.Forms.CheckBox()
        Me.ChckBxZuendung = New System.Windows.Forms.CheckBox()
        Me.TxtBxBetriebsStatus = New System.Windows.Forms.TextBox()
        Me.TxtBxFCode = New System.Windows.Forms.TextBox()
        Me.TxtBxWCode = New System.Windows.Forms.TextBox()
        Me.TxtBxGeraeteStatus = New System.Windows.Forms.TextBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.TC = New System.Windows.Forms.TabControl()
        Me.TimerProzesswerte = New System.Windows.Forms.Timer(Me.components)
        Me.TimerK5 = New System.Windows.Forms.Timer(Me.components)
        Me.TimerServices = New System.Windows.Forms.Timer(Me.components)
        Me.ToolTipFCU = New System.Windows.Forms.ToolTip(Me.components)
        Me.PanelOnline = New System.Windows.Forms.Panel()
        Me.Debug.SuspendLayout()
        Me.Statistics.SuspendLayout()
        Me.TCStat.SuspendLayout()
        Me.TbPgUserStat_.SuspendLayout()
        Me.GrpBxUserErrors1.SuspendLayout()
        Me.TbPgStat_ges.SuspendLayout()
        Me.GrpBxErrors1.SuspendLayout()
        Me.TbPgStat_Hist.SuspendLayout()
        Me.GrpBxHistorie.SuspendLayout()
        Me.GrpBxHistorieRawData.SuspendLayout()
        Me.TbPgPowerModul.SuspendLayout()
        Me.Parameters.SuspendLayout()
        Me.GrpBxParasFile.SuspendLayout()
        Me.GrpBxParaTool.SuspendLayout()
        Me.GrpBxParasDev.SuspendLayout()
        Me.TCParameter.SuspendLayout()
        Me.TbPgBrenner.SuspendLayout()
        Me.GroupBox14.SuspendLayout()
        Me.GroupBox13.SuspendLayout()
        Me.GroupBox12.SuspendLayout()
        Me.GroupBox11.SuspendLayout()
        Me.TbPgLimits.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        Me.TbPgAir.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.TbPgTC.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.TbPgCommon.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.TbPgExtras.SuspendLayout()
        Me.GrpBxBCS3.SuspendLayout()
        Me.GroupBox15.SuspendLayout()
        Me.GrpBxHWParas.SuspendLayout()
        Me.GrpBxPassword.SuspendLayout()
        Me.TbPgBusmodul.SuspendLayout()
        Me.ProcessValues.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrpBxHB.SuspendLayout()
        Me.GrpBxHBModeSoll.SuspendLayout()
        Me.GrpBxProcess.SuspendLayout()
        Me.GrpBxInputs.SuspendLayout()
        Me.GrpBxOutputs.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TC.SuspendLayout()
        Me.SuspendLayout()
        '
        'Debug
        '
        Me.Debug.Controls.Add(Me.Label2)
        Me.Debug.Controls.Add(Me.Label1)
        Me.Debug.Controls.Add(Me.Label5)
        Me.Debug.Controls.Add(Me.Label4)
        Me.Debug.Controls.Add(Me.Label3)
        Me.Debug.Location = New System.Drawing.Point(4, 22)
        Me.Debug.Name = "Debug"
        Me.Debug.Size = New System.Drawing.Size(859, 648)
        Me.Debug.TabIndex = 6
        Me.Debug.Text = "Debug"
        Me.Debug.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(19, 39)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(34, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Breite"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(19, 13)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(47, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Formular"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(78, 68)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(13, 13)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "0"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(78, 39)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(13, 13)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "0"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(19, 68)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(33, 13)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Höhe"
        '
        'Statistics
        '
        Me.Statistics.Controls.Add(Me.TCStat)
        Me.Statistics.Location = New System.Drawing.Point(4, 22)
        Me.Statistics.Name = "Statistics"
        Me.Statistics.Size = New System.Drawing.Size(859, 648)
        Me.Statistics.TabIndex = 3
        Me.Statistics.Text = "Statistik"
        Me.Statistics.UseVisualStyleBackColor = True
        '
        'TCStat
        '
        Me.TCStat.Controls.Add(Me.TbPgUserStat_)
        Me.TCStat.Controls.Add(Me.TbPgStat_ges)
        Me.TCStat.Controls.Add(Me.TbPgStat_Hist)
        Me.TCStat.Controls.Add(Me.TbPgPowerModul)
        Me.TCStat.Dock = System.Windows.Forms.DockStyle.Top
        Me.TCStat.Location = New System.Drawing.Point(0, 0)
        Me.TCStat.Name = "TCStat"
        Me.TCStat.SelectedIndex = 0
        Me.TCStat.Size = New System.Drawing.Size(859, 645)
        Me.TCStat.TabIndex = 1
        '
        'TbPgUserStat_
        '
        Me.TbPgUserStat_.Controls.Add(Me.GrpBxUserCounter1)
        Me.TbPgUserStat_.Controls.Add(Me.GrpBxUserErrors1)
        Me.TbPgUserStat_.Controls.Add(Me.BtnResetUserStat)
        Me.TbPgUserStat_.Controls.Add(Me.BtnReadUserStat)
        Me.TbPgUserStat_.Location = New System.Drawing.Point(4, 22)
        Me.TbPgUserStat_.Name = "TbPgUserStat_"
        Me.TbPgUserStat_.Padding = New System.Windows.Forms.Padding(3)
        Me.TbPgUserStat_.Size = New System.Drawing.Size(851, 619)
        Me.TbPgUserStat_.TabIndex = 0
        Me.TbPgUserStat_.Text = "Betreiber"
        Me.TbPgUserStat_.UseVisualStyleBackColor = True
        '
        'GrpBxUserCounter1
        '
        Me.GrpBxUserCounter1.Dock = System.Windows.Forms.DockStyle.Top
        Me.GrpBxUserCounter1.Location = New System.Drawing.Point(3, 3)
        Me.GrpBxUserCounter1.Name = "GrpBxUserCounter1"
        Me.GrpBxUserCounter1.Size = New System.Drawing.Size(845, 135)
        Me.GrpBxUserCounter1.TabIndex = 7
        Me.GrpBxUserCounter1.TabStop = False
        Me.GrpBxUserCounter1.Text = "Zähler"
        '
        'GrpBxUserErrors1
        '
        Me.GrpBxUserErrors1.Controls.Add(Me.PanelUserErrors1)
        Me.GrpBxUserErrors1.Location = New System.Drawing.Point(3, 140)
        Me.GrpBxUserErrors1.Name = "GrpBxUserErrors1"
        Me.GrpBxUserErrors1.Size = New System.Drawing.Size(845, 442)
        Me.GrpBxUserErrors1.TabIndex = 6
        Me.GrpBxUserErrors1.TabStop = False
        Me.GrpBxUserErrors1.Text = "Fehler/Warnungen"
        '
        'PanelUserErrors1
        '
        Me.PanelUserErrors1.AutoScroll = True
        Me.PanelUserErrors1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelUserErrors1.Location = New System.Drawing.Point(3, 16)
        Me.PanelUserErrors1.Name = "PanelUserErrors1"
        Me.PanelUserErrors1.Size = New System.Drawing.Size(839, 423)
        Me.PanelUserErrors1.TabIndex = 1
        '
        'BtnResetUserStat
        '
        Me.BtnResetUserStat.Location = New System.Drawing.Point(144, 588)
        Me.BtnResetUserStat.Name = "BtnResetUserStat"
        Me.BtnResetUserStat.Size = New System.Drawing.Size(120, 23)
        Me.BtnResetUserStat.TabIndex = 5
        Me.BtnResetUserStat.Text = "Rücksetzen"
        Me.BtnResetUserStat.UseVisualStyleBackColor = True
        '
        'BtnReadUserStat
        '
        Me.BtnReadUserStat.Location = New System.Drawing.Point(8, 588)
        Me.BtnReadUserStat.Name = "BtnReadUserStat"
        Me.BtnReadUserStat.Size = New System.Drawing.Size(120, 23)
        Me.BtnReadUserStat.TabIndex = 4
        Me.BtnReadUserStat.Text = "Auslesen"
        Me.BtnReadUserStat.UseVisualStyleBackColor = True
        '
        'TbPgStat_ges
        '
        Me.TbPgStat_ges.Controls.Add(Me.BtnSaveStat)
        Me.TbPgStat_ges.Controls.Add(Me.GrpBxCounter1)
        Me.TbPgStat_ges.Controls.Add(Me.GrpBxErrors1)
        Me.TbPgStat_ges.Controls.Add(Me.BtnReadStat)
        Me.TbPgStat_ges.Location = New System.Drawing.Point(4, 22)
        Me.TbPgStat_ges.Name = "TbPgStat_ges"
        Me.TbPgStat_ges.Padding = New System.Windows.Forms.Padding(3)
        Me.TbPgStat_ges.Size = New System.Drawing.Size(851, 619)
        Me.TbPgStat_ges.TabIndex = 1
        Me.TbPgStat_ges.Text = "Gesamt"
        Me.TbPgStat_ges.UseVisualStyleBackColor = True
        '
        'BtnSaveStat
        '
        Me.BtnSaveStat.Location = New System.Drawing.Point(357, 588)
        Me.BtnSaveStat.Name = "BtnSaveStat"
        Me.BtnSaveStat.Size = New System.Drawing.Size(150, 23)
        Me.BtnSaveStat.TabIndex = 14
        Me.BtnSaveStat.Text = "Protokolldatei speichern"
        Me.BtnSaveStat.UseVisualStyleBackColor = True
        '
        'GrpBxCounter1
        '
        Me.GrpBxCounter1.Dock = System.Windows.Forms.DockStyle.Top
        Me.GrpBxCounter1.Location = New System.Drawing.Point(3, 3)
        Me.GrpBxCounter1.Name = "GrpBxCounter1"
        Me.GrpBxCounter1.Size = New System.Drawing.Size(845, 135)
        Me.GrpBxCounter1.TabIndex = 9
        Me.GrpBxCounter1.TabStop = False
        Me.GrpBxCounter1.Text = "Zähler"
        '
        'GrpBxErrors1
        '
        Me.GrpBxErrors1.Controls.Add(Me.PanelErrors1)
        Me.GrpBxErrors1.Location = New System.Drawing.Point(3, 140)
        Me.GrpBxErrors1.Name = "GrpBxErrors1"
        Me.GrpBxErrors1.Size = New System.Drawing.Size(841, 442)
        Me.GrpBxErrors1.TabIndex = 8
        Me.GrpBxErrors1.TabStop = False
        Me.GrpBxErrors1.Text = "Fehler/Warnungen"
        '
        'PanelErrors1
        '
        Me.PanelErrors1.AutoScroll = True
        Me.PanelErrors1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelErrors1.Location = New System.Drawing.Point(3, 16)
        Me.PanelErrors1.Name = "PanelErrors1"
        Me.PanelErrors1.Size = New System.Drawing.Size(835, 423)
        Me.PanelErrors1.TabIndex = 0
        '
        'BtnReadStat
        '
        Me.BtnReadStat.Location = New System.Drawing.Point(8, 588)
        Me.BtnReadStat.Name = "BtnReadStat"
        Me.BtnReadStat.Size = New System.Drawing.Size(120, 23)
        Me.BtnReadStat.TabIndex = 4
        Me.BtnReadStat.Text = "Auslesen"
        Me.BtnReadStat.UseVisualStyleBackColor = True
        '
        'TbPgStat_Hist
        '
        Me.TbPgStat_Hist.Controls.Add(Me.BtnResetHistorie)
        Me.TbPgStat_Hist.Controls.Add(Me.BtnReadHistorie)
        Me.TbPgStat_Hist.Controls.Add(Me.GrpBxHistorie)
        Me.TbPgStat_Hist.Location = New System.Drawing.Point(4, 22)
        Me.TbPgStat_Hist.Name = "TbPgStat_Hist"
        Me.TbPgStat_Hist.Size = New System.Drawing.Size(851, 619)
        Me.TbPgStat_Hist.TabIndex = 2
        Me.TbPgStat_Hist.Text = "Fehlerhistorie"
        Me.TbPgStat_Hist.UseVisualStyleBackColor = True
        '
        'BtnResetHistorie
        '
        Me.BtnResetHistorie.Location = New System.Drawing.Point(134, 588)
        Me.BtnResetHistorie.Name = "BtnResetHistorie"
        Me.BtnResetHistorie.Size = New System.Drawing.Size(120, 23)
        Me.BtnResetHistorie.TabIndex = 7
        Me.BtnResetHistorie.Text = "Rücksetzen"
        Me.BtnResetHistorie.UseVisualStyleBackColor = True
        '
        'BtnReadHistorie
        '
        Me.BtnReadHistorie.Location = New System.Drawing.Point(8, 588)
        Me.BtnReadHistorie.Name = "BtnReadHistorie"
        Me.BtnReadHistorie.Size = New System.Drawing.Size(120, 23)
        Me.BtnReadHistorie.TabIndex = 6
        Me.BtnReadHistorie.Text = "Auslesen"
        Me.BtnReadHistorie.UseVisualStyleBackColor = True
        '
        'GrpBxHistorie
        '
        Me.GrpBxHistorie.Controls.Add(Me.GrpBxHistorieRawData)
        Me.GrpBxHistorie.Controls.Add(Me.LblAktuell)
        Me.GrpBxHistorie.Controls.Add(Me.TxtBxHistAktBetriebstd)
        Me.GrpBxHistorie.Controls.Add(Me.TxtBxErrorHour2)
        Me.GrpBxHistorie.Controls.Add(Me.TxtBxErrorHour3)
        Me.GrpBxHistorie.Controls.Add(Me.TxtBxErrorHour4)
        Me.GrpBxHistorie.Controls.Add(Me.TxtBxErrorHour5)
        Me.GrpBxHistorie.Controls.Add(Me.TxtBxErrorHour6)
        Me.GrpBxHistorie.Controls.Add(Me.TxtBxErrorHour7)
        Me.GrpBxHistorie.Controls.Add(Me.TxtBxErrorHour8)
        Me.GrpBxHistorie.Controls.Add(Me.TxtBxErrorHour9)
        Me.GrpBxHistorie.Controls.Add(Me.TxtBxErrorHour10)
        Me.GrpBxHistorie.Controls.Add(Me.TxtBxErrorHour1)
        Me.GrpBxHistorie.Controls.Add(Me.LblBetriebsstd)
        Me.GrpBxHistorie.Controls.Add(Me.TxtBxError10)
        Me.GrpBxHistorie.Controls.Add(Me.TxtBxError9)
        Me.GrpBxHistorie.Controls.Add(Me.LblError10)
        Me.GrpBxHistorie.Controls.Add(Me.LblError9)
        Me.GrpBxHistorie.Controls.Add(Me.TxtBxError8)
        Me.GrpBxHistorie.Controls.Add(Me.TxtBxError7)
        Me.GrpBxHistorie.Controls.Add(Me.LblError8)
        Me.GrpBxHistorie.Controls.Add(Me.LblError7)
        Me.GrpBxHistorie.Controls.Add(Me.TxtBxError6)
        Me.GrpBxHistorie.Controls.Add(Me.TxtBxError5)
        Me.GrpBxHistorie.Controls.Add(Me.LblError6)
        Me.GrpBxHistorie.Controls.Add(Me.LblError5)
        Me.GrpBxHistorie.Controls.Add(Me.TxtBxError4)
        Me.GrpBxHistorie.Controls.Add(Me.TxtBxError3)
        Me.GrpBxHistorie.Controls.Add(Me.LblError4)
        Me.GrpBxHistorie.Controls.Add(Me.LblError3)
        Me.GrpBxHistorie.Controls.Add(Me.TxtBxError2)
        Me.GrpBxHistorie.Controls.Add(Me.TxtBxError1)
        Me.GrpBxHistorie.Controls.Add(Me.LblError2)
        Me.GrpBxHistorie.Controls.Add(Me.LblError1)
        Me.GrpBxHistorie.Controls.Add(Me.LblErrorMessage)
        Me.GrpBxHistorie.Dock = System.Windows.Forms.DockStyle.Top
        Me.GrpBxHistorie.Location = New System.Drawing.Point(0, 0)
        Me.GrpBxHistorie.Name = "GrpBxHistorie"
        Me.GrpBxHistorie.Size = New System.Drawing.Size(851, 580)
        Me.GrpBxHistorie.TabIndex = 1
        Me.GrpBxHistorie.TabStop = False
        '
        'GrpBxHistorieRawData
        '
        Me.GrpBxHistorieRawData.Controls.Add(Me.TxtBxErrorRaw2)
        Me.GrpBxHistorieRawData.Controls.Add(Me.TxtBxErrorRaw3)
        Me.GrpBxHistorieRawData.Controls.Add(Me.TxtBxErrorRaw4)
        Me.GrpBxHistorieRawData.Controls.Add(Me.TxtBxErrorRaw5)
        Me.GrpBxHistorieRawData.Controls.Add(Me.TxtBxErrorRaw6)
        Me.GrpBxHistorieRawData.Controls.Add(Me.TxtBxErrorRaw7)
        Me.GrpBxHistorieRawData.Controls.Add(Me.TxtBxErrorRaw8)
        Me.GrpBxHistorieRawData.Controls.Add(Me.TxtBxErrorRaw9)
        Me.GrpBxHistorieRawData.Controls.Add(Me.TxtBxErrorRaw10)
        Me.GrpBxHistorieRawData.Controls.Add(Me.TxtBxErrorRaw1)
        Me.GrpBxHistorieRawData.Location = New System.Drawing.Point(584, 77)
        Me.GrpBxHistorieRawData.Name = "GrpBxHistorieRawData"
        Me.GrpBxHistorieRawData.Size = New System.Drawing.Size(166, 265)
        Me.GrpBxHistorieRawData.TabIndex = 41
        Me.GrpBxHistorieRawData.TabStop = False
        Me.GrpBxHistorieRawData.Text = "RawData"
        Me.GrpBxHistorieRawData.Visible = False
        '
        'TxtBxErrorRaw2
        '
        Me.TxtBxErrorRaw2.BackColor = System.Drawing.SystemColors.Window
        Me.TxtBxErrorRaw2.Location = New System.Drawing.Point(46, 39)
        Me.TxtBxErrorRaw2.Name = "TxtBxErrorRaw2"
        Me.TxtBxErrorRaw2.Size = New System.Drawing.Size(74, 20)
        Me.TxtBxErrorRaw2.TabIndex = 48
        '
        'TxtBxErrorRaw3
        '
        Me.TxtBxErrorRaw3.BackColor = System.Drawing.SystemColors.Window
        Me.TxtBxErrorRaw3.Location = New System.Drawing.Point(46, 63)
        Me.TxtBxErrorRaw3.Name = "TxtBxErrorRaw3"
        Me.TxtBxErrorRaw3.Size = New System.Drawing.Size(74, 20)
        Me.TxtBxErrorRaw3.TabIndex = 47
        '
        'TxtBxErrorRaw4
        '
        Me.TxtBxErrorRaw4.BackColor = System.Drawing.SystemColors.Window
        Me.TxtBxErrorRaw4.Location = New System.Drawing.Point(46, 87)
        Me.TxtBxErrorRaw4.Name = "TxtBxErrorRaw4"
        Me.TxtBxErrorRaw4.Size = New System.Drawing.Size(74, 20)
        Me.TxtBxErrorRaw4.TabIndex = 46
        '
        'TxtBxErrorRaw5
        '
        Me.TxtBxErrorRaw5.BackColor = System.Drawing.SystemColors.Window
        Me.TxtBxErrorRaw5.Location = New System.Drawing.Point(46, 110)
        Me.TxtBxErrorRaw5.Name = "TxtBxErrorRaw5"
        Me.TxtBxErrorRaw5.Size = New System.Drawing.Size(74, 20)
        Me.TxtBxErrorRaw5.TabIndex = 45
        '
        'TxtBxErrorRaw6
        '
        Me.TxtBxErrorRaw6.BackColor = System.Drawing.SystemColors.Window
        Me.TxtBxErrorRaw6.Location = New System.Drawing.Point(46, 134)
        Me.TxtBxErrorRaw6.Name = "TxtBxErrorRaw6"
        Me.TxtBxErrorRaw6.Size = New System.Drawing.Size(74, 20)
        Me.TxtBxErrorRaw6.TabIndex = 44
        '
        'TxtBxErrorRaw7
        '
        Me.TxtBxErrorRaw7.BackColor = System.Drawing.SystemColors.Window
        Me.TxtBxErrorRaw7.Location = New System.Drawing.Point(46, 158)
        Me.TxtBxErrorRaw7.Name = "TxtBxErrorRaw7"
        Me.TxtBxErrorRaw7.Size = New System.Drawing.Size(74, 20)
        Me.TxtBxErrorRaw7.TabIndex = 43
        '
        'TxtBxErrorRaw8
        '
        Me.TxtBxErrorRaw8.BackColor = System.Drawing.SystemColors.Window
        Me.TxtBxErrorRaw8.Location = New System.Drawing.Point(46, 182)
        Me.TxtBxErrorRaw8.Name = "TxtBxErrorRaw8"
        Me.TxtBxErrorRaw8.Size = New System.Drawing.Size(74, 20)
        Me.TxtBxErrorRaw8.TabIndex = 42
        '
        'TxtBxErrorRaw9
        '
        Me.TxtBxErrorRaw9.BackColor = System.Drawing.SystemColors.Window
        Me.TxtBxErrorRaw9.Location = New System.Drawing.Point(46, 205)
        Me.TxtBxErrorRaw9.Name = "TxtBxErrorRaw9"
        Me.TxtBxErrorRaw9.Size = New System.Drawing.Size(74, 20)
        Me.TxtBxErrorRaw9.TabIndex = 41
        '
        'TxtBxErrorRaw10
        '
        Me.TxtBxErrorRaw10.BackColor = System.Drawing.SystemColors.Window
        Me.TxtBxErrorRaw10.Location = New System.Drawing.Point(46, 229)
        Me.TxtBxErrorRaw10.Name = "TxtBxErrorRaw10"
        Me.TxtBxErrorRaw10.Size = New System.Drawing.Size(74, 20)
        Me.TxtBxErrorRaw10.TabIndex = 40
        '
        'TxtBxErrorRaw1
        '
        Me.TxtBxErrorRaw1.BackColor = System.Drawing.SystemColors.Window
        Me.TxtBxErrorRaw1.Location = New System.Drawing.Point(46, 15)
        Me.TxtBxErrorRaw1.Name = "TxtBxErrorRaw1"
        Me.TxtBxErrorRaw1.Size = New System.Drawing.Size(74, 20)
        Me.TxtBxErrorRaw1.TabIndex = 39
        '
        'LblAktuell
        '
        Me.LblAktuell.AutoSize = True
        Me.LblAktuell.Location = New System.Drawing.Point(20, 63)
        Me.LblAktuell.Name = "LblAktuell"
        Me.LblAktuell.Size = New System.Drawing.Size(42, 13)
        Me.LblAktuell.TabIndex = 40
        Me.LblAktuell.Text = "Aktuell:"
        '
        'TxtBxHistAktBetriebstd
        '
        Me.TxtBxHistAktBetriebstd.BackColor = System.Drawing.SystemColors.Control
        Me.TxtBxHistAktBetriebstd.Location = New System.Drawing.Point(451, 60)
        Me.TxtBxHistAktBetriebstd.Name = "TxtBxHistAktBetriebstd"
        Me.TxtBxHistAktBetriebstd.ReadOnly = True
        Me.TxtBxHistAktBetriebstd.Size = New System.Drawing.Size(74, 20)
        Me.TxtBxHistAktBetriebstd.TabIndex = 39
        Me.TxtBxHistAktBetriebstd.TabStop = False
        '
        'TxtBxErrorHour2
        '
        Me.TxtBxErrorHour2.BackColor = System.Drawing.SystemColors.Control
        Me.TxtBxErrorHour2.Location = New System.Drawing.Point(451, 111)
        Me.TxtBxErrorHour2.Name = "TxtBxErrorHour2"
        Me.TxtBxErrorHour2.ReadOnly = True
        Me.TxtBxErrorHour2.Size = New System.Drawing.Size(74, 20)
        Me.TxtBxErrorHour2.TabIndex = 38
        Me.TxtBxErrorHour2.TabStop = False
        '
        'TxtBxErrorHour3
        '
        Me.TxtBxErrorHour3.BackColor = System.Drawing.SystemColors.Control
        Me.TxtBxErrorHour3.Location = New System.Drawing.Point(451, 135)
        Me.TxtBxErrorHour3.Name = "TxtBxErrorHour3"
        Me.TxtBxErrorHour3.ReadOnly = True
        Me.TxtBxErrorHour3.Size = New System.Drawing.Size(74, 20)
        Me.TxtBxErrorHour3.TabIndex = 37
        Me.TxtBxErrorHour3.TabStop = False
        '
        'TxtBxErrorHour4
        '
        Me.TxtBxErrorHour4.BackColor = System.Drawing.SystemColors.Control
        Me.TxtBxErrorHour4.Location = New System.Drawing.Point(451, 159)
        Me.TxtBxErrorHour4.Name = "TxtBxErrorHour4"
        Me.TxtBxErrorHour4.ReadOnly = True
        Me.TxtBxErrorHour4.Size = New System.Drawing.Size(74, 20)
        Me.TxtBxErrorHour4.TabIndex = 36
        Me.TxtBxErrorHour4.TabStop = False
        '
        'TxtBxErrorHour5
        '
        Me.TxtBxErrorHour5.BackColor = System.Drawing.SystemColors.Control
        Me.TxtBxErrorHour5.Location = New System.Drawing.Point(451, 182)
        Me.TxtBxErrorHour5.Name = "TxtBxErrorHour5"
        Me.TxtBxErrorHour5.ReadOnly = True
        Me.TxtBxErrorHour5.Size = New System.Drawing.Size(74, 20)
        Me.TxtBxErrorHour5.TabIndex = 35
        Me.TxtBxErrorHour5.TabStop = False
        '
        'TxtBxErrorHour6
        '
        Me.TxtBxErrorHour6.BackColor = System.Drawing.SystemColors.Control
        Me.TxtBxErrorHour6.Location = New System.Drawing.Point(451, 206)
        Me.TxtBxErrorHour6.Name = "TxtBxErrorHour6"
        Me.TxtBxErrorHour6.ReadOnly = True
        Me.TxtBxErrorHour6.Size = New System.Drawing.Size(74, 20)
        Me.TxtBxErrorHour6.TabIndex = 34
        Me.TxtBxErrorHour6.TabStop = False
        '
        'TxtBxErrorHour7
        '
        Me.TxtBxErrorHour7.BackColor = System.Drawing.SystemColors.Control
        Me.TxtBxErrorHour7.Location = New System.Drawing.Point(451, 230)
        Me.TxtBxErrorHour7.Name = "TxtBxErrorHour7"
        Me.TxtBxErrorHour7.ReadOnly = True
        Me.TxtBxErrorHour7.Size = New System.Drawing.Size(74, 20)
        Me.TxtBxErrorHour7.TabIndex = 33
        Me.TxtBxErrorHour7.TabStop = False
        '
        'TxtBxErrorHour8
        '
        Me.TxtBxErrorHour8.BackColor = System.Drawing.SystemColors.Control
        Me.TxtBxErrorHour8.Location = New System.Drawing.Point(451, 254)
        Me.TxtBxErrorHour8.Name = "TxtBxErrorHour8"
        Me.TxtBxErrorHour8.ReadOnly = True
        Me.TxtBxErrorHour8.Size = New System.Drawing.Size(74, 20)
        Me.TxtBxErrorHour8.TabIndex = 32
        Me.TxtBxErrorHour8.TabStop = False
        '
        'TxtBxErrorHour9
        '
        Me.TxtBxErrorHour9.BackColor = System.Drawing.SystemColors.Control
        Me.TxtBxErrorHour9.Location = New System.Drawing.Point(451, 277)
        Me.TxtBxErrorHour9.Name = "TxtBxErrorHour9"
        Me.TxtBxErrorHour9.ReadOnly = True
        Me.TxtBxErrorHour9.Size = New System.Drawing.Size(74, 20)
        Me.TxtBxErrorHour9.TabIndex = 31
        Me.TxtBxErrorHour9.TabStop = False
        '
        'TxtBxErrorHour10
        '
        Me.TxtBxErrorHour10.BackColor = System.Drawing.SystemColors.Control
        Me.TxtBxErrorHour10.Location = New System.Drawing.Point(451, 301)
        Me.TxtBxErrorHour10.Name = "TxtBxErrorHour10"
        Me.TxtBxErrorHour10.ReadOnly = True
        Me.TxtBxErrorHour10.Size = New System.Drawing.Size(74, 20)
        Me.TxtBxErrorHour10.TabIndex = 30
        Me.TxtBxErrorHour10.TabStop = False
        '
        'TxtBxErrorHour1
        '
        Me.TxtBxErrorHour1.BackColor = System.Drawing.SystemColors.Control
        Me.TxtBxErrorHour1.Location = New System.Drawing.Point(451, 87)
        Me.TxtBxErrorHour1.Name = "TxtBxErrorHour1"
        Me.TxtBxErrorHour1.ReadOnly = True
        Me.TxtBxErrorHour1.Size = New System.Drawing.Size(74, 20)
        Me.TxtBxErrorHour1.TabIndex = 29
        Me.TxtBxErrorHour1.TabStop = False
        '
        'LblBetriebsstd
        '
        Me.LblBetriebsstd.AutoSize = True
        Me.LblBetriebsstd.Location = New System.Drawing.Point(448, 44)
        Me.LblBetriebsstd.Name = "LblBetriebsstd"
        Me.LblBetriebsstd.Size = New System.Drawing.Size(77, 13)
        Me.LblBetriebsstd.TabIndex = 28
        Me.LblBetriebsstd.Text = "Betriebsstunde"
        '
        'TxtBxError10
        '
        Me.TxtBxError10.BackColor = System.Drawing.SystemColors.Control
        Me.TxtBxError10.Location = New System.Drawing.Point(82, 301)
        Me.TxtBxError10.Name = "TxtBxError10"
        Me.TxtBxError10.ReadOnly = True
        Me.TxtBxError10.Size = New System.Drawing.Size(355, 20)
        Me.TxtBxError10.TabIndex = 27
        Me.TxtBxError10.TabStop = False
        '
        'TxtBxError9
        '
        Me.TxtBxError9.BackColor = System.Drawing.SystemColors.Control
        Me.TxtBxError9.Location = New System.Drawing.Point(82, 277)
        Me.TxtBxError9.Name = "TxtBxError9"
        Me.TxtBxError9.ReadOnly = True
        Me.TxtBxError9.Size = New System.Drawing.Size(355, 20)
        Me.TxtBxError9.TabIndex = 26
        Me.TxtBxError9.TabStop = False
        '
        'LblError10
        '
        Me.LblError10.AutoSize = True
        Me.LblError10.Location = New System.Drawing.Point(20, 304)
        Me.LblError10.Name = "LblError10"
        Me.LblError10.Size = New System.Drawing.Size(22, 13)
        Me.LblError10.TabIndex = 25
        Me.LblError10.Text = "10:"
        '
        'LblError9
        '
        Me.LblError9.AutoSize = True
        Me.LblError9.Location = New System.Drawing.Point(20, 280)
        Me.LblError9.Name = "LblError9"
        Me.LblError9.Size = New System.Drawing.Size(16, 13)
        Me.LblError9.TabIndex = 24
        Me.LblError9.Text = "9:"
        '
        'TxtBxError8
        '
        Me.TxtBxError8.BackColor = System.Drawing.SystemColors.Control
        Me.TxtBxError8.Location = New System.Drawing.Point(82, 254)
        Me.TxtBxError8.Name = "TxtBxError8"
        Me.TxtBxError8.ReadOnly = True
        Me.TxtBxError8.Size = New System.Drawing.Size(355, 20)
        Me.TxtBxError8.TabIndex = 23
        Me.TxtBxError8.TabStop = False
        '
        'TxtBxError7
        '
        Me.TxtBxError7.BackColor = System.Drawing.SystemColors.Control
        Me.TxtBxError7.Location = New System.Drawing.Point(82, 230)
        Me.TxtBxError7.Name = "TxtBxError7"
        Me.TxtBxError7.ReadOnly = True
        Me.TxtBxError7.Size = New System.Drawing.Size(355, 20)
        Me.TxtBxError7.TabIndex = 22
        Me.TxtBxError7.TabStop = False
        '
        'LblError8
        '
        Me.LblError8.AutoSize = True
        Me.LblError8.Location = New System.Drawing.Point(20, 257)
        Me.LblError8.Name = "LblError8"
        Me.LblError8.Size = New System.Drawing.Size(16, 13)
        Me.LblError8.TabIndex = 21
        Me.LblError8.Text = "8:"
        '
        'LblError7
        '
        Me.LblError7.AutoSize = True
        Me.LblError7.Location = New System.Drawing.Point(20, 233)
        Me.LblError7.Name = "LblError7"
        Me.LblError7.Size = New System.Drawing.Size(16, 13)
        Me.LblError7.TabIndex = 20
        Me.LblError7.Text = "7:"
        '
        'TxtBxError6
        '
        Me.TxtBxError6.BackColor = System.Drawing.SystemColors.Control
        Me.TxtBxError6.Location = New System.Drawing.Point(82, 206)
        Me.TxtBxError6.Name = "TxtBxError6"
        Me.TxtBxError6.ReadOnly = True
        Me.TxtBxError6.Size = New System.Drawing.Size(355, 20)
        Me.TxtBxError6.TabIndex = 19
        Me.TxtBxError6.TabStop = False
        '
        'TxtBxError5
        '
        Me.TxtBxError5.BackColor = System.Drawing.SystemColors.Control
        Me.TxtBxError5.Location = New System.Drawing.Point(82, 182)
        Me.TxtBxError5.Name = "TxtBxError5"
        Me.TxtBxError5.ReadOnly = True
        Me.TxtBxError5.Size = New System.Drawing.Size(355, 20)
        Me.TxtBxError5.TabIndex = 18
        Me.TxtBxError5.TabStop = False
        '
        'LblError6
        '
        Me.LblError6.AutoSize = True
        Me.LblError6.Location = New System.Drawing.Point(20, 209)
        Me.LblError6.Name = "LblError6"
        Me.LblError6.Size = New System.Drawing.Size(16, 13)
        Me.LblError6.TabIndex = 17
        Me.LblError6.Text = "6:"
        '
        'LblError5
        '
        Me.LblError5.AutoSize = True
        Me.LblError5.Location = New System.Drawing.Point(20, 185)
        Me.LblError5.Name = "LblError5"
        Me.LblError5.Size = New System.Drawing.Size(16, 13)
        Me.LblError5.TabIndex = 16
        Me.LblError5.Text = "5:"
        '
        'TxtBxError4
        '
        Me.TxtBxError4.BackColor = System.Drawing.SystemColors.Control
        Me.TxtBxError4.Location = New System.Drawing.Point(82, 159)
        Me.TxtBxError4.Name = "TxtBxError4"
        Me.TxtBxError4.ReadOnly = True
        Me.TxtBxError4.Size = New System.Drawing.Size(355, 20)
        Me.TxtBxError4.TabIndex = 15
        Me.TxtBxError4.TabStop = False
        '
        'TxtBxError3
        '
        Me.TxtBxError3.BackColor = System.Drawing.SystemColors.Control
        Me.TxtBxError3.Location = New System.Drawing.Point(82, 135)
        Me.TxtBxError3.Name = "TxtBxError3"
        Me.TxtBxError3.ReadOnly = True
        Me.TxtBxError3.Size = New System.Drawing.Size(355, 20)
        Me.TxtBxError3.TabIndex = 14
        Me.TxtBxError3.TabStop = False
        '
        'LblError4
        '
        Me.LblError4.AutoSize = True
        Me.LblError4.Location = New System.Drawing.Point(20, 162)
        Me.LblError4.Name = "LblError4"
        Me.LblError4.Size = New System.Drawing.Size(16, 13)
        Me.LblError4.TabIndex = 13
        Me.LblError4.Text = "4:"
        '
        'LblError3
        '
        Me.LblError3.AutoSize = True
        Me.LblError3.Location = New System.Drawing.Point(20, 138)
        Me.LblError3.Name = "LblError3"
        Me.LblError3.Size = New System.Drawing.Size(16, 13)
        Me.LblError3.TabIndex = 12
        Me.LblError3.Text = "3:"
        '
        'TxtBxError2
        '
        Me.TxtBxError2.BackColor = System.Drawing.SystemColors.Control
        Me.TxtBxError2.Location = New System.Drawing.Point(82, 111)
        Me.TxtBxError2.Name = "TxtBxError2"
        Me.TxtBxError2.ReadOnly = True
        Me.TxtBxError2.Size = New System.Drawing.Size(355, 20)
        Me.TxtBxError2.TabIndex = 11
        Me.TxtBxError2.TabStop = False
        '
        'TxtBxError1
        '
        Me.TxtBxError1.BackColor = System.Drawing.SystemColors.Control
        Me.TxtBxError1.Location = New System.Drawing.Point(82, 87)
        Me.TxtBxError1.Name = "TxtBxError1"
        Me.TxtBxError1.ReadOnly = True
        Me.TxtBxError1.Size = New System.Drawing.Size(355, 20)
        Me.TxtBxError1.TabIndex = 10
        Me.TxtBxError1.TabStop = False
        '
        'LblError2
        '
        Me.LblError2.AutoSize = True
        Me.LblError2.Location = New System.Drawing.Point(20, 114)
        Me.LblError2.Name = "LblError2"
        Me.LblError2.Size = New System.Drawing.Size(16, 13)
        Me.LblError2.TabIndex = 2
        Me.LblError2.Text = "2:"
        '
        'LblError1
        '
        Me.LblError1.AutoSize = True
        Me.LblError1.Location = New System.Drawing.Point(20, 90)
        Me.LblError1.Name = "LblError1"
        Me.LblError1.Size = New System.Drawing.Size(39, 13)
        Me.LblError1.TabIndex = 1
        Me.LblError1.Text = "Letzte:"
        '
        'LblErrorMessage
        '
        Me.LblErrorMessage.AutoSize = True
        Me.LblErrorMessage.Location = New System.Drawing.Point(79, 44)
        Me.LblErrorMessage.Name = "LblErrorMessage"
        Me.LblErrorMessage.Size = New System.Drawing.Size(66, 13)
        Me.LblErrorMessage.TabIndex = 0
        Me.LblErrorMessage.Text = "Störmeldung"
        '
        'TbPgPowerModul
        '
        Me.TbPgPowerModul.Controls.Add(Me.GrpBxPowerModul)
        Me.TbPgPowerModul.Controls.Add(Me.BtnReadPowerStat)
        Me.TbPgPowerModul.Location = New System.Drawing.Point(4, 22)
        Me.TbPgPowerModul.Name = "TbPgPowerModul"
        Me.TbPgPowerModul.Size = New System.Drawing.Size(851, 619)
        Me.TbPgPowerModul.TabIndex = 3
        Me.TbPgPowerModul.Text = "Powermodul"
        Me.TbPgPowerModul.UseVisualStyleBackColor = True
        '
        'GrpBxPowerModul
        '
        Me.GrpBxPowerModul.Dock = System.Windows.Forms.DockStyle.Top
        Me.GrpBxPowerModul.Location = New System.Drawing.Point(0, 0)
        Me.GrpBxPowerModul.Name = "GrpBxPowerModul"
        Me.GrpBxPowerModul.Size = New System.Drawing.Size(851, 580)
        Me.GrpBxPowerModul.TabIndex = 6
        Me.GrpBxPowerModul.TabStop = False
        '
        'BtnReadPowerStat
        '
        Me.BtnReadPowerStat.Location = New System.Drawing.Point(8, 588)
        Me.BtnReadPowerStat.Name = "BtnReadPowerStat"
        Me.BtnReadPowerStat.Size = New System.Drawing.Size(120, 23)
        Me.BtnReadPowerStat.TabIndex = 5
        Me.BtnReadPowerStat.Text = "Auslesen"
        Me.BtnReadPowerStat.UseVisualStyleBackColor = True
        '
        'Parameters
        '
        Me.Parameters.Controls.Add(Me.GrpBxParasFile)
        Me.Parameters.Controls.Add(Me.GrpBxParaTool)
        Me.Parameters.Controls.Add(Me.GrpBxParasDev)
        Me.Parameters.Controls.Add(Me.ProgBarParas)
        Me.Parameters.Controls.Add(Me.TCParameter)
        Me.Parameters.Location = New System.Drawing.Point(4, 22)
        Me.Parameters.Name = "Parameters"
        Me.Parameters.Padding = New System.Windows.Forms.Padding(3)
        Me.Parameters.Size = New System.Drawing.Size(859, 648)
        Me.Parameters.TabIndex = 1
        Me.Parameters.Text = "Parameter"
        Me.Parameters.UseVisualStyleBackColor = True
        '
        'GrpBxParasFile
        '
        Me.GrpBxParasFile.Controls.Add(Me.BtnSave)
        Me.GrpBxParasFile.Controls.Add(Me.BtnLoad)
        Me.GrpBxParasFile.Location = New System.Drawing.Point(575, 570)
        Me.GrpBxParasFile.Name = "GrpBxParasFile"
        Me.GrpBxParasFile.Size = New System.Drawing.Size(267, 46)
        Me.GrpBxParasFile.TabIndex = 19
        Me.GrpBxParasFile.TabStop = False
        Me.GrpBxParasFile.Text = "Projektdaten"
        '
        'BtnSave
        '
        Me.BtnSave.Location = New System.Drawing.Point(147, 15)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(114, 25)
        Me.BtnSave.TabIndex = 15
        Me.BtnSave.Text = "Save"
        Me.BtnSave.UseVisualStyleBackColor = True
        '
        'BtnLoad
        '
        Me.BtnLoad.Location = New System.Drawing.Point(5, 15)
        Me.BtnLoad.Name = "BtnLoad"
        Me.BtnLoad.Size = New System.Drawing.Size(114, 25)
        Me.BtnLoad.TabIndex = 14
        Me.BtnLoad.Text = "Load"
        Me.BtnLoad.UseVisualStyleBackColor = True
        '
        'GrpBxParaTool
        '
        Me.GrpBxParaTool.Controls.Add(Me.BtnValidateParas)
        Me.GrpBxParaTool.Controls.Add(Me.BtnSetDefaultParas)
        Me.GrpBxParaTool.Location = New System.Drawing.Point(289, 570)
        Me.GrpBxParaTool.Name = "GrpBxParaTool"
        Me.GrpBxParaTool.Size = New System.Drawing.Size(267, 46)
        Me.GrpBxParaTool.TabIndex = 18
        Me.GrpBxParaTool.TabStop = False
        '
        'BtnValidateParas
        '
        Me.BtnValidateParas.Location = New System.Drawing.Point(147, 15)
        Me.BtnValidateParas.Name = "BtnValidateParas"
        Me.BtnValidateParas.Size = New System.Drawing.Size(114, 25)
        Me.BtnValidateParas.TabIndex = 13
        Me.BtnValidateParas.Text = "ValidateParas"
        Me.BtnValidateParas.UseVisualStyleBackColor = True
        '
        'BtnSetDefaultParas
        '
        Me.BtnSetDefaultParas.Location = New System.Drawing.Point(5, 15)
        Me.BtnSetDefaultParas.Name = "BtnSetDefaultParas"
        Me.BtnSetDefaultParas.Size = New System.Drawing.Size(114, 25)
        Me.BtnSetDefaultParas.TabIndex = 12
        Me.BtnSetDefaultParas.Text = "SetDefaultParas"
        Me.BtnSetDefaultParas.UseVisualStyleBackColor = True
        '
        'GrpBxParasDev
        '
        Me.GrpBxParasDev.Controls.Add(Me.BtnParasWrite)
        Me.GrpBxParasDev.Controls.Add(Me.BtnParasRead)
        Me.GrpBxParasDev.Location = New System.Drawing.Point(7, 570)
        Me.GrpBxParasDev.Name = "GrpBxParasDev"
        Me.GrpBxParasDev.Size = New System.Drawing.Size(267, 46)
        Me.GrpBxParasDev.TabIndex = 17
        Me.GrpBxParasDev.TabStop = False
        Me.GrpBxParasDev.Text = "Gerät"
        '
        'BtnParasWrite
        '
        Me.BtnParasWrite.Location = New System.Drawing.Point(147, 15)
        Me.BtnParasWrite.Name = "BtnParasWrite"
        Me.BtnParasWrite.Size = New System.Drawing.Size(114, 25)
        Me.BtnParasWrite.TabIndex = 11
        Me.BtnParasWrite.Text = "Eintragen"
        Me.BtnParasWrite.UseVisualStyleBackColor = True
        '
        'BtnParasRead
        '
        Me.BtnParasRead.Location = New System.Drawing.Point(5, 15)
        Me.BtnParasRead.Name = "BtnParasRead"
        Me.BtnParasRead.Size = New System.Drawing.Size(114, 25)
        Me.BtnParasRead.TabIndex = 10
        Me.BtnParasRead.Text = "Auslesen"
        Me.BtnParasRead.UseVisualStyleBackColor = True
        '
        'ProgBarParas
        '
        Me.ProgBarParas.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.ProgBarParas.Location = New System.Drawing.Point(3, 622)
        Me.ProgBarParas.Name = "ProgBarParas"
        Me.ProgBarParas.Size = New System.Drawing.Size(853, 23)
        Me.ProgBarParas.TabIndex = 10
        Me.ProgBarParas.Visible = False
        '
        'TCParameter
        '
        Me.TCParameter.Controls.Add(Me.TbPgBrenner)
        Me.TCParameter.Controls.Add(Me.TbPgLimits)
        Me.TCParameter.Controls.Add(Me.TbPgAir)
        Me.TCParameter.Controls.Add(Me.TbPgTC)
        Me.TCParameter.Controls.Add(Me.TbPgCommon)
        Me.TCParameter.Controls.Add(Me.TbPgExtras)
        Me.TCParameter.Controls.Add(Me.TbPgBusmodul)
        Me.TCParameter.Dock = System.Windows.Forms.DockStyle.Top
        Me.TCParameter.ItemSize = New System.Drawing.Size(75, 18)
        Me.TCParameter.Location = New System.Drawing.Point(3, 3)
        Me.TCParameter.Name = "TCParameter"
        Me.TCParameter.SelectedIndex = 0
        Me.TCParameter.Size = New System.Drawing.Size(853, 561)
        Me.TCParameter.TabIndex = 1
        '
        'TbPgBrenner
        '
        Me.TbPgBrenner.Controls.Add(Me.GroupBox14)
        Me.TbPgBrenner.Controls.Add(Me.GroupBox13)
        Me.TbPgBrenner.Controls.Add(Me.GroupBox12)
        Me.TbPgBrenner.Controls.Add(Me.GroupBox11)
        Me.TbPgBrenner.Location = New System.Drawing.Point(4, 22)
        Me.TbPgBrenner.Name = "TbPgBrenner"
        Me.TbPgBrenner.Padding = New System.Windows.Forms.Padding(3)
        Me.TbPgBrenner.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TbPgBrenner.Size = New System.Drawing.Size(845, 535)
        Me.TbPgBrenner.TabIndex = 1
        Me.TbPgBrenner.Text = "Brenner"
        Me.TbPgBrenner.UseVisualStyleBackColor = True
        '
        'GroupBox14
        '
        Me.GroupBox14.Controls.Add(Me.cbbxP96)
        Me.GroupBox14.Controls.Add(Me.CbbxP94)
        Me.GroupBox14.Controls.Add(Me.Lbl97)
        Me.GroupBox14.Controls.Add(Me.Lbl96)
        Me.GroupBox14.Controls.Add(Me.Lbl95)
        Me.GroupBox14.Controls.Add(Me.Lbl94)
        Me.GroupBox14.Controls.Add(Me.Lbl93)
        Me.GroupBox14.Controls.Add(Me.Lbl07)
        Me.GroupBox14.Controls.Add(Me.CbbxP07)
        Me.GroupBox14.Controls.Add(Me.LblP07)
        Me.GroupBox14.Controls.Add(Me.TxtBxP93)
        Me.GroupBox14.Controls.Add(Me.LblP94)
        Me.GroupBox14.Controls.Add(Me.TxtBxP97)
        Me.GroupBox14.Controls.Add(Me.LblP95)
        Me.GroupBox14.Controls.Add(Me.LblP97)
        Me.GroupBox14.Controls.Add(Me.TxtBxP94)
        Me.GroupBox14.Controls.Add(Me.TxtBxP96)
        Me.GroupBox14.Controls.Add(Me.TxtBxP95)
        Me.GroupBox14.Controls.Add(Me.LblP96)
        Me.GroupBox14.Controls.Add(Me.LblP93)
        Me.GroupBox14.Location = New System.Drawing.Point(3, 186)
        Me.GroupBox14.Name = "GroupBox14"
        Me.GroupBox14.Size = New System.Drawing.Size(838, 192)
        Me.GroupBox14.TabIndex = 2
        Me.GroupBox14.TabStop = False
        Me.GroupBox14.Text = "Verhalten im Anlauf"
        '
        'cbbxP96
        '
        Me.cbbxP96.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbbxP96.FormattingEnabled = True
        Me.cbbxP96.Items.AddRange(New Object() {"2", "3", "5", "10"})
        Me.cbbxP96.Location = New System.Drawing.Point(55, 125)
        Me.cbbxP96.Name = "cbbxP96"
        Me.cbbxP96.Size = New System.Drawing.Size(100, 21)
        Me.cbbxP96.TabIndex = 4
        '
        'CbbxP94
        '
        Me.CbbxP94.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbbxP94.FormattingEnabled = True
        Me.CbbxP94.Items.AddRange(New Object() {"2", "3", "5", "10"})
        Me.CbbxP94.Location = New System.Drawing.Point(55, 72)
        Me.CbbxP94.Name = "CbbxP94"
        Me.CbbxP94.Size = New System.Drawing.Size(100, 21)
        Me.CbbxP94.TabIndex = 2
        '
        'Lbl97
        '
        Me.Lbl97.AutoSize = True
        Me.Lbl97.Location = New System.Drawing.Point(7, 156)
        Me.Lbl97.Name = "Lbl97"
        Me.Lbl97.Size = New System.Drawing.Size(26, 13)
        Me.Lbl97.TabIndex = 85
        Me.Lbl97.Text = "P97"
        '
        'Lbl96
        '
        Me.Lbl96.AutoSize = True
        Me.Lbl96.Location = New System.Drawing.Point(7, 129)
        Me.Lbl96.Name = "Lbl96"
        Me.Lbl96.Size = New System.Drawing.Size(26, 13)
        Me.Lbl96.TabIndex = 84
        Me.Lbl96.Text = "P96"
        '
        'Lbl95
        '
        Me.Lbl95.AutoSize = True
        Me.Lbl95.Location = New System.Drawing.Point(6, 103)
        Me.Lbl95.Name = "Lbl95"
        Me.Lbl95.Size = New System.Drawing.Size(26, 13)
        Me.Lbl95.TabIndex = 83
        Me.Lbl95.Text = "P95"
        '
        'Lbl94
        '
        Me.Lbl94.AutoSize = True
        Me.Lbl94.Location = New System.Drawing.Point(6, 76)
        Me.Lbl94.Name = "Lbl94"
        Me.Lbl94.Size = New System.Drawing.Size(26, 13)
        Me.Lbl94.TabIndex = 82
        Me.Lbl94.Text = "P94"
        '
        'Lbl93
        '
        Me.Lbl93.AutoSize = True
        Me.Lbl93.Location = New System.Drawing.Point(7, 49)
        Me.Lbl93.Name = "Lbl93"
        Me.Lbl93.Size = New System.Drawing.Size(26, 13)
        Me.Lbl93.TabIndex = 81
        Me.Lbl93.Text = "P93"
        '
        'Lbl07
        '
        Me.Lbl07.AutoSize = True
        Me.Lbl07.Location = New System.Drawing.Point(7, 22)
        Me.Lbl07.Name = "Lbl07"
        Me.Lbl07.Size = New System.Drawing.Size(26, 13)
        Me.Lbl07.TabIndex = 80
        Me.Lbl07.Text = "P07"
        '
        'CbbxP07
        '
        Me.CbbxP07.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbbxP07.FormattingEnabled = True
        Me.CbbxP07.Items.AddRange(New Object() {"1", "2", "3"})
        Me.CbbxP07.Location = New System.Drawing.Point(55, 19)
        Me.CbbxP07.Name = "CbbxP07"
        Me.CbbxP07.Size = New System.Drawing.Size(289, 21)
        Me.CbbxP07.TabIndex = 0
        '
        'LblP07
        '
        Me.LblP07.AutoSize = True
        Me.LblP07.Location = New System.Drawing.Point(367, 27)
        Me.LblP07.Name = "LblP07"
        Me.LblP07.Size = New System.Drawing.Size(130, 13)
        Me.LblP07.TabIndex = 13
        Me.LblP07.Text = "Anlaufversuche Brenner 1"
        '
        'TxtBxP93
        '
        Me.TxtBxP93.Location = New System.Drawing.Point(55, 46)
        Me.TxtBxP93.Name = "TxtBxP93"
        Me.TxtBxP93.Size = New System.Drawing.Size(100, 20)
        Me.TxtBxP93.TabIndex = 1
        '
        'LblP94
        '
        Me.LblP94.AutoSize = True
        Me.LblP94.Location = New System.Drawing.Point(178, 80)
        Me.LblP94.Name = "LblP94"
        Me.LblP94.Size = New System.Drawing.Size(92, 13)
        Me.LblP94.TabIndex = 15
        Me.LblP94.Text = "s Sicherheitszeit 1"
        '
        'TxtBxP97
        '
        Me.TxtBxP97.Location = New System.Drawing.Point(55, 152)
        Me.TxtBxP97.Name = "TxtBxP97"
        Me.TxtBxP97.Size = New System.Drawing.Size(100, 20)
        Me.TxtBxP97.TabIndex = 5
        '
        'LblP95
        '
        Me.LblP95.AutoSize = True
        Me.LblP95.Location = New System.Drawing.Point(178, 107)
        Me.LblP95.Name = "LblP95"
        Me.LblP95.Size = New System.Drawing.Size(126, 13)
        Me.LblP95.TabIndex = 17
        Me.LblP95.Text = "s Flammenstabilisierung 1"
        '
        'LblP97
        '
        Me.LblP97.AutoSize = True
        Me.LblP97.Location = New System.Drawing.Point(178, 159)
        Me.LblP97.Name = "LblP97"
        Me.LblP97.Size = New System.Drawing.Size(126, 13)
        Me.LblP97.TabIndex = 25
        Me.LblP97.Text = "s Flammenstabilisierung 2"
        '
        'TxtBxP94
        '
        Me.TxtBxP94.Location = New System.Drawing.Point(55, 73)
        Me.TxtBxP94.Name = "TxtBxP94"
        Me.TxtBxP94.Size = New System.Drawing.Size(100, 20)
        Me.TxtBxP94.TabIndex = 6
        Me.TxtBxP94.TabStop = False
        '
        'TxtBxP96
        '
        Me.TxtBxP96.Location = New System.Drawing.Point(55, 126)
        Me.TxtBxP96.Name = "TxtBxP96"
        Me.TxtBxP96.Size = New System.Drawing.Size(100, 20)
        Me.TxtBxP96.TabIndex = 7
        Me.TxtBxP96.TabStop = False
        '
        'TxtBxP95
        '
        Me.TxtBxP95.Location = New System.Drawing.Point(55, 100)
        Me.TxtBxP95.Name = "TxtBxP95"
        Me.TxtBxP95.Size = New System.Drawing.Size(100, 20)
        Me.TxtBxP95.TabIndex = 3
        '
        'LblP96
        '
        Me.LblP96.AutoSize = True
        Me.LblP96.Location = New System.Drawing.Point(178, 133)
        Me.LblP96.Name = "LblP96"
        Me.LblP96.Size = New System.Drawing.Size(92, 13)
        Me.LblP96.TabIndex = 21
        Me.LblP96.Text = "s Sicherheitszeit 2"
        '
        'LblP93
        '
        Me.LblP93.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me.LblP93.AutoSize = True
        Me.LblP93.Location = New System.Drawing.Point(178, 53)
        Me.LblP93.Name = "LblP93"
        Me.LblP93.Size = New System.Drawing.Size(70, 13)
        Me.LblP93.TabIndex = 19
        Me.LblP93.Text = "s Vorzündzeit"
        '
        'GroupBox13
        '
        Me.GroupBox13.Controls.Add(Me.TxtBxP09)
        Me.GroupBox13.Controls.Add(Me.Lbl19)
        Me.GroupBox13.Controls.Add(Me.Lbl09)
        Me.GroupBox13.Controls.Add(Me.cbbxP09)
        Me.GroupBox13.Controls.Add(Me.LblP09)
        Me.GroupBox13.Controls.Add(Me.CbbxP19)
        Me.GroupBox13.Controls.Add(Me.LblP19)
        Me.GroupBox13.Location = New System.Drawing.Point(3, 384)
        Me.GroupBox13.Name = "GroupBox13"
        Me.GroupBox13.Size = New System.Drawing.Size(838, 80)
        Me.GroupBox13.TabIndex = 3
        Me.GroupBox13.TabStop = False
        Me.GroupBox13.Text = "Verhalten im Betrieb"
        '
        'TxtBxP09
        '
        Me.TxtBxP09.Location = New System.Drawing.Point(488, 19)
        Me.TxtBxP09.Name = "TxtBxP09"
        Me.TxtBxP09.Size = New System.Drawing.Size(100, 20)
        Me.TxtBxP09.TabIndex = 82
        Me.TxtBxP09.Visible = False
        '
        'Lbl19
        '
        Me.Lbl19.AutoSize = True
        Me.Lbl19.Location = New System.Drawing.Point(7, 49)
        Me.Lbl19.Name = "Lbl19"
        Me.Lbl19.Size = New System.Drawing.Size(26, 13)
        Me.Lbl19.TabIndex = 81
        Me.Lbl19.Text = "P19"
        '
        'Lbl09
        '
        Me.Lbl09.AutoSize = True
        Me.Lbl09.Location = New System.Drawing.Point(7, 22)
        Me.Lbl09.Name = "Lbl09"
        Me.Lbl09.Size = New System.Drawing.Size(26, 13)
        Me.Lbl09.TabIndex = 80
        Me.Lbl09.Text = "P09"
        '
        'cbbxP09
        '
        Me.cbbxP09.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbbxP09.FormattingEnabled = True
        Me.cbbxP09.Items.AddRange(New Object() {"(0) Aus", "(1) Brenner 1", "(4) Brenner 1 max. 5 in 15 Min. "})
        Me.cbbxP09.Location = New System.Drawing.Point(55, 19)
        Me.cbbxP09.Name = "cbbxP09"
        Me.cbbxP09.Size = New System.Drawing.Size(289, 21)
        Me.cbbxP09.TabIndex = 0
        '
        'LblP09
        '
        Me.LblP09.AutoSize = True
        Me.LblP09.Location = New System.Drawing.Point(367, 27)
        Me.LblP09.Name = "LblP09"
        Me.LblP09.Size = New System.Drawing.Size(70, 13)
        Me.LblP09.TabIndex = 23
        Me.LblP09.Text = "Wiederanlauf"
        '
        'CbbxP19
        '
        Me.CbbxP19.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbbxP19.FormattingEnabled = True
        Me.CbbxP19.Items.AddRange(New Object() {"1", "2"})
        Me.CbbxP19.Location = New System.Drawing.Point(55, 46)
        Me.CbbxP19.Name = "CbbxP19"
        Me.CbbxP19.Size = New System.Drawing.Size(289, 21)
        Me.CbbxP19.TabIndex = 1
        '
        'LblP19
        '
        Me.LblP19.AutoSize = True
        Me.LblP19.Location = New System.Drawing.Point(367, 54)
        Me.LblP19.Name = "LblP19"
        Me.LblP19.Size = New System.Drawing.Size(119, 13)
        Me.LblP19.TabIndex = 28
        Me.LblP19.Text = "s Sicherheitszeit Betrieb"
        '
        'GroupBox12
        '
        Me.GroupBox12.Controls.Add(Me.Lbl01)
        Me.GroupBox12.Controls.Add(Me.Lbl04)
        Me.GroupBox12.Controls.Add(Me.TxtBxP01)
        Me.GroupBox12.Controls.Add(Me.CbbxP04)
        Me.GroupBox12.Controls.Add(Me.LblP04)
        Me.GroupBox12.Controls.Add(Me.LblP01)
        Me.GroupBox12.Location = New System.Drawing.Point(3, 94)
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.Size = New System.Drawing.Size(838, 81)
        Me.GroupBox12.TabIndex = 1
        Me.GroupBox12.TabStop = False
        Me.GroupBox12.Text = "Flammenüberwachung"
        '
        'Lbl01
        '
        Me.Lbl01.AutoSize = True
        Me.Lbl01.Location = New System.Drawing.Point(7, 49)
        Me.Lbl01.Name = "Lbl01"
        Me.Lbl01.Size = New System.Drawing.Size(26, 13)
        Me.Lbl01.TabIndex = 81
        Me.Lbl01.Text = "P01"
        '
        'Lbl04
        '
        Me.Lbl04.AutoSize = True
        Me.Lbl04.Location = New System.Drawing.Point(7, 22)
        Me.Lbl04.Name = "Lbl04"
        Me.Lbl04.Size = New System.Drawing.Size(26, 13)
        Me.Lbl04.TabIndex = 80
        Me.Lbl04.Text = "P04"
        '
        'TxtBxP01
        '
        Me.TxtBxP01.Location = New System.Drawing.Point(55, 46)
        Me.TxtBxP01.Name = "TxtBxP01"
        Me.TxtBxP01.Size = New System.Drawing.Size(100, 20)
        Me.TxtBxP01.TabIndex = 1
        '
        'CbbxP04
        '
        Me.CbbxP04.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbbxP04.FormattingEnabled = True
        Me.CbbxP04.Items.AddRange(New Object() {"(0) Ionisation ", "(1) UVS", "(2) UVD"})
        Me.CbbxP04.Location = New System.Drawing.Point(55, 19)
        Me.CbbxP04.Name = "CbbxP04"
        Me.CbbxP04.Size = New System.Drawing.Size(289, 21)
        Me.CbbxP04.TabIndex = 0
        '
        'LblP04
        '
        Me.LblP04.AutoSize = True
        Me.LblP04.Location = New System.Drawing.Point(367, 27)
        Me.LblP04.Name = "LblP04"
        Me.LblP04.Size = New System.Drawing.Size(114, 13)
        Me.LblP04.TabIndex = 11
        Me.LblP04.Text = "Flammenüberwachung"
        '
        'LblP01
        '
        Me.LblP01.AutoSize = True
        Me.LblP01.Location = New System.Drawing.Point(178, 53)
        Me.LblP01.Name = "LblP01"
        Me.LblP01.Size = New System.Drawing.Size(114, 13)
        Me.LblP01.TabIndex = 27
        Me.LblP01.Text = "µA Abschaltschwelle 1"
        '
        'GroupBox11
        '
        Me.GroupBox11.Controls.Add(Me.cbbxP78_VeriFlame)
        Me.GroupBox11.Controls.Add(Me.Lbl79)
        Me.GroupBox11.Controls.Add(Me.Lbl78)
        Me.GroupBox11.Controls.Add(Me.cbbxP78)
        Me.GroupBox11.Controls.Add(Me.LblP79)
        Me.GroupBox11.Controls.Add(Me.LblP78)
        Me.GroupBox11.Controls.Add(Me.CbbxP79)
        Me.GroupBox11.Location = New System.Drawing.Point(3, 6)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Size = New System.Drawing.Size(838, 81)
        Me.GroupBox11.TabIndex = 0
        Me.GroupBox11.TabStop = False
        Me.GroupBox11.Text = "Applikation"
        '
        'cbbxP78_VeriFlame
        '
        Me.cbbxP78_VeriFlame.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbbxP78_VeriFlame.FormattingEnabled = True
        Me.cbbxP78_VeriFlame.Items.AddRange(New Object() {"(0) Brenner 1", "(2) Brenner 1 & Brenner 2"})
        Me.cbbxP78_VeriFlame.Location = New System.Drawing.Point(504, 22)
        Me.cbbxP78_VeriFlame.Name = "cbbxP78_VeriFlame"
        Me.cbbxP78_VeriFlame.Size = New System.Drawing.Size(289, 21)
        Me.cbbxP78_VeriFlame.TabIndex = 80
        Me.cbbxP78_VeriFlame.Visible = False
        '
        'Lbl79
        '
        Me.Lbl79.AutoSize = True
        Me.Lbl79.Location = New System.Drawing.Point(7, 49)
        Me.Lbl79.Name = "Lbl79"
        Me.Lbl79.Size = New System.Drawing.Size(26, 13)
        Me.Lbl79.TabIndex = 79
        Me.Lbl79.Text = "P79"
        '
        'Lbl78
        '
        Me.Lbl78.AutoSize = True
        Me.Lbl78.Location = New System.Drawing.Point(7, 22)
        Me.Lbl78.Name = "Lbl78"
        Me.Lbl78.Size = New System.Drawing.Size(26, 13)
        Me.Lbl78.TabIndex = 78
        Me.Lbl78.Text = "P78"
        '
        'cbbxP78
        '
        Me.cbbxP78.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbbxP78.FormattingEnabled = True
        Me.cbbxP78.Items.AddRange(New Object() {"(0) Brenner 1", "(1) Brenner 1 mit Zündgas", "(2) Brenner 1 & Brenner 2", "(3) Brenner 1 & Brenner 2 mit Zündgas"})
        Me.cbbxP78.Location = New System.Drawing.Point(55, 19)
        Me.cbbxP78.Name = "cbbxP78"
        Me.cbbxP78.Size = New System.Drawing.Size(289, 21)
        Me.cbbxP78.TabIndex = 0
        '
        'LblP79
        '
        Me.LblP79.AutoSize = True
        Me.LblP79.Location = New System.Drawing.Point(367, 54)
        Me.LblP79.Name = "LblP79"
        Me.LblP79.Size = New System.Drawing.Size(53, 13)
        Me.LblP79.TabIndex = 77
        Me.LblP79.Text = "Brenner 1"
        '
        'LblP78
        '
        Me.LblP78.AutoSize = True
        Me.LblP78.Location = New System.Drawing.Point(367, 27)
        Me.LblP78.Name = "LblP78"
        Me.LblP78.Size = New System.Drawing.Size(95, 13)
        Me.LblP78.TabIndex = 76
        Me.LblP78.Text = "Brennerapplikation"
        '
        'CbbxP79
        '
        Me.CbbxP79.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbbxP79.FormattingEnabled = True
        Me.CbbxP79.Items.AddRange(New Object() {"(0) Aus", "(1) Ein"})
        Me.CbbxP79.Location = New System.Drawing.Point(55, 46)
        Me.CbbxP79.Name = "CbbxP79"
        Me.CbbxP79.Size = New System.Drawing.Size(289, 21)
        Me.CbbxP79.TabIndex = 1
        '
        'TbPgLimits
        '
        Me.TbPgLimits.Controls.Add(Me.GroupBox10)
        Me.TbPgLimits.Location = New System.Drawing.Point(4, 22)
        Me.TbPgLimits.Name = "TbPgLimits"
        Me.TbPgLimits.Padding = New System.Windows.Forms.Padding(3)
        Me.TbPgLimits.Size = New System.Drawing.Size(845, 535)
        Me.TbPgLimits.TabIndex = 0
        Me.TbPgLimits.Text = "Limits"
        Me.TbPgLimits.UseVisualStyleBackColor = True
        '
        'GroupBox10
        '
        Me.GroupBox10.Controls.Add(Me.Lbl15)
        Me.GroupBox10.Controls.Add(Me.Lbl13)
        Me.GroupBox10.Controls.Add(Me.Lbl12)
        Me.GroupBox10.Controls.Add(Me.Lbl10)
        Me.GroupBox10.Controls.Add(Me.CbBxP10)
        Me.GroupBox10.Controls.Add(Me.LblP10)
        Me.GroupBox10.Controls.Add(Me.CbbxP12)
        Me.GroupBox10.Controls.Add(Me.LblP15)
        Me.GroupBox10.Controls.Add(Me.LblP12)
        Me.GroupBox10.Controls.Add(Me.CbbxP15)
        Me.GroupBox10.Controls.Add(Me.CbbxP13)
        Me.GroupBox10.Controls.Add(Me.LblP13)
        Me.GroupBox10.Location = New System.Drawing.Point(3, 6)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(838, 137)
        Me.GroupBox10.TabIndex = 0
        Me.GroupBox10.TabStop = False
        '
        'Lbl15
        '
        Me.Lbl15.AutoSize = True
        Me.Lbl15.Location = New System.Drawing.Point(6, 103)
        Me.Lbl15.Name = "Lbl15"
        Me.Lbl15.Size = New System.Drawing.Size(26, 13)
        Me.Lbl15.TabIndex = 83
        Me.Lbl15.Text = "P15"
        '
        'Lbl13
        '
        Me.Lbl13.AutoSize = True
        Me.Lbl13.Location = New System.Drawing.Point(6, 76)
        Me.Lbl13.Name = "Lbl13"
        Me.Lbl13.Size = New System.Drawing.Size(26, 13)
        Me.Lbl13.TabIndex = 82
        Me.Lbl13.Text = "P13"
        '
        'Lbl12
        '
        Me.Lbl12.AutoSize = True
        Me.Lbl12.Location = New System.Drawing.Point(6, 49)
        Me.Lbl12.Name = "Lbl12"
        Me.Lbl12.Size = New System.Drawing.Size(26, 13)
        Me.Lbl12.TabIndex = 81
        Me.Lbl12.Text = "P12"
        '
        'Lbl10
        '
        Me.Lbl10.AutoSize = True
        Me.Lbl10.Location = New System.Drawing.Point(6, 22)
        Me.Lbl10.Name = "Lbl10"
        Me.Lbl10.Size = New System.Drawing.Size(26, 13)
        Me.Lbl10.TabIndex = 80
        Me.Lbl10.Text = "P10"
        '
        'CbBxP10
        '
        Me.CbBxP10.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbBxP10.FormattingEnabled = True
        Me.CbBxP10.Items.AddRange(New Object() {"(0) Funktion Aus", "(1) Mit Sicherheitsabschaltung", "(2) Mit Störverriegelung"})
        Me.CbBxP10.Location = New System.Drawing.Point(53, 19)
        Me.CbBxP10.Name = "CbBxP10"
        Me.CbBxP10.Size = New System.Drawing.Size(289, 21)
        Me.CbBxP10.TabIndex = 0
        '
        'LblP10
        '
        Me.LblP10.AutoSize = True
        Me.LblP10.Location = New System.Drawing.Point(365, 27)
        Me.LblP10.Name = "LblP10"
        Me.LblP10.Size = New System.Drawing.Size(46, 13)
        Me.LblP10.TabIndex = 1
        Me.LblP10.Text = "Not-Halt"
        '
        'CbbxP12
        '
        Me.CbbxP12.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbbxP12.FormattingEnabled = True
        Me.CbbxP12.Items.AddRange(New Object() {"(0) Funktion Aus", "(1) Mit Sicherheitsabschaltung", "(2) Mit Störverriegelung"})
        Me.CbbxP12.Location = New System.Drawing.Point(53, 46)
        Me.CbbxP12.Name = "CbbxP12"
        Me.CbbxP12.Size = New System.Drawing.Size(289, 21)
        Me.CbbxP12.TabIndex = 1
        '
        'LblP15
        '
        Me.LblP15.AutoSize = True
        Me.LblP15.Location = New System.Drawing.Point(365, 108)
        Me.LblP15.Name = "LblP15"
        Me.LblP15.Size = New System.Drawing.Size(105, 13)
        Me.LblP15.TabIndex = 7
        Me.LblP15.Text = "Luftmangelsicherung"
        '
        'LblP12
        '
        Me.LblP12.AutoSize = True
        Me.LblP12.Location = New System.Drawing.Point(365, 54)
        Me.LblP12.Name = "LblP12"
        Me.LblP12.Size = New System.Drawing.Size(120, 13)
        Me.LblP12.TabIndex = 3
        Me.LblP12.Text = "Gasüberdrucksicherung"
        '
        'CbbxP15
        '
        Me.CbbxP15.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbbxP15.FormattingEnabled = True
        Me.CbbxP15.Items.AddRange(New Object() {"(0) Funktion Aus", "(1) Mit Sicherheitsabschaltung", "(2) Mit Störverriegelung"})
        Me.CbbxP15.Location = New System.Drawing.Point(53, 100)
        Me.CbbxP15.Name = "CbbxP15"
        Me.CbbxP15.Size = New System.Drawing.Size(289, 21)
        Me.CbbxP15.TabIndex = 3
        '
        'CbbxP13
        '
        Me.CbbxP13.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbbxP13.FormattingEnabled = True
        Me.CbbxP13.Items.AddRange(New Object() {"(0) Funktion Aus", "(1) Mit Sicherheitsabschaltung", "(2) Mit Störverriegelung"})
        Me.CbbxP13.Location = New System.Drawing.Point(53, 73)
        Me.CbbxP13.Name = "CbbxP13"
        Me.CbbxP13.Size = New System.Drawing.Size(289, 21)
        Me.CbbxP13.TabIndex = 2
        '
        'LblP13
        '
        Me.LblP13.AutoSize = True
        Me.LblP13.Location = New System.Drawing.Point(365, 81)
        Me.LblP13.Name = "LblP13"
        Me.LblP13.Size = New System.Drawing.Size(106, 13)
        Me.LblP13.TabIndex = 5
        Me.LblP13.Text = "Gasmangelsicherung"
        '
        'TbPgAir
        '
        Me.TbPgAir.Controls.Add(Me.GroupBox9)
        Me.TbPgAir.Controls.Add(Me.GroupBox8)
        Me.TbPgAir.Controls.Add(Me.GroupBox7)
        Me.TbPgAir.Controls.Add(Me.GroupBox6)
        Me.TbPgAir.Location = New System.Drawing.Point(4, 22)
        Me.TbPgAir.Name = "TbPgAir"
        Me.TbPgAir.Padding = New System.Windows.Forms.Padding(3)
        Me.TbPgAir.Size = New System.Drawing.Size(845, 535)
        Me.TbPgAir.TabIndex = 2
        Me.TbPgAir.Text = "Luft"
        Me.TbPgAir.UseVisualStyleBackColor = True
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.Lbl38)
        Me.GroupBox9.Controls.Add(Me.Lbl37)
        Me.GroupBox9.Controls.Add(Me.Lbl35)
        Me.GroupBox9.Controls.Add(Me.Lbl34)
        Me.GroupBox9.Controls.Add(Me.Lbl33)
        Me.GroupBox9.Controls.Add(Me.CbbxP33)
        Me.GroupBox9.Controls.Add(Me.LblP33)
        Me.GroupBox9.Controls.Add(Me.CbbxP35)
        Me.GroupBox9.Controls.Add(Me.LblP35)
        Me.GroupBox9.Controls.Add(Me.TxtBxP37)
        Me.GroupBox9.Controls.Add(Me.CbbxP38)
        Me.GroupBox9.Controls.Add(Me.LblP37)
        Me.GroupBox9.Controls.Add(Me.LblP38)
        Me.GroupBox9.Controls.Add(Me.TxtBxP34)
        Me.GroupBox9.Controls.Add(Me.LblP34)
        Me.GroupBox9.Location = New System.Drawing.Point(3, 234)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(838, 169)
        Me.GroupBox9.TabIndex = 2
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "Spülung"
        '
        'Lbl38
        '
        Me.Lbl38.AutoSize = True
        Me.Lbl38.Location = New System.Drawing.Point(6, 130)
        Me.Lbl38.Name = "Lbl38"
        Me.Lbl38.Size = New System.Drawing.Size(26, 13)
        Me.Lbl38.TabIndex = 88
        Me.Lbl38.Text = "P38"
        '
        'Lbl37
        '
        Me.Lbl37.AutoSize = True
        Me.Lbl37.Location = New System.Drawing.Point(6, 103)
        Me.Lbl37.Name = "Lbl37"
        Me.Lbl37.Size = New System.Drawing.Size(26, 13)
        Me.Lbl37.TabIndex = 87
        Me.Lbl37.Text = "P37"
        '
        'Lbl35
        '
        Me.Lbl35.AutoSize = True
        Me.Lbl35.Location = New System.Drawing.Point(6, 76)
        Me.Lbl35.Name = "Lbl35"
        Me.Lbl35.Size = New System.Drawing.Size(26, 13)
        Me.Lbl35.TabIndex = 86
        Me.Lbl35.Text = "P35"
        '
        'Lbl34
        '
        Me.Lbl34.AutoSize = True
        Me.Lbl34.Location = New System.Drawing.Point(6, 49)
        Me.Lbl34.Name = "Lbl34"
        Me.Lbl34.Size = New System.Drawing.Size(26, 13)
        Me.Lbl34.TabIndex = 85
        Me.Lbl34.Text = "P34"
        '
        'Lbl33
        '
        Me.Lbl33.AutoSize = True
        Me.Lbl33.Location = New System.Drawing.Point(6, 22)
        Me.Lbl33.Name = "Lbl33"
        Me.Lbl33.Size = New System.Drawing.Size(26, 13)
        Me.Lbl33.TabIndex = 84
        Me.Lbl33.Text = "P33"
        '
        'CbbxP33
        '
        Me.CbbxP33.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbbxP33.FormattingEnabled = True
        Me.CbbxP33.Items.AddRange(New Object() {"(0) Ein (entsprechend P34)", "(1) Aus, keine Luftsteuerung", "(2) Aus, Start mit Zündleistung", "(3) Aus, Start mit minimaler Leistung", "(4) Aus, Start mit maximaler Leistung"})
        Me.CbbxP33.Location = New System.Drawing.Point(52, 19)
        Me.CbbxP33.Name = "CbbxP33"
        Me.CbbxP33.Size = New System.Drawing.Size(289, 21)
        Me.CbbxP33.TabIndex = 0
        '
        'LblP33
        '
        Me.LblP33.AutoSize = True
        Me.LblP33.Location = New System.Drawing.Point(364, 27)
        Me.LblP33.Name = "LblP33"
        Me.LblP33.Size = New System.Drawing.Size(109, 13)
        Me.LblP33.TabIndex = 15
        Me.LblP33.Text = "Anlauf mit Vorspülung"
        '
        'CbbxP35
        '
        Me.CbbxP35.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbbxP35.FormattingEnabled = True
        Me.CbbxP35.Items.AddRange(New Object() {"(0) Aus", "(1) Mit Sicherheitsabschaltung", "(2) Mit Störverriegelung"})
        Me.CbbxP35.Location = New System.Drawing.Point(52, 74)
        Me.CbbxP35.Name = "CbbxP35"
        Me.CbbxP35.Size = New System.Drawing.Size(289, 21)
        Me.CbbxP35.TabIndex = 2
        '
        'LblP35
        '
        Me.LblP35.AutoSize = True
        Me.LblP35.Location = New System.Drawing.Point(364, 82)
        Me.LblP35.Name = "LblP35"
        Me.LblP35.Size = New System.Drawing.Size(118, 13)
        Me.LblP35.TabIndex = 19
        Me.LblP35.Text = "Luftströmung Vorspülen"
        '
        'TxtBxP37
        '
        Me.TxtBxP37.Location = New System.Drawing.Point(241, 101)
        Me.TxtBxP37.Name = "TxtBxP37"
        Me.TxtBxP37.Size = New System.Drawing.Size(100, 20)
        Me.TxtBxP37.TabIndex = 3
        '
        'CbbxP38
        '
        Me.CbbxP38.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbbxP38.FormattingEnabled = True
        Me.CbbxP38.Items.AddRange(New Object() {"(0) Ein, maximale Leistung", "(1) Aus, maximale Leistung", "(2) Aus, Zündleistung", "(3) Aus, Regelfreigabe"})
        Me.CbbxP38.Location = New System.Drawing.Point(52, 127)
        Me.CbbxP38.Name = "CbbxP38"
        Me.CbbxP38.Size = New System.Drawing.Size(289, 21)
        Me.CbbxP38.TabIndex = 4
        '
        'LblP37
        '
        Me.LblP37.AutoSize = True
        Me.LblP37.Location = New System.Drawing.Point(364, 104)
        Me.LblP37.Name = "LblP37"
        Me.LblP37.Size = New System.Drawing.Size(76, 13)
        Me.LblP37.TabIndex = 31
        Me.LblP37.Text = "s Nachspülzeit"
        '
        'LblP38
        '
        Me.LblP38.AutoSize = True
        Me.LblP38.Location = New System.Drawing.Point(364, 135)
        Me.LblP38.Name = "LblP38"
        Me.LblP38.Size = New System.Drawing.Size(128, 13)
        Me.LblP38.TabIndex = 21
        Me.LblP38.Text = "Luftströmung Nachspülen"
        '
        'TxtBxP34
        '
        Me.TxtBxP34.Location = New System.Drawing.Point(241, 48)
        Me.TxtBxP34.Name = "TxtBxP34"
        Me.TxtBxP34.Size = New System.Drawing.Size(100, 20)
        Me.TxtBxP34.TabIndex = 1
        '
        'LblP34
        '
        Me.LblP34.AutoSize = True
        Me.LblP34.Location = New System.Drawing.Point(364, 51)
        Me.LblP34.Name = "LblP34"
        Me.LblP34.Size = New System.Drawing.Size(66, 13)
        Me.LblP34.TabIndex = 29
        Me.LblP34.Text = "s Vorspülzeit"
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.Lbl32)
        Me.GroupBox8.Controls.Add(Me.CbbxP32)
        Me.GroupBox8.Controls.Add(Me.LblP32)
        Me.GroupBox8.Location = New System.Drawing.Point(3, 409)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(838, 57)
        Me.GroupBox8.TabIndex = 3
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "Ventilieren"
        '
        'Lbl32
        '
        Me.Lbl32.AutoSize = True
        Me.Lbl32.Location = New System.Drawing.Point(6, 22)
        Me.Lbl32.Name = "Lbl32"
        Me.Lbl32.Size = New System.Drawing.Size(26, 13)
        Me.Lbl32.TabIndex = 88
        Me.Lbl32.Text = "P32"
        '
        'CbbxP32
        '
        Me.CbbxP32.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbbxP32.FormattingEnabled = True
        Me.CbbxP32.Items.AddRange(New Object() {"(0) Aus, maximale Leistung", "(1) Ein, maximale Leistung", "(2) Aus, Regelfreigabe"})
        Me.CbbxP32.Location = New System.Drawing.Point(52, 19)
        Me.CbbxP32.Name = "CbbxP32"
        Me.CbbxP32.Size = New System.Drawing.Size(289, 21)
        Me.CbbxP32.TabIndex = 0
        '
        'LblP32
        '
        Me.LblP32.AutoSize = True
        Me.LblP32.Location = New System.Drawing.Point(364, 27)
        Me.LblP32.Name = "LblP32"
        Me.LblP32.Size = New System.Drawing.Size(120, 13)
        Me.LblP32.TabIndex = 17
        Me.LblP32.Text = "Luftströmung Ventilieren"
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.Lbl44)
        Me.GroupBox7.Controls.Add(Me.Lbl43)
        Me.GroupBox7.Controls.Add(Me.Lbl42)
        Me.GroupBox7.Controls.Add(Me.Lbl41)
        Me.GroupBox7.Controls.Add(Me.Lbl40)
        Me.GroupBox7.Controls.Add(Me.CbbxP40)
        Me.GroupBox7.Controls.Add(Me.LblP40)
        Me.GroupBox7.Controls.Add(Me.LblP43)
        Me.GroupBox7.Controls.Add(Me.CbbxP41)
        Me.GroupBox7.Controls.Add(Me.CbbxP43)
        Me.GroupBox7.Controls.Add(Me.LblP41)
        Me.GroupBox7.Controls.Add(Me.TxtBxP44)
        Me.GroupBox7.Controls.Add(Me.LblP42)
        Me.GroupBox7.Controls.Add(Me.LblP44)
        Me.GroupBox7.Controls.Add(Me.TxtBxP42)
        Me.GroupBox7.Location = New System.Drawing.Point(3, 62)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(838, 166)
        Me.GroupBox7.TabIndex = 1
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Leistungssteuerung"
        '
        'Lbl44
        '
        Me.Lbl44.AutoSize = True
        Me.Lbl44.Location = New System.Drawing.Point(6, 129)
        Me.Lbl44.Name = "Lbl44"
        Me.Lbl44.Size = New System.Drawing.Size(26, 13)
        Me.Lbl44.TabIndex = 88
        Me.Lbl44.Text = "P44"
        '
        'Lbl43
        '
        Me.Lbl43.AutoSize = True
        Me.Lbl43.Location = New System.Drawing.Point(6, 103)
        Me.Lbl43.Name = "Lbl43"
        Me.Lbl43.Size = New System.Drawing.Size(26, 13)
        Me.Lbl43.TabIndex = 87
        Me.Lbl43.Text = "P43"
        '
        'Lbl42
        '
        Me.Lbl42.AutoSize = True
        Me.Lbl42.Location = New System.Drawing.Point(6, 76)
        Me.Lbl42.Name = "Lbl42"
        Me.Lbl42.Size = New System.Drawing.Size(26, 13)
        Me.Lbl42.TabIndex = 86
        Me.Lbl42.Text = "P42"
        '
        'Lbl41
        '
        Me.Lbl41.AutoSize = True
        Me.Lbl41.Location = New System.Drawing.Point(6, 49)
        Me.Lbl41.Name = "Lbl41"
        Me.Lbl41.Size = New System.Drawing.Size(26, 13)
        Me.Lbl41.TabIndex = 85
        Me.Lbl41.Text = "P41"
        '
        'Lbl40
        '
        Me.Lbl40.AutoSize = True
        Me.Lbl40.Location = New System.Drawing.Point(6, 22)
        Me.Lbl40.Name = "Lbl40"
        Me.Lbl40.Size = New System.Drawing.Size(26, 13)
        Me.Lbl40.TabIndex = 84
        Me.Lbl40.Text = "P40"
        '
        'CbbxP40
        '
        Me.CbbxP40.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbbxP40.FormattingEnabled = True
        Me.CbbxP40.Items.AddRange(New Object() {"(0) Aus", "(1) Mit IC 20", "(2) Mit IC 40", "(3) Mit RBW", "(4) Mit Frequenzumrichter"})
        Me.CbbxP40.Location = New System.Drawing.Point(52, 19)
        Me.CbbxP40.Name = "CbbxP40"
        Me.CbbxP40.Size = New System.Drawing.Size(289, 21)
        Me.CbbxP40.TabIndex = 0
        '
        'LblP40
        '
        Me.LblP40.AutoSize = True
        Me.LblP40.Location = New System.Drawing.Point(364, 27)
        Me.LblP40.Name = "LblP40"
        Me.LblP40.Size = New System.Drawing.Size(99, 13)
        Me.LblP40.TabIndex = 23
        Me.LblP40.Text = "Leistungssteuerung"
        '
        'LblP43
        '
        Me.LblP43.AutoSize = True
        Me.LblP43.Location = New System.Drawing.Point(364, 107)
        Me.LblP43.Name = "LblP43"
        Me.LblP43.Size = New System.Drawing.Size(87, 13)
        Me.LblP43.TabIndex = 43
        Me.LblP43.Text = "Kleinlastnachlauf"
        '
        'CbbxP41
        '
        Me.CbbxP41.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbbxP41.FormattingEnabled = True
        Me.CbbxP41.Items.AddRange(New Object() {"(0) Aus, Abfrage der Leistungen", "(1) Ein, bis Min./Max. Leistung", "(2) Ein, bis Max. Leistung", "(3) Ein, bis Min. Leistung"})
        Me.CbbxP41.Location = New System.Drawing.Point(52, 46)
        Me.CbbxP41.Name = "CbbxP41"
        Me.CbbxP41.Size = New System.Drawing.Size(289, 21)
        Me.CbbxP41.TabIndex = 1
        '
        'CbbxP43
        '
        Me.CbbxP43.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbbxP43.FormattingEnabled = True
        Me.CbbxP43.Items.AddRange(New Object() {"(0) Aus", "(1) Bis minimale Leistung"})
        Me.CbbxP43.Location = New System.Drawing.Point(52, 99)
        Me.CbbxP43.Name = "CbbxP43"
        Me.CbbxP43.Size = New System.Drawing.Size(289, 21)
        Me.CbbxP43.TabIndex = 3
        '
        'LblP41
        '
        Me.LblP41.AutoSize = True
        Me.LblP41.Location = New System.Drawing.Point(364, 54)
        Me.LblP41.Name = "LblP41"
        Me.LblP41.Size = New System.Drawing.Size(112, 13)
        Me.LblP41.TabIndex = 25
        Me.LblP41.Text = "Laufzeitauswahl RBW"
        '
        'TxtBxP44
        '
        Me.TxtBxP44.Location = New System.Drawing.Point(241, 126)
        Me.TxtBxP44.Name = "TxtBxP44"
        Me.TxtBxP44.Size = New System.Drawing.Size(100, 20)
        Me.TxtBxP44.TabIndex = 4
        '
        'LblP42
        '
        Me.LblP42.AutoSize = True
        Me.LblP42.Location = New System.Drawing.Point(364, 76)
        Me.LblP42.Name = "LblP42"
        Me.LblP42.Size = New System.Drawing.Size(81, 13)
        Me.LblP42.TabIndex = 33
        Me.LblP42.Text = "s Laufzeit RBW"
        '
        'LblP44
        '
        Me.LblP44.AutoSize = True
        Me.LblP44.Location = New System.Drawing.Point(364, 129)
        Me.LblP44.Name = "LblP44"
        Me.LblP44.Size = New System.Drawing.Size(165, 13)
        Me.LblP44.TabIndex = 35
        Me.LblP44.Text = "s Verzögerungszeit Regelfreigabe"
        '
        'TxtBxP42
        '
        Me.TxtBxP42.Location = New System.Drawing.Point(241, 73)
        Me.TxtBxP42.Name = "TxtBxP42"
        Me.TxtBxP42.Size = New System.Drawing.Size(100, 20)
        Me.TxtBxP42.TabIndex = 2
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.Lbl30)
        Me.GroupBox6.Controls.Add(Me.TxtBxP30)
        Me.GroupBox6.Controls.Add(Me.LblP30)
        Me.GroupBox6.Location = New System.Drawing.Point(3, 6)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(838, 50)
        Me.GroupBox6.TabIndex = 0
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Gebläse"
        '
        'Lbl30
        '
        Me.Lbl30.AutoSize = True
        Me.Lbl30.Location = New System.Drawing.Point(6, 22)
        Me.Lbl30.Name = "Lbl30"
        Me.Lbl30.Size = New System.Drawing.Size(26, 13)
        Me.Lbl30.TabIndex = 88
        Me.Lbl30.Text = "P30"
        '
        'TxtBxP30
        '
        Me.TxtBxP30.Location = New System.Drawing.Point(241, 19)
        Me.TxtBxP30.Name = "TxtBxP30"
        Me.TxtBxP30.Size = New System.Drawing.Size(100, 20)
        Me.TxtBxP30.TabIndex = 0
        '
        'LblP30
        '
        Me.LblP30.AutoSize = True
        Me.LblP30.Location = New System.Drawing.Point(364, 22)
        Me.LblP30.Name = "LblP30"
        Me.LblP30.Size = New System.Drawing.Size(102, 13)
        Me.LblP30.TabIndex = 27
        Me.LblP30.Text = "s Gebläsevorlaufzeit"
        '
        'TbPgTC
        '
        Me.TbPgTC.Controls.Add(Me.GroupBox5)
        Me.TbPgTC.Location = New System.Drawing.Point(4, 22)
        Me.TbPgTC.Name = "TbPgTC"
        Me.TbPgTC.Padding = New System.Windows.Forms.Padding(3)
        Me.TbPgTC.Size = New System.Drawing.Size(845, 535)
        Me.TbPgTC.TabIndex = 3
        Me.TbPgTC.Text = "TC"
        Me.TbPgTC.UseVisualStyleBackColor = True
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.CbbxP51_veriflame)
        Me.GroupBox5.Controls.Add(Me.Lbl59)
        Me.GroupBox5.Controls.Add(Me.Lbl56)
        Me.GroupBox5.Controls.Add(Me.Lbl52)
        Me.GroupBox5.Controls.Add(Me.Lbl51)
        Me.GroupBox5.Controls.Add(Me.CbbxP51)
        Me.GroupBox5.Controls.Add(Me.TxtBxP59)
        Me.GroupBox5.Controls.Add(Me.LblP51)
        Me.GroupBox5.Controls.Add(Me.LblP59)
        Me.GroupBox5.Controls.Add(Me.CbbxP52)
        Me.GroupBox5.Controls.Add(Me.TxtBxP56)
        Me.GroupBox5.Controls.Add(Me.LblP52)
        Me.GroupBox5.Controls.Add(Me.LblP56)
        Me.GroupBox5.Location = New System.Drawing.Point(3, 6)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(838, 136)
        Me.GroupBox5.TabIndex = 0
        Me.GroupBox5.TabStop = False
        '
        'CbbxP51_veriflame
        '
        Me.CbbxP51_veriflame.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbbxP51_veriflame.FormattingEnabled = True
        Me.CbbxP51_veriflame.Items.AddRange(New Object() {"(0) Aus", "(4) POC-Funktion"})
        Me.CbbxP51_veriflame.Location = New System.Drawing.Point(521, 19)
        Me.CbbxP51_veriflame.Name = "CbbxP51_veriflame"
        Me.CbbxP51_veriflame.Size = New System.Drawing.Size(289, 21)
        Me.CbbxP51_veriflame.TabIndex = 92
        Me.CbbxP51_veriflame.Visible = False
        '
        'Lbl59
        '
        Me.Lbl59.AutoSize = True
        Me.Lbl59.Location = New System.Drawing.Point(17, 103)
        Me.Lbl59.Name = "Lbl59"
        Me.Lbl59.Size = New System.Drawing.Size(26, 13)
        Me.Lbl59.TabIndex = 91
        Me.Lbl59.Text = "P59"
        '
        'Lbl56
        '
        Me.Lbl56.AutoSize = True
        Me.Lbl56.Location = New System.Drawing.Point(17, 76)
        Me.Lbl56.Name = "Lbl56"
        Me.Lbl56.Size = New System.Drawing.Size(26, 13)
        Me.Lbl56.TabIndex = 90
        Me.Lbl56.Text = "P56"
        '
        'Lbl52
        '
        Me.Lbl52.AutoSize = True
        Me.Lbl52.Location = New System.Drawing.Point(17, 49)
        Me.Lbl52.Name = "Lbl52"
        Me.Lbl52.Size = New System.Drawing.Size(26, 13)
        Me.Lbl52.TabIndex = 89
        Me.Lbl52.Text = "P52"
        '
        'Lbl51
        '
        Me.Lbl51.AutoSize = True
        Me.Lbl51.Location = New System.Drawing.Point(17, 22)
        Me.Lbl51.Name = "Lbl51"
        Me.Lbl51.Size = New System.Drawing.Size(26, 13)
        Me.Lbl51.TabIndex = 88
        Me.Lbl51.Text = "P51"
        '
        'CbbxP51
        '
        Me.CbbxP51.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbbxP51.FormattingEnabled = True
        Me.CbbxP51.Items.AddRange(New Object() {"(0) Aus", "(1) Vor Anlauf", "(2) Nach Abschaltung", "(3) Vor Anlauf und nach Abschaltung", "(4) POC-Funktion"})
        Me.CbbxP51.Location = New System.Drawing.Point(58, 19)
        Me.CbbxP51.Name = "CbbxP51"
        Me.CbbxP51.Size = New System.Drawing.Size(289, 21)
        Me.CbbxP51.TabIndex = 0
        '
        'TxtBxP59
        '
        Me.TxtBxP59.Location = New System.Drawing.Point(247, 103)
        Me.TxtBxP59.Name = "TxtBxP59"
        Me.TxtBxP59.Size = New System.Drawing.Size(100, 20)
        Me.TxtBxP59.TabIndex = 3
        '
        'LblP51
        '
        Me.LblP51.AutoSize = True
        Me.LblP51.Location = New System.Drawing.Point(370, 27)
        Me.LblP51.Name = "LblP51"
        Me.LblP51.Size = New System.Drawing.Size(135, 13)
        Me.LblP51.TabIndex = 39
        Me.LblP51.Text = "Ventilüberwachungssystem"
        '
        'LblP59
        '
        Me.LblP59.AutoSize = True
        Me.LblP59.Location = New System.Drawing.Point(370, 106)
        Me.LblP59.Name = "LblP59"
        Me.LblP59.Size = New System.Drawing.Size(107, 13)
        Me.LblP59.TabIndex = 51
        Me.LblP59.Text = "s Ventilöffnungszeit 1"
        '
        'CbbxP52
        '
        Me.CbbxP52.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbbxP52.FormattingEnabled = True
        Me.CbbxP52.Items.AddRange(New Object() {"(2) V2", "(3) V3", "(4) V4"})
        Me.CbbxP52.Location = New System.Drawing.Point(58, 46)
        Me.CbbxP52.Name = "CbbxP52"
        Me.CbbxP52.Size = New System.Drawing.Size(289, 21)
        Me.CbbxP52.TabIndex = 1
        '
        'TxtBxP56
        '
        Me.TxtBxP56.Location = New System.Drawing.Point(247, 77)
        Me.TxtBxP56.Name = "TxtBxP56"
        Me.TxtBxP56.Size = New System.Drawing.Size(100, 20)
        Me.TxtBxP56.TabIndex = 2
        '
        'LblP52
        '
        Me.LblP52.AutoSize = True
        Me.LblP52.Location = New System.Drawing.Point(370, 54)
        Me.LblP52.Name = "LblP52"
        Me.LblP52.Size = New System.Drawing.Size(94, 13)
        Me.LblP52.TabIndex = 41
        Me.LblP52.Text = "Abblaseventil VPS"
        '
        'LblP56
        '
        Me.LblP56.AutoSize = True
        Me.LblP56.Location = New System.Drawing.Point(370, 80)
        Me.LblP56.Name = "LblP56"
        Me.LblP56.Size = New System.Drawing.Size(78, 13)
        Me.LblP56.TabIndex = 47
        Me.LblP56.Text = "s Messzeit Vp1"
        '
        'TbPgCommon
        '
        Me.TbPgCommon.Controls.Add(Me.GroupBox4)
        Me.TbPgCommon.Controls.Add(Me.GroupBox3)
        Me.TbPgCommon.Controls.Add(Me.GroupBox2)
        Me.TbPgCommon.Controls.Add(Me.GroupBox1)
        Me.TbPgCommon.Location = New System.Drawing.Point(4, 22)
        Me.TbPgCommon.Name = "TbPgCommon"
        Me.TbPgCommon.Padding = New System.Windows.Forms.Padding(3)
        Me.TbPgCommon.Size = New System.Drawing.Size(845, 535)
        Me.TbPgCommon.TabIndex = 4
        Me.TbPgCommon.Text = "Allgemein"
        Me.TbPgCommon.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Lbl75)
        Me.GroupBox4.Controls.Add(Me.Lbl80)
        Me.GroupBox4.Controls.Add(Me.CbbxP75)
        Me.GroupBox4.Controls.Add(Me.LblP75)
        Me.GroupBox4.Controls.Add(Me.CbbxP80)
        Me.GroupBox4.Controls.Add(Me.LblP80)
        Me.GroupBox4.Location = New System.Drawing.Point(3, 356)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(838, 82)
        Me.GroupBox4.TabIndex = 3
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Feldbus"
        '
        'Lbl75
        '
        Me.Lbl75.AutoSize = True
        Me.Lbl75.Location = New System.Drawing.Point(6, 49)
        Me.Lbl75.Name = "Lbl75"
        Me.Lbl75.Size = New System.Drawing.Size(26, 13)
        Me.Lbl75.TabIndex = 95
        Me.Lbl75.Text = "P75"
        '
        'Lbl80
        '
        Me.Lbl80.AutoSize = True
        Me.Lbl80.Location = New System.Drawing.Point(6, 22)
        Me.Lbl80.Name = "Lbl80"
        Me.Lbl80.Size = New System.Drawing.Size(26, 13)
        Me.Lbl80.TabIndex = 94
        Me.Lbl80.Text = "P80"
        '
        'CbbxP75
        '
        Me.CbbxP75.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbbxP75.FormattingEnabled = True
        Me.CbbxP75.Items.AddRange(New Object() {"(0) Aus", "(1) MAX bis MIN", "(2) MAX bis KLEINLAST", "(3) MAX bis ZÜND", "(4) MAX bis MIN, reduz. Vorspülmenge", "(5) MAX bis ZÜND, reduz. Vorspülmenge"})
        Me.CbbxP75.Location = New System.Drawing.Point(46, 46)
        Me.CbbxP75.Name = "CbbxP75"
        Me.CbbxP75.Size = New System.Drawing.Size(289, 21)
        Me.CbbxP75.TabIndex = 1
        '
        'LblP75
        '
        Me.LblP75.AutoSize = True
        Me.LblP75.Location = New System.Drawing.Point(358, 54)
        Me.LblP75.Name = "LblP75"
        Me.LblP75.Size = New System.Drawing.Size(126, 13)
        Me.LblP75.TabIndex = 69
        Me.LblP75.Text = "Leistungssteuerung (Bus)"
        '
        'CbbxP80
        '
        Me.CbbxP80.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbbxP80.FormattingEnabled = True
        Me.CbbxP80.Items.AddRange(New Object() {"(0) Aus (BC-Soft möglich)", "(1) Mit Adressprüfung", "(2) Ohne Adressprüfung"})
        Me.CbbxP80.Location = New System.Drawing.Point(46, 19)
        Me.CbbxP80.Name = "CbbxP80"
        Me.CbbxP80.Size = New System.Drawing.Size(289, 21)
        Me.CbbxP80.TabIndex = 0
        '
        'LblP80
        '
        Me.LblP80.AutoSize = True
        Me.LblP80.Location = New System.Drawing.Point(358, 27)
        Me.LblP80.Name = "LblP80"
        Me.LblP80.Size = New System.Drawing.Size(115, 13)
        Me.LblP80.TabIndex = 75
        Me.LblP80.Text = "Feldbuskommunikation"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.CbBxP69_veriflame)
        Me.GroupBox3.Controls.Add(Me.Lbl73)
        Me.GroupBox3.Controls.Add(Me.Lbl72)
        Me.GroupBox3.Controls.Add(Me.Lbl71)
        Me.GroupBox3.Controls.Add(Me.Lbl70)
        Me.GroupBox3.Controls.Add(Me.Lbl69)
        Me.GroupBox3.Controls.Add(Me.CbbxP69)
        Me.GroupBox3.Controls.Add(Me.LblP69)
        Me.GroupBox3.Controls.Add(Me.CbbxP70)
        Me.GroupBox3.Controls.Add(Me.LblP70)
        Me.GroupBox3.Controls.Add(Me.CbbxP71)
        Me.GroupBox3.Controls.Add(Me.LblP71)
        Me.GroupBox3.Controls.Add(Me.CbbxP72)
        Me.GroupBox3.Controls.Add(Me.LblP72)
        Me.GroupBox3.Controls.Add(Me.CbbxP73)
        Me.GroupBox3.Controls.Add(Me.LblP73)
        Me.GroupBox3.Location = New System.Drawing.Point(3, 190)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(838, 160)
        Me.GroupBox3.TabIndex = 2
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Optionale Klemmen"
        '
        'CbBxP69_veriflame
        '
        Me.CbBxP69_veriflame.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbBxP69_veriflame.FormattingEnabled = True
        Me.CbBxP69_veriflame.Items.AddRange(New Object() {"(0) Aus", "(13) Rückmeldung maximale Leistung IC 40/RBW"})
        Me.CbBxP69_veriflame.Location = New System.Drawing.Point(491, 19)
        Me.CbBxP69_veriflame.Name = "CbBxP69_veriflame"
        Me.CbBxP69_veriflame.Size = New System.Drawing.Size(289, 21)
        Me.CbBxP69_veriflame.TabIndex = 95
        Me.CbBxP69_veriflame.Visible = False
        '
        'Lbl73
        '
        Me.Lbl73.AutoSize = True
        Me.Lbl73.Location = New System.Drawing.Point(6, 130)
        Me.Lbl73.Name = "Lbl73"
        Me.Lbl73.Size = New System.Drawing.Size(26, 13)
        Me.Lbl73.TabIndex = 94
        Me.Lbl73.Text = "P73"
        '
        'Lbl72
        '
        Me.Lbl72.AutoSize = True
        Me.Lbl72.Location = New System.Drawing.Point(6, 103)
        Me.Lbl72.Name = "Lbl72"
        Me.Lbl72.Size = New System.Drawing.Size(26, 13)
        Me.Lbl72.TabIndex = 91
        Me.Lbl72.Text = "P72"
        '
        'Lbl71
        '
        Me.Lbl71.AutoSize = True
        Me.Lbl71.Location = New System.Drawing.Point(6, 76)
        Me.Lbl71.Name = "Lbl71"
        Me.Lbl71.Size = New System.Drawing.Size(26, 13)
        Me.Lbl71.TabIndex = 90
        Me.Lbl71.Text = "P71"
        '
        'Lbl70
        '
        Me.Lbl70.AutoSize = True
        Me.Lbl70.Location = New System.Drawing.Point(6, 49)
        Me.Lbl70.Name = "Lbl70"
        Me.Lbl70.Size = New System.Drawing.Size(26, 13)
        Me.Lbl70.TabIndex = 89
        Me.Lbl70.Text = "P70"
        '
        'Lbl69
        '
        Me.Lbl69.AutoSize = True
        Me.Lbl69.Location = New System.Drawing.Point(6, 22)
        Me.Lbl69.Name = "Lbl69"
        Me.Lbl69.Size = New System.Drawing.Size(26, 13)
        Me.Lbl69.TabIndex = 88
        Me.Lbl69.Text = "P69"
        '
        'CbbxP69
        '
        Me.CbbxP69.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbbxP69.FormattingEnabled = True
        Me.CbbxP69.Items.AddRange(New Object() {"(0) Aus", "(8) UND mit Not-Halt (Kl. 46)", "(9) UND mit Luft min. (Kl. 47)", "(10) UND mit Luftströmung (Kl. 48)", "(11) UND mit Gas max. (Kl. 50)", "(12) UND mit Gas min. (Kl. 49)", "(13) Rückmeldung maximale Leistung IC 40/RBW"})
        Me.CbbxP69.Location = New System.Drawing.Point(46, 19)
        Me.CbbxP69.Name = "CbbxP69"
        Me.CbbxP69.Size = New System.Drawing.Size(289, 21)
        Me.CbbxP69.TabIndex = 0
        '
        'LblP69
        '
        Me.LblP69.AutoSize = True
        Me.LblP69.Location = New System.Drawing.Point(358, 27)
        Me.LblP69.Name = "LblP69"
        Me.LblP69.Size = New System.Drawing.Size(103, 13)
        Me.LblP69.TabIndex = 59
        Me.LblP69.Text = "Funktion Klemme 51"
        '
        'CbbxP70
        '
        Me.CbbxP70.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbbxP70.FormattingEnabled = True
        Me.CbbxP70.Items.AddRange(New Object() {"(0) Aus", "(8) UND mit Not-Halt (Kl. 46)", "(9) UND mit Luft min. (Kl. 47)", "(10) UND mit Luftströmung (Kl. 48)", "(11) UND mit Gas max. (Kl. 50)", "(12) UND mit Gas min. (Kl. 49)"})
        Me.CbbxP70.Location = New System.Drawing.Point(46, 46)
        Me.CbbxP70.Name = "CbbxP70"
        Me.CbbxP70.Size = New System.Drawing.Size(289, 21)
        Me.CbbxP70.TabIndex = 1
        '
        'LblP70
        '
        Me.LblP70.AutoSize = True
        Me.LblP70.Location = New System.Drawing.Point(358, 54)
        Me.LblP70.Name = "LblP70"
        Me.LblP70.Size = New System.Drawing.Size(103, 13)
        Me.LblP70.TabIndex = 61
        Me.LblP70.Text = "Funktion Klemme 65"
        '
        'CbbxP71
        '
        Me.CbbxP71.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbbxP71.FormattingEnabled = True
        Me.CbbxP71.Items.AddRange(New Object() {"(0) Aus", "(8) UND mit Not-Halt (Kl. 46)", "(9) UND mit Luft min. (Kl. 47)", "(10) UND mit Luftströmung (Kl. 48)", "(11) UND mit Gas max. (Kl. 50)", "(12) UND mit Gas min. (Kl. 49)"})
        Me.CbbxP71.Location = New System.Drawing.Point(46, 73)
        Me.CbbxP71.Name = "CbbxP71"
        Me.CbbxP71.Size = New System.Drawing.Size(289, 21)
        Me.CbbxP71.TabIndex = 2
        '
        'LblP71
        '
        Me.LblP71.AutoSize = True
        Me.LblP71.Location = New System.Drawing.Point(358, 81)
        Me.LblP71.Name = "LblP71"
        Me.LblP71.Size = New System.Drawing.Size(103, 13)
        Me.LblP71.TabIndex = 63
        Me.LblP71.Text = "Funktion Klemme 66"
        '
        'CbbxP72
        '
        Me.CbbxP72.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbbxP72.FormattingEnabled = True
        Me.CbbxP72.Items.AddRange(New Object() {"(0) Aus", "(8) UND mit Not-Halt (Kl. 46)", "(9) UND mit Luft min. (Kl. 47)", "(10) UND mit Luftströmung (Kl. 48)", "(11) UND mit Gas max. (Kl. 50)", "(12) UND mit Gas min. (Kl. 49)"})
        Me.CbbxP72.Location = New System.Drawing.Point(46, 100)
        Me.CbbxP72.Name = "CbbxP72"
        Me.CbbxP72.Size = New System.Drawing.Size(289, 21)
        Me.CbbxP72.TabIndex = 3
        '
        'LblP72
        '
        Me.LblP72.AutoSize = True
        Me.LblP72.Location = New System.Drawing.Point(358, 108)
        Me.LblP72.Name = "LblP72"
        Me.LblP72.Size = New System.Drawing.Size(103, 13)
        Me.LblP72.TabIndex = 65
        Me.LblP72.Text = "Funktion Klemme 67"
        '
        'CbbxP73
        '
        Me.CbbxP73.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbbxP73.FormattingEnabled = True
        Me.CbbxP73.Items.AddRange(New Object() {"(0) Aus", "(8) UND mit Not-Halt (Kl. 46)", "(9) UND mit Luft min. (Kl. 47)", "(10) UND mit Luftströmung (Kl. 48)", "(11) UND mit Gas max. (Kl. 50)", "(12) UND mit Gas min. (Kl. 49)"})
        Me.CbbxP73.Location = New System.Drawing.Point(46, 127)
        Me.CbbxP73.Name = "CbbxP73"
        Me.CbbxP73.Size = New System.Drawing.Size(289, 21)
        Me.CbbxP73.TabIndex = 4
        '
        'LblP73
        '
        Me.LblP73.AutoSize = True
        Me.LblP73.Location = New System.Drawing.Point(358, 135)
        Me.LblP73.Name = "LblP73"
        Me.LblP73.Size = New System.Drawing.Size(103, 13)
        Me.LblP73.TabIndex = 67
        Me.LblP73.Text = "Funktion Klemme 68"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Lbl67)
        Me.GroupBox2.Controls.Add(Me.LblP67)
        Me.GroupBox2.Controls.Add(Me.CbbxP67)
        Me.GroupBox2.Location = New System.Drawing.Point(3, 115)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(838, 69)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Handbetrieb"
        '
        'Lbl67
        '
        Me.Lbl67.AutoSize = True
        Me.Lbl67.Location = New System.Drawing.Point(6, 22)
        Me.Lbl67.Name = "Lbl67"
        Me.Lbl67.Size = New System.Drawing.Size(26, 13)
        Me.Lbl67.TabIndex = 94
        Me.Lbl67.Text = "P67"
        '
        'LblP67
        '
        Me.LblP67.AutoSize = True
        Me.LblP67.Location = New System.Drawing.Point(358, 27)
        Me.LblP67.Name = "LblP67"
        Me.LblP67.Size = New System.Drawing.Size(133, 13)
        Me.LblP67.TabIndex = 59
        Me.LblP67.Text = "Betriebsdauer Handbetrieb"
        '
        'CbbxP67
        '
        Me.CbbxP67.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbbxP67.FormattingEnabled = True
        Me.CbbxP67.Items.AddRange(New Object() {"(0) Unbegrenzt", "(1) 5 Minuten"})
        Me.CbbxP67.Location = New System.Drawing.Point(46, 19)
        Me.CbbxP67.Name = "CbbxP67"
        Me.CbbxP67.Size = New System.Drawing.Size(289, 21)
        Me.CbbxP67.TabIndex = 0
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Lbl63)
        Me.GroupBox1.Controls.Add(Me.Lbl62)
        Me.GroupBox1.Controls.Add(Me.Lbl61)
        Me.GroupBox1.Controls.Add(Me.TxtBxP61)
        Me.GroupBox1.Controls.Add(Me.LblP61)
        Me.GroupBox1.Controls.Add(Me.TxtBxP63)
        Me.GroupBox1.Controls.Add(Me.LblP63)
        Me.GroupBox1.Controls.Add(Me.TxtBxP62)
        Me.GroupBox1.Controls.Add(Me.LblP62)
        Me.GroupBox1.Location = New System.Drawing.Point(3, 6)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(838, 103)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Betriebsverhalten"
        '
        'Lbl63
        '
        Me.Lbl63.AutoSize = True
        Me.Lbl63.Location = New System.Drawing.Point(6, 76)
        Me.Lbl63.Name = "Lbl63"
        Me.Lbl63.Size = New System.Drawing.Size(26, 13)
        Me.Lbl63.TabIndex = 93
        Me.Lbl63.Text = "P63"
        '
        'Lbl62
        '
        Me.Lbl62.AutoSize = True
        Me.Lbl62.Location = New System.Drawing.Point(6, 49)
        Me.Lbl62.Name = "Lbl62"
        Me.Lbl62.Size = New System.Drawing.Size(26, 13)
        Me.Lbl62.TabIndex = 92
        Me.Lbl62.Text = "P62"
        '
        'Lbl61
        '
        Me.Lbl61.AutoSize = True
        Me.Lbl61.Location = New System.Drawing.Point(6, 22)
        Me.Lbl61.Name = "Lbl61"
        Me.Lbl61.Size = New System.Drawing.Size(26, 13)
        Me.Lbl61.TabIndex = 91
        Me.Lbl61.Text = "P61"
        '
        'TxtBxP61
        '
        Me.TxtBxP61.Location = New System.Drawing.Point(235, 22)
        Me.TxtBxP61.Name = "TxtBxP61"
        Me.TxtBxP61.Size = New System.Drawing.Size(100, 20)
        Me.TxtBxP61.TabIndex = 0
        '
        'LblP61
        '
        Me.LblP61.AutoSize = True
        Me.LblP61.Location = New System.Drawing.Point(358, 26)
        Me.LblP61.Name = "LblP61"
        Me.LblP61.Size = New System.Drawing.Size(122, 13)
        Me.LblP61.TabIndex = 83
        Me.LblP61.Text = "s Mnimale Betriebsdauer"
        '
        'TxtBxP63
        '
        Me.TxtBxP63.Location = New System.Drawing.Point(235, 75)
        Me.TxtBxP63.Name = "TxtBxP63"
        Me.TxtBxP63.Size = New System.Drawing.Size(100, 20)
        Me.TxtBxP63.TabIndex = 2
        '
        'LblP63
        '
        Me.LblP63.AutoSize = True
        Me.LblP63.Location = New System.Drawing.Point(358, 79)
        Me.LblP63.Name = "LblP63"
        Me.LblP63.Size = New System.Drawing.Size(138, 13)
        Me.LblP63.TabIndex = 82
        Me.LblP63.Text = "s Einschaltverzögerungszeit"
        '
        'TxtBxP62
        '
        Me.TxtBxP62.Location = New System.Drawing.Point(235, 49)
        Me.TxtBxP62.Name = "TxtBxP62"
        Me.TxtBxP62.Size = New System.Drawing.Size(100, 20)
        Me.TxtBxP62.TabIndex = 1
        '
        'LblP62
        '
        Me.LblP62.AutoSize = True
        Me.LblP62.Location = New System.Drawing.Point(358, 53)
        Me.LblP62.Name = "LblP62"
        Me.LblP62.Size = New System.Drawing.Size(111, 13)
        Me.LblP62.TabIndex = 81
        Me.LblP62.Text = "s Minimale Pausenzeit"
        '
        'TbPgExtras
        '
        Me.TbPgExtras.Controls.Add(Me.GrpBxBCS3)
        Me.TbPgExtras.Controls.Add(Me.GroupBox15)
        Me.TbPgExtras.Controls.Add(Me.GrpBxHWParas)
        Me.TbPgExtras.Controls.Add(Me.GrpBxPassword)
        Me.TbPgExtras.Location = New System.Drawing.Point(4, 22)
        Me.TbPgExtras.Name = "TbPgExtras"
        Me.TbPgExtras.Size = New System.Drawing.Size(845, 535)
        Me.TbPgExtras.TabIndex = 5
        Me.TbPgExtras.Text = "Extras"
        Me.TbPgExtras.UseVisualStyleBackColor = True
        '
        'GrpBxBCS3
        '
        Me.GrpBxBCS3.Controls.Add(Me.BtnLoadBCS3)
        Me.GrpBxBCS3.Location = New System.Drawing.Point(434, 135)
        Me.GrpBxBCS3.Name = "GrpBxBCS3"
        Me.GrpBxBCS3.Size = New System.Drawing.Size(370, 71)
        Me.GrpBxBCS3.TabIndex = 6
        Me.GrpBxBCS3.TabStop = False
        Me.GrpBxBCS3.Text = "PrideTo3x Epk-file"
        Me.GrpBxBCS3.Visible = False
        '
        'BtnLoadBCS3
        '
        Me.BtnLoadBCS3.Location = New System.Drawing.Point(17, 26)
        Me.BtnLoadBCS3.Name = "BtnLoadBCS3"
        Me.BtnLoadBCS3.Size = New System.Drawing.Size(100, 23)
        Me.BtnLoadBCS3.TabIndex = 0
        Me.BtnLoadBCS3.Text = "Load"
        Me.BtnLoadBCS3.UseVisualStyleBackColor = True
        '
        'GroupBox15
        '
        Me.GroupBox15.Controls.Add(Me.BtnWriteKdName)
        Me.GroupBox15.Controls.Add(Me.BtnReadKdName)
        Me.GroupBox15.Controls.Add(Me.LblKundenName)
        Me.GroupBox15.Controls.Add(Me.TxtBxKundenName)
        Me.GroupBox15.Location = New System.Drawing.Point(72, 364)
        Me.GroupBox15.Name = "GroupBox15"
        Me.GroupBox15.Size = New System.Drawing.Size(371, 168)
        Me.GroupBox15.TabIndex = 5
        Me.GroupBox15.TabStop = False
        Me.GroupBox15.Text = "GroupBox15"
        Me.GroupBox15.Visible = False
        '
        'BtnWriteKdName
        '
        Me.BtnWriteKdName.Location = New System.Drawing.Point(149, 93)
        Me.BtnWriteKdName.Name = "BtnWriteKdName"
        Me.BtnWriteKdName.Size = New System.Drawing.Size(120, 23)
        Me.BtnWriteKdName.TabIndex = 5
        Me.BtnWriteKdName.Text = "Eintragen"
        Me.BtnWriteKdName.UseVisualStyleBackColor = True
        '
        'BtnReadKdName
        '
        Me.BtnReadKdName.Location = New System.Drawing.Point(13, 93)
        Me.BtnReadKdName.Name = "BtnReadKdName"
        Me.BtnReadKdName.Size = New System.Drawing.Size(120, 23)
        Me.BtnReadKdName.TabIndex = 3
        Me.BtnReadKdName.Text = "Auslesen"
        Me.BtnReadKdName.UseVisualStyleBackColor = True
        '
        'LblKundenName
        '
        Me.LblKundenName.AutoSize = True
        Me.LblKundenName.Location = New System.Drawing.Point(10, 22)
        Me.LblKundenName.Name = "LblKundenName"
        Me.LblKundenName.Size = New System.Drawing.Size(188, 13)
        Me.LblKundenName.TabIndex = 4
        Me.LblKundenName.Text = "Gerätebezeichnung (max. 20 Zeichen)"
        '
        'TxtBxKundenName
        '
        Me.TxtBxKundenName.Location = New System.Drawing.Point(13, 47)
        Me.TxtBxKundenName.MaxLength = 20
        Me.TxtBxKundenName.Name = "TxtBxKundenName"
        Me.TxtBxKundenName.Size = New System.Drawing.Size(223, 20)
        Me.TxtBxKundenName.TabIndex = 6
        '
        'GrpBxHWParas
        '
        Me.GrpBxHWParas.Controls.Add(Me.BtnWriteHWParas)
        Me.GrpBxHWParas.Controls.Add(Me.LblFw)
        Me.GrpBxHWParas.Controls.Add(Me.CbBxFW)
        Me.GrpBxHWParas.Controls.Add(Me.BtnHWConfig)
        Me.GrpBxHWParas.Controls.Add(Me.LblHWParasStr)
        Me.GrpBxHWParas.Controls.Add(Me.BtnReadHWParas)
        Me.GrpBxHWParas.Controls.Add(Me.ChkBxHWPara7)
        Me.GrpBxHWParas.Controls.Add(Me.LblHWPara6)
        Me.GrpBxHWParas.Controls.Add(Me.CbBxHWPara6)
        Me.GrpBxHWParas.Controls.Add(Me.LblHWPara5)
        Me.GrpBxHWParas.Controls.Add(Me.CbBxHWPara5)
        Me.GrpBxHWParas.Controls.Add(Me.LblHWPara4)
        Me.GrpBxHWParas.Controls.Add(Me.CbBxHWPara4)
        Me.GrpBxHWParas.Controls.Add(Me.LblHWPara3)
        Me.GrpBxHWParas.Controls.Add(Me.CbBxHWPara3)
        Me.GrpBxHWParas.Controls.Add(Me.LblHWPara2)
        Me.GrpBxHWParas.Controls.Add(Me.CbBxHWPara2)
        Me.GrpBxHWParas.Controls.Add(Me.LblHWPara1)
        Me.GrpBxHWParas.Controls.Add(Me.TxtBxHWPara1)
        Me.GrpBxHWParas.Location = New System.Drawing.Point(3, 6)
        Me.GrpBxHWParas.Name = "GrpBxHWParas"
        Me.GrpBxHWParas.Size = New System.Drawing.Size(370, 292)
        Me.GrpBxHWParas.TabIndex = 3
        Me.GrpBxHWParas.TabStop = False
        Me.GrpBxHWParas.Text = "Hardware"
        '
        'BtnWriteHWParas
        '
        Me.BtnWriteHWParas.Location = New System.Drawing.Point(250, 216)
        Me.BtnWriteHWParas.Name = "BtnWriteHWParas"
        Me.BtnWriteHWParas.Size = New System.Drawing.Size(114, 25)
        Me.BtnWriteHWParas.TabIndex = 26
        Me.BtnWriteHWParas.Text = "Eintragen"
        Me.BtnWriteHWParas.UseVisualStyleBackColor = True
        '
        'LblFw
        '
        Me.LblFw.AutoSize = True
        Me.LblFw.Location = New System.Drawing.Point(200, 222)
        Me.LblFw.Name = "LblFw"
        Me.LblFw.Size = New System.Drawing.Size(49, 13)
        Me.LblFw.TabIndex = 21
        Me.LblFw.Text = "Firmware"
        Me.LblFw.Visible = False
        '
        'CbBxFW
        '
        Me.CbBxFW.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbBxFW.FormattingEnabled = True
        Me.CbBxFW.Items.AddRange(New Object() {"Fw 01 xx"})
        Me.CbBxFW.Location = New System.Drawing.Point(15, 219)
        Me.CbBxFW.Name = "CbBxFW"
        Me.CbBxFW.Size = New System.Drawing.Size(163, 21)
        Me.CbBxFW.TabIndex = 20
        Me.CbBxFW.Visible = False
        '
        'BtnHWConfig
        '
        Me.BtnHWConfig.Location = New System.Drawing.Point(250, 248)
        Me.BtnHWConfig.Name = "BtnHWConfig"
        Me.BtnHWConfig.Size = New System.Drawing.Size(114, 25)
        Me.BtnHWConfig.TabIndex = 19
        Me.BtnHWConfig.Text = "Übernehmen"
        Me.BtnHWConfig.UseVisualStyleBackColor = True
        Me.BtnHWConfig.Visible = False
        '
        'LblHWParasStr
        '
        Me.LblHWParasStr.AutoSize = True
        Me.LblHWParasStr.Location = New System.Drawing.Point(15, 14)
        Me.LblHWParasStr.Name = "LblHWParasStr"
        Me.LblHWParasStr.Size = New System.Drawing.Size(80, 13)
        Me.LblHWParasStr.TabIndex = 15
        Me.LblHWParasStr.Text = "LblHWParasStr"
        '
        'BtnReadHWParas
        '
        Me.BtnReadHWParas.Location = New System.Drawing.Point(15, 248)
        Me.BtnReadHWParas.Name = "BtnReadHWParas"
        Me.BtnReadHWParas.Size = New System.Drawing.Size(114, 25)
        Me.BtnReadHWParas.TabIndex = 7
        Me.BtnReadHWParas.Text = "Auslesen"
        Me.BtnReadHWParas.UseVisualStyleBackColor = True
        '
        'ChkBxHWPara7
        '
        Me.ChkBxHWPara7.AutoSize = True
        Me.ChkBxHWPara7.Enabled = False
        Me.ChkBxHWPara7.Location = New System.Drawing.Point(15, 196)
        Me.ChkBxHWPara7.Name = "ChkBxHWPara7"
        Me.ChkBxHWPara7.Size = New System.Drawing.Size(157, 17)
        Me.ChkBxHWPara7.TabIndex = 6
        Me.ChkBxHWPara7.Text = "Kundenspezifische Variante"
        Me.ChkBxHWPara7.UseVisualStyleBackColor = True
        '
        'LblHWPara6
        '
        Me.LblHWPara6.AutoSize = True
        Me.LblHWPara6.Location = New System.Drawing.Point(200, 171)
        Me.LblHWPara6.Name = "LblHWPara6"
        Me.LblHWPara6.Size = New System.Drawing.Size(96, 13)
        Me.LblHWPara6.TabIndex = 11
        Me.LblHWPara6.Text = "Flammenverstärker"
        '
        'CbBxHWPara6
        '
        Me.CbBxHWPara6.Enabled = False
        Me.CbBxHWPara6.FormattingEnabled = True
        Me.CbBxHWPara6.Items.AddRange(New Object() {"U0: Ionisation,UV,Gas", "U1: ÖL"})
        Me.CbBxHWPara6.Location = New System.Drawing.Point(15, 168)
        Me.CbBxHWPara6.Name = "CbBxHWPara6"
        Me.CbBxHWPara6.Size = New System.Drawing.Size(163, 21)
        Me.CbBxHWPara6.TabIndex = 5
        '
        'LblHWPara5
        '
        Me.LblHWPara5.AutoSize = True
        Me.LblHWPara5.Location = New System.Drawing.Point(200, 144)
        Me.LblHWPara5.Name = "LblHWPara5"
        Me.LblHWPara5.Size = New System.Drawing.Size(93, 13)
        Me.LblHWPara5.TabIndex = 9
        Me.LblHWPara5.Text = "Leistungsregelung"
        '
        'CbBxHWPara5
        '
        Me.CbBxHWPara5.Enabled = False
        Me.CbBxHWPara5.FormattingEnabled = True
        Me.CbBxHWPara5.Items.AddRange(New Object() {"F0: Stufig (ohne Klappensteuerung)", "F1: Modulierend mit IC-Schnittstelle", "F2: Modulierend mit RBW-Schnittstelle"})
        Me.CbBxHWPara5.Location = New System.Drawing.Point(15, 141)
        Me.CbBxHWPara5.Name = "CbBxHWPara5"
        Me.CbBxHWPara5.Size = New System.Drawing.Size(163, 21)
        Me.CbBxHWPara5.TabIndex = 4
        '
        'LblHWPara4
        '
        Me.LblHWPara4.AutoSize = True
        Me.LblHWPara4.Location = New System.Drawing.Point(200, 117)
        Me.LblHWPara4.Name = "LblHWPara4"
        Me.LblHWPara4.Size = New System.Drawing.Size(94, 13)
        Me.LblHWPara4.TabIndex = 7
        Me.LblHWPara4.Text = "Dichtheitskontrolle"
        '
        'CbBxHWPara4
        '
        Me.CbBxHWPara4.Enabled = False
        Me.CbBxHWPara4.FormattingEnabled = True
        Me.CbBxHWPara4.Items.AddRange(New Object() {"C0: ohne", "C1: TC oder POC"})
        Me.CbBxHWPara4.Location = New System.Drawing.Point(15, 114)
        Me.CbBxHWPara4.Name = "CbBxHWPara4"
        Me.CbBxHWPara4.Size = New System.Drawing.Size(163, 21)
        Me.CbBxHWPara4.TabIndex = 3
        '
        'LblHWPara3
        '
        Me.LblHWPara3.AutoSize = True
        Me.LblHWPara3.Location = New System.Drawing.Point(200, 91)
        Me.LblHWPara3.Name = "LblHWPara3"
        Me.LblHWPara3.Size = New System.Drawing.Size(76, 13)
        Me.LblHWPara3.TabIndex = 5
        Me.LblHWPara3.Text = "Netzspannung"
        '
        'CbBxHWPara3
        '
        Me.CbBxHWPara3.Enabled = False
        Me.CbBxHWPara3.FormattingEnabled = True
        Me.CbBxHWPara3.Items.AddRange(New Object() {"P: 100VAC/50/60Hz", "Q: 120VAC/50/60Hz", "Y: 200VAC/50/60Hz", "W: 230VAC/50/60Hz"})
        Me.CbBxHWPara3.Location = New System.Drawing.Point(15, 87)
        Me.CbBxHWPara3.Name = "CbBxHWPara3"
        Me.CbBxHWPara3.Size = New System.Drawing.Size(163, 21)
        Me.CbBxHWPara3.TabIndex = 2
        '
        'LblHWPara2
        '
        Me.LblHWPara2.AutoSize = True
        Me.LblHWPara2.Location = New System.Drawing.Point(200, 63)
        Me.LblHWPara2.Name = "LblHWPara2"
        Me.LblHWPara2.Size = New System.Drawing.Size(32, 13)
        Me.LblHWPara2.TabIndex = 3
        Me.LblHWPara2.Text = "Norm"
        '
        'CbBxHWPara2
        '
        Me.CbBxHWPara2.Enabled = False
        Me.CbBxHWPara2.FormattingEnabled = True
        Me.CbBxHWPara2.Items.AddRange(New Object() {"ohne", "E0: EU", "T0: EU,FM", "T1: EU,CSA,FM", "T2: EU,UL,FM,CSA"})
        Me.CbBxHWPara2.Location = New System.Drawing.Point(15, 60)
        Me.CbBxHWPara2.Name = "CbBxHWPara2"
        Me.CbBxHWPara2.Size = New System.Drawing.Size(163, 21)
        Me.CbBxHWPara2.TabIndex = 1
        '
        'LblHWPara1
        '
        Me.LblHWPara1.AutoSize = True
        Me.LblHWPara1.Location = New System.Drawing.Point(200, 36)
        Me.LblHWPara1.Name = "LblHWPara1"
        Me.LblHWPara1.Size = New System.Drawing.Size(92, 13)
        Me.LblHWPara1.TabIndex = 1
        Me.LblHWPara1.Text = "Geräteausführung"
        '
        'TxtBxHWPara1
        '
        Me.TxtBxHWPara1.Enabled = False
        Me.TxtBxHWPara1.Location = New System.Drawing.Point(15, 33)
        Me.TxtBxHWPara1.Name = "TxtBxHWPara1"
        Me.TxtBxHWPara1.Size = New System.Drawing.Size(163, 20)
        Me.TxtBxHWPara1.TabIndex = 0
        '
        'GrpBxPassword
        '
        Me.GrpBxPassword.Controls.Add(Me.LblNewPIN2)
        Me.GrpBxPassword.Controls.Add(Me.LblNewPIN)
        Me.GrpBxPassword.Controls.Add(Me.LblPIN)
        Me.GrpBxPassword.Controls.Add(Me.TxtBxNewPIN2)
        Me.GrpBxPassword.Controls.Add(Me.TxtBxNewPIN)
        Me.GrpBxPassword.Controls.Add(Me.TxtBxPIN)
        Me.GrpBxPassword.Controls.Add(Me.BtnChangePIN)
        Me.GrpBxPassword.Location = New System.Drawing.Point(434, 6)
        Me.GrpBxPassword.Name = "GrpBxPassword"
        Me.GrpBxPassword.Size = New System.Drawing.Size(370, 117)
        Me.GrpBxPassword.TabIndex = 4
        Me.GrpBxPassword.TabStop = False
        Me.GrpBxPassword.Text = "PIN ändern"
        '
        'LblNewPIN2
        '
        Me.LblNewPIN2.AutoSize = True
        Me.LblNewPIN2.Location = New System.Drawing.Point(145, 48)
        Me.LblNewPIN2.Name = "LblNewPIN2"
        Me.LblNewPIN2.Size = New System.Drawing.Size(94, 13)
        Me.LblNewPIN2.TabIndex = 6
        Me.LblNewPIN2.Text = "PIN-Wiederholung"
        '
        'LblNewPIN
        '
        Me.LblNewPIN.AutoSize = True
        Me.LblNewPIN.Location = New System.Drawing.Point(145, 22)
        Me.LblNewPIN.Name = "LblNewPIN"
        Me.LblNewPIN.Size = New System.Drawing.Size(54, 13)
        Me.LblNewPIN.TabIndex = 5
        Me.LblNewPIN.Text = "Neue PIN"
        '
        'LblPIN
        '
        Me.LblPIN.AutoSize = True
        Me.LblPIN.Location = New System.Drawing.Point(288, 84)
        Me.LblPIN.Name = "LblPIN"
        Me.LblPIN.Size = New System.Drawing.Size(25, 13)
        Me.LblPIN.TabIndex = 4
        Me.LblPIN.Text = "PIN"
        Me.LblPIN.Visible = False
        '
        'TxtBxNewPIN2
        '
        Me.TxtBxNewPIN2.Location = New System.Drawing.Point(15, 45)
        Me.TxtBxNewPIN2.MaxLength = 4
        Me.TxtBxNewPIN2.Name = "TxtBxNewPIN2"
        Me.TxtBxNewPIN2.PasswordChar = "*"c
        Me.TxtBxNewPIN2.Size = New System.Drawing.Size(100, 20)
        Me.TxtBxNewPIN2.TabIndex = 1
        Me.TxtBxNewPIN2.UseSystemPasswordChar = True
        '
        'TxtBxNewPIN
        '
        Me.TxtBxNewPIN.Location = New System.Drawing.Point(15, 19)
        Me.TxtBxNewPIN.MaxLength = 4
        Me.TxtBxNewPIN.Name = "TxtBxNewPIN"
        Me.TxtBxNewPIN.PasswordChar = "*"c
        Me.TxtBxNewPIN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtBxNewPIN.Size = New System.Drawing.Size(100, 20)
        Me.TxtBxNewPIN.TabIndex = 0
        Me.TxtBxNewPIN.UseSystemPasswordChar = True
        '
        'TxtBxPIN
        '
        Me.TxtBxPIN.Location = New System.Drawing.Point(158, 81)
        Me.TxtBxPIN.MaxLength = 4
        Me.TxtBxPIN.Name = "TxtBxPIN"
        Me.TxtBxPIN.PasswordChar = "*"c
        Me.TxtBxPIN.Size = New System.Drawing.Size(100, 20)
        Me.TxtBxPIN.TabIndex = 1
        Me.TxtBxPIN.UseSystemPasswordChar = True
        Me.TxtBxPIN.Visible = False
        '
        'BtnChangePIN
        '
        Me.BtnChangePIN.Location = New System.Drawing.Point(15, 81)
        Me.BtnChangePIN.Name = "BtnChangePIN"
        Me.BtnChangePIN.Size = New System.Drawing.Size(100, 23)
        Me.BtnChangePIN.TabIndex = 2
        Me.BtnChangePIN.Text = "OK"
        Me.BtnChangePIN.UseVisualStyleBackColor = True
        '
        'TbPgBusmodul
        '
        Me.TbPgBusmodul.Controls.Add(Me.Label49)
        Me.TbPgBusmodul.Controls.Add(Me.TxtBxCodierschalter)
        Me.TbPgBusmodul.Controls.Add(Me.Label16)
        Me.TbPgBusmodul.Controls.Add(Me.TxtBxNetworkname)
        Me.TbPgBusmodul.Location = New System.Drawing.Point(4, 22)
        Me.TbPgBusmodul.Name = "TbPgBusmodul"
        Me.TbPgBusmodul.Padding = New System.Windows.Forms.Padding(3)
        Me.TbPgBusmodul.Size = New System.Drawing.Size(845, 535)
        Me.TbPgBusmodul.TabIndex = 6
        Me.TbPgBusmodul.Text = "Busmodul"
        Me.TbPgBusmodul.UseVisualStyleBackColor = True
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Location = New System.Drawing.Point(15, 71)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(74, 13)
        Me.Label49.TabIndex = 5
        Me.Label49.Text = "Codierschalter"
        '
        'TxtBxCodierschalter
        '
        Me.TxtBxCodierschalter.Location = New System.Drawing.Point(18, 96)
        Me.TxtBxCodierschalter.MaxLength = 20
        Me.TxtBxCodierschalter.Name = "TxtBxCodierschalter"
        Me.TxtBxCodierschalter.ReadOnly = True
        Me.TxtBxCodierschalter.Size = New System.Drawing.Size(99, 20)
        Me.TxtBxCodierschalter.TabIndex = 6
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(15, 13)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(78, 13)
        Me.Label16.TabIndex = 3
        Me.Label16.Text = "Netzwerkname"
        '
        'TxtBxNetworkname
        '
        Me.TxtBxNetworkname.Location = New System.Drawing.Point(18, 38)
        Me.TxtBxNetworkname.MaxLength = 20
        Me.TxtBxNetworkname.Name = "TxtBxNetworkname"
        Me.TxtBxNetworkname.ReadOnly = True
        Me.TxtBxNetworkname.Size = New System.Drawing.Size(490, 20)
        Me.TxtBxNetworkname.TabIndex = 4
        '
        'ProcessValues
        '
        Me.ProcessValues.Controls.Add(Me.LblRestlaufzeit)
        Me.ProcessValues.Controls.Add(Me.TxtBxRestlaufzeit)
        Me.ProcessValues.Controls.Add(Me.RTBxAnzeige)
        Me.ProcessValues.Controls.Add(Me.TxtBxFlammenstrom)
        Me.ProcessValues.Controls.Add(Me.TxtBxProcessP73)
        Me.ProcessValues.Controls.Add(Me.TxtBxProcessP72)
        Me.ProcessValues.Controls.Add(Me.TxtBxProcessP71)
        Me.ProcessValues.Controls.Add(Me.TxtBxProcessP70)
        Me.ProcessValues.Controls.Add(Me.TxtBxProcessP69)
        Me.ProcessValues.Controls.Add(Me.PictureBox2)
        Me.ProcessValues.Controls.Add(Me.GrpBxHB)
        Me.ProcessValues.Controls.Add(Me.GrpBxProcess)
        Me.ProcessValues.Controls.Add(Me.TxtBxBetriebsStatus)
        Me.ProcessValues.Controls.Add(Me.TxtBxFCode)
        Me.ProcessValues.Controls.Add(Me.TxtBxWCode)
        Me.ProcessValues.Controls.Add(Me.TxtBxGeraeteStatus)
        Me.ProcessValues.Controls.Add(Me.PictureBox1)
        Me.ProcessValues.Location = New System.Drawing.Point(4, 22)
        Me.ProcessValues.Name = "ProcessValues"
        Me.ProcessValues.Padding = New System.Windows.Forms.Padding(3)
        Me.ProcessValues.Size = New System.Drawing.Size(859, 648)
        Me.ProcessValues.TabIndex = 0
        Me.ProcessValues.Text = "Prozesswerte"
        Me.ProcessValues.UseVisualStyleBackColor = True
        '
        'LblRestlaufzeit
        '
        Me.LblRestlaufzeit.AutoSize = True
        Me.LblRestlaufzeit.Location = New System.Drawing.Point(354, 322)
        Me.LblRestlaufzeit.Name = "LblRestlaufzeit"
        Me.LblRestlaufzeit.Size = New System.Drawing.Size(76, 13)
        Me.LblRestlaufzeit.TabIndex = 34
        Me.LblRestlaufzeit.Text = "[s] Restlaufzeit"
        '
        'TxtBxRestlaufzeit
        '
        Me.TxtBxRestlaufzeit.BackColor = System.Drawing.SystemColors.Window
        Me.TxtBxRestlaufzeit.Location = New System.Drawing.Point(281, 319)
        Me.TxtBxRestlaufzeit.Name = "TxtBxRestlaufzeit"
        Me.TxtBxRestlaufzeit.ReadOnly = True
        Me.TxtBxRestlaufzeit.Size = New System.Drawing.Size(63, 20)
        Me.TxtBxRestlaufzeit.TabIndex = 30
        '
        'RTBxAnzeige
        '
        Me.RTBxAnzeige.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.RTBxAnzeige.BackColor = System.Drawing.SystemColors.Window
        Me.RTBxAnzeige.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.RTBxAnzeige.Cursor = System.Windows.Forms.Cursors.Default
        Me.RTBxAnzeige.Font = New System.Drawing.Font("Arial", 33.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.RTBxAnzeige.ForeColor = System.Drawing.Color.Black
        Me.RTBxAnzeige.Location = New System.Drawing.Point(515, 203)
        Me.RTBxAnzeige.MaxLength = 2
        Me.RTBxAnzeige.Multiline = False
        Me.RTBxAnzeige.Name = "RTBxAnzeige"
        Me.RTBxAnzeige.ReadOnly = True
        Me.RTBxAnzeige.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RTBxAnzeige.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.RTBxAnzeige.Size = New System.Drawing.Size(60, 43)
        Me.RTBxAnzeige.TabIndex = 29
        Me.RTBxAnzeige.TabStop = False
        Me.RTBxAnzeige.Text = "88"
        Me.RTBxAnzeige.WordWrap = False
        '
        'TxtBxFlammenstrom
        '
        Me.TxtBxFlammenstrom.BackColor = System.Drawing.SystemColors.Window
        Me.TxtBxFlammenstrom.Location = New System.Drawing.Point(357, 72)
        Me.TxtBxFlammenstrom.Name = "TxtBxFlammenstrom"
        Me.TxtBxFlammenstrom.ReadOnly = True
        Me.TxtBxFlammenstrom.Size = New System.Drawing.Size(99, 20)
        Me.TxtBxFlammenstrom.TabIndex = 27
        Me.TxtBxFlammenstrom.TabStop = False
        '
        'TxtBxProcessP73
        '
        Me.TxtBxProcessP73.BackColor = System.Drawing.SystemColors.Window
        Me.TxtBxProcessP73.Location = New System.Drawing.Point(254, 515)
        Me.TxtBxProcessP73.Name = "TxtBxProcessP73"
        Me.TxtBxProcessP73.ReadOnly = True
        Me.TxtBxProcessP73.Size = New System.Drawing.Size(332, 20)
        Me.TxtBxProcessP73.TabIndex = 26
        '
        'TxtBxProcessP72
        '
        Me.TxtBxProcessP72.BackColor = System.Drawing.SystemColors.Window
        Me.TxtBxProcessP72.Location = New System.Drawing.Point(254, 492)
        Me.TxtBxProcessP72.Name = "TxtBxProcessP72"
        Me.TxtBxProcessP72.ReadOnly = True
        Me.TxtBxProcessP72.Size = New System.Drawing.Size(332, 20)
        Me.TxtBxProcessP72.TabIndex = 25
        '
        'TxtBxProcessP71
        '
        Me.TxtBxProcessP71.BackColor = System.Drawing.SystemColors.Window
        Me.TxtBxProcessP71.Location = New System.Drawing.Point(254, 469)
        Me.TxtBxProcessP71.Name = "TxtBxProcessP71"
        Me.TxtBxProcessP71.ReadOnly = True
        Me.TxtBxProcessP71.Size = New System.Drawing.Size(332, 20)
        Me.TxtBxProcessP71.TabIndex = 24
        '
        'TxtBxProcessP70
        '
        Me.TxtBxProcessP70.BackColor = System.Drawing.SystemColors.Window
        Me.TxtBxProcessP70.Location = New System.Drawing.Point(254, 447)
        Me.TxtBxProcessP70.Name = "TxtBxProcessP70"
        Me.TxtBxProcessP70.ReadOnly = True
        Me.TxtBxProcessP70.Size = New System.Drawing.Size(332, 20)
        Me.TxtBxProcessP70.TabIndex = 23
        '
        'TxtBxProcessP69
        '
        Me.TxtBxProcessP69.BackColor = System.Drawing.SystemColors.Window
        Me.TxtBxProcessP69.Location = New System.Drawing.Point(254, 424)
        Me.TxtBxProcessP69.Name = "TxtBxProcessP69"
        Me.TxtBxProcessP69.ReadOnly = True
        Me.TxtBxProcessP69.Size = New System.Drawing.Size(332, 20)
        Me.TxtBxProcessP69.TabIndex = 22
        '
        'PictureBox2
        '
        Me.PictureBox2.Location = New System.Drawing.Point(6, 506)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(100, 50)
        Me.PictureBox2.TabIndex = 0
        Me.PictureBox2.TabStop = False
        '
        'GrpBxHB
        '
        Me.GrpBxHB.Controls.Add(Me.ChkBxFreigabeButtons)
        Me.GrpBxHB.Controls.Add(Me.CbBxKlappeJust)
        Me.GrpBxHB.Controls.Add(Me.ChkBxDownDown)
        Me.GrpBxHB.Controls.Add(Me.ChkBxUpDown)
        Me.GrpBxHB.Controls.Add(Me.GrpBxHBModeSoll)
        Me.GrpBxHB.Controls.Add(Me.BtnHBReset)
        Me.GrpBxHB.Controls.Add(Me.BtnHBDown)
        Me.GrpBxHB.Controls.Add(Me.BtnHBUp)
        Me.GrpBxHB.Controls.Add(Me.BtnHBBack)
        Me.GrpBxHB.Controls.Add(Me.BtnHBOK)
        Me.GrpBxHB.Controls.Add(Me.BtnDeactivateHB)
        Me.GrpBxHB.Controls.Add(Me.BtnActivateHB)
        Me.GrpBxHB.Location = New System.Drawing.Point(7, 562)
        Me.GrpBxHB.Name = "GrpBxHB"
        Me.GrpBxHB.Size = New System.Drawing.Size(833, 85)
        Me.GrpBxHB.TabIndex = 2
        Me.GrpBxHB.TabStop = False
        Me.GrpBxHB.Text = "Handbetrieb"
        '
        'ChkBxFreigabeButtons
        '
        Me.ChkBxFreigabeButtons.AutoSize = True
        Me.ChkBxFreigabeButtons.Location = New System.Drawing.Point(765, 39)
        Me.ChkBxFreigabeButtons.Name = "ChkBxFreigabeButtons"
        Me.ChkBxFreigabeButtons.Size = New System.Drawing.Size(81, 17)
        Me.ChkBxFreigabeButtons.TabIndex = 11
        Me.ChkBxFreigabeButtons.Text = "CheckBox1"
        Me.ChkBxFreigabeButtons.UseVisualStyleBackColor = True
        Me.ChkBxFreigabeButtons.Visible = False
        '
        'CbBxKlappeJust
        '
        Me.CbBxKlappeJust.FormattingEnabled = True
        Me.CbBxKlappeJust.Items.AddRange(New Object() {"Maximale Leistung finden", "Zündleistung finden", "Minimale Leistung finden", "Stellantrieb verfahren"})
        Me.CbBxKlappeJust.Location = New System.Drawing.Point(343, 56)
        Me.CbBxKlappeJust.Name = "CbBxKlappeJust"
        Me.CbBxKlappeJust.Size = New System.Drawing.Size(231, 21)
        Me.CbBxKlappeJust.TabIndex = 10
        Me.CbBxKlappeJust.Visible = False
        '
        'ChkBxDownDown
        '
        Me.ChkBxDownDown.AutoSize = True
        Me.ChkBxDownDown.Enabled = False
        Me.ChkBxDownDown.Location = New System.Drawing.Point(694, 58)
        Me.ChkBxDownDown.Name = "ChkBxDownDown"
        Me.ChkBxDownDown.Size = New System.Drawing.Size(54, 17)
        Me.ChkBxDownDown.TabIndex = 9
        Me.ChkBxDownDown.Text = "Down"
        Me.ChkBxDownDown.UseVisualStyleBackColor = True
        Me.ChkBxDownDown.Visible = False
        '
        'ChkBxUpDown
        '
        Me.ChkBxUpDown.AutoSize = True
        Me.ChkBxUpDown.Enabled = False
        Me.ChkBxUpDown.Location = New System.Drawing.Point(694, 28)
        Me.ChkBxUpDown.Name = "ChkBxUpDown"
        Me.ChkBxUpDown.Size = New System.Drawing.Size(54, 17)
        Me.ChkBxUpDown.TabIndex = 8
        Me.ChkBxUpDown.Text = "Down"
        Me.ChkBxUpDown.UseVisualStyleBackColor = True
        Me.ChkBxUpDown.Visible = False
        '
        'GrpBxHBModeSoll
        '
        Me.GrpBxHBModeSoll.Controls.Add(Me.RBtnEingaengeSimulieren)
        Me.GrpBxHBModeSoll.Controls.Add(Me.RBtnKlappeJustieren)
        Me.GrpBxHBModeSoll.Controls.Add(Me.RBtnAnlaufAnsteuern)
        Me.GrpBxHBModeSoll.Location = New System.Drawing.Point(116, 15)
        Me.GrpBxHBModeSoll.Name = "GrpBxHBModeSoll"
        Me.GrpBxHBModeSoll.Size = New System.Drawing.Size(221, 65)
        Me.GrpBxHBModeSoll.TabIndex = 2
        Me.GrpBxHBModeSoll.TabStop = False
        Me.GrpBxHBModeSoll.Visible = False
        '
        'RBtnEingaengeSimulieren
        '
        Me.RBtnEingaengeSimulieren.AutoSize = True
        Me.RBtnEingaengeSimulieren.Location = New System.Drawing.Point(7, 40)
        Me.RBtnEingaengeSimulieren.Name = "RBtnEingaengeSimulieren"
        Me.RBtnEingaengeSimulieren.Size = New System.Drawing.Size(119, 17)
        Me.RBtnEingaengeSimulieren.TabIndex = 2
        Me.RBtnEingaengeSimulieren.TabStop = True
        Me.RBtnEingaengeSimulieren.Text = "Eingänge simulieren"
        Me.RBtnEingaengeSimulieren.UseVisualStyleBackColor = True
        '
        'RBtnKlappeJustieren
        '
        Me.RBtnKlappeJustieren.AutoSize = True
        Me.RBtnKlappeJustieren.Location = New System.Drawing.Point(7, 23)
        Me.RBtnKlappeJustieren.Name = "RBtnKlappeJustieren"
        Me.RBtnKlappeJustieren.Size = New System.Drawing.Size(119, 17)
        Me.RBtnKlappeJustieren.TabIndex = 1
        Me.RBtnKlappeJustieren.TabStop = True
        Me.RBtnKlappeJustieren.Text = "Stellantrieb justieren"
        Me.RBtnKlappeJustieren.UseVisualStyleBackColor = True
        '
        'RBtnAnlaufAnsteuern
        '
        Me.RBtnAnlaufAnsteuern.AutoSize = True
        Me.RBtnAnlaufAnsteuern.Location = New System.Drawing.Point(7, 7)
        Me.RBtnAnlaufAnsteuern.Name = "RBtnAnlaufAnsteuern"
        Me.RBtnAnlaufAnsteuern.Size = New System.Drawing.Size(90, 17)
        Me.RBtnAnlaufAnsteuern.TabIndex = 0
        Me.RBtnAnlaufAnsteuern.TabStop = True
        Me.RBtnAnlaufAnsteuern.Text = "Anlauf starten"
        Me.RBtnAnlaufAnsteuern.UseVisualStyleBackColor = True
        '
        'BtnHBReset
        '
        Me.BtnHBReset.Location = New System.Drawing.Point(508, 22)
        Me.BtnHBReset.Name = "BtnHBReset"
        Me.BtnHBReset.Size = New System.Drawing.Size(80, 23)
        Me.BtnHBReset.TabIndex = 20
        Me.BtnHBReset.Text = "Reset"
        Me.BtnHBReset.UseVisualStyleBackColor = True
        Me.BtnHBReset.Visible = False
        '
        'BtnHBDown
        '
        Me.BtnHBDown.Location = New System.Drawing.Point(594, 58)
        Me.BtnHBDown.Name = "BtnHBDown"
        Me.BtnHBDown.Size = New System.Drawing.Size(80, 23)
        Me.BtnHBDown.TabIndex = 4
        Me.BtnHBDown.Text = "Down"
        Me.BtnHBDown.UseVisualStyleBackColor = True
        Me.BtnHBDown.Visible = False
        '
        'BtnHBUp
        '
        Me.BtnHBUp.Location = New System.Drawing.Point(594, 22)
        Me.BtnHBUp.Name = "BtnHBUp"
        Me.BtnHBUp.Size = New System.Drawing.Size(80, 23)
        Me.BtnHBUp.TabIndex = 3
        Me.BtnHBUp.Text = "Up"
        Me.BtnHBUp.UseVisualStyleBackColor = True
        Me.BtnHBUp.Visible = False
        '
        'BtnHBBack
        '
        Me.BtnHBBack.Enabled = False
        Me.BtnHBBack.Location = New System.Drawing.Point(427, 22)
        Me.BtnHBBack.Name = "BtnHBBack"
        Me.BtnHBBack.Size = New System.Drawing.Size(75, 23)
        Me.BtnHBBack.TabIndex = 6
        Me.BtnHBBack.Text = "Back"
        Me.BtnHBBack.UseVisualStyleBackColor = True
        Me.BtnHBBack.Visible = False
        '
        'BtnHBOK
        '
        Me.BtnHBOK.Location = New System.Drawing.Point(343, 22)
        Me.BtnHBOK.Name = "BtnHBOK"
        Me.BtnHBOK.Size = New System.Drawing.Size(75, 23)
        Me.BtnHBOK.TabIndex = 5
        Me.BtnHBOK.Text = "OK"
        Me.BtnHBOK.UseVisualStyleBackColor = True
        Me.BtnHBOK.Visible = False
        '
        'BtnDeactivateHB
        '
        Me.BtnDeactivateHB.Location = New System.Drawing.Point(12, 57)
        Me.BtnDeactivateHB.Name = "BtnDeactivateHB"
        Me.BtnDeactivateHB.Size = New System.Drawing.Size(94, 23)
        Me.BtnDeactivateHB.TabIndex = 1
        Me.BtnDeactivateHB.Text = "Deaktivieren"
        Me.BtnDeactivateHB.UseVisualStyleBackColor = True
        Me.BtnDeactivateHB.Visible = False
        '
        'BtnActivateHB
        '
        Me.BtnActivateHB.Enabled = False
        Me.BtnActivateHB.Location = New System.Drawing.Point(12, 22)
        Me.BtnActivateHB.Name = "BtnActivateHB"
        Me.BtnActivateHB.Size = New System.Drawing.Size(94, 23)
        Me.BtnActivateHB.TabIndex = 0
        Me.BtnActivateHB.Text = "Aktivieren"
        Me.BtnActivateHB.UseVisualStyleBackColor = True
        '
        'GrpBxProcess
        '
        Me.GrpBxProcess.Controls.Add(Me.TxtBxCOMAccess)
        Me.GrpBxProcess.Controls.Add(Me.CbBxHBStep)
        Me.GrpBxProcess.Controls.Add(Me.LblHBStep)
        Me.GrpBxProcess.Controls.Add(Me.LblHBModus)
        Me.GrpBxProcess.Controls.Add(Me.TxtBxHBModus)
        Me.GrpBxProcess.Controls.Add(Me.TxtBxHBStep)
        Me.GrpBxProcess.Controls.Add(Me.GrpBxValues)
        Me.GrpBxProcess.Controls.Add(Me.LblGeraeteStatus)
        Me.GrpBxProcess.Controls.Add(Me.LblBetriebsStatus)
        Me.GrpBxProcess.Controls.Add(Me.cbBxBetriebsStatus)
        Me.GrpBxProcess.Controls.Add(Me.CbbxGeraeteStatus)
        Me.GrpBxProcess.Controls.Add(Me.LblWCode)
        Me.GrpBxProcess.Controls.Add(Me.LblError)
        Me.GrpBxProcess.Controls.Add(Me.CbBxFCode)
        Me.GrpBxProcess.Controls.Add(Me.CbBxCOMAccess)
        Me.GrpBxProcess.Controls.Add(Me.CbBxHBModus)
        Me.GrpBxProcess.Controls.Add(Me.GrpBxInputs)
        Me.GrpBxProcess.Controls.Add(Me.GrpBxOutputs)
        Me.GrpBxProcess.Location = New System.Drawing.Point(820, 11)
        Me.GrpBxProcess.Name = "GrpBxProcess"
        Me.GrpBxProcess.Size = New System.Drawing.Size(853, 545)
        Me.GrpBxProcess.TabIndex = 1
        Me.GrpBxProcess.TabStop = False
        '
        'TxtBxCOMAccess
        '
        Me.TxtBxCOMAccess.BackColor = System.Drawing.SystemColors.Control
        Me.TxtBxCOMAccess.Location = New System.Drawing.Point(556, 473)
        Me.TxtBxCOMAccess.Name = "TxtBxCOMAccess"
        Me.TxtBxCOMAccess.ReadOnly = True
        Me.TxtBxCOMAccess.Size = New System.Drawing.Size(229, 20)
        Me.TxtBxCOMAccess.TabIndex = 34
        Me.TxtBxCOMAccess.TabStop = False
        '
        'CbBxHBStep
        '
        Me.CbBxHBStep.FormattingEnabled = True
        Me.CbBxHBStep.Items.AddRange(New Object() {"0 Automat in Standby fahren", "1 Automat in Betriebsstellung fahren", "2 Automat in maximale Leistung fahren", "3 Automat in minimale Leistung fahren", "4 Automateneingänge werden simuliert", "5 Automat in Gebläsevorlauf fahren", "6 Automat in 1. Flammenstabilisierung fahren", "7", "8", "9 Handbetrieb im Justiermodus Gebläse Ein", "10 Handbetrieb im Justiermodus für IC 20", "11 Maximale Leistung suchen, Messung durchführen", "12 Minimale Leistung suchen, Messung durchführen", "13 Zündleistung suchen, Messung durchführen", "14 Max. Leistung suchen, Prüfen ob Auf Position ansteht", "15 Min. Leistung suchen, Pruefen ob Zu Position ansteht", "16 Zündleistung suchen, Pruefen ob Zuend Position ansteht", "17 Maximale Leistung wird angefahren", "18 Minimale Leistung wird angefahren", "19 Zündleistung wird angefahren", "20 Maximale Leistung erreicht", "21 Minimale Leistung ist erreicht", "22 Zündleistung ist erreicht", "23 ZU und AUF Position liegen sehr nah beieinander", "255 Handbetrieb ist ausgeschaltet"})
        Me.CbBxHBStep.Location = New System.Drawing.Point(732, 99)
        Me.CbBxHBStep.Name = "CbBxHBStep"
        Me.CbBxHBStep.Size = New System.Drawing.Size(121, 21)
        Me.CbBxHBStep.TabIndex = 31
        Me.CbBxHBStep.Visible = False
        '
        'LblHBStep
        '
        Me.LblHBStep.AutoSize = True
        Me.LblHBStep.Location = New System.Drawing.Point(446, 448)
        Me.LblHBStep.Name = "LblHBStep"
        Me.LblHBStep.Size = New System.Drawing.Size(101, 13)
        Me.LblHBStep.TabIndex = 30
        Me.LblHBStep.Text = "Handbetriebsschritt:"
        '
        'LblHBModus
        '
        Me.LblHBModus.AutoSize = True
        Me.LblHBModus.Location = New System.Drawing.Point(446, 420)
        Me.LblHBModus.Name = "LblHBModus"
        Me.LblHBModus.Size = New System.Drawing.Size(104, 13)
        Me.LblHBModus.TabIndex = 29
        Me.LblHBModus.Text = "Handbetriebsmodus:"
        '
        'TxtBxHBModus
        '
        Me.TxtBxHBModus.BackColor = System.Drawing.SystemColors.Control
        Me.TxtBxHBModus.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtBxHBModus.Location = New System.Drawing.Point(556, 413)
        Me.TxtBxHBModus.Name = "TxtBxHBModus"
        Me.TxtBxHBModus.ReadOnly = True
        Me.TxtBxHBModus.Size = New System.Drawing.Size(229, 20)
        Me.TxtBxHBModus.TabIndex = 28
        Me.TxtBxHBModus.TabStop = False
        '
        'TxtBxHBStep
        '
        Me.TxtBxHBStep.BackColor = System.Drawing.SystemColors.Control
        Me.TxtBxHBStep.Location = New System.Drawing.Point(556, 441)
        Me.TxtBxHBStep.Name = "TxtBxHBStep"
        Me.TxtBxHBStep.ReadOnly = True
        Me.TxtBxHBStep.Size = New System.Drawing.Size(229, 20)
        Me.TxtBxHBStep.TabIndex = 27
        Me.TxtBxHBStep.TabStop = False
        '
        'GrpBxValues
        '
        Me.GrpBxValues.Location = New System.Drawing.Point(16, 245)
        Me.GrpBxValues.Name = "GrpBxValues"
        Me.GrpBxValues.Size = New System.Drawing.Size(801, 155)
        Me.GrpBxValues.TabIndex = 26
        Me.GrpBxValues.TabStop = False
        '
        'LblGeraeteStatus
        '
        Me.LblGeraeteStatus.AutoSize = True
        Me.LblGeraeteStatus.Location = New System.Drawing.Point(15, 448)
        Me.LblGeraeteStatus.Name = "LblGeraeteStatus"
        Me.LblGeraeteStatus.Size = New System.Drawing.Size(78, 13)
        Me.LblGeraeteStatus.TabIndex = 23
        Me.LblGeraeteStatus.Text = "GeraeteStatus:"
        '
        'LblBetriebsStatus
        '
        Me.LblBetriebsStatus.AutoSize = True
        Me.LblBetriebsStatus.Location = New System.Drawing.Point(15, 420)
        Me.LblBetriebsStatus.Name = "LblBetriebsStatus"
        Me.LblBetriebsStatus.Size = New System.Drawing.Size(78, 13)
        Me.LblBetriebsStatus.TabIndex = 22
        Me.LblBetriebsStatus.Text = "BetriebsStatus:"
        '
        'cbBxBetriebsStatus
        '
        Me.cbBxBetriebsStatus.FormattingEnabled = True
        Me.cbBxBetriebsStatus.Items.AddRange(New Object() {"Anlaufstellung/Standby 00", "Ruhestellungskontrolle d0", "Einschaltverzögerung H0", "Gebläsevorlaufzeit 01", "Warten auf Spülensignal H1", "Maximale Leistung anfahren Ao", "Abfrage Luftmangelsicherung d1", "Vorspülen P1", "Warten auf Startfreigabe H2", "Verzögerung Regelfreigabe H7", "Warten auf Brennerbetrieb H8", "Betrieb/Regelfreibgabe 08", "Zündleistung anfahren Ai", "Luftüberwachung Nachspülzeit d1", "Nachspülen P9", "Minimale Leistung anfahren Ac", "Gebläse AUS Kontrolle d0", "Ventilieren C1", "Störverriegelung", "Sicherheitsabschaltung", "Justierung der Klappe", "Ventilüberwachung ", "Gerät aus", "Vorzündzeit 03", "Sicherheitszeit 1 04", "Flammenstabilisierungszeit 1 05", "Sicherheitszeit2 06", "Flammenstabilisierungszeit 2 07", "Verzögerte Regelfreigabe H8"})
        Me.cbBxBetriebsStatus.Location = New System.Drawing.Point(731, 45)
        Me.cbBxBetriebsStatus.Name = "cbBxBetriebsStatus"
        Me.cbBxBetriebsStatus.Size = New System.Drawing.Size(121, 21)
        Me.cbBxBetriebsStatus.TabIndex = 19
        Me.cbBxBetriebsStatus.Visible = False
        '
        'CbbxGeraeteStatus
        '
        Me.CbbxGeraeteStatus.FormattingEnabled = True
        Me.CbbxGeraeteStatus.Items.AddRange(New Object() {"Initialisierung", "Normaler Betrieb", "Handbetriebsmodus", "Blockadezustand", "Ausgeschaltet", "Geraetefehler", "Programiermodus", "Prüfstandsmodus", "Prüfstandsmodus/Programiermodus", "(0xF0)   Zustandsmeldung des Geraets in SO2"})
        Me.CbbxGeraeteStatus.Location = New System.Drawing.Point(732, 72)
        Me.CbbxGeraeteStatus.Name = "CbbxGeraeteStatus"
        Me.CbbxGeraeteStatus.Size = New System.Drawing.Size(121, 21)
        Me.CbbxGeraeteStatus.TabIndex = 18
        Me.CbbxGeraeteStatus.Visible = False
        '
        'LblWCode
        '
        Me.LblWCode.AutoSize = True
        Me.LblWCode.Location = New System.Drawing.Point(14, 502)
        Me.LblWCode.Name = "LblWCode"
        Me.LblWCode.Size = New System.Drawing.Size(76, 13)
        Me.LblWCode.TabIndex = 4
        Me.LblWCode.Text = "Warnmeldung:"
        '
        'LblError
        '
        Me.LblError.AutoSize = True
        Me.LblError.Location = New System.Drawing.Point(14, 476)
        Me.LblError.Name = "LblError"
        Me.LblError.Size = New System.Drawing.Size(79, 13)
        Me.LblError.TabIndex = 2
        Me.LblError.Text = "Fehlermeldung:"
        '
        'CbBxFCode
        '
        Me.CbBxFCode.FormattingEnabled = True
        Me.CbBxFCode.Items.AddRange(New Object() {"", "35 Busmodul inkompatibel", "40 Leckage Eingangsventil(e)", "41 Leckage Ausgangsventil(e)", "42 Leckage Brennerventil(e)", "44 Verdrahtung Druckwächter/Gasventile", "01 Fremdlicht", "04 Flammenausfall im Betrieb", "05 Flammenausfall 1. Stabilisierungszeit", "06 Keine Flamme 2. Sicherheitszeit", "07 Flammenausfall 2. Stabilisierungszeit", "08 Flammenausfall im Betrieb", "09 Flammenausfall im Nachlauf", "23 Rückmeldung Stellantrieb (Kl. 52)", "36 Leistungsmodul defekt", "50 Freigabe/Not-Halt", "c1 POC-Ventil offen", "c8 POC-Ventil geschlossen", "d0 Ruhestellung Luftüberwachung", "d1 Luftmangel im Programmschritt 1", "d2 Luftmangel im Programmschritt 2", "d3 Luftmangel im Programmschritt 3", "d4 Luftmangel im Programmschritt 4", "d5 Luftmangel im Programmschritt 5", "d6 Luftmangel im Programmschritt 6", "d7 Luftmangel im Programmschritt 7", "d8 Luftmangel im Programmschritt 8", "d9 Luftmangel im Programmschritt 9", "dP Luftmangel in der Vorspülung ", "o0 Gasüberdruck im Programmschritt 0", "o1 Gasüberdruck im Programmschritt 1", "o2 Gasüberdruck im Programmschritt 2", "o3 Gasüberdruck im Programmschritt 3", "o4 Gasüberdruck im Programmschritt 4", "o5 Gasüberdruck im Programmschritt 5", "o6 Gasüberdruck im Programmschritt 6", "o7 Gasüberdruck im Programmschritt 7", "o8 Gasüberdruck im Programmschritt 8", "o9 Gasüberdruck im Programmschritt 9", "u0 Gasmangel  im Programmschritt 0", "u1 Gasmangel  im Programmschritt 1", "u2 Gasmangel  im Programmschritt 2", "u3 Gasmangel  im Programmschritt 3", "u4 Gasmangel  im Programmschritt 4", "u5 Gasmangel  im Programmschritt 5", "u6 Gasmangel  im Programmschritt 6", "u7 Gasmangel  im Programmschritt 7", "u8 Gasmangel  im Programmschritt 8", "u9 Gasmangel  im Programmschritt 9", "24 Busregelung Max/Min gleichzeitig", "21 Gleichzeitige Ansteuerung (Kl. 51 und 52)", "Ac Minimale Leistung wird nicht erreicht", "Ao Maximale Leistung wird nicht erreicht", "Ai Zündleistung wird nicht erreicht", "22 Verdrahtung Stellantrieb (Kl. 52 - 55)", "20 Ausgang Regelfreigabe (Kl. 56)", "11 Zu viele Wiederanläufe", "53 Taktzyklus zu kurz", "32 Netzspannung", "10 Zu häufig fernentriegelt", "52 Permanente Fernentriegelung", "n0 Wartet auf Verbindung", "n1 Ungültige Adresse", "n2 Ungültige Konfiguration", "n3 Ungültiger Netzwerkname", "n4 Steuerung in STOP", "99 Interner Fehler", "n5 Neustart Busmodul", "bE Kommunikation mit Busmodul", "99 Interner Fehler", "80 Interner Fehler", "99 Klappenansteuerung fehlerhaft", "51 Sicherung defekt", "36 Leistungsmodul defekt", "96 Fehler SFR Test", "98 Fehler EEP schreiben", "95 Fehler digitale Ausgänge", "94 Fehler digitale Eingänge", "33 Fehlerhafte Parametrierung", "bc Parameter-Chip-Card (PCC)", "30 NFS-Parameter inkonsistent", "31 FS-Parameter inkonsistent", "bc Fehler der BCC ID", "36 Fehler der ID Leistungsmodul", "97 Fehler EEP lesen", "89 CRC Fehler"})
        Me.CbBxFCode.Location = New System.Drawing.Point(628, 19)
        Me.CbBxFCode.Name = "CbBxFCode"
        Me.CbBxFCode.Size = New System.Drawing.Size(225, 21)
        Me.CbBxFCode.TabIndex = 1
        Me.CbBxFCode.Visible = False
        '
        'CbBxCOMAccess
        '
        Me.CbBxCOMAccess.FormattingEnabled = True
        Me.CbBxCOMAccess.Items.AddRange(New Object() {"Aus", "am Gerät", "ABE", "PC-Opto", "PC-Web"})
        Me.CbBxCOMAccess.Location = New System.Drawing.Point(732, 153)
        Me.CbBxCOMAccess.Name = "CbBxCOMAccess"
        Me.CbBxCOMAccess.Size = New System.Drawing.Size(121, 21)
        Me.CbBxCOMAccess.TabIndex = 35
        Me.CbBxCOMAccess.Visible = False
        '
        'CbBxHBModus
        '
        Me.CbBxHBModus.FormattingEnabled = True
        Me.CbBxHBModus.Items.AddRange(New Object() {"Aus", "Handbetrieb via Steuerung", "Handbetrieb via OCU", "Fernsteuerung via Opto", "Fernsteuerung via LAN"})
        Me.CbBxHBModus.Location = New System.Drawing.Point(731, 126)
        Me.CbBxHBModus.Name = "CbBxHBModus"
        Me.CbBxHBModus.Size = New System.Drawing.Size(121, 21)
        Me.CbBxHBModus.TabIndex = 32
        Me.CbBxHBModus.Visible = False
        '
        'GrpBxInputs
        '
        Me.GrpBxInputs.Controls.Add(Me.ChckBxBusCloseHB)
        Me.GrpBxInputs.Controls.Add(Me.ChckBxBusOpenHB)
        Me.GrpBxInputs.Controls.Add(Me.ChckBxResetHB)
        Me.GrpBxInputs.Controls.Add(Me.ChckBxVentilationHB)
        Me.GrpBxInputs.Controls.Add(Me.ChckBxStartHB)
        Me.GrpBxInputs.Controls.Add(Me.ChckBxFlamme)
        Me.GrpBxInputs.Controls.Add(Me.ChckBxFS_R_V4)
        Me.GrpBxInputs.Controls.Add(Me.ChckBxFS_R_V3)
        Me.GrpBxInputs.Controls.Add(Me.ChckBxNFS_R_Regfrei)
        Me.GrpBxInputs.Controls.Add(Me.ChckBxNFS_R_UA)
        Me.GrpBxInputs.Controls.Add(Me.ChckBxTA_Info)
        Me.GrpBxInputs.Controls.Add(Me.ChckBxTA_ON_OFF)
        Me.GrpBxInputs.Controls.Add(Me.ChckBxNetz)
        Me.GrpBxInputs.Controls.Add(Me.ChckBxFremdlicht)
        Me.GrpBxInputs.Controls.Add(Me.ChckBxOpt4)
        Me.GrpBxInputs.Controls.Add(Me.ChckBxOpt3)
        Me.GrpBxInputs.Controls.Add(Me.ChckBxOpt2)
        Me.GrpBxInputs.Controls.Add(Me.ChckBxOpt1)
        Me.GrpBxInputs.Controls.Add(Me.chckbxRMKlappe)
        Me.GrpBxInputs.Controls.Add(Me.chckBxOpt5)
        Me.GrpBxInputs.Controls.Add(Me.ChckBxDWGasMax)
        Me.GrpBxInputs.Controls.Add(Me.ChckBxDWGasMin)
        Me.GrpBxInputs.Controls.Add(Me.ChckBxDWPurge)
        Me.GrpBxInputs.Controls.Add(Me.ChckBxDWLuft)
        Me.GrpBxInputs.Controls.Add(Me.ChckBxSK)
        Me.GrpBxInputs.Controls.Add(Me.ChckBxTC_POC)
        Me.GrpBxInputs.Controls.Add(Me.ChckBxReset)
        Me.GrpBxInputs.Controls.Add(Me.ChckBxVentilation)
        Me.GrpBxInputs.Controls.Add(Me.ChckBxStart)
        Me.GrpBxInputs.Location = New System.Drawing.Point(17, 30)
        Me.GrpBxInputs.Name = "GrpBxInputs"
        Me.GrpBxInputs.Size = New System.Drawing.Size(416, 209)
        Me.GrpBxInputs.TabIndex = 24
        Me.GrpBxInputs.TabStop = False
        Me.GrpBxInputs.Text = "Eingänge"
        '
        'ChckBxBusCloseHB
        '
        Me.ChckBxBusCloseHB.AutoSize = True
        Me.ChckBxBusCloseHB.Location = New System.Drawing.Point(87, 113)
        Me.ChckBxBusCloseHB.Name = "ChckBxBusCloseHB"
        Me.ChckBxBusCloseHB.Size = New System.Drawing.Size(32, 17)
        Me.ChckBxBusCloseHB.TabIndex = 52
        Me.ChckBxBusCloseHB.Text = "_"
        Me.ChckBxBusCloseHB.UseVisualStyleBackColor = True
        Me.ChckBxBusCloseHB.Visible = False
        '
        'ChckBxBusOpenHB
        '
        Me.ChckBxBusOpenHB.AutoSize = True
        Me.ChckBxBusOpenHB.Location = New System.Drawing.Point(87, 88)
        Me.ChckBxBusOpenHB.Name = "ChckBxBusOpenHB"
        Me.ChckBxBusOpenHB.Size = New System.Drawing.Size(32, 17)
        Me.ChckBxBusOpenHB.TabIndex = 51
        Me.ChckBxBusOpenHB.Text = "_"
        Me.ChckBxBusOpenHB.UseVisualStyleBackColor = True
        Me.ChckBxBusOpenHB.Visible = False
        '
        'ChckBxResetHB
        '
        Me.ChckBxResetHB.AutoSize = True
        Me.ChckBxResetHB.Location = New System.Drawing.Point(87, 65)
        Me.ChckBxResetHB.Name = "ChckBxResetHB"
        Me.ChckBxResetHB.Size = New System.Drawing.Size(32, 17)
        Me.ChckBxResetHB.TabIndex = 50
        Me.ChckBxResetHB.Text = "_"
        Me.ChckBxResetHB.UseVisualStyleBackColor = True
        Me.ChckBxResetHB.Visible = False
        '
        'ChckBxVentilationHB
        '
        Me.ChckBxVentilationHB.AutoSize = True
        Me.ChckBxVentilationHB.Location = New System.Drawing.Point(87, 43)
        Me.ChckBxVentilationHB.Name = "ChckBxVentilationHB"
        Me.ChckBxVentilationHB.Size = New System.Drawing.Size(32, 17)
        Me.ChckBxVentilationHB.TabIndex = 49
        Me.ChckBxVentilationHB.Text = "_"
        Me.ChckBxVentilationHB.UseVisualStyleBackColor = True
        Me.ChckBxVentilationHB.Visible = False
        '
        'ChckBxStartHB
        '
        Me.ChckBxStartHB.AutoSize = True
        Me.ChckBxStartHB.Location = New System.Drawing.Point(87, 21)
        Me.ChckBxStartHB.Name = "ChckBxStartHB"
        Me.ChckBxStartHB.Size = New System.Drawing.Size(32, 17)
        Me.ChckBxStartHB.TabIndex = 48
        Me.ChckBxStartHB.Text = "_"
        Me.ChckBxStartHB.UseVisualStyleBackColor = True
        Me.ChckBxStartHB.Visible = False
        '
        'ChckBxFlamme
        '
        Me.ChckBxFlamme.AutoCheck = False
        Me.ChckBxFlamme.AutoSize = True
        Me.ChckBxFlamme.Location = New System.Drawing.Point(242, 182)
        Me.ChckBxFlamme.Name = "ChckBxFlamme"
        Me.ChckBxFlamme.Size = New System.Drawing.Size(62, 17)
        Me.ChckBxFlamme.TabIndex = 47
        Me.ChckBxFlamme.Text = "Flamme"
        Me.ChckBxFlamme.UseVisualStyleBackColor = True
        '
        'ChckBxFS_R_V4
        '
        Me.ChckBxFS_R_V4.AutoCheck = False
        Me.ChckBxFS_R_V4.AutoSize = True
        Me.ChckBxFS_R_V4.Location = New System.Drawing.Point(242, 158)
        Me.ChckBxFS_R_V4.Name = "ChckBxFS_R_V4"
        Me.ChckBxFS_R_V4.Size = New System.Drawing.Size(72, 17)
        Me.ChckBxFS_R_V4.TabIndex = 46
        Me.ChckBxFS_R_V4.Text = "FS_R_V4"
        Me.ChckBxFS_R_V4.UseVisualStyleBackColor = True
        '
        'ChckBxFS_R_V3
        '
        Me.ChckBxFS_R_V3.AutoCheck = False
        Me.ChckBxFS_R_V3.AutoSize = True
        Me.ChckBxFS_R_V3.Location = New System.Drawing.Point(242, 136)
        Me.ChckBxFS_R_V3.Name = "ChckBxFS_R_V3"
        Me.ChckBxFS_R_V3.Size = New System.Drawing.Size(72, 17)
        Me.ChckBxFS_R_V3.TabIndex = 45
        Me.ChckBxFS_R_V3.Text = "FS_R_V3"
        Me.ChckBxFS_R_V3.UseVisualStyleBackColor = True
        '
        'ChckBxNFS_R_Regfrei
        '
        Me.ChckBxNFS_R_Regfrei.AutoCheck = False
        Me.ChckBxNFS_R_Regfrei.AutoSize = True
        Me.ChckBxNFS_R_Regfrei.Location = New System.Drawing.Point(242, 113)
        Me.ChckBxNFS_R_Regfrei.Name = "ChckBxNFS_R_Regfrei"
        Me.ChckBxNFS_R_Regfrei.Size = New System.Drawing.Size(101, 17)
        Me.ChckBxNFS_R_Regfrei.TabIndex = 44
        Me.ChckBxNFS_R_Regfrei.Text = "NFS_R_Regfrei"
        Me.ChckBxNFS_R_Regfrei.UseVisualStyleBackColor = True
        '
        'ChckBxNFS_R_UA
        '
        Me.ChckBxNFS_R_UA.AutoCheck = False
        Me.ChckBxNFS_R_UA.AutoSize = True
        Me.ChckBxNFS_R_UA.Location = New System.Drawing.Point(242, 90)
        Me.ChckBxNFS_R_UA.Name = "ChckBxNFS_R_UA"
        Me.ChckBxNFS_R_UA.Size = New System.Drawing.Size(82, 17)
        Me.ChckBxNFS_R_UA.TabIndex = 43
        Me.ChckBxNFS_R_UA.Text = "NFS_R_UA"
        Me.ChckBxNFS_R_UA.UseVisualStyleBackColor = True
        '
        'ChckBxTA_Info
        '
        Me.ChckBxTA_Info.AutoCheck = False
        Me.ChckBxTA_Info.AutoSize = True
        Me.ChckBxTA_Info.Location = New System.Drawing.Point(242, 66)
        Me.ChckBxTA_Info.Name = "ChckBxTA_Info"
        Me.ChckBxTA_Info.Size = New System.Drawing.Size(61, 17)
        Me.ChckBxTA_Info.TabIndex = 42
        Me.ChckBxTA_Info.Text = "TA Info"
        Me.ChckBxTA_Info.UseVisualStyleBackColor = True
        '
        'ChckBxTA_ON_OFF
        '
        Me.ChckBxTA_ON_OFF.AutoCheck = False
        Me.ChckBxTA_ON_OFF.AutoSize = True
        Me.ChckBxTA_ON_OFF.Location = New System.Drawing.Point(242, 43)
        Me.ChckBxTA_ON_OFF.Name = "ChckBxTA_ON_OFF"
        Me.ChckBxTA_ON_OFF.Size = New System.Drawing.Size(84, 17)
        Me.ChckBxTA_ON_OFF.TabIndex = 41
        Me.ChckBxTA_ON_OFF.Text = "TA ON/OFF"
        Me.ChckBxTA_ON_OFF.UseVisualStyleBackColor = True
        '
        'ChckBxNetz
        '
        Me.ChckBxNetz.AutoCheck = False
        Me.ChckBxNetz.AutoSize = True
        Me.ChckBxNetz.Location = New System.Drawing.Point(242, 20)
        Me.ChckBxNetz.Name = "ChckBxNetz"
        Me.ChckBxNetz.Size = New System.Drawing.Size(65, 17)
        Me.ChckBxNetz.TabIndex = 40
        Me.ChckBxNetz.Text = "Netz-AC"
        Me.ChckBxNetz.UseVisualStyleBackColor = True
        '
        'ChckBxFremdlicht
        '
        Me.ChckBxFremdlicht.AutoCheck = False
        Me.ChckBxFremdlicht.AutoSize = True
        Me.ChckBxFremdlicht.Location = New System.Drawing.Point(128, 181)
        Me.ChckBxFremdlicht.Name = "ChckBxFremdlicht"
        Me.ChckBxFremdlicht.Size = New System.Drawing.Size(74, 17)
        Me.ChckBxFremdlicht.TabIndex = 39
        Me.ChckBxFremdlicht.Text = "Fremdlicht"
        Me.ChckBxFremdlicht.UseVisualStyleBackColor = True
        '
        'ChckBxOpt4
        '
        Me.ChckBxOpt4.AutoCheck = False
        Me.ChckBxOpt4.AutoSize = True
        Me.ChckBxOpt4.Location = New System.Drawing.Point(128, 157)
        Me.ChckBxOpt4.Name = "ChckBxOpt4"
        Me.ChckBxOpt4.Size = New System.Drawing.Size(49, 17)
        Me.ChckBxOpt4.TabIndex = 38
        Me.ChckBxOpt4.Text = "Opt4"
        Me.ChckBxOpt4.UseVisualStyleBackColor = True
        '
        'ChckBxOpt3
        '
        Me.ChckBxOpt3.AutoCheck = False
        Me.ChckBxOpt3.AutoSize = True
        Me.ChckBxOpt3.Location = New System.Drawing.Point(128, 135)
        Me.ChckBxOpt3.Name = "ChckBxOpt3"
        Me.ChckBxOpt3.Size = New System.Drawing.Size(49, 17)
        Me.ChckBxOpt3.TabIndex = 37
        Me.ChckBxOpt3.Text = "Opt3"
        Me.ChckBxOpt3.UseVisualStyleBackColor = True
        '
        'ChckBxOpt2
        '
        Me.ChckBxOpt2.AutoCheck = False
        Me.ChckBxOpt2.AutoSize = True
        Me.ChckBxOpt2.Location = New System.Drawing.Point(128, 112)
        Me.ChckBxOpt2.Name = "ChckBxOpt2"
        Me.ChckBxOpt2.Size = New System.Drawing.Size(49, 17)
        Me.ChckBxOpt2.TabIndex = 36
        Me.ChckBxOpt2.Text = "Opt2"
        Me.ChckBxOpt2.UseVisualStyleBackColor = True
        '
        'ChckBxOpt1
        '
        Me.ChckBxOpt1.AutoCheck = False
        Me.ChckBxOpt1.AutoSize = True
        Me.ChckBxOpt1.Location = New System.Drawing.Point(128, 89)
        Me.ChckBxOpt1.Name = "ChckBxOpt1"
        Me.ChckBxOpt1.Size = New System.Drawing.Size(49, 17)
        Me.ChckBxOpt1.TabIndex = 35
        Me.ChckBxOpt1.Text = "Opt1"
        Me.ChckBxOpt1.UseVisualStyleBackColor = True
        '
        'chckbxRMKlappe
        '
        Me.chckbxRMKlappe.AutoCheck = False
        Me.chckbxRMKlappe.AutoSize = True
        Me.chckbxRMKlappe.Location = New System.Drawing.Point(128, 65)
        Me.chckbxRMKlappe.Name = "chckbxRMKlappe"
        Me.chckbxRMKlappe.Size = New System.Drawing.Size(79, 17)
        Me.chckbxRMKlappe.TabIndex = 34
        Me.chckbxRMKlappe.Text = "RM Klappe"
        Me.chckbxRMKlappe.UseVisualStyleBackColor = True
        '
        'chckBxOpt5
        '
        Me.chckBxOpt5.AutoCheck = False
        Me.chckBxOpt5.AutoSize = True
        Me.chckBxOpt5.Location = New System.Drawing.Point(128, 42)
        Me.chckBxOpt5.Name = "chckBxOpt5"
        Me.chckBxOpt5.Size = New System.Drawing.Size(49, 17)
        Me.chckBxOpt5.TabIndex = 33
        Me.chckBxOpt5.Text = "Opt5"
        Me.chckBxOpt5.UseVisualStyleBackColor = True
        '
        'ChckBxDWGasMax
        '
        Me.ChckBxDWGasMax.AutoCheck = False
        Me.ChckBxDWGasMax.AutoSize = True
        Me.ChckBxDWGasMax.Location = New System.Drawing.Point(128, 19)
        Me.ChckBxDWGasMax.Name = "ChckBxDWGasMax"
        Me.ChckBxDWGasMax.Size = New System.Drawing.Size(90, 17)
        Me.ChckBxDWGasMax.TabIndex = 32
        Me.ChckBxDWGasMax.Text = "DW Gas Max"
        Me.ChckBxDWGasMax.UseVisualStyleBackColor = True
        '
        'ChckBxDWGasMin
        '
        Me.ChckBxDWGasMin.AutoCheck = False
        Me.ChckBxDWGasMin.AutoSize = True
        Me.ChckBxDWGasMin.Location = New System.Drawing.Point(6, 181)
        Me.ChckBxDWGasMin.Name = "ChckBxDWGasMin"
        Me.ChckBxDWGasMin.Size = New System.Drawing.Size(87, 17)
        Me.ChckBxDWGasMin.TabIndex = 31
        Me.ChckBxDWGasMin.Text = "DW Gas Min"
        Me.ChckBxDWGasMin.UseVisualStyleBackColor = True
        '
        'ChckBxDWPurge
        '
        Me.ChckBxDWPurge.AutoCheck = False
        Me.ChckBxDWPurge.AutoSize = True
        Me.ChckBxDWPurge.Location = New System.Drawing.Point(6, 157)
        Me.ChckBxDWPurge.Name = "ChckBxDWPurge"
        Me.ChckBxDWPurge.Size = New System.Drawing.Size(76, 17)
        Me.ChckBxDWPurge.TabIndex = 30
        Me.ChckBxDWPurge.Text = "DW Purge"
        Me.ChckBxDWPurge.UseVisualStyleBackColor = True
        '
        'ChckBxDWLuft
        '
        Me.ChckBxDWLuft.AutoCheck = False
        Me.ChckBxDWLuft.AutoSize = True
        Me.ChckBxDWLuft.Location = New System.Drawing.Point(6, 135)
        Me.ChckBxDWLuft.Name = "ChckBxDWLuft"
        Me.ChckBxDWLuft.Size = New System.Drawing.Size(66, 17)
        Me.ChckBxDWLuft.TabIndex = 29
        Me.ChckBxDWLuft.Text = "DW Luft"
        Me.ChckBxDWLuft.UseVisualStyleBackColor = True
        '
        'ChckBxSK
        '
        Me.ChckBxSK.AutoCheck = False
        Me.ChckBxSK.AutoSize = True
        Me.ChckBxSK.Location = New System.Drawing.Point(6, 112)
        Me.ChckBxSK.Name = "ChckBxSK"
        Me.ChckBxSK.Size = New System.Drawing.Size(40, 17)
        Me.ChckBxSK.TabIndex = 28
        Me.ChckBxSK.Text = "SK"
        Me.ChckBxSK.UseVisualStyleBackColor = True
        '
        'ChckBxTC_POC
        '
        Me.ChckBxTC_POC.AutoCheck = False
        Me.ChckBxTC_POC.AutoSize = True
        Me.ChckBxTC_POC.Location = New System.Drawing.Point(6, 89)
        Me.ChckBxTC_POC.Name = "ChckBxTC_POC"
        Me.ChckBxTC_POC.Size = New System.Drawing.Size(83, 17)
        Me.ChckBxTC_POC.TabIndex = 27
        Me.ChckBxTC_POC.Text = "TC Pe/POC"
        Me.ChckBxTC_POC.UseVisualStyleBackColor = True
        '
        'ChckBxReset
        '
        Me.ChckBxReset.AutoCheck = False
        Me.ChckBxReset.AutoSize = True
        Me.ChckBxReset.Location = New System.Drawing.Point(6, 65)
        Me.ChckBxReset.Name = "ChckBxReset"
        Me.ChckBxReset.Size = New System.Drawing.Size(54, 17)
        Me.ChckBxReset.TabIndex = 26
        Me.ChckBxReset.Text = "Reset"
        Me.ChckBxReset.UseVisualStyleBackColor = True
        '
        'ChckBxVentilation
        '
        Me.ChckBxVentilation.AutoCheck = False
        Me.ChckBxVentilation.AutoSize = True
        Me.ChckBxVentilation.Location = New System.Drawing.Point(6, 42)
        Me.ChckBxVentilation.Name = "ChckBxVentilation"
        Me.ChckBxVentilation.Size = New System.Drawing.Size(75, 17)
        Me.ChckBxVentilation.TabIndex = 25
        Me.ChckBxVentilation.Text = "Ventilation"
        Me.ChckBxVentilation.UseVisualStyleBackColor = True
        '
        'ChckBxStart
        '
        Me.ChckBxStart.AutoCheck = False
        Me.ChckBxStart.AutoSize = True
        Me.ChckBxStart.Location = New System.Drawing.Point(6, 19)
        Me.ChckBxStart.Name = "ChckBxStart"
        Me.ChckBxStart.Size = New System.Drawing.Size(48, 17)
        Me.ChckBxStart.TabIndex = 24
        Me.ChckBxStart.Text = "Start"
        Me.ChckBxStart.UseVisualStyleBackColor = True
        '
        'GrpBxOutputs
        '
        Me.GrpBxOutputs.Controls.Add(Me.ChckBxNFS_Check)
        Me.GrpBxOutputs.Controls.Add(Me.ChckBxFS_ZuendRelais)
        Me.GrpBxOutputs.Controls.Add(Me.ChckBxFS_UA_Relais)
        Me.GrpBxOutputs.Controls.Add(Me.ChckBxGeblaese)
        Me.GrpBxOutputs.Controls.Add(Me.ChckBxV4)
        Me.GrpBxOutputs.Controls.Add(Me.ChckBxReglerfreigabe)
        Me.GrpBxOutputs.Controls.Add(Me.ChckBxKlappeZUEND)
        Me.GrpBxOutputs.Controls.Add(Me.ChckBxKlappeZU)
        Me.GrpBxOutputs.Controls.Add(Me.ChckBxKlappeAUF)
        Me.GrpBxOutputs.Controls.Add(Me.ChckBxStoermeldung)
        Me.GrpBxOutputs.Controls.Add(Me.ChckBxBetriebsmeldung)
        Me.GrpBxOutputs.Controls.Add(Me.ChckBxV3)
        Me.GrpBxOutputs.Controls.Add(Me.chckbxv2)
        Me.GrpBxOutputs.Controls.Add(Me.ChckBxV1)
        Me.GrpBxOutputs.Controls.Add(Me.ChckBxZuendung)
        Me.GrpBxOutputs.Location = New System.Drawing.Point(449, 30)
        Me.GrpBxOutputs.Name = "GrpBxOutputs"
        Me.GrpBxOutputs.Size = New System.Drawing.Size(371, 209)
        Me.GrpBxOutputs.TabIndex = 25
        Me.GrpBxOutputs.TabStop = False
        Me.GrpBxOutputs.Text = "Ausgänge"
        '
        'ChckBxNFS_Check
        '
        Me.ChckBxNFS_Check.AutoCheck = False
        Me.ChckBxNFS_Check.AutoSize = True
        Me.ChckBxNFS_Check.Location = New System.Drawing.Point(132, 157)
        Me.ChckBxNFS_Check.Name = "ChckBxNFS_Check"
        Me.ChckBxNFS_Check.Size = New System.Drawing.Size(84, 17)
        Me.ChckBxNFS_Check.TabIndex = 62
        Me.ChckBxNFS_Check.Text = "NFS_Check"
        Me.ChckBxNFS_Check.UseVisualStyleBackColor = True
        '
        'ChckBxFS_ZuendRelais
        '
        Me.ChckBxFS_ZuendRelais.AutoCheck = False
        Me.ChckBxFS_ZuendRelais.AutoSize = True
        Me.ChckBxFS_ZuendRelais.Location = New System.Drawing.Point(132, 135)
        Me.ChckBxFS_ZuendRelais.Name = "ChckBxFS_ZuendRelais"
        Me.ChckBxFS_ZuendRelais.Size = New System.Drawing.Size(94, 17)
        Me.ChckBxFS_ZuendRelais.TabIndex = 61
        Me.ChckBxFS_ZuendRelais.Text = "FS_Zündrelais"
        Me.ChckBxFS_ZuendRelais.UseVisualStyleBackColor = True
        '
        'ChckBxFS_UA_Relais
        '
        Me.ChckBxFS_UA_Relais.AutoCheck = False
        Me.ChckBxFS_UA_Relais.AutoSize = True
        Me.ChckBxFS_UA_Relais.Location = New System.Drawing.Point(132, 112)
        Me.ChckBxFS_UA_Relais.Name = "ChckBxFS_UA_Relais"
        Me.ChckBxFS_UA_Relais.Size = New System.Drawing.Size(95, 17)
        Me.ChckBxFS_UA_Relais.TabIndex = 60
        Me.ChckBxFS_UA_Relais.Text = "FS_UA_Relais"
        Me.ChckBxFS_UA_Relais.UseVisualStyleBackColor = True
        '
        'ChckBxGeblaese
        '
        Me.ChckBxGeblaese.AutoCheck = False
        Me.ChckBxGeblaese.AutoSize = True
        Me.ChckBxGeblaese.Location = New System.Drawing.Point(132, 89)
        Me.ChckBxGeblaese.Name = "ChckBxGeblaese"
        Me.ChckBxGeblaese.Size = New System.Drawing.Size(65, 17)
        Me.ChckBxGeblaese.TabIndex = 59
        Me.ChckBxGeblaese.Text = "Gebläse"
        Me.ChckBxGeblaese.UseVisualStyleBackColor = True
        '
        'ChckBxV4
        '
        Me.ChckBxV4.AutoCheck = False
        Me.ChckBxV4.AutoSize = True
        Me.ChckBxV4.Location = New System.Drawing.Point(132, 65)
        Me.ChckBxV4.Name = "ChckBxV4"
        Me.ChckBxV4.Size = New System.Drawing.Size(39, 17)
        Me.ChckBxV4.TabIndex = 58
        Me.ChckBxV4.Text = "V4"
        Me.ChckBxV4.UseVisualStyleBackColor = True
        '
        'ChckBxReglerfreigabe
        '
        Me.ChckBxReglerfreigabe.AutoCheck = False
        Me.ChckBxReglerfreigabe.AutoSize = True
        Me.ChckBxReglerfreigabe.Location = New System.Drawing.Point(132, 42)
        Me.ChckBxReglerfreigabe.Name = "ChckBxReglerfreigabe"
        Me.ChckBxReglerfreigabe.Size = New System.Drawing.Size(95, 17)
        Me.ChckBxReglerfreigabe.TabIndex = 57
        Me.ChckBxReglerfreigabe.Text = "Reglerfreigabe"
        Me.ChckBxReglerfreigabe.UseVisualStyleBackColor = True
        '
        'ChckBxKlappeZUEND
        '
        Me.ChckBxKlappeZUEND.AutoCheck = False
        Me.ChckBxKlappeZUEND.AutoSize = True
        Me.ChckBxKlappeZUEND.Location = New System.Drawing.Point(132, 19)
        Me.ChckBxKlappeZUEND.Name = "ChckBxKlappeZUEND"
        Me.ChckBxKlappeZUEND.Size = New System.Drawing.Size(105, 17)
        Me.ChckBxKlappeZUEND.TabIndex = 56
        Me.ChckBxKlappeZUEND.Text = "Klappe Zündung"
        Me.ChckBxKlappeZUEND.UseVisualStyleBackColor = True
        '
        'ChckBxKlappeZU
        '
        Me.ChckBxKlappeZU.AutoCheck = False
        Me.ChckBxKlappeZU.AutoSize = True
        Me.ChckBxKlappeZU.Location = New System.Drawing.Point(6, 181)
        Me.ChckBxKlappeZU.Name = "ChckBxKlappeZU"
        Me.ChckBxKlappeZU.Size = New System.Drawing.Size(77, 17)
        Me.ChckBxKlappeZU.TabIndex = 55
        Me.ChckBxKlappeZU.Text = "Klappe ZU"
        Me.ChckBxKlappeZU.UseVisualStyleBackColor = True
        '
        'ChckBxKlappeAUF
        '
        Me.ChckBxKlappeAUF.AutoCheck = False
        Me.ChckBxKlappeAUF.AutoSize = True
        Me.ChckBxKlappeAUF.Location = New System.Drawing.Point(6, 157)
        Me.ChckBxKlappeAUF.Name = "ChckBxKlappeAUF"
        Me.ChckBxKlappeAUF.Size = New System.Drawing.Size(89, 17)
        Me.ChckBxKlappeAUF.TabIndex = 54
        Me.ChckBxKlappeAUF.Text = "Klapppe AUF"
        Me.ChckBxKlappeAUF.UseVisualStyleBackColor = True
        '
        'ChckBxStoermeldung
        '
        Me.ChckBxStoermeldung.AutoCheck = False
        Me.ChckBxStoermeldung.AutoSize = True
        Me.ChckBxStoermeldung.Location = New System.Drawing.Point(6, 135)
        Me.ChckBxStoermeldung.Name = "ChckBxStoermeldung"
        Me.ChckBxStoermeldung.Size = New System.Drawing.Size(85, 17)
        Me.ChckBxStoermeldung.TabIndex = 53
        Me.ChckBxStoermeldung.Text = "Störmeldung"
        Me.ChckBxStoermeldung.UseVisualStyleBackColor = True
        '
        'ChckBxBetriebsmeldung
        '
        Me.ChckBxBetriebsmeldung.AutoCheck = False
        Me.ChckBxBetriebsmeldung.AutoSize = True
        Me.ChckBxBetriebsmeldung.Location = New System.Drawing.Point(6, 112)
        Me.ChckBxBetriebsmeldung.Name = "ChckBxBetriebsmeldung"
        Me.ChckBxBetriebsmeldung.Size = New System.Drawing.Size(104, 17)
        Me.ChckBxBetriebsmeldung.TabIndex = 52
        Me.ChckBxBetriebsmeldung.Text = "Betriebsmeldung"
        Me.ChckBxBetriebsmeldung.UseVisualStyleBackColor = True
        '
        'ChckBxV3
        '
        Me.ChckBxV3.AutoCheck = False
        Me.ChckBxV3.AutoSize = True
        Me.ChckBxV3.Location = New System.Drawing.Point(6, 89)
        Me.ChckBxV3.Name = "ChckBxV3"
        Me.ChckBxV3.Size = New System.Drawing.Size(39, 17)
        Me.ChckBxV3.TabIndex = 51
        Me.ChckBxV3.Text = "V3"
        Me.ChckBxV3.UseVisualStyleBackColor = True
        '
        'chckbxv2
        '
        Me.chckbxv2.AutoCheck = False
        Me.chckbxv2.AutoSize = True
        Me.chckbxv2.Location = New System.Drawing.Point(6, 65)
        Me.chckbxv2.Name = "chckbxv2"
        Me.chckbxv2.Size = New System.Drawing.Size(39, 17)
        Me.chckbxv2.TabIndex = 50
        Me.chckbxv2.Text = "V2"
        Me.chckbxv2.UseVisualStyleBackColor = True
        '
        'ChckBxV1
        '
        Me.ChckBxV1.AutoCheck = False
        Me.ChckBxV1.AutoSize = True
        Me.ChckBxV1.Location = New System.Drawing.Point(6, 42)
        Me.ChckBxV1.Name = "ChckBxV1"
        Me.ChckBxV1.Size = New System.Drawing.Size(39, 17)
        Me.ChckBxV1.TabIndex = 49
        Me.ChckBxV1.Text = "V1"
        Me.ChckBxV1.UseVisualStyleBackColor = True
        '
        'ChckBxZuendung
        '
        Me.ChckBxZuendung.AutoCheck = False
        Me.ChckBxZuendung.AutoSize = True
        Me.ChckBxZuendung.Location = New System.Drawing.Point(6, 19)
        Me.ChckBxZuendung.Name = "ChckBxZuendung"
        Me.ChckBxZuendung.Size = New System.Drawing.Size(69, 17)
        Me.ChckBxZuendung.TabIndex = 48
        Me.ChckBxZuendung.Text = "Zündung"
        Me.ChckBxZuendung.UseVisualStyleBackColor = True
        '
        'TxtBxBetriebsStatus
        '
        Me.TxtBxBetriebsStatus.BackColor = System.Drawing.SystemColors.Window
        Me.TxtBxBetriebsStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtBxBetriebsStatus.Location = New System.Drawing.Point(280, 227)
        Me.TxtBxBetriebsStatus.Name = "TxtBxBetriebsStatus"
        Me.TxtBxBetriebsStatus.ReadOnly = True
        Me.TxtBxBetriebsStatus.Size = New System.Drawing.Size(229, 20)
        Me.TxtBxBetriebsStatus.TabIndex = 21
        Me.TxtBxBetriebsStatus.TabStop = False
        '
        'TxtBxFCode
        '
        Me.TxtBxFCode.BackColor = System.Drawing.SystemColors.Window
        Me.TxtBxFCode.Location = New System.Drawing.Point(280, 253)
        Me.TxtBxFCode.Name = "TxtBxFCode"
        Me.TxtBxFCode.ReadOnly = True
        Me.TxtBxFCode.Size = New System.Drawing.Size(294, 20)
        Me.TxtBxFCode.TabIndex = 3
        '
        'TxtBxWCode
        '
        Me.TxtBxWCode.BackColor = System.Drawing.SystemColors.Window
        Me.TxtBxWCode.Location = New System.Drawing.Point(280, 279)
        Me.TxtBxWCode.Name = "TxtBxWCode"
        Me.TxtBxWCode.ReadOnly = True
        Me.TxtBxWCode.Size = New System.Drawing.Size(294, 20)
        Me.TxtBxWCode.TabIndex = 5
        '
        'TxtBxGeraeteStatus
        '
        Me.TxtBxGeraeteStatus.BackColor = System.Drawing.SystemColors.Window
        Me.TxtBxGeraeteStatus.Location = New System.Drawing.Point(280, 201)
        Me.TxtBxGeraeteStatus.Name = "TxtBxGeraeteStatus"
        Me.TxtBxGeraeteStatus.ReadOnly = True
        Me.TxtBxGeraeteStatus.Size = New System.Drawing.Size(229, 20)
        Me.TxtBxGeraeteStatus.TabIndex = 20
        Me.TxtBxGeraeteStatus.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.Enabled = False
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(3, 3)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(850, 550)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 3
        Me.PictureBox1.TabStop = False
        '
        'TC
        '
        Me.TC.Controls.Add(Me.ProcessValues)
        Me.TC.Controls.Add(Me.Parameters)
        Me.TC.Controls.Add(Me.Statistics)
        Me.TC.Controls.Add(Me.Debug)
        Me.TC.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.TC.Location = New System.Drawing.Point(0, 8)
        Me.TC.Name = "TC"
        Me.TC.SelectedIndex = 0
        Me.TC.Size = New System.Drawing.Size(867, 674)
        Me.TC.TabIndex = 5
        '
        'TimerK5
        '
        Me.TimerK5.Interval = 200
        '
        'TimerServices
        '
        Me.TimerServices.Interval = 2000
        '
        'PanelOnline
        '
        Me.PanelOnline.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelOnline.Location = New System.Drawing.Point(0, 0)
        Me.PanelOnline.Name = "PanelOnline"
        Me.PanelOnline.Size = New System.Drawing.Size(867, 5)
        Me.PanelOnline.TabIndex = 32
        '
        'frmDeviceBCU500
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(867, 682)
        Me.Controls.Add(Me.PanelOnline)
        Me.Controls.Add(Me.TC)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmDeviceBCU500"
        Me.Text = "BCU 500"
        Me.Debug.ResumeLayout(False)
        Me.Debug.PerformLayout()
        Me.Statistics.ResumeLayout(False)
        Me.TCStat.ResumeLayout(False)
        Me.TbPgUserStat_.ResumeLayout(False)
        Me.GrpBxUserErrors1.ResumeLayout(False)
        Me.TbPgStat_ges.ResumeLayout(False)
        Me.GrpBxErrors1.ResumeLayout(False)
        Me.TbPgStat_Hist.ResumeLayout(False)
        Me.GrpBxHistorie.ResumeLayout(False)
        Me.GrpBxHistorie.PerformLayout()
        Me.GrpBxHistorieRawData.ResumeLayout(False)
        Me.GrpBxHistorieRawData.PerformLayout()
        Me.TbPgPowerModul.ResumeLayout(False)
        Me.Parameters.ResumeLayout(False)
        Me.GrpBxParasFile.ResumeLayout(False)
        Me.GrpBxParaTool.ResumeLayout(False)
        Me.GrpBxParasDev.ResumeLayout(False)
        Me.TCParameter.ResumeLayout(False)
        Me.TbPgBrenner.ResumeLayout(False)
        Me.GroupBox14.ResumeLayout(False)
        Me.GroupBox14.PerformLayout()
        Me.GroupBox13.ResumeLayout(False)
        Me.GroupBox13.PerformLayout()
        Me.GroupBox12.ResumeLayout(False)
        Me.GroupBox12.PerformLayout()
        Me.GroupBox11.ResumeLayout(False)
        Me.GroupBox11.PerformLayout()
        Me.TbPgLimits.ResumeLayout(False)
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox10.PerformLayout()
        Me.TbPgAir.ResumeLayout(False)
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.TbPgTC.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.TbPgCommon.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.TbPgExtras.ResumeLayout(False)
        Me.GrpBxBCS3.ResumeLayout(False)
        Me.GroupBox15.ResumeLayout(False)
        Me.GroupBox15.PerformLayout()
        Me.GrpBxHWParas.ResumeLayout(False)
        Me.GrpBxHWParas.PerformLayout()
        Me.GrpBxPassword.ResumeLayout(False)
        Me.GrpBxPassword.PerformLayout()
        Me.TbPgBusmodul.ResumeLayout(False)
        Me.TbPgBusmodul.PerformLayout()
        Me.ProcessValues.ResumeLayout(False)
        Me.ProcessValues.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrpBxHB.ResumeLayout(False)
        Me.GrpBxHB.PerformLayout()
        Me.GrpBxHBModeSoll.ResumeLayout(False)
        Me.GrpBxHBModeSoll.PerformLayout()
        Me.GrpBxProcess.ResumeLayout(False)
        Me.GrpBxProcess.PerformLayout()
        Me.GrpBxInputs.ResumeLayout(False)
        Me.GrpBxInputs.PerformLayout()
        Me.GrpBxOutputs.ResumeLayout(False)
        Me.GrpBxOutputs.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TC.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    '<<<

#End Region

End Class
