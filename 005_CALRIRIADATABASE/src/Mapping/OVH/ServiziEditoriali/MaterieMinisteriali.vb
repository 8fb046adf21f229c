' Holds one row of a subject list as five public fields and forwards the import read to the
' MaterieMinisteriali query, passing a filled instance along with the year.
Imports CALRIRIA.DATABASE.Query.Application
Imports CALRIRIA.DATABASE.Query.GALTADEX_OVH
Imports CALRIRIA.DATABASE.Query.GALTADEX

Namespace Mapping.OVH.ServiziEditoriali
Public Class MaterieMinisteriali

#Region "Property Class"

    Public DATA As Date
    Public COD As String
    Public DESCRI As String
    Public CONTROLLO As String
    Public Sort As Integer


#End Region

    ''' <summary>
    ''' Strings start empty, Sort at 0, and DATA at Date.MinValue through Nothing.
    ''' </summary>
    Sub New()


        Me.DATA = Nothing
        Me.COD = ""
        Me.DESCRI = ""
        Me.CONTROLLO = ""
        Me.Sort = 0

        Me.DATA = Nothing
        Me.COD = ""
        Me.DESCRI = ""
        Me.CONTROLLO = ""
        Me.Sort = 0


    End Sub


    ''' <summary>
    ''' Returns the query's table unchanged for iClasse, the year and the test flag.
    ''' </summary>
    Public Function _GetRecordToImport(ByVal iClasse As MaterieMinisteriali, ByVal iAnnoScolastico As Integer, ByVal iFlagTest As Boolean, ByVal iOrderBy As String, ByRef iErr As String) As DataTable
        Dim ClsQuery As New Query.GALTADEX_OVH.MaterieMinisteriali
        Return ClsQuery.GetMaterieMinisterialitoImport(iClasse, iAnnoScolastico, iFlagTest, iErr)
    End Function

    Public Function _UpdateRow(ByVal iClasse As SediScolastiche, ByVal iannoSociale As Integer, ByVal iFlagtest As Boolean, ByRef iErrore As String) As Boolean
        Dim ClsQuery As New Query.GALTADEX_OVH.SediScolastiche
        Return ClsQuery._UpdateRow(iClasse, iannoSociale, iFlagtest, iErrore)
    End Function

End Class


End Namespace
