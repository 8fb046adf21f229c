Imports DevExpress.XtraEditors

Public Class SuperAdmin
    ''' <summary>
    ''' Challenge number shown to the user; the answer is whatever, added to it, gives 10000.
    ''' </summary>
    Private Numero As Integer = 0
    Public _Esito As Boolean = False

    Public Sub New()
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        Dim random As New Random
        Dim randomNumber As Integer
        ' Next(9999) yields 0 to 9998, so the expected answer ranges from 10000 down to 2.
        randomNumber = random.Next(9999)
        Numero = randomNumber
    End Sub

    Private Sub SuperAdmin_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        Me.Text_Password1.Text = Numero
        Me.Text_Passwor2.Focus()
    End Sub

    Private Sub cmdEsci_Click(sender As Object, e As EventArgs) Handles cmdEsci.Click
        _Esito = False

        Me.Close()
        Me.Dispose()

    End Sub

    Private Sub cmdLogIN_Click(sender As Object, e As EventArgs) Handles cmdLogIN.Click

        Validazione()

    End Sub

    Private Sub Text_Passwor2_KeyDown(sender As Object, e As KeyEventArgs) Handles Text_Passwor2.KeyDown
        Select Case e.KeyCode

            ' Tab moves focus to the login button instead of validating.
            Case Keys.Tab
                Me.cmdLogIN.Focus()

            Case Keys.Enter

                Validazione()

        End Select
    End Sub
    Private Sub Validazione()
        ' Empty input sets a False result but keeps the form open for another try.
        If String.IsNullOrEmpty(Text_Passwor2.Text) Then
            _Esito = False
        Else
            Try

                ' Non-numeric or out-of-range text throws here and ends in the Catch with a False
                ' result.
                Dim Val As Integer = Convert.ToInt32(Text_Passwor2.Text)

                Dim sTot As Integer = (Numero) + (Val)
                ' Example: shown 1234 needs 8766, since 1234 + 8766 = 10000.
                If sTot = 10000 Then
                    _Esito = True
                Else
                    _Esito = False

                End If


            Catch ex As Exception

                _Esito = False
            End Try

            ' Any non-empty attempt closes the form, whether the answer was right or wrong.
            Me.Close()
            Me.Dispose()
        End If

    End Sub
End Class
