Imports Microsoft.Win32

' The licence utility behind its decryption: txtKey holds the decrypted CRLF text.
' Only modules outside this tree are licensed here, so no tool of this tree gets a key.
Public Class LicensingTests
    Private Shared Function Wert(ByVal Tool As String, ByVal Name As String) As String
        ' Reads a value under the current user's SOFTWARE\SE_Tools_100 key, with Tool naming a
        ' subkey such as "\CamMod"; an empty Tool reads the key itself.
        Return CStr(Registry.CurrentUser.OpenSubKey("SOFTWARE\SE_Tools_100" & Tool).GetValue(Name))
    End Function

    Private Shared Function Lizenz(ByVal Art As String, ByVal ParamArray Bausteine() As String) As String
        ' Builds the text txtKey expects: version, licence type, start and end of validity, then
        ' one line per module in checkbox order, where "{0}" stands for an unlicensed module.
        Return String.Join(vbCrLf, New String() {"100", Art, "01.01.2026", "31.12.2026"}) & vbCrLf & String.Join(vbCrLf, Bausteine)
    End Function

    <Fact>
    Public Sub StartLabelsTheModulesAndWritesTheAddInDefaults()
        Using frm As New Licensing.FrmMain
            frm.Show()
            Assert.StartsWith("SE_Tools License Utility -  V", frm.Text)
            ' Load labels the fifth module as CAM Modeller, shows the sixth checkbox, hides the
            ' seventh and writes "{0}" as the add-in's default value.
            Assert.Equal("CAM Modeller", frm.CheckBox5.Text)
            Assert.True(frm.CheckBox6.Visible)
            Assert.False(frm.CheckBox7.Visible)
            Assert.Equal("{0}", Wert("\AddIn", "AddIn"))
        End Using
    End Sub

    <Fact>
    Public Sub DemoLicenceTicksItsModulesAndOkWritesTheirValues()
        Using frm As New Licensing.FrmMain
            frm.txtKey.Text = Lizenz("Demo", "{E4BCB700-2476-40d2-8B57-9B8AB3C25F4E}", "{0}", "{2D81B0E9-9F0A-4dd2-A463-3F01F6716DF4}", "{0}", "{0}", "{0}")
            ' Lizenzmodel_1 parses txtKey into the labels. It ticks CheckBox1 and CheckBox3, whose
            ' entries are the only ones other than "{0}".
            frm.Lizenzmodel_1()
            Assert.Equal("Version : 100", frm.LabVersion.Text)
            Assert.Equal("Demo", frm.LabelTyp.Text)
            Assert.Equal("von : 01.01.2026  bis : 31.12.2026", frm.LabelVonBis.Text)
            Assert.Equal({True, False, True, False, False, False},
                         {frm.CheckBox1.Checked, frm.CheckBox2.Checked, frm.CheckBox3.Checked, frm.CheckBox4.Checked, frm.CheckBox5.Checked, frm.CheckBox6.Checked})
            Assert.True(frm.ButtonOK.Enabled)

            frm.CheckButtonIDs()
            ' CheckButtonIDs stores one digit per checkbox, 1 for ticked, and writes each tool's
            ' values. A demo licence puts its validity start and end into the tool's colour
            ' values. The unlicensed CamMod gets "{0}" and an empty value.
            Assert.Equal("101000", Wert("", "ButtonIDs"))
            Assert.Equal("{5F248F3F-2EE8-46c6-966B-4B22EAC3BBD0}", Wert("\Passmasstoleranz", "Typ"))
            Assert.Equal("01.01.2026", Wert("\Bemassungseditor", "UseVColor"))
            Assert.Equal("31.12.2026", Wert("\Bemassungseditor", "UseBColor"))
            Assert.Equal("{0}", Wert("\PasTab", "GUID"))
            Assert.Equal("{0}", Wert("\CamMod", "Typ"))
            Assert.Equal("", Wert("\CamMod", "UseVColor"))
        End Using
    End Sub

    <Fact>
    Public Sub NormalLicenceShowsNoDatesAndWritesNormalType()
        Using frm As New Licensing.FrmMain
            frm.txtKey.Text = Lizenz("Normal", "{0}", "{D92A9F6B-8871-4e55-B0DC-7B8BF5F6BF47}", "{0}", "{0}", "{0}", "{F4B0DBF7-9D3F-4cef-BDF3-4925C9DE93F2}")
            frm.Lizenzmodel_1()
            Assert.Equal("Normal", frm.LabelTyp.Text)
            ' A normal licence leaves the validity label empty. Its second entry ticks CheckBox2
            ' and is stored as the GUID under Allgemeintoleranz.
            Assert.Equal("", frm.LabelVonBis.Text)
            Assert.Equal({False, True, False, False, False, True},
                         {frm.CheckBox1.Checked, frm.CheckBox2.Checked, frm.CheckBox3.Checked, frm.CheckBox4.Checked, frm.CheckBox5.Checked, frm.CheckBox6.Checked})

            frm.CheckButtonIDs()
            Assert.Equal("010001", Wert("", "ButtonIDs"))
            Assert.Equal("{0718B62E-1575-46cb-9650-045727915A4F}", Wert("\Werkstoffmanager", "Typ"))
            Assert.Equal("{D92A9F6B-8871-4e55-B0DC-7B8BF5F6BF47}", Wert("\Allgemeintoleranz", "GUID"))
        End Using
    End Sub

    <Fact>
    Public Sub NoModuleLicensedLeavesOkDisabled()
        Using frm As New Licensing.FrmMain
            frm.txtKey.Text = Lizenz("Normal", "{0}", "{0}", "{0}", "{0}", "{0}", "{0}")
            frm.Lizenzmodel_1()
            ' With every entry "{0}" nothing is ticked, and OK stays disabled.
            Assert.False(frm.ButtonOK.Enabled)
        End Using
    End Sub
End Class
