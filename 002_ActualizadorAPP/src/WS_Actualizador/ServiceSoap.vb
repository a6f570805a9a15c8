' WCF service contract for a SOAP client with one operation, TraerArchivos, which exchanges
' message-contract request and response types.
Option Strict On
Option Explicit On


Namespace WS_Actualizador
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.ServiceContractAttribute(ConfigurationName:="WS_Actualizador.ServiceSoap")>  _
    Public Interface ServiceSoap
        
        ''' <summary>
        ''' ReplyAction "*" lets the proxy accept a reply carrying any action.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/TraerArchivos", ReplyAction:="*")>  _
        Function TraerArchivos(ByVal request As ActualizadorAPP.WS_Actualizador.TraerArchivosRequest) As ActualizadorAPP.WS_Actualizador.TraerArchivosResponse
    End Interface
    
End Namespace
