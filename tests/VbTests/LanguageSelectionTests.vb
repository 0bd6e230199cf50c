Imports System.Configuration
Imports System.Reflection
Imports DevExpress.XtraGrid.Views.Grid
Imports RaltaTec.Localization

''' <summary>
''' The first-run language dialog over the program's Langs folder.
''' </summary>
Public Class LanguageSelectionTests

    Private Shared Function Member(Of T)(ByVal dialog As LanguageSelectionForm, ByVal name As String) As T
        ' Designer fields carry a leading underscore, so the name is prefixed before the lookup. A
        ' wrong name makes GetField return Nothing.
        Return CType(GetType(LanguageSelectionForm).GetField("_" & name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(dialog), T)
    End Function

    <Fact>
    Public Sub ListsTheLanguageFilesByNativeNameAndStoresTheChoice()
        ' The settings class sits in the program's assembly and is not accessible from here, so it
        ' is found by type name and its Default instance is read through reflection.
        Dim settingsType As Type = GetType(LanguageSelectionForm).Assembly.GetType("RaltaTec.My.MySettings")
        Dim settings = CType(settingsType.GetProperty("Default").GetValue(Nothing, Nothing), ApplicationSettingsBase)
        ' The flag is reset so the test shows that the dialog sets it. English is made current so
        ' the dialog opens focused on English.
        settings("LanguageSelected") = False
        Translator.MainInstance.CurrentLanguage = "en"

        Using dialog As New LanguageSelectionForm()
            dialog.Show()
            ' Lets the dialog fill its grid before rows are searched.
            Application.DoEvents()
            Dim grid As GridView = Member(Of GridView)(dialog, "GridView1")
            Dim nativeName As DevExpress.XtraGrid.Columns.GridColumn = Member(Of DevExpress.XtraGrid.Columns.GridColumn)(dialog, "colNativeName")

            Assert.Equal(grid.LocateByValue(0, nativeName, "English"), grid.FocusedRowHandle)
            ' LocateByValue gives a negative handle when no row matches, so the next assert fails
            ' if no German file is listed.
            grid.FocusedRowHandle = grid.LocateByValue(0, nativeName, "Deutsch")
            Assert.True(grid.FocusedRowHandle >= 0)
            ' OK applies the focused language and records that a choice was made.
            Member(Of Button)(dialog, "OKButton").PerformClick()
        End Using

        Assert.Equal("de", Translator.MainInstance.CurrentLanguage)
        Assert.True(CBool(settings("LanguageSelected")))
    End Sub

End Class
