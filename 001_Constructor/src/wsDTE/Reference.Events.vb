' Declares fourteen delegate types, one for each named operation of the wsDTE service client, each
' fixing the signature a handler must have: the sender, and an e of the CompletedEventArgs type
' named after the same operation. Nothing here holds state or runs. Because each delegate names
' its own args type, a handler written for one operation does not fit another's delegate unless
' its e parameter also accepts that operation's type, and the plain and V2 operations are no
' exception. Option Strict Off allows implicit narrowing and late binding in this file, but these
' declarations use neither.
Option Strict Off
Option Explicit On

Namespace wsDTE
    
    ''' <summary>
    ''' GeneratedCodeAttribute is metadata only and changes no behaviour. Renaming a delegate here
    ''' breaks every event, variable or handler declared with that type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub EnviaRecepcionMercaderiasCompletedEventHandler(ByVal sender As Object, ByVal e As EnviaRecepcionMercaderiasCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub GENERAARCHIVOCESIONCompletedEventHandler(ByVal sender As Object, ByVal e As GENERAARCHIVOCESIONCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub GENERAARCHIVOCESIONV2CompletedEventHandler(ByVal sender As Object, ByVal e As GENERAARCHIVOCESIONV2CompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub GENERAARCHIVOCESIONXMLENVIOCompletedEventHandler(ByVal sender As Object, ByVal e As GENERAARCHIVOCESIONXMLENVIOCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub GENERAARCHIVOCESIONXMLENVIOV2CompletedEventHandler(ByVal sender As Object, ByVal e As GENERAARCHIVOCESIONXMLENVIOV2CompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub GENERAARCHIVORECESIONV2CompletedEventHandler(ByVal sender As Object, ByVal e As GENERAARCHIVORECESIONV2CompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub GENERAARCHIVOXMLENVIOCompletedEventHandler(ByVal sender As Object, ByVal e As GENERAARCHIVOXMLENVIOCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub GeneraPDFCompletedEventHandler(ByVal sender As Object, ByVal e As GeneraPDFCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub GeneraPDFGenericoCompletedEventHandler(ByVal sender As Object, ByVal e As GeneraPDFGenericoCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub GeneraPDFV2CompletedEventHandler(ByVal sender As Object, ByVal e As GeneraPDFV2CompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub OBTENERFECHARECEPCIONENSIICompletedEventHandler(ByVal sender As Object, ByVal e As OBTENERFECHARECEPCIONENSIICompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub OBTENERHISTORIALDTESIICompletedEventHandler(ByVal sender As Object, ByVal e As OBTENERHISTORIALDTESIICompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub OBTENERSITUACIONTRIBUTARIATERCEROSCompletedEventHandler(ByVal sender As Object, ByVal e As OBTENERSITUACIONTRIBUTARIATERCEROSCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub REGISTROACEPTACIONRECLAMODTECompletedEventHandler(ByVal sender As Object, ByVal e As REGISTROACEPTACIONRECLAMODTECompletedEventArgs)
    
End Namespace
