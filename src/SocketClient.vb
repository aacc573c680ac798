Imports System.Net.Sockets
Imports System.Text
Imports System.Threading

''' <summary>
''' Telnet-style text connection to a DX cluster. Connect returns at once; the connection is made
''' and read on a background thread, and every chunk of text received raises OnDataArrival on that
''' thread, so handlers must marshal to the UI themselves. A failed connection is reported through
''' OnDataArrival as a line of text.
''' </summary>
Public Class SocketClient

    Public Event OnDataArrival(ByVal sData As String, ByVal iTotalBytes As Integer, ByVal sNow As String)

    Private client As TcpClient
    Private stream As NetworkStream
    Private reader As Thread
    Private closing As Boolean = False
    ' Latin-1 maps each byte to one character, so no byte of the cluster's text is lost.
    Private ReadOnly enc As Encoding = Encoding.GetEncoding(28591)

    Public Sub Connect(ByVal host As String, ByVal port As Integer)
        closing = False
        reader = New Thread(Sub() ReadLoop(host, port))
        reader.IsBackground = True
        reader.Start()
    End Sub

    ''' <summary>
    ''' Text sent before the connection is made, or after it is lost, is dropped.
    ''' </summary>
    Public Sub SendData(ByVal text As String)
        Dim s As NetworkStream = stream
        If s Is Nothing Then Exit Sub
        Dim buf() As Byte = enc.GetBytes(text)
        Try
            s.Write(buf, 0, buf.Length)
        Catch ex As Exception
            Report("*** Send failed: " & ex.Message & vbCrLf)
        End Try
    End Sub

    ''' <summary>
    ''' Closing the socket ends the reader thread's blocking read. The thread is not waited for,
    ''' since a handler may be waiting on the UI thread that calls this.
    ''' </summary>
    Public Sub Disconnect()
        closing = True
        stream = Nothing
        Dim c As TcpClient = client
        client = Nothing
        If c IsNot Nothing Then c.Close()
    End Sub

    Private Sub ReadLoop(ByVal host As String, ByVal port As Integer)
        Dim buf(4095) As Byte
        Dim n As Integer
        Dim tc As New TcpClient()
        Try
            tc.Connect(host, port)
        Catch ex As Exception
            Report("*** Unable to connect to " & host & ":" & port.ToString & " - " & ex.Message & vbCrLf)
            tc.Close()
            Exit Sub
        End Try
        Dim ns As NetworkStream = tc.GetStream()
        client = tc
        stream = ns
        ' Disconnect may have come while the connection was being made.
        If closing Then
            tc.Close()
            Exit Sub
        End If

        Try
            Do
                n = ns.Read(buf, 0, buf.Length)
                If n <= 0 Then Exit Do
                Report(enc.GetString(buf, 0, n))
            Loop Until closing
        Catch ex As Exception
            ' A read broken by Disconnect ends quietly; any other loss is reported below.
        End Try
        stream = Nothing
        tc.Close()
        Report("*** Disconnected from " & host & vbCrLf)
    End Sub

    ''' <summary>
    ''' Nothing is raised once Disconnect has been called, and a handler's failure (the form already
    ''' gone) cannot end the program from this thread.
    ''' </summary>
    Private Sub Report(ByVal text As String)
        If closing Then Exit Sub
        Try
            ' One Latin-1 character is one byte, so the length is the byte count.
            RaiseEvent OnDataArrival(text, text.Length, Date.UtcNow.ToString("HH:mm:ss"))
        Catch ex As Exception
        End Try
    End Sub

End Class
