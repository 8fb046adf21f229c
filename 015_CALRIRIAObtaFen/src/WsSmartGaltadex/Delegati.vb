Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace WsSmartGaltadex
    
    ''' <summary>
    ''' Handler signatures for the asynchronous calls of the Service proxy: each event passes the
    ''' reply holder of its call, or the base AsyncCompletedEventArgs for a call without a reply.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub BOOKREV_GetAbbinamenti_TrasformataCompletedEventHandler(ByVal sender As Object, ByVal e As BOOKREV_GetAbbinamenti_TrasformataCompletedEventArgs)
    
    ''' <summary>
    ''' The delegates differ only in their second parameter. It names the argument type each
    ''' completion event carries, and that fixes which operation's reply a handler can read.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub BOOKREV_GetChiave_BookCompletedEventHandler(ByVal sender As Object, ByVal e As BOOKREV_GetChiave_BookCompletedEventArgs)
    
    ''' <summary>
    ''' GeneratedCodeAttribute is metadata only. It records the producing tool and version and does
    ''' not change how the delegate is invoked.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub BOOKREV_GetDistributori_TrasformataCompletedEventHandler(ByVal sender As Object, ByVal e As BOOKREV_GetDistributori_TrasformataCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub BOOKREV_GetEditori_TrasformataCompletedEventHandler(ByVal sender As Object, ByVal e As BOOKREV_GetEditori_TrasformataCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub BOOKREV_GetGruppiEditoriali_TrasformataCompletedEventHandler(ByVal sender As Object, ByVal e As BOOKREV_GetGruppiEditoriali_TrasformataCompletedEventArgs)
    
    ''' <summary>
    ''' sender is typed Object. With Option Strict Off, a handler may call its members late-bound,
    ''' so a misspelt member name fails only at run time.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub BOOKREV_GetLibri_TrasformataCompletedEventHandler(ByVal sender As Object, ByVal e As BOOKREV_GetLibri_TrasformataCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub BOOKREV_GetLicenzeSblocchiCompletedEventHandler(ByVal sender As Object, ByVal e As BOOKREV_GetLicenzeSblocchiCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub BOOKREV_GetScuoleCompletedEventHandler(ByVal sender As Object, ByVal e As BOOKREV_GetScuoleCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub BOOKREV_GetSpecializzazioni_TrasformataCompletedEventHandler(ByVal sender As Object, ByVal e As BOOKREV_GetSpecializzazioni_TrasformataCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub BOOKREV_Inserisci_AnagraficaCompletedEventHandler(ByVal sender As Object, ByVal e As BOOKREV_Inserisci_AnagraficaCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub BOOKREV_Inserisci_LSCompletedEventHandler(ByVal sender As Object, ByVal e As BOOKREV_Inserisci_LSCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub BOOKREV_Modifica_AnagraficaCompletedEventHandler(ByVal sender As Object, ByVal e As BOOKREV_Modifica_AnagraficaCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub BOOKREV_VerificaPartitaIVaCompletedEventHandler(ByVal sender As Object, ByVal e As BOOKREV_VerificaPartitaIVaCompletedEventArgs)
    
    ''' <summary>
    ''' Of the two COMUNI_ELENCO variants, only this one hands its handler a typed argument of its
    ''' own, so only it passes a reply holder.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub COMUNI_ELENCO_AS_DATATABLECompletedEventHandler(ByVal sender As Object, ByVal e As COMUNI_ELENCO_AS_DATATABLECompletedEventArgs)
    
    ''' <summary>
    ''' The handler gets the base AsyncCompletedEventArgs, whose members are Error, Cancelled and
    ''' UserState. It can tell success, failure or cancellation, but there is no reply value to
    ''' read.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub COMUNI_ELENCO_AS_JSONCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub Get_OrganigrammaSEZCompletedEventHandler(ByVal sender As Object, ByVal e As Get_OrganigrammaSEZCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub Get_SociAlnerelCompletedEventHandler(ByVal sender As Object, ByVal e As Get_SociAlnerelCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub Get_SociAlnerel_SITOCompletedEventHandler(ByVal sender As Object, ByVal e As Get_SociAlnerel_SITOCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub LOGIN_EsciCompletedEventHandler(ByVal sender As Object, ByVal e As LOGIN_EsciCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub LOGIN_GetElencoUtentiCompletedEventHandler(ByVal sender As Object, ByVal e As LOGIN_GetElencoUtentiCompletedEventArgs)
    
    ''' <summary>
    ''' LOGIN_Inserisci and LOGIN_Insert are two distinct delegate types, each with its own argument
    ''' type, so handlers for them are declared separately.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub LOGIN_InserisciCompletedEventHandler(ByVal sender As Object, ByVal e As LOGIN_InserisciCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub LOGIN_InsertCompletedEventHandler(ByVal sender As Object, ByVal e As LOGIN_InsertCompletedEventArgs)
    
    ''' <summary>
    ''' When several methods are attached, the combined delegate calls them one after another in the
    ''' order they were added.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub TEST_Connection2CompletedEventHandler(ByVal sender As Object, ByVal e As TEST_Connection2CompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub TEST_ConnectionCompletedEventHandler(ByVal sender As Object, ByVal e As TEST_ConnectionCompletedEventArgs)
    
    ''' <summary>
    ''' Like every delegate here, this one is a Sub. Any value a handler works out must be kept in
    ''' its own state, since invoking the delegate returns nothing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub UTENTI_GetUtenteCompletedEventHandler(ByVal sender As Object, ByVal e As UTENTI_GetUtenteCompletedEventArgs)
    
End Namespace
