' Shows a dialog to insert or edit one article category, with the operation type and category code
' fixed by the constructor. In edit mode the Shown handler loads the record through
' DIZ_CATEGORIE_ART, locks the code field and, for records flagged Admin, also locks the
' description. The toolbar's Save command runs Inserimento or Modifica, and both first pass
' through ControllaValidita. Exit closes without saving. Every data call clears
' Errori._GenericError first and treats any non-blank text left in it as a failure, which it shows
' in a message box.
Option Compare Text
Imports CALRIRIA.DATABASE.Mapping.DATI.DIZ
Imports CALRIRIA.COSTANTI.Interfacce

Public Class FRM_MAG_CATEGORIA_ART

    ''' <summary>
    ''' Outcome flag set True only after Save succeeds and False on Exit; it stays False if the form
    ''' is closed any other way.
    ''' </summary>
    Public _Esito As Boolean = False
    ''' <summary>
    ''' Fixed at construction, this value decides the caption, what Shown does, which save routine
    ''' runs and whether the duplicate-code check is made.
    ''' </summary>
    Private _TipoOperazione As COSTANTI.Form.StatoDelForm.Modalita.TipoOperazione

    ''' <summary>
    ''' Used only in edit mode to load the record; in insert mode the code comes from txtCodice
    ''' instead.
    ''' </summary>
    Private _Codice As String

    Public Sub New(ByVal iCodice As String, ByVal iTipoOperazione As COSTANTI.Form.StatoDelForm.Modalita.TipoOperazione)
        ' L'istanziazione delle componenti del form devono essere effettuate prima di qualsiasi istruzione.
        InitializeComponent()
        ' Tipo di Operazione da Effettuare all'Atto della Chiusura del Form.
        _TipoOperazione = iTipoOperazione
        ' Codice della Categoria da Trattare.
        _Codice = iCodice
        ' Modifico le Label con l'Operazione da Effettuare.
        Select Case _TipoOperazione
            ' Any other operation value leaves Labelinfo with its designer text.
            Case CALRIRIA.COSTANTI.Form.StatoDelForm.Modalita.TipoOperazione.Inserimento
                Me.Labelinfo.Text = " INSERIMENTO CATEGORIA ARTICOLO"
            Case CALRIRIA.COSTANTI.Form.StatoDelForm.Modalita.TipoOperazione.Modifica
                Me.Labelinfo.Text = " MODIFICA CATEGORIA ARTICOLO"
        End Select
    End Sub
    Private Sub FRM_MAG_CATEGORIA_ART_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub
    ''' <summary>
    ''' The real start-up work is done here rather than in the empty Load handler; in edit mode a
    ''' failed lookup shows the error and closes the form before any field is filled.
    ''' </summary>
    Private Sub FRM_MAG_CATEGORIA_ART_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Select Case _TipoOperazione
            Case CALRIRIA.COSTANTI.Form.StatoDelForm.Modalita.TipoOperazione.Inserimento
                ' Focus de Codice.
                Me.txtCodice.Focus()
            Case CALRIRIA.COSTANTI.Form.StatoDelForm.Modalita.TipoOperazione.Modifica
                ' Inserimento dei Dati nei Campi.
                Errori._GenericError = ""
                ' The constructor loads the record by code, and failure is detected only by
                ' checking the error string afterwards.
                Dim qDIZ_CATEGORIE_ART As New DIZ_CATEGORIE_ART(_Codice, Errori._GenericError)
                If Errori._GenericError.Trim.Length > 0 Then
                    MessageBox.Show(Errori._GenericError, "Errore", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Me.Close()
                    Exit Sub
                End If
                Me.txtCodice.Text = qDIZ_CATEGORIE_ART.Codice
                Me.TxtDescrizione.Text = qDIZ_CATEGORIE_ART.Descrizione
                ' Non Modificabile.
                Me.txtCodice.Enabled = False
                ' Per Usoi Interno
                If qDIZ_CATEGORIE_ART.Admin Then
                    ' Admin records get an internal-use label and a locked description, so Save
                    ' can only write back the description that was loaded.
                    Me.LABEL_PER_USOINTERNO.Visible = True
                    Me.TxtDescrizione.Enabled = False
                End If
                ' Focus della Descrizione.
                Me.TxtDescrizione.Focus()
        End Select
    End Sub

    '*************************************************************************************** SEZIONE TOOL BAR
    Private Sub utoolBar_RequestCommand(ByVal sender As Object, ByVal sCommand As COSTANTI.Interfacce.ToolBar.Eventi, ByVal e As System.EventArgs) Handles utoolBar.RequestCommand
        ' Commands other than Esci and Salva are ignored.
        Select Case sCommand
            Case CALRIRIA.COSTANTI.Interfacce.ToolBar.Eventi.Esci
                _Esito = False
                Me.Close()
                Me.Dispose()
            Case CALRIRIA.COSTANTI.Interfacce.ToolBar.Eventi.Salva
                ' A seconda del tipo di Operazione Effettuo Salva l'Inserimento.
                Select Case Me._TipoOperazione
                    Case CALRIRIA.COSTANTI.Form.StatoDelForm.Modalita.TipoOperazione.Inserimento
                        ' On failure the form stays open with _Esito still False, so the user can
                        ' correct the data and save again.
                        If Not Inserimento() Then Exit Sub
                    Case CALRIRIA.COSTANTI.Form.StatoDelForm.Modalita.TipoOperazione.Modifica
                        If Modifica() = False Then Exit Sub
                End Select
                ' Esco dal Programma.
                _Esito = True
                Me.Dispose()
                Me.Close()
        End Select
    End Sub

    '************************************************************************* SEZIONE INSERIMENTO DATI CATEGORIA
    Private Function Inserimento() As Boolean
        ' Controllo la Validità dei Dati.
        If Not ControllaValidita() Then Return False
        ' Procedo Alla Creazione della Categoria.
        Dim qDIZ_CATEGORIE_ART As New DIZ_CATEGORIE_ART()
        qDIZ_CATEGORIE_ART.Codice = Me.txtCodice.Text
        qDIZ_CATEGORIE_ART.Descrizione = Me.TxtDescrizione.Text
        ' New categories are never flagged Admin from this form.
        qDIZ_CATEGORIE_ART.Admin = False
        Errori._GenericError = ""
        ' The result of _Inserisci becomes the return value, but a non-blank error string
        ' overrides it with False.
        Inserimento = qDIZ_CATEGORIE_ART._Inserisci(qDIZ_CATEGORIE_ART, Errori._GenericError)
        If Errori._GenericError.Trim.Length > 0 Then
            MessageBox.Show(Errori._GenericError, "Errore", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False
        End If
        ' Ritorno il Risultato della Creazione.
        Return Inserimento
    End Function

    '****************************************************************************** SEZIONE MODIFICA DATI CATEGORIA
    Private Function Modifica() 
        ' Controllo la Validità dei Dati.
        If Not ControllaValidita() Then Return False
        ' Procedo Alla Modifica dei Dati della Categoria.
        Errori._GenericError = ""
        ' The record is reloaded by the code in the locked txtCodice, so only the description
        ' changes and Admin keeps its stored value.
        Dim qDIZ_CATEGORIE_ART As New DIZ_CATEGORIE_ART(txtCodice.Text, Errori._GenericError)
        If Errori._GenericError.Trim.Length > 0 Then
            MessageBox.Show(Errori._GenericError, "Errore", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False
        End If
        qDIZ_CATEGORIE_ART.Descrizione = TxtDescrizione.Text
        Errori._GenericError = ""
        ' As in Inserimento, a non-blank error string overrides whatever _Modifica returned.
        Modifica = qDIZ_CATEGORIE_ART._Modifica(qDIZ_CATEGORIE_ART, Errori._GenericError)
        If Errori._GenericError.Trim.Length > 0 Then
            MessageBox.Show(Errori._GenericError, "Errore", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False
        End If
        Return Modifica
    End Function

    ''' <summary>
    ''' Shows a message and returns False at the first rule that fails: a blank code, then a blank
    ''' description (text of only spaces counts as blank), then, for inserts only, a lookup error or
    ''' an existing record with the same code.
    ''' </summary>
    Private Function ControllaValidita() As Boolean
        ' ************************************************************************  Controllo sul Codice della Categoria.
        If txtCodice.Text.Trim.Length = 0 Then
            MessageBox.Show("Il Codice è un dato obbligario", "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False
        End If
        ' ************************************************************************  Controllo sulla Descrizione.
        If Me.TxtDescrizione.Text.Trim.Length = 0 Then
            MessageBox.Show("La Descrizione è un dato obbligario", "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False
        End If
        ' ************************************************************************  Controllo sul Codice della Categoria.
        Select Case _TipoOperazione
            Case CALRIRIA.COSTANTI.Form.StatoDelForm.Modalita.TipoOperazione.Inserimento
                Dim TxtDIZ_CATEGORIE_ART As New DIZ_CATEGORIE_ART
                TxtDIZ_CATEGORIE_ART.Codice = txtCodice.Text
                Errori._GenericError = ""
                ' A query object that carries only the code is passed to _GetRecord; if any row
                ' comes back, the code is already taken and the insert is refused.
                Dim qDIZ_CATEGORIE_ART As DataTable = TxtDIZ_CATEGORIE_ART._GetRecord(TxtDIZ_CATEGORIE_ART, Errori._GenericError)
                If Errori._GenericError.Trim.Length > 0 Then
                    MessageBox.Show(Errori._GenericError, "ERRORE", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Return False
                Else
                    If qDIZ_CATEGORIE_ART.Rows.Count > 0 Then
                        MessageBox.Show("Il Codice Categoria è gia presente in Archivio", "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        Return False
                    End If
                End If
            ' Edits need no uniqueness check because the code field is locked and the record was
            ' loaded by that code.
            Case CALRIRIA.COSTANTI.Form.StatoDelForm.Modalita.TipoOperazione.Modifica
                ' ************************************************************************  Controllo sul Codice della Categoria.
        End Select
        ' Torno Espito Positivo.
        Return True
    End Function
    
End Class
