' Defines the data types used when calling a SOAP web service: a credentials header, a
' three-string result type, and one completion-argument class for each named asynchronous call.
' Each completion class is built with the raw results array, any error, the cancel flag and the
' caller's state object. It exposes the first array element as a typed Result. Reading Result
' first lets the base AsyncCompletedEventArgs rethrow a stored error or report cancellation, so
' handlers should check Error and Cancelled before reading it. Twelve completion classes yield a
' Resultado and nine yield a System.Data.DataSet. Option Strict Off permits the implicit narrowing
' and late binding that strict mode would reject.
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
    ''' Credential header sent with service calls. As a SoapHeader subclass, an instance is written
    ''' into the SOAP envelope's Header element for any web method that declares it through
    ''' SoapHeaderAttribute. XmlRoot puts that element in the same XML namespace as the other
    ''' service types. Serializable lets the four string fields and the attribute array also pass
    ''' through runtime serialization.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/"),  _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/", IsNullable:=false)>  _
    Public Class AuthHeader
        Inherits System.Web.Services.Protocols.SoapHeader
        
        ''' <summary>
        ''' Backing fields hold exactly what the properties assign, with no checks. A field left
        ''' unset stays Nothing, and XmlSerializer omits it from the header rather than writing an
        ''' empty element.
        ''' </summary>
        Private clienteField As String
        
        Private empresaField As String
        
        Private usernameField As String
        
        Private passwordField As String
        
        ''' <summary>
        ''' Collects attributes on the header element that match no declared member, so extra
        ''' attributes in a received header are kept and written back on the next send. Nothing
        ''' means there are none.
        ''' </summary>
        Private anyAttrField() As System.Xml.XmlAttribute
        
        Public Property Cliente() As String
            Get
                Return Me.clienteField
            End Get
            Set
                Me.clienteField = value
            End Set
        End Property
        
        Public Property Empresa() As String
            Get
                Return Me.empresaField
            End Get
            Set
                Me.empresaField = value
            End Set
        End Property
        
        Public Property Username() As String
            Get
                Return Me.usernameField
            End Get
            Set
                Me.usernameField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Stored and emitted exactly as assigned; this class neither transforms nor checks the
        ''' value.
        ''' </summary>
        Public Property Password() As String
            Get
                Return Me.passwordField
            End Get
            Set
                Me.passwordField = value
            End Set
        End Property
        
        ''' <summary>
        ''' XmlAnyAttribute makes XmlSerializer route unmatched attributes into this array when
        ''' reading, and write each array entry out as an attribute when serializing.
        ''' </summary>
        <System.Xml.Serialization.XmlAnyAttributeAttribute()>  _
        Public Property AnyAttr() As System.Xml.XmlAttribute()
            Get
                Return Me.anyAttrField
            End Get
            Set
                Me.anyAttrField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Result shape carried by twelve of the completion classes below: three strings read from
    ''' child elements named after the properties, in the service namespace. It has no XmlRoot, so
    ''' when serialized on its own the root element name falls back to the type name.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class Resultado
        
        ''' <summary>
        ''' A response that lacks one of these elements leaves its field Nothing, so a caller must
        ''' not assume Codigo, Mensaje or Observacion is set.
        ''' </summary>
        Private codigoField As String
        
        Private mensajeField As String
        
        Private observacionField As String
        
        Public Property Codigo() As String
            Get
                Return Me.codigoField
            End Get
            Set
                Me.codigoField = value
            End Set
        End Property
        
        Public Property Mensaje() As String
            Get
                Return Me.mensajeField
            End Get
            Set
                Me.mensajeField = value
            End Set
        End Property
        
        Public Property Observacion() As String
            Get
                Return Me.observacionField
            End Get
            Set
                Me.observacionField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Completion data for the UploadCAF call. The constructor is Friend, so only code in this
    ''' assembly can build it. It is given the results array for the call plus the error, cancel
    ''' flag and user state, which the base class stores and exposes as Error, Cancelled and
    ''' UserState.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class UploadCAFCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Raw response values in order. Result reads only index 0, so any later entries are kept
        ''' but never surfaced.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Keeps the array reference, not a copy, so writes to that array after construction
            ' show through Result.
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Resultado
            Get
                ' RaiseExceptionIfNecessary throws a TargetInvocationException wrapping Error when
                ' the call failed, and an InvalidOperationException when it was cancelled. So
                ' Result never hands back a value from a failed or cancelled call.
                Me.RaiseExceptionIfNecessary
                ' Example: for results = {r} with r a Resultado, this returns r. A Nothing element
                ' returns Nothing, an element of another type throws InvalidCastException, and a
                ' Nothing or empty array throws before the cast is reached.
                Return CType(Me.results(0),Resultado)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion data for ActualizaCAF, same layout as UploadCAF: a Resultado in the first results
    ''' slot behind the base class error and cancellation check.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class ActualizaCAFCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Resultado
            Get
                Me.RaiseExceptionIfNecessary
                ' No cast is attempted until the check above passes, so a faulted call never
                ' surfaces an InvalidCastException here.
                Return CType(Me.results(0),Resultado)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion data for GetConfigCert. Although the name starts with Get, its payload is a
    ''' Resultado, not a DataSet, so handlers read the three Resultado strings.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetConfigCertCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Resultado
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Resultado)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion data for GetConfig, same layout as GetConfigCert. Test Error and Cancelled first,
    ''' because reading Result after a failed call throws instead of returning Nothing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetConfigCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Resultado
            Get
                Me.RaiseExceptionIfNecessary
                ' The user state passed to the base constructor is not part of the result; a
                ' handler reads it from UserState, and that stays readable even when this getter
                ' throws.
                Return CType(Me.results(0),Resultado)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion data for UploadCert, returning the first results element cast to Resultado.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class UploadCertCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Resultado
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Resultado)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion data for RegDatosIntercambio. userState goes straight to the base class, so the
    ''' object supplied when the call started is what a handler sees as UserState, which lets
    ''' overlapping calls be told apart.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class RegDatosIntercambioCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Resultado
            Get
                Me.RaiseExceptionIfNecessary
                ' Every read repeats the check and the cast; nothing is cached, so repeated reads
                ' of a failed call keep throwing.
                Return CType(Me.results(0),Resultado)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion data for UploadLogo; its Result is a Resultado taken from index 0.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class UploadLogoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Resultado
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Resultado)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion data for UploadEnvioManual, with the same Friend construction and Resultado
    ''' payload as the other upload completions.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class UploadEnvioManualCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Resultado
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Resultado)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' First of the DataSet completions. Result casts the first results element to
    ''' System.Data.DataSet, so the handler gets whatever tables and rows the response carried. A
    ''' Nothing element yields Nothing, not an empty DataSet.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class BuscarRecepcionesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As System.Data.DataSet
            Get
                Me.RaiseExceptionIfNecessary
                ' The cast only checks the type and does not copy the DataSet. Edits made through
                ' Result change the same instance that later reads return.
                Return CType(Me.results(0),System.Data.DataSet)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion data for BuscarRecepcionesEstado; its Result is a DataSet read from index 0.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class BuscarRecepcionesEstadoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As System.Data.DataSet
            Get
                Me.RaiseExceptionIfNecessary
                ' A handler that iterates Tables should first confirm the returned DataSet is not
                ' Nothing, since the cast passes Nothing through unchanged.
                Return CType(Me.results(0),System.Data.DataSet)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion data for BuscarRecepcionesEstadoPeriodo, laid out the same as
    ''' BuscarRecepcionesEstado, with a DataSet result.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class BuscarRecepcionesEstadoPeriodoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As System.Data.DataSet
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),System.Data.DataSet)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion data for DescartarRecepcion. Its Result is a Resultado again, not a DataSet.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class DescartarRecepcionCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Resultado
            Get
                Me.RaiseExceptionIfNecessary
                ' Throws before reading index 0 when the stored Error is set or the call was
                ' cancelled.
                Return CType(Me.results(0),Resultado)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion data for ActualizaSubEstadoDeRecepcion, returning a Resultado from the first
    ''' results slot.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class ActualizaSubEstadoDeRecepcionCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Resultado
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Resultado)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion data for ObtenerPDFRecibido. Result is a Resultado, not a byte array or stream,
    ''' so whatever the call returns reaches the handler only through the three string properties.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class ObtenerPDFRecibidoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Resultado
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Resultado)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion data for BuscarEmisor; its Result is a DataSet.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class BuscarEmisorCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As System.Data.DataSet
            Get
                Me.RaiseExceptionIfNecessary
                ' Same guard, then a cast of element 0 to DataSet. A Resultado in that slot would
                ' throw InvalidCastException rather than convert.
                Return CType(Me.results(0),System.Data.DataSet)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion data for BuscarDTECab, returning a DataSet from index 0.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class BuscarDTECabCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As System.Data.DataSet
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),System.Data.DataSet)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion data for BuscarParametros; its Result is a DataSet under the same error and
    ''' cancellation guard.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class BuscarParametrosCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As System.Data.DataSet
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),System.Data.DataSet)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion data for BuscarConciliacionSII, returning a DataSet.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class BuscarConciliacionSIICompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As System.Data.DataSet
            Get
                Me.RaiseExceptionIfNecessary
                ' Reading Result on a cancelled call throws InvalidOperationException, so
                ' cancellation must be checked through Cancelled rather than by testing Result for
                ' Nothing.
                Return CType(Me.results(0),System.Data.DataSet)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion data for BuscarDocumentosEmitidos; its Result is a DataSet taken from the first
    ''' results slot.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class BuscarDocumentosEmitidosCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As System.Data.DataSet
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),System.Data.DataSet)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion data for getArchivosProcesoEmision. Its Result is a Resultado read with the same
    ''' check-then-cast sequence as the others.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class getArchivosProcesoEmisionCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Resultado
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Resultado)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion data for ImportarRegistroCV. Unlike the upload calls, which return a Resultado,
    ''' its Result is a DataSet.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class ImportarRegistroCVCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As System.Data.DataSet
            Get
                Me.RaiseExceptionIfNecessary
                ' As in every Result getter here, a stored error or a cancellation throws before
                ' index 0 is read.
                Return CType(Me.results(0),System.Data.DataSet)
            End Get
        End Property
    End Class
    
End Namespace
