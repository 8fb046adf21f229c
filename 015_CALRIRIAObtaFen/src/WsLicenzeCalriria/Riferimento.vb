' Carries the outcome of asynchronous web-service operations back to their completion handlers.
' Each class wraps the object array of returned values alongside the error, cancellation flag and
' caller state kept by its AsyncCompletedEventArgs base. Every class has two read-only accessors:
' one reads element 0 as the main return value (String, DataTable or Boolean), and the other reads
' element 1 as a String. Both accessors check the base state first, so a handler should test Error
' or Cancelled before reading them. The classes share no state; each instance keeps only the array
' passed to its constructor.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Data
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace WsLicenzeCalriria
    
    ''' <summary>
    ''' DebuggerStepThrough makes the debugger step over these members instead of into them, and
    ''' DesignerCategory("code") opens the class in code view rather than a visual designer.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class getDataDelGiornoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the returned values by position: index 0 is the main result and index 1 the
        ''' accompanying string. The array reference is stored as given, not copied.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend restricts construction to the same assembly. The base class keeps exception,
        ''' cancelled and userState, which drive RaiseExceptionIfNecessary in the accessors below.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As String
            Get
                ' RaiseExceptionIfNecessary throws a TargetInvocationException wrapping Error when
                ' Error is set, then an InvalidOperationException when Cancelled is True. Only a
                ' successful, uncancelled call reaches the array read.
                Me.RaiseExceptionIfNecessary
                ' CType from Object to String turns a Nothing element into Nothing, so a missing
                ' result surfaces as Nothing rather than an exception.
                Return CType(Me.results(0),String)
            End Get
        End Property
        
        Public ReadOnly Property iErr() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' Reads the second slot, so a results array shorter than two elements throws
                ' IndexOutOfRangeException here, and a Nothing array throws
                ' NullReferenceException.
                Return CType(Me.results(1),String)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetPrimaChiaveCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Same storage rule as the first class: the reference is kept unchanged. Element 0
            ' must be a DataTable or Nothing for Result to succeed.
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As System.Data.DataTable
            Get
                Me.RaiseExceptionIfNecessary
                ' A Nothing element yields Nothing, and an element of any other type raises
                ' InvalidCastException, so callers should null-check the table before reading
                ' rows.
                Return CType(Me.results(0),System.Data.DataTable)
            End Get
        End Property
        
        Public ReadOnly Property iErr() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' Returned independently of Result; a handler can read this string even when the
                ' table is Nothing, provided no error or cancellation is recorded.
                Return CType(Me.results(1),String)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class cancellachiaveCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Element 0 is read as Boolean by Result, element 1 as String by iErr.
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                ' Converting Nothing to Boolean gives False, so a missing value is
                ' indistinguishable from a genuine False result. Pair it with iErr to tell the
                ' cases apart.
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
        
        Public ReadOnly Property iErr() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' Guarded the same way as Result, so reading only this property after a failed
                ' call still throws.
                Return CType(Me.results(1),String)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class PutCliente_MassivoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Keeps the array for the Boolean Result and String iErr accessors, which follow the
            ' same pattern as cancellachiaveCompletedEventArgs.
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                ' Under the VB conversion rules, a boxed Boolean converts directly. A string such
                ' as "True" is parsed, and text that is not a Boolean throws InvalidCastException.
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
        
        Public ReadOnly Property iErr() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(1),String)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class AggiornaVersioneCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Same two-slot layout: index 0 Boolean, index 1 String.
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                ' A Nothing element reads as False; an error or cancellation throws before any
                ' conversion.
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
        
        Public ReadOnly Property iErr() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(1),String)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class AggiornaVersioneConPecCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Stores the array for the Boolean and String accessors; the layout matches
            ' AggiornaVersioneCompletedEventArgs.
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                ' Example: an array holding True and an empty string returns True here and an
                ' empty string from iErr.
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
        
        Public ReadOnly Property iErr() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(1),String)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetClienteCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Index 0 holds the table read by Result, and index 1 the string read by iErr.
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As System.Data.DataTable
            Get
                Me.RaiseExceptionIfNecessary
                ' Casts without copying; the handler receives whatever DataTable instance sits in
                ' slot 0.
                Return CType(Me.results(0),System.Data.DataTable)
            End Get
        End Property
        
        Public ReadOnly Property iErr() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(1),String)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class PutmModuli_REVETCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' The array layout is the same as in the other Boolean classes, but the string
            ' accessor here is named iErrore.
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
        
        ''' <summary>
        ''' Same guard-then-read sequence as iErr elsewhere; only the property name differs, so
        ''' handlers written against iErr will not compile against this class.
        ''' </summary>
        Public ReadOnly Property iErrore() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(1),String)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetModuliCLienteCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Expects a DataTable in slot 0 and a String in slot 1.
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As System.Data.DataTable
            Get
                Me.RaiseExceptionIfNecessary
                ' Any object in slot 0 other than a DataTable or Nothing throws
                ' InvalidCastException at this point, after the error check has passed.
                Return CType(Me.results(0),System.Data.DataTable)
            End Get
        End Property
        
        Public ReadOnly Property iErr() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(1),String)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GeModuliSoftware_StandardCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Same two-element layout, with index 0 read as a DataTable.
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As System.Data.DataTable
            Get
                Me.RaiseExceptionIfNecessary
                ' Example: a completed call whose array holds a table and Nothing returns the
                ' table here and Nothing from iErr.
                Return CType(Me.results(0),System.Data.DataTable)
            End Get
        End Property
        
        Public ReadOnly Property iErr() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(1),String)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetGrigliaByIdETipoSoftwareCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' The reference is kept as passed; both accessors index into it on every read rather
            ' than caching values.
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As System.Data.DataTable
            Get
                Me.RaiseExceptionIfNecessary
                ' Each read repeats the error check and the cast, so repeated access costs the
                ' same and reflects any change made to the shared array.
                Return CType(Me.results(0),System.Data.DataTable)
            End Get
        End Property
        
        Public ReadOnly Property iErr() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' The final accessor follows the same rule: once Error is set or Cancelled is
                ' True, neither property can be read without an exception.
                Return CType(Me.results(1),String)
            End Get
        End Property
    End Class
End Namespace
