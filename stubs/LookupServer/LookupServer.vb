' Stand-in for the callsign look-up web services the program reads (the QRZ XML data service,
' HamQTH's XML service and HamCall): a small HTTP server on 127.0.0.1 that logs users in and answers
' look-ups from the users and records of a data file, in the reply shapes clsQRZXML, clsHamQTH and
' MyLookup.FetchHamCall read. Start: LookupServer <port> [data file]; the ini's [Lookup] QRZURL,
' HAMQTHURL and HAMCALLURL then point at http://127.0.0.1:<port>/xml/current/, /xml.php and /call.
Imports System.Collections.Specialized
Imports System.Net

Public Module LookupServer

    ''' <summary>
    ''' Session keys handed out at log-in, with the service ("qrz" or "hamqth") each belongs to.
    ''' </summary>
    Private ReadOnly Sessions As New Dictionary(Of String, String)

    Public Sub Main(args As String())
        Dim port As Integer = If(args.Length > 0, CInt(args(0)), 8073)
        Dim data As String = If(args.Length > 1, args(1), IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "lookup-data.xml"))
        Start(port, data)
        Console.WriteLine("Look-up server on http://127.0.0.1:" & port & "/ (QRZ /xml/current/, HamQTH /xml.php, HamCall /call), data " & data & "; Ctrl+C stops it")
        Threading.Thread.Sleep(Threading.Timeout.Infinite)
    End Sub

    ''' <summary>
    ''' Listens on 127.0.0.1:port and answers on a background thread until the listener is stopped.
    ''' </summary>
    Public Function Start(port As Integer, dataFile As String) As HttpListener
        Dim listener As New HttpListener
        listener.Prefixes.Add("http://127.0.0.1:" & port & "/")
        listener.Start()
        Dim t As New Threading.Thread(Sub() Serve(listener, dataFile)) With {.IsBackground = True}
        t.Start()
        Return listener
    End Function

    Private Sub Serve(listener As HttpListener, dataFile As String)
        While listener.IsListening
            Dim ctx As HttpListenerContext
            Try
                ctx = listener.GetContext()
            Catch ex As Exception
                Exit While
            End Try
            Dim reply As XElement
            Try
                reply = Answer(ctx.Request.Url.AbsolutePath, ctx.Request.QueryString, XElement.Load(dataFile))
            Catch ex As Exception
                reply = <error><%= ex.Message %></error>
                ctx.Response.StatusCode = 500
            End Try
            If reply Is Nothing Then ctx.Response.StatusCode = 404 : reply = <error>No such service</error>
            Dim bytes As Byte() = Text.Encoding.UTF8.GetBytes("<?xml version=""1.0"" encoding=""utf-8""?>" & vbLf & reply.ToString)
            ctx.Response.ContentType = "text/xml; charset=utf-8"
            ctx.Response.ContentLength64 = bytes.Length
            ctx.Response.OutputStream.Write(bytes, 0, bytes.Length)
            ctx.Response.Close()
        End While
    End Sub

    Private Function Answer(path As String, q As NameValueCollection, data As XElement) As XElement
        If path.StartsWith("/xml/current") Then Return Qrz(q, data)
        If path = "/xml.php" Then Return HamQth(q, data)
        If path = "/call" Then Return HamCall(q, data)
        Return Nothing
    End Function

    Private Function LoggedIn(data As XElement, user As String, pass As String) As Boolean
        Return data.<user>.Any(Function(u) u.@name = user AndAlso u.@password = pass)
    End Function

    Private Function Find(data As XElement, callsign As String) As XElement
        Return data.<record>.FirstOrDefault(Function(r) String.Equals(r.@call, callsign, StringComparison.OrdinalIgnoreCase))
    End Function

    Private Function NewSession(service As String) As String
        Dim key As String = Guid.NewGuid.ToString("N")
        SyncLock Sessions
            Sessions(key) = service
        End SyncLock
        Return key
    End Function

    Private Function ValidSession(key As String, service As String) As Boolean
        SyncLock Sessions
            Return key IsNot Nothing AndAlso Sessions.ContainsKey(key) AndAlso Sessions(key) = service
        End SyncLock
    End Function

    ''' <summary>
    ''' QRZ XML: ?username=&amp;password= logs in; ?s=key&amp;callsign= looks up. Every reply holds a
    ''' Session, with a Key while the session is good and an Error when something failed.
    ''' </summary>
    Private Function Qrz(q As NameValueCollection, data As XElement) As XElement
        Dim key As String = q("s")
        If q("username") IsNot Nothing Then
            If Not LoggedIn(data, q("username"), q("password")) Then
                Return <QRZDatabase version="1.34"><Session><Error>Username/password incorrect</Error></Session></QRZDatabase>
            End If
            key = NewSession("qrz")
            If q("callsign") Is Nothing Then Return <QRZDatabase version="1.34"><Session><Key><%= key %></Key></Session></QRZDatabase>
        End If
        If Not ValidSession(key, "qrz") Then
            Return <QRZDatabase version="1.34"><Session><Error>Session Timeout</Error></Session></QRZDatabase>
        End If
        Dim r As XElement = Find(data, q("callsign"))
        If r Is Nothing Then
            Return <QRZDatabase version="1.34"><Session><Error>Not found: <%= q("callsign") %></Error><Key><%= key %></Key></Session></QRZDatabase>
        End If
        Return <QRZDatabase version="1.34">
                   <Callsign>
                       <call><%= r.@call.ToUpper %></call>
                       <fname><%= r.@first %></fname>
                       <name><%= r.@last %></name>
                       <addr1><%= r.@street %></addr1>
                       <addr2><%= r.@city %></addr2>
                       <state><%= r.@state %></state>
                       <zip><%= r.@zip %></zip>
                       <county><%= r.@county %></county>
                       <country><%= r.@country %></country>
                       <grid><%= r.@grid %></grid>
                       <lat><%= r.@lat %></lat>
                       <lon><%= r.@lon %></lon>
                       <class><%= r.@class %></class>
                   </Callsign>
                   <Session><Key><%= key %></Key></Session>
               </QRZDatabase>
    End Function

    ''' <summary>
    ''' HamQTH: ?u=&amp;p= logs in and gives a session_id; ?id=&amp;callsign= looks up. Failures come
    ''' back as session/error.
    ''' </summary>
    Private Function HamQth(q As NameValueCollection, data As XElement) As XElement
        If q("u") IsNot Nothing Then
            If Not LoggedIn(data, q("u"), q("p")) Then
                Return <HamQTH version="2.8"><session><error>Wrong user name or password</error></session></HamQTH>
            End If
            Return <HamQTH version="2.8"><session><session_id><%= NewSession("hamqth") %></session_id></session></HamQTH>
        End If
        If Not ValidSession(q("id"), "hamqth") Then
            Return <HamQTH version="2.8"><session><error>Session does not exist or expired</error></session></HamQTH>
        End If
        Dim r As XElement = Find(data, q("callsign"))
        If r Is Nothing Then
            Return <HamQTH version="2.8"><session><error>Callsign not found</error></session></HamQTH>
        End If
        Return <HamQTH version="2.8">
                   <search>
                       <callsign><%= r.@call.ToLower %></callsign>
                       <nick><%= r.@first %></nick>
                       <adr_name><%= (r.@first & " " & r.@last).Trim %></adr_name>
                       <adr_street1><%= r.@street %></adr_street1>
                       <adr_city><%= r.@city %></adr_city>
                       <adr_zip><%= r.@zip %></adr_zip>
                       <adr_country><%= r.@country %></adr_country>
                       <us_state><%= r.@state %></us_state>
                       <us_county><%= r.@county %></us_county>
                       <grid><%= r.@grid %></grid>
                   </search>
               </HamQTH>
    End Function

    ''' <summary>
    ''' HamCall keeps no session: each ?username=&amp;password=&amp;callsign= look-up is checked
    ''' on its own; the record's values are attributes of a callsign element.
    ''' </summary>
    Private Function HamCall(q As NameValueCollection, data As XElement) As XElement
        If Not LoggedIn(data, q("username"), q("password")) Then
            Return <hamcall><error>Invalid username or password</error></hamcall>
        End If
        Dim r As XElement = Find(data, q("callsign"))
        If r Is Nothing Then Return <hamcall><error>Not found: <%= q("callsign") %></error></hamcall>
        Return <hamcall>
                   <callsign call=<%= r.@call.ToUpper %> first_name=<%= r.@first %> last_name=<%= r.@last %>
                       address=<%= r.@street %> city=<%= r.@city %> state=<%= r.@state %> zip=<%= r.@zip %>
                       country=<%= r.@country %> county=<%= r.@county %> grid=<%= r.@grid %>
                       latitude=<%= r.@lat %> longitude=<%= r.@lon %> class=<%= r.@class %>/>
               </hamcall>
    End Function

End Module
