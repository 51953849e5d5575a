''' <summary>
''' Runs checksum's main form as the program does, in a process of its own: the program ends with
''' End and ends other processes of its name. Once Accept and Reject are enabled it prints the texts
''' of the form ("name: text", "marked" for a coloured row) and presses the button named by the
''' environment variable CHECKSUM_PRESS, or closes the form when it is empty. A message box the
''' program then shows is closed after it has been printed as "message box".
''' </summary>
Module Driver
    Sub Main()
        Dim frm As New Checksum.frmParameters
        Dim ticker As New Timer With {.Interval = 200}
        Dim pressed As Boolean = False
        AddHandler ticker.Tick,
            Sub()
                If pressed Then
                    For Each f As Form In Application.OpenForms.Cast(Of Form).ToArray
                        If f IsNot frm Then Console.WriteLine("message box") : f.BeginInvoke(Sub() f.Close())
                    Next
                    Return
                End If
                If Not frm.Controls.Find("btnAccept", True)(0).Enabled Then Return
                pressed = True
                Console.WriteLine("form: " & frm.Text)
                For Each c As Control In frm.Controls.Find("GrpBxCompare", True)(0).Controls
                    Console.WriteLine(c.Name & ": " & c.Text.Trim & If(c.BackColor = Color.LightCoral, " marked", ""))
                Next
                Dim press As String = Environment.GetEnvironmentVariable("CHECKSUM_PRESS")
                If String.IsNullOrEmpty(press) Then frm.Close() Else CType(frm.Controls.Find(press, True)(0), Button).PerformClick()
            End Sub
        ticker.Start()
        Application.Run(frm)
    End Sub
End Module
