' Holds the fields of one TBL_RaggDistrProm row and the operations used to rebuild that table in
' bulk. GetSchema builds an empty DataTable with matching columns, _InsertMassivo writes such a
' table through Dbbind.InsertMassivo, and _Truncate empties the stored table through the query
' class. Nothing here ties these calls together, so a full reload depends on the caller truncating
' before inserting.
Imports System.Data
Imports CALRIRIA.DATABASE.Query.DATI
Imports CALRIRIA.DATABASE.Query.Application

Namespace Mapping.DATI.TBL
    Public Class TBL_RaggDistrProm
        Public DATA As Date 'STORICO
        Public DISPRO As String = "" 'DISTRIBUTORI RAGG.PROMOZIONALE 
        Public CODED As Double = -1 'CODICE EDITORE
        Public CODICE As Integer = -1
        Public TIPSCU As String = "" ' SCUOLA ELEMENTARE O MEDIA
        Public ZONA As String = "" 'NORD, CENTRO, SUD, ISOLE
        Public REGIONE As String = ""
        Public ESPORT As String = "" 'ESPORT
        Public CONTROLLO As String = "" 'CONTROLLO
        Public ControlloLetti As String = "" 'CONTROLLO SOLO CON TIPO DI AGOSTO

        ''' <summary>
        ''' Runs after the field initializers, so CODED ends at 0 here even though its declaration
        ''' gives -1. DATA becomes DateTime.MinValue.
        ''' </summary>
        Public Sub New()
            Me.DATA = Nothing
            Me.DISPRO = ""
            Me.CODED = 0
            Me.CODICE = -1
            Me.TIPSCU = ""
            Me.ZONA = ""
            Me.REGIONE = ""
            Me.ESPORT = ""
            Me.CONTROLLO = ""
            Me.ControlloLetti = ""
        End Sub

        ''' <summary>
        ''' Unlike the other schema builders, this one copies the exception message into Err. ris
        ''' starts True and turns False only in the Catch. Rows must be filled by column name, and
        ''' the columns follow the field order.
        ''' </summary>
        Public Function GetSchema(ByRef dtSchema As DataTable, ByRef Err As String) As Boolean
            Dim ris As Boolean = True
            Try
                dtSchema = New DataTable("TBL_RaggDistrProm")
                dtSchema.Columns.Add("Data", GetType(Date))
                dtSchema.Columns.Add("DISPRO", GetType(String))
                dtSchema.Columns.Add("CODED", GetType(System.Double))
                dtSchema.Columns.Add("CODICE", GetType(Integer))
                dtSchema.Columns.Add("TIPSCU", GetType(String))
                dtSchema.Columns.Add("ZONA", GetType(String))
                dtSchema.Columns.Add("REGIONE", GetType(String))
                dtSchema.Columns.Add("ESPORT", GetType(String))
                dtSchema.Columns.Add("CONTROLLO", GetType(String))
                dtSchema.Columns.Add("ControlloLetti", GetType(String))

            Catch ex As Exception
                Err = ex.Message
                ris = False
            End Try
            Return ris
        End Function

        Public Function _InsertMassivo(ByRef iDT As DataTable, ByRef Err As String) As Boolean
            Dim ris As Boolean
            ' The target name is the same as the DataTable name from GetSchema.
            ris = Dbbind.InsertMassivo(iDT, "TBL_RaggDistrProm", Err)
            Return ris
        End Function

        ''' <summary>
        ''' The result is the Boolean from the query class's _truncate, and Err carries its message.
        ''' </summary>
        Public Function _Truncate(ByRef Err As String)
            Dim bRis As Boolean = False
            Dim CDati As New Query.DATI.TBL.TBL_RaggDistrProm

            bRis = CDati._truncate(Err)
            Return bRis
        End Function

    End Class
End Namespace
