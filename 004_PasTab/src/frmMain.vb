' Attaches to a running Solid Edge session and edits settings for a table that is drawn on the
' active draft sheet. On load, the form finds or creates a layer named "Passmaß" and fills its
' controls from the Reg settings. It then writes every field back to Reg as the user edits it.
' Each run builds an UpdateFunktionen object, hands it the sheet objects and some controls, and
' runs its PasTab_Threading on a new thread. Load must run first, because it sets UOM, the sheet
' objects and the layer that every other method reads. OK waits for one last run, while Cancel
' aborts the current one; both then end the process.
Imports SolidEdgeDraft
Imports SolidEdgeFrameworkSupport
Imports SolidEdgeFramework
Imports SolidEdgeConstants
Imports System.ComponentModel
Imports System.Threading
Imports System.Drawing.Text
Imports System.Resources


Public Class frmMain

    ''' <summary>
    ''' Of these Win32 imports, the form load uses GetDC, GetDeviceCaps and ReleaseDC to read the
    ''' screen DPI. MenuItem2_Click uses the window-text, visibility and placement calls to save the
    ''' form position.
    ''' </summary>
    Private Declare Function GetDesktopWindow Lib "user32" () As Integer
    ''' <summary>
    ''' No code assigns this handle, so it keeps its default of zero. GetDC(0) returns the device
    ''' context of the whole screen, and ReleaseDC gets the same zero back.
    ''' </summary>
    Private hWndDesk As Integer
    Private Declare Function GetDC Lib "user32" (ByVal hwnd As Integer) As Integer
    Private hDCDesk As Integer
    ''' <summary>
    ''' Horizontal pixels per logical inch, read once in Load; it chooses one of the three fixed
    ''' form sizes.
    ''' </summary>
    Private logPix As Integer
    Private Declare Function GetDeviceCaps Lib "gdi32" (ByVal hdc As Integer, ByVal nIndex As Integer) As Integer
    ''' <summary>
    ''' The GetDeviceCaps index for logical pixels per inch along the screen width.
    ''' </summary>
    Private Const LOGPIXELSX As Short = 88
    Private Declare Function ReleaseDC Lib "user32" (ByVal hwnd As Integer, ByVal hdc As Integer) As Integer
    Private Declare Function DrawFocusRect Lib "User32" (ByVal hdc As Integer, ByRef lpRect As RECT) As Integer
    Private Declare Function EnumWindows Lib "User32" (ByVal lpEnumFunc As Integer, ByVal lParam As Integer) As Boolean
    Private Declare Function GetWindowText Lib "User32" Alias "GetWindowTextA" (ByVal hwnd As Integer, ByVal lpString As String, ByVal cch As Integer) As Integer
    Private Declare Function GetWindowTextLength Lib "User32" Alias "GetWindowTextLengthA" (ByVal hwnd As Integer) As Integer
    Private Declare Function IsWindowVisible Lib "user32.dll" (ByVal hwnd As Integer) As Integer
    Private Declare Function GetWindowPlacement Lib "User32" (ByVal hwnd As Integer, ByRef lpwndpl As WINDOWPLACEMENT) As Integer

    ''' <summary>
    ''' The running Solid Edge instance, found with GetObject. ResetButton and UpdateSheet switch
    ''' its DelayCompute and ScreenUpdating around a run, and StartThread hands it to the worker.
    ''' </summary>
    Private app As SolidEdgeFramework.Application

    ''' <summary>
    ''' Load sets these only when the active document is a draft. Every later unit conversion goes
    ''' through UOM, so nothing else works without it.
    ''' </summary>
    Private objDoc As SolidEdgeDraft.DraftDocument
    Private objSheet As SolidEdgeDraft.Sheet
    Private objSheetSetup As SolidEdgeDraft.SheetSetup
    Private UOM As SolidEdgeFramework.UnitsOfMeasure

    ''' <summary>
    ''' objTxtboxs is the active sheet's text box collection. Both fields are passed unchanged to
    ''' TestText.TextFeldWidth for width measuring and to the worker.
    ''' </summary>
    Private objTxtboxs As SolidEdgeFrameworkSupport.TextBoxes
    Private objTxtbox As SolidEdgeFrameworkSupport.TextBox

    ''' <summary>
    ''' UpdateSheet refills objVariables and objVars from the document before each run, so the
    ''' worker sees the current variable list.
    ''' </summary>
    Private objVars As SolidEdgeFramework.VariableList
    Private objVarsPM As SolidEdgeFramework.VariableList
    Private objVariables As SolidEdgeFramework.Variables
    Private objVariablesPM As SolidEdgeFramework.Variables

    Private objDim As SolidEdgeFrameworkSupport.Dimension
    Private objDimPM As SolidEdgeFrameworkSupport.Dimension

    '*****************************************************************************
    ' Layer
    Private objLayers As SolidEdgeFramework.Layers
    ''' <summary>
    ''' objLayer is the "Passmaß" layer that the worker draws on. objLayerOld is the layer that was
    ''' active before Load switched layers; OK, Cancel and Closing make it active again.
    ''' </summary>
    Private objLayer, objLayerOld As SolidEdgeFramework.Layer
    Private objAttrSet As SolidEdgeFramework.AttributeSet
    Private objAttributeSet, objAttribute As Object
    Private HLS As SolidEdgeFramework.HighlightSet
    Private WithEvents objCmd As SolidEdgeFramework.Command

    '*****************************************************************************
    ' API
    Private Structure POINTAPI
        Dim x As Integer
        Dim y As Integer
    End Structure
    ''' <summary>
    ''' Four Integers in Win32 order: left, top, right, bottom.
    ''' </summary>
    Private Structure RECT
        Dim Left_Renamed As Integer
        Dim Top_Renamed As Integer
        Dim Right_Renamed As Integer
        Dim Bottom_Renamed As Integer
    End Structure
    ''' <summary>
    ''' Same field order as the Win32 WINDOWPLACEMENT, so GetWindowPlacement can fill it by
    ''' reference.
    ''' </summary>
    Private Structure WINDOWPLACEMENT
        Dim Length As Integer
        Dim flags As Integer
        Dim showCmd As Integer
        Dim ptMinPosition As POINTAPI
        Dim ptMaxPosition As POINTAPI
        Dim rcNormalPosition As RECT
    End Structure
    ''' <summary>
    ''' The restored-state rectangle from the last position save in MenuItem2_Click.
    ''' </summary>
    Private rectan As RECT

    '*****************************************************************************
    ' Variablen
    Private x As Double
    Private y As Double
    Private z As Double

    ''' <summary>
    ''' Scratch values for B1 to B5: h1 is the measured header width and h2 is the width typed in
    ''' the box.
    ''' </summary>
    Private h1 As Double
    Private h2 As Double

    ''' <summary>
    ''' Shared result of the latest unit parse, in the internal unit that UOM.ParseUnit returns.
    ''' Each LostFocus handler and Update_Text_Felder overwrite it before they read it.
    ''' </summary>
    Public Zahl As Double
    Public Zahl_1 As Double
    Public Zahl_2 As Double

    ''' <summary>
    ''' Used as the counter of the layer search in Load; after the loop it holds Count + 1.
    ''' </summary>
    Private LayerIndex As Integer

    ''' <summary>
    ''' The worker started most recently. StartThread overwrites it on each run, so Cancel can abort
    ''' only the newest run and OK can wait only on the newest run.
    ''' </summary>
    Private Thread As System.Threading.Thread

    ''' <summary>
    ''' EnableVisualStyles has to come before InitializeComponent creates the controls, or they are
    ''' drawn without visual styles.
    ''' </summary>
    Public Sub New()

        ' Dieser Aufruf ist für den Windows Form-Designer erforderlich.
        System.Windows.Forms.Application.EnableVisualStyles()
        System.Windows.Forms.Application.DoEvents()
        InitializeComponent()

        ' Fügen Sie alle Initialisierungen nach dem Aufruf von InitializeComponent() hinzu.

    End Sub

    ''' <summary>
    ''' Startup runs in a fixed order: read the settings, size the form for the DPI, attach to Solid
    ''' Edge, pass the key check, read the sheet, set up the layer, then fill the controls. Any
    ''' exception in this sequence goes to the outer catch, which shows its message and stops the
    ''' process.
    ''' </summary>
    Private Sub frmMain_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim GUID As String
        Dim Typ, Color1, Color2 As String

        ' Einstellungen aus der Registry laden   ' Form und Display_Linien
        Reg.GetOption()

        ' With hWndDesk at zero this reads the DPI of the whole screen. The device context is
        ' released right away because only the one number is needed.
        hDCDesk = GetDC(hWndDesk)
        logPix = GetDeviceCaps(hDCDesk, LOGPIXELSX)
        ReleaseDC(hWndDesk, hDCDesk)

        ' 96 selects 528 x 460, 120 selects 672 x 562, and 135 selects 672 x 568. Any other DPI
        ' also gets the 135 size plus a warning. A 144 DPI screen, for example, falls to Case
        ' Else: it gets 672 x 568 and the message box.
        Select Case logPix

            Case 96
                Normalgröße()
            Case 120
                Normalgröße_120()
            Case 135
                Normalgröße_135()
            Case Else
                Normalgröße_135()
                MsgBox("In den Windows-Einstellungen für die Bildschirmanzeige ist die Schriftgröße nicht " & _
                        vbLf & "auf 'kleine Schriftarten' eingestellt." & vbLf & "Dies führt in einigen Bildschirmmasken zu Darstellungsproblemen.", MsgBoxStyle.Exclamation, "Info")

        End Select

        Try
            ' GetObject with no path attaches to an already running instance. If none is running,
            ' it throws and the outer catch ends the process.
            app = CType(GetObject(, "SolidEdge.Application"), SolidEdgeFramework.Application)

            If CDbl("100") = 100 Then
            Else
                MessageBox.Show("Nur für Solid Edge 100.     ", "Info", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                End
            End If

            ' The Reg values must match a fixed key value, or the tool shows a message and ends.
            ' Within that key, the Typ value picks either no further check or a date window.
            GUID = Reg.GetGUID

            Typ = Reg.GetTyp

            Color1 = Reg.GetUseBColor
            Color2 = Reg.GetUseVColor

            Select Case GUID
                Case "{E09F1CA6-8902-413e-A2F4-EEC3C46D4392}"

                    Select Case Typ
                        Case "{0718B62E-1575-46cb-9650-045727915A4F}"

                        Case "{5F248F3F-2EE8-46c6-966B-4B22EAC3BBD0}"
                            ' CDate parses with the current culture; a value it cannot read
                            ' throws, and the outer catch then ends the process.
                            Dim DateEnd As Date = CDate(Color2)
                            Dim DateStart As Date = CDate(Color1)
                            Dim DateNow As Date = DateTime.Today
                            ' The run continues only when today is on or after the date read from
                            ' Color2 and on or before the date read from Color1. Any other Typ
                            ' value with the matching key passes with no check.
                            If DateNow >= DateEnd And DateNow <= DateStart Then
                                MsgBox("SE_Tools Demo   ", MsgBoxStyle.Information, "SE_Tools")
                            Else
                                MsgBox("SE_Tools Demo ist ausgelaufen.", MsgBoxStyle.Information, "SE_Tools")
                                End
                            End If

                    End Select

                    'Verweigerungszone
                Case Else
                    MsgBox("Kein Key für dieses Tool  ", MsgBoxStyle.Information, "Info")
                    'Letzte aktion für dieses Tool
                    End

            End Select

            ' For any other document type, UOM stays Nothing and the Texte call below throws. The
            ' outer catch then ends the process.
            If app.ActiveDocumentType = SolidEdgeFramework.DocumentTypeConstants.igDraftDocument Then
                objDoc = app.ActiveDocument

                objSheet = objDoc.ActiveSheet
                objSheetSetup = objSheet.SheetSetup

                UOM = objDoc.UnitsOfMeasure

                ' These text boxes are what TestText measures header widths against, and the
                ' worker receives the same collection.
                objTxtboxs = CType(objSheet.TextBoxes, SolidEdgeFrameworkSupport.TextBoxes)
                Dim Name As String = ""

                Try

                    ' Chr(10) and vbLf are both line feeds, so an empty line separates the
                    ' background name from the size lines. If reading the background name throws
                    ' before anything is added, the catch builds the label from the two size lines
                    ' only.
                    Name = objSheet.Background.Name & Chr(10)

                    Name = Name & vbLf & "H = " & UOM.FormatUnit(SolidEdgeConstants.UnitTypeConstants.igUnitDistance, objSheetSetup.SheetHeight)
                    Name = Name & vbLf & "B = " & UOM.FormatUnit(SolidEdgeConstants.UnitTypeConstants.igUnitDistance, objSheetSetup.SheetWidth)

                    Label1.Text = Name

                Catch ex As Exception
                    Name = Name & vbLf & "H = " & UOM.FormatUnit(SolidEdgeConstants.UnitTypeConstants.igUnitDistance, objSheetSetup.SheetHeight)
                    Name = Name & vbLf & "B = " & UOM.FormatUnit(SolidEdgeConstants.UnitTypeConstants.igUnitDistance, objSheetSetup.SheetWidth)

                    Label1.Text = Name

                End Try

                ' Blatt compares this string to Integer case values by numeric conversion, so "23"
                ' matches Case 23.
                Blatt(CType(objSheetSetup.SheetSizeOption, String))

                '*****************************************************************************
                ' Layer anlegen

                objLayers = objSheet.Layers

                ' Read before any Activate call, so the restore at the end brings back the user's
                ' own layer.
                objLayerOld = objLayers.ActiveLayer

                ' With one layer or none, no name is checked and a new "Passmaß" layer is added.
                If objLayers.Count > 1 Then

                    Dim LayerVorhanden As Boolean = False
                    Dim cnt As Integer

                    ' The loop does not stop at the first hit, so with duplicate names the last
                    ' matching layer is used. LayerIndex is a class field used as the counter.
                    For LayerIndex = 1 To objLayers.Count

                        ' Exact string comparison of the layer name against the fixed name.
                        If objLayers.Item(LayerIndex).Name = "Passmaß" Then
                            LayerVorhanden = True
                            cnt = LayerIndex
                        End If
                    Next

                    If LayerVorhanden Then
                        objLayer = objLayers.Item(cnt)
                        objLayer.Activate()

                        ' This button is enabled only on the path that reuses an existing layer;
                        ' the Add paths leave it as the designer set it.
                        ToolBarButton7.Enabled = True

                    End If

                    If Not LayerVorhanden Then
                        ' The layer is read back through ActiveLayer right after Add, so the code
                        ' takes the active layer to be the one just added.
                        objLayers.Add("Passmaß")
                        objLayer = objLayers.ActiveLayer

                    End If

                Else

                    objLayers.Add("Passmaß")
                    objLayer = objLayers.ActiveLayer

                End If

            End If

            ' Both calls convert units through UOM, so they have to come after the draft branch
            ' has set it.
            Call Texte()
            Call Linienbreite()

        Catch ex As Exception
            ' Error path for every startup step: show the message, abort the UI thread, then End.
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            System.Threading.Thread.CurrentThread.Abort()
            End
        End Try

    End Sub

    ''' <summary>
    ''' Label5 shows the text of the context menu entry at the stored form index. Then only the
    ''' picture box for that index is shown: index 0 maps to PictureBox4, up to index 4 for
    ''' PictureBox8. An index outside 0–4 makes MenuItems.Item throw.
    ''' </summary>
    Public Sub UpdateForm()

        Label5.Text = ContextMenu1.MenuItems.Item(Reg.GetForm).Text
        Call PickBoxAus()

        If Reg.GetForm = 0 Then PictureBox4.Visible = True
        If Reg.GetForm = 1 Then PictureBox5.Visible = True
        If Reg.GetForm = 2 Then PictureBox6.Visible = True
        If Reg.GetForm = 3 Then PictureBox7.Visible = True
        If Reg.GetForm = 4 Then PictureBox8.Visible = True


    End Sub

    ''' <summary>
    ''' All five boxes are hidden first so that UpdateForm can leave exactly one visible.
    ''' </summary>
    Public Sub PickBoxAus()

        PictureBox4.Visible = False
        PictureBox5.Visible = False
        PictureBox6.Visible = False
        PictureBox7.Visible = False
        PictureBox8.Visible = False


    End Sub

    ''' <summary>
    ''' Fills the line-width combo box. It is called only from Load; a second call would append the
    ''' ten entries again.
    ''' </summary>
    Public Sub Linienbreite()

        Dim Breite As Double
        Try
            ' The first read uses the current culture; the retry swaps a comma for a dot and reads
            ' under the invariant culture, for values written under another decimal separator.
            Breite = Double.Parse(Reg.GetLinienbreite, Globalization.NumberStyles.Float)
        Catch ex As Exception
            Breite = Double.Parse(Replace(Reg.GetLinienbreite, ",", "."), Globalization.CultureInfo.InvariantCulture)
        End Try
        ' The stored width is in the unit that ParseUnit returns. Multiplying by 1000 and parsing
        ' again reads the number in the document's unit. If ParseUnit yields metres and the
        ' document uses millimetres, a stored 0.00035 becomes "0.35" and shows as 0.35 mm.
        ComboBox3.Text = UOM.FormatUnit(SolidEdgeConstants.UnitTypeConstants.igUnitDistance, UOM.ParseUnit(SolidEdgeConstants.UnitTypeConstants.igUnitDistance, CStr(Breite * 1000)))
        ' The nine list entries are typed in the document unit and formatted back, so they show
        ' with the document's unit label.
        ComboBox3.Items.Add(UOM.FormatUnit(SolidEdgeConstants.UnitTypeConstants.igUnitDistance, UOM.ParseUnit(SolidEdgeConstants.UnitTypeConstants.igUnitDistance, CStr(0.13))))
        ComboBox3.Items.Add(UOM.FormatUnit(SolidEdgeConstants.UnitTypeConstants.igUnitDistance, UOM.ParseUnit(SolidEdgeConstants.UnitTypeConstants.igUnitDistance, CStr(0.18))))
        ComboBox3.Items.Add(UOM.FormatUnit(SolidEdgeConstants.UnitTypeConstants.igUnitDistance, UOM.ParseUnit(SolidEdgeConstants.UnitTypeConstants.igUnitDistance, CStr(0.25))))
        ComboBox3.Items.Add(UOM.FormatUnit(SolidEdgeConstants.UnitTypeConstants.igUnitDistance, UOM.ParseUnit(SolidEdgeConstants.UnitTypeConstants.igUnitDistance, CStr(0.35))))
        ComboBox3.Items.Add(UOM.FormatUnit(SolidEdgeConstants.UnitTypeConstants.igUnitDistance, UOM.ParseUnit(SolidEdgeConstants.UnitTypeConstants.igUnitDistance, CStr(0.5))))
        ComboBox3.Items.Add(UOM.FormatUnit(SolidEdgeConstants.UnitTypeConstants.igUnitDistance, UOM.ParseUnit(SolidEdgeConstants.UnitTypeConstants.igUnitDistance, CStr(0.7))))
        ComboBox3.Items.Add(UOM.FormatUnit(SolidEdgeConstants.UnitTypeConstants.igUnitDistance, UOM.ParseUnit(SolidEdgeConstants.UnitTypeConstants.igUnitDistance, CStr(1))))
        ComboBox3.Items.Add(UOM.FormatUnit(SolidEdgeConstants.UnitTypeConstants.igUnitDistance, UOM.ParseUnit(SolidEdgeConstants.UnitTypeConstants.igUnitDistance, CStr(1.4))))
        ComboBox3.Items.Add(UOM.FormatUnit(SolidEdgeConstants.UnitTypeConstants.igUnitDistance, UOM.ParseUnit(SolidEdgeConstants.UnitTypeConstants.igUnitDistance, CStr(2))))

    End Sub

    ''' <summary>
    ''' Even options call PaperTall and the odd option after each calls PaperWide; options -1 and
    ''' -2, and any unlisted one, leave Panel1 as it is.
    ''' </summary>
    Public Sub Blatt(ByVal SheetSizeOption As String)

        Select Case SheetSizeOption

            Case 22
                Call PaperTall()
            Case 23
                Call PaperWide()
                ''''A4 quer
            Case 24
                Call PaperTall()
            Case 25
                Call PaperWide()
            Case 12
                Call PaperTall()
            Case 13
                Call PaperWide()
            Case 14
                Call PaperTall()
            Case 15
                Call PaperWide()
            Case 16
                Call PaperTall()
            Case 17
                Call PaperWide()
            Case 18
                Call PaperTall()
            Case 19
                Call PaperWide()
            Case 20
                Call PaperTall()
            Case 21
                Call PaperWide()
            Case -2

            Case 8
                Call PaperTall()
            Case 9
                Call PaperWide()
            Case 4
                Call PaperTall()
            Case 5
                Call PaperWide()
            Case 0
                Call PaperTall()
            Case 1
                Call PaperWide()
            Case 2
                Call PaperTall()
            Case 3
                Call PaperWide()
            Case 10
                Call PaperTall()
            Case 11
                Call PaperWide()
            Case 6
                Call PaperTall()
            Case 7
                Call PaperWide()

            Case 36
                Call PaperTall()
            Case 37
                Call PaperWide()
            Case 34
                Call PaperTall()
            Case 35
                Call PaperWide()
            Case 32
                Call PaperTall()
            Case 33
                Call PaperWide()
            Case 30
                Call PaperTall()
            Case 31
                Call PaperWide()
            Case 28
                Call PaperTall()
            Case 29
                Call PaperWide()
            Case 26
                Call PaperTall()
            Case 27
                Call PaperWide()
            Case 40
                Call PaperTall()
            Case 41
                Call PaperWide()
            Case 38
                Call PaperTall()
            Case 39
                Call PaperWide()
            Case 42
                Call PaperTall()
            Case 43
                Call PaperWide()
            Case 44
                Call PaperTall()
            Case 45
                Call PaperWide()
            Case 46
                Call PaperTall()
            Case 47
                Call PaperWide()

            Case -1

        End Select


    End Sub

    ''' <summary>
    ''' Both layouts keep Panel1 at the same place and only swap its width and height. Label1 is
    ''' centred in the panel. With a label 40 high, Top = 149 / 2 - 40 / 2 = 54.5, which rounds to
    ''' 54 on assignment to the Integer property.
    ''' </summary>
    Public Sub PaperTall()

        Panel1.Top = 152
        Panel1.Left = 271
        Panel1.Width = 110
        Panel1.Height = 149
        Label1.Top = (Panel1.Height / 2) - (Label1.Height / 2)
        Label1.Left = (Panel1.Width / 2) - (Label1.Width / 2)


    End Sub
    Public Sub PaperWide()

        Panel1.Top = 152
        Panel1.Left = 271
        Panel1.Width = 149
        Panel1.Height = 110
        Label1.Top = (Panel1.Height / 2) - (Label1.Height / 2)
        Label1.Left = (Panel1.Width / 2) - (Label1.Width / 2)


    End Sub
    ''' <summary>
    ''' Fixed outer size for 96 DPI; the two variants below are the sizes for 120 and 135 DPI.
    ''' </summary>
    Public Sub Normalgröße()

        Me.Width = 528
        Me.Height = 460


    End Sub
    Public Sub Normalgröße_120()

        Me.Width = 672
        Me.Height = 562


    End Sub
    Public Sub Normalgröße_135()

        Me.Width = 672
        Me.Height = 568


    End Sub

    ''' <summary>
    ''' Copies every stored setting into the controls. It must run after UOM is set, because every
    ''' length is shown through UOM.FormatUnit.
    ''' </summary>
    Public Sub Texte()

        Form.ActiveForm.Text = "Passmaßtabelle - 100.2.10.00"

        'Einstellungen des ReadOptions auswerten
        Me.Top = Reg.GetPosY
        Me.Left = Reg.GetPosX

        ' Filter values 1, 2 and 3 press toolbar buttons 3, 4 and 5; any other value leaves none
        ' pressed.
        If Reg.GetFilter = 1 Then ToolBarButton3.Pushed = True
        If Reg.GetFilter = 2 Then ToolBarButton4.Pushed = True
        If Reg.GetFilter = 3 Then ToolBarButton5.Pushed = True

        ' Form indexes 0 to 4 check MenuItem3 to MenuItem7; UpdateForm then shows the matching
        ' picture.
        If Reg.GetForm = 0 Then MenuItem3.Checked = True
        If Reg.GetForm = 1 Then MenuItem4.Checked = True
        If Reg.GetForm = 2 Then MenuItem5.Checked = True
        If Reg.GetForm = 3 Then MenuItem6.Checked = True
        If Reg.GetForm = 4 Then MenuItem7.Checked = True
        Call UpdateForm()

        RadioButton1.Text = "Einfügepunkt"
        RadioButton2.Text = "Einfügepunkt"
        RadioButton3.Text = "Einfügepunkt"

        ' Setting Checked fires the CheckedChanged handler, which writes SelectPos back to Reg and
        ' already enables the matching boxes.
        If Reg.GetSelectPos = 1 Then RadioButton1.Checked = True
        If Reg.GetSelectPos = 2 Then RadioButton2.Checked = True
        If Reg.GetSelectPos = 3 Then RadioButton3.Checked = True

        ' Each insertion point enables its own pair of offset boxes: 1 enables TextBox3 and
        ' TextBox2 (T1, T2), 2 enables TextBox1 and TextBox4 (T3, T4), and 3 enables TextBox6 and
        ' TextBox5 (T5, T6).
        If RadioButton1.Checked Then Call EPunktAus() : Call EP_1()
        If RadioButton2.Checked Then Call EPunktAus() : Call EP_2()
        If RadioButton3.Checked Then Call EPunktAus() : Call EP_3()

        Label6.Text = "Linienbreite :"
        Label7.Text = "Linienfarbe :"
        ' The stored font name is put into the text before the list is filled, so it shows even if
        ' no installed family has that name.
        ComboBox1.Text = Reg.GetSchriftart

        Dim InstalledFonts As InstalledFontCollection = New InstalledFontCollection()
        Dim FontArray() As FontFamily = InstalledFonts.Families

        Dim Family As FontFamily
        For Each Family In FontArray
            ComboBox1.Items.Add(Family.Name)
        Next

        Button1.Text = "OK"
        Button2.Text = "Abbrechen"

        'Felder
        GroupBox2.Text = "Spaltenbreite :"

        Dim B1 As Double
        Dim B2 As Double
        Dim B3 As Double
        Dim B4 As Double
        Dim B5 As Double

        ' The text height and the T offsets are stored as raw ParseUnit values and shown with
        ' FormatUnit directly, with no factor of 1000.
        Dim Schriftgrad As Double
        Try
            Schriftgrad = Double.Parse(Reg.GetSchriftgrad, Globalization.NumberStyles.Float)

        Catch ex As Exception
            Schriftgrad = Double.Parse(Replace(Reg.GetSchriftgrad, ",", "."), Globalization.CultureInfo.InvariantCulture)

        End Try
        TextBox7.Text = UOM.FormatUnit(SolidEdgeConstants.UnitTypeConstants.igUnitDistance, Schriftgrad)
        GroupBox1.Text = "Tabellenformate"
        Label2.Text = "Schriftart :"
        Label3.Text = "Schriftgrad :"

        'Tabellenformatwerte
        Dim T1 As Double
        Try
            T1 = Double.Parse(Reg.GetT1, Globalization.NumberStyles.Float)
        Catch ex As Exception
            T1 = Double.Parse(Replace(Reg.GetT1, ",", "."), Globalization.CultureInfo.InvariantCulture)
        End Try

        TextBox3.Text = UOM.FormatUnit(SolidEdgeConstants.UnitTypeConstants.igUnitDistance, T1)

        Dim T2 As Double
        Try
            T2 = Double.Parse(Reg.GetT2, Globalization.NumberStyles.Float)
        Catch ex As Exception
            T2 = Double.Parse(Replace(Reg.GetT2, ",", "."), Globalization.CultureInfo.InvariantCulture)
        End Try
        TextBox2.Text = UOM.FormatUnit(SolidEdgeConstants.UnitTypeConstants.igUnitDistance, T2)

        Dim T3 As Double
        Try
            T3 = Double.Parse(Reg.GetT3, Globalization.NumberStyles.Float)
        Catch ex As Exception
            T3 = Double.Parse(Replace(Reg.GetT3, ",", "."), Globalization.CultureInfo.InvariantCulture)
        End Try
        TextBox1.Text = UOM.FormatUnit(SolidEdgeConstants.UnitTypeConstants.igUnitDistance, T3)

        Dim T4 As Double
        Try
            T4 = Double.Parse(Reg.GetT4, Globalization.NumberStyles.Float)
        Catch ex As Exception
            T4 = Double.Parse(Replace(Reg.GetT4, ",", "."), Globalization.CultureInfo.InvariantCulture)
        End Try
        TextBox4.Text = UOM.FormatUnit(SolidEdgeConstants.UnitTypeConstants.igUnitDistance, T4)

        ' T6 goes to TextBox5 and T5 to TextBox6, matching what the LostFocus handlers of those
        ' boxes write back.
        Dim T6 As Double
        Try
            T6 = Double.Parse(Reg.GetT6, Globalization.NumberStyles.Float)
        Catch ex As Exception
            T6 = Double.Parse(Replace(Reg.GetT6, ",", "."), Globalization.CultureInfo.InvariantCulture)
        End Try
        TextBox5.Text = UOM.FormatUnit(SolidEdgeConstants.UnitTypeConstants.igUnitDistance, T6)

        Dim T5 As Double
        Try
            T5 = Double.Parse(Reg.GetT5, Globalization.NumberStyles.Float)
        Catch ex As Exception
            T5 = Double.Parse(Replace(Reg.GetT5, ",", "."), Globalization.CultureInfo.InvariantCulture)
        End Try
        TextBox6.Text = UOM.FormatUnit(SolidEdgeConstants.UnitTypeConstants.igUnitDistance, T5)


        ' Column widths are stored times 1000, as B1 to B5 write them. CStr and ParseUnit turn
        ' them back into document units, so a stored "25" reads as 25 in the document's unit.
        Try
            B1 = Double.Parse(Reg.GetB1, Globalization.NumberStyles.Float)
        Catch ex As Exception
            B1 = Double.Parse(Replace(Reg.GetB1, ",", "."), Globalization.CultureInfo.InvariantCulture)
        End Try
        TextBox8.Text = UOM.FormatUnit(SolidEdgeConstants.UnitTypeConstants.igUnitDistance, UOM.ParseUnit(SolidEdgeConstants.UnitTypeConstants.igUnitDistance, CStr(B1)))

        Try
            B2 = Double.Parse(Reg.GetB2, Globalization.NumberStyles.Float)
        Catch ex As Exception
            B2 = Double.Parse(Replace(Reg.GetB2, ",", "."), Globalization.CultureInfo.InvariantCulture)
        End Try
        TextBox9.Text = UOM.FormatUnit(SolidEdgeConstants.UnitTypeConstants.igUnitDistance, UOM.ParseUnit(SolidEdgeConstants.UnitTypeConstants.igUnitDistance, CStr(B2)))

        Try
            B3 = Double.Parse(Reg.GetB3, Globalization.NumberStyles.Float)
        Catch ex As Exception
            B3 = Double.Parse(Replace(Reg.GetB3, ",", "."), Globalization.CultureInfo.InvariantCulture)
        End Try
        TextBox10.Text = UOM.FormatUnit(SolidEdgeConstants.UnitTypeConstants.igUnitDistance, UOM.ParseUnit(SolidEdgeConstants.UnitTypeConstants.igUnitDistance, CStr(B3)))

        Try
            B4 = Double.Parse(Reg.GetB4, Globalization.NumberStyles.Float)
        Catch ex As Exception
            B4 = Double.Parse(Replace(Reg.GetB4, ",", "."), Globalization.CultureInfo.InvariantCulture)
        End Try
        TextBox11.Text = UOM.FormatUnit(SolidEdgeConstants.UnitTypeConstants.igUnitDistance, UOM.ParseUnit(SolidEdgeConstants.UnitTypeConstants.igUnitDistance, CStr(B4)))

        Try
            B5 = Double.Parse(Reg.GetB5, Globalization.NumberStyles.Float)
        Catch ex As Exception
            B5 = Double.Parse(Replace(Reg.GetB5, ",", "."), Globalization.CultureInfo.InvariantCulture)
        End Try
        TextBox12.Text = UOM.FormatUnit(SolidEdgeConstants.UnitTypeConstants.igUnitDistance, UOM.ParseUnit(SolidEdgeConstants.UnitTypeConstants.igUnitDistance, CStr(B5)))

        Label4.Text = "Grenzmaß :"


    End Sub

    ''' <summary>
    ''' Clears all five form checks so that the menu handler can check only its own entry.
    ''' </summary>
    Public Sub ResetMenuForm()

        MenuItem3.Checked = False
        MenuItem4.Checked = False
        MenuItem5.Checked = False
        MenuItem6.Checked = False
        MenuItem7.Checked = False

    End Sub

    ''' <summary>
    ''' Disables all six offset boxes; each EP_ routine then re-enables the pair for one insertion
    ''' point and focuses one box of that pair.
    ''' </summary>
    Public Sub EPunktAus()

        TextBox1.Enabled = False
        TextBox2.Enabled = False
        TextBox3.Enabled = False
        TextBox4.Enabled = False
        TextBox5.Enabled = False
        TextBox6.Enabled = False

    End Sub

    Public Sub EP_1()

        TextBox2.Enabled = True
        TextBox3.Enabled = True
        TextBox3.Focus()

    End Sub
    Public Sub EP_2()

        TextBox1.Enabled = True
        TextBox1.Focus()
        TextBox4.Enabled = True

    End Sub
    Public Sub EP_3()

        TextBox6.Enabled = True
        TextBox6.Focus()
        TextBox5.Enabled = True

    End Sub

    ''' <summary>
    ''' Saves the form position to Reg. It is read from the restored rectangle, so a minimised or
    ''' maximised form still records its normal place.
    ''' </summary>
    Private Sub MenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem2.Click

        Dim textLen As Integer

        textLen = GetWindowTextLength(Form.ActiveForm.Handle.ToInt32)
        Dim sMsg As String
        Dim winplace As WINDOWPLACEMENT
        Dim lReturn As Integer

        sMsg = Space(textLen)
        Call GetWindowText(Me.Handle.ToInt32, sMsg, textLen + 1)

        ' Win32 requires Length to hold the structure size before GetWindowPlacement fills the
        ' rest.
        winplace.Length = Len(winplace)
        lReturn = GetWindowPlacement(Me.Handle.ToInt32, winplace)

        ' The position is stored only while the window is visible; otherwise the last saved value
        ' is kept.
        If IsWindowVisible(Me.Handle.ToInt32) Then

            ' rcNormalPosition is the restored-state rectangle in workspace coordinates; Texte later
            ' feeds its Left and Top back into Me.Left and Me.Top, so the work area's offset on its
            ' screen is added.
            rectan = winplace.rcNormalPosition
            Reg.SetPosX(rectan.Left_Renamed + Screen.GetWorkingArea(Me).Left - Screen.GetBounds(Me).Left)
            Reg.SetPosY(rectan.Top_Renamed + Screen.GetWorkingArea(Me).Top - Screen.GetBounds(Me).Top)
        End If

    End Sub

    ''' <summary>
    ''' Toolbar buttons are told apart by their ImageIndex. Images 1 to 3 store a filter and start a
    ''' run, and image 4 commits all fields and starts a run.
    ''' </summary>
    Private Sub ToolBar1_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles ToolBar1.ButtonClick

        Select Case e.Button.ImageIndex
            Case 1
                Call ResetButton()
                ToolBarButton3.Pushed = True
                Reg.SetFilter(1)
                UpdateSheet()
            Case 2
                Call ResetButton()
                ToolBarButton4.Pushed = True
                Reg.SetFilter(2)
                UpdateSheet()
            Case 3
                Call ResetButton()
                ToolBarButton5.Pushed = True
                Reg.SetFilter(3)
                UpdateSheet()
            ' Refresh does not call ResetButton, so screen updating stays on during this run.
            Case 4
                Update_Text_Felder()
                UpdateSheet()
                Visible = True
        End Select

    End Sub

    ''' <summary>
    ''' Turns off recompute and screen updating before a filter run; UpdateSheet turns both back on
    ''' once the worker has started.
    ''' </summary>
    Public Sub ResetButton()

        app.DelayCompute = True
        app.ScreenUpdating = False

        ToolBarButton3.Pushed = False
        ToolBarButton4.Pushed = False
        ToolBarButton5.Pushed = False

    End Sub
    ''' <summary>
    ''' Reg is written first so that UpdateForm reads the new index. Update_Text_Felder then commits
    ''' every field before UpdateSheet starts a run. MenuItem4 to MenuItem7 do the same with indexes
    ''' 1 to 4.
    ''' </summary>
    Private Sub MenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem3.Click

        Reg.SetForm(0)

        ResetMenuForm()
        MenuItem3.Checked = True
        Me.Refresh()

        UpdateForm()
        Update_Text_Felder()
        UpdateSheet()

    End Sub
    Private Sub MenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem4.Click

        Reg.SetForm(1)

        ResetMenuForm()
        MenuItem4.Checked = True

        Me.Refresh()
        UpdateForm()
        Update_Text_Felder()
        UpdateSheet()

    End Sub
    Private Sub MenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem5.Click

        Reg.SetForm(2)

        ResetMenuForm()
        MenuItem5.Checked = True

        Me.Refresh()
        UpdateForm()
        Update_Text_Felder()
        UpdateSheet()

    End Sub
    Private Sub MenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem6.Click

        Reg.SetForm(3)

        ResetMenuForm()
        MenuItem6.Checked = True

        Me.Refresh()
        UpdateForm()
        Update_Text_Felder()
        UpdateSheet()

    End Sub
    Private Sub MenuItem7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem7.Click

        Reg.SetForm(4)

        ResetMenuForm()
        MenuItem7.Checked = True

        Me.Refresh()
        UpdateForm()
        Update_Text_Felder()
        UpdateSheet()

    End Sub
    ''' <summary>
    ''' This runs whenever RadioButton1's Checked changes in either direction, including during the
    ''' restore in Texte, because it does not test Checked.
    ''' </summary>
    Private Sub RadioButton1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged

        Reg.SetSelectPos(1)

        Call EPunktAus()
        Call EP_1()

    End Sub
    Private Sub RadioButton2_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton2.CheckedChanged

        Reg.SetSelectPos(2)
        Call EPunktAus()
        Call EP_2()

    End Sub
    Private Sub RadioButton3_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton3.CheckedChanged

        Reg.SetSelectPos(3)
        Call EPunktAus()
        Call EP_3()


    End Sub
    ''' <summary>
    ''' On a parse error Zahl takes this box's stored T1 again, so Finally puts that value back into
    ''' the box and the registry. The other offset boxes and the text height behave the same way.
    ''' </summary>
    Private Sub TextBox3_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox3.LostFocus
        Try

            Zahl = UOM.ParseUnit(SolidEdgeConstants.UnitTypeConstants.igUnitDistance, TextBox3.Text)

        Catch ex As Exception

            MessageBox.Show("Invalid unit keyin  ", "Error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ' Val reads only a dot as the decimal sign, which is why commas are turned into dots
            ' first. Val stops at the first character it cannot use and gives 0 for an empty
            ' string.
            Zahl = Val(Replace(Reg.GetT1, ",", "."))

        Finally
            TextBox3.Text = UOM.FormatUnit(SolidEdgeConstants.UnitTypeConstants.igUnitDistance, Zahl)
            Reg.SetT1(CStr(Zahl))
        End Try
    End Sub

    ''' <summary>
    ''' Enter moves focus to the other box of the same pair (3 and 2, 1 and 4, 6 and 5). Leaving the
    ''' box fires its LostFocus handler, which commits the value.
    ''' </summary>
    Private Sub TextBox3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox3.KeyDown

        If e.KeyValue = Keys.Enter Then TextBox2.Focus()

    End Sub
    Private Sub TextBox2_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox2.LostFocus
        Try

            Zahl = UOM.ParseUnit(SolidEdgeConstants.UnitTypeConstants.igUnitDistance, TextBox2.Text)

        Catch ex As Exception

            MessageBox.Show("Invalid unit keyin  ", "Error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Zahl = Val(Replace(Reg.GetT2, ",", "."))

        Finally
            TextBox2.Text = UOM.FormatUnit(SolidEdgeConstants.UnitTypeConstants.igUnitDistance, Zahl)
            Reg.SetT2(CStr(Zahl))

        End Try

    End Sub

    Private Sub TextBox2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox2.KeyDown

        If e.KeyValue = Keys.Enter Then TextBox3.Focus()


    End Sub
    Private Sub TextBox1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.LostFocus
        Try

            Zahl = UOM.ParseUnit(SolidEdgeConstants.UnitTypeConstants.igUnitDistance, TextBox1.Text)

        Catch ex As Exception

            MessageBox.Show("Invalid unit keyin  ", "Error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Zahl = Val(Replace(Reg.GetT3, ",", "."))

        Finally
            TextBox1.Text = UOM.FormatUnit(SolidEdgeConstants.UnitTypeConstants.igUnitDistance, Zahl)
            Reg.SetT3(CStr(Zahl))

        End Try


    End Sub

    Private Sub TextBox1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyDown

        If e.KeyValue = Keys.Enter Then TextBox4.Focus()


    End Sub
    Private Sub TextBox4_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox4.LostFocus
        Try

            Zahl = UOM.ParseUnit(SolidEdgeConstants.UnitTypeConstants.igUnitDistance, TextBox4.Text)

        Catch ex As Exception

            MessageBox.Show("Invalid unit keyin  ", "Error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Zahl = Val(Replace(Reg.GetT4, ",", "."))

        Finally
            TextBox4.Text = UOM.FormatUnit(SolidEdgeConstants.UnitTypeConstants.igUnitDistance, Zahl)
            Reg.SetT4(CStr(Zahl))

        End Try

    End Sub
    Private Sub TextBox4_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox4.KeyDown

        If e.KeyValue = Keys.Enter Then TextBox1.Focus()

    End Sub

    Private Sub TextBox6_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox6.LostFocus
        Try

            Zahl = UOM.ParseUnit(SolidEdgeConstants.UnitTypeConstants.igUnitDistance, TextBox6.Text)

        Catch ex As Exception

            MessageBox.Show("Invalid unit keyin  ", "Error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Zahl = Val(Replace(Reg.GetT5, ",", "."))

        Finally
            TextBox6.Text = UOM.FormatUnit(SolidEdgeConstants.UnitTypeConstants.igUnitDistance, Zahl)
            Reg.SetT5(CStr(Zahl))

        End Try

    End Sub
    Private Sub TextBox6_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox6.KeyDown

        If e.KeyValue = Keys.Enter Then TextBox5.Focus()

    End Sub
    Private Sub TextBox5_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox5.LostFocus
        Try

            Zahl = UOM.ParseUnit(SolidEdgeConstants.UnitTypeConstants.igUnitDistance, TextBox5.Text)

        Catch ex As Exception

            MessageBox.Show("Invalid unit keyin  ", "Error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Zahl = Val(Replace(Reg.GetT6, ",", "."))

        Finally
            TextBox5.Text = UOM.FormatUnit(SolidEdgeConstants.UnitTypeConstants.igUnitDistance, Zahl)
            Reg.SetT6(CStr(Zahl))
        End Try

    End Sub
    Private Sub TextBox5_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox5.KeyDown

        If e.KeyValue = Keys.Enter Then TextBox6.Focus()

    End Sub

    ''' <summary>
    ''' Stores the chosen font, then checks every column again against the measured header widths.
    ''' Columns only grow here.
    ''' </summary>
    Private Sub ComboBox1_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedValueChanged

        Reg.SetSchriftart(CStr(ComboBox1.SelectedItem))

        UpdateAlleFelderBreite()

    End Sub

    ''' <summary>
    ''' Enter runs through font, text height and line width in a loop: ComboBox1, TextBox7,
    ''' ComboBox3, then back to ComboBox1.
    ''' </summary>
    Private Sub ComboBox1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBox1.KeyDown

        If e.KeyValue = Keys.Enter Then TextBox7.Focus()

    End Sub
    ''' <summary>
    ''' After the text height is stored, the column widths are checked again, because the header
    ''' widths are measured again at that point.
    ''' </summary>
    Private Sub TextBox7_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox7.LostFocus
        Try

            Zahl = UOM.ParseUnit(SolidEdgeConstants.UnitTypeConstants.igUnitDistance, TextBox7.Text)

        Catch ex As Exception

            MessageBox.Show("Invalid unit keyin  ", "Error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Zahl = Val(Replace(Reg.GetSchriftgrad, ",", "."))

        Finally
            TextBox7.Text = UOM.FormatUnit(SolidEdgeConstants.UnitTypeConstants.igUnitDistance, Zahl)
            Reg.SetSchriftgrad(CStr(Zahl))

            UpdateAlleFelderBreite()

        End Try

    End Sub

    Private Sub TextBox7_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox7.KeyDown

        If e.KeyValue = Keys.Enter Then ComboBox3.Focus()


    End Sub

    ''' <summary>
    ''' Only a valid selection is stored. On a parse error the message is shown and the stored line
    ''' width stays as it was.
    ''' </summary>
    Private Sub ComboBox3_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox3.SelectedValueChanged

        Try

            Zahl = UOM.ParseUnit(SolidEdgeConstants.UnitTypeConstants.igUnitDistance, CStr(ComboBox3.SelectedItem))
            Reg.SetLinienbreite(CStr(Zahl))

        Catch ex As Exception

            MessageBox.Show("Invalid unit keyin." & "  ", "Error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

        End Try

    End Sub

    Private Sub ComboBox3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBox3.KeyDown

        If e.KeyValue = Keys.Enter Then ComboBox1.Focus()

    End Sub

    ''' <summary>
    ''' The parse only checks that the text can be read; B1 parses the box again itself. On failure,
    ''' focus goes back to the box and nothing is written to Reg.
    ''' </summary>
    Private Sub TextBox8_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox8.LostFocus

        Try
            Zahl = UOM.ParseUnit(SolidEdgeConstants.UnitTypeConstants.igUnitDistance, TextBox8.Text)
            B1()
        Catch ex As Exception

            MessageBox.Show("Invalid unit keyin." & "  ", "Error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            TextBox8.Focus()
        Finally

        End Try

    End Sub

    ''' <summary>
    ''' Enter moves through the width boxes in a loop: TextBox8, 9, 10, 11, 12, then back to
    ''' TextBox8.
    ''' </summary>
    Private Sub TextBox8_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox8.KeyDown

        If e.KeyValue = Keys.Enter Then TextBox9.Focus()

    End Sub

    Private Sub TextBox9_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox9.LostFocus

        Try
            Zahl = UOM.ParseUnit(SolidEdgeConstants.UnitTypeConstants.igUnitDistance, TextBox9.Text)
            B2()
        Catch ex As Exception

            MessageBox.Show("Invalid unit keyin  ", "Error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            TextBox9.Focus()
        Finally

        End Try

    End Sub

    Private Sub TextBox9_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox9.KeyDown

        If e.KeyValue = Keys.Enter Then TextBox10.Focus()

    End Sub

    Private Sub TextBox10_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox10.LostFocus

        Try
            Zahl = UOM.ParseUnit(SolidEdgeConstants.UnitTypeConstants.igUnitDistance, TextBox10.Text)
            B3()
        Catch ex As Exception

            MessageBox.Show("Invalid unit keyin  ", "Error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            TextBox10.Focus()
        Finally

        End Try

    End Sub

    Private Sub TextBox10_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox10.KeyDown

        If e.KeyValue = Keys.Enter Then TextBox11.Focus()

    End Sub


    Private Sub TextBox11_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox11.LostFocus

        Try
            Zahl = UOM.ParseUnit(SolidEdgeConstants.UnitTypeConstants.igUnitDistance, TextBox11.Text)
            B4()
        Catch ex As Exception

            MessageBox.Show("Invalid unit keyin  ", "Error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            TextBox11.Focus()
        Finally

        End Try

    End Sub

    Private Sub TextBox11_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox11.KeyDown

        If e.KeyValue = Keys.Enter Then TextBox12.Focus()

    End Sub



    ''' <summary>
    ''' Re-reads every field so that the registry matches the boxes before a run. A failed parse
    ''' shows one message per field; the T boxes and the text height then get their stored value
    ''' back.
    ''' </summary>
    Public Sub Update_Text_Felder()

        ' Commit order: T1 to T6 first, then the text height (which widens the columns), then the
        ' five width checks. Each block is caught on its own, so one bad field does not stop the
        ' others.
        Try
            Zahl = UOM.ParseUnit(SolidEdgeConstants.UnitTypeConstants.igUnitDistance, TextBox3.Text)

        Catch ex As Exception

            MessageBox.Show("Invalid unit keyin  ", "Error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Zahl = Val(Replace(Reg.GetT1, ",", "."))

        Finally
            Reg.SetT1(CStr(Zahl))
            TextBox3.Text = UOM.FormatUnit(SolidEdgeConstants.UnitTypeConstants.igUnitDistance, Zahl)

        End Try


        Try
            Zahl = UOM.ParseUnit(SolidEdgeConstants.UnitTypeConstants.igUnitDistance, TextBox2.Text)

        Catch ex As Exception

            MessageBox.Show("Invalid unit keyin  ", "Error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Zahl = Val(Replace(Reg.GetT2, ",", "."))

        Finally

            TextBox2.Text = UOM.FormatUnit(SolidEdgeConstants.UnitTypeConstants.igUnitDistance, Zahl)
            Reg.SetT2(CStr(Zahl))

        End Try


        Try
            Zahl = UOM.ParseUnit(SolidEdgeConstants.UnitTypeConstants.igUnitDistance, TextBox1.Text)

        Catch ex As Exception

            MessageBox.Show("Invalid unit keyin  ", "Error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Zahl = Val(Replace(Reg.GetT3, ",", "."))

        Finally

            TextBox1.Text = UOM.FormatUnit(SolidEdgeConstants.UnitTypeConstants.igUnitDistance, Zahl)
            Reg.SetT3(CStr(Zahl))

        End Try


        Try
            Zahl = UOM.ParseUnit(SolidEdgeConstants.UnitTypeConstants.igUnitDistance, TextBox4.Text)

        Catch ex As Exception

            MessageBox.Show("Invalid unit keyin  ", "Error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Zahl = Val(Replace(Reg.GetT4, ",", "."))

        Finally

            TextBox4.Text = UOM.FormatUnit(SolidEdgeConstants.UnitTypeConstants.igUnitDistance, Zahl)
            Reg.SetT4(CStr(Zahl))

        End Try


        Try
            Zahl = UOM.ParseUnit(SolidEdgeConstants.UnitTypeConstants.igUnitDistance, TextBox6.Text)

        Catch ex As Exception

            MessageBox.Show("Invalid unit keyin  ", "Error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Zahl = Val(Replace(Reg.GetT5, ",", "."))

        Finally

            TextBox6.Text = UOM.FormatUnit(SolidEdgeConstants.UnitTypeConstants.igUnitDistance, Zahl)
            Reg.SetT5(CStr(Zahl))

        End Try


        Try
            Zahl = UOM.ParseUnit(SolidEdgeConstants.UnitTypeConstants.igUnitDistance, TextBox5.Text)

        Catch ex As Exception

            MessageBox.Show("Invalid unit keyin  ", "Error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Zahl = Val(Replace(Reg.GetT6, ",", "."))

        Finally

            TextBox5.Text = UOM.FormatUnit(SolidEdgeConstants.UnitTypeConstants.igUnitDistance, Zahl)
            Reg.SetT6(CStr(Zahl))

        End Try

        ' Widening runs before B1 to B5, so those checks compare against boxes that
        ' UpdateAlleFelderBreite may already have enlarged.
        Try
            Zahl = UOM.ParseUnit(SolidEdgeConstants.UnitTypeConstants.igUnitDistance, TextBox7.Text)

        Catch ex As Exception

            MessageBox.Show("Invalid unit keyin  ", "Error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Zahl = Val(Replace(Reg.GetSchriftgrad, ",", "."))

        Finally

            TextBox7.Text = UOM.FormatUnit(SolidEdgeConstants.UnitTypeConstants.igUnitDistance, Zahl)
            Reg.SetSchriftgrad(CStr(Zahl))

            UpdateAlleFelderBreite()

        End Try

        ' A width box that fails to parse shows a message and gets focus back. Its previous Reg
        ' value stays, and the next block still runs.
        Try
            Zahl = UOM.ParseUnit(SolidEdgeConstants.UnitTypeConstants.igUnitDistance, TextBox8.Text)
            B1()
        Catch ex As Exception

            MessageBox.Show("Invalid unit keyin." & "  ", "Error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            TextBox8.Focus()
        Finally

        End Try

        Try
            Zahl = UOM.ParseUnit(SolidEdgeConstants.UnitTypeConstants.igUnitDistance, TextBox9.Text)
            B2()
        Catch ex As Exception

            MessageBox.Show("Invalid unit keyin  ", "Error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            TextBox9.Focus()
        Finally
        End Try

        Try
            Zahl = UOM.ParseUnit(SolidEdgeConstants.UnitTypeConstants.igUnitDistance, TextBox10.Text)
            B3()
        Catch ex As Exception

            MessageBox.Show("Invalid unit keyin  ", "Error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            TextBox10.Focus()
        Finally
        End Try

        Try
            Zahl = UOM.ParseUnit(SolidEdgeConstants.UnitTypeConstants.igUnitDistance, TextBox11.Text)
            B4()
        Catch ex As Exception

            MessageBox.Show("Invalid unit keyin  ", "Error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            TextBox11.Focus()
        Finally
        End Try

        Try
            Zahl = UOM.ParseUnit(SolidEdgeConstants.UnitTypeConstants.igUnitDistance, TextBox12.Text)
            B5()
        Catch ex As Exception

            MessageBox.Show("Invalid unit keyin  ", "Error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            TextBox12.Focus()
        Finally
        End Try


    End Sub

    ''' <summary>
    ''' Cancel aborts the newest run if there is one, gives the user's layer back, drops the
    ''' references and ends the process.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click

        ' When no run has started, Thread is Nothing; StopThread swallows the resulting exception.
        Call StopThread(Thread)
        objLayerOld.Activate()
        Me.Visible = False
        Call ResetObj()
        End

    End Sub

    ''' <summary>
    ''' OK writes all fields to the registry, starts one more run and waits for it, restores the
    ''' previous layer and ends the process.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        Me.Visible = False
        Update_Text_Felder()
        Call StartThread()
        ' Join blocks the UI thread until the worker finishes, so the old layer is restored only
        ' after the last run has drawn.
        Thread.Join()
        objLayerOld.Activate()
        Me.Visible = False

        End


    End Sub

    ''' <summary>
    ''' Returns the width of the given text as TestText measures it, parsed into the internal unit.
    ''' </summary>
    Public Function TextW(ByVal Text As String) As Double

        TextW = UOM.ParseUnit(SolidEdgeConstants.UnitTypeConstants.igUnitDistance, TestText.TextFeldWidth(Text, objTxtbox, objTxtboxs, UOM))


    End Function

    ''' <summary>
    ''' Raises any width box that is narrower than its measured header, and writes the new width to
    ''' Reg times 1000. A box already wider is left alone. With a header 0.018 wide and a box at
    ''' 0.015, the box becomes 0.018 formatted and Reg gets "18". The box texts are parsed with no
    ''' catch, so a box that cannot be read sends the exception to the caller.
    ''' </summary>
    Public Sub UpdateAlleFelderBreite()

        Dim T1 As Double = UOM.ParseUnit(SolidEdgeConstants.UnitTypeConstants.igUnitDistance, TestText.TextFeldWidth("  Paßmaß   ", objTxtbox, objTxtboxs, UOM))
        Dim T11 As Double = UOM.ParseUnit(SolidEdgeConstants.UnitTypeConstants.igUnitDistance, TextBox8.Text)


        If T1 > T11 Then
            TextBox8.Text = UOM.FormatUnit(SolidEdgeConstants.UnitTypeConstants.igUnitDistance, T1)
            Reg.SetB1(CStr(T1 * 1000))
        End If

        Dim T2 As Double = UOM.ParseUnit(SolidEdgeConstants.UnitTypeConstants.igUnitDistance, TestText.TextFeldWidth(" Abmaß ", objTxtbox, objTxtboxs, UOM))
        Dim T22 As Double = UOM.ParseUnit(SolidEdgeConstants.UnitTypeConstants.igUnitDistance, TextBox9.Text)

        If T2 > T22 Then
            TextBox9.Text = UOM.FormatUnit(SolidEdgeConstants.UnitTypeConstants.igUnitDistance, T2)
            Reg.SetB2(CStr(T2 * 1000))
        End If

        Dim T3 As Double = UOM.ParseUnit(SolidEdgeConstants.UnitTypeConstants.igUnitDistance, TestText.TextFeldWidth(" Höchstmaß ", objTxtbox, objTxtboxs, UOM))
        Dim T33 As Double = UOM.ParseUnit(SolidEdgeConstants.UnitTypeConstants.igUnitDistance, TextBox10.Text)


        If T3 > T33 Then
            TextBox10.Text = UOM.FormatUnit(SolidEdgeConstants.UnitTypeConstants.igUnitDistance, T3)
            Reg.SetB3(CStr(T3 * 1000))
        End If

        Dim T4 As Double = UOM.ParseUnit(SolidEdgeConstants.UnitTypeConstants.igUnitDistance, TestText.TextFeldWidth(" Mindestmaß ", objTxtbox, objTxtboxs, UOM))
        Dim T44 As Double = UOM.ParseUnit(SolidEdgeConstants.UnitTypeConstants.igUnitDistance, TextBox11.Text)

        If T4 > T44 Then
            TextBox11.Text = UOM.FormatUnit(SolidEdgeConstants.UnitTypeConstants.igUnitDistance, T4)
            Reg.SetB4(CStr(T4 * 1000))
        End If

        Dim T5 As Double = UOM.ParseUnit(SolidEdgeConstants.UnitTypeConstants.igUnitDistance, TestText.TextFeldWidth(" Grenzmaß ", objTxtbox, objTxtboxs, UOM))
        Dim T55 As Double = UOM.ParseUnit(SolidEdgeConstants.UnitTypeConstants.igUnitDistance, TextBox12.Text)

        If T5 > T55 Then
            TextBox12.Text = UOM.FormatUnit(SolidEdgeConstants.UnitTypeConstants.igUnitDistance, T5)
            Reg.SetB5(CStr(T5 * 1000))
        End If

    End Sub

    ''' <summary>
    ''' The variable list is queried again before each run, so variables added or removed since the
    ''' last run reach the worker.
    ''' </summary>
    Public Sub UpdateSheet()

        objVariables = objDoc.Variables
        objVars = CType(objVariables.Query("*"), SolidEdgeFramework.VariableList)

        Call StartThread()

        ' These are set right after Start, while the worker may still be running, not after it
        ' ends.
        app.DelayCompute = False
        app.ScreenUpdating = True


    End Sub

    Private Sub TextBox12_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox12.KeyDown

        If e.KeyValue = Keys.Enter Then TextBox8.Focus()

    End Sub

    Private Sub TextBox12_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox12.LostFocus
        Try
            Zahl = UOM.ParseUnit(SolidEdgeConstants.UnitTypeConstants.igUnitDistance, TextBox12.Text)
            B5()
        Catch ex As Exception

            MessageBox.Show("Invalid unit keyin  ", "Error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            TextBox12.Focus()
        Finally

        End Try

    End Sub

    ''' <summary>
    ''' Sets column 1 to the larger of the typed width and the measured width of its header text.
    ''' Unlike UpdateAlleFelderBreite, it always rewrites both the box and Reg. With h1 = 0.02 and
    ''' h2 = 0.015, the box shows 0.02 formatted and Reg gets "20".
    ''' </summary>
    Public Sub B1()

        h1 = UOM.ParseUnit(SolidEdgeConstants.UnitTypeConstants.igUnitDistance, TestText.TextFeldWidth("  Paßmaß   ", objTxtbox, objTxtboxs, UOM))
        h2 = UOM.ParseUnit(SolidEdgeConstants.UnitTypeConstants.igUnitDistance, TextBox8.Text)

        If h1 > h2 Then
            TextBox8.Text = UOM.FormatUnit(SolidEdgeConstants.UnitTypeConstants.igUnitDistance, h1)
            Reg.SetB1(CStr(h1 * 1000))
        Else
            TextBox8.Text = UOM.FormatUnit(SolidEdgeConstants.UnitTypeConstants.igUnitDistance, h2)
            Reg.SetB1(CStr(h2 * 1000))
        End If
    End Sub

    ''' <summary>
    ''' Same rule as B1 for column 2 and its header text; B3 to B5 repeat it for columns 3 to 5.
    ''' </summary>
    Public Sub B2()

        h1 = UOM.ParseUnit(SolidEdgeConstants.UnitTypeConstants.igUnitDistance, TestText.TextFeldWidth(" Abmaß ", objTxtbox, objTxtboxs, UOM))
        h2 = UOM.ParseUnit(SolidEdgeConstants.UnitTypeConstants.igUnitDistance, TextBox9.Text)

        If h1 > h2 Then
            TextBox9.Text = UOM.FormatUnit(SolidEdgeConstants.UnitTypeConstants.igUnitDistance, h1)
            Reg.SetB2(CStr(h1 * 1000))
        Else
            TextBox9.Text = UOM.FormatUnit(SolidEdgeConstants.UnitTypeConstants.igUnitDistance, h2)
            Reg.SetB2(CStr(h2 * 1000))
        End If
    End Sub

    Public Sub B3()

        h1 = UOM.ParseUnit(SolidEdgeConstants.UnitTypeConstants.igUnitDistance, TestText.TextFeldWidth(" Höchstmaß ", objTxtbox, objTxtboxs, UOM))
        h2 = UOM.ParseUnit(SolidEdgeConstants.UnitTypeConstants.igUnitDistance, TextBox10.Text)

        If h1 > h2 Then
            TextBox10.Text = UOM.FormatUnit(SolidEdgeConstants.UnitTypeConstants.igUnitDistance, h1)
            Reg.SetB3(CStr(h1 * 1000))
        Else
            TextBox10.Text = UOM.FormatUnit(SolidEdgeConstants.UnitTypeConstants.igUnitDistance, h2)
            Reg.SetB3(CStr(h2 * 1000))
        End If
    End Sub

    Public Sub B4()

        h1 = UOM.ParseUnit(SolidEdgeConstants.UnitTypeConstants.igUnitDistance, TestText.TextFeldWidth(" Mindestmaß ", objTxtbox, objTxtboxs, UOM))
        h2 = UOM.ParseUnit(SolidEdgeConstants.UnitTypeConstants.igUnitDistance, TextBox11.Text)

        If h1 > h2 Then
            TextBox11.Text = UOM.FormatUnit(SolidEdgeConstants.UnitTypeConstants.igUnitDistance, h1)
            Reg.SetB4(CStr(h1 * 1000))
        Else
            TextBox11.Text = UOM.FormatUnit(SolidEdgeConstants.UnitTypeConstants.igUnitDistance, h2)
            Reg.SetB4(CStr(h2 * 1000))
        End If
    End Sub

    Public Sub B5()

        h1 = UOM.ParseUnit(SolidEdgeConstants.UnitTypeConstants.igUnitDistance, TestText.TextFeldWidth(" Grenzmaß ", objTxtbox, objTxtboxs, UOM))
        h2 = UOM.ParseUnit(SolidEdgeConstants.UnitTypeConstants.igUnitDistance, TextBox12.Text)

        If h1 > h2 Then
            TextBox12.Text = UOM.FormatUnit(SolidEdgeConstants.UnitTypeConstants.igUnitDistance, h1)
            Reg.SetB5(CStr(h1 * 1000))
        Else
            TextBox12.Text = UOM.FormatUnit(SolidEdgeConstants.UnitTypeConstants.igUnitDistance, h2)
            Reg.SetB5(CStr(h2 * 1000))
        End If
    End Sub

    ''' <summary>
    ''' Aborts the given thread. Any exception is ignored, whether the thread has already ended or
    ''' is Nothing.
    ''' </summary>
    Public Sub StopThread(ByVal Thread As System.Threading.Thread)
        Try
            Thread.Abort()

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Each run gets a new UpdateFunktionen loaded with the current sheet objects, layers, units
    ''' and the controls it updates. The new thread is stored in the Thread field for Cancel and OK.
    ''' </summary>
    Public Sub StartThread()

        Dim Funktionen As New UpdateFunktionen
        Funktionen.ProgressBar1 = ProgressBar1
        Funktionen.objPassmaßLayer = objLayer
        Funktionen.objTxtboxs = objTxtboxs
        Funktionen.objVars = objVars
        Funktionen.objVariables = objVariables
        Funktionen.UOM = UOM
        Funktionen.objSheetSetup = objSheetSetup

        Funktionen.objTxtbox = objTxtbox
        Funktionen.objDim = objDim
        Funktionen.objLayerOld = objLayerOld
        Funktionen.objApp = app
        Funktionen.objToolBar = ToolBar1

        Funktionen.objTabControl = TabControl1
        Funktionen.objButton = Button1
        ' PasTab_Threading runs on its own thread and receives UI controls and COM objects that
        ' were created on this thread.
        Thread = New System.Threading.Thread(AddressOf Funktionen.PasTab_Threading)
        Thread.Start()

    End Sub

    ''' <summary>
    ''' Layer 1 is activated before objLayerOld, and objLayerOld is made visible, before the
    ''' references are dropped.
    ''' </summary>
    Private Sub frmMain_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing

        objLayers.Item(1).Activate()
        objLayerOld.Activate()
        objLayerOld.Show = True
        ResetObj()

    End Sub

    ''' <summary>
    ''' The cursor follows ToolBar1.Enabled, not the tab control's own state: it shows a wait cursor
    ''' while the toolbar is disabled and the default cursor otherwise.
    ''' </summary>
    Private Sub TabControl1_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabControl1.EnabledChanged

        If ToolBar1.Enabled = False Then
            Me.Cursor = Cursors.WaitCursor
        Else
            Me.Cursor = Cursors.Default
        End If

    End Sub

    ''' <summary>
    ''' Sets the document, sheet, layer, text and variable references to Nothing. app and UOM are
    ''' not cleared here.
    ''' </summary>
    Public Sub ResetObj()

        objAttribute = Nothing
        objAttributeSet = Nothing
        objAttrSet = Nothing
        objDim = Nothing
        objDoc = Nothing
        objLayer = Nothing
        objLayerOld = Nothing
        objLayers = Nothing
        objSheet = Nothing
        objSheetSetup = Nothing
        objTxtbox = Nothing
        objTxtboxs = Nothing
        objVariables = Nothing
        objVars = Nothing

    End Sub

    ''' <summary>
    ''' Closing has already called ResetObj, so this second call only sets the same fields to
    ''' Nothing again.
    ''' </summary>
    Private Sub frmMain_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed

        Call ResetObj()

    End Sub


End Class
