' Delegates for the completion events of the session service's asynchronous Login, MarcarActividad
' and RegristroVigente calls; each handler receives the sender and an event-args object carrying
' that call's outcome.
Option Strict Off
Option Explicit On

Namespace WCF_Session
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440")>  _
    Public Delegate Sub LoginCompletedEventHandler(ByVal sender As Object, ByVal e As LoginCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440")>  _
    Public Delegate Sub MarcarActividadCompletedEventHandler(ByVal sender As Object, ByVal e As MarcarActividadCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440")>  _
    Public Delegate Sub RegristroVigenteCompletedEventHandler(ByVal sender As Object, ByVal e As RegristroVigenteCompletedEventArgs)
    
End Namespace
