' Reads the DATA, COD, DESCRI, CONTROLLO and Sort columns of MaterieMinisteriali into a DataTable,
' optionally limited to one COD.
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports CALRIRIA.DATABASE.Query.Application
Imports CALRIRIA.DATABASE.Mapping.OVH.ServiziEditoriali

Namespace Query.GALTADEX_OVH
Public Class MaterieMinisteriali


    Public Function GetMaterieMinisterialitoImport(ByVal cClasse As CALRIRIA.DATABASE.Mapping.OVH.ServiziEditoriali.MaterieMinisteriali,
                                                      ByVal iIdAnnoSociale As Integer,
                                                      ByVal iFlagTest As Boolean,
                                                      ByRef iErr As String) As DataTable

        'costruisco la query per caricare la data table del pannello
        Dim sSQL = "SELECT DATA,COD,DESCRI,CONTROLLO,Sort  FROM MaterieMinisteriali WHERE 1=1"
        ' The COD filter is added only when COD is not blank after trimming, but the compared
        ' value itself is not trimmed. A COD of "  " returns every row.
        sSQL += IIf(cClasse.COD.Trim.Length > 0, " And COD='" & cClasse.COD.Replace("'", "''") & "'", "")
        Try
            'apro la connessione con il Server
            Return Dbbind.PopolaOVH(sSQL, iIdAnnoSociale, iFlagTest, iErr)
        Catch ex As Exception
            ' Any exception returns Nothing, with the message in iErr.
            iErr = ex.Message.ToString

            Return Nothing
        End Try
    End Function


End Class
End Namespace
