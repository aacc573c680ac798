' Moves amateur-radio contacts between ADIF text files and the log table reached through dm.
' Import checks the file with CheckADIFFile, splits it at the header and record end markers, and
' turns each record into a TLogRec with ProcessADIFLine, which calls ProcessADIFTag,
' ProcessADIFDate and ProcessADIFTime. FormatRecord renders each record as an INSERT statement,
' and the statements are saved to a script file and then run in one transaction. Export writes a
' fixed header, reads every log row, turns each row into one ADIF record line with DoADIFRow, and
' writes the lines to the chosen file. The shared tag list _adifTags fixes the order in which
' fields are read, and that order matters because some fields depend on earlier ones.
Imports System.Globalization
Imports System.IO
Imports System.Text
Imports System.Text.RegularExpressions


Module Adif
    ''' <summary>
    ''' Holds one contact read from an ADIF record, as field text ready for FormatRecord; every
    ''' string starts as "" so later length checks, comparisons and escaping need no null tests.
    ''' </summary>
    Public Class TLogRec

        ''' <summary>
        ''' Date and time joined by a space, as "yyyy-MM-dd HH:mm:ss" once both QSO_DATE and TIME_ON
        ''' are read; ProcessADIFLine rebuilds it after each of the two.
        ''' </summary>
        Public _datetime As String = ""
        Public callsign As String = ""
        Public name As String = ""
        Public RstRcv As String = ""
        Public RstSnt As String = ""
        Public Band As String = ""
        Public Mode As String = ""
        Public Country As String = ""
        Public State As String = ""
        Public County As String = ""
        Public grid As String = ""
        Public tenten As String = ""
        Public vp As String = ""
        Public epc As String = ""
        Public p070 As String = ""
        Public dmc As String = ""
        Public dmg30 As String = ""
        Public comments As String = ""
        Public QSLSent As Integer = 0
        Public QSLRcvd As Integer = 0
        Public QSLSentDate As String = ""
        Public QSLRcvdDate As String = ""
        Public EQSLSent As Integer = 0
        Public EQSLRcvd As Integer = 0
        Public EQSLSentDate As String = ""
        Public EQSLRcvdDate As String = ""
        Public LOTWSent As Integer = 0
        Public LOTWRcvd As Integer = 0
        Public LOTWSentDate As String = ""
        Public LOTWRcvdDate As String = ""
        Public ExchangeSent As String = ""
        Public ExchangeRcvd As String = ""
        Public Notes As String = ""
        Public dxcc As String = ""
    End Class


    Dim _strPattern As String = "([<eor>]|[<EOR>]|[<eoh>]|[<EOH>])"

    ''' <summary>
    ''' One element holding the whole parenthesised column list, so Join in FormatRecord returns it
    ''' unchanged; its 30 names must match, in order, the 30 values FormatRecord writes.
    ''' </summary>
    Dim _colnames As String() = {"(Date_time,Callsign,Name,QSONOTE,RSTR,RSTS,Band,Mode,State,County,Grid,TenTen,DXCC,Country,VP,EPC,P070,PXBAR,COBAR,BAR,VPBAR,CW,MBAR,DXBAR,DIGBAR,QSL,QRZ,EQSL,LOTW,PFX)"}
    ''' <summary>
    ''' Tags ProcessADIFLine looks for, in this order. Each is upper case and starts with "&lt;" so
    ''' ProcessADIFTag can match it against the upper-cased record, and the leading "&lt;" keeps
    ''' "&lt;QSL_SENT:" from matching inside "&lt;EQSL_QSL_SENT:". MODE comes before both RST tags,
    ''' and DXCC before STATE and CNTY, because those cases read values set by the earlier ones.
    ''' DXCC is listed twice, and tags with no matching Case, such as COUNTRY and the QSL tags, are
    ''' ignored.
    ''' </summary>
    Dim _adifTags As String() =
        {
            "<QSO_DATE:", "<TIME_ON:", "<CALL:", "<NAME:", "<NOTES:", "<MODE:", "<RST_SENT:", "<RST_RCVD:", "<BAND:",
            "<DXCC:", "<STATE:", "<CNTY:", "<GRIDSQUARE:", "<TEN_TEN:", "<QSL_SENT:", "<QSLSDATE:", "<QSL_RCVD:",
            "<QSLRDATE:", "<EQSL_QSL_SENT:", "<EQSL_QSLSDATE:", "<EQSL_QSL_RCVD:", "<EQSL_QSLRDATE:",
            "<LOTW_QSL_SENT:",
            "<LOTW_QSLSDATE:", "<LOTW_QSL_RCVD:", "<LOTW_QSLRDATE:", "<DXCC:", "<COUNTRY:", "<APP_WIN1010_VP:",
            "<APP_WIN1010_EPC:",
            "<APP_WIN1010_070:"}


    ''' <summary>
    ''' Returns False with a user-facing message in ErrorMessage when the file lacks a header end
    ''' marker or lacks an ADIF_VER tag before the first marker; otherwise returns True. The whole
    ''' file is read into memory.
    ''' </summary>
    Public Function CheckADIFFile(filename As String, ByRef ErrorMessage As String) As Boolean
        Dim ret As Boolean = False
        Dim recs As String = ""
        Dim lines As String()
        Dim cnt As Integer = 0
        Dim ADIFeor As String() = {"<eor>", "<EOR>", "<eoh>", "<EOH>"}
        Dim rx As New System.Text.RegularExpressions.Regex(_strPattern)
        ErrorMessage = ""

        ret = True
        recs = File.ReadAllText(filename)

        ' The header must end in <EOH> or <eoh>, the two forms the split below cuts at.
        If Not (recs.Contains(ADIFeor(2)) Or recs.Contains(ADIFeor(3))) Then
            ret = False
            ErrorMessage =
                "Incorreclty formattted ADIF header.  File is not usable"
            Return ret
        End If

        cnt = 0
        ' Chunk 0 is the header. RemoveEmptyEntries drops zero-length pieces between adjacent
        ' markers but keeps chunks made only of line breaks.
        lines = recs.Split(New String() {"<EOH>", "<eoh>", "<EOR>", "<eor>"}, StringSplitOptions.RemoveEmptyEntries)
        ' Upper-casing lets the version tag appear in any letter case.
        If Not lines(0).ToUpper.Contains("<ADIF_VER") Then
            ErrorMessage = "Incorreclty formattted ADIF header. Missing ADIF version tag." & vbCrLf &
                           "This file may otherwise be useable.  Edit the file and insert the following" & vbCrLf &
                           "as text just before the <EOH> tag, save the file and try the import again" & vbCrLf &
                           "<ADIF_VER:5>2.2.0   This text has been copied into the Windows Cliboard for pasting."

            ' Puts the missing tag on the clipboard so the user can paste it as the message
            ' describes.
            Clipboard.SetText("<ADIF_VER:5>2.2.0")
            Return False
        End If

        cnt = cnt + 1
        ' The DXCC check runs only on the first chunk with text after one or more whitespace-only
        ' chunks that follow the header; when chunk 1 already has text, the loop is skipped and
        ' the file passes.
        Do While lines(cnt).Trim = ""
            cnt = cnt + 1
            If Not lines(cnt).ToLower.Contains("<dxcc:") Or lines(cnt).ToLower.Contains("<CNTRY:") Then
                ErrorMessage = "Incorrectly formatted recrods.  Missing the DXCC or County ADIF tag"
                Return False
            End If
        Loop
        Return ret
    End Function

    ''' <summary>
    ''' Keeps only ASCII digits 0–9 (codes 48–57), so a tag length field like ":8:d" becomes "8";
    ''' input with no digits gives "".
    ''' </summary>
    Function StripAlpha(str As String) As String
        Dim res As String = ""
        Dim v As Integer
        Dim c As Char
        For i As Integer = 0 To str.Length - 1
            c = str(i)
            v = Asc(c)

            If (v >= 48 And v <= 57) Then

                res = res & c

            End If
        Next

        Return res
    End Function

    ''' <summary>
    ''' Imports every record of filename into the log table, stepping PB once per chunk so it ends
    ''' at its Maximum. If CheckADIFFile rejects the file, it only shows the error on MainForm.
    ''' </summary>
    Sub ADIFImport(ByVal filename As String, ByVal PB As ProgressBar)


        Dim res As List(Of String) = New List(Of String)()
        Dim rx As New System.Text.RegularExpressions.Regex(_strPattern)

        Dim ErrorMessage As String = ""
        Dim works As String()
        ' Every generated statement is also saved here, overwriting any earlier script, before any
        ' statement is run.
        Dim sqlfile As String = PublicFolder & "adifsql.sql"
        If Not CheckADIFFile(filename, ErrorMessage) Then
            MessageBox.Show(MainForm, ErrorMessage, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return
        End If
        ' The file is read a second time after the check. Splitting at both header and record
        ' markers gives the header as the first chunk and one chunk per record after it.
        works = File.ReadAllText(filename).Split(New String() {"<EOH>", "<eoh>", "<EOR>", "<eor>"},
                                                     StringSplitOptions.RemoveEmptyEntries)
        PB.Visible = True
        PB.Maximum = works.Length
        PB.Value = 0


        For Each ln As String In works
            ' Record fields may span lines; removing CR-LF pairs and trimming lets a record chunk
            ' start at its first tag.
            ln = ln.Replace(vbCrLf, "").Trim

            ' Only chunks opening with a tag are treated as records, so whitespace-only chunks and
            ' a header that begins with free text are skipped.
            If ln.StartsWith("<") Then
                Dim rec As TLogRec = New TLogRec()

                Dim str As String = FormatRecord(ProcessADIFLine(ln))
                res.Add(str)
            End If
            PB.Value += 1
        Next

        File.WriteAllLines(sqlfile, res.ToArray())
        ' Running all inserts between Begin and Commit makes them one transaction instead of one
        ' per statement.
        dm.ExecuteNonQuery("Begin")
        For Each ln As String In res
            dm.ExecuteNonQuery(ln)
        Next
        dm.ExecuteNonQuery("Commit")

    End Sub

    ''' <summary>
    ''' Writes the whole log table to filename as ADIF, replacing any existing file. PB's Maximum is
    ''' the row count plus 10, so the bar stops short of full.
    ''' </summary>
    Sub ADIFExport(filename As String, PB As ProgressBar)
        Dim cmd As String
        Dim dt As DataTable
        Dim Lines As List(Of String) = New List(Of String)
        If File.Exists(filename) Then File.Delete(filename)


        Dim ver As String = Application.ProductVersion
        PB.Visible = True
        PB.Value = 1
        Lines.Add("ADIF Export from WIN1010 Version: 4.2")
        Lines.Add("Written by Sample Author,N0CALL, 00000")
        Lines.Add("Exported on " & Now.ToString)
        Lines.Add("<LOG_PGM:9>Win1010V4")
        ' ADIF length fields count characters, so the version string is prefixed by its own
        ' length; for example, a 7-character version gives <LOG_VER:7>.
        Lines.Add("<LOG_VER:" & ver.Length.ToString & ">" & ver)
        Lines.Add("<PROGRAMID:20>WIN1010 Version: 4.2")
        Lines.Add("<PROGRAMVERSION:" & ver.Length.ToString & ">" & ver)
        Lines.Add("<ADIF_VER:5>2.2.7")

        ' The header ends with <EOH>; the extra line break plus WriteLine leaves a blank line
        ' before the first record.
        Lines.Add("<EOH>" & vbCrLf)
        cmd = "select * from log"
        dt = dm.GetDataTable(cmd, "log")
        PB.Maximum = dt.Rows.Count + 10
        For Each row As DataRow In dt.Rows
            Lines.Add(DoADIFRow(row))
            PB.Value += 1
            ' DoEvents lets the form repaint the progress bar during a long export.
            Application.DoEvents()
        Next

        Using writer As StreamWriter = New StreamWriter(filename)
            For Each st As String In Lines
                writer.WriteLine(st)
            Next
            writer.Flush()
            writer.Close()

        End Using


    End Sub

    ''' <summary>
    ''' Builds one ADIF record on a single line: date and time first, then each known column as
    ''' &lt;tag:length&gt;value followed by a space, ending with &lt;eor&gt;. A column is written
    ''' only when the table has it and, except for Callsign, when its text is non-empty; DBNull
    ''' values give "" through ToString and are skipped.
    ''' </summary>
    Public Function DoADIFRow(row As DataRow) As String
        Dim res As String
        ' CDate fails on a DBNull or unparseable date_time. The fixed format puts date and time in
        ' one string split at the space; for example, 14:05 gives the time part "1405".
        Dim dt As String = CDate(row("date_time")).ToString("yyyyMMdd HHmm")

        Dim tmp As String()
        Dim date_on As String
        Dim time_on As String
        Dim st As String
        Dim County As String
        Dim State As String = Nothing
        tmp = dt.Split(New Char() {" "c})
        If tmp.Length > 0 Then
            ' The :d type marker is what ProcessADIFDate looks for first on import, so exported
            ' dates are read back through its first branch.
            date_on = "<qso_date:8:d>" + tmp(0) + " "
        Else
            date_on = "<qso_date:8:d>" + "19000101" + " "
        End If

        If tmp.Length > 1 Then
            ' Exactly four digits HHmm, matching ProcessADIFTime's fixed four-character read.
            time_on = "<time_on:4>" + tmp(1) + " "
        Else
            time_on = "<time_on:4>0001 "
        End If


        res = date_on & time_on
        If row.Table.Columns.Contains("Callsign") Then
            st = row("Callsign").ToString()
            ' Callsign is written even when empty, as <Call:0>.
            res = res & "<Call:" & st.Length.ToString & ">" & st & " "
        End If

        If row.Table.Columns.Contains("Name") Then
            st = row("Name").ToString()
            If st <> "" Then
                res = res & "<name:" & st.Length.ToString & ">" & st & " "
            End If
        End If

        If row.Table.Columns.Contains("RSTR") Then
            st = row("RSTR").ToString()
            If st <> "" Then
                res = res & "<rst_rcvd:" & st.Length.ToString & ">" & st & " "
            End If
        End If
        If row.Table.Columns.Contains("RSTS") Then
            st = row("RSTS").ToString()
            If st <> "" Then
                res = res & "<rst_sent:" & st.Length.ToString & ">" & st & " "
            End If
        End If

        If row.Table.Columns.Contains("Band") Then
            st = row("Band").ToString()
            If st <> "" Then
                res = res & "<band:" & st.Length.ToString & ">" & st & " "
            End If
        End If
        If row.Table.Columns.Contains("Mode") Then
            st = row("Mode").ToString()
            If st <> "" Then
                res = res & "<mode:" & st.Length.ToString & ">" & st & " "
            End If
        End If

        If row.Table.Columns.Contains("DXCC") Then
            st = row("DXCC").ToString()
            If st <> "" Then
                res = res & "<dxcc:" & st.Length.ToString & ">" & st & " "
            End If
        End If

        If row.Table.Columns.Contains("Country") Then
            st = row("Country").ToString()
            If st <> "" Then
                res = res & "<country:" & st.Length.ToString & ">" & st & " "
            End If
        End If

        If row.Table.Columns.Contains("State") Then
            State = row("State").ToString()
            If State <> "" Then
                res = res & "<state:" & State.Length.ToString & ">" & State & " "
            End If
        End If
        If row.Table.Columns.Contains("County") Then
            County = row("County").ToString()
            If County <> "" Then
                ' County is written as "State,County" with the length of the joined text. For
                ' example, State "OH" and County "Franklin" give <cnty:11>OH,Franklin, and
                ' ProcessADIFLine keeps the part after the comma on import. With no State column,
                ' State is Nothing and the value starts with the comma.
                res = res & "<cnty:" & (State & "," & County).Length.ToString & ">" & State & "," & County & " "
            End If
        End If
        If row.Table.Columns.Contains("Grid") Then
            st = row("Grid").ToString()
            If st <> "" Then
                res = res & "<gridsquare:" & st.Length.ToString & ">" & st & " "
            End If
        End If
        If row.Table.Columns.Contains("tenten") Then
            st = row("tenten").ToString()
            If st <> "" Then
                res = res & "<ten_ten:" & st.Length.ToString & ">" & st & " "
            End If
        End If


        If row.Table.Columns.Contains("vp") Then
            st = row("vp").ToString()
            If st <> "" Then
                res = res & "<app_win1010_vp:" & st.Length.ToString & ">" & st & " "
            End If
        End If
        If row.Table.Columns.Contains("epc") Then
            st = row("epc").ToString()
            If st <> "" Then
                res = res & "<app_win1010_epc:" & st.Length.ToString & ">" & st & " "
            End If
        End If

        If row.Table.Columns.Contains("p070") Then
            st = row("p070").ToString()
            If st <> "" Then
                ' The last field gets no trailing space, so <eor> follows its value directly.
                res = res & "<app_win1010_070:" & st.Length.ToString & ">" & st
            End If
        End If

        res = res & "<eor>"
        Return res
    End Function


    ''' <summary>
    ''' Walks _adifTags in order and fills a TLogRec from one record's text. Absent tags leave
    ''' fields at "", except for the defaults set for RST and band. Values come back upper-cased
    ''' from ProcessADIFTag, and name and county are then title-cased.
    ''' </summary>
    Public Function ProcessADIFLine(line As String) As TLogRec
        Dim tags As String()
        Dim tag As String
        Dim res As TLogRec = New TLogRec
        Dim tm As String
        Dim dat As String
        Dim Co As String
        dat = ""
        tm = ""
        tags = _adifTags
        For Each tag In tags

            Select Case tag
                Case "<QSO_DATE:"
                    ' ProcessADIFDate works on lower-cased text, so both tag and line are lowered
                    ' here.
                    dat = ProcessADIFDate(tag.ToLower, line.ToLower)
                    res._datetime = dat & " " & tm
                Case "<TIME_ON:"
                    tm = ProcessADIFTime(tag, line)
                    res._datetime = dat & " " & tm
                Case "<CALL:"
                    res.callsign = ProcessADIFTag(tag, line)
                Case "<NAME:"
                    res.name = TitleCase(ProcessADIFTag(tag, line))
                Case "<NOTES:"
                    res.Notes = ProcessADIFTag(tag, line)
                Case "<MODE:"
                    res.Mode = ProcessADIFTag(tag, line)
                Case "<RST_SENT:"
                    res.RstSnt = ProcessADIFTag(tag, line)
                    ' Mode is already set because MODE precedes this tag, and the "CW" comparison
                    ' works because ProcessADIFTag upper-cases values. A missing report defaults
                    ' to 599 for CW and to 59 for any other mode.
                    If res.RstSnt <> "" Then Continue For
                    If res.Mode = "CW" Then
                        res.RstSnt = "599"
                    Else
                        res.RstSnt = "59"
                    End If
                Case "<RST_RCVD:"
                    res.RstRcv = ProcessADIFTag(tag, line)
                    If res.RstRcv <> "" Then Continue For
                    If res.Mode = "CW" Then
                        res.RstRcv = "599"
                    Else
                        res.RstRcv = "59"
                    End If
                Case "<BAND:"
                    res.Band = ProcessADIFTag(tag, line)
                    If res.Band <> "" Then Continue For
                    ' A record without BAND is stored as 10M.
                    res.Band = "10M"
                Case "<DXCC:"
                    res.dxcc = ProcessADIFTag(tag, line)
                    ' Country is still empty on the first DXCC pass because COUNTRY has no Case,
                    ' so that pass sets it from the entity number; the second pass, for the
                    ' repeated tag, keeps it.
                    If res.Country <> "" Then Continue For
                    res.Country = Dxcc2country(res.dxcc)
                Case "<STATE:"
                    ' State and county are only taken for DXCC entity 291, or a record without
                    ' DXCC, which Dxcc2country also takes as 291; for any other entity they stay "".
                    If res.dxcc <> "" AndAlso res.dxcc <> 291 Then Continue For
                    res.State = ProcessADIFTag(tag, line)
                Case "<CNTY:"
                    If res.dxcc <> "" AndAlso res.dxcc <> 291 Then Continue For
                    Co = ProcessADIFTag(tag, line)
                    ' Only "state,county" values give a county; for example, "OH,FRANKLIN" becomes
                    ' TitleCase of "FRANKLIN". A value without a comma leaves County as "".
                    If Co.Contains(",") Then
                        res.County = TitleCase(Co.Split(New Char() {","c})(1))
                    End If
                Case "<GRIDSQUARE:"
                    res.grid = ProcessADIFTag(tag, line)
                Case "<TEN_TEN:"
                    res.tenten = ProcessADIFTag(tag, line)
                Case "<APP_WIN1010_VP:"
                    res.vp = ProcessADIFTag(tag, line)
                Case "<APP_WIN1010_EPC:"
                    res.epc = ProcessADIFTag(tag, line)
                Case "<APP_WIN1010_070:"
                    res.p070 = ProcessADIFTag(tag, line)
            End Select

        Next
        Return res
    End Function

    ''' <summary>
    ''' Returns the upper-cased value of tag, or "" when the tag is absent or its length is 0. The
    ''' tag must be upper case, because only the line is upper-cased before the search.
    ''' </summary>
    Public Function ProcessADIFTag(tag As String, line As String) As String
        Dim res As String = ""
        Dim pos As Integer
        pos = line.ToUpper.IndexOf(tag)
        If pos >= 0 Then
            Dim cp As Integer = line.IndexOf(">", pos + 1)
            ' The length text runs from the tag's colon to the next ">", and StripAlpha drops
            ' colons and type letters. For "<CALL:5>W1ABC" at position 0, the start is 5, cp is 7
            ' and the length is 7-0-6+1=2, giving ":5"; tl is then 5 and the value is "W1ABC". A
            ' length field with no digits makes Convert.ToInt32("") throw.
            Dim tl As Integer = Convert.ToInt32(StripAlpha(line.Substring(pos + tag.Length - 1, cp - pos - tag.Length + 1)))
            If tl > 0 Then
                res = line.Substring(cp + 1, tl).ToUpper
            End If

        End If
        Return res
    End Function


    ''' <summary>
    ''' Reads four digits at a fixed 11 characters past the tag: 9 for "&lt;TIME_ON:", then one
    ''' length digit and the "&gt;", so a one-digit length is assumed. "&lt;TIME_ON:4&gt;1405" gives
    ''' "14:05:00", and the seconds of a six-digit time are dropped.
    ''' </summary>
    Public Function ProcessADIFTime(tag As String, line As String) As String
        Dim pos As Integer = line.ToUpper.IndexOf(tag)

        Dim tm As String = line.Substring(pos + 11, 4)

        Return tm.Substring(0, 2) & ":" & tm.Substring(2, 2) & ":00"

    End Function

    ''' <summary>
    ''' Expects tag and line lower-cased. Reads the eight digits after "&lt;qso_date:8:d&gt;" or,
    ''' failing that, after "&lt;qso_date:" plus two characters for the length digit and "&gt;".
    ''' </summary>
    Public Function ProcessADIFDate(tag As String, line As String) As String
        Dim res As String = ""
        Dim t As String
        Dim pos As Integer
        t = tag & "8:d"
        If line.Contains(t) Then
            pos = line.IndexOf(t)
            res = line.Substring(pos + t.Length + 1, 8)
            ' Inserting at 6 before 4 keeps index 4 pointing into the unshifted digits, so
            ' YYYYMMDD becomes YYYY-MM-DD.
            res = res.Insert(6, "-")
            res = res.Insert(4, "-")
        Else
            pos = line.IndexOf(tag)
            res = line.Substring(pos + tag.Length + 2, 8)
            res = res.Insert(6, "-")
            res = res.Insert(4, "-")
        End If

        Return res
    End Function

    ''' <summary>
    ''' Escapes text for a single-quoted SQL literal by doubling quotes, so it's becomes it''s;
    ''' Nothing becomes "".
    ''' </summary>
    Private Function SqlText(value As String) As String
        If value Is Nothing Then Return ""
        Return value.Replace("'", "''")
    End Function

    ''' <summary>
    ''' A value that parses as a whole number in the invariant culture is written as bare digits, so
    ''' "599" gives 599 and " +59 " gives 59. Anything else, including "", becomes a quoted, escaped
    ''' string such as '5NN' or ''.
    ''' </summary>
    Private Function SqlNumber(value As String) As String
        Dim n As Long
        If Long.TryParse(value, NumberStyles.Integer, CultureInfo.InvariantCulture, n) Then
            Return n.ToString(CultureInfo.InvariantCulture)
        End If
        Return "'" & SqlText(value) & "'"
    End Function

    ''' <summary>
    ''' Builds one INSERT statement for the log table with 30 values in _colnames order; text fields
    ''' are quoted through SqlText and numeric ones go through SqlNumber. Callsign and name are
    ''' truncated on rec itself.
    ''' </summary>
    Public Function FormatRecord(rec As TLogRec) As String
        Dim sql As String = ""
        Dim dt As String = ""

        sql = "insert into log " & Join(_colnames, ",") & " values("
        ' ProcessADIFLine always sets _datetime to at least the separating space, so records from
        ' it never take the current-time fallback.
        If rec._datetime <> "" Then
            dt = rec._datetime
        Else
            dt = Now.ToString("yyyy-MM-dd HH:mm")
        End If
        ' Truncation happens before escaping, so doubled quotes don't count toward the 10- and
        ' 15-character limits, and GetPrefix later sees the shortened callsign.
        If rec.callsign.Length > 10 Then rec.callsign = rec.callsign.Substring(0, 10)
        If rec.name.Length > 15 Then rec.name = rec.name.Substring(0, 15)
        sql = sql & "'" & SqlText(dt) & "',"
        sql = sql & "'" & SqlText(rec.callsign) & "',"
        sql = sql & "'" & SqlText(rec.name) & "',"
        sql = sql & "'" & SqlText(rec.Notes) & "',"
        sql = sql & SqlNumber(rec.RstRcv) & ","
        sql = sql & SqlNumber(rec.RstSnt) & ","
        sql = sql & "'" & SqlText(rec.Band) & "',"
        sql = sql & "'" & SqlText(rec.Mode) & "',"
        sql = sql & "'" & SqlText(rec.State) & "',"
        sql = sql & "'" & SqlText(rec.County) & "',"
        sql = sql & "'" & SqlText(rec.grid) & "',"
        ' An empty TEN_TEN number is stored as 0 instead of the '' that SqlNumber would give.
        If rec.tenten = "" Then
            sql = sql & "0,"
        Else
            sql = sql & SqlNumber(rec.tenten) & ","
        End If
        sql = sql & SqlNumber(rec.dxcc) & ","
        sql = sql & "'" & SqlText(rec.Country) & "',"

        ' VP, EPC and P070 (0 when absent), then twelve fixed defaults through LOTW, keeping the
        ' value count at 30 with the prefix last.
        sql = sql & SqlNumber(If(rec.vp = "", "0", rec.vp)) & "," & SqlNumber(If(rec.epc = "", "0", rec.epc)) & "," & SqlNumber(If(rec.p070 = "", "0", rec.p070)) & ","
        sql = sql & "'-','-','-','-','-','-','-','-',0,0,0,0,"


        ' The prefix column comes last and closes the value list.
        sql = sql & "'" & SqlText(GetPrefix(rec.callsign)) & "')"

        Return sql
    End Function

End Module
