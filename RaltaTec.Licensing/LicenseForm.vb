''' <summary>
''' Plain licence window. The registration dialog creates one for each activation attempt and
''' disposes it when the attempt ends; nothing is shown in it.
''' </summary>
Public Class LicenseForm
    Inherits DevExpress.XtraEditors.XtraForm

End Class
