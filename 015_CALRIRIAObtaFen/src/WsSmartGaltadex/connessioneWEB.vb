Imports System.Xml.Serialization
Imports System.ComponentModel
Imports System.Web.Services.Protocols
Imports System.Diagnostics
Imports System.Web.Services

Namespace WsSmartGaltadex
''' <summary>
''' Shape of a user record exchanged with the web service. The XML serializer matches elements in
''' the tempuri.org namespace by public property name. Renaming a property or changing this
''' namespace stops that value travelling in either direction.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://tempuri.org/")>  _
Public Class SMART_UTENTI

    ''' <summary>
    ''' Integer fields start at 0, Boolean at False and Date at Date.MinValue. An element absent
    ''' from a message leaves the default in place, so 0, False or MinValue cannot be told apart
    ''' from a value actually sent.
    ''' </summary>
    Private idField As Integer

    ''' <summary>
    ''' The XML serializer reads and writes only public properties, never these private fields.
    ''' Renaming idSocioField alone leaves the wire format unchanged.
    ''' </summary>
    Private idSocioField As Integer

    ''' <summary>
    ''' SerializableAttribute lets runtime formatters such as BinaryFormatter store these private
    ''' fields by name. Renaming a field breaks data saved that way, even though the XML is
    ''' unaffected.
    ''' </summary>
    Private numTesseraField As Integer

    ''' <summary>
    ''' Strings start as Nothing. The serializer leaves out a member that is Nothing but writes an
    ''' empty string as an empty element. On read, an absent element leaves Nothing and an empty
    ''' element gives "", so the two stay distinct.
    ''' </summary>
    Private denominazioneField As String

    Private loginField As String

    Private passwordField As String

    Private deviceField As String

    Private sessioneField As String

    ''' <summary>
    ''' This element is named Email. Anagrafica_Book spells its member EMail, and because XML names
    ''' are case-sensitive the two never match each other.
    ''' </summary>
    Private emailField As String

    Private dataLoginField As Date

    Private dataLogOutField As Date

    Private loggatoField As Boolean

    Private abilitatoField As Boolean

    ''' <summary>
    ''' The element name is ID in capitals here, while Anagrafica_Book uses id. XML names are
    ''' case-sensitive, so each class must keep its own spelling.
    ''' </summary>
    Public Property ID() As Integer
        Get
            ' The getter returns the stored field unchanged. No property in this class validates
            ' or converts anything, so whatever the serializer or a caller sets is exactly what is
            ' read back.
            Return Me.idField
        End Get
        Set
            ' The serializer calls this setter for each matching element it reads, so logic added
            ' here also runs during deserialization. DebuggerStepThroughAttribute on the class
            ' makes the debugger step over these accessors by default.
            Me.idField = value
        End Set
    End Property

    ''' <summary>
    ''' Element text outside the Int32 range, such as 2147483648, fails deserialization of the whole
    ''' record. It does not wrap or truncate.
    ''' </summary>
    Public Property IdSocio() As Integer
        Get
            Return Me.idSocioField
        End Get
        Set
            Me.idSocioField = value
        End Set
    End Property

    ''' <summary>
    ''' Held as an Integer, so text sent as 007 reads back as 7 and is written out again as 7. Any
    ''' leading zeros are lost.
    ''' </summary>
    Public Property NumTessera() As Integer
        Get
            Return Me.numTesseraField
        End Get
        Set
            Me.numTesseraField = value
        End Set
    End Property

    ''' <summary>
    ''' Text is carried as element content. Characters such as &lt; and &amp; are escaped by the XML
    ''' writer and restored on read, so callers set plain text here.
    ''' </summary>
    Public Property Denominazione() As String
        Get
            Return Me.denominazioneField
        End Get
        Set
            Me.denominazioneField = value
        End Set
    End Property

    Public Property Login() As String
        Get
            Return Me.loginField
        End Get
        Set
            Me.loginField = value
        End Set
    End Property

    Public Property Password() As String
        Get
            Return Me.passwordField
        End Get
        Set
            Me.passwordField = value
        End Set
    End Property

    Public Property Device() As String
        Get
            Return Me.deviceField
        End Get
        Set
            Me.deviceField = value
        End Set
    End Property

    ''' <summary>
    ''' Sessione and Device are plain strings. An absent element leaves Nothing, not "", so
    ''' String.IsNullOrEmpty covers both when each means unset.
    ''' </summary>
    Public Property Sessione() As String
        Get
            Return Me.sessioneField
        End Get
        Set
            Me.sessioneField = value
        End Set
    End Property

    Public Property Email() As String
        Get
            Return Me.emailField
        End Get
        Set
            Me.emailField = value
        End Set
    End Property

    ''' <summary>
    ''' Date is not nullable, so an unset login time reads as Date.MinValue rather than Nothing.
    ''' Test against MinValue before showing or comparing it.
    ''' </summary>
    Public Property DataLogin() As Date
        Get
            ' The serializer writes a Date according to its Kind: Utc gets a Z suffix, Local gets
            ' an offset and Unspecified gets neither. The same instant can therefore travel in
            ' different text forms depending on how it was set.
            Return Me.dataLoginField
        End Get
        Set
            Me.dataLoginField = value
        End Set
    End Property

    ''' <summary>
    ''' While no logout is recorded this reads Date.MinValue, which sorts before any real DataLogin.
    ''' A "logout after login" comparison therefore fails for such rows.
    ''' </summary>
    Public Property DataLogOut() As Date
        Get
            Return Me.dataLogOutField
        End Get
        Set
            Me.dataLogOutField = value
        End Set
    End Property

    ''' <summary>
    ''' Loggato and Abilitato default to False, so a response that omits them reads as logged out
    ''' and not enabled.
    ''' </summary>
    Public Property Loggato() As Boolean
        Get
            ' On read, a Boolean element accepts only true, false, 1 or 0. Other text, such as
            ' True with a capital letter, fails deserialization of the record.
            Return Me.loggatoField
        End Get
        Set
            Me.loggatoField = value
        End Set
    End Property

    Public Property Abilitato() As Boolean
        Get
            ' Nothing links Abilitato to Loggato, so a record can arrive with Loggato True and
            ' Abilitato False. Each flag has to be checked separately.
            Return Me.abilitatoField
        End Get
        Set
            Me.abilitatoField = value
        End Set
    End Property
End Class

''' <summary>
''' Customer record shape, bound by property name to elements in the tempuri.org namespace. Renaming
''' a property or changing its casing breaks the match.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://tempuri.org/")>  _
Public Class Anagrafica_Book

    ''' <summary>
    ''' This field is only the backing store for id. The element name comes from the property, not
    ''' from the field.
    ''' </summary>
    Private idField As Integer

    Private ragSocField As String

    Private indirizzoField As String

    Private cAPField As String

    Private comuneField As String

    Private provinciaField As String

    ''' <summary>
    ''' Held as text with no format or length check, so whatever arrives is kept as sent.
    ''' </summary>
    Private codFisc_PivaField As String

    Private telefonoField As String

    Private telefono2Field As String

    Private faxField As String

    Private eMailField As String

    Private internetField As String

    Private notesField As String

    Private contattoField As String

    ''' <summary>
    ''' Integer, so an absent distributor value arrives as 0, not Nothing.
    ''' </summary>
    Private idDistributoreField As Integer

    ''' <summary>
    ''' Lower-case id is the element name carried on the wire for this class; keep the casing.
    ''' </summary>
    Public Property id() As Integer
        Get
            ' Members with no attribute are serialized as child elements, not as XML attributes.
            ' This value therefore appears as an element named id.
            Return Me.idField
        End Get
        Set
            Me.idField = value
        End Set
    End Property

    Public Property RagSoc() As String
        Get
            Return Me.ragSocField
        End Get
        Set
            Me.ragSocField = value
        End Set
    End Property

    Public Property Indirizzo() As String
        Get
            Return Me.indirizzoField
        End Get
        Set
            Me.indirizzoField = value
        End Set
    End Property

    ''' <summary>
    ''' Held as a String, so a value such as 00123 keeps its leading zeros. An Integer element would
    ''' reduce it to 123.
    ''' </summary>
    Public Property CAP() As String
        Get
            Return Me.cAPField
        End Get
        Set
            Me.cAPField = value
        End Set
    End Property

    Public Property Comune() As String
        Get
            Return Me.comuneField
        End Get
        Set
            Me.comuneField = value
        End Set
    End Property

    Public Property Provincia() As String
        Get
            Return Me.provinciaField
        End Get
        Set
            Me.provinciaField = value
        End Set
    End Property

    Public Property CodFisc_Piva() As String
        Get
            Return Me.codFisc_PivaField
        End Get
        Set
            Me.codFisc_PivaField = value
        End Set
    End Property

    ''' <summary>
    ''' Telefono and Telefono2 are two fixed elements. There is no list, so a third number has no
    ''' member to land in.
    ''' </summary>
    Public Property Telefono() As String
        Get
            Return Me.telefonoField
        End Get
        Set
            Me.telefonoField = value
        End Set
    End Property

    Public Property Telefono2() As String
        Get
            Return Me.telefono2Field
        End Get
        Set
            Me.telefono2Field = value
        End Set
    End Property

    Public Property Fax() As String
        Get
            Return Me.faxField
        End Get
        Set
            Me.faxField = value
        End Set
    End Property

    ''' <summary>
    ''' The element is named EMail here but Email in SMART_UTENTI. Code that copies between the two
    ''' classes has to map the names itself.
    ''' </summary>
    Public Property EMail() As String
        Get
            Return Me.eMailField
        End Get
        Set
            Me.eMailField = value
        End Set
    End Property

    Public Property Internet() As String
        Get
            Return Me.internetField
        End Get
        Set
            Me.internetField = value
        End Set
    End Property

    ''' <summary>
    ''' Notes is also a member of LicenzeSblocco_Book. The two belong to separate types and share
    ''' only the element name.
    ''' </summary>
    Public Property Notes() As String
        Get
            Return Me.notesField
        End Get
        Set
            Me.notesField = value
        End Set
    End Property

    Public Property Contatto() As String
        Get
            Return Me.contattoField
        End Get
        Set
            Me.contattoField = value
        End Set
    End Property

    ''' <summary>
    ''' IdDistributore has the same element name as in LicenzeSblocco_Book. Both are plain Integers,
    ''' and nothing in either class ties the two values together.
    ''' </summary>
    Public Property IdDistributore() As Integer
        Get
            Return Me.idDistributoreField
        End Get
        Set
            Me.idDistributoreField = value
        End Set
    End Property
End Class

''' <summary>
''' Licence and unlock record shape, bound by property name to tempuri.org elements. idCorpo and
''' idAnagrafica start in lower case and must stay so to match.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://tempuri.org/")>  _
Public Class LicenzeSblocco_Book

    ''' <summary>
    ''' The field names follow the property casing here, but only the property names idCorpo and
    ''' idAnagrafica reach the XML.
    ''' </summary>
    Private idCorpoField As Integer

    Private idAnagraficaField As Integer

    ''' <summary>
    ''' Held as an Integer, so a missing Anno reads as 0. A test such as Anno &gt; 0 separates sent
    ''' values from unsent ones only if 0 never occurs as real data.
    ''' </summary>
    Private annoField As Integer

    Private idDistributoreField As Integer

    Private pacchettoField As String

    ''' <summary>
    ''' Kept as an opaque string. This class neither parses nor checks it.
    ''' </summary>
    Private codiceKeyField As String

    ''' <summary>
    ''' There are three fixed configuration slots, one element each. The serializer skips an element
    ''' with no matching property, so a fourth configuration sent in a message would be dropped on
    ''' read.
    ''' </summary>
    Private configurazionePC1Field As String

    Private configurazionePC2Field As String

    Private configurazionePC3Field As String

    Private codiceComunicatoField As String

    ''' <summary>
    ''' DataLicenza and DataFat read Date.MinValue when no date is sent.
    ''' </summary>
    Private dataLicenzaField As Date

    ''' <summary>
    ''' Binary floating point: 0.1 + 0.2 gives 0.30000000000000004. Round before displaying or
    ''' comparing amounts.
    ''' </summary>
    Private importoField As Double

    Private notesField As String

    ''' <summary>
    ''' Held as a String, so a value with letters, separators or leading zeros is kept as sent.
    ''' </summary>
    Private numFatField As String

    Private dataFatField As Date

    ''' <summary>
    ''' A String, unlike Importo, so the value travels exactly as written with no numeric parsing or
    ''' rounding here.
    ''' </summary>
    Private impFatField As String

    ''' <summary>
    ''' Defaults to False when the element is absent.
    ''' </summary>
    Private reteField As Boolean

    ''' <summary>
    ''' The lower-case first letter breaks the usual Pascal casing, but it is exactly what the
    ''' serializer emits: an element named idCorpo, not IdCorpo.
    ''' </summary>
    Public Property idCorpo() As Integer
        Get
            Return Me.idCorpoField
        End Get
        Set
            Me.idCorpoField = value
        End Set
    End Property

    Public Property idAnagrafica() As Integer
        Get
            Return Me.idAnagraficaField
        End Get
        Set
            Me.idAnagraficaField = value
        End Set
    End Property

    Public Property Anno() As Integer
        Get
            Return Me.annoField
        End Get
        Set
            Me.annoField = value
        End Set
    End Property

    Public Property IdDistributore() As Integer
        Get
            Return Me.idDistributoreField
        End Get
        Set
            Me.idDistributoreField = value
        End Set
    End Property

    Public Property Pacchetto() As String
        Get
            Return Me.pacchettoField
        End Get
        Set
            Me.pacchettoField = value
        End Set
    End Property

    Public Property CodiceKey() As String
        Get
            Return Me.codiceKeyField
        End Get
        Set
            Me.codiceKeyField = value
        End Set
    End Property

    Public Property ConfigurazionePC1() As String
        Get
            Return Me.configurazionePC1Field
        End Get
        Set
            Me.configurazionePC1Field = value
        End Set
    End Property

    Public Property ConfigurazionePC2() As String
        Get
            Return Me.configurazionePC2Field
        End Get
        Set
            Me.configurazionePC2Field = value
        End Set
    End Property

    Public Property ConfigurazionePC3() As String
        Get
            Return Me.configurazionePC3Field
        End Get
        Set
            Me.configurazionePC3Field = value
        End Set
    End Property

    Public Property CodiceComunicato() As String
        Get
            Return Me.codiceComunicatoField
        End Get
        Set
            Me.codiceComunicatoField = value
        End Set
    End Property

    ''' <summary>
    ''' The time of day travels too. Two DataLicenza values on the same day can compare unequal
    ''' unless .Date is taken on both first.
    ''' </summary>
    Public Property DataLicenza() As Date
        Get
            Return Me.dataLicenzaField
        End Get
        Set
            Me.dataLicenzaField = value
        End Set
    End Property

    ''' <summary>
    ''' Doubles are written in culture-invariant form, so the XML always uses a dot as the decimal
    ''' separator. For example, 12.5 is sent as 12.5 whatever the thread culture.
    ''' </summary>
    Public Property Importo() As Double
        Get
            Return Me.importoField
        End Get
        Set
            Me.importoField = value
        End Set
    End Property

    Public Property Notes() As String
        Get
            Return Me.notesField
        End Get
        Set
            Me.notesField = value
        End Set
    End Property

    Public Property NumFat() As String
        Get
            Return Me.numFatField
        End Get
        Set
            Me.numFatField = value
        End Set
    End Property

    ''' <summary>
    ''' DataFat is independent of DataLicenza, and nothing checks that one falls before the other.
    ''' </summary>
    Public Property DataFat() As Date
        Get
            Return Me.dataFatField
        End Get
        Set
            Me.dataFatField = value
        End Set
    End Property

    ''' <summary>
    ''' Importo is numeric and ImpFat is free text, and nothing here ties them together. The two can
    ''' disagree for the same record.
    ''' </summary>
    Public Property ImpFat() As String
        Get
            Return Me.impFatField
        End Get
        Set
            Me.impFatField = value
        End Set
    End Property

    Public Property Rete() As Boolean
        Get
            Return Me.reteField
        End Get
        Set
            Me.reteField = value
        End Set
    End Property
