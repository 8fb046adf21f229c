' Holds one ISBN_DIGITALI record, made of a code and a digital ISBN. It offers a lookup forwarded
' to a new ISBN_DIGITALI object and a bulk insert through Dbbind.
Imports CALRIRIA.DATABASE.Query.DATI.TBL

Namespace Mapping.DATI.TBL
	Public Class Tbl_ISBN_DIGITALI


		Public Codice As String
		Public ISBN_DIGITALE As String

#Region "Costruttore:"
		Public Sub New()
			Codice = ""
			ISBN_DIGITALE = ""

		End Sub
#End Region

		Public Function _GetRecord(iClasse As Tbl_ISBN_DIGITALI, ByRef iErr As String) As DataTable
			Dim obj As New ISBN_DIGITALI()
			Return obj.GetRecord(iClasse, iErr)
		End Function

		''' <summary>
		''' The table name given to Dbbind is "Tbl_ISBN_DIGITALI", matching this class name rather
		''' than the query class name.
		''' </summary>
		Public Function _InsertMassivo(ByRef iDT As DataTable, ByRef Err As String) As Boolean
			Return Query.Application.Dbbind.InsertMassivo(iDT, "Tbl_ISBN_DIGITALI", Err)
		End Function

	End Class
End Namespace
