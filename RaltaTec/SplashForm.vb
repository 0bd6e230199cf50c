''' <summary>
''' Splash window clipped to its client rectangle with all corners rounded by 8, set after
''' InitializeComponent so the client size is known.
''' </summary>
Public Class SplashForm

    Public Sub New()


        Me.InitializeComponent()


        Dim rec As Rectangle
        rec = Me.ClientRectangle
        Me.Region = New Region(RoundedRectangles.RoundedRectangle.Create(rec, 8, RoundedRectangles.RoundedRectangle.RectangleCorners.All))

    End Sub

    Private Sub SplashForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub


End Class
