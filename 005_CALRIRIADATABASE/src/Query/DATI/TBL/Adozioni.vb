Imports CALRIRIA.DATABASE.Mapping.DATI.TBL
Imports CALRIRIA.DATABASE.Query.Application

Namespace Query.DATI.TBL
    ''' <summary>
    ''' Holds the SQL for the Adozioni table. The read methods build a SELECT string, pass it to
    ''' Dbbind.PopolaDATI and return the DataTable it gives back. The write methods each open their
    ''' own SqlConnection, run one non-query and close it. GetElencoLibriAdozioniStatistiche reports
    ''' errors through the iErrore field; the other methods use a ByRef string.
    ''' </summary>
    Public Class Adozioni

        ''' <summary>
        ''' Error text from the last GetElencoLibriAdozioniStatistiche call. It is cleared only
        ''' inside that method's Try, so it keeps its old value until that method runs again, and it
        ''' is shared by every call made on the same instance.
        ''' </summary>
        Public iErrore As String = ""

        ''' <summary>
        ''' Restituisce Elenco ADOZIONI - Riservata Produzione VR
        ''' </summary>
        Public Function GetElencoLibriAdozioniStatistiche(ByVal iClasse As TBL_ADOZIONI, ByVal iSubQuery As String, ByVal iOrderBy As String) As DataTable

            ' Selezionato groups CodTipoSc into EE ('EE' or '1E'), MM ('MM' or '1M') or SU
            ' (anything else). It appends '_' and the one-character casts of SCUOLESU, SCUOLEMM
            ' and SCUOLEEE, and yields 1 only when the digit for the row's own group is 1: SU
            ' needs the first, MM the second, EE the third. Example: CodTipoSc '1M' with flags
            ' 0,1,0 gives 'MM_010', so 1; the same flags with 'EE' give 'EE_010', so 0. The
            ' closing WHERE keeps only publishers that agenzieProvince links to the school's
            ' province.
            Dim sqlstr As String = "SELECT  distinct top 601100 " & vbCrLf & _
                  "        convert(varchar(10), Editori.CODED) + Adozioni.CodScuola CodicexZonario," &
                  "Adozioni.CLASSE, Adozioni.SEZIONE,  " & vbCrLf & _
                  "        ISNULL(Annoado,0) ANNOADO, Adozioni.Combinazione,  " & vbCrLf & _
                  "        Adozioni.CodSperimentazione,Adozioni.CodSpecializzazione, Disciplina MATERIA,Adozioni.CodISBN ISBN, " & vbCrLf & _
                  "        Libri.AUTORE,Editori.CODED,Editori.EDITORE,libri.DEPAR TITOLO,Libri.NOVITA,Libri.EURO, " & vbCrLf & _
                  "        Adozioni.CONSIGLIATO,adozioni.DaAcquistare ACQUISTARE,Adozioni.NuovaAdozione NUOVA, " & vbCrLf & _
                  "        Adozioni.CodScuola, Adozioni.Tipologia,TipiScuola.CodTipoSc,TipiScuola.DescTipoScuola," & vbCrLf & _
                  "        Scuole.idComune,Scuole.IdProvincia,Scuole.idRegione, " & vbCrLf & _
                  "        Scuole.NomeScuola, Comuni.Comune, Province.Provincia," & vbCrLf & _
                  "        case   " & vbCrLf & _
                  vbTab & vbTab & " when ((CASE  " & vbCrLf & _
                  vbTab & vbTab & vbTab & vbTab & "when CodTipoSc IN ('EE','1E') then 'EE' " & vbCrLf & _
                  vbTab & vbTab & vbTab & vbTab & "WHEN CodTipoSc IN ('MM','1M') then 'MM' " & vbCrLf & _
                  vbTab & vbTab & vbTab & vbTab & "ELSE  'SU' " & vbCrLf & _
                  vbTab & vbTab & vbTab & vbTab & "END  + '_' + CAST(SCUOLESU  AS CHAR(1)) + CAST(SCUOLEMM  AS CHAR(1)) + CAST(SCUOLEEE  AS CHAR(1))  ))  IN ('EE_001','EE_101','EE_111','EE_011') THEN 1 " & vbCrLf & _
                  " " & vbCrLf & _
                  vbTab & vbTab & " when ((CASE " & vbCrLf & _
                  vbTab & vbTab & vbTab & vbTab & "when CodTipoSc IN ('EE','1E') then 'EE'" & vbCrLf & _
                  vbTab & vbTab & vbTab & vbTab & "WHEN CodTipoSc IN ('MM','1M') then 'MM'" & vbCrLf & _
                  vbTab & vbTab & vbTab & vbTab & "ELSE  'SU'" & vbCrLf & _
                  vbTab & vbTab & vbTab & vbTab & "END  + '_' + CAST(SCUOLESU  AS CHAR(1)) + CAST(SCUOLEMM  AS CHAR(1)) + CAST(SCUOLEEE  AS CHAR(1))  )  )  IN ('MM_010','MM_110','MM_111','MM_011') THEN 1" & vbCrLf & _
                  vbTab & vbTab & " when ((CASE " & vbCrLf & _
                  vbTab & vbTab & vbTab & vbTab & "when CodTipoSc IN ('EE','1E') then 'EE'" & vbCrLf & _
                  vbTab & vbTab & vbTab & vbTab & "WHEN CodTipoSc IN ('MM','1M') then 'MM'" & vbCrLf & _
                  vbTab & vbTab & vbTab & vbTab & "ELSE  'SU'" & vbCrLf & _
                  vbTab & vbTab & vbTab & vbTab & "END  + '_' + CAST(SCUOLESU  AS CHAR(1)) + CAST(SCUOLEMM  AS CHAR(1)) + CAST(SCUOLEEE  AS CHAR(1))  ))  IN ('SU_100','SU_110','SU_101','SU_111') THEN 1" & vbCrLf & _
                  vbTab & vbTab & " ELSE 0" & vbCrLf & _
                  vbTab & vbTab & vbTab & " " & vbCrLf & _
                  "      end as  Selezionato,Scuole.Tipoistituto" & vbCrLf & _
                  "  FROM " & " Adozioni " & vbCrLf & _
                  "        inner join Libri      on Adozioni.CodISBN=Libri.CodISBN " & vbCrLf & _
                  "        inner join Editori    on Libri.CODED=EDITORi.CODED " & vbCrLf & _
                  "        inner join TipiScuola on TipiScuola.CodTipoSc=Adozioni.CodTipoScuola " & vbCrLf & _
                  "        inner join Scuole     on Adozioni.CodScuola=scuole.CodScuola " & vbCrLf & _
                  "        inner join Comuni     on scuole.IdComune=Comuni.IDComune  " & vbCrLf & _
                  "        inner join Province   on scuole.IdProvincia=Province.IDProvincia " & vbCrLf & _
                  "        INNER JOIN agenzieProvince On scuole.IdProvincia=agenzieProvince.IdProvincia " & vbCrLf & _
                  " WHERE  agenzieProvince.coded=EDITORi.CODED"

            ' A blank CodScuola adds no filter; otherwise single quotes are doubled, so A'B is
            ' sent as 'A''B'. This line and the sub-query handling below run before the Try, so a
            ' Nothing iClasse, CodScuola or iSubQuery raises to the caller instead of being stored
            ' in iErrore.
            sqlstr += IIf(iClasse.CodScuola.Trim.Length > 0, " AND Adozioni.CODSCUOLA='" & iClasse.CodScuola.Trim.Replace("'", "''") & "'", "")

            If iSubQuery.Trim.Length > 0 Then
                ' iSubQuery is appended verbatim after the WHERE, so it must hold filter
                ' conditions only. The ' AND ' prefix is added only when the upper-cased text
                ' contains no 'AND' anywhere: Classe='1' becomes ' AND Classe='1'', while text
                ' that already starts with AND is used as it is.
                If Not iSubQuery.ToUpper.Trim.Contains("AND") Then
                    iSubQuery = " AND " & iSubQuery
                End If
                sqlstr &= iSubQuery
            End If
            Try
                ' Cleared before each query so a message from an earlier call is not read as a
                ' failure of this one; it is then handed to PopolaDATI together with the SQL.
                iErrore = ""
                Dim dt As DataTable = Dbbind.PopolaDATI(sqlstr, iErrore)
                ' A Nothing result gets the full SQL text appended after a line break, so the
                ' caller sees both the message and the statement that produced it.
                If dt Is Nothing Then
                    iErrore &= vbCrLf & sqlstr
                End If
                Return dt
            Catch ex As Exception
                ' A thrown exception is reported as its message followed by the method name in
                ' brackets, and the caller receives Nothing rather than an empty table.
                iErrore = ex.Message.ToString() & "(GetElencoLibriAdozioniStatistiche)"
                Return Nothing
            End Try

        End Function


        ''' <summary>
        ''' Restituisce Elenco ADOZIONI
        ''' </summary>
        Public Function GetElencoLibriAdozioniStampe(ByVal iClasse As TBL_ADOZIONI,
               ByVal iDatiAziendali As CALRIRIA.DATABASE.Mapping.CMS.APP.AgenziaLicenzataria,
                                                     ByVal iSubQuery As String,
                                                      ByVal iOrderBy As String, ByRef iErr As String) As DataTable

            ' Materia comes from the LEFT join to Materie on Libri.CODMAT. With no matching row,
            ' isnull turns COD into -999 and Disciplina is used. With a match, Materie.DESCRI
            ' replaces Disciplina only when Disciplina is exactly 'ITALIANO' or 'LINGUA E
            ' LETTERATURA ITALIANA'. Example: Disciplina 'ITALIANO' with DESCRI 'ITALIANO BIENNIO'
            ' yields 'ITALIANO BIENNIO', while 'STORIA' stays 'STORIA'. A Materie COD equal to
            ' -999 would be treated like no match. The string stops after FROM so the zonaAgenti
            ' join chosen below can be appended.
            Dim sqlstr As String = "SELECT  distinct " & vbCrLf & _
                  "        convert(varchar(10), Editori.CODED) + Adozioni.CodScuola CodicexZonario ," & vbCrLf & _
                  "        IdAdozioni,Adozioni.CLASSE, Adozioni.SEZIONE,  " & vbCrLf & _
                  "        ISNULL(Annoado,0) ANNOADO, Adozioni.Combinazione,  " & vbCrLf & _
                  "        Adozioni.CodSperimentazione,Adozioni.CodSpecializzazione," & vbCrLf & _
                  "        case isnull(TabMaterie.COD,-999) " & vbCrLf & _
                  " " & vbTab & vbTab & vbTab & "when -999 then Disciplina " & vbCrLf & _
                  " " & vbTab & vbTab & vbTab & "else  " & vbCrLf & _
                  " " & vbTab & vbTab & vbTab & vbTab & vbTab & "case Disciplina  " & vbCrLf & _
                  " " & vbTab & vbTab & vbTab & vbTab & vbTab & "   when 'ITALIANO' THEN TabMaterie.DESCRI " & vbCrLf & _
                  " " & vbTab & vbTab & vbTab & vbTab & vbTab & "   when 'LINGUA E LETTERATURA ITALIANA' THEN TabMaterie.DESCRI " & vbCrLf & _
                  " " & vbTab & vbTab & vbTab & vbTab & vbTab & "   ELSE Disciplina " & vbCrLf & _
                  " " & vbTab & vbTab & vbTab & vbTab & vbTab & " end " & vbCrLf & _
                  " " & vbTab & vbTab & "end Materia," & vbCrLf & _
                  "        Adozioni.CodISBN ISBN, " & vbCrLf & _
                  "        Libri.AUTORE,Editori.CODED,Editori.EDITORE,libri.DEPAR TITOLO,Libri.NOVITA,Libri.EURO, " & vbCrLf & _
                  "        Adozioni.CONSIGLIATO,adozioni.DaAcquistare ACQUISTARE,Adozioni.NuovaAdozione NUOVA, " & vbCrLf & _
                  "        Adozioni.CodScuola, Adozioni.Tipologia,TipiScuola.CodTipoSc,TipiScuola.DescTipoScuola," & vbCrLf & _
                  "        Scuole.idComune,Scuole.IdProvincia,Scuole.idRegione, " & vbCrLf & _
                  "        Scuole.NomeScuola, Comuni.Comune,Scuole.CAP, Province.Provincia,Scuole.Tipoistituto,Scuole.Indirizzo," & vbCrLf & _
                  "        isnull(AnagraficaSubAgente.id,-1) idSubAgente , " & vbCrLf & _
                  "        (ISNULL(AnagraficaSubAgente.COGNOME,'') + ' ' + ISNULL(AnagraficaSubAgente.NOME,''))  Subagente," & vbCrLf & _
                  "        Isnull(Libri.ALIVA,'') ALIVA" & vbCrLf & _
                  "  FROM  Adozioni " & vbCrLf & _
                  "        inner join Libri      on Adozioni.CodISBN=Libri.CodISBN " & vbCrLf & _
                  "        inner join Editori    on Libri.CODED=EDITORi.CODED   " & vbCrLf & _
                  "        inner join TipiScuola on TipiScuola.CodTipoSc=Adozioni.CodTipoScuola " & vbCrLf & _
                  "        inner join Scuole     on Adozioni.CodScuola=scuole.CodScuola " & vbCrLf & _
                  "        inner join Comuni     on scuole.IdComune=Comuni.IDComune  " & vbCrLf & _
                  "        inner join Province   on scuole.IdProvincia=Province.IDProvincia " & vbCrLf & _
                  "        LEFT join (select COD,DESCRI from Materie )  TabMaterie on TabMaterie.COD=Libri.CODMAT" & vbCrLf

            ' With GestioneAgenti 0, the zone is matched on school code alone, so every zonaAgenti
            ' row for the school joins each adoption whatever its codeditore. Otherwise the zone
            ' must also belong to the book's publisher. Zones with different subagents give
            ' separate rows, because DISTINCT only merges identical rows. iDatiAziendali is read
            ' outside the Try, so Nothing raises to the caller.
            If iDatiAziendali.GestioneAgenti = 0 Then
                sqlstr &= "          LEFT join zonaAgenti  on zonaAgenti.CodMeccanografico=Adozioni.codScuola" & vbCrLf
            Else
                sqlstr &= "          LEFT join zonaAgenti  on (zonaAgenti.CodMeccanografico=Adozioni.codScuola and zonaagenti.codeditore=Editori.CODED)" & vbCrLf
            End If
            ' AnagraficaSubAgente is reached only through zonaAgenti. When no zone or subagent
            ' matches, idSubAgente is -1 and Subagente is a single space, since both name parts
            ' fall back to ''. WHERE 1=1 lets every later condition start with AND.
            sqlstr &= "          LEFT JOIN AnagraficaSubAgente ON AnagraficaSubAgente.Id=zonaAgenti.idsubagente" & vbCrLf & _
                   " WHERE  1=1"

            sqlstr += IIf(iClasse.CodScuola.Trim.Length > 0, " AND Adozioni.CODSCUOLA='" & iClasse.CodScuola.Trim.Replace("'", "''") & "'", "")

            If iSubQuery.Trim.Length > 0 Then
                If Not iSubQuery.ToUpper.Trim.Contains("AND") Then
                    iSubQuery = " AND " & iSubQuery
                End If
                sqlstr &= iSubQuery
            End If

            ' Ordering is fixed to IdAdozioni and comes after iSubQuery, so iSubQuery must not
            ' carry an ORDER BY of its own.
            sqlstr &= " ORDER BY IDADOZIONI"


            Try
                ' Errors go to the caller's iErr, which is cleared before the query; unlike the
                ' Statistiche method, the SQL text is not added to it when the result is Nothing.
                iErr = ""
                Dim dt As DataTable = Dbbind.PopolaDATI(sqlstr, iErr)
                If dt Is Nothing Then
                    iErr = iErr
                End If
                Return dt
            Catch ex As Exception
                ' The exception message is tagged with the method name in brackets, and Nothing is
                ' returned.
                iErr = ex.Message.ToString() & "(GetElencoLibriAdozioniStampe)"
                Return Nothing
            End Try

        End Function
        ''' <summary>
        ''' Restituisce Elenco ADOZIONI
        ''' </summary>
        Public Function GetElencoLibriAdozioniByCodScuola(ByVal iCodScuola As String, ByVal iFlagLike As Boolean, ByVal iOrderBy As String, ByRef iErr As String) As DataTable

            ' ANNOADO is returned as text. 0 becomes an empty string, and any other number goes
            ' through STR, which right-aligns it in ten characters, and is then trimmed, so 5
            ' gives '5'. Materia follows the same Materie lookup as GetElencoLibriAdozioniStampe.
            ' No school, comune or agent tables are joined, so only book, publisher and
            ' school-type columns come back.
            Dim sqlstr As String = "SELECT  DISTINCT adozioni.idadozioni,Adozioni.CLASSE, Adozioni.SEZIONE,  " & vbCrLf & _
                  "        CASE   Annoado " & vbCrLf & _
                  "               when 0 then '' " & vbCrLf & _
                  "               else ltrim(rtrim(str(ISNULL(Annoado,''))))" & vbCrLf & _
                  "        end ANNOADO, " & vbCrLf & _
                  "        Adozioni.Combinazione,  " & vbCrLf & _
                  "        Adozioni.CodSperimentazione,Adozioni.CodSpecializzazione, " & vbCrLf & _
                  "        case isnull(TabMaterie.COD,-999) " & vbCrLf & _
                  " " & vbTab & vbTab & vbTab & "when -999 then Disciplina " & vbCrLf & _
                  " " & vbTab & vbTab & vbTab & "else  " & vbCrLf & _
                  " " & vbTab & vbTab & vbTab & vbTab & vbTab & "case Disciplina  " & vbCrLf & _
                  " " & vbTab & vbTab & vbTab & vbTab & vbTab & "   when 'ITALIANO' THEN TabMaterie.DESCRI " & vbCrLf & _
                  " " & vbTab & vbTab & vbTab & vbTab & vbTab & "   when 'LINGUA E LETTERATURA ITALIANA' THEN TabMaterie.DESCRI " & vbCrLf & _
                  " " & vbTab & vbTab & vbTab & vbTab & vbTab & "   ELSE Disciplina " & vbCrLf & _
                  " " & vbTab & vbTab & vbTab & vbTab & vbTab & " end " & vbCrLf & _
                  " " & vbTab & vbTab & "end Materia," & vbCrLf & _
                  "        Adozioni.CodISBN ISBN, " & vbCrLf & _
                  "        Libri.AUTORE,Editori.CODED, Editori.EDITORE,libri.DEPAR TITOLO,Libri.EURO, " & vbCrLf & _
                  "        Adozioni.CONSIGLIATO,adozioni.DaAcquistare ACQUISTARE,Adozioni.NuovaAdozione NUOVA, " & vbCrLf & _
                  "        Adozioni.CodScuola, Adozioni.Tipologia,TipiScuola.DescTipoScuola" & vbCrLf & _
                  "  FROM " & " Adozioni " & " " & vbCrLf & _
                  "        inner join Libri on Adozioni.CodISBN=Libri.CodISBN" & vbCrLf & _
                  "        inner join Editori on Libri.CODED=EDITORi.CODED" & vbCrLf & _
                  "        inner join TipiScuola on TipiScuola.CodTipoSc=Adozioni.CodTipoScuola" & vbCrLf & _
                  "        left join (select COD,DESCRI from Materie )  TabMaterie on TabMaterie.COD=Libri.CODMAT" & vbCrLf & _
                  " WHERE 1=1"

            ' A blank iCodScuola returns adoptions for all schools; otherwise quotes in the code
            ' are doubled before it goes into the literal.
            sqlstr += IIf(iCodScuola.Trim.Length > 0, " And CODSCUOLA='" & iCodScuola.Trim.Replace("'", "''") & "'", "")

            ' iOrderBy is inserted raw after ORDER BY, so it must be a valid list of selected
            ' columns such as CLASSE, SEZIONE. When it is blank, rows come back ordered by
            ' IdAdozioni.
            If iOrderBy.Trim.Length > 0 Then
                sqlstr &= " ORDER BY " & iOrderBy
            Else
                sqlstr &= " ORDER BY IdAdozioni"
            End If

            Try
                ' A thrown exception leaves only its message in iErr, without a method tag, and
                ' Nothing is returned.
                Return Dbbind.PopolaDATI(sqlstr, iErr)
            Catch ex As Exception
                iErr = ex.Message.ToString()
                Return Nothing
            End Try

        End Function


        ''' <summary>
        ''' Counts adoptions per discipline and school group for the chosen provinces; the Sel
        ''' column is the constant 0 on every row.
        ''' </summary>
        Public Function GetElencoDisciplinePerProv(ByVal iProvince As String, ByVal IFiltriAggiuntivi As String, ByVal iOrderBy As String, ByRef iErr As String) As DataTable

            ' The inner query derives Tipo from characters 3 and 4 of codscuola: 'EE' or '1E' give
            ' EE, 'MM' or '1M' give MM, anything else gives SU. Example: a code whose third and
            ' fourth characters are '1M' counts under MM. The outer query groups by disciplina and
            ' Tipo, so one discipline can appear up to three times, once per group, each row with
            ' its own Num.
            Dim sqlstr As String = "Select 0 Sel, Ad.disciplina, ad.Tipo,Count(*) Num  " & vbCrLf & _
                                   "  From " & vbCrLf & _
                                   "      (Select  disciplina," & vbCrLf & _
                                   "               case  substring(codscuola,3,2)" & vbCrLf & _
                                   "               when 'EE' THEN 'EE' " & vbCrLf & _
                                   "               when '1E' THEN 'EE'  " & vbCrLf & _
                                   "               when 'MM' THEN 'MM' " & vbCrLf & _
                                   "               when '1M' THEN 'MM' " & vbCrLf & _
                                   "               ELSE 'SU' " & vbCrLf & _
                                   "               END Tipo " & vbCrLf & _
                                   "          From adozioni  " & vbCrLf & _
                                   "          Where 1=1" & vbCrLf

            ' Provinces are matched on the first two characters of codscuola. iProvince goes
            ' straight into the IN list, so it must already be a quoted, comma-separated list such
            ' as 'AA','BB'.
            If iProvince.Trim.Length > 0 Then
                sqlstr &= " ANd substring(codscuola,1,2) in (" & iProvince & ")" & vbCrLf
            End If

            ' The extra filters are always prefixed with And here, so they must not start with AND
            ' themselves. They apply inside the derived table, before grouping.
            If IFiltriAggiuntivi.Trim.Length > 0 Then
                sqlstr &= " And " & IFiltriAggiuntivi
            End If

            ' Closing the derived table after the filters means Num counts only the single
            ' adoption rows that passed them.
            sqlstr &= "       ) AD" & vbCrLf & _
                      "  group by Ad.disciplina,Ad.Tipo " & vbCrLf & _
                      "  order by Ad.disciplina "

            Try
                Return Dbbind.PopolaDATI(sqlstr, iErr)
            Catch ex As Exception
                iErr = ex.Message.ToString()
                Return Nothing
            End Try

        End Function



        ''' <summary>
        ''' Reads raw Adozioni columns with no joins, so codes are returned as stored rather than
        ''' resolved to descriptions.
        ''' </summary>
        Public Function GetRecord(ByVal iClasse As TBL_ADOZIONI, ByVal iFlagLike As Boolean, ByRef iErr As String) As DataTable

            Dim sqlstr As String = "SELECT  IdAdozioni , CodTipoScuola , CodScuola , Classe , Sezione, " &
                                   "CodSperimentazione, CodSpecializzazione, Combinazione,   " &
                                   " CodISBN, CodMateria, CodEditore, NuovaAdozione, Consigliato, DaAcquistare, Disciplina, CodProdotto, " &
                                   "AnnoAdo,   Tipologia, CodTet, PossessoAgenti  " &
                                   " FROM adozioni " &
                                   " WHERE 1=1"

            ' A blank CodScuola adds no condition, so every Adozioni row is returned.
            sqlstr += IIf(iClasse.CodScuola.Trim.Length > 0, " AND CODSCUOLA='" & iClasse.CodScuola.Trim.Replace("'", "''") & "'", "")

            Try
                Return Dbbind.PopolaDATI(sqlstr, iErr)
            Catch ex As Exception
                iErr = ex.Message.ToString()
                Return Nothing
            End Try

        End Function
        ''' <summary>
        ''' Restituisce un campo parametrico della tabella Adozioni
        ''' </summary>
        Public Function GetParametrico(ByVal iCampi As String, ByVal iWhere As String, ByVal iGroupBy As String, _
                                                  ByVal iOrderBy As String, ByRef err As String) As DataTable
            ' iCampi and iWhere are inserted as given, and WHERE is always emitted, so iWhere must
            ' never be blank; pass 1=1 for all rows. Example: iCampi 'CodScuola, Count(*) N',
            ' iWhere 'AnnoAdo=1' and iGroupBy 'CodScuola' give one count per school.
            Dim sqlstr As String = " SELECT " & iCampi & " FROM  adozioni" & _
                                   " WHERE " & iWhere
            ' GROUP BY must precede ORDER BY in the statement, which is why the two checks run in
            ' this order; a blank value skips its clause.
            If iGroupBy.Trim.Length > 0 Then
                sqlstr &= " Group By " & iGroupBy
            End If
            If iOrderBy.Trim.Length > 0 Then
                sqlstr &= " Order By " & iOrderBy
            End If

            Try

                ' PopolaDATI writes its own errors into err; a thrown exception replaces err with
                ' its message and Nothing is returned.
                Return Dbbind.PopolaDATI(sqlstr, err)
            Catch ex As Exception
                err = ex.Message.ToString
                Return Nothing
            End Try

        End Function
        ''' <summary>
        ''' Aggiorna Record
        ''' </summary>
        Public Function _UpdateRowById(ByVal iClasse As TBL_ADOZIONI, ByRef iErr As String) As Boolean
            ' The listed columns are overwritten on the row whose IdAdozioni matches; IdAdozioni
            ' is appended unquoted. Text fields are upper-cased, trimmed and quote-doubled.
            ' CodTipoScuola, CodMateria, CodEditore, CodProdotto and AnnoAdo are written exactly
            ' as they convert to string. AnnoAdo, numeric in the queries above, is sent inside
            ' quotes, leaving the conversion to SQL Server.
            Dim oSql As String = " Update Adozioni   " &
                                 " set CodTipoScuola             ='" & iClasse.CodTipoScuola & "'     " &
                                 " ,CodScuola          ='" & iClasse.CodScuola.ToUpper.Trim.Replace("'", "''") & "'     " &
                                 " ,Classe                 ='" & iClasse.Classe.ToUpper.Trim.Replace("'", "''") & "'     " &
                                 " ,Sezione             ='" & iClasse.Sezione.ToUpper.Trim.Replace("'", "''") & "'     " &
                                 " ,CodSperimentazione ='" & iClasse.CodSperimentazione.ToUpper.Trim.Replace("'", "''") & "'     " &
                                 " ,Combinazione  ='" & iClasse.Combinazione.ToUpper.Trim.Replace("'", "''") & "'     " &
                                 " ,CodISBN  ='" & iClasse.CodISBN.ToUpper.Trim.Replace("'", "''") & "'     " &
                                 " ,CodMateria  ='" & iClasse.CodMateria & "'     " &
                                 " ,CodEditore  ='" & iClasse.CodEditore & "'     " &
                                 " ,NuovaAdozione  ='" & iClasse.NuovaAdozione.ToUpper.Trim.Replace("'", "''") & "'     " &
                                 " ,Consigliato  ='" & iClasse.Consigliato.ToUpper.Trim.Replace("'", "''") & "'     " &
                                 " ,DaAcquistare  ='" & iClasse.DaAcquistare.ToUpper.Trim.Replace("'", "''") & "'     " &
                                 " ,Disciplina  ='" & iClasse.Disciplina.ToUpper.Trim.Replace("'", "''") & "'     " &
                                 " ,CodProdotto  ='" & iClasse.CodProdotto & "'     " &
                                 " ,AnnoAdo  ='" & iClasse.AnnoAdo & "'     " &
                                 " ,Tipologia  ='" & iClasse.Tipologia.ToUpper.Trim.Replace("'", "''") & "'     " &
                                 " ,CodTet  ='" & iClasse.CodTet.ToUpper.Trim.Replace("'", "''") & "'     " &
                                 " ,PossessoAgenti  ='" & iClasse.PossessoAgenti.ToUpper.Trim.Replace("'", "''") & "'" &
                                 " Where IdAdozioni =" & iClasse.IdAdozioni

            Try

                ' Each call builds its own connection from the connection string held in
                ' PublicVariabili, so nothing is shared between calls and the connection lives
                ' only for this statement.
                Dim sqlconn As String = DATABASE.PublicVariabili.Connessione._StringheDiConnessione.StringaDati
                Dim oConnessione As New System.Data.SqlClient.SqlConnection
                oConnessione.ConnectionString = sqlconn

                Try
                    ' A newly created connection is Closed, so this always opens it. An open
                    ' failure is reported with a fixed message, and the exception's own text is
                    ' not kept.
                    If oConnessione.State = ConnectionState.Closed Then
                        oConnessione.Open()
                    End If
                Catch ex As Exception
                    iErr = "Attenzione !!!" & vbCrLf & " Non risulta esserci connessione con il Server" & vbCrLf & "Impossibile continuare "
                    Return False
                End Try

                ' CreateCommand already binds the command to oConnessione; the explicit assignment
                ' sets the same connection again.
                Dim oCommand As System.Data.SqlClient.SqlCommand = oConnessione.CreateCommand
                oCommand.CommandText = oSql
                oCommand.Connection = oConnessione
                ' The Finally closes the connection even when ExecuteNonQuery throws. The
                ' exception then reaches the outer Catch, which stores the full ex.ToString, stack
                ' trace included, in iErr.
                Try
                    oCommand.ExecuteNonQuery()
                Finally
                    If oConnessione.State <> ConnectionState.Closed Then
                        oConnessione.Close()
                    End If
                End Try

                ' True means the statement ran, not that a row changed: an IdAdozioni that matches
                ' nothing still returns True.
                Return True

            Catch ex As Exception
                iErr = ex.ToString
                Return False
            End Try

        End Function


        Public Function _InsertNewRow(ByVal iClasse As TBL_ADOZIONI, ByRef iErr As String) As Boolean


            ' IdAdozioni is absent from the column list, so its value comes from the table
            ' definition and is not returned to the caller. Values get the same treatment as in
            ' _UpdateRowById: text is upper-cased, trimmed and quote-doubled, while the code
            ' fields and AnnoAdo are quoted as they are.
            Dim oSql As String = " INSERT INTO Adozioni " &
                                 "(CodTipoScuola," &
                                 "CodScuola," &
                                 "Classe," &
                                 "Sezione," &
                                 "CodSperimentazione," &
                                 "Combinazione," &
                                 "CodISBN                         ," &
                                 "CodMateria," &
                                 "CodEditore," &
                                 "NuovaAdozione," &
                                 "Consigliato," &
                                 "DaAcquistare," &
                                 "Disciplina," &
                                 "CodProdotto                         ," &
                                 "AnnoAdo," &
                                 "Tipologia," &
                                 "CodTet," &
                                 "PossessoAgenti) " &
                      " VALUES ('" & iClasse.CodTipoScuola & "'," &
                      "'" & iClasse.CodScuola.ToUpper.Trim.Replace("'", "''") & "'," &
                      "'" & iClasse.Classe.ToUpper.Trim.Replace("'", "''") & "'," &
                      "'" & iClasse.Sezione.ToUpper.Trim.Replace("'", "''") & "'," &
                      "'" & iClasse.CodSperimentazione.ToUpper.Trim.Replace("'", "''") & "'," &
                      "'" & iClasse.Combinazione.ToUpper.Trim.Replace("'", "''") & "'," &
                      "'" & iClasse.CodISBN.ToUpper.Trim.Replace("'", "''") & "'," &
                      "'" & iClasse.CodMateria & "'," &
                      "'" & iClasse.CodEditore & "'," &
                      "'" & iClasse.NuovaAdozione.ToUpper.Trim.Replace("'", "''") & "'," &
                      "'" & iClasse.Consigliato.ToUpper.Trim.Replace("'", "''") & "'," &
                      "'" & iClasse.DaAcquistare.ToUpper.Trim.Replace("'", "''") & "'," &
                      "'" & iClasse.Disciplina.ToUpper.Trim.Replace("'", "''") & "'," &
                      "'" & iClasse.CodProdotto & "'," &
                      "'" & iClasse.AnnoAdo & "'," &
                      "'" & iClasse.Tipologia.ToUpper.Trim.Replace("'", "''") & "'," &
                      "'" & iClasse.CodTet.ToUpper.Trim.Replace("'", "''") & "'," &
                      "'" & iClasse.PossessoAgenti.ToUpper.Trim.Replace("'", "''") & "')"

            Try

                ' Same open, execute and close sequence as _UpdateRowById, on its own short-lived
                ' connection.
                Dim sqlconn As String = DATABASE.PublicVariabili.Connessione._StringheDiConnessione.StringaDati
                Dim oConnessione As New System.Data.SqlClient.SqlConnection
                oConnessione.ConnectionString = sqlconn

                Try
                    If oConnessione.State = ConnectionState.Closed Then
                        oConnessione.Open()
                    End If
                Catch ex As Exception
                    iErr = "Attenzione !!!" & vbCrLf & " Non risulta esserci connessione con il Server" & vbCrLf & "Impossibile continuare "
                    Return False
                End Try

                Dim oCommand As System.Data.SqlClient.SqlCommand = oConnessione.CreateCommand
                oCommand.CommandText = oSql
                oCommand.Connection = oConnessione
                Try
                    oCommand.ExecuteNonQuery()
                Finally
                    If oConnessione.State <> ConnectionState.Closed Then
                        oConnessione.Close()
                    End If
                End Try

                ' A rejected insert, such as one breaking a table constraint, surfaces through the
                ' outer Catch with ex.ToString in iErr and False.
                Return True

            Catch ex As Exception
                iErr = ex.ToString
                Return False
            End Try

        End Function


        ''' <summary>
        ''' Cancella Singolo Record
        ''' </summary>
        Public Function _DeleteRowById(ByVal iClasse As TBL_ADOZIONI, ByRef iErr As String) As Boolean

            ' Only IdAdozioni is read from iClasse. Deleting an id that no longer exists still
            ' returns True.
            Dim oSql As String = " Delete From Adozioni  Where IdAdozioni = " & iClasse.IdAdozioni

            Try

                Dim sqlconn As String = DATABASE.PublicVariabili.Connessione._StringheDiConnessione.StringaDati
                Dim oConnessione As New System.Data.SqlClient.SqlConnection
                oConnessione.ConnectionString = sqlconn

                Try
                    If oConnessione.State = ConnectionState.Closed Then
                        oConnessione.Open()
                    End If
                Catch ex As Exception
                    iErr = "Attenzione !!!" & vbCrLf & " Non risulta esserci connessione con il Server" & vbCrLf & "Impossibile continuare "
                    Return False
                End Try

                Dim oCommand As System.Data.SqlClient.SqlCommand = oConnessione.CreateCommand
                oCommand.CommandText = oSql
                oCommand.Connection = oConnessione
                Try
                    oCommand.ExecuteNonQuery()
                Finally
                    If oConnessione.State <> ConnectionState.Closed Then
                        oConnessione.Close()
                    End If
                End Try

                Return True

            Catch ex As Exception
                iErr = ex.ToString
                Return False
            End Try

        End Function

        ''' <summary>
        ''' Truncate Tabella
        ''' </summary>
        Public Function _Truncate(ByRef iErr As String) As Boolean

            ' TRUNCATE empties the whole Adozioni table in one statement with no WHERE; the method
            ' returns True once the statement completes.
            Dim oSql As String = " Truncate table Adozioni "

            Try

                Dim sqlconn As String = DATABASE.PublicVariabili.Connessione._StringheDiConnessione.StringaDati
                Dim oConnessione As New System.Data.SqlClient.SqlConnection
                oConnessione.ConnectionString = sqlconn

                Try
                    If oConnessione.State = ConnectionState.Closed Then
                        oConnessione.Open()
                    End If
                Catch ex As Exception
                    iErr = "Attenzione !!!" & vbCrLf & " Non risulta esserci connessione con il Server" & vbCrLf & "Impossibile continuare "
                    Return False
                End Try

                Dim oCommand As System.Data.SqlClient.SqlCommand = oConnessione.CreateCommand
                oCommand.CommandText = oSql
                oCommand.Connection = oConnessione
                Try
                    oCommand.ExecuteNonQuery()
                Finally
                    If oConnessione.State <> ConnectionState.Closed Then
                        oConnessione.Close()
                    End If
                End Try

                Return True

            Catch ex As Exception
                iErr = ex.ToString
                Return False
            End Try

        End Function


        ''' <summary>
        ''' IDIN is placed raw inside IN ( ), so it must be a comma-separated list of ids such as
        ''' 3,7,9. A blank IDIN yields in ( ), which SQL Server rejects; that error comes back in
        ''' iErr with False.
        ''' </summary>
        Public Function _DeleteRowById_IN(ByVal IDIN As String, ByRef iErr As String) As Boolean

            Dim oSql As String = " Delete From Adozioni  Where IdAdozioni in ( " & IDIN & ")"

            Try

                Dim sqlconn As String = DATABASE.PublicVariabili.Connessione._StringheDiConnessione.StringaDati
                Dim oConnessione As New System.Data.SqlClient.SqlConnection
                oConnessione.ConnectionString = sqlconn

                Try
                    If oConnessione.State = ConnectionState.Closed Then
                        oConnessione.Open()
                    End If
                Catch ex As Exception
                    iErr = "Attenzione !!!" & vbCrLf & " Non risulta esserci connessione con il Server" & vbCrLf & "Impossibile continuare "
                    Return False
                End Try

                Dim oCommand As System.Data.SqlClient.SqlCommand = oConnessione.CreateCommand
                oCommand.CommandText = oSql
                oCommand.Connection = oConnessione
                Try
                    oCommand.ExecuteNonQuery()
                Finally
                    If oConnessione.State <> ConnectionState.Closed Then
                        oConnessione.Close()
                    End If
                End Try

                Return True

            Catch ex As Exception
                iErr = ex.ToString
                Return False
            End Try

        End Function

    End Class
End Namespace
