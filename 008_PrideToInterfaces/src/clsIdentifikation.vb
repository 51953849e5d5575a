''' <summary>
''' Holds the identification data a device reports, together with helpers for display, dumping and
''' validation. Anzeigename and GetData both treat the device name as ending at the first Chr(0).
''' isComplete checks that every field it needs is filled in. The constructor sets again the values
''' given by the field initializers: four empty CommParameters, CodierschalterAdr 4096, Baustand "Z"
''' and Streaming_Device_name False.
''' </summary>
Public Class clsIdentifikation
	Public FWString As String
	Public HWVariante As String
	Public IdentNr As UInt32
	Public Baustand As Char = "Z"
	Public KW As Integer
	Public Jahr As Integer
	Public SerialNr As UInt32
	Public Geraetetyp As Integer
	Public GeraeteSubtyp As Integer
	Public KundenVariante As Integer
	Public FSoE_active As Integer
	Public Geraetename As String
	Public Geraetename_copy As String
	Public CodierschalterAdr As UInt16 = 4096 'invalid
	Public InternalName As String
	Public DefaultName As String
	Public NetzwerkName As String
	Public NetzwerkName_copy As String
	''' <summary>
	''' Must keep at least four entries, because isComplete reads indexes 0 to 3 whenever Geraetetyp
	''' &gt; 0.
	''' </summary>
	Public CommParameters() As String = {"", "", "", ""}
	Public CommParameters_copy() As String
	Public Streaming_Device_name As Boolean = False
    Public BeOnline As Boolean           'True, wenn beobachtet werden kann. (das device antwortet)
    Public sProjectFolder As String = "" ' modified project folder for setting error dialog
    Public sDeviceKey As String = "" ' device key content needed for configuration save at offline device
    Public HWConfigStr As String

    ' sicherstellen, daß drehschalter sowohl mit 2 als auch mit 3 digits angegeben werden kann
    Public Function showdrehcodierschalter(ss As String) As String
		If ss.Length = 1 Then ss = "0" + ss
		If ss.Length = 2 Then ss = "0" + ss
		Return ss
	End Function

	''' <summary>
	''' With no name the result is built from serial number, build state, week and year, e.g. the
	''' defaults with SerialNr 12345 give "12345_Z_0/0".
	''' </summary>
	Public Function Anzeigename() As String
		If IsNothing(Geraetename) OrElse Geraetename = "" Then
			Return SerialNr & "_" & Baustand & "_" & KW & "/" & Jahr
		Else
			Dim ret As String = Geraetename
			' Cuts the name to at most 20 characters, then strips trailing Chr(0), and Trim then
			' removes the surrounding spaces; a 25-character name keeps its first 20 characters.
			Do While ret.Length > 20
				ret = ret.Substring(0, ret.Length - 1)
			Loop
			Do While ret.EndsWith(Chr(0))
				ret = ret.Substring(0, ret.Length - 1)
			Loop
			Return Trim(ret)
		End If
	End Function
	''' <summary>
	''' Change comma to point string for com and divide by factor
	''' </summary>
	''' <param name="value">value to be transformed.</param>
	''' <param name="factor">value is divided by this value.</param>
	''' <returns>double value</returns>
	Public Function changeComDotLang(value As String, Optional factor As Integer = 1) As Double
		Dim comLang = ","
		Dim compLang = "."
		' Val always reads "." as the decimal point whatever the culture, so "1,5" becomes "1.5",
		' and with factor 10 the result is 0.15; text Val cannot read gives 0.
		If value.Contains(",") Then
			value = value.Replace(comLang, compLang)
		End If
		Dim retValue As Double
		' Double division, so factor 0 yields Infinity (or NaN for a value of 0) instead of
		' throwing.
		retValue = Val(value) / factor
		Return retValue
	End Function
	Public Function cleanUpString(dbl As Double, ByRef Trans As clsDLLMLSupport) As String
		Dim comLang = ","
		Dim compLang = "."
		Dim sValue As String
		' ToString follows the current culture, so 1.5 may become "1,5"; only the English language
		' setting changes it back to "1.5", and Trans must not be Nothing.
		sValue = dbl.ToString()
		If Trans.CurrentLanguage = clsDLLMLSupport.eLanguage.en Then
			sValue = sValue.Replace(comLang, compLang)
		End If
		Return sValue
	End Function

	''' <summary>
	''' Returns "not avail" when Geraetetyp is 0 or less, otherwise "OFF" for FSoE_active 0 and "ON"
	''' for any other value.
	''' </summary>
	Public Function AnzeigeFSoE() As String
		Dim ret As String = "not avail"
		If Geraetetyp > 0 Then
			If FSoE_active = 0 Then
				ret = "OFF"
			Else
				ret = "ON"
			End If
		End If
		Return ret
	End Function

	Public Function GetData() As List(Of String)
		Dim ret As New List(Of String)
		ret.Add(FWString)
		ret.Add("HWVariante: " & HWVariante)
		ret.Add("IdentNr: " & IdentNr.ToString)
		ret.Add("Baustand: " & Baustand.ToString)
		ret.Add("KW: " & KW.ToString)
		ret.Add("Jahr: " & Jahr.ToString)
		ret.Add("SerialNr: " & SerialNr.ToString)
		ret.Add("Geraetetyp: " & Geraetetyp.ToString)
		ret.Add("FSoE_active: " & FSoE_active.ToString)

		Dim sName As String = ""
		Dim i As Integer
		' If(Geraetename, "") makes a Nothing name loop zero times, and the loop copies characters
		' only up to the first Chr(0).
		For i = 0 To If(Geraetename, "").Length - 1
			If Geraetename(i) <> Chr(0) Then
				sName += Geraetename(i)
			Else
				Exit For
			End If
		Next
		ret.Add("Geraetename: " & sName)
		' The invalid address 4096 is shown as "1000".
		ret.Add("CodierschalterAdr: " & Hex(CodierschalterAdr))
		ret.Add("InternalName: " & InternalName)
		ret.Add("DefaultName: " & DefaultName)
		ret.Add("NetzwerkName: " & NetzwerkName)
		For i = 0 To CommParameters.Length - 1
			ret.Add("CommParameters(" & i.ToString & "): " & CommParameters(i))
		Next


		Return ret
	End Function

	''' <summary>
	''' check for complete identification
	''' </summary>
	''' <returns>true for complete</returns>
	Public Function isComplete() As Boolean
		' ANDs every check into ret; each string must be both non-Nothing and non-empty, and the
		' four CommParameters are checked only for Geraetetyp > 0.
		Dim ret As Boolean = False
		ret = Not IsNothing(FWString)
		If ret Then
			ret = FWString <> ""
		End If
		ret = ret And Not IsNothing(HWVariante)
		If ret Then
			ret = HWVariante <> ""
		End If
		ret = ret And IdentNr <> 0
		ret = ret And Not IsNothing(Baustand)

		If ret Then
			ret = Baustand <> ""
		End If

		ret = ret And KW > 0
		ret = ret And Jahr > 0
		ret = ret And SerialNr <> 0
		ret = ret And Not IsNothing(Geraetename)
		If ret Then
			ret = Geraetename <> ""
		End If
		ret = ret And CodierschalterAdr <= 4096
		If Geraetetyp > 0 Then
			For i As Integer = 0 To 3
				ret = ret And Not IsNothing(CommParameters(i))
				If ret Then
					ret = CommParameters(i) <> ""
				End If
			Next
		End If

		Return ret
	End Function

	Public Sub New()
        
        CommParameters(0) = ""
		CommParameters(1) = ""
		CommParameters(2) = ""
		CommParameters(3) = ""
		CodierschalterAdr = 4096
        Baustand = "Z"
		Streaming_Device_name = False
	End Sub

End Class
