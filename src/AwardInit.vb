' Rebuilds the award tables from the log when the user confirms the dialog, running one loader per
' checked box. Each load_ routine first resets its flag column in log and empties its award table.
' It then refills the table from rows already flagged 'Y' and calls a Fix routine that applies
' submission lines from a .dat file in c:\win1010. Finally it flags as 'N' the first 10M log row
' of each key (vp, tenten, country, state and county, mode or prefix) that no 'Y' row covers yet.
' The Fix routines that read submission lines find a log contact by tenten and calendar day, stamp
' the matching award rows as submitted with that contact's pkey, and write a CSV into
' PublicFolder. The refill must run before the Fix routine, because the Fix routine only updates
' rows that the refill created.
Imports System.Data.SQLite
Imports System.IO

Public Class AwardInit


    ''' <summary>
    ''' The dialog takes its colours from the shared FormColor and LabelColor values.
    ''' </summary>
    Private Sub AwardInit_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.BackColor = FormColor
        Me.ForeColor = LabelColor
    End Sub

    ''' <summary>
    ''' The checked loaders run in a fixed order: CW, 10x, mobile, county, digital, DX, prefix, then
    ''' VP. Each loader works on its own flag column in log and its own award table.
    ''' </summary>
    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click

        Dim inits As String
        Dim cnt As Integer


        ' A missing 10x_bar table is taken to mean the award tables do not exist. In that case the
        ' whole awards.sql script from the executable's folder is run as one batch before any
        ' loader starts.
        If dm.TableExists("10x_bar") = False Then
            inits = File.ReadAllText(Application.StartupPath & "\awards.sql")
            dm.ExecuteNonQuery(inits)
        End If
        If cbCW.Checked Then
            ' A checked box turns red and bold before its loader starts, and Application.DoEvents
            ' lets the form repaint while the UI thread is busy with the load. Only the CW box is
            ' also set to size 10.
            cbCW.ForeColor = Color.Red
            cbCW.Font = New Font(cbCW.Font.Name, 10, FontStyle.Bold)
            Application.DoEvents()
            load_cw_bar()
        End If
        If cb10x.Checked Then
            cb10x.ForeColor = Color.Red
            cb10x.Font = New Font(cb10x.Font.Name, cb10x.Font.Size, FontStyle.Bold)
            Application.DoEvents()
            load_10x_bar()
        End If
        If cbMobile.Checked Then
            cbMobile.ForeColor = Color.Red
            cbMobile.Font = New Font(cbMobile.Font.Name, cbMobile.Font.Size, FontStyle.Bold)
            Application.DoEvents()
            load_m_bar()
        End If
        If cbCounty.Checked Then
            ' The county reader needs co1_bar.dat, which FixCOBar builds from co_bar.Dat.
            ' load_co_bar repeats this check, so the call here only produces the file earlier.
            If File.Exists(Path.GetFullPath("C:\win1010\co1_bar.dat")) = False Then
                FixCOBar()
            End If
            cbCounty.ForeColor = Color.Red
            cbCounty.Font = New Font(cbCounty.Font.Name, cbCounty.Font.Size, FontStyle.Bold)
            Application.DoEvents()
            load_co_bar()
        End If
        If cbDigital.Checked Then
            cbDigital.ForeColor = Color.Red
            cbDigital.Font = New Font(cbDigital.Font.Name, cbDigital.Font.Size, FontStyle.Bold)
            Application.DoEvents()
            load_dig_bar()
        End If

        If cbDX.Checked Then
            cbDX.ForeColor = Color.Red
            cbDX.Font = New Font(cbDX.Font.Name, cbDX.Font.Size, FontStyle.Bold)
            Application.DoEvents()
            load_dx_bar()
        End If
        If cbPrefix.Checked Then
            cbPrefix.ForeColor = Color.Red
            cbPrefix.Font = New Font(cbPrefix.Font.Name, cbPrefix.Font.Size, FontStyle.Bold)
            Application.DoEvents()
            load_pfx_bar()
        End If
        If cbvp.Checked Then
            cbvp.ForeColor = Color.Red
            cbvp.Font = New Font(cbvp.Font.Name, cbvp.Font.Size, FontStyle.Bold)
            Application.DoEvents()
            load_vp_bar()
        End If

        ' Scoreboard is refreshed only when it has been created, so it can show the new flags.
        If Scoreboard IsNot Nothing Then
            Scoreboard.Refreshme()
        End If
        MessageBox.Show(Me, "initilization is completer")

        ' Setting DialogResult to OK passes that result back to whoever opened the form.
        Me.DialogResult = DialogResult.OK
    End Sub
    ''' <summary>
    ''' Rebuilds the VP award, keyed by log.vp; the log's country is stored in vp_bar as qth and
    ''' date_time as ctxdate.
    ''' </summary>
    Private Sub load_vp_bar()
        Dim cmdstring As String
        Dim strsqy As String
        Dim vpn As Integer
        Dim pkey As Integer
        Dim band As String
        Dim se As String
        Dim std As Integer
        Dim dt As DataTable
        Dim cd As Integer

        ' Every flag that is not 'Y' goes back to '-', including 'N' marks from earlier runs. This
        ' makes the 'N' marks get recomputed from scratch each time rather than piling up.
        cmdstring = "UPDATE log SET VPBAR='-' WHERE VPBAR !='Y'"
        dm.ExecuteNonQuery(cmdstring)

        ' Deleting the rows and zeroing this table's entry in sqlite_sequence makes AUTOINCREMENT
        ' ids start again at 1 for the refill.
        cmdstring = "delete from vp_bar;UPDATE sqlite_sequence set seq=0 where name='vp_bar'"
        dm.ExecuteNonQuery(cmdstring)

        cmdstring = "insert into vp_bar (vp,tenten,callsign,name,qth,ctxdate) " &
                    "select log.vp,log.tenten,log.callsign,log.name,log.country,log.date_time " &
                    "from log where log.VPBAR='Y'"
        dm.ExecuteNonQuery(cmdstring)
        ' fixvp_bar must come after the insert, since it only updates vp_bar rows that already
        ' exist.
        fixvp_bar()

        dm.ExecuteNonQuery("Begin Transaction")
        ' The 'N' marking runs only when MyPersonal.VPDate is not empty. Otherwise the transaction
        ' commits with no changes and no row gets 'N'.
        If MyPersonal.VPDate <> "" Then
            ' Sorting by vp puts all log rows with the same vp next to each other, so cd alone is
            ' enough to detect repeats.
            cmdstring = "select * from log where BAND='10M' and vp>0 and VPBAR !='Y' order by vp"
            dt = dm.GetDataTable(cmdstring, "vp'")
            For Each row As DataRow In dt.Rows
                vpn = CInt(row("vp"))
                pkey = CInt(row("pkey"))
                band = row("band").ToString()
                se = "select vp from vp_bar where vp=" & vpn.ToString
                ' An empty result means no vp_bar row holds this vp. Only the first log row for
                ' such a vp is marked 'N': with rows 5, 5, 7 and none of them in vp_bar, the first
                ' 5 and the 7 are marked and the second 5 is skipped. cd starts at 0, and the
                ' query keeps vp above 0, so the first row is never skipped.
                If dm.ExecuteScalar(se) = "" Then
                    If vpn = cd Then Continue For
                    strsqy = "update log set VPBAR='N' where pkey=" & pkey.ToString
                    dm.ExecuteNonQuery(strsqy)
                    cd = vpn
                    Continue For
                End If
                cd = vpn
            Next
        End If
        dm.ExecuteNonQuery("Commit")
    End Sub

    ''' <summary>
    ''' Reads fixed-column records from vp_bar.dat and stamps the vp_bar rows of every record that
    ''' matches a log contact. It then exports the whole vp_bar table to vp_bar.csv. Nothing happens
    ''' when the .dat file is absent.
    ''' </summary>
    Private Sub fixvp_bar()
        Dim vps As List(Of String) = New List(Of String)
        Dim strCmd As String
        Dim lines As String()
        Dim recepient As String
        Dim fileIn As String = "c:\win1010\vp_bar.dat"
        Dim fileout As String = PublicFolder & "vp_bar.csv"

        If File.Exists(Path.GetFullPath(fileIn)) Then
            ' All per-line updates share one transaction. An exception thrown while parsing a line
            ' leaves the loop before Commit, since nothing here catches it.
            dm.ExecuteNonQuery("Begin")
            lines = File.ReadAllLines(fileIn)
            For i As Integer = 0 To lines.Length - 1
                Dim fields As String()
                ' Quotes are stripped before splitting on commas, so field 1 holds the fixed-width
                ' record and field 2 a day count. The Substring offsets below throw if the record
                ' is shorter than the last column read.
                fields = lines(i).Replace("""", "").Split(","c)
                Dim sequence As Integer = Convert.ToInt32(fields(1).Substring(0, 7))
                Dim ton As Integer = Convert.ToInt32(fields(1).Substring(7, 7).Trim)
                Dim call1 As String = fields(1).Substring(14, 12).Trim
                Dim name As String = TitleCase(fields(1).Substring(26, 14).ToLower.Trim())
                Dim county As String = fields(1).Substring(40, 17).Trim()
                Dim clen As Integer = county.Length
                Dim ctx As String = fields(1).Substring(57, 8)
                ' A date containing '%' cannot be parsed, so it is replaced with 01-01-79, which
                ' the pivot below turns into 1 January 1979.
                If ctx.Contains("%") Then ctx = "01-01-79"
                Dim yr As Integer = Convert.ToInt32(ctx.Substring(6, 2))
                ' Two-digit years below 60 become 20xx and the rest 19xx, so '59' gives 2059 and
                ' '60' gives 1960.
                If yr < 60 Then
                    yr = 2000 + yr
                Else
                    yr = 1900 + yr
                End If
                ' The date is read as MM-dd-yy from characters 0-1, 3-4 and 6-7, so '07-04-95'
                ' becomes 4 July 1995. A month or day out of range makes the DateTime constructor
                ' throw.
                Dim mt As Integer = Convert.ToInt32(ctx.Substring(0, 2))
                Dim dy As Integer = Convert.ToInt32(ctx.Substring(3, 2))
                Dim dx As DateTime = New DateTime(yr, mt, dy)
                ' The contact is found by tenten plus the calendar day of date_time. SQLite's
                ' date() drops the time part, so a contact at any hour of that day matches.
                Dim strsql As String = "select pkey from log where tenten=" & ton.ToString() &
                    " and date(date_time)=date('" & dx.ToString("yyyy-MM-dd") & "')"

                Dim rcd_key As String = dm.ExecuteScalar(strsql)
                ' A record with no matching log contact is skipped and leaves vp_bar unchanged.
                If rcd_key = "" Then Continue For
                ' Field 2 counts days after 31 Dec 1979: 1 gives 1980-01-01 and 366 gives
                ' 1980-12-31, because 1980 is a leap year.
                Dim fkey As Integer = Convert.ToInt32(fields(2))
                Dim daysub As DateTime = New DateTime(1979, 12, 31)
                daysub = daysub.AddDays(fkey)
                ' The update filters on tenten alone, so every vp_bar row for that station gets
                ' the same reckey and submit date.
                strCmd = "update vp_bar set reckey=" & rcd_key.ToString & ", submitted=1, submitdate=" & QuotedStr(daysub.ToString("yyyy-MM-dd")) & " where tenten=" & ton.ToString
                dm.ExecuteNonQuery(strCmd)
            Next
            dm.ExecuteNonQuery("Commit")
            strCmd = "select * from vp_bar"
            Dim vpdt As DataTable
            vpdt = dm.GetDataTable(strCmd, "vp_bar")
            ' The CSV is written from the whole table, including rows that no record matched.
            SaveToCSV(vpdt, fileout)
        End If

    End Sub
    ''' <summary>
    ''' Rebuilds the prefix award, keyed by callsign prefix. Its 'N' decisions use an in-memory list
    ''' of prefixes rather than a lookup in pfx_bar.
    ''' </summary>
    Private Sub load_pfx_bar()
        Dim strcmd As String
        Dim strsql As String
        Dim pfx As String
        Dim prefix As String = ""
        Dim pkey As Integer
        Dim pfxlist As List(Of String) = New List(Of String)

        strcmd = "update log set PXBAR='-' where PXBAR !='Y'"
        dm.ExecuteNonQuery(strcmd)

        strcmd = "delete from pfx_bar; update sqlite_sequence set seq = 0 where name='pfx_bar'"
        dm.ExecuteNonQuery(strcmd)

        ' pfx_bar takes log.pfx as it stands before this run, because PFX for 'Y' rows is only
        ' recomputed further down.
        strcmd = "insert into pfx_bar (prefix,tenten,callsign,name,qth,ctxdate) " &
                 "select log.pfx, log.tenten,log.callsign,log.name,log.country,log.date_time " &
                 "from log where log.PXBAR='Y'"
        dm.ExecuteNonQuery(strcmd)
        FixPFX_bar()

        dm.ExecuteNonQuery("Begin Transaction")
        ' Each confirmed 10M contact gets its PFX recomputed from the callsign through GetPrefix,
        ' and the result seeds pfxlist, so already credited prefixes are never marked 'N'. The
        ' list can hold a prefix more than once; only membership is ever tested.
        strcmd = "select * from log where band='10M' and tenten > 0 and PXBAR='Y' order by tenten"
        Dim dt As DataTable = dm.GetDataTable(strcmd, "prefix")
        For Each row As DataRow In dt.Rows
            pkey = CInt(row("pkey"))
            Dim prex As String = GetPrefix(row("callsign").ToString())
            pfxlist.Add(prex)
            strcmd = "update log set PFX='" & prex.Replace("'", "''") & "' where pkey=" & pkey.ToString()
            dm.ExecuteNonQuery(strcmd)
        Next

        ' Unconfirmed rows are taken in callsign order and use their stored PFX, which this method
        ' does not recompute for them.
        strcmd = "select * from log where band='10M' and tenten >0 and PXBAR='-' order by callsign"
        dt = dm.GetDataTable(strcmd, "pfx1")
        For Each row As DataRow In dt.Rows
            pkey = CInt(row("pkey"))
            Dim cs As String = row("callsign").ToString()
            pfx = row("PFX").ToString()
            ' A row is marked 'N' only if its prefix is not yet in the list, is at least two
            ' characters long and differs from the previous row's. Adding it to the list keeps
            ' later rows with that prefix from being marked. With W1 credited and rows W1, K2, K2,
            ' only the first K2 is marked. prefix starts empty, so the first row is compared with
            ' "".
            If (pfxlist.IndexOf(pfx) = -1) And (pfx.Length >= 2) And (pfx <> prefix) Then
                strsql = "update log set PXBAR='N',PFX='" & pfx.Replace("'", "''") & "' where pkey=" & pkey.ToString()
                dm.ExecuteNonQuery(strsql)
                pfxlist.Add(pfx)
            End If
            prefix = pfx
        Next
        dm.ExecuteNonQuery("Commit")
        ' The list is written to prefix.worked in PublicFolder, one prefix per line, replacing any
        ' earlier file. Credited prefixes come first, then the newly marked ones.
        System.IO.File.WriteAllLines(PublicFolder & "prefix.worked", pfxlist.ToArray())
    End Sub
    ''' <summary>
    ''' Follows the same path as fixvp_bar but reads px_bar.dat. Its records start with a
    ''' six-character prefix and carry a four-digit year, so no year pivot is needed.
    ''' </summary>
    Private Sub FixPFX_bar()
        Dim lines As String()
        Dim strCmd As String
        Dim recepient As String
        Dim fileIn As String = "c:\win1010\px_bar.dat"
        Dim fileout As String = PublicFolder & "px_bar.csv"
        If File.Exists(Path.GetFullPath(fileIn)) Then
            dm.ExecuteNonQuery("Begin Transaction")
            lines = File.ReadAllLines(fileIn)
            For i As Integer = 0 To lines.Length - 1
                Dim fields As String()
                fields = lines(i).Replace("""", "").Split(","c)
                ' Record layout: prefix in columns 0-5, tenten in 6-10, callsign in 13-23, name in
                ' 24-36, qth in 37-51 and the date in 52-61.
                Dim ton As Integer = Convert.ToInt32(fields(1).Substring(6, 5).Trim)
                Dim call1 As String = fields(1).Substring(13, 11).Trim
                Dim name As String = TitleCase(fields(1).Substring(24, 13).Trim)
                Dim pfx As String = fields(1).Substring(0, 6).Trim
                Dim county As String = fields(1).Substring(37, 15).Trim
                Dim clen As Integer = county.Length
                Dim ctx As String = fields(1).Substring(52, 10)
                ' Dates here are MM-dd-yyyy, so '12-25-1998' gives month 12, day 25 and year 1998.
                Dim yr As Integer = Convert.ToInt32(ctx.Substring(6, 4))
                Dim mt As Integer = Convert.ToInt32(ctx.Substring(0, 2))
                Dim dy As Integer = Convert.ToInt32(ctx.Substring(3, 2))
                Dim dx As Date = New Date(yr, mt, dy)
                ' The submit date is computed before the log lookup, so a bad day count throws
                ' even for a record that matches no contact.
                Dim fkey As Integer = Convert.ToInt32(fields(2))
                Dim daysub As DateTime = New DateTime(1979, 12, 31)
                daysub = daysub.AddDays(fkey)
                Dim strsql As String = "select pkey from log where tenten=" & ton.ToString() &
                    " and date(date_time)=date('" & dx.ToString("yyyy-MM-dd") & "')"
                Dim rcdkey As String = dm.ExecuteScalar(strsql)
                If rcdkey = "" Then Continue For
                ' Rows are matched on tenten only, so every pfx_bar row for one station gets the
                ' same submission.
                strCmd = "update pfx_bar set reckey=" & rcdkey.ToString() & ",submitted=1,submitdate='" & daysub.ToString("yyyy-MM-dd") &
                    "' where tenten=" & ton.ToString()
                dm.ExecuteNonQuery(strCmd)
            Next
            dm.ExecuteNonQuery("Commit")
            Dim pfxdt As DataTable
            pfxdt = dm.GetDataTable("Select * From pfx_bar", "pfx")
            SaveToCSV(pfxdt, fileout)
        End If

    End Sub

    ''' <summary>
    ''' Writes a DataTable as comma-joined lines, replacing any existing file. The first line holds
    ''' the column names in column order, then there is one line per row. Each value goes through
    ''' ToString, so DBNull becomes an empty field. An empty table still produces the header line.
    ''' </summary>
    Private Sub SaveToCSV(dt As DataTable, fileout As String)
        Dim linesin As List(Of String) = New List(Of String)
        Dim fields(dt.Columns.Count - 1) As String
        Dim i As Integer = 0
        For Each col As DataColumn In dt.Columns
            fields(i) = col.ColumnName
            i += 1
        Next

        linesin.Add(Join(fields, ","))

        For Each row As DataRow In dt.Rows
            ' The array is sized to the column count for each row, so every line has exactly one
            ' entry per column.
            Dim values((dt.Columns.Count - 1)) As Object
            For i = 0 To (dt.Columns.Count - 1)
                values(i) = row(i).ToString
            Next
            linesin.Add(Join(values, ","))
        Next
        File.WriteAllLines(fileout, linesin.ToArray())
    End Sub
    ''' <summary>
    ''' Rebuilds the DX award, keyed by country. Only tenten, callsign, country and date are copied
    ''' into dx_bar.
    ''' </summary>
    Private Sub load_dx_bar()
        Dim cmdstring As String
        Dim strsql As String
        Dim dt As DataTable
        Dim cty As String
        Dim countytmp As String
        Dim ctytmp As String = ""
        Dim ct As String
        Dim pkey As Integer
        Dim tenten As Integer
        Dim dxall As List(Of String) = New List(Of String)

        cmdstring = "update log set DXBAR='-' where DXBAR != 'Y'"
        dm.ExecuteNonQuery(cmdstring)
        cmdstring = "delete from dx_bar;update sqlite_sequence set seq=0 where name='dx_bar'"
        dm.ExecuteNonQuery(cmdstring)
        cmdstring = "insert into dx_bar (tenten,callsign,country,ctxdate) " &
                      "select log.tenten,log.callsign,log.country,log.date_time " &
                      "from log where log.DXBAR='Y'"
        dm.ExecuteNonQuery(cmdstring)

        ' FixDX_bar must run after the insert, because its updates target the dx_bar rows just
        ' created.
        FixDX_bar()
        dm.ExecuteNonQuery("Begin Transaction")
        ' Rows with an empty country are excluded, and sorting by country groups each country's
        ' rows for the ctytmp check.
        cmdstring = "select * from log where BAND='10M' and tenten>0 and Country !='' and DXBAR !='Y' order by country"
        dt = dm.GetDataTable(cmdstring, "dx")
        For Each row As DataRow In dt.Rows
            tenten = CInt(row("tenten"))
            pkey = CInt(row("pkey"))
            cty = row("country").ToString()
            strsql = "select tenten from dx_bar where country='" & cty.Replace("'", "''") & "'"
            ' A country is new when no dx_bar row has it, and only its first log row is marked
            ' 'N'. ctytmp holds the previous row's country and starts empty, which the query has
            ' already ruled out. With rows Fiji, Fiji, Peru and neither country in dx_bar, the
            ' first Fiji and the Peru row get 'N'.
            If dm.ExecuteScalar(strsql) = "" Then
                If cty <> ctytmp Then
                    strsql = "update log set DXBAR='N' where pkey=" & pkey.ToString()
                    dm.ExecuteNonQuery(strsql)
                End If
            End If
            ctytmp = cty
        Next
        dm.ExecuteNonQuery("Commit")
    End Sub
    ''' <summary>
    ''' Reads dx1_bar.dat as plain comma-separated fields, with quotes left in place: sequence,
    ''' callsign, country, MM-dd-yyyy date, tenten and, in field 6, the day count. Matched lines are
    ''' stamped into dx_bar and also written to dx_bar.csv. This CSV is built from the file's lines
    ''' rather than from the table, and it is written with just its header when no line matches.
    ''' </summary>
    Private Sub FixDX_bar()
        Dim dxall As List(Of String) = New List(Of String)
        Dim strCmd As String
        Dim strsql As String
        Dim recepient As String
        Dim fileIn As String = "c:\win1010\dx1_bar.dat"
        Dim fileout As String = PublicFolder & "dx_bar.csv"
        If File.Exists(Path.GetFullPath(fileIn)) Then
            ' The header is written with single quotes in code and then swapped for double quotes,
            ' so every column name is double-quoted in the file.
            strCmd = "'Sequence','Callsign','Country','CTX Date','TenTen','Rec #','Submit Date'"
            dxall.Add(strCmd.Replace("'", """"))
            Dim lines() As String
            lines = File.ReadAllLines(fileIn)
            dm.ExecuteNonQuery("Begin Transaction")
            For Each variable As String In lines
                Dim tenten As String
                Dim fields As String()
                fields = variable.Split(","c)
                Dim cty As String = fields(1)
                Dim ctry As String = fields(2)
                Dim yr As Integer = Convert.ToInt32(fields(3).Substring(6, 4))
                Dim mt As Integer = Convert.ToInt32(fields(3).Substring(0, 2))
                Dim dy As Integer = Convert.ToInt32(fields(3).Substring(3, 2))
                Dim dx As Date = New Date(yr, mt, dy)
                tenten = fields(4)
                ' tenten is spliced in as the raw text of field 4, not parsed as a number.
                strsql = "select pkey from log where tenten=" & tenten & " and date(date_time)=date('" & dx.ToString("yyyy-MM-dd") & "')"
                Dim reckey As String = dm.ExecuteScalar(strsql)
                If reckey = "" Then Continue For
                Dim fkey As Integer = Convert.ToInt32(fields(6))
                ' The day count is added to 13 Dec 1979 here, so a count of 1 gives 1979-12-14.
                Dim daysub As DateTime = New DateTime(1979, 12, 13)
                daysub = daysub.AddDays(fkey)
                Dim seqence As Integer = Convert.ToInt32(fields(0))

                strCmd = seqence.ToString & "," & QuotedStr(cty) & "," & QuotedStr(ctry) & "," &
                    QuotedStr(dx.ToString("yyyy-MM-dd")) & "," & tenten & "," & reckey & "," &
                    QuotedStr(daysub.ToString("yyyy-MM-dd"))
                dxall.Add(strCmd)
                ' This update narrows by both tenten and the contact day. A station with several
                ' dx_bar rows is stamped only on the row for that day.
                strsql = "update dx_bar set submitted=1, reckey=" & reckey & ", submitdate=" &
                    QuotedStr(daysub.ToString("yyyy-MM-dd")) & " where tenten=" & tenten & " and date(ctxdate)=" & QuotedStr(dx.ToString("yyyy-MM-dd"))
                dm.ExecuteNonQuery(strsql)
            Next

            dm.ExecuteNonQuery("commit")
            File.WriteAllLines(fileout, dxall.ToArray())


        End If
    End Sub
    ''' <summary>
    ''' Rebuilds the digital award, keyed by tenten and mode together, so one station can count once
    ''' for each mode listed in DIGMode.
    ''' </summary>
    Private Sub load_dig_bar()
        Dim cmdstring As String
        Dim strsql As String
        Dim dt As DataTable
        Dim mmode As String
        Dim tenten As Integer
        Dim pkey As Integer
        Dim mod1 As String
        Dim se As String
        Dim ctt As Integer
        Dim dxall As List(Of String) = New List(Of String)

        cmdstring = "update log set DIGBAR='-' where DIGBAR !='Y'"
        dm.ExecuteNonQuery(cmdstring)
        cmdstring = "delete from dig_bar;update sqlite_sequence set seq = 0 where name='dig_bar'"
        dm.ExecuteNonQuery(cmdstring)
        cmdstring = "insert into [dig_bar] (tenten,callsign,mode,name,qth,ctxdate) " &
                      "Select log.tenten,log.callsign,log.mode,log.name,log.country,log.date_time " &
                      "from log where log.DIGBAR='Y'"
        dm.ExecuteNonQuery(cmdstring)

        FixDig_bar()

        dm.ExecuteNonQuery("Begin Transaction")
        ' One query runs per mode in DIGMode, so a log row whose mode is not in that list is never
        ' considered for 'N'.
        For Each mmode In DIGMode
            cmdstring = "select * from log where BAND='10M' and tenten > 0 and DIGBAR !='Y' and mode='" & mmode.Replace("'", "''") & "' order by tenten,mode"
            dt = dm.GetDataTable(cmdstring, "digital")
            For Each row As DataRow In dt.Rows
                pkey = CInt(row("pkey"))
                tenten = CInt(row("tenten"))
                mod1 = row("mode").ToString()
                Dim band As String = row("band").ToString
                se = "Select tenten from dig_bar where tenten=" & tenten.ToString() & " and Mode='" & mod1.Replace("'", "''") & "'"
                ' A row is marked 'N' only when dig_bar has no entry for this tenten and mode, and
                ' only on the first row of that tenten. ctt keeps the tenten last seen and starts
                ' at 0, which the tenten > 0 filter excludes.
                If dm.ExecuteScalar(se) = "" Then
                    If tenten = ctt Then Continue For
                    strsql = "update log Set DIGBAR='N' where pkey=" & pkey.ToString()
                    dm.ExecuteNonQuery(strsql)
                    ctt = tenten
                    Continue For
                End If
                ctt = tenten
            Next
        Next
        dm.ExecuteNonQuery("commit")
    End Sub
    ''' <summary>
    ''' Follows the same path as the other submission readers, but it also reads the mode from
    ''' columns 64-69. The mode is used with tenten to pick the dig_bar row, so a submission credits
    ''' only that station's entry for that mode.
    ''' </summary>
    Private Sub FixDig_bar()
        Dim dxall As List(Of String) = New List(Of String)
        Dim lines As String()
        Dim strCmd As String
        Dim recepient As String
        Dim fileIn As String = "c:\win1010\dig_bar.dat"
        Dim fileout As String = PublicFolder & "dig_bar.csv"
        Dim fkey As Integer
        If File.Exists(Path.GetFullPath(fileIn)) Then
            dm.ExecuteNonQuery("Begin Transaction")
            lines = File.ReadAllLines(fileIn)
            For i As Integer = 0 To lines.Length - 1
                Dim fields As String()
                fields = lines(i).Replace("""", "").Split(","c)
                ' Going through Int32 and back strips spaces and leading zeros, so '0001234'
                ' becomes '1234' before it is put into SQL. Text that is not digits throws
                ' FormatException.
                Dim tenten As String = CStr(Convert.ToInt32(fields(1).Substring(0, 7).Trim))
                Dim call1 As String = fields(1).Substring(7, 10).Trim
                Dim name As String = TitleCase(fields(1).Substring(17, 13).ToLower.Trim())
                Dim county As String = fields(1).Substring(30, 16).Trim()
                Dim dbmode As String = fields(1).Substring(64, 6).Trim()
                Dim clen As Integer = county.Length
                ' The date sits at columns 49-58 as MM-dd-yyyy.
                Dim ctx As String = fields(1).Substring(49, 10)
                Dim yr As Integer = Convert.ToInt32(ctx.Substring(6, 4))
                Dim mt As Integer = Convert.ToInt32(ctx.Substring(0, 2))
                Dim dy As Integer = Convert.ToInt32(ctx.Substring(3, 2))
                Dim dx As Date = New Date(yr, mt, dy)
                Dim strsql As String = "select pkey from log where tenten=" & tenten &
                    " and date(date_time)=date('" & dx.ToString("yyyy-MM-dd") & "')"
                Dim recpt As String = dm.ExecuteScalar(strsql)
                If recpt = "" Then Continue For
                fkey = Convert.ToInt32(fields(2))
                Dim daysub As DateTime = New DateTime(1979, 12, 31)
                daysub = daysub.AddDays(fkey)
                strCmd = "update dig_bar set reckey=" & recpt.ToString & ", submitted=1, submitdate=" & QuotedStr(daysub.ToString("yyyy-MM-dd")) & " where tenten=" & tenten.ToString & " and mode=" & QuotedStr(dbmode)
                dm.ExecuteNonQuery(strCmd)
            Next
            dm.ExecuteNonQuery("Commit")
            strCmd = "select * from dig_bar"
            Dim digdt As DataTable
            digdt = dm.GetDataTable(strCmd, "dig_bar")
            SaveToCSV(digdt, fileout)

        End If

    End Sub

    ''' <summary>
    ''' Rebuilds the county award, keyed by state plus county; both come from the log columns of the
    ''' same names.
    ''' </summary>
    Private Sub load_co_bar()
        Dim cmdstring As String
        Dim strsql As String
        Dim countytmp As String = ""
        Dim county As String
        Dim state As String
        Dim st As String
        Dim pkey As Integer
        Dim cty As List(Of String) = New List(Of String)
        ' FixCO_Bar reads co1_bar.dat, so that file is built first from co_bar.Dat when it does
        ' not exist yet.
        If File.Exists(Path.GetFullPath("c:\win1010\co1_bar.dat")) = False Then
            FixCOBar()
        End If

        cmdstring = "update log set COBAR='-' where COBAR != 'Y'"
        dm.ExecuteNonQuery(cmdstring)
        cmdstring = "delete from co_bar;update sqlite_sequence set seq=0 where name='co_bar'"
        dm.ExecuteNonQuery(cmdstring)
        cmdstring = "insert into co_bar (tenten,callsign,name,state,county,ctxdate) " &
                          "select log.tenten,log.callsign,log.name,log.state,log.county,log.date_time " &
                          "from log where log.cobar='Y'"
        dm.ExecuteNonQuery(cmdstring)
        FixCO_Bar()

        dm.ExecuteNonQuery("Begin Transaction")
        ' Rows need both a state and a county, and sorting by state and then county groups each
        ' pair for the countytmp check.
        cmdstring = "select * from log where Band='10M' and tenten > 0 and State !='' and county !='' and COBAR !='Y' order by state,county"
        Dim dt As DataTable = dm.GetDataTable(cmdstring, "county")
        For Each row As DataRow In dt.Rows
            pkey = CInt(row("pkey"))
            state = row("state").ToString()
            county = row("county").ToString
            strsql = "select tenten from co_bar where state='" & state.Replace("'", "''") & "' and county='" & county.Replace("'", "''") & "'"
            ' A pair is new when co_bar has no row for it, and only the first log row of the pair
            ' is marked 'N'. countytmp stores state and county joined with no separator, so TX and
            ' Bee are compared as 'TXBee'.
            If dm.ExecuteScalar(strsql) = "" Then
                st = state & county
                If st <> countytmp Then
                    strsql = "update log set cobar='N' where pkey=" & pkey.ToString

                    dm.ExecuteNonQuery(strsql)
                End If
            End If
            countytmp = state & county
        Next
        dm.ExecuteNonQuery("commit")
    End Sub
    ''' <summary>
    ''' Copies C:\Win1010\co_bar.Dat line by line, in order, to co1_bar.Dat, which the county reader
    ''' uses. Lines of length 90, 91 or 92 are cut at column 77, 78 or 79 and joined again; lines of
    ''' any other length are copied as they are. Nothing is written when the source file is missing.
    ''' </summary>
    Private Sub FixCOBar()
        Dim strCmd As String
        Dim fixCO As String = ""
        Dim fileIn As String
        Dim lines As List(Of String) = New List(Of String)
        fileIn = "C:\Win1010\co_bar.Dat"
        Dim fileout As String
        fileout = "C:\Win1010\co1_bar.Dat"
        If File.Exists(Path.GetFullPath(fileIn)) Then
            Dim exstlines() As String = File.ReadAllLines(fileIn)
            For Each fixrec As String In exstlines
                Dim vnum As Integer = fixrec.Length
                Select Case vnum
                    Case 90
                        fixCO = fixrec.Substring(0, 77) & fixrec.Substring(77)
                    Case 91
                        fixCO = fixrec.Substring(0, 78) & fixrec.Substring(78)
                    Case 92
                        fixCO = fixrec.Substring(0, 79) & fixrec.Substring(79)
                    Case Else
                        fixCO = fixrec
                End Select
                lines.Add(fixCO)
            Next
            File.WriteAllLines(fileout, lines)
        End If
    End Sub

    ''' <summary>
    ''' Reads co1_bar.dat and stamps matched co_bar rows as submitted. It writes co_bar.csv from the
    ''' parsed record fields, not from the table, so the CSV holds only matched records, in file
    ''' order, after the header.
    ''' </summary>
    Private Sub FixCO_Bar()
        Dim lines() As String
        Dim countys As List(Of String) = New List(Of String)
        Dim strCmd As String
        Dim recepient As String
        Dim fileIn As String = "c:\win1010\co1_bar.dat"
        Dim fileout As String = PublicFolder + "co_bar.csv"
        If File.Exists(Path.GetFullPath(fileIn)) Then
            countys.Add("TenTen,Callsign,Name,State,County,CTX Date,Rec #,Submit Date")
            lines = File.ReadAllLines(fileIn)
            dm.ExecuteNonQuery("Begin Transaction")
            For i As Integer = 0 To lines.Length - 1
                Dim strsql As String
                Dim fields As String()
                fields = lines(i).Replace("""", "").Split(","c)
                ' Record layout: tenten in columns 39-43, state in 44-53, callsign in 54-65, name
                ' in 19-38, and a two-character value in 4-5 that goes into the CSV's County
                ' column. Name and callsign are both lowercased before TitleCase.
                Dim tenten As String = fields(1).Substring(39, 5).Trim
                Dim state As String = fields(1).Substring(44, 10).Trim
                Dim call1 As String = TitleCase(fields(1).ToLower.Substring(54, 12).Trim)
                Dim name As String = TitleCase(fields(1).ToLower.Substring(19, 20).Trim())
                Dim ct As String = fields(1).Substring(4, 2).Trim
                ' The date is MM-dd-yy in columns 66-73 and uses the same pivot at 60, so
                ' '03-15-88' gives 15 March 1988.
                Dim ctx As String = fields(1).Substring(66, 8)
                Dim mt As Integer = Convert.ToInt32(ctx.Substring(0, 2))
                Dim dy As Integer = Convert.ToInt32(ctx.Substring(3, 2))
                Dim yr As Integer = Convert.ToInt32(ctx.Substring(6, 2))
                If yr < 60 Then
                    yr = 2000 + yr
                Else
                    yr = 1900 + yr
                End If
                Dim dx As Date = New Date(yr, mt, dy)
                strsql = "select pkey from log where tenten=" & tenten &
                    " and date(date_time)=date('" & dx.ToString("yyyy-MM-dd") & "')"
                Dim rcdkey As String = dm.ExecuteScalar(strsql)
                If rcdkey = "" Then Continue For
                Dim fkey As Integer = Convert.ToInt32(fields(2))
                Dim daysub As DateTime = New DateTime(1979, 12, 31)
                daysub = daysub.AddDays(fkey)
                strCmd = tenten & "," & call1 & "," & name & "," & state & "," & ct _
                         & "," & dx.ToString("yyyy-MM-dd") & "," & rcdkey &
                         "," & daysub.ToString("yyyy-MM-dd")
                countys.Add(strCmd)
                ' The match is on tenten alone, so every co_bar row for that station gets the same
                ' reckey and submit date.
                strsql = "update co_bar set reckey=" & rcdkey & ", submitted=1, submitdate=" & QuotedStr(daysub.ToString("yyyy-MM-dd")) & " where tenten=" & tenten
                dm.ExecuteNonQuery(strsql)
            Next
            File.WriteAllLines(fileout, countys.ToArray())
            dm.ExecuteNonQuery("Commit")
        End If
    End Sub
    ''' <summary>
    ''' Rebuilds the mobile award, keyed by tenten. Only 10M contacts whose callsign contains '/M'
    ''' are candidates, and SQLite's LIKE ignores ASCII case, so '/m' matches as well.
    ''' </summary>
    Private Sub load_m_bar()
        Dim cmdstring As String = ""
        Dim strsql As String = ""
        Dim dt As DataTable
        Dim qty As String
        Dim countytmp As String
        Dim ctytmp As Integer
        Dim ct As String
        Dim pkey As Integer
        Dim tenten As Integer
        Dim mall As List(Of String) = New List(Of String)

        cmdstring = "update log set MBAR='-' where MBAR !='Y'"
        dm.ExecuteNonQuery(cmdstring)
        cmdstring = "delete from m_bar; update sqlite_sequence SET seq=0 where name = 'm_bar'"
        dm.ExecuteNonQuery(cmdstring)
        cmdstring = "insert into m_bar (tenten,callsign,name,qth,ctxdate) " &
                   "select log.tenten,log.callsign,log.name,log.country,log.date_time " &
                   "from log where log.MBAR='Y'"
        dm.ExecuteNonQuery(cmdstring)

        ' FixM_bar must follow the insert, because it only updates m_bar rows that already exist.
        FixM_bar()
        cmdstring = "select * from log where band='10M' and tenten > 0 and MBAR !='Y' and callsign like '%/M%' order by tenten"

        dt = dm.GetDataTable(cmdstring, "M_bar")
        ' The candidate rows are read before the transaction begins; only the marking updates run
        ' inside it.
        dm.ExecuteNonQuery("Begin")
        For Each row As DataRow In dt.Rows
            tenten = CInt(row("tenten"))
            pkey = CInt(row("pkey"))
            strsql = "select tenten from m_bar where tenten='" & tenten.ToString & "'"
            ' Same first-row rule as the other loaders: ctytmp starts at 0, and the tenten > 0
            ' filter means the first candidate is always checked.
            If dm.ExecuteScalar(strsql) = "" Then
                If tenten = ctytmp Then Continue For
                strsql = "update log set MBAR='N' where pkey=" & pkey.ToString()
                dm.ExecuteNonQuery(strsql)
                ctytmp = tenten
                Continue For
            End If
            ctytmp = tenten
        Next
        dm.ExecuteNonQuery("Commit")
    End Sub
    ''' <summary>
    ''' Follows the same path as FixCW_bar but reads m_bar.dat and exports m_bar.csv; the date is at
    ''' columns 46-55 as MM-dd-yyyy.
    ''' </summary>
    Private Sub FixM_bar()
        Dim mobs As List(Of String) = New List(Of String)
        Dim lines As String()
        Dim strCmd As String
        Dim recepient As String
        Dim fileIn As String = "c:\win1010\m_bar.dat"
        Dim fileout As String = PublicFolder & "m_bar.csv"
        If File.Exists(Path.GetFullPath(fileIn)) Then
            dm.ExecuteNonQuery("Begin")
            lines = File.ReadAllLines(fileIn)
            For i As Integer = 0 To lines.Length - 1
                Dim fields As String()
                fields = lines(i).Replace("""", "").Split(","c)
                Dim tenten As String = CStr(Convert.ToInt32(fields(1).Substring(0, 7).Trim))
                Dim call1 As String = fields(1).Substring(7, 10).Trim
                Dim name As String = TitleCase(fields(1).Substring(17, 13).ToLower.Trim())
                Dim county As String = fields(1).Substring(30, 16).Trim()
                Dim clen As Integer = county.Length
                Dim ctx As String = fields(1).Substring(46, 10)
                Dim yr As Integer = Convert.ToInt32(ctx.Substring(6, 4))
                Dim mt As Integer = Convert.ToInt32(ctx.Substring(0, 2))
                Dim dy As Integer = Convert.ToInt32(ctx.Substring(3, 2))
                Dim dx As Date = New Date(yr, mt, dy)
                Dim strsql As String = "select pkey from log where tenten=" & tenten &
                    " and date(date_time)=date('" & dx.ToString("yyyy-MM-dd") & "')"
                Dim recpt As String = dm.ExecuteScalar(strsql)
                If recpt = "" Then Continue For
                ' The day count is added to 31 Dec 1979, so a value of 31 gives 1980-01-31.
                Dim fkey As Integer = Convert.ToInt32(fields(2))
                Dim daysub As DateTime = New DateTime(1979, 12, 31)
                daysub = daysub.AddDays(fkey)
                strCmd = "update m_bar set reckey=" & recpt.ToString & ", submitted=1, submitdate=" & QuotedStr(daysub.ToString("yyyy-MM-dd")) & " where tenten=" & tenten.ToString
                dm.ExecuteNonQuery(strCmd)
            Next
            dm.ExecuteNonQuery("Commit")
            strCmd = "Select * from m_bar"
            Dim mdt As DataTable
            mdt = dm.GetDataTable(strCmd, "m_bar")
            SaveToCSV(mdt, fileout)
        End If

    End Sub

    ''' <summary>
    ''' Rebuilds the 10x award, keyed by tenten alone. Every 10M contact with tenten above 0 is a
    ''' candidate, whatever its mode or callsign.
    ''' </summary>
    Private Sub load_10x_bar()
        Dim cmdstring As String
        Dim strsql As String
        Dim dt As DataTable
        Dim pp As String
        Dim ctytmp As Integer
        Dim ct As String
        Dim pkey As Integer
        Dim tenten As Integer
        Dim tmpbar As List(Of String) = New List(Of String)

        cmdstring = "update log set BAR='-' where BAR !='Y'"
        dm.ExecuteNonQuery(cmdstring)
        ' The brackets are needed because 10x_bar starts with a digit and is not a plain SQLite
        ' identifier; sqlite_sequence stores the name without them.
        cmdstring = "delete from [10x_bar]; update sqlite_sequence SET seq=0 where name = '10x_bar'"
        dm.ExecuteNonQuery(cmdstring)
        cmdstring = "insert into [10x_bar] (tenten,callsign,name,qth,ctxdate) " &
                      "select log.tenten,log.callsign,log.name,log.country,log.date_time " &
                      "from log where log.BAR='Y'"
        dm.ExecuteNonQuery(cmdstring)

        fix10_bar()
        dm.ExecuteNonQuery("Begin Transaction")

        cmdstring = "select * from log where band='10M' and tenten > 0 and BAR !='Y' order by tenten"
        dt = dm.GetDataTable(cmdstring, "10x_bar")
        For Each row As DataRow In dt.Rows
            tenten = CInt(row("tenten"))
            pkey = CInt(row("pkey"))
            Dim band As String = row("band").ToString()

            strsql = "select tenten from [10x_bar] where tenten=" & tenten.ToString()
            ' Example: with rows for tenten 12, 12 and 30 and none of them in 10x_bar, the first
            ' 12 and the 30 get BAR='N' and the second 12 is skipped.
            If dm.ExecuteScalar(strsql) = "" Then
                If tenten = ctytmp Then Continue For
                strsql = "update log set BAR='N' where pkey=" & pkey.ToString()
                dm.ExecuteNonQuery(strsql)
                ctytmp = tenten
                Continue For
            End If
            ctytmp = tenten
        Next

        dm.ExecuteNonQuery("Commit")
    End Sub

    ''' <summary>
    ''' Rebuilds the CW award, keyed by tenten and limited to 10M contacts whose mode is exactly
    ''' 'CW'; its flag column in log is CW.
    ''' </summary>
    Private Sub load_cw_bar()
        Dim cmdstring As String
        Dim strsql As String
        Dim dt As DataTable
        Dim pp As String
        Dim ctytmp As Integer
        Dim ct As String
        Dim pkey As Integer
        Dim tenten As Integer
        Dim tmpbar As List(Of String) = New List(Of String)

        cmdstring = "update log set CW='-' where CW !='Y'"
        dm.ExecuteNonQuery(cmdstring)
        cmdstring = "delete from cw_bar; update sqlite_sequence SET seq=0 where name = 'cw_bar'"
        dm.ExecuteNonQuery(cmdstring)
        cmdstring = "insert into cw_bar (tenten,callsign,name,qth,ctxdate) " &
                      "select log.tenten,log.callsign,log.name,log.country,log.date_time " &
                      "from log where log.CW='Y'"
        dm.ExecuteNonQuery(cmdstring)

        FixCW_bar()

        dm.ExecuteNonQuery("Begin Transaction")
        cmdstring = "select * from log where mode='CW' And band='10M' and tenten>0 and CW !='Y' order by tenten"
        dt = dm.GetDataTable(cmdstring, "CW")
        For Each row As DataRow In dt.Rows
            tenten = CInt(row("tenten"))
            pkey = CInt(row("pkey"))
            strsql = "select tenten from cw_bar where tenten=" & tenten.ToString()
            ' Both tests sit in one If. A repeated tenten is not marked, and ctytmp is still
            ' updated on every row, which gives the same first-row rule the other loaders reach
            ' with Continue For.
            If dm.ExecuteScalar(strsql) = "" And Not (tenten = ctytmp) Then
                strsql = "update log set CW='N' where pkey =" & pkey.ToString()
                dm.ExecuteNonQuery(strsql)
            End If
            ctytmp = tenten
        Next
        dm.ExecuteNonQuery("Commit")
    End Sub

    ''' <summary>
    ''' Reads cw_bar.dat records: tenten in columns 0-6, callsign in 7-16, name in 17-29, qth in
    ''' 30-45 and an MM-dd-yyyy date in 46-55. Only tenten and the date reach the log lookup, and
    ''' matched cw_bar rows are stamped before the whole table is exported to cw_bar.csv.
    ''' </summary>
    Private Sub FixCW_bar()
        Dim cw As List(Of String) = New List(Of String)
        Dim lines As String()
        Dim strCmd As String
        Dim recepient As String
        Dim fileIn As String = "c:\win1010\cw_bar.dat"
        Dim fileout As String = PublicFolder & "cw_bar.csv"
        If File.Exists(Path.GetFullPath(fileIn)) Then
            dm.ExecuteNonQuery("Begin Transaction")
            lines = File.ReadAllLines(fileIn)
            For i As Integer = 0 To lines.Length - 1
                Dim fields As String()
                fields = lines(i).Replace("""", "").Split(","c)
                ' Parsing to Int32 and back removes padding and leading zeros before tenten is put
                ' into SQL. Text that is not digits throws.
                Dim tenten As String = CStr(Convert.ToInt32(fields(1).Substring(0, 7).Trim))
                Dim call1 As String = fields(1).Substring(7, 10).Trim
                Dim name As String = TitleCase(fields(1).Substring(17, 13).ToLower.Trim())
                Dim county As String = fields(1).Substring(30, 16).Trim()
                Dim clen As Integer = county.Length
                Dim ctx As String = fields(1).Substring(46, 10)
                Dim yr As Integer = Convert.ToInt32(ctx.Substring(6, 4))
                Dim mt As Integer = Convert.ToInt32(ctx.Substring(0, 2))
                Dim dy As Integer = Convert.ToInt32(ctx.Substring(3, 2))
                Dim dx As Date = New Date(yr, mt, dy)
                Dim strsql As String = "select pkey from log where tenten=" & tenten &
                    " and date(date_time)=date('" & dx.ToString("yyyy-MM-dd") & "')"
                Dim recpt As String = dm.ExecuteScalar(strsql)
                If recpt = "" Then Continue For
                Dim fkey As Integer = Convert.ToInt32(fields(2))
                Dim daysub As DateTime = New DateTime(1979, 12, 31)
                daysub = daysub.AddDays(fkey)
                ' Rows are matched on tenten alone, so every cw_bar row for that station is
                ' stamped alike.
                strCmd = "update cw_bar set reckey=" & recpt.ToString & ", submitted=1, submitdate='" & daysub.ToString("yyyy-MM-dd") & "' where tenten=" & tenten.ToString
                dm.ExecuteNonQuery(strCmd)
            Next
            dm.ExecuteNonQuery("Commit")
            strCmd = "select * from cw_bar"
            Dim CWdt As DataTable
            CWdt = dm.GetDataTable(strCmd, "cw_bar")
            SaveToCSV(CWdt, fileout)
        End If
    End Sub
    ''' <summary>
    ''' Follows the same path as FixCW_bar but reads 10x_bar.dat. Here the date starts one column
    ''' later, at 47, and a date containing '%' is replaced by 01-01-1979.
    ''' </summary>
    Private Sub fix10_bar()
        Dim bees As List(Of String) = New List(Of String)
        Dim lines As String()
        Dim strCmd As String
        Dim recepient As String
        Dim band As String
        Dim mode As String
        Dim fileIn As String = "c:\win1010\10x_bar.dat"
        Dim fileout As String = PublicFolder & "10x_bar.csv"
        If File.Exists(Path.GetFullPath(fileIn)) Then
            dm.ExecuteNonQuery("Begin")
            lines = File.ReadAllLines(fileIn)
            For i As Integer = 0 To lines.Length - 1
                Dim fields As String()
                fields = lines(i).Replace("""", "").Split(","c)
                Dim tenten As String = CStr(Convert.ToInt32(fields(1).Substring(0, 7).Trim))
                Dim call1 As String = fields(1).Substring(7, 10).Trim
                Dim name As String = TitleCase(fields(1).Substring(17, 13).ToLower.Trim())
                Dim county As String = fields(1).Substring(30, 16).Trim()
                Dim clen As Integer = county.Length
                Dim ctx As String = fields(1).Substring(47, 10)
                ' The replacement keeps the four-digit MM-dd-yyyy shape the parsing below expects,
                ' so such records match contacts logged on 1 January 1979.
                If ctx.Contains("%") Then ctx = "01-01-1979"
                Dim yr As Integer = Convert.ToInt32(ctx.Substring(6, 4))
                Dim mt As Integer = Convert.ToInt32(ctx.Substring(0, 2))
                Dim dy As Integer = Convert.ToInt32(ctx.Substring(3, 2))
                Dim dx As DateTime = New DateTime(yr, mt, dy)
                Dim strsql As String = "select pkey from log where tenten=" & tenten &
                    " and date(date_time)=date('" & dx.ToString("yyyy-MM-dd") & "')"
                Dim recpt As String = dm.ExecuteScalar(strsql)
                If recpt = "" Then Continue For
                Dim fkey As Integer = Convert.ToInt32(fields(2))
                Dim daysub As DateTime = New DateTime(1979, 12, 31)
                daysub = daysub.AddDays(fkey)
                ' The table name is bracketed here too, and the update matches on tenten only.
                strCmd = "update [10x_bar] set reckey=" & recpt.ToString & ", submitted=1, submitdate='" & daysub.ToString("yyyy-MM-dd") & "' where tenten=" & tenten.ToString
                dm.ExecuteNonQuery(strCmd)

            Next
            dm.ExecuteNonQuery("Commit")
            strCmd = "select * from [10x_bar]"
            Dim tendt As DataTable
            tendt = dm.GetDataTable(strCmd, "10x_bar")
            SaveToCSV(tendt, fileout)

        End If

    End Sub

End Class
