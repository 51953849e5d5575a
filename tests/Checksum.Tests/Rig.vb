Imports System.IO

''' <summary>
''' One run of the program against the SerialDevice stand-in: socat makes the pty pair the shipped
''' INI names (/tmp/ttyChecksum), the stand-in serves the other end, and Run starts the program
''' through Driver. Dispose ends every process it started.
''' </summary>
Public Class Rig
    Implements IDisposable

    Public Const ProgramPort As String = "/tmp/ttyChecksum"
    Const DevicePort As String = "/tmp/ttyChecksumDevice"
    ReadOnly Started As New List(Of Process)
    Public ReadOnly DeviceLog As New Text.StringBuilder
    Public ReadOnly ProgramLog As New Text.StringBuilder
    Public Program As Process

    Public Sub New(Optional memoryFile As String = "FDU500.txt")
        File.Delete(ProgramPort)
        File.Delete(DevicePort)
        Start("socat", "pty,raw,echo=0,link=" & DevicePort & " pty,raw,echo=0,link=" & ProgramPort, Nothing)
        WaitFor(Function() File.Exists(ProgramPort) And File.Exists(DevicePort))
        Start("mono", "SerialDevice.exe " & DevicePort & " " & memoryFile, DeviceLog)
        WaitFor(Function() Has(DeviceLog, "ready"))
    End Sub

    ''' <summary>
    ''' Starts the program as FDU500 does ("de,firmware"); press names the button Driver presses.
    ''' </summary>
    Public Sub Run(press As String)
        Program = Start("mono", "Checksum.Tests.exe de,1000105115", ProgramLog, press)
    End Sub

    Function Start(file As String, args As String, log As Text.StringBuilder, Optional press As String = "") As Process
        Dim info As New ProcessStartInfo(file, args) With {.UseShellExecute = False, .RedirectStandardOutput = True,
            .WorkingDirectory = AppDomain.CurrentDomain.BaseDirectory}
        info.EnvironmentVariables("LD_PRELOAD") = Path.Combine(info.WorkingDirectory, "libptymodem.so")
        info.EnvironmentVariables("MONO_IOMAP") = "all"
        info.EnvironmentVariables("CHECKSUM_PRESS") = press
        Dim p As Process = Process.Start(info)
        Started.Add(p)
        AddHandler p.OutputDataReceived, Sub(s, e)
                                             If log IsNot Nothing And e.Data IsNot Nothing Then SyncLock log : log.AppendLine(e.Data) : End SyncLock
                                         End Sub
        p.BeginOutputReadLine()
        Return p
    End Function

    Public Shared Function Has(log As Text.StringBuilder, text As String) As Boolean
        SyncLock log
            Return log.ToString.Contains(text)
        End SyncLock
    End Function

    ''' <summary>
    ''' True once the program has ended and its output is read.
    ''' </summary>
    Public Function Ended() As Boolean
        If Not Program.WaitForExit(40000) Then Return False
        Program.WaitForExit()
        Return True
    End Function

    ''' <summary>
    ''' True once log holds text (a process's output arrives a little after it is written).
    ''' </summary>
    Public Shared Function Shows(log As Text.StringBuilder, text As String) As Boolean
        Return WaitFor(Function() Has(log, text), 10000)
    End Function

    Public Shared Function WaitFor(cond As Func(Of Boolean), Optional ms As Integer = 30000) As Boolean
        Dim sw As Stopwatch = Stopwatch.StartNew
        While Not cond()
            If sw.ElapsedMilliseconds > ms Then Return False
            Threading.Thread.Sleep(100)
        End While
        Return True
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each p As Process In Started
            ' A process may end between the check and the kill; Mono then throws.
            Try
                If Not p.HasExited Then p.Kill()
            Catch ex As ComponentModel.Win32Exception
            End Try
            p.WaitForExit(5000)
        Next
    End Sub
End Class
