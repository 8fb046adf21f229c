' Shows the rows of a SQL query in a DevExpress grid so the user can pick one. The caller sets the
' connection string, query and layout name before the form loads; Load fills the grid and applies
' a saved layout. A double-click or the select menu copies the chosen row's values into the shared
' RigaGriglia list and closes the form. The menus save, load, reset, preview and export the grid
' layout, all built from the same layout name.
Imports System.Data
Imports System.Data.SqlClient
Imports System.Drawing.Color
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.Base
Imports System.IO

Public Class frmGriglia

#Region "Events"

  Public Event fileChanged As EventHandler

  Public Event queryChanged As EventHandler

#End Region
  
  ''' <summary>
  ''' Connection string read by InitData; set through cnnGriglia.
  ''' </summary>
  Private cnnData As String

  ''' <summary>
  ''' SQL text run by InitData; set through queryGriglia.
  ''' </summary>
  Private queryData As String

  ''' <summary>
  ''' Base name from which the user layout, default layout and PDF export paths are built.
  ''' </summary>
  Private nomefile As String

  ''' <summary>
  ''' Layout path chosen during Load: the user file if it exists, otherwise the default one.
  ''' </summary>
  Private FileNameLayout As String

#Region "Funzioni di Gestione"
  Private Sub frmGriglia_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated

    ' Clears the wait cursor, which may still be set when the form comes up.
    Application.UseWaitCursor = False

  End Sub

  Private Sub frmGriglia_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

   ' Leaves RigaGriglia non-empty after any close; a lone "0" is what remains when no row was
   ' copied in.
   If RigaGriglia.Count = 0 Then
    RigaGriglia.Add("0")
   End If

  End Sub

  Private Sub frmGriglia_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

    ' Empties the list first so that only this session's choice is left in it.
    RigaGriglia.Clear()
    ' Runs on Load, so cnnGriglia and queryGriglia must already be set by then.
    InitData()

    Me.Text = "Elenco (visualizzazione personalizzata: 0_" + nomefile + ")"

    ' For nomefile "Clienti" this first tries PercorsoLayout + "0_Clienti.xml", then
    ' PercorsoLayout + "\Default\Clienti.xml".
    FileNameLayout = PercorsoLayout + "0_" + Me.nomefile + ".xml"

    If Not File.Exists(FileNameLayout) Then

      FileNameLayout = PercorsoLayout + "\Default\" + Me.nomefile + ".xml"
    
      Me.Text = "Elenco (visualizzazione standard)"

    End If

    ' If neither file exists, the grid keeps its built-in layout while the title still says
    ' standard view.
    If File.Exists(FileNameLayout) Then
      Me.grdVista.RestoreLayoutFromXml(FileNameLayout)
    End If

    grdVista.OptionsView.ShowFooter = True

  End Sub

  ''' <summary>
  ''' Loads the whole query result into a "griglia" table bound to the grid; on any error the
  ''' message is shown and the grid stays unbound.
  ''' </summary>
  Private Sub InitData()

    Try

      Dim ds As New DataSet()

      Dim da As New SqlDataAdapter(Me.queryData, Me.cnnGriglia)

      da.Fill(ds, "griglia")

      Me.gridVista.DataSource = ds.Tables("griglia")

    Catch ex As Exception
      MsgBox(ex.Message)
    End Try

  End Sub

  ''' <summary>
  ''' Appends each cell of dr to RigaGriglia as text, by position, one for each column of the view,
  ''' so dr needs at least that many fields. A null row adds nothing.
  ''' </summary>
  Private Sub ShowDataRow(ByVal dr As DataRow, ByVal fs As String, ByVal c As Color)
 
    If IsNothing(dr) Then Exit Sub

    For i = 0 To grdVista.Columns.Count - 1
      RigaGriglia.Add(dr(i).ToString())
    Next

  End Sub

#End Region

#Region "Properties"

  Public Property queryGriglia() As String
    Get
      Return Me.queryData
    End Get
    Set(ByVal value As String)
      Me.queryData = value
      RaiseEvent queryChanged(Me, New System.EventArgs)
    End Set
  End Property

  Public Property cnnGriglia() As String
    Get
      Return Me.cnnData
    End Get
    Set(ByVal value As String)
      Me.cnnData = value
      RaiseEvent queryChanged(Me, New System.EventArgs)
    End Set
  End Property

  Public Property nomefileVisualizzazione() As String
    Get
      Return Me.nomefile
    End Get
    Set(ByVal value As String)
      Me.nomefile = value
      RaiseEvent fileChanged(Me, New System.EventArgs)
    End Set
  End Property

#End Region

#Region "Funzioni Evento Grid"
  Private Sub gridVista_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles gridVista.DoubleClick

    Dim rigaSelezionata As String

    ' A result above 0 picks that row; 0 or less falls through to the focused row.
    rigaSelezionata = RilevaIndiceToGrid(grdVista.GetSelectedRows())

    If rigaSelezionata > 0 Then
      ShowDataRow(grdVista.GetDataRow(rigaSelezionata), "", System.Drawing.Color.White)
      Me.Close()
      Exit Sub
    End If

    If grdVista.FocusedRowHandle >= 0 Then
      ShowDataRow(grdVista.GetDataRow(grdVista.FocusedRowHandle), "Focused Row: ", System.Drawing.Color.Yellow)
      Me.Close()
    Else
      ' With no usable row nothing is added and the form stays open.
      ShowDataRow(Nothing, "Riga non selezionata", System.Drawing.Color.DeepSkyBlue)
    End If

  End Sub
#End Region

