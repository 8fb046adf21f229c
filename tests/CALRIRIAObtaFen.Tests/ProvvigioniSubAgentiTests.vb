Imports System.Reflection

''' <summary>
''' The sub-agents' commission print (Frm_Stampe_Provvigioni_SubAgenti), the
''' form opened directly behind the licence check, against the SQL Server stand-in. Database: provvigioni_subagenti.
''' </summary>
Public Class ProvvigioniSubAgentiTests
    Const Anno As Integer = 2034
    Const IdAgente As Integer = 1301

    ''' <summary>
    ''' A sub-agent's print for his lower secondary (MM) school: his rules exclude publishers 12 and 2
    ''' (12 read first), so the adoption of publisher 2 is left out; his subject rule (azione 2) on the
    ''' MATEMATICA adoption gives 20 pupils by the 18.50 book by 2 = 740, and 740 again without tax relief.
    ''' </summary>
    <Fact>
    Public Sub ProvvigioniSubAgenti_Medie_EditoriEsclusiERegolaApplicataUnaVolta()
        Const Db As String = "provvigioni_subagenti"
        Prepara(Db, Anno, IdAgente, "RM")
        Esegui(Db, "INSERT INTO Regioni (IDRegione, Regione) VALUES (12, 'Lazio')")
        Esegui(Db, "INSERT INTO Province (IDProvincia, IDRegione, Provincia, NomeProvincia) VALUES (58, 12, 'RM', 'Roma')")
        Esegui(Db, "INSERT INTO Comuni (IDComune, IDProvincia, Comune, CAP) VALUES (5801, 58, 'Roma', '00100')")
        Esegui(Db, "INSERT INTO Scuole (CodScuola, CodSede, NomeScuola, Indirizzo, IdComune, IdProvincia, TipoIstituto) VALUES ('RMMM000011', 'RMMM000011', 'Scuola Verdi', 'Via Roma 1', 5801, 58, 'MM')")
        Esegui(Db, "INSERT INTO MappaScuola (CodScuola, TipoScuola, Sezione, Classe, Alunni) VALUES ('RMMM000011', 'MM', 'A', '1', 20)")
        Esegui(Db, "INSERT INTO AnagraficaSubAgente (Id, Cognome, Nome, isDeleted) VALUES (@id, 'Rossi', 'Mario', 0)", "@id", IdAgente)
        Esegui(Db, "INSERT INTO ZonaAgenti (CodMeccanografico, IdSubAgente, CodEditore) VALUES ('RMMM000011', @id, 0)", "@id", IdAgente)
        Esegui(Db, "INSERT INTO Editori (CODED, SIGLA, EDITORE) VALUES (1201, 'EP', 'Editore Prova'), (2, 'ED', 'Editore Due')")
        Esegui(Db, "INSERT INTO Libri (CDPAR, AUTORE, DEPAR, CODED, EURO, CodISBN) VALUES (1, 'Bianchi', 'Algebra Uno', 1201, 18.5, '9788800001201'), (2, 'Neri', 'Letture Uno', 2, 10, '9788800000021')")
        Esegui(Db, "INSERT INTO TipiScuola (CodTipoSc, DescTipoScuola) VALUES ('MM', 'Secondaria di primo grado')")
        Esegui(Db, "INSERT INTO AgenzieProvince (IdAgenzia, IdProvincia, ScuoleSU, ScuoleMM, ScuoleEE, CodEd) VALUES (@id, 58, 0, 1, 0, 1201), (@id, 58, 0, 1, 0, 2)", "@id", IdAgente)
        Esegui(Db, "INSERT INTO Adozioni (CodTipoScuola, CodScuola, Classe, Sezione, CodISBN, CodEditore, Disciplina, AnnoAdo) VALUES " &
               "('MM', 'RMMM000011', '1', 'A', '9788800001201', 1201, 'MATEMATICA', @anno), ('MM', 'RMMM000011', '1', 'A', '9788800000021', 2, 'ITALIANO', @anno)", "@anno", Anno)
        ' His rates and options are repeated on every rule row, as the commission panel saves them.
        Esegui(Db, "INSERT INTO Parametri_Provvigioni (IdAgente, TipoFiltro, Prog, Scelta, Classe, Azione, Abbattimento, Possesso, ProvvigioneEE, ProvvigioneMM, ProvvigioneSU, Defiscalizzazione, Trattenuta, TipoTrattenuta) VALUES " &
               "(@id, 'E', 1, '12', '', 1, 0, 0, 10, 10, 10, 0, 0, 0), (@id, 'E', 2, '2', '', 1, 0, 0, 10, 10, 10, 0, 0, 0), (@id, 'D', 3, 'MATEMATICA', '', 2, 0, 0, 10, 10, 10, 0, 0, 0)", "@id", IdAgente)
        ' What the splash loads after the login and the print reads.
        CALRIRIA.CARICAMENTODATI.AgenzieProvince.CaricaAgenziaProvinceCompleto()
        CALRIRIA.CARICAMENTODATI.MappaScuole.CaricaMappaScuola()
        CALRIRIA.CARICAMENTODATI.Adozioni.CaricaAdozioniStampesStatistiche()
        Dim stampa As DataTable = Nothing
        FinestreAnagrafiche.Quando("FrmAntePrimaStampe", Sub(f) stampa = CType(f.GetType().GetField("_DataTableOut", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(f), DataView).ToTable())
        FinestreAnagrafiche.Esegui(Sub()
                                       Using f As New CALRIRIA.ObtaFen.Frm_Stampe_Provvigioni_SubAgenti(CStr(IdAgente), "Rossi Mario")
                                           f.Show()
                                           Attendi()
                                           DirectCast(Controllo(f, "CmdStampElenco"), Button).PerformClick()
                                       End Using
                                   End Sub)
        Assert.Empty(FinestreAnagrafiche.Messaggi)
        Assert.Equal({"1201 740 740"}, stampa.AsEnumerable().Select(Function(r) r("CODED").ToString() & " " & r("ValoreMM").ToString() & " " & r("ValoreDefiscalizzatoMM").ToString()).ToArray())
    End Sub
End Class
