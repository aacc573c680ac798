''' <summary>
''' Settings and utility jobs, second part: personal details and window state across starts,
''' exit, help, and the log and table utilities.
''' </summary>
<Collection("App")>
Public Class SettingsLogTests
    ''' <summary>
    ''' The one fixture shared by the "App" collection, so every test here drives the same main form
    ''' and the same open database, and leaves them as the next test expects.
    ''' </summary>
    Private ReadOnly app As AppFixture

    Public Sub New(fixture As AppFixture)
        app = fixture
    End Sub

    ''' <summary>
    ''' Inserts one log row with a fixed date, the name 'Al' and an empty grid, opening the shared
    ''' connection first if it is closed, so a test can set up just the columns a utility reads; the
    ''' $-names in the SQL bind to the parameters added without the sign.
    ''' </summary>
    Private Shared Sub LogRow(callsign As String, country As String, dxcc As Integer, state As String, county As String, band As String, tenten As Integer)
        If Not Module1.dm.IsOpen Then Module1.dm.OpenConnection(DatabaseName)
        Using cm As New SQLite.SQLiteCommand("insert into log (Date_Time,Callsign,Name,Country,DXCC,State,County,Grid,Band,TenTen) values ('2024-03-04 12:00',$c,'Al',$co,$dx,$s,$cy,'',$b,$t)", Module1.dm.Cnn)
            cm.Parameters.AddWithValue("c", callsign)
            cm.Parameters.AddWithValue("co", country)
            cm.Parameters.AddWithValue("dx", dxcc)
            cm.Parameters.AddWithValue("s", state)
            cm.Parameters.AddWithValue("cy", county)
            cm.Parameters.AddWithValue("b", band)
            cm.Parameters.AddWithValue("t", tenten)
            cm.ExecuteNonQuery()
        End Using
    End Sub

    ''' <summary>
    ''' Returns the value of any column expression, such as "Country || ' ' || DXCC", for the row
    ''' with that callsign, so one assert can check two columns at once; the SQL is built by joining
    ''' strings, so callers pass only fixed test text.
    ''' </summary>
    Private Function Field(callsign As String, column As String) As String
        Return app.Scalar("select " & column & " from log where Callsign='" & callsign & "'")
    End Function

