' A SOAP client for a session service that sends a SessionEntity (four nullable strings) to one of
' three operations: Login, MarcarActividad or RegristroVigente. Each operation answers with a
' Boolean and a flag saying whether that Boolean was present. A synchronous call goes through
' Invoke and unpacks the two-element results array. An asynchronous call goes through InvokeAsync
' with a cached callback, which wraps the outcome in that operation's EventArgs and raises its
' Completed event. The Url and UseDefaultCredentials properties share the
' useDefaultCredentialsSetExplicitly flag, so that default credentials switched on only because
' the endpoint was localhost are switched off when the URL moves elsewhere.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace WCF_Session
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="BasicHttpBinding_IServicioSession", [Namespace]:="http://tempuri.org/")>  _
    Public Class ServicioSession
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Completion callbacks, one per operation, are created on the first asynchronous call and
        ''' reused by every later call to that operation.
        ''' </summary>
        Private LoginOperationCompleted As System.Threading.SendOrPostCallback
        
        Private MarcarActividadOperationCompleted As System.Threading.SendOrPostCallback
        
        Private RegristroVigenteOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' False only when the constructor switched default credentials on by itself because the
        ''' endpoint was local. True once the caller has chosen, or when the starting URL was not
        ''' local.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        Public Sub New()
            MyBase.New
            ' The URL from application settings is assigned through the shadowed Url setter below,
            ' so the localhost credential rule applies from the start.
            Me.Url = Global.Constructor.My.MySettings.Default.Constructor_WCF_Session_ServicioSession
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' Marking the choice as explicit for a non-local start means later URL changes
                ' never alter the credentials.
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
                ' Any explicit assignment, even False, marks the choice as the caller's, so the
                ' Url setter no longer changes it.
                MyBase.UseDefaultCredentials = value
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        Public Event LoginCompleted As LoginCompletedEventHandler
        
        Public Event MarcarActividadCompleted As MarcarActividadCompletedEventHandler
        
        Public Event RegristroVigenteCompleted As RegristroVigenteCompletedEventHandler
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IServicioSession/Login", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub Login(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal LoginEntity As SessionEntity, ByRef LoginResult As Boolean, <System.Xml.Serialization.XmlIgnoreAttribute()> ByRef LoginResultSpecified As Boolean)
            ' With wrapped parameter style the response array holds the result at index 0 and its
            ' Specified flag at index 1. If Invoke throws, the exception reaches the caller and
            ' the ByRef outputs are left as they were.
            Dim results() As Object = Me.Invoke("Login", New Object() {LoginEntity})
            LoginResult = CType(results(0),Boolean)
            ' When the Specified flag comes back False, the response carried no result element,
            ' and LoginResult holds the default False rather than a real answer.
            LoginResultSpecified = CType(results(1),Boolean)
        End Sub
        
        Public Overloads Sub LoginAsync(ByVal LoginEntity As SessionEntity)
            ' With no user state, callers cannot single out this call for CancelAsync by a state
            ' object of their own.
            Me.LoginAsync(LoginEntity, Nothing)
        End Sub
        
        Public Overloads Sub LoginAsync(ByVal LoginEntity As SessionEntity, ByVal userState As Object)
            If (Me.LoginOperationCompleted Is Nothing) Then
                Me.LoginOperationCompleted = AddressOf Me.OnLoginOperationCompleted
            End If
            ' Completion is reported only through the callback, which turns the raw outcome into
            ' the LoginCompleted event.
            Me.InvokeAsync("Login", New Object() {LoginEntity}, Me.LoginOperationCompleted, userState)
        End Sub
        
        Private Sub OnLoginOperationCompleted(ByVal arg As Object)
            ' When nothing is subscribed to LoginCompleted, the outcome is dropped, errors
            ' included.
            If (Not (Me.LoginCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results may be absent when the call failed or was cancelled. The EventArgs only
                ' touches them when a result property is read, and checks for an error first.
                RaiseEvent LoginCompleted(Me, New LoginCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IServicioSession/MarcarActividad", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub MarcarActividad(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal LoginEntity As SessionEntity, ByRef MarcarActividadResult As Boolean, <System.Xml.Serialization.XmlIgnoreAttribute()> ByRef MarcarActividadResultSpecified As Boolean)
            ' Same two-element layout as Login: index 0 is the result and index 1 is its Specified
            ' flag.
            Dim results() As Object = Me.Invoke("MarcarActividad", New Object() {LoginEntity})
            MarcarActividadResult = CType(results(0),Boolean)
            MarcarActividadResultSpecified = CType(results(1),Boolean)
        End Sub
        
        Public Overloads Sub MarcarActividadAsync(ByVal LoginEntity As SessionEntity)
            Me.MarcarActividadAsync(LoginEntity, Nothing)
        End Sub
        
        Public Overloads Sub MarcarActividadAsync(ByVal LoginEntity As SessionEntity, ByVal userState As Object)
            ' Same lazy, reused callback as LoginAsync, but bound to the MarcarActividad
            ' completion handler.
            If (Me.MarcarActividadOperationCompleted Is Nothing) Then
                Me.MarcarActividadOperationCompleted = AddressOf Me.OnMarcarActividadOperationCompleted
            End If
            Me.InvokeAsync("MarcarActividad", New Object() {LoginEntity}, Me.MarcarActividadOperationCompleted, userState)
        End Sub
        
        Private Sub OnMarcarActividadOperationCompleted(ByVal arg As Object)
            ' Without a MarcarActividadCompleted subscriber the outcome is discarded.
            If (Not (Me.MarcarActividadCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent MarcarActividadCompleted(Me, New MarcarActividadCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IServicioSession/RegristroVigente", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub RegristroVigente(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal LoginEntity As SessionEntity, ByRef RegristroVigenteResult As Boolean, <System.Xml.Serialization.XmlIgnoreAttribute()> ByRef RegristroVigenteResultSpecified As Boolean)
            ' Index 0 holds RegristroVigenteResult and index 1 holds whether the response included
            ' it.
            Dim results() As Object = Me.Invoke("RegristroVigente", New Object() {LoginEntity})
            RegristroVigenteResult = CType(results(0),Boolean)
            RegristroVigenteResultSpecified = CType(results(1),Boolean)
        End Sub
        
        Public Overloads Sub RegristroVigenteAsync(ByVal LoginEntity As SessionEntity)
            Me.RegristroVigenteAsync(LoginEntity, Nothing)
        End Sub
        
        Public Overloads Sub RegristroVigenteAsync(ByVal LoginEntity As SessionEntity, ByVal userState As Object)
            ' The callback is cached per operation, so concurrent RegristroVigente calls share one
            ' delegate and are told apart only by userState.
            If (Me.RegristroVigenteOperationCompleted Is Nothing) Then
                Me.RegristroVigenteOperationCompleted = AddressOf Me.OnRegristroVigenteOperationCompleted
            End If
            Me.InvokeAsync("RegristroVigente", New Object() {LoginEntity}, Me.RegristroVigenteOperationCompleted, userState)
        End Sub
        
        Private Sub OnRegristroVigenteOperationCompleted(ByVal arg As Object)
            ' Without a subscriber the RegristroVigente outcome is discarded.
            If (Not (Me.RegristroVigenteCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent RegristroVigenteCompleted(Me, New RegristroVigenteCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Cancels the pending asynchronous call that was started with this userState. Its
        ''' Completed event then reports Cancelled, and reading a result property throws.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Decides whether a URL names this machine's localhost on a non-privileged port, which is
        ''' what drives the automatic default-credentials rule.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' A missing or empty URL counts as not local, so no Uri is built from it.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' A relative or malformed URL makes this constructor throw UriFormatException, which
            ' then comes out of the client's constructor or the Url setter.
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
    ''' <summary>
    ''' Request payload, serialized in the data-contract namespace. Each property is written as an
    ''' element even when Nothing, marked as nil, because IsNullable is True.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.33440"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/WCF_session")>  _
    Public Class SessionEntity
        
        ''' <summary>
        ''' Backing fields with no validation; any string, Nothing included, is sent as is.
        ''' </summary>
        Private clienteField As String
        
        Private ipHostField As String
        
        Private nombreEquipoField As String
        
        Private usuarioField As String
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Cliente() As String
            Get
                Return Me.clienteField
            End Get
            Set
                Me.clienteField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property IpHost() As String
            Get
                Return Me.ipHostField
            End Get
            Set
                Me.ipHostField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property NombreEquipo() As String
            Get
                Return Me.nombreEquipoField
            End Get
            Set
                Me.nombreEquipoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Usuario() As String
            Get
                Return Me.usuarioField
            End Get
            Set
                Me.usuarioField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Carries the outcome of an asynchronous Login. It keeps the raw results array and checks for
    ''' an error or cancellation before returning either value.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class LoginCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' The array is stored without inspection. When the call failed it may be absent, which
            ' is safe only because each getter checks first.
            Me.results = results
        End Sub
        
        Public ReadOnly Property LoginResult() As Boolean
            Get
                ' Throws when the call failed or was cancelled, so a result is read only after a
                ' successful call.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
        
        Public ReadOnly Property LoginResultSpecified() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                ' Read LoginResultSpecified before trusting LoginResult: a False flag means the
                ' response carried no value.
                Return CType(Me.results(1),Boolean)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Same shape as LoginCompletedEventArgs, but for MarcarActividad. Index 0 is the result and
    ''' index 1 is its Specified flag.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class MarcarActividadCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property MarcarActividadResult() As Boolean
            Get
                ' Stops a failed or cancelled call from being read as a plain False.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
        
        Public ReadOnly Property MarcarActividadResultSpecified() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(1),Boolean)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Outcome of an asynchronous RegristroVigente, with the same index layout and error check as
    ''' the other two EventArgs types.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class RegristroVigenteCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property RegristroVigenteResult() As Boolean
            Get
                ' A failed or cancelled call throws here instead of yielding an index error or a
                ' stale value.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
        
        Public ReadOnly Property RegristroVigenteResultSpecified() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(1),Boolean)
            End Get
        End Property
    End Class
End Namespace
