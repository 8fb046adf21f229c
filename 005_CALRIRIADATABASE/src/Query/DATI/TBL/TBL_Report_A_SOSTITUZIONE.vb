Imports System.Data.SqlClient
Imports System.Globalization

Imports CALRIRIA.DATABASE.Mapping.CMS.APP

Imports CALRIRIA.DATABASE.Query.Application

Namespace Query.DATI.TBL
    ''' <summary>
    ''' Reads and writes the TBL_Report_A_SOSTITUZIONE table on SQL Server. The read methods build
    ''' SELECT text by concatenation, may narrow it by the school code held in the mapping object or
    ''' by filter text from the caller, and pass it to Dbbind.PopolaDATI, which returns a DataTable
    ''' and fills an error string. The write methods each open their own SqlConnection from the
    ''' shared data connection string, run one command, close the connection and return a Boolean,
    ''' with the error text handed back ByRef. Insert and update take their values from
    ''' AggiungiParametri, so their column lists must use its parameter names.
    ''' </summary>
    Public Class TBL_Report_A_SOSTITUZIONE
        ''' <summary>
        ''' Error text for GetElencoLibriTBL_Report_A_SOSTITUZIONEStatistiche only; that method
        ''' clears it before each query. Every other method reports through its own ByRef argument
        ''' instead.
        ''' </summary>
        Public iErrore As String = ""
        ''' <summary>
        ''' Returns report rows joined to book, publisher, school type, school, municipality and
        ''' province data. Through the agenzieProvince join, a row is kept only when its book's
        ''' publisher is linked to the school's province. TOP caps the row count, and with no ORDER
        ''' BY the row order is not fixed. CodicexZonario joins the publisher code as text to the
        ''' school code: publisher 12 and school "ABCD" give "12ABCD". Selezionato maps CodTipoSc to
        ''' EE ('EE', '1E'), MM ('MM', '1M') or SU (anything else), then appends '_' and the
        ''' SCUOLESU, SCUOLEMM and SCUOLEEE flags. It is 1 exactly when the flag for the school's
        ''' own level is 1: '1M' with flags 0,1,1 gives 'MM_011', so 1.
        ''' </summary>
        Public Function GetElencoLibriTBL_Report_A_SOSTITUZIONEStatistiche(ByVal iClasse As CALRIRIA.DATABASE.Mapping.DATI.TBL.TBL_Report_A_SOSTITUZIONE, ByVal iSubQuery As String, ByVal iOrderBy As String) As DataTable
            Dim SQL As String
            SQL = "SELECT  distinct top 601100 " & vbCrLf &
                  "        convert(varchar(10), Editori.CODED) + TBL_Report_A_SOSTITUZIONE.CodScuola CodicexZonario," &
                  "TBL_Report_A_SOSTITUZIONE.CLASSE, TBL_Report_A_SOSTITUZIONE.SEZIONE,  " & vbCrLf &
                  "        ISNULL(Annoado,0) ANNOADO, TBL_Report_A_SOSTITUZIONE.Combinazione,  " & vbCrLf &
                  "        TBL_Report_A_SOSTITUZIONE.CodSperimentazione,TBL_Report_A_SOSTITUZIONE.CodSpecializzazione, Disciplina MATERIA,TBL_Report_A_SOSTITUZIONE.CodISBN ISBN, " & vbCrLf &
                  "        Libri.AUTORE,Editori.CODED,Editori.EDITORE,libri.DEPAR TITOLO,Libri.NOVITA,Libri.EURO, " & vbCrLf &
                  "        TBL_Report_A_SOSTITUZIONE.CONSIGLIATO,TBL_Report_A_SOSTITUZIONE.DaAcquistare ACQUISTARE,TBL_Report_A_SOSTITUZIONE.NuovaAdozione NUOVA, " & vbCrLf &
                  "        TBL_Report_A_SOSTITUZIONE.CodScuola, TBL_Report_A_SOSTITUZIONE.Tipologia,TipiScuola.CodTipoSc,TipiScuola.DescTipoScuola," & vbCrLf &
                  "        Scuole.idComune,Scuole.IdProvincia,Scuole.idRegione, " & vbCrLf &
                  "        Scuole.NomeScuola, Comuni.Comune, Province.Provincia," & vbCrLf &
                  "        case   " & vbCrLf &
                  vbTab & vbTab & " when ((CASE  " & vbCrLf &
                  vbTab & vbTab & vbTab & vbTab & "when CodTipoSc IN ('EE','1E') then 'EE' " & vbCrLf &
                  vbTab & vbTab & vbTab & vbTab & "WHEN CodTipoSc IN ('MM','1M') then 'MM' " & vbCrLf &
                  vbTab & vbTab & vbTab & vbTab & "ELSE  'SU' " & vbCrLf &
                  vbTab & vbTab & vbTab & vbTab & "END  + '_' + CAST(SCUOLESU  AS CHAR(1)) + CAST(SCUOLEMM  AS CHAR(1)) + CAST(SCUOLEEE  AS CHAR(1))  ))  IN ('EE_001','EE_101','EE_111','EE_011') THEN 1 " & vbCrLf &
                  " " & vbCrLf &
                  vbTab & vbTab & " when ((CASE " & vbCrLf &
                  vbTab & vbTab & vbTab & vbTab & "when CodTipoSc IN ('EE','1E') then 'EE'" & vbCrLf &
                  vbTab & vbTab & vbTab & vbTab & "WHEN CodTipoSc IN ('MM','1M') then 'MM'" & vbCrLf &
                  vbTab & vbTab & vbTab & vbTab & "ELSE  'SU'" & vbCrLf &
                  vbTab & vbTab & vbTab & vbTab & "END  + '_' + CAST(SCUOLESU  AS CHAR(1)) + CAST(SCUOLEMM  AS CHAR(1)) + CAST(SCUOLEEE  AS CHAR(1))  )  )  IN ('MM_010','MM_110','MM_111','MM_011') THEN 1" & vbCrLf &
                  vbTab & vbTab & " when ((CASE " & vbCrLf &
                  vbTab & vbTab & vbTab & vbTab & "when CodTipoSc IN ('EE','1E') then 'EE'" & vbCrLf &
                  vbTab & vbTab & vbTab & vbTab & "WHEN CodTipoSc IN ('MM','1M') then 'MM'" & vbCrLf &
                  vbTab & vbTab & vbTab & vbTab & "ELSE  'SU'" & vbCrLf &
                  vbTab & vbTab & vbTab & vbTab & "END  + '_' + CAST(SCUOLESU  AS CHAR(1)) + CAST(SCUOLEMM  AS CHAR(1)) + CAST(SCUOLEEE  AS CHAR(1))  ))  IN ('SU_100','SU_110','SU_101','SU_111') THEN 1" & vbCrLf &
                  vbTab & vbTab & " ELSE 0" & vbCrLf &
                  vbTab & vbTab & vbTab & " " & vbCrLf &
                  "      end as  Selezionato,Scuole.Tipoistituto" & vbCrLf &
                  "  FROM  TBL_Report_A_SOSTITUZIONE " & vbCrLf &
                  "        inner join Libri      on TBL_Report_A_SOSTITUZIONE.CodISBN=Libri.CodISBN " & vbCrLf &
                  "        inner join Editori    on Libri.CODED=EDITORi.CODED " & vbCrLf &
                  "        inner join TipiScuola on TipiScuola.CodTipoSc=TBL_Report_A_SOSTITUZIONE.CodTipoScuola " & vbCrLf &
                  "        inner join Scuole     on TBL_Report_A_SOSTITUZIONE.CodScuola=scuole.CodScuola " & vbCrLf &
                  "        inner join Comuni     on scuole.IdComune=Comuni.IDComune  " & vbCrLf &
                  "        inner join Province   on scuole.IdProvincia=Province.IDProvincia " & vbCrLf &
                  "        INNER JOIN agenzieProvince On scuole.IdProvincia=agenzieProvince.IdProvincia " & vbCrLf &
                  " WHERE  agenzieProvince.coded=EDITORi.CODED"
            ' Adds the school filter only when CodScuola is not blank after trimming, so a blank
            ' code returns every school. Single quotes are doubled to keep the value inside the
            ' SQL literal. CodScuola must not be Nothing, because .Trim is called on it.
            SQL += IIf(iClasse.CodScuola.Trim.Length > 0, " AND TBL_Report_A_SOSTITUZIONE.CODSCUOLA='" & iClasse.CodScuola.Trim.Replace("'", "''") & "'", "")
            If iSubQuery.Trim.Length > 0 Then
                ' The test finds "AND" anywhere in the text and ignores case, including inside
                ' names or values. Text with no AND gets a leading " AND " ("Scuole.idRegione=5"
                ' becomes " AND Scuole.idRegione=5"). Text that does contain those letters is
                ' appended as it stands, so it must start with its own AND.
                If iSubQuery.ToUpper.Trim.Contains("AND") = False Then iSubQuery = " AND " & iSubQuery
                SQL = SQL & iSubQuery
            End If
            ' Cleared so that a message from an earlier call does not survive a successful query.
            Try : iErrore = ""
                Dim MyDtb As DataTable = Dbbind.PopolaDATI(SQL, iErrore)
                ' When PopolaDATI returns Nothing, the full SQL text is added after its error
                ' message, so the failing statement can be seen.
                If MyDtb Is Nothing Then iErrore += vbCrLf & SQL
                Return MyDtb
            Catch ex As Exception
                ' The exception message is tagged with the method name. The caller gets Nothing
                ' and must check iErrore.
                iErrore = ex.Message.ToString & "(GetElencoLibriTBL_Report_A_SOSTITUZIONEStatistiche)" : Return Nothing
            End Try
        End Function
        ''' <summary>
        ''' The print variant of the statistics query. It has no TOP and no agenzieProvince
        ''' restriction, and it adds the row id, school CAP and address, sub-agent data and ALIVA.
        ''' zonaAgenti and AnagraficaSubAgente are LEFT joins, so a school with no agent still
        ''' appears, with idSubAgente -1 and Subagente made of a single space ('' + ' ' + '').
        ''' Errors go to iErr, not to the iErrore field.
        ''' </summary>
        Public Function GetElencoLibriTBL_Report_A_SOSTITUZIONEStampe(ByVal iClasse As CALRIRIA.DATABASE.Mapping.DATI.TBL.TBL_Report_A_SOSTITUZIONE, ByVal iDatiAziendali As AgenziaLicenzataria, ByVal iSubQuery As String, ByVal iOrderBy As String, ByRef iErr As String) As DataTable
            Dim SQL As String
            SQL = "SELECT  distinct " & vbCrLf &
                    "        convert(varchar(10), Editori.CODED) + TBL_Report_A_SOSTITUZIONE.CodScuola CodicexZonario ," & vbCrLf &
                    "        IdTBL_Report_A_SOSTITUZIONE,TBL_Report_A_SOSTITUZIONE.CLASSE, TBL_Report_A_SOSTITUZIONE.SEZIONE,  " & vbCrLf &
                    "        ISNULL(Annoado,0) ANNOADO, TBL_Report_A_SOSTITUZIONE.Combinazione,  " & vbCrLf &
                    "        TBL_Report_A_SOSTITUZIONE.CodSperimentazione,TBL_Report_A_SOSTITUZIONE.CodSpecializzazione, Disciplina MATERIA,TBL_Report_A_SOSTITUZIONE.CodISBN ISBN, " & vbCrLf &
                    "        Libri.AUTORE,Editori.CODED,Editori.EDITORE,libri.DEPAR TITOLO,Libri.NOVITA,Libri.EURO, " & vbCrLf &
                    "        TBL_Report_A_SOSTITUZIONE.CONSIGLIATO,TBL_Report_A_SOSTITUZIONE.DaAcquistare ACQUISTARE,TBL_Report_A_SOSTITUZIONE.NuovaAdozione NUOVA, " & vbCrLf &
                    "        TBL_Report_A_SOSTITUZIONE.CodScuola, TBL_Report_A_SOSTITUZIONE.Tipologia,TipiScuola.CodTipoSc,TipiScuola.DescTipoScuola," & vbCrLf &
                    "        Scuole.idComune,Scuole.IdProvincia,Scuole.idRegione, " & vbCrLf &
                    "        Scuole.NomeScuola, Comuni.Comune,Scuole.CAP, Province.Provincia,Scuole.Tipoistituto,Scuole.Indirizzo," & vbCrLf &
                    "        isnull(AnagraficaSubAgente.id,-1) idSubAgente , " & vbCrLf &
                    "        (ISNULL(AnagraficaSubAgente.COGNOME,'') + ' ' + ISNULL(AnagraficaSubAgente.NOME,''))  Subagente," & vbCrLf &
                    "        Isnull(Libri.ALIVA,'') ALIVA" & vbCrLf &
                    "  FROM  TBL_Report_A_SOSTITUZIONE " & vbCrLf &
                    "        inner join Libri      on TBL_Report_A_SOSTITUZIONE.CodISBN=Libri.CodISBN " & vbCrLf &
                    "        inner join Editori    on Libri.CODED=EDITORi.CODED   " & vbCrLf &
                    "        inner join TipiScuola on TipiScuola.CodTipoSc=TBL_Report_A_SOSTITUZIONE.CodTipoScuola " & vbCrLf &
                    "        inner join Scuole     on TBL_Report_A_SOSTITUZIONE.CodScuola=scuole.CodScuola " & vbCrLf &
                    "        inner join Comuni     on scuole.IdComune=Comuni.IDComune  " & vbCrLf &
                    "        inner join Province   on scuole.IdProvincia=Province.IDProvincia " & vbCrLf
            ' In Aziendale mode a zone is matched on the school code alone. Otherwise the zone row
            ' must also belong to the book's publisher, so each publisher can have a different
            ' sub-agent per school. A report row matched by several zone rows comes out once per
            ' distinct sub-agent.
            If iDatiAziendali.GestioneAgenti = enumGestioneAgenti.Aziendale Then
                SQL = SQL & "          LEFT join zonaAgenti  on zonaAgenti.CodMeccanografico=TBL_Report_A_SOSTITUZIONE.codScuola" & vbCrLf
            Else
                SQL = SQL & "          LEFT join zonaAgenti  on (zonaAgenti.CodMeccanografico=TBL_Report_A_SOSTITUZIONE.codScuola and zonaagenti.codeditore=Editori.CODED)" & vbCrLf
            End If
            ' "WHERE 1=1" lets each later filter begin with AND whether or not an earlier one was
            ' added.
            SQL = SQL & "          LEFT JOIN AnagraficaSubAgente ON AnagraficaSubAgente.Id=zonaAgenti.idsubagente" & vbCrLf &
                        " WHERE  1=1"
            ' Same school filter as in the statistics query: applied only for a non-blank code,
            ' with quotes doubled.
            SQL += IIf(iClasse.CodScuola.Trim.Length > 0, " AND TBL_Report_A_SOSTITUZIONE.CODSCUOLA='" & iClasse.CodScuola.Trim.Replace("'", "''") & "'", "")
            If iSubQuery.Trim.Length > 0 Then
                If iSubQuery.ToUpper.Trim.Contains("AND") = False Then iSubQuery = " AND " & iSubQuery
                SQL = SQL & iSubQuery
            End If

            ' ORDER BY is appended after the caller's filter text, so iSubQuery may carry only
            ' conditions, not its own ORDER BY or GROUP BY. Sorting by id lists rows in table id
            ' order.
            SQL += " ORDER BY IDTBL_Report_A_SOSTITUZIONE"

            ' iErr is reset here, and PopolaDATI writes into it when the query fails.
            Try : iErr = ""
                Dim MyDtb As DataTable = Dbbind.PopolaDATI(SQL, iErr)
                If MyDtb Is Nothing Then iErr = iErr
                Return MyDtb
            Catch ex As Exception
                ' An exception replaces any earlier text in iErr with the message and method name,
                ' and Nothing is returned.
                iErr = ex.Message.ToString & "(GetElencoLibriTBL_Report_A_SOSTITUZIONEStampe)" : Return Nothing
            End Try
        End Function
        ''' <summary>
        ''' Lists the distinct adoption rows for one school. It matches on the CodMeccanografico
        ''' column and joins school types through TipoScuola, not the CodScuola and CodTipoScuola
        ''' columns used by the other queries. ANNOADO comes back as text: 0 becomes an empty
        ''' string, and other values go through STR, which right-pads, so trimming is needed (3
        ''' becomes '3'). A NULL year never equals 0, so it reaches the ELSE branch.
        ''' </summary>
        Public Function GetElencoLibriTBL_Report_A_SOSTITUZIONEByCodScuola(ByVal iCodScuola As String, ByVal iFlagLike As Boolean, ByVal iOrderBy As String, ByRef iErr As String) As DataTable
            Dim SQL As String
            SQL = "SELECT  DISTINCT TBL_Report_A_SOSTITUZIONE.CLASSE, TBL_Report_A_SOSTITUZIONE.SEZIONE,  " & vbCrLf &
                "        CASE   Annoado " & vbCrLf &
                "               when 0 then '' " & vbCrLf &
                "               else ltrim(rtrim(str(ISNULL(Annoado,''))))" & vbCrLf &
                "        end ANNOADO, " & vbCrLf &
                "        TBL_Report_A_SOSTITUZIONE.Combinazione,  " & vbCrLf &
                "        TBL_Report_A_SOSTITUZIONE.CodSperimentazione,TBL_Report_A_SOSTITUZIONE.CodSpecializzazione, Disciplina MATERIA,TBL_Report_A_SOSTITUZIONE.CodISBN ISBN, " & vbCrLf &
                "        Libri.AUTORE,Editori.CODED, Editori.EDITORE,libri.DEPAR TITOLO,Libri.EURO, " & vbCrLf &
                "        TBL_Report_A_SOSTITUZIONE.CONSIGLIATO,TBL_Report_A_SOSTITUZIONE.DaAcquistare ACQUISTARE,TBL_Report_A_SOSTITUZIONE.NuovaAdozione NUOVA, " & vbCrLf &
                "        TBL_Report_A_SOSTITUZIONE.CodMeccanografico, TBL_Report_A_SOSTITUZIONE.Tipologia,TipiScuola.DescTipoScuola" & vbCrLf &
                "  FROM  TBL_Report_A_SOSTITUZIONE  " & vbCrLf &
                "        inner join Libri on TBL_Report_A_SOSTITUZIONE.CodISBN=Libri.CodISBN" & vbCrLf &
                "        inner join Editori on Libri.CODED=EDITORi.CODED" & vbCrLf &
                "        inner join TipiScuola on TipiScuola.CodTipoSc=TBL_Report_A_SOSTITUZIONE.TipoScuola" & vbCrLf &
                " WHERE 1=1"
            ' An empty code adds no filter and returns the rows of every school. Quotes are
            ' doubled as in the other school filters.
            SQL += IIf(iCodScuola.Trim.Length > 0, " AND CodMeccanografico='" & iCodScuola.Trim.Replace("'", "''") & "'", "")
            ' The sort text is inserted as given, so it must be valid ORDER BY content for this
            ' SELECT's columns or aliases. When it is blank, no ordering is applied.
            If iOrderBy.Trim.Length > 0 Then
                SQL = SQL & " ORDER BY " & iOrderBy
            Else
            End If
            ' Any error text set by PopolaDATI reaches the caller unchanged through iErr. An
            ' exception replaces it with the exception message.
            Try : Return Dbbind.PopolaDATI(SQL, iErr)
            Catch ex As Exception : iErr = ex.Message.ToString : Return Nothing
            End Try
        End Function
        ''' <summary>
        ''' Counts rows for each discipline and school level, sorted by discipline. The level comes
        ''' from characters 3–4 of codscuola: 'EE' and '1E' count as EE, 'MM' and '1M' as MM, and
        ''' anything else as SU. Every row carries a constant Sel of 0.
        ''' </summary>
        Public Function GetElencoDisciplinePerProv(ByVal iProvince As String, ByVal IFiltriAggiuntivi As String, ByVal iOrderBy As String, ByRef iErr As String) As DataTable
            Dim SQL As String
            SQL = "Select 0 Sel, Ad.disciplina, ad.Tipo,Count(*) Num  " & vbCrLf &
                    "  From " & vbCrLf &
                    "      (Select  disciplina," & vbCrLf &
                    "               case  substring(codscuola,3,2)" & vbCrLf &
                    "               when 'EE' THEN 'EE' " & vbCrLf &
                    "               when '1E' THEN 'EE'  " & vbCrLf &
                    "               when 'MM' THEN 'MM' " & vbCrLf &
                    "               when '1M' THEN 'MM' " & vbCrLf &
                    "               ELSE 'SU' " & vbCrLf &
                    "               END Tipo " & vbCrLf &
                    "          From TBL_Report_A_SOSTITUZIONE  " & vbCrLf &
                    "          Where 1=1" & vbCrLf
            ' Filters on the first two characters of codscuola. iProvince goes inside IN (...) as
            ' given, so it must already be a comma-separated list of quoted codes.
            If iProvince.Trim.Length > 0 Then
                SQL = SQL & " ANd substring(codscuola,1,2) in (" & iProvince & ")" & vbCrLf
            End If
            ' " And " is always put in front here, unlike the AND check in the report queries, so
            ' IFiltriAggiuntivi must not start with AND. Its columns must exist in
            ' TBL_Report_A_SOSTITUZIONE, because the filter sits inside the derived table.
            If IFiltriAggiuntivi.Trim.Length > 0 Then
                SQL += " And " & IFiltriAggiuntivi
            End If
            ' Closes the derived table AD, so the grouping works on the computed Tipo rather than
            ' on the raw school code.
            SQL += "       ) AD" & vbCrLf &
                    "  group by Ad.disciplina,Ad.Tipo " & vbCrLf &
                    "  order by Ad.disciplina "
            Try : Return Dbbind.PopolaDATI(SQL, iErr)
            Catch ex As Exception : iErr = ex.Message.ToString : Return Nothing
            End Try
        End Function
        ''' <summary>
        ''' Returns the raw table columns, narrowed to one school when CodScuola is not blank. A
        ''' blank code returns the whole table.
        ''' </summary>
        Public Function GetRecord(ByVal iClasse As CALRIRIA.DATABASE.Mapping.DATI.TBL.TBL_Report_A_SOSTITUZIONE, ByVal iFlagLike As Boolean, ByRef iErr As String) As DataTable
            Dim SQL As String
            SQL = "SELECT  IdTBL_Report_A_SOSTITUZIONE , CodTipoScuola , CodScuola , Classe , Sezione, CodSperimentazione, CodSpecializzazione, Combinazione, " &
                "   CodISBN, CodMateria, CodEditore, NuovaAdozione, Consigliato, DaAcquistare, Disciplina, CodProdotto, " &
                "AnnoAdo,   Tipologia, CodTet, PossessoAgenti" &
                "   FROM TBL_Report_A_SOSTITUZIONE" &
                "  WHERE 1=1"
            SQL += IIf(iClasse.CodScuola.Trim.Length > 0, " AND CODSCUOLA='" & iClasse.CodScuola.Trim.Replace("'", "''") & "'", "")
            Try : Return Dbbind.PopolaDATI(SQL, iErr)
            Catch ex As Exception : iErr = ex.Message.ToString : Return Nothing
            End Try
        End Function
        ''' <summary>
        ''' Builds a free-form query on this table from the caller's column list and condition,
        ''' adding GROUP BY and then ORDER BY only when they are not blank. iWhere is required: an
        ''' empty value leaves a bare WHERE, the query fails, and the failure is reported through
        ''' err (pass "1=1" for no condition).
        ''' </summary>
        Public Function GetParametrico(ByVal iCampi As String, ByVal iWhere As String, ByVal iGroupBy As String, ByVal iOrderBy As String, ByRef err As String) As DataTable
            Dim SQL As String
            SQL = " SELECT " & iCampi & " FROM  TBL_Report_A_SOSTITUZIONE WHERE " & iWhere
            If iGroupBy.Trim().Length > 0 Then
                SQL = SQL & " Group By " & iGroupBy
            End If
            If iOrderBy.Trim().Length > 0 Then
                SQL = SQL & " Order By " & iOrderBy
            End If
            Try : Return Dbbind.PopolaDATI(SQL, err)
            Catch ex As Exception : err = ex.Message.ToString() : Return Nothing
            End Try
        End Function
        ''' <summary>
        ''' Overwrites every listed column of the row whose id equals iClasse.IdAdozioni, with
        ''' values normalised by AggiungiParametri. CodSpecializzazione is not in the SET list, so
        ''' an update leaves it unchanged.
        ''' </summary>
        Public Function _UpdateRowById(ByVal iClasse As CALRIRIA.DATABASE.Mapping.DATI.TBL.TBL_Report_A_SOSTITUZIONE, ByRef iErr As String) As Boolean
            Dim SQL As String = " Update TBL_Report_A_SOSTITUZIONE " &
                "   set CodTipoScuola             =@CodTipoScuola" &
                "      ,CodScuola          =@CodScuola" &
                "      ,Classe                 =@Classe" &
                "      ,Sezione             =@Sezione" &
                "      ,CodSperimentazione =@CodSperimentazione" &
                "      ,Combinazione  =@Combinazione" &
                "      ,CodISBN  =@CodISBN" &
                "      ,CodMateria  =@CodMateria" &
                "      ,CodEditore  =@CodEditore" &
                "      ,NuovaAdozione  =@NuovaAdozione" &
                "      ,Consigliato  =@Consigliato" &
                "      ,DaAcquistare  =@DaAcquistare" &
                "      ,Disciplina  =@Disciplina" &
                "      ,CodProdotto  =@CodProdotto" &
                "      ,AnnoAdo  =@AnnoAdo" &
                "      ,Tipologia  =@Tipologia" &
                "      ,CodTet  =@CodTet" &
                "      ,PossessoAgenti  =@PossessoAgenti" &
                " Where IdTBL_Report_A_SOSTITUZIONE = @IdTBL_Report_A_SOSTITUZIONE"
            ' Created before the Try so that the Catch can still close it.
            Dim cn As New SqlConnection()
            Try
                ' The connection string is read from the shared settings on every call, so a
                ' change there takes effect on the next write.
                Dim StringaConnessione As String = PublicVariabili.Connessione._StringheDiConnessione.StringaDati
                cn.ConnectionString = StringaConnessione
                Try
                    ' A failed open is caught here and returns False with a fixed Italian message
                    ' rather than the exception details.
                    If cn.State = ConnectionState.Closed Then cn.Open()
                Catch
                    iErr = "Attenzione !!!" & vbCrLf & " Non risulta esserci connessione con il Server" & vbCrLf & "Impossibile continuare " : Return False
                End Try
                Dim ObjCom As SqlCommand = cn.CreateCommand
                ObjCom.CommandText = SQL
                ObjCom.Connection = cn
                ' SqlClient binds parameters by name, so adding the id after the shared ones does
                ' not affect the order.
                AggiungiParametri(ObjCom, iClasse)
                ObjCom.Parameters.Add("@IdTBL_Report_A_SOSTITUZIONE", SqlDbType.Int).Value = iClasse.IdAdozioni
                ' The affected-row count is not checked, so an id that matches no row still
                ' returns True.
                ObjCom.ExecuteNonQuery()
                If cn.State <> ConnectionState.Closed Then cn.Close()
                Return True
            Catch ex As Exception
                If cn.State <> ConnectionState.Closed Then cn.Close()
                ' ex.ToString includes the stack trace, which the read methods leave out by using
                ' only the message.
                iErr = ex.ToString : Return False
            End Try
        End Function
        ''' <summary>
        ''' Inserts one row from the mapping object. The id is not supplied, and CodSpecializzazione
        ''' is not in the column list. All 18 values come from AggiungiParametri, so a new column
        ''' needs both a column name here and a parameter there.
        ''' </summary>
        Public Function _InsertNewRow(ByVal iClasse As CALRIRIA.DATABASE.Mapping.DATI.TBL.TBL_Report_A_SOSTITUZIONE, ByRef iErr As String) As Boolean
            Dim SQL As String = " INSERT INTO TBL_Report_A_SOSTITUZIONE " &
                        "(CodTipoScuola,CodScuola,Classe,Sezione,CodSperimentazione,Combinazione,CodISBN " &
                        "                        ,CodMateria,CodEditore,NuovaAdozione,Consigliato,DaAcquistare,Disciplina,CodProdotto " &
                        "                        ,AnnoAdo,Tipologia,CodTet,PossessoAgenti) " &
                        " VALUES (@CodTipoScuola" &
                        ",@CodScuola" &
                        ",@Classe" &
                        ",@Sezione" &
                        ",@CodSperimentazione" &
                        ",@Combinazione" &
                        ",@CodISBN" &
                        ",@CodMateria" &
                        ",@CodEditore" &
                        ",@NuovaAdozione" &
                        ",@Consigliato" &
                        ",@DaAcquistare" &
                        ",@Disciplina" &
                        ",@CodProdotto" &
                        ",@AnnoAdo" &
                        ",@Tipologia" &
                        ",@CodTet" &
                        ",@PossessoAgenti)"
            Dim cn As New SqlConnection()
            Try
                Dim StringaConnessione As String = PublicVariabili.Connessione._StringheDiConnessione.StringaDati
                cn.ConnectionString = StringaConnessione
                Try
                    If cn.State = ConnectionState.Closed Then cn.Open()
                Catch
                    iErr = "Attenzione !!!" & vbCrLf & " Non risulta esserci connessione con il Server" & vbCrLf & "Impossibile continuare " : Return False
                End Try
                Dim ObjCom As SqlCommand = cn.CreateCommand
                ObjCom.CommandText = SQL
                ObjCom.Connection = cn
                ' Every @name in the VALUES list must have been added here, or SqlClient rejects
                ' the command and the method returns False with the exception text.
                AggiungiParametri(ObjCom, iClasse)
                ObjCom.ExecuteNonQuery()
                If cn.State <> ConnectionState.Closed Then cn.Close()
                Return True
            Catch ex As Exception
                If cn.State <> ConnectionState.Closed Then cn.Close()
                iErr = ex.ToString : Return False
            End Try
        End Function
        ''' <summary>
        ''' Removes every row of the table in a single statement, with no filter. It uses the same
        ''' open, run and close steps as the other write methods.
        ''' </summary>
        Public Function _Truncate(ByRef iErr As String) As Boolean
            Dim SQL As String = " Truncate table TBL_Report_A_SOSTITUZIONE "
            Dim cn As New SqlConnection()
            Try
                Dim StringaConnessione As String = PublicVariabili.Connessione._StringheDiConnessione.StringaDati
                cn.ConnectionString = StringaConnessione
                Try
                    If cn.State = ConnectionState.Closed Then cn.Open()
                Catch
                    iErr = "Attenzione !!!" & vbCrLf & " Non risulta esserci connessione con il Server" & vbCrLf & "Impossibile continuare " : Return False
                End Try
                Dim ObjCom As SqlCommand = cn.CreateCommand
                ObjCom.CommandText = SQL
                ObjCom.Connection = cn
                ObjCom.ExecuteNonQuery()
                If cn.State <> ConnectionState.Closed Then cn.Close()
                Return True
            Catch ex As Exception
                If cn.State <> ConnectionState.Closed Then cn.Close()
                iErr = ex.ToString : Return False
            End Try
        End Function
        ''' <summary>
        ''' IDIN goes inside IN (...) as given and must be a comma-separated list of integer ids,
        ''' for example "4,7,9". An empty list produces "in ( )", which SQL Server rejects, so the
        ''' method returns False with the exception text.
        ''' </summary>
        Public Function _DeleteRowById_IN(ByVal IDIN As String, ByRef iErr As String) As Boolean
            Dim SQL As String = " Delete From TBL_Report_A_SOSTITUZIONE " &
            " Where IdTBL_Report_A_SOSTITUZIONE in ( " & IDIN & ")"
            Dim cn As New SqlConnection()
            Try
                Dim StringaConnessione As String = PublicVariabili.Connessione._StringheDiConnessione.StringaDati
                cn.ConnectionString = StringaConnessione
                Try
                    If cn.State = ConnectionState.Closed Then cn.Open()
                Catch
                    iErr = "Attenzione !!!" & vbCrLf & " Non risulta esserci connessione con il Server" & vbCrLf & "Impossibile continuare " : Return False
                End Try
                Dim ObjCom As SqlCommand = cn.CreateCommand
                ObjCom.CommandText = SQL
                ObjCom.Connection = cn
                ObjCom.ExecuteNonQuery()
                If cn.State <> ConnectionState.Closed Then cn.Close()
                Return True
            Catch ex As Exception
                If cn.State <> ConnectionState.Closed Then cn.Close()
                iErr = ex.ToString : Return False
            End Try
        End Function
        ''' <summary>
        ''' Adds the 18 shared parameters, all as VarChar, for insert and update. Most text fields
        ''' are trimmed and upper-cased, so stored values are normalised. Those fields must not be
        ''' Nothing, or the call throws and the calling method returns False. The fields joined to
        ''' "" (CodTipoScuola, CodMateria, CodEditore, CodProdotto, AnnoAdo) keep their case and
        ''' spacing, and Nothing becomes an empty string. The method is Shared because it uses no
        ''' instance state.
        ''' </summary>
        Private Shared Sub AggiungiParametri(ByVal ObjCom As SqlCommand, ByVal iClasse As CALRIRIA.DATABASE.Mapping.DATI.TBL.TBL_Report_A_SOSTITUZIONE)
            ObjCom.Parameters.Add("@CodTipoScuola", SqlDbType.VarChar).Value = "" & iClasse.CodTipoScuola
            ObjCom.Parameters.Add("@CodScuola", SqlDbType.VarChar).Value = iClasse.CodScuola.ToUpper.Trim()
            ObjCom.Parameters.Add("@Classe", SqlDbType.VarChar).Value = iClasse.Classe.ToUpper.Trim()
            ObjCom.Parameters.Add("@Sezione", SqlDbType.VarChar).Value = iClasse.Sezione.ToUpper.Trim()
            ObjCom.Parameters.Add("@CodSperimentazione", SqlDbType.VarChar).Value = iClasse.CodSperimentazione.ToUpper.Trim()
            ObjCom.Parameters.Add("@Combinazione", SqlDbType.VarChar).Value = iClasse.Combinazione.ToUpper.Trim()
            ObjCom.Parameters.Add("@CodISBN", SqlDbType.VarChar).Value = iClasse.CodISBN.ToUpper.Trim()
            ObjCom.Parameters.Add("@CodMateria", SqlDbType.VarChar).Value = "" & iClasse.CodMateria
            ObjCom.Parameters.Add("@CodEditore", SqlDbType.VarChar).Value = "" & iClasse.CodEditore
            ObjCom.Parameters.Add("@NuovaAdozione", SqlDbType.VarChar).Value = iClasse.NuovaAdozione.ToUpper.Trim()
            ObjCom.Parameters.Add("@Consigliato", SqlDbType.VarChar).Value = iClasse.Consigliato.ToUpper.Trim()
            ObjCom.Parameters.Add("@DaAcquistare", SqlDbType.VarChar).Value = iClasse.DaAcquistare.ToUpper.Trim()
            ObjCom.Parameters.Add("@Disciplina", SqlDbType.VarChar).Value = iClasse.Disciplina.ToUpper.Trim()
            ObjCom.Parameters.Add("@CodProdotto", SqlDbType.VarChar).Value = "" & iClasse.CodProdotto
            ' The year is sent as text, so a number such as 3 becomes "3" and SQL Server converts
            ' it to the column's type.
            ObjCom.Parameters.Add("@AnnoAdo", SqlDbType.VarChar).Value = "" & iClasse.AnnoAdo
            ObjCom.Parameters.Add("@Tipologia", SqlDbType.VarChar).Value = iClasse.Tipologia.ToUpper.Trim()
            ObjCom.Parameters.Add("@CodTet", SqlDbType.VarChar).Value = iClasse.CodTet.ToUpper.Trim()
            ObjCom.Parameters.Add("@PossessoAgenti", SqlDbType.VarChar).Value = iClasse.PossessoAgenti.ToUpper.Trim()
        End Sub
    End Class
End Namespace
