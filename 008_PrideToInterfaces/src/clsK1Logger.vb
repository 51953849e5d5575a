''' <summary>
''' Describes one logged value; the five-argument constructor keeps the passed list itself, so later
''' changes to that list show through Value.
''' </summary>
Public Class clsK1Logger
    Public Name As String
    Public Value As List(Of Integer)
    Public BitField As Boolean
	Public unit As String
	Public enabledInLogger As Boolean

	Public Sub New()

	End Sub
	Public Sub New(_name As String, _value As List(Of Integer), _bitField As Boolean, _unit As String, _enable As Boolean)
		Name = _name
		Value = _value
		BitField = _bitField
		unit = _unit
		enabledInLogger = _enable
	End Sub

End Class
