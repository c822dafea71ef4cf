' Calls a remote SOAP service that finds and updates person records, with the endpoint address
' read from an application-scoped setting. FamilyHistory copies that setting into Url in its
' constructor. Each operation packs its arguments into an object array for the base protocol's
' Invoke or InvokeAsync and casts the first reply element to Person() or Integer. Async calls
' finish through a callback, created on first use, that raises a typed event whose Result property
' rethrows any call error. Url and UseDefaultCredentials share a flag: default credentials
' switched on automatically for a local endpoint are switched off when the address moves
' elsewhere, unless the caller set them.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace My

  Partial Friend Class MyApplication
  End Class

  ''' <summary>
  ''' Exposes the single shared Settings instance as My.Settings; HideModuleName lets callers omit
  ''' the module name.
  ''' </summary>
  <Global.Microsoft.VisualBasic.HideModuleNameAttribute(),  _
   Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
  Friend Module MySettingsProperty
    
    <Global.System.ComponentModel.Design.HelpKeywordAttribute("My.Settings")>  _
    Friend ReadOnly Property Settings() As Global.FamilyHistoryClient.Settings
      Get
        Return Global.FamilyHistoryClient.Settings.Default
      End Get
    End Property
  End Module
End Namespace

  
<Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
Friend NotInheritable Class Settings
  Inherits Global.System.Configuration.ApplicationSettingsBase
  
  ''' <summary>
  ''' Created once when the class is first used and returned by Default, so every reader shares the
  ''' same loaded values.
  ''' </summary>
  Private Shared defaultInstance As Settings = New Settings()
  
  Public Shared ReadOnly Property [Default]() As Settings
    Get
      Return defaultInstance
    End Get
  End Property
  
  <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
   Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
   Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
   Global.System.Configuration.DefaultSettingValueAttribute("http://localhost:1065/CS/Service.asmx")>  _
  Public ReadOnly Property FamilyHistoryClient_localhost_Family_x0020_History() As String
    Get
      ' The key must match the property name exactly, or the ApplicationSettingsBase indexer finds
      ' no such setting; with no configured value, the DefaultSettingValue above is returned.
      Return CType(Me("FamilyHistoryClient_localhost_Family_x0020_History"),String)
    End Get
  End Property
End Class

