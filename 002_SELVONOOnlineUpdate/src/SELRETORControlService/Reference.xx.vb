Namespace SELRETORControlService
    
    ''' <summary>
    ''' ConfigurationName must match the contract attribute of the client endpoint in configuration,
    ''' or ClientBase finds no endpoint.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.ServiceContractAttribute(ConfigurationName:="SELRETORControlService.IOnlineUpdateService")>  _
    Public Interface IOnlineUpdateService
        
        ''' <summary>
        ''' Action and ReplyAction must equal the server's values; tempuri.org is the namespace used
        ''' when the service sets none.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IOnlineUpdateService/CheckConnectionServer", ReplyAction:="http://tempuri.org/IOnlineUpdateService/CheckConnectionServerResponse")>  _
        Function CheckConnectionServer() As SELVONO.OnlineUpdate.SELRETORControlService.resultDataContract
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IOnlineUpdateService/CheckNewUpdate", ReplyAction:="http://tempuri.org/IOnlineUpdateService/CheckNewUpdateResponse")>  _
        Function CheckNewUpdate(ByVal pApplicationId As String, ByVal pMajor As Integer, ByVal pBuild As Integer, ByVal pRevision As Integer) As SELVONO.OnlineUpdate.SELRETORControlService.resultCheckNewUpdate
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IOnlineUpdateService/getFileUpdate", ReplyAction:="http://tempuri.org/IOnlineUpdateService/getFileUpdateResponse")>  _
        Function getFileUpdate(ByVal pFileRowId As Decimal) As SELVONO.OnlineUpdate.SELRETORControlService.ResultGetFileUpdate
    End Interface
End Namespace
