' Temperature display setting: an integer unit code and its display text.
Partial Public Class Types
	Public Class clsTempAnz
		Public Unit As Integer
		Public UnitText As String
	End Class
End Class
