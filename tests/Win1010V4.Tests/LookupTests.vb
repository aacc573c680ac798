Imports System.Data.SQLite
Imports System.Net

''' <summary>
''' Look-ups (jobs 13-16): the external look-up window against the stand-in look-up server
''' (stubs/LookupServer) and the user's FCC files, member and VP look-ups, the look-up settings and
''' the order in which CheckLookups fills the editor.
''' </summary>
<Collection("App")>
Public Class LookupTests
    ''' <summary>
    ''' Fixture shared by every class in the "App" collection. The tests use its Form, its Root
    ''' folder prefix, Pump, AnswerNext and the Answered list of texts from answered windows.
    ''' </summary>
    Private ReadOnly app As AppFixture
    ''' <summary>
    ''' Shared, because xUnit builds a new LookupTests for each test; the constructor then starts
    ''' the server only for the first one, and every later test reuses it with the same port and
    ''' data file.
    ''' </summary>
    Private Shared server As HttpListener

    ''' <summary>
    ''' Runs before every test. The Nothing check keeps one server for the whole run instead of one
    ''' per test.
    ''' </summary>
    Public Sub New(fixture As AppFixture)
        app = fixture
        If server Is Nothing Then StartServer()
    End Sub

    ''' <summary>
    ''' The stand-in server on a free loopback port, with this run's users and records; the ini's
    ''' [Lookup] addresses and credentials point at it.
    ''' </summary>
    Private Sub StartServer()
        ' Root is joined to the file name with no separator, so Root must end with one; FccFiles
        ' and Opened rely on the same rule.
        Dim data As String = app.Root & "lookup-data.xml"
        ' The user's name and password match what Setup writes when given "secret". The tests
        ' expect "robert", "houston" and "EL29fs" to reach the editor as "Robert", "Houston" and
        ' "EL29FS". KD5LKB has no last name, street or zip, so only some fields can come from it.
        Dim x = <lookupdata>
                    <user name="w1aw" password="secret"/>
                    <record call="K5ABC" first="robert" last="Smith" street="12 Main St" city="houston" state="TX" zip="77002"
                        county="Harris" country="United States" grid="EL29fs" lat="29.75" lon="-95.36" class="E"/>
                    <record call="KD5LKB" first="Quincy" city="Plano" state="TX" county="Collin" country="United States" grid="EM13qb"/>
                </lookupdata>
        ' Saved before Start, which is handed this path.
        x.Save(data)
        ' Binding to port 0 makes the system pick a free loopback port. Stopping the probe frees
        ' that port again so the server can bind to it.
        Dim probe As New Sockets.TcpListener(IPAddress.Loopback, 0)
        probe.Start()
        Dim port As Integer = CType(probe.LocalEndpoint, IPEndPoint).Port
        probe.Stop()
        server = LookupServer.LookupServer.Start(port, data)
        ' All three services point at one host and differ only by path, so the service setting
        ' alone decides which reply format the window reads.
        Dim url As String = "http://127.0.0.1:" & port
        ini.WriteString("Lookup", "QRZURL", url & "/xml/current/")
        ini.WriteString("Lookup", "HAMQTHURL", url & "/xml.php")
        ini.WriteString("Lookup", "HAMCALLURL", url & "/call")
    End Sub

    ''' <summary>
    ''' A new look-up window, as the program makes at start, so the services log in anew with the
    ''' ini's settings.
    ''' </summary>
    Private Sub Setup(type As TLookupType, password As String, pwork As Boolean, members As Boolean)
        ' The same user and password go to all three services, so whichever service LookupType
        ' picks logs in with "secret" (accepted) or "wrong" (refused).
        For Each k In {"QRZ", "HAMQTH", "HAMCALL"}
            ini.WriteString("Lookup", k & "USER", "w1aw")
            ini.WriteString("Lookup", k & "PASS", password)
        Next
        ' These globals outlast the test; LeaveCallsign's Finally turns the three check flags off
        ' again, but LookupType and CurrentBand stay as set here.
        LookupType = type
        AppSettings.CheckPWork = pwork
        AppSettings.CheckMembers = members
        AppSettings.CheckExternal = True
        AppSettings.CurrentBand = "10M"
        ' The old window goes first. Every later MyExtLookup.memo1 the tests read belongs to the
        ' new instance, so memo text from an earlier test can't satisfy an assert.
        MyExtLookup.Dispose()
        MyExtLookup = New MyLookup
    End Sub

    ''' <summary>
    ''' Types the callsign and leaves the box, then clears the editor and the look-up settings.
    ''' </summary>
    Private Sub LeaveCallsign(callsign As String, check As Action)
        Dim f As MainForm = app.Form
        ' Try/Finally resets the flags and clears the editor even when an assert inside check
        ' fails, so one failed test doesn't leave filled fields for the next.
        Try
            ' Focus must be in the callsign box before the text is set. Moving it to log_name
            ' afterwards is what fires the program's leave handling and its look-ups.
            f.log_callsign.Focus()
            f.log_callsign.Text = callsign
            f.log_name.Focus()
            ' Lets the queued focus events and the look-up finish before check reads the editor.
            app.Pump()
            check()
        Finally
            AppSettings.CheckPWork = False
            AppSettings.CheckMembers = False
            AppSettings.CheckExternal = False
            ' Clearing after the flags are off means the clear itself can't start another look-up.
            f.log_btnclear.PerformClick()
            app.Pump()
        End Try
    End Sub

    ''' <summary>
    ''' The service arrives as Integer and is handed on to Setup as TLookupType.
    ''' </summary>
    <Theory>
    <InlineData(CInt(TLookupType.QRZXML), "Results from QRZ XML Service")>
    <InlineData(CInt(TLookupType.HAMQTH), "Results from HamQTH XML Service")>
    <InlineData(CInt(TLookupType.HAMCALL), "Results from HamCall")>
    Public Sub ExternalLookupFillsTheEditorFromEachService(type As Integer, header As String)
        Setup(type, "secret", False, False)
        Dim f As MainForm = app.Form
        LeaveCallsign("K5ABC",
            Sub()
                ' The memo names the service first. The editor fields then show the record's
                ' values recased, e.g. "robert" to "Robert" and "EL29fs" to "EL29FS".
                Assert.StartsWith(header, MyExtLookup.memo1.Text)
                Assert.Contains("Call Sign: K5ABC", MyExtLookup.memo1.Text)
                Assert.Equal("Robert", f.log_name.Text)
                Assert.Equal("Houston", f.log_city.Text)
                Assert.Equal("TX", f.log_qth.Text)
                Assert.Equal("Harris", f.log_county.Text)
                Assert.Equal("EL29FS", f.log_grid.Text)
                ' DoExtras: the club numbers come from the member tables.
                Assert.Equal("10001", f.log_tenten.Text)
                Assert.Equal("101", f.log_vp.Text)
                Assert.Equal("1234", f.log_epc.Text)
                Assert.Equal("456", f.log_p070.Text)
            End Sub)
    End Sub

    ''' <summary>
    ''' The first three cases are a refused login on each service; the last is an accepted login
    ''' with a callsign the data file lacks.
    ''' </summary>
    <Theory>
    <InlineData(CInt(TLookupType.QRZXML), "wrong", "K5ABC", "Username/password incorrect")>
    <InlineData(CInt(TLookupType.HAMQTH), "wrong", "K5ABC", "Wrong user name or password")>
    <InlineData(CInt(TLookupType.HAMCALL), "wrong", "K5ABC", "!!!! ERROR !!!! -- Invalid username or password")>
    <InlineData(CInt(TLookupType.QRZXML), "secret", "K0NONE", "!!!! ERROR !!!! -- Not found: K0NONE")>
    Public Sub WrongPasswordOrUnknownCallsignFillsNothing(type As Integer, password As String, callsign As String, expected As String)
        Setup(type, password, False, False)
        ' Remembered so that Skip(boxes) looks only at windows answered during this test.
        Dim boxes As Integer = app.Answered.Count
        ' A refused QRZ or HamQTH login shows a message box, which is answered with OK. HamCall's
        ' refusal and the unknown callsign appear only in the memo, so no answer is queued for
        ' them. And evaluates both sides, which is harmless here.
        If type <> TLookupType.HAMCALL And password = "wrong" Then app.AnswerNext("OK")
        LeaveCallsign(callsign,
            Sub()
                ' Answered texts and memo text are searched as one string, so the expected words
                ' may appear in either place.
                Dim shown As String = String.Join(" ", app.Answered.Skip(boxes)) & MyExtLookup.memo1.Text
                Assert.Contains(expected, shown)
                ' A blank name shows that the failed look-up left the editor untouched.
                Assert.Equal("", app.Form.log_name.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub CheckLookupsTakesTheLogFirstAndTheExternalLookupFillsOnlyBlanks()
        ' Name is set and City and County are blank, with the club numbers at 0, so the assertions
        ' can tell which source filled each field.
        dm.ExecuteNonQuery("insert into log (Callsign,Name,Country,State,City,County,TenTen,VP,EPC,P070) values ('KD5LKB','Logname','United States','TX','','',0,0,0,0)")
        ' The member row offers a third name (Membername) and city (Dallas) to compete with the
        ' log row and the external record.
        dm.ExecuteNonQuery("insert into members (ten,callsign,name,city,state,status) values (19901,'KD5LKB','Membername','Dallas','TX',0)")
        ' Log and member checks are both on, alongside the external look-up that Setup always
        ' enables.
        Setup(TLookupType.QRZXML, "secret", True, True)
        LeaveCallsign("KD5LKB",
            Sub()
                ' The name stays "Logname" even though the external record says Quincy and the
                ' member row says Membername. The blank city and county take Plano and Collin from
                ' the external record, not the member's Dallas, and TenTen 19901 comes from the
                ' member row.
                Assert.Equal("Logname", app.Form.log_name.Text)
                Assert.Equal("Plano", app.Form.log_city.Text)
                Assert.Equal("Collin", app.Form.log_county.Text)
                Assert.Equal("19901", app.Form.log_tenten.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub MemberMatchIsKeptWhenTheExternalLookupDoesNotKnowTheCallsign()
        ' Only the member check is on. W6XYZ is not in the look-up data and is not inserted here,
        ' so Mary, San Diego and 10002 come from member data already in the fixture's database.
        Setup(TLookupType.QRZXML, "secret", False, True)
        LeaveCallsign("W6XYZ",
            Sub()
                Assert.Contains("Not found: W6XYZ", MyExtLookup.memo1.Text)
                Assert.Equal("Mary", app.Form.log_name.Text)
                Assert.Equal("San Diego", app.Form.log_city.Text)
                Assert.Equal("10002", app.Form.log_tenten.Text)
            End Sub)
    End Sub

    ''' <summary>
    ''' FCC look-up and Call Search read the user's FCCData.db, and postal.db beside it, whose path
    ''' the look-up settings hold.
    ''' </summary>
    <Fact>
    Public Sub FccLookupReadsTheFccAndPostalFiles()
        ' The key makes the FCC look-up read this folder's FCCData.db.
        FccFiles("FCCLOOKPATH", "KF5LKC")
        Setup(TLookupType.FCCLOOK, "secret", False, False)
        LeaveCallsign("KF5LKC",
            Sub()
                ' The fields below cross two files. "PO Box: 12" comes from po_box in fcc_en.
                ' "ANNA" and "AUSTIN" are recased. Travis comes from postal.db, whose zip 78701 is
                ' the first five digits of the FCC zip 787011234. EM10DG is the Maidenhead square
                ' of that postal row's 30.27, -97.74: the longitude plus 180 is 82.26, giving E, 1
                ' and D (0.26 × 12 = 3.12); the latitude plus 90 is 120.27, giving M, 0 and G
                ' (0.27 × 24 = 6.48).
                Assert.StartsWith("Results from FCC Lookup", MyExtLookup.memo1.Text)
                Assert.Contains("PO Box: 12", MyExtLookup.memo1.Text)
                Assert.Equal("Anna", app.Form.log_name.Text)
                Assert.Equal("Austin", app.Form.log_city.Text)
                Assert.Equal("Travis", app.Form.log_county.Text)
                Assert.Equal("EM10DG", app.Form.log_grid.Text)
            End Sub)
        ' A licence that is no longer active is not found.
        app.AnswerNext("OK")
        ' LeaveCallsign's Finally turned the external check off, so it is turned back on for the
        ' second callsign.
        AppSettings.CheckExternal = True
        ' KF5LKD is in fcc_en and fcc_am like the active callsign; only its fcc_hd status ('C'
        ' against 'A') differs.
        LeaveCallsign("KF5LKD", Sub() Assert.Contains("No external record found for KF5LKD", app.Answered.Last))
    End Sub

    ''' <summary>
    ''' After a miss in the FCC file, Call Search reads its own file: the FCC's callsign is not found.
    ''' </summary>
    <Fact>
    Public Sub CallSearchAfterAnFccMissReadsItsOwnFile()
        ' The two calls make separate folders. KF5LKF is only in the FCC look-up's file and KF5LKG
        ' only in Call Search's file.
        FccFiles("FCCLOOKPATH", "KF5LKF")
        FccFiles("CALLSEARCHPATH", "KF5LKG")
        Setup(TLookupType.FCCLOOK, "secret", False, False)
        app.AnswerNext("OK")
        ' The FCC look-up doesn't read Call Search's file, so KF5LKG is a miss.
        LeaveCallsign("KF5LKG", Sub() Assert.Contains("No external record found for KF5LKG", app.Answered.Last))
        Setup(TLookupType.CALLSEARCH, "secret", False, False)
        app.AnswerNext("OK")
        ' The reverse holds: Call Search with KF5LKF misses, because only the FCC look-up's file
        ' holds it.
        LeaveCallsign("KF5LKF", Sub() Assert.Contains("No external record found for KF5LKF", app.Answered.Last))
    End Sub

    ''' <summary>
    ''' The user's FCCData.db, with the active licence callsign and the lapsed KF5LKD, and postal.db
    ''' beside it; the look-up settings' key holds its path.
    ''' </summary>
    Private Sub FccFiles(key As String, callsign As String)
        ' Key and callsign are both in the folder name, so each call writes its own pair of files.
        Dim dir As String = app.Root & "fcc" & key & callsign & "/"
        Directory.CreateDirectory(dir)
        Using cn As New SQLiteConnection("Data Source=" & dir & "FCCData.db")
            cn.Open()
            ' The three tables are joined by unique_system_identifier: 7 for the given callsign, 8
            ' for KF5LKD.
            Exec(cn, "create table fcc_en (unique_system_identifier integer, call_sign text, entity_name text, first_name text, mi text, last_name text, street_address text, po_box text, city text, county text, state text, zip_code text, service text)")
            Exec(cn, "create table fcc_am (unique_system_identifier integer, call_sign text, operator_class text, previous_callsign text)")
            Exec(cn, "create table fcc_hd (unique_system_identifier integer, call_sign text, license_status text, grant_date text, expired_date text, effective_date text, last_action_date text)")
            ' Parameters fill columns by position: 7, call_sign, entity_name "", first_name ANNA,
            ' last_name LEE, po_box 12, city AUSTIN, state TX and zip_code 787011234. Mi, street
            ' and county stay '', so the county has to come from postal.db.
            Exec(cn, "insert into fcc_en values (@p0,@p1,@p2,@p3,'',@p4,'',@p5,@p6,'',@p7,@p8,'AMAT')", 7, callsign, "", "ANNA", "LEE", "12", "AUSTIN", "TX", "787011234")
            Exec(cn, "insert into fcc_en values (@p0,@p1,'','OLD','','GONE','','','','','TX','78701','AMAT')", 8, "KF5LKD")
            Exec(cn, "insert into fcc_am values (@p0,@p1,'E',''), (@p2,@p3,'E','')", 7, callsign, 8, "KF5LKD")
            ' License status 'A' for id 7 and 'C' for id 8; the tests expect only the 'A' callsign
            ' to be found.
            Exec(cn, "insert into fcc_hd values (@p0,@p1,'A','','','',''), (@p2,@p3,'C','','','','')", 7, callsign, 8, "KF5LKD")
        End Using
        Using cn As New SQLiteConnection("Data Source=" & dir & "postal.db")
            cn.Open()
            Exec(cn, "create table zipcodes (zip text, city text, state text, county text, latitude float, longitude float)")
            ' Holds only zip 78701, with Travis and the coordinates behind the expected grid.
            Exec(cn, "insert into zipcodes values (@p0,'Austin','TX',@p1,@p2,@p3)", "78701", "Travis", 30.27, -97.74)
        End Using
        ' The key holds the FCCData.db path itself; postal.db is found through that file's folder.
        ini.WriteString("Lookup", key, dir & "FCCData.db")
    End Sub

    Private Shared Sub Exec(cn As SQLiteConnection, sql As String, ParamArray values As Object())
        Using cm As New SQLiteCommand(sql, cn)
            For i As Integer = 0 To values.Length - 1
                cm.Parameters.AddWithValue("@p" & i, values(i))
            Next
            cm.ExecuteNonQuery()
        End Using
    End Sub

    <Theory>
    <InlineData("w6xyz", "Callsign: W6XYZ  TenTen: 10002", "County: San Diego")>
    <InlineData("10003", "Callsign: N4QRS  TenTen: 10003", "VP: 102")>
    <InlineData("W1OLD", "!! Silent Key !!", "County: Hartford")>
    Public Sub MemberLookupShowsTheMemberByCallsignOrTenTenNumber(typed As String, line1 As String, line2 As String)
        app.AnswerNext("OK", Sub(w) w.Controls.OfType(Of TextBox).First.Text = typed)
        app.Form.MemberLookupToolStripMenuItem.PerformClick()
        app.Pump()
        Assert.Contains(line1, MyExtLookup.memo1.Text)
        Assert.Contains(line2, MyExtLookup.memo1.Text)
    End Sub

    <Theory>
    <InlineData("101", "Callsign: K5ABC  TenTen: 10001")>
    <InlineData("999", "Either no active recrod was found")>
    Public Sub VpLookupShowsTheMemberOfThatVpNumber(typed As String, expected As String)
        MyExtLookup.memo1.Clear()
        Dim boxes As Integer = app.Answered.Count
        app.AnswerNext("OK",
            Sub(w)
                w.Controls.OfType(Of TextBox).First.Text = typed
                If typed = "999" Then app.AnswerNext("OK")
            End Sub)
        app.Form.VPLookupToolStripMenuItem.PerformClick()
        app.Pump()
        Assert.Contains(expected, String.Join(" ", app.Answered.Skip(boxes)) & MyExtLookup.memo1.Text)
    End Sub

    <Fact>
    Public Sub LookupSettingsAreSavedOnOkAndTheChosenServiceIsUsed()
        Setup(TLookupType.NONE, "wrong", False, False)
        app.AnswerNext("OK",
            Sub(w)
                Dim d As ExtLookup = DirectCast(w, ExtLookup)
                d.rbHamQTH.PerformClick()
                d.hamqthpass.Text = "secret"
            End Sub)
        app.Form.LookupToolStripMenuItem.PerformClick()
        app.Pump()
        Assert.Equal(CInt(TLookupType.HAMQTH), ini.GetInteger("Lookup", "Type", -1))
        Assert.Equal("secret", ini.GetString("Lookup", "HAMQTHPASS", ""))
        AppSettings.CheckExternal = True
        LeaveCallsign("K5ABC",
            Sub()
                Assert.StartsWith("Results from HamQTH XML Service", MyExtLookup.memo1.Text)
                Assert.Equal("Robert", app.Form.log_name.Text)
            End Sub)
        ' Reopened, the dialog shows the service in use; Cancel keeps what was saved.
        Dim shown As Boolean
        app.AnswerNext("Cancel",
            Sub(w)
                shown = DirectCast(w, ExtLookup).rbHamQTH.Checked
                DirectCast(w, ExtLookup).hamqthpass.Text = "other"
            End Sub)
        app.Form.LookupToolStripMenuItem.PerformClick()
        app.Pump()
        Assert.True(shown)
        Assert.Equal("secret", ini.GetString("Lookup", "HAMQTHPASS", ""))
    End Sub
End Class
