' Lets the user save the active Solid Edge part as a renamed part copy or export it as IGES, ACIS,
' STEP or Parasolid, with a file-name suffix chosen by radio button or typed freely. On load the
' form reads its stored settings through the Get helpers (position, suffix type, save mode, output
' folder, free tag) and sizes itself for the screen's pixel density; each later change is written
' back through the matching Set helper. On OK, Button1_Click attaches to the running Solid Edge,
' builds the target name, and either runs PartSave or runs TempSave followed by an export,
' temp-file deletion and reopening of the original. TypTXT, app, objDoc and the Eigenschaften
' fields carry state between these steps, and OK and cancel both finish in Aus, which ends the
' program.
Imports SolidEdgeConstants
Imports SolidEdgeFrameworkSupport
Imports SolidEdgeFramework

Partial Public Class frmSaveAs

    ''' <summary>
    ''' The Solid Edge objects below are set in Button1_Click, PartSave and TempSave, and are
    ''' released together in Aus.
    ''' </summary>
    Dim app As SolidEdgeFramework.Application
    Dim objDoc As SolidEdgePart.PartDocument
    Dim objSummaryInfo As SolidEdgeFramework.SummaryInfo
    Dim objVar As SolidEdgeFramework.variable
    Dim objVariables As SolidEdgeFramework.Variables
    Dim objVars As SolidEdgeFramework.VariableList
    ''' <summary>
    ''' TypTXT is the suffix added to every output name; the Short values are layout figures filled
    ''' in by the pixel-density switch in the Load handler.
    ''' </summary>
    Dim TypTXT As String, ButtonTopExport As Short, FormHeightExport As Short, FormHeightPart As Short, fw As Short, ButtonTopPart As Short
    Dim objDocuments As SolidEdgeFramework.Documents
    Dim objModelLinks As SolidEdgeDraft.ModelLinks
    Dim objModelLink As SolidEdgeDraft.ModelLink
    Dim OldLink As String, x As Integer

