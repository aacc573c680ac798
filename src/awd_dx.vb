''' <summary>
''' Shows progress toward the DX bar award in four views, chosen by radio buttons: logged contacts
''' already submitted, contacts worked but not submitted, countries still needed, and the exported
''' dx_bar.csv file. The database views load through dm.GetDataTable into dgv, and the CSV view
''' loads into txtView. A submission copies the worked rows, up to the count in edSubmit, into a
''' filled-in copy of the DXBarApp.xlsx template. If the user confirms, it then marks those log rows
''' DXBAR='Y', inserts them into dx_bar, re-exports the CSV and reloads the worked view. Every
''' submit step reads rows in grid order, so each one relies on the worked view being the one
''' loaded.
''' </summary>
Public Class awd_dx
    Dim title As String = ""
    ''' <summary>
    ''' A country counts as needed unless some log row for it has DXBAR 'Y' or 'N'.
    ''' </summary>
    Private ReadOnly sqlneeded As String = "select prefix, name, zone, cont,dxcc from country where deleted='N' and name not in" + _
        "(select distinct country from log where DXBAR='Y' or DXBAR='N' order by name)"
    ''' <summary>
    ''' Rows marked 'YY' count as submitted here, as well as rows marked 'Y'.
    ''' </summary>
    Private ReadOnly sqlsubmitted As String = "select country,tenten,callsign,name,date_time,pkey from log where DXBAR='Y' or DXBAR='YY' order by country"
    ''' <summary>
    ''' Only this query returns a state column, and DoSubmit and UpdateBarTables both read that
    ''' column.
    ''' </summary>
    Private ReadOnly sqlworked As String = "select distinct country,tenten,callsign,name,date_time,pkey,state from log where DXBAR='N' order by country"
    Private Sub awd_dx_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.BackColor = FormColor
        Me.ForeColor = LabelColor
        dgv.ColumnHeadersDefaultCellStyle.Font = New Font(dgv.ColumnHeadersDefaultCellStyle.Font, FontStyle.Bold)
        ' Mono rebuilds a bound grid's columns when its handle is made: made first, the widths and formats set later hold.
        Dim gridHandles() As IntPtr = {dgv.Handle, txtView.Handle}
    End Sub

    Private Sub rbSubmitted_Click(sender As Object, e As EventArgs) Handles rbSubmitted.Click, rbNeeded.Click, rbNotSubmitted.Click, rbBarFile.Click
        ' The four radio buttons share this handler, and each button's Tag picks its view: 0
        ' submitted, 1 worked, 2 needed, 3 bar file.
        Dim x As RadioButton = sender
        Select Case x.Tag

            Case 0
                DoSubmitted()
            Case 1
                DoWorked()
            Case 2
                doNeeded()
            Case 3
                DoBarFile()
        End Select
        ' Submitting is allowed only from the worked view, because the submit path reads its state
        ' column and marks its rows as submitted.
        btnSubmit.Enabled = x.Tag = 1
        gbSubmission.Enabled = x.Tag = 1
        ' Both grids sit in layoutGrids, so the hidden grid gets width 0 and the shown grid takes
        ' the full width less 3 pixels.
        If x.Tag = 3 Then
            dgv.Width = 0
            txtView.Width = layoutGrids.Width - 3
            txtView.Visible = True
            dgv.Visible = False

        Else
            txtView.Width = 0
            dgv.Width = layoutGrids.Width - 3
            dgv.Visible = True
            txtView.Visible = False

        End If
    End Sub

    Private Sub DoBarFile()
        Dim dt As New DataTable
        Dim i As Integer = 1
        Dim file As String = PublicFolder + "dx_bar.csv"
        If IO.File.Exists(file) Then
            ' Take(1) makes this loop run once, on the header line, whose trimmed, unquoted fields
            ' become the column names.
            For Each line As String In IO.File.ReadAllLines(file).Take(1)

                Dim words() As String = line.Split(New Char() {","c})
                For Each word As String In words

                    Dim s As String = word.Trim().Replace("""", "")
                    dt.Columns.Add(s)
                Next word
                For Each row As String In IO.File.ReadAllLines(file).Skip(1)
                    ' Quotes are stripped and each line is split on every comma, so a line must
                    ' not yield more fields than the header has columns, or Rows.Add rejects it.
                    Dim wordsx() As String = row.Replace("""", "").Split(",")
                    ' The first field is replaced by a running number, so the third data line
                    ' shows "3".
                    wordsx(0) = i.ToString
                    dt.Rows.Add(wordsx)
                    i = i + 1
                Next
            Next line

            txtView.DataSource = dt
            ' The fixed widths index seven columns, so the CSV header must have at least seven
            ' fields.
            txtView.Columns(0).Width = 70
            txtView.Columns(1).Width = 120
            txtView.Columns(2).Width = 175
            txtView.Columns(3).Width = 110
            txtView.Columns(4).Width = 70
            txtView.Columns(5).Width = 80
            txtView.Columns(6).Width = 130
            lblRecords.Text = txtView.Rows.Count.ToString
        Else
            ' When the file is missing, the view keeps whatever it showed before.
            Dim s As String = "The dx bar file " + file + " does not exists"
            MessageBox.Show(Me, s, "File Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If

    End Sub

    Private Sub doNeeded()
        dgv.DataSource = Nothing
        Dim dt As DataTable = dm.GetDataTable(sqlneeded, "nedded")
        dgv.DataSource = dt
        lblRecords.Text = dt.Rows.Count.ToString
        ' The column order follows the select list: prefix, name, zone, cont, dxcc.
        dgv.Columns(0).Width = 59
        dgv.Columns(1).Width = 247
        dgv.Columns(2).Width = 50
        dgv.Columns(3).Width = 40
        dgv.Columns(4).Width = 60
    End Sub

    Private Sub DoWorked()
        dgv.DataSource = Nothing
        Dim dt As DataTable = dm.GetDataTable(sqlworked, "worked")
        dgv.DataSource = dt
        lblRecords.Text = dt.Rows.Count.ToString
        dgv.Columns(0).Width = 160
        dgv.Columns(1).Width = 60
        dgv.Columns(2).Width = 70
        dgv.Columns(3).Width = 100
        dgv.Columns(4).Width = 160
        dgv.Columns(5).Width = 60
        ' This format also shapes the date that DoSubmit copies into the workbook, because
        ' DoSubmit reads FormattedValue.
        dgv.Columns("Date_Time").DefaultCellStyle.Format = "yyyy-MM-dd"
    End Sub

    Private Sub DoSubmitted()
        dgv.DataSource = Nothing
        Dim dt As DataTable = dm.GetDataTable(sqlsubmitted, "submitted")
        dgv.DataSource = dt
        lblRecords.Text = dt.Rows.Count.ToString
        dgv.Columns(0).Width = 160
        dgv.Columns(1).Width = 60
        dgv.Columns(2).Width = 70
        dgv.Columns(3).Width = 100
        dgv.Columns(4).Width = 160
        dgv.Columns(5).Width = 60
        dgv.Columns("Date_Time").DefaultCellStyle.Format = "yyyy-MM-dd"

    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub DoSubmit()
        Dim state As String
        Dim r As Integer
        ' The date is part of the output file name, so two submissions on one day target the same
        ' file.
        Dim adate As String = Now.ToString("yyyy-MM-dd")
        Dim atext As String
        If rbInitial.Checked = True Then
            atext = "Initial Award"
        Else
            atext = "Award Upgrade"
        End If
        Dim alevel As String = edAward.Text

        ' The template is opened from AwardsSource, and only the copy saved under AwardsFolder is
        ' written.
        Dim wbook As New ClosedXML.Excel.XLWorkbook(AwardsSource + "\" + "DXBarApp.xlsx")
        Dim sheet1 As ClosedXML.Excel.IXLWorksheet = wbook.Worksheets.First()
        sheet1.Cell("B2").Value = MyPersonal.FirstName + " " + MyPersonal.LastName
        sheet1.Cell("F2").Value = MyPersonal.callsign
        sheet1.Cell("B3").Value = MyPersonal.Address1
        sheet1.Cell("F3").Value = MyPersonal.tenten
        sheet1.Cell("B4").Value = MyPersonal.City
        sheet1.Cell("E4").Value = MyPersonal.State
        sheet1.Cell("B5").Value = MyPersonal.Zipcode
        sheet1.Cell("E5").Value = MyPersonal.EmailAddress
        sheet1.Cell("C6").Value = atext + " " + alevel
        ' CInt throws when edSubmit does not hold a number.
        Dim maxg As Integer = CInt(edSubmit.Text)
        Dim maxcnt As Integer
        Dim rowcnt As Integer = dgv.Rows.Count
        ' The new-row placeholder is excluded, and the smaller count wins: with 25 in edSubmit and
        ' 40 rows, 25 are written; with 10 rows, 10 are written.
        If dgv.NewRowIndex >= 0 Then rowcnt -= 1
        If maxg < rowcnt Then
            maxcnt = maxg
        Else
            maxcnt = rowcnt
        End If
        For r = 1 To maxcnt
            Dim srw As String = r.ToString
            Dim tencount As String = dgv.Rows(r - 1).Cells("tenten").Value.ToString
            Dim mycall As String = dgv.Rows(r - 1).Cells("callsign").Value.ToString
            Dim myname As String = dgv.Rows(r - 1).Cells("name").Value.ToString
            Dim qsodate As String = CStr(dgv.Rows(r - 1).Cells("date_time").FormattedValue)
            state = dgv.Rows(r - 1).Cells("state").Value.ToString
            ' An empty state falls back to the row's country.
            If state = "" Then
                state = dgv.Rows(r - 1).Cells("country").Value.ToString
            End If

            ' Adding a string to a number gives numeric addition here, so "1" + 8 puts the first
            ' contact on sheet row 9.
            Dim idxstr As String = (srw + 8).ToString
            sheet1.Cell("A" + idxstr).Value = srw.ToString
            sheet1.Cell("B" + idxstr).Value = tencount
            sheet1.Cell("C" + idxstr).Value = mycall
            sheet1.Cell("D" + idxstr).Value = myname
            sheet1.Cell("E" + idxstr).Value = state
            sheet1.Cell("F" + idxstr).Value = qsodate


        Next

        Dim mysheet As String = AwardsFolder + "\" + MyPersonal.callsign + "_DXAwward_" + adate + ".xlsx"

        wbook.SaveAs(mysheet)
        Dim pret As String = "File saved to: " + mysheet + vbCrLf + "To commit this action to the database, click Yes, otherwise click no to end."
        ' The workbook is already saved, and the database is changed only if the user answers Yes.
        If MessageBox.Show(Me, pret, "Save File", MessageBoxButtons.YesNo, MessageBoxIcon.Information) = Windows.Forms.DialogResult.Yes Then
            CommitData()
        End If

        If MessageBox.Show(Me, "View the File?", "Open Document", MessageBoxButtons.YesNo, MessageBoxIcon.Information) = Windows.Forms.DialogResult.Yes Then

            ShellExecute(Me.Handle, "open", mysheet, Nothing, "C:\", vbNormalFocus)
        End If
    End Sub

    ''' <summary>
    ''' Walks the grid in the same order and with the same limit as DoSubmit, so it marks the rows
    ''' that went into the workbook.
    ''' </summary>
    Private Sub CommitData()
        Dim sSql As String
        Dim mykey As String
        Dim myCurrent As Integer
        Dim maxg As Integer = CInt(edSubmit.Text)
        myCurrent = 1
        ' The updates run inside one transaction, and pkey is placed into the SQL as a bare
        ' number.
        dm.ExecuteNonQuery("Begin Transaction")
        For Each row As DataGridViewRow In dgv.Rows
            If myCurrent > maxg OrElse row.IsNewRow Then
                Exit For
            End If

            mykey = row.Cells("pkey").Value.ToString
            sSql = "Update log set DXBAR='Y' where pkey=" + mykey
            dm.ExecuteNonQuery(sSql)
            myCurrent += 1
        Next
        dm.ExecuteNonQuery("Commit")
        ' The order matters: UpdateBarTables still reads the batch from dgv, and reloading first
        ' would drop those rows, now 'Y', and insert the next batch instead.
        UpdateBarTables()
        DoWorked()
    End Sub

    Private Sub UpdateBarTables()
        Dim myCurrent As Integer = 1
        Dim maxg As Integer = CInt(edSubmit.Text)
        Dim sSQL As String
        Dim csvfile As String = PublicFolder + "dx_bar.csv"
        dm.ExecuteNonQuery("Begin Transaction")
        For Each row As DataGridViewRow In dgv.Rows
            ' The placeholders are filled by plain text Replace, and string values have their
            ' single quotes doubled.
            sSQL = "insert into [dx_bar] (tenten,callsign,country,ctxdate,submitted,submitdate,reckey) " +
             "values (:tenten,:callsign,:country,:ctxdate,:submitted,:submitdate,:reckey)"

            If myCurrent > maxg OrElse row.IsNewRow Then
                Exit For
            End If
            Dim pkey As String
            Dim states As String
            Dim countrys As String
            Dim qsodate As Date
            ' CInt throws if tenten is empty or not numeric.
            Dim tenten As Integer = CInt(row.Cells("tenten").Value)
            sSQL = sSQL.Replace(":tenten", tenten.ToString)
            Dim callsign As String = row.Cells("callsign").Value.ToString
            sSQL = sSQL.Replace(":callsign", "'" + callsign.Replace("'", "''") + "'")
            states = row.Cells("state").Value.ToString
            countrys = row.Cells("country").Value.ToString
            ' The stored value is the state when there is one, otherwise the country, the same
            ' fallback the workbook uses.
            If states = "" Then
                sSQL = sSQL.Replace(":country", "'" + countrys.Replace("'", "''") + "'")
            Else
                sSQL = sSQL.Replace(":country", "'" + states.Replace("'", "''") + "'")
            End If
            ' This uses the raw Value, which must convert to a Date, not the grid's formatted
            ' text.
            qsodate = row.Cells("date_time").Value
            sSQL = sSQL.Replace(":ctxdate", "'" + qsodate.ToString("yyyy-MM-dd") + "'")

            pkey = row.Cells("pkey").Value
            sSQL = sSQL.Replace(":reckey", pkey.ToString)
            Dim dt As Date = Now
            ' Every inserted row is marked submitted = 1 with today's date.
            Dim subm As Integer = 1
            sSQL = sSQL.Replace(":submitted", subm.ToString)
            sSQL = sSQL.Replace(":submitdate", "'" + dt.ToString("yyyy-MM-dd") + "'")
            myCurrent = myCurrent + 1
            dm.ExecuteNonQuery(sSQL)
        Next

        dm.ExecuteNonQuery("Commit")
        ' The whole dx_bar table is rewritten to the CSV that DoBarFile reads, and then the
        ' scoreboard is refreshed.
        TableToCSV(dm.GetDataTable("select * from dx_bar", "exporttable"), csvfile, True, ",")
        Scoreboard.Refreshme()
    End Sub

    Private Sub btnPrint_Click(sender As Object, e As EventArgs) Handles btnPrint.Click
        Dim awards As String = ""
        Dim docName As String = ""
        If rbSubmitted.Checked Then
            awards = "DX Submitted"

        ElseIf rbNotSubmitted.Checked Then
            awards = "DX Not Submitted"

        ElseIf rbNeeded.Checked Then
            awards = "DX Needed"
        ElseIf rbBarFile.Checked Then
            awards = "DX Bar File"
        End If
        ' The PDF is named after the chosen view, and with no view chosen the name is just the
        ' folder plus ".pdf".
        docName = AwardsFolder + awards + ".pdf"
        ' The bar file view lives in txtView, so that grid is the one printed.
        If Not rbBarFile.Checked Then
            GridToPDF(dgv, docName, awards)
        Else
            GridToPDF(txtView, docName, awards)
        End If

        ShellExecute(Me.Handle, "open", docName, Nothing, "C:\", vbNormalFocus)
    End Sub

    Private Sub btnSubmit_Click(sender As Object, e As EventArgs) Handles btnSubmit.Click
        DoSubmit()
    End Sub

    Private Sub btnReverse_Click(sender As Object, e As EventArgs) Handles btnReverse.Click
        ' The dialog is modal, and the grid is not reloaded after it closes.
        Dim frm As New Revert
        frm.ShowDialog(Me)
    End Sub
End Class