Namespace localhost
  
  <System.Diagnostics.DebuggerStepThroughAttribute(),  _
   System.Web.Services.WebServiceBindingAttribute(Name:="Family HistorySoap", [Namespace]:="uri:family:geneology"),  _
   System.ComponentModel.DesignerCategoryAttribute("code")>  _
  Public Class FamilyHistory
    Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
    
    ''' <summary>
    ''' Set on the first FindPersonAsync call and reused by later ones, so repeated calls don't
    ''' build a new delegate each time.
    ''' </summary>
    Private FindPersonOperationCompleted As System.Threading.SendOrPostCallback
    
    Private UpdatePersonOperationCompleted As System.Threading.SendOrPostCallback
    
    ''' <summary>
    ''' True once the caller has set UseDefaultCredentials, or when the constructor found a
    ''' non-local address; the Url setter resets credentials only while this is False.
    ''' </summary>
    Private useDefaultCredentialsSetExplicitly As Boolean
    
    Public Sub New()
      MyBase.New
      ' Goes through the shadowed Url setter, but MyBase.Url is still unset here, so its reset
      ' check cannot fire.
      Me.Url = Global.FamilyHistoryClient.Settings.Default.FamilyHistoryClient_localhost_Family_x0020_History
      If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
        ' Written through the shadowed property, which sets the flag to True, so the next line
        ' must put it back to False to mark these credentials as automatic.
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
        ' The test reads the old address before the assignment below replaces it. Example: moving
        ' from a localhost address on port 2000, with automatic credentials, to a remote host
        ' turns default credentials off; a caller-set value is left alone.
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
        ' Marks the choice as the caller's, so later Url changes keep it.
        Me.useDefaultCredentialsSetExplicitly = true
      End Set
    End Property
    
    Public Event FindPersonCompleted As FindPersonCompletedEventHandler
    
    Public Event UpdatePersonCompleted As UpdatePersonCompletedEventHandler
    
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("uri:family:geneology/FindPerson", RequestNamespace:="uri:family:geneology", ResponseNamespace:="uri:family:geneology", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function FindPerson(ByVal firstName As String, ByVal lastName As String) As Person()
      ' Arguments go into the wrapped request in this order; the first reply element is cast to
      ' the Person array.
      Dim results() As Object = Me.Invoke("FindPerson", New Object() {firstName, lastName})
      Return CType(results(0),Person())
    End Function
    
    Public Overloads Sub FindPersonAsync(ByVal firstName As String, ByVal lastName As String)
      Me.FindPersonAsync(firstName, lastName, Nothing)
    End Sub
    
    Public Overloads Sub FindPersonAsync(ByVal firstName As String, ByVal lastName As String, ByVal userState As Object)
      If (Me.FindPersonOperationCompleted Is Nothing) Then
        Me.FindPersonOperationCompleted = AddressOf Me.OnFindPersonOperationCompleted
      End If
      ' userState is handed back in the completion event and is the key CancelAsync uses to pick
      ' out this call.
      Me.InvokeAsync("FindPerson", New Object() {firstName, lastName}, Me.FindPersonOperationCompleted, userState)
    End Sub
    
    Private Sub OnFindPersonOperationCompleted(ByVal arg As Object)
      ' FindPersonCompletedEvent is the event's hidden backing field; with no handler attached,
      ' the reply is dropped unread.
      If (Not (Me.FindPersonCompletedEvent) Is Nothing) Then
        Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
        ' Copies the error, cancel flag and userState unchanged, so handlers see exactly what the
        ' base protocol reported.
        RaiseEvent FindPersonCompleted(Me, New FindPersonCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
      End If
    End Sub
    
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("uri:family:geneology/UpdatePerson", RequestNamespace:="uri:family:geneology", ResponseNamespace:="uri:family:geneology", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function UpdatePerson(ByVal person As Person) As Integer
      Dim results() As Object = Me.Invoke("UpdatePerson", New Object() {person})
      ' The service's integer reply is returned without interpretation.
      Return CType(results(0),Integer)
    End Function
    
    Public Overloads Sub UpdatePersonAsync(ByVal person As Person)
      Me.UpdatePersonAsync(person, Nothing)
    End Sub
    
    Public Overloads Sub UpdatePersonAsync(ByVal person As Person, ByVal userState As Object)
      If (Me.UpdatePersonOperationCompleted Is Nothing) Then
        Me.UpdatePersonOperationCompleted = AddressOf Me.OnUpdatePersonOperationCompleted
      End If
      ' One shared callback serves every pending UpdatePerson call; userState is how handlers tell
      ' the calls apart.
      Me.InvokeAsync("UpdatePerson", New Object() {person}, Me.UpdatePersonOperationCompleted, userState)
    End Sub
    
    Private Sub OnUpdatePersonOperationCompleted(ByVal arg As Object)
      ' With no handler attached, the completion is ignored.
      If (Not (Me.UpdatePersonCompletedEvent) Is Nothing) Then
        Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
        RaiseEvent UpdatePersonCompleted(Me, New UpdatePersonCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
      End If
    End Sub
    
    Public Shadows Sub CancelAsync(ByVal userState As Object)
      ' Cancels the pending call started with this same userState object; calls started with
      ' Nothing as userState share that key.
      MyBase.CancelAsync(userState)
    End Sub
    
    ''' <summary>
    ''' An address counts as local only if its host equals localhost, ignoring case, and its port is
    ''' between 1024 and 5000 inclusive: port 2000 qualifies, 8080 does not. A non-empty string that
    ''' is not an absolute URI makes the Uri constructor throw.
    ''' </summary>
    Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
      If ((url Is Nothing)  _
            OrElse (url Is String.Empty)) Then
        Return false
      End If
      Dim wsUri As System.Uri = New System.Uri(url)
      If (((wsUri.Port >= 1024)  _
            AndAlso (wsUri.Port <= 5000))  _
            AndAlso (String.Compare(wsUri.Host, "localHost", true) = 0)) Then
        Return true
      End If
      Return false
    End Function
  End Class
  
  <System.SerializableAttribute(),  _
   System.Xml.Serialization.XmlTypeAttribute([Namespace]:="uri:family:geneology")>  _
  Public Class Person
    Inherits Object
    
    ''' <summary>
    ''' Sent with every UpdatePerson call along with the other fields; any check on its value
    ''' happens on the service side.
    ''' </summary>
    Private idField As Integer
    
    Private firstNameField As String
    
    Private lastNameField As String
    
    Private middleNameField As String
    
    Private birthDateField As String
    
    Private deathDateField As String
    
    Private birthLocationField As String
    
    Private deathLocationField As String
    
    Public Property ID() As Integer
      Get
        Return Me.idField
      End Get
      Set
        Me.idField = value
      End Set
    End Property
    
    Public Property FirstName() As String
      Get
        Return Me.firstNameField
      End Get
      Set
        Me.firstNameField = value
      End Set
    End Property
    
    Public Property LastName() As String
      Get
        Return Me.lastNameField
      End Get
      Set
        Me.lastNameField = value
      End Set
    End Property
    
    Public Property MiddleName() As String
      Get
        Return Me.middleNameField
      End Get
      Set
        Me.middleNameField = value
      End Set
    End Property
    
    Public Property BirthDate() As String
      Get
        Return Me.birthDateField
      End Get
      Set
        Me.birthDateField = value
      End Set
    End Property
    
    Public Property DeathDate() As String
      Get
        Return Me.deathDateField
      End Get
      Set
        Me.deathDateField = value
      End Set
    End Property
    
    Public Property BirthLocation() As String
      Get
        Return Me.birthLocationField
      End Get
      Set
        Me.birthLocationField = value
      End Set
    End Property
    
    Public Property DeathLocation() As String
      Get
        Return Me.deathLocationField
      End Get
      Set
        Me.deathLocationField = value
      End Set
    End Property
  End Class
  
  ''' <summary>
  ''' Handler signature for FindPersonCompleted; the sender is the FamilyHistory proxy that raised
  ''' the event.
  ''' </summary>
  Public Delegate Sub FindPersonCompletedEventHandler(ByVal sender As Object, ByVal e As FindPersonCompletedEventArgs)
  
  Public Class FindPersonCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    ''' <summary>
    ''' Raw reply array from the async call; only its first element is read.
    ''' </summary>
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
      MyBase.New(exception, cancelled, userState)
      Me.results = results
    End Sub
    
    Public ReadOnly Property Result() As Person()
      Get
        ' Throws the stored call error, or an exception for a cancelled call, before the cast, so
        ' Result yields data only when Error is Nothing and Cancelled is False.
        Me.RaiseExceptionIfNecessary
        ' Holds the Person array the service returned for the search.
        Return CType(Me.results(0),Person())
      End Get
    End Property
  End Class
  
  Public Delegate Sub UpdatePersonCompletedEventHandler(ByVal sender As Object, ByVal e As UpdatePersonCompletedEventArgs)
  
  Public Class UpdatePersonCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
      MyBase.New(exception, cancelled, userState)
      Me.results = results
    End Sub
    
    Public ReadOnly Property Result() As Integer
      Get
        Me.RaiseExceptionIfNecessary
        ' Same guard as FindPersonCompletedEventArgs.Result, then unboxes the service's integer
        ' reply.
        Return CType(Me.results(0),Integer)
      End Get
    End Property
  End Class
End Namespace