End Class

''' <summary>
''' Completion data for an asynchronous TEST_Connection call. The results array holds the call
''' outputs in order: slot 0 is the return value. Classes below that expose Err or iErr read a
''' second output from slot 1.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class TEST_ConnectionCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    ''' <summary>
    ''' Kept by reference, not copied. Changing the array after construction changes what Result
    ''' returns.
    ''' </summary>
    Private results() As Object

    ''' <summary>
    ''' Friend, so only code in this assembly can build these arguments.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        ' The base constructor stores exception, cancelled and userState. Error, Cancelled and
        ' UserState read them back without throwing, unlike Result.
        MyBase.New(exception, cancelled, userState)
        ' No length check is made here. If results is Nothing or empty, the failure appears only
        ' when Result indexes it, as a NullReferenceException or IndexOutOfRangeException, and
        ' only if the call succeeded.
        Me.results = results
    End Sub

    ''' <summary>
    ''' CType from Object follows VB runtime conversion rules. A slot holding the string "1" or
    ''' "true", or any nonzero number, yields True, and text that is neither Boolean nor numeric
    ''' throws InvalidCastException.
    ''' </summary>
    Public ReadOnly Property Result() As Boolean
        Get
            ' Throws before reading: a TargetInvocationException wrapping Error when the call
            ' failed, or an InvalidOperationException when it was cancelled. Handlers must check
            ' e.Error and e.Cancelled first.
            Me.RaiseExceptionIfNecessary
            ' If slot 0 holds Nothing, CType to Boolean gives False, so a missing value reads like
            ' a real False.
            Return CType(Me.results(0),Boolean)
        End Get
    End Property
End Class

''' <summary>
''' This class has one output in slot 0 and reads no slot 1, so a results array of length 1 is
''' enough.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class TEST_Connection2CompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private results() As Object

    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    ''' <summary>
    ''' CType to String converts non-string values by VB rules, so a boxed Integer 5 comes back as
    ''' "5" rather than throwing.
    ''' </summary>
    Public ReadOnly Property Result() As String
        Get
            Me.RaiseExceptionIfNecessary
            ' A Nothing slot comes back as Nothing; check before using the string.
            Return CType(Me.results(0),String)
        End Get
    End Property
