' A SOAP client for a remote web service that builds adoption files, zips them, deletes zip files,
' and reads or updates a per-agency situation table. Each remote operation has a blocking method
' that calls Invoke and unpacks the result array. It also has a pair of Async overloads that call
' InvokeAsync with a cached completion delegate, and a private handler that wraps the outcome and
' raises the matching public Completed event. The constructor takes the endpoint from application
' settings. The shadowed Url and UseDefaultCredentials properties share a flag, so that default
' credentials switched on automatically for a localhost endpoint are switched off again when the
' URL moves away, unless the caller chose them explicitly.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace WsAdozioni

    ''' <summary>
    ''' Client for the SOAP binding named ServiceSoap. SoapHttpClientProtocol serializes each
    ''' method's arguments using its SoapDocumentMethod attribute, and DebuggerStepThrough makes the
    ''' debugger step over these members.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Web.Services.WebServiceBindingAttribute(Name:="ServiceSoap", [Namespace]:="http://tempuri.org/")> _
    Public Class Service
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol

        ''' <summary>
        ''' Completion delegate for TEST_Connection async calls. It stays Nothing until the first
        ''' TEST_ConnectionAsync call creates it, and every later call reuses that one instance; the
        ''' other OperationCompleted fields below follow the same pattern.
        ''' </summary>
        Private TEST_ConnectionOperationCompleted As System.Threading.SendOrPostCallback

        ''' <summary>
        ''' Lazily created completion delegate shared by all TEST_Connection2Async calls.
        ''' </summary>
        Private TEST_Connection2OperationCompleted As System.Threading.SendOrPostCallback

        ''' <summary>
        ''' Lazily created completion delegate shared by all CreaFileAdozioniAsync calls.
        ''' </summary>
        Private CreaFileAdozioniOperationCompleted As System.Threading.SendOrPostCallback

        ''' <summary>
        ''' Lazily created completion delegate shared by all CreaFileZipAsync calls.
        ''' </summary>
        Private CreaFileZipOperationCompleted As System.Threading.SendOrPostCallback

        ''' <summary>
        ''' Lazily created completion delegate shared by all DeleteZipFileAsync calls.
        ''' </summary>
        Private DeleteZipFileOperationCompleted As System.Threading.SendOrPostCallback

        ''' <summary>
        ''' Lazily created completion delegate shared by all GetSituazioneCNF_AdozioniAsync calls.
        ''' </summary>
        Private GetSituazioneCNF_AdozioniOperationCompleted As System.Threading.SendOrPostCallback

        ''' <summary>
        ''' Lazily created completion delegate shared by all SetAggiornaCNF_AdozioniAsync calls.
        ''' </summary>
        Private SetAggiornaCNF_AdozioniOperationCompleted As System.Threading.SendOrPostCallback

        ''' <summary>
        ''' False only while default credentials were turned on by the constructor for a localhost
        ''' URL. It becomes True for a non-local starting URL or after any assignment through the
        ''' shadowed UseDefaultCredentials property. The Url setter may undo the credential choice
        ''' only while this is False.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean

        Public Sub New()
            MyBase.New
            ' The assignment goes through the shadowed Url setter, so the credential check there
            ' runs against whatever the base URL holds before this first value is stored.
            Me.Url = My.MySettings.Default.GaltadexSocio_WsAdozioni_Service
            ' Example: a setting such as a localhost URL on port 8080 passes the test, so default
            ' credentials are turned on and recorded as automatic. A URL on port 80, or a URL on
            ' another host, leaves credentials at the base default and marks them as explicit, so
            ' later Url changes never touch them.
            If (Me.IsLocalFileSystemWebService(Me.Url) = True) Then
                Me.UseDefaultCredentials = True
                ' The assignment above went through the shadowed setter, which set the flag to
                ' True. Resetting it here afterwards records the choice as automatic; in the
                ' reverse order the flag would stay True.
                Me.useDefaultCredentialsSetExplicitly = False
            Else
                Me.useDefaultCredentialsSetExplicitly = True
            End If
        End Sub

        ''' <summary>
        ''' Shadows the base Url so that moving away from a local endpoint can also drop credentials
        ''' that were enabled only because the old endpoint was local.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' Credentials are switched off only when all three tests hold: the current URL is
                ' local, the choice was automatic, and the new URL is not local. Example: moving
                ' from localhost:8080 to a remote host turns them off, while moving from
                ' localhost:8080 to localhost:9090 leaves them on. Because AndAlso short-circuits,
                ' the new value is parsed only when the first two tests pass.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = True) _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = False)) _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = False)) Then
                    ' Writes the base property directly, so the explicit flag stays False and a
                    ' later move back to a local URL is still treated as automatic.
                    MyBase.UseDefaultCredentials = False
                End If
                ' The URL is stored last, so the test above compares the old URL with the new one.
                MyBase.Url = value
            End Set
        End Property

        ''' <summary>
        ''' Any assignment through this property, even of the current value, marks the choice as
        ''' explicit. After that the Url setter never changes credentials again.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                Me.useDefaultCredentialsSetExplicitly = True
            End Set
        End Property

        ''' <summary>
        ''' Each Completed event is raised only by its private On...OperationCompleted handler when
        ''' an async call ends; the blocking methods never raise these events.
        ''' </summary>
        Public Event TEST_ConnectionCompleted As TEST_ConnectionCompletedEventHandler

        Public Event TEST_Connection2Completed As TEST_Connection2CompletedEventHandler

        Public Event CreaFileAdozioniCompleted As CreaFileAdozioniCompletedEventHandler

        Public Event CreaFileZipCompleted As CreaFileZipCompletedEventHandler

        Public Event DeleteZipFileCompleted As DeleteZipFileCompletedEventHandler

        Public Event GetSituazioneCNF_AdozioniCompleted As GetSituazioneCNF_AdozioniCompletedEventHandler

        Public Event SetAggiornaCNF_AdozioniCompleted As SetAggiornaCNF_AdozioniCompletedEventHandler

        ''' <summary>
        ''' Invoke looks up this method's SOAP attribute by the proxy method name passed as its
        ''' first argument. The wire action and element names differ from the method name, so
        ''' renaming TEST_Connection requires changing that string as well.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Test_ConnectionString", RequestElementName:="Test_ConnectionString", RequestNamespace:="http://tempuri.org/", ResponseElementName:="Test_ConnectionStringResponse", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function TEST_Connection(ByVal iAnno As Integer, ByRef iconnessione As String) As <System.Xml.Serialization.XmlElementAttribute("Test_ConnectionStringResult")> Boolean
            ' iconnessione is ByRef, so its current value is sent and the service returns a
            ' replacement. results(0) holds the return value and results(1) holds the ByRef value,
            ' in declaration order.
            Dim results() As Object = Me.Invoke("TEST_Connection", New Object() {iAnno, iconnessione})
            ' The caller's variable is overwritten only after Invoke returns. If Invoke throws,
            ' for example on a SOAP fault, neither assignment runs and the caller keeps the old
            ' value.
            iconnessione = CType(results(1), String)
            Return CType(results(0), Boolean)
        End Function

        ''' <summary>
        ''' Convenience overload that passes Nothing as the user state.
        ''' </summary>
        Public Overloads Sub TEST_ConnectionAsync(ByVal iAnno As Integer, ByVal iconnessione As String)
            Me.TEST_ConnectionAsync(iAnno, iconnessione, Nothing)
        End Sub

        Public Overloads Sub TEST_ConnectionAsync(ByVal iAnno As Integer, ByVal iconnessione As String, ByVal userState As Object)
            If (Me.TEST_ConnectionOperationCompleted Is Nothing) Then
                Me.TEST_ConnectionOperationCompleted = AddressOf Me.OnTEST_ConnectionOperationCompleted
            End If
            ' iconnessione is passed by value here, so its returned value reaches the caller only
            ' through the Results carried by the Completed event args.
            Me.InvokeAsync("TEST_Connection", New Object() {iAnno, iconnessione}, Me.TEST_ConnectionOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Runs when an InvokeAsync call finishes. Results, Error, Cancelled and UserState are all
        ''' forwarded to subscribers; an error is not thrown from this handler.
        ''' </summary>
        Private Sub OnTEST_ConnectionOperationCompleted(ByVal arg As Object)
            ' TEST_ConnectionCompletedEvent is the backing delegate VB creates for the event. When
            ' it is Nothing, no one is subscribed and the outcome is dropped without building
            ' event args.
            If (Not (Me.TEST_ConnectionCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent TEST_ConnectionCompleted(Me, New TEST_ConnectionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Test_ConnectionString2", RequestElementName:="Test_ConnectionString2", RequestNamespace:="http://tempuri.org/", ResponseElementName:="Test_ConnectionString2Response", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function TEST_Connection2() As <System.Xml.Serialization.XmlElementAttribute("Test_ConnectionString2Result")> String
            ' New Object(-1) {} is an empty argument array because the operation takes no
            ' parameters, so results(0) is the only value returned.
            Dim results() As Object = Me.Invoke("TEST_Connection2", New Object(-1) {})
            Return CType(results(0), String)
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
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent TEST_Connection2Completed(Me, New TEST_Connection2CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' No RequestElementName is given, so the request wrapper element takes the method name
        ''' CreaFileAdozioni.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/CreaFileAdozioni", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function CreaFileAdozioni(ByVal iidAgenzia As String, ByVal iNomePC As String, ByVal iGenAdozioni As Boolean, ByVal iGenAgenzieAlnerel As Boolean, ByVal iGenagenzieProvince As Boolean, ByVal iGenCombinazioni As Boolean, ByVal iGenProvince As Boolean, ByVal iGenComuni As Boolean, ByVal iGenDisciplineAie As Boolean, ByVal iGenEditori As Boolean, ByVal iGenLibri As Boolean, ByVal iGenMappascuola As Boolean, ByVal iGenMaterie As Boolean, ByVal iGenProtocollo As Boolean, ByVal iGenScuole As Boolean, ByVal iGenSocioAgenzia As Boolean, ByVal iGenSocioAlnerel As Boolean, ByVal iGenTipiScuola As Boolean, ByVal iAnno As Integer, ByRef Err As String) As String
            ' The 20 arguments are serialized by position against the method signature: agency id,
            ' PC name, 16 Boolean generation switches, year, then Err. Reordering this array
            ' without changing the signature sends values under the wrong elements.
            Dim results() As Object = Me.Invoke("CreaFileAdozioni", New Object() {iidAgenzia, iNomePC, iGenAdozioni, iGenAgenzieAlnerel, iGenagenzieProvince, iGenCombinazioni, iGenProvince, iGenComuni, iGenDisciplineAie, iGenEditori, iGenLibri, iGenMappascuola, iGenMaterie, iGenProtocollo, iGenScuole, iGenSocioAgenzia, iGenSocioAlnerel, iGenTipiScuola, iAnno, Err})
            ' Err is ByRef, so the service's text comes back in results(1) and replaces the
            ' caller's value; results(0) is the returned string.
            Err = CType(results(1), String)
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' Convenience overload that forwards all 20 values with a Nothing user state.
        ''' </summary>
        Public Overloads Sub CreaFileAdozioniAsync( _
                    ByVal iidAgenzia As String, _
                    ByVal iNomePC As String, _
                    ByVal iGenAdozioni As Boolean, _
                    ByVal iGenAgenzieAlnerel As Boolean, _
                    ByVal iGenagenzieProvince As Boolean, _
                    ByVal iGenCombinazioni As Boolean, _
                    ByVal iGenProvince As Boolean, _
                    ByVal iGenComuni As Boolean, _
                    ByVal iGenDisciplineAie As Boolean, _
                    ByVal iGenEditori As Boolean, _
                    ByVal iGenLibri As Boolean, _
                    ByVal iGenMappascuola As Boolean, _
                    ByVal iGenMaterie As Boolean, _
                    ByVal iGenProtocollo As Boolean, _
                    ByVal iGenScuole As Boolean, _
                    ByVal iGenSocioAgenzia As Boolean, _
                    ByVal iGenSocioAlnerel As Boolean, _
                    ByVal iGenTipiScuola As Boolean, _
                    ByVal iAnno As Integer, _
                    ByVal Err As String)
            Me.CreaFileAdozioniAsync(iidAgenzia, iNomePC, iGenAdozioni, iGenAgenzieAlnerel, iGenagenzieProvince, iGenCombinazioni, iGenProvince, iGenComuni, iGenDisciplineAie, iGenEditori, iGenLibri, iGenMappascuola, iGenMaterie, iGenProtocollo, iGenScuole, iGenSocioAgenzia, iGenSocioAlnerel, iGenTipiScuola, iAnno, Err, Nothing)
        End Sub

        Public Overloads Sub CreaFileAdozioniAsync( _
                    ByVal iidAgenzia As String, _
                    ByVal iNomePC As String, _
                    ByVal iGenAdozioni As Boolean, _
                    ByVal iGenAgenzieAlnerel As Boolean, _
                    ByVal iGenagenzieProvince As Boolean, _
                    ByVal iGenCombinazioni As Boolean, _
                    ByVal iGenProvince As Boolean, _
                    ByVal iGenComuni As Boolean, _
                    ByVal iGenDisciplineAie As Boolean, _
                    ByVal iGenEditori As Boolean, _
                    ByVal iGenLibri As Boolean, _
                    ByVal iGenMappascuola As Boolean, _
                    ByVal iGenMaterie As Boolean, _
                    ByVal iGenProtocollo As Boolean, _
                    ByVal iGenScuole As Boolean, _
                    ByVal iGenSocioAgenzia As Boolean, _
                    ByVal iGenSocioAlnerel As Boolean, _
                    ByVal iGenTipiScuola As Boolean, _
                    ByVal iAnno As Integer, _
                    ByVal Err As String, _
                    ByVal userState As Object)
            If (Me.CreaFileAdozioniOperationCompleted Is Nothing) Then
                Me.CreaFileAdozioniOperationCompleted = AddressOf Me.OnCreaFileAdozioniOperationCompleted
            End If
            ' Uses the same 20-element order as the blocking call. Err is sent by value, so the
            ' returned text is available only through the event args.
            Me.InvokeAsync("CreaFileAdozioni", New Object() {iidAgenzia, iNomePC, iGenAdozioni, iGenAgenzieAlnerel, iGenagenzieProvince, iGenCombinazioni, iGenProvince, iGenComuni, iGenDisciplineAie, iGenEditori, iGenLibri, iGenMappascuola, iGenMaterie, iGenProtocollo, iGenScuole, iGenSocioAgenzia, iGenSocioAlnerel, iGenTipiScuola, iAnno, Err}, Me.CreaFileAdozioniOperationCompleted, userState)
        End Sub

        Private Sub OnCreaFileAdozioniOperationCompleted(ByVal arg As Object)
            If (Not (Me.CreaFileAdozioniCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent CreaFileAdozioniCompleted(Me, New CreaFileAdozioniCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Both arguments are sent by value, and the service's single string result is returned
        ''' unchanged.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/CreaFileZip", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function CreaFileZip(ByVal iPathFile As String, ByVal idAgenzia As String) As String
            Dim results() As Object = Me.Invoke("CreaFileZip", New Object() {iPathFile, idAgenzia})
            Return CType(results(0), String)
        End Function

        Public Overloads Sub CreaFileZipAsync(ByVal iPathFile As String, ByVal idAgenzia As String)
            Me.CreaFileZipAsync(iPathFile, idAgenzia, Nothing)
        End Sub

        Public Overloads Sub CreaFileZipAsync(ByVal iPathFile As String, ByVal idAgenzia As String, ByVal userState As Object)
            If (Me.CreaFileZipOperationCompleted Is Nothing) Then
                Me.CreaFileZipOperationCompleted = AddressOf Me.OnCreaFileZipOperationCompleted
            End If
            Me.InvokeAsync("CreaFileZip", New Object() {iPathFile, idAgenzia}, Me.CreaFileZipOperationCompleted, userState)
        End Sub

        Private Sub OnCreaFileZipOperationCompleted(ByVal arg As Object)
            If (Not (Me.CreaFileZipCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent CreaFileZipCompleted(Me, New CreaFileZipCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Returns nothing, so the result of Invoke is discarded. A failure reaches the caller only
        ''' as an exception thrown by Invoke.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/DeleteZipFile", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Sub DeleteZipFile(ByVal iNomeFile As String, ByVal iidAgenzia As String, ByVal iNomePc As String)
            Me.Invoke("DeleteZipFile", New Object() {iNomeFile, iidAgenzia, iNomePc})
        End Sub

        Public Overloads Sub DeleteZipFileAsync(ByVal iNomeFile As String, ByVal iidAgenzia As String, ByVal iNomePc As String)
            Me.DeleteZipFileAsync(iNomeFile, iidAgenzia, iNomePc, Nothing)
        End Sub

        Public Overloads Sub DeleteZipFileAsync(ByVal iNomeFile As String, ByVal iidAgenzia As String, ByVal iNomePc As String, ByVal userState As Object)
            If (Me.DeleteZipFileOperationCompleted Is Nothing) Then
                Me.DeleteZipFileOperationCompleted = AddressOf Me.OnDeleteZipFileOperationCompleted
            End If
            Me.InvokeAsync("DeleteZipFile", New Object() {iNomeFile, iidAgenzia, iNomePc}, Me.DeleteZipFileOperationCompleted, userState)
        End Sub

        Private Sub OnDeleteZipFileOperationCompleted(ByVal arg As Object)
            If (Not (Me.DeleteZipFileCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Uses plain AsyncCompletedEventArgs because the operation has no results.
                ' Subscribers see only Error, Cancelled and UserState.
                RaiseEvent DeleteZipFileCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetSituazioneCNF_Adozioni", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function GetSituazioneCNF_Adozioni(ByVal iidAgenzia As String, ByRef iErr As String) As System.Data.DataTable
            Dim results() As Object = Me.Invoke("GetSituazioneCNF_Adozioni", New Object() {iidAgenzia, iErr})
            iErr = CType(results(1), String)
            ' results(1) was read above; results(0) is cast to DataTable, and a Nothing element
            ' casts to Nothing.
            Return CType(results(0), System.Data.DataTable)
        End Function

        Public Overloads Sub GetSituazioneCNF_AdozioniAsync(ByVal iidAgenzia As String, ByVal iErr As String)
            Me.GetSituazioneCNF_AdozioniAsync(iidAgenzia, iErr, Nothing)
        End Sub

        Public Overloads Sub GetSituazioneCNF_AdozioniAsync(ByVal iidAgenzia As String, ByVal iErr As String, ByVal userState As Object)
            If (Me.GetSituazioneCNF_AdozioniOperationCompleted Is Nothing) Then
                Me.GetSituazioneCNF_AdozioniOperationCompleted = AddressOf Me.OnGetSituazioneCNF_AdozioniOperationCompleted
            End If
            Me.InvokeAsync("GetSituazioneCNF_Adozioni", New Object() {iidAgenzia, iErr}, Me.GetSituazioneCNF_AdozioniOperationCompleted, userState)
        End Sub

        Private Sub OnGetSituazioneCNF_AdozioniOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetSituazioneCNF_AdozioniCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetSituazioneCNF_AdozioniCompleted(Me, New GetSituazioneCNF_AdozioniCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SetAggiornaCNF_Adozioni", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function SetAggiornaCNF_Adozioni(ByVal iidAgenzia As String, ByRef iErr As String) As Boolean
            Dim results() As Object = Me.Invoke("SetAggiornaCNF_Adozioni", New Object() {iidAgenzia, iErr})
            iErr = CType(results(1), String)
            Return CType(results(0), Boolean)
        End Function

        Public Overloads Sub SetAggiornaCNF_AdozioniAsync(ByVal iidAgenzia As String, ByVal iErr As String)
            Me.SetAggiornaCNF_AdozioniAsync(iidAgenzia, iErr, Nothing)
        End Sub

        Public Overloads Sub SetAggiornaCNF_AdozioniAsync(ByVal iidAgenzia As String, ByVal iErr As String, ByVal userState As Object)
            If (Me.SetAggiornaCNF_AdozioniOperationCompleted Is Nothing) Then
                Me.SetAggiornaCNF_AdozioniOperationCompleted = AddressOf Me.OnSetAggiornaCNF_AdozioniOperationCompleted
            End If
            Me.InvokeAsync("SetAggiornaCNF_Adozioni", New Object() {iidAgenzia, iErr}, Me.SetAggiornaCNF_AdozioniOperationCompleted, userState)
        End Sub

        Private Sub OnSetAggiornaCNF_AdozioniOperationCompleted(ByVal arg As Object)
            If (Not (Me.SetAggiornaCNF_AdozioniCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SetAggiornaCNF_AdozioniCompleted(Me, New SetAggiornaCNF_AdozioniCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Forwards to the base class, which cancels the pending async call started with this
        ''' userState. That call's Completed event then reports Cancelled.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub

        ''' <summary>
        ''' Returns True only for an absolute URL whose host is localhost, compared
        ''' case-insensitively, and whose port is 1024 or higher. Example: a localhost URL on port
        ''' 8080 gives True. A localhost URL with no port gives False, since http defaults to 80. A
        ''' loopback IP on port 8080 gives False, because the host text is not localhost.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            If ((url Is Nothing) _
                        OrElse (url Is String.Empty)) Then
                ' A missing URL counts as not local and is never parsed.
                Return False
            End If
            ' System.Uri throws UriFormatException for a relative or malformed string. Nothing
            ' here catches it, so it propagates to the constructor or the Url setter.
            Dim wsUri As System.Uri = New System.Uri(url)
            ' When the URL gives no port, Uri.Port reports the scheme default, such as 80 or 443,
            ' so such URLs never pass the 1024 test.
            If ((wsUri.Port >= 1024) _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return True
            End If
            Return False
        End Function
    End Class

End Namespace
