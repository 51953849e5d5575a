''' <summary>
''' Checks clsIdentifikation: when isComplete accepts an ident, how Anzeigename builds a display
''' name, and the small helpers for the coding switch, decimal input and FSoE state. Cases that need
''' a full ident start from a fresh CompleteIdent.
''' </summary>
Public Class IdentificationTests

    Private Function CompleteIdent() As clsIdentifikation
        Return New clsIdentifikation With {.FWString = "KS01AA570A", .HWVariante = "A70", .IdentNr = 1234,
            .KW = 12, .Jahr = 24, .SerialNr = 4711, .Geraetename = "Burner 1", .CodierschalterAdr = 5}
    End Function

    <Fact>
    Public Sub IsComplete_NeedsEveryIdentField_AndCommParametersForBusDevices()
        Dim ident = CompleteIdent()
        Assert.True(ident.isComplete())
        ident.SerialNr = 0
        Assert.False(ident.isComplete())
        ident = CompleteIdent()
        ' 4097 is rejected as a coding switch address even with every other field set.
        ident.CodierschalterAdr = 4097
        Assert.False(ident.isComplete())
        ident = CompleteIdent()
        ' Device type 1 also needs CommParameters; four entries make the ident complete again.
        ident.Geraetetyp = 1
        Assert.False(ident.isComplete())
        ident.CommParameters = {"a", "b", "c", "d"}
        Assert.True(ident.isComplete())
    End Sub

    <Fact>
    Public Sub GetData_ListsAnIdentWithoutName()
        Assert.Contains("Geraetename: ", New clsIdentifikation().GetData())
    End Sub

    <Fact>
    Public Sub Anzeigename_CutsTo20AndTrims_OrBuildsFromSerial()
        Dim ident = CompleteIdent()
        ' The name ends at the first Chr(0), and 18 digits, a space and X make exactly 20
        ' characters.
        ident.Geraetename = "123456789012345678 X" & Chr(0) & "tail"
        Assert.Equal("123456789012345678 X", ident.Anzeigename())
        ident.Geraetename = "Name" & Chr(0) & Chr(0)
        Assert.Equal("Name", ident.Anzeigename())
        ident.Geraetename = ""
        ' With an empty name, the display name is built from SerialNr, KW and Jahr: 4711, 12 and
        ' 24 give 4711_Z_12/24.
        Assert.Equal("4711_Z_12/24", ident.Anzeigename())
    End Sub

    <Fact>
    Public Sub Showdrehcodierschalter_PadsToThreeDigits()
        Dim ident As New clsIdentifikation
        Assert.Equal("005", ident.showdrehcodierschalter("5"))
        Assert.Equal("012", ident.showdrehcodierschalter("12"))
        Assert.Equal("123", ident.showdrehcodierschalter("123"))
    End Sub

    <Fact>
    Public Sub ChangeComDotLang_ReadsCommaAsPointAndDivides()
        Dim ident As New clsIdentifikation
        ' 1,5 is read as 1.5 and divided by 10 into 0.15; without a divisor, 2.5 stays 2.5.
        Assert.Equal(0.15, ident.changeComDotLang("1,5", 10), 6)
        Assert.Equal(2.5, ident.changeComDotLang("2.5"), 6)
    End Sub

    <Fact>
    Public Sub AnzeigeFSoE_DependsOnDeviceTypeAndFlag()
        Dim ident As New clsIdentifikation
        Assert.Equal("not avail", ident.AnzeigeFSoE())
        ident.Geraetetyp = 1
        Assert.Equal("OFF", ident.AnzeigeFSoE())
        ident.FSoE_active = 3
        Assert.Equal("ON", ident.AnzeigeFSoE())
    End Sub
End Class
