' Holds one Editori record with Double codes and text contact fields. Lookup, insert, update and
' delete each go to a newly created Editori object. Two extra lookups pass only a like flag and/or
' an ordering, with no record filter. A schema method builds an empty, typed DataTable for grouped
' results without touching the database. Bulk insert goes to Dbbind under the table name
' "Editori".
Imports CALRIRIA.DATABASE.Query.DATI.TBL

Namespace Mapping.DATI.TBL
    Public Class TBL_EDITORI


        Public CODED As Double
        Public CODAGG As Double
        Public SIGLA As String
        Public EDITORE As String
        Public EDITOREAIE As String
        Public INDI As String
        Public CAP As String
        Public COMUNE As String
        Public PRO As String
        Public GESTITO As String
        Public CODEDALT As String
        Public DISTRIB As String
        Public RAGGEDI As Double
        Public TEL As String
        Public TEL2 As String
        Public FAX As String
        Public INTERNET As String
        Public EMAIL As String

#Region "Costruttore:"
        ''' <summary>
        ''' The three Double codes start at -1 and every text field starts as an empty string.
        ''' </summary>
        Public Sub New()
            CODED = -1
            CODAGG = -1
            SIGLA = ""
            EDITORE = ""
            EDITOREAIE = ""
            INDI = ""
            CAP = ""
            COMUNE = ""
            PRO = ""
            GESTITO = ""
            CODEDALT = ""
            DISTRIB = ""
            RAGGEDI = -1
            TEL = ""
            TEL2 = ""
            FAX = ""
            INTERNET = ""
            EMAIL = ""

        End Sub
#End Region

        ''' <summary>
        ''' The record filter comes from iClasse, not from this instance; iOrdeBy is passed through
        ''' as given.
        ''' </summary>
        Public Function _GetRecord(iClasse As TBL_EDITORI, iFlagLike As Boolean, iOrdeBy As String, ByRef iErr As String) As DataTable
            Dim obj As New Editori()
            Return obj.GetRecord(iClasse, iFlagLike, iOrdeBy, iErr)
        End Function
        ''' <summary>
        ''' No record is passed, so the only filter is the like flag together with the ordering
        ''' handled inside GetRecordConAdozioni.
        ''' </summary>
        Public Function _GetRecord_ConAdozione(iFlagLike As Boolean, iOrdeBy As String, ByRef iErr As String) As DataTable
            Dim obj As New Editori()
            Return obj.GetRecordConAdozioni(iFlagLike, iOrdeBy, iErr)
        End Function
        ''' <summary>
        ''' Takes no like flag and no record: only the ordering and the error string reach
        ''' GetRecordConAdozioniConGRuppo.
        ''' </summary>
        Public Function _GetRecord_ConAdozioneConGruppo(iOrdeBy As String, ByRef iErr As String) As DataTable
            Dim obj As New Editori()
            Return obj.GetRecordConAdozioniConGRuppo(iOrdeBy, iErr)
        End Function

        ''' <summary>
        ''' Builds an empty table with eight columns in this order: ID Int32, SEL Boolean, CODED
        ''' Double, SIGLA, EDITORE, CodRaggruppato Double, GRUPPO and ISGRUPPO Boolean. CODED and
        ''' CodRaggruppato use Double, the same type as the numeric codes above. The table gets the
        ''' name "TBL_MaterieMinisteriali" as written. Callers receive no rows and fill the table
        ''' themselves.
        ''' </summary>
        Public Function _GetSchemaAdozioniConGruppo() As DataTable
            Try
                Dim x As New DataTable("TBL_MaterieMinisteriali")
                x.Columns.Add("ID", System.Type.GetType("System.Int32"))
                x.Columns.Add("SEL", System.Type.GetType("System.Boolean"))
                x.Columns.Add("CODED", System.Type.GetType("System.Double"))
                x.Columns.Add("SIGLA", System.Type.GetType("System.String"))
                x.Columns.Add("EDITORE", System.Type.GetType("System.String"))
                x.Columns.Add("CodRaggruppato", System.Type.GetType("System.Double"))
                x.Columns.Add("GRUPPO", System.Type.GetType("System.String"))
                x.Columns.Add("ISGRUPPO", System.Type.GetType("System.Boolean"))
                Return x

            Catch ex As Exception
                Return Nothing
            End Try

        End Function


        Public Function _inserisci(iclasse As TBL_EDITORI, ByRef iErrore As String) As Boolean
            Dim operationManager As New Editori()
            Return operationManager._InsertNewRow(iclasse, iErrore)

        End Function

        Public Function _Modifica(iclasse As TBL_EDITORI, ByRef iErrore As String) As Boolean
            Dim operationManager As New Editori()
            Return operationManager._UpdateRowById(iclasse, iErrore)

        End Function

        Public Function _Cancella(iclasse As TBL_EDITORI, ByRef iErrore As String) As Boolean
            Dim operationManager As New Editori()
            Return operationManager._DeleteRowById(iclasse, iErrore)

        End Function

        ''' <summary>
        ''' The table name is fixed as "Editori". The DataTable and error string are passed ByRef to
        ''' Dbbind.InsertMassivo.
        ''' </summary>
        Public Function _InsertMassivo(ByRef iDT As DataTable, ByRef Err As String) As Boolean
            Return Query.Application.Dbbind.InsertMassivo(iDT, "Editori", Err)
        End Function

    End Class
End Namespace
