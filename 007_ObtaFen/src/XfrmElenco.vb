' Fills a DataSet from SQL Server at load time, using the query and connection string held in the
' two properties, and binds the resulting table to the grid. Both properties must be set before
' the form loads, because the data is read only once. Setting a property later raises its change
' event but does not reload the grid.
Imports DevExpress.XtraGrid.Views.Grid
Imports System.Data.SqlClient

Public Class XfrmElenco

    Private cnnData As String
    Private queryData As String

    Public Event fileChanged As EventHandler
    Public Event queryChanged As EventHandler
    Public Event cnnChanged As EventHandler

    Private FileNameLayout As String

    Private Sub frmGriglia_Load(ByVal sender As Object, ByVal e As System.EventArgs) _
                                        Handles MyBase.Load
        RigaGriglia.Clear()
        InitData()
    End Sub

    ''' <summary>
    ''' Carico la sorgente di dati
    ''' </summary>
    Private Sub InitData()
        Try
            '----- Risorse locali
            Dim oDS As New DataSet
            Dim oAdapter As SqlDataAdapter

            '----- Carico il Dataset
            oAdapter = New SqlDataAdapter(queryData, Me.cnnData)
            ' The table is named "griglia" so it can be fetched by that name for binding. Any
            ' connection or query failure is shown in a message box and leaves the grid unbound.
            oAdapter.Fill(oDS, "griglia")

            '----- Indico al controllo su quale sorgente lavorare
            gridElenco.DataSource = oDS.Tables!griglia

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub ShowDataRow(ByVal dr As DataRow, ByVal fs As String, ByVal c As Color)

        Dim i As Integer

        ' Controllo
        If IsNothing(dr) Then Exit Sub

        ' Visualizzazione valori delle colonne
        For i = 0 To Me.grdElenco.Columns.Count - 1
            ' The column count comes from the grid, so dr must hold at least that many items.
            RigaGriglia.Add(dr.Item(i).ToString)
        Next

    End Sub

    Public Property queryGriglia() As String
        Get
            Return queryData
        End Get
        Set(ByVal value As String)
            queryData = value
            ' scateno l'evento queryChanged
            RaiseEvent queryChanged(Me, New System.EventArgs)
        End Set
    End Property


    Public Property cnnGriglia() As String
        Get
            Return cnnData
        End Get
        Set(ByVal value As String)
            cnnData = value
            ' scateno l'evento cnnChanged
            RaiseEvent cnnChanged(Me, New System.EventArgs)
        End Set
    End Property


    Private Sub btnChiudi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChiudi.Click
        Me.Close()

    End Sub

End Class
