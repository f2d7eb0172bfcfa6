' Keeps the tool's settings as named values under HKEY_CURRENT_USER\SOFTWARE\SE_Tools_100\PasTab,
' with a getter for each name and a setter for most of them. Each accessor opens the key writable,
' reads or writes one value and closes it again, so no handle is held between calls and each
' change is stored at once. None of the accessors tests for a missing key, so GetOption has to run
' before any other member; it calls SetDefault when the key or its T1 marker is absent. Strings
' are stored as text values, while the Integer setters store DWORDs that the CInt getters read
' just as well.
Imports SolidEdgeFramework
Imports SolidEdgeFrameworkSupport
Imports SolidEdgeDraft
Imports SolidEdgeConstants
Imports UltimateMenus
Imports System.Runtime.InteropServices
Imports Microsoft.Win32


''' <summary>
''' Everything here is Public in a Module, so callers use the names without a Reg prefix, as
''' TextFeldWidth does with GetSchriftart, GetSchriftgrad and SetHöhe.
''' </summary>
Module Reg
    ''' <summary>
    ''' Writes defaults when the key or its settings are missing; the licence utility may have made
    ''' the key for the licence values alone.
    ''' </summary>
    Public Sub GetOption()
        Dim objRegistry As Microsoft.Win32.RegistryKey
        ' OpenSubKey gives Nothing instead of raising when the key is absent, and the test below
        ' depends on that.
        objRegistry = Registry.CurrentUser.OpenSubKey("SOFTWARE\SE_Tools_100\PasTab", True)
        ' OrElse stops GetValue from running on a Nothing key. T1 alone serves as the marker: once
        ' it exists, no other missing value is filled in, and every stored setting is kept.
        If objRegistry Is Nothing OrElse objRegistry.GetValue("T1") Is Nothing Then Call SetDefault()
        ' This handle stays open while SetDefault writes through handles of its own, and it is
        ' closed only when one was obtained.
        If Not objRegistry Is Nothing Then objRegistry.Close()
    End Sub

    ''' <summary>
    ''' Overwrites every default. Decimal settings are stored as text with a comma separator; their
    ''' readers take the comma or the point under any culture.
    ''' </summary>
    Public Sub SetDefault()
        Dim objRegistry As Microsoft.Win32.RegistryKey
        ' HKEY_CURRENT_USER\SOFTWARE must open writable for CreateSubKey to work, and the result
        ' is used without a Nothing test.
        objRegistry = Registry.CurrentUser.OpenSubKey("SOFTWARE", True)
        ' CreateSubKey also creates SE_Tools_100 if it is absent. Its returned key is closed at
        ' once, and the key is opened again below for writing.
        Call objRegistry.CreateSubKey("SE_Tools_100\PasTab").Close()
        objRegistry.Close()

        ' Reopened because the handle above is already closed; every value below is written as a
        ' string, even the whole numbers and the flags.
        objRegistry = Registry.CurrentUser.OpenSubKey("SOFTWARE\SE_Tools_100\PasTab", True)
        ' T1 must stay in this list, since GetOption takes its absence as the sign that defaults
        ' are needed.
        objRegistry.SetValue("T1", "0,005")
        objRegistry.SetValue("T2", "0,005")
        objRegistry.SetValue("T3", "0,005")
        objRegistry.SetValue("T4", "0,005")
        objRegistry.SetValue("T5", "0,005")
        objRegistry.SetValue("T6", "0,005")
        objRegistry.SetValue("Schriftart", "Solid Edge ISO")
        ' Under a culture whose decimal separator is a point, the first parse of "0,0035" in
        ' TextFeldWidth fails and the retry with "0.0035" gives 0.0035; under a comma culture the
        ' first parse already succeeds.
        objRegistry.SetValue("Schriftgrad", "0,0035")
        objRegistry.SetValue("Schriftfarbe", "BLACK")
        ' TextFeldWidth replaces Höhe with each measured text height, so this default lasts only
        ' until the first measurement.
        objRegistry.SetValue("Höhe", "0,00573")
        objRegistry.SetValue("Linienbreite", "0,00025")
        objRegistry.SetValue("Linienfarbe", "BLACK")
        ' B1 to B5 are kept as text, and their getters return the strings unchanged, so "20" comes
        ' back as "20", not as a number.
        objRegistry.SetValue("B1", "20")
        objRegistry.SetValue("B2", "20")
        objRegistry.SetValue("B3", "21")
        objRegistry.SetValue("B4", "21")
        objRegistry.SetValue("B5", "21")
        ' GE and GNL hold the text False; GetGE and GetGNL return a String, not a Boolean.
        objRegistry.SetValue("GE", "False")
        objRegistry.SetValue("GNL", "False")
        ' GetPosX and GetPosY read these through CInt, so the text "100" comes back as 100; once
        ' SetPosX or SetPosY has run, the stored value is a DWORD instead.
        objRegistry.SetValue("FrmX", "100")
        objRegistry.SetValue("FrmY", "100")
        ' Filter, Form and SelectPos follow the same pattern: text here, a DWORD after their
        ' Integer setters, and CInt in their getters accepts both.
        objRegistry.SetValue("Filter", "1")
        objRegistry.SetValue("Form", "0")
        objRegistry.SetValue("SelectPos", "2")
        objRegistry.Close()
    End Sub

    'GUID
    Public Function GetGUID() As String
        Dim objRegistry As Microsoft.Win32.RegistryKey
        ' GUID, UseBColor, UseVColor and Typ get no default from SetDefault and have no setter
        ' here; a missing value comes back from CStr as Nothing.
        objRegistry = Registry.CurrentUser.OpenSubKey("SOFTWARE\SE_Tools_100\PasTab", True)

        GetGUID = CStr(objRegistry.GetValue("GUID"))

        objRegistry.Close()
    End Function

    'UseBColor
    Public Function GetUseBColor() As String
        Dim objRegistry As Microsoft.Win32.RegistryKey
        objRegistry = Registry.CurrentUser.OpenSubKey("SOFTWARE\SE_Tools_100\PasTab", True)

        ' As with GetGUID, the value is returned exactly as some other writer stored it.
        GetUseBColor = CStr(objRegistry.GetValue("UseBColor"))

        objRegistry.Close()
    End Function

    'UseVColor
    Public Function GetUseVColor() As String
        Dim objRegistry As Microsoft.Win32.RegistryKey
        objRegistry = Registry.CurrentUser.OpenSubKey("SOFTWARE\SE_Tools_100\PasTab", True)

        GetUseVColor = CStr(objRegistry.GetValue("UseVColor"))

        objRegistry.Close()
    End Function

    'Typ
    Public Function GetTyp() As String
        Dim objRegistry As Microsoft.Win32.RegistryKey
        objRegistry = Registry.CurrentUser.OpenSubKey("SOFTWARE\SE_Tools_100\PasTab", True)

        GetTyp = CStr(objRegistry.GetValue("Typ"))

        objRegistry.Close()
    End Function

    'Höhe
   Public Sub SetHöhe(ByVal Status As String)
        Dim objRegistry As Microsoft.Win32.RegistryKey
        objRegistry = Registry.CurrentUser.OpenSubKey("SOFTWARE\SE_Tools_100\PasTab", True)

        ' TextFeldWidth passes CStr of a Double, which follows the current culture, so the stored
        ' text may use a point or a comma.
        objRegistry.SetValue("Höhe", Status)

        objRegistry.Close()
    End Sub

    Public Function GetHöhe() As String
        Dim objRegistry As Microsoft.Win32.RegistryKey
        objRegistry = Registry.CurrentUser.OpenSubKey("SOFTWARE\SE_Tools_100\PasTab", True)

        ' Returns the stored text unconverted; a reader has to accept both separators, as the
        ' Schriftgrad parse in TextFeldWidth does.
        GetHöhe = CStr(objRegistry.GetValue("Höhe"))

        objRegistry.Close()
    End Function

    'Schriftfarbe
    Public Sub SetSchriftfarbe(ByVal Status As String)
        Dim objRegistry As Microsoft.Win32.RegistryKey
        objRegistry = Registry.CurrentUser.OpenSubKey("SOFTWARE\SE_Tools_100\PasTab", True)

        ' Writes the same value that GetSchriftfarbe reads further down; SetDefault's value is
        ' BLACK.
        objRegistry.SetValue("Schriftfarbe", Status)

        objRegistry.Close()
    End Sub

    'Schriftart
    Public Function GetSchriftart() As String
        Dim objRegistry As Microsoft.Win32.RegistryKey
        objRegistry = Registry.CurrentUser.OpenSubKey("SOFTWARE\SE_Tools_100\PasTab", True)

        ' TextFeldWidth assigns this string directly as the font of its measuring text box.
        GetSchriftart = CStr(objRegistry.GetValue("Schriftart"))

        objRegistry.Close()
    End Function

    'Linienbreite
    Public Sub SetLinienbreite(ByVal Status As String)
        Dim objRegistry As Microsoft.Win32.RegistryKey
        objRegistry = Registry.CurrentUser.OpenSubKey("SOFTWARE\SE_Tools_100\PasTab", True)

        ' Like the other decimal settings, the width is stored as text with whatever separator the
        ' caller used.
        objRegistry.SetValue("Linienbreite", Status)

        objRegistry.Close()
    End Sub

    Public Function GetLinienbreite() As String
        Dim objRegistry As Microsoft.Win32.RegistryKey
        objRegistry = Registry.CurrentUser.OpenSubKey("SOFTWARE\SE_Tools_100\PasTab", True)

        GetLinienbreite = CStr(objRegistry.GetValue("Linienbreite"))

        objRegistry.Close()
    End Function

    'SelectPos
    Public Sub SetSelectPos(ByVal Status As Integer)
        Dim objRegistry As Microsoft.Win32.RegistryKey
        objRegistry = Registry.CurrentUser.OpenSubKey("SOFTWARE\SE_Tools_100\PasTab", True)

        ' Passing an Integer makes SetValue store a DWORD, which replaces the string SetDefault
        ' wrote under the same name.
        objRegistry.SetValue("SelectPos", Status)

        objRegistry.Close()
    End Sub

    Public Function GetSelectPos() As Integer
        Dim objRegistry As Microsoft.Win32.RegistryKey
        objRegistry = Registry.CurrentUser.OpenSubKey("SOFTWARE\SE_Tools_100\PasTab", True)

        ' CInt turns a DWORD or numeric text into an Integer, gives 0 when the value is missing,
        ' and raises InvalidCastException for other text.
        GetSelectPos = CInt(objRegistry.GetValue("SelectPos"))

        objRegistry.Close()
    End Function

    'Form
    Public Sub SetForm(ByVal Status As Integer)
        Dim objRegistry As Microsoft.Win32.RegistryKey
        objRegistry = Registry.CurrentUser.OpenSubKey("SOFTWARE\SE_Tools_100\PasTab", True)

        objRegistry.SetValue("Form", Status)

        objRegistry.Close()
    End Sub

    Public Function GetForm() As Integer
        Dim objRegistry As Microsoft.Win32.RegistryKey
        objRegistry = Registry.CurrentUser.OpenSubKey("SOFTWARE\SE_Tools_100\PasTab", True)

        GetForm = CInt(objRegistry.GetValue("Form"))

        objRegistry.Close()
    End Function

    'Filter
    Public Sub SetFilter(ByVal Status As Integer)
        Dim objRegistry As Microsoft.Win32.RegistryKey
        objRegistry = Registry.CurrentUser.OpenSubKey("SOFTWARE\SE_Tools_100\PasTab", True)

        objRegistry.SetValue("Filter", Status)

        objRegistry.Close()
    End Sub

    Public Function GetFilter() As Integer
        Dim objRegistry As Microsoft.Win32.RegistryKey
        objRegistry = Registry.CurrentUser.OpenSubKey("SOFTWARE\SE_Tools_100\PasTab", True)

        GetFilter = CInt(objRegistry.GetValue("Filter"))

        objRegistry.Close()
    End Function

    'Setup' PositionY
    Public Sub SetPosY(ByVal Status As Integer)
        Dim objRegistry As Microsoft.Win32.RegistryKey
        objRegistry = Registry.CurrentUser.OpenSubKey("SOFTWARE\SE_Tools_100\PasTab", True)

        ' The name FrmY must match the one SetDefault writes and GetPosY reads; a different name
        ' here would leave the read position at its default.
        objRegistry.SetValue("FrmY", Status)

        objRegistry.Close()
    End Sub

    Public Function GetPosY() As Integer
        Dim objRegistry As Microsoft.Win32.RegistryKey
        objRegistry = Registry.CurrentUser.OpenSubKey("SOFTWARE\SE_Tools_100\PasTab", True)

        GetPosY = CInt(objRegistry.GetValue("FrmY"))

        objRegistry.Close()
    End Function

    'Setup' PositionX
    Public Sub SetPosX(ByVal Status As Integer)
        Dim objRegistry As Microsoft.Win32.RegistryKey
        objRegistry = Registry.CurrentUser.OpenSubKey("SOFTWARE\SE_Tools_100\PasTab", True)

        objRegistry.SetValue("FrmX", Status)

        objRegistry.Close()
    End Sub

    Public Function GetPosX() As Integer
        Dim objRegistry As Microsoft.Win32.RegistryKey
        objRegistry = Registry.CurrentUser.OpenSubKey("SOFTWARE\SE_Tools_100\PasTab", True)

        GetPosX = CInt(objRegistry.GetValue("FrmX"))

        objRegistry.Close()
    End Function

    'GNL
    Public Function GetGNL() As String
        Dim objRegistry As Microsoft.Win32.RegistryKey
        objRegistry = Registry.CurrentUser.OpenSubKey("SOFTWARE\SE_Tools_100\PasTab", True)

        ' Returns the text as stored, for example False after SetDefault; SetGNL accepts any
        ' string, so no check keeps it to True or False.
        GetGNL = CStr(objRegistry.GetValue("GNL"))

        objRegistry.Close()
    End Function

    Public Sub SetGNL(ByVal Status As String)
        Dim objRegistry As Microsoft.Win32.RegistryKey
        objRegistry = Registry.CurrentUser.OpenSubKey("SOFTWARE\SE_Tools_100\PasTab", True)

        objRegistry.SetValue("GNL", Status)

        objRegistry.Close()
    End Sub

    'GE
    Public Function GetGE() As String
        Dim objRegistry As Microsoft.Win32.RegistryKey
        objRegistry = Registry.CurrentUser.OpenSubKey("SOFTWARE\SE_Tools_100\PasTab", True)

        GetGE = CStr(objRegistry.GetValue("GE"))

        objRegistry.Close()
    End Function

    Public Sub SetGE(ByVal Status As String)
        Dim objRegistry As Microsoft.Win32.RegistryKey
        objRegistry = Registry.CurrentUser.OpenSubKey("SOFTWARE\SE_Tools_100\PasTab", True)

        objRegistry.SetValue("GE", Status)

        objRegistry.Close()
    End Sub

    'B1
    Public Function GetB1() As String
        Dim objRegistry As Microsoft.Win32.RegistryKey
        objRegistry = Registry.CurrentUser.OpenSubKey("SOFTWARE\SE_Tools_100\PasTab", True)

        ' Reads the default 20 as the string "20"; B3 to B5 start at "21".
        GetB1 = CStr(objRegistry.GetValue("B1"))

        objRegistry.Close()
    End Function

    Public Sub SetB1(ByVal Status As String)
        Dim objRegistry As Microsoft.Win32.RegistryKey
        objRegistry = Registry.CurrentUser.OpenSubKey("SOFTWARE\SE_Tools_100\PasTab", True)

        ' Writes Status verbatim, so the caller's formatting is exactly what GetB1 later returns.
        objRegistry.SetValue("B1", Status)

        objRegistry.Close()
    End Sub

    'B2
     Public Function GetB2() As String
        Dim objRegistry As Microsoft.Win32.RegistryKey
        objRegistry = Registry.CurrentUser.OpenSubKey("SOFTWARE\SE_Tools_100\PasTab", True)

        GetB2 = CStr(objRegistry.GetValue("B2"))

        objRegistry.Close()
    End Function

     Public Sub SetB2(ByVal Status As String)
        Dim objRegistry As Microsoft.Win32.RegistryKey
        objRegistry = Registry.CurrentUser.OpenSubKey("SOFTWARE\SE_Tools_100\PasTab", True)

        objRegistry.SetValue("B2", Status)

        objRegistry.Close()
    End Sub

    'B3
    Public Function GetB3() As String
        Dim objRegistry As Microsoft.Win32.RegistryKey
        objRegistry = Registry.CurrentUser.OpenSubKey("SOFTWARE\SE_Tools_100\PasTab", True)

        GetB3 = CStr(objRegistry.GetValue("B3"))

        objRegistry.Close()
    End Function

    Public Sub SetB3(ByVal Status As String)
        Dim objRegistry As Microsoft.Win32.RegistryKey
        objRegistry = Registry.CurrentUser.OpenSubKey("SOFTWARE\SE_Tools_100\PasTab", True)

        objRegistry.SetValue("B3", Status)

        objRegistry.Close()
    End Sub

    'B4
    Public Function GetB4() As String
        Dim objRegistry As Microsoft.Win32.RegistryKey
        objRegistry = Registry.CurrentUser.OpenSubKey("SOFTWARE\SE_Tools_100\PasTab", True)

        GetB4 = CStr(objRegistry.GetValue("B4"))

        objRegistry.Close()
    End Function

    Public Sub SetB4(ByVal Status As String)
        Dim objRegistry As Microsoft.Win32.RegistryKey
        objRegistry = Registry.CurrentUser.OpenSubKey("SOFTWARE\SE_Tools_100\PasTab", True)

        objRegistry.SetValue("B4", Status)

        objRegistry.Close()
    End Sub

    'B5
    Public Function GetB5() As String
        Dim objRegistry As Microsoft.Win32.RegistryKey
        objRegistry = Registry.CurrentUser.OpenSubKey("SOFTWARE\SE_Tools_100\PasTab", True)

        GetB5 = CStr(objRegistry.GetValue("B5"))

        objRegistry.Close()
    End Function

    Public Sub SetB5(ByVal Status As String)
        Dim objRegistry As Microsoft.Win32.RegistryKey
        objRegistry = Registry.CurrentUser.OpenSubKey("SOFTWARE\SE_Tools_100\PasTab", True)

        objRegistry.SetValue("B5", Status)

        objRegistry.Close()
    End Sub

    'Linienfarbe
    Public Function GetLinienfarbe() As String
        Dim objRegistry As Microsoft.Win32.RegistryKey
        objRegistry = Registry.CurrentUser.OpenSubKey("SOFTWARE\SE_Tools_100\PasTab", True)

        GetLinienfarbe = CStr(objRegistry.GetValue("Linienfarbe"))

        objRegistry.Close()
    End Function

    Public Sub SetLinienfarbe(ByVal Status As String)
        Dim objRegistry As Microsoft.Win32.RegistryKey
        objRegistry = Registry.CurrentUser.OpenSubKey("SOFTWARE\SE_Tools_100\PasTab", True)

        objRegistry.SetValue("Linienfarbe", Status)

        objRegistry.Close()
    End Sub

    'Schriftfarbe
    Public Function GetSchriftfarbe() As String
        Dim objRegistry As Microsoft.Win32.RegistryKey
        objRegistry = Registry.CurrentUser.OpenSubKey("SOFTWARE\SE_Tools_100\PasTab", True)

        GetSchriftfarbe = CStr(objRegistry.GetValue("Schriftfarbe"))

        objRegistry.Close()
    End Function

    Public Sub SetSchriftart(ByVal Status As String)
        Dim objRegistry As Microsoft.Win32.RegistryKey
        objRegistry = Registry.CurrentUser.OpenSubKey("SOFTWARE\SE_Tools_100\PasTab", True)

        objRegistry.SetValue("Schriftart", Status)

        objRegistry.Close()
    End Sub

    'Schriftgrad
    Public Function GetSchriftgrad() As String
        Dim objRegistry As Microsoft.Win32.RegistryKey
        objRegistry = Registry.CurrentUser.OpenSubKey("SOFTWARE\SE_Tools_100\PasTab", True)

        ' TextFeldWidth parses this value as the text size of its measuring box.
        GetSchriftgrad = CStr(objRegistry.GetValue("Schriftgrad"))

        objRegistry.Close()
    End Function

    Public Sub SetSchriftgrad(ByVal Status As String)
        Dim objRegistry As Microsoft.Win32.RegistryKey
        objRegistry = Registry.CurrentUser.OpenSubKey("SOFTWARE\SE_Tools_100\PasTab", True)

        objRegistry.SetValue("Schriftgrad", Status)

        objRegistry.Close()
    End Sub

    'Toleranzen
    Public Function GetT1() As String
        Dim objRegistry As Microsoft.Win32.RegistryKey
        objRegistry = Registry.CurrentUser.OpenSubKey("SOFTWARE\SE_Tools_100\PasTab", True)

        ' The T values are returned as stored, with the comma of SetDefault's "0,005" unless a
        ' setter wrote another form.
        GetT1 = CStr(objRegistry.GetValue("T1"))

        objRegistry.Close()
    End Function

    Public Function GetT2() As String
        Dim objRegistry As Microsoft.Win32.RegistryKey
        objRegistry = Registry.CurrentUser.OpenSubKey("SOFTWARE\SE_Tools_100\PasTab", True)

        GetT2 = CStr(objRegistry.GetValue("T2"))

        objRegistry.Close()
    End Function

    Public Function GetT3() As String
        Dim objRegistry As Microsoft.Win32.RegistryKey
        objRegistry = Registry.CurrentUser.OpenSubKey("SOFTWARE\SE_Tools_100\PasTab", True)

        GetT3 = CStr(objRegistry.GetValue("T3"))

        objRegistry.Close()
    End Function

    Public Function GetT4() As String
        Dim objRegistry As Microsoft.Win32.RegistryKey
        objRegistry = Registry.CurrentUser.OpenSubKey("SOFTWARE\SE_Tools_100\PasTab", True)

        GetT4 = CStr(objRegistry.GetValue("T4"))

        objRegistry.Close()
    End Function

    Public Function GetT5() As String
        Dim objRegistry As Microsoft.Win32.RegistryKey
        objRegistry = Registry.CurrentUser.OpenSubKey("SOFTWARE\SE_Tools_100\PasTab", True)

        GetT5 = CStr(objRegistry.GetValue("T5"))

        objRegistry.Close()
    End Function

    Public Function GetT6() As String
        Dim objRegistry As Microsoft.Win32.RegistryKey
        objRegistry = Registry.CurrentUser.OpenSubKey("SOFTWARE\SE_Tools_100\PasTab", True)

        GetT6 = CStr(objRegistry.GetValue("T6"))

        objRegistry.Close()
    End Function

    'Set
    Public Sub SetT1(ByVal Status As String)
        Dim objRegistry As Microsoft.Win32.RegistryKey
        objRegistry = Registry.CurrentUser.OpenSubKey("SOFTWARE\SE_Tools_100\PasTab", True)

        ' Any write of T1 also marks the key as set up, so GetOption will not restore defaults
        ' while T1 exists.
        objRegistry.SetValue("T1", Status)

        objRegistry.Close()
    End Sub

    Public Sub SetT2(ByVal Status As String)
        Dim objRegistry As Microsoft.Win32.RegistryKey
        objRegistry = Registry.CurrentUser.OpenSubKey("SOFTWARE\SE_Tools_100\PasTab", True)

        objRegistry.SetValue("T2", Status)

        objRegistry.Close()
    End Sub

    Public Sub SetT3(ByVal Status As String)
        Dim objRegistry As Microsoft.Win32.RegistryKey
        objRegistry = Registry.CurrentUser.OpenSubKey("SOFTWARE\SE_Tools_100\PasTab", True)

        objRegistry.SetValue("T3", Status)

        objRegistry.Close()
    End Sub

    Public Sub SetT4(ByVal Status As String)
        Dim objRegistry As Microsoft.Win32.RegistryKey
        objRegistry = Registry.CurrentUser.OpenSubKey("SOFTWARE\SE_Tools_100\PasTab", True)

        objRegistry.SetValue("T4", Status)

        objRegistry.Close()
    End Sub

    Public Sub SetT5(ByVal Status As String)
        Dim objRegistry As Microsoft.Win32.RegistryKey
        objRegistry = Registry.CurrentUser.OpenSubKey("SOFTWARE\SE_Tools_100\PasTab", True)

        objRegistry.SetValue("T5", Status)

        objRegistry.Close()
    End Sub

    Public Sub SetT6(ByVal Status As String)
        Dim objRegistry As Microsoft.Win32.RegistryKey
        objRegistry = Registry.CurrentUser.OpenSubKey("SOFTWARE\SE_Tools_100\PasTab", True)

        ' As with every setter here, only this one value is overwritten and the others stay as
        ' they are.
        objRegistry.SetValue("T6", Status)

        objRegistry.Close()
    End Sub

End Module