#Region "Funzioni Griglia Sinistra"

  Private Sub mnuSeleziona_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuSeleziona.Click

    Dim rigaSelezionata As String

    ' Same choice as the double-click: the selected row, then the focused row, otherwise nothing.
    rigaSelezionata = RilevaIndiceToGrid(grdVista.GetSelectedRows())

    If rigaSelezionata > 0 Then
      ShowDataRow(grdVista.GetDataRow(rigaSelezionata), "", System.Drawing.Color.White)
      Me.Close()
      Exit Sub
    End If

    If grdVista.FocusedRowHandle >= 0 Then
      ShowDataRow(grdVista.GetDataRow(grdVista.FocusedRowHandle), "Focused Row: ", System.Drawing.Color.Yellow)
      Me.Close()
    Else
      ShowDataRow(Nothing, "Riga non selezionata", System.Drawing.Color.DeepSkyBlue)
    End If

  End Sub

  Private Sub mnuEsci_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuEsci.Click

    ' Marks the exit with "0"; FormClosing then finds the list non-empty and adds nothing.
    RigaGriglia.Add("0")
    Me.Close()

  End Sub

  Private Sub anteprima_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles anteprima.Click

    ' The document must be built from the current grid before the preview shows it.
    Me.PrintableComponentLink1.CreateDocument()

    Me.PrintableComponentLink1.ShowPreview()

  End Sub

  Private Sub mnucaricaVisualizzazione_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnucaricaVisualizzazione.Click
    Dim myStream As Stream = Nothing

    Dim openFileDialog1 As New OpenFileDialog()

    openFileDialog1.InitialDirectory = PercorsoLayout
    openFileDialog1.Filter = "File Visualizzazione (*.xml)|*.xml"
    openFileDialog1.FilterIndex = 1
    openFileDialog1.RestoreDirectory = True

    If openFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then

      Try

        ' The stream is opened only to check that the file can be read; the layout is then loaded
        ' by file name.
        myStream = openFileDialog1.OpenFile()

        If (myStream IsNot Nothing) Then

          myStream.Close()

          If File.Exists(openFileDialog1.FileName) Then
            Me.grdVista.RestoreLayoutFromXml(openFileDialog1.FileName)
          End If
        End If

      Catch Ex As Exception

        MessageBox.Show("Impossibile leggere il file dal disco. Errore Originale : " & Ex.Message)

      Finally

        If (myStream IsNot Nothing) Then
          myStream.Close()
        End If

      End Try

    End If

  End Sub

  Private Sub mnuSalvaVisualizzazione_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuSalvaVisualizzazione.Click

    Try
      ' Writes the user layout file that Load tries first next time.
      grdVista.SaveLayoutToXml(PercorsoLayout + "0_" + nomefile + ".xml")

      MsgBox("Salvataggio visualizzazione eseguito con successo.", MsgBoxStyle.Information, "Messaggio...")

    Catch ex As Exception

      MsgBox("Errore in fase di memorizzazione visualizzazione " + vbCrLf + ex.Message, MsgBoxStyle.Critical, "Attenzione...")

    End Try

  End Sub

  Private Sub mnuSalvaVisualizzazioneCome_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuSalvaVisualizzazioneCome.Click

    Dim saveFileDialog1 As New SaveFileDialog()

    saveFileDialog1.InitialDirectory = PercorsoLayout
    saveFileDialog1.Filter = "File Visualizzazione (*.xml)|*.xml"
    saveFileDialog1.FilterIndex = 1
    saveFileDialog1.RestoreDirectory = True
    ' Proposes the user layout name, so keeping it in PercorsoLayout overrides the default at the
    ' next Load.
    saveFileDialog1.FileName = "0_" + nomefile + ".xml"

    If saveFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then

      Try

        Me.grdVista.SaveLayoutToXml(saveFileDialog1.FileName)

        MsgBox("Salvataggio visualizzazione eseguito con successo.", MsgBoxStyle.Information, "Messaggio...")

      Catch ex As Exception

        MsgBox("Errore in fase di memorizzazione visualizzazione " + vbCrLf + ex.Message, MsgBoxStyle.Critical, "Attenzione...")

      End Try

    End If
  End Sub


#End Region

#Region "Toolbar Editing"

#End Region

#Region "Esportazione Dati XLS"

#End Region

#Region "Stampa"
  Private Sub Esporta_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Esporta.Click

    Me.PrintableComponentLink1.CreateDocument()

    ' For nomefile "Clienti" the file is PercorsoExport + "\0Clienti.pdf", with no underscore, and
    ' it is opened at once.
    Me.PrintableComponentLink1.PrintingSystem.ExportToPdf(PercorsoExport + "\" + "0" + nomefile + ".pdf")

    StartProcess(PercorsoExport + "\" + "0" + nomefile + ".pdf")

  End Sub

#End Region

  Private Sub mnuRispristinaVisualizzazione_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuRispristinaVisualizzazione.Click

    ' Nothing happens unless a default layout exists for this name.
    If File.Exists(PercorsoLayout + "\Default\" + nomefile + ".xml") Then

      If MsgBox("Confermi il ripristino alla visualizzazione standard?", MsgBoxStyle.Question + _
        MsgBoxStyle.YesNo, "Messaggio...") = MsgBoxResult.No Then
        Exit Sub
      End If

      grdVista.RestoreLayoutFromXml(PercorsoLayout + "\Default\" + nomefile + ".xml")
      
      If File.Exists(PercorsoLayout + "0_" + nomefile + ".xml") Then
        ' Removing the user file makes later Loads fall back to the default layout.
        File.Delete(PercorsoLayout + "0_" + nomefile + ".xml")
      End If

    End If

  End Sub

End Class
