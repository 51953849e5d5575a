' Keeps a configuration form's interdependent parameter controls consistent with each other. When
' a selection changes, the validation routines check related parameters against it. Conflicting
' values are offered for reset through showMessageResult, and dependent inputs are shown, hidden,
' enabled or disabled. Several parameters have a full combo box and a "_dyn" combo box that lists
' only a permitted subset. Each update routine rebuilds that subset from the full box's items
' according to other selections (A080, A081, F001, F003, A016, hardware text containing "465") and
' then calls the full box's change handler to reselect the matching entry. A pair of handlers per
' parameter mirrors the choice between the two boxes by comparing item text.
Imports PrideToInterfaces

Partial Public Class frmDeviceBCU460
    Inherits System.Windows.Forms.Form
    Implements iSetLanguage

#Region "Init Parameter"

#Region "init GUI"

#Region "Funkiontsions"


    'Vehicle status
    Private Sub A074_changed()
        'A074 Vehicle Options
        'also affects a064 and first hwpara

        If cbbxA074.SelectedIndex = -1 Or Not IsNumeric(txtBxA139.Text) Or CbBxF002.SelectedIndex = -1 Or
            CbbxA006.SelectedIndex = -1 Or CbBxParaIOI020.SelectedIndex = -1 Or cbBxA064.SelectedIndex = -1 Then
            ' The guard needs all six controls to have a selection and A139 to be numeric. The
            ' later comparisons of txtBxA139.Text with 0 convert the text to a number implicitly
            ' and would raise an exception on non-numeric text.
            Return
        End If

        'A139 = Rpm_NComp
        If cbbxA043.SelectedIndex = 1 And (cbbxA074.SelectedIndex = 1 Or cbbxA074.SelectedIndex = 4) Then
            ' A139 applies only when A043 is index 1 and A074 is index 1 or 4. With HWPara8 at
            ' index 4 the box is enabled; otherwise it is made visible. The labels are shown in
            ' both cases.
            If CbBxHWPara8.SelectedIndex = 4 Then
                txtBxA139.Enabled = True
                lblA139.Visible = True
                lblA139b.Visible = True

            Else
                txtBxA139.Visible = True
                lblA139.Visible = True
                lblA139b.Visible = True

            End If

        Else
            ' In every other combination a nonzero A139 is reported. It becomes 0 only if the user
            ' confirms, so a declined prompt keeps the old value. Example: A074 index 2 with A139
            ' "1500" prompts, and on confirmation the text becomes "0".
            If txtBxA139.Text <> 0 Then
                If showMessageResult("A074: " + cbbxA074.Text, "Error: A139 = " + txtBxA139.Text + "!", "A139 will be modified to 0.", Nothing) Then
                    txtBxA139.Text = 0
                End If
            End If
            ' With HWPara8 at index 4 the field stays on screen but disabled. Otherwise the field
            ' and both labels are hidden.
            If CbBxHWPara8.SelectedIndex = 4 Then
                txtBxA139.Enabled = False
                lblA139.Visible = True
                lblA139b.Visible = True
            Else
                txtBxA139.Visible = False
                lblA139.Visible = False
                lblA139b.Visible = False
            End If
        End If

        'A006 Control Options Boolian 0 = False 
        'A074 Vehicle Options
        'HW1.2
        'HW1.3
        If TxtBxHWPara1.Text.Contains("465") And CbBxF002.SelectedIndex = 2 And CbbxA006.SelectedIndex <> 0 _
                    And CbBxHWPara8.SelectedIndex = 4 And
                    (cbbxA074.SelectedIndex <> 0 And cbbxA074.SelectedIndex <> 4) Then
            ' Only the first matching rule of this ElseIf chain fires. Rule one: hardware text
            ' contains "465", F002 index 2, A006 nonzero and HWPara8 index 4. In that case A074
            ' may only be 0 or 4, so A074 index 1 prompts a reset to 0.
            If showMessageResult("A006: " + CbbxA006.Text, "Error: A074 = " + cbbxA074.Text + "!", "A074 will be modified to 0.", Nothing) Then
                SetIndex(cbbxA074, 0)
            End If
        ElseIf TxtBxHWPara1.Text.Contains("465") And CbBxF002.SelectedIndex = 2 And CbbxA006.SelectedIndex <> 0 _
                    And cbbxA074.SelectedIndex > 2 And CbBxHWPara8.SelectedIndex <> 4 Then
            ' Same hardware without HWPara8 at index 4: A074 indices 0 to 2 are accepted and
            ' anything above 2 prompts a reset to 0.
            If showMessageResult("A006: " + CbbxA006.Text, "Error: A074 = " + cbbxA074.Text + "!", "A074 will be modified to 0.", Nothing) Then
                SetIndex(cbbxA074, 0)
            End If
            'HW 2.0
        ElseIf (cbbxA078.SelectedIndex = 2 Or cbbxA078.SelectedIndex = 3 Or cbbxA078.SelectedIndex = 5) And CbBxF002.SelectedIndex = 2 And CbbxA006.SelectedIndex <> 0 _
                     And (cbbxA074.SelectedIndex <> 0 And cbbxA074.SelectedIndex <> 3) And CbBxHWPara8.SelectedIndex <> 4 Then
            ' A078 at index 2, 3 or 5, with F002 index 2, A006 nonzero and HWPara8 not 4, allows
            ' A074 only at 0 or 3.
            If showMessageResult("A078: " + cbbxA078.Text, "Error: A074 = " + cbbxA074.Text + "!", "A074 will be modified to 0.", Nothing) Then
                SetIndex(cbbxA074, 0)
            End If

        ElseIf CbBxHWPara8.SelectedIndex = 4 Then
            ' Reached only when none of the rules above matched. With HWPara8 at index 4, the A074
            ' dynamic box and its labels are hidden; when a rule did match, their visibility is
            ' left as it was.
            cbbxA074_dyn.Visible = False
            lblA074.Visible = False
            lblA074b.Visible = False
        End If


        'Komp Ladekonzept
        'A074 Vehicle Options
        'A064 Fahrstrategie = IPC 
        '0 Automatic
        '1 PEHS
        '2 normal operation
        If cbbxA074.SelectedIndex = 4 Then
            ' A074 index 4 requires A064 at index 2. If the user declines that reset, A064 and its
            ' labels are hidden rather than left showing the conflicting value.
            cbBxA064.Visible = True
            lblA064.Visible = True
            lblA064b.Visible = True
            If cbBxA064.SelectedIndex <> 2 Then
                If showMessageResult("A074: " + cbbxA074.Text, "Error: A064 = " + cbBxA064.Text + "!", "A064 will be modified to 2.", Nothing) Then
                    SetIndex(cbBxA064, 2)
                Else
                    cbBxA064.Visible = False
                    lblA064.Visible = False
                    lblA064b.Visible = False
                End If
            End If

        ElseIf cbbxA074.SelectedIndex = 1 Then
            ' A074 index 1 shows A064 without constraining its value.
            cbBxA064.Visible = True
            lblA064.Visible = True
            lblA064b.Visible = True
        Else
            ' For every other A074 value, A064 must be 0. A nonzero value prompts a reset, and the
            ' field is hidden afterwards whether or not the user confirms.
            If cbBxA064.SelectedIndex <> 0 Then
                If showMessageResult("A074: " + cbbxA074.Text, "Error: A064 = " + cbBxA064.Text + "!", "A064 will be modified to 0.", Nothing) Then
                    SetIndex(cbBxA064, 0)
                End If
            End If

            cbBxA064.Visible = False
            lblA064.Visible = False
            lblA064b.Visible = False
            'A078 MCU Ladeklappe > R2in (wird nicht benötgit also auf keine Umwetz) 
            If cbbxA074.SelectedIndex = 0 And CbBxHWPara8.SelectedIndex = 4 And cbbxA078.SelectedIndex = 22 Then
                ' With A074 at 0 and HWPara8 at 4, A078 index 22 is rejected. On confirmation A078
                ' is set to the index held in HMIProcAirR2in.
                If showMessageResult("A074: " + cbbxA074.Text, "Error: A078 = " + cbbxA078.Text + "!", "A078 will be modified to 21.", Nothing) Then
                    SetIndex(cbbxA078, HMIProcAirR2in)
                End If
            End If
        End If

        'A161 Notran sprung für Temperatur Heizen
        'A162 Notran sprung für Temperatur Kühlen
        'A074 Vehicle Options
        If cbbxA074.SelectedIndex <> -1 Then
            ' The outer check can never fail here because the early return already requires a
            ' selection. A161 and A162 are shown for the same A074 values, 1 and 4, that enable
            ' A139.
            If cbbxA074.SelectedIndex = 1 Or cbbxA074.SelectedIndex = 4 Then
                txtBxA161.Visible = True
                lblA161b.Visible = True
                lblA161.Visible = True
                txtBxA162.Visible = True
                lblA162b.Visible = True
                lblA162.Visible = True
            Else
                txtBxA161.Visible = False
                lblA161b.Visible = False
                lblA161.Visible = False
                txtBxA162.Visible = False
                lblA162b.Visible = False
                lblA162.Visible = False
            End If
        End If


        'A028 MCU PWM HKL Cooling Control Ventil
        'HW 2.0 Shift Down
        'HW 3.0 +1 BCU4
        If CbBxParaIOI020.SelectedIndex <> 0 And (cbbxA074.SelectedIndex = 1 Or cbbxA074.SelectedIndex = 4) And TxtBxHWPara1.Text.Contains("465") Then
            ' A028 needs IOI020 nonzero, A074 at 1 or 4, and hardware text containing "465".
            TxtBxA028.Visible = True
            lblA028.Visible = True
            lblA028b.Visible = True
        Else
            TxtBxA028.Visible = False
            lblA028.Visible = False
            lblA028b.Visible = False
            ' AndAlso stops the numeric comparison from running on non-numeric text. A hidden A028
            ' with a nonzero value is offered a reset to 0.
            If IsNumeric(TxtBxA028.Text) AndAlso TxtBxA028.Text <> 0 Then
                If showMessageResult("A074: " + cbbxA074.Text, "Error: A028 = " + TxtBxA028.Text + "!", "A028 will be modified to 0.", Nothing) Then
                    TxtBxA028.Text = 0

                End If
            End If
        End If

        'Waermepumpe
        'Anpassung der Aufgrund der Änderung der EPHS Control Strategie 
        'Notlaufstragie wurde eine neue Control Strategie (A082) hinzugefügt 
        'und somit können weitere positionen der Condition Variable (A08X) belegt sein                            
        'A048 Wahl der Abhängigkeit des Heizungsverhaltens des EPHS und der Wärmepumpe
        'A074 Vehicle Options
        '0 None
        '1 WP Aktive
        '2 WP RESERVIERT
        '3 EPHS RESERVIERT
        '4 EPHS Aktive
        '5 EPHS Temp min
        '6 EPHS NOFUNCTION
        If (CbBxA048.SelectedIndex = 4 Or CbBxA048.SelectedIndex < 3) And cbbxA074.SelectedIndex < 5 Then
            'RESERVED: EPHS / Normal
            '----> load 0: no changes
        ElseIf CbBxA048.SelectedIndex > 6 And cbbxA074.SelectedIndex = 1 Then
            'RESERVED: NOFuntions/echtes heizen
            '----> load 1: no changes
        Else
            ' A048 at 0, 1, 2 or 4 is accepted with any A074 below 5. A048 above 6 is accepted
            ' only with A074 1; everything else prompts a reset of A048 to 0. Example: A048 3 with
            ' A074 2 fails both tests and prompts, and so does A048 4 with A074 5.
            If showMessageResult("A074: " + cbbxA074.Text, "Error: A048 = " + CbBxA048.Text + "!", "A048 will be modified to 0.", Nothing) Then
                SetIndex(CbBxA048, 0)
            End If
        End If
        ' Runs on every pass that gets past the guard, whichever branches fired, so the A078
        ' update sees the state after the checks above.
        updateA078()
    End Sub
