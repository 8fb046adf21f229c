Namespace Global.CALRIRIA.COSTANTI.Form

    ''' <summary>
    ''' The state a data form is opened in. The callers name a new record Inserimento,
    ''' NuovoInserimento, NUOVO or AGGIUNGI and an existing one Modifica or Aggiornamento; the forms
    ''' test one name of each, so the names of one state share its value.
    ''' </summary>
    Public Class StatoDelForm
        Public Class Modalita
            Public Enum TipoOperazione
                Inserimento = 0
                NuovoInserimento = Inserimento
                NUOVO = Inserimento
                AGGIUNGI = Inserimento
                Modifica = 1
                Aggiornamento = Modifica
            End Enum
        End Class
    End Class

End Namespace
