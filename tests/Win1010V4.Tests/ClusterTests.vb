Imports System.Net.Sockets

''' <summary>
''' Jobs 32-34 (DX cluster window, cluster setup, Send DX Spot) against the stand-in cluster server,
''' started here on a free loopback port with the shipped "Local" row (pkey 107) pointing at it. A
''' second connection, user K9ZZ, sends spots as another station would.
''' </summary>
<Collection("App")>
Public Class ClusterTests
    Implements IDisposable

    ''' <summary>
    ''' Fixture shared by every test in the "App" collection: it gives the main form, the working
    ''' folder, message pumping and the answering of dialogs.
    ''' </summary>
    Private ReadOnly app As AppFixture
    ''' <summary>
    ''' xUnit makes a new instance of the test class for each test, so these Shared fields keep one
    ''' server and one second connection for all tests in the class.
    ''' </summary>
    Private Shared srv As ClusterServer.Server
    Private Shared other As TcpClient

    Public Sub New(fixture As AppFixture)
        app = fixture
        ' Only the first instance sets things up; every later test reuses the running server and
        ' the K9ZZ connection.
        If srv IsNot Nothing Then Exit Sub
        ' One line per user, call then password. OpenCluster logs in as W1AW with "secret", and
        ' WrongPasswordIsRefused depends on "nope" not matching it.
        File.WriteAllLines(app.Root & "users.txt", {"W1AW secret", "K9ZZ other"})
        ' Port 0 lets the server take any free port, which is then read back through srv.Port.
        srv = New ClusterServer.Server(0, app.Root & "users.txt")
        srv.Start()
        ' Sends the Local row to this server in host:port form, so the window connects here and
        ' its title shows this same address.
        Module1.dm.ExecuteNonQuery("update DXClusters set Address='127.0.0.1:" & srv.Port & "' where pkey=107")
        ' Opened once before any test, so K9ZZ is already logged in when spots are sent from it.
        other = New TcpClient("127.0.0.1", srv.Port)
        ' Call and password go as two lines, because SendAsOther adds the CRLF that ends the
        ' second one.
        SendAsOther("K9ZZ" & vbCrLf & "other")
    End Sub

    Private Shared Sub SendAsOther(text As String)
        ' Each call sends exactly one line: the text, then a CRLF.
        Dim b() As Byte = System.Text.Encoding.ASCII.GetBytes(text & vbCrLf)
        other.GetStream.Write(b, 0, b.Length)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Closing the window after each test makes the next OpenCluster build a new window and
        ' connection. There is no window to close if a test opened none or it is already disposed.
        If Module1.cluster IsNot Nothing AndAlso Not Module1.cluster.IsDisposed Then Module1.cluster.Close()
        app.Pump()
    End Sub

    ''' <summary>
    ''' Polls the condition and pumps messages between tries so the window's queued events can run;
    ''' the test fails after 20 seconds.
    ''' </summary>
    Private Sub WaitFor(cond As Func(Of Boolean))
        Dim limit As Date = Date.Now.AddSeconds(20)
        Do Until cond()
            Assert.True(Date.Now < limit, "timed out")
            Threading.Thread.Sleep(20)
            app.Pump()
        Loop
    End Sub

    ''' <summary>
    ''' Options > DX Cluster with this login; returns once the SH/DX sent after log-in is answered
    ''' (two prompts) or the connection has ended.
    ''' </summary>
    Private Function OpenCluster(login As String, pass As String) As DXCluster
        ' Written before the menu click, so the window that opens logs in with these values.
        ini.WriteString("DXCluster", "Login", login)
        ini.WriteString("DXCluster", "Pass", pass)
        app.Form.DXClusterToolStripMenuItem.PerformClick()
        Dim c As DXCluster = Module1.cluster
        ' The node prompt follows each answer. Splitting on it gives more than two parts once it
        ' has appeared twice: "a P b P c" splits into three. "***" ends the wait early on a
        ' disconnect.
        Dim prompt As String = login & " de " & ClusterServer.Server.NodeCall
        WaitFor(Function() c.rxBuffer.Text.Split({prompt}, StringSplitOptions.None).Length > 2 OrElse c.rxBuffer.Text.Contains("***"))
        Return c
    End Function

    Private Shared Function Spot(c As DXCluster, dxcall As String) As DataRow
        ' Linear search of the table bound to the grid. It returns the first row with that call,
        ' or Nothing, so WaitFor can poll it.
        For Each r As DataRow In DirectCast(c.dgv.DataSource, DataTable).Rows
            If r("Call").ToString = dxcall Then Return r
        Next
        Return Nothing
    End Function

    Private Shared Sub Raise(c As Control, method As String, e As EventArgs)
        ' Calls a protected OnX handler by reflection so the event is raised as user input would
        ' raise it. GetMethod finds it on the control's runtime type.
        c.GetType.GetMethod(method, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(c, {e})
    End Sub

    <Fact>
    Public Sub ClusterWindowLogsInShowsSpotsOfOthersAndSendsCommands()
        Dim c As DXCluster = OpenCluster("W1AW", "secret")
        ' The title carries the address written into row 107.
        Assert.Equal("DX Cluster - 127.0.0.1:" & srv.Port, c.Text)

        ' A spot sent by the other station. The window should list it with K9ZZ as its spotter.
        SendAsOther("DX 28074.0 JA1XYZ FT8 up 2")
        WaitFor(Function() Spot(c, "JA1XYZ") IsNot Nothing)
        Dim r As DataRow = Spot(c, "JA1XYZ")
        ' The frequency is padded and followed by its band; 28074.0 kHz is in 10M.
        Assert.Equal("   28074.0   (10M)", r("Frequency"))
        Assert.Equal("FT8 up 2", r("Comments"))
        Assert.Equal("K9ZZ", r("Spotter"))
        Assert.Equal("Japan", r("Country"))
        Assert.Equal("25", r("Zone"))
        ' "-1.0°" is the value used when no position is known, as the look-up test shows; here a
        ' real bearing is expected.
        Assert.NotEqual("-1.0°", r("Bearing"))

        ' A typed command, then the Show Users button.
        c.txtSend.Text = "DX 28100.0 ZL1XYZ typed"
        ' Enter sends the box's text as a command. The server echoes the spot back with the
        ' logged-in W1AW as spotter.
        Raise(c.txtSend, "OnKeyUp", New KeyEventArgs(Keys.Enter))
        WaitFor(Function() Spot(c, "ZL1XYZ") IsNot Nothing)
        Assert.Equal("W1AW", Spot(c, "ZL1XYZ")("Spotter"))
        c.btnSHUsers.PerformClick()
        ' The users list follows a line with the node call and names both stations that are logged
        ' in.
        WaitFor(Function() c.rxBuffer.Text.Contains(ClusterServer.Server.NodeCall & ":" & vbCrLf & "K9ZZ W1AW"))

        ' A spot that arrives while a command is typed leaves the send box focused.
        c.txtSend.Focus()
        ' The send box was focused just before the spot arrives and must still hold the focus
        ' after the grid updates.
        SendAsOther("DX 28075.0 VK2XYZ CW")
        WaitFor(Function() Spot(c, "VK2XYZ") IsNot Nothing)
        Assert.True(c.txtSend.Focused)
    End Sub

    <Fact>
    Public Sub CommandsBeforeTheConnectSendNothing()
        ' Unlike OpenCluster this does not wait, so both commands are issued within the window's
        ' connect delay.
        app.Form.DXClusterToolStripMenuItem.PerformClick()
        Dim c As DXCluster = Module1.cluster
        ' The window connects 2 s after it is shown.
        c.btnSHDX.PerformClick()
        c.txtSend.Text = "SH/DX"
        Raise(c.txtSend, "OnKeyUp", New KeyEventArgs(Keys.Enter))
        ' An empty receive box shows that neither the button nor Enter produced any exchange
        ' before the connection.
        Assert.Equal("", c.rxBuffer.Text)
    End Sub

    <Fact>
    Public Sub WrongPasswordIsRefused()
        ' OpenCluster returns once "***" shows, because no prompt will come.
        Dim c As DXCluster = OpenCluster("W1AW", "nope")
        Assert.Contains("*** Disconnected", c.rxBuffer.Text)
        ' With no prompt, the log-in never completed.
        Assert.DoesNotContain("W1AW de", c.rxBuffer.Text)
    End Sub

    <Fact>
    Public Sub ShowDxRowsSentTogetherAreReadByTheirColumns()
        ' These spots are sent before W1AW connects, so the window gets them only from the SH/DX
        ' after log-in, which arrives as one block of rows.
        For Each s As String In {"DX 28111.5 JA4XYZ cq", "DX 28222.5 JA5XYZ cw", "DX 28333.5 JA6XYZ ssb"}
            SendAsOther(s)
        Next
        Dim c As DXCluster = OpenCluster("W1AW", "secret")
        WaitFor(Function() Spot(c, "JA6XYZ") IsNot Nothing)
        Dim r As DataRow = Spot(c, "JA5XYZ")
        Assert.Equal("   28222.5   (10M)", r("Frequency"))
        ' The date is today's UTC date, and the time is four digits followed by Z.
        Assert.Equal(Date.UtcNow.ToString("dd-MMM-yyyy"), r("Date"))
        Assert.Matches("^\d{4}Z$", r("Time"))
        Assert.Equal("cw", r("Comments"))
        Assert.Equal("K9ZZ", r("Spotter"))
        Assert.Equal("Japan", Spot(c, "JA6XYZ")("Country"))
    End Sub

    <Fact>
    Public Sub TenMeterFilterHidesOtherBandsAndDoubleClickTunesTheRadio()
        Dim f As MainForm = app.Form
        ' Opens the radio window and enables it if needed, so the double-click has a radio to
        ' tune.
        If f.radio Is Nothing Then f.mnuRadioContgrol.PerformClick()
        If Not f.radio.RadioEnable Then f.radio.btnEnable.PerformClick()
        Dim c As DXCluster = OpenCluster("W1AW", "secret")
        SendAsOther("DX 14070.0 DL7XYZ psk")
        SendAsOther("DX 28125.0 VK7XYZ ssb")
        WaitFor(Function() Spot(c, "DL7XYZ") IsNot Nothing AndAlso Spot(c, "VK7XYZ") IsNot Nothing)

        ' The filter acts on the table's DefaultView, so reading that view gives only the rows
        ' still shown.
        c.cbFilter.Checked = True
        Dim shown As New List(Of String)
        For Each v As DataRowView In DirectCast(c.dgv.DataSource, DataTable).DefaultView
            shown.Add(v("Call").ToString)
        Next
        Assert.Contains("VK7XYZ", shown)
        Assert.DoesNotContain("DL7XYZ", shown)

        ' Column 0 of the grid holds the call.
        Dim row As DataGridViewRow = c.dgv.Rows.Cast(Of DataGridViewRow).First(Function(x) x.Cells(0).Value = "VK7XYZ")
        c.dgv.CurrentCell = row.Cells(0)
        ' The current cell is set before the double-click is raised, as a real click would select
        ' it first.
        Raise(c.dgv, "OnCellDoubleClick", New DataGridViewCellEventArgs(0, row.Index))
        app.Pump()
        ' The radio is set in Hz: 28125.0 kHz × 1000 = 28125000.
        Assert.Equal(28125000, f.radio.CurrentFreq)
    End Sub

    <Fact>
    Public Sub OnlyNeededTenMeterCountriesAreHighlighted()
        Dim c As DXCluster = OpenCluster("W1AW", "secret")
        ' DXNeeded is shared, so its prior contents are recorded and restored in Finally.
        Dim hadJapan As Boolean = DXNeeded.Contains("Japan")
        Dim hadGermany As Boolean = DXNeeded.Contains("Germany")
        If Not hadJapan Then DXNeeded.Add("Japan")
        ' Without Germany, DL8XYZ counts as an already worked country.
        DXNeeded.Remove("Germany")
        Try
            SendAsOther("DX 28020.0 JA8XYZ needed")
            SendAsOther("DX 28030.0 DL8XYZ worked")
            ' A needed country on a band other than 10 m, which must not be red.
            SendAsOther("DX 14020.0 JA9XYZ other band")
            WaitFor(Function() Spot(c, "JA8XYZ") IsNot Nothing AndAlso Spot(c, "DL8XYZ") IsNot Nothing AndAlso Spot(c, "JA9XYZ") IsNot Nothing)
            Dim colors As New Dictionary(Of String, Color)
            ' Records the fore colour that column 6 is painted with, keyed by the call in column
            ' 0. DrawToBitmap forces the painting.
            AddHandler c.dgv.CellPainting,
                Sub(s, e)
                    If e.ColumnIndex = 6 AndAlso e.RowIndex >= 0 Then colors(c.dgv.Rows(e.RowIndex).Cells(0).Value.ToString) = e.CellStyle.ForeColor
                End Sub
            Using b As New Bitmap(c.dgv.Width, c.dgv.Height)
                c.dgv.DrawToBitmap(b, New Rectangle(Point.Empty, b.Size))
            End Using
            ' Only the needed country on 10 m is painted red.
            Assert.Equal(Color.Red, colors("JA8XYZ"))
            Assert.NotEqual(Color.Red, colors("DL8XYZ"))
            Assert.NotEqual(Color.Red, colors("JA9XYZ"))
        Finally
            If Not hadJapan Then DXNeeded.Remove("Japan")
            If hadGermany Then DXNeeded.Add("Germany")
        End Try
    End Sub

    ''' <summary>
    ''' With no look-up service the United States spot has no position: it is listed with the
    ''' country's zone and no bearing, its row shows its text, and no error box opens.
    ''' </summary>
    <Fact>
    Public Sub UsSpotWithoutLookupPositionIsListedAndReadable()
        Dim boxes As New List(Of String)
        ' This WinForms timer ticks while WaitFor pumps. It records and closes any modal window,
        ' so an error box can't block the test and its title fails the test.
        Dim t As New Timer With {.Interval = 100}
        AddHandler t.Tick,
            Sub()
                Dim w As Form = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(x) x.Modal)
                If w IsNot Nothing Then boxes.Add(w.Text) : w.Close()
            End Sub
        ' Configuration > Lookup "None". Left so: SH/DX shows this spot to the later tests too.
        LookupType = TLookupType.NONE
        ' Started before opening, so a box shown during log-in is caught too.
        t.Start()
        Try
            Dim c As DXCluster = OpenCluster("W1AW", "secret")
            c.TabControl1.SelectedIndex = 1
            SendAsOther("DX 28400.0 N0UNK ssb")
            WaitFor(Function() Spot(c, "N0UNK") IsNot Nothing OrElse boxes.Count > 0)
            Assert.Empty(boxes)
            Dim r As DataRow = Spot(c, "N0UNK")
            ' With no position, the country gets empty parentheses, the zone comes from the
            ' country, and bearing and distance are -1.
            Assert.Equal("United States ()", r("Country"))
            Assert.Equal("5", r("Zone"))
            Assert.Equal("-1.0°", r("Bearing"))
            Assert.Equal("-1", r("Distance (KM)"))

            ' More than 20 near-white pixels (brightness > 0.9) inside the Call cell are taken as
            ' drawn text.
            Dim row As Integer = c.dgv.Rows.Cast(Of DataGridViewRow).First(Function(x) x.Cells(0).Value = "N0UNK").Index
            Dim cell As Rectangle = c.dgv.GetCellDisplayRectangle(0, row, False)
            Dim white As Integer = 0
            Using b As New Bitmap(c.dgv.Width, c.dgv.Height)
                c.dgv.DrawToBitmap(b, New Rectangle(Point.Empty, b.Size))
                For x As Integer = cell.Left To cell.Right - 1
                    For y As Integer = cell.Top To cell.Bottom - 1
                        If b.GetPixel(x, y).GetBrightness > 0.9 Then white += 1
                    Next
                Next
            End Using
            Assert.True(white > 20, "no text drawn in the Call cell")
        Finally
            ' Disposed even on failure, so it can't close windows that later tests open.
            t.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub ClusterSetupPicksTheClusterAndSavesLoginPasswordAndShowBand()
        Dim label As String = ""
        ' The callback fills in ClusterSetup while it is open; AnswerNext then clicks Close, and
        ' the menu click below returns.
        app.AnswerNext("Close",
            Sub(w)
                Dim s As ClusterSetup = DirectCast(w, ClusterSetup)
                ' The Local filter makes row 0 the Local row, pkey 107.
                s.cboFilter.SelectedItem = "Local"
                ' Double-clicking row 0 makes it the default cluster, and the label then shows its
                ' address.
                Raise(s.dgv, "OnCellDoubleClick", New DataGridViewCellEventArgs(0, 0))
                label = s.lblDefaultCluster.Text
                ' The focus moves off each box after its text is set, as a user tabbing on would.
                s.edLogin.Focus()
                s.edLogin.Text = "K1SET"
                s.edPass.Focus()
                s.edPass.Text = "pw1"
                s.edLogin.Focus()
                ' The click turns ShowBand from its checked state to unchecked; Finally sets it
                ' back to True for other tests.
                Raise(s.cbShowband, "OnClick", EventArgs.Empty)
            End Sub)
        app.Form.DXClusterToolStripMenuItem1.PerformClick()
        Try
            Assert.Contains("127.0.0.1:" & srv.Port, label)
            ' 107 is the pkey of the Local row chosen above.
            Assert.Equal(107, ini.GetInteger("DXCluster", "Cluster", 0))
            Assert.Equal("K1SET", ini.GetString("DXCluster", "Login", ""))
            Assert.Equal("pw1", ini.GetString("DXCluster", "Pass", ""))
            Assert.False(ini.GetBoolean("DXCluster", "ShowBand", True))
        Finally
            ini.WriteBoolean("DXCluster", "ShowBand", True)
        End Try
    End Sub

    <Fact>
    Public Sub SendDxSpotSpotsTheEnteredCallAtTheRadioFrequency()
        Dim f As MainForm = app.Form
        If f.radio Is Nothing Then f.mnuRadioContgrol.PerformClick()
        If Not f.radio.RadioEnable Then f.radio.btnEnable.PerformClick()
        Dim c As DXCluster = OpenCluster("W1AW", "secret")
        ' Types the call and then moves the focus to the name box, so the callsign box is left
        ' before the spot is sent.
        f.log_callsign.Focus()
        f.log_callsign.Text = "VK3SPT"
        f.log_name.Focus()
        app.Pump()
        Try
            f.btnDXSpot.PerformClick()
            WaitFor(Function() Spot(c, "VK3SPT") IsNot Nothing)
            Dim r As DataRow = Spot(c, "VK3SPT")
            Assert.Equal("W1AW", r("Spotter"))
            ' The radio frequency in Hz is divided by 1000 and padded to 10 characters: 28125000
            ' gives "   28125.0".
            Assert.StartsWith((f.radio.CurrentFreq / 1000).ToString("0.0").PadLeft(10), r("Frequency"))
            ' The spot's comment is the mode shown in the log form.
            Assert.Equal(f.log_modes.Text, r("Comments"))
        Finally
            ' Clears the typed entry so it doesn't carry over to later tests.
            f.log_btnclear.PerformClick()
            app.Pump()
        End Try
    End Sub
End Class
