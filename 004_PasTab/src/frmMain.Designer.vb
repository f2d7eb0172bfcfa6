<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'Form überschreibt die Dispose-Methode, um die Komponentenliste zu bereinigen.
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

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem2 As UltimateMenus.KunalMenuItem
    Friend WithEvents ToolBar1 As System.Windows.Forms.ToolBar
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents ToolBarButton1 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton2 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton3 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton4 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton5 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton6 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton7 As System.Windows.Forms.ToolBarButton
    Public WithEvents ContextMenu1 As System.Windows.Forms.ContextMenu
    Friend WithEvents MenuItem3 As UltimateMenus.KunalMenuItem
    Friend WithEvents MenuItem4 As UltimateMenus.KunalMenuItem
    Friend WithEvents MenuItem5 As UltimateMenus.KunalMenuItem
    Friend WithEvents MenuItem6 As UltimateMenus.KunalMenuItem
    Friend WithEvents MenuItem7 As UltimateMenus.KunalMenuItem
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents Einfügepunkt As System.Windows.Forms.TabPage
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents Textfelder As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents ComboBox3 As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox8 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox6 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox7 As System.Windows.Forms.PictureBox
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Felder As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox11 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox10 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox9 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents PictureBox9 As System.Windows.Forms.PictureBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents TextBox12 As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmMain))
        Me.MainMenu1 = New System.Windows.Forms.MainMenu()
        Me.MenuItem1 = New System.Windows.Forms.MenuItem()
        Me.MenuItem2 = New UltimateMenus.KunalMenuItem()
        Me.ToolBar1 = New System.Windows.Forms.ToolBar()
        Me.ToolBarButton1 = New System.Windows.Forms.ToolBarButton()
        Me.ContextMenu1 = New System.Windows.Forms.ContextMenu()
        Me.MenuItem3 = New UltimateMenus.KunalMenuItem()
        Me.MenuItem4 = New UltimateMenus.KunalMenuItem()
        Me.MenuItem5 = New UltimateMenus.KunalMenuItem()
        Me.MenuItem6 = New UltimateMenus.KunalMenuItem()
        Me.MenuItem7 = New UltimateMenus.KunalMenuItem()
        Me.ToolBarButton2 = New System.Windows.Forms.ToolBarButton()
        Me.ToolBarButton3 = New System.Windows.Forms.ToolBarButton()
        Me.ToolBarButton4 = New System.Windows.Forms.ToolBarButton()
        Me.ToolBarButton5 = New System.Windows.Forms.ToolBarButton()
        Me.ToolBarButton6 = New System.Windows.Forms.ToolBarButton()
        Me.ToolBarButton7 = New System.Windows.Forms.ToolBarButton()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.Einfügepunkt = New System.Windows.Forms.TabPage()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TextBox6 = New System.Windows.Forms.TextBox()
        Me.TextBox5 = New System.Windows.Forms.TextBox()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.RadioButton3 = New System.Windows.Forms.RadioButton()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.Textfelder = New System.Windows.Forms.TabPage()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.ComboBox3 = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.PictureBox5 = New System.Windows.Forms.PictureBox()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.PictureBox8 = New System.Windows.Forms.PictureBox()
        Me.PictureBox6 = New System.Windows.Forms.PictureBox()
        Me.PictureBox7 = New System.Windows.Forms.PictureBox()
        Me.TextBox7 = New System.Windows.Forms.TextBox()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Felder = New System.Windows.Forms.TabPage()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TextBox12 = New System.Windows.Forms.TextBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.TextBox11 = New System.Windows.Forms.TextBox()
        Me.TextBox10 = New System.Windows.Forms.TextBox()
        Me.TextBox9 = New System.Windows.Forms.TextBox()
        Me.TextBox8 = New System.Windows.Forms.TextBox()
        Me.PictureBox9 = New System.Windows.Forms.PictureBox()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.TabControl1.SuspendLayout()
        Me.Einfügepunkt.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Textfelder.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.Felder.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'MainMenu1
        '
        Me.MainMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem1})
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 0
        Me.MenuItem1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem2})
        Me.MenuItem1.Text = "Extras"
        '
        'MenuItem2
        '
        Me.MenuItem2.CheckedImageIndex = 0
        Me.MenuItem2.CheckedMenuItemBackColor = System.Drawing.SystemColors.Control
        Me.MenuItem2.CheckedMenuItemBorderColor = System.Drawing.SystemColors.Control
        Me.MenuItem2.CheckedMenuItemDisabledBackColor = System.Drawing.Color.FromArgb(CType(CType(197, Byte), Integer), CType(CType(194, Byte), Integer), CType(CType(184, Byte), Integer))
        Me.MenuItem2.CheckedMenuItemIconShadowColor = System.Drawing.Color.Gray
        Me.MenuItem2.CheckedMenuItemStyle = UltimateMenus.KunalMenuItem.CheckedMenuStyles.RectangleFocusForeColor
        Me.MenuItem2.CheckedMenuItemTickMarkColor = System.Drawing.SystemColors.Control
        Me.MenuItem2.FillMenuBarItem = False
        Me.MenuItem2.HighLightForeColor = System.Drawing.SystemColors.HighlightText
        Me.MenuItem2.HighLightScheme = UltimateMenus.KunalMenuItem.HighLightColorDrawStyle.PredefinedColors
        Me.MenuItem2.HiliteGradientColor1 = System.Drawing.Color.WhiteSmoke
        Me.MenuItem2.HiliteGradientColor2 = System.Drawing.Color.CornflowerBlue
        Me.MenuItem2.HiLiteGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.MenuItem2.IconShadowColor = System.Drawing.Color.Gray
        Me.MenuItem2.ImageIndex = 0
        Me.MenuItem2.Index = 0
        Me.MenuItem2.MakeCheckedMenuItemIconTransparent = False
        Me.MenuItem2.MakeTransparentIcon = False
        Me.MenuItem2.MenuBarItemBorderColor = System.Drawing.Color.Black
        Me.MenuItem2.MenuBarItemFillColor = System.Drawing.SystemColors.Menu
        Me.MenuItem2.MenuBarItemFillingStyle = UltimateMenus.KunalMenuItem.MenuBarFillStyles.FillWithSolidColor
        Me.MenuItem2.MenuBarItemGradientColor1 = System.Drawing.SystemColors.Menu
        Me.MenuItem2.MenuBarItemGradientColor2 = System.Drawing.SystemColors.Menu
        Me.MenuItem2.MenuBarItemGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.MenuItem2.OwnerDraw = True
        Me.MenuItem2.PreDefinedHiLiteColors = UltimateMenus.KunalMenuItem.PreDefinedHighLightColors.Office2003
        Me.MenuItem2.PreDefinedHiLiteGradientColors = UltimateMenus.KunalMenuItem.PreDefinedGrHighLightColors.Olive
        Me.MenuItem2.PreDefinedSideBarGradientColour = UltimateMenus.KunalMenuItem.PreDefinedSideBarGradientColors.Office2003_Yellow
        Me.MenuItem2.ShowBorderAroundMenuBar = False
        Me.MenuItem2.ShowHiliteOverSideBar = False
        Me.MenuItem2.ShowShadowUnderMenuBar = True
        Me.MenuItem2.SideBarGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.MenuItem2.SideBarStyle = UltimateMenus.KunalMenuItem.SideBarDrawStyle.OfficeSideBar
        Me.MenuItem2.Text = "SetPos"
        '
        'ToolBar1
        '
        Me.ToolBar1.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.ToolBarButton1, Me.ToolBarButton2, Me.ToolBarButton3, Me.ToolBarButton4, Me.ToolBarButton5, Me.ToolBarButton6, Me.ToolBarButton7})
        Me.ToolBar1.DropDownArrows = True
        Me.ToolBar1.ImageList = Me.ImageList1
        Me.ToolBar1.Location = New System.Drawing.Point(0, 0)
        Me.ToolBar1.Name = "ToolBar1"
        Me.ToolBar1.ShowToolTips = True
        Me.ToolBar1.Size = New System.Drawing.Size(530, 44)
        Me.ToolBar1.TabIndex = 0
        '
        'ToolBarButton1
        '
        Me.ToolBarButton1.DropDownMenu = Me.ContextMenu1
        Me.ToolBarButton1.ImageIndex = 0
        Me.ToolBarButton1.Style = System.Windows.Forms.ToolBarButtonStyle.DropDownButton
        Me.ToolBarButton1.ToolTipText = "Tabellen Form"
        '
        'ContextMenu1
        '
        Me.ContextMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem3, Me.MenuItem4, Me.MenuItem5, Me.MenuItem6, Me.MenuItem7})
        '
        'MenuItem3
        '
        Me.MenuItem3.CheckedImageIndex = 0
        Me.MenuItem3.CheckedMenuItemBackColor = System.Drawing.SystemColors.Control
        Me.MenuItem3.CheckedMenuItemBorderColor = System.Drawing.SystemColors.Control
        Me.MenuItem3.CheckedMenuItemDisabledBackColor = System.Drawing.Color.FromArgb(CType(CType(197, Byte), Integer), CType(CType(194, Byte), Integer), CType(CType(184, Byte), Integer))
        Me.MenuItem3.CheckedMenuItemIconShadowColor = System.Drawing.Color.Gray
        Me.MenuItem3.CheckedMenuItemStyle = UltimateMenus.KunalMenuItem.CheckedMenuStyles.RectangleFocusForeColor
        Me.MenuItem3.CheckedMenuItemTickMarkColor = System.Drawing.SystemColors.Control
        Me.MenuItem3.FillMenuBarItem = False
        Me.MenuItem3.HighLightForeColor = System.Drawing.SystemColors.HighlightText
        Me.MenuItem3.HighLightScheme = UltimateMenus.KunalMenuItem.HighLightColorDrawStyle.PredefinedColors
        Me.MenuItem3.HiliteGradientColor1 = System.Drawing.Color.WhiteSmoke
        Me.MenuItem3.HiliteGradientColor2 = System.Drawing.Color.CornflowerBlue
        Me.MenuItem3.HiLiteGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.MenuItem3.IconShadowColor = System.Drawing.Color.Gray
        Me.MenuItem3.ImageIndex = 0
        Me.MenuItem3.Index = 0
        Me.MenuItem3.MakeCheckedMenuItemIconTransparent = False
        Me.MenuItem3.MakeTransparentIcon = False
        Me.MenuItem3.MenuBarItemBorderColor = System.Drawing.Color.Black
        Me.MenuItem3.MenuBarItemFillColor = System.Drawing.SystemColors.Menu
        Me.MenuItem3.MenuBarItemFillingStyle = UltimateMenus.KunalMenuItem.MenuBarFillStyles.FillWithSolidColor
        Me.MenuItem3.MenuBarItemGradientColor1 = System.Drawing.SystemColors.Menu
        Me.MenuItem3.MenuBarItemGradientColor2 = System.Drawing.SystemColors.Menu
        Me.MenuItem3.MenuBarItemGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.MenuItem3.OwnerDraw = True
        Me.MenuItem3.PreDefinedHiLiteColors = UltimateMenus.KunalMenuItem.PreDefinedHighLightColors.Office2003
        Me.MenuItem3.PreDefinedHiLiteGradientColors = UltimateMenus.KunalMenuItem.PreDefinedGrHighLightColors.Olive
        Me.MenuItem3.PreDefinedSideBarGradientColour = UltimateMenus.KunalMenuItem.PreDefinedSideBarGradientColors.Office2003_Yellow
        Me.MenuItem3.ShowBorderAroundMenuBar = False
        Me.MenuItem3.ShowHiliteOverSideBar = False
        Me.MenuItem3.ShowShadowUnderMenuBar = True
        Me.MenuItem3.SideBarGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.MenuItem3.SideBarStyle = UltimateMenus.KunalMenuItem.SideBarDrawStyle.OfficeSideBar
        Me.MenuItem3.Text = "Passmaß / Abmaß"
        '
        'MenuItem4
        '
        Me.MenuItem4.CheckedImageIndex = 0
        Me.MenuItem4.CheckedMenuItemBackColor = System.Drawing.SystemColors.Control
        Me.MenuItem4.CheckedMenuItemBorderColor = System.Drawing.SystemColors.Control
        Me.MenuItem4.CheckedMenuItemDisabledBackColor = System.Drawing.Color.FromArgb(CType(CType(197, Byte), Integer), CType(CType(194, Byte), Integer), CType(CType(184, Byte), Integer))
        Me.MenuItem4.CheckedMenuItemIconShadowColor = System.Drawing.Color.Gray
        Me.MenuItem4.CheckedMenuItemStyle = UltimateMenus.KunalMenuItem.CheckedMenuStyles.RectangleFocusForeColor
        Me.MenuItem4.CheckedMenuItemTickMarkColor = System.Drawing.SystemColors.Control
        Me.MenuItem4.FillMenuBarItem = False
        Me.MenuItem4.HighLightForeColor = System.Drawing.SystemColors.HighlightText
        Me.MenuItem4.HighLightScheme = UltimateMenus.KunalMenuItem.HighLightColorDrawStyle.PredefinedColors
        Me.MenuItem4.HiliteGradientColor1 = System.Drawing.Color.WhiteSmoke
        Me.MenuItem4.HiliteGradientColor2 = System.Drawing.Color.CornflowerBlue
        Me.MenuItem4.HiLiteGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.MenuItem4.IconShadowColor = System.Drawing.Color.Gray
        Me.MenuItem4.ImageIndex = 0
        Me.MenuItem4.Index = 1
        Me.MenuItem4.MakeCheckedMenuItemIconTransparent = False
        Me.MenuItem4.MakeTransparentIcon = False
        Me.MenuItem4.MenuBarItemBorderColor = System.Drawing.Color.Black
        Me.MenuItem4.MenuBarItemFillColor = System.Drawing.SystemColors.Menu
        Me.MenuItem4.MenuBarItemFillingStyle = UltimateMenus.KunalMenuItem.MenuBarFillStyles.FillWithSolidColor
        Me.MenuItem4.MenuBarItemGradientColor1 = System.Drawing.SystemColors.Menu
        Me.MenuItem4.MenuBarItemGradientColor2 = System.Drawing.SystemColors.Menu
        Me.MenuItem4.MenuBarItemGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.MenuItem4.OwnerDraw = True
        Me.MenuItem4.PreDefinedHiLiteColors = UltimateMenus.KunalMenuItem.PreDefinedHighLightColors.Office2003
        Me.MenuItem4.PreDefinedHiLiteGradientColors = UltimateMenus.KunalMenuItem.PreDefinedGrHighLightColors.Olive
        Me.MenuItem4.PreDefinedSideBarGradientColour = UltimateMenus.KunalMenuItem.PreDefinedSideBarGradientColors.Office2003_Yellow
        Me.MenuItem4.ShowBorderAroundMenuBar = False
        Me.MenuItem4.ShowHiliteOverSideBar = False
        Me.MenuItem4.ShowShadowUnderMenuBar = True
        Me.MenuItem4.SideBarGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.MenuItem4.SideBarStyle = UltimateMenus.KunalMenuItem.SideBarDrawStyle.OfficeSideBar
        Me.MenuItem4.Text = "Passmaß / Grenzmaß"
        '
        'MenuItem5
        '
        Me.MenuItem5.CheckedImageIndex = 0
        Me.MenuItem5.CheckedMenuItemBackColor = System.Drawing.SystemColors.Control
        Me.MenuItem5.CheckedMenuItemBorderColor = System.Drawing.SystemColors.Control
        Me.MenuItem5.CheckedMenuItemDisabledBackColor = System.Drawing.Color.FromArgb(CType(CType(197, Byte), Integer), CType(CType(194, Byte), Integer), CType(CType(184, Byte), Integer))
        Me.MenuItem5.CheckedMenuItemIconShadowColor = System.Drawing.Color.Gray
        Me.MenuItem5.CheckedMenuItemStyle = UltimateMenus.KunalMenuItem.CheckedMenuStyles.RectangleFocusForeColor
        Me.MenuItem5.CheckedMenuItemTickMarkColor = System.Drawing.SystemColors.Control
        Me.MenuItem5.FillMenuBarItem = False
        Me.MenuItem5.HighLightForeColor = System.Drawing.SystemColors.HighlightText
        Me.MenuItem5.HighLightScheme = UltimateMenus.KunalMenuItem.HighLightColorDrawStyle.PredefinedColors
        Me.MenuItem5.HiliteGradientColor1 = System.Drawing.Color.WhiteSmoke
        Me.MenuItem5.HiliteGradientColor2 = System.Drawing.Color.CornflowerBlue
        Me.MenuItem5.HiLiteGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.MenuItem5.IconShadowColor = System.Drawing.Color.Gray
        Me.MenuItem5.ImageIndex = 0
        Me.MenuItem5.Index = 2
        Me.MenuItem5.MakeCheckedMenuItemIconTransparent = False
        Me.MenuItem5.MakeTransparentIcon = False
        Me.MenuItem5.MenuBarItemBorderColor = System.Drawing.Color.Black
        Me.MenuItem5.MenuBarItemFillColor = System.Drawing.SystemColors.Menu
        Me.MenuItem5.MenuBarItemFillingStyle = UltimateMenus.KunalMenuItem.MenuBarFillStyles.FillWithSolidColor
        Me.MenuItem5.MenuBarItemGradientColor1 = System.Drawing.SystemColors.Menu
        Me.MenuItem5.MenuBarItemGradientColor2 = System.Drawing.SystemColors.Menu
        Me.MenuItem5.MenuBarItemGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.MenuItem5.OwnerDraw = True
        Me.MenuItem5.PreDefinedHiLiteColors = UltimateMenus.KunalMenuItem.PreDefinedHighLightColors.Office2003
        Me.MenuItem5.PreDefinedHiLiteGradientColors = UltimateMenus.KunalMenuItem.PreDefinedGrHighLightColors.Olive
        Me.MenuItem5.PreDefinedSideBarGradientColour = UltimateMenus.KunalMenuItem.PreDefinedSideBarGradientColors.Office2003_Yellow
        Me.MenuItem5.ShowBorderAroundMenuBar = False
        Me.MenuItem5.ShowHiliteOverSideBar = False
        Me.MenuItem5.ShowShadowUnderMenuBar = True
        Me.MenuItem5.SideBarGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.MenuItem5.SideBarStyle = UltimateMenus.KunalMenuItem.SideBarDrawStyle.OfficeSideBar
        Me.MenuItem5.Text = "Passmaß / Abmaß / Grenzmaß"
        '
        'MenuItem6
        '
        Me.MenuItem6.CheckedImageIndex = 0
        Me.MenuItem6.CheckedMenuItemBackColor = System.Drawing.SystemColors.Control
        Me.MenuItem6.CheckedMenuItemBorderColor = System.Drawing.SystemColors.Control
        Me.MenuItem6.CheckedMenuItemDisabledBackColor = System.Drawing.Color.FromArgb(CType(CType(197, Byte), Integer), CType(CType(194, Byte), Integer), CType(CType(184, Byte), Integer))
        Me.MenuItem6.CheckedMenuItemIconShadowColor = System.Drawing.Color.Gray
        Me.MenuItem6.CheckedMenuItemStyle = UltimateMenus.KunalMenuItem.CheckedMenuStyles.RectangleFocusForeColor
        Me.MenuItem6.CheckedMenuItemTickMarkColor = System.Drawing.SystemColors.Control
        Me.MenuItem6.FillMenuBarItem = False
        Me.MenuItem6.HighLightForeColor = System.Drawing.SystemColors.HighlightText
        Me.MenuItem6.HighLightScheme = UltimateMenus.KunalMenuItem.HighLightColorDrawStyle.PredefinedColors
        Me.MenuItem6.HiliteGradientColor1 = System.Drawing.Color.WhiteSmoke
        Me.MenuItem6.HiliteGradientColor2 = System.Drawing.Color.CornflowerBlue
        Me.MenuItem6.HiLiteGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.MenuItem6.IconShadowColor = System.Drawing.Color.Gray
        Me.MenuItem6.ImageIndex = 0
        Me.MenuItem6.Index = 3
        Me.MenuItem6.MakeCheckedMenuItemIconTransparent = False
        Me.MenuItem6.MakeTransparentIcon = False
        Me.MenuItem6.MenuBarItemBorderColor = System.Drawing.Color.Black
        Me.MenuItem6.MenuBarItemFillColor = System.Drawing.SystemColors.Menu
        Me.MenuItem6.MenuBarItemFillingStyle = UltimateMenus.KunalMenuItem.MenuBarFillStyles.FillWithSolidColor
        Me.MenuItem6.MenuBarItemGradientColor1 = System.Drawing.SystemColors.Menu
        Me.MenuItem6.MenuBarItemGradientColor2 = System.Drawing.SystemColors.Menu
        Me.MenuItem6.MenuBarItemGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.MenuItem6.OwnerDraw = True
        Me.MenuItem6.PreDefinedHiLiteColors = UltimateMenus.KunalMenuItem.PreDefinedHighLightColors.Office2003
        Me.MenuItem6.PreDefinedHiLiteGradientColors = UltimateMenus.KunalMenuItem.PreDefinedGrHighLightColors.Olive
        Me.MenuItem6.PreDefinedSideBarGradientColour = UltimateMenus.KunalMenuItem.PreDefinedSideBarGradientColors.Office2003_Yellow
        Me.MenuItem6.ShowBorderAroundMenuBar = False
        Me.MenuItem6.ShowHiliteOverSideBar = False
        Me.MenuItem6.ShowShadowUnderMenuBar = True
        Me.MenuItem6.SideBarGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.MenuItem6.SideBarStyle = UltimateMenus.KunalMenuItem.SideBarDrawStyle.OfficeSideBar
        Me.MenuItem6.Text = "Passmaß / Abmaß / Höchstmaß / Mindestmaß"
        '
        'MenuItem7
        '
        Me.MenuItem7.CheckedImageIndex = 0
        Me.MenuItem7.CheckedMenuItemBackColor = System.Drawing.SystemColors.Control
        Me.MenuItem7.CheckedMenuItemBorderColor = System.Drawing.SystemColors.Control
        Me.MenuItem7.CheckedMenuItemDisabledBackColor = System.Drawing.Color.FromArgb(CType(CType(197, Byte), Integer), CType(CType(194, Byte), Integer), CType(CType(184, Byte), Integer))
        Me.MenuItem7.CheckedMenuItemIconShadowColor = System.Drawing.Color.Gray
        Me.MenuItem7.CheckedMenuItemStyle = UltimateMenus.KunalMenuItem.CheckedMenuStyles.RectangleFocusForeColor
        Me.MenuItem7.CheckedMenuItemTickMarkColor = System.Drawing.SystemColors.Control
        Me.MenuItem7.FillMenuBarItem = False
        Me.MenuItem7.HighLightForeColor = System.Drawing.SystemColors.HighlightText
        Me.MenuItem7.HighLightScheme = UltimateMenus.KunalMenuItem.HighLightColorDrawStyle.PredefinedColors
        Me.MenuItem7.HiliteGradientColor1 = System.Drawing.Color.WhiteSmoke
        Me.MenuItem7.HiliteGradientColor2 = System.Drawing.Color.CornflowerBlue
        Me.MenuItem7.HiLiteGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.MenuItem7.IconShadowColor = System.Drawing.Color.Gray
        Me.MenuItem7.ImageIndex = 0
        Me.MenuItem7.Index = 4
        Me.MenuItem7.MakeCheckedMenuItemIconTransparent = False
        Me.MenuItem7.MakeTransparentIcon = False
        Me.MenuItem7.MenuBarItemBorderColor = System.Drawing.Color.Black
        Me.MenuItem7.MenuBarItemFillColor = System.Drawing.SystemColors.Menu
        Me.MenuItem7.MenuBarItemFillingStyle = UltimateMenus.KunalMenuItem.MenuBarFillStyles.FillWithSolidColor
        Me.MenuItem7.MenuBarItemGradientColor1 = System.Drawing.SystemColors.Menu
        Me.MenuItem7.MenuBarItemGradientColor2 = System.Drawing.SystemColors.Menu
        Me.MenuItem7.MenuBarItemGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.MenuItem7.OwnerDraw = True
        Me.MenuItem7.PreDefinedHiLiteColors = UltimateMenus.KunalMenuItem.PreDefinedHighLightColors.Office2003
        Me.MenuItem7.PreDefinedHiLiteGradientColors = UltimateMenus.KunalMenuItem.PreDefinedGrHighLightColors.Olive
        Me.MenuItem7.PreDefinedSideBarGradientColour = UltimateMenus.KunalMenuItem.PreDefinedSideBarGradientColors.Office2003_Yellow
        Me.MenuItem7.ShowBorderAroundMenuBar = False
        Me.MenuItem7.ShowHiliteOverSideBar = False
        Me.MenuItem7.ShowShadowUnderMenuBar = True
        Me.MenuItem7.SideBarGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.MenuItem7.SideBarStyle = UltimateMenus.KunalMenuItem.SideBarDrawStyle.OfficeSideBar
        Me.MenuItem7.Text = "Passmaß / Höchstmaß / Mindestmaß"
        '
        'ToolBarButton2
        '
        Me.ToolBarButton2.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'ToolBarButton3
        '
        Me.ToolBarButton3.ImageIndex = 1
        Me.ToolBarButton3.ToolTipText = "Passung und Plus/Minus wählen"
        '
        'ToolBarButton4
        '
        Me.ToolBarButton4.ImageIndex = 2
        Me.ToolBarButton4.ToolTipText = "Nur Passungen wählen"
        '
        'ToolBarButton5
        '
        Me.ToolBarButton5.ImageIndex = 3
        Me.ToolBarButton5.ToolTipText = "Nur Plus/Minus wählen"
        '
        'ToolBarButton6
        '
        Me.ToolBarButton6.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'ToolBarButton7
        '
        Me.ToolBarButton7.Enabled = False
        Me.ToolBarButton7.ImageIndex = 4
        Me.ToolBarButton7.ToolTipText = "Aktualisieren"
        '
        'ImageList1
        '
        Me.ImageList1.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.ImageList1.ImageSize = New System.Drawing.Size(32, 32)
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.Einfügepunkt)
        Me.TabControl1.Controls.Add(Me.Textfelder)
        Me.TabControl1.Controls.Add(Me.Felder)
        Me.TabControl1.Location = New System.Drawing.Point(2, 45)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(517, 331)
        Me.TabControl1.TabIndex = 2
        '
        'Einfügepunkt
        '
        Me.Einfügepunkt.Controls.Add(Me.PictureBox1)
        Me.Einfügepunkt.Controls.Add(Me.Panel1)
        Me.Einfügepunkt.Controls.Add(Me.TextBox6)
        Me.Einfügepunkt.Controls.Add(Me.TextBox5)
        Me.Einfügepunkt.Controls.Add(Me.TextBox4)
        Me.Einfügepunkt.Controls.Add(Me.TextBox3)
        Me.Einfügepunkt.Controls.Add(Me.TextBox2)
        Me.Einfügepunkt.Controls.Add(Me.TextBox1)
        Me.Einfügepunkt.Controls.Add(Me.RadioButton3)
        Me.Einfügepunkt.Controls.Add(Me.RadioButton2)
        Me.Einfügepunkt.Controls.Add(Me.RadioButton1)
        Me.Einfügepunkt.Controls.Add(Me.PictureBox3)
        Me.Einfügepunkt.Controls.Add(Me.PictureBox2)
        Me.Einfügepunkt.Location = New System.Drawing.Point(4, 22)
        Me.Einfügepunkt.Name = "Einfügepunkt"
        Me.Einfügepunkt.Size = New System.Drawing.Size(509, 305)
        Me.Einfügepunkt.TabIndex = 0
        Me.Einfügepunkt.Text = "Einfügepunkt"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(74, 41)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(150, 100)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Location = New System.Drawing.Point(248, 153)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(110, 149)
        Me.Panel1.TabIndex = 12
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(8, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(96, 72)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Label1"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox6
        '
        Me.TextBox6.Location = New System.Drawing.Point(271, 15)
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Size = New System.Drawing.Size(64, 20)
        Me.TextBox6.TabIndex = 11
        Me.TextBox6.Text = " T5"
        '
        'TextBox5
        '
        Me.TextBox5.Location = New System.Drawing.Point(427, 114)
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.Size(64, 20)
        Me.TextBox5.TabIndex = 12
        Me.TextBox5.Text = "T 6"
        '
        'TextBox4
        '
        Me.TextBox4.Location = New System.Drawing.Point(160, 15)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(64, 20)
        Me.TextBox4.TabIndex = 9
        Me.TextBox4.Text = "T4"
        '
        'TextBox3
        '
        Me.TextBox3.Location = New System.Drawing.Point(160, 261)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(64, 20)
        Me.TextBox3.TabIndex = 8
        Me.TextBox3.Text = "T 1"
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(6, 159)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(64, 20)
        Me.TextBox2.TabIndex = 9
        Me.TextBox2.Text = "T 2"
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(6, 114)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(64, 20)
        Me.TextBox1.TabIndex = 6
        Me.TextBox1.Text = "T 3"
        '
        'RadioButton3
        '
        Me.RadioButton3.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.RadioButton3.Location = New System.Drawing.Point(385, 15)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Size = New System.Drawing.Size(104, 16)
        Me.RadioButton3.TabIndex = 3
        Me.RadioButton3.Text = "RadioButton3"
        '
        'RadioButton2
        '
        Me.RadioButton2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.RadioButton2.Location = New System.Drawing.Point(23, 15)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(104, 16)
        Me.RadioButton2.TabIndex = 2
        Me.RadioButton2.Text = "RadioButton2"
        '
        'RadioButton1
        '
        Me.RadioButton1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.RadioButton1.Location = New System.Drawing.Point(23, 268)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(104, 16)
        Me.RadioButton1.TabIndex = 1
        Me.RadioButton1.Text = "RadioButton1"
        '
        'PictureBox3
        '
        Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        Me.PictureBox3.Location = New System.Drawing.Point(271, 41)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(150, 100)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox3.TabIndex = 2
        Me.PictureBox3.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(74, 153)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(150, 100)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox2.TabIndex = 1
        Me.PictureBox2.TabStop = False
        '
        'Textfelder
        '
        Me.Textfelder.Controls.Add(Me.GroupBox1)
        Me.Textfelder.Controls.Add(Me.TextBox7)
        Me.Textfelder.Controls.Add(Me.ComboBox1)
        Me.Textfelder.Controls.Add(Me.Label3)
        Me.Textfelder.Controls.Add(Me.Label2)
        Me.Textfelder.Location = New System.Drawing.Point(4, 22)
        Me.Textfelder.Name = "Textfelder"
        Me.Textfelder.Size = New System.Drawing.Size(509, 305)
        Me.Textfelder.TabIndex = 1
        Me.Textfelder.Text = "Textfelder"
        Me.Textfelder.Visible = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.ComboBox3)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.PictureBox5)
        Me.GroupBox1.Controls.Add(Me.PictureBox4)
        Me.GroupBox1.Controls.Add(Me.PictureBox8)
        Me.GroupBox1.Controls.Add(Me.PictureBox6)
        Me.GroupBox1.Controls.Add(Me.PictureBox7)
        Me.GroupBox1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox1.Location = New System.Drawing.Point(7, 67)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(496, 235)
        Me.GroupBox1.TabIndex = 8
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "GroupBox1"
        '
        'Label7
        '
        Me.Label7.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label7.Location = New System.Drawing.Point(232, 204)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(104, 16)
        Me.Label7.TabIndex = 8
        Me.Label7.Text = "Label7"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label7.Visible = False
        '
        'ComboBox3
        '
        Me.ComboBox3.Location = New System.Drawing.Point(124, 202)
        Me.ComboBox3.MaxDropDownItems = 20
        Me.ComboBox3.Name = "ComboBox3"
        Me.ComboBox3.Size = New System.Drawing.Size(104, 21)
        Me.ComboBox3.TabIndex = 7
        Me.ComboBox3.Text = "ComboBox3"
        '
        'Label6
        '
        Me.Label6.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label6.Location = New System.Drawing.Point(8, 204)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(104, 16)
        Me.Label6.TabIndex = 6
        Me.Label6.Text = "Label6"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(15, 21)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(465, 16)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "Label5"
        '
        'PictureBox5
        '
        Me.PictureBox5.Image = CType(resources.GetObject("PictureBox5.Image"), System.Drawing.Image)
        Me.PictureBox5.Location = New System.Drawing.Point(10, 50)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(478, 145)
        Me.PictureBox5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox5.TabIndex = 2
        Me.PictureBox5.TabStop = False
        '
        'PictureBox4
        '
        Me.PictureBox4.Image = CType(resources.GetObject("PictureBox4.Image"), System.Drawing.Image)
        Me.PictureBox4.Location = New System.Drawing.Point(10, 50)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(478, 145)
        Me.PictureBox4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox4.TabIndex = 1
        Me.PictureBox4.TabStop = False
        '
        'PictureBox8
        '
        Me.PictureBox8.Image = CType(resources.GetObject("PictureBox8.Image"), System.Drawing.Image)
        Me.PictureBox8.Location = New System.Drawing.Point(10, 50)
        Me.PictureBox8.Name = "PictureBox8"
        Me.PictureBox8.Size = New System.Drawing.Size(478, 145)
        Me.PictureBox8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox8.TabIndex = 5
        Me.PictureBox8.TabStop = False
        '
        'PictureBox6
        '
        Me.PictureBox6.Image = CType(resources.GetObject("PictureBox6.Image"), System.Drawing.Image)
        Me.PictureBox6.Location = New System.Drawing.Point(10, 50)
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox6.Size = New System.Drawing.Size(478, 145)
        Me.PictureBox6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox6.TabIndex = 3
        Me.PictureBox6.TabStop = False
        '
        'PictureBox7
        '
        Me.PictureBox7.Image = CType(resources.GetObject("PictureBox7.Image"), System.Drawing.Image)
        Me.PictureBox7.Location = New System.Drawing.Point(10, 50)
        Me.PictureBox7.Name = "PictureBox7"
        Me.PictureBox7.Size = New System.Drawing.Size(478, 145)
        Me.PictureBox7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox7.TabIndex = 4
        Me.PictureBox7.TabStop = False
        '
        'TextBox7
        '
        Me.TextBox7.Location = New System.Drawing.Point(124, 40)
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.Size = New System.Drawing.Size(104, 20)
        Me.TextBox7.TabIndex = 4
        Me.TextBox7.Text = "TextBox7"
        '
        'ComboBox1
        '
        Me.ComboBox1.Location = New System.Drawing.Point(124, 13)
        Me.ComboBox1.MaxDropDownItems = 23
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(180, 21)
        Me.ComboBox1.TabIndex = 3
        Me.ComboBox1.Text = "ComboBox1"
        '
        'Label3
        '
        Me.Label3.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label3.Location = New System.Drawing.Point(8, 40)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(104, 16)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "Label3"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label2.Location = New System.Drawing.Point(14, 15)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(100, 16)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Label2"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Felder
        '
        Me.Felder.Controls.Add(Me.Label4)
        Me.Felder.Controls.Add(Me.TextBox12)
        Me.Felder.Controls.Add(Me.GroupBox2)
        Me.Felder.Location = New System.Drawing.Point(4, 22)
        Me.Felder.Name = "Felder"
        Me.Felder.Size = New System.Drawing.Size(509, 305)
        Me.Felder.TabIndex = 2
        Me.Felder.Text = "Felder"
        Me.Felder.Visible = False
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(12, 249)
        Me.Label4.Name = "Label4"
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "Label4"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBox12
        '
        Me.TextBox12.Location = New System.Drawing.Point(116, 250)
        Me.TextBox12.Name = "TextBox12"
        Me.TextBox12.TabIndex = 7
        Me.TextBox12.Text = "TextBox12"
        Me.TextBox12.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.TextBox11)
        Me.GroupBox2.Controls.Add(Me.TextBox10)
        Me.GroupBox2.Controls.Add(Me.TextBox9)
        Me.GroupBox2.Controls.Add(Me.TextBox8)
        Me.GroupBox2.Controls.Add(Me.PictureBox9)
        Me.GroupBox2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox2.Location = New System.Drawing.Point(7, 4)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(494, 240)
        Me.GroupBox2.TabIndex = 6
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "GroupBox2"
        '
        'TextBox11
        '
        Me.TextBox11.Location = New System.Drawing.Point(360, 193)
        Me.TextBox11.Name = "TextBox11"
        Me.TextBox11.Size = New System.Drawing.Size(80, 20)
        Me.TextBox11.TabIndex = 10
        Me.TextBox11.Text = "TextBox11"
        Me.TextBox11.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox10
        '
        Me.TextBox10.Location = New System.Drawing.Point(256, 193)
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.Size = New System.Drawing.Size(80, 20)
        Me.TextBox10.TabIndex = 9
        Me.TextBox10.Text = "TextBox10"
        Me.TextBox10.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox9
        '
        Me.TextBox9.Location = New System.Drawing.Point(152, 193)
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.Size = New System.Drawing.Size(80, 20)
        Me.TextBox9.TabIndex = 8
        Me.TextBox9.Text = "TextBox9"
        Me.TextBox9.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox8
        '
        Me.TextBox8.Location = New System.Drawing.Point(48, 193)
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.Size = New System.Drawing.Size(80, 20)
        Me.TextBox8.TabIndex = 7
        Me.TextBox8.Text = "TextBox8"
        Me.TextBox8.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'PictureBox9
        '
        Me.PictureBox9.Image = CType(resources.GetObject("PictureBox9.Image"), System.Drawing.Image)
        Me.PictureBox9.Location = New System.Drawing.Point(6, 19)
        Me.PictureBox9.Name = "PictureBox9"
        Me.PictureBox9.Size = New System.Drawing.Size(478, 214)
        Me.PictureBox9.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox9.TabIndex = 6
        Me.PictureBox9.TabStop = False
        '
        'Button2
        '
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Button2.Location = New System.Drawing.Point(444, 378)
        Me.Button2.Name = "Button2"
        Me.Button2.TabIndex = 5
        Me.Button2.Text = "Button2"
        '
        'Button1
        '
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Button1.Location = New System.Drawing.Point(364, 378)
        Me.Button1.Name = "Button1"
        Me.Button1.TabIndex = 4
        Me.Button1.Text = "Button1"
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(4, 377)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(356, 23)
        Me.ProgressBar1.TabIndex = 6
        '
        'frmMain
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(530, 403)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.ToolBar1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Menu = Me.MainMenu1
        Me.MinimizeBox = False
        Me.Name = "frmMain"
        Me.Text = "frmMain"
        Me.TopMost = True
        Me.TabControl1.ResumeLayout(False)
        Me.Einfügepunkt.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Textfelder.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.Felder.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
