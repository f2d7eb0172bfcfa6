Imports Microsoft.Win32

''' <summary>
''' The add-in's licence values under HKCU\SOFTWARE\SE_Tools_100\AddIn.
''' </summary>
Module m_AddIn
    ''' <summary>
    ''' This path is relative to HKCU, and both SetDefault and SetWert open this same key.
    ''' </summary>
    Private Const AddInPfad As String = "SOFTWARE\SE_Tools_100\AddIn"

    ''' <summary>
    ''' Creates the key with its default values when it is missing.
    ''' </summary>
    Public Sub SetDefault()
        Dim objRegistry As Microsoft.Win32.RegistryKey
        ' The key is first opened writable, so a key that already exists is left unchanged with
        ' whatever values it holds.
        objRegistry = Registry.CurrentUser.OpenSubKey(AddInPfad, True)
        If objRegistry Is Nothing Then
            ' A key is created and filled only when it is missing; objRegistry is set in both
            ' branches, so the Close below always has a key.
            objRegistry = Registry.CurrentUser.CreateSubKey(AddInPfad)
            objRegistry.SetValue("AddIn", "{0}")
            objRegistry.SetValue("AddInArt", "")
            objRegistry.SetValue("AddInG", "")
            objRegistry.SetValue("AddInV", "")
            objRegistry.SetValue("AddInB", "")
        End If
        objRegistry.Close()
    End Sub

    Private Sub SetWert(ByVal Name As String, ByVal Status As String)
        Dim objRegistry As Microsoft.Win32.RegistryKey
        ' CreateSubKey opens the key or creates it, so the setters work even if SetDefault never
        ' ran; each call overwrites one value and closes the key again.
        objRegistry = Registry.CurrentUser.CreateSubKey(AddInPfad)

        objRegistry.SetValue(Name, Status)

        objRegistry.Close()
    End Sub

    Public Sub SetAddIn(ByVal Status As String)
        SetWert("AddIn", Status)
    End Sub

    Public Sub SetAddInArt(ByVal Status As String)
        SetWert("AddInArt", Status)
    End Sub

    Public Sub SetAddInG(ByVal Status As String)
        SetWert("AddInG", Status)
    End Sub

    Public Sub SetAddInV(ByVal Status As String)
        SetWert("AddInV", Status)
    End Sub

    Public Sub SetAddInB(ByVal Status As String)
        SetWert("AddInB", Status)
    End Sub
End Module
