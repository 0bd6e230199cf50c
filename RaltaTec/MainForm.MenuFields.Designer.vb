Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors

Partial Public Class MainForm
    Inherits DevExpress.XtraEditors.XtraForm

    Private WithEvents NagTimer As System.Windows.Forms.Timer
    Private WithEvents AdTimer As System.Windows.Forms.Timer

    Private WithEvents BarManager1 As BarManager
    Private WithEvents Bar2 As Bar

    Private WithEvents Bar3 As Bar
    Private WithEvents barDockControlTop As BarDockControl
    Private WithEvents barDockControlBottom As BarDockControl
    Private WithEvents barDockControlLeft As BarDockControl
    Private WithEvents barDockControlRight As BarDockControl
    Private WithEvents FileBarSubItem As DevExpress.XtraBars.BarSubItem
    Private WithEvents OpenBarButtonItem As DevExpress.XtraBars.BarButtonItem
    Private WithEvents PrintBarButtonItem As DevExpress.XtraBars.BarButtonItem
    Private WithEvents PrintPreviewBarButtonItem As DevExpress.XtraBars.BarButtonItem
    Private WithEvents EditBarSubItem As DevExpress.XtraBars.BarSubItem
    Private WithEvents CopyBarButtonItem As DevExpress.XtraBars.BarButtonItem
    Private WithEvents BarButtonItem1 As DevExpress.XtraBars.BarButtonItem
    Private WithEvents BarButtonItem2 As DevExpress.XtraBars.BarButtonItem
    Private WithEvents QuitBarButtonItem As DevExpress.XtraBars.BarButtonItem
    Private WithEvents SaveAsBarButtonItem As DevExpress.XtraBars.BarButtonItem
    Private WithEvents ToolsBarSubItem As DevExpress.XtraBars.BarSubItem
    Private WithEvents SettingsBarButtonItem As DevExpress.XtraBars.BarButtonItem
    Private WithEvents HelpBarSubItem As DevExpress.XtraBars.BarSubItem
    Private WithEvents AboutBarButtonItem As DevExpress.XtraBars.BarButtonItem
    Private WithEvents BarButtonItem3 As DevExpress.XtraBars.BarButtonItem
    Private WithEvents BarButtonItem4 As DevExpress.XtraBars.BarButtonItem
    Private WithEvents Bar1 As Bar
    Private WithEvents PanelControl2 As PanelControl
    Private WithEvents DragLabel As LabelControl
    Private WithEvents CloseBarButtonItem As DevExpress.XtraBars.BarButtonItem
    Private WithEvents FindBarButtonItem As DevExpress.XtraBars.BarButtonItem
    Private WithEvents ReloadBarButtonItem As DevExpress.XtraBars.BarButtonItem
    Private WithEvents RegisterDemoBarButtonItem As DevExpress.XtraBars.BarButtonItem

    Private WithEvents CloseDemoNoticeBarButtonItem As DevExpress.XtraBars.BarButtonItem
    Private WithEvents Bar5 As Bar
    Private WithEvents BarEditItem1 As BarEditItem
    Private WithEvents RepositoryItemTextEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Private WithEvents FindBarButtonItem4 As DevExpress.XtraBars.BarButtonItem
    Private WithEvents CloseFindBarButtonItem As DevExpress.XtraBars.BarButtonItem
    Private WithEvents ZoomInBarButtonItem As DevExpress.XtraBars.BarButtonItem
    Private WithEvents ZoomOutBarButtonItem As DevExpress.XtraBars.BarButtonItem

    Private WithEvents SizeBarStaticItem As DevExpress.XtraBars.BarStaticItem
    Private WithEvents DateModifiedBarStaticItem As DevExpress.XtraBars.BarStaticItem
    Private WithEvents FileTypeBarStaticItem As DevExpress.XtraBars.BarStaticItem
    Private WithEvents FileNameBarStaticItem As DevExpress.XtraBars.BarStaticItem
    Private WithEvents ResetZoomBarButtonItem As DevExpress.XtraBars.BarButtonItem
    Private WithEvents FindNextBarButtonItem As BarButtonItem
    Private WithEvents OpenBarButtonItem3 As DevExpress.XtraBars.BarLargeButtonItem
End Class
