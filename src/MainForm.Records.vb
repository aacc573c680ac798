' Moves a QSO between the editor controls, the in-memory logrecord and the SQLite log table. Field
' handlers copy control text into logrecord; AddLogRecord and UpdateLogRecord build a TCH95db from
' it and pass it to dm for a parameterized insert or update. PostGeneralLog reads a row back into
' the controls when a grid row is double-clicked. The double-click sets CurrentRecord before
' PostGeneralLog, and UpdateLogRecord later uses it as the pkey to write. Menu handlers open
' contest tables and other windows, and GridUpdate fills empty grid squares from county, state or
' country coordinates inside one transaction.
Imports System.IO
Imports System.Data.SQLite
Imports Win1010V4.MyApplication

Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes the editor over the row whose pkey is CurrentRecord. Date, time, callsign, qth, band
    ''' and mode are read straight from the controls, while the other fields come from logrecord.
    ''' EditMode stays True until the refreshes have finished.
    ''' </summary>
    Private Sub UpdateLogRecord()
        Dim d As New TCH95db
        EditMode = True
        ' log_time holds the time without a colon, so Insert(2, ":") turns "1435" into "14:35"
        ' before parsing "date 14:35". Text shorter than two characters makes Insert throw.
        d.date_time = Convert.ToDateTime(log_date.Text & " " & log_time.Text.Insert(2, ":"))
        d.callsign = log_callsign.Text
        d.name = logrecord.name
        d.mobile = logrecord.MOBILE
        ' In US mode log_qth holds the state and the county comes from logrecord; otherwise
        ' log_qth holds the country and state and county are stored blank.
        If rbUS.Checked Then
            d.country = "United States"
            d.state = log_qth.SelectedItem
            d.county = logrecord.county
        Else
            d.country = log_qth.SelectedItem
            d.state = ""
            d.county = ""
        End If

        ' DXCC is looked up again from the country chosen here, so changing the qth also changes
        ' the stored DXCC.
        d.dxcc = GetDXCC(d.country)
        d.city = logrecord.city
        d.grid = logrecord.grid
        d.band = log_band.SelectedItem
        d.qsonote = logrecord.qsonote
        d.rstr = logrecord.rstr
        d.rsts = logrecord.rsts
        d.tenten = logrecord.tenten
        d.vp = logrecord.vp
        d.epc = logrecord.epc
        d.p070 = logrecord.p070
        d.prefix = GetPrefix(d.callsign)
        d.mode = log_modes.SelectedItem
        If logrecord.DXBAR = "N" Then d.dxbar = logrecord.DXBAR ' Bar DXCC only if N (accepted) value
        If logrecord.BAR = "N" Then d.bar = logrecord.BAR ' Bar callsign only if N (accepted) value
        ' COBAR follows the same N-only rule; any other value leaves d.cobar as a new TCH95db
        ' holds it.
        If logrecord.COBAR = "N" Then d.cobar = logrecord.COBAR

        Dim s1 As String
        ' Values are $ parameters bound from d by dm.LogCmdUpdate, and only the pkey is
        ' concatenated. PXBAR, VPBAR, CW, MBAR and DIGBAR are not in the SET list, so an edit
        ' leaves their stored values unchanged.
        s1 = "Update log set
		Date_Time=$Date_Time, 
		Callsign=$Callsign,
		Name=$Name,
		Country=$Country,
		State=$State, 
		City=$City, 
		County=$County,
		Grid=$Grid, 
		Band=$Band, 
		Mode=$Mode,
		RSTR=$RSTR, 
		RSTS=$RSTS, 
		TenTen=$TenTen, 
		VP=$VP, 
		EPC=$EPC, 
		P070=$P070,
		QSONOTE=$QSONOTE, 
		MOBILE=$MOBILE,
		PFX=$PFX,
		BAR=$BAR,
		DXBAR=$DXBAR,
		COBAR=$COBAR,
		DXCC=$DXCC where pkey=" & CurrentRecord.ToString
        dm.LogCmdUpdate(s1, d)
        ' The editor is cleared before RefreshData so the grid and Scoreboard reflect the updated
        ' row.
        ClearEditor()
        RefreshData()
        Scoreboard.Refreshme()
        EditMode = False
    End Sub

    ''' <summary>
    ''' Inserts a new row built only from logrecord, unlike UpdateLogRecord, which reads several
    ''' controls.
    ''' </summary>
    Private Sub AddLogRecord()
        Dim d As New TCH95db
        ' Live logging stamps the current UTC time. Offline logging parses the date and time boxes
        ' the same way UpdateLogRecord does.
        If OffLineLogging = False Then d.date_time = Now.ToUniversalTime Else d.date_time = Convert.ToDateTime(log_date.Text & " " & log_time.Text.Insert(2, ":"))
        d.callsign = logrecord.callsign
        d.name = logrecord.name
        d.mobile = logrecord.MOBILE
        d.country = logrecord.country
        d.state = logrecord.state
        d.dxcc = GetDXCC(d.country)
        d.city = logrecord.city
        d.county = logrecord.county
        d.grid = logrecord.grid
        d.band = logrecord.band
        d.mode = logrecord.mode
        d.qsonote = logrecord.qsonote
        d.rstr = logrecord.rstr
        d.rsts = logrecord.rsts
        d.tenten = logrecord.tenten
        d.vp = logrecord.vp
        d.epc = logrecord.epc
        ' This replaces the GetDXCC value set above, so the inserted DXCC is the one already in
        ' logrecord.
        d.dxcc = logrecord.dxcc
        d.p070 = logrecord.p070
        d.pxbar = logrecord.PXBAR
        d.cobar = logrecord.COBAR
        d.bar = logrecord.BAR
        d.vpbar = logrecord.VPBAR
        d.cw = logrecord.CW
        d.mbar = logrecord.MBAR
        d.digbar = logrecord.DIGBAR
        d.dxbar = logrecord.DXBAR
        d.prefix = logrecord.prefix
        ' Each of the 28 columns pairs with the $ parameter in the same position. When adding a
        ' field, add it to both lists and to TCH95db.
        dm.LogCmdInsert("insert into log (Date_Time,Callsign,Name,Country,State,City,County,Grid,Band,Mode,RSTR,RSTS,TenTen,VP,EPC,P070,DXCC,QSONOTE,MOBILE,PXBAR,COBAR,BAR,VPBAR,CW,MBAR,DXBAR,DIGBAR,PFX) values($Date_Time,$Callsign,$Name,$Country,$State,$City,$County,$Grid,$Band,$Mode,$RSTR,$RSTS,$TenTen,$VP,$EPC,$P070,$DXCC,$QSONOTE,$MOBILE,$PXBAR,$COBAR,$BAR,$VPBAR,$CW,$MBAR,$DXBAR,$DIGBAR,$PFX)", d)
        ' When enabled, a TenTen number above zero that db95 does not yet hold is added with the
        ' callsign, name and qth text. This lets the TenTen table grow from logged contacts.
        If AppSettings.UpdateDB95 = True Then
            If d.tenten > 0 Then
                Dim q As String
                q = "select TENTEN from db95 where tenten=" & d.tenten.ToString
                Dim test As String = dm.ExecuteScalar(q)
                ' An empty scalar result is taken to mean no db95 row has this number.
                If test = "" Then
                    q = "insert into db95 (TENTEN,CALLSIGN,NAME,QTH) values("
                    ' Text values go through SqlText, so a name such as O'Neil is written as
                    ' 'O''Neil'.
                    q = q & d.tenten.ToString & ",'" & SqlText(d.callsign) & "','" & SqlText(d.name) & "','" & SqlText(log_qth.Text) & "')"
                    dm.ExecuteNonQuery(q)
                End If
            End If
        End If
        ClearEditor()
        RefreshData()
        Scoreboard.Refreshme()
    End Sub

    ''' <summary>
    ''' Escapes text for a single-quoted SQL literal by doubling each quote, so "O'Neil" becomes
    ''' "O''Neil". Nothing becomes an empty string.
    ''' </summary>
    Private Shared Function SqlText(value As String) As String
        If value Is Nothing Then Return ""
        Return value.Replace("'", "''")
    End Function

    ''' <summary>
    ''' Stores the mode and loads its default received and sent reports from the modes row with that
    ''' name. If no row matches, the previous defaults stay in place.
    ''' </summary>
    Public Sub SetMode(value As String)
        AppSettings.CurrentMode = value
        Dim q As String = "select * from modes where name='" & SqlText(value) & "'"
        Dim dt As DataTable = dm.GetDataTable(q, "modes")
        If dt.Rows.Count > 0 Then
            AppSettings.DefaultRSTR = dt.Rows(0)("RCV").ToString
            AppSettings.DefaultRSTS = dt.Rows(0)("SNT").ToString
        End If

        ' Only AM, FM, CW and SSB count as non-digital. Any other name, including an empty one,
        ' enables the EPC and P070 fields.
        Select Case value
            Case "AM", "FM", "CW", "SSB"
                isDigital = False
            Case Else
                isDigital = True
        End Select
        log_epc.Enabled = isDigital
        lblepc.Enabled = isDigital
        log_p070.Enabled = isDigital
        lbl070.Enabled = isDigital
    End Sub


    ''' <summary>
    ''' Applies the mode defaults, clears any highlight on the combo, records the mode in logrecord
    ''' and reruns CheckStatus with it.
    ''' </summary>
    Private Sub log_modes_SelectedIndexChanged(sender As Object, e As EventArgs) Handles log_modes.SelectedIndexChanged
        SetMode(log_modes.SelectedItem)
        log_modes.BackColor = Color.White
        logrecord.mode = log_modes.SelectedItem
        CheckStatus()
    End Sub


    Private Sub USCountyUpdateToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles USCountyUpdateToolStripMenuItem.Click
        Dim f As New CountyFix : f.Show(Me)
    End Sub

    Private Sub ShowOMXYLTableToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ShowOMXYLTableToolStripMenuItem.Click
        Dim f As New frmomxyl : f.ShowDialog(Me)
    End Sub

    ''' <summary>
    ''' The radio window is created on the first click. Later clicks close it or show it again,
    ''' depending on the menu checkmark.
    ''' </summary>
    Private Sub mnuRadioContgrol_Click(sender As Object, e As EventArgs) Handles mnuRadioContgrol.Click
        If radio Is Nothing Then
            radio = New RadioControl : radio.Show(Me) : mnuRadioContgrol.Checked = True
        Else
            If mnuRadioContgrol.Checked = True Then
                radio.Close() : mnuRadioContgrol.Checked = False
            Else
                radio.Show(Me) : mnuRadioContgrol.Checked = True

            End If
        End If
    End Sub


    ''' <summary>
    ''' Contest tables that lack a VP column get one before the Contest window opens. The name is
    ''' bracket-quoted with each ] doubled.
    ''' </summary>
    Private Sub OpenExistingContestToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles OpenExistingContestToolStripMenuItem.Click
        Dim f As New ContestSelect(Me, False)
        Dim tbname As String
        If f.ShowDialog(Me) = DialogResult.OK Then
            tbname = f.tablename
            If dm.CheckForColumn("VP", tbname) = False Then
                dm.ExecuteNonQuery("alter table [" & tbname.Replace("]", "]]") & "] add column VP INTEGER")
            End If
            cts = New Contest : cts.tablename = tbname : cts.Show(Me)
        End If
    End Sub

    Private Sub NewContestToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles NewContestToolStripMenuItem.Click
        Dim c As New ContestSelect(Me, True)
        Dim tbname As String
        If c.ShowDialog(Me) = DialogResult.OK Then
            tbname = c.tablename
            If dm.TableExists(tbname) = False Then
                ' The %%% placeholder is replaced by the table name with ] doubled, so a name like
                ' a]b becomes [a]]b].
                Dim create As String = "CREATE TABLE [%%%] ([pkey] INTEGER PRIMARY KEY AUTOINCREMENT,[Date_Time] DATETIME,[Callsign] VARCHAR(10),[Name] VARCHAR(15),[Country] VARCHAR(50),[State] VARCHAR(30),[County] VARCHAR(50),[Grid] VARCHAR(6),[DXCC] INTEGER,[TenTen] INTEGER,[P070] INTEGER,[EPC] INTEGER,[Mode] VARCHAR(10),[Points] INTEGER,[VP] INTEGER);"
                create = create.Replace("%%%", tbname.Replace("]", "]]"))

                dm.ExecuteNonQuery(create)

                '   Open the contest window 
                cts = New Contest : cts.tablename = tbname : cts.Show(Me)
            Else
                Dim s As String = "A table with the name " & tbname & " already exists"
                MessageBox.Show(Me, s, "Table Exists", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If
        End If
    End Sub

    Private Sub BindingNavigatorDeleteItem_Click(sender As Object, e As EventArgs)
        ' Pushes the pending changes of the log table in ds to the database through da.
        If MessageBox.Show("Are you sure you want to delete the current record? ", "Confirm Delete", MessageBoxButtons.YesNo) = DialogResult.Yes Then da.Update(ds, "log")
    End Sub

    ''' <summary>
    ''' When the box is not focused, the text was set by code such as PostGeneralLog, so it is
    ''' copied at once. Typed text is taken in the Leave handler instead. Non-numeric text is
    ''' ignored here.
    ''' </summary>
    Private Sub log_tenten_TextChanged(sender As Object, e As EventArgs) Handles log_tenten.TextChanged
        If log_tenten.Focused = False Then
            If IsNumeric(log_tenten.Text) = True Then
                logrecord.tenten = log_tenten.Text
            End If
        End If
    End Sub

    Private Sub log_name_TextChanged(sender As Object, e As EventArgs) Handles log_name.TextChanged
        If log_name.Focused = False Then
            logrecord.name = log_name.Text
        End If
    End Sub

    ''' <summary>
    ''' Skipped in edit mode. An empty box becomes "0". On 10M a nonzero number reruns CheckStatus
    ''' and CheckOMXYL. Invalid text shows an error and returns focus to the box.
    ''' </summary>
    Private Sub log_tenten_Leave(sender As Object, e As EventArgs) Handles log_tenten.Leave
        If EditMode = False Then
            If log_tenten.Text = "" Then log_tenten.Text = "0"
            If IsNumeric(log_tenten.Text) = True Then
                logrecord.tenten = log_tenten.Text
                If AppSettings.CurrentBand = "10M" And logrecord.tenten <> 0 Then CheckStatus() : CheckOMXYL(logrecord.tenten)
            Else
                MessageBox.Show(Me, "TenTen number entered is not a valid numerical value", "TenTen Number Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                log_tenten.Focus()
            End If
        End If
    End Sub

    Private Sub CheckOMXYL(tenten As Integer)

    End Sub


    Private Sub log_city_TextChanged(sender As Object, e As EventArgs) Handles log_city.TextChanged
        If log_city.Focused = False Then
            logrecord.city = log_city.Text
        End If
    End Sub

    Private Sub log_city_Leave(sender As Object, e As EventArgs) Handles log_city.Leave
        logrecord.city = log_city.Text
    End Sub

    ''' <summary>
    ''' Each grid set by code is converted to latitude and longitude to refresh the bearing and
    ''' distance display.
    ''' </summary>
    Private Sub log_grid_TextChanged(sender As Object, e As EventArgs) Handles log_grid.TextChanged
        Dim ll As New MaidenheadLocator.LatLong
        If log_grid.Focused = False Then
            logrecord.grid = log_grid.Text
            ll = MaidenheadLocator.LocatorToLatLong(logrecord.grid)
            UpdateBearingDistance(ll)
        End If
    End Sub

    ''' <summary>
    ''' A 4 or 5 character locator is cut to four and padded with "LL", so "FN31" or "FN31p" becomes
    ''' "FN31LL". Locators of six or more characters are kept as typed. Anything under four
    ''' characters is neither stored nor used for bearing.
    ''' </summary>
    Private Sub log_grid_Leave(sender As Object, e As EventArgs) Handles log_grid.Leave
        Dim grid = log_grid.Text
        Dim ll As New MaidenheadLocator.LatLong

        If grid.Length >= 4 Then
            If grid.Length < 6 Then
                grid = grid.Substring(0, 4) & "LL"
                log_grid.Text = grid
            End If
            logrecord.grid = grid
            ll = MaidenheadLocator.LocatorToLatLong(grid)
            UpdateBearingDistance(ll)
        End If
    End Sub

    '==============================================
    '       RSTR control
    '==============================================
    Private Sub log_rstr_TextChanged(sender As Object, e As EventArgs) Handles log_rstr.TextChanged
        ' Empty text is not copied, so clearing the box by code keeps the previous report in
        ' logrecord.
        If log_rstr.Focused = False Then
            If log_rstr.Text <> "" Then logrecord.rstr = log_rstr.Text
        End If
    End Sub

    Private Sub log_rstr_Leave(sender As Object, e As EventArgs) Handles log_rstr.Leave
        ' An empty box is not numeric, so leaving RSTR blank also raises the error and keeps focus
        ' here.
        If IsNumeric(log_rstr.Text) = True Then
            logrecord.rstr = log_rstr.Text
        Else
            MessageBox.Show("RSTR is not a numercial value", "RSTR Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            log_rstr.Focus()
        End If
    End Sub

    '==============================================
    '       RSTS control
    '==============================================
    Private Sub log_rsts_TextChanged(sender As Object, e As EventArgs) Handles log_rsts.TextChanged
        If log_rsts.Focused = False Then
            If log_rsts.Text <> "" Then logrecord.rsts = log_rsts.Text
        End If
    End Sub

    Private Sub log_rsts_Leave(sender As Object, e As EventArgs) Handles log_rsts.Leave
        ' Same rule as RSTR: a blank or non-numeric RSTS keeps focus until corrected.
        If IsNumeric(log_rsts.Text) = True Then
            logrecord.rsts = log_rsts.Text
        Else
            MessageBox.Show("RSTS is not a numercial value", "RSTS Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            log_rsts.Focus()
        End If
    End Sub

    Private Sub log_vp_TextChanged(sender As Object, e As EventArgs) Handles log_vp.TextChanged
        If log_vp.Focused = False Then
            If IsNumeric(log_vp.Text) = True Then
                logrecord.vp = log_vp.Text
            End If
        End If
    End Sub

    Private Sub log_epc_TextChanged(sender As Object, e As EventArgs) Handles log_epc.TextChanged
        If log_epc.Focused = False Then
            If IsNumeric(log_epc.Text) = True Then
                logrecord.epc = log_epc.Text
            End If
        End If
    End Sub

    Private Sub log_vp_Leave(sender As Object, e As EventArgs) Handles log_vp.Leave
        If IsNumeric(log_vp.Text) = True Then
            logrecord.vp = log_vp.Text
            ' On 10M a changed VP value reruns CheckStatus.
            If AppSettings.CurrentBand = "10M" Then CheckStatus()
        Else
            MessageBox.Show("VP is not a numercial value", "VP Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            log_vp.Focus()
        End If
    End Sub

    Private Sub log_epc_Leave(sender As Object, e As EventArgs) Handles log_epc.Leave
        If IsNumeric(log_epc.Text) = True Then
            logrecord.epc = log_epc.Text
        Else
            MessageBox.Show("EPC is not a numercial value", "EPC Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            log_epc.Focus()
        End If
    End Sub

    Private Sub log_p070_TextChanged(sender As Object, e As EventArgs) Handles log_p070.TextChanged
        If log_p070.Focused = False Then
            If IsNumeric(log_p070.Text) = True Then
                logrecord.p070 = log_p070.Text
            End If
        End If
    End Sub

    Private Sub log_p070_Leave(sender As Object, e As EventArgs) Handles log_p070.Leave
        If IsNumeric(log_p070.Text) = True Then
            logrecord.p070 = log_p070.Text
        Else
            MessageBox.Show("P070 is not a numercial value", "0P70 Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            log_p070.Focus()
        End If

    End Sub

    Private Sub log_notes_TextChanged(sender As Object, e As EventArgs) Handles log_notes.TextChanged
        If log_notes.Focused = False Then
            logrecord.qsonote = log_notes.Text
        End If
    End Sub

    Private Sub log_notes_Leave(sender As Object, e As EventArgs) Handles log_notes.Leave
        logrecord.qsonote = log_notes.Text
    End Sub

    Private Sub log_mobile_CheckedChanged(sender As Object, e As EventArgs) Handles log_mobile.CheckedChanged
        If log_mobile.Checked = True Then
            ' Stores "Y" or Nothing. PostGeneralLog ticks the box only when the stored value is
            ' "Y".
            logrecord.MOBILE = "Y"c
        Else
            logrecord.MOBILE = Nothing
        End If

    End Sub

    Private Sub dgv_CellContentClick(sender As Object, e As DataGridViewCellEventArgs)


    End Sub

    ''' <summary>
    ''' Loads the row with the given pkey into the editor and switches to edit mode. Rows(0) assumes
    ''' the row exists; an empty result throws.
    ''' </summary>
    Private Sub PostGeneralLog(pkey As String)
        Dim records As DataTable
        Dim sql As String
        Dim DateString As String = DateFormat(AppSettings.FormatIndex)

        SetEditMode(True)
        sql = "select * from log where pkey=" & pkey
        records = dm.GetDataTable(sql, "tmplog")

        Dim row As DataRow = records.Rows(0)
        ' The date is shown in the DateFormat selected by FormatIndex and the time in TimeFormat,
        ' which is the format UpdateLogRecord parses back.
        Dim dtm As DateTime = CDate(row("Date_time"))
        log_date.Text = dtm.ToString(DateString)
        log_time.Text = dtm.ToString(TimeFormat)

        log_modes.SelectedItem = row("Mode").ToString
        log_notes.Text = row("QSONOTE").ToString
        ' If yields the string "True" or "False", which VB converts to the Boolean for Checked.
        log_mobile.Checked = If(row("MOBILE").ToString = "Y", "True", "False")

        ' The bar flags and prefix have no controls, so they go straight into logrecord and are
        ' carried to the next update.
        logrecord.PXBAR = row("PXBAR").ToString
        logrecord.COBAR = row("COBAR").ToString
        logrecord.BAR = row("BAR").ToString
        logrecord.VPBAR = row("VPBAR").ToString
        logrecord.CW = row("CW").ToString
        logrecord.MBAR = row("MBAR").ToString
        logrecord.DXBAR = row("DXBAR").ToString
        logrecord.DIGBAR = row("DIGBAR").ToString
        logrecord.prefix = row("PFX").ToString
        log_callsign.Text = row("Callsign").ToString
        ' A zero TenTen, RSTR, RSTS, VP, EPC or P070 value leaves its box as ClearEditor left it
        ' instead of showing 0.
        Dim first As Integer = row("TenTen")
        If first <> 0 Then log_tenten.Text = first.ToString

        log_name.Text = row("Name").ToString
        ' The US or DX radio button is set before log_qth and log_county are filled, matching the
        ' split UpdateLogRecord uses when saving.
        If row("Country").ToString = "United States" Then
            If rbUS.Checked = False Then rbUS.Checked = True

            log_qth.SelectedItem = row("State").ToString.Trim
            log_county.SelectedItem = row("County").ToString.Trim
        Else
            If rbDX.Checked = False Then rbDX.Checked = True
            log_qth.SelectedItem = row("Country").ToString.Trim
        End If
        If row("Grid").ToString.Trim <> "" Then log_grid.Text = row("Grid").ToString
        log_city.Text = row("City").ToString.Trim
        log_band.SelectedItem = row("Band").ToString
        Dim second As Integer = row("RSTR")
        If second <> 0 Then log_rstr.Text = second.ToString
        Dim third As Integer = row("RSTS")
        If third <> 0 Then log_rsts.Text = third.ToString
        Dim fifth As Integer = row("VP")
        If fifth <> 0 Then log_vp.Text = fifth.ToString
        Dim fourth As Integer = row("EPC")
        If fourth <> 0 Then log_epc.Text = fourth.ToString

        Dim sixth As Integer = row("P070")
        If sixth <> 0 Then log_p070.Text = sixth.ToString

        ' The <CALL>.not file NoteEdit writes in PublicFolder marks that the call has a note.
        hascallnote.Visible = File.Exists(PublicFolder & log_callsign.Text.ToUpper.Replace("/", "_") & ".not")
        edSearch.Clear()

    End Sub

    Private Sub dgv_CellContentDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgv.CellDoubleClick
        ' Header clicks report RowIndex -1 and are ignored.
        If e.RowIndex < 0 Then Return
        ClearEditor()
        Dim pkey As Integer = 0
        pkey = dgv.Rows(e.RowIndex).Cells("pkey").Value
        ' CurrentRecord is set before the row is loaded, so a later UpdateLogRecord writes back to
        ' this pkey.
        CurrentRecord = pkey
        PostGeneralLog(pkey.ToString)
    End Sub

    ''' <summary>
    ''' Fills empty grid squares across the log. The progress bar maximum is the row count plus ten,
    ''' and every lookup and update runs inside one explicit transaction that is committed at the
    ''' end.
    ''' </summary>
    Private Sub GridUpdate()
        Dim sql As String
        Dim v As DataTable
        Dim currentgrid As String
        Dim county As String
        Dim state As String
        Dim country As String
        Dim pkey As Integer
        Dim dxcc As Integer

        pb1.Visible = True
        ' Only rows whose Grid equals the empty string are selected.
        sql = "select * from log where Grid = ''"
        v = dm.GetDataTable(sql, "tmplog")
        pb1.Maximum = v.Rows.Count + 10
        pb1.Value = 0

        '    Start the transaction
        dm.ExecuteNonQuery("Begin Transaction")

        For Each rec As DataRow In v.Rows
            currentgrid = rec("grid").ToString.Trim
            county = rec("county").ToString.Trim
            state = rec("state").ToString.Trim
            ' Apostrophes in the country become spaces because this name is placed in the query
            ' without SqlText.
            country = rec("country").ToString.Replace("'", " ").Trim
            pkey = rec("pkey")
            dxcc = rec("dxcc")
            Dim update As String = ""
            Dim v1 As DataTable
            If currentgrid = "" Then
                ' -200 lies outside any valid latitude or longitude and stands for "no location
                ' found".
                Dim lat As Double = -200.0
                Dim lng As Double = -200.0
                '           Empty grid so begin process of trying to add one
                If dxcc = 291 And state <> "" And county <> "" Then
                    update = "select latitude,longitude from county where state='" & SqlText(state) & "' and name='" & SqlText(county) & "'"
                ElseIf dxcc = 291 And state <> "" Then
                    update = "select latitude,longitude from state where id='" & SqlText(state.ToUpper) & "'"
                ElseIf country <> "" Then
                    update = "select latitude,longitude from country where name='" & country & "'"
                End If
                If update <> "" Then
                    v1 = dm.GetDataTable(update, "loc")
                    If v1.Rows.Count > 0 Then
                        ' OK found a moatch of some sort we have a lat and long we can convert to a grid
                        lat = v1.Rows(0)("latitude")
                        lng = v1.Rows(0)("longitude")
                        '                    Convert to gridsquare
                        currentgrid = MaidenheadLocator.LatLongToLocator(lat, lng)
                        Dim s As String
                        s = "update log set grid='" & currentgrid & "' where pkey=" & pkey.ToString
                        dm.ExecuteNonQuery(s)
                    Else
                        ' No match for the lat/long
                    End If
                End If
            End If
            ' The progress bar advances for every row, whether or not a grid was found.
            pb1.Value += 1
        Next

        '    End the transaction
        dm.ExecuteNonQuery("Commit Transaction")

        MessageBox.Show(Me, "Grid square update compelte")
        pb1.Value = 0
        pb1.Visible = False
        ' need to reflect changes in datagridview
        Scoreboard.Refreshme()
        RefreshData()
    End Sub

    Private Sub GridSquareUpdateToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles GridSquareUpdateToolStripMenuItem.Click
        ' Asks for confirmation before GridUpdate rewrites grid squares across the whole log.
        Dim s As String = "This utility will iterate over the log and for any empty gridsquare" _
            & vbCrLf _
            & "a grid square will be calcuated based on County, State then Country in that order." _
            & vbCrLf _
            & "Do you wnat to continue?"

        Dim result As DialogResult = MessageBox.Show(Me, s, "Grid Update", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        If result = DialogResult.Yes Then
            GridUpdate()
        End If
    End Sub

End Class
