''' <summary>
''' Main window that attaches to a running Solid Edge part document, lists the document's variables
''' in ListViewEx1 and computes one limit size per row. Form_Load checks screen DPI and restores
''' saved options from RegistryOptions. It then checks the application version, a registry-held demo
''' period and the document type, and ends the process if any check fails. The Start toolbar button
''' queries every variable and hands them, with the list and its controls, to an UpdateFunktionen
''' worker on its own thread. Radio buttons, the row context menu and the in-cell combo box write
''' the option text into column 7 and its result into column 6. The shared fields x, ListViewIndex
''' and Thread link these handlers.
''' </summary>
Public Class frmMain

#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' Visual styles are enabled before InitializeComponent so the controls it creates are drawn
    ''' with them.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        System.Windows.Forms.Application.EnableVisualStyles()
        System.Windows.Forms.Application.DoEvents()

        InitializeComponent()

        'Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu

    End Sub

    Private Shared m_vb6FormDefInstance As frmMain
    Private Shared m_InitializingDefInstance As Boolean

    ''' <summary>
    ''' Lazily creates the single form instance and creates a new one once the previous form has
    ''' been disposed, so callers never get a disposed window back.
    ''' </summary>
    Public Shared Property DefInstance() As frmMain
        Get
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                ' The flag is true only while the constructor of the new instance runs.
                m_InitializingDefInstance = True
                m_vb6FormDefInstance = New frmMain()
                m_InitializingDefInstance = False
            End If
            DefInstance = m_vb6FormDefInstance
        End Get
        Set(ByVal Value As frmMain)
            ' Lets callers replace the cached instance; assigning Nothing makes the next Get build
            ' a fresh form.
            m_vb6FormDefInstance = Value
        End Set
    End Property

#End Region

    ''' <summary>
    ''' Windows Forms and the COM automation objects used here need a single-threaded apartment on
    ''' the startup thread.
    ''' </summary>
    <STAThread()> _
    Public Shared Sub Main()
        ' The message loop runs on the shared instance, so DefInstance and the running window are
        ' the same object.
        Application.Run(DefInstance)
    End Sub

#Region "Code-Bereich"

#Region "Declarations"

    Private Declare Function DrawFocusRect Lib "User32" (ByVal hDC As Integer, ByRef lpRect As RECT) As Integer
    Private Declare Function EnumWindows Lib "User32" (ByVal lpEnumFunc As Integer, ByVal lParam As Integer) As Boolean
    Private Declare Function GetWindowText Lib "User32" Alias "GetWindowTextA" (ByVal hwnd As Integer, ByVal lpString As String, ByVal cch As Integer) As Integer
    Private Declare Function GetWindowTextLength Lib "User32" Alias "GetWindowTextLengthA" (ByVal hwnd As Integer) As Integer
    Private Declare Function IsWindowVisible Lib "user32.dll" (ByVal hwnd As Integer) As Integer
    ''' <summary>
    ''' The caller must set Length to the structure size before the call, as MenuItemSetPos does.
    ''' </summary>
    Private Declare Function GetWindowPlacement Lib "User32" (ByVal hwnd As Integer, ByRef lpwndpl As WINDOWPLACEMENT) As Integer
    Private Declare Function GetDesktopWindow Lib "user32" () As Integer
    Private Declare Function GetDC Lib "user32" (ByVal hwnd As Integer) As Integer
    Private Declare Function GetDeviceCaps Lib "gdi32" (ByVal hdc As Integer, ByVal nIndex As Integer) As Integer
    Private Declare Function ReleaseDC Lib "user32" (ByVal hwnd As Integer, ByVal hdc As Integer) As Integer
    Private Const LOGPIXELSX As Short = 88    '  Logical pixels/inch in X

    Private Structure POINTAPI
        Dim x As Integer
        Dim y As Integer
    End Structure

    Private Structure RECT
        Dim Left_Renamed As Integer
        Dim Top_Renamed As Integer
        Dim Right_Renamed As Integer
        Dim Bottom_Renamed As Integer
    End Structure

    ''' <summary>
    ''' Shared row index: the toolbar loops and the radio handlers leave it at Items.Count, and
    ''' ListViewEx1_MouseDown sets it to the right-clicked row just before the MnuItemOption
    ''' handlers read it.
    ''' </summary>
    Dim x As Integer
    Dim itmX As ListViewItem

    Private Structure WINDOWPLACEMENT
        Dim Length As Integer
        Dim flags As Integer
        Dim showCmd As Integer
        Dim ptMinPosition As POINTAPI
        Dim ptMaxPosition As POINTAPI
        Dim rcNormalPosition As RECT

    End Structure
    ''' <summary>
    ''' Holds the last window rectangle read by MenuItemSetPos.
    ''' </summary>
    Private rectan As RECT

    ''' <summary>
    ''' Live automation objects of the attached application; Aus sets them to Nothing just before
    ''' the process ends.
    ''' </summary>
    Public app As SolidEdgeFramework.Application
    Public objDoc As SolidEdgePart.PartDocument
    Private objVar As SolidEdgeFramework.variable
    Private objVars As SolidEdgeFramework.VariableList
    Private objVariables As SolidEdgeFramework.Variables
    Private objDim As SolidEdgeFrameworkSupport.Dimension
    ''' <summary>
    ''' Created in Form_Load from ProgressBar1, StatusBar1 and the numbers 1 and 2.
    ''' </summary>
    Friend sbcProgressBar As StatusBarChild
    ''' <summary>
    ''' Only the worker started last is kept, so StopThread and the cancel button can abort only
    ''' that one.
    ''' </summary>
    Dim Thread As System.Threading.Thread
    Private objHighlightSets As SolidEdgeFramework.HighlightSets
    Private objHighlightSet As SolidEdgeFramework.HighlightSet
#End Region
#Region "ProjectData"
    ''' <summary>
    ''' Never assigned here, so it stays 0, and GetDC(0) returns the device context of the whole
    ''' screen.
    ''' </summary>
    Private hWndDesk As Integer
    Private hDCDesk As Integer

#End Region

#End Region

#Region "Load-Form"
    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim Sang As String
        Dim Part As String
        Dim SyBFarbe As String
        Dim SyVFarbe As String
        Dim Bis As Date
        Dim Von As Date
        Dim Heute As Date

        'Setting the desktop screen resolution
        hDCDesk = GetDC(hWndDesk)
        ' The screen DC is released right after the DPI is read, because GetDC handles must be
        ' returned with ReleaseDC.
        logPix = GetDeviceCaps(hDCDesk, LOGPIXELSX)
        ReleaseDC(hWndDesk, hDCDesk)

        ' Only 96 and 120 DPI have a fitted layout; at 120 the form grows to 830 wide, with the
        ' list at 684 and the group box moved to 692. Every other value shows the message and End
        ' terminates the application.
        Select Case logPix
            Case 96
                Me.Width = 715
                Me.Height = 304
                ListViewEx1.Width = 600
                GroupBox1.Left = 602
            Case 120
                ListViewEx1.Width = 684
                GroupBox1.Left = 692
                GroupBox1.Width = 129
                Me.Width = 830
            Case Else
                MsgBox("In den Windows-Einstellungen für die Bildschirmanzeige ist die Schriftgröße nicht " & vbLf & _
                            "auf 'kleine Schriftarten' eingestellt." & vbLf & _
                            "Dies führt in einigen Bildschirmmasken zu Darstellungsproblemen.", MsgBoxStyle.ApplicationModal + MsgBoxStyle.Exclamation, "Info")

                End
        End Select

        ' The title joins a caption and the assembly version from Eigenschaften.
        Me.Text = Eigenschaften.TitelfrmMain & Eigenschaften.AssemblyVersion
        StatusBarPanel2.Text = ""
        ' The progress bar starts hidden and is shown only while rows are recomputed or filled.
        sbcProgressBar = New StatusBarChild(ProgressBar1, StatusBar1, 1, 2)
        ProgressBar1.Value = 0
        ProgressBar1.Visible = False

        ' Liest Position
        RegistryOptions.GetOption()
        ' GetOption is called first so the following GetPos, GetCal, GetOpacity, GetSaveAs and
        ' GetTopMostMDI calls read the loaded values.
        Me.Top = RegistryOptions.GetPosY
        Me.Left = RegistryOptions.GetPosX


        ' Liest die Option der Rechenotionen
        Select Case RegistryOptions.GetCal()
            ' Setting Checked raises CheckedChanged, which writes the same option back with SetCal
            ' and, with the list still empty, only shows and hides the progress bar. Any value
            ' other than 1 to 3 leaves all three radios unchecked.
            Case 1
                RadioButton1.Checked = True
                FlatComboBox1.Text = "Höchstmaß"
            Case 2
                RadioButton2.Checked = True
                FlatComboBox1.Text = "Mittelmaß"
            Case 3
                RadioButton3.Checked = True
                FlatComboBox1.Text = "Kleinstmaß"
        End Select


        'Setting the Opacity of the Form
        Dim OpacityWert As Integer

        ' Only multiples of 10 from 10 to 100 are recognised; any other stored value leaves the
        ' default opacity and no menu item checked.
        OpacityWert = RegistryOptions.GetOpacity
        If OpacityWert = 100 Then
            MenuItemOpacity100.Checked = True
            Me.Opacity = 1.0
        ElseIf OpacityWert = 90 Then
            MenuItemOpacity90.Checked = True
            Me.Opacity = 0.9
        ElseIf OpacityWert = 80 Then
            MenuItemOpacity80.Checked = True
            Me.Opacity = 0.8
        ElseIf OpacityWert = 70 Then
            MenuItemOpacity70.Checked = True
            Me.Opacity = 0.7
        ElseIf OpacityWert = 60 Then
            MenuItemOpacity60.Checked = True
            Me.Opacity = 0.6
        ElseIf OpacityWert = 50 Then
            MenuItemOpacity50.Checked = True
            Me.Opacity = 0.5
        ElseIf OpacityWert = 40 Then
            MenuItemOpacity40.Checked = True
            Me.Opacity = 0.4
        ElseIf OpacityWert = 30 Then
            MenuItemOpacity30.Checked = True
            Me.Opacity = 0.3
        ElseIf OpacityWert = 20 Then
            MenuItemOpacity20.Checked = True
            Me.Opacity = 0.2
        ElseIf OpacityWert = 10 Then
            MenuItemOpacity10.Checked = True
            Me.Opacity = 0.1
        End If

        ' The context menu takes the radio texts because rows store this text in column 7 and
        ' ListViewEx1_MouseDown compares against it; the texts must stay identical.
        MnuItemOption_1.Text = RadioButton1.Text
        ' Any text change to the radios must be made before this copy, or the checkmarks in the
        ' context menu stop matching the rows.
        MnuItemOption_2.Text = RadioButton2.Text
        MnuItemOption_3.Text = RadioButton3.Text

        ' Codes 1 to 5 choose the export format; another value checks no menu item and leaves
        ' StatusBarPanel1 as designed.
        Select Case RegistryOptions.GetSaveAs
            Case 1
                MenuItem1.Checked = True
                StatusBarPanel1.Text = "Part-Dokument (*.par)"
            Case 2
                MenuItem2.Checked = True
                StatusBarPanel1.Text = "IGES-Dokument (*.igs)"
            Case 3
                MenuItem3.Checked = True
                StatusBarPanel1.Text = "ACIS-Dokument (*.sat)"
            Case 4
                MenuItem4.Checked = True
                StatusBarPanel1.Text = "STEP-Dokumenz (*.stp)"
            Case 5
                MenuItem5.Checked = True
                StatusBarPanel1.Text = "Parasolid-Dokument (*.x_t)"
        End Select
        ' Restores the always-on-top setting and mirrors it in the menu checkmark, which the click
        ' handler toggles later.
        Me.TopMost = RegistryOptions.GetTopMostMDI
        mnuVordergrundAnsicht.Checked = TopMost


        'Reading Code from the Registry

        Try
            ' GetObject with no path attaches to an already running instance and throws when none
            ' runs; the Catch then reports it and ends the process. Failed date conversions inside
            ' this block end up in the same Catch.
            Me.app = GetObject(, "SolidEdge.Application")

            ' Only an application whose version string begins with "100" continues; the Else
            ' branch explains this and ends.
            If Strings.Left(app.Version, 3) = "100" Then
                Sang = RegistryOptions.GetSEGUID
                Part = RegistryOptions.GetSETyp
                SyBFarbe = RegistryOptions.GetSEUseBColor
                SyVFarbe = RegistryOptions.GetSEUseVColor
                ' The registry values are compared with fixed strings. A Part matching the first
                ' Case, or matching neither Case, skips the date check; the second Case runs it.
                If Sang = "{B3CA5138-A622-492d-B9E8-E15FEBFE5B96}" Then
                    Select Case Part
                        Case "{0718B62E-1575-46cb-9650-045727915A4F}"
                        Case "{5F248F3F-2EE8-46c6-966B-4B22EAC3BBD0}"
                            ' The demo runs only while Bis <= today <= Von, where Bis comes from
                            ' the GetSEUseVColor value and Von from GetSEUseBColor. Outside that
                            ' range the message is shown and End stops the program.
                            Bis = CType(SyVFarbe, Date)
                            Von = CType(SyBFarbe, Date)
                            Heute = CType(Date.Today, Date)
                            If Heute >= Bis And Heute <= Von Then
                                MsgBox("SE_Tools Demo   ", MsgBoxStyle.Information, "SE_Tools")
                            Else
                                MsgBox("SE_Tools Demo ist ausgelaufen.", MsgBoxStyle.Information, "SE_Tools")
                                End
                            End If
                    End Select

                End If

            Else
                Dim Info As String
                Info = " Das Programm ist für die Solid Edge Version 100. " & vbLf
                Info = Info + " Programm wird beendet." & vbLf
                Info = Info + " Bitte setzen Sie sich mit Ihrem Softwarelieferanten in Verbindung. "
                MessageBox.Show(Info, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End
            End If


            ' Exit Sub is the normal way out of Form_Load; any other active document type ends the
            ' program.
            If app.ActiveDocumentType = SolidEdgeFramework.DocumentTypeConstants.igPartDocument Then
                Exit Sub
            Else
                MessageBox.Show("Nur für Solid Edge Part.    ", "Error", MessageBoxButtons.OK)
                End
            End If

        Catch ex As Exception
            MessageBox.Show("Solid Edge ist nicht aktive.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End
        End Try


    End Sub

    Private Sub mnuVordergrundAnsicht_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuVordergrundAnsicht.Click
        ' The new state is saved before it is applied, so the next start restores it.
        mnuVordergrundAnsicht.Checked = Not (mnuVordergrundAnsicht.Checked)
        RegistryOptions.SetTopMostMDI(mnuVordergrundAnsicht.Checked)
        Me.TopMost = mnuVordergrundAnsicht.Checked
    End Sub
#End Region

#Region "SaveAs"


    ''' <summary>
    ''' Each format handler stores its code, clears all five checkmarks through SaveAsChecked and
    ''' then checks its own item. This keeps exactly one marked, and the status text matches the
    ''' strings used in Form_Load.
    ''' </summary>
    Private Sub MenuItem1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        RegistryOptions.SetSaveAs(1)
        SaveAsChecked()
        MenuItem1.Checked = True
        StatusBarPanel1.Text = "Part-Dokument (*.par)"
    End Sub


    ''' <summary>
    ''' Only clears the checkmarks; the caller checks the chosen item afterwards.
    ''' </summary>
    Public Function SaveAsChecked()
        MenuItem1.Checked = False
        MenuItem2.Checked = False
        MenuItem3.Checked = False
        MenuItem4.Checked = False
        MenuItem5.Checked = False
    End Function

    Private Sub MenuItem2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem2.Click
        RegistryOptions.SetSaveAs(2)
        SaveAsChecked()
        MenuItem2.Checked = True
        StatusBarPanel1.Text = "IGES-Dokument (*.igs)"
    End Sub

    Private Sub MenuItem3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem3.Click
        RegistryOptions.SetSaveAs(3)
        SaveAsChecked()
        MenuItem3.Checked = True
        StatusBarPanel1.Text = "ACIS-Dokument (*.sat)"
    End Sub

    Private Sub MenuItem4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem4.Click
        RegistryOptions.SetSaveAs(4)
        SaveAsChecked()
        MenuItem4.Checked = True
        StatusBarPanel1.Text = "STEP-Dokumenz (*.stp)"
    End Sub

    Private Sub MenuItem5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem5.Click
        RegistryOptions.SetSaveAs(5)
        SaveAsChecked()
        MenuItem5.Checked = True
        StatusBarPanel1.Text = "Parasolid-Dokument (*.x_t)"
    End Sub
#End Region

#Region "Toolbar"

    ''' <summary>
    ''' Buttons are told apart by ImageIndex: 0 starts reading, 1 checks all rows, 2 clears all, 3
    ''' checks rows with a fit entry, 4 checks rows with only plus/minus deviations.
    ''' </summary>
    Private Sub ToolBar1_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles ToolBar1.ButtonClick
        Dim messageText As String


#Region "Start"
        If e.Button.ImageIndex = 0 Then

            ' The document is read again on each Start, so it always reflects the document active
            ' at that moment.
            objDoc = app.ActiveDocument

            Pfad = objDoc.Path
            FileName = objDoc.Name


            ' An unsaved document has an empty Path; Aus ends the process, so the commands below
            ' never run for it.
            If Pfad = "" Then
                Visible = False
                messageText = "Datei wurde  noch nicht gespeichert.      " _
                             & vbCr

                messageText = messageText + "Speichern Sie die geöffnete Datei." _
                              + "     "
                MsgBox(messageText, MsgBoxStyle.Information, "Error")

                Aus()
            End If

            ' Switches the view to isometric and fits the model before the variables are read.
            app.StartCommand(SolidEdgeFramework.SolidEdgeCommandConstants.SeOrientIsoView)
            app.StartCommand(SolidEdgeFramework.SolidEdgeCommandConstants.SeFitCmd)
            objVariables = objDoc.Variables
            ' Query("*") returns all variables of the document, and the worker thread fills the
            ' list from this collection.
            objVars = objVariables.Query("*")
            objHighlightSets = objDoc.HighlightSets

            Me.Button1.Visible = True
            ' StartThread1 returns as soon as the thread starts, so the wait cursor is shown only
            ' briefly and the list keeps filling in the background.
            Cursor = System.Windows.Forms.Cursors.WaitCursor

            StartThread1()

            Cursor = Cursors.Default

        End If
#End Region

#Region "Select-all"
        If e.Button.ImageIndex = 1 Then

            ' The four selection buttons behave like a radio group: each handler presses its own
            ' button and releases the other three.
            ToolBarButton4.Pushed = True
            ToolBarButton5.Pushed = False
            ToolBarButton6.Pushed = False
            ToolBarButton7.Pushed = False

            ' Checked rows are shaded Lavender and unchecked rows White, matching the colours used
            ' by ItemCheck and SubItemClicked.
            If ListViewEx1.Items.Count() > 0 Then
                For x = 0 To ListViewEx1.Items.Count() - 1
                    ListViewEx1.Items.Item(x).Checked = True
                    ListViewEx1.Items.Item(x).BackColor = Color.Lavender
                Next x
            End If

        End If
#End Region

#Region "DeSelect-all"
        If e.Button.ImageIndex = 2 Then

            ToolBarButton4.Pushed = False
            ToolBarButton5.Pushed = True
            ToolBarButton6.Pushed = False
            ToolBarButton7.Pushed = False

            If ListViewEx1.Items.Count() > 0 Then
                For x = 0 To ListViewEx1.Items.Count() - 1
                    ListViewEx1.Items.Item(x).Checked = False
                    ListViewEx1.Items.Item(x).BackColor = Color.White
                Next x
            End If

        End If
#End Region

#Region "Select-nur-Passmaß"
        If e.Button.ImageIndex = 3 Then

            ToolBarButton4.Pushed = False
            ToolBarButton5.Pushed = False
            ToolBarButton6.Pushed = True
            ToolBarButton7.Pushed = False

            ' All rows are cleared first, so only rows with a fit entry stay checked.
            If ListViewEx1.Items.Count() > 0 Then

                For x = 0 To ListViewEx1.Items.Count() - 1
                    ListViewEx1.Items.Item(x).Checked = False
                    ListViewEx1.Items.Item(x).BackColor = Color.White
                Next x


                For x = 0 To ListViewEx1.Items.Count() - 1
                    ' Column 3 counts as empty when it holds "", one space or two spaces; any
                    ' other text, such as a fit code, checks the row.
                    If Not (ListViewEx1.Items(x).SubItems(3).Text = "" _
                         Or ListViewEx1.Items(x).SubItems(3).Text = " " _
                         Or ListViewEx1.Items(x).SubItems(3).Text = "  ") Then
                        ListViewEx1.Items(x).Checked = True

                        ListViewEx1.Items.Item(x).BackColor = Color.Lavender
                    End If

                Next x
            End If
        End If
#End Region

#Region "Select-nur-Plus/Minus"
        If e.Button.ImageIndex = 4 Then

            ToolBarButton4.Pushed = False
            ToolBarButton5.Pushed = False
            ToolBarButton6.Pushed = False
            ToolBarButton7.Pushed = True

            If ListViewEx1.Items.Count() > 0 Then
                For x = 0 To ListViewEx1.Items.Count() - 1
                    ListViewEx1.Items.Item(x).Checked = False
                    ListViewEx1.Items.Item(x).BackColor = Color.White
                Next x
                'Select Passmaß

                For x = 0 To ListViewEx1.Items.Count() - 1
                    ' A row qualifies when column 3 is blank and column 4 or column 5 is not
                    ' empty. For example, column 3 "", column 4 "0.1" and column 5 "" is checked,
                    ' while a row whose column 3 holds a fit code is not.
                    If ListViewEx1.Items(x).SubItems(3).Text = "" _
                         Or ListViewEx1.Items(x).SubItems(3).Text = " " _
                         Or ListViewEx1.Items(x).SubItems(3).Text = "  " Then
                        If Not (ListViewEx1.Items(x).SubItems(4).Text = "" _
                        And ListViewEx1.Items(x).SubItems(5).Text = "") Then
                            ListViewEx1.Items(x).Checked = True

                            ListViewEx1.Items.Item(x).BackColor = Color.Lavender
                        End If

                    End If

                Next x

            End If
        End If
#End Region
    End Sub
#End Region

#Region "RadioButtons"
    Private Sub RadioButton1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged
        ' The option is saved before the rows are recomputed, so the next start selects the same
        ' radio.
        RegistryOptions.SetCal(1)
        ProgressBar1.Value = 0
        ProgressBar1.Visible = True
        If ListViewEx1.Items.Count() > 0 Then



            ' ProgressBar.Value must stay within Minimum and Maximum; AddVar set Maximum to the
            ' variable count, which is at least the number of rows.
            For x = 0 To ListViewEx1.Items.Count() - 1
                ProgressBar1.Value = x
                ' Column 7 records the option for each row and column 6 gets the result from
                ' column 2 with column 4; the menu and combo handlers apply the same pairing to a
                ' single row.
                ListViewEx1.Items(x).SubItems(7).Text = RadioButton1.Text
                ListViewEx1.Items(x).SubItems(6).Text = Höchstmaß(ListViewEx1.Items(x).SubItems(2).Text, ListViewEx1.Items(x).SubItems(4).Text)


            Next x

        End If
        ListViewEx1.Update()
        ListViewEx1.Refresh()
        ProgressBar1.Visible = False
    End Sub

    Private Sub RadioButton2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.CheckedChanged
        ' The same pattern as RadioButton1 applies, but Mittelmaß takes column 2 with both columns
        ' 4 and 5 and the progress bar is not advanced.
        RegistryOptions.SetCal(2)
        ProgressBar1.Value = 0
        ProgressBar1.Visible = True
        If ListViewEx1.Items.Count() > 0 Then


            For x = 0 To ListViewEx1.Items.Count() - 1
                ListViewEx1.Items(x).SubItems(7).Text = RadioButton2.Text
                ListViewEx1.Items(x).SubItems(6).Text = Mittelmaß(ListViewEx1.Items(x).SubItems(2).Text, ListViewEx1.Items(x).SubItems(4).Text, ListViewEx1.Items(x).SubItems(5).Text)


            Next x

        End If
        ListViewEx1.Update()
        ListViewEx1.Refresh()
        ProgressBar1.Visible = False
    End Sub

    Private Sub RadioButton3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton3.CheckedChanged
        ' Kleinstmaß takes column 2 with column 5 only.
        RegistryOptions.SetCal(3)
        ProgressBar1.Value = 0
        ProgressBar1.Visible = True
        If ListViewEx1.Items.Count() > 0 Then


            For x = 0 To ListViewEx1.Items.Count() - 1
                ListViewEx1.Items(x).SubItems(7).Text = RadioButton3.Text
                ListViewEx1.Items(x).SubItems(6).Text = Kleinstmaß(ListViewEx1.Items(x).SubItems(2).Text, ListViewEx1.Items(x).SubItems(5).Text)


            Next x

        End If
        ListViewEx1.Refresh()
        ProgressBar1.Visible = False
    End Sub
#End Region

#Region "Toolbar_Daten"
    Private Sub ToolBar2_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles ToolBar2.ButtonClick

        ' DimView receives the list so the save form can read it; the active form is hidden while
        ' frmSaveAs is shown.
        If e.Button.ImageIndex = 5 Then ' -Speichern
            DimView = ListViewEx1
            Form.ActiveForm.Visible = False
            frmSaveAs.DefInstance.Visible = True
        End If

        If e.Button.ImageIndex = 6 Then ' -Beenden
            ' The worker is stopped before Aus ends the process.
            StopThread(Thread)
            Aus()
        End If

    End Sub
#End Region

#Region "Listview"
    Private Sub ListViewEx1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ListViewEx1.MouseDown
        If ListViewEx1.Items.Count() > 0 Then
            Dim objListView As ListView = sender
            If e.Button = MouseButtons.Right Then

                ' The context menu is attached on the first right-click on a non-empty list and is
                ' set to the same menu on later right-clicks.
                ListViewEx1.ContextMenu = ContextMenuRechenotionen

                ' Stores the focused row in the shared field x so the MnuItemOption handlers
                ' recompute that row.
                x = objListView.FocusedItem.Index

                MnuItemOption_1.Checked = False
                MnuItemOption_2.Checked = False
                MnuItemOption_3.Checked = False

                ' The checkmark follows the row's column 7 text, which matches the radio texts
                ' because Form_Load copied them into the menu.
                If ListViewEx1.Items(x).SubItems(7).Text = RadioButton1.Text Then
                    MnuItemOption_1.Checked = True
                End If

                If ListViewEx1.Items(x).SubItems(7).Text = RadioButton2.Text Then
                    MnuItemOption_2.Checked = True
                End If

                If ListViewEx1.Items(x).SubItems(7).Text = RadioButton3.Text Then
                    MnuItemOption_3.Checked = True
                End If
            End If

        End If
    End Sub

    ''' <summary>
    ''' Works on the row chosen at the last right-click and changes only that row, leaving the saved
    ''' radio option untouched.
    ''' </summary>
    Private Sub MnuItemOption_1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MnuItemOption_1.Click

        ListViewEx1.Items(x).SubItems(7).Text = RadioButton1.Text
        ListViewEx1.Items(x).SubItems(6).Text = Höchstmaß(ListViewEx1.Items(x).SubItems(2).Text, ListViewEx1.Items(x).SubItems(4).Text)

    End Sub

    Private Sub MnuItemOption_2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MnuItemOption_2.Click

        ListViewEx1.Items(x).SubItems(7).Text = RadioButton2.Text
        ListViewEx1.Items(x).SubItems(6).Text = Mittelmaß(ListViewEx1.Items(x).SubItems(2).Text, ListViewEx1.Items(x).SubItems(4).Text, ListViewEx1.Items(x).SubItems(5).Text)


    End Sub

    Private Sub MnuItemOption_3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MnuItemOption_3.Click

        ListViewEx1.Items(x).SubItems(7).Text = RadioButton3.Text
        ListViewEx1.Items(x).SubItems(6).Text = Kleinstmaß(ListViewEx1.Items(x).SubItems(2).Text, ListViewEx1.Items(x).SubItems(5).Text)


    End Sub

    Private Sub ListViewEx1_ItemCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs) Handles ListViewEx1.ItemCheck

        ' ItemCheck fires before the state changes, so Checked still holds the old value; an
        ' unchecked row is about to become checked and turns Lavender.
        If ListViewEx1.Items(e.Index).Checked = False Then
            ListViewEx1.Items.Item(e.Index).BackColor = Color.Lavender
        Else
            ListViewEx1.Items.Item(e.Index).BackColor = Color.White
        End If
    End Sub

#End Region

#Region "Form_LostFocus"
    Private Sub frmMain_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.LostFocus
        ' Losing focus calls Aus, and the application terminates.
        Aus()
    End Sub
    ''' <summary>
    ''' Drops the automation references and then End terminates the whole process, so no code after
    ''' a call to Aus runs.
    ''' </summary>
    Public Function Aus()
        app = Nothing
        objDoc = Nothing
        objVar = Nothing
        objVars = Nothing
        objVariables = Nothing
        objDim = Nothing

        End
    End Function

#End Region

#Region "Opacity"
    ''' <summary>
    ''' Clears all ten opacity checkmarks so each click handler can then mark only its own.
    ''' </summary>
    Public Function MenuItemOpacity_Aus()
        MenuItemOpacity10.Checked = False
        MenuItemOpacity20.Checked = False
        MenuItemOpacity30.Checked = False
        MenuItemOpacity40.Checked = False
        MenuItemOpacity50.Checked = False
        MenuItemOpacity60.Checked = False
        MenuItemOpacity70.Checked = False
        MenuItemOpacity80.Checked = False
        MenuItemOpacity90.Checked = False
        MenuItemOpacity100.Checked = False

    End Function

    Private Sub MenuItemOpacity100_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItemOpacity100.Click
        MenuItemOpacity_Aus()
        MenuItemOpacity100.Checked = True
        RegistryOptions.SetOpacity(100)
        ' Each handler saves the percentage and applies it as a fraction of 1 to the active form,
        ' which is this form when its own menu is clicked; for example, 40 becomes 0.4.
        Form.ActiveForm.Opacity = 1.0
        Me.Refresh()
    End Sub
    Private Sub MenuItemOpacity90_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItemOpacity90.Click
        MenuItemOpacity_Aus()
        MenuItemOpacity90.Checked = True
        RegistryOptions.SetOpacity(90)
        Form.ActiveForm.Opacity = 0.9
        Me.Refresh()
    End Sub
    Private Sub MenuItemOpacity80_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItemOpacity80.Click
        MenuItemOpacity_Aus()
        MenuItemOpacity80.Checked = True
        RegistryOptions.SetOpacity(80)
        Form.ActiveForm.Opacity = 0.8
        Me.Refresh()
    End Sub
    Private Sub MenuItemOpacity70_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItemOpacity70.Click
        MenuItemOpacity_Aus()
        MenuItemOpacity70.Checked = True
        RegistryOptions.SetOpacity(70)
        Form.ActiveForm.Opacity = 0.7
        Me.Refresh()
    End Sub
    Private Sub MenuItemOpacity60_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItemOpacity60.Click
        MenuItemOpacity_Aus()
        MenuItemOpacity60.Checked = True
        RegistryOptions.SetOpacity(60)
        Form.ActiveForm.Opacity = 0.6
        Me.Refresh()
    End Sub
    Private Sub MenuItemOpacity50_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItemOpacity50.Click
        MenuItemOpacity_Aus()
        MenuItemOpacity50.Checked = True
        RegistryOptions.SetOpacity(50)
        Form.ActiveForm.Opacity = 0.5
        Me.Refresh()
    End Sub
    Private Sub MenuItemOpacity40_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItemOpacity40.Click
        MenuItemOpacity_Aus()
        MenuItemOpacity40.Checked = True
        RegistryOptions.SetOpacity(40)
        Form.ActiveForm.Opacity = 0.4
        Me.Refresh()
    End Sub
    Private Sub MenuItemOpacity30_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItemOpacity30.Click
        MenuItemOpacity_Aus()
        MenuItemOpacity30.Checked = True
        RegistryOptions.SetOpacity(30)
        Form.ActiveForm.Opacity = 0.3
        Me.Refresh()
    End Sub
    Private Sub MenuItemOpacity20_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItemOpacity20.Click
        MenuItemOpacity_Aus()
        MenuItemOpacity20.Checked = True
        RegistryOptions.SetOpacity(20)
        Form.ActiveForm.Opacity = 0.2
        Me.Refresh()
    End Sub
    Private Sub MenuItemOpacity10_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItemOpacity10.Click
        MenuItemOpacity_Aus()
        MenuItemOpacity10.Checked = True
        RegistryOptions.SetOpacity(10)
        Form.ActiveForm.Opacity = 0.1
        Me.Refresh()
    End Sub

