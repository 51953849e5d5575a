''' <summary>
''' The jobs of checksum.exe, each in a run of the program against the SerialDevice stand-in
''' (stubs/SerialDevice/FDU500.txt: old/new 3110 20/21, 5143 2/2, 4246 1/2, 5144 9/9; checksums
''' core old &amp;H5678 new &amp;H9ABC, interface old &amp;H1234 new &amp;HABCD).
''' </summary>
<Collection("serial line")>
Public Class JobTests

    <Fact>
    Sub J0_Start_ReadsArgumentsAndIni_ShowsGermanTexts()
        Using run As New Rig
            run.Run("")
            ' Shows waits until Driver has printed the form, which happens once Accept is enabled.
            ' All form lines are printed together, so the later Has checks need no waiting.
            Assert.True(Rig.Shows(run.ProgramLog, "btnAccept:"))
            Assert.True(Rig.Has(run.ProgramLog, "form: Parameter" & Environment.NewLine))
            Assert.True(Rig.Has(run.ProgramLog, "btnAccept: Übernehmen"))
            Assert.True(Rig.Has(run.ProgramLog, "lblOldValues: Alte Werte"))
            Assert.True(Rig.Shows(run.DeviceLog, "RX 02 11 BC"))
        End Using
    End Sub

    <Fact>
    Sub J1_Monitor_IdentifiesDevice_ThenReleasesLink()
        Using run As New Rig
            run.Run("")
            Assert.True(Rig.Shows(run.DeviceLog, "RX 04 90 00 27"))
            Dim log As String = run.DeviceLog.ToString
            ' the ident chain from its first pair through the coding switch address to the network name
            Dim steps() As String = {"RX 06 52 02 19 02 1A", "RX 04 51 0C 5E", "RX 06 52 10 7A 10 79", "RX 06 52 10 6E 10 6F", "RX 06 52 13 FA 13 FB", "RX 04 90 00 01", "RX 07 91 00 01 00 00"}
            ' IndexOf finds the first occurrence, so each step must first appear after the first
            ' appearance of the step before it. The message s names the step that is out of order.
            Dim last As Integer = -1
            For Each s As String In steps
                Assert.True(log.IndexOf(s) > last, s)
                last = log.IndexOf(s)
            Next
            ' the device's stream reads waited until the device was found
            Assert.True(log.IndexOf("RX 04 90 00 27") > last)
        End Using
    End Sub

    <Fact>
    Sub J2_ShowsOldAndNewValues_MarksChangedRows()
        Using run As New Rig
            run.Run("")
            Assert.True(Rig.Shows(run.ProgramLog, "btnAccept:"))
            ' Each expected text is one line of Driver's output: a control name, its text, and
            ' "marked" for a coloured row.
            For Each line As String In {"k5paraold1: (2) 1.7", "k5paranew1: (2) 1.7", "k5paraold2: 20", "k5paranew2: 21",
                                        "k5paraold3: (1) UVS", "k5paranew3: (2) UVC", "k5paraold4: (9) N.O", "k5paranew4: (9) N.O",
                                        ": Burner application [A078] marked", ": FlameSimulationCheck[A003] marked"}
                Assert.True(Rig.Has(run.ProgramLog, line), line)
            Next
            ' Both rows named here must be printed without the "marked" suffix.
            Assert.False(Rig.Has(run.ProgramLog, "[A002] marked"))
            Assert.False(Rig.Has(run.ProgramLog, "[A006] marked"))
        End Using
    End Sub

    <Fact>
    Sub J3_Accept_WritesComplementOfNewChecksums_AndEnds()
        Using run As New Rig
            run.Run("btnAccept")
            Assert.True(run.Ended)
            ' Accept writes 65535 minus each new checksum. For the core that is 65535 - &H9ABC =
            ' 25923, and for the interface 65535 - &HABCD = 21554.
            Assert.True(Rig.Shows(run.DeviceLog, "write 3153 = " & (65535 - &H9ABC)))
            Assert.True(Rig.Shows(run.DeviceLog, "write 4575 = " & (65535 - &HABCD)))
            ' The run only passes once this exchange appears in the device log after the writes.
            Assert.True(Rig.Shows(run.DeviceLog, "RX 03 10 00 08 TX 81"))
            Assert.True(Rig.Has(run.ProgramLog, "message box"))
        End Using
    End Sub

    <Fact>
    Sub J3_Accept_WithOnlyRelayChanged_WritesOnlyInterfaceChecksum()
        ' the new interface parameters differ only in 5144 (9 to 10), the core parameters not at all
        Dim memory As String = IO.Path.Combine(IO.Path.GetTempPath(), "InterfaceChanged.txt")
        ' The memory file is the shipped FDU500.txt followed by two stream lines built by
        ' StreamBytes. Stream 40 carries 1 and 10 with &HABCD, and stream 42 carries 20 and 2 with
        ' &H5678.
        IO.File.WriteAllText(memory, IO.File.ReadAllText("FDU500.txt") & vbLf &
            "stream 40 " & StreamBytes(1, 10, &HABCD) & vbLf & "stream 42 " & StreamBytes(20, 2, &H5678) & vbLf)
        Using run As New Rig(memory)
            run.Run("btnAccept")
            Assert.True(run.Ended)
            Assert.True(Rig.Has(run.ProgramLog, ": High temparature[A006] marked"))
            Assert.True(Rig.Shows(run.DeviceLog, "RX 03 10 00 08 TX 81"))
            ' Split returns one more piece than the number of occurrences, so 2 means the
            ' interface checksum is written exactly once.
            Assert.Equal(2, run.DeviceLog.ToString.Split({"write 4575 = " & (65535 - &HABCD)}, StringSplitOptions.None).Length)
            Assert.False(Rig.Has(run.DeviceLog, "write 3153"))
        End Using
    End Sub

    ''' <summary>
    ''' A 40-byte parameter stream: two little-endian values, the checksum at byte 24.
    ''' </summary>
    Shared Function StreamBytes(first As Integer, second As Integer, crc As Integer) As String
        ' The 40 bytes start as zeros. Each value takes only its low byte, at offset 0 or 2, so
        ' CByte throws for values above 255. The checksum is stored low byte first: &HABCD gives
        ' CD at byte 24 and AB at byte 25.
        Dim b(39) As Byte
        b(0) = CByte(first) : b(2) = CByte(second) : b(24) = CByte(crc And &HFF) : b(25) = CByte(crc >> 8)
        Return String.Join(" ", b.Select(Function(x) x.ToString("X2")))
    End Function

    <Fact>
    Sub J4_Reject_WritesOldChecksumsPlus3_AndEnds()
        Using run As New Rig
            run.Run("btnReject")
            Assert.True(run.Ended)
            ' Reject writes each old checksum plus 3: &H5678 + 3 = 22139 for the core and &H1234 +
            ' 3 = 4663 for the interface.
            Assert.True(Rig.Shows(run.DeviceLog, "write 3153 = " & (&H5678 + 3)))
            Assert.True(Rig.Shows(run.DeviceLog, "write 4575 = " & (&H1234 + 3)))
            Assert.True(Rig.Shows(run.DeviceLog, "RX 03 10 00 08 TX 81"))
        End Using
    End Sub

    <Fact>
    Sub J5_Close_StopsMonitorAndEnds()
        Using run As New Rig
            run.Run("")
            Assert.True(run.Ended)
            ' Closing the form must end the program with exit code 0.
            Assert.Equal(0, run.Program.ExitCode)
            ' The poll telegram is counted, and counted again one second later. An unchanged count
            ' shows that nothing polled the device after the program ended.
            Dim polls As Integer = run.DeviceLog.ToString.Split({"RX 02 11 BC"}, StringSplitOptions.None).Length
            Threading.Thread.Sleep(1000)
            Assert.Equal(polls, run.DeviceLog.ToString.Split({"RX 02 11 BC"}, StringSplitOptions.None).Length)
        End Using
    End Sub

End Class
