' Lists award-county progress from the contact log and fills an Excel award application from it.
' On load the state list is filled and ProcessCounties loads the grid, and every radio click or
' state change reloads it. Submit writes the first grid rows into a copy of the template workbook,
' then may call CommitData. CommitData marks those same log rows as submitted, copies them into
' co_bar in one transaction, then exports co_bar to CSV and reloads the grid so the committed rows
' leave the not-submitted view.
Imports ClosedXML.Excel
Public Class awd_counties
    Private Sub awd_counties_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Icon = appIcon
        BackColor = FormColor
        ForeColor = LabelColor
        dgv.ColumnHeadersDefaultCellStyle.Font = New Font(dgv.ColumnHeadersDefaultCellStyle.Font, FontStyle.Bold)
        ' State ids fill the combo box in id order; the grid is loaded only after this, so a
        ' state-filtered query can read a selection.
        Dim sql = "select id from state order by id"
        cboState.Items.Clear()
        Dim dt As DataTable = dm.GetDataTable(sql, "states")
        For Each row As DataRow In dt.Rows
            cboState.Items.Add(row("id").ToString)
        Next
        ProcessCounties()
    End Sub

    ''' <summary>
    ''' Builds one SQL query from the checked radio buttons and binds its result to the grid. The
    ''' first branch that matches wins, in this order: submitted, not submitted, all, then one
    ''' state.
    ''' </summary>
    Private Sub ProcessCounties()
        Dim sql = ""
        Dim selState = cboState.SelectedItem
        If rbSubmitted.Checked Then
            ' Log rows whose COBAR flag is Y or YY; CommitData sets YY.
            sql = "select state,county, tenten,callsign,name,date_time from log where (COBAR='Y' or COBAR='YY')"
        ElseIf rbNotSubmitted.Checked Then
            ' Only this query returns pkey, which CommitData needs to flag each log row. Rows
            ' whose county is two spaces are left out.
            sql = "select state,county, tenten,callsign,name,date_time,pkey from log where COBAR='N' and county !='  '"
        ElseIf rbAll.Checked Then
            ' Counties from the county table with no matching state and county pair anywhere in
            ' the log.
            sql = "select t1.state, t1.name from county t1 where not exists(select t2.State,t2.county from log t2 where t1.state=t2.state and t1.name=t2.county)"
        Else
            ' Single quotes in the state are doubled so the value stays inside its SQL string
            ' literal, e.g. O'X becomes 'O''X'.
            sql = "select t1.state, t1.name from county t1 where t1.state='" & Replace(CStr(selState), "'", "''") & "' and not exists(select t2.State,t2.county from log t2 where t1.state=t2.state and t1.name=t2.county)"
        End If

        ' Appended after the WHERE clause of whichever query was chosen above, before ORDER BY.
        If rbState.Checked Then
            sql += " and state='" & Replace(CStr(cboState.SelectedItem), "'", "''") & "'"
        End If

        ' The county-table queries have a name column but no county column, so they sort by name.
        If rbNeeded.Checked Then
            sql += " order by state,name"

        Else
            sql += " order by state,county"
        End If

        Dim dt = dm.GetDataTable(sql, "state_county")
        dgv.DataSource = dt
        dgv.AutoResizeColumns()
        lblRecords.Text = "Total Records: " & dt.Rows.Count.ToString

        ' Only the two log queries have a Date_Time column; the format is skipped when rbNeeded is
        ' checked.
        If Not rbNeeded.Checked Then
            dgv.Columns.Item("Date_Time").DefaultCellStyle.Format = "yyyy-MM-dd"
        End If
    End Sub

    Private Sub rbAll_Click(sender As Object, e As EventArgs) Handles rbAll.Click
        ' The parameters group and the Submit button are enabled only while rbNotSubmitted and
        ' rbAll are both checked, so they must sit in separate radio groups.
        gbParameters.Enabled = rbNotSubmitted.Checked And rbAll.Checked
        btnSubmit.Enabled = rbNotSubmitted.Checked And rbAll.Checked
        ProcessCounties()
    End Sub

    Private Sub rbState_Click(sender As Object, e As EventArgs) Handles rbState.Click
        gbParameters.Enabled = rbNotSubmitted.Checked And rbAll.Checked
        btnSubmit.Enabled = rbNotSubmitted.Checked And rbAll.Checked
        ProcessCounties()
    End Sub

    Private Sub rbSubmitted_Click(sender As Object, e As EventArgs) Handles rbSubmitted.Click, rbNotSubmitted.Click, rbNeeded.Click
        gbParameters.Enabled = rbNotSubmitted.Checked And rbAll.Checked
        btnSubmit.Enabled = rbNotSubmitted.Checked And rbAll.Checked
        ProcessCounties()
    End Sub

    Private Sub cboState_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboState.SelectedIndexChanged
        ProcessCounties()
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Close()
    End Sub

    Private Sub btnHelp_Click(sender As Object, e As EventArgs) Handles btnHelp.Click
    End Sub

    Private Sub btnSubmit_Click(sender As Object, e As EventArgs) Handles btnSubmit.Click
        DoSubmit()
    End Sub

    ''' <summary>
    ''' Fills the first worksheet of countyApp.xlsx and saves it as a new file. Rows 2 to 6 take the
    ''' personal details and the award line, and the grid rows go below them.
    ''' </summary>
    Private Sub DoSubmit()
        Dim ndx As String
        Dim curFile As String
        Dim award_name As String
        If rbInitial.Checked Then
            award_name = "Initial Award"
        Else
            award_name = "Award Upgrade"
        End If

        Dim now1 = Now().ToString("yyyy-MM-dd")

        Dim award_level As String
        Dim sCount As Integer

        If rbInitial.Checked Then
            award_name = "Initial Award"
        Else
            award_name = "Award Upgrade"
        End If
        award_level = edAward.Text

        Dim wb = New XLWorkbook(AwardsSource & "\countyApp.xlsx")
        Dim ws = wb.Worksheets.First

        ws.Cell("B2").Value = MyPersonal.FirstName & " " & MyPersonal.LastName
        ws.Cell("F2").Value = MyPersonal.callsign
        ws.Cell("B3").Value = MyPersonal.Address1
        ws.Cell("F3").Value = MyPersonal.tenten
        ws.Cell("B4").Value = MyPersonal.City
        ws.Cell("E4").Value = MyPersonal.State
        ws.Cell("B5").Value = MyPersonal.Zipcode
        ws.Cell("E5").Value = MyPersonal.EmailAddress
        ws.Cell("C6").Value = award_name & " " & award_level

        ' The row count is the lower of the edSubmit number and the grid row count; if edSubmit is
        ' not a number, CInt throws.
        Dim loopNum = CInt(edSubmit.Text)
        If loopNum < dgv.Rows.Count Then
            sCount = loopNum
        Else
            sCount = dgv.Rows.Count
        End If
        For cntr = 1 To sCount
            ndx = cntr.ToString
            Dim s_tenten As String = dgv.Rows(cntr - 1).Cells("tenten").Value

            Dim s_callsign As String = dgv.Rows(cntr - 1).Cells("callsign").Value
            Dim s_name As String = dgv.Rows(cntr - 1).Cells("name").Value
            ' FormattedValue picks up the yyyy-MM-dd format set in ProcessCounties.
            Dim s_when As String = dgv.Rows(cntr - 1).Cells("date_time").FormattedValue
            Dim s_state As String = dgv.Rows(cntr - 1).Cells("state").Value
            Dim s_county As String = dgv.Rows(cntr - 1).Cells("county").Value
            ' ndx is a string, so VB converts it to a number for the addition: row 1 gives "9", so
            ' data starts on worksheet row 9.
            Dim s2Str = (ndx + 8).ToString
            ws.Cell("A" & s2Str).Value = ndx.ToString
            ws.Cell("B" & s2Str).Value = s_tenten
            ws.Cell("C" & s2Str).Value = s_callsign
            ws.Cell("D" & s2Str).Value = s_name
            ws.Cell("E" & s2Str).Value = s_state & "-" & s_county
            ws.Cell("F" & s2Str).Value = s_when
        Next

        ' The file name is the callsign, "_US County" and today's date, so a second save on the
        ' same day overwrites the first.
        curFile = AwardsFolder & "\" & MyPersonal.callsign & "_US County" & now1 & ".xlsx"
        wb.SaveAs(curFile)
        wb.Dispose()

        Dim msg = "File saved to: " & curFile & vbNewLine & "To commit this action to the database, click Yes, otherwise click no to end."
        ' The database changes only if the user answers Yes here. The workbook is already saved
        ' either way.
        If MessageBox.Show(Me, msg, "Save File", MessageBoxButtons.YesNo, MessageBoxIcon.Information) = DialogResult.Yes Then
            CommitData()
        End If
        If MessageBox.Show(Me, "View the File?", "Open Document", MessageBoxButtons.YesNo, MessageBoxIcon.Information) = DialogResult.Yes Then
            Call ShellExecute(Me.Handle, "open", curFile, vbNullString, "C:\", vbNormalFocus)
        End If
    End Sub
    ''' <summary>
    ''' In one transaction, marks the first rows of the grid as YY in log and inserts a copy of each
    ''' into co_bar. It needs the pkey column, so the grid must hold the not-submitted query. On any
    ''' error it rolls back and rethrows.
    ''' </summary>
    Sub CommitData()
        Dim sql = "insert into [co_bar] (tenten,callsign,name,state,county,ctxdate,submitted,submitdate,reckey) values (:tenten,:callsign,:name,:state,:county,:ctxdate,:submitted,:submitdate,:reckey)"
        Dim myCSV As String
        dm.ExecuteNonQuery("Begin Transaction")
        Try
            Dim sql1 As String
            Dim s_tenten As Integer
            Dim s_callsign As String
            Dim s_name As String
            Dim s_state As String
            Dim s_county As String
            Dim s_when As Date
            Dim now1 As Date
            Dim applied As Integer
            Dim loopNum = CInt(edSubmit.Text)
            Dim s_reckey As String
            Dim dataRows = dgv.Rows.Count
            ' The grid's blank new-entry row is not counted as data.
            If dataRows > 0 AndAlso dgv.Rows(dataRows - 1).IsNewRow Then dataRows -= 1
            If loopNum > dataRows Then loopNum = dataRows

            ' Every flag update runs before any insert, all inside the same transaction.
            For i = 0 To loopNum - 1
                s_reckey = dgv.Rows(i).Cells("pkey").Value.ToString
                sql1 = "update log set COBAR='YY' where pkey=" & s_reckey
                dm.ExecuteNonQuery(sql1)
            Next
            For cntr = 0 To loopNum - 1
                s_tenten = dgv.Rows(cntr).Cells("tenten").Value
                s_callsign = dgv.Rows(cntr).Cells("callsign").Value.ToString
                s_name = dgv.Rows(cntr).Cells("name").Value.ToString
                s_state = dgv.Rows(cntr).Cells("state").Value.ToString
                s_county = dgv.Rows(cntr).Cells("county").Value.ToString
                s_when = dgv.Rows(cntr).Cells("date_time").Value
                s_reckey = dgv.Rows(cntr).Cells("pkey").Value.ToString
                now1 = Now()
                applied = 1
                ' Each token is replaced by literal text. Numbers go in bare, and text and dates
                ' go in quoted, with embedded single quotes doubled. For example, tenten 123 gives
                ' 123, and a ctxdate gives '2020-01-05'.
                sql1 = sql.Replace(":tenten", CStr(s_tenten))
                sql1 = sql1.Replace(":callsign", "'" & s_callsign.Replace("'", "''") & "'")
                sql1 = sql1.Replace(":name", "'" & s_name.Replace("'", "''") & "'")
                sql1 = sql1.Replace(":state", "'" & s_state.Replace("'", "''") & "'")
                sql1 = sql1.Replace(":county", "'" & s_county.Replace("'", "''") & "'")
                sql1 = sql1.Replace(":ctxdate", "'" & s_when.ToString("yyyy-MM-dd") & "'")
                sql1 = sql1.Replace(":reckey", s_reckey.ToString)
                ' :submitted is replaced before :submitdate; neither token contains the other, so
                ' the order does not corrupt either.
                sql1 = sql1.Replace(":submitted", applied.ToString).Replace(":submitdate", "'" & now1.ToString("yyyy-MM-dd") & "'")
                dm.ExecuteNonQuery(sql1)
            Next
            myCSV = PublicFolder & "co_bar.csv"
            dm.ExecuteNonQuery("Commit")
        Catch
            dm.ExecuteNonQuery("Rollback")
            Throw
        End Try
        ' The export runs only after a commit, because the rethrow skips it; it writes the whole
        ' co_bar table.
        Call TableToCSV(dm.GetDataTable("Select * from co_bar", "exporttable"), myCSV, True, ",")
        Scoreboard.Refreshme()
        ' Reloads the grid, so the rows just flagged YY drop out of the not-submitted view.
        ProcessCounties()
    End Sub

    Private Sub btnRevert_Click(sender As Object, e As EventArgs) Handles btnRevert.Click
        Dim who As New Revert
        ' Revert opens modally, so this form waits until it closes.
        Call who.ShowDialog(Me)

    End Sub

    Private Sub btnCOBAR_Click(sender As Object, e As EventArgs) Handles btnCOBAR.Click
        Dim who As New ShowCoBar
        ' ShowCoBar opens modelessly, with this form as owner.
        Call who.Show(Me)
    End Sub
End Class
