' Shared helpers that build data-access objects for adoptions and agency provinces, then return
' their results through ByRef DataTable and error-string parameters. Each call creates its own
' table object, so no state is shared between calls. One function instead sets school-type flags
' on a caller-supplied province array.
Imports CALRIRIA.STRUTTURE
Imports CALRIRIA.DATABASE.Mapping.DATI.TBL


Namespace TABELLELOCALI
Public Class Adozioni

    Public Shared Sub GetAdozioniRaggruppate(ByRef iDt As DataTable, ByRef iErrore As String)

        Dim oADOZ As TBL_ADOZIONI
        oADOZ = New TBL_ADOZIONI()

        ' The filter " 1=1" selects every adoption row.
        iDt = oADOZ._GetParametrico(" CodScuola , Classe , Sezione, CodSperimentazione, CodSpecializzazione, Combinazione ", " 1=1", " Sezione,Classe,CodSperimentazione, CodSpecializzazione,Combinazione,CodScuola ", " Sezione,Classe", iErrore)


    End Sub

    Public Shared Sub GetAdozioniStampe(ByRef iDT As DataTable, iDtAgenzieProvince As DataTable, ByRef iErrore As String)
        Dim oADOZ As TBL_ADOZIONI
        oADOZ = New TBL_ADOZIONI()

        Dim sTmp As String = ""
        ' Joins province ids with commas, for example ids 3 and 7 give "3,7,". The trailing comma
        ' is then cut, which yields " AND Scuole.IdProvincia in (3,7)".
        For i As Integer = 0 To iDtAgenzieProvince.Rows.Count - 1
            sTmp += iDtAgenzieProvince.Rows(i)("idProvincia") & ","
        Next

        If sTmp.Trim.Length > 0 Then
            sTmp = " AND Scuole.IdProvincia in (" & sTmp.Substring(0, sTmp.Length - 1) & ")"
        Else
            sTmp = "1=1"
        End If

        iDT = oADOZ._GetElencoLibriAdozioniStatistche(oADOZ, sTmp, "")
        ' The error comes from the table object's iErrore after the query runs, not from a ByRef
        ' argument.
        iErrore = oADOZ.iErrore
    End Sub

    Public Shared Sub GetAdozioniComplete(ByRef iDt As DataTable, ByRef iErrore As String)
        Dim oADOZ As TBL_ADOZIONI
        oADOZ = New TBL_ADOZIONI()

        iErrore = ""
        iDt = oADOZ._GetRecord(oADOZ, False, iErrore)
    End Sub

    Public Shared Function GetElencoTipoScuoleProvincia(ByVal idAgenzia As Integer, iAnnoConnessione As Integer, ByRef iStrutturaTipoScuole As STRUTTURE.TipoScuola.Province(), ByRef IErrore As String) As Boolean
        Dim oAgzProv As TBL_AGENZIE_PROVINCE
        oAgzProv = New TBL_AGENZIE_PROVINCE

        oAgzProv.IdAgenzia = idAgenzia
        IErrore = ""
        Dim dt As DataTable = oAgzProv._GetElencoProvinceAgenzia(oAgzProv, False, IErrore)

        If IErrore.Trim.Length > 0 Then
            Return False
        Else
            ' Returns False on an error or when no rows come back.
            If dt IsNot Nothing AndAlso dt.Rows.Count > 0 Then
                For i As Integer = 0 To dt.Rows.Count - 1
                    For ii As Integer = 0 To iStrutturaTipoScuole.Length - 1
                        ' Each row updates only the first array entry with the same IdProvincia.
                        ' Flags are only ever set to True, so flags that are already True stay
                        ' True.
                        If iStrutturaTipoScuole(ii).IdProvincia = dt.Rows(i).Item("IDPROVINCIA") Then
                            If CInt(dt.Rows(i)("SCUOLESU")) = 1 Then iStrutturaTipoScuole(ii).ScuoleSU = True
                            If CInt(dt.Rows(i)("ScuoleMM")) = 1 Then iStrutturaTipoScuole(ii).ScuoleMM = True
                            If CInt(dt.Rows(i)("ScuoleEE")) = 1 Then iStrutturaTipoScuole(ii).ScuoleEE = True

                            Exit For
                        End If
                    Next
                Next
                Return True
            Else
                Return False
            End If
        End If
    End Function
End Class
End Namespace
