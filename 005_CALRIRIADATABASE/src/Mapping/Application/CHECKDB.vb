' Answers existence questions about databases, tables and columns, and runs attach and detach
' requests. Each method creates a fresh instance of the query-layer CHECKDB class. The Check*
' methods turn the query's DataTable into a Boolean and treat Nothing and a zero-row table alike
' as "does not exist". The other methods pass the query's result straight back. Error text travels
' through the ByRef iErrore argument, which is handed to the query unchanged.
Imports System.Windows.Forms
Imports CALRIRIA.COMMONSTRUTTURE
Imports CALRIRIA.DATABASE.Query.Application

namespace Mapping.Application
    ''' <summary>
    ''' Has the same name as the query class it wraps, so each query instance is declared with the
    ''' full CALRIRIA.DATABASE.Query.Application.CHECKDB path; a bare CHECKDB here would mean this
    ''' class.
    ''' </summary>
    Public Class CHECKDB


        Public Shared Function CheckExistDB(ByVal istrConnectionString As String, ByVal iDbName As String, ByRef iErrore As String) As Boolean
            Dim data As DataTable
            Dim query As New CALRIRIA.DATABASE.Query.Application.CHECKDB


            'Execute procedure
            data = query.GetExistDB(istrConnectionString, iDbName, iErrore)


            ' A False result does not tell a missing database from a query that produced no table;
            ' only iErrore, passed ByRef to GetExistDB, can carry that difference.
            If data Is Nothing Then
                Return False
            Else
                If data.Rows.Count = 0 Then
                    Return False
                End If
            End If

            Return True

        End Function


        Public Shared Function GetRecordLogicalname(ByVal istrConnectionString As String, ByVal iAnno As String, ByRef iErrore As String) As DataTable
            Dim data As DataTable
            Dim query As New CALRIRIA.DATABASE.Query.Application.CHECKDB
            'Execute procedure
            data = query.GetDbLogical(istrConnectionString, iAnno, iErrore)
            ' Returned without the Nothing or row-count checks the Check* methods apply, so the
            ' caller gets whatever GetDbLogical produced.
            Return data
        End Function
        ''' <summary>
        ''' Returns the Boolean from EseguiDE_ATTACH unchanged; SetAttach below differs only by also
        ''' passing iPath to Esegui_ATTACH.
        ''' </summary>
        Public Shared Function SetDE_Attach(ByVal istrConnectionString As String, ByVal iDbName As String, ByRef iErrore As String) As Boolean
            Dim query As New CALRIRIA.DATABASE.Query.Application.CHECKDB
            'Execute procedure
            Return query.EseguiDE_ATTACH(istrConnectionString, iDbName, iErrore)
        End Function
        Public Shared Function SetAttach(ByVal istrConnectionString As String, ByVal iDbName As String, ByVal iPath As String, ByRef iErrore As String) As Boolean
            Dim query As New CALRIRIA.DATABASE.Query.Application.CHECKDB
            'Execute procedure
            Return query.Esegui_ATTACH(istrConnectionString, iDbName, iPath, iErrore)
        End Function
        Public Shared Function CheckExistColonna(ByVal istrConnectionString As String, ByVal iDbName As String, ByVal iColonna As String, ByVal iNomeTabella As String, ByRef iErrore As String) As Boolean
            Dim data As DataTable
            Dim query As New CALRIRIA.DATABASE.Query.Application.CHECKDB


            'Execute procedure
            data = query.GetExistColonna(istrConnectionString, iDbName, iColonna, iNomeTabella, iErrore)


            ' Same rule as CheckExistDB: True only when GetExistColonna returns a table with at
            ' least one row.
            If data Is Nothing Then
                Return False
            Else
                If data.Rows.Count = 0 Then
                    Return False
                End If
            End If

            Return True

        End Function
        Public Shared Function CheckExistTable(ByVal istrConnectionString As String, ByVal iDbName As String, ByVal iNomeTabella As String, ByRef iErrore As String) As Boolean
            Dim data As DataTable
            Dim query As New CALRIRIA.DATABASE.Query.Application.CHECKDB


            'Execute procedure
            data = query.GetExistTabella(istrConnectionString, iDbName, iNomeTabella, iErrore)


            ' Same rule again for tables: a Nothing or zero-row result from GetExistTabella gives
            ' False.
            If data Is Nothing Then
                Return False
            Else
                If data.Rows.Count = 0 Then
                    Return False
                End If
            End If

            Return True

        End Function
        Public Shared Function GetListTabelleSwap(ByVal istrConnectionString As String, ByRef iErrore As String) As DataTable
            Dim data As DataTable
            Dim query As New CALRIRIA.DATABASE.Query.Application.CHECKDB


            'Execute procedure
            data = query.GetListaTabelleSWP(istrConnectionString, iErrore)


            ' Empty results collapse to Nothing, so the caller never receives a zero-row table and
            ' a single Nothing check covers both cases.
            If data Is Nothing Then
                Return Nothing
            Else
                If data.Rows.Count = 0 Then
                    Return Nothing
                End If
            End If

            Return data

        End Function

    End Class

End Namespace
