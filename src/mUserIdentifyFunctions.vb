Module mUserIdentifyFunctions
    ''' <summary>
    ''' A missing or blank stored value is replaced by a new GUID and saved, so the ID stays the
    ''' same per Windows user across runs.
    ''' </summary>
    Public Function BuildUserID() As String
        ' 1000-Begin: Create a Installaion ID
        Dim installId As String = RegistryLesen("HKCU\Software\SWXHelper\General\InstallationID")
        If String.IsNullOrWhiteSpace(installId) Then
            installId = Guid.NewGuid().ToString("D")
            RegistrySchreiben("HKCU\Software\SWXHelper\General\InstallationID", installId, "REG_SZ")
        End If
        ' 1000-End: Create a Installaion ID
        Return installId
    End Function

    Public Function GetMyLocalIP() As String
        Dim strComputer As String = "." ' localhost.
        Dim objWMI As Object
        Dim colItems As Object
        Dim objItem As Object
        Dim strResult As String = ""

        ' Late-bound WMI call; "." targets the local machine.
        objWMI = GetObject("winmgmts:\\" & strComputer & "\root\cimv2") '// with localhost
        colItems = objWMI.ExecQuery("SELECT IPAddress FROM Win32_NetworkAdapterConfiguration WHERE IPEnabled = True") 'get valid IP addresses only

        ' Only the first IP-enabled adapter is read; if it has no address, an empty string is
        ' returned and no other adapter is checked.
        For Each objItem In colItems 'each network adapter
            If IsNothing(objItem.IPAddress) Then
                Exit For
            End If
            strResult = Trim(objItem.IPAddress(0))
            Exit For
        Next

        Return strResult
    End Function

    Public Function GetMyMACAddress() As String
        Dim strComputer As String = "." ' localhost.
        Dim objWMI As Object
        Dim colItems As Object
        Dim objItem As Object
        Dim strResult As String = ""

        objWMI = GetObject("winmgmts:\\" & strComputer & "\root\cimv2") '// with localhost
        colItems = objWMI.ExecQuery("SELECT * FROM Win32_NetworkAdapterConfiguration WHERE IPEnabled = True")    'get MAC address only for network adapters with IP address


        ' Returns the MAC of the first IP-enabled adapter, or an empty string when the query finds
        ' none.
        For Each objItem In colItems 'each network adapter
            If IsNothing(objItem.IPAddress) Then Exit For
            strResult = objItem.MACAddress

            Exit For
        Next

        Return strResult

    End Function

End Module
