' Stand-in for the registration web service (/LK/DorneVex.asmx) that the program asks at start,
' which cannot be had here: a console program that listens on loopback and answers the SOAP
' call GetServerDate with this machine's date and time. Every other call, RegisterFirst,
' RegisterAgain and CheckMachine among them, gets a SOAP fault: it never registers anything.
' Start it as: mono DorneVexHost.exe PORT
Imports System.Net
Imports System.Text
Imports System.Threading
Imports System.Xml

Public Module DorneVexHost
    Private Const ServiceNamespace As String = "http://tempuri.org/DorneVexHost/DorneVex"
    Private Const SoapNamespace As String = "http://schemas.xmlsoap.org/soap/envelope/"

    Public Sub Main(ByVal args() As String)
        Listen(CInt(args(0)))
        Console.WriteLine("DorneVex stand-in at http://127.0.0.1:{0}/LK/DorneVex.asmx", args(0))
        Thread.Sleep(Timeout.Infinite)
    End Sub

    ''' <summary>
    ''' Starts answering on 127.0.0.1 at the given port on a background thread; Stop the returned
    ''' listener to end it.
    ''' </summary>
    Public Function Listen(ByVal port As Integer) As HttpListener
        Dim listener As New HttpListener
        listener.Prefixes.Add(String.Format("http://127.0.0.1:{0}/LK/", port))
        listener.Start()
        Dim worker As New Thread(Sub() Serve(listener))
        worker.IsBackground = True
        worker.Start()
        Return listener
    End Function

    Private Sub Serve(ByVal listener As HttpListener)
        While listener.IsListening
            Dim context As HttpListenerContext
            Try
                context = listener.GetContext()
            Catch ex As Exception
                Return
            End Try
            Try
                Answer(context)
            Catch ex As Exception
                context.Response.StatusCode = 400
            End Try
            context.Response.Close()
        End While
    End Sub

    Private Sub Answer(ByVal context As HttpListenerContext)
        If context.Request.Url.AbsolutePath <> "/LK/DorneVex.asmx" Then
            context.Response.StatusCode = 404
            Return
        End If
        Dim request As New XmlDocument
        request.Load(context.Request.InputStream)
        Dim ns As New XmlNamespaceManager(request.NameTable)
        ns.AddNamespace("soap", SoapNamespace)
        Dim operation As XmlNode = request.SelectSingleNode("/soap:Envelope/soap:Body/*", ns)

        Dim body As String
        If operation IsNot Nothing AndAlso operation.LocalName = "GetServerDate" AndAlso operation.NamespaceURI = ServiceNamespace Then
            body = String.Format("<GetServerDateResponse xmlns=""{0}""><GetServerDateResult>{1}</GetServerDateResult></GetServerDateResponse>", ServiceNamespace, DateTime.Now.ToString("yyyy/MM/dd HH:mm:ss"))
        Else
            Dim name As String = IIf(operation Is Nothing, "(none)", operation.LocalName)
            body = String.Format("<soap:Fault><faultcode>soap:Client</faultcode><faultstring>{0} is refused by this stand-in.</faultstring><detail /></soap:Fault>", name)
            context.Response.StatusCode = 500
        End If
        Dim reply As Byte() = Encoding.UTF8.GetBytes(String.Format("<?xml version=""1.0"" encoding=""utf-8""?><soap:Envelope xmlns:soap=""{0}""><soap:Body>{1}</soap:Body></soap:Envelope>", SoapNamespace, body))
        context.Response.ContentType = "text/xml; charset=utf-8"
        context.Response.ContentLength64 = reply.Length
        context.Response.OutputStream.Write(reply, 0, reply.Length)
    End Sub
End Module
