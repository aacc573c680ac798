''' <summary>
''' Drives the main form's ADIF, CSV and Win1010 import and export menus from start to finish, and
''' checks what reaches the database or the files on disk. Each test instance gets its own fresh
''' folder under the fixture root. The modal windows the menus open are answered in advance through
''' the fixture's AnswerNext queue, and app.Pump lets them run. The Win1010 tests build fixed-size
''' binary records with the Put overloads and set the current directory so the import finds them.
''' They then put the DB95 table back as it was.
''' </summary>
<Collection("App")>
Public Class ImportExportTests
    Implements IDisposable
    ''' <summary>
    ''' Shared fixture of the "App" collection. Its form, database and answer queue persist from
    ''' test to test, so rows inserted here stay visible later, and each test uses callsigns of its
    ''' own.
    ''' </summary>
    Private ReadOnly app As AppFixture
    ''' <summary>
    ''' xUnit creates a new instance for each test, so each test writes into a folder of its own.
    ''' </summary>
    Private ReadOnly dir As String

    Public Sub New(fixture As AppFixture)
        app = fixture
        ' The "N" format gives the GUID as 32 hex digits without hyphens, which keeps the folder
        ' name short and unique.
        dir = Path.Combine(app.Root, "ie-" & Guid.NewGuid.ToString("N"))
        Directory.CreateDirectory(dir)
    End Sub

    ''' <summary>
    ''' A closed modal window hands the focus back to the editor's callsign: it is moved on, as a user
    ''' would, so the next test types into an editor that is not focused.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        app.Form.log_notes.Focus()
        ' Pumping lets the focus change and any Leave handlers run before the next test starts.
        app.Pump()
    End Sub

    ''' <summary>
    ''' Answers the next windows in turn; a file dialog ("Save"/"Open") gets the file name typed.
    ''' </summary>
    Private Sub Answers(file As String, ParamArray buttons As String())
        ' Ends the recursion: with no buttons left, nothing more is queued.
        If buttons.Length = 0 Then Return
        ' The first button answers the next window. Inside its callback the remaining buttons are
        ' queued first, so each later answer is registered only once the window before it has
        ' appeared. For example, "Yes","Save","OK" answers a question, then a save dialog with the
        ' file typed, then a closing message.
        app.AnswerNext(buttons(0),
            Sub(f)
                Answers(file, buttons.Skip(1).ToArray())
                If buttons(0) = "Save" OrElse buttons(0) = "Open" Then FileNameBox(f).Text = file
            End Sub)
    End Sub

    ''' <summary>
    ''' Depth-first search of the control tree for a dialog's file-name box: the first control whose
    ''' type is exactly ComboBox, not a subclass, with DropDown style. It returns Nothing when none
    ''' exists, and then the caller's .Text assignment fails.
    ''' </summary>
    Private Shared Function FileNameBox(c As Control) As ComboBox
        For Each child As Control In c.Controls
            If child.GetType Is GetType(ComboBox) AndAlso DirectCast(child, ComboBox).DropDownStyle = ComboBoxStyle.DropDown Then Return child
            Dim found = FileNameBox(child)
            If found IsNot Nothing Then Return found
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' Serves both as the compared columns and as the insert column list, so values in the inserts
    ''' must follow this order.
    ''' </summary>
    Private Const Cols As String = "Date_Time,Callsign,Name,Country,State,County,Grid,Band,Mode,RSTR,RSTS,TenTen,VP,EPC,P070,DXCC"

    Private Function Rows(callsign As String) As List(Of String)
        ' Ordering by pkey puts the earlier insert first. The callsign is placed straight into the
        ' SQL text.
        Dim dt = Module1.dm.GetDataTable("select " & Cols & " from log where Callsign='" & callsign & "' order by pkey", "log")
        ' Each row is flattened to its values joined by "|", so two rows can be compared as single
        ' strings.
        Return dt.Rows.Cast(Of DataRow).Select(Function(r) String.Join("|", r.ItemArray)).ToList()
    End Function

    <Fact>
    Public Sub ExportAdifThenImportGivesTheSameRows()
        ' One US contact with state and county, and one German contact with both of those empty.
        Module1.dm.ExecuteNonQuery("insert into log (" & Cols & ") values " &
            "('2024-01-15 14:35:00','K1IEA','John','United States','TX','Dallas','EM12KX','10M','CW',579,599,12345,77,5,9,291)," &
            "('2024-02-01 08:05:00','DL1IEB','Hans','Germany','','','JO62','20M','SSB',57,59,0,0,0,0,230)")
        Dim file As String = Path.Combine(dir, "out.adi")
        ' Answers a question with Yes, the save dialog with out.adi, and the closing message with
        ' OK.
        Answers(file, "Yes", "Save", "OK")
        app.Form.ADIFToolStripMenuItem.PerformClick()
        app.Pump()
        Dim lines = IO.File.ReadAllLines(file)
        ' The header must carry the version tag, because the importer refuses files without it.
        Assert.Contains(lines, Function(l) l.StartsWith("<ADIF_VER:"))
        Dim mine = lines.Where(Function(l) l.Contains("K1IEA") OrElse l.Contains("DL1IEB")).ToArray()
        Assert.Equal(2, mine.Length)
        ' The length 9 is that of "TX,Dallas", and the trailing space separates it from the next
        ' tag.
        Assert.Contains("<cnty:9>TX,Dallas ", mine(0))

        ' Those two records, imported back, must give rows equal to the ones exported.
        Dim back As String = Path.Combine(dir, "back.adi")
        ' Builds a new file from the header lines before the first one starting with <EOH>, then a
        ' bare <EOH>, then only the two records, so rows from other tests are not imported again.
        IO.File.WriteAllLines(back, lines.TakeWhile(Function(l) Not l.StartsWith("<EOH>")).Concat({"<EOH>"}).Concat(mine))
        Answers(back, "Yes", "Open", "OK")
        app.Form.ADIFToolStripMenuItem1.PerformClick()
        app.Pump()
        For Each cs In {"K1IEA", "DL1IEB"}
            Dim r = Rows(cs)
            ' The original row and the re-imported one. Equal flattened strings show that no
            ' compared column changed on the way.
            Assert.Equal(2, r.Count)
            Assert.Equal(r(0), r(1))
        Next
    End Sub

    <Fact>
    Public Sub ImportAdifRefusesAFileWithoutAdifVer()
        Dim file As String = Path.Combine(dir, "nover.adi")
        ' The header has PROGRAMID but no ADIF_VER.
        IO.File.WriteAllText(file, "<PROGRAMID:4>Test <EOH>" & vbLf & "<call:5>K1IEC <qso_date:8>20240115 <time_on:4>1200 <dxcc:3>291 <eor>" & vbLf)
        ' The second OK answers the error message about the missing tag.
        Answers(file, "Yes", "Open", "OK", "OK")
        app.Form.ADIFToolStripMenuItem1.PerformClick()
        app.Pump()
        Assert.Empty(Rows("K1IEC"))
        ' Answered holds the text of the windows that were answered.
        Assert.Contains(app.Answered, Function(a) a.Contains("Missing ADIF version tag"))
    End Sub

    <Fact>
    Public Sub ExportCsvWritesGeneralLog()
        Module1.dm.ExecuteNonQuery("insert into log (Date_Time,Callsign,Name) values ('2024-03-01 10:00:00','K1IED','Ann')")
        ' Only one window is answered: no file dialog appears, and the file is always
        ' GeneralLog.csv in the public folder.
        app.AnswerNext("OK")
        app.Form.CSVToolStripMenuItem.PerformClick()
        app.Pump()
        Dim lines = File.ReadAllLines(Module1.PublicFolder & "GeneralLog.csv")
        ' The header line is the table's column names in table order.
        Assert.Equal(String.Join(",", Module1.dm.GetColumnNames("log")), lines(0))
        ' Text values are quoted, so callsign and name appear as adjacent quoted fields.
        Assert.Contains(lines, Function(l) l.Contains("""K1IED"",""Ann"""))
    End Sub

    ' ADIF field parsing: a date tag anywhere in the record, with or without its type letter; RST
    ' defaults by mode; band default; state and county only for DXCC 291 or none, CNTY's length that of
    ' "State,County" as the standard has it, even at the end of the record.
    <Theory>
    <InlineData("<call:5>K1IEE <qso_date:8:d>20240115 <time_on:4>1435 <mode:2>CW <dxcc:3>291 <state:2>MA <cnty:12>MA,MIDDLESEX",
                "2024-01-15 14:35:00|K1IEE|599|10M|MA|Middlesex|United States")>
    <InlineData("<QSO_DATE:8>20231231<TIME_ON:6>235959<CALL:5>DL1IF<BAND:3>20M<DXCC:3>230<STATE:2>TX",
                "2023-12-31 23:59:00|DL1IF|59|20M|||Germany")>
    <InlineData("<QSO_DATE:8>20231231<TIME_ON:4>2359<CALL:5>K1IEL<STATE:2>TX<CNTY:9>TX,DALLAS", "2023-12-31 23:59:00|K1IEL|59|10M|TX|Dallas|United States")>
    Public Sub AdifRecordFieldsAreRead(line As String, expected As String)
        ' First case: CW gives RST 599, "MIDDLESEX" comes back as "Middlesex", and a CNTY of
        ' length 12 that ends the line is still read whole. Second case: DXCC 230 drops STATE TX,
        ' TIME_ON 235959 keeps only hours and minutes, and no mode gives 59. Third case: no BAND
        ' gives 10M, and no DXCC keeps state and county as United States.
        Dim r = Adif.ProcessADIFLine(line)
        Assert.Equal(expected, String.Join("|", r._datetime, r.callsign, r.RstSnt, r.Band, r.State, r.County, r.Country))
    End Sub

    ' ADIF tags are read in either case: a header in lower case, ended by <eoh>, passes the check.
    <Fact>
    Public Sub AdifHeaderInLowerCaseIsAccepted()
        Dim file As String = Path.Combine(dir, "lower.adi")
        IO.File.WriteAllText(file, "Test <adif_ver:5>3.1.0 <eoh>" & vbLf & "<call:5>K1IEM <dxcc:3>291 <eor>" & vbLf)
        Dim message As String = ""
        ' When the check fails, message carries the reason and is shown by the assert.
        Assert.True(Adif.CheckADIFFile(file, message), message)
    End Sub

    ' Writes values into a fixed-size record: text padded with spaces, numbers little-endian.
    Private Shared Sub Put(b As Byte(), at As Integer, s As String, width As Integer)
        ' ASCII turns any non-ASCII character into '?'. PadRight only pads, so width is the least
        ' number of bytes written.
        Text.Encoding.ASCII.GetBytes(s.PadRight(width)).CopyTo(b, at)
    End Sub
    Private Shared Sub Put(b As Byte(), at As Integer, v As Short)
        ' A Short takes 2 bytes and an Integer 4, which is why the offsets in the callers step by
        ' those amounts.
        BitConverter.GetBytes(v).CopyTo(b, at)
    End Sub
    Private Shared Sub Put(b As Byte(), at As Integer, v As Integer)
        BitConverter.GetBytes(v).CopyTo(b, at)
    End Sub

    Private Shared Function Daily(callsign As String, qth As String, day As Short, time As Short, mode As String, band As Short) As Byte()
        ' 105 bytes, indexes 0 to 104. Only callsign, qth, day, time, mode and band vary; every
        ' other field gets the same constant in each record.
        Dim b(104) As Byte
        Put(b, 0, callsign, 10) : Put(b, 10, "Ed", 12) : Put(b, 22, qth, 15) : Put(b, 37, "", 15)
        Put(b, 52, 1S) : Put(b, 54, 777) : Put(b, 58, 3S) : Put(b, 60, day) : Put(b, 62, "N", 1) : Put(b, 63, time)
        Put(b, 65, 57S) : Put(b, 67, 59S) : Put(b, 69, mode, 1) : Put(b, 70, "", 28) : Put(b, 98, 4S)
        Put(b, 100, " ", 1) : Put(b, 101, band) : Put(b, 103, 6S)
        Return b
    End Function

    ''' <summary>
    ''' Makes C:\Win1010 (relative under MONO_IOMAP) in a temporary current folder, lets files()
    ''' fill it, and runs File > Import > Win1010 with its Import button; gives the DB95 row read.
    ''' </summary>
    Private Function ImportWin1010(files As Action(Of String)) As String
        Dim old As String = Environment.CurrentDirectory
        ' With the current directory set to dir, the path C:\Win1010 resolves to this folder under
        ' MONO_IOMAP.
        Dim old95 As String = Path.Combine(dir, "C:", "Win1010")
        Directory.CreateDirectory(old95)
        ' County names are written beside the data files before the caller adds its own files.
        File.WriteAllLines(Path.Combine(old95, "counties.txt"), {"ANDERSON", "DALLAS"})
        files(old95)
        ' Snapshot of DB95, so the Finally block can restore it after the import adds rows.
        Module1.dm.ExecuteNonQuery("create table ie_db95 as select * from DB95")
        Try
            Environment.CurrentDirectory = dir
            ' The import window is answered with Cancel. Its callback first queues OK for the next
            ' window, then clicks Import.
            app.AnswerNext("Cancel",
                Sub(f)
                    app.AnswerNext("OK")
                    DirectCast(f, Win1010Import).btnImport.PerformClick()
                End Sub)
            app.Form.Win1010ToolStripMenuItem.PerformClick()
            app.Pump()
            ' Name and QTH of the DB95 row with TENTEN 990011, the number callers write into
            ' db95.dat.
            Return app.Scalar("select NAME||'|'||QTH from DB95 where TENTEN=990011")
        Finally
            ' Restored even when the import or an assert fails, since other tests expect the
            ' original current directory.
            Environment.CurrentDirectory = old
            ' Replaces DB95 with the snapshot and drops the snapshot, so imported rows never reach
            ' later tests.
            Module1.dm.ExecuteNonQuery("delete from DB95; insert into DB95 select * from ie_db95; drop table ie_db95")
        End Try
    End Function

    ' Without a C:\Win1010 folder the window opens with an empty contest list, and the contest path box
    ' can be cleared and left.
    <Fact>
    Public Sub ImportWin1010OpensWithoutTheOldFolder()
        Dim old As String = Environment.CurrentDirectory
        Dim seen As String = Nothing
        Try
            ' A fresh dir has no C:\Win1010 folder, because only ImportWin1010 creates one.
            Environment.CurrentDirectory = dir
            app.AnswerNext("Cancel",
                Sub(f)
                    Dim w = DirectCast(f, Win1010Import)
                    w.edContestPath.Focus()
                    w.edContestPath.Text = ""
                    ' Moving focus away after clearing runs the path box's Leave with empty text.
                    w.edCh95Path.Focus()
                    seen = w.FileListBox1.Items.Count & "|" & w.ContestPath
                End Sub)
            app.Form.Win1010ToolStripMenuItem.PerformClick()
            app.Pump()
            ' No contests are listed and ContestPath is empty.
            Assert.Equal("0|", seen)
        Finally
            Environment.CurrentDirectory = old
        End Try
    End Sub

    <Fact>
    Public Sub ImportWin1010ReadsTheOldFiles()
        Dim db95 As String = ImportWin1010(
            Sub(d)
                ' 90-byte record for ch95.dat, written field by field.
                Dim c(89) As Byte
                Put(c, 0, "K1IEG", 10) : Put(c, 10, "JOHN", 12) : Put(c, 22, "TX", 15) : Put(c, 37, "dallas", 15)
                Put(c, 52, "-", 1) : Put(c, 53, 2S) : Put(c, 55, 12345) : Put(c, 59, 0S) : Put(c, 61, "------", 6)
                Put(c, 67, 16000S) : Put(c, 69, "N", 1) : Put(c, 70, "N", 1) : Put(c, 71, 1435S) : Put(c, 73, 57S)
                Put(c, 75, 59S) : Put(c, 77, "C", 1) : Put(c, 78, 291S) : Put(c, 80, "----------", 10)
                File.WriteAllBytes(Path.Combine(d, "ch95.dat"), c)
                File.WriteAllBytes(Path.Combine(d, "log.dat"), Daily("DL1IEH", "Germany", 15000, 905, "R", 15))
                ' 37-byte record: TENTEN 990011 first, then callsign, name and QTH. The name and
                ' QTH are what ImportWin1010 returns.
                Dim m(36) As Byte
                Put(m, 0, 990011) : Put(m, 4, "K1IEJ", 6) : Put(m, 10, "BARTHOLOMEWS", 12) : Put(m, 22, "TX", 15)
                File.WriteAllBytes(Path.Combine(d, "db95.dat"), m)
                ' Two Integers that are expected back as one OMXYL pair.
                Dim o(7) As Byte
                Put(o, 0, 990012) : Put(o, 4, 990013)
                File.WriteAllBytes(Path.Combine(d, "omxyl.dat"), o)
                ' 60-byte record in IETEST.Q95, which the import turns into table Q95_IETEST.
                Dim q(59) As Byte
                Put(q, 0, 16001S) : Put(q, 2, "10:20", 5) : Put(q, 7, "K1IEK", 10) : Put(q, 17, "AL", 12) : Put(q, 29, "OH", 15)
                Put(q, 44, 4242) : Put(q, 48, 0S) : Put(q, 50, 0S) : Put(q, 52, 2S) : Put(q, 54, "C", 1)
                File.WriteAllBytes(Path.Combine(d, "IETEST.Q95"), q)
                Directory.CreateDirectory(Path.Combine(d, "chnotes"))
                ' Note for the ch95.dat callsign, expected to be copied into the public folder.
                File.WriteAllText(Path.Combine(d, "chnotes", "K1IEG.not"), "note")
            End Sub)
        Try
            Assert.Equal("BARTHOLOMEWS|TX", db95)
            ' The upper-case name and lower-case county come back as "John" and "Dallas".
            Assert.Equal("K1IEG|John|United States|TX|Dallas|10M|CW|57|59|12345|291",
                         app.Scalar("select Callsign||'|'||Name||'|'||Country||'|'||State||'|'||County||'|'||Band||'|'||Mode||'|'||RSTR||'|'||RSTS||'|'||TenTen||'|'||DXCC from log where Callsign='K1IEG'"))
            ' Day 16000 and time 1435 from ch95.dat give this date.
            Assert.Equal(New DateTime(2023, 10, 21, 14, 35, 0), CDate(app.Scalar("select Date_Time from log where Callsign='K1IEG'")))
            Assert.Equal("DL1IEH|Germany|15M|RTTY|3|4|6", app.Scalar("select Callsign||'|'||Country||'|'||Band||'|'||Mode||'|'||VP||'|'||EPC||'|'||P070 from log where Callsign='DL1IEH'"))
            Assert.Equal(New DateTime(2021, 1, 24, 9, 5, 0), CDate(app.Scalar("select Date_Time from log where Callsign='DL1IEH'")))
            ' Both imported contacts get QSL "N".
            Assert.Equal("N|N", app.Scalar("select group_concat(QSL,'|') from log where Callsign in ('K1IEG','DL1IEH')"))
            Assert.Equal("K1IEK|OH|4242|CW|2", app.Scalar("select Callsign||'|'||State||'|'||TenTen||'|'||Mode||'|'||Points from Q95_IETEST"))
            Assert.Equal("1", app.Scalar("select count(*) from OMXYL where Pair1=990012 and Pair2=990013"))
            Assert.True(File.Exists(Module1.PublicFolder & "K1IEG.not"))
        Finally
            ' The contest table is not covered by the DB95 restore, so it is dropped here.
            Module1.dm.ExecuteNonQuery("drop table if exists Q95_IETEST")
        End Try
    End Sub

    ' Day counts from 12/31/1979 (unsigned values wrap to before it), HHMM times, mode and band codes.
    <Theory>
    <InlineData(65535, 0, " ", 75, "1979-12-30 00:01", "SSB", "80M")>
    <InlineData(1, 2359, "8", 440, "1980-01-01 23:59", "FT8", "70cm")>
    <InlineData(16000, 5, "J", 999, "2023-10-21 00:05", "JT65", "10M")>
    Public Sub OldDailyRecordCodesAreRead(day As Integer, time As Integer, mode As String, band As Integer, dateTime As String, modeName As String, bandName As String)
        ' The suffix letter comes from day mod 26, which keeps the cases apart: 65535 gives P, 1
        ' gives B, and 16000 gives K.
        Dim cs As String = "K1IL" & Chr(65 + (day Mod 26))
        ' Days above 32767 don't fit a Short, so 65535 becomes -1. It has the same two bytes,
        ' which the import reads as the unsigned 65535.
        ImportWin1010(Sub(d) File.WriteAllBytes(Path.Combine(d, "log.dat"), Daily(cs, "TX", CShort(If(day > 32767, day - 65536, day)), CShort(time), mode, CShort(band))))
        Assert.Equal(dateTime & "|" & modeName & "|" & bandName,
                     CDate(app.Scalar("select Date_Time from log where Callsign='" & cs & "'")).ToString("yyyy-MM-dd HH:mm") & "|" &
                     app.Scalar("select Mode||'|'||Band from log where Callsign='" & cs & "'"))
    End Sub
End Class
