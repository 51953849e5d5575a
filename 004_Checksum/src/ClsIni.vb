' Loads user settings from an XML file into a string dictionary and a Variables object, and
' removes that file and the program folder on uninstall. Init picks the settings folder first and
' then calls Read_Ini, which fills Variables and the Properties dictionary and whose result
' becomes Variables.bIniFound. The Setting indexer reads from and writes to the same dictionary,
' so values loaded by Read_Ini are what callers later see.
Imports System.IO
Public Class ClsIni
    Public ProgramInfo As New clsProgramInfo
    Public Class clsProgramInfo
        Public Version As String = My.Application.Info.Version.Major & "." & My.Application.Info.Version.Minor & "." & My.Application.Info.Version.Build & "." & My.Application.Info.Version.Revision
        Public Build As String = My.Computer.FileSystem.GetFileInfo(Application.ExecutablePath).LastWriteTime.ToString
    End Class
    Private Properties As New Dictionary(Of String, String)
    ''' <summary>
    ''' As the default property, it lets callers write ini("name"). Reading a missing name returns
    ''' defaultValue without adding it. Setting removes any existing entry first, so each name is
    ''' stored once.
    ''' </summary>
    Default Public Property Setting(ByVal name As String, Optional ByVal defaultValue As String = "") As String
        Get
            If Properties.ContainsKey(name) Then
                Return Properties(name)
            Else
                Return defaultValue
            End If
        End Get
        Set(value As String)
            If Properties.ContainsKey(name) Then
                Properties.Remove(name)
            End If
            Properties.Add(name, value)
        End Set
    End Property
    Public Sub Init(ByVal IsInstallation As Boolean)
        ' On installation, any earlier ini file in c_PathUserData is deleted; if Kill fails, for
        ' example because no file exists, the exception goes to GlobalCatch and Init carries on.
        If IsInstallation Then
            Try
                Kill(c_PathUserData & "\PrideTo4 INI.xml")
            Catch ex As Exception
                GlobalCatch(ex)
            End Try
        End If
        ' An ini file beside the executable takes priority and redirects c_PathUserData to the
        ' startup folder.
        If IO.File.Exists(Application.StartupPath & "\PrideTo4 INI.xml") Then
            c_PathUserData = Application.StartupPath
        ElseIf MKDIRFullControl(c_PathUserData) = False Then

            ' The dialog appears only when there is no local file and MKDIRFullControl returns
            ' False; if the user cancels, c_PathUserData stays unchanged.
            Dim dlgPrideToOpen As OpenFileDialog = New OpenFileDialog
            dlgPrideToOpen.Title = "Open PrideTo-Ini-File"
            dlgPrideToOpen.Filter = "PrideTo-Ini-File|*.xml"
            dlgPrideToOpen.Multiselect = False

            dlgPrideToOpen.InitialDirectory = c_PathUserData
            If dlgPrideToOpen.ShowDialog() = DialogResult.OK Then
                c_PathUserData = GetPath(dlgPrideToOpen.FileName)
            End If
        End If
        'Ini Lesen
        If Dir(c_PathUserData & "\PrideTo4 INI.xml") <> "" Then
            Variables.bIniFound = Read_Ini()
        End If

    End Sub


    Public Sub Uninstall()
        Dim pfad As String

        pfad = c_PathUserData & "\PrideTo4 INI.xml"
        ' Each delete is caught on its own, so the folder deletion still runs when the file
        ' deletion fails.
        Try
            Kill(pfad)
        Catch ex As Exception
            GlobalCatch(ex)
        End Try
        pfad = Application.StartupPath
        Try
            ' Deletes the whole startup folder recursively, including every file it holds.
            Directory.Delete(pfad, True)
        Catch ex As Exception
            GlobalCatch(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Reads the whole file as text and queries it through clsXML with backslash-separated element
    ''' paths. An empty file returns False before any field changes.
    ''' </summary>
    Private Function Read_Ini() As Boolean
        Dim XMLObj As New clsXML
        Dim INIPfad As String
        Dim ElCnt As Integer
        Dim Path2 As String
        INIPfad = c_PathUserData & "\PrideTo4 INI.xml"

        If Dir(INIPfad) = "" Then
            Return False
        End If

        Dim Information As String
        Information = My.Computer.FileSystem.ReadAllText(INIPfad)

        Path2 = "DeviceToolIni\ProgramInfo"
        If Information.Length = 0 Then Return False

        Path2 = "DeviceToolIni\Variables"
        With Variables
            .Language = ToLanguage(XMLObj.XmlGetValue(Information, Path2, "Language"))
            .LastPathSaveAsOpen = XMLObj.XmlGetValue(Information, Path2, "LastPathSaveAsOpen")
            .WSOrderPath = XMLObj.XmlGetValue(Information, Path2, "WSOrderPath")
            Path2 = "DeviceToolIni\Variables\ProjectsLastOpen\ProjectLastOpen"
            ElCnt = XMLObj.XmlGetNumberOfElements(Information, Path2)
            ' Starts from an empty array and grows it by one element per entry; with ElCnt 3 it
            ' reads ProjectLastOpen(0) to ProjectLastOpen(2).
            ReDim .ProjectsLastOpen(-1)
            For i As Integer = 0 To ElCnt - 1
                ReDim Preserve .ProjectsLastOpen(i)
                Path2 = "DeviceToolIni\Variables\ProjectsLastOpen\ProjectLastOpen(" & i & ")"
                .ProjectsLastOpen(i) = XMLObj.XmlGetValue(Information, Path2, "Path")
            Next
        End With

        Path2 = "DeviceToolIni\Properties"

        ' CInt throws on a non-numeric count. Properties are numbered from 1, so a count of 2
        ' reads Property_1 and Property_2. Add throws if a name repeats or is already in the
        ' dictionary.
        Dim propcount As Integer = CInt(XMLObj.XmlGetValue(Information, Path2, "PropertyCount"))
        For i As Integer = 1 To propcount
            Path2 = "DeviceToolIni\Properties\Property_" & i
            Dim name As String = XMLObj.XmlGetValue(Information, Path2, "Name")
            Dim value As String = XMLObj.XmlGetValue(Information, Path2, "Value")
            Properties.Add(name, value)
        Next
        Return True
    End Function
    Public Enum e_Language
        en = 1
        de = 2
    End Enum
    ''' <summary>
    ''' Only the exact strings "de" and "en" match. Anything else, including an empty value, shows a
    ''' message and falls back to English.
    ''' </summary>
    Public Function ToLanguage(LangStr As String) As e_Language
        Select Case LangStr
            Case "de"
                Return e_Language.de
            Case "en"
                Return e_Language.en
            Case Else
                MessageBox.Show("Language: " & LangStr & " ? Switch to language English!")
                Return e_Language.en
        End Select
    End Function
    ''' <summary>
    ''' These defaults stay in force when no ini file is read; the default Language is de.
    ''' </summary>
    Public Class clsVariables
        Public ProjectsLastOpen() As String = New String() {}
        Public LastPathSaveAsOpen$ = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
        Public Language As e_Language = e_Language.de
        Public WSOrderPath As String = ""

        Public bIniFound As Boolean = False

    End Class
    Public Variables As New clsVariables
End Class
