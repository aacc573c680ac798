' Stand-in for a DX cluster node: a telnet-style server on a loopback port. A user logs in with a
' call and password listed in the users file; spots sent with "DX <freq> <call> <comment>" are kept
' and sent to every connected user as "DX de" lines; SH/DX lists the last spots and SH/USERS the
' connected calls; SH/WWV answers that there are no WWV reports and SH/FILTERS that no filters are set.
Imports System.Globalization
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Text
Imports System.Threading

Public Class Server

    Public Const NodeCall As String = "LOCAL-1"
    Private Shared ReadOnly Inv As CultureInfo = CultureInfo.InvariantCulture
    Private ReadOnly listener As TcpListener
    Private ReadOnly usersFile As String
    Private ReadOnly gate As New Object
    Private ReadOnly sessions As New List(Of Session)
    Private ReadOnly spots As New List(Of Spot)

    Private Class Spot
        Public Freq As Double
        Public DxCall As String
        Public Comment As String
        Public Spotter As String
        Public Time As Date
    End Class

    Private Class Session
        Public UserCall As String = ""
        Public Writer As StreamWriter
    End Class

    ''' <summary>
    ''' Port 0 takes a free port; Port tells which once started.
    ''' </summary>
    Public Sub New(ByVal port As Integer, ByVal usersFile As String)
        listener = New TcpListener(IPAddress.Loopback, port)
        Me.usersFile = usersFile
    End Sub

    Public ReadOnly Property Port As Integer
        Get
            Return CType(listener.LocalEndpoint, IPEndPoint).Port
        End Get
    End Property

    Public Sub Start()
        listener.Start()
        Dim t As New Thread(AddressOf AcceptLoop) With {.IsBackground = True}
        t.Start()
    End Sub

    Private Sub AcceptLoop()
        Do
            Dim c As TcpClient = listener.AcceptTcpClient()
            Dim t As New Thread(Sub() Serve(c)) With {.IsBackground = True}
            t.Start()
        Loop
    End Sub

    Private Sub Serve(ByVal client As TcpClient)
        Dim enc As Encoding = Encoding.GetEncoding(28591)
        Dim ns As NetworkStream = client.GetStream()
        Dim reader As New StreamReader(ns, enc)
        Dim s As New Session With {.Writer = New StreamWriter(ns, enc) With {.AutoFlush = True}}
        Try
            Write(s, "Welcome to the " & NodeCall & " DX cluster" & vbCrLf & "Please enter your call: ")
            s.UserCall = If(reader.ReadLine(), "").Trim.ToUpper
            If s.UserCall = "" Then Exit Try
            Write(s, "password: ")
            Dim pass As String = reader.ReadLine()
            Dim known As String = Nothing
            If Not ReadUsers().TryGetValue(s.UserCall, known) OrElse pass Is Nothing OrElse pass.Trim <> known Then
                Send(s, "Sorry, login refused for " & s.UserCall & ".")
                Exit Try
            End If
            SyncLock gate
                sessions.Add(s)
            End SyncLock
            Send(s, "Hello " & s.UserCall & ", this is " & NodeCall & ", a cluster on this computer.")
            Prompt(s)
            Do
                Dim line As String = reader.ReadLine()
                If line Is Nothing Then Exit Do
                If line.Trim <> "" Then Command(s, line.Trim)
                Prompt(s)
            Loop
        Catch ex As IOException
            ' The user went away.
        Finally
            SyncLock gate
                sessions.Remove(s)
            End SyncLock
            client.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Users file: one "CALLSIGN password" a line; lines starting with # are comments.
    ''' </summary>
    Private Function ReadUsers() As Dictionary(Of String, String)
        Dim users As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
        For Each l As String In File.ReadAllLines(usersFile)
            Dim w() As String = l.Split(New Char() {" "c, vbTab}, StringSplitOptions.RemoveEmptyEntries)
            If w.Length >= 2 AndAlso Not w(0).StartsWith("#") Then users(w(0)) = w(1)
        Next
        Return users
    End Function

    Private Sub Command(ByVal s As Session, ByVal line As String)
        Dim w() As String = line.Split(New Char() {" "c}, StringSplitOptions.RemoveEmptyEntries)
        Select Case w(0).ToUpper
            Case "DX"
                AddSpot(s, w)
            Case "SH/DX", "SHOW/DX"
                Dim shown As New List(Of Spot)
                SyncLock gate
                    For i As Integer = spots.Count - 1 To 0 Step -1
                        If shown.Count < 10 Then shown.Insert(0, spots(i))
                    Next
                End SyncLock
                If shown.Count = 0 Then Send(s, "No spots yet.")
                ' Oldest first: the newest ends as the last line.
                For Each p As Spot In shown
                    Send(s, ShowLine(p))
                Next
            Case "SH/WWV", "SHOW/WWV"
                Send(s, "No WWV reports yet.")
            Case "SH/USERS", "SHOW/USERS"
                Dim calls As New List(Of String)
                SyncLock gate
                    For Each o As Session In sessions
                        calls.Add(o.UserCall)
                    Next
                End SyncLock
                Send(s, "Callsigns connected to " & NodeCall & ":" & vbCrLf & String.Join(" ", calls))
            Case "SH/FILTERS", "SHOW/FILTERS"
                Send(s, "No filters set for " & s.UserCall)
            Case Else
                Send(s, "Sorry, unknown command: " & w(0))
        End Select
    End Sub

    ''' <summary>
    ''' DX &lt;freq kHz&gt; &lt;call&gt; &lt;comment&gt;: kept (the last 100) and sent to every user,
    ''' the sender included.
    ''' </summary>
    Private Sub AddSpot(ByVal s As Session, ByVal w() As String)
        Dim f As Double
        If w.Length < 3 OrElse Not Double.TryParse(w(1), NumberStyles.Float, Inv, f) OrElse f <= 0 Then
            Send(s, "Usage: DX <frequency kHz> <callsign> <comment>")
            Exit Sub
        End If
        Dim p As New Spot With {.Freq = f, .DxCall = w(2).ToUpper, .Spotter = s.UserCall, .Time = Date.UtcNow,
            .Comment = String.Join(" ", w, 3, w.Length - 3)}
        Dim targets As New List(Of Session)
        SyncLock gate
            spots.Add(p)
            If spots.Count > 100 Then spots.RemoveAt(0)
            targets.AddRange(sessions)
        End SyncLock
        For Each o As Session In targets
            Send(o, DxDeLine(p))
        Next
    End Sub

    ''' <summary>
    ''' Live spot: spotter at columns 6-14, frequency 16-23, call 25-37, comment 39-69, time 70-74.
    ''' </summary>
    Private Shared Function DxDeLine(ByVal p As Spot) As String
        Return "DX de " & Fit(p.Spotter & ":", 9) & " " & p.Freq.ToString("0.0", Inv).PadLeft(8) & " " & Fit(p.DxCall, 13) &
            " " & Fit(p.Comment, 31) & p.Time.ToString("HHmm", Inv) & "Z"
    End Function

    ''' <summary>
    ''' SH/DX row: frequency at columns 0-8, call 10-20, date 22-32, time 35-39, comment 41-64, then
    ''' "&lt;spotter&gt;".
    ''' </summary>
    Private Shared Function ShowLine(ByVal p As Spot) As String
        Return p.Freq.ToString("0.0", Inv).PadLeft(9) & " " & Fit(p.DxCall, 11) & " " & p.Time.ToString("dd-MMM-yyyy", Inv) &
            "  " & p.Time.ToString("HHmm", Inv) & "Z " & Fit(p.Comment, 24) & " <" & p.Spotter & ">"
    End Function

    Private Shared Function Fit(ByVal text As String, ByVal width As Integer) As String
        Return If(text.Length > width, text.Substring(0, width), text.PadRight(width))
    End Function

    Private Sub Prompt(ByVal s As Session)
        Send(s, s.UserCall & " de " & NodeCall & " " & Date.UtcNow.ToString("dd-MMM-yyyy HHmm", Inv) & "Z >")
    End Sub

    Private Sub Send(ByVal s As Session, ByVal line As String)
        Write(s, line & vbCrLf)
    End Sub

    ''' <summary>
    ''' Writes come from the user's own thread and from other users' spots; a lost user is skipped.
    ''' </summary>
    Private Sub Write(ByVal s As Session, ByVal text As String)
        SyncLock s
            Try
                s.Writer.Write(text)
            Catch ex As Exception When TypeOf ex Is IOException OrElse TypeOf ex Is ObjectDisposedException
            End Try
        End SyncLock
    End Sub

End Class