End Class

''' <summary>
''' Two outputs: slot 0 holds the record and slot 1 holds the text read by iErr. The array needs at
''' least two entries, or iErr throws IndexOutOfRangeException.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class UTENTI_GetUtenteCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private results() As Object

    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    ''' <summary>
    ''' Completion data for UTENTI_GetUtente: the user record in slot 0 and a text output in slot 1.
    ''' </summary>
    Public ReadOnly Property Result() As SMART_UTENTI
        Get
            ' Converting a slot that holds any type other than SMART_UTENTI makes CType throw
            ' InvalidCastException. No conversion applies between unrelated classes.
            Me.RaiseExceptionIfNecessary
            ' Returns the same SMART_UTENTI instance held in the array, so a handler that edits it
            ' changes what later reads of Result see.
            Return CType(Me.results(0),SMART_UTENTI)
        End Get
    End Property

    ''' <summary>
    ''' Reads slot 1. It throws like Result when the call failed or was cancelled, so this text is
    ''' only readable after a successful call.
    ''' </summary>
    Public ReadOnly Property iErr() As String
        Get
            ' The second output is named iErr here, while the other two-output classes name it
            ' Err. Callers must use this spelling for this call.
            Me.RaiseExceptionIfNecessary
            ' Slot 1 is read independently of slot 0. Non-empty text here can accompany a valid
            ' record, so a handler has to inspect both.
            Return CType(Me.results(1),String)
        End Get
    End Property
