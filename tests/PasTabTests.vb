Imports SolidEdgeFrameworkSupport

' The fit-tolerance table behind its licence check: the fields Load sets behind the check are set
' from a drawing of the host stand-in.
Public Class PasTabTests
    Private Shared Function Zeichnung(ByVal ParamArray Weitere() As String) As PasTab.frmMain
        ' The extra dimensions go after the four fixed ones and before the sheet. The sheet is
        ' 0.297 by 0.21 m, with the title box as its only text box. D1 is type 1 without
        ' tolerances.
        Dim app = Host.Öffnen("Tabelle.dft", {
            "Variable|Abstand|0.05",
            "Dimension|D9|0.025|9|H7|+0,021|0",
            "Dimension|D2|0.12|2||0,1|0,05",
            "Dimension|D3|0.01|3||+0,2|-0,1",
            "Dimension|D1|0.04|1|||"}.Concat(Weitere).Concat({
            "Sheet|0.297|0.21|23|A4-Quer",
            "Layer|Default|True",
            "TextBox|Default|0.1|0.1|0.02|0.005|0.0035|Arial|Titel",
            "ActiveLayer|Default"}).ToArray())
        ' SetDefault resets the stored settings, so each test starts from the same sizes and
        ' choices.
        PasTab.Reg.SetDefault()
        Dim frm As New PasTab.frmMain
        Dim doc As SolidEdgeDraft.DraftDocument = app.ActiveDocument
        Dim sheet = doc.ActiveSheet
        ' Load sets these fields only behind the licence check, so they are set here by
        ' reflection. objLayer is the new layer Passmaß that the table's boxes go on, and
        ' objLayerOld is the layer to give back.
        Setze(frm, "app", app)
        Setze(frm, "objDoc", doc)
        Setze(frm, "objSheet", sheet)
        Setze(frm, "objSheetSetup", sheet.SheetSetup)
        Setze(frm, "UOM", doc.UnitsOfMeasure)
        Setze(frm, "objTxtboxs", sheet.TextBoxes)
        Setze(frm, "objLayers", sheet.Layers)
        Setze(frm, "objLayerOld", sheet.Layers.ActiveLayer)
        Setze(frm, "objLayer", sheet.Layers.Add("Passmaß"))
        ' The fields as Texte fills them from the settings.
        For Each Feld In {frm.TextBox1, frm.TextBox2, frm.TextBox3, frm.TextBox4, frm.TextBox5, frm.TextBox6, frm.TextBox7}
            Feld.Text = "5 mm"
        Next
        For Each Feld In {frm.TextBox8, frm.TextBox9, frm.TextBox10, frm.TextBox11, frm.TextBox12}
            Feld.Text = "40 mm"
        Next
        Return frm
    End Function

    ' The boxes on layer Passmaß, each as text@x,y (metres).
    Private Shared Function Boxen(ByVal frm As PasTab.frmMain) As String()
        Dim Liste As New List(Of String)
        Dim boxes As TextBoxes = Lies(frm, "objTxtboxs")
        For i As Integer = 1 To boxes.Count
            Dim t As TextBox = boxes.Item(i)
            ' Only boxes on Passmaß are listed, which leaves out the title. Line feeds show as
            ' "/", and the invariant culture keeps a point in the coordinates whatever the current
            ' culture.
            If t.Layer = "Passmaß" Then Liste.Add(String.Format(Globalization.CultureInfo.InvariantCulture, "{0}@{1:0.#####},{2:0.#####}", t.Text.Replace(vbLf, "/"), t.x, t.y))
        Next
        Return Liste.ToArray()
    End Function

    ' Builds the table as the filter and refresh buttons do, and waits for the worker.
    Private Shared Function Tabelle(ByVal Filter As Integer, ByVal Form As Integer, ByVal Punkt As Integer) As PasTab.frmMain
        Dim frm = Zeichnung()
        PasTab.Reg.SetFilter(Filter)
        PasTab.Reg.SetForm(Form)
        PasTab.Reg.SetSelectPos(Punkt)
        ' The filter, table form and insertion point are stored before UpdateSheet, which starts
        ' the worker that Warte joins.
        frm.UpdateSheet()
        Warte(frm)
        Return frm
    End Function

    <Fact>
    Public Sub TableHasTheHeaderAndOneRowPerDimension()
        Dim frm = Tabelle(1, 0, 2)
        ' A second rebuild must replace the first table, so exactly eight boxes remain: a header
        ' pair and one pair per toleranced dimension in drawing order. Each row lies 0.00573 m
        ' below the last (0.205 - 0.19927). D1 has no tolerances and is not listed.
        frm.UpdateSheet()
        Warte(frm)
        Assert.Equal({"  Paßmaß   @0.005,0.205", " Abmaß @0.025,0.205",
                      "25,00  H7@0.005,0.19927", "+0,021/-0@0.025,0.19927",
                      "120,00  @0.005,0.19354", "+0,1/-0,05@0.025,0.19354",
                      "10,00  @0.005,0.18781", "+0,2/-0,1@0.025,0.18781"}, Boxen(frm))
        Dim boxes As TextBoxes = Lies(frm, "objTxtboxs")
        ' The title box stays item 1. The run writes D2's unsigned tolerances back signed, 0,1 and
        ' 0,05 becoming +0,1 and -0,05.
        Assert.Equal("Titel", boxes.Item(1).Text)
        Assert.Equal(0.02, boxes.Item(2).Width, 9)
        Dim Schicht As SolidEdgeFramework.Layer = Lies(frm, "objLayer")
        Assert.True(Schicht.Show)
        Dim app As SolidEdgeFramework.Application = Lies(frm, "app")
        Dim D2 As Dimension = CType(app.ActiveDocument, SolidEdgeDraft.DraftDocument).Variables.Query("D2").Item(1)
        Assert.Equal("+0,1", D2.PrimaryUpperTolerance)
        Assert.Equal("-0,05", D2.PrimaryLowerTolerance)
        Assert.True(frm.ToolBar1.Enabled)
        Assert.True(frm.Button1.Enabled)
    End Sub

    ' An interference fit keeps its positive lower deviation, an empty tolerance counts as 0, and
    ' settings stored with a decimal point place the rows as the defaults do.
    <Fact>
    Public Sub TableReadsSignsEmptyTolerancesAndEitherSeparator()
        ' P6's lower deviation +0,026 keeps its plus sign, so form 1 shows the limits 10,042 and
        ' 10,026. D0 has no tolerances and shows 10 for both. The two rows are the fourth and
        ' fifth, each 0.00573 m below the one before.
        Dim frm = Zeichnung("Dimension|P6|0.01|3||+0,042|+0,026", "Dimension|D0|0.01|3|||")
        PasTab.Reg.SetFilter(1)
        PasTab.Reg.SetForm(1)
        PasTab.Reg.SetSelectPos(2)
        ' Height and distance are stored with a point here, and the rows still land where the
        ' defaults put them.
        PasTab.Reg.SetHöhe("0.00573")
        PasTab.Reg.SetT3("0.005")
        frm.UpdateSheet()
        Warte(frm)
        Dim b = Boxen(frm)
        Assert.Contains("10,042/10,026@0.025,0.18208", b)
        Assert.Contains("10/10@0.025,0.17635", b)
        Dim app As SolidEdgeFramework.Application = Lies(frm, "app")
        Dim P6 As Dimension = CType(app.ActiveDocument, SolidEdgeDraft.DraftDocument).Variables.Query("P6").Item(1)
        Assert.Equal("+0,026", P6.PrimaryLowerTolerance)
    End Sub

    ' A setting that cannot be read ends the run, which gives back the controls and the layer.
    <Fact>
    Public Sub FailedRunRestoresControlsAndLayer()
        Dim frm = Zeichnung()
        PasTab.Reg.SetFilter(2)
        PasTab.Reg.SetHöhe("keine Zahl")
        Dim app As SolidEdgeFramework.Application = Lies(frm, "app")
        Dim Schicht As SolidEdgeFramework.Layer = Lies(frm, "objLayer")
        ' The worker as StartThread hands it the form's objects.
        Dim Lauf As New PasTab.UpdateFunktionen With {
            .ProgressBar1 = frm.ProgressBar1, .objPassmaßLayer = Schicht, .objTxtboxs = Lies(frm, "objTxtboxs"),
            .objVars = app.ActiveDocument.Variables.Query("*"), .UOM = Lies(frm, "UOM"), .objSheetSetup = Lies(frm, "objSheetSetup"),
            .objLayerOld = Lies(frm, "objLayerOld"), .objApp = app, .objToolBar = frm.ToolBar1, .objTabControl = frm.TabControl1, .objButton = frm.Button1}
        ' PasTab_Threading runs on the test thread, so its exception reaches the test. After it,
        ' the toolbar, tab control and button must be enabled again, and layer Passmaß shown.
        Assert.ThrowsAny(Of Exception)(Sub() Lauf.PasTab_Threading())
        Assert.True(frm.ToolBar1.Enabled)
        Assert.True(frm.TabControl1.Enabled)
        Assert.True(frm.Button1.Enabled)
        Assert.True(Schicht.Show)
    End Sub

    <Theory>
    <InlineData(1, "25,00  H7|120,00  |10,00  ")>
    <InlineData(2, "25,00  H7|10,00  ")>
    <InlineData(3, "120,00  ")>
    Public Sub FiltersKeepTheirDisplayTypes(ByVal Filter As Integer, ByVal Zeilen As String)
        ' Only nominal cells start with 1 or 2 here (25,00, 120,00 and 10,00), so this keeps the
        ' data rows and drops headers and deviations. Filter 1 lists types 9, 2 and 3, filter 2
        ' types 9 and 3, and filter 3 only type 2.
        Dim Text = Boxen(Tabelle(Filter, 0, 2)).Where(Function(b) b.StartsWith("1") Or b.StartsWith("2")).Select(Function(b) b.Split("@"c)(0))
        Assert.Equal(Zeilen, String.Join("|", Text))
    End Sub

    <Theory>
    <InlineData(1, "  Paßmaß   @0.005,0.01073", "25,00  H7@0.005,0.01646")>
    <InlineData(2, "  Paßmaß   @0.005,0.205", "25,00  H7@0.005,0.19927")>
    <InlineData(3, "  Paßmaß   @0.252,0.205", "25,00  H7@0.252,0.19927")>
    Public Sub InsertionPointPlacesTheTable(ByVal Punkt As Integer, ByVal Kopf As String, ByVal Zeile As String)
        ' Point 2 puts the header at the top left, 0.205 m up, and point 3 moves it right to x
        ' 0.252. Point 1 places it low at 0.01073, with the first row one pitch of 0.00573 above
        ' it.
        Dim b = Boxen(Tabelle(1, 0, Punkt))
        Assert.Equal(Kopf, b(0))
        Assert.Equal(Zeile, b(2))
    End Sub

    <Theory>
    <InlineData(0, " Abmaß ", "+0,021/0")>
    <InlineData(1, " Grenzmaß ", "25,021/25")>
    <InlineData(2, " Abmaß | Grenzmaß ", "+0,021/0|25,021/25")>
    <InlineData(3, " Abmaß | Höchstmaß | Mindestmaß ", "+0,021/0|25,021|25")>
    <InlineData(4, " Höchstmaß | Mindestmaß ", "25,021|25")>
    Public Sub TableFormChoosesTheColumns(ByVal Form As Integer, ByVal Köpfe As String, ByVal Werte As String)
        ' Filter 2 lists D9 first. With n captions, the header row has n + 1 boxes counting the
        ' Paßmaß caption, and the next n + 1 boxes are D9's row. Grenzmaß shows upper and lower
        ' limit as two lines.
        Dim b = Boxen(Tabelle(2, Form, 2)).Select(Function(x) x.Split("@"c)(0)).ToArray()
        Dim n As Integer = Köpfe.Split("|"c).Length
        Assert.Equal("  Paßmaß   |" & Köpfe, String.Join("|", b.Take(n + 1)))
        Assert.Equal("25,00  H7|" & Werte, String.Join("|", b.Skip(n + 1).Take(n + 1)))
    End Sub

    <Fact>
    Public Sub ColumnWidthsFollowTheirCaptionsAndNeverNarrow()
        Dim frm = Zeichnung()
        Dim boxes As TextBoxes = Lies(frm, "objTxtboxs")
        Dim UOM As SolidEdgeFramework.UnitsOfMeasure = Lies(frm, "UOM")
        ' TextFeldWidth measures the caption in a text box and removes it again, leaving only the
        ' title. It also stores the row height as 1.6 times the font size. A font size stored with
        ' a point gives the same width.
        Assert.Equal("23,20 mm", PasTab.TestText.TextFeldWidth("  Paßmaß   ", Nothing, boxes, UOM))
        Assert.Equal(1, boxes.Count)
        Assert.Equal(CStr(0.0035 * 1.6), PasTab.Reg.GetHöhe())
        PasTab.Reg.SetSchriftgrad("0.0035")
        Assert.Equal("23,20 mm", PasTab.TestText.TextFeldWidth("  Paßmaß   ", Nothing, boxes, UOM))

        frm.TextBox8.Text = "10 mm"
        ' B1 raises a width below its caption's 23,20 mm to that width and stores it in
        ' millimetres; a wider 50 mm is kept as it is.
        frm.B1()
        Assert.Equal("23,20 mm", frm.TextBox8.Text)
        Assert.Equal(CStr(0.0232 * 1000), PasTab.Reg.GetB1())
        frm.TextBox8.Text = "50 mm"
        frm.B1()
        Assert.Equal("50", PasTab.Reg.GetB1())

        frm.TextBox9.Text = "5 mm"
        frm.TextBox10.Text = "90 mm"
        ' UpdateAlleFelderBreite applies the same rule to the other columns: 5 mm under a 14,80 mm
        ' caption is raised, while 90 mm is kept.
        frm.UpdateAlleFelderBreite()
        Assert.Equal("14,80 mm", frm.TextBox9.Text)
        Assert.Equal("90 mm", frm.TextBox10.Text)
    End Sub

    <Fact>
    Public Sub FieldsAreParsedAndStored()
        Dim frm = Zeichnung()
        frm.TextBox3.Text = "7,5 mm"
        frm.TextBox7.Text = "3,5"
        ' Update_Text_Felder reformats each field with two decimals and stores it in metres,
        ' reading a value without unit, such as "3,5", as millimetres. Column widths are stored in
        ' millimetres, hence 40 for B5. CStr keeps the expected values in the current culture's
        ' format.
        frm.Update_Text_Felder()
        Assert.Equal("7,50 mm", frm.TextBox3.Text)
        Assert.Equal(CStr(0.0075), PasTab.Reg.GetT1())
        Assert.Equal(CStr(0.0035), PasTab.Reg.GetSchriftgrad())
        Assert.Equal("40", PasTab.Reg.GetB5())

        ' A line width stored in metres shows in millimetres in ComboBox3, which holds nine
        ' choices.
        PasTab.Reg.SetLinienbreite("0,00035")
        frm.Linienbreite()
        Assert.Equal("0,35 mm", frm.ComboBox3.Text)
        Assert.Equal(9, frm.ComboBox3.Items.Count)
    End Sub

    ' Load fills the fields from the settings behind the licence check; values stored with a
    ' decimal point read as the defaults with the comma do.
    <Fact>
    Public Sub FieldsShowTheSettingsStoredWithEitherSeparator()
        Dim frm = Zeichnung()
        PasTab.Reg.SetT1("0.0075")
        PasTab.Reg.SetSchriftgrad("0.0035")
        PasTab.Reg.SetB1("25.5")
        ' Texte reads Form.ActiveForm, so a shown window is made active while it runs and closed
        ' afterwards. Values stored with a point read as the comma defaults do, and TextBox2 keeps
        ' its default 5,00 mm.
        Using Aktiv = Host.AktivesFenster()
            frm.Texte()
        End Using
        Assert.Equal("7,50 mm", frm.TextBox3.Text)
        Assert.Equal("5,00 mm", frm.TextBox2.Text)
        Assert.Equal("3,50 mm", frm.TextBox7.Text)
        Assert.Equal("25,50 mm", frm.TextBox8.Text)
    End Sub

    <Fact>
    Public Sub MenuAndButtonsStoreTheirChoiceAndRebuild()
        Dim frm = Zeichnung()
        PasTab.Reg.SetFilter(1)
        frm.TextBox8.Text = "20 mm"
        ' The menu entry stores form 2 and rebuilds the table, whose header then holds a Grenzmaß
        ' column.
        frm.MenuItem5.PerformClick()
        Warte(frm)
        Assert.Equal(2, PasTab.Reg.GetForm())
        Assert.True(frm.MenuItem5.Checked)
        Assert.Contains(Boxen(frm), Function(b) b.StartsWith(" Grenzmaß "))

        ' Toolbar button 5 stores filter 3, which keeps only D2, so no 25,00 row is left.
        Klicke(frm.ToolBar1, frm.ToolBarButton5)
        Warte(frm)
        Assert.Equal(3, PasTab.Reg.GetFilter())
        Assert.True(frm.ToolBarButton5.Pushed)
        Assert.DoesNotContain(Boxen(frm), Function(b) b.StartsWith("25,00"))

        ' Insertion point 3 is stored at once; it enables TextBox6 and disables TextBox3.
        frm.RadioButton3.Checked = True
        Assert.Equal(3, PasTab.Reg.GetSelectPos())
        Assert.True(frm.TextBox6.Enabled)
        Assert.False(frm.TextBox3.Enabled)
    End Sub
End Class
