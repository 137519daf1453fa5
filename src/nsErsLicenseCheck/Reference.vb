' Declares a licence and version service contract, plus a client proxy that sends each call to the
' remote service over a WCF channel. The interface lists every remote operation twice: once as a
' blocking call and once returning a Task. Both forms carry the same Action and ReplyAction, so
' each pair is one SOAP message exchange. The client inherits ClientBase, which builds the channel
' from a configured or supplied endpoint. Each client method passes its arguments straight to that
' channel and returns the reply as it comes back. Beyond that channel the methods share no state,
' and no order among the operations is enforced.
Namespace nsErsLicenseCheck
    
    ''' <summary>
    ''' The ConfigurationName must match the contract attribute of an endpoint in the application
    ''' configuration, or the configuration-based constructors below cannot find an endpoint for
    ''' this contract.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.ServiceContractAttribute(ConfigurationName:="nsErsLicenseCheck.IErsLicenseCheck")>  _
    Public Interface IErsLicenseCheck
        
        ''' <summary>
        ''' Sends the order number, licence key and checksum as one request and returns the Boolean
        ''' from the reply. The client neither computes nor checks the checksum; every operation
        ''' forwards it unchanged.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IErsLicenseCheck/PublishLicenseKey", ReplyAction:="http://tempuri.org/IErsLicenseCheck/PublishLicenseKeyResponse")>  _
        Function PublishLicenseKey(ByVal orderNumber As String, ByVal licenseKey As String, ByVal checkSum As String) As Boolean
        
        ''' <summary>
        ''' This reuses the exact Action of the blocking form above, so WCF treats it as the same
        ''' operation. The server sees one message either way; only the calling thread's wait
        ''' differs.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IErsLicenseCheck/PublishLicenseKey", ReplyAction:="http://tempuri.org/IErsLicenseCheck/PublishLicenseKeyResponse")>  _
        Function PublishLicenseKeyAsync(ByVal orderNumber As String, ByVal licenseKey As String, ByVal checkSum As String) As System.Threading.Tasks.Task(Of Boolean)
        
        ''' <summary>
        ''' Takes only the key and a checksum, with no order number, so the service is addressed by
        ''' the key string alone.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IErsLicenseCheck/ReleaseLicenseKey", ReplyAction:="http://tempuri.org/IErsLicenseCheck/ReleaseLicenseKeyResponse")>  _
        Function ReleaseLicenseKey(ByVal licenseKey As String, ByVal checkSum As String) As Boolean
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IErsLicenseCheck/ReleaseLicenseKey", ReplyAction:="http://tempuri.org/IErsLicenseCheck/ReleaseLicenseKeyResponse")>  _
        Function ReleaseLicenseKeyAsync(ByVal licenseKey As String, ByVal checkSum As String) As System.Threading.Tasks.Task(Of Boolean)
        
        ''' <summary>
        ''' The challenge code supplied by the caller travels with the key, and the service's String
        ''' reply is returned as is; the client adds no parsing or validation.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IErsLicenseCheck/GetActivationCode", ReplyAction:="http://tempuri.org/IErsLicenseCheck/GetActivationCodeResponse")>  _
        Function GetActivationCode(ByVal licenseKey As String, ByVal challengeCode As String, ByVal checksum As String) As String
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IErsLicenseCheck/GetActivationCode", ReplyAction:="http://tempuri.org/IErsLicenseCheck/GetActivationCodeResponse")>  _
        Function GetActivationCodeAsync(ByVal licenseKey As String, ByVal challengeCode As String, ByVal checksum As String) As System.Threading.Tasks.Task(Of String)
        
        ''' <summary>
        ''' The array is built from the SOAP reply, so callers should allow for it being empty or
        ''' Nothing instead of assuming at least one entry.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IErsLicenseCheck/GetLicenseList", ReplyAction:="http://tempuri.org/IErsLicenseCheck/GetLicenseListResponse")>  _
        Function GetLicenseList(ByVal checkSum As String) As String()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IErsLicenseCheck/GetLicenseList", ReplyAction:="http://tempuri.org/IErsLicenseCheck/GetLicenseListResponse")>  _
        Function GetLicenseListAsync(ByVal checkSum As String) As System.Threading.Tasks.Task(Of String())
        
        ''' <summary>
        ''' System.Version is serialised as a data contract, so its component fields travel to the
        ''' service and a new Version is built on the other side.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IErsLicenseCheck/PublishLatestVersion", ReplyAction:="http://tempuri.org/IErsLicenseCheck/PublishLatestVersionResponse")>  _
        Function PublishLatestVersion(ByVal v As System.Version, ByVal checkSum As String) As Boolean
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IErsLicenseCheck/PublishLatestVersion", ReplyAction:="http://tempuri.org/IErsLicenseCheck/PublishLatestVersionResponse")>  _
        Function PublishLatestVersionAsync(ByVal v As System.Version, ByVal checkSum As String) As System.Threading.Tasks.Task(Of Boolean)
        
        ''' <summary>
        ''' The Version is rebuilt from the reply message, so the caller gets a fresh object and not
        ''' one shared with any other call.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IErsLicenseCheck/GetLatestVersion", ReplyAction:="http://tempuri.org/IErsLicenseCheck/GetLatestVersionResponse")>  _
        Function GetLatestVersion(ByVal checkSum As String) As System.Version
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IErsLicenseCheck/GetLatestVersion", ReplyAction:="http://tempuri.org/IErsLicenseCheck/GetLatestVersionResponse")>  _
        Function GetLatestVersionAsync(ByVal checkSum As String) As System.Threading.Tasks.Task(Of System.Version)
        
        ''' <summary>
        ''' Returns the String from the reply without checking it; callers that open it should
        ''' validate it themselves.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IErsLicenseCheck/GetLatestUpdateLink", ReplyAction:="http://tempuri.org/IErsLicenseCheck/GetLatestUpdateLinkResponse")>  _
        Function GetLatestUpdateLink(ByVal checkSum As String) As String
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IErsLicenseCheck/GetLatestUpdateLink", ReplyAction:="http://tempuri.org/IErsLicenseCheck/GetLatestUpdateLinkResponse")>  _
        Function GetLatestUpdateLinkAsync(ByVal checkSum As String) As System.Threading.Tasks.Task(Of String)
    End Interface
    
    ''' <summary>
    ''' Each instance owns one channel through ClientBase. A failed call can leave that channel
    ''' faulted, after which further calls on the same instance fail, so a new client is needed.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class ErsLicenseCheckClient
        Inherits System.ServiceModel.ClientBase(Of Brisazo.nsErsLicenseCheck.IErsLicenseCheck)
        Implements Brisazo.nsErsLicenseCheck.IErsLicenseCheck
        
        ''' <summary>
        ''' With no arguments, ClientBase looks up the endpoint for the contract named in
        ''' ConfigurationName from application configuration.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Picks a named endpoint element from configuration, so the contract can be reached
        ''' through more than one configured binding.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String)
            MyBase.New(endpointConfigurationName)
        End Sub
        
        ''' <summary>
        ''' Keeps the configured binding but replaces its address with this string, which is parsed
        ''' into an endpoint address.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As String)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Same as the string overload, but the address is already an EndpointAddress, so no string
        ''' parsing takes place here.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Needs no configuration file: the caller supplies both the binding and the address in
        ''' code.
        ''' </summary>
        Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(binding, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Blocks the calling thread until the reply arrives or the binding's send timeout expires,
        ''' which surfaces as an exception rather than a False result.
        ''' </summary>
        Public Function PublishLicenseKey(ByVal orderNumber As String, ByVal licenseKey As String, ByVal checkSum As String) As Boolean Implements Brisazo.nsErsLicenseCheck.IErsLicenseCheck.PublishLicenseKey
            Return MyBase.Channel.PublishLicenseKey(orderNumber, licenseKey, checkSum)
        End Function
        
        ''' <summary>
        ''' Returns at once with a Task; a timeout or fault is raised when the Task is awaited, not
        ''' at this call.
        ''' </summary>
        Public Function PublishLicenseKeyAsync(ByVal orderNumber As String, ByVal licenseKey As String, ByVal checkSum As String) As System.Threading.Tasks.Task(Of Boolean) Implements Brisazo.nsErsLicenseCheck.IErsLicenseCheck.PublishLicenseKeyAsync
            Return MyBase.Channel.PublishLicenseKeyAsync(orderNumber, licenseKey, checkSum)
        End Function
        
        Public Function ReleaseLicenseKey(ByVal licenseKey As String, ByVal checkSum As String) As Boolean Implements Brisazo.nsErsLicenseCheck.IErsLicenseCheck.ReleaseLicenseKey
            Return MyBase.Channel.ReleaseLicenseKey(licenseKey, checkSum)
        End Function
        
        Public Function ReleaseLicenseKeyAsync(ByVal licenseKey As String, ByVal checkSum As String) As System.Threading.Tasks.Task(Of Boolean) Implements Brisazo.nsErsLicenseCheck.IErsLicenseCheck.ReleaseLicenseKeyAsync
            Return MyBase.Channel.ReleaseLicenseKeyAsync(licenseKey, checkSum)
        End Function
        
        Public Function GetActivationCode(ByVal licenseKey As String, ByVal challengeCode As String, ByVal checksum As String) As String Implements Brisazo.nsErsLicenseCheck.IErsLicenseCheck.GetActivationCode
            Return MyBase.Channel.GetActivationCode(licenseKey, challengeCode, checksum)
        End Function
        
        Public Function GetActivationCodeAsync(ByVal licenseKey As String, ByVal challengeCode As String, ByVal checksum As String) As System.Threading.Tasks.Task(Of String) Implements Brisazo.nsErsLicenseCheck.IErsLicenseCheck.GetActivationCodeAsync
            Return MyBase.Channel.GetActivationCodeAsync(licenseKey, challengeCode, checksum)
        End Function
        
        ''' <summary>
        ''' Only the checksum is sent, so whatever selects the returned list is decided by the
        ''' service from that one value.
        ''' </summary>
        Public Function GetLicenseList(ByVal checkSum As String) As String() Implements Brisazo.nsErsLicenseCheck.IErsLicenseCheck.GetLicenseList
            Return MyBase.Channel.GetLicenseList(checkSum)
        End Function
        
        Public Function GetLicenseListAsync(ByVal checkSum As String) As System.Threading.Tasks.Task(Of String()) Implements Brisazo.nsErsLicenseCheck.IErsLicenseCheck.GetLicenseListAsync
            Return MyBase.Channel.GetLicenseListAsync(checkSum)
        End Function
        
        ''' <summary>
        ''' Passes the Version object straight to the channel; if it is Nothing, that value goes
        ''' into the message as is, and the service decides how to treat it.
        ''' </summary>
        Public Function PublishLatestVersion(ByVal v As System.Version, ByVal checkSum As String) As Boolean Implements Brisazo.nsErsLicenseCheck.IErsLicenseCheck.PublishLatestVersion
            Return MyBase.Channel.PublishLatestVersion(v, checkSum)
        End Function
        
        Public Function PublishLatestVersionAsync(ByVal v As System.Version, ByVal checkSum As String) As System.Threading.Tasks.Task(Of Boolean) Implements Brisazo.nsErsLicenseCheck.IErsLicenseCheck.PublishLatestVersionAsync
            Return MyBase.Channel.PublishLatestVersionAsync(v, checkSum)
        End Function
        
        ''' <summary>
        ''' A Boolean-free reply, so a service failure cannot show up as a False here; it arrives as
        ''' a fault exception from the channel.
        ''' </summary>
        Public Function GetLatestVersion(ByVal checkSum As String) As System.Version Implements Brisazo.nsErsLicenseCheck.IErsLicenseCheck.GetLatestVersion
            Return MyBase.Channel.GetLatestVersion(checkSum)
        End Function
        
        Public Function GetLatestVersionAsync(ByVal checkSum As String) As System.Threading.Tasks.Task(Of System.Version) Implements Brisazo.nsErsLicenseCheck.IErsLicenseCheck.GetLatestVersionAsync
            Return MyBase.Channel.GetLatestVersionAsync(checkSum)
        End Function
        
        ''' <summary>
        ''' Like the other blocking members, this holds the caller's thread for the full round trip,
        ''' which matters if it is called from a UI thread.
        ''' </summary>
        Public Function GetLatestUpdateLink(ByVal checkSum As String) As String Implements Brisazo.nsErsLicenseCheck.IErsLicenseCheck.GetLatestUpdateLink
            Return MyBase.Channel.GetLatestUpdateLink(checkSum)
        End Function
        
        ''' <summary>
        ''' This is the last member; like every other client method, it adds no logic beyond
        ''' forwarding to Channel, so any new service operation needs a matching interface member
        ''' and forwarding method here.
        ''' </summary>
        Public Function GetLatestUpdateLinkAsync(ByVal checkSum As String) As System.Threading.Tasks.Task(Of String) Implements Brisazo.nsErsLicenseCheck.IErsLicenseCheck.GetLatestUpdateLinkAsync
            Return MyBase.Channel.GetLatestUpdateLinkAsync(checkSum)
        End Function
    End Class
End Namespace
