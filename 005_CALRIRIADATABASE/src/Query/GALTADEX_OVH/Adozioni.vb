Imports CALRIRIA.DATABASE.Mapping
Imports System
Imports System.Data
Imports System.Linq

Namespace Query.GALTADEX_OVH
'''<summary>
'''TABELLA DEGLI STORICI DELLE ADOZIONI
'''</summary>
Public Class Adozioni 

    ''' <summary>
    ''' Returns row-level adoption statistics. The agency, province and editor filters are each
    ''' optional, and an empty value means no restriction.
    ''' </summary>
    Function GetDettaglioStatisticheAdozionali(ByVal iidAgenzia As Integer, ByVal WhereIdProvincia As String, Byval WhereCodEd As String, ByVal iIdAnnoSociale As Integer, ByVal iFlagTest As Boolean, ByRef iErr As String) As DataTable
        Dim sSQL As String
        sSQL = "SELECT " &
        " CodIsbn , idprovincia , coded , codscuola," &
        "          euro, Alunni , idagenzia , scuolesu , scuoleMM , ScuoleEE " &
        "  FROM GALTADEX_CNF_STATISTICHE_ADOZIONALI " &
        " WHERE 1=1"

        If iidAgenzia > 0 Then
            sSQL += " AND IdAgenzia=" & iidAgenzia
        End If

        ' A value without a comma becomes an equality and a list becomes IN: "12" gives
        ' "idprovincia =12", "12,15" gives "idprovincia in (12,15)". The text is inserted
        ' unquoted, so it must be numeric, and it must not be Nothing because Trim runs before the
        ' Try.
        If WhereIdProvincia.Trim.Length > 0 Then
            If Not WhereIdProvincia.Contains(",") Then
                sSQL += " AND idprovincia =" & WhereIdProvincia
            Else
                sSQL += " AND idprovincia in (" & WhereIdProvincia & ")"
            End If
        End If

        If WhereCodEd.Trim.Length > 0 Then
            If Not WhereCodEd.Contains(",") Then
                sSQL += " AND Coded =" & WhereCodEd
            Else
                sSQL += " AND Coded in (" & WhereCodEd & ")"
            End If
        End If

        Try
            ' The social year and test flag are passed through to PopolaOVH. Any exception becomes
            ' Nothing plus its message in iErr.
            Return Application.Dbbind.PopolaOVH(sSQL, iIdAnnoSociale, iFlagTest, iErr)
        Catch ex As Exception
            iErr = ex.Message.ToString
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Builds two queries in step. sSQL counts adoptions and sums Alunni*euro for the requested
    ''' editors. sSQLCommenti applies the same filters to every other editor, labelled 'ALTRI'. The
    ''' second query is only executed, joined by UNION, when iFiltroAgenzia is given. Comma lists of
    ''' editor or zone codes are loaded into temporary SWP tables that are joined and then dropped.
    ''' </summary>
    Function GetStatisticheAdozionali_NEW(ByVal iFiltroAggiuntivo As String, ByVal idProvinceSel As Integer(), Byval WhereCodEd As String, ByVal iIdAnnoSociale As Integer, ByVal iDataProtocollo As String, ByVal iWhereCodiceXZonario As String, ByVal iFlagTest As Boolean, ByVal iFiltroTipoScuola As String, ByVal iFiltroAgenzia As String, ByRef iErr As String) As DataTable
        Dim sSQL As String
        Dim sSubQuerySWP As String = ""
        Dim sSubQueryZona As String = ""
        sSQL = "SELECT " &
            " count(codisbn) conta, isnull( sum((Alunni*euro)),0) SommaValore,GALTADEX_CNF_STATISTICHE_ADOZIONALI.AliquotaIva  " & vbCrLf
        ' sSQLCommenti starts from the same SELECT head, so both queries keep matching column
        ' lists for the UNION.
        Dim sSQLCommenti As String = sSQL
        If WhereCodEd.Trim.Length > 0 Then
            If String.IsNullOrEmpty(iFiltroAgenzia) Then
                ' The CASE replaces a RAGGEDI of 0 with the editor's own Coded. For example, Coded
                ' 120 with RAGGEDI 0 yields 120, while RAGGEDI 45 yields 45.
                sSQL += " , GALTADEX_CNF_STATISTICHE_ADOZIONALI.Coded, " & vbCrLf &
                        "  case ISNULL(Editori.RAGGEDI,GALTADEX_CNF_STATISTICHE_ADOZIONALI.Coded ) " & vbCrLf &
                        "       when 0 then GALTADEX_CNF_STATISTICHE_ADOZIONALI.Coded " & vbCrLf &
                        "       else  Editori.RAGGEDI " & vbCrLf &
                        "  end  RAGGEDI"
                sSQLCommenti += " , GALTADEX_CNF_STATISTICHE_ADOZIONALI.Coded " & vbCrLf &
                        "  case ISNULL(Editori.RAGGEDI,GALTADEX_CNF_STATISTICHE_ADOZIONALI.Coded ) " & vbCrLf &
                        "       when 0 then GALTADEX_CNF_STATISTICHE_ADOZIONALI.Coded " & vbCrLf &
                        "       else  Editori.RAGGEDI " & vbCrLf &
                        "  end  RAGGEDI"
            Else
                ' With an agency filter, the main rows carry the agency text as Coded and the
                ' complementary rows carry 'ALTRI'. Apostrophes are doubled, so AB'C becomes
                ' 'AB''C'.
                sSQL += " ,'" & iFiltroAgenzia.Replace("'", "''") & "' Coded " & vbCrLf
                sSQLCommenti &= " ,'ALTRI' Coded " & vbCrLf
            End If
            ' A comma-separated editor list is stored one code per row in a temporary table
            ' instead of an IN list. The main query inner-joins it and the complementary query
            ' anti-joins it. Codes are not trimmed before insertion.
            If WhereCodEd.Contains(",") Then
                Dim colEds As String() = WhereCodEd.Split(CChar(","))
                Dim dtCodEd As New DataTable
                dtCodEd.Columns.Add("Codice")
                For i As Integer = 0 To colEds.Length - 1
                    Dim rigaCodEd As DataRow = dtCodEd.NewRow
                    rigaCodEd("Codice") = colEds(i)
                    dtCodEd.Rows.Add(rigaCodEd)
                Next
                sSubQuerySWP = Create_tbl_SWP_Adozioni(dtCodEd, iIdAnnoSociale, iErr)
            End If
        End If
        ' Zone codes are matched against the editor code concatenated with the school code, so
        ' Coded 120 and school XX01 must appear as 120XX01. Apostrophes are stripped so a quoted
        ' list still matches. A single code without a comma creates no table and applies no zone
        ' filter.
        If iWhereCodiceXZonario.Trim.Length > 0 Then
            If iWhereCodiceXZonario.Contains(",") Then
                iWhereCodiceXZonario = iWhereCodiceXZonario.Replace("'", "")
                Dim colCodZona As String() = iWhereCodiceXZonario.Split(CChar(","))
                Dim dtCodZona As New DataTable
                dtCodZona.Columns.Add("Codice")
                For i As Integer = 0 To colCodZona.Length - 1
                    Dim rigaCodZona As DataRow = dtCodZona.NewRow
                    rigaCodZona("Codice") = colCodZona(i)
                    dtCodZona.Rows.Add(rigaCodZona)
                Next
                sSubQueryZona = Create_tbl_SWP_CodiciZonario(dtCodZona, iIdAnnoSociale, iErr)
            End If
        End If
        sSQL += " ,scuoleEE, scuoleMM,scuolesu" & vbCrLf
        sSQLCommenti += " ,scuoleEE, scuoleMM,scuolesu" & vbCrLf
        ' The inner join on Editori drops adoption rows whose Coded has no Editori row. It is also
        ' needed for the RAGGEDI expression.
        sSQL += "  FROM GALTADEX_CNF_STATISTICHE_ADOZIONALI " & vbCrLf &
                "    inner join Editori on GALTADEX_CNF_STATISTICHE_ADOZIONALI.coded=Editori.CODED" & vbCrLf
        sSQLCommenti += "  FROM GALTADEX_CNF_STATISTICHE_ADOZIONALI " & vbCrLf &
                "    inner join Editori on GALTADEX_CNF_STATISTICHE_ADOZIONALI.coded=Editori.CODED" & vbCrLf
        ' Protocollo is joined only when a date filter is given. The matching LIKE condition is
        ' added further down under the same test.
        If iDataProtocollo.Trim.Length > 0 Then
            sSQL += " inner join   Protocollo on Protocollo.CodScuola=GALTADEX_CNF_STATISTICHE_ADOZIONALI.codscuola" & vbCrLf
            sSQLCommenti += " inner join   Protocollo on Protocollo.CodScuola=GALTADEX_CNF_STATISTICHE_ADOZIONALI.codscuola" & vbCrLf
        End If
        If String.IsNullOrEmpty(sSubQuerySWP) = False Then
            ' The main query keeps only listed editors through the inner join. The complementary
            ' query uses a left join so that the "Codice is null" condition below keeps only
            ' unlisted editors.
            sSQL += " inner join " & sSubQuerySWP & " on GALTADEX_CNF_STATISTICHE_ADOZIONALI.Coded=" & sSubQuerySWP & ".Codice" & vbCrLf
            sSQLCommenti += " left join " & sSubQuerySWP & " on GALTADEX_CNF_STATISTICHE_ADOZIONALI.Coded=" & sSubQuerySWP & ".Codice" & vbCrLf
        End If
        If String.IsNullOrEmpty(sSubQueryZona) = False Then
            sSQL += " inner join " & sSubQueryZona & " on   convert(varchar(10), GALTADEX_CNF_STATISTICHE_ADOZIONALI.CODED) + GALTADEX_CNF_STATISTICHE_ADOZIONALI.CodScuola=" & sSubQueryZona & ".Codice" & vbCrLf
            sSQLCommenti += " inner join " & sSubQueryZona & " on   convert(varchar(10), GALTADEX_CNF_STATISTICHE_ADOZIONALI.CODED) + GALTADEX_CNF_STATISTICHE_ADOZIONALI.CodScuola=" & sSubQueryZona & ".Codice" & vbCrLf
        End If
        sSQL += " WHERE 1=1"
        sSQLCommenti += " WHERE 1=1"
        If String.IsNullOrEmpty(sSubQuerySWP) = False Then
            sSQLCommenti += " AND " & sSubQuerySWP & ".Codice is null" & vbCrLf
        End If
        ' iFiltroAggiuntivo and iFiltroTipoScuola are complete SQL predicates appended after AND.
        ' They must not be Nothing, because Trim runs outside the Try.
        If iFiltroAggiuntivo.Trim.Length > 0 Then
            sSQL += " AND " & iFiltroAggiuntivo & vbCrLf
            sSQLCommenti += " AND " & iFiltroAggiuntivo & vbCrLf
        End If

        If iFiltroTipoScuola.Trim.Length > 0 Then
            sSQL += " AND " & iFiltroTipoScuola & vbCrLf
            sSQLCommenti += " AND " & iFiltroTipoScuola & vbCrLf
        End If
        ' Several provinces are joined with a trailing comma that is then cut: {3,7,9} gives
        ' "3,7,9," and then "in (3,7,9)".
        If idProvinceSel IsNot Nothing AndAlso idProvinceSel.Length > 0 Then
            Select Case idProvinceSel.Length
                Case Is = 1
                    sSQL += " AND idprovincia =" & idProvinceSel(0) & vbCrLf
                    sSQLCommenti += " AND idprovincia =" & idProvinceSel(0) & vbCrLf
                Case Else
                    Dim sProvince As String = ""
                    For i As Integer = 0 To idProvinceSel.Length - 1
                        sProvince += idProvinceSel(i) & ","
                    Next
                    sProvince = sProvince.Trim.Substring(0, sProvince.Trim.Length - 1)
                    sSQL += " AND idprovincia in (" & sProvince & ")" & vbCrLf
                    sSQLCommenti += " AND idprovincia in (" & sProvince & ")" & vbCrLf
            End Select
        End If
        If iDataProtocollo.Trim.Length > 0 Then
            ' A prefix match: a value P selects every DataProtocollo whose text starts with P,
            ' with apostrophes in P doubled.
            sSQL += "  And Protocollo.DataProtocollo LIKE '" & iDataProtocollo.Replace("'", "''") & "%'" & vbCrLf
            sSQLCommenti += "  And Protocollo.DataProtocollo LIKE '" & iDataProtocollo.Replace("'", "''") & "%'" & vbCrLf
        End If
        If WhereCodEd.Trim.Length > 0 Then
            ' A single editor code becomes "= X" in the main query and "<> X" in the complementary
            ' one. Lists were already handled by the SWP join.
            If Not WhereCodEd.Contains(",") Then
                sSQL += " AND GALTADEX_CNF_STATISTICHE_ADOZIONALI.Coded =" & WhereCodEd & vbCrLf
                sSQLCommenti += " AND GALTADEX_CNF_STATISTICHE_ADOZIONALI.Coded <>" & WhereCodEd & vbCrLf
            End If
            ' The RAGGEDI CASE must be repeated in GROUP BY because it appears in the select list.
            ' The result is one row per editor, grouping, school-type counts and VAT rate.
            sSQL += " Group by GALTADEX_CNF_STATISTICHE_ADOZIONALI.Coded, " & vbCrLf &
                    "          case ISNULL(Editori.RAGGEDI,GALTADEX_CNF_STATISTICHE_ADOZIONALI.Coded ) " & vbCrLf &
                    "               when 0 then GALTADEX_CNF_STATISTICHE_ADOZIONALI.Coded" & vbCrLf &
                    "               else  Editori.RAGGEDI" & vbCrLf &
                    "           end," & vbCrLf &
                    "           scuoleEE, scuoleMM,scuolesu,GALTADEX_CNF_STATISTICHE_ADOZIONALI.AliquotaIva " & vbCrLf
            sSQLCommenti += " Group by GALTADEX_CNF_STATISTICHE_ADOZIONALI.Coded, " & vbCrLf &
                    "          case ISNULL(Editori.RAGGEDI,GALTADEX_CNF_STATISTICHE_ADOZIONALI.Coded ) " & vbCrLf &
                    "               when 0 then GALTADEX_CNF_STATISTICHE_ADOZIONALI.Coded" & vbCrLf &
                    "               else  Editori.RAGGEDI" & vbCrLf &
                    "           end," & vbCrLf &
                    "           scuoleEE, scuoleMM,scuolesu,GALTADEX_CNF_STATISTICHE_ADOZIONALI.AliquotaIva " & vbCrLf
        Else
            ' Without an editor filter, there is one row per combination of scuoleEE, scuoleMM,
            ' scuolesu and AliquotaIva.
            sSQL += " Group by scuoleEE, scuoleMM,scuolesu,GALTADEX_CNF_STATISTICHE_ADOZIONALI.AliquotaIva " & vbCrLf
            sSQLCommenti += " Group by scuoleEE, scuoleMM,scuolesu,GALTADEX_CNF_STATISTICHE_ADOZIONALI.AliquotaIva " & vbCrLf
        End If
        ' UNION, rather than UNION ALL, also removes identical rows between the agency rows and
        ' the 'ALTRI' rows.
        If String.IsNullOrEmpty(iFiltroAgenzia) = False Then
            sSQL &= " UNION " & vbCrLf &
                sSQLCommenti
        End If
        Try
            Dim dt As DataTable = Application.Dbbind.PopolaOVH(sSQL, iIdAnnoSociale, iFlagTest, iErr)
            ' The temporary tables are dropped only after PopolaOVH returns. If it throws, the
            ' drops are skipped and the tables remain.
            If String.IsNullOrEmpty(sSubQuerySWP) = False Then
                Application.Dbbind.DropTable_SWP_OVH(sSubQuerySWP, iIdAnnoSociale, iErr)
            End If
            If String.IsNullOrEmpty(sSubQueryZona) = False Then
                Application.Dbbind.DropTable_SWP_OVH(sSubQueryZona, iIdAnnoSociale, iErr)
            End If
            Return dt
        Catch ex As Exception
            iErr = ex.Message.ToString
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' A single-query form of GetStatisticheAdozionali_NEW. It has no Editori join, no RAGGEDI
    ''' grouping, no VAT column and no complementary query. It uses the same temporary-table
    ''' handling for editor and zone lists.
    ''' </summary>
    Function GetStatisticheAdozionali(ByVal iFiltroAggiuntivo As String, ByVal idProvinceSel As Integer(), Byval WhereCodEd As String, ByVal iIdAnnoSociale As Integer, ByVal iDataProtocollo As String, ByVal iWhereCodiceXZonario As String, ByVal iFlagTest As Boolean, ByVal iFiltroTipoScuola As String, ByRef iErr As String) As DataTable
        Dim sSQL As String
        Dim sSubQuerySWP As String = ""
        Dim sSubQueryZona As String = ""
        sSQL = "SELECT " &
            " count(codisbn) conta, isnull( sum((Alunni*euro)),0) SommaValore  " & vbCrLf
        If WhereCodEd.Trim.Length > 0 Then
            sSQL += " , Coded " & vbCrLf
            If WhereCodEd.Contains(",") Then
                Dim colEds As String() = WhereCodEd.Split(CChar(","))
                Dim dtCodEd As New DataTable
                dtCodEd.Columns.Add("Codice")
                For i As Integer = 0 To colEds.Length - 1
                    Dim rigaCodEd As DataRow = dtCodEd.NewRow
                    rigaCodEd("Codice") = colEds(i)
                    dtCodEd.Rows.Add(rigaCodEd)
                Next
                sSubQuerySWP = Create_tbl_SWP_Adozioni(dtCodEd, iIdAnnoSociale, iErr)
            End If
        End If
        If iWhereCodiceXZonario.Trim.Length > 0 Then
            If iWhereCodiceXZonario.Contains(",") Then
                iWhereCodiceXZonario = iWhereCodiceXZonario.Replace("'", "")
                Dim colCodZona As String() = iWhereCodiceXZonario.Split(CChar(","))
                Dim dtCodZona As New DataTable
                dtCodZona.Columns.Add("Codice")
                For i As Integer = 0 To colCodZona.Length - 1
                    Dim rigaCodZona As DataRow = dtCodZona.NewRow
                    rigaCodZona("Codice") = colCodZona(i)
                    dtCodZona.Rows.Add(rigaCodZona)
                Next
                sSubQueryZona = Create_tbl_SWP_CodiciZonario(dtCodZona, iIdAnnoSociale, iErr)
            End If
        End If

        sSQL += " ,scuoleEE, scuoleMM,scuolesu" & vbCrLf
        sSQL += "  FROM GALTADEX_CNF_STATISTICHE_ADOZIONALI " & vbCrLf
        If iDataProtocollo.Trim.Length > 0 Then
            sSQL += " inner join   Protocollo on Protocollo.CodScuola=GALTADEX_CNF_STATISTICHE_ADOZIONALI.codscuola" & vbCrLf
        End If
        If String.IsNullOrEmpty(sSubQuerySWP) = False Then
            sSQL += " inner join " & sSubQuerySWP & " on GALTADEX_CNF_STATISTICHE_ADOZIONALI.Coded=" & sSubQuerySWP & ".Codice" & vbCrLf
        End If
        If String.IsNullOrEmpty(sSubQueryZona) = False Then
            ' The zone key is the editor code concatenated with the school code, as in the _NEW
            ' variant.
            sSQL += " inner join " & sSubQueryZona & " on   convert(varchar(10), CODED) + GALTADEX_CNF_STATISTICHE_ADOZIONALI.CodScuola=" & sSubQueryZona & ".Codice" & vbCrLf
        End If
        sSQL += " WHERE 1=1"
        If iFiltroAggiuntivo.Trim.Length > 0 Then
            sSQL += " AND " & iFiltroAggiuntivo & vbCrLf
        End If

        If iFiltroTipoScuola.Trim.Length > 0 Then
            sSQL += " AND " & iFiltroTipoScuola & vbCrLf
        End If
        If idProvinceSel IsNot Nothing AndAlso idProvinceSel.Length > 0 Then
            Select Case idProvinceSel.Length
                Case Is = 1
                    sSQL += " AND idprovincia =" & idProvinceSel(0) & vbCrLf
                Case Else
                    Dim sProvince As String = ""
                    For i As Integer = 0 To idProvinceSel.Length - 1
                        sProvince += idProvinceSel(i) & ","
                    Next
                    sProvince = sProvince.Trim.Substring(0, sProvince.Trim.Length - 1)
                    sSQL += " AND idprovincia in (" & sProvince & ")" & vbCrLf
            End Select
        End If
        If iDataProtocollo.Trim.Length > 0 Then
            sSQL += "  And Protocollo.DataProtocollo LIKE '" & iDataProtocollo.Replace("'", "''") & "%'" & vbCrLf
        End If
        If WhereCodEd.Trim.Length > 0 Then
            If Not WhereCodEd.Contains(",") Then
                sSQL += " AND Coded =" & WhereCodEd & vbCrLf
            End If
            ' Coded is grouped, and appears in the output, only when an editor filter was given.
            ' Otherwise totals span all editors.
            sSQL += " Group by Coded,scuoleEE, scuoleMM,scuolesu " & vbCrLf
        Else
            sSQL += " Group by scuoleEE, scuoleMM,scuolesu " & vbCrLf
        End If
        Try
            Dim dt As DataTable = Application.Dbbind.PopolaOVH(sSQL, iIdAnnoSociale, iFlagTest, iErr)
            If String.IsNullOrEmpty(sSubQuerySWP) = False Then
                Application.Dbbind.DropTable_SWP_OVH(sSubQuerySWP, iIdAnnoSociale, iErr)
            End If
            If String.IsNullOrEmpty(sSubQueryZona) = False Then
                Application.Dbbind.DropTable_SWP_OVH(sSubQueryZona, iIdAnnoSociale, iErr)
            End If
            Return dt
        Catch ex As Exception
            iErr = ex.Message.ToString
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Returns SQL text without executing it: per-ISBN adoption count (conta) and value under the
    ''' same filters. Its CodIsbn and conta columns fit the derived tables joined by
    ''' Libri.GetLibriAgenziaStatisticheMAndati.
    ''' </summary>
    Function GetStatisticheAdozionaliSubQuery(ByVal iFiltroAggiuntivo As String, ByVal idProvinceSel As Integer(), ByVal WhereCodEd As String, ByVal iIdAnnoSociale As Integer, ByVal iDataProtocollo As String, ByVal iWhereCodiceXZonario As String, ByVal iFlagTest As Boolean, ByVal iFiltroTipoScuola As String, ByRef iErr As String) As String
        Dim sSQL As String
        sSQL = "SELECT " &
            " count(codisbn) conta, isnull( sum((Alunni*euro)),0) SommaValore  " & vbCrLf
        sSQL += " ,CodIsbn" & vbCrLf

        sSQL += "  FROM GALTADEX_CNF_STATISTICHE_ADOZIONALI " & vbCrLf
        If iDataProtocollo.Trim.Length > 0 Then
            sSQL += " inner join   Protocollo on Protocollo.CodScuola=GALTADEX_CNF_STATISTICHE_ADOZIONALI.codscuola" & vbCrLf
        End If
        sSQL += " WHERE 1=1"
        If iFiltroAggiuntivo.Trim.Length > 0 Then
            sSQL += " AND " & iFiltroAggiuntivo & vbCrLf
        End If

        If iFiltroTipoScuola.Trim.Length > 0 Then
            sSQL += " AND " & iFiltroTipoScuola & vbCrLf
        End If
        If idProvinceSel IsNot Nothing AndAlso idProvinceSel.Length > 0 Then
            Select Case idProvinceSel.Length
                Case Is = 1
                    sSQL += " AND idprovincia =" & idProvinceSel(0) & vbCrLf
                Case Else
                    Dim sProvince As String = ""
                    For i As Integer = 0 To idProvinceSel.Length - 1
                        sProvince += idProvinceSel(i) & ","
                    Next
                    sProvince = sProvince.Trim.Substring(0, sProvince.Trim.Length - 1)
                    sSQL += " AND idprovincia in (" & sProvince & ")" & vbCrLf
            End Select
        End If
        If iDataProtocollo.Trim.Length > 0 Then
            sSQL += "  And Protocollo.DataProtocollo LIKE '" & iDataProtocollo.Replace("'", "''") & "%'" & vbCrLf
        End If
        ' Here an editor list goes straight into IN instead of a temporary table, because the text
        ' is returned for embedding and nothing could drop a table afterwards.
        If WhereCodEd.Trim.Length > 0 Then
            If Not WhereCodEd.Contains(",") Then
                sSQL += " AND Coded =" & WhereCodEd & vbCrLf
            Else
                sSQL += " AND Coded in (" & WhereCodEd & ")" & vbCrLf
            End If
            sSQL += " Group by Coded,CodIsbn " & vbCrLf
        Else
            sSQL += " Group by CodIsbn " & vbCrLf
        End If
        Return sSQL
    End Function

    ''' <summary>
    ''' Creates a one-column temporary table and bulk-loads the Codice rows of Dtinsert into it. It
    ''' returns the table name, which the caller joins on and later drops. The name combines a
    ''' timestamp with a GUID, so concurrent calls get distinct tables.
    ''' </summary>
    Function Create_tbl_SWP_Adozioni(ByVal Dtinsert As DataTable, ByVal iAnno As Integer, ByRef iErr As String) As String
        Dim cmd As New Application.EseguiComando
        iErr = ""
        Dim sTabellaSWP_CodEd As String = "SWP_ADOZIONI_" & Now.ToString("ddMMyyyy") & Now.ToString("HHmmss") & "_" & Guid.NewGuid().ToString("N")
        Dim sSql As String = "Create table " & sTabellaSWP_CodEd & " (codice Varchar(100))"
        cmd.EseguiScript_OVH(sSql, iAnno, False, iErr)
        ' iErr is cleared after CREATE, so a creation error is not reported. Only errors from the
        ' bulk insert are left in iErr.
        iErr = ""
        Application.Dbbind.InsertMassivoOVH(Dtinsert, sTabellaSWP_CodEd, iAnno, False, iErr)
        Return sTabellaSWP_CodEd
    End Function

    ''' <summary>
    ''' Same steps as Create_tbl_SWP_Adozioni, with a different name prefix for the zone-code table.
    ''' </summary>
    Function Create_tbl_SWP_CodiciZonario(ByVal Dtinsert As DataTable, ByVal iAnno As Integer, ByRef iErr As String) As String
        Dim cmd As New Application.EseguiComando
        iErr = ""
        Dim sTabellaSWP_CodEd As String = "SWP_CODICIZONARIO_" & Now.ToString("ddMMyyyy") & Now.ToString("HHmmss") & "_" & Guid.NewGuid().ToString("N")
        Dim sSql As String = "Create table " & sTabellaSWP_CodEd & " (codice Varchar(100))"
        cmd.EseguiScript_OVH(sSql, iAnno, False, iErr)
        iErr = ""
        Application.Dbbind.InsertMassivoOVH(Dtinsert, sTabellaSWP_CodEd, iAnno, False, iErr)
        Return sTabellaSWP_CodEd
    End Function

    ''' <summary>
    ''' Lists an agency's members with card number, "Cognome nome" and qualification, sorted by
    ''' surname. The inner joins drop members without a matching SocioAlnerel or qualifiche row.
    ''' </summary>
    Function GetSoci(ByVal iidAgenzia As Integer, ByVal iIdAnnoSociale As Integer, ByVal iFlagTest As Boolean, ByRef iErr As String) As DataTable
        Dim sSQL As String
        sSQL = " SELECT " &
            "numTessera,Cognome + ' ' + nome Socio,  qualifiche.descQualifica   " &
            " FROM socioagenzie        " &
            " inner join SocioAlnerel on socioagenzie.idsocio=SocioAlnerel.idsocio       " &
            " inner join qualifiche on socioagenzie.idqualifica=qualifiche.IdQualifica  " &
            "WHERE socioagenzie.idagenzia=" & iidAgenzia & "  ORDER  BY COGNOME"
        Try
            Return Application.Dbbind.PopolaOVH(sSQL, iIdAnnoSociale, iFlagTest, iErr)
        Catch ex As Exception
            iErr = ex.Message.ToString
            Return Nothing
        End Try
    End Function

End Class
End Namespace
