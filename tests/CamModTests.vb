Imports System.IO
Imports Microsoft.Win32

' The CAM modeller on parts of the host stand-in. The form is not shown: its Load and handlers
' run as their events would, and paths that end the program are left to a try by hand.
Public Class CamModTests
    ''' <summary>
    ''' Loads the stored options and sets the calculation option to 1 before opening. Every search
    ''' in these tests therefore lists each row's result as Höchstmaß, unless a test changes the
    ''' option afterwards. The lines become the part Welle.par in the test folder.
    ''' </summary>
    Private Shared Function Teil(ByVal ParamArray Maße() As String) As SolidEdgeFramework.Application
        CamMod.RegistryOptions.GetOption()
        CamMod.RegistryOptions.SetCal(1)
        Return Host.Öffnen("Welle.par", Maße)
    End Function

    ''' <summary>
    ''' Each line is kind|name|value in metres, and a Dimension adds type, fit, upper and lower
    ''' tolerance. The Variable line is not a dimension, so a search lists three rows, and 0.025 m
    ''' shows as a nominal size of 25.
    ''' </summary>
    Private Shared ReadOnly Welle() As String = {
        "Variable|Abstand|0.05",
        "Dimension|Passung|0.025|9|H7|+0,021|0",
        "Dimension|Laenge|0.12|2||0,1|0,05",
        "Dimension|Breite|0.04|1|||"}

    ' Starts a search as the first toolbar button does, and waits for its worker.
    Private Shared Function Suche(ByVal ParamArray Maße() As String) As CamMod.frmMain
        Dim frm As New CamMod.frmMain
        Teil(Maße)
        ' Load runs before the click, as it would when the form opens, and Warte then blocks until
        ' the search worker has filled the list.
        Rufe(frm, "frmMain_Load", frm, EventArgs.Empty)
        Klicke(frm.ToolBar1, frm.ToolBarButton2)
        Warte(frm)
        Return frm
    End Function

    Private Shared Function Zeile(ByVal frm As CamMod.frmMain, ByVal i As Integer) As String
        ' SubItems(0) is the item's own text, so Skip(1) starts at the name. The cells then are
        ' name, nominal, fit, upper, lower, result and option, which puts the result at
        ' SubItems(6).
        Dim Zellen = frm.ListViewEx1.Items(i).SubItems.Cast(Of ListViewItem.ListViewSubItem)().Skip(1).Select(Function(s) s.Text)
        Return String.Join("|", Zellen)
    End Function

    Private Shared Function Haken(ByVal frm As CamMod.frmMain) As String
        ' Gives one digit per row in list order, 1 for checked, so "100" means only the first row
        ' is checked.
        Return String.Join("", frm.ListViewEx1.Items.Cast(Of ListViewItem)().Select(Function(i) If(i.Checked, "1", "0")))
    End Function

    <Fact>
    Public Sub StartAppliesTheStoredOptions()
        Dim frm As New CamMod.frmMain
        Teil(Welle)
        ' These are set after Teil had set the option to 1, so Load must read them back from
        ' storage. Option 3 checks RadioButton3, opacity 50 gives 0.5, and save format 4 checks
        ' MenuItem4 and names STEP in the status bar.
        CamMod.RegistryOptions.SetCal(3)
        CamMod.RegistryOptions.SetOpacity(50)
        CamMod.RegistryOptions.SetSaveAs(4)
        CamMod.RegistryOptions.SetTopMostMDI(True)
        CamMod.RegistryOptions.SetPosX(210)
        CamMod.RegistryOptions.SetPosY(120)
        Rufe(frm, "frmMain_Load", frm, EventArgs.Empty)
        Assert.Equal("CAM Modeller / Einheit [mm]100.2.2.0", frm.Text)
        Assert.True(frm.RadioButton3.Checked)
        Assert.Equal(0.5, frm.Opacity, 2)
        Assert.True(frm.MenuItemOpacity50.Checked)
        Assert.True(frm.MenuItem4.Checked)
        Assert.Equal("STEP-Dokumenz (*.stp)", frm.StatusBarPanel1.Text)
        Assert.True(frm.TopMost)
        Assert.Equal(210, frm.Left)
        Assert.Equal(120, frm.Top)
        Assert.NotNull(frm.app)
        ' The progress bar sits inside the status bar and fills its client width less 4 pixels.
        Assert.Same(frm.StatusBar1, frm.ProgressBar1.Parent)
        Assert.Equal(frm.StatusBar1.ClientSize.Width - 4, frm.ProgressBar1.Width)
    End Sub

    <Fact>
    Public Sub SaveDialogOpensWithItsStoredChoices()
        CamMod.RegistryOptions.GetOption()
        ' Type 3 is expected to check RadioButton4 and set the private TypTXT suffix to "_Mix",
        ' and save format 2 gives the IGES title.
        CamMod.RegistryOptions.SetTyp(3)
        CamMod.RegistryOptions.SetSaveAs(2)
        CamMod.RegistryOptions.SetAusgabeordner(False)
        CamMod.RegistryOptions.SetAOPfad(Host.Ordner)
        Dim Dialog As New CamMod.frmSaveAs
        Rufe(Dialog, "frmSaveAs_Load", Dialog, EventArgs.Empty)
        Assert.True(Dialog.RadioButton4.Checked)
        Assert.Equal("_Mix", Lies(Dialog, "TypTXT"))
        Assert.Equal("Save as IGES-Dokument (*.igs)", Dialog.Text)
        Assert.False(Dialog.RichTextBox1.Visible)
        Assert.Equal(Host.Ordner, Dialog.TextBox1.Text)
        Assert.True(Dialog.Button4.Enabled)
    End Sub

    <Fact>
    Public Sub SearchCleansTheTolerancesAndListsEachDimension()
        Dim frm = Suche(Welle)
        ' Passung's result 25,021 is 25 plus +0,021 under Höchstmaß. Laenge's tolerances 0,1 and
        ' 0,05 come back signed as +0,1 and -0,05. Breite has no tolerances, so its result is its
        ' nominal 40.
        Assert.Equal(3, frm.ListViewEx1.Items.Count)
        Assert.Equal("Passung|25|H7|+0,021|0|25,021|Höchstmaß", Zeile(frm, 0))
        Assert.Equal("Laenge|120||+0,1|-0,05|120,1|Höchstmaß", Zeile(frm, 1))
        Assert.Equal("Breite|40||||40|Höchstmaß", Zeile(frm, 2))
        Assert.True(frm.ListViewEx1.Items(0).Font.Bold)
        ' After the search the selection buttons are enabled and the search button is disabled.
        Assert.True(frm.ToolBarButton4.Enabled)
        Assert.True(frm.ToolBarButton9.Enabled)
        Assert.False(frm.ToolBarButton2.Enabled)
    End Sub

    <Fact>
    Public Sub CleaningFillsPlaceholdersAndRepairsSignsAndZeros()
        ' Nominal 0.01 m lists as 10 in every row. A has only a bare comma and an empty lower
        ' tolerance, which become +0,000 and -0,000. B's stray space and doubled sign are reduced
        ' to one sign with a leading 0, and C is already clean.
        Dim frm = Suche("Variable|V|0.5",
                        "Dimension|A|0.01|9|H7|,|",
                        "Dimension|B|0.01|9|g6| +,05|--,02",
                        "Dimension|C|0.01|2||0,2|-0,1",
                        "Dimension|R|0.01|1|H7||",
                        "Dimension|D|0.01|2||0.1|0.05",
                        "Dimension|E|0.01|2|||")
        Assert.Equal(6, frm.ListViewEx1.Items.Count)
        Assert.Equal("A|10|H7|+0,000|-0,000|10|Höchstmaß", Zeile(frm, 0))
        Assert.Equal("B|10|g6|+0,05|-0,02|10,05|Höchstmaß", Zeile(frm, 1))
        Assert.Equal("C|10||+0,2|-0,1|10,2|Höchstmaß", Zeile(frm, 2))
        ' R is a fit without tolerances: its tolerance cells stay empty and its result is the
        ' nominal. It also shows red and not bold, unlike the toleranced fit in row 0.
        Assert.Equal("R|10|H7|||10|Höchstmaß", Zeile(frm, 3))
        Assert.Equal(Color.Red, frm.ListViewEx1.Items(3).ForeColor)
        Assert.False(frm.ListViewEx1.Items(3).Font.Bold)
        ' A tolerance written with a point is read as a decimal, and an empty one as 0.
        Assert.Equal("D|10||+0,1|-0,05|10,1|Höchstmaß", Zeile(frm, 4))
        Assert.Equal("E|10||+0|-0|10|Höchstmaß", Zeile(frm, 5))
    End Sub

    ' Under a culture with the decimal point the placeholders take the point, and a tolerance
    ' written with a comma is read as a decimal.
    <Fact>
    Public Sub CleaningFollowsADecimalPointCulture()
        ' The culture is set before Suche so the search worker, started afterwards, formats with
        ' en-US. Finally resets it so later tests see the default again.
        Globalization.CultureInfo.DefaultThreadCurrentCulture = New Globalization.CultureInfo("en-US")
        Try
            Dim frm = Suche("Dimension|A|0.01|9|H7|,|", "Dimension|C|0.01|2||0,2|-0,1")
            Assert.Equal("A|10|H7|+0.000|-0.000|10|Höchstmaß", Zeile(frm, 0))
            Assert.Equal("C|10||+0.2|-0.1|10.2|Höchstmaß", Zeile(frm, 1))
        Finally
            Globalization.CultureInfo.DefaultThreadCurrentCulture = Nothing
        End Try
    End Sub

    <Fact>
    Public Sub RulesAddTheTolerancesToTheNominalSize()
        ' Höchstmaß adds the upper tolerance, and Mittelmaß adds the mean of both: 25 + (0,021 +
        ' 0)/2 = 25,0105. Kleinstmaß adds the lower one: 120 - 0,05 = 119,95. Empty tolerances
        ' count as 0, and a point in a tolerance reads as the comma does.
        Assert.Equal("25,021", CamMod.Rechenoptionen.Höchstmaß("25", "+0,021"))
        Assert.Equal("25,0105", CamMod.Rechenoptionen.Mittelmaß("25", "+0,021", "0"))
        Assert.Equal("119,95", CamMod.Rechenoptionen.Kleinstmaß("120", "-0,05"))
        Assert.Equal("40", CamMod.Rechenoptionen.Mittelmaß("40", "", ""))
        Assert.Equal("25,021", CamMod.Rechenoptionen.Höchstmaß("25", "+0.021"))
    End Sub

    <Fact>
    Public Sub SelectionButtonsCheckAllNoneFitsOrPlusMinus()
        Dim frm = Suche(Welle)
        ' Button 4 checks all rows, and a checked row is expected to take a Lavender background.
        Klicke(frm.ToolBar1, frm.ToolBarButton4)
        Assert.Equal("111", Haken(frm))
        Assert.Equal(Color.Lavender, frm.ListViewEx1.Items(2).BackColor)
        Klicke(frm.ToolBar1, frm.ToolBarButton5)
        Assert.Equal("000", Haken(frm))
        ' Button 6 checks only rows with a fit, here Passung (H7). Button 7 checks only rows with
        ' a plus/minus tolerance, here Laenge, and stays pushed.
        Klicke(frm.ToolBar1, frm.ToolBarButton6)
        Assert.Equal("100", Haken(frm))
        Klicke(frm.ToolBar1, frm.ToolBarButton7)
        Assert.Equal("010", Haken(frm))
        Assert.True(frm.ToolBarButton7.Pushed)
    End Sub

    <Fact>
    Public Sub OptionButtonsRecomputeEveryRowAndAreStored()
        Dim frm = Suche(Welle)
        ' Setting a radio button raises its handler, which recomputes every row and stores the
        ' option: 2 is Mittelmaß, 3 Kleinstmaß.
        frm.RadioButton2.Checked = True
        Assert.Equal("Passung|25|H7|+0,021|0|25,0105|Mittelmaß", Zeile(frm, 0))
        Assert.Equal(2, CamMod.RegistryOptions.GetCal())
        frm.RadioButton3.Checked = True
        Assert.Equal("Laenge|120||+0,1|-0,05|119,95|Kleinstmaß", Zeile(frm, 1))
        Assert.Equal(3, CamMod.RegistryOptions.GetCal())
    End Sub

    <Fact>
    Public Sub RowOptionFromTheMenuOrTheComboRecomputesThatRow()
        Dim frm = Suche(Welle)
        ' Reading Handle creates the list's window, without which the items have no bounds to
        ' click into. The point 5,5 inside row 1 then hits Laenge.
        Assert.NotEqual(IntPtr.Zero, frm.ListViewEx1.Handle)
        Dim Mitte As Point = frm.ListViewEx1.Items(1).Bounds.Location + New Size(5, 5)
        Rufe(frm.ListViewEx1, "OnMouseDown", New MouseEventArgs(MouseButtons.Right, 1, Mitte.X, Mitte.Y, 0))
        ' The right click selects that row and checks the menu entry of its current option, 1 for
        ' Höchstmaß. Choosing option 3 recomputes only that row, so Passung keeps 25,021.
        Assert.True(frm.MnuItemOption_1.Checked)
        frm.MnuItemOption_3.PerformClick()
        Assert.Equal("Laenge|120||+0,1|-0,05|119,95|Kleinstmaß", Zeile(frm, 1))
        Assert.Equal("Passung|25|H7|+0,021|0|25,021|Höchstmaß", Zeile(frm, 0))

        ' The combo applies its choice to the row in ListViewIndex; index 1 gives Mittelmaß,
        ' putting 25,0105 in row 0's result cell.
        CamMod.Eigenschaften.ListViewIndex = 0
        frm.FlatComboBox1.SelectedIndex = 1
        Assert.Equal("25,0105", frm.ListViewEx1.Items(0).SubItems(6).Text)
    End Sub

    <Fact>
    Public Sub MenusStoreSaveFormatAndAlwaysOnTop()
        Dim frm As New CamMod.frmMain
        ' No Load runs here, so the menu handlers must store the choice themselves. MenuItem2 sets
        ' save format 2 and unchecks the other format entries.
        CamMod.RegistryOptions.GetOption()
        frm.MenuItem2.PerformClick()
        Assert.Equal(2, CamMod.RegistryOptions.GetSaveAs())
        Assert.Equal("IGES-Dokument (*.igs)", frm.StatusBarPanel1.Text)
        Assert.True(frm.MenuItem2.Checked)
        Assert.False(frm.MenuItem1.Checked)
        ' The always-on-top entry toggles, so the test compares with the state before the click
        ' rather than with a fixed value.
        Dim Vorher As Boolean = frm.TopMost
        frm.mnuVordergrundAnsicht.PerformClick()
        Assert.Equal(Not Vorher, CamMod.RegistryOptions.GetTopMostMDI())
        Assert.Equal(Not Vorher, frm.TopMost)
    End Sub

    ' frmSaveAs as its OK button leaves it: the host, the part and the output name set.
    Private Shared Function Speichern(ByVal frm As CamMod.frmMain) As CamMod.frmSaveAs
        ' Button 6 leaves only the fit row Passung checked. The dialog's private fields app,
        ' objDoc and TypTXT are set by reflection as its Load would set them.
        Klicke(frm.ToolBar1, frm.ToolBarButton6)
        CamMod.Eigenschaften.DimView = frm.ListViewEx1
        CamMod.Eigenschaften.FileNameNew = Path.Combine(Host.Ordner, "Neu")
        Dim Dialog As New CamMod.frmSaveAs
        Setze(Dialog, "app", frm.app)
        Setze(Dialog, "objDoc", frm.app.ActiveDocument)
        Setze(Dialog, "TypTXT", "_Mix")
        Dialog.RichTextBox1.Text = "CAM"
        Return Dialog
    End Function

    <Fact>
    Public Sub PartCopyHoldsTheCheckedSizesAndTheComment()
        Dim frm = Suche(Welle)
        Speichern(frm).PartSave()
        ' The checked Passung is written with its result 25,021 mm as 0.025021 m, type 1 and no
        ' fit or tolerances. The unchecked Laenge keeps its cleaned tolerances, and the original
        ' part stays the active document.
        Dim Kopie As String = File.ReadAllText(Path.Combine(Host.Ordner, "Neu_CAM_Mix.par"))
        Assert.Contains("Comments|CAM", Kopie)
        Assert.Contains("Dimension|Passung|0.025021|1|||", Kopie)
        Assert.Contains("Dimension|Laenge|0.12|2||+0,1|-0,05", Kopie)
        Assert.Contains("Welle.par", frm.app.ActiveDocument.FullName)
    End Sub

    <Fact>
    Public Sub ExportStartsFromATemporaryCopyWithTheSizes()
        Dim frm = Suche(Welle)
        Dim Dialog = Speichern(frm)
        ' TempSave writes a copy under TempName and leaves it open as the active document. The
        ' copy holds the comment and Passung's result in metres with an empty upper tolerance. The
        ' test deletes the file afterwards.
        Dialog.TempSave()
        Assert.True(File.Exists(CamMod.Eigenschaften.TempName))
        Dim Temp As SolidEdgePart.PartDocument = frm.app.ActiveDocument
        Assert.Equal(CamMod.Eigenschaften.TempName, Temp.FullName)
        Assert.Equal("CAM", Temp.SummaryInfo.Comments)
        Dim Passung As SolidEdgeFrameworkSupport.Dimension = Temp.Variables.Query("Passung").Item(1)
        Assert.Equal(0.025021, Passung.Value, 9)
        Assert.Equal("", Passung.PrimaryUpperTolerance)
        File.Delete(CamMod.Eigenschaften.TempName)
    End Sub
End Class
