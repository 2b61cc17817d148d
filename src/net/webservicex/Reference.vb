' Two SOAP client proxies, one for currency conversion rates and one for stock quotes, built on
' the framework's SoapHttpClientProtocol with the same structure. Each constructor reads its
' endpoint address from application settings. For an address on localhost with a port of 1024 or
' above, the constructor turns on default credentials without counting that as the caller's
' choice. A private flag records whether credentials were chosen explicitly, and the shadowed Url
' setter checks it so that implicitly enabled credentials are dropped when the address moves to a
' non-local host. Calls run either synchronously through Invoke or asynchronously through
' InvokeAsync, and an async completion is raised as a typed event.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace net.webservicex
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="CurrencyConvertorSoap", [Namespace]:="http://www.webserviceX.NET/")>  _
    Public Class CurrencyConvertor
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Completion delegate for ConversionRateAsync, created on the first async call and reused
        ''' by every later one.
        ''' </summary>
        Private ConversionRateOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' False only while default credentials were turned on implicitly for a local address; any
        ''' caller assignment, or a non-local address at construction, makes it true.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        Public Sub New()
            MyBase.New
            Me.Url = My.MySettings.Default.CheckBook_net_webservicex_CurrencyConvertor
            ' The assignment above goes through the shadowed setter, so this check sees the
            ' address from settings.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                Me.UseDefaultCredentials = true
                ' This must come after the assignment above, because the UseDefaultCredentials
                ' setter always marks the flag as explicit; resetting it here keeps the local
                ' credentials implicit.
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
                ' MyBase.Url is read before it is replaced. Example: moving from localhost port
                ' 8080 to a remote host with no explicit choice turns default credentials off.
                ' Moving to another local port, or any move after the caller has set credentials,
                ' leaves them as they are.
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
                ' Any assignment counts as explicit, even one that keeps the current value, and
                ' stops the Url setter from changing credentials afterwards.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        Public Event ConversionRateCompleted As ConversionRateCompletedEventHandler
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.webserviceX.NET/ConversionRate", RequestNamespace:="http://www.webserviceX.NET/", ResponseNamespace:="http://www.webserviceX.NET/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ConversionRate(ByVal FromCurrency As Currency, ByVal ToCurrency As Currency) As Double
            ' Arguments go in the order of the operation's parameters. Invoke returns the response
            ' parts as an array whose first element is the return value.
            Dim results() As Object = Me.Invoke("ConversionRate", New Object() {FromCurrency, ToCurrency})
            Return CType(results(0),Double)
        End Function
        
        Public Overloads Sub ConversionRateAsync(ByVal FromCurrency As Currency, ByVal ToCurrency As Currency)
            Me.ConversionRateAsync(FromCurrency, ToCurrency, Nothing)
        End Sub
        
        Public Overloads Sub ConversionRateAsync(ByVal FromCurrency As Currency, ByVal ToCurrency As Currency, ByVal userState As Object)
            If (Me.ConversionRateOperationCompleted Is Nothing) Then
                Me.ConversionRateOperationCompleted = AddressOf Me.OnConversionRateOperationCompleted
            End If
            ' userState is passed through to the completion event, and it is also the key that
            ' CancelAsync uses to cancel this call.
            Me.InvokeAsync("ConversionRate", New Object() {FromCurrency, ToCurrency}, Me.ConversionRateOperationCompleted, userState)
        End Sub
        
        Private Sub OnConversionRateOperationCompleted(ByVal arg As Object)
            ' ConversionRateCompletedEvent is the hidden field behind the event; when no handler
            ' is attached, the result is discarded without building event arguments.
            If (Not (Me.ConversionRateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ConversionRateCompleted(Me, New ConversionRateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Cancels the pending asynchronous call that was started with the same userState object.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Only a localhost host, compared without regard to case, on port 1024 or above counts as
        ''' local. For example, localhost on port 8080 is local, while localhost on the default HTTP
        ''' port 80 is not. Nothing returns false before any parsing.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' A string that is not an absolute URI makes the Uri constructor throw, so a relative
            ' address fails here.
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
End Namespace

Namespace net.webservicex.www
    
    ''' <summary>
    ''' Stock-quote proxy with the same credential and async handling as the currency proxy; only
    ''' the operation and its single string argument differ.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="StockQuoteSoap", [Namespace]:="http://www.webserviceX.NET/")>  _
    Public Class StockQuote
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        Private GetQuoteOperationCompleted As System.Threading.SendOrPostCallback
        
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        Public Sub New()
            MyBase.New
            Me.Url = My.MySettings.Default.CheckBook_net_webservicex_www_StockQuote
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' As in the currency proxy, the flag is cleared after this assignment because the
                ' setter has just set it.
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
                ' Default credentials are switched off only when leaving a local address for a
                ' non-local one with no explicit credential choice.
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
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        Public Event GetQuoteCompleted As GetQuoteCompletedEventHandler
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.webserviceX.NET/GetQuote", RequestNamespace:="http://www.webserviceX.NET/", ResponseNamespace:="http://www.webserviceX.NET/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetQuote(ByVal symbol As String) As String
            ' The symbol is sent as the only argument, and the first element of the reply is cast
            ' to String with no parsing of the quote text here.
            Dim results() As Object = Me.Invoke("GetQuote", New Object() {symbol})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetQuoteAsync(ByVal symbol As String)
            Me.GetQuoteAsync(symbol, Nothing)
        End Sub
        
        Public Overloads Sub GetQuoteAsync(ByVal symbol As String, ByVal userState As Object)
            If (Me.GetQuoteOperationCompleted Is Nothing) Then
                Me.GetQuoteOperationCompleted = AddressOf Me.OnGetQuoteOperationCompleted
            End If
            Me.InvokeAsync("GetQuote", New Object() {symbol}, Me.GetQuoteOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetQuoteOperationCompleted(ByVal arg As Object)
            ' The result is wrapped in event arguments only when a GetQuoteCompleted handler is
            ' attached.
            If (Not (Me.GetQuoteCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetQuoteCompleted(Me, New GetQuoteCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Same localhost-and-port rule as the currency proxy; each class keeps its own copy.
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
    
End Namespace
