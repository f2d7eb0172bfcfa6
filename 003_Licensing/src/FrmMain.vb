Imports Microsoft.Win32
Imports System.IO
Imports System.Text
Imports System.Security.Cryptography
''' <summary>
''' Form that loads an encrypted license file, shows its version, form and dates, and checks one box
''' per licensed module. On OK it writes each module's settings and a six-digit flag string through
''' m_Reg, then ends the application.
''' </summary>
Public Class FrmMain
    ''' <summary>
    ''' Version string taken unchanged from the first line of the decrypted text; shown in
    ''' LabVersion and passed to m_AddIn.SetAddInG.
    ''' </summary>
    Dim Version As String = Nothing
    ''' <summary>
    ''' License form read by Lizenzmodel_1 from the second line with its first character dropped;
    ''' Demo and Normal are the only values the code acts on.
    ''' </summary>
    Dim Lizenzform As String = Nothing
    ''' <summary>
    ''' Bundle identifier read by Lizenzmodel; CheckOptionBu matches it against a fixed list, and
    ''' any other value, including Nothing, falls to Case Else.
    ''' </summary>
    Dim Key As String = Nothing
    ''' <summary>
    ''' License kind read by Lizenzmodel from the third line; Abc_AddIn uses it to decide whether
    ''' start and end values are passed on.
    ''' </summary>
    Dim Art As String = Nothing
    ''' <summary>
    ''' Start and end values, kept as text exactly as read. CheckButtonIDs hands them to m_Reg for
    ''' every checked module, and Lizenzmodel_1 reads them from the third and fourth lines for
    ''' Normal as well as Demo.
    ''' </summary>
    Dim von As String = Nothing
    Dim bis As String = Nothing
    Dim Path As String = Nothing
    ''' <summary>
    ''' Module identifiers read from lines five to ten, one each for CheckBox1 to CheckBox6; only an
    ''' exact match with that box's fixed string checks it.
    ''' </summary>
    Dim Baustein_1 As String = Nothing
    Dim Baustein_2 As String = Nothing
    Dim Baustein_3 As String = Nothing
    Dim Baustein_4 As String = Nothing
    Dim Baustein_5 As String = Nothing
    Dim Baustein_6 As String = Nothing


    Dim newProc As Process
    Private Sub FrmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = "SE_Tools License Utility -  V " & My.Application.Info.Version.Major & "." & My.Application.Info.Version.Minor & "." & My.Application.Info.Version.Revision
        m_AddIn.SetDefault()
        ' The form starts with captions set, every box unchecked, boxes 7 to 12 hidden and the
        ' labels blank.
        CheckBoxOptionenAus()

    End Sub

    Private Sub OpenFileButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenFileButton.Click
        ' Clears the previous license's display first, so cancelling the dialog leaves a blank
        ' form rather than stale results.
        CheckBoxOptionenAus()
        ' Emptying FileName keeps the dialog from preselecting the last chosen file.
        OpenFileDialog.FileName = ""
        ' An OpenFileDialog returns OK or Cancel in practice. Only OK continues, Cancel does
        ' nothing, and the other branches only show the result's name.
        Select Case OpenFileDialog.ShowDialog
            Case System.Windows.Forms.DialogResult.Abort
                MsgBox("Abort")

            Case System.Windows.Forms.DialogResult.Cancel


            Case System.Windows.Forms.DialogResult.Ignore
                MsgBox("Ignore")
            Case System.Windows.Forms.DialogResult.No
                MsgBox("No")
            Case System.Windows.Forms.DialogResult.None
                MsgBox("None")
            Case System.Windows.Forms.DialogResult.OK
                ' The chosen path starts the whole load pipeline in OpenLicense.
                OpenLicense(OpenFileDialog.FileName.ToString)
            Case System.Windows.Forms.DialogResult.Retry
                MsgBox("Retry")
            Case System.Windows.Forms.DialogResult.Yes
                MsgBox("Yes")
        End Select
    End Sub
    ''' <summary>
    ''' Runs the load steps in a fixed order: LeseLic puts the raw file text in txtKeyOpen, KeyEnt
    ''' decrypts it into txtKey, and Lizenzmodel_1 parses txtKey. Each step reads only the text box
    ''' the previous one filled. If decryption fails, txtKey keeps its earlier contents and
    ''' Lizenzmodel_1 still parses them.
    ''' </summary>
    Public Sub OpenLicense(ByVal Name As String)
        TextBoxFile.Text = Name
        ButtonOK.Focus()
        LeseLic(Name)
        KeyEnt()
        Lizenzmodel_1()
    End Sub
    ''' <summary>
    ''' Rebuilds the checkbox state from Key alone. CheckAus clears everything and disables
    ''' ButtonOK, then the matching case checks a set of boxes in bold blue and re-enables ButtonOK.
    ''' </summary>
    Public Sub CheckOptionBu()
        CheckAus()
        Select Case Key
            ' The first six keys form cumulative tiers: this one checks CheckBox1, the next adds
            ' CheckBox2, and so on, until the sixth checks CheckBox1 to CheckBox6.
            Case "{31F4D4A9-B0-4f3a-96D8-6724679E86AA}"
                ButtonOK.Enabled = True
                CheckBox1.Checked = True
                CheckBox1.Font = New Font(CheckBox1.Font, FontStyle.Bold)
                CheckBox1.ForeColor = Color.RoyalBlue
            Case "{D804439E-B1-4fd0-A3A7-E7F6D53907C4}"
                ButtonOK.Enabled = True
                CheckBox1.Checked = True
                CheckBox2.Checked = True
                CheckBox1.Font = New Font(CheckBox1.Font, FontStyle.Bold)
                CheckBox1.ForeColor = Color.RoyalBlue
                CheckBox2.Font = New Font(CheckBox2.Font, FontStyle.Bold)
                CheckBox2.ForeColor = Color.RoyalBlue
            Case "{2773E934-B2-4b02-A58A-97AF7B8B6D14}"
                ButtonOK.Enabled = True
                CheckBox1.Checked = True
                CheckBox2.Checked = True
                CheckBox3.Checked = True
                CheckBox1.Font = New Font(CheckBox1.Font, FontStyle.Bold)
                CheckBox1.ForeColor = Color.RoyalBlue
                CheckBox2.Font = New Font(CheckBox2.Font, FontStyle.Bold)
                CheckBox2.ForeColor = Color.RoyalBlue
                CheckBox3.Font = New Font(CheckBox3.Font, FontStyle.Bold)
                CheckBox3.ForeColor = Color.RoyalBlue
            Case "{C37E1825-B3-44ad-91BB-8E01B89229C8}"
                ButtonOK.Enabled = True
                CheckBox1.Checked = True
                CheckBox2.Checked = True
                CheckBox3.Checked = True
                CheckBox4.Checked = True
                CheckBox1.Font = New Font(CheckBox1.Font, FontStyle.Bold)
                CheckBox1.ForeColor = Color.RoyalBlue
                CheckBox2.Font = New Font(CheckBox2.Font, FontStyle.Bold)
                CheckBox2.ForeColor = Color.RoyalBlue
                CheckBox3.Font = New Font(CheckBox3.Font, FontStyle.Bold)
                CheckBox3.ForeColor = Color.RoyalBlue
                CheckBox4.Font = New Font(CheckBox4.Font, FontStyle.Bold)
                CheckBox4.ForeColor = Color.RoyalBlue
            Case "{455407AC-B4-4af4-92A9-04FE8CFEEDC0}"
                ButtonOK.Enabled = True
                CheckBox1.Checked = True
                CheckBox2.Checked = True
                CheckBox3.Checked = True
                CheckBox4.Checked = True
                CheckBox5.Checked = True
                CheckBox1.Font = New Font(CheckBox1.Font, FontStyle.Bold)
                CheckBox1.ForeColor = Color.RoyalBlue
                CheckBox2.Font = New Font(CheckBox2.Font, FontStyle.Bold)
                CheckBox2.ForeColor = Color.RoyalBlue
                CheckBox3.Font = New Font(CheckBox3.Font, FontStyle.Bold)
                CheckBox3.ForeColor = Color.RoyalBlue
                CheckBox4.Font = New Font(CheckBox4.Font, FontStyle.Bold)
                CheckBox4.ForeColor = Color.RoyalBlue
                CheckBox5.Font = New Font(CheckBox5.Font, FontStyle.Bold)
                CheckBox5.ForeColor = Color.RoyalBlue
            Case "{A346C6CA-B5-4f63-8C13-FA4724E16E16}"
                ButtonOK.Enabled = True
                CheckBox1.Checked = True
                CheckBox2.Checked = True
                CheckBox3.Checked = True
                CheckBox4.Checked = True
                CheckBox5.Checked = True
                CheckBox6.Checked = True
                CheckBox1.Font = New Font(CheckBox1.Font, FontStyle.Bold)
                CheckBox1.ForeColor = Color.RoyalBlue
                CheckBox2.Font = New Font(CheckBox2.Font, FontStyle.Bold)
                CheckBox2.ForeColor = Color.RoyalBlue
                CheckBox3.Font = New Font(CheckBox3.Font, FontStyle.Bold)
                CheckBox3.ForeColor = Color.RoyalBlue
                CheckBox4.Font = New Font(CheckBox4.Font, FontStyle.Bold)
                CheckBox4.ForeColor = Color.RoyalBlue
                CheckBox5.Font = New Font(CheckBox5.Font, FontStyle.Bold)
                CheckBox5.ForeColor = Color.RoyalBlue
                CheckBox6.Font = New Font(CheckBox6.Font, FontStyle.Bold)
                CheckBox6.ForeColor = Color.RoyalBlue

            ' These two keys each enable a single module, CheckBox5 or CheckBox6 respectively,
            ' without any of the lower ones.
            Case "{00A041A3-CA-4d54-A516-075AB395F06E}"
                ButtonOK.Enabled = True
                CheckBox5.Checked = True
                CheckBox5.Font = New Font(CheckBox5.Font, FontStyle.Bold)
                CheckBox5.ForeColor = Color.RoyalBlue

            Case "{5F83E14B-CB-4ad6-9621-03A60DDC9627}"
                ButtonOK.Enabled = True
                CheckBox6.Checked = True
                CheckBox6.Font = New Font(CheckBox6.Font, FontStyle.Bold)
                CheckBox6.ForeColor = Color.RoyalBlue


            ' For an unknown or unset Key, all boxes stay unchecked and ButtonOK stays disabled;
            ' CheckAus already ran at the top, so this call repeats the same reset.
            Case Else

                CheckAus()

        End Select
    End Sub
    ''' <summary>
    ''' Unchecks all twelve boxes and disables ButtonOK. Unlike CheckBoxOptionenAus, it leaves
    ''' fonts, colours, captions and labels as they are.
    ''' </summary>
    Public Sub CheckAus()
        ButtonOK.Enabled = False
        CheckBox1.Checked = False
        CheckBox2.Checked = False
        CheckBox3.Checked = False
        CheckBox4.Checked = False
        CheckBox5.Checked = False
        CheckBox6.Checked = False
        CheckBox7.Checked = False
        CheckBox8.Checked = False
        CheckBox9.Checked = False
        CheckBox10.Checked = False
        CheckBox11.Checked = False
        CheckBox12.Checked = False
    End Sub

    ''' <summary>
    ''' Parses the decrypted text in txtKey, which needs at least ten CR-separated lines: 0 version,
    ''' 1 license form, 2 and 3 start and end, 4 to 9 one module identifier each for CheckBox1 to
    ''' CheckBox6. Fewer lines raise an index-out-of-range exception.
    ''' </summary>
    Public Sub Lizenzmodel_1()
        ' Resets boxes and labels so that a module missing from this file is not left checked from
        ' an earlier one.
        CheckBoxOptionenAus()
        ' Splitting on CR alone leaves the LF of each CRLF line break at the start of every later
        ' element, which is why the Mid calls below drop the first character.
        Dim NewLine As Char = vbCr
        Dim LicInfo As String = txtKey.Text
        Dim LicInfoList() As String = LicInfo.Split(NewLine)

        ' The first element keeps its full text because no LF precedes it.
        Version = LicInfoList(0)
        LabVersion.Text = "Version : " & Version.ToString
        ' Mid from position 2, with a length equal to the whole element, returns the rest of the
        ' string; for example, an LF followed by "Demo" becomes "Demo".
        Lizenzform = Mid(LicInfoList(1).ToString, 2, LicInfoList(1).Length)
        LabelTyp.Text = Lizenzform
        ' Only Demo shows the date range. Normal reads von and bis but leaves LabelVonBis blank,
        ' and any other form leaves both fields holding their previous values.
        Select Case Lizenzform

            Case "Demo"

                von = Mid(LicInfoList(2).ToString, 2, LicInfoList(2).Length)
                bis = Mid(LicInfoList(3).ToString, 2, LicInfoList(3).Length)

                LabelVonBis.Text = "von : " & von & "  bis : " & bis


            Case "Normal"

                von = Mid(LicInfoList(2).ToString, 2, LicInfoList(2).Length)
                bis = Mid(LicInfoList(3).ToString, 2, LicInfoList(3).Length)


        End Select

        ' Module lines are read whatever the license form, so indexes 4 to 9 must exist even when
        ' no dates are used.
        Baustein_1 = Mid(LicInfoList(4).ToString, 2, LicInfoList(4).Length)
        ' Exact string comparison: any extra character, such as a trailing space, leaves the box
        ' unchecked.
        If Baustein_1 = "{E4BCB700-2476-40d2-8B57-9B8AB3C25F4E}" Then
            CheckBox1.Checked = True
            CheckBox1.Font = New Font(CheckBox1.Font, FontStyle.Bold)
            CheckBox1.ForeColor = Color.RoyalBlue
        Else
            CheckBox1.Checked = False
            CheckBox1.Font = New Font(CheckBox1.Font, FontStyle.Regular)
            CheckBox1.ForeColor = Color.Black
            ' Unlike the other five modules, a mismatch here calls m_Reg.SetGuid_1 with "{0}"
            ' while the file is still being parsed, before OK is pressed.
            m_Reg.SetGuid_1("{0}")
        End If
        Baustein_2 = Mid(LicInfoList(5).ToString, 2, LicInfoList(5).Length)
        If Baustein_2 = "{D92A9F6B-8871-4e55-B0DC-7B8BF5F6BF47}" Then
            CheckBox2.Checked = True
            CheckBox2.Font = New Font(CheckBox2.Font, FontStyle.Bold)
            CheckBox2.ForeColor = Color.RoyalBlue
        Else
            CheckBox2.Checked = False
            CheckBox2.Font = New Font(CheckBox2.Font, FontStyle.Regular)
            CheckBox2.ForeColor = Color.Black
        End If
        Baustein_3 = Mid(LicInfoList(6).ToString, 2, LicInfoList(6).Length)
        If Baustein_3 = "{2D81B0E9-9F0A-4dd2-A463-3F01F6716DF4}" Then
            CheckBox3.Checked = True
            CheckBox3.Font = New Font(CheckBox3.Font, FontStyle.Bold)
            CheckBox3.ForeColor = Color.RoyalBlue
        Else
            CheckBox3.Checked = False
            CheckBox3.Font = New Font(CheckBox3.Font, FontStyle.Regular)
            CheckBox3.ForeColor = Color.Black
        End If
        Baustein_4 = Mid(LicInfoList(7).ToString, 2, LicInfoList(7).Length)
        If Baustein_4 = "{E09F1CA6-8902-413e-A2F4-EEC3C46D4392}" Then
            CheckBox4.Checked = True
            CheckBox4.Font = New Font(CheckBox4.Font, FontStyle.Bold)
            CheckBox4.ForeColor = Color.RoyalBlue
        Else
            CheckBox4.Checked = False
            CheckBox4.Font = New Font(CheckBox4.Font, FontStyle.Regular)
            CheckBox4.ForeColor = Color.Black
        End If
        Baustein_5 = Mid(LicInfoList(8).ToString, 2, LicInfoList(8).Length)
        If Baustein_5 = "{B3CA5138-A622-492d-B9E8-E15FEBFE5B96}" Then
            CheckBox5.Checked = True
            CheckBox5.Font = New Font(CheckBox5.Font, FontStyle.Bold)
            CheckBox5.ForeColor = Color.RoyalBlue
        Else
            CheckBox5.Checked = False
            CheckBox5.Font = New Font(CheckBox5.Font, FontStyle.Regular)
            CheckBox5.ForeColor = Color.Black
        End If
        Baustein_6 = Mid(LicInfoList(9).ToString, 2, LicInfoList(9).Length)
        If Baustein_6 = "{F4B0DBF7-9D3F-4cef-BDF3-4925C9DE93F2}" Then
            CheckBox6.Checked = True
            CheckBox6.Font = New Font(CheckBox6.Font, FontStyle.Bold)
            CheckBox6.ForeColor = Color.RoyalBlue
        Else
            CheckBox6.Checked = False
            CheckBox6.Font = New Font(CheckBox6.Font, FontStyle.Regular)
            CheckBox6.ForeColor = Color.Black
        End If


        ' ButtonOK is enabled only when at least one module identifier matched, so a file with no
        ' recognised module cannot be applied.
        If CheckBox1.Checked = True Or CheckBox2.Checked = True Or CheckBox3.Checked = True Or CheckBox4.Checked = True Or CheckBox5.Checked = True Or CheckBox6.Checked = True Then
            ButtonOK.Enabled = True
        Else
            ButtonOK.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Parses a different layout from Lizenzmodel_1: 0 version, 1 bundle Key, 2 license kind Art,
    ''' and for Demo, 3 and 4 start and end. It fills Key and Art, which CheckOptionBu and Abc_AddIn
    ''' read; Lizenzmodel_1 sets neither.
    ''' </summary>
    Public Sub Lizenzmodel()
        Dim NewLine As Char = vbCr
        Dim LicInfo As String = txtKey.Text
        Dim LicInfoList() As String = LicInfo.Split(NewLine)

        Version = LicInfoList(0)
        LabVersion.Text = "Version : " & Version.ToString
        Key = Mid(LicInfoList(1).ToString, 2, LicInfoList(1).Length)
        ' CheckOptionBu runs as soon as Key is known, so the checkboxes are set before the kind
        ' and dates are read.
        CheckOptionBu()
        Art = Mid(LicInfoList(2).ToString, 2, LicInfoList(2).Length)
        Select Case Art

            Case "Demo"
                LabelTyp.Text = Art.ToString
                von = Mid(LicInfoList(3).ToString, 2, LicInfoList(3).Length)
                bis = Mid(LicInfoList(4).ToString, 2, LicInfoList(4).Length)
                LabelVonBis.Text = "von : " & von & "  bis : " & bis


            Case "Normal"
                LabelTyp.Text = Art.ToString



        End Select
    End Sub
    ''' <summary>
    ''' Decrypts the Base64 text in txtKeyOpen with AES and writes the UTF-8 result to txtKey. The
    ''' encrypting side must use the same password, salt, derivation order and AesManaged defaults
    ''' (CBC with PKCS7 padding), or decryption fails.
    ''' </summary>
    Public Sub KeyEnt()
        Dim aes As New AesManaged()
        ' A fixed salt makes the derived key and IV identical on every run, so any file encrypted
        ' with this password and salt can be opened.
        Dim salt As Byte() = New Byte(7) {0, 0, 0, 0, 0, 0, 0, 0}
        Dim rdb As New Rfc2898DeriveBytes("<LICENSE_PASSWORD>", salt)
        ' Key and IV come in sequence from one PBKDF2 stream: the first Key.Length bytes (32 for
        ' the default 256-bit key) become the key, and the next IV.Length bytes (16) become the
        ' IV. Swapping these two calls yields different values and breaks decryption.
        aes.Key = rdb.GetBytes(aes.Key.Length)
        aes.IV = rdb.GetBytes(aes.IV.Length)
        Dim oStream As New MemoryStream()
        ' The decryptor runs in write mode: ciphertext written into cStream comes out as plaintext
        ' in oStream.
        Dim cStream As New CryptoStream(oStream, aes.CreateDecryptor(), CryptoStreamMode.Write)
        Try
            Dim Data As Byte() = Convert.FromBase64String(txtKeyOpen.Text)
            cStream.Write(Data, 0, Data.Length)
            ' Close flushes the final block and removes the padding. A wrong key or damaged data
            ' usually fails here, so Close must come before oStream is read.
            cStream.Close()
            txtKey.Text = Encoding.UTF8.GetString(oStream.ToArray())
        Catch
            MsgBox("Entschlüsselung nicht erfolgreich!", vbExclamation, "Fehler!")
        End Try
    End Sub
    ''' <summary>
    ''' Loads the whole file into txtKeyOpen. FileMode.Open requires the file to exist, and any
    ''' exception goes to the caller because nothing here catches it.
    ''' </summary>
    Public Sub LeseLic(ByVal FileName As String)
        Dim oStreamIN As New FileStream(FileName, FileMode.Open)
        Dim oReaderIN As New StreamReader(oStreamIN)
        txtKeyOpen.Text = oReaderIN.ReadToEnd
        oReaderIN.Close()
        oStreamIN.Close()
    End Sub
    ''' <summary>
    ''' End stops the application at once without calling m_Reg, so nothing from the loaded license
    ''' is written.
    ''' </summary>
    Private Sub ButtonAbbrechen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAbbrechen.Click
        End
    End Sub

    ''' <summary>
    ''' CheckButtonIDs must finish writing all modules before End terminates the application.
    ''' </summary>
    Private Sub ButtonOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonOK.Click
        CheckButtonIDs()
        End
    End Sub
    ''' <summary>
    ''' Passes the license data to m_AddIn. An Art of Normal sends Key, Art and Version; any other
    ''' Art, Nothing included, also sends von and bis.
    ''' </summary>
    Public Sub Abc_AddIn()
        If Art = "Normal" Then
            m_AddIn.SetAddIn(Key)

            m_AddIn.SetAddInArt(Art)
            m_AddIn.SetAddInG(Version)
        Else
            m_AddIn.SetAddIn(Key)

            m_AddIn.SetAddInArt(Art)
            m_AddIn.SetAddInV(von)
            m_AddIn.SetAddInB(bis)
            m_AddIn.SetAddInG(Version)
        End If

    End Sub
    ''' <summary>
    ''' Writes the form's result through m_Reg, one module at a time. A checked box writes a type
    ''' identifier chosen by LabelTyp, the module identifier, and the von and bis values; an
    ''' unchecked box writes "{0}" twice and two empty strings. The six 0/1 flags are then joined in
    ''' checkbox order.
    ''' </summary>
    Public Sub CheckButtonIDs()
        Dim LizenzTool As String = ""
        Dim Bemassungseditor As String = "0"
        Dim Allgemeintoleranz As String = "0"
        Dim Passmasstoleranz As String = "0"
        Dim Passmasstabelle As String = "0"
        Dim CAMModeller As String = "0"
        Dim Werkstoffmanager As String = "0"

        ' The license form comes from LabelTyp.Text, set by Lizenzmodel_1 and cleared by
        ' CheckBoxOptionenAus. If it is neither Demo nor Normal, a checked module writes nothing
        ' to m_Reg yet still counts as "1" in the flags.
        If CheckBox1.Checked = True Then
            Bemassungseditor = "1"
            Select Case LabelTyp.Text
                Case "Demo"
                    m_Reg.SetTyp_1("{5F248F3F-2EE8-46c6-966B-4B22EAC3BBD0}")
                    m_Reg.SetGuid_1("{E4BCB700-2476-40d2-8B57-9B8AB3C25F4E}")
                    m_Reg.SetUseVColor_1(von.ToString)
                    m_Reg.SetUseBColor_1(bis.ToString)
                Case "Normal"
                    m_Reg.SetTyp_1("{0718B62E-1575-46cb-9650-045727915A4F}")
                    m_Reg.SetGuid_1("{E4BCB700-2476-40d2-8B57-9B8AB3C25F4E}")
                    m_Reg.SetUseVColor_1(von.ToString)
                    m_Reg.SetUseBColor_1(bis.ToString)
            End Select
        Else
            Bemassungseditor = "0"
            m_Reg.SetTyp_1("{0}")
            m_Reg.SetGuid_1("{0}")
            m_Reg.SetUseVColor_1("")
            m_Reg.SetUseBColor_1("")
        End If
        If CheckBox2.Checked = True Then
            Allgemeintoleranz = "1"
            Select Case LabelTyp.Text
                Case "Demo"
                    m_Reg.SetTyp_2("{5F248F3F-2EE8-46c6-966B-4B22EAC3BBD0}")
                    m_Reg.SetGuid_2("{D92A9F6B-8871-4e55-B0DC-7B8BF5F6BF47}")
                    m_Reg.SetUseVColor_2(von.ToString)
                    m_Reg.SetUseBColor_2(bis.ToString)
                Case "Normal"
                    m_Reg.SetTyp_2("{0718B62E-1575-46cb-9650-045727915A4F}")
                    m_Reg.SetGuid_2("{D92A9F6B-8871-4e55-B0DC-7B8BF5F6BF47}")
                    m_Reg.SetUseVColor_2(von.ToString)
                    m_Reg.SetUseBColor_2(bis.ToString)
            End Select
        Else
            Allgemeintoleranz = "0"
            m_Reg.SetTyp_2("{0}")
            m_Reg.SetGuid_2("{0}")
            m_Reg.SetUseVColor_2("")
            m_Reg.SetUseBColor_2("")
        End If
        If CheckBox3.Checked = True Then
            Passmasstoleranz = "1"
            Select Case LabelTyp.Text
                Case "Demo"
                    m_Reg.SetTyp_3("{5F248F3F-2EE8-46c6-966B-4B22EAC3BBD0}")
                    m_Reg.SetGuid_3("{2D81B0E9-9F0A-4dd2-A463-3F01F6716DF4}")
                    m_Reg.SetUseVColor_3(von.ToString)
                    m_Reg.SetUseBColor_3(bis.ToString)
                Case "Normal"
                    m_Reg.SetTyp_3("{0718B62E-1575-46cb-9650-045727915A4F}")
                    m_Reg.SetGuid_3("{2D81B0E9-9F0A-4dd2-A463-3F01F6716DF4}")
                    m_Reg.SetUseVColor_3(von.ToString)
                    m_Reg.SetUseBColor_3(bis.ToString)
            End Select
        Else
            Passmasstoleranz = "0"
            m_Reg.SetTyp_3("{0}")
            m_Reg.SetGuid_3("{0}")
            m_Reg.SetUseVColor_3("")
            m_Reg.SetUseBColor_3("")
        End If
        If CheckBox4.Checked = True Then
            Passmasstabelle = "1"
            Select Case LabelTyp.Text
                Case "Demo"
                    m_Reg.SetTyp_4("{5F248F3F-2EE8-46c6-966B-4B22EAC3BBD0}")
                    m_Reg.SetGuid_4("{E09F1CA6-8902-413e-A2F4-EEC3C46D4392}")
                    m_Reg.SetUseVColor_4(von.ToString)
                    m_Reg.SetUseBColor_4(bis.ToString)
                Case "Normal"
                    m_Reg.SetTyp_4("{0718B62E-1575-46cb-9650-045727915A4F}")
                    m_Reg.SetGuid_4("{E09F1CA6-8902-413e-A2F4-EEC3C46D4392}")
                    m_Reg.SetUseVColor_4(von.ToString)
                    m_Reg.SetUseBColor_4(bis.ToString)
            End Select
        Else
            Passmasstabelle = "0"
            m_Reg.SetTyp_4("{0}")
            m_Reg.SetGuid_4("{0}")
            m_Reg.SetUseVColor_4("")
            m_Reg.SetUseBColor_4("")
        End If
        If CheckBox5.Checked = True Then
            CAMModeller = "1"
            Select Case LabelTyp.Text
                Case "Demo"
                    m_Reg.SetTyp_5("{5F248F3F-2EE8-46c6-966B-4B22EAC3BBD0}")
                    m_Reg.SetGuid_5("{B3CA5138-A622-492d-B9E8-E15FEBFE5B96}")
                    m_Reg.SetUseVColor_5(von.ToString)
                    m_Reg.SetUseBColor_5(bis.ToString)
                Case "Normal"
                    m_Reg.SetTyp_5("{0718B62E-1575-46cb-9650-045727915A4F}")
                    m_Reg.SetGuid_5("{B3CA5138-A622-492d-B9E8-E15FEBFE5B96}")
                    m_Reg.SetUseVColor_5(von.ToString)
                    m_Reg.SetUseBColor_5(bis.ToString)
            End Select
        Else
            CAMModeller = "0"
            m_Reg.SetTyp_5("{0}")
            m_Reg.SetGuid_5("{0}")
            m_Reg.SetUseVColor_5("")
            m_Reg.SetUseBColor_5("")
        End If


        If CheckBox6.Checked = True Then
            Werkstoffmanager = "1"
            Select Case LabelTyp.Text
                Case "Demo"
                    m_Reg.SetTyp_6("{5F248F3F-2EE8-46c6-966B-4B22EAC3BBD0}")
                    m_Reg.SetGuid_6("{F4B0DBF7-9D3F-4cef-BDF3-4925C9DE93F2}")
                    m_Reg.SetUseVColor_6(von.ToString)
                    m_Reg.SetUseBColor_6(bis.ToString)
                Case "Normal"
                    m_Reg.SetTyp_6("{0718B62E-1575-46cb-9650-045727915A4F}")
                    m_Reg.SetGuid_6("{F4B0DBF7-9D3F-4cef-BDF3-4925C9DE93F2}")
                    m_Reg.SetUseVColor_6(von.ToString)
                    m_Reg.SetUseBColor_6(bis.ToString)
            End Select
        Else
            Werkstoffmanager = "0"
            m_Reg.SetTyp_6("{0}")
            m_Reg.SetGuid_6("{0}")
            m_Reg.SetUseVColor_6("")
            m_Reg.SetUseBColor_6("")
        End If


        ' For example, with CheckBox1 and CheckBox3 checked this gives "101000". The string is
        ' always six characters, one per module in CheckBox1 to CheckBox6 order.
        LizenzTool = Bemassungseditor & Allgemeintoleranz & Passmasstoleranz & Passmasstabelle & CAMModeller & Werkstoffmanager
        m_Reg.SetButtonIDs(LizenzTool)
    End Sub
    ''' <summary>
    ''' Fully resets the display: sets all captions, unchecks all twelve boxes, hides CheckBox7 to
    ''' CheckBox12, restores regular black text on every box and clears the three labels. Field
    ''' values such as von, bis and Key are left as they are.
    ''' </summary>
    Public Sub CheckBoxOptionenAus()
        CheckBox1.Text = "Bemassungs Editor"
        CheckBox2.Text = "Allgemeintoleranz"
        CheckBox3.Text = "Passmasstoleranz"
        CheckBox4.Text = "Passmasstabelle"
        CheckBox5.Text = "CAM Modeller"
        CheckBox6.Text = "Werkstoffmanager"
        CheckBox7.Text = "Advanced Property Publisher (AddIn)"
        CheckBox1.Checked = False
        CheckBox2.Checked = False
        CheckBox3.Checked = False
        CheckBox4.Checked = False
        CheckBox5.Checked = False
        CheckBox6.Checked = False
        CheckBox7.Checked = False
        CheckBox8.Checked = False
        CheckBox9.Checked = False
        CheckBox10.Checked = False
        CheckBox11.Checked = False
        CheckBox12.Checked = False
        ' CheckBox7 gets a caption above but is hidden here like the other extra boxes, so only
        ' CheckBox1 to CheckBox6 are shown.
        CheckBox7.Visible = False
        CheckBox8.Visible = False
        CheckBox9.Visible = False
        CheckBox10.Visible = False
        CheckBox11.Visible = False
        CheckBox12.Visible = False
        CheckBox1.Font = New Font(CheckBox1.Font, FontStyle.Regular)
        CheckBox1.ForeColor = Color.Black
        CheckBox2.Font = New Font(CheckBox2.Font, FontStyle.Regular)
        CheckBox2.ForeColor = Color.Black
        CheckBox3.Font = New Font(CheckBox3.Font, FontStyle.Regular)
        CheckBox3.ForeColor = Color.Black
        CheckBox4.Font = New Font(CheckBox4.Font, FontStyle.Regular)
        CheckBox4.ForeColor = Color.Black
        CheckBox5.Font = New Font(CheckBox5.Font, FontStyle.Regular)
        CheckBox5.ForeColor = Color.Black
        CheckBox6.Font = New Font(CheckBox6.Font, FontStyle.Regular)
        CheckBox6.ForeColor = Color.Black
        CheckBox7.Font = New Font(CheckBox7.Font, FontStyle.Regular)
        CheckBox7.ForeColor = Color.Black
        CheckBox8.Font = New Font(CheckBox8.Font, FontStyle.Regular)
        CheckBox8.ForeColor = Color.Black
        CheckBox9.Font = New Font(CheckBox9.Font, FontStyle.Regular)
        CheckBox9.ForeColor = Color.Black
        CheckBox10.Font = New Font(CheckBox10.Font, FontStyle.Regular)
        CheckBox10.ForeColor = Color.Black
        CheckBox11.Font = New Font(CheckBox11.Font, FontStyle.Regular)
        CheckBox11.ForeColor = Color.Black
        CheckBox12.Font = New Font(CheckBox12.Font, FontStyle.Regular)
        CheckBox12.ForeColor = Color.Black
        LabVersion.Text = "Version : "
        LabelTyp.Text = ""
        LabelVonBis.Text = ""
    End Sub

    Private Sub CheckBox1_CheckStateChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckStateChanged
    End Sub

    ''' <summary>
    ''' Each checkbox click reruns CheckOptionBu, which replaces the user's change with the set
    ''' implied by Key; with Key unset, the click clears every box and disables ButtonOK.
    ''' </summary>
    Private Sub CheckBox1_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles CheckBox1.MouseClick
        CheckOptionBu()
    End Sub
    Private Sub CheckBox2_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles CheckBox2.MouseClick
        CheckOptionBu()
    End Sub
    Private Sub CheckBox3_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles CheckBox3.MouseClick
        CheckOptionBu()
    End Sub

    Private Sub CheckBox4_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles CheckBox4.MouseClick
        CheckOptionBu()
    End Sub
    Private Sub CheckBox5_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles CheckBox5.MouseClick
        CheckOptionBu()
    End Sub

    Private Sub CheckBox6_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles CheckBox6.MouseClick
        CheckOptionBu()
    End Sub
    ''' <summary>
    ''' CheckBox7 to CheckBox12 are hidden by CheckBoxOptionenAus, so these handlers run only if
    ''' those boxes are made visible.
    ''' </summary>
    Private Sub CheckBox7_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles CheckBox7.MouseClick
        CheckOptionBu()
    End Sub
    Private Sub CheckBox8_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles CheckBox8.MouseClick
        CheckOptionBu()
    End Sub
    Private Sub CheckBox9_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles CheckBox9.MouseClick
        CheckOptionBu()
    End Sub
    Private Sub CheckBox10_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles CheckBox10.MouseClick
        CheckOptionBu()
    End Sub
    Private Sub CheckBox11_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles CheckBox11.MouseClick
        CheckOptionBu()
    End Sub
    Private Sub CheckBox12_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles CheckBox12.MouseClick
        CheckOptionBu()
    End Sub

    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
    End Sub
End Class