#Region "Windows Form Designer generated code "
    ''' <summary>
    ''' Visual styles are enabled before InitializeComponent, so the controls it creates are drawn
    ''' with them.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        System.Windows.Forms.Application.EnableVisualStyles()
        System.Windows.Forms.Application.DoEvents()
        InitializeComponent()

    End Sub

    Private Shared m_vb6FormDefInstance As frmSaveAs
    Private Shared m_InitializingDefInstance As Boolean
    ''' <summary>
    ''' Keeps one shared instance, building a new one on first access or when the old one has been
    ''' disposed; Button3_Click relies on it to return to the main form and close this one.
    ''' </summary>
    Public Shared Property DefInstance() As frmSaveAs
        Get
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                m_InitializingDefInstance = True
                m_vb6FormDefInstance = New frmSaveAs()
                m_InitializingDefInstance = False
            End If
            DefInstance = m_vb6FormDefInstance
        End Get
        Set(ByVal Value As frmSaveAs)
            m_vb6FormDefInstance = Value
        End Set
    End Property
#End Region


    Private Sub frmSaveAs_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The window position comes from stored settings rather than from the designer.
        Me.Top = GetPosY()
        Me.Left = GetPosX()

        ' Only 96 and 120 are handled. Any other value leaves the button tops and form heights for
        ' a part copy and an export at zero, so the buttons and form height below get zero.
        Select Case Eigenschaften.logPix
            Case 96
                ButtonTopExport = 141
                FormHeightExport = 202
                fw = 1
                FormHeightPart = 387
                ButtonTopPart = 327
                RichTextBox1.Height = 182
            Case 120
                ButtonTopExport = 152
                FormHeightExport = 224
                fw = 1
                FormHeightPart = 450
                ButtonTopPart = 377
                RichTextBox1.Height = 222
        End Select

        CheckBox1.Text = "Ausgabeordner und Eingabeordner sind identisch"
        ' If the stored value differs from the designer's initial state, CheckedChanged fires
        ' here, which runs OpAusgabe and stores the value back unchanged.
        CheckBox1.Checked = GetAusgabeordner()
        TextBox1.Text = Eigenschaften.Pfad
        RichTextBox1.Text = ""
        Label2.Text = "Kommentar:"

        Button1.Text = "OK"
        Button2.Text = "Abbrechen"
        Button3.Text = "Zurück"
        Button4.Text = "Durchsuchen"

        RadioButton1.Text = "Höchstmaß"
        RadioButton2.Text = "Mittelmaß"
        RadioButton3.Text = "Kleinstmaß"
        RadioButton4.Text = "Mix"
        RadioButton5.Text = "Freie Dateikennung"
        ' The tag box is filled before the type switch, so case 4 can copy its text into TypTXT.
        TextBox2.Text = GetDateikennung()
        ' Stored types 0 to 4 select the matching radio button, which also runs that button's
        ' CheckedChanged handler; any other value checks nothing and leaves TypTXT empty, so no
        ' suffix is added.
        Select Case GetTyp()
            Case 0
                RadioButton1.Checked = True
                TypTXT = "_Höchstmaß"
                TextBox2.Enabled = False
            Case 1
                RadioButton2.Checked = True
                TypTXT = "_Mittelmaß"
                TextBox2.Enabled = False
            Case 2
                RadioButton3.Checked = True
                TypTXT = "_Kleinstmaß"
                TextBox2.Enabled = False
            Case 3
                RadioButton4.Checked = True
                TypTXT = "_Mix"
                TextBox2.Enabled = False
            Case 4
                RadioButton5.Checked = True
                TypTXT = TextBox2.Text
                TextBox2.Enabled = True
        End Select

        ' The same stored mode later picks the action in Button1_Click: 1 is a part copy with a
        ' comment box and the taller layout, and 2 to 5 are exports with the comment box hidden.
        Select Case GetSaveAs()
            Case 1
                RichTextBox1.Visible = True
                Label2.Visible = True
                Button1.Top = ButtonTopPart
                Button2.Top = ButtonTopPart
                Button3.Top = ButtonTopPart
                Me.Height = FormHeightPart
                Me.Text = "Save as Part-Dokument (*.par)"
            Case 2
                RichTextBox1.Visible = False
                Label2.Visible = False
                Button1.Top = ButtonTopExport
                Button2.Top = ButtonTopExport
                Button3.Top = ButtonTopExport
                Me.Height = FormHeightExport
                Me.Text = "Save as IGES-Dokument (*.igs)"
            Case 3
                RichTextBox1.Visible = False
                Label2.Visible = False
                Button1.Top = ButtonTopExport
                Button2.Top = ButtonTopExport
                Button3.Top = ButtonTopExport
                Me.Height = FormHeightExport
                Me.Text = "Save as ACIS-Dokument (*.sat)"
            Case 4
                RichTextBox1.Visible = False
                Label2.Visible = False
                Button1.Top = ButtonTopExport
                Button2.Top = ButtonTopExport
                Button3.Top = ButtonTopExport
                Me.Height = FormHeightExport
                Me.Text = "Save as STEP-Dokumenz (*.stp)"
            Case 5
                RichTextBox1.Visible = False
                Label2.Visible = False
                Button1.Top = ButtonTopExport
                Button2.Top = ButtonTopExport
                Button3.Top = ButtonTopExport
                Me.Height = FormHeightExport
                Me.Text = "Save as Parasolid-Dokument (*.x_t)"
        End Select

        ' Runs after all settings are loaded, so the folder box matches the check box even when
        ' setting Checked raised no event.
        OpAusgabe()

    End Sub

    Private Sub Button2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button2.Click

        Aus()

    End Sub

    Private Sub CheckBox1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        ' The fields are updated before the new check state is stored.
        OpAusgabe()
        SetAusgabeordner(CheckBox1.Checked)
    End Sub

    ''' <summary>
    ''' When checked, the output folder is forced to the input folder Eigenschaften.Pfad and cannot
    ''' be edited; otherwise the stored folder is used, with the text "False" meaning none is
    ''' stored, which falls back to the input folder. The browse dialog starts at whichever folder
    ''' is shown.
    ''' </summary>
    Public Function OpAusgabe()
        If CheckBox1.Checked = True Then
            TextBox1.Enabled = False
            Button4.Enabled = False
            TextBox1.Text = Eigenschaften.Pfad
            FolderBrowserDialog1.SelectedPath = Eigenschaften.Pfad
        Else
            TextBox1.Enabled = True
            Button4.Enabled = True
            If GetAOPfad() = "False" Then
                TextBox1.Text = Eigenschaften.Pfad
                FolderBrowserDialog1.SelectedPath = Eigenschaften.Pfad
            Else
                TextBox1.Text = GetAOPfad()
                FolderBrowserDialog1.SelectedPath = GetAOPfad()
            End If
        End If
    End Function

    Private Sub Button4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button4.Click
        FolderBrowserDialog1.Description = "Neuer Ausgabeordner"
        ' The dialog result is not checked; on cancel SelectedPath keeps the folder OpAusgabe set,
        ' so the box and stored path get the same value back.
        FolderBrowserDialog1.ShowDialog()
        TextBox1.Text = FolderBrowserDialog1.SelectedPath
        SetAOPfad(TextBox1.Text)
    End Sub

    Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' TypTXT took the tag text when the radio button was checked, so edits made in TextBox2
        ' afterwards only reach the file name here.
        If RadioButton5.Checked = True Then
            TypTXT = TextBox2.Text
        End If

        Dim Fehler As String

        ' GetObject with no path attaches to a Solid Edge that is already running, and the cast
        ' fails unless the active document is a part.
        app = CType(GetObject(, "SolidEdge.Application"), SolidEdgeFramework.Application)
        objDoc = CType(app.ActiveDocument, SolidEdgePart.PartDocument)
        ' The original path is kept so the export branches can reopen it after the document has
        ' been moved to a temp file and closed.
        Eigenschaften.OldFile = objDoc.FullName
        ' An empty path means the part was never saved; Solid Edge is closed and Aus ends the
        ' program, so nothing below runs in that case.
        If objDoc.Path = "" Then
            System.Windows.Forms.Form.ActiveForm.Visible = False
            Fehler = "Datei wurde noch nicht gespeichert.      "
            Fehler = Fehler & vbLf & "Programm wird beendet."
            MessageBox.Show(Fehler, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Me.Visible = False
            app.StartCommand(SolidEdgeConstants.SolidEdgeCommandConstants.igApplicationCloseCmd)
            Aus()
        End If
        System.Windows.Forms.Form.ActiveForm.Visible = False
        ' The last four characters of the name are cut off as the extension; with TextBox1
        ' "D:\CAM" and name "Welle.par" this gives "D:\CAM\Welle", later extended to
        ' "D:\CAM\Welle_CAM_Mix.par" for a copy or "D:\CAM\Welle_Mix.igs" for an IGES export.
        Eigenschaften.FileNameNew = (TextBox1.Text & "\" & Strings.Left(objDoc.Name, Len(objDoc.Name) - 4))
        Select Case GetSaveAs()
            Case 1  'Saveas Part
                ' A failure anywhere in PartSave lands here, and DelayCompute is switched back on
                ' the application so recompute resumes before the program ends.
                Try
                    PartSave()
                Catch ex As Exception
                    MessageBox.Show("Speichern nicht erfolgreich." & vbLf & ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    app.DelayCompute = False
                End Try
            Case 2  'Saveas IGES
                ' TempSave moves the open document onto a temp file and changes the dimensions
                ' there, so the export below carries the changed values while the original file on
                ' disk stays untouched.
                TempSave()
                Try
                    objDoc.SaveAs(Eigenschaften.FileNameNew & TypTXT & ".igs")
                    objDoc.Close()
                Catch ex As Exception
                    ' The failure is shown, and the document is closed even when the export
                    ' fails, so the original can be reopened below.
                    MessageBox.Show("Export nicht erfolgreich." & vbLf & ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    objDoc.Close()
                End Try
                Try
                    ' FileInfo.Delete does nothing if the file is missing; an IOException, such as
                    ' a file still locked, is ignored and the temp file remains.
                    Dim TempFile As New System.IO.FileInfo(Eigenschaften.TempName)
                    TempFile.Delete()
                Catch ex As System.IO.IOException
                End Try
                ' Reopening the original leaves the user with the unchanged part open in Solid
                ' Edge.
                app.Documents.Open(Eigenschaften.OldFile)
            Case 3  'Saveas Sat
                TempSave()
                Try
                    objDoc.SaveAs(Eigenschaften.FileNameNew & TypTXT & ".sat")
                    objDoc.Close()
                Catch ex As Exception
                    MessageBox.Show("Export nicht erfolgreich." & vbLf & ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    objDoc.Close()
                End Try
                Try
                    Dim TempFile As New System.IO.FileInfo(Eigenschaften.TempName)
                    TempFile.Delete()
                Catch ex As System.IO.IOException
                End Try
                app.Documents.Open(Eigenschaften.OldFile)
            Case 4  'Saveas STEP
                TempSave()
                Try
                    objDoc.SaveAs(Eigenschaften.FileNameNew & TypTXT & ".stp")
                    objDoc.Close()
                Catch ex As Exception
                    MessageBox.Show("Export nicht erfolgreich." & vbLf & ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    objDoc.Close()
                End Try
                Try
                    Dim TempFile As New System.IO.FileInfo(Eigenschaften.TempName)
                    TempFile.Delete()
                Catch ex As System.IO.IOException
                End Try
                app.Documents.Open(Eigenschaften.OldFile)
            Case 5  'Saveas Parasolid
                TempSave()
                Try
                    objDoc.SaveAs(Eigenschaften.FileNameNew & TypTXT & ".x_t")
                    objDoc.Close()
                Catch ex As Exception
                    MessageBox.Show("Export nicht erfolgreich." & vbLf & ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    objDoc.Close()
                End Try
                Try
                    Dim TempFile As New System.IO.FileInfo(Eigenschaften.TempName)
                    TempFile.Delete()
                Catch ex As System.IO.IOException
                End Try
                app.Documents.Open(Eigenschaften.OldFile)
        End Select
        Aus()
    End Sub

    ''' <summary>
    ''' SaveCopyAs writes the copy while the open document stays as it is; the copy is then opened,
    ''' becomes active, and objDoc is repointed to it so that the comment and dimension changes go
    ''' only to the copy.
    ''' </summary>
    Function PartSave()
        objDoc.SaveCopyAs(Eigenschaften.FileNameNew & "_CAM" & TypTXT & ".par")
        app.Documents.Open(Eigenschaften.FileNameNew & "_CAM" & TypTXT & ".par")
        objDoc = CType(app.ActiveDocument, SolidEdgePart.PartDocument)
        ' Recompute is held off while several variables change and switched back on after the
        ' loop, so the model is computed once.
        objDoc.Application.DelayCompute = True
        app.StartCommand(SolidEdgeFramework.SolidEdgeCommandConstants.igViewSheetFitView)
        objSummaryInfo = objDoc.SummaryInfo
        objSummaryInfo.Comments = RichTextBox1.Text
        objDoc.Save()
        objVariables = objDoc.Variables
        objVars = objVariables.Query("*")
        ' For each checked row, the variable named in column 1 is looked up, the first match is
        ' shown without tolerances, with round-off and trailing zeros set, and given column 6
        ' divided by 1000, so a text of 25 becomes 0.025; CDbl reads the text with the current
        ' culture's decimal separator.
        If Eigenschaften.DimView.Items.Count > 0 Then
            For x = 0 To Eigenschaften.DimView.Items.Count - 1
                If Eigenschaften.DimView.Items.Item(x).Checked = True Then
                    objVars = objVariables.Query(Eigenschaften.DimView.Items.Item(x).SubItems(1).Text)
                    objVars.Item(1).DisplayType = CType(1, SolidEdgeFrameworkSupport.DimDispTypeConstants)
                    objVars.Item(1).PrimaryLowerTolerance = ""
                    objVars.Item(1).PrimaryUpperTolerance = ""
                    objVars.Item(1).PrimaryToleranceSymbol = ""
                    objVars.Item(1).Style.PrimaryDecimalRoundOff = CType(6, SolidEdgeConstants.DimDecimalRoundOffTypeConstants)
                    objVars.Item(1).Style.PrimaryTrailingZeros = True
                    objVars.Item(1).Value = CDbl(Eigenschaften.DimView.Items.Item(x).SubItems(6).Text) / 1000
                End If
            Next
        End If
        objDoc.Application.DelayCompute = False
        app.StartCommand(SolidEdgeFramework.SolidEdgeCommandConstants.igViewSheetFitView)
        app.StartCommand(SolidEdgeConstants.SolidEdgeCommandConstants.igApplicationCloseCmd)
        ' The copy is saved again with its new dimensions before it is closed.
        objDoc.Save()
        objDoc.Close()
    End Function

    ''' <summary>
    ''' Builds a temp-folder name from year, month, day, hour, minute and millisecond joined without
    ''' separators or padding, ending in "tmp.par", and stores it in Eigenschaften.TempName so
    ''' Button1_Click can delete the file after the export.
    ''' </summary>
    Function TempSave()
        Dim TempName(7) As String

        TempName(0) = System.IO.Path.GetTempPath()
        TempName(1) = Now.Year
        TempName(2) = Now.Month
        TempName(3) = Now.Day
        TempName(4) = Now.Hour
        TempName(5) = Now.Minute
        TempName(6) = Now.Millisecond
        TempName(7) = "tmp.par"

        Eigenschaften.TempName = TempName(0) & TempName(1) & TempName(2) & TempName(3) & TempName(4) & TempName(5) & TempName(6) & TempName(7)

        ' After SaveAs the open document refers to the temp file, so the original file is not
        ' written again by the steps that follow.
        objDoc.SaveAs(Eigenschaften.TempName)
        app.StartCommand(SolidEdgeFramework.SolidEdgeCommandConstants.igViewSheetFitView)
        objSummaryInfo = objDoc.SummaryInfo
        objSummaryInfo.Comments = RichTextBox1.Text
        objVariables = objDoc.Variables
        objVars = objVariables.Query("*")
        ' Same dimension rewrite as in PartSave, but without holding recompute and without saving;
        ' the changed values exist only in the open document that Button1_Click then exports.
        If Eigenschaften.DimView.Items.Count > 0 Then
            For x = 0 To Eigenschaften.DimView.Items.Count - 1
                If Eigenschaften.DimView.Items.Item(x).Checked = True Then
                    objVars = objVariables.Query(Eigenschaften.DimView.Items.Item(x).SubItems(1).Text)
                    objVars.Item(1).DisplayType = CType(1, SolidEdgeFrameworkSupport.DimDispTypeConstants)
                    objVars.Item(1).PrimaryLowerTolerance = ""
                    objVars.Item(1).PrimaryUpperTolerance = ""
                    objVars.Item(1).PrimaryToleranceSymbol = ""
                    objVars.Item(1).Style.PrimaryDecimalRoundOff = CType(6, SolidEdgeConstants.DimDecimalRoundOffTypeConstants)
                    objVars.Item(1).Style.PrimaryTrailingZeros = True
                    objVars.Item(1).Value = CDbl(Eigenschaften.DimView.Items.Item(x).SubItems(6).Text) / 1000
                End If
            Next
        End If
        app.StartCommand(SolidEdgeFramework.SolidEdgeCommandConstants.igViewSheetFitView)
        app.StartCommand(SolidEdgeConstants.SolidEdgeCommandConstants.igApplicationCloseCmd)

    End Function

    ''' <summary>
    ''' Releases the Solid Edge references and then uses End, which stops the whole process at once,
    ''' so no code after a call to Aus runs and no closing events of the forms are raised.
    ''' </summary>
    Public Function Aus()
        app = Nothing
        objDoc = Nothing
        objVar = Nothing
        objVars = Nothing
        objVariables = Nothing
        objDocuments = Nothing
        objModelLink = Nothing
        objModelLinks = Nothing

        End
    End Function

    ''' <summary>
    ''' Each radio handler stores its type number for the next start and sets the suffix used by
    ''' Button1_Click.
    ''' </summary>
    Private Sub RadioButton1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged
        SetTyp(0)
        TypTXT = "_Höchstmaß"
        TextBox2.Enabled = False
    End Sub

    Private Sub RadioButton2_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton2.CheckedChanged

        SetTyp(1)
        TypTXT = "_Mittelmaß"
    End Sub

    Private Sub RadioButton3_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton3.CheckedChanged
        SetTyp(2)
        TypTXT = "_Kleinstmaß"
    End Sub

    Private Sub RadioButton4_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton4.CheckedChanged
        SetTyp(3)
        TypTXT = "_Mix"
    End Sub

    Private Sub RadioButton5_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton5.CheckedChanged
        SetTyp(4)
        ' The suffix copies the tag box at this moment; later typing is picked up again when OK is
        ' pressed.
        TypTXT = TextBox2.Text
        TextBox2.Enabled = True
    End Sub

    Private Sub TextBox2_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox2.LostFocus
        ' The free tag is stored only when the box loses focus.
        SetDateikennung(TextBox2.Text)
    End Sub

    Private Sub Button3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' The main form is shown again through its shared instance; closing this one means the
        ' next DefInstance access builds a fresh form if the old one was disposed.
        frmMain.DefInstance.Visible = True
        frmSaveAs.DefInstance.Close()
    End Sub
End Class
