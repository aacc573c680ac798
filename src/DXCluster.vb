' Shows DX cluster spots in a grid, fed by a socket connection to a cluster server. After the form
' is shown, Timer1 fires once and ConnectToCluster reads the chosen cluster's address from the
' database and opens the socket, unless the address contains "localhost". Incoming text is echoed
' to rxBuffer and answers the login and password prompts. After the login greeting, the handler
' sends SH/DX and starts queueing every later line into dxqueue. Each Timer2 tick hands one queued
' line to UpdateListView, which parses a spot, adds country, zone, bearing and distance, and
' inserts it at the top of clustertable, the grid's data source.
Imports System.Data.SQLite
Imports Win1010V4.MyApplication


Public Class DXCluster
    ''' <summary>
    ''' The form colours are applied only on the first activation.
    ''' </summary>
    Dim isActive As Boolean = False
    WithEvents Cluster As SocketClient
    ''' <summary>
    ''' True when the cluster address contains "localhost"; then no socket is made and SendDX
    ''' returns without sending.
    ''' </summary>
    Dim isTNC As Boolean = False
    Dim rtext As String = ""
    ''' <summary>
    ''' When true, the band name is appended to the frequency text. The 10M filter and the 10M
    ''' colouring in CellPainting match on that suffix.
    ''' </summary>
    Dim ShowBand As Boolean
    ''' <summary>
    ''' Set while UpdateListView or CellPainting runs. Timer2 skips its tick while it is true.
    ''' </summary>
    Dim filling As Boolean
    Dim host As String
    Dim port As Integer
    ''' <summary>
    ''' Filled by the data-arrival handler and drained one entry per Timer2 tick.
    ''' </summary>
    Dim dxqueue As Queue(Of String) = New Queue(Of String)
    Dim login As String
    Dim password As String
    ''' <summary>
    ''' Makes the automatic SH/DX go out only on the first login greeting.
    ''' </summary>
    Dim FetchDX As Boolean = True
    ''' <summary>
    ''' Never reset once set, so all text after the greeting is queued, not only spot lines.
    ''' </summary>
    Dim recording As Boolean = False
    ''' <summary>
    ''' Newest rows sit at index 0. UpdateListView keeps the table to at most 101 rows.
    ''' </summary>
    Dim clustertable As DataTable = New DataTable


    Private Sub DXCluster_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        If isActive = False Then
            Me.BackColor = FormColor
            Me.ForeColor = LabelColor
            isActive = True
        End If
    End Sub

    ''' <summary>
    ''' Window geometry is restored from the ini file, falling back to the designer values. The
    ''' login is upper-cased once here, so the greeting match in the data handler uses that form.
    ''' </summary>
    Private Sub DXCluster_Load(sender As Object, e As EventArgs) Handles Me.Load
        Me.Icon = appIcon

        Me.Top = ini.GetInteger("DXCluster", "Top", Me.Top)
        Me.Left = ini.GetInteger("DXCluster", "Left", Me.Left)
        Me.Height = ini.GetInteger("DXCluster", "Height", Me.Height)
        Me.Width = ini.GetInteger("DXCluster", "Width", Me.Width)

        ShowBand = ini.GetBoolean("DXCLuster", "ShowBand", True)

        login = ini.GetString("DXCluster", "Login", "").ToUpper
        password = ini.GetString("DXCluster", "Pass", "")

        ' The column order matters: UpdateListView fills rows by index 0 to 10, and CellPainting
        ' reads cells 1 and 6 by index.
        clustertable.Columns.Add("Call")
        clustertable.Columns.Add("Frequency")
        clustertable.Columns.Add("Date")
        clustertable.Columns.Add("Time")
        clustertable.Columns.Add("Comments")
        clustertable.Columns.Add("Spotter")
        clustertable.Columns.Add("Country")
        clustertable.Columns.Add("Prefix")
        clustertable.Columns.Add("Zone")
        clustertable.Columns.Add("Bearing")
        clustertable.Columns.Add("Distance (KM)")
        ' The 12 pt bold row font needs taller rows than the default, or Mono draws no text.
        dgv.RowTemplate.Height = dgv.RowsDefaultCellStyle.Font.Height + 8
        Dim handle As IntPtr = dgv.Handle    ' Mono rebuilds a bound grid's columns when its handle is made: made first, the settings below hold.
        dgv.DataSource = clustertable

        ' Widths are set by name after binding, because the grid creates its columns from the
        ' DataSource.
        dgv.Columns("Call").Width = 104
        dgv.Columns("Frequency").Width = 160
        dgv.Columns("Date").Width = 130
        dgv.Columns("Time").Width = 68
        dgv.Columns("Comments").Width = 240
        dgv.Columns("Spotter").Width = 100
        dgv.Columns("Country").Width = 180
        dgv.Columns("Prefix").Width = 55
        dgv.Columns("Zone").Width = 55
        dgv.Columns("Bearing").Width = 70
        dgv.Columns("Distance (KM)").Width = 136

    End Sub

    ''' <summary>
    ''' Raised by the socket client. Me.Invoke runs the body on the UI thread, where the text box,
    ''' the grid and the queue are touched.
    ''' </summary>
    Private Sub Cluster_OnDataArrival(sData As String, iTotalBytes As Integer, sNow As String) Handles Cluster.OnDataArrival
        Me.Invoke(Sub()
                      rxBuffer.AppendText(sData)
                      rxBuffer.SelectionStart = rxBuffer.TextLength
                      rxBuffer.ScrollToCaret()
                      ' Focus stays where the user types, in the send box or in another window.
                      If ContainsFocus And Not txtSend.Focused Then rxBuffer.Focus()

                      ' Prompts are matched within a single received chunk, in this order. A
                      ' prompt split across two chunks matches neither test.
                      If sData.Contains("enter your call") Then
                          SendMessage(login)
                      ElseIf sData.Contains("password") Then
                          SendMessage(password)
                      ElseIf sData.Contains(login & " de") And FetchDX = True Then
                          recording = True
                          Timer2.Enabled = True
                          FetchDX = False
                          SendMessage("SH/DX")
                      End If


                      If recording = True Then
                          Dim responses() As String
                          ' Only chunks containing CRLF are split, at each CRLF. A line that arrives
                          ' across two chunks is queued as two entries.
                          If sData.Contains(vbCrLf) Then
                              ' A chunk ending in CRLF yields a trailing empty entry; for example
                              ' "a" CRLF "b" CRLF gives "a", "b", "". UpdateListView discards
                              ' empty entries.
                              responses = sData.Split({vbCrLf}, StringSplitOptions.None)
                          Else
                              responses = {sData}
                          End If
                          For Each s As String In responses
                              dxqueue.Enqueue(s)
                          Next
                      End If

                  End Sub)

    End Sub

    ''' <summary>
    ''' Nothing is sent in TNC mode or before the connect timer has made the socket.
    ''' </summary>
    Private Sub SendMessage(msg As String)
        If Cluster IsNot Nothing Then Cluster.SendData(msg & vbCrLf)
    End Sub

    ''' <summary>
    ''' Handles one queued line per call and recognises two layouts: "DX de" broadcast spots, and
    ''' SH/DX listing lines that end with "&gt;". Every other line is dequeued and dropped.
    ''' </summary>
    Private Sub UpdateListView()
        Dim buf As String = ""
        Dim dxok As Boolean = False
        Dim fields(10) As String
        Dim p As TParsecall

        Dim prefix As String
        Dim country As String
        Dim sql As String
        Dim zone As Integer
        Dim calc As Boolean
        Dim g As MaidenheadLocator.LatLong
        Dim mgrid As String
        Dim band As String
        Dim bearing As Double
        Dim distance As Double
        Dim newRow As DataRow

        ' Invoke waits for the lambda to finish, so filling stays true for the whole update. Exit
        ' Sub inside the lambda leaves only the lambda, so filling is still cleared at the end.
        filling = True

        Me.Invoke(Sub()
                      Try
                          buf = dxqueue.Dequeue
                          If buf.Length = 0 Then Exit Sub

                          ' Broadcast fields are cut from fixed character columns. A line shorter
                          ' than 75 characters throws on the time substring and ends in the Catch
                          ' below. The line carries only a time, so the date is today's UTC date.
                          If buf.Contains("DX de") And buf.Trim(" ").Length > 0 And Not buf.Contains("->") Then
                              fields(2) = Date.UtcNow.ToString("dd-MMM-yyyy")
                              fields(3) = buf.Substring(70, 5).Trim(" ")
                              ' Removes the colon after the spotter's call.
                              fields(5) = buf.Substring(5, 10).Replace(":", "").Trim(" ")
                              ' The frequency is padded to 10 characters. The double-click handler
                              ' trims it again before parsing.
                              fields(1) = buf.Substring(16, 8).Trim(" ").PadLeft(10, " ")
                              fields(0) = buf.Substring(25, 13).Trim(" ")
                              fields(4) = buf.Substring(39, 31).Trim(" ")
                              dxok = True
                          Else
                              ' Lines with solar data ("SFI="), the login greeting and "To ALL"
                              ' announcements are never taken as spots.
                              If Not buf.Contains("SFI=") And Not buf.Contains(login & " de") And Not buf.Contains("To ALL") Then
                                  If buf.EndsWith(">") And Not buf.Contains("->") Then
                                      fields(0) = buf.Substring(10, 11).Trim(" ")
                                      fields(1) = buf.Substring(0, 9).Trim(" ").PadLeft(10, " ")
                                      fields(2) = buf.Substring(22, 12).Trim(" ")
                                      fields(3) = buf.Substring(35, 5).Trim(" ")
                                      fields(4) = buf.Substring(41, 24).Trim(" ")
                                      ' In listing lines the spotter follows the first "<", and
                                      ' the closing ">" is trimmed off.
                                      fields(5) = buf.Substring(buf.IndexOf("<") + 1).Trim(">").Trim(" ")
                                      dxok = True
                                  End If
                              End If
                          End If
                          If dxok = True Then
                              p = ParseCallsign(fields(0).Replace(vbNullChar, ""))

                              If p.callsign = "" Then
                                  Exit Sub ' un parseable callsign
                              End If

                              ' The lookup key comes from the parsed parts. With no prefix or
                              ' suffix, the whole call is used. A prefix longer than one character
                              ' with no suffix is used as is. A suffix longer than one character,
                              ' other than MM or AM, is used as is. Anything else falls back to
                              ' the whole call; for example, a one-character prefix with no suffix
                              ' reaches the Else branch.
                              If p.prefix.Length = 0 And p.sufix.Length = 0 Then
                                  prefix = GetPrefix(p.callsign)
                                  country = LocateCountry(p.callsign)
                              ElseIf p.prefix.Length > 1 And p.sufix.Length = 0 Then
                                  prefix = p.prefix
                                  country = LocateCountry(p.prefix)
                              ElseIf p.sufix.Length > 1 And Not p.sufix.Contains("MM") And Not p.sufix.Contains("AM") Then
                                  prefix = p.sufix
                                  country = LocateCountry(p.sufix)
                              Else
                                  prefix = GetPrefix(p.callsign)
                                  country = LocateCountry(p.callsign)

                              End If

                              If country = "" Then
                                  country = LocateCountry(p.callsign)
                              End If
                              ' Quotes are doubled for the SQL literal. Rows(0) needs a matching
                              ' country row; if there is none, the exception lands in the Catch
                              ' below.
                              sql = "select * from country where name='" & country.Replace("'", "''") & "'"
                              Dim mydt As DataTable = dm.GetDataTable(sql, "country")
                              With mydt.Rows(0)
                                  zone = .Item("zone")
                                  g.Lat = .Item("latitude")
                                  g.Long = .Item("longitude")
                              End With

                              ' Only for United States spots, the external lookup appends the
                              ' state in parentheses and replaces the country coordinates. An
                              ' empty latitude or longitude becomes 0, which leads to the -1
                              ' branch below.
                              If Not MyExtLookup Is Nothing And country = "United States" Then
                                  With MyExtLookup.LookupUpCall(p.callsign)
                                      country = country & " (" & .state & ")"
                                      g.Lat = If(.latitude = "", 0, CDbl(.latitude))
                                      g.Long = If(.longitude = "", 0, CDbl(.longitude))

                                  End With
                              End If

                              ' If either coordinate is zero, bearing and distance are both -1,
                              ' shown as "-1.0°" and "-1".
                              If Not g.Lat = 0 And Not g.Long = 0 Then
                                  mgrid = MaidenheadLocator.LatLongToLocator(g)
                                  ' The coordinates are turned into a locator and measured from
                                  ' the station's own six-character grid.
                                  bearing = MaidenheadLocator.Azimuth(MyPersonal.Grid6, mgrid)
                                  distance = MaidenheadLocator.Distance(MyPersonal.Grid6, mgrid)
                              Else
                                  bearing = -1
                                  distance = -1
                              End If


                              ' The band is found from the padded number. For example, "28074.0"
                              ' becomes "   28074.0   (10M)".
                              If ShowBand Then
                                  band = GetBand(CDbl(fields(1)))
                                  fields(1) &= "   (" & band & ")"
                              End If

                              newRow = clustertable.NewRow()

                              newRow(0) = fields(0) 'call
                              newRow(1) = fields(1) 'frequency
                              newRow(2) = fields(2) 'date
                              newRow(3) = fields(3) 'time
                              newRow(4) = fields(4) 'comments
                              newRow(5) = fields(5) 'spotter
                              newRow(6) = country 'country
                              newRow(7) = prefix 'prefix
                              newRow(8) = zone.ToString 'zone
                              newRow(9) = bearing.ToString("0.0") & "°"    'bearing
                              newRow(10) = (Math.Truncate(distance)).ToString 'distance

                              ' New spots go on top, and the grid is scrolled back to the first
                              ' row so they stay in view.
                              clustertable.Rows.InsertAt(newRow, 0)

                              dgv.FirstDisplayedScrollingRowIndex = 0
                          End If

                          ' This runs on every call, including for lines that were not spots, and
                          ' removes one row whenever the count passes 101.
                          If clustertable.Rows.Count > 101 Then
                              clustertable.Rows.RemoveAt(100)
                          End If

                      Catch ex As Exception
                          Dim s As String = "An exception has occured in the  UpdateListView subroutine" & vbCrLf & vbCrLf
                          s &= "The buffer data was: " & buf & vbCrLf & vbCrLf
                          s &= p.callsign & "  " & p.prefix & "  " & p.sufix & vbCrLf & vbCrLf
                          s &= "The exception was " & ex.Message & vbCrLf & vbCrLf
                          s &= "Please report this to the developer, dev@maker.example"
                          MessageBox.Show(Me, s)

                      End Try

                  End Sub)

        filling = False

    End Sub

    ''' <summary>
    ''' Frequencies are in kHz, as the ranges show. The value is truncated, then matched against
    ''' inclusive ranges; for example, 7074.5 gives 7074, which is "40M". Anything outside every
    ''' range is "GEN".
    ''' </summary>
    Private Function GetBand(freq As Double) As String
        Dim band As String
        Select Case CInt(Fix(freq))
            Case 1800 To 2000
                band = "160M"
            Case 3500 To 4000
                band = "80M"
            Case 5100 To 5500
                band = "60M"
            Case 7000 To 7300
                band = "40M"
            Case 10000 To 10150
                band = "30M"
            Case 14000 To 14350
                band = "20M"
            Case 18000 To 18200
                band = "17M"
            Case 21000 To 21450
                band = "15M"
            Case 24800 To 25000
                band = "12M"
            Case 28000 To 30000
                band = "10M"
            Case 50000 To 54000
                band = "6M"
            Case 144000 To 148000
                band = "2M"
            Case 219000 To 225000
                band = "1.25M"
            Case 420000 To 450000
                band = "70cm"
            Case 902000 To 928000
                band = "33cm"
            Case 1240000 To 1300000
                band = "23cm"
            Case Else
                band = "GEN"
        End Select
        Return band
    End Function

    ''' <summary>
    ''' Only the window geometry is written back. The login, password and ShowBand settings are only
    ''' read.
    ''' </summary>
    Private Sub DXCluster_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        If Cluster IsNot Nothing Then
            Cluster.Disconnect()
        End If
        ini.WriteInteger("DXCluster", "Top", Me.Top)
        ini.WriteInteger("DXCluster", "Left", Me.Left)
        ini.WriteInteger("DXCluster", "Height", Me.Height)
        ini.WriteInteger("DXCluster", "Width", Me.Width)

    End Sub


    ''' <summary>
    ''' The cluster key comes from the ini file, and its DXClusters row supplies the address. An
    ''' address of the form "name:7300" gives host "name" and port 7300. An address without a colon
    ''' uses port 23, and a non-numeric port parses to 0 through Val.
    ''' </summary>
    Private Sub ConnectToCluster()

        Dim clusterKey As Integer = ini.GetInteger("DXCluster", "Cluster", 107)

        Dim sql As String = "Select * from DXClusters where pkey=" & clusterKey.ToString
        Dim mydt As DataTable = dm.GetDataTable(sql, "Cluster")
        Dim address As String = mydt.Rows(0).Item("Address").ToString

        If address.Contains("localhost") Then
            isTNC = True
            Exit Sub
        ElseIf address.Contains(":") Then
            host = address.Split(":")(0)
            port = Val(address.Split(":")(1))
        Else
            host = address
            port = 23
        End If

        isTNC = False

        Me.Text = "DX Cluster - " & host & ":" & port.ToString

        ' Assigning the WithEvents field wires OnDataArrival before Connect runs, so the first
        ' prompt is not missed.
        Cluster = New SocketClient

        Cluster.Connect(host, port)

    End Sub


    ''' <summary>
    ''' Disabled first, so the connection is attempted only once.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        Timer1.Enabled = False
        ConnectToCluster()

    End Sub

    ''' <summary>
    ''' Enabled by the data handler only after the login greeting. It moves at most one queued line
    ''' into the table per tick.
    ''' </summary>
    Private Sub Timer2_Tick(sender As Object, e As EventArgs) Handles Timer2.Tick
        If dxqueue.Count > 0 And Not filling Then
            UpdateListView()
        End If

    End Sub

    ''' <summary>
    ''' The filter changes only the bound view; hidden rows stay in clustertable. It matches only
    ''' when ShowBand has added the "(10M)" suffix.
    ''' </summary>
    Private Sub cbFilter_CheckedChanged(sender As Object, e As EventArgs) Handles cbFilter.CheckedChanged
        Dim filter As String

        If cbFilter.Checked = True Then
            filter = "Frequency like '%(10M)'"
        Else
            filter = ""
        End If

        clustertable.DefaultView.RowFilter = filter

    End Sub

    ''' <summary>
    ''' Colours the country cell of 10M spots: yellow when the state is in USNeeded, otherwise red
    ''' when the full country text, including any state suffix, is in DXNeeded.
    ''' </summary>
    Private Sub dgv_CellPainting(sender As Object, e As DataGridViewCellPaintingEventArgs) Handles dgv.CellPainting
        filling = True

        Dim rec As String = ""

        Dim usstate As String = ""


        If e.ColumnIndex = 6 And e.RowIndex >= 0 Then    ' Country Column
            If dgv.Rows(e.RowIndex).Cells(1).Value.ToString.Contains("10M") Then
                rec = dgv.Rows(e.RowIndex).Cells(6).Value.ToString
                ' IndexOf is zero-based and Mid is one-based, so adding 2 starts at the first
                ' character after "(". For "United States (OH)", IndexOf gives 14 and Mid starts
                ' at 16, which reads "OH".
                If rec.Contains("(") Then
                    ' Reads up to two characters after "(", which is the state added by the United
                    ' States lookup (none when the lookup gave no state).
                    usstate = Mid(rec, rec.IndexOf("(") + 2, 2)
                End If

                If usstate <> "" And USNeeded.Contains(usstate) Then
                    e.CellStyle.ForeColor = Color.Yellow
                ElseIf DXNeeded.Contains(rec) Then
                    e.CellStyle.ForeColor = Color.Red
                End If
            End If
        End If

        filling = False

    End Sub

    ''' <summary>
    ''' Every generated column is made unsortable, so the row order stays newest-first as inserted.
    ''' </summary>
    Private Sub dgv_ColumnAdded(sender As Object, e As DataGridViewColumnEventArgs) Handles dgv.ColumnAdded
        e.Column.SortMode = DataGridViewColumnSortMode.NotSortable
    End Sub

    ''' <summary>
    ''' The command buttons go through SendMessage, so nothing is sent until the socket exists.
    ''' </summary>
    Private Sub btnSHDX_Click(sender As Object, e As EventArgs) Handles btnSHDX.Click
        SendMessage("SH/DX")

    End Sub

    Private Sub btnSHWWV_Click(sender As Object, e As EventArgs) Handles btnSHWWV.Click
        SendMessage("SH/WWV")
    End Sub

    Private Sub btnSHUsers_Click(sender As Object, e As EventArgs) Handles btnSHUsers.Click
        SendMessage("SH/USERS")

    End Sub

    Private Sub btnshFilters_Click(sender As Object, e As EventArgs) Handles btnshFilters.Click
        SendMessage("SH/FILTERS")

    End Sub

    ''' <summary>
    ''' Enter sends the whole box text as one line and does not clear the box.
    ''' </summary>
    Private Sub txtSend_KeyUp(sender As Object, e As KeyEventArgs) Handles txtSend.KeyUp
        If e.KeyCode = Keys.Enter Then
            SendMessage(txtSend.Text)
        End If

    End Sub

    ''' <summary>
    ''' Uses the current row's frequency text. After trimming, the first space-separated token is
    ''' the kHz value, and the band suffix is dropped. For example, "   14025.0   (20M)" gives
    ''' 14025.0, which is sent as 14025000.
    ''' </summary>
    Private Sub dgv_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgv.CellDoubleClick
        Dim f As Double
        Dim s As String
        Dim freq As UInteger

        If MainForm.radio Is Nothing Then Exit Sub

        s = dgv.CurrentRow.Cells(1).Value.Trim.ToString.Split(" ")(0)
        f = Double.Parse(s)
        freq = CUInt(f * 1000)
        MainForm.radio.ExtFreq(freq)

    End Sub

    ''' <summary>
    ''' Posts a spot as "DX &lt;freq&gt; &lt;call&gt; &lt;comment&gt;" followed by CRLF.
    ''' </summary>
    Public Sub SendDX(callsign As String, freq As String, comment As String)
        ' DX <frequency> <callsign> <comment>

        Dim msg As String = "DX " & freq & " " & callsign & " " & comment

        If isTNC = True Then

            Exit Sub
        End If

        If Cluster IsNot Nothing Then Cluster.SendData(msg & vbCrLf)

    End Sub

    Private Sub dgv_VisibleChanged(sender As Object, e As EventArgs) Handles dgv.VisibleChanged
        ' Mono places a grid's scrollbars only while they show, and the Spots tab was hidden when Load sized the columns.
        dgv.PerformLayout()
    End Sub

    ''' <summary>
    ''' Starting Timer1 here delays the connection until the window has been displayed.
    ''' </summary>
    Private Sub DXCluster_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Timer1.Enabled = True

    End Sub
End Class
