Imports System.Data.SqlClient

''' <summary>
''' The main form: the operator picks the year's archive and signs in; the globals that frmInizio and
''' the other forms read (AnnoSociale, Utente, Agenzia, TipoProgramma, NomeComputer) are set here.
''' A missing year's archive is offered to XfrmCreaDb; the licence check (XfrmLicenzavb) follows the
''' sign-in, and frmInizio opens only when it ends licensed (bDemo 0) or in sub-agent mode (bDemo 2).
''' </summary>
Public Class frmLogin

    Private Sub frmLogin_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        NomeComputer = SystemInformation.ComputerName
        ' The server station is the one that hosts the SQL server; any other is a client.
        Dim Host As String = Serverdb.Split("\"c, ","c)(0).Trim
        If Host = "." OrElse String.Equals(Host, "(local)", StringComparison.OrdinalIgnoreCase) OrElse _
           String.Equals(Host, "localhost", StringComparison.OrdinalIgnoreCase) OrElse Host = "127.0.0.1" OrElse _
           String.Equals(Host, NomeComputer, StringComparison.OrdinalIgnoreCase) Then
            TipoProgramma = 0
        Else
            TipoProgramma = 1
        End If
        CaricaAnni()
    End Sub

    ''' <summary>The years of the dbObtaFen_yyyy archives on the server, and the current year.</summary>
    Private Sub CaricaAnni()
        Dim Anni As New List(Of Integer)
        Try
            Using cn As New SqlConnection(MasterConnectionString)
                cn.Open()
                Dim cmd As New SqlCommand("SELECT name FROM sys.databases WHERE name LIKE @Nome", cn)
                cmd.Parameters.AddWithValue("@Nome", Nomedb & "%")
                Using rdr As SqlDataReader = cmd.ExecuteReader
                    While rdr.Read
                        Dim Anno As String = Mid(rdr("name").ToString, Len(Nomedb) + 2)
                        If IsNumeric(Anno) AndAlso Not Anni.Contains(CInt(Anno)) Then Anni.Add(CInt(Anno))
                    End While
                End Using
            End Using
        Catch ex As SqlException
            MsgBox("Attenzione! Server Sql Inesistente" & vbCrLf & ex.Message, MsgBoxStyle.Information, "Messaggio...")
        End Try
        If Not Anni.Contains(Date.Now.Year) Then Anni.Add(Date.Now.Year)
        Anni.Sort()
        cmbAnno.Items.Clear()
        For Each Anno As Integer In Anni
            cmbAnno.Items.Add(Anno.ToString)
        Next
        cmbAnno.SelectedIndex = cmbAnno.Items.Count - 1
    End Sub

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        If Not IsNumeric(cmbAnno.Text) Then
            MsgBox("Attenzione! Anno sociale non valido.", MsgBoxStyle.Critical, "Messaggio...")
            Exit Sub
        End If
        AnnoSociale = cmbAnno.Text

        If TestConnessione() = False Then
            If MsgBox("Archivio dell'anno " & AnnoSociale & " inesistente. Procedo con la creazione?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Messaggio...") = MsgBoxResult.No Then Exit Sub
            XfrmCreaDb.ShowDialog(Me)
            If TestConnessione() = False Then Exit Sub
        End If

        If Accesso(txtUtente.Text, txtPassword.Text) = False Then Exit Sub
        LeggiAgenzia()

        Me.Hide()
        XfrmLicenzavb.ShowDialog()
        If bDemo = 0 Or bDemo = 2 Then frmInizio.Show()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Signs the operator in against AnagraficaSubAgente (Login, Password, password expiry). Id 1 is
    ''' the agency's own record, the administrator; every other sub-agent is a generic user.
    ''' </summary>
    Public Function Accesso(ByVal Login As String, ByVal Password As String) As Boolean
        Using cn As New SqlConnection(GetConnectionString)
            cn.Open()
            Dim cmd As New SqlCommand("SELECT Id, Cognome, Nome, Password, AttivaScadenzaPwd, DataScadenzaPwd FROM AnagraficaSubAgente WHERE Login=@Login", cn)
            cmd.Parameters.AddWithValue("@Login", If(Login, ""))
            Using rdr As SqlDataReader = cmd.ExecuteReader
                If Not rdr.Read OrElse rdr("Password").ToString <> Password Then
                    MsgBox("Attenzione! Utente o password errati.", MsgBoxStyle.Critical, "Messaggio...")
                    Return False
                End If
                If Not IsDBNull(rdr("AttivaScadenzaPwd")) AndAlso CBool(rdr("AttivaScadenzaPwd")) AndAlso _
                   Not IsDBNull(rdr("DataScadenzaPwd")) AndAlso CDate(rdr("DataScadenzaPwd")) < Date.Today Then
                    MsgBox("Attenzione! Password scaduta. Rivolgersi all'amministratore.", MsgBoxStyle.Critical, "Messaggio...")
                    Return False
                End If
                Utente.idUtente = CLng(rdr("Id"))
                Utente.NomeOperatore = Trim(rdr("Cognome").ToString & " " & rdr("Nome").ToString)
                Utente.TipoUtente = If(Utente.idUtente = 1, TipoUtente.Amministratore, TipoUtente.UtenteGenerico)
            End Using
        End Using
        Return True
    End Function

    ''' <summary>The licensed agency of the year (dbObtaFenLicenza.AgenziaLicenzataria), when registered.</summary>
    Private Sub LeggiAgenzia()
        Agenzia = New strLicenzatario
        Try
            Using cn As New SqlConnection(GetConnectionStringLicenzaSql)
                cn.Open()
                Dim cmd As New SqlCommand("SELECT IdAgenzia, RagSoc, Part_iva, NumUtente FROM AgenziaLicenzataria WHERE AnnoSociale=@AnnoSociale", cn)
                cmd.Parameters.AddWithValue("@AnnoSociale", AnnoSociale)
                Using rdr As SqlDataReader = cmd.ExecuteReader
                    If rdr.Read Then
                        If Not IsDBNull(rdr("IdAgenzia")) Then Agenzia.IdAgenzia = CLng(rdr("IdAgenzia"))
                        Agenzia.Ragionesociale = rdr("RagSoc").ToString
                        Agenzia.Piva = rdr("Part_iva").ToString
                        If IsNumeric(rdr("NumUtente")) Then Agenzia.Codice = CLng(rdr("NumUtente"))
                    End If
                End Using
            End Using
        Catch ex As SqlException
            ' No licence archive yet: the agency is registered in XfrmLicenzavb.
        End Try
    End Sub

    Private Sub btnEsci_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEsci.Click
        Me.Close()
    End Sub
End Class
