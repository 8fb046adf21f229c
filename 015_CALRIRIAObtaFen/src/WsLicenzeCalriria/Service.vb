' Calls a remote SOAP web service over HTTP. It exposes eleven operations that read or change
' customer, key, module, version and grid data. Each operation has three parts. A blocking method
' packs its arguments into an object array, sends them through the base Invoke, and unpacks the
' reply: slot 0 holds the return value and slot 1 holds the new value of the ByRef error string.
' Two async overloads hand the same array to InvokeAsync, and a private callback turns the
' completion data into a typed event. The class also keeps shared state in the endpoint URL, read
' from application settings, and in a flag recording whether UseDefaultCredentials was chosen
' explicitly, which the Url setter checks before changing credentials.
Imports System
Imports System.ComponentModel
Imports System.Data
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace WsLicenzeCalriria
    
    ''' <summary>
    ''' Inheriting SoapHttpClientProtocol gives every call its HTTP transport, SOAP serialisation,
    ''' Url, credentials and timeout handling. The binding attribute names the service binding these
    ''' calls belong to, and DebuggerStepThrough makes the debugger step over the members instead of
    ''' into them.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="ServiceSoap", [Namespace]:="http://tempuri.org/")>  _
    Public Class Service
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Each operation has one completion delegate like this one. It starts as Nothing, is built
        ''' on the first async call of that operation, and is then reused, so later calls never
        ''' allocate a new delegate.
        ''' </summary>
        Private getDataDelGiornoOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetPrimaChiaveOperationCompleted As System.Threading.SendOrPostCallback
        
        Private cancellachiaveOperationCompleted As System.Threading.SendOrPostCallback
        
        Private PutCliente_MassivoOperationCompleted As System.Threading.SendOrPostCallback
        
        Private AggiornaVersioneOperationCompleted As System.Threading.SendOrPostCallback
        
        Private AggiornaVersioneConPecOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetClienteOperationCompleted As System.Threading.SendOrPostCallback
        
        Private PutmModuli_REVETOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetModuliCLienteOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GeModuliSoftware_StandardOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetGrigliaByIdETipoSoftwareOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Records whether UseDefaultCredentials counts as a deliberate choice. While it is False,
        ''' the Url setter may switch default credentials off when the endpoint moves from a local
        ''' address to a non-local one. Once it is True, Url changes never touch credentials.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        ''' <summary>
        ''' The constructor loads the endpoint from settings. When that endpoint is local, it
        ''' enables default credentials but leaves the flag False, so a later move to a remote Url
        ''' can undo them. For any other endpoint it sets the flag True, so credentials stay as the
        ''' caller leaves them.
        ''' </summary>
        Public Sub New()
            MyBase.New
            ' This assignment goes through the shadowed Url setter below. The flag is still False
            ' at this point because Boolean fields start False.
            Me.Url = My.MySettings.Default.CALRIRIA_ObtaFen_WsLicenzeCalriria_Service
            ' Example: a settings URL with host localhost and port 8080 takes this branch. The
            ' same host on the default HTTP port 80, or any other host name, takes the Else
            ' branch.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' The assignment goes through the shadowed setter, which marks the choice
                ' explicit. The next line must come after it to put the flag back to False, or
                ' later Url changes could no longer clear these credentials.
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows the base Url so that changing the address can also adjust credentials. The check
        ''' runs before the new value is stored.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' All three conditions must hold: the current address (MyBase.Url, read before the
                ' store below) is local, credentials were never set explicitly, and the new value
                ' is not local. Example: the current value is localhost on port 8080, the flag is
                ' False, and the new value names another host, so default credentials become
                ' False. Moving the store above this test would compare the new value with itself
                ' and the branch could never run.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' This writes the base property directly, not the shadowed one, so the flag
                    ' stays False and the object still counts credentials as not explicitly
                    ' chosen.
                    MyBase.UseDefaultCredentials = false
                End If
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Shadows the base property so that every assignment marks the choice explicit, even one
        ''' that repeats the current value. After any set, the Url setter leaves credentials alone.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        ''' <summary>
        ''' There is one event per operation, raised only from the async completion callbacks. If an
        ''' async call finishes while its event has no handler, its result is discarded.
        ''' </summary>
        Public Event getDataDelGiornoCompleted As getDataDelGiornoCompletedEventHandler
        
        Public Event GetPrimaChiaveCompleted As GetPrimaChiaveCompletedEventHandler
        
        Public Event cancellachiaveCompleted As cancellachiaveCompletedEventHandler
        
        Public Event PutCliente_MassivoCompleted As PutCliente_MassivoCompletedEventHandler
        
        Public Event AggiornaVersioneCompleted As AggiornaVersioneCompletedEventHandler
        
        Public Event AggiornaVersioneConPecCompleted As AggiornaVersioneConPecCompletedEventHandler
        
        Public Event GetClienteCompleted As GetClienteCompletedEventHandler
        
        Public Event PutmModuli_REVETCompleted As PutmModuli_REVETCompletedEventHandler
        
        Public Event GetModuliCLienteCompleted As GetModuliCLienteCompletedEventHandler
        
        Public Event GeModuliSoftware_StandardCompleted As GeModuliSoftware_StandardCompletedEventHandler
        
        Public Event GetGrigliaByIdETipoSoftwareCompleted As GetGrigliaByIdETipoSoftwareCompletedEventHandler
        
        ''' <summary>
        ''' The action string in the attribute and the name passed to Invoke must match the server's
        ''' operation exactly, including case. With the wrapped document/literal style, parameter
        ''' names become XML element names, so renaming a parameter changes the request.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/getDataDelGiorno", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function getDataDelGiorno(ByVal iToken As String, ByRef iErr As String) As String
            ' The current value of iErr is sent along with the token, because it sits in the
            ' argument array in its declared position.
            Dim results() As Object = Me.Invoke("getDataDelGiorno", New Object() {iToken, iErr})
            ' The ByRef argument is overwritten only after Invoke returns. If Invoke throws, for
            ' example on a SOAP fault or an HTTP failure, the caller's iErr keeps its old value.
            iErr = CType(results(1),String)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards with a userState of Nothing. Calls started this way cannot be told apart by
        ''' state in the completed event or picked out with CancelAsync.
        ''' </summary>
        Public Overloads Sub getDataDelGiornoAsync(ByVal iToken As String, ByVal iErr As String)
            Me.getDataDelGiornoAsync(iToken, iErr, Nothing)
        End Sub
        
        ''' <summary>
        ''' Here iErr is ByVal, so the server's error text does not reach the caller's variable; it
        ''' arrives only inside the completed event's arguments.
        ''' </summary>
        Public Overloads Sub getDataDelGiornoAsync(ByVal iToken As String, ByVal iErr As String, ByVal userState As Object)
            If (Me.getDataDelGiornoOperationCompleted Is Nothing) Then
                Me.getDataDelGiornoOperationCompleted = AddressOf Me.OngetDataDelGiornoOperationCompleted
            End If
            ' Returns at once. The base class later calls the cached delegate with
            ' InvokeCompletedEventArgs describing the outcome.
            Me.InvokeAsync("getDataDelGiorno", New Object() {iToken, iErr}, Me.getDataDelGiornoOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' VB exposes the hidden backing field of the event as getDataDelGiornoCompletedEvent. It
        ''' is Nothing when no handler is attached, and in that case the completion data is never
        ''' unpacked.
        ''' </summary>
        Private Sub OngetDataDelGiornoOperationCompleted(ByVal arg As Object)
            If (Not (Me.getDataDelGiornoCompletedEvent) Is Nothing) Then
                ' The base class always passes InvokeCompletedEventArgs here. The cast copies out
                ' its Results array, Error, Cancelled flag and UserState for the typed event.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent getDataDelGiornoCompleted(Me, New getDataDelGiornoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Works the same way as the call above, but the reply's slot 0 is cast to a DataTable
        ''' built from the response XML.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetPrimaChiave", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetPrimaChiave(ByVal iToken As String, ByRef iErr As String) As System.Data.DataTable
            Dim results() As Object = Me.Invoke("GetPrimaChiave", New Object() {iToken, iErr})
            iErr = CType(results(1),String)
            ' CType on a DataTable only converts the reference. A Nothing in slot 0 reaches the
            ' caller as Nothing.
            Return CType(results(0),System.Data.DataTable)
        End Function
        
        Public Overloads Sub GetPrimaChiaveAsync(ByVal iToken As String, ByVal iErr As String)
            Me.GetPrimaChiaveAsync(iToken, iErr, Nothing)
        End Sub
        
        ''' <summary>
        ''' Same lazy delegate set-up as the other async calls. The delegate is assigned once and
        ''' reused.
        ''' </summary>
        Public Overloads Sub GetPrimaChiaveAsync(ByVal iToken As String, ByVal iErr As String, ByVal userState As Object)
            If (Me.GetPrimaChiaveOperationCompleted Is Nothing) Then
                Me.GetPrimaChiaveOperationCompleted = AddressOf Me.OnGetPrimaChiaveOperationCompleted
            End If
            Me.InvokeAsync("GetPrimaChiave", New Object() {iToken, iErr}, Me.GetPrimaChiaveOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetPrimaChiaveOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetPrimaChiaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetPrimaChiaveCompleted(Me, New GetPrimaChiaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends the key value as a separate argument between the token and the error string,
        ''' keeping that order in the array.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/cancellachiave", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function cancellachiave(ByVal iToken As String, ByVal ichiave As String, ByRef iErr As String) As Boolean
            Dim results() As Object = Me.Invoke("cancellachiave", New Object() {iToken, ichiave, iErr})
            iErr = CType(results(1),String)
            ' CType of a Nothing value to Boolean gives False, so an empty slot 0 reads as a False
            ' result.
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub cancellachiaveAsync(ByVal iToken As String, ByVal ichiave As String, ByVal iErr As String)
            Me.cancellachiaveAsync(iToken, ichiave, iErr, Nothing)
        End Sub
        
        ''' <summary>
        ''' The argument order (iToken, ichiave, iErr) must match the blocking method, because the
        ''' same operation receives the array by position.
        ''' </summary>
        Public Overloads Sub cancellachiaveAsync(ByVal iToken As String, ByVal ichiave As String, ByVal iErr As String, ByVal userState As Object)
            If (Me.cancellachiaveOperationCompleted Is Nothing) Then
                Me.cancellachiaveOperationCompleted = AddressOf Me.OncancellachiaveOperationCompleted
            End If
            Me.InvokeAsync("cancellachiave", New Object() {iToken, ichiave, iErr}, Me.cancellachiaveOperationCompleted, userState)
        End Sub
        
        Private Sub OncancellachiaveOperationCompleted(ByVal arg As Object)
            If (Not (Me.cancellachiaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent cancellachiaveCompleted(Me, New cancellachiaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The whole DataTable goes into a single request. A large table produces one large SOAP
        ''' message, and a failure loses the entire batch together.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PutCliente_Massivo", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function PutCliente_Massivo(ByVal iToken As String, ByVal IDt As System.Data.DataTable, ByRef iErr As String) As Boolean
            ' IDt is placed between the token and the error string. The server receives the
            ' arguments in this order.
            Dim results() As Object = Me.Invoke("PutCliente_Massivo", New Object() {iToken, IDt, iErr})
            iErr = CType(results(1),String)
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub PutCliente_MassivoAsync(ByVal iToken As String, ByVal IDt As System.Data.DataTable, ByVal iErr As String)
            Me.PutCliente_MassivoAsync(iToken, IDt, iErr, Nothing)
        End Sub
        
        ''' <summary>
        ''' Passing the same DataTable to several async calls shares one instance among them.
        ''' Changing it before a call is sent changes what that call transmits.
        ''' </summary>
        Public Overloads Sub PutCliente_MassivoAsync(ByVal iToken As String, ByVal IDt As System.Data.DataTable, ByVal iErr As String, ByVal userState As Object)
            If (Me.PutCliente_MassivoOperationCompleted Is Nothing) Then
                Me.PutCliente_MassivoOperationCompleted = AddressOf Me.OnPutCliente_MassivoOperationCompleted
            End If
            Me.InvokeAsync("PutCliente_Massivo", New Object() {iToken, IDt, iErr}, Me.PutCliente_MassivoOperationCompleted, userState)
        End Sub
        
        Private Sub OnPutCliente_MassivoOperationCompleted(ByVal arg As Object)
            If (Not (Me.PutCliente_MassivoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent PutCliente_MassivoCompleted(Me, New PutCliente_MassivoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' iid is an Integer. It is boxed into the Object array and serialised as a number, unlike
        ''' the string arguments around it.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/AggiornaVersione", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function AggiornaVersione(ByVal iToken As String, ByVal iid As Integer, ByVal iVersione As String, ByRef iErr As String) As Boolean
            Dim results() As Object = Me.Invoke("AggiornaVersione", New Object() {iToken, iid, iVersione, iErr})
            iErr = CType(results(1),String)
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub AggiornaVersioneAsync(ByVal iToken As String, ByVal iid As Integer, ByVal iVersione As String, ByVal iErr As String)
            Me.AggiornaVersioneAsync(iToken, iid, iVersione, iErr, Nothing)
        End Sub
        
        ''' <summary>
        ''' The array holds four values in the same positions as in the blocking version.
        ''' </summary>
        Public Overloads Sub AggiornaVersioneAsync(ByVal iToken As String, ByVal iid As Integer, ByVal iVersione As String, ByVal iErr As String, ByVal userState As Object)
            If (Me.AggiornaVersioneOperationCompleted Is Nothing) Then
                Me.AggiornaVersioneOperationCompleted = AddressOf Me.OnAggiornaVersioneOperationCompleted
            End If
            Me.InvokeAsync("AggiornaVersione", New Object() {iToken, iid, iVersione, iErr}, Me.AggiornaVersioneOperationCompleted, userState)
        End Sub
        
        Private Sub OnAggiornaVersioneOperationCompleted(ByVal arg As Object)
            If (Not (Me.AggiornaVersioneCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent AggiornaVersioneCompleted(Me, New AggiornaVersioneCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The argument array holds twelve values in declared order: token, id, version, the nine
        ''' string settings, and the error string last. The ByRef error still comes back in slot 1
        ''' of the results, because the results array holds only the out values, not every argument.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/AggiornaVersioneConPec", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function AggiornaVersioneConPec(ByVal iToken As String, ByVal iid As Integer, ByVal iVersione As String, ByVal iPec As String, ByVal iSDI As String, ByVal imoduli As String, ByVal iHost As String, ByVal iPort As String, ByVal iUserName As String, ByVal iPassword As String, ByVal iSkema As String, ByRef iErr As String) As Boolean
            ' Adding or reordering a parameter requires the same change here, in both async
            ' overloads, and on the server. Invoke matches values to the signature by position.
            Dim results() As Object = Me.Invoke("AggiornaVersioneConPec", New Object() {iToken, iid, iVersione, iPec, iSDI, imoduli, iHost, iPort, iUserName, iPassword, iSkema, iErr})
            iErr = CType(results(1),String)
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Forwards all twelve values with a Nothing userState. It has the same argument list as
        ''' the blocking call, except that iErr is passed by value.
        ''' </summary>
        Public Overloads Sub AggiornaVersioneConPecAsync(ByVal iToken As String, ByVal iid As Integer, ByVal iVersione As String, ByVal iPec As String, ByVal iSDI As String, ByVal imoduli As String, ByVal iHost As String, ByVal iPort As String, ByVal iUserName As String, ByVal iPassword As String, ByVal iSkema As String, ByVal iErr As String)
            Me.AggiornaVersioneConPecAsync(iToken, iid, iVersione, iPec, iSDI, imoduli, iHost, iPort, iUserName, iPassword, iSkema, iErr, Nothing)
        End Sub
        
        ''' <summary>
        ''' The thirteen-parameter overload is the only one that actually starts the async request
        ''' for this operation.
        ''' </summary>
        Public Overloads Sub AggiornaVersioneConPecAsync(ByVal iToken As String, ByVal iid As Integer, ByVal iVersione As String, ByVal iPec As String, ByVal iSDI As String, ByVal imoduli As String, ByVal iHost As String, ByVal iPort As String, ByVal iUserName As String, ByVal iPassword As String, ByVal iSkema As String, ByVal iErr As String, ByVal userState As Object)
            If (Me.AggiornaVersioneConPecOperationCompleted Is Nothing) Then
                Me.AggiornaVersioneConPecOperationCompleted = AddressOf Me.OnAggiornaVersioneConPecOperationCompleted
            End If
            Me.InvokeAsync("AggiornaVersioneConPec", New Object() {iToken, iid, iVersione, iPec, iSDI, imoduli, iHost, iPort, iUserName, iPassword, iSkema, iErr}, Me.AggiornaVersioneConPecOperationCompleted, userState)
        End Sub
        
        Private Sub OnAggiornaVersioneConPecOperationCompleted(ByVal arg As Object)
            If (Not (Me.AggiornaVersioneConPecCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent AggiornaVersioneConPecCompleted(Me, New AggiornaVersioneConPecCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes a serial and a program code and returns a DataTable. Its signature is the same as
        ''' GetModuliCLiente, so only the action name decides which server operation runs.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetCliente", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetCliente(ByVal iToken As String, ByVal Seriale As String, ByVal Programma As String, ByRef iErr As String) As System.Data.DataTable
            Dim results() As Object = Me.Invoke("GetCliente", New Object() {iToken, Seriale, Programma, iErr})
            iErr = CType(results(1),String)
            Return CType(results(0),System.Data.DataTable)
        End Function
        
        Public Overloads Sub GetClienteAsync(ByVal iToken As String, ByVal Seriale As String, ByVal Programma As String, ByVal iErr As String)
            Me.GetClienteAsync(iToken, Seriale, Programma, iErr, Nothing)
        End Sub
        
        ''' <summary>
        ''' Same pattern as the other DataTable queries. The result reaches handlers of
        ''' GetClienteCompleted through the event arguments.
        ''' </summary>
        Public Overloads Sub GetClienteAsync(ByVal iToken As String, ByVal Seriale As String, ByVal Programma As String, ByVal iErr As String, ByVal userState As Object)
            If (Me.GetClienteOperationCompleted Is Nothing) Then
                Me.GetClienteOperationCompleted = AddressOf Me.OnGetClienteOperationCompleted
            End If
            Me.InvokeAsync("GetCliente", New Object() {iToken, Seriale, Programma, iErr}, Me.GetClienteOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetClienteOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetClienteCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetClienteCompleted(Me, New GetClienteCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' In this operation the ByRef error parameter is named iErrore, not iErr. Because
        ''' wrapped-style parameter names are element names, renaming it to match the other calls
        ''' would change the XML element the server reads.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PutmModuli_REVET", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function PutmModuli_REVET(ByVal iToken As String, ByVal iCodSoftware As String, ByVal iSeriale As String, ByVal imoduli As String, ByRef iErrore As String) As Boolean
            Dim results() As Object = Me.Invoke("PutmModuli_REVET", New Object() {iToken, iCodSoftware, iSeriale, imoduli, iErrore})
            ' Slot 1 is still the out value. The results array lists only the return value and the
            ' ByRef parameters, whatever they are called.
            iErrore = CType(results(1),String)
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub PutmModuli_REVETAsync(ByVal iToken As String, ByVal iCodSoftware As String, ByVal iSeriale As String, ByVal imoduli As String, ByVal iErrore As String)
            Me.PutmModuli_REVETAsync(iToken, iCodSoftware, iSeriale, imoduli, iErrore, Nothing)
        End Sub
        
        ''' <summary>
        ''' Module data travels as a single string (imoduli). Whatever format it uses is passed
        ''' through unchanged.
        ''' </summary>
        Public Overloads Sub PutmModuli_REVETAsync(ByVal iToken As String, ByVal iCodSoftware As String, ByVal iSeriale As String, ByVal imoduli As String, ByVal iErrore As String, ByVal userState As Object)
            If (Me.PutmModuli_REVETOperationCompleted Is Nothing) Then
                Me.PutmModuli_REVETOperationCompleted = AddressOf Me.OnPutmModuli_REVETOperationCompleted
            End If
            Me.InvokeAsync("PutmModuli_REVET", New Object() {iToken, iCodSoftware, iSeriale, imoduli, iErrore}, Me.PutmModuli_REVETOperationCompleted, userState)
        End Sub
        
        Private Sub OnPutmModuli_REVETOperationCompleted(ByVal arg As Object)
            If (Not (Me.PutmModuli_REVETCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent PutmModuli_REVETCompleted(Me, New PutmModuli_REVETCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The mixed case in GetModuliCLiente must stay exactly as written in the action, the
        ''' Invoke name and the event name. They must match one another and the server.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetModuliCLiente", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetModuliCLiente(ByVal iToken As String, ByVal Seriale As String, ByVal Programma As String, ByRef iErr As String) As System.Data.DataTable
            Dim results() As Object = Me.Invoke("GetModuliCLiente", New Object() {iToken, Seriale, Programma, iErr})
            iErr = CType(results(1),String)
            Return CType(results(0),System.Data.DataTable)
        End Function
        
        Public Overloads Sub GetModuliCLienteAsync(ByVal iToken As String, ByVal Seriale As String, ByVal Programma As String, ByVal iErr As String)
            Me.GetModuliCLienteAsync(iToken, Seriale, Programma, iErr, Nothing)
        End Sub
        
        ''' <summary>
        ''' Same lazy delegate and InvokeAsync pattern. Results come back only through
        ''' GetModuliCLienteCompleted.
        ''' </summary>
        Public Overloads Sub GetModuliCLienteAsync(ByVal iToken As String, ByVal Seriale As String, ByVal Programma As String, ByVal iErr As String, ByVal userState As Object)
            If (Me.GetModuliCLienteOperationCompleted Is Nothing) Then
                Me.GetModuliCLienteOperationCompleted = AddressOf Me.OnGetModuliCLienteOperationCompleted
            End If
            Me.InvokeAsync("GetModuliCLiente", New Object() {iToken, Seriale, Programma, iErr}, Me.GetModuliCLienteOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetModuliCLienteOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetModuliCLienteCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetModuliCLienteCompleted(Me, New GetModuliCLienteCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The operation name GeModuliSoftware_Standard must be used as it stands. Correcting the
        ''' spelling here alone would send a request the server does not recognise.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GeModuliSoftware_Standard", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GeModuliSoftware_Standard(ByVal iToken As String, ByVal iCodiceProgramma As String, ByRef iErr As String) As System.Data.DataTable
            Dim results() As Object = Me.Invoke("GeModuliSoftware_Standard", New Object() {iToken, iCodiceProgramma, iErr})
            iErr = CType(results(1),String)
            Return CType(results(0),System.Data.DataTable)
        End Function
        
        Public Overloads Sub GeModuliSoftware_StandardAsync(ByVal iToken As String, ByVal iCodiceProgramma As String, ByVal iErr As String)
            Me.GeModuliSoftware_StandardAsync(iToken, iCodiceProgramma, iErr, Nothing)
        End Sub
        
        ''' <summary>
        ''' Takes only a program code besides the token and error string, so the array holds three
        ''' values.
        ''' </summary>
        Public Overloads Sub GeModuliSoftware_StandardAsync(ByVal iToken As String, ByVal iCodiceProgramma As String, ByVal iErr As String, ByVal userState As Object)
            If (Me.GeModuliSoftware_StandardOperationCompleted Is Nothing) Then
                Me.GeModuliSoftware_StandardOperationCompleted = AddressOf Me.OnGeModuliSoftware_StandardOperationCompleted
            End If
            Me.InvokeAsync("GeModuliSoftware_Standard", New Object() {iToken, iCodiceProgramma, iErr}, Me.GeModuliSoftware_StandardOperationCompleted, userState)
        End Sub
        
        Private Sub OnGeModuliSoftware_StandardOperationCompleted(ByVal arg As Object)
            If (Not (Me.GeModuliSoftware_StandardCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GeModuliSoftware_StandardCompleted(Me, New GeModuliSoftware_StandardCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' idGriglia is an Integer sent as a number, placed before the program code in the array.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetGrigliaByIdETipoSoftware", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetGrigliaByIdETipoSoftware(ByVal iToken As String, ByVal idGriglia As Integer, ByVal iCodiceProgramma As String, ByRef iErr As String) As System.Data.DataTable
            Dim results() As Object = Me.Invoke("GetGrigliaByIdETipoSoftware", New Object() {iToken, idGriglia, iCodiceProgramma, iErr})
            iErr = CType(results(1),String)
            Return CType(results(0),System.Data.DataTable)
        End Function
        
        Public Overloads Sub GetGrigliaByIdETipoSoftwareAsync(ByVal iToken As String, ByVal idGriglia As Integer, ByVal iCodiceProgramma As String, ByVal iErr As String)
            Me.GetGrigliaByIdETipoSoftwareAsync(iToken, idGriglia, iCodiceProgramma, iErr, Nothing)
        End Sub
        
        ''' <summary>
        ''' Same pattern as the other async calls. The integer id is boxed into the Object array.
        ''' </summary>
        Public Overloads Sub GetGrigliaByIdETipoSoftwareAsync(ByVal iToken As String, ByVal idGriglia As Integer, ByVal iCodiceProgramma As String, ByVal iErr As String, ByVal userState As Object)
            If (Me.GetGrigliaByIdETipoSoftwareOperationCompleted Is Nothing) Then
                Me.GetGrigliaByIdETipoSoftwareOperationCompleted = AddressOf Me.OnGetGrigliaByIdETipoSoftwareOperationCompleted
            End If
            Me.InvokeAsync("GetGrigliaByIdETipoSoftware", New Object() {iToken, idGriglia, iCodiceProgramma, iErr}, Me.GetGrigliaByIdETipoSoftwareOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises the event only when a handler exists. Otherwise the returned DataTable is dropped
        ''' without being cast.
        ''' </summary>
        Private Sub OnGetGrigliaByIdETipoSoftwareOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetGrigliaByIdETipoSoftwareCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetGrigliaByIdETipoSoftwareCompleted(Me, New GetGrigliaByIdETipoSoftwareCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Passes userState straight to the base class, which looks up the pending call started
        ''' with that same object. Calls started through the short overloads have Nothing as their
        ''' state.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Returns True only for an absolute URL whose host is localhost, in any letter case, and
        ''' whose port is 1024 or higher. Nothing is rejected before parsing. A relative or
        ''' malformed string makes the Uri constructor throw UriFormatException.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            Dim wsUri As System.Uri = New System.Uri(url)
            ' The comparison is on the host text, so a numeric loopback address does not count as
            ' local. Example: localhost on port 8080 gives True. A URL without an explicit port
            ' gets the scheme default, 80 for http or 443 for https, both below 1024, so it gives
            ' False.
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
End Namespace
