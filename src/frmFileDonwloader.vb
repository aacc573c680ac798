' Downloads a single file from a URI into a folder with WebClient and shows the progress on this
' form. execute moves any existing file of the same name to a .bak copy and then starts an
' asynchronous download. Its progress events feed TotalBytes and Bytes, and the Bytes setter
' derives TransferSpeed and TimeRemaining, each of which updates its own label. The completion
' handler logs the outcome, puts the .bak copy back after an error, sets Finished and disposes the
' form, so a caller can poll Finished.
Imports System.Net
Imports System.IO
Imports System.ComponentModel
Imports System.Net.ServicePointManager
Public Class frmFileDonwloader
    ''' <summary>
    ''' Set to False by execute and to True by the completion handler just before the form disposes
    ''' itself.
    ''' </summary>
    Public Finished As Boolean = False
    Private StartTime As Date
    ''' <summary>
    ''' The file that execute moved to its .bak, or Nothing when there was none.
    ''' </summary>
    Private mBackedUp As String

    Private mtotalbytes As Integer = 0
    Private mBytes As Integer = 0
    ''' <summary>
    ''' The speed is held in bytes per second and the remaining time in whole seconds.
    ''' </summary>
    Private mTransferSpeed As Long
    Private mTimeRemaining As Long
    Public Property TotalBytes() As Integer
        Get
            Return mtotalbytes
        End Get
        Set(ByVal value As Integer)
            ' The label is rewritten only when the total changes, since every progress event
            ' reports the total again.
            If (value <> mtotalbytes) Then
                mtotalbytes = value
                lblTotal.Text = mtotalbytes.ToString
            End If
        End Set
    End Property
    Public Property Bytes() As Integer
        Get
            Return mBytes
        End Get
        Set(ByVal value As Integer)
            mBytes = value
            lblDownload.Text = mBytes.ToString

            ' This reads the stored total, so TotalBytes must be set before Bytes, as the progress
            ' handler does.
            Dim byteRemaining As Long = mtotalbytes - mBytes
            Dim t As System.TimeSpan = Date.Now.Subtract(StartTime)

            ' Example: 1,536,000 bytes after 3 seconds gives 512,000 bytes per second; with
            ' 1,024,000 bytes left, TimeRemaining is 2.
            ' No time has passed yet on the first event of the same clock tick: the speed is 0.
            TransferSpeed = If(t.TotalSeconds > 0, Convert.ToInt64(mBytes / t.TotalSeconds), 0)
            If mTransferSpeed > 0 Then
                TimeRemaining = Convert.ToInt64(byteRemaining / mTransferSpeed)
            Else
                TimeRemaining = 0
            End If
        End Set
    End Property
    Public Property TransferSpeed() As Long
        Get
            Return mTransferSpeed
        End Get
        Set(ByVal value As Long)
            mTransferSpeed = value
            ' The value is divided by 1000, so 512,000 bytes per second shows as 512.000.
            lblSpeed.Text = String.Format("{0:000.000}", (mTransferSpeed / 1000)) + " K/bytes per second"
        End Set
    End Property

    Public Property TimeRemaining() As Long
        Get
            Return mTimeRemaining
        End Get
        Set(ByVal value As Long)
            mTimeRemaining = value
            lblRemain.Text = TimeString(value)
        End Set
    End Property
    ''' <summary>
    ''' This splits seconds into hours, minutes and seconds: 3725 gives hour 1, minu 62 minus 60 = 2
    ''' and sec 5, which formats as 01:02:05.
    ''' </summary>
    Public Function TimeString(ByVal seconds As Long)
        Dim hour, minu, sec
        sec = seconds
        hour = Convert.ToInt32(sec \ 3600)
        minu = Convert.ToInt32(sec \ 60) - hour * 60
        sec = Convert.ToInt32(sec Mod 60)
        If sec = 60 Then
            minu += 1
            sec = 0
        End If
        If minu = 60 Then
            minu = 0
            hour += 1
        End If
        Return String.Format("{0:00}:{1:00}:{2:00}", hour, minu, sec)
    End Function
    Public Sub execute(ByVal struri As String, ByVal filepath As String)
        Finished = False
        Call Show()
        Dim downloadUri As Uri = New Uri(struri)
        ' Get the file name from URI.
        Dim fileName As String = Path.GetFileName(downloadUri.AbsoluteUri)
        Dim fpath As String = Path.Combine(filepath, fileName)
        Dim client As WebClient = New WebClient
        ' Sends the current user's Windows credentials to servers that ask for authentication.
        client.Credentials = System.Net.CredentialCache.DefaultNetworkCredentials
        AddHandler client.DownloadFileCompleted, AddressOf Me.OnDownloadCompleted
        AddHandler client.DownloadProgressChanged, AddressOf Me.OnDownloadProgressChanged
        ' Any older .bak is deleted first because File.Move throws when the destination exists.
        ' mBackedUp keeps the original path so that the completion handler can restore the file.
        If File.Exists(fpath) Then
            If File.Exists(fpath & ".bak") Then
                File.Delete(fpath & ".bak")
            End If
            File.Move(fpath, fpath & ".bak")
            mBackedUp = fpath
        End If

        TextBox1.Text += struri + Environment.NewLine

        TextBox1.Refresh()
        ' The Bytes setter measures elapsed time from this moment.
        StartTime = Date.Now()
        client.DownloadFileAsync(downloadUri, fpath)

    End Sub
    Private Sub OnDownloadProgressChanged(ByVal sender As Object, ByVal e As DownloadProgressChangedEventArgs)

        ProgressBar1.Value = e.ProgressPercentage

        ' The total is set before the bytes received, so the remaining count uses this event's
        ' total.
        TotalBytes = e.TotalBytesToReceive

        Bytes = e.BytesReceived

        ' Processes pending window messages so that the labels and progress bar repaint.
        Call Application.DoEvents()
    End Sub
    Private Sub OnDownloadCompleted(ByVal sender As Object, ByVal e As AsyncCompletedEventArgs)
        ProgressBar1.Value = 0
        If Not e.Error Is Nothing Then

            TextBox1.Text += e.Error.Message + Environment.NewLine
            ' The previous file, moved aside by execute, takes the failed download's place again.
            If mBackedUp <> "" Then
                If File.Exists(mBackedUp) Then File.Delete(mBackedUp)
                File.Move(mBackedUp & ".bak", mBackedUp)
            End If

        End If

        ' Cancellation and errors are reported separately, and a download counts as complete only
        ' when neither occurred.
        If e.Cancelled Then

            TextBox1.Text += "Download cancelled." + Environment.NewLine

        ElseIf e.Error Is Nothing Then

            TextBox1.Text += "Download complete." + Environment.NewLine

        End If


        TextBox1.Refresh()
        ' The 300 ms pause leaves the final log text on screen briefly before Dispose closes the
        ' form.
        Threading.Thread.Sleep(300)
        Finished = True
        Call Dispose()
    End Sub

    Private Sub frmFileDonwloader_Load(sender As Object, e As EventArgs) Handles Me.Load
        Me.BackColor = FormColor
        Me.ForeColor = LabelColor
        ' This sets TLS 1.1 and 1.2 for the whole process. execute calls Show before starting the
        ' download, so this runs before the first request.
        SecurityProtocol = (SecurityProtocolType.Tls11 Or SecurityProtocolType.Tls12)
    End Sub
End Class
