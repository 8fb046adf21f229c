' Implements a toolbar user control that turns button and print-menu clicks into a single
' RequestCommand event carrying a command code, leaving the actual work to whichever form
' subscribes. Assigning SetInterfaccia picks a layout for the given table type. The layout decides
' whether the print button shows, and for the school-sites case it filters the shared
' toolbar-actions view to fill up to six print menu entries from its rows. SetScrittura and
' SetRisultatoRecord let the host toggle the add, modify and delete buttons and write the record
' count text. SetScrittura and the layout both change the same buttons' visibility, so whichever
' is set last wins.
Imports CALRIRIA.STRUTTURE

Public Class UctoolBarClassica
    ''' <summary>
    ''' Subscribers tell the source apart by sender: the main buttons pass the control itself, while
    ''' print menu entries pass the clicked menu item, whose Tag holds the matching actions row.
    ''' </summary>
    Event RequestCommand(ByVal sender As Object, ByVal sCommand As COSTANTI.Interfacce.ToolBar.Eventi, ByVal e As System.EventArgs)
    ''' <summary>
    ''' SCRIVE IL TESTO DELLA LABEL
    ''' </summary>
    Public WriteOnly Property SetRisultatoRecord As String
        Set(ByVal value As String)
            ' Shows the given text unchanged in the record count label, so any formatting is up to
            ' the caller.
            Me.label_RecordCount.Text = value
        End Set
    End Property
    ''' <summary>
    ''' GESTISCE IL VISIBLE DEI BOTTONI ADD-MOD-DEL
    ''' </summary>
    Public WriteOnly Property SetScrittura As Boolean
        Set(ByVal value As Boolean)
            ' Toggles the three editing buttons together; setting this to True after
            ' SetInterfaccia was given PianoContiFinanziario shows them again, because the layout
            ' hid them earlier.
            Me.cmdADD.Visible = value
            Me.cmdMod.Visible = value
            Me.cmdDEL.Visible = value
        End Set
    End Property
    ''' <summary>
    ''' Backing field for the selected table type; InizializzaInterfaccia reads it, so it must be
    ''' assigned before that method runs.
    ''' </summary>
    Private _Interfaccia As COSTANTI.Interfacce.TipoTabelle.Gestione
    Public Property SetInterfaccia As COSTANTI.Interfacce.TipoTabelle.Gestione
        Get
            Return _Interfaccia
        End Get
        Set(value As COSTANTI.Interfacce.TipoTabelle.Gestione)
            _Interfaccia = value
            ' Each assignment re-runs the layout, even for an unchanged value; menu entries made
            ' visible by an earlier run are not hidden again here.
            InizializzaInterfaccia()
        End Set
    End Property
    Private Sub InizializzaInterfaccia()
        ' Decides whether the print button and its menu are used; any table type not listed below
        ' keeps False and gets the same layout as CNF_TabelleBase.
        Dim ibo As Boolean = False
        Select Case _Interfaccia
            Case COSTANTI.Interfacce.TipoTabelle.Gestione.CNF_TabelleBase
                ibo = False
            Case COSTANTI.Interfacce.TipoTabelle.Gestione.ArchiviBase_SediScolastiche
                InfoDataTable.CNF.ToolBar.Azioni._DwAzioniToolBar.RowFilter = ""
                ' The filter is set on a shared view held by InfoDataTable, so it stays in force
                ' for any other code that reads that view afterward, and the loop below walks only
                ' the matching rows.
                InfoDataTable.CNF.ToolBar.Azioni._DwAzioniToolBar.RowFilter = "NomeForm='Frm_ArchiviBase_SediScolastiche'"
                ibo = True

            Case COSTANTI.Interfacce.TipoTabelle.Gestione.PianoContiFinanziario
                ' This table type gets a toolbar with the editing and Excel buttons hidden, and
                ' ibo stays False so the print button is hidden too.
                cmdADD.Visible = False
                cmdMod.Visible = False
                cmdDEL.Visible = False
                cmdExcel.Visible = False
                ibo = False
        End Select
        cmdStampa.Visible = ibo
        If ibo Then
            ' CARICA ELENCO STAMPE
            If InfoDataTable.CNF.ToolBar.Azioni._DwAzioniToolBar IsNot Nothing Then
                If InfoDataTable.CNF.ToolBar.Azioni._DwAzioniToolBar.Count > 0 Then
                    ' Each filtered row fills the menu entry at the same index with its trimmed
                    ' testobutton text and stores the row view in Tag; for example, with three
                    ' matching rows, entries 1 to 3 become visible and the rest keep their
                    ' previous state.
                    For Il As Integer = 0 To InfoDataTable.CNF.ToolBar.Azioni._DwAzioniToolBar.Count - 1
                        Dim stmp As String = InfoDataTable.CNF.ToolBar.Azioni._DwAzioniToolBar.Item(Il).Item("testobutton").ToString.Trim
                        Dim myRowView As DataRowView = InfoDataTable.CNF.ToolBar.Azioni._DwAzioniToolBar.Item(Il)
                        ' Only indexes 0 to 5 have a menu entry, so rows past the sixth are
                        ' skipped without error.
                        Select Case Il
                            Case 0
                                cmsStampa_Item1.Visible = True
                                cmsStampa_Item1.Text = stmp
                                cmsStampa_Item1.Tag = myRowView
                            Case 1
                                cmsStampa_Item2.Visible = True
                                cmsStampa_Item2.Text = stmp
                                cmsStampa_Item2.Tag = myRowView
                            Case 2
                                cmsStampa_Item3.Visible = True
                                cmsStampa_Item3.Text = stmp
                                cmsStampa_Item3.Tag = myRowView
                            Case 3
                                cmsStampa_Item4.Visible = True
                                cmsStampa_Item4.Text = stmp
                                cmsStampa_Item4.Tag = myRowView
                            Case 4
                                cmsStampa_Item5.Visible = True
                                cmsStampa_Item5.Text = stmp
                                cmsStampa_Item5.Tag = myRowView
                            Case 5
                                cmsStampa_Item6.Visible = True
                                cmsStampa_Item6.Text = stmp
                                cmsStampa_Item6.Tag = myRowView
                        End Select
                    Next
                End If
            End If
        Else
            ' With the print button hidden, the Excel button is moved to its position so no gap is
            ' left; this also runs when Excel itself was hidden for PianoContiFinanziario.
            Dim myLocation As New System.Drawing.Point
            myLocation.X = cmdStampa.Location.X
            myLocation.Y = cmdStampa.Location.Y
            cmdExcel.Location = myLocation
        End If
    End Sub
    Private Sub cmdADD_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdADD.Click
        Try
            ' Any exception thrown by a subscriber's handler is caught here and shown to the user.
            RaiseEvent RequestCommand(Me, COSTANTI.Interfacce.ToolBar.Eventi.ADD, New System.EventArgs)
        Catch ex As Exception
            System.Windows.Forms.MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Only the command code is passed, so the subscriber must work out which record to modify from
    ''' its own state.
    ''' </summary>
    Private Sub cmdMod_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdMod.Click
        Try
            RaiseEvent RequestCommand(Me, COSTANTI.Interfacce.ToolBar.Eventi.Modifica, New System.EventArgs)
        Catch ex As Exception
            System.Windows.Forms.MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub cmdExcel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdExcel.Click
        Try
            RaiseEvent RequestCommand(Me, COSTANTI.Interfacce.ToolBar.Eventi.Excel, New System.EventArgs)
        Catch ex As Exception
            System.Windows.Forms.MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub cmdDEL_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdDEL.Click
        Try
            RaiseEvent RequestCommand(Me, COSTANTI.Interfacce.ToolBar.Eventi.Delete, New System.EventArgs)
        Catch ex As Exception
            System.Windows.Forms.MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' The control takes no action of its own here; the subscriber decides what Inapri does.
    ''' </summary>
    Private Sub Cmdminimize_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmdminimize.Click
        Try
            RaiseEvent RequestCommand(Me, COSTANTI.Interfacce.ToolBar.Eventi.Inapri, New System.EventArgs)
        Catch ex As Exception
            System.Windows.Forms.MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Raises chiudi only; any closing is done by the subscriber.
    ''' </summary>
    Private Sub CMDeSCI_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CMDeSCI.Click
        Try
            RaiseEvent RequestCommand(Me, COSTANTI.Interfacce.ToolBar.Eventi.chiudi, New System.EventArgs)
        Catch ex As Exception
            System.Windows.Forms.MessageBox.Show(ex.Message)
        End Try
    End Sub

