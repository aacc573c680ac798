Imports System.ComponentModel
Imports System.Data.SQLite
Imports ClosedXML.Excel

''' <summary>
''' The award jobs: initialise, bars, DX countries, US counties, WAS and the reversal of a submission.
''' Contacts use callsigns starting AW, unique to these tests.
''' </summary>
<Collection("App")>
Public Class AwardTests
    ''' <summary>
    ''' One fixture is shared by every test in the "App" collection, so contacts a test adds stay in
    ''' the log for later tests; this is why each test uses its own callsigns and NextTen.
    ''' </summary>
    Private ReadOnly app As AppFixture
    ''' <summary>
    ''' The local date in yyyy-MM-dd form, matching the date in the application file names and what
    ''' date(submitdate) returns.
    ''' </summary>
    Private ReadOnly today As String = Now.ToString("yyyy-MM-dd")

    Public Sub New(fixture As AppFixture)
        app = fixture
    End Sub

    ''' <summary>
    ''' Inserts one log row with every award flag set to '-' and the name always 'Ann', and returns
    ''' its key; by default the contact is 10M SSB with Canada on 2024-03-01 12:00.
    ''' </summary>
    Private Function AddContact(callsign As String, tenten As Integer, Optional band As String = "10M", Optional mode As String = "SSB",
                                Optional at As String = "2024-03-01 12:00:00", Optional country As String = "Canada", Optional state As String = "",
                                Optional county As String = "", Optional vp As Integer = 0, Optional pfx As String = "", Optional flags As String = "") As Long
        Using cmd As New SQLiteCommand("insert into log (date_time,callsign,name,country,state,county,band,mode,tenten,vp,pfx," &
                                       "bar,cw,mbar,digbar,vpbar,pxbar,cobar,dxbar) values (@d,@c,'Ann',@co,@s,@cy,@b,@m,@t,@vp,@p,'-','-','-','-','-','-','-','-')", Module1.dm.Cnn)
            ' CObj makes the first tuple (String, Object), so the array's element type becomes
            ' (String, Object) and the Integer tenten and vp tuples fit in the same array.
            For Each p In {("@d", CObj(at)), ("@c", callsign), ("@co", country), ("@s", state), ("@cy", county), ("@b", band), ("@m", mode), ("@t", tenten), ("@vp", vp), ("@p", pfx)}
                cmd.Parameters.AddWithValue(p.Item1, p.Item2)
            Next
            cmd.ExecuteNonQuery()
        End Using
        ' The rowid of this insert on the shared connection; Flag and the asserts look the row up
        ' by it as pkey.
        Dim key As Long = Module1.dm.Cnn.LastInsertRowId
        ' flags such as "BAR=Y,CW=N" set award flags as an earlier run would have left them.
        For Each f In flags.Split({","c}, StringSplitOptions.RemoveEmptyEntries)
            ' Each "COLUMN=VALUE" pair is split on '=': "DXBAR=N" becomes update log set DXBAR='N'
            ' where pkey=key.
            Module1.dm.ExecuteNonQuery("update log set " & f.Split("="c)(0) & "='" & f.Split("="c)(1) & "' where pkey=" & key)
        Next
        Return key
    End Function

    ''' <summary>
    ''' A ten-ten number above every other in the log, so the contact comes first when the grid is
    ''' sorted on it, newest first.
    ''' </summary>
    Private Function NextTen() As Integer
        ' ifnull gives 0 on an empty log, so the first number is 1; with a highest tenten of
        ' 970702 it returns 970703, and each call sees the row added by the call before it.
        Return CInt(app.Scalar("select ifnull(max(tenten), 0) from log")) + 1
    End Function

    Private Function Flag(column As String, key As Long) As String
        Return app.Scalar("select " & column & " from log where pkey=" & key)
    End Function

    ''' <summary>
    ''' Runs act on the next modal window to open: the newest one when windows are stacked (a
    ''' message box over a dialog that has a button of the same name).
    ''' </summary>
    Private Sub OnNextWindow(act As Action(Of Form))
        ' A snapshot of the windows already open, so a modal window that is showing now is not
        ' taken for the next one.
        Dim open = Application.OpenForms.Cast(Of Form).ToList()
        ' A WinForms timer: its Tick runs on the UI thread whenever messages are pumped, including
        ' inside a modal window's loop while PerformClick is still blocked in ShowDialog.
        Dim t As New Timer With {.Interval = 100}
        AddHandler t.Tick,
            Sub()
                ' LastOrDefault takes the newest of the visible modal windows in OpenForms order.
                Dim w = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(f) f.Modal AndAlso f.Visible)
                ' With no new modal window yet, the timer keeps ticking until one appears.
                If w Is Nothing OrElse open.Contains(w) Then Return
                ' Stopping and disposing the timer first makes act run once only.
                t.Stop()
                t.Dispose()
                act(w)
            End Sub
        t.Start()
    End Sub

    ''' <summary>
    ''' Answers the next windows to open, one button text each, in order.
    ''' </summary>
    Private Sub Answer(ParamArray texts As String())
        OnNextWindow(Sub(w)
                         ' The watcher for the remaining texts is armed before the click, because
                         ' a click that opens another modal window only returns after that window
                         ' closes. Answer("Yes", "No") clicks Yes on the first window and No on
                         ' the one it opens.
                         If texts.Length > 1 Then Answer(texts.Skip(1).ToArray())
                         ClickButton(w, texts(0))
                     End Sub)
    End Sub

    ''' <summary>
    ''' Searches the control tree depth first for a button whose text without '&amp;' matches, so
    ''' "&amp;Yes" matches "Yes"; it clicks the first such button and reports whether it found one.
    ''' </summary>
    Private Shared Function ClickButton(c As Control, text As String) As Boolean
        For Each child As Control In c.Controls
            If TypeOf child Is Button AndAlso child.Text.Replace("&", "") = text Then
                DirectCast(child, Button).PerformClick()
                Return True
            End If
            If ClickButton(child, text) Then Return True
        Next
        Return False
    End Function

    ''' <summary>
    ''' Awards > Initilize with every award checked, answering its closing message. Returns the dialog.
    ''' </summary>
    Private Function InitAwards() As Form
        ' AwardInit reads awards.sql beside the executable, the test host here: the program's copy
        ' is put there for the run.
        Dim sql As String = Path.Combine(Application.StartupPath, "awards.sql")
        ' An awards.sql already beside the executable is used as it is and left in place
        ' afterwards.
        Dim copied As Boolean = Not File.Exists(sql)
        ' The relative path is resolved against the current directory, which the fixture sets to
        ' the test's base folder.
        If copied Then File.Copy("awards.sql", sql)
        Dim dialog As Form = Nothing
        Try
            ' The first modal window is the Initilize dialog. The answer for its closing message
            ' is armed before OK on the dialog is clicked, because that click blocks while the
            ' message is showing.
            OnNextWindow(Sub(w)
                             dialog = w
                             Answer("OK")
                             ClickButton(w, "OK")
                         End Sub)
            ' The dialog is modal, so PerformClick returns only once the dialog has been closed
            ' from the timer tick.
            app.Form.InitilizeToolStripMenuItem.PerformClick()
            ' Pump rethrows any exception that an event handler raised during the run.
            app.Pump()
        Finally
            ' Only a copy made here is deleted.
            If copied Then File.Delete(sql)
        End Try
        ' This is Nothing if no modal window appeared.
        Return dialog
    End Function

    ''' <summary>
    ''' An old bar file in c:\win1010, the drive's folder relative to the current directory here.
    ''' </summary>
    Private Shared Sub WriteDat(name As String, line As String)
        Directory.CreateDirectory("c:/win1010")
        ' Overwrites any earlier file of that name with this single line.
        File.WriteAllLines("c:/win1010/" & name, {line})
    End Sub

    Private Shared Sub RemoveDat(name As String)
        File.Delete("c:/win1010/" & name)
    End Sub

    Private Shared Function Values(grid As DataGridView, column As String) As List(Of String)
        Return Enumerable.Range(0, grid.RowCount).Select(Function(i) CStr(grid.Rows(i).Cells(column).Value)).ToList()
    End Function

    Private Shared Function Sheet(file As String) As IXLWorksheet
        ' Checking first makes a missing file fail with its path as the message.
        Assert.True(IO.File.Exists(file), file)
        Return New XLWorkbook(file).Worksheets.First()
    End Function

    <Fact>
    Public Sub InitialiseRebuildsTheBarTableFromTheBarFileAndMarksTheFirstNeededContact()
        ' AW1A has two contacts with the same tenten: the earlier one is already claimed (BAR=Y)
        ' and the later one has BAR=N.
        Dim claimed = AddContact("AW1A", 970001, at:="2024-01-05 10:00:00", flags:="BAR=Y")
        Dim again = AddContact("AW1A", 970001, at:="2024-02-05 10:00:00", flags:="BAR=N")
        ' AW1B has two unflagged contacts on consecutive days.
        Dim first = AddContact("AW1B", 970002, at:="2024-01-06 10:00:00")
        Dim second = AddContact("AW1B", 970002, at:="2024-01-07 10:00:00")
        ' 10x_bar.dat: tenten 0-6, call 7-16, name 17-29, county 30-45, date 47-56; then the day count.
        WriteDat("10x_bar.dat", "1,""" & "970001".PadRight(7) & "AW1A".PadRight(10) & "ANN".PadRight(13) & "".PadRight(17) & "01-05-2024"",16000")
        ' In the bar line, "970001" padded to 7 fills columns 0-6, "AW1A" padded to 10 fills 7-16
        ' and "ANN" padded to 13 fills 17-29; the 17 spaces cover 30-46, so the date starts at 47.
        Dim dialog As Form
        ' The Finally removes the bar file even when initialising fails, so later initialisations
        ' in other tests do not read it.
        Try
            dialog = InitAwards()
        Finally
            RemoveDat("10x_bar.dat")
        End Try

        ' Nothing of the closed dialog is left for the finalizer thread to dispose.
        Assert.True(dialog.IsDisposed)
        ' The bar row must carry the key of the earlier, claimed contact and not the key of the
        ' later duplicate.
        Assert.Equal("1|2023-10-21|" & claimed, app.Scalar("select submitted || '|' || date(submitdate) || '|' || reckey from [10x_bar] where tenten=970001"))
        Assert.Contains("AW1A", File.ReadAllText(Module1.PublicFolder & "10x_bar.csv"))
        ' Initialising keeps the claimed contact at Y and sets its later duplicate back to '-'.
        Assert.Equal("Y", Flag("BAR", claimed))
        Assert.Equal("-", Flag("BAR", again))
        ' This passes only when the earlier AW1B contact is 'N' and the later one is '-', so the
        ' first contact of a tenten is the one marked.
        Assert.Equal("N", Flag("BAR", first) & Flag("BAR", second).Replace("-", ""))
    End Sub

    ''' <summary>
    ''' Each bar counts its own kind of 10M contact: after initialising, the contact's flag is 'N'
    ''' when it counts and '-' when it does not.
    ''' </summary>
    <Theory>
    <InlineData("BAR", "AW2A", 970101, "20M", "SSB", 0, "", "", "", "Canada", "-")>
    <InlineData("CW", "AW2B", 970102, "10M", "CW", 0, "", "", "", "Canada", "N")>
    <InlineData("CW", "AW2C", 970103, "10M", "SSB", 0, "", "", "", "Canada", "-")>
    <InlineData("MBAR", "AW2D/M", 970104, "10M", "SSB", 0, "", "", "", "Canada", "N")>
    <InlineData("MBAR", "AW2E", 970105, "10M", "SSB", 0, "", "", "", "Canada", "-")>
    <InlineData("DIGBAR", "AW2F", 970106, "10M", "FT8", 0, "", "", "", "Canada", "N")>
    <InlineData("DIGBAR", "AW2G", 970107, "10M", "RTTY", 0, "", "", "", "Canada", "-")>
    <InlineData("VPBAR", "AW2H", 970108, "10M", "SSB", 970108, "", "", "", "Canada", "N")>
    <InlineData("PXBAR", "AW2J", 970109, "10M", "SSB", 0, "", "", "AW9", "Canada", "N")>
    <InlineData("PXBAR", "AW2K", 970110, "10M", "SSB", 0, "", "", "A", "Canada", "-")>
    <InlineData("COBAR", "AW2L", 970111, "10M", "SSB", 0, "ZZ", "Awardshire", "", "United States", "N")>
    <InlineData("COBAR", "AW2M", 970112, "10M", "SSB", 0, "ZZ", "", "", "United States", "-")>
    <InlineData("DXBAR", "AW2N", 970113, "10M", "SSB", 0, "", "", "", "Awardland", "N")>
    Public Sub InitialiseCountsOnlyTheContactsEachBarTakes(column As String, callsign As String, tenten As Integer, band As String, mode As String,
                                                           vp As Integer, state As String, county As String, pfx As String, country As String, expected As String)
        ' Each data row adds one contact. For example, 10M SSB gives CW '-' while 10M CW gives
        ' 'N', and the 20M row gives BAR '-'.
        Dim key = AddContact(callsign, tenten, band, mode, country:=country, state:=state, county:=county, vp:=vp, pfx:=pfx)
        ' VP contacts are marked only once the member's VP date is set.
        Module1.MyPersonal.VPDate = "2024-01-01"
        ' The Finally clears the VP date, so later tests do not run with it set.
        Try
            InitAwards()
        Finally
            Module1.MyPersonal.VPDate = ""
        End Try
        Assert.Equal(expected, Flag(column, key))
    End Sub

    ''' <summary>
    ''' Opens Awards > Bars, shows the type's available contacts with the newest ten-ten numbers
    ''' first (the user sorts the grid) and submits count of them, committing and not viewing.
    ''' </summary>
    Private Function SubmitBar(pick As Func(Of awd_bar, RadioButton), count As Integer) As awd_bar
        app.Form.BarsToolStripMenuItem.PerformClick()
        app.Pump()
        ' Bars opens a modeless form, so PerformClick returns with it open; the newest awd_bar is
        ' the one just opened.
        Dim f = Application.OpenForms.OfType(Of awd_bar).Last()
        pick(f).PerformClick()
        f.btnAvailable.PerformClick()
        ' Sorting on tenten, newest first, puts the contacts just added with NextTen at the top of
        ' the grid, where the submit takes them.
        f.dgv.Sort(f.dgv.Columns("TenTen"), ListSortDirection.Descending)
        f.edSubmit.Text = count.ToString
        ' Armed before Submit, whose click blocks while its messages are showing.
        Answer("Yes", "No")
        f.btnSubmit.PerformClick()
        app.Pump()
        Return f
    End Function

    <Fact>
    Public Sub BarsSubmitFillsTheApplicationCommitsTheContactsAndDisplaysTheBarFile()
        InitAwards()
        Dim a = AddContact("AW3A", NextTen(), at:="2024-04-01 10:00:00", state:="OH", flags:="BAR=N")
        ' b has a tenten one above a's, so after the sort b is application row 9 and a is row 10.
        Dim b = AddContact("AW3B", NextTen(), at:="2024-04-02 10:00:00", flags:="BAR=N")
        Dim f = SubmitBar(Function(x) x.rb10x, 2)
        ' The committed contacts leave the list, so a second Submit can't add them again.
        Assert.DoesNotContain("AW3B", Values(f.dgv, "callsign"))

        Dim ws = Sheet(Module1.AwardsFolder & "W1AW_10-10 Bar Awards Application_" & today & ".xlsx")
        Assert.Equal("10-10 Bar Awards Application", ws.Cell("A1").GetString())
        ' Row 9 reads: running number 1, tenten, callsign, name, country, then the date part only.
        Assert.Equal({"1", app.Scalar("select tenten from log where pkey=" & b), "AW3B", "Ann", "Canada", "2024-04-02"}, {"A", "B", "C", "D", "E", "F"}.Select(Function(c) ws.Cell(c & "9").GetString()))
        ' For a, the E cell holds its state OH, where b's row holds its country.
        Assert.Equal("AW3A|OH", ws.Cell("C10").GetString() & "|" & ws.Cell("E10").GetString())
        Assert.Equal("YY", Flag("BAR", a) & Flag("BAR", b))
        Assert.Equal("1|" & today & "|OH", app.Scalar("select submitted || '|' || date(submitdate) || '|' || qth from [10x_bar] where reckey=" & a))
        Assert.Contains("AW3B", File.ReadAllText(Module1.PublicFolder & "10x_bar.csv"))

        ' Display Bar File shows the table of the award chosen and writes it to C:\Win1010, made here
        ' for the while: beside c:\win1010 it would take WriteDat's files.
        Directory.CreateDirectory("C:/Win1010")
        Try
            ' rbCP_Bar is clicked first, so that clicking rb10X_bar changes the selection even
            ' when it was already chosen.
            f.rbCP_Bar.PerformClick()
            f.rb10X_bar.PerformClick()
            app.Pump()
            Assert.Contains("AW3B", File.ReadAllText("C:/Win1010/10x_bar.csv"))
        Finally
            ' Deletes the whole relative "C:" folder with the CSV, separate from the lower-case
            ' "c:" folder that WriteDat uses.
            Directory.Delete("C:", True)
        End Try
        ' The display opens a BarFiles form, whose record label must match the row count of the
        ' table.
        Dim shown = Application.OpenForms.OfType(Of BarFiles).Last()
        Assert.Equal("Total Records: " & app.Scalar("select count(*) from [10x_bar]"), shown.lblRecords.Text)
        shown.Close()
        f.Close()
    End Sub

    ''' <summary>
    ''' VP, Prefix and Digital have their own templates, with the VP number, prefix or mode in C.
    ''' </summary>
    <Theory>
    <InlineData("VP", "VPBAR", "10-10 VP Bar Awards Application", "970301")>
    <InlineData("Prefix", "PXBAR", "10-10 Prefix Bar Awards Application", "AW8")>
    <InlineData("Digital", "DIGBAR", "10-10 Digital Bar Awards Application", "FT8")>
    Public Sub BarsSubmitFillsEachTypesOwnTemplate(kind As String, column As String, header As String, value As String)
        InitAwards()
        ' The callsign ends in the kind's first letter (AW4V, AW4P, AW4D). Only Digital gets mode
        ' FT8 and only VP gets vp 970301; every contact gets prefix AW8 and its column set to 'N'.
        Dim key = AddContact("AW4" & kind(0), NextTen(), mode:=If(kind = "Digital", "FT8", "SSB"), vp:=If(kind = "VP", 970301, 0), pfx:="AW8", flags:=column & "=N")
        ' The bar type is chosen by the radio button whose text equals kind.
        Dim f = SubmitBar(Function(x) x.gbBarType.Controls.OfType(Of RadioButton).First(Function(r) r.Text = kind), 1)
        f.Close()

        Dim ws = Sheet(Module1.AwardsFolder & "W1AW_" & header & "_" & today & ".xlsx")
        Assert.Equal(value & "|AW4" & kind(0), ws.Cell("C9").GetString() & "|" & ws.Cell("D9").GetString())
        Assert.Equal("Y", Flag(column, key))
    End Sub

    <Fact>
    Public Sub DXSubmitFillsTheApplicationAndPrintWritesThePdf()
        InitAwards()
        Dim key = AddContact("AW5A", NextTen(), country:="Awardland East", flags:="DXBAR=N")
        Dim pdf = Module1.AwardsFolder & "DX Not Submitted.pdf"
        ' awd_dx is modal, so every step runs inside the timer tick while the menu click is
        ' blocked. A failed assert throws in the tick, the fixture's ThreadException handler keeps
        ' the exception, and the Pump after the menu click rethrows it.
        OnNextWindow(Sub(w)
                         Dim f = DirectCast(w, awd_dx)
                         Try
                             ' Not Submitted is chosen first, so the new contact appears in the
                             ' grid that the submit draws from.
                             f.rbNotSubmitted.PerformClick()
                             f.dgv.Sort(f.dgv.Columns("TenTen"), ListSortDirection.Descending)
                             f.edSubmit.Text = "1"
                             Answer("Yes", "No")
                             f.btnSubmit.PerformClick()
                             Assert.DoesNotContain("AW5A", Values(f.dgv, "callsign"))
                             ' Print writes dx_bar.csv and the "DX Not Submitted.pdf" that is
                             ' checked at the end of the test.
                             f.btnPrint.PerformClick()
                             Assert.True(File.Exists(Module1.PublicFolder & "dx_bar.csv"))
                             f.rbBarFile.PerformClick()
                             ' On this form txtView is a grid, since Values reads a DataGridView.
                             Assert.Contains("AW5A", Values(f.txtView, "callsign"))
                         Finally
                             ' Closing the form in the Finally lets the blocked menu click return
                             ' even when an assert fails.
                             f.Close()
                         End Try
                     End Sub)
        app.Form.DXCountriesToolStripMenuItem.PerformClick()
        app.Pump()

        Dim ws = Sheet(Module1.AwardsFolder & "W1AW_DXAwward_" & today & ".xlsx")
        Assert.Equal(app.Scalar("select tenten from log where pkey=" & key) & "|AW5A|Awardland East", ws.Cell("B9").GetString() & "|" & ws.Cell("C9").GetString() & "|" & ws.Cell("E9").GetString())
        Assert.Equal("Y", Flag("DXBAR", key))
        Assert.Equal("Awardland East", app.Scalar("select country from dx_bar where reckey=" & key))
        ' A PDF file starts with the "%PDF" header.
        Assert.StartsWith("%PDF", File.ReadAllText(pdf).Substring(0, 4))
    End Sub

    <Fact>
    Public Sub CountiesSubmitFillsTheApplicationAndMarksTheContactsSubmitted()
        InitAwards()
        Dim key = AddContact("AW6A", NextTen(), state:="ZY", county:="Testshire", flags:="COBAR=N")
        app.Form.USCountiesToolStripMenuItem.PerformClick()
        app.Pump()
        Dim f = Application.OpenForms.OfType(Of awd_counties).Last()
        f.rbNotSubmitted.PerformClick()
        ' Submit must be usable once Not Submitted is chosen.
        Assert.True(f.btnSubmit.Enabled)
        f.dgv.Sort(f.dgv.Columns("TenTen"), ListSortDirection.Descending)
        f.edSubmit.Text = "1"
        Answer("Yes", "No")
        f.btnSubmit.PerformClick()
        app.Pump()
        Assert.DoesNotContain("AW6A", Values(f.dgv, "callsign"))
        f.btnCOBAR.PerformClick()
        app.Pump()
        Dim cobar = Application.OpenForms.OfType(Of ShowCoBar).Last()
        Assert.Contains("AW6A", Values(cobar.dgv, "callsign"))
        cobar.Close()
        f.Close()

        Dim ws = Sheet(Module1.AwardsFolder & "W1AW_US County" & today & ".xlsx")
        ' E joins state and county with '-'.
        Assert.Equal("AW6A|ZY-Testshire", ws.Cell("C9").GetString() & "|" & ws.Cell("E9").GetString())
        ' The single COBAR column holds "YY" after the submit.
        Assert.Equal("YY", Flag("COBAR", key))
        Assert.Equal("Testshire|" & today, app.Scalar("select county || '|' || date(submitdate) from co_bar where reckey=" & key))
    End Sub

    <Fact>
    Public Sub CountiesSubmitOfMoreThanTheRowsShownWritesOnlyTheRowsShown()
        InitAwards()
        AddContact("AW6B", NextTen(), state:="ZY", county:="Overshire", flags:="COBAR=N")
        app.Form.USCountiesToolStripMenuItem.PerformClick()
        app.Pump()
        Dim f = Application.OpenForms.OfType(Of awd_counties).Last()
        f.rbNotSubmitted.PerformClick()
        ' The label is split on ':', and CInt reads the rest with its leading space: "Total
        ' Records: 3" gives 3.
        Dim shown As Integer = CInt(f.lblRecords.Text.Split(":"c)(1))
        ' Asks for one more row than the grid shows.
        f.edSubmit.Text = (shown + 1).ToString
        Answer("No", "No")
        f.btnSubmit.PerformClick()
        app.Pump()
        f.Close()

        Dim ws = Sheet(Module1.AwardsFolder & "W1AW_US County" & today & ".xlsx")
        ' Application rows start at 9, so the running number n sits in row 8 + n: with 3 rows
        ' shown, A11 holds "3" and A12 is empty.
        Assert.Equal(shown.ToString, ws.Cell("A" & (8 + shown)).GetString())
        Assert.Equal("", ws.Cell("A" & (9 + shown)).GetString())
    End Sub

    <Fact>
    Public Sub WASShowsTheFirstOrLastContactPerStateAndSubmitSavesItsOwnApplication()
        ' The 2001 and 2099 dates put these two contacts at the two ends of Wyoming's contacts in
        ' the log.
        Dim early = AddContact("AW7A", 970601, at:="2001-01-02 10:00:00", state:="WY")
        Dim late = AddContact("AW7B", 970602, at:="2099-01-02 10:00:00", state:="WY")
        app.Form.WASToolStripMenuItem.PerformClick()
        app.Pump()
        Dim f = Application.OpenForms.OfType(Of awd_was).Last()
        ' The grid lists states by full name although the contact stores "WY".
        Dim wy = Values(f.dgv, "state").IndexOf("Wyoming")
        Assert.Equal("AW7A|2001-01-02", f.dgv.Rows(wy).Cells("callsign").Value & "|" & f.dgv.Rows(wy).Cells("ctxdate").Value)
        f.cbLast.Checked = True
        ' After Last is checked, the 10x button is clicked so the grid is filled again with the
        ' latest contacts.
        f.rb10x.PerformClick()
        Assert.Equal("AW7B", f.dgv.Rows(wy).Cells("callsign").Value)

        Answer("No")
        f.btnSubmit.PerformClick()
        app.Pump()
        f.Close()
        Dim ws = Sheet(Module1.AwardsFolder & "W1AW_WAS" & today & ".xlsx")
        Assert.Equal("10-10 WAS Awards Application", ws.Cell("A1").GetString())
        ' Grid row index wy is written to sheet row wy + 8; for example, index 50 goes to row 58.
        Assert.Equal("AW7B|Wyoming", ws.Cell("C" & (wy + 8)).GetString() & "|" & ws.Cell("E" & (wy + 8)).GetString())
    End Sub

    <Fact>
    Public Sub ReverseUndoesOnlyTheSubmissionOfTheDateChosen()
        InitAwards()
        Dim undone = AddContact("AW8A", 970701, flags:="CW=Y")
        Dim kept = AddContact("AW8B", 970702, flags:="CW=Y")
        For Each r In {(undone, "2024-05-01"), (kept, "2024-06-01")}
            ' Each contact gets one cw_bar row, with a different submission date for each.
            Module1.dm.ExecuteNonQuery("insert into cw_bar (tenten,callsign,submitted,submitdate,reckey) values (9707,'AW8',1,'" & r.Item2 & "'," & r.Item1 & ")")
        Next
        app.Form.BarsToolStripMenuItem.PerformClick()
        app.Pump()
        Dim bars = Application.OpenForms.OfType(Of awd_bar).Last()
        ' Reverse opens Revert modally, so it is driven from the timer tick while the button click
        ' is blocked.
        OnNextWindow(Sub(w)
                         Dim f = DirectCast(w, Revert)
                         Try
                             f.rbcwbar.PerformClick()
                             Assert.Contains("2024-06-01", f.cbodate.Items.Cast(Of String))
                             f.cbodate.SelectedItem = "2024-05-01"
                             ' Armed before Process, whose click shows the message modally.
                             Answer("OK")
                             f.btnProcess.PerformClick()
                         Finally
                             f.Close()
                         End Try
                     End Sub)
        bars.btnReverse.PerformClick()
        app.Pump()
        bars.Close()

        ' Only the contact submitted on 2024-05-01 goes back to 'N'.
        Assert.Equal("N|Y", Flag("CW", undone) & "|" & Flag("CW", kept))
        ' Its cw_bar row is removed, while the row of the contact submitted on 2024-06-01 stays.
        Assert.Equal("0|1", app.Scalar("select count(*) from cw_bar where reckey=" & undone) & "|" & app.Scalar("select count(*) from cw_bar where reckey=" & kept))
    End Sub
End Class
