' Holds one row of the docent timetable table as public fields: an id, the docent code, one string
' per weekday field and CodFis. Most operations create a new DocenteOrario for each call and
' return its result, so nothing is kept between calls. The id constructor reads the first matching
' row into the fields. _GetSchema gives an empty typed table, and _InsertMassivo writes such a
' table through Dbbind under the name tbl_docenteorari.
Imports CALRIRIA.DATABASE.Query
Imports CALRIRIA.DATABASE.Query.DATI.TBL
Namespace Mapping.DATI.TBL

    Public Class TBL_DOCENTEORARIO

        Public Id As Integer = -1
        Public Codice_Docenti As String = ""
        Public lun As String = ""
        Public mar As String = ""
        Public mer As String = ""
        Public gio As String = ""
        Public ven As String = ""
        Public Sab As String = ""
        Public CodFis As String = ""

        ''' <summary>
        ''' Sets the same defaults as the initializers, giving an empty record with Id -1.
        ''' </summary>
        Sub New()
            Id = -1
            Codice_Docenti = ""
            lun = ""
            mar = ""
            mer = ""
            gio = ""
            ven = ""
            Sab = ""
            CodFis = ""
        End Sub
        ''' <summary>
        ''' Loads the row for iid. With a Nothing or empty result, the fields stay empty and Id
        ''' keeps iid, so callers must check iErrore or the fields to detect a miss.
        ''' </summary>
        Sub New(ByVal iid As Integer, ByRef iErrore As String)
            ' Id is assigned before the lookup because Me is passed to GetRecord with iFlagLike
            ' False.
            Id = iid
            Dim objDati As DocenteOrario = New DocenteOrario


            Dim dt As DataTable = objDati.GetRecord(Me, False, iErrore)
            If dt Is Nothing OrElse dt.Rows.Count = 0 Then
                Exit Sub
            Else

                Try
                    ' A missing or unconvertible id column is ignored and Id keeps iid.
                    Id = dt.Rows(0)("id")
                Catch ex As Exception

                End Try
                ' Only the first row is read. Every remaining field is a String filled with
                ' ToString, so DBNull values become "" and do not throw, but a missing column
                ' still throws out of the constructor.
                Codice_Docenti = dt.Rows(0)("Codice_Docenti").ToString
                lun = dt.Rows(0)("lun").ToString
                mar = dt.Rows(0)("mar").ToString
                mer = dt.Rows(0)("mer").ToString
                gio = dt.Rows(0)("gio").ToString
                ven = dt.Rows(0)("ven").ToString
                Sab = dt.Rows(0)("Sab").ToString
                CodFis = dt.Rows(0)("CodFis").ToString
            End If
        End Sub

        ''' <summary>
        ''' Returns the table from DocenteOrario.GetRecord for iClasse and iFlagLike unchanged. The
        ''' constructor handles Nothing and empty results the same way.
        ''' </summary>
        Public Function _GetRecord(ByVal iClasse As TBL_DOCENTEORARIO,
                                    ByVal iFlagLike As Boolean, ByRef iErr As String) As DataTable
            Dim dtR As DataTable
            Dim ObjDati As New DocenteOrario
            dtR = ObjDati.GetRecord(iClasse, iFlagLike, iErr)
            Return dtR
        End Function


        ''' <summary>
        ''' The four text arguments are passed to GetParametrico as given.
        ''' </summary>
        Public Function _GetParametrico(ByVal iCampo As String, ByVal iWhere As String, ByVal iGroupBy As String, ByVal iOrderBy As String, ByRef iErrore As String) As DataTable
            Dim dtR As DataTable
            Dim ObjDati As New DocenteOrario
            dtR = ObjDati.GetParametrico(iCampo, iWhere, iGroupBy, iOrderBy, iErrore)
            Return dtR

        End Function


        ''' <summary>
        ''' Replaces DtSchema with an empty table named TBL_DOCENTEORARIO in which only id is Int32
        ''' and every other column is a String. Returns False only if adding a column throws, and
        ''' iErrore is never assigned.
        ''' </summary>
        Public Function _GetSchema(ByRef DtSchema As DataTable, ByRef iErrore As String) As Boolean
            Try
                DtSchema = New DataTable("TBL_DOCENTEORARIO")
                DtSchema.Columns.Add("id", Type.GetType("System.Int32"))
                DtSchema.Columns.Add("Codice_Docenti", Type.GetType("System.String"))
                DtSchema.Columns.Add("lun", Type.GetType("System.String"))
                DtSchema.Columns.Add("mar", Type.GetType("System.String"))
                DtSchema.Columns.Add("mer", Type.GetType("System.String"))
                DtSchema.Columns.Add("gio", Type.GetType("System.String"))
                DtSchema.Columns.Add("ven", Type.GetType("System.String"))
                DtSchema.Columns.Add("sab", Type.GetType("System.String"))
                DtSchema.Columns.Add("CodFis", Type.GetType("System.String"))
            Catch ex As Exception
                Return False
            End Try
            Return True
        End Function


        ''' <summary>
        ''' Insert and the ById update and delete each use a fresh DocenteOrario and return its
        ''' Boolean.
        ''' </summary>
        Public Function _inserisci(ByVal iclasse As TBL_DOCENTEORARIO, ByRef iErrore As String) As Boolean
            Dim objDati As New DocenteOrario
            Return objDati._InsertNewRow(iclasse, iErrore)
        End Function
        Public Function _Modifica(ByVal iclasse As TBL_DOCENTEORARIO, ByRef iErrore As String) As Boolean
            Dim objDati As New DocenteOrario
            Return objDati._UpdateRowById(iclasse, iErrore)
        End Function
        ''' <summary>
        ''' Calls the update method named by CodFisDocente instead of by Id, so the CodFis value of
        ''' iclasse matters here.
        ''' </summary>
        Public Function _ModificaByCodFisDocente(ByVal iclasse As TBL_DOCENTEORARIO, ByRef iErrore As String) As Boolean
            Dim objDati As New DocenteOrario
            Return objDati._UpdateRowByCodFisDocente(iclasse, iErrore)
        End Function

        Public Function _Cancella(ByVal iclasse As TBL_DOCENTEORARIO, ByRef iErrore As String) As Boolean
            Dim objDati As New DocenteOrario
            Return objDati._DeleteRowById(iclasse, iErrore)
        End Function


        Public Function _CancellaidIn(ByVal idIn As String, ByRef iErrore As String) As Boolean
            Dim objDati As New DocenteOrario
            Return objDati._DeleteRowById_IN(idIn, iErrore)
        End Function

        ''' <summary>
        ''' The single code and the IN variant pass their string unmodified. The TBLSWP variant
        ''' below takes a DataTable instead.
        ''' </summary>
        Public Function _Cancella_ByCodFisDocente(ByVal iCodiceFiscale As String, ByRef iErrore As String) As Boolean
            Dim objDati As New DocenteOrario
            Return objDati._DeleteRowBy_CodFis(iCodiceFiscale, iErrore)
        End Function

        Public Function _Cancella_ByCodFisDocente_IN(ByVal iCodiceFiscale As String, ByRef iErrore As String) As Boolean
            Dim objDati As New DocenteOrario
            Return objDati._DeleteRowBy_CodFisDocente_IN(iCodiceFiscale, iErrore)
        End Function

        Public Function _Cancella_ByCodFisDocenteIN_TBLSWP(ByVal iDtinsert As DataTable, ByRef iErrore As String) As Boolean
            Dim objdati As New DocenteOrario
            Return objdati._DeleteRowBy_CodFisDocente_IN_TBLSWP(iDtinsert, iErrore)
        End Function

        ''' <summary>
        ''' Writes iDT through Dbbind using the table name tbl_docenteorari.
        ''' </summary>
        Public Function _InsertMassivo(ByRef iDT As DataTable, ByRef Err As String) As Boolean
            Return Dbbind.InsertMassivo(iDT, "tbl_docenteorari", Err)

        End Function
    End Class

End Namespace
