Imports CALRIRIA.DATABASE.Query.Application
Imports System.Data.SqlClient
Imports System.Text.RegularExpressions

Namespace Query.GALTADEX_OVH
''' <summary>
''' Reads school sites from the SediScolastiche table through Dbbind.PopolaOVH and writes edits back
''' through its own SqlConnection. In every method the SQL is built as one concatenated string.
''' </summary>
Public Class SediScolastiche
    ''' <summary>
    ''' Only IdComune and IdProvincia are read from cClasse. The table comes straight from
    ''' PopolaOVH, and iErr is handed to it by reference so that it can report there too.
    ''' </summary>
    Public Function GetSediScolastichetoImport(ByVal cClasse As Mapping.OVH.ServiziEditoriali.SediScolastiche, ByVal iIdAnnoSociale As Integer, ByVal iFlagTest As Boolean, ByRef iErr As String) As DataTable
        ' The select list normalises flags. SeggioElettorale 'S' or 's' becomes 1, and anything
        ' else, including null or empty, becomes 0. xAlnerel does the same, with null read as 'N'
        ' and so as 0. xUsoInterno is always 0, and DataIns and DataMod carry the server's current
        ' time at read, not stored dates.
        Dim Ls As String = "SELECT [CodSede],[NomeSede],[Indirizzo],[Frazione],[Cap],[IdComune]" _
        & "      ,[IdProvincia],[IdRegione],[Telefono],[Telefono2],[Fax]" _
        & "      ,[EmailIstituzionale],[Email],[SeVar],[DataVariazione]" _
        & "      ,[Distretto], isnull(xSocio,'') xSocio,TipoScuola" _
        & "      ,isnull(ScuolaStatale,0) ScuolaStatale,Preside" _
        & "      ,VicePreside,Bibliotecario,isnull(XSezioni,'') xSezioni" _
        & "      ,isnull(XAlunni,'') XAlunni,       case isnull(SeggioElettorale,'')" _
        & "            when '' then 0" _
        & "            when 'S' then 1" _
        & "            when 's' then 1" _
        & "            else 0" _
        & "       end SeggioElettorale" _
        & "      ,SantoPatrono,PartitaIva," _
        & "       case isnull([xAlnerel],'N')" _
        & "           when 'S' then 1" _
        & "           when 's' then 1" _
        & "           else 0" _
        & "      end xAlnerel" _
        & "      ,XDocenti,DescSperimentazione,NoteAStampa,NoteInterne,isnull(SabatoChiuso,0) SabatoChiuso" _
        & "      ,isnull(FoglioScuola,0) FoglioScuola,Sito,OraMattinoInizio,OraMattinoFine" _
        & "      ,OraMattinoIntInizio,OraMattinoIntFine,OraPomeriggioInizio,OraPomeriggioFine" _
        & "      ,OraPomeriggioIntInizio,OraPomeriggioIntFine,codForteSistema,DescTipoIstituto" _
        & "      ,DescCaratteristica,CodIstitutoRif,CodMecc1112,AlunniOrgDiritto,ClassiOrgFatto" _
        & "      ,0 xUsoInterno," _
        & "      getdate() DataIns," _
        & "       getdate() DataMod " _
        & "  FROM [SediScolastiche] WHERE 1=1"
        ' Each filter is added only when its id is above zero, and "WHERE 1=1" lets either one
        ' start with " And". With both ids at zero the whole table is returned.
        Ls += IIf(cClasse.IdComune > 0, " And IdComune=" & cClasse.IdComune, "")
        ' The ids are concatenated without quotes, and both filters can apply together. For
        ' example, IdComune 5 and IdProvincia 0 give "WHERE 1=1 And IdComune=5".
        Ls += IIf(cClasse.IdProvincia > 0, " And idProvincia=" & cClasse.IdProvincia, "")
        Try
            ' The social year and the test flag go to PopolaOVH with the query text. The returned
            ' table is passed back unchanged.
            Return Dbbind.PopolaOVH(Ls, iIdAnnoSociale, iFlagTest, iErr)
        Catch ex As Exception
            ' Any exception from PopolaOVH leaves its message in iErr and returns Nothing instead
            ' of a table.
            iErr = ex.Message.ToString
            Return Nothing
        End Try

    End Function
    ''' <summary>
    ''' IdProv_IN is a comma-separated list of province ids. When iUsaPerAlnerel is True, only rows
    ''' whose xAlnerel reads as 'S' or 's' are kept.
    ''' </summary>
    Public Function GetSediScolastichetoImportbyIdProv_IN(ByVal IdProv_IN As String, ByVal iIdAnnoSociale As Integer, ByVal iUsaPerAlnerel As Boolean, ByVal iFlagTest As Boolean, ByRef iErr As String) As DataTable
        ' The list is pasted straight into the IN clause, so only digits, whitespace and commas
        ' pass and a null list counts as empty. For example "12, 34" passes, while "12;" sets iErr
        ' and returns Nothing.
        If Not Regex.IsMatch(If(IdProv_IN, ""), "^[0-9\s,]*$") Then
            ' On this early exit iErr gets a fixed Italian message, and no query is run.
            iErr = "Elenco province non valido"
            Return Nothing
        End If
        ' The column list and flag normalisation match GetSediScolastichetoImport. The optional
        ' Alnerel filter repeats the same case expression, so a row with 's' passes while one with
        ' null or 'N' evaluates to 0 and is dropped.
        Dim Ls As String = "SELECT [CodSede],[NomeSede],[Indirizzo],[Frazione],[Cap],[IdComune]" _
        & "      ,[IdProvincia],[IdRegione],[Telefono],[Telefono2],[Fax]" _
        & "      ,[EmailIstituzionale],[Email],[SeVar],[DataVariazione]" _
        & "      ,[Distretto], isnull(xSocio,'') xSocio,TipoScuola" _
        & "      ,isnull(ScuolaStatale,0) ScuolaStatale,Preside" _
        & "      ,VicePreside,Bibliotecario,isnull(XSezioni,'') xSezioni" _
        & "      ,isnull(XAlunni,'') XAlunni," _
        & "        case isnull(SeggioElettorale,'')" _
        & "               when '' then 0" _
        & "            when 'S' then 1" _
        & "            when 's' then 1" _
        & "            else 0" _
        & "       end SeggioElettorale" _
        & "      ,SantoPatrono,PartitaIva," _
        & "       case isnull([xAlnerel],'N')" _
        & "           when 'S' then 1" _
        & "           when 's' then 1" _
        & "           else 0" _
        & "      end xAlnerel" _
        & "      ,XDocenti,DescSperimentazione,NoteAStampa,NoteInterne,isnull(SabatoChiuso,0) SabatoChiuso" _
        & "      ,isnull(FoglioScuola,0) FoglioScuola,Sito,OraMattinoInizio,OraMattinoFine" _
        & "      ,OraMattinoIntInizio,OraMattinoIntFine,OraPomeriggioInizio,OraPomeriggioFine" _
        & "      ,OraPomeriggioIntInizio,OraPomeriggioIntFine,codForteSistema,DescTipoIstituto" _
        & "      ,DescCaratteristica,CodIstitutoRif,CodMecc1112,AlunniOrgDiritto,ClassiOrgFatto" _
        & "      ,0 xUsoInterno," _
        & "      getdate() DataIns," _
        & "       getdate() DataMod " _
        & "  FROM [SediScolastiche] WHERE IdProvincia in ( " & IdProv_IN & ")  " _
        & If(iUsaPerAlnerel, " AND (case isnull([xAlnerel],'N')" _
        & "     when 'S' then 1" _
        & "      when 's' then 1" _
        & "      else 0" _
        & "    end)=1 ", "") _
            & " "

        Try
            ' Like the single-filter read, this returns PopolaOVH's table as is. Any exception
            ' leaves only its message in iErr.
            Return Dbbind.PopolaOVH(Ls, iIdAnnoSociale, iFlagTest, iErr)
        Catch ex As Exception
            iErr = ex.Message.ToString
            Return Nothing
        End Try


    End Function
    ''' <summary>
    ''' Writes every editable field of the site matching CodSede. It returns True once the statement
    ''' runs, even when no row matches.
    ''' </summary>
    Public Function _UpdateRow(ByVal iClasse As Mapping.OVH.ServiziEditoriali.SediScolastiche, ByVal iAnnoSociale As Integer, ByVal iFlagTest As Boolean, ByRef iErr As String) As Boolean
        ' The free-text fields have their quotes doubled and are then upper-cased and trimmed. For
        ' example, " via dell'Orto " is sent as 'VIA DELL''ORTO' and stored as VIA DELL'ORTO. The
        ' Ora fields only have their quotes doubled, so their case and spacing stay. NoteAStampa
        ' is trimmed but keeps its case. A Nothing in any field read with .Replace throws here,
        ' before the Try, so that error reaches the caller rather than iErr.
        Dim Ls As String = "UPDATE [SediScolastiche]" _
            & "         SET [Indirizzo] ='" & iClasse.Indirizzo.Replace("'", "''").ToUpper.Trim & "'" _
            & "           ,[Frazione] ='" & iClasse.Frazione.Replace("'", "''").ToUpper.Trim & "'" _
            & "           ,[Cap] ='" & iClasse.Cap.Replace("'", "''").ToUpper.Trim & "'" _
            & "           ,Telefono ='" & iClasse.Telefono.Replace("'", "''").ToUpper.Trim & "'" _
            & "           ,Telefono2 ='" & iClasse.Telefono2.Replace("'", "''").ToUpper.Trim & "'" _
            & "           ,fax ='" & iClasse.Fax.Replace("'", "''").ToUpper.Trim & "'" _
            & "           ,EmailIstituzionale ='" & iClasse.EmailIstituzionale.Replace("'", "''").ToUpper.Trim & "'" _
            & "           ,Email  ='" & iClasse.Email.Replace("'", "''").ToUpper.Trim & "'" _
            & "           ,Sito  ='" & iClasse.Sito.Replace("'", "''").ToUpper.Trim & "'" _
            & "           ,Preside  ='" & iClasse.Preside.Replace("'", "''").ToUpper.Trim & "'" _
            & "           ,VicePreside  ='" & iClasse.VicePreside.Replace("'", "''").ToUpper.Trim & "'" _
            & "           ,Bibliotecario  ='" & iClasse.Bibliotecario.Replace("'", "''").ToUpper.Trim & "'" _
            & "           ,SantoPatrono  ='" & iClasse.SantoPatrono.Replace("'", "''").ToUpper.Trim & "'" _
            & "           ,SeggioElettorale ='" & iClasse.SeggioElettorale.Replace("'", "''").ToUpper.Trim & "'" _
            & "           ,SabatoChiuso=" & IIf(Convert.ToBoolean(iClasse.SabatoChiuso) = True, 1, 0) _
            & "           ,FoglioScuola=" & IIf(Convert.ToBoolean(iClasse.FoglioScuola) = True, 1, 0) _
            & "           ,OraMattinoInizio='" & Replace(iClasse.OraMattinoInizio, "'", "''") & "'" _
            & "           ,OraMattinofine='" & Replace(iClasse.OraMattinoFine, "'", "''") & "'" _
            & "           ,OraPomeriggioInizio='" & Replace(iClasse.OraPomeriggioInizio, "'", "''") & "'" _
            & "           ,OraPomeriggioFine='" & Replace(iClasse.OraPomeriggioFine, "'", "''") & "'" _
            & "           ,OraMattinoIntInizio='" & Replace(iClasse.OraMattinoIntInizio, "'", "''") & "'" _
            & "           ,OraMattinoIntFine='" & Replace(iClasse.OraMattinoIntFine, "'", "''") & "'" _
            & "           ,OraPomeriggioIntInizio='" & Replace(iClasse.OraPomeriggioIntInizio, "'", "''") & "'" _
            & "           ,OraPomeriggioIntFine='" & Replace(iClasse.OraPomeriggioIntFine, "'", "''") & "'" _
            & "           ,NoteAStampa  ='" & iClasse.NoteAStampa.Replace("'", "''").Trim & "'" _
            & "            ,xUpdate=getdate()" _
            & "  WHERE CODSEDE='" & Replace(iClasse.CodSede, "'", "''") & "'"

        ' The connection is declared outside the Try so that the outer Catch can still close it.
        Dim mConn As New SqlConnection
        Try

            ' The connection string depends on the social year and the test flag.
            Dim mstrConn = Dbbind.GetStringaConnessioneOVH(iAnnoSociale, iFlagTest, iErr)
            ' The returned string is used as is. If opening then fails, the fixed message below
            ' overwrites anything GetStringaConnessioneOVH left in iErr.
            mConn.ConnectionString = mstrConn
            Try
                ' The connection was only just created, so it is normally Closed and gets opened
                ' here.
                If mConn.State = ConnectionState.Closed Then mConn.Open()
            Catch
                ' A failure to open gives this fixed message instead of the exception text.
                iErr = "Attenzione !!!" & vbNewLine & " Non risulta esserci connessione con il Server" & vbNewLine & "Impossibile continuare "

                ' Returning here means no UPDATE is sent.
                Return False
            End Try
            Dim mCmd = mConn.CreateCommand()
            mCmd.CommandText = Ls
            mCmd.Connection = mConn
            ' The affected-row count is discarded, so a CodSede that matches nothing still reaches
            ' the True return.
            mCmd.ExecuteNonQuery()
            ' Nothing disposes of the connection automatically, so each exit path closes it by
            ' hand.
            If mConn.State <> ConnectionState.Closed Then mConn.Close()
            Return True
        Catch ex As Exception
            ' This closes the connection when the failure came after a successful open, for
            ' example from ExecuteNonQuery.
            If mConn.State <> ConnectionState.Closed Then mConn.Close()
            ' Later failures store the full exception text with its stack trace, not only the
            ' message as the read methods do.
            iErr = ex.ToString
            ' False always comes with a non-empty iErr, from either this branch or the fixed
            ' open-failure message.
            Return False
        End Try


    End Function
End Class
End Namespace
