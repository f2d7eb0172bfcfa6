Imports Microsoft.Win32

''' <summary>
''' All settings are values under HKCU\SOFTWARE\SE_Tools_100\CamMod (Eigenschaften.SEPfad). Each
''' accessor opens that key writable, reads or writes one value and closes it; GetOption writes
''' the defaults when the key or its settings are missing (the licence utility may have made the
''' key for the licence values alone).
''' </summary>
Module RegistryOptions
    Public Sub GetOption()
        Dim objRegistry As Microsoft.Win32.RegistryKey
        objRegistry = Registry.CurrentUser.OpenSubKey(Eigenschaften.SEPfad, True)
        If objRegistry Is Nothing OrElse objRegistry.GetValue("PosX") Is Nothing Then Call SetDefault()
        If Not objRegistry Is Nothing Then objRegistry.Close()
    End Sub

    Public Sub SetDefault()
        Dim objRegistry As Microsoft.Win32.RegistryKey
        objRegistry = Registry.CurrentUser.CreateSubKey(Eigenschaften.SEPfad)
        objRegistry.SetValue("PosX", "100")
        objRegistry.SetValue("PosY", "100")
        objRegistry.SetValue("Cal", "1")
        objRegistry.SetValue("Opacity", "100")
        objRegistry.SetValue("SaveAs", "1")
        objRegistry.SetValue("TopMostMDI", "False")
        objRegistry.SetValue("Ausgabeordner", "True")
        ' The output name's suffix; the licence's own value is Typ.
        objRegistry.SetValue("Dateityp", "0")
        objRegistry.SetValue("Dateikennung", "_CAM")
        ' The text "False" stands for no folder chosen (frmSaveAs.OpAusgabe).
        objRegistry.SetValue("AOPfad", "False")
        objRegistry.Close()
    End Sub

    Private Function Wert(ByVal Name As String) As String
        Dim objRegistry As Microsoft.Win32.RegistryKey
        objRegistry = Registry.CurrentUser.OpenSubKey(Eigenschaften.SEPfad, True)

        Wert = CStr(objRegistry.GetValue(Name))

        objRegistry.Close()
    End Function

    Private Sub SetWert(ByVal Name As String, ByVal Status As String)
        Dim objRegistry As Microsoft.Win32.RegistryKey
        objRegistry = Registry.CurrentUser.OpenSubKey(Eigenschaften.SEPfad, True)

        objRegistry.SetValue(Name, Status)

        objRegistry.Close()
    End Sub

    'Licence values, written by the licence utility for module 5
    Public Function GetSEGUID() As String
        GetSEGUID = Wert("GUID")
    End Function

    Public Function GetSETyp() As String
        GetSETyp = Wert("Typ")
    End Function

    Public Function GetSEUseVColor() As String
        GetSEUseVColor = Wert("UseVColor")
    End Function

    Public Function GetSEUseBColor() As String
        GetSEUseBColor = Wert("UseBColor")
    End Function

    'Position
    Public Function GetPosX() As Integer
        GetPosX = CInt(Wert("PosX"))
    End Function

    Public Sub SetPosX(ByVal Status As Integer)
        SetWert("PosX", CStr(Status))
    End Sub

    Public Function GetPosY() As Integer
        GetPosY = CInt(Wert("PosY"))
    End Function

    Public Sub SetPosY(ByVal Status As Integer)
        SetWert("PosY", CStr(Status))
    End Sub

    'Rechenoption 1 to 3
    Public Function GetCal() As Integer
        GetCal = CInt(Wert("Cal"))
    End Function

    Public Sub SetCal(ByVal Status As Integer)
        SetWert("Cal", CStr(Status))
    End Sub

    'Opacity in percent
    Public Function GetOpacity() As Integer
        GetOpacity = CInt(Wert("Opacity"))
    End Function

    Public Sub SetOpacity(ByVal Status As Integer)
        SetWert("Opacity", CStr(Status))
    End Sub

    'Save format 1 to 5
    Public Function GetSaveAs() As Integer
        GetSaveAs = CInt(Wert("SaveAs"))
    End Function

    Public Sub SetSaveAs(ByVal Status As Integer)
        SetWert("SaveAs", CStr(Status))
    End Sub

    Public Function GetTopMostMDI() As Boolean
        GetTopMostMDI = CBool(Wert("TopMostMDI"))
    End Function

    Public Sub SetTopMostMDI(ByVal Status As Boolean)
        SetWert("TopMostMDI", CStr(Status))
    End Sub

    'Output folder is the input folder
    Public Function GetAusgabeordner() As Boolean
        GetAusgabeordner = CBool(Wert("Ausgabeordner"))
    End Function

    Public Sub SetAusgabeordner(ByVal Status As Boolean)
        SetWert("Ausgabeordner", CStr(Status))
    End Sub

    'Output name's suffix 0 to 4
    Public Function GetTyp() As Integer
        GetTyp = CInt(Wert("Dateityp"))
    End Function

    Public Sub SetTyp(ByVal Status As Integer)
        SetWert("Dateityp", CStr(Status))
    End Sub

    Public Function GetDateikennung() As String
        GetDateikennung = Wert("Dateikennung")
    End Function

    Public Sub SetDateikennung(ByVal Status As String)
        SetWert("Dateikennung", Status)
    End Sub

    'Chosen output folder
    Public Function GetAOPfad() As String
        GetAOPfad = Wert("AOPfad")
    End Function

    Public Sub SetAOPfad(ByVal Status As String)
        SetWert("AOPfad", Status)
    End Sub
End Module