End Class

''' <summary>
''' A DataTable in slot 0 and text in slot 1. The table is the very object stored in the array, so a
''' handler that removes rows changes what every later read of Result sees.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class LOGIN_GetElencoUtentiCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private results() As Object

    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    Public ReadOnly Property Result() As System.Data.DataTable
        Get
            Me.RaiseExceptionIfNecessary
            ' May be Nothing; check before reading Rows.
            Return CType(Me.results(0),System.Data.DataTable)
        End Get
    End Property

    ''' <summary>
    ''' Only reachable for calls that neither failed nor were cancelled, because the check above
    ''' throws first.
    ''' </summary>
    Public ReadOnly Property Err() As String
        Get
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(1),String)
        End Get
    End Property
End Class

''' <summary>
''' A single-output class: it reads only slot 0 and has no Err.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class Get_OrganigrammaSEZCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private results() As Object

    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    Public ReadOnly Property Result() As String
        Get
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(0),String)
        End Get
    End Property
End Class

''' <summary>
''' Same shape as Get_OrganigrammaSEZ and Get_SociAlnerel_SITO, but a distinct type. A variable
''' declared as one of these cannot hold an instance of another.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class Get_SociAlnerelCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private results() As Object

    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    Public ReadOnly Property Result() As String
        Get
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(0),String)
        End Get
    End Property
