' Finds open forms by Name through Application.OpenForms or a parent's MdiChildren, then restores,
' maximizes, minimizes, closes, hides or shows them. Option Compare Text makes the = name
' comparisons case-insensitive. Each lookup by name acts only on the first match.
Option Compare Text
Namespace GestoreForm.Forms
Public Class Finestra

    '---------------------------------
    'verifica se una form e' gia' aperta
    'se aperta la minimizza
    '(restituisce TRUE se aperta
    '---------------------------------
    Public Shared Function VerificaFormAperto(nomeForm As String, flagMostraMessaggio As Boolean, Optional FlagNonminimizzare As Boolean = False) As Boolean
        Dim fc As Form
        For Each fc In Application.OpenForms()
            If fc.Name = nomeForm Then
                ' Unless FlagNonminimizzare is set, FrmBilancia, FrmTemplate, FrmNumScarichi and
                ' FrmDeleteAnagrafica are set to Normal, and any other found form is maximized.
                If Not FlagNonminimizzare Then
                    Select Case nomeForm
                        Case "FrmBilancia", "FrmTemplate", "FrmNumScarichi"
                            fc.WindowState = FormWindowState.Normal
                        Case "FrmDeleteAnagrafica"
                            fc.WindowState = FormWindowState.Normal
                        Case Else
                            If nomeForm <> "FrmDeleteAnagrafica" Then
                                fc.WindowState = FormWindowState.Maximized
                            Else
                                fc.WindowState = FormWindowState.Normal
                            End If
                    End Select
                End If
                If flagMostraMessaggio Then
                    MessageBox.Show("Maschera già aperta", "Book Revolution", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
                ' Returns True on the first match, after the optional message. False means no open
                ' form has that name.
                Return True
            End If
        Next
        Return False
    End Function

    Public Shared Sub MinimizzaTuttiForm(Padre As Form)
        ' Minimizes every MDI child of Padre regardless of name.
        For Each Frm As Form In Padre.MdiChildren
            Frm.WindowState = FormWindowState.Minimized
        Next

    End Sub

    Public Shared Sub ChiudiForm(Padre As Form, iNomeForm As String)
        Dim Frm As Form
        For Each Frm In Padre.MdiChildren
            ' Names are trimmed and upper-cased, so " frmx " matches FrmX.
            If Frm.Name.Trim.ToUpper = iNomeForm.Trim.ToUpper Then
                Frm.Close()
                ' Exit Sub stops after the first match is closed.
                Exit Sub
            End If
        Next
    End Sub

    Public Shared Sub ChiudiFormNonMDI(iNomeForm As String)
        Dim fc As Form
        For Each fc In Application.OpenForms()
            If fc.Name = iNomeForm Then
                fc.Close()
                Exit Sub
            End If
        Next
    End Sub

    '---------------------------------
    'nasconde una form
    '(restituisce TRUE se trovata
    '---------------------------------
    Public Shared Function NascondiForm(nomeForm As String) As Boolean
        Dim fc As Form
        For Each fc In Application.OpenForms()
            If fc.Name = nomeForm Then
                ' A hidden form stays in Application.OpenForms, so VisualizzaForm can find it and
                ' show it again.
                fc.Hide()
                Return True
            End If
        Next
        Return False
    End Function

    '---------------------------------
    'visualizza una form
    '(restituisce TRUE se trovata
    '---------------------------------
    Public Shared Function VisualizzaForm(nomeForm As String) As Boolean
        Dim fc As Form
        For Each fc In Application.OpenForms()
            If fc.Name = nomeForm Then
                ' Only the first form with that name is shown.
                fc.Show()
                Return True
            End If
        Next
        Return False
    End Function


End Class
End Namespace
