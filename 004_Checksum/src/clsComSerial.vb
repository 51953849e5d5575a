''' <summary>
''' The serial port to the device. TX sends one telegram and reads the whole reply: a single status
''' byte (&amp;H80 or more), or a length byte followed by that many bytes. The reply goes to the
''' client's RX before TX returns; no reply within the read timeout gives TimeOut and an empty reply.
''' </summary>
Public Class clsComSerial
    Implements iCommunication

    Private myPort As SerialPort

    Public Sub New(port As String, isBluetooth As Boolean)
        myPort = New SerialPort(port)
        ' A Bluetooth link answers more slowly than a cable.
        myPort.ReadTimeout = If(isBluetooth, 2000, 500)
    End Sub

    Public ReadOnly Property Portname As String
        Get
            Return myPort.PortName
        End Get
    End Property

    Public Function InterfaceType() As iCommunication.e_Connector Implements iCommunication.InterfaceType
        Return iCommunication.e_Connector.SERIAL
    End Function

    Public Function Open() As Types.e_ErrorType Implements iCommunication.Open
        Try
            myPort.Open()
            Return Types.e_ErrorType.True
        Catch ex As Exception
            GlobalCatch(ex)
            Return Types.e_ErrorType.No_Communication
        End Try
    End Function

    Public Sub Close() Implements iCommunication.Close
        If myPort.IsOpen Then myPort.Close()
    End Sub

    Public Function TX(client As iCallbackCommunication, daten() As Byte) As Types.e_ErrorType Implements iCommunication.TX
        Dim rx() As Byte = {}
        Dim result As Types.e_ErrorType = Types.e_ErrorType.Response
        Try
            myPort.DiscardInBuffer()
            myPort.Write(daten, 0, daten.Length)
            Dim first As Integer = myPort.ReadByte()
            rx = {CByte(first)}
            If first < &H80 Then
                ReDim Preserve rx(first)
                Dim n As Integer = 1
                While n <= first
                    n += myPort.Read(rx, n, first + 1 - n)
                End While
            End If
        Catch ex As TimeoutException
            rx = {}
            result = Types.e_ErrorType.TimeOut
        Catch ex As Exception
            GlobalCatch(ex)
            rx = {}
            result = Types.e_ErrorType.No_Communication
        End Try
        client.RX(rx, result)
        Return result
    End Function

End Class
