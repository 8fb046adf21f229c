Imports CALRIRIA.DATABASE.Mapping.DATI.TBL
Imports CALRIRIA.DATABASE.Query.Application

Namespace Query.DATI.TBL
	''' <summary>
	''' Every public function here builds a SQL text against TBL_Report_MappaScuola_A_SOSTITUZIONE,
	''' often joined to Scuole, SediScolastiche, COMUNI, PROVINCE, ZonaAgenti and AgenzieProvince,
	''' passes it to Dbbind.PopolaDATI and returns the resulting DataTable. The class has no fields,
	''' so calls share no state. Each function reports an exception by writing its message into the
	''' ByRef error string and returning Nothing, so callers test for Nothing before reading rows.
	''' </summary>
	Public Class TBL_Report_MappaScuola_A_SOSTITUZIONE_A_SOSTITUZIONE
		
		''' <summary>
		''' Returns the table's fixed column set, filtered by equality on up to four numeric
		''' properties of iClasse. A property becomes a filter only when it is greater than zero, so
		''' zero or a negative value means any value. A row with, for example, Alunni=0 therefore
		''' cannot be selected through this method.
		''' </summary>
		Public Function GetRecord(iClasse As DATABASE.Mapping.DATI.TBL.TBL_Report_MappaScuola_A_SOSTITUZIONE, iFlagLike As Boolean, iOrderBy As String, ByRef iErr As String) As DataTable
			Dim sSQL As String
			Dim WhereSQL As String
			' The trailing WHERE 1=1 is always true and lets every optional condition below start
			' with And, whether or not an earlier one was added.
			sSQL = "Select " & _
				"  [CodScuola]," & _
                "[Classe]," & _
                "[Sezione]," & _
				"[CodSpr]," & _
                "[CodSpe]" & _
				"        ,[Spesa]," & _
                "[FlagTetto]," & _
                "[Alunni]," & _
                "[AlunniNonVedenti] " & _
				"        ,[AlunniIpovedenti]," & _
                "[AlunniDislessici]," & _
                "[Cod_Tet]," & _
                "[CLIID]," & _
                "TIPO " & _
                " FROM TBL_Report_MappaScuola_A_SOSTITUZIONE " & _
                " WHERE 1=1"

            ' IIf evaluates both branches before choosing, so the condition text is built even
            ' when it is discarded. iClasse must be a real object, because its properties are read
            ' outside the Try. Example: Alunni=25, AlunniDislessici=0, AlunniIpovedenti=2 and
            ' Spesa=0 give " And Alunni=25 And AlunniIpovedenti=2".
            WhereSQL = ""
            WhereSQL += IIf(iClasse.Alunni > 0, " And Alunni=" & iClasse.Alunni, "")
            WhereSQL += IIf(iClasse.AlunniDislessici > 0, " And AlunniDislessici=" & iClasse.AlunniDislessici, "")
            WhereSQL += IIf(iClasse.AlunniIpovedenti > 0, " And AlunniIpovedenti=" & iClasse.AlunniIpovedenti, "")
            WhereSQL += IIf(iClasse.Spesa > 0, " And Spesa=" & iClasse.Spesa, "")
            
            sSQL &= WhereSQL
            ' iOrderBy is appended verbatim as the ORDER BY list, and an empty or all-blank value
            ' leaves the rows unordered. It must not be Nothing, because Trim is called on it
            ' before the Try block.
            If iOrderBy.Trim.Length > 0 Then
                sSQL &= " Order By " & iOrderBy
            End If
						
            ' Any exception from PopolaDATI becomes a message in iErr and a Nothing result, so
            ' failure reaches the caller only through these two channels.
            Try
                GetRecord = Dbbind.PopolaDATI(sSQL, iErr)
            Catch ex As Exception
                iErr = ex.Message.ToString
                GetRecord = Nothing
            End Try
		End Function
		
		
		''' <summary>
		''' Assembles SELECT iCampi FROM the table WHERE iWhere, followed by optional GROUP BY and
		''' ORDER BY clauses, all taken verbatim from the caller. iWhere has no default, so an empty
		''' value leaves a bare WHERE, which is not valid SQL; pass 1=1 for no filter. Example:
		''' iCampi "CodScuola, SUM(Alunni)", iWhere "Classe=1", iGroupBy "CodScuola" and an empty
		''' iOrderBy give one summed row per school.
		''' </summary>
		Public Function GetParametrico(iCampi As String, iWhere As String, iGroupBy As String, iOrderBy As String, ByRef err As String) As DataTable
			Dim sSQL As String
			sSQL = " Select " & iCampi & " FROM  TBL_Report_MappaScuola_A_SOSTITUZIONE WHERE " & iWhere
            ' GROUP BY is appended before ORDER BY because SQL requires that clause order. Both
            ' strings must be non-Nothing, since Trim is called on each of them.
            If iGroupBy.Trim.Length > 0 Then
                sSQL &= " Group By " & iGroupBy
            End If
            If iOrderBy.Trim.Length > 0 Then
                sSQL &= " Order By " & iOrderBy
            End If
						
			Try
                GetParametrico = Dbbind.PopolaDATI(sSQL, err)
            Catch ex As Exception
                err = ex.Message.ToString
                GetParametrico = Nothing
            End Try
		End Function

        ''' <summary>
        ''' Lists each school code in the table once, with DISTINCT collapsing the per-class rows.
        ''' The WHERE 1=1 filters nothing, and no ORDER BY is added, so row order is whatever the
        ''' server returns.
        ''' </summary>
        Public Function GetElencoCodScuola(ByRef iErr As String) As DataTable
            Dim sSQL As String
            sSQL = "Select  Distinct CodScuola  " & _
                " FROM TBL_Report_MappaScuola_A_SOSTITUZIONE " & _
                " WHERE 1=1"

            Try
                GetElencoCodScuola = Dbbind.PopolaDATI(sSQL, iErr)
            Catch ex As Exception
                iErr = ex.Message.ToString
                GetElencoCodScuola = Nothing
            End Try
        End Function


        ''' <summary>
        ''' Builds a per-school summary that counts only the classes ContaClassi marks. The inner
        ''' query tags every class row, and the outer query keeps rows where the tag is 1, summing
        ''' them into NClassi1 and their pupils into Nalunni. The inner query is wrapped as derived
        ''' table A so that its ContaClassi and Paritaria aliases can be filtered and grouped, which
        ''' is not possible at the level where an alias is defined.
        ''' </summary>
        Public Function GetMappaxsubAgente_InizioCiclo(ByVal idSubAgente As Integer, ByVal iFlagIncludiZonario As Boolean, ByVal iTipoScolaString As String, ByVal isubQueryParitarie As String, ByVal SoloClasse1 As Boolean, ByVal GestioneAgenti As Integer, ByRef Ierr As String) As DataTable
            Dim StrSql As String

            ' Because only rows with ContaClassi=1 survive the outer WHERE, NClassi1 equals the
            ' number of marked classes. Example: an EE school with class rows 1, 2 and 4 of 20, 22
            ' and 18 pupils keeps classes 1 and 4, giving NClassi1=2 and Nalunni=38.
            StrSql = "select a.CODSEDE,a.codice,a.NomeScuola,a.Comune,a.Provincia,a.Indirizzo," & vbCrLf & _
                     "       sum(ContaClassi) NClassi1,sum(a.alunni) Nalunni" & vbCrLf
            ' TipoScuola is added to the outer select, the inner select and the GROUP BY only when
            ' iFlagIncludiZonario is True. The three additions must stay in step; otherwise the
            ' outer query names a column A lacks, or selects one it does not group.
            If iFlagIncludiZonario = True Then
                StrSql &= "        ,A.TipoScuola " & vbCrLf
            End If

            StrSql &= " From (" & vbCrLf
            ' CODSEDE joins the site code to the site name. When the left join to SediScolastiche
            ' finds no row, isnull replaces the null name with the school name.
            StrSql &= "Select  SCUOLE.CodSede + ' ' + isnull(SediScolastiche.NomeSede,SCUOLE.NomeScuola) CODSEDE , " & vbCrLf & _
                      "        TBL_Report_MappaScuola_A_SOSTITUZIONE.codscuola codice, " & vbCrLf

            If iFlagIncludiZonario = True Then
                StrSql &= "        TBL_Report_MappaScuola_A_SOSTITUZIONE.TipoScuola, " & vbCrLf
            End If

            ' Paritaria is 1 for tipoIstituto 1E, 1M and XX and 0 otherwise. ContaClassi marks
            ' classes 1 and 4 of EE schools and class 1 of MM, NO and NT schools. Every other
            ' school type, including a null TipoScuola, gets 0 and is dropped by the outer filter.
            StrSql &= "        SCUOLE.NomeScuola ,COMUNI.COMUNE,PROVINCE.Provincia,scuole.Indirizzo" & vbCrLf & _
                      "        ,classe ,Alunni,ScuolaStatale,TipoIstituto,
 case  tipoIstituto 
       when '1E' then 1 
       when '1M' THEN 1 
       WHEN 'XX' THEN 1 
       else 0 
 end  Paritaria,
 case TBL_Report_MappaScuola_A_SOSTITUZIONE.TipoScuola 
     when 'EE' then 
		case classe 
			when 1 then 1
			when 4 then 1
			else 0
		end
	 when 'MM' then
		case classe
			when 1 then 1
			else 0
		end 
	 WHEN 'NO' THEN 
		case classe
			when 1 then 1
			else 0
		end 
	 WHEN 'NT' THEN 
	 case classe
			when 1 then 1
			else 0
		end 
 else 0 
 end  ContaClassi
