<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_Splash
    Inherits DevExpress.XtraSplashScreen.SplashScreen

    'SplashScreen esegue l'override del metodo Dispose per pulire l'elenco dei 
    'componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Richiesto da Progettazione Splash Screen
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Main_Frame As DevExpress.XtraBars.Navigation.NavigationFrame
    Friend WithEvents Page_Splash As DevExpress.XtraBars.Navigation.NavigationPage
    Friend WithEvents Page_Accesso As DevExpress.XtraBars.Navigation.NavigationPage
    Friend WithEvents Switch_SyncroGaltadex As DevExpress.XtraEditors.ToggleSwitch
    Friend WithEvents Progress_Login As DevExpress.XtraEditors.ProgressBarControl
    Friend WithEvents Page_CambiaPWD As DevExpress.XtraBars.Navigation.NavigationPage
    Friend WithEvents Progress_InviaDati As DevExpress.XtraEditors.ProgressBarControl
    Friend WithEvents Link_recuperaPWD As DevExpress.XtraEditors.HyperLinkEdit
    Friend WithEvents Page_RecuperaPwd As DevExpress.XtraBars.Navigation.NavigationPage
End Class