#End Region
#Region "A043 HV Operating Mode"

    ''' <summary>
    ''' Rebuilds the A043 dynamic list from the full list, keeping the full list's order: items 0, 2
    ''' and 3 always, and item 1 only for hardware text containing "465".
    ''' </summary>
    Private Sub updateA043()
        ' Any exception is caught and discarded. A failure part-way leaves the dynamic list
        ' holding only the items added so far.
        Try
            'A043 HV Operating Mode
            CbBxA043_dyn.Items.Clear()
            CbBxA043_dyn.Items.Add(cbbxA043.Items(0))
            If TxtBxHWPara1.Text.Contains("465") Then
                CbBxA043_dyn.Items.Add(cbbxA043.Items(1))
            End If
            CbBxA043_dyn.Items.Add(cbbxA043.Items(2))
            CbBxA043_dyn.Items.Add(cbbxA043.Items(3))

            ' Called directly so the rebuilt list reselects the current A043 value, and so
            ' A043_changed runs again against the new options.
            cbbxA043_SelectedIndexChanged_1(Me, EventArgs.Empty)

        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Copies a pick in the dynamic box into the full box. Nothing is copied while either box has
    ''' no selection.
    ''' </summary>
    Private Sub cbbxA043_SelectedIndexChanged(sender As Object, e As EventArgs) _