"

            ' Scuole, COMUNI and PROVINCE are inner joins, so a class row whose school, comune or
            ' province has no match disappears. SediScolastiche is a left join that only supplies
            ' the optional site name.
            StrSql &= "  FROM TBL_Report_MappaScuola_A_SOSTITUZIONE        INNER JOIN Scuole ON TBL_Report_MappaScuola_A_SOSTITUZIONE.CodScuola=SCUOLE.CodScuola
       left join sediscolastiche On TBL_Report_MappaScuola_A_SOSTITUZIONE.CodScuola=sediscolastiche.CODSEDE 
       inner JOIN COMUNI ON SCUOLE.IDCOMUNE = COMUNI.IDCOMUNE
       inner JOIN PROVINCE ON SCUOLE.IDPROVINCIA= PROVINCE.IDPROVINCIA
"

            ' SoloClasse1 narrows the inner rows to class 1 before ContaClassi is evaluated, which
            ' removes the class-4 contribution of EE schools. Otherwise WHERE 1=1 lets the
            ' following conditions start with And.
            If SoloClasse1 = True Then
                StrSql &= " WHERE TBL_Report_MappaScuola_A_SOSTITUZIONE.classe =1" & vbCrLf
            Else
                StrSql &= " WHERE 1=1" & vbCrLf
            End If

            ' The caller's fragment is inserted verbatim. If it already contains the letters AND,
            ' in any case, it is taken to carry its own connector; otherwise " And " is prefixed.
            ' Example: "ScuolaStatale=1" becomes " And ScuolaStatale=1", while " and
            ' ScuolaStatale=1" is appended unchanged. The test looks for the letters anywhere in
            ' the text, including inside longer words.
            If Not String.IsNullOrEmpty(isubQueryParitarie) Then
                If isubQueryParitarie.ToUpper.Contains("AND") Then
                    StrSql &= isubQueryParitarie & vbCrLf
                Else
                    StrSql &= " And " & isubQueryParitarie & vbCrLf
                End If
            End If

            ' A value of "*" or blank means no school-type filter; anything else is appended as a
            ' raw condition after And. The parameter must not be Nothing, because Trim is called
            ' on it.
            StrSql += IIf(iTipoScolaString.Trim = "*" OrElse iTipoScolaString.Trim = "", "", " And " & iTipoScolaString)

            ' The two flags together decide whether schools must be inside or outside the subquery
            ' built below. With GestioneAgenti=0 the subquery lists zoned schools from ZonaAgenti,
            ' so iFlagIncludiZonario True keeps zoned schools and False keeps unzoned ones. With
            ' any other GestioneAgenti the subquery lists schools that still have an unassigned
            ' editor, so the sense inverts: True keeps schools with nothing left to assign, and
            ' False keeps those that still have something.
            If iFlagIncludiZonario = True Then
                If GestioneAgenti = 0 Then
                    StrSql &= " And   Scuole.CodScuola in (" & vbCrLf
                Else
                    StrSql &= " And Not Scuole.CodScuola in (" & vbCrLf
                End If
            Else
                If GestioneAgenti = 0 Then
                    StrSql &= " And Not  Scuole.CodScuola in (" & vbCrLf
                Else
                    StrSql &= " And Scuole.CodScuola in (" & vbCrLf
                End If
            End If

            ' In the ZonaAgenti mode, an idSubAgente above zero limits the list to that
            ' sub-agent's rows, while zero or a negative value takes every row. The first closing
            ' parenthesis ends the IN list and the one in ") A" ends the derived table opened by
            ' "From (", so both branches must leave the parentheses balanced.
            If GestioneAgenti = 0 Then
                StrSql &= "   Select Distinct CodMeccanografico       from ZonaAgenti " & vbCrLf
                If idSubAgente > 0 Then
                    StrSql &= "    wHERE IdSubAgente=" & idSubAgente & ") "
                Else
                    StrSql &= " ) " & vbCrLf
                End If

                StrSql &= ") A"
                ' This outer WHERE runs on derived table A, which is why it can test the
                ' ContaClassi alias computed inside.
                StrSql &= vbCrLf & " where a.ContaClassi=1 " & vbCrLf

            Else
                ' Subquery R lists pairs of school and editor code (coded) where the school's
                ' province has an AgenzieProvince row enabled for the school's type group. The
                ' groups are EE, MM, or SU for every other type, checked through scuoleEE,
                ' scuoleMM and scuoleSU. EXCEPT then removes pairs already present in ZonaAgenti
                ' as CodMeccanografico and CodEditore, so a school stays in R while at least one
                ' enabled pair has no zone row. Example: three enabled editors with two of them
                ' zoned leave one pair, so the school remains in R.
                StrSql &= " Select  r.CODSCUOLA from  " & vbCrLf & " (select distinct  T.CODSCUOLA,p.coded " & vbCrLf
                StrSql &= "   from AgenzieProvince P " & vbCrLf
                StrSql &= "   inner join ( SELECT DISTINCT TBL_Report_MappaScuola_A_SOSTITUZIONE.codscuola,PROVINCE.IDPROVINCIA, " & vbCrLf & _
                                "         case  TIPOSCUOLA " & vbCrLf & _
                                "		     when  'EE' then 'EE' " & vbCrLf & _
                                "		     when  'MM' THEN 'MM' " & vbCrLf & _
                                "		   ELSE  'SU' " & vbCrLf & _
                                "		  END TipoScuola " & vbCrLf & _
                                " FROM TBL_Report_MappaScuola_A_SOSTITUZIONE    " & vbCrLf & _
                                "      INNER JOIN Scuole ON TBL_Report_MappaScuola_A_SOSTITUZIONE.CodScuola=SCUOLE.CodScuola  " & vbCrLf & _
                                "      inner JOIN PROVINCE ON SCUOLE.IDPROVINCIA= PROVINCE.IDPROVINCIA) T on " & vbCrLf & _
                                "			T.IDPROVINCIA=p.IDPROVINCIA AND " & vbCrLf & _
                                "			( (t.tiposcuola='MM' and p.scuoleMM=1) OR " & vbCrLf & _
                                "			  (t.tiposcuola='EE' and p.scuoleEE=1) OR " & vbCrLf & _
                                "			  (t.tiposcuola='SU' and p.scuoleSU=1) " & vbCrLf & _
                                "			)" & vbCrLf
                StrSql &= "   except " & vbCrLf & " SELECT CodMeccanografico codscuola ,CodEditore Coded " & vbCrLf & "  FROM ZONAAGENTI " & vbCrLf
                ' With idSubAgente above zero, only that sub-agent's zone rows are subtracted, so
                ' pairs zoned to other sub-agents stay in R. Otherwise every zone row is
                ' subtracted.
                If idSubAgente > 0 Then
                    StrSql &= "    wHERE IdSubAgente=" & idSubAgente & ") R " & vbCrLf
                Else
                    StrSql &= " ) R " & vbCrLf
                End If
                ' The first parenthesis closes the IN list and the second closes derived table A;
                ' R was already closed above.
                StrSql &= "  ) ) A"
                StrSql &= vbCrLf & " where a.ContaClassi=1 " & vbCrLf
            End If


            ' Every non-aggregated column of the outer select must appear here, with TipoScuola
            ' added under the same flag as in the select. scuolastatale and tipoIstituto are
            ' grouped without being selected, which SQL allows.
            StrSql &= " group by  A.CodSede , A.NomeScuola, A.codice ,  " & vbCrLf & _
                      "           a.NomeScuola,a.COMUNE,a.Provincia ,a.Indirizzo,a.Paritaria," & vbCrLf
            If iFlagIncludiZonario = True Then
                StrSql &= " a.TipoScuola, " & vbCrLf
            End If

            StrSql &= " a.scuolastatale,a.tipoIstituto"

            ' Errors are handled as in the other functions: the message goes to Ierr and the
            ' result is Nothing.
            Try
                GetMappaxsubAgente_InizioCiclo = Dbbind.PopolaDATI(StrSql, Ierr)
            Catch ex As Exception
                Ierr = ex.Message.ToString
                GetMappaxsubAgente_InizioCiclo = Nothing
            End Try

        End Function


        ''' <summary>
        ''' Lists schools that have no class-1 row anywhere in the table, leaving out Scuole rows
        ''' whose TipoIstituto is CT through the derived table in the join. NClassi1 and Nalunni are
        ''' constant zeros, so the leading columns match GetMappaxsubAgente_InizioCiclo in name and
        ''' order. The GROUP BY has no aggregate to compute; it only collapses per-class rows into
        ''' one row per school.
        ''' </summary>
        Public Function GetMappaxsubAgente_Spezzone(ByVal idSubAgente As Integer, ByVal iFlagIncludiZonario As Boolean, ByVal iTipoScolaString As String, ByVal isubQueryParitarie As String, ByVal SoloClasse1 As Boolean, ByVal GestioneAgenti As Integer, ByRef Ierr As String) As DataTable
            Dim StrSql As String

            StrSql = "select SCUOLE.CodSede + ' ' + isnull(SediScolastiche.NomeSede,SCUOLE.NomeScuola) CODSEDE ,  " & vbCrLf & _
                     "       TBL_Report_MappaScuola_A_SOSTITUZIONE.codscuola codice,  " & vbCrLf & _
                     "       SCUOLE.NomeScuola ,COMUNI.Comune,PROVINCE.Provincia,scuole.Indirizzo, " & vbCrLf & _
                     "       0 NClassi1,0 Nalunni " & vbCrLf

            If iFlagIncludiZonario = True Then
                StrSql &= "        ,TBL_Report_MappaScuola_A_SOSTITUZIONE.TipoScuola " & vbCrLf
            End If

            ' Filtering Scuole inside a derived table keeps the outer joins unchanged while
            ' dropping CT schools before they can match any class row.
            StrSql &= "  FROM TBL_Report_MappaScuola_A_SOSTITUZIONE  " & vbCrLf & _
                      "       INNER JOIN (Select * from  Scuole where TipoIstituto<>'CT' ) Scuole ON TBL_Report_MappaScuola_A_SOSTITUZIONE.CodScuola=SCUOLE.CodScuola " & vbCrLf & _
                      "       left join sediscolastiche On TBL_Report_MappaScuola_A_SOSTITUZIONE.CodScuola=sediscolastiche.CODSEDE  " & vbCrLf & _
                      "       inner JOIN COMUNI ON SCUOLE.IDCOMUNE = COMUNI.IDCOMUNE " & vbCrLf & _
                      "       inner JOIN PROVINCE ON SCUOLE.IDPROVINCIA= PROVINCE.IDPROVINCIA " & vbCrLf

            ' The NOT IN subquery reads the whole table rather than the joined rows. A school with
            ' any class-1 row is therefore excluded even when that row would fail the other
            ' filters.
            StrSql &= " where TBL_Report_MappaScuola_A_SOSTITUZIONE.codscuola not in(" & vbCrLf & _
                        "     (select CodScuola from TBL_Report_MappaScuola_A_SOSTITUZIONE" & vbCrLf & _
                        "        where classe=1))" & vbCrLf

            ' The flags pair up exactly as in GetMappaxsubAgente_InizioCiclo: IN or NOT IN follows
            ' from iFlagIncludiZonario and GestioneAgenti together, and the list comes either from
            ' ZonaAgenti or from the unassigned school and editor pairs.
            If iFlagIncludiZonario = True Then
                If GestioneAgenti = 0 Then
                    StrSql &= " And   Scuole.CodScuola in (" & vbCrLf
                Else
                    StrSql &= " And Not Scuole.CodScuola in (" & vbCrLf
                End If
            Else
                If GestioneAgenti = 0 Then
                    StrSql &= " And Not  Scuole.CodScuola in (" & vbCrLf
                Else
                    StrSql &= " And Scuole.CodScuola in (" & vbCrLf
                End If
            End If

            ' There is no derived table here, so the IN list is the last open parenthesis. The
            ' ZonaAgenti branch closes it directly; the other branch closes R first and then the
            ' list.
            If GestioneAgenti = 0 Then
                StrSql &= "   Select Distinct CodMeccanografico       from ZonaAgenti " & vbCrLf
                If idSubAgente > 0 Then
                    StrSql &= "    wHERE IdSubAgente=" & idSubAgente & ") "
                Else
                    StrSql &= " ) " & vbCrLf
                End If
            Else
                StrSql &= " Select  r.CODSCUOLA from  " & vbCrLf & " (select distinct  T.CODSCUOLA,p.coded " & vbCrLf
                StrSql &= "   from AgenzieProvince P " & vbCrLf
                StrSql &= "   inner join ( SELECT DISTINCT TBL_Report_MappaScuola_A_SOSTITUZIONE.codscuola,PROVINCE.IDPROVINCIA, " & vbCrLf & _
                            "         case  TIPOSCUOLA " & vbCrLf & _
                            "		     when  'EE' then 'EE' " & vbCrLf & _
                            "		     when  'MM' THEN 'MM' " & vbCrLf & _
                            "		   ELSE  'SU' " & vbCrLf & _
                            "		  END TipoScuola " & vbCrLf & _
                            " FROM TBL_Report_MappaScuola_A_SOSTITUZIONE    " & vbCrLf & _
                            "      INNER JOIN Scuole ON TBL_Report_MappaScuola_A_SOSTITUZIONE.CodScuola=SCUOLE.CodScuola  " & vbCrLf & _
                            "      inner JOIN PROVINCE ON SCUOLE.IDPROVINCIA= PROVINCE.IDPROVINCIA) T on " & vbCrLf & _
                            "			T.IDPROVINCIA=p.IDPROVINCIA AND " & vbCrLf & _
                            "			( (t.tiposcuola='MM' and p.scuoleMM=1) OR " & vbCrLf & _
                            "			  (t.tiposcuola='EE' and p.scuoleEE=1) OR " & vbCrLf & _
                            "			  (t.tiposcuola='SU' and p.scuoleSU=1) " & vbCrLf & _
                            "			)" & vbCrLf
                StrSql &= "   except " & vbCrLf & " SELECT CodMeccanografico codscuola ,CodEditore Coded " & vbCrLf & "  FROM ZONAAGENTI " & vbCrLf
                If idSubAgente > 0 Then
                    StrSql &= "    wHERE IdSubAgente=" & idSubAgente & ") R " & vbCrLf
                Else
                    StrSql &= " ) R " & vbCrLf
                End If
                ' This parenthesis ends the IN list after R has been closed.
                StrSql &= "  ) " & vbCrLf
            End If

            ' The caller's fragment comes after the zone test, which only changes the text order,
            ' since every condition is joined with And.
            If Not String.IsNullOrEmpty(isubQueryParitarie) Then

                If isubQueryParitarie.ToUpper.Contains("AND") Then
                    StrSql &= isubQueryParitarie & vbCrLf
                Else
                    ' resto Uguale
                    StrSql &= " And " & isubQueryParitarie & vbCrLf
                End If

            End If

            ' GROUP BY repeats the CODSEDE expression rather than its alias, because the alias is
            ' not visible at this level. With no aggregates in the select, grouping only removes
            ' duplicate school rows.
            StrSql &= " group by " & vbCrLf & _
                "           SCUOLE.CodSede + ' ' + isnull(SediScolastiche.NomeSede,SCUOLE.NomeScuola) , " & vbCrLf & _
                "           TBL_Report_MappaScuola_A_SOSTITUZIONE.codscuola , " & vbCrLf & _
                "           SCUOLE.NomeScuola ,COMUNI.COMUNE,PROVINCE.Provincia,scuole.Indirizzo"
            If iFlagIncludiZonario = True Then
                StrSql &= " ,TBL_Report_MappaScuola_A_SOSTITUZIONE.TipoScuola " & vbCrLf
            End If

            Try
                GetMappaxsubAgente_Spezzone = Dbbind.PopolaDATI(StrSql, Ierr)
            Catch ex As Exception
                Ierr = ex.Message.ToString
                GetMappaxsubAgente_Spezzone = Nothing
            End Try

        End Function

        ''' <summary>
        ''' Counts the filtered class rows per school as NClassi1, using count, which skips null
        ''' classe values, and sums their pupils as NAlunni. Unlike GetMappaxsubAgente_InizioCiclo
        ''' there is no ContaClassi marking, so any class number is counted unless SoloClasse1
        ''' limits the rows to class 1. The type filter, the caller fragment and zone membership
        ''' follow the same rules as in that method.
        ''' </summary>
        Public Function GetMappaxsubAgente_Cl1(ByVal idSubAgente As Integer, ByVal iFlagIncludiZonario As Boolean, ByVal iTipoScolaString As String, ByVal isubQueryParitarie As String, ByVal SoloClasse1 As Boolean, ByVal GestioneAgenti As Integer, ByRef Ierr As String) As DataTable
            Dim StrSql As String

            StrSql = "Select  SCUOLE.CodSede + ' ' + isnull(SediScolastiche.NomeSede,SCUOLE.NomeScuola) CODSEDE , " & vbCrLf & _
                     "        TBL_Report_MappaScuola_A_SOSTITUZIONE.codscuola codice, " & vbCrLf

            If iFlagIncludiZonario = True Then
                StrSql &= "        TBL_Report_MappaScuola_A_SOSTITUZIONE.TipoScuola, " & vbCrLf
            End If

            StrSql &= "        SCUOLE.NomeScuola ,COMUNI.COMUNE,PROVINCE.Provincia,scuole.Indirizzo" & vbCrLf & _
                      "        ,count(classe) NClassi1 , sum (alunni) NAlunni,
 case  tipoIstituto 
 when '1E' then 1 
 when '1M' THEN 1 
 WHEN 'XX' THEN 1 
 else 0 
        end  Paritaria"
            StrSql &= "  FROM TBL_Report_MappaScuola_A_SOSTITUZIONE        INNER JOIN Scuole ON TBL_Report_MappaScuola_A_SOSTITUZIONE.CodScuola=SCUOLE.CodScuola
       left join sediscolastiche On TBL_Report_MappaScuola_A_SOSTITUZIONE.CodScuola=sediscolastiche.CODSEDE 
       inner JOIN COMUNI ON SCUOLE.IDCOMUNE = COMUNI.IDCOMUNE
       inner JOIN PROVINCE ON SCUOLE.IDPROVINCIA= PROVINCE.IDPROVINCIA
