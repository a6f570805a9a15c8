Option Strict On
Option Explicit On


Namespace WS_Actualizador
    
    ''' <summary>
    ''' The TraerArchivos request: the version the updater holds (VELTEVIK_VELTEVIKVersion), in
    ''' the body element TraerArchivos of http://tempuri.org/.
    ''' </summary>
    <System.ServiceModel.MessageContractAttribute(WrapperName:="TraerArchivos", WrapperNamespace:="http://tempuri.org/", IsWrapped:=True)>  _
    Partial Public Class TraerArchivosRequest
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public version As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal version As String)
            MyBase.New
            Me.version = version
        End Sub
    End Class
    
    ''' <summary>
    ''' The TraerArchivos answer: the names of the files the server holds for that version, one a
    ''' line.
    ''' </summary>
    <System.ServiceModel.MessageContractAttribute(WrapperName:="TraerArchivosResponse", WrapperNamespace:="http://tempuri.org/", IsWrapped:=True)>  _
    Partial Public Class TraerArchivosResponse
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public TraerArchivosResult As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal TraerArchivosResult As String)
            MyBase.New
            Me.TraerArchivosResult = TraerArchivosResult
        End Sub
    End Class
    
    ''' <summary>
    ''' Client of ServiceSoap over the endpoint for WS_Actualizador.ServiceSoap in App.config
    ''' (system.serviceModel/client), or over the binding and address it is given.
    ''' </summary>
    Partial Public Class ServiceSoapClient
        Inherits System.ServiceModel.ClientBase(Of ActualizadorAPP.WS_Actualizador.ServiceSoap)
        Implements ActualizadorAPP.WS_Actualizador.ServiceSoap
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(binding, remoteAddress)
        End Sub
        
        Public Function TraerArchivos(ByVal request As ActualizadorAPP.WS_Actualizador.TraerArchivosRequest) As ActualizadorAPP.WS_Actualizador.TraerArchivosResponse Implements ActualizadorAPP.WS_Actualizador.ServiceSoap.TraerArchivos
            Return MyBase.Channel.TraerArchivos(request)
        End Function
    End Class
    
End Namespace
