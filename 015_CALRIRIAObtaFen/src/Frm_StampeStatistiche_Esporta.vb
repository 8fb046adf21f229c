' Exports a table of adoption rows to a semicolon-separated file, with the user choosing which of
' 22 fields to include. The user ticks fields on the first tab, and the second tab previews the
' rows with only those columns visible. The table is copied once in the constructor. The preview
' (BindaGriglia with LayOutGriglie) and the export (cmdEsportaElenco_Click) both read that copy
' and the same checkboxes, so the checkboxes alone decide what is shown and what is written.
' Option Compare Text makes string comparisons done with Visual Basic operators in this file
' case-insensitive.
Option Compare Text
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraSplashScreen
Imports CALRIRIA.BACKUP
Imports CALRIRIA.COSTANTI1
Imports CALRIRIA.DATABASE
Imports CALRIRIA.ENTITA
Imports CALRIRIA.GRIGLIA
Imports CALRIRIA.ORDINI
Imports CALRIRIA.UTILITY
Imports System.IO
Imports System.Data.SqlClient
Imports CALRIRIA.STAMPE

Public Class Frm_StampeStatistiche_Esporta
#Region "variabili"
    ''' <summary>
    ''' Set True in the constructor and cleared in the Shown handler, so it stays True until the
    ''' form is first displayed.
    ''' </summary>
    Dim _Inloading As Boolean = True
    ''' <summary>
    ''' The form's own copy of the rows. Both the grid preview and the export start from it. The
    ''' export then works on a further copy, so this one keeps all its columns across repeated
    ''' previews.
    ''' </summary>
    Dim DtStampa As DataTable


#End Region
#Region " New"

    '-------------------------------------------------------------------------------
    '--------------------------------------------------------------------------------
    ' Costruttore (con parametri)
    '--------------------------------------------------------------------------------
    Public Sub New(_DtStampa As DataTable)

        ' Chiamata richiesta da Progettazione Windows Form.
        _Inloading = True
        InitializeComponent()
        ' Copy duplicates both structure and rows, so changes made here never reach the caller's
        ' table.
        DtStampa = _DtStampa.Copy


    End Sub

#End Region


#Region "Form"
    Private Sub Frm_StampeStatistiche_Esporta_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub
    Private Sub Frm_StampeStatistiche_Esporta_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        ' From here on the form counts as loaded.
        _Inloading = False
    End Sub

    ''' <summary>
    ''' Toggles between the two tabs. Moving to the preview rebinds the grid first, so the row count
    ''' used for the export button is the one just loaded. Going back disables export, so a file is
    ''' only written from the preview tab.
    ''' </summary>
    Private Sub cmdAvantiFogli_Click(sender As Object, e As EventArgs) Handles cmdAvantiFogli.Click
        Select Case TabEsportazione.SelectedTabIndex
            Case 0
                TabEsportazione.SelectNextTab()
                BindaGriglia()
                cmdIndietroFoglio.Enabled = True
                cmdAvantiFogli.Enabled = False
                ' With 0 rows the export button stays off. BindaGriglia also switches it off in
                ' that case.
                cmdEsportaElenco.Enabled = dgvRisultato.Rows.Count > 0
            Case 1
                TabEsportazione.SelectPreviousTab()
                cmdIndietroFoglio.Enabled = False
                cmdAvantiFogli.Enabled = True
                cmdEsportaElenco.Enabled = False
        End Select
    End Sub

    ''' <summary>
    ''' Mirrors cmdAvantiFogli_Click. On the first tab it moves forward and rebinds. Here the export
    ''' button is enabled after BindaGriglia has run, so this assignment decides its final state.
    ''' </summary>
    Private Sub cmdIndietroFoglio_Click(sender As Object, e As EventArgs) Handles cmdIndietroFoglio.Click
        Select Case TabEsportazione.SelectedTabIndex
            Case 0
                TabEsportazione.SelectNextTab()
                BindaGriglia()
                cmdIndietroFoglio.Enabled = True
                cmdAvantiFogli.Enabled = False
                cmdEsportaElenco.Enabled = True
            Case 1
                TabEsportazione.SelectPreviousTab()
                cmdIndietroFoglio.Enabled = False
                cmdAvantiFogli.Enabled = True
                cmdEsportaElenco.Enabled = False
        End Select

    End Sub

    ''' <summary>
    ''' Close starts the usual closing events. Dispose then releases the form's controls.
    ''' </summary>
    Private Sub cmdEsci_Click(sender As Object, e As EventArgs) Handles cmdEsci.Click
        Me.Close()
        Me.Dispose()
    End Sub
    ''' <summary>
    ''' Ticks all 22 field checkboxes. Each one whose value changes runs its CheckedChanged handler,
    ''' which recolours its text.
    ''' </summary>
    Private Sub cmd_SelezionaTutti_Click(sender As Object, e As EventArgs) Handles cmd_SelezionaTutti.Click
        ck_CodSCuola.Checked = True
        ck_NomeScuola.Checked = True
        ck_indirizzo.Checked = True
        ck_Cap.Checked = True
        Ck_comune.Checked = True
        ck_Provincia.Checked = True
        Ck_Materia.Checked = True
        Ck_Combinazione.Checked = True
        ck_CodIsbn.Checked = True
        ck_Autore.Checked = True
        ck_titolo.Checked = True
        CK_EDITORE.Checked = True
        ck_Prezzo.Checked = True
        ck_classe.Checked = True
        ck_sezione.Checked = True
        CK_NUMALUNNI.Checked = True
        ck_consigliato.Checked = True
        CK_NUOVAADOZIONE.Checked = True
        ck_DaAcquistare.Checked = True
        CK_ANNO.Checked = True
        ck_tipologia.Checked = True
        ck_SubAgente.Checked = True
    End Sub
    ''' <summary>
    ''' Clears all 22 field checkboxes. As with select-all, each change triggers the recolouring
    ''' handler.
    ''' </summary>
    Private Sub cmd_DeselezionaTutti_Click(sender As Object, e As EventArgs) Handles cmd_DeselezionaTutti.Click
        ck_CodSCuola.Checked = False
        ck_NomeScuola.Checked = False
        ck_indirizzo.Checked = False
        ck_Cap.Checked = False
        Ck_comune.Checked = False
        ck_Provincia.Checked = False
        Ck_Materia.Checked = False
        Ck_Combinazione.Checked = False
        ck_CodIsbn.Checked = False
        ck_Autore.Checked = False
        ck_titolo.Checked = False
        CK_EDITORE.Checked = False
        ck_Prezzo.Checked = False
        ck_classe.Checked = False
        ck_sezione.Checked = False
        CK_NUMALUNNI.Checked = False
        ck_consigliato.Checked = False
        CK_NUOVAADOZIONE.Checked = False
        ck_DaAcquistare.Checked = False
        CK_ANNO.Checked = False
        ck_tipologia.Checked = False
        ck_SubAgente.Checked = False
    End Sub
    ''' <summary>
    ''' Flips each checkbox on its own. For example, 5 ticked out of 22 become 17 ticked and the
    ''' other 5 unticked.
    ''' </summary>
    Private Sub Cmd_InvertiSelezione_Click(sender As Object, e As EventArgs) Handles Cmd_InvertiSelezione.Click
        ck_CodSCuola.Checked = Not ck_CodSCuola.Checked
        ck_NomeScuola.Checked = Not ck_NomeScuola.Checked
        ck_indirizzo.Checked = Not ck_indirizzo.Checked
        ck_Cap.Checked = Not ck_Cap.Checked
        Ck_comune.Checked = Not Ck_comune.Checked
        ck_Provincia.Checked = Not ck_Provincia.Checked
        Ck_Materia.Checked = Not Ck_Materia.Checked
        Ck_Combinazione.Checked = Not Ck_Combinazione.Checked
        ck_CodIsbn.Checked = Not ck_CodIsbn.Checked
        ck_Autore.Checked = Not ck_Autore.Checked
        ck_titolo.Checked = Not ck_titolo.Checked
        CK_EDITORE.Checked = Not CK_EDITORE.Checked
        ck_Prezzo.Checked = Not ck_Prezzo.Checked
        ck_classe.Checked = Not ck_classe.Checked
        ck_sezione.Checked = Not ck_sezione.Checked
        CK_NUMALUNNI.Checked = Not CK_NUMALUNNI.Checked
        ck_consigliato.Checked = Not ck_consigliato.Checked
        CK_NUOVAADOZIONE.Checked = Not CK_NUOVAADOZIONE.Checked
        ck_DaAcquistare.Checked = Not ck_DaAcquistare.Checked
        CK_ANNO.Checked = Not CK_ANNO.Checked
        ck_tipologia.Checked = Not ck_tipologia.Checked
        ck_SubAgente.Checked = Not ck_SubAgente.Checked
    End Sub
#Region "coloro checkbox quando li seleziono "
    ''' <summary>
    ''' Every handler in this region follows one rule: dark green text when ticked, red when not.
    ''' The colour therefore shows at a glance whether the field will be exported.
    ''' </summary>
    Private Sub ck_CodSCuola_CheckedChanged(sender As Object, e As EventArgs) Handles ck_CodSCuola.CheckedChanged
        If ck_CodSCuola.Checked = True Then
            ck_CodSCuola.TextColor = Color.DarkGreen
        Else
            ck_CodSCuola.TextColor = Color.Red
        End If
    End Sub

    Private Sub ck_NomeScuola_CheckedChanged(sender As Object, e As EventArgs) Handles ck_NomeScuola.CheckedChanged
        If ck_NomeScuola.Checked = True Then
            ck_NomeScuola.TextColor = Color.DarkGreen
        Else
            ck_NomeScuola.TextColor = Color.Red
        End If
    End Sub

    Private Sub ck_indirizzo_CheckedChanged(sender As Object, e As EventArgs) Handles ck_indirizzo.CheckedChanged
        If ck_indirizzo.Checked = True Then
            ck_indirizzo.TextColor = Color.DarkGreen
        Else
            ck_indirizzo.TextColor = Color.Red
        End If
    End Sub

    Private Sub ck_Cap_CheckedChanged(sender As Object, e As EventArgs) Handles ck_Cap.CheckedChanged
        If ck_Cap.Checked = True Then
            ck_Cap.TextColor = Color.DarkGreen
        Else
            ck_Cap.TextColor = Color.Red
        End If
    End Sub

    Private Sub Ck_comune_CheckedChanged(sender As Object, e As EventArgs) Handles Ck_comune.CheckedChanged
        If Ck_comune.Checked = True Then
            Ck_comune.TextColor = Color.DarkGreen
        Else
            Ck_comune.TextColor = Color.Red
        End If
    End Sub

    Private Sub ck_Provincia_CheckedChanged(sender As Object, e As EventArgs) Handles ck_Provincia.CheckedChanged
        If ck_Provincia.Checked = True Then
            ck_Provincia.TextColor = Color.DarkGreen
        Else
            ck_Provincia.TextColor = Color.Red
        End If
    End Sub

    Private Sub Ck_Materia_CheckedChanged(sender As Object, e As EventArgs) Handles Ck_Materia.CheckedChanged
        If Ck_Materia.Checked = True Then
            Ck_Materia.TextColor = Color.DarkGreen
        Else
            Ck_Materia.TextColor = Color.Red
        End If
    End Sub
    ''' <summary>
    ''' Same colour rule as the other checkboxes, applied to the combination field.
    ''' </summary>
    Private Sub Ck_Combinazione_CheckedChanged(sender As Object, e As EventArgs) Handles Ck_Combinazione.CheckedChanged
        If Ck_Combinazione.Checked = True Then
            Ck_Combinazione.TextColor = Color.DarkGreen
        Else
            Ck_Combinazione.TextColor = Color.Red
        End If
    End Sub

    Private Sub ck_CodIsbn_CheckedChanged(sender As Object, e As EventArgs) Handles ck_CodIsbn.CheckedChanged
        If ck_CodIsbn.Checked = True Then
            ck_CodIsbn.TextColor = Color.DarkGreen
        Else
            ck_CodIsbn.TextColor = Color.Red
        End If
    End Sub

    Private Sub ck_Autore_CheckedChanged(sender As Object, e As EventArgs) Handles ck_Autore.CheckedChanged
        If ck_Autore.Checked = True Then
            ck_Autore.TextColor = Color.DarkGreen
        Else
            ck_Autore.TextColor = Color.Red
        End If
    End Sub

    Private Sub ck_titolo_CheckedChanged(sender As Object, e As EventArgs) Handles ck_titolo.CheckedChanged
        If ck_titolo.Checked = True Then
            ck_titolo.TextColor = Color.DarkGreen
        Else
            ck_titolo.TextColor = Color.Red
        End If
    End Sub

    Private Sub CK_EDITORE_CheckedChanged(sender As Object, e As EventArgs) Handles CK_EDITORE.CheckedChanged
        If CK_EDITORE.Checked = True Then
            CK_EDITORE.TextColor = Color.DarkGreen
        Else
            CK_EDITORE.TextColor = Color.Red
        End If
    End Sub

    Private Sub ck_Prezzo_CheckedChanged(sender As Object, e As EventArgs) Handles ck_Prezzo.CheckedChanged
        If ck_Prezzo.Checked = True Then
            ck_Prezzo.TextColor = Color.DarkGreen
        Else
            ck_Prezzo.TextColor = Color.Red
        End If
    End Sub

    Private Sub ck_sezione_CheckedChanged(sender As Object, e As EventArgs) Handles ck_sezione.CheckedChanged
        If ck_sezione.Checked = True Then
            ck_sezione.TextColor = Color.DarkGreen
        Else
            ck_sezione.TextColor = Color.Red
        End If
    End Sub

    Private Sub ck_classe_CheckedChanged(sender As Object, e As EventArgs) Handles ck_classe.CheckedChanged
        If ck_classe.Checked = True Then
            ck_classe.TextColor = Color.DarkGreen
        Else
            ck_classe.TextColor = Color.Red
        End If
    End Sub

    Private Sub CK_NUMALUNNI_CheckedChanged(sender As Object, e As EventArgs) Handles CK_NUMALUNNI.CheckedChanged
        If CK_NUMALUNNI.Checked = True Then
            CK_NUMALUNNI.TextColor = Color.DarkGreen
        Else
            CK_NUMALUNNI.TextColor = Color.Red
        End If
    End Sub

    Private Sub ck_consigliato_CheckedChanged(sender As Object, e As EventArgs) Handles ck_consigliato.CheckedChanged
        If ck_consigliato.Checked = True Then
            ck_consigliato.TextColor = Color.DarkGreen
        Else
            ck_consigliato.TextColor = Color.Red
        End If
    End Sub

    Private Sub CK_NUOVAADOZIONE_CheckedChanged(sender As Object, e As EventArgs) Handles CK_NUOVAADOZIONE.CheckedChanged
        If CK_NUOVAADOZIONE.Checked = True Then
            CK_NUOVAADOZIONE.TextColor = Color.DarkGreen
        Else
            CK_NUOVAADOZIONE.TextColor = Color.Red
        End If
    End Sub

    Private Sub ck_DaAcquistare_CheckedChanged(sender As Object, e As EventArgs) Handles ck_DaAcquistare.CheckedChanged
        If ck_DaAcquistare.Checked = True Then
            ck_DaAcquistare.TextColor = Color.DarkGreen
        Else
            ck_DaAcquistare.TextColor = Color.Red
        End If
    End Sub

    Private Sub CK_ANNO_CheckedChanged(sender As Object, e As EventArgs) Handles CK_ANNO.CheckedChanged
        If CK_ANNO.Checked = True Then
            CK_ANNO.TextColor = Color.DarkGreen
        Else
            CK_ANNO.TextColor = Color.Red
        End If
    End Sub

    Private Sub ck_tipologia_CheckedChanged(sender As Object, e As EventArgs) Handles ck_tipologia.CheckedChanged
        If ck_tipologia.Checked = True Then
            ck_tipologia.TextColor = Color.DarkGreen
        Else
            ck_tipologia.TextColor = Color.Red
        End If
    End Sub
    ''' <summary>
    ''' The Subagente column is optional in the data, but its checkbox is always present and
    ''' coloured the same way.
    ''' </summary>
    Private Sub ck_SubAgente_CheckedChanged(sender As Object, e As EventArgs) Handles ck_SubAgente.CheckedChanged
        If ck_SubAgente.Checked = True Then
            ck_SubAgente.TextColor = Color.DarkGreen
        Else
            ck_SubAgente.TextColor = Color.Red
        End If
    End Sub
