Imports DevExpress.Skins
Imports DevExpress.XtraEditors
Imports RaltaTec.Licensing
Imports RaltaTec.Localization
Imports System.IO

Namespace My
Partial Class MyApplication
	Private NotInheritable Class NativeMethods
		Declare Function CreateMutex Lib "kernel32.dll" (ByVal lpMutexAttributes As IntPtr, ByVal bInitialOwner As Boolean, ByVal lpName As String) As IntPtr
	End Class

	Private Sub MyApplication_Startup(ByVal sender As Object, ByVal e As Microsoft.VisualBasic.ApplicationServices.StartupEventArgs) Handles Me.Startup
		Try
			' The handle is neither stored nor closed, so this named mutex stays held until the
			' process exits.
			Console.WriteLine(NativeMethods.CreateMutex(IntPtr.Zero, True, "RaltaTec").ToString())

			SkinManager.EnableFormSkinsIfNotVista()
			Translator.LanguageFolderPath = System.IO.Path.Combine(Global.System.Windows.Forms.Application.StartupPath, "Langs")

			LicenseManager.Refresh()
			Dim args As String() = Environment.GetCommandLineArgs()
			If args.Length > 1 Then
				Select Case args(1)
					Case "/associate"
						Try
							My.Application.HideSplashScreen()
						Catch ex As Exception
							Console.WriteLine(ex.Message)
						End Try
						AssociationManager.EnsureDefaultForNonHandledTypes()
'						associate anyway then cancel startup
'						
						e.Cancel = True
						' Leaves before the licence check, so these switches never open a window.
						Return
					Case "/unassociate"
						My.Application.HideSplashScreen()
						AssocRemover.RemoveAssociations(AssociationManager.AssocProgID)
'						unassociate and then cancel startup
'						
						e.Cancel = True
						Return
					Case Else
						If args(1).StartsWith("lang") Then
							My.Application.HideSplashScreen()
							' Saved first so the first-run language dialog below is skipped.
							My.Settings.LanguageSelected = True
							My.Settings.Save()
							' Takes the text after the first '=', as in lang=X; with no '=' this
							' throws, and the outer handler cancels startup.
							Translator.MainInstance.CurrentLanguage = InnoLangConverter.ConvertLanguageNameToCultureInfo(args(1).Split("="C)(1)).Name
						End If
				End Select
			End If

			LicenseManager.CheckLicense()

			If Not My.Settings.LanguageSelected Then
				My.Application.HideSplashScreen()
				Using form As LanguageSelectionForm = New LanguageSelectionForm()
					form.ShowDialog()
				End Using
				' Closing the dialog without a choice falls back to English, loading Langs\en.xml.
				If String.IsNullOrEmpty(Translator.MainInstance.CurrentLanguage) Then
					Translator.MainInstance.CurrentLanguage = "en"
				End If
				My.Application.ShowSplashScreen()
			End If

			Translator.MainInstance.Load(Path.Combine(Translator.LanguageFolderPath, String.Format("{0}.xml", Translator.MainInstance.CurrentLanguage)))

			LicenseManager.AdvertisementMode = My.Settings.AdvertisementMode

		Catch ex As Exception
			My.Application.HideSplashScreen()
			XtraMessageBox.Show(ex.ToString(), Global.System.Windows.Forms.Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
			' Stops the main form from opening after a startup error.
			e.Cancel = True
		End Try
	End Sub

	''' <summary>
	''' Mono's Application.Restart starts the new instance and lets this one end at once, and a
	''' host that waits for this process, such as xvfb-run, then takes the display away from the
	''' new one; its Application.Exit also leaves the message loop running under Mono. So the main
	''' window is closed, the new instance starts once this one has shut down, and this one waits
	''' for it.
	''' </summary>
	Friend Sub Restart()
		restartRequested = True
		MainForm.Close()
	End Sub

	Private restartRequested As Boolean

	Protected Overrides Sub OnShutdown()
		MyBase.OnShutdown()
		If Not restartRequested Then Return
		' Lets the closed window leave the screen before this process waits.
		Global.System.Windows.Forms.Application.DoEvents()
		Process.Start("mono", String.Join(" ", Environment.GetCommandLineArgs().Select(Function(argument) """" & argument & """"))).WaitForExit()
	End Sub

	Private Sub MyApplication_UnhandledException(ByVal sender As Object, ByVal e As Microsoft.VisualBasic.ApplicationServices.UnhandledExceptionEventArgs) Handles Me.UnhandledException
		Try
			My.Application.HideSplashScreen()
			XtraMessageBox.Show(e.Exception.ToString(), Global.System.Windows.Forms.Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
		Catch ex As Exception
			' Only when showing the message itself fails does the app keep running; otherwise it
			' exits after the message.
			e.ExitApplication = False
			Console.WriteLine(ex.Message)
		End Try
	End Sub

End Class
End Namespace
