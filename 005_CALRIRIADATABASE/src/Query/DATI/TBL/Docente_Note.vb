Imports System.Data
Imports System.Data.SqlClient
Imports CALRIRIA.DATABASE.PublicClass
Imports CALRIRIA.DATABASE.PublicFunction
Imports CALRIRIA.DATABASE.Mapping.DATI.TBL
Imports System.Runtime.InteropServices.marshal
Namespace Query.DATI.TBL
	''' <summary>
	''' Reads and writes rows of TBL_DOCENTI_NOTE, keyed by Codice. Each method reports failure
	''' through its ByRef error string instead of throwing, returning Nothing or False.
	''' </summary>
	Public Class Docente_Note


		''' <summary>
		''' Builds a SELECT that filters only on the non-blank fields of iClasse. The other fields
		''' of the class are ignored as filters.
		''' </summary>
		Public Function GetRecord(ByVal iClasse As TBL_DOCENTE_NOTE, ByVal iOrderBy As String, ByRef iErr As String) As DataTable
			' The WHERE 1=1 lets each optional filter start with " AND " whether or not an earlier
			' filter was added.
			Dim sel As String = "SELECT  [Codice],[Nome],[Cognome],[Denominazione], " & _
			   "       [Mail],[Tel],[Note],DataIns,DataMod " & _
			  " FROM TBL_DOCENTI_NOTE " & _
			  " WHERE 1=1"
			' Single quotes are doubled inside the literal. For example, Codice " D'A " gives "
			' AND Codice='D''A'", and a blank Codice adds nothing.
			Sel += IIf(iClasse.Codice.Trim().Length > 0, " AND Codice='" & iClasse.Codice.Trim().Replace("'", "''") & "'", "")
			Sel += IIf(iClasse.Denominazione.Trim().Length > 0, " AND Denominazione='" & iClasse.Denominazione.Trim().Replace("'", "''") & "'", "")
			' iOrderBy is appended as given, so it must be valid SQL column text.
			If iOrderBy.Trim().Length <> 0 Then
				Sel = Sel & " Order By " & iOrderBy
			End If
			Try
				' Errors that PopolaDATI writes into iErr pass straight back to the caller. Only
				' an exception reaches the catch below.
				Return Application.Dbbind.PopolaDATI(sel, iErr)
			Catch ex As Exception
				iErr = ex.Message.ToString()
				Return Nothing
			End Try
		End Function


		''' <summary>
		''' iCampi, iWhere, iGroupBy and iOrderBy are inserted verbatim. iWhere must be non-blank,
		''' because the WHERE keyword is always emitted.
		''' </summary>
		Public Function GetParametrico(ByVal iCampi As String, ByVal iWhere As String, ByVal iGroupBy As String, ByVal iOrderBy As String, ByRef err As String) As DataTable
			Dim sel As String = " SELECT " & iCampi & " FROM  TBL_DOCENTI_NOTE WHERE " & iWhere
			If (iGroupBy.Trim().Length > 0) Then
				Sel = Sel & " Group By " & iGroupBy
			End If
			If (iOrderBy.Trim().Length > 0) Then
				Sel = Sel & " Order By " & iOrderBy
			End If
			Try
				Return Application.Dbbind.PopolaDATI(sel, err)
			Catch ex As Exception
				err = ex.Message.ToString()
				Return Nothing
			End Try
		End Function


		''' <summary>
		''' Overwrites every text column of the row whose Codice matches, with upper-cased, trimmed
		''' values, and stamps DataMod with the server's getdate(). It returns True even when no row
		''' matched, because the affected-row count is not checked.
		''' </summary>
		Public Function _UpdateRowById(ByVal iClasse As TBL_DOCENTE_NOTE, ByRef iErr As String) As Boolean
			Dim str_UPDATE As String = _
				" Update TBL_DOCENTI_NOTE " & _
			   "   set nome          =@Nome " & _
			   "     ,Cognome      =@Cognome " & _
			   "     ,Denominazione       =@Denominazione " & _
			   "     ,Mail =@Mail " & _
			   "     ,Tel  =@Tel " & _
			   "     ,Note  =@Note " & _
			   "     ,DataMod=getdate()" & _
			   " Where Codice =@Codice"
			Dim cnConnection As SqlConnection = New SqlConnection()
			Try
				' Each call builds and opens its own connection from the shared connection string,
				' then closes it before returning.
				Dim stringaDiConnessione As String = PublicVariabili.Connessione._StringheDiConnessione.StringaDati
				cnConnection.ConnectionString = stringaDiConnessione
				' An open failure is reported with a fixed message rather than the exception text.
				' It returns False before any command is created.
				Try
					If cnConnection.State = ConnectionState.Closed Then
						cnConnection.Open()
					End If
				Catch
					iErr = "Attenzione !!!" & vbCrLf & " Non risulta esserci connessione con il Server" & vbCrLf & "Impossibile continuare "
					Return False
				End Try
				Dim stpCommand As SqlCommand = cnConnection.CreateCommand
				stpCommand.CommandText = str_UPDATE
				' A Nothing field makes ToUpper throw. The outer catch then returns False, with
				' the full exception text in iErr.
				stpCommand.Parameters.AddWithValue("@Nome", iClasse.Nome.ToUpper().Trim())
				stpCommand.Parameters.AddWithValue("@Cognome", iClasse.Cognome.ToUpper().Trim())
				stpCommand.Parameters.AddWithValue("@Denominazione", iClasse.Denominazione.ToUpper().Trim())
				stpCommand.Parameters.AddWithValue("@Mail", iClasse.Mail.ToUpper().Trim())
				stpCommand.Parameters.AddWithValue("@Tel", iClasse.Tel.ToUpper().Trim())
				stpCommand.Parameters.AddWithValue("@Note", iClasse.Note.ToUpper().Trim())
				' Codice is only trimmed here, not upper-cased as _InsertNewRow does, so the match
				' uses the case the caller supplies.
				stpCommand.Parameters.AddWithValue("@Codice", iClasse.Codice.Trim())
				stpCommand.Connection = cnConnection
				stpCommand.ExecuteNonQuery()
				If cnConnection.State <> ConnectionState.Closed Then
					cnConnection.Close()
				End If
				Return True
			Catch ex As Exception
				' Closing here as well ensures that a failed command does not leave the connection
				' open.
				If cnConnection.State <> ConnectionState.Closed Then cnConnection.Close()
				iErr = ex.ToString
				Return False
			End Try
		End Function


		''' <summary>
		''' Inserts one row with every field, including Codice, upper-cased and trimmed. DataIns and
		''' DataMod are not in the column list, so their values come from the table itself.
		''' </summary>
		Public Function _InsertNewRow(ByVal iClasse As TBL_DOCENTE_NOTE, ByRef iErr As String) As Boolean
			Dim str_INSERT As String = _
				" INSERT INTO TBL_DOCENTI_NOTE " & ControlChars.NewLine & _
			  " (Codice,[Nome],[Cognome],[Denominazione], " & _
			  "       [Mail],[Tel],[Note]) " & _
			  " VALUES (" & _
			   "@Codice," & _
		 "@Nome," & _
	   "@Cognome," & _
	"@Denominazione," & _
		 "@Mail," & _
		 "@Tel," & _
		 "@Note" & _
		 ControlChars.NewLine
			' The closing parenthesis of VALUES is appended after the line break that ends the
			' parameter list.
			str_INSERT += ")"
			Dim cnConnection As SqlConnection = New SqlConnection()
			Try


				Dim stringaDiConnessione As String = PublicVariabili.Connessione._StringheDiConnessione.StringaDati
				cnConnection.ConnectionString = stringaDiConnessione
				Try
					If cnConnection.State = ConnectionState.Closed Then
						cnConnection.Open()
					End If
				Catch
					iErr = "Attenzione !!!" & vbCrLf & " Non risulta esserci connessione con il Server" & vbCrLf & "Impossibile continuare "
					Return False
				End Try
				Dim stpCommand As SqlCommand = cnConnection.CreateCommand
				stpCommand.CommandText = str_INSERT
				stpCommand.Parameters.AddWithValue("@Codice", iClasse.Codice.ToUpper().Trim())
				stpCommand.Parameters.AddWithValue("@Nome", iClasse.Nome.ToUpper().Trim())
				stpCommand.Parameters.AddWithValue("@Cognome", iClasse.Cognome.ToUpper().Trim())
				stpCommand.Parameters.AddWithValue("@Denominazione", iClasse.Denominazione.ToUpper().Trim())
				stpCommand.Parameters.AddWithValue("@Mail", iClasse.Mail.ToUpper().Trim())
				stpCommand.Parameters.AddWithValue("@Tel", iClasse.Tel.ToUpper().Trim())
				stpCommand.Parameters.AddWithValue("@Note", iClasse.Note.ToUpper().Trim())
				stpCommand.Connection = cnConnection
				stpCommand.ExecuteNonQuery()
				If cnConnection.State <> ConnectionState.Closed Then
					cnConnection.Close()
				End If
				Return True
			Catch ex As Exception
				If cnConnection.State <> ConnectionState.Closed Then cnConnection.Close()
				iErr = ex.ToString
				Return False
			End Try
		End Function


		''' <summary>
		''' Removes the row matching the trimmed Codice, in the caller's case. It returns True even
		''' when nothing was deleted.
		''' </summary>
		Public Function _DeleteRowById(ByVal iClasse As TBL_DOCENTE_NOTE, ByRef iErr As String) As Boolean
			Dim str_del As String = " Delete From TBL_DOCENTI_NOTE " & _
		   " Where codice= @Codice"
			Dim cnConnection As SqlConnection = New SqlConnection()
			Try
				Dim stringaDiConnessione As String = PublicVariabili.Connessione._StringheDiConnessione.StringaDati
				cnConnection.ConnectionString = stringaDiConnessione
				Try
					If cnConnection.State = ConnectionState.Closed Then
						cnConnection.Open()
					End If
				Catch
					iErr = "Attenzione !!!" & vbCrLf & " Non risulta esserci connessione con il Server" & vbCrLf & "Impossibile continuare "
					Return False
				End Try
				Dim stpCommand As SqlCommand = cnConnection.CreateCommand
				stpCommand.CommandText = str_del
				stpCommand.Parameters.AddWithValue("@Codice", iClasse.Codice.Trim())
				stpCommand.Connection = cnConnection
				' A command failure jumps to the catch, which closes the connection and puts the
				' exception text in iErr.
				stpCommand.ExecuteNonQuery()
				If cnConnection.State <> ConnectionState.Closed Then
					cnConnection.Close()
				End If
				Return True
			Catch ex As Exception
				If cnConnection.State <> ConnectionState.Closed Then cnConnection.Close()
				iErr = ex.ToString
				Return False
			End Try
		End Function

	End Class
End Namespace
