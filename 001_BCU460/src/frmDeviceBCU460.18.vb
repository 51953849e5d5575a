' Keeps fourteen I061 to I074 parameter combo boxes on frmDeviceBCU460 in step with their filtered
' _dyn twin boxes. updateI06x rebuilds every _dyn choice list from the full lists, using the
' current picks in CbBxF001 to CbBxF006, CbBxParaIOI020 and CbBxHWPara8 and the TxtBxHWPara1 text.
' It then re-runs each full-box handler so each _dyn box shows the entry that matches its full
' box. For I061 to I071, a pair of handlers copies a pick across by matching item text, one
' handler per direction, and the full-box handler ends in an I0xx_changed step. For I069, I070 and
' I071 that step checks the linked A101, A102 or A103 setting and enables or disables its _dyn
' box.
#Region "Imports"

Imports PrideToInterfaces

#End Region


Partial Public Class frmDeviceBCU460
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds the filtered _dyn lists. Entries are copied as strings out of the full lists, so
    ''' each _dyn box holds text rather than the full box's item objects, and all later syncing
    ''' works by comparing text. In this file the _dyn lists change only here, so a change to any
    ''' gating selection or to TxtBxHWPara1 shows up in them only after this runs again.
    ''' </summary>
    Private Sub updateI06x()
        ' All eight gating boxes need a selection, because the conditions below compare their
        ' SelectedIndex against fixed values; with any of them at -1 the method returns before
        ' clearing, so the _dyn lists keep their previous contents.
        If (CbBxParaIOI020.SelectedIndex = -1 Or CbBxF001.SelectedIndex = -1 Or CbBxF002.SelectedIndex = -1 _
             Or CbBxF004.SelectedIndex = -1 Or CbBxF006.SelectedIndex = -1 Or CbBxF003.SelectedIndex = -1 _
             Or CbBxHWPara8.SelectedIndex = -1 Or CbBxF005.SelectedIndex = -1) Then Exit Sub

        ' Clearing the fourteen lists also drops each _dyn selection, which the handler calls at
        ' the end of this method restore.
        CbBxParaIOI061_dyn.Items.Clear()
        CbBxParaIOI062_dyn.Items.Clear()
        CbBxParaIOI063_dyn.Items.Clear()
        CbBxParaIOI064_dyn.Items.Clear()
        CbBxParaIOI065_dyn.Items.Clear()
        CbBxParaIOI066_dyn.Items.Clear()
        CbBxParaIOI067_dyn.Items.Clear()
        CbBxParaIOI068_dyn.Items.Clear()
        CbBxParaIOI069_dyn.Items.Clear()
        CbBxParaIOI070_dyn.Items.Clear()
        CbBxParaIOI071_dyn.Items.Clear()
        CbBxParaIOI072_dyn.Items.Clear()
        CbBxParaIOI073_dyn.Items.Clear()
        CbBxParaIOI074_dyn.Items.Clear()
        ' Called before any item text is read from CbBxParaIOI061, so the copies below take that
        ' list's text as it stands after this call.
        translateWSText(CbBxParaIOI061, 2)
        ' Item 0 of the full I061 list becomes the first entry of I061 and, through the next three
        ' lines, of I069, I070 and I071; the copy loop below skips index 0 for those three so it
        ' is not added twice.
        CbBxParaIOI061_dyn.Items.Add(CbBxParaIOI061.Items(0).ToString)
        CbBxParaIOI069_dyn.Items.Add(CbBxParaIOI061.Items(0).ToString)
        CbBxParaIOI070_dyn.Items.Add(CbBxParaIOI061.Items(0).ToString)
        CbBxParaIOI071_dyn.Items.Add(CbBxParaIOI061.Items(0).ToString)
        ' I069, I070 and I071 each get one extra entry of their own, from their full lists at
        ' index 1, 2 and 3, when CbBxF003 is off index 0 or CbBxF001 is at 1 or 2. These are the
        ' same indexes that I069_changed, I070_changed and I071_changed treat as enabling A101,
        ' A102 and A103.
        If (CbBxF003.SelectedIndex <> 0 Or CbBxF001.SelectedIndex = 1 Or CbBxF001.SelectedIndex = 2) Then
            CbBxParaIOI069_dyn.Items.Add(CbBxParaIOI069.Items(1).ToString)
            CbBxParaIOI070_dyn.Items.Add(CbBxParaIOI070.Items(2).ToString)
            CbBxParaIOI071_dyn.Items.Add(CbBxParaIOI071.Items(3).ToString)
        End If
        ' Items 0, 4, 9 and 11 are added on every run that passes the guard; items 5 to 8 and 10
        ' to 19 depend on the gating picks. Example: IOI020 at 0, HWPara8 at 4, F002, F004, F005
        ' and F006 at 0 and no "480" in TxtBxHWPara1 give the list [0, 4, 9, 11], four entries.
        CbBxParaIOI061_dyn.Items.Add(CbBxParaIOI061.Items(4).ToString)
        If (CbBxParaIOI020.SelectedIndex <> 0) Then CbBxParaIOI061_dyn.Items.Add(CbBxParaIOI061.Items(5).ToString)
        ' HWPara8 at index 4 is the pivot for several items: 6 and 14 need it off 4, 15, 16 and 18
        ' need it at 4, and 17 needs it below 4.
        If (CbBxHWPara8.SelectedIndex <> 4) Then CbBxParaIOI061_dyn.Items.Add(CbBxParaIOI061.Items(6).ToString)
        ' IOI020 at 1, 2 or 3 adds item 7, while the < 4 bound keeps it out for index 4 and above.
        ' With IOI020 at 2, the IOI020 conditions here and below together add items 5, 7, 8 and
        ' 12.
        If (CbBxParaIOI020.SelectedIndex <> 0 And CbBxParaIOI020.SelectedIndex < 4) Then CbBxParaIOI061_dyn.Items.Add(CbBxParaIOI061.Items(7).ToString)
        If (CbBxParaIOI020.SelectedIndex = 2 Or CbBxParaIOI020.SelectedIndex = 3) Then CbBxParaIOI061_dyn.Items.Add(CbBxParaIOI061.Items(8).ToString)
        CbBxParaIOI061_dyn.Items.Add(CbBxParaIOI061.Items(9).ToString)
        ' This is a substring test on free text, so any TxtBxHWPara1 value containing "480"
        ' anywhere, not only exactly "480", adds item 10.
        If (TxtBxHWPara1.Text.Contains("480")) Then
            CbBxParaIOI061_dyn.Items.Add(CbBxParaIOI061.Items(10).ToString)
        End If
        CbBxParaIOI061_dyn.Items.Add(CbBxParaIOI061.Items(11).ToString)
        If (CbBxParaIOI020.SelectedIndex <> 0) Then CbBxParaIOI061_dyn.Items.Add(CbBxParaIOI061.Items(12).ToString)
        If (CbBxF004.SelectedIndex = 1) Then CbBxParaIOI061_dyn.Items.Add(CbBxParaIOI061.Items(13).ToString)
        ' Item 14 needs both F002 off index 0 and HWPara8 off index 4.
        If (CbBxF002.SelectedIndex <> 0) Then
            If (CbBxHWPara8.SelectedIndex <> 4) Then
                CbBxParaIOI061_dyn.Items.Add(CbBxParaIOI061.Items(14).ToString)
            End If
        End If
        ' With F002 at 2, HWPara8 decides which items join: at 4, items 15 and 16; below 4, item
        ' 17; at any index above 4, none of the three.
        If (CbBxF002.SelectedIndex = 2 And CbBxHWPara8.SelectedIndex = 4) Then
            CbBxParaIOI061_dyn.Items.Add(CbBxParaIOI061.Items(15).ToString)
            CbBxParaIOI061_dyn.Items.Add(CbBxParaIOI061.Items(16).ToString)
        End If

        If (CbBxF002.SelectedIndex = 2 And CbBxHWPara8.SelectedIndex < 4) Then CbBxParaIOI061_dyn.Items.Add(CbBxParaIOI061.Items(17).ToString)
        ' Item 18 needs F006 at 1 together with HWPara8 at 4, while item 19 needs only F005 at 1.
        If (CbBxF006.SelectedIndex = 1 And CbBxHWPara8.SelectedIndex = 4) Then CbBxParaIOI061_dyn.Items.Add(CbBxParaIOI061.Items(18).ToString)
        If (CbBxF005.SelectedIndex = 1) Then CbBxParaIOI061_dyn.Items.Add(CbBxParaIOI061.Items(19).ToString)
        Dim i As Int32

        ' Copies the finished I061 list into the other thirteen _dyn boxes, so I062 to I068 and
        ' I072 to I074 end with exactly the I061 entries. Example: with I061 holding [0, 4, 9,
        ' 11], I069 gets 4, 9 and 11 appended after its own item 0 and any extra entry added
        ' above.
        For i = 0 To CbBxParaIOI061_dyn.Items.Count - 1
            CbBxParaIOI062_dyn.Items.Add(CbBxParaIOI061_dyn.Items(i).ToString)
            CbBxParaIOI063_dyn.Items.Add(CbBxParaIOI061_dyn.Items(i).ToString)
            CbBxParaIOI064_dyn.Items.Add(CbBxParaIOI061_dyn.Items(i).ToString)
            CbBxParaIOI065_dyn.Items.Add(CbBxParaIOI061_dyn.Items(i).ToString)
            CbBxParaIOI066_dyn.Items.Add(CbBxParaIOI061_dyn.Items(i).ToString)
            CbBxParaIOI067_dyn.Items.Add(CbBxParaIOI061_dyn.Items(i).ToString)
            CbBxParaIOI068_dyn.Items.Add(CbBxParaIOI061_dyn.Items(i).ToString)
            ' Index 0 is skipped for I069 to I071 because each already starts with the same text,
            ' taken from item 0 of the full I061 list.
            If i > 0 Then
                CbBxParaIOI069_dyn.Items.Add(CbBxParaIOI061_dyn.Items(i).ToString)
                CbBxParaIOI070_dyn.Items.Add(CbBxParaIOI061_dyn.Items(i).ToString)
                CbBxParaIOI071_dyn.Items.Add(CbBxParaIOI061_dyn.Items(i).ToString)
            End If
            CbBxParaIOI072_dyn.Items.Add(CbBxParaIOI061_dyn.Items(i).ToString)
            CbBxParaIOI073_dyn.Items.Add(CbBxParaIOI061_dyn.Items(i).ToString)
            CbBxParaIOI074_dyn.Items.Add(CbBxParaIOI061_dyn.Items(i).ToString)
        Next

        ' Re-running each full-box handler reselects the _dyn entry whose text matches the full
        ' box's current pick, since the clear above left every _dyn box without a selection; this
        ' also runs each I0xx_changed step. If a current pick is no longer offered in the rebuilt
        ' list, that _dyn box stays unselected.
        CbBxParaIOI061_SelectedIndexChanged_1(Me, EventArgs.Empty)
        CbBxParaIOI062_SelectedIndexChanged_1(Me, EventArgs.Empty)
        CbBxParaIOI063_SelectedIndexChanged_1(Me, EventArgs.Empty)
        CbBxParaIOI064_SelectedIndexChanged_1(Me, EventArgs.Empty)
        CbBxParaIOI065_SelectedIndexChanged_1(Me, EventArgs.Empty)
        CbBxParaIOI066_SelectedIndexChanged_1(Me, EventArgs.Empty)
        CbBxParaIOI067_SelectedIndexChanged_1(Me, EventArgs.Empty)
        CbBxParaIOI068_SelectedIndexChanged_1(Me, EventArgs.Empty)
        CbBxParaIOI069_SelectedIndexChanged_1(Me, EventArgs.Empty)
        CbBxParaIOI070_SelectedIndexChanged_1(Me, EventArgs.Empty)
        CbBxParaIOI071_SelectedIndexChanged_1(Me, EventArgs.Empty)
        CbBxParaIOI072_SelectedIndexChanged_1(Me, EventArgs.Empty)
        CbBxParaIOI073_SelectedIndexChanged_1(Me, EventArgs.Empty)
        CbBxParaIOI074_SelectedIndexChanged_1(Me, EventArgs.Empty)
        ' Runs last, after every box has been resynced.
        checkInterfacePara()
    End Sub
    ''' <summary>
    ''' Sync from _dyn to full: finds the full-list entry with the same text as the _dyn pick and
    ''' selects it, which in turn raises the full box's own handler below.
    ''' </summary>
    Private Sub CbBxParaIOI061_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CbBxParaIOI061_dyn.SelectedIndexChanged
        ' Nothing is copied unless both boxes already have a selection.
        If IsNothing(CbBxParaIOI061_dyn.SelectedItem) Then Exit Sub
        If IsNothing(CbBxParaIOI061.SelectedItem) Then Exit Sub
        ' Equal texts mean the boxes already agree; this stops the exchange when the full-box
        ' handler sets the _dyn index and so raises this handler again.
        If CbBxParaIOI061.SelectedItem.ToString() = CbBxParaIOI061_dyn.SelectedItem.ToString() Then Exit Sub
        Dim t As String = CbBxParaIOI061_dyn.SelectedItem.ToString()
        Dim j As Integer

        ' The first full-list entry with matching text is chosen; if none matches, the full box
        ' keeps its old pick.
        For j = 0 To CbBxParaIOI061.Items.Count - 1
            If CbBxParaIOI061.Items(j).ToString = t Then

                CbBxParaIOI061.SelectedIndex = j
                Exit For
            End If
        Next
    End Sub
    ''' <summary>
    ''' Sync from full to _dyn, also called directly by updateI06x after a rebuild. A cleared full
    ''' box clears the _dyn box and returns before I061_changed runs.
    ''' </summary>
    Private Sub CbBxParaIOI061_SelectedIndexChanged_1(sender As Object, e As EventArgs) Handles CbBxParaIOI061.SelectedIndexChanged
        If CbBxParaIOI061.SelectedIndex = -1 Then
            CbBxParaIOI061_dyn.SelectedIndex = -1
            Exit Sub
        End If
        ' The text read after this call is what has to match a _dyn entry.
        translateWSText(CbBxParaIOI061, 2)
        Dim t As String = CbBxParaIOI061.SelectedItem.ToString()
        Dim j As Integer

        ' Setting SelectedIndex here raises the _dyn handler, which finds equal texts and returns
        ' at once. No match leaves the _dyn selection as it was.
        For j = 0 To CbBxParaIOI061_dyn.Items.Count - 1
            If CbBxParaIOI061_dyn.Items(j).ToString = t Then
                CbBxParaIOI061_dyn.SelectedIndex = j


                Exit For
            End If

        Next
        ' Reached for every selection other than -1, whether or not a _dyn match was found.
        I061_changed()
    End Sub
    ''' <summary>
    ''' Has an empty body, so for I061 the handler chain ends with the selection sync.
    ''' </summary>
    Private Sub I061_changed()
    End Sub
    ''' <summary>
    ''' Same _dyn-to-full sync as the I061 pair, applied to I062.
    ''' </summary>
    Private Sub CbBxParaIOI062_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CbBxParaIOI062_dyn.SelectedIndexChanged
        If IsNothing(CbBxParaIOI062_dyn.SelectedItem) Then Exit Sub
        If IsNothing(CbBxParaIOI062.SelectedItem) Then Exit Sub
        If CbBxParaIOI062.SelectedItem.ToString() = CbBxParaIOI062_dyn.SelectedItem.ToString() Then Exit Sub
        Dim t As String = CbBxParaIOI062_dyn.SelectedItem.ToString()
        Dim j As Integer

        For j = 0 To CbBxParaIOI062.Items.Count - 1
            If CbBxParaIOI062.Items(j).ToString = t Then

                CbBxParaIOI062.SelectedIndex = j
                Exit For
            End If
        Next
    End Sub
    ''' <summary>
    ''' The I062 _dyn entries are copied from the I061 list, so a match here needs CbBxParaIOI062
    ''' item texts to read the same as the I061 ones after translateWSText.
    ''' </summary>
    Private Sub CbBxParaIOI062_SelectedIndexChanged_1(sender As Object, e As EventArgs) Handles CbBxParaIOI062.SelectedIndexChanged
        If CbBxParaIOI062.SelectedIndex = -1 Then
            CbBxParaIOI062_dyn.SelectedIndex = -1
            Exit Sub
        End If
        translateWSText(CbBxParaIOI062, 2)
        Dim t As String = CbBxParaIOI062.SelectedItem.ToString()
        Dim j As Integer

        For j = 0 To CbBxParaIOI062_dyn.Items.Count - 1
            If CbBxParaIOI062_dyn.Items(j).ToString = t Then
                CbBxParaIOI062_dyn.SelectedIndex = j


                Exit For
            End If

        Next
        I062_changed()
    End Sub
    ''' <summary>
    ''' Empty, as for I061.
    ''' </summary>
    Private Sub I062_changed()
    End Sub
    ''' <summary>
    ''' Same _dyn-to-full sync, applied to I063.
    ''' </summary>
    Private Sub CbBxParaIOI063_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CbBxParaIOI063_dyn.SelectedIndexChanged
        If IsNothing(CbBxParaIOI063_dyn.SelectedItem) Then Exit Sub
        If IsNothing(CbBxParaIOI063.SelectedItem) Then Exit Sub
        If CbBxParaIOI063.SelectedItem.ToString() = CbBxParaIOI063_dyn.SelectedItem.ToString() Then Exit Sub
        Dim t As String = CbBxParaIOI063_dyn.SelectedItem.ToString()
        Dim j As Integer

        For j = 0 To CbBxParaIOI063.Items.Count - 1
            If CbBxParaIOI063.Items(j).ToString = t Then

                CbBxParaIOI063.SelectedIndex = j
                Exit For
            End If
        Next
    End Sub
    ''' <summary>
    ''' Matching relies on CbBxParaIOI063 texts equalling the I061 texts copied into its _dyn list.
    ''' </summary>
    Private Sub CbBxParaIOI063_SelectedIndexChanged_1(sender As Object, e As EventArgs) Handles CbBxParaIOI063.SelectedIndexChanged
        If CbBxParaIOI063.SelectedIndex = -1 Then
            CbBxParaIOI063_dyn.SelectedIndex = -1
            Exit Sub
        End If
        translateWSText(CbBxParaIOI063, 2)
        Dim t As String = CbBxParaIOI063.SelectedItem.ToString()
        Dim j As Integer

        For j = 0 To CbBxParaIOI063_dyn.Items.Count - 1
            If CbBxParaIOI063_dyn.Items(j).ToString = t Then
                CbBxParaIOI063_dyn.SelectedIndex = j


                Exit For
            End If

        Next
        I063_changed()
    End Sub
    Private Sub I063_changed()
    End Sub
    ''' <summary>
    ''' Same _dyn-to-full sync, applied to I064.
    ''' </summary>
    Private Sub CbBxParaIOI064_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CbBxParaIOI064_dyn.SelectedIndexChanged
        If IsNothing(CbBxParaIOI064_dyn.SelectedItem) Then Exit Sub
        If IsNothing(CbBxParaIOI064.SelectedItem) Then Exit Sub
        If CbBxParaIOI064.SelectedItem.ToString() = CbBxParaIOI064_dyn.SelectedItem.ToString() Then Exit Sub
        Dim t As String = CbBxParaIOI064_dyn.SelectedItem.ToString()
        Dim j As Integer

        For j = 0 To CbBxParaIOI064.Items.Count - 1
            If CbBxParaIOI064.Items(j).ToString = t Then

                CbBxParaIOI064.SelectedIndex = j
                Exit For
            End If
        Next
    End Sub
    ''' <summary>
    ''' Same full-to-_dyn sync, with the same reliance on I061 texts for a match.
    ''' </summary>
    Private Sub CbBxParaIOI064_SelectedIndexChanged_1(sender As Object, e As EventArgs) Handles CbBxParaIOI064.SelectedIndexChanged
        If CbBxParaIOI064.SelectedIndex = -1 Then
            CbBxParaIOI064_dyn.SelectedIndex = -1
            Exit Sub
        End If
        translateWSText(CbBxParaIOI064, 2)
        Dim t As String = CbBxParaIOI064.SelectedItem.ToString()
        Dim j As Integer

        For j = 0 To CbBxParaIOI064_dyn.Items.Count - 1
            If CbBxParaIOI064_dyn.Items(j).ToString = t Then
                CbBxParaIOI064_dyn.SelectedIndex = j


                Exit For
            End If

        Next
        I064_changed()
    End Sub
    Private Sub I064_changed()
    End Sub
    ''' <summary>
    ''' Same _dyn-to-full sync, applied to I065.
    ''' </summary>
    Private Sub CbBxParaIOI065_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CbBxParaIOI065_dyn.SelectedIndexChanged
        If IsNothing(CbBxParaIOI065_dyn.SelectedItem) Then Exit Sub
        If IsNothing(CbBxParaIOI065.SelectedItem) Then Exit Sub
        If CbBxParaIOI065.SelectedItem.ToString() = CbBxParaIOI065_dyn.SelectedItem.ToString() Then Exit Sub
        Dim t As String = CbBxParaIOI065_dyn.SelectedItem.ToString()
        Dim j As Integer

        For j = 0 To CbBxParaIOI065.Items.Count - 1
            If CbBxParaIOI065.Items(j).ToString = t Then

                CbBxParaIOI065.SelectedIndex = j
                Exit For
            End If
        Next
    End Sub
    ''' <summary>
    ''' Same full-to-_dyn sync for I065; I065_changed runs even when no _dyn match exists.
    ''' </summary>
    Private Sub CbBxParaIOI065_SelectedIndexChanged_1(sender As Object, e As EventArgs) Handles CbBxParaIOI065.SelectedIndexChanged
        If CbBxParaIOI065.SelectedIndex = -1 Then
            CbBxParaIOI065_dyn.SelectedIndex = -1
            Exit Sub
        End If
        translateWSText(CbBxParaIOI065, 2)
        Dim t As String = CbBxParaIOI065.SelectedItem.ToString()
        Dim j As Integer

        For j = 0 To CbBxParaIOI065_dyn.Items.Count - 1
            If CbBxParaIOI065_dyn.Items(j).ToString = t Then
                CbBxParaIOI065_dyn.SelectedIndex = j


                Exit For
            End If

        Next
        I065_changed()
    End Sub
    Private Sub I065_changed()
    End Sub
    ''' <summary>
    ''' Same _dyn-to-full sync, applied to I066.
    ''' </summary>
    Private Sub CbBxParaIOI066_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CbBxParaIOI066_dyn.SelectedIndexChanged
        If IsNothing(CbBxParaIOI066_dyn.SelectedItem) Then Exit Sub
        If IsNothing(CbBxParaIOI066.SelectedItem) Then Exit Sub
        If CbBxParaIOI066.SelectedItem.ToString() = CbBxParaIOI066_dyn.SelectedItem.ToString() Then Exit Sub
        Dim t As String = CbBxParaIOI066_dyn.SelectedItem.ToString()
        Dim j As Integer

        For j = 0 To CbBxParaIOI066.Items.Count - 1
            If CbBxParaIOI066.Items(j).ToString = t Then

                CbBxParaIOI066.SelectedIndex = j
                Exit For
            End If
        Next
    End Sub
    ''' <summary>
    ''' Same full-to-_dyn sync for I066.
    ''' </summary>
    Private Sub CbBxParaIOI066_SelectedIndexChanged_1(sender As Object, e As EventArgs) Handles CbBxParaIOI066.SelectedIndexChanged
        If CbBxParaIOI066.SelectedIndex = -1 Then
            CbBxParaIOI066_dyn.SelectedIndex = -1
            Exit Sub
        End If
        translateWSText(CbBxParaIOI066, 2)
        Dim t As String = CbBxParaIOI066.SelectedItem.ToString()
        Dim j As Integer

        For j = 0 To CbBxParaIOI066_dyn.Items.Count - 1
            If CbBxParaIOI066_dyn.Items(j).ToString = t Then
                CbBxParaIOI066_dyn.SelectedIndex = j


                Exit For
            End If

        Next
        I066_changed()
    End Sub
    Private Sub I066_changed()
    End Sub
    ''' <summary>
    ''' Same _dyn-to-full sync, applied to I067.
    ''' </summary>
    Private Sub CbBxParaIOI067_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CbBxParaIOI067_dyn.SelectedIndexChanged
        If IsNothing(CbBxParaIOI067_dyn.SelectedItem) Then Exit Sub
        If IsNothing(CbBxParaIOI067.SelectedItem) Then Exit Sub
        If CbBxParaIOI067.SelectedItem.ToString() = CbBxParaIOI067_dyn.SelectedItem.ToString() Then Exit Sub
        Dim t As String = CbBxParaIOI067_dyn.SelectedItem.ToString()
        Dim j As Integer

        For j = 0 To CbBxParaIOI067.Items.Count - 1
            If CbBxParaIOI067.Items(j).ToString = t Then

                CbBxParaIOI067.SelectedIndex = j
                Exit For
            End If
        Next
    End Sub
    ''' <summary>
    ''' Same full-to-_dyn sync for I067.
    ''' </summary>
    Private Sub CbBxParaIOI067_SelectedIndexChanged_1(sender As Object, e As EventArgs) Handles CbBxParaIOI067.SelectedIndexChanged
        If CbBxParaIOI067.SelectedIndex = -1 Then
            CbBxParaIOI067_dyn.SelectedIndex = -1
            Exit Sub
        End If
        translateWSText(CbBxParaIOI067, 2)
        Dim t As String = CbBxParaIOI067.SelectedItem.ToString()
        Dim j As Integer

        For j = 0 To CbBxParaIOI067_dyn.Items.Count - 1
            If CbBxParaIOI067_dyn.Items(j).ToString = t Then
                CbBxParaIOI067_dyn.SelectedIndex = j


                Exit For
            End If

        Next
        I067_changed()
    End Sub
    Private Sub I067_changed()
    End Sub
    ''' <summary>
    ''' Same _dyn-to-full sync, applied to I068.
    ''' </summary>
    Private Sub CbBxParaIOI068_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CbBxParaIOI068_dyn.SelectedIndexChanged
        If IsNothing(CbBxParaIOI068_dyn.SelectedItem) Then Exit Sub
        If IsNothing(CbBxParaIOI068.SelectedItem) Then Exit Sub
        If CbBxParaIOI068.SelectedItem.ToString() = CbBxParaIOI068_dyn.SelectedItem.ToString() Then Exit Sub
        Dim t As String = CbBxParaIOI068_dyn.SelectedItem.ToString()
        Dim j As Integer

        For j = 0 To CbBxParaIOI068.Items.Count - 1
            If CbBxParaIOI068.Items(j).ToString = t Then

                CbBxParaIOI068.SelectedIndex = j
                Exit For
            End If
        Next
    End Sub
    ''' <summary>
    ''' Same full-to-_dyn sync for I068, the last of the boxes whose _dyn list is a plain copy of
    ''' the I061 list.
    ''' </summary>
    Private Sub CbBxParaIOI068_SelectedIndexChanged_1(sender As Object, e As EventArgs) Handles CbBxParaIOI068.SelectedIndexChanged
        If CbBxParaIOI068.SelectedIndex = -1 Then
            CbBxParaIOI068_dyn.SelectedIndex = -1
            Exit Sub
        End If
        translateWSText(CbBxParaIOI068, 2)
        Dim t As String = CbBxParaIOI068.SelectedItem.ToString()
        Dim j As Integer

        For j = 0 To CbBxParaIOI068_dyn.Items.Count - 1
            If CbBxParaIOI068_dyn.Items(j).ToString = t Then
                CbBxParaIOI068_dyn.SelectedIndex = j


                Exit For
            End If

        Next
        I068_changed()
    End Sub
    Private Sub I068_changed()
    End Sub
    ''' <summary>
    ''' Same _dyn-to-full sync, applied to I069.
    ''' </summary>
    Private Sub CbBxParaIOI069_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CbBxParaIOI069_dyn.SelectedIndexChanged
        If IsNothing(CbBxParaIOI069_dyn.SelectedItem) Then Exit Sub
        If IsNothing(CbBxParaIOI069.SelectedItem) Then Exit Sub
        If CbBxParaIOI069.SelectedItem.ToString() = CbBxParaIOI069_dyn.SelectedItem.ToString() Then Exit Sub
        Dim t As String = CbBxParaIOI069_dyn.SelectedItem.ToString()
        Dim j As Integer

        For j = 0 To CbBxParaIOI069.Items.Count - 1
            If CbBxParaIOI069.Items(j).ToString = t Then

                CbBxParaIOI069.SelectedIndex = j
                Exit For
            End If
        Next
    End Sub
    ''' <summary>
    ''' Same sync as for I061; here the _dyn list may also hold the I069 index-1 entry added by
    ''' updateI06x, so that pick can be matched too.
    ''' </summary>
    Private Sub CbBxParaIOI069_SelectedIndexChanged_1(sender As Object, e As EventArgs) Handles CbBxParaIOI069.SelectedIndexChanged
        If CbBxParaIOI069.SelectedIndex = -1 Then
            CbBxParaIOI069_dyn.SelectedIndex = -1
            Exit Sub
        End If
        translateWSText(CbBxParaIOI069, 2)
        Dim t As String = CbBxParaIOI069.SelectedItem.ToString()
        Dim j As Integer

        For j = 0 To CbBxParaIOI069_dyn.Items.Count - 1
            If CbBxParaIOI069_dyn.Items(j).ToString = t Then
                CbBxParaIOI069_dyn.SelectedIndex = j


                Exit For
            End If

        Next
        I069_changed()
    End Sub
    ''' <summary>
    ''' Keeps A101 in line with I069: I069 at index 0 can reset A101 to 0, and index 1 enables
    ''' CbBxA101_dyn. All indexes here are full-list indexes of CbBxParaIOI069, not positions in its
    ''' _dyn list.
    ''' </summary>
    Private Sub I069_changed()
        ' With A101 unselected, nothing is checked and the enabled state is left alone as well.
        If CbBxA101.SelectedIndex = -1 Then Exit Sub
        ' Example: I069 at 0 and A101 at 2 builds a message ending "will be modified to 0.", the &
        ' turning the number 0 into text; A101 is reset to index 0 only when showMessageResult
        ' returns True.
        If CbBxParaIOI069.SelectedIndex = 0 And CbBxA101.SelectedIndex <> 0 Then
            If showMessageResult("I069: " & CbBxParaIOI069.Text, "Error: " & lblA101.Text & " = " & CbBxA101.Text, lblA101.Text & " will be modified to " & 0 & ".", Nothing) Then
                SetIndex(CbBxA101, 0)
            End If
        End If
        ' Enabled at I069 index 1, the entry updateI06x adds under the F003/F001 condition. It is
        ' disabled only when I069 and F001 are both at 0; any other case, such as I069 at 0 with
        ' F001 at 1, keeps the current enabled state.
        If CbBxParaIOI069.SelectedIndex = 1 Then
            CbBxA101_dyn.Enabled = True
        Else
            If CbBxParaIOI069.SelectedIndex = 0 And CbBxF001.SelectedIndex = 0 Then
                CbBxA101_dyn.Enabled = False
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same _dyn-to-full sync, applied to I070.
    ''' </summary>
    Private Sub CbBxParaIOI070_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CbBxParaIOI070_dyn.SelectedIndexChanged
        If IsNothing(CbBxParaIOI070_dyn.SelectedItem) Then Exit Sub
        If IsNothing(CbBxParaIOI070.SelectedItem) Then Exit Sub
        If CbBxParaIOI070.SelectedItem.ToString() = CbBxParaIOI070_dyn.SelectedItem.ToString() Then Exit Sub
        Dim t As String = CbBxParaIOI070_dyn.SelectedItem.ToString()
        Dim j As Integer

        For j = 0 To CbBxParaIOI070.Items.Count - 1
            If CbBxParaIOI070.Items(j).ToString = t Then

                CbBxParaIOI070.SelectedIndex = j
                Exit For
            End If
        Next
    End Sub
    ''' <summary>
    ''' Same full-to-_dyn sync; the I070 _dyn list may hold the index-2 extra entry from updateI06x.
    ''' </summary>
    Private Sub CbBxParaIOI070_SelectedIndexChanged_1(sender As Object, e As EventArgs) Handles CbBxParaIOI070.SelectedIndexChanged
        If CbBxParaIOI070.SelectedIndex = -1 Then
            CbBxParaIOI070_dyn.SelectedIndex = -1
            Exit Sub
        End If
        translateWSText(CbBxParaIOI070, 2)
        Dim t As String = CbBxParaIOI070.SelectedItem.ToString()
        Dim j As Integer

        For j = 0 To CbBxParaIOI070_dyn.Items.Count - 1
            If CbBxParaIOI070_dyn.Items(j).ToString = t Then
                CbBxParaIOI070_dyn.SelectedIndex = j


                Exit For
            End If

        Next
        I070_changed()
    End Sub
    ''' <summary>
    ''' Same shape as I069_changed, for A102, with index 2 as the enabling entry.
    ''' </summary>
    Private Sub I070_changed()
        If CbBxA102.SelectedIndex = -1 Then Exit Sub
        ' The check reads CbBxA102, while the message text and the reset go through CbBxA102_dyn.
        If CbBxParaIOI070.SelectedIndex = 0 And CbBxA102.SelectedIndex <> 0 Then
            If showMessageResult("I070: " & CbBxParaIOI070.Text, "Error: " & lblA102.Text & " = " & CbBxA102_dyn.Text, lblA102.Text & " will be modified to " & 0 & ".", Nothing) Then
                SetIndex(CbBxA102_dyn, 0)
            End If
        End If

        ' Index 2 is the I070 extra entry that updateI06x adds under the F003/F001 condition.
        If CbBxParaIOI070.SelectedIndex = 2 Then
            CbBxA102_dyn.Enabled = True
        Else
            ' Disabling needs both I070 and F001 at 0; I070 at 1 keeps the current enabled state.
            If CbBxParaIOI070.SelectedIndex = 0 And CbBxF001.SelectedIndex = 0 Then
                CbBxA102_dyn.Enabled = False
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same _dyn-to-full sync, applied to I071.
    ''' </summary>
    Private Sub CbBxParaIOI071_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CbBxParaIOI071_dyn.SelectedIndexChanged
        If IsNothing(CbBxParaIOI071_dyn.SelectedItem) Then Exit Sub
        If IsNothing(CbBxParaIOI071.SelectedItem) Then Exit Sub
        If CbBxParaIOI071.SelectedItem.ToString() = CbBxParaIOI071_dyn.SelectedItem.ToString() Then Exit Sub
        Dim t As String = CbBxParaIOI071_dyn.SelectedItem.ToString()
        Dim j As Integer

        For j = 0 To CbBxParaIOI071.Items.Count - 1
            If CbBxParaIOI071.Items(j).ToString = t Then

                CbBxParaIOI071.SelectedIndex = j
                Exit For
            End If
        Next
    End Sub
    ''' <summary>
    ''' Same full-to-_dyn sync; the I071 _dyn list may hold the index-3 extra entry.
    ''' </summary>
    Private Sub CbBxParaIOI071_SelectedIndexChanged_1(sender As Object, e As EventArgs) Handles CbBxParaIOI071.SelectedIndexChanged
        If CbBxParaIOI071.SelectedIndex = -1 Then
            CbBxParaIOI071_dyn.SelectedIndex = -1
            Exit Sub
        End If
        translateWSText(CbBxParaIOI071, 2)
        Dim t As String = CbBxParaIOI071.SelectedItem.ToString()
        Dim j As Integer

        For j = 0 To CbBxParaIOI071_dyn.Items.Count - 1
            If CbBxParaIOI071_dyn.Items(j).ToString = t Then
                CbBxParaIOI071_dyn.SelectedIndex = j


                Exit For
            End If

        Next
        I071_changed()
    End Sub
    ''' <summary>
    ''' Same shape for A103, enabled at I071 index 3.
    ''' </summary>
    Private Sub I071_changed()
        If CbBxA103.SelectedIndex = -1 Then Exit Sub
        ' As for I070, the check reads CbBxA103 while the message and the reset use CbBxA103_dyn.
        If CbBxParaIOI071.SelectedIndex = 0 And CbBxA103.SelectedIndex <> 0 Then
            If showMessageResult("I071: " & CbBxParaIOI071.Text, "Error: " & lblA103.Text & " = " & CbBxA103_dyn.Text, lblA103.Text & " will be modified to " & 0 & ".", Nothing) Then
                SetIndex(CbBxA103_dyn, 0)
            End If
        End If

        If CbBxParaIOI071.SelectedIndex = 3 Then
            CbBxA103_dyn.Enabled = True
        Else
            ' Disabling needs both I071 and F001 at 0; I071 at 1 or 2 leaves the enabled state as
            ' it was.
            If CbBxParaIOI071.SelectedIndex = 0 And CbBxF001.SelectedIndex = 0 Then
                CbBxA103_dyn.Enabled = False
            End If
        End If
    End Sub
End Class 'frmDeviceBCU460
