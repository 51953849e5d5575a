''' <summary>
''' This class is used to exchange identification data between this dll (or a device dll) and the application
''' </summary>
''' <remarks></remarks>
Public Class clsIdentifikation
    ''' <summary>
    ''' String contains the FW-Version number
    ''' </summary>
    ''' <remarks></remarks>
    Public FWString As String
    ''' <summary>
    ''' This is a 4 digit hardware variant with leading zero
    ''' </summary>
    ''' <remarks></remarks>
    Public HWVariante As String
    ''' <summary>
    ''' In most cases it is the part number of the device
    ''' </summary>
    ''' <remarks></remarks>
    Public IdentNr As UInt32
    ''' <summary>
    ''' In most cases it is the revision identifiere of the part number
    ''' </summary>
    ''' <remarks></remarks>
    Public Baustand As Char
    ''' <summary>
    ''' Part shipped in week of year (KW)
    ''' </summary>
    ''' <remarks></remarks>
    Public KW As Int32
    Public Jahr As Int32
    Public SerialNr As UInt32
    Public Geraetetyp As Int32
    Public GeraeteSubtyp As Int32
    ''' <summary>
    ''' FENRATRA variant assigned to equipment
    ''' </summary>
    ''' <remarks></remarks>
    Public KundenVariante As Int32
    ' Support of FSoE
    Public FSoE_active As Int32
    Public Geraetename As String
    Public Geraetename_copy As String
    Public CodierschalterAdr As UInt16          ' Drehschalter-Adresse (Codierschalter)
    Public InternalName As String
    Public DefaultName As String
    Public NetzwerkName As String
    Public NetzwerkName_copy As String
    Public CommParameters() As String
    Public CommParameters_copy() As String
    Public Streaming_Device_name As Boolean
    Public BeOnline As Boolean
    ' Path to project folder (*.csp)
    Public sProjectFolder As String = ""
    ' unique key to each device (e.g. name of device folder)
    Public sDeviceKey As String = ""


    ''' <summary>
    ''' parameters to save and retrieve configuration data to = file  or    = client
    ''' </summary>
    ''' <remarks></remarks>
    Public HWConfigStr As String



    ''' <summary>
    ''' records correction
    ''' </summary>
    ''' <param name="ss"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function showdrehcodierschalter(ss As String) As String
        ' Pads a short coding-switch address to three digits, e.g. "7" becomes "07" and then
        ' "007". The first check feeds the second. Strings of three or more characters and the
        ' empty string come back unchanged. ss must not be Nothing, because Length is read on it.
        If ss.Length = 1 Then
            ss = "0" + ss
        End If
        If ss.Length = 2 Then
            ss = "0" + ss
        End If
        Return ss
    End Function

    ''' <summary>
    ''' Checks wether all necessary informations are available for COM_file
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks>Analyzes the correctness of all relevante data fields, for connection and storage (cnt. Data stored in Geraetekartei)
    ''' This function is called to check identification data after communication or before generating Geraetekartei.xml</remarks>
    Public Function isComplete() As Boolean
        ' Concatenate each test with AND-gate, cancel when one test fails
        ' (only positive "and" - the falseness will be gathered by the "and" and because of the positive logic ever stay false, too.)
        Dim retVal As Boolean = False

        ' This starts the chain fresh. Each later test is combined with And or guarded by If
        ' retVal, so once it turns False it stays False.
        retVal = Not IsNothing(FWString)
        If retVal Then retVal = (FWString <> "")

        retVal = retVal And Not IsNothing(HWVariante)
        If retVal Then retVal = (HWVariante <> "")

        retVal = retVal And (IdentNr <> 0)

        ' "Baustand" is a Char!
        retVal = retVal And Not IsNothing(Baustand)
        If retVal Then retVal = (CChar(Baustand) <> "")

        ' Week and year must be positive. Fields never filled keep their default of 0 and fail
        ' here.
        retVal = retVal And (KW > 0)
        retVal = retVal And (Jahr > 0)
        retVal = retVal And (SerialNr <> 0)

        retVal = retVal And Not IsNothing(Geraetename)
        If retVal Then retVal = (Geraetename <> "")

        ' Accepts addresses from 0 up to and including 4096; only higher values fail.
        retVal = retVal And (CodierschalterAdr <= 4096)

        ' The four communication parameters are only required for device types above 0. For the
        ' others their content is ignored.
        If Geraetetyp > 0 Then
            ' This assumes CommParameters holds at least four entries, as the constructor creates.
            ' A shorter array or Nothing would throw here instead of returning False.
            For i As Integer = 0 To 3
                retVal = retVal And Not IsNothing(CommParameters(i))
                If retVal Then retVal = (CommParameters(i) <> "")
            Next
        End If 'geraet typ > 0
        Return retVal
    End Function  ' set initial values for identification data
    ''' <summary>
    ''' Erzeugt eine Standardklasse zur Beschreibung der Identifikationsdaten
    ''' </summary>
    ''' <remarks></remarks>
    Sub New()
        ' Initialisierungen
        CommParameters = New String(3) {}
        ' New String(3) gives four slots (upper bound 3). They are filled with "" so the loop in
        ' isComplete never meets Nothing. Empty entries still fail that check when Geraetetyp is
        ' above 0.
        CommParameters(0) = ""
        CommParameters(1) = ""
        CommParameters(2) = ""
        CommParameters(3) = ""

        ' &H1000 is 4096, the upper limit still accepted by isComplete.
        CodierschalterAdr = &H1000 ' Not yet present
        Baustand = CChar("Z")   ' Not yet present
        Streaming_Device_name = False
    End Sub



End Class
