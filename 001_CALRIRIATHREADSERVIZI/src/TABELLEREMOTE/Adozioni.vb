Imports CALRIRIA.DATABASE.Mapping.OVH.ServiziEditoriali
Imports CALRIRIA.DATABASE.Mapping.DATI
Imports CALRIRIA.STRUTTURE


Namespace TABELLEREMOTE
''' <summary>
''' Marks school-type flags on a caller's province array using a remote table, and counts how many
''' remote exports still need downloading. Both functions are shared and create their own
''' data-access object for each call. Errors come back through a ByRef string, and the return value
''' signals success or a count.
''' </summary>
Public Class Adozioni

    ''' <summary>
    ''' Same flag merge as the local version. The provinces here come from the remote service for
    ''' iAnnoConnessione.
    ''' </summary>
    Public Shared Function GetElencoTipoScuoleProvincia(ByVal idAgenzia As Integer, iAnnoConnessione As Integer, ByRef iStrutturaTipoScuole As STRUTTURE.TipoScuola.Province(), ByVal iFlagTest As Boolean, ByRef IErrore As String) As Boolean
        Dim oAgzPro As AgenzieProvince
        oAgzPro = New AgenzieProvince()

        IErrore = ""
        ' IErrore is cleared first, so any text in it after the query means the query failed.
        Dim dt As DataTable = oAgzPro._GetRecordTipoScuola(idAgenzia, iAnnoConnessione, iFlagTest, IErrore)

        If IErrore.Trim.Length > 0 Then
            Return False
        Else
            If dt IsNot Nothing AndAlso dt.Rows.Count > 0 Then
                For i As Integer = 0 To dt.Rows.Count - 1
                    ' Each table row is matched against the array by province id, and Exit For
                    ' stops at the first matching entry.
                    For ii As Integer = 0 To iStrutturaTipoScuole.Length - 1
                        If iStrutturaTipoScuole(ii).IdProvincia = dt.Rows(i).Item("IDPROVINCIA") Then
                            ' A column equal to 1 sets its flag. Any other value leaves the flag
                            ' as it was, so flags are never cleared here.
                            If CInt(dt.Rows(i)("SCUOLESU")) = 1 Then iStrutturaTipoScuole(ii).ScuoleSU = True
                            If CInt(dt.Rows(i)("ScuoleMM")) = 1 Then iStrutturaTipoScuole(ii).ScuoleMM = True
                            If CInt(dt.Rows(i)("ScuoleEE")) = 1 Then iStrutturaTipoScuole(ii).ScuoleEE = True

                            Exit For
                        End If
                    Next
                Next
                Return True
            Else
                ' A missing or empty table returns False even when IErrore is still empty.
                Return False
            End If
        End If
    End Function

    ''' <summary>
    ''' Remote exports minus local imports: 12 remote and 9 imported gives 3. A negative remote
    ''' count returns -1.
    ''' </summary>
    Public Shared Function GetNumeroFileDaScaricare(ByVal idAgenzia As Integer, iPartitaIva As String, iAnnoConnessione As Integer, iNumeroImportLocale As Integer, ByVal iFlagTest As Boolean, ByRef iErrore As String) As Integer
        Dim oAna As AgenzieAlnerel
        oAna = New AgenzieAlnerel()

        Dim iNumeroExpRemoti As Integer = oAna._GetNumeroExport(idAgenzia, idAgenzia, iAnnoConnessione, iFlagTest, iErrore)
        ' Any negative remote count becomes -1.
        If iNumeroExpRemoti < 0 Then
            Return -1
        Else
            ' The result is not floored at zero, so 5 remote and 7 local imports give -2.
            Return iNumeroExpRemoti - iNumeroImportLocale
        End If


    End Function

End Class
End Namespace
