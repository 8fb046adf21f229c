
' Holds one teacher-notes record as public fields and moves it to and from the database through
' Query.DATI.TBL.Docente_Note. The loading constructor blanks all fields, sets Codice and passes
' the object itself to GetRecord as the filter with an empty ordering. It then copies row 0 into
' the fields. The other methods forward their arguments to a fresh Docente_Note or, for bulk
' insert, to Dbbind.
Namespace Mapping.DATI.TBL
    Public Class TBL_DOCENTE_NOTE

        Public Codice As String = ""
        Public Nome As String = ""
        Public Cognome As String = ""
        Public Denominazione As String = ""
        Public Mail As String = ""
        Public Tel As String = ""
        Public Note As String = ""
        Public DAtaIns As Date = Nothing
        Public DataMod As Date = Nothing

        Sub New()
            Codice = ""
            Nome = ""
            Cognome = ""
            Denominazione = ""
            Mail = ""
            Tel = ""
            Note = ""
            DAtaIns = Nothing
            DataMod = Nothing

        End Sub

        ''' <summary>
        ''' Loads the notes keyed by iCodice. When no row comes back Codice is cleared, so an empty
        ''' Codice after construction means nothing was loaded. Unlike the teacher lookup, this
        ''' GetRecord takes no iFlagLike argument.
        ''' </summary>
        Public Sub New(iCodice As String, ByRef iErrore As String)
            Me.Codice = ""
            Me.Nome = ""
            Me.Cognome = ""
            Me.Denominazione = ""
            Me.Mail = ""
            Me.Tel = ""
            Me.Note = ""
            Me.DAtaIns = Nothing
            Me.DataMod = Nothing

            ' --------------------------------------------------------- Popola proprietà se il record esiste 
            Me.Codice = iCodice
            Dim DO_Tabella As New Query.DATI.TBL.Docente_Note

            Dim Dt_F As DataTable = DO_Tabella.GetRecord(Me, "", iErrore)

            If Dt_F Is Nothing OrElse Dt_F.Rows.Count = 0 Then
                Me.Codice = ""

            Else
                ' A null Codice makes the String assignment throw. The empty Catch then keeps
                ' iCodice as the key.
                Try
                    ' ----------------------------------------------------------------------------------------------------- Azzera la classe e popolala poi 
                    Me.Codice = Dt_F.Rows(0)("Codice")

                Catch ex As Exception
                End Try


                Me.Nome = Dt_F.Rows(0)("Nome").ToString
                Me.Cognome = Dt_F.Rows(0)("Cognome").ToString
                Me.Denominazione = Dt_F.Rows(0)("Denominazione").ToString
                ' The row is read as TEL while _GetSchema names the column Tel. DataRow lookup by
                ' name falls back to a case-insensitive match, so both refer to the same column.
                Me.Tel = Dt_F.Rows(0)("TEL").ToString
                Me.Mail = Dt_F.Rows(0)("Mail").ToString
                Me.Note = Dt_F.Rows(0)("Note").ToString
                ' Neither date has a Try. A null DAtaIns or DataMod is skipped and leaves the
                ' field at Nothing.
                If Not IsDBNull(Dt_F.Rows(0)("DAtaIns")) Then Me.DAtaIns = CDate(Dt_F.Rows(0)("DAtaIns").ToString)
                If Not IsDBNull(Dt_F.Rows(0)("DataMod")) Then Me.DataMod = CDate(Dt_F.Rows(0)("DataMod").ToString)

            End If

        End Sub


        Public Function _GetParametrico(iCampo As String, iWhere As String, iGroupBy As String, iOrderBy As String,
                                        ByRef iErrore As String) As DataTable

            Dim DO_Tabella As New Query.DATI.TBL.Docente_Note
            Dim DT As DataTable = DO_Tabella.GetParametrico(iCampo, iWhere, iGroupBy, iOrderBy, iErrore)
            Return DT

        End Function
        ''' <summary>
        ''' Runs the same query as the constructor, but with a caller-built filter and ordering, and
        ''' returns the whole table.
        ''' </summary>
        Public Function _getRecord(iClasse As TBL_DOCENTE_NOTE, iOrderBy As String, ByRef iErrore As String) As DataTable
            Dim DO_Tabella As New Query.DATI.TBL.Docente_Note
            Return DO_Tabella.Getrecord(iClasse, iOrderBy, iErrore)

        End Function
        ''' <summary>
        ''' Builds an empty TBL_DOCENTE_NOTE table and returns False if any column add throws. Tel
        ''' comes before Mail here, unlike the field order, so code that reads columns by position
        ''' must follow this order.
        ''' </summary>
        Public Function _GetSchema(ByRef DtSchema As DataTable, ByRef iErrore As String) As Boolean
            Try

                DtSchema = New DataTable("TBL_DOCENTE_NOTE")
                DtSchema.Columns.Add("Codice", Type.GetType("System.String"))
                DtSchema.Columns.Add("Nome", Type.GetType("System.String"))
                DtSchema.Columns.Add("Cognome", Type.GetType("System.String"))
                DtSchema.Columns.Add("Denominazione", Type.GetType("System.String"))
                DtSchema.Columns.Add("Tel", Type.GetType("System.String"))
                DtSchema.Columns.Add("Mail", Type.GetType("System.String"))
                DtSchema.Columns.Add("Note", Type.GetType("System.String"))
                DtSchema.Columns.Add("DAtaIns", Type.GetType("System.DateTime"))
                DtSchema.Columns.Add("DataMod", Type.GetType("System.DateTime"))

            Catch ex As Exception
                Return False
            End Try
            Return True

        End Function

        Public Function _inserisci(iclasse As TBL_DOCENTE_NOTE, ByRef iErrore As String) As Boolean
            Dim Obj As New Query.DATI.TBL.Docente_Note
            Return Obj._InsertNewRow(iclasse, iErrore)

        End Function

        Public Function _Modifica(iclasse As TBL_DOCENTE_NOTE, ByRef iErrore As String) As Boolean
            Dim Obj As New Query.DATI.TBL.Docente_Note
            Return Obj._UpdateRowById(iclasse, iErrore)

        End Function

        Public Function _Cancella(iclasse As TBL_DOCENTE_NOTE, ByRef iErrore As String) As Boolean
            Dim Obj As New Query.DATI.TBL.Docente_Note
            Return Obj._DeleteRowById(iclasse, iErrore)

        End Function

        ''' <summary>
        ''' Bulk-inserts iDT through Dbbind under the literal name TBL_DOCENTE_NOTE, the same name
        ''' _GetSchema gives its table.
        ''' </summary>
        Public Function _InsertMassivo(ByRef iDT As DataTable, ByRef Err As String) As Boolean
            Return CALRIRIA.DATABASE.Query.Application.Dbbind.InsertMassivo(iDT, "TBL_DOCENTE_NOTE", Err)
        End Function

    End Class

End Namespace
