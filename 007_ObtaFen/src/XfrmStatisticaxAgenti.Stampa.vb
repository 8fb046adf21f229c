' Builds and prints a per-agent adoption statistic by pruning and adjusting rows in the table
' named by tmpAdozioni, after calling CreaTabelle_tmp, and then calling Stampa_Adozioni.
' btnStampa_Click runs in fixed order: reset the shared filter fields, delete rows by fixed rules
' and by AgenzieProvince coverage, turn the dynamic filter rows on the panels into SQL fragments,
' delete rows matching any exclusion filter, and cut Euro by numPercentuale on rows matching every
' inclusion filter. The Filtro* and Frontespizio fields are shared with the rest of the class, so
' each click rebuilds them from scratch. The form's close and Escape handlers keep the MDI child
' count in step.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid
Imports DevExpress.XtraSplashScreen

Partial Public Class XfrmStatisticaxAgenti
    Inherits DevExpress.XtraEditors.XtraForm

    'Filtri In Esclusione

    'Filtri In Inclusione Per Applicarci Abbattimento

    Private Sub btnStampa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStampa.Click
        Dim conAdozioni As New SqlClient.SqlConnection(GetConnectionString)
        ' A second connection is needed because a DataReader stays open on conTmp while the delete
        ' commands run on conAdozioni, and one connection cannot run another command while its
        ' reader is open.
        Dim conTmp As New SqlClient.SqlConnection(GetConnectionString)
        Dim cmd As New SqlClient.SqlCommand
        Dim cmdTmp As New SqlClient.SqlCommand
        Dim Rs As SqlClient.SqlDataReader
        Dim sSQL As String = ""
        Dim sWhere As String = ""

        ' Parameters are loaded before the Filtro* fields and Frontespizio are cleared, so nothing
        ' left from an earlier click reaches the new SQL or the printed header text.
        CaricaParametri()
        Frontespizio = ""

        FiltroDisciplinaE = ""
        FiltroProvinciaE = ""
        FiltroISBNE = ""
        FiltroTipoScuolaE = ""
        FiltroEditoriE = ""
        FiltroDisciplinaA = ""
        FiltroProvinciaA = ""
        FiltroISBNA = ""
        FiltroTipoScuolaA = ""
        FiltroEditoriA = ""

        ' A negative index means no entry is chosen at all; index 0 is a valid choice and is
        ' handled further down as "no agency restriction".
        If cmbAgenti.SelectedIndex < 0 Then
            MsgBox("Attenzione!!! Impossibile continuare.Selezionare un sub-agente", vbInformation, "Messagio...")
            Exit Sub
        End If

        ' The splash is shown just before the Try so the Finally block always closes it, whether
        ' the work ends normally or with an error.
        SplashScreenManager.ShowForm(DirectCast(Me, Form), GetType(xfrmWait), True, True, False)

        Try
            CreaTabelle_tmp()
            conAdozioni.Open()
            conTmp.Open()
            cmd.CommandType = CommandType.Text
            ' A timeout of 0 lets the deletes and the update run with no time limit on large
            ' tables.
            cmd.CommandTimeout = 0
            cmd.Connection = conAdozioni

            'Cancello le superiori e i professionali che non posso avere provviggioni da tutte le Case Editrici
            sSQL = "Delete FROM " & tmpAdozioni
            ' Rows are removed here for this fixed combination of CODMAT, school-type codes and
            ' classes, whatever agent or filters are chosen.
            sSQL = sSQL & " Where CODMAT=100506 and CodTipoScuola in ('EE','1E') and Classe in ('2','3','5')"
            cmd.CommandText = sSQL
            cmd.ExecuteNonQuery()

            'Cancello le righe dove l'agente non ha le agenzie per tutte le case editrici per quella provvincia
            Try
                sSQL = "Select Distinct idprovincia from AgenzieProvince"
                cmdTmp.Connection = conTmp
                cmdTmp.CommandType = CommandType.Text
                cmdTmp.CommandTimeout = 0
                cmdTmp.CommandText = sSQL
                ' For each province found in AgenzieProvince, one delete removes that province's
                ' rows whose editor has no AgenzieProvince entry for that province. Provinces
                ' absent from AgenzieProvince are never touched by this step.
                Rs = cmdTmp.ExecuteReader()
                If Rs.HasRows Then
                    Do While Rs.Read
                        sSQL = "Delete FROM " & tmpAdozioni & " Where IdAdozioni in "
                        sSQL = sSQL & "(Select " & tmpAdozioni & ".IdAdozioni FROM " & tmpAdozioni & " INNER JOIN Scuole ON " & tmpAdozioni & ".CodScuola = Scuole.CodScuola "
                        sSQL += " Where Scuole.IdProvincia=" & Rs("idprovincia") & " and Coded not in (Select Distinct CodEd from AgenzieProvince Where IdProvincia=" & Rs("idprovincia") & "))"
                        cmd.CommandText = sSQL
                        cmd.ExecuteNonQuery()
                    Loop
                End If
                Rs.Close()
            Catch ex As Exception
                MsgBox(ex.Message)
                ' Throw passes the error to the outer Catch after this message, so printing is
                ' skipped and the Finally block still closes connections and the splash.
                Throw
            End Try

            'Cancello le righe dove l'agente non ha le agenzie per tutte le case editrici per quella provvincia
            Try
                sSQL = "SELECT AgenzieProvince.IdAgenzia,AgenzieProvince.IdProvincia,AgenzieProvince.coded ,sum(convert(int,AgenzieProvince.ScuoleSU)) AS SU,sum(convert(int,AgenzieProvince.ScuoleMM)) AS MM,"
                sSQL = sSQL & " sum(convert(int,AgenzieProvince.ScuoleEE)) AS EE"
                sSQL = sSQL & " From AgenzieProvince"
                sSQL = sSQL & " Where 1=1 "
                ' Only an index above 0 limits the query to the chosen agency; with index 0 every
                ' agency's rows take part.
                If cmbAgenti.SelectedIndex > 0 Then
                    sSQL = sSQL & " And AgenzieProvince.IdAgenzia = " & Agenzia.IdAgenzia
                End If
                ' Only agency, province and editor combinations where at least one of the SU, MM
                ' or EE flags is 0 are returned; each such row produces its own delete.
                sSQL = sSQL & " and  (Convert(Int, AgenzieProvince.ScuoleSU) = 0 Or Convert(Int, AgenzieProvince.ScuoleMM) = 0 Or    Convert(Int, AgenzieProvince.ScuoleEE) = 0)"
                sSQL = sSQL & " GROUP BY AgenzieProvince.IdAgenzia,AgenzieProvince.IdProvincia,coded"

                cmdTmp.Connection = conTmp
                cmdTmp.CommandType = CommandType.Text
                cmdTmp.CommandTimeout = 0
                cmdTmp.CommandText = sSQL
                Rs = cmdTmp.ExecuteReader()

                Dim sWhereIn As String = ""
                If Rs.HasRows Then
                    Do While Rs.Read
                        sSQL = "Delete FROM " & tmpAdozioni & " Where IdAdozioni in "
                        sSQL = sSQL & "(Select " & tmpAdozioni & ".IdAdozioni FROM " & tmpAdozioni & " INNER JOIN Scuole ON " & tmpAdozioni & ".CodScuola = Scuole.CodScuola "
                        ' ImpostaDelete builds the WHERE clause from the current reader row; an
                        ' empty result means that row needs no delete and is skipped.
                        sWhereIn = ImpostaDelete(Rs)
                        If sWhereIn <> "" Then
                            sSQL = sSQL & " Where " & sWhereIn & ")"
                            cmd.CommandText = sSQL
                            cmd.ExecuteNonQuery()
                        End If
                    Loop
                    Rs.Close()
                    ' The reader and conTmp are closed here only when rows were returned;
                    ' otherwise conTmp is closed by the Finally block.
                    conTmp.Close()
                End If
            Catch ex As Exception
                MsgBox(ex.Message)
                Throw
            End Try


            'Calcolo Filtri Esclusione-Inclusione Discipline
            For J As Integer = 1 To ContatoreDisciplina
                ' Filter rows are controls named with a suffix from 1 to ContatoreDisciplina;
                ' index 0 of each combo counts as "no choice" and the row is ignored.
                If DirectCast(pnlDisciplina.Controls("cmbDisciplina" & J), System.Windows.Forms.ComboBox).SelectedIndex <> 0 Then
                    ' Radio index 1 puts the value in the abbattimento (inclusion) list; any other
                    ' index puts it in the exclusion list. The same rule holds for every filter
                    ' kind below.
                    If DirectCast(pnlDisciplina.Controls("rdTipoDisciplina" & J), DevExpress.XtraEditors.RadioGroup).SelectedIndex = 1 Then
                        ' Text values are wrapped in single quotes with inner quotes doubled, so a
                        ' discipline such as L'arte becomes 'L''arte', in the list.
                        FiltroDisciplinaA = FiltroDisciplinaA & "'" & Replace(DirectCast(pnlDisciplina.Controls("cmbDisciplina" & J), System.Windows.Forms.ComboBox).Text, "'", "''") & "',"
                        Frontespizio = Frontespizio & "Disciplina: " & DirectCast(pnlDisciplina.Controls("cmbDisciplina" & J), System.Windows.Forms.ComboBox).Text.ToString() & " con abbattimento " & vbCrLf
                    Else
                        FiltroDisciplinaE = FiltroDisciplinaE & "'" & Replace(DirectCast(pnlDisciplina.Controls("cmbDisciplina" & J), System.Windows.Forms.ComboBox).Text, "'", "''") & "',"
                        Frontespizio = Frontespizio & "Disciplina: " & DirectCast(pnlDisciplina.Controls("cmbDisciplina" & J), System.Windows.Forms.ComboBox).Text.ToString() & " esclusa " & vbCrLf
                    End If
                End If
            Next
            If FiltroDisciplinaE.ToString <> "" Then
                ' Mid drops the trailing comma, for example "'Storia','L''arte'," becomes
                ' tmpAdozioni.Disciplina in ('Storia','L''arte').
                FiltroDisciplinaE = tmpAdozioni & ".Disciplina in (" & Mid(FiltroDisciplinaE, 1, Len(FiltroDisciplinaE) - 1) & ")"
            End If
            If FiltroDisciplinaA.ToString <> "" Then
                FiltroDisciplinaA = tmpAdozioni & ".Disciplina in (" & Mid(FiltroDisciplinaA, 1, Len(FiltroDisciplinaA) - 1) & ")"
            End If

            'Calcolo Filtri Esclusione-Inclusione Editori
            For J As Integer = 1 To ContatoreEditori
                If DirectCast(pnlEditori.Controls("cmbEditore" & J), System.Windows.Forms.ComboBox).SelectedIndex <> 0 Then
                    If DirectCast(pnlEditori.Controls("rdEditori" & J), DevExpress.XtraEditors.RadioGroup).SelectedIndex = 1 Then
                        Frontespizio = Frontespizio & "Editore: " & DirectCast(pnlEditori.Controls("cmbEditore" & J), System.Windows.Forms.ComboBox).Text.ToString() & " con abbattimento " & vbCrLf
                        ' Editors and provinces use SelectedValue and are added without quotes,
                        ' unlike the text-based discipline and ISBN lists.
                        FiltroEditoriA += DirectCast(pnlEditori.Controls("cmbEditore" & J), System.Windows.Forms.ComboBox).SelectedValue & ","
                    Else
                        Frontespizio = Frontespizio & "Editore: " & DirectCast(pnlEditori.Controls("cmbEditore" & J), System.Windows.Forms.ComboBox).Text.ToString() & " escluso " & vbCrLf
                        FiltroEditoriE += DirectCast(pnlEditori.Controls("cmbEditore" & J), System.Windows.Forms.ComboBox).SelectedValue & ","
                    End If
                End If
            Next
            If FiltroEditoriA.ToString <> "" Then
                FiltroEditoriA = "CodEd in (" & Mid(FiltroEditoriA, 1, Len(FiltroEditoriA) - 1) & ")"
            End If
            If FiltroEditoriE.ToString <> "" Then
                FiltroEditoriE = "Coded in (" & Mid(FiltroEditoriE, 1, Len(FiltroEditoriE) - 1) & ")"
            End If

            'Calcolo Filtri Esclusione-Inclusione Provincia
            For J As Integer = 1 To ContatoreProvincia
                If DirectCast(pnlProvincia.Controls("cmbProvincia" & J), System.Windows.Forms.ComboBox).SelectedIndex <> 0 Then
                    If DirectCast(pnlProvincia.Controls("rdTipoProvincia" & J), DevExpress.XtraEditors.RadioGroup).SelectedIndex = 1 Then
                        Frontespizio = Frontespizio & "Provincia: " & DirectCast(pnlProvincia.Controls("cmbProvincia" & J), System.Windows.Forms.ComboBox).Text.ToString() & " con abbattimento"
                        FiltroProvinciaA += DirectCast(pnlProvincia.Controls("cmbProvincia" & J), System.Windows.Forms.ComboBox).SelectedValue & ","
                    Else
                        Frontespizio = Frontespizio & "Provincia: " & DirectCast(pnlProvincia.Controls("cmbProvincia" & J), System.Windows.Forms.ComboBox).Text.ToString() & " esclusa"
                        FiltroProvinciaE += DirectCast(pnlProvincia.Controls("cmbProvincia" & J), System.Windows.Forms.ComboBox).SelectedValue & ","
                    End If
                End If
            Next
            If FiltroProvinciaA.ToString <> "" Then
                FiltroProvinciaA = "Scuole.IdProvincia in (" & Mid(FiltroProvinciaA, 1, Len(FiltroProvinciaA) - 1) & ")"
            End If
            If FiltroProvinciaE.ToString <> "" Then
                FiltroProvinciaE = "Scuole.IdProvincia In  (" & Mid(FiltroProvinciaE, 1, Len(FiltroProvinciaE) - 1) & ")"
            End If

            'Calcolo Filtri Esclusione-Inclusione ISBN
            For J As Integer = 1 To ContatoreISBN
                ' An empty ISBN textbox counts as "no choice", the same way index 0 does for the
                ' combos.
                If DirectCast(pnlISBN.Controls("txtISBN" & J), System.Windows.Forms.TextBox).Text.ToString <> "" Then
                    If DirectCast(pnlISBN.Controls("rdISBN" & J), DevExpress.XtraEditors.RadioGroup).SelectedIndex = 1 Then
                        Frontespizio = Frontespizio & "Codice ISBN:" & DirectCast(pnlISBN.Controls("txtISBN" & J), System.Windows.Forms.TextBox).Text.ToString() & " con abbattimento "
                        FiltroISBNA = FiltroISBNA & "'" & Replace(DirectCast(pnlISBN.Controls("txtISBN" & J), System.Windows.Forms.TextBox).Text.ToString(), "'", "''") & "',"
                    Else
                        Frontespizio = Frontespizio & "Codice ISBN:" & DirectCast(pnlISBN.Controls("txtISBN" & J), System.Windows.Forms.TextBox).Text.ToString() & " escluso "
                        FiltroISBNE = FiltroISBNE & "'" & Replace(DirectCast(pnlISBN.Controls("txtISBN" & J), System.Windows.Forms.TextBox).Text.ToString(), "'", "''") & "',"
                    End If
                End If
            Next
            If FiltroISBNA.ToString <> "" Then
                FiltroISBNA = "CodISBN In (" & Mid(FiltroISBNA, 1, Len(FiltroISBNA) - 1) & ")"
            End If
            If FiltroISBNE.ToString <> "" Then
                FiltroISBNE = "CodISBN In (" & Mid(FiltroISBNE, 1, Len(FiltroISBNE) - 1) & ")"
            End If


            'Calcolo Filtri Esclusione-Inclusione Tipo Scuola e Classe
            For J As Integer = 1 To ContatoreTipoScuola
                If DirectCast(pnlTipoScuola.Controls("cmbTipoScuola" & J), System.Windows.Forms.ComboBox).SelectedIndex <> 0 Then
                    If DirectCast(pnlTipoScuola.Controls("rdTipoScuola" & J), DevExpress.XtraEditors.RadioGroup).SelectedIndex = 1 Then
                        Frontespizio = Frontespizio & "Tipo Scuola:" & DirectCast(pnlTipoScuola.Controls("cmbTipoScuola" & J), System.Windows.Forms.ComboBox).Text.ToString() & " con abbattimento " & vbCrLf
                        ' Each school-type row adds a term such as " (DescTipoScuola='X' And
                        ' tmpAdozioni.Classe='2') OR "; the class part is added only when
                        ' txtClasse is not blank.
                        FiltroTipoScuolaA = FiltroTipoScuolaA & " (DescTipoScuola='" & Replace(DirectCast(pnlTipoScuola.Controls("cmbTipoScuola" & J), System.Windows.Forms.ComboBox).Text, "'", "''") & "'"
                        If DirectCast(pnlTipoScuola.Controls("txtClasse" & J), System.Windows.Forms.TextBox).Text.Trim() <> "" Then
                            FiltroTipoScuolaA = FiltroTipoScuolaA & " And " & tmpAdozioni & ".Classe='" & Replace(DirectCast(pnlTipoScuola.Controls("txtClasse" & J), System.Windows.Forms.TextBox).Text.Trim(), "'", "''") & "'"
                        End If
                        FiltroTipoScuolaA = FiltroTipoScuolaA & ") OR "
                    Else
                        Frontespizio = Frontespizio & "Tipo Scuola:" & DirectCast(pnlTipoScuola.Controls("cmbTipoScuola" & J), System.Windows.Forms.ComboBox).Text.ToString() & " esclusa " & vbCrLf
                        FiltroTipoScuolaE = FiltroTipoScuolaE & " (DescTipoScuola='" & Replace(DirectCast(pnlTipoScuola.Controls("cmbTipoScuola" & J), System.Windows.Forms.ComboBox).Text, "'", "''") & "'"
                        If DirectCast(pnlTipoScuola.Controls("txtClasse" & J), System.Windows.Forms.TextBox).Text.Trim() <> "" Then
                            FiltroTipoScuolaE = FiltroTipoScuolaE & " And " & tmpAdozioni & ".Classe='" & Replace(DirectCast(pnlTipoScuola.Controls("txtClasse" & J), System.Windows.Forms.TextBox).Text.Trim(), "'", "''") & "'"
                        End If
                        FiltroTipoScuolaE = FiltroTipoScuolaE & ") OR "
                    End If
                End If
            Next
            If FiltroTipoScuolaA.ToString <> "" Then
                ' Cutting 4 characters removes the trailing " OR " and leaves the closing bracket.
                ' The outer brackets keep the OR group whole when it is later joined by And with
                ' the other inclusion filters.
                FiltroTipoScuolaA = "(" & Mid(FiltroTipoScuolaA, 1, Len(FiltroTipoScuolaA) - 4) & ")"
            End If
            If FiltroTipoScuolaE.ToString <> "" Then
                ' The exclusion form is left without outer brackets because it is later joined
                ' only by Or, where grouping does not change the result.
                FiltroTipoScuolaE = Mid(FiltroTipoScuolaE, 1, Len(FiltroTipoScuolaE) - 4)
            End If

            'Cancella Dalla Tabella idTable tutto quello che ha escluso in esclusione
            sWhere = ""
            If FiltroDisciplinaE.Trim() <> "" Then
                ' Exclusion filters are joined by Or, so a row is deleted if it matches any one of
                ' them, for example the chosen discipline or the chosen province.
                sWhere = sWhere & (FiltroDisciplinaE) & " Or "
            End If
            If FiltroEditoriE.Trim() <> "" Then
                sWhere = sWhere & (FiltroEditoriE) & " Or "
            End If
            If FiltroISBNE.Trim() <> "" Then
                sWhere = sWhere & (FiltroISBNE) & " Or "
            End If
            If FiltroProvinciaE.Trim() <> "" Then
                sWhere = sWhere & (FiltroProvinciaE) & " Or "
            End If
            If FiltroTipoScuolaE.Trim() <> "" Then
                sWhere = sWhere & (FiltroTipoScuolaE) & " Or "
            End If
            If sWhere.Trim() <> "" Then
                ' Removing 3 characters from the trailing " Or " leaves a harmless space at the
                ' end of the clause.
                sWhere = Mid(sWhere, 1, sWhere.Length - 3)

                cmd.CommandType = CommandType.Text
                cmd.CommandTimeout = 0
                cmd.Connection = conAdozioni

                sSQL = "Delete FROM " & tmpAdozioni & " Where IdAdozioni in "
                ' The joins to Scuole and TipiScuola let the filters refer to Scuole.IdProvincia
                ' and DescTipoScuola while the deletion is still keyed on IdAdozioni.
                sSQL = sSQL & "(Select " & tmpAdozioni & ".IdAdozioni FROM " & tmpAdozioni & " INNER JOIN Scuole ON " & tmpAdozioni & ".CodScuola = Scuole.CodScuola INNER JOIN TipiScuola ON " & tmpAdozioni & ".CodTipoScuola = TipiScuola.CodTipoSc"
                sSQL = sSQL & " WHERE " & sWhere & ")"

                cmd.CommandText = sSQL
                cmd.ExecuteNonQuery()
            End If
            ' sWhere is seeded with a space so the Trim test below can tell whether any inclusion
            ' filter was added.
            sWhere = " "

            'Applica l'abbattimento a tutto quello che ha selezionato in inclusione
            If FiltroDisciplinaA.Trim() <> "" Then
                ' Inclusion filters are joined by And, so the reduction applies only to rows
                ' matching every chosen kind at once, for example that discipline and also that
                ' province.
                sWhere = sWhere & (FiltroDisciplinaA) & " And "
            End If
            If FiltroEditoriA.Trim() <> "" Then
                sWhere = sWhere & (FiltroEditoriA) & " And "
            End If
            If FiltroISBNA.Trim() <> "" Then
                sWhere = sWhere & (FiltroISBNA) & " And "
            End If
            If FiltroProvinciaA.Trim() <> "" Then
                sWhere = sWhere & (FiltroProvinciaA) & " And "
            End If
            If FiltroTipoScuolaA.Trim() <> "" Then
                sWhere = sWhere & (FiltroTipoScuolaA) & " And "
            End If
            If sWhere.Trim() <> "" Then
                ' The trailing " And " is 5 characters; removing 4 leaves just a space at the end.
                sWhere = Mid(sWhere, 1, sWhere.Length - 4)

                cmd.CommandType = CommandType.Text
                cmd.CommandTimeout = 0
                cmd.Connection = conAdozioni

                ' Euro is reduced by the percentage; with 10 a value of 200 becomes
                ' 200-(200*10/100)=180. The comma is swapped for a dot because the decimal turns
                ' into text using the current culture, so 12,5 becomes 12.5 in the SQL.
                sSQL = "Update " & tmpAdozioni & " Set Euro=Euro-(Euro*" & Replace(numPercentuale.Value, ",", ".") & "/100) "
                sSQL = sSQL & " FROM " & tmpAdozioni & " INNER JOIN TipiScuola ON " & tmpAdozioni & ".CodTipoScuola = TipiScuola.CodTipoSc INNER JOIN"
                sSQL = sSQL & " Scuole ON " & tmpAdozioni & ".CodScuola = Scuole.CodScuola"
                sSQL = sSQL & " Where " & sWhere

                cmd.CommandText = sSQL
                cmd.ExecuteNonQuery()
            End If

            ' Printing runs only after every delete and the update have finished without an
            ' exception.
            Stampa_Adozioni(1)
        Catch ex As Exception
            ' Every error, including the ones already shown and rethrown by the inner handlers,
            ' ends here, so the user may see two messages for one failure.
            MsgBox("Errore " & ex.Message, MsgBoxStyle.Critical, "Messaggio...")
        Finally
            ' Each connection is closed only if it is still open, since conTmp may already have
            ' been closed after the agency loop.
            If conAdozioni.State = ConnectionState.Open Then conAdozioni.Close()
            If conTmp.State = ConnectionState.Open Then conTmp.Close()
            SplashScreenManager.CloseForm(False)
        End Try

    End Sub

    Private Sub XfrmStatisticaxAgenti_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' The child counter is decremented unless the form closes because its MDI parent is
        ' closing.
        If e.CloseReason <> CloseReason.MdiFormClosing Then
            m_ChildFormNumber -= 1
        End If
    End Sub

    Private Sub XfrmStatisticaxAgenti_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Escape closes the form, which in turn runs the FormClosing handler above.
        If e.KeyChar = ChrW(Keys.Escape) Then
            Me.Close()
        End If
    End Sub

End Class
