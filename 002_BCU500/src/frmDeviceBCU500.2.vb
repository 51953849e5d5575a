' Declares the form's private state fields, its constructor, and a disposal step that releases the
' component container before disposing the base form.
Imports System.ComponentModel
Imports PrideToInterfaces


Partial Public Class frmDeviceBCU500
    Inherits System.Windows.Forms.Form
    Implements iSetLanguage

    'Wird vom Windows Form-Designer benötigt.

    Private inf As New List(Of Integer)

    Private HWParasStr As String = "BCU570"

    Private DataRW(7) As Boolean

    Private DataWrite(7) As Boolean

    Private HBMasterAdr As Byte = 3

    ''' <summary>
    ''' Upper bound 6 gives seven elements, one fewer than DataRW and DataWrite.
    ''' </summary>
    Private aDataRead(6) As Boolean

    Public Sub New()
        InitializeComponent()
    End Sub

    'Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Placed in Finally so the base form is disposed even if releasing the components
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
