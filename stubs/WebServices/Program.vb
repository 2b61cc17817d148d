' Stand-in server for the two SOAP 1.1 services the program calls, which can't be had here:
' CurrencyConvertor.ConversionRate (cross rates from rates.txt) and StockQuote.GetQuote (quotes
' from quotes.txt). It listens on 127.0.0.1 with HttpListener and dispatches on the SOAPAction.
' Usage: WebServices.exe [port (8089)] [rates file] [quotes file]; the files default to the ones
' next to the program and are read again for every request.

Imports System.Globalization
Imports System.Net
Imports System.Text
Imports System.Xml

Module Program

    Const Ns As String = "http://www.webserviceX.NET/"
    Const SoapNs As String = "http://schemas.xmlsoap.org/soap/envelope/"

    Private ratesFile As String
    Private quotesFile As String

    Function Main(ByVal args() As String) As Integer
        Dim port As Integer = 8089
        If args.Length > 0 Then port = Integer.Parse(args(0), CultureInfo.InvariantCulture)
        Dim here As String = AppDomain.CurrentDomain.BaseDirectory
        ratesFile = If(args.Length > 1, args(1), Path.Combine(here, "rates.txt"))
        quotesFile = If(args.Length > 2, args(2), Path.Combine(here, "quotes.txt"))
        Dim listener As New HttpListener
        Try
            ' Read both once now, so a missing or broken file stops the start.
            Console.WriteLine("{0} rates from {1}", ReadTable(ratesFile, 2).Count, ratesFile)
            Console.WriteLine("{0} quotes from {1}", ReadTable(quotesFile, 16).Count, quotesFile)
            listener.Prefixes.Add(String.Format("http://127.0.0.1:{0}/", port))
            listener.Start()
        Catch ex As Exception
            Console.Error.WriteLine(ex.Message)
            Return 1
        End Try
        Console.WriteLine("Listening on http://127.0.0.1:{0}/", port)
        Do
            Dim context As HttpListenerContext = listener.GetContext()
            Try
                Answer(context)
            Catch ex As HttpListenerException
                ' The client went away before the reply was written.
                Console.Error.WriteLine(ex.Message)
            End Try
        Loop
    End Function

    Private Sub Answer(ByVal context As HttpListenerContext)
        Dim status As Integer = 200
        Dim reply As String
        Try
            If context.Request.HttpMethod <> "POST" Then Throw New SoapFault("Only SOAP 1.1 POST requests are answered.")
            Dim action As String = If(context.Request.Headers("SOAPAction"), "").Trim(""""c)
            Dim operation As String = action.Substring(action.LastIndexOf("/"c) + 1)
            If operation <> "ConversionRate" AndAlso operation <> "GetQuote" Then Throw New SoapFault("Unknown SOAPAction '" & action & "'.")
            Dim body As New XmlDocument
            body.Load(context.Request.InputStream)
            Dim names As New XmlNamespaceManager(body.NameTable)
            names.AddNamespace("soap", SoapNs)
            names.AddNamespace("w", Ns)
            Dim request As XmlElement = TryCast(body.SelectSingleNode("/soap:Envelope/soap:Body/w:" & operation, names), XmlElement)
            If request Is Nothing Then Throw New SoapFault("No " & operation & " element in the SOAP body.")
            If operation = "ConversionRate" Then
                Dim rate As Double = ConversionRate(Text(request, "FromCurrency"), Text(request, "ToCurrency"))
                reply = Envelope(operation, rate.ToString("0.####", CultureInfo.InvariantCulture))
            Else
                reply = Envelope(operation, GetQuote(Text(request, "symbol")))
            End If
        Catch ex As Exception
            ' A bad request is the client's fault; anything else (say, an unreadable file) the server's.
            status = 500
            reply = Fault(If(TypeOf ex Is SoapFault OrElse TypeOf ex Is XmlException, "soap:Client", "soap:Server"), ex.Message)
        End Try
        Console.WriteLine("{0} {1} -> {2}", context.Request.HttpMethod, context.Request.Url.AbsolutePath, status)
        Dim bytes As Byte() = Encoding.UTF8.GetBytes(reply)
        context.Response.StatusCode = status
        context.Response.ContentType = "text/xml; charset=utf-8"
        context.Response.ContentLength64 = bytes.Length
        context.Response.OutputStream.Write(bytes, 0, bytes.Length)
        context.Response.Close()
    End Sub

    ' Cross rate through the euro: rates.txt holds units per euro, so A -> B is B / A.
    Private Function ConversionRate(ByVal fromCode As String, ByVal toCode As String) As Double
        Dim rates As Dictionary(Of String, String()) = ReadTable(ratesFile, 2)
        For Each code As String In {fromCode, toCode}
            If Not rates.ContainsKey(code) Then Throw New SoapFault("Unknown currency '" & code & "'.")
        Next
        Return Math.Round(Number(rates(toCode)(1)) / Number(rates(fromCode)(1)), 4)
    End Function

    ' The text StockLoad parses: <StockQuotes><Stock> with the 16 fields in the file's order.
    ' A symbol not in the file gets "exception", as a failed lookup would.
    Private Function GetQuote(ByVal symbol As String) As String
        Dim quotes As Dictionary(Of String, String()) = ReadTable(quotesFile, 16)
        If Not quotes.ContainsKey(symbol) Then Return "exception"
        Dim tags() As String = {"Symbol", "Last", "Date", "Time", "Change", "Open", "High", "Low", "Volume", "MktCap", "PreviousClose", "PercentageChange", "AnnRange", "Earns", "P-E", "Name"}
        Dim quote As New StringBuilder("<StockQuotes><Stock>")
        For i As Integer = 0 To tags.Length - 1
            quote.AppendFormat("<{0}>{1}</{0}>", tags(i), System.Security.SecurityElement.Escape(quotes(symbol)(i)))
        Next
        Return quote.Append("</Stock></StockQuotes>").ToString()
    End Function

    ' Lines of fields split by "|" or blanks, keyed by the first field in any case; # starts a comment line.
    Private Function ReadTable(ByVal file As String, ByVal fields As Integer) As Dictionary(Of String, String())
        Dim table As New Dictionary(Of String, String())(StringComparer.OrdinalIgnoreCase)
        For Each line As String In System.IO.File.ReadAllLines(file)
            If line.Trim() = "" OrElse line.TrimStart().StartsWith("#") Then Continue For
            Dim parts() As String = If(fields = 2, line.Split({" "c, ControlChars.Tab}, StringSplitOptions.RemoveEmptyEntries), line.Split("|"c))
            If parts.Length <> fields Then Throw New InvalidDataException(file & ": not " & fields & " fields: " & line)
            If fields = 2 AndAlso Not Double.TryParse(parts(1), NumberStyles.Float, CultureInfo.InvariantCulture, Nothing) Then Throw New InvalidDataException(file & ": not a number: " & line)
            table(parts(0).Trim()) = Array.ConvertAll(parts, Function(p) p.Trim())
        Next
        Return table
    End Function

    Private Function Number(ByVal value As String) As Double
        Return Double.Parse(value, NumberStyles.Float, CultureInfo.InvariantCulture)
    End Function

    Private Function Text(ByVal request As XmlElement, ByVal name As String) As String
        Dim node As XmlNode = request.Item(name, Ns)
        If node Is Nothing Then Throw New SoapFault("Missing " & name & ".")
        Return node.InnerText.Trim()
    End Function

    Private Function Envelope(ByVal operation As String, ByVal result As String) As String
        Return Write(Sub(w)
                         w.WriteStartElement(operation & "Response", Ns)
                         w.WriteElementString(operation & "Result", Ns, result)
                         w.WriteEndElement()
                     End Sub)
    End Function

    Private Function Fault(ByVal code As String, ByVal message As String) As String
        Return Write(Sub(w)
                         w.WriteStartElement("soap", "Fault", SoapNs)
                         w.WriteElementString("faultcode", code)
                         w.WriteElementString("faultstring", message)
                         ' With a detail element the fault is about the body: SoapException, not SoapHeaderException.
                         w.WriteElementString("detail", "")
                         w.WriteEndElement()
                     End Sub)
    End Function

    Private Function Write(ByVal content As Action(Of XmlWriter)) As String
        Dim output As New StringBuilder
        Using w As XmlWriter = XmlWriter.Create(output, New XmlWriterSettings With {.OmitXmlDeclaration = True})
            w.WriteStartElement("soap", "Envelope", SoapNs)
            w.WriteStartElement("soap", "Body", SoapNs)
            content(w)
            w.WriteEndElement()
            w.WriteEndElement()
        End Using
        Return "<?xml version=""1.0"" encoding=""utf-8""?>" & output.ToString()
    End Function

    Private Class SoapFault
        Inherits Exception

        Public Sub New(ByVal message As String)
            MyBase.New(message)
        End Sub
    End Class

End Module
