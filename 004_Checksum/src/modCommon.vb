' Application-wide module holding the program's constants, shared singletons and small helpers.
' Text for messages goes through Trans via msg. AppPrevInstance enforces a single running instance
' by killing a same-named process. GetFileName and GetPath split path strings by hand.
' MKDIRFullControl creates a folder and grants full control to the local everyone group. Helpers
' that swallow exceptions pass them to GlobalCatch, which only writes to debug output.
Imports System.Security.AccessControl
Imports System.IO
Imports CalreBex
Module modCommon

    Public Const c_Titel As String = "PrideTo4"
    Public Const c_FileName_DTini As String = "PrideTo4 INI.xml"

    Public Monitor As iConnectionMonitor
    ''' <summary>
    ''' Per-user data folder under the local application data folder; nothing in this module creates
    ''' it.
    ''' </summary>
    Public c_PathUserData As String = Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData) & "\Midafen\PrideTo4"
    Public INI As New ClsIni           'INI Klasse

    Public Project As New clsProject
    Public DeviceTools As New clsDeviceTools

    ''' <summary>
    ''' The translator is built from a CSV beside the executable plus the embedded MultilingualTexts
    ''' resource.
    ''' </summary>
    Public Trans As New CalreBex.clsDLLMLSupport(My.Application.Info.DirectoryPath & "\MultilingualTextschecksum.csv", My.Resources.Resources.MultilingualTexts.ToString)
    ''' <summary>
    ''' Looks the key up in Trans with an empty second argument.
    ''' </summary>
    Public Function msg(ByVal text As String) As String
        Return (Trans.Msg(text, ""))
    End Function
    ''' <summary>
    ''' Returns True only when killing the other instance throws; otherwise it returns False, even
    ''' after killing one.
    ''' </summary>
    Function AppPrevInstance(Optional ByVal bShowMsg As Boolean = True, Optional ByVal bAppActivate As Boolean = True) As Boolean
        If System.Diagnostics.Process.GetProcessesByName(System.Diagnostics.Process.GetCurrentProcess.ProcessName).Length > 1 Then
            Dim bKillDubletteFehler As Boolean = False
            Try
                ' Of the first two same-named processes, whichever is not the current one is
                ' killed.
                If System.Diagnostics.Process.GetProcessesByName(System.Diagnostics.Process.GetCurrentProcess.ProcessName)(0).Id = System.Diagnostics.Process.GetCurrentProcess.Id Then
                    System.Diagnostics.Process.GetProcessesByName(System.Diagnostics.Process.GetCurrentProcess.ProcessName)(1).Kill()
                Else
                    System.Diagnostics.Process.GetProcessesByName(System.Diagnostics.Process.GetCurrentProcess.ProcessName)(0).Kill()
                End If
                bKillDubletteFehler = False
            Catch
                Return True
            Finally
                If bShowMsg Then MsgBox(msg("ApplicationRunning"), MsgBoxStyle.Critical+ MsgBoxStyle.OkOnly)
                If bAppActivate Then
                    Try
                        AppActivate(System.Diagnostics.Process.GetProcessesByName(System.Diagnostics.Process.GetCurrentProcess.ProcessName)(0).Id) 'Nach vorn holen
                    Catch ex As Exception
                        GlobalCatch(ex)
                    End Try
                End If
            End Try
        End If
        Return (False)

    End Function


    ''' <summary>
    ''' Strips folders and the last extension, e.g. "C:\a\b.txt" gives "b" and "a.b.c" gives "a.b";
    ''' Nothing or empty gives "".
    ''' </summary>
    Public Function GetFileName(ByVal FileWithPath As String) As String
        Dim i As Integer
        Dim aFile As String

        If IsNothing(FileWithPath) Then Return ("")
        If FileWithPath = "" Then Return ("")

        ' The added backslash and ".xyz" guarantee both search loops find a separator; a bare "x"
        ' becomes "\x.xyz" and yields "x".
        If FileWithPath.Contains("\") = False Then FileWithPath = "\" & FileWithPath
        If FileWithPath.Contains(".") = False Then FileWithPath = FileWithPath & ".xyz"

        For i = Len(FileWithPath) To 1 Step -1

            If Mid(FileWithPath, i, 1) = "\" Then Exit For
        Next

        aFile = Mid(FileWithPath, i + 1, Len(FileWithPath))

        For i = Len(aFile) To 1 Step -1
            If Mid(aFile, i, 1) = "." Then Exit For
        Next

        ' Reached when a dot exists only in a folder name, e.g. "C:\d.x\file" returns "file".
        If i < 1 Then Return (aFile)

        Return (Mid(aFile, 1, i - 1))

    End Function

    ''' <summary>
    ''' Drops the last backslash and everything after it, e.g. "C:\a\b.txt" gives "C:\a"; the input
    ''' is expected to contain a backslash.
    ''' </summary>
    Public Function GetPath(ByVal Datei As String) As String

        If IsNothing(Datei) Then Return ("")
        If Datei = "" Then Return ("")

        Do Until Right(Datei, 1) = "\"
            Datei = Left(Datei, Len(Datei) - 1)
        Loop
        Datei = Left(Datei, Len(Datei) - 1)

        Return (Datei)

    End Function

    Public Function MKDIRFullControl(ByVal DirName As String) As Boolean

        ' Dir returns an empty string when no directory of that name exists.
        If Dir(DirName, FileAttribute.Directory) = "" Then
            MkDir(DirName)
        End If

        Return (FullControlDir(DirName))

    End Function

    Public Function FullControlDir(ByVal DirName As String) As Boolean
        Dim Fehler As Boolean = False

        'Vollzugriff auf das Verzeichniss gewähren:
        Try
            ' The German group name is tried first, then "Everyone"; True is returned if either
            ' grant succeeds.
            AddDirectorySecurity(DirName, "jeder", FileSystemRights.FullControl, AccessControlType.Allow)
        Catch ex As Exception
            GlobalCatch(ex)
            Fehler = True
        End Try

        If Fehler Then
            'Vollzugriff auf das Verzeichniss gewähren:
            Try
                AddDirectorySecurity(DirName, "Everyone", FileSystemRights.FullControl, AccessControlType.Allow)
                Fehler = False
            Catch ex As Exception
                GlobalCatch(ex)
                Fehler = True
            End Try
        End If


        Return (Not Fehler)

    End Function

    Private Sub AddDirectorySecurity(ByVal FileName As String, ByVal Account As String, ByVal Rights As FileSystemRights, ByVal ControlType As AccessControlType)
        ' Create a new DirectoryInfo object.
        Dim dInfo As New DirectoryInfo(FileName)
        Dim dSecurity As DirectorySecurity = dInfo.GetAccessControl()

        ' SetAccessRule replaces existing rules for this account and control type; without
        ' inheritance flags it applies to the directory only.
        dSecurity.SetAccessRule(New FileSystemAccessRule(Account, Rights, ControlType))
        dInfo.SetAccessControl(dSecurity)

    End Sub

    ''' <summary>
    ''' Debug.Print is compiled only into debug builds, so in release builds the exception is
    ''' silently dropped.
    ''' </summary>
    Public Sub GlobalCatch(ByVal ex As Exception)

        Debug.Print("Exception message:" & ex.Message)
        Debug.Print("Exception source:" & ex.Source)
        Debug.Print("Exception Stack:" & ex.StackTrace)
    End Sub

End Module
