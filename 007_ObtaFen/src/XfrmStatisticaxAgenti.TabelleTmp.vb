' Builds a temporary SQL Server table of adoption rows joined with their book data, filtered by a
' checkbox on the form. It also produces WHERE fragments that restrict schools by province, CodEd
' and CodTipoScuola, based on which school-type counts the current row of a data reader reports. A
' small structure pairs two strings, Campo and Field. The table builder opens and closes its own
' connection, while the fragment builder reads only the current row of a reader supplied by its
' caller.
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraGrid.Columns
Imports System
Imports System.Data
Imports System.Linq
Imports System.Windows.Forms
Imports System.Data.SqlClient
Imports Microsoft
Imports Microsoft.VisualBasic
Imports System.Drawing.Color
Imports System.ComponentModel.DataObjectMethodType

Partial Public Class XfrmStatisticaxAgenti
    Inherits DevExpress.XtraEditors.XtraForm


    ''' <summary>
    ''' Replaces the table named by tmpAdozioni in one batch. The IF EXISTS check drops it only when
    ''' it is a user table, then SELECT INTO recreates it, so each call rebuilds the table under the
    ''' current checkbox filter.
    ''' </summary>
    Private Sub CreaTabelle_tmp()
        Dim rsAdozioni As SqlCommand
        Dim cnScuole As New SqlConnection(GetConnectionString)
        Dim SQLAdozioni As String

        rsAdozioni = New SqlCommand

        Try
            cnScuole.Open()

            rsAdozioni.CommandType = CommandType.Text
            ' A timeout of zero lets the batch run with no time limit, so a large copy is not cut
            ' off partway.
            rsAdozioni.CommandTimeout = 0
            rsAdozioni.Connection = cnScuole

            SQLAdozioni = "IF  EXISTS (SELECT * FROM sys.objects WHERE object_id = OBJECT_ID(N'" & tmpAdozioni & "') AND type in (N'U')) DROP TABLE " & tmpAdozioni & ";"
            SQLAdozioni = SQLAdozioni & "SELECT Adozioni.IdAdozioni, Adozioni.CodTipoScuola, Adozioni.CodScuola, Adozioni.Classe, Adozioni.Sezione, Adozioni.CodSperimentazione, Adozioni.CodSpecializzazione, "
            SQLAdozioni = SQLAdozioni & "Adozioni.Combinazione, Adozioni.CodISBN, Adozioni.CodMateria, Adozioni.CodEditore, Adozioni.NuovaAdozione, Adozioni.Consigliato, Adozioni.DaAcquistare,"
            SQLAdozioni = SQLAdozioni & "Adozioni.Disciplina, Adozioni.CodProdotto, Adozioni.AnnoAdo, Adozioni.Tipologia, Adozioni.CodTet, Adozioni.PossessoAgenti, Libri.AUTORE, Libri.DEPAR,"
            SQLAdozioni = SQLAdozioni & "Libri.CODMAT, Libri.CODED, Libri.EURO, Libri.Novita Into " & tmpAdozioni
            ' The LEFT JOIN keeps adoptions whose CodISBN has no row in Libri; their Libri columns
            ' are NULL in the new table.
            SQLAdozioni = SQLAdozioni & " FROM Adozioni LEFT JOIN Libri ON Adozioni.CodISBN = Libri.CodISBN"

            ' When checked, only rows with PossessoAgenti 'S' are kept; when unchecked, only rows
            ' with DaAcquistare 'S', so the two modes can copy different row sets.
            If chkPossesso.Checked Then
                SQLAdozioni = SQLAdozioni & " where Adozioni.PossessoAgenti='S';"
            Else
                SQLAdozioni = SQLAdozioni & " where Adozioni.DaAcquistare='S';"
            End If

            rsAdozioni.CommandText = SQLAdozioni
            rsAdozioni.ExecuteNonQuery()
        Catch ex As Exception
            ' Errors are shown to the user and then passed on, so the caller does not continue
            ' as if the table had been built.
            MsgBox("Errore:" & ex.Message)
            Throw
        Finally
            ' This runs on success and on the rethrow alike, so the connection is released either
            ' way.
            If cnScuole.State = ConnectionState.Open Then cnScuole.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Needs rsTipiIst positioned on a row with EE, MM, SU, IdProvincia and CodEd columns. Each
    ''' count above zero sets a flag, and each flag combination matches at most one branch below.
    ''' When all three or none are above zero, no branch matches and an empty string is returned.
    ''' </summary>
    Private Function ImpostaDelete(ByVal rsTipiIst As SqlDataReader) As String
        Dim hasEE As Boolean
        Dim hasMM As Boolean
        Dim hasSU As Boolean
        Dim strTipoScuola As String

        strTipoScuola = ""
        If rsTipiIst!EE > 0 Then
            hasEE = True
        Else
            hasEE = False
        End If
        If rsTipiIst!MM > 0 Then
            hasMM = True
        Else
            hasMM = False
        End If
        If rsTipiIst!SU > 0 Then
            hasSU = True
        Else
            hasSU = False
        End If

        ' Example: EE=3, MM=1, SU=0 with IdProvincia=12 and CodEd=5 gives a filter on province 12
        ' and CodEd 5 that excludes types EE, MM, 1E and 1M.
        If hasEE = True And hasMM = True And hasSU = False Then
            strTipoScuola = " Scuole.IdProvincia=" & rsTipiIst!IdProvincia & " And CodEd=" & rsTipiIst!CodEd & " And CodTipoScuola not In ('" & "EE" & "','" & "MM" & "','" & "1E" & "','" & "1M" & "')"
        End If
        ' Some branches use In and others not In; here, with only MM absent, the filter keeps just
        ' MM and 1M.
        If hasEE = True And hasMM = False And hasSU = True Then
            strTipoScuola = " Scuole.IdProvincia=" & rsTipiIst!IdProvincia & " And CodEd=" & rsTipiIst!CodEd & " And CodTipoScuola in ('" & "MM" & "','" & "1M" & "')"
        End If
        If hasEE = True And hasMM = False And hasSU = False Then
            strTipoScuola = " Scuole.IdProvincia=" & rsTipiIst!IdProvincia & " And CodEd=" & rsTipiIst!CodEd & " And CodTipoScuola not In ('" & "EE" & "','" & "1E" & "')"
        End If
        If hasEE = False And hasMM = True And hasSU = True Then
            strTipoScuola = " Scuole.IdProvincia=" & rsTipiIst!IdProvincia & " And CodEd=" & rsTipiIst!CodEd & " And CodTipoScuola in ('" & "EE" & "','" & "1E" & "')"
        End If
        If hasEE = False And hasMM = True And hasSU = False Then
            strTipoScuola = " Scuole.IdProvincia=" & rsTipiIst!IdProvincia & " And CodEd=" & rsTipiIst!CodEd & " And CodTipoScuola not in ('" & "MM" & "','" & "1M" & "')"
        End If
        If hasEE = False And hasMM = False And hasSU = True Then
            strTipoScuola = " Scuole.IdProvincia=" & rsTipiIst!IdProvincia & " And CodEd=" & rsTipiIst!CodEd & " And CodTipoScuola In('" & "EE" & "','" & "1E" & "' ,'" & "MM" & "','" & "1M" & "')"
        End If
        Return strTipoScuola
    End Function

    ''' <summary>
    ''' The constructor takes Campo first and Field second, the reverse of the declaration order, so
    ''' callers must pass arguments in that order.
    ''' </summary>
    Private Structure MyStructure
        Dim _Field As String
        Dim _Campo As String

        Public Sub New(ByRef Campo As String, _
                       ByRef Field As String)
            _Field = Field
            _Campo = Campo
        End Sub

        Public Property Campo() As String
            Get
                Return _Campo
            End Get
            Set(ByVal value As String)
                _Campo = value
            End Set
        End Property

        Public Property Field() As String
            Get
                Return _Field
            End Get
            Set(ByVal Value As String)
                _Field = Value
            End Set
        End Property

    End Structure


End Class
