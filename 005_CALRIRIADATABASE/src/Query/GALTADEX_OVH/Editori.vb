' Loads every row of the Editori table into a DataTable for the given social year and test flag,
' using Dbbind.PopolaOVH.
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports CALRIRIA.DATABASE.Query.Application
Imports CALRIRIA.DATABASE.Mapping.OVH.GALTADEX.TBL
Imports CALRIRIA.DATABASE.Mapping.OVH.ServiziEditoriali

Namespace Query.GALTADEX_OVH
Public Class Editori


    Public Function GetEditori(ByVal iIdAnnoSociale As Integer, ByVal iFlagTest As Boolean, ByRef iErr As String) As DataTable
        Dim vErr As String = ""


        'costruisco la query per caricare la data table del pannello
        Dim sSQL = "SELECT *     FROM Editori "


        Try
            'apro la connessione con il Server
            Dim dt As DataTable = Dbbind.PopolaOVH(sSQL, iIdAnnoSociale, iFlagTest, vErr)
            iErr = vErr
            Return dt

        Catch ex As Exception
            ' On exception iErr gets the message and Nothing is returned; otherwise iErr carries
            ' whatever PopolaOVH reported.
            vErr = ex.Message.ToString
            iErr = vErr

            Return Nothing
        End Try

    End Function

End Class
End Namespace
