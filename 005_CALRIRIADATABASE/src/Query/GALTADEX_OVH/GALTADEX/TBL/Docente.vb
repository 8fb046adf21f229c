Imports System.Globalization
Imports System.Data.SqlClient
Imports CALRIRIA.DATABASE.Query.Application

Namespace Query.GALTADEX_OVH.GALTADEX.TBL
''' <summary>
''' Builds SQL text for the GALTADEX_TBL_DOCENTE table, either from a TBL_DOCENTE mapping object or
''' from fragments the caller supplies, and runs it against a database chosen by a year value and a
''' test flag. Reads go through Dbbind.PopolaOVH, which hands back a DataTable. Writes and deletes
''' get a connection string from Dbbind.GetStringaConnessioneOVH, open their own SqlConnection, run
''' one non-query command and close it. Failures caught inside a method's Try block are reported
''' through the ByRef error string: reads then return Nothing and writes return False. No state is
''' kept between calls, so the methods can be called in any order.
''' </summary>
Public Class Docente

    ''' <summary>
    ''' Each filter is optional. With blank Codice and Denominazione the query is just "WHERE 1=1",
    ''' which returns every row. The 1=1 lets each filter be appended with AND without checking
    ''' whether it is the first. Quotes are doubled, so D'ANGELO is sent as 'D''ANGELO'.
    ''' </summary>
    Public Function GetRecord(iClasse As CALRIRIA.DATABASE.Mapping.OVH.GALTADEX.TBL.TBL_DOCENTE, iAnnoSociale As Integer, iFlagTest As Boolean, ByRef iErr As String) As DataTable

        Dim _StrSql As String = ""


        _StrSql = "SELECT  [Codice],[Titolo],[Nome],[Cognome],[Denominazione],[Sesso],[DataNascita]," +
        "          [ComuneNascita],[ProvNascita],[CodFis],[CodiceGruppoMaterie],[Materia]," +
        "         [CodScuole_Scuole],[CodSede_Scuole],[Presidenza],[Indirizzo],[Comune],[Prov]," +
        "        Cap,[Telefono1],[TipoTelefono1],[Telefono2]," +
        "        [TipoTelefono2],[Email],[GiornoLibero],Note,ISNote,xAlnerel,IdUtente,Utente,DataIns,DataMod " +
        " FROM GALTADEX_TBL_DOCENTE " +
        " WHERE 1=1"

        ' IIf is an ordinary function, so both branches are evaluated. The Trim and Replace calls
        ' therefore run even when the filter is left out.
        _StrSql += IIf(iClasse.Codice.Trim.Length > 0, " And Codice='" + iClasse.Codice.Trim.Replace("'", "''") + "'", "")
        _StrSql += IIf(iClasse.Denominazione.Trim.Length > 0, " AND Denominazione='" + iClasse.Denominazione.Trim.Replace("'", "''") + "'", "")

        Try
            ' iErr is passed on ByRef, so PopolaOVH may set it. An exception caught here
            ' overwrites it with only the exception message.
            Return Dbbind.PopolaOVH(_StrSql, iAnnoSociale, iFlagTest, iErr)
        Catch ex As Exception
            iErr = ex.Message.ToString
            Return Nothing
        End Try

    End Function

    ''' <summary>
    ''' IdProv_IN is pasted verbatim into the IN list, so the caller must pass SQL-ready text such
    ''' as "1,2". The INNER JOIN on codice fiscale keeps only teachers that have a DocenteMappa row,
    ''' and DISTINCT folds together map rows that produce identical columns. The province and
    ''' xanarpe tests sit in the LEFT JOIN's ON clause, so a teacher whose site is outside those
    ''' provinces still appears, with no SediScolastiche match. The outer WHERE then keeps only
    ''' xanarpe=1 rows with a CodFis that is neither NULL nor blank (LEN ignores trailing spaces).
    ''' </summary>
    Public Function GetRecordImportbyIdProv_IN(IdProv_IN As String, iAnnoSociale As Integer, iFlagTest As Boolean, ByRef iErr As String) As DataTable

        'PRENDE ALCUNE COLONNE DA GALTADEX_TBL_DOCENTE E ALTRE DA GALTADEX_Tbl_DocenteMappa

        Dim _StrSql As String = $"SELECT * FROM (
