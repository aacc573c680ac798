''' <summary>
''' Lists log rows for one state whose county is blank or not found in the county table, and lets
''' the user pick a county to store back into the log. Loading fills the state list. Choosing a
''' state fills the county list and runs one of two queries, picked by the radio buttons. Cell
''' events keep currentRow up to date, and the buttons and the county double-click all act on that
''' row. A double-click writes the county into the grid, saves the row through UpdateRecords, then
''' reruns the query. Window size and position are kept in the ini file between sessions.
''' </summary>
Public Class CountyFix
    ''' <summary>
    ''' Set only when a state is chosen in the combo box; UpdateMissing filters on it, and
    ''' UpdateRecords reloads its counties after a row is moved to another state.
    ''' </summary>
    Dim CurrentState As String ' internal state of data
    ''' <summary>
    ''' Set by CellEnter and CellEndEdit; every row action uses it, so it must point at the row the
    ''' user last entered.
    ''' </summary>
    Dim currentRow As Integer ' internal row pointer of grid
    Dim currentCol As Integer ' internal column pointer of grid
    ''' <summary>
    ''' Used as the ORDER BY column; a header click replaces it, but the grid is only re-sorted when
    ''' a query next runs.
    ''' </summary>
    Dim SortValue As String = "callsign"
    Private Sub CountyFix_Load(sender As Object, e As EventArgs) Handles Me.Load
        Icon = appIcon
        BackColor = FormColor
        Me.ForeColor = LabelColor
        dgv.ColumnHeadersDefaultCellStyle.Font = New Font(dgv.ColumnHeadersDefaultCellStyle.Font, FontStyle.Bold)
        ' Saved geometry is read back with the designer values as defaults; FormClosing writes it.
        Me.Top = ini.GetInteger("CountyFix", "top", Me.Top)
        Me.Left = ini.GetInteger("CountyFix", "left", Me.Left)
        Me.Height = ini.GetInteger("CountyFix", "height", Me.Height)
        Me.Width = ini.GetInteger("CountyFix", "width", Me.Width)

        ' The combo box is filled with the state IDs from the state table; choosing one starts the
        ' first query.
        Dim sql = "select ID from state order by ID"
        Dim dt = dm.GetDataTable(sql, "states")
        cboState.Items.Clear()
        For Each dRow As DataRow In dt.Rows
            cboState.Items.Add(dRow("ID").ToString)
        Next
    End Sub

    Private Sub rbFix_Click(sender As Object, e As EventArgs) Handles rbFix.Click
        ' Clears the grid when the mode changes; it only refills on a state change or a county
        ' double-click.
        dgv.DataSource = Nothing
    End Sub

    Private Sub FixExisting()
        ' fix all county references in logfile by bad state or bad county name
        Dim State = CStr(cboState.SelectedItem)
        ' Keeps rows with a county that is not empty, not the two spaces stored for "(NONE)", and
        ' not a county name for this state. Column order matters, because UpdateRecords reads
        ' cells 1, 2, 4, 5 and 6 by position.
        Dim sql = "select date_time,tenten,callsign,name,state,county,pkey from log " +
                    "where county !='' and county != '  ' and " +
                    "state='" + SqlText(State) + "' and " +
                    "county not in (select name from county where state='" + SqlText(State) + "') " +
                    "order by " + SortValue
        Dim dt = dm.GetDataTable(sql, "county")
        dgv.DataSource = dt
        dgv.Columns("Date_Time").DefaultCellStyle.Format = DateFormat(AppSettings.FormatIndex) + TimeFormat
        dgv.AutoResizeColumns()
        lblRows.Text = "Rows Affected: " + (dgv.RowCount - 1).ToString
    End Sub

    Private Sub rbUpdate_Click(sender As Object, e As EventArgs) Handles rbUpdate.Click
        dgv.DataSource = Nothing
    End Sub

    Private Sub cboState_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboState.SelectedIndexChanged
        dgv.DataSource = Nothing
        ' Stored before PopulateState and the query, because UpdateMissing reads the field, not
        ' the combo box.
        CurrentState = CStr(cboState.SelectedItem)
        PopulateState(CurrentState)
        If rbUpdate.Checked = True Then
            UpdateMissing()
        Else
            FixExisting()
        End If
    End Sub
    ''' <summary>
    ''' Lists rows with an empty county that pass the TenTen, DXCC and 10M band filters, using the
    ''' same column order as FixExisting.
    ''' </summary>
    Private Sub UpdateMissing()
        ' update missing county entries for a given state

        Dim sql = "select Date_Time,TenTen,Callsign,name,State,County,pkey " +
              "from log where TenTen!=0 and DXCC=291 and Band='10M' and State ='" + SqlText(CurrentState) + "' " +
              "and County = '' " +
              "order by " + SortValue
        Dim dt = dm.GetDataTable(sql, "county")
        dgv.DataSource = dt
        dgv.Columns("Date_Time").DefaultCellStyle.Format = DateFormat(AppSettings.FormatIndex) + TimeFormat
        dgv.AutoResizeColumns()
        lblRows.Text = "Rows Affected: " + (dgv.RowCount - 1).ToString
    End Sub

    Private Sub PopulateState(stateName As String)
        lbCounty.Items.Clear()
        ' "(NONE)" always comes first; UpdateRecords turns it into two spaces, so the row drops
        ' out of both queries.
        lbCounty.Items.Add("(NONE)")
        Dim sql = "select name from county where state='" + SqlText(stateName) + "' order by name"
        Dim dt = dm.GetDataTable(sql, "county")
        For Each dRow As DataRow In dt.Rows
            lbCounty.Items.Add(dRow("name").ToString)
        Next
    End Sub

    ''' <summary>
    ''' A null value becomes empty; for example, O'Brien becomes O''Brien.
    ''' </summary>
    Private Function SqlText(value As String) As String
        ' doubles single quotes so that a value can stand inside a SQL string literal
        Return If(value, "").Replace("'", "''")
    End Function

    Private Sub btnLookup_Click(sender As Object, e As EventArgs) Handles btnLookup.Click
        ' Cell 2 holds the callsign; the lookup window is shown first if it is hidden.
        Dim pcall = CStr(dgv.Rows(currentRow).Cells(2).Value)
        If MyExtLookup.Visible = False Then
            MyExtLookup.Visible = True
        End If
        MyExtLookup.Getcall(pcall)
    End Sub

    Private Sub btnMemebr_Click(sender As Object, e As EventArgs) Handles btnMemebr.Click
        ' Cell 1 holds the TenTen number, which is looked up by membership instead of by callsign.
        Dim pcall = CStr(dgv.Rows(currentRow).Cells(1).Value)
        If MyExtLookup.Visible = False Then
            MyExtLookup.Visible = True
        End If
        MyExtLookup.FetchBy1010(pcall)
    End Sub

    Private Sub lbCounty_DoubleClick(sender As Object, e As EventArgs) Handles lbCounty.DoubleClick
        Dim county = CStr(lbCounty.SelectedItem)
        ' The choice goes into the grid cell first, because UpdateRecords reads the county back
        ' from that cell.
        dgv.Rows(currentRow).Cells(5).Value = county
        UpdateRecords()
        ' restore values for rigs with fixed county
        If rbUpdate.Checked = True Then
            ' Rerunning the query removes the row that now has a county.
            UpdateMissing()
        Else
            FixExisting()
        End If
    End Sub
    Private Sub UpdateRecords()
        ' Update records for  a given state, county and state

        Dim pkey = CStr(dgv.Rows(currentRow).Cells(6).Value)
        Dim State = CStr(dgv.Rows(currentRow).Cells(4).Value)
        Dim County = CStr(dgv.Rows(currentRow).Cells(5).Value)
        If County.Contains("NONE") Then
            County = "  "
        End If
        Dim tenten = CStr(dgv.Rows(currentRow).Cells(1).Value)
        Dim callsign = CStr(dgv.Rows(currentRow).Cells(2).Value)
        Dim tentenNumber As Long
        Dim pkeyNumber As Long
        ' TenTen and pkey go into the SQL without quotes, so both must parse as whole numbers. For
        ' example, "1234" passes, but "12a" ends the update without writing anything.
        If Not Long.TryParse(tenten, Globalization.NumberStyles.Integer, Globalization.CultureInfo.InvariantCulture, tentenNumber) OrElse
           Not Long.TryParse(pkey, Globalization.NumberStyles.Integer, Globalization.CultureInfo.InvariantCulture, pkeyNumber) Then
            Exit Sub
        End If
        tenten = tentenNumber.ToString(Globalization.CultureInfo.InvariantCulture)
        pkey = pkeyNumber.ToString(Globalization.CultureInfo.InvariantCulture)
        ' One statement writes the TenTen number, callsign, state and county to the row found by
        ' pkey.
        Dim sql = "update log set tenten=" + tenten + ", callsign='" + SqlText(callsign) + "', state='" + SqlText(State) + "', county='" + SqlText(County) + "' where pkey=" + pkey
        dm.ExecuteNonQuery(sql)

        ' In update mode the row's COBAR is set to '-' when a log row with the same state and
        ' county already has COBAR Y or N; otherwise it is set to 'N'.
        If rbUpdate.Checked Then
            sql = "select callsign from log where state='" + SqlText(State) + "' and county='" + SqlText(County) + "' and COBAR in('Y','N')"
            callsign = dm.ExecuteScalar(sql)
            If callsign = "" Then
                sql = "update log set COBAR='N' where pkey=" + pkey
            Else
                sql = "update log set COBAR='-' where pkey=" + pkey
            End If
            dm.ExecuteNonQuery(sql)
        End If

        ' update state table if necessary
        If State <> CurrentState Then
            ' update state data as well
            PopulateState(CurrentState)
        End If

        ' force score recalculation
        Scoreboard.Refreshme()

    End Sub
    Private Sub dgv_CellEnter(sender As Object, e As DataGridViewCellEventArgs) Handles dgv.CellEnter
        ' records current row and column after a click on the grid
        currentRow = e.RowIndex
        currentCol = e.ColumnIndex
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Close()
    End Sub

    Private Sub dgv_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles dgv.CellEndEdit
        ' records current row and column when you exit a cell
        ' you can only edit the state column. This triggers a new state selection
        ' localize tests to state field changes

        currentRow = e.RowIndex
        ' Column 4 is state. Editing it loads that state's counties, so the next pick matches the
        ' new state.
        currentCol = e.ColumnIndex

        ' test state match
        If currentCol = 4 Then
            ' our new state selection
            Dim State = dgv.Rows(currentRow).Cells(currentCol).Value.ToString
            ' just populate County list
            PopulateState(State)
        End If

    End Sub

    Private Sub btnHelp_Click(sender As Object, e As EventArgs) Handles btnHelp.Click
        ' Opens the help page through the shell.
        ShellExecute(Handle.ToInt64(), "open", "https://www.logbook-help.example/Support/UpdateCountyUtility.html", Nothing, "C:\", vbNormalFocus)
    End Sub

    Private Sub dgv_ColumnHeaderMouseClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles dgv.ColumnHeaderMouseClick
        ' The header text is used as the raw sort column for the next query.
        SortValue = dgv.Columns(e.ColumnIndex).HeaderText
    End Sub

    Private Sub btnShowCOBAR_Click(sender As Object, e As EventArgs) Handles btnShowCOBAR.Click
        Dim box As New ShowCoBar
        ' Opens without blocking, with this form as its owner.
        box.Show(Me)
    End Sub

    Private Sub CountyFix_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Refreshes the main form before the window geometry is saved.
        MainForm.RefreshData()
        ini.WriteInteger("CountyFix", "top", Me.Top)
        ini.WriteInteger("CountyFix", "left", Me.Left)
        ini.WriteInteger("CountyFix", "height", Me.Height)
        ini.WriteInteger("CountyFix", "width", Me.Width)
    End Sub
End Class