#End Region
#Region "Bindainggriglia"

    ''' <summary>
    ''' Loads the preview. It fills the grid from the form's table, applies column order and
    ''' visibility from the checkboxes, and writes a summary label. It is called each time the
    ''' preview tab is entered, so changes made on the first tab are picked up.
    ''' </summary>
    Private Sub BindaGriglia()
        ' The full table is bound. Unwanted columns are only hidden by LayOutGriglie, not removed.
        dgvRisultato.FillWithData(DtStampa)
        LayOutGriglie()
        ' The label shows the row count and the text of each ticked checkbox in a fixed order,
        ' each followed by a comma. With only the school code and title ticked, the list reads
        ' "<code text>,<title text>," including the trailing comma.
        LabelX1.Text = "Pronte Per Esportazione " & dgvRisultato.Rows.Count & " Righe" & vbCrLf & "Campi Selezionati :" &
            IIf(ck_CodSCuola.Checked = True, ck_CodSCuola.Text & ",", "") &
            IIf(ck_NomeScuola.Checked = True, ck_NomeScuola.Text & ",", "") &
            IIf(ck_indirizzo.Checked = True, ck_indirizzo.Text & ",", "") &
            IIf(ck_Cap.Checked = True, ck_Cap.Text & ",", "") &
            IIf(Ck_comune.Checked = True, Ck_comune.Text & ",", "") &
            IIf(ck_Provincia.Checked = True, ck_Provincia.Text & ",", "") &
            IIf(Ck_Materia.Checked = True, Ck_Materia.Text & ",", "") &
            IIf(Ck_Combinazione.Checked = True, Ck_Combinazione.Text & ",", "") &
            IIf(ck_CodIsbn.Checked = True, ck_CodIsbn.Text & ",", "") &
            IIf(ck_Autore.Checked = True, ck_Autore.Text & ",", "") &
            IIf(ck_titolo.Checked = True, ck_titolo.Text & ",", "") &
            IIf(CK_EDITORE.Checked = True, CK_EDITORE.Text & ",", "") &
            IIf(ck_Prezzo.Checked = True, ck_Prezzo.Text & ",", "") &
            IIf(ck_classe.Checked = True, ck_classe.Text & ",", "") &
            IIf(ck_sezione.Checked = True, ck_sezione.Text & ",", "") &
            IIf(CK_NUMALUNNI.Checked = True, CK_NUMALUNNI.Text & ",", "") &
            IIf(ck_consigliato.Checked = True, ck_consigliato.Text & ",", "") &
            IIf(CK_NUOVAADOZIONE.Checked = True, CK_NUOVAADOZIONE.Text & ",", "") &
            IIf(ck_DaAcquistare.Checked = True, ck_DaAcquistare.Text & ",", "") &
            IIf(CK_ANNO.Checked = True, CK_ANNO.Text & ",", "") &
            IIf(ck_tipologia.Checked = True, ck_tipologia.Text & ",", "") &
            IIf(ck_SubAgente.Checked = True, ck_SubAgente.Text & ",", "")
        ' With no rows there is nothing to write, so export is disabled here too.
        If dgvRisultato.Rows.Count = 0 Then cmdEsportaElenco.Enabled = False
        ' Closes the wait form only if one is showing, so the method also works when no wait form
        ' was opened before it.
        If WaitManager.IsSplashFormVisible Then WaitManager.CloseWaitForm()
    End Sub

#End Region



    ''' <summary>
    ''' Writes the checked fields to a semicolon-separated file, then closes the form. The first
    ''' removals work on a copy of DtStampa, so the export can be run again on the same form.
    ''' </summary>
    Private Sub cmdEsportaElenco_Click(sender As Object, e As EventArgs) Handles cmdEsportaElenco.Click
        ' The dialog's result is not checked. The only thing that stops the export is a FileName
        ' that is empty or all blanks.
        OpenFileDialogCsv.ShowDialog()
        Dim filename As String = OpenFileDialogCsv.FileName
        ' Trim means a name made only of spaces counts as empty and aborts with an error message.
        If filename.Trim.Length = 0 Then
            MessageBox.Show("Attenzione !!!! " & vbCrLf & "Non si è immesso il nome del file da salvare " & vbCrLf & "Operazione non conclusa ", "Csv : Export", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return
        Else
            ' The removals below work on a copy, so the form's table keeps all its columns.
            Dim DtStampa As DataTable = Me.DtStampa.Copy
            ' DataColumnCollection.Remove throws ArgumentException when the name is missing, so
            ' the incoming table must contain each column removed here.
            DtStampa.Columns.Remove("idAdozioni")

            'potrebbe crearmi problemi quando devo collegarmi nuovamente all'agente e recuperare il cod della scuola quindi lo lascio e lo rimuovo all'ultimo
            DtStampa.Columns.Remove("idprovincia")
            ' These technical columns are also hidden in the preview by LayOutGriglie. The
            ' projection below keeps only the named columns in any case.
            DtStampa.Columns.Remove("idcomune")
            DtStampa.Columns.Remove("idregione")
            DtStampa.Columns.Remove("CodtipoSC")
            DtStampa.Columns.Remove("CodSperimentazione")
            DtStampa.Columns.Remove("CodSpecializzazione")
            DtStampa.Columns.Remove("CodEd")
            DtStampa.Columns.Remove("novita")
            DtStampa.Columns.Remove("VersioneProgramma")
            DtStampa.Columns.Remove("ProvinciaSelezionata")
            DtStampa.Columns.Remove("AnnoScolastico")
            DtStampa.Columns.Remove("TIPOISTITUTO")
            DtStampa.Columns.Remove("DESCTIPOSCUOLA")
            ' The view covers all rows of the trimmed copy, with no filter or sort.
            Dim dv As DataView = New DataView(DtStampa)
            Dim dataColumnNames As DataColumnCollection = DtStampa.Columns
            Dim arr2() As String
            ' Subagente is optional. When present, the projection has 22 columns. Otherwise it has
            ' 21, and every later Subagente step is skipped.
            If dataColumnNames.Contains("Subagente") Then
                arr2 = New String() {"codscuola", "NomeScuola", "Indirizzo", "Cap", "Comune", "Provincia", "combinazione", "materia", "ISBN", "AUTORE", "titolo" _
                                     , "EDITORE", "EURO", "CLASSE", "sezione", "NumAlunni", "consigliato",
                                     "nuova",
                                     "Acquistare",
                                     "annoAdo",
                                     "tipologia", "Subagente"}

            Else
                arr2 = New String() {"codscuola", "NomeScuola", "Indirizzo", "Cap", "Comune", "Provincia", "combinazione", "materia", "ISBN", "AUTORE", "titolo" _
                                     , "EDITORE", "EURO", "CLASSE", "sezione", "NumAlunni", "consigliato",
                                    "nuova",
                                    "Acquistare",
                                    "annoAdo",
                                    "tipologia"}
            End If
            ' ToTable(False, …) keeps every row, duplicates included, and builds a new table with
            ' only the listed columns, in the order listed. That order matches the order
            ' LayOutGriglie gives the preview. It throws if any listed name is absent from the
            ' source.
            Dim dtstamp1 As DataTable = dv.ToTable(False, arr2)

            ' Drops each unticked field, so the file holds exactly the columns ticked on the first
            ' tab. For example, with only ISBN and title ticked, two columns remain.
            If ck_CodSCuola.Checked <> True Then dtstamp1.Columns.Remove("codscuola")
            If ck_sezione.Checked <> True Then dtstamp1.Columns.Remove("sezione")
            If ck_classe.Checked <> True Then dtstamp1.Columns.Remove("classe")
            If ck_CodIsbn.Checked <> True Then dtstamp1.Columns.Remove("ISBN")
            ' Column lookups in DataColumnCollection fall back to case-insensitive matching. That
            ' is why "annoado" here finds the "annoAdo" column, and "Titolo" and "CONSIGLIATO"
            ' below likewise find their columns.
            If CK_ANNO.Checked <> True Then dtstamp1.Columns.Remove("annoado")
            If CK_NUMALUNNI.Checked <> True Then dtstamp1.Columns.Remove("NumAlunni")
            If Ck_Combinazione.Checked <> True Then dtstamp1.Columns.Remove("combinazione")
            If Ck_Materia.Checked <> True Then dtstamp1.Columns.Remove("materia")

            If ck_Provincia.Checked <> True Then dtstamp1.Columns.Remove("Provincia")
            If Ck_comune.Checked <> True Then dtstamp1.Columns.Remove("Comune")
            If ck_Cap.Checked <> True Then dtstamp1.Columns.Remove("Cap")
            If ck_indirizzo.Checked <> True Then dtstamp1.Columns.Remove("indirizzo")
            If ck_titolo.Checked <> True Then dtstamp1.Columns.Remove("Titolo")
            If ck_Autore.Checked <> True Then dtstamp1.Columns.Remove("AUTORE")
            If CK_EDITORE.Checked <> True Then dtstamp1.Columns.Remove("EDITORE")
            If ck_NomeScuola.Checked <> True Then dtstamp1.Columns.Remove("NomeScuola")
            If ck_Prezzo.Checked <> True Then dtstamp1.Columns.Remove("EURO")
            If ck_consigliato.Checked <> True Then dtstamp1.Columns.Remove("CONSIGLIATO")
            If CK_NUOVAADOZIONE.Checked <> True Then dtstamp1.Columns.Remove("NUOVA")
            If ck_DaAcquistare.Checked <> True Then dtstamp1.Columns.Remove("Acquistare")
            If ck_tipologia.Checked <> True Then dtstamp1.Columns.Remove("tipologia")
            ' Checks the copy's columns, not dtstamp1, so the test agrees with the arr2 choice
            ' made earlier.
            If dataColumnNames.Contains("Subagente") Then
                If ck_SubAgente.Checked <> True Then dtstamp1.Columns.Remove("Subagente")
            End If
            ' Sets a caption only on columns that survived the removals above, because the same
            ' checkbox decides both. A caption is never set on a removed column. ColumnName is
            ' left unchanged.
            If ck_CodSCuola.Checked = True Then dtstamp1.Columns("codscuola").Caption = "CodScuola"
            If ck_sezione.Checked = True Then dtstamp1.Columns("sezione").Caption = "Sezione"
            If ck_classe.Checked = True Then dtstamp1.Columns("classe").Caption = "Classe"
            If ck_CodIsbn.Checked = True Then dtstamp1.Columns("ISBN").Caption = "CodISBN"
            If CK_ANNO.Checked = True Then dtstamp1.Columns("annoado").Caption = "AnnoAdo"
            If CK_NUMALUNNI.Checked = True Then dtstamp1.Columns("NumAlunni").Caption = "Alunni"
            If Ck_Combinazione.Checked = True Then dtstamp1.Columns("combinazione").Caption = "Descrizione"
            If Ck_Materia.Checked = True Then dtstamp1.Columns("materia").Caption = "Materia"
            If ck_Provincia.Checked = True Then dtstamp1.Columns("Provincia").Caption = "Provincia"
            If Ck_comune.Checked = True Then dtstamp1.Columns("Comune").Caption = "Comune"
            If ck_Cap.Checked = True Then dtstamp1.Columns("Cap").Caption = "Cap"
            If ck_indirizzo.Checked = True Then dtstamp1.Columns("indirizzo").Caption = "Indirizzo"
            If ck_titolo.Checked = True Then dtstamp1.Columns("Titolo").Caption = "DEPAR"
            If ck_Autore.Checked = True Then dtstamp1.Columns("AUTORE").Caption = "Autore"
            If CK_EDITORE.Checked = True Then dtstamp1.Columns("EDITORE").Caption = "Editore"
            If ck_NomeScuola.Checked = True Then dtstamp1.Columns("NomeScuola").Caption = "NomeScuola"
            If ck_Prezzo.Checked = True Then dtstamp1.Columns("EURO").Caption = "EURO"
            If ck_consigliato.Checked = True Then dtstamp1.Columns("CONSIGLIATO").Caption = "Consigliato"
            If CK_NUOVAADOZIONE.Checked = True Then dtstamp1.Columns("NUOVA").Caption = "NuovaAdozione"
            If ck_DaAcquistare.Checked = True Then dtstamp1.Columns("Acquistare").Caption = "DaAcquistare"
            If ck_tipologia.Checked = True Then dtstamp1.Columns("Tipologia").Caption = "Tipoligia"
            If dataColumnNames.Contains("Subagente") Then
                If ck_SubAgente.Checked = True Then dtstamp1.Columns("Subagente").Caption = "Sub Agente"
            End If
            ' The Using block flushes and closes the file even if the writer throws.
            ' StreamWriter(path) overwrites any existing file of that name.
            Using sw = New StreamWriter(filename)
                ' Writes dtstamp1 with ";" as the field separator.
                FileUtility.CSVWriter.WriteDataTable(dtstamp1, sw, ";", True)
            End Using

            Dim Risp As Integer = MessageBox.Show("Operazione Terminata Con successo. Si Desidera aprira la cartella di Esportazione?", "OK", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            ' 6 is the value of DialogResult.Yes, so the folder is opened only on a Yes answer.
            If Risp = 6 Then
                Try
                    ' Opens Explorer on the file's folder. Any exception is swallowed, so failing
                    ' to open the folder does not affect the file already written.
                    System.Diagnostics.Process.Start("explorer.exe", Path.GetDirectoryName(filename))
                Catch Exc As Exception
                End Try
            End If
            ' The form closes after every completed export. The form's DtStampa keeps its
            ' columns, since the removals work on a copy.
            Me.Close()
            Me.Dispose()
        End If

    End Sub

    ''' <summary>
    ''' Prepares the preview grid in three passes. It hides technical columns, places the data
    ''' columns in the same order as the export projection, and then shows each data column only
    ''' when its checkbox is ticked.
    ''' </summary>
    Private Sub LayOutGriglie()
        With dgvRisultato
            '----------------------------------------------------------------------------
            'Nascondo le colonne che non interessano
            '----------------------------------------------------------------------------
            For i = 0 To .Cols.Count - 1
                ' Keys are upper-cased before matching, so the case used in the data does not
                ' matter. IDSUBAGENTE is hidden here even though the export never lists it.
                Select Case .Cols(i).Key.ToString.ToUpper
                    Case "IDADOZIONI", "IDPROVINCIA", "IDCOMUNE", "IDREGIONE",
                            "CODTIPOSC", "CODSPERIMENTAZIONE", "CODSPECIALIZZAZIONE",
                              "CODED", "NOVITA", "VERSIONEPROGRAMMA", "PROVINCIASELEZIONATA", "ANNOSCOLASTICO",
                           "IDSUBAGENTE",
                            "TIPOISTITUTO"
                        dgvRisultato.Cols(i).Visible = False

                    ' Handled separately but hidden just the same.
                    Case "DESCTIPOSCUOLA"
                        dgvRisultato.Cols(i).Visible = False
                End Select
            Next

            '----------------------------------------------------------------------------
            dgvRisultato.Cols("codscuola").Move(0)
            ' Moves run in rising target order. Each Move(n) only shifts columns at index n or
            ' above, so positions 0 to n-1, already placed, stay put.
            dgvRisultato.Cols("NomeScuola").Move(1)
            dgvRisultato.Cols("Indirizzo").Move(2)
            dgvRisultato.Cols("Cap").Move(3)
            dgvRisultato.Cols("Comune").Move(4)
            dgvRisultato.Cols("Provincia").Move(5)
            dgvRisultato.Cols("combinazione").Move(6)
            dgvRisultato.Cols("materia").Move(7)
            dgvRisultato.Cols("ISBN").Move(8)
            dgvRisultato.Cols("AUTORE").Move(9)
            dgvRisultato.Cols("titolo").Move(10)
            dgvRisultato.Cols("EDITORE").Move(11)
            dgvRisultato.Cols("EURO").Move(12)
            dgvRisultato.Cols("CLASSE").Move(13)
            dgvRisultato.Cols("sezione").Move(14)
            dgvRisultato.Cols("NumAlunni").Move(15)

            dgvRisultato.Cols("consigliato").Move(16)
            dgvRisultato.Cols("nuova").Move(17)
            dgvRisultato.Cols("Acquistare").Move(18)
            dgvRisultato.Cols("annoAdo").Move(19)
            dgvRisultato.Cols("tipologia").Move(20)
            ' Checked with KeyExists because Subagente may be missing. The other keys are used
            ' directly and so must exist in the data.
            If dgvRisultato.Cols.KeyExists("Subagente") Then
                dgvRisultato.Cols("Subagente").Move(21)

            End If

            '--------------------------------------------------
            dgvRisultato.Cols("codscuola").Visible = ck_CodSCuola.Checked
            ' Visibility follows the checkboxes as they are when this method runs. The grid shows
            ' the same fields the export will write.
            dgvRisultato.Cols("sezione").Visible = ck_sezione.Checked
            dgvRisultato.Cols("classe").Visible = ck_classe.Checked

            dgvRisultato.Cols("ISBN").Visible = ck_CodIsbn.Checked
            dgvRisultato.Cols("NumAlunni").Visible = CK_NUMALUNNI.Checked
            dgvRisultato.Cols("combinazione").Visible = Ck_Combinazione.Checked
            dgvRisultato.Cols("materia").Visible = Ck_Materia.Checked
            dgvRisultato.Cols("Provincia").Visible = ck_Provincia.Checked
            dgvRisultato.Cols("Comune").Visible = Ck_comune.Checked
            dgvRisultato.Cols("Cap").Visible = ck_Cap.Checked
            dgvRisultato.Cols("Indirizzo").Visible = ck_indirizzo.Checked
            dgvRisultato.Cols("titolo").Visible = ck_titolo.Checked
            dgvRisultato.Cols("AUTORE").Visible = ck_Autore.Checked
            dgvRisultato.Cols("EDITORE").Visible = CK_EDITORE.Checked
            dgvRisultato.Cols("NomeScuola").Visible = ck_NomeScuola.Checked
            dgvRisultato.Cols("EURO").Visible = ck_Prezzo.Checked
            dgvRisultato.Cols("Nuova").Visible = CK_NUOVAADOZIONE.Checked
            dgvRisultato.Cols("consigliato").Visible = ck_consigliato.Checked
            dgvRisultato.Cols("Acquistare").Visible = ck_DaAcquistare.Checked
            dgvRisultato.Cols("tipologia").Visible = ck_tipologia.Checked
            dgvRisultato.Cols("annoAdo").Visible = CK_ANNO.Checked 'dalla versione 100

            ' The optional Subagente column gets the same existence check here as in its Move
            ' above.
            If dgvRisultato.Cols.KeyExists("Subagente") Then
                dgvRisultato.Cols("Subagente").Visible = ck_SubAgente.Checked 'dalla versione 100

            End If
        End With
    End Sub

#End Region
End Class