Handles CbBxA043_dyn.SelectedIndexChanged
        'Wenn mit dem Dynamischen DropBox Gearbeitet wird
        'Das Sync von beiden Dropboxen
        If IsNothing(CbBxA043_dyn.SelectedItem) Or IsNothing(cbbxA043.SelectedItem) Then
            Return
        End If
        ' Equal text means the two boxes already agree. This return stops the mutual handlers from
        ' echoing each other: setting the full index raises its event, which sets the dynamic
        ' index, whose event ends here.
        If cbbxA043.SelectedItem.ToString = CbBxA043_dyn.SelectedItem.ToString Then
            Return
        End If
        Dim A043_val As String = CbBxA043_dyn.SelectedItem.ToString()
        Dim i As Integer
        ' A linear search by display text where the first match wins. When no item matches, the
        ' full box stays unchanged.
        For i = 0 To cbbxA043.Items.Count - 1 Step 1
            If cbbxA043.Items(i).ToString = A043_val Then
                cbbxA043.SelectedIndex = i
                Exit For
            End If
        Next
    End Sub
    ''' <summary>
    ''' Mirrors the full box into the dynamic box. A cleared full selection clears the dynamic one
    ''' too.
    ''' </summary>
    Private Sub cbbxA043_SelectedIndexChanged_1(sender As Object, e As EventArgs) _
        Handles cbbxA043.SelectedIndexChanged
        If cbbxA043.SelectedIndex = -1 Then
            CbBxA043_dyn.SelectedIndex = -1
            Return
        End If
        Dim A043_val As String = cbbxA043.SelectedItem.ToString()
        Dim i As Integer
        ' If the value is not in the filtered list (for example item 1 on hardware without "465"),
        ' no index is set. After a rebuild the dynamic box then has no selection, since clearing
        ' its items reset it.
        For i = 0 To CbBxA043_dyn.Items.Count - 1 Step 1
            If CbBxA043_dyn.Items(i).ToString = A043_val Then
                CbBxA043_dyn.SelectedIndex = i
                Exit For
            End If
        Next
        ' Runs only when the full box has a selection, because the -1 case returned above.
        A043_changed()
    End Sub

    ''' <summary>
    ''' Applies the A043-driven rules for A039 and A139. It is called from the full box's change
    ''' handler, including after each rebuild in updateA043.
    ''' </summary>
    Private Sub A043_changed()

        ' Needs an A074 selection and non-empty A039 text before checking anything.
        If cbbxA074.SelectedIndex = -1 Or txtBxA039.Text = "" Or txtBxA039.Text = "" Then
            Return
        End If

        '----A039 = Rpm_N_Hy
        If cbbxA043.SelectedIndex = 0 Then
            ' HV mode index 0 forces A039 to 0 after confirmation and disables the field.
            ' IsNumeric protects the implicit numeric comparison. Every other mode re-enables
            ' A039.
            If IsNumeric(txtBxA039.Text) Then
                If txtBxA039.Text <> 0 Then
                    If showMessageResult("A043: " + cbbxA043.Text, "Error: A039 = " + txtBxA039.Text + "!", "A039 will be modified to 0.", Nothing) Then
                        txtBxA039.Text = 0
                    End If
                End If
            End If
            txtBxA039.Enabled = False
        Else
            txtBxA039.Enabled = True
        End If


        ' Same A139 rule as in A074_changed, so changing either A043 or A074 leads to the same
        ' result.
        If cbbxA043.SelectedIndex = 1 And (cbbxA074.SelectedIndex = 1 Or cbbxA074.SelectedIndex = 4) Then
            '----A139 = Rpm_NComp

            If CbBxHWPara8.SelectedIndex = 4 Then
                txtBxA139.Enabled = True
                lblA139.Visible = True
                lblA139b.Visible = True

            Else
                txtBxA139.Visible = True
                lblA139.Visible = True
                lblA139b.Visible = True

            End If
        Else

            ' Unlike A074_changed, the hide or disable step here runs only when A139 is numeric.
            ' Non-numeric text leaves A139's visibility untouched.
            If IsNumeric(txtBxA139.Text) Then
                If txtBxA139.Text <> 0 Then
                    If showMessageResult("A043: " + cbbxA043.Text, "Error: A139 = " + txtBxA139.Text + "!", "A139 will be modified to 0.", Nothing) Then
                        txtBxA139.Text = 0
                    End If
                End If
                If CbBxHWPara8.SelectedIndex = 4 Then
                    txtBxA139.Enabled = False
                    lblA139.Visible = True
                    lblA139b.Visible = True
                Else
                    txtBxA139.Visible = False
                    lblA139.Visible = False
                    lblA139b.Visible = False
                End If
            End If
        End If
    End Sub

