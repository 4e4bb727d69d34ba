Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace mserverVersionWS
    
    ''' <summary>
    ''' SOAP client for a version service. GetVersion sends one IMEI string and gets back a
    ''' VersionResult with an error code and a version byte, either by blocking or through
    ''' GetVersionAsync and the GetVersionCompleted event. Credential handling follows the same Url
    ''' and UseDefaultCredentials rules as the other clients.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="VersionWebServiceSoap", [Namespace]:="https://ms1.velvavan.com/")>  _
    Public Class VersionWebService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Assigned once, on the first GetVersionAsync call.
        ''' </summary>
        Private GetVersionOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' False only while default credentials come from the local-URL check in New.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        '''<remarks/>
        Public Sub New()
            MyBase.New
            ' The address comes from application settings and goes through the Url setter.
            Me.Url = My.Settings.SelraLin_mserverVersionWS_VersionWebService
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                Me.UseDefaultCredentials = true
                ' Must follow the line above, which set the flag to true through the shadowed
                ' setter.
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' Example: if the client starts on localhost port 5000 and is then pointed at a
                ' remote host, default credentials are turned off. Had the caller set them, they
                ' would stay.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    MyBase.UseDefaultCredentials = false
                End If
                MyBase.Url = value
            End Set
        End Property
        
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                ' Locks in the caller's choice, so later Url changes leave credentials alone.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        '''<remarks/>
        Public Event GetVersionCompleted As GetVersionCompletedEventHandler
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://ms1.velvavan.com/GetVersion", RequestNamespace:="https://ms1.velvavan.com/", ResponseNamespace:="https://ms1.velvavan.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetVersion(ByVal IMEI As String) As VersionResult
            ' The reply element is deserialized into VersionResult. A call that fails at the
            ' transport or SOAP level throws rather than returning an error code.
            Dim results() As Object = Me.Invoke("GetVersion", New Object() {IMEI})
            Return CType(results(0),VersionResult)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetVersionAsync(ByVal IMEI As String)
            Me.GetVersionAsync(IMEI, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetVersionAsync(ByVal IMEI As String, ByVal userState As Object)
            If (Me.GetVersionOperationCompleted Is Nothing) Then
                Me.GetVersionOperationCompleted = AddressOf Me.OnGetVersionOperationCompleted
            End If
            ' Returns immediately, and results and errors are delivered through
            ' GetVersionCompleted.
            Me.InvokeAsync("GetVersion", New Object() {IMEI}, Me.GetVersionOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetVersionOperationCompleted(ByVal arg As Object)
            ' GetVersionCompletedEvent is the event's backing delegate, and Nothing means there is
            ' no subscriber.
            If (Not (Me.GetVersionCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetVersionCompleted(Me, New GetVersionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            ' Cancellation is matched by the userState given to GetVersionAsync.
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Returns True only for host localhost, compared without case, on a port of 1024 or
        ''' higher. Nothing and empty strings return False before any parsing.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3082"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://ms1.velvavan.com/")>  _
    Public Class VersionResult
        
        ''' <summary>
        ''' An absent element leaves this at 0, which is NO_ERROR, so a missing code reads as
        ''' success.
        ''' </summary>
        Private errorCodeField As SettingsErrors
        
        ''' <summary>
        ''' Declared as a Byte, so the version is limited to 0 through 255.
        ''' </summary>
        Private versionField As Byte
        
        '''<remarks/>
        Public Property ErrorCode() As SettingsErrors
            Get
                Return Me.errorCodeField
            End Get
            Set
                Me.errorCodeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Version() As Byte
            Get
                Return Me.versionField
            End Get
            Set
                Me.versionField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3082"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://ms1.velvavan.com/")>  _
    Public Enum SettingsErrors
        
        '''<remarks/>
        NO_ERROR = 0
        
        '''<remarks/>
        WRONG_USER_PASS = 1
        
        '''<remarks/>
        NOT_ACTIVATED = 2
        
        '''<remarks/>
        EXCEPTION = 3
    End Enum
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053")>  _
    Public Delegate Sub GetVersionCompletedEventHandler(ByVal sender As Object, ByVal e As GetVersionCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetVersionCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The values Invoke returned, of which element 0 is the VersionResult.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Declared Friend, so only the proxy's completion callback in this assembly constructs it.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As VersionResult
            Get
                ' Throws for a failed or cancelled call, so check Error and Cancelled first when
                ' the exception is not wanted.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),VersionResult)
            End Get
        End Property
    End Class
End Namespace
