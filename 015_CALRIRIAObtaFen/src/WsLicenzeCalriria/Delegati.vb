Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace WsLicenzeCalriria
    
    ''' <summary>
    ''' Handler signatures for the asynchronous calls of the Service proxy: each event passes the
    ''' reply holder of its call, or the base AsyncCompletedEventArgs for a call without a reply.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0")>  _
    Public Delegate Sub AggiornaVersioneCompletedEventHandler(ByVal sender As Object, ByVal e As AggiornaVersioneCompletedEventArgs)
    
    ''' <summary>
    ''' Handler for AggiornaVersioneConPec; its reply holder is a separate type from the
    ''' AggiornaVersione one above.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0")>  _
    Public Delegate Sub AggiornaVersioneConPecCompletedEventHandler(ByVal sender As Object, ByVal e As AggiornaVersioneConPecCompletedEventArgs)
    
    ''' <summary>
    ''' Spelled exactly as its reply holder type, so renaming either one alone breaks this
    ''' signature.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0")>  _
    Public Delegate Sub GeModuliSoftware_StandardCompletedEventHandler(ByVal sender As Object, ByVal e As GeModuliSoftware_StandardCompletedEventArgs)
    
    ''' <summary>
    ''' Handler for GetCliente; sender is the object raising the event, e that call's reply holder.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0")>  _
    Public Delegate Sub GetClienteCompletedEventHandler(ByVal sender As Object, ByVal e As GetClienteCompletedEventArgs)
    
    ''' <summary>
    ''' Every delegate here is a Sub, so a handler cannot pass a value back.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0")>  _
    Public Delegate Sub GetGrigliaByIdETipoSoftwareCompletedEventHandler(ByVal sender As Object, ByVal e As GetGrigliaByIdETipoSoftwareCompletedEventArgs)
    
    ''' <summary>
    ''' The capital L in GetModuliCLiente is part of the name shared with its reply holder.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0")>  _
    Public Delegate Sub GetModuliCLienteCompletedEventHandler(ByVal sender As Object, ByVal e As GetModuliCLienteCompletedEventArgs)
    
    ''' <summary>
    ''' Handler for GetPrimaChiave, with that call's own reply holder as e.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0")>  _
    Public Delegate Sub GetPrimaChiaveCompletedEventHandler(ByVal sender As Object, ByVal e As GetPrimaChiaveCompletedEventArgs)
    
    ''' <summary>
    ''' Even this put call gets its own reply holder type, not the base arguments.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0")>  _
    Public Delegate Sub PutCliente_MassivoCompletedEventHandler(ByVal sender As Object, ByVal e As PutCliente_MassivoCompletedEventArgs)
    
    ''' <summary>
    ''' Handler for PutmModuli_REVET, named exactly as its reply holder spells it.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0")>  _
    Public Delegate Sub PutmModuli_REVETCompletedEventHandler(ByVal sender As Object, ByVal e As PutmModuli_REVETCompletedEventArgs)
    
    ''' <summary>
    ''' The lower-case name follows its reply holder, so both change together.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0")>  _
    Public Delegate Sub cancellachiaveCompletedEventHandler(ByVal sender As Object, ByVal e As cancellachiaveCompletedEventArgs)
    
    ''' <summary>
    ''' Handler for getDataDelGiorno; the attribute marks it, like the others, as tool-generated.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0")>  _
    Public Delegate Sub getDataDelGiornoCompletedEventHandler(ByVal sender As Object, ByVal e As getDataDelGiornoCompletedEventArgs)
    
End Namespace