"

            ' With SoloClasse1 False, every class of a qualifying school counts. Example: classes
            ' 1 to 5 with 20 pupils each give NClassi1=5 and NAlunni=100.
            If SoloClasse1 = True Then
                StrSql &= " WHERE TBL_Report_MappaScuola_A_SOSTITUZIONE.classe =1" & vbCrLf
            Else
                StrSql &= " WHERE 1=1" & vbCrLf
            End If

            If Not String.IsNullOrEmpty(isubQueryParitarie) Then
                If isubQueryParitarie.ToUpper.Contains("AND") Then
                    StrSql &= isubQueryParitarie & vbCrLf
                Else
                    StrSql &= " And " & isubQueryParitarie & vbCrLf
                End If
            End If

            ' The type filter is applied before the zone test, but only the And joining order
            ' changes, not the result.
            StrSql += IIf(iTipoScolaString.Trim = "*" OrElse iTipoScolaString.Trim = "", "", " And " & iTipoScolaString)

            If iFlagIncludiZonario = True Then
                If GestioneAgenti = 0 Then
                    StrSql &= " And   Scuole.CodScuola in (" & vbCrLf
                Else
                    StrSql &= " And Not Scuole.CodScuola in (" & vbCrLf
                End If
            Else
                If GestioneAgenti = 0 Then
                    StrSql &= " And Not  Scuole.CodScuola in (" & vbCrLf
                Else
                    StrSql &= " And Scuole.CodScuola in (" & vbCrLf
                End If
            End If

            ' Parentheses close as in GetMappaxsubAgente_Spezzone: one for the IN list in the
            ' ZonaAgenti branch, or R and then the list in the other branch.
            If GestioneAgenti = 0 Then
                StrSql &= "   Select Distinct CodMeccanografico       from ZonaAgenti " & vbCrLf
                If idSubAgente > 0 Then
                    StrSql &= "    wHERE IdSubAgente=" & idSubAgente & ") "
                Else
                    StrSql &= " ) " & vbCrLf
                End If
            Else
                StrSql &= " Select  r.CODSCUOLA from  " & vbCrLf & " (select distinct  T.CODSCUOLA,p.coded " & vbCrLf
                StrSql &= "   from AgenzieProvince P " & vbCrLf
                StrSql &= "   inner join ( SELECT DISTINCT TBL_Report_MappaScuola_A_SOSTITUZIONE.codscuola,PROVINCE.IDPROVINCIA, " & vbCrLf & _
                            "         case  TIPOSCUOLA " & vbCrLf & _
                            "		     when  'EE' then 'EE' " & vbCrLf & _
                            "		     when  'MM' THEN 'MM' " & vbCrLf & _
                            "		   ELSE  'SU' " & vbCrLf & _
                            "		  END TipoScuola " & vbCrLf & _
                            " FROM TBL_Report_MappaScuola_A_SOSTITUZIONE    " & vbCrLf & _
                            "      INNER JOIN Scuole ON TBL_Report_MappaScuola_A_SOSTITUZIONE.CodScuola=SCUOLE.CodScuola  " & vbCrLf & _
                            "      inner JOIN PROVINCE ON SCUOLE.IDPROVINCIA= PROVINCE.IDPROVINCIA) T on " & vbCrLf & _
                            "			T.IDPROVINCIA=p.IDPROVINCIA AND " & vbCrLf & _
                            "			( (t.tiposcuola='MM' and p.scuoleMM=1) OR " & vbCrLf & _
                            "			  (t.tiposcuola='EE' and p.scuoleEE=1) OR " & vbCrLf & _
                            "			  (t.tiposcuola='SU' and p.scuoleSU=1) " & vbCrLf & _
                            "			)" & vbCrLf
                StrSql &= "   except " & vbCrLf & " SELECT CodMeccanografico codscuola ,CodEditore Coded " & vbCrLf & "  FROM ZONAAGENTI " & vbCrLf
                If idSubAgente > 0 Then
                    StrSql &= "    wHERE IdSubAgente=" & idSubAgente & ") R " & vbCrLf
                Else
                    StrSql &= " ) R " & vbCrLf
                End If
                StrSql &= "  ) "
            End If

            ' SCUOLE.CodSede and SediScolastiche.NomeSede are grouped separately so that the
            ' CODSEDE expression built from them stays valid. tipoIstituto must be grouped because
            ' Paritaria is computed from it outside an aggregate.
            StrSql &= " group by  SCUOLE.CodSede , SediScolastiche.NomeSede, TBL_Report_MappaScuola_A_SOSTITUZIONE.codscuola ,  " & vbCrLf & _
                      "           scuole.NomeScuola,COMUNI.COMUNE,PROVINCE.Provincia ,scuole.Indirizzo, " & vbCrLf
            If iFlagIncludiZonario = True Then
                StrSql &= " TBL_Report_MappaScuola_A_SOSTITUZIONE.TipoScuola, " & vbCrLf
            End If

            StrSql &= " scuolastatale,tipoIstituto"

            Try
                GetMappaxsubAgente_Cl1 = Dbbind.PopolaDATI(StrSql, Ierr)
            Catch ex As Exception
                Ierr = ex.Message.ToString
                GetMappaxsubAgente_Cl1 = Nothing
            End Try

        End Function

        ''' <summary>
        ''' Extends the class count with TConta, which gives each school a Tot and a Sel count of
        ''' editor assignments, and can add one row per zoned editor with its name. idSubAgente
        ''' above zero restricts both the zone counting and the schools to that sub-agent. Below
        ''' zero, the method keeps only schools whose Sel is above zero across all zones. Zero
        ''' applies neither restriction.
        ''' </summary>
        Public Function GetMappaxsubAgente_Cl1_XMarchio(ByVal idSubAgente As Integer, ByVal iFlagIncludiZonario As Boolean, ByVal iTipoScolaString As String, ByVal isubQueryParitarie As String, ByVal SoloClasse1 As Boolean, ByVal GestioneAgenti As Integer, ByVal IncludDescrizioneEditore As Boolean, ByRef Ierr As String) As DataTable
            Dim StrSql As String

            StrSql = "Select  SCUOLE.CodSede + ' ' + isnull(SediScolastiche.NomeSede,SCUOLE.NomeScuola) CODSEDE , " & vbCrLf & _
                     "        TBL_Report_MappaScuola_A_SOSTITUZIONE.codscuola codice, " & vbCrLf

            If iFlagIncludiZonario = True Then
                StrSql &= "        TBL_Report_MappaScuola_A_SOSTITUZIONE.TipoScuola, " & vbCrLf
            End If

            StrSql &= "        SCUOLE.NomeScuola ,COMUNI.Comune,PROVINCE.Provincia,scuole.Indirizzo" & vbCrLf & _
                      "        ,count(classe) NClassi1 , sum (alunni) Nalunni,
 case  tipoIstituto 
       when '1E' then 1 
       when '1M' THEN 1 
       WHEN 'XX' THEN 1 
       else 0 
        end  Paritaria,
 TConta.Tot,TConta.Sel " & vbCrLf

            ' The editor columns in the select, the joins and the GROUP BY are all driven by this
            ' flag. Changing one without the others leaves a selected column that is not grouped,
            ' or a join that is not needed.
            If IncludDescrizioneEditore = True Then
                StrSql &= ",  zonaagenti.CodEditore ,editori.EDITORE " & vbCrLf
            End If

            StrSql &= "  FROM TBL_Report_MappaScuola_A_SOSTITUZIONE " & vbCrLf & _
                      "       INNER JOIN Scuole ON TBL_Report_MappaScuola_A_SOSTITUZIONE.CodScuola=SCUOLE.CodScuola" & vbCrLf & _
                      "       left join sediscolastiche On TBL_Report_MappaScuola_A_SOSTITUZIONE.CodScuola=sediscolastiche.CODSEDE " & vbCrLf & _
                      "       inner JOIN COMUNI ON SCUOLE.IDCOMUNE = COMUNI.IDCOMUNE" & vbCrLf & _
                      "       inner JOIN PROVINCE ON SCUOLE.IDPROVINCIA= PROVINCE.IDPROVINCIA" & vbCrLf

            ' Joining ZonaAgenti and Editori multiplies each class row by the school's zone rows.
            ' Because CodEditore and EDITORE are also grouped, each output row holds one school
            ' and one editor. Both joins are inner, so a school with no zone row for the chosen
            ' sub-agent drops out, and so does a school whose editor code has no Editori row.
            If IncludDescrizioneEditore = True Then
                If idSubAgente > 0 Then
                    StrSql &= " inner join (select * from  zonaagenti where   IdSubAgente=" & idSubAgente & ") zonaagenti on Scuole.CodScuola=zonaagenti.CodMeccanografico " & vbCrLf
                Else
                    StrSql &= " inner join zonaagenti on Scuole.CodScuola=zonaagenti.CodMeccanografico " & vbCrLf
                End If
                StrSql &= " inner join Editori on EDITORi.CODED=ZonaAgenti.CodEditore" & vbCrLf
            End If


            ' TConta sums two parts per school. The first counts the AgenzieProvince rows enabled
            ' for the school's province and type group and puts that count into both Tot and
            ' NumCodEd. The second counts the school's ZonaAgenti rows and stores the negative in
            ' NumCodEd, with Tot 0. After summing, Tot is the number of enabled editors and Sel is
            ' enabled minus zoned. Example: 3 enabled editors and 1 zone row give Tot=3 and Sel=2,
            ' while a school found only in ZonaAgenti gets Tot=0 and a negative Sel.
            StrSql &= "       inner join  (" & vbCrLf & _
            " Select TabContaEditori.Codscuola ,SUM(TabContaEditori.Tot) Tot, SUM(TabContaEditori.numCoded) Sel " & vbCrLf & _
            "        From ( " & vbCrLf & _
            "              select T.CODSCUOLA, count(p.coded) Tot, count(p.coded) NumCodEd " & vbCrLf & _
            "                from AgenzieProvince P  " & vbCrLf & _
            " 			   inner join ( SELECT DISTINCT TBL_Report_MappaScuola_A_SOSTITUZIONE.codscuola,PROVINCE.IDPROVINCIA,  " & vbCrLf & _
            " 							case  TIPOSCUOLA  " & vbCrLf & _
            " 								when  'EE' then 'EE'  " & vbCrLf & _
            " 								when  'MM' THEN 'MM'  " & vbCrLf & _
            " 								ELSE  'SU'  " & vbCrLf & _
            " 							END TipoScuola  " & vbCrLf & _
            " 							FROM TBL_Report_MappaScuola_A_SOSTITUZIONE     " & vbCrLf & _
            " 							INNER JOIN Scuole ON TBL_Report_MappaScuola_A_SOSTITUZIONE.CodScuola=SCUOLE.CodScuola   " & vbCrLf & _
            " 							inner JOIN PROVINCE ON SCUOLE.IDPROVINCIA= PROVINCE.IDPROVINCIA) T on  " & vbCrLf & _
            " 																	T.IDPROVINCIA=p.IDPROVINCIA AND  " & vbCrLf & _
            " 																	( (t.tiposcuola='MM' and p.scuoleMM=1) OR  " & vbCrLf & _
            " 																	  (t.tiposcuola='EE' and p.scuoleEE=1) OR  " & vbCrLf & _
            " 																	  (t.tiposcuola='SU' and p.scuoleSU=1)  " & vbCrLf & _
            " 																	) " & vbCrLf & _
            " 							group by T.CodScuola	" & vbCrLf & _
            " 			union " & vbCrLf & _
            " 			SELECT CodMeccanografico codscuola ,0 Tot, -COUNT(Codeditore) NumCoded " & vbCrLf & _
            " 			FROM ZONAAGENTI  " & vbCrLf
            ' With idSubAgente above zero, only that sub-agent's zone rows are subtracted, so Sel
            ' counts enabled editors not zoned to that sub-agent.
            If idSubAgente > 0 Then
                StrSql &= "    wHERE IdSubAgente=" & idSubAgente & vbCrLf
            End If


            ' Because Tconta is an inner join, schools that appear in neither part of
            ' TabContaEditori are left out.
            StrSql &= " 		group by CodMeccanografico) TabContaEditori	 	" & vbCrLf & _
            " Group by TabContaEditori.Codscuola	" & vbCrLf & _
            "       )  Tconta on Tconta.CodScuola=TBL_Report_MappaScuola_A_SOSTITUZIONE.CodScuola" & vbCrLf & _
            " Where 1=1" & vbCrLf

            ' A negative idSubAgente keeps only schools that have more enabled editors than zone
            ' rows. With zero, schools are returned whatever their Sel value.
            If idSubAgente < 0 Then
                StrSql &= " And TConta.Sel>0 " & vbCrLf
            End If

            ' WHERE 1=1 is already in place, so the class restriction is appended with AND. The
            ' Cl3 and Cl4 variants use this same parameter to select classes 3 and 4.
            If SoloClasse1 = True Then
                StrSql &= " AND TBL_Report_MappaScuola_A_SOSTITUZIONE.classe =1" & vbCrLf
            End If

            If Not String.IsNullOrEmpty(isubQueryParitarie) Then
                If isubQueryParitarie.ToUpper.Contains("AND") Then
                    StrSql &= isubQueryParitarie & vbCrLf
                Else
                    StrSql &= " And " & isubQueryParitarie & vbCrLf
                End If
            End If

            StrSql += IIf(iTipoScolaString.Trim = "*" OrElse iTipoScolaString.Trim = "", "", " And " & iTipoScolaString)

            ' Only a positive idSubAgente limits the schools to that sub-agent's zone, matching
            ' the restricted ZonaAgenti rows inside TConta.
            If idSubAgente > 0 Then
                StrSql &= " And TBL_Report_MappaScuola_A_SOSTITUZIONE.CodScuola in (" & vbCrLf & "     Select Distinct CodMeccanografico from ZonaAgenti  wHERE IdSubAgente=" & idSubAgente & ")"
            End If

            ' TConta.Tot and TConta.Sel are grouped because they are selected without aggregation.
            ' Tconta has one row per school, so grouping on them does not split a school.
            StrSql &= " group by  SCUOLE.CodSede , SediScolastiche.NomeSede, TBL_Report_MappaScuola_A_SOSTITUZIONE.codscuola ,  " & vbCrLf & _
                      "           scuole.NomeScuola,COMUNI.COMUNE,PROVINCE.Provincia ,scuole.Indirizzo,TConta.Tot,TConta.Sel, " & vbCrLf
            If iFlagIncludiZonario = True Then
                StrSql &= " TBL_Report_MappaScuola_A_SOSTITUZIONE.TipoScuola, " & vbCrLf
            End If

            StrSql &= " scuolastatale,tipoIstituto"

            ' The editor columns close the GROUP BY list, so they carry a leading comma after
            ' tipoIstituto.
            If IncludDescrizioneEditore = True Then
                StrSql &= ",  zonaagenti.CodEditore ,editori.EDITORE " & vbCrLf
            End If

            Try
                GetMappaxsubAgente_Cl1_XMarchio = Dbbind.PopolaDATI(StrSql, Ierr)
            Catch ex As Exception
                Ierr = ex.Message.ToString
                GetMappaxsubAgente_Cl1_XMarchio = Nothing
            End Try

        End Function

        ''' <summary>
        ''' Same construction as GetMappaxsubAgente_Cl1_XMarchio, except that the count is named
        ''' NClassi3 and SoloClasse1 restricts the rows to class 3. The TConta counts, the
        ''' idSubAgente rules and the editor flag behave identically.
        ''' </summary>
        Public Function GetMappaxsubAgente_Cl3_XMarchio(ByVal idSubAgente As Integer, ByVal iFlagIncludiZonario As Boolean, ByVal iTipoScolaString As String, ByVal isubQueryParitarie As String, ByVal SoloClasse1 As Boolean, ByVal GestioneAgenti As Integer, ByVal IncludiDescrizionEditore As Boolean, ByRef Ierr As String) As DataTable
            Dim StrSql As String

            StrSql = "Select  SCUOLE.CodSede + ' ' + isnull(SediScolastiche.NomeSede,SCUOLE.NomeScuola) CODSEDE , " & vbCrLf & _
                     "        TBL_Report_MappaScuola_A_SOSTITUZIONE.codscuola codice, " & vbCrLf

            If iFlagIncludiZonario = True Then
                StrSql &= "        TBL_Report_MappaScuola_A_SOSTITUZIONE.TipoScuola, " & vbCrLf
            End If

            StrSql &= "        SCUOLE.NomeScuola ,COMUNI.COMUNE,PROVINCE.Provincia,scuole.Indirizzo" & vbCrLf & _
                      "        ,count(classe) NClassi3 , sum (alunni) Nalunni ," & vbCrLf & _
                      " case  tipoIstituto " & vbCrLf & _
                      "       when '1E' then 1 " & vbCrLf & _
                      "       when '1M' THEN 1 " & vbCrLf & _
                      "       WHEN 'XX' THEN 1 " & vbCrLf & _
                      "       else 0 " & vbCrLf & _
                      "        end  Paritaria," & vbCrLf & _
                      " TConta.Tot,TConta.Sel " & vbCrLf

            If IncludiDescrizionEditore Then
                StrSql &= ",  zonaagenti.CodEditore ,editori.EDITORE " & vbCrLf
            End If

            StrSql &= "  FROM TBL_Report_MappaScuola_A_SOSTITUZIONE " & vbCrLf & _
                      "       INNER JOIN Scuole ON TBL_Report_MappaScuola_A_SOSTITUZIONE.CodScuola=SCUOLE.CodScuola" & vbCrLf & _
                      "       left join sediscolastiche On TBL_Report_MappaScuola_A_SOSTITUZIONE.CodScuola=sediscolastiche.CODSEDE " & vbCrLf & _
                      "       inner JOIN COMUNI ON SCUOLE.IDCOMUNE = COMUNI.IDCOMUNE" & vbCrLf & _
                      "       inner JOIN PROVINCE ON SCUOLE.IDPROVINCIA= PROVINCE.IDPROVINCIA" & vbCrLf

            ' The editor joins depend on the flag in the same way as the select and GROUP BY
            ' additions, and both joins are inner.
            If IncludiDescrizionEditore Then
                If idSubAgente > 0 Then
                    StrSql &= " inner join (select * from  zonaagenti where   IdSubAgente=" & idSubAgente & ") zonaagenti on Scuole.CodScuola=zonaagenti.CodMeccanografico " & vbCrLf
                Else
                    StrSql &= " inner join zonaagenti on Scuole.CodScuola=zonaagenti.CodMeccanografico " & vbCrLf
                End If
                StrSql &= " inner join Editori on EDITORi.CODED=ZonaAgenti.CodEditore" & vbCrLf
            End If

            StrSql &= "       inner join  (" & vbCrLf & _
            " Select TabContaEditori.Codscuola ,SUM(TabContaEditori.Tot) Tot, SUM(TabContaEditori.numCoded) Sel " & vbCrLf & _
            "        From ( " & vbCrLf & _
            "              select T.CODSCUOLA, count(p.coded) Tot, count(p.coded) NumCodEd " & vbCrLf & _
            "                from AgenzieProvince P  " & vbCrLf & _
            " 			   inner join ( SELECT DISTINCT TBL_Report_MappaScuola_A_SOSTITUZIONE.codscuola,PROVINCE.IDPROVINCIA,  " & vbCrLf & _
            " 							case  TIPOSCUOLA  " & vbCrLf & _
            " 								when  'EE' then 'EE'  " & vbCrLf & _
            " 								when  'MM' THEN 'MM'  " & vbCrLf & _
            " 								ELSE  'SU'  " & vbCrLf & _
            " 							END TipoScuola  " & vbCrLf & _
            " 							FROM TBL_Report_MappaScuola_A_SOSTITUZIONE     " & vbCrLf & _
            " 							INNER JOIN Scuole ON TBL_Report_MappaScuola_A_SOSTITUZIONE.CodScuola=SCUOLE.CodScuola   " & vbCrLf & _
            " 							inner JOIN PROVINCE ON SCUOLE.IDPROVINCIA= PROVINCE.IDPROVINCIA) T on  " & vbCrLf & _
            " 																	T.IDPROVINCIA=p.IDPROVINCIA AND  " & vbCrLf & _
            " 																	( (t.tiposcuola='MM' and p.scuoleMM=1) OR  " & vbCrLf & _
            " 																	  (t.tiposcuola='EE' and p.scuoleEE=1) OR  " & vbCrLf & _
            " 																	  (t.tiposcuola='SU' and p.scuoleSU=1)  " & vbCrLf & _
            " 																	) " & vbCrLf & _
            " 							group by T.CodScuola	" & vbCrLf & _
            " 			union " & vbCrLf & _
            " 			SELECT CodMeccanografico codscuola ,0 Tot, -COUNT(Codeditore) NumCoded " & vbCrLf & _
            " 			FROM ZONAAGENTI  " & vbCrLf
            If idSubAgente > 0 Then
                StrSql &= "    wHERE IdSubAgente=" & idSubAgente & vbCrLf
            End If

            StrSql &= " 		group by CodMeccanografico) TabContaEditori	 	" & vbCrLf & _
            " Group by TabContaEditori.Codscuola	" & vbCrLf & _
            "       )  Tconta on Tconta.CodScuola=TBL_Report_MappaScuola_A_SOSTITUZIONE.CodScuola" & vbCrLf & _
            " Where 1=1" & vbCrLf

            ' As in the Cl1 variant, a negative idSubAgente keeps only schools with a positive
            ' Sel.
            If idSubAgente < 0 Then
                StrSql &= " And TConta.Sel>0 " & vbCrLf
            End If

            ' True returns the class-3 count per school; False counts every class row of the
            ' school.
            If SoloClasse1 = True Then
                StrSql &= " AND TBL_Report_MappaScuola_A_SOSTITUZIONE.classe =3" & vbCrLf
            End If

            If Not String.IsNullOrEmpty(isubQueryParitarie) Then
                If isubQueryParitarie.ToUpper.Contains("AND") Then
                    StrSql &= isubQueryParitarie & vbCrLf
                Else
                    StrSql &= " And " & isubQueryParitarie & vbCrLf
                End If
            End If

            StrSql += IIf(iTipoScolaString.Trim = "*" OrElse iTipoScolaString.Trim = "", "", " And " & iTipoScolaString)

            ' A positive idSubAgente limits the schools to that sub-agent's zone.
            If idSubAgente > 0 Then
                StrSql &= " And TBL_Report_MappaScuola_A_SOSTITUZIONE.CodScuola in (" & vbCrLf & "     Select Distinct CodMeccanografico from ZonaAgenti  wHERE IdSubAgente=" & idSubAgente & ")"
            End If

            StrSql &= " group by  SCUOLE.CodSede , SediScolastiche.NomeSede, TBL_Report_MappaScuola_A_SOSTITUZIONE.codscuola ,  " & vbCrLf & _
                      "           scuole.NomeScuola,COMUNI.COMUNE,PROVINCE.Provincia ,scuole.Indirizzo,TConta.Tot,TConta.Sel, " & vbCrLf
            If iFlagIncludiZonario Then
                StrSql &= "       TBL_Report_MappaScuola_A_SOSTITUZIONE.TipoScuola, " & vbCrLf
            End If

            StrSql &= "            scuolastatale,tipoIstituto"

            If IncludiDescrizionEditore Then
                StrSql &= ",  zonaagenti.CodEditore ,editori.EDITORE " & vbCrLf
            End If

            Try
                GetMappaxsubAgente_Cl3_XMarchio = Dbbind.PopolaDATI(StrSql, Ierr)
            Catch ex As Exception
                Ierr = ex.Message.ToString
                GetMappaxsubAgente_Cl3_XMarchio = Nothing
            End Try

        End Function

        ''' <summary>
        ''' Same as GetMappaxsubAgente_Cl3_XMarchio, except that SoloClasse1 restricts the rows to
        ''' class 4. The count column keeps the name NClassi3, so a caller reading it by name gets
        ''' the class-4 count under that name.
        ''' </summary>
        Public Function GetMappaxsubAgente_Cl4_XMarchio(ByVal idSubAgente As Integer, ByVal iFlagIncludiZonario As Boolean, ByVal iTipoScolaString As String, ByVal isubQueryParitarie As String, ByVal SoloClasse1 As Boolean, ByVal GestioneAgenti As Integer, ByVal IncludiDescrizionEditore As Boolean, ByRef Ierr As String) As DataTable
            Dim StrSql As String

            StrSql = "Select  SCUOLE.CodSede + ' ' + isnull(SediScolastiche.NomeSede,SCUOLE.NomeScuola) CODSEDE , " & vbCrLf & _
                     "        TBL_Report_MappaScuola_A_SOSTITUZIONE.codscuola codice, " & vbCrLf

            If iFlagIncludiZonario = True Then
                StrSql &= "        TBL_Report_MappaScuola_A_SOSTITUZIONE.TipoScuola, " & vbCrLf
            End If

            StrSql &= "        SCUOLE.NomeScuola ,COMUNI.COMUNE,PROVINCE.Provincia,scuole.Indirizzo" & vbCrLf & _
                      "        ,count(classe) NClassi3 , sum (alunni) Nalunni," & vbCrLf & _
                      " case  tipoIstituto " & vbCrLf & _
                      "       when '1E' then 1 " & vbCrLf & _
                      "       when '1M' THEN 1 " & vbCrLf & _
                      "       WHEN 'XX' THEN 1 " & vbCrLf & _
                      "       else 0 " & vbCrLf & _
                      "        end  Paritaria," & vbCrLf & _
                      " TConta.Tot,TConta.Sel " & vbCrLf

            If IncludiDescrizionEditore Then
                StrSql &= ",  zonaagenti.CodEditore ,editori.EDITORE " & vbCrLf
            End If

            StrSql &= "  FROM TBL_Report_MappaScuola_A_SOSTITUZIONE " & vbCrLf & _
                      "       INNER JOIN Scuole ON TBL_Report_MappaScuola_A_SOSTITUZIONE.CodScuola=SCUOLE.CodScuola" & vbCrLf & _
                      "       left join sediscolastiche On TBL_Report_MappaScuola_A_SOSTITUZIONE.CodScuola=sediscolastiche.CODSEDE " & vbCrLf & _
                      "       inner JOIN COMUNI ON SCUOLE.IDCOMUNE = COMUNI.IDCOMUNE" & vbCrLf & _
                      "       inner JOIN PROVINCE ON SCUOLE.IDPROVINCIA= PROVINCE.IDPROVINCIA" & vbCrLf

            If IncludiDescrizionEditore = True Then
                If idSubAgente > 0 Then
                    StrSql &= " inner join (select * from  zonaagenti where   IdSubAgente=" & idSubAgente & ") zonaagenti on Scuole.CodScuola=zonaagenti.CodMeccanografico " & vbCrLf
                Else
                    StrSql &= " inner join zonaagenti on Scuole.CodScuola=zonaagenti.CodMeccanografico " & vbCrLf
                End If
                StrSql &= " inner join Editori on EDITORi.CODED=ZonaAgenti.CodEditore" & vbCrLf
            End If

            StrSql &= "       inner join  (" & vbCrLf & _
            " Select TabContaEditori.Codscuola ,SUM(TabContaEditori.Tot) Tot, SUM(TabContaEditori.numCoded) Sel " & vbCrLf & _
            "        From ( " & vbCrLf & _
            "              select T.CODSCUOLA, count(p.coded) Tot, count(p.coded) NumCodEd " & vbCrLf & _
            "                from AgenzieProvince P  " & vbCrLf & _
            " 			   inner join ( SELECT DISTINCT TBL_Report_MappaScuola_A_SOSTITUZIONE.codscuola,PROVINCE.IDPROVINCIA,  " & vbCrLf & _
            " 							case  TIPOSCUOLA  " & vbCrLf & _
            " 								when  'EE' then 'EE'  " & vbCrLf & _
            " 								when  'MM' THEN 'MM'  " & vbCrLf & _
            " 								ELSE  'SU'  " & vbCrLf & _
            " 							END TipoScuola  " & vbCrLf & _
            " 							FROM TBL_Report_MappaScuola_A_SOSTITUZIONE     " & vbCrLf & _
            " 							INNER JOIN Scuole ON TBL_Report_MappaScuola_A_SOSTITUZIONE.CodScuola=SCUOLE.CodScuola   " & vbCrLf & _
            " 							inner JOIN PROVINCE ON SCUOLE.IDPROVINCIA= PROVINCE.IDPROVINCIA) T on  " & vbCrLf & _
            " 																	T.IDPROVINCIA=p.IDPROVINCIA AND  " & vbCrLf & _
            " 																	( (t.tiposcuola='MM' and p.scuoleMM=1) OR  " & vbCrLf & _
            " 																	  (t.tiposcuola='EE' and p.scuoleEE=1) OR  " & vbCrLf & _
            " 																	  (t.tiposcuola='SU' and p.scuoleSU=1)  " & vbCrLf & _
            " 																	) " & vbCrLf & _
            " 							group by T.CodScuola	" & vbCrLf & _
            " 			union " & vbCrLf & _
            " 			SELECT CodMeccanografico codscuola ,0 Tot, -COUNT(Codeditore) NumCoded " & vbCrLf & _
            " 			FROM ZONAAGENTI  " & vbCrLf

            If idSubAgente > 0 Then
                StrSql &= "    wHERE IdSubAgente=" & idSubAgente & vbCrLf
            End If

            StrSql &= " 		group by CodMeccanografico) TabContaEditori	 	" & vbCrLf & _
            " Group by TabContaEditori.Codscuola	" & vbCrLf & _
            "       )  Tconta on Tconta.CodScuola=TBL_Report_MappaScuola_A_SOSTITUZIONE.CodScuola" & vbCrLf & _
            " Where 1=1" & vbCrLf

            If idSubAgente < 0 Then
                StrSql &= " And TConta.Sel>0 " & vbCrLf
            End If

            ' True keeps only class-4 rows before counting.
            If SoloClasse1 = True Then
                StrSql &= " AND TBL_Report_MappaScuola_A_SOSTITUZIONE.classe =4" & vbCrLf
            End If

            If Not String.IsNullOrEmpty(isubQueryParitarie) Then
                If isubQueryParitarie.ToUpper.Contains("AND") Then
                    StrSql &= isubQueryParitarie & vbCrLf
                Else
                    StrSql &= " And " & isubQueryParitarie & vbCrLf
                End If
            End If

            StrSql += IIf(iTipoScolaString.Trim = "*" OrElse iTipoScolaString.Trim = "", "", " And " & iTipoScolaString)

            If idSubAgente > 0 Then
                StrSql &= " And TBL_Report_MappaScuola_A_SOSTITUZIONE.CodScuola in (" & vbCrLf & "     Select Distinct CodMeccanografico from ZonaAgenti  wHERE IdSubAgente=" & idSubAgente & ")"
            End If

            StrSql &= " group by  SCUOLE.CodSede , SediScolastiche.NomeSede, TBL_Report_MappaScuola_A_SOSTITUZIONE.codscuola ,  " & vbCrLf & _
                      "           scuole.NomeScuola,COMUNI.COMUNE,PROVINCE.Provincia ,scuole.Indirizzo,TConta.Tot,TConta.Sel, " & vbCrLf
            If iFlagIncludiZonario = True Then
                StrSql &= "  TBL_Report_MappaScuola_A_SOSTITUZIONE.TipoScuola, " & vbCrLf
            End If

            StrSql &= " scuolastatale,tipoIstituto"

            If IncludiDescrizionEditore = True Then
                StrSql &= ",  zonaagenti.CodEditore ,editori.EDITORE " & vbCrLf
            End If

            Try
                GetMappaxsubAgente_Cl4_XMarchio = Dbbind.PopolaDATI(StrSql, Ierr)
            Catch ex As Exception
                Ierr = ex.Message.ToString
                GetMappaxsubAgente_Cl4_XMarchio = Nothing
            End Try

        End Function

        ''' <summary>
        ''' Counts class-3 rows and their pupils per school. Paritaria comes from scuolastatale,
        ''' with null treated as 1: it is 0 when the value is 1 or missing and 1 for any other
        ''' value. TipoScuola is always selected and grouped, whatever iFlagIncludiZonario is.
        ''' </summary>
        Public Function GetMappaxsubAgente_CL3(ByVal idSubAgente As Integer, ByVal iFlagIncludiZonario As Boolean, ByVal iTipoScolaString As String, ByVal GestioneAgenti As Integer, ByRef Ierr As String) As DataTable
            Dim StrSql As String

            StrSql = "SELECT  SCUOLE.CodSede + ' ' + isnull(SediScolastiche.NomeSede,SCUOLE.NomeScuola) CODSEDE , " & vbCrLf & _
                     "        TBL_Report_MappaScuola_A_SOSTITUZIONE.codscuola codice, TBL_Report_MappaScuola_A_SOSTITUZIONE.TipoScuola, " & vbCrLf & _
                     "        SCUOLE.NomeScuola ,COMUNI.COMUNE,PROVINCE.Provincia,scuole.Indirizzo" & vbCrLf
            StrSql &= "        ,count(classe) NClassi3, sum (alunni) Nalunni," & vbCrLf & _
                      "        case  isnull(scuolastatale,1)" & vbCrLf & _
                      "         when 1 then 0" & vbCrLf & _
                      "         else 1" & vbCrLf & _
                      "        end  Paritaria"
            StrSql &= "  FROM TBL_Report_MappaScuola_A_SOSTITUZIONE " & vbCrLf & _
                      "       INNER JOIN Scuole ON TBL_Report_MappaScuola_A_SOSTITUZIONE.CodScuola=SCUOLE.CodScuola" & vbCrLf & _
                      "       left join sediscolastiche On TBL_Report_MappaScuola_A_SOSTITUZIONE.CodScuola=sediscolastiche.CODSEDE" & vbCrLf & _
                      "       inner JOIN COMUNI ON SCUOLE.IDCOMUNE = COMUNI.IDCOMUNE" & vbCrLf & _
                      "       inner JOIN PROVINCE ON SCUOLE.IDPROVINCIA= PROVINCE.IDPROVINCIA" & vbCrLf & _
                      " WHERE classe =3"

            ' With iFlagIncludiZonario True, only schools in the sub-agent's zone are kept and
            ' iTipoScolaString is not applied. With False, the type filter is applied and schools
            ' in the zone are excluded.
            If iFlagIncludiZonario = True Then
                StrSql &= " AND  Scuole.CodScuola in ("
            Else
                StrSql += IIf(iTipoScolaString.Trim = "*" OrElse iTipoScolaString.Trim = "", "", " AND " & iTipoScolaString) & " AND NOT  Scuole.CodScuola in ("
            End If

            ' idSubAgente is always compared by equality here, with no test for zero, so every
            ' call is tied to the zone rows of exactly that id.
            StrSql &= "   Select CodMeccanografico       from ZonaAgenti     wHERE IdSubAgente=" & idSubAgente & ") "


            ' Indirizzo and scuolastatale are grouped because Indirizzo is selected directly and
            ' Paritaria is computed from scuolastatale.
            StrSql &= " group by  SCUOLE.CodSede , SediScolastiche.NomeSede, TBL_Report_MappaScuola_A_SOSTITUZIONE.codscuola , " & "            scuole.NomeScuola,COMUNI.COMUNE,PROVINCE.Provincia ,scuole.Indirizzo, TBL_Report_MappaScuola_A_SOSTITUZIONE.TipoScuola,scuolastatale"
            Try
                GetMappaxsubAgente_CL3 = Dbbind.PopolaDATI(StrSql, Ierr)
            Catch ex As Exception
                Ierr = ex.Message.ToString
                GetMappaxsubAgente_CL3 = Nothing
            End Try

        End Function

        ''' <summary>
        ''' Counts class-1 rows like GetMappaxsubAgente_CL3 does for class 3, but zone membership is
        ''' read from ZonaAgenti_AnnoNuovo. SediScolastiche is joined on the school's own CODSEDE
        ''' rather than its school code, so the site name comes from the site the school belongs to.
        ''' The pieces are concatenated without line breaks, so each literal begins with spaces to
        ''' keep SQL words apart.
        ''' </summary>
        Public Function GetMappaxsubAgente_Cl1_AnnoSuccessivo(ByVal idSubAgente As Integer, ByVal iFlagIncludiZonario As Boolean, ByVal iTipoScolaString As String, ByVal GestioneAgenti As Integer, ByRef Ierr As String) As DataTable
            Dim StrSql As String

            StrSql = "Select  SCUOLE.CodSede + ' ' + isnull(SediScolastiche.NomeSede,SCUOLE.NomeScuola) CODSEDE , " & _
                     "        TBL_Report_MappaScuola_A_SOSTITUZIONE.codscuola codice, TBL_Report_MappaScuola_A_SOSTITUZIONE.TipoScuola, " & _
                     "        SCUOLE.NomeScuola ,COMUNI.COMUNE,PROVINCE.Provincia"
            StrSql &= "        ,count(classe) NClassi1 , sum (alunni) Nalunni,
        case  isnull(scuolastatale,1)
         when 1 then 0
         else 1
        end  Paritaria"
            StrSql &= "  FROM TBL_Report_MappaScuola_A_SOSTITUZIONE " & _
                      "       INNER JOIN Scuole ON TBL_Report_MappaScuola_A_SOSTITUZIONE.CodScuola=SCUOLE.CodScuola" & _
                      "       left join SediScolastiche ON Scuole.CODSEDE = SediScolastiche.CODSEDE" & _
                      "       inner JOIN COMUNI ON SCUOLE.IDCOMUNE = COMUNI.IDCOMUNE" & _
                      "       inner JOIN PROVINCE ON SCUOLE.IDPROVINCIA= PROVINCE.IDPROVINCIA" & _
                      " WHERE classe =1"

            ' The flag works as in GetMappaxsubAgente_CL3: True keeps zoned schools and skips the
            ' type filter, while False applies the type filter and excludes zoned schools.
            If iFlagIncludiZonario = True Then
                StrSql &= " AND  Scuole.CodScuola in ("
            Else
                StrSql += IIf(iTipoScolaString.Trim = "*" OrElse iTipoScolaString.Trim = "", "", " AND " & iTipoScolaString) & " AND NOT  Scuole.CodScuola in ("
            End If

            ' A positive idSubAgente restricts the list to that sub-agent, while zero or a
            ' negative value takes every row of ZonaAgenti_AnnoNuovo. GetMappaxsubAgente_CL3, by
            ' contrast, always filters by the id.
            StrSql &= "   Select CodMeccanografico       from ZonaAgenti_AnnoNuovo "
            If idSubAgente > 0 Then
                StrSql &= "    wHERE IdSubAgente=" & idSubAgente & ") "

            Else
                StrSql &= " ) "
            End If

            ' Indirizzo is neither selected nor grouped here, matching the select list above.
            StrSql &= " group by  SCUOLE.CodSede , SediScolastiche.NomeSede, TBL_Report_MappaScuola_A_SOSTITUZIONE.codscuola , " & "            scuole.NomeScuola,COMUNI.COMUNE,PROVINCE.Provincia ,TBL_Report_MappaScuola_A_SOSTITUZIONE.TipoScuola,scuolastatale"
            Try
                GetMappaxsubAgente_Cl1_AnnoSuccessivo = Dbbind.PopolaDATI(StrSql, Ierr)
            Catch ex As Exception
                Ierr = ex.Message.ToString
                GetMappaxsubAgente_Cl1_AnnoSuccessivo = Nothing
            End Try

        End Function


	End Class
End Namespace