#End Region
#Region "A08x"
    ''' <summary>
    ''' The A085 dynamic list always offers items 1, 2 and 5 of the full list, in that order. Items
    ''' 0, 3 and 4 can be selected only through the full box.
    ''' </summary>
    Private Sub updateA085()
        'Statt Charger ID ein ob der Fahrer aufladen soll
        CbBxA085_dyn.Items.Clear()
        CbBxA085_dyn.Items.Add(CbBxA085.Items(1).ToString)
        CbBxA085_dyn.Items.Add(CbBxA085.Items(2).ToString)
        CbBxA085_dyn.Items.Add(CbBxA085.Items(5).ToString)

        ' Reselects the current full-box value in the freshly filled list.
        cbbxA085_SelectedIndexChanged_1(Me, EventArgs.Empty)
    End Sub
    ''' <summary>
    ''' Same mirroring pattern as A043. The text-equality return ends the round trip between the two
    ''' handlers.
    ''' </summary>
    Private Sub CbBxA085_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CbBxA085_dyn.SelectedIndexChanged
        'Wenn mit dem Dynamischen DropBox Gearbeitet wird
        'Das Sync von beiden Dropboxen
        If IsNothing(CbBxA085_dyn.SelectedItem) Or IsNothing(CbBxA085.SelectedItem) Then
            Return
        End If
        If CbBxA085.SelectedItem.ToString = CbBxA085_dyn.SelectedItem.ToString Then
            Return
        End If
        Dim A085_val As String = CbBxA085_dyn.SelectedItem.ToString()
        Dim i As Integer
        For i = 0 To CbBxA085.Items.Count - 1 Step 1
            If CbBxA085.Items(i).ToString = A085_val Then
                CbBxA085.SelectedIndex = i
                Exit For
            End If
        Next
    End Sub
    Private Sub cbbxA085_SelectedIndexChanged_1(sender As Object, e As EventArgs) _
        Handles CbBxA085.SelectedIndexChanged
        ' No selection in the full box clears the dynamic one. Unlike A043, no further validation
        ' runs after mirroring.
        If CbBxA085.SelectedIndex = -1 Then
            CbBxA085_dyn.SelectedIndex = -1
            Return
        End If
        Dim A085_val As String = CbBxA085.SelectedItem.ToString()
        Dim i As Integer
        For i = 0 To CbBxA085_dyn.Items.Count - 1 Step 1
            If CbBxA085_dyn.Items(i).ToString = A085_val Then
                CbBxA085_dyn.SelectedIndex = i
                Exit For
            End If
        Next
    End Sub

    'Control Options
    Private Sub updateA086()

        ' The list is cleared before the guards, so missing A080 or A081 selections leave an empty
        ' dynamic list.
        cbbxA086_dyn.Items.Clear()

        ' Both guards return with the list empty. An unselected box has both a null SelectedItem
        ' and index -1.
        If IsNothing(cbbxA080.SelectedItem) Or IsNothing(cbBxA081.SelectedItem) Then
            Return
        End If

        'Check some Combination
        If cbbxA080.SelectedIndex = -1 Or cbBxA081.SelectedIndex = -1 Then
            'Fatel Error Not allowed
            'Alle Basiren auf nichts zurück setzen Control option = disabled
            Return
        End If

        ' Items 0 and 2 are always offered.
        cbbxA086_dyn.Items.Add(CbBxA086.Items(0).ToString)
        cbbxA086_dyn.Items.Add(CbBxA086.Items(2).ToString)

        ' Both branches add items 3 to 5, so those items depend only on A080 being nonzero.
        ' Example: A080 0 and A081 2 give just items 0 and 2.
        If Not cbbxA080.SelectedIndex = 0 And Not cbBxA081.SelectedIndex = 0 Then
            'Alle eigenshaften der Control Sware ist verfügbar 
            cbbxA086_dyn.Items.Add(CbBxA086.Items(3).ToString)
            cbbxA086_dyn.Items.Add(CbBxA086.Items(4).ToString)
            cbbxA086_dyn.Items.Add(CbBxA086.Items(5).ToString)
        ElseIf Not cbbxA080.SelectedIndex = 0 Then
            'Battery related Control is Allowed
            cbbxA086_dyn.Items.Add(CbBxA086.Items(3).ToString)
            cbbxA086_dyn.Items.Add(CbBxA086.Items(4).ToString)
            cbbxA086_dyn.Items.Add(CbBxA086.Items(5).ToString)
        End If

        ' Restores the full-box value in the new list. A value not in the list leaves the dynamic
        ' box empty.
        cbbxA086_SelectedIndexChanged_1(Me, EventArgs.Empty)
    End Sub
    Private Sub cbbxA086_SelectedIndexChanged_1(sender As Object, e As EventArgs) _
        Handles CbBxA086.SelectedIndexChanged
        ' Mirrors the full A086 box into its dynamic box by text.
        If CbBxA086.SelectedIndex = -1 Then
            cbbxA086_dyn.SelectedIndex = -1
            Return
        End If
        Dim A086_val As String = CbBxA086.SelectedItem.ToString()
        Dim i As Integer
        For i = 0 To cbbxA086_dyn.Items.Count - 1 Step 1
            If cbbxA086_dyn.Items(i).ToString = A086_val Then
                cbbxA086_dyn.SelectedIndex = i
                Exit For
            End If
        Next
    End Sub

    ''' <summary>
    ''' Copies a dynamic A086 pick back into the full box. It does nothing when the boxes already
    ''' agree.
    ''' </summary>
    Private Sub CbBxA086_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbbxA086_dyn.SelectedIndexChanged
        'Wenn mit dem Dynamischen DropBox Gearbeitet wird
        'Das Sync von beiden Dropboxen
        If IsNothing(cbbxA086_dyn.SelectedItem) Or IsNothing(CbBxA086.SelectedItem) Then
            Return
        End If
        If CbBxA086.SelectedItem.ToString = cbbxA086_dyn.SelectedItem.ToString Then
            Return
        End If
        Dim A086_val As String = cbbxA086_dyn.SelectedItem.ToString()
        Dim i As Integer
        For i = 0 To CbBxA086.Items.Count - 1 Step 1
            If CbBxA086.Items(i).ToString = A086_val Then
                CbBxA086.SelectedIndex = i
                Exit For
            End If
        Next
    End Sub

    'Control Strategry
    Private Sub updateA087()

        ' The A087 list is emptied first; it stays empty when A080 or A081 has no selection.
        CbBxA087_dyn.Items.Clear()

        If IsNothing(cbbxA080.SelectedItem) Or IsNothing(cbBxA081.SelectedItem) Then
            Return
        End If

        'Check some Combination
        If cbbxA080.SelectedIndex = -1 Or cbBxA081.SelectedIndex = -1 Then
            'Fatel Error Not allowed
            'Alle Basiren auf nichts zurück setzen Control option = disabled
            Return
        End If

        ' Item 0 is always offered, followed by a set chosen from A080 and A081.
        CbBxA087_dyn.Items.Add(CbBxA087.Items(0).ToString)

        ' Both nonzero gives items 1 to 4. A080 alone gives 2, 3 and 4, and A081 alone gives 1, 2
        ' and 4. Neither gives only 2. Example: A080 0 with A081 1 yields items 0, 1, 2 and 4.
        If Not cbbxA080.SelectedIndex = 0 And Not cbBxA081.SelectedIndex = 0 Then
            'Alle eigenshaften der Control Sware ist verfügbar 
            CbBxA087_dyn.Items.Add(CbBxA087.Items(1).ToString)
            CbBxA087_dyn.Items.Add(CbBxA087.Items(2).ToString)
            CbBxA087_dyn.Items.Add(CbBxA087.Items(3).ToString)
            CbBxA087_dyn.Items.Add(CbBxA087.Items(4).ToString)
        ElseIf Not cbbxA080.SelectedIndex = 0 Then
            'Battery related Control is Allowed
            CbBxA087_dyn.Items.Add(CbBxA087.Items(2).ToString)
            CbBxA087_dyn.Items.Add(CbBxA087.Items(3).ToString)
            CbBxA087_dyn.Items.Add(CbBxA087.Items(4).ToString)

        ElseIf Not cbBxA081.SelectedIndex = 0 Then
            'TCMS related Control is Allowed
            CbBxA087_dyn.Items.Add(CbBxA087.Items(1).ToString)
            CbBxA087_dyn.Items.Add(CbBxA087.Items(2).ToString)
            CbBxA087_dyn.Items.Add(CbBxA087.Items(4).ToString)
        Else
            CbBxA087_dyn.Items.Add(CbBxA087.Items(2).ToString)
        End If
        ' Reselects the current A087 value. It stays unselected if the value was filtered out.
        cbbxA087_SelectedIndexChanged_1(Me, EventArgs.Empty)

    End Sub
    Private Sub cbbxA087_SelectedIndexChanged_1(sender As Object, e As EventArgs) _
        Handles CbBxA087.SelectedIndexChanged
        ' Mirrors the full A087 box into the dynamic one by text.
        If CbBxA087.SelectedIndex = -1 Then
            CbBxA087_dyn.SelectedIndex = -1
            Return
        End If
        Dim A087_val As String = CbBxA087.SelectedItem.ToString()
        Dim i As Integer
        For i = 0 To CbBxA087_dyn.Items.Count - 1 Step 1
            If CbBxA087_dyn.Items(i).ToString = A087_val Then
                CbBxA087_dyn.SelectedIndex = i
                Exit For
            End If
        Next
    End Sub
    ''' <summary>
    ''' Copies a dynamic A087 pick back into the full box. It does nothing when the boxes already
    ''' agree.
    ''' </summary>
    Private Sub CbBxA087_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CbBxA087_dyn.SelectedIndexChanged
        'Wenn mit dem Dynamischen DropBox Gearbeitet wird
        'Das Sync von beiden Dropboxen
        If IsNothing(CbBxA087_dyn.SelectedItem) Or IsNothing(CbBxA087.SelectedItem) Then
            Return
        End If
        If CbBxA087.SelectedItem.ToString = CbBxA087_dyn.SelectedItem.ToString Then
            Return
        End If
        Dim A087_val As String = CbBxA087_dyn.SelectedItem.ToString()
        Dim i As Integer
        For i = 0 To CbBxA087.Items.Count - 1 Step 1
            If CbBxA087.Items(i).ToString = A087_val Then
                CbBxA087.SelectedIndex = i
                Exit For
            End If
        Next
    End Sub
    'Control Implementierung
    Private Sub updateA088()
        ' The A088 list follows the same scheme as A087 but with different items.
        CbBxA088_dyn.Items.Clear()

        If IsNothing(cbbxA080.SelectedItem) Or IsNothing(cbBxA081.SelectedItem) Then
            Return
        End If

        'Check some Combination
        If cbbxA080.SelectedIndex = -1 Or cbBxA081.SelectedIndex = -1 Then
            'Fatel Error Not allowed
            'Alle Basiren auf nichts zurück setzen Control option = disabled
            Return
        End If
        'A088: Control_Implementation
        CbBxA088_dyn.Items.Add(CbBxA088.Items(0).ToString)

        ' Item 0 always. Both nonzero adds 1, 2 and 5; A080 alone adds 2 and 5; A081 alone adds 1
        ' and 2; neither adds only 2. Example: A080 3 with A081 0 yields items 0, 2 and 5.
        If Not cbbxA080.SelectedIndex = 0 And Not cbBxA081.SelectedIndex = 0 Then
            'Alle eigenshaften der Control Sware ist verfügbar 
            CbBxA088_dyn.Items.Add(CbBxA088.Items(1).ToString)
            CbBxA088_dyn.Items.Add(CbBxA088.Items(2).ToString)
            CbBxA088_dyn.Items.Add(CbBxA088.Items(5).ToString)

        ElseIf Not cbbxA080.SelectedIndex = 0 Then
            'BMS related Control is Allowed
            CbBxA088_dyn.Items.Add(CbBxA088.Items(2).ToString)
            CbBxA088_dyn.Items.Add(CbBxA088.Items(5).ToString)
        ElseIf Not cbBxA081.SelectedIndex = 0 Then
            'TCMS related Control is Allowed
            CbBxA088_dyn.Items.Add(CbBxA088.Items(1).ToString)
            CbBxA088_dyn.Items.Add(CbBxA088.Items(2).ToString)
        Else
            CbBxA088_dyn.Items.Add(CbBxA088.Items(2).ToString)
        End If

        ' Reselects the current A088 value in the rebuilt list.
        cbbxA088_SelectedIndexChanged_1(Me, EventArgs.Empty)

    End Sub
    ''' <summary>
    ''' Copies a dynamic A088 pick back into the full box by text. The equality test ends the round
    ''' trip.
    ''' </summary>
    Private Sub CbBxA088_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CbBxA088_dyn.SelectedIndexChanged
        'Wenn mit dem Dynamischen DropBox Gearbeitet wird
        'Das Sync von beiden Dropboxen
        If IsNothing(CbBxA088_dyn.SelectedItem) Or IsNothing(CbBxA088.SelectedItem) Then
            Return
        End If
        If CbBxA088.SelectedItem.ToString = CbBxA088_dyn.SelectedItem.ToString Then
            Return
        End If
        Dim A088_val As String = CbBxA088_dyn.SelectedItem.ToString()
        Dim i As Integer
        For i = 0 To CbBxA088.Items.Count - 1 Step 1
            If CbBxA088.Items(i).ToString = A088_val Then
                CbBxA088.SelectedIndex = i
                Exit For
            End If
        Next
    End Sub
    Private Sub cbbxA088_SelectedIndexChanged_1(sender As Object, e As EventArgs) _
         Handles CbBxA088.SelectedIndexChanged
        ' A cleared full A088 box clears its dynamic box.
        If CbBxA088.SelectedIndex = -1 Then
            CbBxA088_dyn.SelectedIndex = -1
            Return
        End If
        Dim A088_val As String = CbBxA088.SelectedItem.ToString()
        Dim i As Integer
        For i = 0 To CbBxA088_dyn.Items.Count - 1 Step 1
            If CbBxA088_dyn.Items(i).ToString = A088_val Then
                CbBxA088_dyn.SelectedIndex = i
                Exit For
            End If
        Next
    End Sub

    'Benutzer Sigal
    'Priorität 
    Private Sub updateA089()
        ' The A089 options depend only on A081. A080 is not consulted.
        CbBxA089_dyn.Items.Clear()

        If IsNothing(cbBxA081.SelectedItem) Then
            Return
        End If

        'Check some Combination
        If cbBxA081.SelectedIndex = -1 Then
            'Fatel Error Not allowed
            'Alle Basiren auf nichts zurück setzen Control option = disabled
            Return
        End If
        CbBxA089_dyn.Items.Add(CbBxA089.Items(0).ToString)

        ' A nonzero A081 offers items 0, 1, 2 and 5. A081 at 0 offers only items 0 and 2.
        If Not cbBxA081.SelectedIndex = 0 Then
            'Alle eigenshaften der Control Sware ist verfügbar 
            CbBxA089_dyn.Items.Add(CbBxA089.Items(1).ToString)
            CbBxA089_dyn.Items.Add(CbBxA089.Items(2).ToString)
            CbBxA089_dyn.Items.Add(CbBxA089.Items(5).ToString)
        Else
            CbBxA089_dyn.Items.Add(CbBxA089.Items(2).ToString)
        End If

        ' Reselects the current A089 value in the rebuilt list.
        cbbxA089_SelectedIndexChanged_1(Me, EventArgs.Empty)
    End Sub
    Private Sub cbbxA089_SelectedIndexChanged_1(sender As Object, e As EventArgs) _
        Handles CbBxA089.SelectedIndexChanged
        ' Mirrors the full A089 box into its dynamic box.
        If CbBxA089.SelectedIndex = -1 Then
            CbBxA089_dyn.SelectedIndex = -1
            Return
        End If
        Dim A089_val As String = CbBxA089.SelectedItem.ToString()
        Dim i As Integer
        For i = 0 To CbBxA089_dyn.Items.Count - 1 Step 1
            If CbBxA089_dyn.Items(i).ToString = A089_val Then
                CbBxA089_dyn.SelectedIndex = i
                Exit For
            End If
        Next
    End Sub
    ''' <summary>
    ''' Copies a dynamic A089 pick back into the full box. It does nothing when the boxes already
    ''' agree.
    ''' </summary>
    Private Sub CbBxA089_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CbBxA089_dyn.SelectedIndexChanged
        'Wenn mit dem Dynamischen DropBox Gearbeitet wird
        'Das Sync von beiden Dropboxen
        If IsNothing(CbBxA089_dyn.SelectedItem) Or IsNothing(CbBxA089.SelectedItem) Then
            Return
        End If
        If CbBxA089.SelectedItem.ToString = CbBxA089_dyn.SelectedItem.ToString Then
            Return
        End If
        Dim A089_val As String = CbBxA089_dyn.SelectedItem.ToString()
        Dim i As Integer
        For i = 0 To CbBxA089.Items.Count - 1 Step 1
            If CbBxA089.Items(i).ToString = A089_val Then
                CbBxA089.SelectedIndex = i
                Exit For
            End If
        Next
    End Sub

    'A10x Sensor Fehler Reaktion
    Private Sub updateA10x()

        ' Builds one filtered option list for A101 and copies it to A102 and A103, so all three
        ' dynamic boxes offer the same choices.
        Dim tmp_lst As List(Of Object)

        ' Exceptions are swallowed. A failure leaves the three lists in whatever partially rebuilt
        ' state they reached.
        Try
            'Validierungsmechanismus für korrekte MCU Konfiguration
            If CbBxF001.SelectedIndex = -1 Then
                Return
            ElseIf CbBxF003.SelectedIndex = -1 Then
                Return
            ElseIf cbbxA016.SelectedIndex = -1 Then
                Return
            End If

            'Sensoren
            CbBxA101_dyn.Items.Clear()
            CbBxA102_dyn.Items.Clear()
            CbBxA103_dyn.Items.Clear()

            ' Selection by position in the full list: indices 0 to 15, 34 and 35, and 48 upward
            ' except 52 are kept. Indices 16 to 33 and 36 to 47 are never offered. Example: index
            ' 40 is dropped and index 50 is kept.
            For A101_option = 0 To CbBxA101.Items.Count - 1 Step 1
                If A101_option < 16 Then
                    'Von disabled bis Notfertiebe ist generell auswälbar
                    CbBxA101_dyn.Items.Add(CbBxA101.Items(A101_option).ToString)
                ElseIf A101_option > 33 And A101_option < 36 Then
                    'Sensoren die in jedem fall Verbaut sind.
                    CbBxA101_dyn.Items.Add(CbBxA101.Items(A101_option).ToString)
                ElseIf A101_option > 47 Then
                    If A101_option = 52 Then
                        'Includes Pressure sensor error plausibility
                    Else
                        'Includes combine errors and temp error plausibility
                        CbBxA101_dyn.Items.Add(CbBxA101.Items(A101_option).ToString)
                    End If


                End If
            Next

            '-----------------------------------------------------------------
            '#Parameter exklusion Regel validieren
            '-----------------------------------------------------------------
            'Sensor comparasion validation(A016=1), 
            '-> Druck und Temperatur Fehler muss dann ausgeschlossen werden/
            tmp_lst = New List(Of Object)
            ' Excluded items are first collected in tmp_lst, because removing items from the Items
            ' collection while iterating it with For Each would break the enumeration.
            For Each A101 As Object In CbBxA101_dyn.Items
                '-----------------------------------------------------------------
                '#Exclude TC Temperature depending on F001 InverterThermal 0: enabled 1: monitored 2: disabled 
                If CbBxF001.SelectedIndex = 0 Or CbBxF001.SelectedIndex = 3 Then
                    If A101.ToString.Contains("POC") Then
                        tmp_lst.Add(A101)
                    End If
                End If

                '-----------------------------------------------------------------
                '#Exclude Pressure sensors depending on F002 Pressure System 0: enabled 1: monitored 2: disabled 
                If CbBxF001.SelectedIndex = 0 Or CbBxF001.SelectedIndex = 2 Then
                    If A101.ToString.Contains("TC") Then
                        tmp_lst.Add(A101)
                    End If
                End If

                '-----------------------------------------------------------------
                '#Exclude GDW/GPS sensors depending on F003 WalterSystem 0: enabled 1: monitored 2: disabled 
                If CbBxF003.SelectedIndex = 1 Or CbBxF003.SelectedIndex = 0 Then
                    If (A101.ToString.Contains("GDW") Or A101.ToString.Contains("GPS")) Then
                        tmp_lst.Add(A101)
                    End If
                End If

                '-----------------------------------------------------------------
                '#Exclude GDW/GPS sensors depending on F003 WalterSystem 0: enabled 1: monitored 2: disabled 
                If CbBxF003.SelectedIndex = 2 Or CbBxF003.SelectedIndex = 0 Then
                    If (A101.ToString.Contains("LDW") Or A101.ToString.Contains("APS")) Then
                        tmp_lst.Add(A101)
                    End If
                End If

                'A016 Cooling Control Options 0 = ventil, 1 = speed 
                If (A101.ToString.Contains("LDW") Or A101.ToString.Contains("APS")) And
                        (cbbxA016.SelectedIndex = 1) And
                        (A101.ToString.Contains("(2) ") Or A101.ToString.Contains("(3) ") Or
                         A101.ToString.Contains("(10) ") Or A101.ToString.Contains("(11) ")) Then
                    tmp_lst.Add(A101)
                End If
            Next
            tmp_lst.Reverse()
            For Each A101 As Object In tmp_lst
                ' Removal is by item value, so each collected entry is found by searching the
                ' dynamic list.
                CbBxA101_dyn.Items.Remove(A101)
            Next
            'Speicher frei geben:
            tmp_lst = Nothing

            '-----------------------------------------------------------------
            '#copies from original to dynamic box
            '-----------------------------------------------------------------
            For A101_option = 0 To CbBxA101_dyn.Items.Count - 1 Step 1
                ' A102 and A103 receive text copies of the already filtered A101 list, so the
                ' exclusions apply to all three in the same order.
                CbBxA102_dyn.Items.Add(CbBxA101_dyn.Items(A101_option).ToString)
                CbBxA103_dyn.Items.Add(CbBxA101_dyn.Items(A101_option).ToString)
            Next


            '-----------------------------------------------------------------
            '#Sync all 3 Dropdowns
            '-----------------------------------------------------------------
            cbbxA101_SelectedIndexChanged_1(Me, EventArgs.Empty)
            ' The three change handlers are called directly after the rebuild, following the
            ' pattern of the other update routines, so each dynamic box is matched against its new
            ' list.
            cbbxA102_SelectedIndexChanged_1(Me, EventArgs.Empty)
            CbBxA103_SelectedIndexChanged_1(Me, EventArgs.Empty)
        Catch ex As Exception

        End Try

    End Sub

#End Region

#End Region

#End Region
End Class
