Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols

Namespace mserverStatusesWS
    
    ''' <summary>
    ''' SOAP client for a statuses service with one operation that takes the statuses as a single
    ''' string. The credential tracking between Url and UseDefaultCredentials works the same as in
    ''' the contacts client.
    ''' </summary>
    <System.Web.Services.WebServiceBindingAttribute(Name:="ServiceSoap", [Namespace]:="http://tempuri.org/"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.1433"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class Service
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Built on the first async call and then reused.
        ''' </summary>
        Private UpdateContactsStatusesOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Records whether default credentials reflect a caller's choice (true) or the automatic
        ''' localhost choice made in New (false).
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        '''<remarks/>
        Public Sub New()
            MyBase.New
            Me.Url = My.Settings.VelvaVan_mserverStatusesWS_Service
            ' For a localhost URL on port 1024 or above, default credentials are switched on. The
            ' flag is cleared afterwards because the property setter has just set it.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                Me.UseDefaultCredentials = true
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
                ' Drops default credentials only when they were set automatically for a local URL
                ' and the new URL is not local. Otherwise it just stores the URL.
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
                ' Even assigning the current value counts as an explicit choice.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        '''<remarks/>
        Public Event UpdateContactsStatusesCompleted As UpdateContactsStatusesCompletedEventHandler
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/UpdateContactsStatuses", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UpdateContactsStatuses(ByVal user As String, ByVal password As String, ByVal statuses As String) As Integer
            ' Blocks until the service replies. The single return value is unboxed from
            ' results(0), and faults surface as exceptions.
            Dim results() As Object = Me.Invoke("UpdateContactsStatuses", New Object() {user, password, statuses})
            Return CType(results(0),Integer)
        End Function
        
        '''<remarks/>
        Public Overloads Sub UpdateContactsStatusesAsync(ByVal user As String, ByVal password As String, ByVal statuses As String)
            Me.UpdateContactsStatusesAsync(user, password, statuses, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub UpdateContactsStatusesAsync(ByVal user As String, ByVal password As String, ByVal statuses As String, ByVal userState As Object)
            If (Me.UpdateContactsStatusesOperationCompleted Is Nothing) Then
                Me.UpdateContactsStatusesOperationCompleted = AddressOf Me.OnUpdateContactsStatusesOperationCompleted
            End If
            ' Queues the call and returns, and OnUpdateContactsStatusesOperationCompleted runs
            ' when the call finishes.
            Me.InvokeAsync("UpdateContactsStatuses", New Object() {user, password, statuses}, Me.UpdateContactsStatusesOperationCompleted, userState)
        End Sub
        
        Private Sub OnUpdateContactsStatusesOperationCompleted(ByVal arg As Object)
            ' Skips all work when no handler is attached to UpdateContactsStatusesCompleted.
            If (Not (Me.UpdateContactsStatusesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent UpdateContactsStatusesCompleted(Me, New UpdateContactsStatusesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            ' Only the pending call tagged with this userState is cancelled.
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Example: host localhost on port 8080 gives True. The same host on port 80, any other
        ''' host, Nothing or an empty string give False. An unparsable string makes the Uri
        ''' constructor throw.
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
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.1433")>  _
    Public Delegate Sub UpdateContactsStatusesCompletedEventHandler(ByVal sender As Object, ByVal e As UpdateContactsStatusesCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.1433"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class UpdateContactsStatusesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' Keeps the reply array and passes the error, the cancellation flag and userState to the
        ''' base class.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Integer
            Get
                ' Reading Result rethrows a failed call's error, wrapped, or throws if the call
                ' was cancelled, before converting element 0.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Integer)
            End Get
        End Property
    End Class
End Namespace