SELECT DISTINCT  [Codice],[Titolo],[Nome],[Cognome],[Denominazione],[Sesso],[DataNascita], 
	    [ComuneNascita],[ProvNascita],[CodFis], 
        GALTADEX_TBL_DOCENTE.[CodiceGruppoMaterie],GALTADEX_TBL_DOCENTE.[Materia], 
        GALTADEX_TBL_DOCENTE.[CodScuole_Scuole],GALTADEX_TBL_DOCENTE.[CodSede_Scuole],GALTADEX_TBL_DOCENTE.[Presidenza],
        GALTADEX_TBL_DOCENTE.[Indirizzo],[Comune],[Prov],        
        GALTADEX_TBL_DOCENTE.Cap,[Telefono1],[TipoTelefono1],GALTADEX_TBL_DOCENTE.[Telefono2],
        [TipoTelefono2],GALTADEX_TBL_DOCENTE.[Email],    
        [GiornoLibero],Note,ISNote,
        case isnull(SediScolastiche.XAlnerel,'N') 
         when 'S' then 1 
         when 's' then 1 
         else 0 
        end xAlnerel,
        GALTADEX_TBL_DOCENTE.IdUtente,GALTADEX_TBL_DOCENTE.Utente,
        GALTADEX_TBL_DOCENTE.DataIns,GALTADEX_TBL_DOCENTE.DataMod,GALTADEX_TBL_DOCENTE.xanarpe  
   FROM GALTADEX_TBL_DOCENTE INNER JOIN GALTADEX_Tbl_DocenteMappa 
     ON GALTADEX_TBL_DOCENTE.CodFis=GALTADEX_Tbl_DocenteMappa.codfis_docenti
                          LEFT JOIN SediScolastiche 
     ON GALTADEX_Tbl_DocenteMappa.CodSede_Scuole =SediScolastiche.CodSede 
    AND SediScolastiche.IdProvincia in ( {IdProv_IN}) 
    AND GALTADEX_TBL_DOCENTE.xanarpe=1) A
   WHERE A.XANARPE=1
    and LEN(a.CodFis)>0"

        ' Here xAlnerel comes from the school site rather than from the teacher row: 'S' or 's'
        ' gives 1, while anything else, including no matching site, gives 0. Unlike GetRecord, the
        ' result also carries xanarpe.
        Try
            Return Dbbind.PopolaOVH(_StrSql, iAnnoSociale, iFlagTest, iErr)
        Catch ex As Exception
            iErr = ex.Message.ToString
            Return Nothing
        End Try

    End Function

    ''' <summary>
    ''' Every fragment is concatenated exactly as given, and WHERE is always emitted. iWhere must
    ''' therefore hold a condition: pass "1=1" for all rows. An empty iWhere produces an invalid
    ''' statement whose error comes back through err.
    ''' </summary>
    Public Function GetParametrico(iCampi As String, iWhere As String, iGroupBy As String, iOrderBy As String, iAnnoSociale As Integer, iFlagTest As Boolean, ByRef err As String) As DataTable

        'iCampi="MAX(id) as idmax"
        'iWhere="codicemaester=1 and classe='3' "
        'GroupBy="campo1,campo2"
        'OrderBy="campoorder asc"


        Dim _StrSql As String = " SELECT " + iCampi + " FROM  GALTADEX_TBL_DOCENTE WHERE " + iWhere

        ' A GROUP BY containing only whitespace counts as blank and is left out.
        If iGroupBy.Trim.Length > 0 Then
            _StrSql += " Group By " + iGroupBy
        End If

        ' Likewise, ORDER BY is appended after any GROUP BY, so the clause order stays valid.
        If iOrderBy.Trim.Length > 0 Then
            _StrSql += " Order By " + iOrderBy
        End If

        Try
            Return Dbbind.PopolaOVH(_StrSql, iAnnoSociale, iFlagTest, err)
        Catch ex As Exception
            err = ex.Message.ToString
            Return Nothing
        End Try


    End Function

    ''' <summary>
    ''' Matches rows on the trimmed Codice and never changes Codice, xAlnerel or DataIns. Most text
    ''' fields are uppercased and trimmed. Titolo, CodFis, CodiceGruppoMaterie, Telefono1 and
    ''' Telefono2 keep their case and spacing. DataMod comes from the server clock through
    ''' getdate().
    ''' </summary>
    Public Function _UpdateRowById(iClasse As CALRIRIA.DATABASE.Mapping.OVH.GALTADEX.TBL.TBL_DOCENTE, iAnnoSociale As Integer, iFlagTest As Boolean, ByRef iErr As String) As Boolean


        Dim _StrSql As String = " Update GALTADEX_TBL_DOCENTE " &
        "   set Titolo        ='" & Replace(iClasse.Titolo, "'", "''") & "'" &
        "      ,nome          ='" & iClasse.Nome.ToUpper.Trim.Replace("'", "''") & "'" &
        "      ,Cognome      ='" & iClasse.Cognome.ToUpper.Trim.Replace("'", "''") & "'" &
        "      ,Denominazione       ='" & iClasse.Denominazione.ToUpper.Trim.Replace("'", "''") & "'" &
        "      ,sesso ='" & iClasse.Sesso.ToUpper.Trim.Replace("'", "''") & "'"

        ' Only years after 1945 are written. For any earlier date, such as an unset Date (year 1),
        ' the stored value is left as it was. The yyyyMMdd form is read by SQL Server regardless
        ' of language settings: 3 March 1970 is sent as '19700303'.
        If iClasse.DataNascita.Year > 1945 Then
            _StrSql += _
            ",DataNascita='" & iClasse.DataNascita.ToString("yyyyMMdd") & "'"
        End If

        ' ISNote becomes 1 or 0, and IdUtente is concatenated unquoted as a number. If no row has
        ' that Codice, nothing changes but the method still returns True.
        _StrSql += _
        "      ,ComuneNascita  ='" & iClasse.ComuneNascita.ToUpper.Trim.Replace("'", "''") & "'" &
        "      ,ProvNascita  ='" & iClasse.ProvNascita.ToUpper.Trim.Replace("'", "''") & "'" &
        "      ,CodFis  ='" & Replace(iClasse.CodFis, "'", "''") & "'" &
        "      ,CodiceGruppoMaterie  ='" & Replace(iClasse.CodiceGruppoMaterie, "'", "''") & "'" &
        "      ,Materia  ='" & iClasse.Materia.ToUpper.Trim.Replace("'", "''") & "'" &
        "      ,CodScuole_Scuole  ='" & iClasse.CodScuole_Scuole.ToUpper.Trim.Replace("'", "''") & "'" &
        "      ,CodSede_Scuole  ='" & iClasse.CodSede_Scuole.ToUpper.Trim.Replace("'", "''") & "'" &
        "      ,Presidenza  ='" & iClasse.Presidenza.ToUpper.Trim.Replace("'", "''") & "'" &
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
        "      ,DataMod=getdate()" &
        " Where Codice ='" & iClasse.Codice.Trim.Replace("'", "''") & "'"


        ' Declared outside the Try so the Catch can still close it.
        Dim myConnessione As New SqlConnection
        Try
            ' iErr goes to GetStringaConnessioneOVH ByRef, and the returned string is used as is.
            Dim _StrConnessione As String = Dbbind.GetStringaConnessioneOVH(iAnnoSociale, iFlagTest, iErr)

            myConnessione.ConnectionString = _StrConnessione
            ' Any failure to open is replaced by a fixed message and the method returns False, so
            ' the original exception text is not kept.
            Try
                ' A newly created connection starts Closed, so Open always runs here.
                If myConnessione.State = ConnectionState.Closed Then
                    myConnessione.Open()
                End If
            Catch
                iErr = "Attenzione !!!" & vbCrLf &
              " Non risulta esserci connessione con il Server" & vbCrLf &
              "Impossibile continuare "
                Return False
            End Try

            Dim _Cmd As SqlCommand = myConnessione.CreateCommand
            _Cmd.CommandText = _StrSql
            _Cmd.Connection = myConnessione
            ' The affected-row count is ignored. True means the statement ran, not that a row
            ' changed.
            _Cmd.ExecuteNonQuery()

            If myConnessione.State <> ConnectionState.Closed Then
                myConnessione.Close()
            End If

            Return True

        Catch ex As Exception
            If myConnessione.State <> ConnectionState.Closed Then myConnessione.Close()
            ' Unlike the read methods, this stores ex.ToString, which carries the exception type
            ' and stack trace as well as the message.
            iErr = ex.ToString
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Codice is uppercased here, while GetRecord, _UpdateRowById and _DeleteRowById match on the
    ''' trimmed value as the caller gives it. Whether mixed-case codes match therefore depends on
    ''' the column collation. xAlnerel is written from the mapping object, and _UpdateRowById never
    ''' touches it afterwards.
    ''' </summary>
    Public Function _InsertNewRow(iClasse As CALRIRIA.DATABASE.Mapping.OVH.GALTADEX.TBL.TBL_DOCENTE, iAnnoSociale As Integer, iFlagTest As Boolean, ByRef iErr As String) As Boolean


        Dim _StrSql As String = " INSERT INTO GALTADEX_TBL_DOCENTE (Codice,[Titolo],[Nome],[Cognome],[Denominazione],[Sesso],[DataNascita]," &
        "          [ComuneNascita],[ProvNascita],[CodFis],[CodiceGruppoMaterie],[Materia]," &
        "         [CodScuole_Scuole],[CodSede_Scuole],[Presidenza],[Indirizzo],[Comune],[Prov]," &
        "        Cap,[Telefono1],[TipoTelefono1],[Telefono2]," &
        "        [TipoTelefono2],[Email],[GiornoLibero],Note,ISNote,xAlnerel,IdUtente,Utente) " &
        " VALUES ('" & iClasse.Codice.ToUpper.Trim.Replace("'", "''") & "','" & Replace(iClasse.Titolo, "'", "''") & "','" & iClasse.Nome.ToUpper.Trim.Replace("'", "''") & "','" & iClasse.Cognome.ToUpper.Trim.Replace("'", "''") & "','" & iClasse.Denominazione.ToUpper.Trim.Replace("'", "''") & "','" & iClasse.Sesso.ToUpper.Trim.Replace("'", "''") & "',"

        ' Unlike the update, a date in 1945 or earlier is stored as NULL rather than left out.
        If iClasse.DataNascita.Year > 1945 Then
            _StrSql += "'" & iClasse.DataNascita.ToString("yyyyMMdd") & "',"
        Else
            _StrSql += "NULL,"
        End If

        ' Values are positional: 30 columns take 30 values in the same order, so a new column
        ' needs its value at the matching position. The case handling differs from the update:
        ' ProvNascita, Prov and Cap keep their case here, while CodiceGruppoMaterie and Telefono2
        ' are uppercased and trimmed.
        _StrSql +=
        "'" & iClasse.ComuneNascita.ToUpper.Trim.Replace("'", "''") & "','" & Replace(iClasse.ProvNascita, "'", "''") & "','" & Replace(iClasse.CodFis, "'", "''") & "','" & iClasse.CodiceGruppoMaterie.ToUpper.Trim.Replace("'", "''") & "','" & iClasse.Materia.ToUpper.Trim.Replace("'", "''") & "'" &
        ",'" & iClasse.CodScuole_Scuole.ToUpper.Trim.Replace("'", "''") & "','" & iClasse.CodSede_Scuole.ToUpper.Trim.Replace("'", "''") & "','" & iClasse.Presidenza.ToUpper.Trim.Replace("'", "''") & "','" & iClasse.Indirizzo.ToUpper.Trim.Replace("'", "''") & "','" & iClasse.Comune.ToUpper.Trim.Replace("'", "''") & "','" & Replace(iClasse.Prov, "'", "''") & "'" &
        ",'" & Replace(iClasse.Cap, "'", "''") & "','" & Replace(iClasse.Telefono1, "'", "''") & "','" & iClasse.TipoTelefono1.ToUpper.Trim.Replace("'", "''") & "','" & iClasse.Telefono2.ToUpper.Trim.Replace("'", "''") & "'" &
        ",'" & iClasse.TipoTelefono2.ToUpper.Trim.Replace("'", "''") & "','" & iClasse.Email.ToUpper.Trim.Replace("'", "''") & "','" & iClasse.GiornoLibero.ToUpper.Trim.Replace("'", "''") & "','" & iClasse.Note.ToUpper.Trim.Replace("'", "''") & "'," & IIf(iClasse.ISNote, 1, 0) & "," & IIf(iClasse.xAlnerel, 1, 0) & "," & iClasse.IdUtente & ",'" & iClasse.Utente.ToUpper.Trim.Replace("'", "''") & "')"


        ' Runs the same open, execute and close sequence as _UpdateRowById, with the same error
        ' text on a failed open.
        Dim myConnessione As New SqlConnection
        Try
            Dim _StrConnessione As String = Dbbind.GetStringaConnessioneOVH(iAnnoSociale, iFlagTest, iErr)

            myConnessione.ConnectionString = _StrConnessione
            Try
                If myConnessione.State = ConnectionState.Closed Then
                    myConnessione.Open()
                End If
            Catch
                iErr = "Attenzione !!!" & vbCrLf &
              " Non risulta esserci connessione con il Server" & vbCrLf &
              "Impossibile continuare "
                Return False
            End Try

            Dim _Cmd As SqlCommand = myConnessione.CreateCommand
            _Cmd.CommandText = _StrSql
            _Cmd.Connection = myConnessione
            ' An error raised by the INSERT is caught below and returned as False with the full
            ' exception text.
            _Cmd.ExecuteNonQuery()

            If myConnessione.State <> ConnectionState.Closed Then
                myConnessione.Close()
            End If

            Return True

        Catch ex As Exception
            If myConnessione.State <> ConnectionState.Closed Then myConnessione.Close()
            iErr = ex.ToString
            Return False
        End Try


    End Function

    Public Function _DeleteRowById(iClasse As CALRIRIA.DATABASE.Mapping.OVH.GALTADEX.TBL.TBL_DOCENTE, iAnnoSociale As Integer, iFlagTest As Boolean, ByRef iErr As String) As Boolean

        ' Removes every row whose codice equals the trimmed Codice of the object. The rest of the
        ' object is not read.
        Dim _StrSql As String = $" Delete From GALTADEX_TBL_DOCENTE  Where codice= '{iClasse.Codice.Trim.Replace("'", "''")}'"

        Dim myConnessione As New SqlConnection
        Try
            Dim _StrConnessione As String = Dbbind.GetStringaConnessioneOVH(iAnnoSociale, iFlagTest, iErr)

            myConnessione.ConnectionString = _StrConnessione
            Try
                If myConnessione.State = ConnectionState.Closed Then
                    myConnessione.Open()
                End If
            Catch
                iErr = "Attenzione !!!" & vbCrLf &
              " Non risulta esserci connessione con il Server" & vbCrLf &
              "Impossibile continuare "
                Return False
            End Try

            Dim _Cmd As SqlCommand = myConnessione.CreateCommand
            _Cmd.CommandText = _StrSql
            _Cmd.Connection = myConnessione
            _Cmd.ExecuteNonQuery()

            If myConnessione.State <> ConnectionState.Closed Then
                myConnessione.Close()
            End If

            ' Also returns True when no row matched.
            Return True

        Catch ex As Exception
            If myConnessione.State <> ConnectionState.Closed Then myConnessione.Close()
            iErr = ex.ToString
            Return False
        End Try

    End Function

    ''' <summary>
    ''' IDIN is pasted verbatim into the IN list, so each code must already be quoted and escaped by
    ''' the caller, as in "'A01','A02'". An empty IDIN gives "in ( )", a syntax error that comes
    ''' back through iErr with False.
    ''' </summary>
    Public Function _DeleteRowByCodice_IN(IDIN As String, iAnnoSociale As Integer, iFlagTest As Boolean, ByRef iErr As String) As Boolean

        Dim _StrSql As String = $" Delete From GALTADEX_TBL_DOCENTE  Where Codice in ( {IDIN})"

        Dim myConnessione As New SqlConnection
        Try
            Dim _StrConnessione As String = Dbbind.GetStringaConnessioneOVH(iAnnoSociale, iFlagTest, iErr)

            myConnessione.ConnectionString = _StrConnessione
            Try
                If myConnessione.State = ConnectionState.Closed Then
                    myConnessione.Open()
                End If
            Catch
                iErr = "Attenzione !!!" & vbCrLf &
              " Non risulta esserci connessione con il Server" & vbCrLf &
              "Impossibile continuare "
                Return False
            End Try

            Dim _Cmd As SqlCommand = myConnessione.CreateCommand
            _Cmd.CommandText = _StrSql
            _Cmd.Connection = myConnessione
            _Cmd.ExecuteNonQuery()

            If myConnessione.State <> ConnectionState.Closed Then
                myConnessione.Close()
            End If

            ' One statement removes all listed codes. Codes with no row are simply skipped.
            Return True

        Catch ex As Exception
            If myConnessione.State <> ConnectionState.Closed Then myConnessione.Close()
            iErr = ex.ToString
            Return False
        End Try

    End Function


    ''' <summary>
    ''' Removes every row whose codfis matches, however many there are, so several Codice entries
    ''' can go at once.
    ''' </summary>
    Public Function _DeleteRowBy_CodiceFiscale(iCodiceFiscale As String, iAnnoSociale As Integer, iFlagTest As Boolean, ByRef iErr As String) As Boolean

        ' Only the argument is trimmed. A stored codfis with leading spaces will not match, while
        ' trailing spaces are ignored by SQL Server string equality.
        Dim _StrSql As String = $" Delete From GALTADEX_TBL_DOCENTE  Where codfis ='{iCodiceFiscale.Trim.Replace("'", "''")}'"

        Dim myConnessione As New SqlConnection
        Try
            Dim _StrConnessione As String = Dbbind.GetStringaConnessioneOVH(iAnnoSociale, iFlagTest, iErr)

            myConnessione.ConnectionString = _StrConnessione
            Try
                If myConnessione.State = ConnectionState.Closed Then
                    myConnessione.Open()
                End If
            Catch
                iErr = "Attenzione !!!" & vbCrLf &
              " Non risulta esserci connessione con il Server" & vbCrLf &
              "Impossibile continuare "
                Return False
            End Try

            Dim _Cmd As SqlCommand = myConnessione.CreateCommand
            _Cmd.CommandText = _StrSql
            _Cmd.Connection = myConnessione
            _Cmd.ExecuteNonQuery()

            If myConnessione.State <> ConnectionState.Closed Then
                myConnessione.Close()
            End If

            ' True here also covers the case where no row had that codice fiscale.
            Return True

        Catch ex As Exception
            If myConnessione.State <> ConnectionState.Closed Then myConnessione.Close()
            iErr = ex.ToString
            Return False
        End Try

    End Function

End Class
End Namespace
