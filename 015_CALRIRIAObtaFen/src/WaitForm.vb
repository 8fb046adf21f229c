#Region "Using"

Imports DevExpress.XtraWaitForm

#End Region ' Using

Public Partial Class WaitForm
    Inherits DevExpress.XtraWaitForm.WaitForm

#Region "#Enum"
    Public Enum WaitFormCommand
        SomeCommandId
    End Enum
#End Region ' Enum

#Region "Constructor"
    Public Sub New()
        InitializeComponent()
        ' The panel's height follows its caption and description text.
        Me.progressPanel1.AutoHeight = True

    End Sub
#End Region ' Constructor




    ''' <summary>
    ''' Each text goes to the base wait form and to the panel, so the panel shows what the caller
    ''' set.
    ''' </summary>
    Public Overrides Sub SetCaption(caption As String)
        MyBase.SetCaption(caption)
        Me.progressPanel1.Caption = caption
    End Sub
    Public Overrides Sub SetDescription(description As String)
        MyBase.SetDescription(description)
        Me.progressPanel1.Description = description
    End Sub
    ''' <summary>
    ''' Commands, including WaitFormCommand values, are only passed to the base class.
    ''' </summary>
    Public Overrides Sub ProcessCommand([cmd] As [Enum], arg As Object)
        MyBase.ProcessCommand([cmd], arg)
    End Sub
End Class
