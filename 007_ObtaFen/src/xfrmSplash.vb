Imports DevExpress.XtraSplashScreen

Public Class xfrmSplash
    Inherits SplashScreen

    Public Sub New()
        InitializeComponent()
    End Sub


    Enum SplashScreenCommand
        SomeCommandId
    End Enum
    ''' <summary>
    ''' Every command and argument goes straight to the base splash screen; no value of
    ''' SplashScreenCommand gets its own handling here.
    ''' </summary>
    Public Overrides Sub ProcessCommand(ByVal cmd As [Enum], ByVal arg As Object)
        MyBase.ProcessCommand(cmd, arg)
    End Sub

    Private Sub xfrmSplash_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lblVersione.Text = String.Format("Versione {0}", My.Application.Info.Version.ToString)
        lblCopy.Text = My.Application.Info.Copyright & " Edizioni Esempio S.p.A. - Torino"
    End Sub
End Class
