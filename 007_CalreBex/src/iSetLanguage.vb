Imports System.Threading.Thread

''' <summary>
''' Describes the interface to implement, to support language change
''' </summary>
''' <remarks></remarks>
Public Interface iSetLanguage
    ''' <summary>
    ''' Calling without an argument selects English.
    ''' </summary>
    Sub SetLanguage(Optional ByVal lang As clsDLLMLSupport.eLanguage = clsDLLMLSupport.eLanguage.en)
End Interface
