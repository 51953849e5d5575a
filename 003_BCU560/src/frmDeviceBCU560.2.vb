' Builds the form through the designer's InitializeComponent and, on disposal, releases its
' designer components before the base form's cleanup.
Imports PrideToInterfaces

Partial Public Class frmDeviceBCU560
    Inherits System.Windows.Forms.Form
    Implements iSetLanguage

    'Wird vom Windows Form-Designer benötigt.

    Private inf As New List(Of Integer)
    Private HWParasStr As String = "BCU5xx"
    Private HBMasterAdr As Byte = 3
    ''' <summary>
    ''' The VB bound is the highest index, so this holds ten flags, indexes 0 to 9.
    ''' </summary>
    Private DataRW(9) As Boolean
    Private aDataRead(8) As Boolean

    Public Sub New()
        InitializeComponent()
    End Sub

    'Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block runs MyBase.Dispose even if disposing the components throws.
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
