''' <summary>The start: frmLogin signs in and the start stops at the licence check (XfrmLicenzavb).</summary>
Public Class AvvioTests
    Public Sub New()
        Cultura()
        Prepara()
    End Sub

    <Fact>
    Public Sub Login_SetsTheOperator_AndStopsAtTheLicenceCheck()
        ' The -1 start value shows whether the licence dialog was ever seen. The dialog callback
        ' writes bDemo into it, then sets bDemo to 10.
        Dim licenza As Integer = -1
        Dim r = FormRunner.Esegui(Sub(x)
                                      Dim f = Maschere.frmLogin
                                      f.Show()
                                      x.Proprio(f)
                                      ' 'rossi' with password 'r1' is the sub-agent Dati adds
                                      ' after row 1 of AnagraficaSubAgente.
                                      f.cmbAnno.SelectedItem = Anno
                                      f.txtUtente.Text = "rossi"
                                      f.txtPassword.Text = "r1"
                                      f.btnOk.PerformClick()
                                  End Sub,
                                  Sub(modale)
                                      ' No key in the registry: the licence form stays in demo (9).
                                      If modale.Name = "XfrmLicenzavb" Then licenza = bDemo : bDemo = 10
                                  End Sub)
        Assert.Contains("XfrmLicenzavb", r.Finestre)
        Assert.Equal(9, licenza)
        ' The login replaces the administrator that Globali set (id 1) with Rossi, id 2, as a
        ' generic user.
        Assert.Equal(2L, Utente.idUtente)
        Assert.Equal("Rossi Mario", Utente.NomeOperatore)
        Assert.Equal(CInt(TipoUtente.UtenteGenerico), Utente.TipoUtente)
        Assert.Equal("Agenzia Prova Srl", Agenzia.Ragionesociale)
        ' The start ends at the licence check, so the main form is never opened.
        Assert.DoesNotContain(Application.OpenForms.Cast(Of Form), Function(f) f.Name = "frmInizio")
    End Sub

    <Fact>
    Public Sub Login_WrongPassword_IsRefused()
        Dim r = FormRunner.Esegui(Sub(x)
                                      ' A new frmLogin in a Using block is used instead of the
                                      ' default instance, and it is disposed when the action ends.
                                      Using f As New frmLogin
                                          f.Show()
                                          x.Proprio(f)
                                          f.cmbAnno.SelectedItem = Anno
                                          f.txtUtente.Text = "rossi"
                                          f.txtPassword.Text = "sbagliata"
                                          f.btnOk.PerformClick()
                                      End Using
                                  End Sub)
        Assert.Contains("Attenzione! Utente o password errati.", r.Messaggi)
        ' A refused login shows only the message box and opens no window.
        Assert.Empty(r.Finestre)
    End Sub
End Class
