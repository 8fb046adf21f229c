Namespace Query.DATI.TBL
    ''' <summary>
    ''' Reads and writes TBL_DOCENTE rows by building SQL text from a TBL_DOCENTE mapping object or
    ''' from raw strings. Reads go through Query.Application.Dbbind.PopolaDATI and return a
    ''' DataTable, or Nothing on an exception. Writes open their own SqlConnection from
    ''' PublicVariabili.Connessione._StringheDiConnessione.StringaDati and return True or False,
    ''' with any message left in the ByRef error string.
    ''' </summary>
    Public Class Docente
        ''' <summary>
        ''' Returns every TBL_DOCENTE column for rows matching whichever of Codice, CodFis and
        ''' Denominazione are non-blank, each trimmed and compared by equality. Blank filters add
        ''' nothing, so an object with all three blank returns the whole table.
        ''' </summary>
        Public Function GetRecord(ByVal iClasse As Mapping.DATI.TBL.TBL_DOCENTE,
                                  ByVal iFlagLike As Boolean,
                                  ByVal iOrderBy As String,
                                  ByRef iErr As String) As DataTable


            Dim vSQL As String
            ' xAlnerel is read through isnull(...,1), so a stored NULL comes back as 1. The "WHERE
            ' 1=1" opener lets each later filter be appended with a leading AND without checking
            ' whether it is the first condition.
            vSQL = "SELECT  [Codice],[Titolo],[Nome],[Cognome],[Denominazione],[Sesso],[DataNascita]," &
                   "          [ComuneNascita],[ProvNascita],[CodFis],[CodiceGruppoMaterie],[Materia]," &
                   "         [CodScuole_Scuole],        [CodSede_Scuole],[Presidenza]," &
                   "        [Indirizzo],[Comune],[Prov],        Cap,[Telefono1],[TipoTelefono1],[Telefono2]," &
                   "        [TipoTelefono2],[Email],[GiornoLibero],Note,ISNote,isnull(xAlnerel,1) xAlnerel," &
                   "        IdUtente,Utente,DataIns,DataMod,isOVHUpdated,DataOVHUpdated " &
                   " FROM TBL_DOCENTE " &
                   " WHERE 1=1"
            ' Each filter value is trimmed and its single quotes are doubled, so O'NEIL becomes
            ' 'O''NEIL' inside the literal. The three fields must be non-Nothing strings: .Trim on
            ' Nothing throws here, outside the Try, so that exception reaches the caller.
            vSQL = vSQL & IIf(iClasse.Codice.Trim.Length > 0, " AND Codice='" & iClasse.Codice.Trim.Replace("'", "''") & "'", "")
            vSQL = vSQL & IIf(iClasse.CodFis.Trim.Length > 0, " AND CodFis='" & iClasse.CodFis.Trim.Replace("'", "''") & "'", "")

            vSQL = vSQL & IIf(iClasse.Denominazione.Trim.Length > 0, " AND Denominazione='" & iClasse.Denominazione.Trim.Replace("'", "''") & "'", "")

            ' iOrderBy is appended verbatim after ORDER BY, so it must already be valid SQL such
            ' as "Cognome, Nome". A blank or whitespace-only string skips ordering.
            If iOrderBy.Trim.Length <> 0 Then
                vSQL += " Order By " & iOrderBy
            End If
            Dim vDtReturn As DataTable
            Try
                ' Exceptions from PopolaDATI become a Nothing return with the message in iErr. On
                ' success iErr holds whatever PopolaDATI left there, so callers test both the
                ' returned table and iErr.
                vDtReturn = Query.Application.Dbbind.PopolaDATI(vSQL, iErr)
            Catch ex As Exception
                iErr = ex.Message.ToString
                vDtReturn = Nothing
            End Try
            Return vDtReturn
        End Function
        ''' <summary>
        ''' Uses the same Codice and Denominazione filters as GetRecord, but LEFT OUTER JOINs
        ''' Tbl_DocenteMappa on Codice = Codice_Docenti. A teacher with no map row still appears
        ''' once with NULL map fields. A teacher with several map rows appears once per distinct
        ''' combination of the selected values. CodSede_Scuole and Presidenza come from the map
        ''' table, with Istituto aliased as Presidenza, so the column names match GetRecord's
        ''' result.
        ''' </summary>
        Public Function GetRecordMappaIstituti(ByVal iClasse As Mapping.DATI.TBL.TBL_DOCENTE,
                                  ByVal iFlagLike As Boolean,
                                  ByVal iOrderBy As String,
                                  ByRef iErr As String) As DataTable
            ' Columns that exist in both tables are qualified with their table name, and DISTINCT
            ' collapses identical rows produced by the join. Here xAlnerel is read without isnull,
            ' so a stored NULL comes back as DBNull rather than 1.
            Dim vSQL As String = "SELECT  distinct [Codice],[Titolo],[Nome],[Cognome],[Denominazione],[Sesso],[DataNascita]," &
                                 "          [ComuneNascita],[ProvNascita],[CodFis],Tbl_Docente.CodiceGruppoMaterie,Tbl_Docente.Materia," &
                                 "         Tbl_Docente.CodScuole_Scuole," &
                                 "        Tbl_DocenteMappa.CodSede_Scuole,Tbl_DocenteMappa.Istituto Presidenza," &
                                 "        [Indirizzo],[Comune],[Prov]," &
                                 "        Cap,[Telefono1],[TipoTelefono1],[Telefono2]," &
                                 "        [TipoTelefono2],[Email],[GiornoLibero],Note,ISNote,xAlnerel," &
                                 "        Tbl_Docente.IdUtente,Tbl_Docente.Utente,Tbl_Docente.DataIns,Tbl_Docente.DataMod,isOVHUpdated,DataOVHUpdated " &
                                 " FROM Tbl_Docente LEFT OUTER JOIN" &
                                 "        Tbl_DocenteMappa ON Tbl_Docente.CODICE= Tbl_DocenteMappa.Codice_Docenti " &
                                 " WHERE 1=1"
            ' Codice and Denominazione are unqualified; SQL Server resolves each to the one joined
            ' table that has it, and would reject the query as ambiguous if both tables had a
            ' column of that name.
            vSQL = vSQL & IIf(iClasse.Codice.Trim.Length > 0, " AND Codice='" & iClasse.Codice.Trim.Replace("'", "''") & "'", "")
            vSQL = vSQL & IIf(iClasse.Denominazione.Trim.Length > 0, " AND Denominazione='" & iClasse.Denominazione.Trim.Replace("'", "''") & "'", "")

            If iOrderBy.Trim.Length <> 0 Then
                vSQL += " Order By " & iOrderBy
            End If
            Dim vDtReturn As DataTable
            Try
                vDtReturn = Query.Application.Dbbind.PopolaDATI(vSQL, iErr)
            Catch ex As Exception
                iErr = ex.Message.ToString
                vDtReturn = Nothing
            End Try
            Return vDtReturn
        End Function
        ''' <summary>
        ''' Works like GetRecordMappaIstituti, but joins the map on CodFis = codfis_docenti and
        ''' keeps only map rows whose CodSede_Scuole equals iCodiceScuola. Because that WHERE tests
        ''' a column of the outer-joined table, teachers without a matching map row are dropped, so
        ''' the LEFT JOIN behaves as an inner join.
        ''' </summary>
        Public Function GetRecordMappaIstituti_ByCodiceScuola(ByVal iClasse As Mapping.DATI.TBL.TBL_DOCENTE,
                                                                    ByVal iCodiceScuola As String,
                                  ByVal iFlagLike As Boolean,
                                  ByVal iOrderBy As String,
                                  ByRef iErr As String) As DataTable
            ' This is a multi-line literal whose line breaks become whitespace in the SQL. The
            ' sede condition is already part of the literal, so the later AND clauses follow it
            ' directly. iCodiceScuola only has its quotes doubled and is not trimmed, so
            ' surrounding spaces stay in the compared value.
            Dim vSQL As String = "SELECT  distinct [Codice],[Titolo],[Nome],[Cognome],[Denominazione],[Sesso],[DataNascita],  
        [ComuneNascita],[ProvNascita],[CodFis],Tbl_Docente.CodiceGruppoMaterie,Tbl_Docente.Materia, 
        Tbl_Docente.CodScuole_Scuole,
        Tbl_DocenteMappa.CodSede_Scuole,Tbl_DocenteMappa.Istituto Presidenza,
        [Indirizzo],[Comune],[Prov],
        Cap,[Telefono1],[TipoTelefono1],[Telefono2],
        [TipoTelefono2],[Email],[GiornoLibero],Note,ISNote,xAlnerel,
        Tbl_Docente.IdUtente,Tbl_Docente.Utente,Tbl_Docente.DataIns,Tbl_Docente.DataMod,isOVHUpdated,DataOVHUpdated
  FROM Tbl_Docente LEFT OUTER JOIN 
       Tbl_DocenteMappa ON Tbl_Docente.CodFis= Tbl_DocenteMappa.codfis_docenti  
