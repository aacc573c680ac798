' Holds the main log form's utility actions: menu and toolbar handlers that open award, contest
' and data forms, and maintenance routines that rewrite log, country and DB95 rows through the
' shared data manager dm. The long routines run their writes inside one explicit transaction and
' advance the pb1 progress bar per row, then hide it. Grid edits go to the database through
' bs1_CurrentItemChanged, which writes the dataset back with da and reloads it via RefreshData.
' The search filter, the update check and the DX spot button each read form controls directly and
' build their strings from them.
Imports System.ComponentModel
Imports System.Data.SQLite
Imports System.IO
Imports System.Text.RegularExpressions
Imports VB = Microsoft.VisualBasic


Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

    Private Sub CountryDXCCUpdate()
        Dim oldcty As String
        Dim sql As String = "select * from log"
        ' Every log row is loaded into memory first, so the updates below run against the database
        ' while the loop walks this fixed snapshot.
        Dim dt As DataTable = dm.GetDataTable(sql, "tmplog")
        dm.ExecuteNonQuery("Begin Transaction")
        Try
            Dim call_sign As String
            Dim cty As String
            Dim dxcc As Integer
            Dim pkey As Integer
            pb1.Visible = True
            ' The extra 10 keeps pb1.Value, which rises by one per row, from ever reaching past
            ' Maximum.
            pb1.Maximum = dt.Rows.Count + 10
            For Each dr As DataRow In dt.Rows
                call_sign = dr.Item("callsign").ToString
                cty = dr.Item("country").ToString
                ' dxcc and pkey are converted implicitly; a null value in either column fails the
                ' conversion, which lands in the Catch and rolls back every update made so far.
                dxcc = dr.Item("dxcc")
                pkey = dr.Item("pkey")
                ' The four branches test every combination of empty/non-empty country and
                ' zero/non-zero dxcc, so each row falls into exactly one of them.
                If dxcc = 0 And cty = "" Then
                    'if both don't exist, locate the country and create them both (likely a new import)
                    cty = LocateCountry(call_sign)
                    dxcc = GetDXCC(cty)
                    sql = "update log set country='" & cty.Replace("'", "''") & "',dxcc=" & dxcc.ToString & " where pkey=" & pkey.ToString
                    dm.ExecuteNonQuery(sql)
                ElseIf cty = "" And dxcc <> 0 Then
                    'if dxcc exist but not the country, get the country from the DXCC table or if not that, locate it (likely country spelled different)
                    sql = "select name from country where dxcc=" & dxcc.ToString
                    ' When no country row has this dxcc, ExecuteScalar gives Nothing, and VB
                    ' compares Nothing as equal to "", so the Else branch below locates the
                    ' country from the callsign instead.
                    cty = dm.ExecuteScalar(sql)
                    If cty <> "" Then
                        sql = "Update log set country='" & cty.Replace("'", "''") & "' where pkey=" & pkey.ToString
                        dm.ExecuteNonQuery(sql)
                    Else
                        cty = LocateCountry(call_sign)
                        dxcc = GetDXCC(cty)
                        sql = "update log set country='" & cty.Replace("'", "''") & "',dxcc=" & dxcc.ToString & " where pkey=" & pkey.ToString
                        dm.ExecuteNonQuery(sql)
                    End If
                ElseIf cty <> "" And dxcc <> 0 Then
                    'is the name in the DXCC the same or different in the log?. If different, update it to match DXCC Name
                    sql = "select name from country where dxcc=" & dxcc.ToString
                    oldcty = dm.ExecuteScalar(sql)
                    ' Any mismatch, even a spelling difference, causes both fields to be derived
                    ' again from the callsign rather than just renaming the country; for example a
                    ' log row with dxcc 230 whose country text differs from that dxcc's name gets
                    ' whatever LocateCountry and GetDXCC return for its callsign.
                    If cty <> oldcty Then
                        'if not the same, look up the country and dxcc from the callsign and update the record
                        cty = LocateCountry(call_sign)
                        dxcc = GetDXCC(cty)
                        sql = "update log set country='" & cty.Replace("'", "''") & "',dxcc=" & dxcc.ToString & " where pkey=" & pkey.ToString
                        dm.ExecuteNonQuery(sql)
                    End If
                ElseIf cty <> "" And dxcc = 0 Then
                    'we have the country but not the DXCC, lookup the DXCC and update just the DXCC
                    dxcc = GetDXCC(cty)
                    sql = "update log set dxcc=" & dxcc.ToString & " where pkey=" & pkey.ToString
                    dm.ExecuteNonQuery(sql)
                End If
                pb1.Value += 1
            Next
        Catch
            ' The rollback undoes the whole pass and the exception is rethrown, so the commit,
            ' message and progress reset that follow are skipped.
            dm.ExecuteNonQuery("Rollback")
            Throw
        End Try

        dm.ExecuteNonQuery("Commit")
        Dim msg As String = "Country/DXCC alignment Update complete"
        MessageBox.Show(Me, msg, "Action Complete", MessageBoxButtons.OK, MessageBoxIcon.Information)
        pb1.Value = 0
        pb1.Visible = False
        ' The grid is reloaded so it shows the rewritten country and dxcc values.
        RefreshData()
    End Sub

    Private Sub AlgnCountryDXCCToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AlgnCountryDXCCToolStripMenuItem.Click
        CountryDXCCUpdate()
    End Sub

    Private Sub ZipToCountyToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ZipToCountyToolStripMenuItem.Click
        Dim f As New zipcodes
        f.Show(Me)
    End Sub

    Private Sub ADIFToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles ADIFToolStripMenuItem1.Click
        Dim dlg As OpenFileDialog = New OpenFileDialog
        Dim msg As String
        msg = "This process will import records from a formated ADIF file and append " &
            "them to the end of the log.  Do you wnat to contine?"
        Dim rslt As DialogResult = MessageBox.Show(Me, msg, "ADIF Import", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        If rslt = Windows.Forms.DialogResult.Yes Then
            dlg.InitialDirectory = Win1010V4.DocumentsFolder
            dlg.Filter = "ADIF Files|*.adi;*.adif|All Files|*.*"
            dlg.FilterIndex = 0
            dlg.DefaultExt = ".adi"
            dlg.FileName = ""
            Dim rslt2 As DialogResult = dlg.ShowDialog(Me)
            If rslt2 = Windows.Forms.DialogResult.OK Then
                ' ADIFImport receives the progress bar to drive; it is hidden here once the import
                ' returns, and the grid is reloaded to show the appended rows.
                Call ADIFImport(dlg.FileName, Me.pb1)
                pb1.Visible = False
                RefreshData()
                msg = "Import is complete.  Click Initilize on the Awards Menu to setup the award indicators."
                MessageBox.Show(Me, msg, "Import Complete", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        End If
    End Sub
    Private Sub UpdateDb95FromLog()
        Dim msg As String = "This option will update the Contest Users Table (DB95) " &
        "with all records from the general log that do not have a matching Ten-Ten number." &
        vbNewLine & "Yes to begin, no to cancel"
        If MessageBox.Show(Me, msg, "DB95 Update", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
            Dim callsign As String
            Dim name As String
            Dim call_sign As String
            Dim country As String
            Dim state As String
            Dim qth As String
            Dim TenTen As Integer
            Dim count As Integer = 0
            Dim Tens() As String
            ' Only 10M contacts carrying a nonzero TenTen number are candidates for DB95.
            Dim sql As String = "select * from log where band='10M' and TenTen !=0"
            Dim dr As DataRow

            pb1.Visible = True
            pb1.Maximum = 0
            pb1.Value = 0
            Dim dt As DataTable = dm.GetDataTable(sql, "tmptbl")
            pb1.Maximum = dt.Rows.Count + 10
            dm.ExecuteNonQuery("Begin Transaction")
            For Each dr In dt.Rows
                TenTen = dr.Item("TenTen")
                callsign = dr.Item("Callsign").ToString()
                ' A portable callsign keeps its longer part: "W1AW/4" gives "W1AW", "VE3/W1AW"
                ' gives "W1AW"; when both parts have equal length the second part is kept, and
                ' text after a second slash is ignored.
                If callsign.Contains("/") Then
                    Tens = callsign.Split("/")
                    If Tens(0).Length > Tens(1).Length Then
                        call_sign = Tens(0)
                    Else
                        call_sign = Tens(1)
                    End If
                Else
                    call_sign = callsign
                End If
                ' Name, country and state are quote-escaped here, before they are put into the
                ' insert, so qth is already escaped when it is used below.
                name = dr.Item("Name").ToString().Replace("'", "''")
                country = dr.Item("Country").ToString.Replace("'", "''") 'make sure country works with SQL
                state = dr.Item("State").ToString.Replace("'", "''")
                ' US stations are listed in DB95 by state, all others by country.
                If country = "United States" Then
                    qth = state
                Else
                    qth = country
                End If
                Dim sql1 As String = "select TENTEN from DB95 where TENTEN=" & TenTen.ToString
                Dim rslt As String = dm.ExecuteScalar(sql1)
                ' A TenTen number already in DB95 gives a non-empty result and is skipped; a
                ' missing one gives Nothing, which VB treats as equal to "", so only new numbers
                ' are inserted and counted.
                If rslt = "" Then
                    count += 1
                    Dim isql As String = "insert into db95 (TENTEN,CALLSIGN,NAME,QTH) values(" &
                        TenTen.ToString & ",'" & call_sign.Replace("'", "''") & "','" & name & "','" & qth & "')"
                    dm.ExecuteNonQuery(isql)
                End If
                pb1.Value += 1
            Next
            ' All inserts are committed together after the loop.
            dm.ExecuteNonQuery("Commit")
            pb1.Value = 0
            pb1.Visible = False
            msg = "Update is compelte with " & count.ToString & " records added to teh DB95 table."
            MessageBox.Show(Me, msg)
        End If
    End Sub
    Private Sub UpdateContestUsersForLogToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles UpdateContestUsersForLogToolStripMenuItem.Click
        UpdateDb95FromLog()
    End Sub

    Private Sub ZipCodesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ZipCodesToolStripMenuItem.Click
        Dim f As New frmDataUtility
        Dim sql As String = "Select zip,city,state,county,latitude,longitude,country,pkey from zipcodes"
        f.Execute(sql, "Zip Code Table")
        f.ShowDialog(Me)
    End Sub

    Private Sub BarsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BarsToolStripMenuItem.Click
        Dim f As New awd_bar
        f.Show(Me)
    End Sub

    Private Sub ToolStripButton1_Click(sender As Object, e As EventArgs) Handles ToolStripButton1.Click
        Dim searchstring As String = edSearch.Text()
        Dim searchitem As String = Me.cboSearch.SelectedItem
        ' A pending edit is saved before the filter changes: saved inside that change, the reload kept the old filter.
        bs1_CurrentItemChanged(Me, Nothing)
        If searchstring <> "" Then
            ' Only Callsign and State searches are uppercased; other columns are matched with the
            ' case the user typed.
            If searchitem = "Callsign" Or searchitem = "State" Then
                searchstring = searchstring.ToUpper
            End If
            searchstring = searchstring.Replace("'", "''")
            Dim str As String
            ' A search containing % becomes a LIKE pattern, for example "W1%" on Callsign gives
            ' "Callsign LIKE 'W1%'"; otherwise an exact match is used.
            If searchstring.Contains("%") Then
                str = searchitem + " LIKE '" + searchstring + "'"
            Else
                str = searchitem & "='" & searchstring & "'"
            End If
            ' The rows found are kept by their pkey, so an edit never takes a row out of the view: Mono's
            ' grid breaks rows when one leaves it.
            bs1.Filter = "pkey IN (0" & String.Concat(ds.Tables("log").Select(str).Select(Function(r) "," & r("pkey").ToString)) & ")"
            Me.edSearch.Text = ""
        Else

            ' An empty search box clears the filter and shows the whole log again.
            bs1.Filter = ""
        End If

    End Sub

    Private Sub DXCountriesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DXCountriesToolStripMenuItem.Click
        Dim f As New awd_dx
        f.ShowDialog(Me)
    End Sub

    Private Sub USCountiesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles USCountiesToolStripMenuItem.Click

        Dim f As New awd_counties
        f.Show(Me)
    End Sub

    Private Sub WASToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles WASToolStripMenuItem.Click
        Dim f As New awd_was
        f.Show(Me)
    End Sub


    Private Sub ProcessContestToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ProcessContestToolStripMenuItem.Click
        Dim f As New ProcessLogs
        ' The contest picker runs first; the ProcessLogs form is only shown, with the chosen table
        ' name, when the picker returns OK.
        Dim cont As New ContestSelect(Me, False)
        Dim rslt As DialogResult = cont.ShowDialog(Me)
        If rslt = Windows.Forms.DialogResult.OK Then
            f.Tablename = cont.tablename
            f.ShowDialog(Me)
        End If
    End Sub

    Private Sub ArchiveDeleteContestToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ArchiveDeleteContestToolStripMenuItem.Click
        Dim f As New ArchiveContest
        f.ShowDialog(Me)
    End Sub

    Private Sub OfflineLoggingToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuOffLine.Click
        ' Each click flips offline logging between on and off.
        OffLineLogging = Not OffLineLogging
    End Sub

    Private Sub MainForm_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Me.KeyPress
        ' Escape pressed anywhere on the form empties the entry fields.
        If e.KeyChar = Convert.ToChar(Keys.Escape) Then
            ClearEditor()
        End If
    End Sub

    Private Sub radio_IsActive() Handles radio.IsActive
        Me.RadioEnabled = True

    End Sub

    Private Sub radio_IsClosed() Handles radio.IsClosed
        Me.RadioEnabled = False
        ' Setting the WithEvents field to Nothing also detaches the IsActive and IsClosed handlers
        ' from the closed radio.
        radio = Nothing

    End Sub

    Private Sub btnDXSpot_Click(sender As Object, e As EventArgs) Handles btnDXSpot.Click
        ' The radio's frequency goes out in kHz, the mode as the spot's comment.
        cluster.SendDX(log_callsign.Text, (radio.CurrentFreq / 1000).ToString("0.0", Globalization.CultureInfo.InvariantCulture), log_modes.Text)
    End Sub

    Private Sub log_name_Leave(sender As Object, e As EventArgs) Handles log_name.Leave
        ' The typed name goes into the pending log record when focus leaves the field.
        logrecord.Name = log_name.Text
    End Sub

    Private Sub ReadmeToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ReadmeToolStripMenuItem.Click
        ' The PDF opens in the default viewer.
        Dim rsp As Long = ShellExecute(Me.Handle, "open", ApplicationFolder + "readme.pdf", vbNullString, "C:\", vbNormalFocus)

    End Sub

    Private Function CheckForUpdate() As Boolean
        'checks the webserver for the version file and checks the number versus what we have
        'Returns True if the current version is less than the server version returns false if they are the same, higher or an error occurs
        'getting the file or browsing to it.
        Dim update As Boolean = False
        'location of the version textfile on the webserver
        Dim url As String = "https://downloads.example/download/win1010V4.version"
        Dim serverVersion(3) As Integer
        Dim localVersion(3) As Integer
        Dim web As New Net.WebClient()
        Dim sversion As String = String.Empty
        Dim ss_version As Version
        Dim ls_version As Version
        Try
            'bit of a kludge to get around .NET version problems
            System.Net.ServicePointManager.SecurityProtocol = Net.SecurityProtocolType.Tls12 Or Net.SecurityProtocolType.Tls11
            ' Trim removes surrounding whitespace, such as a trailing newline, from the downloaded
            ' text before it is parsed as a Version.
            sversion = web.DownloadString(url).Trim()
            ls_version = New Version(Application.ProductVersion)
            ss_version = New Version(sversion)
        Catch ex As Exception
            ' Any download or parse failure means no update is offered.
            Return False
        End Try
        update = ss_version > ls_version
        Return update

    End Function
    Private Sub UpdateCheck()
        ' The update button is shown only when the server reports a newer version.
        tsProgramUpdate.Visible = CheckForUpdate()
    End Sub

    Private Sub tsProgramUpdate_MouseEnter(sender As Object, e As EventArgs) Handles tsProgramUpdate.MouseEnter
        ' The hand cursor makes the status-strip item look clickable while the pointer is over it.
        Me.Cursor = System.Windows.Forms.Cursors.Hand
    End Sub

    Private Sub tsProgramUpdate_MouseLeave(sender As Object, e As EventArgs) Handles tsProgramUpdate.MouseLeave
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub ProgramUpdate()
        Dim msg As String = "Win1010V4 will now close and you will be directed to the downlaod location for Win1010.  Download and install the program as usual. Click Yes to contineu or No to abort"
        Dim rsp As DialogResult = MessageBox.Show(Me, msg, "Program Update", MessageBoxButtons.YesNo, MessageBoxIcon.Information)
        If rsp = Windows.Forms.DialogResult.Yes Then
            ' The installer link is opened in the default handler before the form closes, so the
            ' download starts without the program running.
            ShellExecute(Me.Handle, "open", "https://downloads.example/download/Win1010V4.2_Setup.exe", vbNullString, "C:\", vbNormalFocus)
            Me.Close()
        End If

    End Sub

    Private Sub tsProgramUpdate_Click(sender As Object, e As EventArgs) Handles tsProgramUpdate.Click
        ProgramUpdate()

    End Sub

    Private Sub bs1_CurrentItemChanged(sender As Object, e As EventArgs) Handles bs1.CurrentItemChanged
        ' EndEdit pushes any pending grid edit into the bound row first, so HasChanges sees it.
        bs1.EndEdit()
        If ds.HasChanges Then

            ' The adapter writes every changed, added or deleted row of the Log table, and the
            ' reload then shows the saved state; with no changes nothing is written or reloaded.
            Me.da.Update(ds, "Log")
            RefreshData()
        End If
    End Sub

    Private Sub RevisionsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RevisionsToolStripMenuItem.Click
        ' Like the readme, the revisions page opens in whatever program the system associates with
        ' the file.
        ShellExecute(Me.Handle, "open", ApplicationFolder + "Revisions.html", vbNullString, "C:\", vbNormalFocus)
    End Sub

    Private Sub UpdateCountryPrefixToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles UpdateCountryPrefixToolStripMenuItem.Click

        Dim f As New UpdateCountry
        f.ShowDialog(Me)
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' components is only disposed for an explicit Dispose call, and MyBase.Dispose runs in
            ' Finally so the base form is released even if that throws.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
