' Formats and colours the book-adoption grids on this form and starts the search that fills them.
' The layout routine matches each IGridElencoLibri column by its header text, renames, sizes,
' aligns and orders eleven known columns, and hides all others. The row-colouring routine filters
' the shared agency-province view by each row's publisher code, the selected province and the
' school type, then picks colours from row values and the CK_EV_ check boxes. A similar routine
' colours IGridMappa rows, and AvviaRicerca wraps BindPresidenze in the wait form. With Option
' Compare Text, every string equality here ignores case, so "si" matches "SI".
Option Compare Text

Imports DevComponents.DotNetBar
Imports System.Data.SqlClient
Imports CALRIRIA.DB
Imports CALRIRIA.ENTITA
Imports CALRIRIA.GRIGLIA
Imports CALRIRIA.ORDINI
Imports CALRIRIA.BACKUP
Imports CALRIRIA.UTILITY
Imports CALRIRIA.STRUTTURE
Imports CALRIRIA.STAMPE
Imports CALRIRIA.CARICAMENTODATI
Imports DevComponents.DotNetBar.Controls
Imports System.Windows.Forms
Imports EvteRio.Windows.iGridLib
Imports CALRIRIA.DEFINIZIONISTAMPEREPORT
Imports CALRIRIA.DEFINIZIONIGRIGLIE

Partial Public Class Frm_Adozioni_Visualizza
    Inherits DevComponents.DotNetBar.OfficeForm

