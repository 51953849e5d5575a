' Prepares the BCU500 device form when it loads. It positions and localizes the controls, records
' the window title, reads the firmware and subscribes to the device's messages. Next it makes sure
' each edit list and each infonumber list on myDevice exists, building one only while it is still
' Nothing. On every load it maps each infonumber-list slot to its infonumber through InitViewItem.
' The statistic lists take their size from their edit lists, so those edit lists are filled first;
' the handler then converts loaded project data offline or starts a hardware-parameter read
' online.
Option Strict Off
Option Explicit On

Imports System.Windows.Forms
Imports BCU500.modFCU500
Imports PrideToInterfaces.Types
Partial Public Class frmDeviceBCU500
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Load handler that sets up all per-device lists. The lists live on myDevice, so a second load
    ''' for the same device reuses them and only repeats the InitViewItem mappings, the ArrangeEdits
    ''' calls and the final data branch. The order of the blocks matters: the combo boxes are read
    ''' for their item counts, the edit lists feed the sizes of K5Stat, K5UserStat and
    ''' K5PowerModulStat, and the data branch needs every list mapped first.
    ''' </summary>
    Private Sub frmDevice_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'Positioniere ProcessValues Controls
        PosControlsInProcessValues()

        'Sprache einstellen
        SetLanguage(Trans.CurrentLanguage)

        ' FrmTextOrg keeps the title as it stands after SetLanguage and before GetFW runs and
        ' before "()" may be appended below.
        FrmTextOrg = Me.Text

        'FW lesen
        GetFW()

        ' Makes sure the title holds an opening parenthesis: a title "BCU500" becomes "BCU500()",
        ' while one already holding "(" stays as it is.
        If Me.Text.IndexOf("(") < 0 Then
            Me.Text = Me.Text & "()"
        End If

        ' From here on ReceiveMyMessage handles each SendMyMessage event that myDevice raises, and
        ' the handler is added on every load of the form.
        AddHandler myDevice.SendMyMessage, AddressOf ReceiveMyMessage


        'Werte für K1 Daten initialisieren
        If IsNothing(myDevice.K1Data) Then
            ' K1Data is created only when missing, so data from an earlier load stays in the
            ' object, apart from the flag reset on the next line.
            myDevice.K1Data = New clsDeviceBCU500.clsK1Data
        End If
        myDevice.K1Data.DataValid = False ' für beim Lesen überprüfen, da gibts die Daten noch nicht

        ' i serves as the loop counter and, in places, as a list size. AnzBytes holds the length
        ' of a counter list so it can offset the stat slots after it. Anz records whether both
        ' K5HWParas and K5Paras hold loaded project data.
        Dim i As Integer
        Dim Anz As Boolean
        Dim AnzBytes As Integer

        If IsNothing(myDevice.ProcessEdit) Then 'ProcessEdit wird schon bei Init Projectdata belegt, aber nur einmal!!!
            ' The ids 1 to 8 passed here are small sequence values, unlike the four-digit
            ' infonumbers in the lists below. ArrangeEdits for this list runs only when the list
            ' is built here, and not on later loads.
            myDevice.ProcessEdit = New clsDeviceBCU500.clsListEditVisuItems
            myDevice.ProcessEdit.AddItem(1, "Netzspannung")
            myDevice.ProcessEdit.AddItem(2, "Restlaufzeit TC")
            myDevice.ProcessEdit.AddItem(3, "Restlaufzeit")
            myDevice.ProcessEdit.AddItem(4, "COM Access")
            myDevice.ProcessEdit.AddItem(5, "Flammenstrom")
            myDevice.ProcessEdit.AddItem(6, "Eingang Bus 0")
            myDevice.ProcessEdit.AddItem(7, "Eingang Bus 1")
            myDevice.ProcessEdit.AddItem(8, "Ausgang Bus 0")
            ArrangeEdits(myDevice.ProcessEdit, GrpBxValues)
        End If

        'K5-Parameter
        If IsNothing(myDevice.K5Paras) Then myDevice.Init_ListInfonumbers(myDevice.K5Paras, 43)

        'Init List und View für K5 Parameter
        myDevice.K5Paras.InitViewItem(40, 4249, 2, 1, 0, 0, cbbxP78.Items.Count - 1, 4, 0)
        ' K5Paras was sized to 43 slots, and the InitViewItem calls from here on fill indices 0 to
        ' 42 once each, though not in index order. For a combo-box parameter the seventh argument
        ' is the combo's item count minus one, read now after SetLanguage; an empty combo would
        ' pass -1, and adding or removing entries changes that value.
        myDevice.K5Paras.InitViewItem(41, 3122, 2, 1, 0, 0, CbbxP79.Items.Count - 1, 4, 0)
        ' This is the first entry of the block with a negative fifth argument (-1). Lines for
        ' indices 13 and 27 pass -1.0 and -2.0 in the same position; all the others pass 0.
        myDevice.K5Paras.InitViewItem(2, 3116, 0, 1, -1, 0, CbbxP07.Items.Count - 1, 4, 0)

        ' Text-box parameters pass a fixed seventh argument, here 5, instead of a combo count. The
        ' tooltip beside each one is set after its InitViewItem call, so getLimitString looks up
        ' the same infonumber once that item is registered.
        myDevice.K5Paras.InitViewItem(4, 519, 2, 0.1, 0.0#, 0, 5, 4, 0) 'Leistung 1
        ToolTipFCU.SetToolTip(TxtBxP93, myDevice.K5Paras.getLimitString(519))
        myDevice.K5Paras.InitViewItem(5, 3128, 2, 0.1, 0.0#, 2, 10, 4, 0) 'Zündleistung
        ToolTipFCU.SetToolTip(TxtBxP94, myDevice.K5Paras.getLimitString(3128))
        myDevice.K5Paras.InitViewItem(6, 3129, 2, 0.1, 0.0#, 0, 20, 4, 0) 'Dauer Zündleistung
        ToolTipFCU.SetToolTip(TxtBxP95, myDevice.K5Paras.getLimitString(3129))
        myDevice.K5Paras.InitViewItem(7, 3130, 2, 0.1, 0.0#, 2, 10, 4, 0) 'Reglerstart
        ToolTipFCU.SetToolTip(TxtBxP96, myDevice.K5Paras.getLimitString(3130))
        myDevice.K5Paras.InitViewItem(8, 3131, 2, 0.1, 0.0#, 0, 20, 4, 0) 'Reglerstartzeit
        ToolTipFCU.SetToolTip(TxtBxP97, myDevice.K5Paras.getLimitString(3131))
        myDevice.K5Paras.InitViewItem(3, 3118, 0, 1, 0.0#, 0, 4, 4, 0) 'Anzahl zuläsiger Störfälle
        myDevice.K5Paras.InitViewItem(13, 3802, 2, 0.1, -1.0#, 0, CbbxP19.Items.Count - 1, 4, 0) 'Temperatursperre

        ' Indices 0 and 1 are registered here, after index 13, which shows that the call order is
        ' free. Only the slot number decides where each infonumber sits in K5Paras.
        myDevice.K5Paras.InitViewItem(1, 4246, 0, 1, 0.0#, 0, CbbxP04.Items.Count - 1, 4, 0) 'Pumpenstandzeit
        myDevice.K5Paras.InitViewItem(0, 3110, 2, 1, 0.0#, 1, 20, 4, 0) 'Betriebsstunden zum Service
        ToolTipFCU.SetToolTip(TxtBxP01, myDevice.K5Paras.getLimitString(3110))
        myDevice.K5Paras.InitViewItem(9, 3157, 0, 1, 0.0#, 0, CbBxP10.Items.Count - 1, 4, 0) 'Freilaufsteuerung
        myDevice.K5Paras.InitViewItem(10, 3798, 0, 1, 0.0#, 0, CbbxP12.Items.Count - 1, 4, 0) 'Freilaufsteuerung
        myDevice.K5Paras.InitViewItem(11, 3799, 0, 1, 0.0#, 0, CbbxP13.Items.Count - 1, 4, 0) 'Freilaufsteuerung
        myDevice.K5Paras.InitViewItem(12, 3800, 0, 1, 0.0#, 0, CbbxP15.Items.Count - 1, 4, 0) 'Freilaufsteuerung

        ' Index 14 and the delay items at indices 17 and 19 pass 6000 as the seventh argument. The
        ' ignition items at indices 31 and 28 pass 3600.
        myDevice.K5Paras.InitViewItem(14, 3143, 2, 0.1, 0.0#, 0, 6000, 4, 0) 'Verzögerung TC-Wechsel
        ToolTipFCU.SetToolTip(TxtBxP30, myDevice.K5Paras.getLimitString(3143))

        myDevice.K5Paras.InitViewItem(21, 3810, 0, 1, 0.0#, 0, cbbxP40.Items.Count - 1, 4, 0) 'Analogeingang, Digitaleingang
        myDevice.K5Paras.InitViewItem(22, 3811, 0, 1, 0.0#, 0, cbbxP41.Items.Count - 1, 4, 0) 'Analogeingang, Digitaleingang
        ' Indices 23 and 25 pass 250.0 directly and get tooltips through TxtBxP42 and TxtBxP44.
        ' Their neighbours 21, 22 and 24 take their upper value from combo boxes.
        myDevice.K5Paras.InitViewItem(23, 3812, 2, 0.1, 0.0#, 0, 250.0#, 4, 0) 'Analogeingang, Digitaleingang
        myDevice.K5Paras.InitViewItem(24, 3142, 2, 1, 0#, 0, cbbxP43.Items.Count - 1, 4, 0) 'Analogeingang, Digitaleingang
        myDevice.K5Paras.InitViewItem(25, 3813, 2, 0.1, 0.0#, 0, 250.0#, 4, 0) 'Analogeingang, Digitaleingang
        ToolTipFCU.SetToolTip(TxtBxP42, myDevice.K5Paras.getLimitString(3812))
        ToolTipFCU.SetToolTip(TxtBxP44, myDevice.K5Paras.getLimitString(3813))

        ' Indices 15 to 20 are filled in the order 16, 17, 18, 19, 20, 15. Two of them, for
        ' infonumbers 3807 and 518, are text boxes with tooltips; the rest are combo boxes.
        myDevice.K5Paras.InitViewItem(16, 4247, 0, 1, 0.0#, 0, cbbxP33.Items.Count - 1, 4, 0) 'Eingang 6-8
        myDevice.K5Paras.InitViewItem(17, 3807, 2, 0.1, 0.0#, 0, 6000, 4, 0) 'Verzögerung Eing. 6-8
        ToolTipFCU.SetToolTip(TxtBxP34, myDevice.K5Paras.getLimitString(3807))
        myDevice.K5Paras.InitViewItem(18, 3808, 0, 1, 0.0#, 0, cbbxP35.Items.Count - 1, 4, 0) 'Eingang 6-8
        myDevice.K5Paras.InitViewItem(19, 518, 2, 0.1, 0.0#, 0, 6000, 4, 0) 'Verzögerung Eing. 6-8
        ToolTipFCU.SetToolTip(TxtBxP37, myDevice.K5Paras.getLimitString(518))
        myDevice.K5Paras.InitViewItem(20, 3809, 0, 1, 0.0#, 0, cbbxP38.Items.Count - 1, 4, 0) 'Eingang 6-8
        myDevice.K5Paras.InitViewItem(15, 3806, 0, 1, 0.0#, 0, cbbxP32.Items.Count - 1, 4, 0) 'Eingang 6-8

        myDevice.K5Paras.InitViewItem(26, 3816, 0, 1, 0.0#, 0, cbbxP51.Items.Count - 1, 4, 0) 'Gasventilkennlinie
        ' Index 27 is the only K5Paras slot with -2.0 in the fifth position.
        myDevice.K5Paras.InitViewItem(27, 4248, 0, 1, -2.0#, 0, cbbxP52.Items.Count - 1, 4, 0) 'Gasventilkennlinie
        myDevice.K5Paras.InitViewItem(28, 3820, 2, 0.1, 0.0#, 3, 3600, 4, 0) 'Gasventilkennlinie
        ' Index 29 pairs 0 in the third position with a factor of 0.1, while the other 0.1 entries
        ' pass 2 there.
        myDevice.K5Paras.InitViewItem(29, 3822, 0, 0.1, 0.0#, 2, 25, 4, 0) 'Gasventilkennlinie
        ToolTipFCU.SetToolTip(TxtBxP56, myDevice.K5Paras.getLimitString(3820))
        ToolTipFCU.SetToolTip(TxtBxP59, myDevice.K5Paras.getLimitString(3822))

        myDevice.K5Paras.InitViewItem(30, 3126, 2, 0.1, 0.0#, 0, 250, 4, 0) 'Zündung 0 - Atmung
        ToolTipFCU.SetToolTip(TxtBxP61, myDevice.K5Paras.getLimitString(3126))
        myDevice.K5Paras.InitViewItem(31, 3127, 2, 0.1, 0.0#, 0, 3600, 4, 0) 'Zündung 0 - Atmung
        myDevice.K5Paras.InitViewItem(32, 3823, 2, 0.1, 0.0#, 0, 250, 4, 0) 'Zündung 0 - Atmung
        ToolTipFCU.SetToolTip(TxtBxP62, myDevice.K5Paras.getLimitString(3127))
        ToolTipFCU.SetToolTip(TxtBxP63, myDevice.K5Paras.getLimitString(3823))

        myDevice.K5Paras.InitViewItem(33, 3140, 0, 1, 0.0#, 0, cbbxP67.Items.Count - 1, 4, 0) 'TW Zone
        myDevice.K5Paras.InitViewItem(34, 2660, 0, 1, 0.0#, 0, cbbxP69.Items.Count - 1, 4, 0) 'Betriebsphasentabelle
        myDevice.K5Paras.InitViewItem(35, 2661, 0, 1, 0.0#, 0, cbbxP70.Items.Count - 1, 4, 0) 'Betriebsphasentabelle
        myDevice.K5Paras.InitViewItem(36, 2662, 0, 1, 0.0#, 0, cbbxP71.Items.Count - 1, 4, 0) 'Betriebsphasentabelle
        myDevice.K5Paras.InitViewItem(37, 2663, 0, 1, 0.0#, 0, cbbxP72.Items.Count - 1, 4, 0) 'Betriebsphasentabelle
        myDevice.K5Paras.InitViewItem(38, 2664, 0, 1, 0.0#, 0, cbbxP73.Items.Count - 1, 4, 0) 'Betriebsphasentabelle

        ' Index 42 is registered before index 39. Both are combo-backed, with upper values from
        ' CbbxP80 and CbbxP75.
        myDevice.K5Paras.InitViewItem(42, 4250, 0, 1, 0.0#, 0, CbbxP80.Items.Count - 1, 4, 0) 'Anlagentyp BCU520 Infoblatt 3825

        myDevice.K5Paras.InitViewItem(39, 3825, 0, 1, 0.0#, 0, CbbxP75.Items.Count - 1, 4, 0) 'Infoblatt 3825

        ' The progress bar goes back to zero only when K5Paras already holds project data.
        If myDevice.K5Paras.ProjectdataLoaded Then
            ProgBarParas.Value = 0
        End If

        ' The Ralravio stat list is built only once per device. Its item order is the order of the
        ' AddItem calls, and the K5Stat mapping further down relies on that order.
        If IsNothing(myDevice.RalravioStatEdit) Then

            myDevice.RalravioStatEdit = New clsDeviceBCU500.clsListEditVisuItems

            ' For the two-digit codes the infonumber is 3200 plus the code: "01" gives 3201 and
            ' "53" gives 3253. Entries whose code is non-numeric, such as "Ac" with 3300, do not
            ' follow that rule.
            myDevice.RalravioStatEdit.AddItem(3201, GetFCodeText("01")) 'Spannung Netz - kommt ja nicht
            myDevice.RalravioStatEdit.AddItem(3204, GetFCodeText("04")) 'Kontrollprogramm defekt - kommt als Error, aber nicht als Störung
            myDevice.RalravioStatEdit.AddItem(3205, GetFCodeText("05")) 'Startvorgang fehlgeschlagen Bezi
            myDevice.RalravioStatEdit.AddItem(3206, GetFCodeText("06")) 'zl Beginn der Betriebsphase - kommt als Error aber nicht als Störung
            myDevice.RalravioStatEdit.AddItem(3207, GetFCodeText("07")) 'Brennstoffmangel bei BeV Ende, bei Ionisationssignal
            myDevice.RalravioStatEdit.AddItem(3208, GetFCodeText("08")) 'Brennstoffmangel bei BetrZeit Regler Ende
            myDevice.RalravioStatEdit.AddItem(3209, GetFCodeText("09")) 'Brennstoffmangel bei BeV Zündleiszu
            myDevice.RalravioStatEdit.AddItem(3210, GetFCodeText("10")) 'Brennstoffmangel bei BeV Beginn Regler
            myDevice.RalravioStatEdit.AddItem(3211, GetFCodeText("11")) 'Brennstoffmangel bei BeV Start
            myDevice.RalravioStatEdit.AddItem(3220, GetFCodeText("20")) 'Kommt als Error aber nicht als Störung
            myDevice.RalravioStatEdit.AddItem(3221, GetFCodeText("21")) 'Brennstoffmangel bei Ionisationssignal 
            myDevice.RalravioStatEdit.AddItem(3222, GetFCodeText("22")) 'Brennstoffmangel bei Ionisationssignal
            myDevice.RalravioStatEdit.AddItem(3223, GetFCodeText("23")) 'Brennstoffmangel bei BeV Startzeit Kl ZU
            myDevice.RalravioStatEdit.AddItem(3224, GetFCodeText("24")) 'Falsches Phasensignal
            myDevice.RalravioStatEdit.AddItem(3230, GetFCodeText("30")) 'Zündung 0
            myDevice.RalravioStatEdit.AddItem(3231, GetFCodeText("31")) 'Zündung 1
            myDevice.RalravioStatEdit.AddItem(3232, GetFCodeText("32")) 'Zündung2
            myDevice.RalravioStatEdit.AddItem(3233, GetFCodeText("33")) 'Zündung 3
            myDevice.RalravioStatEdit.AddItem(3235, GetFCodeText("35")) 'Fehler Steuerausgang in Test Zündltg zu
            myDevice.RalravioStatEdit.AddItem(3236, GetFCodeText("36")) 'Frequenz abgefallen
            myDevice.RalravioStatEdit.AddItem(3240, GetFCodeText("40")) 'Interne Störung Gasventil zu
            myDevice.RalravioStatEdit.AddItem(3241, GetFCodeText("41")) 'Interne Störung Luftklappe zu
            myDevice.RalravioStatEdit.AddItem(3242, GetFCodeText("42")) 'Interne Störung Zündung zu
            myDevice.RalravioStatEdit.AddItem(3244, GetFCodeText("44")) 'Interne Störung Phasensignal fehlt
            myDevice.RalravioStatEdit.AddItem(3250, GetFCodeText("50")) 'Störung Spannung Flammensignal interne Unterbrechnung
            myDevice.RalravioStatEdit.AddItem(3251, GetFCodeText("51")) 'Störung Luftklappe auf AUF, Interne Unterbrechnung
            myDevice.RalravioStatEdit.AddItem(3252, GetFCodeText("52")) 'Störung Luftklappe auf AUF, Interne Unterbrechnung
            myDevice.RalravioStatEdit.AddItem(3253, GetFCodeText("53")) 'Störung Gasventil zu
            myDevice.RalravioStatEdit.AddItem(3280, GetFCodeText("80")) 'Interne Störung Fehler Frequenzumschaltung
            myDevice.RalravioStatEdit.AddItem(3289, GetFCodeText("89")) 'Kommt als Error aber nicht als Störung, Fehler 
            myDevice.RalravioStatEdit.AddItem(3294, GetFCodeText("94")) 'Kommt als Error aber nicht als Störung, Störung
            myDevice.RalravioStatEdit.AddItem(3295, GetFCodeText("95")) 'Kommt als Error aber nicht als Störung, Störung
            myDevice.RalravioStatEdit.AddItem(3296, GetFCodeText("96")) 'Kommt als Error aber nicht als Störung, Störung
            myDevice.RalravioStatEdit.AddItem(3297, GetFCodeText("97")) 'Kommt als Error aber nicht als Störung, Störung
            myDevice.RalravioStatEdit.AddItem(3298, GetFCodeText("98")) 'Kommt als Error aber nicht als Störung, Störung 
            myDevice.RalravioStatEdit.AddItem(3299, GetFCodeText("99")) 'Kommt als Error aber nicht als Störung, Störung
            myDevice.RalravioStatEdit.AddItem(3300, GetFCodeText("Ac")) 'Kommt als Error aber nicht als Störung, Störung
            myDevice.RalravioStatEdit.AddItem(3301, GetFCodeText("Ao")) 'Kommt als Error aber nicht als Störung, Störung
            myDevice.RalravioStatEdit.AddItem(3302, GetFCodeText("Ai")) 'Kommt als Error aber nicht als Störung, Störung

            ' Only two entries of the c series exist, for "c1" at 3311 and "c8" at 3318. The "d"
            ' codes follow in a loop.
            myDevice.RalravioStatEdit.AddItem(3311, GetFCodeText("c1")) 'Brenner ist ausgesteuert, aber veränderte Messwerte, BE_Error, Start 1
            myDevice.RalravioStatEdit.AddItem(3318, GetFCodeText("c8")) 'Regelfähigkeitsfehler / start seriell

            ' Each loop builds the code from a letter plus the offset from the loop start. For
            ' example, i = 3323 gives "d" + "3" = "d3", and in the next loop i = 3337 gives "o7".
            For i = 3320 To 3329
                myDevice.RalravioStatEdit.AddItem(i, GetFCodeText("d" + (i - 3320).ToString))
            Next

            'Störungszähler
            For i = 3330 To 3339
                myDevice.RalravioStatEdit.AddItem(i, GetFCodeText("o" + (i - 3330).ToString))
            Next

            'Warnungen
            For i = 3340 To 3349
                myDevice.RalravioStatEdit.AddItem(i, GetFCodeText("u" + (i - 3340).ToString))
            Next

            'Spezial Fehler
            myDevice.RalravioStatEdit.AddItem(3430, GetFCodeText("bc"))
            myDevice.RalravioStatEdit.AddItem(3432, GetFCodeText("dP"))
            myDevice.RalravioStatEdit.AddItem(3431, GetFCodeText("bE"))

            ' The n codes, 3350 to 3355 as "n0" to "n5", come after the special codes, so the list
            ' is not in numeric infonumber order.
            For i = 3350 To 3355
                myDevice.RalravioStatEdit.AddItem(i, GetFCodeText("n" + (i - 3350).ToString))
            Next

        End If

        'Lantevex Zähler
        If IsNothing(myDevice.RalravioCounterEdit) Then

            ' Each labelled counter entry is followed by the next infonumber with an empty label.
            ' Both entries take their own list position and later their own K5Stat slot, which
            ' gives 34 entries in this list.
            myDevice.RalravioCounterEdit = New clsDeviceBCU500.clsListEditVisuItems

            myDevice.RalravioCounterEdit.AddItem(3458, msg("StdNetz"))
            myDevice.RalravioCounterEdit.AddItem(3459, "")
            myDevice.RalravioCounterEdit.AddItem(3462, msg("StdStart"))
            myDevice.RalravioCounterEdit.AddItem(3463, "")
            myDevice.RalravioCounterEdit.AddItem(3492, msg("StdBetrieb"))
            myDevice.RalravioCounterEdit.AddItem(3493, "")

            myDevice.RalravioCounterEdit.AddItem(3456, msg("AnzNetz"))
            myDevice.RalravioCounterEdit.AddItem(3457, "")
            myDevice.RalravioCounterEdit.AddItem(3460, msg("AnzStart"))
            myDevice.RalravioCounterEdit.AddItem(3461, "")

            myDevice.RalravioCounterEdit.AddItem(3494, msg("AnzV1"))
            myDevice.RalravioCounterEdit.AddItem(3495, "")
            myDevice.RalravioCounterEdit.AddItem(3468, msg("AnzV2"))
            myDevice.RalravioCounterEdit.AddItem(3469, "")
            myDevice.RalravioCounterEdit.AddItem(3496, msg("AnzV3"))
            myDevice.RalravioCounterEdit.AddItem(3497, "")
            ' The fourth pair, 4251/4252, lies outside the 34xx range of the other pairs.
            myDevice.RalravioCounterEdit.AddItem(4251, msg("AnzV4"))
            myDevice.RalravioCounterEdit.AddItem(4252, "")

            myDevice.RalravioCounterEdit.AddItem(3464, msg("AnzZuendungen"))
            myDevice.RalravioCounterEdit.AddItem(3465, "")

            myDevice.RalravioCounterEdit.AddItem(3834, msg("AnzRegfrei"))
            myDevice.RalravioCounterEdit.AddItem(3835, "")

            myDevice.RalravioCounterEdit.AddItem(3846, msg("AnzMaxLeist"))
            myDevice.RalravioCounterEdit.AddItem(3847, "")
            myDevice.RalravioCounterEdit.AddItem(3850, msg("AnzMinLeist"))
            myDevice.RalravioCounterEdit.AddItem(3851, "")
            myDevice.RalravioCounterEdit.AddItem(3854, msg("AnzZuendLeist"))
            myDevice.RalravioCounterEdit.AddItem(3855, "")
            myDevice.RalravioCounterEdit.AddItem(3858, msg("AnzGeblaese"))
            myDevice.RalravioCounterEdit.AddItem(3859, "")

            myDevice.RalravioCounterEdit.AddItem(3862, msg("AnzStoerung"))
            myDevice.RalravioCounterEdit.AddItem(3863, "")

            myDevice.RalravioCounterEdit.AddItem(3498, msg("AnzBetrieb"))
            myDevice.RalravioCounterEdit.AddItem(3499, "")
        End If

        ' ArrangeEdits runs on every load, even when the two Ralravio lists came from an earlier
        ' load or from project data.
        ArrangeEdits(myDevice.RalravioStatEdit, PanelErrors1)
        ArrangeEdits(myDevice.RalravioCounterEdit, GrpBxCounter1)

        'Lantevex Störungen, Zähler, Warnungen
        If IsNothing(myDevice.K5Stat) Then
            ' K5Stat is sized as counter entries plus stat entries. With the lists built above,
            ' and GetAnz counting one per AddItem, that is 34 + 80 = 114 slots. The size is set
            ' only when K5Stat is still Nothing.
            i = myDevice.RalravioCounterEdit.GetAnz + myDevice.RalravioStatEdit.GetAnz
            myDevice.Init_ListInfonumbers(myDevice.K5Stat, i)
        End If

        ' Counter entries take slots 0 to GetAnz - 1 in list order. Empty-labelled entries count
        ' too, so slot 1 holds 3459 from the pair that starts with 3458.
        For i = 0 To myDevice.RalravioCounterEdit.GetAnz - 1
            If Not IsNothing(myDevice.RalravioCounterEdit.EditVisuItems(i)) Then
                ' Counter and stat slots all use the same remaining arguments: 2, 1, 0.0, 0,
                ' 65535, 5 and 0.
                myDevice.K5Stat.InitViewItem(i, myDevice.RalravioCounterEdit.EditVisuItems(i).Infonumber, 2, 1, 0.0#, 0, 65535, 5, 0)
            End If
        Next

        ' AnzBytes, the counter count, serves as the offset where the stat entries begin. With 34
        ' counters, slot 34 maps to stat item 0 (3201) and slot 113 to stat item 79 (3355).
        AnzBytes = myDevice.RalravioCounterEdit.GetAnz
        For i = AnzBytes To AnzBytes + myDevice.RalravioStatEdit.GetAnz - 1
            If Not IsNothing(myDevice.RalravioStatEdit.EditVisuItems(i - AnzBytes)) Then
                myDevice.K5Stat.InitViewItem(i, myDevice.RalravioStatEdit.EditVisuItems(i - AnzBytes).Infonumber, 2, 1, 0.0#, 0, 65535, 5, 0)
            End If
        Next

        ' The user stat list repeats the Ralravio stat list with codes and order unchanged and
        ' each infonumber raised by 300: 3201 becomes 3501, the loop start 3320 becomes 3620, and
        ' the special 3430 becomes 3730.
        If IsNothing(myDevice.UserStatEdit) Then

            myDevice.UserStatEdit = New clsDeviceBCU500.clsListEditVisuItems

            myDevice.UserStatEdit.AddItem(3501, GetFCodeText("01")) 'Spannung Netz - kommt ja nicht
            myDevice.UserStatEdit.AddItem(3504, GetFCodeText("04")) 'Kontrollprogramm defekt - kommt als Error, aber nicht als Störung
            myDevice.UserStatEdit.AddItem(3505, GetFCodeText("05")) 'Startvorgang fehlgeschlagen Bezi
            myDevice.UserStatEdit.AddItem(3506, GetFCodeText("06")) 'zl Beginn der Betriebsphase - kommt als Error aber nicht als Störung
            myDevice.UserStatEdit.AddItem(3507, GetFCodeText("07")) 'Brennstoffmangel bei BeV Ende, bei Ionisationssignal
            myDevice.UserStatEdit.AddItem(3508, GetFCodeText("08")) 'Brennstoffmangel bei BetrZeit Regler Ende
            myDevice.UserStatEdit.AddItem(3509, GetFCodeText("09")) 'Brennstoffmangel bei BeV Zündleiszu
            myDevice.UserStatEdit.AddItem(3510, GetFCodeText("10")) 'Brennstoffmangel bei BeV Beginn Regler
            myDevice.UserStatEdit.AddItem(3511, GetFCodeText("11")) 'Brennstoffmangel bei BeV Start
            myDevice.UserStatEdit.AddItem(3520, GetFCodeText("20")) 'Kommt als Error aber nicht als Störung
            myDevice.UserStatEdit.AddItem(3521, GetFCodeText("21")) 'Brennstoffmangel bei Ionisationssignal 
            myDevice.UserStatEdit.AddItem(3522, GetFCodeText("22")) 'Brennstoffmangel bei Ionisationssignal
            myDevice.UserStatEdit.AddItem(3523, GetFCodeText("23")) 'Brennstoffmangel bei BeV Startzeit Kl ZU
            myDevice.UserStatEdit.AddItem(3524, GetFCodeText("24")) 'Falsches Phasensignal
            myDevice.UserStatEdit.AddItem(3530, GetFCodeText("30")) 'Zündung 0
            myDevice.UserStatEdit.AddItem(3531, GetFCodeText("31")) 'Zündung 1
            myDevice.UserStatEdit.AddItem(3532, GetFCodeText("32")) 'Zündung2
            myDevice.UserStatEdit.AddItem(3533, GetFCodeText("33")) 'Zündung 3
            myDevice.UserStatEdit.AddItem(3535, GetFCodeText("35")) 'Fehler Steuerausgang in Test Zündltg zu
            myDevice.UserStatEdit.AddItem(3536, GetFCodeText("36")) 'Frequenz abgefallen
            myDevice.UserStatEdit.AddItem(3540, GetFCodeText("40")) 'Interne Störung Gasventil zu
            myDevice.UserStatEdit.AddItem(3541, GetFCodeText("41")) 'Interne Störung Luftklappe zu
            myDevice.UserStatEdit.AddItem(3542, GetFCodeText("42")) 'Interne Störung Zündung zu
            myDevice.UserStatEdit.AddItem(3544, GetFCodeText("44")) 'Interne Störung Phasensignal fehlt
            myDevice.UserStatEdit.AddItem(3550, GetFCodeText("50")) 'Störung Spannung Flammensignal interne Unterbrechnung
            myDevice.UserStatEdit.AddItem(3551, GetFCodeText("51")) 'Störung Luftklappe auf AUF, Interne Unterbrechnung
            myDevice.UserStatEdit.AddItem(3552, GetFCodeText("52")) 'Störung Luftklappe auf AUF, Interne Unterbrechnung
            myDevice.UserStatEdit.AddItem(3553, GetFCodeText("53")) 'Störung Gasventil zu
            myDevice.UserStatEdit.AddItem(3580, GetFCodeText("80")) 'Interne Störung Fehler Frequenzumschaltung
            myDevice.UserStatEdit.AddItem(3589, GetFCodeText("89")) 'Kommt als Error aber nicht als Störung, Fehler 
            myDevice.UserStatEdit.AddItem(3594, GetFCodeText("94")) 'Kommt als Error aber nicht als Störung, Störung
            myDevice.UserStatEdit.AddItem(3595, GetFCodeText("95")) 'Kommt als Error aber nicht als Störung, Störung
            myDevice.UserStatEdit.AddItem(3596, GetFCodeText("96")) 'Kommt als Error aber nicht als Störung, Störung
            myDevice.UserStatEdit.AddItem(3597, GetFCodeText("97")) 'Kommt als Error aber nicht als Störung, Störung
            myDevice.UserStatEdit.AddItem(3598, GetFCodeText("98")) 'Kommt als Error aber nicht als Störung, Störung 
            myDevice.UserStatEdit.AddItem(3599, GetFCodeText("99")) 'Kommt als Error aber nicht als Störung, Störung
            myDevice.UserStatEdit.AddItem(3600, GetFCodeText("Ac")) 'Kommt als Error aber nicht als Störung, Störung
            myDevice.UserStatEdit.AddItem(3601, GetFCodeText("Ao")) 'Kommt als Error aber nicht als Störung, Störung
            myDevice.UserStatEdit.AddItem(3602, GetFCodeText("Ai")) 'Kommt als Error aber nicht als Störung, Störung

            myDevice.UserStatEdit.AddItem(3611, GetFCodeText("c1")) 'Brenner ist ausgesteuert, aber veränderte Messwerte, BE_Error, Start 1
            myDevice.UserStatEdit.AddItem(3618, GetFCodeText("c8")) 'Regelfähigkeitsfehler / start seriell

            For i = 3620 To 3629
                myDevice.UserStatEdit.AddItem(i, GetFCodeText("d" + (i - 3620).ToString))
            Next

            'Störungszähler
            For i = 3630 To 3639
                myDevice.UserStatEdit.AddItem(i, GetFCodeText("o" + (i - 3630).ToString))
            Next

            'Warnungen
            For i = 3640 To 3649
                myDevice.UserStatEdit.AddItem(i, GetFCodeText("u" + (i - 3640).ToString))
            Next

            'Spezial Fehler
            myDevice.UserStatEdit.AddItem(3730, GetFCodeText("bc"))
            myDevice.UserStatEdit.AddItem(3732, GetFCodeText("dP"))
            myDevice.UserStatEdit.AddItem(3731, GetFCodeText("bE"))

            For i = 3650 To 3655
                myDevice.UserStatEdit.AddItem(i, GetFCodeText("n" + (i - 3650).ToString))
            Next

        End If

        'Benutzerzähler
        If IsNothing(myDevice.UserCounterEdit) Then

            ' User counters also come in labelled/empty pairs, 34 entries. Their infonumbers are
            ' not a fixed offset from the Ralravio counters: 3458 has 3758 as its counterpart, but
            ' 3494 has 3786.
            myDevice.UserCounterEdit = New clsDeviceBCU500.clsListEditVisuItems

            myDevice.UserCounterEdit.AddItem(3758, msg("StdNetz"))
            myDevice.UserCounterEdit.AddItem(3759, "")
            myDevice.UserCounterEdit.AddItem(3762, msg("StdStart"))
            myDevice.UserCounterEdit.AddItem(3763, "")
            myDevice.UserCounterEdit.AddItem(3792, msg("StdBetrieb"))
            myDevice.UserCounterEdit.AddItem(3793, "")

            myDevice.UserCounterEdit.AddItem(3756, msg("AnzNetz"))
            myDevice.UserCounterEdit.AddItem(3757, "")
            myDevice.UserCounterEdit.AddItem(3760, msg("AnzStart"))
            myDevice.UserCounterEdit.AddItem(3761, "")

            myDevice.UserCounterEdit.AddItem(3786, msg("AnzV1"))
            myDevice.UserCounterEdit.AddItem(3787, "")
            myDevice.UserCounterEdit.AddItem(3768, msg("AnzV2"))
            myDevice.UserCounterEdit.AddItem(3769, "")
            myDevice.UserCounterEdit.AddItem(3788, msg("AnzV3"))
            myDevice.UserCounterEdit.AddItem(3789, "")
            myDevice.UserCounterEdit.AddItem(4253, msg("AnzV4"))
            myDevice.UserCounterEdit.AddItem(4254, "")

            myDevice.UserCounterEdit.AddItem(3764, msg("AnzZuendungen"))
            myDevice.UserCounterEdit.AddItem(3765, "")

            myDevice.UserCounterEdit.AddItem(3836, msg("AnzRegfrei"))
            myDevice.UserCounterEdit.AddItem(3837, "")

            myDevice.UserCounterEdit.AddItem(3848, msg("AnzMaxLeist"))
            myDevice.UserCounterEdit.AddItem(3849, "")
            myDevice.UserCounterEdit.AddItem(3852, msg("AnzMinLeist"))
            myDevice.UserCounterEdit.AddItem(3853, "")
            myDevice.UserCounterEdit.AddItem(3856, msg("AnzZuendLeist"))
            myDevice.UserCounterEdit.AddItem(3857, "")
            myDevice.UserCounterEdit.AddItem(3860, msg("AnzGeblaese"))
            myDevice.UserCounterEdit.AddItem(3861, "")

            myDevice.UserCounterEdit.AddItem(3864, msg("AnzStoerung"))
            myDevice.UserCounterEdit.AddItem(3865, "")

            myDevice.UserCounterEdit.AddItem(3790, msg("AnzBetrieb"))
            myDevice.UserCounterEdit.AddItem(3791, "")
        End If

        ' As with the Ralravio lists, the layout runs on every load, whether or not the lists were
        ' just built.
        ArrangeEdits(myDevice.UserStatEdit, PanelUserErrors1)
        ArrangeEdits(myDevice.UserCounterEdit, GrpBxUserCounter1)

        If IsNothing(myDevice.K5UserStat) Then
            ' K5UserStat is sized the same way as K5Stat, 34 + 80 = 114 slots with the lists
            ' above, and only when it is still Nothing.
            i = myDevice.UserCounterEdit.GetAnz + myDevice.UserStatEdit.GetAnz
            myDevice.Init_ListInfonumbers(myDevice.K5UserStat, i)
        End If

        For i = 0 To myDevice.UserCounterEdit.GetAnz - 1
            If Not IsNothing(myDevice.UserCounterEdit.EditVisuItems(i)) Then
                myDevice.K5UserStat.InitViewItem(i, myDevice.UserCounterEdit.EditVisuItems(i).Infonumber, 2, 1, 0.0#, 0, 65535, 5, 0)
            End If
        Next

        ' The same offset scheme as K5Stat: the user stat entries start right after the user
        ' counter slots.
        AnzBytes = myDevice.UserCounterEdit.GetAnz
        For i = AnzBytes To AnzBytes + myDevice.UserStatEdit.GetAnz - 1
            If Not IsNothing(myDevice.UserStatEdit.EditVisuItems(i - AnzBytes)) Then
                myDevice.K5UserStat.InitViewItem(i, myDevice.UserStatEdit.EditVisuItems(i - AnzBytes).Infonumber, 2, 1, 0.0#, 0, 65535, 5, 0)
            End If
        Next

        If IsNothing(myDevice.K5History) Then
            ' 32 slots, which matches the 32 InitViewItem calls below: i runs from 0 up to 31.
            myDevice.Init_ListInfonumbers(myDevice.K5History, 32)
        End If

        i = 0
        ' Slots 0 to 9 take the odd infonumbers 555 to 573 in steps of 2.
        myDevice.K5History.InitViewItem(i, 555, 2, 1, 0.0#, 0, 65535, 5, 0) 'Historie
        i = i + 1
        myDevice.K5History.InitViewItem(i, 557, 2, 1, 0.0#, 0, 65535, 5, 0) 'Historie
        i = i + 1
        myDevice.K5History.InitViewItem(i, 559, 2, 1, 0.0#, 0, 65535, 5, 0) 'Historie
        i = i + 1
        myDevice.K5History.InitViewItem(i, 561, 2, 1, 0.0#, 0, 65535, 5, 0) 'Historie
        i = i + 1
        myDevice.K5History.InitViewItem(i, 563, 2, 1, 0.0#, 0, 65535, 5, 0) 'Historie
        i = i + 1
        myDevice.K5History.InitViewItem(i, 565, 2, 1, 0.0#, 0, 65535, 5, 0) 'Historie
        i = i + 1
        myDevice.K5History.InitViewItem(i, 567, 2, 1, 0.0#, 0, 65535, 5, 0) 'Historie
        i = i + 1
        myDevice.K5History.InitViewItem(i, 569, 2, 1, 0.0#, 0, 65535, 5, 0) 'Historie
        i = i + 1
        myDevice.K5History.InitViewItem(i, 571, 2, 1, 0.0#, 0, 65535, 5, 0) 'Historie
        i = i + 1
        myDevice.K5History.InitViewItem(i, 573, 2, 1, 0.0#, 0, 65535, 5, 0) 'Historie

        i = i + 1
        ' Slots 10 to 29 alternate an even infonumber from 556 to 574 with one from 3945 to 3954.
        ' For example, slot 12 is 558 and slot 13 is 3946.
        myDevice.K5History.InitViewItem(i, 556, 2, 1, 0.0#, 0, 65535, 5, 0) 'Historie
        i = i + 1
        myDevice.K5History.InitViewItem(i, 3945, 2, 1, 0.0#, 0, 65535, 5, 0) 'Historie
        i = i + 1
        myDevice.K5History.InitViewItem(i, 558, 2, 1, 0.0#, 0, 65535, 5, 0) 'Historie
        i = i + 1
        myDevice.K5History.InitViewItem(i, 3946, 2, 1, 0.0#, 0, 65535, 5, 0) 'Historie
        i = i + 1
        myDevice.K5History.InitViewItem(i, 560, 2, 1, 0.0#, 0, 65535, 5, 0) 'Historie
        i = i + 1
        myDevice.K5History.InitViewItem(i, 3947, 2, 1, 0.0#, 0, 65535, 5, 0) 'Historie
        i = i + 1
        myDevice.K5History.InitViewItem(i, 562, 2, 1, 0.0#, 0, 65535, 5, 0) 'Historie
        i = i + 1
        myDevice.K5History.InitViewItem(i, 3948, 2, 1, 0.0#, 0, 65535, 5, 0) 'Historie
        i = i + 1
        myDevice.K5History.InitViewItem(i, 564, 2, 1, 0.0#, 0, 65535, 5, 0) 'Historie
        i = i + 1
        myDevice.K5History.InitViewItem(i, 3949, 2, 1, 0.0#, 0, 65535, 5, 0) 'Historie
        i = i + 1
        myDevice.K5History.InitViewItem(i, 566, 2, 1, 0.0#, 0, 65535, 5, 0) 'Historie
        i = i + 1
        myDevice.K5History.InitViewItem(i, 3950, 2, 1, 0.0#, 0, 65535, 5, 0) 'Historie
        i = i + 1
        myDevice.K5History.InitViewItem(i, 568, 2, 1, 0.0#, 0, 65535, 5, 0) 'Historie
        i = i + 1
        myDevice.K5History.InitViewItem(i, 3951, 2, 1, 0.0#, 0, 65535, 5, 0) 'Historie
        i = i + 1
        myDevice.K5History.InitViewItem(i, 570, 2, 1, 0.0#, 0, 65535, 5, 0) 'Historie
        i = i + 1
        myDevice.K5History.InitViewItem(i, 3952, 2, 1, 0.0#, 0, 65535, 5, 0) 'Historie
        i = i + 1
        myDevice.K5History.InitViewItem(i, 572, 2, 1, 0.0#, 0, 65535, 5, 0) 'Historie
        i = i + 1
        myDevice.K5History.InitViewItem(i, 3953, 2, 1, 0.0#, 0, 65535, 5, 0) 'Historie
        i = i + 1
        myDevice.K5History.InitViewItem(i, 574, 2, 1, 0.0#, 0, 65535, 5, 0) 'Historie
        i = i + 1
        myDevice.K5History.InitViewItem(i, 3954, 2, 1, 0.0#, 0, 65535, 5, 0) 'Historie

        i = i + 1
        ' Slots 30 and 31 use 3458 and 3459, the same infonumbers as the first counter pair in the
        ' Ralravio counter list.
        myDevice.K5History.InitViewItem(i, 3458, 2, 1, 0.0#, 0, 65535, 5, 0) 'Historie
        i = i + 1
        myDevice.K5History.InitViewItem(i, 3459, 2, 1, 0.0#, 0, 65535, 5, 0) 'Historie

        If IsNothing(myDevice.PowerModulCounterEdit) Then

            ' Twelve labelled/empty pairs, 24 entries, with no network or start counters, unlike
            ' the other counter lists.
            myDevice.PowerModulCounterEdit = New clsDeviceBCU500.clsListEditVisuItems

            myDevice.PowerModulCounterEdit.AddItem(3896, msg("AnzV1"))
            myDevice.PowerModulCounterEdit.AddItem(3897, "")
            myDevice.PowerModulCounterEdit.AddItem(3898, msg("AnzV2"))
            myDevice.PowerModulCounterEdit.AddItem(3899, "")
            myDevice.PowerModulCounterEdit.AddItem(3900, msg("AnzV3"))
            myDevice.PowerModulCounterEdit.AddItem(3901, "")
            myDevice.PowerModulCounterEdit.AddItem(4255, msg("AnzV4"))
            myDevice.PowerModulCounterEdit.AddItem(4256, "")

            myDevice.PowerModulCounterEdit.AddItem(4263, msg("AnzZuendungen"))
            myDevice.PowerModulCounterEdit.AddItem(4264, "")

            myDevice.PowerModulCounterEdit.AddItem(3908, msg("AnzRegfrei"))
            myDevice.PowerModulCounterEdit.AddItem(3909, "")

            myDevice.PowerModulCounterEdit.AddItem(3914, msg("AnzMaxLeist"))
            myDevice.PowerModulCounterEdit.AddItem(3915, "")
            myDevice.PowerModulCounterEdit.AddItem(3916, msg("AnzMinLeist"))
            myDevice.PowerModulCounterEdit.AddItem(3917, "")
            myDevice.PowerModulCounterEdit.AddItem(3918, msg("AnzZuendLeist"))
            myDevice.PowerModulCounterEdit.AddItem(3919, "")
            myDevice.PowerModulCounterEdit.AddItem(3920, msg("AnzGeblaese"))
            myDevice.PowerModulCounterEdit.AddItem(3921, "")

            myDevice.PowerModulCounterEdit.AddItem(3922, msg("AnzStoerung"))
            myDevice.PowerModulCounterEdit.AddItem(3923, "")

            myDevice.PowerModulCounterEdit.AddItem(3924, msg("AnzBetrieb"))
            myDevice.PowerModulCounterEdit.AddItem(3925, "")
        End If

        If IsNothing(myDevice.K5PowerModulStat) Then
            ' The slot count comes from the edit list just built. With 24 entries this gives 24
            ' slots, which the five loops below fill as 0-23.
            myDevice.Init_ListInfonumbers(myDevice.K5PowerModulStat, myDevice.PowerModulCounterEdit.GetAnz)
        End If

        ' The loops follow the edit list's order. Slots 0-5 take 3896-3901, 6-7 take 4255-4256,
        ' 8-9 take 4263-4264, 10-11 take 3908-3909 and 12-23 take 3914-3925. For example, i = 3 in
        ' the last loop gives slot 15 with infonumber 3917.
        For i = 0 To 5
            myDevice.K5PowerModulStat.InitViewItem(i, 3896 + i, 2, 1, 0.0#, 0, 65535, 5, 0) 'Historie
        Next
        For i = 0 To 1
            myDevice.K5PowerModulStat.InitViewItem(i + 6, 4255 + i, 2, 1, 0.0#, 0, 65535, 5, 0) 'Historie
        Next

        For i = 0 To 1
            myDevice.K5PowerModulStat.InitViewItem(i + 8, 4263 + i, 2, 1, 0.0#, 0, 65535, 5, 0) 'Historie
        Next

        For i = 0 To 1
            myDevice.K5PowerModulStat.InitViewItem(i + 10, 3908 + i, 2, 1, 0.0#, 0, 65535, 5, 0) 'Historie
        Next

        For i = 0 To 11
            myDevice.K5PowerModulStat.InitViewItem(i + 12, 3914 + i, 2, 1, 0.0#, 0, 65535, 5, 0) 'Historie
        Next

        ArrangeEdits(myDevice.PowerModulCounterEdit, GrpBxPowerModul)

        'Kundenname
        If IsNothing(myDevice.K5KundenName) Then
            ' Ten slots hold the customer name, filled below with the consecutive infonumbers 3886
            ' to 3895. GetKdName and TxtBxKundenName use this list elsewhere in the form.
            myDevice.Init_ListInfonumbers(myDevice.K5KundenName, 10)
        End If

        For i = 0 To 9
            myDevice.K5KundenName.InitViewItem(i, 3886 + i, 2, 1, 0.0#, 0, 65535, 5, 0) 'Kundenname
        Next

        'PIN
        If IsNothing(myDevice.K5PIN) Then
            ' A single-slot list. Its one entry is mapped to 3154 with 9999 in the seventh
            ' position.
            myDevice.Init_ListInfonumbers(myDevice.K5PIN, 1)
        End If
        myDevice.K5PIN.InitViewItem(0, 3154, 2, 1, 0.0#, 0, 9999, 4, 0) 'PIN

        If IsNothing(myDevice.K5HWParas) Then
            ' Seven slots, indices 0 to 6 each set once below. Indices 1 to 5 are combo-backed
            ' like the K5Paras combos.
            myDevice.Init_ListInfonumbers(myDevice.K5HWParas, 7)
        End If
        myDevice.K5HWParas.InitViewItem(0, 3167, 2, 1, 0.0#, 0, 1000, 4, 0) 'Verstärkung
        myDevice.K5HWParas.InitViewItem(1, 3176, 0, 1, 0.0#, 0, CbBxHWPara2.Items.Count - 1, 4, 0) 'Analogeingang, Digitaleingang
        myDevice.K5HWParas.InitViewItem(2, 3826, 0, 1, 0.0#, 0, CbBxHWPara3.Items.Count - 1, 4, 0) 'Ausgang Bus 3
        myDevice.K5HWParas.InitViewItem(3, 3827, 0, 1, 0.0#, 0, CbBxHWPara4.Items.Count - 1, 4, 0) 'Ausgang Bus 4
        myDevice.K5HWParas.InitViewItem(4, 3828, 0, 1, 0.0#, 0, CbBxHWPara5.Items.Count - 1, 4, 0) 'Ausgang Bus 5
        myDevice.K5HWParas.InitViewItem(5, 4265, 0, 1, 0.0#, 0, CbBxHWPara6.Items.Count - 1, 4, 0) 'Ausgang Bus 6
        myDevice.K5HWParas.InitViewItem(6, 3166, 2, 1, 0.0#, 0, 1, 4, 0) 'DIP
        ' Both flags are required. If project data exists only for the hardware parameters, or
        ' only for K5Paras, the method takes the not-loaded path.
        Anz = myDevice.K5HWParas.ProjectdataLoaded And myDevice.K5Paras.ProjectdataLoaded
        If Anz Then

            ' When offline, the loaded project data is turned into display form for all eight
            ' infonumber lists, and only the hardware parameters are shown right away.
            If Not myDevice.Identification.BeOnline Then
                myDevice.ConvertLoadedData(myDevice.K5HWParas)
                myDevice.ConvertLoadedData(myDevice.K5Paras)
                myDevice.ConvertLoadedData(myDevice.K5KundenName)
                myDevice.ConvertLoadedData(myDevice.K5History)
                myDevice.ConvertLoadedData(myDevice.K5PIN)
                myDevice.ConvertLoadedData(myDevice.K5Stat)
                myDevice.ConvertLoadedData(myDevice.K5UserStat)
                myDevice.ConvertLoadedData(myDevice.K5PowerModulStat)

                ShowHWParas()
                Dim BeForeConfirm As Boolean = False
                If BeForeConfirm Then
                    ShowParas(myDevice.K5Paras, True)
                    TxtBxKundenName.Text = myDevice.GetKdName()
                    ShowUserStat()
                    ShowStat()
                    ShowPowerModulStat()
                    ShowHistory()
                End If
                ' After the offline conversion the progress bar starts again from zero.
                ProgBarParas.Value = 0
            Else
                ' When online with project data loaded, the user and Ralravio statistics displays
                ' are cleared. A hardware-parameter read then starts by calling the button handler
                ' directly with the Load event arguments.
                ClearUserStat("")
                ClearStat()
                BtnReadHWParas_Click(Me, e)
            End If

            ' Runs in both data paths so the tab-dependent state is set as if the user had just
            ' picked the current tab.
            Me.TC_SelectedIndexChanged(Me, e) 'Um die Visibleproperty bei Get richtig zu initialisieren, da eigentlich immer daten da sind
        Else
            ' Without loaded project data, a read starts only when online. Offline with nothing
            ' loaded, the form shows its lists without data.
            If myDevice.Identification.BeOnline Then
                BtnReadHWParas_Click(Me, e)
                Me.TC_SelectedIndexChanged(Me, e) 'Um die Visibleproperty bei Get richtig zu initialisieren, da eigentlich immer daten da sind
            End If
        End If
        ' This reset happens on every load, whichever branch ran above.
        iCountTimeout = 0 'Wenn man die Params verändert werden wieder mehr als 20 durchlaufe benötigt...

        ' The tabs are adjusted after the lists and data branch, so they see the state of the
        ' device and project data set up above.
        DynamicTabs()

        ' The bar is hidden and zeroed at the end, whatever value the branches above gave it.
        ProgBarParas.Visible = False
        ProgBarParas.Value = 0

        If Not Anz Then
            ' When no project data was loaded, every aDataRead entry is first set to False.
            For i = 0 To aDataRead.Length - 1
                aDataRead(i) = False

            Next
        End If
        ' The loop below leaves aDataRead the same in both cases: every entry True except index 2,
        ' the customer-text slot, which is False. With four entries, for example, the result is
        ' True, True, False, True.
        For i = 0 To aDataRead.Length - 1
            If Not i = 2 Then 'Kundentext
                aDataRead(i) = True
            Else
                aDataRead(i) = False
            End If

        Next

        ' The resize handler runs once now so the process-value controls are laid out at the
        ' form's current size after the tabs have been adjusted.
        ProcessValues_Resize(Me, e)

    End Sub

End Class
