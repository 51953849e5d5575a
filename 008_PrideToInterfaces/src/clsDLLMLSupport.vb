''' <summary>
''' Text table of a plug-in: one row per key, one column per language, separated by ";". The first
''' line is a header. A CSV file at csvPath wins over the embedded text.
''' </summary>
Public Class clsDLLMLSupport
    ''' <summary>
    ''' Deutsch and German are one language. The value picks the column: 1 + value.
    ''' </summary>
    Public Enum eLanguage As Integer
        undefiniert = -1
        Deutsch = 0
        German = 0
        en = 1
    End Enum

    Public Property CurrentLanguage As eLanguage = eLanguage.Deutsch
    Private Texts As New Dictionary(Of String, String())(StringComparer.OrdinalIgnoreCase)

    Public Sub New(csvPath As String, embeddedText As String)
        Dim content As String = embeddedText
        If IO.File.Exists(csvPath) Then content = IO.File.ReadAllText(csvPath)
        If IsNothing(content) Then Return
        Dim rows() As String = content.Split(New String() {vbCrLf, vbLf}, StringSplitOptions.RemoveEmptyEntries)
        For i As Integer = 1 To rows.Length - 1
            Dim cols() As String = rows(i).Split(";"c)
            If cols.Length > 1 Then Texts(cols(0).Trim) = cols
        Next
    End Sub

    ''' <summary>
    ''' The key's text in the current language, or defaultText when the table has none.
    ''' </summary>
    Public Function Msg(key As String, defaultText As String) As String
        Dim cols() As String = Nothing
        Dim col As Integer = 1 + CInt(CurrentLanguage)
        If Texts.TryGetValue(key, cols) AndAlso col > 0 AndAlso col < cols.Length AndAlso cols(col) <> "" Then
            Return cols(col)
        End If
        Return defaultText
    End Function

    ''' <summary>
    ''' Sets the text of every control of frm (and of the controls, menu and tool strip items in
    ''' params) that has a row keyed "formname.controlname".
    ''' </summary>
    Public Sub SetLanguage(frm As Form, Optional params As Object() = Nothing, Optional lang As eLanguage = eLanguage.Deutsch)
        CurrentLanguage = lang
        Dim items As New List(Of Object)
        items.Add(frm)
        If Not IsNothing(params) Then items.AddRange(params)
        For Each item As Object In items
            Translate(frm.Name, item)
        Next
    End Sub

    Private Sub Translate(formName As String, item As Object)
        If TypeOf item Is ToolStripItem Then
            Dim tsi As ToolStripItem = item
            tsi.Text = Msg(formName & "." & tsi.Name, tsi.Text)
            If TypeOf item Is ToolStripDropDownItem Then
                For Each subItem As ToolStripItem In CType(item, ToolStripDropDownItem).DropDownItems
                    Translate(formName, subItem)
                Next
            End If
        ElseIf TypeOf item Is Control Then
            Dim ctrl As Control = item
            If Not TypeOf ctrl Is Form Then ctrl.Text = Msg(formName & "." & ctrl.Name, ctrl.Text)
            If TypeOf ctrl Is ToolStrip Then
                For Each tsi As ToolStripItem In CType(ctrl, ToolStrip).Items
                    Translate(formName, tsi)
                Next
            End If
            For Each child As Control In ctrl.Controls
                Translate(formName, child)
            Next
        End If
    End Sub
End Class
