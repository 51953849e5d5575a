''' <summary>
''' The text table: a CSV text with ';' as separator, a header line, then one row per key with one
''' text per language ("key;English text;German text"). The column of a language is
''' 1 + CInt(eLanguage). A CSV file at csvPath wins over the embedded text.
''' </summary>
Public Class clsDLLMLSupport

    ''' <summary>
    ''' Unknown has no column of its own and reads the first language's texts.
    ''' </summary>
    Public Enum eLanguage
        en = 0
        Deutsch = 1
        Unknown = 2
    End Enum

    Private Texts As New Dictionary(Of String, String())

    Public Property CurrentLanguage As eLanguage = eLanguage.en

    Public Sub New(csvPath As String, embeddedText As String)
        Dim text As String = embeddedText
        If File.Exists(csvPath) Then text = File.ReadAllText(csvPath)
        If IsNothing(text) Then Exit Sub
        Dim lines() As String = text.Split({vbCr, vbLf}, StringSplitOptions.RemoveEmptyEntries)
        For i As Integer = 1 To lines.Length - 1
            Dim cols() As String = lines(i).Split(";"c)
            Texts(cols(0)) = cols
        Next
    End Sub

    ''' <summary>
    ''' The text of key in the current language; defaultText when the table has no such key.
    ''' </summary>
    Public Function Msg(key As String, defaultText As String) As String
        Dim cols() As String = Nothing
        If Not Texts.TryGetValue(key, cols) Then Return defaultText
        Dim col As Integer = 1 + CInt(CurrentLanguage)
        If col >= cols.Length Then col = 1
        Return cols(col)
    End Function

    ''' <summary>
    ''' Switches to lang and sets the Text of each control of frm (walked with the controls they
    ''' hold) whose key "FormName.ControlName" is in the table, and the form's own text
    ''' ("FormName.FormName").
    ''' </summary>
    Public Sub SetLanguage(frm As Control, params() As Object, lang As eLanguage)
        CurrentLanguage = lang
        frm.Text = Msg(frm.Name & "." & frm.Name, frm.Text)
        SetControlTexts(frm.Name, frm)
    End Sub

    Private Sub SetControlTexts(formName As String, parent As Control)
        For Each ctl As Control In parent.Controls
            ctl.Text = Msg(formName & "." & ctl.Name, ctl.Text)
            SetControlTexts(formName, ctl)
        Next
    End Sub

End Class
