' Declares one public callback delegate type for each remote operation's completion in a second
' group of operations, each pairing an Object sender with its own CompletedEventArgs class
' declared elsewhere in the namespace. A handler of the matching type is attached before an
' operation starts and is invoked with that operation's outcome. None of the delegates holds state
' or depends on another, so they can be attached and invoked in any order. Option Strict Off
' relaxes narrowing conversions and allows late binding for code in this file only.
Option Strict Off
Option Explicit On

Imports System
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace wsDTECFG
    
    ''' <summary>
    ''' A handler for this delegate, like those below, may omit both parameters or declare the
    ''' second as Object under relaxed delegate conversion, letting one method be attached to
    ''' several of these delegate types.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub ActualizaCAFCompletedEventHandler(ByVal sender As Object, ByVal e As ActualizaCAFCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub ActualizaSubEstadoDeRecepcionCompletedEventHandler(ByVal sender As Object, ByVal e As ActualizaSubEstadoDeRecepcionCompletedEventArgs)
    
    ''' <summary>
    ''' The Buscar delegates from here on each use a different args class; a handler typed for one
    ''' of them cannot be attached to another unless it takes its second parameter as Object.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub BuscarConciliacionSIICompletedEventHandler(ByVal sender As Object, ByVal e As BuscarConciliacionSIICompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub BuscarDTECabCompletedEventHandler(ByVal sender As Object, ByVal e As BuscarDTECabCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub BuscarDocumentosEmitidosCompletedEventHandler(ByVal sender As Object, ByVal e As BuscarDocumentosEmitidosCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub BuscarEmisorCompletedEventHandler(ByVal sender As Object, ByVal e As BuscarEmisorCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub BuscarParametrosCompletedEventHandler(ByVal sender As Object, ByVal e As BuscarParametrosCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub BuscarRecepcionesCompletedEventHandler(ByVal sender As Object, ByVal e As BuscarRecepcionesCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub BuscarRecepcionesEstadoCompletedEventHandler(ByVal sender As Object, ByVal e As BuscarRecepcionesEstadoCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub BuscarRecepcionesEstadoPeriodoCompletedEventHandler(ByVal sender As Object, ByVal e As BuscarRecepcionesEstadoPeriodoCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub DescartarRecepcionCompletedEventHandler(ByVal sender As Object, ByVal e As DescartarRecepcionCompletedEventArgs)
    
    ''' <summary>
    ''' GetConfigCert and GetConfig have distinct delegate types even though one name extends the
    ''' other, so attaching the wrong handler is a compile error when the delegate types are
    ''' checked.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub GetConfigCertCompletedEventHandler(ByVal sender As Object, ByVal e As GetConfigCertCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub GetConfigCompletedEventHandler(ByVal sender As Object, ByVal e As GetConfigCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub ImportarRegistroCVCompletedEventHandler(ByVal sender As Object, ByVal e As ImportarRegistroCVCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub ObtenerPDFRecibidoCompletedEventHandler(ByVal sender As Object, ByVal e As ObtenerPDFRecibidoCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub RegDatosIntercambioCompletedEventHandler(ByVal sender As Object, ByVal e As RegDatosIntercambioCompletedEventArgs)
    
    ''' <summary>
    ''' The four Upload delegates share the same two-parameter shape and differ only in their args
    ''' type, which is what determines the result a handler can read without casting.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub UploadCAFCompletedEventHandler(ByVal sender As Object, ByVal e As UploadCAFCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub UploadCertCompletedEventHandler(ByVal sender As Object, ByVal e As UploadCertCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub UploadEnvioManualCompletedEventHandler(ByVal sender As Object, ByVal e As UploadEnvioManualCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub UploadLogoCompletedEventHandler(ByVal sender As Object, ByVal e As UploadLogoCompletedEventArgs)
    
    ''' <summary>
    ''' Visual Basic names ignore case, so a new delegate named
    ''' GetArchivosProcesoEmisionCompletedEventHandler would collide with this one.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub getArchivosProcesoEmisionCompletedEventHandler(ByVal sender As Object, ByVal e As getArchivosProcesoEmisionCompletedEventArgs)
    
End Namespace
