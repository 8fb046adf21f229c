Imports System.Globalization
Imports System.Threading

''' <summary>
''' Runs a test body on its own STA thread with the program's culture (it-IT, as its Startup sets) and
''' answers what the code shows modally: a message box is recorded (its text) and closed with Yes/OK;
''' another modal form is handed to the test's callback (if any) and then closed.
''' </summary>
Friend Class FormRunner
    Public ReadOnly Messaggi As New List(Of String)
    Public ReadOnly Finestre As New List(Of String)
    Private ReadOnly AlComparire As Action(Of Form)
    Private ReadOnly Aperte As New HashSet(Of Form)
    Private Risposta As Boolean = False
    ' Mono marks a form once its Shown is raised; while it maps the window it already runs timer ticks.
    Private Shared ReadOnly Mostrata As Reflection.FieldInfo = GetType(Form).GetField("shown_raised", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)

    Private Sub New(ByVal alComparire As Action(Of Form))
        Me.AlComparire = alComparire
    End Sub

    Public Shared Function Esegui(ByVal corpo As Action(Of FormRunner), Optional ByVal alComparire As Action(Of Form) = Nothing) As FormRunner
        Dim r As New FormRunner(alComparire)
        Dim errore As Exception = Nothing
        Dim t As New Thread(Sub()
                                Thread.CurrentThread.CurrentCulture = New CultureInfo("it-IT")
                                Thread.CurrentThread.CurrentUICulture = New CultureInfo("it-IT")
                                Dim timer As New System.Windows.Forms.Timer With {.Interval = 150}
                                AddHandler timer.Tick, AddressOf r.Rispondi
                                timer.Start()
                                Try
                                    For Each f As Form In Application.OpenForms
                                        r.Aperte.Add(f)
                                    Next
                                    corpo(r)
                                Catch ex As Exception
                                    errore = ex
                                Finally
                                    timer.Stop()
                                End Try
                            End Sub)
        t.SetApartmentState(ApartmentState.STA)
        t.Start()
        If Not t.Join(TimeSpan.FromMinutes(4)) Then Throw New TimeoutException("the form did not finish")
        If errore IsNot Nothing Then Throw New Exception(errore.ToString, errore)
        Return r
    End Function

    ''' <summary>Marks the forms the test opened itself (not to be closed by the answerer).</summary>
    Public Sub Proprio(ByVal f As Form)
        Aperte.Add(f)
    End Sub

    Private Sub Rispondi(ByVal sender As Object, ByVal e As EventArgs)
        If Risposta Then Return
        Risposta = True
        Try
            For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                If f.GetType().Name = "MessageBoxForm" Then
                    Dim testo = f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                    Messaggi.Add(If(testo IsNot Nothing, CStr(testo.GetValue(f)), f.Text))
                    Dim si = f.Controls.OfType(Of Button).FirstOrDefault(Function(b) b.DialogResult = DialogResult.Yes OrElse b.DialogResult = DialogResult.OK)
                    If si IsNot Nothing Then si.PerformClick() Else f.Close()
                ElseIf f.Modal AndAlso f.Visible AndAlso CBool(Mostrata.GetValue(f)) AndAlso Not Aperte.Contains(f) Then
                    Aperte.Add(f)
                    Finestre.Add(f.Name)
                    If AlComparire IsNot Nothing Then AlComparire(f)
                    If f.Visible Then f.Close()
                End If
            Next
        Finally
            Risposta = False
        End Try
    End Sub
End Class