End Class

''' <summary>
''' An Integer result plus Err text. LOGIN_Insert below has the same layout but is a separate type.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class LOGIN_InserisciCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private results() As Object

    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    Public ReadOnly Property Result() As Integer
        Get
            ' CType from Object to Integer follows VB rules. A boxed Double 2.5 becomes 2 and 3.5
            ' becomes 4 (round half to even), and a string such as "abc" throws
            ' InvalidCastException.
            Me.RaiseExceptionIfNecessary
            ' A Nothing slot converts to 0, which is indistinguishable from a real 0.
            Return CType(Me.results(0),Integer)
        End Get
    End Property

    Public ReadOnly Property Err() As String
        Get
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(1),String)
        End Get
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class LOGIN_InsertCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private results() As Object

    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    Public ReadOnly Property Result() As Integer
        Get
            ' A boxed Long above Int32.MaxValue, such as 2147483648, makes this CType throw
            ' OverflowException.
            Me.RaiseExceptionIfNecessary
            ' Nothing converts to 0.
            Return CType(Me.results(0),Integer)
        End Get
    End Property

    Public ReadOnly Property Err() As String
        Get
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(1),String)
        End Get
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class LOGIN_EsciCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private results() As Object

    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    Public ReadOnly Property Result() As Boolean
        Get
            ' Through VB conversion, a slot holding the string "False" or "0" converts to False,
            ' and any nonzero number converts to True.
            Me.RaiseExceptionIfNecessary
            ' Nothing converts to False.
            Return CType(Me.results(0),Boolean)
        End Get
    End Property

    Public ReadOnly Property Err() As String
        Get
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(1),String)
        End Get
    End Property
