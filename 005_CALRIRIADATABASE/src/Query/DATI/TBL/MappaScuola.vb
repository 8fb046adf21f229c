Imports CALRIRIA.DATABASE.Mapping.DATI.TBL

Namespace Query.DATI.TBL
''' <summary>
''' Builds SQL text over MappaScuola and its joined tables (Scuole, SediScolastiche, COMUNI,
''' PROVINCE, ZonaAgenti, AgenzieProvince, Editori) and runs it through
''' Application.Dbbind.PopolaDATI, returning a DataTable. Every method follows the same shape: it
''' concatenates clauses into one string, then calls PopolaDATI inside Try, passing the error string
''' by reference. On an exception the message replaces the error argument and Nothing is returned.
''' No method keeps state between calls, so they can be called in any order.
''' </summary>
Public Class MappaScuola
	Public Function GetRecord(iClasse As TBL_MappaScuola, iFlagLike As Boolean, iOrderBy As String, ByRef iErr As String) As DataTable
		' WHERE 1=1 lets every optional filter below start with " And " without tracking whether
		' it is the first condition.
		Dim wStringaSQL As String = "Select  IdMappaScuola , CodScuola , TipoScuola , CodSpr , CodSpe , Sezione , Classe " & _
                    "        , Alunni , Suffisso , Licei , Classico , TipoInserimento , NumDelibera " & _
                    "        , DataDelibera , CausaleSforamento , TestoMotivo , FlagTetto , TettoSpesa , Spesa " & _
                    "        , AlunniNonVedenti , AlunniIpovedenti , AlunniDislessici , Cod_Tet , NProt , DataProt " & _
                    "  FROM MappaScuola " & _
                    " WHERE 1=1"

		' Each numeric filter is added only when its value is above zero, so 0 or a negative value
		' means "no filter", and a TBL_MappaScuola left at zero returns the whole table. Only the
		' six properties tested here become conditions. IIf evaluates both branches, so each
		' condition text is built even when it is not used. Example: IdMappaScuola = 12 appends "
		' And IdMappaScuola =12", while IdMappaScuola = 0 appends nothing.
		wStringaSQL += IIf(iClasse.IdMappaScuola > 0, " And IdMappaScuola =" & iClasse.IdMappaScuola, "")
		wStringaSQL += IIf(iClasse.Alunni > 0, " And Alunni=" & iClasse.Alunni, "")
		wStringaSQL += IIf(iClasse.AlunniDislessici > 0, " And AlunniDislessici=" & iClasse.AlunniDislessici, "")
		wStringaSQL += IIf(iClasse.AlunniIpovedenti > 0, " And AlunniIpovedenti=" & iClasse.AlunniIpovedenti, "")
		' The values are concatenated as literals, so each comparison is exact equality with the
		' value's default string form.
		wStringaSQL += IIf(iClasse.TettoSpesa > 0, " And TettoSpesa=" & iClasse.TettoSpesa, "")
		wStringaSQL += IIf(iClasse.Spesa > 0, " And Spesa=" & iClasse.Spesa, "")

		' Order By is added only when iOrderBy has non-blank text, and the text is appended as is.
		' iOrderBy must not be Nothing, because .Trim runs before the Try block and an exception
		' there reaches the caller rather than iErr.
		If iOrderBy.Trim.Length > 0 Then wStringaSQL += " Order By " & iOrderBy
		' Callers must check both the return value and iErr. A Nothing result means an exception
		' was caught and its message is now in iErr.
		Try
			Return Application.Dbbind.PopolaDATI(wStringaSQL, iErr)
		Catch ex As Exception
			iErr = ex.Message.ToString
			Return Nothing
		End Try
	End Function
	''' <summary>
	''' Returns each distinct province id together with a folded school-type code for one school
	''' code. The CASE folds tipoIstituto so that '1E' and 'EE' both become 'EE', and '1M' and 'MM'
	''' both become 'MM'. Any other value, NULL included, becomes 'SU'. Example: a school whose rows
	''' carry tipoIstituto '1M' yields TipoScuola 'MM'.
	''' </summary>
	Public Function GetElencoIdProvETipoScuola(ByRef iCodiceMeccanografico As String, ByRef iErr As String) As DataTable
		Dim wStringaSQL As String = " Select  DISTINCT " & vbCrLf
		wStringaSQL += "		  PROVINCE.IDProvincia, " & vbCrLf
		wStringaSQL += " case  tipoIstituto  " & vbCrLf
		wStringaSQL += " when '1E' then 'EE' " & vbCrLf
		wStringaSQL += " when 'EE' THEN 'EE' " & vbCrLf
		wStringaSQL += " when '1M' THEN 'MM' " & vbCrLf
		wStringaSQL += " when 'MM' THEN 'MM' " & vbCrLf
		wStringaSQL += " else 'SU' " & vbCrLf
		wStringaSQL += " end  TipoScuola  " & vbCrLf
		wStringaSQL += " FROM MappaScuola       " & vbCrLf
		' The INNER JOINs drop MappaScuola rows whose school, comune or province has no match. The
		' LEFT JOIN keeps rows without a sediscolastiche record. DISTINCT collapses the many class
		' rows of one school to one row per province and type pair.
		wStringaSQL += " INNER JOIN Scuole ON MappaScuola.CodScuola=SCUOLE.CodScuola " & vbCrLf
		wStringaSQL += " left join sediscolastiche On Mappascuola.CodScuola=sediscolastiche.CODSEDE " & vbCrLf
		wStringaSQL += " inner JOIN COMUNI ON SCUOLE.IDCOMUNE = COMUNI.IDCOMUNE " & vbCrLf
		wStringaSQL += " inner JOIN PROVINCE ON SCUOLE.IDPROVINCIA= PROVINCE.IDPROVINCIA " & vbCrLf
		' Single quotes in the code are doubled so the value stays inside the string literal; for
		' example A'B is sent as 'A''B'. The ByRef parameter is not modified here.
		wStringaSQL += " Where MappaScuola.codscuola='" & Replace(iCodiceMeccanografico, "'", "''") & "'"
		Try
			Return Application.Dbbind.PopolaDATI(wStringaSQL, iErr)
		Catch ex As Exception
			iErr = ex.Message.ToString
			Return Nothing
		End Try
	End Function
	''' <summary>
	''' Returns one row for each distinct non-NULL DataProt value in MappaScuola. The optional
	''' ordering is appended verbatim, for example "DataProt DESC".
	''' </summary>
	Public Function GetListDateProtocollo(iOrderBy As String, ByRef iErr As String) As DataTable
		Dim wStringaSQL As String = "Select  DISTINCT DataProt " & _
									" FROM MappaScuola " & _
									" WHERE  NOT DataProt  IS NULL"

		If iOrderBy.Trim.Length > 0 Then wStringaSQL += " Order By " & iOrderBy
		Try
			Return Application.Dbbind.PopolaDATI(wStringaSQL, iErr)
		Catch ex As Exception
			iErr = ex.Message.ToString
			Return Nothing
		End Try
	End Function
    ''' <summary>
    ''' Builds the query entirely from caller text: iCampi becomes the select list and iWhere the
    ''' condition, both inserted verbatim. WHERE is always written, so iWhere must not be empty;
    ''' pass "1=1" to get every row. Group By and Order By are added only for non-blank text, and
    ''' Group By comes first as SQL requires.
    ''' </summary>
    Public Function GetParametrico(iCampi As String, iWhere As String, iGroupBy As String, iOrderBy As String, ByRef err As String) As DataTable
        Dim wStringaSQL As String = " Select " & iCampi & " FROM  MappaScuola WHERE " & iWhere
        If (iGroupBy.Trim.Length > 0) Then
            wStringaSQL = wStringaSQL & " Group By " & iGroupBy
        End If
        If (iOrderBy.Trim.Length > 0) Then
            wStringaSQL = wStringaSQL & " Order By " & iOrderBy
        End If
        Try
            Return Application.Dbbind.PopolaDATI(wStringaSQL, err)
        Catch ex As Exception
            err = ex.Message.ToString
            Return Nothing
        End Try
    End Function
	''' <summary>
	''' Returns the distinct school codes present in MappaScuola. WHERE 1=1 adds no filtering.
	''' </summary>
	Public Function GetElencoCodScuola(ByRef iErr As String) As DataTable
		Dim wStringaSQL As String = "Select  Distinct CodScuola " & _
									"  FROM MappaScuola " & _
									" WHERE 1=1"

		Try
			Return Application.Dbbind.PopolaDATI(wStringaSQL, iErr)
		Catch ex As Exception
			iErr = ex.Message.ToString
			Return Nothing
		End Try
	End Function

    ''' <summary>
    ''' Builds an outer query over a derived table A. The inner SELECT yields one row per
    ''' MappaScuola class with school details and two computed flags, Paritaria and ContaClassi. The
    ''' outer query keeps rows where ContaClassi = 1 and sums them per school into NClassi1 and
    ''' Nalunni. The school set is then limited to, or excluded from, a subquery on ZonaAgenti or
    ''' AgenzieProvince, depending on iFlagIncludiZonario and GestioneAgenti.
    ''' </summary>
    Public Function GetMappaxsubAgente_InizioCiclo(idSubAgente As Integer, iFlagIncludiZonario As Boolean, iTipoScolaString As String, isubQueryParitarie As String, SoloClasse1 As Boolean, GestioneAgenti As Integer, ByRef Ierr As String) As DataTable
        ' sum(ContaClassi) works as a count of qualifying classes, because the outer WHERE keeps
        ' only rows where ContaClassi is 1. Example: a school with two kept classes of 22 and 18
        ' pupils gives NClassi1 = 2 and Nalunni = 40.
        Dim wStringaSql As String = "select a.CODSEDE,a.codice,a.NomeScuola,a.Comune,a.Provincia,a.Indirizzo," & vbCrLf _
                                    & "       sum(ContaClassi) NClassi1,sum(a.alunni) Nalunni" & vbCrLf
        ' When iFlagIncludiZonario is true, TipoScuola must appear in this outer list, in the
        ' inner list below, and in the final Group By. These three blocks have to change together.
        If iFlagIncludiZonario Then
            wStringaSql += "        ,A.TipoScuola " & vbCrLf
        End If
        wStringaSql += " From (" & vbCrLf
        ' CODSEDE is SCUOLE.CodSede, a space, then the seat name. When the LEFT JOIN found no
        ' SediScolastiche row, the school name is used instead. With "+" concatenation, a NULL
        ' CodSede makes the whole label NULL.
        wStringaSql += "Select  SCUOLE.CodSede + ' ' + isnull(SediScolastiche.NomeSede,SCUOLE.NomeScuola) CODSEDE , " & vbCrLf _
                        & "        MappaScuola.codscuola codice, " & vbCrLf
        If iFlagIncludiZonario Then
            wStringaSql += "        MappaScuola.TipoScuola, " & vbCrLf
        End If
        ' Paritaria is 1 for tipoIstituto '1E', '1M' or 'XX', and 0 otherwise. ContaClassi picks
        ' the classes to count: classes 1 and 4 for TipoScuola 'EE', class 1 only for 'MM', 'NO'
        ' and 'NT', and 0 for any other type. Example: TipoScuola 'EE' with classe 4 gets
        ' ContaClassi 1, while 'MM' with classe 4 gets 0.
        wStringaSql += "        SCUOLE.NomeScuola ,COMUNI.COMUNE,PROVINCE.Provincia,scuole.Indirizzo" & vbCrLf _
                        & "        ,classe ,Alunni,ScuolaStatale,TipoIstituto," & vbCrLf _
                            & " case  tipoIstituto " & vbCrLf _
                                & "       when '1E' then 1 " & vbCrLf _
                                & "       when '1M' THEN 1 " & vbCrLf _
                                & "       WHEN 'XX' THEN 1 " & vbCrLf _
                                & "       else 0 " & vbCrLf _
                            & " end  Paritaria," & vbCrLf _
                            & " case MappaScuola.TipoScuola " & vbCrLf _
                                 & "     when 'EE' then " & vbCrLf _
                                 & "		case classe " & vbCrLf _
                                 & "			when 1 then 1" & vbCrLf _
                                 & "			when 4 then 1" & vbCrLf _
                                 & "			else 0" & vbCrLf _
                                 & "		end" & vbCrLf _
                                 & "	 when 'MM' then" & vbCrLf _
                                 & "		case classe" & vbCrLf _
                                 & "			when 1 then 1" & vbCrLf _
                                 & "			else 0" & vbCrLf _
                                 & "		end " & vbCrLf _
                                 & "	 WHEN 'NO' THEN " & vbCrLf _
                                 & "		case classe" & vbCrLf _
                                 & "			when 1 then 1" & vbCrLf _
                                 & "			else 0" & vbCrLf _
                                 & "		end " & vbCrLf _
                                 & "	 WHEN 'NT' THEN " & vbCrLf _
                                 & "	 case classe" & vbCrLf _
                                 & "			when 1 then 1" & vbCrLf _
                                 & "			else 0" & vbCrLf _
                                 & "		end " & vbCrLf _
                                & " else 0 " & vbCrLf _
                             & " end  ContaClassi" & vbCrLf
        ' This fragment has no line break after MappaScuola, so the leading spaces of the next
        ' fragment are what separate it from INNER JOIN.
        wStringaSql += "  FROM MappaScuola  " _
                & "      INNER JOIN Scuole ON MappaScuola.CodScuola=SCUOLE.CodScuola" & vbCrLf _
                & "       left join sediscolastiche On Mappascuola.CodScuola=sediscolastiche.CODSEDE " & vbCrLf _
                & "       inner JOIN COMUNI ON SCUOLE.IDCOMUNE = COMUNI.IDCOMUNE" & vbCrLf _
                & "       inner JOIN PROVINCE ON SCUOLE.IDPROVINCIA= PROVINCE.IDPROVINCIA" & vbCrLf
        ' With SoloClasse1 the inner rows are limited to classe 1, which also removes the 'EE'
        ' classe 4 rows that ContaClassi would otherwise count. Otherwise WHERE 1=1 keeps the
        ' And-prefixed conditions below valid.
        If SoloClasse1 Then
            wStringaSql += " WHERE Mappascuola.classe =1" & vbCrLf
        Else
            wStringaSql += " WHERE 1=1" & vbCrLf
        End If
        ' isubQueryParitarie is an extra SQL condition from the caller. If its upper-case text
        ' contains "AND" anywhere, it is treated as carrying its own connector and appended as is;
        ' otherwise " And " is placed in front. The test is a substring match anywhere in the
        ' text, not a check on the leading keyword.
        If Not String.IsNullOrEmpty(isubQueryParitarie) Then
            If isubQueryParitarie.ToUpper.Contains("AND") Then
                wStringaSql += isubQueryParitarie & vbCrLf
            Else
                wStringaSql += " And " & isubQueryParitarie & vbCrLf
            End If

        End If
        ' iTipoScolaString is a ready SQL condition; "*" or blank means no type filter. Example:
        ' MappaScuola.TipoScuola='MM' is appended as " And MappaScuola.TipoScuola='MM'".
        wStringaSql += IIf(iTipoScolaString.Trim = "*" Or iTipoScolaString.Trim = "", "", " And " & iTipoScolaString)
        ' Chooses whether the school must be inside or outside the set built below. With
        ' GestioneAgenti 0 that set is the ZonaAgenti codes: a true flag keeps those schools and a
        ' false flag drops them. With any other GestioneAgenti the set is instead the
        ' AgenzieProvince pairs missing from ZonaAgenti, and the two flag branches swap IN and NOT
        ' IN. The parenthesis opened here is closed by the subquery text that follows.
        If iFlagIncludiZonario Then
            If GestioneAgenti = 0 Then
                wStringaSql += " And   Scuole.CodScuola in (" & vbCrLf
            Else
                wStringaSql += " And Not Scuole.CodScuola in (" & vbCrLf
            End If

        Else
            If GestioneAgenti = 0 Then
                wStringaSql += " And Not  Scuole.CodScuola in (" & vbCrLf
            Else
                wStringaSql += " And Scuole.CodScuola in (" & vbCrLf
            End If
        End If
        ' With GestioneAgenti 0, the set is the distinct CodMeccanografico of ZonaAgenti. It
        ' covers one sub-agent when idSubAgente > 0, or every row otherwise. ") A" then ends the
        ' derived table, and the outer WHERE keeps only the counted classes.
        If GestioneAgenti = 0 Then

            wStringaSql += "   Select Distinct CodMeccanografico       from ZonaAgenti " & vbCrLf
            ' Both branches close the IN parenthesis. The branch with WHERE has no line break, so
            ' the following ") A" lands on the same line.
            If idSubAgente > 0 Then
                wStringaSql += "    wHERE IdSubAgente=" & idSubAgente & ") "
            Else
                wStringaSql += " ) " & vbCrLf
            End If

            wStringaSql = wStringaSql + ") A" & vbCrLf
            wStringaSql += " where a.ContaClassi=1 " & vbCrLf
        Else
            ' T lists each school code with its province and a folded type ('EE', 'MM', or 'SU'
            ' for anything else). T is joined to the AgenzieProvince rows of the same province
            ' whose scuoleMM, scuoleEE or scuoleSU flag is 1 for that type. EXCEPT then removes
            ' the (school, editor code) pairs already in ZonaAgenti, so R holds pairs enabled by
            ' the province flags but absent from the zone table. Example: a row with scuoleEE = 1
            ' pairs every 'EE' school of that province with its coded, unless ZonaAgenti already
            ' has the pair.
            wStringaSql += " Select  r.CODSCUOLA from  " & vbCrLf & _
                            " (select distinct  T.CODSCUOLA,p.coded " & vbCrLf & _
                            "   from AgenzieProvince P " & vbCrLf & _
                            "   inner join ( SELECT DISTINCT MappaScuola.codscuola,PROVINCE.IDPROVINCIA, " & vbCrLf & _
                            "         case  TIPOSCUOLA " & vbCrLf & _
                            "		     when  'EE' then 'EE' " & vbCrLf & _
                            "		     when  'MM' THEN 'MM' " & vbCrLf & _
                            "		   ELSE  'SU' " & vbCrLf & _
                            "		  END TipoScuola " & vbCrLf & _
                            " FROM MappaScuola    " & vbCrLf & _
                            "      INNER JOIN Scuole ON MappaScuola.CodScuola=SCUOLE.CodScuola  " & vbCrLf & _
                            "      inner JOIN PROVINCE ON SCUOLE.IDPROVINCIA= PROVINCE.IDPROVINCIA) T on " & vbCrLf & _
                            "			T.IDPROVINCIA=p.IDPROVINCIA AND " & vbCrLf & _
                            "			( (t.tiposcuola='MM' and p.scuoleMM=1) OR " & vbCrLf & _
                            "			  (t.tiposcuola='EE' and p.scuoleEE=1) OR " & vbCrLf & _
                            "			  (t.tiposcuola='SU' and p.scuoleSU=1) " & vbCrLf & _
                            "			)" & vbCrLf & _
                            "   except " & vbCrLf & _
                            " SELECT CodMeccanografico codscuola ,CodEditore Coded " & vbCrLf & _
                            "  FROM ZONAAGENTI " & vbCrLf
            ' The sub-agent filter narrows only the ZonaAgenti side of EXCEPT; without it, the
            ' pairs of every sub-agent are subtracted. ") R" closes the derived table R.
            If idSubAgente > 0 Then
                wStringaSql += "    wHERE IdSubAgente=" & idSubAgente & ") R " & vbCrLf
            Else
                wStringaSql += " ) R " & vbCrLf
            End If
            ' ") ) A" first closes the IN list, then the inner derived table A, matching the "("
            ' opened after From and the one opened after "in (".
            wStringaSql += "  ) ) A" & vbCrLf
            wStringaSql += " where a.ContaClassi=1 " & vbCrLf
        End If
        ' Every non-aggregated output column must be listed here. TipoScuola is added only with
        ' iFlagIncludiZonario, to match the select list. Names are resolved against the derived
        ' table A, not the base tables.
        wStringaSql += " group by  A.CodSede , A.NomeScuola, A.codice ,  " & vbCrLf _
            & "           a.NomeScuola,a.COMUNE,a.Provincia ,a.Indirizzo,a.Paritaria," & vbCrLf
        If iFlagIncludiZonario Then
            wStringaSql += " a.TipoScuola, " & vbCrLf
        End If
        wStringaSql += " a.scuolastatale,a.tipoIstituto"

        ' Same error contract as the other methods: on an exception the message goes into Ierr and
        ' Nothing is returned.
        Try
            Return Application.Dbbind.PopolaDATI(wStringaSql, Ierr)
        Catch ex As Exception
            Ierr = ex.Message.ToString
            Return Nothing
        End Try

    End Function
	''' <summary>
	''' Lists schools that have no classe 1 row anywhere in MappaScuola. NClassi1 and Nalunni are
	''' fixed at 0 so the leading columns match those of the counting queries. Scuole rows with
	''' TipoIstituto 'CT' are removed in the derived table before the join. Group By returns each
	''' school once even though it has several class rows.
	''' </summary>
	Public Function GetMappaxsubAgente_Spezzone(idSubAgente As Integer, iFlagIncludiZonario As Boolean, iTipoScolaString As String, isubQueryParitarie As String, SoloClasse1 As Boolean, GestioneAgenti As Integer, ByRef Ierr As String) As DataTable
		Dim wStringaSQL As String = "select SCUOLE.CodSede + ' ' + isnull(SediScolastiche.NomeSede,SCUOLE.NomeScuola) CODSEDE ,  " & vbCrLf & _
									"       MappaScuola.codscuola codice,  " & vbCrLf & _
									"       SCUOLE.NomeScuola ,COMUNI.Comune,PROVINCE.Provincia,scuole.Indirizzo, " & vbCrLf & _
									"       0 NClassi1,0 Nalunni " & vbCrLf
		If iFlagIncludiZonario Then
			wStringaSQL += "        ,MappaScuola.TipoScuola " & vbCrLf
		End If
        ' The NOT IN subquery checks every classe 1 row of the whole table, so a school with even
        ' one first class is excluded. Example: a school with classes 2 and 3 is listed, while one
        ' with classes 1 and 2 is not.
        wStringaSQL += "  FROM MappaScuola  " & vbCrLf & _
                        "       INNER JOIN (Select * from  Scuole where TipoIstituto<>'CT' ) Scuole ON MappaScuola.CodScuola=SCUOLE.CodScuola " & vbCrLf & _
                        "       left join sediscolastiche On Mappascuola.CodScuola=sediscolastiche.CODSEDE  " & vbCrLf & _
                        "       inner JOIN COMUNI ON SCUOLE.IDCOMUNE = COMUNI.IDCOMUNE " & vbCrLf & _
                        "       inner JOIN PROVINCE ON SCUOLE.IDPROVINCIA= PROVINCE.IDPROVINCIA " & vbCrLf & _
                        " where MappaScuola.codscuola not in(" & vbCrLf & _
                         "     (select CodScuola from MappaScuola" & vbCrLf & _
                        "        where classe=1))" & vbCrLf

		' Same inside/outside choice as in the start-of-cycle query: GestioneAgenti 0 with the
		' flag set means IN the ZonaAgenti set, and any other GestioneAgenti reverses IN and NOT
		' IN.
		If iFlagIncludiZonario Then
			If GestioneAgenti = 0 Then
				wStringaSQL += " And   Scuole.CodScuola in (" & vbCrLf
			Else
				wStringaSQL += " And Not Scuole.CodScuola in (" & vbCrLf
			End If
			
		Else
			If GestioneAgenti = 0 Then
				wStringaSQL += " And Not  Scuole.CodScuola in (" & vbCrLf
			Else
				wStringaSQL += " And Scuole.CodScuola in (" & vbCrLf
			End If
		End If
		' There is no derived table here, so the subquery only closes the IN list and no
		' ContaClassi filter follows it.
		If GestioneAgenti = 0 Then
			wStringaSQL += "   Select Distinct CodMeccanografico       from ZonaAgenti " & vbCrLf
			If idSubAgente > 0 Then
				wStringaSQL += "    wHERE IdSubAgente=" & idSubAgente & ") "
			Else
				wStringaSQL += " ) " & vbCrLf
			End If

		Else
			' Builds the same set as the start-of-cycle query: province-enabled (school, editor)
			' pairs from AgenzieProvince, minus those already in ZonaAgenti.
			wStringaSQL += " Select  r.CODSCUOLA from  " & vbCrLf & _
							" (select distinct  T.CODSCUOLA,p.coded " & vbCrLf & _
							"   from AgenzieProvince P " & vbCrLf & _
							"   inner join ( SELECT DISTINCT MappaScuola.codscuola,PROVINCE.IDPROVINCIA, " & vbCrLf & _
							"         case  TIPOSCUOLA " & vbCrLf & _
							"		     when  'EE' then 'EE' " & vbCrLf & _
							"		     when  'MM' THEN 'MM' " & vbCrLf & _
							"		   ELSE  'SU' " & vbCrLf & _
							"		  END TipoScuola " & vbCrLf & _
							" FROM MappaScuola    " & vbCrLf & _
							"      INNER JOIN Scuole ON MappaScuola.CodScuola=SCUOLE.CodScuola  " & vbCrLf & _
							"      inner JOIN PROVINCE ON SCUOLE.IDPROVINCIA= PROVINCE.IDPROVINCIA) T on " & vbCrLf & _
							"			T.IDPROVINCIA=p.IDPROVINCIA AND " & vbCrLf & _
							"			( (t.tiposcuola='MM' and p.scuoleMM=1) OR " & vbCrLf & _
							"			  (t.tiposcuola='EE' and p.scuoleEE=1) OR " & vbCrLf & _
							"			  (t.tiposcuola='SU' and p.scuoleSU=1) " & vbCrLf & _
							"			)" & vbCrLf & _
							"   except " & vbCrLf & _
							" SELECT CodMeccanografico codscuola ,CodEditore Coded " & vbCrLf & _
							"  FROM ZONAAGENTI " & vbCrLf
			If idSubAgente > 0 Then
				wStringaSQL += "    wHERE IdSubAgente=" & idSubAgente & ") R " & vbCrLf
			Else
				wStringaSQL += " ) R " & vbCrLf
			End If
			' Closes the IN list opened above, after the derived table R.
			wStringaSQL += "  ) "
		End If
		' The caller's condition comes after the zone filter. The main WHERE already exists, so it
		' still joins with And.
		If Not String.IsNullOrEmpty(isubQueryParitarie) Then
			If isubQueryParitarie.ToUpper.Contains("AND") Then
				wStringaSQL += isubQueryParitarie & vbCrLf
			Else
				wStringaSQL += " And " & isubQueryParitarie & vbCrLf
			End If

		End If
		' Group By repeats the CODSEDE expression rather than its alias, because a select alias is
		' not visible in Group By at the same level.
		wStringaSQL += " group by " & vbCrLf & _
						"           SCUOLE.CodSede + ' ' + isnull(SediScolastiche.NomeSede,SCUOLE.NomeScuola) , " & vbCrLf & _
						"           MappaScuola.codscuola , " & vbCrLf & _
						"           SCUOLE.NomeScuola ,COMUNI.COMUNE,PROVINCE.Provincia,scuole.Indirizzo"
		' TipoScuola joins the grouping only when it was added to the select list; the two must
		' change together.
		If iFlagIncludiZonario Then
			wStringaSQL += " ,MappaScuola.TipoScuola " & vbCrLf
		End If

		Try
			Return Application.Dbbind.PopolaDATI(wStringaSQL, Ierr)
		Catch ex As Exception
			Ierr = ex.Message.ToString
			Return Nothing
		End Try
	End Function
	''' <summary>
	''' Counts classes and sums pupils per school directly with count(classe) and sum(alunni),
	''' without the ContaClassi rule of the start-of-cycle query. When SoloClasse1 is true only
	''' classe 1 rows are counted; otherwise every class row is. Example: under SoloClasse1, a
	''' school with three classe 1 rows of 20, 21 and 19 pupils gives NClassi1 = 3 and NAlunni = 60.
	''' </summary>
	Public Function GetMappaxsubAgente_Cl1(idSubAgente As Integer, iFlagIncludiZonario As Boolean, iTipoScolaString As String, isubQueryParitarie As String, SoloClasse1 As Boolean, GestioneAgenti As Integer, ByRef Ierr As String) As DataTable
		Dim wStringaSQL As String = "Select  SCUOLE.CodSede + ' ' + isnull(SediScolastiche.NomeSede,SCUOLE.NomeScuola) CODSEDE , " & vbCrLf & _
		   "        MappaScuola.codscuola codice, " & vbCrLf
		If iFlagIncludiZonario Then
			wStringaSQL += "        MappaScuola.TipoScuola, " & vbCrLf
		End If

		' count(classe) skips rows with NULL classe, and sum(alunni) skips NULL alunni. A school
		' whose alunni values are all NULL gets NAlunni NULL.
		wStringaSQL += "        SCUOLE.NomeScuola ,COMUNI.COMUNE,PROVINCE.Provincia,scuole.Indirizzo" & vbCrLf & _
						"        ,count(classe) NClassi1 , sum (alunni) NAlunni," & vbCrLf & _
						" case  tipoIstituto " & vbCrLf & _
						" when '1E' then 1 " & vbCrLf & _
						" when '1M' THEN 1 " & vbCrLf & _
						" WHEN 'XX' THEN 1 " & vbCrLf & _
						" else 0 " & vbCrLf & _
						"        end  Paritaria"
		wStringaSQL += "  FROM MappaScuola  " & _
						"      INNER JOIN Scuole ON MappaScuola.CodScuola=SCUOLE.CodScuola" & vbCrLf & _
						"       left join sediscolastiche On Mappascuola.CodScuola=sediscolastiche.CODSEDE " & vbCrLf & _
						"       inner JOIN COMUNI ON SCUOLE.IDCOMUNE = COMUNI.IDCOMUNE" & vbCrLf & _
						"       inner JOIN PROVINCE ON SCUOLE.IDPROVINCIA= PROVINCE.IDPROVINCIA" & vbCrLf
		If SoloClasse1 Then
			wStringaSQL += " WHERE Mappascuola.classe =1" & vbCrLf
		Else
			wStringaSQL += " WHERE 1=1" & vbCrLf
		End If
		' The caller's condition is added with the same AND-substring rule as in the other agent
		' queries.
		If Not String.IsNullOrEmpty(isubQueryParitarie) Then
			If isubQueryParitarie.ToUpper.Contains("AND") Then
				wStringaSQL += isubQueryParitarie & vbCrLf
			Else
				wStringaSQL += " And " & isubQueryParitarie & vbCrLf
			End If

		End If


		' "*" or blank skips the type condition; any other text is appended after " And ".
		wStringaSQL += IIf(iTipoScolaString.Trim = "*" Or iTipoScolaString.Trim = "", "", " And " & iTipoScolaString)

		' GestioneAgenti 0 with the flag set keeps schools in ZonaAgenti, and 0 without the flag
		' excludes them. Other GestioneAgenti values reverse IN and NOT IN against the
		' province-minus-zone set.
		If iFlagIncludiZonario Then
			If GestioneAgenti = 0 Then

				wStringaSQL += " And   Scuole.CodScuola in (" & vbCrLf
			Else
				wStringaSQL += " And Not Scuole.CodScuola in (" & vbCrLf
			End If
		Else
			If GestioneAgenti = 0 Then

				wStringaSQL += " And Not  Scuole.CodScuola in (" & vbCrLf
			Else
				wStringaSQL += " And Scuole.CodScuola in (" & vbCrLf
			End If
		End If
		If GestioneAgenti = 0 Then

			wStringaSQL += "   Select Distinct CodMeccanografico       from ZonaAgenti " & vbCrLf
			' idSubAgente > 0 restricts the zone list to that sub-agent; otherwise the whole
			' ZonaAgenti table forms the list.
			If idSubAgente > 0 Then
				wStringaSQL += "    wHERE IdSubAgente=" & idSubAgente & ") "
			Else
				wStringaSQL += " ) " & vbCrLf
			End If
		Else
			' R holds the AgenzieProvince-enabled (school, editor) pairs that ZonaAgenti does not
			' already contain. The type folding and province flags are the same as in the other
			' agent queries.
			wStringaSQL += " Select  r.CODSCUOLA from  " & vbCrLf & _
							" (select distinct  T.CODSCUOLA,p.coded " & vbCrLf & _
							"   from AgenzieProvince P " & vbCrLf & _
							"   inner join ( SELECT DISTINCT MappaScuola.codscuola,PROVINCE.IDPROVINCIA, " & vbCrLf & _
							"         case  TIPOSCUOLA " & vbCrLf & _
							"		     when  'EE' then 'EE' " & vbCrLf & _
							"		     when  'MM' THEN 'MM' " & vbCrLf & _
							"		   ELSE  'SU' " & vbCrLf & _
							"		  END TipoScuola " & vbCrLf & _
							" FROM MappaScuola    " & vbCrLf & _
							"      INNER JOIN Scuole ON MappaScuola.CodScuola=SCUOLE.CodScuola  " & vbCrLf & _
							"      inner JOIN PROVINCE ON SCUOLE.IDPROVINCIA= PROVINCE.IDPROVINCIA) T on " & vbCrLf & _
							"			T.IDPROVINCIA=p.IDPROVINCIA AND " & vbCrLf & _
							"			( (t.tiposcuola='MM' and p.scuoleMM=1) OR " & vbCrLf & _
							"			  (t.tiposcuola='EE' and p.scuoleEE=1) OR " & vbCrLf & _
							"			  (t.tiposcuola='SU' and p.scuoleSU=1) " & vbCrLf & _
							"			)" & vbCrLf & _
							"   except " & vbCrLf & _
							" SELECT CodMeccanografico codscuola ,CodEditore Coded " & vbCrLf & _
							"  FROM ZONAAGENTI " & vbCrLf
			If idSubAgente > 0 Then
				wStringaSQL += "    wHERE IdSubAgente=" & idSubAgente & ") R " & vbCrLf
			Else
				wStringaSQL += " ) R " & vbCrLf
			End If
			wStringaSQL += "  ) "
		End If
		' Groups by CodSede and NomeSede separately, not by the CODSEDE expression. This is
		' accepted because that expression is built only from grouped columns, NomeScuola
		' included. scuolastatale and tipoIstituto are grouped so that the Paritaria CASE is
		' valid.
		wStringaSQL += " group by  SCUOLE.CodSede , SediScolastiche.NomeSede, MappaScuola.codscuola ,  " & vbCrLf & _
						"           scuole.NomeScuola,COMUNI.COMUNE,PROVINCE.Provincia ,scuole.Indirizzo, " & vbCrLf
		If iFlagIncludiZonario Then
			wStringaSQL += " MappaScuola.TipoScuola, " & vbCrLf
		End If
		wStringaSQL += " scuolastatale,tipoIstituto"
		Try
			Return Application.Dbbind.PopolaDATI(wStringaSQL, Ierr)
		Catch ex As Exception
			Ierr = ex.Message.ToString
			Return Nothing
		End Try
	End Function
	''' <summary>
	''' Same per-school class count as GetMappaxsubAgente_Cl1, plus Tot and Sel from the derived
	''' table TConta, and optionally the editor code and name. For each school, Tot is the number of
	''' AgenzieProvince rows whose province and type flag match it. Sel is Tot minus that school's
	''' ZonaAgenti rows. Example: Tot 5 with three ZonaAgenti rows gives Sel 2.
	''' </summary>
	Public Function GetMappaxsubAgente_Cl1_XMarchio(idSubAgente As Integer, iFlagIncludiZonario As Boolean, iTipoScolaString As String, isubQueryParitarie As String, SoloClasse1 As Boolean, GestioneAgenti As Integer, IncludDescrizioneEditore As Boolean, ByRef Ierr As String) As DataTable
		Dim wStringaSQL As String = "Select  SCUOLE.CodSede + ' ' + isnull(SediScolastiche.NomeSede,SCUOLE.NomeScuola) CODSEDE , " & vbCrLf & _
								  "        MappaScuola.codscuola codice, " & vbCrLf
		If iFlagIncludiZonario Then
			wStringaSQL += "        MappaScuola.TipoScuola, " & vbCrLf
		End If
		wStringaSQL += "        SCUOLE.NomeScuola ,COMUNI.Comune,PROVINCE.Provincia,scuole.Indirizzo" & vbCrLf & _
						"        ,count(classe) NClassi1 , sum (alunni) Nalunni," & vbCrLf & _
						" case  tipoIstituto " & vbCrLf & _
						"       when '1E' then 1 " & vbCrLf & _
						"       when '1M' THEN 1 " & vbCrLf & _
						"       WHEN 'XX' THEN 1 " & vbCrLf & _
						"       else 0 " & vbCrLf & _
						"        end  Paritaria," & vbCrLf & _
						 " TConta.Tot,TConta.Sel " & vbCrLf
		' The same flag adds the editor columns here, joins zonaagenti and Editori below, and
		' groups them at the end. With it set, the result has one row per school and editor.
		If IncludDescrizioneEditore Then wStringaSQL += ",  zonaagenti.CodEditore ,editori.EDITORE " & vbCrLf
		wStringaSQL += "  FROM MappaScuola " & vbCrLf & _
						"       INNER JOIN Scuole ON MappaScuola.CodScuola=SCUOLE.CodScuola" & vbCrLf & _
						"       left join sediscolastiche On Mappascuola.CodScuola=sediscolastiche.CODSEDE " & vbCrLf & _
						"       inner JOIN COMUNI ON SCUOLE.IDCOMUNE = COMUNI.IDCOMUNE" & vbCrLf & _
						"       inner JOIN PROVINCE ON SCUOLE.IDPROVINCIA= PROVINCE.IDPROVINCIA" & vbCrLf
		' Devo aggiunger il collegamento con la tabella editori - zonaagenti
		If IncludDescrizioneEditore Then
			' With idSubAgente > 0 only that sub-agent's zonaagenti rows are joined, so schools
			' without a row for it drop out of the result. Otherwise the rows of every sub-agent
			' are joined.
			If idSubAgente > 0 Then
				wStringaSQL += " inner join (select * from  zonaagenti where   IdSubAgente=" & idSubAgente & ") zonaagenti on Scuole.CodScuola=zonaagenti.CodMeccanografico " & vbCrLf
			Else
				wStringaSQL += " inner join zonaagenti on Scuole.CodScuola=zonaagenti.CodMeccanografico " & vbCrLf

			End If
			wStringaSQL += " inner join Editori on EDITORi.CODED=ZonaAgenti.CodEditore" & vbCrLf
		End If
		' TConta is joined with INNER JOIN, so a school with neither a matching AgenzieProvince
		' row nor a ZonaAgenti row is dropped. The second UNION branch returns Tot 0 and a
		' negative count, so the outer SUM yields Tot and the difference Sel in one pass.
		wStringaSQL += "       inner join  (" & vbCrLf _
						& " Select TabContaEditori.Codscuola ,SUM(TabContaEditori.Tot) Tot, SUM(TabContaEditori.numCoded) Sel " & vbCrLf _
						& "        From ( " & vbCrLf _
						& "              select T.CODSCUOLA, count(p.coded) Tot, count(p.coded) NumCodEd " & vbCrLf _
						& "                from AgenzieProvince P  " & vbCrLf _
						& " 			   inner join ( SELECT DISTINCT MappaScuola.codscuola,PROVINCE.IDPROVINCIA,  " & vbCrLf _
						& " 							case  TIPOSCUOLA  " & vbCrLf _
						& " 								when  'EE' then 'EE'  " & vbCrLf _
						& " 								when  'MM' THEN 'MM'  " & vbCrLf _
						& " 								ELSE  'SU'  " & vbCrLf _
						& " 							END TipoScuola  " & vbCrLf _
						& " 							FROM MappaScuola     " & vbCrLf _
						& " 							INNER JOIN Scuole ON MappaScuola.CodScuola=SCUOLE.CodScuola   " & vbCrLf _
						& " 							inner JOIN PROVINCE ON SCUOLE.IDPROVINCIA= PROVINCE.IDPROVINCIA) T on  " & vbCrLf _
						& " 																T.IDPROVINCIA=p.IDPROVINCIA AND  " & vbCrLf _
						& " 																( (t.tiposcuola='MM' and p.scuoleMM=1) OR  " & vbCrLf _
						& " 																  (t.tiposcuola='EE' and p.scuoleEE=1) OR  " & vbCrLf _
						& " 																  (t.tiposcuola='SU' and p.scuoleSU=1)  " & vbCrLf _
						& " 																) " & vbCrLf _
						& " 							group by T.CodScuola	" & vbCrLf _
						& " 			union " & vbCrLf _
						& " 			SELECT CodMeccanografico codscuola ,0 Tot, -COUNT(Codeditore) NumCoded " & vbCrLf _
						& " 			FROM ZONAAGENTI  " & vbCrLf
		' This filter narrows only the subtracted ZonaAgenti count, so Sel becomes Tot minus that
		' sub-agent's rows.
		If idSubAgente > 0 Then
			wStringaSQL += "    wHERE IdSubAgente=" & idSubAgente & vbCrLf
		End If
		wStringaSQL += " 		group by CodMeccanografico) TabContaEditori	 	" & vbCrLf _
						& " Group by TabContaEditori.Codscuola	" & vbCrLf _
						& "       )  Tconta on Tconta.CodScuola=MappaScuola.CodScuola" & vbCrLf _
						& " Where 1=1" & vbCrLf

		' A negative idSubAgente keeps only schools whose Sel is above zero, that is, where
		' matching province rows outnumber zone rows. idSubAgente 0 applies neither this filter
		' nor any sub-agent restriction.
		If idSubAgente < 0 Then
			wStringaSQL += " And TConta.Sel>0 " & vbCrLf
		End If

		' Here SoloClasse1 adds AND to the existing WHERE 1=1 instead of opening the WHERE clause.
		If SoloClasse1 Then
			wStringaSQL += " AND Mappascuola.classe =1" & vbCrLf

		End If
		If Not String.IsNullOrEmpty(isubQueryParitarie) Then
			If isubQueryParitarie.ToUpper.Contains("AND") Then
				wStringaSQL += isubQueryParitarie & vbCrLf
			Else
				wStringaSQL += " And " & isubQueryParitarie & vbCrLf
			End If

		End If
		wStringaSQL += IIf(iTipoScolaString.Trim = "*" Or iTipoScolaString.Trim = "", "", " And " & iTipoScolaString)
		' For a positive idSubAgente, the schools are also limited to those in that sub-agent's
		' ZonaAgenti rows. In this method iFlagIncludiZonario only adds the TipoScuola column.
		If idSubAgente > 0 Then
			wStringaSQL += " And MappaScuola.CodScuola in (" & vbCrLf & _
			 "     Select Distinct CodMeccanografico from ZonaAgenti  wHERE IdSubAgente=" & idSubAgente & ")"
		End If
		' TConta.Tot and TConta.Sel are grouped because they are selected without aggregation.
		' Each school has a single TConta row, so this grouping does not split a school.
		wStringaSQL += " group by  SCUOLE.CodSede , SediScolastiche.NomeSede, MappaScuola.codscuola ,  " & vbCrLf & _
						"           scuole.NomeScuola,COMUNI.COMUNE,PROVINCE.Provincia ,scuole.Indirizzo,TConta.Tot,TConta.Sel, " & vbCrLf

		If iFlagIncludiZonario Then
			wStringaSQL += " MappaScuola.TipoScuola, " & vbCrLf
		End If
		wStringaSQL += " scuolastatale,tipoIstituto"
		' Groups by the editor columns when they were selected, giving one row per school and
		' editor.
		If IncludDescrizioneEditore Then wStringaSQL += ",  zonaagenti.CodEditore ,editori.EDITORE " & vbCrLf

		Try
			Return Application.Dbbind.PopolaDATI(wStringaSQL, Ierr)
		Catch ex As Exception
			Ierr = ex.Message.ToString
			Return Nothing
		End Try
	End Function
	''' <summary>
	''' Same construction as GetMappaxsubAgente_Cl1_XMarchio: per-school count, Tot and Sel from
	''' TConta, and optional editor columns. When SoloClasse1 is true it counts classe 3 rows, and
	''' the count column is named NClassi3.
	''' </summary>
	Public Function GetMappaxsubAgente_Cl3_XMarchio(idSubAgente As Integer, iFlagIncludiZonario As Boolean, iTipoScolaString As String, isubQueryParitarie As String, SoloClasse1 As Boolean, GestioneAgenti As Integer, IncludiDescrizionEditore As Boolean, ByRef Ierr As String) As DataTable
		Dim wStringaSQL As String = "Select  SCUOLE.CodSede + ' ' + isnull(SediScolastiche.NomeSede,SCUOLE.NomeScuola) CODSEDE , " & vbCrLf & _
								  "        MappaScuola.codscuola codice, " & vbCrLf
		If iFlagIncludiZonario Then
			wStringaSQL += "        MappaScuola.TipoScuola, " & vbCrLf
		End If
		wStringaSQL += "        SCUOLE.NomeScuola ,COMUNI.COMUNE,PROVINCE.Provincia,scuole.Indirizzo" & vbCrLf & _
						"        ,count(classe) NClassi3 , sum (alunni) Nalunni ," & vbCrLf & _
						" case  tipoIstituto " & vbCrLf & _
						"       when '1E' then 1 " & vbCrLf & _
						"       when '1M' THEN 1 " & vbCrLf & _
						"       WHEN 'XX' THEN 1 " & vbCrLf & _
						"       else 0 " & vbCrLf & _
						"        end  Paritaria," & vbCrLf & _
						 " TConta.Tot,TConta.Sel " & vbCrLf
		If IncludiDescrizionEditore Then wStringaSQL += ",  zonaagenti.CodEditore ,editori.EDITORE " & vbCrLf
		wStringaSQL += "  FROM MappaScuola " & vbCrLf & _
						"       INNER JOIN Scuole ON MappaScuola.CodScuola=SCUOLE.CodScuola" & vbCrLf & _
						"       left join sediscolastiche On Mappascuola.CodScuola=sediscolastiche.CODSEDE " & vbCrLf & _
						"       inner JOIN COMUNI ON SCUOLE.IDCOMUNE = COMUNI.IDCOMUNE" & vbCrLf & _
						"       inner JOIN PROVINCE ON SCUOLE.IDPROVINCIA= PROVINCE.IDPROVINCIA" & vbCrLf
		If IncludiDescrizionEditore Then
			If idSubAgente > 0 Then
				' As in the classe 1 variant, a positive idSubAgente joins only that sub-agent's
				' zone rows, which limits the schools returned.
				wStringaSQL += " inner join (select * from  zonaagenti where   IdSubAgente=" & idSubAgente & ") zonaagenti on Scuole.CodScuola=zonaagenti.CodMeccanografico " & vbCrLf
			Else
				wStringaSQL += " inner join zonaagenti on Scuole.CodScuola=zonaagenti.CodMeccanografico " & vbCrLf
			End If
			wStringaSQL += " inner join Editori on EDITORi.CODED=ZonaAgenti.CodEditore" & vbCrLf
		End If

		wStringaSQL += "       inner join  (" & vbCrLf _
						& " Select TabContaEditori.Codscuola ,SUM(TabContaEditori.Tot) Tot, SUM(TabContaEditori.numCoded) Sel " & vbCrLf _
						& "        From ( " & vbCrLf _
						& "              select T.CODSCUOLA, count(p.coded) Tot, count(p.coded) NumCodEd " & vbCrLf _
						& "                from AgenzieProvince P  " & vbCrLf _
						& " 			   inner join ( SELECT DISTINCT MappaScuola.codscuola,PROVINCE.IDPROVINCIA,  " & vbCrLf _
						& " 							case  TIPOSCUOLA  " & vbCrLf _
						& " 								when  'EE' then 'EE'  " & vbCrLf _
						& " 								when  'MM' THEN 'MM'  " & vbCrLf _
						& " 								ELSE  'SU'  " & vbCrLf _
						& " 							END TipoScuola  " & vbCrLf _
						& " 							FROM MappaScuola     " & vbCrLf _
						& " 							INNER JOIN Scuole ON MappaScuola.CodScuola=SCUOLE.CodScuola   " & vbCrLf _
						& " 							inner JOIN PROVINCE ON SCUOLE.IDPROVINCIA= PROVINCE.IDPROVINCIA) T on  " & vbCrLf _
						& " 																T.IDPROVINCIA=p.IDPROVINCIA AND  " & vbCrLf _
						& " 																( (t.tiposcuola='MM' and p.scuoleMM=1) OR  " & vbCrLf _
						& " 																  (t.tiposcuola='EE' and p.scuoleEE=1) OR  " & vbCrLf _
						& " 																  (t.tiposcuola='SU' and p.scuoleSU=1)  " & vbCrLf _
						& " 																) " & vbCrLf _
						& " 							group by T.CodScuola	" & vbCrLf _
						& " 			union " & vbCrLf _
						& " 			SELECT CodMeccanografico codscuola ,0 Tot, -COUNT(Codeditore) NumCoded " & vbCrLf _
						& " 			FROM ZONAAGENTI  " & vbCrLf
		If idSubAgente > 0 Then
			wStringaSQL += "    wHERE IdSubAgente=" & idSubAgente & vbCrLf
		End If
		wStringaSQL += " 		group by CodMeccanografico) TabContaEditori	 	" & vbCrLf _
						& " Group by TabContaEditori.Codscuola	" & vbCrLf _
						& "       )  Tconta on Tconta.CodScuola=MappaScuola.CodScuola" & vbCrLf _
						& " Where 1=1" & vbCrLf

		' A negative idSubAgente keeps only schools with Sel > 0; 0 adds no restriction.
		If idSubAgente < 0 Then
			wStringaSQL += " And TConta.Sel>0 " & vbCrLf
		End If
		' Despite the parameter name, a true SoloClasse1 selects classe 3 rows here; false counts
		' every class.
		If SoloClasse1 Then
			wStringaSQL += " AND Mappascuola.classe =3" & vbCrLf

		End If
		If Not String.IsNullOrEmpty(isubQueryParitarie) Then
			If isubQueryParitarie.ToUpper.Contains("AND") Then
				wStringaSQL += isubQueryParitarie & vbCrLf
			Else
				wStringaSQL += " And " & isubQueryParitarie & vbCrLf
			End If

		End If
		wStringaSQL += IIf(iTipoScolaString.Trim = "*" Or iTipoScolaString.Trim = "", "", " And " & iTipoScolaString)
		' A positive idSubAgente also restricts schools to that sub-agent's ZonaAgenti codes.
		If idSubAgente > 0 Then
			wStringaSQL += " And MappaScuola.CodScuola in (" & vbCrLf & _
			 "     Select Distinct CodMeccanografico from ZonaAgenti  wHERE IdSubAgente=" & idSubAgente & ")"
		End If
		wStringaSQL += " group by  SCUOLE.CodSede , SediScolastiche.NomeSede, MappaScuola.codscuola ,  " & vbCrLf & _
						"           scuole.NomeScuola,COMUNI.COMUNE,PROVINCE.Provincia ,scuole.Indirizzo,TConta.Tot,TConta.Sel, " & vbCrLf
		If iFlagIncludiZonario Then
			wStringaSQL += "       MappaScuola.TipoScuola, " & vbCrLf
		End If
		wStringaSQL += "            scuolastatale,tipoIstituto"
		If IncludiDescrizionEditore Then wStringaSQL += ",  zonaagenti.CodEditore ,editori.EDITORE " & vbCrLf

		Try
			Return Application.Dbbind.PopolaDATI(wStringaSQL, Ierr)
		Catch ex As Exception
			Ierr = ex.Message.ToString
			Return Nothing
		End Try
	End Function
	''' <summary>
	''' Same construction as the classe 1 and classe 3 editor queries, with classe 4 as the class
	''' filter. The count column keeps the name NClassi3, so callers read the same column as for the
	''' classe 3 query.
	''' </summary>
	Public Function GetMappaxsubAgente_Cl4_XMarchio(idSubAgente As Integer, iFlagIncludiZonario As Boolean, iTipoScolaString As String, isubQueryParitarie As String, SoloClasse1 As Boolean, GestioneAgenti As Integer, IncludiDescrizionEditore As Boolean, ByRef Ierr As String) As DataTable
		Dim wStringaSQL As String = "Select  SCUOLE.CodSede + ' ' + isnull(SediScolastiche.NomeSede,SCUOLE.NomeScuola) CODSEDE , " & vbCrLf & _
								  "        MappaScuola.codscuola codice, " & vbCrLf
		If iFlagIncludiZonario Then
			wStringaSQL += "        MappaScuola.TipoScuola, " & vbCrLf
		End If
		wStringaSQL += "        SCUOLE.NomeScuola ,COMUNI.COMUNE,PROVINCE.Provincia,scuole.Indirizzo" & vbCrLf & _
						"        ,count(classe) NClassi3 , sum (alunni) Nalunni," & vbCrLf & _
						" case  tipoIstituto " & vbCrLf & _
						"       when '1E' then 1 " & vbCrLf & _
						"       when '1M' THEN 1 " & vbCrLf & _
						"       WHEN 'XX' THEN 1 " & vbCrLf & _
						"       else 0 " & vbCrLf & _
						"        end  Paritaria," & vbCrLf & _
						 " TConta.Tot,TConta.Sel " & vbCrLf
		If IncludiDescrizionEditore Then wStringaSQL += ",  zonaagenti.CodEditore ,editori.EDITORE " & vbCrLf
		wStringaSQL += "  FROM MappaScuola " & vbCrLf & _
						"       INNER JOIN Scuole ON MappaScuola.CodScuola=SCUOLE.CodScuola" & vbCrLf & _
						"       left join sediscolastiche On Mappascuola.CodScuola=sediscolastiche.CODSEDE " & vbCrLf & _
						"       inner JOIN COMUNI ON SCUOLE.IDCOMUNE = COMUNI.IDCOMUNE" & vbCrLf & _
						"       inner JOIN PROVINCE ON SCUOLE.IDPROVINCIA= PROVINCE.IDPROVINCIA" & vbCrLf
		If IncludiDescrizionEditore Then
			If idSubAgente > 0 Then
				wStringaSQL += " inner join (select * from  zonaagenti where   IdSubAgente=" & idSubAgente & ") zonaagenti on Scuole.CodScuola=zonaagenti.CodMeccanografico " & vbCrLf
			Else
				wStringaSQL += " inner join zonaagenti on Scuole.CodScuola=zonaagenti.CodMeccanografico " & vbCrLf
			End If
			wStringaSQL += " inner join Editori on EDITORi.CODED=ZonaAgenti.CodEditore" & vbCrLf
		End If

		wStringaSQL += "       inner join  (" & vbCrLf _
						& " Select TabContaEditori.Codscuola ,SUM(TabContaEditori.Tot) Tot, SUM(TabContaEditori.numCoded) Sel " & vbCrLf _
						& "        From ( " & vbCrLf _
						& "              select T.CODSCUOLA, count(p.coded) Tot, count(p.coded) NumCodEd " & vbCrLf _
						& "                from AgenzieProvince P  " & vbCrLf _
						& " 			   inner join ( SELECT DISTINCT MappaScuola.codscuola,PROVINCE.IDPROVINCIA,  " & vbCrLf _
						& " 							case  TIPOSCUOLA  " & vbCrLf _
						& " 								when  'EE' then 'EE'  " & vbCrLf _
						& " 								when  'MM' THEN 'MM'  " & vbCrLf _
						& " 								ELSE  'SU'  " & vbCrLf _
						& " 							END TipoScuola  " & vbCrLf _
						& " 							FROM MappaScuola     " & vbCrLf _
						& " 							INNER JOIN Scuole ON MappaScuola.CodScuola=SCUOLE.CodScuola   " & vbCrLf _
						& " 							inner JOIN PROVINCE ON SCUOLE.IDPROVINCIA= PROVINCE.IDPROVINCIA) T on  " & vbCrLf _
						& " 																T.IDPROVINCIA=p.IDPROVINCIA AND  " & vbCrLf _
						& " 																( (t.tiposcuola='MM' and p.scuoleMM=1) OR  " & vbCrLf _
						& " 																  (t.tiposcuola='EE' and p.scuoleEE=1) OR  " & vbCrLf _
						& " 																  (t.tiposcuola='SU' and p.scuoleSU=1)  " & vbCrLf _
						& " 																) " & vbCrLf _
						& " 							group by T.CodScuola	" & vbCrLf _
						& " 			union " & vbCrLf _
						& " 			SELECT CodMeccanografico codscuola ,0 Tot, -COUNT(Codeditore) NumCoded " & vbCrLf _
						& " 			FROM ZONAAGENTI  " & vbCrLf
		' Only the subtracted ZonaAgenti count is narrowed to the sub-agent, so Tot stays the full
		' province count.
		If idSubAgente > 0 Then
			wStringaSQL += "    wHERE IdSubAgente=" & idSubAgente & vbCrLf
		End If
		wStringaSQL += " 		group by CodMeccanografico) TabContaEditori	 	" & vbCrLf _
						& " Group by TabContaEditori.Codscuola	" & vbCrLf _
						& "       )  Tconta on Tconta.CodScuola=MappaScuola.CodScuola" & vbCrLf _
						& " Where 1=1" & vbCrLf

		If idSubAgente < 0 Then
			wStringaSQL += " And TConta.Sel>0 " & vbCrLf
		End If
		If SoloClasse1 Then
			' A true SoloClasse1 selects classe 4 rows here.
			wStringaSQL += " AND Mappascuola.classe =4" & vbCrLf

		End If
		If Not String.IsNullOrEmpty(isubQueryParitarie) Then
			If isubQueryParitarie.ToUpper.Contains("AND") Then
				wStringaSQL += isubQueryParitarie & vbCrLf
			Else
				wStringaSQL += " And " & isubQueryParitarie & vbCrLf
			End If

		End If
		wStringaSQL += IIf(iTipoScolaString.Trim = "*" Or iTipoScolaString.Trim = "", "", " And " & iTipoScolaString)
		If idSubAgente > 0 Then
			wStringaSQL += " And MappaScuola.CodScuola in (" & vbCrLf & _
			 "     Select Distinct CodMeccanografico from ZonaAgenti  wHERE IdSubAgente=" & idSubAgente & ")"
		End If
		wStringaSQL += " group by  SCUOLE.CodSede , SediScolastiche.NomeSede, MappaScuola.codscuola ,  " & vbCrLf & _
						"           scuole.NomeScuola,COMUNI.COMUNE,PROVINCE.Provincia ,scuole.Indirizzo,TConta.Tot,TConta.Sel, " & vbCrLf
		If iFlagIncludiZonario Then
			wStringaSQL += "  MappaScuola.TipoScuola, " & vbCrLf
		End If
		wStringaSQL += " scuolastatale,tipoIstituto"
		If IncludiDescrizionEditore Then wStringaSQL += ",  zonaagenti.CodEditore ,editori.EDITORE " & vbCrLf

		Try
			Return Application.Dbbind.PopolaDATI(wStringaSQL, Ierr)
		Catch ex As Exception
			Ierr = ex.Message.ToString
			Return Nothing
		End Try
	End Function
	''' <summary>
	''' Counts the classe 4 rows of TipoScuola '1E' or 'EE' per school, checked against one
	''' sub-agent's ZonaAgenti list. Paritaria comes from scuolastatale: NULL or 1 gives 0, and any
	''' other value gives 1. Example: scuolastatale 0 gives Paritaria 1.
	''' </summary>
	Public Function GetMappaxsubAgente_CL4(idSubAgente As Integer, iFlagIncludiZonario As Boolean, iTipoScolaString As String, GestioneAgenti As Integer, ByRef Ierr As String) As DataTable
		Dim wStringaSQL As String = "SELECT  SCUOLE.CodSede + ' ' + isnull(SediScolastiche.NomeSede,SCUOLE.NomeScuola) CODSEDE , " & vbCrLf & _
								  "        MappaScuola.codscuola codice, MappaScuola.TipoScuola, " & vbCrLf & _
								  "        SCUOLE.NomeScuola ,COMUNI.COMUNE,PROVINCE.Provincia,scuole.Indirizzo" & vbCrLf
		wStringaSQL += "        ,count(classe) NClassi3, sum (alunni) Nalunni," & vbCrLf & _
						"        case  isnull(scuolastatale,1)" & vbCrLf & _
						"         when 1 then 0" & vbCrLf & _
						"         else 1" & vbCrLf & _
						"        end  Paritaria"
		wStringaSQL += "  FROM MappaScuola " & vbCrLf & _
						"       INNER JOIN Scuole ON MappaScuola.CodScuola=SCUOLE.CodScuola" & vbCrLf & _
						"       left join sediscolastiche On Mappascuola.CodScuola=sediscolastiche.CODSEDE" & vbCrLf & _
						"       inner JOIN COMUNI ON SCUOLE.IDCOMUNE = COMUNI.IDCOMUNE" & vbCrLf & _
						"       inner JOIN PROVINCE ON SCUOLE.IDPROVINCIA= PROVINCE.IDPROVINCIA" & vbCrLf & _
						" WHERE classe =4 and  MappaScuola.TipoScuola in ('1E','EE')"
		' A true flag keeps schools inside the sub-agent's zone. A false flag applies
		' iTipoScolaString, when not "*" or blank, and excludes the zone's schools. The type
		' condition is applied only in the exclusion branch.
		If iFlagIncludiZonario Then
			wStringaSQL += " AND  Scuole.CodScuola in ("
		Else
			wStringaSQL += IIf(iTipoScolaString.Trim = "*" Or iTipoScolaString.Trim = "", "", " AND " & iTipoScolaString) & " AND NOT  Scuole.CodScuola in ("
		End If
		' The IdSubAgente filter is always written, so idSubAgente 0 matches only zone rows stored
		' with IdSubAgente 0.
		wStringaSQL += "   Select CodMeccanografico       from ZonaAgenti     wHERE IdSubAgente=" & idSubAgente & ") "
		' TipoScuola and scuolastatale are grouped because they appear in the select list and in
		' the Paritaria CASE.
		wStringaSQL += " group by  SCUOLE.CodSede , SediScolastiche.NomeSede, MappaScuola.codscuola , " & _
	"            scuole.NomeScuola,COMUNI.COMUNE,PROVINCE.Provincia ,scuole.Indirizzo, MappaScuola.TipoScuola,scuolastatale"

		Try
			Return Application.Dbbind.PopolaDATI(wStringaSQL, Ierr)
		Catch ex As Exception
			Ierr = ex.Message.ToString
			Return Nothing
		End Try
	End Function
	''' <summary>
	''' Classe 3 counterpart of GetMappaxsubAgente_CL4, with no TipoScuola restriction. It uses the
	''' same scuolastatale-based Paritaria and the same inside/outside choice against one
	''' sub-agent's ZonaAgenti rows.
	''' </summary>
	Public Function GetMappaxsubAgente_CL3(idSubAgente As Integer, iFlagIncludiZonario As Boolean, iTipoScolaString As String, GestioneAgenti As Integer, ByRef Ierr As String) As DataTable
		Dim wStringaSQL As String = "SELECT  SCUOLE.CodSede + ' ' + isnull(SediScolastiche.NomeSede,SCUOLE.NomeScuola) CODSEDE , " & vbCrLf & _
								  "        MappaScuola.codscuola codice, MappaScuola.TipoScuola, " & vbCrLf & _
								  "        SCUOLE.NomeScuola ,COMUNI.COMUNE,PROVINCE.Provincia,scuole.Indirizzo" & vbCrLf
		wStringaSQL += "        ,count(classe) NClassi3, sum (alunni) Nalunni," & vbCrLf & _
						"        case  isnull(scuolastatale,1)" & vbCrLf & _
						"         when 1 then 0" & vbCrLf & _
						"         else 1" & vbCrLf & _
						"        end  Paritaria"
		wStringaSQL += "  FROM MappaScuola " & vbCrLf & _
						"       INNER JOIN Scuole ON MappaScuola.CodScuola=SCUOLE.CodScuola" & vbCrLf & _
						"       left join sediscolastiche On Mappascuola.CodScuola=sediscolastiche.CODSEDE" & vbCrLf & _
						"       inner JOIN COMUNI ON SCUOLE.IDCOMUNE = COMUNI.IDCOMUNE" & vbCrLf & _
						"       inner JOIN PROVINCE ON SCUOLE.IDPROVINCIA= PROVINCE.IDPROVINCIA" & vbCrLf & _
						" WHERE classe =3"
		If iFlagIncludiZonario Then
			wStringaSQL += " AND  Scuole.CodScuola in ("
		Else
			wStringaSQL += IIf(iTipoScolaString.Trim = "*" Or iTipoScolaString.Trim = "", "", " AND " & iTipoScolaString) & " AND NOT  Scuole.CodScuola in ("
		End If
		' As in the classe 4 query, the sub-agent filter is always present, so 0 matches only rows
		' stored with IdSubAgente 0.
		wStringaSQL += "   Select CodMeccanografico       from ZonaAgenti     wHERE IdSubAgente=" & idSubAgente & ") "
		wStringaSQL += " group by  SCUOLE.CodSede , SediScolastiche.NomeSede, MappaScuola.codscuola , " & _
	"            scuole.NomeScuola,COMUNI.COMUNE,PROVINCE.Provincia ,scuole.Indirizzo, MappaScuola.TipoScuola,scuolastatale"

		Try
			Return Application.Dbbind.PopolaDATI(wStringaSQL, Ierr)
		Catch ex As Exception
			Ierr = ex.Message.ToString
			Return Nothing
		End Try
	End Function
	''' <summary>
	''' Classe 1 count per school against ZonaAgenti_AnnoNuovo instead of ZonaAgenti.
	''' SediScolastiche is joined on Scuole.CODSEDE here, not on MappaScuola.CodScuola as in the
	''' other queries. Indirizzo is neither selected nor grouped.
	''' </summary>
	Public Function GetMappaxsubAgente_Cl1_AnnoSuccessivo(idSubAgente As Integer, iFlagIncludiZonario As Boolean, iTipoScolaString As String, GestioneAgenti As Integer, ByRef Ierr As String) As DataTable
		' These fragments have no vbCrLf, so each one must begin with spaces to keep tokens apart;
		' for example "PROVINCE.Provincia" is separated from ",count" only by the spaces that
		' follow.
		Dim wStringaSQL As String = "Select  SCUOLE.CodSede + ' ' + isnull(SediScolastiche.NomeSede,SCUOLE.NomeScuola) CODSEDE , " & _
		   "        MappaScuola.codscuola codice, MappaScuola.TipoScuola, " & _
		   "        SCUOLE.NomeScuola ,COMUNI.COMUNE,PROVINCE.Provincia"
		wStringaSQL += "        ,count(classe) NClassi1 , sum (alunni) Nalunni," & vbCrLf & _
						"        case  isnull(scuolastatale,1)" & vbCrLf & _
						"         when 1 then 0" & vbCrLf & _
						"         else 1" & vbCrLf & _
						"        end  Paritaria"
		wStringaSQL += "  FROM MappaScuola  " & _
						"      INNER JOIN Scuole ON MappaScuola.CodScuola=SCUOLE.CodScuola" & _
						"       left join SediScolastiche ON Scuole.CODSEDE = SediScolastiche.CODSEDE" & _
						"       inner JOIN COMUNI ON SCUOLE.IDCOMUNE = COMUNI.IDCOMUNE" & _
						"       inner JOIN PROVINCE ON SCUOLE.IDPROVINCIA= PROVINCE.IDPROVINCIA" & _
						" WHERE classe =1"
		' A true flag keeps schools in the next-year zone list. A false flag applies the optional
		' type condition and excludes them.
		If iFlagIncludiZonario Then
			wStringaSQL += " AND  Scuole.CodScuola in ("
		Else
			wStringaSQL += IIf(iTipoScolaString.Trim = "*" Or iTipoScolaString.Trim = "", "", " AND " & iTipoScolaString) & " AND NOT  Scuole.CodScuola in ("
		End If
		wStringaSQL += "   Select CodMeccanografico       from ZonaAgenti_AnnoNuovo "
		' Unlike the current-year classe 3 and classe 4 queries, idSubAgente 0 or less takes every
		' row of ZonaAgenti_AnnoNuovo.
		If idSubAgente > 0 Then
			wStringaSQL += "    wHERE IdSubAgente=" & idSubAgente & ") "
		Else
			wStringaSQL += " ) "
		End If
		' The grouping mirrors the select list, without Indirizzo; scuolastatale is grouped for
		' the Paritaria CASE.
		wStringaSQL += " group by  SCUOLE.CodSede , SediScolastiche.NomeSede, MappaScuola.codscuola , " & _
	 "            scuole.NomeScuola,COMUNI.COMUNE,PROVINCE.Provincia ,MappaScuola.TipoScuola,scuolastatale"
		Try
			Return Application.Dbbind.PopolaDATI(wStringaSQL, Ierr)
		Catch ex As Exception
			Ierr = ex.Message.ToString
			Return Nothing
		End Try
	End Function
	''' <summary>
	''' Classe 3 counterpart of GetMappaxsubAgente_Cl1_AnnoSuccessivo, reading ZonaAgenti_AnnoNuovo
	''' and joining SediScolastiche on Scuole.CODSEDE.
	''' </summary>
	Public Function GetMappaxsubAgente_CL3_annoSuccessivo(idSubAgente As Integer, iFlagIncludiZonario As Boolean, iTipoScolaString As String, GestioneAgenti As Integer, ByRef Ierr As String) As DataTable
		Dim wStringaSQL As String = "SELECT  SCUOLE.CodSede + ' ' + isnull(SediScolastiche.NomeSede,SCUOLE.NomeScuola) CODSEDE , " & _
		   "        MappaScuola.codscuola codice, MappaScuola.TipoScuola, " & _
		   "        SCUOLE.NomeScuola ,COMUNI.COMUNE,PROVINCE.Provincia"
		wStringaSQL += "        ,count(classe) NClassi3, sum (alunni) Nalunni," & vbCrLf & _
						"        case  isnull(scuolastatale,1)" & vbCrLf & _
						"         when 1 then 0" & vbCrLf & _
						"         else 1" & vbCrLf & _
						"        end  Paritaria"
		wStringaSQL += "  FROM MappaScuola  " & _
						"      INNER JOIN Scuole ON MappaScuola.CodScuola=SCUOLE.CodScuola" & _
						"       left join SediScolastiche ON Scuole.CODSEDE = SediScolastiche.CODSEDE" & _
						"       inner JOIN COMUNI ON SCUOLE.IDCOMUNE = COMUNI.IDCOMUNE" & _
						"       inner JOIN PROVINCE ON SCUOLE.IDPROVINCIA= PROVINCE.IDPROVINCIA" & _
						" WHERE classe =3"
		If iFlagIncludiZonario Then
			wStringaSQL += " AND  Scuole.CodScuola in ("
		Else
			wStringaSQL += IIf(iTipoScolaString.Trim = "*" Or iTipoScolaString.Trim = "", "", " AND " & iTipoScolaString) & " AND NOT  Scuole.CodScuola in ("
		End If
		' The IdSubAgente filter is always written here, so 0 matches only next-year zone rows
		' stored with IdSubAgente 0.
		wStringaSQL += "   Select CodMeccanografico       from ZonaAgenti_AnnoNuovo     wHERE IdSubAgente=" & idSubAgente & ") "
		' The grouping matches the select list, including TipoScuola and scuolastatale for the
		' Paritaria CASE.
		wStringaSQL += " group by  SCUOLE.CodSede , SediScolastiche.NomeSede, MappaScuola.codscuola , " & _
	"            scuole.NomeScuola,COMUNI.COMUNE,PROVINCE.Provincia ,MappaScuola.TipoScuola,scuolastatale"

		' Same error contract as the rest of the class: on an exception the message goes to Ierr
		' and Nothing is returned.
		Try
			Return Application.Dbbind.PopolaDATI(wStringaSQL, Ierr)
		Catch ex As Exception
			Ierr = ex.Message.ToString
			Return Nothing
		End Try
	End Function
End Class

End Namespace