#Region "A second start"
    ''' <summary>
    ''' The eight globals in the order StartAgain stores them; ExitAgain reads them back by the same
    ''' indexes 0 to 7.
    ''' </summary>
    Private saved As Object()

    ''' <summary>
    ''' Starts the program's main form again, as at the next start. Its load and closing replace
    ''' or close Module1's windows and records, so the shared form's are kept aside meanwhile.
    ''' </summary>
    Private Function StartAgain() As MainForm
        ' Taken before New MainForm, because the new form's load overwrites these globals.
        saved = {logrecord, MyPersonal, AppSettings, MyExtLookup, Scoreboard, cluster, Pworked, LogColNames}
        Dim f As New MainForm
        f.Show()
        f.Activate()
        ' Pumping lets Load run, and any dialog it opens is met by a handler queued with
        ' AnswerNext beforehand.
        app.Pump()
        Return f
    End Function

    ''' <summary>
    ''' File > Exit on the second form, then the shared form's globals come back.
    ''' </summary>
    Private Sub ExitAgain(f As MainForm)
        ' Cleared before the exit, so the second form's closing finds none of the shared form's
        ' windows to close.
        Scoreboard = Nothing : cluster = Nothing : Pworked = Nothing
        f.ExitToolStripMenuItem.PerformClick()
        app.Pump()
        ' Puts back each global from the same index StartAgain used, so later tests see the shared
        ' form's records again.
        logrecord = saved(0) : MyPersonal = saved(1) : AppSettings = saved(2) : MyExtLookup = saved(3)
        Scoreboard = saved(4) : cluster = saved(5) : Pworked = saved(6) : LogColNames = saved(7)
        ' Activating the shared form again makes later menu clicks and dialogs belong to it.
        app.Form.Activate()
        app.Pump()
    End Sub
#End Region

    <Fact>
    Public Sub FirstStartWithoutACallsignAsksForPersonalDetails()
        ' With an empty callsign in the settings, the next start asks for personal details; the
        ' queued handler fills the dialog and presses OK.
        ini.WriteString("Personal", "Callsign", "")
        app.AnswerNext("OK",
            Sub(w)
                Dim p = DirectCast(w, Personal)
                p.edsCallsign.Text = "W1NEW"
                p.edGrid.Text = "FN31pr"
                p.cboDX.SelectedItem = "United States"
            End Sub)
        Dim f2 As MainForm = StartAgain()
        ' Read before ExitAgain, because the exit can answer more windows and change what
        ' Answered.Last holds.
        Dim asked As Boolean = app.Answered.Last.StartsWith("Personal:")
        ExitAgain(f2)
        Assert.True(asked)
        Assert.Equal("W1NEW", ini.GetString("Personal", "Callsign", ""))
        Assert.Equal("United States", MyPersonal.Country)
        ' Puts the callsign back on the record that the later tests share.
        MyPersonal.callsign = "W1AW"
    End Sub

    <Fact>
    Public Sub PersonalRefusesAVpNumberWithoutItsDate()
        Dim kept As String = ""
        app.AnswerNext("OK",
            Sub(w)
                Dim p = DirectCast(w, Personal)
                ' The dialog reads the profile on its first activation: a user types after that.
                Dim activated = GetType(Personal).GetField("isactive", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                Dim until As Date = Now.AddSeconds(5)
                Do Until CBool(activated.GetValue(p)) OrElse Now > until
                    Application.DoEvents()
                Loop
                ' A VP number with an empty date should bring a warning titled "Effective VP
                ' Date"; the handlers queued next answer it with OK, then cancel the still-open
                ' dialog while saving its VP text.
                p.edVP.Text = "4321"
                p.edvpdate.Text = ""
                ' After the warning the dialog is still open with what was typed.
                SettingsTests.AnswerTitled(app, "Effective VP Date", "OK",
                    Sub(m) SettingsTests.AnswerTitled(app, "Personal", "Cancel", Sub(d) kept = DirectCast(d, Personal).edVP.Text))
            End Sub)
        app.Form.PersonalToolStripMenuItem.PerformClick()
        app.Pump()
        ' The warning is the second-to-last answer, because the Cancel of the Personal dialog
        ' comes after it.
        Assert.Contains("VP effective date", app.Answered(app.Answered.Count - 2))
        Assert.Equal("4321", kept)
        ' Cancel discards the number, so the shared record keeps an empty VP.
        Assert.Equal("", MyPersonal.vp)
    End Sub

    <Fact>
    Public Sub WindowPlaceAndGridColumnsComeBackAtTheNextStart()
        Dim f2 As MainForm = StartAgain()
        ' Bounds and the width of the Name column are read from the form when it exits, and
        ' written to the settings.
        f2.Bounds = New Rectangle(130, 70, 1000, 700)
        f2.dgv.Columns("Name").Width = 222
        ExitAgain(f2)
        Assert.Equal(130, ini.GetInteger("MainForm", "Left", 0))

        ' A third start must restore both from the settings written by the second form's exit.
        Dim f3 As MainForm = StartAgain()
        Dim place As Rectangle = f3.Bounds
        Dim width As Integer = f3.dgv.Columns("Name").Width
        ExitAgain(f3)
        ' The column keys are cleared only now, because f3 needed them to restore the width of
        ' 222.
        ini.WriteString("Application", "VColumn Names", Nothing)
        ini.WriteString("Application", "VColumn Widths", Nothing)
        Assert.Equal(New Rectangle(130, 70, 1000, 700), place)
        Assert.Equal(222, width)
    End Sub

    <Fact>
    Public Sub ExitSavesSettingsAndBacksUpWhenAutoBackupIsSet()
        ' PublicFolder ends with a separator, so the folder name is added straight on.
        Dim folder As String = Module1.PublicFolder & "auto-backup/"
        Directory.CreateDirectory(folder)
        AppSettings.AutoBackup = True
        AppSettings.BackupFolder = folder
        Dim f2 As MainForm = StartAgain()
        ' The Width key is cleared first, so a matching value afterwards can only come from this
        ' exit's save.
        ini.WriteString("MainForm", "Width", Nothing)
        ExitAgain(f2)
        AppSettings.AutoBackup = False
        Assert.True(f2.IsDisposed)
        ' The disposed form still reports its last Width, which the exit should have saved.
        Assert.Equal(f2.Width, ini.GetInteger("MainForm", "Width", 0))
        ' With AutoBackup on, the exit copies the database into BackupFolder as Win1010.db.
        Assert.True(File.Exists(folder & "Win1010.db"))
    End Sub

    <Fact>
    Public Sub TruncateLogEmptiesTheLogOnlyWhenTheAnswerIsYes()
        ' Scalar returns text, so the count is converted to compare after the "No" answer.
        Dim before As Integer = CInt(app.Scalar("select count(*) from log"))
        app.AnswerNext("No")
        app.Form.TruncateLogToolStripMenuItem.PerformClick()
        app.Pump()
        Assert.Equal(before, CInt(app.Scalar("select count(*) from log")))
        Assert.Contains("delete all records", app.Answered.Last)
        app.AnswerNext("Yes")
        app.Form.TruncateLogToolStripMenuItem.PerformClick()
        app.Pump()
        Assert.Equal("0", app.Scalar("select count(*) from log"))
        ' When the grid shows its new-row placeholder, that row is subtracted, so an empty log
        ' counts as zero rows.
        Assert.Equal(0, app.Form.dgv.Rows.Count - If(app.Form.dgv.AllowUserToAddRows, 1, 0))
    End Sub

    <Fact>
    Public Sub Db95FromLogAddsUnknownTenTenNumbersOfTenMetreContacts()
        ' Only 10M rows qualify; the expected rows show the portable prefix dropped (KH6/W1DBX
        ' becomes W1DBX), the state used as QTH for the United States and the country used for
        ' others, while the 15M number 77773 is not added.
        LogRow("KH6/W1DBX", "United States", 291, "HI", "", "10M", 77771)
        LogRow("DL5DBY", "Germany", 230, "", "", "10M", 77772)
        LogRow("DL5DBZ", "Germany", 230, "", "", "15M", 77773)
        ' Yes confirms the update, and the nested handler then answers the "records added" message
        ' with OK.
        app.AnswerNext("Yes", Sub(w) app.AnswerNext("OK"))
        app.Form.UpdateContestUsersForLogToolStripMenuItem.PerformClick()
        app.Pump()
        Assert.Equal("W1DBX HI", app.Scalar("select CALLSIGN || ' ' || QTH from DB95 where TENTEN=77771"))
        Assert.Equal("DL5DBY Germany", app.Scalar("select CALLSIGN || ' ' || QTH from DB95 where TENTEN=77772"))
        Assert.Equal("", app.Scalar("select CALLSIGN from DB95 where TENTEN=77773"))
        Assert.Contains("records added", app.Answered.Last)
    End Sub

    <Fact>
    Public Sub AlignCountryAndDxccFillsOrCorrectsEachFromTheOther()
        ' Five cases: both fields empty, only the DXCC, only the name, a name that disagrees with
        ' its DXCC, and a DXCC of 999 with no name.
        LogRow("DL5ALA", "", 0, "", "", "10M", 0)
        LogRow("DL5ALB", "", 230, "", "", "10M", 0)
        LogRow("DL5ALC", "Germany", 0, "", "", "10M", 0)
        LogRow("DL5ALD", "Deutschland", 230, "", "", "10M", 0)
        LogRow("F5ALE", "", 999, "", "", "10M", 0)
        app.AnswerNext("OK")
        app.Form.AlgnCountryDXCCToolStripMenuItem.PerformClick()
        app.Pump()
        For Each c In {"DL5ALA", "DL5ALB", "DL5ALC", "DL5ALD"}
            Assert.Equal("Germany 230", Field(c, "Country || ' ' || DXCC"))
        Next
        ' The 999 row ends as France 227, the entry that matches its F5 callsign.
        Assert.Equal("France 227", Field("F5ALE", "Country || ' ' || DXCC"))
    End Sub

    <Fact>
    Public Sub GridSquareUpdateTakesCountyThenStateThenCountry()
        ' Each row tests one step of the order: a known county (Harris), a state alone (AZ), a
        ' country alone (Germany), and an unknown county.
        LogRow("W5GRA", "United States", 291, "TX", "Harris", "10M", 0)
        LogRow("W5GRB", "United States", 291, "AZ", "", "10M", 0)
        LogRow("DL5GRC", "Germany", 230, "", "", "10M", 0)
        LogRow("W5GRD", "United States", 291, "TX", "Nowhere", "10M", 0)
        app.AnswerNext("Yes", Sub(w) app.AnswerNext("OK"))
        app.Form.GridSquareUpdateToolStripMenuItem.PerformClick()
        app.Pump()
        ' Expected grids come from the same locator function the program uses, so the test checks
        ' which coordinates were chosen, not how they are rounded.
        Dim grid = Function(lat As Double, lng As Double) MyApplication.MaidenheadLocator.LatLongToLocator(lat, lng)
        Assert.Equal(grid(29.86, -95.39), Field("W5GRA", "Grid"))
        Assert.Equal(grid(33.73, -111.43), Field("W5GRB", "Grid"))
        Assert.Equal(grid(51.0, 10.0), Field("DL5GRC", "Grid"))
        ' A county the table lacks finds nothing and leaves the grid empty.
        Assert.Equal("", Field("W5GRD", "Grid"))
    End Sub

    <Fact>
    Public Sub CountyRepairSetsTheCountyPickedForARow()
        ' W5CFA has a misspelt county and is listed by Fix Existing; W5CFB is a 10-10 contact with
        ' no county and is listed by Update Missing.
        LogRow("W5CFA", "United States", 291, "TX", "Hariss", "10M", 0)
        LogRow("W5CFB", "United States", 291, "TX", "", "10M", 76541)
        app.Form.USCountyUpdateToolStripMenuItem.PerformClick()
        app.Pump()
        Dim cf As CountyFix = Application.OpenForms.OfType(Of CountyFix).Single
        ' OnDoubleClick is protected, so reflection calls it to stand in for a user
        ' double-clicking the county list.
        Dim doubleClick = GetType(Control).GetMethod("OnDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        Dim pick =
            Sub(callsign As String, county As String)
                ' Column 2 of the repair grid holds the callsign.
                Dim row = cf.dgv.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells(2).Value) = callsign)
                cf.dgv.CurrentCell = row.Cells(2)
                cf.lbCounty.SelectedItem = county
                doubleClick.Invoke(cf.lbCounty, {EventArgs.Empty})
            End Sub
        ' Update Missing lists 10-10 contacts without a county; Fix Existing those with a wrong one.
        cf.cboState.SelectedItem = "TX"
        pick("W5CFB", "Dallas")
        cf.rbFix.Checked = True
        ' Choosing the same item again raises no change, so the index is cleared first to make the
        ' grid reload in Fix Existing mode.
        cf.cboState.SelectedIndex = -1
        cf.cboState.SelectedItem = "TX"
        pick("W5CFA", "Harris")
        cf.Close()
        app.Pump()
        ' Setting a county for a row also sets its COBAR column to N.
        Assert.Equal("Dallas N", Field("W5CFB", "County || ' ' || COBAR"))
        Assert.Equal("Harris", Field("W5CFA", "County"))
    End Sub

    <Fact>
    Public Sub UpdateCountryReadsCtyCsvAndReplacesCountriesAndPrefixes()
        Dim csv As String = Module1.PublicFolder & "cty.csv"
        ' The third row is too short to import, so only two rows should load and a "Data Import
        ' Issue" message is expected.
        File.WriteAllLines(csv, {"K,United States,291,NA,5,8,37.53,91.67,5.0,K W AA(4)[7];",
                                 "ZZ,Testland,999,EU,14,27,10.50,-20.25,0.0,ZZ ZZ9[9];",
                                 "XX,Short Row,1"})
        ' Copies of both tables let the Finally block restore them whatever the test does.
        Module1.dm.ExecuteNonQuery("create table keep_country as select * from country")
        Module1.dm.ExecuteNonQuery("create table keep_prefix as select * from prefix")
        Dim rows As Integer
        Try
            app.AnswerNext("Dismiss",
                Sub(w)
                    Dim u = DirectCast(w, UpdateCountry)
                    SettingsTests.AnswerTitled(app, "Data Import Issue", "OK")
                    SettingsTests.AnswerTitled(app, "Open", "Open",
                        Sub(d)
                            ' In the open-file dialog, the editable combo box is the file-name
                            ' box, so the path is typed there.
                            Dim names = AllControls(d).OfType(Of ComboBox).Where(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown)
                            names.First.Text = csv
                        End Sub)
                    u.Button1.PerformClick()
                    ' The count skips the grid's new-row placeholder.
                    rows = u.DataGridView1.Rows.Cast(Of DataGridViewRow).Count(Function(r) Not r.IsNewRow)
                    SettingsTests.AnswerTitled(app, "", "OK")
                    u.btnUpdate.PerformClick()
                End Sub)
            app.Form.UpdateCountryPrefixToolStripMenuItem.PerformClick()
            app.Pump()
            Assert.Equal(2, rows)
            ' The sign of the longitude is flipped on import: -20.25 is stored as 20.25, and 91.67
            ' for K as -91.67.
            Assert.Equal("Testland|EU|14|10.5|20.25|999", app.Scalar("select name||'|'||cont||'|'||zone||'|'||latitude||'|'||longitude||'|'||dxcc from country where prefix='ZZ'"))
            Assert.Equal("-91.67", app.Scalar("select longitude from country where prefix='K'"))
            ' Prefixes come from the space-separated last field, with bracket or parenthesis
            ' suffixes and the final semicolon removed: "AA(4)" becomes AA and "ZZ9[9];" becomes
            ' ZZ9, and the new list replaces the old one completely.
            Assert.Equal("AA,K,W,ZZ,ZZ9", app.Scalar("select group_concat(old) from (select old from prefix order by old)"))
        Finally
            ' Runs even when an assert fails, so the country and prefix tables return to their
            ' copies before the copies are dropped.
            Module1.dm.ExecuteNonQuery("delete from country")
            Module1.dm.ExecuteNonQuery("insert into country select * from keep_country")
            Module1.dm.ExecuteNonQuery("delete from prefix")
            Module1.dm.ExecuteNonQuery("insert into prefix select * from keep_prefix")
            Module1.dm.ExecuteNonQuery("drop table keep_country")
            Module1.dm.ExecuteNonQuery("drop table keep_prefix")
        End Try
    End Sub

    ''' <summary>
    ''' Walks the control tree depth-first and yields each control before its children, so controls
    ''' inside panels or other containers are found too.
    ''' </summary>
    Private Shared Iterator Function AllControls(c As Control) As IEnumerable(Of Control)
        For Each child As Control In c.Controls
            Yield child
            For Each d In AllControls(child)
                Yield d
            Next
        Next
    End Function
End Class
