''' <summary>
''' Contest jobs: File > New Contest, File > Open Existing Contest, logging in the Contest window,
''' Contest > Process Contest and Contest > Archive/Delete Contest.
''' </summary>
<Collection("App")>
Public Class ContestTests
    ''' <summary>
    ''' Fixture shared by every test in the "App" collection.
    ''' </summary>
    Private ReadOnly app As AppFixture

    Public Sub New(fixture As AppFixture)
        app = fixture
    End Sub

    ''' <summary>Picks a name in the next ContestSelect, clicks a File menu item, returns the window.</summary>
    Private Function OpenContest(item As ToolStripMenuItem, name As String) As Contest
        ' When ContestSelect opens, the name is picked and OK is clicked.
        app.AnswerNext("OK", Sub(f) DirectCast(f, ContestSelect).cboContest.SelectedItem = name)
        item.PerformClick()
        app.Pump()
        ' Module1.cts is the contest window the click opened; it is activated and pumped so typing
        ' goes to it.
        Module1.cts.Activate()
        app.Pump()
        Return Module1.cts
    End Function

    ''' <summary>A contest table as New Contest makes it, with rows (Date_Time, Callsign, Country, State, TenTen, Mode).</summary>
    Private Sub MakeTable(table As String, ParamArray rows() As String)
        ' Same columns as a table made by New Contest. Each row is a raw SQL value list put into
        ' the insert, so callers quote strings themselves, in the order Date_Time, Callsign,
        ' Country, State, TenTen, Mode.
        dm.ExecuteNonQuery("CREATE TABLE [" & table & "] ([pkey] INTEGER PRIMARY KEY AUTOINCREMENT,[Date_Time] DATETIME,[Callsign] VARCHAR(10),[Name] VARCHAR(15),[Country] VARCHAR(50),[State] VARCHAR(30),[County] VARCHAR(50),[Grid] VARCHAR(6),[DXCC] INTEGER,[TenTen] INTEGER,[P070] INTEGER DEFAULT 0,[EPC] INTEGER DEFAULT 0,[Mode] VARCHAR(10),[Points] INTEGER)")
        For Each r As String In rows
            dm.ExecuteNonQuery("insert into [" & table & "] (Date_Time,Callsign,Country,State,TenTen,Mode) values (" & r & ")")
        Next
    End Sub

    ''' <summary>Makes a table and opens it through File > Open Existing Contest.</summary>
    Private Function OpenTable(table As String, ParamArray rows() As String) As Contest
        MakeTable(table, rows)
        ' The select list shows names without the prefix: "Q95_2019_Summer_Phone" is picked as
        ' "2019_Summer_Phone".
        Return OpenContest(app.Form.OpenExistingContestToolStripMenuItem, table.Replace("Q95_", ""))
    End Function

    ''' <summary>Types a callsign and leaves the box, as a user tabbing on.</summary>
    Private Sub TypeAndLeave(c As Contest, box As TextBox, text As String)
        ' Focusing the name box makes the typed box lose focus. Pumping runs the work that
        ' follows, including any message box.
        box.Focus()
        box.Text = text
        c.ct_name.Focus()
        app.Pump()
    End Sub

    ''' <summary>
    ''' Clicks the button of the window opened last (a message box over a dialog); AnswerNext takes
    ''' the first window with such a button.
    ''' </summary>
    Private Sub AnswerLast(buttonText As String)
        ' Every 100 ms, looks for the last visible modal form with the button; the & of a mnemonic
        ' is ignored when comparing.
        Dim t As New Timer With {.Interval = 100}
        AddHandler t.Tick,
            Sub()
                Dim w As Form = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(x) x.Modal AndAlso x.Visible)
                Dim b As Button = w?.Controls.OfType(Of Button).FirstOrDefault(Function(x) x.Text.Replace("&", "") = buttonText)
                If b Is Nothing Then Return
                ' Stops the timer before clicking, so each call answers one window; two calls arm
                ' two timers.
                t.Dispose()
                ' Records the title and the msgbox_text field, if the form has one, so tests can
                ' check the message.
                Dim message = w.GetType.GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                app.Answered.Add(w.Text & ": " & If(message?.GetValue(w), ""))
                b.PerformClick()
            End Sub
        t.Start()
    End Sub

    ''' <summary>Raises a control's Click or DoubleClick as the mouse does.</summary>
    Private Shared Sub Raise(c As Control, onEvent As String)
        ' Looks the method up on Control, and Invoke still reaches any override in the control's
        ' class.
        GetType(Control).GetMethod(onEvent, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(c, {EventArgs.Empty})
    End Sub

    Private Sub CloseContest(c As Contest)
        c.Close()
        app.Pump()
        ' The main form shown again has the focus in its callsign box, where typed text waits for
        ' Leave; other tests set it unfocused.
        app.Form.log_btnadd.Focus()
        app.Pump()
    End Sub

    <Fact>
    Public Sub NewContestMakesTheYearTableAndOpensTheContestWindow()
        ' New Contest names the table Q95_, the current year, then the name with underscores for
        ' spaces.
        Dim table As String = "Q95_" & Now.Year & "_Winter_Phone"
        Dim c As Contest = OpenContest(app.Form.NewContestToolStripMenuItem, "Winter Phone")
        Assert.Equal(table, app.Scalar("select name from sqlite_master where name='" & table & "'"))
        Assert.Equal("Contest = " & Now.Year & "_Winter_Phone", c.Text)
        ' The main form stays hidden while the contest window is open and shows again when it
        ' closes.
        Assert.False(app.Form.Visible)
        CloseContest(c)
        Assert.True(app.Form.Visible)
    End Sub

    <Fact>
    Public Sub OpenExistingContestAddsVPAndShowsRowsAndScore()
        Dim c As Contest = OpenTable("Q95_2019_Summer_Phone",
            "'2019-07-01 18:00','K5ABC','United States','TX',10001,'SSB'",
            "'2019-07-01 18:05','DL1XYZ','Germany','',0,'SSB'",
            "'2019-07-01 18:09','W6XYZ','United States','CA',10002,'SSB'")
        ' Opening adds a vp column, null in every existing row.
        Assert.Equal("3", app.Scalar("select count(*) from Q95_2019_Summer_Phone where vp is null"))
        Assert.Equal(3, c.bs1.Count)
        ' Members score 2 and others 1, as the Sprint case of the theory below shows: 2 + 1 + 2 =
        ' 5.
        Assert.Equal("5", c.lblpoints.Text)
        CloseContest(c)
    End Sub

    <Fact>
    Public Sub LogLooksUpStoresScoresAndRefusesADupe()
        Dim table As String = "Q95_" & Now.Year & "_Summer_Phone"
        Dim c As Contest = OpenContest(app.Form.NewContestToolStripMenuItem, "Summer Phone")
        ' Shared setting, turned on for the look-ups and reset in Finally.
        AppSettings.CheckDB95 = True
        Try
            TypeAndLeave(c, c.ct_callsign, "K5ABC")
            Assert.Equal("10001", c.ct_tenten.Text)
            Assert.Equal("Robert", c.ct_name.Text)
            Assert.Equal("TX", c.ct_qth.SelectedItem)
            c.btnLog.PerformClick()
            app.Pump()
            ' Logging clears the entry.
            Assert.Equal("", c.ct_callsign.Text)
            ' By Ten-Ten number: the member's callsign, then its DB95 row.
            TypeAndLeave(c, c.ct_tenten, "10003")
            Assert.Equal("N4QRS", c.ct_callsign.Text)
            Assert.Equal("FL", c.ct_qth.SelectedItem)
            c.AddToolStripMenuItem.PerformClick()
            c.ct_callsign.Text = "DL1XYZ"
            ' With DX chosen, the QTH box takes the country.
            c.ct_rbdx.Checked = True
            c.ct_qth.SelectedItem = "Germany"
            c.ct_vp.Text = "5"
            c.btnLog.PerformClick()
            app.Pump()
            Assert.Equal("2", app.Scalar("select points from " & table & " where callsign='K5ABC'"))
            Assert.Equal("FL", app.Scalar("select state from " & table & " where callsign='N4QRS'"))
            Assert.Equal("5", app.Scalar("select vp from " & table & " where callsign='DL1XYZ'"))
            Assert.Equal("5", c.lblpoints.Text)

            ' Armed before typing, because the dupe box opens when the box is left; Answered.Last
            ' then holds its text.
            app.AnswerNext("OK")
            TypeAndLeave(c, c.ct_callsign, "K5ABC")
            Assert.Contains("duplicate", app.Answered.Last)
            Assert.Equal("", c.ct_callsign.Text)
            ' Still three rows, so the dupe was not stored.
            Assert.Equal("3", app.Scalar("select count(*) from " & table))
            c.ct_callsign.Text = "W6XYZ"
            c.ClearToolStripMenuItem.PerformClick()
            Assert.Equal("", c.ct_callsign.Text)

            ' Members are looked up while the external look-up window is hidden.
            AppSettings.CheckDB95 = False
            AppSettings.CheckMembers = True
            TypeAndLeave(c, c.ct_callsign, "W6XYZ")
            Assert.Equal("10002", c.ct_tenten.Text)
        Finally
            AppSettings.CheckDB95 = False
            AppSettings.CheckMembers = False
            CloseContest(c)
        End Try
    End Sub

    <Fact>
    Public Sub TheSameCallOnAnotherModeIsNoDupe()
        Dim c As Contest = OpenTable("Q95_2013_Sprint", "'2013-03-01 18:00','K5ABC','United States','TX',10001,'SSB'")
        Try
            ' The stored row is on SSB, so K5ABC on SSB is a dupe and is cleared.
            c.ct_mode.SelectedItem = "SSB"
            app.AnswerNext("OK")
            TypeAndLeave(c, c.ct_callsign, "K5ABC")
            Assert.Equal("", c.ct_callsign.Text)
            c.ct_mode.SelectedItem = "CW"
            ' Answers the dupe box only once the call is logged on CW too.
            app.AnswerNext("OK")
            TypeAndLeave(c, c.ct_callsign, "K5ABC")
            ' On CW the call is kept, so the box armed above waits for the next dupe.
            Assert.Equal("K5ABC", c.ct_callsign.Text)
            c.btnLog.PerformClick()
            app.Pump()
            ' pkey 2 is the row logged by this test.
            Assert.Equal("CW", app.Scalar("select mode from Q95_2013_Sprint where pkey=2"))
            TypeAndLeave(c, c.ct_callsign, "K5ABC")
            Assert.Equal("", c.ct_callsign.Text)
        Finally
            ' The mode is set back to SSB before the window closes.
            c.ct_mode.SelectedItem = "SSB"
            CloseContest(c)
        End Try
    End Sub

    ''' <summary>EPC and 070 numbers count only in a contest named Open..., in points and in score.</summary>
    <Theory>
    <InlineData("Q95_2014_Open_Season", 4, 5)>
    <InlineData("Q95_2014_Sprint", 2, 3)>
    Public Sub PointsAndScoreCountEpcAnd070OnlyInOpenSeason(table As String, memberPoints As Integer, score As Integer)
        ' An empty table, then one member with EPC and 070 numbers and one non-member.
        Dim c As Contest = OpenTable(table)
        Try
            c.ct_callsign.Text = "K5ABC"
            c.ct_tenten.Text = "10001"
            c.ct_epc.Text = "123"
            c.ct_p070.Text = "45"
            c.btnLog.PerformClick()
            c.ct_callsign.Text = "DL1XYZ"
            c.btnLog.PerformClick()
            app.Pump()
            ' A member scores 4 in Open_Season and 2 otherwise, so the score is 4 + 1 = 5 or 2 + 1
            ' = 3.
            Assert.Equal(memberPoints.ToString, app.Scalar("select points from " & table & " where callsign='K5ABC'"))
            Assert.Equal("1", app.Scalar("select points from " & table & " where callsign='DL1XYZ'"))
            Assert.Equal(score.ToString, c.lblpoints.Text)
        Finally
            CloseContest(c)
        End Try
    End Sub

    <Fact>
    Public Sub OfflineLoggingStoresTheTypedDateAndTime()
        Dim c As Contest = OpenTable("Q95_2012_Sprint")
        Try
            ' Offline mode enables the date and time boxes. "2012-02-03" with "1432" is stored as
            ' 14:32:00 on that day.
            c.mnuOffLine.PerformClick()
            Assert.True(c.ct_date.Enabled)
            c.ct_date.Text = "2012-02-03"
            c.ct_time.Text = "1432"
            app.Pump()
            c.ct_callsign.Text = "W6XYZ"
            c.btnLog.PerformClick()
            app.Pump()
            Assert.Equal(New Date(2012, 2, 3, 14, 32, 0), CDate(app.Scalar("select date_time from Q95_2012_Sprint")))
        Finally
            CloseContest(c)
        End Try
    End Sub

    <Fact>
    Public Sub DeleteRemovesTheCurrentRowAndRescores()
        Dim c As Contest = OpenTable("Q95_2011_Sprint")
        Try
            For Each cl As String In {"K5ABC", "DL1XYZ"}
                c.ct_callsign.Text = cl
                ' Only K5ABC has a Ten-Ten number, so 2 + 1 = 3.
                c.ct_tenten.Text = If(cl = "K5ABC", "10001", "")
                c.btnLog.PerformClick()
                app.Pump()
            Next
            Assert.Equal("3", c.lblpoints.Text)
            ' Find gives K5ABC's index, so Delete removes that row and the score falls to DL1XYZ's
            ' 1.
            c.bs1.Position = c.bs1.Find("Callsign", "K5ABC")
            c.ToolStripButtonDelete.PerformClick()
            app.Pump()
            Assert.Equal("DL1XYZ", app.Scalar("select group_concat(callsign) from Q95_2011_Sprint"))
            Assert.Equal("1", c.lblpoints.Text)
        Finally
            CloseContest(c)
        End Try
    End Sub

    <Fact>
    Public Sub ProcessContestWritesLogDupAndAdifIntoTheChosenFolder()
        MakeTable("Q95_2016_Winter_Phone",
            "'2016-01-09 18:00','K5ABC','United States','TX',10001,'SSB'",
            "'2016-01-09 18:05','DL1XYZ','Germany','',0,'SSB'",
            "'2016-01-09 18:07','W6XYZ','United States','CA',10002,'CW'")
        ' Created beforehand and put into the dialog as Browse would.
        Dim folder As String = app.Root & "chosen"
        Directory.CreateDirectory(folder)
        ' Nested answers: ContestSelect picks the contest and arms the answer for ProcessLogs,
        ' which opens next. That one sets options and arms AnswerLast for the message box shown
        ' over it.
        app.AnswerNext("OK",
            Sub(f)
                DirectCast(f, ContestSelect).cboContest.SelectedItem = "2016_Winter_Phone"
                app.AnswerNext("OK",
                    Sub(p)
                        Dim pl As ProcessLogs = DirectCast(p, ProcessLogs)
                        pl.FolderName = folder ' as Browse sets it
                        ' Raising OnClick toggles each box as a mouse click would.
                        Raise(pl.cbExport, "OnClick")
                        Raise(pl.cbProcessFlag, "OnClick")
                        pl.Chapter.Text = "12"
                        AnswerLast("OK")
                    End Sub)
            End Sub)
        app.Form.ProcessContestToolStripMenuItem.PerformClick()
        app.Pump()

        Dim name As String = folder & "/W1AW 2016 Winter Phone"
        Dim log As String() = File.ReadAllLines(name & ".log")
        Assert.Equal("START-OF-LOG:", log(0))
        Assert.Contains("CONTEST: 10-10 2016 Winter Phone", log)
        Assert.Contains("CHAPTER ASSIGNMENT: 12", log)
        ' K5ABC and W6XYZ have Ten-Ten numbers, so 2 + 2 + 1 = 5.
        Assert.Contains("CONTACTS WITH TEN TEN: 2", log)
        Assert.Contains("CONTACTS WITHOUT TEN TEN: 1", log)
        Assert.Contains("CLAIMED SCORE: 5", log)
        Assert.Equal(3, log.Count(Function(l) l.StartsWith("QSO: 28000")))
        ' SSB is written as PH. Each line ends with the padded call, the state and a five-digit
        ' number; the non-member gets DX and 00000.
        Assert.Contains(log, Function(l) l.StartsWith("QSO: 28000 PH 2016-01-09 1800 W1AW") AndAlso l.EndsWith("K5ABC" & Space(19) & "TX   10001"))
        Assert.Contains(log, Function(l) l.StartsWith("QSO: 28000 CW") AndAlso l.EndsWith("W6XYZ" & Space(19) & "CA   10002"))
        Assert.Contains(log, Function(l) l.EndsWith("DL1XYZ" & Space(18) & "DX   00000"))
        Assert.Equal("END_OF_LOG:", log.Last)
        Dim dup As String = File.ReadAllText(name & ".dup")
        ' The .dup file groups calls under the digit of their call area: K5ABC under 5, DL1XYZ
        ' under 1.
        Assert.Contains("Call Area 5" & vbCrLf & "K5ABC", dup)
        Assert.Contains("Call Area 1" & vbCrLf & "DL1XYZ", dup)
        Dim adi As String = File.ReadAllText(name & ".adi")
        Assert.Contains("<Call:5>K5ABC", adi)
        Assert.DoesNotContain("DL1XYZ", adi) ' non-members suppressed
        Assert.Contains("Submission files written to " & folder, app.Answered.Last)
        ' After processing, the table is renamed with an A prefix, as Archive does.
        Assert.Equal("AQ95_2016_Winter_Phone", app.Scalar("select name from sqlite_master where name like '%Q95_2016_Winter_Phone'"))
    End Sub

    <Fact>
    Public Sub ArchiveRenamesTheTableAndUnArchiveRenamesItBack()
        MakeTable("Q95_2015_Sprint")
        ' Two passes over one table: archive, then undo it.
        For Each archive As Boolean In {True, False}
            app.AnswerNext("Exit",
                Sub(f)
                    Dim a As ArchiveContest = DirectCast(f, ArchiveContest)
                    Dim rb As RadioButton = If(archive, a.rbArcive, a.rbUnArchive)
                    rb.PerformClick()
                    a.Source.SelectedItem = If(archive, "Q95_2015_Sprint", "AQ95_2015_Sprint")
                    ' The double-click selects the table. The timer answers the box that OK opens,
                    ' and AnswerNext then clicks Exit.
                    Raise(a.Source, "OnDoubleClick")
                    AnswerLast("OK")
                    a.btnOK.PerformClick()
                End Sub)
            app.Form.ArchiveDeleteContestToolStripMenuItem.PerformClick()
            app.Pump()
            Assert.Equal(If(archive, "AQ95_2015_Sprint", "Q95_2015_Sprint"),
                         app.Scalar("select name from sqlite_master where name like '%Q95_2015_Sprint'"))
        Next
    End Sub

    <Fact>
    Public Sub DeleteContestDropsTheTableAfterYes()
        MakeTable("Q95_2010_Sprint")
        app.AnswerNext("Exit",
            Sub(f)
                Dim a As ArchiveContest = DirectCast(f, ArchiveContest)
                a.rbDelete.PerformClick()
                a.Source.SelectedItem = "Q95_2010_Sprint"
                Raise(a.Source, "OnDoubleClick")
                ' Two timers are armed: Yes confirms the drop and OK closes the notice that
                ' follows.
                AnswerLast("Yes")
                AnswerLast("OK")
                a.btnOK.PerformClick()
            End Sub)
        app.Form.ArchiveDeleteContestToolStripMenuItem.PerformClick()
        app.Pump()
        ' An empty result means the table is gone.
        Assert.Equal("", app.Scalar("select name from sqlite_master where name='Q95_2010_Sprint'"))
    End Sub
End Class
