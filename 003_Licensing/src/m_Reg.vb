Imports Microsoft.Win32

''' <summary>
''' Each tool's licence values under HKCU\SOFTWARE\SE_Tools_100\<tool>, where the tool reads them.
''' </summary>
Module m_Reg
    ''' <summary>
    ''' Tool is appended to the base path as it stands, so it must be empty or start with a
    ''' backslash; for example "\CamMod" gives SOFTWARE\SE_Tools_100\CamMod.
    ''' </summary>
    Private Sub SetWert(ByVal Tool As String, ByVal Name As String, ByVal Status As String)
        Dim objRegistry As Microsoft.Win32.RegistryKey
        ' CreateSubKey opens the key writable, or creates it when it is missing.
        objRegistry = Registry.CurrentUser.CreateSubKey("SOFTWARE\SE_Tools_100" & Tool)

        objRegistry.SetValue(Name, Status)

        ' Each call opens, writes and closes the key on its own, so the setters can be called in
        ' any order.
        objRegistry.Close()
    End Sub

    Public Sub SetButtonIDs(ByVal Status As String)
        ' An empty Tool writes ButtonIDs into the shared base key instead of into a tool's subkey.
        SetWert("", "ButtonIDs", Status)
    End Sub

    'Bemassungseditor
    Public Sub SetGuid_1(ByVal Status As String)
        ' The number suffix picks the tool key, and each tool gets the same four values: GUID,
        ' Typ, UseVColor and UseBColor.
        SetWert("\Bemassungseditor", "GUID", Status)
    End Sub
    Public Sub SetTyp_1(ByVal Status As String)
        SetWert("\Bemassungseditor", "Typ", Status)
    End Sub
    Public Sub SetUseVColor_1(ByVal Status As String)
        SetWert("\Bemassungseditor", "UseVColor", Status)
    End Sub
    Public Sub SetUseBColor_1(ByVal Status As String)
        SetWert("\Bemassungseditor", "UseBColor", Status)
    End Sub

    'Allgemeintoleranz
    Public Sub SetGuid_2(ByVal Status As String)
        ' These are the same four values as above, under the Allgemeintoleranz key.
        SetWert("\Allgemeintoleranz", "GUID", Status)
    End Sub
    Public Sub SetTyp_2(ByVal Status As String)
        SetWert("\Allgemeintoleranz", "Typ", Status)
    End Sub
    Public Sub SetUseVColor_2(ByVal Status As String)
        SetWert("\Allgemeintoleranz", "UseVColor", Status)
    End Sub
    Public Sub SetUseBColor_2(ByVal Status As String)
        SetWert("\Allgemeintoleranz", "UseBColor", Status)
    End Sub

    'Passmasstoleranz
    Public Sub SetGuid_3(ByVal Status As String)
        SetWert("\Passmasstoleranz", "GUID", Status)
    End Sub
    Public Sub SetTyp_3(ByVal Status As String)
        SetWert("\Passmasstoleranz", "Typ", Status)
    End Sub
    Public Sub SetUseVColor_3(ByVal Status As String)
        SetWert("\Passmasstoleranz", "UseVColor", Status)
    End Sub
    Public Sub SetUseBColor_3(ByVal Status As String)
        SetWert("\Passmasstoleranz", "UseBColor", Status)
    End Sub

    'PasTab
    Public Sub SetGuid_4(ByVal Status As String)
        SetWert("\PasTab", "GUID", Status)
    End Sub
    Public Sub SetTyp_4(ByVal Status As String)
        SetWert("\PasTab", "Typ", Status)
    End Sub
    Public Sub SetUseVColor_4(ByVal Status As String)
        SetWert("\PasTab", "UseVColor", Status)
    End Sub
    Public Sub SetUseBColor_4(ByVal Status As String)
        SetWert("\PasTab", "UseBColor", Status)
    End Sub

    'CamMod
    Public Sub SetGuid_5(ByVal Status As String)
        ' CamMod reads these four through GetSEGUID, GetSETyp, GetSEUseVColor and GetSEUseBColor;
        ' if this call creates the key first, CamMod's GetOption finds no PosX and adds its
        ' defaults next to them.
        SetWert("\CamMod", "GUID", Status)
    End Sub
    Public Sub SetTyp_5(ByVal Status As String)
        ' CamMod keeps its output suffix under Dateityp, so this Typ does not overwrite it.
        SetWert("\CamMod", "Typ", Status)
    End Sub
    Public Sub SetUseVColor_5(ByVal Status As String)
        SetWert("\CamMod", "UseVColor", Status)
    End Sub
    Public Sub SetUseBColor_5(ByVal Status As String)
        SetWert("\CamMod", "UseBColor", Status)
    End Sub

    'Werkstoffmanager
    Public Sub SetGuid_6(ByVal Status As String)
        ' The last block follows the same pattern, with suffix 6 and the Werkstoffmanager key.
        SetWert("\Werkstoffmanager", "GUID", Status)
    End Sub
    Public Sub SetTyp_6(ByVal Status As String)
        SetWert("\Werkstoffmanager", "Typ", Status)
    End Sub
    Public Sub SetUseVColor_6(ByVal Status As String)
        SetWert("\Werkstoffmanager", "UseVColor", Status)
    End Sub
    Public Sub SetUseBColor_6(ByVal Status As String)
        SetWert("\Werkstoffmanager", "UseBColor", Status)
    End Sub
End Module
