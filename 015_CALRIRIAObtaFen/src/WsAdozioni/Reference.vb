' Event-argument classes that hand the outcome of asynchronous web service calls to completion
' handlers. Each class wraps an object array given to its Friend constructor, so only code in the
' same assembly can build one. Every property first calls RaiseExceptionIfNecessary and then
' converts one fixed array slot to its declared type. Slot 0 holds the main result, and slot 1,
' where a class reads it, holds a second returned value. The array must be filled in exactly this
' slot order, or the properties return the wrong value or fail to convert.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Data
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace WsAdozioni

    ''' <summary>
    ''' DebuggerStepThrough makes the debugger step over these accessors, and DesignerCategory
    ''' "code" stops the designer from opening the class in design view.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class TEST_ConnectionCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' Stores the caller's array reference as given, with values read back by position only.
        ''' </summary>
        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' The base class keeps the error, the cancel flag and the user state that
            ' RaiseExceptionIfNecessary checks later.
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As Boolean
            Get
                ' Throws when the call failed or was cancelled, so a failed call never yields a
                ' default or partial value.
                Me.RaiseExceptionIfNecessary
                ' A Nothing in slot 0 converts to False, so False can mean a false answer or an
                ' empty slot.
                Return CType(Me.results(0),Boolean)
            End Get
        End Property

        Public ReadOnly Property iconnessione() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' Needs at least two slots: with results = {True, "x"} this returns "x", and a
                ' one-element array throws IndexOutOfRangeException here.
                Return CType(Me.results(1),String)
            End Get
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class TEST_Connection2CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Same ownership as above; this class reads only slot 0, so a one-element array is
            ' enough.
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' A Nothing in slot 0 comes back as Nothing, not as an empty string.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class CreaFileAdozioniCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Two slots are read below, so the array must have at least two elements.
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property

        ''' <summary>
        ''' With results = {"ok", ""} Result is "ok" and Err is the empty string; the two strings
        ''' are independent and neither is checked here.
        ''' </summary>
        Public ReadOnly Property Err() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(1),String)
            End Get
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class CreaFileZipCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Only slot 0 is used, so extra elements in the array are ignored.
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class GetSituazioneCNF_AdozioniCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As System.Data.DataTable
            Get
                Me.RaiseExceptionIfNecessary
                ' Any slot 0 value other than a DataTable or Nothing throws InvalidCastException
                ' instead of returning.
                Return CType(Me.results(0),System.Data.DataTable)
            End Get
        End Property

        Public ReadOnly Property iErr() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' Reading iErr also goes through the failure check, so a failed call throws here
                ' too rather than returning an error string.
                Return CType(Me.results(1),String)
            End Get
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class SetAggiornaCNF_AdozioniCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                ' Same Boolean conversion as the first class, so a Nothing in slot 0 reads as
                ' False.
                Return CType(Me.results(0),Boolean)
            End Get
        End Property

        Public ReadOnly Property iErr() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' The second slot is read as a String regardless of the Boolean in slot 0, so
                ' callers must check both values themselves.
                Return CType(Me.results(1),String)
            End Get
        End Property
    End Class
End Namespace