#Region "  Layout Griglie  "
    ''' <summary>
    ''' The match uses the current header text, so this must run on freshly bound columns: after one
    ''' pass "ANNOADO" reads "Anno", and a second pass would send it to Case Else and hide it, while
    ''' "ISBN" would survive.
    ''' </summary>
    Private Sub ModificaLayoutMappaAdozioniDettaglio()
        Dim xi As Integer
        For xi = 0 To IGridElencoLibri.Cols.Count - 1
            ' Headers are upper-cased before matching, so "Materia" and "MATERIA" both land in the
            ' same case.
            Select Case IGridElencoLibri.Cols(xi).Text.ToString.ToUpper
                Case "ANNOADO"
                    IGridElencoLibri.Cols(xi).Text = "Anno"
                    IGridElencoLibri.Cols(xi).Visible = True
                    IGridElencoLibri.Cols(xi).Width = 40
                    IGridElencoLibri.Cols(xi).CellStyle.TextAlign = iGContentAlignment.MiddleCenter
                    IGridElencoLibri.Cols(xi).Order = 0
                Case "MATERIA"
                    IGridElencoLibri.Cols(xi).Text = "Disciplina"
                    IGridElencoLibri.Cols(xi).Visible = True
                    IGridElencoLibri.Cols(xi).Width = 100
                    IGridElencoLibri.Cols(xi).CellStyle.TextAlign = iGContentAlignment.MiddleLeft
                    IGridElencoLibri.Cols(xi).Order = 1
                Case "ISBN"
                    IGridElencoLibri.Cols(xi).Text = "ISBN"
                    IGridElencoLibri.Cols(xi).Visible = True
                    IGridElencoLibri.Cols(xi).CellStyle.TextAlign = iGContentAlignment.MiddleLeft
                    IGridElencoLibri.Cols(xi).Width = 100
                    IGridElencoLibri.Cols(xi).Order = 2
                Case "AUTORE"
                    IGridElencoLibri.Cols(xi).Text = "Autore"
                    IGridElencoLibri.Cols(xi).Visible = True
                    IGridElencoLibri.Cols(xi).Width = 100
                    IGridElencoLibri.Cols(xi).CellStyle.TextAlign = iGContentAlignment.TopLeft
                    IGridElencoLibri.Cols(xi).Order = 3
                Case "TITOLO"
                    IGridElencoLibri.Cols(xi).Text = "Titolo"
                    IGridElencoLibri.Cols(xi).Visible = True
                    IGridElencoLibri.Cols(xi).Width = 290
                    IGridElencoLibri.Cols(xi).CellStyle.TextAlign = iGContentAlignment.TopLeft
                    IGridElencoLibri.Cols(xi).Order = 4
                Case "EDITORE"
                    IGridElencoLibri.Cols(xi).Text = "Editore"
                    IGridElencoLibri.Cols(xi).Visible = True
                    IGridElencoLibri.Cols(xi).Width = 100
                    IGridElencoLibri.Cols(xi).CellStyle.TextAlign = iGContentAlignment.TopLeft
                    IGridElencoLibri.Cols(xi).Order = 5
                Case "EURO"
                    IGridElencoLibri.Cols(xi).Text = "€uro"
                    IGridElencoLibri.Cols(xi).Visible = True
                    IGridElencoLibri.Cols(xi).Width = 45
                    IGridElencoLibri.Cols(xi).CellStyle.TextAlign = iGContentAlignment.MiddleRight
                    ' The format string gives thousands separators and two decimals, so 1234.5
                    ' shows as 1,234.50 in the current culture.
                    IGridElencoLibri.Cols(xi).CellStyle.FormatString = "{0:#,##0.00}"
                    IGridElencoLibri.Cols(xi).Order = 6
                Case "CONSIGLIATO"
                    IGridElencoLibri.Cols(xi).Text = "Cons."
                    IGridElencoLibri.Cols(xi).Visible = True
                    IGridElencoLibri.Cols(xi).Width = 45
                    IGridElencoLibri.Cols(xi).CellStyle.TextAlign = iGContentAlignment.MiddleCenter
                    IGridElencoLibri.Cols(xi).Order = 7
                Case "ACQUISTARE"
                    IGridElencoLibri.Cols(xi).Text = "Acq."
                    IGridElencoLibri.Cols(xi).Visible = True
                    IGridElencoLibri.Cols(xi).Width = 35
                    IGridElencoLibri.Cols(xi).CellStyle.TextAlign = iGContentAlignment.MiddleCenter
                    IGridElencoLibri.Cols(xi).Order = 8
                Case "NUOVA"
                    IGridElencoLibri.Cols(xi).Text = "N.Ad."
                    IGridElencoLibri.Cols(xi).Visible = True
                    IGridElencoLibri.Cols(xi).Width = 40
                    IGridElencoLibri.Cols(xi).CellStyle.TextAlign = iGContentAlignment.MiddleCenter
                    IGridElencoLibri.Cols(xi).Order = 9
                Case "TIPOLOGIA"
                    IGridElencoLibri.Cols(xi).Text = "Tipo"
                    IGridElencoLibri.Cols(xi).Visible = True
                    IGridElencoLibri.Cols(xi).Width = 55
                    IGridElencoLibri.Cols(xi).CellStyle.TextAlign = iGContentAlignment.MiddleCenter
                    IGridElencoLibri.Cols(xi).Order = 10
                ' Any column not listed, including CODED, which the colouring code reads, stays in
                ' the grid but is hidden.
                Case Else
                    IGridElencoLibri.Cols(xi).Visible = False
            End Select
        Next
        ' After the loop, the column looked up by "Editore" is moved to index 5, the same position
        ' its Order value received.
        IGridElencoLibri.Cols("Editore").Move(5)
    End Sub

    ''' <summary>
    ''' Rows whose publisher has a matching agency get purple (current-year adoption) or green
    ''' (earlier year). Rows without one get red for TIPOLOGIA "C", or dark gray for NUOVA "S". Each
    ''' colour applies only when its check box is ticked, otherwise white. A row with no agency, not
    ''' "C" and not "S" keeps whatever colours it already had.
    ''' </summary>
    Private Sub ControllaColoriRigheMappaAdozioni()
        Dim xInd As Integer
        For xInd = 0 To IGridElencoLibri.Rows.Count - 1
            ' The For bound is read once, but Application.DoEvents inside the loop can let other
            ' events change the grid, so the count is checked again before each row is read.
            If xInd >= IGridElencoLibri.Rows.Count Then Exit Sub
            Dim sCodEd As String = IGridElencoLibri.Rows(xInd).Cells("CODED").Value.ToString.Trim
            ' The complete agency view is loaded only on first need and then reused for every row
            ' and later calls.
            If InfoDataTable.DATI.AgenzieProvincia._DwAgenzieProvinceCompleto Is Nothing Then AgenzieProvince.CaricaAgenziaProvinceCompleto()
            Dim sDirezione As String = ""
            ' The filter is cleared and then replaced for every row. The last row's filter stays
            ' on the shared view after this method returns.
            InfoDataTable.DATI.AgenzieProvincia._DwAgenzieProvinceCompleto.RowFilter = ""
            ' Quotes in the publisher code are doubled so the filter stays valid. For code O'B,
            ' province 12 and type "MM", the filter becomes CodEd='O''B' And IdProvincia=12 And
            ' ScuoleMM=1.
            sDirezione = " CodEd='" & sCodEd.Replace("'", "''") & "' And IdProvincia=" & iIdProvinciaSelezionata
            ' "EE" and "1E" select ScuoleEE, and "MM" and "1M" select ScuoleMM. Any other value,
            ' including an empty one, falls through to ScuoleSU.
            Select Case iTipoScuolaSelezionato
                Case "EE", "1E"
                    sDirezione += " And ScuoleEE=1"
                Case "MM", "1M"
                    sDirezione += " And ScuoleMM=1"
                Case Else
                    sDirezione += " And ScuoleSU=1"
            End Select
            InfoDataTable.DATI.AgenzieProvincia._DwAgenzieProvinceCompleto.RowFilter = sDirezione
            If InfoDataTable.DATI.AgenzieProvincia._DwAgenzieProvinceCompleto.Count > 0 Then
                ' The row's year is compared as trimmed text with the global social year. Equal
                ' means a current-year adoption, and anything else is treated as a reconfirmation.
                If IGridElencoLibri.Rows(xInd).Cells("ANNOADO").Value.ToString.Trim = XmlConfig.ConnectionString.AnnoSocialeGlobale.ToString.Trim Then
                    If CK_EV_NUOVE_ADZ.Checked = True Then
                        IGridElencoLibri.Rows(xInd).CellStyle.BackColor = Color.Purple
                        IGridElencoLibri.Rows(xInd).CellStyle.ForeColor = Color.White
                        ' DoEvents after each row lets the grid repaint while long lists are
                        ' coloured.
                        Application.DoEvents()
                    Else
                        IGridElencoLibri.Rows(xInd).CellStyle.BackColor = Color.White
                        IGridElencoLibri.Rows(xInd).CellStyle.ForeColor = Color.Black
                        Application.DoEvents()
                    End If
                Else
                    If CK_EV_RINCONFERMA.Checked = True Then
                        IGridElencoLibri.Rows(xInd).CellStyle.BackColor = Color.Green
                        IGridElencoLibri.Rows(xInd).CellStyle.ForeColor = Color.White
                        Application.DoEvents()
                    Else
                        IGridElencoLibri.Rows(xInd).CellStyle.BackColor = Color.White
                        IGridElencoLibri.Rows(xInd).CellStyle.ForeColor = Color.Black
                        Application.DoEvents()
                    End If
                End If

            Else
                ' Reached only when no agency matched. A TIPOLOGIA of "C" takes priority over the
                ' NUOVA check below.
                If IGridElencoLibri.Rows(xInd).Cells("TIPOLOGIA").Value.ToString.Trim = "C" Then
                    If CK_EV_LIBRI_DIGITALI.Checked = True Then
                        IGridElencoLibri.Rows(xInd).CellStyle.BackColor = Color.Red
                        IGridElencoLibri.Rows(xInd).CellStyle.ForeColor = Color.White
                        Application.DoEvents()
                    Else
                        IGridElencoLibri.Rows(xInd).CellStyle.BackColor = Color.White
                        IGridElencoLibri.Rows(xInd).CellStyle.ForeColor = Color.Black
                        Application.DoEvents()
                    End If
                Else
                    ' NUOVA values other than "S" leave this row's colours unchanged.
                    If IGridElencoLibri.Rows(xInd).Cells("NUOVA").Value.ToString.Trim = "S" Then
                        If CK_EV_NUOVE_ADZ_ALTRO.Checked = True Then
                            IGridElencoLibri.Rows(xInd).CellStyle.BackColor = Color.DarkGray
                            IGridElencoLibri.Rows(xInd).CellStyle.ForeColor = Color.Black
                            Application.DoEvents()
                        Else
                            IGridElencoLibri.Rows(xInd).CellStyle.BackColor = Color.White
                            IGridElencoLibri.Rows(xInd).CellStyle.ForeColor = Color.Black
                            Application.DoEvents()
                        End If
                    End If
                End If

            End If
        Next
    End Sub

    ''' <summary>
    ''' Every IGridMappa row gets royal blue on white text when SOSTITUZIONE is "SI", otherwise it
    ''' is reset to black on white, so earlier colours never persist.
    ''' </summary>
    Private Sub ControllaColoriRigheMappaScuola()
        Dim xInd As Integer
        For xInd = 0 To IGridMappa.Rows.Count - 1
            Dim SostituzioneGrid As String = IGridMappa.Rows(xInd).Cells("SOSTITUZIONE").Value.ToString.Trim
            If SostituzioneGrid = "SI" Then
                IGridMappa.Rows(xInd).CellStyle.BackColor = Color.RoyalBlue
                IGridMappa.Rows(xInd).CellStyle.ForeColor = Color.White
            Else
                IGridMappa.Rows(xInd).CellStyle.BackColor = Color.White
                IGridMappa.Rows(xInd).CellStyle.ForeColor = Color.Black
            End If
        Next
        ' Here DoEvents runs once after the whole loop rather than per row.
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Runs BindPresidenze with -1 for both identifiers under a wait form, then puts focus and
    ''' selection at the top of DgvOggetto.
    ''' </summary>
    Private Sub AvviaRicerca()
        Dim xIdPres As Integer = -1
        Dim xIdScuola As Integer = -1
        ' The visibility checks keep the wait form from being shown twice or closed when it is not
        ' open.
        If WaitManager.IsSplashFormVisible = False Then WaitManager.ShowWaitForm()
        BindPresidenze(xIdPres, xIdScuola)
        If DgvOggetto.Rows.Count > 0 Then
            ' These three actions move the cell cursor to the first column and the first row and
            ' give that cell focus before the explicit row selection.
            DgvOggetto.PerformAction(iGActions.GoFirstCellInCurrentRow)
            DgvOggetto.PerformAction(iGActions.FocusCurrentCell)
            DgvOggetto.PerformAction(iGActions.GoFirstRow)
            ' Row index 1 is the second row in zero-based indexing, and it becomes both current
            ' and selected.
            DgvOggetto.CurRow = DgvOggetto.Rows(1)
            DgvOggetto.Rows(1).Selected = True
        End If
        If WaitManager.IsSplashFormVisible = True Then WaitManager.CloseWaitForm()
    End Sub


#End Region

End Class
