Partial Class MainForm
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MainForm))
        Dim superToolTip1 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim toolTipItem1 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim serializableAppearanceObject1 As DevExpress.Utils.SerializableAppearanceObject
        serializableAppearanceObject1 = New DevExpress.Utils.SerializableAppearanceObject()
        Me.BarManager2 = New DevExpress.XtraBars.BarManager(Me.components)
        Me.Bar6 = New DevExpress.XtraBars.Bar()
        Me.RegisterDemoBarButtonItem2 = New DevExpress.XtraBars.BarButtonItem()
        Me.RegisterNowBarButtonItem2 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarAndDockingController1 = New DevExpress.XtraBars.BarAndDockingController(Me.components)
        Me.BarDockControl1 = New DevExpress.XtraBars.BarDockControl()
        Me.BarDockControl2 = New DevExpress.XtraBars.BarDockControl()
        Me.BarDockControl3 = New DevExpress.XtraBars.BarDockControl()
        Me.BarDockControl4 = New DevExpress.XtraBars.BarDockControl()
        Me.Bar2 = New DevExpress.XtraBars.Bar()
        Me.FileBarSubItem = New DevExpress.XtraBars.BarSubItem()
        Me.OpenBarButtonItem = New DevExpress.XtraBars.BarButtonItem()
        Me.NewTabBarButtonItem = New DevExpress.XtraBars.BarButtonItem()
        Me.CloseBarButtonItem = New DevExpress.XtraBars.BarButtonItem()
        Me.CloseAllBarButtonItem = New DevExpress.XtraBars.BarButtonItem()
        Me.ReloadBarButtonItem = New DevExpress.XtraBars.BarButtonItem()
        Me.PrintBarButtonItem = New DevExpress.XtraBars.BarButtonItem()
        Me.PrintPreviewBarButtonItem = New DevExpress.XtraBars.BarButtonItem()
        Me.SaveBarButtonItem = New DevExpress.XtraBars.BarButtonItem()
        Me.SaveAsBarButtonItem = New DevExpress.XtraBars.BarButtonItem()
        Me.QuitBarButtonItem = New DevExpress.XtraBars.BarButtonItem()
        Me.EditBarSubItem = New DevExpress.XtraBars.BarSubItem()
        Me.CopyBarButtonItem = New DevExpress.XtraBars.BarButtonItem()
        Me.PasteBarButtonItem = New DevExpress.XtraBars.BarButtonItem()
        Me.FindBarButtonItem = New DevExpress.XtraBars.BarButtonItem()
        Me.FindNextBarButtonItem = New DevExpress.XtraBars.BarButtonItem()
        Me.ZoomInBarButtonItem = New DevExpress.XtraBars.BarButtonItem()
        Me.ZoomOutBarButtonItem = New DevExpress.XtraBars.BarButtonItem()
        Me.ResetZoomBarButtonItem = New DevExpress.XtraBars.BarButtonItem()
        Me.UndoBarButtonItem = New DevExpress.XtraBars.BarButtonItem()
        Me.RedoBarButtonItem = New DevExpress.XtraBars.BarButtonItem()
        Me.UndoAllChangesBarButtonItem = New DevExpress.XtraBars.BarButtonItem()
        Me.ToolsBarSubItem = New DevExpress.XtraBars.BarSubItem()
        Me.SettingsBarButtonItem = New DevExpress.XtraBars.BarButtonItem()
        Me.MailSettingsBarButtonItem = New DevExpress.XtraBars.BarButtonItem()
        Me.LanguageBarButtonItem = New DevExpress.XtraBars.BarButtonItem()
        Me.VisualizationsBarButtonItem = New DevExpress.XtraBars.BarButtonItem()
        Me.InstallAllPluginsBarButtonItem = New DevExpress.XtraBars.BarButtonItem()
        Me.HelpBarSubItem = New DevExpress.XtraBars.BarSubItem()
        Me.AboutBarButtonItem = New DevExpress.XtraBars.BarButtonItem()
        Me.SupportBarButtonItem = New DevExpress.XtraBars.BarButtonItem()
        Me.RegisterBarButtonItem = New DevExpress.XtraBars.BarButtonItem()
        Me.ClearLicenseBarButtonItem = New DevExpress.XtraBars.BarButtonItem()
        Me.UpdateBarButtonItem = New DevExpress.XtraBars.BarButtonItem()
        Me.LanguageBarSubItem = New DevExpress.XtraBars.BarSubItem()
        Me.Bar3 = New DevExpress.XtraBars.Bar()
        Me.SizeBarStaticItem = New DevExpress.XtraBars.BarStaticItem()
        Me.DateModifiedBarStaticItem = New DevExpress.XtraBars.BarStaticItem()
        Me.FileTypeBarStaticItem = New DevExpress.XtraBars.BarStaticItem()
        Me.FileNameBarStaticItem = New DevExpress.XtraBars.BarStaticItem()
        Me.Bar1 = New DevExpress.XtraBars.Bar()
        Me.OpenBarButtonItem3 = New DevExpress.XtraBars.BarLargeButtonItem()
        Me.CloseBarButtonItem3 = New DevExpress.XtraBars.BarLargeButtonItem()
        Me.ReloadBarButtonItem3 = New DevExpress.XtraBars.BarLargeButtonItem()
        Me.UndoBarLargeButtonItem3 = New DevExpress.XtraBars.BarLargeButtonItem()
        Me.RedoBarLargeButtonItem3 = New DevExpress.XtraBars.BarLargeButtonItem()
        Me.SaveBarButtonItem3 = New DevExpress.XtraBars.BarLargeButtonItem()
        Me.SaveAsBarButtonItem3 = New DevExpress.XtraBars.BarLargeButtonItem()
        Me.FirstBarButtonItem3 = New DevExpress.XtraBars.BarLargeButtonItem()
        Me.PreviousBarButtonItem3 = New DevExpress.XtraBars.BarLargeButtonItem()
        Me.NextBarButtonItem3 = New DevExpress.XtraBars.BarLargeButtonItem()
        Me.LastBarButtonItem3 = New DevExpress.XtraBars.BarLargeButtonItem()
        Me.FindBarButtonItem3 = New DevExpress.XtraBars.BarLargeButtonItem()
        Me.PrintBarButtonItem3 = New DevExpress.XtraBars.BarLargeButtonItem()
        Me.ZoomInBarButtonItem3 = New DevExpress.XtraBars.BarLargeButtonItem()
        Me.ZoomOutBarButtonItem3 = New DevExpress.XtraBars.BarLargeButtonItem()
        Me.ResetZoomBarButtonItem3 = New DevExpress.XtraBars.BarLargeButtonItem()
        Me.ShareBarLargeButtonItem = New DevExpress.XtraBars.BarLargeButtonItem()
        Me.ZipBarLargeButtonItem = New DevExpress.XtraBars.BarLargeButtonItem()
        Me.SendBarButtonItem = New DevExpress.XtraBars.BarLargeButtonItem()
        Me.SettingsBarLargeButtonItem = New DevExpress.XtraBars.BarLargeButtonItem()
        Me.RegisterBarLargeButtonItem = New DevExpress.XtraBars.BarLargeButtonItem()
        Me.UndoChangesBarLargeButtonItem = New DevExpress.XtraBars.BarLargeButtonItem()
        Me.RegisterDemoBarButtonItem = New DevExpress.XtraBars.BarButtonItem()
        Me.RegisterNowBarButtonItem = New DevExpress.XtraBars.BarButtonItem()
        Me.CloseDemoNoticeBarButtonItem = New DevExpress.XtraBars.BarButtonItem()
        Me.Bar5 = New DevExpress.XtraBars.Bar()
        Me.CloseFindBarButtonItem = New DevExpress.XtraBars.BarButtonItem()
        Me.BarEditItem1 = New DevExpress.XtraBars.BarEditItem()
        Me.RepositoryItemTextEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.FindBarButtonItem4 = New DevExpress.XtraBars.BarButtonItem()
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl()
        Me.BarButtonItem1 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem2 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem3 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem4 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem5 = New DevExpress.XtraBars.BarButtonItem()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.PanelControl2 = New DevExpress.XtraEditors.PanelControl()
        Me.XtraTabControl1 = New DevExpress.XtraTab.XtraTabControl()
        Me.XtraTabPage1 = New DevExpress.XtraTab.XtraTabPage()
        Me.DragLabel = New DevExpress.XtraEditors.LabelControl()
        Me.ToolTipController1 = New DevExpress.Utils.ToolTipController(Me.components)
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.BarManager1 = New DevExpress.XtraBars.BarManager(Me.components)
        Me.BarButtonItem6 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem7 = New DevExpress.XtraBars.BarButtonItem()
        Me.NagTimer = New System.Windows.Forms.Timer(Me.components)
        Me.AdTimer = New System.Windows.Forms.Timer(Me.components)
        CType(Me.BarManager2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BarAndDockingController1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl2.SuspendLayout()
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabControl1.SuspendLayout()
        Me.XtraTabPage1.SuspendLayout()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'BarManager2
        '
        Me.BarManager2.AllowCustomization = False
        Me.BarManager2.AllowQuickCustomization = False
        Me.BarManager2.Bars.AddRange(New DevExpress.XtraBars.Bar() {Me.Bar6})
        Me.BarManager2.Controller = Me.BarAndDockingController1
        Me.BarManager2.DockControls.Add(Me.BarDockControl1)
        Me.BarManager2.DockControls.Add(Me.BarDockControl2)
        Me.BarManager2.DockControls.Add(Me.BarDockControl3)
        Me.BarManager2.DockControls.Add(Me.BarDockControl4)
        Me.BarManager2.Form = Me
        Me.BarManager2.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.RegisterDemoBarButtonItem2, Me.RegisterNowBarButtonItem2})
        Me.BarManager2.MainMenu = Me.Bar6
        Me.BarManager2.MaxItemId = 2
        '
        'Bar6
        '
        Me.Bar6.BarAppearance.Normal.BackColor = System.Drawing.Color.White
        Me.Bar6.BarAppearance.Normal.BackColor2 = System.Drawing.Color.White
        Me.Bar6.BarAppearance.Normal.ForeColor = System.Drawing.Color.LightCoral
        Me.Bar6.BarAppearance.Normal.Options.UseBackColor = True
        Me.Bar6.BarAppearance.Normal.Options.UseForeColor = True
        Me.Bar6.BarName = "Demobar"
        Me.Bar6.CanDockStyle = DevExpress.XtraBars.BarCanDockStyle.Top
        Me.Bar6.DockCol = 0
        Me.Bar6.DockRow = 0
        Me.Bar6.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.Bar6.FloatLocation = New System.Drawing.Point(331, 135)
        Me.Bar6.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.RegisterDemoBarButtonItem2), New DevExpress.XtraBars.LinkPersistInfo(Me.RegisterNowBarButtonItem2)})
        Me.Bar6.OptionsBar.AllowQuickCustomization = False
        Me.Bar6.OptionsBar.DisableClose = True
        Me.Bar6.OptionsBar.DisableCustomization = True
        Me.Bar6.OptionsBar.DrawDragBorder = False
        Me.Bar6.OptionsBar.UseWholeRow = True
        Me.Bar6.Text = "Demobar"
        Me.Bar6.Visible = False
        '
        'RegisterDemoBarButtonItem2
        '
        Me.RegisterDemoBarButtonItem2.Caption = "You are using the DEMO version of RaltaTec - please register now to unlock all" & _
            " program features."
        Me.RegisterDemoBarButtonItem2.Glyph = CType(resources.GetObject("RegisterDemoBarButtonItem2.Glyph"), System.Drawing.Image)
        Me.RegisterDemoBarButtonItem2.Id = 0
        Me.RegisterDemoBarButtonItem2.ItemAppearance.Normal.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RegisterDemoBarButtonItem2.ItemAppearance.Normal.ForeColor = System.Drawing.Color.Black
        Me.RegisterDemoBarButtonItem2.ItemAppearance.Normal.Options.UseFont = True
        Me.RegisterDemoBarButtonItem2.ItemAppearance.Normal.Options.UseForeColor = True
        Me.RegisterDemoBarButtonItem2.Name = "RegisterDemoBarButtonItem2"
        Me.RegisterDemoBarButtonItem2.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'RegisterNowBarButtonItem2
        '
        Me.RegisterNowBarButtonItem2.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Right
        Me.RegisterNowBarButtonItem2.Caption = "Register Now"
        Me.RegisterNowBarButtonItem2.Glyph = CType(resources.GetObject("RegisterNowBarButtonItem2.Glyph"), System.Drawing.Image)
        Me.RegisterNowBarButtonItem2.Id = 1
        Me.RegisterNowBarButtonItem2.ItemAppearance.Normal.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RegisterNowBarButtonItem2.ItemAppearance.Normal.ForeColor = System.Drawing.Color.Black
        Me.RegisterNowBarButtonItem2.ItemAppearance.Normal.Options.UseFont = True
        Me.RegisterNowBarButtonItem2.ItemAppearance.Normal.Options.UseForeColor = True
        Me.RegisterNowBarButtonItem2.Name = "RegisterNowBarButtonItem2"
        Me.RegisterNowBarButtonItem2.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'BarAndDockingController1
        '
        Me.BarAndDockingController1.PaintStyleName = "Office2000"
        Me.BarAndDockingController1.PropertiesBar.AllowLinkLighting = False
        '
        'BarDockControl1
        '
        Me.BarDockControl1.CausesValidation = False
        Me.BarDockControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.BarDockControl1.Location = New System.Drawing.Point(0, 87)
        Me.BarDockControl1.Size = New System.Drawing.Size(1280, 40)
        '
        'BarDockControl2
        '
        Me.BarDockControl2.CausesValidation = False
        Me.BarDockControl2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.BarDockControl2.Location = New System.Drawing.Point(0, 694)
        Me.BarDockControl2.Size = New System.Drawing.Size(1280, 0)
        '
        'BarDockControl3
        '
        Me.BarDockControl3.CausesValidation = False
        Me.BarDockControl3.Dock = System.Windows.Forms.DockStyle.Left
        Me.BarDockControl3.Location = New System.Drawing.Point(0, 127)
        Me.BarDockControl3.Size = New System.Drawing.Size(0, 567)
        '
        'BarDockControl4
        '
        Me.BarDockControl4.CausesValidation = False
        Me.BarDockControl4.Dock = System.Windows.Forms.DockStyle.Right
        Me.BarDockControl4.Location = New System.Drawing.Point(1280, 127)
        Me.BarDockControl4.Size = New System.Drawing.Size(0, 567)
        '
        'Bar2
        '
        Me.Bar2.BarName = "Main menu"
        Me.Bar2.CanDockStyle = DevExpress.XtraBars.BarCanDockStyle.Top
        Me.Bar2.DockCol = 0
        Me.Bar2.DockRow = 0
        Me.Bar2.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.Bar2.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.FileBarSubItem, True), New DevExpress.XtraBars.LinkPersistInfo(Me.EditBarSubItem), New DevExpress.XtraBars.LinkPersistInfo(Me.ToolsBarSubItem), New DevExpress.XtraBars.LinkPersistInfo(Me.HelpBarSubItem)})
        Me.Bar2.OptionsBar.AllowQuickCustomization = False
        Me.Bar2.OptionsBar.DisableCustomization = True
        Me.Bar2.OptionsBar.DrawDragBorder = False
        Me.Bar2.OptionsBar.DrawSizeGrip = True
        Me.Bar2.OptionsBar.MultiLine = True
        Me.Bar2.OptionsBar.UseWholeRow = True
        Me.Bar2.Text = "Main menu"
        '
        'FileBarSubItem
        '
        Me.FileBarSubItem.Caption = "&File"
        Me.FileBarSubItem.Id = 2
        Me.FileBarSubItem.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.OpenBarButtonItem), New DevExpress.XtraBars.LinkPersistInfo(Me.NewTabBarButtonItem, True), New DevExpress.XtraBars.LinkPersistInfo(Me.CloseBarButtonItem), New DevExpress.XtraBars.LinkPersistInfo(Me.CloseAllBarButtonItem), New DevExpress.XtraBars.LinkPersistInfo(Me.ReloadBarButtonItem, True), New DevExpress.XtraBars.LinkPersistInfo(Me.PrintBarButtonItem, True), New DevExpress.XtraBars.LinkPersistInfo(Me.PrintPreviewBarButtonItem), New DevExpress.XtraBars.LinkPersistInfo(Me.SaveBarButtonItem, True), New DevExpress.XtraBars.LinkPersistInfo(Me.SaveAsBarButtonItem), New DevExpress.XtraBars.LinkPersistInfo(Me.QuitBarButtonItem, True)})
        Me.FileBarSubItem.Name = "FileBarSubItem"
        '
        'OpenBarButtonItem
        '
        Me.OpenBarButtonItem.Caption = "&Open"
        Me.OpenBarButtonItem.Id = 4
        Me.OpenBarButtonItem.Name = "OpenBarButtonItem"
        '
        'NewTabBarButtonItem
        '
        Me.NewTabBarButtonItem.Caption = "&New tab"
        Me.NewTabBarButtonItem.Id = 98
        Me.NewTabBarButtonItem.Name = "NewTabBarButtonItem"
        '
        'CloseBarButtonItem
        '
        Me.CloseBarButtonItem.Caption = "&Close"
        Me.CloseBarButtonItem.Enabled = False
        Me.CloseBarButtonItem.Id = 28
        Me.CloseBarButtonItem.Name = "CloseBarButtonItem"
        '
        'CloseAllBarButtonItem
        '
        Me.CloseAllBarButtonItem.Caption = "Close A&ll"
        Me.CloseAllBarButtonItem.Enabled = False
        Me.CloseAllBarButtonItem.Id = 99
        Me.CloseAllBarButtonItem.Name = "CloseAllBarButtonItem"
        '
        'ReloadBarButtonItem
        '
        Me.ReloadBarButtonItem.Caption = "&Reload"
        Me.ReloadBarButtonItem.Enabled = False
        Me.ReloadBarButtonItem.Id = 33
        Me.ReloadBarButtonItem.Name = "ReloadBarButtonItem"
        toolTipItem1.Text = "Reload"
        superToolTip1.Items.Add(toolTipItem1)
        Me.ReloadBarButtonItem.SuperTip = superToolTip1
        '
        'PrintBarButtonItem
        '
        Me.PrintBarButtonItem.Caption = "&Print"
        Me.PrintBarButtonItem.Enabled = False
        Me.PrintBarButtonItem.Id = 10
        Me.PrintBarButtonItem.Name = "PrintBarButtonItem"
        '
        'PrintPreviewBarButtonItem
        '
        Me.PrintPreviewBarButtonItem.Caption = "Print Pre&view"
        Me.PrintPreviewBarButtonItem.Enabled = False
        Me.PrintPreviewBarButtonItem.Id = 11
        Me.PrintPreviewBarButtonItem.Name = "PrintPreviewBarButtonItem"
        '
        'SaveBarButtonItem
        '
        Me.SaveBarButtonItem.Caption = "&Save"
        Me.SaveBarButtonItem.Enabled = False
        Me.SaveBarButtonItem.Id = 82
        Me.SaveBarButtonItem.Name = "SaveBarButtonItem"
        '
        'SaveAsBarButtonItem
        '
        Me.SaveAsBarButtonItem.Caption = "Save &As"
        Me.SaveAsBarButtonItem.Enabled = False
        Me.SaveAsBarButtonItem.Id = 13
        Me.SaveAsBarButtonItem.Name = "SaveAsBarButtonItem"
        '
        'QuitBarButtonItem
        '
        Me.QuitBarButtonItem.Caption = "&Quit"
        Me.QuitBarButtonItem.Id = 12
        Me.QuitBarButtonItem.Name = "QuitBarButtonItem"
        '
        'EditBarSubItem
        '
        Me.EditBarSubItem.Caption = "&Edit"
        Me.EditBarSubItem.Id = 3
        Me.EditBarSubItem.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.CopyBarButtonItem), New DevExpress.XtraBars.LinkPersistInfo(Me.PasteBarButtonItem), New DevExpress.XtraBars.LinkPersistInfo(Me.FindBarButtonItem, True), New DevExpress.XtraBars.LinkPersistInfo(Me.FindNextBarButtonItem), New DevExpress.XtraBars.LinkPersistInfo(Me.ZoomInBarButtonItem, True), New DevExpress.XtraBars.LinkPersistInfo(Me.ZoomOutBarButtonItem), New DevExpress.XtraBars.LinkPersistInfo(Me.ResetZoomBarButtonItem), New DevExpress.XtraBars.LinkPersistInfo(Me.UndoBarButtonItem, True), New DevExpress.XtraBars.LinkPersistInfo(Me.RedoBarButtonItem), New DevExpress.XtraBars.LinkPersistInfo(Me.UndoAllChangesBarButtonItem)})
        Me.EditBarSubItem.Name = "EditBarSubItem"
        '
        'CopyBarButtonItem
        '
        Me.CopyBarButtonItem.Caption = "&Copy"
        Me.CopyBarButtonItem.Enabled = False
        Me.CopyBarButtonItem.Id = 6
        Me.CopyBarButtonItem.Name = "CopyBarButtonItem"
        '
        'PasteBarButtonItem
        '
        Me.PasteBarButtonItem.Caption = "&Paste"
        Me.PasteBarButtonItem.Enabled = False
        Me.PasteBarButtonItem.Id = 96
        Me.PasteBarButtonItem.Name = "PasteBarButtonItem"
        '
        'FindBarButtonItem
        '
        Me.FindBarButtonItem.Caption = "&Find"
        Me.FindBarButtonItem.Enabled = False
        Me.FindBarButtonItem.Id = 29
        Me.FindBarButtonItem.Name = "FindBarButtonItem"
        '
        'FindNextBarButtonItem
        '
        Me.FindNextBarButtonItem.Caption = "Find &Next"
        Me.FindNextBarButtonItem.Enabled = False
        Me.FindNextBarButtonItem.Id = 50
        Me.FindNextBarButtonItem.Name = "FindNextBarButtonItem"
        '
        'ZoomInBarButtonItem
        '
        Me.ZoomInBarButtonItem.Caption = "Zoom &In"
        Me.ZoomInBarButtonItem.Enabled = False
        Me.ZoomInBarButtonItem.Id = 42
        Me.ZoomInBarButtonItem.Name = "ZoomInBarButtonItem"
        '
        'ZoomOutBarButtonItem
        '
        Me.ZoomOutBarButtonItem.Caption = "Zoom &Out"
        Me.ZoomOutBarButtonItem.Enabled = False
        Me.ZoomOutBarButtonItem.Id = 43
        Me.ZoomOutBarButtonItem.Name = "ZoomOutBarButtonItem"
        '
        'ResetZoomBarButtonItem
        '
        Me.ResetZoomBarButtonItem.Caption = "Zoom &Reset"
        Me.ResetZoomBarButtonItem.Enabled = False
        Me.ResetZoomBarButtonItem.Id = 49
        Me.ResetZoomBarButtonItem.Name = "ResetZoomBarButtonItem"
        '
        'UndoBarButtonItem
        '
        Me.UndoBarButtonItem.Caption = "&Undo"
        Me.UndoBarButtonItem.Enabled = False
        Me.UndoBarButtonItem.Id = 103
        Me.UndoBarButtonItem.Name = "UndoBarButtonItem"
        '
        'RedoBarButtonItem
        '
        Me.RedoBarButtonItem.Caption = "&Redo"
        Me.RedoBarButtonItem.Enabled = False
        Me.RedoBarButtonItem.Id = 104
        Me.RedoBarButtonItem.Name = "RedoBarButtonItem"
        '
        'UndoAllChangesBarButtonItem
        '
        Me.UndoAllChangesBarButtonItem.Caption = "Undo All Changes"
        Me.UndoAllChangesBarButtonItem.Id = 90
        Me.UndoAllChangesBarButtonItem.Name = "UndoAllChangesBarButtonItem"
        Me.UndoAllChangesBarButtonItem.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'ToolsBarSubItem
        '
        Me.ToolsBarSubItem.Caption = "&Tools"
        Me.ToolsBarSubItem.Id = 15
        Me.ToolsBarSubItem.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.SettingsBarButtonItem), New DevExpress.XtraBars.LinkPersistInfo(Me.MailSettingsBarButtonItem), New DevExpress.XtraBars.LinkPersistInfo(Me.LanguageBarButtonItem), New DevExpress.XtraBars.LinkPersistInfo(Me.VisualizationsBarButtonItem), New DevExpress.XtraBars.LinkPersistInfo(Me.InstallAllPluginsBarButtonItem)})
        Me.ToolsBarSubItem.Name = "ToolsBarSubItem"
        '
        'SettingsBarButtonItem
        '
        Me.SettingsBarButtonItem.Caption = "&Settings"
        Me.SettingsBarButtonItem.Id = 16
        Me.SettingsBarButtonItem.Name = "SettingsBarButtonItem"
        Me.SettingsBarButtonItem.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'MailSettingsBarButtonItem
        '
        Me.MailSettingsBarButtonItem.Caption = "Mail Settings"
        Me.MailSettingsBarButtonItem.Id = 89
        Me.MailSettingsBarButtonItem.Name = "MailSettingsBarButtonItem"
        '
        'LanguageBarButtonItem
        '
        Me.LanguageBarButtonItem.Caption = "Language"
        Me.LanguageBarButtonItem.Id = 91
        Me.LanguageBarButtonItem.Name = "LanguageBarButtonItem"
        '
        'VisualizationsBarButtonItem
        '
        Me.VisualizationsBarButtonItem.Caption = "Visualizations"
        Me.VisualizationsBarButtonItem.Id = 105
        Me.VisualizationsBarButtonItem.Name = "VisualizationsBarButtonItem"
        '
        'InstallAllPluginsBarButtonItem
        '
        Me.InstallAllPluginsBarButtonItem.Caption = "Install All Plug-ins"
        Me.InstallAllPluginsBarButtonItem.Id = 109
        Me.InstallAllPluginsBarButtonItem.Name = "InstallAllPluginsBarButtonItem"
        '
        'HelpBarSubItem
        '
        Me.HelpBarSubItem.Caption = "&Help"
        Me.HelpBarSubItem.Id = 18
        Me.HelpBarSubItem.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.AboutBarButtonItem), New DevExpress.XtraBars.LinkPersistInfo(Me.SupportBarButtonItem), New DevExpress.XtraBars.LinkPersistInfo(Me.RegisterBarButtonItem), New DevExpress.XtraBars.LinkPersistInfo(Me.ClearLicenseBarButtonItem), New DevExpress.XtraBars.LinkPersistInfo(Me.UpdateBarButtonItem)})
        Me.HelpBarSubItem.Name = "HelpBarSubItem"
        '
        'AboutBarButtonItem
        '
        Me.AboutBarButtonItem.Caption = "&About"
        Me.AboutBarButtonItem.Id = 19
        Me.AboutBarButtonItem.Name = "AboutBarButtonItem"
        '
        'SupportBarButtonItem
        '
        Me.SupportBarButtonItem.Caption = "Support"
        Me.SupportBarButtonItem.Id = 107
        Me.SupportBarButtonItem.Name = "SupportBarButtonItem"
        '
        'RegisterBarButtonItem
        '
        Me.RegisterBarButtonItem.Caption = "&Register"
        Me.RegisterBarButtonItem.Id = 79
        Me.RegisterBarButtonItem.Name = "RegisterBarButtonItem"
        '
        'ClearLicenseBarButtonItem
        '
        Me.ClearLicenseBarButtonItem.Caption = "Clear Registration"
        Me.ClearLicenseBarButtonItem.Id = 106
        Me.ClearLicenseBarButtonItem.Name = "ClearLicenseBarButtonItem"
        Me.ClearLicenseBarButtonItem.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'UpdateBarButtonItem
        '
        Me.UpdateBarButtonItem.Caption = "Update"
        Me.UpdateBarButtonItem.Id = 108
        Me.UpdateBarButtonItem.Name = "UpdateBarButtonItem"
        '
        'LanguageBarSubItem
        '
        Me.LanguageBarSubItem.Caption = "&Language"
        Me.LanguageBarSubItem.Id = 76
        Me.LanguageBarSubItem.Name = "LanguageBarSubItem"
        Me.LanguageBarSubItem.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'Bar3
        '
        Me.Bar3.BarName = "Status bar"
        Me.Bar3.CanDockStyle = DevExpress.XtraBars.BarCanDockStyle.Bottom
        Me.Bar3.DockCol = 0
        Me.Bar3.DockRow = 0
        Me.Bar3.DockStyle = DevExpress.XtraBars.BarDockStyle.Bottom
        Me.Bar3.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.SizeBarStaticItem), New DevExpress.XtraBars.LinkPersistInfo(Me.DateModifiedBarStaticItem), New DevExpress.XtraBars.LinkPersistInfo(Me.FileTypeBarStaticItem), New DevExpress.XtraBars.LinkPersistInfo(Me.FileNameBarStaticItem)})
        Me.Bar3.OptionsBar.AllowQuickCustomization = False
        Me.Bar3.OptionsBar.DisableClose = True
        Me.Bar3.OptionsBar.DisableCustomization = True
        Me.Bar3.OptionsBar.DrawDragBorder = False
        Me.Bar3.OptionsBar.UseWholeRow = True
        Me.Bar3.Text = "Status bar"
        '
        'SizeBarStaticItem
        '
        Me.SizeBarStaticItem.Caption = "Size"
        Me.SizeBarStaticItem.Id = 44
        Me.SizeBarStaticItem.Name = "SizeBarStaticItem"
        Me.SizeBarStaticItem.TextAlignment = System.Drawing.StringAlignment.Near
        Me.SizeBarStaticItem.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'DateModifiedBarStaticItem
        '
        Me.DateModifiedBarStaticItem.Caption = "Date Modified"
        Me.DateModifiedBarStaticItem.Id = 45
        Me.DateModifiedBarStaticItem.Name = "DateModifiedBarStaticItem"
        Me.DateModifiedBarStaticItem.TextAlignment = System.Drawing.StringAlignment.Near
        Me.DateModifiedBarStaticItem.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'FileTypeBarStaticItem
        '
        Me.FileTypeBarStaticItem.Caption = "File Type"
        Me.FileTypeBarStaticItem.Id = 46
        Me.FileTypeBarStaticItem.Name = "FileTypeBarStaticItem"
        Me.FileTypeBarStaticItem.TextAlignment = System.Drawing.StringAlignment.Near
        Me.FileTypeBarStaticItem.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'FileNameBarStaticItem
        '
        Me.FileNameBarStaticItem.Caption = "File Name"
        Me.FileNameBarStaticItem.Id = 47
        Me.FileNameBarStaticItem.Name = "FileNameBarStaticItem"
        Me.FileNameBarStaticItem.TextAlignment = System.Drawing.StringAlignment.Near
        Me.FileNameBarStaticItem.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'Bar1
        '
        Me.Bar1.BarName = "Navbar"
        Me.Bar1.CanDockStyle = DevExpress.XtraBars.BarCanDockStyle.Top
        Me.Bar1.DockCol = 0
        Me.Bar1.DockRow = 1
        Me.Bar1.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.Bar1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.OpenBarButtonItem3), New DevExpress.XtraBars.LinkPersistInfo(Me.CloseBarButtonItem3), New DevExpress.XtraBars.LinkPersistInfo(Me.ReloadBarButtonItem3), New DevExpress.XtraBars.LinkPersistInfo(Me.UndoBarLargeButtonItem3), New DevExpress.XtraBars.LinkPersistInfo(Me.RedoBarLargeButtonItem3), New DevExpress.XtraBars.LinkPersistInfo(Me.SaveBarButtonItem3), New DevExpress.XtraBars.LinkPersistInfo(Me.SaveAsBarButtonItem3), New DevExpress.XtraBars.LinkPersistInfo(Me.FirstBarButtonItem3, True), New DevExpress.XtraBars.LinkPersistInfo(Me.PreviousBarButtonItem3), New DevExpress.XtraBars.LinkPersistInfo(Me.NextBarButtonItem3), New DevExpress.XtraBars.LinkPersistInfo(Me.LastBarButtonItem3), New DevExpress.XtraBars.LinkPersistInfo(Me.FindBarButtonItem3, True), New DevExpress.XtraBars.LinkPersistInfo(Me.PrintBarButtonItem3, True), New DevExpress.XtraBars.LinkPersistInfo(Me.ZoomInBarButtonItem3, True), New DevExpress.XtraBars.LinkPersistInfo(Me.ZoomOutBarButtonItem3), New DevExpress.XtraBars.LinkPersistInfo(Me.ResetZoomBarButtonItem3), New DevExpress.XtraBars.LinkPersistInfo(Me.ShareBarLargeButtonItem, True), New DevExpress.XtraBars.LinkPersistInfo(Me.ZipBarLargeButtonItem), New DevExpress.XtraBars.LinkPersistInfo(Me.SendBarButtonItem), New DevExpress.XtraBars.LinkPersistInfo(Me.SettingsBarLargeButtonItem, True), New DevExpress.XtraBars.LinkPersistInfo(Me.RegisterBarLargeButtonItem)})
        Me.Bar1.OptionsBar.AllowQuickCustomization = False
        Me.Bar1.OptionsBar.DisableClose = True
        Me.Bar1.OptionsBar.DisableCustomization = True
        Me.Bar1.OptionsBar.DrawDragBorder = False
        Me.Bar1.OptionsBar.UseWholeRow = True
        Me.Bar1.Text = "Navbar"
        '
        'OpenBarButtonItem3
        '
        Me.OpenBarButtonItem3.Caption = "Open"
        Me.OpenBarButtonItem3.Glyph = CType(resources.GetObject("OpenBarButtonItem3.Glyph"), System.Drawing.Image)
        Me.OpenBarButtonItem3.Id = 52
        Me.OpenBarButtonItem3.Name = "OpenBarButtonItem3"
        Me.OpenBarButtonItem3.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'CloseBarButtonItem3
        '
        Me.CloseBarButtonItem3.Caption = "Close"
        Me.CloseBarButtonItem3.Enabled = False
        Me.CloseBarButtonItem3.Glyph = CType(resources.GetObject("CloseBarButtonItem3.Glyph"), System.Drawing.Image)
        Me.CloseBarButtonItem3.Id = 58
        Me.CloseBarButtonItem3.Name = "CloseBarButtonItem3"
        Me.CloseBarButtonItem3.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'ReloadBarButtonItem3
        '
        Me.ReloadBarButtonItem3.Caption = "Reload"
        Me.ReloadBarButtonItem3.Enabled = False
        Me.ReloadBarButtonItem3.Glyph = CType(resources.GetObject("ReloadBarButtonItem3.Glyph"), System.Drawing.Image)
        Me.ReloadBarButtonItem3.Id = 69
        Me.ReloadBarButtonItem3.Name = "ReloadBarButtonItem3"
        Me.ReloadBarButtonItem3.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'UndoBarLargeButtonItem3
        '
        Me.UndoBarLargeButtonItem3.Caption = "Undo"
        Me.UndoBarLargeButtonItem3.Enabled = False
        Me.UndoBarLargeButtonItem3.Glyph = CType(resources.GetObject("UndoBarLargeButtonItem3.Glyph"), System.Drawing.Image)
        Me.UndoBarLargeButtonItem3.Id = 100
        Me.UndoBarLargeButtonItem3.Name = "UndoBarLargeButtonItem3"
        Me.UndoBarLargeButtonItem3.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'RedoBarLargeButtonItem3
        '
        Me.RedoBarLargeButtonItem3.Caption = "Redo"
        Me.RedoBarLargeButtonItem3.Enabled = False
        Me.RedoBarLargeButtonItem3.Glyph = CType(resources.GetObject("RedoBarLargeButtonItem3.Glyph"), System.Drawing.Image)
        Me.RedoBarLargeButtonItem3.Id = 101
        Me.RedoBarLargeButtonItem3.Name = "RedoBarLargeButtonItem3"
        Me.RedoBarLargeButtonItem3.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'SaveBarButtonItem3
        '
        Me.SaveBarButtonItem3.Caption = "Save"
        Me.SaveBarButtonItem3.Enabled = False
        Me.SaveBarButtonItem3.Glyph = CType(resources.GetObject("SaveBarButtonItem3.Glyph"), System.Drawing.Image)
        Me.SaveBarButtonItem3.Id = 81
        Me.SaveBarButtonItem3.Name = "SaveBarButtonItem3"
        Me.SaveBarButtonItem3.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'SaveAsBarButtonItem3
        '
        Me.SaveAsBarButtonItem3.Caption = "Save As"
        Me.SaveAsBarButtonItem3.Enabled = False
        Me.SaveAsBarButtonItem3.Glyph = CType(resources.GetObject("SaveAsBarButtonItem3.Glyph"), System.Drawing.Image)
        Me.SaveAsBarButtonItem3.Id = 68
        Me.SaveAsBarButtonItem3.Name = "SaveAsBarButtonItem3"
        Me.SaveAsBarButtonItem3.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        Me.SaveAsBarButtonItem3.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'FirstBarButtonItem3
        '
        Me.FirstBarButtonItem3.Caption = "First"
        Me.FirstBarButtonItem3.Enabled = False
        Me.FirstBarButtonItem3.Glyph = CType(resources.GetObject("FirstBarButtonItem3.Glyph"), System.Drawing.Image)
        Me.FirstBarButtonItem3.Id = 60
        Me.FirstBarButtonItem3.Name = "FirstBarButtonItem3"
        Me.FirstBarButtonItem3.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'PreviousBarButtonItem3
        '
        Me.PreviousBarButtonItem3.Caption = "Previous"
        Me.PreviousBarButtonItem3.Enabled = False
        Me.PreviousBarButtonItem3.Glyph = CType(resources.GetObject("PreviousBarButtonItem3.Glyph"), System.Drawing.Image)
        Me.PreviousBarButtonItem3.Id = 61
        Me.PreviousBarButtonItem3.Name = "PreviousBarButtonItem3"
        Me.PreviousBarButtonItem3.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'NextBarButtonItem3
        '
        Me.NextBarButtonItem3.Caption = "Next"
        Me.NextBarButtonItem3.Enabled = False
        Me.NextBarButtonItem3.Glyph = CType(resources.GetObject("NextBarButtonItem3.Glyph"), System.Drawing.Image)
        Me.NextBarButtonItem3.Id = 62
        Me.NextBarButtonItem3.Name = "NextBarButtonItem3"
        Me.NextBarButtonItem3.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'LastBarButtonItem3
        '
        Me.LastBarButtonItem3.Caption = "Last"
        Me.LastBarButtonItem3.Enabled = False
        Me.LastBarButtonItem3.Glyph = CType(resources.GetObject("LastBarButtonItem3.Glyph"), System.Drawing.Image)
        Me.LastBarButtonItem3.Id = 63
        Me.LastBarButtonItem3.Name = "LastBarButtonItem3"
        Me.LastBarButtonItem3.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'FindBarButtonItem3
        '
        Me.FindBarButtonItem3.Caption = "Find"
        Me.FindBarButtonItem3.Enabled = False
        Me.FindBarButtonItem3.Glyph = CType(resources.GetObject("FindBarButtonItem3.Glyph"), System.Drawing.Image)
        Me.FindBarButtonItem3.Id = 64
        Me.FindBarButtonItem3.Name = "FindBarButtonItem3"
        Me.FindBarButtonItem3.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'PrintBarButtonItem3
        '
        Me.PrintBarButtonItem3.Caption = "Print"
        Me.PrintBarButtonItem3.Enabled = False
        Me.PrintBarButtonItem3.Glyph = CType(resources.GetObject("PrintBarButtonItem3.Glyph"), System.Drawing.Image)
        Me.PrintBarButtonItem3.Id = 65
        Me.PrintBarButtonItem3.Name = "PrintBarButtonItem3"
        Me.PrintBarButtonItem3.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'ZoomInBarButtonItem3
        '
        Me.ZoomInBarButtonItem3.Caption = "Zoom In"
        Me.ZoomInBarButtonItem3.Enabled = False
        Me.ZoomInBarButtonItem3.Glyph = CType(resources.GetObject("ZoomInBarButtonItem3.Glyph"), System.Drawing.Image)
        Me.ZoomInBarButtonItem3.Id = 66
        Me.ZoomInBarButtonItem3.Name = "ZoomInBarButtonItem3"
        Me.ZoomInBarButtonItem3.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'ZoomOutBarButtonItem3
        '
        Me.ZoomOutBarButtonItem3.Caption = "Zoom Out"
        Me.ZoomOutBarButtonItem3.Enabled = False
        Me.ZoomOutBarButtonItem3.Glyph = CType(resources.GetObject("ZoomOutBarButtonItem3.Glyph"), System.Drawing.Image)
        Me.ZoomOutBarButtonItem3.Id = 67
        Me.ZoomOutBarButtonItem3.Name = "ZoomOutBarButtonItem3"
        Me.ZoomOutBarButtonItem3.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'ResetZoomBarButtonItem3
        '
        Me.ResetZoomBarButtonItem3.Caption = "Zoom Reset"
        Me.ResetZoomBarButtonItem3.Enabled = False
        Me.ResetZoomBarButtonItem3.Glyph = CType(resources.GetObject("ResetZoomBarButtonItem3.Glyph"), System.Drawing.Image)
        Me.ResetZoomBarButtonItem3.Id = 70
        Me.ResetZoomBarButtonItem3.Name = "ResetZoomBarButtonItem3"
        Me.ResetZoomBarButtonItem3.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'ShareBarLargeButtonItem
        '
        Me.ShareBarLargeButtonItem.Caption = "Share"
        Me.ShareBarLargeButtonItem.Enabled = False
        Me.ShareBarLargeButtonItem.Glyph = CType(resources.GetObject("ShareBarLargeButtonItem.Glyph"), System.Drawing.Image)
        Me.ShareBarLargeButtonItem.Id = 93
        Me.ShareBarLargeButtonItem.Name = "ShareBarLargeButtonItem"
        Me.ShareBarLargeButtonItem.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'ZipBarLargeButtonItem
        '
        Me.ZipBarLargeButtonItem.Caption = "Compress"
        Me.ZipBarLargeButtonItem.Enabled = False
        Me.ZipBarLargeButtonItem.Glyph = CType(resources.GetObject("ZipBarLargeButtonItem.Glyph"), System.Drawing.Image)
        Me.ZipBarLargeButtonItem.Id = 85
        Me.ZipBarLargeButtonItem.Name = "ZipBarLargeButtonItem"
        Me.ZipBarLargeButtonItem.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'SendBarButtonItem
        '
        Me.SendBarButtonItem.Caption = "Send"
        Me.SendBarButtonItem.Enabled = False
        Me.SendBarButtonItem.Glyph = CType(resources.GetObject("SendBarButtonItem.Glyph"), System.Drawing.Image)
        Me.SendBarButtonItem.Id = 84
        Me.SendBarButtonItem.Name = "SendBarButtonItem"
        Me.SendBarButtonItem.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'SettingsBarLargeButtonItem
        '
        Me.SettingsBarLargeButtonItem.Caption = "Settings"
        Me.SettingsBarLargeButtonItem.Glyph = CType(resources.GetObject("SettingsBarLargeButtonItem.Glyph"), System.Drawing.Image)
        Me.SettingsBarLargeButtonItem.Id = 102
        Me.SettingsBarLargeButtonItem.Name = "SettingsBarLargeButtonItem"
        Me.SettingsBarLargeButtonItem.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        Me.SettingsBarLargeButtonItem.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'RegisterBarLargeButtonItem
        '
        Me.RegisterBarLargeButtonItem.Caption = "Register"
        Me.RegisterBarLargeButtonItem.Glyph = CType(resources.GetObject("RegisterBarLargeButtonItem.Glyph"), System.Drawing.Image)
        Me.RegisterBarLargeButtonItem.Id = 97
        Me.RegisterBarLargeButtonItem.Name = "RegisterBarLargeButtonItem"
        Me.RegisterBarLargeButtonItem.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'UndoChangesBarLargeButtonItem
        '
        Me.UndoChangesBarLargeButtonItem.Caption = "Undo Changes"
        Me.UndoChangesBarLargeButtonItem.Id = 88
        Me.UndoChangesBarLargeButtonItem.Name = "UndoChangesBarLargeButtonItem"
        Me.UndoChangesBarLargeButtonItem.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        Me.UndoChangesBarLargeButtonItem.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'RegisterDemoBarButtonItem
        '
        Me.RegisterDemoBarButtonItem.Caption = "Demo version - register to access all features."
        Me.RegisterDemoBarButtonItem.Glyph = CType(resources.GetObject("RegisterDemoBarButtonItem.Glyph"), System.Drawing.Image)
        Me.RegisterDemoBarButtonItem.Id = 34
        Me.RegisterDemoBarButtonItem.ItemAppearance.Normal.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RegisterDemoBarButtonItem.ItemAppearance.Normal.ForeColor = System.Drawing.Color.Red
        Me.RegisterDemoBarButtonItem.ItemAppearance.Normal.Options.UseFont = True
        Me.RegisterDemoBarButtonItem.ItemAppearance.Normal.Options.UseForeColor = True
        Me.RegisterDemoBarButtonItem.Name = "RegisterDemoBarButtonItem"
        Me.RegisterDemoBarButtonItem.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'RegisterNowBarButtonItem
        '
        Me.RegisterNowBarButtonItem.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Right
        Me.RegisterNowBarButtonItem.Caption = "Register Now"
        Me.RegisterNowBarButtonItem.Glyph = CType(resources.GetObject("RegisterNowBarButtonItem.Glyph"), System.Drawing.Image)
        Me.RegisterNowBarButtonItem.Id = 72
        Me.RegisterNowBarButtonItem.ItemAppearance.Normal.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RegisterNowBarButtonItem.ItemAppearance.Normal.ForeColor = System.Drawing.Color.Red
        Me.RegisterNowBarButtonItem.ItemAppearance.Normal.Options.UseFont = True
        Me.RegisterNowBarButtonItem.ItemAppearance.Normal.Options.UseForeColor = True
        Me.RegisterNowBarButtonItem.Name = "RegisterNowBarButtonItem"
        Me.RegisterNowBarButtonItem.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'CloseDemoNoticeBarButtonItem
        '
        Me.CloseDemoNoticeBarButtonItem.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Right
        Me.CloseDemoNoticeBarButtonItem.Caption = "Close"
        Me.CloseDemoNoticeBarButtonItem.Glyph = CType(resources.GetObject("CloseDemoNoticeBarButtonItem.Glyph"), System.Drawing.Image)
        Me.CloseDemoNoticeBarButtonItem.Id = 36
        Me.CloseDemoNoticeBarButtonItem.Name = "CloseDemoNoticeBarButtonItem"
        Me.CloseDemoNoticeBarButtonItem.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'Bar5
        '
        Me.Bar5.BarName = "Searchbar"
        Me.Bar5.DockCol = 0
        Me.Bar5.DockRow = 1
        Me.Bar5.DockStyle = DevExpress.XtraBars.BarDockStyle.Bottom
        Me.Bar5.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.CloseFindBarButtonItem), New DevExpress.XtraBars.LinkPersistInfo(Me.BarEditItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.FindBarButtonItem4)})
        Me.Bar5.OptionsBar.AllowQuickCustomization = False
        Me.Bar5.OptionsBar.DisableClose = True
        Me.Bar5.OptionsBar.DisableCustomization = True
        Me.Bar5.OptionsBar.DrawDragBorder = False
        Me.Bar5.OptionsBar.UseWholeRow = True
        Me.Bar5.Text = "Searchbar"
        Me.Bar5.Visible = False
        '
        'CloseFindBarButtonItem
        '
        Me.CloseFindBarButtonItem.Caption = "Close"
        Me.CloseFindBarButtonItem.Glyph = CType(resources.GetObject("CloseFindBarButtonItem.Glyph"), System.Drawing.Image)
        Me.CloseFindBarButtonItem.Id = 39
        Me.CloseFindBarButtonItem.Name = "CloseFindBarButtonItem"
        '
        'BarEditItem1
        '
        Me.BarEditItem1.Caption = "BarEditItem1"
        Me.BarEditItem1.Edit = Me.RepositoryItemTextEdit1
        Me.BarEditItem1.Id = 37
        Me.BarEditItem1.Name = "BarEditItem1"
        Me.BarEditItem1.Width = 150
        '
        'RepositoryItemTextEdit1
        '
        Me.RepositoryItemTextEdit1.AutoHeight = False
        Me.RepositoryItemTextEdit1.Name = "RepositoryItemTextEdit1"
        '
        'FindBarButtonItem4
        '
        Me.FindBarButtonItem4.Caption = "Find"
        Me.FindBarButtonItem4.Glyph = CType(resources.GetObject("FindBarButtonItem4.Glyph"), System.Drawing.Image)
        Me.FindBarButtonItem4.Id = 38
        Me.FindBarButtonItem4.Name = "FindBarButtonItem4"
        Me.FindBarButtonItem4.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'barDockControlTop
        '
        Me.barDockControlTop.CausesValidation = False
        Me.barDockControlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.barDockControlTop.Location = New System.Drawing.Point(0, 0)
        Me.barDockControlTop.Size = New System.Drawing.Size(1280, 87)
        '
        'barDockControlBottom
        '
        Me.barDockControlBottom.CausesValidation = False
        Me.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barDockControlBottom.Location = New System.Drawing.Point(0, 694)
        Me.barDockControlBottom.Size = New System.Drawing.Size(1280, 56)
        '
        'barDockControlLeft
        '
        Me.barDockControlLeft.CausesValidation = False
        Me.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.barDockControlLeft.Location = New System.Drawing.Point(0, 87)
        Me.barDockControlLeft.Size = New System.Drawing.Size(0, 607)
        '
        'barDockControlRight
        '
        Me.barDockControlRight.CausesValidation = False
        Me.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.barDockControlRight.Location = New System.Drawing.Point(1280, 87)
        Me.barDockControlRight.Size = New System.Drawing.Size(0, 607)
        '
        'BarButtonItem1
        '
        Me.BarButtonItem1.Caption = "File"
        Me.BarButtonItem1.Id = 0
        Me.BarButtonItem1.Name = "BarButtonItem1"
        '
        'BarButtonItem2
        '
        Me.BarButtonItem2.Caption = "Edit"
        Me.BarButtonItem2.Id = 1
        Me.BarButtonItem2.Name = "BarButtonItem2"
        '
        'BarButtonItem3
        '
        Me.BarButtonItem3.Caption = "BarButtonItem3"
        Me.BarButtonItem3.Id = 14
        Me.BarButtonItem3.Name = "BarButtonItem3"
        '
        'BarButtonItem4
        '
        Me.BarButtonItem4.Caption = "BarButtonItem4"
        Me.BarButtonItem4.Id = 17
        Me.BarButtonItem4.Name = "BarButtonItem4"
        '
        'BarButtonItem5
        '
        Me.BarButtonItem5.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.Check
        Me.BarButtonItem5.Caption = "BarButtonItem5"
        Me.BarButtonItem5.Down = True
        Me.BarButtonItem5.Id = 77
        Me.BarButtonItem5.Name = "BarButtonItem5"
        '
        'PanelControl2
        '
        Me.PanelControl2.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl2.Controls.Add(Me.XtraTabControl1)
        Me.PanelControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelControl2.Location = New System.Drawing.Point(0, 127)
        Me.PanelControl2.Name = "PanelControl2"
        Me.PanelControl2.Size = New System.Drawing.Size(1280, 567)
        Me.PanelControl2.TabIndex = 14
        '
        'XtraTabControl1
        '
        Me.XtraTabControl1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.XtraTabControl1.BorderStylePage = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.XtraTabControl1.ClosePageButtonShowMode = DevExpress.XtraTab.ClosePageButtonShowMode.InAllTabPageHeaders
        Me.XtraTabControl1.CustomHeaderButtons.AddRange(New DevExpress.XtraTab.Buttons.CustomHeaderButton() {New DevExpress.XtraTab.Buttons.CustomHeaderButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "New tab", -1, True, True, DevExpress.XtraEditors.ImageLocation.MiddleCenter, CType(resources.GetObject("XtraTabControl1.CustomHeaderButtons"), System.Drawing.Image), serializableAppearanceObject1, "", Nothing, Nothing, True)})
        Me.XtraTabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraTabControl1.Location = New System.Drawing.Point(0, 0)
        Me.XtraTabControl1.Name = "XtraTabControl1"
        Me.XtraTabControl1.SelectedTabPage = Me.XtraTabPage1
        Me.XtraTabControl1.Size = New System.Drawing.Size(1280, 567)
        Me.XtraTabControl1.TabIndex = 0
        Me.XtraTabControl1.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.XtraTabPage1})
        Me.XtraTabControl1.ToolTipController = Me.ToolTipController1
        '
        'XtraTabPage1
        '
        Me.XtraTabPage1.Controls.Add(Me.DragLabel)
        Me.XtraTabPage1.Name = "XtraTabPage1"
        Me.XtraTabPage1.Size = New System.Drawing.Size(1274, 539)
        Me.XtraTabPage1.Text = "New"
        '
        'DragLabel
        '
        Me.DragLabel.AllowDrop = True
        Me.DragLabel.Appearance.Font = New System.Drawing.Font("Tahoma", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DragLabel.Appearance.Image = My.Resources.Resources.DragBG
        Me.DragLabel.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.DragLabel.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.DragLabel.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.DragLabel.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.DragLabel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DragLabel.Location = New System.Drawing.Point(0, 0)
        Me.DragLabel.Name = "DragLabel"
        Me.DragLabel.Size = New System.Drawing.Size(1274, 539)
        Me.DragLabel.TabIndex = 10
        Me.DragLabel.Text = Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Drag && Drop a File Here to Get Started (or click the ""Open"" icon to find and open your file)"
        '
        'BarManager1
        '
        Me.BarManager1.AllowCustomization = False
        Me.BarManager1.AllowMoveBarOnToolbar = False
        Me.BarManager1.AllowQuickCustomization = False
        Me.BarManager1.AllowShowToolbarsPopup = False
        Me.BarManager1.Bars.AddRange(New DevExpress.XtraBars.Bar() {Me.Bar2, Me.Bar3, Me.Bar1, Me.Bar5})
        Me.BarManager1.DockControls.Add(Me.barDockControlTop)
        Me.BarManager1.DockControls.Add(Me.barDockControlBottom)
        Me.BarManager1.DockControls.Add(Me.barDockControlLeft)
        Me.BarManager1.DockControls.Add(Me.barDockControlRight)
        Me.BarManager1.Form = Me
        Me.BarManager1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.BarButtonItem1, Me.BarButtonItem2, Me.FileBarSubItem, Me.EditBarSubItem, Me.OpenBarButtonItem, Me.CopyBarButtonItem, Me.PrintBarButtonItem, Me.PrintPreviewBarButtonItem, Me.QuitBarButtonItem, Me.SaveAsBarButtonItem, Me.BarButtonItem3, Me.ToolsBarSubItem, Me.SettingsBarButtonItem, Me.BarButtonItem4, Me.HelpBarSubItem, Me.AboutBarButtonItem, Me.CloseBarButtonItem, Me.FindBarButtonItem, Me.ReloadBarButtonItem, Me.RegisterDemoBarButtonItem, Me.CloseDemoNoticeBarButtonItem, Me.BarEditItem1, Me.FindBarButtonItem4, Me.CloseFindBarButtonItem, Me.ZoomInBarButtonItem, Me.ZoomOutBarButtonItem, Me.SizeBarStaticItem, Me.DateModifiedBarStaticItem, Me.FileTypeBarStaticItem, Me.FileNameBarStaticItem, Me.ResetZoomBarButtonItem, Me.FindNextBarButtonItem, Me.OpenBarButtonItem3, Me.CloseBarButtonItem3, Me.FirstBarButtonItem3, Me.PreviousBarButtonItem3, Me.NextBarButtonItem3, Me.LastBarButtonItem3, Me.FindBarButtonItem3, Me.PrintBarButtonItem3, Me.ZoomInBarButtonItem3, Me.ZoomOutBarButtonItem3, Me.SaveAsBarButtonItem3, Me.ReloadBarButtonItem3, Me.ResetZoomBarButtonItem3, Me.RegisterNowBarButtonItem, Me.LanguageBarSubItem, Me.BarButtonItem5, Me.RegisterBarButtonItem, Me.BarButtonItem6, Me.SaveBarButtonItem3, Me.SaveBarButtonItem, Me.SendBarButtonItem, Me.ZipBarLargeButtonItem, Me.BarButtonItem7, Me.UndoChangesBarLargeButtonItem, Me.MailSettingsBarButtonItem, Me.UndoAllChangesBarButtonItem, Me.LanguageBarButtonItem, Me.ShareBarLargeButtonItem, Me.PasteBarButtonItem, Me.RegisterBarLargeButtonItem, Me.NewTabBarButtonItem, Me.CloseAllBarButtonItem, Me.UndoBarLargeButtonItem3, Me.RedoBarLargeButtonItem3, Me.SettingsBarLargeButtonItem, Me.UndoBarButtonItem, Me.RedoBarButtonItem, Me.VisualizationsBarButtonItem, Me.ClearLicenseBarButtonItem, Me.SupportBarButtonItem, Me.UpdateBarButtonItem, Me.InstallAllPluginsBarButtonItem})
        Me.BarManager1.MainMenu = Me.Bar2
        Me.BarManager1.MaxItemId = 110
        Me.BarManager1.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemTextEdit1})
        Me.BarManager1.StatusBar = Me.Bar3
        '
        'BarButtonItem6
        '
        Me.BarButtonItem6.Caption = "BarButtonItem6"
        Me.BarButtonItem6.Id = 80
        Me.BarButtonItem6.Name = "BarButtonItem6"
        '
        'BarButtonItem7
        '
        Me.BarButtonItem7.Caption = "BarButtonItem7"
        Me.BarButtonItem7.Id = 86
        Me.BarButtonItem7.Name = "BarButtonItem7"
        '
        'NagTimer
        '
        Me.NagTimer.Interval = 10000
        '
        'AdTimer
        '
        Me.AdTimer.Interval = 10000
        '
        'MainForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1280, 750)
        Me.Controls.Add(Me.PanelControl2)
        Me.Controls.Add(Me.BarDockControl3)
        Me.Controls.Add(Me.BarDockControl4)
        Me.Controls.Add(Me.BarDockControl2)
        Me.Controls.Add(Me.BarDockControl1)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "MainForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "RaltaTec"
        CType(Me.BarManager2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BarAndDockingController1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl2.ResumeLayout(False)
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabControl1.ResumeLayout(False)
        Me.XtraTabPage1.ResumeLayout(False)
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
