' Logbook record passed to iFrameworkCallback.LogbookEntry; every field starts as an empty string,
' not Nothing.
Partial Public Class Types
    Public Class clsProjectChanges
        Public Author As String = ""
        Public Company As String = ""
        Public Organization As String = ""
        Public Version As String = ""
        Public Created As String = ""
        Public Description As String = ""
        Public Changed As String = ""
    End Class
End Class
