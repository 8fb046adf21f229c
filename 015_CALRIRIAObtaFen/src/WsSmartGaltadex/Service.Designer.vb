Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace WsSmartGaltadex
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="ServiceSoap", [Namespace]:="http://tempuri.org/")>  _
    Public Class Service
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        Private TEST_ConnectionOperationCompleted As System.Threading.SendOrPostCallback
        
        Private TEST_Connection2OperationCompleted As System.Threading.SendOrPostCallback
        
        Private UTENTI_GetUtenteOperationCompleted As System.Threading.SendOrPostCallback
        
        Private LOGIN_GetElencoUtentiOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Get_OrganigrammaSEZOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Get_SociAlnerelOperationCompleted As System.Threading.SendOrPostCallback
        
        Private LOGIN_InserisciOperationCompleted As System.Threading.SendOrPostCallback
        
        Private LOGIN_InsertOperationCompleted As System.Threading.SendOrPostCallback
        
        Private LOGIN_EsciOperationCompleted As System.Threading.SendOrPostCallback
        
        Private COMUNI_ELENCO_AS_DATATABLEOperationCompleted As System.Threading.SendOrPostCallback
        
        Private COMUNI_ELENCO_AS_JSONOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Get_SociAlnerel_SITOOperationCompleted As System.Threading.SendOrPostCallback
        
        Private BOOKREV_VerificaPartitaIVaOperationCompleted As System.Threading.SendOrPostCallback
        
        Private BOOKREV_GetLicenzeSblocchiOperationCompleted As System.Threading.SendOrPostCallback
        
        Private BOOKREV_GetScuoleOperationCompleted As System.Threading.SendOrPostCallback
        
        Private BOOKREV_GetLibri_TrasformataOperationCompleted As System.Threading.SendOrPostCallback
        
        Private BOOKREV_GetEditori_TrasformataOperationCompleted As System.Threading.SendOrPostCallback
        
        Private BOOKREV_GetGruppiEditoriali_TrasformataOperationCompleted As System.Threading.SendOrPostCallback
        
        Private BOOKREV_GetAbbinamenti_TrasformataOperationCompleted As System.Threading.SendOrPostCallback
        
        Private BOOKREV_GetDistributori_TrasformataOperationCompleted As System.Threading.SendOrPostCallback
        
        Private BOOKREV_GetSpecializzazioni_TrasformataOperationCompleted As System.Threading.SendOrPostCallback
        
        Private BOOKREV_Inserisci_AnagraficaOperationCompleted As System.Threading.SendOrPostCallback
        
        Private BOOKREV_Modifica_AnagraficaOperationCompleted As System.Threading.SendOrPostCallback
        
        Private BOOKREV_Inserisci_LSOperationCompleted As System.Threading.SendOrPostCallback
        
        Private BOOKREV_GetChiave_BookOperationCompleted As System.Threading.SendOrPostCallback
        
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        Public Sub New()
            MyBase.New
            Me.Url = My.MySettings.Default.CALRIRIA_ObtaFen_WsSmartGaltadex_Service
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    MyBase.UseDefaultCredentials = false
                End If
                MyBase.Url = value
            End Set
        End Property
        
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        Public Event TEST_ConnectionCompleted As TEST_ConnectionCompletedEventHandler
        
        Public Event TEST_Connection2Completed As TEST_Connection2CompletedEventHandler
        
        Public Event UTENTI_GetUtenteCompleted As UTENTI_GetUtenteCompletedEventHandler
        
        Public Event LOGIN_GetElencoUtentiCompleted As LOGIN_GetElencoUtentiCompletedEventHandler
        
        Public Event Get_OrganigrammaSEZCompleted As Get_OrganigrammaSEZCompletedEventHandler
        
        Public Event Get_SociAlnerelCompleted As Get_SociAlnerelCompletedEventHandler
        
        Public Event LOGIN_InserisciCompleted As LOGIN_InserisciCompletedEventHandler
        
        Public Event LOGIN_InsertCompleted As LOGIN_InsertCompletedEventHandler
        
        Public Event LOGIN_EsciCompleted As LOGIN_EsciCompletedEventHandler
        
        Public Event COMUNI_ELENCO_AS_DATATABLECompleted As COMUNI_ELENCO_AS_DATATABLECompletedEventHandler
        
        Public Event COMUNI_ELENCO_AS_JSONCompleted As COMUNI_ELENCO_AS_JSONCompletedEventHandler
        
        Public Event Get_SociAlnerel_SITOCompleted As Get_SociAlnerel_SITOCompletedEventHandler
        
        Public Event BOOKREV_VerificaPartitaIVaCompleted As BOOKREV_VerificaPartitaIVaCompletedEventHandler
        
        Public Event BOOKREV_GetLicenzeSblocchiCompleted As BOOKREV_GetLicenzeSblocchiCompletedEventHandler
        
        Public Event BOOKREV_GetScuoleCompleted As BOOKREV_GetScuoleCompletedEventHandler
        
        Public Event BOOKREV_GetLibri_TrasformataCompleted As BOOKREV_GetLibri_TrasformataCompletedEventHandler
        
        Public Event BOOKREV_GetEditori_TrasformataCompleted As BOOKREV_GetEditori_TrasformataCompletedEventHandler
        
        Public Event BOOKREV_GetGruppiEditoriali_TrasformataCompleted As BOOKREV_GetGruppiEditoriali_TrasformataCompletedEventHandler
        
        Public Event BOOKREV_GetAbbinamenti_TrasformataCompleted As BOOKREV_GetAbbinamenti_TrasformataCompletedEventHandler
        
        Public Event BOOKREV_GetDistributori_TrasformataCompleted As BOOKREV_GetDistributori_TrasformataCompletedEventHandler
        
        Public Event BOOKREV_GetSpecializzazioni_TrasformataCompleted As BOOKREV_GetSpecializzazioni_TrasformataCompletedEventHandler
        
        Public Event BOOKREV_Inserisci_AnagraficaCompleted As BOOKREV_Inserisci_AnagraficaCompletedEventHandler
        
        Public Event BOOKREV_Modifica_AnagraficaCompleted As BOOKREV_Modifica_AnagraficaCompletedEventHandler
        
        Public Event BOOKREV_Inserisci_LSCompleted As BOOKREV_Inserisci_LSCompletedEventHandler
        
        Public Event BOOKREV_GetChiave_BookCompleted As BOOKREV_GetChiave_BookCompletedEventHandler
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Test_ConnectionString", RequestElementName:="Test_ConnectionString", RequestNamespace:="http://tempuri.org/", ResponseElementName:="Test_ConnectionStringResponse", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function TEST_Connection() As <System.Xml.Serialization.XmlElementAttribute("Test_ConnectionStringResult")> Boolean
            Dim results() As Object = Me.Invoke("TEST_Connection", New Object(-1) {})
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub TEST_ConnectionAsync()
            Me.TEST_ConnectionAsync(Nothing)
        End Sub
        
        Public Overloads Sub TEST_ConnectionAsync(ByVal userState As Object)
            If (Me.TEST_ConnectionOperationCompleted Is Nothing) Then
                Me.TEST_ConnectionOperationCompleted = AddressOf Me.OnTEST_ConnectionOperationCompleted
            End If
            Me.InvokeAsync("TEST_Connection", New Object(-1) {}, Me.TEST_ConnectionOperationCompleted, userState)
        End Sub
        
        Private Sub OnTEST_ConnectionOperationCompleted(ByVal arg As Object)
            If (Not (Me.TEST_ConnectionCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent TEST_ConnectionCompleted(Me, New TEST_ConnectionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Test_ConnectionString2", RequestElementName:="Test_ConnectionString2", RequestNamespace:="http://tempuri.org/", ResponseElementName:="Test_ConnectionString2Response", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function TEST_Connection2() As <System.Xml.Serialization.XmlElementAttribute("Test_ConnectionString2Result")> String
            Dim results() As Object = Me.Invoke("TEST_Connection2", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub TEST_Connection2Async()
            Me.TEST_Connection2Async(Nothing)
        End Sub
        
        Public Overloads Sub TEST_Connection2Async(ByVal userState As Object)
            If (Me.TEST_Connection2OperationCompleted Is Nothing) Then
                Me.TEST_Connection2OperationCompleted = AddressOf Me.OnTEST_Connection2OperationCompleted
            End If
            Me.InvokeAsync("TEST_Connection2", New Object(-1) {}, Me.TEST_Connection2OperationCompleted, userState)
        End Sub
        
        Private Sub OnTEST_Connection2OperationCompleted(ByVal arg As Object)
            If (Not (Me.TEST_Connection2CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent TEST_Connection2Completed(Me, New TEST_Connection2CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/UTENTI_GetUtente", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UTENTI_GetUtente(ByVal ILogin As String, ByVal IPwd As String, ByVal iDevice As String, ByRef iErr As String) As SMART_UTENTI
            Dim results() As Object = Me.Invoke("UTENTI_GetUtente", New Object() {ILogin, IPwd, iDevice, iErr})
            iErr = CType(results(1),String)
            Return CType(results(0),SMART_UTENTI)
        End Function
        
        Public Overloads Sub UTENTI_GetUtenteAsync(ByVal ILogin As String, ByVal IPwd As String, ByVal iDevice As String, ByVal iErr As String)
            Me.UTENTI_GetUtenteAsync(ILogin, IPwd, iDevice, iErr, Nothing)
        End Sub
        
        Public Overloads Sub UTENTI_GetUtenteAsync(ByVal ILogin As String, ByVal IPwd As String, ByVal iDevice As String, ByVal iErr As String, ByVal userState As Object)
            If (Me.UTENTI_GetUtenteOperationCompleted Is Nothing) Then
                Me.UTENTI_GetUtenteOperationCompleted = AddressOf Me.OnUTENTI_GetUtenteOperationCompleted
            End If
            Me.InvokeAsync("UTENTI_GetUtente", New Object() {ILogin, IPwd, iDevice, iErr}, Me.UTENTI_GetUtenteOperationCompleted, userState)
        End Sub
        
        Private Sub OnUTENTI_GetUtenteOperationCompleted(ByVal arg As Object)
            If (Not (Me.UTENTI_GetUtenteCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent UTENTI_GetUtenteCompleted(Me, New UTENTI_GetUtenteCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/LOGIN_GetElencoUtenti", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function LOGIN_GetElencoUtenti(ByVal iToken As String, ByRef Err As String) As System.Data.DataTable
            Dim results() As Object = Me.Invoke("LOGIN_GetElencoUtenti", New Object() {iToken, Err})
            Err = CType(results(1),String)
            Return CType(results(0),System.Data.DataTable)
        End Function
        
        Public Overloads Sub LOGIN_GetElencoUtentiAsync(ByVal iToken As String, ByVal Err As String)
            Me.LOGIN_GetElencoUtentiAsync(iToken, Err, Nothing)
        End Sub
        
        Public Overloads Sub LOGIN_GetElencoUtentiAsync(ByVal iToken As String, ByVal Err As String, ByVal userState As Object)
            If (Me.LOGIN_GetElencoUtentiOperationCompleted Is Nothing) Then
                Me.LOGIN_GetElencoUtentiOperationCompleted = AddressOf Me.OnLOGIN_GetElencoUtentiOperationCompleted
            End If
            Me.InvokeAsync("LOGIN_GetElencoUtenti", New Object() {iToken, Err}, Me.LOGIN_GetElencoUtentiOperationCompleted, userState)
        End Sub
        
        Private Sub OnLOGIN_GetElencoUtentiOperationCompleted(ByVal arg As Object)
            If (Not (Me.LOGIN_GetElencoUtentiCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent LOGIN_GetElencoUtentiCompleted(Me, New LOGIN_GetElencoUtentiCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Get_OrganigrammaSEZ", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Get_OrganigrammaSEZ(ByVal iidSezione As Integer) As String
            Dim results() As Object = Me.Invoke("Get_OrganigrammaSEZ", New Object() {iidSezione})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub Get_OrganigrammaSEZAsync(ByVal iidSezione As Integer)
            Me.Get_OrganigrammaSEZAsync(iidSezione, Nothing)
        End Sub
        
        Public Overloads Sub Get_OrganigrammaSEZAsync(ByVal iidSezione As Integer, ByVal userState As Object)
            If (Me.Get_OrganigrammaSEZOperationCompleted Is Nothing) Then
                Me.Get_OrganigrammaSEZOperationCompleted = AddressOf Me.OnGet_OrganigrammaSEZOperationCompleted
            End If
            Me.InvokeAsync("Get_OrganigrammaSEZ", New Object() {iidSezione}, Me.Get_OrganigrammaSEZOperationCompleted, userState)
        End Sub
        
        Private Sub OnGet_OrganigrammaSEZOperationCompleted(ByVal arg As Object)
            If (Not (Me.Get_OrganigrammaSEZCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent Get_OrganigrammaSEZCompleted(Me, New Get_OrganigrammaSEZCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Get_SociAlnerel", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Get_SociAlnerel(ByVal iidSezione As Integer) As String
            Dim results() As Object = Me.Invoke("Get_SociAlnerel", New Object() {iidSezione})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub Get_SociAlnerelAsync(ByVal iidSezione As Integer)
            Me.Get_SociAlnerelAsync(iidSezione, Nothing)
        End Sub
        
        Public Overloads Sub Get_SociAlnerelAsync(ByVal iidSezione As Integer, ByVal userState As Object)
            If (Me.Get_SociAlnerelOperationCompleted Is Nothing) Then
                Me.Get_SociAlnerelOperationCompleted = AddressOf Me.OnGet_SociAlnerelOperationCompleted
            End If
            Me.InvokeAsync("Get_SociAlnerel", New Object() {iidSezione}, Me.Get_SociAlnerelOperationCompleted, userState)
        End Sub
        
        Private Sub OnGet_SociAlnerelOperationCompleted(ByVal arg As Object)
            If (Not (Me.Get_SociAlnerelCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent Get_SociAlnerelCompleted(Me, New Get_SociAlnerelCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/LOGIN_Inserisci", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function LOGIN_Inserisci(ByVal iCredenziali As SMART_UTENTI, ByRef Err As String) As Integer
            Dim results() As Object = Me.Invoke("LOGIN_Inserisci", New Object() {iCredenziali, Err})
            Err = CType(results(1),String)
            Return CType(results(0),Integer)
        End Function
        
        Public Overloads Sub LOGIN_InserisciAsync(ByVal iCredenziali As SMART_UTENTI, ByVal Err As String)
            Me.LOGIN_InserisciAsync(iCredenziali, Err, Nothing)
        End Sub
        
        Public Overloads Sub LOGIN_InserisciAsync(ByVal iCredenziali As SMART_UTENTI, ByVal Err As String, ByVal userState As Object)
            If (Me.LOGIN_InserisciOperationCompleted Is Nothing) Then
                Me.LOGIN_InserisciOperationCompleted = AddressOf Me.OnLOGIN_InserisciOperationCompleted
            End If
            Me.InvokeAsync("LOGIN_Inserisci", New Object() {iCredenziali, Err}, Me.LOGIN_InserisciOperationCompleted, userState)
        End Sub
        
        Private Sub OnLOGIN_InserisciOperationCompleted(ByVal arg As Object)
            If (Not (Me.LOGIN_InserisciCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent LOGIN_InserisciCompleted(Me, New LOGIN_InserisciCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/LOGIN_Insert", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function LOGIN_Insert(ByVal iCredenziali As SMART_UTENTI, ByRef Err As String) As Integer
            Dim results() As Object = Me.Invoke("LOGIN_Insert", New Object() {iCredenziali, Err})
            Err = CType(results(1),String)
            Return CType(results(0),Integer)
        End Function
        
        Public Overloads Sub LOGIN_InsertAsync(ByVal iCredenziali As SMART_UTENTI, ByVal Err As String)
            Me.LOGIN_InsertAsync(iCredenziali, Err, Nothing)
        End Sub
        
        Public Overloads Sub LOGIN_InsertAsync(ByVal iCredenziali As SMART_UTENTI, ByVal Err As String, ByVal userState As Object)
            If (Me.LOGIN_InsertOperationCompleted Is Nothing) Then
                Me.LOGIN_InsertOperationCompleted = AddressOf Me.OnLOGIN_InsertOperationCompleted
            End If
            Me.InvokeAsync("LOGIN_Insert", New Object() {iCredenziali, Err}, Me.LOGIN_InsertOperationCompleted, userState)
        End Sub
        
        Private Sub OnLOGIN_InsertOperationCompleted(ByVal arg As Object)
            If (Not (Me.LOGIN_InsertCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent LOGIN_InsertCompleted(Me, New LOGIN_InsertCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/LOGIN_Esci", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function LOGIN_Esci(ByVal iDevice As String, ByRef Err As String) As Boolean
            Dim results() As Object = Me.Invoke("LOGIN_Esci", New Object() {iDevice, Err})
            Err = CType(results(1),String)
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub LOGIN_EsciAsync(ByVal iDevice As String, ByVal Err As String)
            Me.LOGIN_EsciAsync(iDevice, Err, Nothing)
        End Sub
        
        Public Overloads Sub LOGIN_EsciAsync(ByVal iDevice As String, ByVal Err As String, ByVal userState As Object)
            If (Me.LOGIN_EsciOperationCompleted Is Nothing) Then
                Me.LOGIN_EsciOperationCompleted = AddressOf Me.OnLOGIN_EsciOperationCompleted
            End If
            Me.InvokeAsync("LOGIN_Esci", New Object() {iDevice, Err}, Me.LOGIN_EsciOperationCompleted, userState)
        End Sub
        
        Private Sub OnLOGIN_EsciOperationCompleted(ByVal arg As Object)
            If (Not (Me.LOGIN_EsciCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent LOGIN_EsciCompleted(Me, New LOGIN_EsciCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/COMUNI_ELENCO_AS_DATATABLE", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function COMUNI_ELENCO_AS_DATATABLE(ByVal IdProvinciaSTR As String) As System.Data.DataTable
            Dim results() As Object = Me.Invoke("COMUNI_ELENCO_AS_DATATABLE", New Object() {IdProvinciaSTR})
            Return CType(results(0),System.Data.DataTable)
        End Function
        
        Public Overloads Sub COMUNI_ELENCO_AS_DATATABLEAsync(ByVal IdProvinciaSTR As String)
            Me.COMUNI_ELENCO_AS_DATATABLEAsync(IdProvinciaSTR, Nothing)
        End Sub
        
        Public Overloads Sub COMUNI_ELENCO_AS_DATATABLEAsync(ByVal IdProvinciaSTR As String, ByVal userState As Object)
            If (Me.COMUNI_ELENCO_AS_DATATABLEOperationCompleted Is Nothing) Then
                Me.COMUNI_ELENCO_AS_DATATABLEOperationCompleted = AddressOf Me.OnCOMUNI_ELENCO_AS_DATATABLEOperationCompleted
            End If
            Me.InvokeAsync("COMUNI_ELENCO_AS_DATATABLE", New Object() {IdProvinciaSTR}, Me.COMUNI_ELENCO_AS_DATATABLEOperationCompleted, userState)
        End Sub
        
        Private Sub OnCOMUNI_ELENCO_AS_DATATABLEOperationCompleted(ByVal arg As Object)
            If (Not (Me.COMUNI_ELENCO_AS_DATATABLECompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent COMUNI_ELENCO_AS_DATATABLECompleted(Me, New COMUNI_ELENCO_AS_DATATABLECompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/COMUNI_ELENCO_AS_JSON", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub COMUNI_ELENCO_AS_JSON(ByVal IdProvinciaSTR As String)
            Me.Invoke("COMUNI_ELENCO_AS_JSON", New Object() {IdProvinciaSTR})
        End Sub
        
        Public Overloads Sub COMUNI_ELENCO_AS_JSONAsync(ByVal IdProvinciaSTR As String)
            Me.COMUNI_ELENCO_AS_JSONAsync(IdProvinciaSTR, Nothing)
        End Sub
        
        Public Overloads Sub COMUNI_ELENCO_AS_JSONAsync(ByVal IdProvinciaSTR As String, ByVal userState As Object)
            If (Me.COMUNI_ELENCO_AS_JSONOperationCompleted Is Nothing) Then
                Me.COMUNI_ELENCO_AS_JSONOperationCompleted = AddressOf Me.OnCOMUNI_ELENCO_AS_JSONOperationCompleted
            End If
            Me.InvokeAsync("COMUNI_ELENCO_AS_JSON", New Object() {IdProvinciaSTR}, Me.COMUNI_ELENCO_AS_JSONOperationCompleted, userState)
        End Sub
        
        Private Sub OnCOMUNI_ELENCO_AS_JSONOperationCompleted(ByVal arg As Object)
            If (Not (Me.COMUNI_ELENCO_AS_JSONCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent COMUNI_ELENCO_AS_JSONCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Get_SociAlnerel_SITO", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Get_SociAlnerel_SITO(ByVal iidSezione As Integer) As String
            Dim results() As Object = Me.Invoke("Get_SociAlnerel_SITO", New Object() {iidSezione})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub Get_SociAlnerel_SITOAsync(ByVal iidSezione As Integer)
            Me.Get_SociAlnerel_SITOAsync(iidSezione, Nothing)
        End Sub
        
        Public Overloads Sub Get_SociAlnerel_SITOAsync(ByVal iidSezione As Integer, ByVal userState As Object)
            If (Me.Get_SociAlnerel_SITOOperationCompleted Is Nothing) Then
                Me.Get_SociAlnerel_SITOOperationCompleted = AddressOf Me.OnGet_SociAlnerel_SITOOperationCompleted
            End If
            Me.InvokeAsync("Get_SociAlnerel_SITO", New Object() {iidSezione}, Me.Get_SociAlnerel_SITOOperationCompleted, userState)
        End Sub
        
        Private Sub OnGet_SociAlnerel_SITOOperationCompleted(ByVal arg As Object)
            If (Not (Me.Get_SociAlnerel_SITOCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent Get_SociAlnerel_SITOCompleted(Me, New Get_SociAlnerel_SITOCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/BOOKREV_VerificaPartitaIVa", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function BOOKREV_VerificaPartitaIVa(ByVal iToken As String, ByVal IPartitaIva As String, ByRef Err As String) As System.Data.DataTable
            Dim results() As Object = Me.Invoke("BOOKREV_VerificaPartitaIVa", New Object() {iToken, IPartitaIva, Err})
            Err = CType(results(1),String)
            Return CType(results(0),System.Data.DataTable)
        End Function
        
        Public Overloads Sub BOOKREV_VerificaPartitaIVaAsync(ByVal iToken As String, ByVal IPartitaIva As String, ByVal Err As String)
            Me.BOOKREV_VerificaPartitaIVaAsync(iToken, IPartitaIva, Err, Nothing)
        End Sub
        
        Public Overloads Sub BOOKREV_VerificaPartitaIVaAsync(ByVal iToken As String, ByVal IPartitaIva As String, ByVal Err As String, ByVal userState As Object)
            If (Me.BOOKREV_VerificaPartitaIVaOperationCompleted Is Nothing) Then
                Me.BOOKREV_VerificaPartitaIVaOperationCompleted = AddressOf Me.OnBOOKREV_VerificaPartitaIVaOperationCompleted
            End If
            Me.InvokeAsync("BOOKREV_VerificaPartitaIVa", New Object() {iToken, IPartitaIva, Err}, Me.BOOKREV_VerificaPartitaIVaOperationCompleted, userState)
        End Sub
        
        Private Sub OnBOOKREV_VerificaPartitaIVaOperationCompleted(ByVal arg As Object)
            If (Not (Me.BOOKREV_VerificaPartitaIVaCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent BOOKREV_VerificaPartitaIVaCompleted(Me, New BOOKREV_VerificaPartitaIVaCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/BOOKREV_GetLicenzeSblocchi", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function BOOKREV_GetLicenzeSblocchi(ByVal iToken As String, ByVal iCredenziali As LicenzeSblocco_Book, ByRef Err As String) As System.Data.DataTable
            Dim results() As Object = Me.Invoke("BOOKREV_GetLicenzeSblocchi", New Object() {iToken, iCredenziali, Err})
            Err = CType(results(1),String)
            Return CType(results(0),System.Data.DataTable)
        End Function
        
        Public Overloads Sub BOOKREV_GetLicenzeSblocchiAsync(ByVal iToken As String, ByVal iCredenziali As LicenzeSblocco_Book, ByVal Err As String)
            Me.BOOKREV_GetLicenzeSblocchiAsync(iToken, iCredenziali, Err, Nothing)
        End Sub
        
        Public Overloads Sub BOOKREV_GetLicenzeSblocchiAsync(ByVal iToken As String, ByVal iCredenziali As LicenzeSblocco_Book, ByVal Err As String, ByVal userState As Object)
            If (Me.BOOKREV_GetLicenzeSblocchiOperationCompleted Is Nothing) Then
                Me.BOOKREV_GetLicenzeSblocchiOperationCompleted = AddressOf Me.OnBOOKREV_GetLicenzeSblocchiOperationCompleted
            End If
            Me.InvokeAsync("BOOKREV_GetLicenzeSblocchi", New Object() {iToken, iCredenziali, Err}, Me.BOOKREV_GetLicenzeSblocchiOperationCompleted, userState)
        End Sub
        
        Private Sub OnBOOKREV_GetLicenzeSblocchiOperationCompleted(ByVal arg As Object)
            If (Not (Me.BOOKREV_GetLicenzeSblocchiCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent BOOKREV_GetLicenzeSblocchiCompleted(Me, New BOOKREV_GetLicenzeSblocchiCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/BOOKREV_GetScuole", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function BOOKREV_GetScuole(ByVal iToken As String, ByVal iCredenziali As LicenzeSblocco_Book, ByVal iIDProvincia As Integer, ByRef Err As String) As System.Data.DataTable
            Dim results() As Object = Me.Invoke("BOOKREV_GetScuole", New Object() {iToken, iCredenziali, iIDProvincia, Err})
            Err = CType(results(1),String)
            Return CType(results(0),System.Data.DataTable)
        End Function
        
        Public Overloads Sub BOOKREV_GetScuoleAsync(ByVal iToken As String, ByVal iCredenziali As LicenzeSblocco_Book, ByVal iIDProvincia As Integer, ByVal Err As String)
            Me.BOOKREV_GetScuoleAsync(iToken, iCredenziali, iIDProvincia, Err, Nothing)
        End Sub
        
        Public Overloads Sub BOOKREV_GetScuoleAsync(ByVal iToken As String, ByVal iCredenziali As LicenzeSblocco_Book, ByVal iIDProvincia As Integer, ByVal Err As String, ByVal userState As Object)
            If (Me.BOOKREV_GetScuoleOperationCompleted Is Nothing) Then
                Me.BOOKREV_GetScuoleOperationCompleted = AddressOf Me.OnBOOKREV_GetScuoleOperationCompleted
            End If
            Me.InvokeAsync("BOOKREV_GetScuole", New Object() {iToken, iCredenziali, iIDProvincia, Err}, Me.BOOKREV_GetScuoleOperationCompleted, userState)
        End Sub
        
        Private Sub OnBOOKREV_GetScuoleOperationCompleted(ByVal arg As Object)
            If (Not (Me.BOOKREV_GetScuoleCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent BOOKREV_GetScuoleCompleted(Me, New BOOKREV_GetScuoleCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/BOOKREV_GetLibri_Trasformata", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function BOOKREV_GetLibri_Trasformata(ByVal iToken As String, ByVal iCredenziali As LicenzeSblocco_Book, ByRef Err As String) As System.Data.DataTable
            Dim results() As Object = Me.Invoke("BOOKREV_GetLibri_Trasformata", New Object() {iToken, iCredenziali, Err})
            Err = CType(results(1),String)
            Return CType(results(0),System.Data.DataTable)
        End Function
        
        Public Overloads Sub BOOKREV_GetLibri_TrasformataAsync(ByVal iToken As String, ByVal iCredenziali As LicenzeSblocco_Book, ByVal Err As String)
            Me.BOOKREV_GetLibri_TrasformataAsync(iToken, iCredenziali, Err, Nothing)
        End Sub
        
        Public Overloads Sub BOOKREV_GetLibri_TrasformataAsync(ByVal iToken As String, ByVal iCredenziali As LicenzeSblocco_Book, ByVal Err As String, ByVal userState As Object)
            If (Me.BOOKREV_GetLibri_TrasformataOperationCompleted Is Nothing) Then
                Me.BOOKREV_GetLibri_TrasformataOperationCompleted = AddressOf Me.OnBOOKREV_GetLibri_TrasformataOperationCompleted
            End If
            Me.InvokeAsync("BOOKREV_GetLibri_Trasformata", New Object() {iToken, iCredenziali, Err}, Me.BOOKREV_GetLibri_TrasformataOperationCompleted, userState)
        End Sub
        
        Private Sub OnBOOKREV_GetLibri_TrasformataOperationCompleted(ByVal arg As Object)
            If (Not (Me.BOOKREV_GetLibri_TrasformataCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent BOOKREV_GetLibri_TrasformataCompleted(Me, New BOOKREV_GetLibri_TrasformataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/BOOKREV_GetEditori_Trasformata", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function BOOKREV_GetEditori_Trasformata(ByVal iToken As String, ByVal iCredenziali As LicenzeSblocco_Book, ByRef Err As String) As System.Data.DataTable
            Dim results() As Object = Me.Invoke("BOOKREV_GetEditori_Trasformata", New Object() {iToken, iCredenziali, Err})
            Err = CType(results(1),String)
            Return CType(results(0),System.Data.DataTable)
        End Function
        
        Public Overloads Sub BOOKREV_GetEditori_TrasformataAsync(ByVal iToken As String, ByVal iCredenziali As LicenzeSblocco_Book, ByVal Err As String)
            Me.BOOKREV_GetEditori_TrasformataAsync(iToken, iCredenziali, Err, Nothing)
        End Sub
        
        Public Overloads Sub BOOKREV_GetEditori_TrasformataAsync(ByVal iToken As String, ByVal iCredenziali As LicenzeSblocco_Book, ByVal Err As String, ByVal userState As Object)
            If (Me.BOOKREV_GetEditori_TrasformataOperationCompleted Is Nothing) Then
                Me.BOOKREV_GetEditori_TrasformataOperationCompleted = AddressOf Me.OnBOOKREV_GetEditori_TrasformataOperationCompleted
            End If
            Me.InvokeAsync("BOOKREV_GetEditori_Trasformata", New Object() {iToken, iCredenziali, Err}, Me.BOOKREV_GetEditori_TrasformataOperationCompleted, userState)
        End Sub
        
        Private Sub OnBOOKREV_GetEditori_TrasformataOperationCompleted(ByVal arg As Object)
            If (Not (Me.BOOKREV_GetEditori_TrasformataCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent BOOKREV_GetEditori_TrasformataCompleted(Me, New BOOKREV_GetEditori_TrasformataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/BOOKREV_GetGruppiEditoriali_Trasformata", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function BOOKREV_GetGruppiEditoriali_Trasformata(ByVal iToken As String, ByVal iCredenziali As LicenzeSblocco_Book, ByRef Err As String) As System.Data.DataTable
            Dim results() As Object = Me.Invoke("BOOKREV_GetGruppiEditoriali_Trasformata", New Object() {iToken, iCredenziali, Err})
            Err = CType(results(1),String)
            Return CType(results(0),System.Data.DataTable)
        End Function
        
        Public Overloads Sub BOOKREV_GetGruppiEditoriali_TrasformataAsync(ByVal iToken As String, ByVal iCredenziali As LicenzeSblocco_Book, ByVal Err As String)
            Me.BOOKREV_GetGruppiEditoriali_TrasformataAsync(iToken, iCredenziali, Err, Nothing)
        End Sub
        
        Public Overloads Sub BOOKREV_GetGruppiEditoriali_TrasformataAsync(ByVal iToken As String, ByVal iCredenziali As LicenzeSblocco_Book, ByVal Err As String, ByVal userState As Object)
            If (Me.BOOKREV_GetGruppiEditoriali_TrasformataOperationCompleted Is Nothing) Then
                Me.BOOKREV_GetGruppiEditoriali_TrasformataOperationCompleted = AddressOf Me.OnBOOKREV_GetGruppiEditoriali_TrasformataOperationCompleted
            End If
            Me.InvokeAsync("BOOKREV_GetGruppiEditoriali_Trasformata", New Object() {iToken, iCredenziali, Err}, Me.BOOKREV_GetGruppiEditoriali_TrasformataOperationCompleted, userState)
        End Sub
        
        Private Sub OnBOOKREV_GetGruppiEditoriali_TrasformataOperationCompleted(ByVal arg As Object)
            If (Not (Me.BOOKREV_GetGruppiEditoriali_TrasformataCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent BOOKREV_GetGruppiEditoriali_TrasformataCompleted(Me, New BOOKREV_GetGruppiEditoriali_TrasformataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/BOOKREV_GetAbbinamenti_Trasformata", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function BOOKREV_GetAbbinamenti_Trasformata(ByVal iToken As String, ByVal iCredenziali As LicenzeSblocco_Book, ByRef Err As String) As System.Data.DataTable
            Dim results() As Object = Me.Invoke("BOOKREV_GetAbbinamenti_Trasformata", New Object() {iToken, iCredenziali, Err})
            Err = CType(results(1),String)
            Return CType(results(0),System.Data.DataTable)
        End Function
        
        Public Overloads Sub BOOKREV_GetAbbinamenti_TrasformataAsync(ByVal iToken As String, ByVal iCredenziali As LicenzeSblocco_Book, ByVal Err As String)
            Me.BOOKREV_GetAbbinamenti_TrasformataAsync(iToken, iCredenziali, Err, Nothing)
        End Sub
        
        Public Overloads Sub BOOKREV_GetAbbinamenti_TrasformataAsync(ByVal iToken As String, ByVal iCredenziali As LicenzeSblocco_Book, ByVal Err As String, ByVal userState As Object)
            If (Me.BOOKREV_GetAbbinamenti_TrasformataOperationCompleted Is Nothing) Then
                Me.BOOKREV_GetAbbinamenti_TrasformataOperationCompleted = AddressOf Me.OnBOOKREV_GetAbbinamenti_TrasformataOperationCompleted
            End If
            Me.InvokeAsync("BOOKREV_GetAbbinamenti_Trasformata", New Object() {iToken, iCredenziali, Err}, Me.BOOKREV_GetAbbinamenti_TrasformataOperationCompleted, userState)
        End Sub
        
        Private Sub OnBOOKREV_GetAbbinamenti_TrasformataOperationCompleted(ByVal arg As Object)
            If (Not (Me.BOOKREV_GetAbbinamenti_TrasformataCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent BOOKREV_GetAbbinamenti_TrasformataCompleted(Me, New BOOKREV_GetAbbinamenti_TrasformataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/BOOKREV_GetDistributori_Trasformata", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function BOOKREV_GetDistributori_Trasformata(ByVal iToken As String, ByVal iCredenziali As LicenzeSblocco_Book, ByRef Err As String) As System.Data.DataTable
            Dim results() As Object = Me.Invoke("BOOKREV_GetDistributori_Trasformata", New Object() {iToken, iCredenziali, Err})
            Err = CType(results(1),String)
            Return CType(results(0),System.Data.DataTable)
        End Function
        
        Public Overloads Sub BOOKREV_GetDistributori_TrasformataAsync(ByVal iToken As String, ByVal iCredenziali As LicenzeSblocco_Book, ByVal Err As String)
            Me.BOOKREV_GetDistributori_TrasformataAsync(iToken, iCredenziali, Err, Nothing)
        End Sub
        
        Public Overloads Sub BOOKREV_GetDistributori_TrasformataAsync(ByVal iToken As String, ByVal iCredenziali As LicenzeSblocco_Book, ByVal Err As String, ByVal userState As Object)
            If (Me.BOOKREV_GetDistributori_TrasformataOperationCompleted Is Nothing) Then
                Me.BOOKREV_GetDistributori_TrasformataOperationCompleted = AddressOf Me.OnBOOKREV_GetDistributori_TrasformataOperationCompleted
            End If
            Me.InvokeAsync("BOOKREV_GetDistributori_Trasformata", New Object() {iToken, iCredenziali, Err}, Me.BOOKREV_GetDistributori_TrasformataOperationCompleted, userState)
        End Sub
        
        Private Sub OnBOOKREV_GetDistributori_TrasformataOperationCompleted(ByVal arg As Object)
            If (Not (Me.BOOKREV_GetDistributori_TrasformataCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent BOOKREV_GetDistributori_TrasformataCompleted(Me, New BOOKREV_GetDistributori_TrasformataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/BOOKREV_GetSpecializzazioni_Trasformata", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function BOOKREV_GetSpecializzazioni_Trasformata(ByVal iToken As String, ByVal iCredenziali As LicenzeSblocco_Book, ByRef Err As String) As System.Data.DataTable
            Dim results() As Object = Me.Invoke("BOOKREV_GetSpecializzazioni_Trasformata", New Object() {iToken, iCredenziali, Err})
            Err = CType(results(1),String)
            Return CType(results(0),System.Data.DataTable)
        End Function
        
        Public Overloads Sub BOOKREV_GetSpecializzazioni_TrasformataAsync(ByVal iToken As String, ByVal iCredenziali As LicenzeSblocco_Book, ByVal Err As String)
            Me.BOOKREV_GetSpecializzazioni_TrasformataAsync(iToken, iCredenziali, Err, Nothing)
        End Sub
        
        Public Overloads Sub BOOKREV_GetSpecializzazioni_TrasformataAsync(ByVal iToken As String, ByVal iCredenziali As LicenzeSblocco_Book, ByVal Err As String, ByVal userState As Object)
            If (Me.BOOKREV_GetSpecializzazioni_TrasformataOperationCompleted Is Nothing) Then
                Me.BOOKREV_GetSpecializzazioni_TrasformataOperationCompleted = AddressOf Me.OnBOOKREV_GetSpecializzazioni_TrasformataOperationCompleted
            End If
            Me.InvokeAsync("BOOKREV_GetSpecializzazioni_Trasformata", New Object() {iToken, iCredenziali, Err}, Me.BOOKREV_GetSpecializzazioni_TrasformataOperationCompleted, userState)
        End Sub
        
        Private Sub OnBOOKREV_GetSpecializzazioni_TrasformataOperationCompleted(ByVal arg As Object)
            If (Not (Me.BOOKREV_GetSpecializzazioni_TrasformataCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent BOOKREV_GetSpecializzazioni_TrasformataCompleted(Me, New BOOKREV_GetSpecializzazioni_TrasformataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/BOOKREV_Inserisci_Anagrafica", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function BOOKREV_Inserisci_Anagrafica(ByVal iToken As String, ByVal iCredenziali As Anagrafica_Book, ByRef Err As String) As Integer
            Dim results() As Object = Me.Invoke("BOOKREV_Inserisci_Anagrafica", New Object() {iToken, iCredenziali, Err})
            Err = CType(results(1),String)
            Return CType(results(0),Integer)
        End Function
        
        Public Overloads Sub BOOKREV_Inserisci_AnagraficaAsync(ByVal iToken As String, ByVal iCredenziali As Anagrafica_Book, ByVal Err As String)
            Me.BOOKREV_Inserisci_AnagraficaAsync(iToken, iCredenziali, Err, Nothing)
        End Sub
        
        Public Overloads Sub BOOKREV_Inserisci_AnagraficaAsync(ByVal iToken As String, ByVal iCredenziali As Anagrafica_Book, ByVal Err As String, ByVal userState As Object)
            If (Me.BOOKREV_Inserisci_AnagraficaOperationCompleted Is Nothing) Then
                Me.BOOKREV_Inserisci_AnagraficaOperationCompleted = AddressOf Me.OnBOOKREV_Inserisci_AnagraficaOperationCompleted
            End If
            Me.InvokeAsync("BOOKREV_Inserisci_Anagrafica", New Object() {iToken, iCredenziali, Err}, Me.BOOKREV_Inserisci_AnagraficaOperationCompleted, userState)
        End Sub
        
        Private Sub OnBOOKREV_Inserisci_AnagraficaOperationCompleted(ByVal arg As Object)
            If (Not (Me.BOOKREV_Inserisci_AnagraficaCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent BOOKREV_Inserisci_AnagraficaCompleted(Me, New BOOKREV_Inserisci_AnagraficaCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/BOOKREV_Modifica_Anagrafica", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function BOOKREV_Modifica_Anagrafica(ByVal iToken As String, ByVal iCredenziali As Anagrafica_Book, ByRef Err As String) As Integer
            Dim results() As Object = Me.Invoke("BOOKREV_Modifica_Anagrafica", New Object() {iToken, iCredenziali, Err})
            Err = CType(results(1),String)
            Return CType(results(0),Integer)
        End Function
        
        Public Overloads Sub BOOKREV_Modifica_AnagraficaAsync(ByVal iToken As String, ByVal iCredenziali As Anagrafica_Book, ByVal Err As String)
            Me.BOOKREV_Modifica_AnagraficaAsync(iToken, iCredenziali, Err, Nothing)
        End Sub
        
        Public Overloads Sub BOOKREV_Modifica_AnagraficaAsync(ByVal iToken As String, ByVal iCredenziali As Anagrafica_Book, ByVal Err As String, ByVal userState As Object)
            If (Me.BOOKREV_Modifica_AnagraficaOperationCompleted Is Nothing) Then
                Me.BOOKREV_Modifica_AnagraficaOperationCompleted = AddressOf Me.OnBOOKREV_Modifica_AnagraficaOperationCompleted
            End If
            Me.InvokeAsync("BOOKREV_Modifica_Anagrafica", New Object() {iToken, iCredenziali, Err}, Me.BOOKREV_Modifica_AnagraficaOperationCompleted, userState)
        End Sub
        
        Private Sub OnBOOKREV_Modifica_AnagraficaOperationCompleted(ByVal arg As Object)
            If (Not (Me.BOOKREV_Modifica_AnagraficaCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent BOOKREV_Modifica_AnagraficaCompleted(Me, New BOOKREV_Modifica_AnagraficaCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/BOOKREV_Inserisci_LS", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function BOOKREV_Inserisci_LS(ByVal iToken As String, ByVal iCredenziali As LicenzeSblocco_Book, ByRef Err As String) As String
            Dim results() As Object = Me.Invoke("BOOKREV_Inserisci_LS", New Object() {iToken, iCredenziali, Err})
            Err = CType(results(1),String)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub BOOKREV_Inserisci_LSAsync(ByVal iToken As String, ByVal iCredenziali As LicenzeSblocco_Book, ByVal Err As String)
            Me.BOOKREV_Inserisci_LSAsync(iToken, iCredenziali, Err, Nothing)
        End Sub
        
        Public Overloads Sub BOOKREV_Inserisci_LSAsync(ByVal iToken As String, ByVal iCredenziali As LicenzeSblocco_Book, ByVal Err As String, ByVal userState As Object)
            If (Me.BOOKREV_Inserisci_LSOperationCompleted Is Nothing) Then
                Me.BOOKREV_Inserisci_LSOperationCompleted = AddressOf Me.OnBOOKREV_Inserisci_LSOperationCompleted
            End If
            Me.InvokeAsync("BOOKREV_Inserisci_LS", New Object() {iToken, iCredenziali, Err}, Me.BOOKREV_Inserisci_LSOperationCompleted, userState)
        End Sub
        
        Private Sub OnBOOKREV_Inserisci_LSOperationCompleted(ByVal arg As Object)
            If (Not (Me.BOOKREV_Inserisci_LSCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent BOOKREV_Inserisci_LSCompleted(Me, New BOOKREV_Inserisci_LSCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/BOOKREV_GetChiave_Book", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function BOOKREV_GetChiave_Book(ByVal iToken As String, ByRef Err As String) As String
            Dim results() As Object = Me.Invoke("BOOKREV_GetChiave_Book", New Object() {iToken, Err})
            Err = CType(results(1),String)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub BOOKREV_GetChiave_BookAsync(ByVal iToken As String, ByVal Err As String)
            Me.BOOKREV_GetChiave_BookAsync(iToken, Err, Nothing)
        End Sub
        
        Public Overloads Sub BOOKREV_GetChiave_BookAsync(ByVal iToken As String, ByVal Err As String, ByVal userState As Object)
            If (Me.BOOKREV_GetChiave_BookOperationCompleted Is Nothing) Then
                Me.BOOKREV_GetChiave_BookOperationCompleted = AddressOf Me.OnBOOKREV_GetChiave_BookOperationCompleted
            End If
            Me.InvokeAsync("BOOKREV_GetChiave_Book", New Object() {iToken, Err}, Me.BOOKREV_GetChiave_BookOperationCompleted, userState)
        End Sub
        
        Private Sub OnBOOKREV_GetChiave_BookOperationCompleted(ByVal arg As Object)
            If (Not (Me.BOOKREV_GetChiave_BookCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent BOOKREV_GetChiave_BookCompleted(Me, New BOOKREV_GetChiave_BookCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
End Namespace
