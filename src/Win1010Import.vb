' Imports fixed-length binary data files from a chosen folder (C:\Win1010 by default) into SQLite
' tables. The path properties keep each backing field and its text box in step. The Import button
' loads the county name list first, then runs each importer whose path is non-empty, then copies
' note files to PublicFolder. Each importer reads whole records in a loop, decodes fields by byte
' offset, builds a row object and inserts it, updating a progress bar and calling
' Application.DoEvents so the form keeps repainting. The CH95 and log importers share GetDateTime,
' GetMode, FileRecord and the county list.
Option Explicit On 
Imports VB = Microsoft.VisualBasic
Imports System.IO
Imports System.Data.SqlClient
Imports System.Data.SQLite
Imports System.Text.RegularExpressions
Public Class Win1010Import
    Dim isContestMode As Boolean = False
    ''' <summary>
    ''' Path.GetFullPath gives the base folder for the default data files, the county list and the
    ''' chnotes folder, and every folder dialog opens here.
    ''' </summary>
    Dim DefaultPath As String = Path.GetFullPath("C:\Win1010")
    ''' <summary>
    ''' Filled by btnImport_Click from counties.txt or county.txt, one county per line; a one-based
    ''' county number n in a record reads line n-1, so county 3 reads countylist(2).
    ''' </summary>
    Dim countylist() As String
    Private mch95path As String
    Private mlogpath As String
    Private mdb95path As String
    Private momxylpath As String
    Private mcontestpath As String
    ''' <summary>
    ''' Each path setter also writes its text box, so the field and the box agree whether the value
    ''' comes from code, a folder dialog or a Leave handler.
    ''' </summary>
    Public Property CH95Path() As String
        Get
            Return mch95path
        End Get
        Set(ByVal value As String)
            mch95path = value
            edCh95Path.Text = value
        End Set
    End Property
    Public Property LogPath() As String
        Get
            Return mlogpath
        End Get

        Set(ByVal value As String)
            mlogpath = value
            edLogPath.Text = value
        End Set
    End Property
    Public Property DB95Path() As String
        Get
            Return mdb95path
        End Get
        Set(ByVal value As String)
            mdb95path = value
            edDB95Path.Text = value
        End Set
    End Property
    Public Property OMXYLPath() As String
        Get
            Return momxylpath
        End Get
        Set(ByVal value As String)
            momxylpath = value
            edOMXYLPath.Text = value
        End Set
    End Property
    ''' <summary>
    ''' Setting this path also rebuilds the contest file list, and ImportContest95 imports from that
    ''' list rather than from the folder itself.
    ''' </summary>
    Public Property ContestPath() As String
        Get
            Return mcontestpath
        End Get
        Set(ByVal value As String)
            mcontestpath = value
            edContestPath.Text = value
            FileListBox1.Items.Clear()
            ' Only *.Q95 files are listed, so every entry has a dot for ImportContest95 to cut the
            ' extension at. A folder that does not exist, or an empty box, leaves the list empty.
            Dim filenames() As String = If(Directory.Exists(value), Directory.GetFiles(value, "*.Q95"), New String() {})
            For Each fname In filenames
                ' Directory.GetFiles returns the folder, a separator and the name, so skipping
                ' Length+1 characters leaves the bare name: with "C:\Win1010" (10 characters),
                ' "C:\Win1010\SPRING.Q95" becomes "SPRING.Q95".
                FileListBox1.Items.Add(fname.Substring(mcontestpath.Length + 1))

            Next
        End Set
    End Property

    ''' <summary>
    ''' Only data files that already exist in the default folder are prefilled, so a missing one
    ''' leaves its path empty and btnImport_Click skips it; the contest folder is set
    ''' unconditionally so its list fills at start.
    ''' </summary>
    Private Sub Win1010Import_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        BackColor = FormColor
        ForeColor = LabelColor
        If File.Exists(DefaultPath & "\ch95.dat") Then CH95Path = DefaultPath & "\ch95.dat"
        If File.Exists(DefaultPath & "\log.dat") Then LogPath = DefaultPath & "\log.dat"
        If File.Exists(DefaultPath & "\db95.dat") Then DB95Path = DefaultPath & "\db95.dat"
        If File.Exists(DefaultPath & "\omxyl.dat") Then OMXYLPath = DefaultPath & "\omxyl.dat"
        ContestPath = DefaultPath

    End Sub

    ''' <summary>
    ''' The dialog picks a folder, not a file, and the fixed file name is appended whether or not
    ''' that file exists there.
    ''' </summary>
    Private Sub btnCH95_Click(sender As Object, e As EventArgs) Handles btnCH95.Click
        FolderBrowserDialog1.SelectedPath = DefaultPath
        If FolderBrowserDialog1.ShowDialog(Me) = DialogResult.OK Then CH95Path = FolderBrowserDialog1.SelectedPath & "\ch95.dat"

    End Sub

    Private Sub btnLog_Click(sender As Object, e As EventArgs) Handles btnLog.Click
        FolderBrowserDialog1.SelectedPath = DefaultPath
        If FolderBrowserDialog1.ShowDialog(Me) = DialogResult.OK Then LogPath = FolderBrowserDialog1.SelectedPath & "\log.dat"


    End Sub

    Private Sub btnDB95_Click(sender As Object, e As EventArgs) Handles btnDB95.Click
        FolderBrowserDialog1.SelectedPath = DefaultPath
        If FolderBrowserDialog1.ShowDialog(Me) = DialogResult.OK Then DB95Path = FolderBrowserDialog1.SelectedPath & "\db95.dat"
    End Sub

    Private Sub btnOMXYL_Click(sender As Object, e As EventArgs) Handles btnOMXYL.Click
        FolderBrowserDialog1.SelectedPath = DefaultPath
        If FolderBrowserDialog1.ShowDialog(Me) = DialogResult.OK Then OMXYLPath = FolderBrowserDialog1.SelectedPath & "\omxyl.dat"
    End Sub

    Private Sub btnContest_Click(sender As Object, e As EventArgs) Handles btnContest.Click
        FolderBrowserDialog1.SelectedPath = DefaultPath
        If FolderBrowserDialog1.ShowDialog(Me) = DialogResult.OK Then ContestPath = FolderBrowserDialog1.SelectedPath

    End Sub

    ''' <summary>
    ''' Rebuilds the DB95 table from 37-byte records: a 4-byte number, then callsign, name and QTH
    ''' as 6, 12 and 15 single-byte characters (4+6+12+15 = 37).
    ''' </summary>
    Private Sub ImportDB95()

        Dim db95Rec As New TDB95
        If Not dm.TableExists("DB95") Then
            dm.ExecuteNonQuery("CREATE TABLE [DB95] ([pkey] INTEGER PRIMARY KEY AUTOINCREMENT, [TENTEN] INTEGER, [CALLSIGN] VARCHAR(6),[NAME] VARCHAR(12), [QTH] VARCHAR(15))")
        Else
            ' Resetting the sqlite_sequence row after deleting makes the next AUTOINCREMENT pkey
            ' start again at 1.
            Dim icmd As String = "Delete from DB95;UPDATE sqlite_sequence SET seq = 0 WHERE name = 'DB95'"
            Dim result = dm.ExecuteNonQuery(icmd)
        End If
        dm.ExecuteNonQuery("Begin Transaction")
        Using fs = New FileStream(DB95Path, FileMode.Open, FileAccess.Read, FileShare.None)
            ' Integer division gives the count of whole records, for example a 3700-byte file
            ' gives 100.
            ProgDB95.Maximum = fs.Length \ 37
            Dim callsign As String
            Dim name As String
            Dim qth As String
            Dim tenten As Integer
            Dim bytesRead As Integer
            Dim p As Integer
            Dim data As Byte()
            ReDim data(36)
            Dim icmd As String

            ' Read returns the number of bytes it got, and the loop ends when it returns 0 at end
            ' of file.
            While fs.Read(data, 0, data.Length) > 0
                tenten = BitConverter.ToInt32(data, 0)
                callsign = ""
                ' Each byte becomes one character through Chr, so the three loops copy offsets
                ' 4-9, 10-21 and 22-36 in turn before trimming.
                For p = 0 To 5
                    callsign += Chr(data(p + 4))
                Next
                name = ""
                For p = 0 To 11
                    name += Chr(data(p + 10))
                Next
                qth = ""
                For p = 0 To 14
                    qth += Chr(data(p + 22))
                Next
                callsign = callsign.Trim
                name = name.Trim
                qth = qth.Trim
                ' Records whose number is zero are not inserted, but they still move the progress
                ' bar so it reaches its maximum.
                If tenten <> 0 Then
                    icmd = "insert into db95 (TENTEN,CALLSIGN,NAME,QTH) values ($TENTEN,$CALLSIGN,$NAME,$QTH)"
                    Dim cmd As New SQLiteCommand(dm.Cnn) With {
                         .CommandText = icmd
                     }
                    cmd.Parameters.AddWithValue("TENTEN", tenten)
                    cmd.Parameters.AddWithValue("CALLSIGN", callsign)
                    cmd.Parameters.AddWithValue("NAME", name)
                    cmd.Parameters.AddWithValue("QTH", qth)
                    cmd.ExecuteNonQuery()
                End If
                bytesRead += 1
                ProgDB95.Value += 1
                ' DoEvents lets the form repaint and handle input between records while the import
                ' runs on the UI thread.
                Application.DoEvents()
            End While
            ' The Commit closes the transaction opened before the file was read, so all inserts of
            ' this file are grouped.
            dm.ExecuteNonQuery("Commit")
        End Using

    End Sub
    ''' <summary>
    ''' Reads 8-byte records of two 4-byte integers into the Pair1 and Pair2 columns of OMXYL;
    ''' unlike the other importers it neither creates nor empties the table and sends no Begin
    ''' Transaction, so rows add to what the table already holds.
    ''' </summary>
    Private Sub ImportOMXYL()
        Dim omxyl As New TOMXYL
        Using fs = New FileStream(OMXYLPath, FileMode.Open, FileAccess.Read, FileShare.None)
            ProgOMXYL.Maximum = fs.Length \ 8
            Dim data As Byte()
            ReDim data(7)
            While fs.Read(data, 0, data.Length) > 0
                omxyl.par1 = BitConverter.ToInt32(data, 0)
                omxyl.part2 = BitConverter.ToInt32(data, 4)
                Dim cmd As New SQLiteCommand("insert into OMXYL (Pair1,Pair2) values ($p1,$p2)", dm.Cnn)
                cmd.Parameters.AddWithValue("p1", omxyl.par1)
                cmd.Parameters.AddWithValue("p2", omxyl.part2)
                cmd.ExecuteNonQuery()
                ProgOMXYL.Value += 1
                Application.DoEvents()
            End While

        End Using

    End Sub
    ''' <summary>
    ''' Reads 105-byte daily log records through ParseDaily and maps each into the same TCH95db
    ''' shape the CH95 import uses, so both land in the log table through FileRecord.
    ''' </summary>
    Private Sub ImportLog95()

        Dim daily As New TDaily
        dm.ExecuteNonQuery("Begin Transaction")
        Using fs = New FileStream(LogPath, FileMode.Open, FileAccess.Read, FileShare.None)
            ProgDaily.Maximum = fs.Length \ 105
            Dim qth As String
            Dim data As Byte()
            Dim bytesread As Integer
            ReDim data(104)
            While fs.Read(data, 0, data.Length) > 0
                Dim rec As New TCH95db
                daily = ParseDaily(data)
                rec.callsign = New String(daily.callsign).Trim
                rec.name = TitleCase(New String(daily.name).Trim)
                rec.prefix = GetPrefix(rec.callsign)
                qth = New String(daily.qth).Trim
                ' A two-character QTH is taken as a US state with DXCC 291; anything else is
                ' resolved to a country from the callsign and then to its DXCC number.
                If qth.Length = 2 Then
                    rec.state = qth
                    rec.country = "United States"
                    rec.dxcc = 291
                Else
                    rec.country = LocateCountry(rec.callsign)
                    rec.dxcc = GetDXCC(rec.country)
                End If
                ' County 0 means no county; any other value is a one-based index into countylist.
                If daily.county <> 0 Then rec.county = TitleCase(countylist(daily.county - 1).Trim.ToLower)
                rec.city = TitleCase(New String(daily.city).Trim.ToLower)
                rec.mode = GetMode(daily.mode)
                rec.rstr = daily.rstr
                rec.rsts = daily.rsts
                rec.tenten = daily.tenten
                rec.vp = daily.vp
                rec.band = GetBand(daily.band)
                rec.qsl = daily.qsl
                rec.epc = daily.epc
                rec.p070 = daily.p070
                ' Fields the daily format does not carry get fixed defaults: "0" for the
                ' confirmation flags and "-" for the marker columns.
                rec.qrz = "0"
                rec.eqsl = "0"
                rec.eqsl = "0"
                rec.pxbar = "-"
                ' A "/M" anywhere in the callsign marks the contact as mobile.
                If rec.callsign.Contains("/M") Then
                    rec.mobile = "Y"
                Else
                    rec.mobile = ""
                End If
                rec.newcty = "-"
                rec.newco = "-"
                rec.bar = "-"
                rec.cobar = "-"
                rec.vpbar = "-"
                rec.mbar = "-"
                rec.cw = "-"
                rec.cc = "-"
                rec.dxbar = "-"
                rec.digbar = "-"
                rec.qsonote = ""
                rec.date_time = GetDateTime(daily._date, daily._time)
                ' GetDateTime counts days from 12/31/1979, and 1970-1979 holds 3652 days, so any
                ' day offset below -3652 lands before this cutoff and is replaced with 12/31/1970
                ' 00:00:01.
                Dim t As Date = #12/31/1969#
                If rec.date_time < t Then
                    rec.date_time = #12/31/1970 12:00:01 AM#
                    Dim msg = "The following record from the CH95 file has a bad or mangled date.  It has been change to 12/31/1970." & vbCrLf &
                        "Record number: " & bytesread & vbCrLf &
                        "Ten-Ten Number: " & rec.tenten & "Callsign: " & rec.callsign & "Name: " & rec.name

                End If
                ' With cbdupes checked, a record is filed only if no log row has the same
                ' callsign, number, mode, band and calendar day; unchecked, every record is filed.
                If cbdupes.Checked Then
                    Dim cmdtext As String = "select * from log where Callsign = $callsign and TenTen=$tenten and Mode=$mode and Band=$band and date(Date_Time)=date($date_time)"
                    Dim cmd As New SQLiteCommand(dm.Cnn) With {
                        .CommandText = cmdtext
                    }
                    cmd.Parameters.AddWithValue("callsign", rec.callsign)
                    cmd.Parameters.AddWithValue("tenten", rec.tenten)
                    cmd.Parameters.AddWithValue("mode", rec.mode)
                    cmd.Parameters.AddWithValue("band", rec.band)
                    ' The date is passed as yyyy-MM-dd so SQLite date() on both sides compares
                    ' whole days and ignores the time.
                    cmd.Parameters.AddWithValue("date_time", rec.date_time.ToString("yyyy-MM-dd"))

                    Dim reader As SQLiteDataReader = cmd.ExecuteReader()
                    Dim _dt As DataTable = New DataTable()
                    _dt.Load(reader)
                    _dt.TableName = "log"
                    reader.Close()
                    If _dt.Rows.Count = 0 Then FileRecord(rec)
                Else
                    FileRecord(rec)
                End If
                ' The bar is set from the counter before it is incremented, so after the k-th
                ' record (counting from 0) it shows k.
                ProgDaily.Value = bytesread
                bytesread += 1
                Application.DoEvents()
            End While
            dm.ExecuteNonQuery("Commit")
        End Using
    End Sub
    ''' <summary>
    ''' Decodes one 105-byte daily record: four text fields at 0, 10, 22 and 37 (10, 12, 15 and 15
    ''' bytes), binary numbers from offset 52, single-byte codes at 62, 69 and 100, a 28-byte info
    ''' text at 70, and the last Int16 at 103-104.
    ''' </summary>
    Private Function ParseDaily(data() As Byte) As TDaily

        Dim theDailydata As New TDaily
        With theDailydata
            .callsign = System.Text.Encoding.UTF8.GetString(data, 0, 10)
            .name = System.Text.Encoding.UTF8.GetString(data, 10, 12)
            .qth = System.Text.Encoding.UTF8.GetString(data, 22, 15)
            .city = System.Text.Encoding.UTF8.GetString(data, 37, 15)
            ' ToInt16 is signed, so a stored value above 32767 comes back negative; this matters
            ' for the date field read the same way at offset 60.
            .county = BitConverter.ToInt16(data, 52)
            .tenten = BitConverter.ToInt32(data, 54)
            .vp = BitConverter.ToInt16(data, 58)
            ._date = BitConverter.ToInt16(data, 60)
            .qsl = Chr(data(62))
            ._time = BitConverter.ToInt16(data, 63)
            .rstr = BitConverter.ToInt16(data, 65)
            .rsts = BitConverter.ToInt16(data, 67)
            .mode = Chr(data(69))
            .info = System.Text.Encoding.UTF8.GetString(data, 70, 28)
            .epc = BitConverter.ToInt16(data, 98)
            .note = Chr(data(100))
            .band = BitConverter.ToInt16(data, 101)
            .p070 = BitConverter.ToInt16(data, 103)
        End With

        Return theDailydata
    End Function

    ''' <summary>
    ''' Reads 90-byte CH95 records through ParseCH95, takes the country name from the country table
    ''' by the record's own DXCC number, and files each through FileRecord; the transaction spans
    ''' the whole file.
    ''' </summary>
    Private Sub ImportCH95()
        Dim ch95 As tch95
        Dim countyname As String = ""
        dm.ExecuteNonQuery("Begin Transaction")
        Using fs = New FileStream(CH95Path, FileMode.Open, FileAccess.Read, FileShare.None)
            ProgCH95.Maximum = fs.Length \ 90
            Dim countynumber As Integer
            Dim data As Byte()
            Dim bytesread As Integer
            ReDim data(89)

            While fs.Read(data, 0, data.Length) > 0
                Dim rec As New TCH95db
                With rec
                    ch95 = New tch95
                    ch95 = ParseCH95(data)
                    rec.callsign = New String(ch95.callsign).Trim
                    rec.prefix = GetPrefix(rec.callsign)
                    ' Mobile is decided from the callsign here, replacing the mobile byte
                    ' ParseCH95 read from offset 70.
                    If rec.callsign.Contains("/M") Then
                        ch95.mobile = "Y"
                    Else
                        ch95.mobile = "N"

                    End If
                    rec.name = TitleCase(New String(ch95.name).Trim)

                    rec.dxcc = ch95.dxcc
                    ' The DXCC value is an integer, so concatenating it into the SQL gives plain
                    ' digits such as "dxcc=291".
                    Dim sql = "select name from country where dxcc=" & rec.dxcc.ToString
                    Dim result As String = dm.ExecuteScalar(sql)
                    rec.country = result
                    If rec.dxcc = 291 Then
                        rec.state = New String(ch95.qth).Trim
                        countynumber = ch95.county
                        If countynumber <> 0 Then rec.county = TitleCase(countylist(countynumber - 1).Trim.ToLower)
                        Dim _temp = New String(ch95.city)
                        ' Only the US branch strips NUL characters from the city before testing it
                        ' for blank.
                        Dim temp = _temp.Replace(Chr(0), "")
                        If temp.Trim <> "" Then rec.city = TitleCase(temp.Trim)
                    Else
                        rec.state = ""
                        Dim _temp = New String(ch95.city)
                        If _temp.Trim <> "" Then rec.city = TitleCase(_temp.Trim)

                        rec.county = ""
                    End If
                    rec.mode = GetMode(ch95.mode)
                    rec.rstr = ch95.rstr
                    rec.rsts = ch95.rsts
                    rec.tenten = ch95.tenten
                    rec.vp = ch95.vp
                    rec.pxbar = ch95.pxbar
                    rec.mobile = ch95.mobile
                    rec.newco = ch95.newco
                    rec.newcty = ch95.newcty
                    rec.bar = ch95.bar
                    rec.qsl = ch95.qsl
                    rec.cobar = ch95.cobar
                    rec.vpbar = ch95.vpbar
                    rec.mbar = ch95.mbar
                    rec.cw = ch95.cw
                    rec.cc = ch95.cc
                    rec.dxbar = ch95.dxbar
                    rec.digbar = ch95.digbar
                    ' The CH95 record has no band field, so every row from it is stored as 10M.
                    rec.band = "10M"
                    rec.qrz = "0"
                    rec.eqsl = "0"
                    rec.eqsl = "0"
                    rec.qsonote = ""
                    rec.date_time = GetDateTime(ch95._date, ch95._time)
                    Dim t As Date = #12/31/1969#
                    If rec.date_time < t Then
                        rec.date_time = #12/31/1970 12:00:01 AM#
                        Dim msg = "The following record from the CH95 file has a bad or mangled date.  It has been change to 12/31/1970." & vbCrLf &
                        "Record number: " & bytesread & vbCrLf &
                        "Ten-Ten Number: " & rec.tenten & "Callsign: " & rec.callsign & "Name: " & rec.name

                    End If
                    FileRecord(rec)

                End With
                ProgCH95.Value = bytesread
                bytesread += 1
                Application.DoEvents()
            End While
        End Using

        dm.ExecuteNonQuery("Commit")
    End Sub
    ''' <summary>
    ''' Decodes one 90-byte CH95 record: the same four text fields as the daily layout at 0-51, then
    ''' single-byte flags and codes mixed with Int16 values, a 4-byte number at 55-58, the DXCC
    ''' Int16 at 78-79, and five one-byte aux fields at 85-89.
    ''' </summary>
    Private Function ParseCH95(data() As Byte) As tch95

        Dim theRecord As New tch95
        With theRecord
            .callsign = System.Text.Encoding.UTF8.GetString(data, 0, 10)
            .name = System.Text.Encoding.UTF8.GetString(data, 10, 12)
            .qth = System.Text.Encoding.UTF8.GetString(data, 22, 15)
            .city = System.Text.Encoding.UTF8.GetString(data, 37, 15)
            .mbar = Chr(data(52))
            .county = BitConverter.ToInt16(data, 53)
            .tenten = BitConverter.ToInt32(data, 55)
            .vp = BitConverter.ToInt16(data, 59)
            .bar = Chr(data(61))
            .cobar = Chr(data(62))
            .pxbar = Chr(data(63))
            .vpbar = Chr(data(64))
            .newco = Chr(data(65))
            .newcty = Chr(data(66))
            ._date = BitConverter.ToInt16(data, 67)
            .qsl = Chr(data(69))
            .mobile = Chr(data(70))
            ._time = BitConverter.ToInt16(data, 71)
            .rstr = BitConverter.ToInt16(data, 73)
            .rsts = BitConverter.ToInt16(data, 75)
            .mode = Chr(data(77))
            .dxcc = BitConverter.ToInt16(data, 78)
            .note = Chr(data(80))
            .cw = Chr(data(81))
            .dxbar = Chr(data(82))
            .cc = Chr(data(83))
            .digbar = Chr(data(84))
            .aux1 = Chr(data(85))
            .aux2 = Chr(data(86))
            .aux3 = Chr(data(87))
            .aux4 = Chr(data(88))
            .aux5 = Chr(data(89))

        End With

        Return theRecord

    End Function
    ''' <summary>
    ''' Turns a day count from 12/31/1979 and an HHMM integer into a DateTime; a time of 0 becomes
    ''' 1, that is 00:01. For example _date 1 and _time 930 pad to "0930", giving 9 hours and 30
    ''' minutes, so 1/1/1980 09:30.
    ''' </summary>
    Private Function GetDateTime(_date As Integer, _time As Integer) As DateTime
        If _time = 0 Then _time = 1
        Dim rdgdate As DateTime
        Dim dt As String
        Dim hr As Integer
        Dim m As Integer
        Dim d As Integer
        ' Contest dates arrive as unsigned 0-65535 values built from two bytes, so values above
        ' 32767 are folded back to negative: 65535 gives -1, which is 12/30/1979.
        If _date > 32767 Then
            d = _date - 65536
        Else
            d = _date
        End If
        ' Padding to four digits lets times before 10:00 split correctly, for example 5 becomes
        ' "0005", which is 00:05.
        dt = _time.ToString.PadLeft(4, "0"c)
        hr = Convert.ToInt32(dt.Substring(0, 2))
        m = Convert.ToInt32(dt.Substring(2, 2))

        rdgdate = #12/31/1979#
        rdgdate = rdgdate.AddDays(d)
        rdgdate = rdgdate.AddHours(hr)
        rdgdate = rdgdate.AddMinutes(m)

        Return rdgdate
    End Function
    ''' <summary>
    ''' Maps the one-character mode code from the data files to a mode name; any unlisted code,
    ''' including a blank byte, gives SSB.
    ''' </summary>
    Private Function GetMode(_mode As Char) As String
        Dim Mode As String
        Select Case _mode
            Case "1"c
                Mode = "AMTOR"
            Case "G"c
                Mode = "GTOR"
            Case "T"c
                Mode = "TOR"
            Case "2"c
                Mode = "THROB"
            Case "M"c
                Mode = "MFSK16"
            Case "O"c
                Mode = "OLIVA"
            Case "3"c
                Mode = "CLOVER"
            Case "4"c
                Mode = "PACTOR"
            Case "5"c
                Mode = "PACKET"
            Case "H"c
                Mode = "HELLS"
            Case "J"c
                Mode = "JT65"
            Case "9"c
                Mode = "JT9"
            Case "6"c
                Mode = "PSK63"
            Case "7"c
                Mode = "PSK125"
            Case "8"c
                Mode = "FT8"
            Case "C"c
                Mode = "CW"
            Case "R"c
                Mode = "RTTY"
            Case "A"c
                Mode = "AM"
            Case "F"c
                Mode = "FM"
            Case "P"c
                Mode = "PSK31"
            Case Else
                Mode = "SSB"
        End Select
        Return Mode
    End Function
    ''' <summary>
    ''' Builds the 34-column insert for the log table with $-named placeholders and hands it, with
    ''' the record, to dm.LogCmdInsert; Grid and LOTW are listed though this form never sets those
    ''' fields on rec.
    ''' </summary>
    Private Sub FileRecord(rec As TCH95db)
        Dim cmdtext As String = ""
        cmdtext = "insert into log (Date_Time,Callsign,Name,Country,State,City,County,Grid,Band,Mode,RSTR,RSTS,TenTen,VP,EPC,P070,DXCC,PXBAR,MOBILE,NEWCO,NEWCTY,BAR,QSL,EQSL,LOTW,COBAR,VPBAR,MBAR,CW,DXBAR,DIGBAR,QSONOTE,QRZ,PFX) VALUES($Date_Time,$Callsign,$Name,$Country,$State,$City,$County,$Grid,$Band,$Mode,$RSTR,$RSTS,$TenTen,$VP,$EPC,$P070,$DXCC,$PXBAR,$MOBILE,$NEWCO,$NEWCTY,$BAR,$QSL,$EQSL,$LOTW,$COBAR,$VPBAR,$MBAR,$CW,$DXBAR,$DIGBAR,$QSONOTE,$QRZ,$PFX)"

        dm.LogCmdInsert(cmdtext, rec)
    End Sub

    ''' <summary>
    ''' The table name cannot be a SQL parameter, so it is spliced in for %%%; ImportContest95 has
    ''' already replaced non-word characters in it with underscores.
    ''' </summary>
    Private Sub FileContest(rec As Tq95db, tablename As String)
        Dim cmdtext As String = ""
        cmdtext = "insert into %%% (Date_Time,Callsign,Name,Country,State,County,Grid,DXCC,TenTen,P070,EPC,Mode,Points,VP) Values($Date_Time,$Callsign,$Name,$Country,$State,$County,$Grid,$DXCC,$TenTen,$P070,$EPC,$Mode,$Points,$VP)".Replace("%%%", tablename)
        dm.InsertContestRecord(cmdtext, rec)
    End Sub

    ''' <summary>
    ''' Maps a band number in metres or MHz to its label: 75 and 80 both give 80M, 220 gives 1.25M,
    ''' 440 gives 70cm and 1296 gives 23cm; any other value falls back to 10M.
    ''' </summary>
    Private Function GetBand(band As Integer) As String
        Dim iband As String
        Select Case band
            Case 160
                iband = "160M"
            Case 75, 80
                iband = "80M"
            Case 60
                iband = "60M"
            Case 40
                iband = "40M"
            Case 30
                iband = "30M"
            Case 20
                iband = "20M"
            Case 17
                iband = "17M"
            Case 15
                iband = "15M"
            Case 12
                iband = "12M"
            Case 10
                iband = "10M"
            Case 6
                iband = "6M"
            Case 4
                iband = "4M"
            Case 2
                iband = "2M"
            Case 220
                iband = "1.25M"
            Case 440
                iband = "70cm"
            Case 1296
                iband = "23cm"
            Case Else
                iband = "10M"
        End Select
        Return iband
    End Function


    ''' <summary>
    ''' The county list is loaded first because the CH95 and log imports index it; counties.txt is
    ''' preferred over county.txt, and if neither exists nothing is imported.
    ''' </summary>
    Private Sub btnImport_Click(sender As Object, e As EventArgs) Handles btnImport.Click
        If File.Exists(DefaultPath & "\counties.txt") Then
            countylist = File.ReadAllLines(DefaultPath & "\counties.txt")
        ElseIf File.Exists(DefaultPath & "\county.txt") Then
            countylist = File.ReadAllLines(DefaultPath & "\county.txt")

        Else
            MessageBox.Show(Me, "The county file is missing from " & DefaultPath & ". This process is terminated", "Missing Fille", MessageBoxButtons.OK, MessageBoxIcon.Hand)
            Exit Sub
        End If

        ' The importers run in this order, and each is skipped when its path is empty.
        If CH95Path <> "" Then ImportCH95()
        If LogPath <> "" Then ImportLog95()
        If DB95Path <> "" Then ImportDB95()
        If OMXYLPath <> "" Then ImportOMXYL()
        If ContestPath <> "" Then ImportContest95()
        Dim notesdir = DefaultPath & "\chnotes\"
        Dim targetdirect = PublicFolder
        'copy chnotes to public folder

        If Directory.Exists(notesdir) Then
            ' Note files are found in all subfolders but copied flat into PublicFolder by name
            ' with overwrite, so two files with the same name end up as whichever is copied last.
            For Each fileName In Directory.GetFiles(notesdir, "*.not", SearchOption.AllDirectories)
                If File.Exists(fileName) Then
                    File.Copy(fileName, Path.Combine(targetdirect, Path.GetFileName(fileName)), True)
                End If
            Next
        End If

        MessageBox.Show(Me, "Import process is complete.  Exit the program and restart")
    End Sub
    ''' <summary>
    ''' Imports each listed .Q95 file into its own table named from the file, dropping and
    ''' recreating that table first, so a rerun replaces earlier contest data; each file gets its
    ''' own transaction.
    ''' </summary>
    Private Sub ImportContest95()
        Dim fn As String = ""
        Dim _temp As String = ""
        Dim contestTableName As String = ""
        For i As Integer = 0 To FileListBox1.Items.Count - 1
            ' Selecting each entry in turn both reads its name and shows in the list which file is
            ' being imported.
            FileListBox1.SelectedIndex = i
            _temp = FileListBox1.SelectedItem

            ' The name before the first dot has non-word characters turned into underscores and
            ' gets a prefix, for example "Spring-Run.Q95" becomes "Q95_Spring_Run".
            contestTableName = "Q95_" & Regex.Replace(_temp.Substring(0, _temp.IndexOf(".")), "\W", "_")

            fn = ContestPath & "\" & _temp
            Dim sql = "Drop table if exists '" & contestTableName & "'"
            dm.ExecuteNonQuery(sql)

            sql = "CREATE TABLE [%%%] ([pkey] INTEGER PRIMARY KEY AUTOINCREMENT,[Date_Time] DATETIME,[Callsign] VARCHAR(10),[Name] VARCHAR(15),[Country] VARCHAR(50),[State] VARCHAR(30),[County] VARCHAR(50),[Grid] VARCHAR(6),[DXCC] INTEGER,[TenTen] INTEGER,[P070] INTEGER,[EPC] INTEGER,[Mode] VARCHAR(10),[Points] INTEGER,[VP] INTEGER);".Replace("%%%", contestTableName)
            dm.ExecuteNonQuery(sql)
            dm.ExecuteNonQuery("Begin Transaction")
            ProgContest.Value = 0

            Using fs = New FileStream(fn, FileMode.Open, FileAccess.Read, FileShare.None)
                ' Contest records are 60 bytes, so the bar's maximum is the count of whole records
                ' in the file.
                ProgContest.Maximum = fs.Length \ 60
                Dim data(59) As Byte
                Dim record As New Tq95

                While fs.Read(data, 0, data.Length) > 0
                    ' The date is two bytes, low byte first, read as unsigned, so it ranges
                    ' 0-65535; GetDateTime folds the upper half to negative day counts.
                    record._date = data(0) + data(1) * 256
                    record._time = System.Text.Encoding.UTF8.GetString(data, 2, 5).Trim
                    ' A blank time becomes "00:01", so the record passes the colon check below.
                    If record._time = "" Then record._time = "00:01"
                    record.callsign = System.Text.Encoding.UTF8.GetString(data, 7, 10).Trim
                    record.name = System.Text.Encoding.UTF8.GetString(data, 17, 12).Trim
                    record.qth = System.Text.Encoding.UTF8.GetString(data, 29, 15).Trim
                    record.tenten = System.BitConverter.ToInt32(data, 44)
                    record.p070 = System.BitConverter.ToInt16(data, 48)
                    record.epc = System.BitConverter.ToInt16(data, 50)
                    record.points = System.BitConverter.ToInt16(data, 52)
                    record.mode = Chr(data(54))
                    record.aux = BitConverter.ToInt32(data, 55)

                    ' Records whose time text has no colon are skipped and do not advance the
                    ' progress bar.
                    If record._time.Contains(":") Then
                        'got a good record
                        Dim rec As New Tq95db
                        Dim sTime = record._time
                        ' The hh:mm text becomes the HHMM integer GetDateTime expects, for example
                        ' "14:05" gives 14*100+5 = 1405.
                        Dim hr As Integer = Convert.ToInt32(sTime.Substring(0, 2))
                        Dim min As Integer = Convert.ToInt32(sTime.Substring(3, 2))
                        rec.date_time = GetDateTime(record._date, hr * 100 + min)
                        rec.callsign = New String(record.callsign).Trim
                        rec.name = TitleCase(New String(record.name).Trim)
                        Dim _qth = New String(record.qth).Trim
                        If _qth.Length = 2 Then
                            rec.state = _qth
                            rec.country = "United States"
                            rec.dxcc = 291
                        ElseIf rec.callsign.StartsWith("VA") Or rec.callsign.StartsWith("VE") Or rec.callsign.StartsWith("VO") Or rec.callsign.StartsWith("VY") Then
                            rec.state = Globalization.CultureInfo.CurrentCulture.TextInfo.ToTitleCase(_qth.ToLower)
                            rec.country = "Canada"
                            rec.dxcc = 1
                        Else
                            rec.country = Globalization.CultureInfo.CurrentCulture.TextInfo.ToTitleCase(_qth.ToLower)
                            rec.state = ""
                            rec.dxcc = GetDXCC(rec.country)
                        End If
                        rec.tenten = record.tenten
                        rec.vp = 0
                        rec.epc = record.epc
                        rec.p070 = record.p070
                        rec.mode = GetMode(record.mode)
                        rec.points = record.points
                        FileContest(rec, contestTableName)
                        ProgContest.Value += 1
                        Application.DoEvents()
                    End If
                End While


            End Using
            ' Each contest file is committed on its own, after its Using block has closed the
            ' file.
            dm.ExecuteNonQuery("Commit")

        Next

    End Sub

    ''' <summary>
    ''' Leaving a path box pushes its text back through the property, which for the contest path
    ''' also rebuilds the file list.
    ''' </summary>
    Private Sub edCh95Path_Leave(sender As Object, e As EventArgs) Handles edCh95Path.Leave
        CH95Path = edCh95Path.Text
    End Sub

    Private Sub edLogPath_Leave(sender As Object, e As EventArgs) Handles edLogPath.Leave

        LogPath = edLogPath.Text


    End Sub

    Private Sub edDB95Path_Leave(sender As Object, e As EventArgs) Handles edDB95Path.Leave
        DB95Path = edDB95Path.Text
    End Sub

    Private Sub edOMXYLPath_Leave(sender As Object, e As EventArgs) Handles edOMXYLPath.Leave
        OMXYLPath = edOMXYLPath.Text
    End Sub

    Private Sub edContestPath_Leave(sender As Object, e As EventArgs) Handles edContestPath.Leave
        ContestPath = edContestPath.Text
    End Sub
End Class
