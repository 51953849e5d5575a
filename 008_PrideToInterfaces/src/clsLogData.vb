''' <summary>
''' Groups integer-keyed logger element descriptions, raw K1 data, interface strings and a validity
''' flag.
''' </summary>
Public Class clsLogData
	Public K1LoggerElements As Dictionary(Of Integer, clsK1Logger)
	Public K1Data As List(Of Integer)
	Public K1InterfaceStr As Dictionary(Of Integer, String)
	Public DataValid As Boolean

End Class