#End Region

    Private Sub ListViewEx1_SubItemClicked(ByVal sender As Object, ByVal e As ListViewEx.SubItemEventArgs) Handles ListViewEx1.SubItemClicked
        ' This event is raised for every mouse-click on a ListViewItem.
        ' The SubItemEventArgs object tells us which ListViewItem and SubItem was clicked


        If e.Item.Checked = True Then
            ' Clicking a row can toggle its check state, so its colour is set again from Checked
            ' on every click.
            e.Item.BackColor = Color.Lavender
        End If

        If e.Item.Checked = False Then
            e.Item.BackColor = Color.White
        End If


        If e.SubItem = 7 Then
            ' We clicked in the SubItem to which we wanted to attach our ComboBox control.
            ' Just call the StartEditing() method of the ListViewEx control to activate the editor:
            ListViewIndex = e.Item.Index
            ' ListViewIndex stores the row being edited so the combo box handlers update that row
            ' after a choice is made.
            ListViewEx1.StartEditing(Me.FlatComboBox1, e.Item, e.SubItem)
        End If
    End Sub

#Region "ListViewEx1_SubItemEndEditing"
    Private Sub ComboBox2_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox2.SelectedIndexChanged
        Dim wert As Object
        ' The index order must match the combo items: 0 uses Höchstmaß, 1 Mittelmaß and 2
        ' Kleinstmaß, with the same column pairs as the radio handlers.
        wert = sender.SelectedIndex
        Select Case wert
            Case 0
                ' The Count check stops an index into an empty list when the selection changes
                ' before any rows are loaded.
                If ListViewEx1.Items.Count = 0 Then Exit Sub
                ListViewEx1.Items(ListViewIndex).SubItems(6).Text = Höchstmaß(ListViewEx1.Items(ListViewIndex).SubItems(2).Text, ListViewEx1.Items(ListViewIndex).SubItems(4).Text)
            Case 1
                If ListViewEx1.Items.Count = 0 Then Exit Sub
                ListViewEx1.Items(ListViewIndex).SubItems(6).Text = Mittelmaß(ListViewEx1.Items(ListViewIndex).SubItems(2).Text, ListViewEx1.Items(ListViewIndex).SubItems(4).Text, ListViewEx1.Items(ListViewIndex).SubItems(5).Text)
            Case 2
                If ListViewEx1.Items.Count = 0 Then Exit Sub
                ListViewEx1.Items(ListViewIndex).SubItems(6).Text = Kleinstmaß(ListViewEx1.Items(ListViewIndex).SubItems(2).Text, ListViewEx1.Items(ListViewIndex).SubItems(5).Text)
        End Select

    End Sub
