' Holds constants for titles, version and a registry key path, plus public fields for file names,
' a ListView and integer indexes that any code in the program can read or set; each field starts
' as Nothing or zero.
Imports System.Windows.Forms
Imports Microsoft.Win32
Module Eigenschaften
    Public Const Title As String = "CAM - Modeller"
    Public Const Company As String = "Northwind Engineering Ltd."
    Public Const Product As String = "CAM - Modeller for Solid Edge"
    Public Const TitelfrmMain As String = "CAM Modeller / Einheit [mm]"
    Public Const AssemblyVersion As String = "100.2.2.0"
    Public Const SEVersion As String = "100"

    Public Const SEPfad_1 As String = "SE_Tools_100\CamMod"
    ''' <summary>
    ''' Same subpath as SEPfad_1 with "SOFTWARE\" in front, the form of a registry subkey under a
    ''' hive.
    ''' </summary>
    Public Const SEPfad As String = "SOFTWARE\SE_Tools_100\CamMod"

    Public Pfad As String

    Public FileName As String
    Public FileNameNew As String
    Public TempName As String
    Public OldFile As String

    Public DimView As ListView

    Public logPix As Integer

    Public ListViewIndex As Integer

End Module
