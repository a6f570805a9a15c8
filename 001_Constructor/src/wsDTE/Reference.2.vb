' Declares one public callback delegate type for each remote operation's completion, each taking
' the raising object as Object and an operation-specific CompletedEventArgs class declared
' elsewhere in the namespace. A caller starts an operation, attaches a handler of the matching
' delegate type, and receives the outcome when that delegate is invoked. The delegates share no
' state and need no call order among themselves; each only fixes the shape a handler must have.
' Option Strict Off permits implicit narrowing conversions and late binding, but only for code
' written in this file.
Option Strict Off
Option Explicit On

Imports System
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace wsDTE
    
    ''' <summary>
    ''' Visual Basic relaxed delegate conversion lets a handler for this or any delegate below omit
    ''' both parameters, or declare the second one as Object, so one handler method can be attached
    ''' to several of these delegate types at once.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub RecuperarHistorialDTECompletedEventHandler(ByVal sender As Object, ByVal e As RecuperarHistorialDTECompletedEventArgs)
    
    ''' <summary>
    ''' The sender parameter is typed Object, so a handler that needs the raising object must
    ''' convert it; a DirectCast to the wrong type there throws InvalidCastException.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub RecuperarRecepcionesCompletedEventHandler(ByVal sender As Object, ByVal e As RecuperarRecepcionesCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub RecuperarXMLAcuseMercaderiaCompletedEventHandler(ByVal sender As Object, ByVal e As RecuperarXMLAcuseMercaderiaCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub RecuperarXMLRecepcionCompletedEventHandler(ByVal sender As Object, ByVal e As RecuperarXMLRecepcionCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub ValidarDTECompletedEventHandler(ByVal sender As Object, ByVal e As ValidarDTECompletedEventArgs)
    
    ''' <summary>
    ''' This delegate and the next differ only in their second parameter's type, so a handler
    ''' declared with enviaDTECompletedEventArgs cannot be attached where
    ''' enviaDTEsCompletedEventHandler is expected unless it uses one of the relaxed forms.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub enviaDTECompletedEventHandler(ByVal sender As Object, ByVal e As enviaDTECompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub enviaDTEsCompletedEventHandler(ByVal sender As Object, ByVal e As enviaDTEsCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub enviaLibroCompletedEventHandler(ByVal sender As Object, ByVal e As enviaLibroCompletedEventArgs)
    
    ''' <summary>
    ''' Visual Basic type names are case-insensitive, so adding a delegate whose name differs from
    ''' an existing one only by letter case, such as EstadoDTECompletedEventHandler, is a duplicate
    ''' declaration and fails to compile.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub estadoDTECompletedEventHandler(ByVal sender As Object, ByVal e As estadoDTECompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub estadoEnvioCompletedEventHandler(ByVal sender As Object, ByVal e As estadoEnvioCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub generaDTECompletedEventHandler(ByVal sender As Object, ByVal e As generaDTECompletedEventArgs)
    
    ''' <summary>
    ''' The four generaLibro delegates that follow each name a separate args class, so code that
    ''' handles their results cannot assume those results share a type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub generaLibroCompraTotalCompletedEventHandler(ByVal sender As Object, ByVal e As generaLibroCompraTotalCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub generaLibroGuiaTotalCompletedEventHandler(ByVal sender As Object, ByVal e As generaLibroGuiaTotalCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub generaLibroVentaManualTotalCompletedEventHandler(ByVal sender As Object, ByVal e As generaLibroVentaManualTotalCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub generaLibroVentaTotalCompletedEventHandler(ByVal sender As Object, ByVal e As generaLibroVentaTotalCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub generaRepcionMercaderiasCompletedEventHandler(ByVal sender As Object, ByVal e As generaRepcionMercaderiasCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub generaRespuestaAprobComercialCompletedEventHandler(ByVal sender As Object, ByVal e As generaRespuestaAprobComercialCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub generaRespuestaIntercambioCompletedEventHandler(ByVal sender As Object, ByVal e As generaRespuestaIntercambioCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub getDocumentoXMLCompletedEventHandler(ByVal sender As Object, ByVal e As getDocumentoXMLCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub getLibroXMLCompletedEventHandler(ByVal sender As Object, ByVal e As getLibroXMLCompletedEventArgs)
    
    ''' <summary>
    ''' Because every delegate here is Public, renaming one or changing its parameters breaks all
    ''' code outside this file that declares handlers or variables of that type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub vistoBuenoDTECompletedEventHandler(ByVal sender As Object, ByVal e As vistoBuenoDTECompletedEventArgs)
    
End Namespace