#End Region

#Region "Form SetPos"

    Private Sub MenuItemSetPos_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItemSetPos.Click
        ' The text length is read from the active form, but the text buffer and the placement come
        ' from this form's own handle.
        Dim wnd As IntPtr = Form.ActiveForm.Handle
        Dim ParentHandleInt As Integer = wnd.ToInt32

        Dim ParentTextLen As Integer = GetWindowTextLength(ParentHandleInt)
        Dim ParentTextStr As String = Space(ParentTextLen)
        Dim retval As Integer = GetWindowText(Me.Handle.ToInt32, ParentTextStr, ParentTextLen + 1)

        Dim wp As New WINDOWPLACEMENT()
        ' Len(wp) supplies the structure's byte size, which GetWindowPlacement expects in Length.
        wp.Length = Len(wp)
        Dim wResult As Integer = GetWindowPlacement(Me.Handle.ToInt32, wp)

        If IsWindowVisible(Me.Handle.ToInt32) Then

            ' rcNormalPosition is the restored position in workspace coordinates, which differ
            ' from screen coordinates when a taskbar sits at the top or left. Form_Load reads it
            ' back into Left and Top, so the work area's offset on its screen is added.
            Me.rectan = wp.rcNormalPosition
            ' Example: with a 40-pixel taskbar on the left, the work area starts at 40 and the
            ' screen at 0, so a normal-position Left of 100 is saved as 140.
            RegistryOptions.SetPosX(Me.rectan.Left_Renamed + Screen.GetWorkingArea(Me).Left - Screen.GetBounds(Me).Left)
            RegistryOptions.SetPosY(Me.rectan.Top_Renamed + Screen.GetWorkingArea(Me).Top - Screen.GetBounds(Me).Top)
        End If
    End Sub
