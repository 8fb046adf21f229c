Namespace Query.GALTADEX_OVH.GALTADEX.TBL

    ''' <summary>
    ''' Read-only lookup over GALTADEX_Tbl_MaterieSidi.
    ''' </summary>
    Public Class MaterieSidi

        ''' <summary>
        ''' Each non-empty field of iClasse adds an AND equality filter, so a blank iClasse returns
        ''' the whole table. CodiceMateriaSidi is returned but never filtered on. Because IIf
        ''' evaluates both branches, every string field used here must be non-Nothing.
        ''' </summary>
        Public Function GetRecord(iClasse As Mapping.OVH.GALTADEX.TBL.TBL_MATERIESIDI, iAnnoSociale As Integer, iFlagTest As Boolean, ByRef iErr As String) As DataTable
            Dim sSQL As String
            sSQL = "SELECT [TipoIstituto] " & vbCrLf & _
                   "      ,[Classe] " & vbCrLf & _
                   "      ,[CodiceMateriaSidi] " & vbCrLf & _
                   "      ,[DescrizioneMateriaSidi] " & vbCrLf & _
                   "      ,[CodiceMateriaMinisteriale] " & vbCrLf & _
                   "      ,[SiglaDisc] " & vbCrLf & _
                   "  FROM [dbo].[GALTADEX_Tbl_MaterieSidi] " & vbCrLf & _
                   " WHERE 1=1"
            ' Classe is compared as a number without quotes, and a value of zero or less means
            ' "any class".
            sSQL = sSQL + IIf(iClasse.Classe > 0, " AND Classe=" & iClasse.Classe, "")

            sSQL = sSQL + IIf(iClasse.TipoIstituto.Trim.Length > 0, " AND TipoIstituto='" & iClasse.TipoIstituto.Trim.Replace("'", "''") & "'", "")
            sSQL = sSQL + IIf(iClasse.SiglaDisc.Trim.Length > 0, " AND SiglaDisc='" & iClasse.SiglaDisc.Trim.Replace("'", "''") & "'", "")
            sSQL = sSQL + IIf(iClasse.DescrizioneMateriaSidi.Trim.Length > 0, " AND DescrizioneMateriaSidi='" & iClasse.DescrizioneMateriaSidi.Trim.Replace("'", "''") & "'", "")
            sSQL = sSQL + IIf(iClasse.CodiceMateriaMinisteriale.Trim.Length > 0, " AND CodiceMateriaMinisteriale='" & iClasse.CodiceMateriaMinisteriale.Trim.Replace("'", "''") & "'", "")

            Try
                Return CALRIRIA.DATABASE.Query.Application.Dbbind.PopolaOVH(sSQL, iAnnoSociale, iFlagTest, iErr)
            Catch ex As Exception
                iErr = ex.Message.ToString
                Return Nothing
            End Try
        End Function

    End Class
End Namespace
