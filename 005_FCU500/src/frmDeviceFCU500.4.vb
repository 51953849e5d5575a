' Re-applies the chosen user-interface language to the form and supplies the colour and horizontal
' position for each named device signal. SetLanguage translates the controls through Trans,
' rebuilds the texts of up to five edit lists on myDevice from GetFcodeText or GetCounterText,
' clears the diagnosis fields, and ends with SetFrmText, SetParaContent and SetStatContent.
' GetColor and GetLeftPos both take the same "K1Data.…" names. GetColor reads the live flags and
' bus bits in myDevice.K1Data, the hand-operation check boxes and the form caption.
Imports PrideToInterfaces
Partial Public Class frmDeviceFCU500
    Inherits System.Windows.Forms.Form
    Implements PrideToInterfaces.iSetLanguage

#Region "Language Support"
    ''' <summary>
    ''' Implements iSetLanguage and also serves as the default when called with no argument, which
    ''' selects Deutsch.
    ''' </summary>
    Public Overloads Sub SetLanguage(Optional ByVal lang As clsDLLMLSupport.eLanguage = clsDLLMLSupport.eLanguage.Deutsch) Implements PrideToInterfaces.iSetLanguage.SetLanguage
        ' An undefined language is treated as Deutsch, so Trans never receives undefiniert.
        If lang = clsDLLMLSupport.eLanguage.undefiniert Then lang = clsDLLMLSupport.eLanguage.Deutsch

        ' The language is stored on Trans before any control is translated, so later lookups that
        ' read CurrentLanguage see the new value.
        Trans.CurrentLanguage = lang
        Trans.SetLanguage(Me, , lang)

        Dim welcherText As String = ""

        ' Each edit list on myDevice may be Nothing and is then skipped. Inside a list, slots that
        ' are Nothing are skipped too, and an empty list (GetAnz of 0) runs no iterations. The
        ' text for each slot is looked up again from its Infonumber, not from the old text.
        If Not IsNothing(myDevice.RalravioStatEdit) Then
            For i = 0 To myDevice.RalravioStatEdit.GetAnz - 1
                If Not IsNothing(myDevice.RalravioStatEdit.EditVisuItems(i)) Then
                    welcherText = GetFcodeText(myDevice.RalravioStatEdit.EditVisuItems(i).Infonumber)
                    myDevice.RalravioStatEdit.SetIndexText(i, welcherText)
                End If
            Next
        End If
        ' Both status lists take their texts from GetFcodeText, keyed by each item's Infonumber.
        If Not IsNothing(myDevice.UserStatEdit) Then
            For i = 0 To myDevice.UserStatEdit.GetAnz() - 1
                If Not IsNothing(myDevice.UserStatEdit.EditVisuItems(i)) Then
                    welcherText = GetFcodeText(myDevice.UserStatEdit.EditVisuItems(i).Infonumber)
                    myDevice.UserStatEdit.SetIndexText(i, welcherText)
                End If
            Next
        End If

        ' The three counter lists use GetCounterText instead of GetFcodeText for the same
        ' Infonumber.
        If Not IsNothing(myDevice.UserCounterEdit) Then
            For i = 0 To myDevice.UserCounterEdit.GetAnz - 1
                If Not IsNothing(myDevice.UserCounterEdit.EditVisuItems(i)) Then
                    welcherText = GetCounterText(myDevice.UserCounterEdit.EditVisuItems(i).Infonumber)
                    myDevice.UserCounterEdit.SetIndexText(i, welcherText)
                End If
            Next

        End If
        If Not IsNothing(myDevice.RalravioCounterEdit) Then
            For i = 0 To myDevice.RalravioCounterEdit.GetAnz - 1
                If Not IsNothing(myDevice.RalravioCounterEdit.EditVisuItems(i)) Then
                    welcherText = GetCounterText(myDevice.RalravioCounterEdit.EditVisuItems(i).Infonumber)
                    myDevice.RalravioCounterEdit.SetIndexText(i, welcherText)
                End If
            Next

        End If
        If Not IsNothing(myDevice.PowerModulCounterEdit) Then
            For i = 0 To myDevice.PowerModulCounterEdit.GetAnz - 1
                If Not IsNothing(myDevice.PowerModulCounterEdit.EditVisuItems(i)) Then
                    welcherText = GetCounterText(myDevice.PowerModulCounterEdit.EditVisuItems(i).Infonumber)
                    myDevice.PowerModulCounterEdit.SetIndexText(i, welcherText)
                End If
            Next

        End If
        ' The detailed history view is rebuilt after the lists.
        Show_Detailed_History()

        ' The error-input lists and diagnosis boxes are emptied, not translated. They stay blank
        ' until other code fills them again.
        LstBxErrorInputs1.Items.Clear()
        LstBxErrorInputs2.Items.Clear()

        TxtBxDiagErrorcode1.Text = ""
        TxtBxDiagErrorcode2.Text = ""
        TxtBxDiagStep.Text = ""


        ' These three refreshes run last, after the form controls and all lists have been switched
        ' to the new language.
        SetFrmText()
        SetParaContent()
        SetStatContent()

    End Sub