#End Region


#Region "Threading"

    ''' <summary>
    ''' Hands the worker the variable list and every control it updates, then runs
    ''' TestDimTol_Threading on a new thread. The Thread field is overwritten, so only the newest
    ''' worker can be aborted.
    ''' </summary>
    Sub StartThread1()
        Dim com As New UpdateFunktionen
        com.objVars = objVars
        com.ListViewEx1 = ListViewEx1
        com.ProgressBar1 = ProgressBar1
        com.RadioButton1 = RadioButton1
        com.RadioButton2 = RadioButton2
        com.RadioButton3 = RadioButton3
        com.Button = Button1
        com.ToolBarButton2 = ToolBarButton2
        com.ToolBarButton4 = ToolBarButton4
        com.ToolBarButton5 = ToolBarButton5
        com.ToolBarButton6 = ToolBarButton6
        com.ToolBarButton7 = ToolBarButton7
        com.ToolBarButton9 = ToolBarButton9

        Thread = New System.Threading.Thread(AddressOf com.TestDimTol_Threading)
        Thread.Start()
    End Sub


    ''' <summary>
    ''' Same set-up as StartThread1, but it runs AddVar and disables the radios first, so no
    ''' recomputation can run while rows are being added.
    ''' </summary>
    Sub StartThread2()
        RadioButton1.Enabled = False
        RadioButton2.Enabled = False
        RadioButton3.Enabled = False

        Dim com As New UpdateFunktionen
        com.objVars = objVars
        com.ListViewEx1 = ListViewEx1
        com.ProgressBar1 = ProgressBar1
        com.RadioButton1 = RadioButton1
        com.RadioButton2 = RadioButton2
        com.RadioButton3 = RadioButton3
        com.Button = Button1
        com.ToolBarButton2 = ToolBarButton2
        com.ToolBarButton4 = ToolBarButton4
        com.ToolBarButton5 = ToolBarButton5
        com.ToolBarButton6 = ToolBarButton6
        com.ToolBarButton7 = ToolBarButton7
        com.ToolBarButton9 = ToolBarButton9

        Thread = New System.Threading.Thread(AddressOf com.AddVar)
        Thread.Start()
    End Sub

    ''' <summary>
    ''' Any exception from Abort is swallowed, including the NullReferenceException raised when no
    ''' worker was ever started.
    ''' </summary>
    Protected Sub StopThread(ByVal Thread As System.Threading.Thread)
        Try
            Thread.Abort()
        Catch ex As Exception
        End Try
    End Sub

#End Region

#Region "CancelButton"
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' After cancelling, only ToolBarButton2 is enabled and the selection buttons are disabled
        ' again, while the radios are re-enabled for recomputation.
        StopThread(Thread)
        ToolBarButton2.Enabled = True
        ToolBarButton4.Enabled = False
        ToolBarButton5.Enabled = False
        ToolBarButton6.Enabled = False
        ToolBarButton7.Enabled = False
        ToolBarButton9.Enabled = False

        RadioButton1.Enabled = True
        RadioButton2.Enabled = True
        RadioButton3.Enabled = True

    End Sub

#End Region

#Region "FlatComboBox1"
    ''' <summary>
    ''' This handler repeats ComboBox2's mapping for the in-cell editor and writes to row
    ''' ListViewIndex. If a change to FlatComboBox1.Text in Form_Load changes SelectedIndex, this
    ''' handler runs and exits on the empty list.
    ''' </summary>
    Private Sub FlatComboBox1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles FlatComboBox1.SelectedIndexChanged
        Dim wert As Object


        wert = sender.SelectedIndex
        Select Case wert
            Case 0
                If ListViewEx1.Items.Count = 0 Then Exit Sub
                ListViewEx1.Items(ListViewIndex).SubItems(6).Text = Höchstmaß(ListViewEx1.Items(ListViewIndex).SubItems(2).Text, ListViewEx1.Items(ListViewIndex).SubItems(4).Text)
            Case 1
                If ListViewEx1.Items.Count = 0 Then Exit Sub
                ListViewEx1.Items(ListViewIndex).SubItems(6).Text = Mittelmaß(ListViewEx1.Items(ListViewIndex).SubItems(2).Text, ListViewEx1.Items(ListViewIndex).SubItems(4).Text, ListViewEx1.Items(ListViewIndex).SubItems(5).Text)
            Case 2
                If ListViewEx1.Items.Count = 0 Then Exit Sub
                ListViewEx1.Items(ListViewIndex).SubItems(6).Text = Kleinstmaß(ListViewEx1.Items(ListViewIndex).SubItems(2).Text, ListViewEx1.Items(ListViewIndex).SubItems(5).Text)
        End Select

    End Sub
#End Region


    Private Sub ListViewEx1_SubItemEndEditing(ByVal sender As Object, ByVal e As ListViewEx.SubItemEndEditingEventArgs) Handles ListViewEx1.SubItemEndEditing

    End Sub
End Class
