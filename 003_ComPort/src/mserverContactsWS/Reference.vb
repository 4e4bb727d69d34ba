Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace mserverContactsWS
    
    ''' <summary>
    ''' SOAP client for a contacts service with two operations. Each operation has a blocking call
    ''' and an Async pair that reports back through a Completed event. The class also tracks whether
    ''' default credentials were chosen by the caller, so that changing Url can undo only an
    ''' automatic choice.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.1433"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="ServiceSoap", [Namespace]:="http://tempuri.org/")>  _
    Public Class Service
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Created on the first UpdateContactsStatusesAsync call and reused for every later one.
        ''' </summary>
        Private UpdateContactsStatusesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GenerateContactsFileOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' True once the caller sets UseDefaultCredentials, or when the starting URL is not local.
        ''' While it is false, moving Url off a local address turns default credentials back off.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        '''<remarks/>
        Public Sub New()
            MyBase.New
            ' The settings value passes through the shadowed Url setter below.
            Me.Url = My.Settings.VelvaVan_mserverContactsWS_Service
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' Setting the property marks the flag true, so the next line resets it to record
                ' this as an automatic choice.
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
                ' Example: if the client is built with host localhost on port 8080, default
                ' credentials are on and the flag is false, so setting Url to a remote host turns
                ' them off. If the caller had set UseDefaultCredentials, they are left as set.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Only the base property is touched here, so the explicit flag stays false.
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
                ' Any explicit assignment, true or false, stops the Url setter from changing
                ' credentials later.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        '''<remarks/>
        Public Event UpdateContactsStatusesCompleted As UpdateContactsStatusesCompletedEventHandler
        
        '''<remarks/>
        Public Event GenerateContactsFileCompleted As GenerateContactsFileCompletedEventHandler
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/UpdateContactsStatuses", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UpdateContactsStatuses(ByVal user As String, ByVal password As String, <System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=false)> ByVal Contacts() As ContactListItem) As Integer
            ' Invoke sends the request and blocks until the reply arrives. A SOAP fault comes back
            ' as an exception, and results(0) holds the single return value.
            Dim results() As Object = Me.Invoke("UpdateContactsStatuses", New Object() {user, password, Contacts})
            Return CType(results(0),Integer)
        End Function
        
        '''<remarks/>
        Public Overloads Sub UpdateContactsStatusesAsync(ByVal user As String, ByVal password As String, ByVal Contacts() As ContactListItem)
            ' Passes Nothing as the userState that later appears on the event arguments.
            Me.UpdateContactsStatusesAsync(user, password, Contacts, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub UpdateContactsStatusesAsync(ByVal user As String, ByVal password As String, ByVal Contacts() As ContactListItem, ByVal userState As Object)
            If (Me.UpdateContactsStatusesOperationCompleted Is Nothing) Then
                Me.UpdateContactsStatusesOperationCompleted = AddressOf Me.OnUpdateContactsStatusesOperationCompleted
            End If
            ' Returns at once. When the call ends, the stored callback receives
            ' InvokeCompletedEventArgs.
            Me.InvokeAsync("UpdateContactsStatuses", New Object() {user, password, Contacts}, Me.UpdateContactsStatusesOperationCompleted, userState)
        End Sub
        
        Private Sub OnUpdateContactsStatusesOperationCompleted(ByVal arg As Object)
            ' UpdateContactsStatusesCompletedEvent is the event's hidden backing delegate, so no
            ' arguments are built when nothing is subscribed.
            If (Not (Me.UpdateContactsStatusesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The error and the cancellation flag travel with the results, so that reading
                ' Result can rethrow them.
                RaiseEvent UpdateContactsStatusesCompleted(Me, New UpdateContactsStatusesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GenerateContactsFile", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GenerateContactsFile(ByVal user As String, ByVal password As String, ByVal Path As String) As Integer
            ' Follows the same pattern as UpdateContactsStatuses but sends the path string as the
            ' third argument. The returned Integer is not interpreted here.
            Dim results() As Object = Me.Invoke("GenerateContactsFile", New Object() {user, password, Path})
            Return CType(results(0),Integer)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GenerateContactsFileAsync(ByVal user As String, ByVal password As String, ByVal Path As String)
            Me.GenerateContactsFileAsync(user, password, Path, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GenerateContactsFileAsync(ByVal user As String, ByVal password As String, ByVal Path As String, ByVal userState As Object)
            ' This callback delegate is shared by all GenerateContactsFileAsync calls.
            If (Me.GenerateContactsFileOperationCompleted Is Nothing) Then
                Me.GenerateContactsFileOperationCompleted = AddressOf Me.OnGenerateContactsFileOperationCompleted
            End If
            Me.InvokeAsync("GenerateContactsFile", New Object() {user, password, Path}, Me.GenerateContactsFileOperationCompleted, userState)
        End Sub
        
        Private Sub OnGenerateContactsFileOperationCompleted(ByVal arg As Object)
            ' Raises GenerateContactsFileCompleted only when a handler is attached.
            If (Not (Me.GenerateContactsFileCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GenerateContactsFileCompleted(Me, New GenerateContactsFileCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            ' Cancels the pending async call that was started with the same userState.
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Local means host localhost, in any letter case, on port 1024 or above. Host localhost on
        ''' port 8080 is local, the same host on port 80 is not, and Nothing or empty is not. A
        ''' relative or malformed string throws from the Uri constructor.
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
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.1433"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class ContactListItem
        
        ''' <summary>
        ''' Holds one contact sent in the Contacts array of UpdateContactsStatuses. XmlSerializer
        ''' writes each property as an element, and the array items are declared not nullable.
        ''' </summary>
        Private cONTACTIDField As Integer
        
        Private uSERIDField As Integer
        
        Private dISPLAYNAMEField As String
        
        Private fULLNAMEField As String
        
        Private hANDLEField As String
        
        Private sPEEDDIALField As Integer
        
        '''<remarks/>
        Public Property CONTACTID() As Integer
            Get
                Return Me.cONTACTIDField
            End Get
            Set
                Me.cONTACTIDField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property USERID() As Integer
            Get
                Return Me.uSERIDField
            End Get
            Set
                Me.uSERIDField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property DISPLAYNAME() As String
            Get
                Return Me.dISPLAYNAMEField
            End Get
            Set
                Me.dISPLAYNAMEField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property FULLNAME() As String
            Get
                Return Me.fULLNAMEField
            End Get
            Set
                Me.fULLNAMEField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property HANDLE() As String
            Get
                Return Me.hANDLEField
            End Get
            Set
                Me.hANDLEField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property SPEEDDIAL() As Integer
            Get
                Return Me.sPEEDDIALField
            End Get
            Set
                Me.sPEEDDIALField = value
            End Set
        End Property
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
        
        ''' <summary>
        ''' The raw reply values from Invoke, of which only element 0 is read.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Declared Friend, so only code in this assembly, here the proxy's completion callback,
        ''' builds it.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Integer
            Get
                ' Throws before reading if the call failed, wrapping the error in a
                ' TargetInvocationException, or if it was cancelled, with an
                ' InvalidOperationException.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Integer)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.1433")>  _
    Public Delegate Sub GenerateContactsFileCompletedEventHandler(ByVal sender As Object, ByVal e As GenerateContactsFileCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.1433"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GenerateContactsFileCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Same layout as the UpdateContactsStatuses arguments, but holding the
        ''' GenerateContactsFile reply.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Integer
            Get
                Me.RaiseExceptionIfNecessary
                ' Converts the first reply value to Integer after the error check above.
                Return CType(Me.results(0),Integer)
            End Get
        End Property
    End Class
End Namespace
