' Builds the school map shown in this form: each class and section of one school becomes a row,
' enriched from the school map view, and gets a SOSTITUZIONE flag of "SI" or "NO". BindMappa
' copies the school's grouped adoption rows into iDtMappaScuola, adds working columns through
' AggiungiColonna_GrigliaMappa and loads the book lists through PreBindElencoLibri. It then
' compares each class against the substitution data, first on spending and pupils, then book by
' book. BindElencoLibri later filters the shared views to one class to fill the book grid.
' ModificaLayoutMappaScuola sets the map grid's columns, and PopolaStackAgenti lists the school's
' sub-agents as labels. Option Compare Text makes the "SI"/"NO" and header comparisons
' case-insensitive.
Option Compare Text
Imports System.Data.SqlClient
Imports System.Math
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Grid.ViewInfo
Imports DevExpress.Utils.Menu
Imports DevExpress.XtraBars
Imports DevExpress.XtraSplashScreen
Imports DevExpress.XtraEditors.DXErrorProvider
Imports CALRIRIA.DATABASE.Mapping.DATI.TBL
Imports CALRIRIA.DATABASE.Adozioni
Imports CALRIRIA.STRUTTURE.InfoDataTable
Imports CALRIRIA.STRUTTURE.InfoDataTable.DATI
Imports CALRIRIA.STRUTTURE
Imports CALRIRIA.ENTITA
Imports CALRIRIA.DATABASE
Imports CALRIRIA.BACKUP
Imports CALRIRIA.UTILITY
Imports CALRIRIA.GRIGLIA
Imports CALRIRIA.ORDINI
Imports System.Windows.Forms.DataVisualization.Charting
Imports CrystalDecisions.CrystalReports.Engine
Imports CALRIRIA.Models
Imports CALRIRIA.Services
Imports CALRIRIA.COSTANTI1
Imports CALRIRIA.STAMPE
Imports DevComponents.DotNetBar
Imports System.Runtime.ExceptionServices
Imports EvteRio.Windows.iGridLib

