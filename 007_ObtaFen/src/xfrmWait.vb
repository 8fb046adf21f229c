Imports DevExpress.XtraWaitForm

''' <summary>
''' The wait form that SplashScreenManager.ShowForm(..., GetType(xfrmWait), ...) shows while a job runs;
''' SplashScreenManager.Default.SetWaitFormDescription writes the current step into its panel.
''' </summary>
Public Class xfrmWait
    Inherits DevExpress.XtraWaitForm.WaitForm

    Public Enum WaitFormCommand
        SomeCommandId
    End Enum

    Public Sub New()
        InitializeComponent()
        Me.progressPanel1.AutoHeight = True
    End Sub

    Public Overrides Sub SetCaption(caption As String)
        MyBase.SetCaption(caption)
        Me.progressPanel1.Caption = caption
    End Sub

    Public Overrides Sub SetDescription(description As String)
        MyBase.SetDescription(description)
        Me.progressPanel1.Description = description
    End Sub

    Public Overrides Sub ProcessCommand(cmd As [Enum], arg As Object)
        MyBase.ProcessCommand(cmd, arg)
    End Sub
End Class