#End Region


    ''' <summary>
    ''' Chooses the brush for a signal name. A live device flag wins and returns a signal colour.
    ''' For some inputs, a checked hand-operation box gives Aqua next. Any case that does not return
    ''' falls through to White at the end.
    ''' </summary>
    Private Function GetColor(ByVal aName As String) As System.Drawing.Brush
        Select Case aName

            Case "K1Data.EingangStart"
                If myDevice.K1Data.EingangStart Then Return Brushes.Lime
                If ChkBxHBStart.Checked Then Return Brushes.Aqua

            Case "K1Data.EingangVentilieren"
                If myDevice.K1Data.EingangVentilieren Then Return Brushes.Lime
                If ChkBxHBVentilation.Checked Then Return Brushes.Aqua

            Case "K1Data.EingangReset"
                If myDevice.K1Data.EingangReset Then Return Brushes.Lime
                If ChkBxHBReset.Checked Then Return Brushes.Aqua
            ' The bus cases test single bits of Bus_Eingang_neu: 1 Reset, 2 Start, 4 Ventilieren,
            ' 8 SPS, 64 KlappeAUF, 128 KlappeZU. For example, a value of 6 (4 + 2) makes
            ' BusVentilieren and BusStart LimeGreen, while BusReset stays White.
            Case "K1Data.BusVentilieren"
                If (myDevice.K1Data.Bus_Eingang_neu And 4) = 4 Then Return Brushes.LimeGreen
            Case "K1Data.BusStart"
                If (myDevice.K1Data.Bus_Eingang_neu And 2) = 2 Then Return Brushes.LimeGreen
            Case "K1Data.BusReset"
                If (myDevice.K1Data.Bus_Eingang_neu And 1) = 1 Then Return Brushes.LimeGreen
            Case "K1Data.BusKlappeAUF"
                If (myDevice.K1Data.Bus_Eingang_neu And 64) = 64 Then Return Brushes.LimeGreen
                If ChkBxBusOpen.Checked Then Return Brushes.Aqua
            Case "K1Data.BusKlappeZU"
                If (myDevice.K1Data.Bus_Eingang_neu And 128) = 128 Then Return Brushes.LimeGreen
                If ChkBxBusClose.Checked Then Return Brushes.Aqua
            Case "K1Data.BusSPS"
                If (myDevice.K1Data.Bus_Eingang_neu And 8) = 8 Then Return Brushes.LimeGreen
                If ChkBxBusSPS.Checked Then Return Brushes.Aqua

            ' Most inputs light Yellow. Flame signal, STB and STW light Lime instead.
            Case "K1Data.EingangNothalt"
                If myDevice.K1Data.EingangNothalt Then Return Brushes.Yellow
            Case "K1Data.EingangLuftMin"
                If myDevice.K1Data.EingangLuftMin Then Return Brushes.Yellow
            Case "K1Data.EingangPurge"
                If myDevice.K1Data.EingangPurge Then Return Brushes.Yellow
            Case "K1Data.EingangGasMin"
                If myDevice.K1Data.EingangGasMin Then Return Brushes.Yellow
            Case "K1Data.EingangGasMax"
                If myDevice.K1Data.EingangGasMax Then Return Brushes.Yellow
            Case "K1Data.EingangRMFlammensignal"
                If myDevice.K1Data.EingangRMFlammensignal Then Return Brushes.Lime
            Case "K1Data.EingangBetriebsbereit"
                If myDevice.K1Data.EingangBetriebsbereit Then Return Brushes.Yellow
            Case "K1Data.EingangRMGeblaese"
                If myDevice.K1Data.EingangRMGeblaese Then Return Brushes.Yellow
            Case "K1Data.EingangRMKlappe"
                If myDevice.K1Data.EingangRMKlappe Then Return Brushes.Yellow
            Case "K1Data.EingangTC"
                If myDevice.K1Data.EingangTC Then Return Brushes.Yellow
            Case "K1Data.EingangKlemme51"
                If myDevice.K1Data.EingangKlemme51 Then Return Brushes.Yellow
            Case "K1Data.EingangKlemme65"
                If myDevice.K1Data.EingangKlemme65 Then Return Brushes.Yellow
            Case "K1Data.EingangKlemme66"
                If myDevice.K1Data.EingangKlemme66 Then Return Brushes.Yellow
            Case "K1Data.EingangKlemme68"
                If myDevice.K1Data.EingangKlemme68 Then Return Brushes.Yellow
            Case "K1Data.EingangSTB"
                If myDevice.K1Data.EingangSTB Then Return Brushes.Lime
            Case "K1Data.EingangSTW"
                If myDevice.K1Data.EingangSTW Then Return Brushes.Lime

            Case "K1Data.AusgangBetrieb"
                If myDevice.K1Data.AusgangBetrieb Then Return Brushes.Lime
            ' Störung is the only output shown in Red.
            Case "K1Data.AusgangStoerung"
                If myDevice.K1Data.AusgangStoerung Then Return Brushes.Red
            Case "K1Data.AusgangPurge"
                If myDevice.K1Data.AusgangPurge Then Return Brushes.Yellow
            Case "K1Data.AusgangSicherheitskette"
                If myDevice.K1Data.AusgangSicherheitskette Then Return Brushes.Yellow
            Case "K1Data.AusgangHTBetrieb"
                If myDevice.K1Data.AusgangHTBetrieb Then Return Brushes.Yellow
            Case "K1Data.AusgangLDS"
                If myDevice.K1Data.AusgangLDS Then Return Brushes.Yellow
            Case "K1Data.AusgangV1"
                If myDevice.K1Data.AusgangV1 Then Return Brushes.Yellow
            Case "K1Data.AusgangV2"
                If myDevice.K1Data.AusgangV2 Then Return Brushes.Yellow
            Case "K1Data.AusgangV3"
                If myDevice.K1Data.AusgangV3 Then Return Brushes.Yellow
            Case "K1Data.AusgangGeblaese"
                If myDevice.K1Data.AusgangGeblaese Then Return Brushes.Lime
            ' Only the flap and controller-release outputs reach this branch, as does any unknown
            ' name. Which rule applies depends on whether the form caption contains "F2".
            Case Else
                If Text.IndexOf("F2") > -1 Then

                    ' In the "F2" case, AusgangKlappeAuf is always drawn White, whatever its flag.
                    Select Case aName
                        Case "K1Data.AusgangKlappeAuf"
                            Return Brushes.White

                        Case Else
                            ' Reglerfreigabe and KlappeZuend are lit from the two flap flags
                            ' instead of their own. While AusgangKlappeAuf is clear: if
                            ' AusgangKlappeZu is set, Reglerfreigabe is Lime; if both are clear,
                            ' KlappeZuend is Lime. For example, Auf = False and Zu = True gives
                            ' Reglerfreigabe Lime and KlappeZuend White.
                            If myDevice.K1Data.AusgangKlappeAuf Then
                                If aName = "K1Data.AusgangKlappeAuf" Then Return Brushes.Lime
                            Else

                                If myDevice.K1Data.AusgangKlappeZu Then
                                    If aName = "K1Data.AusgangReglerfreigabe" Then Return Brushes.Lime
                                Else
                                    If aName = "K1Data.AusgangKlappeZuend" Then Return Brushes.Lime
                                End If
                            End If


                    End Select
                Else

                    ' Without "F2" in the caption, each of these four outputs follows its own
                    ' flag.
                    Select Case aName
                        Case "K1Data.AusgangReglerfreigabe"
                            If myDevice.K1Data.AusgangReglerfreigabe Then Return Brushes.Lime
                        Case "K1Data.AusgangKlappeZuend"
                            If myDevice.K1Data.AusgangKlappeZuend Then Return Brushes.Lime
                        Case "K1Data.AusgangKlappeZu"
                            If myDevice.K1Data.AusgangKlappeZu Then Return Brushes.Lime
                        Case "K1Data.AusgangKlappeAuf"
                            If myDevice.K1Data.AusgangKlappeAuf Then Return Brushes.Lime
                    End Select
                End If
        End Select

        ' This is the result for inactive signals, unchecked hand boxes and names not listed
        ' above.
        Return Brushes.White
    End Function


    ''' <summary>
    ''' Returns the horizontal position for a signal name. All listed inputs share one column, STB
    ''' and STW each have their own, and all listed outputs share another.
    ''' </summary>
    Private Function GetLeftPos(ByVal aName As String) As Single

        Select Case aName
            Case "K1Data.EingangStart", "K1Data.EingangVentilieren", "K1Data.EingangReset", "K1Data.EingangNothalt" _
                , "K1Data.EingangLuftMin", "K1Data.EingangPurge", "K1Data.EingangGasMin", "K1Data.EingangGasMax" _
                , "K1Data.EingangRMFlammensignal", "K1Data.EingangBetriebsbereit", "K1Data.EingangRMGeblaese" _
                , "K1Data.EingangRMKlappe", "K1Data.EingangTC", "K1Data.EingangKlemme51", "K1Data.EingangKlemme65" _
                , "K1Data.EingangKlemme66", "K1Data.EingangKlemme68"

                Return 229.0
            Case "K1Data.EingangSTB"
                Return 355
            Case "K1Data.EingangSTW"
                Return 440.5

            ' KlappeAuf, KlappeZu, KlappeZuend and Reglerfreigabe take the output column here,
            ' even though GetColor handles them separately.
            Case "K1Data.AusgangBetrieb", "K1Data.AusgangStoerung", "K1Data.AusgangPurge", "K1Data.AusgangSicherheitskette" _
                    , "K1Data.AusgangHTBetrieb", "K1Data.AusgangLDS", "K1Data.AusgangV1", "K1Data.AusgangV2" _
                    , "K1Data.AusgangV3", "K1Data.AusgangReglerfreigabe", "K1Data.AusgangKlappeAuf", "K1Data.AusgangKlappeZu" _
                    , "K1Data.AusgangKlappeZuend", "K1Data.AusgangGeblaese"

                Return 605

            ' The Bus… names used in GetColor are not listed here, so they get 0, as does any
            ' unknown name.
            Case Else
                Return 0
        End Select
    End Function
End Class
