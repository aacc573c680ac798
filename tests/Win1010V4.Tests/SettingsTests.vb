Imports System.Net
Imports System.Net.Sockets
Imports System.Threading

''' <summary>
''' Settings and utility jobs: application settings and backup, fonts and colours, the reference
''' table editor, zip to county, update databases, the OM/XYL table, help, the update check.
''' </summary>
<Collection("App")>
Public Class SettingsTests
    ''' <summary>
    ''' Same "App" collection fixture as the other test classes.
    ''' </summary>
    Private ReadOnly app As AppFixture

    Public Sub New(fixture As AppFixture)
        app = fixture
    End Sub

    ''' <summary>
    ''' Lets events run until the condition holds or five seconds pass.
    ''' </summary>
    Friend Shared Function PumpUntil(cond As Func(Of Boolean)) As Boolean
        ' Checks at most every 20 ms and stops after five seconds. The returned value is the last
        ' check, so a timeout gives False.
        Dim until As Date = Now.AddSeconds(5)
        While Not cond() AndAlso Now < until
            Application.DoEvents()
            Thread.Sleep(20)
        End While
        Return cond()
    End Function

    ''' <summary>
    ''' Answers the next modal window with this title, leaving the dialog beneath it open: for a
    ''' window a dialog opens. Its text goes into app.Answered.
    ''' </summary>
    Friend Shared Sub AnswerTitled(app As AppFixture, title As String, buttonText As String, Optional onShown As Action(Of Form) = Nothing)
        ' A Windows Forms timer ticks on the UI thread, so it still runs while the modal dialog's
        ' message loop holds the test. It stops itself at the first match and otherwise keeps
        ' ticking.
        Dim t As New Windows.Forms.Timer With {.Interval = 100}
        AddHandler t.Tick,
            Sub()
                For Each w As Form In Application.OpenForms
                    ' A window matches only when it is modal, visible, titled exactly title and
                    ' holding a button with buttonText.
                    If Not w.Modal OrElse Not w.Visible OrElse w.Text <> title Then Continue For
                    Dim b As Button = FindButton(w, buttonText)
                    If b Is Nothing Then Continue For
                    t.Stop()
                    t.Dispose()
                    ' If the window's type has a private msgbox_text field, its value follows the
                    ' title, e.g. "Frequency Error: " and the message; otherwise only the title
                    ' and colon are recorded.
                    Dim message = w.GetType.GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                    app.Answered.Add(w.Text & ": " & If(message?.GetValue(w), ""))
                    ' Runs before the click so onShown can set the window's controls first.
                    If onShown IsNot Nothing Then onShown(w)
                    b.PerformClick()
                    Return
                Next
            End Sub
        t.Start()
    End Sub

    Friend Shared Function FindButton(c As Control, text As String) As Button
        For Each child As Control In c.Controls
            ' Depth-first. The "&" mnemonic markers are dropped so "&OK" matches "OK", and the
            ' first match in control order wins.
            If TypeOf child Is Button AndAlso child.Text.Replace("&", "") = text Then Return DirectCast(child, Button)
            Dim b As Button = FindButton(child, text)
            If b IsNot Nothing Then Return b
        Next
        Return Nothing
    End Function

    <Fact>
    Public Sub ApplicationSettingsOkKeepsChoicesAndBackupNowCopiesTheDatabase()
        Dim f As MainForm = app.Form
        ' The trailing slash is kept in the saved Backupfolder, which the asserts compare exactly.
        Dim folder As String = Module1.PublicFolder & "backup-now/"
        Directory.CreateDirectory(folder)
        app.AnswerNext("OK",
            Sub(w)
                Dim s = DirectCast(w, Setupvb)
                s.cbQSONotes.Checked = True
                s.rbFormat2.PerformClick()
                s.edFilename.Text = folder
                ' Backup Now runs inside the dialog, before OK, and copies Win1010.db into the
                ' folder.
                s.btnBackup.PerformClick()
            End Sub)
        f.ApplicaitonToolStripMenuItem.PerformClick()
        app.Pump()

        Assert.True(File.Exists(folder & "Win1010.db"))
        Assert.True(AppSettings.DisplayQSONotes)
        Assert.Equal(2, AppSettings.FormatIndex)
        Assert.Equal(folder, AppSettings.BackupFolder)
        Assert.Equal(folder, ini.GetString("Application", "Backupfolder", ""))
        Assert.True(f.dgv.Columns("QSONOTE").Visible)
        ' FormatIndex 2 becomes the grid's date-time format, DateFormat(2) followed by TimeFormat.
        Assert.Equal(DateFormat(2) & TimeFormat, f.dgv.Columns("Date_Time").DefaultCellStyle.Format)

        ' Cancel leaves the settings as they were.
        app.AnswerNext("Cancel", Sub(w) DirectCast(w, Setupvb).cbQSONotes.Checked = False)
        ' Cancel after unchecking QSO notes leaves DisplayQSONotes True. The lines after it put
        ' the settings back for later tests.
        f.ApplicaitonToolStripMenuItem.PerformClick()
        app.Pump()
        Assert.True(AppSettings.DisplayQSONotes)
        AppSettings.DisplayQSONotes = False
        AppSettings.FormatIndex = 0
        f.RefreshData()
    End Sub

    <Fact>
    Public Sub FontsAndColorsOkAppliesTheChosenFontAndCancelKeepsTheColour()
        Dim f As MainForm = app.Form
        Dim before As Color = FormColor
        ' Cancel on the colour dialog keeps the colour, Cancel on the form writes nothing.
        app.AnswerNext("Cancel",
            Sub(w)
                ' Registered before the click, because the colour dialog is modal and the click
                ' doesn't return until it closes.
                AnswerTitled(app, "Color", "Cancel")
                DirectCast(w, FormFontColor).btnFormColor.PerformClick()
            End Sub)
        f.FontAndColorsToolStripMenuItem.PerformClick()
        app.Pump()
        Assert.Equal(before.ToArgb, FormColor.ToArgb)

        ' Size 14 in the font dialog's size list, then OK on both.
        app.AnswerNext("OK",
            Sub(w)
                Dim ff = DirectCast(w, FormFontColor)
                AnswerTitled(app, "Font", "OK",
                    Sub(c)
                        ' The size list is the ListBox whose text is the current "10". If "14"
                        ' weren't listed, FindStringExact would give -1.
                        Dim sizes As ListBox = c.Controls.OfType(Of ListBox).First(Function(b) b.Text = "10")
                        sizes.SelectedIndex = sizes.FindStringExact("14")
                    End Sub)
                ff.btnLabelFont.PerformClick()
                Assert.Equal(14, CInt(ff.lblPreview.Font.Size))
            End Sub)
        f.FontAndColorsToolStripMenuItem.PerformClick()
        app.Pump()

        Assert.Equal(14, CInt(f.lblUSCounty.Font.Size))
        Assert.Equal(14, CInt(LabelFont.Size))
        ' The form's colour is unchanged by the font change.
        Assert.Equal(before.ToArgb, f.BackColor.ToArgb)
        ' Puts the label font back for the tests that follow.
        LabelFont = BaseFont
        UpdateFontsColors(f)
    End Sub

    <Theory>
    <InlineData(0, "Contest Table", "Contest")>
    <InlineData(1, "Country Table", "Country")>
    <InlineData(2, "County Table", "County")>
    <InlineData(4, "EPC Table", "EPC")>
    <InlineData(5, "Mode Table", "modes")>
    <InlineData(7, "P070 Table", "P070")>
    <InlineData(8, "Prefix Table", "prefix")>
    <InlineData(9, "US State Table", "state")>
    <InlineData(10, "DB95 User Table", "DB95")>
    <InlineData(11, "Zip Code Table", "zipcodes")>
    Public Sub DatabaseUtilitiesShowEachTable(item As Integer, title As String, table As String)
        ' Starts at -1, so a table window that never opened fails the count check.
        Dim rows As Integer = -1
        app.AnswerNext("Dismiss",
            Sub(w)
                Dim u = DirectCast(w, frmDataUtility)
                Assert.Equal(title, u.lblName.Text)
                rows = u.bs1.Count
            End Sub)
        ' The item index picks the menu entry; the title and table in each case belong to that
        ' entry.
        app.Form.DatabaseUtilitiesToolStripMenuItem.DropDownItems(item).PerformClick()
        app.Pump()
        ' The window's binding source must hold every row of its table.
        Assert.Equal(CInt(app.Scalar("select count(*) from " & table)), rows)
    End Sub

    <Theory>
    <InlineData(4, "k5", "callsign", "K5ABC")>
    <InlineData(8, "ve", "old", "VE")>
    Public Sub DatabaseUtilitiesSearchTheColumnTheSearchBoxNames(item As Integer, typed As String, column As String, found As String)
        Dim values As New List(Of String)
        app.AnswerNext("Dismiss",
            Sub(w)
                Dim u = DirectCast(w, frmDataUtility)
                u.search.Text = typed
                u.btnSearch.PerformClick()
                values.AddRange(From r In u.bs1.Cast(Of DataRowView)() Select CStr(r(column)))
            End Sub)
        app.Form.DatabaseUtilitiesToolStripMenuItem.DropDownItems(item).PerformClick()
        app.Pump()
        ' Every row the search leaves must hold the same value in the searched column: "k5" finds
        ' only K5ABC in callsign, and "ve" only VE in old.
        Assert.Equal({found}, values.Distinct.ToArray)
    End Sub

    ''' <summary>Types text into a cell of the grid's current row and leaves the cell, as a user does.</summary>
    Friend Shared Sub TypeInCell(g As DataGridView, column As String, text As String)
        ' BeginEdit(True) selects the cell's text, and EndEdit commits the typed text to the row
        ' as leaving the cell would.
        g.CurrentCell = g.CurrentRow.Cells(column)
        g.BeginEdit(True)
        g.EditingControl.Text = text
        g.EndEdit()
    End Sub

    <Fact>
    Public Sub AddNewSavesEachTypedRowOnceAndNoEmptyRow()
        Dim before As Integer = CInt(app.Scalar("select count(*) from OMXYL"))
        app.AnswerNext("Dismiss",
            Sub(w)
                Dim u = DirectCast(w, frmDataUtility)
                u.BindingNavigatorAddNewItem.PerformClick()
                TypeInCell(u.dgv, "Pair1", "10011")
                TypeInCell(u.dgv, "Pair2", "10012")
                u.BindingNavigatorAddNewItem.PerformClick()
                TypeInCell(u.dgv, "Pair1", "10015")
                TypeInCell(u.dgv, "Pair2", "10016")
                ' A row added and left empty.
                u.BindingNavigatorAddNewItem.PerformClick()
            End Sub)
        app.Form.OMXYLToolStripMenuItem.PerformClick()
        app.Pump()
        ' The two highest pkeys must be the two typed pairs. An empty row saved last would take
        ' one of those places.
        Dim saved As String = app.Scalar("select group_concat(Pair1 || '/' || Pair2) from OMXYL where pkey > (select max(pkey) - 2 from OMXYL)")
        Module1.dm.ExecuteNonQuery("delete from OMXYL where Pair1 in (10011, 10015)")
        Assert.Equal("10011/10012,10015/10016", saved)
        ' After the two pairs are removed the count is back where it started, so exactly two rows
        ' were added.
        Assert.Equal(before, CInt(app.Scalar("select count(*) from OMXYL")))
    End Sub

    ''' <summary>Text the number column takes, and text it can't take.</summary>
    <Theory>
    <InlineData("10039")>
    <InlineData("abc")>
    Public Sub DeleteDuringACellEditRemovesAndSavesThatRowAndTheGridGoesOn(typed As String)
        Module1.dm.ExecuteNonQuery("insert into OMXYL (Pair1, Pair2) values (10031, 10032)")
        app.AnswerNext("Dismiss",
            Sub(w)
                Dim u = DirectCast(w, frmDataUtility)
                ' The edit is still open when Delete is clicked. Afterwards a new pair is added,
                ' to show that the grid still saves.
                u.dgv.CurrentCell = u.dgv.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells("Pair1").Value) = "10031").Cells("Pair2")
                u.dgv.BeginEdit(True)
                u.dgv.EditingControl.Text = typed
                u.BindingNavigatorDeleteItem.PerformClick()
                u.dgv.CurrentCell = u.dgv.Rows(0).Cells("Pair1")
                u.BindingNavigatorAddNewItem.PerformClick()
                TypeInCell(u.dgv, "Pair1", "10035")
                TypeInCell(u.dgv, "Pair2", "10036")
            End Sub)
        app.Form.OMXYLToolStripMenuItem.PerformClick()
        app.Pump()
        Dim saved As String = app.Scalar("select group_concat(Pair1 || '/' || Pair2) from OMXYL where Pair1 in (10031, 10035)")
        Module1.dm.ExecuteNonQuery("delete from OMXYL where Pair1 in (10031, 10035)")
        ' Only the new pair is in the table; 10031 is gone whether the typed text fits the column
        ' or not.
        Assert.Equal("10035/10036", saved)
    End Sub

    <Fact>
    Public Sub AfterADeleteTheNextDeleteRemovesTheRowLitInTheGrid()
        Module1.dm.ExecuteNonQuery("insert into OMXYL (Pair1, Pair2) values (10041, 1), (10042, 1), (10043, 1), (10044, 1)")
        Dim lit As String = ""
        app.AnswerNext("Dismiss",
            Sub(w)
                Dim u = DirectCast(w, frmDataUtility)
                u.dgv.CurrentCell = u.dgv.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells("Pair1").Value) = "10042").Cells("Pair2")
                ' Deleting 10042 moves the current row to 10043, so the second Delete removes
                ' 10043 and leaves 10041 and 10044.
                u.BindingNavigatorDeleteItem.PerformClick()
                lit = CStr(u.dgv.CurrentRow.Cells("Pair1").Value)
                u.BindingNavigatorDeleteItem.PerformClick()
            End Sub)
        app.Form.OMXYLToolStripMenuItem.PerformClick()
        app.Pump()
        Dim kept As String = app.Scalar("select group_concat(Pair1) from OMXYL where Pair1 between 10041 and 10044")
        Module1.dm.ExecuteNonQuery("delete from OMXYL where Pair1 between 10041 and 10044")
        Assert.Equal("10043", lit)
        Assert.Equal("10041,10044", kept)
    End Sub

    <Fact>
    Public Sub ARowAddedAndSavedWithUpdateIsSavedAgainAfterAnEdit()
        app.AnswerNext("Dismiss",
            Sub(w)
                Dim u = DirectCast(w, frmDataUtility)
                u.BindingNavigatorAddNewItem.PerformClick()
                TypeInCell(u.dgv, "state", "CT")
                TypeInCell(u.dgv, "name", "Tolland")
                ' Longitude is left to the table's default.
                TypeInCell(u.dgv, "latitude", "41.85")
                u.btnUpdate.PerformClick()
                TypeInCell(u.dgv, "latitude", "41.86")
                u.btnUpdate.PerformClick()
            End Sub)
        app.Form.CountyToolStripMenuItem.PerformClick()
        app.Pump()
        Dim saved As String = app.Scalar("select group_concat(latitude || '/' || longitude) from county where name='Tolland'")
        Module1.dm.ExecuteNonQuery("delete from county where name='Tolland'")
        Assert.Equal("41.86/0.0", saved)
    End Sub

    <Fact>
    Public Sub ZipCodeTableKeepsTheColumnsItsCodeSetsOnceShown()
        Dim shown As Object() = Nothing
        app.AnswerNext("Dismiss",
            Sub(w)
                Dim u = DirectCast(w, frmDataUtility)
                ' Once shown, pkey and country are hidden and city is 350 wide.
                shown = {u.dgv.Columns("pkey").Visible, u.dgv.Columns("country").Visible, u.dgv.Columns("city").Width}
            End Sub)
        app.Form.ZipCodesToolStripMenuItem.PerformClick()
        app.Pump()
        Assert.Equal(New Object() {False, False, 350}, shown)
    End Sub

    <Fact>
    Public Sub CountyTableSearchesAndTheUpdateButtonSavesAnEdit()
        Dim found As New List(Of String)
        app.AnswerNext("Dismiss",
            Sub(w)
                Dim u = DirectCast(w, frmDataUtility)
                Assert.True(u.btnUpdate.Visible)
                u.search.Text = "har"
                u.btnSearch.PerformClick()
                For Each r As DataGridViewRow In u.dgv.Rows
                    If Not r.IsNewRow Then found.Add(CStr(r.Cells("name").Value))
                Next
                ' Typing a name the search doesn't find into Hartford's row, then Update: the row is
                ' saved and stays in view.
                u.dgv.CurrentCell = u.dgv.Rows(found.IndexOf("Hartford")).Cells(0)
                TypeInCell(u.dgv, "name", "Capitol")
                u.btnUpdate.PerformClick()
                Assert.Equal(2, u.bs1.Count)
                Assert.Equal("1", app.Scalar("select count(*) from county where name='Capitol'"))
            End Sub)
        app.Form.CountyToolStripMenuItem.PerformClick()
        app.Pump()
        ' Puts Hartford's name back for later tests.
        Module1.dm.ExecuteNonQuery("update county set name='Hartford' where name='Capitol'")
        Assert.Equal({"Harris", "Hartford"}, found.OrderBy(Function(x) x).ToArray)
    End Sub

    <Theory>
    <InlineData("06103", "Hartford", "CT", "Hartford", " ")>
    <InlineData("99999", "", "", "", "Zip code 99999 not found.")>
    Public Sub ZipToCountyShowsTheCountyOfAZip(zip As String, city As String, state As String, county As String, status As String)
        ' The zip window is not answered like a dialog. It is found in OpenForms and closed at the
        ' end of the test.
        app.Form.ZipToCountyToolStripMenuItem.PerformClick()
        app.Pump()
        Dim z As zipcodes = Application.OpenForms.OfType(Of zipcodes).Single
        z.txtZip.Text = zip
        z.btnLookup.PerformClick()
        ' A found zip leaves a single space in the status label; a missing one leaves the fields
        ' blank and names the zip.
        Assert.Equal({city, state, county, status}, {z.txtCity.Text, z.txtState.Text, z.txtCounty.Text, z.lblStatus.Text})
        z.Close()
        app.Pump()
    End Sub

    ''' <summary>
    ''' Clicks the menu item with a recording xdg-open first on PATH; returns what the desktop
    ''' opener was handed, a line each.
    ''' </summary>
    Private Function Opened(item As ToolStripMenuItem) As String()
        ' Each call writes a shell script named xdg-open that appends its first argument to
        ' "opened", and puts its folder first on PATH. The earlier "opened" file is deleted so the
        ' result holds only this click.
        Dim bin As String = app.Root & "opener/"
        Directory.CreateDirectory(bin)
        File.Delete(bin & "opened")
        File.WriteAllText(bin & "xdg-open", "#!/bin/sh" & vbLf & "echo ""$1"" >> """ & bin & "opened""" & vbLf)
        ' The script must be executable to be found and run through PATH.
        Process.Start("chmod", "+x " & bin & "xdg-open").WaitForExit()
        Dim path As String = Environment.GetEnvironmentVariable("PATH")
        Environment.SetEnvironmentVariable("PATH", bin & ":" & path)
        Try
            item.PerformClick()
            PumpUntil(Function() File.Exists(bin & "opened"))
        Finally
            ' PATH is restored even if the click throws. If the opener never runs, PumpUntil gives
            ' up after five seconds and ReadAllLines throws for the missing file.
            Environment.SetEnvironmentVariable("PATH", path)
        End Try
        Return File.ReadAllLines(bin & "opened")
    End Function

    <Fact>
    Public Sub OpenPublicFolderHandsTheFolderToTheDesktop()
        Assert.Equal({Module1.PublicFolder}, Opened(app.Form.OpenPublicFolderToolStripMenuItem))
    End Sub

    <Fact>
    Public Sub HelpOpensTheReadmeAndRevisionsFromTheProgramsFolder()
        Assert.Equal({Module1.ApplicationFolder & "readme.pdf"}, Opened(app.Form.ReadmeToolStripMenuItem))
        Assert.Equal({Module1.ApplicationFolder & "Revisions.html"}, Opened(app.Form.RevisionsToolStripMenuItem))
    End Sub

    <Fact>
    Public Sub NoUpdateIsOfferedWhenTheVersionFileCannotBeReached()
        ' CheckForUpdate is private, so it is found and called through reflection with no
        ' arguments.
        Dim check = GetType(MainForm).GetMethod("CheckForUpdate", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        Assert.False(CBool(check.Invoke(app.Form, Nothing)))
    End Sub

    <Fact>
    Public Sub UpdateDatabasesDownloadsIntoThePublicFolderKeepingTheOldFileAsBak()
        Dim port As Integer
        ' Same free-port probe as the look-up tests.
        Dim probe As New TcpListener(IPAddress.Loopback, 0)
        probe.Start()
        port = CType(probe.LocalEndpoint, IPEndPoint).Port
        probe.Stop()
        Dim server As New HttpListener
        server.Prefixes.Add("http://localhost:" & port & "/")
        server.Start()
        ' The second request fails.
        Dim serve As New Thread(
            Sub()
                ' Answers two requests, the first with 200 and the second with 404. Both bodies
                ' are "new data " followed by the requested path.
                For Each status In {200, 404}
                    Dim c = server.GetContext()
                    Dim body = Text.Encoding.ASCII.GetBytes("new data " & c.Request.Url.AbsolutePath)
                    c.Response.StatusCode = status
                    c.Response.ContentLength64 = body.Length
                    c.Response.OutputStream.Write(body, 0, body.Length)
                    c.Response.Close()
                Next
            End Sub) With {.IsBackground = True}
        serve.Start()
        ' Known old content, so the .bak file can be shown to hold it.
        File.WriteAllText(Module1.PublicFolder & "update.dat", "old data")
        Dim url As String = "http://localhost:" & port & "/files/update.dat"
        Dim files As String() = Nothing
        Dim failed As String = ""
        Try
            app.AnswerNext("Close",
                Sub(w)
                    Dim d = DirectCast(w, DataUpdate)
                    d.txtURL.Text = url
                    d.btnDownload.PerformClick()
                    ' The download runs in its own window; its closing marks the end.
                    PumpUntil(Function() Not Application.OpenForms.OfType(Of frmFileDonwloader).Any)
                    files = {File.ReadAllText(Module1.PublicFolder & "update.dat"), File.ReadAllText(Module1.PublicFolder & "update.dat.bak")}
                    d.btnDownload.PerformClick()
                    Dim f = Application.OpenForms.OfType(Of frmFileDonwloader).Single
                    ' Every change of the window's text is recorded, so failed ends up with the
                    ' last text shown: it must mention 404 and must not say complete.
                    AddHandler f.TextBox1.TextChanged, Sub() failed = f.TextBox1.Text
                    PumpUntil(Function() Not Application.OpenForms.OfType(Of frmFileDonwloader).Any)
                End Sub)
            app.Form.UpdateDatabasesToolStripMenuItem.PerformClick()
            app.Pump()
        Finally
            ' Closing the listener in Finally frees the port even when the dialog code fails.
            server.Close()
        End Try
        Assert.Equal({"new data /files/update.dat", "old data"}, files)
        ' A failed download says so, and the file it replaced is back in its place.
        Assert.Contains("404", failed)
        Assert.DoesNotContain("complete", failed)
        Assert.Equal("new data /files/update.dat", File.ReadAllText(Module1.PublicFolder & "update.dat"))
    End Sub

    <Fact>
    Public Sub OmXylTableColoursWorkedAndSilentKeyMembersAndSearches()
        ' Logs N4QRS with TenTen 10003, so that pair's first member counts as worked.
        Module1.dm.ExecuteNonQuery("insert into log (Date_Time,Callsign,Band,TenTen) values ('2024-01-02 10:00','N4QRS','10M',10003)")
        Dim items As New List(Of ListViewItem)
        app.AnswerNext("Cancel",
            Sub(w)
                Dim o = DirectCast(w, frmomxyl)
                items.AddRange(o.ListView1.Items.Cast(Of ListViewItem))
                ' A search for what no pair holds says so.
                o.TextBox1.Text = "nobody"
                ' Queued inside the callback, before the search click, for the "Not found." box
                ' the search brings up.
                app.AnswerNext("OK")
                o.btnSearch.PerformClick()
            End Sub)
        app.Form.ShowOMXYLTableToolStripMenuItem.PerformClick()
        app.Pump()
        Module1.dm.ExecuteNonQuery("delete from log where Callsign='N4QRS' and TenTen=10003")
        ' The row for pair 10003 lists the member's call and name, then the partner's number and
        ' call. Only the logged N4QRS is LimeGreen; 10007's call is red.
        Dim pair = items.Single(Function(i) i.Text = "10003")
        Assert.Equal({"N4QRS", "James Brown", "10004", "KJ4LMB"}, {pair.SubItems(1).Text, pair.SubItems(2).Text, pair.SubItems(3).Text, pair.SubItems(4).Text})
        Assert.Equal(Color.LimeGreen, pair.SubItems(1).BackColor)
        Assert.NotEqual(Color.LimeGreen, pair.SubItems(4).BackColor)
        Assert.Equal(Color.Red, items.Single(Function(i) i.Text = "10007").SubItems(1).BackColor)
        Assert.Contains("Not found.", app.Answered(app.Answered.Count - 1))
    End Sub
End Class
