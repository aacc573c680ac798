' Lists log contacts for six bar award types in one grid, either already submitted (flag 'Y' or
' 'YY') or still pending (flag 'N'), and turns pending rows into an award application workbook.
' BarType picks the query, the width array and, through barind, the flag column. The radio
' handlers set it and reload the grid through ProcessSubmitted or ProcessPending. Submitting fills
' a ClosedXML template from the first edSubmit rows of the grid and saves it. On confirmation,
' CommitData flags those rows 'Y', UpdateBarTables copies them into the matching bar table and
' CSV, and the pending view reloads. Every step reads the grid's current rows, so the grid must
' still hold the pending list that was written to the workbook.
Imports System.IO
Imports ClosedXML.Excel
Imports System.Data.SQLite

Public Class awd_bar
#Region "Local"
    ''' <summary>
    ''' Column widths per bar type, one entry per grid column in the order its queries select them;
    ''' the types whose queries return seven columns carry an unused eighth entry. Because
    ''' col_widths is pointed at these arrays rather than copied, user resizing writes back into
    ''' them: ReadOnly fixes only the reference, not the contents.
    ''' </summary>
    Private ReadOnly sub_10x() As Integer = {60, 93, 92, 76, 135, 163, 60, 0}
    Private ReadOnly sub_pfx() As Integer = {52, 60, 100, 76, 99, 134, 144, 60}
    Private ReadOnly sub_vp() As Integer = {46, 60, 103, 80, 69, 118, 138, 80}
    Private ReadOnly sub_cw() As Integer = {60, 93, 86, 80, 125, 137, 60, 0}
    Private ReadOnly sub_mobile() As Integer = {60, 94, 84, 80, 113, 148, 60, 0}
    Private ReadOnly sub_dig() As Integer = {60, 83, 100, 101, 72, 149, 143, 60}

    ''' <summary>
    ''' Today's date as yyyy-MM-dd, taken at load and used in every saved workbook's file name.
    ''' </summary>
    Private SD As String = ""
    ''' <summary>
    ''' Title set by ProcessPending for the chosen bar type. CreateBarDocument writes it to cell A1,
    ''' and every saved file name uses it, so it stays empty until a pending view has been loaded.
    ''' </summary>
    Private awd_header As String = ""

    ''' <summary>
    ''' Refers to the width array of the current bar type; the ColumnWidthChanged handler writes
    ''' into it by column index.
    ''' </summary>
    Private col_widths(7) As Integer
    ''' <summary>
    ''' Values 0 to 5 select 10x, VP, CW, Mobile, PFX and Digital in every Select Case here, and
    ''' equal the Tag of the type radio buttons. 0 is the type shown on load.
    ''' </summary>
    Private BarType As Integer = 0

#End Region

    ''' <summary>
    ''' Stays False until the form is first activated, so the bar-table radio buttons open nothing
    ''' before then.
    ''' </summary>
    Private isactive As Boolean = False
    ''' <summary>
    ''' Log column that CommitData sets to 'Y'. It must match the flag column that the current
    ''' BarType's queries filter on.
    ''' </summary>
    Private barind As String = "BAR"


    ''' <summary>
    ''' The scoreboard and main form are refreshed first so they show any flags committed while this
    ''' form was open.
    ''' </summary>
    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Scoreboard.Refreshme()
        MainForm.RefreshData()
        Me.Close()
    End Sub
    Private Sub awd_bar_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = appIcon
        Me.BackColor = FormColor
        Me.ForeColor = LabelColor
        dgv.ColumnHeadersDefaultCellStyle.Font = New Font(dgv.ColumnHeadersDefaultCellStyle.Font, FontStyle.Bold)
        dgv.AllowUserToAddRows = False

        ' Window geometry comes from the AWDBAR ini section written on closing; the designer
        ' values act as defaults when a key is missing.
        Me.Top = ini.GetInteger("AWDBAR", "top", Me.Top)
        Me.Left = ini.GetInteger("AWDBAR", "left", Me.Left)
        Me.Height = ini.GetInteger("AWDBAR", "height", Me.Height)
        Me.Width = ini.GetInteger("AWDBAR", "width", Me.Width)

        Dim handle As IntPtr = dgv.Handle    ' Mono rebuilds a bound grid's columns when its handle is made: made first, the settings below hold.
        ' The form opens on the submitted list for the default 10x type.
        ProcessSubmitted()
        SD = DateTime.Now.ToString("yyyy-MM-dd")

    End Sub

#Region "Support"

    ''' <summary>
    ''' Binds the grid to the rows already submitted for the current bar type, whose flag is 'Y' or
    ''' 'YY', then applies that type's widths by column index and hides the record key. The width
    ''' loop needs the width array to have at least as many entries as the query returns columns;
    ''' each array has eight.
    ''' </summary>
    Private Sub ProcessSubmitted()
        Dim s As String = ""

        Select Case BarType
            Case 0 ' 10x
                s = $"select tenten,callsign,name,state,country,date_time,pkey from log where bar='Y' or bar='YY' order by tenten"
                col_widths = sub_10x
            Case 1 ' VP
                s = "select vp, tenten,callsign,name,state,country,date_time,pkey from log where vpbar='Y' or vpbar='YY' order by vp"
                col_widths = sub_vp
            Case 2 ' CW
                s = $"Select tenten,callsign,name,state,country,date_time,pkey from log where cw='Y' or cw='YY' order by tenten"
                col_widths = sub_cw
            Case 3 ' Mobile
                s = $"Select tenten,callsign,name,state,country,date_time,pkey from log where mbar='Y' Or mbar='YY' order by tenten"
                col_widths = sub_mobile
            Case 4 ' PFX
                s = "select pfx, tenten,callsign,name,state,country,date_time,pkey from log where pxbar='Y' or pxbar='YY' order by PFX"
                col_widths = sub_pfx
            Case 5 ' Digital
                s = "select tenten,callsign,mode,name,state,country,date_time,pkey from log where digbar='Y' or digbar='YY'order by tenten"
                col_widths = sub_dig
        End Select

        ' Rebinding replaces the grid's columns with those of the new table, so widths and formats
        ' must be applied after this line every time.
        Dim dt As DataTable = dm.GetDataTable(s, "submitted")
        dgv.DataSource = dt

        lblRecords.Text = dt.Rows.Count

        ' Widths go by position, so the order of columns in each select must match the order of
        ' values in its width array.
        For i = 0 To dgv.ColumnCount - 1
            dgv.Columns(i).Width = col_widths(i)
        Next

        dgv.Columns("Date_Time").DefaultCellStyle.Format = "yyyy-MM-dd"
        ' pkey is needed by CommitData and UpdateBarTables but is kept out of view.
        dgv.Columns("pkey").Visible = False
    End Sub
    ''' <summary>
    ''' Binds the grid to log rows not yet submitted for the current bar type (flag 'N'), sets the
    ''' application title and the default submission count, and applies the widths. The 10x and VP
    ''' lists also require their number to be above zero. The query's sort order decides which rows
    ''' count as the first edSubmit ones.
    ''' </summary>
    Private Sub ProcessPending()
        Dim s As String = ""

        Select Case BarType
            Case 0 ' 10x
                rbInitial.Text = "Initial (100)"
                ' The default count goes into edSubmit, which every later step reads as its cap:
                ' 100 for 10x, VP and Prefix, and 25 for CW, Mobile and Digital.
                edSubmit.Text = "100"
                awd_header = "10-10 Bar Awards Application"
                s = $"select tenten,callsign,name,state,country,date_time,pkey from log where tenten>0 and bar='N' order by tenten"
                col_widths = sub_10x
            Case 1 ' VP

                rbInitial.Text = "Initial (100)"
                edSubmit.Text = "100"
                awd_header = "10-10 VP Bar Awards Application"
                s = "select vp,tenten,callsign,name,state,country,date_time,pkey from log where vp>0 and vpbar='N' order by vp"
                col_widths = sub_vp
            Case 2 ' CW
                rbInitial.Text = "Initial (25)"
                edSubmit.Text = "25"
                awd_header = "10-10 CW Bar Awards Application"
                s = $"select tenten,callsign,name,state,country,date_time,pkey from log where cw='N' order by tenten"
                col_widths = sub_cw
            Case 3 ' Mobile
                rbInitial.Text = "Initial (25)"
                edSubmit.Text = "25"
                awd_header = "10-10 Mobile Bar Awards Application"
                s = $"select tenten,callsign,name,state,country,date_time,pkey from log where mbar='N' order by tenten"
                col_widths = sub_mobile
            Case 4 ' PFX
                rbInitial.Text = "Initial (100)"
                edSubmit.Text = "100"
                awd_header = "10-10 Prefix Bar Awards Application"
                s = "select pfx,tenten,callsign,name,state,country,date_time,pkey from log where pxbar='N' order by PFX"
                col_widths = sub_pfx
            Case 5 ' Digital
                rbInitial.Text = "Initial (25)"
                edSubmit.Text = "25"
                awd_header = "10-10 Digital Bar Awards Application"
                s = "select tenten,callsign,mode,name,state,country,date_time,pkey from log where digbar='N' order by tenten"
                col_widths = sub_dig
        End Select

        Dim dt As DataTable = dm.GetDataTable(s, "pending")
        dgv.DataSource = dt
        ' The document methods read Date_Time through FormattedValue, so this format decides the
        ' date text written to the workbook, e.g. 2021-03-04.
        dgv.Columns("Date_Time").DefaultCellStyle.Format = "yyyy-MM-dd"
        lblRecords.Text = dt.Rows.Count

        For i = 0 To dgv.ColumnCount - 1
            dgv.Columns(i).Width = col_widths(i)
        Next

    End Sub
    ''' <summary>
    ''' Saves geometry for the next load to read back.
    ''' </summary>
    Private Sub awd_bar_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ini.WriteInteger("AWDBAR", "top", Me.Top)
        ini.WriteInteger("AWDBAR", "left", Me.Left)
        ini.WriteInteger("AWDBAR", "height", Me.Height)
        ini.WriteInteger("AWDBAR", "width", Me.Width)
    End Sub
    ''' <summary>
    ''' A Tag of 0 shows the submitted list with submission disabled. Any other Tag shows the
    ''' pending list with the parameters box and Submit enabled.
    ''' </summary>
    Private Sub rbSubmitted_Click(sender As Object, e As EventArgs) Handles rbSubmitted.Click, btnAvailable.Click
        If CType(sender, RadioButton).Tag = 0 Then
            ProcessSubmitted()
            btnSubmit.Enabled = False
            gbParameters.Visible = False
        Else
            ProcessPending()
            btnSubmit.Enabled = True
            gbParameters.Visible = True
        End If
    End Sub
    ''' <summary>
    ''' Each type button carries its BarType in Tag. The view reloads in whichever list mode is
    ''' current, so the grid, the widths and barind always agree.
    ''' </summary>
    Private Sub rb10x_Click(sender As Object, e As EventArgs) Handles rb10x.Click, rbVP.Click, rbCW.Click, rbMobile.Click, rbPrefix.Click, rbDigital.Click
        Dim rb1 As RadioButton = CType(sender, RadioButton)

        BarType = CInt(rb1.Tag)

        ' barind names the log flag column that CommitData will set, matching the column each
        ' query for this Tag filters on.
        Select Case rb1.Tag
            Case 0
                barind = "BAR"
            Case 1
                barind = "VPBAR"
            Case 2
                barind = "CW"
            Case 3
                barind = "MBAR"
            Case 4
                barind = "PXBAR"
            Case 5
                barind = "DIGBAR"
        End Select

        If rbSubmitted.Checked Then
            ProcessSubmitted()
        Else
            ProcessPending()
        End If
    End Sub
    ''' <summary>
    ''' A resized width lasts for the life of the form: col_widths is the type's own array, so the
    ''' width comes back whenever that type is shown again. Indexes stay within the eight entries as
    ''' long as no query returns more columns.
    ''' </summary>
    Private Sub dgv_ColumnWidthChanged(sender As Object, e As DataGridViewColumnEventArgs) Handles dgv.ColumnWidthChanged
        col_widths(e.Column.Index) = e.Column.Width
    End Sub
    ''' <summary>
    ''' Opens the BarFiles viewer on the bar table matching the clicked button's Tag, named in the
    ''' same bracketed form that the inserts in UpdateBarTables use.
    ''' </summary>
    Private Sub rb10X_bar_Click(sender As Object, e As EventArgs) Handles rb10X_bar.Click, rbCP_Bar.Click, rbCW_Bar.Click, rbM_Bar.Click, rbPFX_Bar.Click, rbDIG_Bar.Click
        If isactive Then
            Dim rbt As RadioButton = CType(sender, RadioButton)
            Dim b As New BarFiles

            Select Case rbt.Tag
                Case 0
                    b.ShowTable("[10x_bar]")
                Case 1
                    b.ShowTable("[vp_bar]")
                Case 2
                    b.ShowTable("[cw_bar]")
                Case 3
                    b.ShowTable("[m_bar]")
                Case 4
                    b.ShowTable("[pfx_bar]")
                Case 5
                    b.ShowTable("[dig_bar]")
            End Select
        End If
    End Sub
    ''' <summary>
    ''' Activation arms the bar-table buttons and unchecks the first one each time the form is
    ''' activated.
    ''' </summary>
    Private Sub awd_bar_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        isactive = True
        rb10X_bar.Checked = False
    End Sub

#End Region


    ''' <summary>
    ''' Builds the application for the 10x, CW and Mobile types, which share one template and column
    ''' layout. The header and personal details go to fixed cells, then the first qty grid rows go
    ''' to sheet rows 9 onward, one row per contact. After saving, a Yes commits the same rows
    ''' through CommitData; a No leaves the database unchanged, and the saved file remains either
    ''' way.
    ''' </summary>
    Private Sub CreateBarDocument()
        ' create barApp
        Dim qty As Integer
        Dim award_class As String
        Dim s, v, c, n, tenten, saveTo, msg, stateprov, sa As String
        Dim submitqty As Integer

        ' C6 reads e.g. 'Initial Award ' followed by edAward's text.
        If rbInitial.Checked Then
            award_class = "Initial Award"
        Else
            award_class = "Award Upgrade"
        End If

        sa = edAward.Text

        ' The template is only read from AwardsSource; SaveAs below writes a new file.
        Dim wb As XLWorkbook = New XLWorkbook(AwardsSource & "BarApp.xlsx")
        Dim ws As IXLWorksheet = wb.Worksheets.First

        ws.Cell("A1").Value = awd_header

        ws.Cell("B2").Value = MyPersonal.FirstName & " " & MyPersonal.LastName
        ws.Cell("F2").Value = MyPersonal.callsign
        ws.Cell("B3").Value = MyPersonal.Address1
        ws.Cell("F3").Value = MyPersonal.tenten
        ws.Cell("B4").Value = MyPersonal.City
        ws.Cells("E4").Value = MyPersonal.State
        ws.Cell("B5").Value = MyPersonal.Zipcode
        ws.Cell("E5").Value = MyPersonal.EmailAddress
        ws.Cell("C6").Value = award_class & " " & sa

        ' CInt throws on a non-numeric edSubmit. The count is capped at the grid's row count, so
        ' 100 requested with 40 pending writes 40 rows.
        submitqty = CInt(edSubmit.Text)

        If submitqty < dgv.Rows.Count Then
            qty = submitqty
        Else
            qty = dgv.Rows.Count
        End If

        Dim dt As String

        For i = 1 To qty
            s = i.ToString
            v = dgv.Rows(i - 1).Cells("tenten").Value.ToString
            c = dgv.Rows(i - 1).Cells("callsign").Value.ToString
            n = dgv.Rows(i - 1).Cells("name").Value.ToString
            dt = dgv.Rows(i - 1).Cells("Date_Time").FormattedValue
            stateprov = dgv.Rows(i - 1).Cells("state").Value.ToString

            ' A contact with no state shows its country instead, the same rule UpdateBarTables
            ' uses for qth.
            If stateprov = "" Then
                stateprov = dgv.Rows(i - 1).Cells("country").Value.ToString
            End If
            ' The sheet row is the item number plus 8, so item 1 lands on row 9 and item 25 on row
            ' 33, below the header block in rows 1 to 6.
            tenten = (CDbl(s) + 8).ToString

            ws.Cell("A" & tenten).Value = s.ToString
            ws.Cell("B" & tenten).Value = v
            ws.Cell("C" & tenten).Value = c
            ws.Cell("D" & tenten).Value = n
            ws.Cell("E" & tenten).Value = stateprov
            ws.Cell("F" & tenten).Value = dt
        Next

        ' The name is callsign, header and load date, so a second save of the same type on the
        ' same day targets the same path.
        saveTo = AwardsFolder & "\" & MyPersonal.callsign & "_" & awd_header & "_" & SD & ".xlsx"
        wb.SaveAs(saveTo)

        msg = "File saved to: " & saveTo & vbCrLf & "To commit this action to the database, click Yes, otherwise click no to end."

        ' Committing comes only after the file exists, so the database records rows only once they
        ' are in a saved application.
        If MessageBox.Show(Me, msg, "Save File", MessageBoxButtons.YesNo, MessageBoxIcon.Information) = Windows.Forms.DialogResult.Yes Then
            CommitData()
        End If

        If MessageBox.Show(Me, "View the File?", "Open Document", MessageBoxButtons.YesNo, MessageBoxIcon.Information) = Windows.Forms.DialogResult.Yes Then
            ' ShellExecute opens the workbook with whatever program the shell links to .xlsx
            ' files.
            ShellExecute(Me.Handle, "open", saveTo, vbNullString, "C:\", vbNormalFocus)
        End If
    End Sub
    ''' <summary>
    ''' Marks the first edSubmit grid rows as submitted by setting the barind column to 'Y' for each
    ''' pkey, in grid order, matching the rows written to the workbook. The grid is not rebound
    ''' until the end, so UpdateBarTables still sees the same pending rows. Calling ProcessPending
    ''' before it would drop them from the grid, and nothing would be copied.
    ''' </summary>
    Private Sub CommitData()
        Dim sq As String
        Dim k As String
        Dim cnt As Integer

        Dim submitqty As Integer = CInt(edSubmit.Text)
        cnt = 1

        ' Begin and Commit bracket all the updates, so the flags are written together.
        dm.ExecuteNonQuery("Begin Transaction")

        For Each row As DataGridViewRow In dgv.Rows
            If cnt > submitqty Then Exit For
            k = row.Cells("pkey").Value.ToString
            ' pkey is numeric and goes in unquoted, e.g. Update log set CW='Y' where pkey=1234.
            sq = "Update log set " & barind & "='Y' where pkey=" & k
            dm.ExecuteNonQuery(sq)
            cnt += 1
        Next

        dm.ExecuteNonQuery("Commit")
        UpdateBarTables()
        ProcessPending()
    End Sub
    ''' <summary>
    ''' Copies the committed rows into the bar table for the current type, then exports that table
    ''' to a CSV in PublicFolder and refreshes the scoreboard. Each row fills a copy of the insert
    ''' template by replacing its @ markers with literal values: numbers bare, text in single quotes
    ''' with inner quotes doubled, and dates as yyyy-MM-dd.
    ''' </summary>
    Private Sub UpdateBarTables()
        Dim sq As String = ""
        Dim cnt As Integer = 1
        Dim c, n, q, m, x, k As String
        Dim dt, sb As Date
        Dim t, s, p, b As Integer
        Dim basepath As String = ""
        Dim update_qry As String = ""
        Dim ins1 As String = ""

        ' Same cap as the workbook and CommitData: at most b rows, in grid order.
        b = CInt(edSubmit.Text)

        ' select the SQL statement to use
        Select Case BarType
            Case 0 ' 10x
                sq = "insert into [10x_bar] (tenten,callsign,name,qth,ctxdate,submitted,submitdate,reckey) values " &
                    "(@tenten,@callsign,@name,@qth,@ctxdate,@submitted,@submitdate,@reckey)"
                basepath = $"{PublicFolder}10x_bar.csv"
                update_qry = "select * from [10x_bar]"
            Case 1 ' VP
                sq = "insert into [vp_bar] (vp,tenten,callsign,name,qth,ctxdate,submitted,submitdate,reckey) values " &
                    "(@vp,@tenten,@callsign,@name,@qth,@ctxdate,@submitted,@submitdate,@reckey)"
                basepath = $"{PublicFolder}vp_bar.csv"
                update_qry = "select * from [vp_bar]"
            Case 2 ' CW
                sq = "insert into [cw_bar] (tenten,callsign,name,qth,ctxdate,submitted,submitdate,reckey) values " &
                    "(@tenten,@callsign,@name,@qth,@ctxdate,@submitted,@submitdate,@reckey)"
                basepath = $"{PublicFolder}cw_bar.csv"
                update_qry = "select * from [cw_bar]"
            Case 3 ' Mobile
                sq = "insert into [m_bar] (tenten,callsign,name,qth,ctxdate,submitted,submitdate,reckey) values " &
                    "(@tenten,@callsign,@name,@qth,@ctxdate,@submitted,@submitdate,@reckey)"
                basepath = $"{PublicFolder}m_bar.csv"
                update_qry = "select * from [m_bar]"
            Case 4 ' PFX
                sq = "insert into [pfx_bar] (prefix,tenten,callsign,name,qth,ctxdate,submitted,submitdate,reckey) values " &
                    "(@prefix,@tenten,@callsign,@name,@qth,@ctxdate,@submitted,@submitdate,@reckey)"
                basepath = $"{PublicFolder}pfx_bar.csv"
                update_qry = "select * from [pfx_bar]"
            Case 5 ' Digital
                sq = "insert into [dig_bar] (tenten,callsign,name,qth,mode,ctxdate,submitted,submitdate,reckey) values " &
                    "(@tenten,@callsign,@name,@qth,@mode,@ctxdate,@submitted,@submitdate,@reckey)"
                basepath = $"{PublicFolder}dig_bar.csv"
                update_qry = "select * from [dig_bar]"
        End Select

        dm.ExecuteNonQuery("Begin Transaction")

        For Each row As DataGridViewRow In dgv.Rows
            ' A fresh copy of the template each pass, since Replace returns a new string and the
            ' markers must still be present for each row.
            ins1 = sq
            If cnt > b Then Exit For

            t = CInt(row.Cells("tenten").Value)
            ins1 = ins1.Replace("@tenten", t.ToString)

            c = row.Cells("callsign").Value.ToString
            ' Doubling quotes turns a name like O'Neil into 'O''Neil', one literal in SQL.
            ins1 = ins1.Replace("@callsign", "'" & c.Replace("'", "''") & "'")

            n = row.Cells("name").Value.ToString
            ins1 = ins1.Replace("@name", "'" & n.Replace("'", "''") & "'")

            m = row.Cells("state").Value.ToString
            q = row.Cells("country").Value.ToString

            ' qth takes the state, or the country when the state is empty.
            If m = "" Then
                ins1 = ins1.Replace("@qth", "'" & q.Replace("'", "''") & "'")
            Else
                ins1 = ins1.Replace("@qth", "'" & m.Replace("'", "''") & "'")
            End If

            ' CDate needs a date in the cell; only the date part goes into ctxdate.
            sb = CDate(row.Cells("date_time").Value)
            ins1 = ins1.Replace("@ctxdate", "'" & sb.ToString("yyyy-MM-dd") & "'")

            s = CInt(row.Cells("pkey").Value)
            ins1 = ins1.Replace("@reckey", s.ToString)

            ' Only the VP, PFX and Digital templates contain @vp, @prefix and @mode, and only
            ' their queries select these columns, so each is read just for its own type.
            If BarType = 1 Then
                p = CInt(row.Cells("vp").Value)
                ins1 = ins1.Replace("@vp", p.ToString)
            End If

            If BarType = 4 Then
                x = row.Cells("pfx").Value.ToString
                ins1 = ins1.Replace("@prefix", "'" & x.Replace("'", "''") & "'")
            End If

            If BarType = 5 Then
                k = row.Cells("mode").Value.ToString
                ins1 = ins1.Replace("@mode", "'" & k.Replace("'", "''") & "'")
            End If

            ' submitted is always 1 and submitdate is today's date; p is reused here after holding
            ' the VP number.
            dt = Now()
            p = 1

            ' Neither marker is a prefix of the other, so replacing @submitted first leaves
            ' @submitdate intact.
            ins1 = ins1.Replace("@submitted", p.ToString).Replace("@submitdate", "'" & dt.ToString("yyyy-MM-dd") & "'")
            cnt += 1
            dm.ExecuteNonQuery(ins1)
        Next

        dm.ExecuteNonQuery("Commit")

        ' Exports the whole bar table as read after the commit, not just the new rows.
        TableToCSV(dm.GetDataTable(update_qry, "exporttable"), basepath, True, ",")
        Scoreboard.Refreshme()
    End Sub

#Region "Bar Files"

    ''' <summary>
    ''' Same flow as CreateBarDocument for the VP type, with its own template whose columns run one
    ''' further. The VP number sits in column C, the rest shift right, and the date ends up in G.
    ''' Personal details use columns F and G instead of E and F, and A1 is left as the template has
    ''' it.
    ''' </summary>
    Private Sub CreateVPDocument()
        ' create barApp
        Dim qty As Integer
        Dim award_class As String
        Dim s, v, c, n, tenten, saveTo, msg, stateprov, sa, vp As String
        Dim submitqty As Integer

        If rbInitial.Checked Then
            award_class = "Initial Award"
        Else
            award_class = "Award Upgrade"
        End If

        sa = edAward.Text

        Dim wb As XLWorkbook = New XLWorkbook(AwardsSource & "\VPBarApp.xlsx")
        Dim ws As IXLWorksheet = wb.Worksheets.First

        ws.Cell("B2").Value = MyPersonal.FirstName & " " & MyPersonal.LastName
        ws.Cell("G2").Value = MyPersonal.callsign
        ws.Cell("B3").Value = MyPersonal.Address1
        ws.Cell("G3").Value = MyPersonal.tenten
        ws.Cell("B4").Value = MyPersonal.City
        ws.Cell("F4").Value = MyPersonal.State
        ws.Cell("B5").Value = MyPersonal.Zipcode
        ws.Cell("F5").Value = MyPersonal.EmailAddress
        ws.Cell("C6").Value = award_class & " " & sa

        submitqty = CInt(edSubmit.Text)

        If submitqty < dgv.Rows.Count Then
            qty = submitqty
        Else
            qty = dgv.Rows.Count
        End If

        Dim dt As String

        For i = 1 To qty
            s = i.ToString
            v = dgv.Rows(i - 1).Cells("tenten").Value.ToString
            c = dgv.Rows(i - 1).Cells("callsign").Value.ToString
            n = dgv.Rows(i - 1).Cells("name").Value.ToString
            dt = dgv.Rows(i - 1).Cells("Date_Time").FormattedValue
            vp = dgv.Rows(i - 1).Cells("vp").Value.ToString
            stateprov = dgv.Rows(i - 1).Cells("state").Value.ToString

            If stateprov = "" Then
                stateprov = dgv.Rows(i - 1).Cells("country").Value.ToString
            End If

            ' Same row rule: item n goes to sheet row n + 8.
            tenten = (CDbl(s) + 8).ToString

            ws.Cell("A" & tenten).Value = s.ToString
            ws.Cell("B" & tenten).Value = v
            ws.Cell("C" & tenten).Value = vp
            ws.Cell("D" & tenten).Value = c
            ws.Cell("E" & tenten).Value = n
            ws.Cell("F" & tenten).Value = stateprov
            ws.Cell("G" & tenten).Value = dt
        Next

        saveTo = AwardsFolder & "\" & MyPersonal.callsign & "_" & awd_header & "_" & SD & ".xlsx"

        wb.SaveAs(saveTo)

        msg = "File saved to: " & saveTo & vbCrLf & "To commit this action to the database, click Yes, otherwise click no to end."

        If MessageBox.Show(Me, msg, "Save File", MessageBoxButtons.YesNo, MessageBoxIcon.Information) = Windows.Forms.DialogResult.Yes Then

            ' CommitData marks and copies rows by grid position, so the grid must still hold the
            ' list written above.
            CommitData()

        End If

        If MessageBox.Show(Me, "View the File?", "Open Document", MessageBoxButtons.YesNo, MessageBoxIcon.Information) = Windows.Forms.DialogResult.Yes Then

            ShellExecute(Me.Handle, "open", saveTo, vbNullString, "C:\", vbNormalFocus)

        End If


    End Sub
    ''' <summary>
    ''' PFX application with the same flow and cell layout as the VP one, with the prefix in column
    ''' C in place of the VP number.
    ''' </summary>
    Private Sub CreatePFXDocument()
        ' create barApp
        Dim qty As Integer
        Dim award_class As String
        Dim s, v, c, n, tenten, saveTo, msg, stateprov, sa, pfx As String
        Dim submitqty As Integer

        If rbInitial.Checked Then
            award_class = "Initial Award"
        Else
            award_class = "Award Upgrade"
        End If

        sa = edAward.Text

        Dim wb As XLWorkbook = New XLWorkbook(AwardsSource & "\PfxBarApp.xlsx")
        Dim ws As IXLWorksheet = wb.Worksheets.First

        ws.Cell("B2").Value = MyPersonal.FirstName & " " & MyPersonal.LastName
        ws.Cell("G2").Value = MyPersonal.callsign
        ws.Cell("B3").Value = MyPersonal.Address1
        ws.Cell("G3").Value = MyPersonal.tenten
        ws.Cell("B4").Value = MyPersonal.City
        ws.Cell("F4").Value = MyPersonal.State
        ws.Cell("B5").Value = MyPersonal.Zipcode
        ws.Cell("F5").Value = MyPersonal.EmailAddress
        ws.Cell("C6").Value = award_class & " " & sa

        submitqty = CInt(edSubmit.Text)

        If submitqty < dgv.Rows.Count Then
            qty = submitqty
        Else
            qty = dgv.Rows.Count
        End If

        Dim dt As String

        For i = 1 To qty
            s = i.ToString
            v = dgv.Rows(i - 1).Cells("tenten").Value.ToString
            c = dgv.Rows(i - 1).Cells("callsign").Value.ToString
            n = dgv.Rows(i - 1).Cells("name").Value.ToString
            dt = dgv.Rows(i - 1).Cells("Date_Time").FormattedValue
            pfx = dgv.Rows(i - 1).Cells("PFX").Value.ToString
            stateprov = dgv.Rows(i - 1).Cells("state").Value.ToString

            If stateprov = "" Then
                stateprov = dgv.Rows(i - 1).Cells("country").Value.ToString
            End If
            tenten = (CDbl(s) + 8).ToString

            ws.Cell("A" & tenten).Value = s.ToString
            ws.Cell("B" & tenten).Value = v
            ws.Cell("C" & tenten).Value = pfx
            ws.Cell("D" & tenten).Value = c
            ws.Cell("E" & tenten).Value = n
            ws.Cell("F" & tenten).Value = stateprov
            ws.Cell("G" & tenten).Value = dt
        Next

        saveTo = AwardsFolder & "\" & MyPersonal.callsign & "_" & awd_header & "_" & SD & ".xlsx"

        wb.SaveAs(saveTo)

        msg = "File saved to: " & saveTo & vbCrLf & "To commit this action to the database, click Yes, otherwise click no to end."

        If MessageBox.Show(Me, msg, "Save File", MessageBoxButtons.YesNo, MessageBoxIcon.Information) = Windows.Forms.DialogResult.Yes Then

            CommitData()

        End If

        If MessageBox.Show(Me, "View the File?", "Open Document", MessageBoxButtons.YesNo, MessageBoxIcon.Information) = Windows.Forms.DialogResult.Yes Then

            ShellExecute(Me.Handle, "open", saveTo, vbNullString, "C:\", vbNormalFocus)

        End If

    End Sub
    ''' <summary>
    ''' Digital application with the same flow and layout as the VP one, with the contact's mode in
    ''' column C.
    ''' </summary>
    Private Sub CreateDigitalDocument()
        ' create barApp
        Dim qty As Integer
        Dim award_class As String
        Dim s, v, c, n, tenten, saveTo, msg, stateprov, sa, mode As String
        Dim submitqty As Integer

        If rbInitial.Checked Then
            award_class = "Initial Award"
        Else
            award_class = "Award Upgrade"
        End If

        sa = edAward.Text

        Dim wb As XLWorkbook = New XLWorkbook(AwardsSource & "\DigBarApp.xlsx")
        Dim ws As IXLWorksheet = wb.Worksheets.First

        ws.Cell("B2").Value = MyPersonal.FirstName & " " & MyPersonal.LastName
        ws.Cell("G2").Value = MyPersonal.callsign
        ws.Cell("B3").Value = MyPersonal.Address1
        ws.Cell("G3").Value = MyPersonal.tenten
        ws.Cell("B4").Value = MyPersonal.City
        ws.Cell("F4").Value = MyPersonal.State
        ws.Cell("B5").Value = MyPersonal.Zipcode
        ws.Cell("F5").Value = MyPersonal.EmailAddress
        ws.Cell("C6").Value = award_class & " " & sa

        submitqty = CInt(edSubmit.Text)

        If submitqty < dgv.Rows.Count Then
            qty = submitqty
        Else
            qty = dgv.Rows.Count
        End If

        Dim dt As String

        For i = 1 To qty
            s = i.ToString
            v = dgv.Rows(i - 1).Cells("tenten").Value.ToString
            c = dgv.Rows(i - 1).Cells("callsign").Value.ToString
            n = dgv.Rows(i - 1).Cells("name").Value.ToString
            dt = dgv.Rows(i - 1).Cells("Date_Time").FormattedValue
            mode = dgv.Rows(i - 1).Cells("mode").Value.ToString
            stateprov = dgv.Rows(i - 1).Cells("state").Value.ToString

            If stateprov = "" Then
                stateprov = dgv.Rows(i - 1).Cells("country").Value.ToString
            End If

            tenten = (CDbl(s) + 8).ToString

            ws.Cell("A" & tenten).Value = s.ToString
            ws.Cell("B" & tenten).Value = v
            ws.Cell("C" & tenten).Value = mode
            ws.Cell("D" & tenten).Value = c
            ws.Cell("E" & tenten).Value = n
            ws.Cell("F" & tenten).Value = stateprov
            ws.Cell("G" & tenten).Value = dt
        Next

        saveTo = AwardsFolder & "\" & MyPersonal.callsign & "_" & awd_header & "_" & SD & ".xlsx"

        wb.SaveAs(saveTo)

        msg = "File saved to: " & saveTo & vbCrLf & "To commit this action to the database, click Yes, otherwise click no to end."

        If MessageBox.Show(Me, msg, "Save File", MessageBoxButtons.YesNo, MessageBoxIcon.Information) = Windows.Forms.DialogResult.Yes Then
            CommitData()
        End If

        If MessageBox.Show(Me, "View the File?", "Open Document", MessageBoxButtons.YesNo, MessageBoxIcon.Information) = Windows.Forms.DialogResult.Yes Then
            ShellExecute(Me.Handle, "open", saveTo, vbNullString, "C:\", vbNormalFocus)
        End If

    End Sub

#End Region


#Region "Buttons"

    ''' <summary>
    ''' Routes to the document builder for the checked type; 10x, CW and Mobile share one because
    ''' their grids have the same columns. If no type button is checked, nothing happens.
    ''' </summary>
    Private Sub btnSubmit_Click(sender As Object, e As EventArgs) Handles btnSubmit.Click

        If rb10x.Checked Or rbCW.Checked Or rbMobile.Checked Then
            CreateBarDocument()
        ElseIf rbVP.Checked Then
            CreateVPDocument()
        ElseIf rbPrefix.Checked Then
            CreatePFXDocument()
        ElseIf rbDigital.Checked Then
            CreateDigitalDocument()
        End If

    End Sub
    ''' <summary>
    ''' Opens the Revert dialog modally, owned by this form.
    ''' </summary>
    Private Sub btnReverse_Click(sender As Object, e As EventArgs) Handles btnReverse.Click
        Dim rvt As New Revert
        rvt.ShowDialog(Me)
    End Sub

#End Region

End Class
