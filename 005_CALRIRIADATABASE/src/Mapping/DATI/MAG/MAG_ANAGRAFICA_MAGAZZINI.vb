' Maps one MAG_ANAGRAFICA_MAGAZZINI record (description, address parts, FKTIPO/TIPO and an
' external code) to an object. It routes lookup, insert, update, delete and bulk insert to the
' ANAGRAFICA_MAGAZZINI query class or to Dbbind. The loading constructor sets id, hands the object
' to GetRecord and copies the first row back. The CRUD methods create a fresh query object per
' call, return its Boolean and report errors through the ByRef string. id and FKTIPO use -1 as
' their unset value.
Imports CALRIRIA.STRUTTURE
Imports CALRIRIA.DATABASE.Query
Imports System.Data.SqlClient

Namespace Mapping.DATI.MAG


    Public Class MAG_ANAGRAFICA_MAGAZZINI

        Public id As Integer = -1
        Public Descrizione As String = ""
        Public Indirizzo As String = ""
        Public Civico As String = ""
        Public Cap As String = ""
        Public Comune As String = ""
        Public Provincia As String = ""
        Public Nazione As String = ""
        Public FKTIPO As Integer = -1
        Public TIPO As String = ""
        Public CodiceEsterno As String = ""
        Public Sub New()
            id = -1
            Descrizione = ""
            Indirizzo = ""
            Civico = ""
            Cap = ""
            Comune = ""
            Provincia = ""
            Nazione = ""
            FKTIPO = -1
            TIPO = ""
            CodiceEsterno = ""
        End Sub

        ''' <summary>
        ''' iid is converted with CInt before any query, so "abc" throws InvalidCastException while
        ''' "7" becomes 7. Without a row, every field but id keeps its -1 or empty default. The CStr
        ''' columns throw on DBNull, whereas CodiceEsterno and TIPO go through ToString and turn
        ''' DBNull into an empty string.
        ''' </summary>
        Public Sub New(ByVal iid As String, ByRef iErrore As String)
            id = CInt(iid)
            Dim CDati As New DATABASE.Query.DATI.MAG.ANAGRAFICA_MAGAZZINI
            Dim DT As DataTable = CDati.GetRecord(Me, iErrore)
            If DT Is Nothing OrElse DT.Rows.Count = 0 Then Exit Sub

            id = CInt(DT.Rows(0).Item("id"))
            Descrizione = CStr(DT.Rows(0).Item("Descrizione"))
            Indirizzo = CStr(DT.Rows(0).Item("Indirizzo"))
            Civico = CStr(DT.Rows(0).Item("Civico"))
            Cap = CStr(DT.Rows(0).Item("Cap"))
            Comune = CStr(DT.Rows(0).Item("Comune"))
            Provincia = CStr(DT.Rows(0).Item("Provincia"))
            Nazione = CStr(DT.Rows(0).Item("Nazione"))
            CodiceEsterno = DT.Rows(0).Item("CodiceEsterno").ToString
            ' A FKTIPO value that CInt cannot convert, DBNull included, is swallowed and leaves
            ' FKTIPO at its declared -1.
            Try
                FKTIPO = CInt(DT.Rows(0).Item("FKTIPO"))
            Catch ex As Exception
            End Try
            TIPO = DT.Rows(0).Item("TIPO").ToString
        End Sub
        ''' <summary>
        ''' Only iClasse and iErr reach the query class; the instance this method runs on is not
        ''' read.
        ''' </summary>
        Public Function _GetRecord(ByVal iClasse As MAG_ANAGRAFICA_MAGAZZINI, ByVal iFlagLike As Boolean, ByRef iErr As String) As DataTable
            Dim oDato As New DATABASE.Query.DATI.MAG.ANAGRAFICA_MAGAZZINI
            Return oDato.GetRecord(iClasse, iErr)
        End Function

        ''' <summary>
        ''' Each of these three methods passes the whole object to the query class and returns that
        ''' class's Boolean unchanged.
        ''' </summary>
        Public Function _inserisci(ByVal iclasse As MAG_ANAGRAFICA_MAGAZZINI, ByRef iErrore As String) As Boolean
            Dim ContaffariDatabase As New DATABASE.Query.DATI.MAG.ANAGRAFICA_MAGAZZINI
            Return ContaffariDatabase._InsertNewRow(iclasse, iErrore)
        End Function

        Public Function _Modifica(ByVal iclasse As MAG_ANAGRAFICA_MAGAZZINI, ByRef iErrore As String) As Boolean
            Dim ContaffariDatabase As New DATABASE.Query.DATI.MAG.ANAGRAFICA_MAGAZZINI
            Return ContaffariDatabase._UpdateRowById(iclasse, iErrore)
        End Function

        Public Function _Cancella(ByVal iclasse As MAG_ANAGRAFICA_MAGAZZINI, ByRef iErrore As String) As Boolean
            Dim ContaffariDatabase As New DATABASE.Query.DATI.MAG.ANAGRAFICA_MAGAZZINI
            Return ContaffariDatabase._DeleteRowById(iclasse, iErrore)
        End Function

        ''' <summary>
        ''' iDT goes to Dbbind.InsertMassivo together with the literal table name, so renaming the
        ''' table means changing this string.
        ''' </summary>
        Public Function _InsertMassivo(ByRef iDT As DataTable, ByRef Err As String) As Boolean
            Return Query.Application.Dbbind.InsertMassivo(iDT, "MAG_ANAGRAFICA_MAGAZZINI", Err)
        End Function

    End Class


End Namespace
