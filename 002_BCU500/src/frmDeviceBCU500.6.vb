' Lays out a process-values view over a picture, relabels the device's status and counter editors
' when the language changes, and decides the colour and column of the signal lamps drawn for the
' device. PosControlsInProcessValues makes PictureBox2 a copy of PictureBox1 and moves the value
' boxes and checkboxes onto it at fixed pixel positions. SetLanguage switches Trans to the new
' language, rewrites each status entry from its two-character code, sets every counter label
' through msg, and then refreshes the form text, parameter content and status content. GetColor
' and GetLeftPos both take a "K1Data.*" signal name and read the current bits in myDevice.K1Data
' and the Checked state of the HB checkboxes.
Option Strict Off
Option Explicit On

Imports System
Imports System.Runtime.InteropServices
Imports PrideToInterfaces
Imports System.Collections.Generic

Partial Public Class frmDeviceBCU500
    Inherits System.Windows.Forms.Form
    Implements iSetLanguage

    ''' <summary>
    ''' Because each control's Parent is set before its Location, the coordinates below count from
    ''' PictureBox2's top-left corner, not from the form, so they only line up if PictureBox2 shows
    ''' the same image at the same size.
    ''' </summary>
    Private Sub PosControlsInProcessValues()
        ' Copying Location, Size and Image lets PictureBox2 cover PictureBox1 exactly and show the
        ' same picture that the fixed coordinates below are measured against.
        PictureBox2.Location = PictureBox1.Location
        PictureBox2.Size = PictureBox1.Size
        PictureBox2.Image = PictureBox1.Image

        ' X 355 is the same column that GetLeftPos returns for "K1Data.Flammenbit1".
        TxtBxFlammenstrom.Parent = PictureBox2
        TxtBxFlammenstrom.Location = New Point(355, 70)
        TxtBxFlammenstrom.Size = New Size(86, 20)

        RTBxAnzeige.Parent = PictureBox2
        RTBxAnzeige.Location = New Point(510, 200)
        RTBxAnzeige.Size = New Size(60, 43)

        TxtBxGeraeteStatus.Parent = PictureBox2
        TxtBxGeraeteStatus.Location = New Point(275, 200)
        TxtBxGeraeteStatus.Size = New Size(220, 20)

        TxtBxBetriebsStatus.Parent = PictureBox2
        TxtBxBetriebsStatus.Location = New Point(275, 226)
        TxtBxBetriebsStatus.Size = New Size(220, 20)

        ' The fault and warning code boxes are 300 px wide, wider than the 220 px status boxes
        ' above them.
        TxtBxFCode.Parent = PictureBox2
        TxtBxFCode.Location = New Point(275, 255)
        TxtBxFCode.Size = New Size(300, 20)

        TxtBxWCode.Parent = PictureBox2
        TxtBxWCode.Location = New Point(275, 282)
        TxtBxWCode.Size = New Size(300, 20)

        TxtBxRestlaufzeit.Parent = PictureBox2
        TxtBxRestlaufzeit.Location = New Point(275, 320)
        TxtBxRestlaufzeit.Size = New Size(86, 20)
        LblRestlaufzeit.Parent = PictureBox2
        LblRestlaufzeit.Location = New Point(370, 325)

        ' The five P69–P73 boxes share X 251 and width 334 and sit about 22–23 px apart (421, 444,
        ' 466, 489, 512).
        TxtBxProcessP69.Parent = PictureBox2
        TxtBxProcessP69.Location = New Point(251, 421)
        TxtBxProcessP69.Size = New Size(334, 20)

        TxtBxProcessP70.Parent = PictureBox2
        TxtBxProcessP70.Location = New Point(251, 444)
        TxtBxProcessP70.Size = New Size(334, 20)

        TxtBxProcessP71.Parent = PictureBox2
        TxtBxProcessP71.Location = New Point(251, 466)
        TxtBxProcessP71.Size = New Size(334, 20)

        TxtBxProcessP72.Parent = PictureBox2
        TxtBxProcessP72.Location = New Point(251, 489)
        TxtBxProcessP72.Size = New Size(334, 20)

        TxtBxProcessP73.Parent = PictureBox2
        TxtBxProcessP73.Location = New Point(251, 512)
        TxtBxProcessP73.Size = New Size(334, 20)

        ' These checkboxes are moved without a new Location, so their existing coordinates are now
        ' read relative to PictureBox2. GetColor reads their Checked state to draw inactive inputs
        ' in Aqua.
        ChckBxStartHB.Parent = PictureBox2
        ChckBxVentilationHB.Parent = PictureBox2
        ChckBxResetHB.Parent = PictureBox2
        ChckBxBusOpenHB.Parent = PictureBox2
        ChckBxBusCloseHB.Parent = PictureBox2

        ChckBxStartHB.BackColor = System.Drawing.SystemColors.Window
        ChckBxVentilationHB.BackColor = System.Drawing.SystemColors.Window
        ChckBxResetHB.BackColor = System.Drawing.SystemColors.Window
        ChckBxBusOpenHB.BackColor = System.Drawing.SystemColors.Window
        ChckBxBusCloseHB.BackColor = System.Drawing.SystemColors.Window

        ' GrpBxProcess is hidden once its controls have been placed on the picture.
        GrpBxProcess.Visible = False
        RTBxAnzeige.Parent = PictureBox2
    End Sub

    ''' <summary>
    ''' Paint fires on every repaint, so the button state, the hidden PanelOnline and the form text
    ''' are reapplied each time the form is redrawn, not just once.
    ''' </summary>
    Private Sub frmDeviceBCU500_Paint(sender As Object, e As PaintEventArgs) Handles Me.Paint
        Disable_enable_buttons()
        PanelOnline.Visible = False
        Me.SetFrmText()

    End Sub

    ''' <summary>
    ''' With Option Strict Off, the integer width and height are turned into label text implicitly.
    ''' </summary>
    Private Sub frmBCU500_Resize(sender As Object, e As System.EventArgs) Handles Me.Resize
        Label4.Text = Me.Width
        Label5.Text = Me.Height

    End Sub

    ''' <summary>
    ''' A value of 0 for lang is treated the same as passing nothing and becomes Deutsch.
    ''' </summary>
    Public Sub SetLanguage(Optional ByVal lang As clsDLLMLSupport.eLanguage = clsDLLMLSupport.eLanguage.Deutsch) Implements iSetLanguage.SetLanguage
        If lang = 0 Then
            lang = clsDLLMLSupport.eLanguage.Deutsch
        End If

        ' CurrentLanguage is set first, so Trans.SetLanguage and the msg lookups further down all
        ' run after Trans has been switched to the new language.
        Trans.CurrentLanguage = lang

        Trans.SetLanguage(Me, {}, lang)


        ' myValue is reused by both status loops below.
        Dim myValue As String = ""

        ' Each non-empty entry keeps only its first two characters, because Remove(2, Length - 2)
        ' drops everything from index 2 on. That code is then replaced by its text from
        ' GetFCodeText. For example, "A3 old text" becomes "A3" and then the text for "A3".
        ' Entries must be at least two characters long. Empty entries are left as they are.
        If Not IsNothing(myDevice.RalravioStatEdit) Then
            For i As Integer = 0 To myDevice.RalravioStatEdit.GetAnz() - 1
                myValue = myDevice.RalravioStatEdit.GetIndexText(i)
                If myValue <> "" Then
                    myValue = myValue.Remove(2, myValue.Length - 2)
                    myValue = GetFCodeText(myValue)
                    myDevice.RalravioStatEdit.SetIndexText(i, myValue)
                End If
            Next
        End If


        ' Same two-character rewrite as above, applied to the user status list.
        If Not IsNothing(myDevice.UserStatEdit) Then
            For i As Integer = 0 To myDevice.UserStatEdit.GetAnz() - 1
                myValue = myDevice.UserStatEdit.GetIndexText(i)
                If myValue <> "" Then
                    myValue = myValue.Remove(2, myValue.Length - 2)
                    myValue = GetFCodeText(myValue)
                    myDevice.UserStatEdit.SetIndexText(i, myValue)
                End If
            Next
        End If

        ' Each counter slot is chosen by casting an enum member to Integer. Its label comes from
        ' the msg key of the same name, so adding a counter means adding both the enum member and
        ' the message key.
        If Not IsNothing(myDevice.UserCounterEdit) Then


            myDevice.UserCounterEdit.SetLabel(CInt(bcuBeschnittzaehlerEnum.StdNetz), msg("StdNetz"))
            myDevice.UserCounterEdit.SetLabel(CInt(bcuBeschnittzaehlerEnum.StdStart), msg("StdStart"))
            myDevice.UserCounterEdit.SetLabel(CInt(bcuBeschnittzaehlerEnum.StdBetrieb), msg("StdBetrieb"))

            myDevice.UserCounterEdit.SetLabel(CInt(bcuBeschnittzaehlerEnum.AnzNetz), msg("AnzNetz"))
            myDevice.UserCounterEdit.SetLabel(CInt(bcuBeschnittzaehlerEnum.AnzStart), msg("AnzStart"))
            myDevice.UserCounterEdit.SetLabel(CInt(bcuBeschnittzaehlerEnum.AnzV1), msg("AnzV1"))
            myDevice.UserCounterEdit.SetLabel(CInt(bcuBeschnittzaehlerEnum.AnzV2), msg("AnzV2"))
            myDevice.UserCounterEdit.SetLabel(CInt(bcuBeschnittzaehlerEnum.AnzV3), msg("AnzV3"))
            myDevice.UserCounterEdit.SetLabel(CInt(bcuBeschnittzaehlerEnum.AnzV4), msg("AnzV4"))
            myDevice.UserCounterEdit.SetLabel(CInt(bcuBeschnittzaehlerEnum.AnzZuendungen), msg("AnzZuendungen"))
            myDevice.UserCounterEdit.SetLabel(CInt(bcuBeschnittzaehlerEnum.AnzRegfrei), msg("AnzRegfrei"))
            myDevice.UserCounterEdit.SetLabel(CInt(bcuBeschnittzaehlerEnum.AnzMaxLeist), msg("AnzMaxLeist"))
            myDevice.UserCounterEdit.SetLabel(CInt(bcuBeschnittzaehlerEnum.AnzMinLeist), msg("AnzMinLeist"))
            myDevice.UserCounterEdit.SetLabel(CInt(bcuBeschnittzaehlerEnum.AnzZuendLeist), msg("AnzZuendLeist"))
            myDevice.UserCounterEdit.SetLabel(CInt(bcuBeschnittzaehlerEnum.AnzGeblaese), msg("AnzGeblaese"))
            myDevice.UserCounterEdit.SetLabel(CInt(bcuBeschnittzaehlerEnum.AnzStoerung), msg("AnzStoerung"))
            myDevice.UserCounterEdit.SetLabel(CInt(bcuBeschnittzaehlerEnum.AnzBetrieb), msg("AnzBetrieb"))


        End If

        ' Uses the same message keys as the user counters but bcuKronenZaehlerEnum for the slot
        ' numbers, so the slot order may differ from the user counters even where the texts match.
        If Not IsNothing(myDevice.RalravioCounterEdit) Then
            myDevice.RalravioCounterEdit.SetLabel(CInt(bcuKronenZaehlerEnum.StdNetz), msg("StdNetz"))
            myDevice.RalravioCounterEdit.SetLabel(CInt(bcuKronenZaehlerEnum.StdStart), msg("StdStart"))
            myDevice.RalravioCounterEdit.SetLabel(CInt(bcuKronenZaehlerEnum.StdBetrieb), msg("StdBetrieb"))

            myDevice.RalravioCounterEdit.SetLabel(CInt(bcuKronenZaehlerEnum.AnzNetz), msg("AnzNetz"))
            myDevice.RalravioCounterEdit.SetLabel(CInt(bcuKronenZaehlerEnum.AnzStart), msg("AnzStart"))
            myDevice.RalravioCounterEdit.SetLabel(CInt(bcuKronenZaehlerEnum.AnzV1), msg("AnzV1"))
            myDevice.RalravioCounterEdit.SetLabel(CInt(bcuKronenZaehlerEnum.AnzV2), msg("AnzV2"))
            myDevice.RalravioCounterEdit.SetLabel(CInt(bcuKronenZaehlerEnum.AnzV3), msg("AnzV3"))
            myDevice.RalravioCounterEdit.SetLabel(CInt(bcuKronenZaehlerEnum.AnzV4), msg("AnzV4"))
            myDevice.RalravioCounterEdit.SetLabel(CInt(bcuKronenZaehlerEnum.AnzZuendungen), msg("AnzZuendungen"))
            myDevice.RalravioCounterEdit.SetLabel(CInt(bcuKronenZaehlerEnum.AnzRegfrei), msg("AnzRegfrei"))
            myDevice.RalravioCounterEdit.SetLabel(CInt(bcuKronenZaehlerEnum.AnzMaxLeist), msg("AnzMaxLeist"))
            myDevice.RalravioCounterEdit.SetLabel(CInt(bcuKronenZaehlerEnum.AnzMinLeist), msg("AnzMinLeist"))
            myDevice.RalravioCounterEdit.SetLabel(CInt(bcuKronenZaehlerEnum.AnzZuendLeist), msg("AnzZuendLeist"))
            myDevice.RalravioCounterEdit.SetLabel(CInt(bcuKronenZaehlerEnum.AnzGeblaese), msg("AnzGeblaese"))
            myDevice.RalravioCounterEdit.SetLabel(CInt(bcuKronenZaehlerEnum.AnzStoerung), msg("AnzStoerung"))
            myDevice.RalravioCounterEdit.SetLabel(CInt(bcuKronenZaehlerEnum.AnzBetrieb), msg("AnzBetrieb"))

        End If

        ' The power-module editor gets only the count labels from AnzV1 to AnzBetrieb. None of the
        ' Std* entries set in the other two counter editors are set here.
        If Not IsNothing(myDevice.PowerModulCounterEdit) Then
            myDevice.PowerModulCounterEdit.SetLabel(CInt(bcuPowerModules1Enum.AnzV1), msg("AnzV1"))
            myDevice.PowerModulCounterEdit.SetLabel(CInt(bcuPowerModules1Enum.AnzV2), msg("AnzV2"))
            myDevice.PowerModulCounterEdit.SetLabel(CInt(bcuPowerModules1Enum.AnzV3), msg("AnzV3"))
            myDevice.PowerModulCounterEdit.SetLabel(CInt(bcuPowerModules1Enum.AnzV4), msg("AnzV4"))
            myDevice.PowerModulCounterEdit.SetLabel(CInt(bcuPowerModules1Enum.AnzZuendungen), msg("AnzZuendungen"))
            myDevice.PowerModulCounterEdit.SetLabel(CInt(bcuPowerModules1Enum.AnzRegfrei), msg("AnzRegfrei"))
            myDevice.PowerModulCounterEdit.SetLabel(CInt(bcuPowerModules1Enum.AnzMaxLeist), msg("AnzMaxLeist"))
            myDevice.PowerModulCounterEdit.SetLabel(CInt(bcuPowerModules1Enum.AnzMinLeist), msg("AnzMinLeist"))
            myDevice.PowerModulCounterEdit.SetLabel(CInt(bcuPowerModules1Enum.AnzZuendLeist), msg("AnzZuendLeist"))
            myDevice.PowerModulCounterEdit.SetLabel(CInt(bcuPowerModules1Enum.AnzGeblaese), msg("AnzGeblaese"))
            myDevice.PowerModulCounterEdit.SetLabel(CInt(bcuPowerModules1Enum.AnzStoerung), msg("AnzStoerung"))
            myDevice.PowerModulCounterEdit.SetLabel(CInt(bcuPowerModules1Enum.AnzBetrieb), msg("AnzBetrieb"))
        End If


        ' The form text, parameter view and status view are refreshed last, after the language and
        ' every label above have been set.
        SetFrmText()
        SetParaContent()
        SetStatContent()
    End Sub

    ''' <summary>
    ''' Checks the name against each known signal in turn and returns at the first match whose
    ''' condition holds. A name that matches no case, or whose signal is off, falls through to White
    ''' at the end.
    ''' </summary>
    Private Function GetColor(ByVal aName As String) As Brush

        ' Pattern for the switchable inputs: Lime when the input is active. When it is not, Aqua
        ' if the matching HB checkbox is checked. Otherwise the name falls through.
        If aName = "K1Data.EingangStart" Then
            If myDevice.K1Data.EingangStart Then
                Return Brushes.Lime
            Else
                If ChckBxStartHB.Checked Then
                    Return Brushes.Aqua
                End If
            End If
        End If

        If aName = "K1Data.EingangVentilieren" Then
            If myDevice.K1Data.EingangVentilieren Then
                Return Brushes.Lime
            Else
                If ChckBxVentilationHB.Checked Then
                    Return Brushes.Aqua
                End If
            End If
        End If

        If aName = "K1Data.EingangReset" Then
            If myDevice.K1Data.EingangReset Then
                Return Brushes.Lime
            Else
                If ChckBxResetHB.Checked Then
                    Return Brushes.Aqua
                End If
            End If
        End If

        If aName = "K1Data.BusStart" Then
            ' (Bus_Eingang_neu And mask) = mask holds only when every bit of the mask is set. For
            ' example, with the StartBus bit set, any other bits in Bus_Eingang_neu do not matter.
            ' Bus inputs use LimeGreen, which tells them apart from the Lime of the hard-wired
            ' inputs.
            If (myDevice.K1Data.Bus_Eingang_neu And bcuBusInputs2.StartBus) = bcuBusInputs2.StartBus Then
                Return Brushes.LimeGreen
            Else
                ' ChckBxStartHB drives the Aqua colour for both EingangStart and BusStart.
                ' Likewise, the ventilation and reset checkboxes each serve a wired input and a
                ' bus input.
                If ChckBxStartHB.Checked Then
                    Return Brushes.Aqua
                End If
            End If
        End If

        If aName = "K1Data.BusReset" Then
            If (myDevice.K1Data.Bus_Eingang_neu And bcuBusInputs2.ResetEingangBus) = bcuBusInputs2.ResetEingangBus Then
                Return Brushes.LimeGreen
            Else
                If ChckBxResetHB.Checked Then
                    Return Brushes.Aqua
                End If
            End If
        End If

        If aName = "K1Data.BusVentilieren" Then
            If (myDevice.K1Data.Bus_Eingang_neu And bcuBusInputs2.VentilierenBus) = bcuBusInputs2.VentilierenBus Then
                Return Brushes.LimeGreen
            Else
                If ChckBxVentilationHB.Checked Then
                    Return Brushes.Aqua
                End If
            End If
        End If

        If aName = "K1Data.BusKlappeAUF" Then
            If (myDevice.K1Data.Bus_Eingang_neu And bcuBusInputs2.KlappeAufBus) = bcuBusInputs2.KlappeAufBus Then
                Return Brushes.LimeGreen
            Else
                If ChckBxBusOpenHB.Checked Then
                    Return Brushes.Aqua
                End If
            End If
        End If

        If aName = "K1Data.BusKlappeZU" Then
            If (myDevice.K1Data.Bus_Eingang_neu And bcuBusInputs2.KlappeZuBus) = bcuBusInputs2.KlappeZuBus Then
                Return Brushes.LimeGreen
            Else
                If ChckBxBusCloseHB.Checked Then
                    Return Brushes.Aqua
                End If
            End If
        End If

        ' From here on, the inputs only get Yellow while active. They have no Aqua state.
        If aName = "K1Data.EingangTC_POC" Then
            If myDevice.K1Data.EingangTC_POC Then
                Return Brushes.Yellow
            End If
        End If

        If aName = "K1Data.EingangSK" Then
            If myDevice.K1Data.EingangSK Then
                Return Brushes.Yellow
            End If
        End If

        If aName = "K1Data.EingangLuftMin" Then
            If myDevice.K1Data.EingangLuftMin Then
                Return Brushes.Yellow
            End If
        End If

        If aName = "K1Data.EingangPurge" Then
            If myDevice.K1Data.EingangPurge Then
                Return Brushes.Yellow
            End If
        End If

        If aName = "K1Data.EingangGasMin" Then
            If myDevice.K1Data.EingangGasMin Then
                Return Brushes.Yellow
            End If
        End If

        If aName = "K1Data.EingangGasMax" Then
            If myDevice.K1Data.EingangGasMax Then
                Return Brushes.Yellow
            End If
        End If

        If aName = "K1Data.EingangRMKlappe" Then
            If myDevice.K1Data.EingangRMKlappe Then
                Return Brushes.Yellow
            End If
        End If

        If aName = "K1Data.EingangKlemme51" Then
            If myDevice.K1Data.EingangKlemme51 Then
                Return Brushes.Yellow
            End If
        End If

        If aName = "K1Data.EingangKlemme65" Then
            If myDevice.K1Data.EingangKlemme65 Then
                Return Brushes.Yellow
            End If
        End If

        If aName = "K1Data.EingangKlemme66" Then
            If myDevice.K1Data.EingangKlemme66 Then
                Return Brushes.Yellow
            End If
        End If

        If aName = "K1Data.EingangKlemme67" Then
            If myDevice.K1Data.EingangKlemme67 Then
                Return Brushes.Yellow
            End If
        End If

        If aName = "K1Data.EingangKlemme68" Then
            If myDevice.K1Data.EingangKlemme68 Then
                Return Brushes.Yellow
            End If
        End If

        ' The name says Flammenbit1, but the value tested is K1Data.eFlammen_bit. Flame is the
        ' only signal drawn in LightBlue.
        If aName = "K1Data.Flammenbit1" Then
            If myDevice.K1Data.eFlammen_bit Then
                Return Brushes.LightBlue
            End If
        End If

        If aName = "K1Data.AusgangBetrieb" Then
            If myDevice.K1Data.AusgangBetrieb Then
                Return Brushes.Lime
            End If
        End If

        ' The fault output is the only signal drawn in Red.
        If aName = "K1Data.AusgangStoerung" Then
            If myDevice.K1Data.AusgangStoerung Then
                Return Brushes.Red
            End If
        End If

        If aName = "K1Data.AusgangZuendung" Then
            If myDevice.K1Data.AusgangZuendung Then
                Return Brushes.Yellow
            End If
        End If

        If aName = "K1Data.AusgangV1" Then
            If myDevice.K1Data.AusgangV1 Then
                Return Brushes.Yellow
            End If
        End If

        If aName = "K1Data.AusgangV2" Then
            If myDevice.K1Data.AusgangV2 Then
                Return Brushes.Yellow
            End If
        End If

        If aName = "K1Data.AusgangV3" Then
            If myDevice.K1Data.AusgangV3 Then
                Return Brushes.Yellow
            End If
        End If

        If aName = "K1Data.AusgangV4" Then
            If myDevice.K1Data.AusgangV4 Then
                Return Brushes.Yellow
            End If
        End If

        If aName = "K1Data.AusgangGeblaese" Then
            If myDevice.K1Data.AusgangGeblaese Then
                Return Brushes.Lime
            End If
        End If
        ' When the window title contains "F2" after its first character, the flap lamps are worked
        ' out from the flap-position bits rather than from their own output bits. A title that
        ' starts with "F2" returns index 0 and takes the Else branch.
        If Me.Text.IndexOf("F2") > 0 Then
            ' In this mode, the lamp for AusgangKlappeAuf is always White, whatever its bit says.
            If aName = "K1Data.AusgangKlappeAuf" Then
                Return Brushes.White
            Else
                ' For the other names: if KlappeAuf is set, no flap lamp lights. If KlappeAuf is
                ' clear and KlappeZu is set, only AusgangReglerfreigabe turns Lime. If both are
                ' clear, only AusgangKlappeZuend turns Lime. For example, KlappeAuf = False and
                ' KlappeZu = True make "K1Data.AusgangReglerfreigabe" Lime.
                If myDevice.K1Data.AusgangKlappeAuf Then

                    If aName = "K1Data.AusgangKlappeAuf" Then
                        Return Brushes.Lime
                    End If
                Else
                    If myDevice.K1Data.AusgangKlappeZu Then
                        If aName = "K1Data.AusgangReglerfreigabe" Then
                            Return Brushes.Lime
                        End If
                    Else
                        If aName = "K1Data.AusgangKlappeZuend" Then
                            Return Brushes.Lime
                        End If
                    End If
                End If
            End If
        Else
            ' Outside F2 mode, each of the four flap and controller-release outputs turns Lime
            ' from its own bit alone.
            If aName = "K1Data.AusgangReglerfreigabe" Then
                If myDevice.K1Data.AusgangReglerfreigabe Then
                    Return Brushes.Lime
                End If
            End If
            If aName = "K1Data.AusgangKlappeZuend" Then
                If myDevice.K1Data.AusgangKlappeZuend Then
                    Return Brushes.Lime
                End If
            End If
            If aName = "K1Data.AusgangKlappeZu" Then
                If myDevice.K1Data.AusgangKlappeZu Then
                    Return Brushes.Lime
                End If
            End If
            If aName = "K1Data.AusgangKlappeAuf" Then
                If myDevice.K1Data.AusgangKlappeAuf Then
                    Return Brushes.Lime
                End If
            End If
        End If


        ' Default for unknown names, inactive signals, and inputs whose HB checkbox is not
        ' checked.
        Return Brushes.White
    End Function

    ''' <summary>
    ''' Returns the X column for a signal lamp: 229 for the inputs, 355 for the flame bit, 604 for
    ''' the outputs, and 0 for anything else.
    ''' </summary>
    Private Function GetLeftPos(ByVal aName As String) As Single
        Select Case aName
            Case "K1Data.EingangStart",
                 "K1Data.EingangVentilieren",
                 "K1Data.EingangReset",
                 "K1Data.EingangSK",
                 "K1Data.EingangLuftMin",
                 "K1Data.EingangPurge",
                 "K1Data.EingangGasMin",
                 "K1Data.EingangGasMax",
                 "K1Data.EingangRMKlappe",
                 "K1Data.EingangTC_POC",
                 "K1Data.EingangKlemme51",
                 "K1Data.EingangKlemme65",
                 "K1Data.EingangKlemme66",
                 "K1Data.EingangKlemme67",
                 "K1Data.EingangKlemme68"
                Return 229
            ' An empty Case Else lets names that are not inputs go on to the second Select.
            Case Else
        End Select

        Select Case aName
            ' Matches the X of TxtBxFlammenstrom set in PosControlsInProcessValues.
            Case "K1Data.Flammenbit1"
                Return 355
            Case "K1Data.AusgangBetrieb",
                 "K1Data.AusgangStoerung",
                 "K1Data.AusgangZuendung",
                 "K1Data.AusgangV1",
                 "K1Data.AusgangV2",
                 "K1Data.AusgangV3",
                 "K1Data.AusgangV4",
                 "K1Data.AusgangReglerfreigabe",
                 "K1Data.AusgangKlappeAuf",
                 "K1Data.AusgangKlappeZu",
                 "K1Data.AusgangKlappeZuend",
                 "K1Data.AusgangGeblaese"
                Return 604

            ' Names that are not listed get 0, including the K1Data.Bus* names that GetColor
            ' handles.
            Case Else
                Return 0
        End Select
    End Function

End Class
