Imports CALRIRIA.DATABASE.Mapping
Namespace Query.DATI.TBL
    ''' <summary>
    ''' Each public method assembles one SQL statement as text. It hands the text to
    ''' Application.Dbbind.PopolaDATI together with the ByRef error string, and returns the
    ''' resulting DataTable or a count read from its first cell. Exceptions raised inside each Try
    ''' become the error message plus Nothing or 0, so callers must test both the return value and
    ''' the error string. The class holds no state, so its methods can be called in any order.
    ''' </summary>
    Public Class Scuole
        Public Sub New()

        End Sub
        ''' <summary>
        ''' Returns rows of Scuole for a caller-supplied column list and filter. iWhere goes right
        ''' after WHERE with no default, so it must hold a complete condition such as "1=1"; an
        ''' empty iWhere leaves a bare WHERE. iGroupBy and iOrderBy are skipped when blank, but Trim
        ''' runs before the Try, so Nothing in either throws to the caller instead of filling err.
        ''' </summary>
        Public Function GetParametrico(ByVal iCampi As String, ByVal iWhere As String, ByVal iGroupBy As String, ByVal iOrderBy As String, ByRef err As String) As DataTable
            Dim SQL As String = " SELECT " & iCampi & " FROM  Scuole WHERE " & iWhere
            If iGroupBy.Trim.Length > 0 Then
                SQL &= " Group By " & iGroupBy
            End If
            If iOrderBy.Trim.Length > 0 Then
                SQL &= " Order By " & iOrderBy
            End If
            ' Whatever PopolaDATI writes into err reaches the caller unchanged. A thrown exception
            ' instead replaces err with its message, and the method returns Nothing.
            Try
                Return Application.Dbbind.PopolaDATI(SQL, err)
            Catch ex As Exception
                err = ex.Message.ToString
                Return Nothing
            End Try
        End Function
        ''' <summary>
        ''' Lists schools with their seat, comune and province. CodScuola_Prot is 'SI' when a
        ''' protocollo row exists for the school and 'NO' otherwise. The RIGHT JOIN keeps schools
        ''' with no protocollo row, and a school with several protocollo rows appears once per row.
        ''' CodSede falls back to the school's own code when no sediscolastiche row matches: a
        ''' school X1 whose seat is missing gets CodSede X1.
        ''' </summary>
        Public Function GetElencoScuolePervenute(ByVal idProvincia As Integer, ByVal icomune As String, ByVal iSubstringParitarie As String, ByRef err As String) As DataTable
            Dim SQL As String
            SQL = " select scuole.codscuola CodScuola_Scuola,scuole.NomeScuola,sediscolastiche.nomesede," &
                  "         comuni.Comune,Province.Provincia," &
                  "        CASE  isnull( protocollo.codscuola ,'NO')" &
                  "        WHEN 'NO' THEN 'NO' " &
                  "        else 'SI'" &
                  "        END CodScuola_Prot, ISNULL( sediscolastiche.codsede,scuole.codscuola) CodSede" &
                  "   from protocollo " &
                  "        Right Join  scuole on protocollo.codscuola=scuole.codscuola" &
                  "        left join sediscolastiche on scuole.codsede=sediscolastiche.codsede" &
                  "        inner join comuni on scuole.IdComune=comuni.idcomune" &
                  "        inner join Province on scuole.IdProvincia=Province.IDProvincia WHERE 1=1"
            ' A province id of 0 or less means no province filter. WHERE 1=1 lets every optional
            ' condition start with " And".
            SQL &= IIf(idProvincia > 0, " And Province.idprovincia=" & idProvincia, "")
            ' The comune must match exactly after trimming. Single quotes are doubled, so
            ' Sant'Angelo becomes Sant''Angelo inside the literal.
            SQL &= If(String.IsNullOrEmpty(icomune), "", " And comuni.Comune='" & icomune.Trim.Replace("'", "''") & "'")
            ' Appended verbatim after the other conditions, so it must begin with its own
            ' connector such as " And ..." and name columns by the table names used above.
            If Not String.IsNullOrEmpty(iSubstringParitarie) Then
                SQL = SQL & iSubstringParitarie
            End If
            Try
                Return Application.Dbbind.PopolaDATI(SQL, err)
            Catch ex As Exception
                err = ex.Message.ToString
                Return Nothing
            End Try
        End Function
        ''' <summary>
        ''' Same listing as GetElencoScuolePervenute, but the SI/NO flag tells whether the school's
        ''' seat code occurs in tbl_docenteMappa, and JsonDettaglio is added with '' for NULL.
        ''' Starting from scuole with LEFT JOINs keeps schools without a match.
        ''' </summary>
        Public Function GetElencoFogliVisitaScuolaPervenuti(ByVal idProvincia As Integer, ByVal icomune As String, ByVal iSubstringParitarie As String, ByRef err As String) As DataTable
            Dim SQL As String
            ' DISTINCT in the TMappa subquery reduces tbl_docenteMappa to one row per seat code,
            ' so several matching rows there do not repeat the school. The match is on
            ' scuole.CodSede, so every school sharing a seat gets the same flag.
            SQL = " select scuole.codscuola CodScuola_Scuola,scuole.NomeScuola,sediscolastiche.nomesede," &
                  "         comuni.Comune,Province.Provincia," &
                  "        Case  isnull(TMappa.CodSede_Scuole,'NO')" &
                  "        WHEN 'NO' THEN 'NO'" &
                  "         else 'SI'" &
                  "        END CodScuola_Prot, ISNULL( sediscolastiche.codsede,scuole.codscuola) CodSede," & vbCrLf &
                  "        isnull(JsonDettaglio,'') JsonDettaglio" & vbCrLf &
                  "   from    scuole" &
                  "              left join sediscolastiche on scuole.codsede=sediscolastiche.codsede" &
                  "        inner join comuni on scuole.IdComune=comuni.idcomune" &
                  "        inner join Province on scuole.IdProvincia=Province.IDProvincia" &
                  "        left join   (select distinct(CodSede_Scuole)  from tbl_docenteMappa  ) TMappa on TMappa.CodSede_Scuole=scuole.CodSede" &
                  " WHERE 1=1"
            SQL &= IIf(idProvincia > 0, " And Province.idprovincia=" & idProvincia, "")
            SQL &= If(String.IsNullOrEmpty(icomune), "", " And comuni.Comune='" & icomune.Trim.Replace("'", "''") & "'")
            ' Appended verbatim as in the other listing, so it must carry its own leading
            ' connector.
            If Not String.IsNullOrEmpty(iSubstringParitarie) Then
                SQL = SQL & iSubstringParitarie
            End If
            Try
                Return Application.Dbbind.PopolaDATI(SQL, err)
            Catch ex As Exception
                err = ex.Message.ToString
                Return Nothing
            End Try
        End Function
        ''' <summary>
        ''' Counts sediscolastiche rows whose province appears at least once in agenzieprovince. The
        ''' COUNT is read from the first cell and converted via its text. If PopolaDATI returns
        ''' Nothing or no rows, the exception is caught and 0 comes back, so 0 alone does not tell
        ''' an empty count from a failure; check err.
        ''' </summary>
        Public Function GetTotalePresidenzePervenute(ByRef err As String) As Integer
            Dim SQL As String
            SQL = " SELECT COUNT(*)   FROM  sediscolastiche  where idprovincia in (select distinct(idprovincia) from agenzieprovince)"
            Try
                Return Convert.ToInt32(Application.Dbbind.PopolaDATI(SQL, err).Rows(0)(0).ToString)
            Catch ex As Exception
                err = ex.Message.ToString
                Return 0
            End Try
        End Function
        ''' <summary>
        ''' Despite the name, this returns a raw count, not a percentage. It counts sediscolastiche
        ''' rows whose codsede is the seat of at least one school that has a mappascuola row. The IN
        ''' subqueries make each seat count once, however many of its schools match.
        ''' </summary>
        Public Function GetPercentualePresidenzePervenute(ByRef err As String) As Integer
            Dim SQL As String
            SQL = " SELECT COUNT(*)   FROM  sediscolastiche" &
                  " where codsede in     (  select  distinct(Scuole.COdSede)     from scuole" &
                  "    where codscuola in (  select distinct(codscuola) from mappascuola)   )"
            Try
                Return Convert.ToInt32(Application.Dbbind.PopolaDATI(SQL, err).Rows(0)(0).ToString)
            Catch ex As Exception
                err = ex.Message.ToString
                Return 0
            End Try
        End Function
        ''' <summary>
        ''' Counts schools in the provinces of agenzieprovince, limited per province to the school
        ''' types enabled there. The first query reduces agenzieprovince to one row per province
        ''' with flags EE, MM and SS. Each flag is the MAX over that province's rows of a CASE that
        ''' keeps 0 and 1 and turns other values into NULL, so a type is enabled when any row has 1.
        ''' A second query then counts Scuole rows matching an OR of one clause per province.
        ''' </summary>
        Public Function GetTotaleScuolePervenute(ByRef err As String) As Integer
            Dim SQL As String
            SQL = "SELECT  distinct [IdProvincia]," &
                  "         max(         case   [ScuoleSU]          when 1  then 1          when 0  then 0          end          ) SS," &
                  "          max(         case   [ScuoleMM]          when 1  then 1          when 0  then 0          end          ) MM," &
                  "                   max(         case   [ScuoleEE]          when 1  then 1          when 0  then 0          end          ) EE " & vbTab &
                  " from AgenzieProvince group by idprovincia"
            Try
            ' Declared inside the Try, so a Nothing table or any failure in the loop below is
            ' caught and reported as 0 with err set.
            Dim AppoTable As DataTable = Application.Dbbind.PopolaDATI(SQL, err)

            SQL = "SELECT COUNT(SCUOLE.COdSCUOLA)   FROM  Scuole  Where "

            Dim AppoWhere As String = ""
            ' Each province contributes " (IdProvincia=n [AND TipoIstituto filter]) OR" plus a
            ' line break. The branches cover the six mixed flag combinations. When all three flags
            ' are 1, or all 0, no branch matches and the clause has no type filter, so every
            ' school of that province is counted.
            For ii = 0 To AppoTable.Rows.Count - 1
                AppoWhere += " (IdProvincia=" & AppoTable.Rows(ii).Item("idprovincia")
                ' Example: EE=1, MM=0, SS=0 keeps only types '1E' and 'EE'. SS alone keeps every
                ' type except '1E', 'EE', '1M' and 'MM'.
                If AppoTable.Rows(ii).Item("EE") = 1 AndAlso AppoTable.Rows(ii).Item("MM") = 0 AndAlso AppoTable.Rows(ii).Item("SS") = 0 Then
                    AppoWhere += " AND TipoIstituto in ('1E','EE')"
                ElseIf AppoTable.Rows(ii).Item("EE") = 0 AndAlso AppoTable.Rows(ii).Item("MM") = 1 AndAlso AppoTable.Rows(ii).Item("SS") = 0 Then
                    AppoWhere += " AND TipoIstituto in ('1M','MM')"
                ElseIf AppoTable.Rows(ii).Item("EE") = 0 AndAlso AppoTable.Rows(ii).Item("MM") = 0 AndAlso AppoTable.Rows(ii).Item("SS") = 1 Then
                    AppoWhere += " AND TipoIstituto NOT in ('1E','EE','1M','MM')"
                ElseIf AppoTable.Rows(ii).Item("EE") = 1 AndAlso AppoTable.Rows(ii).Item("MM") = 1 AndAlso AppoTable.Rows(ii).Item("SS") = 0 Then
                    AppoWhere += " AND TipoIstituto  in ('1E','EE','1M','MM')"
                ElseIf AppoTable.Rows(ii).Item("EE") = 1 AndAlso AppoTable.Rows(ii).Item("MM") = 0 AndAlso AppoTable.Rows(ii).Item("SS") = 1 Then
                    AppoWhere += " AND TipoIstituto not in ('1M','MM')"
                ElseIf AppoTable.Rows(ii).Item("EE") = 0 AndAlso AppoTable.Rows(ii).Item("MM") = 1 AndAlso AppoTable.Rows(ii).Item("SS") = 1 Then
                    AppoWhere += " AND TipoIstituto not in ('1E','EE')"
                End If

                AppoWhere += ") OR" & vbCrLf
            Next
            ' Strips the trailing " OR" and line break. For " (IdProvincia=5) OR" plus CrLf of
            ' length L, Trim removes the leading space and the CrLf, giving L-3. Substring(0, L-5)
            ' then drops the last five characters, leaving " (IdProvincia=5)". The arithmetic
            ' relies on the leading space every clause starts with. With no provinces AppoWhere is
            ' empty, Substring gets a negative length and throws, so the method returns 0 with err
            ' set.
            AppoWhere = AppoWhere.Substring(0, AppoWhere.Trim.Length - 2)
            ' The OR chain is wrapped in parentheses after WHERE, e.g. WHERE ( (IdProvincia=5 AND
            ' TipoIstituto in ('1E','EE')) OR (IdProvincia=7)).
            SQL += "(" & AppoWhere & ")"
                Return Convert.ToInt32(Application.Dbbind.PopolaDATI(SQL, err).Rows(0)(0).ToString)
            Catch ex As Exception
                err = ex.Message.ToString
                Return 0
            End Try
        End Function
        ''' <summary>
        ''' Counts Scuole rows whose codscuola has at least one mappascuola row. Like the other
        ''' Percentuale method, it returns a count, and 0 on failure with err set.
        ''' </summary>
        Public Function GetPercentualeScuolePervenute(ByRef err As String) As Integer
            Dim SQL As String
            SQL = " Select COUNT(SCUOLE.COdSCUOLA)   FROM  Scuole" &
                  " where codscuola In  (       Select distinct(codscuola) from mappascuola)"
            Try
                Return Convert.ToInt32(Application.Dbbind.PopolaDATI(SQL, err).Rows(0)(0).ToString)
            Catch ex As Exception
                err = ex.Message.ToString
                Return 0
            End Try
        End Function
        ''' <summary>
        ''' Returns all Scuole columns filtered by the non-zero IdProvincia and IdComune and the
        ''' non-blank CodSede of iClasse, each condition optional. iClasse, its CodSede and iOrderBy
        ''' must not be Nothing, because Trim is called on them before the Try.
        ''' </summary>
        Public Function GetRecord(ByVal iClasse As CALRIRIA.DATABASE.Mapping.DATI.TBL.TBL_Scuole, ByVal iFlagLike As Boolean, ByVal iOrderBy As String, ByRef iErr As String) As DataTable
            Dim SQL As String
            SQL = "Select  *  FROM Scuole  WHERE 1=1"
            SQL += IIf(iClasse.IdProvincia > 0, " And IdProvincia=" & iClasse.IdProvincia, "")
            SQL += IIf(iClasse.IdComune > 0, " And IdComune=" & iClasse.IdComune, "")
            SQL += IIf(iClasse.CodSede.Trim.Length > 0, " And codsede='" & iClasse.CodSede.Replace("'", "''") & "'", "")
            If iOrderBy.Trim.Length > 0 Then
                SQL = SQL & " Order By " & iOrderBy
            End If
            Try
                Return Application.Dbbind.PopolaDATI(SQL, iErr)
            Catch ex As Exception
                iErr = ex.Message.ToString
                Return Nothing
            End Try
        End Function
        ''' <summary>
        ''' Returns presidenze: the union of every sediscolastiche row and every school that is its
        ''' own seat (CodScuola=CodSede), each with comune and province. The union is wrapped as
        ''' derived table PRESIDENZE so the comune filter and ORDER BY apply to the combined rows.
        ''' UNION drops rows identical in all five columns, so a seat present in both tables with
        ''' the same name and place appears once.
        ''' </summary>
        Public Function GetPresidenze(ByVal idProvincia As Integer, ByVal idComune As Integer, ByVal iSubQuery As String, ByVal iOrderBy As String, ByRef iErr As String) As DataTable
            Dim SQL As String = ""
            ' A blank iSubQuery means no restriction beyond province. Otherwise iSubQuery is a
            ' fragment of conditions on Scuole beginning with its own connector, such as " And
            ' TipoIstituto='MM'". It is used twice: it limits the seats to those holding at least
            ' one matching school, and it filters the self-seated schools of the second branch.
            If iSubQuery.Trim.Length = 0 Then
                SQL = "Select *   FROM (          select CodSede,NomeSede,comuni.Comune,comuni.IDComune,SediScolastiche.IDProvincia " & vbCrLf &
                      "           from SediScolastiche,comuni" & vbCrLf &
                      "          Where comuni.IDComune=SediScolastiche.IdComune " & vbCrLf
                ' The province filter is applied inside each branch before the UNION. The result's
                ' column names come from the first SELECT, so the name column is NomeSede.
                SQL += IIf(idProvincia > 0, " And SediScolastiche.IdProvincia=" & idProvincia, "")
                SQL &= " UNION " & vbCrLf
                SQL &= "            select CodSede,NomeScuola as nomesede,comuni.Comune,comuni.IDComune, Scuole.IdProvincia   " & vbCrLf &
                       "              from Scuole,comuni" & vbCrLf &
                       "             Where CodScuola=CodSede " & vbCrLf &
                       "               and comuni.IDComune=Scuole.IdComune" & vbCrLf
                SQL += IIf(idProvincia > 0, " And Scuole.IdProvincia=" & idProvincia, "")
                SQL &= ") PRESIDENZE WHERE 1=1"
            Else
                SQL = "Select *   FROM (          select CodSede,NomeSede,comuni.Comune,comuni.IDComune ,SediScolastiche.IDProvincia " & vbCrLf &
                      "           from SediScolastiche,comuni          Where comuni.IDComune=SediScolastiche.IdComune" &
                      "           and SediScolastiche.CodSede in (Select CodSede from Scuole where 1=1 " & iSubQuery & ")"
                SQL += IIf(idProvincia > 0, " And SediScolastiche.IdProvincia=" & idProvincia, "")
                SQL &= " UNION "
                ' iSubQuery follows the join condition directly. Its column names must therefore
                ' be unambiguous across Scuole and comuni.
                SQL &= "            select CodSede,NomeScuola as nomesede,comuni.Comune,comuni.IDComune,Scuole.IdProvincia" &
                       "               from Scuole,comuni" &
                       "             Where CodScuola=CodSede" &
                       "                and comuni.IDComune=Scuole.IdComune" & vbCrLf & iSubQuery
                SQL += IIf(idProvincia > 0, " And Scuole.IdProvincia=" & idProvincia, "")
                SQL &= ") PRESIDENZE WHERE 1=1"
            End If
            ' The comune filter is applied only on the outer derived table, to both halves at
            ' once.
            SQL += IIf(idComune > 0, " And PRESIDENZE.idcomune=" & idComune, "")
            If iOrderBy.Trim.Length > 0 Then
                SQL = SQL & " Order By " & iOrderBy
            End If
            Try
                Return Application.Dbbind.PopolaDATI(SQL, iErr)
            Catch ex As Exception
                iErr = ex.Message.ToString
                Return Nothing
            End Try
        End Function
        ''' <summary>
        ''' Like GetPresidenze without a sub-query, but also returns province name, address, phone,
        ''' fax and email. Both branches join Province through comuni and require the row's own
        ''' IdProvincia to equal the comune's. Result column names come from the first branch, so
        ''' the email appears as Email and the name as NomeSede.
        ''' </summary>
        Public Function GetPresidenzeCompleto(ByVal idProvincia As Integer, ByVal idComune As Integer, ByVal iOrderBy As String, ByRef iErr As String) As DataTable
            Dim SQL As String = "Select *   FROM (          select CodSede,NomeSede,comuni.Comune,comuni.IDComune,Province.IDProvincia,Province.Provincia as PROVINCIA," &
                                "                 indirizzo, Telefono, Fax, EmailIstituzionale as Email" &
                                "           from SediScolastiche,comuni,Province" &
                                "          Where comuni.IDComune=SediScolastiche.IdComune  " &
                                "          and  Province.IDProvincia=Comuni.IDProvincia" &
                                "           And  SediScolastiche.IdProvincia=Comuni.IdProvincia"
            ' Province and comune filters go in the first branch and again on PRESIDENZE. The
            ' second branch gets only the province one; its comune filter comes from the outer
            ' condition.
            SQL += IIf(idProvincia > 0, " And SediScolastiche.IdProvincia=" & idProvincia, "")
            SQL += IIf(idComune > 0, " And SediScolastiche.idComune=" & idComune, "")
            SQL &= " UNION "
            SQL &= "            select CodSede,NomeScuola as nomesede,comuni.Comune,comuni.IDComune,Province.IDProvincia,Province.Provincia  as PROVINCIA," &
                   "                    Indirizzo, Telefono, Fax, Email" &
                   "               from Scuole,comuni,Province" &
                   "             Where CodScuola=CodSede" &
                   "                and comuni.IDComune=Scuole.IdComune" &
                   "               and  Province.IDProvincia=Comuni.IDProvincia" &
                   "               And  Scuole.IdProvincia=Comuni.IDProvincia"
            SQL += IIf(idProvincia > 0, " And Scuole.IdProvincia=" & idProvincia, "")
            SQL &= ") PRESIDENZE WHERE 1=1"
            SQL += IIf(idComune > 0, " And PRESIDENZE.idcomune=" & idComune, "")
            SQL += IIf(idProvincia > 0, " And PRESIDENZE.idProvincia=" & idProvincia, "")
            If iOrderBy.Trim.Length > 0 Then
                SQL = SQL & " Order By " & iOrderBy
            End If
            Try
                Return Application.Dbbind.PopolaDATI(SQL, iErr)
            Catch ex As Exception
                iErr = ex.Message.ToString
                Return Nothing
            End Try
        End Function
        ''' <summary>
        ''' Lists every school, not only seats, with comune, province and contact fields. It applies
        ''' the same province match between school and comune as GetPresidenzeCompleto, plus
        ''' optional province, comune and ORDER BY.
        ''' </summary>
        Public Function GetElencoPlessi(ByVal idProvincia As Integer, ByVal idComune As Integer, ByVal iOrderBy As String, ByRef iErr As String) As DataTable
            Dim SQL As String
            SQL = "               select CodScuola, CodSede, NomeScuola, comuni.Comune,comuni.IDComune,Province.IDProvincia,Province.Provincia as PROVINCIA," &
                  "                 indirizzo, Telefono, Fax, Email" &
                  "           from Scuole, comuni,Province" &
                  "          Where comuni.IDComune=Scuole.IdComune" &
                  "            and  Province.IDProvincia=Comuni.IDProvincia" &
                  "           And  Scuole.IdProvincia=Comuni.IdProvincia"

            SQL += IIf(idProvincia > 0, " And Scuole.IdProvincia=" & idProvincia, "")
            SQL += IIf(idComune > 0, " And Scuole.idComune=" & idComune, "")
            If iOrderBy.Trim.Length > 0 Then
                SQL = SQL & " Order By " & iOrderBy
            End If
            Try
                Return Application.Dbbind.PopolaDATI(SQL, iErr)
            Catch ex As Exception
                iErr = ex.Message.ToString
                Return Nothing
            End Try
        End Function
        ''' <summary>
        ''' Builds the school grid: DISTINCT school rows joined to their seat from
        ''' GetQueryPresidenze, with comune, province and school type. The INNER JOIN to MappaScuola
        ''' keeps only schools with a mappascuola row. The seat is a LEFT JOIN, and each seat column
        ''' falls back to the school's own data when no seat matches; e.g. seat X1 named Alfa in
        ''' Roma gives Sede "X1 Alfa (Roma)". IAnnoSociale matters only when iRagrDataProtocollo is
        ''' set.
        ''' </summary>
        Public Function GetGrigliaSCuole(ByVal idProvincia As Integer, ByVal idComune As Integer, ByVal iCodSede As String, ByVal iRagrDataProtocollo As Boolean, ByVal iFlagNProt As Boolean, ByVal iSubQuery As String, ByVal iOrderBy As String, ByVal IAnnoSociale As Integer, ByRef iErr As String) As DataTable
            Dim SQL As String = " Select  distinct Scuole.NomeScuola,Scuole.CodSede,SCUOLE.CodScuola, " & vbCrLf &
                                " " & vbTab & vbTab & "Scuole.IdComune,comuni.Comune ComuneScuola, " & vbCrLf &
                                " " & vbTab & vbTab & "Province.IDProvincia,Province.NomeProvincia ProvinciaScuola, Province.Provincia provScuola, " & vbCrLf &
                                " " & vbTab & vbTab & "scuole.Email as email_plesso, scuole.Telefono,Scuole.Fax,  " & vbCrLf &
                                " " & vbTab & vbTab & "isnull(pres.CodSede,Scuole.CodSede) CodPres, isnull(PRES.NomeSede,NomeScuola) plesso, " & vbCrLf &
                                " " & vbTab & vbTab & "isnull(PRES.Comune,comuni.Comune )Comune ,  " & vbCrLf &
                                " " & vbTab & vbTab & "isnull(pres.CodSede + ' ' + PRES.NomeSede + ' (' + PRES.Comune + ')', Scuole.codsede + ' ' + Scuole.NomeScuola + ' (' + comuni.Comune + ')' ) Sede, " & vbCrLf &
                                " " & vbTab & vbTab & "Scuole.Indirizzo,Scuole.Cap,Scuole.TipoIstituto , " & vbCrLf &
                                " " & vbTab & vbTab & "TipiScuola.DescTipoScuola, " & vbCrLf
            ' Inserted between the fixed column lists. The list before it already ends with a
            ' comma, and this one ends with one because indirizzo_Sede follows.
            If iFlagNProt Then
                SQL += " " & vbTab & vbTab & "MappaScuola.NProt,MappaScuola.DataProt,MappaScuola.TipoInserimento, " & vbCrLf
            End If
            SQL &= " " & vbTab & vbTab & "isnull(PRES.Indirizzo,Scuole.Indirizzo) AS indirizzo_Sede," & vbCrLf &
                   " " & vbTab & vbTab & "isnull(PRES.EmailIstituzionale,scuole.Email)  as email_sede " & vbCrLf
            ' These columns come from Protocollo and tmpSostituzione, which are joined only under
            ' the same flag further down; adding either without the other leaves unknown columns.
            ' Each line starts with a comma because email_sede has none after it.
            If iRagrDataProtocollo Then
                ' Before 2021 the protocol date is returned as stored text, with '' for NULL.
                If IAnnoSociale < 2021 Then
                    SQL &= "         ,isnull( DataProtocollo ,'') dataprotocollo" & vbCrLf &
                           "         ,isnull(NewIsbn,0) NewIsbn" & vbCrLf &
                           "         ,isnull(TotLibriPrima,0) TotLibriPrima" & vbCrLf &
                           "         ,isnull(TotLibriDopo,0) TotLibriDopo" & vbCrLf
                Else

                    ' From 2021 on, DataProtocollo is converted to a date with style 103
                    ' (day/month/year). First the English abbreviations may, jun, jul, aug, sep
                    ' and oct are replaced with the Italian month names.
                    SQL &= "      ,isnull(convert(date," & vbCrLf &
                           "                  replace (replace (replace(replace(replace(replace(DataProtocollo,'may','maggio'),'jun','giugno'),'jul','luglio'),'aug','agosto'),'sep','settembre'),'oct','ottobre'),103),'')" & vbCrLf &
                           "           dataprotocollo" & vbCrLf &
                           "         ,isnull(NewIsbn,0) NewIsbn" & vbCrLf &
                           "         ,isnull(TotLibriPrima,0) TotLibriPrima" & vbCrLf &
                           "         ,isnull(TotLibriDopo,0) TotLibriDopo" & vbCrLf
                End If
            End If
            ' JsonDettaglio is unqualified, so exactly one joined table may have that column. ''
            ' replaces NULL.
            SQL &= ",isnull(JsonDettaglio,'') JsonDettaglio"
            ' The seat sub-query receives the same province and comune, so it only loads seats
            ' that can match. Its empty ORDER BY is required because it becomes a derived table.
            ' iErr is passed along, but GetQueryPresidenze only builds text.
            SQL &= "  FROM  Scuole LEFT join     " & vbCrLf &
                   "       (" & GetQueryPresidenze(idProvincia, idComune, "", iErr) & ") PRES " & vbCrLf &
                   "             on SCUOLE.CodSede=PRES.CodSede" & vbCrLf &
                   " " & vbTab & vbTab & "inner join comuni on  comuni.IDComune=Scuole.IdComune " & vbCrLf &
                   " " & vbTab & vbTab & "inner join Province on Province.IDProvincia=scuole.IdProvincia " & vbCrLf &
                   " " & vbTab & vbTab & "inner Join MappaScuola on  SCUOLE.CodScuola=MappaScuola.CodScuola " & vbCrLf &
                   " " & vbTab & vbTab & "left join TipiScuola on Scuole.TipoIstituto=TipiScuola.CodTipoSc  " & vbCrLf

            If iRagrDataProtocollo Then
                SQL &= "         left join Protocollo on SCUOLE.codscuola= protocollo.CodScuola" & vbCrLf &
                       "         left join tmpSostituzione on SCUOLE.codscuola= tmpSostituzione.CodScuola" & vbCrLf
            End If

            SQL &= " WHERE 1=1"

            SQL += IIf(idProvincia > 0, " And Scuole.IDPROVINCIA=" & idProvincia, "")
            SQL += IIf(idComune > 0, " And Scuole.idComune=" & idComune, "")
            ' The seat code is trimmed before quoting, and single quotes are doubled.
            SQL += IIf(iCodSede.Trim.Length > 0, " And Scuole.CodSede='" & iCodSede.Trim.Replace("'", "''") & "'", "")
            ' The extra condition is prefixed with " AND " unless its upper-cased text already
            ' contains AND, so "TipoIstituto='MM'" becomes " AND TipoIstituto='MM'". The check is
            ' a substring test, so a condition containing those letters anywhere must carry its
            ' own leading connector.
            If iSubQuery.Trim.Length > 0 Then
                If Not iSubQuery.Trim.ToUpper.Contains("AND") Then
                    iSubQuery = " AND " & iSubQuery
                End If
                SQL += " " & iSubQuery
            End If
            If iOrderBy.Trim.Length > 0 Then
                SQL = SQL & " Order By " & iOrderBy
            End If
            Try
                Return Application.Dbbind.PopolaDATI(SQL, iErr)
            Catch ex As Exception
                iErr = ex.Message.ToString
                Return Nothing
            End Try
        End Function

        ''' <summary>
        ''' Produces the print list of adoptions for schools of type '1M' or 'MM'. Each row holds
        ''' school, province, comune, ISBN, class, section, subject code and publisher code, plus
        ''' the three caller header texts. Libri is replaced by a union of the books and their
        ''' digital ISBNs from Tbl_ISBN_DIGITALI, each linked to the book whose CodISBN equals
        ''' CODICE and marked CODOPE 'D'. Adoptions under either ISBN are found, and DIGITALE reads
        ''' SI for digital ones.
        ''' </summary>
        Public Function GetStampaMAMM(ByVal iCodScuolaIn As String, ByVal idProvinciain As String, ByVal idComunein As String, ByVal idSubAgente As Integer, ByVal iRagioneSociale As String, ByVal iAnnoScolastico As String, ByVal iVersione As String, ByRef iErr As String) As DataTable
            Dim SQL As String
            ' MAT folds subject codes A and ARI into MAT and keeps the others. SIGLA is the
            ' lower-case publisher code, prefixed S- or T- for subjects described as
            ' SPAGNOLO-CORSI or TEDESCO-CORSI; with no wildcards, LIKE matches the whole text. The
            ' header strings are embedded as literals with quotes doubled.
            SQL = " select SCUOLE.CODSCUOLA,SCUOLE.NomeScuola,Province.Provincia,comuni.Comune,            " & vbCrLf &
                  vbTab & "     libri.codisbn, ISNULL(libri.codope,'') codope,   " & vbCrLf &
                  "        ADOZIONI.CLASSE, isnull(ADOZIONI.SEZIONE,'') SEZIONE," & vbCrLf &
                  "        " & vbCrLf &
                  "        CASE ISNULL(MATERIE.SIGLA,'') " & vbCrLf &
                  "           WHEN 'A' THEN 'MAT' " & vbCrLf &
                  "           WHEN 'ARI' THEN 'MAT' " & vbCrLf &
                  "           WHEN 'GEM' THEN 'GEM' " & vbCrLf &
                  "           ELSE  ISNULL(MATERIE.SIGLA,'') " & vbCrLf &
                  "        END MAT, " & vbCrLf &
                  "        ISNULL(MATERIE.PRIORITA,'') PRIORITA," & vbCrLf &
                  "        CASE " & vbCrLf &
                  "           WHEN MATERIE.DESCRI LIKE 'SPAGNOLO-CORSI' THEN  'S-' + lower( isnull(EDITORI.SIGLA,'')) " & vbCrLf &
                  "           WHEN MATERIE.DESCRI LIKE 'TEDESCO-CORSI' THEN 'T-' + lower( isnull(EDITORI.SIGLA,'')) " & vbCrLf &
                  "           ELSE lower( isnull(EDITORI.SIGLA,'')) " & vbCrLf &
                  "        END SIGLA,'" & vbCrLf &
                  iRagioneSociale.Replace("'", "''") & "' as RagioneSociale,'" & vbCrLf &
                  iAnnoScolastico.Replace("'", "''") & "' as AnnoScolastico,'" & vbCrLf &
                  iVersione.Replace("'", "''") & "' As Versione,  " & vbCrLf &
                  "        CASE " & vbCrLf &
                  "            WHEN CODOPE='D' THEN 'SI'" & vbCrLf &
                  "            ELSE 'NO'" & vbCrLf &
                  "        END DIGITALE" & vbCrLf &
                  " from   Adozioni INNER JOIN SCUOLE ON adozioni.CODSCUOLA=SCUOLE.CODSCUOLA                " & vbCrLf &
                  "                 INNER JOIN (" & vbCrLf &
                  "                              SELECT CODED,CodISBN,CODMAT,CODOPE " & vbCrLf &
                  "                              FROM Libri" & vbCrLf &
                  "                                UNION ALL " & vbCrLf &
                  "                              SELECT Libri.CODED,Tbl_ISBN_DIGITALI.ISBN_DIGITALE,Libri.CODMAT,'D' " & vbCrLf &
                  "                                FROM Tbl_ISBN_DIGITALI " & vbCrLf &
                  "                          INNER JOIN (SELECT CODED,CodISBN,CODMAT,CODOPE " & vbCrLf &
                  "                                     FROM Libri)  Libri ON Libri.CodISBN=Tbl_ISBN_DIGITALI.CODICE" & vbCrLf &
                  "                            )libri ON ADOZIONI.CODISBN=LIBRI.CODISBN                      " & vbCrLf &
                  "                 INNER JOIN EDITORI ON LIBRI.CODED=EDITORI.CODED                         " & vbCrLf &
                  "                 LEFT JOIN MATERIE ON LIBRI.CODMAT= MATERIE.COD                          " & vbCrLf &
                  "                 INNER JOIN Province on scuole.IdProvincia=Province.IDProvincia " & vbCrLf &
                  "                 INNER JOIN comuni on scuole.IDComune=comuni.IDComune " & vbCrLf
            ' The ZonaAgenti join and the IdSubAgente condition below share the same test and must
            ' stay paired, because the condition names ZonaAgenti.
            If idSubAgente > 0 Then
                SQL &= " INNER JOIN ZonaAgenti ON SCUOLE.CODSCUOLA =ZonaAgenti.CodMeccanografico " & vbCrLf
            End If
            ' Although MATERIE is LEFT JOINed, requiring a non-empty SIGLA drops adoptions without
            ' a matching subject, so every row has a subject code.
            SQL &= " WHERE SCUOLE.TipoIstituto IN ('1M','MM')                                               " & vbCrLf &
                   " and len(ISNULL(MATERIE.SIGLA,''))>0"
            ' The list arguments are inserted verbatim into IN (...): ids as "1,5", school codes
            ' already quoted as "'X1','X2'". Blank means no filter. iCodScuolaIn is trimmed and so
            ' must not be Nothing, while the id lists may be.
            SQL += IIf(iCodScuolaIn.Trim.Length > 0, " And ADOZIONI.codscuola in (" & iCodScuolaIn & ")", "")
            SQL += If(String.IsNullOrWhiteSpace(idProvinciain), "", " And Scuole.IdProvincia in (" & idProvinciain & ")")
            SQL += If(String.IsNullOrWhiteSpace(idComunein), "", " And Scuole.idComune in (" & idComunein & ")")

            If idSubAgente > 0 Then
                SQL &= " AND  ZonaAgenti.IdSubAgente=" & idSubAgente & vbCrLf
            End If
            SQL &= " Order By SCUOLE.NomeScuola,MATERIE.PRIORITA,ADOZIONI.SEZIONE,ADOZIONI.classe"
            Try
                Return Application.Dbbind.PopolaDATI(SQL, iErr)
            Catch ex As Exception
                iErr = ex.Message.ToString
                Return Nothing
            End Try
        End Function
        ''' <summary>
        ''' Summary variant of GetStampaMAMM with the same school-type and subject rules. It joins
        ''' Libri directly, so digital ISBNs are not included and there is no DIGITALE column. It
        ''' also returns CODSEDE and DESCRI, leaves codope, SEZIONE and PRIORITA without ISNULL, and
        ''' accepts a caller ORDER BY.
        ''' </summary>
        Public Function GetStampaMAMMRIEPILOGO(ByVal iSiglaMaterieIn As String, ByVal idProvinciain As String, ByVal idComunein As String, ByVal idSubAgente As Integer, ByVal iRagioneSociale As String, ByVal iAnnoScolastico As String, ByVal iVersione As String, ByVal iOrderBy As String, ByRef iErr As String) As DataTable
            Dim SQL As String
            SQL = " select SCUOLE.CODSCUOLA,SCUOLE.CODSEDE,SCUOLE.NomeScuola,Province.Provincia,comuni.Comune,            " & vbCrLf &
                  vbTab & "     libri.codisbn, libri.codope,   " & vbCrLf &
                  "        ADOZIONI.CLASSE, ADOZIONI.SEZIONE," & vbCrLf &
                  "        CASE ISNULL(MATERIE.SIGLA,'') " & vbCrLf &
                  "           WHEN 'A' THEN 'MAT' " & vbCrLf &
                  "           WHEN 'ARI' THEN 'MAT' " & vbCrLf &
                  "           WHEN 'GEM' THEN 'GEM' " & vbCrLf &
                  "           ELSE  ISNULL(MATERIE.SIGLA,'') " & vbCrLf &
                  "        END MAT, " & vbCrLf &
                  "        MATERIE.PRIORITA,MATERIE.DESCRI," & vbCrLf &
                  "        CASE " & vbCrLf &
                  "           WHEN MATERIE.DESCRI LIKE 'SPAGNOLO-CORSI' THEN  'S-' + lower( EDITORI.SIGLA) " & vbCrLf &
                  "           WHEN MATERIE.DESCRI LIKE 'TEDESCO-CORSI' THEN 'T-' + lower( EDITORI.SIGLA) " & vbCrLf &
                  "           ELSE lower( EDITORI.SIGLA) " & vbCrLf &
                  "        END SIGLA,'" & iRagioneSociale.Replace("'", "''") & "' as RagioneSociale,'" & iAnnoScolastico.Replace("'", "''") & "' as AnnoScolastico,'" & iVersione.Replace("'", "''") & "' As Versione  " & vbCrLf &
                  " from   Adozioni INNER JOIN SCUOLE ON adozioni.CODSCUOLA=SCUOLE.CODSCUOLA                " & vbCrLf &
                  "                 INNER JOIN libri ON ADOZIONI.CODISBN=LIBRI.CODISBN                      " & vbCrLf &
                  "                 INNER JOIN EDITORI ON LIBRI.CODED=EDITORI.CODED                         " & vbCrLf &
                  "                 LEFT JOIN MATERIE ON LIBRI.CODMAT= MATERIE.COD                          " & vbCrLf &
                  "                 INNER JOIN Province on scuole.IdProvincia=Province.IDProvincia " & vbCrLf &
                  "                 INNER JOIN comuni on scuole.IDComune=comuni.IDComune " & vbCrLf
            If idSubAgente > 0 Then
                SQL &= " INNER JOIN ZonaAgenti ON SCUOLE.CODSCUOLA =ZonaAgenti.CodMeccanografico " & vbCrLf
            End If
            SQL &= " WHERE SCUOLE.TipoIstituto IN ('1M','MM')      " & vbCrLf &
                   " and len(ISNULL(MATERIE.SIGLA,''))>0"
            SQL += IIf(idProvinciain.Trim.Length > 0, " And Scuole.IdProvincia in (" & idProvinciain & ")", "")
            SQL += IIf(idComunein.Trim.Length > 0, " And Scuole.idComune in (" & idComunein & ")", "")
            ' Filters the raw MATERIE.SIGLA before MAT folding, so the list must name A or ARI
            ' rather than MAT, quotes included, e.g. "'A','ARI'". Here all three lists are
            ' trimmed, so none may be Nothing.
            SQL += IIf(iSiglaMaterieIn.Trim.Length > 0, " And MATERIE.SIGLA in (" & iSiglaMaterieIn & ")", "")
            If idSubAgente > 0 Then
                SQL &= " AND  ZonaAgenti.IdSubAgente=" & idSubAgente & vbCrLf
            End If
            ' An empty or Nothing iOrderBy falls back to ordering by school name, subject
            ' priority, section and class.
            If Not String.IsNullOrEmpty(iOrderBy) Then
                SQL &= " Order By " & iOrderBy
            Else
                SQL &= " Order By SCUOLE.NomeScuola,MATERIE.PRIORITA,ADOZIONI.SEZIONE,ADOZIONI.classe"
            End If
            Try
                Return Application.Dbbind.PopolaDATI(SQL, iErr)

            Catch ex As Exception
                iErr = ex.Message.ToString
                Return Nothing
            End Try
        End Function
        ''' <summary>
        ''' Returns, without running it, the SQL text of the seat list that GetGrigliaSCuole uses as
        ''' derived table PRES: each sediscolastiche row with comune, address and institutional
        ''' email. iErr is never written.
        ''' </summary>
        Private Function GetQueryPresidenze(ByVal idProvincia As Integer, ByVal idComune As Integer, ByVal iOrderBy As String, ByRef iErr As String) As String
            Dim SQL As String = "Select *   FROM (          Select CodSede,NomeSede,comuni.Comune,comuni.IDComune," &
                                "                  SediScolastiche.Indirizzo,SediScolastiche.EmailIstituzionale" &
                                "             from SediScolastiche inner join comuni" &
                                "                On  comuni.IDComune=SediScolastiche.IdComune "
            ' The province test is appended to the INNER JOIN's ON clause, where it filters the
            ' same way a WHERE condition would.
            SQL += IIf(idProvincia > 0, " And SediScolastiche.IdProvincia=" & idProvincia, "")
            SQL &= ") PRESIDENZE WHERE 1=1"
            SQL += IIf(idComune > 0, " And PRESIDENZE.idcomune=" & idComune, "")
            ' Must stay empty when the text is embedded as a derived table, since SQL Server
            ' rejects ORDER BY there without TOP.
            If iOrderBy.Trim.Length > 0 Then
                SQL = SQL & " Order By " & iOrderBy
            End If
            Return SQL
        End Function

    End Class
End Namespace
