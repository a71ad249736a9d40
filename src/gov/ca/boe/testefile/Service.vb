Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace gov.ca.boe.testefile
    
    ''' <summary>
    ''' Proxy of the BOE e-file service for sales and use tax (SOAP 1.1, document/literal, bare
    ''' parameters). Url is the appSettings value "BOEServiceUrl" of App.config, or the local
    ''' address when the setting is missing. fileReturn sends BOETransactionRequestHeaderValue, the
    ''' other operations BOERequestHeaderValue; a header left as Nothing is not sent.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="SUTEFileServiceSoapBinding", [Namespace]:="http://www.boe.ca.gov/ws/001")>  _
    Partial Public Class SUTEFileService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Public field bound by name: the SoapHeaderAttribute on echo, getAccountEligibility,
        ''' getFilingPeriod and getSubLocations refers to it through the string
        ''' "BOERequestHeaderValue", so renaming it without changing those strings breaks the
        ''' binding. It is read on each call, so one assignment serves every later call on this
        ''' instance until it is replaced.
        ''' </summary>
        Public BOERequestHeaderValue As BOERequestHeader
        
        ''' <summary>
        ''' Header used by fileReturn alone and bound through the string in its SoapHeaderAttribute.
        ''' Setting BOERequestHeaderValue does not supply it, so a filing needs this field set
        ''' separately.
        ''' </summary>
        Public BOETransactionRequestHeaderValue As BOETransactionRequestHeader
        
        ''' <summary>
        ''' Completion callback for echoAsync. It is created on the first asynchronous call and
        ''' reused after that, so every echoAsync on this instance shares one delegate; the four
        ''' fields below do the same for their own operations.
        ''' </summary>
        Private echoOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fileReturnOperationCompleted As System.Threading.SendOrPostCallback
        
        Private getAccountEligibilityOperationCompleted As System.Threading.SendOrPostCallback
        
        Private getFilingPeriodOperationCompleted As System.Threading.SendOrPostCallback
        
        Private getSubLocationsOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Raised by OnechoOperationCompleted after echoAsync finishes, carrying the results,
        ''' error, cancelled flag and userState from InvokeAsync. The blocking echo never raises it.
        ''' </summary>
        Public Event echoCompleted As echoCompletedEventHandler
        
        Public Event fileReturnCompleted As fileReturnCompletedEventHandler
        
        Public Event getAccountEligibilityCompleted As getAccountEligibilityCompletedEventHandler
        
        Public Event getFilingPeriodCompleted As getFilingPeriodCompletedEventHandler
        
        Public Event getSubLocationsCompleted As getSubLocationsCompletedEventHandler
        
        ''' <summary>
        ''' Reads the setting when the proxy is built, so each new instance picks up the configured
        ''' address. Assigning Url afterwards overrides it for that instance only.
        ''' </summary>
        Public Sub New()
            MyBase.New
            Dim urlSetting As String = System.Configuration.ConfigurationManager.AppSettings("BOEServiceUrl")
            ' Is binds tighter than Not, so this reads as Not (urlSetting Is Nothing). AppSettings
            ' gives Nothing for a missing key, while a value that is present but empty passes the
            ' test and becomes the Url unchanged.
            If (Not (urlSetting) Is Nothing) Then
                Me.Url = urlSetting
            Else
                Me.Url = "http://127.0.0.1:8731/efile"
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapHeaderAttribute("BOERequestHeaderValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.boe.ca.gov/ws/001/echo", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function echo(<System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://www.boe.ca.gov/ws/001")> ByVal EchoRequest As EchoRequest) As <System.Xml.Serialization.XmlElementAttribute("EchoResponse", [Namespace]:="http://www.boe.ca.gov/ws/001")> EchoResponse
            ' Invoke finds this method's SOAP attributes through the name "echo", sends
            ' EchoRequest as the bare body element and blocks until the reply arrives. results(0)
            ' is the deserialized EchoResponse, and a SOAP fault surfaces here as a thrown
            ' SoapException.
            Dim results() As Object = Me.Invoke("echo", New Object() {EchoRequest})
            Return CType(results(0),EchoResponse)
        End Function
        
        ''' <summary>
        ''' Starts the same call without blocking and returns at once. The answer arrives through
        ''' echoCompleted with userState handed back, so a caller running several calls can tell
        ''' them apart.
        ''' </summary>
        Public Sub echoAsync(ByVal EchoRequest As EchoRequest, Optional ByVal userState As Object = Nothing)
            If (Me.echoOperationCompleted Is Nothing) Then
                Me.echoOperationCompleted = AddressOf Me.OnechoOperationCompleted
            End If
            Me.InvokeAsync("echo", New Object() {EchoRequest}, Me.echoOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' InvokeAsync passes this callback an InvokeCompletedEventArgs, which is repackaged as the
        ''' typed echoCompletedEventArgs so handlers can reach the echo result. A fault or
        ''' cancellation arrives in Error or Cancelled instead of as a thrown exception.
        ''' </summary>
        Private Sub OnechoOperationCompleted(ByVal arg As Object)
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent echoCompleted(Me, New echoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End Sub
        
        ''' <summary>
        ''' The only operation that sends BOETransactionRequestHeaderValue instead of
        ''' BOERequestHeaderValue. Otherwise it follows echo's pattern, with SUTEFilingRequest as
        ''' the body and SUTEFilingResponse as the answer.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("BOETransactionRequestHeaderValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.boe.ca.gov/ws/001/fileReturn", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function fileReturn(<System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://www.boe.ca.gov/ws/001")> ByVal SUTEFilingRequest As SUTEFilingRequest) As <System.Xml.Serialization.XmlElementAttribute("SUTEFilingResponse", [Namespace]:="http://www.boe.ca.gov/ws/001")> SUTEFilingResponse
            ' The string "fileReturn" must equal this method's name, because Invoke finds the SOAP
            ' action and the header binding through it.
            Dim results() As Object = Me.Invoke("fileReturn", New Object() {SUTEFilingRequest})
            Return CType(results(0),SUTEFilingResponse)
        End Function
        
        ''' <summary>
        ''' Non-blocking form of fileReturn. The outcome arrives through fileReturnCompleted, and
        ''' the callback field is created once and reused, as in echoAsync.
        ''' </summary>
        Public Sub fileReturnAsync(ByVal SUTEFilingRequest As SUTEFilingRequest, Optional ByVal userState As Object = Nothing)
            If (Me.fileReturnOperationCompleted Is Nothing) Then
                Me.fileReturnOperationCompleted = AddressOf Me.OnfileReturnOperationCompleted
            End If
            Me.InvokeAsync("fileReturn", New Object() {SUTEFilingRequest}, Me.fileReturnOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Repackages the outcome as fileReturnCompletedEventArgs. When no handler is attached,
        ''' RaiseEvent does nothing and the result is dropped.
        ''' </summary>
        Private Sub OnfileReturnOperationCompleted(ByVal arg As Object)
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent fileReturnCompleted(Me, New fileReturnCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End Sub
        
        ''' <summary>
        ''' Account eligibility query, sent with BOERequestHeaderValue like echo; the request and
        ''' response elements are AccountEligibilityRequest and AccountEligibilityResponse in the
        ''' service namespace.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("BOERequestHeaderValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.boe.ca.gov/ws/001/getAccountEligibility", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function getAccountEligibility(<System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://www.boe.ca.gov/ws/001")> ByVal AccountEligibilityRequest As AccountEligibilityRequest) As <System.Xml.Serialization.XmlElementAttribute("AccountEligibilityResponse", [Namespace]:="http://www.boe.ca.gov/ws/001")> AccountEligibilityResponse
            Dim results() As Object = Me.Invoke("getAccountEligibility", New Object() {AccountEligibilityRequest})
            Return CType(results(0),AccountEligibilityResponse)
        End Function
        
        Public Sub getAccountEligibilityAsync(ByVal AccountEligibilityRequest As AccountEligibilityRequest, Optional ByVal userState As Object = Nothing)
            If (Me.getAccountEligibilityOperationCompleted Is Nothing) Then
                Me.getAccountEligibilityOperationCompleted = AddressOf Me.OngetAccountEligibilityOperationCompleted
            End If
            Me.InvokeAsync("getAccountEligibility", New Object() {AccountEligibilityRequest}, Me.getAccountEligibilityOperationCompleted, userState)
        End Sub
        
        Private Sub OngetAccountEligibilityOperationCompleted(ByVal arg As Object)
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent getAccountEligibilityCompleted(Me, New getAccountEligibilityCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End Sub
        
        ''' <summary>
        ''' Filing period query with the common header. The XmlElementAttribute names and namespace
        ''' on the parameter and the return value set the element names written and read, so they
        ''' must agree with the service's messages.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("BOERequestHeaderValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.boe.ca.gov/ws/001/getFilingPeriod", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function getFilingPeriod(<System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://www.boe.ca.gov/ws/001")> ByVal FilingPeriodRequest As FilingPeriodRequest) As <System.Xml.Serialization.XmlElementAttribute("FilingPeriodResponse", [Namespace]:="http://www.boe.ca.gov/ws/001")> FilingPeriodResponse
            Dim results() As Object = Me.Invoke("getFilingPeriod", New Object() {FilingPeriodRequest})
            Return CType(results(0),FilingPeriodResponse)
        End Function
        
        Public Sub getFilingPeriodAsync(ByVal FilingPeriodRequest As FilingPeriodRequest, Optional ByVal userState As Object = Nothing)
            If (Me.getFilingPeriodOperationCompleted Is Nothing) Then
                Me.getFilingPeriodOperationCompleted = AddressOf Me.OngetFilingPeriodOperationCompleted
            End If
            Me.InvokeAsync("getFilingPeriod", New Object() {FilingPeriodRequest}, Me.getFilingPeriodOperationCompleted, userState)
        End Sub
        
        Private Sub OngetFilingPeriodOperationCompleted(ByVal arg As Object)
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent getFilingPeriodCompleted(Me, New getFilingPeriodCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End Sub
        
        ''' <summary>
        ''' Sub-location query with the common header. The response element is SubLocationResponse,
        ''' singular, while the request is SubLocationsRequest, so the two names are not
        ''' interchangeable.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("BOERequestHeaderValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.boe.ca.gov/ws/001/getSubLocations", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function getSubLocations(<System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://www.boe.ca.gov/ws/001")> ByVal SubLocationsRequest As SubLocationsRequest) As <System.Xml.Serialization.XmlElementAttribute("SubLocationResponse", [Namespace]:="http://www.boe.ca.gov/ws/001")> SubLocationResponse
            Dim results() As Object = Me.Invoke("getSubLocations", New Object() {SubLocationsRequest})
            Return CType(results(0),SubLocationResponse)
        End Function
        
        ''' <summary>
        ''' Non-blocking form of getSubLocations; results arrive through getSubLocationsCompleted,
        ''' whose handler type is declared at the end of this file.
        ''' </summary>
        Public Sub getSubLocationsAsync(ByVal SubLocationsRequest As SubLocationsRequest, Optional ByVal userState As Object = Nothing)
            If (Me.getSubLocationsOperationCompleted Is Nothing) Then
                Me.getSubLocationsOperationCompleted = AddressOf Me.OngetSubLocationsOperationCompleted
            End If
            Me.InvokeAsync("getSubLocations", New Object() {SubLocationsRequest}, Me.getSubLocationsOperationCompleted, userState)
        End Sub
        
        Private Sub OngetSubLocationsOperationCompleted(ByVal arg As Object)
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent getSubLocationsCompleted(Me, New getSubLocationsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End Sub
    End Class
    
    ''' <summary>
    ''' Handler signature for getFilingPeriodCompleted: sender is the proxy that ran the call, and e
    ''' carries its result or its error.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")>  _
    Public Delegate Sub getFilingPeriodCompletedEventHandler(ByVal sender As Object, ByVal e As getFilingPeriodCompletedEventArgs)
    
    ''' <summary>
    ''' Handler signature for getSubLocationsCompleted, with the same sender and argument shape as
    ''' the one above.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")>  _
    Public Delegate Sub getSubLocationsCompletedEventHandler(ByVal sender As Object, ByVal e As getSubLocationsCompletedEventArgs)
End Namespace