End Class

''' <summary>
''' A DataTable only, with no Err slot, so an array of length 1 is enough.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class COMUNI_ELENCO_AS_DATATABLECompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private results() As Object

    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    Public ReadOnly Property Result() As System.Data.DataTable
        Get
            Me.RaiseExceptionIfNecessary
            ' This is a reference cast. A DataSet in the slot is not unwrapped to one of its
            ' tables; it throws InvalidCastException.
            Return CType(Me.results(0),System.Data.DataTable)
        End Get
    End Property
End Class

''' <summary>
''' Reads slot 0 only, like the other single-output string classes.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class Get_SociAlnerel_SITOCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private results() As Object

    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    Public ReadOnly Property Result() As String
        Get
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(0),String)
        End Get
    End Property
End Class

''' <summary>
''' A DataTable result and Err text. Each is read only after RaiseExceptionIfNecessary has passed
''' inside its own getter.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class BOOKREV_VerificaPartitaIVaCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private results() As Object

    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    Public ReadOnly Property Result() As System.Data.DataTable
        Get
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(0),System.Data.DataTable)
        End Get
    End Property

    Public ReadOnly Property Err() As String
        Get
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(1),String)
        End Get
    End Property
End Class

''' <summary>
''' The result comes back as an untyped DataTable, not as LicenzeSblocco_Book objects. Its columns
''' are whatever the table placed in slot 0 contains.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class BOOKREV_GetLicenzeSblocchiCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private results() As Object

    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    Public ReadOnly Property Result() As System.Data.DataTable
        Get
            Me.RaiseExceptionIfNecessary
            ' DataTable is not thread-safe for writes. A handler that edits this table while other
            ' code uses the same instance must synchronize access.
            Return CType(Me.results(0),System.Data.DataTable)
        End Get
    End Property

    Public ReadOnly Property Err() As String
        Get
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(1),String)
        End Get
    End Property
End Class

