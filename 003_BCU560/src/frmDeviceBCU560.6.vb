' Part of the device form that switches its display language and maps named signal rows to a fill
' brush and a coordinate. SetLanguage stores the language in modFCU500.Trans and translates the
' form. It then relabels the entries of the device's five edit lists from their info numbers,
' clears the diagnostic fields and finally calls the form's text and content setters. GetColor and
' GetLeftPos use the same "K1Data.…" key strings. GetColor reads the live bits in myDevice.K1Data,
' the form's override checkboxes and the form caption, while GetLeftPos returns a fixed coordinate
' for each key.
Imports System.Windows.Forms
Imports PrideToInterfaces
Imports System.Drawing
Partial Public Class frmDeviceBCU560
    Inherits System.Windows.Forms.Form
    Implements PrideToInterfaces.iSetLanguage

    ''' <summary>
    ''' Relabels everything language-dependent on the form. The steps run in order: translate the
    ''' controls, rename the edit list entries, rebuild the history view, blank the diagnostic
    ''' fields, then run the three content setters.
    ''' </summary>
    Public Sub SetLanguage(Optional ByVal lang As clsDLLMLSupport.eLanguage = clsDLLMLSupport.eLanguage.deutsch) Implements PrideToInterfaces.iSetLanguage.SetLanguage

        If lang = clsDLLMLSupport.eLanguage.deutsch Then lang = clsDLLMLSupport.eLanguage.deutsch

        ' Trans receives the language twice: as its CurrentLanguage property, and as the argument
        ' to SetLanguage together with the form itself and an empty parameter array.
        modFCU500.Trans.CurrentLanguage = lang
        Dim params As Object() = New Object() {}
        modFCU500.Trans.SetLanguage(Me, params, lang)
        Dim myText As String = ""
        ' Each list is optional, and a Nothing list is skipped. A GetAnz of 0 gives an upper bound
        ' of -1, so the loop body never runs. Empty slots inside a list are skipped too, so only
        ' filled entries get new text, looked up from their Infonumber.
        If Not IsNothing(myDevice.RalravioStatEdit) Then
            For i As Integer = 0 To myDevice.RalravioStatEdit.GetAnz - 1
                If Not IsNothing(myDevice.RalravioStatEdit.EditVisuItems(i)) Then
                    myText = GetFcodeText(myDevice.RalravioStatEdit.EditVisuItems(i).Infonumber)
                    myDevice.RalravioStatEdit.SetIndexText(i, myText)
                End If
            Next
        End If
        If Not IsNothing(myDevice.UserStatEdit) Then
            For i As Integer = 0 To myDevice.UserStatEdit.GetAnz - 1
                If Not IsNothing(myDevice.UserStatEdit.EditVisuItems(i)) Then
                    myText = GetFcodeText(myDevice.UserStatEdit.EditVisuItems(i).Infonumber)
                    myDevice.UserStatEdit.SetIndexText(i, myText)
                End If
            Next
        End If
        ' Counter lists take their labels from GetCounterText, while the two status lists above
        ' use GetFcodeText; both are keyed by the entry's Infonumber.
        If Not IsNothing(myDevice.UserCounterEdit) Then
            For i As Integer = 0 To myDevice.UserCounterEdit.GetAnz - 1
                If Not IsNothing(myDevice.UserCounterEdit.EditVisuItems(i)) Then
                    myText = GetCounterText(myDevice.UserCounterEdit.EditVisuItems(i).Infonumber)
                    myDevice.UserCounterEdit.SetIndexText(i, myText)
                End If
            Next
        End If
        If Not IsNothing(myDevice.RalravioCounterEdit) Then
            For i As Integer = 0 To myDevice.RalravioCounterEdit.GetAnz - 1
                If Not IsNothing(myDevice.RalravioCounterEdit.EditVisuItems(i)) Then
                    myText = GetCounterText(myDevice.RalravioCounterEdit.EditVisuItems(i).Infonumber)
                    myDevice.RalravioCounterEdit.SetIndexText(i, myText)
                End If
            Next
        End If


        If Not IsNothing(myDevice.PowerModulCounterEdit) Then
            For i As Integer = 0 To myDevice.PowerModulCounterEdit.GetAnz - 1
                If Not IsNothing(myDevice.PowerModulCounterEdit.EditVisuItems(i)) Then
                    myText = GetCounterText(myDevice.PowerModulCounterEdit.EditVisuItems(i).Infonumber)
                    myDevice.PowerModulCounterEdit.SetIndexText(i, myText)
                End If
            Next
        End If
        Show_Detailed_History()
        ' The diagnostic list boxes and text boxes are emptied rather than translated, so they
        ' stay blank until something writes to them again.
        LstBxErrorInputs1.Items.Clear()
        LstBxErrorInputs2.Items.Clear()
        TxtBxDiagErrorcode1.Text = ""
        TxtBxDiagErrorcode2.Text = ""
        TxtBxDiagStep.Text = ""

        ' These three run last, after the edit lists already carry their new texts.
        SetFrmText()
        SetParaContent()
        SetStatContent()

    End Sub

    ''' <summary>
    ''' Returns the brush for one named signal row. Blocks are checked top to bottom and the first
    ''' Return wins; a name whose block returns nothing falls through to White at the end. For rows
    ''' with a manual checkbox, a set device bit (Lime or LimeGreen) takes priority over a checked
    ''' box (Aqua).
    ''' </summary>
    Private Function GetColor(ByVal aName As String) As Brush
        If aName = "K1Data.EingangStart" Then
            If myDevice.K1Data.EingangStart Then Return Brushes.Lime
            If ChckBxStartHB.Checked Then Return Brushes.Aqua
        End If
        ' Bus rows test single bits of Bus_Eingang_0: &H1 reset, &H2 start, &H4 ventilation, &H10
        ' Start_HB, &H20 Menox, &H40 KlappeAUF, &H80 KlappeZU. Example: Bus_Eingang_0 = &H06
        ' lights BusStart and BusVentilieren in LimeGreen, while BusReset is Aqua if ChckBxResetHB
        ' is checked and White otherwise.
        If aName = "K1Data.BusStart" Then
            If (myDevice.K1Data.Bus_Eingang_0 And &H2) = &H2 Then Return Brushes.LimeGreen
            If ChckBxStartHB.Checked Then Return Brushes.Aqua
        End If
        If aName = "K1Data.EingangVentilieren" Then
            If myDevice.K1Data.EingangVentilieren Then Return Brushes.Lime
            If ChckBxVentilationHB.Checked Then Return Brushes.Aqua
        End If
        If aName = "K1Data.BusVentilieren" Then
            If (myDevice.K1Data.Bus_Eingang_0 And &H4) = &H4 Then Return Brushes.LimeGreen
            If ChckBxVentilationHB.Checked Then Return Brushes.Aqua
        End If
        If aName = "K1Data.EingangReset" Then
            If myDevice.K1Data.EingangReset Then Return Brushes.Lime
            If ChckBxResetHB.Checked Then Return Brushes.Aqua
        End If
        If aName = "K1Data.BusReset" Then
            If (myDevice.K1Data.Bus_Eingang_0 And &H1) = &H1 Then Return Brushes.LimeGreen
            If ChckBxResetHB.Checked Then Return Brushes.Aqua
        End If
        If aName = "K1Data.EingangStart_HB" Then
            If myDevice.K1Data.EingangStart_HB Then Return Brushes.Lime
            If ChckBxStart2HB.Checked Then Return Brushes.Aqua
        End If
        If aName = "K1Data.BusStart_HB" Then
            If (myDevice.K1Data.Bus_Eingang_0 And &H10) = &H10 Then Return Brushes.LimeGreen
            If ChckBxStart2HB.Checked Then Return Brushes.Aqua
        End If
        If aName = "K1Data.EingangMenox" Then
            If myDevice.K1Data.EingangMenox Then Return Brushes.Lime
            If ChckBxMenoxHB.Checked Then Return Brushes.Aqua
        End If
        If aName = "K1Data.BusMenox" Then
            If (myDevice.K1Data.Bus_Eingang_0 And &H20) = &H20 Then Return Brushes.LimeGreen
            If ChckBxMenoxHB.Checked Then Return Brushes.Aqua
        End If
        If aName = "K1Data.BusKlappeAUF" Then
            If (myDevice.K1Data.Bus_Eingang_0 And &H40) = &H40 Then Return Brushes.LimeGreen
            If ChckBxBusOpenHB.Checked Then Return Brushes.Aqua
        End If
        If aName = "K1Data.BusKlappeZU" Then
            If (myDevice.K1Data.Bus_Eingang_0 And &H80) = &H80 Then Return Brushes.LimeGreen
            If ChckBxBusCloseHB.Checked Then Return Brushes.Aqua
        End If

        ' These inputs have no checkbox override: they are Yellow when set and White otherwise.
        ' EingangPurge below additionally falls back to Aqua when ChckBxPurgeHB is checked.
        If aName = "K1Data.EingangTC_POC" Then
            If myDevice.K1Data.EingangTC_POC Then Return Brushes.Yellow
        End If
        If aName = "K1Data.EingangSK" Then
            If myDevice.K1Data.EingangSK Then Return Brushes.Yellow
        End If
        If aName = "K1Data.EingangDW_Luft" Then
            If myDevice.K1Data.EingangDW_Luft Then Return Brushes.Yellow
        End If
        If aName = "K1Data.EingangDW_Purge" Then
            If myDevice.K1Data.EingangDW_Purge Then Return Brushes.Yellow
        End If
        If aName = "K1Data.EingangDI_HT" Then
            If myDevice.K1Data.EingangDI_HT Then Return Brushes.Yellow
        End If
        If aName = "K1Data.EingangPurge" Then
            If myDevice.K1Data.EingangPurge Then Return Brushes.Yellow
            If ChckBxPurgeHB.Checked Then Return Brushes.Aqua
        End If
        ' A set RM_Klappe input is Yellow only when the caption contains F1 or F2 after its first
        ' character. IndexOf returns 0 for a match at the very start, and that fails the > 0 test.
        If aName = "K1Data.EingangRMKlappe" Then
            If myDevice.K1Data.EingangRM_Klappe Then
                If Me.Text.IndexOf("F2") > 0 Or Me.Text.IndexOf("F1") > 0 Then
                    Return Brushes.Yellow
                Else
                    Return Brushes.White
                End If
            End If
        End If
        ' The Klemme keys read the Opt fields in a shifted order: 51 reads EingangOpt5, and 65 to
        ' 68 read EingangOpt1 to EingangOpt4.
        If aName = "K1Data.EingangKlemme51" Then
            If myDevice.K1Data.EingangOpt5 Then Return Brushes.Yellow
        End If
        If aName = "K1Data.EingangKlemme65" Then
            If myDevice.K1Data.EingangOpt1 Then Return Brushes.Yellow
        End If
        If aName = "K1Data.EingangKlemme66" Then
            If myDevice.K1Data.EingangOpt2 Then Return Brushes.Yellow
        End If
        If aName = "K1Data.EingangKlemme67" Then
            If myDevice.K1Data.EingangOpt3 Then Return Brushes.Yellow
        End If
        If aName = "K1Data.EingangKlemme68" Then
            If myDevice.K1Data.EingangOpt4 Then Return Brushes.Yellow
        End If

        ' Flame bits are the only rows drawn in LightBlue.
        If aName = "K1Data.Flammenbit1" Then
            If myDevice.K1Data.Flammenbit1 Then Return Brushes.LightBlue
        End If
        If aName = "K1Data.Flammenbit2" Then
            If myDevice.K1Data.Flammenbit2 Then Return Brushes.LightBlue
        End If

        If aName = "K1Data.AusgangBetrieb1" Then
            If myDevice.K1Data.AusgangBetrieb1 Then Return Brushes.Lime
        End If
        If aName = "K1Data.AusgangBetrieb2" Then
            If myDevice.K1Data.AusgangBetrieb2 Then Return Brushes.Lime
        End If
        If aName = "K1Data.AusgangBetriebsmeldung" Then
            If myDevice.K1Data.AusgangBetriebsmeldung Then Return Brushes.Lime
        End If
        ' The AusgangStoerung key reads the AusgangStoermeldung field and is the only row drawn in
        ' Red.
        If aName = "K1Data.AusgangStoerung" Then
            If myDevice.K1Data.AusgangStoermeldung Then Return Brushes.Red
        End If
        If aName = "K1Data.AusgangBereit_NichtStoerung" Then
            If myDevice.K1Data.AusgangBereit_NichtStoerung Then Return Brushes.Lime
        End If
        If aName = "K1Data.AusgangZuendung" Then
            If myDevice.K1Data.AusgangZuendung Then Return Brushes.Yellow
        End If
        If aName = "K1Data.AusgangV1" Then
            If myDevice.K1Data.AusgangV1 Then Return Brushes.Yellow
        End If
        If aName = "K1Data.AusgangV2" Then
            If myDevice.K1Data.AusgangV2 Then Return Brushes.Yellow
        End If
        If aName = "K1Data.AusgangV3" Then
            If myDevice.K1Data.AusgangV3 Then Return Brushes.Yellow
        End If
        If aName = "K1Data.AusgangV4" Then
            If myDevice.K1Data.AusgangV4 Then Return Brushes.Yellow
        End If

        ' The output rows from here on depend on the caption. Under F1 or F2 the Geblaese row
        ' follows AusgangLuft rather than a field of its own name.
        If (Me.Text.IndexOf("F1") > 0) Or (Me.Text.IndexOf("F2") > 0) Then

            If aName = "K1Data.AusgangGeblaese" Then
                If myDevice.K1Data.AusgangLuft Then Return Brushes.Lime
            End If


            ' Under F2 the KlappeAuf row is always White. Reglerfreigabe and KlappeZuend are
            ' derived from the two flap outputs rather than their own bits. With KlappeAuf clear
            ' and KlappeZu set, Reglerfreigabe is Lime; with both clear, KlappeZuend is Lime.
            If Me.Text.IndexOf("F2") > 0 Then 'Fall F2
                If aName = "K1Data.AusgangKlappeAuf" Then  'Klappe Auf = AUS = Rechts
                    Return Brushes.White
                Else
                    If myDevice.K1Data.AusgangKlappeAuf Then
                        If aName = "K1Data.AusgangKlappeAuf" Then Return Brushes.Lime
                    Else
                        If myDevice.K1Data.AusgangKlappeZu Then 'BrennerZustand  => Zündung und Brenner Auf
                            If aName = "K1Data.AusgangReglerfreigabe" Then Return Brushes.Lime
                        Else
                            If aName = "K1Data.AusgangKlappeZuend" Then Return Brushes.Lime

                        End If
                    End If
                End If
            Else  'F1
                ' Under F1 each of these four rows follows its own output bit, except that the
                ' Reglerfreigabe key reads AusgangRegfrei.
                If aName = "K1Data.AusgangReglerfreigabe" Then
                    If myDevice.K1Data.AusgangRegfrei Then Return Brushes.Lime
                End If
                If aName = "K1Data.AusgangKlappeZuend" Then
                    If myDevice.K1Data.AusgangKlappeZuend Then Return Brushes.Lime
                End If

                If aName = "K1Data.AusgangKlappeZu" Then
                    If myDevice.K1Data.AusgangKlappeZu Then Return Brushes.Lime
                End If
                If aName = "K1Data.AusgangKlappeAuf" Then
                    If myDevice.K1Data.AusgangKlappeAuf Then Return Brushes.Lime
                End If
            End If

        End If

        ' F3 is tested separately from the F1/F2 block and uses the same > 0 rule. Under F3 the LV
        ' row follows AusgangLuft, and the KlappeAuf and Geblaese rows are forced White. Without
        ' F3 in the caption the LV row is never lit.
        If Text.IndexOf("F3") > 0 Then 'F3_
            If aName = "K1Data.AusgangLV" Then
                If myDevice.K1Data.AusgangLuft Then Return Brushes.Lime
            End If
            If aName = "K1Data.AusgangKlappeAuf" Then
                Return Brushes.White
            End If
            If aName = "K1Data.AusgangGeblaese" Then
                Return Brushes.White
            End If
        End If

        ' Reached for unknown keys and for every row whose signal is off.
        Return Brushes.White
    End Function

    ''' <summary>
    ''' Returns the fixed coordinate for a signal row by its GetColor key: input rows get StdTop
    ''' (229), the two flame bits get 355, output rows get MyLeft (604), and any other key gets 0.
    ''' Example: "K1Data.AusgangV3" returns 604, while "K1Data.BusStart" is not listed and returns
    ''' 0. The Integer results widen to Single on return.
    ''' </summary>
    Private Function GetLeftPos(ByVal aName As String) As Single
        'Grundsätzlich ist 355 diejenige Leiste, welche den Zündkreis steuert.
        'Grundsätzlich ist 229 die Anfangsposition der Anzeigebalken
        Dim StdTop As Integer = 229
        Dim MyLeft As Integer = 604
        Select Case aName
            Case "K1Data.EingangStart"
                Return StdTop
            Case "K1Data.EingangVentilieren"
                Return StdTop
            Case "K1Data.EingangReset"
                Return StdTop
            Case "K1Data.EingangStart_HB"
                Return StdTop
            Case "K1Data.EingangMenox"
                Return StdTop
            Case "K1Data.EingangSK"
                Return StdTop
            Case "K1Data.EingangDW_Luft"
                Return StdTop
            Case "K1Data.EingangDW_Purge"
                Return StdTop
            Case "K1Data.EingangDI_HT"
                Return StdTop
            Case "K1Data.EingangPurge"
                Return StdTop
            ' The key is spelled EingangRMKlappe to match the string in GetColor, not the field
            ' name EingangRM_Klappe.
            Case "K1Data.EingangRMKlappe"
                Return StdTop
            Case "K1Data.EingangTC_POC"
                Return StdTop
            Case "K1Data.EingangKlemme51"
                Return StdTop
            Case "K1Data.EingangKlemme65"
                Return StdTop
            Case "K1Data.EingangKlemme66"
                Return StdTop
            Case "K1Data.EingangKlemme67"
                Return StdTop
            Case "K1Data.EingangKlemme68"
                Return StdTop

            Case "K1Data.Flammenbit1"
                Return 355
            Case "K1Data.Flammenbit2"
                Return 355
            Case "K1Data.AusgangBetrieb1"
                Return MyLeft
            Case "K1Data.AusgangBetrieb2"
                Return MyLeft
            Case "K1Data.AusgangBetriebsmeldung"
                Return MyLeft
            Case "K1Data.AusgangStoerung"
                Return MyLeft
            Case "K1Data.AusgangBereit_NichtStoerung"
                Return MyLeft
            Case "K1Data.AusgangZuendung"
                Return MyLeft
            Case "K1Data.AusgangV1"
                Return MyLeft
            Case "K1Data.AusgangV2"
                Return MyLeft
            Case "K1Data.AusgangV3"
                Return MyLeft
            Case "K1Data.AusgangV4"
                Return MyLeft
            Case "K1Data.AusgangReglerfreigabe"
                Return MyLeft
            Case "K1Data.AusgangKlappeAuf"
                Return MyLeft
            Case "K1Data.AusgangKlappeZu"
                Return MyLeft
            Case "K1Data.AusgangKlappeZuend"
                Return MyLeft
            Case "K1Data.AusgangLV"
                Return MyLeft
            Case "K1Data.AusgangGeblaese"
                Return MyLeft
        End Select
        ' Every Bus key, and any misspelled key, ends up here.
        Return 0
    End Function


End Class
