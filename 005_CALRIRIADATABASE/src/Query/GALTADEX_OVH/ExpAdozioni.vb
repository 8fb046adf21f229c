' Reads adoptions for schools queued in ExpAdozioni and flags queue rows as exported. Both go to
' the per-year database chosen by year and test flag, with errors in the ByRef iErr. The read
' depends on Esportato=0. Once _UPDATERowById_IN runs for client 3, those schools drop out of
' GetAdozioniDaImportare until new rows are queued.
Imports CALRIRIA.DATABASE.Query
Imports System.Data.SqlClient

Namespace Query.GALTADEX_OVH
Public Class ExpAdozioni
    ''' <summary>
    ''' Selects adoptions of every school with at least one ExpAdozioni row for client 3 still at
    ''' Esportato=0. The IN filter means a school queued twice still yields its adoptions once. The
    ''' client filter is the literal 3 in the SQL.
    ''' </summary>
    Public Function GetAdozioniDaImportare(IdAgenziaAlnerel As Integer, iIdAnnoSociale As Integer, iFlagTest As Boolean, ByRef iErr As String) As DataTable
        Dim SQL As String = "SELECT  IdAdozioni , CodTipoScuola , CodScuola , Classe , Sezione," &
                            " CodSperimentazione, CodSpecializzazione, Combinazione,   " &
                            " CodISBN, CodMateria, CodEditore, NuovaAdozione, Consigliato, DaAcquistare, Disciplina, CodProdotto, AnnoAdo,  " &
                            " Tipologia, Cod_Tet  " &
                            " FROM adozioni " &
                            " WHERE CodScuola in ( " &
                            "  Select CodScuola from ExpAdozioni   " &
                            "  where idclient = 3      " &
                            "  and Esportato=0)"
        Try
            GetAdozioniDaImportare = Application.Dbbind.PopolaOVH(SQL, iIdAnnoSociale, iFlagTest, iErr)
        Catch ex As Exception
            iErr = ex.Message.ToString
            GetAdozioniDaImportare = Nothing
        End Try
    End Function

    ''' <summary>
    ''' Sets Esportato=1 on every ExpAdozioni row of the given client, not only the schools read
    ''' earlier. A row queued between the read and this call is therefore also marked.
    ''' </summary>
    Public Function _UPDATERowById_IN(idAgenzia As Integer, iAnnoSociale As Integer, iFlagTest As Boolean, ByRef iErr As String) As Boolean
        Dim Query As String
        Query = " update  ExpAdozioni    " &
                " Set Esportato=1  " &
                " Where idClient=" & idAgenzia
        Dim SQLcn As New SqlConnection
        Try
            Dim myStringConnection As String = Application.Dbbind.GetStringaConnessioneOVH(iAnnoSociale, iFlagTest, iErr)
            SQLcn.ConnectionString = myStringConnection
            Try
                If SQLcn.State = ConnectionState.Closed Then
                    SQLcn.Open()
                End If
            Catch
                ' A failed Open returns False with a fixed message instead of the exception text.
                iErr = "Attenzione !!!" & vbCrLf & " Non risulta esserci connessione con il Server" & vbCrLf & "Impossibile continuare "
                Return (False)
            End Try
            Dim MyCommand As SqlCommand = SQLcn.CreateCommand
            MyCommand.CommandText = Query
            MyCommand.Connection = SQLcn
            ' True is returned whether any row was changed or not.
            MyCommand.ExecuteNonQuery()
            If SQLcn.State <> ConnectionState.Closed Then
                SQLcn.Close()
            End If
            Return True
        Catch ex As Exception
            If SQLcn.State <> ConnectionState.Closed Then SQLcn.Close()
            iErr = ex.ToString
            Return False
        End Try

    End Function
End Class
End Namespace