''' <summary>
''' Uses the same two-slot layout as the other BOOKREV query classes: a table in slot 0 and text in
''' slot 1.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class BOOKREV_GetScuoleCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private results() As Object

    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    Public ReadOnly Property Result() As System.Data.DataTable
        Get
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(0),System.Data.DataTable)
        End Get
    End Property

    Public ReadOnly Property Err() As String
        Get
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(1),String)
        End Get
    End Property
End Class

''' <summary>
''' First of six _Trasformata args classes with an identical layout: a DataTable in slot 0 and Err
''' text in slot 1.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class BOOKREV_GetLibri_TrasformataCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private results() As Object

    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    Public ReadOnly Property Result() As System.Data.DataTable
        Get
            Me.RaiseExceptionIfNecessary
            ' The returned table is Nothing when slot 0 holds Nothing, so Rows.Count must be
            ' guarded before use.
            Return CType(Me.results(0),System.Data.DataTable)
        End Get
    End Property

    Public ReadOnly Property Err() As String
        Get
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(1),String)
        End Get
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class BOOKREV_GetEditori_TrasformataCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private results() As Object

    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    Public ReadOnly Property Result() As System.Data.DataTable
        Get
            Me.RaiseExceptionIfNecessary
            ' Each read of Result runs the exception check again and then returns the same table
            ' reference.
            Return CType(Me.results(0),System.Data.DataTable)
        End Get
    End Property

    Public ReadOnly Property Err() As String
        Get
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(1),String)
        End Get
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class BOOKREV_GetGruppiEditoriali_TrasformataCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private results() As Object

    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    Public ReadOnly Property Result() As System.Data.DataTable
        Get
            Me.RaiseExceptionIfNecessary
            ' No conversion is possible to DataTable from any other type. Only a DataTable or
            ' Nothing passes this cast.
            Return CType(Me.results(0),System.Data.DataTable)
        End Get
    End Property

    Public ReadOnly Property Err() As String
        Get
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(1),String)
        End Get
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class BOOKREV_GetAbbinamenti_TrasformataCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private results() As Object

    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    Public ReadOnly Property Result() As System.Data.DataTable
        Get
            Me.RaiseExceptionIfNecessary
            ' Reading Result and then Err returns two independent slots. Neither read consumes or
            ' clears anything.
            Return CType(Me.results(0),System.Data.DataTable)
        End Get
    End Property

    Public ReadOnly Property Err() As String
        Get
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(1),String)
        End Get
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class BOOKREV_GetDistributori_TrasformataCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private results() As Object

    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    Public ReadOnly Property Result() As System.Data.DataTable
        Get
            Me.RaiseExceptionIfNecessary
            ' The result type is fixed as DataTable. A caller needing typed rows must map the
            ' columns itself.
            Return CType(Me.results(0),System.Data.DataTable)
        End Get
    End Property

    Public ReadOnly Property Err() As String
        Get
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(1),String)
        End Get
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class BOOKREV_GetSpecializzazioni_TrasformataCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private results() As Object

    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    Public ReadOnly Property Result() As System.Data.DataTable
        Get
            Me.RaiseExceptionIfNecessary
            ' Same cast rules as the other _Trasformata classes: Nothing passes through, and any
            ' non-DataTable object throws.
            Return CType(Me.results(0),System.Data.DataTable)
        End Get
    End Property

    Public ReadOnly Property Err() As String
        Get
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(1),String)
        End Get
    End Property
End Class

''' <summary>
''' An Integer result with Err text in slot 1. A Nothing in slot 0 reads as 0 here, as in the other
''' Integer classes.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class BOOKREV_Inserisci_AnagraficaCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private results() As Object

    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    Public ReadOnly Property Result() As Integer
        Get
            Me.RaiseExceptionIfNecessary
            ' Nothing converts to 0.
            Return CType(Me.results(0),Integer)
        End Get
    End Property

    Public ReadOnly Property Err() As String
        Get
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(1),String)
        End Get
    End Property
End Class

''' <summary>
''' Same layout as BOOKREV_Inserisci_Anagrafica, but a separate type for its own call.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class BOOKREV_Modifica_AnagraficaCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private results() As Object

    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    Public ReadOnly Property Result() As Integer
        Get
            Me.RaiseExceptionIfNecessary
            ' Nothing converts to 0.
            Return CType(Me.results(0),Integer)
        End Get
    End Property

    Public ReadOnly Property Err() As String
        Get
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(1),String)
        End Get
    End Property
End Class

''' <summary>
''' The result is a String, while the other insert classes return an Integer. A numeric-looking
''' value has to be parsed by the caller, for example with Integer.TryParse.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class BOOKREV_Inserisci_LSCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private results() As Object

    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    Public ReadOnly Property Result() As String
        Get
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(0),String)
        End Get
    End Property

    Public ReadOnly Property Err() As String
        Get
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(1),String)
        End Get
    End Property
End Class

''' <summary>
''' A String in slot 0 and Err in slot 1. The string is returned exactly as stored, with no trimming
''' or validation.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class BOOKREV_GetChiave_BookCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private results() As Object

    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    Public ReadOnly Property Result() As String
        Get
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(0),String)
        End Get
    End Property

    Public ReadOnly Property Err() As String
        Get
            ' Err can be read before Result, because each getter runs its own check and reads its
            ' own slot.
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(1),String)
        End Get
    End Property
End Class

End Namespace
