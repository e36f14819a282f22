' Wraps a remote SOAP web service for package verification, registration, messaging, orders and
' software activation in one client class built on SoapHttpClientProtocol. Each remote operation
' has three entry points: a blocking function that calls Invoke and casts the first result
' element, an async overload that passes a Nothing user state, and a full async overload that
' caches a completion delegate and calls InvokeAsync. When a reply arrives, the matching private
' handler turns the framework's InvokeCompletedEventArgs into an operation-specific event and
' raises it only if something subscribed. The endpoint comes from application settings, and Url
' and UseDefaultCredentials share a flag so that default credentials switched on for a localhost
' endpoint are dropped once the address moves elsewhere.
Option Strict Off
Option Explicit On

Imports System
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.ComponentModel
Imports System.Xml.Serialization
Imports BelbeVan.com.belrilin.www


Namespace com.bridafen.www
    
    ''' <summary>
    ''' The binding attribute ties every SOAP method below to one named binding, and each method's
    ''' SoapDocumentMethod attribute supplies its action and namespaces. DebuggerStepThrough makes
    ''' the debugger step over these members. DesignerCategory "code" stops the designer from
    ''' opening the class as a visual component.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1085.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="BelrilinVerifierSoap", [Namespace]:="http://tempuri.org/")>  _
    Public Class BelrilinVerifier
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' This field and the seven like it hold one completion delegate per operation. Each is
        ''' created lazily on the first async call and then reused by later calls, so an instance
        ''' allocates each delegate at most once.
        ''' </summary>
        Private VerPackOperationCompleted As System.Threading.SendOrPostCallback
        
        Private RegisterPackageOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SendMessageOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SendOrderOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Jaldetia_ActivateSoftwareOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Jaldetia_DeActivateSoftwareOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Jaldetia_CheckUpdatesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Jaldetia_CanLicenseBeActivatedOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' True once a caller has set UseDefaultCredentials through this class, or when the
        ''' constructor found a non-local endpoint. While it is False, the Url setter may switch
        ''' default credentials off again.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        ''' <summary>
        ''' Sets the endpoint from settings and chooses default credentials from it. For example, a
        ''' settings URL on localhost port 8080 turns default credentials on. An endpoint on any
        ''' other host leaves them as the base class set them.
        ''' </summary>
        Public Sub New()
            MyBase.New
            ' Assigning Me.Url runs the shadowed setter. At this point the base Url has not been
            ' set yet, so the local-host test in the setter cannot pass and the credentials are
            ' not touched.
            Me.Url = Global.BelbeVan.My.MySettings.Default.BelbeVan_com_bridafen_www_BelrilinVerifier
            ' A settings value that is not an absolute URI makes the Uri constructor in
            ' IsLocalFileSystemWebService throw, so construction fails rather than falling through
            ' to the Else branch.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' This goes through the shadowed setter, which marks the credentials as set
                ' explicitly. That is why the next line must come after it.
                Me.UseDefaultCredentials = true
                ' Resetting the flag records that the choice was automatic, not the caller's. This
                ' lets a later move to a non-local Url undo it.
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' For a non-local endpoint the flag is set, so later Url changes never alter the
                ' credentials on their own.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows the base Url so that every assignment first checks whether automatically enabled
        ''' default credentials should be dropped. Code that holds the object as the base type
        ''' bypasses this setter.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' All three conditions must hold. The current address is local, the credentials
                ' were not chosen by the caller, and the new address is not local. Moving from one
                ' localhost port to another keeps the credentials on.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' This writes the base property directly so that the explicit flag stays
                    ' False. Going through Me.UseDefaultCredentials would set it to True.
                    MyBase.UseDefaultCredentials = false
                End If
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Shadows the base property so that any assignment made through this class counts as the
        ''' caller's choice. After that, Url changes no longer override the value.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                ' Once this is True, nothing in this class resets it. Only the constructor writes
                ' False.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        ''' <summary>
        ''' Each of these eight events fires from its private On...OperationCompleted handler after
        ''' the matching async call finishes, fails or is cancelled. The handler passes on the error
        ''' and the cancelled state as well as the results.
        ''' </summary>
        Public Event VerPackCompleted As VerPackCompletedEventHandler
        
        Public Event RegisterPackageCompleted As RegisterPackageCompletedEventHandler
        
        Public Event SendMessageCompleted As SendMessageCompletedEventHandler
        
        Public Event SendOrderCompleted As SendOrderCompletedEventHandler
        
        Public Event Jaldetia_ActivateSoftwareCompleted As Jaldetia_ActivateSoftwareCompletedEventHandler
        
        Public Event Jaldetia_DeActivateSoftwareCompleted As Jaldetia_DeActivateSoftwareCompletedEventHandler
        
        Public Event Jaldetia_CheckUpdatesCompleted As Jaldetia_CheckUpdatesCompletedEventHandler
        
        Public Event Jaldetia_CanLicenseBeActivatedCompleted As Jaldetia_CanLicenseBeActivatedCompletedEventHandler
        
        ''' <summary>
        ''' SOAP document style with literal use and wrapped parameters: the request element is
        ''' named after the operation and holds one child element per argument, in declaration
        ''' order. Invoke finds this attribute by the method name, so the string passed to Invoke
        ''' must match the function's name.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/VerPack", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function VerPack(ByVal strSoftware As String, ByVal strVersion As String, ByVal strLang As String, ByVal strCustomer As String, ByVal strSerial As String, ByVal strCompany As String, ByVal intProjects As Long, ByVal blnIsBig As Boolean) As String
            ' Blocks the calling thread until the reply arrives. A SOAP fault from the service is
            ' raised as a SoapException, and transport problems raise the usual web exceptions.
            ' The array order must match the parameter list exactly. intProjects is a 64-bit Long
            ' and is sent as such.
            Dim results() As Object = Me.Invoke("VerPack", New Object() {strSoftware, strVersion, strLang, strCustomer, strSerial, strCompany, intProjects, blnIsBig})
            ' The first element of results is the return value. CType converts a Nothing element
            ' to a Nothing string.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Convenience overload that forwards with a Nothing user state. Calls started this way
        ''' cannot be told apart in the completed event, and CancelAsync cannot single them out.
        ''' </summary>
        Public Overloads Sub VerPackAsync(ByVal strSoftware As String, ByVal strVersion As String, ByVal strLang As String, ByVal strCustomer As String, ByVal strSerial As String, ByVal strCompany As String, ByVal intProjects As Long, ByVal blnIsBig As Boolean)
            Me.VerPackAsync(strSoftware, strVersion, strLang, strCustomer, strSerial, strCompany, intProjects, blnIsBig, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts the call and returns at once. The reply comes back later through
        ''' OnVerPackOperationCompleted and the VerPackCompleted event. The userState is handed back
        ''' in the event arguments and is the key CancelAsync uses.
        ''' </summary>
        Public Overloads Sub VerPackAsync(ByVal strSoftware As String, ByVal strVersion As String, ByVal strLang As String, ByVal strCustomer As String, ByVal strSerial As String, ByVal strCompany As String, ByVal intProjects As Long, ByVal blnIsBig As Boolean, ByVal userState As Object)
            ' The delegate is created only once and reused by later calls on this instance.
            If (Me.VerPackOperationCompleted Is Nothing) Then
                Me.VerPackOperationCompleted = AddressOf Me.OnVerPackOperationCompleted
            End If
            ' InvokeAsync captures the synchronization context that is current when it is called.
            ' The completion delegate therefore runs on that context, for example the UI thread of
            ' a forms application.
            Me.InvokeAsync("VerPack", New Object() {strSoftware, strVersion, strLang, strCustomer, strSerial, strCompany, intProjects, blnIsBig}, Me.VerPackOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Receives the framework's completion arguments as Object. The cast below assumes
        ''' InvokeAsync always supplies InvokeCompletedEventArgs.
        ''' </summary>
        Private Sub OnVerPackOperationCompleted(ByVal arg As Object)
            ' VerPackCompletedEvent is the hidden backing field Visual Basic creates for the
            ' event. If it is Nothing, no one has subscribed, and the results, errors included,
            ' are discarded without notice.
            If (Not (Me.VerPackCompletedEvent) Is Nothing) Then
                ' The raw Results array, Error, Cancelled flag and UserState are copied into the
                ' typed event arguments. Results stays unread here, so on failure no cast is
                ' attempted.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent VerPackCompleted(Me, New VerPackCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same call pattern as VerPack, but CellValue is passed ByRef. The service receives its
        ''' current value and may send back a replacement.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RegisterPackage", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RegisterPackage(ByVal strSoftware As String, ByVal strVersion As String, ByVal strFullname As String, ByVal strEmail As String, ByVal strCustomerID As String, ByVal strSerial As String, ByVal strMAC As String, ByRef CellValue As String) As Boolean
            ' The current CellValue is sent as the eighth request argument, so whatever the caller
            ' puts there reaches the service.
            Dim results() As Object = Me.Invoke("RegisterPackage", New Object() {strSoftware, strVersion, strFullname, strEmail, strCustomerID, strSerial, strMAC, CellValue})
            ' With an out-style parameter, the reply array holds the return value at index 0 and
            ' the returned CellValue at index 1. The ByRef argument is overwritten before the
            ' Boolean is returned, and CType turns a Nothing element into a Nothing string.
            CellValue = CType(results(1),String)
            ' If the reply element is Nothing, CType returns False, so an empty answer reads as a
            ' refusal.
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' In the async overloads CellValue is ByVal, so the caller's variable is never updated.
        ''' The returned value is available only through the Results array carried by the completed
        ''' event arguments.
        ''' </summary>
        Public Overloads Sub RegisterPackageAsync(ByVal strSoftware As String, ByVal strVersion As String, ByVal strFullname As String, ByVal strEmail As String, ByVal strCustomerID As String, ByVal strSerial As String, ByVal strMAC As String, ByVal CellValue As String)
            Me.RegisterPackageAsync(strSoftware, strVersion, strFullname, strEmail, strCustomerID, strSerial, strMAC, CellValue, Nothing)
        End Sub
        
        Public Overloads Sub RegisterPackageAsync(ByVal strSoftware As String, ByVal strVersion As String, ByVal strFullname As String, ByVal strEmail As String, ByVal strCustomerID As String, ByVal strSerial As String, ByVal strMAC As String, ByVal CellValue As String, ByVal userState As Object)
            If (Me.RegisterPackageOperationCompleted Is Nothing) Then
                Me.RegisterPackageOperationCompleted = AddressOf Me.OnRegisterPackageOperationCompleted
            End If
            ' The cached delegate is reused in the same way as for VerPack, and completion is
            ' routed to OnRegisterPackageOperationCompleted.
            Me.InvokeAsync("RegisterPackage", New Object() {strSoftware, strVersion, strFullname, strEmail, strCustomerID, strSerial, strMAC, CellValue}, Me.RegisterPackageOperationCompleted, userState)
        End Sub
        
        Private Sub OnRegisterPackageOperationCompleted(ByVal arg As Object)
            If (Not (Me.RegisterPackageCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent RegisterPackageCompleted(Me, New RegisterPackageCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Six strings are sent in this order: address, name, subject and three body parts. The
        ''' service's string reply is returned unchanged.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SendMessage", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SendMessage(ByVal _email As String, ByVal _fullname As String, ByVal _subject As String, ByVal _body As String, ByVal _body1 As String, ByVal _body2 As String) As String
            ' Invoke matches arguments by position, so reordering the parameters of this function
            ' without matching the service would send each value under the wrong element.
            Dim results() As Object = Me.Invoke("SendMessage", New Object() {_email, _fullname, _subject, _body, _body1, _body2})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub SendMessageAsync(ByVal _email As String, ByVal _fullname As String, ByVal _subject As String, ByVal _body As String, ByVal _body1 As String, ByVal _body2 As String)
            Me.SendMessageAsync(_email, _fullname, _subject, _body, _body1, _body2, Nothing)
        End Sub
        
        Public Overloads Sub SendMessageAsync(ByVal _email As String, ByVal _fullname As String, ByVal _subject As String, ByVal _body As String, ByVal _body1 As String, ByVal _body2 As String, ByVal userState As Object)
            If (Me.SendMessageOperationCompleted Is Nothing) Then
                Me.SendMessageOperationCompleted = AddressOf Me.OnSendMessageOperationCompleted
            End If
            Me.InvokeAsync("SendMessage", New Object() {_email, _fullname, _subject, _body, _body1, _body2}, Me.SendMessageOperationCompleted, userState)
        End Sub
        
        Private Sub OnSendMessageOperationCompleted(ByVal arg As Object)
            If (Not (Me.SendMessageCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SendMessageCompleted(Me, New SendMessageCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Twelve string fields are sent in declaration order, and the Boolean reply is returned.
        ''' Amounts and dates travel as plain strings, so this method does no format checking.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SendOrder", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SendOrder(ByVal _HID As String, ByVal _fullname As String, ByVal _company As String, ByVal _email As String, ByVal _website As String, ByVal _how As String, ByVal _soft As String, ByVal _date As String, ByVal _method As String, ByVal _amount As String, ByVal _receipt As String, ByVal _misc As String) As Boolean
            ' Same positional mapping as the other calls. The array must list all twelve values in
            ' the same order as the parameters.
            Dim results() As Object = Me.Invoke("SendOrder", New Object() {_HID, _fullname, _company, _email, _website, _how, _soft, _date, _method, _amount, _receipt, _misc})
            ' A Nothing reply converts to False, just as in RegisterPackage.
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub SendOrderAsync(ByVal _HID As String, ByVal _fullname As String, ByVal _company As String, ByVal _email As String, ByVal _website As String, ByVal _how As String, ByVal _soft As String, ByVal _date As String, ByVal _method As String, ByVal _amount As String, ByVal _receipt As String, ByVal _misc As String)
            Me.SendOrderAsync(_HID, _fullname, _company, _email, _website, _how, _soft, _date, _method, _amount, _receipt, _misc, Nothing)
        End Sub
        
        Public Overloads Sub SendOrderAsync(ByVal _HID As String, ByVal _fullname As String, ByVal _company As String, ByVal _email As String, ByVal _website As String, ByVal _how As String, ByVal _soft As String, ByVal _date As String, ByVal _method As String, ByVal _amount As String, ByVal _receipt As String, ByVal _misc As String, ByVal userState As Object)
            If (Me.SendOrderOperationCompleted Is Nothing) Then
                Me.SendOrderOperationCompleted = AddressOf Me.OnSendOrderOperationCompleted
            End If
            Me.InvokeAsync("SendOrder", New Object() {_HID, _fullname, _company, _email, _website, _how, _soft, _date, _method, _amount, _receipt, _misc}, Me.SendOrderOperationCompleted, userState)
        End Sub
        
        Private Sub OnSendOrderOperationCompleted(ByVal arg As Object)
            If (Not (Me.SendOrderCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SendOrderCompleted(Me, New SendOrderCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Activation request with four strings: software, version, hardware identifier and user
        ''' data. The Boolean reply is returned, and a Nothing reply reads as False.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Jaldetia_ActivateSoftware", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Jaldetia_ActivateSoftware(ByVal strSoftware As String, ByVal strVersion As String, ByVal strHID As String, ByVal strUserData As String) As Boolean
            Dim results() As Object = Me.Invoke("Jaldetia_ActivateSoftware", New Object() {strSoftware, strVersion, strHID, strUserData})
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub Jaldetia_ActivateSoftwareAsync(ByVal strSoftware As String, ByVal strVersion As String, ByVal strHID As String, ByVal strUserData As String)
            Me.Jaldetia_ActivateSoftwareAsync(strSoftware, strVersion, strHID, strUserData, Nothing)
        End Sub
        
        Public Overloads Sub Jaldetia_ActivateSoftwareAsync(ByVal strSoftware As String, ByVal strVersion As String, ByVal strHID As String, ByVal strUserData As String, ByVal userState As Object)
            If (Me.Jaldetia_ActivateSoftwareOperationCompleted Is Nothing) Then
                Me.Jaldetia_ActivateSoftwareOperationCompleted = AddressOf Me.OnJaldetia_ActivateSoftwareOperationCompleted
            End If
            Me.InvokeAsync("Jaldetia_ActivateSoftware", New Object() {strSoftware, strVersion, strHID, strUserData}, Me.Jaldetia_ActivateSoftwareOperationCompleted, userState)
        End Sub
        
        Private Sub OnJaldetia_ActivateSoftwareOperationCompleted(ByVal arg As Object)
            If (Not (Me.Jaldetia_ActivateSoftwareCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent Jaldetia_ActivateSoftwareCompleted(Me, New Jaldetia_ActivateSoftwareCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Deactivation request whose six arguments match the ones that follow for the license
        ''' check. The service's string reply is returned without interpretation.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Jaldetia_DeActivateSoftware", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Jaldetia_DeActivateSoftware(ByVal sft As String, ByVal ActKey As String, ByVal FullName As String, ByVal computerName As String, ByVal company As String, ByVal hdID As String) As String
            Dim results() As Object = Me.Invoke("Jaldetia_DeActivateSoftware", New Object() {sft, ActKey, FullName, computerName, company, hdID})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub Jaldetia_DeActivateSoftwareAsync(ByVal sft As String, ByVal ActKey As String, ByVal FullName As String, ByVal computerName As String, ByVal company As String, ByVal hdID As String)
            Me.Jaldetia_DeActivateSoftwareAsync(sft, ActKey, FullName, computerName, company, hdID, Nothing)
        End Sub
        
        Public Overloads Sub Jaldetia_DeActivateSoftwareAsync(ByVal sft As String, ByVal ActKey As String, ByVal FullName As String, ByVal computerName As String, ByVal company As String, ByVal hdID As String, ByVal userState As Object)
            If (Me.Jaldetia_DeActivateSoftwareOperationCompleted Is Nothing) Then
                Me.Jaldetia_DeActivateSoftwareOperationCompleted = AddressOf Me.OnJaldetia_DeActivateSoftwareOperationCompleted
            End If
            Me.InvokeAsync("Jaldetia_DeActivateSoftware", New Object() {sft, ActKey, FullName, computerName, company, hdID}, Me.Jaldetia_DeActivateSoftwareOperationCompleted, userState)
        End Sub
        
        Private Sub OnJaldetia_DeActivateSoftwareOperationCompleted(ByVal arg As Object)
            If (Not (Me.Jaldetia_DeActivateSoftwareCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent Jaldetia_DeActivateSoftwareCompleted(Me, New Jaldetia_DeActivateSoftwareCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The simplest operation: only software and version are sent, and the reply string is
        ''' returned as is.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Jaldetia_CheckUpdates", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Jaldetia_CheckUpdates(ByVal strSoftware As String, ByVal strVersion As String) As String
            Dim results() As Object = Me.Invoke("Jaldetia_CheckUpdates", New Object() {strSoftware, strVersion})
            ' CType of a Nothing reply element yields Nothing, so callers should handle a Nothing
            ' string as well as an empty one.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub Jaldetia_CheckUpdatesAsync(ByVal strSoftware As String, ByVal strVersion As String)
            Me.Jaldetia_CheckUpdatesAsync(strSoftware, strVersion, Nothing)
        End Sub
        
        Public Overloads Sub Jaldetia_CheckUpdatesAsync(ByVal strSoftware As String, ByVal strVersion As String, ByVal userState As Object)
            If (Me.Jaldetia_CheckUpdatesOperationCompleted Is Nothing) Then
                Me.Jaldetia_CheckUpdatesOperationCompleted = AddressOf Me.OnJaldetia_CheckUpdatesOperationCompleted
            End If
            Me.InvokeAsync("Jaldetia_CheckUpdates", New Object() {strSoftware, strVersion}, Me.Jaldetia_CheckUpdatesOperationCompleted, userState)
        End Sub
        
        Private Sub OnJaldetia_CheckUpdatesOperationCompleted(ByVal arg As Object)
            If (Not (Me.Jaldetia_CheckUpdatesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent Jaldetia_CheckUpdatesCompleted(Me, New Jaldetia_CheckUpdatesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Uses the same document, literal and wrapped binding settings as every other operation,
        ''' so the request element carries this method's name.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Jaldetia_CanLicenseBeActivated", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Jaldetia_CanLicenseBeActivated(ByVal sft As String, ByVal ActKey As String, ByVal FullName As String, ByVal computerName As String, ByVal company As String, ByVal hdID As String) As String
            ' Same arguments and order as Jaldetia_DeActivateSoftware. The answer is a string and is
            ' returned as received.
            Dim results() As Object = Me.Invoke("Jaldetia_CanLicenseBeActivated", New Object() {sft, ActKey, FullName, computerName, company, hdID})
            ' No parsing or checking is done here, so any meaning in the string is left to the
            ' caller.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards with a Nothing user state, like every other short async overload in this class.
        ''' </summary>
        Public Overloads Sub Jaldetia_CanLicenseBeActivatedAsync(ByVal sft As String, ByVal ActKey As String, ByVal FullName As String, ByVal computerName As String, ByVal company As String, ByVal hdID As String)
            Me.Jaldetia_CanLicenseBeActivatedAsync(sft, ActKey, FullName, computerName, company, hdID, Nothing)
        End Sub
        
        Public Overloads Sub Jaldetia_CanLicenseBeActivatedAsync(ByVal sft As String, ByVal ActKey As String, ByVal FullName As String, ByVal computerName As String, ByVal company As String, ByVal hdID As String, ByVal userState As Object)
            If (Me.Jaldetia_CanLicenseBeActivatedOperationCompleted Is Nothing) Then
                Me.Jaldetia_CanLicenseBeActivatedOperationCompleted = AddressOf Me.OnJaldetia_CanLicenseBeActivatedOperationCompleted
            End If
            ' The six arguments go out in the same order as in the blocking version. Completion
            ' goes through the cached delegate to
            ' OnJaldetia_CanLicenseBeActivatedOperationCompleted.
            Me.InvokeAsync("Jaldetia_CanLicenseBeActivated", New Object() {sft, ActKey, FullName, computerName, company, hdID}, Me.Jaldetia_CanLicenseBeActivatedOperationCompleted, userState)
        End Sub
        
        Private Sub OnJaldetia_CanLicenseBeActivatedOperationCompleted(ByVal arg As Object)
            If (Not (Me.Jaldetia_CanLicenseBeActivatedCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Like the other handlers, it raises the event only when there is a subscriber,
                ' and passes Results through without casting them.
                RaiseEvent Jaldetia_CanLicenseBeActivatedCompleted(Me, New Jaldetia_CanLicenseBeActivatedCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Forwards to the base class, which cancels only the pending async call started with this
        ''' same userState object. A cancelled call still raises its completed event, with Cancelled
        ''' set to True.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Decides whether an endpoint counts as local. It returns True only for host localhost,
        ''' compared without regard to case, on a port of 1024 or higher. For example,
        ''' localhost:8080 gives True, while localhost on the default HTTP port 80 gives False.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' Nothing and the shared empty-string instance both count as not local. This is what
            ' happens in the constructor's first Url assignment, before any address has been set.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' Any other string must be an absolute URI, or the Uri constructor throws. This
            ' reaches callers through the constructor and the Url setter.
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            ' Every case not matched above, including remote hosts and ports below 1024, ends here
            ' as not local.
            Return false
        End Function
    End Class
    
End Namespace
