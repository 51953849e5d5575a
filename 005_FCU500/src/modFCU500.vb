''' <summary>
''' Holds the shared translator, built from a CSV beside the executable plus embedded texts, and a
''' shortcut for translating messages.
''' </summary>
Module modFCU500
    Public Trans As PrideToInterfaces.clsDLLMLSupport = New PrideToInterfaces.clsDLLMLSupport(My.Application.Info.DirectoryPath & "\" & "MultilingualTextsFCU500.csv", My.Resources.Resources.MultilingualTexts.ToString)
    Public Function msg(ByVal text As String) As String
        Return Trans.Msg(text, "")
    End Function
End Module
