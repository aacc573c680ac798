''' <summary>
''' Exercises the main form's contact editor, grid, search, clock and status checks by acting as a
''' user would. Tests set controls, click buttons and menu items, and call protected event raisers
''' by reflection where there is no public route. Results are read back from the log table through
''' app.Scalar, and from the form's controls and logrecord. All tests share one fixture form and
''' database, so each adds contacts under callsigns of its own and clears the editor or resets
''' AppSettings flags afterwards. TypeAndLeave and app.Pump let Enter, Leave and queued window
''' messages run before anything is checked.
''' </summary>
<Collection("App")>
Public Class LoggingTests
    Private ReadOnly app As AppFixture
    ''' <summary>
    ''' The fixture's main form, kept for the helpers. All tests in the collection use this same
    ''' form.
    ''' </summary>
    Private ReadOnly f As MainForm

    Public Sub New(fixture As AppFixture)
        app = fixture
        f = fixture.Form
    End Sub

    <Fact>
    Public Sub StartLoadsTheLogAndAddPutsARowIntoLog()
        Dim f As MainForm = app.Form
        ' Starting the fixture has already created the database and the ini file in the public
        ' folder.
        Assert.True(File.Exists(Module1.PublicFolder & "Win1010.db"))
        Assert.True(File.Exists(Module1.PublicFolder & "Win1010V4.ini"))
        Assert.True(f.dgv.Columns.Contains("Callsign"))
        ' Counted first, so rows left by other tests don't matter.
        Dim before As Integer = CInt(app.Scalar("select count(*) from log"))

        f.rbDX.Checked = True
        TypeAndLeave(f.log_callsign, "DL1ABC")
        f.log_name.Text = "Hans"
        f.log_qth.SelectedItem = "Germany"
        f.log_btnadd.PerformClick()
        app.Pump()

        Assert.Equal(before + 1, CInt(app.Scalar("select count(*) from log")))
        Assert.Equal("Germany", app.Scalar("select country from log where callsign='DL1ABC'"))
        ' The grid's extra new-row line, when shown, is not a contact, so it is left out of the
        ' count.
        Assert.Equal(before + 1, f.dgv.Rows.Count - If(f.dgv.AllowUserToAddRows, 1, 0))
        ' A successful add empties the callsign box.
        Assert.Equal("", f.log_callsign.Text)
    End Sub

    ' --- helpers: what a user does with the keyboard and mouse ---

    ''' <summary>Types text into a field and moves on, so the field's Leave runs.</summary>
    Private Sub TypeAndLeave(c As Control, text As String)
        c.Focus()
        ' Pumping after Focus lets Enter handlers run before the text changes.
        app.Pump()
        c.Text = text
        ' Moving focus to the notes box fires c's Leave, and the pump lets it and any window it
        ' raises run.
        f.log_notes.Focus()
        app.Pump()
    End Sub

    ''' <summary>Adds a contact through the editor and the Add button (F2 when viaMenu).</summary>
    Private Sub AddContact(callsign As String, Optional country As String = "Germany", Optional tenten As String = "", Optional viaMenu As Boolean = False)
        ' DX is chosen so the country list offers entries such as Germany.
        f.rbDX.Checked = True
        TypeAndLeave(f.log_callsign, callsign)
        ' The name "Op" plus the callsign lets tests check what autofill recalls.
        f.log_name.Text = "Op" & callsign
        f.log_qth.SelectedItem = country
        ' The ten-ten box is typed into only when a number is given, so its Leave checks run only
        ' then.
        If tenten <> "" Then TypeAndLeave(f.log_tenten, tenten)
        If viaMenu Then f.mnuAdd.PerformClick() Else f.log_btnadd.PerformClick()
        app.Pump()
    End Sub

    Private Function RowOf(callsign As String) As Integer
        For Each r As DataGridViewRow In f.dgv.Rows
            ' CStr of an empty cell gives "", so the new-row line never matches a real callsign.
            If CStr(r.Cells("Callsign").Value) = callsign Then Return r.Index
        Next
        ' -1 when no row shows the callsign, for example after a delete or while a search hides
        ' it.
        Return -1
    End Function

    ''' <summary>Double-clicks the grid row of the callsign, which loads it into the editor.</summary>
    Private Sub DoubleClickRow(callsign As String)
        ' OnCellDoubleClick is protected, so it is called by reflection, on the Callsign column of
        ' the row RowOf finds.
        Dim raise = GetType(DataGridView).GetMethod("OnCellDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        raise.Invoke(f.dgv, {New DataGridViewCellEventArgs(f.dgv.Columns("Callsign").Index, RowOf(callsign))})
        app.Pump()
    End Sub

    Private Sub WaitForClock()
        ' About 600 ms of sleeping with messages pumped in between, long enough for the form's
        ' clock to tick and update the fields.
        For i As Integer = 1 To 10
            Threading.Thread.Sleep(60)
            app.Pump()
        Next
    End Sub

    ' --- one test a job ---

    <Fact>
    Public Sub LeavingCallsignFillsInFromEarlierContactAndModeReports()
        ' Earlier contact whose data the callsign's Leave should recall.
        AddContact("LT2FILL", "Austria", "71002")
        ' These are shared static settings, so the Finally block resets them for other tests.
        AppSettings.CheckPWork = True
        AppSettings.AutoFillRSTR = True
        AppSettings.AutoFillRSTS = True
        Try
            f.log_modes.SelectedItem = "CW"
            TypeAndLeave(f.log_callsign, "LT2FILL")
            Assert.Equal("OpLT2FILL", f.log_name.Text)
            Assert.Equal("71002", f.log_tenten.Text)
            Assert.Equal("Austria", f.log_qth.SelectedItem)
            ' In CW both received and sent reports default to 599.
            Assert.Equal("599", f.log_rstr.Text)
            Assert.Equal("599", f.log_rsts.Text)
            Assert.StartsWith("Bearing ", f.stBD.Text)
            f.rbUS.Checked = True
            f.log_qth.SelectedItem = "TX"
            f.log_county.SelectedItem = "Harris"
            ' State TX with county Harris gives a grid starting EL29, and logrecord follows the
            ' county choice.
            Assert.StartsWith("EL29", f.log_grid.Text)
            Assert.Equal("Harris", logrecord.county)
            f.log_btnclear.PerformClick()
            TypeAndLeave(f.log_callsign, "LT2FILL/M")
            ' The /M suffix ticks the mobile box.
            Assert.True(f.log_mobile.Checked)
            f.log_btnclear.PerformClick()

            ' A callsign without a digit is refused with a message.
            app.AnswerNext("OK")
            TypeAndLeave(f.log_callsign, "NODIGIT")
            ' Answered.Last is the text of the message just dismissed, and the record's callsign
            ' stays empty.
            Assert.Contains("Invalid Callsign", app.Answered.Last)
            Assert.Equal("", logrecord.callsign)
        Finally
            AppSettings.CheckPWork = False
            AppSettings.AutoFillRSTR = False
            AppSettings.AutoFillRSTS = False
            f.log_modes.SelectedItem = "SSB"
            f.log_btnclear.PerformClick()
        End Try
    End Sub

    <Fact>
    Public Sub DoubleClickEditsAContactAndUpdateSavesIt()
        AddContact("LT3EDIT", "Austria", "71003")
        DoubleClickRow("LT3EDIT")
        ' A double-click switches the editor to Edit Mode with the stored fields.
        Assert.Equal("Edit Mode", f.SteditMode.Text)
        Assert.Equal("LT3EDIT", f.log_callsign.Text)
        Assert.Equal("71003", f.log_tenten.Text)
        f.log_qth.SelectedItem = "Belgium"
        f.log_time.Text = "0607"
        f.log_btnpdate.PerformClick()
        app.Pump()
        Assert.Equal("Belgium", app.Scalar("select country from log where callsign='LT3EDIT'"))
        ' The time "0607" is stored as 06:07.
        Assert.Equal(New TimeSpan(6, 7, 0), CDate(app.Scalar("select date_time from log where callsign='LT3EDIT'")).TimeOfDay)
        Assert.Equal("Insert Mode", f.SteditMode.Text)

        ' F3 does the same.
        DoubleClickRow("LT3EDIT")
        f.log_qth.SelectedItem = "Finland"
        f.mnuUpdate.PerformClick()
        app.Pump()
        Assert.Equal("Finland", app.Scalar("select country from log where callsign='LT3EDIT'"))
        ' An update changes the row in place, so there is still exactly one.
        Assert.Equal(1, CInt(app.Scalar("select count(*) from log where callsign='LT3EDIT'")))
    End Sub

    <Fact>
    Public Sub TypingInTheGridSavesThroughTheAdapter()
        AddContact("LT3GRID")
        Dim r As Integer = RowOf("LT3GRID")
        ' After typing in the cell, moving the current cell to another row commits the edit. The
        ' code uses row 1 when the edited row is 0, so the grid needs at least two rows.
        f.dgv.CurrentCell = f.dgv.Rows(r).Cells("Name")
        SettingsTests.TypeInCell(f.dgv, "Name", "Gridname")
        f.dgv.CurrentCell = f.dgv.Rows(If(r = 0, 1, 0)).Cells("Name")
        app.Pump()
        Assert.Equal("Gridname", app.Scalar("select name from log where callsign='LT3GRID'"))
    End Sub

    <Fact>
    Public Sub DeleteAnsweredNoKeepsTheContactAndYesRemovesIt()
        AddContact("LT4DEL")
        DoubleClickRow("LT4DEL")
        ' With No, the contact is kept, but the editor still leaves Edit Mode.
        app.AnswerNext("No")
        f.log_btnDelete.PerformClick()
        app.Pump()
        Assert.Equal("1", app.Scalar("select count(*) from log where callsign='LT4DEL'"))
        Assert.Equal("Insert Mode", f.SteditMode.Text)

        DoubleClickRow("LT4DEL")
        app.AnswerNext("Yes")
        ' The menu Delete goes through the same confirmation.
        f.mnuDelete.PerformClick()
        app.Pump()
        Assert.Equal("0", app.Scalar("select count(*) from log where callsign='LT4DEL'"))
        Assert.Equal(-1, RowOf("LT4DEL"))
        f.log_btnclear.PerformClick()
    End Sub

    <Theory>
    <InlineData("button")>
    <InlineData("esc")>
    <InlineData("menu")>
    Public Sub ClearEmptiesTheEditor(way As String)
        ' way.Length is 6, 3 or 4, so each case gets its own callsign.
        AddContact("LT5CLR" & way.Length)
        DoubleClickRow("LT5CLR" & way.Length)
        Assert.NotEqual("", f.log_name.Text)
        Select Case way
            Case "button" : f.log_btnclear.PerformClick()
            ' Escape, character 27, is passed to the form's protected OnKeyPress as if it were
            ' typed on the form.
            Case "esc" : GetType(Control).GetMethod("OnKeyPress", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f, {New KeyPressEventArgs(ChrW(27))})
            Case "menu" : f.ClearEditorToolStripMenuItem.PerformClick()
        End Select
        app.Pump()
        Assert.Equal("", f.log_callsign.Text)
        Assert.Equal("", f.log_name.Text)
        ' Clearing leaves no country selected.
        Assert.Equal(-1, f.log_qth.SelectedIndex)
        f.log_btnclear.PerformClick()
    End Sub

    <Fact>
    Public Sub OfflineLoggingKeepsTheTypedDateAndTime()
        ' Offline mode enables the date box, so the typed date and time are used instead of the
        ' clock.
        f.mnuOffLine.PerformClick()
        Assert.True(f.mnuOffLine.Checked)
        Assert.True(f.log_date.Enabled)
        f.log_date.Text = "2001-02-03"
        f.log_time.Text = "0405"
        WaitForClock()
        ' Clock ticks leave the typed time alone while offline.
        Assert.Equal("0405", f.log_time.Text)
        AddContact("LT6OFF")
        Assert.Equal(New DateTime(2001, 2, 3, 4, 5, 0), CDate(app.Scalar("select date_time from log where callsign='LT6OFF'")))
        Assert.True(f.mnuOffLine.Checked)
        ' Switching offline off disables the date box, and the clock fills in today's UTC date,
        ' formatted with a trailing space.
        f.mnuOffLine.PerformClick()
        Assert.False(f.log_date.Enabled)
        WaitForClock()
        Assert.Equal(Date.UtcNow.ToString("yyyy-MM-dd "), f.log_date.Text)
    End Sub

    <Fact>
    Public Sub NoteIsWrittenShownAndDeleted()
        AddContact("LT7NOTE")
        Dim note As String = Module1.PublicFolder & "LT7NOTE.not"
        f.log_callsign.Text = "LT7NOTE"
        ' The callback fills the NoteEdit text before OK saves it.
        app.AnswerNext("OK", Sub(w) CType(w, NoteEdit).RichTextBox1.Text = "likes CW")
        f.mnuNote.PerformClick()
        app.Pump()
        ' The note file is named after the callsign and sits in the public folder.
        Assert.Equal("likes CW", File.ReadAllText(note).Trim)
        f.log_btnclear.PerformClick()
        DoubleClickRow("LT7NOTE")
        ' Loading a callsign that has a note shows the marker.
        Assert.True(f.hascallnote.Visible)

        ' Updating while a note exists brings up a window, and Delete removes the note file.
        app.AnswerNext("Delete")
        f.log_btnupdate.PerformClick()
        app.Pump()
        Assert.False(File.Exists(note))
        f.log_btnclear.PerformClick()

        ' A portable call's note is saved under a name without the slash, and marks the call.
        AddContact("LT7NOTE/P")
        f.log_callsign.Text = "LT7NOTE/P"
        app.AnswerNext("OK")
        f.mnuNote.PerformClick()
        app.Pump()
        DoubleClickRow("LT7NOTE/P")
        Assert.True(f.hascallnote.Visible)
        f.log_btnclear.PerformClick()
    End Sub

    <Theory>
    <InlineData("Callsign", "lt8find", 1)>
    <InlineData("Callsign", "LT8F%", 2)>
    <InlineData("Country", "Chile", 2)>
    Public Sub SearchFiltersTheGridExactlyOrByPattern(column As String, text As String, rows As Integer)
        ' The cases share their contacts, which are added only by whichever case runs first.
        If RowOf("LT8FIND") < 0 Then
            AddContact("LT8FIND", "Chile")
            AddContact("LT8FINE", "Chile")
        End If
        f.cboSearch.SelectedItem = column
        f.edSearch.Text = text
        ' The button toggles: the first click filters, the second shows all rows again.
        f.ToolStripButton1.PerformClick()
        ' "lt8find" matches LT8FIND exactly despite the case. "LT8F%" matches both contacts, and
        ' so does Chile.
        Assert.Equal(rows, f.bs1.Count)
        f.ToolStripButton1.PerformClick()
        Assert.True(f.bs1.Count >= 2)
    End Sub

    <Fact>
    Public Sub SearchThatFindsNothingLeavesNoBlankRowInTheLog()
        Dim before As String = app.Scalar("select count(*) from log")
        f.cboSearch.SelectedItem = "Callsign"
        f.edSearch.Text = "NO1SUCH"
        f.ToolStripButton1.PerformClick()
        app.Pump()
        ' A click on the grid's first line.
        Dim at As New MouseEventArgs(MouseButtons.Left, 1, 60, f.dgv.ColumnHeadersHeight + 5, 0)
        For Each handler As String In {"OnMouseDown", "OnMouseUp"}
            ' Down then up make a click. Both handlers are protected, so reflection calls them.
            GetType(DataGridView).GetMethod(handler, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f.dgv, {at})
        Next
        app.Pump()
        f.ToolStripButton1.PerformClick()
        app.Pump()
        Assert.Equal(before, app.Scalar("select count(*) from log"))
    End Sub

    <Fact>
    Public Sub SearchThenAnEditOfTheSearchedColumnIsSavedAndItsRowStaysInView()
        AddContact("LT8SRCA")
        AddContact("LT8SRCB")
        f.cboSearch.SelectedItem = "Callsign"
        f.edSearch.Text = "LT8SRC%"
        f.ToolStripButton1.PerformClick()
        f.dgv.CurrentCell = f.dgv.Rows(RowOf("LT8SRCA")).Cells("Callsign")
        SettingsTests.TypeInCell(f.dgv, "Callsign", "ZZ8ZZ")
        ' Moving to the other row found saves the edit.
        f.dgv.CurrentCell = f.dgv.Rows(RowOf("LT8SRCB")).Cells("Callsign")
        app.Pump()
        Assert.Equal("1", app.Scalar("select count(*) from log where callsign='ZZ8ZZ'"))
        ' The filter still shows both rows, even though the edited value no longer matches
        ' LT8SRC%.
        Assert.Equal(2, f.bs1.Count)
        Assert.True(RowOf("ZZ8ZZ") >= 0)
        ' A search while an edit is pending saves it and shows what it finds.
        SettingsTests.TypeInCell(f.dgv, "Callsign", "ZZ9ZZ")
        f.edSearch.Text = "ZZ8ZZ"
        f.ToolStripButton1.PerformClick()
        ' Starting a search commits the pending edit.
        Assert.Equal("1", app.Scalar("select count(*) from log where callsign='ZZ9ZZ'"))
        Assert.Equal("ZZ8ZZ", CStr(f.dgv.Rows(0).Cells("Callsign").Value))
        Assert.Equal(1, f.bs1.Count)
        ' Turns the filter off again.
        f.ToolStripButton1.PerformClick()
    End Sub

    <Fact>
    Public Sub AColumnWidthSetInTheGridHoldsThroughTheRefreshOfAnAdd()
        ' A width set by the user, which the grid refresh after the add must keep.
        f.dgv.Columns("Name").Width = 171
        AddContact("LT9WIDE")
        Assert.Equal(171, f.dgv.Columns("Name").Width)
    End Sub

    <Fact>
    Public Sub AutoSizeColumnsWidensANarrowColumn()
        f.dgv.Columns("Callsign").Width = 5
        ' Yes answers the confirmation that auto-size asks for.
        app.AnswerNext("Yes")
        f.AutoSizeColumnsToolStripMenuItem.PerformClick()
        app.Pump()
        Assert.True(f.dgv.Columns("Callsign").Width > 5)
    End Sub

    <Fact>
    Public Sub ScoreboardShowsAndCountsAwardFlags()
        ' Scoreboard is the default form instance. It is hidden first, so the menu item has to
        ' show it.
        Scoreboard.Hide()
        f.ShowScoreboardToolStripMenuItem.PerformClick()
        Assert.True(Scoreboard.Visible)
        ' Counted before the new number 71010 is added. Button1 refreshes the counts.
        Dim before As Integer = CInt(Scoreboard.Avail_10X.Text)
        AddContact("LT10SB", "Austria", "71010")
        Scoreboard.Button1.PerformClick()
        Assert.Equal(before + 1, CInt(Scoreboard.Avail_10X.Text))
    End Sub

    <Fact>
    Public Sub ClockShowsUtcInTheStatusBarAndEntryFields()
        ' An impossible time, which the clock overwrites with the current UTC HHmm.
        f.log_time.Text = "9999"
        WaitForClock()
        Assert.Equal(Date.UtcNow.ToLongDateString, f.stDate.Text)
        Assert.EndsWith(" UTC", f.StTime.Text)
        Assert.Equal(Date.UtcNow.ToString("HHmm"), f.log_time.Text)
    End Sub

    <Fact>
    Public Sub PreviouslyWorkedWindowListsTheCallsignsContacts()
        AddContact("LT12PW", "Austria")
        AddContact("LT12PW", "Belgium")
        AppSettings.LogShowPwork = True
        Try
            ' The start, with [Log] Show Previous set.
            GetType(MainForm).GetField("isactive", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).SetValue(f, False)
            GetType(Form).GetMethod("OnActivated", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f, {EventArgs.Empty})
            app.Pump()
            Assert.True(Pworked.Visible)
            TypeAndLeave(f.log_callsign, "LT12PW")
            ' Both earlier contacts with this callsign are listed.
            Assert.Equal(2, Pworked.dgv.Rows.Count)
            Assert.Contains("LT12PW", Pworked.Text)
        Finally
            AppSettings.LogShowPwork = False
            f.log_btnclear.PerformClick()
        End Try
    End Sub

    ' --- the rules these jobs rest on ---

    <Theory>
    <InlineData("SSB", "Red", "BAR", 72001)>
    <InlineData("CW", "Green", "CW", 72002)>
    <InlineData("FT8", "LightBlue", "DIGBAR", 72003)>
    Public Sub CheckStatusColoursANewTenTenNumberAndFlagsItsAward(mode As String, colour As String, flag As String, tenten As Integer)
        Try
            ' The mode is set before the callsign, so the status checks use it.
            f.log_modes.SelectedItem = mode
            f.rbDX.Checked = True
            TypeAndLeave(f.log_callsign, "LT20" & mode)
            TypeAndLeave(f.log_tenten, tenten.ToString)
            ' A new number colours the mode box by mode (SSB red, CW green, FT8 light blue) and
            ' the ten-ten box red.
            Assert.Equal(Color.FromName(colour), f.log_modes.BackColor)
            Assert.Equal(Color.Red, f.log_tenten.BackColor)
            ' CallByName reads the logrecord member named by flag, and "N" marks the award as new.
            ' BAR is also "N" in all three cases.
            Assert.Equal("N"c, CallByName(logrecord, flag, CallType.Get))
            Assert.Equal("N"c, logrecord.BAR)
            f.log_qth.SelectedItem = "Austria"
            f.log_btnadd.PerformClick()
            app.Pump()
            ' The flag is stored on the log row with that ten-ten number.
            Assert.Equal("N", app.Scalar("select " & flag & " from log where tenten=" & tenten))

            ' The same number again in the same mode is no longer new.
            TypeAndLeave(f.log_callsign, "LT20" & mode)
            TypeAndLeave(f.log_tenten, tenten.ToString)
            Assert.Equal(Color.White, f.log_modes.BackColor)
            Assert.Equal(Color.White, f.log_tenten.BackColor)
            ' Chr(0) means the flag is not set.
            Assert.Equal(Chr(0), CallByName(logrecord, flag, CallType.Get))
        Finally
            f.log_btnclear.PerformClick()
            f.log_modes.SelectedItem = "SSB"
        End Try
    End Sub

    <Fact>
    Public Sub CheckStatusFlagsANewVpCountryAndPrefix()
        f.rbDX.Checked = True
        TypeAndLeave(f.log_callsign, "Y29LT")
        f.log_qth.SelectedItem = "German Democratic Republic"
        TypeAndLeave(f.log_tenten, "72010")
        ' A new country, ten-ten number and VP number, each checked on Leave.
        TypeAndLeave(f.log_vp, "8123")
        Assert.Equal(Color.Red, f.log_vp.BackColor)
        Assert.Equal("N"c, logrecord.VPBAR)
        Assert.Equal(Color.Red, f.log_qth.BackColor)
        Assert.Equal("N"c, logrecord.DXBAR)
        Assert.Equal(Color.Red, f.log_callsign.BackColor)
        ' A red callsign box and PXBAR "N" mark a new prefix.
        Assert.Equal("N"c, logrecord.PXBAR)
        f.log_btnclear.PerformClick()
    End Sub

    <Fact>
    Public Sub CheckStatusLooksForATypedNumberThatIsNotANumber()
        f.rbDX.Checked = True
        TypeAndLeave(f.log_callsign, "LT23TXT")
        ' The text is set without Leave. Choosing a country and pumping runs the check, which
        ' still marks the non-numeric text red.
        f.log_tenten.Text = "72a"
        f.log_vp.Text = "81b"
        f.log_qth.SelectedItem = "Belgium"
        app.Pump()
        Assert.Equal(Color.Red, f.log_tenten.BackColor)
        Assert.Equal(Color.Red, f.log_vp.BackColor)
        f.log_btnclear.PerformClick()
    End Sub

    <Fact>
    Public Sub ChosenBandDecidesWhetherTheTenTenNumberIsFilledIn()
        AddContact("LT21BAND", "Austria", "72021")
        AppSettings.CheckPWork = True
        Try
            ' On 20M the name is recalled but the ten-ten number is left empty; on 10M it is
            ' filled in.
            f.log_band.SelectedItem = "20M"
            TypeAndLeave(f.log_callsign, "LT21BAND")
            Assert.Equal("OpLT21BAND", f.log_name.Text)
            Assert.Equal("", f.log_tenten.Text)
            f.log_btnclear.PerformClick()
            f.log_band.SelectedItem = "10M"
            TypeAndLeave(f.log_callsign, "LT21BAND")
            Assert.Equal("72021", f.log_tenten.Text)
        Finally
            AppSettings.CheckPWork = False
            ' The band is set back to 10M before clearing.
            f.log_band.SelectedItem = "10M"
            f.log_btnclear.PerformClick()
        End Try
    End Sub

    <Fact>
    Public Sub EditModeKeepsTheStoredDateAndEndsOfflineLogging()
        f.mnuOffLine.PerformClick()
        f.log_date.Text = "2002-03-04"
        f.log_time.Text = "0506"
        AddContact("LT22DT")
        f.mnuOffLine.PerformClick()
        DoubleClickRow("LT22DT")
        ' Edit mode shows the stored date rather than today's. The clock then leaves the stored
        ' time alone, and the time box is enabled for editing.
        Assert.Equal("2002-03-04 ", f.log_date.Text)
        WaitForClock()
        Assert.Equal("0506", f.log_time.Text)
        Assert.True(f.log_time.Enabled)
        ' Offline is switched on during the edit, and clearing the editor turns it off and
        ' disables the time box again.
        f.mnuOffLine.PerformClick()
        f.log_btnclear.PerformClick()
        Assert.False(f.mnuOffLine.Checked)
        Assert.False(f.log_time.Enabled)
    End Sub
End Class
