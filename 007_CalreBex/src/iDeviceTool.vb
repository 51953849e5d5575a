''' <summary>
''' Interface für das Zusammenarbeiten zwischen der Software und den GeräteDLL's
''' Diese Interface MUß von jeder Geräte-DLL auf eine eindeutige Function=>Klasse abgebildet werden,
''' andernfalls können Funktions-Konflikte dazu führen, daß Programme nicht starten wollen.
''' 
''' Use Visual Studio => tools => generate GUID
''' </summary>
''' <remarks></remarks>
Public Interface iDeviceTool

    Structure s_InterfaceInfo
        ' Wird als OBJECT-DESCRIPTION ausgegeben
        Dim DLLType As String
        ' Wird als OBJECT-VERSION ausgegeben
        Dim InterfaceVersion As String
    End Structure

    ''' <summary>
    ''' Zuordnung der DLL-Type ONLY IMPLEMENT IN CS-DLL!!
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Function PrideToIdentification() As s_InterfaceInfo

    ''' <summary>
    ''' Structure beinhaltet alle nötigen Informationen zum Laden und starten einer DLL
    ''' </summary>
    ''' <remarks></remarks>
    Structure clsDeviceToolInfo
        Dim DLL As String                   ' Redundanz zum laden der DLL
        Dim Family As String                ' Z.B. DS3000, DS5000 ...
        Dim Name As String                  ' Z.B. DS3102, DS5101 ...
        ''' <summary>
        ''' A structure's array field starts as Nothing, so code must check Variants before
        ''' iterating it.
        ''' </summary>
        Dim Variants() As s_Variant        ' Eine Liste von allen möglichen gerätevarianten (z.B. controller und Antriebe)
        ''' <summary>
        ''' XmlSerializer cannot serialize an interface-typed field, so this is skipped. After
        ''' deserializing, DeviceTool is Nothing and must be assigned again.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnore()> _
        Dim DeviceTool As iDeviceTool
    End Structure

    ''' <summary>
    ''' Infos über diese Variante
    ''' </summary>
    ''' <remarks></remarks>
    Structure s_Variant
        Dim Name As String
        Dim Description As String
        Dim SupportedComInterface As Types.e_ComInterfaces
        ''' <summary>
        ''' Uniqueness is only required within one dll, so two dlls may use the same key.
        ''' </summary>
        Dim key As String  'unique key to this variant withing the .dll
        <System.Xml.Serialization.XmlIgnore()> _
        Dim DeviceTool As iDeviceTool 'Referenz auf das Tool, welches diese Variante unterstützt- Gefüllt vom Application=> Device wird ggf. gelöscht.
        ''' <summary>
        ''' Has the same type as the VariantNumber argument of GetNewDevice.
        ''' </summary>
        Dim VariantNumber As Integer 'some dlls use the key as variant number, so we want keep this number 
    End Structure

    ''' <summary>
    ''' Zuordnung der Device-Tool-Name und der beinhaltenden Geräte
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Function Info() As clsDeviceToolInfo

    ''' <summary>
    ''' Holt für die übergebene Geräte-Variante eine eindeutige DeviceTool Schnittstelle
    ''' Hinweis: Scheide dabei Device-Tool global und Device-spezifische Schnittstelle
    ''' </summary>
    ''' <param name="VariantNumber"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Function GetNewDevice(ByVal VariantNumber As Int32) As iDevice

    '' info: Mit der Struct s_Variant kann die in einer DLL implementierte Variante gefunden werden.

End Interface
