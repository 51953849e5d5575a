' Builds the form's designer components and releases them on disposal, and holds flag arrays, a
' master address byte and per-type maximum temperature limits.
Imports System.ComponentModel

Partial Public Class frmDeviceFCU500
    Inherits System.Windows.Forms.Form

    Private InfoItems As List(Of Integer) = New List(Of Integer)
    Private HWParasStr As String = "FCU50x"

    ''' <summary>
    ''' Visual Basic array bounds are inclusive, so this holds ten flags, indices 0 to 9.
    ''' </summary>
    Dim DataRW(9) As Boolean

    Private HBMasterAdr As Byte = 3

    Dim aDataRead(8) As Boolean
    Dim cMaxTemp_Thermo_TypK As Double = 1273
    Dim cMaxTemp_Thermo_TypN As Double = 1273
    Dim cMaxTemp_Thermo_TypS As Double = 1873

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure the base form is disposed even if disposing the components
        ' throws.
        Try
            If disposing AndAlso components IsNot Nothing Then components.Dispose()
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
