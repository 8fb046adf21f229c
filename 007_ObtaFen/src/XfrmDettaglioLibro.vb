' Shows the details of one book, looked up by its ISBN code. cerca opens a SQL Server connection
' from GetConnectionString and runs a parameterised query on Libri, joined to Materie and Editori
' for the subject and publisher names. It then copies the non-null columns into the form's text
' boxes. When nothing matches, it warns the user, blanks the ISBN box and puts the focus back
' there. Pulisci_Campi empties the same boxes.
Imports DevExpress.XtraEditors
Imports DevExpress.Utils
Imports System
Imports System.Math
Imports System.Data
Imports System.Data.OleDb
Imports System.Data.SqlClient

Public Class XfrmDettaglioLibro


    Private Sub cerca(ByVal strCodice As String)
        Dim conn As SqlConnection
        Dim cmd As SqlCommand
        Dim dr As SqlDataReader = Nothing
        Dim strConn As String = GetConnectionString()
        Dim SQL As String

        conn = New SqlConnection(strConn)
        cmd = New SqlCommand
        Try
        conn.Open()

        SQL = "SELECT Libri.CodISBN, Libri.CdPar, Libri.Autore, Libri.DEPAR as Titolo, Libri.CodMat, Materie.DESCRI as Materia, Libri.CodEd, Editori.Editore, "
        SQL = SQL & " Libri.CodOpe, Libri.Vol, Libri.VolB, Libri.Euro as Prezzo, Libri.DatPre, Libri.Data, Libri.Pagine, Libri.Pagine1, Libri.Novita"
        ' The outer joins keep a book whose subject or publisher code has no match; Materia or
        ' Editore then come back as DBNull and are skipped below.
        SQL = SQL & " FROM  Libri LEFT OUTER JOIN Materie ON Libri.CODMAT = Materie.COD "
        SQL = SQL & " LEFT OUTER JOIN Editori ON Libri.CODED = Editori.CODED"

        SQL = SQL & " Where CodISBN=@CodISBN"
        cmd.CommandText = SQL
        cmd.Connection = conn
        cmd.CommandType = CommandType.Text
        ' A Nothing code is sent as an empty string, so the parameter always carries a string
        ' value.
        cmd.Parameters.AddWithValue("@CodISBN", If(strCodice, ""))
        dr = cmd.ExecuteReader

        If dr.HasRows = True Then
            ' If several rows share the code, each one overwrites the boxes and the last row read
            ' wins.
            While dr.Read()
                ' A null column leaves the box's current text untouched, so text from an earlier
                ' lookup can remain there.
                If IsDBNull(dr.Item("CodISBN")) = False Then
                    Me.txtCodISBN.Text = dr.Item("CodISBN")
                End If
                If IsDBNull(dr.Item("Titolo")) = False Then
                    Me.txtTitolo.Text = dr.Item("Titolo")
                End If
                If IsDBNull(dr.Item("Autore")) = False Then
                    Me.txtAutore.Text = dr.Item("Autore")
                End If

                If IsDBNull(dr.Item("Materia")) = False Then
                    Me.txtMateria.Text = dr.Item("Materia")
                End If
                If IsDBNull(dr.Item("Editore")) = False Then
                    Me.txtEditore.Text = dr.Item("Editore")
                End If

                If IsDBNull(dr.Item("Vol")) = False Then
                    Me.txtVol.Text = dr.Item("Vol")
                End If

                If IsDBNull(dr.Item("Prezzo")) = False Then
                    Me.txtPrezzo.Text = dr.Item("Prezzo")
                End If
                If IsDBNull(dr.Item("DatPre")) = False Then
                    Me.txtDataPrezzo.Text = dr.Item("DatPre")
                End If

                If IsDBNull(dr.Item("Pagine")) = False Then
                    Me.txtPagine.Text = dr.Item("Pagine")
                End If

            End While
        Else
            MsgBox("Libro non presente in archivio.", MsgBoxStyle.Critical, "Attenzione...")
            Me.txtCodISBN.Text = ""
            Me.txtCodISBN.Focus()
        End If
        Finally
            ' dr is still Nothing if Open or ExecuteReader throws, hence the check; the reader is
            ' closed before its connection.
            If dr IsNot Nothing Then dr.Close()
            conn.Close()
        End Try
    End Sub


    ''' <summary>
    ''' Clears the same nine boxes that cerca fills.
    ''' </summary>
    Private Sub Pulisci_Campi()
        'PULSCO L'INTERFACCIA X INSERIMENTO NUOVO
        Me.txtCodISBN.Text = ""
        Me.txtEditore.Text = ""
        Me.txtAutore.Text = ""
        Me.txtTitolo.Text = ""
        Me.txtMateria.Text = ""
        Me.txtPagine.Text = ""
        Me.txtVol.Text = ""
        Me.txtPrezzo.Text = ""
        Me.txtDataPrezzo.Text = ""
    End Sub

    Private Sub GroupControl1_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles GroupControl1.Paint

    End Sub
End Class
