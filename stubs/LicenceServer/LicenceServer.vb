' Stand-in for the licence server of the licence web service (a server that is not to be had here): it always refuses.
Imports System.Net
Imports System.Xml

''' <summary>
''' Stand-in for the licence server of the licence web service (OnlineLicenceRef, SOAP 1.1, namespace
''' http://gartetec.com/): it listens on this machine (default http://localhost:8731/, the endpoint of Gartetec.exe.config;
''' another prefix may be given as the first argument) and answers every operation with a well-formed SOAP reply whose
''' result is a refusal. It always refuses: no licence and no layout ever comes from it.
''' </summary>
Module LicenceServer

    Const Refus As String = "Erreur : le serveur de licence refuse la demande."

    Sub Main(ByVal args() As String)
        Dim listener As New HttpListener()
        listener.Prefixes.Add(If(args.Length > 0, args(0), "http://localhost:8731/"))
        listener.Start()
        Console.WriteLine("LicenceServer: " & String.Join(" ", listener.Prefixes))
        While True
            Dim ctx As HttpListenerContext = listener.GetContext()
            ' Each call on a thread of its own, so that a slow client holds up no other.
            Threading.ThreadPool.QueueUserWorkItem(Sub()
                                                       Try
                                                           Repondre(ctx)
                                                       Catch ex As Exception
                                                           Console.WriteLine(ex.Message)
                                                       End Try
                                                       ctx.Response.Close()
                                                   End Sub)
        End While
    End Sub

    ''' <summary>
    ''' The operation is the element under soap:Body (its SOAPAction names it too). The reply's body is the element
    ''' opResponse holding opResult, the refusal; a request that is not a SOAP call gets a SOAP fault.
    ''' </summary>
    Sub Repondre(ByVal ctx As HttpListenerContext)
        Dim requete As New XmlDocument()
        requete.XmlResolver = Nothing
        Dim op As String = Nothing
        Try
            requete.Load(ctx.Request.InputStream)
            op = requete.SelectSingleNode("/*[local-name()='Envelope']/*[local-name()='Body']/*").LocalName
        Catch
        End Try
        Dim reponse As New XmlDocument()
        Dim soap As String = "http://schemas.xmlsoap.org/soap/envelope/"
        Dim corps As XmlElement = reponse.AppendChild(reponse.CreateElement("s", "Envelope", soap)).AppendChild(reponse.CreateElement("s", "Body", soap))
        If op Is Nothing Then
            Dim faute As XmlElement = corps.AppendChild(reponse.CreateElement("s", "Fault", soap))
            faute.AppendChild(reponse.CreateElement("faultcode")).InnerText = "s:Client"
            faute.AppendChild(reponse.CreateElement("faultstring")).InnerText = Refus
            ctx.Response.StatusCode = 500
        Else
            Dim resultat As XmlElement = corps.AppendChild(reponse.CreateElement(op & "Response", "http://gartetec.com/"))
            resultat.AppendChild(reponse.CreateElement(op & "Result", "http://gartetec.com/")).InnerText = Refus
        End If
        Console.WriteLine(If(op, "?") & ": " & Refus)
        ctx.Response.ContentType = "text/xml; charset=utf-8"
        ' Each reply closes its connection, so that no client sends its next call on one that Mono's listener has let go.
        ctx.Response.KeepAlive = False
        Dim octets() As Byte = New Text.UTF8Encoding(False).GetBytes(reponse.OuterXml)
        ctx.Response.OutputStream.Write(octets, 0, octets.Length)
    End Sub
End Module
