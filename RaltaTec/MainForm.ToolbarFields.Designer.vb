Partial Class MainForm
    Inherits DevExpress.XtraEditors.XtraForm

#Region " Windows Form Designer generated code "

    Private WithEvents CloseBarButtonItem3 As DevExpress.XtraBars.BarLargeButtonItem
    Private WithEvents FirstBarButtonItem3 As DevExpress.XtraBars.BarLargeButtonItem
    Private WithEvents PreviousBarButtonItem3 As DevExpress.XtraBars.BarLargeButtonItem
    Private WithEvents NextBarButtonItem3 As DevExpress.XtraBars.BarLargeButtonItem
    Private WithEvents LastBarButtonItem3 As DevExpress.XtraBars.BarLargeButtonItem
    Private WithEvents FindBarButtonItem3 As DevExpress.XtraBars.BarLargeButtonItem
    Private WithEvents ZoomInBarButtonItem3 As DevExpress.XtraBars.BarLargeButtonItem
    Private WithEvents ZoomOutBarButtonItem3 As DevExpress.XtraBars.BarLargeButtonItem
    Private WithEvents SaveAsBarButtonItem3 As DevExpress.XtraBars.BarLargeButtonItem
    Private WithEvents ReloadBarButtonItem3 As DevExpress.XtraBars.BarLargeButtonItem
    Private WithEvents ResetZoomBarButtonItem3 As DevExpress.XtraBars.BarLargeButtonItem
    Private WithEvents PrintBarButtonItem3 As DevExpress.XtraBars.BarLargeButtonItem
    Private WithEvents RegisterNowBarButtonItem As DevExpress.XtraBars.BarButtonItem
    Private WithEvents LanguageBarSubItem As DevExpress.XtraBars.BarSubItem
    Private WithEvents BarButtonItem5 As DevExpress.XtraBars.BarButtonItem
    Private WithEvents BarAndDockingController1 As DevExpress.XtraBars.BarAndDockingController
    Private WithEvents BarDockControl3 As DevExpress.XtraBars.BarDockControl
    Private WithEvents BarDockControl4 As DevExpress.XtraBars.BarDockControl
    Private WithEvents BarDockControl2 As DevExpress.XtraBars.BarDockControl
    Private WithEvents BarDockControl1 As DevExpress.XtraBars.BarDockControl
    Private WithEvents BarManager2 As DevExpress.XtraBars.BarManager
    Private WithEvents Bar6 As DevExpress.XtraBars.Bar
    Private WithEvents RegisterDemoBarButtonItem2 As DevExpress.XtraBars.BarButtonItem
    Private WithEvents RegisterNowBarButtonItem2 As DevExpress.XtraBars.BarButtonItem
    Private WithEvents RegisterBarButtonItem As DevExpress.XtraBars.BarButtonItem
    Private WithEvents SaveBarButtonItem3 As DevExpress.XtraBars.BarLargeButtonItem
    Private WithEvents BarButtonItem6 As DevExpress.XtraBars.BarButtonItem
    Private WithEvents SaveBarButtonItem As DevExpress.XtraBars.BarButtonItem
    Private WithEvents SendBarButtonItem As DevExpress.XtraBars.BarLargeButtonItem
    Private WithEvents ZipBarLargeButtonItem As DevExpress.XtraBars.BarLargeButtonItem
    Private WithEvents BarButtonItem7 As DevExpress.XtraBars.BarButtonItem
    Private WithEvents UndoChangesBarLargeButtonItem As DevExpress.XtraBars.BarLargeButtonItem
    Private WithEvents MailSettingsBarButtonItem As DevExpress.XtraBars.BarButtonItem
    Private WithEvents UndoAllChangesBarButtonItem As DevExpress.XtraBars.BarButtonItem
    Private WithEvents LanguageBarButtonItem As DevExpress.XtraBars.BarButtonItem
    Private WithEvents ShareBarLargeButtonItem As DevExpress.XtraBars.BarLargeButtonItem
    Private WithEvents PasteBarButtonItem As DevExpress.XtraBars.BarButtonItem
    Private WithEvents XtraTabControl1 As DevExpress.XtraTab.XtraTabControl

#End Region 'Form Designer generated code

End Class
