' Handles application-wide events. Startup sets Italian culture, calls Leggi_File_Ini, then runs
' the two Master connection tests, prompting for server configuration if MasterTestConnessione
' fails. Other handlers terminate the process when the network is lost or an exception goes
' unhandled, and warn on second launches.
Imports System.Globalization
Imports System.Threading

Namespace My

	Partial Friend Class MyApplication

		Private Sub MyApplication_NetworkAvailabilityChanged(sender As Object, e As Microsoft.VisualBasic.Devices.NetworkAvailableEventArgs) Handles Me.NetworkAvailabilityChanged
			' End stops the process at once, without closing forms normally.
			If e.IsNetworkAvailable = False Then
				MsgBox("Attenzione! Connessione di rete non disponibile.Impossibile continuare.", MsgBoxStyle.Critical, "Messaggio...")
				End
			End If
		End Sub

		Private Sub MyApplication_Startup(sender As Object, e As Microsoft.VisualBasic.ApplicationServices.StartupEventArgs) Handles Me.Startup
			Dim FIniFile As XfrmIniFile
			Dim DButton As Integer

			' Set first, so all later calls on this thread format and parse with Italian
			' conventions.
			Thread.CurrentThread.CurrentCulture = New CultureInfo("it-IT")
			Thread.CurrentThread.CurrentUICulture = New CultureInfo("it-IT")

			Leggi_File_Ini()

			' The remote test is attempted only when Win32Wrapper reports internet access.
			If Win32Wrapper.ConnessioneInternet() = True Then
				ConnessioneRemotaAttiva = MasterTestConnessioneRemota()
			Else
				ConnessioneRemotaAttiva = False
			End If

			If MasterTestConnessione() = False Then
				MsgBox("Attenzione! Effettuare configurazione server DB", MsgBoxStyle.Critical, "Messaggio...")

				FIniFile = New XfrmIniFile
				DButton = FIniFile.ShowDialog()
				' Only Cancel terminates; any other result continues startup without repeating the
				' test.
				If DButton = DialogResult.Cancel Then
					End
				End If
			End If

		End Sub

		Private Sub MyApplication_StartupNextInstance(sender As Object, e As Microsoft.VisualBasic.ApplicationServices.StartupNextInstanceEventArgs) Handles Me.StartupNextInstance
			MsgBox("Attenzione! Programma già in esecuzione.Impossibile avviare un'altra istanza.", MsgBoxStyle.Critical, "Messaggio...")
		End Sub

		Private Sub MyApplication_UnhandledException(sender As Object, e As Microsoft.VisualBasic.ApplicationServices.UnhandledExceptionEventArgs) Handles Me.UnhandledException
			MsgBox("Errore: " & e.Exception.Message, MsgBoxStyle.Critical, "Messaggio...")
			' Closes the application after the message rather than resuming.
			e.ExitApplication = True
		End Sub
	End Class
End Namespace