where Tbl_DocenteMappa.CodSede_Scuole='" & Replace(iCodiceScuola, "'", "''") & "'
"

            vSQL = vSQL & IIf(iClasse.Codice.Trim.Length > 0, " AND Codice='" & iClasse.Codice.Trim.Replace("'", "''") & "'", "")
            vSQL = vSQL & IIf(iClasse.Denominazione.Trim.Length > 0, " AND Denominazione='" & iClasse.Denominazione.Trim.Replace("'", "''") & "'", "")

            If iOrderBy.Trim.Length <> 0 Then
                vSQL += " Order By " & iOrderBy
            End If
            Dim vDtReturn As DataTable
            Try
                vDtReturn = Query.Application.Dbbind.PopolaDATI(vSQL, iErr)
            Catch ex As Exception
                iErr = ex.Message.ToString
                vDtReturn = Nothing
            End Try
            Return vDtReturn
        End Function
        ''' <summary>
        ''' Returns each teacher joined to every Tbl_DocenteMappaClassi row with the same Codice.
        ''' The comma join with its condition in WHERE is an inner join, so a teacher with three
        ''' class rows gives three rows and one with none gives no rows. Tbl_DocenteMappaClassi.*
        ''' appends all of that table's columns after the teacher columns.
        ''' </summary>
        Public Function GetRecordconMappaClassi(ByVal iClasse As Mapping.DATI.TBL.TBL_DOCENTE,
                                  ByVal iFlagLike As Boolean,
                                  ByVal iOrderBy As String,
                                  ByRef iErr As String) As DataTable


            Dim vSQL As String
            vSQL = "SELECT  [Codice],[Titolo],[Nome],[Cognome],[Denominazione],[Sesso],[DataNascita]," &
                   "          [ComuneNascita],[ProvNascita],[CodFis],[CodiceGruppoMaterie],[Materia]," &
                   "         [CodScuole_Scuole],[CodSede_Scuole],[Presidenza],[Indirizzo],[Comune],[Prov]," &
                   "        Cap,[Telefono1],[TipoTelefono1],[Telefono2]," &
                   "        [TipoTelefono2],[Email],[GiornoLibero],Note,ISNote,xAlnerel,isOVHUpdated,DataOVHUpdated," &
                   "        Tbl_DocenteMappaClassi.* " &
                   " FROM TBL_DOCENTE,Tbl_DocenteMappaClassi " &
                   " WHERE tbl_docente.codice =Tbl_docenteMappaClassi.Codice_Docenti"
            vSQL = vSQL & IIf(iClasse.Codice.Trim.Length > 0, " AND Codice='" & iClasse.Codice.Trim.Replace("'", "''") & "'", "")

            vSQL = vSQL & IIf(iClasse.Denominazione.Trim.Length > 0, " AND Denominazione='" & iClasse.Denominazione.Trim.Replace("'", "''") & "'", "")
            ' As in GetRecord, a non-blank iOrderBy is appended verbatim; column names shared by
            ' both tables need a table prefix to avoid an ambiguity error.
            If iOrderBy.Trim.Length > 0 Then vSQL += " Order By " & iOrderBy
            Dim vDtReturn As DataTable
            Try
                vDtReturn = Query.Application.Dbbind.PopolaDATI(vSQL, iErr)
            Catch ex As Exception
                iErr = ex.Message.ToString
                vDtReturn = Nothing
            End Try
            Return vDtReturn
        End Function
        ''' <summary>
        ''' Builds the widest teacher listing: each teacher with map data, class assignments, a
        ''' weekly timetable summary from Tbl_DocenteOrari and the matching Tbl_MaterieMinisteriali
        ''' row. Every join is LEFT, so teachers with no class or timetable rows are kept unless a
        ''' WHERE filter removes them. icodSede limits the rows to one sede,
        ''' iElencoCodiciGruppoMaterie limits them to a list of subject groups, and
        ''' iFlagTagliaCampoSezione shortens Sezione. The SQL is assembled in pieces because the
        ''' select list depends on the flag and on icodSede.
        ''' </summary>
        Public Function GetRecordconMappaClassieMaterie_FoglioScuola(ByVal iClasse As Mapping.DATI.TBL.TBL_DOCENTE,
                                  ByVal icodSede As String,
                                  ByVal iElencoCodiciGruppoMaterie As String,
                                  ByVal iFlagTagliaCampoSezione As Boolean,
                                  ByVal iOrderBy As String,
                                  ByRef iErr As String) As DataTable

            ' Missing class data is replaced with defaults: Classe becomes 0, and further down the
            ' text codes become empty strings and Disciplina falls back to the teacher's own
            ' Materia when it is NULL.
            Dim vSQL As String = "SELECT  DISTINCT        [Codice], [Titolo], [Nome], [Cognome], [Denominazione], [Sesso], [DataNascita], 
        [ComuneNascita],[ProvNascita],TBL_DOCENTE.[CodFis],Tbl_DocenteMappa.CodiceGruppoMaterie,
        Tbl_DocenteMappa.Materia, 
        tbl_docente.CodScuole_Scuole, Tbl_DocenteMappa.CodSede_Scuole,tbl_docentemappa.Istituto Presidenza,
        [Indirizzo],[Comune],[Prov],
        Cap,[Telefono1],[TipoTelefono1],[Telefono2],
        [TipoTelefono2],[Email],[GiornoLibero],Note,ISNote,xAlnerel,isOVHUpdated,DataOVHUpdated,
        Tbl_DocenteMappaClassi.id ,Tbl_DocenteMappaClassi.Codice_Docenti ,
        isnull(Tbl_DocenteMappaClassi.Classe,0) Classe ,
"
            ' When the flag is False, Sezione is returned whole. When it is True, only the first
            ' character is kept, so a section 'AB' becomes 'A' and a NULL becomes ''.
            If Not iFlagTagliaCampoSezione Then
                vSQL &= "        isnull(Tbl_DocenteMappaClassi.sezione,'') Sezione ,
"
            Else
                vSQL &= "       SUBSTRING( isnull(Tbl_DocenteMappaClassi.sezione,''),1,1) Sezione ,
"
            End If
            ' Orario joins the six day strings from the Torario subquery with +, which
            ' concatenates strings in SQL Server. A teacher with no Tbl_DocenteOrari row has NULL
            ' for every day, so Orario is NULL under the default null-concatenation setting. Sort
            ' defaults to 0 when no ministerial subject matches.
            vSQL &= "        isnull(Tbl_DocenteMappaClassi.CodiceSperim_Mappa,'') CodiceSperim_Mappa ,  
        isnull(Tbl_DocenteMappaClassi.CodiceSpecializ_Mappa,'') CodiceSpecializ_Mappa ,
        isnull(Tbl_DocenteMappaClassi.Cod_Materie,'') Cod_Materie ,
        isnull(Tbl_DocenteMappaClassi.Disciplina,tbl_docente.Materia) Disciplina  ,
        Tbl_DocenteMappaClassi.Idutente , 
        Tbl_DocenteMappaClassi.Utente ,Tbl_DocenteMappaClassi.DataIns ,Tbl_DocenteMappaClassi.DataMod, 
        isnull(Tbl_MaterieMinisteriali.Sort,0) Sort,
        ( Torario.Lun + Torario.Mar + Torario.Mer + Torario.Gio + Torario.Ven + Torario.Sab) Orario,"
            ' When a sede is given, a class row without its own CodSede_Scuole reports icodSede
            ' instead: with icodSede 'S01' and a NULL class sede, the result is 'S01'. Without a
            ' sede, the raw column is returned, NULLs included.
            If icodSede.Trim.Length > 0 Then
                vSQL &= "        isnull(Tbl_DocenteMappaClassi.CodSede_Scuole,'" & icodSede.Trim.Replace("'", "''") & "')CodSede_Scuole 
"
            Else
                vSQL &= " Tbl_DocenteMappaClassi.CodSede_Scuole
"
            End If
            ' CONTROLLO defaults to 'N' when no ministerial subject matches the map's
            ' CodiceGruppoMaterie. The leading comma closes the previous column, which ends
            ' without a comma in both branches above.
            vSQL &= ",isnull(Tbl_MaterieMinisteriali.CONTROLLO,'N') CONTROLLO 
"

            ' Class rows, timetable rows and map rows are all joined on CodFis, not Codice. In the
            ' Torario subquery each day string loses its '@' characters and has '#' turned into
            ' 'X'. If the result is not seven underscores, it is prefixed with the day name, so
            ' lun '#__#___' becomes 'Lun X__X___'; otherwise a run of spaces is returned.
            vSQL &= "   FROM TBL_DOCENTE 
   LEFT JOIN Tbl_DocenteMappaClassi on tbl_docente.CodFis =Tbl_docenteMappaClassi.codfis_docenti  
   LEFT join (
       Select codfis,  
		CASE   
			WHEN replace( replace(lun,'@',''),'#','X')<>'_______' THEN 'Lun ' + replace( replace(lun,'@',''),'#','X') 
			ELSE '           '
		END LUN,
      CASE  
			WHEN replace( replace(MAR,'@',''),'#','X')<>'_______' THEN ' Mar ' + replace( replace(mar,'@',''),'#','X')
			ELSE '            '
		END MAR,
       CASE  
			WHEN replace( replace(mer,'@',''),'#','X')<>'_______' THEN ' Mer ' + replace( replace(mer,'@',''),'#','X')
			ELSE '            '
		END mer,
       CASE  
			WHEN replace( replace(gio,'@',''),'#','X')<>'_______' THEN ' Gio ' + replace( replace(gio,'@',''),'#','X')
			ELSE '            '
		END gio,
       CASE  
			WHEN replace( replace(ven,'@',''),'#','X')<>'_______' THEN ' Ven ' + replace( replace(ven,'@',''),'#','X')
			ELSE '            '
		END ven,
		        CASE  
			WHEN replace( replace(sab,'@',''),'#','X')<>'_______' THEN ' Sab ' + replace( replace(sab,'@',''),'#','X')
			ELSE '            '
		END sab
       From  Tbl_DocenteOrari
        ) Torario on tbl_docente.CodFis=  Torario.codfis 
   LEFT JOIN Tbl_DocenteMappa ON Tbl_Docente.CodFis= Tbl_DocenteMappa.codfis_docenti
"
            ' Tbl_MaterieMinisteriali is LEFT JOINed by matching the map's CodiceGruppoMaterie to
            ' Cod; it feeds the Sort and CONTROLLO columns selected above.
            If CALRIRIA.STRUTTURE.XmlConfig.ConnectionString.AnnoSocialeGlobale < 2024 Then
                vSQL &= "  LEFT JOIN (SELECT * FROM Tbl_MaterieMinisteriali) Tbl_MaterieMinisteriali  on tbl_docentemappa.CodiceGruppoMaterie=Tbl_MaterieMinisteriali.Cod 
"
            Else
                vSQL &= "  LEFT JOIN (SELECT * FROM Tbl_MaterieMinisteriali) Tbl_MaterieMinisteriali  on tbl_docentemappa.CodiceGruppoMaterie=Tbl_MaterieMinisteriali.Cod 
"
            End If
            ' Opens the WHERE with 1=1 so that each optional filter below can start with AND.
            vSQL &= " WHERE 1=1"
            vSQL = vSQL & IIf(iClasse.Codice.Trim.Length > 0, " AND Codice='" & iClasse.Codice.Trim.Replace("'", "''") & "'", "")
            vSQL = vSQL & IIf(iClasse.Denominazione.Trim.Length > 0, " AND Denominazione='" & iClasse.Denominazione.Trim.Replace("'", "''") & "'", "")
            ' iElencoCodiciGruppoMaterie goes into IN ( ) unchanged, so the caller passes
            ' ready-made SQL list text, such as "'A01','A02'" for string codes. Filtering on
            ' Tbl_DocenteMappa in the WHERE drops teachers who have no map row.
            vSQL = vSQL & IIf(iElencoCodiciGruppoMaterie.Trim.Length > 0, " AND Tbl_DocenteMappa.CodiceGruppoMaterie IN (" & iElencoCodiciGruppoMaterie & ")", "")
            ' With a sede, the map row must be at that sede, and the class row must be at that
            ' sede or have none. The isnull makes a NULL class sede count as a match, so teachers
            ' with no class rows at all also pass, because their whole class join is NULL.
            vSQL = vSQL & IIf(icodSede.Trim.Length > 0, " AND Tbl_DocenteMappa.CodSede_Scuole='" & icodSede.Trim.Replace("'", "''") & "' AND isnull(Tbl_DocenteMappaClassi.CodSede_Scuole,'" & icodSede.Trim.Replace("'", "''") & "')='" & icodSede.Trim.Replace("'", "''") & "'", "")

            If iOrderBy.Trim.Length > 0 Then vSQL += " Order By " & iOrderBy
            Dim vDtReturn As DataTable
            Try
                vDtReturn = Query.Application.Dbbind.PopolaDATI(vSQL, iErr)
            Catch ex As Exception
                iErr = ex.Message.ToString
                vDtReturn = Nothing
            End Try
            Return vDtReturn
        End Function
        ''' <summary>
        ''' Runs SELECT iCampi FROM TBL_DOCENTE WHERE iWhere, with optional GROUP BY and ORDER BY,
        ''' inserting every piece verbatim. There is no 1=1 default, so iWhere must hold a
        ''' condition; pass "1=1" to select every row, since a blank iWhere leaves WHERE with
        ''' nothing after it.
        ''' </summary>
        Public Function GetParametrico(ByVal iCampi As String,
                                       ByVal iWhere As String,
                                       ByVal iGroupBy As String,
                                       ByVal iOrderBy As String,
                                       ByRef err As String) As DataTable
            Dim vSql As String
            vSql = " SELECT " & iCampi & " FROM  TBL_DOCENTE WHERE " & iWhere
            If iGroupBy.Trim.Length > 0 Then vSql += " Group By " & iGroupBy
            If iOrderBy.Trim.Length > 0 Then vSql = vSql & " Order By " & iOrderBy
            Dim vDtReturn As DataTable
            Try
                vDtReturn = Query.Application.Dbbind.PopolaDATI(vSql, err)
            Catch ex As Exception
                err = ex.Message.ToString
                vDtReturn = Nothing
            End Try
            Return vDtReturn


        End Function
        ''' <summary>
        ''' Overwrites every editable column of the row whose Codice equals the trimmed
        ''' iClasse.Codice, and sets DataMod to the server's getdate(). Most text fields are
        ''' upper-cased and trimmed before their quotes are doubled, while Titolo, CodFis,
        ''' CodiceGruppoMaterie and both phone numbers only have quotes doubled. Returns True once
        ''' the command runs without an exception, whatever the number of rows it changed.
        ''' </summary>
        Public Function _UpdateRowById(ByVal iClasse As Mapping.DATI.TBL.TBL_DOCENTE, ByRef iErr As String) As Boolean

            Dim vSQLInsert As String
            vSQLInsert = " Update TBL_DOCENTE " &
                         "   set Titolo        ='" & Replace(iClasse.Titolo, "'", "''") & "'" &
                         "      ,nome          ='" & iClasse.Nome.ToUpper.Trim.Replace("'", "''") & "'" &
                         "      ,Cognome      ='" & iClasse.Cognome.ToUpper.Trim.Replace("'", "''") & "'" &
                         "      ,Denominazione       ='" & iClasse.Denominazione.ToUpper.Trim.Replace("'", "''") & "'" &
                         "      ,sesso ='" & iClasse.Sesso.ToUpper.Trim.Replace("'", "''") & "'"
            ' DataNascita is written as 'yyyyMMdd' only when its year is after 1945; a 1970 birth
            ' on 12 March gives '19700312'. Otherwise the column is left out of the SET list and
            ' keeps its stored value, whereas _InsertNewRow writes NULL in that case.
            If iClasse.DataNascita.Year > 1945 Then
                vSQLInsert &= ",DataNascita='" & iClasse.DataNascita.ToString("yyyyMMdd") & "'"
            End If

            ' Every piece from here on starts with a comma, so the list stays valid whether or not
            ' DataNascita was added. The booleans ISNote, xAlnerel and isOVHUpdated are written as
            ' 1 or 0, and IdUtente is written as an unquoted number.
            vSQLInsert &= "      ,ComuneNascita  ='" & iClasse.ComuneNascita.ToUpper.Trim.Replace("'", "''") & "'" &
                          "      ,ProvNascita  ='" & iClasse.ProvNascita.ToUpper.Trim.Replace("'", "''") & "'" &
                          "      ,CodFis  ='" & Replace(iClasse.CodFis, "'", "''") & "'" &
                          "      ,CodiceGruppoMaterie  ='" & Replace(iClasse.CodiceGruppoMaterie, "'", "''") & "'" &
                          "      ,Materia  ='" & iClasse.Materia.ToUpper.Trim.Replace("'", "''") & "'" &
                          "      ,CodScuole_Scuole  ='" & iClasse.CodScuole_Scuole.ToUpper.Trim.Replace("'", "''") & "'" &
                          "      ,indirizzo  ='" & iClasse.Indirizzo.ToUpper.Trim.Replace("'", "''") & "'" &
                          "      ,Comune  ='" & iClasse.Comune.ToUpper.Trim.Replace("'", "''") & "'" &
                          "      ,Prov  ='" & iClasse.Prov.ToUpper.Trim.Replace("'", "''") & "'" &
                          "      ,Cap  ='" & iClasse.Cap.ToUpper.Trim.Replace("'", "''") & "'" &
                          "      ,Telefono1  ='" & Replace(iClasse.Telefono1, "'", "''") & "'" &
                          "      ,Telefono2  ='" & Replace(iClasse.Telefono2, "'", "''") & "'" &
                          "      ,TipoTelefono1  ='" & iClasse.TipoTelefono1.ToUpper.Trim.Replace("'", "''") & "'" &
                          "      ,TipoTelefono2  ='" & iClasse.TipoTelefono2.ToUpper.Trim.Replace("'", "''") & "'" &
                          "      ,Email  ='" & iClasse.Email.ToUpper.Trim.Replace("'", "''") & "'" &
                          "      ,GiornoLibero  ='" & iClasse.GiornoLibero.ToUpper.Trim.Replace("'", "''") & "'" &
                          "      ,Note  ='" & iClasse.Note.ToUpper.Trim.Replace("'", "''") & "'" &
                          "      ,ISNote  =" & IIf(iClasse.ISNote, 1, 0) &
                          "      ,IdUtente  =" & iClasse.IdUtente &
                          "      ,Utente  ='" & iClasse.Utente.ToUpper.Trim.Replace("'", "''") & "'" &
                          "      ,xAlnerel=" & IIf(iClasse.xAlnerel, 1, 0) &
                          "      ,DataMod=getdate()" &
                          "      ,isOVHUpdated=" & IIf(iClasse.isOVHUpdated, 1, 0)
            ' DataOVHUpdated is written down to the minute ('yyyyMMdd HH:mm') when its year is
            ' after 2000. Otherwise it is set to NULL, so a default DateTime, whose year is 1,
            ' clears the column.
            If iClasse.DataOVHUpdated.Year > 2000 Then
                vSQLInsert &= " ,DataOVHUpdated='" & iClasse.DataOVHUpdated.ToString("yyyyMMdd HH:mm") & "'"

            Else
                vSQLInsert &= " ,DataOVHUpdated=null"
            End If

            ' Codice is trimmed here but not upper-cased, while _InsertNewRow stores it
            ' upper-cased, so whether the cases must match depends on the column's collation.
            vSQLInsert &= " Where Codice ='" & iClasse.Codice.Trim.Replace("'", "''") & "'"

            Try
                ' Each write opens a new connection from the StringaDati connection string. If
                ' opening fails, the method returns False with a fixed Italian message instead of
                ' the exception text.
                Dim mycon As String = PublicVariabili.Connessione._StringheDiConnessione.StringaDati
                Dim conn As New SqlClient.SqlConnection() With {.ConnectionString = mycon}
                Try
                    If conn.State = ConnectionState.Closed Then
                        conn.Open()
                    End If
                Catch
                    iErr = "Attenzione !!!" & vbCrLf & " Non risulta esserci connessione con il Server" & vbCrLf & "Impossibile continuare "
                    Return False
                End Try

                ' CreateCommand already binds the command to conn; the later Connection assignment
                ' sets the same connection again.
                Dim cmd As SqlClient.SqlCommand = conn.CreateCommand
                cmd.CommandText = vSQLInsert


                cmd.Connection = conn
                Try
                    ' The Finally closes the connection whether or not the command throws. Any
                    ' exception then reaches the outer Catch, which stores ex.ToString, including
                    ' the stack trace, in iErr.
                    cmd.ExecuteNonQuery()
                Finally
                    If conn.State <> ConnectionState.Closed Then
                        conn.Close()
                    End If
                End Try
                Return True
            Catch ex As Exception
                iErr = ex.ToString
                Return False
            End Try

        End Function
        ''' <summary>
        ''' Inserts a new row for iClasse, or hands over to _UpdateRowById. A TBL_DOCENTE is built
        ''' from iClasse.Codice through its constructor, which also receives iErr. If that object's
        ''' Codice comes back blank the INSERT runs; otherwise the update runs.
        ''' </summary>
        Public Function _InsertNewRow(ByVal iClasse As Mapping.DATI.TBL.TBL_DOCENTE, ByRef iErr As String) As Boolean
            Dim vTestDocente As New Mapping.DATI.TBL.TBL_DOCENTE(iClasse.Codice, iErr)
            ' The lookup shares iErr with the insert, and the insert path never clears it, so a
            ' message from here can remain in iErr even when the method returns True.
            Dim vDttest As DataTable = Me.GetRecord(vTestDocente, False, "", iErr)
            If Not vTestDocente.Codice.Trim.Length > 0 Then
                Dim vSQLInsert As String
                ' The column list must stay in the same order as the VALUES pieces appended below;
                ' xAlnerel precedes IdUtente in both. CodSede_Scuole, Presidenza, DataIns and
                ' DataMod are not listed, so they receive their database default or NULL.
                vSQLInsert = " INSERT INTO TBL_DOCENTE (Codice,[Titolo],[Nome],[Cognome],[Denominazione],[Sesso],[DataNascita], " &
                             "         [ComuneNascita],[ProvNascita],[CodFis],[CodiceGruppoMaterie],[Materia]," &
                             "         [CodScuole_Scuole],[Indirizzo],[Comune],[Prov]," &
                             "        Cap,[Telefono1],[TipoTelefono1],[Telefono2]," &
                             "        [TipoTelefono2],[Email],[GiornoLibero],Note,ISNote,xAlnerel,IdUtente,Utente,isOVHUpdated,DataOVHUpdated)" &
                             "  VALUES (" & _
            "'" & iClasse.Codice.ToUpper.Trim.Replace("'", "''") & "'," & _
            "'" & Replace(iClasse.Titolo, "'", "''") & "'," & _
             "'" & iClasse.Nome.ToUpper.Trim.Replace("'", "''") & "'," & _
             "'" & iClasse.Cognome.ToUpper.Trim.Replace("'", "''") & "'," & _
             "'" & iClasse.Denominazione.ToUpper.Trim.Replace("'", "''") & "'," & _
             "'" & iClasse.Sesso.ToUpper.Trim.Replace("'", "''") & "',"
                ' Births in years up to 1945 are stored as NULL; later years are stored as
                ' 'yyyyMMdd'. Each branch ends with its own comma before the next value.
                If iClasse.DataNascita.Year > 1945 Then
                    vSQLInsert &= "'" & iClasse.DataNascita.ToString("yyyyMMdd") & "',"
                Else

                    vSQLInsert &= "NULL,"
                End If


                ' Quote handling differs from field to field: ProvNascita, CodFis, Prov, Cap and
                ' Telefono1 only have their quotes doubled, while Telefono2 is also upper-cased
                ' and trimmed, unlike in _UpdateRowById.
                vSQLInsert &= "'" & iClasse.ComuneNascita.ToUpper.Trim.Replace("'", "''") & "','" & _
                               Replace(iClasse.ProvNascita, "'", "''") & "','" & _
                               Replace(iClasse.CodFis, "'", "''") & "','" & _
                               iClasse.CodiceGruppoMaterie.ToUpper.Trim.Replace("'", "''") & "','" & _
                               iClasse.Materia.ToUpper.Trim.Replace("'", "''") & "','" & _
                               iClasse.CodScuole_Scuole.ToUpper.Trim.Replace("'", "''") & "','" & _
                                iClasse.Indirizzo.ToUpper.Trim.Replace("'", "''") & "','" & _
                                iClasse.Comune.ToUpper.Trim.Replace("'", "''") & "','" & _
                                Replace(iClasse.Prov, "'", "''") & "','" & _
                                Replace(iClasse.Cap, "'", "''") & "','" & _
                                Replace(iClasse.Telefono1, "'", "''") & "','" & _
                                iClasse.TipoTelefono1.ToUpper.Trim.Replace("'", "''") & "','" & _
                                iClasse.Telefono2.ToUpper.Trim.Replace("'", "''") & "','" & _
                                iClasse.TipoTelefono2.ToUpper.Trim.Replace("'", "''") & "','" & _
                                iClasse.Email.ToUpper.Trim.Replace("'", "''") & "','" & _
                                iClasse.GiornoLibero.ToUpper.Trim.Replace("'", "''") & "','" & _
                                iClasse.Note.ToUpper.Trim.Replace("'", "''") & "'," & _
                                IIf(iClasse.ISNote, 1, 0) & "," & _
                                IIf(iClasse.xAlnerel, 1, 0) & "," & _
                                iClasse.IdUtente & "," & _
                                "'" & iClasse.Utente.ToUpper.Trim.Replace("'", "''") & "'," & _
                                IIf(iClasse.isOVHUpdated, 1, 0) & ","

                ' When DataOVHUpdated's year is after 2000, the row gets the server's current time
                ' through getdate() rather than the date carried by iClasse. Any earlier year
                ' stores NULL.
                If iClasse.DataOVHUpdated.Year > 2000 Then
                    vSQLInsert &= "getdate()"
                Else
                    vSQLInsert &= "null"
                End If

                vSQLInsert &= ")"

                Try
                    Dim mycon As String = PublicVariabili.Connessione._StringheDiConnessione.StringaDati
                    Dim conn As New SqlClient.SqlConnection() With {.ConnectionString = mycon}
                    Try
                        If conn.State = ConnectionState.Closed Then
                            conn.Open()
                        End If
                    Catch
                        iErr = "Attenzione !!!" & vbCrLf & " Non risulta esserci connessione con il Server" & vbCrLf & "Impossibile continuare "
                        Return False
                    End Try

                    Dim cmd As SqlClient.SqlCommand = conn.CreateCommand
                    cmd.CommandText = vSQLInsert


                    cmd.Connection = conn
                    Try
                        cmd.ExecuteNonQuery()
                    Finally
                        If conn.State <> ConnectionState.Closed Then
                            conn.Close()
                        End If
                    End Try
                    Return True
                Catch ex As Exception
                    iErr = ex.ToString
                    Return False
                End Try
            Else
                ' For an existing code, the caller receives _UpdateRowById's result and error text
                ' unchanged.
                Return _UpdateRowById(iClasse, iErr)
            End If
        End Function

        ''' <summary>
        ''' Deletes the rows whose Codice equals the trimmed iClasse.Codice. Returns True after the
        ''' statement runs, even if no row matched. iClasse.Codice must not be Nothing, because
        ''' .Trim runs before the Try.
        ''' </summary>
        Public Function _DeleteRowById(ByVal iClasse As Mapping.DATI.TBL.TBL_DOCENTE, ByRef iErr As String) As Boolean
            Dim vSQLInsert As String = " Delete From TBL_DOCENTE  Where codice= '" & iClasse.Codice.Trim.Replace("'", "''") & "'"
            Try
                Dim mycon As String = PublicVariabili.Connessione._StringheDiConnessione.StringaDati
                Dim conn As New SqlClient.SqlConnection() With {.ConnectionString = mycon}
                Try
                    If conn.State = ConnectionState.Closed Then
                        conn.Open()
                    End If
                Catch
                    iErr = "Attenzione !!!" & vbCrLf & " Non risulta esserci connessione con il Server" & vbCrLf & "Impossibile continuare "
                    Return False
                End Try

                Dim cmd As SqlClient.SqlCommand = conn.CreateCommand
                cmd.CommandText = vSQLInsert


                cmd.Connection = conn
                Try
                    cmd.ExecuteNonQuery()
                Finally
                    If conn.State <> ConnectionState.Closed Then
                        conn.Close()
                    End If
                End Try
                Return True
            Catch ex As Exception
                iErr = ex.ToString
                Return False
            End Try

        End Function
        ''' <summary>
        ''' Deletes every row whose Codice appears in IDIN, which is placed inside IN ( ) unchanged
        ''' and must already be SQL list text such as "'D1','D2'". An empty IDIN produces "IN ( )",
        ''' which SQL Server rejects, so the method returns False with the exception text.
        ''' </summary>
        Public Function _DeleteRowByCodice_IN(ByVal IDIN As String, ByRef iErr As String) As Boolean
            Dim vSQLInsert As String = " Delete From TBL_DOCENTE  Where Codice in ( " & IDIN & ")"
            Try
                Dim mycon As String = PublicVariabili.Connessione._StringheDiConnessione.StringaDati
                Dim conn As New SqlClient.SqlConnection() With {.ConnectionString = mycon}
                Try
                    If conn.State = ConnectionState.Closed Then
                        conn.Open()
                    End If
                Catch
                    iErr = "Attenzione !!!" & vbCrLf & " Non risulta esserci connessione con il Server" & vbCrLf & "Impossibile continuare "
                    Return False
                End Try

                Dim cmd As SqlClient.SqlCommand = conn.CreateCommand
                cmd.CommandText = vSQLInsert


                cmd.Connection = conn
                Try
                    cmd.ExecuteNonQuery()
                Finally
                    If conn.State <> ConnectionState.Closed Then
                        conn.Close()
                    End If
                End Try
                Return True
            Catch ex As Exception
                iErr = ex.ToString
                Return False
            End Try

        End Function

        ''' <summary>
        ''' Performs the same delete as _DeleteRowById but takes the code as a plain string. A
        ''' Nothing string throws on .Trim before the Try, so that exception reaches the caller.
        ''' </summary>
        Public Function _DeleteRowBy_CodiceDocente(ByVal iCodiceDocente As String, ByRef iErr As String) As Boolean
            Dim vSQLInsert As String = " Delete From TBL_DOCENTE  Where codice ='" & iCodiceDocente.Trim.Replace("'", "''") & "'"
            Try
                Dim mycon As String = PublicVariabili.Connessione._StringheDiConnessione.StringaDati
                Dim conn As New SqlClient.SqlConnection() With {.ConnectionString = mycon}
                Try
                    If conn.State = ConnectionState.Closed Then
                        conn.Open()
                    End If
                Catch
                    iErr = "Attenzione !!!" & vbCrLf & " Non risulta esserci connessione con il Server" & vbCrLf & "Impossibile continuare "
                    Return False
                End Try

                Dim cmd As SqlClient.SqlCommand = conn.CreateCommand
                cmd.CommandText = vSQLInsert


                cmd.Connection = conn
                Try
                    cmd.ExecuteNonQuery()
                Finally
                    If conn.State <> ConnectionState.Closed Then
                        conn.Close()
                    End If
                End Try
                Return True
            Catch ex As Exception
                iErr = ex.ToString
                Return False
            End Try

        End Function
        ''' <summary>
        ''' Deletes only rows where both Codice (trimmed) and CodSede_Scuole match. iCodSede only
        ''' has its quotes doubled, so any leading spaces stay part of the compared value.
        ''' </summary>
        Public Function _DeleteRowBy_CodiceDocenteeCodSede(ByVal iCodiceDocente As String, ByVal iCodSede As String, ByRef iErr As String) As Boolean
            Dim vSQLInsert As String = " Delete From TBL_DOCENTE  Where codice ='" & iCodiceDocente.Trim.Replace("'", "''") & "'   And CodSede_Scuole='" & Replace(iCodSede, "'", "''") & "'"
            Try
                Dim mycon As String = PublicVariabili.Connessione._StringheDiConnessione.StringaDati
                Dim conn As New SqlClient.SqlConnection() With {.ConnectionString = mycon}
                Try
                    If conn.State = ConnectionState.Closed Then
                        conn.Open()
                    End If
                Catch
                    iErr = "Attenzione !!!" & vbCrLf & " Non risulta esserci connessione con il Server" & vbCrLf & "Impossibile continuare "
                    Return False
                End Try

                Dim cmd As SqlClient.SqlCommand = conn.CreateCommand
                cmd.CommandText = vSQLInsert


                cmd.Connection = conn
                Try
                    cmd.ExecuteNonQuery()
                Finally
                    If conn.State <> ConnectionState.Closed Then
                        conn.Close()
                    End If
                End Try
                Return True
            Catch ex As Exception
                iErr = ex.ToString
                Return False
            End Try

        End Function
        ''' <summary>
        ''' Removes every row with xanarpe = 1 in a single statement with no other filter.
        ''' </summary>
        Public Function _DeleteRowBy_xanarpe(ByRef iErr As String) As Boolean
            Dim vSQLInsert As String = " Delete From TBL_DOCENTE  Where xanarpe =1"
            Try
                Dim mycon As String = PublicVariabili.Connessione._StringheDiConnessione.StringaDati
                Dim conn As New SqlClient.SqlConnection() With {.ConnectionString = mycon}
                Try
                    If conn.State = ConnectionState.Closed Then
                        conn.Open()
                    End If
                Catch
                    iErr = "Attenzione !!!" & vbCrLf & " Non risulta esserci connessione con il Server" & vbCrLf & "Impossibile continuare "
                    Return False
                End Try

                Dim cmd As SqlClient.SqlCommand = conn.CreateCommand
                cmd.CommandText = vSQLInsert


                cmd.Connection = conn
                Try
                    cmd.ExecuteNonQuery()
                Finally
                    If conn.State <> ConnectionState.Closed Then
                        conn.Close()
                    End If
                End Try
                Return True
            Catch ex As Exception
                iErr = ex.ToString
                Return False
            End Try

        End Function
        ''' <summary>
        ''' Has the same contract as _DeleteRowByCodice_IN: iCodice is placed inside IN ( )
        ''' unchanged and must already be a valid SQL list.
        ''' </summary>
        Public Function _DeleteRowBy_Codice_IN(ByVal iCodice As String, ByRef iErr As String) As Boolean
            Dim vSQLInsert As String = " Delete From TBL_DOCENTE  Where codice in (" & iCodice & ") "
            Try
                Dim mycon As String = PublicVariabili.Connessione._StringheDiConnessione.StringaDati
                Dim conn As New SqlClient.SqlConnection() With {.ConnectionString = mycon}
                Try
                    If conn.State = ConnectionState.Closed Then
                        conn.Open()
                    End If
                Catch
                    iErr = "Attenzione !!!" & vbCrLf & " Non risulta esserci connessione con il Server" & vbCrLf & "Impossibile continuare "
                    Return False
                End Try

                Dim cmd As SqlClient.SqlCommand = conn.CreateCommand
                cmd.CommandText = vSQLInsert


                cmd.Connection = conn
                Try
                    cmd.ExecuteNonQuery()
                Finally
                    If conn.State <> ConnectionState.Closed Then
                        conn.Close()
                    End If
                End Try
                Return True
            Catch ex As Exception
                iErr = ex.ToString
                Return False
            End Try

        End Function
        ''' <summary>
        ''' Runs the same statement as _DeleteRowBy_xanarpe, deleting every row where xanarpe = 1.
        ''' </summary>
        Public Function _DeleteRowBy_XUsoAlnerel(ByRef iErr As String) As Boolean
            Dim vSQLInsert As String = " Delete From TBL_DOCENTE  Where xanarpe=1"
            Try
                Dim mycon As String = PublicVariabili.Connessione._StringheDiConnessione.StringaDati
                Dim conn As New SqlClient.SqlConnection() With {.ConnectionString = mycon}
                Try
                    If conn.State = ConnectionState.Closed Then
                        conn.Open()
                    End If
                Catch
                    iErr = "Attenzione !!!" & vbCrLf & " Non risulta esserci connessione con il Server" & vbCrLf & "Impossibile continuare "
                    Return False
                End Try

                Dim cmd As SqlClient.SqlCommand = conn.CreateCommand
                cmd.CommandText = vSQLInsert


                cmd.Connection = conn
                Try
                    cmd.ExecuteNonQuery()
                Finally
                    If conn.State <> ConnectionState.Closed Then
                        conn.Close()
                    End If
                End Try
                Return True
            Catch ex As Exception
                iErr = ex.ToString
                Return False
            End Try

        End Function


        ''' <summary>
        ''' Deletes the codes in Dtinsert through a scratch table instead of a long IN list. It
        ''' creates a table SWP_ plus a timestamp with one codice column, bulk-loads Dtinsert into
        ''' it through Dbbind.InsertMassivo, deletes the TBL_DOCENTE rows that join to it on codice,
        ''' then drops it.
        ''' </summary>
        Public Function _DeleteRowBy_Codice_ConTblSwp(ByVal Dtinsert As DataTable, ByRef iErr As String) As Boolean
            Dim vAppComando As New Query.Application.EseguiComando
            ' iErr is cleared first because each helper step is judged a success or failure only
            ' by whether iErr is empty afterwards.
            iErr = ""
            ' The suffix is the current day, month and four-digit year followed by hours, minutes
            ' and seconds in 24-hour form, fourteen digits in all. Two calls within the same
            ' second would produce the same name, and the second CREATE TABLE would then fail.
            Dim vNometabellaAgg As String = "SWP_" & Now().ToString("ddMMyyyy") & Now().ToString("HHmmss")
            Dim vScript As String = "Create table " & vNometabellaAgg & " (codice Varchar(100))"
            vAppComando.EseguiScript(vScript, iErr)
            If Not String.IsNullOrEmpty(iErr) Then Return False
            iErr = ""
            Query.Application.Dbbind.InsertMassivo(Dtinsert, vNometabellaAgg, iErr)
            ' If the bulk load reports an error, the scratch table is dropped using a separate
            ' error string, so iErr keeps the load's message.
            If Not String.IsNullOrEmpty(iErr) Then
                Dim ErrDrop As String = ""
                vAppComando.EseguiScript("Drop table " & vNometabellaAgg, ErrDrop)
                Return False
            End If
            ' The inner join deletes only codes present in both tables. A code repeated in
            ' Dtinsert matches the same target rows again and removes nothing extra.
            Dim vSQLInsert As String = "delete T  from  tbl_docente T  inner join  " & vNometabellaAgg & " S on T.codice=S.codice"
            Try
                Dim mycon As String = PublicVariabili.Connessione._StringheDiConnessione.StringaDati
                Dim conn As New SqlClient.SqlConnection()
                conn.ConnectionString = mycon
                Try
                    If conn.State = ConnectionState.Closed Then
                        conn.Open()
                    End If
                Catch
                    iErr = "Attenzione !!!" & vbCrLf & " Non risulta esserci connessione con il Server" & vbCrLf & "Impossibile continuare "
                    Return False
                End Try

                Dim cmd As SqlClient.SqlCommand = conn.CreateCommand
                cmd.CommandText = vSQLInsert


                cmd.Connection = conn
                Try
                    cmd.ExecuteNonQuery()
                Finally
                    If conn.State <> ConnectionState.Closed Then
                        conn.Close()
                    End If

                    ' The drop runs inside the Finally, so the scratch table is removed even when
                    ' the DELETE throws. The drop writes into iErr, so after a True return iErr
                    ' may still hold a message from the drop.
                    vScript = "Drop table " & vNometabellaAgg
                    vAppComando.EseguiScript(vScript, iErr)
                End Try

                Return True
            Catch ex As Exception
                iErr = ex.ToString
                Return False
            End Try

        End Function
        ''' <summary>
        ''' Deletes teachers who have at least one Tbl_DocenteMappa row whose CodSede_Scuole matches
        ''' a SediScolastiche.CodSede with idprovincia in iProvinciaIN. A teacher mapped to several
        ''' sedes is deleted if any one of them qualifies, and teachers with no map row are never
        ''' deleted. iProvinciaIN is placed inside IN ( ) unchanged as SQL list text.
        ''' </summary>
        Public Function _DeleteRowBy_Codice_PROVINCIAin(ByVal iProvinciaIN As String, ByRef iErr As String) As Boolean
            Dim vSQLInsert As String = " Delete From TBL_DOCENTE  Where codice in ( " & _
                       "select  distinct Tbl_Docente.codice  " & _
                      " from  " & _
                                    " Tbl_Docente inner join Tbl_DocenteMappa on tbl_docente.Codice=Tbl_DocenteMappa.codice_docenti " & _
                                    "        inner join sediscolastiche on Tbl_DocenteMappa.CodSede_Scuole=SediScolastiche.CodSede and idprovincia in (" & iProvinciaIN & ")) "
            Try
                Dim mycon As String = PublicVariabili.Connessione._StringheDiConnessione.StringaDati
                Dim conn As New SqlClient.SqlConnection() With {.ConnectionString = mycon}
                Try
                    If conn.State = ConnectionState.Closed Then
                        conn.Open()
                    End If
                Catch
                    iErr = "Attenzione !!!" & vbCrLf & " Non risulta esserci connessione con il Server" & vbCrLf & "Impossibile continuare "
                    Return False
                End Try

                Dim cmd As SqlClient.SqlCommand = conn.CreateCommand
                cmd.CommandText = vSQLInsert


                cmd.Connection = conn
                Try
                    cmd.ExecuteNonQuery()
                Finally
                    If conn.State <> ConnectionState.Closed Then
                        conn.Close()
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
