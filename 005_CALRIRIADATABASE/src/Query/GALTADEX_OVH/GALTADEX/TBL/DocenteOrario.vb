Imports System.Data
Imports System.Data.SqlClient
Imports System.Globalization
Imports CALRIRIA.DATABASE.Mapping.OVH.GALTADEX
Namespace Query.GALTADEX_OVH.GALTADEX.TBL

    ''' <summary>
    ''' Data access for GALTADEX_Tbl_DocenteOrari, the table that holds each docente's Lun to Sab
    ''' values and a CodFis. Every method builds its SQL text by hand. Failures are reported through
    ''' the ByRef error string: readers return Nothing, and writers return False.
    ''' </summary>
    Public Class DocenteOrario
        ''' <summary>
        ''' Builds a filtered SELECT from the non-empty fields of iClasse and hands it to PopolaOVH
        ''' with the same year, test flag and error reference. Any exception is caught, and only its
        ''' Message is copied into iErr.
        ''' </summary>
        Public Function GetRecord(iClasse As Mapping.OVH.GALTADEX.TBL.TBL_DOCENTEORARIO, iAnnoSociale As Integer, iFlagTest As Boolean, ByRef iErr As String) As DataTable
            Dim sSQL As String
            sSQL = "SELECT [id],[Codice_Docenti],[Lun],[Mar],[Mer],[Gio],[Ven],[Sab],CodFis   FROM GALTADEX_Tbl_DocenteOrari " & _
                   " WHERE 1=1"


            ' WHERE 1=1 lets each optional filter be appended with " AND ". For example, Id = 5
            ' with a blank Codice_Docenti gives "WHERE 1=1 AND id=5". An Id of zero or less adds
            ' no filter. IIf evaluates both branches, so Codice_Docenti must not be Nothing even
            ' when Id is used, and a failure here happens outside the Try.
            sSQL = sSQL + IIf(iClasse.Id > 0, " AND id=" & iClasse.Id, "")
            ' Single quotes are doubled so that the value stays one T-SQL string literal: ab'c is
            ' sent as 'ab''c'. The value is trimmed but its case is kept.
            sSQL = sSQL + IIf(iClasse.Codice_Docenti.Trim.Length > 0, " AND Codice_Docenti='" & iClasse.Codice_Docenti.Trim.Replace("'", "''") & "'", "")

            Try
                Return CALRIRIA.DATABASE.Query.Application.Dbbind.PopolaOVH(sSQL, iAnnoSociale, iFlagTest, iErr)
            Catch ex As Exception
                iErr = ex.Message.ToString
                Return Nothing
            End Try
        End Function
        ''' <summary>
        ''' The IN list is pasted in verbatim, so the caller must pass SQL-ready quoted items, for
        ''' example 'A1','B2'. An empty string yields "IN ()", which SQL Server rejects. Unlike
        ''' GetRecord, this result has no CodFis column.
        ''' </summary>
        Public Function GetRecordByCodFisDocenteIN(iCodFisDocente_IN As String, iAnnoSociale As Integer, iFlagTest As Boolean, ByRef iErr As String) As DataTable
            Dim sSQL As String
            sSQL = "SELECT [id],[Codice_Docenti],[Lun],[Mar],[Mer],[Gio],[Ven],[Sab]   FROM GALTADEX_Tbl_DocenteOrari " & _
                   " WHERE CodFis in (" & iCodFisDocente_IN & ")"

            Try
                Return CALRIRIA.DATABASE.Query.Application.Dbbind.PopolaOVH(sSQL, iAnnoSociale, iFlagTest, iErr)
            Catch ex As Exception
                iErr = ex.Message.ToString
                Return Nothing
            End Try
        End Function
        ''' <summary>
        ''' Matches the docenti whose CodFis appears in dtinsert by loading those codes into a
        ''' temporary work table and joining against it. The order is create, bulk insert, then
        ''' select. The work table is dropped on every path after it has been created.
        ''' </summary>
        Public Function GetRecordCodFisDocenti_bYTBL_SWP(dtinsert As DataTable, iAnnoSociale As Integer, iFlagTest As Boolean, ByRef iErr As String) As DataTable
            Dim conexec As New Query.Application.EseguiComando
            Dim sSQL As String = ""
            iErr = ""
            ' The name is "SWP_" followed by ddMMyyyy, HHmmss, "_" and a 32-hex-digit GUID in "N"
            ' format, so it is 51 characters long. The GUID keeps two calls made in the same
            ' second from sharing a table.
            Dim Tabella_SWP As String = "SWP_" + Now.ToString("ddMMyyyy") + Now.ToString("HHmmss") + "_" + Guid.NewGuid().ToString("N")
            ' The table's only column is codfis Varchar(150), and it receives the rows of
            ' dtinsert. If creation fails, iErr is non-empty and the method returns before any
            ' table exists, so nothing needs dropping.
            sSQL = "Create table " + Tabella_SWP + " (codfis Varchar(150))"
            conexec.EseguiScript_OVH(sSQL, iAnnoSociale, iFlagTest, iErr)
            If Not String.IsNullOrEmpty(iErr) Then Return Nothing

            iErr = ""
            ' When the bulk insert does not report success, the work table is dropped with its own
            ' error variable. That keeps iErr holding the insert's message rather than any drop
            ' message.
            If Not CBool(CALRIRIA.DATABASE.Query.Application.Dbbind.InsertMassivoOVH(dtinsert, Tabella_SWP, iAnnoSociale, iFlagTest, iErr)) Then
                Dim ErrDrop As String = ""
                conexec.EseguiScript_OVH("Drop table " + Tabella_SWP, iAnnoSociale, iFlagTest, ErrDrop)
                Return Nothing
            End If

            ' CodFis is qualified because both tables have a column with that name, and an
            ' unqualified CodFis in the select list would be ambiguous. The inner join keeps only
            ' the codes present in both tables, and a code repeated in dtinsert repeats its rows.
            sSQL = "SELECT [id],[Codice_Docenti],[Lun],[Mar],[Mer],[Gio],[Ven],[Sab],GALTADEX_Tbl_DocenteOrari.CodFis   FROM GALTADEX_Tbl_DocenteOrari" & _
                   " inner join " & Tabella_SWP & _
                   "       on GALTADEX_Tbl_DocenteOrari.CodFis=" & Tabella_SWP & ".CodFis"

            Try
                Return CALRIRIA.DATABASE.Query.Application.Dbbind.PopolaOVH(sSQL, iAnnoSociale, iFlagTest, iErr)

            Catch ex As Exception
                iErr = ex.Message.ToString
                Return Nothing
            Finally
                ' Finally runs after the Return inside Try has already computed the DataTable, so
                ' the table is dropped whether the query succeeded or threw.
                sSQL = "Drop table " + Tabella_SWP
                Dim ErrDrop As String = ""
                conexec.EseguiScript_OVH(sSQL, iAnnoSociale, iFlagTest, ErrDrop)
                ' A query error takes priority over a drop error. The drop error reaches the
                ' caller only when the select left iErr empty, and because iErr is ByRef the
                ' caller sees that change even after Return.
                If String.IsNullOrEmpty(iErr) Then iErr = ErrDrop
            End Try
        End Function
        ''' <summary>
        ''' Free-form SELECT: the column list, filter, grouping and ordering are concatenated as
        ''' given. iWhere must be a complete condition (for example "1=1" for all rows), because an
        ''' empty one leaves a bare WHERE. iGroupBy and iOrderBy must not be Nothing, since Trim is
        ''' called on them.
        ''' </summary>
        Public Function GetParametrico(iCampi As String, iWhere As String, iGroupBy As String, iOrderBy As String, iAnnoSociale As Integer, iFlagTest As Boolean, ByRef err As String) As DataTable
            Dim sSQL As String
            sSQL = " SELECT " & iCampi & _
                   "   FROM  GALTADEX_Tbl_DocenteOrari " & _
                   " WHERE " & iWhere
            ' Group By is appended before Order By, which matches the clause order SQL requires. A
            ' blank or whitespace-only argument omits its clause.
            If iGroupBy.Trim.Length > 0 Then sSQL = sSQL + " Group By " & iGroupBy
            If iOrderBy.Trim.Length > 0 Then sSQL = sSQL + " Order By " & iOrderBy

            Try
                Return CALRIRIA.DATABASE.Query.Application.Dbbind.PopolaOVH(sSQL, iAnnoSociale, iFlagTest, err)
            Catch ex As Exception
                err = ex.Message.ToString
                Return Nothing
            End Try
        End Function
        ''' <summary>
        ''' Overwrites every column except Codice_Docenti for the row with the given Id, using its
        ''' own SqlConnection instead of the Dbbind helpers. It returns True whenever the statement
        ''' runs, even if no row has that Id.
        ''' </summary>
        Public Function _UpdateRowById(iClasse As Mapping.OVH.GALTADEX.TBL.TBL_DOCENTEORARIO, iAnnoSociale As Integer, iFlagTest As Boolean, ByRef iErr As String) As Boolean
            Dim sSQL As String

            ' Day values and CodFis are trimmed, uppercased and quote-doubled, so " x'y " is
            ' stored as 'X''Y'.
            sSQL = " Update  GALTADEX_Tbl_DocenteOrari    " & _
                   " Set  lun      ='" + iClasse.lun.ToUpper.Trim.Replace("'", "''") + "'" & _
                   "        ,mar      ='" + iClasse.mar.ToUpper.Trim.Replace("'", "''") + "'" & _
                   "        ,mer      ='" + iClasse.mer.ToUpper.Trim.Replace("'", "''") + "'" & _
                   "        ,gio   ='" + iClasse.gio.ToUpper.Trim.Replace("'", "''") + "'" & _
                   "        ,ven   ='" + iClasse.ven.ToUpper.Trim.Replace("'", "''") + "'" & _
                   "        ,sab   ='" + iClasse.Sab.ToUpper.Trim.Replace("'", "''") + "'" & _
                   "        ,CodFis   ='" + iClasse.CodFis.ToUpper.Trim.Replace("'", "''") + "'" & _
                   " Where id =" & iClasse.Id

            ' The connection is new and therefore closed, so the state check always opens it. A
            ' failure to open returns early through the inner Catch with a fixed message, without
            ' reaching the outer Catch.
            Dim aConnessione As New SqlConnection
            Try
                Dim aStringaConn As String = CALRIRIA.DATABASE.Query.Application.Dbbind.GetStringaConnessioneOVH(iAnnoSociale, iFlagTest, iErr)
                aConnessione.ConnectionString = aStringaConn
                Try
                    If aConnessione.State = ConnectionState.Closed Then
                        aConnessione.Open()
                    End If
                Catch
                    iErr = "Attenzione !!!" & vbCrLf & " Non risulta esserci connessione con il Server" & vbCrLf & "Impossibile continuare "
                    Return False
                End Try

                Dim aComando As SqlCommand = aConnessione.CreateCommand
                aComando.CommandText = sSQL
                aComando.Connection = aConnessione
                ' ExecuteNonQuery's affected-row count is ignored, so success means only that no
                ' exception occurred.
                aComando.ExecuteNonQuery()

                If aConnessione.State <> ConnectionState.Closed Then
                    aConnessione.Close()
                End If
                Return True

            Catch ex As Exception
                If aConnessione.State <> ConnectionState.Closed Then aConnessione.Close()
                ' Unlike the readers, the writers store ex.ToString, which includes the exception
                ' type and stack trace, not just the message.
                iErr = ex.ToString
                Return False
            End Try
        End Function
        ''' <summary>
        ''' Updates every row whose CodFis equals the trimmed key, and also sets CodFis itself to
        ''' the uppercased key.
        ''' </summary>
        Public Function _UpdateRowByCodFisDocente(iClasse As Mapping.OVH.GALTADEX.TBL.TBL_DOCENTEORARIO, iAnnoSociale As Integer, iFlagTest As Boolean, ByRef iErr As String) As Boolean
            Dim sSQL As String

            ' The Where key is trimmed but not uppercased, while the CodFis values written by this
            ' class are uppercased. A lower-case key therefore matches them only under a
            ' case-insensitive collation.
            sSQL = " Update  GALTADEX_Tbl_DocenteOrari  " & _
                   "   Set" & _
                   "         lun      ='" + iClasse.lun.ToUpper.Trim.Replace("'", "''") + "'" & _
                   "        ,mar      ='" + iClasse.mar.ToUpper.Trim.Replace("'", "''") + "'" & _
                   "        ,mer      ='" + iClasse.mer.ToUpper.Trim.Replace("'", "''") + "'" & _
                   "        ,gio   ='" + iClasse.gio.ToUpper.Trim.Replace("'", "''") + "'" & _
                   "        ,ven   ='" + iClasse.ven.ToUpper.Trim.Replace("'", "''") + "'" & _
                   "        ,sab   ='" + iClasse.Sab.ToUpper.Trim.Replace("'", "''") + "'" & _
                   "        ,CodFis   ='" + iClasse.CodFis.ToUpper.Trim.Replace("'", "''") + "'" & _
                   " Where  CodFis ='" + iClasse.CodFis.Trim.Replace("'", "''") + "'"

            Dim aConnessione As New SqlConnection
            Try
                Dim aStringaConn As String = CALRIRIA.DATABASE.Query.Application.Dbbind.GetStringaConnessioneOVH(iAnnoSociale, iFlagTest, iErr)
                aConnessione.ConnectionString = aStringaConn
                Try
                    If aConnessione.State = ConnectionState.Closed Then
                        aConnessione.Open()
                    End If
                Catch
                    iErr = "Attenzione !!!" & vbCrLf & " Non risulta esserci connessione con il Server" & vbCrLf & "Impossibile continuare "
                    Return False
                End Try

                Dim aComando As SqlCommand = aConnessione.CreateCommand
                aComando.CommandText = sSQL
                aComando.Connection = aConnessione
                aComando.ExecuteNonQuery()

                If aConnessione.State <> ConnectionState.Closed Then
                    aConnessione.Close()
                End If
                Return True

            Catch ex As Exception
                If aConnessione.State <> ConnectionState.Closed Then aConnessione.Close()
                iErr = ex.ToString
                Return False
            End Try
        End Function
        ''' <summary>
        ''' Inserts one row with all columns except id, which is not supplied here. Codice_Docenti
        ''' keeps its case, while the six day values and CodFis are uppercased, as in the updates.
        ''' </summary>
        Public Function _InsertNewRow(iClasse As Mapping.OVH.GALTADEX.TBL.TBL_DOCENTEORARIO, iAnnoSociale As Integer, iFlagTest As Boolean, ByRef iErr As String) As Boolean
            Dim sSQL As String
            sSQL = " INSERT INTO GALTADEX_Tbl_DocenteOrari ([Codice_Docenti],[Lun],[Mar],[Mer],[Gio],[Ven],[Sab],CodFis                                " & _
                                                       ")  VALUES ('" + iClasse.Codice_Docenti.Trim.Replace("'", "''") + "'" & _
                                                                 ",'" + iClasse.lun.ToUpper.Trim.Replace("'", "''") + "'" & _
                                                                 ",'" + iClasse.mar.ToUpper.Trim.Replace("'", "''") + "'" & _
                                                                 ",'" + iClasse.mer.ToUpper.Trim.Replace("'", "''") + "'" & _
                                                                 ",'" + iClasse.gio.ToUpper.Trim.Replace("'", "''") + "'" & _
                                                                 ",'" + iClasse.ven.ToUpper.Trim.Replace("'", "''") + "'" & _
                                                                 ",'" + iClasse.Sab.ToUpper.Trim.Replace("'", "''") + "'" & _
                                                                 ",'" + iClasse.CodFis.ToUpper.Trim.Replace("'", "''") + "'" & _
                                                                ")"

            Dim aConnessione As New SqlConnection
            Try
                Dim aStringaConn As String = CALRIRIA.DATABASE.Query.Application.Dbbind.GetStringaConnessioneOVH(iAnnoSociale, iFlagTest, iErr)
                aConnessione.ConnectionString = aStringaConn
                Try
                    If aConnessione.State = ConnectionState.Closed Then
                        aConnessione.Open()
                    End If
                Catch
                    iErr = "Attenzione !!!" & vbCrLf & " Non risulta esserci connessione con il Server" & vbCrLf & "Impossibile continuare "
                    Return False
                End Try

                Dim aComando As SqlCommand = aConnessione.CreateCommand
                aComando.CommandText = sSQL
                aComando.Connection = aConnessione
                aComando.ExecuteNonQuery()

                If aConnessione.State <> ConnectionState.Closed Then
                    aConnessione.Close()
                End If
                Return True

            Catch ex As Exception
                If aConnessione.State <> ConnectionState.Closed Then aConnessione.Close()
                iErr = ex.ToString
                Return False
            End Try
        End Function
        ''' <summary>
        ''' Deletes by Id using the same connection pattern as _UpdateRowById. An Id that matches no
        ''' row still returns True.
        ''' </summary>
        Public Function _DeleteRowById(iClasse As Mapping.OVH.GALTADEX.TBL.TBL_DOCENTEORARIO, iAnnoSociale As Integer, iFlagTest As Boolean, ByRef iErr As String) As Boolean
            Dim sSQL As String
            sSQL = " Delete From GALTADEX_Tbl_DocenteOrari " & _
                   " Where ID = " & iClasse.Id

            Dim aConnessione As New SqlConnection
            Try
                Dim aStringaConn As String = CALRIRIA.DATABASE.Query.Application.Dbbind.GetStringaConnessioneOVH(iAnnoSociale, iFlagTest, iErr)
                aConnessione.ConnectionString = aStringaConn
                Try
                    If aConnessione.State = ConnectionState.Closed Then
                        aConnessione.Open()
                    End If
                Catch
                    iErr = "Attenzione !!!" & vbCrLf & " Non risulta esserci connessione con il Server" & vbCrLf & "Impossibile continuare "
                    Return False
                End Try

                Dim aComando As SqlCommand = aConnessione.CreateCommand
                aComando.CommandText = sSQL
                aComando.Connection = aConnessione
                aComando.ExecuteNonQuery()

                If aConnessione.State <> ConnectionState.Closed Then
                    aConnessione.Close()
                End If
                Return True

            Catch ex As Exception
                If aConnessione.State <> ConnectionState.Closed Then aConnessione.Close()
                iErr = ex.ToString
                Return False
            End Try
        End Function
        ''' <summary>
        ''' IDIN is pasted into the IN list unchanged, so it must be comma-separated numbers such as
        ''' "3,7,12". An empty string produces "IN ( )", which SQL Server rejects, and that surfaces
        ''' as False with the exception text.
        ''' </summary>
        Public Function _DeleteRowById_IN(IDIN As String, iAnnoSociale As Integer, iFlagTest As Boolean, ByRef iErr As String) As Boolean
            Dim sSQL As String
            sSQL = " Delete From GALTADEX_Tbl_DocenteOrari " & _
                   " Where ID in ( " & IDIN & ")"

            Dim aConnessione As New SqlConnection
            Try
                Dim aStringaConn As String = CALRIRIA.DATABASE.Query.Application.Dbbind.GetStringaConnessioneOVH(iAnnoSociale, iFlagTest, iErr)
                aConnessione.ConnectionString = aStringaConn
                Try
                    If aConnessione.State = ConnectionState.Closed Then
                        aConnessione.Open()
                    End If
                Catch
                    iErr = "Attenzione !!!" & vbCrLf & " Non risulta esserci connessione con il Server" & vbCrLf & "Impossibile continuare "
                    Return False
                End Try

                Dim aComando As SqlCommand = aConnessione.CreateCommand
                aComando.CommandText = sSQL
                aComando.Connection = aConnessione
                aComando.ExecuteNonQuery()

                If aConnessione.State <> ConnectionState.Closed Then
                    aConnessione.Close()
                End If
                Return True

            Catch ex As Exception
                If aConnessione.State <> ConnectionState.Closed Then aConnessione.Close()
                iErr = ex.ToString
                Return False
            End Try
        End Function
        ''' <summary>
        ''' Removes every row with the trimmed CodFis. The key is quote-doubled but not uppercased,
        ''' so matching stored uppercase codes depends on the column's collation.
        ''' </summary>
        Public Function _DeleteRowBy_CodFisDocente(iCodFis As String, iAnnoSociale As Integer, iFlagTest As Boolean, ByRef iErr As String) As Boolean
            Dim sSQL As String
            sSQL = " Delete From GALTADEX_Tbl_DocenteOrari " & _
                   " Where CodFis='" & iCodFis.Trim.Replace("'", "''") & "'"
            Dim aConnessione As New SqlConnection
            Try
                Dim aStringaConn As String = CALRIRIA.DATABASE.Query.Application.Dbbind.GetStringaConnessioneOVH(iAnnoSociale, iFlagTest, iErr)
                aConnessione.ConnectionString = aStringaConn
                Try
                    If aConnessione.State = ConnectionState.Closed Then
                        aConnessione.Open()
                    End If
                Catch
                    iErr = "Attenzione !!!" & vbCrLf & " Non risulta esserci connessione con il Server" & vbCrLf & "Impossibile continuare "
                    Return False
                End Try

                Dim aComando As SqlCommand = aConnessione.CreateCommand
                aComando.CommandText = sSQL
                aComando.Connection = aConnessione
                aComando.ExecuteNonQuery()

                If aConnessione.State <> ConnectionState.Closed Then
                    aConnessione.Close()
                End If
                Return True

            Catch ex As Exception
                If aConnessione.State <> ConnectionState.Closed Then aConnessione.Close()
                iErr = ex.ToString
                Return False
            End Try
        End Function
    End Class

End Namespace
