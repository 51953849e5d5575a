<Assembly: CollectionBehavior(DisableTestParallelization:=True)>
''' <summary>
''' Table is the embedded translation text. It has a header of key and language columns, then rows
''' keyed by message name or by form and control name.
''' </summary>
Public Class LanguageTests
    Private Const Table As String = "Key;Deutsch;English" & vbCrLf & "msgHello;Hallo;Hello" & vbCrLf &
        "frmTest.btnRead;Lesen;Read" & vbCrLf & "frmTest.mnuFile;Datei;File" & vbCrLf

    <Fact>
    Public Sub Msg_FollowsCurrentLanguage_AndGivesDefaultForMissingKey()
        ' The CSV path does not exist, so the embedded Table is used. Msg follows CurrentLanguage
        ' and returns the given default for an unknown key.
        Dim trans As New clsDLLMLSupport(IO.Path.Combine(IO.Path.GetTempPath, "no-such-table.csv"), Table)
        trans.CurrentLanguage = clsDLLMLSupport.eLanguage.Deutsch
        Assert.Equal("Hallo", trans.Msg("msgHello", ""))
        trans.CurrentLanguage = clsDLLMLSupport.eLanguage.en
        Assert.Equal("Hello", trans.Msg("msgHello", ""))
        Assert.Equal("dflt", trans.Msg("msgMissing", "dflt"))
    End Sub

    <Fact>
    Public Sub CsvBesideTheProgram_WinsOverEmbeddedText()
        Dim csv As String = IO.Path.GetTempFileName()
        Try
            IO.File.WriteAllText(csv, "Key;Deutsch;English" & vbLf & "msgHello;Servus;Hi" & vbLf)
            Dim trans As New clsDLLMLSupport(csv, Table)
            Assert.Equal("Servus", trans.Msg("msgHello", ""))
            ' A CSV file beside the program replaces the embedded Table as a whole, so a key found
            ' only in Table gives the default.
            Assert.Equal("", trans.Msg("frmTest.btnRead", ""))
        Finally
            IO.File.Delete(csv)
        End Try
    End Sub

    <Fact>
    Public Sub SetLanguage_ChangesControlAndMenuTexts()
        Dim trans As New clsDLLMLSupport("", Table)
        Using frm As New Form With {.Name = "frmTest"}
            Dim grp As New GroupBox With {.Name = "grp", .Text = "group"}
            Dim btn As New Button With {.Name = "btnRead", .Text = "?"}
            grp.Controls.Add(btn)
            frm.Controls.Add(grp)
            Dim menu As New MenuStrip
            Dim mnu As New ToolStripMenuItem With {.Name = "mnuFile"}
            menu.Items.Add(mnu)
            frm.Controls.Add(menu)
            ' SetLanguage finds the nested button and the menu item under frmTest.btnRead and
            ' frmTest.mnuFile; the group keeps its text because Table has no key for it.
            trans.SetLanguage(frm, Nothing, clsDLLMLSupport.eLanguage.en)
            Assert.Equal("Read", btn.Text)
            Assert.Equal("File", mnu.Text)
            Assert.Equal("group", grp.Text)
            ' Both Nothing and an empty array are accepted as the second argument, and the
            ' language passed becomes CurrentLanguage.
            trans.SetLanguage(frm, {}, clsDLLMLSupport.eLanguage.Deutsch)
            Assert.Equal("Lesen", btn.Text)
            Assert.Equal(clsDLLMLSupport.eLanguage.Deutsch, trans.CurrentLanguage)
        End Using
    End Sub
End Class
