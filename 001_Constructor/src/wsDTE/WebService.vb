Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace wsDTE
    
    ''' <summary>
    ''' Client proxy class. The binding attribute names the SOAP binding whose operations it calls,
    ''' DebuggerStepThrough makes the debugger step over its members instead of into them, and
    ''' DesignerCategory code makes design tools open it as code. SoapHttpClientProtocol supplies
    ''' Invoke, InvokeAsync, CancelAsync, Url, Timeout and credentials; this class only adds typed
    ''' methods, events and the credential bookkeeping on top. Background calls on one instance are
    ''' tracked by their userState, so overlapping calls need distinct state objects.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="WebServiceSoap", [Namespace]:="http://tempuri.org/")>  _
    Public Class WebService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Backing store for AuthHeaderValue. Each operation's SoapHeader attribute names that
        ''' property, so the object held here is added as a header to requests of every operation on
        ''' this instance. It is Nothing until a caller assigns one.
        ''' </summary>
        Private authHeaderValueField As AuthHeader
        
        ''' <summary>
        ''' Completion callbacks, one per operation, from here down to the last operation field.
        ''' Each stays Nothing until its operation's async method first runs, then holds a delegate
        ''' to the matching private handler and is reused for later calls, so no new delegate is
        ''' made per request.
        ''' </summary>
        Private estadoEnvioOperationCompleted As System.Threading.SendOrPostCallback
        
        Private estadoDTEOperationCompleted As System.Threading.SendOrPostCallback
        
        Private enviaDTEOperationCompleted As System.Threading.SendOrPostCallback
        
        Private generaDTEOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ValidarDTEOperationCompleted As System.Threading.SendOrPostCallback
        
        Private getDocumentoXMLOperationCompleted As System.Threading.SendOrPostCallback
        
        Private getLibroXMLOperationCompleted As System.Threading.SendOrPostCallback
        
        Private vistoBuenoDTEOperationCompleted As System.Threading.SendOrPostCallback
        
        Private enviaDTEsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private generaLibroVentaTotalOperationCompleted As System.Threading.SendOrPostCallback
        
        Private generaLibroCompraTotalOperationCompleted As System.Threading.SendOrPostCallback
        
        Private generaLibroVentaManualTotalOperationCompleted As System.Threading.SendOrPostCallback
        
        Private generaLibroGuiaTotalOperationCompleted As System.Threading.SendOrPostCallback
        
        Private enviaLibroOperationCompleted As System.Threading.SendOrPostCallback
        
        Private generaRespuestaIntercambioOperationCompleted As System.Threading.SendOrPostCallback
        
        Private generaRespuestaAprobComercialOperationCompleted As System.Threading.SendOrPostCallback
        
        Private generaRepcionMercaderiasOperationCompleted As System.Threading.SendOrPostCallback
        
        Private EnviaRecepcionMercaderiasOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GeneraPDFOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GeneraPDFV2OperationCompleted As System.Threading.SendOrPostCallback
        
        Private RecuperarRecepcionesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private RecuperarHistorialDTEOperationCompleted As System.Threading.SendOrPostCallback
        
        Private RecuperarXMLRecepcionOperationCompleted As System.Threading.SendOrPostCallback
        
        Private RecuperarXMLAcuseMercaderiaOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GeneraPDFGenericoOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GENERAARCHIVOCESIONOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GENERAARCHIVOCESIONV2OperationCompleted As System.Threading.SendOrPostCallback
        
        Private GENERAARCHIVORECESIONV2OperationCompleted As System.Threading.SendOrPostCallback
        
        Private GENERAARCHIVOCESIONXMLENVIOOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GENERAARCHIVOCESIONXMLENVIOV2OperationCompleted As System.Threading.SendOrPostCallback
        
        Private GENERAARCHIVOXMLENVIOOperationCompleted As System.Threading.SendOrPostCallback
        
        Private OBTENERHISTORIALDTESIIOperationCompleted As System.Threading.SendOrPostCallback
        
        Private REGISTROACEPTACIONRECLAMODTEOperationCompleted As System.Threading.SendOrPostCallback
        
        Private OBTENERFECHARECEPCIONENSIIOperationCompleted As System.Threading.SendOrPostCallback
        
        Private OBTENERSITUACIONTRIBUTARIATERCEROSOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Records whether default credentials were chosen by a caller (True) or were only switched
        ''' on by the constructor because the endpoint is local (False). The Url setter reads it to
        ''' decide whether it may turn default credentials off again. As a Boolean field it is False
        ''' until the constructor assigns it.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        ''' <summary>
        ''' Builds the client with the endpoint stored in the application settings and picks the
        ''' credential mode from that endpoint. The base constructor runs first, as Visual Basic
        ''' requires, so the inherited Url and credential state exist before they are assigned.
        ''' </summary>
        Public Sub New()
            MyBase.New
            ' Assigning through Me.Url runs the shadowed setter below while the flag is still
            ' False. The only change that setter can make to credentials is setting them False,
            ' which is already the base default, so in practice this line only stores the
            ' configured URL. A configured value that is not an absolute URI makes a later parse
            ' throw, and construction fails.
            Me.Url = My.MySettings.Default.Constructor_wsDTE1_WebService
            ' Local here means host localhost on a port of 1024 or higher, as tested by
            ' IsLocalFileSystemWebService. Only in that case does the proxy send the process's
            ' default credentials without being asked.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' Goes through the shadowed UseDefaultCredentials setter, which also raises the
                ' flag as if a caller had chosen the value.
                Me.UseDefaultCredentials = true
                ' Must follow the previous line: it clears the flag the setter just raised,
                ' marking the credentials as automatic. If this line were dropped or moved above,
                ' the flag would stay True and the Url setter would never turn default credentials
                ' off when the endpoint later moves to a remote host.
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' Remote endpoint: default credentials stay at the base default. Setting the flag
                ' True stops the Url setter from ever altering them for this instance, even if Url
                ' later moves to a local endpoint and then away again.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' SOAP header object sent with every operation of this proxy, because each method's
        ''' SoapHeader attribute names this property. Assign it before the first call. Replacing it
        ''' affects calls started afterwards on this instance, whichever operation they use.
        ''' </summary>
        Public Property AuthHeaderValue() As AuthHeader
            Get
                Return Me.authHeaderValueField
            End Get
            Set
                Me.authHeaderValueField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Hides the inherited Url so that changing the endpoint can also undo automatically
        ''' enabled default credentials. Reading returns the base value unchanged. Because Shadows
        ''' is not an override, code holding this object through a variable typed as the base class
        ''' bypasses this setter and its credential rule.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' All three tests must hold: the current endpoint is local, the flag says
                ' credentials were switched on automatically, and the new value is not local.
                ' Example: the constructor read a setting with host localhost and port 8080,
                ' enabling credentials and leaving the flag False; assigning an endpoint on
                ' another host then passes every test and credentials go off. AndAlso
                ' short-circuits, so the new value is parsed only when the first two tests pass.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writes the base property directly rather than the shadowed one, so the flag
                    ' stays False and the credentials remain recorded as automatic rather than
                    ' caller-chosen.
                    MyBase.UseDefaultCredentials = false
                End If
                ' The new endpoint is stored only after the credential decision, because that
                ' decision compares the old base URL with the incoming value.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Hides the inherited property so that any assignment, True or False, also records the
        ''' choice as the caller's. From then on the Url setter leaves credentials alone.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                ' Raising the flag after storing the value means that even assigning False fixes
                ' the credential mode, so a later move from a local to a remote endpoint will not
                ' change it.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        ''' <summary>
        ''' Completion events, one per operation, raised by the private handlers when a background
        ''' call finishes, fails or is cancelled. Subscribe before starting the call; a handler that
        ''' finds no subscribers discards the outcome, including any error.
        ''' </summary>
        Public Event estadoEnvioCompleted As estadoEnvioCompletedEventHandler
        
        Public Event estadoDTECompleted As estadoDTECompletedEventHandler
        
        Public Event enviaDTECompleted As enviaDTECompletedEventHandler
        
        Public Event generaDTECompleted As generaDTECompletedEventHandler
        
        Public Event ValidarDTECompleted As ValidarDTECompletedEventHandler
        
        Public Event getDocumentoXMLCompleted As getDocumentoXMLCompletedEventHandler
        
        Public Event getLibroXMLCompleted As getLibroXMLCompletedEventHandler
        
        Public Event vistoBuenoDTECompleted As vistoBuenoDTECompletedEventHandler
        
        Public Event enviaDTEsCompleted As enviaDTEsCompletedEventHandler
        
        Public Event generaLibroVentaTotalCompleted As generaLibroVentaTotalCompletedEventHandler
        
        Public Event generaLibroCompraTotalCompleted As generaLibroCompraTotalCompletedEventHandler
        
        Public Event generaLibroVentaManualTotalCompleted As generaLibroVentaManualTotalCompletedEventHandler
        
        Public Event generaLibroGuiaTotalCompleted As generaLibroGuiaTotalCompletedEventHandler
        
        Public Event enviaLibroCompleted As enviaLibroCompletedEventHandler
        
        Public Event generaRespuestaIntercambioCompleted As generaRespuestaIntercambioCompletedEventHandler
        
        Public Event generaRespuestaAprobComercialCompleted As generaRespuestaAprobComercialCompletedEventHandler
        
        Public Event generaRepcionMercaderiasCompleted As generaRepcionMercaderiasCompletedEventHandler
        
        Public Event EnviaRecepcionMercaderiasCompleted As EnviaRecepcionMercaderiasCompletedEventHandler
        
        Public Event GeneraPDFCompleted As GeneraPDFCompletedEventHandler
        
        Public Event GeneraPDFV2Completed As GeneraPDFV2CompletedEventHandler
        
        Public Event RecuperarRecepcionesCompleted As RecuperarRecepcionesCompletedEventHandler
        
        Public Event RecuperarHistorialDTECompleted As RecuperarHistorialDTECompletedEventHandler
        
        Public Event RecuperarXMLRecepcionCompleted As RecuperarXMLRecepcionCompletedEventHandler
        
        Public Event RecuperarXMLAcuseMercaderiaCompleted As RecuperarXMLAcuseMercaderiaCompletedEventHandler
        
        Public Event GeneraPDFGenericoCompleted As GeneraPDFGenericoCompletedEventHandler
        
        Public Event GENERAARCHIVOCESIONCompleted As GENERAARCHIVOCESIONCompletedEventHandler
        
        Public Event GENERAARCHIVOCESIONV2Completed As GENERAARCHIVOCESIONV2CompletedEventHandler
        
        Public Event GENERAARCHIVORECESIONV2Completed As GENERAARCHIVORECESIONV2CompletedEventHandler
        
        Public Event GENERAARCHIVOCESIONXMLENVIOCompleted As GENERAARCHIVOCESIONXMLENVIOCompletedEventHandler
        
        Public Event GENERAARCHIVOCESIONXMLENVIOV2Completed As GENERAARCHIVOCESIONXMLENVIOV2CompletedEventHandler
        
        Public Event GENERAARCHIVOXMLENVIOCompleted As GENERAARCHIVOXMLENVIOCompletedEventHandler
        
        Public Event OBTENERHISTORIALDTESIICompleted As OBTENERHISTORIALDTESIICompletedEventHandler
        
        Public Event REGISTROACEPTACIONRECLAMODTECompleted As REGISTROACEPTACIONRECLAMODTECompletedEventHandler
        
        Public Event OBTENERFECHARECEPCIONENSIICompleted As OBTENERFECHARECEPCIONENSIICompletedEventHandler
        
        Public Event OBTENERSITUACIONTRIBUTARIATERCEROSCompleted As OBTENERSITUACIONTRIBUTARIATERCEROSCompletedEventHandler
        
        ''' <summary>
        ''' Attributes that Invoke reads for this operation. SoapHeader adds the AuthHeaderValue
        ''' object to the request. The document attribute gives the SOAPAction, the namespaces,
        ''' literal use and wrapped style, so the arguments become child elements named after the VB
        ''' parameters inside one element named after the operation. Renaming a parameter therefore
        ''' changes what is sent, and the same holds for every operation below.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthHeaderValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/estadoEnvio", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function estadoEnvio(ByVal TRACKID As String, ByVal flaggestion As Integer) As Resultado
            ' Invoke finds this method's metadata by the name string, so the string must match the
            ' VB method name exactly. Array values are matched to the declared parameters by
            ' position, here the tracking text and then the integer flag. The call blocks until
            ' the reply arrives or the inherited Timeout passes; server faults surface as
            ' SoapException and transport failures as WebException.
            Dim results() As Object = Me.Invoke("estadoEnvio", New Object() {TRACKID, flaggestion})
            ' Invoke returns the decoded return value and any ByRef outputs in one array, with the
            ' return value first. CType turns that element into Resultado, giving Nothing when the
            ' reply carried no value.
            Return CType(results(0),Resultado)
        End Function
        
        ''' <summary>
        ''' Convenience overload that passes Nothing as userState. The base class keys outstanding
        ''' calls by userState, so a second call through this overload on the same instance before
        ''' the first completes raises an exception instead of starting.
        ''' </summary>
        Public Overloads Sub estadoEnvioAsync(ByVal TRACKID As String, ByVal flaggestion As Integer)
            Me.estadoEnvioAsync(TRACKID, flaggestion, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts the call in the background and returns at once. userState identifies this call
        ''' for CancelAsync and comes back in the event arguments, so concurrent calls on one
        ''' instance need distinct values.
        ''' </summary>
        Public Overloads Sub estadoEnvioAsync(ByVal TRACKID As String, ByVal flaggestion As Integer, ByVal userState As Object)
            ' Creates the callback only on the first async call of this operation. Two threads
            ' racing here can each assign a delegate, but both point at the same handler, so
            ' either result behaves the same.
            If (Me.estadoEnvioOperationCompleted Is Nothing) Then
                Me.estadoEnvioOperationCompleted = AddressOf Me.OnestadoEnvioOperationCompleted
            End If
            ' Uses the same name string and argument order as the blocking method. The framework
            ' posts the callback through the synchronization context that was current at this
            ' call, so when started on a UI thread the handler and the event run back on that
            ' thread.
            Me.InvokeAsync("estadoEnvio", New Object() {TRACKID, flaggestion}, Me.estadoEnvioOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs when the background estadoEnvio call ends, whether it succeeded, failed or was
        ''' cancelled. arg is the framework's completion object for that call.
        ''' </summary>
        Private Sub OnestadoEnvioOperationCompleted(ByVal arg As Object)
            ' Reads Visual Basic's hidden backing field estadoEnvioCompletedEvent. Nothing means
            ' no one subscribed, and the result or error is dropped without notice.
            If (Not (Me.estadoEnvioCompletedEvent) Is Nothing) Then
                ' InvokeAsync reports completion with InvokeCompletedEventArgs, which carries the
                ' result array, any exception, the cancel flag and the userState given when the
                ' call started.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Repackages those four values in the operation's own argument type and raises the
                ' event with this proxy as sender. Results is the same array the blocking method
                ' indexes, so its first element is the Resultado.
                RaiseEvent estadoEnvioCompleted(Me, New estadoEnvioCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthHeaderValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/estadoDTE", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function estadoDTE(ByVal tipoDTE As String, ByVal folioDTE As String) As Resultado
            ' Sends two strings, document type and then folio, in that order. Both are declared
            ' String, so the proxy performs no check on their content before the request goes out.
            Dim results() As Object = Me.Invoke("estadoDTE", New Object() {tipoDTE, folioDTE})
            Return CType(results(0),Resultado)
        End Function
        
        ''' <summary>
        ''' Like every short async overload in this class, this only forwards its arguments with
        ''' Nothing as userState, so the overlap rule described for estadoEnvio applies here too.
        ''' </summary>
        Public Overloads Sub estadoDTEAsync(ByVal tipoDTE As String, ByVal folioDTE As String)
            Me.estadoDTEAsync(tipoDTE, folioDTE, Nothing)
        End Sub
        
        Public Overloads Sub estadoDTEAsync(ByVal tipoDTE As String, ByVal folioDTE As String, ByVal userState As Object)
            If (Me.estadoDTEOperationCompleted Is Nothing) Then
                Me.estadoDTEOperationCompleted = AddressOf Me.OnestadoDTEOperationCompleted
            End If
            ' Each operation has its own callback field and event, so an estadoDTE completion
            ' never raises another operation's event even when several operations run at once.
            Me.InvokeAsync("estadoDTE", New Object() {tipoDTE, folioDTE}, Me.estadoDTEOperationCompleted, userState)
        End Sub
        
        Private Sub OnestadoDTEOperationCompleted(ByVal arg As Object)
            If (Not (Me.estadoDTECompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent estadoDTECompleted(Me, New estadoDTECompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthHeaderValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/enviaDTE", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function enviaDTE(ByVal tipoDTE As String, ByVal folioDTE As String) As Resultado
            ' Takes the same two arguments in the same order as estadoDTE but names a different
            ' remote operation. The name string and the SOAPAction are the only things telling
            ' them apart, so a block copied to make a new operation needs both strings changed, in
            ' the blocking and async methods alike.
            Dim results() As Object = Me.Invoke("enviaDTE", New Object() {tipoDTE, folioDTE})
            Return CType(results(0),Resultado)
        End Function
        
        Public Overloads Sub enviaDTEAsync(ByVal tipoDTE As String, ByVal folioDTE As String)
            Me.enviaDTEAsync(tipoDTE, folioDTE, Nothing)
        End Sub
        
        Public Overloads Sub enviaDTEAsync(ByVal tipoDTE As String, ByVal folioDTE As String, ByVal userState As Object)
            If (Me.enviaDTEOperationCompleted Is Nothing) Then
                Me.enviaDTEOperationCompleted = AddressOf Me.OnenviaDTEOperationCompleted
            End If
            Me.InvokeAsync("enviaDTE", New Object() {tipoDTE, folioDTE}, Me.enviaDTEOperationCompleted, userState)
        End Sub
        
        Private Sub OnenviaDTEOperationCompleted(ByVal arg As Object)
            If (Not (Me.enviaDTECompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent enviaDTECompleted(Me, New enviaDTECompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthHeaderValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/generaDTE", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function generaDTE(ByVal XML As String) As Resultado
            ' The whole request is one string holding XML text. It is sent as string content, so
            ' the serializer escapes its markup characters instead of embedding them as elements,
            ' and the server receives the text unchanged.
            Dim results() As Object = Me.Invoke("generaDTE", New Object() {XML})
            Return CType(results(0),Resultado)
        End Function
        
        Public Overloads Sub generaDTEAsync(ByVal XML As String)
            Me.generaDTEAsync(XML, Nothing)
        End Sub
        
        Public Overloads Sub generaDTEAsync(ByVal XML As String, ByVal userState As Object)
            If (Me.generaDTEOperationCompleted Is Nothing) Then
                Me.generaDTEOperationCompleted = AddressOf Me.OngeneraDTEOperationCompleted
            End If
            ' The XML text is held in the argument array until the background request is
            ' serialized, so a large document stays in memory for the life of the call.
            Me.InvokeAsync("generaDTE", New Object() {XML}, Me.generaDTEOperationCompleted, userState)
        End Sub
        
        Private Sub OngeneraDTEOperationCompleted(ByVal arg As Object)
            If (Not (Me.generaDTECompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent generaDTECompleted(Me, New generaDTECompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthHeaderValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ValidarDTE", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ValidarDTE(ByVal XML As String) As Resultado
            ' Takes the same single XML-string argument as generaDTE, with the same escaping on
            ' the wire; only the operation name and SOAPAction differ.
            Dim results() As Object = Me.Invoke("ValidarDTE", New Object() {XML})
            Return CType(results(0),Resultado)
        End Function
        
        Public Overloads Sub ValidarDTEAsync(ByVal XML As String)
            Me.ValidarDTEAsync(XML, Nothing)
        End Sub
        
        Public Overloads Sub ValidarDTEAsync(ByVal XML As String, ByVal userState As Object)
            If (Me.ValidarDTEOperationCompleted Is Nothing) Then
                Me.ValidarDTEOperationCompleted = AddressOf Me.OnValidarDTEOperationCompleted
            End If
            Me.InvokeAsync("ValidarDTE", New Object() {XML}, Me.ValidarDTEOperationCompleted, userState)
        End Sub
        
        Private Sub OnValidarDTEOperationCompleted(ByVal arg As Object)
            If (Not (Me.ValidarDTECompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raised only if ValidarDTECompleted has subscribers at the moment the call
                ' finishes; subscribing after that point does not replay the outcome.
                RaiseEvent ValidarDTECompleted(Me, New ValidarDTECompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthHeaderValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/getDocumentoXML", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function getDocumentoXML(ByVal tipoDTE As String, ByVal folioDTE As String, ByVal modo As String) As Resultado
            ' Three positional strings: type, folio and modo. Inserting a new parameter into the
            ' signature without inserting its value at the same index here would shift every later
            ' value under the wrong element name.
            Dim results() As Object = Me.Invoke("getDocumentoXML", New Object() {tipoDTE, folioDTE, modo})
            Return CType(results(0),Resultado)
        End Function
        
        Public Overloads Sub getDocumentoXMLAsync(ByVal tipoDTE As String, ByVal folioDTE As String, ByVal modo As String)
            Me.getDocumentoXMLAsync(tipoDTE, folioDTE, modo, Nothing)
        End Sub
        
        Public Overloads Sub getDocumentoXMLAsync(ByVal tipoDTE As String, ByVal folioDTE As String, ByVal modo As String, ByVal userState As Object)
            If (Me.getDocumentoXMLOperationCompleted Is Nothing) Then
                Me.getDocumentoXMLOperationCompleted = AddressOf Me.OngetDocumentoXMLOperationCompleted
            End If
            ' The argument array is built the same way as in the blocking method, so the two must
            ' change together when the signature changes.
            Me.InvokeAsync("getDocumentoXML", New Object() {tipoDTE, folioDTE, modo}, Me.getDocumentoXMLOperationCompleted, userState)
        End Sub
        
        Private Sub OngetDocumentoXMLOperationCompleted(ByVal arg As Object)
            If (Not (Me.getDocumentoXMLCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent getDocumentoXMLCompleted(Me, New getDocumentoXMLCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthHeaderValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/getLibroXML", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function getLibroXML(ByVal libro As String, ByVal periodo As String, ByVal tipo As String) As System.Xml.XmlNode
            ' The reply is not mapped to a class: the content of the result element comes back as
            ' an XmlNode, so callers read the XML themselves and see any change in its shape only
            ' at run time.
            Dim results() As Object = Me.Invoke("getLibroXML", New Object() {libro, periodo, tipo})
            ' A reply with no result content yields Nothing here, so callers must check before
            ' walking the node.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Overloads Sub getLibroXMLAsync(ByVal libro As String, ByVal periodo As String, ByVal tipo As String)
            Me.getLibroXMLAsync(libro, periodo, tipo, Nothing)
        End Sub
        
        Public Overloads Sub getLibroXMLAsync(ByVal libro As String, ByVal periodo As String, ByVal tipo As String, ByVal userState As Object)
            If (Me.getLibroXMLOperationCompleted Is Nothing) Then
                Me.getLibroXMLOperationCompleted = AddressOf Me.OngetLibroXMLOperationCompleted
            End If
            Me.InvokeAsync("getLibroXML", New Object() {libro, periodo, tipo}, Me.getLibroXMLOperationCompleted, userState)
        End Sub
        
        Private Sub OngetLibroXMLOperationCompleted(ByVal arg As Object)
            If (Not (Me.getLibroXMLCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' For this operation the first element of Results is an XmlNode rather than a
                ' Resultado, matching the blocking method's return type.
                RaiseEvent getLibroXMLCompleted(Me, New getLibroXMLCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthHeaderValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/vistoBuenoDTE", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function vistoBuenoDTE(ByVal tipoDTE As String, ByVal numeroDTE As String) As Resultado
            ' The second argument is named numeroDTE rather than folioDTE as in similar
            ' operations; in wrapped style that name is the element sent, so it must match what
            ' the remote operation expects.
            Dim results() As Object = Me.Invoke("vistoBuenoDTE", New Object() {tipoDTE, numeroDTE})
            Return CType(results(0),Resultado)
        End Function
        
        Public Overloads Sub vistoBuenoDTEAsync(ByVal tipoDTE As String, ByVal numeroDTE As String)
            Me.vistoBuenoDTEAsync(tipoDTE, numeroDTE, Nothing)
        End Sub
        
        Public Overloads Sub vistoBuenoDTEAsync(ByVal tipoDTE As String, ByVal numeroDTE As String, ByVal userState As Object)
            If (Me.vistoBuenoDTEOperationCompleted Is Nothing) Then
                Me.vistoBuenoDTEOperationCompleted = AddressOf Me.OnvistoBuenoDTEOperationCompleted
            End If
            Me.InvokeAsync("vistoBuenoDTE", New Object() {tipoDTE, numeroDTE}, Me.vistoBuenoDTEOperationCompleted, userState)
        End Sub
        
        Private Sub OnvistoBuenoDTEOperationCompleted(ByVal arg As Object)
            If (Not (Me.vistoBuenoDTECompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent vistoBuenoDTECompleted(Me, New vistoBuenoDTECompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthHeaderValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/enviaDTEs", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function enviaDTEs(ByVal documentos As String) As Resultado
            ' One string carries all the documents; the proxy does not split or check it, so any
            ' list format inside is between the caller and the server.
            Dim results() As Object = Me.Invoke("enviaDTEs", New Object() {documentos})
            Return CType(results(0),Resultado)
        End Function
        
        Public Overloads Sub enviaDTEsAsync(ByVal documentos As String)
            Me.enviaDTEsAsync(documentos, Nothing)
        End Sub
        
        Public Overloads Sub enviaDTEsAsync(ByVal documentos As String, ByVal userState As Object)
            If (Me.enviaDTEsOperationCompleted Is Nothing) Then
                Me.enviaDTEsOperationCompleted = AddressOf Me.OnenviaDTEsOperationCompleted
            End If
            ' As with the other operations, the string documentos is passed by reference in the
            ' array; strings are immutable, so later changes by the caller to its own variable do
            ' not alter the pending request.
            Me.InvokeAsync("enviaDTEs", New Object() {documentos}, Me.enviaDTEsOperationCompleted, userState)
        End Sub
        
        Private Sub OnenviaDTEsOperationCompleted(ByVal arg As Object)
            If (Not (Me.enviaDTEsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent enviaDTEsCompleted(Me, New enviaDTEsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthHeaderValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/generaLibroVentaTotal", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function generaLibroVentaTotal(ByVal periodo As String, ByVal tipoLibro As String) As Resultado
            ' Two strings, periodo and then tipoLibro. The same pair in the same order is used by
            ' generaLibroGuiaTotal, so only the name string distinguishes the two requests.
            Dim results() As Object = Me.Invoke("generaLibroVentaTotal", New Object() {periodo, tipoLibro})
            Return CType(results(0),Resultado)
        End Function
        
        Public Overloads Sub generaLibroVentaTotalAsync(ByVal periodo As String, ByVal tipoLibro As String)
            Me.generaLibroVentaTotalAsync(periodo, tipoLibro, Nothing)
        End Sub
        
        Public Overloads Sub generaLibroVentaTotalAsync(ByVal periodo As String, ByVal tipoLibro As String, ByVal userState As Object)
            If (Me.generaLibroVentaTotalOperationCompleted Is Nothing) Then
                Me.generaLibroVentaTotalOperationCompleted = AddressOf Me.OngeneraLibroVentaTotalOperationCompleted
            End If
            Me.InvokeAsync("generaLibroVentaTotal", New Object() {periodo, tipoLibro}, Me.generaLibroVentaTotalOperationCompleted, userState)
        End Sub
        
        Private Sub OngeneraLibroVentaTotalOperationCompleted(ByVal arg As Object)
            If (Not (Me.generaLibroVentaTotalCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent generaLibroVentaTotalCompleted(Me, New generaLibroVentaTotalCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthHeaderValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/generaLibroCompraTotal", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function generaLibroCompraTotal(ByVal periodo As String, ByVal tipoLibro As String, ByVal xml As String) As Resultado
            ' Adds a third string named xml after periodo and tipoLibro. XML element names are
            ' case-sensitive while Visual Basic names are not, so this sends an element spelled
            ' xml whereas generaDTE sends one spelled XML.
            Dim results() As Object = Me.Invoke("generaLibroCompraTotal", New Object() {periodo, tipoLibro, xml})
            Return CType(results(0),Resultado)
        End Function
        
        Public Overloads Sub generaLibroCompraTotalAsync(ByVal periodo As String, ByVal tipoLibro As String, ByVal xml As String)
            Me.generaLibroCompraTotalAsync(periodo, tipoLibro, xml, Nothing)
        End Sub
        
        Public Overloads Sub generaLibroCompraTotalAsync(ByVal periodo As String, ByVal tipoLibro As String, ByVal xml As String, ByVal userState As Object)
            If (Me.generaLibroCompraTotalOperationCompleted Is Nothing) Then
                Me.generaLibroCompraTotalOperationCompleted = AddressOf Me.OngeneraLibroCompraTotalOperationCompleted
            End If
            ' Same three values, in the same order, as the blocking method; a mismatch would
            ' compile, since every argument is a string, but put values under the wrong element
            ' names.
            Me.InvokeAsync("generaLibroCompraTotal", New Object() {periodo, tipoLibro, xml}, Me.generaLibroCompraTotalOperationCompleted, userState)
        End Sub
        
        Private Sub OngeneraLibroCompraTotalOperationCompleted(ByVal arg As Object)
            If (Not (Me.generaLibroCompraTotalCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent generaLibroCompraTotalCompleted(Me, New generaLibroCompraTotalCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthHeaderValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/generaLibroVentaManualTotal", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function generaLibroVentaManualTotal(ByVal periodo As String, ByVal tipoLibro As String, ByVal xml As String) As Resultado
            ' Same argument list and spelling as generaLibroCompraTotal; only the operation name
            ' and SOAPAction differ, so a call aimed at one can be sent to the other just by using
            ' the wrong method.
            Dim results() As Object = Me.Invoke("generaLibroVentaManualTotal", New Object() {periodo, tipoLibro, xml})
            Return CType(results(0),Resultado)
        End Function
        
        Public Overloads Sub generaLibroVentaManualTotalAsync(ByVal periodo As String, ByVal tipoLibro As String, ByVal xml As String)
            Me.generaLibroVentaManualTotalAsync(periodo, tipoLibro, xml, Nothing)
        End Sub
        
        Public Overloads Sub generaLibroVentaManualTotalAsync(ByVal periodo As String, ByVal tipoLibro As String, ByVal xml As String, ByVal userState As Object)
            If (Me.generaLibroVentaManualTotalOperationCompleted Is Nothing) Then
                Me.generaLibroVentaManualTotalOperationCompleted = AddressOf Me.OngeneraLibroVentaManualTotalOperationCompleted
            End If
            Me.InvokeAsync("generaLibroVentaManualTotal", New Object() {periodo, tipoLibro, xml}, Me.generaLibroVentaManualTotalOperationCompleted, userState)
        End Sub
        
        Private Sub OngeneraLibroVentaManualTotalOperationCompleted(ByVal arg As Object)
            If (Not (Me.generaLibroVentaManualTotalCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The event argument wraps the same four values as every other handler here;
                ' nothing specific to this operation is checked before raising it.
                RaiseEvent generaLibroVentaManualTotalCompleted(Me, New generaLibroVentaManualTotalCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthHeaderValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/generaLibroGuiaTotal", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function generaLibroGuiaTotal(ByVal periodo As String, ByVal tipoLibro As String) As Resultado
            ' Two strings, periodo then tipoLibro, the same pair as generaLibroVentaTotal.
            Dim results() As Object = Me.Invoke("generaLibroGuiaTotal", New Object() {periodo, tipoLibro})
            Return CType(results(0),Resultado)
        End Function
        
        Public Overloads Sub generaLibroGuiaTotalAsync(ByVal periodo As String, ByVal tipoLibro As String)
            Me.generaLibroGuiaTotalAsync(periodo, tipoLibro, Nothing)
        End Sub
        
        Public Overloads Sub generaLibroGuiaTotalAsync(ByVal periodo As String, ByVal tipoLibro As String, ByVal userState As Object)
            If (Me.generaLibroGuiaTotalOperationCompleted Is Nothing) Then
                Me.generaLibroGuiaTotalOperationCompleted = AddressOf Me.OngeneraLibroGuiaTotalOperationCompleted
            End If
            Me.InvokeAsync("generaLibroGuiaTotal", New Object() {periodo, tipoLibro}, Me.generaLibroGuiaTotalOperationCompleted, userState)
        End Sub
        
        Private Sub OngeneraLibroGuiaTotalOperationCompleted(ByVal arg As Object)
            If (Not (Me.generaLibroGuiaTotalCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent generaLibroGuiaTotalCompleted(Me, New generaLibroGuiaTotalCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthHeaderValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/enviaLibro", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function enviaLibro(ByVal libro As String, ByVal periodo As String, ByVal tipoLibro As String, ByVal id As Double) As Resultado
            ' The fourth value is a Double boxed into the array and sent as an XML double; an
            ' Integer such as 42 widens implicitly and goes out as 42.
            Dim results() As Object = Me.Invoke("enviaLibro", New Object() {libro, periodo, tipoLibro, id})
            Return CType(results(0),Resultado)
        End Function
        
        Public Overloads Sub enviaLibroAsync(ByVal libro As String, ByVal periodo As String, ByVal tipoLibro As String, ByVal id As Double)
            Me.enviaLibroAsync(libro, periodo, tipoLibro, id, Nothing)
        End Sub
        
        Public Overloads Sub enviaLibroAsync(ByVal libro As String, ByVal periodo As String, ByVal tipoLibro As String, ByVal id As Double, ByVal userState As Object)
            If (Me.enviaLibroOperationCompleted Is Nothing) Then
                Me.enviaLibroOperationCompleted = AddressOf Me.OnenviaLibroOperationCompleted
            End If
            ' Boxing the Double in the array copies its value, so the number sent is the one
            ' passed here even if the caller's variable changes while the call runs.
            Me.InvokeAsync("enviaLibro", New Object() {libro, periodo, tipoLibro, id}, Me.enviaLibroOperationCompleted, userState)
        End Sub
        
        Private Sub OnenviaLibroOperationCompleted(ByVal arg As Object)
            If (Not (Me.enviaLibroCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent enviaLibroCompleted(Me, New enviaLibroCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthHeaderValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/generaRespuestaIntercambio", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function generaRespuestaIntercambio(ByVal rutRecibe As String, ByVal nombreArchivo As String, ByVal fecRecepEnvio As String, <System.Xml.Serialization.XmlElementAttribute("estadoEnvio")> ByVal estadoEnvio1 As String, ByVal glosaEstadoEnvio As String, ByVal DTEs As String) As Resultado
            ' Six strings; the fourth is estadoEnvio1, which the XmlElement attribute on that
            ' parameter sends under the element name estadoEnvio. Removing the attribute would
            ' change the element name to estadoEnvio1.
            Dim results() As Object = Me.Invoke("generaRespuestaIntercambio", New Object() {rutRecibe, nombreArchivo, fecRecepEnvio, estadoEnvio1, glosaEstadoEnvio, DTEs})
            Return CType(results(0),Resultado)
        End Function
        
        ''' <summary>
        ''' The async overloads carry no XmlElement attribute, yet they send estadoEnvio too,
        ''' because InvokeAsync looks up the blocking method's metadata by name and serializes with
        ''' its parameter attributes.
        ''' </summary>
        Public Overloads Sub generaRespuestaIntercambioAsync(ByVal rutRecibe As String, ByVal nombreArchivo As String, ByVal fecRecepEnvio As String, ByVal estadoEnvio1 As String, ByVal glosaEstadoEnvio As String, ByVal DTEs As String)
            Me.generaRespuestaIntercambioAsync(rutRecibe, nombreArchivo, fecRecepEnvio, estadoEnvio1, glosaEstadoEnvio, DTEs, Nothing)
        End Sub
        
        Public Overloads Sub generaRespuestaIntercambioAsync(ByVal rutRecibe As String, ByVal nombreArchivo As String, ByVal fecRecepEnvio As String, ByVal estadoEnvio1 As String, ByVal glosaEstadoEnvio As String, ByVal DTEs As String, ByVal userState As Object)
            If (Me.generaRespuestaIntercambioOperationCompleted Is Nothing) Then
                Me.generaRespuestaIntercambioOperationCompleted = AddressOf Me.OngeneraRespuestaIntercambioOperationCompleted
            End If
            ' The fourth array slot again holds estadoEnvio1, the value that ends up under the
            ' estadoEnvio element.
            Me.InvokeAsync("generaRespuestaIntercambio", New Object() {rutRecibe, nombreArchivo, fecRecepEnvio, estadoEnvio1, glosaEstadoEnvio, DTEs}, Me.generaRespuestaIntercambioOperationCompleted, userState)
        End Sub
        
        Private Sub OngeneraRespuestaIntercambioOperationCompleted(ByVal arg As Object)
            If (Not (Me.generaRespuestaIntercambioCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent generaRespuestaIntercambioCompleted(Me, New generaRespuestaIntercambioCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthHeaderValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/generaRespuestaAprobComercial", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function generaRespuestaAprobComercial(ByVal rutRecibe As String, ByVal DTEs As String, ByVal idreg As String, ByVal usuario As String) As Resultado
            ' Four strings: rutRecibe, DTEs, idreg and usuario. idreg is declared String here, so
            ' a numeric key must be converted to text by the caller.
            Dim results() As Object = Me.Invoke("generaRespuestaAprobComercial", New Object() {rutRecibe, DTEs, idreg, usuario})
            Return CType(results(0),Resultado)
        End Function
        
        Public Overloads Sub generaRespuestaAprobComercialAsync(ByVal rutRecibe As String, ByVal DTEs As String, ByVal idreg As String, ByVal usuario As String)
            Me.generaRespuestaAprobComercialAsync(rutRecibe, DTEs, idreg, usuario, Nothing)
        End Sub
        
        Public Overloads Sub generaRespuestaAprobComercialAsync(ByVal rutRecibe As String, ByVal DTEs As String, ByVal idreg As String, ByVal usuario As String, ByVal userState As Object)
            If (Me.generaRespuestaAprobComercialOperationCompleted Is Nothing) Then
                Me.generaRespuestaAprobComercialOperationCompleted = AddressOf Me.OngeneraRespuestaAprobComercialOperationCompleted
            End If
            ' The userState given here is what a later CancelAsync needs to stop this approval
            ' call.
            Me.InvokeAsync("generaRespuestaAprobComercial", New Object() {rutRecibe, DTEs, idreg, usuario}, Me.generaRespuestaAprobComercialOperationCompleted, userState)
        End Sub
        
        Private Sub OngeneraRespuestaAprobComercialOperationCompleted(ByVal arg As Object)
            If (Not (Me.generaRespuestaAprobComercialCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent generaRespuestaAprobComercialCompleted(Me, New generaRespuestaAprobComercialCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthHeaderValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/generaRepcionMercaderias", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function generaRepcionMercaderias(ByVal rutRecibe As String, ByVal rutResponde As String, ByVal nombreContacto As String, ByVal fonoContacto As String, ByVal mailContacto As String, ByVal tipoDTE As String, ByVal folioDTE As String, ByVal fecEmision As String, ByVal rutEmisor As String, ByVal rutReceptor As String, ByVal montoTotal As String, ByVal recinto As String, ByVal usuario As String) As Resultado
            ' Thirteen strings, all of type String, so swapping two of them, such as rutEmisor and
            ' rutReceptor in slots nine and ten, compiles silently and sends each value under the
            ' other's element. montoTotal is also text, so number formatting is up to the caller.
            Dim results() As Object = Me.Invoke("generaRepcionMercaderias", New Object() {rutRecibe, rutResponde, nombreContacto, fonoContacto, mailContacto, tipoDTE, folioDTE, fecEmision, rutEmisor, rutReceptor, montoTotal, recinto, usuario})
            Return CType(results(0),Resultado)
        End Function
        
        Public Overloads Sub generaRepcionMercaderiasAsync(ByVal rutRecibe As String, ByVal rutResponde As String, ByVal nombreContacto As String, ByVal fonoContacto As String, ByVal mailContacto As String, ByVal tipoDTE As String, ByVal folioDTE As String, ByVal fecEmision As String, ByVal rutEmisor As String, ByVal rutReceptor As String, ByVal montoTotal As String, ByVal recinto As String, ByVal usuario As String)
            Me.generaRepcionMercaderiasAsync(rutRecibe, rutResponde, nombreContacto, fonoContacto, mailContacto, tipoDTE, folioDTE, fecEmision, rutEmisor, rutReceptor, montoTotal, recinto, usuario, Nothing)
        End Sub
        
        Public Overloads Sub generaRepcionMercaderiasAsync(ByVal rutRecibe As String, ByVal rutResponde As String, ByVal nombreContacto As String, ByVal fonoContacto As String, ByVal mailContacto As String, ByVal tipoDTE As String, ByVal folioDTE As String, ByVal fecEmision As String, ByVal rutEmisor As String, ByVal rutReceptor As String, ByVal montoTotal As String, ByVal recinto As String, ByVal usuario As String, ByVal userState As Object)
            If (Me.generaRepcionMercaderiasOperationCompleted Is Nothing) Then
                Me.generaRepcionMercaderiasOperationCompleted = AddressOf Me.OngeneraRepcionMercaderiasOperationCompleted
            End If
            ' The array must list the same thirteen values in the same order as the blocking
            ' method; the element names come from that method's signature, not from this one.
            Me.InvokeAsync("generaRepcionMercaderias", New Object() {rutRecibe, rutResponde, nombreContacto, fonoContacto, mailContacto, tipoDTE, folioDTE, fecEmision, rutEmisor, rutReceptor, montoTotal, recinto, usuario}, Me.generaRepcionMercaderiasOperationCompleted, userState)
        End Sub
        
        Private Sub OngeneraRepcionMercaderiasOperationCompleted(ByVal arg As Object)
            If (Not (Me.generaRepcionMercaderiasCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent generaRepcionMercaderiasCompleted(Me, New generaRepcionMercaderiasCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthHeaderValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/EnviaRecepcionMercaderias", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function EnviaRecepcionMercaderias(ByVal idreg As String, ByVal solocopia As String, ByVal correocopia As String) As Resultado
            ' Three strings: idreg, solocopia and correocopia. solocopia is text rather than
            ' Boolean, so the accepted values are whatever the server parses.
            Dim results() As Object = Me.Invoke("EnviaRecepcionMercaderias", New Object() {idreg, solocopia, correocopia})
            Return CType(results(0),Resultado)
        End Function
        
        Public Overloads Sub EnviaRecepcionMercaderiasAsync(ByVal idreg As String, ByVal solocopia As String, ByVal correocopia As String)
            Me.EnviaRecepcionMercaderiasAsync(idreg, solocopia, correocopia, Nothing)
        End Sub
        
        Public Overloads Sub EnviaRecepcionMercaderiasAsync(ByVal idreg As String, ByVal solocopia As String, ByVal correocopia As String, ByVal userState As Object)
            If (Me.EnviaRecepcionMercaderiasOperationCompleted Is Nothing) Then
                Me.EnviaRecepcionMercaderiasOperationCompleted = AddressOf Me.OnEnviaRecepcionMercaderiasOperationCompleted
            End If
            Me.InvokeAsync("EnviaRecepcionMercaderias", New Object() {idreg, solocopia, correocopia}, Me.EnviaRecepcionMercaderiasOperationCompleted, userState)
        End Sub
        
        Private Sub OnEnviaRecepcionMercaderiasOperationCompleted(ByVal arg As Object)
            If (Not (Me.EnviaRecepcionMercaderiasCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results comes from the framework unchanged; when the call failed, Error holds
                ' the exception and the caller's handler should check it before reading any
                ' result.
                RaiseEvent EnviaRecepcionMercaderiasCompleted(Me, New EnviaRecepcionMercaderiasCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthHeaderValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GeneraPDF", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GeneraPDF(ByVal tipoDTE As String, ByVal folioDTE As String, ByVal tipocopia As String, ByVal xml As String, ByVal modo As String) As Resultado
            ' Five strings: tipoDTE, folioDTE, tipocopia, xml and modo. The result is a Resultado,
            ' so any file content comes back inside that object rather than as a stream.
            Dim results() As Object = Me.Invoke("GeneraPDF", New Object() {tipoDTE, folioDTE, tipocopia, xml, modo})
            Return CType(results(0),Resultado)
        End Function
        
        Public Overloads Sub GeneraPDFAsync(ByVal tipoDTE As String, ByVal folioDTE As String, ByVal tipocopia As String, ByVal xml As String, ByVal modo As String)
            Me.GeneraPDFAsync(tipoDTE, folioDTE, tipocopia, xml, modo, Nothing)
        End Sub
        
        Public Overloads Sub GeneraPDFAsync(ByVal tipoDTE As String, ByVal folioDTE As String, ByVal tipocopia As String, ByVal xml As String, ByVal modo As String, ByVal userState As Object)
            If (Me.GeneraPDFOperationCompleted Is Nothing) Then
                Me.GeneraPDFOperationCompleted = AddressOf Me.OnGeneraPDFOperationCompleted
            End If
            Me.InvokeAsync("GeneraPDF", New Object() {tipoDTE, folioDTE, tipocopia, xml, modo}, Me.GeneraPDFOperationCompleted, userState)
        End Sub
        
        Private Sub OnGeneraPDFOperationCompleted(ByVal arg As Object)
            If (Not (Me.GeneraPDFCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GeneraPDFCompleted(Me, New GeneraPDFCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthHeaderValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GeneraPDFV2", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GeneraPDFV2(ByVal tipoDTE As String, ByVal folioDTE As String, ByVal tipocopia As String, ByVal xml As String, ByVal modo As String, ByVal observacion As String) As Resultado
            ' The same five values as GeneraPDF, plus observacion appended last, so the first five
            ' positions line up with GeneraPDF and only the sixth element is new.
            Dim results() As Object = Me.Invoke("GeneraPDFV2", New Object() {tipoDTE, folioDTE, tipocopia, xml, modo, observacion})
            Return CType(results(0),Resultado)
        End Function
        
        Public Overloads Sub GeneraPDFV2Async(ByVal tipoDTE As String, ByVal folioDTE As String, ByVal tipocopia As String, ByVal xml As String, ByVal modo As String, ByVal observacion As String)
            Me.GeneraPDFV2Async(tipoDTE, folioDTE, tipocopia, xml, modo, observacion, Nothing)
        End Sub
        
        Public Overloads Sub GeneraPDFV2Async(ByVal tipoDTE As String, ByVal folioDTE As String, ByVal tipocopia As String, ByVal xml As String, ByVal modo As String, ByVal observacion As String, ByVal userState As Object)
            If (Me.GeneraPDFV2OperationCompleted Is Nothing) Then
                Me.GeneraPDFV2OperationCompleted = AddressOf Me.OnGeneraPDFV2OperationCompleted
            End If
            ' The order here must match the blocking method, ending with observacion at index
            ' five.
            Me.InvokeAsync("GeneraPDFV2", New Object() {tipoDTE, folioDTE, tipocopia, xml, modo, observacion}, Me.GeneraPDFV2OperationCompleted, userState)
        End Sub
        
        Private Sub OnGeneraPDFV2OperationCompleted(ByVal arg As Object)
            If (Not (Me.GeneraPDFV2CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GeneraPDFV2Completed(Me, New GeneraPDFV2CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthHeaderValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RecuperarRecepciones", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RecuperarRecepciones(ByVal estado As String) As System.Data.DataSet
            ' The reply is read into a DataSet, which loads the schema and rows the server sends,
            ' so table and column names depend entirely on the server and are known only at run
            ' time.
            Dim results() As Object = Me.Invoke("RecuperarRecepciones", New Object() {estado})
            ' The cast yields Nothing when the reply carried no DataSet, so callers must check
            ' before reading Tables.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub RecuperarRecepcionesAsync(ByVal estado As String)
            Me.RecuperarRecepcionesAsync(estado, Nothing)
        End Sub
        
        Public Overloads Sub RecuperarRecepcionesAsync(ByVal estado As String, ByVal userState As Object)
            If (Me.RecuperarRecepcionesOperationCompleted Is Nothing) Then
                Me.RecuperarRecepcionesOperationCompleted = AddressOf Me.OnRecuperarRecepcionesOperationCompleted
            End If
            Me.InvokeAsync("RecuperarRecepciones", New Object() {estado}, Me.RecuperarRecepcionesOperationCompleted, userState)
        End Sub
        
        Private Sub OnRecuperarRecepcionesOperationCompleted(ByVal arg As Object)
            If (Not (Me.RecuperarRecepcionesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Here the first element of Results is a DataSet rather than a Resultado.
                RaiseEvent RecuperarRecepcionesCompleted(Me, New RecuperarRecepcionesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthHeaderValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RecuperarHistorialDTE", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RecuperarHistorialDTE(ByVal tipoHistorial As String, ByVal tipoDoc As String, ByVal folio As String) As System.Data.DataSet
            ' Three strings: tipoHistorial, tipoDoc and folio. The type parameter is named
            ' tipoDoc, not tipoDTE, and that name is the element sent.
            Dim results() As Object = Me.Invoke("RecuperarHistorialDTE", New Object() {tipoHistorial, tipoDoc, folio})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub RecuperarHistorialDTEAsync(ByVal tipoHistorial As String, ByVal tipoDoc As String, ByVal folio As String)
            Me.RecuperarHistorialDTEAsync(tipoHistorial, tipoDoc, folio, Nothing)
        End Sub
        
        Public Overloads Sub RecuperarHistorialDTEAsync(ByVal tipoHistorial As String, ByVal tipoDoc As String, ByVal folio As String, ByVal userState As Object)
            If (Me.RecuperarHistorialDTEOperationCompleted Is Nothing) Then
                Me.RecuperarHistorialDTEOperationCompleted = AddressOf Me.OnRecuperarHistorialDTEOperationCompleted
            End If
            ' As with every DataSet operation, the whole DataSet is built in memory before the
            ' event is raised.
            Me.InvokeAsync("RecuperarHistorialDTE", New Object() {tipoHistorial, tipoDoc, folio}, Me.RecuperarHistorialDTEOperationCompleted, userState)
        End Sub
        
        Private Sub OnRecuperarHistorialDTEOperationCompleted(ByVal arg As Object)
            If (Not (Me.RecuperarHistorialDTECompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent RecuperarHistorialDTECompleted(Me, New RecuperarHistorialDTECompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthHeaderValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RecuperarXMLRecepcion", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RecuperarXMLRecepcion(ByVal Key As Integer) As System.Xml.XmlNode
            ' A single Integer key, sent as an XML int; the reply comes back as a raw XmlNode
            ' rather than a typed object.
            Dim results() As Object = Me.Invoke("RecuperarXMLRecepcion", New Object() {Key})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Overloads Sub RecuperarXMLRecepcionAsync(ByVal Key As Integer)
            Me.RecuperarXMLRecepcionAsync(Key, Nothing)
        End Sub
        
        Public Overloads Sub RecuperarXMLRecepcionAsync(ByVal Key As Integer, ByVal userState As Object)
            If (Me.RecuperarXMLRecepcionOperationCompleted Is Nothing) Then
                Me.RecuperarXMLRecepcionOperationCompleted = AddressOf Me.OnRecuperarXMLRecepcionOperationCompleted
            End If
            ' The boxed Integer key is fixed when the array is built, so later changes to the
            ' caller's variable do not affect the pending request.
            Me.InvokeAsync("RecuperarXMLRecepcion", New Object() {Key}, Me.RecuperarXMLRecepcionOperationCompleted, userState)
        End Sub
        
        Private Sub OnRecuperarXMLRecepcionOperationCompleted(ByVal arg As Object)
            If (Not (Me.RecuperarXMLRecepcionCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent RecuperarXMLRecepcionCompleted(Me, New RecuperarXMLRecepcionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthHeaderValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RecuperarXMLAcuseMercaderia", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RecuperarXMLAcuseMercaderia(ByVal Key As Integer) As System.Xml.XmlNode
            ' Same shape as RecuperarXMLRecepcion, an Integer key in and an XmlNode out, aimed at
            ' a different remote operation.
            Dim results() As Object = Me.Invoke("RecuperarXMLAcuseMercaderia", New Object() {Key})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Overloads Sub RecuperarXMLAcuseMercaderiaAsync(ByVal Key As Integer)
            Me.RecuperarXMLAcuseMercaderiaAsync(Key, Nothing)
        End Sub
        
        Public Overloads Sub RecuperarXMLAcuseMercaderiaAsync(ByVal Key As Integer, ByVal userState As Object)
            If (Me.RecuperarXMLAcuseMercaderiaOperationCompleted Is Nothing) Then
                Me.RecuperarXMLAcuseMercaderiaOperationCompleted = AddressOf Me.OnRecuperarXMLAcuseMercaderiaOperationCompleted
            End If
            Me.InvokeAsync("RecuperarXMLAcuseMercaderia", New Object() {Key}, Me.RecuperarXMLAcuseMercaderiaOperationCompleted, userState)
        End Sub
        
        Private Sub OnRecuperarXMLAcuseMercaderiaOperationCompleted(ByVal arg As Object)
            If (Not (Me.RecuperarXMLAcuseMercaderiaCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The first element of Results is an XmlNode, as for RecuperarXMLRecepcion.
                RaiseEvent RecuperarXMLAcuseMercaderiaCompleted(Me, New RecuperarXMLAcuseMercaderiaCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthHeaderValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GeneraPDFGenerico", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GeneraPDFGenerico(ByVal xml As String, ByVal modo As String) As Resultado
            ' Two strings, xml and modo. Unlike GeneraPDF, there is no type or folio argument, so
            ' everything the server needs must be in the XML text.
            Dim results() As Object = Me.Invoke("GeneraPDFGenerico", New Object() {xml, modo})
            Return CType(results(0),Resultado)
        End Function
        
        Public Overloads Sub GeneraPDFGenericoAsync(ByVal xml As String, ByVal modo As String)
            Me.GeneraPDFGenericoAsync(xml, modo, Nothing)
        End Sub
        
        Public Overloads Sub GeneraPDFGenericoAsync(ByVal xml As String, ByVal modo As String, ByVal userState As Object)
            If (Me.GeneraPDFGenericoOperationCompleted Is Nothing) Then
                Me.GeneraPDFGenericoOperationCompleted = AddressOf Me.OnGeneraPDFGenericoOperationCompleted
            End If
            ' Same two values and order as the blocking call.
            Me.InvokeAsync("GeneraPDFGenerico", New Object() {xml, modo}, Me.GeneraPDFGenericoOperationCompleted, userState)
        End Sub
        
        Private Sub OnGeneraPDFGenericoOperationCompleted(ByVal arg As Object)
            If (Not (Me.GeneraPDFGenericoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GeneraPDFGenericoCompleted(Me, New GeneraPDFGenericoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthHeaderValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GENERAARCHIVOCESION", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GENERAARCHIVOCESION(ByVal tipoDTE As String, ByVal folioDTE As String, ByVal rutcesionario As String, ByVal nombrecesionario As String, ByVal dircesionario As String, ByVal correocesionario As String, ByVal rutenvia As String, ByVal nombreenvia As String) As Resultado
            ' Eight strings: type, folio, four values about the cesionario (rut, name, address,
            ' mail) and two about the sender (rut, name). They are all String, so a transposed
            ' pair is not caught before sending.
            Dim results() As Object = Me.Invoke("GENERAARCHIVOCESION", New Object() {tipoDTE, folioDTE, rutcesionario, nombrecesionario, dircesionario, correocesionario, rutenvia, nombreenvia})
            Return CType(results(0),Resultado)
        End Function
        
        Public Overloads Sub GENERAARCHIVOCESIONAsync(ByVal tipoDTE As String, ByVal folioDTE As String, ByVal rutcesionario As String, ByVal nombrecesionario As String, ByVal dircesionario As String, ByVal correocesionario As String, ByVal rutenvia As String, ByVal nombreenvia As String)
            Me.GENERAARCHIVOCESIONAsync(tipoDTE, folioDTE, rutcesionario, nombrecesionario, dircesionario, correocesionario, rutenvia, nombreenvia, Nothing)
        End Sub
        
        Public Overloads Sub GENERAARCHIVOCESIONAsync(ByVal tipoDTE As String, ByVal folioDTE As String, ByVal rutcesionario As String, ByVal nombrecesionario As String, ByVal dircesionario As String, ByVal correocesionario As String, ByVal rutenvia As String, ByVal nombreenvia As String, ByVal userState As Object)
            If (Me.GENERAARCHIVOCESIONOperationCompleted Is Nothing) Then
                Me.GENERAARCHIVOCESIONOperationCompleted = AddressOf Me.OnGENERAARCHIVOCESIONOperationCompleted
            End If
            ' The eight-value order here must match the blocking method exactly.
            Me.InvokeAsync("GENERAARCHIVOCESION", New Object() {tipoDTE, folioDTE, rutcesionario, nombrecesionario, dircesionario, correocesionario, rutenvia, nombreenvia}, Me.GENERAARCHIVOCESIONOperationCompleted, userState)
        End Sub
        
        Private Sub OnGENERAARCHIVOCESIONOperationCompleted(ByVal arg As Object)
            If (Not (Me.GENERAARCHIVOCESIONCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GENERAARCHIVOCESIONCompleted(Me, New GENERAARCHIVOCESIONCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthHeaderValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GENERAARCHIVOCESIONV2", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GENERAARCHIVOCESIONV2(ByVal tipoDTE As String, ByVal folioDTE As String, ByVal rutcesionario As String, ByVal nombrecesionario As String, ByVal dircesionario As String, ByVal correocesionario As String, ByVal rutenvia As String, ByVal nombreenvia As String, ByVal fechaVencimiento As String) As Resultado
            ' The same eight values as GENERAARCHIVOCESION with fechaVencimiento appended ninth,
            ' so the shared positions stay aligned. The date travels as text, so its format is up
            ' to the caller.
            Dim results() As Object = Me.Invoke("GENERAARCHIVOCESIONV2", New Object() {tipoDTE, folioDTE, rutcesionario, nombrecesionario, dircesionario, correocesionario, rutenvia, nombreenvia, fechaVencimiento})
            Return CType(results(0),Resultado)
        End Function
        
        Public Overloads Sub GENERAARCHIVOCESIONV2Async(ByVal tipoDTE As String, ByVal folioDTE As String, ByVal rutcesionario As String, ByVal nombrecesionario As String, ByVal dircesionario As String, ByVal correocesionario As String, ByVal rutenvia As String, ByVal nombreenvia As String, ByVal fechaVencimiento As String)
            Me.GENERAARCHIVOCESIONV2Async(tipoDTE, folioDTE, rutcesionario, nombrecesionario, dircesionario, correocesionario, rutenvia, nombreenvia, fechaVencimiento, Nothing)
        End Sub
        
        Public Overloads Sub GENERAARCHIVOCESIONV2Async(ByVal tipoDTE As String, ByVal folioDTE As String, ByVal rutcesionario As String, ByVal nombrecesionario As String, ByVal dircesionario As String, ByVal correocesionario As String, ByVal rutenvia As String, ByVal nombreenvia As String, ByVal fechaVencimiento As String, ByVal userState As Object)
            If (Me.GENERAARCHIVOCESIONV2OperationCompleted Is Nothing) Then
                Me.GENERAARCHIVOCESIONV2OperationCompleted = AddressOf Me.OnGENERAARCHIVOCESIONV2OperationCompleted
            End If
            ' Nine values ending with fechaVencimiento at index eight.
            Me.InvokeAsync("GENERAARCHIVOCESIONV2", New Object() {tipoDTE, folioDTE, rutcesionario, nombrecesionario, dircesionario, correocesionario, rutenvia, nombreenvia, fechaVencimiento}, Me.GENERAARCHIVOCESIONV2OperationCompleted, userState)
        End Sub
        
        Private Sub OnGENERAARCHIVOCESIONV2OperationCompleted(ByVal arg As Object)
            If (Not (Me.GENERAARCHIVOCESIONV2CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GENERAARCHIVOCESIONV2Completed(Me, New GENERAARCHIVOCESIONV2CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthHeaderValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GENERAARCHIVORECESIONV2", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GENERAARCHIVORECESIONV2(ByVal tipoDTE As String, ByVal folioDTE As String, ByVal rutcesionario As String, ByVal nombrecesionario As String, ByVal dircesionario As String, ByVal correocesionario As String, ByVal rutenvia As String, ByVal nombreenvia As String, ByVal fechaVencimiento As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal filex() As Byte) As Resultado
            ' The same nine strings as GENERAARCHIVOCESIONV2 plus filex, a byte array that the
            ' XmlElement attribute sends as base64 text. Base64 turns every 3 bytes into 4
            ' characters, so a 3 MB file adds about 4 MB to the request body.
            Dim results() As Object = Me.Invoke("GENERAARCHIVORECESIONV2", New Object() {tipoDTE, folioDTE, rutcesionario, nombrecesionario, dircesionario, correocesionario, rutenvia, nombreenvia, fechaVencimiento, filex})
            Return CType(results(0),Resultado)
        End Function
        
        Public Overloads Sub GENERAARCHIVORECESIONV2Async(ByVal tipoDTE As String, ByVal folioDTE As String, ByVal rutcesionario As String, ByVal nombrecesionario As String, ByVal dircesionario As String, ByVal correocesionario As String, ByVal rutenvia As String, ByVal nombreenvia As String, ByVal fechaVencimiento As String, ByVal filex() As Byte)
            Me.GENERAARCHIVORECESIONV2Async(tipoDTE, folioDTE, rutcesionario, nombrecesionario, dircesionario, correocesionario, rutenvia, nombreenvia, fechaVencimiento, filex, Nothing)
        End Sub
        
        Public Overloads Sub GENERAARCHIVORECESIONV2Async(ByVal tipoDTE As String, ByVal folioDTE As String, ByVal rutcesionario As String, ByVal nombrecesionario As String, ByVal dircesionario As String, ByVal correocesionario As String, ByVal rutenvia As String, ByVal nombreenvia As String, ByVal fechaVencimiento As String, ByVal filex() As Byte, ByVal userState As Object)
            If (Me.GENERAARCHIVORECESIONV2OperationCompleted Is Nothing) Then
                Me.GENERAARCHIVORECESIONV2OperationCompleted = AddressOf Me.OnGENERAARCHIVORECESIONV2OperationCompleted
            End If
            ' The byte array is held by reference in the argument array, so changing its contents
            ' before the background request is serialized changes what is sent.
            Me.InvokeAsync("GENERAARCHIVORECESIONV2", New Object() {tipoDTE, folioDTE, rutcesionario, nombrecesionario, dircesionario, correocesionario, rutenvia, nombreenvia, fechaVencimiento, filex}, Me.GENERAARCHIVORECESIONV2OperationCompleted, userState)
        End Sub
        
        Private Sub OnGENERAARCHIVORECESIONV2OperationCompleted(ByVal arg As Object)
            If (Not (Me.GENERAARCHIVORECESIONV2CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GENERAARCHIVORECESIONV2Completed(Me, New GENERAARCHIVORECESIONV2CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthHeaderValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GENERAARCHIVOCESIONXMLENVIO", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GENERAARCHIVOCESIONXMLENVIO(ByVal xmlenvio As String, ByVal tipoDTE As String, ByVal folioDTE As String, ByVal rutcesionario As String, ByVal nombrecesionario As String, ByVal dircesionario As String, ByVal correocesionario As String, ByVal rutenvia As String, ByVal nombreenvia As String) As Resultado
            ' xmlenvio comes first, followed by the same eight values as GENERAARCHIVOCESION, so
            ' each of those sits one index later than in that operation; copying an array between
            ' the two without shifting would misplace every value.
            Dim results() As Object = Me.Invoke("GENERAARCHIVOCESIONXMLENVIO", New Object() {xmlenvio, tipoDTE, folioDTE, rutcesionario, nombrecesionario, dircesionario, correocesionario, rutenvia, nombreenvia})
            Return CType(results(0),Resultado)
        End Function
        
        Public Overloads Sub GENERAARCHIVOCESIONXMLENVIOAsync(ByVal xmlenvio As String, ByVal tipoDTE As String, ByVal folioDTE As String, ByVal rutcesionario As String, ByVal nombrecesionario As String, ByVal dircesionario As String, ByVal correocesionario As String, ByVal rutenvia As String, ByVal nombreenvia As String)
            Me.GENERAARCHIVOCESIONXMLENVIOAsync(xmlenvio, tipoDTE, folioDTE, rutcesionario, nombrecesionario, dircesionario, correocesionario, rutenvia, nombreenvia, Nothing)
        End Sub
        
        Public Overloads Sub GENERAARCHIVOCESIONXMLENVIOAsync(ByVal xmlenvio As String, ByVal tipoDTE As String, ByVal folioDTE As String, ByVal rutcesionario As String, ByVal nombrecesionario As String, ByVal dircesionario As String, ByVal correocesionario As String, ByVal rutenvia As String, ByVal nombreenvia As String, ByVal userState As Object)
            If (Me.GENERAARCHIVOCESIONXMLENVIOOperationCompleted Is Nothing) Then
                Me.GENERAARCHIVOCESIONXMLENVIOOperationCompleted = AddressOf Me.OnGENERAARCHIVOCESIONXMLENVIOOperationCompleted
            End If
            ' Nine values with xmlenvio at index zero, as in the blocking method.
            Me.InvokeAsync("GENERAARCHIVOCESIONXMLENVIO", New Object() {xmlenvio, tipoDTE, folioDTE, rutcesionario, nombrecesionario, dircesionario, correocesionario, rutenvia, nombreenvia}, Me.GENERAARCHIVOCESIONXMLENVIOOperationCompleted, userState)
        End Sub
        
        Private Sub OnGENERAARCHIVOCESIONXMLENVIOOperationCompleted(ByVal arg As Object)
            If (Not (Me.GENERAARCHIVOCESIONXMLENVIOCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GENERAARCHIVOCESIONXMLENVIOCompleted(Me, New GENERAARCHIVOCESIONXMLENVIOCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthHeaderValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GENERAARCHIVOCESIONXMLENVIOV2", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GENERAARCHIVOCESIONXMLENVIOV2(ByVal xmlenvio As String, ByVal tipoDTE As String, ByVal folioDTE As String, ByVal rutcesionario As String, ByVal nombrecesionario As String, ByVal dircesionario As String, ByVal correocesionario As String, ByVal rutenvia As String, ByVal nombreenvia As String, ByVal fechaVencimiento As String) As Resultado
            ' Same as GENERAARCHIVOCESIONXMLENVIO with fechaVencimiento appended as the tenth
            ' value.
            Dim results() As Object = Me.Invoke("GENERAARCHIVOCESIONXMLENVIOV2", New Object() {xmlenvio, tipoDTE, folioDTE, rutcesionario, nombrecesionario, dircesionario, correocesionario, rutenvia, nombreenvia, fechaVencimiento})
            Return CType(results(0),Resultado)
        End Function
        
        Public Overloads Sub GENERAARCHIVOCESIONXMLENVIOV2Async(ByVal xmlenvio As String, ByVal tipoDTE As String, ByVal folioDTE As String, ByVal rutcesionario As String, ByVal nombrecesionario As String, ByVal dircesionario As String, ByVal correocesionario As String, ByVal rutenvia As String, ByVal nombreenvia As String, ByVal fechaVencimiento As String)
            Me.GENERAARCHIVOCESIONXMLENVIOV2Async(xmlenvio, tipoDTE, folioDTE, rutcesionario, nombrecesionario, dircesionario, correocesionario, rutenvia, nombreenvia, fechaVencimiento, Nothing)
        End Sub
        
        Public Overloads Sub GENERAARCHIVOCESIONXMLENVIOV2Async(ByVal xmlenvio As String, ByVal tipoDTE As String, ByVal folioDTE As String, ByVal rutcesionario As String, ByVal nombrecesionario As String, ByVal dircesionario As String, ByVal correocesionario As String, ByVal rutenvia As String, ByVal nombreenvia As String, ByVal fechaVencimiento As String, ByVal userState As Object)
            If (Me.GENERAARCHIVOCESIONXMLENVIOV2OperationCompleted Is Nothing) Then
                Me.GENERAARCHIVOCESIONXMLENVIOV2OperationCompleted = AddressOf Me.OnGENERAARCHIVOCESIONXMLENVIOV2OperationCompleted
            End If
            ' Ten values ending with fechaVencimiento at index nine.
            Me.InvokeAsync("GENERAARCHIVOCESIONXMLENVIOV2", New Object() {xmlenvio, tipoDTE, folioDTE, rutcesionario, nombrecesionario, dircesionario, correocesionario, rutenvia, nombreenvia, fechaVencimiento}, Me.GENERAARCHIVOCESIONXMLENVIOV2OperationCompleted, userState)
        End Sub
        
        Private Sub OnGENERAARCHIVOCESIONXMLENVIOV2OperationCompleted(ByVal arg As Object)
            If (Not (Me.GENERAARCHIVOCESIONXMLENVIOV2CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GENERAARCHIVOCESIONXMLENVIOV2Completed(Me, New GENERAARCHIVOCESIONXMLENVIOV2CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthHeaderValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GENERAARCHIVOXMLENVIO", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GENERAARCHIVOXMLENVIO(ByVal trackid As String) As Resultado
            ' A single string named trackid. estadoEnvio spells its parameter TRACKID, and because
            ' XML element names are case-sensitive the two operations send differently spelled
            ' elements.
            Dim results() As Object = Me.Invoke("GENERAARCHIVOXMLENVIO", New Object() {trackid})
            Return CType(results(0),Resultado)
        End Function
        
        Public Overloads Sub GENERAARCHIVOXMLENVIOAsync(ByVal trackid As String)
            Me.GENERAARCHIVOXMLENVIOAsync(trackid, Nothing)
        End Sub
        
        Public Overloads Sub GENERAARCHIVOXMLENVIOAsync(ByVal trackid As String, ByVal userState As Object)
            If (Me.GENERAARCHIVOXMLENVIOOperationCompleted Is Nothing) Then
                Me.GENERAARCHIVOXMLENVIOOperationCompleted = AddressOf Me.OnGENERAARCHIVOXMLENVIOOperationCompleted
            End If
            ' Same single value as the blocking method.
            Me.InvokeAsync("GENERAARCHIVOXMLENVIO", New Object() {trackid}, Me.GENERAARCHIVOXMLENVIOOperationCompleted, userState)
        End Sub
        
        Private Sub OnGENERAARCHIVOXMLENVIOOperationCompleted(ByVal arg As Object)
            If (Not (Me.GENERAARCHIVOXMLENVIOCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GENERAARCHIVOXMLENVIOCompleted(Me, New GENERAARCHIVOXMLENVIOCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthHeaderValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/OBTENERHISTORIALDTESII", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function OBTENERHISTORIALDTESII(ByVal RUT As String, ByVal TIPO As Integer, ByVal FOLIO As Integer) As Resultado
            ' RUT as a string, with TIPO and FOLIO as Integer sent as XML int. A folio held as a
            ' String elsewhere in this class must be converted before this call, and a value
            ' outside the Integer range cannot be passed.
            Dim results() As Object = Me.Invoke("OBTENERHISTORIALDTESII", New Object() {RUT, TIPO, FOLIO})
            Return CType(results(0),Resultado)
        End Function
        
        Public Overloads Sub OBTENERHISTORIALDTESIIAsync(ByVal RUT As String, ByVal TIPO As Integer, ByVal FOLIO As Integer)
            Me.OBTENERHISTORIALDTESIIAsync(RUT, TIPO, FOLIO, Nothing)
        End Sub
        
        Public Overloads Sub OBTENERHISTORIALDTESIIAsync(ByVal RUT As String, ByVal TIPO As Integer, ByVal FOLIO As Integer, ByVal userState As Object)
            If (Me.OBTENERHISTORIALDTESIIOperationCompleted Is Nothing) Then
                Me.OBTENERHISTORIALDTESIIOperationCompleted = AddressOf Me.OnOBTENERHISTORIALDTESIIOperationCompleted
            End If
            ' TIPO and FOLIO are boxed when the array is built, fixing their values for this
            ' request.
            Me.InvokeAsync("OBTENERHISTORIALDTESII", New Object() {RUT, TIPO, FOLIO}, Me.OBTENERHISTORIALDTESIIOperationCompleted, userState)
        End Sub
        
        Private Sub OnOBTENERHISTORIALDTESIIOperationCompleted(ByVal arg As Object)
            If (Not (Me.OBTENERHISTORIALDTESIICompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent OBTENERHISTORIALDTESIICompleted(Me, New OBTENERHISTORIALDTESIICompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthHeaderValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/REGISTROACEPTACIONRECLAMODTE", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function REGISTROACEPTACIONRECLAMODTE(ByVal RUT As String, ByVal TIPO As Integer, ByVal FOLIO As Integer, ByVal ACCION As String) As Resultado
            ' The same three values as OBTENERHISTORIALDTESII plus ACCION as a fourth string. The
            ' accepted action values are defined by the server; the proxy sends any text.
            Dim results() As Object = Me.Invoke("REGISTROACEPTACIONRECLAMODTE", New Object() {RUT, TIPO, FOLIO, ACCION})
            Return CType(results(0),Resultado)
        End Function
        
        Public Overloads Sub REGISTROACEPTACIONRECLAMODTEAsync(ByVal RUT As String, ByVal TIPO As Integer, ByVal FOLIO As Integer, ByVal ACCION As String)
            Me.REGISTROACEPTACIONRECLAMODTEAsync(RUT, TIPO, FOLIO, ACCION, Nothing)
        End Sub
        
        Public Overloads Sub REGISTROACEPTACIONRECLAMODTEAsync(ByVal RUT As String, ByVal TIPO As Integer, ByVal FOLIO As Integer, ByVal ACCION As String, ByVal userState As Object)
            If (Me.REGISTROACEPTACIONRECLAMODTEOperationCompleted Is Nothing) Then
                Me.REGISTROACEPTACIONRECLAMODTEOperationCompleted = AddressOf Me.OnREGISTROACEPTACIONRECLAMODTEOperationCompleted
            End If
            ' Four values with ACCION last, matching the blocking method.
            Me.InvokeAsync("REGISTROACEPTACIONRECLAMODTE", New Object() {RUT, TIPO, FOLIO, ACCION}, Me.REGISTROACEPTACIONRECLAMODTEOperationCompleted, userState)
        End Sub
        
        Private Sub OnREGISTROACEPTACIONRECLAMODTEOperationCompleted(ByVal arg As Object)
            If (Not (Me.REGISTROACEPTACIONRECLAMODTECompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent REGISTROACEPTACIONRECLAMODTECompleted(Me, New REGISTROACEPTACIONRECLAMODTECompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthHeaderValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/OBTENERFECHARECEPCIONENSII", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function OBTENERFECHARECEPCIONENSII(ByVal RUT As String, ByVal TIPO As Integer, ByVal FOLIO As Integer) As FechasSII
            ' Same three arguments as OBTENERHISTORIALDTESII, but the reply is read as FechasSII
            ' instead of Resultado.
            Dim results() As Object = Me.Invoke("OBTENERFECHARECEPCIONENSII", New Object() {RUT, TIPO, FOLIO})
            ' Nothing when the reply carried no value.
            Return CType(results(0),FechasSII)
        End Function
        
        Public Overloads Sub OBTENERFECHARECEPCIONENSIIAsync(ByVal RUT As String, ByVal TIPO As Integer, ByVal FOLIO As Integer)
            Me.OBTENERFECHARECEPCIONENSIIAsync(RUT, TIPO, FOLIO, Nothing)
        End Sub
        
        Public Overloads Sub OBTENERFECHARECEPCIONENSIIAsync(ByVal RUT As String, ByVal TIPO As Integer, ByVal FOLIO As Integer, ByVal userState As Object)
            If (Me.OBTENERFECHARECEPCIONENSIIOperationCompleted Is Nothing) Then
                Me.OBTENERFECHARECEPCIONENSIIOperationCompleted = AddressOf Me.OnOBTENERFECHARECEPCIONENSIIOperationCompleted
            End If
            Me.InvokeAsync("OBTENERFECHARECEPCIONENSII", New Object() {RUT, TIPO, FOLIO}, Me.OBTENERFECHARECEPCIONENSIIOperationCompleted, userState)
        End Sub
        
        Private Sub OnOBTENERFECHARECEPCIONENSIIOperationCompleted(ByVal arg As Object)
            If (Not (Me.OBTENERFECHARECEPCIONENSIICompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Here the first element of Results is a FechasSII rather than a Resultado.
                RaiseEvent OBTENERFECHARECEPCIONENSIICompleted(Me, New OBTENERFECHARECEPCIONENSIICompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthHeaderValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/OBTENERSITUACIONTRIBUTARIATERCEROS", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function OBTENERSITUACIONTRIBUTARIATERCEROS(ByVal RUT As String) As Resultado
            ' A single RUT string; as with every String argument here, its format is not checked
            ' before sending.
            Dim results() As Object = Me.Invoke("OBTENERSITUACIONTRIBUTARIATERCEROS", New Object() {RUT})
            Return CType(results(0),Resultado)
        End Function
        
        Public Overloads Sub OBTENERSITUACIONTRIBUTARIATERCEROSAsync(ByVal RUT As String)
            Me.OBTENERSITUACIONTRIBUTARIATERCEROSAsync(RUT, Nothing)
        End Sub
        
        Public Overloads Sub OBTENERSITUACIONTRIBUTARIATERCEROSAsync(ByVal RUT As String, ByVal userState As Object)
            If (Me.OBTENERSITUACIONTRIBUTARIATERCEROSOperationCompleted Is Nothing) Then
                Me.OBTENERSITUACIONTRIBUTARIATERCEROSOperationCompleted = AddressOf Me.OnOBTENERSITUACIONTRIBUTARIATERCEROSOperationCompleted
            End If
            ' The last operation follows the same lazy-callback and InvokeAsync path as all the
            ' others.
            Me.InvokeAsync("OBTENERSITUACIONTRIBUTARIATERCEROS", New Object() {RUT}, Me.OBTENERSITUACIONTRIBUTARIATERCEROSOperationCompleted, userState)
        End Sub
        
        Private Sub OnOBTENERSITUACIONTRIBUTARIATERCEROSOperationCompleted(ByVal arg As Object)
            If (Not (Me.OBTENERSITUACIONTRIBUTARIATERCEROSCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent OBTENERSITUACIONTRIBUTARIATERCEROSCompleted(Me, New OBTENERSITUACIONTRIBUTARIATERCEROSCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Hides the base method and forwards to it. It targets the pending call started with the
        ''' same userState; the framework then reports that call with Cancelled set in the
        ''' completion data passed to the handler.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Classifies an endpoint as local when its host is localhost, compared without regard to
        ''' case, and its port is 1024 or higher. Examples: host LocalHost on port 8080 gives True;
        ''' localhost on the default HTTP port 80 gives False because 80 is below 1024; a loopback
        ''' IP address gives False because only the host text is compared.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' Nothing and the String.Empty instance return False before any parsing, so an unset
            ' endpoint counts as remote.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' The Uri constructor needs an absolute URI; a relative or malformed string throws
            ' UriFormatException out of this function and so out of the constructor or Url setter
            ' that called it.
            Dim wsUri As System.Uri = New System.Uri(url)
            ' The port is tested first and both tests must hold; the 1024 threshold leaves out
            ' well-known ports such as 80 and 443.
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            ' Every other endpoint, including remote hosts and localhost on ports below 1024, is
            ' treated as remote.
            Return false
        End Function
    End Class
    
End Namespace
