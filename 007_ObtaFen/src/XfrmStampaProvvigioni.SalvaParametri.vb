Imports System.Data.SqlClient

Imports DevExpress.XtraEditors
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Configuration
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.Grid.ViewInfo
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.Utils
Imports DevExpress.Data

Partial Public Class XfrmStampaProvvigioni
    Inherits DevExpress.XtraEditors.XtraForm


    ''' <summary>
    ''' Rebuilds the per-user table named by tmpAdozioni from the adoptions joined with Libri, then
    ''' always goes on to Salva_Parametri, even when the rebuild failed, because the Catch only
    ''' shows the error.
    ''' </summary>
    Private Sub CreaTabelle_tmp()
        Dim Cn As New SqlConnection(GetConnectionString)
        Dim cmd As New SqlCommand
        Dim Stringa As String = ""

        Try
            Cn.Open()
            cmd.CommandType = CommandType.Text
            ' A timeout of 0 lets the command wait without limit.
            cmd.CommandTimeout = 0
            cmd.Connection = Cn
            ' SELECT INTO fails if the target table already exists, so any user table (type U) of
            ' that name is dropped first. tmpAdozioni is used both inside the OBJECT_ID string
            ' literal and as the table identifier.
            Stringa = "IF  EXISTS (SELECT * FROM sys.objects WHERE object_id = OBJECT_ID(N'" & tmpAdozioni & "') AND type in (N'U')) " & _
                        "DROP TABLE " & tmpAdozioni & ";"

            ' SELECT INTO creates the table with the columns of this select. The inner join keeps
            ' only adoptions whose ISBN has a row in Libri.
            Stringa = Stringa & _
                      "SELECT Adozioni.IdAdozioni, Adozioni.CodTipoScuola, Adozioni.CodScuola, Adozioni.Classe, Adozioni.Sezione, Adozioni.CodSperimentazione, Adozioni.CodSpecializzazione, " & _
                      "Adozioni.Combinazione, Adozioni.CodISBN, Adozioni.CodMateria, Adozioni.CodEditore, Adozioni.NuovaAdozione, Adozioni.Consigliato, Adozioni.DaAcquistare," & _
                      "Adozioni.Disciplina, Adozioni.CodProdotto, Adozioni.AnnoAdo, Adozioni.Tipologia, Adozioni.CodTet, Adozioni.PossessoAgenti, Libri.AUTORE, Libri.DEPAR," & _
                      "Libri.CODMAT, Libri.CODED, Libri.EURO, Libri.Novita Into " & tmpAdozioni & _
                       " FROM Adozioni INNER JOIN Libri ON Adozioni.CodISBN = Libri.CodISBN"

            ' With chkPossesso checked, only rows with PossessoAgenti='N' are copied; otherwise
            ' only rows with DaAcquistare='S'.
            If Me.chkPossesso.Checked = True Then
                Stringa = Stringa & " where PossessoAgenti='N';"
            Else
                Stringa = Stringa & " where DaAcquistare='S';"
            End If
            ' The drop and the SELECT INTO are sent as one batch, separated by ';'.
            cmd.CommandText = Stringa
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            ' The error is shown and swallowed, so Salva_Parametri below still runs.
            MsgBox("Errore:" & ex.Message)
        Finally
            If Cn.State = ConnectionState.Open Then
                Cn.Close()
            End If
        End Try
        Salva_Parametri()
    End Sub

    ''' <summary>
    ''' Replaces every Parametri_Provvigioni row of the selected agent with one row per filled slot
    ''' in five panels (discipline 'D', publisher 'E', province 'P', ISBN 'I', school type 'S'),
    ''' inside one transaction. Each row repeats the shared settings: abbattimento, possesso, the
    ''' three commissions and the three radio indices. CaricaParametri reads these rows back ordered
    ''' by TipoFiltro and Prog.
    ''' </summary>
    Private Sub Salva_Parametri()
        Dim Cn As New SqlConnection(GetConnectionString)
        Dim cmd As New SqlCommand
        Dim SqlStr As String = ""
        ' Stored as 1 when chkPossesso is checked and 0 otherwise, which matches how
        ' CaricaParametri restores the check box.
        Dim Possesso As Integer
        Dim i As Integer
        Dim j As Integer
        Dim k As Integer
        Dim l As Integer
        Dim m As Integer
        ' Prog is reset before each panel, so numbering restarts at 1 for every filter type and
        ' skips empty slots. For example, if discipline slots 1 and 3 are chosen and slot 2 is
        ' left at index 0, the saved Prog values are 1 and 2.
        Dim Prog As Integer = 0
        Dim Defiscalizzazione As Integer = 0
        Dim Trattenuta As Integer = 0
        Dim Agente As Integer = 0
        ' Becomes True once any slot row is inserted. If it stays False, a single default row is
        ' written below.
        Dim SalvataggioRiuscito As Boolean = False
        Try
            If Me.chkPossesso.Checked = True Then
                Possesso = 1
            Else
                Possesso = 0
            End If
            ' The radio indices are stored as they are. Agente goes into the TipoTrattenuta
            ' column.
            Defiscalizzazione = Me.rdDefiscalizzazione.SelectedIndex
            Trattenuta = Me.rdTrattenuta.SelectedIndex
            Agente = Me.rdTipoAgente.SelectedIndex
            Cn.Open()
            ' The delete, the inserts and the commit run through cmd, not EseguiComandoSql, which
            ' hides errors: a failure reaches the Catch, which rolls the delete back.
            cmd.CommandTimeout = 0
            cmd.Connection = Cn
            ' The transaction is begun in T-SQL on Cn, so the statements that cmd sends on the
            ' same connection run inside it until the COMMIT below.
            EseguiComandoSql(Cn, "BEGIN TRANSACTION")
            ' Removing the agent's old rows first makes the inserts a full replacement rather than
            ' an addition to earlier Prog numbers.
            SqlStr = "Delete From Parametri_Provvigioni Where IdAgente=" & Me.cmbAgente.SelectedValue

            cmd.CommandText = SqlStr
            cmd.ExecuteNonQuery()

            ' Slot controls are found by name plus index, so ContatoreDisciplina must equal the
            ' number of slots present. A combo left at index 0 counts as an empty slot.
            For i = 1 To ContatoreDisciplina
                If CType(Me.pnlDisciplina.Controls("cmbDisciplina" & CStr(i)), ComboBox).SelectedIndex <> 0 Then
                    Prog = Prog + 1
                    SalvataggioRiuscito = True
                    SqlStr = "Insert Into Parametri_Provvigioni([IdAgente],[TipoFiltro],[Prog],[Scelta],[Classe],[Azione],[Abbattimento],[Possesso],[ProvvigioneEE],[ProvvigioneMM],[ProvvigioneSU],[Defiscalizzazione],[Trattenuta],[TipoTrattenuta]) Values "
                    SqlStr += "(" & Me.cmbAgente.SelectedValue & ",'D'," & CStr(Prog) & ",'"
                    ' The discipline is saved by its display text, with single quotes doubled for
                    ' the SQL literal. CaricaParametri restores it by setting the combo's Text.
                    SqlStr += Replace(CType(Me.pnlDisciplina.Controls("cmbDisciplina" & CStr(i)), ComboBox).Text.ToString, "'", "''") & "','',"
                    ' The slot's radio index is saved as Azione. The literal '' just before it
                    ' fills Classe.
                    SqlStr += CStr(CType(Me.pnlDisciplina.Controls("rdTipoDisciplina" & CStr(i)), RadioGroup).SelectedIndex) & ","
                    ' Decimal.ToString follows the current culture, so a comma decimal separator
                    ' is turned into a dot for the SQL literal; 12,5 becomes 12.5.
                    SqlStr += Replace(Me.numPercentuale.Value.ToString, ",", ".") & ","
                    SqlStr += CStr(Possesso) & ","
                    SqlStr += Replace(Me.numProvvigioneEE.Value.ToString, ",", ".") & ","
                    SqlStr += Replace(Me.numProvvigioneMM.Value.ToString, ",", ".") & ","
                    SqlStr += Replace(Me.numProvvigioneSU.Value.ToString, ",", ".") & ","
                    SqlStr += CStr(Defiscalizzazione) & ","
                    SqlStr += CStr(Trattenuta) & ","
                    SqlStr += CStr(Agente) & ")"
                    cmd.CommandText = SqlStr
                    cmd.ExecuteNonQuery()
                End If
            Next
            Prog = 0
            For j = 1 To ContatoreEditori
                If CType(Me.pnlEditori.Controls("cmbEditore" & CStr(j)), ComboBox).SelectedIndex <> 0 Then
                    Prog = Prog + 1
                    SalvataggioRiuscito = True
                    SqlStr = "Insert Into Parametri_Provvigioni([IdAgente],[TipoFiltro],[Prog],[Scelta],[Classe],[Azione],[Abbattimento],[Possesso],[ProvvigioneEE],[ProvvigioneMM],[ProvvigioneSU],[Defiscalizzazione],[Trattenuta],[TipoTrattenuta]) Values "
                    SqlStr += "(" & Me.cmbAgente.SelectedValue & ",'E'," & CStr(Prog) & ",'"
                    ' The publisher is saved from the first column of the selected bound row, not
                    ' from the display text. CaricaParametri sets it back through SelectedValue.
                    SqlStr += CType(CType(Me.pnlEditori.Controls("cmbEditore" & CStr(j)), ComboBox).SelectedItem, DataRowView).Row.ItemArray(0) & "','',"
                    SqlStr += CStr(CType(Me.pnlEditori.Controls("rdEditori" & CStr(j)), RadioGroup).SelectedIndex) & ","
                    SqlStr += Replace(Me.numPercentuale.Value.ToString, ",", ".") & ","
                    SqlStr += CStr(Possesso) & ","
                    SqlStr += Replace(Me.numProvvigioneEE.Value.ToString, ",", ".") & ","
                    SqlStr += Replace(Me.numProvvigioneMM.Value.ToString, ",", ".") & ","
                    SqlStr += Replace(Me.numProvvigioneSU.Value.ToString, ",", ".") & ","
                    SqlStr += CStr(Defiscalizzazione) & ","
                    SqlStr += CStr(Trattenuta) & ","
                    SqlStr += CStr(Agente) & ")"
                    cmd.CommandText = SqlStr
                    cmd.ExecuteNonQuery()
                End If
            Next
            Prog = 0
            For k = 1 To ContatoreProvincia
                If CType(Me.pnlProvincia.Controls("cmbProvincia" & CStr(k)), ComboBox).SelectedIndex <> 0 Then
                    Prog = Prog + 1
                    SalvataggioRiuscito = True
                    SqlStr = "Insert Into Parametri_Provvigioni([IdAgente],[TipoFiltro],[Prog],[Scelta],[Classe],[Azione],[Abbattimento],[Possesso],[ProvvigioneEE],[ProvvigioneMM],[ProvvigioneSU],[Defiscalizzazione],[Trattenuta],[TipoTrattenuta]) Values "
                    SqlStr += "(" & Me.cmbAgente.SelectedValue & ",'P'," & CStr(Prog) & ",'"
                    ' The province is saved by the combo's SelectedValue, and CaricaParametri
                    ' restores it the same way.
                    SqlStr += CType(Me.pnlProvincia.Controls("cmbProvincia" & CStr(k)), ComboBox).SelectedValue & "','',"
                    SqlStr += CStr(CType(Me.pnlProvincia.Controls("rdTipoProvincia" & CStr(k)), RadioGroup).SelectedIndex) & ","
                    SqlStr += Replace(Me.numPercentuale.Value.ToString, ",", ".") & ","
                    SqlStr += CStr(Possesso) & ","
                    SqlStr += Replace(Me.numProvvigioneEE.Value.ToString, ",", ".") & ","
                    SqlStr += Replace(Me.numProvvigioneMM.Value.ToString, ",", ".") & ","
                    SqlStr += Replace(Me.numProvvigioneSU.Value.ToString, ",", ".") & ","
                    SqlStr += CStr(Defiscalizzazione) & ","
                    SqlStr += CStr(Trattenuta) & ","
                    SqlStr += CStr(Agente) & ")"
                    cmd.CommandText = SqlStr
                    cmd.ExecuteNonQuery()
                End If
            Next
            Prog = 0
            For l = 1 To ContatoreISBN
                ' ISBN slots are text boxes. A slot counts as filled whenever its text is not
                ' empty, so text of only spaces is saved too.
                If CType(Me.pnlISBN.Controls("txtISBN" & CStr(l)), TextBox).Text.ToString <> "" Then
                    Prog = Prog + 1
                    SalvataggioRiuscito = True
                    SqlStr = "Insert Into Parametri_Provvigioni([IdAgente],[TipoFiltro],[Prog],[Scelta],[Classe],[Azione],[Abbattimento],[Possesso],[ProvvigioneEE],[ProvvigioneMM],[ProvvigioneSU],[Defiscalizzazione],[Trattenuta],[TipoTrattenuta]) Values "
                    SqlStr += "(" & Me.cmbAgente.SelectedValue & ",'I'," & CStr(Prog) & ",'"
                    SqlStr += Replace(CType(Me.pnlISBN.Controls("txtISBN" & CStr(l)), TextBox).Text.ToString, "'", "''") & "','',"
                    SqlStr += CStr(CType(Me.pnlISBN.Controls("rdISBN" & CStr(l)), RadioGroup).SelectedIndex) & ","
                    SqlStr += Replace(Me.numPercentuale.Value.ToString, ",", ".") & ","
                    SqlStr += CStr(Possesso) & ","
                    SqlStr += Replace(Me.numProvvigioneEE.Value.ToString, ",", ".") & ","
                    SqlStr += Replace(Me.numProvvigioneMM.Value.ToString, ",", ".") & ","
                    SqlStr += Replace(Me.numProvvigioneSU.Value.ToString, ",", ".") & ","
                    SqlStr += CStr(Defiscalizzazione) & ","
                    SqlStr += CStr(Trattenuta) & ","
                    SqlStr += CStr(Agente) & ")"
                    cmd.CommandText = SqlStr
                    cmd.ExecuteNonQuery()
                End If
            Next
            Prog = 0
            For m = 1 To ContatoreTipoScuola
                If CType(Me.pnlTipoScuola.Controls("cmbTipoScuola" & CStr(m)), ComboBox).SelectedIndex <> 0 Then
                    Prog = Prog + 1
                    SalvataggioRiuscito = True
                    SqlStr = "Insert Into Parametri_Provvigioni([IdAgente],[TipoFiltro],[Prog],[Scelta],[Classe],[Azione],[Abbattimento],[Possesso],[ProvvigioneEE],[ProvvigioneMM],[ProvvigioneSU],[Defiscalizzazione],[Trattenuta],[TipoTrattenuta]) Values "
                    SqlStr += "(" & Me.cmbAgente.SelectedValue & ",'S'," & CStr(Prog) & ",'"
                    ' Only the school-type filter fills Classe, taken from txtClasse in the same
                    ' slot. Both texts have their quotes doubled.
                    SqlStr += Replace(CType(Me.pnlTipoScuola.Controls("cmbTipoScuola" & CStr(m)), ComboBox).Text, "'", "''") & "','"
                    SqlStr += Replace(CType(Me.pnlTipoScuola.Controls("txtClasse" & CStr(m)), TextBox).Text.ToString, "'", "''") & "',"
                    SqlStr += CStr(CType(Me.pnlTipoScuola.Controls("rdTipoScuola" & CStr(m)), RadioGroup).SelectedIndex) & ","
                    SqlStr += Replace(Me.numPercentuale.Value.ToString, ",", ".") & ","
                    SqlStr += CStr(Possesso) & ","
                    SqlStr += Replace(Me.numProvvigioneEE.Value.ToString, ",", ".") & ","
                    SqlStr += Replace(Me.numProvvigioneMM.Value.ToString, ",", ".") & ","
                    SqlStr += Replace(Me.numProvvigioneSU.Value.ToString, ",", ".") & ","
                    SqlStr += CStr(Defiscalizzazione) & ","
                    SqlStr += CStr(Trattenuta) & ","
                    SqlStr += CStr(Agente) & ")"
                    cmd.CommandText = SqlStr
                    cmd.ExecuteNonQuery()
                End If
            Next
            Prog = 0
            ' When no slot in any panel was filled, one 'S' row with Prog 1 and empty Scelta,
            ' Classe and Azione is still written, so the shared settings are kept for the agent.
            If SalvataggioRiuscito = False Then
                Prog = Prog + 1
                SqlStr = "Insert Into Parametri_Provvigioni([IdAgente],[TipoFiltro],[Prog],[Scelta],[Classe],[Azione],[Abbattimento],[Possesso],[ProvvigioneEE],[ProvvigioneMM],[ProvvigioneSU],[Defiscalizzazione],[Trattenuta],[TipoTrattenuta]) Values "
                SqlStr += "(" & Me.cmbAgente.SelectedValue & ",'S'," & CStr(Prog) & ",'','','',"
                SqlStr += Replace(Me.numPercentuale.Value.ToString, ",", ".") & ","
                SqlStr += CStr(Possesso) & ","
                SqlStr += Replace(Me.numProvvigioneEE.Value.ToString, ",", ".") & ","
                SqlStr += Replace(Me.numProvvigioneMM.Value.ToString, ",", ".") & ","
                SqlStr += Replace(Me.numProvvigioneSU.Value.ToString, ",", ".") & ","
                SqlStr += CStr(Defiscalizzazione) & ","
                SqlStr += CStr(Trattenuta) & ","
                SqlStr += CStr(Agente) & ")"
                cmd.CommandText = SqlStr
                cmd.ExecuteNonQuery()
            End If
            ' The success message is shown only after the commit, so it appears only when every
            ' statement has run.
            cmd.CommandText = "COMMIT TRANSACTION"
            cmd.ExecuteNonQuery()
            MsgBox("Salvataggio avvenuto con successo.", MsgBoxStyle.Information, "Messaggio...")
        Catch ex As Exception
            ' Any failure rolls back the delete together with the inserts, so the agent's previous
            ' parameters stay as they were. The @@TRANCOUNT guard skips the rollback when no
            ' transaction is open.
            If Cn.State = ConnectionState.Open Then
                EseguiComandoSql(Cn, "IF @@TRANCOUNT > 0 ROLLBACK TRANSACTION")
            End If
            MsgBox("Errore " & ex.Message, MsgBoxStyle.Critical, "Messaggio...")
        Finally
            If Cn.State = ConnectionState.Open Then
                Cn.Close()
            End If
        End Try
    End Sub

End Class
