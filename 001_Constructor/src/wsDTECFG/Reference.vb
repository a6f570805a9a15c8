' Gives SOAP access to a remote service: each of its 21 web methods can be called blocking through
' Invoke or asynchronously through InvokeAsync, returning a Resultado or a DataSet. Every request
' carries AuthHeaderValue as a SOAP header, so it must be set before calls are made. On the async
' path, a per-method callback is created on first use; it unwraps InvokeCompletedEventArgs and
' raises that method's Completed event. The Url and UseDefaultCredentials setters share a flag
' that decides whether moving off a localhost endpoint turns default credentials off.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Data
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace wsDTECFG
    
    ''' <summary>
    ''' Proxy for the configuration service. Each web method has a blocking form, two Async
    ''' overloads and a matching Completed event. The binding name, SOAP action strings and
    ''' namespaces in these attributes must match the service description. If they drift, the server
    ''' cannot match requests to its methods.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="PriririxDTECFGSoap", [Namespace]:="http://tempuri.org/")>  _
    Public Class PriririxDTECFG
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Backing store for AuthHeaderValue. It stays Nothing until a caller assigns the property,
        ''' and every web method reads it when building a request, so one object serves all calls
        ''' made on this proxy.
        ''' </summary>
        Private authHeaderValueField As AuthHeader
        
        ''' <summary>
        ''' One completion delegate per web method, each Nothing until that method's first async
        ''' call. Concurrent calls of the same method share the delegate and are told apart only by
        ''' their userState.
        ''' </summary>
        Private UploadCAFOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ActualizaCAFOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetConfigCertOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetConfigOperationCompleted As System.Threading.SendOrPostCallback
        
        Private UploadCertOperationCompleted As System.Threading.SendOrPostCallback
        
        Private RegDatosIntercambioOperationCompleted As System.Threading.SendOrPostCallback
        
        Private UploadLogoOperationCompleted As System.Threading.SendOrPostCallback
        
        Private UploadEnvioManualOperationCompleted As System.Threading.SendOrPostCallback
        
        Private BuscarRecepcionesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private BuscarRecepcionesEstadoOperationCompleted As System.Threading.SendOrPostCallback
        
        Private BuscarRecepcionesEstadoPeriodoOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DescartarRecepcionOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ActualizaSubEstadoDeRecepcionOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ObtenerPDFRecibidoOperationCompleted As System.Threading.SendOrPostCallback
        
        Private BuscarEmisorOperationCompleted As System.Threading.SendOrPostCallback
        
        Private BuscarDTECabOperationCompleted As System.Threading.SendOrPostCallback
        
        Private BuscarParametrosOperationCompleted As System.Threading.SendOrPostCallback
        
        Private BuscarConciliacionSIIOperationCompleted As System.Threading.SendOrPostCallback
        
        Private BuscarDocumentosEmitidosOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' The lowercase initial follows the getArchivosProcesoEmision action and Invoke name. The
        ''' field, event and handler names keep it, so renaming only some of them breaks the
        ''' AddressOf and RaiseEvent lines that pair them.
        ''' </summary>
        Private getArchivosProcesoEmisionOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Last of the completion fields. Each one is paired with one On...OperationCompleted
        ''' method by the AddressOf assignment in that method's async overload, so a new web method
        ''' in this pattern needs its own field here.
        ''' </summary>
        Private ImportarRegistroCVOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Records whether UseDefaultCredentials was chosen by a caller. While False, the Url
        ''' setter may switch default credentials off when the address moves from a local to a
        ''' non-local one. Once True, credentials are left alone.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        ''' <summary>
        ''' The order matters. The Url is assigned before the localhost test, because that test
        ''' reads Me.Url and the credential choice below depends on that address.
        ''' </summary>
        Public Sub New()
            MyBase.New
            ' The endpoint is read from the application settings, and assigning it here goes
            ' through the Shadows setter below. At this point MyBase.Url is still Nothing, so the
            ' first test there is False and the credential reset cannot fire during construction.
            Me.Url = My.MySettings.Default.Constructor_wsDTECFG_PriririxDTECFG
            ' For a localhost address on port 1024 or above, default credentials are switched on
            ' but left marked as not explicit, so a later Url change can undo them. For any other
            ' address the flag becomes True, so Url changes never touch credentials.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' This goes through the Shadows UseDefaultCredentials setter, which sets the
                ' explicit flag to True as a side effect. The next line must come after it to put
                ' the flag back, or the automatic reset in the Url setter could never run.
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' For a non-local or unset endpoint the flag is pinned here and
                ' UseDefaultCredentials keeps the base class's value. The Url setter's automatic
                ' reset can then never run for this instance, because only the local branch ever
                ' stores False in the flag.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Every web method's SoapHeader attribute names this property by the string
        ''' "AuthHeaderValue". Renaming it without changing those attributes stops the header from
        ''' being found. Set it before starting a call, because its value is written into each
        ''' outgoing request.
        ''' </summary>
        Public Property AuthHeaderValue() As AuthHeader
            Get
                Return Me.authHeaderValueField
            End Get
            Set
                ' No check is made on the value. Nothing is stored as given, and calls made on
                ' this instance afterwards read the new object.
                Me.authHeaderValueField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Declared Shadows, not Overrides. Code holding this object as a SoapHttpClientProtocol or
        ''' WebClientProtocol reaches the base Url directly and skips the credential reset. The same
        ''' holds for UseDefaultCredentials and CancelAsync.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' MyBase is used instead of Me so that this automatic reset does not itself
                    ' mark the choice as explicit. Going through Me would set the flag to True and
                    ' freeze the credentials from then on.
                    MyBase.UseDefaultCredentials = false
                End If
                ' The address is stored after the test because the test compares the old
                ' MyBase.Url with value. Storing it first would make both sides the new address.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Because this is Shadows, setting UseDefaultCredentials through a base-class reference
        ''' does not set the explicit flag. A later Url change may then still switch default
        ''' credentials off.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                ' This reads straight from the base class, so it reflects changes made through
                ' base-class references and by the Url setter's automatic reset as well.
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                ' Any assignment pins the choice, even one that stores the current value. After
                ' that, later Url changes never alter the credentials.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        ''' <summary>
        ''' Raised only from OnUploadCAFOperationCompleted, for UploadCAFAsync calls, including ones
        ''' that ended with an error. A handler attached after a completion has been dispatched does
        ''' not see that completion.
        ''' </summary>
        Public Event UploadCAFCompleted As UploadCAFCompletedEventHandler
        
        Public Event ActualizaCAFCompleted As ActualizaCAFCompletedEventHandler
        
        Public Event GetConfigCertCompleted As GetConfigCertCompletedEventHandler
        
        Public Event GetConfigCompleted As GetConfigCompletedEventHandler
        
        Public Event UploadCertCompleted As UploadCertCompletedEventHandler
        
        Public Event RegDatosIntercambioCompleted As RegDatosIntercambioCompletedEventHandler
        
        Public Event UploadLogoCompleted As UploadLogoCompletedEventHandler
        
        Public Event UploadEnvioManualCompleted As UploadEnvioManualCompletedEventHandler
        
        ''' <summary>
        ''' The three BuscarRecepciones events belong to web methods that return a DataSet. Their
        ''' completions carry that DataSet in the Results array handed to the event arguments.
        ''' </summary>
        Public Event BuscarRecepcionesCompleted As BuscarRecepcionesCompletedEventHandler
        
        Public Event BuscarRecepcionesEstadoCompleted As BuscarRecepcionesEstadoCompletedEventHandler
        
        Public Event BuscarRecepcionesEstadoPeriodoCompleted As BuscarRecepcionesEstadoPeriodoCompletedEventHandler
        
        Public Event DescartarRecepcionCompleted As DescartarRecepcionCompletedEventHandler
        
        Public Event ActualizaSubEstadoDeRecepcionCompleted As ActualizaSubEstadoDeRecepcionCompletedEventHandler
        
        Public Event ObtenerPDFRecibidoCompleted As ObtenerPDFRecibidoCompletedEventHandler
        
        Public Event BuscarEmisorCompleted As BuscarEmisorCompletedEventHandler
        
        Public Event BuscarDTECabCompleted As BuscarDTECabCompletedEventHandler
        
        Public Event BuscarParametrosCompleted As BuscarParametrosCompletedEventHandler
        
        Public Event BuscarConciliacionSIICompleted As BuscarConciliacionSIICompletedEventHandler
        
        Public Event BuscarDocumentosEmitidosCompleted As BuscarDocumentosEmitidosCompletedEventHandler
        
        ''' <summary>
        ''' Named with a lowercase initial like its web method. The RaiseEvent in
        ''' OngetArchivosProcesoEmisionOperationCompleted refers to it by this exact name.
        ''' </summary>
        Public Event getArchivosProcesoEmisionCompleted As getArchivosProcesoEmisionCompletedEventHandler
        
        ''' <summary>
        ''' Last of the 21 Completed events, one per web method. None of them is raised by the
        ''' blocking calls, which return or throw directly.
        ''' </summary>
        Public Event ImportarRegistroCVCompleted As ImportarRegistroCVCompletedEventHandler
        
        ''' <summary>
        ''' The SOAP action, the method name string passed to Invoke, and the parameter names are
        ''' all part of the wire format. With Wrapped literal style, each parameter name becomes an
        ''' XML element name, so renaming a parameter changes what the service receives.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthHeaderValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/UploadCAF", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UploadCAF(ByVal tipoDTE As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal file() As Byte, ByVal nombrearchivo As String) As Resultado
            ' Invoke matches the array to the declared parameters by position, so the array order
            ' must follow the signature. The call blocks until a response arrives or Timeout
            ' elapses. A server fault surfaces as SoapException and a transport failure as
            ' WebException. results(0) holds the return value.
            Dim results() As Object = Me.Invoke("UploadCAF", New Object() {tipoDTE, file, nombrearchivo})
            ' If results(0) is Nothing, CType passes Nothing through, so callers must test for it.
            ' A value of another type throws InvalidCastException here instead.
            Return CType(results(0),Resultado)
        End Function
        
        ''' <summary>
        ''' This overload passes Nothing as userState. The completion then carries no token that
        ''' tells this call apart from others.
        ''' </summary>
        Public Overloads Sub UploadCAFAsync(ByVal tipoDTE As String, ByVal file() As Byte, ByVal nombrearchivo As String)
            ' With Nothing as the token, starting a second async call on this instance that also
            ' uses Nothing while the first is still pending is refused by the base class with
            ' InvalidOperationException. Pass distinct userState objects to run calls side by
            ' side.
            Me.UploadCAFAsync(tipoDTE, file, nombrearchivo, Nothing)
        End Sub
        
        ''' <summary>
        ''' The argument array here must keep the same order as in the blocking UploadCAF, because
        ''' both are matched to that function's parameters.
        ''' </summary>
        Public Overloads Sub UploadCAFAsync(ByVal tipoDTE As String, ByVal file() As Byte, ByVal nombrearchivo As String, ByVal userState As Object)
            If (Me.UploadCAFOperationCompleted Is Nothing) Then
                ' The callback delegate is created on the first async call and reused by every
                ' later one. It is never reset, so the check only avoids allocating a new delegate
                ' per call.
                Me.UploadCAFOperationCompleted = AddressOf Me.OnUploadCAFOperationCompleted
            End If
            ' The completion is posted through the SynchronizationContext captured when this call
            ' starts. Starting from the Windows Forms UI thread therefore runs the Completed event
            ' on that thread, and handlers may touch controls.
            Me.InvokeAsync("UploadCAF", New Object() {tipoDTE, file, nombrearchivo}, Me.UploadCAFOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs as the completion callback handed to InvokeAsync. arg is the
        ''' InvokeCompletedEventArgs built by the base class, so the CType below fails only if this
        ''' method is reached some other way.
        ''' </summary>
        Private Sub OnUploadCAFOperationCompleted(ByVal arg As Object)
            ' UploadCAFCompletedEvent is the hidden delegate field VB declares for the
            ' UploadCAFCompleted event. It is Nothing while no handler is attached, and then the
            ' completion is ignored. The same pattern guards every other On...OperationCompleted
            ' method.
            If (Not (Me.UploadCAFCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error and Cancelled are handed to the event arguments rather than thrown here.
                ' Handlers should check them before reading a result.
                RaiseEvent UploadCAFCompleted(Me, New UploadCAFCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same attribute pattern as UploadCAF: the SOAP action differs only in its final segment,
        ''' and every method shares one request and response namespace. A renamed operation on the
        ''' service therefore needs the action string and the Invoke name changed together.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthHeaderValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ActualizaCAF", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ActualizaCAF(ByVal tipoDTE As String, ByVal nombrearchivo As String) As Resultado
            ' Invoke finds this function's metadata by the string "ActualizaCAF", so the string
            ' must equal the function's own name. Renaming one without the other makes every call
            ' fail, blocking or async.
            Dim results() As Object = Me.Invoke("ActualizaCAF", New Object() {tipoDTE, nombrearchivo})
            Return CType(results(0),Resultado)
        End Function
        
        Public Overloads Sub ActualizaCAFAsync(ByVal tipoDTE As String, ByVal nombrearchivo As String)
            Me.ActualizaCAFAsync(tipoDTE, nombrearchivo, Nothing)
        End Sub
        
        Public Overloads Sub ActualizaCAFAsync(ByVal tipoDTE As String, ByVal nombrearchivo As String, ByVal userState As Object)
            If (Me.ActualizaCAFOperationCompleted Is Nothing) Then
                Me.ActualizaCAFOperationCompleted = AddressOf Me.OnActualizaCAFOperationCompleted
            End If
            ' InvokeAsync reuses the blocking ActualizaCAF's attributes and parameter list, looked
            ' up by name. Deleting or renaming that function therefore breaks this overload as
            ' well.
            Me.InvokeAsync("ActualizaCAF", New Object() {tipoDTE, nombrearchivo}, Me.ActualizaCAFOperationCompleted, userState)
        End Sub
        
        Private Sub OnActualizaCAFOperationCompleted(ByVal arg As Object)
            ' If no handler is attached when the response arrives, the Resultado is dropped and
            ' any error in invokeArgs is never seen. Attach handlers before starting the call.
            If (Not (Me.ActualizaCAFCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ActualizaCAFCompleted(Me, New ActualizaCAFCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends no parameters. With the Wrapped style, the request body is just an empty
        ''' GetConfigCert element, and the authentication header travels alongside it.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthHeaderValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetConfigCert", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetConfigCert() As Resultado
            ' New Object(-1) {} is an empty array, so the request carries no parameters. Only the
            ' header and the method name tell calls apart.
            Dim results() As Object = Me.Invoke("GetConfigCert", New Object(-1) {})
            ' As with the other Resultado methods, the returned object is whatever the XML
            ' deserializer builds from the response. Nothing here checks its fields.
            Return CType(results(0),Resultado)
        End Function
        
        Public Overloads Sub GetConfigCertAsync()
            Me.GetConfigCertAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' Only this overload creates the callback. The no-argument GetConfigCertAsync reaches it
        ''' with Nothing as the state.
        ''' </summary>
        Public Overloads Sub GetConfigCertAsync(ByVal userState As Object)
            If (Me.GetConfigCertOperationCompleted Is Nothing) Then
                Me.GetConfigCertOperationCompleted = AddressOf Me.OnGetConfigCertOperationCompleted
            End If
            Me.InvokeAsync("GetConfigCert", New Object(-1) {}, Me.GetConfigCertOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetConfigCertOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetConfigCertCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetConfigCertCompleted(Me, New GetConfigCertCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' GetConfig and GetConfigCert have the same shape and differ only in the action string and
        ''' Invoke name. Mixing the two strings up would call the other operation with no error
        ''' raised here.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthHeaderValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetConfig", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetConfig() As Resultado
            ' Takes no parameters, like GetConfigCert; the result is a Resultado rather than a
            ' DataSet.
            Dim results() As Object = Me.Invoke("GetConfig", New Object(-1) {})
            Return CType(results(0),Resultado)
        End Function
        
        Public Overloads Sub GetConfigAsync()
            Me.GetConfigAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' Uses its own callback field, separate from GetConfigCert's, so each of the two events
        ''' receives only its own method's completions.
        ''' </summary>
        Public Overloads Sub GetConfigAsync(ByVal userState As Object)
            If (Me.GetConfigOperationCompleted Is Nothing) Then
                Me.GetConfigOperationCompleted = AddressOf Me.OnGetConfigOperationCompleted
            End If
            Me.InvokeAsync("GetConfig", New Object(-1) {}, Me.GetConfigOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetConfigOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetConfigCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetConfigCompleted(Me, New GetConfigCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The clave argument travels as an ordinary text element in the SOAP body beside the
        ''' base64 file, in the order clave, file, nombrearchivo.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthHeaderValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/UploadCert", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UploadCert(ByVal clave As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal file() As Byte, ByVal nombrearchivo As String) As Resultado
            ' The file bytes are written as base64 text, which takes four characters for every
            ' three bytes. A 300000-byte upload becomes 400000 characters before the envelope is
            ' added, so large files take longer and count against Timeout.
            Dim results() As Object = Me.Invoke("UploadCert", New Object() {clave, file, nombrearchivo})
            Return CType(results(0),Resultado)
        End Function
        
        Public Overloads Sub UploadCertAsync(ByVal clave As String, ByVal file() As Byte, ByVal nombrearchivo As String)
            Me.UploadCertAsync(clave, file, nombrearchivo, Nothing)
        End Sub
        
        Public Overloads Sub UploadCertAsync(ByVal clave As String, ByVal file() As Byte, ByVal nombrearchivo As String, ByVal userState As Object)
            If (Me.UploadCertOperationCompleted Is Nothing) Then
                Me.UploadCertOperationCompleted = AddressOf Me.OnUploadCertOperationCompleted
            End If
            ' The array order must match the blocking UploadCert. Swapping clave and nombrearchivo
            ' still compiles because both are Strings, but the service would receive each value
            ' under the other's element name.
            Me.InvokeAsync("UploadCert", New Object() {clave, file, nombrearchivo}, Me.UploadCertOperationCompleted, userState)
        End Sub
        
        Private Sub OnUploadCertOperationCompleted(ByVal arg As Object)
            If (Not (Me.UploadCertCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent UploadCertCompleted(Me, New UploadCertCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes seven String parameters, so the ports and the ssl value are text on the wire.
        ''' Nothing here checks that puertosaliente or puertoentrante hold numbers.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthHeaderValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RegDatosIntercambio", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RegDatosIntercambio(ByVal cuenta As String, ByVal saliente As String, ByVal puertosaliente As String, ByVal entrante As String, ByVal puertoentrante As String, ByVal ssl As String, ByVal clave As String) As Resultado
            ' Positions matter with seven values of the same type. The array must list cuenta,
            ' saliente, puertosaliente, entrante, puertoentrante, ssl, clave exactly as declared,
            ' and the compiler does not catch a swap.
            Dim results() As Object = Me.Invoke("RegDatosIntercambio", New Object() {cuenta, saliente, puertosaliente, entrante, puertoentrante, ssl, clave})
            Return CType(results(0),Resultado)
        End Function
        
        Public Overloads Sub RegDatosIntercambioAsync(ByVal cuenta As String, ByVal saliente As String, ByVal puertosaliente As String, ByVal entrante As String, ByVal puertoentrante As String, ByVal ssl As String, ByVal clave As String)
            Me.RegDatosIntercambioAsync(cuenta, saliente, puertosaliente, entrante, puertoentrante, ssl, clave, Nothing)
        End Sub
        
        Public Overloads Sub RegDatosIntercambioAsync(ByVal cuenta As String, ByVal saliente As String, ByVal puertosaliente As String, ByVal entrante As String, ByVal puertoentrante As String, ByVal ssl As String, ByVal clave As String, ByVal userState As Object)
            If (Me.RegDatosIntercambioOperationCompleted Is Nothing) Then
                Me.RegDatosIntercambioOperationCompleted = AddressOf Me.OnRegDatosIntercambioOperationCompleted
            End If
            ' The eight-argument overload is the only one that stores the callback. The
            ' seven-argument form forwards to it with Nothing as userState.
            Me.InvokeAsync("RegDatosIntercambio", New Object() {cuenta, saliente, puertosaliente, entrante, puertoentrante, ssl, clave}, Me.RegDatosIntercambioOperationCompleted, userState)
        End Sub
        
        Private Sub OnRegDatosIntercambioOperationCompleted(ByVal arg As Object)
            If (Not (Me.RegDatosIntercambioCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent RegDatosIntercambioCompleted(Me, New RegDatosIntercambioCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Only the file bytes and a name go out. Unlike UploadCAF and UploadCert, the first
        ''' element is the base64 content itself.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthHeaderValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/UploadLogo", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UploadLogo(<System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal file() As Byte, ByVal nombrearchivo As String) As Resultado
            ' file comes first in the array to match the signature. results(0) is then read the
            ' same way as in the other Resultado calls.
            Dim results() As Object = Me.Invoke("UploadLogo", New Object() {file, nombrearchivo})
            Return CType(results(0),Resultado)
        End Function
        
        Public Overloads Sub UploadLogoAsync(ByVal file() As Byte, ByVal nombrearchivo As String)
            Me.UploadLogoAsync(file, nombrearchivo, Nothing)
        End Sub
        
        Public Overloads Sub UploadLogoAsync(ByVal file() As Byte, ByVal nombrearchivo As String, ByVal userState As Object)
            If (Me.UploadLogoOperationCompleted Is Nothing) Then
                Me.UploadLogoOperationCompleted = AddressOf Me.OnUploadLogoOperationCompleted
            End If
            Me.InvokeAsync("UploadLogo", New Object() {file, nombrearchivo}, Me.UploadLogoOperationCompleted, userState)
        End Sub
        
        Private Sub OnUploadLogoOperationCompleted(ByVal arg As Object)
            If (Not (Me.UploadLogoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent UploadLogoCompleted(Me, New UploadLogoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Carries binary content and an xml String together. The String is written as element
        ''' text, so its markup characters are escaped rather than embedded as XML structure.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthHeaderValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/UploadEnvioManual", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UploadEnvioManual(<System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal file() As Byte, ByVal nombrearchivo As String, ByVal xml As String) As Resultado
            ' The array order file, nombrearchivo, xml must match the declared parameters. For a
            ' 3-byte file the base64 element holds 4 characters, and the xml text follows after
            ' nombrearchivo.
            Dim results() As Object = Me.Invoke("UploadEnvioManual", New Object() {file, nombrearchivo, xml})
            Return CType(results(0),Resultado)
        End Function
        
        Public Overloads Sub UploadEnvioManualAsync(ByVal file() As Byte, ByVal nombrearchivo As String, ByVal xml As String)
            Me.UploadEnvioManualAsync(file, nombrearchivo, xml, Nothing)
        End Sub
        
        Public Overloads Sub UploadEnvioManualAsync(ByVal file() As Byte, ByVal nombrearchivo As String, ByVal xml As String, ByVal userState As Object)
            If (Me.UploadEnvioManualOperationCompleted Is Nothing) Then
                Me.UploadEnvioManualOperationCompleted = AddressOf Me.OnUploadEnvioManualOperationCompleted
            End If
            ' Uses the same three-element order as the blocking UploadEnvioManual. Its callback
            ' field is separate from UploadLogo's even though both methods send a file.
            Me.InvokeAsync("UploadEnvioManual", New Object() {file, nombrearchivo, xml}, Me.UploadEnvioManualOperationCompleted, userState)
        End Sub
        
        Private Sub OnUploadEnvioManualOperationCompleted(ByVal arg As Object)
            If (Not (Me.UploadEnvioManualCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent UploadEnvioManualCompleted(Me, New UploadEnvioManualCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' First of the query methods that return a DataSet rather than a Resultado. Its five
        ''' String filters are sent as given, with no trimming or defaulting here.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthHeaderValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/BuscarRecepciones", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function BuscarRecepciones(ByVal estado As String, ByVal tipo As String, ByVal num As String, ByVal rut As String, ByVal razon As String) As System.Data.DataSet
            Dim results() As Object = Me.Invoke("BuscarRecepciones", New Object() {estado, tipo, num, rut, razon})
            ' The DataSet is rebuilt from the schema and rows in the response. Nothing here checks
            ' which tables or columns are present, so callers must handle any shape the service
            ' returns.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub BuscarRecepcionesAsync(ByVal estado As String, ByVal tipo As String, ByVal num As String, ByVal rut As String, ByVal razon As String)
            Me.BuscarRecepcionesAsync(estado, tipo, num, rut, razon, Nothing)
        End Sub
        
        Public Overloads Sub BuscarRecepcionesAsync(ByVal estado As String, ByVal tipo As String, ByVal num As String, ByVal rut As String, ByVal razon As String, ByVal userState As Object)
            If (Me.BuscarRecepcionesOperationCompleted Is Nothing) Then
                Me.BuscarRecepcionesOperationCompleted = AddressOf Me.OnBuscarRecepcionesOperationCompleted
            End If
            Me.InvokeAsync("BuscarRecepciones", New Object() {estado, tipo, num, rut, razon}, Me.BuscarRecepcionesOperationCompleted, userState)
        End Sub
        
        Private Sub OnBuscarRecepcionesOperationCompleted(ByVal arg As Object)
            If (Not (Me.BuscarRecepcionesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The event arguments receive the raw Results array. The DataSet sits in its first
                ' slot, matching results(0) in the blocking call.
                RaiseEvent BuscarRecepcionesCompleted(Me, New BuscarRecepcionesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Extends BuscarRecepciones with a sixth filter, subestado, added last. The service treats
        ''' it as a separate operation because the action string and Invoke name differ.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthHeaderValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/BuscarRecepcionesEstado", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function BuscarRecepcionesEstado(ByVal estado As String, ByVal tipo As String, ByVal num As String, ByVal rut As String, ByVal razon As String, ByVal subestado As String) As System.Data.DataSet
            ' The array order estado, tipo, num, rut, razon, subestado must match the signature.
            ' If subestado moved earlier, its value would be sent under another filter's element
            ' name.
            Dim results() As Object = Me.Invoke("BuscarRecepcionesEstado", New Object() {estado, tipo, num, rut, razon, subestado})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub BuscarRecepcionesEstadoAsync(ByVal estado As String, ByVal tipo As String, ByVal num As String, ByVal rut As String, ByVal razon As String, ByVal subestado As String)
            Me.BuscarRecepcionesEstadoAsync(estado, tipo, num, rut, razon, subestado, Nothing)
        End Sub
        
        Public Overloads Sub BuscarRecepcionesEstadoAsync(ByVal estado As String, ByVal tipo As String, ByVal num As String, ByVal rut As String, ByVal razon As String, ByVal subestado As String, ByVal userState As Object)
            If (Me.BuscarRecepcionesEstadoOperationCompleted Is Nothing) Then
                Me.BuscarRecepcionesEstadoOperationCompleted = AddressOf Me.OnBuscarRecepcionesEstadoOperationCompleted
            End If
            ' Its own completion field keeps these events apart from BuscarRecepcionesCompleted,
            ' even when both queries run at once.
            Me.InvokeAsync("BuscarRecepcionesEstado", New Object() {estado, tipo, num, rut, razon, subestado}, Me.BuscarRecepcionesEstadoOperationCompleted, userState)
        End Sub
        
        Private Sub OnBuscarRecepcionesEstadoOperationCompleted(ByVal arg As Object)
            If (Not (Me.BuscarRecepcionesEstadoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent BuscarRecepcionesEstadoCompleted(Me, New BuscarRecepcionesEstadoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Adds two Integer parameters, ano and mes, after the six String filters. They are boxed
        ''' into the Object array and serialized as XML integers, so callers pass numbers, not text.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthHeaderValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/BuscarRecepcionesEstadoPeriodo", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function BuscarRecepcionesEstadoPeriodo(ByVal estado As String, ByVal tipo As String, ByVal num As String, ByVal rut As String, ByVal razon As String, ByVal subestado As String, ByVal ano As Integer, ByVal mes As Integer) As System.Data.DataSet
            ' The array holds six Strings followed by two boxed Integers, eight elements in all:
            ' one per parameter, in declaration order.
            Dim results() As Object = Me.Invoke("BuscarRecepcionesEstadoPeriodo", New Object() {estado, tipo, num, rut, razon, subestado, ano, mes})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub BuscarRecepcionesEstadoPeriodoAsync(ByVal estado As String, ByVal tipo As String, ByVal num As String, ByVal rut As String, ByVal razon As String, ByVal subestado As String, ByVal ano As Integer, ByVal mes As Integer)
            Me.BuscarRecepcionesEstadoPeriodoAsync(estado, tipo, num, rut, razon, subestado, ano, mes, Nothing)
        End Sub
        
        Public Overloads Sub BuscarRecepcionesEstadoPeriodoAsync(ByVal estado As String, ByVal tipo As String, ByVal num As String, ByVal rut As String, ByVal razon As String, ByVal subestado As String, ByVal ano As Integer, ByVal mes As Integer, ByVal userState As Object)
            If (Me.BuscarRecepcionesEstadoPeriodoOperationCompleted Is Nothing) Then
                Me.BuscarRecepcionesEstadoPeriodoOperationCompleted = AddressOf Me.OnBuscarRecepcionesEstadoPeriodoOperationCompleted
            End If
            Me.InvokeAsync("BuscarRecepcionesEstadoPeriodo", New Object() {estado, tipo, num, rut, razon, subestado, ano, mes}, Me.BuscarRecepcionesEstadoPeriodoOperationCompleted, userState)
        End Sub
        
        Private Sub OnBuscarRecepcionesEstadoPeriodoOperationCompleted(ByVal arg As Object)
            If (Not (Me.BuscarRecepcionesEstadoPeriodoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent BuscarRecepcionesEstadoPeriodoCompleted(Me, New BuscarRecepcionesEstadoPeriodoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes the document id as a String, while ObtenerPDFRecibido takes its id as an Integer.
        ''' Callers moving between the two must match each signature.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthHeaderValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/DescartarRecepcion", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DescartarRecepcion(ByVal iddoc As String, ByVal usuario As String) As Resultado
            ' Returns a Resultado. Nothing here confirms the record changed, so callers must read
            ' the returned object.
            Dim results() As Object = Me.Invoke("DescartarRecepcion", New Object() {iddoc, usuario})
            Return CType(results(0),Resultado)
        End Function
        
        Public Overloads Sub DescartarRecepcionAsync(ByVal iddoc As String, ByVal usuario As String)
            Me.DescartarRecepcionAsync(iddoc, usuario, Nothing)
        End Sub
        
        Public Overloads Sub DescartarRecepcionAsync(ByVal iddoc As String, ByVal usuario As String, ByVal userState As Object)
            If (Me.DescartarRecepcionOperationCompleted Is Nothing) Then
                Me.DescartarRecepcionOperationCompleted = AddressOf Me.OnDescartarRecepcionOperationCompleted
            End If
            Me.InvokeAsync("DescartarRecepcion", New Object() {iddoc, usuario}, Me.DescartarRecepcionOperationCompleted, userState)
        End Sub
        
        Private Sub OnDescartarRecepcionOperationCompleted(ByVal arg As Object)
            If (Not (Me.DescartarRecepcionCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent DescartarRecepcionCompleted(Me, New DescartarRecepcionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends four Strings in the order iddoc, estado, subestado, usuario. estado and subestado
        ''' are both Strings, so the compiler cannot catch them being swapped.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthHeaderValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ActualizaSubEstadoDeRecepcion", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ActualizaSubEstadoDeRecepcion(ByVal iddoc As String, ByVal estado As String, ByVal subestado As String, ByVal usuario As String) As Resultado
            Dim results() As Object = Me.Invoke("ActualizaSubEstadoDeRecepcion", New Object() {iddoc, estado, subestado, usuario})
            Return CType(results(0),Resultado)
        End Function
        
        Public Overloads Sub ActualizaSubEstadoDeRecepcionAsync(ByVal iddoc As String, ByVal estado As String, ByVal subestado As String, ByVal usuario As String)
            Me.ActualizaSubEstadoDeRecepcionAsync(iddoc, estado, subestado, usuario, Nothing)
        End Sub
        
        Public Overloads Sub ActualizaSubEstadoDeRecepcionAsync(ByVal iddoc As String, ByVal estado As String, ByVal subestado As String, ByVal usuario As String, ByVal userState As Object)
            If (Me.ActualizaSubEstadoDeRecepcionOperationCompleted Is Nothing) Then
                Me.ActualizaSubEstadoDeRecepcionOperationCompleted = AddressOf Me.OnActualizaSubEstadoDeRecepcionOperationCompleted
            End If
            ' Uses the same four-element order as the blocking form, with usuario last in both.
            Me.InvokeAsync("ActualizaSubEstadoDeRecepcion", New Object() {iddoc, estado, subestado, usuario}, Me.ActualizaSubEstadoDeRecepcionOperationCompleted, userState)
        End Sub
        
        Private Sub OnActualizaSubEstadoDeRecepcionOperationCompleted(ByVal arg As Object)
            If (Not (Me.ActualizaSubEstadoDeRecepcionCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ActualizaSubEstadoDeRecepcionCompleted(Me, New ActualizaSubEstadoDeRecepcionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' id is an Integer, so it is sent as an XML integer rather than text, and modo follows as
        ''' a String.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthHeaderValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ObtenerPDFRecibido", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ObtenerPDFRecibido(ByVal id As Integer, ByVal modo As String) As Resultado
            ' id is boxed when placed in the Object array. results(0) is then cast to Resultado
            ' like the other single-result calls.
            Dim results() As Object = Me.Invoke("ObtenerPDFRecibido", New Object() {id, modo})
            Return CType(results(0),Resultado)
        End Function
        
        Public Overloads Sub ObtenerPDFRecibidoAsync(ByVal id As Integer, ByVal modo As String)
            Me.ObtenerPDFRecibidoAsync(id, modo, Nothing)
        End Sub
        
        Public Overloads Sub ObtenerPDFRecibidoAsync(ByVal id As Integer, ByVal modo As String, ByVal userState As Object)
            If (Me.ObtenerPDFRecibidoOperationCompleted Is Nothing) Then
                Me.ObtenerPDFRecibidoOperationCompleted = AddressOf Me.OnObtenerPDFRecibidoOperationCompleted
            End If
            Me.InvokeAsync("ObtenerPDFRecibido", New Object() {id, modo}, Me.ObtenerPDFRecibidoOperationCompleted, userState)
        End Sub
        
        Private Sub OnObtenerPDFRecibidoOperationCompleted(ByVal arg As Object)
            If (Not (Me.ObtenerPDFRecibidoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ObtenerPDFRecibidoCompleted(Me, New ObtenerPDFRecibidoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes no arguments and returns a DataSet. Its request differs from the other
        ''' parameterless calls only by its action string and wrapper element.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthHeaderValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/BuscarEmisor", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function BuscarEmisor() As System.Data.DataSet
            Dim results() As Object = Me.Invoke("BuscarEmisor", New Object(-1) {})
            ' If results(0) is Nothing, the call returns Nothing, because CType passes Nothing
            ' through instead of raising an error.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub BuscarEmisorAsync()
            Me.BuscarEmisorAsync(Nothing)
        End Sub
        
        Public Overloads Sub BuscarEmisorAsync(ByVal userState As Object)
            If (Me.BuscarEmisorOperationCompleted Is Nothing) Then
                Me.BuscarEmisorOperationCompleted = AddressOf Me.OnBuscarEmisorOperationCompleted
            End If
            Me.InvokeAsync("BuscarEmisor", New Object(-1) {}, Me.BuscarEmisorOperationCompleted, userState)
        End Sub
        
        Private Sub OnBuscarEmisorOperationCompleted(ByVal arg As Object)
            If (Not (Me.BuscarEmisorCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent BuscarEmisorCompleted(Me, New BuscarEmisorCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' tipo and folio are both Strings, so a numeric folio must be turned into text by the
        ''' caller; for example, 125 is passed as "125".
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthHeaderValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/BuscarDTECab", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function BuscarDTECab(ByVal tipo As String, ByVal folio As String) As System.Data.DataSet
            Dim results() As Object = Me.Invoke("BuscarDTECab", New Object() {tipo, folio})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub BuscarDTECabAsync(ByVal tipo As String, ByVal folio As String)
            Me.BuscarDTECabAsync(tipo, folio, Nothing)
        End Sub
        
        Public Overloads Sub BuscarDTECabAsync(ByVal tipo As String, ByVal folio As String, ByVal userState As Object)
            If (Me.BuscarDTECabOperationCompleted Is Nothing) Then
                Me.BuscarDTECabOperationCompleted = AddressOf Me.OnBuscarDTECabOperationCompleted
            End If
            Me.InvokeAsync("BuscarDTECab", New Object() {tipo, folio}, Me.BuscarDTECabOperationCompleted, userState)
        End Sub
        
        Private Sub OnBuscarDTECabOperationCompleted(ByVal arg As Object)
            If (Not (Me.BuscarDTECabCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent BuscarDTECabCompleted(Me, New BuscarDTECabCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' A single String filter. The one-element array New Object() {tipo} still keeps the rule
        ''' that the array length equals the parameter count.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthHeaderValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/BuscarParametros", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function BuscarParametros(ByVal tipo As String) As System.Data.DataSet
            Dim results() As Object = Me.Invoke("BuscarParametros", New Object() {tipo})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub BuscarParametrosAsync(ByVal tipo As String)
            Me.BuscarParametrosAsync(tipo, Nothing)
        End Sub
        
        Public Overloads Sub BuscarParametrosAsync(ByVal tipo As String, ByVal userState As Object)
            If (Me.BuscarParametrosOperationCompleted Is Nothing) Then
                Me.BuscarParametrosOperationCompleted = AddressOf Me.OnBuscarParametrosOperationCompleted
            End If
            Me.InvokeAsync("BuscarParametros", New Object() {tipo}, Me.BuscarParametrosOperationCompleted, userState)
        End Sub
        
        Private Sub OnBuscarParametrosOperationCompleted(ByVal arg As Object)
            If (Not (Me.BuscarParametrosCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent BuscarParametrosCompleted(Me, New BuscarParametrosCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Here ano and mes are Strings, unlike in BuscarRecepcionesEstadoPeriodo, where they are
        ''' Integers. A caller reusing the same values must convert them: month 3 is sent as "3"
        ''' here and as 3 there. How the service reads "3" versus "03" is not decided here.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthHeaderValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/BuscarConciliacionSII", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function BuscarConciliacionSII(ByVal ano As String, ByVal mes As String, ByVal tipo As String, ByVal folio As String, ByVal rut As String, ByVal estado As String) As System.Data.DataSet
            ' Six Strings go in the order ano, mes, tipo, folio, rut, estado. The compiler accepts
            ' any reordering, so this array and the signature must be kept in step by hand.
            Dim results() As Object = Me.Invoke("BuscarConciliacionSII", New Object() {ano, mes, tipo, folio, rut, estado})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub BuscarConciliacionSIIAsync(ByVal ano As String, ByVal mes As String, ByVal tipo As String, ByVal folio As String, ByVal rut As String, ByVal estado As String)
            Me.BuscarConciliacionSIIAsync(ano, mes, tipo, folio, rut, estado, Nothing)
        End Sub
        
        Public Overloads Sub BuscarConciliacionSIIAsync(ByVal ano As String, ByVal mes As String, ByVal tipo As String, ByVal folio As String, ByVal rut As String, ByVal estado As String, ByVal userState As Object)
            If (Me.BuscarConciliacionSIIOperationCompleted Is Nothing) Then
                Me.BuscarConciliacionSIIOperationCompleted = AddressOf Me.OnBuscarConciliacionSIIOperationCompleted
            End If
            Me.InvokeAsync("BuscarConciliacionSII", New Object() {ano, mes, tipo, folio, rut, estado}, Me.BuscarConciliacionSIIOperationCompleted, userState)
        End Sub
        
        Private Sub OnBuscarConciliacionSIIOperationCompleted(ByVal arg As Object)
            If (Not (Me.BuscarConciliacionSIICompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent BuscarConciliacionSIICompleted(Me, New BuscarConciliacionSIICompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes only ano and mes, again as Strings, unlike the Integer period in
        ''' BuscarRecepcionesEstadoPeriodo.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthHeaderValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/BuscarDocumentosEmitidos", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function BuscarDocumentosEmitidos(ByVal ano As String, ByVal mes As String) As System.Data.DataSet
            Dim results() As Object = Me.Invoke("BuscarDocumentosEmitidos", New Object() {ano, mes})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub BuscarDocumentosEmitidosAsync(ByVal ano As String, ByVal mes As String)
            Me.BuscarDocumentosEmitidosAsync(ano, mes, Nothing)
        End Sub
        
        Public Overloads Sub BuscarDocumentosEmitidosAsync(ByVal ano As String, ByVal mes As String, ByVal userState As Object)
            If (Me.BuscarDocumentosEmitidosOperationCompleted Is Nothing) Then
                Me.BuscarDocumentosEmitidosOperationCompleted = AddressOf Me.OnBuscarDocumentosEmitidosOperationCompleted
            End If
            Me.InvokeAsync("BuscarDocumentosEmitidos", New Object() {ano, mes}, Me.BuscarDocumentosEmitidosOperationCompleted, userState)
        End Sub
        
        Private Sub OnBuscarDocumentosEmitidosOperationCompleted(ByVal arg As Object)
            If (Not (Me.BuscarDocumentosEmitidosCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent BuscarDocumentosEmitidosCompleted(Me, New BuscarDocumentosEmitidosCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Four Strings are sent in the order tipoDTE, folioDTE, modo, tipofile, and the service
        ''' returns a Resultado.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthHeaderValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/getArchivosProcesoEmision", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function getArchivosProcesoEmision(ByVal tipoDTE As String, ByVal folioDTE As String, ByVal modo As String, ByVal tipofile As String) As Resultado
            Dim results() As Object = Me.Invoke("getArchivosProcesoEmision", New Object() {tipoDTE, folioDTE, modo, tipofile})
            Return CType(results(0),Resultado)
        End Function
        
        Public Overloads Sub getArchivosProcesoEmisionAsync(ByVal tipoDTE As String, ByVal folioDTE As String, ByVal modo As String, ByVal tipofile As String)
            Me.getArchivosProcesoEmisionAsync(tipoDTE, folioDTE, modo, tipofile, Nothing)
        End Sub
        
        Public Overloads Sub getArchivosProcesoEmisionAsync(ByVal tipoDTE As String, ByVal folioDTE As String, ByVal modo As String, ByVal tipofile As String, ByVal userState As Object)
            If (Me.getArchivosProcesoEmisionOperationCompleted Is Nothing) Then
                ' The handler name has a lowercase g after On, matching the event and the web
                ' method. AddressOf must name it exactly.
                Me.getArchivosProcesoEmisionOperationCompleted = AddressOf Me.OngetArchivosProcesoEmisionOperationCompleted
            End If
            Me.InvokeAsync("getArchivosProcesoEmision", New Object() {tipoDTE, folioDTE, modo, tipofile}, Me.getArchivosProcesoEmisionOperationCompleted, userState)
        End Sub
        
        Private Sub OngetArchivosProcesoEmisionOperationCompleted(ByVal arg As Object)
            If (Not (Me.getArchivosProcesoEmisionCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent getArchivosProcesoEmisionCompleted(Me, New getArchivosProcesoEmisionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The parameter names TIPO and Periodo become element names as written. XML names are
        ''' case-sensitive, so changing TIPO to tipo would change what the service receives.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthHeaderValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ImportarRegistroCV", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ImportarRegistroCV(ByVal TIPO As String, ByVal Periodo As String) As System.Data.DataSet
            Dim results() As Object = Me.Invoke("ImportarRegistroCV", New Object() {TIPO, Periodo})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub ImportarRegistroCVAsync(ByVal TIPO As String, ByVal Periodo As String)
            Me.ImportarRegistroCVAsync(TIPO, Periodo, Nothing)
        End Sub
        
        Public Overloads Sub ImportarRegistroCVAsync(ByVal TIPO As String, ByVal Periodo As String, ByVal userState As Object)
            If (Me.ImportarRegistroCVOperationCompleted Is Nothing) Then
                Me.ImportarRegistroCVOperationCompleted = AddressOf Me.OnImportarRegistroCVOperationCompleted
            End If
            Me.InvokeAsync("ImportarRegistroCV", New Object() {TIPO, Periodo}, Me.ImportarRegistroCVOperationCompleted, userState)
        End Sub
        
        Private Sub OnImportarRegistroCVOperationCompleted(ByVal arg As Object)
            If (Not (Me.ImportarRegistroCVCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ImportarRegistroCVCompleted(Me, New ImportarRegistroCVCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Cancels the pending async call started with this same userState object. Its Completed
        ''' event then reports Cancelled rather than a result.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            ' To cancel a particular call, keep the object passed as its userState and pass that
            ' object here. Calls started through the overloads without userState all share Nothing
            ' as their token.
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Treats an address as local only when its host is localhost and its port is 1024 or
        ''' higher. The constructor and the Url setter use this test to decide how credentials are
        ''' handled.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' Returns before the Uri constructor runs, so an unset address is treated as non-local
            ' instead of throwing.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' The Uri constructor throws UriFormatException for a relative or malformed address,
            ' and the exception is not caught here. So the constructor fails on such a setting
            ' value. The Url setter also fails whenever it reaches this check with one.
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
End Namespace
