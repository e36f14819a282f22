' Client-side SOAP proxy that sends eight remote operations over HTTP, each offered as a blocking
' call and as a callback-based asynchronous call. A blocking method packs its arguments into an
' object array in signature order, hands it to Invoke with the operation name, and casts the
' returned array back to typed values. Each asynchronous pair funnels into one InvokeAsync call.
' That call's completion delegate is created on first use, wraps the raw results in a typed
' event-args object and raises the matching Completed event. The endpoint comes from application
' settings, and a private flag ties the default-credential setting to whether that endpoint is a
' local address.
Namespace com.belrilin.www

    ''' <summary>
    ''' Each instance holds its own endpoint URL, credential setting, completion delegates and event
    ''' handlers, so handlers attached to one proxy never see calls made through another instance.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="BelrilinVerifierSoap", [Namespace]:="http://tempuri.org/")>  _
    Public Class BelrilinVerifier
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol

        ''' <summary>
        ''' Completion callback for VerPack calls; it stays Nothing until the first asynchronous
        ''' call creates it, and every later call on this instance reuses the same delegate.
        ''' </summary>
        Private VerPackOperationCompleted As System.Threading.SendOrPostCallback

        ''' <summary>
        ''' The remaining SendOrPostCallback fields follow the same one-per-operation pattern, so
        ''' adding an operation means adding a field, an event, a handler and both Async overloads
        ''' together.
        ''' </summary>
        Private RegisterPackageOperationCompleted As System.Threading.SendOrPostCallback

        Private SendMessageOperationCompleted As System.Threading.SendOrPostCallback

        Private SendOrderOperationCompleted As System.Threading.SendOrPostCallback

        Private Jaldetia_ActivateSoftwareOperationCompleted As System.Threading.SendOrPostCallback

        Private Jaldetia_DeActivateSoftwareOperationCompleted As System.Threading.SendOrPostCallback

        Private Jaldetia_CheckUpdatesOperationCompleted As System.Threading.SendOrPostCallback

        Private Jaldetia_CanLicenseBeActivatedOperationCompleted As System.Threading.SendOrPostCallback

        ''' <summary>
        ''' True once the default-credential choice counts as deliberate: either the constructor
        ''' found a non-local endpoint or something wrote UseDefaultCredentials. While it stays
        ''' False, the Url setter may turn default credentials off again.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean

        Public Sub New()
            MyBase.New
            ' Assigned through the shadowed Url property, so its setter runs its credential check
            ' against whatever URL the base class starts with before this value is stored.
            Me.Url = My.MySettings.Default.BelbeVan_com_gallarasoftware_www_BelrilinVerifier
            ' A localhost endpoint on a port of 1024 or above gets the process's default
            ' credentials automatically.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                Me.UseDefaultCredentials = true
                ' Must come after the line above: the shadowed UseDefaultCredentials setter marks
                ' the choice explicit, and this resets it so the Url setter can still withdraw the
                ' credentials if the endpoint later moves off localhost.
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' For any other endpoint the base credential setting is left as it is, and the
                ' flag stops later Url changes from ever touching credentials.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub

        ''' <summary>
        ''' Shadows hides the base property only when the object is used through a BelrilinVerifier
        ''' reference. Setting Url through a base-class reference skips the credential handling.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' Default credentials are dropped only when three things hold: the current URL is
                ' local, nobody has set the credential choice since construction, and the new URL
                ' is not local. Example: moving from localhost on port 8080 to another host clears
                ' them, while moving from localhost port 8080 to localhost port 9090 keeps them.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writes the base property directly so the explicit flag stays False. The
                    ' setter only ever disables credentials, so moving back to localhost
                    ' afterwards does not turn them on again.
                    MyBase.UseDefaultCredentials = false
                End If
                ' The URL is stored only after the check, because the check needs the old value
                ' still sitting in MyBase.Url.
                MyBase.Url = value
            End Set
        End Property

        ''' <summary>
        ''' Any write, even one that assigns the current value, marks the choice explicit and stops
        ''' the Url setter from changing it from then on.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property

        ''' <summary>
        ''' Each Completed event is raised from its completion callback only when at least one
        ''' handler is attached. A call that finishes with no handler attached is dropped without
        ''' any error being surfaced.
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
        ''' The SOAP action and the request and response namespaces must match the service contract.
        ''' The wrapped literal style sends the arguments as child elements named after the
        ''' parameters, inside an element named after the operation.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/VerPack", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function VerPack(ByVal strSoftware As String, ByVal strVersion As String, ByVal strLang As String, ByVal strCustomer As String, ByVal strSerial As String, ByVal strCompany As String, ByVal intProjects As Long, ByVal blnIsBig As Boolean) As String
            ' Invoke maps this array onto the method's parameters by position, so the order must
            ' match the signature exactly.
            Dim results() As Object = Me.Invoke("VerPack", New Object() {strSoftware, strVersion, strLang, strCustomer, strSerial, strCompany, intProjects, blnIsBig})
            ' Index 0 holds the return value; CType yields Nothing when the response carries no
            ' value.
            Return CType(results(0),String)
        End Function

        Public Overloads Sub VerPackAsync(ByVal strSoftware As String, ByVal strVersion As String, ByVal strLang As String, ByVal strCustomer As String, ByVal strSerial As String, ByVal strCompany As String, ByVal intProjects As Long, ByVal blnIsBig As Boolean)
            ' Forwards a Nothing user state, so calls made through this overload cannot be told
            ' apart in the Completed handler or targeted individually by CancelAsync.
            Me.VerPackAsync(strSoftware, strVersion, strLang, strCustomer, strSerial, strCompany, intProjects, blnIsBig, Nothing)
        End Sub

        Public Overloads Sub VerPackAsync(ByVal strSoftware As String, ByVal strVersion As String, ByVal strLang As String, ByVal strCustomer As String, ByVal strSerial As String, ByVal strCompany As String, ByVal intProjects As Long, ByVal blnIsBig As Boolean, ByVal userState As Object)
            ' The callback is created once here, and InvokeAsync calls it when the request
            ' finishes, whether it succeeded, failed or was cancelled.
            If (Me.VerPackOperationCompleted Is Nothing) Then
                Me.VerPackOperationCompleted = AddressOf Me.OnVerPackOperationCompleted
            End If
            ' Returns at once; the outcome, including any transport or SOAP fault, reaches the
            ' caller only through VerPackCompleted.
            Me.InvokeAsync("VerPack", New Object() {strSoftware, strVersion, strLang, strCustomer, strSerial, strCompany, intProjects, blnIsBig}, Me.VerPackOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Runs as the InvokeAsync completion callback, with arg holding the
        ''' InvokeCompletedEventArgs that InvokeAsync built.
        ''' </summary>
        Private Sub OnVerPackOperationCompleted(ByVal arg As Object)
            ' VerPackCompletedEvent is the hidden delegate field behind the VerPackCompleted
            ' event; testing it skips the cast and the event-args allocation when nobody listens.
            If (Not (Me.VerPackCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error and Cancelled are passed through unchanged, so a failure shows up only
                ' when a handler checks them or reads Result, which rethrows.
                RaiseEvent VerPackCompleted(Me, New VerPackCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RegisterPackage", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RegisterPackage(ByVal strSoftware As String, ByVal strVersion As String, ByVal strFullname As String, ByVal strEmail As String, ByVal strCustomerID As String, ByVal strSerial As String, ByVal strMAC As String, ByRef CellValue As String) As Boolean
            ' CellValue goes out as the last input and also comes back as an output, because it is
            ' declared ByRef.
            Dim results() As Object = Me.Invoke("RegisterPackage", New Object() {strSoftware, strVersion, strFullname, strEmail, strCustomerID, strSerial, strMAC, CellValue})
            ' The response array holds the return value at index 0 and the returned CellValue at
            ' index 1. The caller's variable is overwritten before the Boolean is returned.
            CellValue = CType(results(1),String)
            ' A missing return value converts to False through CType.
            Return CType(results(0),Boolean)
        End Function

        Public Overloads Sub RegisterPackageAsync(ByVal strSoftware As String, ByVal strVersion As String, ByVal strFullname As String, ByVal strEmail As String, ByVal strCustomerID As String, ByVal strSerial As String, ByVal strMAC As String, ByVal CellValue As String)
            Me.RegisterPackageAsync(strSoftware, strVersion, strFullname, strEmail, strCustomerID, strSerial, strMAC, CellValue, Nothing)
        End Sub

        ''' <summary>
        ''' CellValue is ByVal here, so the caller's variable is never updated. The returned value
        ''' travels at index 1 of the results array handed to RegisterPackageCompletedEventArgs.
        ''' </summary>
        Public Overloads Sub RegisterPackageAsync(ByVal strSoftware As String, ByVal strVersion As String, ByVal strFullname As String, ByVal strEmail As String, ByVal strCustomerID As String, ByVal strSerial As String, ByVal strMAC As String, ByVal CellValue As String, ByVal userState As Object)
            If (Me.RegisterPackageOperationCompleted Is Nothing) Then
                Me.RegisterPackageOperationCompleted = AddressOf Me.OnRegisterPackageOperationCompleted
            End If
            Me.InvokeAsync("RegisterPackage", New Object() {strSoftware, strVersion, strFullname, strEmail, strCustomerID, strSerial, strMAC, CellValue}, Me.RegisterPackageOperationCompleted, userState)
        End Sub

        Private Sub OnRegisterPackageOperationCompleted(ByVal arg As Object)
            If (Not (Me.RegisterPackageCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent RegisterPackageCompleted(Me, New RegisterPackageCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' With wrapped literal style, these underscore-prefixed parameter names become the
        ''' request's element names, so renaming them changes the message the service receives.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SendMessage", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SendMessage(ByVal _email As String, ByVal _fullname As String, ByVal _subject As String, ByVal _body As String, ByVal _body1 As String, ByVal _body2 As String) As String
            ' Six strings go out in signature order, and the service's single string answer is
            ' read from index 0.
            Dim results() As Object = Me.Invoke("SendMessage", New Object() {_email, _fullname, _subject, _body, _body1, _body2})
            Return CType(results(0),String)
        End Function

        Public Overloads Sub SendMessageAsync(ByVal _email As String, ByVal _fullname As String, ByVal _subject As String, ByVal _body As String, ByVal _body1 As String, ByVal _body2 As String)
            Me.SendMessageAsync(_email, _fullname, _subject, _body, _body1, _body2, Nothing)
        End Sub

        ''' <summary>
        ''' Same shape as the other operations: lazy callback creation, then one InvokeAsync
        ''' carrying the six values and the caller's state.
        ''' </summary>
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
        ''' This is the widest request, with twelve string fields including the date and the amount,
        ''' which travel as text rather than typed values.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SendOrder", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SendOrder(ByVal _HID As String, ByVal _fullname As String, ByVal _company As String, ByVal _email As String, ByVal _website As String, ByVal _how As String, ByVal _soft As String, ByVal _date As String, ByVal _method As String, ByVal _amount As String, ByVal _receipt As String, ByVal _misc As String) As Boolean
            Dim results() As Object = Me.Invoke("SendOrder", New Object() {_HID, _fullname, _company, _email, _website, _how, _soft, _date, _method, _amount, _receipt, _misc})
            ' Only a Boolean comes back; a missing value reads as False.
            Return CType(results(0),Boolean)
        End Function

        Public Overloads Sub SendOrderAsync(ByVal _HID As String, ByVal _fullname As String, ByVal _company As String, ByVal _email As String, ByVal _website As String, ByVal _how As String, ByVal _soft As String, ByVal _date As String, ByVal _method As String, ByVal _amount As String, ByVal _receipt As String, ByVal _misc As String)
            Me.SendOrderAsync(_HID, _fullname, _company, _email, _website, _how, _soft, _date, _method, _amount, _receipt, _misc, Nothing)
        End Sub

        ''' <summary>
        ''' The thirteenth argument, userState, is not sent to the service; InvokeAsync keeps it and
        ''' returns it on SendOrderCompletedEventArgs.
        ''' </summary>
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
        ''' The operation name in the attribute's action and the one passed to Invoke and
        ''' InvokeAsync must match each other exactly, including the Jaldetia_ prefix.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Jaldetia_ActivateSoftware", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Jaldetia_ActivateSoftware(ByVal strSoftware As String, ByVal strVersion As String, ByVal strHID As String, ByVal strUserData As String) As Boolean
            Dim results() As Object = Me.Invoke("Jaldetia_ActivateSoftware", New Object() {strSoftware, strVersion, strHID, strUserData})
            ' The activation answer is a Boolean taken from index 0.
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
        ''' Takes the same six arguments in the same order as Jaldetia_CanLicenseBeActivated; only
        ''' the operation name differs between the two.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Jaldetia_DeActivateSoftware", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Jaldetia_DeActivateSoftware(ByVal sft As String, ByVal ActKey As String, ByVal FullName As String, ByVal computerName As String, ByVal company As String, ByVal hdID As String) As String
            ' The result is a string rather than a Boolean, so any success or failure meaning is
            ' left for the caller to interpret.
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
        ''' This is the smallest request, with two strings in and one string out.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Jaldetia_CheckUpdates", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Jaldetia_CheckUpdates(ByVal strSoftware As String, ByVal strVersion As String) As String
            Dim results() As Object = Me.Invoke("Jaldetia_CheckUpdates", New Object() {strSoftware, strVersion})
            Return CType(results(0),String)
        End Function

        Public Overloads Sub Jaldetia_CheckUpdatesAsync(ByVal strSoftware As String, ByVal strVersion As String)
            Me.Jaldetia_CheckUpdatesAsync(strSoftware, strVersion, Nothing)
        End Sub

        ''' <summary>
        ''' Calls made without a userState all report Nothing in Jaldetia_CheckUpdatesCompleted, so
        ''' concurrent checks on one instance cannot be matched to their requests.
        ''' </summary>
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
        ''' Same argument list as the deactivation call; the returned string reaches the caller
        ''' uninterpreted.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Jaldetia_CanLicenseBeActivated", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Jaldetia_CanLicenseBeActivated(ByVal sft As String, ByVal ActKey As String, ByVal FullName As String, ByVal computerName As String, ByVal company As String, ByVal hdID As String) As String
            Dim results() As Object = Me.Invoke("Jaldetia_CanLicenseBeActivated", New Object() {sft, ActKey, FullName, computerName, company, hdID})
            Return CType(results(0),String)
        End Function

        Public Overloads Sub Jaldetia_CanLicenseBeActivatedAsync(ByVal sft As String, ByVal ActKey As String, ByVal FullName As String, ByVal computerName As String, ByVal company As String, ByVal hdID As String)
            Me.Jaldetia_CanLicenseBeActivatedAsync(sft, ActKey, FullName, computerName, company, hdID, Nothing)
        End Sub

        ''' <summary>
        ''' Follows the same lazily created callback pattern, using its own field so that
        ''' completions never reach another operation's event.
        ''' </summary>
        Public Overloads Sub Jaldetia_CanLicenseBeActivatedAsync(ByVal sft As String, ByVal ActKey As String, ByVal FullName As String, ByVal computerName As String, ByVal company As String, ByVal hdID As String, ByVal userState As Object)
            If (Me.Jaldetia_CanLicenseBeActivatedOperationCompleted Is Nothing) Then
                Me.Jaldetia_CanLicenseBeActivatedOperationCompleted = AddressOf Me.OnJaldetia_CanLicenseBeActivatedOperationCompleted
            End If
            Me.InvokeAsync("Jaldetia_CanLicenseBeActivated", New Object() {sft, ActKey, FullName, computerName, company, hdID}, Me.Jaldetia_CanLicenseBeActivatedOperationCompleted, userState)
        End Sub

        Private Sub OnJaldetia_CanLicenseBeActivatedOperationCompleted(ByVal arg As Object)
            If (Not (Me.Jaldetia_CanLicenseBeActivatedCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent Jaldetia_CanLicenseBeActivatedCompleted(Me, New Jaldetia_CanLicenseBeActivatedCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Behaves exactly like the base method. It cancels the pending asynchronous call
        ''' registered under this userState, and that call's Completed event then reports Cancelled.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub

        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' A Nothing URL counts as not local, which lets the Url setter run its check before
            ' any URL has been stored.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' A string that is not an absolute URI makes the Uri constructor throw, so an unusable
            ' settings value makes the proxy's constructor fail.
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class

    ''' <summary>
    ''' Typed wrapper for the VerPack outcome; it keeps the raw results array and exposes element 0
    ''' as a String.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class VerPackCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' Kept exactly as InvokeAsync produced it; Result reads only index 0.
        ''' </summary>
        Private results() As Object

        ''' <summary>
        ''' Friend, so only code in this assembly, such as the proxy's completion callback, can
        ''' create instances.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' The base class stores the exception, the cancellation flag and the user state that
            ' RaiseExceptionIfNecessary later inspects.
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As String
            Get
                ' Throws before the array is touched if the call failed or was cancelled. A stored
                ' error comes wrapped in a TargetInvocationException, and a cancellation raises an
                ' InvalidOperationException.
                Me.RaiseExceptionIfNecessary
                ' Cast to String, so a missing value comes back as Nothing instead of failing.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class

End Namespace
