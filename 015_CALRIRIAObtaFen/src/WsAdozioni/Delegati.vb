Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace WsAdozioni
    
    ''' <summary>
    ''' Handler signature for the asynchronous TEST_Connection call. The event args type fixes which
    ''' outputs a handler can read.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub TEST_ConnectionCompletedEventHandler(ByVal sender As Object, ByVal e As TEST_ConnectionCompletedEventArgs)
    
    ''' <summary>
    ''' The args type named here resolves inside WsAdozioni, so it is that namespace's
    ''' TEST_Connection2CompletedEventArgs and not the like-named class under WsSmartGaltadex.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub TEST_Connection2CompletedEventHandler(ByVal sender As Object, ByVal e As TEST_Connection2CompletedEventArgs)
    
    ''' <summary>
    ''' The sender is typed as Object, so a handler must cast it before it can reach members of the
    ''' object that raised the event.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetSituazioneCNF_AdozioniCompletedEventHandler(ByVal sender As Object, ByVal e As GetSituazioneCNF_AdozioniCompletedEventArgs)
    
    ''' <summary>
    ''' VB relaxed delegate conversion lets AddressOf bind a method whose second parameter is a base
    ''' type of this args class, when the handler needs no more than that base exposes.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub SetAggiornaCNF_AdozioniCompletedEventHandler(ByVal sender As Object, ByVal e As SetAggiornaCNF_AdozioniCompletedEventArgs)
    
    ''' <summary>
    ''' The delegate fixes only the two parameter types. It does not make e non-Nothing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub CreaFileAdozioniCompletedEventHandler(ByVal sender As Object, ByVal e As CreaFileAdozioniCompletedEventArgs)
    
    ''' <summary>
    ''' Each completion gets its own delegate because the second parameter type differs per call.
    ''' Among the delegates here, only DeleteZipFile uses the library base args class.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub CreaFileZipCompletedEventHandler(ByVal sender As Object, ByVal e As CreaFileZipCompletedEventArgs)
    
    ''' <summary>
    ''' DeleteZipFile passes only the base AsyncCompletedEventArgs. A handler sees Error, Cancelled
    ''' and UserState, but no result value.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub DeleteZipFileCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)
    
End Namespace
