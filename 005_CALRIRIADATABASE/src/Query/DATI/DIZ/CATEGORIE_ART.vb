Imports CALRIRIA.DATABASE.Mapping.DATI.DIZ
Imports CALRIRIA.DATABASE.PublicVariabili.Connessione
Imports CALRIRIA.DATABASE.Query.Application.Dbbind
Imports System.Data.SqlClient

Namespace Query.DATI.DIZ
''' <summary>
''' Reads and writes the DIZ_CATEGORIE_ART table by building SQL text. Reads go through PopolaDATI.
''' Inserisci and Modifica each open their own connection from _StringheDiConnessione.StringaDati
''' and close it in a Finally.
''' </summary>
Public Class CATEGORIE_ART
    Public Function GetRecord(ByVal iClasse As DIZ_CATEGORIE_ART, ByRef iErr As String) As DataTable

        ' WHERE 1=1 lets each optional filter be appended as " AND ..." without checking whether
        ' it is the first condition.
        Dim _Sql As String = "SELECT " & _
                             " * " & _
                             " FROM " & _
                             " DIZ_CATEGORIE_ART" & _
                             " WHERE " & _
                             " 1=1"
        ' IIf evaluates both branches, so the Replace runs even when Codice is blank. A blank or
        ' all-space Codice adds no filter and returns every row. Single quotes are doubled so they
        ' stay inside the literal: Codice A'B gives AND CODICE='A''B'. The compared value is not
        ' trimmed, so spaces around a non-blank Codice are part of the match.
        _Sql &= IIf(iClasse.Codice.Trim.Length > 0, " AND CODICE='" & iClasse.Codice.Replace("'", "''") & "'", "")
        Try
            Return PopolaDATI(_Sql, iErr)
        Catch ex As Exception
            ' Only the message text is kept and Nothing is returned, so callers must test for
            ' Nothing before using the table.
            iErr = ex.Message.ToString
            Return Nothing
        End Try

    End Function
    ''' <summary>
    ''' iCampi, iWhere, iGroupBy and iOrderBy are pasted into the SQL exactly as given. iWhere must
    ''' hold a condition because WHERE is always written; pass 1=1 for no filter. iGroupBy and
    ''' iOrderBy must not be Nothing, because their Trim runs before the Try and the exception would
    ''' reach the caller.
    ''' </summary>
    Function GetParametrico(ByVal iCampi As String, ByVal iWhere As String, ByVal iGroupBy As String, ByVal iOrderBy As String, ByRef err As String) As DataTable
        Dim _Sql As String = " SELECT " & iCampi & " FROM  DIZ_CATEGORIE_ART WHERE " & iWhere
        If iGroupBy.Trim.Length > 0 Then
            _Sql &= " Group By " & iGroupBy
        End If
        If iOrderBy.Trim.Length > 0 Then
            _Sql &= " Order By " & iOrderBy
        End If
        Try
            Return PopolaDATI(_Sql, err)
        Catch ex As Exception
            err = ex.Message.ToString
            Return Nothing
        End Try
    End Function


    Public Function Inserisci(ByVal iClasse As DIZ_CATEGORIE_ART, ByRef Err As String) As Boolean

        ' Admin is always written as 0. Both text values are trimmed and have their single quotes
        ' doubled.
        Dim _Sql As String = "INSERT DIZ_CATEGORIE_ART " & _
                                               "           (Codice, Descrizione,Admin) " & _
                                               "     VALUES(" & _
                                               "'" & iClasse.Codice.Trim.Replace("'", "''").Trim & "', " & _
                                               "          '" & iClasse.Descrizione.Replace("'", "''").Trim & "',0)"
        Try
            Dim Stringa As String = _StringheDiConnessione.StringaDati
            Dim myConnection As New SqlConnection
            myConnection.ConnectionString = Stringa
            Try
                If myConnection.State = ConnectionState.Closed Then
                    myConnection.Open()
                End If

            Catch ex As Exception
                ' A failed Open is reported with this fixed message instead of the exception text,
                ' and nothing is executed.
                Err = "Attenzione !!!" & vbCrLf & " Non risulta esserci connessione con il Server" & vbCrLf & "Impossibile continuare "
                Return False
            End Try
            Dim myCommand As SqlCommand = myConnection.CreateCommand
            myCommand.CommandText = _Sql
            myCommand.Connection = myConnection
            Try
                myCommand.ExecuteNonQuery()
            Finally
                If myConnection.State <> ConnectionState.Closed Then
                    myConnection.Close()
                End If
            End Try
            ' True is returned whatever row count ExecuteNonQuery reports.
            Return True
        Catch ex As Exception
            Err = ex.ToString
            Return False
        End Try

    End Function
    Public Function Modifica(ByVal iClasse As DIZ_CATEGORIE_ART, ByRef Err As String) As Boolean


        ' Only Descrizione changes, and the row is matched on the trimmed Codice. If no row
        ' matches, the statement affects zero rows and the method still returns True.
        Dim _Sql As String = "UPDATE DIZ_CATEGORIE_ART " & _
                                               " SET " & _
                                               "Descrizione='" & iClasse.Descrizione.Trim.Replace("'", "''") & "'" & _
                                               " WHERE CODICE='" & iClasse.Codice.Trim().Replace("'", "''") & "'"
        Try
            Dim Stringa As String = _StringheDiConnessione.StringaDati
            Dim myConnection As New SqlConnection
            myConnection.ConnectionString = Stringa
            Try
                If myConnection.State = ConnectionState.Closed Then
                    myConnection.Open()
                End If
            Catch ex As Exception
                Err = "Attenzione !!!" & vbCrLf & " Non risulta esserci connessione con il Server" & vbCrLf & "Impossibile continuare "
                Return False
            End Try
            Dim myCommand As SqlCommand = myConnection.CreateCommand

            myCommand.CommandText = _Sql
            myCommand.Connection = myConnection
            Try
                myCommand.ExecuteNonQuery()
            Finally
                If myConnection.State <> ConnectionState.Closed Then
                    myConnection.Close()
                End If
            End Try
            Return True
        Catch ex As Exception
            Err = ex.ToString
            Return False
        End Try
    End Function
End Class
End Namespace
