Imports System.Data
Imports System.Data.SqlClient
Imports System.Globalization
Imports CALRIRIA.DATABASE.Mapping.OVH.GALTADEX
Imports CALRIRIA.DATABASE.Mapping.OVH.GALTADEX.TBL

Namespace Query.GALTADEX_OVH.GALTADEX.TBL

    ''' <summary>
    ''' Data access for GALTADEX_Tbl_ZonaAgenti, whose rows are keyed by Idagenzia and IdSubAgente.
    ''' Readers go through PopolaOVH, and writers open their own SqlConnection.
    ''' </summary>
    Public Class ZonaAgenti

        ''' <summary>
        ''' Applies the Idagenzia and IdSubAgente filters only when they are above zero. For
        ''' example, Idagenzia 4 with IdSubAgente 0 returns every sub-agent row of agency 4.
        ''' </summary>
        Public Function GetRecord(iClasse As Mapping.OVH.GALTADEX.TBL.TBL_ZONA_AGENTE, iAnnoSociale As Integer, iFlagTest As Boolean, ByRef iErr As String) As DataTable
            Dim sSQL As String
            sSQL = "SELECT [Idagenzia],[CodMeccanografico],[IdSubAgente],[CodEditore],[DataIns]   FROM GALTADEX_Tbl_ZonaAgenti " & _
                   " WHERE 1=1"

            sSQL = sSQL + IIf(iClasse.Idagenzia > 0, " AND Idagenzia=" & iClasse.Idagenzia, "")
            sSQL = sSQL + IIf(iClasse.IdSubAgente > 0, " AND IdSubAgente=" & iClasse.IdSubAgente, "")

            Try
                Return CALRIRIA.DATABASE.Query.Application.Dbbind.PopolaOVH(sSQL, iAnnoSociale, iFlagTest, iErr)
            Catch ex As Exception
                iErr = ex.Message.ToString
                Return Nothing
            End Try
        End Function
        ''' <summary>
        ''' Uses the same filters as GetRecord but returns only CodMeccanografico, IdSubAgente and
        ''' CodEditore, leaving out Idagenzia and DataIns.
        ''' </summary>
        Public Function GetRecordFormatoLocale(iClasse As Mapping.OVH.GALTADEX.TBL.TBL_ZONA_AGENTE, iAnnoSociale As Integer, iFlagTest As Boolean, ByRef iErr As String) As DataTable
            Dim sSQL As String
            sSQL = "SELECT [CodMeccanografico],[IdSubAgente],[CodEditore]  FROM GALTADEX_Tbl_ZonaAgenti " & _
                   " WHERE 1=1"

            sSQL = sSQL + IIf(iClasse.Idagenzia > 0, " AND Idagenzia=" & iClasse.Idagenzia, "")
            sSQL = sSQL + IIf(iClasse.IdSubAgente > 0, " AND IdSubAgente=" & iClasse.IdSubAgente, "")

            Try
                Return CALRIRIA.DATABASE.Query.Application.Dbbind.PopolaOVH(sSQL, iAnnoSociale, iFlagTest, iErr)
            Catch ex As Exception
                iErr = ex.Message.ToString
                Return Nothing
            End Try
        End Function
        ''' <summary>
        ''' Free-form SELECT built by concatenation. iWhere must be a full condition, and iGroupBy
        ''' and iOrderBy must be non-Nothing; a blank value omits its clause.
        ''' </summary>
        Public Function GetParametrico(iCampi As String, iWhere As String, iGroupBy As String, iOrderBy As String, iAnnoSociale As Integer, iFlagTest As Boolean, ByRef err As String) As DataTable
            Dim sSQL As String
            sSQL = " SELECT " & iCampi & _
                   "   FROM  GALTADEX_Tbl_ZonaAgenti " & _
                   " WHERE " & iWhere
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
        ''' Unlike the other writers in this document, this one sends values as SqlParameters, so no
        ''' quote doubling is needed and text keeps its exact case and spacing. DataIns is not in
        ''' the column list, so its value comes from the table definition.
        ''' </summary>
        Public Function _InsertNewRow(iClasse As Mapping.OVH.GALTADEX.TBL.TBL_ZONA_AGENTE, iAnnoSociale As Integer, iFlagTest As Boolean, ByRef iErr As String) As Boolean
            Dim sSQL As String
            sSQL = " INSERT INTO GALTADEX_Tbl_ZonaAgenti ([Idagenzia],[CodMeccanografico],[IdSubAgente],[CodEditore]" & _
                                                       ")  VALUES (@Idagenzia,@CodMeccanografico,@IdSubAgente,@CodEditore)"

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
                ' AddWithValue infers each parameter's SQL type from the .NET value held in
                ' iClasse.
                aComando.Parameters.AddWithValue("@Idagenzia", iClasse.Idagenzia)
                aComando.Parameters.AddWithValue("@CodMeccanografico", iClasse.CodMeccanografico)
                aComando.Parameters.AddWithValue("@IdSubAgente", iClasse.IdSubAgente)
                aComando.Parameters.AddWithValue("@CodEditore", iClasse.CodEditore)
                aComando.Connection = aConnessione
                ' Returns True whenever no exception occurs. A failure to open the connection
                ' returns False early with a fixed message, and other exceptions store
                ' ex.ToString.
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
        ''' Removes only the rows matching both keys. Here zero is a literal value, not "any":
        ''' Idagenzia 4 with IdSubAgente 0 deletes just the rows whose IdSubAgente is 0, unlike
        ''' GetRecord.
        ''' </summary>
        Public Function _DeleteRowByIdAgenziaESubAgente(iClasse As Mapping.OVH.GALTADEX.TBL.TBL_ZONA_AGENTE, iAnnoSociale As Integer, iFlagTest As Boolean, ByRef iErr As String) As Boolean
            Dim sSQL As String
            sSQL = " Delete From GALTADEX_Tbl_ZonaAgenti " & _
                   " Where Idagenzia = " & iClasse.Idagenzia & _
                   "   And IdSubAgente  = " & iClasse.IdSubAgente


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
        ''' Removes every sub-agent row of the agency, whatever its IdSubAgente. It returns True
        ''' even when no row matched.
        ''' </summary>
        Public Function _DeleteRowByIdAgenzia(iClasse As Mapping.OVH.GALTADEX.TBL.TBL_ZONA_AGENTE, iAnnoSociale As Integer, iFlagTest As Boolean, ByRef iErr As String) As Boolean
            Dim sSQL As String
            sSQL = " Delete From GALTADEX_Tbl_ZonaAgenti " & _
                   " Where Idagenzia = " & iClasse.Idagenzia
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