Partial Public Class Frm_Adozioni_Visualizza


    Inherits DevComponents.DotNetBar.OfficeForm


    ''' <summary>
    ''' Fills the map grid for one school and selects its first row. The Cancellate button is
    ''' disabled here, so it shows only what this call finds for this school.
    ''' </summary>
    Private Sub BindMappa(ByVal iCodiceScuola As String, ByVal iIstituto As String)
        Me.CmdInfoClassiCancellate.Enabled = False
        Me.lblMappaScuola.Text = " Mappa Classi : " & iIstituto & " (<b>" & iCodiceScuola & "</b>)"
        ' With no grouped adoption view, nothing can be bound: the form is closed and disposed,
        ' and End then stops the whole application.
        If InfoDataTable.DATI.Adozioni._DwAdozioniRaggruppate Is Nothing Then
            Me.Close()
            Me.Dispose()
            End
        End If
        ''NEW 20101220
        DATI.Adozioni._DwAdozioniRaggruppate.RowFilter = ""
        ' ToTable copies only the rows that pass the filter, so iDtMappaScuola is a separate table
        ' for this school. Later filters on the shared view do not change it.
        DATI.Adozioni._DwAdozioniRaggruppate.RowFilter = " CodScuola='" & iCodiceScuola & "'"
        iDtMappaScuola = DATI.Adozioni._DwAdozioniRaggruppate.ToTable()

        SOSTITUZIONE.MappaScuola._DwMappaScuola.RowFilter = ""

        ' The substitution map is copied unfiltered. Each class then refilters
        ' iDwMappaScuola_Sostituzione over this copy instead of over the shared view.
        iDtMappaScuola_Sostituzione = SOSTITUZIONE.MappaScuola._DwMappaScuola.ToTable()
        iDwMappaScuola_Sostituzione = iDtMappaScuola_Sostituzione.AsDataView

        ' Adds the empty columns that the loop below writes into, so this must run before the
        ' loop.
        AggiungiColonna_GrigliaMappa(iDtMappaScuola)
        PreBindElencoLibri(iCodiceScuola)
        ''LOOK_2017
        Dim iRestrizione As String
        ' For each class row, copies its map data, sets default values, and then decides
        ' SOSTITUZIONE, which starts as "NO" and can only be changed to "SI".
        For i As Integer = 0 To iDtMappaScuola.Rows.Count - 1
            Dim iClasse As String = iDtMappaScuola.Rows(i).Item("classe").ToString
            Dim iSezione As String = iDtMappaScuola.Rows(i).Item("sezione")
            DATI.TipiScuola._DwTipiScuola.RowFilter = ""
            ' Finds the map row with the same school, sperimentazione, specializzazione, class and
            ' section. Classe is compared unquoted, as a number. Only the first match, index 0, is
            ' read.
            DATI.MappaScuola._DwMappaScuola.RowFilter = " CodScuola='" & iCodiceScuola & "' and codspr='" & iDtMappaScuola.Rows(i).Item("CodSperimentazione") & "'" & " and codspe='" & iDtMappaScuola.Rows(i).Item("CodSpecializzazione") & "'" & " and classe=" & iDtMappaScuola.Rows(i).Item("classe") & " and sezione='" & iDtMappaScuola.Rows(i).Item("sezione") & "'"
            iDtMappaScuola.Rows(i).Item("NumAlunni") = DATI.MappaScuola._DwMappaScuola(0)("Alunni")
            iDtMappaScuola.Rows(i).Item("NumDelibera") = DATI.MappaScuola._DwMappaScuola(0)("NumDelibera").ToString
            iDtMappaScuola.Rows(i).Item("DataDelibera") = DATI.MappaScuola._DwMappaScuola(0)("DataDelibera")
            iDtMappaScuola.Rows(i).Item("Spesa") = DATI.MappaScuola._DwMappaScuola(0)("Spesa")
            iDtMappaScuola.Rows(i).Item("NProt") = DATI.MappaScuola._DwMappaScuola(0)("NProt")
            iDtMappaScuola.Rows(i).Item("dataProt") = DATI.MappaScuola._DwMappaScuola(0)("dataProt")

            ' Fixed placeholder values: every row gets "___" and the current time for the Alnerel
            ' protocol, and "NO" for SOSTITUZIONE.
            iDtMappaScuola.Rows(i).Item("NProt_Alnerel") = "___"
            iDtMappaScuola.Rows(i).Item("dataProt_Alnerel") = Now
            iDtMappaScuola.Rows(i).Item("SOSTITUZIONE") = "NO"

            '' carica dettaglio adozioni con la classe di maggior numero.
            Me.lblelencoLibri.Text = " Dettaglio Adozioni : " & iIstituto & " (<b>" & iCodiceScuola & "</b>)"
            Dim iRestrizioneMax As String = ""
            Dim iRestrizioneJoin As String = ""
            Dim iRestrizioneSostituzione As String = ""
            ' When the class is blank, all three restriction strings stay empty, so the views
            ' filtered with them below show all of their rows.
            If Trim(iClasse).Length > 0 Then
                iRestrizioneJoin = iRestrizioneJoin & " CLASSE='" & Trim(iClasse) & "'"
                iRestrizioneJoin = iRestrizioneJoin & " AND SEZIONE='" & Trim(iSezione) & "'"
                iRestrizioneJoin = iRestrizioneJoin & " AND CODMECCANOGRAFICO='" & iCodiceScuola & "'"

                iRestrizioneSostituzione = iRestrizioneSostituzione & " CLASSE='" & Trim(iClasse) & "'"
                iRestrizioneSostituzione = iRestrizioneSostituzione & " AND SEZIONE='" & Trim(iSezione) & "'"
                iRestrizioneSostituzione = iRestrizioneSostituzione & "  AND CODSCUOLA='" & iCodiceScuola & "'"
                ''20110614
                iRestrizioneSostituzione = iRestrizioneSostituzione & " AND TIPO='INSERITE'"

                iRestrizioneMax = iRestrizioneMax & " CLASSE='" & Trim(iClasse) & "'"
                iRestrizioneMax = iRestrizioneMax & " AND SEZIONE='" & Trim(iSezione) & "'"
                iRestrizioneMax = iRestrizioneMax & "  AND CODSCUOLA='" & iCodiceScuola & "'"

            End If

            ' Only substitution rows of type INSERITE for this class and section count here.
            ' CANCELLATE rows are counted after the loop.
            iDwMappaScuola_Sostituzione.RowFilter = ""
            iDwMappaScuola_Sostituzione.RowFilter = iRestrizioneSostituzione
            If IsNothing(iDwMappaScuola_Sostituzione) = False AndAlso iDwMappaScuola_Sostituzione.Count > 0 Then
                ' A separate view is filtered here to find this class's grouped row. The loop
                ' reads Rows(i) directly, so this filter does not move the current row.
                Dim iDwAdozioniRaggruppateMax As DataView = iDtMappaScuola.AsDataView
                iDwAdozioniRaggruppateMax.RowFilter = iRestrizioneMax
                If iDwAdozioniRaggruppateMax.Count > 0 Then
                    ' NumAlunni was added as a String column, so Convert.ToInt32 parses it. For
                    ' example, "25" becomes 25 and is compared with each substitution row's
                    ' Alunni.
                    Dim iNumAlunniMax As Integer = Convert.ToInt32(iDwAdozioniRaggruppateMax(0)("NUMALUNNI"))
                    Dim iSpesaMax As Double = Convert.ToDouble(iDwAdozioniRaggruppateMax(0)("Spesa"))
                    ' Spending is checked first, then pupils. For example, spending of 250 against
                    ' a grouped Spesa of 260 sets "SI" and stops without checking pupils.
                    For iSostituzione As Integer = 0 To iDwMappaScuola_Sostituzione.Count - 1
                        '' spesa
                        If Convert.ToDouble(iDwMappaScuola_Sostituzione(iSostituzione).Item("Spesa")) <> iSpesaMax Then
                            iDtMappaScuola.Rows(i).Item("SOSTITUZIONE") = "SI"
                            Exit For
                        Else
                            '' alunni
                            If Convert.ToInt32(iDwMappaScuola_Sostituzione(iSostituzione).Item("Alunni")) <> iNumAlunniMax Then
                                iDtMappaScuola.Rows(i).Item("SOSTITUZIONE") = "SI"
                                Exit For
                            End If
                        End If
                    Next iSostituzione
                End If
            End If

            ' The book-level check runs only for classes that spending and pupils left at "NO".
            If iDtMappaScuola.Rows(i).Item("SOSTITUZIONE") = "NO" Then
                ' This view is filled by PreBindElencoLibri, which runs before this loop for the
                ' same school, and because the filter includes CODMECCANOGRAFICO, rows of another
                ' school never pass.
                If Not iDwAdozioniLibri_Sostitutzione Is Nothing Then
                    iDwAdozioniLibri_Sostitutzione.RowFilter = ""
                    ' The substitution book list is restricted with CODMECCANOGRAFICO, while the
                    ' general list below uses CODSCUOLA, because the two lists name the school
                    ' column differently.
                    iDwAdozioniLibri_Sostitutzione.RowFilter = iRestrizioneJoin
                    If iDwAdozioniLibri_Sostitutzione IsNot Nothing AndAlso iDwAdozioniLibri_Sostitutzione.Count > 0 Then
                        iDwAdozioniLibri_Tmp.RowFilter = ""
                        iDwAdozioniLibri_Tmp.RowFilter = iRestrizioneMax
                        ' Both views are sorted by ISBN so that the book at position k in one
                        ' lines up with the book at position k in the other. The ISBN values
                        ' themselves are not compared; only this sort aligns the books.
                        iDwAdozioniLibri_Sostitutzione.Sort = " ISBN"
                        iDwAdozioniLibri_Tmp.Sort = " ISBN"
                        '' controlla che gli Sostituzione corrispondano esattamente con che non sono stati sostituiti . 20110606
                        If iDwAdozioniLibri_Tmp.Count <> iDwAdozioniLibri_Sostitutzione.Count Then
                            iDtMappaScuola.Rows(i).Item("SOSTITUZIONE") = "SI"
                        Else
                        For iSostituzione As Integer = 0 To iDwAdozioniLibri_Sostitutzione.Count - 1
                            ' Fields are compared as trimmed strings in this order: EURO,
                            ' CONSIGLIATO, ACQUISTARE, NUOVA, TIPOLOGIA, CODED, ANNOADO. The first
                            ' difference sets "SI" and ends the scan for this class.
                            If iDwAdozioniLibri_Tmp(iSostituzione).Item("EURO").ToString.Trim <> iDwAdozioniLibri_Sostitutzione(iSostituzione).Item("EURO").ToString.Trim Then
                                iDtMappaScuola.Rows(i).Item("SOSTITUZIONE") = "SI"
                                Exit For
                            Else
                                If iDwAdozioniLibri_Tmp(iSostituzione).Item("CONSIGLIATO").ToString.Trim <> iDwAdozioniLibri_Sostitutzione(iSostituzione).Item("CONSIGLIATO").ToString.Trim Then
                                    iDtMappaScuola.Rows(i).Item("SOSTITUZIONE") = "SI"
                                    Exit For
                                Else
                                    If iDwAdozioniLibri_Tmp(iSostituzione).Item("ACQUISTARE").ToString.Trim <> iDwAdozioniLibri_Sostitutzione(iSostituzione).Item("ACQUISTARE").ToString.Trim Then
                                        iDtMappaScuola.Rows(i).Item("SOSTITUZIONE") = "SI"
                                        Exit For
                                    Else
                                        If iDwAdozioniLibri_Tmp(iSostituzione).Item("NUOVA").ToString.Trim <> iDwAdozioniLibri_Sostitutzione(iSostituzione).Item("NUOVA").ToString.Trim Then
                                            iDtMappaScuola.Rows(i).Item("SOSTITUZIONE") = "SI"
                                            Exit For
                                        Else
                                            If iDwAdozioniLibri_Tmp(iSostituzione).Item("TIPOLOGIA").ToString.Trim <> iDwAdozioniLibri_Sostitutzione(iSostituzione).Item("TIPOLOGIA").ToString.Trim Then
                                                iDtMappaScuola.Rows(i).Item("SOSTITUZIONE") = "SI"
                                                Exit For
                                            Else
                                                If iDwAdozioniLibri_Tmp(iSostituzione).Item("CODED").ToString.Trim <> iDwAdozioniLibri_Sostitutzione(iSostituzione).Item("CODED").ToString.Trim Then
                                                    iDtMappaScuola.Rows(i).Item("SOSTITUZIONE") = "SI"
                                                    Exit For
                                                Else
                                                    If iDwAdozioniLibri_Tmp(iSostituzione).Item("ANNOADO").ToString.Trim <> iDwAdozioniLibri_Sostitutzione(iSostituzione).Item("ANNOADO").ToString.Trim Then
                                                        iDtMappaScuola.Rows(i).Item("SOSTITUZIONE") = "SI"
                                                        Exit For
                                                    End If
                                                End If
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        Next iSostituzione
                        End If
                    End If
                End If
            End If
        Next i

        ''20110614

        iRestrizione = "  CODSCUOLA='" & iCodiceScuola & "'  AND TIPO='CANCELLATE'"
        ' Counts this school's CANCELLATE substitution rows. For example, 3 rows enable the button
        ' with the tooltip "Sono State individuate 3 Cancellate !!!".
        iDwMappaScuola_Sostituzione.RowFilter = ""
        iDwMappaScuola_Sostituzione.RowFilter = iRestrizione
        If iDwMappaScuola_Sostituzione.Count > 0 Then
            Me.CmdInfoClassiCancellate.Enabled = True
            Me.CmdInfoClassiCancellate.Tooltip = "Sono State individuate " & iDwMappaScuola_Sostituzione.Count & " Cancellate !!!"
        End If

        ' The grid is bound to a new view of the finished table, and then its columns and row
        ' colours are applied.
        iDwMappaScuola = iDtMappaScuola.AsDataView
        IGridMappa.FillWithData(iDwMappaScuola)
        Me.ModificaLayoutMappaScuola()
        ControllaColoriRigheMappaScuola()

        ' Reloads both book lists, which gives new unfiltered views in place of the ones the loop
        ' left filtered to the last class.
        PreBindElencoLibri(iCodiceScuola)

        ' With no classes there is no row 0 to select, so the book grid is cleared and the method
        ' returns before the selection code.
        If IGridMappa.Rows.Count = 0 Then
            If Me.IGridElencoLibri.Rows.Count > 0 Then
                Me.IGridElencoLibri.Rows.Clear()
            End If
            Exit Sub
        End If
        '' forza aventi grigliaMappaScuolaDettaglioOrdine
        _inLoading = True
        IGridMappa.PerformAction(EvteRio.Windows.iGridLib.iGActions.GoFirstRow)
        IGridMappa.PerformAction(EvteRio.Windows.iGridLib.iGActions.SelectAllCells)
        IGridMappa.CurRow = IGridMappa.Rows(0)
        ' Any error from marking row 0 as selected is caught and ignored.
        Try
            Me.IGridMappa.Rows(0).Selected = True
        Catch ex As Exception
        End Try
        ' Gives iDwMappaScuola a new view with no RowFilter, because BindElencoLibri filters that
        ' view by class.
        iDwMappaScuola = iDtMappaScuola.AsDataView
        System.Windows.Forms.Application.DoEvents()
        _inLoading = False
    End Sub

    ''' <summary>
    ''' Adds one label per sub-agent of the school to StackPanel_AGENTI, ordered by Denominazione.
    ''' When the result is null or has no rows, a single red "NESSUN SUB AGENTE" label is added
    ''' instead.
    ''' </summary>
    Private Sub PopolaStackAgenti(ByVal CodiceScuola As Object)


        Dim iSubAgente As TBL_ANAGRAFICA_SUBAGENTE = New TBL_ANAGRAFICA_SUBAGENTE

        Dim iCosiderSubAgente As Boolean = False


        ' A GestioneAgenti value of 0 turns the sub-agent option off. Any other value turns it on
        ' and is passed to the lookup.
        If InfoAzienda._DatiAziendali.GestioneAgenti = 0 Then
            iCosiderSubAgente = False
        Else
            iCosiderSubAgente = True
        End If

        Dim idt As DataTable = iSubAgente._GetRecordByCodMeccanografico(CodiceScuola, iCosiderSubAgente, " Denominazione", Errori._GenericError)

        If idt Is Nothing OrElse idt.Rows.Count = 0 Then
            Dim ilbl As DevExpress.XtraEditors.LabelControl = New DevExpress.XtraEditors.LabelControl
            With ilbl
                .Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, CType(System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic, System.Drawing.FontStyle))
                .Appearance.ForeColor = System.Drawing.Color.Red
                .Appearance.Options.UseFont = True
                .Appearance.Options.UseForeColor = True
                .AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
                .ImageAlignToText = DevExpress.XtraEditors.ImageAlignToText.LeftCenter
                .ImageOptions.ImageUri.Uri = "business%20objects/bo_price"
                .ImageOptions.SvgImageSize = New System.Drawing.Size(16, 16)
                .Location = New System.Drawing.Point(9, 3)
                .Name = "LBL_SUBAGENTE"
                .Size = New System.Drawing.Size(247, 24)
                .TabIndex = 0
            End With

            ilbl.Text = "NESSUN SUB AGENTE"
            StackPanel_AGENTI.Controls.Add(ilbl)
            Exit Sub
        End If


        ' Each label gets a name with its row index, such as LBL_SUBAGENTE_0, so the names are
        ' unique within the panel.
        For i As Integer = 0 To idt.Rows.Count - 1

            Dim ilbl As DevExpress.XtraEditors.LabelControl = New DevExpress.XtraEditors.LabelControl
            With ilbl
                ''LBL_SUBAGENTE
                .Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, CType(System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic, System.Drawing.FontStyle))
                .Appearance.ForeColor = Color.Navy
                .Appearance.Options.UseFont = True
                .Appearance.Options.UseForeColor = True
                .Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
                .AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
                .ImageAlignToText = DevExpress.XtraEditors.ImageAlignToText.LeftCenter
                .ImageOptions.ImageUri.Uri = "business%20objects/bo_mydetails"
                .ImageOptions.SvgImageSize = New System.Drawing.Size(16, 16)
                .Location = New System.Drawing.Point(9, 3)
                .Name = "LBL_SUBAGENTE_" & CStr(i)
                .Size = New System.Drawing.Size(247, 24)
                .TabIndex = 0
                ' With agent management on, the Sigla is added after the name, as in
                ' "Denominazione - Sigla".
                If InfoAzienda._DatiAziendali.GestioneAgenti = 0 Then
                    ilbl.Text = idt.Rows(i)("Denominazione")
                Else
                    ilbl.Text = idt.Rows(i)("Denominazione") & " - " & idt.Rows(i)("Sigla")
                End If

            End With

            StackPanel_AGENTI.Controls.Add(ilbl)
        Next

    End Sub

    ''' <summary>
    ''' Loads the school's general and substitution book lists. iDwAdozioniLibri and
    ''' iDwAdozioniLibri_Tmp are two views over the same table, so each can be filtered without
    ''' changing the other.
    ''' </summary>
    Private Sub PreBindElencoLibri(ByVal iCodiceScuola As String)
        ' carica tutti gli elenchi.
        Errori._GenericError = ""
        Dim iDtAdozioniLibri_GEN As DataTable = InfoAdozioni._cAdozioni._GetElencoLibriAdozioniByCodScuola(iCodiceScuola, False, "", Errori._GenericError)
        iDwAdozioniLibri = iDtAdozioniLibri_GEN.AsDataView
        iDwAdozioniLibri_Tmp = iDtAdozioniLibri_GEN.AsDataView


        Errori._GenericError = ""
        Dim iDtAdozioniLibri_SOSTITUZIONE As DataTable = InfoAdozioni._cAdozioni_Sostituzione._GetElencoLibriAdozioniByCodScuola(iCodiceScuola, False, "", Errori._GenericError)
        iDwAdozioniLibri_Sostitutzione = iDtAdozioniLibri_SOSTITUZIONE.AsDataView

    End Sub


    ''' <summary>
    ''' Shows the books of one class, found by class, section and combinazione, and enables
    ''' CmdInfoSostituzione according to that class's SOSTITUZIONE flag. Quotes in Combinazione are
    ''' doubled so the filter expression stays valid.
    ''' </summary>
    Private Sub BindElencoLibri(ByVal iCodiceScuola As String, ByVal iIstituto As String, ByVal iClasse As String, ByVal iSezione As String, ByVal Combinazione As String)

        Me.lblelencoLibri.Text = " Dettaglio Adozioni : " & iIstituto & " (<b>" & iCodiceScuola & "</b>)"
        Dim iRestrizioneMax As String = ""
        Dim iRestrizioneSostituzione As String = ""
        If Trim(iClasse).Length > 0 Then
            iRestrizioneMax = iRestrizioneMax & " CLASSE='" & Trim(iClasse) & "'"
            iRestrizioneMax = iRestrizioneMax & " AND SEZIONE='" & Trim(iSezione) & "'"
            iRestrizioneMax = iRestrizioneMax & " AND COMBINAZIONE='" & Trim(Combinazione).Replace("'", "''") & "'"
            Me.lblelencoLibri.Text = Me.lblelencoLibri.Text & " Classe :<b>" & iClasse & " " & Trim(iSezione) & "</b>"
            iRestrizioneSostituzione = iRestrizioneSostituzione & " CLASSE='" & Trim(iClasse) & "'"
            iRestrizioneSostituzione = iRestrizioneSostituzione & " AND SEZIONE='" & Trim(iSezione) & "'"
            iRestrizioneSostituzione = iRestrizioneSostituzione & "  AND CODSCUOLA='" & iCodiceScuola & "'"

        End If

        ' The map view is filtered to the same class, so its first row carries the flag computed
        ' by BindMappa. A blank class leaves the filter empty, and then index 0 is simply the
        ' first class.
        iDwMappaScuola.RowFilter = ""
        iDwMappaScuola.RowFilter = iRestrizioneMax

        iDwAdozioniLibri.RowFilter = iRestrizioneMax

        ''20110614 COntrollo la sostituzione
        iDwMappaScuola_Sostituzione.RowFilter = ""
        ' Leaves iDwMappaScuola_Sostituzione restricted to this class's substitution rows in this
        ' school.
        iDwMappaScuola_Sostituzione.RowFilter = iRestrizioneSostituzione
        If iDwMappaScuola IsNot Nothing AndAlso iDwMappaScuola.Count > 0 Then
            Dim iDwAdozioniRaggruppateMax As DataView = iDtMappaScuola.AsDataView
            iDwAdozioniRaggruppateMax.RowFilter = iRestrizioneSostituzione
            If iDwMappaScuola(0).Item("SOSTITUZIONE") = "SI" Then
                CmdInfoSostituzione.Enabled = True
            Else
                CmdInfoSostituzione.Enabled = False
            End If
        End If
        Me.IGridElencoLibri.FillWithData(iDwAdozioniLibri)
        Me.ModificaLayoutMappaAdozioniDettaglio()
        ControllaColoriRigheMappaAdozioni()
        ' Takes a snapshot table of the books currently shown under the class filter.
        iDtAdozioniLibri = iDwAdozioniLibri.ToTable

    End Sub


    ''' <summary>
    ''' Makes only section, class, specializzazione and pupil count visible in the map grid, with
    ''' set widths and order, and hides every other column.
    ''' </summary>
    Private Sub ModificaLayoutMappaScuola()
        Dim iCol_indix As Integer
        Dim iCol_Name As String
        For iCol_indix = 0 To IGridMappa.Cols.Count - 1
            ' Columns are matched by their header text in upper case, not by field name.
            iCol_Name = IGridMappa.Cols(iCol_indix).Text.ToString.ToUpper
            If iCol_Name = "SEZIONE" Then
                IGridMappa.Cols(iCol_indix).Text = "Sez."
                IGridMappa.Cols(iCol_indix).Visible = True
                IGridMappa.Cols(iCol_indix).Width = 41
                IGridMappa.Cols(iCol_indix).CellStyle.TextAlign = iGContentAlignment.MiddleCenter
                IGridMappa.Cols(iCol_indix).CellStyle.TextFormatFlags = iGStringFormatFlags.WordWrap
                IGridMappa.Cols(iCol_indix).Order = 0
            ElseIf iCol_Name = "CLASSE" Then
                IGridMappa.Cols(iCol_indix).Text = "Cls."
                IGridMappa.Cols(iCol_indix).Visible = True
                IGridMappa.Cols(iCol_indix).Width = 29
                IGridMappa.Cols(iCol_indix).CellStyle.TextAlign = iGContentAlignment.MiddleCenter
                IGridMappa.Cols(iCol_indix).Order = 1
            ElseIf iCol_Name = "COMBINAZIONE" Then
                IGridMappa.Cols(iCol_indix).Text = "Specializzazione"
                IGridMappa.Cols(iCol_indix).Visible = True
                IGridMappa.Cols(iCol_indix).Width = 120
                IGridMappa.Cols(iCol_indix).CellStyle.TextFormatFlags = iGStringFormatFlags.WordWrap
                IGridMappa.Cols(iCol_indix).Order = 2
            ElseIf iCol_Name = "NUMALUNNI" Then
                IGridMappa.Cols(iCol_indix).Text = "N°"
                IGridMappa.Cols(iCol_indix).Visible = True
                IGridMappa.Cols(iCol_indix).Width = 26
                IGridMappa.Cols(iCol_indix).CellStyle.TextAlign = iGContentAlignment.MiddleCenter
                IGridMappa.Cols(iCol_indix).CellStyle.ForeColor = Color.Navy
                IGridMappa.Cols(iCol_indix).Order = 3
            Else
                IGridMappa.Cols(iCol_indix).Visible = False
            End If
        Next


        ' The second pass relies on the headers renamed by the first pass, such as "SEZ." and
        ' "CLS.", so the two loops must run in this order.
        For iCol_indix = 0 To IGridMappa.Cols.Count - 1
            iCol_Name = IGridMappa.Cols(iCol_indix).Text.ToString.ToUpper
            If iCol_Name = "SEZ." Then
                IGridMappa.Cols(iCol_indix).Move(0)
            ElseIf iCol_Name = "CLS." Then
                IGridMappa.Cols(iCol_indix).Move(1)
            ElseIf iCol_Name = "COD. SPEC." Then
                IGridMappa.Cols(iCol_indix).Move(2)
            ElseIf iCol_Name = "SPECIALIZZAZIONE" Then
                IGridMappa.Cols(iCol_indix).Move(3)
            End If
        Next
        ' Row heights are recalculated because Sezione and Specializzazione wrap their text.
        IGridMappa.Rows.AutoHeight()

    End Sub

    ''' <summary>
    ''' Adds the columns that the school print fills in. When report type B is checked, three more
    ''' are added: AnnoEsercizio, LegendaPedice and Progressivo. Columns.Add does not accept a name
    ''' already in the table, so each table can go through here only once.
    ''' </summary>
    Private Sub aggiungiColonne_StampaScuola(ByRef idt As DataTable)
        idt.Columns.Add("AnnoScolastico", Type.GetType("System.String"))
        idt.Columns.Add("TipoScuola", Type.GetType("System.String"))
        idt.Columns.Add("Scuola", Type.GetType("System.String"))
        idt.Columns.Add("indirizzo_scuola", Type.GetType("System.String"))
        idt.Columns.Add("Cap_Scuola", Type.GetType("System.String"))
        idt.Columns.Add("Comune_Scuola", Type.GetType("System.String"))
        idt.Columns.Add("Prov_Scuola", Type.GetType("System.String"))
        idt.Columns.Add("Codice_Scuola", Type.GetType("System.String"))
        idt.Columns.Add("tipoInserimento", Type.GetType("System.String"))
        idt.Columns.Add("NumAlunni", Type.GetType("System.Int32"))
        idt.Columns.Add("NumAlunniTot", Type.GetType("System.Int32"))
        idt.Columns.Add("TotaleAdottato", Type.GetType("System.Double"))
        idt.Columns.Add("TotaleEuroAdottato", Type.GetType("System.Double"))
        idt.Columns.Add("NumDelibera", Type.GetType("System.String"))
        idt.Columns.Add("DataDelibera", Type.GetType("System.DateTime"))
        idt.Columns.Add("Spesa", Type.GetType("System.Double"))
        idt.Columns.Add("NProt", Type.GetType("System.String"))
        idt.Columns.Add("dataProt", Type.GetType("System.String"))
        idt.Columns.Add("NProt_Alnerel", Type.GetType("System.String"))
        idt.Columns.Add("dataProt_Alnerel", Type.GetType("System.String"))
        idt.Columns.Add("RagioneSociale", Type.GetType("System.String"))
        idt.Columns.Add("Versione", Type.GetType("System.String"))
        idt.Columns.Add("email_sede", Type.GetType("System.String"))
        idt.Columns.Add("email_plesso", Type.GetType("System.String"))
        idt.Columns.Add("Tel", Type.GetType("System.String"))
        idt.Columns.Add("fax", Type.GetType("System.String"))
        idt.Columns.Add("plesso", Type.GetType("System.String"))
        idt.Columns.Add("codSede", Type.GetType("System.String"))

        idt.Columns.Add("stampaCopertina", Type.GetType("System.Boolean"))

        If ck_Report_Tipo_B.Checked Then
            idt.Columns.Add("AnnoEsercizio", Type.GetType("System.String"))
            idt.Columns.Add("LegendaPedice", Type.GetType("System.String"))
            ''20210111
            idt.Columns.Add("Progressivo", Type.GetType("System.Int32"))
        End If

    End Sub

    ''' <summary>
    ''' Adds the working columns that BindMappa fills. NumAlunni is a String column, unlike the
    ''' Int32 column of the print table, so readers convert it. dataProt is DateTime here and String
    ''' in the print table.
    ''' </summary>
    Private Sub AggiungiColonna_GrigliaMappa(ByRef idt As DataTable)
        idt.Columns.Add("NumAlunni", Type.GetType("System.String"))
        idt.Columns.Add("NumDelibera", Type.GetType("System.String"))
        idt.Columns.Add("DataDelibera", Type.GetType("System.DateTime"))
        idt.Columns.Add("Spesa", Type.GetType("System.Double"))
        idt.Columns.Add("NProt", Type.GetType("System.String"))
        idt.Columns.Add("dataProt", Type.GetType("System.DateTime"))
        idt.Columns.Add("NProt_Alnerel", Type.GetType("System.String"))
        idt.Columns.Add("dataProt_Alnerel", Type.GetType("System.DateTime"))
        idt.Columns.Add("SOSTITUZIONE", Type.GetType("System.String"))
    End Sub

End Class
