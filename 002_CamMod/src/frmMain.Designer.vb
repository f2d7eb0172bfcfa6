Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang der Basisklasse, um Komponenten zu bereinigen.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    Friend WithEvents ToolBar1 As System.Windows.Forms.ToolBar
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents ToolBarButton1 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton2 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton3 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton4 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton5 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton6 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton7 As System.Windows.Forms.ToolBarButton
    Friend WithEvents StatusBar1 As System.Windows.Forms.StatusBar
    Friend WithEvents StatusBarPanel1 As System.Windows.Forms.StatusBarPanel
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents ToolBar2 As System.Windows.Forms.ToolBar
    Friend WithEvents ToolBarButton9 As System.Windows.Forms.ToolBarButton
    Friend WithEvents MnuItemOption_2 As System.Windows.Forms.MenuItem
    Friend WithEvents MnuItemOption_3 As System.Windows.Forms.MenuItem
    Friend WithEvents ToolBarButton10 As System.Windows.Forms.ToolBarButton
    Friend WithEvents StatusBarPanel2 As System.Windows.Forms.StatusBarPanel
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar

    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents mnuExtras As System.Windows.Forms.MenuItem
    Friend WithEvents mnuVordergrundAnsicht As UltimateMenus.KunalMenuItem
    Friend WithEvents MenuItemSpeicherUnter As UltimateMenus.KunalMenuItem
    Friend WithEvents MenuItem1 As UltimateMenus.KunalMenuItem
    Friend WithEvents MenuItem2 As UltimateMenus.KunalMenuItem
    Friend WithEvents MenuItem3 As UltimateMenus.KunalMenuItem
    Friend WithEvents MenuItem4 As UltimateMenus.KunalMenuItem
    Friend WithEvents MenuItem5 As UltimateMenus.KunalMenuItem
    Public WithEvents ContextMenuRechenotionen As System.Windows.Forms.ContextMenu
    Friend WithEvents MnuItemOption_1 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItemHilfe As UltimateMenus.KunalMenuItem
    Friend WithEvents MenuItemOpacity As UltimateMenus.KunalMenuItem
    Friend WithEvents MenuItemOpacity100 As UltimateMenus.KunalMenuItem
    Friend WithEvents MenuItemOpacity90 As UltimateMenus.KunalMenuItem
    Friend WithEvents MenuItemOpacity80 As UltimateMenus.KunalMenuItem
    Friend WithEvents MenuItemOpacity70 As UltimateMenus.KunalMenuItem
    Friend WithEvents MenuItemOpacity60 As UltimateMenus.KunalMenuItem
    Friend WithEvents MenuItemOpacity50 As UltimateMenus.KunalMenuItem
    Friend WithEvents MenuItemOpacity40 As UltimateMenus.KunalMenuItem
    Friend WithEvents MenuItemOpacity30 As UltimateMenus.KunalMenuItem
    Friend WithEvents MenuItemOpacity20 As UltimateMenus.KunalMenuItem
    Friend WithEvents MenuItemOpacity10 As UltimateMenus.KunalMenuItem
    Friend WithEvents ListViewEx1 As ListViewEx.ListViewEx
    Friend WithEvents ColumnHeader9 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader10 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader11 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader12 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader13 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader14 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader15 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader16 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents MenuItemSetPos As UltimateMenus.KunalMenuItem
    Friend WithEvents ImageList2 As System.Windows.Forms.ImageList
    Friend WithEvents FlatComboBox1 As FlatComboBox.FlatComboBox
    Friend WithEvents Button1 As System.Windows.Forms.Button

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Kann mit dem Windows Form-Designer modifiziert werden.
    'Nicht mit dem Code-Editor bearbeiten.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmMain))
        Me.ToolBar1 = New System.Windows.Forms.ToolBar
        Me.ToolBarButton1 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton2 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton3 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton4 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton5 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton6 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton7 = New System.Windows.Forms.ToolBarButton
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.StatusBar1 = New System.Windows.Forms.StatusBar
        Me.StatusBarPanel1 = New System.Windows.Forms.StatusBarPanel
        Me.StatusBarPanel2 = New System.Windows.Forms.StatusBarPanel
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.ToolBar2 = New System.Windows.Forms.ToolBar
        Me.ToolBarButton9 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton10 = New System.Windows.Forms.ToolBarButton
        Me.RadioButton3 = New System.Windows.Forms.RadioButton
        Me.RadioButton2 = New System.Windows.Forms.RadioButton
        Me.RadioButton1 = New System.Windows.Forms.RadioButton
        Me.ContextMenuRechenotionen = New System.Windows.Forms.ContextMenu
        Me.MnuItemOption_1 = New System.Windows.Forms.MenuItem
        Me.MnuItemOption_2 = New System.Windows.Forms.MenuItem
        Me.MnuItemOption_3 = New System.Windows.Forms.MenuItem
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar
        Me.MainMenu1 = New System.Windows.Forms.MainMenu
        Me.mnuExtras = New System.Windows.Forms.MenuItem
        Me.mnuVordergrundAnsicht = New UltimateMenus.KunalMenuItem
        Me.MenuItemSpeicherUnter = New UltimateMenus.KunalMenuItem
        Me.MenuItem1 = New UltimateMenus.KunalMenuItem
        Me.MenuItem2 = New UltimateMenus.KunalMenuItem
        Me.MenuItem3 = New UltimateMenus.KunalMenuItem
        Me.MenuItem4 = New UltimateMenus.KunalMenuItem
        Me.MenuItem5 = New UltimateMenus.KunalMenuItem
        Me.MenuItemOpacity = New UltimateMenus.KunalMenuItem
        Me.MenuItemOpacity100 = New UltimateMenus.KunalMenuItem
        Me.MenuItemOpacity90 = New UltimateMenus.KunalMenuItem
        Me.MenuItemOpacity80 = New UltimateMenus.KunalMenuItem
        Me.MenuItemOpacity70 = New UltimateMenus.KunalMenuItem
        Me.MenuItemOpacity60 = New UltimateMenus.KunalMenuItem
        Me.MenuItemOpacity50 = New UltimateMenus.KunalMenuItem
        Me.MenuItemOpacity40 = New UltimateMenus.KunalMenuItem
        Me.MenuItemOpacity30 = New UltimateMenus.KunalMenuItem
        Me.MenuItemOpacity20 = New UltimateMenus.KunalMenuItem
        Me.MenuItemOpacity10 = New UltimateMenus.KunalMenuItem
        Me.MenuItemSetPos = New UltimateMenus.KunalMenuItem
        Me.MenuItemHilfe = New UltimateMenus.KunalMenuItem
        Me.ListViewEx1 = New ListViewEx.ListViewEx
        Me.ColumnHeader9 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader10 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader11 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader12 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader13 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader14 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader15 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader16 = New System.Windows.Forms.ColumnHeader
        Me.ComboBox2 = New System.Windows.Forms.ComboBox
        Me.ImageList2 = New System.Windows.Forms.ImageList(Me.components)
        Me.FlatComboBox1 = New FlatComboBox.FlatComboBox
        Me.Button1 = New System.Windows.Forms.Button
        CType(Me.StatusBarPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StatusBarPanel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolBar1
        '
        Me.ToolBar1.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.ToolBarButton1, Me.ToolBarButton2, Me.ToolBarButton3, Me.ToolBarButton4, Me.ToolBarButton5, Me.ToolBarButton6, Me.ToolBarButton7})
        Me.ToolBar1.ButtonSize = New System.Drawing.Size(32, 32)
        Me.ToolBar1.DropDownArrows = True
        Me.ToolBar1.ImageList = Me.ImageList1
        Me.ToolBar1.Location = New System.Drawing.Point(0, 0)
        Me.ToolBar1.Name = "ToolBar1"
        Me.ToolBar1.ShowToolTips = True
        Me.ToolBar1.Size = New System.Drawing.Size(709, 44)
        Me.ToolBar1.TabIndex = 0
        '
        'ToolBarButton1
        '
        Me.ToolBarButton1.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'ToolBarButton2
        '
        Me.ToolBarButton2.ImageIndex = 0
        Me.ToolBarButton2.Tag = "Suchen"
        Me.ToolBarButton2.ToolTipText = "Maße suchen und prüfen"
        '
        'ToolBarButton3
        '
        Me.ToolBarButton3.Enabled = False
        Me.ToolBarButton3.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'ToolBarButton4
        '
        Me.ToolBarButton4.Enabled = False
        Me.ToolBarButton4.ImageIndex = 1
        Me.ToolBarButton4.ToolTipText = "Alle Maße wählen"
        '
        'ToolBarButton5
        '
        Me.ToolBarButton5.Enabled = False
        Me.ToolBarButton5.ImageIndex = 2
        Me.ToolBarButton5.ToolTipText = "Alle Maße abwählen"
        '
        'ToolBarButton6
        '
        Me.ToolBarButton6.Enabled = False
        Me.ToolBarButton6.ImageIndex = 3
        Me.ToolBarButton6.ToolTipText = "Nur Passung wählen"
        '
        'ToolBarButton7
        '
        Me.ToolBarButton7.Enabled = False
        Me.ToolBarButton7.ImageIndex = 4
        Me.ToolBarButton7.ToolTipText = "Nur Plus/Minus wählen"
        '
        'ImageList1
        '
        Me.ImageList1.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.ImageList1.ImageSize = New System.Drawing.Size(32, 32)
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        '
        'StatusBar1
        '
        Me.StatusBar1.Dock = System.Windows.Forms.DockStyle.Top
        Me.StatusBar1.Location = New System.Drawing.Point(0, 44)
        Me.StatusBar1.Name = "StatusBar1"
        Me.StatusBar1.Panels.AddRange(New System.Windows.Forms.StatusBarPanel() {Me.StatusBarPanel1, Me.StatusBarPanel2})
        Me.StatusBar1.ShowPanels = True
        Me.StatusBar1.Size = New System.Drawing.Size(709, 22)
        Me.StatusBar1.TabIndex = 3
        Me.StatusBar1.Text = "StatusBar1"
        '
        'StatusBarPanel1
        '
        Me.StatusBarPanel1.Text = "StatusBarPanel1"
        Me.StatusBarPanel1.ToolTipText = "Save As "
        Me.StatusBarPanel1.Width = 170
        '
        'StatusBarPanel2
        '
        Me.StatusBarPanel2.Text = "StatusBarPanel2"
        Me.StatusBarPanel2.Width = 650
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.ToolBar2)
        Me.GroupBox1.Controls.Add(Me.RadioButton3)
        Me.GroupBox1.Controls.Add(Me.RadioButton2)
        Me.GroupBox1.Controls.Add(Me.RadioButton1)
        Me.GroupBox1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox1.Location = New System.Drawing.Point(602, 70)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(107, 146)
        Me.GroupBox1.TabIndex = 7
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = " Rechenoptionen :"
        '
        'ToolBar2
        '
        Me.ToolBar2.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.ToolBarButton9, Me.ToolBarButton10})
        Me.ToolBar2.Divider = False
        Me.ToolBar2.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolBar2.DropDownArrows = True
        Me.ToolBar2.ImageList = Me.ImageList1
        Me.ToolBar2.Location = New System.Drawing.Point(16, 99)
        Me.ToolBar2.Name = "ToolBar2"
        Me.ToolBar2.ShowToolTips = True
        Me.ToolBar2.Size = New System.Drawing.Size(80, 42)
        Me.ToolBar2.TabIndex = 3
        '
        'ToolBarButton9
        '
        Me.ToolBarButton9.Enabled = False
        Me.ToolBarButton9.ImageIndex = 5
        '
        'ToolBarButton10
        '
        Me.ToolBarButton10.ImageIndex = 6
        Me.ToolBarButton10.ToolTipText = "Beenden"
        '
        'RadioButton3
        '
        Me.RadioButton3.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.RadioButton3.Location = New System.Drawing.Point(16, 71)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Size = New System.Drawing.Size(80, 24)
        Me.RadioButton3.TabIndex = 2
        Me.RadioButton3.Text = "Kleinstmaß"
        '
        'RadioButton2
        '
        Me.RadioButton2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.RadioButton2.Location = New System.Drawing.Point(16, 44)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(80, 24)
        Me.RadioButton2.TabIndex = 1
        Me.RadioButton2.Text = "Mittelmaß"
        '
        'RadioButton1
        '
        Me.RadioButton1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.RadioButton1.Location = New System.Drawing.Point(16, 19)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(80, 24)
        Me.RadioButton1.TabIndex = 0
        Me.RadioButton1.Text = "Höchstmaß"
        '
        'ContextMenuRechenotionen
        '
        Me.ContextMenuRechenotionen.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MnuItemOption_1, Me.MnuItemOption_2, Me.MnuItemOption_3})
        '
        'MnuItemOption_1
        '
        Me.MnuItemOption_1.Index = 0
        Me.MnuItemOption_1.Text = "Höchst"
        '
        'MnuItemOption_2
        '
        Me.MnuItemOption_2.Index = 1
        Me.MnuItemOption_2.Text = "Mittel"
        '
        'MnuItemOption_3
        '
        Me.MnuItemOption_3.Index = 2
        Me.MnuItemOption_3.Text = "Klein"
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(336, 40)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(80, 24)
        Me.ProgressBar1.TabIndex = 8
        Me.ProgressBar1.Value = 50
        Me.ProgressBar1.Visible = False
        '
        'MainMenu1
        '
        Me.MainMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuExtras, Me.MenuItemHilfe})
        '
        'mnuExtras
        '
        Me.mnuExtras.Index = 0
        Me.mnuExtras.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuVordergrundAnsicht, Me.MenuItemSpeicherUnter, Me.MenuItemOpacity, Me.MenuItemSetPos})
        Me.mnuExtras.Text = "E&xtras"
        '
        'mnuVordergrundAnsicht
        '
        Me.mnuVordergrundAnsicht.CheckedImageIndex = 0
        Me.mnuVordergrundAnsicht.CheckedMenuItemBackColor = System.Drawing.SystemColors.Control
        Me.mnuVordergrundAnsicht.CheckedMenuItemBorderColor = System.Drawing.SystemColors.Control
        Me.mnuVordergrundAnsicht.CheckedMenuItemDisabledBackColor = System.Drawing.Color.FromArgb(CType(CType(197, Byte), Integer), CType(CType(194, Byte), Integer), CType(CType(184, Byte), Integer))
        Me.mnuVordergrundAnsicht.CheckedMenuItemIconShadowColor = System.Drawing.Color.Gray
        Me.mnuVordergrundAnsicht.CheckedMenuItemStyle = CType(2, UltimateMenus.KunalMenuItem.CheckedMenuStyles)
        Me.mnuVordergrundAnsicht.CheckedMenuItemTickMarkColor = System.Drawing.SystemColors.Control
        Me.mnuVordergrundAnsicht.FillMenuBarItem = False
        Me.mnuVordergrundAnsicht.HighLightForeColor = System.Drawing.SystemColors.HighlightText
        Me.mnuVordergrundAnsicht.HighLightScheme = UltimateMenus.KunalMenuItem.HighLightColorDrawStyle.UseSystemColors
        Me.mnuVordergrundAnsicht.HiliteGradientColor1 = System.Drawing.Color.WhiteSmoke
        Me.mnuVordergrundAnsicht.HiliteGradientColor2 = System.Drawing.Color.CornflowerBlue
        Me.mnuVordergrundAnsicht.HiLiteGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.mnuVordergrundAnsicht.IconShadowColor = System.Drawing.Color.Gray
        Me.mnuVordergrundAnsicht.ImageIndex = 0
        Me.mnuVordergrundAnsicht.Index = 0
        Me.mnuVordergrundAnsicht.MakeCheckedMenuItemIconTransparent = False
        Me.mnuVordergrundAnsicht.MakeTransparentIcon = False
        Me.mnuVordergrundAnsicht.MenuBarItemBorderColor = System.Drawing.Color.Black
        Me.mnuVordergrundAnsicht.MenuBarItemFillColor = System.Drawing.SystemColors.Menu
        Me.mnuVordergrundAnsicht.MenuBarItemFillingStyle = UltimateMenus.KunalMenuItem.MenuBarFillStyles.Solid
        Me.mnuVordergrundAnsicht.MenuBarItemGradientColor1 = System.Drawing.SystemColors.Menu
        Me.mnuVordergrundAnsicht.MenuBarItemGradientColor2 = System.Drawing.SystemColors.Menu
        Me.mnuVordergrundAnsicht.MenuBarItemGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.mnuVordergrundAnsicht.OwnerDraw = True
        Me.mnuVordergrundAnsicht.PreDefinedHiLiteColors = UltimateMenus.KunalMenuItem.PreDefinedHighLightColors.CustomColors
        Me.mnuVordergrundAnsicht.PreDefinedHiLiteGradientColors = UltimateMenus.KunalMenuItem.PreDefinedGrHighLightColors.AmberGreen
        Me.mnuVordergrundAnsicht.PreDefinedSideBarGradientColour = UltimateMenus.KunalMenuItem.PreDefinedSideBarGradientColors.Cut
        Me.mnuVordergrundAnsicht.ShowBorderAroundMenuBar = False
        Me.mnuVordergrundAnsicht.ShowHiliteOverSideBar = False
        Me.mnuVordergrundAnsicht.ShowShadowUnderMenuBar = True
        Me.mnuVordergrundAnsicht.SideBarGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.mnuVordergrundAnsicht.SideBarStyle = UltimateMenus.KunalMenuItem.SideBarDrawStyle.CustomColors
        Me.mnuVordergrundAnsicht.Text = "Immer im Vordergrund"
        '
        'MenuItemSpeicherUnter
        '
        Me.MenuItemSpeicherUnter.CheckedImageIndex = 0
        Me.MenuItemSpeicherUnter.CheckedMenuItemBackColor = System.Drawing.SystemColors.Control
        Me.MenuItemSpeicherUnter.CheckedMenuItemBorderColor = System.Drawing.SystemColors.Control
        Me.MenuItemSpeicherUnter.CheckedMenuItemDisabledBackColor = System.Drawing.Color.FromArgb(CType(CType(197, Byte), Integer), CType(CType(194, Byte), Integer), CType(CType(184, Byte), Integer))
        Me.MenuItemSpeicherUnter.CheckedMenuItemIconShadowColor = System.Drawing.Color.Gray
        Me.MenuItemSpeicherUnter.CheckedMenuItemStyle = CType(2, UltimateMenus.KunalMenuItem.CheckedMenuStyles)
        Me.MenuItemSpeicherUnter.CheckedMenuItemTickMarkColor = System.Drawing.SystemColors.Control
        Me.MenuItemSpeicherUnter.FillMenuBarItem = False
        Me.MenuItemSpeicherUnter.HighLightForeColor = System.Drawing.SystemColors.HighlightText
        Me.MenuItemSpeicherUnter.HighLightScheme = UltimateMenus.KunalMenuItem.HighLightColorDrawStyle.UseSystemColors
        Me.MenuItemSpeicherUnter.HiliteGradientColor1 = System.Drawing.Color.WhiteSmoke
        Me.MenuItemSpeicherUnter.HiliteGradientColor2 = System.Drawing.Color.CornflowerBlue
        Me.MenuItemSpeicherUnter.HiLiteGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.MenuItemSpeicherUnter.IconShadowColor = System.Drawing.Color.Gray
        Me.MenuItemSpeicherUnter.ImageIndex = 0
        Me.MenuItemSpeicherUnter.Index = 1
        Me.MenuItemSpeicherUnter.MakeCheckedMenuItemIconTransparent = False
        Me.MenuItemSpeicherUnter.MakeTransparentIcon = False
        Me.MenuItemSpeicherUnter.MenuBarItemBorderColor = System.Drawing.Color.Black
        Me.MenuItemSpeicherUnter.MenuBarItemFillColor = System.Drawing.SystemColors.Menu
        Me.MenuItemSpeicherUnter.MenuBarItemFillingStyle = UltimateMenus.KunalMenuItem.MenuBarFillStyles.Solid
        Me.MenuItemSpeicherUnter.MenuBarItemGradientColor1 = System.Drawing.SystemColors.Menu
        Me.MenuItemSpeicherUnter.MenuBarItemGradientColor2 = System.Drawing.SystemColors.Menu
        Me.MenuItemSpeicherUnter.MenuBarItemGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.MenuItemSpeicherUnter.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem1, Me.MenuItem2, Me.MenuItem3, Me.MenuItem4, Me.MenuItem5})
        Me.MenuItemSpeicherUnter.OwnerDraw = True
        Me.MenuItemSpeicherUnter.PreDefinedHiLiteColors = UltimateMenus.KunalMenuItem.PreDefinedHighLightColors.CustomColors
        Me.MenuItemSpeicherUnter.PreDefinedHiLiteGradientColors = UltimateMenus.KunalMenuItem.PreDefinedGrHighLightColors.AmberGreen
        Me.MenuItemSpeicherUnter.PreDefinedSideBarGradientColour = UltimateMenus.KunalMenuItem.PreDefinedSideBarGradientColors.Cut
        Me.MenuItemSpeicherUnter.ShowBorderAroundMenuBar = False
        Me.MenuItemSpeicherUnter.ShowHiliteOverSideBar = False
        Me.MenuItemSpeicherUnter.ShowShadowUnderMenuBar = True
        Me.MenuItemSpeicherUnter.SideBarGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.MenuItemSpeicherUnter.SideBarStyle = UltimateMenus.KunalMenuItem.SideBarDrawStyle.CustomColors
        Me.MenuItemSpeicherUnter.Text = "Speicher unter . . ."
        '
        'MenuItem1
        '
        Me.MenuItem1.CheckedImageIndex = 0
        Me.MenuItem1.CheckedMenuItemBackColor = System.Drawing.SystemColors.Control
        Me.MenuItem1.CheckedMenuItemBorderColor = System.Drawing.SystemColors.Control
        Me.MenuItem1.CheckedMenuItemDisabledBackColor = System.Drawing.Color.FromArgb(CType(CType(197, Byte), Integer), CType(CType(194, Byte), Integer), CType(CType(184, Byte), Integer))
        Me.MenuItem1.CheckedMenuItemIconShadowColor = System.Drawing.Color.Gray
        Me.MenuItem1.CheckedMenuItemStyle = CType(2, UltimateMenus.KunalMenuItem.CheckedMenuStyles)
        Me.MenuItem1.CheckedMenuItemTickMarkColor = System.Drawing.SystemColors.Control
        Me.MenuItem1.FillMenuBarItem = False
        Me.MenuItem1.HighLightForeColor = System.Drawing.SystemColors.HighlightText
        Me.MenuItem1.HighLightScheme = UltimateMenus.KunalMenuItem.HighLightColorDrawStyle.UseSystemColors
        Me.MenuItem1.HiliteGradientColor1 = System.Drawing.Color.WhiteSmoke
        Me.MenuItem1.HiliteGradientColor2 = System.Drawing.Color.CornflowerBlue
        Me.MenuItem1.HiLiteGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.MenuItem1.IconShadowColor = System.Drawing.Color.Gray
        Me.MenuItem1.ImageIndex = 0
        Me.MenuItem1.Index = 0
        Me.MenuItem1.MakeCheckedMenuItemIconTransparent = False
        Me.MenuItem1.MakeTransparentIcon = False
        Me.MenuItem1.MenuBarItemBorderColor = System.Drawing.Color.Black
        Me.MenuItem1.MenuBarItemFillColor = System.Drawing.SystemColors.Menu
        Me.MenuItem1.MenuBarItemFillingStyle = UltimateMenus.KunalMenuItem.MenuBarFillStyles.Solid
        Me.MenuItem1.MenuBarItemGradientColor1 = System.Drawing.SystemColors.Menu
        Me.MenuItem1.MenuBarItemGradientColor2 = System.Drawing.SystemColors.Menu
        Me.MenuItem1.MenuBarItemGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.MenuItem1.OwnerDraw = True
        Me.MenuItem1.PreDefinedHiLiteColors = UltimateMenus.KunalMenuItem.PreDefinedHighLightColors.CustomColors
        Me.MenuItem1.PreDefinedHiLiteGradientColors = UltimateMenus.KunalMenuItem.PreDefinedGrHighLightColors.AmberGreen
        Me.MenuItem1.PreDefinedSideBarGradientColour = UltimateMenus.KunalMenuItem.PreDefinedSideBarGradientColors.Cut
        Me.MenuItem1.ShowBorderAroundMenuBar = False
        Me.MenuItem1.ShowHiliteOverSideBar = False
        Me.MenuItem1.ShowShadowUnderMenuBar = True
        Me.MenuItem1.SideBarGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.MenuItem1.SideBarStyle = UltimateMenus.KunalMenuItem.SideBarDrawStyle.CustomColors
        Me.MenuItem1.Text = "Part-Dokument (*.par)"
        '
        'MenuItem2
        '
        Me.MenuItem2.CheckedImageIndex = 0
        Me.MenuItem2.CheckedMenuItemBackColor = System.Drawing.SystemColors.Control
        Me.MenuItem2.CheckedMenuItemBorderColor = System.Drawing.SystemColors.Control
        Me.MenuItem2.CheckedMenuItemDisabledBackColor = System.Drawing.Color.FromArgb(CType(CType(197, Byte), Integer), CType(CType(194, Byte), Integer), CType(CType(184, Byte), Integer))
        Me.MenuItem2.CheckedMenuItemIconShadowColor = System.Drawing.Color.Gray
        Me.MenuItem2.CheckedMenuItemStyle = CType(2, UltimateMenus.KunalMenuItem.CheckedMenuStyles)
        Me.MenuItem2.CheckedMenuItemTickMarkColor = System.Drawing.SystemColors.Control
        Me.MenuItem2.FillMenuBarItem = False
        Me.MenuItem2.HighLightForeColor = System.Drawing.SystemColors.HighlightText
        Me.MenuItem2.HighLightScheme = UltimateMenus.KunalMenuItem.HighLightColorDrawStyle.UseSystemColors
        Me.MenuItem2.HiliteGradientColor1 = System.Drawing.Color.WhiteSmoke
        Me.MenuItem2.HiliteGradientColor2 = System.Drawing.Color.CornflowerBlue
        Me.MenuItem2.HiLiteGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.MenuItem2.IconShadowColor = System.Drawing.Color.Gray
        Me.MenuItem2.ImageIndex = 0
        Me.MenuItem2.Index = 1
        Me.MenuItem2.MakeCheckedMenuItemIconTransparent = False
        Me.MenuItem2.MakeTransparentIcon = False
        Me.MenuItem2.MenuBarItemBorderColor = System.Drawing.Color.Black
        Me.MenuItem2.MenuBarItemFillColor = System.Drawing.SystemColors.Menu
        Me.MenuItem2.MenuBarItemFillingStyle = UltimateMenus.KunalMenuItem.MenuBarFillStyles.Solid
        Me.MenuItem2.MenuBarItemGradientColor1 = System.Drawing.SystemColors.Menu
        Me.MenuItem2.MenuBarItemGradientColor2 = System.Drawing.SystemColors.Menu
        Me.MenuItem2.MenuBarItemGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.MenuItem2.OwnerDraw = True
        Me.MenuItem2.PreDefinedHiLiteColors = UltimateMenus.KunalMenuItem.PreDefinedHighLightColors.CustomColors
        Me.MenuItem2.PreDefinedHiLiteGradientColors = UltimateMenus.KunalMenuItem.PreDefinedGrHighLightColors.AmberGreen
        Me.MenuItem2.PreDefinedSideBarGradientColour = UltimateMenus.KunalMenuItem.PreDefinedSideBarGradientColors.Cut
        Me.MenuItem2.ShowBorderAroundMenuBar = False
        Me.MenuItem2.ShowHiliteOverSideBar = False
        Me.MenuItem2.ShowShadowUnderMenuBar = True
        Me.MenuItem2.SideBarGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.MenuItem2.SideBarStyle = UltimateMenus.KunalMenuItem.SideBarDrawStyle.CustomColors
        Me.MenuItem2.Text = "IGES-Dokument (*.igs)"
        '
        'MenuItem3
        '
        Me.MenuItem3.CheckedImageIndex = 0
        Me.MenuItem3.CheckedMenuItemBackColor = System.Drawing.SystemColors.Control
        Me.MenuItem3.CheckedMenuItemBorderColor = System.Drawing.SystemColors.Control
        Me.MenuItem3.CheckedMenuItemDisabledBackColor = System.Drawing.Color.FromArgb(CType(CType(197, Byte), Integer), CType(CType(194, Byte), Integer), CType(CType(184, Byte), Integer))
        Me.MenuItem3.CheckedMenuItemIconShadowColor = System.Drawing.Color.Gray
        Me.MenuItem3.CheckedMenuItemStyle = CType(2, UltimateMenus.KunalMenuItem.CheckedMenuStyles)
        Me.MenuItem3.CheckedMenuItemTickMarkColor = System.Drawing.SystemColors.Control
        Me.MenuItem3.FillMenuBarItem = False
        Me.MenuItem3.HighLightForeColor = System.Drawing.SystemColors.HighlightText
        Me.MenuItem3.HighLightScheme = UltimateMenus.KunalMenuItem.HighLightColorDrawStyle.UseSystemColors
        Me.MenuItem3.HiliteGradientColor1 = System.Drawing.Color.WhiteSmoke
        Me.MenuItem3.HiliteGradientColor2 = System.Drawing.Color.CornflowerBlue
        Me.MenuItem3.HiLiteGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.MenuItem3.IconShadowColor = System.Drawing.Color.Gray
        Me.MenuItem3.ImageIndex = 0
        Me.MenuItem3.Index = 2
        Me.MenuItem3.MakeCheckedMenuItemIconTransparent = False
        Me.MenuItem3.MakeTransparentIcon = False
        Me.MenuItem3.MenuBarItemBorderColor = System.Drawing.Color.Black
        Me.MenuItem3.MenuBarItemFillColor = System.Drawing.SystemColors.Menu
        Me.MenuItem3.MenuBarItemFillingStyle = UltimateMenus.KunalMenuItem.MenuBarFillStyles.Solid
        Me.MenuItem3.MenuBarItemGradientColor1 = System.Drawing.SystemColors.Menu
        Me.MenuItem3.MenuBarItemGradientColor2 = System.Drawing.SystemColors.Menu
        Me.MenuItem3.MenuBarItemGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.MenuItem3.OwnerDraw = True
        Me.MenuItem3.PreDefinedHiLiteColors = UltimateMenus.KunalMenuItem.PreDefinedHighLightColors.CustomColors
        Me.MenuItem3.PreDefinedHiLiteGradientColors = UltimateMenus.KunalMenuItem.PreDefinedGrHighLightColors.AmberGreen
        Me.MenuItem3.PreDefinedSideBarGradientColour = UltimateMenus.KunalMenuItem.PreDefinedSideBarGradientColors.Cut
        Me.MenuItem3.ShowBorderAroundMenuBar = False
        Me.MenuItem3.ShowHiliteOverSideBar = False
        Me.MenuItem3.ShowShadowUnderMenuBar = True
        Me.MenuItem3.SideBarGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.MenuItem3.SideBarStyle = UltimateMenus.KunalMenuItem.SideBarDrawStyle.CustomColors
        Me.MenuItem3.Text = "ACIS-Dokument (*.sat)"
        '
        'MenuItem4
        '
        Me.MenuItem4.CheckedImageIndex = 0
        Me.MenuItem4.CheckedMenuItemBackColor = System.Drawing.SystemColors.Control
        Me.MenuItem4.CheckedMenuItemBorderColor = System.Drawing.SystemColors.Control
        Me.MenuItem4.CheckedMenuItemDisabledBackColor = System.Drawing.Color.FromArgb(CType(CType(197, Byte), Integer), CType(CType(194, Byte), Integer), CType(CType(184, Byte), Integer))
        Me.MenuItem4.CheckedMenuItemIconShadowColor = System.Drawing.Color.Gray
        Me.MenuItem4.CheckedMenuItemStyle = CType(2, UltimateMenus.KunalMenuItem.CheckedMenuStyles)
        Me.MenuItem4.CheckedMenuItemTickMarkColor = System.Drawing.SystemColors.Control
        Me.MenuItem4.FillMenuBarItem = False
        Me.MenuItem4.HighLightForeColor = System.Drawing.SystemColors.HighlightText
        Me.MenuItem4.HighLightScheme = UltimateMenus.KunalMenuItem.HighLightColorDrawStyle.UseSystemColors
        Me.MenuItem4.HiliteGradientColor1 = System.Drawing.Color.WhiteSmoke
        Me.MenuItem4.HiliteGradientColor2 = System.Drawing.Color.CornflowerBlue
        Me.MenuItem4.HiLiteGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.MenuItem4.IconShadowColor = System.Drawing.Color.Gray
        Me.MenuItem4.ImageIndex = 0
        Me.MenuItem4.Index = 3
        Me.MenuItem4.MakeCheckedMenuItemIconTransparent = False
        Me.MenuItem4.MakeTransparentIcon = False
        Me.MenuItem4.MenuBarItemBorderColor = System.Drawing.Color.Black
        Me.MenuItem4.MenuBarItemFillColor = System.Drawing.SystemColors.Menu
        Me.MenuItem4.MenuBarItemFillingStyle = UltimateMenus.KunalMenuItem.MenuBarFillStyles.Solid
        Me.MenuItem4.MenuBarItemGradientColor1 = System.Drawing.SystemColors.Menu
        Me.MenuItem4.MenuBarItemGradientColor2 = System.Drawing.SystemColors.Menu
        Me.MenuItem4.MenuBarItemGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.MenuItem4.OwnerDraw = True
        Me.MenuItem4.PreDefinedHiLiteColors = UltimateMenus.KunalMenuItem.PreDefinedHighLightColors.CustomColors
        Me.MenuItem4.PreDefinedHiLiteGradientColors = UltimateMenus.KunalMenuItem.PreDefinedGrHighLightColors.AmberGreen
        Me.MenuItem4.PreDefinedSideBarGradientColour = UltimateMenus.KunalMenuItem.PreDefinedSideBarGradientColors.Cut
        Me.MenuItem4.ShowBorderAroundMenuBar = False
        Me.MenuItem4.ShowHiliteOverSideBar = False
        Me.MenuItem4.ShowShadowUnderMenuBar = True
        Me.MenuItem4.SideBarGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.MenuItem4.SideBarStyle = UltimateMenus.KunalMenuItem.SideBarDrawStyle.CustomColors
        Me.MenuItem4.Text = "STEP-Dokumenz (*.stp)"
        '
        'MenuItem5
        '
        Me.MenuItem5.CheckedImageIndex = 0
        Me.MenuItem5.CheckedMenuItemBackColor = System.Drawing.SystemColors.Control
        Me.MenuItem5.CheckedMenuItemBorderColor = System.Drawing.SystemColors.Control
        Me.MenuItem5.CheckedMenuItemDisabledBackColor = System.Drawing.Color.FromArgb(CType(CType(197, Byte), Integer), CType(CType(194, Byte), Integer), CType(CType(184, Byte), Integer))
        Me.MenuItem5.CheckedMenuItemIconShadowColor = System.Drawing.Color.Gray
        Me.MenuItem5.CheckedMenuItemStyle = CType(2, UltimateMenus.KunalMenuItem.CheckedMenuStyles)
        Me.MenuItem5.CheckedMenuItemTickMarkColor = System.Drawing.SystemColors.Control
        Me.MenuItem5.FillMenuBarItem = False
        Me.MenuItem5.HighLightForeColor = System.Drawing.SystemColors.HighlightText
        Me.MenuItem5.HighLightScheme = UltimateMenus.KunalMenuItem.HighLightColorDrawStyle.UseSystemColors
        Me.MenuItem5.HiliteGradientColor1 = System.Drawing.Color.WhiteSmoke
        Me.MenuItem5.HiliteGradientColor2 = System.Drawing.Color.CornflowerBlue
        Me.MenuItem5.HiLiteGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.MenuItem5.IconShadowColor = System.Drawing.Color.Gray
        Me.MenuItem5.ImageIndex = 0
        Me.MenuItem5.Index = 4
        Me.MenuItem5.MakeCheckedMenuItemIconTransparent = False
        Me.MenuItem5.MakeTransparentIcon = False
        Me.MenuItem5.MenuBarItemBorderColor = System.Drawing.Color.Black
        Me.MenuItem5.MenuBarItemFillColor = System.Drawing.SystemColors.Menu
        Me.MenuItem5.MenuBarItemFillingStyle = UltimateMenus.KunalMenuItem.MenuBarFillStyles.Solid
        Me.MenuItem5.MenuBarItemGradientColor1 = System.Drawing.SystemColors.Menu
        Me.MenuItem5.MenuBarItemGradientColor2 = System.Drawing.SystemColors.Menu
        Me.MenuItem5.MenuBarItemGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.MenuItem5.OwnerDraw = True
        Me.MenuItem5.PreDefinedHiLiteColors = UltimateMenus.KunalMenuItem.PreDefinedHighLightColors.CustomColors
        Me.MenuItem5.PreDefinedHiLiteGradientColors = UltimateMenus.KunalMenuItem.PreDefinedGrHighLightColors.AmberGreen
        Me.MenuItem5.PreDefinedSideBarGradientColour = UltimateMenus.KunalMenuItem.PreDefinedSideBarGradientColors.Cut
        Me.MenuItem5.ShowBorderAroundMenuBar = False
        Me.MenuItem5.ShowHiliteOverSideBar = False
        Me.MenuItem5.ShowShadowUnderMenuBar = True
        Me.MenuItem5.SideBarGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.MenuItem5.SideBarStyle = UltimateMenus.KunalMenuItem.SideBarDrawStyle.CustomColors
        Me.MenuItem5.Text = "Parasolid-Dokument (*.x_t)"
        '
        'MenuItemOpacity
        '
        Me.MenuItemOpacity.CheckedImageIndex = 0
        Me.MenuItemOpacity.CheckedMenuItemBackColor = System.Drawing.SystemColors.Control
        Me.MenuItemOpacity.CheckedMenuItemBorderColor = System.Drawing.SystemColors.Control
        Me.MenuItemOpacity.CheckedMenuItemDisabledBackColor = System.Drawing.Color.FromArgb(CType(CType(197, Byte), Integer), CType(CType(194, Byte), Integer), CType(CType(184, Byte), Integer))
        Me.MenuItemOpacity.CheckedMenuItemIconShadowColor = System.Drawing.Color.Gray
        Me.MenuItemOpacity.CheckedMenuItemStyle = CType(2, UltimateMenus.KunalMenuItem.CheckedMenuStyles)
        Me.MenuItemOpacity.CheckedMenuItemTickMarkColor = System.Drawing.SystemColors.Control
        Me.MenuItemOpacity.FillMenuBarItem = False
        Me.MenuItemOpacity.HighLightForeColor = System.Drawing.SystemColors.HighlightText
        Me.MenuItemOpacity.HighLightScheme = UltimateMenus.KunalMenuItem.HighLightColorDrawStyle.UseSystemColors
        Me.MenuItemOpacity.HiliteGradientColor1 = System.Drawing.Color.WhiteSmoke
        Me.MenuItemOpacity.HiliteGradientColor2 = System.Drawing.Color.CornflowerBlue
        Me.MenuItemOpacity.HiLiteGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.MenuItemOpacity.IconShadowColor = System.Drawing.Color.Gray
        Me.MenuItemOpacity.ImageIndex = 0
        Me.MenuItemOpacity.Index = 2
        Me.MenuItemOpacity.MakeCheckedMenuItemIconTransparent = False
        Me.MenuItemOpacity.MakeTransparentIcon = False
        Me.MenuItemOpacity.MenuBarItemBorderColor = System.Drawing.Color.Black
        Me.MenuItemOpacity.MenuBarItemFillColor = System.Drawing.SystemColors.Menu
        Me.MenuItemOpacity.MenuBarItemFillingStyle = UltimateMenus.KunalMenuItem.MenuBarFillStyles.Solid
        Me.MenuItemOpacity.MenuBarItemGradientColor1 = System.Drawing.SystemColors.Menu
        Me.MenuItemOpacity.MenuBarItemGradientColor2 = System.Drawing.SystemColors.Menu
        Me.MenuItemOpacity.MenuBarItemGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.MenuItemOpacity.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItemOpacity100, Me.MenuItemOpacity90, Me.MenuItemOpacity80, Me.MenuItemOpacity70, Me.MenuItemOpacity60, Me.MenuItemOpacity50, Me.MenuItemOpacity40, Me.MenuItemOpacity30, Me.MenuItemOpacity20, Me.MenuItemOpacity10})
        Me.MenuItemOpacity.OwnerDraw = True
        Me.MenuItemOpacity.PreDefinedHiLiteColors = UltimateMenus.KunalMenuItem.PreDefinedHighLightColors.CustomColors
        Me.MenuItemOpacity.PreDefinedHiLiteGradientColors = UltimateMenus.KunalMenuItem.PreDefinedGrHighLightColors.AmberGreen
        Me.MenuItemOpacity.PreDefinedSideBarGradientColour = UltimateMenus.KunalMenuItem.PreDefinedSideBarGradientColors.Cut
        Me.MenuItemOpacity.ShowBorderAroundMenuBar = False
        Me.MenuItemOpacity.ShowHiliteOverSideBar = False
        Me.MenuItemOpacity.ShowShadowUnderMenuBar = True
        Me.MenuItemOpacity.SideBarGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.MenuItemOpacity.SideBarStyle = UltimateMenus.KunalMenuItem.SideBarDrawStyle.CustomColors
        Me.MenuItemOpacity.Text = "Opacity"
        '
        'MenuItemOpacity100
        '
        Me.MenuItemOpacity100.CheckedImageIndex = 0
        Me.MenuItemOpacity100.CheckedMenuItemBackColor = System.Drawing.SystemColors.Control
        Me.MenuItemOpacity100.CheckedMenuItemBorderColor = System.Drawing.SystemColors.Control
        Me.MenuItemOpacity100.CheckedMenuItemDisabledBackColor = System.Drawing.Color.FromArgb(CType(CType(197, Byte), Integer), CType(CType(194, Byte), Integer), CType(CType(184, Byte), Integer))
        Me.MenuItemOpacity100.CheckedMenuItemIconShadowColor = System.Drawing.Color.Gray
        Me.MenuItemOpacity100.CheckedMenuItemStyle = CType(2, UltimateMenus.KunalMenuItem.CheckedMenuStyles)
        Me.MenuItemOpacity100.CheckedMenuItemTickMarkColor = System.Drawing.SystemColors.Control
        Me.MenuItemOpacity100.FillMenuBarItem = False
        Me.MenuItemOpacity100.HighLightForeColor = System.Drawing.SystemColors.HighlightText
        Me.MenuItemOpacity100.HighLightScheme = UltimateMenus.KunalMenuItem.HighLightColorDrawStyle.UseSystemColors
        Me.MenuItemOpacity100.HiliteGradientColor1 = System.Drawing.Color.WhiteSmoke
        Me.MenuItemOpacity100.HiliteGradientColor2 = System.Drawing.Color.CornflowerBlue
        Me.MenuItemOpacity100.HiLiteGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.MenuItemOpacity100.IconShadowColor = System.Drawing.Color.Gray
        Me.MenuItemOpacity100.ImageIndex = 0
        Me.MenuItemOpacity100.Index = 0
        Me.MenuItemOpacity100.MakeCheckedMenuItemIconTransparent = False
        Me.MenuItemOpacity100.MakeTransparentIcon = False
        Me.MenuItemOpacity100.MenuBarItemBorderColor = System.Drawing.Color.Black
        Me.MenuItemOpacity100.MenuBarItemFillColor = System.Drawing.SystemColors.Menu
        Me.MenuItemOpacity100.MenuBarItemFillingStyle = UltimateMenus.KunalMenuItem.MenuBarFillStyles.Solid
        Me.MenuItemOpacity100.MenuBarItemGradientColor1 = System.Drawing.SystemColors.Menu
        Me.MenuItemOpacity100.MenuBarItemGradientColor2 = System.Drawing.SystemColors.Menu
        Me.MenuItemOpacity100.MenuBarItemGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.MenuItemOpacity100.OwnerDraw = True
        Me.MenuItemOpacity100.PreDefinedHiLiteColors = UltimateMenus.KunalMenuItem.PreDefinedHighLightColors.CustomColors
        Me.MenuItemOpacity100.PreDefinedHiLiteGradientColors = UltimateMenus.KunalMenuItem.PreDefinedGrHighLightColors.AmberGreen
        Me.MenuItemOpacity100.PreDefinedSideBarGradientColour = UltimateMenus.KunalMenuItem.PreDefinedSideBarGradientColors.Cut
        Me.MenuItemOpacity100.ShowBorderAroundMenuBar = False
        Me.MenuItemOpacity100.ShowHiliteOverSideBar = False
        Me.MenuItemOpacity100.ShowShadowUnderMenuBar = True
        Me.MenuItemOpacity100.SideBarGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.MenuItemOpacity100.SideBarStyle = UltimateMenus.KunalMenuItem.SideBarDrawStyle.CustomColors
        Me.MenuItemOpacity100.Text = "100 %"
        '
        'MenuItemOpacity90
        '
        Me.MenuItemOpacity90.CheckedImageIndex = 0
        Me.MenuItemOpacity90.CheckedMenuItemBackColor = System.Drawing.SystemColors.Control
        Me.MenuItemOpacity90.CheckedMenuItemBorderColor = System.Drawing.SystemColors.Control
        Me.MenuItemOpacity90.CheckedMenuItemDisabledBackColor = System.Drawing.Color.FromArgb(CType(CType(197, Byte), Integer), CType(CType(194, Byte), Integer), CType(CType(184, Byte), Integer))
        Me.MenuItemOpacity90.CheckedMenuItemIconShadowColor = System.Drawing.Color.Gray
        Me.MenuItemOpacity90.CheckedMenuItemStyle = CType(2, UltimateMenus.KunalMenuItem.CheckedMenuStyles)
        Me.MenuItemOpacity90.CheckedMenuItemTickMarkColor = System.Drawing.SystemColors.Control
        Me.MenuItemOpacity90.FillMenuBarItem = False
        Me.MenuItemOpacity90.HighLightForeColor = System.Drawing.SystemColors.HighlightText
        Me.MenuItemOpacity90.HighLightScheme = UltimateMenus.KunalMenuItem.HighLightColorDrawStyle.UseSystemColors
        Me.MenuItemOpacity90.HiliteGradientColor1 = System.Drawing.Color.WhiteSmoke
        Me.MenuItemOpacity90.HiliteGradientColor2 = System.Drawing.Color.CornflowerBlue
        Me.MenuItemOpacity90.HiLiteGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.MenuItemOpacity90.IconShadowColor = System.Drawing.Color.Gray
        Me.MenuItemOpacity90.ImageIndex = 0
        Me.MenuItemOpacity90.Index = 1
        Me.MenuItemOpacity90.MakeCheckedMenuItemIconTransparent = False
        Me.MenuItemOpacity90.MakeTransparentIcon = False
        Me.MenuItemOpacity90.MenuBarItemBorderColor = System.Drawing.Color.Black
        Me.MenuItemOpacity90.MenuBarItemFillColor = System.Drawing.SystemColors.Menu
        Me.MenuItemOpacity90.MenuBarItemFillingStyle = UltimateMenus.KunalMenuItem.MenuBarFillStyles.Solid
        Me.MenuItemOpacity90.MenuBarItemGradientColor1 = System.Drawing.SystemColors.Menu
        Me.MenuItemOpacity90.MenuBarItemGradientColor2 = System.Drawing.SystemColors.Menu
        Me.MenuItemOpacity90.MenuBarItemGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.MenuItemOpacity90.OwnerDraw = True
        Me.MenuItemOpacity90.PreDefinedHiLiteColors = UltimateMenus.KunalMenuItem.PreDefinedHighLightColors.CustomColors
        Me.MenuItemOpacity90.PreDefinedHiLiteGradientColors = UltimateMenus.KunalMenuItem.PreDefinedGrHighLightColors.AmberGreen
        Me.MenuItemOpacity90.PreDefinedSideBarGradientColour = UltimateMenus.KunalMenuItem.PreDefinedSideBarGradientColors.Cut
        Me.MenuItemOpacity90.ShowBorderAroundMenuBar = False
        Me.MenuItemOpacity90.ShowHiliteOverSideBar = False
        Me.MenuItemOpacity90.ShowShadowUnderMenuBar = True
        Me.MenuItemOpacity90.SideBarGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.MenuItemOpacity90.SideBarStyle = UltimateMenus.KunalMenuItem.SideBarDrawStyle.CustomColors
        Me.MenuItemOpacity90.Text = "90 %"
        '
        'MenuItemOpacity80
        '
        Me.MenuItemOpacity80.CheckedImageIndex = 0
        Me.MenuItemOpacity80.CheckedMenuItemBackColor = System.Drawing.SystemColors.Control
        Me.MenuItemOpacity80.CheckedMenuItemBorderColor = System.Drawing.SystemColors.Control
        Me.MenuItemOpacity80.CheckedMenuItemDisabledBackColor = System.Drawing.Color.FromArgb(CType(CType(197, Byte), Integer), CType(CType(194, Byte), Integer), CType(CType(184, Byte), Integer))
        Me.MenuItemOpacity80.CheckedMenuItemIconShadowColor = System.Drawing.Color.Gray
        Me.MenuItemOpacity80.CheckedMenuItemStyle = CType(2, UltimateMenus.KunalMenuItem.CheckedMenuStyles)
        Me.MenuItemOpacity80.CheckedMenuItemTickMarkColor = System.Drawing.SystemColors.Control
        Me.MenuItemOpacity80.FillMenuBarItem = False
        Me.MenuItemOpacity80.HighLightForeColor = System.Drawing.SystemColors.HighlightText
        Me.MenuItemOpacity80.HighLightScheme = UltimateMenus.KunalMenuItem.HighLightColorDrawStyle.UseSystemColors
        Me.MenuItemOpacity80.HiliteGradientColor1 = System.Drawing.Color.WhiteSmoke
        Me.MenuItemOpacity80.HiliteGradientColor2 = System.Drawing.Color.CornflowerBlue
        Me.MenuItemOpacity80.HiLiteGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.MenuItemOpacity80.IconShadowColor = System.Drawing.Color.Gray
        Me.MenuItemOpacity80.ImageIndex = 0
        Me.MenuItemOpacity80.Index = 2
        Me.MenuItemOpacity80.MakeCheckedMenuItemIconTransparent = False
        Me.MenuItemOpacity80.MakeTransparentIcon = False
        Me.MenuItemOpacity80.MenuBarItemBorderColor = System.Drawing.Color.Black
        Me.MenuItemOpacity80.MenuBarItemFillColor = System.Drawing.SystemColors.Menu
        Me.MenuItemOpacity80.MenuBarItemFillingStyle = UltimateMenus.KunalMenuItem.MenuBarFillStyles.Solid
        Me.MenuItemOpacity80.MenuBarItemGradientColor1 = System.Drawing.SystemColors.Menu
        Me.MenuItemOpacity80.MenuBarItemGradientColor2 = System.Drawing.SystemColors.Menu
        Me.MenuItemOpacity80.MenuBarItemGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.MenuItemOpacity80.OwnerDraw = True
        Me.MenuItemOpacity80.PreDefinedHiLiteColors = UltimateMenus.KunalMenuItem.PreDefinedHighLightColors.CustomColors
        Me.MenuItemOpacity80.PreDefinedHiLiteGradientColors = UltimateMenus.KunalMenuItem.PreDefinedGrHighLightColors.AmberGreen
        Me.MenuItemOpacity80.PreDefinedSideBarGradientColour = UltimateMenus.KunalMenuItem.PreDefinedSideBarGradientColors.Cut
        Me.MenuItemOpacity80.ShowBorderAroundMenuBar = False
        Me.MenuItemOpacity80.ShowHiliteOverSideBar = False
        Me.MenuItemOpacity80.ShowShadowUnderMenuBar = True
        Me.MenuItemOpacity80.SideBarGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.MenuItemOpacity80.SideBarStyle = UltimateMenus.KunalMenuItem.SideBarDrawStyle.CustomColors
        Me.MenuItemOpacity80.Text = "80 %"
        '
        'MenuItemOpacity70
        '
        Me.MenuItemOpacity70.CheckedImageIndex = 0
        Me.MenuItemOpacity70.CheckedMenuItemBackColor = System.Drawing.SystemColors.Control
        Me.MenuItemOpacity70.CheckedMenuItemBorderColor = System.Drawing.SystemColors.Control
        Me.MenuItemOpacity70.CheckedMenuItemDisabledBackColor = System.Drawing.Color.FromArgb(CType(CType(197, Byte), Integer), CType(CType(194, Byte), Integer), CType(CType(184, Byte), Integer))
        Me.MenuItemOpacity70.CheckedMenuItemIconShadowColor = System.Drawing.Color.Gray
        Me.MenuItemOpacity70.CheckedMenuItemStyle = CType(2, UltimateMenus.KunalMenuItem.CheckedMenuStyles)
        Me.MenuItemOpacity70.CheckedMenuItemTickMarkColor = System.Drawing.SystemColors.Control
        Me.MenuItemOpacity70.FillMenuBarItem = False
        Me.MenuItemOpacity70.HighLightForeColor = System.Drawing.SystemColors.HighlightText
        Me.MenuItemOpacity70.HighLightScheme = UltimateMenus.KunalMenuItem.HighLightColorDrawStyle.UseSystemColors
        Me.MenuItemOpacity70.HiliteGradientColor1 = System.Drawing.Color.WhiteSmoke
        Me.MenuItemOpacity70.HiliteGradientColor2 = System.Drawing.Color.CornflowerBlue
        Me.MenuItemOpacity70.HiLiteGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.MenuItemOpacity70.IconShadowColor = System.Drawing.Color.Gray
        Me.MenuItemOpacity70.ImageIndex = 0
        Me.MenuItemOpacity70.Index = 3
        Me.MenuItemOpacity70.MakeCheckedMenuItemIconTransparent = False
        Me.MenuItemOpacity70.MakeTransparentIcon = False
        Me.MenuItemOpacity70.MenuBarItemBorderColor = System.Drawing.Color.Black
        Me.MenuItemOpacity70.MenuBarItemFillColor = System.Drawing.SystemColors.Menu
        Me.MenuItemOpacity70.MenuBarItemFillingStyle = UltimateMenus.KunalMenuItem.MenuBarFillStyles.Solid
        Me.MenuItemOpacity70.MenuBarItemGradientColor1 = System.Drawing.SystemColors.Menu
        Me.MenuItemOpacity70.MenuBarItemGradientColor2 = System.Drawing.SystemColors.Menu
        Me.MenuItemOpacity70.MenuBarItemGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.MenuItemOpacity70.OwnerDraw = True
        Me.MenuItemOpacity70.PreDefinedHiLiteColors = UltimateMenus.KunalMenuItem.PreDefinedHighLightColors.CustomColors
        Me.MenuItemOpacity70.PreDefinedHiLiteGradientColors = UltimateMenus.KunalMenuItem.PreDefinedGrHighLightColors.AmberGreen
        Me.MenuItemOpacity70.PreDefinedSideBarGradientColour = UltimateMenus.KunalMenuItem.PreDefinedSideBarGradientColors.Cut
        Me.MenuItemOpacity70.ShowBorderAroundMenuBar = False
        Me.MenuItemOpacity70.ShowHiliteOverSideBar = False
        Me.MenuItemOpacity70.ShowShadowUnderMenuBar = True
        Me.MenuItemOpacity70.SideBarGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.MenuItemOpacity70.SideBarStyle = UltimateMenus.KunalMenuItem.SideBarDrawStyle.CustomColors
        Me.MenuItemOpacity70.Text = "70 %"
        '
        'MenuItemOpacity60
        '
        Me.MenuItemOpacity60.CheckedImageIndex = 0
        Me.MenuItemOpacity60.CheckedMenuItemBackColor = System.Drawing.SystemColors.Control
        Me.MenuItemOpacity60.CheckedMenuItemBorderColor = System.Drawing.SystemColors.Control
        Me.MenuItemOpacity60.CheckedMenuItemDisabledBackColor = System.Drawing.Color.FromArgb(CType(CType(197, Byte), Integer), CType(CType(194, Byte), Integer), CType(CType(184, Byte), Integer))
        Me.MenuItemOpacity60.CheckedMenuItemIconShadowColor = System.Drawing.Color.Gray
        Me.MenuItemOpacity60.CheckedMenuItemStyle = CType(2, UltimateMenus.KunalMenuItem.CheckedMenuStyles)
        Me.MenuItemOpacity60.CheckedMenuItemTickMarkColor = System.Drawing.SystemColors.Control
        Me.MenuItemOpacity60.FillMenuBarItem = False
        Me.MenuItemOpacity60.HighLightForeColor = System.Drawing.SystemColors.HighlightText
        Me.MenuItemOpacity60.HighLightScheme = UltimateMenus.KunalMenuItem.HighLightColorDrawStyle.UseSystemColors
        Me.MenuItemOpacity60.HiliteGradientColor1 = System.Drawing.Color.WhiteSmoke
        Me.MenuItemOpacity60.HiliteGradientColor2 = System.Drawing.Color.CornflowerBlue
        Me.MenuItemOpacity60.HiLiteGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.MenuItemOpacity60.IconShadowColor = System.Drawing.Color.Gray
        Me.MenuItemOpacity60.ImageIndex = 0
        Me.MenuItemOpacity60.Index = 4
        Me.MenuItemOpacity60.MakeCheckedMenuItemIconTransparent = False
        Me.MenuItemOpacity60.MakeTransparentIcon = False
        Me.MenuItemOpacity60.MenuBarItemBorderColor = System.Drawing.Color.Black
        Me.MenuItemOpacity60.MenuBarItemFillColor = System.Drawing.SystemColors.Menu
        Me.MenuItemOpacity60.MenuBarItemFillingStyle = UltimateMenus.KunalMenuItem.MenuBarFillStyles.Solid
        Me.MenuItemOpacity60.MenuBarItemGradientColor1 = System.Drawing.SystemColors.Menu
        Me.MenuItemOpacity60.MenuBarItemGradientColor2 = System.Drawing.SystemColors.Menu
        Me.MenuItemOpacity60.MenuBarItemGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.MenuItemOpacity60.OwnerDraw = True
        Me.MenuItemOpacity60.PreDefinedHiLiteColors = UltimateMenus.KunalMenuItem.PreDefinedHighLightColors.CustomColors
        Me.MenuItemOpacity60.PreDefinedHiLiteGradientColors = UltimateMenus.KunalMenuItem.PreDefinedGrHighLightColors.AmberGreen
        Me.MenuItemOpacity60.PreDefinedSideBarGradientColour = UltimateMenus.KunalMenuItem.PreDefinedSideBarGradientColors.Cut
        Me.MenuItemOpacity60.ShowBorderAroundMenuBar = False
        Me.MenuItemOpacity60.ShowHiliteOverSideBar = False
        Me.MenuItemOpacity60.ShowShadowUnderMenuBar = True
        Me.MenuItemOpacity60.SideBarGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.MenuItemOpacity60.SideBarStyle = UltimateMenus.KunalMenuItem.SideBarDrawStyle.CustomColors
        Me.MenuItemOpacity60.Text = "60 %"
        '
        'MenuItemOpacity50
        '
        Me.MenuItemOpacity50.CheckedImageIndex = 0
        Me.MenuItemOpacity50.CheckedMenuItemBackColor = System.Drawing.SystemColors.Control
        Me.MenuItemOpacity50.CheckedMenuItemBorderColor = System.Drawing.SystemColors.Control
        Me.MenuItemOpacity50.CheckedMenuItemDisabledBackColor = System.Drawing.Color.FromArgb(CType(CType(197, Byte), Integer), CType(CType(194, Byte), Integer), CType(CType(184, Byte), Integer))
        Me.MenuItemOpacity50.CheckedMenuItemIconShadowColor = System.Drawing.Color.Gray
        Me.MenuItemOpacity50.CheckedMenuItemStyle = CType(2, UltimateMenus.KunalMenuItem.CheckedMenuStyles)
        Me.MenuItemOpacity50.CheckedMenuItemTickMarkColor = System.Drawing.SystemColors.Control
        Me.MenuItemOpacity50.FillMenuBarItem = False
        Me.MenuItemOpacity50.HighLightForeColor = System.Drawing.SystemColors.HighlightText
        Me.MenuItemOpacity50.HighLightScheme = UltimateMenus.KunalMenuItem.HighLightColorDrawStyle.UseSystemColors
        Me.MenuItemOpacity50.HiliteGradientColor1 = System.Drawing.Color.WhiteSmoke
        Me.MenuItemOpacity50.HiliteGradientColor2 = System.Drawing.Color.CornflowerBlue
        Me.MenuItemOpacity50.HiLiteGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.MenuItemOpacity50.IconShadowColor = System.Drawing.Color.Gray
        Me.MenuItemOpacity50.ImageIndex = 0
        Me.MenuItemOpacity50.Index = 5
        Me.MenuItemOpacity50.MakeCheckedMenuItemIconTransparent = False
        Me.MenuItemOpacity50.MakeTransparentIcon = False
        Me.MenuItemOpacity50.MenuBarItemBorderColor = System.Drawing.Color.Black
        Me.MenuItemOpacity50.MenuBarItemFillColor = System.Drawing.SystemColors.Menu
        Me.MenuItemOpacity50.MenuBarItemFillingStyle = UltimateMenus.KunalMenuItem.MenuBarFillStyles.Solid
        Me.MenuItemOpacity50.MenuBarItemGradientColor1 = System.Drawing.SystemColors.Menu
        Me.MenuItemOpacity50.MenuBarItemGradientColor2 = System.Drawing.SystemColors.Menu
        Me.MenuItemOpacity50.MenuBarItemGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.MenuItemOpacity50.OwnerDraw = True
        Me.MenuItemOpacity50.PreDefinedHiLiteColors = UltimateMenus.KunalMenuItem.PreDefinedHighLightColors.CustomColors
        Me.MenuItemOpacity50.PreDefinedHiLiteGradientColors = UltimateMenus.KunalMenuItem.PreDefinedGrHighLightColors.AmberGreen
        Me.MenuItemOpacity50.PreDefinedSideBarGradientColour = UltimateMenus.KunalMenuItem.PreDefinedSideBarGradientColors.Cut
        Me.MenuItemOpacity50.ShowBorderAroundMenuBar = False
        Me.MenuItemOpacity50.ShowHiliteOverSideBar = False
        Me.MenuItemOpacity50.ShowShadowUnderMenuBar = True
        Me.MenuItemOpacity50.SideBarGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.MenuItemOpacity50.SideBarStyle = UltimateMenus.KunalMenuItem.SideBarDrawStyle.CustomColors
        Me.MenuItemOpacity50.Text = "50 %"
        '
        'MenuItemOpacity40
        '
        Me.MenuItemOpacity40.CheckedImageIndex = 0
        Me.MenuItemOpacity40.CheckedMenuItemBackColor = System.Drawing.SystemColors.Control
        Me.MenuItemOpacity40.CheckedMenuItemBorderColor = System.Drawing.SystemColors.Control
        Me.MenuItemOpacity40.CheckedMenuItemDisabledBackColor = System.Drawing.Color.FromArgb(CType(CType(197, Byte), Integer), CType(CType(194, Byte), Integer), CType(CType(184, Byte), Integer))
        Me.MenuItemOpacity40.CheckedMenuItemIconShadowColor = System.Drawing.Color.Gray
        Me.MenuItemOpacity40.CheckedMenuItemStyle = CType(2, UltimateMenus.KunalMenuItem.CheckedMenuStyles)
        Me.MenuItemOpacity40.CheckedMenuItemTickMarkColor = System.Drawing.SystemColors.Control
        Me.MenuItemOpacity40.FillMenuBarItem = False
        Me.MenuItemOpacity40.HighLightForeColor = System.Drawing.SystemColors.HighlightText
        Me.MenuItemOpacity40.HighLightScheme = UltimateMenus.KunalMenuItem.HighLightColorDrawStyle.UseSystemColors
        Me.MenuItemOpacity40.HiliteGradientColor1 = System.Drawing.Color.WhiteSmoke
        Me.MenuItemOpacity40.HiliteGradientColor2 = System.Drawing.Color.CornflowerBlue
        Me.MenuItemOpacity40.HiLiteGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.MenuItemOpacity40.IconShadowColor = System.Drawing.Color.Gray
        Me.MenuItemOpacity40.ImageIndex = 0
        Me.MenuItemOpacity40.Index = 6
        Me.MenuItemOpacity40.MakeCheckedMenuItemIconTransparent = False
        Me.MenuItemOpacity40.MakeTransparentIcon = False
        Me.MenuItemOpacity40.MenuBarItemBorderColor = System.Drawing.Color.Black
        Me.MenuItemOpacity40.MenuBarItemFillColor = System.Drawing.SystemColors.Menu
        Me.MenuItemOpacity40.MenuBarItemFillingStyle = UltimateMenus.KunalMenuItem.MenuBarFillStyles.Solid
        Me.MenuItemOpacity40.MenuBarItemGradientColor1 = System.Drawing.SystemColors.Menu
        Me.MenuItemOpacity40.MenuBarItemGradientColor2 = System.Drawing.SystemColors.Menu
        Me.MenuItemOpacity40.MenuBarItemGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.MenuItemOpacity40.OwnerDraw = True
        Me.MenuItemOpacity40.PreDefinedHiLiteColors = UltimateMenus.KunalMenuItem.PreDefinedHighLightColors.CustomColors
        Me.MenuItemOpacity40.PreDefinedHiLiteGradientColors = UltimateMenus.KunalMenuItem.PreDefinedGrHighLightColors.AmberGreen
        Me.MenuItemOpacity40.PreDefinedSideBarGradientColour = UltimateMenus.KunalMenuItem.PreDefinedSideBarGradientColors.Cut
        Me.MenuItemOpacity40.ShowBorderAroundMenuBar = False
        Me.MenuItemOpacity40.ShowHiliteOverSideBar = False
        Me.MenuItemOpacity40.ShowShadowUnderMenuBar = True
        Me.MenuItemOpacity40.SideBarGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.MenuItemOpacity40.SideBarStyle = UltimateMenus.KunalMenuItem.SideBarDrawStyle.CustomColors
        Me.MenuItemOpacity40.Text = "40 %"
        '
        'MenuItemOpacity30
        '
        Me.MenuItemOpacity30.CheckedImageIndex = 0
        Me.MenuItemOpacity30.CheckedMenuItemBackColor = System.Drawing.SystemColors.Control
        Me.MenuItemOpacity30.CheckedMenuItemBorderColor = System.Drawing.SystemColors.Control
        Me.MenuItemOpacity30.CheckedMenuItemDisabledBackColor = System.Drawing.Color.FromArgb(CType(CType(197, Byte), Integer), CType(CType(194, Byte), Integer), CType(CType(184, Byte), Integer))
        Me.MenuItemOpacity30.CheckedMenuItemIconShadowColor = System.Drawing.Color.Gray
        Me.MenuItemOpacity30.CheckedMenuItemStyle = CType(2, UltimateMenus.KunalMenuItem.CheckedMenuStyles)
        Me.MenuItemOpacity30.CheckedMenuItemTickMarkColor = System.Drawing.SystemColors.Control
        Me.MenuItemOpacity30.FillMenuBarItem = False
        Me.MenuItemOpacity30.HighLightForeColor = System.Drawing.SystemColors.HighlightText
        Me.MenuItemOpacity30.HighLightScheme = UltimateMenus.KunalMenuItem.HighLightColorDrawStyle.UseSystemColors
        Me.MenuItemOpacity30.HiliteGradientColor1 = System.Drawing.Color.WhiteSmoke
        Me.MenuItemOpacity30.HiliteGradientColor2 = System.Drawing.Color.CornflowerBlue
        Me.MenuItemOpacity30.HiLiteGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.MenuItemOpacity30.IconShadowColor = System.Drawing.Color.Gray
        Me.MenuItemOpacity30.ImageIndex = 0
        Me.MenuItemOpacity30.Index = 7
        Me.MenuItemOpacity30.MakeCheckedMenuItemIconTransparent = False
        Me.MenuItemOpacity30.MakeTransparentIcon = False
        Me.MenuItemOpacity30.MenuBarItemBorderColor = System.Drawing.Color.Black
        Me.MenuItemOpacity30.MenuBarItemFillColor = System.Drawing.SystemColors.Menu
        Me.MenuItemOpacity30.MenuBarItemFillingStyle = UltimateMenus.KunalMenuItem.MenuBarFillStyles.Solid
        Me.MenuItemOpacity30.MenuBarItemGradientColor1 = System.Drawing.SystemColors.Menu
        Me.MenuItemOpacity30.MenuBarItemGradientColor2 = System.Drawing.SystemColors.Menu
        Me.MenuItemOpacity30.MenuBarItemGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.MenuItemOpacity30.OwnerDraw = True
        Me.MenuItemOpacity30.PreDefinedHiLiteColors = UltimateMenus.KunalMenuItem.PreDefinedHighLightColors.CustomColors
        Me.MenuItemOpacity30.PreDefinedHiLiteGradientColors = UltimateMenus.KunalMenuItem.PreDefinedGrHighLightColors.AmberGreen
        Me.MenuItemOpacity30.PreDefinedSideBarGradientColour = UltimateMenus.KunalMenuItem.PreDefinedSideBarGradientColors.Cut
        Me.MenuItemOpacity30.ShowBorderAroundMenuBar = False
        Me.MenuItemOpacity30.ShowHiliteOverSideBar = False
        Me.MenuItemOpacity30.ShowShadowUnderMenuBar = True
        Me.MenuItemOpacity30.SideBarGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.MenuItemOpacity30.SideBarStyle = UltimateMenus.KunalMenuItem.SideBarDrawStyle.CustomColors
        Me.MenuItemOpacity30.Text = "30 %"
        '
        'MenuItemOpacity20
        '
        Me.MenuItemOpacity20.CheckedImageIndex = 0
        Me.MenuItemOpacity20.CheckedMenuItemBackColor = System.Drawing.SystemColors.Control
        Me.MenuItemOpacity20.CheckedMenuItemBorderColor = System.Drawing.SystemColors.Control
        Me.MenuItemOpacity20.CheckedMenuItemDisabledBackColor = System.Drawing.Color.FromArgb(CType(CType(197, Byte), Integer), CType(CType(194, Byte), Integer), CType(CType(184, Byte), Integer))
        Me.MenuItemOpacity20.CheckedMenuItemIconShadowColor = System.Drawing.Color.Gray
        Me.MenuItemOpacity20.CheckedMenuItemStyle = CType(2, UltimateMenus.KunalMenuItem.CheckedMenuStyles)
        Me.MenuItemOpacity20.CheckedMenuItemTickMarkColor = System.Drawing.SystemColors.Control
        Me.MenuItemOpacity20.FillMenuBarItem = False
        Me.MenuItemOpacity20.HighLightForeColor = System.Drawing.SystemColors.HighlightText
        Me.MenuItemOpacity20.HighLightScheme = UltimateMenus.KunalMenuItem.HighLightColorDrawStyle.UseSystemColors
        Me.MenuItemOpacity20.HiliteGradientColor1 = System.Drawing.Color.WhiteSmoke
        Me.MenuItemOpacity20.HiliteGradientColor2 = System.Drawing.Color.CornflowerBlue
        Me.MenuItemOpacity20.HiLiteGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.MenuItemOpacity20.IconShadowColor = System.Drawing.Color.Gray
        Me.MenuItemOpacity20.ImageIndex = 0
        Me.MenuItemOpacity20.Index = 8
        Me.MenuItemOpacity20.MakeCheckedMenuItemIconTransparent = False
        Me.MenuItemOpacity20.MakeTransparentIcon = False
        Me.MenuItemOpacity20.MenuBarItemBorderColor = System.Drawing.Color.Black
        Me.MenuItemOpacity20.MenuBarItemFillColor = System.Drawing.SystemColors.Menu
        Me.MenuItemOpacity20.MenuBarItemFillingStyle = UltimateMenus.KunalMenuItem.MenuBarFillStyles.Solid
        Me.MenuItemOpacity20.MenuBarItemGradientColor1 = System.Drawing.SystemColors.Menu
        Me.MenuItemOpacity20.MenuBarItemGradientColor2 = System.Drawing.SystemColors.Menu
        Me.MenuItemOpacity20.MenuBarItemGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.MenuItemOpacity20.OwnerDraw = True
        Me.MenuItemOpacity20.PreDefinedHiLiteColors = UltimateMenus.KunalMenuItem.PreDefinedHighLightColors.CustomColors
        Me.MenuItemOpacity20.PreDefinedHiLiteGradientColors = UltimateMenus.KunalMenuItem.PreDefinedGrHighLightColors.AmberGreen
        Me.MenuItemOpacity20.PreDefinedSideBarGradientColour = UltimateMenus.KunalMenuItem.PreDefinedSideBarGradientColors.Cut
        Me.MenuItemOpacity20.ShowBorderAroundMenuBar = False
        Me.MenuItemOpacity20.ShowHiliteOverSideBar = False
        Me.MenuItemOpacity20.ShowShadowUnderMenuBar = True
        Me.MenuItemOpacity20.SideBarGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.MenuItemOpacity20.SideBarStyle = UltimateMenus.KunalMenuItem.SideBarDrawStyle.CustomColors
        Me.MenuItemOpacity20.Text = "20 %"
        '
        'MenuItemOpacity10
        '
        Me.MenuItemOpacity10.CheckedImageIndex = 0
        Me.MenuItemOpacity10.CheckedMenuItemBackColor = System.Drawing.SystemColors.Control
        Me.MenuItemOpacity10.CheckedMenuItemBorderColor = System.Drawing.SystemColors.Control
        Me.MenuItemOpacity10.CheckedMenuItemDisabledBackColor = System.Drawing.Color.FromArgb(CType(CType(197, Byte), Integer), CType(CType(194, Byte), Integer), CType(CType(184, Byte), Integer))
        Me.MenuItemOpacity10.CheckedMenuItemIconShadowColor = System.Drawing.Color.Gray
        Me.MenuItemOpacity10.CheckedMenuItemStyle = CType(2, UltimateMenus.KunalMenuItem.CheckedMenuStyles)
        Me.MenuItemOpacity10.CheckedMenuItemTickMarkColor = System.Drawing.SystemColors.Control
        Me.MenuItemOpacity10.FillMenuBarItem = False
        Me.MenuItemOpacity10.HighLightForeColor = System.Drawing.SystemColors.HighlightText
        Me.MenuItemOpacity10.HighLightScheme = UltimateMenus.KunalMenuItem.HighLightColorDrawStyle.UseSystemColors
        Me.MenuItemOpacity10.HiliteGradientColor1 = System.Drawing.Color.WhiteSmoke
        Me.MenuItemOpacity10.HiliteGradientColor2 = System.Drawing.Color.CornflowerBlue
        Me.MenuItemOpacity10.HiLiteGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.MenuItemOpacity10.IconShadowColor = System.Drawing.Color.Gray
        Me.MenuItemOpacity10.ImageIndex = 0
        Me.MenuItemOpacity10.Index = 9
        Me.MenuItemOpacity10.MakeCheckedMenuItemIconTransparent = False
        Me.MenuItemOpacity10.MakeTransparentIcon = False
        Me.MenuItemOpacity10.MenuBarItemBorderColor = System.Drawing.Color.Black
        Me.MenuItemOpacity10.MenuBarItemFillColor = System.Drawing.SystemColors.Menu
        Me.MenuItemOpacity10.MenuBarItemFillingStyle = UltimateMenus.KunalMenuItem.MenuBarFillStyles.Solid
        Me.MenuItemOpacity10.MenuBarItemGradientColor1 = System.Drawing.SystemColors.Menu
        Me.MenuItemOpacity10.MenuBarItemGradientColor2 = System.Drawing.SystemColors.Menu
        Me.MenuItemOpacity10.MenuBarItemGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.MenuItemOpacity10.OwnerDraw = True
        Me.MenuItemOpacity10.PreDefinedHiLiteColors = UltimateMenus.KunalMenuItem.PreDefinedHighLightColors.CustomColors
        Me.MenuItemOpacity10.PreDefinedHiLiteGradientColors = UltimateMenus.KunalMenuItem.PreDefinedGrHighLightColors.AmberGreen
        Me.MenuItemOpacity10.PreDefinedSideBarGradientColour = UltimateMenus.KunalMenuItem.PreDefinedSideBarGradientColors.Cut
        Me.MenuItemOpacity10.ShowBorderAroundMenuBar = False
        Me.MenuItemOpacity10.ShowHiliteOverSideBar = False
        Me.MenuItemOpacity10.ShowShadowUnderMenuBar = True
        Me.MenuItemOpacity10.SideBarGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.MenuItemOpacity10.SideBarStyle = UltimateMenus.KunalMenuItem.SideBarDrawStyle.CustomColors
        Me.MenuItemOpacity10.Text = "10 %"
        '
        'MenuItemSetPos
        '
        Me.MenuItemSetPos.CheckedImageIndex = 0
        Me.MenuItemSetPos.CheckedMenuItemBackColor = System.Drawing.SystemColors.Control
        Me.MenuItemSetPos.CheckedMenuItemBorderColor = System.Drawing.SystemColors.Control
        Me.MenuItemSetPos.CheckedMenuItemDisabledBackColor = System.Drawing.Color.FromArgb(CType(CType(197, Byte), Integer), CType(CType(194, Byte), Integer), CType(CType(184, Byte), Integer))
        Me.MenuItemSetPos.CheckedMenuItemIconShadowColor = System.Drawing.Color.Gray
        Me.MenuItemSetPos.CheckedMenuItemStyle = CType(2, UltimateMenus.KunalMenuItem.CheckedMenuStyles)
        Me.MenuItemSetPos.CheckedMenuItemTickMarkColor = System.Drawing.SystemColors.Control
        Me.MenuItemSetPos.FillMenuBarItem = False
        Me.MenuItemSetPos.HighLightForeColor = System.Drawing.SystemColors.HighlightText
        Me.MenuItemSetPos.HighLightScheme = UltimateMenus.KunalMenuItem.HighLightColorDrawStyle.UseSystemColors
        Me.MenuItemSetPos.HiliteGradientColor1 = System.Drawing.Color.WhiteSmoke
        Me.MenuItemSetPos.HiliteGradientColor2 = System.Drawing.Color.CornflowerBlue
        Me.MenuItemSetPos.HiLiteGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.MenuItemSetPos.IconShadowColor = System.Drawing.Color.Gray
        Me.MenuItemSetPos.ImageIndex = 0
        Me.MenuItemSetPos.Index = 3
        Me.MenuItemSetPos.MakeCheckedMenuItemIconTransparent = False
        Me.MenuItemSetPos.MakeTransparentIcon = False
        Me.MenuItemSetPos.MenuBarItemBorderColor = System.Drawing.Color.Black
        Me.MenuItemSetPos.MenuBarItemFillColor = System.Drawing.SystemColors.Menu
        Me.MenuItemSetPos.MenuBarItemFillingStyle = UltimateMenus.KunalMenuItem.MenuBarFillStyles.Solid
        Me.MenuItemSetPos.MenuBarItemGradientColor1 = System.Drawing.SystemColors.Menu
        Me.MenuItemSetPos.MenuBarItemGradientColor2 = System.Drawing.SystemColors.Menu
        Me.MenuItemSetPos.MenuBarItemGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.MenuItemSetPos.OwnerDraw = True
        Me.MenuItemSetPos.PreDefinedHiLiteColors = UltimateMenus.KunalMenuItem.PreDefinedHighLightColors.CustomColors
        Me.MenuItemSetPos.PreDefinedHiLiteGradientColors = UltimateMenus.KunalMenuItem.PreDefinedGrHighLightColors.AmberGreen
        Me.MenuItemSetPos.PreDefinedSideBarGradientColour = UltimateMenus.KunalMenuItem.PreDefinedSideBarGradientColors.Cut
        Me.MenuItemSetPos.ShowBorderAroundMenuBar = False
        Me.MenuItemSetPos.ShowHiliteOverSideBar = False
        Me.MenuItemSetPos.ShowShadowUnderMenuBar = True
        Me.MenuItemSetPos.SideBarGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.MenuItemSetPos.SideBarStyle = UltimateMenus.KunalMenuItem.SideBarDrawStyle.CustomColors
        Me.MenuItemSetPos.Text = "Set Pos"
        '
        'MenuItemHilfe
        '
        Me.MenuItemHilfe.CheckedImageIndex = 0
        Me.MenuItemHilfe.CheckedMenuItemBackColor = System.Drawing.SystemColors.Control
        Me.MenuItemHilfe.CheckedMenuItemBorderColor = System.Drawing.SystemColors.Control
        Me.MenuItemHilfe.CheckedMenuItemDisabledBackColor = System.Drawing.Color.FromArgb(CType(CType(197, Byte), Integer), CType(CType(194, Byte), Integer), CType(CType(184, Byte), Integer))
        Me.MenuItemHilfe.CheckedMenuItemIconShadowColor = System.Drawing.Color.Gray
        Me.MenuItemHilfe.CheckedMenuItemStyle = CType(2, UltimateMenus.KunalMenuItem.CheckedMenuStyles)
        Me.MenuItemHilfe.CheckedMenuItemTickMarkColor = System.Drawing.SystemColors.Control
        Me.MenuItemHilfe.FillMenuBarItem = False
        Me.MenuItemHilfe.HighLightForeColor = System.Drawing.SystemColors.HighlightText
        Me.MenuItemHilfe.HighLightScheme = UltimateMenus.KunalMenuItem.HighLightColorDrawStyle.UseSystemColors
        Me.MenuItemHilfe.HiliteGradientColor1 = System.Drawing.Color.WhiteSmoke
        Me.MenuItemHilfe.HiliteGradientColor2 = System.Drawing.Color.CornflowerBlue
        Me.MenuItemHilfe.HiLiteGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.MenuItemHilfe.IconShadowColor = System.Drawing.Color.Gray
        Me.MenuItemHilfe.ImageIndex = 0
        Me.MenuItemHilfe.Index = 1
        Me.MenuItemHilfe.MakeCheckedMenuItemIconTransparent = False
        Me.MenuItemHilfe.MakeTransparentIcon = False
        Me.MenuItemHilfe.MenuBarItemBorderColor = System.Drawing.Color.Black
        Me.MenuItemHilfe.MenuBarItemFillColor = System.Drawing.SystemColors.Menu
        Me.MenuItemHilfe.MenuBarItemFillingStyle = UltimateMenus.KunalMenuItem.MenuBarFillStyles.Solid
        Me.MenuItemHilfe.MenuBarItemGradientColor1 = System.Drawing.SystemColors.Menu
        Me.MenuItemHilfe.MenuBarItemGradientColor2 = System.Drawing.SystemColors.Menu
        Me.MenuItemHilfe.MenuBarItemGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.MenuItemHilfe.OwnerDraw = True
        Me.MenuItemHilfe.PreDefinedHiLiteColors = UltimateMenus.KunalMenuItem.PreDefinedHighLightColors.CustomColors
        Me.MenuItemHilfe.PreDefinedHiLiteGradientColors = UltimateMenus.KunalMenuItem.PreDefinedGrHighLightColors.AmberGreen
        Me.MenuItemHilfe.PreDefinedSideBarGradientColour = UltimateMenus.KunalMenuItem.PreDefinedSideBarGradientColors.Cut
        Me.MenuItemHilfe.ShowBorderAroundMenuBar = False
        Me.MenuItemHilfe.ShowHiliteOverSideBar = False
        Me.MenuItemHilfe.ShowShadowUnderMenuBar = True
        Me.MenuItemHilfe.SideBarGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.MenuItemHilfe.SideBarStyle = UltimateMenus.KunalMenuItem.SideBarDrawStyle.CustomColors
        Me.MenuItemHilfe.Text = "&Hilfe"
        Me.MenuItemHilfe.Visible = False
        '
        'ListViewEx1
        '
        Me.ListViewEx1.AllowColumnReorder = True
        Me.ListViewEx1.CheckBoxes = True
        Me.ListViewEx1.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader9, Me.ColumnHeader10, Me.ColumnHeader11, Me.ColumnHeader12, Me.ColumnHeader13, Me.ColumnHeader14, Me.ColumnHeader15, Me.ColumnHeader16})
        Me.ListViewEx1.DoubleClickActivation = False
        Me.ListViewEx1.FullRowSelect = True
        Me.ListViewEx1.GridLines = True
        Me.ListViewEx1.Location = New System.Drawing.Point(0, 70)
        Me.ListViewEx1.Name = "ListViewEx1"
        Me.ListViewEx1.Size = New System.Drawing.Size(600, 176)
        Me.ListViewEx1.TabIndex = 10
        Me.ListViewEx1.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader9
        '
        Me.ColumnHeader9.Text = ""
        Me.ColumnHeader9.Width = 25
        '
        'ColumnHeader10
        '
        Me.ColumnHeader10.Text = "Variablen"
        Me.ColumnHeader10.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader10.Width = 43
        '
        'ColumnHeader11
        '
        Me.ColumnHeader11.Text = "Wert"
        Me.ColumnHeader11.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader11.Width = 104
        '
        'ColumnHeader12
        '
        Me.ColumnHeader12.Text = "Klasse"
        Me.ColumnHeader12.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader12.Width = 57
        '
        'ColumnHeader13
        '
        Me.ColumnHeader13.Text = "Obere Toleranz"
        Me.ColumnHeader13.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader13.Width = 91
        '
        'ColumnHeader14
        '
        Me.ColumnHeader14.Text = "Untere Toleranz"
        Me.ColumnHeader14.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader14.Width = 90
        '
        'ColumnHeader15
        '
        Me.ColumnHeader15.Text = "Rechenwert"
        Me.ColumnHeader15.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader15.Width = 78
        '
        'ColumnHeader16
        '
        Me.ColumnHeader16.Text = "Rechenoption"
        Me.ColumnHeader16.Width = 87
        '
        'ComboBox2
        '
        Me.ComboBox2.Items.AddRange(New Object() {"Höchstmaß", "Mittelmaß", "Kleinstmaß"})
        Me.ComboBox2.Location = New System.Drawing.Point(392, 152)
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.Size = New System.Drawing.Size(96, 21)
        Me.ComboBox2.TabIndex = 11
        Me.ComboBox2.Text = "ComboBox2"
        Me.ComboBox2.Visible = False
        '
        'ImageList2
        '
        Me.ImageList2.ImageSize = New System.Drawing.Size(16, 16)
        Me.ImageList2.TransparentColor = System.Drawing.Color.Transparent
        '
        'FlatComboBox1
        '
        Me.FlatComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.FlatComboBox1.FlatComboStyle = FlatComboBox.FlatComboBox.styles.O2K3
        Me.FlatComboBox1.Items.AddRange(New Object() {"Höchstmaß", "Mittelmaß", "Kleinstmaß"})
        Me.FlatComboBox1.Location = New System.Drawing.Point(408, 192)
        Me.FlatComboBox1.Name = "FlatComboBox1"
        Me.FlatComboBox1.Size = New System.Drawing.Size(88, 21)
        Me.FlatComboBox1.TabIndex = 12
        Me.FlatComboBox1.Visible = False
        '
        'Button1
        '
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Button1.Location = New System.Drawing.Point(611, 222)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(88, 23)
        Me.Button1.TabIndex = 13
        Me.Button1.Text = "Abbrechen"
        Me.Button1.Visible = False
        '
        'frmMain
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(709, 251)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.FlatComboBox1)
        Me.Controls.Add(Me.ComboBox2)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.StatusBar1)
        Me.Controls.Add(Me.ToolBar1)
        Me.Controls.Add(Me.ListViewEx1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Menu = Me.MainMenu1
        Me.MinimizeBox = False
        Me.Name = "frmMain"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "frmMain"
        CType(Me.StatusBarPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StatusBarPanel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