#Region "TOOLBAR"


    ''' <summary>
    ''' Passes the menu item as sender instead of Me, so the subscriber can read the DataRowView
    ''' stored in its Tag during layout and know which print was chosen.
    ''' </summary>
    Private Sub cmsStampa_Item1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmsStampa_Item1.Click
        Try
            RaiseEvent RequestCommand(sender, COSTANTI.Interfacce.ToolBar.Eventi.Stampa, New System.EventArgs)
        Catch ex As Exception
            System.Windows.Forms.MessageBox.Show(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Same as the first entry; the Tag set for index 1 identifies this print.
    ''' </summary>
    Private Sub cmsStampa_Item2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmsStampa_Item2.Click
        Try
            RaiseEvent RequestCommand(sender, COSTANTI.Interfacce.ToolBar.Eventi.Stampa, New System.EventArgs)
        Catch ex As Exception
            System.Windows.Forms.MessageBox.Show(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Same pattern, identified by the row stored for index 2.
    ''' </summary>
    Private Sub cmsStampa_Item3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmsStampa_Item3.Click
        Try
            RaiseEvent RequestCommand(sender, COSTANTI.Interfacce.ToolBar.Eventi.Stampa, New System.EventArgs)
        Catch ex As Exception
            System.Windows.Forms.MessageBox.Show(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Same pattern, identified by the row stored for index 3.
    ''' </summary>
    Private Sub cmsStampa_Item4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmsStampa_Item4.Click
        Try
            RaiseEvent RequestCommand(sender, COSTANTI.Interfacce.ToolBar.Eventi.Stampa, New System.EventArgs)
        Catch ex As Exception
            System.Windows.Forms.MessageBox.Show(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Same pattern, identified by the row stored for index 4.
    ''' </summary>
    Private Sub cmsStampa_Item5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmsStampa_Item5.Click
        Try
            RaiseEvent RequestCommand(sender, COSTANTI.Interfacce.ToolBar.Eventi.Stampa, New System.EventArgs)
        Catch ex As Exception
            System.Windows.Forms.MessageBox.Show(ex.Message)
        End Try

    End Sub
    ''' <summary>
    ''' Last of the six entries; a seventh print slot would need a new menu item, handler and Case
    ''' branch together.
    ''' </summary>
    Private Sub cmsStampa_Item6_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmsStampa_Item6.Click
        Try
            RaiseEvent RequestCommand(sender, COSTANTI.Interfacce.ToolBar.Eventi.Stampa, New System.EventArgs)
        Catch ex As Exception
            System.Windows.Forms.MessageBox.Show(ex.Message)
        End Try
    End Sub
#End Region
End Class
