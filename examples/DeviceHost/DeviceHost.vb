' Example host, not the real host application: it does the host's part for one device plug-in.
' DeviceHost.exe <plug-in dll> [variant] [user role] [language de|en] [temperature unit K|C|F]
' It loads the plug-in, connects the DeviceLink stand-in with the start file named like the
' plug-in (BCU560.dll: BCU560.txt beside this program), gets the device by the stand-in's
' identification (GetNewDevice(variant) when that finds none or there is no start file), hands it
' the temperature unit, opens the plug-in's form, sets its language and sends the online and login
' messages. It reports no dongle key.

Module DeviceHost
    ''' <summary>Prints each call the plug-in makes into the host.</summary>
    Class clsFramework
        Implements iFrameworkCallback
        Public Sub frmClosing(ID As String) Implements iFrameworkCallback.frmClosing
            Console.WriteLine("frmClosing " & ID)
        End Sub
        Public Sub frmGotFocus(ID As String) Implements iFrameworkCallback.frmGotFocus
            Console.WriteLine("frmGotFocus " & ID)
        End Sub
        Public Sub LogbookEntry(Change As clsProjectChanges) Implements iFrameworkCallback.LogbookEntry
            Console.WriteLine("LogbookEntry")
        End Sub
        Public Sub GlobalException(ex As Exception) Implements iFrameworkCallback.GlobalException
            Console.WriteLine("GlobalException " & ex.ToString)
        End Sub
        Public Sub SendMessage2Framework(hndle As Integer, wMessage As Integer, wPara As Integer, lPara As Integer) Implements iFrameworkCallback.SendMessage2Framework
            Console.WriteLine("SendMessage2Framework " & CType(wMessage, e_MessageId).ToString & " " & wPara & " " & lPara)
        End Sub
        Public Sub SendRestartInterface(startorstop As Integer) Implements iFrameworkCallback.SendRestartInterface
            Console.WriteLine("SendRestartInterface " & startorstop)
        End Sub
    End Class

    Sub Main(args As String())
        Dim plugin = Assembly.LoadFrom(args(0))
        Dim toolType = plugin.GetTypes.First(Function(t) GetType(iDeviceTool).IsAssignableFrom(t) AndAlso Not t.IsAbstract)
        Dim tool = CType(Activator.CreateInstance(toolType), iDeviceTool)
        tool.ConnectedFramework = New clsFramework
        Dim info = tool.Info
        Console.WriteLine("Plug-in " & info.Name & ", " & info.Variants.Length & " variants")
        Dim variantNr = If(args.Length > 1, CInt(args(1)), 0)
        Dim role = If(args.Length > 2, CInt(args(2)), e_UserRole.WS_Service)
        Dim lang = If(args.Length > 3 AndAlso args(3) = "en", clsDLLMLSupport.eLanguage.en, clsDLLMLSupport.eLanguage.Deutsch)
        Dim unit = If(args.Length > 4, "KCF".IndexOf(args(4)), e_Temp_Unit.Celsius)

        Dim startFile = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, Path.GetFileNameWithoutExtension(args(0)) & ".txt")
        Dim link As DeviceLink.clsDeviceLink = Nothing
        Dim dev As iDevice = Nothing
        Dim found As iDeviceTool.s_Variant = info.Variants(variantNr)
        If File.Exists(startFile) Then
            link = New DeviceLink.clsDeviceLink(startFile)
            dev = tool.GetNewDeviceByIdent(link.Ident, found)
        End If
        If dev Is Nothing Then dev = tool.GetNewDevice(variantNr)
        Console.WriteLine("Device " & found.Name & If(link Is Nothing, " offline", " online"))

        Dim project = Path.Combine(Path.GetTempPath, "DeviceHostProject")
        Directory.CreateDirectory(project)
        If link IsNot Nothing Then
            dev.ConnectedDataInterface = link
            dev.InterfaceTyp = link.GetInterfaceType
        End If
        dev.CurrentUserRole = role
        dev.TempAnz = New clsTempAnz With {.Unit = unit, .UnitText = {"K", "°C", "°F"}(unit)}
        dev.Identification.sProjectFolder = project
        dev.Identification.sDeviceKey = found.key
        dev.Identification.BeOnline = link IsNot Nothing

        Dim frm = tool.GetNewForm("1", dev)
        frm.Show()
        CType(frm, iSetLanguage).SetLanguage(lang)
        dev.SendMessage2Device(0, e_MessageId.OFFLINE_ONLINE_STATUS, 0, 0)
        dev.SendMessage2Device(0, e_MessageId.LOGIN_CHANGED, 0, e_Key_Typ.none)
        Application.Run(frm)
    End Sub
End Module
