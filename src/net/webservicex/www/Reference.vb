' Supplies the completion types for two asynchronous SOAP calls, a stock quote and a currency
' conversion rate. When a call finishes, its results array is wrapped in an args object, and the
' matching delegate type gives handlers that typed args object. Reading Result rethrows any error
' or cancellation before returning the first element, cast to the call's return type. Currency is
' a set of currency codes mapped to XML under the service's namespace.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace net.webservicex.www
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetQuoteCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Raw return values of the completed call; only element 0 is ever read.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend, so only code in this assembly builds these args; exception and cancelled go to
        ''' the base class, which Result consults.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As String
            Get
                ' Throws when the base class holds an error or the cancelled flag is set, so a
                ' result from an unsuccessful call is never returned.
                Me.RaiseExceptionIfNecessary
                ' The first element is the service's return value; CType converts it to String, so
                ' a Nothing element yields Nothing.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
End Namespace

Namespace net.webservicex
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class ConversionRateCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Double
            Get
                ' Same check as the quote args before any value is read.
                Me.RaiseExceptionIfNecessary
                ' CType to Double makes a Nothing element read as 0 and throws on a value that
                ' cannot convert.
                Return CType(Me.results(0),Double)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' XmlType places this enum in the service's XML namespace; members travel as their literal
    ''' names, so renaming one changes the wire value, while reordering does not.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.832"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.webserviceX.NET/")>  _
    Public Enum Currency
        AFA
        ALL
        DZD
        ARS
        AWG
        AUD
        BSD
        BHD
        BDT
        BBD
        BZD
        BMD
        BTN
        BOB
        BWP
        BRL
        GBP
        BND
        BIF
        XOF
        XAF
        KHR
        CAD
        CVE
        KYD
        CLP
        CNY
        COP
        KMF
        CRC
        HRK
        CUP
        CYP
        CZK
        DKK
        DJF
        DOP
        XCD
        EGP
        SVC
        EEK
        ETB
        EUR
        FKP
        GMD
        GHC
        GIP
        XAU
        GTQ
        GNF
        GYD
        HTG
        HNL
        HKD
        HUF
        ISK
        INR
        IDR
        IQD
        ILS
        JMD
        JPY
        JOD
        KZT
        KES
        KRW
        KWD
        LAK
        LVL
        LBP
        LSL
        LRD
        LYD
        LTL
        MOP
        MKD
        MGF
        MWK
        MYR
        MVR
        MTL
        MRO
        MUR
        MXN
        MDL
        MNT
        MAD
        MZM
        MMK
        NAD
        NPR
        ANG
        NZD
        NIO
        NGN
        KPW
        NOK
        OMR
        XPF
        PKR
        XPD
        PAB
        PGK
        PYG
        PEN
        PHP
        XPT
        PLN
        QAR
        ROL
        RUB
        WST
        STD
        SAR
        SCR
        SLL
        XAG
        SGD
        SKK
        SIT
        SBD
        SOS
        ZAR
        LKR
        SHP
        SDD
        SRG
        SZL
        SEK
        CHF
        SYP
        TWD
        TZS
        THB
        TOP
        TTD
        TND
        TRL
        USD
        AED
        UGX
        UAH
        UYU
        VUV
        VEB
        VND
        YER
        YUM
        ZMK
        ZWD
        ''' <summary>
        ''' Brackets escape the keyword TRY, while the serialized name stays TRY.
        ''' </summary>
        [TRY]
    End Enum
End Namespace

Namespace net.webservicex.www
    
    ''' <summary>
    ''' Handler signature for completion of the quote call; e.Result holds the quote text.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42")>  _
    Public Delegate Sub GetQuoteCompletedEventHandler(ByVal sender As Object, ByVal e As GetQuoteCompletedEventArgs)
End Namespace

Namespace net.webservicex
    
    ''' <summary>
    ''' Handler signature for completion of the conversion call; e.Result holds the rate as a
    ''' Double.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42")>  _
    Public Delegate Sub ConversionRateCompletedEventHandler(ByVal sender As Object, ByVal e As ConversionRateCompletedEventArgs)
End Namespace
