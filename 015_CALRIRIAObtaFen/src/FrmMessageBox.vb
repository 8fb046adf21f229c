' Shows a modal message box whose buttons, icon and coloured text are chosen by a type string, and
' turns the button pressed into a DialogResult. The constructor configures the controls and keeps
' the type string. The click handlers read that stored type to decide the result. With Option
' Compare Text, the Select Case matches are case-insensitive, so "alert_box" selects the same
' branch as "ALERT_BOX".
Option Compare Text

Public Class FrmMessageBox

    Public Sub New(ByVal sTitolo As String, ByVal sMessaggio As String, ByVal sTipoMessaggio As String)

        InitializeComponent()

        ' An unrecognised type falls through Case Else and leaves the designer defaults for
        ' buttons, icon and text.
        Select Case sTipoMessaggio
            Case "ALERT_BOX"
                Button_Positivo.Text = "OK"
                Button_Negativo.Visible = False
                RImage.Image = ImgListMSGBOX.Images(2)
                lblTesto.Text = "<font color='DARKRED'>" & sMessaggio & "</font>"
            Case "INFORMATION_BOX"
                Button_Positivo.Text = "OK"
                Button_Negativo.Visible = False
                RImage.Image = ImgListMSGBOX.Images(0)
                lblTesto.Text = "<font color='NAVY'>" & sMessaggio & "</font>"
            Case "QUESTION_BOX_YESNO"
                Button_Positivo.Text = "SI"
                Button_Negativo.Text = "NO"
                RImage.Image = ImgListMSGBOX.Images(1)
                lblTesto.Text = "<font color='GREEN'>" & sMessaggio & "</font>"
            Case Else

        End Select

        _TipoMessaggio = sTipoMessaggio

        ' Add any initialization after the InitializeComponent() call.
        Me.Text = sTitolo

    End Sub

    Private Sub FrmMessageBox_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' Puts keyboard focus on the confirming button as soon as the form appears.
        Button_Positivo.Focus()
    End Sub

    Private _TipoMessaggio As String = ""
    Private Sub Button_Positivo_Click(sender As Object, e As EventArgs) Handles Button_Positivo.Click
        ' For a type outside the three known ones, no result is assigned here before closing.
        Select Case _TipoMessaggio
            Case "ALERT_BOX", "INFORMATION_BOX"
                Me.DialogResult = Windows.Forms.DialogResult.OK
            Case "QUESTION_BOX_YESNO"
                Me.DialogResult = Windows.Forms.DialogResult.Yes
        End Select

        Me.Close()
    End Sub

    Private Sub Button_Negativo_Click(sender As Object, e As EventArgs) Handles Button_Negativo.Click
        Me.DialogResult = Windows.Forms.DialogResult.No
        Me.Close()
    End Sub
End Class
